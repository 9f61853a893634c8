' Stands in for Microsoft SQL Server: a TDS listener on 127.0.0.1 that System.Data.SqlClient connects to
' unchanged. Each database is a SQLite file (DATAFOLDER\X.db) that Engine (TSql.vb) works on.
' Usage: mono SqlServer.exe PORT DATAFOLDER SCHEMAFILE
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module SqlServer

    ' One request at a time: the SQLite connections are shared by every client.
    Private ReadOnly Gate As New Object

    Class Session
        Public Db As String, LoginDb As String
        Public PacketSize As Integer = 4096
        ' The open transaction of SqlConnection.BeginTransaction; it spans the shared SQLite
        ' connection of its database, so it takes in whatever runs there until it ends.
        Public Tran As Mono.Data.Sqlite.SqliteTransaction
    End Class

    Sub Main(ByVal args() As String)
        Engine.Start(args(1), args(2))
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("listening on " & args(0))
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim t As New Thread(AddressOf Serve)
            t.IsBackground = True
            t.Start(client)
        Loop
    End Sub

    Private Sub Serve(ByVal o As Object)
        Dim client As TcpClient = o
        Dim s As NetworkStream = client.GetStream()
        Dim ses As New Session
        Try
            Do
                Dim type As Integer, status As Integer
                Dim msg() As Byte = ReadMessage(s, type, status)
                If msg Is Nothing Then Exit Do
                Dim w As New TdsWriter
                SyncLock Gate
                    Select Case type
                        Case &H12 : Prelogin(w)
                        Case &H10 : Login(msg, ses, w)
                        Case &H1, &H3
                            ' RESETCONNECTION: a pooled connection starts again in its login database.
                            If (status And &H18) <> 0 Then ses.Db = ses.LoginDb
                            Request(type, msg, ses, w)
                        Case &H6 : w.Done(&HFD, &H20, 0, 0)
                        Case &HE : Transaction(msg, ses, w)
                    End Select
                End SyncLock
                Send(s, w.ToArray(), ses.PacketSize)
            Loop
        Catch ex As Exception
        Finally
            ' A client gone in a transaction loses it, as on SQL Server.
            SyncLock Gate
                If ses.Tran IsNot Nothing Then ses.Tran.Rollback()
            End SyncLock
            client.Close()
        End Try
    End Sub

    Private Function ReadExact(ByVal s As Stream, ByVal n As Integer) As Byte()
        Dim b(n - 1) As Byte, got As Integer = 0
        While got < n
            Dim r As Integer = s.Read(b, got, n - got)
            If r <= 0 Then Return Nothing
            got += r
        End While
        Return b
    End Function

    ' A TDS message: packets (8 byte header, length big-endian) until the end-of-message bit.
    Private Function ReadMessage(ByVal s As Stream, ByRef type As Integer, ByRef status As Integer) As Byte()
        Dim ms As New MemoryStream
        Do
            Dim h() As Byte = ReadExact(s, 8)
            If h Is Nothing Then Return Nothing
            type = h(0) : status = status Or h(1)
            Dim body() As Byte = ReadExact(s, h(2) * 256 + h(3) - 8)
            If body Is Nothing Then Return Nothing
            ms.Write(body, 0, body.Length)
            If (h(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function

    Private Sub Send(ByVal s As Stream, ByVal data() As Byte, ByVal packetSize As Integer)
        Dim pos As Integer = 0, id As Integer = 1
        Do
            Dim n As Integer = Math.Min(packetSize - 8, data.Length - pos)
            Dim last As Boolean = pos + n >= data.Length
            Dim p(n + 7) As Byte
            p(0) = 4 : p(1) = If(last, 1, 0) : p(2) = (n + 8) \ 256 : p(3) = (n + 8) Mod 256 : p(6) = id Mod 256
            Array.Copy(data, pos, p, 8, n)
            s.Write(p, 0, p.Length)
            pos += n : id += 1
            If last Then Exit Do
        Loop
    End Sub

    ' Prelogin answer: version 15.0, encryption not supported, no instance, no MARS.
    Private Sub Prelogin(ByVal w As TdsWriter)
        w.Bytes(0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 4, 4, 0, 38, 0, 1, &HFF)
        w.Bytes(15, 0, 7, &HD0, 0, 0, 2, 0, 0, 0, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' Any login is accepted here: the user name and password are never read, whereas SQL Server
    ''' checks them and refuses a wrong one.
    ''' </summary>
    Private Sub Login(ByVal m() As Byte, ByVal ses As Session, ByVal w As TdsWriter)
        ses.PacketSize = Math.Max(512, BitConverter.ToInt32(m, 8))
        Dim db As String = Encoding.Unicode.GetString(m, BitConverter.ToUInt16(m, 68), BitConverter.ToUInt16(m, 70) * 2)
        If db = "" Then db = "master"
        ses.Db = db : ses.LoginDb = db
        Try
            Engine.Conn(db)
        Catch ex As Exception
            ' A database that cannot be opened is only logged and the login still succeeds,
            ' whereas SQL Server fails such a login.
            Console.Error.WriteLine(db & ": " & ex.Message)
        End Try
        w.EnvChange(1, db, "master")
        w.B(&HE3) : w.U16(8) : w.Bytes(7, 5, 9, 4, &HD0, 0, &H34, 0)
        Dim ack As New TdsWriter
        ack.Bytes(1, m(7), m(6), m(5), m(4))
        ack.BVarChar("SQL Server")
        ack.Bytes(15, 0, 7, &HD0)
        w.Token(&HAD, ack)
        w.EnvChange(4, ses.PacketSize.ToString, "4096")
        w.Done(&HFD, 0, 0, 0)
    End Sub

    ' Transaction manager request (14): begin (5), commit (7) or rollback (8) of the session's
    ' transaction, answered with the ENVCHANGE (8, 9 or 10) that carries its descriptor.
    Private Sub Transaction(ByVal m() As Byte, ByVal ses As Session, ByVal w As TdsWriter)
        Dim kind As Integer = BitConverter.ToUInt16(m, BitConverter.ToInt32(m, 0))
        Dim e As New TdsWriter
        If kind = 5 Then
            ses.Tran = Engine.Conn(ses.Db).BeginTransaction()
            e.Bytes(8, 8) : e.I64(1) : e.B(0)
        Else
            If kind = 7 Then ses.Tran.Commit() Else If ses.Tran IsNot Nothing Then ses.Tran.Rollback()
            ses.Tran = Nothing
            e.Bytes(If(kind = 7, 9, 10), 0, 8) : e.I64(1)
        End If
        w.Token(&HE3, e)
        w.Done(&HFD, 0, 0, 0)
    End Sub

    ' SQL batch (1) or RPC (3): run it, then answer with its results, an error, and the final DONE.
    Private Sub Request(ByVal type As Integer, ByVal m() As Byte, ByVal ses As Session, ByVal w As TdsWriter)
        Dim p As Integer = BitConverter.ToInt32(m, 0)
        Dim ctx As New Engine.Ctx
        ctx.Db = ses.Db
        Dim doneTok As Integer = If(type = 3, &HFF, &HFD)
        Dim errorText As String = Nothing
        Try
            If type = 1 Then
                ' Here an exception ends the whole batch, and the results gathered before it still
                ' go out; in SQL Server many errors, such as a constraint violation, end only
                ' their own statement and the batch goes on.
                Engine.RunBatch(Encoding.Unicode.GetString(m, p, m.Length - p), ctx)
            Else
                Dim nameLen As Integer = BitConverter.ToUInt16(m, p) : p += 2
                Dim name As String
                If nameLen = &HFFFF Then
                    name = If(BitConverter.ToUInt16(m, p) = 10, "sp_executesql", "")
                    p += 2
                Else
                    name = Encoding.Unicode.GetString(m, p, nameLen * 2) : p += nameLen * 2
                End If
                p += 2
                Dim names As New List(Of String), values As New List(Of Object)
                While p < m.Length
                    Dim n As Integer = m(p)
                    Dim pn As String = Encoding.Unicode.GetString(m, p + 1, n * 2)
                    p += 1 + n * 2
                    If pn <> "" AndAlso Not pn.StartsWith("@") Then pn = "@" & pn
                    names.Add(pn)
                    values.Add(ReadValue(m, p))
                End While
                If name.ToLowerInvariant().EndsWith("sp_executesql") Then
                    For i As Integer = 2 To names.Count - 1
                        ctx.Vars(names(i)) = values(i)
                    Next
                    Engine.RunBatch(values(0).ToString(), ctx)
                Else
                    Engine.CallProc(name, names, values, ctx)
                End If
            End If
        Catch ex As Exception
            errorText = System.Text.RegularExpressions.Regex.Replace(ex.Message, "^SQLite error\s*|\r", "").Replace(vbLf, " ").Trim()
        End Try
        If ctx.Db <> ses.Db Then
            w.EnvChange(1, ctx.Db, ses.Db)
            ses.Db = ctx.Db
        End If
        For Each r As Engine.Result In ctx.Results
            WriteResult(w, r, doneTok)
        Next
        Dim st As Integer = 0
        If errorText IsNot Nothing Then
            Dim e As New TdsWriter
            ' Every error goes out as number 50000, severity 16, state 1, carrying SQLite's
            ' message; SQL Server sends each error's own number and text, such as 208 for an
            ' invalid object name.
            e.I32(50000) : e.Bytes(1, 16) : e.U16(errorText.Length) : e.Str(errorText)
            e.BVarChar("127.0.0.1") : e.BVarChar("") : e.I32(1)
            w.Token(&HAA, e)
            st = 2
        End If
        If type = 3 Then
            ' The return status is 0, or -6 after an error, whatever the procedure returns, and no
            ' RETURNVALUE tokens follow; SQL Server sends the procedure's RETURN value and each
            ' OUTPUT parameter.
            w.B(&H79) : w.I32(If(st = 0, 0, -6))
            w.Done(&HFE, st, 0, 0)
        Else
            w.Done(&HFD, st, 0, 0)
        End If
    End Sub

    ' One RPC parameter value (TYPE_INFO then the value) as a .NET value.
    Private Function ReadValue(ByVal m() As Byte, ByRef p As Integer) As Object
        p += 1
        Dim t As Integer = m(p) : p += 1
        Select Case t
            Case &H26, &H68, &H6D, &H6F   ' intn, bitn, floatn, datetimen
                p += 1
                Dim n As Integer = m(p) : p += 1
                If n = 0 Then Return DBNull.Value
                p += n
                Dim q As Integer = p - n
                Select Case t
                    Case &H26 : Return If(n = 1, CLng(m(q)), If(n = 2, CLng(BitConverter.ToInt16(m, q)), If(n = 4, CLng(BitConverter.ToInt32(m, q)), BitConverter.ToInt64(m, q))))
                    Case &H68 : Return CLng(m(q))
                    Case &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(m, q)), BitConverter.ToDouble(m, q))
                    Case Else : Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(m, q)).AddMilliseconds(BitConverter.ToUInt32(m, q + 4) * 10.0 / 3)
                End Select
            Case &H6A, &H6C   ' decimal, numeric: precision, scale, then sign and magnitude
                Dim scale As Integer = m(p + 2) : p += 3
                Dim n As Integer = m(p) : p += 1
                If n = 0 Then Return DBNull.Value
                Dim v As Double = 0
                For i As Integer = n - 1 To 1 Step -1
                    v = v * 256 + m(p + i)
                Next
                Dim sign As Integer = m(p)
                p += n
                Return If(sign = 1, 1, -1) * v / Math.Pow(10, scale)
            Case &HE7, &HA7, &HEF, &HAF, &H23, &H63   ' n/var/char, text, ntext
                Dim wide As Boolean = (t = &HE7 OrElse t = &HEF OrElse t = &H63)
                Dim data As Byte()
                If t = &H23 OrElse t = &H63 Then
                    p += 9
                    Dim n As Integer = BitConverter.ToInt32(m, p) : p += 4
                    If n = -1 Then Return DBNull.Value
                    data = New Byte(n - 1) {} : Array.Copy(m, p, data, 0, n) : p += n
                ElseIf BitConverter.ToUInt16(m, p) = &HFFFF Then   ' (max): partially length-prefixed chunks
                    p += 7
                    If BitConverter.ToInt64(m, p) = -1 Then p += 8 : Return DBNull.Value
                    p += 8
                    Dim ms As New MemoryStream
                    Do
                        Dim n As Integer = BitConverter.ToInt32(m, p) : p += 4
                        If n = 0 Then Exit Do
                        ms.Write(m, p, n) : p += n
                    Loop
                    data = ms.ToArray()
                Else
                    p += 7
                    Dim n As Integer = BitConverter.ToUInt16(m, p) : p += 2
                    If n = &HFFFF Then Return DBNull.Value
                    data = New Byte(n - 1) {} : Array.Copy(m, p, data, 0, n) : p += n
                End If
                Return If(wide, Encoding.Unicode.GetString(data), Encoding.GetEncoding(1252).GetString(data))
        End Select
        Throw New Exception("Parameter type 0x" & Hex(t) & " is not supported.")
    End Function

    ' A result set (COLMETADATA, ROWs) typed by its values, then its DONE with the row count.
    Private Sub WriteResult(ByVal w As TdsWriter, ByVal r As Engine.Result, ByVal doneTok As Integer)
        If r.Rows IsNot Nothing Then
            Dim n As Integer = r.Names.Length
            Dim kinds(n - 1) As Integer
            For c As Integer = 0 To n - 1
                kinds(c) = Kind(r, c)
            Next
            w.B(&H81) : w.U16(n)
            For c As Integer = 0 To n - 1
                w.I32(0) : w.U16(1)
                Select Case kinds(c)
                    Case 1 : w.Bytes(&H26, 4)
                    Case 2 : w.Bytes(&H26, 8)
                    Case 3 : w.Bytes(&H6D, 8)
                    Case 4 : w.Bytes(&H68, 1)
                    Case 5 : w.Bytes(&H6F, 8)
                    Case Else : w.B(&HE7) : w.U16(8000) : w.Bytes(9, 4, &HD0, 0, &H34)
                End Select
                w.BVarChar(r.Names(c))
            Next
            For Each row() As Object In r.Rows
                w.B(&HD1)
                For c As Integer = 0 To n - 1
                    Dim v As Object = row(c)
                    If IsDBNull(v) OrElse v Is Nothing Then
                        If kinds(c) = 6 Then w.U16(&HFFFF) Else w.B(0)
                        Continue For
                    End If
                    Select Case kinds(c)
                        Case 1 : w.B(4) : w.I32(CInt(v))
                        Case 2 : w.B(8) : w.I64(CLng(v))
                        Case 3 : w.B(8) : w.Bytes(BitConverter.GetBytes(CDbl(v)))
                        Case 4 : w.B(1) : w.B(If(CBool(v), 1, 0))
                        Case 5
                            Dim d As DateTime = Engine.ToDate(v)
                            w.B(8) : w.I32((d.Date - New DateTime(1900, 1, 1)).Days)
                            w.I32(CInt(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3)))
                        Case Else
                            Dim s As String = Engine.Text(v)
                            ' Text longer than 4000 characters is cut, and every text column is
                            ' described as nvarchar(4000); SQL Server sends an nvarchar(max) or
                            ' text value whole.
                            If s.Length > 4000 Then s = s.Substring(0, 4000)
                            w.U16(s.Length * 2) : w.Str(s)
                    End Select
                Next
            Next
        End If
        ' Status 0x11 always carries the row count, because SET NOCOUNT ON is not honoured; under
        ' NOCOUNT, SQL Server leaves the count out.
        w.Done(doneTok, &H11, r.Cmd, r.Count)
    End Sub

    ' 1 int, 2 bigint, 3 float, 4 bit, 5 datetime, 6 nvarchar: from the values, else from the declared type.
    Private Function Kind(ByVal r As Engine.Result, ByVal c As Integer) As Integer
        Dim k As Integer = 0
        Dim dateCol As Boolean = r.Decls(c).ToUpperInvariant() = "DATE_TIME", d As DateTime
        For Each row() As Object In r.Rows
            Dim v As Object = row(c), vk As Integer
            If IsDBNull(v) Then Continue For
            If TypeOf v Is Int64 Then
                vk = If(CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue, 1, 2)
            ElseIf TypeOf v Is Int32 OrElse TypeOf v Is Int16 OrElse TypeOf v Is Byte Then
                vk = 1
            ElseIf TypeOf v Is Double OrElse TypeOf v Is Decimal OrElse TypeOf v Is Single Then
                vk = 3
            ElseIf TypeOf v Is Boolean Then
                vk = 4
            ElseIf TypeOf v Is DateTime OrElse (TypeOf v Is String AndAlso If(dateCol, DateTime.TryParse(v, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d), r.Decls(c) = "" AndAlso Engine.IsDateText(v))) Then
                vk = 5
            Else
                Return 6
            End If
            If k = 0 OrElse k = vk Then
                k = vk
            ElseIf k <= 3 AndAlso vk <= 3 Then
                k = Math.Max(k, vk)
            Else
                Return 6
            End If
        Next
        If k <> 0 Then Return k
        Dim t As String = r.Decls(c).ToUpperInvariant()
        If t.Contains("BIGINT") Then Return 2
        If t.Contains("INT") Then Return 1
        If t = "BIT" Then Return 4
        If t.Contains("FLOA") OrElse t.Contains("REAL") OrElse t.Contains("DEC") OrElse t.Contains("NUM") OrElse t.Contains("MONEY") Then Return 3
        If t.Contains("DATE") Then Return 5
        Return 6
    End Function

    ' Builds a token stream, little-endian.
    Class TdsWriter
        Private ReadOnly ms As New MemoryStream
        Sub B(ByVal v As Integer)
            ms.WriteByte(CByte(v And &HFF))
        End Sub
        Sub Bytes(ByVal ParamArray v() As Byte)
            ms.Write(v, 0, v.Length)
        End Sub
        Sub U16(ByVal v As Integer)
            B(v) : B(v >> 8)
        End Sub
        Sub I32(ByVal v As Integer)
            Bytes(BitConverter.GetBytes(v))
        End Sub
        Sub I64(ByVal v As Long)
            Bytes(BitConverter.GetBytes(v))
        End Sub
        Sub Str(ByVal s As String)
            Bytes(Encoding.Unicode.GetBytes(s))
        End Sub
        Sub BVarChar(ByVal s As String)
            B(s.Length) : Str(s)
        End Sub
        Sub Token(ByVal type As Integer, ByVal body As TdsWriter)
            Dim b() As Byte = body.ToArray()
            Me.B(type) : U16(b.Length) : Bytes(b)
        End Sub
        Sub EnvChange(ByVal type As Integer, ByVal newValue As String, ByVal oldValue As String)
            Dim e As New TdsWriter
            e.B(type) : e.BVarChar(newValue) : e.BVarChar(oldValue)
            Token(&HE3, e)
        End Sub
        Sub Done(ByVal type As Integer, ByVal status As Integer, ByVal cmd As Integer, ByVal count As Long)
            B(type) : U16(status) : U16(cmd) : I64(count)
        End Sub
        Function ToArray() As Byte()
            Return ms.ToArray()
        End Function
    End Class

End Module
