' Helpers that act on the database named by pPAO, through a connection string from ServerAdd, and
' on grids shown to the user. ExporttoExcel copies the visible columns of a grid into a DataTable,
' then writes that table cell by cell to a new Excel workbook through COM interop and saves it
' where the user picks. ReIndexDB reads every table name over one connection, then runs one batch
' that shrinks the files and rebuilds those tables' indexes. DBBackup writes a full backup to a
' chosen .bak path, and SumofDataGridCell totals the selected grid cells; the SQL routines show
' failures in a message box instead of throwing.
Imports System.Data.SqlClient
Module DATABASEModule

    ''' <summary>
    ''' Every connection in this module calls this afresh, after the database name DB is handed to
    ''' the ConnectServer object.
    ''' </summary>
    Public Function ServerAdd() As String
        Dim server As New Database1.ConnectServer
        server.SetDataBaseName(DB)
        Return server.ServerAdd
    End Function
    Sub ExporttoExcel(ByVal DataGridView1 As DataGridView, ByVal fileName As String)

        ' A grid with no columns or no rows exports nothing, and no Excel instance or dialog is
        ' created.
        If DataGridView1.Columns.Count = 0 Or DataGridView1.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim oDS As New DataSet
        oDS.Tables.Add()

        ' Columns are named by header text, so visible headers must differ; adding a second column
        ' of the same name throws.
        For i As Integer = 0 To DataGridView1.ColumnCount - 1
            If DataGridView1.Columns(i).Visible = True Then
                oDS.Tables(0).Columns.Add(DataGridView1.Columns(i).HeaderText)

            End If
        Next
        Dim drRowValue As DataRow
        Dim dataColIdx As Integer = -1
        For RowIdx As Integer = 0 To DataGridView1.RowCount - 1
            drRowValue = oDS.Tables(0).NewRow
            For ColIdx As Integer = 0 To DataGridView1.Columns.Count - 1

                If DataGridView1.Columns(ColIdx).Visible = True Then
                    dataColIdx = dataColIdx + 1
                    ' Both loops skip hidden columns, so the nth visible grid column fills
                    ' DataTable column n.
                    drRowValue(dataColIdx) = DataGridView1.Rows(RowIdx).Cells(ColIdx).Value
                End If
            Next
            ' Reset so the next grid row starts again at DataTable column 0.
            dataColIdx = -1
            oDS.Tables(0).Rows.Add(drRowValue)
        Next
        Dim xl As New Microsoft.Office.Interop.Excel.Application
        Dim xlBook As Microsoft.Office.Interop.Excel.Workbook = xl.Workbooks.Add
        Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet = xlBook.ActiveSheet

        Dim dtTable As DataTable = oDS.Tables(0)
        Dim ColCount As Integer = 0
        Dim RowCount As Integer = 0

        ' Headers take sheet row 1, so DataTable row n is written to sheet row n + 1.
        For Each col As DataColumn In dtTable.Columns
            ColCount += 1
            xl.Cells(1, ColCount) = col.ColumnName
        Next
        For Each row As DataRow In dtTable.Rows
            RowCount += 1
            ColCount = 0
            For Each col As DataColumn In dtTable.Columns
                ColCount += 1
                'formatting the cell in excel
                If IsDate(row.Item(col.ColumnName)) Then
                    xl.Cells(RowCount + 1, ColCount).NumberFormat = "dd-MMM-yyyy"
                End If
                ' Long numbers are stored as text so Excel keeps every digit; "12345678901" has 11
                ' characters and gets "@", while "1234567890" stays numeric.
                If IsNumeric(row.Item(col.ColumnName)) And Len(row.Item(col.ColumnName).ToString) > 10 Then
                    xl.Cells(RowCount + 1, ColCount).numberformat = "@"
                End If
                xl.Cells(RowCount + 1, ColCount) = row.Item(col.ColumnName)

            Next

        Next
        xlSheet.Rows("1:1").Font.FontStyle = "Bold"
        xlSheet.Rows("1:1").Font.Size = 10
        xlSheet.Columns.AutoFit()


        Dim save As New SaveFileDialog
        save.Filter = "Excel Workbook|*.xls|Excel Workbook 2011|*.xlsx"
        save.Title = "Save Excel File"
        ' Suggested name is pPAO, the given name, "Export" and today's date as dd-MM-yyyy, ending
        ' in .xls.
        save.FileName = pPAO & " " & fileName & " Export " & Format(Now, "dd-MM-yyyy") & ".xls"
        ' A cancelled dialog saves nothing, and Excel is quit as after a save.
        If save.ShowDialog() <> DialogResult.OK Then
            xl.Quit()
            Return
        End If
        save.InitialDirectory = "C:/"
        Dim reader As System.IO.FileStream

        ' The dialog opens the chosen file and it is closed at once, so the path exists before the
        ' write test below.
        If save.FileName <> "" Then
            reader = save.OpenFile()
            reader.Close()
            'file name is not null
        End If

        Dim strFileName As String = save.FileName

        ' If the chosen file cannot be opened for writing, the export stops here with the reason,
        ' without saving.
        Try

            Dim fileTemp As System.IO.FileStream
            fileTemp = System.IO.File.OpenWrite(strFileName)
            fileTemp.Close()

        Catch ex As Exception

            MsgBox(ex.Message)
            xl.Quit()
            Return
        End Try
        ' The file just touched is removed so SaveAs finds no existing file at that path.
        If System.IO.File.Exists(strFileName) Then

            System.IO.File.Delete(strFileName)

        End If
        ' The file format follows the chosen extension: .xlsx as a workbook, else Excel 97-2003.
        xlBook.SaveAs(strFileName, If(LCase(System.IO.Path.GetExtension(strFileName)) = ".xlsx", Microsoft.Office.Interop.Excel.XlFileFormat.xlOpenXMLWorkbook, Microsoft.Office.Interop.Excel.XlFileFormat.xlExcel8))
        xlBook.Close()
        xl.Quit()

        MsgBox("Data Saved")
    End Sub
    ''' <summary>
    ''' Returns True once the second batch runs. If reading table names fails, the message is shown
    ''' but the second batch still runs with no index rebuilds, only the recovery switches and
    ''' shrinks.
    ''' </summary>
    Public Function ReIndexDB() As Boolean
        ''---------- compact database-----
        Dim IndexQuery As String = ""
        Try
            Using cn As New SqlConnection(ServerAdd)
                Dim ds As New DataSet
                Dim da As New SqlDataAdapter
                cn.Open()
                ' The database name is bracketed with any "]" doubled, so a name holding "]"
                ' cannot end the identifier early.
                Dim cmdQuery As String = "use [" & Replace(pPAO, "]", "]]") & "];select * from sys.tables"
                Dim Sqcmd As New SqlCommand(cmdQuery, cn)
                Sqcmd.CommandType = CommandType.Text
                da.SelectCommand = Sqcmd
                da.Fill(ds)
                For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    Dim tablename As String = ds.Tables(0).Rows(i)("name")
                    ' For tables A and B this builds "ALTER INDEX ALL ON [A] REBUILD;ALTER INDEX
                    ' ALL ON [B] REBUILD;", appended to the second batch.
                    IndexQuery = IndexQuery & "ALTER INDEX ALL ON [" & Replace(tablename, "]", "]]") & "] REBUILD;"
                Next
                cn.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, , "Index Error")
        End Try
        Try
            Using cn As New SqlConnection(ServerAdd)
                cn.Open()
                Dim dbName As String = Replace(publicVariables.pPAO, "]", "]]")
                ' The batch first switches to the database, as the first batch does, so the shrinks
                ' and index rebuilds act on it. Recovery is switched to simple so the log can be
                ' shrunk, then set back to full.
                ' The log's logical name is taken to be the database name plus "_log". File 1 is
                ' shrunk with truncateonly, which releases only free space at the end of the file.
                Dim cmdQuery As String = "use [" & dbName & "];alter database [" & dbName & "] set recovery simple; dbcc shrinkfile ([" & dbName & "_log], 1);" _
                & "alter database [" & dbName & "] set recovery full;select file_id, name from sys.database_files;dbcc shrinkfile (1, truncateonly);" & IndexQuery

                Dim Sqcmd As New SqlCommand(cmdQuery, cn)
                Sqcmd.CommandType = CommandType.Text
                ' The whole batch runs as one command, so an error in any statement lands in the
                ' handler below and the function returns False.
                Sqcmd.ExecuteNonQuery()
                cn.Close()
            End Using

        Catch ex As Exception
            ReIndexDB = False
            MsgBox(ex.Message, , "Index Error")
            Exit Function
        End Try
        ReIndexDB = True
    End Function
    ''' <summary>
    ''' The dialog is passed as Object, so its members are bound at run time. Cancelling it leaves
    ''' PathName empty, which is reported as an invalid name and returns False.
    ''' </summary>
    Public Function DBBackup(ByVal SaveFileDialog1 As Object) As Boolean
        Dim PathName As String = ""
        Dim filter As String = "Backup File (*.bak)|*.bak"
        SaveFileDialog1.DefaultExt = ".bak"
        SaveFileDialog1.Filter = filter
        SaveFileDialog1.Title = "Select Location To Save File"
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PathName = SaveFileDialog1.FileName
        End If
        If Trim(PathName) = "" Then
            MsgBox("Invalid File Name")
            Return False
        End If
        ' ''---------- Backup database-----
        Try
            Using cn As New SqlConnection(ServerAdd)
                cn.Open()
                ' BACKUP runs on the server, so the path is read on the SQL Server machine; FORMAT
                ' overwrites any backup already in that file. The path goes in as a parameter, not
                ' pasted into the text.
                Dim cmdQuery As String = "BACKUP DATABASE [" & Replace(pPAO, "]", "]]") & "] TO DISK=@PathName WITH  Format,Compression"

                Dim Sqcmd As New SqlCommand(cmdQuery, cn)
                Sqcmd.CommandType = CommandType.Text
                Sqcmd.Parameters.AddWithValue("@PathName", PathName)
                Sqcmd.ExecuteNonQuery()
                cn.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, , "Backup Error")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' The grid is late bound; any exception makes the result "0", as the Integer 0 is converted to
    ''' the String return type.
    ''' </summary>
    Public Function SumofDataGridCell(ByVal DataGridView1 As Object) As String
        Dim cellIdx As Integer
        Dim total As Decimal = 0
        Dim cellValue As String
        Try
            For cellIdx = 0 To DataGridView1.SelectedCells.Count - 1
                ' Val reads the leading number, so "12" and "3abc" give 15. A text-only cell adds
                ' 0, and a value like "7.5" adds 7.5.
                cellValue = Val(DataGridView1.SelectedCells(cellIdx).FormattedValue.ToString)
                ' Val returns a Double whose text is never empty, such as "15". A value of 1E16 or
                ' more becomes exponent text like "1E+16", which Decimal.Parse rejects, so the
                ' whole sum falls back to "0".
                If cellValue.Length <> 0 Then
                    total = total + Decimal.Parse(cellValue)
                End If
            Next
            ' The total is formatted with the current culture, so the decimal separator follows
            ' the user's settings.
            Return total.ToString
        Catch ex As Exception
            Return 0
        End Try
    End Function


End Module
