' Stands in for Crystal Reports (a report renderer these machines lack): the viewer control. Its
' ReportSource shows the report's name above the rows of the report's data in a read-only grid.
Namespace Windows.Forms

    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.UserControl

        Private ReadOnly Caption As New System.Windows.Forms.Label
        Private ReadOnly Grid As New System.Windows.Forms.DataGridView
        Private Source As Object

        Public Sub New()
            Caption.Dock = System.Windows.Forms.DockStyle.Top
            Caption.Name = "Caption"
            Grid.Dock = System.Windows.Forms.DockStyle.Fill
            Grid.Name = "Grid"
            Grid.ReadOnly = True
            Grid.AllowUserToAddRows = False
            Grid.AllowUserToDeleteRows = False
            Controls.Add(Grid)
            Controls.Add(Caption)
        End Sub

        Public Property ReportSource As Object
            Get
                Return Source
            End Get
            Set(ByVal value As Object)
                Source = value
                Dim rpt As CrystalReports.Engine.ReportDocument = TryCast(value, CrystalReports.Engine.ReportDocument)
                If rpt Is Nothing Then
                    Caption.Text = ""
                    Grid.DataSource = Nothing
                Else
                    Caption.Text = rpt.GetType().Name
                    Grid.DataSource = rpt.Table
                End If
            End Set
        End Property
    End Class

End Namespace
