''' <summary>
''' Lists the EmpDetail rows whose Emp_Name contains the name the caller put in pSearchName, with a
''' count. Button1 exports the list to Excel.
''' </summary>
Public Class frmsearchbyname

    ''' <summary>
    ''' pSearchName must be set before Show, because it is read only here, once.
    ''' </summary>
    Private Sub frmsearchbyname_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The caption is set before the query, so it names the search even if the query fails.
            ' Export uses the same caption as its title.
            Me.Text = "Employees Named Like " & pSearchName
            Using conn As New SqlClient.SqlConnection(ServerAdd)
                Dim ds As New DataSet
                Dim adp As New SqlClient.SqlDataAdapter
                Dim comd As SqlClient.SqlCommand
                conn.Open()
                comd = New SqlClient.SqlCommand("SELECT * FROM EmpDetail WHERE Emp_Name LIKE @name ORDER BY Emp_Name", conn)
                comd.CommandType = CommandType.Text
                ' The name may stand anywhere in Emp_Name, so "KUMAR" finds "RAM KUMAR".
                comd.Parameters.Add("@name", SqlDbType.NVarChar).Value = "%" & Trim(pSearchName) & "%"
                ' A blank pSearchName becomes "%%", which matches every row with a non-NULL
                ' Emp_Name. A % or _ typed into the name acts as a LIKE wildcard.
                adp.SelectCommand = comd
                adp.Fill(ds)
                GListBox.DataSource = ds.Tables(0)
                GListBox.AutoResizeColumns()
                TextBox1.Text = "Total No Of Records are " & ds.Tables(0).Rows.Count
                conn.Close()
            End Using
        Catch ex As Exception
            ' On failure the grid stays unfilled while the caption keeps the search name.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        ExporttoExcel(GListBox, Me.Text)
        Me.Cursor = Cursors.Default
    End Sub
End Class
