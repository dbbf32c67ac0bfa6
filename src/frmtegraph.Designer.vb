<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmtegraph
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
        Me.te = New System.Windows.Forms.PictureBox
        CType(Me.te, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'te
        '
        Me.te.Dock = System.Windows.Forms.DockStyle.Fill
        Me.te.Image = My.Resources.Resources.blank2000
        Me.te.Location = New System.Drawing.Point(0, 0)
        Me.te.Name = "te"
        Me.te.Size = New System.Drawing.Size(1028, 368)
        Me.te.TabIndex = 0
        Me.te.TabStop = False
        '
        'frmtegraph
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 368)
        Me.Controls.Add(Me.te)
        Me.Name = "frmtegraph"
        Me.Text = "Graph of total_energy"
        CType(Me.te, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents te As System.Windows.Forms.PictureBox
End Class
