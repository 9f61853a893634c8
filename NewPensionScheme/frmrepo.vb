''' <summary>
''' The report window: the caller sets CrystalReportViewer3.ReportSource to a report whose data
''' source is already set, then shows the form.
''' </summary>
Public Class frmrepo

End Class
