' Lists the records uploaded for the month and year in pMonth and pYear, loaded from a stored
' procedure into the grid along with a record count. RowEnter keeps the current row index, and a
' double-click uses it to copy that row's first three cells into pPPAN, pName and pPRAN. It then
' looks up pDOJ, pStatus and pRemark before opening frmPPANWiseLedger. The button exports the grid
' under the window title.
Imports System.Data.SqlClient
Public Class frmmonthwiseuploadedlist

    ''' <summary>
    ''' Load Monthwise Data
    ''' </summary>

    Private Sub frmmonthwiseuploadedlist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The same title is passed to ExporttoExcel in Button1_Click as the export title.
            Me.Text = "Uploaded Data for the Month of " & MonthName(pMonth) & " " & pYear

            Using con As New SqlConnection(ServerAdd)
                Dim ds As New DataSet
                Dim da As New SqlDataAdapter
                con.Open()

                Dim cmd As New SqlCommand("spUplodedDatamonthwise", con)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add(New SqlParameter("@YEAR", pYear))
                cmd.Parameters.Add(New SqlParameter("@MONTH", pMonth))
                da.SelectCommand = cmd
                da.Fill(ds)
                ' Only the first result set is bound; if the procedure returns none, Tables(0)
                ' throws and the error goes to the message box.
                GListBox.DataSource = ds.Tables(0)
                GListBox.AutoResizeColumns()
                TextBox1.Text = "Total No Of Records are " & ds.Tables(0).Rows.Count
                con.Close()

            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Index of the row last entered, set by GListBox_RowEnter and read on double-click instead of
    ''' the event's own row index.
    ''' </summary>
    Dim r As Integer
    Private Sub GListBox_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.CellContentDoubleClick
        Try
            Dim rw1 As DataGridViewRow = GListBox.Rows(r)
            Dim C_ppan As DataGridViewCell = rw1.Cells(0)
            Dim C_name As DataGridViewCell = rw1.Cells(1)
            Dim C_pran As DataGridViewCell = rw1.Cells(2)
            pPPAN = C_ppan.Value
            pName = C_name.Value
            pPRAN = C_pran.Value
            Using con As New SqlConnection(ServerAdd)
                Dim ds As New DataSet
                Dim da As New SqlDataAdapter
                con.Open()

                Dim cmd As New SqlCommand("spPPANwiseDATASHOW", con)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add(New SqlParameter("@PPAN", pPPAN))
                da.SelectCommand = cmd
                da.Fill(ds)
                ' Columns of the first result row are read by position: 2 into pDOJ, 0 into
                ' pStatus and 1 into pRemark. With no rows this throws, so the ledger form is not
                ' opened.
                pDOJ = ds.Tables(0).Rows(0).Item(2)
                pStatus = ds.Tables(0).Rows(0).Item(0)
                pRemark = ds.Tables(0).Rows(0).Item(1)
                con.Close()

            End Using

            Dim f As New frmPPANWiseLedger()
            f.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub GListBox_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.RowEnter
        r = e.RowIndex
    End Sub


    Private Sub GListBox_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.CellContentClick

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        ExporttoExcel(GListBox, Me.Text)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GListBox_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GListBox.SelectionChanged
        ' Val gives 0 when the sum text doesn't start with a number; a sum of 1234.5 shows as
        ' 1,234.50.
        Label3.Text = Val(SumofDataGridCell(GListBox)).ToString("#,##0.00")
    End Sub
End Class
