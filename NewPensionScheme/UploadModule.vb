' Imports rows of a fixed-width text file into the NPS table and adds any subscriber not yet found
' in EmpDetail, all inside one SQL transaction on one connection. The rest of the class handles
' the menu: it opens the other forms as owned forms, switches to the report module, and on load
' sets the window title and enables menu items according to the demo flag. The import reads the
' first line of the file once. That line chooses the column layout and supplies the year and month
' for a check that rejects a file already imported. Every later line is parsed with the same
' layout.
Imports System.Data.SqlClient
Imports System.IO
Public Class UploadModule
    ''' <summary>
    ''' Opens the connection, asks for a file, rejects a repeated import, then parses each line into
    ''' one NPS insert plus an EmpDetail lookup that may add a new subscriber. It reports two counts
    ''' in message boxes. The counters pcnt and impcnt start at zero for each click.
    ''' </summary>
    Private Sub UplodingFromEDPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UplodingFromEDPToolStripMenuItem.Click
        ' The Using block disposes the connection on every exit, including each Exit Sub and any
        ' exception, so the transaction begun below ends with it if it was not committed.
        Using con As New SqlConnection(ServerAdd)
            Dim Cmd, Cmd1 As SqlCommand
            Dim Y, M, PAM, PDA, PDP, PPS, RA1, RENP As Integer
            Dim fileNameChar, CEmpName, CBU, dataLine, npsNumber, CFINYear As String
            Dim pcnt, impcnt As Integer
            Dim tran As SqlTransaction

            ' The connection is opened before the dialog. Cancelling the dialog leaves FileName
            ' empty, and the method leaves through the Using block, which closes the connection
            ' again.
            con.Open()
            OpenFileDialog1.ShowDialog()
            Dim path As String = OpenFileDialog1.FileName
            If path = "" Then
                MsgBox("File Not Selected")
                Exit Sub
            End If
            ' The Finally below closes this reader on every path out of the Try, including the
            ' Exit Sub statements inside it.
            Dim sr As StreamReader = New StreamReader(path)
            pcnt = 0
            impcnt = 0
            ' Only the last character of the full path is kept, for example "A" from a path ending
            ' in "NPS0514.A". Together with year and month it identifies a file in the NPS table.
            fileNameChar = Strings.Right(path, 1)

            Try
                ' This line is both the layout sample and the first record, since the loops start
                ' from dataLine without reading again. An empty file gives Nothing here, so
                ' Substring throws, and the Catch reports the error.
                dataLine = sr.ReadLine
                ' The digit text converts implicitly to Integer, for example "201405..." gives
                ' Y=2014 and M=5. Non-numeric text throws and is caught below.
                Y = dataLine.Substring(0, 4)
                M = dataLine.Substring(4, 2)
                Dim d As New DataSet1
                Dim da10 As New SqlDataAdapter
                ' If any NPS row already has this year, month and file character, the file counts
                ' as imported and nothing is written.
                Cmd = New SqlCommand("SELECT    * FROM         NPS WHERE     (PYear = @Year) AND (PMonth = @Month) AND (FileName = @FileName)", con)
                Cmd.CommandType = CommandType.Text
                Cmd.Parameters.Add(New SqlParameter("year", Y))
                Cmd.Parameters.Add(New SqlParameter("month", M))
                Cmd.Parameters.Add(New SqlParameter("filename", fileNameChar))
                da10.SelectCommand = Cmd
                da10.Fill(d)
                Dim l1 As Integer = d.Tables(0).Rows.Count
                If l1 >= 1 Then
                    MsgBox("Data From This File Has Been Saved")
                    sr.Close()
                    con.Close()
                    Exit Sub
                End If

                ' The whole file is saved in one transaction, so a line that fails leaves
                ' nothing of it saved and the corrected file can be imported again.
                tran = con.BeginTransaction()
                ' The length of the first line picks one of three layouts, 76, 71 or 81
                ' characters. Every following line is cut at the same offsets, so a shorter line
                ' throws in Substring and stops the import.
                If Len(dataLine) = 76 Then
                    Do
                        ' An empty line ends the import early. The rows so far are committed and
                        ' any lines after it are ignored.
                        If dataLine = "" Then
                            tran.Commit()
                            MsgBox(pcnt & " Records Saved")
                            MsgBox(impcnt & " new Employees Added")
                            Exit Sub

                        Else
                            ' 76-character layout: year 0-3, month 4-5, bill unit 6-8, name 9-29,
                            ' NPS number 30-45, then six 5-character amounts from 46 to 75.
                            Y = dataLine.Substring(0, 4)
                            M = dataLine.Substring(4, 2)
                            CBU = dataLine.Substring(6, 3)
                            CEmpName = dataLine.Substring(9, 21)
                            npsNumber = dataLine.Substring(30, 16)
                            ' The financial year runs from April to March. Y=2014, M=5 gives
                            ' "2014-15", while Y=2014, M=2 gives "2013-14".
                            If M >= 4 And M <= 12 Then
                                CFINYear = Y.ToString & "-" & (Y + 1).ToString.Substring(2, 2)
                            Else
                                CFINYear = (Y - 1).ToString & "-" & Y.ToString.Substring(2, 2)
                            End If
                            ' A blank amount field stores 0. Otherwise the trimmed text converts
                            ' to Integer, and non-numeric text throws.
                            If Trim(dataLine.Substring(46, 5)) = "" Then : PPS = 0 : Else : PPS = Trim(dataLine.Substring(46, 5)) : End If
                            If Trim(dataLine.Substring(51, 5)) = "" Then : PDP = 0 : Else : PDP = Trim(dataLine.Substring(51, 5)) : End If
                            If Trim(dataLine.Substring(56, 5)) = "" Then : PDA = 0 : Else : PDA = Trim(dataLine.Substring(56, 5)) : End If
                            If Trim(dataLine.Substring(61, 5)) = "" Then : PAM = 0 : Else : PAM = Trim(dataLine.Substring(61, 5)) : End If
                            If Trim(dataLine.Substring(66, 5)) = "" Then : RA1 = 0 : Else : RA1 = Trim(dataLine.Substring(66, 5)) : End If
                            If Trim(dataLine.Substring(71, 5)) = "" Then : RENP = 0 : Else : RENP = Trim(dataLine.Substring(71, 5)) : End If

                            ' Each insert runs inside the file's transaction, which is committed
                            ' once the loop ends or stops at an empty line.
                            Cmd = New SqlCommand("begin tran t1 INSERT INTO NPS    (PYear, PMonth, BillUnit, NpsNumber, Pay, dp, da, amt, arrear, npa, status, FileName, EmpName,FINYEAR) VALUES        (@YEAR,@MONTH,@bu,@nps,@pay,@dp,@DA,@AMT,@ARREAR,@NPA,@STATUS,@FILENAME,@EMPNAME,@FINYEAR) commit tran t1", con, tran)
                            Cmd.CommandType = CommandType.Text
                            Cmd.Parameters.Add(New SqlParameter("@YEAR", Y))
                            Cmd.Parameters.Add(New SqlParameter("@MONTH", M))
                            Cmd.Parameters.Add(New SqlParameter("@BU", CBU))
                            Cmd.Parameters.Add(New SqlParameter("@NPS", npsNumber))
                            Cmd.Parameters.Add(New SqlParameter("@PAY", PPS))
                            Cmd.Parameters.Add(New SqlParameter("@DP", PDP))
                            Cmd.Parameters.Add(New SqlParameter("@DA", PDA))
                            Cmd.Parameters.Add(New SqlParameter("@AMT", PAM))
                            Cmd.Parameters.Add(New SqlParameter("@ARREAR", RA1))
                            Cmd.Parameters.Add(New SqlParameter("@NPA", RENP))
                            ' New rows always get status "0". The file character stored here is
                            ' what the duplicate check at the start looks for on the next import.
                            Cmd.Parameters.Add(New SqlParameter("@STATUS", "0"))
                            Cmd.Parameters.Add(New SqlParameter("@FILENAME", fileNameChar))
                            Cmd.Parameters.Add(New SqlParameter("@EMPNAME", CEmpName))
                            Cmd.Parameters.Add(New SqlParameter("@FINYEAR", CFINYear))
                            Cmd.ExecuteNonQuery()

                            Dim ds1 As New DataSet1
                            Dim da4 As New SqlDataAdapter
                            ' The lookup runs on the same connection and transaction, so it sees
                            ' EmpDetail rows inserted earlier in this file. An NPS number that
                            ' repeats in the file is therefore added only once.
                            Dim cmd4 As New SqlCommand("select * from empdetail where [nps number]=@nps", con, tran)
                            cmd4.CommandType = CommandType.Text
                            cmd4.Parameters.Add(New SqlParameter("nps", npsNumber))
                            da4.SelectCommand = cmd4
                            da4.Fill(ds1)
                            Dim l2 As Integer = ds1.Tables(0).Rows.Count
                            ' pcnt counts only rows whose subscriber already existed. Rows that
                            ' add a new subscriber raise impcnt instead, so the two messages
                            ' together equal the number of lines processed.
                            If l2 >= 1 Then

                                pcnt = pcnt + 1

                            Else
                                ' In this layout a new subscriber gets Cur_Stat '0' and Remark
                                ' 'N/A'. The 71 and 81 layouts insert only the name and the NPS
                                ' number.
                                Cmd = New SqlCommand("begin tran t2 INSERT INTO EmpDetail     (Emp_Name, [NPS Number], Cur_Stat, Remark) VALUES     (@Empname,@npsnumber, N'0', N'N/A') commit tran t2", con, tran)
                                Cmd.CommandType = CommandType.Text
                                Cmd.Parameters.Add(New SqlParameter("@empname", CEmpName))
                                Cmd.Parameters.Add(New SqlParameter("@npsnumber", npsNumber))
                                Cmd.ExecuteNonQuery()
                                impcnt = impcnt + 1

                            End If


                        End If

                        ' ReadLine returns Nothing at end of file, which ends the loop and leads
                        ' to the commit below.
                        dataLine = sr.ReadLine

                    Loop Until dataLine Is Nothing
                    tran.Commit()
                    sr.Close()

                    MsgBox(pcnt & " Records Saved")
                    MsgBox(impcnt & " new Employees Added")
                    Exit Sub

                ElseIf Len(dataLine) = 71 Then
                    ' 71-character layout: the name is 26 characters from 9, the NPS number 16
                    ' from 35, then only four 5-character amounts from 51 to 70.
                    Do
                        If dataLine = "" Then
                            tran.Commit()
                            MsgBox(pcnt & " Records Saved")
                            MsgBox(impcnt & " new Employees Added")
                            Exit Sub
                        Else

                            Y = dataLine.Substring(0, 4)
                            M = dataLine.Substring(4, 2)
                            CBU = dataLine.Substring(6, 3)
                            CEmpName = dataLine.Substring(9, 26)
                            npsNumber = dataLine.Substring(35, 16)
                            If M >= 4 And M <= 12 Then
                                CFINYear = Y.ToString & "-" & (Y + 1).ToString.Substring(2, 2)
                            Else
                                CFINYear = (Y - 1).ToString & "-" & Y.ToString.Substring(2, 2)
                            End If
                            If Trim(dataLine.Substring(51, 5)) = "" Then : PPS = 0 : Else : PPS = Trim(dataLine.Substring(51, 5)) : End If
                            If Trim(dataLine.Substring(56, 5)) = "" Then : PDP = 0 : Else : PDP = Trim(dataLine.Substring(56, 5)) : End If
                            If Trim(dataLine.Substring(61, 5)) = "" Then : PDA = 0 : Else : PDA = Trim(dataLine.Substring(61, 5)) : End If
                            If Trim(dataLine.Substring(66, 5)) = "" Then : PAM = 0 : Else : PAM = Trim(dataLine.Substring(66, 5)) : End If

                            Cmd1 = New SqlCommand("begin tran t1 INSERT INTO NPS    (PYear, PMonth, BillUnit, NpsNumber, Pay, dp, da, amt, arrear, npa, status, FileName, EmpName,finyear) VALUES        (@YEAR,@MONTH,@bu,@nps,@pay,@dp,@DA,@AMT,@ARREAR,@NPA,@STATUS,@FILENAME,@EMPNAME,@FINYEAR) commit tran t1", con, tran)
                            Cmd1.CommandType = CommandType.Text
                            Cmd1.Parameters.Add(New SqlParameter("@YEAR", Y))
                            Cmd1.Parameters.Add(New SqlParameter("@MONTH", M))
                            Cmd1.Parameters.Add(New SqlParameter("@BU", CBU))
                            Cmd1.Parameters.Add(New SqlParameter("@NPS", npsNumber))
                            Cmd1.Parameters.Add(New SqlParameter("@PAY", PPS))
                            Cmd1.Parameters.Add(New SqlParameter("@DP", PDP))
                            Cmd1.Parameters.Add(New SqlParameter("@DA", PDA))
                            Cmd1.Parameters.Add(New SqlParameter("@AMT", PAM))
                            ' This layout carries no arrear or NPA fields, so both columns are
                            ' written as "0".
                            Cmd1.Parameters.Add(New SqlParameter("@ARREAR", "0"))
                            Cmd1.Parameters.Add(New SqlParameter("@NPA", "0"))
                            Cmd1.Parameters.Add(New SqlParameter("@STATUS", "0"))
                            Cmd1.Parameters.Add(New SqlParameter("@FILENAME", fileNameChar))
                            Cmd1.Parameters.Add(New SqlParameter("@EMPNAME", CEmpName))
                            Cmd1.Parameters.Add(New SqlParameter("@FINYEAR", CFINYear))
                            Cmd1.ExecuteNonQuery()

                            Dim ds4 As New DataSet1
                            Dim da4 As New SqlDataAdapter
                            Dim cmd4 As New SqlCommand("select * from empdetail where [nps number]=@nps", con, tran)

                            cmd4.CommandType = CommandType.Text
                            cmd4.Parameters.Add(New SqlParameter("nps", npsNumber))
                            da4.SelectCommand = cmd4
                            da4.Fill(ds4)
                            Dim l4 As Integer = ds4.Tables(0).Rows.Count
                            If l4 >= 1 Then
                                pcnt = pcnt + 1

                            Else
                                ' A subscriber added from this layout gets only a name and an NPS
                                ' number. The other EmpDetail columns are left to their database
                                ' defaults.
                                Cmd1 = New SqlCommand("begin tran t1 INSERT INTO EmpDetail (Emp_Name, [NPS Number]) VALUES  (@Empname,@npsnumber) commit tran t1", con, tran)
                                Cmd1.CommandType = CommandType.Text
                                Cmd1.Parameters.Add(New SqlParameter("@empname", CEmpName))
                                Cmd1.Parameters.Add(New SqlParameter("@npsnumber", npsNumber))
                                Cmd1.ExecuteNonQuery()
                                impcnt = impcnt + 1

                            End If

                        End If

                        dataLine = sr.ReadLine
                    Loop Until dataLine Is Nothing
                    tran.Commit()
                    sr.Close()
                    MsgBox(pcnt & " Records Saved")
                    MsgBox(impcnt & " new Employees Added")
                    Exit Sub
                ElseIf Len(dataLine) = 81 Then
                    Do
                        If dataLine = "" Then
                            tran.Commit()
                            MsgBox(pcnt & " Records Saved")
                            MsgBox(impcnt & " new Employees Added")
                            Exit Sub
                        Else

                            Y = dataLine.Substring(0, 4)
                            M = dataLine.Substring(4, 2)
                            CBU = dataLine.Substring(6, 3)
                            CEmpName = dataLine.Substring(9, 26)
                            npsNumber = dataLine.Substring(35, 16)
                            If M >= 4 And M <= 12 Then
                                CFINYear = Y.ToString & "-" & (Y + 1).ToString.Substring(2, 2)
                            Else
                                CFINYear = (Y - 1).ToString & "-" & Y.ToString.Substring(2, 2)
                            End If
                            If Trim(dataLine.Substring(51, 5)) = "" Then : PPS = 0 : Else : PPS = Trim(dataLine.Substring(51, 5)) : End If
                            If Trim(dataLine.Substring(56, 5)) = "" Then : PDP = 0 : Else : PDP = Trim(dataLine.Substring(56, 5)) : End If
                            If Trim(dataLine.Substring(61, 5)) = "" Then : PDA = 0 : Else : PDA = Trim(dataLine.Substring(61, 5)) : End If
                            If Trim(dataLine.Substring(66, 5)) = "" Then : PAM = 0 : Else : PAM = Trim(dataLine.Substring(66, 5)) : End If
                            If Trim(dataLine.Substring(71, 5)) = "" Then : RA1 = 0 : Else : RA1 = Trim(dataLine.Substring(71, 5)) : End If
                            If Trim(dataLine.Substring(76, 5)) = "" Then : RENP = 0 : Else : RENP = Trim(dataLine.Substring(76, 5)) : End If
                            Cmd1 = New SqlCommand("begin tran t1 INSERT INTO NPS    (PYear, PMonth, BillUnit, NpsNumber, Pay, dp, da, amt, arrear, npa, status, FileName, EmpName,finyear) VALUES        (@YEAR,@MONTH,@bu,@nps,@pay,@dp,@DA,@AMT,@ARREAR,@NPA,@STATUS,@FILENAME,@EMPNAME,@FINYEAR) commit tran t1", con, tran)
                            Cmd1.CommandType = CommandType.Text
                            Cmd1.Parameters.Add(New SqlParameter("@YEAR", Y))
                            Cmd1.Parameters.Add(New SqlParameter("@MONTH", M))
                            Cmd1.Parameters.Add(New SqlParameter("@BU", CBU))
                            Cmd1.Parameters.Add(New SqlParameter("@NPS", npsNumber))
                            Cmd1.Parameters.Add(New SqlParameter("@PAY", PPS))
                            Cmd1.Parameters.Add(New SqlParameter("@DP", PDP))
                            Cmd1.Parameters.Add(New SqlParameter("@DA", PDA))
                            Cmd1.Parameters.Add(New SqlParameter("@AMT", PAM))
                            Cmd1.Parameters.Add(New SqlParameter("@ARREAR", RA1))
                            Cmd1.Parameters.Add(New SqlParameter("@NPA", RENP))
                            Cmd1.Parameters.Add(New SqlParameter("@STATUS", "0"))
                            Cmd1.Parameters.Add(New SqlParameter("@FILENAME", fileNameChar))
                            Cmd1.Parameters.Add(New SqlParameter("@EMPNAME", CEmpName))
                            Cmd1.Parameters.Add(New SqlParameter("@FINYEAR", CFINYear))
                            Cmd1.ExecuteNonQuery()

                            Dim ds4 As New DataSet1
                            Dim da4 As New SqlDataAdapter
                            Dim cmd4 As New SqlCommand("select * from empdetail where [nps number]=@nps", con, tran)

                            cmd4.CommandType = CommandType.Text
                            cmd4.Parameters.Add(New SqlParameter("nps", npsNumber))
                            da4.SelectCommand = cmd4
                            da4.Fill(ds4)
                            Dim l4 As Integer = ds4.Tables(0).Rows.Count
                            If l4 >= 1 Then
                                pcnt = pcnt + 1
                            Else
                                Cmd1 = New SqlCommand("begin tran t1 INSERT INTO EmpDetail (Emp_Name, [NPS Number]) VALUES  (@Empname,@npsnumber) commit tran t1", con, tran)
                                Cmd1.CommandType = CommandType.Text
                                Cmd1.Parameters.Add(New SqlParameter("@empname", CEmpName))
                                Cmd1.Parameters.Add(New SqlParameter("@npsnumber", npsNumber))
                                Cmd1.ExecuteNonQuery()
                                impcnt = impcnt + 1

                            End If

                        End If

                        dataLine = sr.ReadLine
                    Loop Until dataLine Is Nothing
                    tran.Commit()
                    sr.Close()
                    con.Close()
                    MsgBox(pcnt & " Records Saved")
                    MsgBox(impcnt & " new Employees Added")

                Else
                    ' For any other first-line length nothing is inserted. The transaction begun
                    ' above is never committed.
                    MsgBox("data Lenth is unknown")


                End If

            Catch ex As Exception
                ' Any failure during the import shows its message. Rows inserted before the
                ' failure are rolled back with the transaction when the connection closes.
                MsgBox(ex.Message)
            Finally
                ' This also runs after the successful branches, which have already closed the
                ' reader, so Close is called a second time on the same object.
                sr.Close()
            End Try
        End Using

    End Sub




    ''' <summary>
    ''' Moves to the report module. The answer to the prompt decides whether this form stays open.
    ''' </summary>
    Private Sub GotoReportModuleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GotoReportModuleToolStripMenuItem.Click
        Dim answer As MsgBoxResult
        ' Cancel does nothing, No opens the report module and keeps this form, and Yes opens it
        ' and closes this form.
        answer = MsgBox("Are You Want to Close Current session", MsgBoxStyle.Information Or MsgBoxStyle.YesNoCancel)
        If answer = MsgBoxResult.Cancel Then

        Else
            ' ReportModule is used as the default form instance, so repeated clicks show the same
            ' form rather than new copies.
            ReportModule.Show()
            If answer = MsgBoxResult.Yes Then
                Me.Close()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Each click creates a new form. Making it an owned form keeps it above this one, and it is
    ''' minimised and closed together with this form.
    ''' </summary>
    Private Sub MonthlyDataForUploadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthlyDataForUploadToolStripMenuItem.Click
        Dim p As New frmDatatouploadfornsdl
        Me.AddOwnedForm(p)
        p.Show()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutUsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutUsToolStripMenuItem.Click
        Dim p As New AboutBox
        Me.AddOwnedForm(p)
        p.Show()
    End Sub

    Private Sub DataEntryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataEntryToolStripMenuItem1.Click
        Dim c As New frmEntry
        Me.AddOwnedForm(c)
        c.Show()

    End Sub


    Private Sub UploadModule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Me.Text & "  " & pCopyright & "  (PAO  " & pPAO & ")" & " for Finance Year " & FinYear
        ' In demo mode the item ToolStripMenuItem1 and the report module are disabled and
        ' registration stays available. Outside demo mode only registration is disabled.
        If pDemo = True Then
            ToolStripMenuItem1.Enabled = False
            GotoReportModuleToolStripMenuItem.Enabled = False
        Else
            RegistertionToolStripMenuItem.Enabled = False
        End If
    End Sub

    Private Sub RegistrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Opens the registration form, which is reachable only when the load handler left this item
    ''' enabled, that is in demo mode.
    ''' </summary>
    Private Sub RegistertionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistertionToolStripMenuItem.Click
        Dim X As New frmReg
        Me.AddOwnedForm(X)
        X.Show()
    End Sub

    ''' <summary>
    ''' The shared flag is set before the month/year form is shown, so that form can tell it was
    ''' opened for the IPAS import. frmMonthYear is the default instance, not a new form.
    ''' </summary>
    Private Sub UploadFromIPASToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadFromIPASToolStripMenuItem.Click
        CallFromIPASImport = True
        Me.AddOwnedForm(frmMonthYear)
        frmMonthYear.Show()
    End Sub

    ''' <summary>
    ''' Opens a new owned return-entry form on each click, in the same way as the other menu items.
    ''' </summary>
    Private Sub ReturnEntryFromNSDLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReturnEntryFromNSDLToolStripMenuItem.Click
        Dim u As New frmReturn
        Me.AddOwnedForm(u)
        u.Show()
    End Sub

    ''' <summary>
    ''' Opens a new owned search form on each click. Any number of copies can be open at once.
    ''' </summary>
    Private Sub SearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchToolStripMenuItem.Click
        Dim s As New frmSearchSummery
        Me.AddOwnedForm(s)
        s.Show()
    End Sub

    ''' <summary>
    ''' Opens a new owned UTR input form on each click. It closes when this form closes.
    ''' </summary>
    Private Sub UTRDetailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UTRDetailToolStripMenuItem.Click
        Dim UTR As New frmUtrInput
        Me.AddOwnedForm(UTR)
        UTR.Show()
    End Sub

    ''' <summary>
    ''' Opens a new owned form for transferring a subscriber amount. Like the others, it is created
    ''' anew on every click.
    ''' </summary>
    Private Sub TransferSubsciberAmountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferSubsciberAmountToolStripMenuItem.Click
        Dim trf As New frmSubAmountTransfer
        Me.AddOwnedForm(trf)
        trf.Show()
    End Sub
End Class
