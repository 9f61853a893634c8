''' <summary>
''' Runs a two-step registration: Button4 stores a non-blank user value and reveals Button3, which
''' shows SriT.EncryptINI of the first drive's serial number keyed by TextBox1. Button1 then checks
''' a vendor key code against that and, on a match, stores it with US.SetSrNo. Load offers Button3
''' when a user value already exists, otherwise Button4.
''' </summary>
Public Class frmReg

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Dim kc As String = InputBox("Enter KEYCODE Provided By Vendor", "KeyCode Validation")
        Dim Key As String = US.GetUserValue()
        ' The check passes only when the typed code run through SriT.DecryptINI equals the drive
        ' serial run through SriT.EncryptINI, with the stored user value as the key on both sides.
        If SriT.DecryptINI(kc, Key) = SriT.EncryptINI(CStr(SriT.GetDriveSerialNumber(My.Computer.FileSystem.Drives.Item(0).Name)), Key) Then
            MsgBox("Key Validated Pls. Restart Your Programme to Full Version ")
            US.SetSrNo(kc)
            Close()
        Else
            MsgBox("Invalid Key")
        End If
    End Sub

    Private Sub frmReg_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim v As String = publicVariables.US.GetUserValue()
        If v = "" Then
            Button4.Visible = True
            Button3.Visible = False
        Else
            TextBox1.Text = v
            Button3.Visible = True
            Button4.Visible = False
            TextBox1.ReadOnly = True
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click

        TextBox2.Text = publicVariables.SriT.EncryptINI(CStr(SriT.GetDriveSerialNumber(My.Computer.FileSystem.Drives.Item(0).Name)), TextBox1.Text)
        Label2.Visible = True
        TextBox2.Visible = True

    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        ' Trim rejects all-space input as well as empty input, so US.CreateRegKey is never reached
        ' without a name.
        If Trim(TextBox1.Text) = "" Then
            MsgBox("Must be a Person for Whom Registered Software", MsgBoxStyle.Critical)
            Exit Sub
        Else
            US.CreateRegKey()
            US.SetUserValue(TextBox1.Text)
            Button3.Visible = True
        End If
    End Sub

End Class
