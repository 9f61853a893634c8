Namespace Database1
    ''' <summary>
    ''' The connection string of one database on the server named by the first line of
    ''' C:\windows\server.txt, the file Fendarix.ImportFromExcelFile reads too. The second line holds
    ''' the password of the sa user.
    ''' </summary>
    Public Class ConnectServer

        Private DataBaseName As String

        Public Sub SetDataBaseName(ByVal name As String)
            DataBaseName = name
        End Sub

        Public Function ServerAdd() As String
            Dim lines() As String = System.IO.File.ReadAllLines("C:\windows\server.txt")
            Dim password As String = If(lines.Length > 1, lines(1), "")
            Return "Data Source=" & lines(0) & ";Initial Catalog=" & DataBaseName & ";User ID=sa;Password=" & password & ";"
        End Function

    End Class
End Namespace
