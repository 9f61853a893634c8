Public Class frmRepoNew

    ' The Reports menu item behind each line of ListBox1, in the same order.
    Private ReportItems As New List(Of ToolStripMenuItem)

    ''' <summary>
    ''' The lines are read from the Reports menu of the owning report module (both its callers add
    ''' this form as an owned form before Show). An entry with a submenu gives one line per
    ''' submenu item, named "entry - item".
    ''' </summary>
    Private Sub frmRepoNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rm As ReportModule = Me.Owner
        For Each mi As ToolStripMenuItem In rm.ToolStripMenuItem2.DropDownItems
            If mi.DropDownItems.Count = 0 Then
                AddReport(mi, mi.Text)
            Else
                For Each si As ToolStripMenuItem In mi.DropDownItems
                    AddReport(si, mi.Text & " - " & si.Text)
                Next
            End If
        Next
    End Sub

    Private Sub AddReport(ByVal mi As ToolStripMenuItem, ByVal Caption As String)
        ' "&&" is how a menu text shows one "&".
        ListBox1.Items.Add(Trim(Replace(Caption, "&&", "&")))
        ReportItems.Add(mi)
    End Sub

    ''' <summary>
    ''' Runs the chosen report through its own Click handler on the report module. PerformClick
    ''' raises Click only for an item that is available and enabled, and the designer hides these
    ''' items (and disables some), so both are lifted for the click and put back afterwards.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ListBox1.SelectedIndex = -1 Then
            MsgBox("Select a Report", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim mi As ToolStripMenuItem = ReportItems(ListBox1.SelectedIndex)
        Dim wasAvailable As Boolean = mi.Available
        Dim wasEnabled As Boolean = mi.Enabled
        mi.Available = True
        mi.Enabled = True
        mi.PerformClick()
        mi.Enabled = wasEnabled
        mi.Available = wasAvailable
    End Sub
End Class
