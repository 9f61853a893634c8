' Report rptMonthlyBUWiseTotal.rpt: monthly bill-unit-wise total (the report designer's class; the renderer is the stand-in in stubs/).
Public Class rptMonthlyBUWiseTotal
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
