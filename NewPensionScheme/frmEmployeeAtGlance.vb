''' <summary>
''' Looks up an employee's pension records by NPS Number, employee name or PRAN, with radio buttons
''' choosing the mode. Each mode's handler fills and enables its own combo box from a stored
''' procedure and disables that combo when another mode is picked. Picking an NPS Number loads two
''' grids: GListBox and DataGridView4. Picking a PRAN reloads only GListBox. The grids' Paint
''' handlers keep row counts and contribution totals in labels. Buttons write a remark or audit
''' status for the current NPS Number, export either grid, or open a search window. Every database
''' call opens its own connection from ServerAdd.
''' </summary>
Public Class frmEmployeeAtGlance

    ''' <summary>
    ''' Checking one radio button in the group unchecks the others, so this runs on both changes;
    ''' the Else branch disables ComboBox1 when another mode is chosen.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Try
            If RadioButton1.Checked = True Then
                Label9.Visible = True
                Using con As New SqlClient.SqlConnection(ServerAdd)
                    Dim ds As New DataSet
                    Dim da As New SqlClient.SqlDataAdapter
                    Dim cmd As SqlClient.SqlCommand
                    con.Open()
                    cmd = New SqlClient.SqlCommand("spPPANLIST", con)
                    cmd.CommandType = CommandType.StoredProcedure
                    da.SelectCommand = cmd
                    da.Fill(ds)
                    ' DisplayMember is set before DataSource, so ComboBox1.Text already holds the
                    ' NPS Number when binding makes the first row current and
                    ' ComboBox1_SelectedIndexChanged sends that text as @PPAN.
                    ComboBox1.DisplayMember = "NPS Number"
                    ComboBox1.DataSource = ds.Tables(0)
                    con.Close()
                End Using
                ComboBox1.Enabled = True
            Else
                ComboBox1.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Name mode hides TextBox1, Button2 and Button3, which act on ComboBox1's NPS Number;
    ''' RadioButton1's handler turns only Label9 back on.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Try
            If RadioButton2.Checked = True Then
                Label9.Visible = False
                TextBox1.Visible = False
                Button2.Visible = False
                Button3.Visible = False
                Using con As New SqlClient.SqlConnection(ServerAdd)
                    Dim ds As New DataSet
                    Dim da As New SqlClient.SqlDataAdapter
                    Dim cmd As SqlClient.SqlCommand
                    con.Open()
                    cmd = New SqlClient.SqlCommand("spEmployeeNameList", con)
                    cmd.CommandType = CommandType.StoredProcedure
                    da.SelectCommand = cmd
                    da.Fill(ds)
                    ' ComboBox2 has no selection handler in this class, so binding here only fills
                    ' the list and setting DisplayMember afterwards changes nothing else.
                    ComboBox2.DataSource = ds.Tables(0)
                    ComboBox2.DisplayMember = "emp_name"
                    con.Close()
                End Using
                ComboBox2.Enabled = True
            Else
                ComboBox2.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Try
            If RadioButton3.Checked = True Then
                Label9.Visible = False
                TextBox1.Visible = False
                Button2.Visible = False
                Button3.Visible = False
                Using con As New SqlClient.SqlConnection(ServerAdd)
                    Dim ds As New DataSet
                    Dim da As New SqlClient.SqlDataAdapter
                    Dim cmd As SqlClient.SqlCommand
                    con.Open()
                    cmd = New SqlClient.SqlCommand("spPRANList", con)
                    cmd.CommandType = CommandType.StoredProcedure
                    da.SelectCommand = cmd
                    da.Fill(ds)
                    ' Same ordering as ComboBox1, so ComboBox3.Text is the PRAN by the time
                    ' ComboBox3_SelectedIndexChanged reads it.
                    ComboBox3.DisplayMember = "PRAN"
                    ComboBox3.DataSource = ds.Tables(0)
                    con.Close()
                End Using
                ComboBox3.Enabled = True
            Else
                ComboBox3.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If RadioButton1.Checked = True Then
        End If
        If RadioButton2.Checked = True Then
        End If
        If RadioButton3.Checked = True Then
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Dim answer As MsgBoxResult
            ' Answering No sends nothing to the server.
            answer = MsgBox("Are You Sure to Update ", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If answer = vbYes Then
                Using con As New SqlClient.SqlConnection(ServerAdd)
                    con.Open()
                    ' The update runs inside a named transaction in the SQL text and touches every
                    ' EmpDetail row with that NPS Number; an empty TextBox1 writes an empty
                    ' remark.
                    Dim cmd As New SqlClient.SqlCommand("begin tran t1 UPDATE    EmpDetail SET  Remark = @Remark WHERE     ([NPS Number] = @PPAN) commit tran t1", con)
                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@ppan", ComboBox1.Text))
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@remark", TextBox1.Text))
                    cmd.ExecuteNonQuery()
                    ' This message follows any ExecuteNonQuery that returns without error,
                    ' including one that matched no row.
                    MsgBox("Data Update SuccessFully", MsgBoxStyle.Information)
                    con.Close()
                End Using
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            Dim answer As MsgBoxResult
            answer = MsgBox("Are You Sure to Audit has been Complete ", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If answer = vbYes Then
                Using con As New SqlClient.SqlConnection(ServerAdd)
                    con.Open()
                    ' Marks the audit as done by setting cur_stat to the string "1" on every row
                    ' with the selected NPS Number.
                    Dim cmd As New SqlClient.SqlCommand("begin tran t1 UPDATE    EmpDetail SET  cur_stat = @Status WHERE     ([NPS Number] = @PPAN) commit tran t1", con)
                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@ppan", ComboBox1.Text))
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@status", "1"))
                    cmd.ExecuteNonQuery()
                    MsgBox("Data Set  Update SuccessFully", MsgBoxStyle.Information)
                    con.Close()
                End Using
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles ComboBox1.KeyPress
        'Allowing User to Enter Numeric and Some controls keys 
        If e.KeyChar <> ControlChars.Cr AndAlso e.KeyChar <> ControlChars.Back AndAlso Not IsNumeric(e.KeyChar) Then
            ' This filters keys only, not pasted text.
            e.Handled = True
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' A failure shows its message. If the second procedure fails, GListBox shows the new
        ' account while DataGridView4 still shows the previous one.
        Try

            ' Both procedures run one after another on this single open connection, each filling
            ' its own DataSet.
            Using con As New SqlClient.SqlConnection(ServerAdd)
                Dim edpAdapter, uploadedAdapter As New SqlClient.SqlDataAdapter
                Dim edpCmd, uploadedCmd As SqlClient.SqlCommand
                Dim edpData, uploadedData As New DataSet
                con.Open()
                edpCmd = New SqlClient.SqlCommand("spPPANWisedatafromNPSTable", con)
                edpCmd.CommandType = CommandType.StoredProcedure
                edpCmd.Parameters.Add(New SqlClient.SqlParameter("@PPAN", ComboBox1.Text))
                edpAdapter.SelectCommand = edpCmd
                edpAdapter.Fill(edpData)
                ' Only the first result set is shown; any further tables the procedure returns are
                ' ignored.
                GListBox.DataSource = edpData.Tables(0)
                GListBox.AutoResizeColumns()
                uploadedCmd = New SqlClient.SqlCommand("spPPANWisedatafromNSDLUploadTable", con)
                uploadedCmd.CommandType = CommandType.StoredProcedure
                uploadedCmd.Parameters.Add(New SqlClient.SqlParameter("@PPAN", ComboBox1.Text))
                uploadedAdapter.SelectCommand = uploadedCmd
                uploadedAdapter.Fill(uploadedData)
                DataGridView4.DataSource = uploadedData.Tables(0)
                DataGridView4.AutoResizeColumns()
                con.Close()
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same key filter as ComboBox1: Enter and Backspace pass, and any other key that IsNumeric
    ''' rejects is swallowed by setting Handled.
    ''' </summary>
    Private Sub ComboBox3_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles ComboBox3.KeyPress
        If e.KeyChar <> ControlChars.Cr AndAlso e.KeyChar <> ControlChars.Back AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Try
            Using con As New SqlClient.SqlConnection(ServerAdd)
                Dim ds As New DataSet
                Dim da As New SqlClient.SqlDataAdapter
                Dim cmd As SqlClient.SqlCommand
                con.Open()
                ' Label11 holds the EC/GC totals from GListBox_Paint; with it hidden, PRAN results
                ' show no totals line even though painting still rewrites its text.
                Label11.Visible = False
                cmd = New SqlClient.SqlCommand("spPRANWisedatafromNPSTABLE", con)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add(New SqlClient.SqlParameter("@PRAN", ComboBox3.Text))
                da.SelectCommand = cmd
                da.Fill(ds)
                ' Only GListBox is rebound, so DataGridView4 keeps whatever the last NPS Number
                ' selection loaded.
                GListBox.DataSource = ds.Tables(0)
                GListBox.AutoResizeColumns()
                ' GListBox_Paint writes Label5 from the grid's own row count on the next repaint,
                ' so this text lasts only until then.
                Label5.Text = "Total No Of Records are " & ds.Tables(0).Rows.Count
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' As an owned form it shows modelessly, stays above this form and is minimized or closed
        ' along with it.
        Dim f As New frmSearchSummery
        Me.AddOwnedForm(f)
        f.Show()
    End Sub

    Private Sub frmEmployeeAtGlance_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        RadioButton1.Enabled = True
        ' Setting Checked raises RadioButton1_CheckedChanged, so the NPS Number list loads and its
        ' first entry is shown as soon as the form opens.
        RadioButton1.Checked = True
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        Me.Cursor = Cursors.WaitCursor
        ' The title comes from ComboBox1.Text whatever mode filled GListBox; for example, "12345"
        ' gives " PPAN 12345 EDP Data Details".
        ExporttoExcel(GListBox, " PPAN " + ComboBox1.Text + " EDP Data Details")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        Me.Cursor = Cursors.WaitCursor
        ' Same title pattern as the GListBox export, ending in "Uploaded Data Details" instead.
        ExporttoExcel(DataGridView4, " PPAN " + ComboBox1.Text + " Uploaded Data Details")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Button7_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Button8_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GListBox_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.CellContentClick

    End Sub

    Private Sub GListBox_CellStyleContentChanged(ByVal sender As Object, ByVal e As DataGridViewCellStyleContentChangedEventArgs) Handles GListBox.CellStyleContentChanged

    End Sub
    Private Sub GListBox_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GListBox.Paint
        ' Totals are rebuilt from scratch on every repaint by scanning all rows; the Decimal
        ' accumulators start at 0, so an empty grid shows zeros.
        Dim rp As DataGridViewRow, gc, ec As Decimal
        Label5.Text = "Total " & CStr(GListBox.Rows.Count) & " Rows Found"
        For Each rp In GListBox.Rows
            ' Cells are looked up by exact column name, so the headings GListBox is bound to must
            ' match these strings; a missing column makes the lookup throw.
            ec = ec + rp.Cells("Subcriber Contribution").Value
            gc = gc + rp.Cells("Govt. Contribution").Value
        Next
        ' With ec 1500 and gc 1400 the label reads "EC-` 1500", ten spaces, "GC-` 1400", ten
        ' spaces, "TOTAL ` 2900"; Val turns the Decimal sum into a Double for display.
        Label11.Text = "EC-` " & CStr(ec) & Space(10) & "GC-` " & CStr(gc) & Space(10) & "TOTAL ` " & Val(ec + gc)

    End Sub
    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub
    Private Sub DataGridView1_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)

    End Sub
    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub DataGridView2_CellContextMenuStripNeeded(ByVal sender As Object, ByVal e As DataGridViewCellContextMenuStripNeededEventArgs)

    End Sub
    Private Sub DataGridView2_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)

    End Sub

    Private Sub DataGridView4_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView4.CellContentClick

    End Sub

    Private Sub DataGridView4_CellMouseEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView4.CellMouseEnter

    End Sub
    Private Sub DataGridView4_GridColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView4.GridColorChanged

    End Sub

    ''' <summary>
    ''' Same rules as GListBox_Paint. Column names must match what spPPANWisedatafromNSDLUploadTable
    ''' returns.
    ''' </summary>
    Private Sub DataGridView4_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles DataGridView4.Paint
        Dim rp As DataGridViewRow, gc, ec As Decimal
        ' Label15 and Label14 are this grid's count and totals, kept apart from GListBox's Label5
        ' and Label11.
        Label15.Text = "Total " & CStr(DataGridView4.Rows.Count) & " Rows Found"
        For Each rp In DataGridView4.Rows
            ' Unlike GListBox_Paint, this reads the column spelled "Subscriber Contribution"; each
            ' grid uses the name its own data source returns.
            ec = ec + rp.Cells("Subscriber Contribution").Value
            gc = gc + rp.Cells("Govt. Contribution").Value
        Next
        Label14.Text = "EC-` " & CStr(ec) & Space(10) & "GC-` " & CStr(gc) & Space(10) & "TOTAL ` " & Val(ec + gc)
    End Sub
    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Label17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub DataGridView3_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub DataGridView3_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)

    End Sub

    Private Sub Label19_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub Label19_HandleDestroyed(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub Label19_LocationChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub Label19_TextChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

End Class
