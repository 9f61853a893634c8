' Report zerosalary.rpt: monthly list of zero salary (the report designer's class; the renderer is the stand-in in stubs/).
Public Class zerosalary
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
