Public Class frmMail

    ''' <summary>
    ''' pSender is set by the menu item between New and Show: "meldevia" mails the vendor, whose
    ''' address comes from the settings; "others" leaves the address to the user.
    ''' </summary>
    Private Sub frmMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If pSender = "meldevia" Then
            TextBox1.Text = My.Settings.VendorMail
            TextBox1.ReadOnly = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox4.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Sends the mail through the SMTP server named in the settings. A bad address, a missing
    ''' attachment file or a refused connection ends in the error message instead.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Using mail As New System.Net.Mail.MailMessage(My.Settings.SenderMail, Trim(TextBox1.Text), TextBox2.Text, TextBox3.Text)
                If TextBox4.Text <> "" Then
                    mail.Attachments.Add(New System.Net.Mail.Attachment(TextBox4.Text))
                End If
                Using smtp As New System.Net.Mail.SmtpClient(My.Settings.SmtpServer, My.Settings.SmtpPort)
                    smtp.Send(mail)
                End Using
            End Using
            Me.Cursor = Cursors.Default
            MsgBox("Mail Sent Successfully", MsgBoxStyle.Information)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, , "Mail Error")
        End Try
    End Sub
End Class
