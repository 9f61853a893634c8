Imports System.IO

''' <summary>Jobs 3 to 9 and the plain forms: the upload module (UploadModule) and its screens.</summary>
Public Class UploadModuleTests
    Implements IDisposable

    Private Shared ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "nps-upload-tests-" & Process.GetCurrentProcess().Id)

    ''' <summary>Mono's file dialog opens in the last folder it used (kept in HOME) and, when that
    ''' one is gone, in the Desktop folder; when that is missing too it stops on a message box that
    ''' opens inside the answer's click, where nothing answers it.</summary>
    ''' <summary>Deletes the test's files but keeps the folder, the file dialog's next start.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(Folder) Then Array.ForEach(Directory.GetFiles(Folder), AddressOf File.Delete)
    End Sub

    Private Shared Function OpenUploadModule() As UploadModule
        Dim f As UploadModule = Nothing
        RunUI(Sub()
                  f = New UploadModule
                  f.Show()
              End Sub)
        Return f
    End Function

    ''' <summary>A file the test writes into its own temp folder; returns its path.</summary>
    Private Shared Function WriteFile(ByVal name As String, ByVal text As String) As String
        Directory.CreateDirectory(Folder)
        Dim p As String = Path.Combine(Folder, name)
        File.WriteAllText(p, text)
        Return p
    End Function

    ''' <summary>One EDP line: year, month, bill unit (3), the name padded to its layout's width
    ''' (21 in the 76 layout, 26 in the 71 and 81 ones), the NPS number (16), amounts of 5.</summary>
    Private Shared Function Edp(ByVal ym As String, ByVal bu As String, ByVal name As String, ByVal width As Integer, ByVal nps As String, ByVal ParamArray amounts() As String) As String
        Return ym & bu & name.PadRight(width) & nps & String.Concat(amounts.Select(Function(a) a.PadLeft(5)))
    End Function

    ''' <summary>Data Entry > Uploding From EDP (hidden in the designer) on a file of these lines.
    ''' The import keeps only the path's last character as the file's name, so each file of a
    ''' month needs its own last character.</summary>
    Private Shared Sub ImportEdp(ByVal f As UploadModule, ByVal name As String, ByVal ParamArray lines() As String)
        Answers.Enqueue(WriteFile(name, String.Join(vbCrLf, lines) & vbCrLf))
        RunHandler(f, "UplodingFromEDPToolStripMenuItem_Click")
    End Sub

    Private Shared Function Rows(ByVal t As DataTable) As List(Of String)
        Return t.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) Convert.ToString(v)))).ToList()
    End Function

    ''' <summary>Job 3: Help > About Us of both modules shows the program's title, version and
    ''' company.</summary>
    <Fact>
    Public Sub AboutUsOfBothModulesDescribesTheProgram()
        TestEnv.NewDatabase()
        pDemo = False
        Dim f = OpenUploadModule()
        RunUI(Sub() f.AboutUsToolStripMenuItem.PerformClick())
        Dim a = OpenForm(Of AboutBox)()
        Assert.Equal("About New Pension Scheme", a.Text)
        Assert.Equal("Version 1.0.0.0", a.LabelVersion.Text)
        Assert.Equal("Pay and Accounts Office", a.LabelCompanyName.Text)
        Assert.Contains("Copyright", a.LabelCopyright.Text)
        RunUI(Sub() a.OKButton.PerformClick())
        Assert.Null(OpenForm(Of AboutBox)())

        Dim r As ReportModule = Nothing
        RunUI(Sub()
                  r = New ReportModule
                  r.Show()
              End Sub)
        RunHandler(r, "AboutUsToolStripMenuItem_Click")
        Assert.Equal("About New Pension Scheme", OpenForm(Of AboutBox)().Text)
        CloseForms()
    End Sub

    ''' <summary>Job 4: Help > Search (both modules): a PPAN opens its ledger with the subscriber's
    ''' name, PRAN, joining date and rows; an empty PPAN is refused and opens nothing; an unknown
    ''' one shows the error and a ledger that keeps nothing of the subscriber searched before.</summary>
    <Fact>
    Public Sub SearchOpensTheSubscribersLedger()
        TestEnv.NewDatabase()
        RunUI(Sub() AddSubscriber("2000000000000001", "ram kumar", "110000000001"))
        Sql("insert into allEMPDETAIL (emp_name, [NPS Number], PRAN, DOJ) values ('RAM KUMAR', '2000000000000001', '110000000001', '01/04/2010')")
        Dim f = OpenUploadModule()
        ImportEdp(f, "may.a", Edp("202405", "101", "RAM KUMAR", 21, "2000000000000001", "20000", "", "1000", "1500", "", ""))

        RunUI(Sub() f.SearchToolStripMenuItem.PerformClick())
        Dim s = OpenForm(Of frmSearchSummery)()
        Seen.Clear()
        RunUI(Sub()
                  s.TextBox1.Text = "  "
                  s.Button1.PerformClick()
              End Sub)
        Assert.Equal({"Enter PPAN to Search"}, Seen)
        Assert.Null(OpenForm(Of frmPPANWiseLedger)())

        RunUI(Sub()
                  s.TextBox1.Text = " 2000000000000001 "
                  s.Button1.PerformClick()
              End Sub)
        Dim l = OpenForm(Of frmPPANWiseLedger)()
        Assert.Equal("Ledger of PPAN 2000000000000001", l.Text)
        Assert.Equal({"RAM KUMAR", "110000000001", "01/04/2010"}, {l.TextBox3.Text, l.TextBox5.Text, l.TextBox4.Text})
        Assert.Equal("Total 1 Rows Found", l.Label6.Text)
        Assert.Equal("1500", GridRows(l.GListBox).Single()(7))
        Assert.Equal("EC-` 1500" & Space(10) & "GC-` 1500" & Space(10) & "TOTAL ` 3000", l.Label7.Text)

        RunUI(Sub()
                  s.TextBox1.Text = "2999999999999999"
                  s.Button1.PerformClick()
              End Sub)
        Assert.Contains("no row at position 0", Seen.Last())
        l = OpenForm(Of frmPPANWiseLedger)()
        Assert.Equal({"2999999999999999", "", "", ""}, {l.TextBox2.Text, l.TextBox3.Text, l.TextBox5.Text, l.TextBox4.Text})
        Assert.Empty(GridRows(l.GListBox))

        Dim r As ReportModule = OpenReportModule()
        RunHandler(r, "SearchToolStripMenuItem_Click")
        Assert.NotSame(s, OpenForm(Of frmSearchSummery)())
        CloseForms()
    End Sub

    ''' <summary>Job 5: Data Entry > Local Data Entry saves a subscriber (name in capitals) and a bill
    ''' unit, which then appear in the employee and bill unit lists; a blank PPAN or bill unit is
    ''' refused and nothing is written.</summary>
    <Fact>
    Public Sub LocalDataEntryAddsASubscriberAndABillUnitAndRefusesBlanks()
        TestEnv.NewDatabase()
        Dim f = OpenUploadModule()
        RunUI(Sub() f.DataEntryToolStripMenuItem1.PerformClick())
        Dim e = OpenForm(Of frmEntry)()
        RunUI(Sub()
                  e.TextBox1.Text = " "
                  e.TextBox2.Text = "nobody"
                  e.Button1.PerformClick()
                  e.TextBox4.Text = ""
                  e.TextBox5.Text = "DDO9"
                  e.Button2.PerformClick()
              End Sub)
        Assert.Equal({"Enter PPAN Number", "Enter Bill Unit"}, Seen)
        Assert.Equal(0, Sql("select * from EmpDetail").Rows.Count + Sql("select * from BillUnit").Rows.Count)

        RunUI(Sub()
                  e.TextBox1.Text = "2000000000000001"
                  e.TextBox2.Text = "sita devi"
                  e.TextBox3.Text = "110000000001"
                  e.Button1.PerformClick()
                  e.TextBox4.Text = "101"
                  e.TextBox5.Text = "DDO1"
                  e.TextBox6.Text = "Works"
                  e.Button2.PerformClick()
              End Sub)
        Assert.Equal({"Subscriber  Saved Successfully", "Bill Unit Saved Successfully"}, Seen.Skip(2))
        Assert.Equal("", e.TextBox1.Text & e.TextBox2.Text & e.TextBox4.Text)

        Dim emp As frmemployeelist = Nothing, bu As frmBillUnitList = Nothing
        RunUI(Sub()
                  emp = New frmemployeelist
                  emp.Show()
                  bu = New frmBillUnitList
                  bu.Show()
              End Sub)
        Assert.Equal({"SITA DEVI", "2000000000000001", "110000000001", "0", "N/A"}, GridRows(emp.GListBox).Single().Take(5))
        Assert.Equal({"101", "DDO1", "Works"}, GridRows(bu.GListBox).Single())
        CloseForms()
    End Sub

    ''' <summary>Job 6: Report > Monthly Data for Upload: Show lists the picked month's rows (not
    ''' the installation month p1Year/p1Month), Report opens frmrepo with them, Export writes them,
    ''' Save asks first (No saves nothing), then records them as uploaded so they leave the
    ''' list.</summary>
    <Fact>
    Public Sub MonthlyDataForUploadShowsReportsExportsAndSavesThePickedMonth()
        TestEnv.NewDatabase()
        pDemo = False
        Dim f = OpenUploadModule()
        ImportEdp(f, "may.a", Edp("202405", "101", "RAM", 21, "2000000000000001", "20000", "", "1000", "1500", "", ""),
                  Edp("202405", "102", "SITA", 21, "2000000000000002", "30000", "", "1000", "2500", "", ""))
        ImportEdp(f, "apr.b", Edp("202404", "101", "GITA", 21, "2000000000000003", "20000", "", "1000", "700", "", ""))
        RunUI(Sub() AddBillUnit("101", "DDO1", "Works"))
        p1Year = 2024
        p1Month = 4

        RunUI(Sub() f.MonthlyDataForUploadToolStripMenuItem.PerformClick())
        Dim m = OpenForm(Of frmDatatouploadfornsdl)()
        RunUI(Sub()
                  m.dtp.Value = New Date(2024, 5, 1)
                  m.Button1.PerformClick()
              End Sub)
        Assert.Equal("Total No Of Records are 2", m.TextBox1.Text)
        Dim shown = GridRows(m.GListBox)
        Assert.Equal({"DDO1", "", "RAM".PadRight(21), "1500", "1500", "3000", "2024", "101", "C", "", "0", "5", "2000000000000001"}, shown(0))
        Assert.Equal({"", "2000000000000002"}, {shown(1)(0), shown(1)(12)})

        RunUI(Sub() m.Button2.PerformClick())
        Dim v = OpenForm(Of frmrepo)().CrystalReportViewer3
        Assert.Same(GetType(Uploaddata), v.ReportSource.GetType())
        Assert.Equal(2, GridRows(v.Controls.OfType(Of DataGridView)().Single()).Count)

        Dim xls As String = Path.Combine(Folder, "upload.xls")
        Answers.Enqueue(xls)
        RunUI(Sub() m.Button4.PerformClick())
        Assert.Equal("Data Saved", Seen.Last())
        Dim lines = File.ReadAllLines(xls)
        Assert.Equal(3, lines.Length)
        Assert.StartsWith("DDO Code" & vbTab & "PRAN" & vbTab & "Employee Name", lines(0))
        Assert.EndsWith("2000000000000002", lines(2))

        Answers.Enqueue("No")
        RunUI(Sub() m.Button3.PerformClick())
        Assert.Equal(0, Sql("select * from uploaddataNSDL").Rows.Count)
        Answers.Enqueue("Yes")
        RunUI(Sub() m.Button3.PerformClick())
        Assert.Equal("Data Saved Successfully", Seen.Last())
        Assert.Empty(GridRows(m.GListBox))
        Assert.Equal({"2024|5|DDO1|2000000000000001|1500|1500|0|" & pPAO, "2024|5||2000000000000002|2500|2500|0|" & pPAO},
                     Rows(Sql("select PYear, PMonth, DDO, NpsNumber, SCB, GCB, status, PAO from uploaddataNSDL_OLD order by NpsNumber")))

        RunUI(Sub() m.Button1.PerformClick())
        Assert.Equal("Total No Of Records are 0", m.TextBox1.Text)
        CloseForms()
    End Sub

    ''' <summary>Job 6, the dual-entry check: a PPAN entered twice in the picked month lists the
    ''' duplicates with "Correct Dual Month Entry" and hides Report and Save; a duplicate in the
    ''' installation month (p1Year/p1Month) does not block another month.</summary>
    <Fact>
    Public Sub MonthlyDataForUploadStopsOnADualEntryInThePickedMonth()
        TestEnv.NewDatabase()
        pDemo = False
        Dim f = OpenUploadModule()
        Dim line = Edp("202404", "101", "RAM", 21, "2000000000000001", "20000", "", "1000", "1500", "", "")
        ImportEdp(f, "apr.a", line, line)
        ImportEdp(f, "may.b", Edp("202405", "101", "RAM", 21, "2000000000000001", "20000", "", "1000", "1500", "", ""))
        p1Year = 2024
        p1Month = 4
        Seen.Clear()

        RunUI(Sub() f.MonthlyDataForUploadToolStripMenuItem.PerformClick())
        Dim m = OpenForm(Of frmDatatouploadfornsdl)()
        RunUI(Sub()
                  m.dtp.Value = New Date(2024, 5, 1)
                  m.Button1.PerformClick()
              End Sub)
        Assert.Equal("Total No Of Records are 1", m.TextBox1.Text)
        Assert.True(m.Button3.Visible)

        RunUI(Sub()
                  m.dtp.Value = New Date(2024, 4, 1)
                  m.Button1.PerformClick()
              End Sub)
        Assert.Equal({"Correct Dual Month Entry"}, Seen)
        Assert.Equal("1", m.TextBox1.Text)
        Assert.Equal({"2024", "4", "2000000000000001", "0", "2"}, GridRows(m.GListBox).Single())
        Assert.False(m.Button2.Visible)
        Assert.False(m.Button3.Visible)
        CloseForms()
    End Sub

    ''' <summary>Job 7: Goto Report Module asks with Yes, No and Cancel: Cancel does nothing, No
    ''' opens the report module and keeps this form, Yes opens it and closes this form.</summary>
    <Fact>
    Public Sub GotoReportModuleOpensItAndYesClosesTheUploadModule()
        TestEnv.NewDatabase()
        pDemo = False
        Dim f = OpenUploadModule()
        Answers.Enqueue("Cancel")
        RunUI(Sub() f.GotoReportModuleToolStripMenuItem.PerformClick())
        Assert.Equal("Are You Want to Close Current session", Seen.Single())
        Assert.Null(OpenForm(Of ReportModule)())

        Answers.Enqueue("No")
        RunUI(Sub() f.GotoReportModuleToolStripMenuItem.PerformClick())
        Assert.Empty(Answers)
        Dim r = OpenForm(Of ReportModule)()
        Assert.NotNull(r)
        RunUI(Sub() r.Close())
        Assert.True(f.Visible)

        Answers.Enqueue("Yes")
        RunUI(Sub() f.GotoReportModuleToolStripMenuItem.PerformClick())
        Assert.Empty(Answers)
        Assert.NotNull(OpenForm(Of ReportModule)())
        Assert.Null(OpenForm(Of UploadModule)())
        CloseForms()
    End Sub

    ''' <summary>Job 8: Uploding From EDP, the 76-character layout: each line an NPS row (bill unit,
    ''' name, number, pay, dp, da, amount, arrear, npa, finance year), a new number also an
    ''' EmpDetail row; the counts shown split known and new subscribers; the same file again is
    ''' refused.</summary>
    <Fact>
    Public Sub EdpImportOf76CharacterLinesCountsAndRefusesTheSameFileAgain()
        TestEnv.NewDatabase()
        RunUI(Sub() AddSubscriber("2000000000000001", "ram", "110000000001"))
        Dim f = OpenUploadModule()
        Seen.Clear()
        Dim lines = {Edp("202405", "101", "RAM", 21, "2000000000000001", "20000", "100", "1000", "1500", "300", "5"),
                     Edp("202405", "102", "SITA DEVI", 21, "2000000000000002", "30000", "", "2000", "2500", "", "")}
        Assert.Equal(76, lines(0).Length)
        ImportEdp(f, "may.a", lines)
        Assert.Equal({"1 Records Saved", "1 new Employees Added"}, Seen)
        Assert.Equal({"2024|5|101|2000000000000001|20000|100|1000|1500|300|5|0|a|2024-25",
                      "2024|5|102|2000000000000002|30000|0|2000|2500|0|0|0|a|2024-25"},
                     Rows(Sql("select PYear, PMonth, BillUnit, NpsNumber, Pay, dp, da, amt, arrear, npa, status, FileName, FINYEAR from NPS order by NpsNumber")))
        Assert.Equal({"SITA DEVI".PadRight(21) & "|0|N/A"}, Rows(Sql("select Emp_Name, Cur_Stat, Remark from EmpDetail where [NPS Number] = '2000000000000002'")))

        ImportEdp(f, "may.a", lines)
        Assert.Equal("Data From This File Has Been Saved", Seen.Last())
        Assert.Equal(2, Sql("select * from NPS").Rows.Count)
        CloseForms()
    End Sub

    ''' <summary>Job 8, the other layouts and error paths: 71 characters (name 26, no arrear or npa),
    ''' 81 characters (arrear and npa at 71 and 76), January to March in the year before's finance
    ''' year; a cancelled choice, an empty file and a line of another length save nothing; a bad
    ''' amount on a later line saves none of the file, so the corrected file imports in full.</summary>
    <Fact>
    Public Sub EdpImportReads71And81CharacterLayoutsAndRefusesOthers()
        TestEnv.NewDatabase()
        Dim f = OpenUploadModule()
        RunHandler(f, "UplodingFromEDPToolStripMenuItem_Click")
        Assert.Equal("File Not Selected", Seen.Last())

        Dim l71 = Edp("202503", "201", "KAMALA NARAYANAN PILLAI", 26, "2000000000000005", "25000", "", "1200", "1800")
        Dim l81 = Edp("202412", "202", "MOHAN", 26, "2000000000000006", "26000", "50", "1300", "1900", "400", "7")
        Assert.Equal({71, 81}, {l71.Length, l81.Length})
        ImportEdp(f, "mar.a", l71)
        ImportEdp(f, "dec.b", l81)
        Assert.Equal({"2025|3|201|2000000000000005|25000|0|1200|1800|0|0|2024-25", "2024|12|202|2000000000000006|26000|50|1300|1900|400|7|2024-25"},
                     Rows(Sql("select PYear, PMonth, BillUnit, NpsNumber, Pay, dp, da, amt, arrear, npa, FINYEAR from NPS order by NpsNumber")))
        Assert.Equal({"KAMALA NARAYANAN PILLAI".PadRight(26) & "||", "MOHAN".PadRight(26) & "||"},
                     Rows(Sql("select Emp_Name, Cur_Stat, Remark from EmpDetail order by [NPS Number]")))

        ImportEdp(f, "jun.c", "202406101RAM")
        Assert.Equal("data Lenth is unknown", Seen.Last())
        Assert.Equal(2, Sql("select * from NPS").Rows.Count)
        Dim shown As Integer = Seen.Count
        Answers.Enqueue(WriteFile("jun.d", ""))
        RunHandler(f, "UplodingFromEDPToolStripMenuItem_Click")
        Assert.Equal(shown + 1, Seen.Count)

        Dim good = Edp("202407", "201", "RAVI", 26, "2000000000000007", "25000", "", "1200", "1800")
        ImportEdp(f, "jul.e", good, Edp("202407", "201", "GOPAL", 26, "2000000000000008", "25000", "", "12a00", "1800"))
        Assert.Equal(shown + 2, Seen.Count)
        Assert.Equal(0, Sql("select * from NPS where PMonth = 7").Rows.Count)
        Assert.Equal(0, Sql("select * from EmpDetail where [NPS Number] = '2000000000000007'").Rows.Count)
        ImportEdp(f, "jul.e", good, Edp("202407", "201", "GOPAL", 26, "2000000000000008", "25000", "", "1200", "1800"))
        Assert.Equal({"0 Records Saved", "2 new Employees Added"}, Seen.Skip(shown + 2))
        Assert.Equal(2, Sql("select * from NPS where PMonth = 7").Rows.Count)
        CloseForms()
    End Sub

    Private Const IpasHeader As String = "BU|EMPNO|EMPNAME|PENSIONACCNO|DDONO|PRANNO|BASIC|DA|NPS|NPSA|CO6NUMBER|CO6DATE|CO7NUMBER|CO7DATE|BATCHID|BOOKDATE"

    ''' <summary>Data Entry > Upload From IPAS (disabled in the designer), then Continue on
    ''' frmMonthYear for that month, answering its file dialog and its question.</summary>
    Private Shared Function ImportIpas(ByVal f As UploadModule, ByVal month As Date, ByVal file As String, ByVal confirm As String) As frmMonthYear
        RunHandler(f, "UploadFromIPASToolStripMenuItem_Click")
        Dim y = OpenForm(Of frmMonthYear)()
        Answers.Enqueue(file)
        Answers.Enqueue(confirm)
        RunUI(Sub()
                  y.DateTimePicker1.Value = month
                  y.Button1.PerformClick()
              End Sub)
        Return y
    End Function

    ''' <summary>Job 9: Upload From IPAS imports a "|" file for the picked month: NpsReport gets
    ''' every row, NPS a regular row (NPS amount, status 0) and an arrear row (NPSA, status 1) where
    ''' not zero, EmpDetail the new numbers that start with 2; the month again is refused.</summary>
    <Fact>
    Public Sub IpasImportSavesTheMonthOnceAndRefusesItAgain()
        TestEnv.NewDatabase()
        Dim f = OpenUploadModule()
        Dim file = WriteFile("ipas.txt", IpasHeader & vbLf &
                             "101|E1|RAM|2000000000000001|DDO1|110000000001|20000|1000|2100|500|c6|d6|c7|d7|b1|bd" & vbLf &
                             "102|E2|SITA|1000000000000002|DDO1||15000|800|0|0|c6|d6|c7|d7|b1|bd" & vbLf)
        ImportIpas(f, New Date(2024, 5, 10), file, "Yes")
        Assert.Equal({"Are You Sure To Save Data " & vbCrLf & "for 5 Year 2024", "Data Uploaded"}, Seen)
        Assert.Equal({"RAM|5|2024|" & pPAO, "SITA|5|2024|" & pPAO}, Rows(Sql("select EMPNAME, [Month], [Year], PAO from NpsReport order by EMPNAME")))
        Assert.Equal({"2024|5|101|2000000000000001|2100|0|I| 2024-2025|", "2024|5|101|2000000000000001|500|1|I| 2024-2025|Arrear By IPAS"},
                     Rows(Sql("select PYear, PMonth, BillUnit, NpsNumber, amt, status, FileName, FINYEAR, Remarks from NPS order by status")))
        Assert.Equal({"RAM|2000000000000001||0|N/A"}, Rows(Sql("select Emp_Name, [NPS Number], PRAN, Cur_Stat, Remark from EmpDetail")))
        Assert.Equal(0, Sql("select * from NpsReporttemp").Rows.Count)

        ImportIpas(f, New Date(2024, 5, 20), file, "Yes")
        Assert.Equal("Data Has Been Saved", Seen.Last())
        Assert.Equal(2, Sql("select * from NpsReport").Rows.Count)
        Assert.Equal(2, Sql("select * from NPS").Rows.Count)
        CloseForms()
    End Sub

    ''' <summary>Job 9, its branches: No to the question saves nothing; a step that fails saves
    ''' nothing of the month either, so it can be imported again; for the PAOs 2006616, 2006631 and
    ''' 2006686 only the rows of bill units in BillUnit reach NPS.</summary>
    <Fact>
    Public Sub IpasImportSavesNothingOnNoAndForListedPaosOnlyKnownBillUnits()
        TestEnv.NewDatabase()
        Dim f = OpenUploadModule()
        Dim file = WriteFile("ipas-bu.txt", IpasHeader & vbLf &
                             "101|E1|RAM|2000000000000001|DDO1||20000|1000|2100|0|||||||" & vbLf &
                             "999|E2|SITA|2000000000000002|DDO9||15000|800|1600|0|||||||" & vbLf)
        ImportIpas(f, New Date(2024, 6, 1), file, "No")
        Assert.Equal(0, Sql("select * from NpsReport").Rows.Count)
        ' EmpDetail missing makes the step after the NpsReport and NPS inserts fail.
        Sql("drop table EmpDetail")
        ImportIpas(f, New Date(2024, 6, 1), file, "Yes")
        Assert.NotEqual("Data Uploaded", Seen.Last())
        Assert.Equal(0, Sql("select * from NpsReport").Rows.Count)
        Assert.Equal(0, Sql("select * from NPS").Rows.Count)
        Sql("create table EmpDetail (Emp_Name nvarchar(100), [NPS Number] nvarchar(50), PRAN nvarchar(20), Cur_Stat nvarchar(5), Remark nvarchar(200), updt datetime, PAO nvarchar(20))")

        RunUI(Sub() AddBillUnit("101", "DDO1", "Works"))
        pPAO = "2006616"
        ImportIpas(f, New Date(2024, 6, 1), file, "Yes")
        Assert.Equal("Data Uploaded", Seen.Last())
        Assert.Equal(2, Sql("select * from NpsReport").Rows.Count)
        Assert.Equal({"101|2000000000000001|2100|2006616"}, Rows(Sql("select BillUnit, NpsNumber, amt, PAO from NPS")))
        CloseForms()
    End Sub

    ''' <summary>The plain forms of the Data Entry menu (disabled or hidden in the designer):
    ''' Return From NSDL, UTR Detail and Transfer Subscriber Amount open their titled forms.</summary>
    <Fact>
    Public Sub ReturnUtrAndTransferOpenTheirTitledForms()
        TestEnv.NewDatabase()
        Dim f = OpenUploadModule()
        RunHandler(f, "ReturnEntryFromNSDLToolStripMenuItem_Click")
        RunHandler(f, "UTRDetailToolStripMenuItem_Click")
        RunHandler(f, "TransferSubsciberAmountToolStripMenuItem_Click")
        Assert.Equal("Return From NSDL", OpenForm(Of frmReturn)().Text)
        Assert.Equal("UTR Detail", OpenForm(Of frmUtrInput)().Text)
        Assert.Equal("Transfer Subsciber Amount to Another Subscriber Uploaded Data", OpenForm(Of frmSubAmountTransfer)().Text)
        CloseForms()
    End Sub

End Class
