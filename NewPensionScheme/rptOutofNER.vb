' Report rptOutofNER.rpt: persons out of NER (the report designer's class; the renderer is the stand-in in stubs/).
Public Class rptOutofNER
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
