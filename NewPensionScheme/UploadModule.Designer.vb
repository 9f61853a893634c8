<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UploadModule
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UploadModule))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.DataEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UplodingFromEDPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DataEntryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.UploadFromIPASToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReturnEntryFromNSDLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UTRDetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransferSubsciberAmountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MonthlyDataForUploadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GotoReportModuleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutUsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RegistertionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Chocolate
        Me.MenuStrip1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataEntryToolStripMenuItem, Me.ToolStripMenuItem1, Me.GotoReportModuleToolStripMenuItem, Me.HelpToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(839, 27)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DataEntryToolStripMenuItem
        '
        Me.DataEntryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UplodingFromEDPToolStripMenuItem, Me.DataEntryToolStripMenuItem1, Me.UploadFromIPASToolStripMenuItem, Me.ReturnEntryFromNSDLToolStripMenuItem, Me.UTRDetailToolStripMenuItem, Me.TransferSubsciberAmountToolStripMenuItem})
        Me.DataEntryToolStripMenuItem.Image = Global.NewPensionScheme.My.Resources.Resources.a_boytyping
        Me.DataEntryToolStripMenuItem.Name = "DataEntryToolStripMenuItem"
        Me.DataEntryToolStripMenuItem.Size = New System.Drawing.Size(111, 23)
        Me.DataEntryToolStripMenuItem.Text = "Data Entry"
        '
        'UplodingFromEDPToolStripMenuItem
        '
        Me.UplodingFromEDPToolStripMenuItem.Enabled = False
        Me.UplodingFromEDPToolStripMenuItem.Name = "UplodingFromEDPToolStripMenuItem"
        Me.UplodingFromEDPToolStripMenuItem.Size = New System.Drawing.Size(512, 24)
        Me.UplodingFromEDPToolStripMenuItem.Text = "Uploding From EDP"
        Me.UplodingFromEDPToolStripMenuItem.Visible = False
        '
        'DataEntryToolStripMenuItem1
        '
        Me.DataEntryToolStripMenuItem1.Name = "DataEntryToolStripMenuItem1"
        Me.DataEntryToolStripMenuItem1.Size = New System.Drawing.Size(512, 24)
        Me.DataEntryToolStripMenuItem1.Text = "Local Data Entry"
        '
        'UploadFromIPASToolStripMenuItem
        '
        Me.UploadFromIPASToolStripMenuItem.Enabled = False
        Me.UploadFromIPASToolStripMenuItem.Name = "UploadFromIPASToolStripMenuItem"
        Me.UploadFromIPASToolStripMenuItem.Size = New System.Drawing.Size(512, 24)
        Me.UploadFromIPASToolStripMenuItem.Text = "Upload From IPAS"
        '
        'ReturnEntryFromNSDLToolStripMenuItem
        '
        Me.ReturnEntryFromNSDLToolStripMenuItem.Enabled = False
        Me.ReturnEntryFromNSDLToolStripMenuItem.Name = "ReturnEntryFromNSDLToolStripMenuItem"
        Me.ReturnEntryFromNSDLToolStripMenuItem.Size = New System.Drawing.Size(512, 24)
        Me.ReturnEntryFromNSDLToolStripMenuItem.Text = "Return From NSDL"
        '
        'UTRDetailToolStripMenuItem
        '
        Me.UTRDetailToolStripMenuItem.Enabled = False
        Me.UTRDetailToolStripMenuItem.Name = "UTRDetailToolStripMenuItem"
        Me.UTRDetailToolStripMenuItem.Size = New System.Drawing.Size(512, 24)
        Me.UTRDetailToolStripMenuItem.Text = "UTR Detail"
        Me.UTRDetailToolStripMenuItem.Visible = False
        '
        'TransferSubsciberAmountToolStripMenuItem
        '
        Me.TransferSubsciberAmountToolStripMenuItem.Enabled = False
        Me.TransferSubsciberAmountToolStripMenuItem.Name = "TransferSubsciberAmountToolStripMenuItem"
        Me.TransferSubsciberAmountToolStripMenuItem.Size = New System.Drawing.Size(512, 24)
        Me.TransferSubsciberAmountToolStripMenuItem.Text = "Transfer Subsciber Amount to Another Subscriber Uploaded Data"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MonthlyDataForUploadToolStripMenuItem})
        Me.ToolStripMenuItem1.Image = Global.NewPensionScheme.My.Resources.Resources.Printer_icon
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(84, 23)
        Me.ToolStripMenuItem1.Text = "Report"
        '
        'MonthlyDataForUploadToolStripMenuItem
        '
        Me.MonthlyDataForUploadToolStripMenuItem.Name = "MonthlyDataForUploadToolStripMenuItem"
        Me.MonthlyDataForUploadToolStripMenuItem.Size = New System.Drawing.Size(246, 24)
        Me.MonthlyDataForUploadToolStripMenuItem.Text = "Monthly Data for Upload"
        '
        'GotoReportModuleToolStripMenuItem
        '
        Me.GotoReportModuleToolStripMenuItem.Image = Global.NewPensionScheme.My.Resources.Resources.PP_bill_file_folder_09555287594
        Me.GotoReportModuleToolStripMenuItem.Name = "GotoReportModuleToolStripMenuItem"
        Me.GotoReportModuleToolStripMenuItem.Size = New System.Drawing.Size(177, 23)
        Me.GotoReportModuleToolStripMenuItem.Text = "Goto Report Module"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutUsToolStripMenuItem, Me.RegistertionToolStripMenuItem, Me.SearchToolStripMenuItem})
        Me.HelpToolStripMenuItem.Image = Global.NewPensionScheme.My.Resources.Resources.News_icon
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(69, 23)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutUsToolStripMenuItem
        '
        Me.AboutUsToolStripMenuItem.Name = "AboutUsToolStripMenuItem"
        Me.AboutUsToolStripMenuItem.Size = New System.Drawing.Size(161, 24)
        Me.AboutUsToolStripMenuItem.Text = "About Us"
        '
        'RegistertionToolStripMenuItem
        '
        Me.RegistertionToolStripMenuItem.Name = "RegistertionToolStripMenuItem"
        Me.RegistertionToolStripMenuItem.Size = New System.Drawing.Size(161, 24)
        Me.RegistertionToolStripMenuItem.Text = "Registration"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(161, 24)
        Me.SearchToolStripMenuItem.Text = "Search"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = Global.NewPensionScheme.My.Resources.Resources.log_off
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(64, 23)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'UploadModule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.NewPensionScheme.My.Resources.Resources.hello_retirement_pension_mug_p1682316361221290622gjod_400
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(839, 507)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "UploadModule"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Upload Module"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DataEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UplodingFromEDPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataEntryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GotoReportModuleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonthlyDataForUploadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutUsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistertionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadFromIPASToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReturnEntryFromNSDLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UTRDetailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferSubsciberAmountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
