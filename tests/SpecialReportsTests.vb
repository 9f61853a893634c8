Imports System.IO

''' <summary>Job 35: the report module's Special Reports (frmGrid), and job 36: Export to Excel and
''' the selected cells summed on the list forms.</summary>
Public Class SpecialReportsTests

    Private Const A As String = "2000000000000001", B As String = "2000000000000002", C As String = "2000000000000003"
    Private Const D As String = "2000000000000004", E As String = "2000000000000005"

    ''' <summary>Runs a Special Reports item's handler with answers for its InputBoxes, and returns
    ''' the rows of the frmGrid it opened (then closed).</summary>
    Private Shared Function Report(ByVal rm As ReportModule, ByVal handler As String, ByVal ParamArray answers() As String) As List(Of String())
        For Each a As String In answers
            TestEnv.Answers.Enqueue(a)
        Next
        RunHandler(rm, handler)
        Dim g As frmGrid = OpenForm(Of frmGrid)()
        Dim rows = GridRows(g.DataGridView1)
        RunUI(Sub() g.Close())
        Return rows
    End Function

    ''' <summary>One column of the rows, joined with "|".</summary>
    Private Shared Function Col(ByVal rows As List(Of String()), ByVal i As Integer) As String
        Return String.Join("|", rows.Select(Function(r) r(i)))
    End Function

    ''' <summary>Subscribers A, B (no PRAN) and C through AddSubscriber, A marked audited through
    ''' Employees Detail at a Glance (its hidden Set Updated button), bill unit B1 through
    ''' AddBillUnit; the contributions since installation of A, B, D and E (these two have no
    ''' subscriber), this year's input, the uploads, the data not sent and the ledger.</summary>
    Private Shared Sub MakeRows()
        RunUI(Sub()
                  AddSubscriber(A, "ram", "110000000001")
                  AddSubscriber(B, "shyam", "")
                  AddSubscriber(C, "gita", "110000000003")
                  AddBillUnit("B1", "DDO1", "Accounts")
              End Sub)
        Dim g As frmEmployeeAtGlance = Nothing
        RunUI(Sub()
                  g = New frmEmployeeAtGlance
                  g.Show()
                  g.ComboBox1.Text = A
              End Sub)
        TestEnv.Answers.Enqueue("Yes")
        RunHandler(g, "Button3_Click")
        RunUI(Sub() g.Close())
        Sql("insert into NPS_OLD (PYear, PMonth, BillUnit, NpsNumber, amt, status, EmpName, PRAN) values " &
            "(2024, 4, 'B1', @p0, 1000, '0', 'RAM', '110000000001'), (2024, 4, 'B1', @p1, 500, '0', 'SHYAM', '')," &
            "(2024, 5, 'B2', @p2, 300, '1', 'HARI', '119999999999'), (2025, 1, 'B1', @p3, 100, '0', 'KAMAL', '')", A, B, D, E)
        Sql("insert into uploaddataNSDL_OLD (PYear, PMonth, NpsNumber, Emp_Name, SCB, GCB, status, UADATEDATE) values " &
            "(2024, 4, @p0, 'RAM', 1000, 1000, '0', '2024-10-14 11:00:00'), (2024, 5, @p1, 'HARI', 400, 400, '1', '2024-10-14 11:00:00')", A, D)
        Sql("insert into NPS (PYear, PMonth, BillUnit, NpsNumber, amt, status, EmpName) values " &
            "(2024, 5, 'B1', @p0, 700, '0', 'RAM'), (2024, 5, 'B1', @p0, 700, '0', 'RAM'), (2024, 5, 'B1', @p0, 100, '1', 'RAM')," &
            "(2024, 5, 'B1', @p1, 200, '0', 'SHYAM'), (2024, 6, 'B1', @p1, 200, '0', 'SHYAM'), (2024, 6, 'B1', @p1, 200, '0', 'SHYAM')", A, B)
        Sql("insert into uploaddataNSDL (PYear, PMonth, NpsNumber, SCB, GCB, status) values (2024, 5, @p0, 500, 500, '0')", A)
        Sql("insert into DATANOTSEND (PYear, PMonth, BillUnit, NpsNumber, amt, status, EmpName, Remarks) values (2024, 3, 'B9', '2000000000000009', 50, '*', 'MOHAN', 'late')")
        Sql("insert into ledger (PYear, PMonth, NpsNumber, PRAN, EmpName) values (2024, 4, @p0, '110000000001', 'RAM'), (2024, 5, @p0, '110000000001', 'RAM'), (2024, 4, @p1, '110000000099', 'GITA')", A, C)
    End Sub

    ''' <summary>Job 35: the Special Reports menu shows only for the registered name the load
    ''' compares (trimmed).</summary>
    <Fact>
    Public Sub SpecialReportsMenuShowsOnlyForTheRegisteredName()
        TestEnv.NewDatabase()
        pRegUser = " Sanjay Kumar Verma "
        Dim f = OpenReportModule()
        Assert.True(f.SpecialReportsToolStripMenuItem.Visible)
        CloseForms()
        pRegUser = "Sanjay Kumar"
        f = OpenReportModule()
        Assert.False(f.SpecialReportsToolStripMenuItem.Visible)
        CloseForms()
    End Sub

    ''' <summary>Job 35: the reports that ask nothing: data not sent, invalid PRAN (audited
    ''' subscribers, balance), NPS/EmpDetail/upload differences, not uploaded at all and since the
    ''' installation month (p1Year/p1Month), PRAN-less total, the four balances, Emp list from the
    ''' ledger.</summary>
    <Fact>
    Public Sub ReportsWithoutPromptsListTheirRows()
        TestEnv.NewDatabase()
        MakeRows()
        Dim shown As Integer = Seen.Count
        p1Year = 2024
        p1Month = 5
        Dim rm = OpenReportModule()
        Assert.Equal({"2024", "3", "B9", "2000000000000009", "MOHAN", "50", "50", "Previous Year CB", "late"}, Report(rm, "DataFromDataNotSendTableToolStripMenuItem_Click").Single())
        Assert.Equal({"RAM", A, "110000000001", "1", "2000", "N/A"}, Report(rm, "ListOfInvalidPRANInEmpDetailFileToolStripMenuItem_Click").Single())
        Assert.Equal(D & "|" & E, Col(Report(rm, "EmpFoundInNPSButNotInEmpDetailToolStripMenuItem_Click"), 3))
        Assert.Equal("GITA", Col(Report(rm, "EmpFoundInEmpdetailButNotInNPSToolStripMenuItem_Click"), 0))
        Assert.Equal(B & "|" & B & "|" & B, Col(Report(rm, "DataInNpsButNotInUploadDataNsdlToolStripMenuItem_Click"), 3))
        Assert.Equal(B & "|" & E, Col(Report(rm, "ToolStripMenuItem8_Click"), 3))
        Assert.Equal(E, Col(Report(rm, "NPSNumberNotFoundInUploadTableFromInstallationToolStripMenuItem1_Click"), 3))
        Dim pranLess = Report(rm, "PRANLessTotalToolStripMenuItem1_Click")
        Assert.Equal(B & "|" & D & "|" & E, Col(pranLess, 0))
        Assert.Equal("1000|600|200", Col(pranLess, 3))
        Assert.Equal("DDO1||DDO1", Col(pranLess, 4))
        Assert.Equal("1000|200", Col(Report(rm, "MoreThanZeroToolStripMenuItem_Click"), 3))
        Assert.Equal({D, "600", "800", "-200"}, Report(rm, "LessThanZeroToolStripMenuItem_Click").Single())
        Assert.Equal(A, Col(Report(rm, "ToolStripMenuItem9_Click"), 0))
        Assert.Equal(D & "|" & A & "|" & E & "|" & B, Col(Report(rm, "AllToolStripMenuItem4_Click"), 0))
        Assert.Equal({"RAM", A, "110000000001"}, Report(rm, "EmpListFromLedgerOrederByNameToolStripMenuItem_Click").Single())
        Assert.Equal(shown, Seen.Count)
        CloseForms()
    End Sub

    ''' <summary>Job 35: the reports that ask a year and month, a finance year or an upload date:
    ''' PPAN used more than once, PRAN in NPS not in EmpDetail, input/output totals, current month
    ''' not sent, yearly summary input/output, summary of uploaded data; a cancelled prompt leaves
    ''' the grid empty.</summary>
    <Fact>
    Public Sub ReportsAskingAPeriodListThatPeriod()
        TestEnv.NewDatabase()
        MakeRows()
        Dim rm = OpenReportModule()
        Assert.Equal("700|700|100", Col(Report(rm, "ToolStripMenuItem5_Click_1", "2024", "5"), 4))
        Assert.Equal(D, Col(Report(rm, "ToolStripMenuItem7_Click", "2024", "5"), 3))
        Assert.Equal(A & "=3000|" & B & "=400", String.Join("|", Report(rm, "InputToolStripMenuItem_Click", "2024", "5").Select(Function(r) r(2) & "=" & r(4))))
        Assert.Equal({"2024", "5", D, "HARI", "800"}, Report(rm, "OutputToolStripMenuItem_Click", "2024", "5").Single())
        Assert.Equal(B, Col(Report(rm, "CurrentMonthDataNotSendToolStripMenuItem_Click", "2024", "5"), 3))
        Assert.Equal("2024/4=3000|2024/5=600|2025/1=200", String.Join("|", Report(rm, "InputToolStripMenuItem1_Click", "2024-2025").Select(Function(r) r(0) & "/" & r(1) & "=" & r(5))))
        Assert.Equal("2024/4=2000|2024/5=800", String.Join("|", Report(rm, "OutputToolStripMenuItem1_Click", "2024-2025").Select(Function(r) r(0) & "/" & r(1) & "=" & r(5))))
        Assert.Equal("Regular=2000|Arrier=800", String.Join("|", Report(rm, "SummeryOfUploadedDataToolStripMenuItem_Click", "Oct 14 2024").Select(Function(r) r(4) & "=" & r(2))))
        Assert.Empty(Report(rm, "ToolStripMenuItem5_Click_1"))
        Assert.Equal("Enter Year", Seen.Last())
        CloseForms()
    End Sub

    ''' <summary>Job 35: Workshop BU not found is for PAO 2006616 only (else a message); it lists
    ''' that month's IPAS rows (imported through Upload From IPAS) whose bill unit is not a
    ''' workshop's.</summary>
    <Fact>
    Public Sub WorkshopBUNotFoundOnlyForTheWorkshopPao()
        TestEnv.NewDatabase()
        Dim rm = OpenReportModule()
        RunHandler(rm, "WorkshopBUNotFoundToolStripMenuItem_Click")
        Assert.Equal("This is valid for Mech WS Only", Seen.Last())
        Assert.Null(OpenForm(Of frmGrid)())

        pPAO = "2006616"
        Dim file As String = Path.GetTempFileName()
        IO.File.WriteAllText(file, "BU|EMPNO|EMPNAME|PENSIONACCNO|DDONO|PRANNO|BASIC|DA|NPS|NPSA|CO6NUMBER|CO6DATE|CO7NUMBER|CO7DATE|BATCHID|BOOKDATE" & vbLf &
            "1001|E1|RAVI|2000000000000011|D1|110000000011|20000|1000|2100|0|C6|01-05-2024|C7|01-05-2024|B|01-05-2024" & vbLf &
            "2002|E2|MOHAN|2000000000000012|D2|110000000012|30000|1000|3100|0|C6|01-05-2024|C7|01-05-2024|B|01-05-2024" & vbLf)
        Sql("insert into AllWorkShopBillUnit (BillUnit, WorkShop) values ('1001', 'Mech WS')")
        RunUI(Sub()
                  Dim m As New frmMonthYear
                  m.Show()
                  m.DateTimePicker1.Value = New Date(2024, 5, 1)
                  CallFromIPASImport = True
                  TestEnv.Answers.Enqueue(file)
                  TestEnv.Answers.Enqueue("Yes")
                  m.Button1.PerformClick()
              End Sub)
        Assert.Equal("Data Uploaded", Seen.Last())
        Dim rows = Report(rm, "WorkshopBUNotFoundToolStripMenuItem_Click", "2024", "5")
        Assert.Equal({"2002", "E2", "MOHAN"}, rows.Single().Take(3))
        CloseForms()
        IO.File.Delete(file)
    End Sub

    ''' <summary>Job 35 (its error path): a report whose procedure fails shows the server's error
    ''' through frmGrid's own Catch and leaves the grid empty.</summary>
    <Fact>
    Public Sub AFailingReportShowsTheServersError()
        TestEnv.NewDatabase()
        Dim rm = OpenReportModule()
        Sql("drop table NPS_OLD")
        Assert.Empty(Report(rm, "InputToolStripMenuItem1_Click", "2024-2025"))
        Assert.Contains("NPS_OLD", Seen.Last())
        CloseForms()
    End Sub

    ''' <summary>Job 36 (and job 35's Export button on frmGrid): Export to Excel writes the grid's
    ''' headers, then its rows, to the file chosen in the Save dialog and says "Data Saved"; an
    ''' empty grid and a cancelled dialog export nothing.</summary>
    <Fact>
    Public Sub ExportToExcelWritesHeadersThenRowsToTheChosenFile()
        TestEnv.NewDatabase()
        Dim rm = OpenReportModule()
        Dim g As frmGrid = Nothing
        RunHandler(rm, "DataFromDataNotSendTableToolStripMenuItem_Click")
        g = OpenForm(Of frmGrid)()
        RunUI(Sub() g.Button1.PerformClick())
        Assert.Empty(Seen)

        Sql("insert into DATANOTSEND (PYear, PMonth, BillUnit, NpsNumber, amt, status, EmpName, Remarks) values (2024, 3, 'B9', '2000000000000009', 50, '0', 'MOHAN', 'late')")
        RunHandler(rm, "DataFromDataNotSendTableToolStripMenuItem_Click")
        g = OpenForm(Of frmGrid)()
        Dim file As String = Path.Combine(Path.GetTempPath(), "export-" & Guid.NewGuid().ToString("N") & ".xls")
        TestEnv.Answers.Enqueue(file)
        RunUI(Sub() g.Button1.PerformClick())
        Assert.Equal("Data Saved", Seen.Last())
        Assert.Equal("PYear|PMonth|BillUnit|NpsNumber|EmpName|SCB|GCB|Status|remarks" & vbLf & "2024|3|B9|2000000000000009|MOHAN|50|50|Regular|late" & vbLf,
                     IO.File.ReadAllText(file).Replace(vbTab, "|"), ignoreCase:=True)
        Dim shown As Integer = Seen.Count
        RunUI(Sub() g.Button1.PerformClick())
        Assert.Equal(shown, Seen.Count)
        Assert.False(IO.File.Exists(pPAO & " " & g.Text & " Export " & Format(Now, "dd-MM-yyyy") & ".xls"))
        CloseForms()
        IO.File.Delete(file)
    End Sub

    ''' <summary>Job 36: selected cells summed (SumofDataGridCell): each cell's leading number
    ''' (Val) is added, fractions too, and text adds nothing.</summary>
    <Fact>
    Public Sub SelectedCellsAreSummedByTheirLeadingNumbers()
        TestEnv.NewDatabase()
        Sql("insert into NPS (PYear, PMonth, BillUnit, NpsNumber, amt, status, EmpName, Remarks) values " &
            "(2024, 5, 'B1', @p0, 1000, '0', 'RAM', '3abc'), (2024, 5, 'B1', @p1, 250, '0', 'SHYAM', '7.5 days')", A, B)
        pYear = 2024
        pMonth = 5
        Dim f As frmMonthWiseAllData = Nothing
        RunUI(Sub()
                  f = New frmMonthWiseAllData
                  f.Show()
                  f.GListBox.ClearSelection()
                  f.GListBox(7, 0).Selected = True
                  f.GListBox(12, 0).Selected = True
                  f.GListBox(1, 0).Selected = True
              End Sub)
        ' Under Mono, Selected set in code raises no SelectionChanged: run its handler as a click would.
        RunHandler(f, "GListBox_SelectionChanged")
        Assert.Equal("1,003.00", f.Label3.Text)
        RunUI(Sub() f.GListBox(12, 1).Selected = True)
        RunHandler(f, "GListBox_SelectionChanged")
        Assert.Equal("1,010.50", f.Label3.Text)
        CloseForms()
    End Sub

End Class
