Imports System.IO
Imports System.Data
Imports Microsoft.Office.Interop
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
''' <summary>
''' Exports the contents of a DataGridView to a CSV file, an .xlsx workbook or an .xls workbook
''' through Excel automation, and imports an Excel sheet into a SQL Server table over an ADODB
''' connection. It also offers a reversible XOR-and-hex encoding of one string keyed by a second
''' string, a DBNull-to-Nothing helper and a drive serial-number lookup. The methods share no state:
''' each export creates its own Excel instance or writer, and the import collects all its inputs
''' from dialogs and a text file before any database work.
''' </summary>
Public Class Fendarix

#Region "Export and Save Data Response"

    ''' <summary>
    ''' EXPORT TO CSV
    ''' </summary>
    ''' <param name="GridName">GRIDVIEW NAME</param>
    ''' <returns>ALWAYS RETURNS 0</returns>
    Function ExportToCSV(ByVal GridName As System.Windows.Forms.DataGridView)
        Try
            Dim saveFileDialog1 As New SaveFileDialog()

            saveFileDialog1.Filter = "CSV Files (*.csv)|*.csv"
            saveFileDialog1.RestoreDirectory = True
            ' Cancelling the dialog, or confirming it with an empty name, returns 0 before any
            ' file is opened; any later exception is shown in a message box and the function still
            ' returns 0.
            If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                If (saveFileDialog1.FileName = "") Then
                    Return 0
                End If
            Else
                Return 0
            End If

            Using sw As New StreamWriter(saveFileDialog1.FileName)
                For Each dr As DataGridViewRow In GridName.Rows
                    'write cell values separated by a comma 
                    For Each Cell As DataGridViewCell In dr.Cells
                        ' No header line is written, and every trimmed cell is followed by a comma
                        ' and two spaces, so a row holding "a" and "b" becomes "a,  b,  " with the
                        ' separator at its end too.
                        sw.Write(Trim(Cell.Value) & ",  ")
                    Next
                    sw.WriteLine()
                Next
                sw.Close()
            End Using
            MessageBox.Show("Information Saved in as " & saveFileDialog1.FileName, "Saved!")
            Return 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Export To Excel 2007 gridview
    ''' </summary>
    ''' <param name="GD">Gridview Name</param>
    ''' <param name="ExlFileName">File name; when empty the file is Data.xlsx</param>
    Sub ExportToExcel2007(ByVal GD As System.Windows.Forms.DataGridView, ByVal ExlFileName As String)
        ' A blank name falls back to "Data", and SaveAs gets that name plus ".xlsx" with no folder
        ' added.
        If Trim(ExlFileName) = "" Then
            ExlFileName = "Data"
        End If
        Dim xcelApp As New Excel.Application
        Dim missing As Object = System.Reflection.Missing.Value
        Dim xcelAppWorkBook As Excel.Workbook
        xcelAppWorkBook = xcelApp.Workbooks.Add(missing)
        Dim sheet1 As Excel.Worksheet = CType(xcelAppWorkBook.Sheets("sheet1"), Excel.Worksheet)
        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        For I = 0 To GD.RowCount - 1
            For J = 0 To GD.ColumnCount - 1
                For K = 1 To GD.Columns.Count

                    sheet1.Cells(1, K) = GD.Columns(K - 1).HeaderText
                    ' GD(J, I) indexes by column first, then by row.
                    sheet1.Cells(I + 2, J + 1) = GD(J, I).Value.ToString()
                Next
            Next
        Next
        sheet1.SaveAs(ExlFileName & ".xlsx")
        ' The workbook is closed and Excel quit before their COM references are released, in the
        ' order application, workbook, sheet.
        xcelAppWorkBook.Close()
        xcelApp.Quit()
        releaseObject2007(xcelApp)
        releaseObject2007(xcelAppWorkBook)

        releaseObject2007(sheet1)
        MsgBox("You can find the file " & ExlFileName & ".xlsx")
    End Sub
    Private Sub releaseObject2007(ByVal obj As Object)
        Try
            ' ReleaseComObject drops this runtime wrapper's hold on the COM object; a failure is
            ' swallowed, and GC.Collect in Finally runs either way.
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
#End Region

