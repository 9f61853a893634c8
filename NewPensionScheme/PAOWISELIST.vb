' Report PAOWISELIST.rpt: all data PAO-wise (the report designer's class; the renderer is the stand-in in stubs/).
Public Class PAOWISELIST
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
