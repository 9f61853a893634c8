' Runs a stored procedure when the form loads, shows its rows in a grid with a record count, and
' shows a formatted sum whenever the grid selection changes. Entering a row saves its index, and a
' double-click uses it to copy that row's first two cells into publicVariables before opening a
' detail form.
Imports System.Windows.Forms
Imports System.Data.SqlClient

Public Class frmmonthlyzerorepport


    Private Sub GListBox_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GListBox.SelectionChanged
        ' Val turns a non-numeric result into 0, and the format adds grouping, so 1234.5 shows as
        ' "1,234.50".
        Label3.Text = Val(SumofDataGridCell(GListBox)).ToString("#,##0.00")


    End Sub

  
    Private Sub frmmonthlyzerorepport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Only the first returned table is bound, and any failure is shown in a message box,
            ' leaving the grid unbound.
            Using cn As New SqlConnection(ServerAdd())
                Dim ds As New DataSet
                Dim da As New SqlDataAdapter
                Dim cmd As SqlCommand
                cn.Open()
                cmd = New SqlCommand(pQuery, cn)
                cmd.CommandType = CommandType.StoredProcedure
                da.SelectCommand = cmd
                da.Fill(ds)
                GListBox.DataSource = ds.Tables(0)
                GListBox.AutoResizeColumns()
                TextBox1.Text = "Total No Of Records are " & ds.Tables(0).Rows.Count
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

   
    Private Sub GListBox_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.CellContentClick
    End Sub

    Private Sub GListBox_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.CellContentDoubleClick
        Dim row As DataGridViewRow
        Dim cells0, cells1 As DataGridViewCell

        ' Uses the index saved by RowEnter rather than e.RowIndex; column 0 is read as the year
        ' and column 1 as the month.
        row = GListBox.Rows(r)
        cells0 = row.Cells(0)
        cells1 = row.Cells(1)

        publicVariables.pYear = cells0.Value
        publicVariables.pMonth = cells1.Value

        Dim frm As New detailzerosalary
        frm.Show()


    End Sub
    ''' <summary>
    ''' Starts at 0, so row 0 is used until RowEnter sets it.
    ''' </summary>
    Dim r As Integer
    Private Sub GListBox_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.RowEnter
        r = e.RowIndex
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Cursor = Cursors.WaitCursor
        ExporttoExcel(GListBox, Text)
        Cursor = Cursors.Default
    End Sub
End Class
