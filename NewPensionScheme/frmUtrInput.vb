''' <summary>
''' Declares a form class that defines no handlers or fields here.
''' </summary>
Public Class frmUtrInput

End Class
