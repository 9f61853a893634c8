' Report rptListofPRANALLOTED.rpt: list of all PRAN allotted (the report designer's class; the renderer is the stand-in in stubs/).
Public Class rptListofPRANALLOTED
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
