Partial Class ReportModule
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportModule))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.EmployeeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListOfAllEmployeeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BillUnitWiseListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListOfAllBillUnitsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DualPRANToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlankPRANToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.DualPPANToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListOfPersonsPPANNotAllotedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TotalMonthWiseDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TotalMonthWiseBillUnitWiseDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListOfAllRecordMonthBasisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListOfPersonsPRANNotMatchingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListOfPRANUPDATEDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.DATAFoundInOurRecordBuNotInNSDLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonthWiseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DATAFoundATNSDLButNotInOurRecordsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonthWiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.InvalidLengthOfPPANToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvalidLengthOfPRANToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.EmployeesDetailAtAGlanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllEmployeesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuditedEmployeesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnAuditedEmployeesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.YearlyLedgerOfEmployeesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndividualsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LedgerOfEmployeesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndividualeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonthlyListOfZeroSalaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListOfAllEmpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListOfAllEmployeesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListOfAllBillUnitsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonthWiseBlankPRANToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListOfAllPRANALLOTEDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListOfPRANNotAllotedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListOfAllDataPAOWiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NonIRASubscriberListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprisionListWithEDPNSDLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TranferINOUTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListOfPersonsOUTOfNERToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListOfPersonsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonthlyBUWithoutDDOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonthlyBUWiseTotalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailOfAllUploadedDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TotalOfPranlessContributionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GotoEntryModuleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdatePRANToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateBillUnitsDDOCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportAllDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendBackupMailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendMailToOthersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReIndexOfDataBaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutUsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpecialReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportBeforeUploadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListOfPersonsPRANNotMatchingWithIPASSRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvalidLengthOfPPANToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvalidLengthOfPRANToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataFromDataNotSendTableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListOfInvalidPRANInEmpDetailFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EmpFoundInNPSButNotInEmpDetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmpFoundInEmpdetailButNotInNPSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataInNpsButNotInUploadDataNsdlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.WorkshopBUNotFoundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.NPSNumberNotFoundInUploadTableFromInstallationToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PRANLessTotalToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoreThanZeroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LessThanZeroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataForCountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.YearlySummeryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InputToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutputToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmpListFromLedgerOrederByNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurrentMonthDataNotSendToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SummeryOfUploadedDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        'MenuStrip1
        Me.MenuStrip1.BackColor = System.Drawing.Color.Chocolate
        Me.MenuStrip1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmployeeToolStripMenuItem, Me.AuditToolStripMenuItem, Me.ToolStripMenuItem2, Me.GotoEntryModuleToolStripMenuItem, Me.ToolStripMenuItem3, Me.BackupToolStripMenuItem, Me.HelpToolStripMenuItem, Me.ExitToolStripMenuItem, Me.SpecialReportsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1013, 27)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        'EmployeeToolStripMenuItem
        Me.EmployeeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListOfAllEmployeeToolStripMenuItem, Me.BillUnitWiseListToolStripMenuItem, Me.ListOfAllBillUnitsToolStripMenuItem2})
        Me.EmployeeToolStripMenuItem.Image = My.Resources.Resources.multiuser
        Me.EmployeeToolStripMenuItem.Name = "EmployeeToolStripMenuItem"
        Me.EmployeeToolStripMenuItem.Size = New System.Drawing.Size(103, 23)
        Me.EmployeeToolStripMenuItem.Text = "&Employee"
        'ListOfAllEmployeeToolStripMenuItem
        Me.ListOfAllEmployeeToolStripMenuItem.Name = "ListOfAllEmployeeToolStripMenuItem"
        Me.ListOfAllEmployeeToolStripMenuItem.Size = New System.Drawing.Size(278, 24)
        Me.ListOfAllEmployeeToolStripMenuItem.Text = "List of All Employee"
        'BillUnitWiseListToolStripMenuItem
        Me.BillUnitWiseListToolStripMenuItem.Name = "BillUnitWiseListToolStripMenuItem"
        Me.BillUnitWiseListToolStripMenuItem.Size = New System.Drawing.Size(278, 24)
        Me.BillUnitWiseListToolStripMenuItem.Text = "Bill Unit Wise Employees List"
        'ListOfAllBillUnitsToolStripMenuItem2
        Me.ListOfAllBillUnitsToolStripMenuItem2.Name = "ListOfAllBillUnitsToolStripMenuItem2"
        Me.ListOfAllBillUnitsToolStripMenuItem2.Size = New System.Drawing.Size(278, 24)
        Me.ListOfAllBillUnitsToolStripMenuItem2.Text = "List of All Bill Units"
        'AuditToolStripMenuItem
        Me.AuditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DualPRANToolStripMenuItem, Me.ToolStripMenuItem1, Me.BlankPRANToolStripMenuItem, Me.ToolStripSeparator6, Me.DualPPANToolStripMenuItem, Me.ListOfPersonsPPANNotAllotedToolStripMenuItem, Me.ToolStripSeparator5, Me.TotalMonthWiseDataToolStripMenuItem, Me.TotalMonthWiseBillUnitWiseDataToolStripMenuItem, Me.ToolStripSeparator7, Me.ListOfAllRecordMonthBasisToolStripMenuItem, Me.ListOfPersonsPRANNotMatchingToolStripMenuItem, Me.ListOfPRANUPDATEDToolStripMenuItem, Me.ToolStripSeparator8, Me.DATAFoundInOurRecordBuNotInNSDLToolStripMenuItem, Me.DATAFoundATNSDLButNotInOurRecordsToolStripMenuItem, Me.ToolStripSeparator9, Me.InvalidLengthOfPPANToolStripMenuItem, Me.InvalidLengthOfPRANToolStripMenuItem, Me.ToolStripSeparator10, Me.ToolStripSeparator11, Me.EmployeesDetailAtAGlanceToolStripMenuItem})
        Me.AuditToolStripMenuItem.Image = My.Resources.Resources.imagessearch
        Me.AuditToolStripMenuItem.Name = "AuditToolStripMenuItem"
        Me.AuditToolStripMenuItem.Size = New System.Drawing.Size(73, 23)
        Me.AuditToolStripMenuItem.Text = "&Audit"
        'DualPRANToolStripMenuItem
        Me.DualPRANToolStripMenuItem.ForeColor = System.Drawing.Color.Gold
        Me.DualPRANToolStripMenuItem.Name = "DualPRANToolStripMenuItem"
        Me.DualPRANToolStripMenuItem.Size = New System.Drawing.Size(459, 24)
        Me.DualPRANToolStripMenuItem.Text = "Dual PRAN "
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(459, 24)
        Me.ToolStripMenuItem1.Text = "List of Persons PRAN Allotted"
        'BlankPRANToolStripMenuItem
        Me.BlankPRANToolStripMenuItem.Name = "BlankPRANToolStripMenuItem"
        Me.BlankPRANToolStripMenuItem.Size = New System.Drawing.Size(459, 24)
        Me.BlankPRANToolStripMenuItem.Text = "List of Persons PRAN not Allotted"
        'ToolStripSeparator6
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(456, 6)
        'DualPPANToolStripMenuItem
        Me.DualPPANToolStripMenuItem.ForeColor = System.Drawing.Color.Gold
        Me.DualPPANToolStripMenuItem.Name = "DualPPANToolStripMenuItem"
        Me.DualPPANToolStripMenuItem.Size = New System.Drawing.Size(459, 24)
        Me.DualPPANToolStripMenuItem.Text = "Dual PPAN from Monthly Data"
        'ListOfPersonsPPANNotAllotedToolStripMenuItem
        Me.ListOfPersonsPPANNotAllotedToolStripMenuItem.Name = "ListOfPersonsPPANNotAllotedToolStripMenuItem"
        Me.ListOfPersonsPPANNotAllotedToolStripMenuItem.Size = New System.Drawing.Size(459, 24)
        Me.ListOfPersonsPPANNotAllotedToolStripMenuItem.Text = "List of Persons PPAN Not Alloted"
        'ToolStripSeparator5
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(456, 6)
        'TotalMonthWiseDataToolStripMenuItem
        Me.TotalMonthWiseDataToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TotalMonthWiseDataToolStripMenuItem.Name = "TotalMonthWiseDataToolStripMenuItem"
        Me.TotalMonthWiseDataToolStripMenuItem.ShowShortcutKeys = False
        Me.TotalMonthWiseDataToolStripMenuItem.Size = New System.Drawing.Size(459, 24)
        Me.TotalMonthWiseDataToolStripMenuItem.Text = "Total Month Wise Data AS Entry "
        'TotalMonthWiseBillUnitWiseDataToolStripMenuItem
        Me.TotalMonthWiseBillUnitWiseDataToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TotalMonthWiseBillUnitWiseDataToolStripMenuItem.Name = "TotalMonthWiseBillUnitWiseDataToolStripMenuItem"
        Me.TotalMonthWiseBillUnitWiseDataToolStripMenuItem.Size = New System.Drawing.Size(459, 24)
        Me.TotalMonthWiseBillUnitWiseDataToolStripMenuItem.Text = "Total Month Wise Data Uploaded TO NSDL"
        'ToolStripSeparator7
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(456, 6)
        'ListOfAllRecordMonthBasisToolStripMenuItem
        Me.ListOfAllRecordMonthBasisToolStripMenuItem.Name = "ListOfAllRecordMonthBasisToolStripMenuItem"
        Me.ListOfAllRecordMonthBasisToolStripMenuItem.Size = New System.Drawing.Size(459, 24)
        Me.ListOfAllRecordMonthBasisToolStripMenuItem.Text = "List of All Record Month Basis"
        'ListOfPersonsPRANNotMatchingToolStripMenuItem
        Me.ListOfPersonsPRANNotMatchingToolStripMenuItem.Name = "ListOfPersonsPRANNotMatchingToolStripMenuItem"
        Me.ListOfPersonsPRANNotMatchingToolStripMenuItem.Size = New System.Drawing.Size(459, 24)
        Me.ListOfPersonsPRANNotMatchingToolStripMenuItem.Text = "List of Persons PRAN Not Matching With IPASS Record"
        'ListOfPRANUPDATEDToolStripMenuItem
        Me.ListOfPRANUPDATEDToolStripMenuItem.Name = "ListOfPRANUPDATEDToolStripMenuItem"
        Me.ListOfPRANUPDATEDToolStripMenuItem.Size = New System.Drawing.Size(459, 24)
        Me.ListOfPRANUPDATEDToolStripMenuItem.Text = "List of PRAN UPDATED"
        'ToolStripSeparator8
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(456, 6)
        'DATAFoundInOurRecordBuNotInNSDLToolStripMenuItem
        Me.DATAFoundInOurRecordBuNotInNSDLToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllToolStripMenuItem3, Me.MonthWiseToolStripMenuItem1})
        Me.DATAFoundInOurRecordBuNotInNSDLToolStripMenuItem.Name = "DATAFoundInOurRecordBuNotInNSDLToolStripMenuItem"
        Me.DATAFoundInOurRecordBuNotInNSDLToolStripMenuItem.Size = New System.Drawing.Size(459, 24)
        Me.DATAFoundInOurRecordBuNotInNSDLToolStripMenuItem.Text = "DATA Found in Our Record But not in NSDL"
        Me.DATAFoundInOurRecordBuNotInNSDLToolStripMenuItem.Visible = False
        'AllToolStripMenuItem3
        Me.AllToolStripMenuItem3.Name = "AllToolStripMenuItem3"
        Me.AllToolStripMenuItem3.Size = New System.Drawing.Size(161, 24)
        Me.AllToolStripMenuItem3.Text = "All"
        'MonthWiseToolStripMenuItem1
        Me.MonthWiseToolStripMenuItem1.Name = "MonthWiseToolStripMenuItem1"
        Me.MonthWiseToolStripMenuItem1.Size = New System.Drawing.Size(161, 24)
        Me.MonthWiseToolStripMenuItem1.Text = "Month Wise"
        'DATAFoundATNSDLButNotInOurRecordsToolStripMenuItem
        Me.DATAFoundATNSDLButNotInOurRecordsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllToolStripMenuItem2, Me.MonthWiseToolStripMenuItem})
        Me.DATAFoundATNSDLButNotInOurRecordsToolStripMenuItem.Name = "DATAFoundATNSDLButNotInOurRecordsToolStripMenuItem"
        Me.DATAFoundATNSDLButNotInOurRecordsToolStripMenuItem.Size = New System.Drawing.Size(459, 24)
        Me.DATAFoundATNSDLButNotInOurRecordsToolStripMenuItem.Text = "DATA Found AT NSDL But not in our records"
        Me.DATAFoundATNSDLButNotInOurRecordsToolStripMenuItem.Visible = False
        'AllToolStripMenuItem2
        Me.AllToolStripMenuItem2.Name = "AllToolStripMenuItem2"
        Me.AllToolStripMenuItem2.Size = New System.Drawing.Size(161, 24)
        Me.AllToolStripMenuItem2.Text = "All"
        'MonthWiseToolStripMenuItem
        Me.MonthWiseToolStripMenuItem.Name = "MonthWiseToolStripMenuItem"
        Me.MonthWiseToolStripMenuItem.Size = New System.Drawing.Size(161, 24)
        Me.MonthWiseToolStripMenuItem.Text = "Month Wise"
        'ToolStripSeparator9
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(456, 6)
        'InvalidLengthOfPPANToolStripMenuItem
        Me.InvalidLengthOfPPANToolStripMenuItem.Name = "InvalidLengthOfPPANToolStripMenuItem"
        Me.InvalidLengthOfPPANToolStripMenuItem.Size = New System.Drawing.Size(459, 24)
        Me.InvalidLengthOfPPANToolStripMenuItem.Text = "Invalid Length of PPAN"
        'InvalidLengthOfPRANToolStripMenuItem
        Me.InvalidLengthOfPRANToolStripMenuItem.Name = "InvalidLengthOfPRANToolStripMenuItem"
        Me.InvalidLengthOfPRANToolStripMenuItem.Size = New System.Drawing.Size(459, 24)
        Me.InvalidLengthOfPRANToolStripMenuItem.Text = "Invalid Length of PRAN"
        'ToolStripSeparator10
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(456, 6)
        'ToolStripSeparator11
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(456, 6)
        'EmployeesDetailAtAGlanceToolStripMenuItem
        Me.EmployeesDetailAtAGlanceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllEmployeesToolStripMenuItem1, Me.AuditedEmployeesToolStripMenuItem, Me.UnAuditedEmployeesToolStripMenuItem})
        Me.EmployeesDetailAtAGlanceToolStripMenuItem.ForeColor = System.Drawing.Color.RoyalBlue
        Me.EmployeesDetailAtAGlanceToolStripMenuItem.Name = "EmployeesDetailAtAGlanceToolStripMenuItem"
        Me.EmployeesDetailAtAGlanceToolStripMenuItem.Size = New System.Drawing.Size(459, 24)
        Me.EmployeesDetailAtAGlanceToolStripMenuItem.Text = "Employees Detail At A Glance"
        'AllEmployeesToolStripMenuItem1
        Me.AllEmployeesToolStripMenuItem1.Name = "AllEmployeesToolStripMenuItem1"
        Me.AllEmployeesToolStripMenuItem1.Size = New System.Drawing.Size(226, 24)
        Me.AllEmployeesToolStripMenuItem1.Text = "All Employees"
        Me.AllEmployeesToolStripMenuItem1.Visible = False
        'AuditedEmployeesToolStripMenuItem
        Me.AuditedEmployeesToolStripMenuItem.Enabled = False
        Me.AuditedEmployeesToolStripMenuItem.Name = "AuditedEmployeesToolStripMenuItem"
        Me.AuditedEmployeesToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.AuditedEmployeesToolStripMenuItem.Text = "Audited Employees"
        Me.AuditedEmployeesToolStripMenuItem.Visible = False
        'UnAuditedEmployeesToolStripMenuItem
        Me.UnAuditedEmployeesToolStripMenuItem.Enabled = False
        Me.UnAuditedEmployeesToolStripMenuItem.Name = "UnAuditedEmployeesToolStripMenuItem"
        Me.UnAuditedEmployeesToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.UnAuditedEmployeesToolStripMenuItem.Text = "UnAudited Employees"
        Me.UnAuditedEmployeesToolStripMenuItem.Visible = False
        'ToolStripMenuItem2
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.YearlyLedgerOfEmployeesToolStripMenuItem, Me.LedgerOfEmployeesToolStripMenuItem, Me.MonthlyListOfZeroSalaryToolStripMenuItem, Me.ListOfAllEmpToolStripMenuItem, Me.ListOfAllEmployeesToolStripMenuItem, Me.ListOfAllBillUnitsToolStripMenuItem1, Me.MonthWiseBlankPRANToolStripMenuItem, Me.ListOfAllPRANALLOTEDToolStripMenuItem, Me.ListOfPRANNotAllotedToolStripMenuItem, Me.ListOfAllDataPAOWiseToolStripMenuItem, Me.NonIRASubscriberListToolStripMenuItem, Me.ComprisionListWithEDPNSDLToolStripMenuItem, Me.TranferINOUTToolStripMenuItem, Me.ListOfPersonsOUTOfNERToolStripMenuItem, Me.ListOfPersonsToolStripMenuItem, Me.MonthlyBUWithoutDDOToolStripMenuItem, Me.MonthlyBUWiseTotalToolStripMenuItem, Me.DetailOfAllUploadedDataToolStripMenuItem, Me.TotalOfPranlessContributionsToolStripMenuItem})
        Me.ToolStripMenuItem2.Image = My.Resources.Resources.imagesppp
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(91, 23)
        Me.ToolStripMenuItem2.Text = "&Reports"
        'YearlyLedgerOfEmployeesToolStripMenuItem
        Me.YearlyLedgerOfEmployeesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IndividualsToolStripMenuItem, Me.AllToolStripMenuItem1})
        Me.YearlyLedgerOfEmployeesToolStripMenuItem.Name = "YearlyLedgerOfEmployeesToolStripMenuItem"
        Me.YearlyLedgerOfEmployeesToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.YearlyLedgerOfEmployeesToolStripMenuItem.Text = "Yearly Ledger of Employees"
        Me.YearlyLedgerOfEmployeesToolStripMenuItem.Visible = False
        'IndividualsToolStripMenuItem
        Me.IndividualsToolStripMenuItem.Enabled = False
        Me.IndividualsToolStripMenuItem.Name = "IndividualsToolStripMenuItem"
        Me.IndividualsToolStripMenuItem.Size = New System.Drawing.Size(144, 24)
        Me.IndividualsToolStripMenuItem.Text = "Individual"
        'AllToolStripMenuItem1
        Me.AllToolStripMenuItem1.Enabled = False
        Me.AllToolStripMenuItem1.Name = "AllToolStripMenuItem1"
        Me.AllToolStripMenuItem1.Size = New System.Drawing.Size(144, 24)
        Me.AllToolStripMenuItem1.Text = "All"
        'LedgerOfEmployeesToolStripMenuItem
        Me.LedgerOfEmployeesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IndividualeToolStripMenuItem, Me.AllToolStripMenuItem})
        Me.LedgerOfEmployeesToolStripMenuItem.Name = "LedgerOfEmployeesToolStripMenuItem"
        Me.LedgerOfEmployeesToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.LedgerOfEmployeesToolStripMenuItem.Text = "Full Ledger of Employees"
        Me.LedgerOfEmployeesToolStripMenuItem.Visible = False
        'IndividualeToolStripMenuItem
        Me.IndividualeToolStripMenuItem.Name = "IndividualeToolStripMenuItem"
        Me.IndividualeToolStripMenuItem.Size = New System.Drawing.Size(144, 24)
        Me.IndividualeToolStripMenuItem.Text = "Individual"
        'AllToolStripMenuItem
        Me.AllToolStripMenuItem.Name = "AllToolStripMenuItem"
        Me.AllToolStripMenuItem.Size = New System.Drawing.Size(144, 24)
        Me.AllToolStripMenuItem.Text = "All"
        'MonthlyListOfZeroSalaryToolStripMenuItem
        Me.MonthlyListOfZeroSalaryToolStripMenuItem.Name = "MonthlyListOfZeroSalaryToolStripMenuItem"
        Me.MonthlyListOfZeroSalaryToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.MonthlyListOfZeroSalaryToolStripMenuItem.Text = "Monthly List of Zero Salary "
        Me.MonthlyListOfZeroSalaryToolStripMenuItem.Visible = False
        'ListOfAllEmpToolStripMenuItem
        Me.ListOfAllEmpToolStripMenuItem.Name = "ListOfAllEmpToolStripMenuItem"
        Me.ListOfAllEmpToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.ListOfAllEmpToolStripMenuItem.Text = "List of All Emloyees Bill Unit Wise"
        Me.ListOfAllEmpToolStripMenuItem.Visible = False
        'ListOfAllEmployeesToolStripMenuItem
        Me.ListOfAllEmployeesToolStripMenuItem.Name = "ListOfAllEmployeesToolStripMenuItem"
        Me.ListOfAllEmployeesToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.ListOfAllEmployeesToolStripMenuItem.Text = "List of All Employees"
        Me.ListOfAllEmployeesToolStripMenuItem.Visible = False
        'ListOfAllBillUnitsToolStripMenuItem1
        Me.ListOfAllBillUnitsToolStripMenuItem1.Name = "ListOfAllBillUnitsToolStripMenuItem1"
        Me.ListOfAllBillUnitsToolStripMenuItem1.Size = New System.Drawing.Size(346, 24)
        Me.ListOfAllBillUnitsToolStripMenuItem1.Text = "List of All Bill Units"
        Me.ListOfAllBillUnitsToolStripMenuItem1.Visible = False
        'MonthWiseBlankPRANToolStripMenuItem
        Me.MonthWiseBlankPRANToolStripMenuItem.Name = "MonthWiseBlankPRANToolStripMenuItem"
        Me.MonthWiseBlankPRANToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.MonthWiseBlankPRANToolStripMenuItem.Text = "Month Wise Blank PRAN"
        Me.MonthWiseBlankPRANToolStripMenuItem.Visible = False
        'ListOfAllPRANALLOTEDToolStripMenuItem
        Me.ListOfAllPRANALLOTEDToolStripMenuItem.Name = "ListOfAllPRANALLOTEDToolStripMenuItem"
        Me.ListOfAllPRANALLOTEDToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.ListOfAllPRANALLOTEDToolStripMenuItem.Text = "List of All PRAN ALLOTED"
        Me.ListOfAllPRANALLOTEDToolStripMenuItem.Visible = False
        'ListOfPRANNotAllotedToolStripMenuItem
        Me.ListOfPRANNotAllotedToolStripMenuItem.Name = "ListOfPRANNotAllotedToolStripMenuItem"
        Me.ListOfPRANNotAllotedToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.ListOfPRANNotAllotedToolStripMenuItem.Text = "List of All PRAN Not Alloted"
        Me.ListOfPRANNotAllotedToolStripMenuItem.Visible = False
        'ListOfAllDataPAOWiseToolStripMenuItem
        Me.ListOfAllDataPAOWiseToolStripMenuItem.Name = "ListOfAllDataPAOWiseToolStripMenuItem"
        Me.ListOfAllDataPAOWiseToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.ListOfAllDataPAOWiseToolStripMenuItem.Text = "List of All Data PAO Wise"
        Me.ListOfAllDataPAOWiseToolStripMenuItem.Visible = False
        'NonIRASubscriberListToolStripMenuItem
        Me.NonIRASubscriberListToolStripMenuItem.Name = "NonIRASubscriberListToolStripMenuItem"
        Me.NonIRASubscriberListToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.NonIRASubscriberListToolStripMenuItem.Text = "Non IRA Subscriber List"
        Me.NonIRASubscriberListToolStripMenuItem.Visible = False
        'ComprisionListWithEDPNSDLToolStripMenuItem
        Me.ComprisionListWithEDPNSDLToolStripMenuItem.Name = "ComprisionListWithEDPNSDLToolStripMenuItem"
        Me.ComprisionListWithEDPNSDLToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.ComprisionListWithEDPNSDLToolStripMenuItem.Text = "Comprision List with EDP && NSDL"
        Me.ComprisionListWithEDPNSDLToolStripMenuItem.Visible = False
        'TranferINOUTToolStripMenuItem
        Me.TranferINOUTToolStripMenuItem.Name = "TranferINOUTToolStripMenuItem"
        Me.TranferINOUTToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.TranferINOUTToolStripMenuItem.Text = "Tranfer IN && OUT"
        Me.TranferINOUTToolStripMenuItem.Visible = False
        'ListOfPersonsOUTOfNERToolStripMenuItem
        Me.ListOfPersonsOUTOfNERToolStripMenuItem.Name = "ListOfPersonsOUTOfNERToolStripMenuItem"
        Me.ListOfPersonsOUTOfNERToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.ListOfPersonsOUTOfNERToolStripMenuItem.Text = "Monthly List of Persons OUT of NER "
        Me.ListOfPersonsOUTOfNERToolStripMenuItem.Visible = False
        'ListOfPersonsToolStripMenuItem
        Me.ListOfPersonsToolStripMenuItem.Name = "ListOfPersonsToolStripMenuItem"
        Me.ListOfPersonsToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.ListOfPersonsToolStripMenuItem.Text = "Monthly List of Persons out of Our PAO"
        Me.ListOfPersonsToolStripMenuItem.Visible = False
        'MonthlyBUWithoutDDOToolStripMenuItem
        Me.MonthlyBUWithoutDDOToolStripMenuItem.Name = "MonthlyBUWithoutDDOToolStripMenuItem"
        Me.MonthlyBUWithoutDDOToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.MonthlyBUWithoutDDOToolStripMenuItem.Text = "Monthly BU without DDO Code"
        Me.MonthlyBUWithoutDDOToolStripMenuItem.Visible = False
        'MonthlyBUWiseTotalToolStripMenuItem
        Me.MonthlyBUWiseTotalToolStripMenuItem.Name = "MonthlyBUWiseTotalToolStripMenuItem"
        Me.MonthlyBUWiseTotalToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.MonthlyBUWiseTotalToolStripMenuItem.Text = "Monthly BU Wise Total"
        Me.MonthlyBUWiseTotalToolStripMenuItem.Visible = False
        'DetailOfAllUploadedDataToolStripMenuItem
        Me.DetailOfAllUploadedDataToolStripMenuItem.Name = "DetailOfAllUploadedDataToolStripMenuItem"
        Me.DetailOfAllUploadedDataToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.DetailOfAllUploadedDataToolStripMenuItem.Text = "Detail of All Uploaded Data"
        Me.DetailOfAllUploadedDataToolStripMenuItem.Visible = False
        'TotalOfPranlessContributionsToolStripMenuItem
        Me.TotalOfPranlessContributionsToolStripMenuItem.Name = "TotalOfPranlessContributionsToolStripMenuItem"
        Me.TotalOfPranlessContributionsToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.TotalOfPranlessContributionsToolStripMenuItem.Text = "Total of Pranless Contributions"
        Me.TotalOfPranlessContributionsToolStripMenuItem.Visible = False
        'GotoEntryModuleToolStripMenuItem
        Me.GotoEntryModuleToolStripMenuItem.Image = My.Resources.Resources.meldeviaback
        Me.GotoEntryModuleToolStripMenuItem.Name = "GotoEntryModuleToolStripMenuItem"
        Me.GotoEntryModuleToolStripMenuItem.Size = New System.Drawing.Size(177, 23)
        Me.GotoEntryModuleToolStripMenuItem.Text = "Goto Upload &Module"
        'ToolStripMenuItem3
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpdatePRANToolStripMenuItem, Me.UpdateBillUnitsDDOCodeToolStripMenuItem})
        Me.ToolStripMenuItem3.Image = My.Resources.Resources.refresh
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(85, 23)
        Me.ToolStripMenuItem3.Text = "Up&date"
        'UpdatePRANToolStripMenuItem
        Me.UpdatePRANToolStripMenuItem.Name = "UpdatePRANToolStripMenuItem"
        Me.UpdatePRANToolStripMenuItem.Size = New System.Drawing.Size(275, 24)
        Me.UpdatePRANToolStripMenuItem.Text = "Update PRAN"
        'UpdateBillUnitsDDOCodeToolStripMenuItem
        Me.UpdateBillUnitsDDOCodeToolStripMenuItem.Enabled = False
        Me.UpdateBillUnitsDDOCodeToolStripMenuItem.Name = "UpdateBillUnitsDDOCodeToolStripMenuItem"
        Me.UpdateBillUnitsDDOCodeToolStripMenuItem.Size = New System.Drawing.Size(275, 24)
        Me.UpdateBillUnitsDDOCodeToolStripMenuItem.Text = "Update Bill Unit's DDO Code"
        Me.UpdateBillUnitsDDOCodeToolStripMenuItem.Visible = False
        'BackupToolStripMenuItem
        Me.BackupToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackupToolStripMenuItem1, Me.ToolStripMenuItem4, Me.ExportAllDataToolStripMenuItem, Me.SendBackupMailToolStripMenuItem, Me.SendMailToOthersToolStripMenuItem, Me.ReIndexOfDataBaseToolStripMenuItem})
        Me.BackupToolStripMenuItem.Image = My.Resources.Resources.UserIcon_Gears
        Me.BackupToolStripMenuItem.Name = "BackupToolStripMenuItem"
        Me.BackupToolStripMenuItem.Size = New System.Drawing.Size(89, 23)
        Me.BackupToolStripMenuItem.Text = "&Utilities"
        'BackupToolStripMenuItem1
        Me.BackupToolStripMenuItem1.Name = "BackupToolStripMenuItem1"
        Me.BackupToolStripMenuItem1.Size = New System.Drawing.Size(307, 24)
        Me.BackupToolStripMenuItem1.Text = "Backup"
        'ToolStripMenuItem4
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(307, 24)
        Me.ToolStripMenuItem4.Text = "Restore"
        Me.ToolStripMenuItem4.Visible = False
        'ExportAllDataToolStripMenuItem
        Me.ExportAllDataToolStripMenuItem.Name = "ExportAllDataToolStripMenuItem"
        Me.ExportAllDataToolStripMenuItem.Size = New System.Drawing.Size(307, 24)
        Me.ExportAllDataToolStripMenuItem.Text = "Make Data in Mail Format"
        'SendBackupMailToolStripMenuItem
        Me.SendBackupMailToolStripMenuItem.Name = "SendBackupMailToolStripMenuItem"
        Me.SendBackupMailToolStripMenuItem.Size = New System.Drawing.Size(307, 24)
        Me.SendBackupMailToolStripMenuItem.Text = "Send Mail To Meldevia Computers"
        'SendMailToOthersToolStripMenuItem
        Me.SendMailToOthersToolStripMenuItem.Name = "SendMailToOthersToolStripMenuItem"
        Me.SendMailToOthersToolStripMenuItem.Size = New System.Drawing.Size(307, 24)
        Me.SendMailToOthersToolStripMenuItem.Text = "Send Mail To Others"
        'ReIndexOfDataBaseToolStripMenuItem
        Me.ReIndexOfDataBaseToolStripMenuItem.Name = "ReIndexOfDataBaseToolStripMenuItem"
        Me.ReIndexOfDataBaseToolStripMenuItem.Size = New System.Drawing.Size(307, 24)
        Me.ReIndexOfDataBaseToolStripMenuItem.Text = "Re Index of DataBase"
        'HelpToolStripMenuItem
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutUsToolStripMenuItem, Me.SearchToolStripMenuItem})
        Me.HelpToolStripMenuItem.Image = My.Resources.Resources.News_icon1
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(69, 23)
        Me.HelpToolStripMenuItem.Text = "&Help"
        'AboutUsToolStripMenuItem
        Me.AboutUsToolStripMenuItem.Name = "AboutUsToolStripMenuItem"
        Me.AboutUsToolStripMenuItem.Size = New System.Drawing.Size(140, 24)
        Me.AboutUsToolStripMenuItem.Text = "About Us"
        'SearchToolStripMenuItem
        Me.SearchToolStripMenuItem.Image = My.Resources.Resources.search
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(140, 24)
        Me.SearchToolStripMenuItem.Text = "Search"
        'ExitToolStripMenuItem
        Me.ExitToolStripMenuItem.Image = My.Resources.Resources.log_off
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(64, 23)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        'SpecialReportsToolStripMenuItem
        Me.SpecialReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReportBeforeUploadToolStripMenuItem})
        Me.SpecialReportsToolStripMenuItem.Name = "SpecialReportsToolStripMenuItem"
        Me.SpecialReportsToolStripMenuItem.Size = New System.Drawing.Size(137, 23)
        Me.SpecialReportsToolStripMenuItem.Text = "Meldevia Reports"
        Me.SpecialReportsToolStripMenuItem.Visible = False
        'ReportBeforeUploadToolStripMenuItem
        Me.ReportBeforeUploadToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem6, Me.ToolStripSeparator3, Me.ListOfPersonsPRANNotMatchingWithIPASSRecordToolStripMenuItem, Me.ToolStripMenuItem5, Me.InvalidLengthOfPPANToolStripMenuItem1, Me.InvalidLengthOfPRANToolStripMenuItem1, Me.DataFromDataNotSendTableToolStripMenuItem, Me.ListOfInvalidPRANInEmpDetailFileToolStripMenuItem, Me.ToolStripSeparator1, Me.EmpFoundInNPSButNotInEmpDetailToolStripMenuItem, Me.ToolStripMenuItem7, Me.EmpFoundInEmpdetailButNotInNPSToolStripMenuItem, Me.DataInNpsButNotInUploadDataNsdlToolStripMenuItem, Me.ToolStripSeparator2, Me.WorkshopBUNotFoundToolStripMenuItem, Me.ToolStripSeparator4, Me.NPSNumberNotFoundInUploadTableFromInstallationToolStripMenuItem1, Me.ToolStripMenuItem8, Me.PRANLessTotalToolStripMenuItem1, Me.BalanceToolStripMenuItem, Me.DataForCountToolStripMenuItem, Me.YearlySummeryToolStripMenuItem, Me.CurrentMonthDataNotSendToolStripMenuItem, Me.SummeryOfUploadedDataToolStripMenuItem})
        Me.ReportBeforeUploadToolStripMenuItem.Name = "ReportBeforeUploadToolStripMenuItem"
        Me.ReportBeforeUploadToolStripMenuItem.Size = New System.Drawing.Size(265, 24)
        Me.ReportBeforeUploadToolStripMenuItem.Text = "Report Before/After Upload"
        'ToolStripMenuItem6
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(485, 24)
        Me.ToolStripMenuItem6.Text = "Reports"
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(482, 6)
        'ListOfPersonsPRANNotMatchingWithIPASSRecordToolStripMenuItem
        Me.ListOfPersonsPRANNotMatchingWithIPASSRecordToolStripMenuItem.Name = "ListOfPersonsPRANNotMatchingWithIPASSRecordToolStripMenuItem"
        Me.ListOfPersonsPRANNotMatchingWithIPASSRecordToolStripMenuItem.Size = New System.Drawing.Size(485, 24)
        Me.ListOfPersonsPRANNotMatchingWithIPASSRecordToolStripMenuItem.Text = "1.  List of Persons PRAN Not Matching With IPASS Record"
        'ToolStripMenuItem5
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(485, 24)
        Me.ToolStripMenuItem5.Text = "2.  PPAN USED MORE THEN ONE TIME"
        'InvalidLengthOfPPANToolStripMenuItem1
        Me.InvalidLengthOfPPANToolStripMenuItem1.Name = "InvalidLengthOfPPANToolStripMenuItem1"
        Me.InvalidLengthOfPPANToolStripMenuItem1.Size = New System.Drawing.Size(485, 24)
        Me.InvalidLengthOfPPANToolStripMenuItem1.Text = "3.  Invalid Length of PPAN"
        'InvalidLengthOfPRANToolStripMenuItem1
        Me.InvalidLengthOfPRANToolStripMenuItem1.Name = "InvalidLengthOfPRANToolStripMenuItem1"
        Me.InvalidLengthOfPRANToolStripMenuItem1.Size = New System.Drawing.Size(485, 24)
        Me.InvalidLengthOfPRANToolStripMenuItem1.Text = "4.  Invalid Length of PRAN"
        'DataFromDataNotSendTableToolStripMenuItem
        Me.DataFromDataNotSendTableToolStripMenuItem.Name = "DataFromDataNotSendTableToolStripMenuItem"
        Me.DataFromDataNotSendTableToolStripMenuItem.Size = New System.Drawing.Size(485, 24)
        Me.DataFromDataNotSendTableToolStripMenuItem.Text = "5.  Data from Data Not Send Table"
        'ListOfInvalidPRANInEmpDetailFileToolStripMenuItem
        Me.ListOfInvalidPRANInEmpDetailFileToolStripMenuItem.Name = "ListOfInvalidPRANInEmpDetailFileToolStripMenuItem"
        Me.ListOfInvalidPRANInEmpDetailFileToolStripMenuItem.Size = New System.Drawing.Size(485, 24)
        Me.ListOfInvalidPRANInEmpDetailFileToolStripMenuItem.Text = "6.  List of Invalid PRAN in Emp Detail File"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(482, 6)
        'EmpFoundInNPSButNotInEmpDetailToolStripMenuItem
        Me.EmpFoundInNPSButNotInEmpDetailToolStripMenuItem.Name = "EmpFoundInNPSButNotInEmpDetailToolStripMenuItem"
        Me.EmpFoundInNPSButNotInEmpDetailToolStripMenuItem.Size = New System.Drawing.Size(485, 24)
        Me.EmpFoundInNPSButNotInEmpDetailToolStripMenuItem.Text = "7.  Emp Found in NPS but Not in EmpDetail "
        'EmpFoundInEmpdetailButNotInNPSToolStripMenuItem
        Me.EmpFoundInEmpdetailButNotInNPSToolStripMenuItem.Name = "EmpFoundInEmpdetailButNotInNPSToolStripMenuItem"
        Me.EmpFoundInEmpdetailButNotInNPSToolStripMenuItem.Size = New System.Drawing.Size(485, 24)
        Me.EmpFoundInEmpdetailButNotInNPSToolStripMenuItem.Text = "8.  Emp Found in Empdetail but not in NPS"
        'DataInNpsButNotInUploadDataNsdlToolStripMenuItem
        Me.DataInNpsButNotInUploadDataNsdlToolStripMenuItem.Name = "DataInNpsButNotInUploadDataNsdlToolStripMenuItem"
        Me.DataInNpsButNotInUploadDataNsdlToolStripMenuItem.Size = New System.Drawing.Size(485, 24)
        Me.DataInNpsButNotInUploadDataNsdlToolStripMenuItem.Text = "9.  Data in nps but not in upload data nsdl"
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(482, 6)
        'WorkshopBUNotFoundToolStripMenuItem
        Me.WorkshopBUNotFoundToolStripMenuItem.Name = "WorkshopBUNotFoundToolStripMenuItem"
        Me.WorkshopBUNotFoundToolStripMenuItem.Size = New System.Drawing.Size(485, 24)
        Me.WorkshopBUNotFoundToolStripMenuItem.Text = "10.  Workshop BU Not Found"
        'ToolStripSeparator4
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(482, 6)
        'NPSNumberNotFoundInUploadTableFromInstallationToolStripMenuItem1
        Me.NPSNumberNotFoundInUploadTableFromInstallationToolStripMenuItem1.Name = "NPSNumberNotFoundInUploadTableFromInstallationToolStripMenuItem1"
        Me.NPSNumberNotFoundInUploadTableFromInstallationToolStripMenuItem1.Size = New System.Drawing.Size(485, 24)
        Me.NPSNumberNotFoundInUploadTableFromInstallationToolStripMenuItem1.Text = "11. NPS Number Not Found in Upload Table from Installation"
        'ToolStripMenuItem8
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(485, 24)
        Me.ToolStripMenuItem8.Text = "12. NPS Number Not Found in Upload Table All"
        'PRANLessTotalToolStripMenuItem1
        Me.PRANLessTotalToolStripMenuItem1.Name = "PRANLessTotalToolStripMenuItem1"
        Me.PRANLessTotalToolStripMenuItem1.Size = New System.Drawing.Size(485, 24)
        Me.PRANLessTotalToolStripMenuItem1.Text = "13.  PRAN Less Total"
        'BalanceToolStripMenuItem
        Me.BalanceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MoreThanZeroToolStripMenuItem, Me.LessThanZeroToolStripMenuItem, Me.ToolStripMenuItem9, Me.AllToolStripMenuItem4})
        Me.BalanceToolStripMenuItem.Name = "BalanceToolStripMenuItem"
        Me.BalanceToolStripMenuItem.Size = New System.Drawing.Size(485, 24)
        Me.BalanceToolStripMenuItem.Text = "14. Balance"
        'MoreThanZeroToolStripMenuItem
        Me.MoreThanZeroToolStripMenuItem.Name = "MoreThanZeroToolStripMenuItem"
        Me.MoreThanZeroToolStripMenuItem.Size = New System.Drawing.Size(205, 24)
        Me.MoreThanZeroToolStripMenuItem.Text = "1. More Than Zero"
        'LessThanZeroToolStripMenuItem
        Me.LessThanZeroToolStripMenuItem.Name = "LessThanZeroToolStripMenuItem"
        Me.LessThanZeroToolStripMenuItem.Size = New System.Drawing.Size(205, 24)
        Me.LessThanZeroToolStripMenuItem.Text = "2. Less Than Zero"
        'ToolStripMenuItem9
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(205, 24)
        Me.ToolStripMenuItem9.Text = "3. Zero"
        'AllToolStripMenuItem4
        Me.AllToolStripMenuItem4.Name = "AllToolStripMenuItem4"
        Me.AllToolStripMenuItem4.Size = New System.Drawing.Size(205, 24)
        Me.AllToolStripMenuItem4.Text = "4. All"
        'DataForCountToolStripMenuItem
        Me.DataForCountToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InputToolStripMenuItem, Me.OutputToolStripMenuItem})
        Me.DataForCountToolStripMenuItem.Name = "DataForCountToolStripMenuItem"
        Me.DataForCountToolStripMenuItem.Size = New System.Drawing.Size(485, 24)
        Me.DataForCountToolStripMenuItem.Text = "Data for Count"
        'InputToolStripMenuItem
        Me.InputToolStripMenuItem.Name = "InputToolStripMenuItem"
        Me.InputToolStripMenuItem.Size = New System.Drawing.Size(124, 24)
        Me.InputToolStripMenuItem.Text = "Input"
        'OutputToolStripMenuItem
        Me.OutputToolStripMenuItem.Name = "OutputToolStripMenuItem"
        Me.OutputToolStripMenuItem.Size = New System.Drawing.Size(124, 24)
        Me.OutputToolStripMenuItem.Text = "Output"
        'YearlySummeryToolStripMenuItem
        Me.YearlySummeryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InputToolStripMenuItem1, Me.OutputToolStripMenuItem1, Me.EmpListFromLedgerOrederByNameToolStripMenuItem})
        Me.YearlySummeryToolStripMenuItem.Name = "YearlySummeryToolStripMenuItem"
        Me.YearlySummeryToolStripMenuItem.Size = New System.Drawing.Size(485, 24)
        Me.YearlySummeryToolStripMenuItem.Text = "Yearly Summery"
        'InputToolStripMenuItem1
        Me.InputToolStripMenuItem1.Name = "InputToolStripMenuItem1"
        Me.InputToolStripMenuItem1.Size = New System.Drawing.Size(350, 24)
        Me.InputToolStripMenuItem1.Text = "Input"
        'OutputToolStripMenuItem1
        Me.OutputToolStripMenuItem1.Name = "OutputToolStripMenuItem1"
        Me.OutputToolStripMenuItem1.Size = New System.Drawing.Size(350, 24)
        Me.OutputToolStripMenuItem1.Text = "Output"
        'EmpListFromLedgerOrederByNameToolStripMenuItem
        Me.EmpListFromLedgerOrederByNameToolStripMenuItem.Name = "EmpListFromLedgerOrederByNameToolStripMenuItem"
        Me.EmpListFromLedgerOrederByNameToolStripMenuItem.Size = New System.Drawing.Size(350, 24)
        Me.EmpListFromLedgerOrederByNameToolStripMenuItem.Text = "Emp List From Ledger (Order By Name)"
        'CurrentMonthDataNotSendToolStripMenuItem
        Me.CurrentMonthDataNotSendToolStripMenuItem.Name = "CurrentMonthDataNotSendToolStripMenuItem"
        Me.CurrentMonthDataNotSendToolStripMenuItem.Size = New System.Drawing.Size(485, 24)
        Me.CurrentMonthDataNotSendToolStripMenuItem.Text = "Current Month Data Not Send"
        'SummeryOfUploadedDataToolStripMenuItem
        Me.SummeryOfUploadedDataToolStripMenuItem.Name = "SummeryOfUploadedDataToolStripMenuItem"
        Me.SummeryOfUploadedDataToolStripMenuItem.Size = New System.Drawing.Size(485, 24)
        Me.SummeryOfUploadedDataToolStripMenuItem.Text = "Summery of Uploaded Data"
        'GroupBox1
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(214, 46)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(755, 587)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        'Label39
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(-1, 462)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(733, 10)
        Me.Label39.TabIndex = 67
        Me.Label39.Text = resources.GetString("Label39.Text")
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Blue
        Me.Label40.Location = New System.Drawing.Point(339, 483)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(17, 19)
        Me.Label40.TabIndex = 66
        Me.Label40.Text = "0"
        'Label41
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Crimson
        Me.Label41.Location = New System.Drawing.Point(27, 478)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(99, 16)
        Me.Label41.TabIndex = 65
        Me.Label41.Text = "Invalid PPAN"
        'Label38
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(26, 371)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(703, 26)
        Me.Label38.TabIndex = 64
        Me.Label38.Text = "-"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label36
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Blue
        Me.Label36.Location = New System.Drawing.Point(339, 352)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(17, 19)
        Me.Label36.TabIndex = 63
        Me.Label36.Text = "0"
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Crimson
        Me.Label37.Location = New System.Drawing.Point(26, 341)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(285, 16)
        Me.Label37.TabIndex = 62
        Me.Label37.Text = "Book Balance (Upload-(Input+Reserve))"
        'Label35
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(0, 325)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(740, 18)
        Me.Label35.TabIndex = 61
        Me.Label35.Text = resources.GetString("Label35.Text")
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Blue
        Me.Label32.Location = New System.Drawing.Point(339, 286)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(17, 19)
        Me.Label32.TabIndex = 59
        Me.Label32.Text = "0"
        'Label33
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(33, 310)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(708, 26)
        Me.Label33.TabIndex = 58
        Me.Label33.Text = "-"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Crimson
        Me.Label34.Location = New System.Drawing.Point(28, 292)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(180, 16)
        Me.Label34.TabIndex = 57
        Me.Label34.Text = "Total  Upload Amount (₹)"
        'Label30
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(-3, 530)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(732, 14)
        Me.Label30.TabIndex = 56
        Me.Label30.Text = resources.GetString("Label30.Text")
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label29
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(-1, 502)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(730, 10)
        Me.Label29.TabIndex = 55
        Me.Label29.Text = resources.GetString("Label29.Text")
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label28
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(-1, 430)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(741, 10)
        Me.Label28.TabIndex = 54
        Me.Label28.Text = resources.GetString("Label28.Text")
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label27
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(-1, 393)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(741, 14)
        Me.Label27.TabIndex = 53
        Me.Label27.Text = resources.GetString("Label27.Text")
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label26
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(0, 263)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(749, 23)
        Me.Label26.TabIndex = 52
        Me.Label26.Text = resources.GetString("Label26.Text")
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label25
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(0, 181)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(749, 27)
        Me.Label25.TabIndex = 51
        Me.Label25.Text = resources.GetString("Label25.Text")
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label24
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(0, 128)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(749, 11)
        Me.Label24.TabIndex = 50
        Me.Label24.Text = resources.GetString("Label24.Text")
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label23
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(0, 68)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(755, 14)
        Me.Label23.TabIndex = 49
        Me.Label23.Text = resources.GetString("Label23.Text")
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(339, 512)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(17, 19)
        Me.Label21.TabIndex = 48
        Me.Label21.Text = "0"
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Crimson
        Me.Label22.Location = New System.Drawing.Point(27, 511)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(88, 16)
        Me.Label22.TabIndex = 47
        Me.Label22.Text = "PRANLESS"
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(339, 443)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(17, 19)
        Me.Label19.TabIndex = 46
        Me.Label19.Text = "0"
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Crimson
        Me.Label20.Location = New System.Drawing.Point(27, 440)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(129, 16)
        Me.Label20.TabIndex = 45
        Me.Label20.Text = "Actual Emp Count"
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(339, 411)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(17, 19)
        Me.Label17.TabIndex = 44
        Me.Label17.Text = "0"
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Crimson
        Me.Label18.Location = New System.Drawing.Point(27, 411)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(129, 16)
        Me.Label18.TabIndex = 43
        Me.Label18.Text = "Actual Emp Count"
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(200, 556)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(352, 16)
        Me.Label16.TabIndex = 42
        Me.Label16.Text = "All Amount = Emp Contribution + Govt. Contribution"
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(339, 204)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 19)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "0"
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(339, 144)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(17, 19)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "0"
        'Label11
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(33, 248)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(716, 18)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "-"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label5
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(33, 106)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(704, 33)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "-"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label8
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(29, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(720, 21)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "-"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(339, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 19)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "0"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(338, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 19)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "0"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Crimson
        Me.Label9.Location = New System.Drawing.Point(28, 208)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(162, 16)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Total  Input Amount (₹)"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Crimson
        Me.Label6.Location = New System.Drawing.Point(28, 148)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(230, 16)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Data Total Reserved Amount (₹)"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Crimson
        Me.Label2.Location = New System.Drawing.Point(28, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(253, 16)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Upload Amount  Last  Month Only(₹)"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Crimson
        Me.Label1.Location = New System.Drawing.Point(27, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(231, 16)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Input Amount Last  Month Only(₹)"
        'Label10
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(366, 198)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(529, 35)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "-"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'ToolStripMenuItem7
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(485, 24)
        Me.ToolStripMenuItem7.Text = "7.1  PRAN FOUND IN NPS FILE BUT NOT IN EMPDATA"
        'ReportModule
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = My.Resources.Resources.hello_retirement_pension_mug_p1682316361221290622gjod_400
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1013, 721)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Label10)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "ReportModule"
        Me.Text = "Audit And Report Module"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
