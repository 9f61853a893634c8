' Report List_of_All_Bill_Units.rpt: list of all bill units (the report designer's class; the renderer is the stand-in in stubs/).
Public Class List_of_All_Bill_Units
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
