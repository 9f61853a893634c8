Public Class detailzerosalary
    Dim r As Integer
    Private Sub detailzerosalary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' MonthName throws unless pMonth is 1 to 12; the catch shows the message. This title
            ' is also passed to the export.
            Me.Text = "Zero Salary For The Month of " & MonthName(pMonth) & " " & pYear
            Me.TextBox1.Text = ZeroSalaryList(Me.GListBox)
            ' Resize only after filling, so widths fit the loaded data.
            Me.GListBox.AutoResizeColumns()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub GListBox_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.CellContentDoubleClick
        Dim r11 As DataGridViewRow
        Dim c11 As DataGridViewCell
        Dim next1 As frmPPANWiseLedger
        Try
            ' The row comes from r, which RowEnter keeps as the last row entered, not from this
            ' event's arguments.
            r11 = Me.GListBox.Rows(r)
            c11 = r11.Cells(0)
            pPPAN = c11.Value
            SearchPPANWiseDetail()
            next1 = New frmPPANWiseLedger
            next1.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub GListBox_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.RowEnter
        Me.r = e.RowIndex
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        Call ExporttoExcel(Me.GListBox, Me.Text)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
