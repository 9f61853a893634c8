' Report ListofEDPNSDL.rpt: list of EDP and NSDL (the report designer's class; the renderer is the stand-in in stubs/).
Public Class ListofEDPNSDL
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
