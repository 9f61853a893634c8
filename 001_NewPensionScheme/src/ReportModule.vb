Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.Odbc
Imports System.Runtime.InteropServices.Marshal
Imports System.Security.Cryptography
Imports System.Math
Imports System.Collections.Generic
Imports MySql.Data.MySqlClient
Imports FendaRix.Arithmetic
Imports RupeeToWord.rupeeToWord
Imports FendaRix.DataGridViewSaveLoadAndExcelExport
Imports FendaRix.Zipper
Imports System.Net.Mail
Imports NewPensionScheme.Database1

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
    ''' One MailMessage is created with the form and kept for its whole life. Recipients, subject
    ''' and attachments set on it stay there for the next send unless they are cleared first.
    ''' </summary>
    Dim mail As New MailMessage()
    ''' <summary>
    ''' Holds Nothing until a send assigns it. An Attachment keeps its content stream open until it
    ''' or its owning MailMessage is disposed.
    ''' </summary>
    Dim attachToMsg As Attachment

    ''' <summary>
    ''' Every WithEvents field above is Nothing until this call assigns it. No code in the
    ''' constructor may touch a control, menu item or label before it, or it gets a
    ''' NullReferenceException. Handles clauses also only attach once the fields are set.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Base disposal sits in Finally so the form's own handle and controls are still released
        ' when disposing the component container throws.
        Try
            ' The container is touched only when disposing is True. On the finalizer path (False)
            ' other managed objects may already be finalized and must not be used. The container
            ' can also be Nothing when no component was ever registered in it.
            If disposing AndAlso components IsNot Nothing Then
                ' One call disposes every component that was added to the container.
                components.Dispose()
            End If
        Finally
            ' This must run exactly once per Dispose call and after the container, so the base
            ' form tears down the control tree last.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
