''' <summary>
''' The ledger of one subscriber. The caller sets pPPAN, pName, pPRAN and pDOJ before showing it;
''' the PRAN-not-allotted list hides TextBox5.
''' </summary>
Public Class frmPPANWiseLedger

    ''' <summary>
    ''' The five text boxes and the caption take the caller's globals before the Try, so they still
    ''' show even if both queries fail.
    ''' </summary>
    Private Sub frmPPANWiseLedger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Ledger of PPAN " & pPPAN
        TextBox2.Text = pPPAN
        TextBox3.Text = pName
        TextBox4.Text = pDOJ
        TextBox5.Text = pPRAN
        Try
            Using con As New SqlClient.SqlConnection(ServerAdd)
                ' With As New, each name in the list gets its own DataSet, and each name on the
                ' next line gets its own adapter. The two results never share a table.
                Dim edpData, uploadedData As New DataSet
                Dim edpAdapter, uploadedAdapter As New SqlClient.SqlDataAdapter
                Dim edpCmd, uploadedCmd As SqlClient.SqlCommand
                ' One open connection serves both procedures, run one after the other.
                con.Open()
                ' The same two procedures as Employees Detail at a Glance: rows entered, then rows
                ' uploaded.
                edpCmd = New SqlClient.SqlCommand("spPPANWisedatafromNPSTable", con)
                edpCmd.CommandType = CommandType.StoredProcedure
                edpCmd.Parameters.Add(New SqlClient.SqlParameter("@PPAN", pPPAN))
                edpAdapter.SelectCommand = edpCmd
                edpAdapter.Fill(edpData)
                GListBox.DataSource = edpData.Tables(0)
                GListBox.AutoResizeColumns()
                ' A PPAN with no rows still gives an empty table, so this reads "Total 0 Rows
                ' Found" and the totals come out as 0.
                Label6.Text = "Total " & CStr(edpData.Tables(0).Rows.Count) & " Rows Found"
                ' Totals looks the column up by name, and the two procedures spell it differently.
                ' A misspelt name throws on the first row, the Catch reports it, and the second
                ' grid stays unfilled.
                Label7.Text = Totals(edpData.Tables(0), "Subcriber Contribution")
                uploadedCmd = New SqlClient.SqlCommand("spPPANWisedatafromNSDLUploadTable", con)
                uploadedCmd.CommandType = CommandType.StoredProcedure
                uploadedCmd.Parameters.Add(New SqlClient.SqlParameter("@PPAN", pPPAN))
                uploadedAdapter.SelectCommand = uploadedCmd
                uploadedAdapter.Fill(uploadedData)
                DataGridView1.DataSource = uploadedData.Tables(0)
                DataGridView1.AutoResizeColumns()
                Label8.Text = "Total " & CStr(uploadedData.Tables(0).Rows.Count) & " Rows Found"
                Label9.Text = Totals(uploadedData.Tables(0), "Subscriber Contribution")
                con.Close()
            End Using
        Catch ex As Exception
            ' Anything already bound to a grid before the failure stays shown.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The EC, GC and total line of Employees Detail at a Glance; the two procedures spell the
    ''' subscriber's column differently.
    ''' </summary>
    Private Function Totals(ByVal dt As DataTable, ByVal ecColumn As String) As String
        ' Both sums start at 0. A NULL cell is skipped rather than counted, so missing amounts
        ' never make the total fail.
        Dim rw As DataRow, gc, ec As Decimal
        For Each rw In dt.Rows
            If Not IsDBNull(rw(ecColumn)) Then ec = ec + rw(ecColumn)
            If Not IsDBNull(rw("Govt. Contribution")) Then gc = gc + rw("Govt. Contribution")
        Next
        ' For EC cells 500 and NULL and GC cells 500 and 700, ec is 500 and gc is 1200, giving
        ' "EC-` 500", ten spaces, "GC-` 1200", ten spaces, "TOTAL ` 1700".
        Return "EC-` " & CStr(ec) & Space(10) & "GC-` " & CStr(gc) & Space(10) & "TOTAL ` " & Val(ec + gc)
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        ' The file title is built from TextBox2, which Load filled from pPPAN.
        ExporttoExcel(GListBox, " PPAN " + TextBox2.Text + " EDP Data Details")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        ExporttoExcel(DataGridView1, " PPAN " + TextBox2.Text + " Uploaded Data Details")
        Me.Cursor = Cursors.Default
    End Sub
End Class
