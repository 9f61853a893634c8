' On load, the form prompts for a year and month, then loads that period's NPS contribution rows
' beside the employee details on record and the NSDL PRAN, and shows them in a grid with a row
' count. The button sends the grid to Excel.
Imports System
Imports System.Data
Imports System.Data.SqlClient

Public Class frmComparerecordmonthlybasis

    Private Sub frmComparerecordmonthlybasis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The right outer joins keep every NPS row for the period even when EmpDetail or
        ' allEMPDETAIL has no match, so those columns come back null; ordering by recorded PPAN
        ' groups such unmatched rows together.
        Dim str As String = ("SELECT     EmpDetail.Emp_Name AS [Name as Recorded], NPS.EmpName AS [Name As EDP], EmpDetail.[NPS Number] AS [PPAN as Recorded],  NPS.NpsNumber AS [PPAN as EDP], EmpDetail.PRAN AS [PRAN as Recorded], allEMPDETAIL.PRAN AS [PRAN as NSDL], NPS.Pay AS Basic, NPS.amt AS EC, NPS.BillUnit " & _
                             " FROM         allEMPDETAIL RIGHT OUTER JOIN" & _
                             "  EmpDetail ON allEMPDETAIL.[NPS Number] = EmpDetail.[NPS Number] RIGHT OUTER JOIN " & _
                             "  NPS ON EmpDetail.[NPS Number] = NPS.NpsNumber " & _
                             "WHERE     (NPS.PYear = @year) AND (NPS.PMonth = @month) " & _
                             "ORDER BY [PPAN as Recorded] ")
        Dim yr As String = InputBox("Enter Year")
        Dim mnt As String
        ' A cancelled or blank prompt exits before any connection opens, leaving the grid empty.
        If yr = "" Then
            Exit Sub
        End If

        mnt = InputBox("Enter Month")
        If mnt = "" Then
            Exit Sub
        End If

        Using cn As New SqlConnection(ServerAdd)
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter
            cn.Open()
            Dim cmd As New SqlCommand(str, cn)
            ' Year and month go in as parameters, not pasted into the SQL text.
            cmd.Parameters.Add(New SqlParameter("@year", yr))
            cmd.Parameters.Add(New SqlParameter("@month", mnt))
            cmd.CommandType = CommandType.Text
            da.SelectCommand = cmd
            da.Fill(ds)
            Me.GListBox.DataSource = ds.Tables(0)
            Me.GListBox.AutoResizeColumns()
            Me.TextBox1.Text = "Total No Of Records are " & ds.Tables(0).Rows.Count
        End Using
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The wait cursor shows while the export runs.
        Me.Cursor = Cursors.WaitCursor
        ExporttoExcel(GListBox, Me.Text)
        Me.Cursor = Cursors.Default
    End Sub
End Class
