' Lets the user pick an employee by NPS number and view or replace that employee's PRAN. Loading
' fills the combo box from EmpDetail, and each selection reloads that employee's row into TextBox1
' and TextBox2. Button1's caption is the edit state: "Change PRAN" unlocks TextBox2 and Button2,
' "Save PRAN" validates the value and calls the spUpdatePRAN stored procedure, and Button2 returns
' to the locked state. Each handler opens its own connection from ServerAdd, and the query text
' goes through the shared pQuery variable.
Imports System.Data.SqlClient
Public Class frmUpdateBillUnit

    Private Sub frmUpdateBillUnit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the NPS Number column is fetched, so the bound table has the single column that
        ' DisplayMember names below.
        pQuery = "SELECT     [NPS Number] FROM  EmpDetail  ORDER BY [nps number]"
        Using mconn As New SqlConnection(ServerAdd)
            Dim ds As New DataSet, mda As New SqlDataAdapter
            Dim mcmd As SqlCommand
            mconn.Open()
            mcmd = New SqlCommand(pQuery, mconn)
            mcmd.CommandType = CommandType.Text
            mda.SelectCommand = mcmd
            mda.Fill(ds)
            ' With this display column, ComboBox1.Text holds the NPS number string that the other
            ' handlers pass as a query parameter.
            ComboBox1.DisplayMember = "NPS Number"
            ComboBox1.DataSource = ds.Tables(0)
        End Using

    End Sub

    Private Sub ComboBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.Click

    End Sub

    ''' <summary>
    ''' Only digits, Enter and Backspace reach the box. Every other key is swallowed.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        If e.KeyChar <> ControlChars.Cr AndAlso e.KeyChar <> ControlChars.Back AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If

    End Sub

    Private Sub ComboBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.Leave
        Dim answer As MsgBoxResult
        ' When no list item is selected, both detail boxes are cleared so they don't keep showing
        ' the previous employee's data.
        If ComboBox1.SelectedIndex = -1 Then
            TextBox1.Text = ""
            TextBox2.Text = ""
            answer = MsgBox("Value Not Found Enter Value Again", MsgBoxStyle.Critical + MsgBoxStyle.YesNo)
            ' Yes puts focus back on the box to retype; No leaves the boxes blank and lets focus
            ' move on.
            If answer = MsgBoxResult.Yes Then
                ComboBox1.Focus()
            Else
                Exit Sub
            End If
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        pQuery = "SELECT  * FROM  EmpDetail where [nps number]= @PPAN"
        Using mconn As New SqlConnection(ServerAdd)
            Dim ds As New DataSet, mda As New SqlDataAdapter
            Dim mcmd As SqlCommand
            mconn.Open()
            mcmd = New SqlCommand(pQuery, mconn)
            ' After a selection, ComboBox1.Text is the chosen NPS number, so it identifies the row
            ' to load.
            mcmd.Parameters.Add(New SqlClient.SqlParameter("@PPAN", ComboBox1.Text))
            mcmd.CommandType = CommandType.Text
            mda.SelectCommand = mcmd
            mda.Fill(ds)
            ' If no row matches, the text boxes keep their earlier contents. Columns are read by
            ' position: column 0 fills TextBox1, column 2 fills TextBox2, and column 1 is only
            ' handed to SriT.FixNull to choose between filling and clearing.
            If ds.Tables(0).Rows.Count > 0 Then
                If SriT.FixNull(ds.Tables(0).Rows(0).Item(1)) Then
                    TextBox1.Text = Trim(ds.Tables(0).Rows(0).Item(0))
                    TextBox2.Text = Trim(ds.Tables(0).Rows(0).Item(2))
                Else
                    TextBox1.Text = ""
                    TextBox2.Text = ""
                End If
            End If
        End Using
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim answer As MsgBoxResult, mcmd As SqlCommand, mda As SqlDataAdapter, ds As DataSet
        ' This guard runs in both states, so the form neither unlocks nor saves without a selected
        ' employee.
        If ComboBox1.SelectedIndex = -1 Then
            MsgBox("PPAN is Not in Record")
            Exit Sub
        End If
        If Button1.Text = "Change PRAN" Then
            TextBox2.Enabled = True
            Button1.Text = "Save PRAN"
            Button2.Enabled = True
            Exit Sub
        End If
        ' The caption strings must match those set elsewhere in this form exactly, or a click
        ' falls through both branches and does nothing.
        If Button1.Text = "Save PRAN" Then
            If Trim(TextBox2.Text) = "" Then
                ' A blank PRAN is saved only after confirmation. No returns the caption to "Change
                ' PRAN" and locks TextBox2 again.
                answer = MsgBox("Are You Sure to Save EMPTY PRAN", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If answer = vbNo Then
                    Button1.Text = "Change PRAN"
                    TextBox2.Enabled = False
                    Exit Sub
                End If
            End If

            ' The duplicate check runs only for a non-blank PRAN. Any EmpDetail row already
            ' holding this pran, including the selected employee's own, blocks the save.
            If Trim(TextBox2.Text) <> "" Then
                Using mconn As New SqlConnection(ServerAdd)
                    mconn.Open()
                    ds = New DataSet
                    mda = New SqlDataAdapter

                    mcmd = New SqlCommand("select * from empdetail where  pran=@pran", mconn)
                    mcmd.Parameters.Add(New SqlClient.SqlParameter("@pran", TextBox2.Text))
                    mcmd.CommandType = CommandType.Text
                    mda.SelectCommand = mcmd
                    mda.Fill(ds)
                    If ds.Tables(0).Rows.Count > 0 Then
                        MsgBox("PRAN Already Alloted", MsgBoxStyle.Critical)
                        mconn.Close()
                        Exit Sub
                    End If
                    mconn.Close()
                End Using
            End If
            Using mconn1 As New SqlConnection(ServerAdd)
                ' Length 0 passes, so a confirmed empty PRAN reaches the procedure. Any other
                ' length but 12 fails. For example, 11 digits clears TextBox2 and returns to the
                ' locked state without writing.
                If TextBox2.Text.Length <> 0 Then
                    If TextBox2.Text.Length <> 12 Then
                        MsgBox("Check PRAN Number ", MsgBoxStyle.Exclamation)
                        Button1.Text = "Change PRAN"
                        TextBox2.Text = ""
                        Button2.Enabled = False
                        TextBox2.Enabled = False
                        Exit Sub
                    End If
                End If
                mconn1.Open()
                Dim mcmd1 As SqlCommand
                mcmd1 = New SqlCommand("spUpdatePRAN", mconn1)
                mcmd1.CommandType = CommandType.StoredProcedure
                ' The PRAN is sent trimmed, and the employee is identified by the NPS number shown
                ' in the combo box.
                mcmd1.Parameters.Add(New SqlClient.SqlParameter("@pran", Trim(TextBox2.Text)))
                mcmd1.Parameters.Add(New SqlClient.SqlParameter("@nps", ComboBox1.Text))
                mcmd1.ExecuteNonQuery()
                mconn1.Close()
            End Using
            MsgBox("Data Update Successfully")
            Button1.Text = "Change PRAN"
            TextBox2.Enabled = False
            Button2.Enabled = False
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancels editing without touching the database. TextBox2 keeps the edited text until a
        ' new selection reloads it.
        Button1.Text = "Change PRAN"
        TextBox2.Enabled = False
        Button2.Enabled = False
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' This uses the same key filter as the combo box, so a typed PRAN holds only digits, which
        ' the 12-length check on save then measures.
        If e.KeyChar <> ControlChars.Cr AndAlso e.KeyChar <> ControlChars.Back AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub
End Class
