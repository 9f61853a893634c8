Public Class frmListofallrecordmonthbasis

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' frmMonthWiseAllData reads the month from pYear and pMonth and runs spAllrecordMonthBasis.
        pYear = Year(dtp.Value)
        pMonth = Month(dtp.Value)
        Dim F As New frmMonthWiseAllData
        F.Show()
    End Sub
End Class
