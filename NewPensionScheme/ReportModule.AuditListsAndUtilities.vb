Imports System.Data.SqlClient
Imports System.Windows.Forms
Partial Public Class ReportModule
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DBBackup asks for the .bak path and runs the backup on the server. It returns False on a
    ''' cancelled dialog or a failed backup, and in both cases it has already shown its own message,
    ''' so the user then sees a second one here. The wait cursor covers both the dialog and the
    ''' backup.
    ''' </summary>
    Private Sub BackupToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        If DBBackup(SaveFileDialog1) Then MsgBox("Backup Sucessfully", MsgBoxStyle.Information) Else MsgBox("Error in Backup", MsgBoxStyle.Information)
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' frmrestore is opened without blocking, so this form stays usable while the restore form
        ' is open.
        Dim s1 As New frmrestore()

        ' An owned form stays above this form and is minimized and closed together with it.
        Me.AddOwnedForm(s1)
        s1.Show()
    End Sub

    Private Sub BackupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupToolStripMenuItem.Click

    End Sub
    Private Sub ListOfPersonsPRANNotMatchingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListOfPersonsPRANNotMatchingToolStripMenuItem.Click
        ' InputBox returns an empty string both on Cancel and on an empty entry, so either one
        ' stops the report before any query is built. The year is asked for first, then the month.
        Dim yearText As String = InputBox("Enter Year ")

        If yearText = "" Then
            Exit Sub
        End If

        Dim monthText As String = InputBox("Enter Month")
        If monthText = "" Then
            Exit Sub
        End If

        Dim monthNo As Integer
        Dim yearNo As Integer
        ' Parsed to integers because the month and year are joined into the SQL text below.
        If Not Integer.TryParse(monthText, monthNo) OrElse Not Integer.TryParse(yearText, yearNo) Then
            ' Example: entering 2024 and 03 gives yearNo 2024 and monthNo 3, so the filter reads
            ' NpsReport.Month=3 and NpsReport.Year=2024. Entering "March" or "3.0" fails TryParse
            ' and ends the handler here.
            MsgBox("Enter Month and Year as numbers", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The HAVING filters on NpsReport columns, so rows without an NpsReport match are dropped
        ' despite the FULL OUTER JOIN, because comparisons with NULL are not true. Month and Year
        ' are in the GROUP BY so the HAVING can filter on them. The grouping also collapses
        ' repeated identical rows.
        pQuery = "SELECT     EmpDetail.[NPS Number] AS PPAN, EmpDetail.Emp_Name AS Emp_detail, EmpDetail.PRAN AS [PRAN as per Record], NpsReport.PRANNO AS [PRAN as per IPASS], NpsReport.BU AS [Bill Unit] FROM         EmpDetail FULL OUTER JOIN              NpsReport ON EmpDetail.[NPS Number] = NpsReport.PENSIONACCNO GROUP BY EmpDetail.[NPS Number], EmpDetail.Emp_Name, EmpDetail.PRAN, NpsReport.PRANNO, NpsReport.BU,NpsReport.Month,NpsReport.Year  HAVING      (EmpDetail.PRAN <> NpsReport.PRANNO) AND (LEN(NpsReport.PRANNO) = 12 and NpsReport.Month=" & monthNo & " and NpsReport.Year=" & yearNo & ") ORDER BY PPAN "
        ' "TS": the list form runs pQuery as SQL text, not as a stored procedure.
        QryType = "TS"
        ' pQuery and QryType are module-wide values set before the list form is created. Every
        ' list item in this file reuses the same frmPRANNOTALOTTED class and differs only in
        ' pQuery and the caption.
        Dim s1 As New frmPRANNOTALOTTED()

        Me.AddOwnedForm(s1)
        ' The caption is the only thing on the form that tells the user which list is shown.
        s1.Text = "List Of Persons PRAN Not Matching"

        s1.Show()

    End Sub

    Private Sub UpdatePRANAccordingNSDLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ListOfPRANUPDATEDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListOfPRANUPDATEDToolStripMenuItem.Click
        ' Here pQuery holds a stored procedure name, and no month or year is asked for.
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
        ' The same list form as above, this time fed by the invalid-PPAN procedure name.
        pQuery = "spInvalidLengthOfPPAN"

        Dim s1 As New frmPRANNOTALOTTED()

        Me.AddOwnedForm(s1)
        s1.Text = "Invalid Length of PPAN"
        s1.Show()
    End Sub


    Private Sub InvalidLengthOfPRANToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvalidLengthOfPRANToolStripMenuItem.Click
        ' The PRAN counterpart of the PPAN item above. Only the procedure name and the caption
        ' change.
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
        ' Another list that needs no input: only the procedure name goes into pQuery before the
        ' form opens.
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
        Try
            ' ServerAdd builds the connection string from the server file and the current database
            ' name DB, so the procedure runs against that database.
            Using SqlCon As New SqlConnection(ServerAdd())

                Dim sqlDa As New SqlDataAdapter()
                SqlCon.Open()
                Dim sqlCmd As New SqlCommand(ssql, SqlCon)
                ' No parameters are passed. Among the report items, only the non-IRA report and
                ' the out-of-PAO report send the PAO code.
                sqlCmd.CommandType = CommandType.StoredProcedure

                sqlDa.SelectCommand = sqlCmd
                sqlDa.Fill(ds)
                Dim PAOWISELIST1 As New PAOWISELIST()

                ' Only the first result set is bound. If the procedure returns none, Tables(0)
                ' throws, and the Finally restores the cursor before the exception leaves the
                ' handler.
                PAOWISELIST1.SetDataSource(ds.Tables(0))
                PAOWISELIST1.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperLegal
                ' Legal paper in landscape, as in most of the reports here; only the non-IRA
                ' report uses A4 portrait.
                PAOWISELIST1.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape

                ' frmrepo is shown without blocking and is not added as an owned form, so each
                ' click opens another independent viewer window.
                Dim frm As New frmrepo()
                frm.CrystalReportViewer3.ReportSource = Nothing
                frm.CrystalReportViewer3.ReportSource = PAOWISELIST1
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
                ' The current PAO code goes in as @PAo, read from the value set at startup.
                sqlCmd.Parameters.AddWithValue("@PAo", pPAO)
                sqlDa.SelectCommand = sqlCmd
                sqlDa.Fill(ds)
                Dim NonIRARPT As New rptNonIRA

                NonIRARPT.SetDataSource(ds.Tables(0))
                ' This report alone uses A4 portrait; the other report items set Legal landscape.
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
        ' The comparison list runs without parameters and is bound, printed and shown the same way
        ' as the PAO-wise list.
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
        ' The transfer form is owned by this form, like the list forms, so it stays above it and
        ' closes with it.
        Dim s1 As New frmInOut()

        Me.AddOwnedForm(s1)

        s1.Show()
    End Sub

    Private Sub ListOfPersonsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListOfPersonsToolStripMenuItem.Click
        Dim monthText As String
        Dim yearText As String = InputBox("Enter Year ")


        Dim ssql As String
        ssql = "spPersonsOutofPAO"
        ' Cancelling either prompt ends the handler before the cursor changes or a connection
        ' opens, so there is nothing to restore.
        If yearText = "" Then
            Exit Sub

        End If
        monthText = InputBox("Enter Month")
        If monthText = "" Then
            Exit Sub

        End If
        ' The cursor is changed only after both prompts, so the Finally below is the one place it
        ' has to be restored.
        Me.Cursor = Cursors.WaitCursor
        Try
            Using SqlCon As New SqlConnection(ServerAdd())
                Dim ds As New DataSet()
                Dim sqlDa As New SqlDataAdapter()
                SqlCon.Open()
                Dim sqlCmd As New SqlCommand(ssql, SqlCon)
                sqlCmd.CommandType = CommandType.StoredProcedure
                ' Year and month go as the typed text, unchecked; the server converts them.
                sqlCmd.Parameters.AddWithValue("@year", yearText)
                sqlCmd.Parameters.AddWithValue("@month", monthText)
                ' The PAO code is the third parameter; the NER and bill-unit reports below send
                ' only year and month.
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
        Dim monthText As String
        Dim yearText As String = InputBox("Enter Year ")


        Dim ssql As String
        ' Same flow as the out-of-PAO report: year, then month, with either prompt able to cancel.
        ssql = "spPersonsOutofNER"
        If yearText = "" Then
            Exit Sub

        End If
        monthText = InputBox("Enter Month")
        If monthText = "" Then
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
                sqlCmd.Parameters.AddWithValue("@year", yearText)
                ' No @pao here, unlike the out-of-PAO report.
                sqlCmd.Parameters.AddWithValue("@month", monthText)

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
        Dim monthText As String
        Dim yearText As String = InputBox("Enter Year ")


        Dim ssql As String
        ' The bill units without DDO report takes the typed year and month as text, like the
        ' reports above, and no PAO code.
        ssql = "spBUWithoutDDO"
        If yearText = "" Then
            Exit Sub

        End If
        monthText = InputBox("Enter Month")
        If monthText = "" Then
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
                sqlCmd.Parameters.AddWithValue("@year", yearText)
                sqlCmd.Parameters.AddWithValue("@month", monthText)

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

        ' The whole export is inside one Try. If any table export, the zip step or a deletion
        ' throws, the message is shown and the remaining steps are skipped, so the folder can keep
        ' its files.
        Try
            Me.Cursor = Cursors.WaitCursor
            ' CreateDirectory does nothing if the folder already exists, so leftover files from an
            ' earlier run are zipped again.
            System.IO.Directory.CreateDirectory("D:\srinpsbackup")
            ' The trailing backslash lets each file name be appended directly.
            Dim backupPath As String = "D:\srinpsbackup\"
            ' "use [DB];" makes the table names resolve in DB whatever the connection's default
            ' database is.
            ExportToText("use [" & DB & "]; Select * from allempdetail", backupPath & "allemp.txt")
            ExportToText("use [" & DB & "]; Select * from BillUnit", backupPath & "bu.txt")
            ExportToText("use [" & DB & "]; Select * from empdetail", backupPath & "Empdt.txt")
            ExportToText("use [" & DB & "]; Select * from nps", backupPath & "nps.txt")
            ExportToText("use [" & DB & "]; Select * from updatepran", backupPath & "updateprn.txt")
            ExportToText("use [" & DB & "]; Select * from uploaddata", backupPath & "upldnps.txt")
            ExportToText("use [" & DB & "]; Select * from uploaddataNSDL", backupPath & "upldnsdl.txt")
            ExportToText("use [" & DB & "]; Select * from UTRdetail", backupPath & "utr.txt")
            ' The last file lists the database's tables from sys.tables rather than the rows of
            ' any one table.
            ExportToText("use [" & DB & "]; select * from sys.tables", backupPath & "tables.txt")


            ' Wait True: the archive is complete before the message and the deletion below.
            ' zip.exe is found from the working directory or path; -P sets the archive password.
            Shell("zip.exe -r -P ZIP_PASSWORD d:\back.zip D:\srinpsbackup", AppWinStyle.Hide, True)
            MsgBox("File is Ready on D:\back.zip")
            ' The folder is emptied and removed only after the archive exists, so the next export
            ' starts from a new folder.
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
                ' Directory.Delete without the recursive flag throws if a subfolder remains. Only
                ' files were removed above, so a subfolder would end here with the error shown by
                ' the Catch.
                System.IO.Directory.Delete("D:\srinpsbackup")
            End If

            ' Without a Finally, the cursor is reset separately on the success path and in the
            ' Catch.
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub SendBackupMailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendBackupMailToolStripMenuItem.Click
        ' Both mail items open the same frmMail form and differ only in pSender. It is set before
        ' Show, so the value is in place when the form loads.
        Dim s1 As New frmMail()

        Me.AddOwnedForm(s1)
        pSender = "meldevia"
        s1.Show()
    End Sub

    Private Sub SendMailToOthersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendMailToOthersToolStripMenuItem.Click
        Dim s1 As New frmMail()

        Me.AddOwnedForm(s1)
        ' The only difference from the backup mail item is this pSender value.
        pSender = "others"

        s1.Show()
    End Sub

    Private Sub AllToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllToolStripMenuItem2.Click

        ' The update procedure runs to completion before the list opens, because ExecuteNonQuery
        ' waits for it. With no Try, a failure in the update leaves the handler and the list is
        ' never shown.
        Using sqlConn As New SqlConnection(ServerAdd)
            sqlConn.Open()
            Dim sqlCmd As New SqlCommand("spUpdatePAOALLDATA", sqlConn)
            sqlCmd.CommandType = CommandType.StoredProcedure
            sqlCmd.Parameters.AddWithValue("@PAO", pPAO)
            sqlCmd.ExecuteNonQuery()

            sqlConn.Close()

        End Using

        ' This item lists the records found at NSDL only.
        pQuery = "spDATAFoundATNSDLButNotInOurRecords"
        Dim s1 As New frmPRANNOTALOTTED()

        Me.AddOwnedForm(s1)
        s1.Text = "List Of Persons DATA Found Only at NSDL but not in our Record"
        s1.Show()

    End Sub

    Private Sub AllToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllToolStripMenuItem3.Click
        ' This is the same update as the item above, followed by the list of records found in our
        ' records only.
        Using sqlConn As New SqlConnection(ServerAdd)
            sqlConn.Open()
            Dim sqlCmd As New SqlCommand("spUpdatePAOALLDATA", sqlConn)
            sqlCmd.CommandType = CommandType.StoredProcedure
            sqlCmd.Parameters.AddWithValue("@PAO", pPAO)
            sqlCmd.ExecuteNonQuery()

            sqlConn.Close()

        End Using

        ' Only the procedure name and the caption differ from the NSDL-only item.
        pQuery = "spDATAFoundInOurRecordBuNotInNSDL"
        Dim s1 As New frmPRANNOTALOTTED()

        Me.AddOwnedForm(s1)
        s1.Text = "List Of Persons DATA Found Only at EDP but not in NSDL Record"
        s1.Show()
    End Sub

    Private Sub MonthWiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthWiseToolStripMenuItem.Click
        Dim monthText As String
        ' In the month-wise variant, the year and month are asked for first. Cancelling either
        ' stops the handler before the update runs.
        Dim yearText As String = InputBox("Enter Year")

        If yearText = "" Then
            Exit Sub

        End If
        monthText = InputBox("Enter Month")
        If monthText = "" Then
            Exit Sub

        End If

        ' The update takes the PAO code plus the typed month and year as text. The list afterwards
        ' uses the same procedure name as the All item, so the month only affects the preceding
        ' update.
        Using sqlConn As New SqlConnection(ServerAdd)


            sqlConn.Open()
            Dim sqlCmd As New SqlCommand("spUpdatePAOALLDATAmonthwise", sqlConn)

            sqlCmd.CommandType = CommandType.StoredProcedure
            sqlCmd.Parameters.AddWithValue("@PAO", pPAO)
            sqlCmd.Parameters.AddWithValue("@month", monthText)
            sqlCmd.Parameters.AddWithValue("@year", yearText)

            sqlCmd.ExecuteNonQuery()
            sqlConn.Close()
        End Using

        ' This list is the same as under All. No wait cursor is shown, and an error from the
        ' update leaves the handler before the form opens.
        pQuery = "spDATAFoundATNSDLButNotInOurRecords"
        Dim s1 As New frmPRANNOTALOTTED()

        Me.AddOwnedForm(s1)
        s1.Text = "List Of Persons DATA Found Only at NSDL but not in our Record"
        s1.Show()

    End Sub

    ''' <summary>
    ''' The EDP-only counterpart of the month-wise item above, with the same prompts and the same
    ''' month-wise update.
    ''' </summary>
    Private Sub MonthWiseToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthWiseToolStripMenuItem1.Click
        Dim monthText As String
        Dim yearText As String = InputBox("Enter Year")

        If yearText = "" Then
            Exit Sub

        End If
        monthText = InputBox("Enter Month")
        If monthText = "" Then
            Exit Sub

        End If

        Using sqlConn As New SqlConnection(ServerAdd)


            sqlConn.Open()
            Dim sqlCmd As New SqlCommand("spUpdatePAOALLDATAmonthwise", sqlConn)

            sqlCmd.CommandType = CommandType.StoredProcedure
            sqlCmd.Parameters.AddWithValue("@PAO", pPAO)
            sqlCmd.Parameters.AddWithValue("@month", monthText)
            sqlCmd.Parameters.AddWithValue("@year", yearText)

            sqlCmd.ExecuteNonQuery()
            sqlConn.Close()
        End Using

        ' This is the same EDP-only list procedure as under All.
        pQuery = "spDATAFoundInOurRecordBuNotInNSDL"
        Dim s1 As New frmPRANNOTALOTTED()

        Me.AddOwnedForm(s1)
        s1.Text = "List Of Persons DATA Found Only at EDP but not in NSDL Record"
        s1.Show()
    End Sub

    Private Sub UTRDetailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' The monthly bill-unit totals report takes year then month, passed as text with no PAO code.
    ''' </summary>
    Private Sub MonthlyBUWiseTotalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthlyBUWiseTotalToolStripMenuItem.Click
        Dim monthText As String
        Dim yearText As String = InputBox("Enter Year ")


        Dim ssql As String
        ssql = "spMonthwiseBUTotal"
        If yearText = "" Then
            Exit Sub

        End If
        monthText = InputBox("Enter Month")
        If monthText = "" Then
            Exit Sub

        End If
        ' There is no wait cursor or Finally here, so an error passes straight out of the handler.
        ' The Using still closes the connection in that case.
        Using SqlCon As New SqlConnection(ServerAdd())
            Dim ds As New DataSet()
            Dim sqlDa As New SqlDataAdapter()
            SqlCon.Open()
            Dim sqlCmd As New SqlCommand(ssql, SqlCon)
            sqlCmd.CommandType = CommandType.StoredProcedure
            sqlCmd.Parameters.AddWithValue("@year", yearText)
            sqlCmd.Parameters.AddWithValue("@month", monthText)

            sqlDa.SelectCommand = sqlCmd
            sqlDa.Fill(ds)

            ' The first result set is bound and printed on Legal landscape, as in the other
            ' monthly reports.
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
