''' <summary>
''' Declares a form class that has no code of its own here.
''' </summary>
Public Class frmReturn

End Class
