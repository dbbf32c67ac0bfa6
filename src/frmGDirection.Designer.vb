<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGDirection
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGDirection))
        Me.pbGDirection = New System.Windows.Forms.PictureBox
        CType(Me.pbGDirection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbGDirection
        '
        Me.pbGDirection.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbGDirection.Image = CType(resources.GetObject("pbGDirection.Image"), System.Drawing.Image)
        Me.pbGDirection.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pbGDirection.Location = New System.Drawing.Point(6, 6)
        Me.pbGDirection.Name = "pbGDirection"
        Me.pbGDirection.Size = New System.Drawing.Size(133, 197)
        Me.pbGDirection.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbGDirection.TabIndex = 9
        Me.pbGDirection.TabStop = False
        '
        'frmGDirection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(145, 208)
        Me.Controls.Add(Me.pbGDirection)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(60, 140)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGDirection"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "g direction"
        CType(Me.pbGDirection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbGDirection As System.Windows.Forms.PictureBox
End Class
