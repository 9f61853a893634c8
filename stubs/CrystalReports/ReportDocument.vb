' Stands in for Crystal Reports (a report renderer these machines lack): the report document with
' only the members the program calls. It keeps the table it is given for the viewer to show.
Namespace CrystalReports.Engine

    Public Class ReportDocument
        Friend Table As System.Data.DataTable

        Public ReadOnly Property PrintOptions As New PrintOptions

        Public Sub SetDataSource(ByVal dataTable As System.Data.DataTable)
            Table = dataTable
        End Sub
    End Class

    Public Class PrintOptions
        Public Property PaperSize As [Shared].PaperSize
        Public Property PaperOrientation As [Shared].PaperOrientation
    End Class

End Namespace
