Option Strict Off
Option Explicit On 
Partial Public Class frmSEInterface
    Inherits System.Windows.Forms.Form

End Class
