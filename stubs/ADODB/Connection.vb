' Stands in for ADODB (ActiveX Data Objects), which these machines lack: a Connection with only the
' members the program calls, handing on to System.Data.SqlClient. The OLE DB connection string
' (Provider=SQLOLEDB;...) loses its Provider and is used as a SqlClient one.
Imports System.Data.Common
Imports System.Data.SqlClient

Public Class Connection
    Private Cn As SqlConnection

    Public Sub Open(ByVal ConnectionString As String)
        Dim b As New DbConnectionStringBuilder
        b.ConnectionString = ConnectionString
        b.Remove("Provider")
        Cn = New SqlConnection(b.ConnectionString)
        Cn.Open()
    End Sub

    Public Function Execute(ByVal CommandText As String, Optional ByRef RecordsAffected As Object = Nothing) As Object
        Using cmd As New SqlCommand(CommandText, Cn)
            RecordsAffected = cmd.ExecuteNonQuery()
        End Using
        Return Nothing
    End Function

    Public Sub Close()
        Cn.Close()
    End Sub

    ''' <summary>1 (adStateOpen) while open, else 0 (adStateClosed).</summary>
    Public ReadOnly Property State As Integer
        Get
            Return If(Cn IsNot Nothing AndAlso Cn.State = ConnectionState.Open, 1, 0)
        End Get
    End Property
End Class
