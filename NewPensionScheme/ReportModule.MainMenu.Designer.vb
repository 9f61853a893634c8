Partial Class ReportModule
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents AuditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DualPRANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DualPPANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmployeesDetailAtAGlanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlankPRANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListOfPersonsPPANNotAllotedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TotalMonthWiseDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TotalMonthWiseBillUnitWiseDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GotoEntryModuleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllEmployeesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuditedEmployeesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnAuditedEmployeesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmployeeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListOfAllEmployeeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BillUnitWiseListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YearlyLedgerOfEmployeesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndividualsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LedgerOfEmployeesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndividualeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonthlyListOfZeroSalaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutUsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListOfAllEmpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListOfAllEmployeesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListOfAllBillUnitsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdatePRANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateBillUnitsDDOCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonthWiseBlankPRANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListOfAllPRANALLOTEDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListOfPRANNotAllotedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
