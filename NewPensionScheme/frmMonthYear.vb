' Imports one month of pension deduction data from a pipe-separated text file into SQL Server when
' the user confirms a month. The flow runs through one click handler, and only when the shared
' CallFromIPASImport flag is set. It loads the file into the npsreporttemp staging table, copies
' the rows into NpsReport tagged with the month, year and PAO, and derives NPS and EmpDetail rows
' from them. It refuses a month that already has NpsReport rows. All writes share one transaction
' on a single connection.
Imports System.Data.SqlClient
Public Class frmMonthYear

    ''' <summary>
    ''' Every step reads the month and year from DateTimePicker1 and the PAO from the shared pPAO,
    ''' so the same period and PAO are stamped on all inserted rows.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' When the flag is not set the click does nothing. Only the two lines after the Using
        ' block reset it; the early Exit Sub paths leave it set, so the button can be pressed
        ' again.
        If CallFromIPASImport = True Then
            Try
                Using conn As New SqlConnection(ServerAdd)
                    Dim tDataSet As New DataSet
                    Dim tDataAdapter As New SqlClient.SqlDataAdapter
                    Dim Result As Integer
                    Dim sqlQuery As String
                    Dim sqlQuery1 As String
                    Dim InsertCommand As SqlClient.SqlCommand
                    Dim pPathName As String
                    Dim reportYear As String
                    Dim reportMonth As Integer
                    Dim reportFinYear As String
                    Dim UpdateCommand As SqlClient.SqlCommand
                    Dim UpdateCommand1 As SqlClient.SqlCommand
                    Dim UpdateCommand2 As SqlClient.SqlCommand
                    Dim tran As SqlTransaction
                    conn.Open()
                    reportMonth = DateTimePicker1.Value.Month
                    ' reportYear is a String but is still added to numerically below, so a year of
                    ' 2024 yields 2025 for reportYear + 1.
                    reportYear = DateTimePicker1.Value.Year
                    ' The financial year runs April to March. March 2024 gives "2023-2024", and
                    ' April 2024 gives "2024-2025".
                    If reportMonth >= 4 And reportMonth <= 12 Then
                        reportFinYear = reportYear.ToString & "-" & (reportYear + 1).ToString
                    Else
                        reportFinYear = (reportYear - 1).ToString & "-" & reportYear.ToString
                    End If
                    OpenFileDialog1.ShowDialog()
                    pPathName = OpenFileDialog1.FileName
                    ' An empty path stops here, before the confirmation prompt and before any
                    ' write.
                    If pPathName = "" Then MsgBox("File Not Selected") : Exit Sub
                    Result = MsgBox("Are You Sure To Save Data " & vbCrLf & "for " & DateTimePicker1.Value.Month & " Year " & DateTimePicker1.Value.Year, MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "New Pension")
                    If Result = MsgBoxResult.No Then
                        Exit Sub
                    End If

                    ' This check is the only guard against importing the same month twice. Any
                    ' existing NpsReport row for that month and year blocks the whole import.
                    sqlQuery = "Select * from npsreport where month=" & DateTimePicker1.Value.Month & " and year=" & DateTimePicker1.Value.Year
                    Dim Cmd5 As New SqlClient.SqlCommand(sqlQuery, conn)
                    Cmd5.CommandType = CommandType.Text
                    tDataAdapter.SelectCommand = Cmd5
                    tDataAdapter.Fill(tDataSet)
                    If tDataSet.Tables(0).Rows.Count > 0 Then
                        MsgBox("Data Has Been Saved", MsgBoxStyle.Critical)
                        Exit Sub
                    End If

                    ' Everything below up to the message is one transaction: a step that fails
                    ' leaves the month unsaved, and it can be imported again.
                    tran = conn.BeginTransaction()
                    ' The staging table is cleared inside the transaction, so rows left over from
                    ' an earlier load are never mixed into this file's rows.
                    Dim commnd As New SqlClient.SqlCommand("delete from npsreporttemp", conn, tran)
                    commnd.CommandType = CommandType.Text
                    commnd.ExecuteNonQuery()

                    ' SQL Server reads the file itself, so the path must be reachable from the
                    ' database server. FIRSTROW = 2 skips one header line, fields are split on
                    ' '|', and rows end at a line feed. Doubling single quotes keeps a quote in
                    ' the path from ending the SQL string.
                    sqlQuery = "bulk insert npsreporttemp  from '" & pPathName.Replace("'", "''") & "' with (FIRSTROW = 2,Fieldterminator='|',rowterminator='0x0a')"
                    InsertCommand = New SqlClient.SqlCommand(sqlQuery, conn, tran)
                    InsertCommand.CommandType = CommandType.Text
                    InsertCommand.ExecuteNonQuery()

                    ' This insert has no column list, so NpsReport's column order must match this
                    ' select list.
                    sqlQuery = "insert into NpsReport " & _
                               "select  BU, EMPNO, EMPNAME, PENSIONACCNO, DDONO, PRANNO, BASIC, DA, NPS, NPSA, CO6NUMBER, CO6DATE, CO7NUMBER, CO7DATE, BATCHID, BOOKDATE," & _
                               reportMonth & "," & reportYear & ",@PAO from NpsReporttemp"
                    UpdateCommand = New SqlClient.SqlCommand(sqlQuery, conn, tran)
                    UpdateCommand.CommandType = CommandType.Text
                    ' If(pPAO, "") sends an empty string when pPAO is Nothing, because a parameter
                    ' value of Nothing would not be sent.
                    UpdateCommand.Parameters.AddWithValue("@PAO", If(pPAO, ""))
                    UpdateCommand.ExecuteNonQuery()

                    ' For these three PAO values, only rows whose BU appears in the BillUnit table
                    ' are copied to NPS. For any other PAO, every row of the month is copied.
                    If pPAO = "2006616" Or pPAO = "2006631" Or pPAO = "2006686" Then
                        ' This is the regular contribution row. It takes the NPS column as the
                        ' amount, uses STATUS 0 and an empty remark, and fixes DP, ARR and NPA at
                        ' 0.
                        sqlQuery = " INSERT INTO NPS " & _
                                " SELECT     Year, Month, BU, PENSIONACCNO, BASIC, 0 AS DP, DA, NPS, 0 AS ARR, 0 AS NPA, 0 AS STATUS, 'I' AS FLNAM, EMPNAME, ' " & _
                                reportFinYear & "' AS FINYR, '' AS REMARK, null AS TBL,null as updt,  @PAO as PAO " & _
                                " FROM         NpsReport " & _
                                " WHERE     Year = " & reportYear & " AND Month =" & reportMonth & " AND (BU IN  " & _
                                "  (SELECT     BillUnit  FROM          BillUnit))"
                        UpdateCommand1 = New SqlClient.SqlCommand(sqlQuery, conn, tran)
                        UpdateCommand1.CommandType = CommandType.Text
                        UpdateCommand1.Parameters.AddWithValue("@PAO", If(pPAO, ""))
                        UpdateCommand1.ExecuteNonQuery()

                        ' This is the arrear row. It takes NPSA as the amount with STATUS 1 and an
                        ' "Arrear By IPAS" remark, and only rows with NPSA above 0 get one. An
                        ' employee with both amounts therefore produces two NPS rows for the
                        ' month.
                        sqlQuery1 = " INSERT INTO NPS " & _
                            " SELECT     Year, Month, BU, PENSIONACCNO, BASIC, 0 AS DP, DA, NPSA, 0 AS ARR, 0 AS NPA, 1 AS STATUS, 'I' AS FLNAM, EMPNAME, ' " & _
                            reportFinYear & "' AS FINYR, 'Arrear By IPAS' AS REMARK, null AS TBL,null as updt,  @PAO as PAO " & _
                            " FROM         NpsReport " & _
                            " WHERE     (NPSA > 0) AND Year = " & reportYear & " AND Month =" & reportMonth & _
                             " AND (BU IN " & _
                             " (SELECT     BillUnit  FROM          BillUnit))"
                        UpdateCommand2 = New SqlClient.SqlCommand(sqlQuery1, conn, tran)
                        UpdateCommand2.CommandType = CommandType.Text
                        UpdateCommand2.Parameters.AddWithValue("@PAO", If(pPAO, ""))
                        UpdateCommand2.ExecuteNonQuery()

                    Else
                        sqlQuery = " INSERT INTO NPS " & _
                                " SELECT     Year, Month, BU, PENSIONACCNO, BASIC, 0 AS DP, DA, NPS, 0 AS ARR, 0 AS NPA, 0 AS STATUS, 'I' AS FLNAM, EMPNAME, ' " & _
                                reportFinYear & "' AS FINYR, '' AS REMARK, null AS TBL,null as updt, @PAO as PAO " & _
                                " FROM         NpsReport " & _
                                " WHERE     Year = " & reportYear & " AND Month =" & reportMonth
                        UpdateCommand1 = New SqlClient.SqlCommand(sqlQuery, conn, tran)
                        UpdateCommand1.CommandType = CommandType.Text
                        UpdateCommand1.Parameters.AddWithValue("@PAO", If(pPAO, ""))
                        UpdateCommand1.ExecuteNonQuery()

                        sqlQuery1 = " INSERT INTO NPS " & _
                            " SELECT     Year, Month, BU, PENSIONACCNO, BASIC, 0 AS DP, DA, NPSA, 0 AS ARR, 0 AS NPA, 1 AS STATUS, 'I' AS FLNAM, EMPNAME, ' " & _
                            reportFinYear & "' AS FINYR, 'Arrear By IPAS' AS REMARK, null AS TBL,null as updt, @PAO as PAO " & _
                            " FROM         NpsReport " & _
                            " WHERE     (NPSA > 0) AND Year = " & reportYear & " AND Month =" & reportMonth
                        UpdateCommand2 = New SqlClient.SqlCommand(sqlQuery1, conn, tran)
                        UpdateCommand2.CommandType = CommandType.Text
                        UpdateCommand2.Parameters.AddWithValue("@PAO", If(pPAO, ""))
                        UpdateCommand2.ExecuteNonQuery()
                    End If
                    ' The right join with the IS NULL test keeps only NPS numbers that have no
                    ' EmpDetail row yet and that start with '2'. Grouping collapses repeats, so an
                    ' employee appearing in many NPS rows gets one new EmpDetail row per distinct
                    ' name. The check covers the whole NPS table, not just this month.
                    sqlQuery = "INSERT INTO EmpDetail " & _
                                " SELECT     NPS.EmpName, NPS.NpsNumber, '' AS PRAN, 0 AS Expr1, 'N/A' AS Expr2,null as updt, @PAO as PAO " & _
                                " FROM         EmpDetail AS EmpDetail_1 RIGHT OUTER JOIN" & _
                                  "  NPS ON EmpDetail_1.[NPS Number] = NPS.NpsNumber  GROUP BY EmpDetail_1.[NPS Number], NPS.NpsNumber, NPS.EmpName" & _
                                  "  HAVING      (EmpDetail_1.[NPS Number] IS NULL) AND (NPS.NpsNumber LIKE '2%')" & _
                                  "  ORDER BY EmpDetail_1.[NPS Number] "

                    Dim icommand As New SqlClient.SqlCommand(sqlQuery, conn, tran)
                    icommand.CommandType = CommandType.Text
                    icommand.Parameters.AddWithValue("@PAO", If(pPAO, ""))
                    icommand.ExecuteNonQuery()

                    ' NPS rows for this period with a zero amount are removed. For example, arrear
                    ' rows only exist where NPSA > 0, but the regular rows can carry a zero NPS
                    ' amount.
                    sqlQuery = " DELETE FROM NPS WHERE   amt = 0 AND PYear =" & reportYear & " AND PMonth = " & reportMonth
                    Dim uCommand As New SqlClient.SqlCommand(sqlQuery, conn, tran)
                    uCommand.CommandType = CommandType.Text
                    uCommand.ExecuteNonQuery()
                    ' Nothing above becomes visible to other connections until this commit
                    ' succeeds.
                    tran.Commit()

                    MsgBox("Data Uploaded")
                    ' Staging is emptied again only on success. After a failure the transaction is
                    ' rolled back when the connection closes, staging included.
                    commnd = New SqlClient.SqlCommand("delete from npsreporttemp", conn)
                    commnd.CommandType = CommandType.Text
                    commnd.ExecuteNonQuery()

                    conn.Close()

                End Using
                CallFromIPASImport = False
            Catch ex As Exception
                ' Any failure, including a bulk insert that cannot read the file, is shown as its
                ' message. The flag is then reset, and the user must set it again before retrying.
                MsgBox(ex.Message)
                CallFromIPASImport = False
            End Try
        End If

    End Sub

 
End Class
