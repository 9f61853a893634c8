' The form lists NPS contribution totals per NPS number, joined to employee details held under the
' same NPS number. The load handler fills the grid with the grouped result, ordered by employee
' name, and pre-selects the first sort option. The button runs the same query, ordered by the
' chosen option, and passes the rows to a Crystal report shown in a separate viewer form. Each
' handler opens its own connection from ServerAdd.
Imports System.Data.SqlClient

Public Class frmlistofedpandnsdl

    Private Sub frmlistofedpandnsdl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Using Connection As New SqlConnection(ServerAdd())
            Dim ds As New DataSet
            Dim sd As New SqlDataAdapter
            Connection.Open()

            ' The LEFT OUTER JOIN keeps NPS numbers that have no allEMPDETAIL row, so their PRAN
            ' and NSDL name come back null. Each group counts its NPS rows as [No of Months] and
            ' sums amt. For example, three rows of 500 for one number give 3 and 1500.
            Dim scmd As New SqlCommand("SELECT     COUNT(*) AS [No of Months], NPS.NpsNumber, NPS.EmpName, NPS.BillUnit, SUM(NPS.amt) AS [Total Amount from EMP], allEMPDETAIL.PRAN, " & _
                                                        "allEMPDETAIL.emp_name AS [Emp Name at NSDL Site] " & _
                                                        "FROM         NPS LEFT OUTER JOIN allEMPDETAIL ON NPS.NpsNumber = allEMPDETAIL.[NPS Number] " & _
                                                        "GROUP BY NPS.NpsNumber, NPS.EmpName, NPS.BillUnit, allEMPDETAIL.PRAN, allEMPDETAIL.emp_name " & _
                                                        "ORDER BY NPS.EmpName", Connection)

            scmd.CommandType = CommandType.Text

            sd.SelectCommand = scmd
            sd.Fill(ds)

            ' The single SELECT fills only the first table of the DataSet.
            GListBox.DataSource = ds.Tables(0)
            GListBox.AutoResizeColumns()
            TextBox1.Text = "Total No Of Records are " & ds.Tables(0).Rows.Count
            ' With RadioButton1 pre-checked, the button sorts by NPS number unless the user picks
            ' another option, even though the grid itself is ordered by name.
            RadioButton1.Checked = True

        End Using
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim sortKey As String
        ' The sort key is concatenated into ORDER BY, so it must only ever take one of these fixed
        ' values.
        If RadioButton1.Checked = True Then
            sortKey = "nps.npsnumber"
        ElseIf RadioButton2.Checked = True Then
            sortKey = "allempdetail.pran"
        ElseIf RadioButton3.Checked = True Then
            sortKey = "nps.empname"
        ElseIf RadioButton4.Checked = True Then
            sortKey = "nps.billunit"
        ElseIf RadioButton5.Checked = True Then
            ' ORDER BY can use the column alias directly, because SQL Server resolves SELECT
            ' aliases there.
            sortKey = " [Total Amount from EMP]"
        ElseIf RadioButton6.Checked = True Then
            sortKey = " allempdetail.emp_name"
        Else
            ' This is reached only when none of the six options is checked.
            MsgBox("Select Report Type")
            Exit Sub
        End If
        ' The connection is created outside the Try and disposed in Finally, so it is released
        ' even if Fill or the report setup throws.
        Dim Connection As New SqlConnection(ServerAdd())
        Try

            Dim ds As New DataSet
            Dim sd As New SqlDataAdapter

            Connection.Open()

            Dim scmd As New SqlCommand("SELECT     COUNT(*) AS [No of Months], NPS.NpsNumber, NPS.EmpName, NPS.BillUnit, SUM(NPS.amt) AS [Total Amount from EMP], allEMPDETAIL.PRAN, " & _
                                                        "allEMPDETAIL.emp_name AS [Emp Name at NSDL Site] " & _
                                                        "FROM         NPS LEFT OUTER JOIN allEMPDETAIL ON NPS.NpsNumber = allEMPDETAIL.[NPS Number] " & _
                                                        "GROUP BY NPS.NpsNumber, NPS.EmpName, NPS.BillUnit, allEMPDETAIL.PRAN, allEMPDETAIL.emp_name " & _
                                                        "ORDER BY " & sortKey, Connection)
            scmd.CommandType = CommandType.Text

            sd.SelectCommand = scmd
            sd.Fill(ds)

            Dim cr As New ListofEDPNSDL
            ' The report reads its rows from this table, already sorted by the chosen key.
            cr.SetDataSource(ds.Tables(0))
            cr.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            cr.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait

            Dim frm As New frmrepo
            frm.CrystalReportViewer3.ReportSource = Nothing
            frm.CrystalReportViewer3.ReportSource = cr
            frm.Show()
        Finally
            If Connection IsNot Nothing Then Connection.Dispose()

        End Try

    End Sub
End Class
