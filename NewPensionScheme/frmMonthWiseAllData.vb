' Shows in a grid every row the stored procedure returns for the month and year held in pMonth and
' pYear, with a row count below it. RowEnter records the current row in r. A double-click copies
' that row's columns 0, 1, 9 and 10 into pPPAN, pName, pPRAN and pDOJ before opening the ledger
' form, so those values are set before it shows. Selection changes update a sum label, and a
' button exports the grid.
Imports System.Data
Imports System.Data.SqlClient

Public Class frmMonthWiseAllData
    

    ''' <summary>
    ''' Index of the row last entered in the grid, set by RowEnter and read by the double-click
    ''' handler.
    ''' </summary>
    Private r As Integer
    Private Sub frmMonthWiseAllData_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' The title is set before the query runs, and the export later uses it as its heading.
            Me.Text = "Record fos the Month of " & MonthName(pMonth) & " " & pYear
            Using cn As New SqlConnection(ServerAdd)
                Dim ds As New DataSet
                Dim sda As New SqlDataAdapter
                Dim cmd As SqlCommand

                cn.Open() ' first open the connection

                cmd = New SqlCommand("spAllrecordMonthBasis", cn) ' these three line is for to run the stored procedure
                cmd.CommandType = CommandType.StoredProcedure

                cmd.Parameters.Add(New SqlParameter("@YEAR", pYear))
                cmd.Parameters.Add(New SqlParameter("@MONTH", pMonth))
                sda.SelectCommand = cmd

                ' The first result set lands in Tables(0), and any failure is reported in a
                ' message box.
                sda.Fill(ds)
                GListBox.DataSource = ds.Tables(0)
                GListBox.AutoResizeColumns()
                TextBox1.Text = "Total No Of Records are " & ds.Tables(0).Rows.Count
                cn.Close()
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub GListBox_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.CellContentClick

    End Sub
    Private Sub GListBox_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.CellContentDoubleClick
        Dim row As DataGridViewRow = Me.GListBox.Rows(r)
        Dim celPPAN As DataGridViewCell = row.Cells(0)
        Dim celName As DataGridViewCell = row.Cells(1)
        Dim celPRAN As DataGridViewCell = row.Cells(9)
        Dim celDOJ As DataGridViewCell = row.Cells(10)

        pPPAN = celPPAN.Value
        ' A DBNull cell gives "" from ToString, so a blank name is stored as "N/A".
        If GListBox.Rows(r).Cells(1).Value.ToString = "" Then
            pName = "N/A"
        Else
            pName = celName.Value
        End If


        If GListBox.Rows(r).Cells(9).Value.ToString = "" Then ' pran null if then
            pPRAN = "N/A"
        Else
            pPRAN = celPRAN.Value
        End If

        If GListBox.Rows(r).Cells(10).Value.ToString = "" Then
            pDOJ = "N/A"
        Else
            pDOJ = celDOJ.Value
        End If

        Dim frmPPANWiseLedger1 As New frmPPANWiseLedger
        frmPPANWiseLedger1.Show()
    End Sub
    Private Sub GListBox_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.RowEnter
        r = e.RowIndex
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The wait cursor stays on only while the export runs.
        Me.Cursor = Cursors.WaitCursor
        ExporttoExcel(GListBox, Me.Text)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
       
    End Sub

    Private Sub GListBox_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GListBox.SelectionChanged
        Dim sum As String = SumofDataGridCell(GListBox)
        ' Val reads the leading number, so "1234.5" shows as "1,234.50", and text with no leading
        ' number shows as "0.00".
        Label3.Text = Val(sum).ToString("#,##0.00")
    End Sub

  
End Class
