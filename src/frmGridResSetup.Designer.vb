<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGridResSetup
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
        Me.labTitle = New System.Windows.Forms.Label
        Me.cbVertNum = New System.Windows.Forms.CheckBox
        Me.tbVertNum = New System.Windows.Forms.TextBox
        Me.cbMaxLen = New System.Windows.Forms.CheckBox
        Me.tbMaxLen = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'labTitle
        '
        Me.labTitle.AutoSize = True
        Me.labTitle.Location = New System.Drawing.Point(20, 15)
        Me.labTitle.Name = "labTitle"
        Me.labTitle.Size = New System.Drawing.Size(150, 13)
        Me.labTitle.TabIndex = 0
        Me.labTitle.Text = "Grid resolution of the surface"
        '
        'cbVertNum
        '
        Me.cbVertNum.AutoSize = True
        Me.cbVertNum.Location = New System.Drawing.Point(23, 44)
        Me.cbVertNum.Name = "cbVertNum"
        Me.cbVertNum.Size = New System.Drawing.Size(100, 17)
        Me.cbVertNum.TabIndex = 1
        Me.cbVertNum.Text = "Vertex number"
        Me.cbVertNum.UseVisualStyleBackColor = True
        '
        'tbVertNum
        '
        Me.tbVertNum.Location = New System.Drawing.Point(170, 42)
        Me.tbVertNum.Name = "tbVertNum"
        Me.tbVertNum.Size = New System.Drawing.Size(80, 20)
        Me.tbVertNum.TabIndex = 2
        '
        'cbMaxLen
        '
        Me.cbMaxLen.AutoSize = True
        Me.cbMaxLen.Location = New System.Drawing.Point(23, 74)
        Me.cbMaxLen.Name = "cbMaxLen"
        Me.cbMaxLen.Size = New System.Drawing.Size(140, 17)
        Me.cbMaxLen.TabIndex = 3
        Me.cbMaxLen.Text = "Maximum edge length"
        Me.cbMaxLen.UseVisualStyleBackColor = True
        '
        'tbMaxLen
        '
        Me.tbMaxLen.Location = New System.Drawing.Point(170, 72)
        Me.tbMaxLen.Name = "tbMaxLen"
        Me.tbMaxLen.Size = New System.Drawing.Size(80, 20)
        Me.tbMaxLen.TabIndex = 4
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.ForeColor = System.Drawing.Color.Green
        Me.btnOK.Location = New System.Drawing.Point(48, 110)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.ForeColor = System.Drawing.Color.Red
        Me.btnCancel.Location = New System.Drawing.Point(147, 110)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmGridResSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(270, 148)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.tbMaxLen)
        Me.Controls.Add(Me.cbMaxLen)
        Me.Controls.Add(Me.tbVertNum)
        Me.Controls.Add(Me.cbVertNum)
        Me.Controls.Add(Me.labTitle)
        Me.Name = "frmGridResSetup"
        Me.Text = "Grid Resolution Setup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labTitle As System.Windows.Forms.Label
    Friend WithEvents cbVertNum As System.Windows.Forms.CheckBox
    Friend WithEvents tbVertNum As System.Windows.Forms.TextBox
    Friend WithEvents cbMaxLen As System.Windows.Forms.CheckBox
    Friend WithEvents tbMaxLen As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
