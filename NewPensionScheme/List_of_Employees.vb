' Report List_of_Employees.rpt: list of all employees (the report designer's class; the renderer is the stand-in in stubs/).
Public Class List_of_Employees
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
