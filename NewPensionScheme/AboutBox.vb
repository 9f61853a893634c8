Public NotInheritable Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This form's own assembly, so the box describes the program even when another program
        ' (a test runner) started the process.
        Dim Info As New ApplicationServices.AssemblyInfo(GetType(AboutBox).Assembly)
        ' Set the title of the form.
        Dim ApplicationTitle As String
        If Info.Title <> "" Then
            ApplicationTitle = Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", ApplicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = ApplicationTitle
        Me.LabelVersion.Text = String.Format("Version {0}", Info.Version.ToString)
        Me.LabelCopyright.Text = Info.Copyright
        Me.LabelCompanyName.Text = Info.CompanyName
        Me.TextBoxDescription.Text = Info.Description
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
