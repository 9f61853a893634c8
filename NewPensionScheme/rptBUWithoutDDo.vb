' Report rptBUWithoutDDo.rpt: monthly bill units without DDO (the report designer's class; the renderer is the stand-in in stubs/).
Public Class rptBUWithoutDDo
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
