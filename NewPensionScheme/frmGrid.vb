''' <summary>
''' Shows one of many read-only database reports in a grid, picked by matching the form's caption
''' text when the form loads, so the caller must set Text before showing it. Each report method may
''' first prompt for a year, month, date or financial year, then opens its own SQL Server connection
''' from ServerAdd, fills a DataSet through a SqlDataAdapter and binds the first table to
''' DataGridView1 with auto-sized columns. Errors from prompting, connecting or querying are caught
''' per method, the cursor is restored and the message is shown in a box. The export button sends
''' whatever grid content is currently bound to ExporttoExcel under the caption, and the grid's
''' Paint handler keeps the row-count label up to date.
''' </summary>
Public Class frmGrid
   
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The caption doubles as the export name, so the export matches the report chosen at load;
        ' if no report matched, the grid is empty when exported.
        ExporttoExcel(DataGridView1, Me.Text)
    End Sub

    Private Sub frmGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Exact string comparison against fixed captions; a caption that matches none of these
        ' branches loads nothing and leaves the grid unbound. Report methods return 1, True or
        ' False, but every result is ignored here.
        If Me.Text = "PPAN USED MORE THEN ONE TIME" Then
            PPANUsedMoreThenOneTime()
        ElseIf Me.Text = "DATA NOT SEND" Then
            ListDataNotSend()
        ElseIf Me.Text = "LIST OF INVALID PRAN" Then
            ListofInvalidPRAN()
        ElseIf Me.Text = "Emp Found in NPS but Not in EmpDetail" Then
            ListofNPSbutNotEmpldetail()
        ElseIf Me.Text = "Emp Found in EmpDetail but Not in NPS" Then
            ListofEmplDetailbutNotNPS()
        ElseIf Me.Text = "PRAN Found in NPS but Not in EmpDetail" Then
            ListofPRANinEmplDetailbutNotNPS()
        ElseIf Me.Text = "Emp Found in NPS but Not in Upload Data to NSDL" Then
            ListofNPSbutNotUPloadNSDL()
        ElseIf Me.Text = "Workshop BU not Found" Then
            WorkShopBUNotFound()
        ElseIf Me.Text = "NPS Number Not Found in Upload Table from Installation" Then
            NPSNumberNotinUploadDataafterinstallationdate()
        ElseIf Me.Text = "NPS Number Not Found in Upload Table All" Then
            NPSNumberNotinUploadDataafterAll()
        ElseIf Me.Text = "Balance More Than Zero" Then
            ' BalanceAmt codes select the filter: 1 lists positive balances, 2 negative, 3 exactly
            ' zero and 4 every NPS number.
            BalanceAmt(1)
        ElseIf Me.Text = "PRAN Less Total" Then
            PRANLessTotalData()
        ElseIf Me.Text = "Balance Less Than Zero" Then
            BalanceAmt(2)
        ElseIf Me.Text = "Balance Zero" Then
            BalanceAmt(3)
        ElseIf Me.Text = "Balance All" Then
            BalanceAmt(4)
        ElseIf Me.Text = "Input Total (Individual)" Then
            ' Code 1 totals the NPS table per employee, code 2 totals uploaddataNSDL_OLD per
            ' employee for the same prompted period.
            LastMonthIndvidualTotal(1)
        ElseIf Me.Text = "Output Total (Individual)" Then
            LastMonthIndvidualTotal(2)
        ElseIf Me.Text = "Yearly Summery Input" Then
            ' "IN" and "OUT" choose between two stored procedures that take the same
            ' financial-year parameter.
            YearlySummery("IN")
        ElseIf Me.Text = "Yearly Summery Output" Then
            YearlySummery("OUT")
        ElseIf Me.Text = "Current Month Data Not Send" Then

            CurrentMonthDataNotSend()

        ElseIf Me.Text = "Summery of Uploaded Data" Then

            Summeryofuploadeddata()

        ElseIf Me.Text = "Emp List" Then

            EmpList()

        End If
    End Sub

    ''' <summary>
    ''' Lists each distinct name, NPS number and PRAN for which ledger has at least one row matching
    ''' EmpDetail on both PRAN and NPS number; the GROUP BY collapses multiple ledger rows per
    ''' employee into one line.
    ''' </summary>
    Private Function EmpList() As Object
        Try
            ' The Using block disposes the connection even when Fill throws, so the explicit Close
            ' further down only matters on the success path.
            Using cn As New SqlClient.SqlConnection(ServerAdd)


                Dim ds As New DataSet()
                Dim da As New SqlClient.SqlDataAdapter()
                cn.Open()
                ' Sorting on LTRIM keeps names stored with leading spaces in alphabetical position
                ' instead of before all others.
                Dim sql As String = "SELECT     EmpDetail.Emp_Name, EmpDetail.[NPS Number], ledger.PRAN  " _
& "FROM         ledger INNER JOIN " _
& "                      EmpDetail ON ledger.PRAN = EmpDetail.PRAN AND ledger.NpsNumber = EmpDetail.[NPS Number]  " _
& " GROUP BY ledger.PRAN, EmpDetail.[NPS Number], EmpDetail.Emp_Name  " _
& " ORDER BY LTRIM(EmpDetail.Emp_Name) "
                Me.Cursor = Cursors.WaitCursor
                Dim cmd As New SqlClient.SqlCommand(sql, cn)
                cmd.CommandType = CommandType.Text

                da.SelectCommand = cmd
                da.Fill(ds)
                ' Every query here returns a single result set, so Tables(0) is the only table the
                ' adapter creates.
                DataGridView1.DataSource = ds.Tables(0)
                DataGridView1.AutoResizeColumns()
                cn.Close()
                Me.Cursor = Cursors.Default
            End Using
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
        Return 1
    End Function
    ''' <summary>
    ''' Groups uploaddataNSDL_OLD by year, month, upload date and status, and returns the SCB+GCB
    ''' total and row count of each group whose upload date matches the typed text. For example, two
    ''' status '0' rows in one group with 100+50 and 200+100 give Amount 450 and No of Rows 2,
    ''' labelled Regular.
    ''' </summary>
    Private Function Summeryofuploadeddata() As Object

        Try

            ' InputBox returns an empty string on Cancel as well as on blank input, so both end
            ' the report before any connection is opened.
            Dim Date1 As String = InputBox("Enter Date (Oct 4 2017)")
            If Date1.Trim = "" Then
                Return False
            End If


            Using cn As New SqlClient.SqlConnection(ServerAdd)


                Dim ds As New DataSet()
                Dim da As New SqlClient.SqlDataAdapter()
                cn.Open()
                Dim sql As String
                sql = "SELECT        PYear, PMonth, SUM(SCB+GCB) AS Amount, COUNT(*) AS [No of Rows], " _
& "case when status='0' then 'Regular' " _
& " when status='1' then 'Arrier' end as 'Pay Status'" _
& " FROM uploaddataNSDL_OLD " _
& " GROUP BY PYear, PMonth, UADATEDATE, status " _
& " HAVING(UADATEDATE LIKE @data) order by PYear,PMonth "
                Me.Cursor = Cursors.WaitCursor
                Dim cmd As New SqlClient.SqlCommand(sql, cn)
                cmd.CommandType = CommandType.Text
                ' The input is wrapped in % wildcards, so any upload date whose text contains the
                ' typed value anywhere matches; the HAVING test is applied to the grouped
                ' UADATEDATE value.
                cmd.Parameters.Add(New SqlClient.SqlParameter("@data", "%" & Date1 & "%"))
                da.SelectCommand = cmd
                da.Fill(ds)
                DataGridView1.DataSource = ds.Tables(0)
                DataGridView1.AutoResizeColumns()
                Me.Cursor = Cursors.Default
                cn.Close()
            End Using

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Lists NPS rows of the prompted year and month whose NPS number has no row in uploaddataNSDL
    ''' for that same year and month, so an upload in another period does not hide the row.
    ''' </summary>
    Private Function CurrentMonthDataNotSend() As Object

        Try

            Dim year As String = InputBox("Enter Year")
            If year.Trim = "" Then
                Return False
            End If
            ' Each prompt is checked on its own; cancelling the month after entering a year still
            ' returns False without querying.
            Dim mon As String = InputBox("Enter Month")
            If mon.Trim = "" Then
                Return False
            End If


            Using cn As New SqlClient.SqlConnection(ServerAdd)


                Dim ds As New DataSet()
                Dim da As New SqlClient.SqlDataAdapter()
                cn.Open()
                Dim sql As String
                sql = "SELECT     PYear, PMonth, BillUnit, NpsNumber, EmpName, SCB,GCB, " _
& " case when NPS.status='*' then 'Previous Year CB' " _
& " when NPS.status='0' then 'Regular' " _
& " when NPS.status='1' then 'Arier' end as 'Status', " _
 & "FINYEAR, Remarks from NPS WHERE NpsNumber NOT IN (SELECT NpsNumber FROM uploaddataNSDL WHERE PYear = @year AND PMonth =@mon) AND PYear = @year AND PMonth = @mon"
                Me.Cursor = Cursors.WaitCursor
                Dim cmd As New SqlClient.SqlCommand(sql, cn)
                cmd.CommandType = CommandType.Text
                ' Parameters are bound by name, so their order here does not matter and @year and
                ' @mon can each appear twice in the SQL with one value.
                cmd.Parameters.Add(New SqlClient.SqlParameter("@mon", mon))
                cmd.Parameters.Add(New SqlClient.SqlParameter("@year", year))
                da.SelectCommand = cmd
                da.Fill(ds)
                DataGridView1.DataSource = ds.Tables(0)
                DataGridView1.AutoResizeColumns()
                Me.Cursor = Cursors.Default
                cn.Close()
            End Using

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Runs a yearly summary stored procedure for the typed financial year; which procedure depends
    ''' on Direction.
    ''' </summary>
    Private Function YearlySummery(ByVal Direction As String) As Object

        Try

            Dim yr As String = InputBox("Enter Finance Year")
            If yr.Trim = "" Then
                Return False
            End If

            Using cn As New SqlClient.SqlConnection(ServerAdd)


                Dim ds As New DataSet()
                Dim da As New SqlClient.SqlDataAdapter()
                cn.Open()
                Dim sql As String = ""
                ' A Direction other than "IN" or "OUT" leaves the command text empty, so Fill
                ' throws and the Catch shows that error instead of a result.
                If Direction = "IN" Then
                    sql = "spYearlySummry"
                ElseIf Direction = "OUT" Then
                    sql = "spYearlySummryOut"
                End If

                Me.Cursor = Cursors.WaitCursor
                Dim cmd As New SqlClient.SqlCommand(sql, cn)
                cmd.CommandType = CommandType.StoredProcedure
                ' The financial year is passed as the raw typed text; the procedure does any
                ' conversion.
                cmd.Parameters.Add(New SqlClient.SqlParameter("@FinYear", yr))
                da.SelectCommand = cmd
                da.Fill(ds)
                DataGridView1.DataSource = ds.Tables(0)
                DataGridView1.AutoResizeColumns()
                Me.Cursor = Cursors.Default
                cn.Close()
            End Using

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
        Return 1
    End Function

    ''' <summary>
    ''' Sums SCB+GCB per employee for one prompted year and month, from the NPS table for code 1 or
    ''' from uploaddataNSDL_OLD for code 2. For example, two NPS rows of one employee with 500+700
    ''' and 100+140 give a Total Amount of 1440.
    ''' </summary>
    Private Function LastMonthIndvidualTotal(ByVal inpout As Integer) As Object


        Try

            Dim year As String = InputBox("Enter Year")
            If year.Trim = "" Then
                Return False
            End If
            Dim mon As String = InputBox("Enter Month")
            If mon.Trim = "" Then
                Return False
            End If


            Using cn As New SqlClient.SqlConnection(ServerAdd)


                Dim ds As New DataSet()
                Dim da As New SqlClient.SqlDataAdapter()
                cn.Open()
                Dim sql As String = ""
                ' The two queries name the employee column differently (EmpName and Emp_Name), so
                ' the grid header differs between the input and output views.
                If inpout = 1 Then
                    sql = "SELECT PYear, PMonth, NpsNumber,EmpName,SUM(SCB+GCB) as [Total Amount] FROM NPS GROUP BY PYear, PMonth,NpsNumber,EmpName " _
                    & "HAVING (PYear = @year) AND (PMonth = @mon)"
                ElseIf inpout = 2 Then
                    sql = "SELECT PYear, PMonth, NpsNumber,Emp_Name,SUM(SCB+GCB) as [Total Amount] FROM uploaddataNSDL_OLD GROUP BY PYear, PMonth,NpsNumber,Emp_Name " _
                    & "HAVING (PYear = @year) AND (PMonth = @mon)"
                End If

                Me.Cursor = Cursors.WaitCursor
                Dim cmd As New SqlClient.SqlCommand(sql, cn)
                cmd.CommandType = CommandType.Text
                cmd.Parameters.Add(New SqlClient.SqlParameter("@mon", mon))
                cmd.Parameters.Add(New SqlClient.SqlParameter("@year", year))
                da.SelectCommand = cmd
                da.Fill(ds)
                DataGridView1.DataSource = ds.Tables(0)
                DataGridView1.AutoResizeColumns()
                Me.Cursor = Cursors.Default
                cn.Close()
            End Using

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Balance per NPS number is the input sum in NPS_OLD minus the output sum in
    ''' uploaddataNSDL_OLD, where no upload rows count as 0.
    ''' </summary>
    Private Function BalanceAmt(ByVal BalType As Integer) As Object
        ' Uses no prompt; every NPS number in NPS_OLD is considered, across all periods.
        Try
            Using cn As New SqlClient.SqlConnection(ServerAdd)


                Dim ds As New DataSet()
                Dim da As New SqlClient.SqlDataAdapter()
                cn.Open()
                Dim sql As String = ""
                ' The balance subquery is written out again in HAVING because SQL Server cannot
                ' refer to a SELECT alias there. For example, input 1000 with uploads 600 gives
                ' 400 and appears under code 1; input 500 with no upload rows gives output 0 and
                ' balance 500.
                If BalType = 1 Then
                    sql = "select NpsNumber,SUM(SCB+GCB) as inputAmount ,(select isnull(SUM(SCB+GCB),0) from uploaddataNSDL_OLD where NpsNumber=a.NpsNumber ) as OutputAmount, (SUM(SCB+GCB) -(select isnull(SUM(SCB+GCB),0) from uploaddataNSDL_OLD where NpsNumber=a.NpsNumber )) as [Balance(EC+GC)]from NPS_OLD as a  " _
                    & " group  by a.NpsNumber having (SUM(SCB+GCB) -(select isnull(SUM(SCB+GCB),0) from uploaddataNSDL_OLD where NpsNumber=a.NpsNumber ))>0 " _
                    & " order by [Balance(EC+GC)] desc"

                ElseIf BalType = 2 Then
                    sql = "select NpsNumber,SUM(SCB+GCB) as inputAmount ,(select isnull(SUM(SCB+GCB),0) from uploaddataNSDL_OLD where NpsNumber=a.NpsNumber ) as OutputAmount, (SUM(SCB+GCB) -(select isnull(SUM(SCB+GCB),0) from uploaddataNSDL_OLD where NpsNumber=a.NpsNumber )) as [Balance(EC+GC)]from NPS_OLD as a  " _
                    & " group  by a.NpsNumber having (SUM(SCB+GCB) -(select isnull(SUM(SCB+GCB),0) from uploaddataNSDL_OLD where NpsNumber=a.NpsNumber ))<0 " _
                    & " order by [Balance(EC+GC)] asc"
                ElseIf BalType = 3 Then
                    ' Codes 3 and 4 name the result column Balance instead of [Balance(EC+GC)], so
                    ' exported headers differ between codes.
                    sql = "select NpsNumber,SUM(SCB+GCB) as inputAmount ,(select isnull(SUM(SCB+GCB),0) from uploaddataNSDL_OLD where NpsNumber=a.NpsNumber ) as OutputAmount, (SUM(SCB+GCB) -(select isnull(SUM(SCB+GCB),0) from uploaddataNSDL_OLD where NpsNumber=a.NpsNumber )) as Balance from NPS_OLD as a " _
                    & " group  by a.NpsNumber having (SUM(SCB+GCB) -(select isnull(SUM(SCB+GCB),0) from uploaddataNSDL_OLD where NpsNumber=a.NpsNumber ))=0"
                ElseIf BalType = 4 Then
                    sql = "select NpsNumber,SUM(SCB+GCB) as inputAmount ,(select isnull(SUM(SCB+GCB),0) from uploaddataNSDL_OLD where NpsNumber=a.NpsNumber ) as OutputAmount, (SUM(SCB+GCB) -(select isnull(SUM(SCB+GCB),0) from uploaddataNSDL_OLD where NpsNumber=a.NpsNumber )) as Balance from NPS_OLD as a " _
                    & " group  by a.NpsNumber order by Balance "

                End If
                ' A BalType outside 1 to 4 leaves the SQL empty, so Fill throws and the error is
                ' shown.
                Me.Cursor = Cursors.WaitCursor
                Dim cmd As New SqlClient.SqlCommand(sql, cn)
                cmd.CommandType = CommandType.Text
                da.SelectCommand = cmd
                da.Fill(ds)
                DataGridView1.DataSource = ds.Tables(0)
                DataGridView1.AutoResizeColumns()
                cn.Close()
                Me.Cursor = Cursors.Default
            End Using
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
        Return 1
    End Function

    ''' <summary>
    ''' Totals SCB+GCB per NPS number, bill unit and name in NPS_OLD for employees whose EmpDetail
    ''' PRAN is empty or null, together with the bill unit's DDO code.
    ''' </summary>
    Private Function PRANLessTotalData() As Object
        Try
            Using cn As New SqlClient.SqlConnection(ServerAdd)


                Dim ds As New DataSet()
                Dim da As New SqlClient.SqlDataAdapter()
                cn.Open()
                Dim sql As String = "SELECT     NPS_OLD.NpsNumber, NPS_OLD.BillUnit, NPS_OLD.EmpName " _
