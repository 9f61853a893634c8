' Report rptNewLedgerHQ.rpt: full ledger, individual or all (the report designer's class; the renderer is the stand-in in stubs/).
Public Class rptNewLedgerHQ
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
