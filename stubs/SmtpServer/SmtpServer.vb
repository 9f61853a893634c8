' Stands in for the mail server that Send Mail reaches (these machines have none): a small SMTP
' server on 127.0.0.1, no auth and no TLS, that writes each message it receives (the whole DATA)
' as an .eml file to a folder.
' Run: mono SmtpServer.exe PORT FOLDER   (prints "listening on PORT" when ready)
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module SmtpServer
    Private Folder As String
    Private Count As Integer

    Sub Main(ByVal args() As String)
        Dim port As Integer = CInt(args(0))
        Folder = args(1)
        Directory.CreateDirectory(Folder)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("listening on " & port)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim t As New Threading.Thread(Sub() Serve(client))
            t.Start()
        Loop
    End Sub

    Private Sub Serve(ByVal client As TcpClient)
        Using client
            Dim enc As Encoding = Encoding.GetEncoding(28591)
            Dim reader As New StreamReader(client.GetStream(), enc)
            Dim writer As New StreamWriter(client.GetStream(), enc)
            writer.NewLine = vbCrLf
            writer.AutoFlush = True
            writer.WriteLine("220 localhost SMTP ready")
            Do
                Dim line As String = reader.ReadLine()
                If line Is Nothing Then Exit Do
                Dim verb As String = line.Split(" "c)(0).ToUpperInvariant()
                Select Case verb
                    Case "EHLO", "HELO", "MAIL", "RCPT", "RSET", "NOOP"
                        writer.WriteLine("250 OK")
                    Case "DATA"
                        writer.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                        Dim data As New StringBuilder
                        Do
                            line = reader.ReadLine()
                            If line Is Nothing OrElse line = "." Then Exit Do
                            If line.StartsWith(".") Then line = line.Substring(1)
                            data.Append(line).Append(vbCrLf)
                        Loop
                        Dim n As Integer = Threading.Interlocked.Increment(Count)
                        File.WriteAllText(Path.Combine(Folder, Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & n & ".eml"), data.ToString(), enc)
                        writer.WriteLine("250 OK: queued")
                    Case "QUIT"
                        writer.WriteLine("221 Bye")
                        Exit Do
                    Case Else
                        writer.WriteLine("500 Command not recognized")
                End Select
            Loop
        End Using
    End Sub
End Module
