Imports System.IO

''' <summary>Jobs 11 to 26: the report module's Employee and Audit menus, their lists, drill-downs and ledgers.</summary>
Public Class AuditTests

    ''' <summary>
    ''' Three valid 16-character PPANs; the length test below lists a 14-character PPAN but not P3,
    ''' so 16 is the accepted length.
    ''' </summary>
    Private Const P1 As String = "1000000000000001", P2 As String = "1000000000000002", P3 As String = "1000000000000003"

    ''' <summary>A subscriber through Local Data Entry's own call (spInsertSubscriber).</summary>
    Private Shared Sub AddEmployee(ByVal ppan As String, ByVal name As String, ByVal pran As String)
        ' Goes through the form's own AddSubscriber rather than a raw insert; names are passed in
        ' lower case and every list below reads them upper case, so the name is upper-cased on the
        ' way in.
        RunUI(Sub() AddSubscriber(ppan, name, pran))
    End Sub

    Private Shared Sub AddNps(ByVal year As Integer, ByVal month As Integer, ByVal bu As String, ByVal ppan As String, ByVal name As String, ByVal amt As Integer, Optional ByVal pao As String = Nothing)
        ' Every input row gets status '0'. A Nothing PPAN is stored as a real NULL, not a blank,
        ' which the PPAN Not Alloted test relies on. The PAO defaults to pPAO and is overridden
        ' only to check that other PAOs are filtered out.
        Sql("insert into NPS (PYear, PMonth, BillUnit, NpsNumber, EmpName, amt, status, PAO) values (@p0, @p1, @p2, @p3, @p4, @p5, '0', @p6)", year, month, bu, If(ppan Is Nothing, CObj(DBNull.Value), ppan), name, amt, If(pao, pPAO))
    End Sub

    Private Shared Sub AddUploaded(ByVal year As Integer, ByVal month As Integer, ByVal ppan As String, ByVal name As String, ByVal amt As Integer)
        ' The amount fills both SCB and GCB (@p4 twice), so an uploaded row's EC and GC are always
        ' equal, which is why its totals read Totals(500, 500). The PRAN is always blank and the
        ' DDO always 'DDO1'.
        Sql("insert into uploaddataNSDL (PYear, PMonth, DDO, NpsNumber, PRAN, Emp_Name, SCB, GCB, status, PAO) values (@p0, @p1, 'DDO1', @p2, '', @p3, @p4, @p4, '0', @p5)", year, month, ppan, name, amt, pPAO)
    End Sub

    ''' <summary>Enters a row and double-clicks its first cell, as the user does.</summary>
    Private Shared Sub DoubleClickRow(ByVal grid As DataGridView, ByVal row As Integer)
        ' Sets the current cell first, as a real click would. It then calls the protected
        ' OnCellContentDoubleClick by reflection, so the form's CellContentDoubleClick handlers
        ' run for column 0 of the given row.
        RunUI(Sub()
                  grid.CurrentCell = grid.Rows(row).Cells(0)
                  GetType(DataGridView).GetMethod("OnCellContentDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(0, row)})
              End Sub)
    End Sub

    ''' <summary>Selects cells as a Ctrl+click does (which raises SelectionChanged).</summary>
    Private Shared Sub SelectCells(ByVal grid As DataGridView, ByVal column As Integer, ByVal ParamArray rows() As Integer)
        ' Clears the selection first so only the given cells end up selected.
        ' SetSelectedCellCore(column, row, True) is non-public and is called by reflection for
        ' each row. Each call changes the selection, which raises SelectionChanged, the event the
        ' forms sum on.
        RunUI(Sub()
                  grid.ClearSelection()
                  For Each r In rows
                      GetType(DataGridView).GetMethod("SetSelectedCellCore", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {column, r, True})
                  Next
              End Sub)
    End Sub

    ''' <summary>
    ''' Builds the EC/GC label the ledgers show, backticks included. For example, Totals(1200, 1200)
    ''' gives "EC-` 1200", ten spaces, "GC-` 1200", ten spaces, then "TOTAL ` 2400".
    ''' </summary>
    Private Shared Function Totals(ByVal ec As Integer, ByVal gc As Integer) As String
        Return "EC-` " & ec & Space(10) & "GC-` " & gc & Space(10) & "TOTAL ` " & (ec + gc)
    End Function

    ''' <summary>Job 11 (and 36): List of All Employee shows every EmpDetail row with its count, and exports them (to a chosen file, then under the offered name).</summary>
    <Fact>
    Public Sub ListOfAllEmployeeShowsEverySubscriberWithTheCountAndExportsThem()
        ' Each test starts from a fresh database, so record counts and row positions are exact.
        TestEnv.NewDatabase()
        AddEmployee(P2, "sita devi", "110000000002")
        ' Added after sita devi yet expected in row 0, so the list comes back ordered rather than
        ' in insertion order.
        AddEmployee(P1, "ram kumar", "110000000001")
        Dim m = OpenReportModule()
        RunUI(Sub() m.ListOfAllEmployeeToolStripMenuItem.PerformClick())
        Dim f = OpenForm(Of frmemployeelist)()
        Dim rows = GridRows(f.GListBox)
        ' Take(3) because the grid has more columns than these three.
        Assert.Equal({"RAM KUMAR", P1, "110000000001"}, rows(0).Take(3))
        Assert.Equal({"SITA DEVI", P2, "110000000002"}, rows(1).Take(3))
        Assert.Equal("Total No Of Records are 2", f.TextBox1.Text)

        Dim file As String = Path.Combine(Path.GetTempPath(), "audit-emp-" & pPAO & ".xls")
        ' Removed first so that a file left by an earlier run cannot satisfy the line count below.
        IO.File.Delete(file)
        ' The queued path is the answer the export's file prompt takes.
        Answers.Enqueue(file)
        RunUI(Sub() f.Button1.PerformClick())
        Assert.Equal("Data Saved", Seen.Last())
        Dim lines = IO.File.ReadAllLines(file)
        ' A header line plus one line for each of the two subscribers.
        Assert.Equal(3, lines.Length)
        Assert.StartsWith("Emp_Name" & vbTab & "NPS Number" & vbTab & "PRAN", lines(0))
        Assert.StartsWith("RAM KUMAR" & vbTab & P1 & vbTab & "110000000001", lines(1))
        ' Saved again under the name the dialog offers.
        Dim offered As String = Path.Combine(Path.GetTempPath(), pPAO & " List of All Employee Export " & Format(Now, "dd-MM-yyyy") & ".xls")
        ' An empty answer makes the export fall back to the offered name.
        Answers.Enqueue("")
        RunUI(Sub() f.Button1.PerformClick())
        Assert.Equal("Data Saved", Seen.Last())
        ' Both exports must write identical lines.
        Assert.Equal(lines, IO.File.ReadAllLines(offered))
        IO.File.Delete(offered)
        IO.File.Delete(file)
        CloseForms()
    End Sub

    ''' <summary>Job 12: Bill Unit Wise Employees List lists the bill units and, for the first on opening and then the one picked, its employees once each with their PRAN.</summary>
    <Fact>
    Public Sub BillUnitWiseListShowsTheEmployeesOfThePickedBillUnit()
        TestEnv.NewDatabase()
        RunUI(Sub()
                  AddBillUnit("101", "DDO1", "Stores")
                  AddBillUnit("102", "DDO2", "Works")
              End Sub)
        ' Only P2 is a subscriber, so P1's NPS row shows an empty PRAN in the grid.
        AddEmployee(P2, "sita devi", "110000000002")
        AddNps(2024, 5, "101", P1, "RAM KUMAR", 100)
        AddNps(2024, 5, "102", P2, "SITA DEVI", 200)
        ' P2 also has an April row in bill unit 102, yet the list keeps one row per employee.
        AddNps(2024, 4, "102", P2, "SITA DEVI", 200)
        Dim m = OpenReportModule()
        RunUI(Sub() m.BillUnitWiseListToolStripMenuItem.PerformClick())
        Dim f = OpenForm(Of frmBillUnitWiseList)()
        ' On opening, the first bill unit is selected and its employees are already listed.
        Assert.Equal("101", f.ComboBox1.Text)
        Assert.Equal({P1, "RAM KUMAR", "", "101"}, GridRows(f.GListBox).Single())
        Assert.Equal("Total No Of Records are 1", f.TextBox1.Text)
        RunUI(Sub() f.ComboBox1.SelectedIndex = 1)
        Assert.Equal("102", f.ComboBox1.Text)
        Dim rows = GridRows(f.GListBox)
        Assert.Single(rows)
        Assert.Equal({P2, "SITA DEVI", "110000000002", "102"}, rows(0))
        Assert.Equal("Total No Of Records are 1", f.TextBox1.Text)
        CloseForms()
    End Sub

    ''' <summary>Job 13: List of All Bill Units shows each bill unit with its DDO code and department.</summary>
    <Fact>
    Public Sub ListOfAllBillUnitsShowsEachBillUnit()
        TestEnv.NewDatabase()
        RunUI(Sub()
                  ' Added in reverse order; the rows below come back ordered by bill unit.
                  AddBillUnit("102", "DDO2", "Works")
                  AddBillUnit("101", "DDO1", "Stores")
              End Sub)
        Dim m = OpenReportModule()
        RunUI(Sub() m.ListOfAllBillUnitsToolStripMenuItem2.PerformClick())
        Dim f = OpenForm(Of frmBillUnitList)()
        Assert.Equal("List of All Bill Units", f.Text)
        Dim rows = GridRows(f.GListBox)
        Assert.Equal({"101", "DDO1", "Stores"}, rows(0))
        Assert.Equal({"102", "DDO2", "Works"}, rows(1))
        Assert.Equal("Total No Of Records are 2", f.TextBox1.Text)
        CloseForms()
    End Sub

    ''' <summary>Job 14: Dual PRAN lists only the subscribers sharing a PRAN; blank PRANs are no PRAN.</summary>
    <Fact>
    Public Sub DualPranListsOnlySubscribersSharingAPran()
        TestEnv.NewDatabase()
        AddEmployee(P1, "ram kumar", "110000000001")
        ' P1 and P2 share PRAN 110000000001 and P3's PRAN is unique. The two blank PRANs below
        ' must not count as shared, so exactly two rows are listed, not four.
        AddEmployee(P2, "sita devi", "110000000001")
        AddEmployee(P3, "anil kumar", "110000000003")
        AddEmployee("1000000000000004", "no pran", "")
        AddEmployee("1000000000000005", "no pran either", "")
        Dim m = OpenReportModule()
        RunUI(Sub() m.DualPRANToolStripMenuItem.PerformClick())
        Dim f = OpenForm(Of frmdualpran)()
        Assert.Equal("List of Dual PRAN Users", f.Text)
        Dim rows = GridRows(f.GListBox)
        Assert.Equal(2, rows.Count)
        Assert.Equal({"110000000001", P1, "RAM KUMAR"}, rows(0))
        Assert.Equal({"110000000001", P2, "SITA DEVI"}, rows(1))
        CloseForms()
    End Sub

    ''' <summary>Job 15: PRAN Allotted lists the subscribers with a PRAN; a double-click opens that row's ledger with
    ''' its joining date, its input and uploaded rows and their EC/GC totals.</summary>
    <Fact>
    Public Sub PranAllottedListOpensTheLedgerOfTheDoubleClickedRow()
        TestEnv.NewDatabase()
        AddEmployee(P1, "ram kumar", "110000000001")
        AddEmployee(P2, "sita devi", "110000000002")
        ' P3 has no PRAN, so the allotted list holds only P1 and P2.
        AddEmployee(P3, "no pran", "")
        ' The allEMPDETAIL row supplies the joining date the ledger shows for P2.
        Sql("insert into allEMPDETAIL (emp_name, [NPS Number], PRAN, DOJ) values ('SITA DEVI', @p0, '110000000002', '01/04/2010')", P2)
        AddNps(2024, 4, "101", P2, "SITA DEVI", 500)
        AddNps(2024, 5, "101", P2, "SITA DEVI", 700)
        ' P2's input rows give 500 + 700 = 1200 over two rows. P1's 999 must not reach P2's
        ' ledger.
        AddNps(2024, 5, "101", P1, "RAM KUMAR", 999)
        ' One uploaded row of 500 for P2, so the uploaded side shows one row and Totals(500, 500).
        AddUploaded(2024, 4, P2, "SITA DEVI", 500)
        Dim m = OpenReportModule()
        RunUI(Sub() m.ToolStripMenuItem1.PerformClick())
        Dim f = OpenForm(Of frmPRANNOTALOTTED)()
        Assert.Equal("List Of Persons PRAN Alloted", f.Text)
        Dim rows = GridRows(f.GListBox)
        Assert.Equal(2, rows.Count)
        Assert.Equal({P2, "0", "SITA DEVI", "110000000002"}, rows(1).Take(4))
        Assert.Equal("Total No Of Records are 2", f.TextBox1.Text)

        ' Row 1 is P2, as the list is ordered by PPAN.
        DoubleClickRow(f.GListBox, 1)
        Dim l = OpenForm(Of frmPPANWiseLedger)()
        Assert.Equal("Ledger of PPAN " & P2, l.Text)
        Assert.Equal({P2, "SITA DEVI", "01/04/2010", "110000000002"}, {l.TextBox2.Text, l.TextBox3.Text, l.TextBox4.Text, l.TextBox5.Text})
        ' Label6 and Label7 describe the input rows; Label8 and Label9 describe the uploaded rows.
        Assert.Equal("Total 2 Rows Found", l.Label6.Text)
        Assert.Equal(Totals(1200, 1200), l.Label7.Text)
        Assert.Equal("Total 1 Rows Found", l.Label8.Text)
        Assert.Equal(Totals(500, 500), l.Label9.Text)
        CloseForms()
    End Sub

    ''' <summary>Job 16: PRAN not Allotted lists the subscribers without a PRAN; a double-click opens the ledger with
    ''' no PRAN box and no joining date left from an earlier ledger.</summary>
    <Fact>
    Public Sub PranNotAllottedListOpensTheLedgerWithoutThePranBox()
        TestEnv.NewDatabase()
        AddEmployee(P1, "ram kumar", "")
        AddEmployee(P2, "sita devi", "")
        AddEmployee(P3, "has pran", "110000000003")
        AddNps(2024, 5, "101", P2, "SITA DEVI", 300)
        ' Stale pPRAN and pDOJ values are set before opening the list. The assertions below show
        ' that the ledger shows neither a PRAN box nor this joining date.
        pPRAN = "110000000003"
        pDOJ = "01/01/2001"
        Dim m = OpenReportModule()
        RunUI(Sub() m.BlankPRANToolStripMenuItem.PerformClick())
        Dim f = OpenForm(Of frmPRANNOTALOTTED)()
        Assert.Equal("List Of Persons PRAN Not Alloted", f.Text)
        Dim rows = GridRows(f.GListBox)
        ' Only the subscribers with a blank PRAN are listed; P3 is left out.
        Assert.Equal({P1, P2}, rows.Select(Function(r) r(0)))

        DoubleClickRow(f.GListBox, 1)
        Dim l = OpenForm(Of frmPPANWiseLedger)()
        Assert.Equal({P2, "SITA DEVI", ""}, {l.TextBox2.Text, l.TextBox3.Text, l.TextBox4.Text})
        Assert.False(l.TextBox5.Visible)
        Assert.True(l.TextBox2.Visible)
        Assert.Equal(Totals(300, 300), l.Label7.Text)
        CloseForms()
    End Sub

    ''' <summary>Job 17: Dual PPAN lists a PPAN entered twice in a month; a double-click shows that month's records,
    ''' and a double-click there opens the ledger (N/A for a missing joining date).</summary>
    <Fact>
    Public Sub DualPpanLeadsToTheMonthsRecordsAndThenToALedger()
        TestEnv.NewDatabase()
        AddEmployee(P2, "sita devi", "110000000002")
        AddNps(2024, 5, "101", P1, "RAM KUMAR", 100)
        ' P1 is entered twice in May 2024, making one dual row with a count of 2. P2 has only one
        ' row in each month, so it is not dual.
        AddNps(2024, 5, "101", P1, "RAM KUMAR", 100)
        AddNps(2024, 5, "102", P2, "SITA DEVI", 200)
        AddNps(2024, 4, "102", P2, "SITA DEVI", 200)
        Dim m = OpenReportModule()
        RunUI(Sub() m.DualPPANToolStripMenuItem.PerformClick())
        Dim f = OpenForm(Of frmDualPPAN)()
        Assert.Equal("List of Dual PPAN Users", f.Text)
        Dim rows = GridRows(f.GListBox)
        Assert.Single(rows)
        Assert.Equal({"2024", "5", P1, "0", "2"}, rows(0))

        DoubleClickRow(f.GListBox, 0)
        Dim month = OpenForm(Of frmMonthWiseAllData)()
        ' The title text is checked exactly as the form writes it.
        Assert.Equal("Record fos the Month of May 2024", month.Text)
        ' The month view lists all three May rows, including P1 twice.
        Assert.Equal({P1, P1, P2}, GridRows(month.GListBox).Select(Function(r) r(0)))

        ' Row 2 is P2, which has no allEMPDETAIL row. Its ledger therefore shows "N/A" for the
        ' joining date, while still counting both of P2's input rows across April and May.
        DoubleClickRow(month.GListBox, 2)
        Dim l = OpenForm(Of frmPPANWiseLedger)()
        Assert.Equal({P2, "SITA DEVI", "N/A", "110000000002"}, {l.TextBox2.Text, l.TextBox3.Text, l.TextBox4.Text, l.TextBox5.Text})
        Assert.Equal("Total 2 Rows Found", l.Label6.Text)
        CloseForms()
    End Sub

    ''' <summary>Job 18: PPAN Not Alloted lists the entries without a PPAN (blank or zeros); a double-click asks for the
    ''' name, offering the row's, and searches the subscribers by the edited name.</summary>
    <Fact>
    Public Sub PpanNotAllottedSearchesSubscribersByTheEditedName()
        TestEnv.NewDatabase()
        AddEmployee(P1, "ram kumar", "110000000001")
        AddEmployee(P2, "anil kumar", "110000000002")
        AddEmployee(P3, "sita devi", "110000000003")
        ' An all-zero PPAN counts as not allotted, like the NULL one on the next line; ANIL
        ' KUMAR's real PPAN keeps that row off the list.
        AddNps(2024, 5, "101", "0000000000000000", "RAM KUMAR", 100)
        AddNps(2024, 5, "101", Nothing, "SITA DEVI", 100)
        AddNps(2024, 5, "101", P2, "ANIL KUMAR", 100)
        Dim m = OpenReportModule()
        RunUI(Sub() m.ListOfPersonsPPANNotAllotedToolStripMenuItem.PerformClick())
        Dim f = OpenForm(Of frmPRANNOTALOTTED)()
        Assert.Equal("List Of Persons PPAN Not Alloted", f.Text)
        Assert.Equal({"RAM KUMAR", "SITA DEVI"}, GridRows(f.GListBox).Select(Function(r) r(0)))

        ' Replaces the offered "RAM KUMAR" with "KUMAR", so the search matches both kumars but not
        ' sita devi. Its results are ordered by name.
        Answers.Enqueue("KUMAR")
        DoubleClickRow(f.GListBox, 0)
        Assert.Equal("Edit Name to Search", Seen.Last())
        Dim s = OpenForm(Of frmsearchbyname)()
        Assert.Equal("Employees Named Like KUMAR", s.Text)
        Assert.Equal({"ANIL KUMAR", "RAM KUMAR"}, GridRows(s.GListBox).Select(Function(r) r(0)))
        CloseForms()
    End Sub

    ''' <summary>Job 19 (and 36): Total Month Wise Data as Entry totals each month; selected cells are summed; a
    ''' double-click shows that month's records, where selected cells are summed too.</summary>
    <Fact>
    Public Sub TotalMonthWiseDataTotalsEachMonthAndDrillsIntoOne()
        TestEnv.NewDatabase()
        AddNps(2024, 4, "101", P1, "RAM KUMAR", 100)
        AddNps(2024, 5, "101", P1, "RAM KUMAR", 200)
        AddNps(2024, 5, "102", P2, "SITA DEVI", 300)
        Dim m = OpenReportModule()
        RunUI(Sub() m.TotalMonthWiseDataToolStripMenuItem.PerformClick())
        Dim f = OpenForm(Of TotalMonthWise)()
        Dim rows = GridRows(f.GListBox)
        ' Columns are year, month, row count, EC, GC and total. April has one row of 100. In May,
        ' 200 + 300 gives 500 for EC and for GC, and 1000 in all.
        Assert.Equal({"2024", "4", "1", "100", "100", "200"}, rows(0))
        Assert.Equal({"2024", "5", "2", "500", "500", "1000"}, rows(1))
        ' Selects column 5 (total) of both rows: 200 + 1000 is shown as "1,200.00".
        SelectCells(f.GListBox, 5, 0, 1)
        Assert.Equal("1,200.00", f.Label3.Text)

        DoubleClickRow(f.GListBox, 1)
        Dim month = OpenForm(Of frmMonthWiseAllData)()
        Assert.Equal("Record fos the Month of May 2024", month.Text)
        Assert.Equal("Total No Of Records are 2", month.TextBox1.Text)
        ' Column 7 of the two May records: 200 + 300 gives "500.00".
        SelectCells(month.GListBox, 7, 0, 1)
        Assert.Equal("500.00", month.Label3.Text)
        CloseForms()
    End Sub

    ''' <summary>Job 20: Total Month Wise Data Uploaded totals each uploaded month; a double-click lists that month's
    ''' uploaded rows, and a double-click there opens the ledger; a PPAN missing from EmpDetail only shows the error.</summary>
    <Fact>
    Public Sub TotalMonthWiseUploadedLeadsToTheMonthAndThenToALedger()
        TestEnv.NewDatabase()
        AddEmployee(P1, "ram kumar", "110000000001")
        AddEmployee(P2, "sita devi", "110000000002")
        AddUploaded(2024, 4, P1, "RAM KUMAR", 100)
        AddUploaded(2024, 5, P1, "RAM KUMAR", 200)
        AddUploaded(2024, 5, P2, "SITA DEVI", 300)
        ' P3 is uploaded but never added as a subscriber; the last drill-down below relies on
        ' this.
        AddUploaded(2024, 5, P3, "NOT ENTERED", 50)
        Dim m = OpenReportModule()
        RunUI(Sub() m.TotalMonthWiseBillUnitWiseDataToolStripMenuItem.PerformClick())
        Dim f = OpenForm(Of Total_Month_Wise_Uploaded_Data)()
        Dim rows = GridRows(f.GListBox)
        Assert.Equal({"2024", "4", "1", "100", "100", "200"}, rows(0))
        ' May holds three uploaded rows: 200 + 300 + 50 = 550 on each side, and 1100 in all.
        Assert.Equal({"2024", "5", "3", "550", "550", "1100"}, rows(1))

        DoubleClickRow(f.GListBox, 1)
        Dim month = OpenForm(Of frmmonthwiseuploadedlist)()
        Assert.Equal("Uploaded Data for the Month of May 2024", month.Text)
        Assert.Equal({P1, P2, P3}, GridRows(month.GListBox).Select(Function(r) r(0)))

        ' Row 1 is P2. Its ledger shows only its single uploaded row of 300.
        DoubleClickRow(month.GListBox, 1)
        Dim l = OpenForm(Of frmPPANWiseLedger)()
        Assert.Equal({P2, "SITA DEVI"}, {l.TextBox2.Text, l.TextBox3.Text})
        Assert.Equal("Total 1 Rows Found", l.Label8.Text)
        Assert.Equal(Totals(300, 300), l.Label9.Text)

        ' Row 2 is P3, which is not in EmpDetail. The lookup of its first row fails with the
        ' DataTable message "There is no row at position 0", which is shown to the user.
        DoubleClickRow(month.GListBox, 2)
        Assert.Contains("no row at position 0", Seen.Last())
        ' No new ledger opens; the form found is still the one opened for P2.
        Assert.Same(l, OpenForm(Of frmPPANWiseLedger)())
        CloseForms()
    End Sub

    ''' <summary>Job 21: List of All Record Month Basis shows the records of the picked month only.</summary>
    <Fact>
    Public Sub ListOfAllRecordMonthBasisShowsThePickedMonth()
        TestEnv.NewDatabase()
        AddNps(2024, 4, "101", P1, "RAM KUMAR", 100)
        AddNps(2024, 5, "101", P2, "SITA DEVI", 200)
        Dim m = OpenReportModule()
        RunUI(Sub() m.ListOfAllRecordMonthBasisToolStripMenuItem.PerformClick())
        Dim f = OpenForm(Of frmListofallrecordmonthbasis)()
        RunUI(Sub()
                  ' Any day in April selects April; the record from May is excluded.
                  f.dtp.Value = New Date(2024, 4, 15)
                  f.Button1.PerformClick()
              End Sub)
        Dim month = OpenForm(Of frmMonthWiseAllData)()
        Assert.Equal("Record fos the Month of April 2024", month.Text)
        Dim rows = GridRows(month.GListBox)
        Assert.Single(rows)
        ' The first five columns are PPAN, name, bill unit, year and month.
        Assert.Equal({P1, "RAM KUMAR", "101", "2024", "4"}, rows(0).Take(5))
        CloseForms()
    End Sub

    ''' <summary>Jobs 22 and 23: PRAN Not Matching With IPASS lists, for the year and month asked, the PRANs that differ
    ''' from a 12-digit IPASS PRAN; Update PRAN takes the IPASS PRAN after confirming, and List of PRAN UPDATED shows it.</summary>
    <Fact>
    Public Sub PranNotMatchingUpdatesThePranAndListOfPranUpdatedShowsIt()
        TestEnv.NewDatabase()
        AddEmployee(P1, "ram kumar", "110000000001")
        AddEmployee(P2, "sita devi", "110000000002")
        AddEmployee(P3, "anil kumar", "110000000003")
        ' P1's IPASS PRAN for May 2024 differs and has 12 digits, so P1 is listed. P2's row is for
        ' April, so it falls outside the month asked. P3's IPASS PRAN has only 11 digits, so P3 is
        ' excluded.
        Sql("insert into NpsReport (BU, PENSIONACCNO, PRANNO, [Month], [Year]) values ('101', @p0, '110000000009', 5, 2024), ('101', @p1, '110000000008', 4, 2024), ('101', @p2, '11000000007', 5, 2024)", P1, P2, P3)
        Dim m = OpenReportModule()
        ' The year answer is queued before the month answer, in the order the handler asks for
        ' them.
        Answers.Enqueue("2024")
        Answers.Enqueue("5")
        RunUI(Sub() m.ListOfPersonsPRANNotMatchingToolStripMenuItem.PerformClick())
        Dim f = OpenForm(Of frmPRANNOTALOTTED)()
        Assert.Equal("List Of Persons PRAN Not Matching", f.Text)
        Dim rows = GridRows(f.GListBox)
        Assert.Single(rows)
        ' Columns are PPAN, name, our PRAN, the IPASS PRAN and the bill unit.
        Assert.Equal({P1, "RAM KUMAR", "110000000001", "110000000009", "101"}, rows(0))
        Assert.True(f.Button2.Visible)
        ' A double-click opens the row's ledger with its own joining date, not one opened before.
        Sql("insert into allEMPDETAIL ([NPS Number], DOJ) values (@p0, '01-04-2010')", P1)
        ' A stale joining date is set; the ledger must show P1's own 01-04-2010 instead.
        pDOJ = "31-12-1999"
        DoubleClickRow(f.GListBox, 0)
        Assert.Equal("01-04-2010", OpenForm(Of frmPPANWiseLedger)().TextBox4.Text)

        Answers.Enqueue("Yes")
        RunUI(Sub() f.Button2.PerformClick())
        ' The confirmation prompt comes second to last, before the success message.
        Assert.StartsWith("Save Data which detail as below", Seen(Seen.Count - 2))
        Assert.Equal("Data Update Successfully", Seen.Last())
        Assert.Equal("110000000009", CStr(Sql("select PRAN from EmpDetail where [NPS Number] = @p0", P1).Rows(0)(0)))
        ' After the update, P1 no longer differs, and the list is reloaded empty.
        Assert.Equal("Total No Of Records are 0", f.TextBox1.Text)

        RunUI(Sub() m.ListOfPRANUPDATEDToolStripMenuItem.PerformClick())
        Dim u = OpenForm(Of frmPRANNOTALOTTED)()
        Assert.Equal("List Of Persons PRAN was Not Matching and UPDATED", u.Text)
        Dim updated = GridRows(u.GListBox)
        Assert.Single(updated)
        ' The updated list shows the old PRAN alongside the new one.
        Assert.Equal({P1, "RAM KUMAR", "110000000001", "110000000009"}, updated(0).Take(4))
        CloseForms()
    End Sub

    ''' <summary>Job 22's rules: a year or month that is no number is refused with a message (Audit) or silently
    ''' (Special Reports 1); Update PRAN changes nothing when not confirmed, and refuses a PRAN another
    ''' subscriber already holds.</summary>
    <Fact>
    Public Sub PranNotMatchingRefusesNonNumbersAnUnconfirmedUpdateAndAPranAlreadyHeld()
        TestEnv.NewDatabase()
        AddEmployee(P1, "ram kumar", "110000000001")
        ' P2 already holds 110000000009, the IPASS PRAN reported for P1.
        AddEmployee(P2, "sita devi", "110000000009")
        AddEmployee(P3, "anil kumar", "110000000003")
        ' P3's IPASS PRAN is 12 digits and differs, so P3 is listed too.
        Sql("insert into NpsReport (BU, PENSIONACCNO, PRANNO, [Month], [Year]) values ('101', @p0, '110000000009', 5, 2024), ('101', @p1, '110000000007', 5, 2024)", P1, P3)
        Dim m = OpenReportModule()
        Answers.Enqueue("2024")
        ' A month given as a word is refused with a message, and no list opens.
        Answers.Enqueue("May")
        RunUI(Sub() m.ListOfPersonsPRANNotMatchingToolStripMenuItem.PerformClick())
        Assert.Equal("Enter Month and Year as numbers", Seen.Last())
        Answers.Enqueue("20x4")
        Answers.Enqueue("5")
        ' The Special Reports 1 handler is invoked directly by name. A year of "20x4" is refused
        ' silently, and no list form opens.
        RunHandler(m, "ListOfPersonsPRANNotMatchingWithIPASSRecordToolStripMenuItem_Click")
        Assert.Null(OpenForm(Of frmPRANNOTALOTTED)())

        Answers.Enqueue("2024")
        Answers.Enqueue("5")
        RunHandler(m, "ListOfPersonsPRANNotMatchingWithIPASSRecordToolStripMenuItem_Click")
        Dim f = OpenForm(Of frmPRANNOTALOTTED)()
        Assert.Equal({P1, P3}, GridRows(f.GListBox).Select(Function(r) r(0)))
        ' Answering No on P3's row shows only the confirmation prompt.
        Answers.Enqueue("No")
        RunUI(Sub()
                  f.GListBox.CurrentCell = f.GListBox.Rows(1).Cells(0)
                  f.Button2.PerformClick()
              End Sub)
        Assert.StartsWith("Save Data which detail as below", Seen.Last())
        RunUI(Sub()
                  ' P1's update is refused because P2 holds that PRAN. The message names P2 by
                  ' name and PPAN.
                  f.GListBox.CurrentCell = f.GListBox.Rows(0).Cells(0)
                  f.Button2.PerformClick()
              End Sub)
        Assert.Equal("PRAN ALSO Exist in Database for " & vbCrLf & "SITA DEVI" & vbCrLf & " PPAN " & P2, Seen.Last())
        ' Neither refusal changed any PRAN.
        Assert.Equal({"110000000001", "110000000009", "110000000003"}, Sql("select PRAN from EmpDetail order by [NPS Number]").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
        ' Neither refusal recorded anything in updatepran.
        Assert.Equal(0, Sql("select * from updatepran").Rows.Count)
        CloseForms()
    End Sub

    ''' <summary>Job 24: Invalid Length of PPAN lists PPANs that are not 16 characters; Invalid Length of PRAN lists
    ''' PRANs that are given but not 12.</summary>
    <Fact>
    Public Sub InvalidLengthListsShowOnlyTheWrongLengths()
        TestEnv.NewDatabase()
        ' A 14-character PPAN and, on the next line, an 8-character PRAN. The blank PRAN further
        ' down must not count as a wrong length.
        AddEmployee("10000000000001", "short ppan", "110000000001")
        AddEmployee(P2, "short pran", "11000000")
        AddEmployee(P3, "good", "110000000003")
        AddEmployee("1000000000000004", "no pran", "")
        Dim m = OpenReportModule()
        RunUI(Sub() m.InvalidLengthOfPPANToolStripMenuItem.PerformClick())
        Dim f = OpenForm(Of frmPRANNOTALOTTED)()
        Assert.Equal("Invalid Length of PPAN", f.Text)
        ' The fourth column is the length of the offending value.
        Assert.Equal({"10000000000001", "SHORT PPAN", "110000000001", "14"}, GridRows(f.GListBox).Single())

        RunUI(Sub() m.InvalidLengthOfPRANToolStripMenuItem.PerformClick())
        ' Both reports open in the same form type, so the variable is taken again from OpenForm
        ' after the second click.
        f = OpenForm(Of frmPRANNOTALOTTED)()
        Assert.Equal("Invalid Length of PRAN", f.Text)
        Assert.Equal({P2, "SHORT PRAN", "11000000", "8"}, GridRows(f.GListBox).Single())
        CloseForms()
    End Sub

    ''' <summary>Job 25 (and 36): Employees Detail at a Glance lists the PPANs; the first on opening, then the one picked, shows its input and
    ''' uploaded rows with EC/GC totals; its remark is saved and it is marked audited only after Yes; its rows export.</summary>
    <Fact>
    Public Sub EmployeesAtAGlanceShowsThePickedPpanAndSavesRemarkAndAudit()
        TestEnv.NewDatabase()
        AddEmployee(P1, "ram kumar", "110000000001")
        AddEmployee(P2, "sita devi", "110000000002")
        AddNps(2024, 4, "101", P2, "SITA DEVI", 500)
        AddNps(2024, 5, "101", P2, "SITA DEVI", 700)
        AddNps(2024, 5, "101", P1, "RAM KUMAR", 999)
        AddUploaded(2024, 4, P2, "SITA DEVI", 500)
        Dim m = OpenReportModule()
        RunUI(Sub() m.EmployeesDetailAtAGlanceToolStripMenuItem.PerformClick())
        Dim f = OpenForm(Of frmEmployeeAtGlance)()
        Assert.Equal("All Employees Detail", f.Text)
        RunUI(Sub()
                  f.GListBox.Refresh()
                  f.DataGridView4.Refresh()
              End Sub)
        ' On opening, the first PPAN, P1, is selected and its rows are shown.
        Assert.Equal(P1, f.ComboBox1.Text)
        ' Columns 0, 1 and 7 are year, month and amount.
        Assert.Equal({"2024|5|999"}, GridRows(f.GListBox).Select(Function(r) r(0) & "|" & r(1) & "|" & r(7)))
        Assert.Equal("Total 1 Rows Found", f.Label5.Text)
        Assert.Equal(Totals(999, 999), f.Label11.Text)
        ' P1 has no uploaded rows, so the uploaded count reads 0.
        Assert.Equal("Total 0 Rows Found", f.Label15.Text)
        RunUI(Sub()
                  ' Picking P2 reloads both grids and all four labels.
                  f.ComboBox1.SelectedIndex = 1
                  f.GListBox.Refresh()
                  f.DataGridView4.Refresh()
              End Sub)
        Assert.Equal(P2, f.ComboBox1.Text)
        Assert.Equal({"2024|4|500", "2024|5|700"}, GridRows(f.GListBox).Select(Function(r) r(0) & "|" & r(1) & "|" & r(7)))
        Assert.Equal("Total 2 Rows Found", f.Label5.Text)
        Assert.Equal(Totals(1200, 1200), f.Label11.Text)
        Assert.Equal("Total 1 Rows Found", f.Label15.Text)
        Assert.Equal(Totals(500, 500), f.Label14.Text)

        RunUI(Sub() f.TextBox1.Text = "checked")
        Answers.Enqueue("Yes")
        ' Button2 saves the remark once the Yes answer is given.
        RunHandler(f, "Button2_Click")
        Assert.Equal("Data Update SuccessFully", Seen.Last())
        Answers.Enqueue("No")
        ' Answering No leaves Cur_Stat at "0".
        RunHandler(f, "Button3_Click")
        Assert.Equal("0", CStr(Sql("select Cur_Stat from EmpDetail where [NPS Number] = @p0", P2).Rows(0)(0)))
        Answers.Enqueue("Yes")
        RunHandler(f, "Button3_Click")
        Assert.Equal("Data Set  Update SuccessFully", Seen.Last())
        Dim stat = Sql("select [NPS Number], Remark, Cur_Stat from EmpDetail order by [NPS Number]")
        ' P1 is untouched and keeps Remark "N/A" and Cur_Stat "0"; only the picked PPAN, P2,
        ' changed.
        Assert.Equal({"N/A", "0"}, {CStr(stat.Rows(0)(1)), CStr(stat.Rows(0)(2))})
        Assert.Equal({"checked", "1"}, {CStr(stat.Rows(1)(1)), CStr(stat.Rows(1)(2))})

        Dim file As String = Path.Combine(Path.GetTempPath(), "audit-glance-" & pPAO & ".xls")
        IO.File.Delete(file)
        Answers.Enqueue(file)
        RunUI(Sub() f.Button4.PerformClick())
        ' Three lines, as many as a header plus the two input rows shown for P2.
        Assert.Equal(3, IO.File.ReadAllLines(file).Length)
        IO.File.Delete(file)
        CloseForms()
    End Sub

    ''' <summary>Job 26: Data found at NSDL only / in our record only, All and Month Wise (hidden items), for this PAO.</summary>
    <Fact>
    Public Sub DataFoundOnOneSideOnlyAllAndMonthWise()
        TestEnv.NewDatabase()
        AddNps(2024, 5, "101", P1, "RAM KUMAR", 100)
        AddNps(2024, 5, "101", P2, "SITA DEVI", 100)
        AddNps(2024, 4, "101", P3, "ANIL KUMAR", 100)
        ' This row belongs to another PAO and must appear in none of the four lists.
        AddNps(2024, 5, "101", "1000000000000009", "OTHER PAO", 100, "PAO-OTHER")
        AddUploaded(2024, 5, P1, "RAM KUMAR", 100)
        AddUploaded(2024, 5, "1000000000000004", "ONLY NSDL", 100)
        AddUploaded(2024, 4, "1000000000000005", "ONLY NSDL OLD", 100)
        Dim m = OpenReportModule()
        ' Runs the named handler and returns column 2 (the PPAN) of each row in the list it opens.
        Dim list = Function(handler As String) As String()
                       RunHandler(m, handler)
                       Return GridRows(OpenForm(Of frmPRANNOTALOTTED)().GListBox).Select(Function(r) r(2)).ToArray()
                   End Function

        ' At NSDL only, all months: the April PPAN comes before the May one. P1 is on both sides,
        ' so it is excluded.
        Assert.Equal({"1000000000000005", "1000000000000004"}, list("AllToolStripMenuItem2_Click"))
        Assert.Equal("List Of Persons DATA Found Only at NSDL but not in our Record", OpenForm(Of frmPRANNOTALOTTED)().Text)
        ' In our record only, all months: P3 from April, then P2 from May; the other PAO's row is
        ' left out.
        Assert.Equal({P3, P2}, list("AllToolStripMenuItem3_Click"))
        Assert.Equal("List Of Persons DATA Found Only at EDP but not in NSDL Record", OpenForm(Of frmPRANNOTALOTTED)().Text)
        Answers.Enqueue("2024")
        Answers.Enqueue("5")
        ' Month Wise keeps only May 2024, which drops the April PPAN ending 0005.
        Assert.Equal({"1000000000000004"}, list("MonthWiseToolStripMenuItem_Click"))
        Answers.Enqueue("2024")
        Answers.Enqueue("5")
        ' Month Wise on our side likewise drops P3's April row, leaving P2.
        Assert.Equal({P2}, list("MonthWiseToolStripMenuItem1_Click"))
        CloseForms()
    End Sub

End Class
