Option Strict Off
Option Explicit On 

Partial Public Class frmSEInterface
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        ' These defaults are set before InitializeComponent, so they already hold while the
        ' controls and event hookups are being created there.
        WorkingDir = "fe"
        RunScript = False
        DataFilePrinted = False
        FixedDraw = False
        ' ReDim with upper bound 0 gives each array one element at index 0, so neither array is
        ' Nothing when the form starts.
        ReDim VerticesX(0)
        ReDim VerticesY(0)
        ReSizeInd = 0

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when this runs from a finalizer, and managed objects such as
        ' components must then be left alone.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed in both cases, so its window handle is always released.
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
