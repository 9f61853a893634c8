''' <summary>Job 1: the start and the licence check.</summary>
Public Class StartTests

    <Fact>
    Public Sub WithoutAKeyTheStartRunsAsDemoAndTitleShowsPaoAndFinanceYear()
        TestEnv.NewDatabase()
        ' Registering a user and PAO does not lift the demo flag: without a licence key the start
        ' leaves it True.
        Assert.True(pDemo)
        Dim f As UploadModule = Nothing
        RunUI(Sub()
                  f = New UploadModule
                  f.Show()
              End Sub)
        ' The title has two spaces after "PAO", so the check matches that spacing exactly.
        Assert.Contains("(PAO  " & pPAO & ")", f.Text)
        Assert.Contains("for Finance Year " & FinYear, f.Text)
        ' In demo mode the module's first item and the jump to reports stay disabled, while
        ' registration stays enabled.
        Assert.False(f.ToolStripMenuItem1.Enabled)
        Assert.False(f.GotoReportModuleToolStripMenuItem.Enabled)
        Assert.True(f.RegistertionToolStripMenuItem.Enabled)
        CloseForms()
    End Sub

End Class
