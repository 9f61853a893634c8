''' <summary>
''' Holds program-wide state in public module variables and wraps stored procedures in short
''' functions that each open a connection from ServerAdd, run one procedure and close it again
''' inside a Using block. Several functions read module state instead of arguments. ZeroSalaryList
''' and UploadDatatoNSDL take their period from pYear and pMonth, and SearchPPANWiseDetail reads
''' pPPAN and writes pDOJ, pName and pPRAN, so those variables must be set first. Most list
''' functions bind the first result table to a late-bound grid and return a record-count message.
''' The insert functions show a message box and return 0.
''' </summary>
Module publicVariables


    Public pUserCompany As String

    Public pSender As String


    Public pPAO As String



    ''' <summary>
    ''' ZeroSalaryList and UploadDatatoNSDL read this and pMonth as their period. Each is sent as a
    ''' text parameter, so a month of 4 reaches the procedure as "4".
    ''' </summary>
    Public pYear As Integer

    Public pMonth As Integer

    Public p1Year As Integer

    Public p1Month As Integer

    ''' <summary>
    ''' This is state shared across every form. pPPAN is the input to SearchPPANWiseDetail, and
    ''' pDOJ, pName and pPRAN are its outputs.
    ''' </summary>
    Public pPPAN As String

    Public pName As String

    Public pPRAN As String

    Public pDOJ As String

    Public pStatus As String

    Public pRemark As String

    Public pSearchName As String

    Public pQuery As String

    Public pRegUser As String

    ''' <summary>
    ''' Created once, when the module is first used, and shared by every caller of the module.
    ''' </summary>
    Public US As New PensionReg.PensionReg

    Public pCopyright As String


    Public pCopyrightall As String


    Public pDemo As Boolean

    Public pAddBillUnit As Boolean


    Public pAddPPAN As Boolean


    Public pDuplicateEntry As Boolean

    ''' <summary>
    ''' One shared instance. ExportToExcel2003 hands its grid to it.
    ''' </summary>
    Public SriT As New FendaRix.Fendarix

    Public FinYear As String
    Public DB As String

    Public QryType As String = "SP"

    Public CallFromIPASImport As Boolean = False

    ''' <summary>
    ''' No return type is declared, so the result is an Object holding 0. Nothing here catches
    ''' errors, so a failed Open or procedure call goes to the caller as an exception.
    ''' </summary>
    Public Function ExportToText(ByVal Query As String, ByVal TxtFileNamewithExt As String)

        ' The query is wrapped in double quotes so the procedure receives it as one quoted
        ' argument. The output value adds the switches "-E -o" right before the file name, with a
        ' space on each side.
        Using conn As New SqlClient.SqlConnection(ServerAdd)
            Dim comd As New SqlClient.SqlCommand
            conn.Open()
            comd.CommandText = "spConvertTotext"
            comd.CommandType = CommandType.StoredProcedure
            comd.Connection = conn
            comd.Parameters.Add("@QRY", SqlDbType.NVarChar).Value = """" & Query & """"
            ' For example, a query of SELECT 1 and a file a.txt give @QRY as "SELECT 1" with its
            ' quotes and @OUTF as " -E -oa.txt ".
            comd.Parameters.Add("@OUTF", SqlDbType.NVarChar).Value = " -E -o" & TxtFileNamewithExt & " "
            comd.ExecuteNonQuery()
            conn.Close()

            ExportToText = 0

        End Using

    End Function
    ''' <summary>
    ''' Inserts one bill unit through spInsertBillUnit, with all three values sent as text
    ''' parameters. There is no Try, so any failure from Open or the procedure raises before the
    ''' success message is shown.
    ''' </summary>
    Public Function AddBillUnit(ByVal BillUnit As String, ByVal DDOCode As String, ByVal Dept As String)

        Using conn As New SqlClient.SqlConnection(ServerAdd)
            Dim comd As SqlClient.SqlCommand
            conn.Open()
            comd = New SqlClient.SqlCommand("spInsertBillUnit", conn)
            comd.CommandType = CommandType.StoredProcedure
            comd.Parameters.Add("@Billunit", SqlDbType.Text).Value = BillUnit
            comd.Parameters.Add("@ddo", SqlDbType.Text).Value = DDOCode
            comd.Parameters.Add("@dept", SqlDbType.Text).Value = Dept
            comd.ExecuteNonQuery()
            ' Reached only after ExecuteNonQuery returns without an exception, so the message
            ' confirms that the procedure ran.
            MsgBox("Bill Unit Saved Successfully")
            conn.Close()

            AddBillUnit = 0

        End Using

    End Function

    Public CallYears As Integer

    Public CallMonth As Integer

    ''' <summary>
    ''' ListGrid is untyped, so DataSource is set by late binding. An object without that property
    ''' raises an error, which the Catch below reports.
    ''' </summary>
    Public Function ZeroSalaryList(ByVal ListGrid)
        Try
            Using conn As New SqlClient.SqlConnection(ServerAdd)
                Dim ds As New DataSet
                Dim adp As New SqlClient.SqlDataAdapter
                Dim comd As New SqlClient.SqlCommand
                conn.Open()
                comd.CommandText = "spZeroSalary"
                comd.CommandType = CommandType.StoredProcedure
                comd.Connection = conn
                ' pYear and pMonth must be set before the call. Their integer values are converted
                ' to text for the NVarChar parameters.
                comd.Parameters.Add("@Year", SqlDbType.NVarChar).Value = pYear
                comd.Parameters.Add("@Month", SqlDbType.NVarChar).Value = pMonth
                adp.SelectCommand = comd
                adp.Fill(ds)
                ListGrid.DataSource = ds.Tables(0)
                ' For example, 12 returned rows give "Total No Of Records are 12".
                ZeroSalaryList = "Total No Of Records are " & ds.Tables(0).Rows.Count
                conn.Close()
            End Using

        Catch ex As Exception

            ' After an error the function assigns nothing, so it returns Nothing instead of a
            ' count message.
            MsgBox(ex.Message)

        End Try
    End Function
    ''' <summary>
    ''' Looks up one subscriber by pPPAN through spPPANWiseDetail. A return of 0 means the three
    ''' output variables hold the first row's values.
    ''' </summary>
    Public Function SearchPPANWiseDetail()
        Try
            Using conn As New SqlClient.SqlConnection(ServerAdd)
                Dim ds As New DataSet
                Dim adp As New SqlClient.SqlDataAdapter
                Dim comd As SqlClient.SqlCommand
                conn.Open()
                comd = New SqlClient.SqlCommand("spPPANWiseDetail", conn)
                comd.CommandType = CommandType.StoredProcedure
                comd.Parameters.Add("@PPAN", SqlDbType.Text).Value = pPPAN
                adp.SelectCommand = comd
                adp.Fill(ds)

                ' Only row 0 is read, using columns 2, 3 and 4 in that order. If the result is
                ' empty, or a column is null, the error is caught below.
                pDOJ = ds.Tables(0).Rows(0).Item(2)

                pName = ds.Tables(0).Rows(0).Item(3)
                pPRAN = ds.Tables(0).Rows(0).Item(4)
                conn.Close()
            End Using

        Catch ex As Exception

            MsgBox(ex.Message)
            ' No value of an earlier subscriber is left behind, and 1 tells of the failure.
            pDOJ = "" : pName = "" : pPRAN = ""
            Return 1

        End Try
        ' 0 when the lookup succeeded.
        SearchPPANWiseDetail = 0
    End Function
    ''' <summary>
    ''' Inserts a subscriber through spInsertSubscriber. Only the name is changed on the way: "abc
    ''' def" is stored as "ABC DEF", while PPAN and PRAN go in exactly as given.
    ''' </summary>
    Public Function AddSubscriber(ByVal PPAN As String, ByVal EmpName As String, ByVal PRAN As String)
        Using conn As New SqlClient.SqlConnection(ServerAdd)
            Dim comd As SqlClient.SqlCommand
            conn.Open()
            comd = New SqlClient.SqlCommand("spInsertSubscriber", conn)
            comd.CommandType = CommandType.StoredProcedure
            comd.Parameters.Add("@ppan", SqlDbType.Text).Value = PPAN
            comd.Parameters.Add("@ename", SqlDbType.Text).Value = UCase(EmpName)
            comd.Parameters.Add("@pran", SqlDbType.Text).Value = PRAN
            comd.ExecuteNonQuery()
            MsgBox("Subscriber  Saved Successfully")
            conn.Close()
        End Using
        ' Runs only after the Using block completes. Any exception from the insert skips this line
        ' and propagates to the caller.
        AddSubscriber = 0
    End Function
    ''' <summary>
    ''' Takes no filter and binds every row spBillUnitList returns. Errors are not caught here.
    ''' </summary>
    Public Function BillUnitList(ByVal GDataList)
        Using conn As New SqlClient.SqlConnection(ServerAdd)
            Dim ds As New DataSet
            Dim adp As New SqlClient.SqlDataAdapter
            Dim comd As SqlClient.SqlCommand
            conn.Open()
            comd = New SqlClient.SqlCommand("spBillUnitList", conn)
            comd.CommandType = CommandType.StoredProcedure
            adp.SelectCommand = comd
            adp.Fill(ds)

            GDataList.DataSource = ds.Tables(0)
            BillUnitList = "Total No Of Records are " & ds.Tables(0).Rows.Count
            conn.Close()
        End Using

    End Function

    ''' <summary>
    ''' Same pattern as BillUnitList, but the procedure receives the bill unit as a text filter.
    ''' </summary>
    Public Function BUWiseList(ByVal ListGrid As Object, ByVal BU As String)
        Using conn As New SqlClient.SqlConnection(ServerAdd)
            Dim ds As New DataSet
            Dim adp As New SqlClient.SqlDataAdapter
            Dim comd As SqlClient.SqlCommand
            conn.Open()
            comd = New SqlClient.SqlCommand("spBUWiseList", conn)
            comd.CommandType = CommandType.StoredProcedure
            comd.Parameters.Add("@bu", SqlDbType.Text).Value = BU
            adp.SelectCommand = comd
            adp.Fill(ds)

            ListGrid.DataSource = ds.Tables(0)
            BUWiseList = "Total No Of Records are " & ds.Tables(0).Rows.Count
            conn.Close()
        End Using

    End Function
    ''' <summary>
    ''' Returns the row count as an Object. For example, 3 rows bind the grid and return 3.
    ''' </summary>
    Public Function CheckMorethenOneRecord(ByVal ListGrid As Object, ByVal Mnth As Integer, ByVal Yr As Integer)
        Using conn As New SqlClient.SqlConnection(ServerAdd)
            Dim ds As New DataSet
            Dim adp As New SqlClient.SqlDataAdapter
            Dim comd As SqlClient.SqlCommand
            conn.Open()
            comd = New SqlClient.SqlCommand("spMorethenOneRecord", conn)
            comd.CommandType = CommandType.StoredProcedure
            ' With a stored procedure, parameters bind by name, so adding @YEAR before @MONTH does
            ' not have to follow the month-first argument order.
            comd.Parameters.Add("@YEAR", SqlDbType.Text).Value = Yr
            comd.Parameters.Add("@MONTH", SqlDbType.Text).Value = Mnth
            adp.SelectCommand = comd
            adp.Fill(ds)
            ' The grid is rebound and the count returned only when at least one row exists. With
            ' no rows the grid keeps its old source and the function returns Nothing.
            If ds.Tables(0).Rows.Count >= 1 Then
                ListGrid.DataSource = ds.Tables(0)
                CheckMorethenOneRecord = ds.Tables(0).Rows.Count
                conn.Close()
                Exit Function
            End If
            conn.Close()
        End Using
    End Function
    ''' <summary>
    ''' Fills the grid with the rows spUploadtoNSDLData returns for the pYear and pMonth period, and
    ''' returns a count message in the same form as ZeroSalaryList.
    ''' </summary>
    Public Function UploadDatatoNSDL(ByVal ListGrid)
        Using conn As New SqlClient.SqlConnection(ServerAdd)
            Dim ds As New DataSet
            Dim adp As New SqlClient.SqlDataAdapter
            Dim comd As SqlClient.SqlCommand
            conn.Open()
            comd = New SqlClient.SqlCommand("spUploadtoNSDLData", conn)
            comd.CommandType = CommandType.StoredProcedure
            ' The year and month come from the module-level pYear and pMonth, not from arguments.
            ' They must be set before this is called.
            comd.Parameters.Add("@YEAR", SqlDbType.Text).Value = pYear
            comd.Parameters.Add("@MONTH", SqlDbType.Text).Value = pMonth
            adp.SelectCommand = comd
            adp.Fill(ds)
            ListGrid.DataSource = ds.Tables(0)
            UploadDatatoNSDL = "Total No Of Records are " & ds.Tables(0).Rows.Count
            conn.Close()
        End Using
    End Function
    ''' <summary>
    ''' Delegates the export to SriT.ExportToCSV, passing only the grid. It returns 0 once that call
    ''' comes back.
    ''' </summary>
    Public Function ExportToExcel2003(ByVal GridName As DataGridView, ByVal txtFileName As String)
        SriT.ExportToCSV(GridName)
        ExportToExcel2003 = 0
    End Function
End Module
