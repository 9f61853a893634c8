Partial Public Class ReportModule
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Year, month and day are asked in that order, and each is trimmed and wrapped in percent
    ''' signs before being passed, so " 3 " is sent as "%3%". Cancelling a prompt gives an empty
    ''' string, which is sent as "%%" rather than ending the report.
    ''' </summary>
    Private Sub DetailOfAllUploadedDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailOfAllUploadedDataToolStripMenuItem.Click
        Dim QryString As String = "spMonthwiseUploaddetail"
        Dim month1 As String
        Dim Year1 As String
        ' InputBox returns free text and nothing here checks that it is numeric, so a year typed
        ' as "abc" reaches the procedure as "%abc%".
        Year1 = InputBox("Enter Year ")
        month1 = InputBox("Enter Month")
        Dim Day1 As String
        Day1 = InputBox("Enter date ")

        ' Using disposes the connection when the block ends, even if Fill or the report setup
        ' throws. The cursor is not changed in this handler, so there is nothing to reset on
        ' failure.
        Using Con As SqlClient.SqlConnection = New SqlClient.SqlConnection(ServerAdd)
            Dim ds As New DataSet

            ' The adapter gets its SelectCommand only after the command is built further down, and
            ' Fill needs it set by then.
            Dim sdR As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
            ' The connection is opened before Fill, so Fill uses it as it is and leaves it open.
            ' End Using closes it afterwards.
            Con.Open()

            Dim cmdR As SqlClient.SqlCommand = New SqlClient.SqlCommand(QryString, Con)
            ' StoredProcedure makes QryString a procedure name rather than SQL text, so it must
            ' name a procedure that exists on the server.
            cmdR.CommandType = CommandType.StoredProcedure
            ' Each parameter name must match one the procedure declares. The SqlParameter(name,
            ' value) constructor infers a string type from the value.
            cmdR.Parameters.Add(New SqlClient.SqlParameter("@year", "%" & Trim(Year1) & "%"))
            cmdR.Parameters.Add(New SqlClient.SqlParameter("@month", "%" & Trim(month1) & "%"))
            cmdR.Parameters.Add(New SqlClient.SqlParameter("@dy", "%" & Trim(Day1) & "%"))

            sdR.SelectCommand = cmdR
            ' Fill adds one table for each result set returned. Only Tables(0) is used below, so
            ' the report shows just the procedure's first result set, and Tables(0) throws if none
            ' comes back.
            sdR.Fill(ds)

            Dim rptNew As New rptUploadeddataSummery
            ' SetDataSource binds the filled table to the typed report, so its columns are what
            ' the report's fields read.
            rptNew.SetDataSource(ds.Tables(0))
            rptNew.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            rptNew.PrintOptions.PaperOrientation = CrystalDecisions.[Shared].PaperOrientation.Landscape

            ' Each click makes a new frmrepo, and Show is non-modal, so the handler returns while
            ' the viewer stays open and several report windows can exist at once.
            Dim frm As New frmrepo
            frm.CrystalReportViewer3.ReportSource = Nothing
            frm.CrystalReportViewer3.ReportSource = rptNew

            frm.Show()

            Con.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Prints each account's total where the staff record has no PRAN, either because it is empty
    ''' or null or because no EmpDetail row matches.
    ''' </summary>
    Private Sub TotalOfPranlessContributionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalOfPranlessContributionsToolStripMenuItem.Click
        ' Try/Finally has no Catch, so a query or report error still propagates, but the cursor is
        ' restored first.
        Try
            Using Con As SqlClient.SqlConnection = New SqlClient.SqlConnection(ServerAdd)
                Dim ds As New DataSet

                Dim sdR As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
                Con.Open()
                ' The wait cursor is set only after Open succeeds. If Open throws, the Finally
                ' still sets Default, which was already showing.
                Cursor = Cursors.WaitCursor

                ' EmpDetail.PRAN is in the GROUP BY only so that HAVING can test it. Someone paid
                ' under two bill units gives two rows, and a zero or negative total is left out. DDO
                ' code is null when the bill unit has no BillUnit row.
                Dim QryString As String = " SELECT     NPS.NpsNumber, NPS.BillUnit, NPS.EmpName, SUM(NPS.amt) AS Amount, BillUnit.[DDO code] FROM         NPS LEFT OUTER JOIN     BillUnit ON NPS.BillUnit = BillUnit.BillUnit LEFT OUTER JOIN     EmpDetail ON NPS.NpsNumber = EmpDetail.[NPS Number] GROUP BY NPS.NpsNumber, NPS.BillUnit, NPS.EmpName, EmpDetail.PRAN, BillUnit.[DDO code] HAVING      (EmpDetail.PRAN = N'' OR EmpDetail.PRAN IS NULL) AND (SUM(NPS.amt) > 0) ORDER BY NPS.NpsNumber"

                ' Text is used because the query is a literal SELECT with no parameters.
                Dim cmdR As SqlClient.SqlCommand = New SqlClient.SqlCommand(QryString, Con)
                cmdR.CommandType = CommandType.Text

                sdR.SelectCommand = cmdR
                sdR.Fill(ds)

                ' This is the same report pattern as the upload detail handler, but the data comes
                ' from the inline query rather than a procedure.
                Dim rptNew As New rptPranlessTotal
                rptNew.SetDataSource(ds.Tables(0))
                rptNew.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                rptNew.PrintOptions.PaperOrientation = CrystalDecisions.[Shared].PaperOrientation.Landscape

                Dim frm As New frmrepo
                frm.CrystalReportViewer3.ReportSource = Nothing
                frm.CrystalReportViewer3.ReportSource = rptNew

                frm.Show()

                Con.Close()
            End Using
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ReIndexOfDataBaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReIndexOfDataBaseToolStripMenuItem.Click
        ' The cursor changes before ReIndexDB blocks the UI thread, so the wait cursor shows while
        ' it runs.
        Cursor = Cursors.WaitCursor
        ' ReIndexDB's Boolean chooses the message. Both messages use the Information icon, so only
        ' the text tells success from failure.
        If ReIndexDB() Then
            MsgBox("Reindex Sucessfully", MsgBoxStyle.Information)
        Else
            MsgBox("Error in Indexing", MsgBoxStyle.Information)
        End If

        Cursor = Cursors.Default
    End Sub

    Private Sub SearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchToolStripMenuItem.Click
        Dim frmnew1 As New frmSearchSummery
        ' An owned form is minimised and closed together with this form. The frmGrid windows below
        ' are not owned, so they stay open independently.
        AddOwnedForm(frmnew1)

        ' Show is non-modal, and every click creates another owned search window.
        frmnew1.Show()
    End Sub

    ''' <summary>
    ''' This opens the same owned frmRepoNew as ToolStripMenuItem6_Click. A new instance is made on
    ''' each click.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim frmnew1 As New frmRepoNew
        AddOwnedForm(frmnew1)

        frmnew1.Show()
    End Sub

    Private Sub ReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ReportModule_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

    End Sub

    Private Sub ReportModule_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub

    Private Sub ReportModule_ResizeEnd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Each tick flips the label's visibility, so it blinks at the timer's interval.
        Label16.Visible = Not Label16.Visible
    End Sub

    Private Sub ReportBeforeUploadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportBeforeUploadToolStripMenuItem.Click

    End Sub

    Private Sub ToolStripMenuItem5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' frmGrid picks its query by the caption, so each caption must match frmGrid's exactly.
        Dim fnew As New frmGrid
        ' The caption keeps its exact spelling, including "THEN", because frmGrid matches the text
        ' as written.
        fnew.Text = "PPAN USED MORE THEN ONE TIME"
        fnew.Show()
    End Sub

    Private Sub InvalidLengthOfPPANToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvalidLengthOfPPANToolStripMenuItem1.Click
        ' Here pQuery holds a stored procedure name, while the PRAN mismatch handler puts SQL text
        ' in it.
        pQuery = "spInvalidLengthOfPPAN"
        ' pQuery is assigned before the form is created and shown, the order that every
        ' frmPRANNOTALOTTED handler here keeps. QryType is not set here, so it keeps whatever an
        ' earlier handler stored, such as "TS" after the PRAN mismatch list.
        Dim fnew As New frmPRANNOTALOTTED
        AddOwnedForm(fnew)
        fnew.Text = "Invalid Length of PPAN"
        fnew.Show()
    End Sub

    Private Sub InvalidLengthOfPRANToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvalidLengthOfPRANToolStripMenuItem1.Click
        ' This has the same flow as the PPAN handler above; only the procedure name and the
        ' caption differ.
        pQuery = "spInvalidLengthOfPRAN"

        Dim fnew As New frmPRANNOTALOTTED
        AddOwnedForm(fnew)
        fnew.Text = "Invalid Length of PRAN"
        fnew.Show()
    End Sub

    ''' <summary>
    ''' Lists staff whose recorded PRAN differs from the IPASS PRAN for one month and year.
    ''' </summary>
    Private Sub ListOfPersonsPRANNotMatchingWithIPASSRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListOfPersonsPRANNotMatchingWithIPASSRecordToolStripMenuItem.Click
        Dim yearText As String
        yearText = InputBox("Enter Year ")
        ' An empty entry, which includes pressing Cancel, ends the handler.
        If yearText = "" Then

            Exit Sub
        End If
        Dim monthText As String
        ' The month prompt appears only after a non-empty year, so cancelling the first prompt
        ' skips the second.
        monthText = InputBox("Enter Month")
        If monthText = "" Then

            Exit Sub
        End If

        ' TryParse with its default style accepts surrounding spaces and a leading sign. So " 03"
        ' gives 3, and the query then reads NpsReport.Month=3, while "March" fails and exits.
        Dim yearValue As Integer
        Dim monthValue As Integer
        ' Only values that parse as integers reach the SQL text below; anything else exits
        ' silently.
        If Not Integer.TryParse(yearText, yearValue) OrElse Not Integer.TryParse(monthText, monthValue) Then
            Exit Sub
        End If

        ' The FULL OUTER JOIN keeps unmatched rows on both sides. The HAVING clause then removes
        ' them, because comparing with NULL is never true, so only pairs with a 12-character IPASS
        ' PRAN that differs from the record remain. Month and Year are grouped so that they can be
        ' filtered in HAVING.
        pQuery = "SELECT     EmpDetail.[NPS Number] AS PPAN, EmpDetail.Emp_Name AS Emp_detail, EmpDetail.PRAN AS [PRAN as per Record], NpsReport.PRANNO AS [PRAN as per IPASS], NpsReport.BU AS [Bill Unit] FROM         EmpDetail FULL OUTER JOIN              NpsReport ON EmpDetail.[NPS Number] = NpsReport.PENSIONACCNO GROUP BY EmpDetail.[NPS Number], EmpDetail.Emp_Name, EmpDetail.PRAN, NpsReport.PRANNO, NpsReport.BU,NpsReport.Month,NpsReport.Year  HAVING      (EmpDetail.PRAN <> NpsReport.PRANNO) AND (LEN(NpsReport.PRANNO) = 12 and NpsReport.Month=" & _
       monthValue.ToString() & " and NpsReport.Year=" & yearValue.ToString() & ") ORDER BY PPAN "
        ' "TS": the list form runs pQuery as SQL text, not as a stored procedure.
        QryType = "TS"
        ' The form is created only after both pQuery and QryType hold this report's values. Like
        ' the other list windows, it is owned by this form.
        Dim fnew As New frmPRANNOTALOTTED
        AddOwnedForm(fnew)
        fnew.Text = "List Of Persons PRAN Not Matching"
        ' Show returns at once. pQuery and QryType stay set after the window opens, until another
        ' handler overwrites them.
        fnew.Show()
    End Sub

    ''' <summary>
    ''' This caption is also set by DataNotSendTableDataToolStripMenuItem_Click, so both entries
    ''' give the same grid.
    ''' </summary>
    Private Sub DataFromDataNotSendTableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataFromDataNotSendTableToolStripMenuItem.Click
        Dim fnew As New frmGrid
        fnew.Text = "DATA NOT SEND"
        fnew.Show()
    End Sub

    Private Sub ListOfInvalidPRANInEmpDetailFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListOfInvalidPRANInEmpDetailFileToolStripMenuItem.Click
        ' The caption "LIST OF INVALID PRAN" is distinct from the "Invalid Length of PRAN" list
        ' above, which goes through frmPRANNOTALOTTED and a procedure name instead.
        Dim fnew As New frmGrid
        fnew.Text = "LIST OF INVALID PRAN"
        fnew.Show()
    End Sub

    Private Sub EmpFoundInNPSButNotInEmpDetailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmpFoundInNPSButNotInEmpDetailToolStripMenuItem.Click
        ' This caption and the next one differ only in which table is named first, so swapping
        ' them would open the opposite comparison.
        Dim fnew As New frmGrid
        fnew.Text = "Emp Found in NPS but Not in EmpDetail"
        fnew.Show()
    End Sub

    Private Sub EmpFoundInEmpdetailButNotInNPSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmpFoundInEmpdetailButNotInNPSToolStripMenuItem.Click
        Dim fnew As New frmGrid
        fnew.Text = "Emp Found in EmpDetail but Not in NPS"
        fnew.Show()
    End Sub

    Private Sub DataInNpsButNotInUploadDataNsdlToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataInNpsButNotInUploadDataNsdlToolStripMenuItem.Click
        ' Unlike the frmPRANNOTALOTTED windows, these frmGrid windows are not added as owned
        ' forms.
        Dim fnew As New frmGrid
        fnew.Text = "Emp Found in NPS but Not in Upload Data to NSDL"
        fnew.Show()
    End Sub

    Private Sub WorkshopBUNotFoundToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WorkshopBUNotFoundToolStripMenuItem.Click
        ' The grid opens only when pPAO holds exactly this string. Any other value shows the
        ' message instead and creates no form.
        If pPAO = "2006616" Then
            Dim fnew As New frmGrid
            fnew.Text = "Workshop BU not Found"
            fnew.Show()
        Else
            MsgBox("This is valid for Mech WS Only")
        End If

    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' This is identical to ToolStripMenuItem2_Click, so both menu entries open the same kind
        ' of window.
        Dim frmnew1 As New frmRepoNew
        AddOwnedForm(frmnew1)

        frmnew1.Show()
    End Sub

    Private Sub NPSNumberNotFoundInUploadTableFromInstallationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub NPSNumberNotFoundInUploadTableAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PRANLessTotalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DataNotSendTableDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This handler has no Handles clause, unlike
        ' DataFromDataNotSendTableToolStripMenuItem_Click, which sets the same caption.
        Dim fnew As New frmGrid
        fnew.Text = "DATA NOT SEND"
        fnew.Show()
    End Sub

    Private Sub NPSNumberNotFoundInUploadTableFromInstallationToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NPSNumberNotFoundInUploadTableFromInstallationToolStripMenuItem1.Click
        ' This caption and the one in ToolStripMenuItem8_Click differ only in their endings, "from
        ' Installation" and "All", so each must be kept exactly.
        Dim fnew As New frmGrid
        fnew.Text = "NPS Number Not Found in Upload Table from Installation"
        fnew.Show()
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        Dim fnew As New frmGrid
        fnew.Text = "NPS Number Not Found in Upload Table All"
        fnew.Show()
    End Sub

    Private Sub PRANLessTotalToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PRANLessTotalToolStripMenuItem1.Click
        ' This is a frmGrid view chosen by caption, separate from the Crystal report built by
        ' TotalOfPranlessContributionsToolStripMenuItem_Click.
        Dim fnew As New frmGrid
        fnew.Text = "PRAN Less Total"
        fnew.Show()
    End Sub

    Private Sub MoreThanZeroToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoreThanZeroToolStripMenuItem.Click
        ' Four balance handlers follow, with the captions "More Than Zero", "Less Than Zero",
        ' "Zero" and "All". Only the caption text tells them apart.
        Dim fnew As New frmGrid
        fnew.Text = "Balance More Than Zero"
        fnew.Show()
    End Sub

    Private Sub LessThanZeroToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LessThanZeroToolStripMenuItem.Click
        Dim fnew As New frmGrid
        fnew.Text = "Balance Less Than Zero"
        fnew.Show()
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        Dim fnew As New frmGrid
        fnew.Text = "Balance Zero"
        fnew.Show()
    End Sub

    Private Sub AllToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllToolStripMenuItem4.Click
        Dim fnew As New frmGrid
        fnew.Text = "Balance All"
        fnew.Show()
    End Sub

    Private Sub InputToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InputToolStripMenuItem.Click
        ' Input and Output totals follow the same caption pattern. The "(Individual)" suffix is
        ' part of the text being matched.
        Dim fnew As New frmGrid
        fnew.Text = "Input Total (Individual)"
        fnew.Show()
    End Sub

    Private Sub OutputToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutputToolStripMenuItem.Click
        Dim fnew As New frmGrid
        fnew.Text = "Output Total (Individual)"
        fnew.Show()
    End Sub

    Private Sub YearlySummeryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YearlySummeryToolStripMenuItem.Click

    End Sub

    Private Sub InputToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InputToolStripMenuItem1.Click
        ' The spelling "Summery" is kept in these captions, since the text has to match as
        ' written.
        Dim fnew As New frmGrid
        fnew.Text = "Yearly Summery Input"
        fnew.Show()
    End Sub

    Private Sub OutputToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutputToolStripMenuItem1.Click
        Dim fnew As New frmGrid
        fnew.Text = "Yearly Summery Output"
        fnew.Show()
    End Sub

    Private Sub CurrentMonthDataNotSendToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CurrentMonthDataNotSendToolStripMenuItem.Click
        ' "Current Month Data Not Send" is a separate caption from "DATA NOT SEND", so the two
        ' open different grids.
        Dim fnew As New frmGrid
        fnew.Text = "Current Month Data Not Send"
        fnew.Show()
    End Sub

    Private Sub SummeryOfUploadedDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SummeryOfUploadedDataToolStripMenuItem.Click
        ' This grid is separate from the Crystal upload detail report, which prompts for a date
        ' and runs spMonthwiseUploaddetail.
        Dim fnew As New frmGrid
        fnew.Text = "Summery of Uploaded Data"
        fnew.Show()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub ListOfAllBillUnitsToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListOfAllBillUnitsToolStripMenuItem2.Click
        ' The bill unit list is owned by this form, so it closes with it, unlike the frmGrid
        ' windows.
        Dim fnew As New frmBillUnitList
        AddOwnedForm(fnew)
        fnew.Text = "List of All Bill Units"
        fnew.Show()
    End Sub

    Private Sub EmpListFromLedgerOrederByNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmpListFromLedgerOrederByNameToolStripMenuItem.Click
        ' The caption "Emp List" is matched exactly, whatever the menu item's own text says.
        Dim fnew As New frmGrid
        fnew.Text = "Emp List"
        fnew.Show()
    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        ' The caption names the NPS and EmpDetail sources in the same order as the other "Found in
        ' NPS" captions.
        Dim fnew As New frmGrid
        fnew.Text = "PRAN Found in NPS but Not in EmpDetail"
        fnew.Show()
    End Sub
End Class
