' Report rptListofPRANNOTALLOTED.rpt: list of PRAN not allotted (the report designer's class; the renderer is the stand-in in stubs/).
Public Class rptListofPRANNOTALLOTED
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
