''' <summary>
''' Lists bill units in ComboBox1 on load and, for each chosen unit, fills GListBox and TextBox1
''' through BUWiseList; Button1 exports the grid to Excel.
''' </summary>
Public Class frmBillUnitWiseList

    Private Sub frmBillUnitWiseList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before BillUnitList fills the box, so the items display their BillUnit member.
        ComboBox1.DisplayMember = "BillUnit"
        BillUnitList(ComboBox1)
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress

        ' Lets through only digits, Enter and Backspace; typing "A" is dropped, so typed bill
        ' units stay numeric.
        If Not e.KeyChar = ControlChars.Cr AndAlso Not e.KeyChar = ControlChars.Back AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            TextBox1.Text = BUWiseList(GListBox, ComboBox1.Text)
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
