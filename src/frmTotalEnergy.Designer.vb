<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTotalEnergy
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTotalEnergy))
        Me.total_energy_bar = New System.Windows.Forms.ProgressBar
        Me.total_energy_text = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'total_energy_bar
        '
        resources.ApplyResources(Me.total_energy_bar, "total_energy_bar")
        Me.total_energy_bar.Name = "total_energy_bar"
        Me.total_energy_bar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.total_energy_bar.Value = 50
        '
        'total_energy_text
        '
        resources.ApplyResources(Me.total_energy_text, "total_energy_text")
        Me.total_energy_text.FormattingEnabled = True
        Me.total_energy_text.Name = "total_energy_text"
        '
        'frmTotalEnergy
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        resources.ApplyResources(Me, "$this")
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.Controls.Add(Me.total_energy_text)
        Me.Controls.Add(Me.total_energy_bar)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTotalEnergy"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents total_energy_bar As System.Windows.Forms.ProgressBar
    Friend WithEvents total_energy_text As System.Windows.Forms.ListBox
End Class
