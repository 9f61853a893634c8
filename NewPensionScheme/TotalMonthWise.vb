''' <summary>
''' Loads month-wise rows from the spMonthWiseNPSdata stored procedure into GListBox when the form
''' opens and shows how many came back. Changing the selection refreshes Label3 with the formatted
''' result of SumofDataGridCell. RowEnter stores the current row index in r, and a double-click
''' copies that row's first two cells into pYear and pMonth before opening frmMonthWiseAllData.
''' Button1 hands the grid and the form caption to ExporttoExcel under a wait cursor.
''' </summary>
Public Class TotalMonthWise
    ''' <summary>
    ''' Index of the row last entered; it is zero until RowEnter fires, and the double-click handler
    ''' reads it instead of the clicked cell's own index.
    ''' </summary>
    Dim r As Integer
    Private Sub GListBox_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GListBox.SelectionChanged

        ' Val yields a Double, so 1234.5 shows as 1,234.50 and non-numeric text shows as 0.00.
        Label3.Text = Val(SumofDataGridCell(GListBox)).ToString("#,##0.00")
    End Sub
    Private Sub TotalMonthWise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Using sqlconData As New SqlClient.SqlConnection(ServerAdd)


                Dim ds As New DataSet
                Dim sqltrandata As New SqlClient.SqlDataAdapter

                Dim sqlcom As SqlClient.SqlCommand
                sqlconData.Open()
                sqlcom = New SqlClient.SqlCommand("spMonthWiseNPSdata", sqlconData)
                sqlcom.CommandType = CommandType.StoredProcedure
                sqltrandata.SelectCommand = sqlcom

                sqltrandata.Fill(ds)
                GListBox.DataSource = ds.Tables(0)
                GListBox.AutoResizeColumns()
                TextBox1.Text = "Total No Of Records are " & ds.Tables(0).Rows.Count


                sqlconData.Close()

            End Using


        Catch ex As Exception
            ' Any connection, procedure or binding error ends here, leaving the grid unbound.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub GListBox_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.CellContentClick

    End Sub

   
    Private Sub GListBox_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.CellContentDoubleClick
        Dim row As DataGridViewRow = GListBox.Rows(r)
        Dim cell0 As DataGridViewCell = row.Cells(0)
        Dim cell1 As DataGridViewCell = row.Cells(1)
        ' CInt throws on non-numeric cell values, and this handler has no Try.
        pYear = CInt(cell0.Value)
        pMonth = CInt(cell1.Value)
        Dim frmMonthWiseAllData As New frmMonthWiseAllData
        frmMonthWiseAllData.Show()
    End Sub

    Private Sub GListBox_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.RowEnter
        r = e.RowIndex
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        ExporttoExcel(GListBox, Me.Text)
        Me.Cursor = Cursors.Default

    End Sub
End Class
