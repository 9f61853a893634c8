Public Class frmSearchSummery

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Trim(TextBox1.Text) = "" Then
            MsgBox("Enter PPAN to Search", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim next1 As frmPPANWiseLedger
        Try
            ' The same path as the zero salary list's double-click. The old values are cleared so
            ' a PPAN that is not found does not show the subscriber searched before.
            pPPAN = Trim(TextBox1.Text)
            pName = ""
            pPRAN = ""
            pDOJ = ""
            SearchPPANWiseDetail()
            next1 = New frmPPANWiseLedger
            next1.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
