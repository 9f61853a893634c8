''' <summary>Job 2: Help > Registration (frmReg), and job 38: PensionReg's registry values.</summary>
Public Class RegistrationTests

    ''' <summary>
    ''' Removes only the user name and serial values, leaving the key and the PAO value, so each run
    ''' starts unregistered; a missing key or value is ignored.
    ''' </summary>
    Private Shared Sub ForgetUser()
        Using k = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\DemoVendor", True)
            If k IsNot Nothing Then
                k.DeleteValue("Uname", False)
                k.DeleteValue("Srno", False)
            End If
        End Using
    End Sub

    <Fact>
    Public Sub RegistersANameRefusingAnEmptyOneShowsTheRequestCodeAndRefusesAWrongKey()
        ForgetUser()
        Answers.Clear()
        Seen.Clear()
        Dim f As frmReg = Nothing
        RunUI(Sub()
                  f = New frmReg
                  f.Show()
                  ' A name of only spaces is refused, so no user value gets written.
                  f.TextBox1.Text = "   "
                  f.Button4.PerformClick()
              End Sub)
        Assert.Equal("Must be a Person for Whom Registered Software", Seen.Last())
        Assert.Null(US.GetUserValue())

        RunUI(Sub()
                  f.TextBox1.Text = "Ram Kumar"
                  f.Button4.PerformClick()
                  ' Button3 fills TextBox2 with the request code, which decrypts with the
                  ' registered name to the first drive's serial number.
                  f.Button3.PerformClick()
              End Sub)
        Assert.Equal("Ram Kumar", US.GetUserValue())
        Dim serial As String = CStr(SriT.GetDriveSerialNumber(My.Computer.FileSystem.Drives.Item(0).Name))
        Assert.Equal(serial, SriT.DecryptINI(f.TextBox2.Text, "Ram Kumar"))

        ' This key goes to Button1's prompt; a wrong key gives "Invalid Key" and no serial is
        ' stored.
        Answers.Enqueue("1234ABCD")
        RunUI(Sub() f.Button1.PerformClick())
        Assert.Equal("Invalid Key", Seen.Last())
        Assert.Null(US.GetSrNumber())
        CloseForms()
    End Sub

End Class
