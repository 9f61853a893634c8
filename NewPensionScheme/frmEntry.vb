Public Class frmEntry

    ''' <summary>
    ''' Saves a subscriber through AddSubscriber, which shows its own message once the row is in.
    ''' A blank PPAN is refused before the database is reached.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Trim(TextBox1.Text) = "" Then
            MsgBox("Enter PPAN Number", MsgBoxStyle.Exclamation)
            TextBox1.Focus()
            Exit Sub
        End If
        Try
            AddSubscriber(Trim(TextBox1.Text), Trim(TextBox2.Text), Trim(TextBox3.Text))
            ' The boxes are cleared only after a save, so a failed one can be corrected and sent again.
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Saves a bill unit with its DDO code and department through AddBillUnit. A blank bill unit
    ''' is refused before the database is reached.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Trim(TextBox4.Text) = "" Then
            MsgBox("Enter Bill Unit", MsgBoxStyle.Exclamation)
            TextBox4.Focus()
            Exit Sub
        End If
        Try
            AddBillUnit(Trim(TextBox4.Text), Trim(TextBox5.Text), Trim(TextBox6.Text))
            TextBox4.Text = ""
            TextBox5.Text = ""
            TextBox6.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
