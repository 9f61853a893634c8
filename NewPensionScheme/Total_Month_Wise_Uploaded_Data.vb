' Fills the GListBox grid from the spUploadedData stored procedure when the form loads and shows
' the row count in TextBox1. Entering a row stores its index in r, and double-clicking cell
' content copies that row's first two cells into pYear and pMonth before opening
' frmmonthwiseuploadedlist. Button1 exports the grid using the form's caption.
Imports System.Data.SqlClient
Public Class Total_Month_Wise_Uploaded_Data

    Private Sub GListBox_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GListBox.SelectionChanged
        ' Val turns the returned sum into a number, and the format adds thousands separators and
        ' two decimals, so 1234.5 shows as 1,234.50.
        Label3.Text = Val(SumofDataGridCell(Me.GListBox)).ToString("#,##0.00")
    End Sub

    Private Sub Total_Month_Wise_Uploaded_Data_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Using cnFun As New SqlConnection(ServerAdd()), Data As New DataSet, da As New SqlDataAdapter
                Dim cm As SqlCommand
                cnFun.Open()
                cm = New SqlCommand("spUploadedData", cnFun)
                cm.CommandType = CommandType.StoredProcedure
                da.SelectCommand = cm
                ' Fill puts the procedure's first result set in Tables(0); any error while
                ' connecting or filling is shown in a message box.
                da.Fill(Data)
                Me.GListBox.DataSource = Data.Tables(0)
                Me.GListBox.AutoResizeColumns()
                Me.TextBox1.Text = "Total No Of Records are " & Data.Tables(0).Rows.Count
                cnFun.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub GListBox_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.CellContentClick

    End Sub
    ''' <summary>
    ''' Row index set by RowEnter and read on double-click; it starts at 0.
    ''' </summary>
    Dim r As Integer
    Private Sub GListBox_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.CellContentDoubleClick
        Dim row As DataGridViewRow = GListBox.Rows(r)
        Dim cellYear, cellMonth As DataGridViewCell
        cellYear = row.Cells(0)
        cellMonth = row.Cells(1)
        ' Year and month are assigned before the list form is created and shown.
        pYear = cellYear.Value
        pMonth = cellMonth.Value
        Dim omonth As New frmmonthwiseuploadedlist
        omonth.Show()


    End Sub

    Private Sub GListBox_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.RowEnter
        r = e.RowIndex
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        ExporttoExcel(Me.GListBox, Me.Text)
        Me.Cursor = Cursors.Default
    End Sub
End Class
