<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProperty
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
        Me.labProperty1 = New System.Windows.Forms.Label
        Me.tbProperty1 = New System.Windows.Forms.TextBox
        Me.labProperty2 = New System.Windows.Forms.Label
        Me.labProperty3 = New System.Windows.Forms.Label
        Me.labProperty4 = New System.Windows.Forms.Label
        Me.tbProperty2 = New System.Windows.Forms.TextBox
        Me.tbProperty3 = New System.Windows.Forms.TextBox
        Me.tbProperty4 = New System.Windows.Forms.TextBox
        Me.btnPropertyOK = New System.Windows.Forms.Button
        Me.btnPropertyCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'labProperty1
        '
        Me.labProperty1.Location = New System.Drawing.Point(50, 33)
        Me.labProperty1.Name = "labProperty1"
        Me.labProperty1.Size = New System.Drawing.Size(100, 23)
        Me.labProperty1.TabIndex = 0
        Me.labProperty1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbProperty1
        '
        Me.tbProperty1.Location = New System.Drawing.Point(168, 35)
        Me.tbProperty1.Name = "tbProperty1"
        Me.tbProperty1.Size = New System.Drawing.Size(100, 20)
        Me.tbProperty1.TabIndex = 1
        '
        'labProperty2
        '
        Me.labProperty2.Location = New System.Drawing.Point(50, 68)
        Me.labProperty2.Name = "labProperty2"
        Me.labProperty2.Size = New System.Drawing.Size(100, 23)
        Me.labProperty2.TabIndex = 1
        Me.labProperty2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labProperty3
        '
        Me.labProperty3.Location = New System.Drawing.Point(50, 101)
        Me.labProperty3.Name = "labProperty3"
        Me.labProperty3.Size = New System.Drawing.Size(100, 23)
        Me.labProperty3.TabIndex = 2
        Me.labProperty3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labProperty4
        '
        Me.labProperty4.Location = New System.Drawing.Point(50, 135)
        Me.labProperty4.Name = "labProperty4"
        Me.labProperty4.Size = New System.Drawing.Size(100, 23)
        Me.labProperty4.TabIndex = 3
        Me.labProperty4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbProperty2
        '
        Me.tbProperty2.Location = New System.Drawing.Point(168, 70)
        Me.tbProperty2.Name = "tbProperty2"
        Me.tbProperty2.Size = New System.Drawing.Size(100, 20)
        Me.tbProperty2.TabIndex = 7
        '
        'tbProperty3
        '
        Me.tbProperty3.Location = New System.Drawing.Point(168, 103)
        Me.tbProperty3.Name = "tbProperty3"
        Me.tbProperty3.Size = New System.Drawing.Size(100, 20)
        Me.tbProperty3.TabIndex = 8
        '
        'tbProperty4
        '
        Me.tbProperty4.Location = New System.Drawing.Point(168, 137)
        Me.tbProperty4.Name = "tbProperty4"
        Me.tbProperty4.Size = New System.Drawing.Size(100, 20)
        Me.tbProperty4.TabIndex = 9
        '
        'btnPropertyOK
        '
        Me.btnPropertyOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPropertyOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPropertyOK.ForeColor = System.Drawing.Color.Green
        Me.btnPropertyOK.Location = New System.Drawing.Point(66, 183)
        Me.btnPropertyOK.Name = "btnPropertyOK"
        Me.btnPropertyOK.Size = New System.Drawing.Size(75, 23)
        Me.btnPropertyOK.TabIndex = 10
        Me.btnPropertyOK.Text = "OK"
        Me.btnPropertyOK.UseVisualStyleBackColor = True
        '
        'btnPropertyCancel
        '
        Me.btnPropertyCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPropertyCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPropertyCancel.ForeColor = System.Drawing.Color.Red
        Me.btnPropertyCancel.Location = New System.Drawing.Point(168, 183)
        Me.btnPropertyCancel.Name = "btnPropertyCancel"
        Me.btnPropertyCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnPropertyCancel.TabIndex = 11
        Me.btnPropertyCancel.Text = "Cancel"
        Me.btnPropertyCancel.UseVisualStyleBackColor = True
        '
        'frmProperty
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 228)
        Me.Controls.Add(Me.btnPropertyCancel)
        Me.Controls.Add(Me.btnPropertyOK)
        Me.Controls.Add(Me.tbProperty4)
        Me.Controls.Add(Me.tbProperty3)
        Me.Controls.Add(Me.tbProperty2)
        Me.Controls.Add(Me.labProperty4)
        Me.Controls.Add(Me.labProperty3)
        Me.Controls.Add(Me.labProperty2)
        Me.Controls.Add(Me.tbProperty1)
        Me.Controls.Add(Me.labProperty1)
        Me.Name = "frmProperty"
        Me.Text = "Property"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labProperty1 As System.Windows.Forms.Label
    Friend WithEvents tbProperty1 As System.Windows.Forms.TextBox
    Friend WithEvents labProperty2 As System.Windows.Forms.Label
    Friend WithEvents labProperty3 As System.Windows.Forms.Label
    Friend WithEvents labProperty4 As System.Windows.Forms.Label
    Friend WithEvents tbProperty2 As System.Windows.Forms.TextBox
    Friend WithEvents tbProperty3 As System.Windows.Forms.TextBox
    Friend WithEvents tbProperty4 As System.Windows.Forms.TextBox
    Friend WithEvents btnPropertyOK As System.Windows.Forms.Button
    Friend WithEvents btnPropertyCancel As System.Windows.Forms.Button
End Class
