Public Class frmrestore

    ''' <summary>
    ''' Restores the PAO's database from a .bak file made by Backup. A cancelled choice ends here
    ''' and restores nothing; otherwise the outcome is shown.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Pooled connections still hold the database, so they are released first, and the
            ' restore runs from master, not over a connection using the database it replaces.
            SqlClient.SqlConnection.ClearAllPools()
            Dim cs As New SqlClient.SqlConnectionStringBuilder(ServerAdd)
            cs.InitialCatalog = "master"
            Using cn As New SqlClient.SqlConnection(cs.ConnectionString)
                cn.Open()
                Dim cmdQuery As String = "RESTORE DATABASE [" & Replace(pPAO, "]", "]]") & "] FROM DISK=@PathName WITH REPLACE"
                Dim Sqcmd As New SqlClient.SqlCommand(cmdQuery, cn)
                Sqcmd.CommandType = CommandType.Text
                Sqcmd.Parameters.AddWithValue("@PathName", OpenFileDialog1.FileName)
                Sqcmd.ExecuteNonQuery()
                cn.Close()
            End Using
            Me.Cursor = Cursors.Default
            MsgBox("Database Restored Successfully", MsgBoxStyle.Information)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, , "Restore Error")
        End Try
    End Sub
End Class
