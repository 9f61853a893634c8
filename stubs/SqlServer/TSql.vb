' Part of the SQL Server stand-in (see SqlServer.vb): carries out T-SQL batches and stored procedures
' on SQLite files, turning what SQLite lacks into SQLite and doing the maintenance and file commands.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Module Engine

    Public DataFolder As String, SchemaFile As String
    ' The schema script's procedures, kept for every database.
    Private ReadOnly Procs As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly Conns As New Dictionary(Of String, SqliteConnection)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    Private ReadOnly Keywords As New HashSet(Of String)(Split("SELECT FROM WHERE AND OR NOT AS ON WHEN THEN ELSE END CASE SET VALUES LIKE IN IS BY HAVING GROUP ORDER UNION ALL DISTINCT JOIN INNER OUTER LEFT RIGHT FULL CROSS INTO BETWEEN EXISTS TOP LIMIT ASC DESC INSERT UPDATE DELETE RETURN DECLARE COLLATE ESCAPE EXEC EXECUTE"))
    Private ReadOnly StrFuncs As New HashSet(Of String)(Split("LTRIM RTRIM UPPER LOWER SUBSTRING SUBSTR REPLACE"))

    Public Class Ctx
        Public Db As String
        Public Vars As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Public Results As New List(Of Result)
    End Class

    ' A result set (Rows set) or the rows affected by an INSERT/UPDATE/DELETE.
    Public Class Result
        Public Names() As String, Decls() As String
        Public Rows As List(Of Object())
        Public Count As Long, Cmd As Integer
    End Class

    Sub Start(ByVal folder As String, ByVal schema As String)
        DataFolder = folder : SchemaFile = schema
        Directory.CreateDirectory(folder)
        For Each t As Type In {GetType(FnLike), GetType(FnLen), GetType(FnGetDate)}
            SqliteFunction.RegisterFunction(t)
        Next
        For Each b As String In SchemaBatches()
            For Each st As List(Of String) In Statements(Tokenize(b))
                If IsProc(st) Then AddProc(st)
            Next
        Next
    End Sub

    Private Function SchemaBatches() As String()
        If Not File.Exists(SchemaFile) Then Return New String() {}
        Return Regex.Split(File.ReadAllText(SchemaFile), "^[ \t]*GO[ \t]*\r?$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
    End Function

    ' The open connection of a database; a new database is made by running the schema script.
    Function Conn(ByVal db As String) As SqliteConnection
        Dim c As SqliteConnection = Nothing
        If Conns.TryGetValue(db, c) Then Return c
        Dim file As String = DbFile(db)
        ' A database with no file is created on first use and the schema script runs in it, so USE
        ' or a login brings any name into being; SQL Server answers an unknown database with an
        ' error.
        Dim isNew As Boolean = Not IO.File.Exists(file)
        c = New SqliteConnection("Data Source=" & file)
        c.Open()
        Conns(db) = c
        If isNew Then
            For Each b As String In SchemaBatches()
                Try
                    RunTokens(Tokenize(b), New Ctx With {.Db = db})
                Catch ex As Exception
                    Console.Error.WriteLine("schema: " & ex.Message.Replace(vbLf, " ") & " in: " & b.Trim())
                End Try
            Next
        End If
        Return c
    End Function

    Private Function DbFile(ByVal db As String) As String
        Return Path.Combine(DataFolder, db & ".db")
    End Function

    ' A Windows path the way the server reaches it: "D:\dir\file" is file inside a folder named "D:\dir".
    Function ServerPath(ByVal p As String) As String
        Dim i As Integer = p.LastIndexOf("\"c)
        If i > 0 AndAlso Directory.Exists(p.Substring(0, i)) Then Return Path.Combine(p.Substring(0, i), p.Substring(i + 1))
        Return p
    End Function

    Sub RunBatch(ByVal sql As String, ByVal ctx As Ctx)
        RunTokens(Tokenize(sql), ctx)
    End Sub

    Private Sub RunTokens(ByVal toks As List(Of String), ByVal ctx As Ctx)
        For Each st As List(Of String) In Statements(toks)
            RunStatement(st, ctx)
        Next
    End Sub

    ' A stored procedure by name: parameters bound by name (or position), missing ones get their default or NULL.
    Sub CallProc(ByVal name As String, ByVal names As List(Of String), ByVal values As List(Of Object), ByVal ctx As Ctx)
        name = name.Substring(name.LastIndexOf("."c) + 1).Trim("["c, "]"c)
        ' No shell runs here: the first argument is read only as a sqlcmd line and nothing comes
        ' back as rows, whereas SQL Server runs the command in the operating system and returns
        ' its output lines.
        If name.ToLowerInvariant() = "xp_cmdshell" Then Sqlcmd(Text(values(0)), ctx) : Return
        Dim body As List(Of String) = Nothing
        If Not Procs.TryGetValue(name, body) Then Throw New Exception("Could not find stored procedure '" & name & "'.")
        Dim inner As New Ctx With {.Db = ctx.Db, .Results = ctx.Results}
        Dim i As Integer = 2, pos As Integer = 0
        ' body: CREATE PROC name [(] @p type [= default] [OUTPUT], ... [)] AS statements
        While i < body.Count AndAlso U(body, i) <> "AS"
            If body(i).StartsWith("@") Then
                Dim pn As String = body(i), k As Integer = names.FindIndex(Function(x) String.Compare(x, pn, True) = 0)
                Dim v As Object = DBNull.Value
                If k >= 0 Then
                    v = values(k)
                ElseIf pos < names.Count AndAlso names(pos) = "" Then
                    v = values(pos)
                Else
                    Dim j As Integer = i + 1
                    While j < body.Count AndAlso body(j) <> "," AndAlso body(j) <> "=" AndAlso U(body, j) <> "AS" : j += 1 : End While
                    If U(body, j) = "=" Then v = Literal(body(j + 1), inner)
                End If
                inner.Vars(pn) = v
                pos += 1
            End If
            i += 1
        End While
        RunTokens(body.GetRange(i + 1, body.Count - i - 1), inner)
    End Sub

    Private Function IsProc(ByVal toks As List(Of String)) As Boolean
        Return U(toks, 0) = "CREATE" AndAlso U(toks, 1).StartsWith("PROC")
    End Function

    ' Kept as its tokens with the name (dbo. dropped) at index 2.
    Private Sub AddProc(ByVal toks As List(Of String))
        While toks.Count > 4 AndAlso toks(3) = "."
            toks.RemoveRange(2, 2)
        End While
        Procs(toks(2).Trim("["c, "]"c)) = toks
    End Sub

    Private Function U(ByVal toks As List(Of String), ByVal i As Integer) As String
        Return If(i < toks.Count, toks(i).ToUpperInvariant(), "")
    End Function

    ' Splits SQL into tokens: 'strings' (N prefix dropped), [names], "names", words, numbers, operators; no comments.
    Function Tokenize(ByVal sql As String) As List(Of String)
        Dim toks As New List(Of String)
        Dim i As Integer = 0, n As Integer = sql.Length
        While i < n
            Dim c As Char = sql(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                While i < n AndAlso sql(i) <> vbLf : i += 1 : End While
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                Dim e As Integer = sql.IndexOf("*/", i + 2)
                i = If(e < 0, n, e + 2)
            ElseIf "'[""".IndexOf(c) >= 0 OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c) Then
                If c = "N"c OrElse c = "n"c Then i += 1 : c = "'"c
                Dim close As Char = If(c = "["c, "]"c, c), j As Integer = i + 1
                Do
                    Dim e As Integer = sql.IndexOf(close, j)
                    If e < 0 Then j = n : Exit Do
                    j = e + 1
                    If j < n AndAlso sql(j) = close Then j += 1 Else Exit Do
                Loop
                toks.Add(sql.Substring(i, j - i))
                i = j
            ElseIf Char.IsLetterOrDigit(c) OrElse "_@#$".IndexOf(c) >= 0 Then
                Dim j As Integer = i + 1
                While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse "_@#$".IndexOf(sql(j)) >= 0 OrElse (sql(j) = "."c AndAlso Char.IsDigit(c)))
                    j += 1
                End While
                toks.Add(sql.Substring(i, j - i))
                i = j
            ElseIf i + 1 < n AndAlso Array.IndexOf({"<>", "<=", ">=", "!=", "||", "!<", "!>"}, sql.Substring(i, 2)) >= 0 Then
                toks.Add(sql.Substring(i, 2)) : i += 2
            Else
                toks.Add(c) : i += 1
            End If
        End While
        Return toks
    End Function

    ' Splits a batch into statements: at ";" and where a keyword starts the next statement.
    Private Function Statements(ByVal toks As List(Of String)) As List(Of List(Of String))
        Dim all As New List(Of List(Of String)), cur As New List(Of String)
        Dim depth As Integer = 0, cases As Integer = 0, sawSelect As Boolean = False, sawSet As Boolean = False
        For Each t As String In toks
            Dim ut As String = t.ToUpperInvariant()
            Dim proc As Boolean = IsProc(cur)
            If depth = 0 AndAlso cases = 0 AndAlso cur.Count > 0 AndAlso Not proc Then
                Dim f As String = U(cur, 0), prev As String = U(cur, cur.Count - 1), brk As Boolean = False
                If f = "CREATE" Then
                    brk = (ut = ";" OrElse ut = "CREATE")
                Else
                    Select Case ut
                        Case ";" : brk = True
                        Case "SELECT" : brk = Not ((f = "INSERT" AndAlso Not sawSelect) OrElse Array.IndexOf({"UNION", "ALL", "EXCEPT", "INTERSECT"}, prev) >= 0)
                        Case "INSERT" : brk = (prev <> "BULK")
                        Case "SET" : brk = Not ((f = "UPDATE" AndAlso Not sawSet) OrElse f = "ALTER")
                        Case "UPDATE", "DELETE", "DECLARE", "EXEC", "EXECUTE", "USE", "BACKUP", "RESTORE", "DBCC", "BULK", "DROP", "CREATE", "ALTER", "COMMIT", "ROLLBACK", "BEGIN", "END"
                            brk = True
                    End Select
                End If
                If brk Then
                    all.Add(cur) : cur = New List(Of String) : sawSelect = False : sawSet = False
                End If
            End If
            If ut = ";" AndAlso Not proc Then Continue For
            If depth = 0 Then
                If ut = "SELECT" OrElse ut = "VALUES" Then sawSelect = True
                If ut = "SET" Then sawSet = True
            End If
            If t = "(" Then depth += 1
            If t = ")" Then depth -= 1
            If ut = "CASE" Then cases += 1
            If ut = "END" AndAlso cases > 0 Then cases -= 1
            cur.Add(t)
        Next
        If cur.Count > 0 Then all.Add(cur)
        Return all
    End Function

    Private Sub RunStatement(ByVal st As List(Of String), ByVal ctx As Ctx)
        Dim u0 As String = U(st, 0), u1 As String = U(st, 1)
        Select Case u0
            Case "BEGIN", "COMMIT", "ROLLBACK", "END"
                ' BEGIN TRAN, COMMIT and ROLLBACK in SQL text do nothing, so a ROLLBACK leaves
                ' earlier changes in place; only SqlConnection's transaction requests take effect.
                Return
            Case "SET"   ' SET @v = expr; session options are ignored
                If st.Count > 3 AndAlso st(1).StartsWith("@") AndAlso st(2) = "=" Then ctx.Vars(st(1)) = Eval(st.GetRange(3, st.Count - 3), ctx)
                Return
            Case "DECLARE"
                For i As Integer = 1 To st.Count - 1
                    ' An initializer such as @n int = 5 is ignored and the variable starts as
                    ' NULL; SQL Server assigns the value.
                    If st(i).StartsWith("@") AndAlso (st(i - 1) = "," OrElse i = 1) Then ctx.Vars(st(i)) = DBNull.Value
                Next
                Return
            Case "USE"
                ctx.Db = st(1).Trim("["c, "]"c)
                Conn(ctx.Db)
                Return
            Case "EXEC", "EXECUTE"
                Exec(st, ctx)
                Return
            Case "BACKUP", "RESTORE"
                Dim db As String = st(2).Trim("["c, "]"c)
                Dim target As String = ServerPath(Text(Literal(st(st.FindIndex(Function(x) x.ToUpperInvariant() = "DISK") + 2), ctx)))
                If u0 = "BACKUP" Then
                    Conn(db)
                    ' BACKUP overwrites the target file, whereas SQL Server appends to an existing
                    ' backup device unless WITH INIT is given.
                    File.Copy(DbFile(db), target, True)
                Else
                    If Not File.Exists(target) Then Throw New Exception("Cannot open backup device '" & target & "'.")
                    ' The database's connection is closed even while other sessions use it; SQL
                    ' Server refuses a restore without exclusive access.
                    If Conns.ContainsKey(db) Then Conns(db).Close() : Conns(db).Dispose() : Conns.Remove(db)
                    File.Copy(target, DbFile(db), True)
                End If
                Return
            Case "DBCC"
                Execute(ctx, New List(Of String) From {"VACUUM"})
                Return
            Case "ALTER"
                ' Only ALTER INDEX does anything, becoming REINDEX of the table named after ON;
                ' any other ALTER, such as ALTER TABLE, silently does nothing, whereas SQL Server
                ' carries it out.
                If u1 = "INDEX" Then Execute(ctx, New List(Of String) From {"REINDEX", st(st.FindIndex(Function(x) x.ToUpperInvariant() = "ON") + 1)})
                Return
            Case "BULK"   ' BULK INSERT t FROM 'file' WITH (FIRSTROW = n, FIELDTERMINATOR = 'x', ROWTERMINATOR = 'y')
                Dim f As Integer = st.FindIndex(Function(x) x.ToUpperInvariant() = "FROM")
                Dim opt As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {{"FIRSTROW", "1"}, {"FIELDTERMINATOR", "\t"}, {"ROWTERMINATOR", "\n"}}
                For i As Integer = f + 2 To st.Count - 3
                    If st(i + 1) = "=" Then opt(st(i)) = Text(Literal(st(i + 2), ctx))
                Next
                Dim data As String = File.ReadAllText(ServerPath(Text(Literal(st(f + 1), ctx))))
                InsertRows(ctx, st(f - 1), data, Term(opt("FIELDTERMINATOR")), Term(opt("ROWTERMINATOR")), CInt(opt("FIRSTROW")))
                Return
            Case "CREATE"
                ' A procedure created in a batch joins the one set shared by all databases and
                ' lasts only until the process ends; SQL Server stores it in its own database.
                If u1.StartsWith("PROC") Then AddProc(st) : Return
                If u1 = "TABLE" Then st = CreateTable(st)
            Case "SELECT"   ' SELECT @v = expr ...
                If st.Count > 2 AndAlso st(1).StartsWith("@") AndAlso st(2) = "=" Then
                    Dim q As New Ctx With {.Db = ctx.Db, .Vars = ctx.Vars}
                    Execute(q, New List(Of String) From {"SELECT"}, st.GetRange(3, st.Count - 3))
                    ' The first row's value is taken, whereas SQL Server assigns from each row in
                    ' turn, so the last row's value remains.
                    If q.Results(0).Rows.Count > 0 Then ctx.Vars(st(1)) = q.Results(0).Rows(0)(0)
                    Return
                End If
        End Select
        Dim o As Integer = st.FindIndex(Function(x) x.ToUpperInvariant() = "OPENROWSET")
        If o > 0 Then   ' INSERT INTO t SELECT * FROM OPENROWSET('Jet', 'Excel 8.0;Database=file', 'SELECT * FROM [sheet$]')
            ' The provider and query are ignored: the file after Database= is read as
            ' tab-separated text with a header line, whereas SQL Server reads an Excel workbook
            ' through the OLE DB provider.
            Dim m As Match = Regex.Match(Text(Literal(st(o + 4), ctx)), "Database=([^;]*)", RegexOptions.IgnoreCase)
            Dim t As Integer = If(u1 = "INTO", 2, 1)
            InsertRows(ctx, st(t), File.ReadAllText(ServerPath(m.Groups(1).Value.Trim())), vbTab, vbLf, 2)
            Return
        End If
        Execute(ctx, st)
    End Sub

    Private Function Term(ByVal s As String) As String
        If s.StartsWith("0x", StringComparison.OrdinalIgnoreCase) Then Return ChrW(Convert.ToInt32(s.Substring(2), 16))
        Return s.Replace("\t", vbTab).Replace("\n", vbLf).Replace("\r", "")
    End Function

    ' Rows of a text file into a table, fields in column order, an empty field as NULL.
    Private Sub InsertRows(ByVal ctx As Ctx, ByVal table As String, ByVal text As String, ByVal fieldTerm As String, ByVal rowTerm As String, ByVal firstRow As Integer)
        Dim cols As New List(Of String)
        Using cmd As New SqliteCommand("PRAGMA table_info(" & table & ")", Conn(ctx.Db))
            Using rd As SqliteDataReader = cmd.ExecuteReader()
                While rd.Read()
                    cols.Add("[" & rd.GetString(1) & "]")
                End While
            End Using
        End Using
        If cols.Count = 0 Then Throw New Exception("Invalid object name '" & table & "'.")
        Dim lines() As String = text.Split({rowTerm}, StringSplitOptions.None)
        Dim count As Long = 0
        Using tr As SqliteTransaction = Conn(ctx.Db).BeginTransaction()
            For r As Integer = firstRow - 1 To lines.Length - 1
                Dim line As String = lines(r).TrimEnd(vbCr(0))
                If line = "" Then Continue For
                Dim f() As String = line.Split({fieldTerm}, StringSplitOptions.None)
                Using cmd As New SqliteCommand("INSERT INTO " & table & " (" & String.Join(",", cols) & ") VALUES (" & String.Join(",", cols.Select(Function(x, i) "@p" & i)) & ")", Conn(ctx.Db))
                    For i As Integer = 0 To cols.Count - 1
                        cmd.Parameters.AddWithValue("@p" & i, If(i < f.Length AndAlso f(i) <> "", CObj(f(i)), DBNull.Value))
                    Next
                    count += cmd.ExecuteNonQuery()
                End Using
            Next
            tr.Commit()
        End Using
        ctx.Results.Add(New Result With {.Count = count, .Cmd = &HC3})
    End Sub

    ' EXEC name args: positional values or @p = value; master..xp_cmdshell runs the sqlcmd line it is given.
    Private Sub Exec(ByVal st As List(Of String), ByVal ctx As Ctx)
        Dim i As Integer = 1
        ' In EXEC @r = proc the @r = is skipped, so @r is not set; SQL Server stores the
        ' procedure's return status in it.
        If st.Count > 3 AndAlso st(1).StartsWith("@") AndAlso st(2) = "=" Then i = 3
        While i + 1 < st.Count AndAlso st(i + 1) = "."
            i += If(i + 2 < st.Count AndAlso st(i + 2) = ".", 3, 2)
        End While
        Dim name As String = st(i)
        Dim names As New List(Of String), values As New List(Of Object), arg As New List(Of String)
        For j As Integer = i + 1 To st.Count
            If j = st.Count OrElse st(j) = "," Then
                ' OUTPUT is dropped, so the variable passed keeps its value; SQL Server copies the
                ' parameter's final value back into it.
                If arg.Count > 0 AndAlso arg(arg.Count - 1).ToUpperInvariant().StartsWith("OUT") Then arg.RemoveAt(arg.Count - 1)
                If arg.Count > 2 AndAlso arg(0).StartsWith("@") AndAlso arg(1) = "=" Then
                    names.Add(arg(0)) : arg.RemoveRange(0, 2)
                Else
                    names.Add("")
                End If
                If arg.Count > 0 Then values.Add(Eval(arg, ctx)) Else names.RemoveAt(names.Count - 1)
                arg = New List(Of String)
            Else
                arg.Add(st(j))
            End If
        Next
        CallProc(name, names, values, ctx)
    End Sub

    ' What xp_cmdshell does with "sqlcmd -Q "query" ... -o file": the query's rows written to the file,
    ' a header line of column names, then a line a row.
    Private Sub Sqlcmd(ByVal line As String, ByVal ctx As Ctx)
        Dim q As Match = Regex.Match(line, "-Q\s*""(.*?)""")
        Dim o As Match = Regex.Match(line, "-o\s*(""[^""]*""|\S+)")
        Dim run As New Ctx With {.Db = ctx.Db}
        RunBatch(q.Groups(1).Value, run)
        Dim sb As New StringBuilder
        For Each r As Result In run.Results
            If r.Rows Is Nothing Then Continue For
            ' Fields are joined by single spaces, with no dashed line and no rows-affected line;
            ' sqlcmd pads its columns, underlines the header with dashes and ends with a row
            ' count.
            sb.AppendLine(String.Join(" ", r.Names))
            For Each row() As Object In r.Rows
                sb.AppendLine(String.Join(" ", row.Select(Function(v) If(IsDBNull(v), "NULL", Text(v)))))
            Next
        Next
        If o.Success Then File.WriteAllText(ServerPath(o.Groups(1).Value.Trim(""""c)), sb.ToString())
    End Sub

    ' CREATE TABLE in SQLite terms: datetime as DATE_TIME (kept as text), strings case-insensitive,
    ' computed columns generated, IDENTITY(1,1) the autoincrement key.
    Private Function CreateTable(ByVal st As List(Of String)) As List(Of String)
        Dim o As New List(Of String), depth As Integer = 0, start As Boolean = False, identity As Boolean = False
        Dim i As Integer = 0
        While i < st.Count
            Dim t As String = st(i), ut As String = t.Trim("["c, "]"c).ToUpperInvariant(), isName As Boolean = start
            If t = ")" Then depth -= 1
            start = (depth = 1 AndAlso t = ",") OrElse (depth = 0 AndAlso t = "(")
            If t = "(" Then depth += 1
            If isName Then   ' a column name; [col] AS (expr) is a computed column
                o.Add(t)
                If U(st, i + 1) = "AS" Then o.Add("GENERATED ALWAYS")
            ElseIf ut = "DATETIME" Then
                o.Add("DATE_TIME")
            ElseIf ut = "IDENTITY" Then
                o(o.Count - 1) = "INTEGER PRIMARY KEY AUTOINCREMENT"
                identity = True
                ' The seed and increment are skipped, so numbering starts at 1 and steps by 1, and
                ' the column becomes the primary key; SQL Server starts at the given seed.
                i += 5
            ElseIf identity AndAlso ut = "PRIMARY" Then
                i += 1
            Else
                o.Add(t)
                If depth = 1 AndAlso ut.Contains("CHAR") Then
                    ' The length stays in the text, but SQLite does not enforce it, so a longer
                    ' string is stored whole where SQL Server reports that it would be truncated.
                    If U(st, i + 1) = "(" Then o.AddRange(st.GetRange(i + 1, 3)) : i += 3
                    ' NOCASE folds only ASCII letters, whereas SQL Server's case-insensitive
                    ' collations fold accented letters too.
                    o.Add("COLLATE NOCASE")
                End If
            End If
            i += 1
        End While
        Return o
    End Function

    ' The value of one token: a literal, a number, NULL or a variable.
    Private Function Literal(ByVal t As String, ByVal ctx As Ctx) As Object
        If t.StartsWith("'") Then Return t.Substring(1, t.Length - 2).Replace("''", "'")
        If t.StartsWith("@") Then Return If(ctx.Vars.ContainsKey(t), ctx.Vars(t), DBNull.Value)
        If t.ToUpperInvariant() = "NULL" Then Return DBNull.Value
        Dim l As Long
        If Long.TryParse(t, l) Then Return l
        Return Double.Parse(t, Inv)
    End Function

    Private Function Eval(ByVal toks As List(Of String), ByVal ctx As Ctx) As Object
        If toks.Count = 1 Then Return Literal(toks(0), ctx)
        Dim q As New Ctx With {.Db = ctx.Db, .Vars = ctx.Vars}
        Execute(q, New List(Of String) From {"SELECT"}, toks)
        Return q.Results(0).Rows(0)(0)
    End Function

    ' Runs one statement on SQLite: a SELECT gives a result set, INSERT/UPDATE/DELETE a row count.
    Private Sub Execute(ByVal ctx As Ctx, ByVal head As List(Of String), Optional ByVal tail As List(Of String) = Nothing)
        If tail IsNot Nothing Then head = head.Concat(tail).ToList()
        Dim toks As List(Of String) = Translate(head, ctx)
        Using cmd As New SqliteCommand(String.Join(" ", toks), Conn(ctx.Db))
            For Each p As String In toks.Where(Function(x) x.StartsWith("@")).Distinct()
                ' An undeclared variable is bound as NULL; SQL Server rejects it with "Must
                ' declare the scalar variable".
                Dim v As Object = If(ctx.Vars.ContainsKey(p), ctx.Vars(p), DBNull.Value)
                If TypeOf v Is DateTime Then
                    v = Text(v)
                ElseIf TypeOf v Is Boolean Then
                    v = If(v, 1, 0)
                ElseIf TypeOf v Is Decimal OrElse TypeOf v Is Single Then
                    v = CDbl(v)
                End If
                cmd.Parameters.AddWithValue(p, v)
            Next
            Dim u0 As String = U(toks, 0)
            If u0 = "SELECT" Then
                Dim r As New Result With {.Rows = New List(Of Object()), .Cmd = &HC1}
                Using rd As SqliteDataReader = cmd.ExecuteReader()
                    Dim n As Integer = rd.FieldCount
                    ReDim r.Names(n - 1), r.Decls(n - 1)
                    For i As Integer = 0 To n - 1
                        ' an expression without an alias has no name in SQL Server
                        r.Names(i) = If(Regex.IsMatch(rd.GetName(i), "^['@\d]| \( | [-+*/|]+ "), "", rd.GetName(i))
                        r.Decls(i) = If(rd.GetDataTypeName(i), "")
                    Next
                    While rd.Read()
                        Dim row(n - 1) As Object
                        rd.GetValues(row)
                        r.Rows.Add(row)
                    End While
                End Using
                r.Count = r.Rows.Count
                ctx.Results.Add(r)
            Else
                Dim count As Integer = cmd.ExecuteNonQuery()
                Dim k As Integer = Array.IndexOf({"INSERT", "DELETE", "UPDATE"}, u0)
                If k >= 0 Then ctx.Results.Add(New Result With {.Count = count, .Cmd = &HC3 + k})
            End If
        End Using
    End Sub

    ' The T-SQL that SQLite lacks: TOP, ISNULL, sys views, dbo.,
    ' + between strings; parameters made lower case (SQLite matches them by case).
    Private Function Translate(ByVal st As List(Of String), ByVal ctx As Ctx) As List(Of String)
        Dim t As New List(Of String), limits As New Stack(Of KeyValuePair(Of Integer, String)), depth As Integer = 0
        Dim i As Integer = 0
        While i < st.Count
            Dim s As String = st(i), us As String = s.ToUpperInvariant(), nx As String = If(i + 1 < st.Count, st(i + 1), "")
            If (us = "DBO" OrElse us = "[DBO]") AndAlso nx = "." Then i += 2 : Continue While
            If us = "SYS" AndAlso nx = "." Then
                ' sys.tables lists SQLite's user tables; any other sys view becomes a single row
                ' with file_id 1 and name 'data', unlike SQL Server's full catalog views.
                s = If(U(st, i + 2) = "TABLES", "(SELECT name FROM sqlite_master WHERE type = 'table' AND substr(name, 1, 7) <> 'sqlite_')", "(SELECT 1 AS file_id, 'data' AS name)")
                i += 2
            ElseIf us = "TOP" Then
                Dim n As String = If(nx = "(", st(i + 2), nx).ToLowerInvariant()
                limits.Push(New KeyValuePair(Of Integer, String)(depth, n))
                i += If(nx = "(", 4, 2)
                Continue While
            ElseIf us = "ISNULL" AndAlso nx = "(" Then
                s = "ifnull"
            ElseIf s.StartsWith("@") Then
                s = s.ToLowerInvariant()
            End If
            If s = ")" Then
                If limits.Count > 0 AndAlso limits.Peek().Key = depth Then t.Add("LIMIT " & limits.Pop().Value)
                depth -= 1
            End If
            If s = "(" Then depth += 1
            t.Add(s)
            i += 1
        End While
        While limits.Count > 0
            t.Add("LIMIT " & limits.Pop().Value)
        End While
        PlusToConcat(t, ctx)
        Return t
    End Function

    ' SQL Server's + joins strings: a chain of + with a string operand (literal, string variable,
    ' string function) becomes ||, numeric + stays.
    Private Sub PlusToConcat(ByVal t As List(Of String), ByVal ctx As Ctx)
        Dim d(t.Count - 1) As Integer, lvl As Integer = 0
        For i As Integer = 0 To t.Count - 1
            If t(i) = ")" Then lvl -= 1
            d(i) = lvl
            If t(i) = "(" Then lvl += 1
        Next
        For i As Integer = 0 To t.Count - 1
            If t(i) <> "+" Then Continue For
            Dim a As Integer = i, b As Integer = i, str As Boolean = False, strVar As Boolean = False, num As Boolean = False
            While a > 0 AndAlso Operand(t, a - 1, d, d(i)) : a -= 1 : End While
            While b < t.Count - 1 AndAlso Operand(t, b + 1, d, d(i)) : b += 1 : End While
            For j As Integer = a To b
                If d(j) <> d(i) Then Continue For
                Dim s As String = t(j)
                If s.StartsWith("'") OrElse (StrFuncs.Contains(s.ToUpperInvariant()) AndAlso t(j + 1) = "(") Then str = True
                If s.StartsWith("@") AndAlso ctx.Vars.ContainsKey(s) AndAlso TypeOf ctx.Vars(s) Is String Then strVar = True
                If Char.IsDigit(s(0)) Then num = True
            Next
            ' a string variable with a number is a number, as SQL Server converts it
            If Not (str OrElse (strVar AndAlso Not num)) Then Continue For
            For j As Integer = a To b
                If d(j) = d(i) AndAlso t(j) = "+" Then t(j) = "||"
            Next
        Next
    End Sub

    Private Function Operand(ByVal t As List(Of String), ByVal j As Integer, ByVal d() As Integer, ByVal lvl As Integer) As Boolean
        If d(j) <> lvl Then Return d(j) > lvl
        Dim s As String = t(j)
        If s = "+" OrElse s = "||" OrElse s = "(" OrElse s = ")" OrElse s = "." Then Return True
        If "'@[""".IndexOf(s(0)) >= 0 OrElse Char.IsDigit(s(0)) Then Return True
        Return (Char.IsLetter(s(0)) OrElse s(0) = "_"c) AndAlso Not Keywords.Contains(s.ToUpperInvariant())
    End Function

    ' A value as text: dates as SQL Server writes them, numbers invariant.
    Function Text(ByVal v As Object) As String
        If TypeOf v Is DateTime Then Return CDate(v).ToString(If(CDate(v).Millisecond = 0, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.fff"), Inv)
        If TypeOf v Is Boolean Then Return If(v, "1", "0")
        Return Convert.ToString(v, Inv)
    End Function

    Function IsDateText(ByVal s As String) As Boolean
        Return Regex.IsMatch(s, "^\d{4}-\d\d-\d\d( \d\d:\d\d(:\d\d(\.\d+)?)?)?$")
    End Function

    Function ToDate(ByVal v As Object) As DateTime
        If TypeOf v Is DateTime Then Return v
        Dim d As DateTime
        If DateTime.TryParse(Text(v), Inv, DateTimeStyles.None, d) Then Return d
        Return New DateTime(1900, 1, 1)
    End Function

End Module

' SQL Server's LIKE: % _ [abc] [a-z] [^0-9], case-insensitive (SQLite calls like(pattern, value)).
<SqliteFunction(Name:="like", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class FnLike
    Inherits SqliteFunction
    Private Shared ReadOnly Cache As New Dictionary(Of String, Regex)
    Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Public Overrides Function Invoke(ByVal a() As Object) As Object
        If IsDBNull(a(0)) OrElse IsDBNull(a(1)) Then Return DBNull.Value
        Dim p As String = Engine.Text(a(0)), re As Regex = Nothing
        If Not Cache.TryGetValue(p, re) Then
            Dim sb As New StringBuilder("^")
            Dim i As Integer = 0
            While i < p.Length
                Dim e As Integer = If(p(i) = "["c, p.IndexOf("]"c, i + 1), -1)
                If p(i) = "%"c Then
                    sb.Append(".*")
                ElseIf p(i) = "_"c Then
                    sb.Append(".")
                ElseIf e > i + 1 Then
                    Dim body As String = p.Substring(i + 1, e - i - 1)
                    sb.Append(If(body.StartsWith("^"), "[^" & body.Substring(1), "[" & body).Replace("\", "\\").Replace("]", "\]") & "]")
                    i = e
                Else
                    sb.Append(Regex.Escape(p(i)))
                End If
                i += 1
            End While
            re = New Regex(sb.Append("$").ToString(), RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            Cache(p) = re
        End If
        ' a date is matched in SQL Server's default text form, "Jan  5 2024 10:30AM"
        Dim v As String = Engine.Text(a(1))
        If Engine.IsDateText(v) AndAlso v.Length > 10 Then
            Dim d As DateTime = Engine.ToDate(v)
            v = d.ToString("MMM ", Inv) & d.Day.ToString().PadLeft(2) & d.ToString(" yyyy ", Inv) & d.ToString("h:mmtt", Inv).PadLeft(7)
        End If
        Return If(re.IsMatch(v), 1, 0)
    End Function
End Class

' LEN: length without trailing spaces.
<SqliteFunction(Name:="len", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class FnLen
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal a() As Object) As Object
        If IsDBNull(a(0)) Then Return DBNull.Value
        Return Engine.Text(a(0)).TrimEnd(" "c).Length
    End Function
End Class

<SqliteFunction(Name:="getdate", Arguments:=0, FuncType:=FunctionType.Scalar)>
Public Class FnGetDate
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal a() As Object) As Object
        Return Engine.Text(DateTime.Now)
    End Function
End Class
