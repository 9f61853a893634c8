Namespace My

    ' The following events are available for MyApplication:
    '
    ' Startup: Raised when the application starts, before the startup form is created.
    ' Shutdown: Raised after all application forms are closed.
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            SetStartValues()
        End Sub

        ''' <summary>
        ''' Sets what the forms read: the registered user, the PAO (asked once and kept when the
        ''' registry has none) and its database, the finance year, the company and copyright, the
        ''' installation month, and pDemo, the licence check.
        ''' </summary>
        Friend Shared Sub SetStartValues()
            pRegUser = US.GetUserValue()
            pPAO = US.GetPaoValue()
            If pPAO = "" Then
                pPAO = InputBox("Enter PAO Code", "PAO")
                US.SetPaoValue(pPAO)
            End If
            DB = pPAO
            ' The finance year runs April to March: December 2026 is in "2026-27", March 2027 too.
            Dim Y As Integer = Today.Year
            If Today.Month < 4 Then Y = Y - 1
            FinYear = Y.ToString & "-" & (Y + 1).ToString.Substring(2, 2)
            pUserCompany = My.Application.Info.CompanyName
            pCopyright = My.Application.Info.Copyright
            p1Year = My.Settings.InstallYear
            p1Month = My.Settings.InstallMonth
            pDemo = Not KeyPasses()
        End Sub

        ''' <summary>
        ''' The test frmReg.Button1_Click applies to a typed key, here on the key kept in the
        ''' registry. A missing key or user name fails it.
        ''' </summary>
        Private Shared Function KeyPasses() As Boolean
            Try
                Dim kc As String = US.GetSrNumber()
                Dim Key As String = US.GetUserValue()
                Return SriT.DecryptINI(kc, Key) = SriT.EncryptINI(CStr(SriT.GetDriveSerialNumber(My.Computer.FileSystem.Drives.Item(0).Name)), Key)
            Catch ex As Exception
                Return False
            End Try
        End Function

    End Class

End Namespace