& ", SUM(NPS_OLD.SCB+NPS_OLD.GCB) AS [Amount EC+GC], BillUnit.[DDO code] " _
& "FROM         EmpDetail RIGHT OUTER JOIN " _
& "                      NPS_OLD ON EmpDetail.[NPS Number] = NPS_OLD.NpsNumber LEFT OUTER JOIN " _
& "                      BillUnit ON NPS_OLD.BillUnit = BillUnit.BillUnit " _
& "GROUP BY NPS_OLD.NpsNumber, NPS_OLD.BillUnit, NPS_OLD.EmpName, BillUnit.[DDO code], EmpDetail.PRAN " _
& "HAVING      (EmpDetail.PRAN = N'') or (EmpDetail.PRAN is null )order by NPS_OLD.NpsNumber"
                Me.Cursor = Cursors.WaitCursor
                Dim cmd As New SqlClient.SqlCommand(sql, cn)
                cmd.CommandType = CommandType.Text
                da.SelectCommand = cmd
                da.Fill(ds)
                DataGridView1.DataSource = ds.Tables(0)
                DataGridView1.AutoResizeColumns()
                cn.Close()
                Me.Cursor = Cursors.Default
            End Using
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
        Return 1
    End Function
    ''' <summary>
    ''' Lists every NPS_OLD row, from any period, whose NPS number never appears in
    ''' uploaddataNSDL_OLD, sorted by year then month.
    ''' </summary>
    Private Function NPSNumberNotinUploadDataafterAll() As Object
        Try
            Using cn As New SqlClient.SqlConnection(ServerAdd)


                Dim ds As New DataSet()
                Dim da As New SqlClient.SqlDataAdapter()
                cn.Open()
                Dim sql As String = "SELECT     PYear, PMonth, BillUnit, NpsNumber, EmpName, SCB,GCB,case when NPS_OLD.status='*' then 'Previous Year CB' " _
