Imports System
Imports System.Math
Imports Microsoft.Win32


Partial Public Class frmSEInterface
    Inherits System.Windows.Forms.Form

End Class
