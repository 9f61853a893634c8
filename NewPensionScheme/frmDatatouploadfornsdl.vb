' Loads one month's balance rows for the PAO in pPAO into the grid, then lets the user print them,
' export them to Excel, or record them as uploaded. Year and month come from the date picker into
' the shared pYear and pMonth, and each button opens its own connection from ServerAdd. Button1
' must run first: Report and Save are revealed only when its duplicate check returns zero. Save
' reads back from the grid, so whatever Button1 loaded is what gets written.
Imports System.Data.SqlClient
Public Class frmDatatouploadfornsdl

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' Only the month and year of the picked day are used, so any day in month 3 gives
            ' pMonth 3.
            pYear = Year(dtp.Value)
            pMonth = Month(dtp.Value)
            Using conection As New SqlConnection(ServerAdd)
                conection.Open()
                ' The check gets the grid to work on. Any count of 1 or more stops here, before
                ' the monthly procedure runs, so Show Report and Save stay hidden and the grid
                ' keeps what the check left in it.
                Dim r As Integer = CheckMorethenOneRecord(GListBox, pMonth, pYear)
                TextBox1.Text = r
                If r >= 1 Then
                    GListBox.AutoResizeColumns()
                    MsgBox("Correct Dual Month Entry")
                    Button2.Visible = False
                    Button3.Visible = False
                    Exit Sub
                End If

                Dim ds As New DataSet
                Dim da As New SqlDataAdapter
                Dim sqlcmd As New SqlCommand("spMonthlyBalaceProc", conection)
                sqlcmd.CommandType = CommandType.StoredProcedure
                ' Year, month and PAO are sent as text-typed parameters even though pYear and
                ' pMonth hold numbers.
                sqlcmd.Parameters.Add("@YEAR", SqlDbType.Text).Value = pYear
                sqlcmd.Parameters.Add("@MONTH", SqlDbType.Text).Value = pMonth
                sqlcmd.Parameters.Add("@pao", SqlDbType.Text).Value = pPAO

                da.SelectCommand = sqlcmd
                da.Fill(ds)
                ' Only the first result set of the procedure is bound; any further tables in the
                ' DataSet are ignored.
                GListBox.DataSource = ds.Tables(0)
                TextBox1.Text = "Total No Of Records are " & ds.Tables(0).Rows.Count


                Button2.Visible = True
                Button3.Visible = True

                GListBox.AutoResizeColumns()
                conection.Close()


            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' The rows are fetched again instead of read from the grid, so if the picker changed after
    ''' Button1 the report shows the newly picked month, not the grid's rows.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Cursor = Cursors.WaitCursor
            pYear = Year(dtp.Value)
            pMonth = Month(dtp.Value)
            Using conection As New SqlConnection(ServerAdd)
                Dim ds As New DataSet
                Dim da As New SqlDataAdapter


                conection.Open()
                Dim sqlcmd As New SqlCommand("spMonthlyBalaceProc", conection)
                sqlcmd.CommandType = CommandType.StoredProcedure
                sqlcmd.Parameters.Add("@YEAR", SqlDbType.Text).Value = pYear
                sqlcmd.Parameters.Add("@MONTH", SqlDbType.Text).Value = pMonth
                sqlcmd.Parameters.Add("@pao", SqlDbType.Text).Value = pPAO

                da.SelectCommand = sqlcmd
                da.Fill(ds)

                ' The Uploaddata report is bound to the fresh table, set to A4 portrait, and shown
                ' in a new frmrepo window without blocking this form.
                Dim rpt As New Uploaddata
                rpt.SetDataSource(ds.Tables(0))
                rpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                rpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait


                Dim f As New frmrepo
                f.CrystalReportViewer3.ReportSource = Nothing
                f.CrystalReportViewer3.ReportSource = rpt
                f.Show()

                conection.Close()
                Me.Cursor = Cursors.Default
            End Using
         
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Default
        End Try
 
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            ' Answering No leaves before the wait cursor is set, so nothing needs restoring.
            Dim answer As MsgBoxResult = MsgBox("Are You Sure That Data Has Been Uploaded to NSDL Site", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical)
            If answer = vbNo Then Exit Sub
            Cursor = Cursors.WaitCursor


            Using conection As New SqlConnection(ServerAdd)
                conection.Open()
                ' Each grid row becomes one stored-procedure call on a single open connection. If
                ' a call fails partway, the earlier rows stay written, later rows are not sent,
                ' and the grid stays loaded.
                For i As Integer = 0 To GListBox.Rows.Count - 1
                    Dim row As DataGridViewRow = GListBox.Rows(i)
                    Dim ddocell As DataGridViewCell = row.Cells(0)
                    Dim pranCell As DataGridViewCell = row.Cells(1)
                    Dim eaccCell As DataGridViewCell = row.Cells(2)
                    Dim SAmtCell As DataGridViewCell = row.Cells(3)
                    Dim gamtcell As DataGridViewCell = row.Cells(4)
                    ' Cells are read by fixed position (0 to 4, 6 and 9 to 12), so the column
                    ' order returned by spMonthlyBalaceProc must not change. Month and year are
                    ' taken from each row, not from the picker.
                    Dim mcell As DataGridViewCell = row.Cells(11)
                    Dim yearcell As DataGridViewCell = row.Cells(6)
                    Dim statuscell As DataGridViewCell = row.Cells(10)
                    Dim remcell As DataGridViewCell = row.Cells(9)
                    Dim ppancell As DataGridViewCell = row.Cells(12)

                    Dim sqlcmd As New SqlCommand("spInsertUplodeddataAll", conection)
                    sqlcmd.CommandType = CommandType.StoredProcedure
                    sqlcmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@YEAR", yearcell.Value))
                    sqlcmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MONTH", mcell.Value))
                    sqlcmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ddo", ddocell.Value))
                    sqlcmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@emp", eaccCell.Value))
                    sqlcmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@pran", pranCell.Value))

                    sqlcmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PPAN", ppancell.Value))
                    sqlcmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@samt", SAmtCell.Value))

                    sqlcmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@gamt", gamtcell.Value))
                    sqlcmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status", statuscell.Value))
                    sqlcmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@rem", remcell.Value))

                    ' Now is evaluated on each pass, so the upload stamp can differ slightly
                    ' between rows of one save.
                    sqlcmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UD", Now))
                    sqlcmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@pao", pPAO))
                    sqlcmd.ExecuteNonQuery()

                Next
                conection.Close()
            End Using
            MsgBox("Data Saved Successfully")
            ' After the grid is cleared, another Save click loops over zero rows and writes
            ' nothing.
            GListBox.DataSource = Nothing
            TextBox1.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The cursor is reset after the Try, so it is restored on both success and failure.
        Me.Cursor = Cursors.Default


    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            Cursor = Cursors.WaitCursor
            ' The grid is exported exactly as it is shown, with the form's caption passed along
            ' with it.
            ExporttoExcel(GListBox, Me.Text)
            Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message)
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub dtp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp.ValueChanged

    End Sub

    Private Sub frmDatatouploadfornsdl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub
End Class
