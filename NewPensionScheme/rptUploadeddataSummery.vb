' Report rptUploadeddataSummery.rpt: detail of all uploaded data (the report designer's class; the renderer is the stand-in in stubs/).
Public Class rptUploadeddataSummery
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
