<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ReportModule
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents YearlySummeryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InputToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutputToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CurrentMonthDataNotSendToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SummeryOfUploadedDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListOfAllBillUnitsToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListOfAllRecordMonthBasisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EmpListFromLedgerOrederByNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Construction only builds the controls. frmRepoNew reads this form's Reports menu through its
    ''' Owner, so an instance must exist and own that form before the list loads.
    ''' </summary>
    Public Sub New()
        ' The controls exist only after this call; nothing may touch them before it.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally lets the base Form release its own handle and child controls even when
        ' disposing the component container throws.
        Try
            ' On the finalizer path (disposing False) other managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                ' components holds the designer-created parts that are not controls. It stays
                ' Nothing when there are none, hence the check.
                components.Dispose()
            End If
        Finally
            ' This runs on both paths, so the base class always sees the same disposing flag.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
