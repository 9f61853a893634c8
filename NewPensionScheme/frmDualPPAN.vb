Imports System.Data.SqlClient
Public Class frmDualPPAN
    ''' <summary>
    ''' Index of the row most recently entered in the grid, set by the RowEnter handler and read by
    ''' the double-click handler to pick its row.
    ''' </summary>
    Dim r As Integer
    Private Sub frmDualPPAN_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Using conn As New SqlClient.SqlConnection
                conn.ConnectionString = ServerAdd()
                Dim DS As New DataSet
                Dim DA As New SqlDataAdapter
                conn.Open()
                Dim cmd As New SqlCommand
                cmd.Connection = conn
                cmd.CommandText = "spDualPPAN"
                cmd.CommandType = CommandType.StoredProcedure
                DA.SelectCommand = cmd
                ' The first result set of spDualPPAN is bound to the grid; if the procedure
                ' returns no result set, Tables(0) throws and the Catch shows the message.
                DA.Fill(DS)
                GListBox.DataSource = DS.Tables(0)
                Me.GListBox.AutoResizeColumns()
                Me.TextBox1.Text = "Total No Of Records are " & DS.Tables(0).Rows.Count
                conn.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub GListBox_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.CellContentClick

    End Sub

    Private Sub GListBox_CellContentDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles GListBox.CellContentDoubleClick
        Dim rowSelected As DataGridViewRow
        Dim cellYear As DataGridViewCell
        Dim cellMonth As DataGridViewCell
        Try
            ' Uses r from RowEnter rather than e.RowIndex, so the row taken is whichever row was
            ' entered last.
            rowSelected = GListBox.Rows(r)
            cellYear = rowSelected.Cells(0)
            cellMonth = rowSelected.Cells(1)

            ' The first and second cells of that row are copied into pYear and pMonth before
            ' frmMonthWiseAllData is created.
            pYear = cellYear.Value
            pMonth = cellMonth.Value

            ' Each double-click opens another modeless instance, so several can be open at once.
            Dim F As New frmMonthWiseAllData
            F.Show()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub GListBox_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles GListBox.RowEnter
        ' RowEnter fires as the current row changes, keeping r in step with it.
        r = e.RowIndex()
    End Sub
    Private Sub TextBox3_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            ' There is no Finally, so the default cursor is restored separately on the success
            ' path and in the Catch.
            Cursor = Cursors.WaitCursor
            ExporttoExcel(Me.GListBox, Me.Text)
            Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message)
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub GListBox_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GListBox.SelectionChanged

    End Sub
End Class
