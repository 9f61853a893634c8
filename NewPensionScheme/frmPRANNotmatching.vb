''' <summary>
''' Label3 tracks SumofDataGridCell for GListBox on each selection change, formatted with thousands
''' separators and two decimals; Button1 exports GListBox to Excel under the form's caption.
''' </summary>
Public Class frmPRANNotmatching
    Private Sub GListBox_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GListBox.SelectionChanged
        Label3.Text = Val(SumofDataGridCell(GListBox)).ToString("#,##0.00")
    End Sub

    Private Sub frmPRANNotmatching_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Cursor = Cursors.WaitCursor
        ExporttoExcel(GListBox, Text)
        Cursor = Cursors.Default
    End Sub
End Class
