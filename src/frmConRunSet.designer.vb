<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConRunSet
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
        Me.labHessian = New System.Windows.Forms.Label
        Me.labConstrAdj = New System.Windows.Forms.Label
        Me.labVertFixHes = New System.Windows.Forms.Label
        Me.cbConstrAdjYes = New System.Windows.Forms.CheckBox
        Me.cbConstrAdjNo = New System.Windows.Forms.CheckBox
        Me.cbHessianYes = New System.Windows.Forms.CheckBox
        Me.cbVertFixYes = New System.Windows.Forms.CheckBox
        Me.cbHessianNo = New System.Windows.Forms.CheckBox
        Me.cbVertFixNo = New System.Windows.Forms.CheckBox
        Me.btnSolveSettingOK = New System.Windows.Forms.Button
        Me.btnSolveSettingCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'labHessian
        '
        Me.labHessian.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHessian.Location = New System.Drawing.Point(12, 52)
        Me.labHessian.Name = "labHessian"
        Me.labHessian.Size = New System.Drawing.Size(187, 23)
        Me.labHessian.TabIndex = 2
        Me.labHessian.Text = "Do Hessian"
        Me.labHessian.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labConstrAdj
        '
        Me.labConstrAdj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labConstrAdj.Location = New System.Drawing.Point(12, 21)
        Me.labConstrAdj.Name = "labConstrAdj"
        Me.labConstrAdj.Size = New System.Drawing.Size(187, 23)
        Me.labConstrAdj.TabIndex = 3
        Me.labConstrAdj.Text = "Constraint Runtime Adjustment"
        Me.labConstrAdj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labVertFixHes
        '
        Me.labVertFixHes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVertFixHes.Location = New System.Drawing.Point(12, 83)
        Me.labVertFixHes.Name = "labVertFixHes"
        Me.labVertFixHes.Size = New System.Drawing.Size(187, 23)
        Me.labVertFixHes.TabIndex = 6
        Me.labVertFixHes.Text = "Vertex Fixing for Hessian"
        Me.labVertFixHes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbConstrAdjYes
        '
        Me.cbConstrAdjYes.AutoSize = True
        Me.cbConstrAdjYes.Checked = True
        Me.cbConstrAdjYes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbConstrAdjYes.Location = New System.Drawing.Point(221, 25)
        Me.cbConstrAdjYes.Name = "cbConstrAdjYes"
        Me.cbConstrAdjYes.Size = New System.Drawing.Size(44, 17)
        Me.cbConstrAdjYes.TabIndex = 9
        Me.cbConstrAdjYes.Text = "Yes"
        Me.cbConstrAdjYes.UseVisualStyleBackColor = True
        '
        'cbConstrAdjNo
        '
        Me.cbConstrAdjNo.AutoSize = True
        Me.cbConstrAdjNo.Location = New System.Drawing.Point(271, 25)
        Me.cbConstrAdjNo.Name = "cbConstrAdjNo"
        Me.cbConstrAdjNo.Size = New System.Drawing.Size(40, 17)
        Me.cbConstrAdjNo.TabIndex = 10
        Me.cbConstrAdjNo.Text = "No"
        Me.cbConstrAdjNo.UseVisualStyleBackColor = True
        '
        'cbHessianYes
        '
        Me.cbHessianYes.AutoSize = True
        Me.cbHessianYes.Checked = True
        Me.cbHessianYes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbHessianYes.Location = New System.Drawing.Point(220, 56)
        Me.cbHessianYes.Name = "cbHessianYes"
        Me.cbHessianYes.Size = New System.Drawing.Size(44, 17)
        Me.cbHessianYes.TabIndex = 11
        Me.cbHessianYes.Text = "Yes"
        Me.cbHessianYes.UseVisualStyleBackColor = True
        '
        'cbVertFixYes
        '
        Me.cbVertFixYes.AutoSize = True
        Me.cbVertFixYes.Checked = True
        Me.cbVertFixYes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbVertFixYes.Location = New System.Drawing.Point(220, 87)
        Me.cbVertFixYes.Name = "cbVertFixYes"
        Me.cbVertFixYes.Size = New System.Drawing.Size(44, 17)
        Me.cbVertFixYes.TabIndex = 12
        Me.cbVertFixYes.Text = "Yes"
        Me.cbVertFixYes.UseVisualStyleBackColor = True
        '
        'cbHessianNo
        '
        Me.cbHessianNo.AutoSize = True
        Me.cbHessianNo.Location = New System.Drawing.Point(270, 56)
        Me.cbHessianNo.Name = "cbHessianNo"
        Me.cbHessianNo.Size = New System.Drawing.Size(40, 17)
        Me.cbHessianNo.TabIndex = 13
        Me.cbHessianNo.Text = "No"
        Me.cbHessianNo.UseVisualStyleBackColor = True
        '
        'cbVertFixNo
        '
        Me.cbVertFixNo.AutoSize = True
        Me.cbVertFixNo.Location = New System.Drawing.Point(270, 87)
        Me.cbVertFixNo.Name = "cbVertFixNo"
        Me.cbVertFixNo.Size = New System.Drawing.Size(40, 17)
        Me.cbVertFixNo.TabIndex = 14
        Me.cbVertFixNo.Text = "No"
        Me.cbVertFixNo.UseVisualStyleBackColor = True
        '
        'btnSolveSettingOK
        '
        Me.btnSolveSettingOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSolveSettingOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSolveSettingOK.ForeColor = System.Drawing.Color.Green
        Me.btnSolveSettingOK.Location = New System.Drawing.Point(104, 133)
        Me.btnSolveSettingOK.Name = "btnSolveSettingOK"
        Me.btnSolveSettingOK.Size = New System.Drawing.Size(75, 23)
        Me.btnSolveSettingOK.TabIndex = 15
        Me.btnSolveSettingOK.Text = "OK"
        Me.btnSolveSettingOK.UseVisualStyleBackColor = True
        '
        'btnSolveSettingCancel
        '
        Me.btnSolveSettingCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSolveSettingCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSolveSettingCancel.ForeColor = System.Drawing.Color.Red
        Me.btnSolveSettingCancel.Location = New System.Drawing.Point(209, 133)
        Me.btnSolveSettingCancel.Name = "btnSolveSettingCancel"
        Me.btnSolveSettingCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnSolveSettingCancel.TabIndex = 16
        Me.btnSolveSettingCancel.Text = "Cancel"
        Me.btnSolveSettingCancel.UseVisualStyleBackColor = True
        '
        'frmConRunSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(348, 187)
        Me.Controls.Add(Me.btnSolveSettingCancel)
        Me.Controls.Add(Me.btnSolveSettingOK)
        Me.Controls.Add(Me.cbVertFixNo)
        Me.Controls.Add(Me.cbHessianNo)
        Me.Controls.Add(Me.cbVertFixYes)
        Me.Controls.Add(Me.cbHessianYes)
        Me.Controls.Add(Me.cbConstrAdjNo)
        Me.Controls.Add(Me.cbConstrAdjYes)
        Me.Controls.Add(Me.labVertFixHes)
        Me.Controls.Add(Me.labConstrAdj)
        Me.Controls.Add(Me.labHessian)
        Me.Name = "frmConRunSet"
        Me.Text = "Convergence Run Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labConstrAdj As System.Windows.Forms.Label
    Friend WithEvents labHessian As System.Windows.Forms.Label
    Friend WithEvents labVertFixHes As System.Windows.Forms.Label
    Friend WithEvents cbConstrAdjYes As System.Windows.Forms.CheckBox
    Friend WithEvents cbConstrAdjNo As System.Windows.Forms.CheckBox
    Friend WithEvents cbHessianYes As System.Windows.Forms.CheckBox
    Friend WithEvents cbVertFixYes As System.Windows.Forms.CheckBox
    Friend WithEvents cbHessianNo As System.Windows.Forms.CheckBox
    Friend WithEvents cbVertFixNo As System.Windows.Forms.CheckBox
    Friend WithEvents btnSolveSettingOK As System.Windows.Forms.Button
    Friend WithEvents btnSolveSettingCancel As System.Windows.Forms.Button
End Class
