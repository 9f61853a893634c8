' Reads and writes three string values (Uname, Srno, PAO) under the current user's DemoVendor
' registry key, with one getter and one setter per value plus a method that makes sure the key
' exists.
Imports Microsoft.VisualBasic

Public Class PensionReg

#Region "for Updating Reg parameters"

    ''' <summary>
    ''' GetValue returns Nothing when the key is absent, and the Nothing default when only the value
    ''' is absent, so callers of each getter must handle Nothing.
    ''' </summary>
    Public Function GetUserValue() As String
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\DemoVendor", "Uname", Nothing)
    End Function

    Public Function GetSrNumber() As String
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\DemoVendor", "Srno", Nothing)
    End Function

    Public Function GetPaoValue() As String
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\DemoVendor", "PAO", Nothing)
    End Function

    Public Function SetPaoValue(ByVal pao As String) As String

        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\DemoVendor", "PAO", pao)
        ' The integer 0 converts to the string "0", which every setter returns whatever was
        ' written.
        Return 0

    End Function

    Public Function SetSrNo(ByVal kc As String) As String

        ' Written under the name GetSrNumber reads: Mono's registry, unlike Windows', tells value
        ' names apart by case.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\DemoVendor", "Srno", kc)
        Return 0

    End Function

    ''' <summary>
    ''' CreateSubKey opens the key when it already exists rather than failing.
    ''' </summary>
    Public Function CreateRegKey() As String

        My.Computer.Registry.CurrentUser.CreateSubKey("software\DemoVendor")
        Return 0

    End Function

    Public Function SetUserValue(ByVal UName As String) As String

        ' SetValue creates the key when it is absent, so CreateRegKey need not run first.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\DemoVendor", "Uname", UName)
        Return 0

    End Function

#End Region

End Class
