''' <summary>
''' The ledger of one subscriber. The caller sets pPPAN, pName, pPRAN and pDOJ before showing it;
''' the PRAN-not-allotted list hides TextBox5.
''' </summary>
Public Class frmPPANWiseLedger

    Private Sub frmPPANWiseLedger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Ledger of PPAN " & pPPAN
        TextBox2.Text = pPPAN
        TextBox3.Text = pName
        TextBox4.Text = pDOJ
        TextBox5.Text = pPRAN
        Try
            Using con As New SqlClient.SqlConnection(ServerAdd)
                Dim ds11, ds23 As New DataSet
                Dim da21, da43 As New SqlClient.SqlDataAdapter
                Dim cmd2, cmd4 As SqlClient.SqlCommand
                con.Open()
                ' The same two procedures as Employees Detail at a Glance: rows entered, then rows
                ' uploaded.
                cmd2 = New SqlClient.SqlCommand("spPPANWisedatafromNPSTable", con)
                cmd2.CommandType = CommandType.StoredProcedure
                cmd2.Parameters.Add(New SqlClient.SqlParameter("@PPAN", pPPAN))
                da21.SelectCommand = cmd2
                da21.Fill(ds11)
                GListBox.DataSource = ds11.Tables(0)
                GListBox.AutoResizeColumns()
                Label6.Text = "Total " & CStr(ds11.Tables(0).Rows.Count) & " Rows Found"
                Label7.Text = Totals(ds11.Tables(0), "Subcriber Contribution")
                cmd4 = New SqlClient.SqlCommand("spPPANWisedatafromNSDLUploadTable", con)
                cmd4.CommandType = CommandType.StoredProcedure
                cmd4.Parameters.Add(New SqlClient.SqlParameter("@PPAN", pPPAN))
                da43.SelectCommand = cmd4
                da43.Fill(ds23)
                DataGridView1.DataSource = ds23.Tables(0)
                DataGridView1.AutoResizeColumns()
                Label8.Text = "Total " & CStr(ds23.Tables(0).Rows.Count) & " Rows Found"
                Label9.Text = Totals(ds23.Tables(0), "Subscriber Contribution")
                con.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The EC, GC and total line of Employees Detail at a Glance; the two procedures spell the
    ''' subscriber's column differently.
    ''' </summary>
    Private Function Totals(ByVal dt As DataTable, ByVal ecColumn As String) As String
        Dim rw As DataRow, gc, ec As Decimal
        For Each rw In dt.Rows
            If Not IsDBNull(rw(ecColumn)) Then ec = ec + rw(ecColumn)
            If Not IsDBNull(rw("Govt. Contribution")) Then gc = gc + rw("Govt. Contribution")
        Next
        Return "EC-` " & CStr(ec) & Space(10) & "GC-` " & CStr(gc) & Space(10) & "TOTAL ` " & Val(ec + gc)
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        ExporttoExcel(GListBox, " PPAN " + TextBox2.Text + " EDP Data Details")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        ExporttoExcel(DataGridView1, " PPAN " + TextBox2.Text + " Uploaded Data Details")
        Me.Cursor = Cursors.Default
    End Sub
End Class
