Imports System.Data.SqlClient
Public Class frmdualpran

    ''' <summary>
    ''' Load runs the stored procedure spDualPRAN on the connection string from ServerAdd and binds
    ''' the result to the grid; any exception from opening, running or binding is shown in a message
    ''' box instead of stopping the form.
    ''' </summary>
    Private Sub frmdualpran_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Using conn As New SqlClient.SqlConnection(ServerAdd)
                Dim DS As New DataSet
                Dim DA As New SqlDataAdapter
                conn.Open()
                Dim cmd As New SqlCommand
                cmd.Connection = conn
                cmd.CommandText = "spDualPRAN"
                cmd.CommandType = CommandType.StoredProcedure
                DA.SelectCommand = cmd
                ' Fill uses the already opened connection, and the Using block disposes it even
                ' when Fill throws, so the explicit Close only runs after a successful load.
                DA.Fill(DS)
                ' Only the first result set of spDualPRAN is shown; columns are sized after
                ' binding so widths fit the data.
                GListBox.DataSource = DS.Tables(0)
                Me.GListBox.AutoResizeColumns()
                conn.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The wait cursor stays up while ExporttoExcel receives the grid as currently shown and the
    ''' form's caption.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        ExporttoExcel(Me.GListBox, Me.Text)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub GListBox_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.CellContentClick

    End Sub
    Private Sub GListBox_ColumnMinimumWidthChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GListBox.ColumnMinimumWidthChanged

    End Sub
    Private Sub GListBox_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GListBox.SelectionChanged

    End Sub
End Class
