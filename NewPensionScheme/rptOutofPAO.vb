' Report rptOutofPAO.rpt: persons out of PAO (the report designer's class; the renderer is the stand-in in stubs/).
Public Class rptOutofPAO
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
