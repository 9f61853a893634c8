''' <summary>
''' Shows the rows returned by pQuery in a grid and lets the user act on the selected row according
''' to the window title. Loading and FormReLoad both fill GListBox from pQuery and write the row
''' count to TextBox1. RowEnter keeps the current row index in r, which the double-click and Button2
''' handlers read. Double-clicking copies values from that row into pPPAN, pName, pPRAN and pDOJ
''' before opening a ledger form, or seeds pSearchName before opening a name search. Button2, turned
''' on only for the not-matching list, writes a row's new PRAN to the database after checking that
''' no employee in empdetail already has it, then reloads the grid.
''' </summary>
Public Class frmPRANNOTALOTTED
    ''' <summary>
    ''' Index of the row last entered in GListBox. It starts at 0 until RowEnter fires and is the
    ''' only link between the grid's selection and the double-click and Button2 handlers.
    ''' </summary>
    Dim r As Integer

    Private Sub GListBox_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GListBox.SelectionChanged

    End Sub
    Private Sub frmPRANNOTALOTTED_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Using Con As New SqlClient.SqlConnection(ServerAdd)
                Dim Ds As New DataSet
                Dim Da As New SqlClient.SqlDataAdapter
                Con.Open()
                Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(pQuery, Con)
                ' QryType decides whether pQuery is a procedure name or SQL text. After the fill
                ' it is set back to SP, so a caller that wants text must set it again before each
                ' opening.
                If QryType = "SP" Then
                    Cmd.CommandType = CommandType.StoredProcedure
                Else
                    Cmd.CommandType = CommandType.Text
                End If
                Da.SelectCommand = Cmd
                Da.Fill(Ds)
                ' Only the first result set is bound. Any further tables the query returns are
                ' ignored.
                Me.GListBox.DataSource = Ds.Tables(0)
                GListBox.AutoResizeColumns()
                TextBox1.Text = "Total No Of Records are " & Ds.Tables(0).Rows.Count
                Con.Close()
                QryType = "SP"

            End Using
            ' Only this exact title turns Button2 on, and the comparison is case- and
            ' spelling-exact.
            If Me.Text = "List Of Persons PRAN Not Matching" Then
                Button2.Visible = True
            End If
        Catch ex As Exception
            ' Any failure in the query or binding is shown as a message, and the form stays open
            ' with whatever the grid held.
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub GListBox_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.CellContentClick

    End Sub

    Private Sub GListBox_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.CellContentDoubleClick

        ' Reads the row recorded by RowEnter rather than e.RowIndex. Clicking a cell makes its row
        ' current first, so the two normally agree.
        Dim row As DataGridViewRow = Me.GListBox.Rows(r)
        ' The title picks the column layout. Here PPAN is column 0, name column 2 and PRAN column
        ' 3, unlike the not-matching list, where they are 0, 1 and 2.
        If Me.Text = "List Of Persons PRAN Alloted" Then
            Dim cell As DataGridViewCell = row.Cells(0)
            Dim cell1 As DataGridViewCell = row.Cells(2)
            Dim cell2 As DataGridViewCell = row.Cells(3)
            pPPAN = cell.Value
            pName = cell1.Value
            pPRAN = cell2.Value

            Using Con As New SqlClient.SqlConnection(ServerAdd)
                Dim Ds As New DataSet
                Dim Da As New SqlClient.SqlDataAdapter
                Con.Open()
                Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("spPPANWISEDETAILFORPRAN", Con)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add(New SqlClient.SqlParameter("@PPAN", pPPAN))
                Da.SelectCommand = Cmd
                Da.Fill(Ds)
                ' pDOJ takes the third column (index 2) of the first row the procedure returns for
                ' this PPAN.
                pDOJ = Ds.Tables(0).Rows(0).Item(2)
                Con.Close()
            End Using
            Dim frm As New frmPPANWiseLedger
            frm.Show()
        ElseIf Me.Text = "List Of Persons PRAN Not Matching" Then
            Dim cell As DataGridViewCell = row.Cells(0)
            Dim cell1 As DataGridViewCell = row.Cells(1)
            Dim cell2 As DataGridViewCell = row.Cells(2)
            pPPAN = cell.Value
            pName = cell1.Value
            pPRAN = cell2.Value

            Using Con As New SqlClient.SqlConnection(ServerAdd)
                Dim Ds As New DataSet
                Dim Da As New SqlClient.SqlDataAdapter
                Con.Open()
                Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("spPPANWISEDETAILFORPRAN", Con)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add(New SqlClient.SqlParameter("@PPAN", pPPAN))
                Da.SelectCommand = Cmd
                Da.Fill(Ds)
                pDOJ = Ds.Tables(0).Rows(0).Item(2)
                Con.Close()
            End Using
            Dim frm As New frmPPANWiseLedger
            frm.Show()
        ElseIf Me.Text = "List Of Persons PRAN Not Alloted" Then
            Dim cell As DataGridViewCell = row.Cells(0)
            Dim cell1 As DataGridViewCell = row.Cells(1)
            pPPAN = cell.Value
            pName = cell1.Value
            ' With no PRAN there is nothing to look up, so pPRAN and pDOJ are blanked rather than
            ' left holding the previous row's values, and TextBox5 on the ledger is hidden.
            pPRAN = ""
            pDOJ = ""
            Dim frm As New frmPPANWiseLedger
            frm.TextBox5.Visible = False
            frm.Show()
        ElseIf Me.Text = "List Of Persons PPAN Not Alloted" Then
            ' This list has no PPAN, so only column 0, taken as the name, is used to start a name
            ' search.
            Dim cell As DataGridViewCell = row.Cells(0)
            Dim nm As String = cell.Value
            Dim frm As frmsearchbyname

            ' The trimmed name is offered for editing. InputBox returns an empty string if the
            ' user cancels, and the search form still opens with that value.
            pSearchName = InputBox$("Edit Name to Search", , Trim(nm))
            frm = New frmsearchbyname
            frm.Show()
        End If
    End Sub

    Private Sub GListBox_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GListBox.RowEnter
        ' Records the row as it becomes current, so keyboard moves as well as clicks update r.
        r = e.RowIndex
    End Sub

    Private Sub GListBox_RowHeightInfoPushed(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowHeightInfoPushedEventArgs) Handles GListBox.RowHeightInfoPushed

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        ' The grid and the window title are passed to the export, and the wait cursor covers its
        ' run time.
        ExporttoExcel(GListBox, Me.Text)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Dim ans As MsgBoxResult
            Dim row As DataGridViewRow = Me.GListBox.Rows(r)
            Dim ppanCell As DataGridViewCell = row.Cells(0)
            Dim nameCell As DataGridViewCell = row.Cells(1)
            Dim oldPranCell As DataGridViewCell = row.Cells(2)
            Dim newPranCell As DataGridViewCell = row.Cells(3)
            Dim billUnitCell As DataGridViewCell = row.Cells(4)

            ' A DBNull cell cannot convert to String, so an empty cell sends control to the outer
            ' Catch before any database work.
            Dim PPAN As String = ppanCell.Value
            Dim NAME As String = nameCell.Value
            Dim oldPran As String = oldPranCell.Value
            Dim newPran As String = newPranCell.Value
            Dim billUnit As String = billUnitCell.Value
            Try
                Using Con As New SqlClient.SqlConnection(ServerAdd)
                    Dim Ds As New DataSet
                    Dim Da As New SqlClient.SqlDataAdapter
                    Con.Open()
                    Dim oSQL As String
                    oSQL = "Select * from empdetail where pran=@pran"
                    Dim cMD As New SqlClient.SqlCommand(oSQL, Con)
                    cMD.CommandType = CommandType.Text
                    ' If(newPran, "") turns a Nothing value into an empty string, so the parameter
                    ' always has a value.
                    cMD.Parameters.Add(New SqlClient.SqlParameter("@pran", If(newPran, "")))
                    Da.SelectCommand = cMD
                    Da.Fill(Ds)
                    ' Any existing employee with the new PRAN stops the update. The message names
                    ' that employee and their NPS number, and the grid is reloaded from pQuery.
                    If Ds.Tables(0).Rows.Count > 0 Then
                        MsgBox("PRAN ALSO Exist in Database for " & vbCrLf & Ds.Tables(0).Rows(0).Item("Emp_Name") & vbCrLf & " PPAN " & Ds.Tables(0).Rows(0).Item("NPS NUmber"))
                        Con.Close()
                        QryType = "SP"
                        FormReLoad()
                        Exit Sub
                    End If
                End Using
            Catch ex As Exception
                ' Without the duplicate check the update does not go ahead.
                MsgBox(ex.Message)
                Exit Sub
            End Try
            ' The confirmation lists PPAN, name, old PRAN, new PRAN and bill unit in that order,
            ' and only Yes goes on to write.
            ans = MsgBox("Save Data which detail as below " & vbCrLf & PPAN & vbCrLf & NAME & vbCrLf & oldPran & vbCrLf & newPran & vbCrLf & billUnit, MsgBoxStyle.YesNo)
            If ans = MsgBoxResult.Yes Then
                Using Conx As New SqlClient.SqlConnection(ServerAdd)
                    Conx.Open()
                    ' spUpdatePRAN sets the new PRAN against the PPAN. spUpdatePranTable then runs
                    ' on the same connection, only if the first completed without an exception,
                    ' and records the old and new PRAN with the current time, name and bill unit.
                    Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("spUpdatePRAN", Conx)
                    Cmd.CommandType = CommandType.StoredProcedure
                    Cmd.Parameters.Add(New SqlClient.SqlParameter("@pran", newPran))
                    Cmd.Parameters.Add(New SqlClient.SqlParameter("@nps", PPAN))
                    Cmd.ExecuteNonQuery()
                    Dim Cmd1 As SqlClient.SqlCommand = New SqlClient.SqlCommand("spUpdatePranTable", Conx)
                    Cmd1.CommandType = CommandType.StoredProcedure
                    ' The values are read again from the same row's cells before the second
                    ' procedure's parameters are built.
                    PPAN = ppanCell.Value
                    NAME = nameCell.Value
                    oldPran = oldPranCell.Value
                    newPran = newPranCell.Value
                    billUnit = billUnitCell.Value
                    Cmd1.Parameters.Add(New SqlClient.SqlParameter("@PPAN", PPAN))
                    Cmd1.Parameters.Add(New SqlClient.SqlParameter("@OLD", oldPran))
                    Cmd1.Parameters.Add(New SqlClient.SqlParameter("@new", newPran))
                    Cmd1.Parameters.Add(New SqlClient.SqlParameter("@DT", Now))
                    Cmd1.Parameters.Add(New SqlClient.SqlParameter("@nm", NAME))
                    Cmd1.Parameters.Add(New SqlClient.SqlParameter("@PAO", billUnit))
                    Cmd1.ExecuteNonQuery()
                    Conx.Close()
                End Using
                MsgBox("Data Update Successfully")
                FormReLoad()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Refills the grid the same way as Load, but always runs pQuery as plain text whatever QryType
    ''' holds. Neither caller uses the True it returns.
    ''' </summary>
    Private Function FormReLoad()
        Using Con As New SqlClient.SqlConnection(ServerAdd)
            Dim Ds As New DataSet
            Dim Da As New SqlClient.SqlDataAdapter
            Con.Open()
            Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(pQuery, Con)
            Cmd.CommandType = CommandType.Text
            Da.SelectCommand = Cmd
            Da.Fill(Ds)
            Me.GListBox.DataSource = Ds.Tables(0)
            GListBox.AutoResizeColumns()
            TextBox1.Text = "Total No Of Records are " & Ds.Tables(0).Rows.Count
            Con.Close()
        End Using

        Return True
    End Function

End Class