#Region "Export To Excel 2003"
    Function GetDriveSerialNumber(ByVal DriveLetter As String) As Long
        Dim fso, d
        ' Drive data comes from the Scripting.FileSystemObject COM component through late binding.
        ' An empty letter means the C: drive, and a drive that is not ready yields -1; otherwise
        ' the serial number is converted with CInt.
        fso = CreateObject("Scripting.FileSystemObject")

        If DriveLetter = "" Then
            d = fso.GetDrive(fso.GetDriveName("C:\"))
        Else
            d = fso.GetDrive(DriveLetter)
        End If

        If d.IsReady Then
            GetDriveSerialNumber = CInt(d.SerialNumber)
        Else
            GetDriveSerialNumber = -1
        End If

        d = Nothing
        fso = Nothing
    End Function

    ''' <summary>
    ''' Exporting to Excel Document
    ''' </summary>
    ''' <param name="GridName">Gridview to export</param>
    ''' <param name="ExlFileName">File Name</param>
    Sub ExportToExcel2003(ByVal GridName As DataGridView, ByVal ExlFileName As String)
        Try
            ' A blank name becomes "Data", and a grid with no columns or no rows ends the method
            ' without any message.
            If (Trim(ExlFileName) = "") Then
                ExlFileName = "Data"
            End If
            If (GridName.Columns.Count = 0) Or GridName.Rows.Count = 0 Then
                Exit Sub
            End If
            'table for export
            Dim TblForExport As New DataSet
            ' The grid is first copied into a DataTable whose column names are the header texts;
            ' two columns with the same header make Columns.Add throw, which the outer Catch
            ' reports.
            TblForExport.Tables.Add()
            For colIndex As Integer = 0 To GridName.ColumnCount - 1
                TblForExport.Tables(0).Columns.Add(GridName.Columns(colIndex).HeaderText)
            Next

            Dim dr As DataRow
            For rowIndex As Integer = 0 To GridName.RowCount - 1
                dr = TblForExport.Tables(0).NewRow
                For cellIndex As Integer = 0 To GridName.Columns.Count - 1
                    'fill the columns with data
                    dr(cellIndex) = GridName.Rows(rowIndex).Cells(cellIndex).Value
                Next
                TblForExport.Tables(0).Rows.Add(dr)
            Next

            'export datagridview to excell file
            Dim xlApp As New Excel.ApplicationClass
            Dim xlWrkBk As Excel.Workbook
            xlWrkBk = xlApp.Workbooks.Add()
            ' Cells on xlApp address the active sheet, the same one xlWrksht holds. The "0" format
            ' set before each data write replaces this "text" format for every cell.
            xlApp.Cells.NumberFormat = "text"

            'set first worksheet as target for data export
            Dim xlWrksht As Excel.Worksheet
            xlWrksht = xlWrkBk.ActiveSheet

            Dim boundTbl As DataTable

            'set bound table
            boundTbl = TblForExport.Tables(0)

            'variable for row counting
            Dim r As Integer = 0
            'variable for column count
            Dim c As Integer = 0
            'fill name of worksheet columns 
            For Each co As DataColumn In boundTbl.Columns
                c += 1
                xlApp.Cells(1, c) = co.ColumnName
            Next
            'fill the rest of table with data, starting with the first row that should contain data
            For Each bRow As DataRow In boundTbl.Rows
                ' r counts data rows from 1, so data row r goes to sheet row r + 1 under the
                ' header row; the third DataRow lands in row 4.
                r += 1
                c = 0
                For Each co As DataColumn In boundTbl.Columns
                    c += 1
                    xlApp.Cells.NumberFormat = "0"
                    xlApp.Cells(r + 1, c) = bRow.Item(co.ColumnName)
                Next
            Next

            'autofit width of columns for better view
            xlWrksht.Columns.AutoFit()

            Dim path As String
            path = ExlFileName & ".xls"

            Try
                ' OpenWrite creates the file when it is absent and any error here is ignored, so
                ' the Exists check below usually finds a file, which is deleted before SaveAs
                ' writes the new one.
                Dim aFile = System.IO.File.OpenWrite(path)
                'File or directory was successfully opened 
                aFile.Close()

            Catch ex As Exception
                'File or directory is not opened
            End Try

            If System.IO.File.Exists(path) Then
                System.IO.File.Delete(path)
            End If

            xlWrkBk.SaveAs(path)

            ' Excel is not quit here: the saved file is reopened in the same instance and made
            ' visible.
            xlApp.Workbooks.Open(path)
            xlApp.Visible = True

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "Encrypting Passwords"
    ''' <summary>
    ''' Returns Nothing for a database null value
    ''' </summary>
    ''' <param name="o">Value to check</param>
    Function FixNull(ByVal o)
        ' DBNull becomes Nothing; any other value, Nothing included, is returned unchanged.
        If IsDBNull(o) = True Then
            Return Nothing
        End If
        Return o
    End Function

    Function EncryptINI(ByVal SrNo As String, ByVal UName As String) As String
        Dim SrNoTLN As Long
        Dim EncKey

        Dim TmpN As Long
        Dim TmpC As Long
        Dim Enc As Long
        Dim TmpO As Long
        Dim TmpChr As String
        Dim Pwd As String


        SrNoTLN = 1
        EncKey = Nothing


        ' The key is the concatenated decimal character codes of UName, so "AB" gives "6566", and
        ' its digit characters, not the numbers, are the XOR operands. UName must be non-empty,
        ' because Asc on the empty Mid result raises an error.
        For TmpN = 1 To Len(UName)
            EncKey = EncKey & Asc(Mid(UName, TmpN, 1))
        Next

        For TmpN = 1 To Len(SrNo)
            ' The key index cycles back to 1 after the last digit. With UName "A" the key is "65",
            ' so SrNo "a" gives Asc("6") = &H36 Xor &H61 = &H57, which is written as "57".
            TmpC = Asc(Mid(EncKey, SrNoTLN, 1))
            SrNoTLN = SrNoTLN + 1
            If SrNoTLN > Len(EncKey) Then
                SrNoTLN = 1
            End If
            TmpO = Asc(Mid(SrNo, TmpN, 1))
            Enc = TmpC Xor TmpO
            TmpChr = Hex(Enc)

            ' Hex drops a leading zero, so it is padded to keep each character at two digits. The
            ' output is twice the length of SrNo, and Nothing when SrNo is empty.
            If Len(TmpChr) < 2 Then
                TmpChr = "0" & TmpChr
            End If
            Pwd += TmpChr
        Next
        Return Pwd
    End Function

    Function DecryptINI(ByVal Srno As String, ByVal Uname As String) As String


        Dim SrNoTLN As Long
        Dim Decstr
        Dim TmpN As Long
        Dim TmpC As Long
        Dim Enc As Long
        Dim TmpO As Long
        Dim TmpChr As String
        Dim Pwd As String


        SrNoTLN = 1
        Decstr = Nothing


        ' The key is rebuilt exactly as in EncryptINI, so the name must be the same one used to
        ' encrypt.
        For TmpN = 1 To Len(Uname)
            Decstr = Decstr & Asc(Mid(Uname, TmpN, 1))
        Next

        For TmpN = 1 To Len(Srno)
            TmpC = Asc(Mid(Decstr, SrNoTLN, 1))
            SrNoTLN = SrNoTLN + 1
            If SrNoTLN > Len(Decstr) Then
                SrNoTLN = 1
            End If
            ' Each step reads one two-digit hex pair. The extra increment of TmpN moves the loop
            ' two characters while the key index moves one, mirroring EncryptINI: "57" with key
            ' "65" gives &H57 Xor &H36 = &H61, which is "a".
            TmpChr = Mid(Srno, TmpN, 2)
            TmpO = Val("&H" & TmpChr)
            Enc = TmpC Xor TmpO
            Pwd += Chr(Enc)
            TmpN = TmpN + 1
        Next
        Return Pwd

    End Function
#End Region

#Region "Import Excel FIle select Database"
    Function ImportFromExcelFile(ByVal db As String, ByVal DataPath As String)
        'destination database
        Dim CNN As New ADODB.Connection
        Try
            Dim Strsource As String
            Dim recAffected As Long
            ' Cancelling the confirmation returns 0 before any input is asked for; every path
            ' returns 0.
            Dim answer As MsgBoxResult = MsgBox("Sure Data is in Proper Folder", vbOKCancel + vbInformation)
            If answer = MsgBoxResult.Cancel Then
                Return 0
            End If
            Dim Table As String
            Table = InputBox("Enter Table Name in Which Data Importing")
            Dim ExcelFile As String
            ExcelFile = InputBox("Enter Excel File Name From Which Data Importing without extension")
            Dim ExcelsheetName As String
            ExcelsheetName = InputBox("Enter Excel File Sheet Name from Which Data Importing")
            Dim Passwd As String
            Passwd = InputBox("Enter Password for sa User")
            Dim filepath As String
            ' The server address is the first line of this fixed text file, and it goes with the
            ' prompted password into the SQLOLEDB connection string for the sa login.
            filepath = "C:\windows\server.txt"
            Dim sr As New StreamReader(filepath)
            Dim IPAddress As String
            IPAddress = sr.ReadLine()
            sr.Close()

            CNN.Open("Provider=SQLOLEDB;Data Source=" & IPAddress & ";Initial Catalog=" & db & ";User ID=sa;Password=" & Passwd & ";")

            'source Excel file & sheet
            'column names exist in the first row of the source
            'and the destination table already has its columns
            ' The table name is bracket-quoted with "]" doubled, so it stays one name.
            Strsource = "insert INTO [" & Replace(Table, "]", "]]") & "] select * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', 'Excel 8.0;Database=" & Replace(DataPath & ExcelFile, "'", "''") & ".xls ', 'SELECT * FROM [" & Replace(ExcelsheetName, "'", "''''") & "$]')"
            ' The sheet name sits inside a Jet query nested in a T-SQL string literal, so each
            ' quote becomes four, which T-SQL reduces to two in the query Jet receives. The file
            ' path is quoted once, so its quotes are only doubled.
            Debug.Print(Strsource)
            ' Execute fills recAffected with the number of rows the insert added, and that count
            ' is shown before the connection is closed.
            CNN.Execute(Strsource, recAffected)

            MsgBox("Records affected: " & recAffected)
            CNN.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            ' 1 is adStateOpen: a connection opened before the failure is closed too.
            If CNN.State = 1 Then CNN.Close()
        End Try
        Return 0
    End Function
#End Region

End Class
