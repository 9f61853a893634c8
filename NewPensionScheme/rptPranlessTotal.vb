' Report rptPranlessTotal.rpt: total of PRAN-less contributions (the report designer's class; the renderer is the stand-in in stubs/).
Public Class rptPranlessTotal
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
