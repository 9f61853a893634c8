''' <summary>
''' Declares a Windows form class that adds no members or handlers here.
''' </summary>
Public Class frmInOut

End Class
