' Report List_of_All_Employee.rpt: employees bill-unit wise (the report designer's class; the renderer is the stand-in in stubs/).
Public Class List_of_All_Employee
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
