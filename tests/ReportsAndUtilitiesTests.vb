Imports System.Diagnostics
Imports System.IO

''' <summary>Jobs 27 to 34 and 37: the report module's Reports screen and reports, Update PRAN,
''' Utilities (backup, restore, mail format, mail, re-index), Exit and Goto Upload Module.</summary>
Public Class ReportsAndUtilitiesTests

    Private Const PPAN1 As String = "1000000000000001"
    Private Const PPAN2 As String = "2000000000000002"

    ''' <summary>Two subscribers through the program's own AddSubscriber: PPAN1 with a PRAN,
    ''' PPAN2 without.</summary>
    Private Shared Sub AddTwoSubscribers()
        RunUI(Sub()
                  AddSubscriber(PPAN1, "Ram Kumar", "110000000001")
                  AddSubscriber(PPAN2, "Shyam Lal", "")
              End Sub)
    End Sub

    ''' <summary>Runs code on the UI thread and gives back the form it opened, Nothing if none.</summary>
    Private Shared Function Opened(ByVal action As Action) As Form
        Dim found As Form = Nothing
        RunUI(Sub()
                  Dim before = Application.OpenForms.Cast(Of Form)().ToList()
                  action()
                  found = Application.OpenForms.Cast(Of Form)().Except(before).LastOrDefault()
              End Sub)
        Return found
    End Function

    ''' <summary>Chooses a line of the Reports screen and presses Show Report, answering its InputBoxes.</summary>
    Private Shared Function RunReport(ByVal repo As frmRepoNew, ByVal entry As String, ByVal ParamArray given() As String) As Form
        For Each a As String In given
            Answers.Enqueue(a)
        Next
        Return Opened(Sub()
                          repo.ListBox1.SelectedIndex = repo.ListBox1.Items.IndexOf(entry)
                          repo.Button1.PerformClick()
                      End Sub)
    End Function

    Private Shared Function ViewerRows(ByVal f As Form) As List(Of String())
        Dim grid As DataGridView = Nothing
        RunUI(Sub() grid = CType(f, frmrepo).CrystalReportViewer3.Controls.OfType(Of DataGridView)().Single())
        Return GridRows(grid)
    End Function

    ''' <summary>Job 27: the Reports menu item and Special Reports > Reports open the screen that
    ''' lists the hidden Reports entries; it asks for a choice, and runs the chosen one through its
    ''' own handler, leaving the menu item hidden.</summary>
    <Fact>
    Public Sub ReportsScreenListsTheHiddenEntriesAndRunsTheChosenOne()
        TestEnv.NewDatabase()
        Dim rm = OpenReportModule()
        Dim repo = CType(Opened(Sub() RunHandler(rm, "ToolStripMenuItem2_Click")), frmRepoNew)
        Dim lines As String() = Nothing
        RunUI(Sub() lines = repo.ListBox1.Items.Cast(Of String)().ToArray())
        Assert.Equal(21, lines.Length)
        Assert.Equal("Yearly Ledger of Employees - Individual", lines(0))
        Assert.Contains("Comprision List with EDP & NSDL", lines)
        Assert.Equal("Total of Pranless Contributions", lines.Last())

        RunUI(Sub() repo.Button1.PerformClick())
        Assert.Equal("Select a Report", Seen.Last())
        Dim f = RunReport(repo, "Tranfer IN & OUT")
        Assert.IsType(Of frmInOut)(f)
        Assert.False(rm.TranferINOUTToolStripMenuItem.Available)

        Dim special = CType(Opened(Sub() RunHandler(rm, "ToolStripMenuItem6_Click")), frmRepoNew)
        Dim lines2 As String() = Nothing
        RunUI(Sub() lines2 = special.ListBox1.Items.Cast(Of String)().ToArray())
        Assert.Equal(lines, lines2)
        CloseForms()
    End Sub

    ''' <summary>Job 28: every report of the Reports screen opens frmrepo showing its procedure's
    ''' rows; a cancelled InputBox shows no report, and a report with no rows an empty one.</summary>
    <Fact>
    Public Sub EveryReportShowsItsRowsInTheViewer()
        TestEnv.NewDatabase()
        AddTwoSubscribers()
        RunUI(Sub() AddBillUnit("BU1", "DDO1", "Accounts"))
        Sql("insert into NPS (PYear, PMonth, BillUnit, NpsNumber, Pay, amt, EmpName, PAO) values " &
            "(2024, 5, 'BU1', @p0, 5000, 1000, 'RAM KUMAR', @p2), (2024, 5, 'BU2', @p1, 0, 500, 'SHYAM LAL', @p2)", PPAN1, PPAN2, pPAO)
        Sql("insert into ledger (PYear, PMonth, NpsNumber, PRAN, EmpName, BillUnit, FINYEAR, SCB, GCB) values (2024, 5, @p0, '110000000001', 'RAM KUMAR', 'BU1', '2024-2025', 1000, 1000)", PPAN1)
        Sql("insert into allEMPDETAIL (emp_name, [NPS Number], PRAN) values ('RAM K', @p0, '110000000001')", PPAN1)
        Sql("insert into uploaddataNSDL_OLD (PYear, PMonth, DDO, NpsNumber, PRAN, Emp_Name, SCB, GCB, UADATEDATE, PAO) values (2024, 5, 'DDO1', @p0, '110000000001', 'RAM KUMAR', 1000, 1000, '2024-06-10', @p1)", PPAN1, pPAO)
        Dim rm = OpenReportModule()
        Dim repo = CType(Opened(Sub() RunHandler(rm, "ToolStripMenuItem2_Click")), frmRepoNew)
        ' entry, its answers, a cell the report must show, its number of rows
        Dim reports As New List(Of Tuple(Of String, String(), String, Integer)) From {
            Tuple.Create("Yearly Ledger of Employees - Individual", {PPAN1, "2024"}, "2024-2025", 1),
            Tuple.Create("Yearly Ledger of Employees - All", {"2024"}, PPAN1, 1),
            Tuple.Create("Full Ledger of Employees - Individual", {PPAN1}, "2024-2025", 1),
            Tuple.Create("Full Ledger of Employees - All", New String() {}, PPAN1, 1),
            Tuple.Create("Monthly List of Zero Salary", {"2024", "5"}, PPAN2, 1),
            Tuple.Create("List of All Emloyees Bill Unit Wise", New String() {}, "110000000001", 2),
            Tuple.Create("List of All Employees", New String() {}, "RAM KUMAR", 2),
            Tuple.Create("List of All Bill Units", New String() {}, "DDO1", 1),
            Tuple.Create("Month Wise Blank PRAN", {"2024", "5"}, PPAN2, 1),
            Tuple.Create("List of All PRAN ALLOTED", New String() {}, "110000000001", 1),
            Tuple.Create("List of All PRAN Not Alloted", New String() {}, "SHYAM LAL", 1),
            Tuple.Create("List of All Data PAO Wise", New String() {}, pPAO, 1),
            Tuple.Create("Non IRA Subscriber List", New String() {}, "SHYAM LAL", 1),
            Tuple.Create("Comprision List with EDP & NSDL", New String() {}, "RAM K", 1),
            Tuple.Create("Monthly List of Persons OUT of NER", {"2024", "5"}, PPAN1, 1),
            Tuple.Create("Monthly List of Persons out of Our PAO", {"2024", "5"}, PPAN2, 2),
            Tuple.Create("Monthly BU without DDO Code", {"2024", "5"}, "BU2", 1),
            Tuple.Create("Monthly BU Wise Total", {"2024", "5"}, "DDO1", 2),
            Tuple.Create("Detail of All Uploaded Data", {"2024", "5", ""}, "110000000001", 1),
            Tuple.Create("Total of Pranless Contributions", New String() {}, PPAN2, 1)}
        For Each r In reports
            Dim f = RunReport(repo, r.Item1, r.Item2)
            Assert.True(TypeOf f Is frmrepo, r.Item1)
            Dim rows = ViewerRows(f)
            Assert.True(rows.Count = r.Item4 AndAlso rows.Any(Function(x) x.Contains(r.Item3)), r.Item1 & ": " & rows.Count)
        Next
        Assert.Null(RunReport(repo, "Monthly BU Wise Total"))
        Dim empty = RunReport(repo, "Yearly Ledger of Employees - All", "1990")
        Assert.Empty(ViewerRows(empty))
        Assert.Empty(Seen.Where(Function(s) Not s.StartsWith("Enter") AndAlso Not s.Contains("Saved Successfully")))
        CloseForms()
    End Sub

    ''' <summary>Job 29: Update PRAN (Update > Update PRAN opens frmUpdateBillUnit): the first PPAN's
    ''' name and PRAN on opening; pick a PPAN that the EDP import added (no PRAN),
    ''' Change PRAN, Save: not 12 digits and a PRAN held by another are refused, an empty PRAN is
    ''' saved only after Yes, Cancel leaves the edit.</summary>
    <Fact>
    Public Sub UpdatePranSavesTwelveDigitsRefusingOthersAndEmptyOnlyAfterConfirming()
        TestEnv.NewDatabase()
        RunUI(Sub() AddSubscriber(PPAN1, "Ram Kumar", "110000000001"))
        ' PPAN2 as the EDP import adds it: EmpDetail's PRAN left out.
        Sql("insert into EmpDetail (Emp_Name, [NPS Number]) values ('SHYAM LAL', @p0)", PPAN2)
        Dim rm = OpenReportModule()
        Dim f = CType(Opened(Sub() rm.UpdatePRANToolStripMenuItem.PerformClick()), frmUpdateBillUnit)
        Assert.Equal({"RAM KUMAR", "110000000001"}, {f.TextBox1.Text, f.TextBox2.Text})
        Dim pran = Function() CStr(Sql("select PRAN from EmpDetail where [NPS Number] = @p0", PPAN2).Rows(0)(0))
        Dim save = Sub(text As String)
                       RunUI(Sub()
                                 f.Button1.PerformClick()
                                 f.TextBox2.Text = text
                                 f.Button1.PerformClick()
                             End Sub)
                   End Sub
        RunUI(Sub() f.ComboBox1.SelectedIndex = 1)
        Assert.Equal({"SHYAM LAL", ""}, {f.TextBox1.Text, f.TextBox2.Text})

        save("12345")
        Assert.Equal("Check PRAN Number ", Seen.Last())
        Assert.Equal("Change PRAN", f.Button1.Text)
        save("110000000001")
        Assert.Equal("PRAN Already Alloted", Seen.Last())
        RunUI(Sub() f.Button2.PerformClick())
        Assert.Equal("Change PRAN", f.Button1.Text)
        Assert.False(f.TextBox2.Enabled)
        Assert.Equal("", pran())

        save("220000000002")
        Assert.Equal("Data Update Successfully", Seen.Last())
        Assert.Equal("220000000002", pran())
        Answers.Enqueue("No")
        save("")
        Assert.Equal("Are You Sure to Save EMPTY PRAN", Seen.Last())
        Assert.Equal("220000000002", pran())
        Answers.Enqueue("Yes")
        save("")
        Assert.Equal("Data Update Successfully", Seen.Last())
        Assert.Equal("", pran())
        CloseForms()
    End Sub

    ''' <summary>Jobs 30 and 31: Backup writes the chosen .bak (a cancelled choice is refused);
    ''' Restore from it brings back rows deleted after the backup, a cancelled choice restores
    ''' nothing.</summary>
    <Fact>
    Public Sub BackupWritesTheBakAndRestoreBringsBackDeletedRows()
        TestEnv.NewDatabase()
        AddTwoSubscribers()
        Dim bak As String = Path.Combine(Path.GetTempPath(), "nps-" & Guid.NewGuid().ToString("N") & ".bak")
        Dim rm = OpenReportModule()
        RunUI(Sub() rm.BackupToolStripMenuItem1.PerformClick())
        Assert.Equal({"Invalid File Name", "Error in Backup"}, Seen.Skip(Seen.Count - 2))
        Answers.Enqueue(bak)
        RunUI(Sub() rm.BackupToolStripMenuItem1.PerformClick())
        Assert.Equal("Backup Sucessfully", Seen.Last())
        Assert.True(File.Exists(bak))

        Sql("delete from EmpDetail")
        Dim restore = CType(Opened(Sub() RunHandler(rm, "ToolStripMenuItem4_Click")), frmrestore)
        Dim choose = Sub() RunUI(Sub() restore.Button1.PerformClick())
        choose()
        Assert.Equal(0, Sql("select * from EmpDetail").Rows.Count)
        Answers.Enqueue(bak)
        choose()
        Assert.Equal("Database Restored Successfully", Seen.Last())
        Assert.Equal(2, Sql("select * from EmpDetail").Rows.Count)
        File.Delete(bak)
        CloseForms()
    End Sub

    ''' <summary>Job 32: Make Data in Mail Format writes each table's rows to text files, zips them
    ''' with the password into d:\back.zip and deletes the staging files.</summary>
    <Fact>
    Public Sub MakeDataInMailFormatZipsEachTableWithThePassword()
        TestEnv.NewDatabase()
        AddTwoSubscribers()
        Dim zip As String = Path.Combine(Environment.CurrentDirectory, "d:\back.zip")
        File.Delete(zip)
        Dim rm = OpenReportModule()
        ' The archive is complete when the message shows, even from a slow zip.exe and however
        ' soon the message is answered.
        Dim slow As String = Path.Combine(Path.GetTempPath(), "slow-zip-" & Process.GetCurrentProcess().Id)
        Directory.CreateDirectory(slow)
        File.WriteAllText(Path.Combine(slow, "zip.exe"), "#!/bin/sh" & vbLf & "sleep 1" & vbLf & "exec zip ""$@""" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(slow, "zip.exe") & """").WaitForExit()
        Dim path0 As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", slow & ":" & path0)
        Answers.Enqueue("OK")
        RunUI(Sub() rm.ExportAllDataToolStripMenuItem.PerformClick())
        Environment.SetEnvironmentVariable("PATH", path0)
        Directory.Delete(slow, True)
        Assert.Equal("File is Ready on D:\back.zip", Seen.Last())
        Assert.False(Directory.Exists("D:\srinpsbackup"))
        Dim list = Unzip("-l", zip)
        For Each name In {"allemp.txt", "bu.txt", "Empdt.txt", "nps.txt", "updateprn.txt", "upldnps.txt", "upldnsdl.txt", "utr.txt", "tables.txt"}
            Assert.Contains(name, list)
        Next
        Assert.Contains("RAM KUMAR", Unzip("-P ZIP_PASSWORD -p", zip))
        Assert.DoesNotContain("RAM KUMAR", Unzip("-P wrong -p", zip))
        File.Delete(zip)
        CloseForms()
    End Sub

    Private Shared Function Unzip(ByVal switches As String, ByVal zip As String) As String
        Dim info As New ProcessStartInfo("unzip", switches & " """ & zip & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p = Process.Start(info)
            Dim text = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return text
        End Using
    End Function

    ''' <summary>Job 33: Send Mail to the vendor (its address fixed from the settings) and to
    ''' others: the mail with its attachment reaches the SMTP server.</summary>
    <Fact>
    Public Sub SendMailToTheVendorAndToOthersDeliversTheAttachment()
        TestEnv.NewDatabase()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "nps-mail-" & Guid.NewGuid().ToString("N"))
        Dim attachment As String = Path.Combine(Path.GetTempPath(), "nps-report-" & Guid.NewGuid().ToString("N") & ".txt")
        File.WriteAllText(attachment, "monthly data")
        Dim exe As String = Path.Combine(Root, "stubs", "SmtpServer", "bin", "Debug", "SmtpServer.exe")
        Dim info As New ProcessStartInfo("mono", String.Format("""{0}"" {1} ""{2}""", exe, Global.NewPensionScheme.My.MySettings.Default.SmtpPort, folder)) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Dim server = Process.Start(info)
        Try
            Assert.Contains("listening", server.StandardOutput.ReadLine())
            Dim rm = OpenReportModule()
            Dim send = Sub(item As ToolStripMenuItem, address As String)
                           Dim f = CType(Opened(Sub() item.PerformClick()), frmMail)
                           Answers.Enqueue(attachment)
                           RunUI(Sub()
                                     If address IsNot Nothing Then f.TextBox1.Text = address
                                     f.TextBox2.Text = "NPS data"
                                     f.Button1.PerformClick()
                                     f.Button2.PerformClick()
                                 End Sub)
                           Assert.Equal("Mail Sent Successfully", Seen.Last())
                       End Sub
            send(rm.SendBackupMailToolStripMenuItem, Nothing)
            Assert.True(OpenForm(Of frmMail)().TextBox1.ReadOnly)
            send(rm.SendMailToOthersToolStripMenuItem, "auditor@localhost")
            Dim mails = Directory.GetFiles(folder).OrderBy(Function(x) x).Select(Function(x) File.ReadAllText(x)).ToList()
            Assert.Equal(2, mails.Count)
            Assert.Contains("To: " & Global.NewPensionScheme.My.MySettings.Default.VendorMail, mails(0))
            Assert.Contains("To: auditor@localhost", mails(1))
            Assert.All(mails, Sub(m) Assert.Contains("filename=" & Path.GetFileName(attachment), m))
            Assert.All(mails, Sub(m) Assert.Contains(Convert.ToBase64String(Text.Encoding.ASCII.GetBytes("monthly data")), m))
        Finally
            server.Kill()
            File.Delete(attachment)
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
            CloseForms()
        End Try
    End Sub

    ''' <summary>Job 34: Re Index of DataBase succeeds and keeps the data.</summary>
    <Fact>
    Public Sub ReIndexShowsItsMessageAndKeepsTheData()
        TestEnv.NewDatabase()
        AddTwoSubscribers()
        Dim rm = OpenReportModule()
        RunUI(Sub() rm.ReIndexOfDataBaseToolStripMenuItem.PerformClick())
        Assert.Equal("Reindex Sucessfully", Seen.Last())
        Assert.Equal(2, Sql("select * from EmpDetail").Rows.Count)
        CloseForms()
    End Sub

    ''' <summary>Job 37: Goto Upload Module: Cancel does nothing, No opens the upload module, Yes
    ''' also closes the report module; Exit closes it.</summary>
    <Fact>
    Public Sub GotoUploadModuleAndExit()
        TestEnv.NewDatabase()
        Dim rm = OpenReportModule()
        Answers.Enqueue("Cancel")
        RunUI(Sub() rm.GotoEntryModuleToolStripMenuItem.PerformClick())
        Assert.Null(OpenForm(Of UploadModule)())
        Answers.Enqueue("No")
        RunUI(Sub() rm.GotoEntryModuleToolStripMenuItem.PerformClick())
        Assert.NotNull(OpenForm(Of UploadModule)())
        Assert.Same(rm, OpenForm(Of ReportModule)())
        Answers.Enqueue("Yes")
        RunUI(Sub() rm.GotoEntryModuleToolStripMenuItem.PerformClick())
        Assert.Equal("Are You Want to Close Current session", Seen.Last())
        Assert.Null(OpenForm(Of ReportModule)())

        rm = OpenReportModule()
        RunUI(Sub() rm.ExitToolStripMenuItem.PerformClick())
        Assert.Null(OpenForm(Of ReportModule)())
        CloseForms()
    End Sub

End Class
