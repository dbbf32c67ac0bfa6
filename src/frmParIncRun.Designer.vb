<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParIncRun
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
        Me.components = New System.ComponentModel.Container()
        Me.labTitle = New System.Windows.Forms.Label()
        Me.labParInc = New System.Windows.Forms.Label()
        Me.labParFin = New System.Windows.Forms.Label()
        Me.tbParInc = New System.Windows.Forms.TextBox()
        Me.tbParFin = New System.Windows.Forms.TextBox()
        Me.btnSweepOK = New System.Windows.Forms.Button()
        Me.btnCalcel = New System.Windows.Forms.Button()
        Me.cbPhi = New System.Windows.Forms.CheckBox()
        Me.cbBond = New System.Windows.Forms.CheckBox()
        Me.ttSweepRunSetup = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'labTitle
        '
        Me.labTitle.AutoSize = True
        Me.labTitle.Location = New System.Drawing.Point(12, 9)
        Me.labTitle.Name = "labTitle"
        Me.labTitle.Size = New System.Drawing.Size(174, 13)
        Me.labTitle.TabIndex = 0
        Me.labTitle.Text = "Setup for Parameter Increment Run"
        '
        'labParInc
        '
        Me.labParInc.Font = New System.Drawing.Font("SansSerif", 8.999999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.labParInc.Location = New System.Drawing.Point(16, 101)
        Me.labParInc.Name = "labParInc"
        Me.labParInc.Size = New System.Drawing.Size(100, 23)
        Me.labParInc.TabIndex = 1
        Me.labParInc.Text = "Increment"
        Me.labParInc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labParFin
        '
        Me.labParFin.Font = New System.Drawing.Font("SansSerif", 8.999999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.labParFin.Location = New System.Drawing.Point(12, 129)
        Me.labParFin.Name = "labParFin"
        Me.labParFin.Size = New System.Drawing.Size(104, 22)
        Me.labParFin.TabIndex = 2
        Me.labParFin.Text = "Final Value"
        Me.labParFin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbParInc
        '
        Me.tbParInc.Location = New System.Drawing.Point(132, 102)
        Me.tbParInc.Name = "tbParInc"
        Me.tbParInc.Size = New System.Drawing.Size(100, 20)
        Me.tbParInc.TabIndex = 3
        '
        'tbParFin
        '
        Me.tbParFin.Location = New System.Drawing.Point(132, 131)
        Me.tbParFin.Name = "tbParFin"
        Me.tbParFin.Size = New System.Drawing.Size(100, 20)
        Me.tbParFin.TabIndex = 4
        '
        'btnSweepOK
        '
        Me.btnSweepOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSweepOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSweepOK.ForeColor = System.Drawing.Color.Green
        Me.btnSweepOK.Location = New System.Drawing.Point(54, 178)
        Me.btnSweepOK.Name = "btnSweepOK"
        Me.btnSweepOK.Size = New System.Drawing.Size(75, 23)
        Me.btnSweepOK.TabIndex = 5
        Me.btnSweepOK.Text = "Run"
        Me.btnSweepOK.UseVisualStyleBackColor = True
        '
        'btnCalcel
        '
        Me.btnCalcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalcel.ForeColor = System.Drawing.Color.Red
        Me.btnCalcel.Location = New System.Drawing.Point(157, 178)
        Me.btnCalcel.Name = "btnCalcel"
        Me.btnCalcel.Size = New System.Drawing.Size(75, 23)
        Me.btnCalcel.TabIndex = 6
        Me.btnCalcel.Text = "Cancel"
        Me.btnCalcel.UseVisualStyleBackColor = True
        '
        'cbPhi
        '
        Me.cbPhi.AutoSize = True
        Me.cbPhi.Location = New System.Drawing.Point(54, 37)
        Me.cbPhi.Name = "cbPhi"
        Me.cbPhi.Size = New System.Drawing.Size(136, 17)
        Me.cbPhi.TabIndex = 9
        Me.cbPhi.Text = "Phi (direction of gravity)"
        Me.cbPhi.UseVisualStyleBackColor = True
        '
        'cbBond
        '
        Me.cbBond.AutoSize = True
        Me.cbBond.Location = New System.Drawing.Point(54, 62)
        Me.cbBond.Name = "cbBond"
        Me.cbBond.Size = New System.Drawing.Size(89, 17)
        Me.cbBond.TabIndex = 10
        Me.cbBond.Text = "Bond number"
        Me.cbBond.UseVisualStyleBackColor = True
        '
        'frmSweepRunSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(279, 219)
        Me.Controls.Add(Me.cbBond)
        Me.Controls.Add(Me.cbPhi)
        Me.Controls.Add(Me.btnCalcel)
        Me.Controls.Add(Me.btnSweepOK)
        Me.Controls.Add(Me.tbParFin)
        Me.Controls.Add(Me.tbParInc)
        Me.Controls.Add(Me.labParFin)
        Me.Controls.Add(Me.labParInc)
        Me.Controls.Add(Me.labTitle)
        Me.Name = "frmSweepRunSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parameter Increment Run"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labTitle As System.Windows.Forms.Label
    Friend WithEvents labParInc As System.Windows.Forms.Label
    Friend WithEvents labParFin As System.Windows.Forms.Label
    Friend WithEvents tbParInc As System.Windows.Forms.TextBox
    Friend WithEvents tbParFin As System.Windows.Forms.TextBox
    Friend WithEvents btnSweepOK As System.Windows.Forms.Button
    Friend WithEvents btnCalcel As System.Windows.Forms.Button
    Friend WithEvents cbPhi As System.Windows.Forms.CheckBox
    Friend WithEvents cbBond As System.Windows.Forms.CheckBox
    Friend WithEvents ttSweepRunSetup As System.Windows.Forms.ToolTip
End Class
