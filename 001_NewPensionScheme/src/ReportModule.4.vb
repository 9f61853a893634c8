Imports System.Data.SqlClient
Imports System.Windows.Forms
Partial Public Class ReportModule
    Inherits System.Windows.Forms.Form

    Private Sub BackupToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        ' DBBackup gets the save dialog and reports success as a Boolean. Only the message differs
        ' between the outcomes. An exception thrown inside it would leave the wait cursor set.
        If DBBackup(SaveFileDialog1) Then MsgBox("Backup Sucessfully", MsgBoxStyle.Information) Else MsgBox("Error in Backup", MsgBoxStyle.Information)
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Dim s1 As New frmrestore()

        ' An owned form stays above this form and is minimized and closed together with it.
        Me.AddOwnedForm(s1)
        s1.Show()
    End Sub

    Private Sub BackupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupToolStripMenuItem.Click

    End Sub
    Private Sub ListOfPersonsPRANNotMatchingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListOfPersonsPRANNotMatchingToolStripMenuItem.Click
        Dim yer As String
        yer = "spRptMonthWiseBlankPRAN"
        Dim times As String = InputBox("Enter Year ")

        If times = "" Then
            Exit Sub
        End If

        Dim timess As String = InputBox("Enter Month")
        If timess = "" Then
            Exit Sub
        End If

        Dim monthNo As Integer
        Dim yearNo As Integer
        ' Both inputs are parsed to integers because the month and year are joined into the SQL
        ' text below. Only whole numbers reach the statement. Empty input already left at the
        ' earlier checks.
        If Not Integer.TryParse(timess, monthNo) OrElse Not Integer.TryParse(times, yearNo) Then
            MsgBox("Enter Month and Year as numbers", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The HAVING filters on NpsReport columns, so rows without an NpsReport match are dropped
        ' despite the FULL OUTER JOIN, because comparisons with NULL are not true. Month and Year
        ' are in the GROUP BY so the HAVING can filter on them. The grouping also collapses
        ' repeated identical rows.
        pQuery = "SELECT     EmpDetail.[NPS Number] AS PPAN, EmpDetail.Emp_Name AS Emp_detail, EmpDetail.PRAN AS [PRAN as per Record], NpsReport.PRANNO AS [PRAN as per IPASS], NpsReport.BU AS [Bill Unit] FROM         EmpDetail FULL OUTER JOIN              NpsReport ON EmpDetail.[NPS Number] = NpsReport.PENSIONACCNO GROUP BY EmpDetail.[NPS Number], EmpDetail.Emp_Name, EmpDetail.PRAN, NpsReport.PRANNO, NpsReport.BU,NpsReport.Month,NpsReport.Year  HAVING      (EmpDetail.PRAN <> NpsReport.PRANNO) AND (LEN(NpsReport.PRANNO) = 12 and NpsReport.Month=" & monthNo & " and NpsReport.Year=" & yearNo & ") ORDER BY PPAN "
        ' This item sets QryType and puts SQL text rather than a procedure name in pQuery. The
        ' other list items here only set pQuery.
        QryType = "TS"
        Dim s1 As New frmPRANNOTALOTTED()

        Me.AddOwnedForm(s1)
        s1.Text = "List Of Persons PRAN Not Matching"

        s1.Show()

    End Sub

    Private Sub UpdatePRANAccordingNSDLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ListOfPRANUPDATEDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListOfPRANUPDATEDToolStripMenuItem.Click
        ' Each list item stores a procedure name in pQuery, then opens a fresh list form with its
        ' own title.
        pQuery = "spListOfPRANUPDATED"

        Dim s1 As New frmPRANNOTALOTTED()

        Me.AddOwnedForm(s1)
        s1.Text = "List Of Persons PRAN was Not Matching and UPDATED"
        s1.Show()
    End Sub

    Private Sub DATAFoundATNSDLButNotInOurRecordsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DATAFoundATNSDLButNotInOurRecordsToolStripMenuItem.Click

    End Sub

    Private Sub DATAFoundInOurRecordBuNotInNSDLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DATAFoundInOurRecordBuNotInNSDLToolStripMenuItem.Click

    End Sub
    Private Sub InvalidLengthOfPPANToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvalidLengthOfPPANToolStripMenuItem.Click
        pQuery = "spInvalidLengthOfPPAN"

        Dim s1 As New frmPRANNOTALOTTED()

        Me.AddOwnedForm(s1)
        s1.Text = "Invalid Length of PPAN"
        s1.Show()
    End Sub


    Private Sub InvalidLengthOfPRANToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvalidLengthOfPRANToolStripMenuItem.Click
        pQuery = "spInvalidLengthOfPRAN"

        Dim s1 As New frmPRANNOTALOTTED()

        Me.AddOwnedForm(s1)
        s1.Text = "Invalid Length of PRAN"
        s1.Show()
    End Sub
    Private Sub BillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub AuditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuditToolStripMenuItem.Click

    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    Private Sub YearlyLedgerOfEmployeesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YearlyLedgerOfEmployeesToolStripMenuItem.Click

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        pQuery = "spListofthePersondPRANALOT"
        Dim s1 As New frmPRANNOTALOTTED()

        Me.AddOwnedForm(s1)
        s1.Text = "List Of Persons PRAN Alloted"
        s1.Show()
    End Sub
    Private Sub ListOfAllDataPAOWiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListOfAllDataPAOWiseToolStripMenuItem.Click

        Dim ds As New DataSet()
        Dim ssql As String
        ssql = "spAllPaoData"
        Me.Cursor = Cursors.WaitCursor
        ' End Using disposes the connection even if Fill throws. The explicit Close is then a
        ' no-op.
        Try
            Using SqlCon As New SqlConnection(ServerAdd())

                Dim sqlDa As New SqlDataAdapter()
                SqlCon.Open()
                Dim sqlCmd As New SqlCommand(ssql, SqlCon)
                sqlCmd.CommandType = CommandType.StoredProcedure

                sqlDa.SelectCommand = sqlCmd
                sqlDa.Fill(ds)
                Dim PAOWISELIST1 As New PAOWISELIST()

                ' Only the first result set of the procedure feeds the report. If the procedure
                ' returns no result set, Tables(0) throws.
                PAOWISELIST1.SetDataSource(ds.Tables(0))
                ' Wide unit-wise listings print on legal landscape. The Non-IRA list uses A4 portrait.
                PAOWISELIST1.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperLegal
                PAOWISELIST1.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape

                Dim frm As New frmrepo()
                frm.CrystalReportViewer3.ReportSource = Nothing
                frm.CrystalReportViewer3.ReportSource = PAOWISELIST1
                ' The viewer form is shown modeless, so each click opens another viewer. The
                ' connection closes once the data is in the DataSet, and the report does not need it.
                frm.Show()
                SqlCon.Close()
            End Using
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub NonIRASubscriberListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NonIRASubscriberListToolStripMenuItem.Click

        Dim ds As New DataSet()
        Dim ssql As String
        ssql = "spNonIRA"
        Me.Cursor = Cursors.WaitCursor
        Try
            Using SqlCon As New SqlConnection(ServerAdd())

                Dim sqlDa As New SqlDataAdapter()
                SqlCon.Open()
                Dim sqlCmd As New SqlCommand(ssql, SqlCon)
                sqlCmd.CommandType = CommandType.StoredProcedure
                ' The list is limited to the PAO held in pPAO.
                sqlCmd.Parameters.AddWithValue("@PAo", pPAO)
                sqlDa.SelectCommand = sqlCmd
                sqlDa.Fill(ds)
                Dim NonIRARPT As New rptNonIRA

                NonIRARPT.SetDataSource(ds.Tables(0))
                NonIRARPT.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                NonIRARPT.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait

                Dim frm As New frmrepo()
                frm.CrystalReportViewer3.ReportSource = Nothing
                frm.CrystalReportViewer3.ReportSource = NonIRARPT
                frm.Show()
                SqlCon.Close()
            End Using
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub ComprisionListWithEDPNSDLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComprisionListWithEDPNSDLToolStripMenuItem.Click

        Dim ds As New DataSet()
        Dim ssql As String
        ssql = "spNameandPRAnwisecomprisionlist"
        Me.Cursor = Cursors.WaitCursor
        Try
            Using SqlCon As New SqlConnection(ServerAdd())

                Dim sqlDa As New SqlDataAdapter()
                SqlCon.Open()
                Dim sqlCmd As New SqlCommand(ssql, SqlCon)
                sqlCmd.CommandType = CommandType.StoredProcedure
                sqlDa.SelectCommand = sqlCmd
                sqlDa.Fill(ds)

                Dim rptNameCompisionList1 As New rptNameCompisionList

                rptNameCompisionList1.SetDataSource(ds.Tables(0))
                rptNameCompisionList1.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperLegal
                rptNameCompisionList1.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape

                Dim frm As New frmrepo()
                frm.CrystalReportViewer3.ReportSource = Nothing
                frm.CrystalReportViewer3.ReportSource = rptNameCompisionList1
                frm.Show()
                SqlCon.Close()
            End Using
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub TranferINOUTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TranferINOUTToolStripMenuItem.Click
        Dim s1 As New frmInOut()

        Me.AddOwnedForm(s1)

        s1.Show()
    End Sub

    Private Sub ListOfPersonsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListOfPersonsToolStripMenuItem.Click
        Dim timess As String
        Dim times As String = InputBox("Enter Year ")


        Dim ssql As String
        ssql = "spPersonsOutofPAO"
        If times = "" Then
            Exit Sub

        End If
        timess = InputBox("Enter Month")
        If timess = "" Then
            Exit Sub

        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            Using SqlCon As New SqlConnection(ServerAdd())
                Dim ds As New DataSet()
                Dim sqlDa As New SqlDataAdapter()
                SqlCon.Open()
                Dim sqlCmd As New SqlCommand(ssql, SqlCon)
                sqlCmd.CommandType = CommandType.StoredProcedure
                ' Year and month go through as the typed strings, with no numeric check. AddWithValue
                ' sends them as text, and any conversion happens on the server.
                sqlCmd.Parameters.AddWithValue("@year", times)
                sqlCmd.Parameters.AddWithValue("@month", timess)
                sqlCmd.Parameters.AddWithValue("@pao", pPAO)
                sqlDa.SelectCommand = sqlCmd
                sqlDa.Fill(ds)
                Dim rptOutofPAO1 As New rptOutofPAO
                rptOutofPAO1.SetDataSource(ds.Tables(0))
                rptOutofPAO1.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperLegal
                rptOutofPAO1.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape

                Dim frm As New frmrepo()
                frm.CrystalReportViewer3.ReportSource = Nothing
                frm.CrystalReportViewer3.ReportSource = rptOutofPAO1
                frm.Show()
                SqlCon.Close()
            End Using
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ListOfPersonsOUTOfNERToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListOfPersonsOUTOfNERToolStripMenuItem.Click
        Dim timess As String
        Dim times As String = InputBox("Enter Year ")


        Dim ssql As String
        ssql = "spPersonsOutofNER"
        If times = "" Then
            Exit Sub

        End If
        timess = InputBox("Enter Month")
        If timess = "" Then
            Exit Sub

        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            Using SqlCon As New SqlConnection(ServerAdd())
                Dim ds As New DataSet()
                Dim sqlDa As New SqlDataAdapter()
                SqlCon.Open()
                Dim sqlCmd As New SqlCommand(ssql, SqlCon)
                sqlCmd.CommandType = CommandType.StoredProcedure
                sqlCmd.Parameters.AddWithValue("@year", times)
                ' Unlike the out-of-PAO report, pPAO is not passed, so this call is not limited to one
                ' PAO.
                sqlCmd.Parameters.AddWithValue("@month", timess)

                sqlDa.SelectCommand = sqlCmd
                sqlDa.Fill(ds)
                Dim rptOutofNER1 As New rptOutofNER
                rptOutofNER1.SetDataSource(ds.Tables(0))
                rptOutofNER1.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperLegal
                rptOutofNER1.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape

                Dim frm As New frmrepo()
                frm.CrystalReportViewer3.ReportSource = Nothing
                frm.CrystalReportViewer3.ReportSource = rptOutofNER1
                frm.Show()
                SqlCon.Close()
            End Using
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub MonthlyBUWithoutDDOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthlyBUWithoutDDOToolStripMenuItem.Click
        Dim timess As String
        Dim times As String = InputBox("Enter Year ")


        Dim ssql As String
        ssql = "spBUWithoutDDO"
        If times = "" Then
            Exit Sub

        End If
        timess = InputBox("Enter Month")
        If timess = "" Then
            Exit Sub

        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            Using SqlCon As New SqlConnection(ServerAdd())
                Dim ds As New DataSet()
                Dim sqlDa As New SqlDataAdapter()
                SqlCon.Open()
                Dim sqlCmd As New SqlCommand(ssql, SqlCon)
                sqlCmd.CommandType = CommandType.StoredProcedure
                sqlCmd.Parameters.AddWithValue("@year", times)
                ' Only year and month are passed. pPAO is not part of this call.
                sqlCmd.Parameters.AddWithValue("@month", timess)

                sqlDa.SelectCommand = sqlCmd
                sqlDa.Fill(ds)
                Dim rptBUWithoutDDO1 As New rptBUWithoutDDo
                rptBUWithoutDDO1.SetDataSource(ds.Tables(0))
                rptBUWithoutDDO1.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperLegal
                rptBUWithoutDDO1.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape

                Dim frm As New frmrepo()
                frm.CrystalReportViewer3.ReportSource = Nothing
                frm.CrystalReportViewer3.ReportSource = rptBUWithoutDDO1
                frm.Show()
                SqlCon.Close()
            End Using
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    Private Sub ExportAllDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportAllDataToolStripMenuItem.Click

        Try
            Me.Cursor = Cursors.WaitCursor
            ' CreateDirectory does nothing if the folder already exists, so leftover files from an
            ' earlier run are zipped again.
            System.IO.Directory.CreateDirectory("D:\srinpsbackup")
            Dim bcakupPATH As String = "D:\srinpsbackup\"
            ' Each query starts with "use [DB];" so the table names resolve in DB whatever the
            ' connection's default database is. Each table goes to its own text file in the
            ' staging folder.
            ExportToText("use [" & DB & "]; Select * from allempdetail", bcakupPATH & "allemp.txt")
            ExportToText("use [" & DB & "]; Select * from BillUnit", bcakupPATH & "bu.txt")
            ExportToText("use [" & DB & "]; Select * from empdetail", bcakupPATH & "Empdt.txt")
            ExportToText("use [" & DB & "]; Select * from nps", bcakupPATH & "nps.txt")
            ExportToText("use [" & DB & "]; Select * from updatepran", bcakupPATH & "updateprn.txt")
            ExportToText("use [" & DB & "]; Select * from uploaddata", bcakupPATH & "upldnps.txt")
            ExportToText("use [" & DB & "]; Select * from uploaddataNSDL", bcakupPATH & "upldnsdl.txt")
            ExportToText("use [" & DB & "]; Select * from UTRdetail", bcakupPATH & "utr.txt")
            ' The table list of DB is exported alongside the data.
            ExportToText("use [" & DB & "]; select * from sys.tables", bcakupPATH & "tables.txt")


            ' Shell starts zip.exe hidden and, with Wait True, returns once it has finished, so
            ' the message box and the deletion below follow a complete archive. zip.exe must be
            ' found from the process's working directory or path. -r adds the folder recursively
            ' and -P sets the archive password.
            Shell("zip.exe -r -P ZIP_PASSWORD d:\back.zip D:\srinpsbackup", AppWinStyle.Hide, True)
            MsgBox("File is Ready on D:\back.zip")
            If (System.IO.Directory.Exists("D:\srinpsbackup")) Then


                Dim MyDir As String
                MyDir = "D:\srinpsbackup"
                ' Files are deleted one by one because Directory.Delete without the recursive flag
                ' requires an empty directory.
                For Each MyFile As String In My.Computer.FileSystem.GetFiles(MyDir)

                    ' DeletePermanently bypasses the Recycle Bin. DoNothing means a cancel in the
                    ' error dialog does not raise an exception.
                    My.Computer.FileSystem.DeleteFile(MyFile, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)

                Next
                System.IO.Directory.Delete("D:\srinpsbackup")
            End If

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub SendBackupMailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendBackupMailToolStripMenuItem.Click
        Dim s1 As New frmMail()

        Me.AddOwnedForm(s1)
        ' pSender is set before Show. The two mail items differ only in this value.
        pSender = "meldevia"
        s1.Show()
    End Sub

    Private Sub SendMailToOthersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendMailToOthersToolStripMenuItem.Click
        Dim s1 As New frmMail()

        Me.AddOwnedForm(s1)
        ' Same form as the backup mail item, with pSender set to "others".
        pSender = "others"

        s1.Show()
    End Sub

    Private Sub AllToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllToolStripMenuItem2.Click

        Using sqlConn As New SqlConnection(ServerAdd)
            sqlConn.Open()
            Dim ds As New DataSet()

            Dim sqlDa As New SqlDataAdapter()
            Dim sqlCmd As New SqlCommand("spUpdatePAOALLDATA", sqlConn)
            sqlCmd.CommandType = CommandType.StoredProcedure
            sqlCmd.Parameters.AddWithValue("@PAO", pPAO)
            ' ExecuteNonQuery blocks until spUpdatePAOALLDATA finishes for pPAO. Only then are
            ' pQuery set and the list form opened.
            sqlCmd.ExecuteNonQuery()

            sqlConn.Close()

        End Using

        ' The NSDL-only and EDP-only lists share the same update step. The title must match the
        ' procedure chosen here.
        pQuery = "spDATAFoundATNSDLButNotInOurRecords"
        Dim s1 As New frmPRANNOTALOTTED()

        Me.AddOwnedForm(s1)
        s1.Text = "List Of Persons DATA Found Only at NSDL but not in our Record"
        s1.Show()

    End Sub

    Private Sub AllToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllToolStripMenuItem3.Click
        Using sqlConn As New SqlConnection(ServerAdd)
            sqlConn.Open()
            Dim ds As New DataSet()

            Dim sqlDa As New SqlDataAdapter()
            Dim sqlCmd As New SqlCommand("spUpdatePAOALLDATA", sqlConn)
            sqlCmd.CommandType = CommandType.StoredProcedure
            sqlCmd.Parameters.AddWithValue("@PAO", pPAO)
            ' Same update as the NSDL-only item. Only the list procedure and title differ.
            sqlCmd.ExecuteNonQuery()

            sqlConn.Close()

        End Using

        pQuery = "spDATAFoundInOurRecordBuNotInNSDL"
        Dim s1 As New frmPRANNOTALOTTED()

        Me.AddOwnedForm(s1)
        s1.Text = "List Of Persons DATA Found Only at EDP but not in NSDL Record"
        s1.Show()
    End Sub

    Private Sub MonthWiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthWiseToolStripMenuItem.Click
        Dim timess As String
        Dim times As String = InputBox("Enter Year")

        If times = "" Then
            Exit Sub

        End If
        timess = InputBox("Enter Month")
        If timess = "" Then
            Exit Sub

        End If

        Using sqlConn As New SqlConnection(ServerAdd)


            sqlConn.Open()
            Dim ds As New DataSet()

            Dim sqlDa As New SqlDataAdapter()
            Dim sqlCmd As New SqlCommand("spUpdatePAOALLDATAmonthwise", sqlConn)

            sqlCmd.CommandType = CommandType.StoredProcedure
            sqlCmd.Parameters.AddWithValue("@PAO", pPAO)
            sqlCmd.Parameters.AddWithValue("@month", timess)
            sqlCmd.Parameters.AddWithValue("@year", times)

            ' The month-wise update takes pPAO plus the typed month and year, and completes before
            ' the list opens.
            sqlCmd.ExecuteNonQuery()
            sqlConn.Close()
        End Using

        pQuery = "spDATAFoundATNSDLButNotInOurRecords"
        Dim s1 As New frmPRANNOTALOTTED()

        Me.AddOwnedForm(s1)
        s1.Text = "List Of Persons DATA Found Only at NSDL but not in our Record"
        s1.Show()

    End Sub

    Private Sub MonthWiseToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthWiseToolStripMenuItem1.Click
        Dim timess As String
        Dim times As String = InputBox("Enter Year")

        If times = "" Then
            Exit Sub

        End If
        timess = InputBox("Enter Month")
        If timess = "" Then
            Exit Sub

        End If

        Using sqlConn As New SqlConnection(ServerAdd)


            sqlConn.Open()
            Dim ds As New DataSet()

            Dim sqlDa As New SqlDataAdapter()
            Dim sqlCmd As New SqlCommand("spUpdatePAOALLDATAmonthwise", sqlConn)

            sqlCmd.CommandType = CommandType.StoredProcedure
            sqlCmd.Parameters.AddWithValue("@PAO", pPAO)
            sqlCmd.Parameters.AddWithValue("@month", timess)
            sqlCmd.Parameters.AddWithValue("@year", times)

            sqlCmd.ExecuteNonQuery()
            sqlConn.Close()
        End Using

        pQuery = "spDATAFoundInOurRecordBuNotInNSDL"
        Dim s1 As New frmPRANNOTALOTTED()

        Me.AddOwnedForm(s1)
        s1.Text = "List Of Persons DATA Found Only at EDP but not in NSDL Record"
        s1.Show()
    End Sub

    Private Sub UTRDetailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub MonthlyBUWiseTotalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthlyBUWiseTotalToolStripMenuItem.Click
        Dim timess As String
        Dim times As String = InputBox("Enter Year ")


        Dim ssql As String
        ssql = "spMonthwiseBUTotal"
        If times = "" Then
            Exit Sub

        End If
        timess = InputBox("Enter Month")
        If timess = "" Then
            Exit Sub

        End If
        Using SqlCon As New SqlConnection(ServerAdd())
            Dim ds As New DataSet()
            Dim sqlDa As New SqlDataAdapter()
            SqlCon.Open()
            Dim sqlCmd As New SqlCommand(ssql, SqlCon)
            sqlCmd.CommandType = CommandType.StoredProcedure
            sqlCmd.Parameters.AddWithValue("@year", times)
            ' Same year and month handling as the other monthly reports. This handler does not
            ' switch to the wait cursor.
            sqlCmd.Parameters.AddWithValue("@month", timess)

            sqlDa.SelectCommand = sqlCmd
            sqlDa.Fill(ds)

            Dim MonthlyBUtotalRpt1 As New rptMonthlyBUWiseTotal
            MonthlyBUtotalRpt1.SetDataSource(ds.Tables(0))
            MonthlyBUtotalRpt1.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperLegal
            MonthlyBUtotalRpt1.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape

            Dim frm As New frmrepo()
            frm.CrystalReportViewer3.ReportSource = Nothing
            frm.CrystalReportViewer3.ReportSource = MonthlyBUtotalRpt1
            frm.Show()
            SqlCon.Close()
        End Using


    End Sub


End Class
