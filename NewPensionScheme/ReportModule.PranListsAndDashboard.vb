' These partial form members run SQL Server queries and stored procedures and show the results as
' Crystal reports. Each report handler fills a DataSet, binds its first table to a typed report
' set to A4 landscape, and shows that report in a new frmrepo window. Other handlers open tool
' forms as owned windows. On load the form builds its title, sets menu access from pRegUser and
' pDemo, and calls DeskTopDisplay to fill the dashboard group box. Each dashboard helper opens its
' own connection from ServerAdd(), runs one aggregate query, most of them limited to pPAO, and
' writes figures and amounts in words into fixed labels.
Imports System.Data.SqlClient

Partial Public Class ReportModule
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Lists every NPS number with the employee name, the PRAN held in EmpDetail and the PRAN held
    ''' in allEMPDETAIL, so the two PRAN columns can be compared side by side.
    ''' </summary>
    Private Sub ListOfAllEmployeesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListOfAllEmployeesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        ' The left joins keep every NPS number even when neither detail table matches it; those
        ' columns then come back NULL. Grouping on all four selected columns works like DISTINCT,
        ' so an NPS number that repeats in NPS gives one row for each distinct name and PRAN pair.
        Dim L_STRQUERY As String = "SELECT     NPS.NpsNumber AS PPAN, EmpDetail.Emp_Name AS Name, EmpDetail.PRAN AS [PRAN At Us], allEMPDETAIL.PRAN AS [PRAN at NSDL]" & _
                                   "    FROM  NPS LEFT OUTER JOIN  allEMPDETAIL ON NPS.NpsNumber = allEMPDETAIL.[NPS Number]" & _
                                   " LEFT OUTER JOIN    EmpDetail ON NPS.NpsNumber = EmpDetail.[NPS Number] GROUP BY NPS.NpsNumber, EmpDetail.Emp_Name, EmpDetail.PRAN, allEMPDETAIL.PRAN "

        ' The Try has no Catch. A failed open, query or report load still restores the cursor in
        ' Finally, and the exception then reaches the caller.
        Try
            Using MyConnection As New SqlClient.SqlConnection(ServerAdd())
                Dim ds As New DataSet
                Dim da As SqlDataAdapter = New SqlDataAdapter
                MyConnection.Open()
                Dim cmd As New SqlCommand(L_STRQUERY, MyConnection)
                cmd.CommandType = CommandType.Text
                da.SelectCommand = cmd

                ' Fill puts the result set in ds.Tables(0), which is the only table the report is
                ' bound to.
                da.Fill(ds)


                Dim objrpt As New List_of_Employees
                objrpt.SetDataSource(ds.Tables(0))
                objrpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                objrpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
                Dim frm As New frmrepo()
                frm.CrystalReportViewer3.ReportSource = Nothing

                frm.CrystalReportViewer3.ReportSource = objrpt
                ' Show is modeless, so the handler returns at once and each click opens another
                ' viewer. The report reads its data from the DataSet, so closing the connection
                ' afterwards does not empty it.
                frm.Show()
                MyConnection.Close()
                MyConnection.Dispose()
            End Using
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the employee list, but the rows come from a stored procedure that takes no
    ''' parameters.
    ''' </summary>
    Private Sub ListOfAllBillUnitsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListOfAllBillUnitsToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor

        Dim L_STRQUERY As String = "spRptBillUnitList"

        Try
            Using MyConnection As New SqlClient.SqlConnection(ServerAdd())
                Dim ds As New DataSet
                Dim da As SqlDataAdapter = New SqlDataAdapter
                MyConnection.Open()
                Dim cmd As New SqlCommand(L_STRQUERY, MyConnection)
                cmd.CommandType = CommandType.StoredProcedure
                da.SelectCommand = cmd
                da.Fill(ds)


                Dim objrpt As New List_of_All_Bill_Units
                objrpt.SetDataSource(ds.Tables(0))
                objrpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                objrpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
                Dim frm As New frmrepo()
                frm.CrystalReportViewer3.ReportSource = Nothing

                frm.CrystalReportViewer3.ReportSource = objrpt
                frm.Show()
                MyConnection.Close()
                MyConnection.Dispose()
            End Using
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' AddOwnedForm makes the new window minimize and close with this form and stay in front of it.
    ''' Each click creates a new instance.
    ''' </summary>
    Private Sub UpdatePRANToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdatePRANToolStripMenuItem.Click
        Dim frm As New frmUpdateBillUnit()
        Me.AddOwnedForm(frm)
        frm.Show()
    End Sub

    Private Sub ListOfAllRecordMonthBasisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListOfAllRecordMonthBasisToolStripMenuItem.Click
        Dim frm As New frmListofallrecordmonthbasis()
        Me.AddOwnedForm(frm)
        frm.Show()
    End Sub

    Private Sub CompareListWithEDPNSDLOurRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New frmComparerecordmonthlybasis()
        Me.AddOwnedForm(frm)
        frm.Show()
    End Sub


    ''' <summary>
    ''' Asks for a year and a month, then passes both to the stored procedure that builds the
    ''' monthly blank-PRAN report.
    ''' </summary>
    Private Sub MonthWiseBlankPRANToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthWiseBlankPRANToolStripMenuItem.Click
        Dim l_strMonth As String
        Dim L_strquery As String = "spRptMonthWiseBlankPRAN"
        ' InputBox returns an empty string both on Cancel and on an empty entry, and either one
        ' ends the handler before any database work.
        Dim l_stryear = InputBox("Enter Year ")
        If l_stryear = "" Then
            Exit Sub
        End If
        l_strMonth = InputBox("Enter Month")
        If l_strMonth = "" Then
            Exit Sub
        End If
        ' The wait cursor is set only after both prompts, so it is not shown while the user is
        ' typing.
        Me.Cursor = Cursors.WaitCursor
        Try
            Using MyConnection As New SqlClient.SqlConnection(ServerAdd())

                Dim ds As New DataSet
                Dim da As SqlDataAdapter = New SqlDataAdapter
                MyConnection.Open()
                Dim cmd As New SqlCommand(L_strquery, MyConnection)
                cmd.CommandType = CommandType.StoredProcedure
                ' Year and month go in as string parameters without any checks here, so any
                ' conversion or rejection happens in the procedure.
                cmd.Parameters.Add(New SqlParameter("@year", l_stryear))
                cmd.Parameters.Add(New SqlParameter("@month", l_strMonth))

                da.SelectCommand = cmd
                da.Fill(ds)


                Dim objrpt As New monthlyblankpran
                objrpt.SetDataSource(ds.Tables(0))
                objrpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                objrpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
                Dim frm As New frmrepo()
                frm.CrystalReportViewer3.ReportSource = Nothing

                frm.CrystalReportViewer3.ReportSource = objrpt
                frm.Show()
                MyConnection.Close()
                MyConnection.Dispose()
            End Using
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Runs the stored procedure for employees whose PRAN has not been allotted and shows the
    ''' result in rptListofPRANNOTALLOTED.
    ''' </summary>
    Private Sub ListOfPRANNotAllotedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListOfPRANNotAllotedToolStripMenuItem.Click
        Dim L_STRQUERY As String = "spRptListOfPRANNotAlloted"
        Me.Cursor = Cursors.WaitCursor
        Try
            Using MyConnection As New SqlClient.SqlConnection(ServerAdd())
                Dim ds As New DataSet
                Dim da As SqlDataAdapter = New SqlDataAdapter
                MyConnection.Open()
                Dim cmd As New SqlCommand(L_STRQUERY, MyConnection)
                cmd.CommandType = CommandType.StoredProcedure
                da.SelectCommand = cmd

                da.Fill(ds)


                Dim objrpt As New rptListofPRANNOTALLOTED
                objrpt.SetDataSource(ds.Tables(0))
                objrpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                objrpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
                Dim frm As New frmrepo()
                frm.CrystalReportViewer3.ReportSource = Nothing

                frm.CrystalReportViewer3.ReportSource = objrpt
                frm.Show()
                MyConnection.Close()
                MyConnection.Dispose()
            End Using
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Works like the not-allotted list but uses the allotted-PRAN procedure and report.
    ''' </summary>
    Private Sub ListOfAllPRANALLOTEDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListOfAllPRANALLOTEDToolStripMenuItem.Click
        Dim L_STRQUERY As String = "spRptListOfAllPRANALLOTED"
        Me.Cursor = Cursors.WaitCursor

        Try
            Using MyConnection As New SqlClient.SqlConnection(ServerAdd())
                Dim ds As New DataSet
                Dim da As SqlDataAdapter = New SqlDataAdapter
                MyConnection.Open()
                Dim cmd As New SqlCommand(L_STRQUERY, MyConnection)
                cmd.CommandType = CommandType.StoredProcedure
                da.SelectCommand = cmd

                da.Fill(ds)


                Dim objrpt As New rptListofPRANALLOTED
                objrpt.SetDataSource(ds.Tables(0))
                objrpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                objrpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
                Dim frm As New frmrepo()
                frm.CrystalReportViewer3.ReportSource = Nothing

                frm.CrystalReportViewer3.ReportSource = objrpt
                frm.Show()
                MyConnection.Close()
                MyConnection.Dispose()
            End Using
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub InsertBillUnitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub UpdateBillUnitsDDOCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateBillUnitsDDOCodeToolStripMenuItem.Click
    End Sub
    ''' <summary>
    ''' Builds the window title, sets menu access and then fills the dashboard. Later steps rely on
    ''' pPAO, which every PAO-scoped helper sends as a parameter.
    ''' </summary>
    Private Sub ReportModule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Appends the company, the PAO and the financial year to the designer title. For example,
        ' a title "Reports" with PAO 1234 ends with "(PAO  1234) for Finance Year " followed by
        ' FinYear.
        Me.Text = Me.Text & "    " & pUserCompany & "  (PAO  " & pPAO & ") for Finance Year " & FinYear
        ' The special reports menu is shown only when the trimmed registered user name equals one
        ' fixed value. It is hidden for every other name.
        If pRegUser.Trim() = "Sanjay Kumar Verma" Then
            SpecialReportsToolStripMenuItem.Visible = True
        Else
            SpecialReportsToolStripMenuItem.Visible = False
        End If
        ' Demo mode disables five menu items. When pDemo is False they keep their designer state,
        ' because nothing here enables them.
        If pDemo = True Then
            ToolStripMenuItem2.Enabled = False
            ToolStripMenuItem3.Enabled = False
            GotoEntryModuleToolStripMenuItem.Enabled = False
            AuditToolStripMenuItem.Enabled = False
            BackupToolStripMenuItem.Enabled = False
        End If


        ' Places the group box just below the menu strip and flush with the right edge, using the
        ' form width at load time. Nothing in this code moves it when the form is resized.
        GroupBox1.Top = MainMenuStrip.Height
        GroupBox1.Left = Me.Width - GroupBox1.Width
        DeskTopDisplay()
        GroupBox1.Visible = True


    End Sub

    ''' <summary>
    ''' Each helper opens its own connection and sets its own labels. An exception in one stops the
    ''' helpers after it, so their labels stay unchanged.
    ''' </summary>
    Private Function DeskTopDisplay() As Boolean
        InputLastMonth()
        OutputLastMonth()
        TotalInputData()

        TotalReserveData()
        SubsciberLastMonth()

        TotalSubsciber()
        PranLess()
        TotalUploadDataNSDL()

        TotalBalance()
        InvalidPPAN()

        ' The result is always True. A failure in any helper shows up as an exception, not as
        ' False.
        Return True
    End Function
    Private Sub InvalidPPAN()

        Using MyCon As New SqlConnection(ServerAdd())
            Dim DS As New DataSet
            Dim Da As New SqlDataAdapter
            MyCon.Open()
            ' Counts NPS rows of every PAO, not only pPAO, whose number has a non-digit character
            ' or is not 16 characters long. "12345678901234AB" and "123" both count. A NULL number
            ' matches neither test and is left out. A number that appears in several rows counts
            ' once per row.
            Dim strQuery As String = "select COUNT(*) as data from NPS " & _
                                     "WHERE NpsNumber like '%[^0-9]%' or LEN(npsnumber)<>16"
            Dim Cmd As New SqlClient.SqlCommand(strQuery, MyCon)
            Cmd.CommandType = CommandType.Text
            Da.SelectCommand = Cmd
            Da.Fill(DS)
            If DS.Tables(0).Rows.Count > 0 Then
                ' COUNT(*) without GROUP BY always returns exactly one row, so the Else branch
                ' does not run. Under "#,##0" a count of 0 shows as "0", and 1234567 shows as
                ' "1,234,567".
                Me.Label40.Text = Format(DS.Tables(0).Rows(0).Item("data"), "#,##0")
            Else
                Me.Label40.Text = "0"
            End If
            MyCon.Close()
        End Using


    End Sub
    Private Sub TotalBalance()

        Using MyCon As New SqlConnection(ServerAdd())
            Dim DS As New DataSet
            Dim Da As New SqlDataAdapter
            MyCon.Open()
            ' Balance is total uploaded, minus total input from NPS_OLD, plus reserved amounts
            ' from DATANOTSEND (0 when that table has no rows). For example, uploaded 1,000, input
            ' 1,200 and reserved 150 give -50. Each of the three sums is limited to the current
            ' PAO, as the totals beside it are.
            Dim strQuery As String = "select (SUM(SCB+GCB)-(select SUM(SCB+GCB) from NPS_OLD where PAO = @pPAO)+ isnull((select SUM(SCB+GCB) from DATANOTSEND where PAO = @pPAO),0)) as Balance from uploaddataNSDL_OLD where PAO = @pPAO"
            Dim Cmd As New SqlClient.SqlCommand(strQuery, MyCon)
            Cmd.CommandType = CommandType.Text
            Cmd.Parameters.Add(New SqlParameter("@pPAO", pPAO))
            Da.SelectCommand = Cmd
            Da.Fill(DS)
            ' The query aggregates without GROUP BY, so it always returns exactly one row.
            If DS.Tables(0).Rows.Count > 0 Then

                ' When the PAO has no uploaded rows, or no NPS_OLD rows, a NULL sum makes the
                ' whole balance NULL. IsNumeric then fails and both labels keep their previous
                ' text.
                If IsNumeric(DS.Tables(0).Rows(0).Item("Balance")) Then

                    ' "#,###.00" keeps the paise, so 1234.56 shows as "1,234.56".
                    Me.Label36.Text = "₹ " & Format(DS.Tables(0).Rows(0).Item("Balance"), "#,###.00")
                    ' Val turns the value into a Double for the words conversion. A balance of -50
                    ' appears in Label36 as "₹ -50.00".
                    Dim cr As New RupeeToWord.ConvertRupees()
                    Me.Label38.Text = "₹ " & cr.RupeesToWord(Val(DS.Tables(0).Rows(0).Item("Balance")))


                End If

            End If
            MyCon.Close()
        End Using


    End Sub

    Private Sub PranLess()

        Using MyCon As New SqlConnection(ServerAdd())
            Dim DS As New DataSet
            Dim Da As New SqlDataAdapter
            MyCon.Open()
            ' Counts EmpDetail rows of every PAO whose PRAN is NULL or empty. COUNT on the NPS
            ' Number column skips rows where that column is NULL.
            Dim strQuery As String = "SELECT    count([NPS Number]) AS data FROM EmpDetail where (((PRAN = N'') OR  (PRAN IS NULL)) )"
            Dim Cmd As New SqlClient.SqlCommand(strQuery, MyCon)
            Cmd.CommandType = CommandType.Text
            Da.SelectCommand = Cmd
            Da.Fill(DS)
            ' The caption is fixed. Only Label21 depends on the query, and under "#,##0" a count
            ' of zero shows as "0".
            Me.Label22.Text = "No. of PranLess Subscribers "
            If DS.Tables(0).Rows.Count > 0 Then

                Me.Label21.Text = Format(DS.Tables(0).Rows(0).Item("data"), "#,##0")


            End If
            MyCon.Close()
        End Using


    End Sub


    ''' <summary>
    ''' COUNT(DISTINCT NpsNumber) counts an NPS number once even when it has several rows in the
    ''' same month. So this figure can be lower than the row count that InputLastMonth shows for the
    ''' same month.
    ''' </summary>
    Private Sub SubsciberLastMonth()
        Using MyCon As New SqlConnection(ServerAdd())
            Dim DS As New DataSet
            Dim Da As New SqlDataAdapter
            MyCon.Open()
            ' Rows of the current PAO are grouped per period. TOP (1) keeps the group with the
            ' latest year, then the latest month.
            Dim strQuery As String = "SELECT     TOP (1) COUNT(DISTINCT NpsNumber) AS Count, PAO, PYear, PMonth " & _
                                     "FROM  NPS WHERE PAO = @pPAO GROUP BY PAO, PYear, PMonth ORDER BY PYear DESC, PMonth DESC"
            Dim Cmd As New SqlClient.SqlCommand(strQuery, MyCon)
            Cmd.CommandType = CommandType.Text
            Cmd.Parameters.Add(New SqlParameter("@pPAO", pPAO))
            Da.SelectCommand = Cmd
            Da.Fill(DS)
            ' The generic caption stays when the PAO has no NPS rows; Label17 then keeps its
            ' previous text.
            Me.Label18.Text = "Acual No. of Subscribers in Month"
            If DS.Tables(0).Rows.Count > 0 Then

                ' MonthName needs a month from 1 to 12. PMonth 3 with PYear 2020 gives a caption
                ' ending in the month name of March, "-2020".
                Me.Label18.Text = "Acual No. of Subscribers in " & MonthName(DS.Tables(0).Rows(0).Item("PMonth")) & "-" & DS.Tables(0).Rows(0).Item("Pyear")
                ' "#,##" shows 1234 as "1,234".
                Me.Label17.Text = Format(DS.Tables(0).Rows(0).Item("Count"), "#,##")
            End If

            MyCon.Close()
        End Using
    End Sub
    Private Sub TotalSubsciber()
        Using MyCon As New SqlConnection(ServerAdd())
            Dim DS As New DataSet
            Dim Da As New SqlDataAdapter
            MyCon.Open()
            ' Every employee held in EmpDetail, of any PAO: the EDP import adds them without one.
            Dim strQuery As String = "SELECT     COUNT(*) AS Count FROM EmpDetail"
            Dim Cmd As New SqlClient.SqlCommand(strQuery, MyCon)
            Cmd.CommandType = CommandType.Text
            Da.SelectCommand = Cmd
            Da.Fill(DS)
            If DS.Tables(0).Rows.Count > 0 Then
                Me.Label19.Text = Format(DS.Tables(0).Rows(0).Item("Count"), "#,##0")
            End If
            MyCon.Close()
        End Using
    End Sub
    Private Sub TotalReserveData()
        Using MyCon As New SqlConnection(ServerAdd())
            Dim DS As New DataSet
            Dim Da As New SqlDataAdapter
            MyCon.Open()
            ' HAVING on the grouped PAO leaves at most one row, the totals of pPAO in DataNotSend.
            ' When the PAO has no rows there, the amount labels keep their previous text.
            Dim strQuery As String = "SELECT     COUNT(*) AS Count, SUM(SCB+GCB) AS Amount FROM DataNotSend GROUP BY PAO HAVING      (PAO = @pPAO) "
            Dim Cmd As New SqlClient.SqlCommand(strQuery, MyCon)
            Cmd.CommandType = CommandType.Text
            Cmd.Parameters.Add(New SqlParameter("@pPAO", pPAO))
            Da.SelectCommand = Cmd
            Da.Fill(DS)
            Me.Label6.Text = "Total Amount Reserve Due to Wrong Input"
            If DS.Tables(0).Rows.Count > 0 Then
                ' Shows the amount and the row count. 12345 over 7 rows gives "₹ 12,345.00 (7)".
                ' Under "#,###.00" an amount below one has no leading zero, so 0.5 shows as ".50".
                Me.Label13.Text = "₹ " & Format(DS.Tables(0).Rows(0).Item("Amount"), "#,###.00") & " (" & Format(DS.Tables(0).Rows(0).Item("Count"), "#,##") & ")"
                Dim cr As New RupeeToWord.ConvertRupees()
                Me.Label10.Text = "₹ " & cr.RupeesToWord(Val(DS.Tables(0).Rows(0).Item("Amount")))
            End If

            MyCon.Close()
        End Using

    End Sub


    ''' <summary>
    ''' Takes the latest year and month group of pPAO in NPS and shows its total, its row count and
    ''' the total in words.
    ''' </summary>
    Private Sub InputLastMonth()

        Using MyCon As New SqlConnection(ServerAdd())
            Dim DS As New DataSet
            Dim Da As New SqlDataAdapter
            MyCon.Open()
            ' Here COUNT(*) counts rows, not distinct NPS numbers, so a number entered twice in
            ' the month adds 2.
            Dim strQuery As String = "SELECT     TOP (1) PYear, PMonth,COUNT(*) AS Count, SUM(SCB+GCB) AS Amount " & _
                             "FROM   NPS GROUP BY PYear, PMonth, PAO HAVING      (PAO = @pPAO) ORDER BY PYear DESC, PMonth DESC"

            Dim Cmd As New SqlClient.SqlCommand(strQuery, MyCon)
            Cmd.CommandType = CommandType.Text
            Cmd.Parameters.Add(New SqlParameter("@pPAO", pPAO))
            Da.SelectCommand = Cmd
            Da.Fill(DS)
            Me.Label1.Text = "Input Amount For Month "
            If DS.Tables(0).Rows.Count > 0 Then

                ' The caption is built the same way as in SubsciberLastMonth. With no NPS rows for
                ' the PAO it keeps the generic text set just above.
                Me.Label1.Text = "Input Amount For " & MonthName(DS.Tables(0).Rows(0).Item("PMonth")) & "-" & DS.Tables(0).Rows(0).Item("Pyear")
                Me.Label3.Text = "₹ " & Format(DS.Tables(0).Rows(0).Item("Amount"), "#,###.00") & " (" & Format(DS.Tables(0).Rows(0).Item("Count"), "#,##") & ")"
                Dim cr As New RupeeToWord.ConvertRupees()
                Me.Label8.Text = "₹ " & cr.RupeesToWord(Val(DS.Tables(0).Rows(0).Item("Amount")))


            End If
            MyCon.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Mirrors InputLastMonth over the current upload table, so the latest month's input and upload
    ''' figures can be compared.
    ''' </summary>
    Private Sub OutputLastMonth()

        Using MyCon As New SqlConnection(ServerAdd())
            Dim DS As New DataSet
            Dim Da As New SqlDataAdapter
            MyCon.Open()
            ' Only the latest year and month group of pPAO is kept. Count is rows and Amount is
            ' SCB+GCB summed over that month.
            Dim strQuery As String = "SELECT     TOP (1) PYear, PMonth,COUNT(*) AS Count, SUM(SCB+GCB) AS Amount " & _
                              "FROM   uploaddataNSDL GROUP BY PYear, PMonth, PAO HAVING      (PAO = @pPAO) ORDER BY PYear DESC, PMonth DESC"
            Dim Cmd As New SqlClient.SqlCommand(strQuery, MyCon)
            Cmd.CommandType = CommandType.Text
            Cmd.Parameters.Add(New SqlParameter("@pPAO", pPAO))
            Da.SelectCommand = Cmd
            Da.Fill(DS)
            Me.Label2.Text = "Upload Amount For Month"
            If DS.Tables(0).Rows.Count > 0 Then


                Me.Label2.Text = "Upload Amount For " & MonthName(DS.Tables(0).Rows(0).Item("PMonth")) & "-" & DS.Tables(0).Rows(0).Item("Pyear")
                Me.Label4.Text = "₹ " & Format(DS.Tables(0).Rows(0).Item("Amount"), "#,###.00") & " (" & Format(DS.Tables(0).Rows(0).Item("Count"), "#,##") & ")"
                Dim cr As New RupeeToWord.ConvertRupees()
                Me.Label5.Text = "₹ " & cr.RupeesToWord(Val(DS.Tables(0).Rows(0).Item("Amount")))


            End If
            MyCon.Close()
        End Using
    End Sub


    ''' <summary>
    ''' The amount here is the uploaddataNSDL_OLD total of pPAO. TotalBalance uses the same sum as
    ''' its first term, so Label32 matches the starting figure of the balance.
    ''' </summary>
    Private Sub TotalUploadDataNSDL()

        Using MyCon As New SqlConnection(ServerAdd())
            Dim DS As New DataSet
            Dim Da As New SqlDataAdapter
            MyCon.Open()
            Dim strQuery As String = "SELECT     COUNT(*) AS Count, SUM(SCB+GCB) AS Amount " & _
                              "FROM uploaddataNSDL_OLD GROUP BY PAO HAVING      (PAO = @pPAO)"
            Dim Cmd As New SqlClient.SqlCommand(strQuery, MyCon)
            Cmd.CommandType = CommandType.Text
            Cmd.Parameters.Add(New SqlParameter("@pPAO", pPAO))
            Da.SelectCommand = Cmd
            Da.Fill(DS)
            Me.Label34.Text = "Total Uploaded Amount "
            If DS.Tables(0).Rows.Count > 0 Then

                ' As on the other amount labels, "#,###.00" keeps two real decimals, so 1234.5
                ' shows as "1,234.50".
                Me.Label32.Text = "₹ " & Format(DS.Tables(0).Rows(0).Item("Amount"), "#,###.00")
                Dim cr As New RupeeToWord.ConvertRupees()
                Me.Label33.Text = "₹ " & cr.RupeesToWord(Val(DS.Tables(0).Rows(0).Item("Amount")))


            End If
            MyCon.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The NPS_OLD total of pPAO shown here is the amount TotalBalance subtracts. Only the amount
    ''' and its words are displayed, although the query also counts rows.
    ''' </summary>
    Private Sub TotalInputData()
        Using MyCon As New SqlConnection(ServerAdd())
            Dim DS As New DataSet
            Dim Da As New SqlDataAdapter
            MyCon.Open()
            ' The grouped HAVING query returns no row when the PAO has no NPS_OLD rows, and
            ' Label14 and Label11 then keep their previous text.
            Dim strQuery As String = "SELECT      COUNT(*) AS Count, SUM(SCB+GCB) AS Amount " & _
                             "FROM  NPS_OLD GROUP BY PAO HAVING (PAO = @pPAO)"
            Dim Cmd As New SqlClient.SqlCommand(strQuery, MyCon)
            Cmd.CommandType = CommandType.Text
            Cmd.Parameters.Add(New SqlParameter("@pPAO", pPAO))
            Da.SelectCommand = Cmd
            Da.Fill(DS)
            Me.Label9.Text = "Total Input Data Amount "
            If DS.Tables(0).Rows.Count > 0 Then

                Me.Label14.Text = "₹ " & Format(DS.Tables(0).Rows(0).Item("Amount"), "#,###.00")

                Dim cr As New RupeeToWord.ConvertRupees()
                Me.Label11.Text = "₹ " & cr.RupeesToWord(Val(DS.Tables(0).Rows(0).Item("Amount")))


            End If
            MyCon.Close()
        End Using
    End Sub

End Class
