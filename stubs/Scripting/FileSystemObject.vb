' Stands in for the Windows Scripting Runtime's Scripting.FileSystemObject, which these machines lack.
' Mono's CreateObject("Scripting.FileSystemObject") makes this class (its ProgId and full name fit).
' Only the members the program calls; a drive is the file system holding a path, and its serial
' number is that file system's id (statvfs f_fsid, from the ext4 UUID), folded into an Integer.
Imports System.Runtime.InteropServices

<ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject
    ''' <summary>The root of the path: "/" here, as every path lies under it.</summary>
    Public Function GetDriveName(ByVal Path As String) As String
        Return System.IO.Path.GetPathRoot(System.IO.Path.GetFullPath(Path))
    End Function

    Public Function GetDrive(ByVal DriveSpec As String) As Drive
        Return New Drive(DriveSpec)
    End Function
End Class

Public Class Drive
    Private ReadOnly Path As String

    Friend Sub New(ByVal path As String)
        Me.Path = path
    End Sub

    Public ReadOnly Property IsReady As Boolean
        Get
            Return System.IO.Directory.Exists(Path)
        End Get
    End Property

    Public ReadOnly Property SerialNumber As Integer
        Get
            ' struct statvfs on x86_64: eleven 8-byte fields then six ints; f_fsid is the ninth.
            Dim buf(15) As Long
            If statvfs(Path, buf) <> 0 Then
                Throw New System.IO.IOException("statvfs failed for " & Path)
            End If
            Dim id As Long = (buf(8) Xor (buf(8) >> 32)) And &HFFFFFFFFL
            If id > Integer.MaxValue Then id -= &H100000000L
            Return CInt(id)
        End Get
    End Property

    <DllImport("libc", SetLastError:=True)>
    Private Shared Function statvfs(ByVal path As String, <Out()> ByVal buf() As Long) As Integer
    End Function
End Class