& " when NPS_OLD.status='0' then 'Regular' " _
& " when NPS_OLD.status='1' then 'Arier' end as 'Status', " _
& " FINYEAR, Remarks from NPS_OLD WHERE NpsNumber NOT IN (SELECT NpsNumber FROM uploaddataNSDL_OLD )" _
& " ORDER BY PYear,PMonth "
                Me.Cursor = Cursors.WaitCursor
                Dim cmd As New SqlClient.SqlCommand(sql, cn)
                cmd.CommandType = CommandType.Text
                da.SelectCommand = cmd
                da.Fill(ds)
                DataGridView1.DataSource = ds.Tables(0)
                DataGridView1.AutoResizeColumns()
                cn.Close()
                Me.Cursor = Cursors.Default
            End Using
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
        Return 1
    End Function
    ''' <summary>
    ''' Same check as NPSNumberNotinUploadDataafterAll, but limited to periods at or after the year
    ''' and month held in p1Year and p1Month.
    ''' </summary>
    Private Function NPSNumberNotinUploadDataafterinstallationdate() As Object
        Try
            Using cn As New SqlClient.SqlConnection(ServerAdd)


                Dim ds As New DataSet()
                Dim da As New SqlClient.SqlDataAdapter()
                cn.Open()
                Dim sql As String = "SELECT     PYear, PMonth, BillUnit, NpsNumber, EmpName,SCB,GCB, " _
          & "case when NPS_OLD.status='*' then 'Previous Year CB' " _
          & " when NPS_OLD.status='0' then 'Regular' " _
          & " when NPS_OLD.status='1' then 'Arier' end as 'Status', " _
          & "FINYEAR, Remarks from NPS_OLD WHERE NpsNumber NOT IN (SELECT NpsNumber FROM uploaddataNSDL_OLD )" _
          & " and ((PYear >= @p1Year and PMonth>=@p1Month) or PYear>@p1Year) ORDER BY PYear,PMonth "
                Me.Cursor = Cursors.WaitCursor
                Dim cmd As New SqlClient.SqlCommand(sql, cn)
                cmd.CommandType = CommandType.Text
                cmd.Parameters.Add(New SqlClient.SqlParameter("@p1Year", p1Year))
                cmd.Parameters.Add(New SqlClient.SqlParameter("@p1Month", p1Month))
                da.SelectCommand = cmd
                da.Fill(ds)
                DataGridView1.DataSource = ds.Tables(0)
                DataGridView1.AutoResizeColumns()
                Me.Cursor = Cursors.Default
                cn.Close()
            End Using
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
        Return 1
    End Function
    ''' <summary>
    ''' Lists NpsReport rows for the prompted month and year whose BU value is absent from
    ''' AllWorkShopBillUnit.
    ''' </summary>
    Private Function WorkShopBUNotFound() As Object
        Try

            Dim year As String = InputBox("Enter Year")
            If year.Trim = "" Then
                Return False
            End If
            Dim mon As String = InputBox("Enter Month")
            If mon.Trim = "" Then
                Return False
            End If


            Using cn As New SqlClient.SqlConnection(ServerAdd)


                Dim ds As New DataSet()
                Dim da As New SqlClient.SqlDataAdapter()
                cn.Open()
                ' This table uses columns named month and year, unlike the PYear and PMonth used
                ' elsewhere.
                Dim sql As String = "select * from NpsReport where BU not in (select BillUnit  from AllWorkShopBillUnit) and month=@mon and year=@year"
                Me.Cursor = Cursors.WaitCursor
                Dim cmd As New SqlClient.SqlCommand(sql, cn)
                cmd.CommandType = CommandType.Text
                cmd.Parameters.Add(New SqlClient.SqlParameter("@mon", mon))
                cmd.Parameters.Add(New SqlClient.SqlParameter("@year", year))
                da.SelectCommand = cmd
                da.Fill(ds)
                DataGridView1.DataSource = ds.Tables(0)
                DataGridView1.AutoResizeColumns()
                Me.Cursor = Cursors.Default
                cn.Close()
            End Using
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
        Return 1
    End Function
    ''' <summary>
    ''' Lists NPS rows of any period whose NPS number has no row at all in uploaddataNSDL, with
    ''' status shown as text.
    ''' </summary>
    Private Function ListofNPSbutNotUPloadNSDL() As Object
        Try
            Using cn As New SqlClient.SqlConnection(ServerAdd)


                Dim ds As New DataSet()
                Dim da As New SqlClient.SqlDataAdapter()
                cn.Open()
                Dim sql As String = "select PYear, PMonth, BillUnit, NpsNumber, EmpName, SCB,GCB," _
                & " case when NPS.status='*' then 'Previous Year CB'" _
                & " when NPS.status='0' then 'Regular'" _
                & " when NPS.status='1' then 'Arier' end as 'Status', remarks " _
                & " from NPS " _
                & " where NpsNumber  not in (select NpsNumber from uploaddataNSDL  )"
                Dim cmd As New SqlClient.SqlCommand(sql, cn)
                Me.Cursor = Cursors.WaitCursor
                cmd.CommandType = CommandType.Text
                da.SelectCommand = cmd
                da.Fill(ds)
                DataGridView1.DataSource = ds.Tables(0)
                DataGridView1.AutoResizeColumns()
                Me.Cursor = Cursors.Default
                cn.Close()
            End Using
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
        Return 1
    End Function

    ''' <summary>
    ''' Lists complete EmpDetail rows whose NPS number has no row in nps_old.
    ''' </summary>
    Private Function ListofEmplDetailbutNotNPS() As Object
        Try
            Using cn As New SqlClient.SqlConnection(ServerAdd)

                Dim ds As New DataSet()
                Dim da As New SqlClient.SqlDataAdapter()
                cn.Open()
                Dim sql As String = "select * from EmpDetail where [Nps Number] not in (select NpsNumber from nps_old )"
                Me.Cursor = Cursors.WaitCursor
                Dim cmd As New SqlClient.SqlCommand(sql, cn)
                cmd.CommandType = CommandType.Text
                da.SelectCommand = cmd
                da.Fill(ds)
                DataGridView1.DataSource = ds.Tables(0)
                DataGridView1.AutoResizeColumns()
                Me.Cursor = Cursors.Default
                cn.Close()
            End Using
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
        Return 1
    End Function
    ''' <summary>
    ''' Lists complete NPS_OLD rows for the prompted month and year whose PRAN does not appear in
    ''' EmpDetail; it is reached through the caption "PRAN Found in NPS but Not in EmpDetail".
    ''' </summary>
    Private Function ListofPRANinEmplDetailbutNotNPS() As Object
        Try

            Dim year As String = InputBox("Enter Year")
            If year.Trim = "" Then
                Return False
            End If
            Dim mon As String = InputBox("Enter Month")
            If mon.Trim = "" Then
                Return False
            End If


            Using cn As New SqlClient.SqlConnection(ServerAdd)


                Dim ds As New DataSet()
                Dim da As New SqlClient.SqlDataAdapter()
                cn.Open()
                Dim sql As String
                sql = "SELECT * FROM NPS_OLD WHERE PMonth=@mon AND PYear=@year AND PRAN NOT IN (SELECT PRAN FROM EmpDetail)"
                Me.Cursor = Cursors.WaitCursor
                Dim cmd As New SqlClient.SqlCommand(sql, cn)
                cmd.CommandType = CommandType.Text
                cmd.Parameters.Add(New SqlClient.SqlParameter("@mon", mon))
                cmd.Parameters.Add(New SqlClient.SqlParameter("@year", year))
                da.SelectCommand = cmd
                da.Fill(ds)
                DataGridView1.DataSource = ds.Tables(0)
                DataGridView1.AutoResizeColumns()
                Me.Cursor = Cursors.Default
                cn.Close()
            End Using

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Lists NPS_OLD rows, all periods, whose NPS number is absent from EmpDetail, sorted by year
    ''' then month.
    ''' </summary>
    Private Function ListofNPSbutNotEmpldetail() As Object
        Try
            Using cn As New SqlClient.SqlConnection(ServerAdd)

                Dim ds As New DataSet()
                Dim da As New SqlClient.SqlDataAdapter()
                cn.Open()
                Dim sql As String = "select PYear, PMonth, BillUnit, NpsNumber,PRAN, EmpName, SCB,GCB, " _
                & "case when NPS_old.status='*' then 'Previous Year CB' " _
                & "when NPS_old.status='0' then 'Regular' " _
                & "when NPS_old.status='1' then 'Arier' end as 'Status', remarks " _
                & "from NPS_old where NpsNumber not in (select [Nps Number] from EmpDetail) " _
                & " order by PYear,PMonth "
                Me.Cursor = Cursors.WaitCursor
                Dim cmd As New SqlClient.SqlCommand(sql, cn)
                cmd.CommandType = CommandType.Text
                da.SelectCommand = cmd
                da.Fill(ds)
                DataGridView1.DataSource = ds.Tables(0)
                DataGridView1.AutoResizeColumns()
                Me.Cursor = Cursors.Default
                cn.Close()
            End Using
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
        Return 1
    End Function
    ''' <summary>
    ''' Lists EmpDetail rows with Cur_Stat N'1' along with a balance of NPS total minus
    ''' uploaddataNSDL total for each NPS number.
    ''' </summary>
    Private Function ListofInvalidPRAN() As Object
        Try
            Using cn As New SqlClient.SqlConnection(ServerAdd)

                Dim ds As New DataSet()
                Dim da As New SqlClient.SqlDataAdapter()
                cn.Open()
                Dim sql As String = "SELECT Emp_Name, [NPS Number], PRAN, Cur_Stat," _
                & "((select SUM(SCB+GCB) from NPS where NPS.NpsNumber=[NPS Number])-isnull((select SUM(SCB+GCB) from uploaddataNSDL  where uploaddataNSDL.NpsNumber=[NPS Number]),0)) as [Balance EC+ GC], " _
                & "Remark " _
                & "FROM EmpDetail WHERE (Cur_Stat = N'1')"
                Dim cmd As New SqlClient.SqlCommand(sql, cn)
                Me.Cursor = Cursors.WaitCursor
                cmd.CommandType = CommandType.Text
                da.SelectCommand = cmd
                da.Fill(ds)
                DataGridView1.DataSource = ds.Tables(0)
                DataGridView1.AutoResizeColumns()
                Me.Cursor = Cursors.Default
                cn.Close()
            End Using
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
        Return 1
    End Function
    ''' <summary>
    ''' Shows every row of DATANOTSEND sorted by year and month, with status shown as text.
    ''' </summary>
    Private Function ListDataNotSend() As Object
        Try
            Using cn As New SqlClient.SqlConnection(ServerAdd)

                Dim ds As New DataSet()
                Dim da As New SqlClient.SqlDataAdapter()
                cn.Open()
                Dim sql As String = "SELECT     PYear, PMonth, BillUnit, NpsNumber, EmpName, SCB,GCB, " _
                & "case when DATANOTSEND.status='*' then 'Previous Year CB' " _
                & "when DATANOTSEND.status='0' then 'Regular' " _
                & "when DATANOTSEND.status='1' then 'Arier' end as 'Status', remarks " _
                & "FROM DATANOTSEND ORDER BY PYear, PMonth"
                Dim cmd As New SqlClient.SqlCommand(sql, cn)
                Me.Cursor = Cursors.WaitCursor
                cmd.CommandType = CommandType.Text
                da.SelectCommand = cmd
                da.Fill(ds)
                DataGridView1.DataSource = ds.Tables(0)
                DataGridView1.AutoResizeColumns()
                Me.Cursor = Cursors.Default
                cn.Close()
            End Using
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
        Return 1
    End Function
    ''' <summary>
    ''' Lists NPS rows for the prompted year and month whose NPS number appears in a group of two or
    ''' more rows sharing bill unit, number, name, period, status and PAO.
    ''' </summary>
    Private Function PPANUsedMoreThenOneTime() As Object
        Try

            Dim year As String = InputBox("Enter Year")
            If year.Trim = "" Then
                Return False
            End If

            Dim mon As String = InputBox("Enter Month")
            If mon.Trim = "" Then
                Return False
            End If


            Using cn As New SqlClient.SqlConnection(ServerAdd)


                Dim ds As New DataSet()
                Dim da As New SqlClient.SqlDataAdapter()
                cn.Open()
                Dim sql As String = "select PYear, PMonth, BillUnit, NpsNumber,  SCB,GCB," _
                & " case when NPS.status='*' then 'Previous Year CB' " _
                & "when NPS.status='0' then 'Regular' " _
                & "when NPS.status='1' then 'Arier' end as 'Status', " _
                & "EmpName, remarks " _
                & "   from NPS " _
                & "where  NpsNumber in " _
                & "(SELECT      NpsNumber  " _
                & "FROM NPS " _
                & "GROUP BY BillUnit, NpsNumber, EmpName, PYear, PMonth, status, PAO" _
                & " HAVING      (COUNT(*) > 1)and PYear=@year and PMonth=@mon ) and PYear=@year and PMonth=@mon" _
                & " order by NpsNumber "
                Dim cmd As New SqlClient.SqlCommand(sql, cn)
                cmd.CommandType = CommandType.Text
                Me.Cursor = Cursors.WaitCursor
                cmd.Parameters.Add(New SqlClient.SqlParameter("@mon", mon))
                cmd.Parameters.Add(New SqlClient.SqlParameter("@year", year))
                da.SelectCommand = cmd
                da.Fill(ds)
                DataGridView1.DataSource = ds.Tables(0)
                DataGridView1.AutoResizeColumns()
                Me.Cursor = Cursors.Default
                cn.Close()
            End Using
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
        Return 1
    End Function

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

  
    Private Sub DataGridView1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles DataGridView1.Paint
        ' Runs on every repaint of the grid, so the label follows whatever table is currently
        ' bound without each report setting it.
        Label1.Text = DataGridView1.Rows.Count & " Items Found"
    End Sub
End Class
