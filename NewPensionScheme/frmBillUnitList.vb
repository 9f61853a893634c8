''' <summary>
''' On load, fills the GListBox grid through BillUnitList and shows the text it returns in TextBox1,
''' then sizes the columns to fit; Button1 exports the grid to Excel under the form's caption.
''' </summary>
Public Class frmBillUnitList

    Private Sub GListBox_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GListBox.SelectionChanged

    End Sub

    Private Sub frmBillUnitList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            TextBox1.Text = BillUnitList(GListBox)
            GListBox.AutoResizeColumns()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Cursor = Cursors.WaitCursor
        ExporttoExcel(GListBox, Me.Text)
        Cursor = Cursors.Default
    End Sub
End Class
