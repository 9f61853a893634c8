Imports System.IO
Imports Microsoft.Win32

''' <summary>The libraries' own calls: job 38 (PensionReg), 39 (Fendarix), 40 (RupeeToWord).</summary>
Public Class LibraryTests

    ''' <summary>Job 38: CreateRegKey makes the key; user, PAO and serial are kept there and read
    ''' back (SetSrNo writes "SrNo", GetSrNumber reads "Srno": one value).</summary>
    <Fact>
    Public Sub PensionRegKeepsUserPaoAndSerialUnderItsKey()
        ' Passing False means a missing key raises no error, so the test starts with no key
        ' whatever ran before.
        Registry.CurrentUser.DeleteSubKeyTree("Software\DemoVendor", False)
        Assert.Null(US.GetPaoValue())
        ' CreateRegKey returns "0" when it has made the key.
        Assert.Equal("0", US.CreateRegKey())
        Assert.NotNull(Registry.CurrentUser.OpenSubKey("Software\DemoVendor"))
        US.SetUserValue("Ram Kumar")
        US.SetPaoValue("2006616")
        ' The serial value is stored as given, so a string that is no key still reads back.
        US.SetSrNo("NOT-A-KEY")
        Assert.Equal({"Ram Kumar", "2006616", "NOT-A-KEY"}, {US.GetUserValue(), US.GetPaoValue(), US.GetSrNumber()})
        Registry.CurrentUser.DeleteSubKeyTree("Software\DemoVendor", False)
    End Sub

    ''' <summary>Job 39: a list grid exported by ExportToCSV (through the program's
    ''' ExportToExcel2003; the Save dialog answered, then cancelled), ExportToExcel2007 and
    ''' ExportToExcel2003 (files named from their argument, headers first).</summary>
    <Fact>
    Public Sub FendarixExportsAGridToCsvAndExcelFiles()
        TestEnv.NewDatabase()
        ' The status values '0' and '1' come out in the exports as Regular and Arier, and amt
        ' appears twice, under SCB and under GCB.
        Sql("insert into DATANOTSEND (PYear, PMonth, BillUnit, NpsNumber, amt, status, EmpName, Remarks) values " &
            "(2024, 3, 'B9', '2000000000000009', 50, '0', 'MOHAN', 'late'), (2024, 4, 'B9', '2000000000000008', 70, '1', 'RAVI', 'arrear')")
        Dim g As frmGrid = Nothing
        RunUI(Sub()
                  g = New frmGrid With {.Text = "DATA NOT SEND"}
                  g.Show()
              End Sub)
        ' A fresh GUID-named folder keeps repeated runs from sharing files.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "fendarix-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim csv As String = Path.Combine(dir, "list.csv")
        ' The queued path is what the Save dialog returns, so the file name comes from it, not
        ' from the second argument.
        TestEnv.Answers.Enqueue(csv)
        RunUI(Sub() publicVariables.ExportToExcel2003(g.DataGridView1, "ignored"))
        Assert.Equal("Information Saved in as " & csv, Seen.Last())
        ' The CSV has no header row, and every cell, the last one included, is followed by a comma
        ' and two spaces.
        Assert.Equal({"2024,  3,  B9,  2000000000000009,  MOHAN,  50,  50,  Regular,  late,  ",
                      "2024,  4,  B9,  2000000000000008,  RAVI,  70,  70,  Arier,  arrear,  "}, File.ReadAllLines(csv))
        File.Delete(csv)
        ' No answer is queued this time, so the dialog is cancelled: no file is written and no
        ' second message is added to Seen.
        RunUI(Sub() publicVariables.ExportToExcel2003(g.DataGridView1, "ignored"))
        Assert.False(File.Exists(csv))
        Assert.Single(Seen)

        ' Expected data rows for both workbook exports; tab separators are compared as "|".
        Dim rows As String = "2024|3|B9|2000000000000009|MOHAN|50|50|Regular|late" & vbLf & "2024|4|B9|2000000000000008|RAVI|70|70|Arier|arrear" & vbLf
        ' The extension is added to the given name, and a header row comes before the rows.
        RunUI(Sub() SriT.ExportToExcel2007(g.DataGridView1, Path.Combine(dir, "book")))
        Assert.Equal("You can find the file " & Path.Combine(dir, "book") & ".xlsx", Seen.Last())
        Assert.Equal("PYear|PMonth|BillUnit|NpsNumber|EmpName|SCB|GCB|Status|remarks" & vbLf & rows,
                     File.ReadAllText(Path.Combine(dir, "book.xlsx")).Replace(vbTab, "|"), ignoreCase:=True)
        ' This export adds ".xls" and shows no message, so Seen still holds only the CSV and .xlsx
        ' messages.
        RunUI(Sub() SriT.ExportToExcel2003(g.DataGridView1, Path.Combine(dir, "old")))
        Assert.Equal("PYear|PMonth|BillUnit|NpsNumber|EmpName|SCB|GCB|Status|remarks" & vbLf & rows,
                     File.ReadAllText(Path.Combine(dir, "old.xls")).Replace(vbTab, "|"), ignoreCase:=True)
        Assert.Equal(2, Seen.Count)
        CloseForms()
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>Job 39: EncryptINI's cipher (name-keyed hex) and DecryptINI's round trip, FixNull,
    ''' and GetDriveSerialNumber the same non-zero number each time.</summary>
    <Fact>
    Public Sub FendarixCipherRoundTripsFixNullAndDriveSerial()
        ' The cipher depends on the user name, so decrypting with another name does not give back
        ' the plaintext.
        Dim enc As String = SriT.EncryptINI("20240515", "Test User")
        Assert.Equal("0A04030401040000", enc)
        Assert.Equal("20240515", SriT.DecryptINI(enc, "Test User"))
        Assert.NotEqual("20240515", SriT.DecryptINI(enc, "Ram Kumar"))
        ' FixNull turns DBNull into Nothing and passes other values through.
        Assert.Null(SriT.FixNull(DBNull.Value))
        Assert.Equal("B9", SriT.FixNull("B9"))
        Dim drive As String = My.Computer.FileSystem.Drives.Item(0).Name
        ' The serial must be neither 0 nor -1 and must repeat on a second call.
        Dim serial As Long = SriT.GetDriveSerialNumber(drive)
        Assert.NotEqual(0L, serial)
        Assert.NotEqual(-1L, serial)
        Assert.Equal(serial, SriT.GetDriveSerialNumber(drive))
    End Sub

    ''' <summary>Job 39: ImportFromExcelFile copies a sheet the Excel stand-in saved into the named
    ''' table and reports the rows; Cancel at its first question asks nothing more.</summary>
    <Fact>
    Public Sub ImportFromExcelFileCopiesASheetIntoATable()
        TestEnv.NewDatabase()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "import-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim xl As New Microsoft.Office.Interop.Excel.Application
        Dim book = xl.Workbooks.Add()
        ' Row 1 holds the column names, and rows 2 and 3 hold the two records expected in the
        ' table.
        xl.Cells(1, 1) = "BillUnit" : xl.Cells(1, 2) = "WorkShop"
        xl.Cells(2, 1) = "1001" : xl.Cells(2, 2) = "Mech WS"
        xl.Cells(3, 1) = "1002" : xl.Cells(3, 2) = "Loco WS"
        book.SaveAs(Path.Combine(dir, "shops.xls"))

        ' Cancel at the first question ends the import, so that question is the only message seen.
        TestEnv.Answers.Enqueue("Cancel")
        RunUI(Sub() SriT.ImportFromExcelFile(DB, dir & "/"))
        Assert.Equal({"Sure Data is in Proper Folder"}, Seen)

        ' Answers in the order asked: go ahead, table name, file name without extension, sheet
        ' name, and a fifth answer.
        For Each a As String In {"OK", "AllWorkShopBillUnit", "shops", "Sheet1", "sa"}
            TestEnv.Answers.Enqueue(a)
        Next
        RunUI(Sub() SriT.ImportFromExcelFile(DB, dir & "/"))
        Assert.Equal("Records affected: 2", Seen.Last())
        ' Seven messages: one from the cancelled run, then five questions and the row count from
        ' this run.
        Assert.Equal(7, Seen.Count)
        Assert.Equal("1001=Mech WS|1002=Loco WS", String.Join("|", Sql("select BillUnit, WorkShop from AllWorkShopBillUnit order by BillUnit").Rows.Cast(Of DataRow)().Select(Function(r) r(0) & "=" & r(1))))
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>Job 40: RupeesToWord's crore (above a hundred too), lakh, thousand, hundred, paise
    ''' (rounded, carrying into rupees), zero and minus wording.</summary>
    <Fact>
    Public Sub RupeesToWordWritesIndianWording()
        Dim cr As New RupeeToWord.ConvertRupees
        ' 123456789.5 splits as 12 crore (10,000,000 each), 34 lakh (100,000 each), 56 thousand
        ' and 789, and .5 becomes fifty paise.
        Assert.Equal("Twelve Crore Thirty Four Lakh Fifty Six Thousand Seven Hundred Eighty Nine Rupees and Fifty Paise Only", cr.RupeesToWord(123456789.5))
        ' 1,050,000,000 is 105 crore, so a crore count above 99 is itself worded with Hundred.
        Assert.Equal("One Hundred Five Crore Rupees Only", cr.RupeesToWord(1050000000))
        Assert.Equal("One Lakh Five Rupees Only", cr.RupeesToWord(100005))
        Assert.Equal("Zero Rupees and Five Paise Only", cr.RupeesToWord(0.05))
        ' 99.999 rounds to 100.00, so the paise carry into a whole hundred rupees and no paise are
        ' written.
        Assert.Equal("One Hundred Rupees Only", cr.RupeesToWord(99.999))
        Assert.Equal("Minus Two Thousand Rupees Only", cr.RupeesToWord(-2000))
    End Sub

End Class
