''' <summary>
''' Declares an empty form class with no handlers or members of its own.
''' </summary>
Public Class frmGDirection

End Class
