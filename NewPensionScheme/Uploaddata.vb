' Report Uploaddata.rpt: monthly data for upload (the report designer's class; the renderer is the stand-in in stubs/).
Public Class Uploaddata
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
