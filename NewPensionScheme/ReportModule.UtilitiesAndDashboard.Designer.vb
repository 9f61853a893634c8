Partial Class ReportModule
    Inherits System.Windows.Forms.Form

    Friend WithEvents BackupToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListOfPersonsPRANNotMatchingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListOfPRANUPDATEDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DATAFoundATNSDLButNotInOurRecordsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DATAFoundInOurRecordBuNotInNSDLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvalidLengthOfPPANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvalidLengthOfPRANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListOfAllDataPAOWiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NonIRASubscriberListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComprisionListWithEDPNSDLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TranferINOUTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListOfPersonsOUTOfNERToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListOfPersonsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonthlyBUWithoutDDOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportAllDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendBackupMailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendMailToOthersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonthWiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonthWiseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonthlyBUWiseTotalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailOfAllUploadedDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TotalOfPranlessContributionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ReIndexOfDataBaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label

End Class
