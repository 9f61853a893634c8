''' <summary>
''' Form listing zero-salary entries for the month in pMonth and pYear. On load it passes GListBox
''' to ZeroSalaryList, shows the returned text in TextBox1, and lets the user export the grid or
''' open a PPAN ledger from it. RowEnter stores the current row index in r, which the double-click
''' handler reads.
''' </summary>
Public Class detailzerosalary
    Dim r As Integer
    Private Sub detailzerosalary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = "Zero Salary For The Month of " & MonthName(pMonth) & " " & pYear
            Me.TextBox1.Text = ZeroSalaryList(Me.GListBox)
            Me.GListBox.AutoResizeColumns()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub GListBox_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.CellContentDoubleClick
        Dim row As DataGridViewRow
        Dim ppanCell As DataGridViewCell
        Dim ledger As frmPPANWiseLedger
        Try
            ' The row comes from r, set by RowEnter, not from e.RowIndex.
            row = Me.GListBox.Rows(r)
            ppanCell = row.Cells(0)
            ' The first column's value goes into the shared pPPAN before SearchPPANWiseDetail runs
            ' and the ledger opens.
            pPPAN = ppanCell.Value
            SearchPPANWiseDetail()
            ledger = New frmPPANWiseLedger
            ledger.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub GListBox_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.RowEnter
        Me.r = e.RowIndex
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        ' The form title, built on load with the month and year, is passed along with the grid.
        Call ExporttoExcel(Me.GListBox, Me.Text)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
