' Report Ledger_of_All_Employee.rpt: yearly ledger, individual or all (the report designer's class; the renderer is the stand-in in stubs/).
Public Class Ledger_of_All_Employee
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
