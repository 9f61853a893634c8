' Runs the report menu of the main report form: each menu click either opens a separate list form
' or runs a stored procedure and shows its result in a Crystal Reports viewer. List forms are made
' owned by this form, and some handlers also set the shared pQuery or pStatus values next to
' creating the form. Report handlers collect parameters with InputBox, fill a DataSet from a
' stored procedure over a new SqlConnection built from DATABASEModule.ServerAdd, bind the first
' table to a report set to legal paper in landscape, and show it in a new frmrepo. The wait cursor
' is reset in a Finally block, so after an error the cursor is normal again while the exception
' still leaves the handler.
Imports CrystalDecisions.Shared
Partial Public Class ReportModule
    Inherits System.Windows.Forms.Form

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        Me.Close()
    End Sub

    Private Sub ListOfEmployeesAsEntryAndNSDLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim f As New frmlistofedpandnsdl
        ' AddOwnedForm ties the new form to this one, so it stays above this form and is minimized
        ' and closed together with it.
        AddOwnedForm(f)
        f.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub TotalMonthWiseDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalMonthWiseDataToolStripMenuItem.Click
        Dim f As New TotalMonthWise
        AddOwnedForm(f)
        f.Show()
    End Sub

    Private Sub TotalMonthWiseBillUnitWiseDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalMonthWiseBillUnitWiseDataToolStripMenuItem.Click
        Dim f As New Total_Month_Wise_Uploaded_Data
        AddOwnedForm(f)
        f.Show()
    End Sub

    Private Sub MonthlyZeroSalaryReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' pQuery is a shared value holding a stored procedure name; it is assigned before the form
        ' is created and shown.
        pQuery = "spMonthlyZeroReport"
        Dim frm As New frmmonthlyzerorepport
        AddOwnedForm(frm)
        frm.Text = "Year Wise Zero Salary Report"
        frm.Show()
    End Sub

    Private Sub DualPRANToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DualPRANToolStripMenuItem.Click
        Dim frm As New frmdualpran
        AddOwnedForm(frm)
        frm.Text = "List of Dual PRAN Users"
        frm.Show()
    End Sub

    Private Sub DualPPANToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DualPPANToolStripMenuItem.Click
        Dim f As New frmDualPPAN
        f.Text = "List of Dual PPAN Users"
        AddOwnedForm(f)
        f.Show()
    End Sub

    Private Sub EmployeesDetailAtAGlanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeesDetailAtAGlanceToolStripMenuItem.Click
        Dim frm As New frmEmployeeAtGlance
        AddOwnedForm(frm)
        frm.Text = "All Employees Detail"
        frm.Show()
        ' pStatus is emptied for the unfiltered list, while the audited and unaudited handlers
        ' below put a WHERE clause on Cur_Stat into it; all three open the same
        ' frmEmployeeAtGlance type.
        pStatus = ""
    End Sub

    Private Sub ListOfPersonsWhichDataCanNotBeUploadOnNSDLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub BlankPRANToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlankPRANToolStripMenuItem.Click
        ' frmPRANNOTALOTTED serves several lists: this handler, the PPAN one below and the
        ' PRAN-mismatch one differ only in the procedure name put in pQuery and in the caption.
        pQuery = "spBlankPRAN"
        Dim frm As New frmPRANNOTALOTTED
        AddOwnedForm(frm)
        frm.Text = "List Of Persons PRAN Not Alloted"
        frm.Show()

    End Sub

    Private Sub ListOfPersonsPPANNotAllotedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListOfPersonsPPANNotAllotedToolStripMenuItem.Click
        pQuery = "spPPANNotAlloted"
        Dim frm As New frmPRANNOTALOTTED
        AddOwnedForm(frm)
        frm.Text = "List Of Persons PPAN Not Alloted"
        frm.Show()

    End Sub

    Private Sub AllEmployeesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllEmployeesToolStripMenuItem1.Click
        Exit Sub
    End Sub

    Private Sub AuditedEmployeesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuditedEmployeesToolStripMenuItem.Click
        Dim frm As New frmEmployeeAtGlance
        AddOwnedForm(frm)
        frm.Text = "List of Employees who has been Audited"
        frm.Show()
        ' pStatus carries a whole SQL WHERE clause, keyword included, that selects rows whose
        ' Cur_Stat is the Unicode string '1'; the unaudited handler uses '0' instead.
        pStatus = "WHERE     (Cur_Stat = N'1') "
    End Sub

    Private Sub UnAuditedEmployeesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnAuditedEmployeesToolStripMenuItem.Click
        Dim frm As New frmEmployeeAtGlance
        AddOwnedForm(frm)
        frm.Show()
        frm.Text = "List of Employees who has not been Audited"
        pStatus = "WHERE     (Cur_Stat = N'0') "
    End Sub

    Private Sub GotoEntryModuleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GotoEntryModuleToolStripMenuItem.Click
        Dim answer As MsgBoxResult
        ' Three outcomes: Cancel does nothing, No shows the upload module and keeps this form
        ' open, and Yes shows it and then closes this form.
        answer = MsgBox("Are You Want to Close Current session", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Information)
        If answer = vbCancel Then

        Else
            UploadModule.Show()
            If answer = vbYes Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub ListOfAllBillUnitsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub ListOfAllEmployeeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListOfAllEmployeeToolStripMenuItem.Click
        Dim f As New frmemployeelist
        AddOwnedForm(f)
        f.Show()
    End Sub


    Private Sub BillUnitWiseListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillUnitWiseListToolStripMenuItem.Click
        Dim f As New frmBillUnitWiseList
        AddOwnedForm(f)
        f.Show()
    End Sub

    Private Sub IndividualeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub AllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub AllToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub IndividualsToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndividualsToolStripMenuItem.Click
        Dim qyearLedger As String = "spIndYearLedger"
        ' InputBox returns an empty string both when the user cancels and when the box is left
        ' blank, so either way ends the handler before any database work; the text is sent as
        ' typed, without trimming.
        Dim PPAN As String = InputBox("Enter PPAN Number", , "")
        If PPAN = "" Then
            Exit Sub
        Else
            ' The year is asked only after a PPAN is given, and both strings go to spIndYearLedger
            ' as @year and @PPAN with no conversion.
            Dim year As String = InputBox("Enter Year of Ledger", , "")
            If year = "" Then
                Exit Sub
            End If
            ' The wait cursor is set only once both inputs are in, so cancelling either prompt
            ' leaves the cursor as it was.
            Me.Cursor = Cursors.WaitCursor
            Try
                ' Each click opens its own connection, and Using disposes it even if Fill or
                ' report loading throws.
                Using cn As New SqlClient.SqlConnection(DATABASEModule.ServerAdd)
                    Dim ds As New DataSet
                    Dim da As New SqlClient.SqlDataAdapter
                    cn.Open()
                    Dim Cmd As New SqlClient.SqlCommand(qyearLedger, cn)
                    Cmd.Parameters.Add(New SqlClient.SqlParameter("@year", year))
                    Cmd.Parameters.Add(New SqlClient.SqlParameter("@PPAN", PPAN))
                    Cmd.CommandType = CommandType.StoredProcedure
                    da.SelectCommand = Cmd
                    ' Fill makes one DataTable per result set the procedure returns, but only
                    ' Tables(0) is bound to the report, so the ledger rows must come in the first
                    ' result set.
                    da.Fill(ds)
                    ' Ledger_of_All_Employee is used for both the single-PPAN and the all-employee
                    ' yearly ledgers; only the procedure and its parameters differ.
                    Dim rptEmp As New Ledger_of_All_Employee
                    rptEmp.SetDataSource(ds.Tables(0))
                    rptEmp.PrintOptions.PaperSize = PaperSize.PaperLegal
                    rptEmp.PrintOptions.PaperOrientation = PaperOrientation.Landscape
                    ' The viewer form is not added as an owned form, so unlike the list forms it
                    ' stays open on its own if this form closes.
                    Dim f As New frmrepo
                    f.CrystalReportViewer3.ReportSource = Nothing
                    f.CrystalReportViewer3.ReportSource = rptEmp
                    f.Show()
                    cn.Close()
                    cn.Dispose()
                End Using
            Finally
                ' There is no Catch, so the Finally only resets the cursor, and any SQL or report
                ' error still propagates out of the click handler.
                Me.Cursor = Cursors.Arrow
            End Try
        End If
    End Sub

    Private Sub AllToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllToolStripMenuItem1.Click
        Dim qyearLedger As String = "spYearlyLedger"
        ' Only @year is sent here, where the individual version also sends @PPAN; an empty answer
        ' ends the handler before the cursor changes.
        Dim year As String = InputBox("Enter Year of Ledger", , "")
        If year = "" Then
            Exit Sub
        Else
            Me.Cursor = Cursors.WaitCursor
            Try
                Using cn As New SqlClient.SqlConnection(DATABASEModule.ServerAdd)
                    Dim ds As New DataSet
                    Dim da As New SqlClient.SqlDataAdapter
                    cn.Open()
                    Dim Cmd As New SqlClient.SqlCommand(qyearLedger, cn)
                    Cmd.Parameters.Add(New SqlClient.SqlParameter("@year", year))
                    Cmd.CommandType = CommandType.StoredProcedure
                    da.SelectCommand = Cmd
                    da.Fill(ds)
                    Dim rptEmp As New Ledger_of_All_Employee
                    rptEmp.SetDataSource(ds.Tables(0))
                    rptEmp.PrintOptions.PaperSize = PaperSize.PaperLegal
                    rptEmp.PrintOptions.PaperOrientation = PaperOrientation.Landscape
                    Dim f As New frmrepo
                    f.CrystalReportViewer3.ReportSource = Nothing
                    f.CrystalReportViewer3.ReportSource = rptEmp
                    f.Show()
                    cn.Close()
                    cn.Dispose()
                End Using
            Finally
                Me.Cursor = Cursors.Arrow
            End Try
        End If
    End Sub

    Private Sub IndividualeToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndividualeToolStripMenuItem.Click
        Dim qledger As String = "spIndLedger"
        Dim PPAN As String = InputBox("Enter PPAN NUMBER", , "")
        ' Unlike the yearly handlers, the input is trimmed for this check, so an entry of only
        ' spaces counts as empty; the untrimmed text is still what gets sent as @PPAN.
        If Trim(PPAN) = "" Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            Using cn As New SqlClient.SqlConnection(DATABASEModule.ServerAdd)
                Dim ds As New DataSet
                Dim da As New SqlClient.SqlDataAdapter
                cn.Open()
                Dim Cmd As New SqlClient.SqlCommand(qledger, cn)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add(New SqlClient.SqlParameter("@PPAN", PPAN))
                da.SelectCommand = Cmd
                da.Fill(ds)
                ' rptNewLedgerHQ serves both this single-PPAN ledger and the all-employee ledger
                ' below, which differ only in whether @PPAN is sent.
                Dim rptEmp As New rptNewLedgerHQ
                rptEmp.SetDataSource(ds.Tables(0))
                rptEmp.PrintOptions.PaperSize = PaperSize.PaperLegal
                rptEmp.PrintOptions.PaperOrientation = PaperOrientation.Landscape
                Dim f As New frmrepo
                f.CrystalReportViewer3.ReportSource = Nothing
                f.CrystalReportViewer3.ReportSource = rptEmp
                f.Show()
                cn.Close()
                cn.Dispose()
            End Using
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub AllToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllToolStripMenuItem.Click


        ' Nothing is asked of the user here, so the wait cursor is set right away, before the
        ' query is built.
        Me.Cursor = Cursors.WaitCursor
        ' No parameters are sent, so the whole ledger comes back in one result set.
        Dim qledger As String = "spAllLedger"
        Try
            Using cn As New SqlClient.SqlConnection(DATABASEModule.ServerAdd)
                Dim ds As New DataSet
                Dim da As New SqlClient.SqlDataAdapter
                cn.Open()

                Dim Cmd As New SqlClient.SqlCommand(qledger, cn)
                Cmd.CommandType = CommandType.StoredProcedure

                da.SelectCommand = Cmd
                da.Fill(ds)
                Dim rptEmp As New rptNewLedgerHQ
                rptEmp.SetDataSource(ds.Tables(0))
                rptEmp.PrintOptions.PaperSize = PaperSize.PaperLegal
                rptEmp.PrintOptions.PaperOrientation = PaperOrientation.Landscape
                Dim f As New frmrepo
                f.CrystalReportViewer3.ReportSource = Nothing
                f.CrystalReportViewer3.ReportSource = rptEmp
                f.Show()
                cn.Close()
                cn.Dispose()
            End Using
        Finally
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub

    Private Sub MonthlyListOfZeroSalaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthlyListOfZeroSalaryToolStripMenuItem.Click
        Dim qzero As String = "spMonthlyZeroSalaryList"
        ' Year and month are asked in turn; an empty answer to either one ends the handler, and
        ' both are passed to spMonthlyZeroSalaryList as strings.
        Dim year As String = InputBox("Enter Year ", , "")
        If year = "" Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        Dim month As String = InputBox("Enter Month", , "")
        If month = "" Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        Try
            Using cn As New SqlClient.SqlConnection(DATABASEModule.ServerAdd)
                Dim ds As New DataSet
                Dim da As New SqlClient.SqlDataAdapter
                cn.Open()
                Dim Cmd As New SqlClient.SqlCommand(qzero, cn)
                Cmd.Parameters.Add(New SqlClient.SqlParameter("@year", year))
                Cmd.Parameters.Add(New SqlClient.SqlParameter("@month", month))
                Cmd.CommandType = CommandType.StoredProcedure
                da.SelectCommand = Cmd
                da.Fill(ds)
                ' The zerosalary report is bound to the first result table and gets the same
                ' legal, landscape print settings as the ledger reports.
                Dim rptEmp As New zerosalary
                rptEmp.SetDataSource(ds.Tables(0))
                rptEmp.PrintOptions.PaperSize = PaperSize.PaperLegal
                rptEmp.PrintOptions.PaperOrientation = PaperOrientation.Landscape
                Dim f As New frmrepo
                f.CrystalReportViewer3.ReportSource = Nothing
                f.CrystalReportViewer3.ReportSource = rptEmp
                f.Show()
                cn.Close()
                cn.Dispose()
            End Using
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub



    Private Sub ListOfThePersonsPRANNotSameAsOurRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' frmPRANNOTALOTTED is used once more here, and only the procedure name in pQuery and the
        ' caption set this list apart.
        pQuery = "spListOfThePersonsPRANNotSame"
        Dim frm As New frmPRANNOTALOTTED
        AddOwnedForm(frm)
        frm.Text = "List of the Persons PRAN Not Same as Our Record"
        frm.Show()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub AboutUsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutUsToolStripMenuItem.Click
        Dim f As New AboutBox
        AddOwnedForm(f)
        f.Show()
    End Sub

    Private Sub ListOfAllEmpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListOfAllEmpToolStripMenuItem.Click
        ' No input is needed: spAllEmpListBUWise runs without parameters, and its first result
        ' table fills List_of_All_Employee, which is shown in a new viewer in the same way as the
        ' ledger reports.
        Me.Cursor = Cursors.WaitCursor

        Dim qemplist As String = "spAllEmpListBUWise"
        Try
            Using cn As New SqlClient.SqlConnection(DATABASEModule.ServerAdd)
                Dim ds As New DataSet
                Dim da As New SqlClient.SqlDataAdapter
                cn.Open()
                Dim Cmd As New SqlClient.SqlCommand(qemplist, cn)
                Cmd.CommandType = CommandType.StoredProcedure
                da.SelectCommand = Cmd
                da.Fill(ds)
                Dim rptEmp As New List_of_All_Employee
                rptEmp.SetDataSource(ds.Tables(0))
                rptEmp.PrintOptions.PaperSize = PaperSize.PaperLegal
                rptEmp.PrintOptions.PaperOrientation = PaperOrientation.Landscape
                Dim f As New frmrepo
                f.CrystalReportViewer3.ReportSource = Nothing
                f.CrystalReportViewer3.ReportSource = rptEmp
                f.Show()
                cn.Close()
                cn.Dispose()
            End Using
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub
End Class
