' Report rptNameCompisionList.rpt: name comparison list with EDP and NSDL (the report designer's class; the renderer is the stand-in in stubs/).
Public Class rptNameCompisionList
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
