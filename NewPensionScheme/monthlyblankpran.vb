' Report monthlyblankpran.rpt: month-wise blank PRAN (the report designer's class; the renderer is the stand-in in stubs/).
Public Class monthlyblankpran
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
