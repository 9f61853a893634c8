''' <summary>
''' Declares a Windows form class with no members or handlers here.
''' </summary>
Public Class frmSubAmountTransfer

End Class
