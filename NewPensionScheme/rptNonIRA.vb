' Report rptNonIRA.rpt: Non IRA subscriber list (the report designer's class; the renderer is the stand-in in stubs/).
Public Class rptNonIRA
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
