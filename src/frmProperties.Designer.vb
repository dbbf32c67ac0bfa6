<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProperties
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProperties))
        Me.labDensity = New System.Windows.Forms.Label
        Me.tbDensity = New System.Windows.Forms.TextBox
        Me.labSurfaceTension = New System.Windows.Forms.Label
        Me.labLength = New System.Windows.Forms.Label
        Me.labGLevel = New System.Windows.Forms.Label
        Me.tbSurfaceTension = New System.Windows.Forms.TextBox
        Me.tbLength = New System.Windows.Forms.TextBox
        Me.tbGravity = New System.Windows.Forms.TextBox
        Me.btnPropertyOK = New System.Windows.Forms.Button
        Me.btnPropertyCancel = New System.Windows.Forms.Button
        Me.labDescription = New System.Windows.Forms.Label
        Me.lstProperty = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.tbBond = New System.Windows.Forms.TextBox
        Me.btnComputeBond = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'labDensity
        '
        Me.labDensity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDensity.Location = New System.Drawing.Point(25, 46)
        Me.labDensity.Name = "labDensity"
        Me.labDensity.Size = New System.Drawing.Size(114, 20)
        Me.labDensity.TabIndex = 0
        Me.labDensity.Text = "Density"
        Me.labDensity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbDensity
        '
        Me.tbDensity.AcceptsReturn = True
        Me.tbDensity.Location = New System.Drawing.Point(145, 46)
        Me.tbDensity.Name = "tbDensity"
        Me.tbDensity.Size = New System.Drawing.Size(100, 20)
        Me.tbDensity.TabIndex = 1
        '
        'labSurfaceTension
        '
        Me.labSurfaceTension.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSurfaceTension.Location = New System.Drawing.Point(25, 75)
        Me.labSurfaceTension.Name = "labSurfaceTension"
        Me.labSurfaceTension.Size = New System.Drawing.Size(114, 20)
        Me.labSurfaceTension.TabIndex = 2
        Me.labSurfaceTension.Text = "Surface Tension"
        Me.labSurfaceTension.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labLength
        '
        Me.labLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLength.Location = New System.Drawing.Point(25, 104)
        Me.labLength.Name = "labLength"
        Me.labLength.Size = New System.Drawing.Size(114, 20)
        Me.labLength.TabIndex = 3
        Me.labLength.Text = "Length"
        Me.labLength.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labGLevel
        '
        Me.labGLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGLevel.Location = New System.Drawing.Point(25, 133)
        Me.labGLevel.Name = "labGLevel"
        Me.labGLevel.Size = New System.Drawing.Size(114, 20)
        Me.labGLevel.TabIndex = 4
        Me.labGLevel.Text = "Gravity"
        Me.labGLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbSurfaceTension
        '
        Me.tbSurfaceTension.AcceptsReturn = True
        Me.tbSurfaceTension.Location = New System.Drawing.Point(145, 75)
        Me.tbSurfaceTension.Name = "tbSurfaceTension"
        Me.tbSurfaceTension.Size = New System.Drawing.Size(100, 20)
        Me.tbSurfaceTension.TabIndex = 5
        '
        'tbLength
        '
        Me.tbLength.AcceptsReturn = True
        Me.tbLength.Location = New System.Drawing.Point(145, 104)
        Me.tbLength.Name = "tbLength"
        Me.tbLength.Size = New System.Drawing.Size(100, 20)
        Me.tbLength.TabIndex = 6
        '
        'tbGravity
        '
        Me.tbGravity.AcceptsReturn = True
        Me.tbGravity.Location = New System.Drawing.Point(145, 133)
        Me.tbGravity.Name = "tbGravity"
        Me.tbGravity.Size = New System.Drawing.Size(100, 20)
        Me.tbGravity.TabIndex = 7
        '
        'btnPropertyOK
        '
        Me.btnPropertyOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPropertyOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPropertyOK.ForeColor = System.Drawing.Color.Red
        Me.btnPropertyOK.Location = New System.Drawing.Point(305, 96)
        Me.btnPropertyOK.Name = "btnPropertyOK"
        Me.btnPropertyOK.Size = New System.Drawing.Size(56, 23)
        Me.btnPropertyOK.TabIndex = 8
        Me.btnPropertyOK.Text = "OK"
        Me.btnPropertyOK.UseVisualStyleBackColor = True
        '
        'btnPropertyCancel
        '
        Me.btnPropertyCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnPropertyCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPropertyCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPropertyCancel.ForeColor = System.Drawing.Color.Red
        Me.btnPropertyCancel.Location = New System.Drawing.Point(305, 58)
        Me.btnPropertyCancel.Name = "btnPropertyCancel"
        Me.btnPropertyCancel.Size = New System.Drawing.Size(56, 23)
        Me.btnPropertyCancel.TabIndex = 9
        Me.btnPropertyCancel.Text = "Cancel"
        Me.btnPropertyCancel.UseVisualStyleBackColor = True
        '
        'labDescription
        '
        Me.labDescription.AutoSize = True
        Me.labDescription.Location = New System.Drawing.Point(22, 9)
        Me.labDescription.Name = "labDescription"
        Me.labDescription.Size = New System.Drawing.Size(301, 13)
        Me.labDescription.TabIndex = 10
        Me.labDescription.Text = "For Bond number, input properties to calculate, or input directly"
        '
        'lstProperty
        '
        Me.lstProperty.FormattingEnabled = True
        Me.lstProperty.Items.AddRange(New Object() {"Liquid Oxygen", "83.937" & Global.Microsoft.VisualBasic.ChrW(9) & "0.05" & Global.Microsoft.VisualBasic.ChrW(9) & "     1171.7" & Global.Microsoft.VisualBasic.ChrW(9) & "     2.3372" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.014761", "90.062" & Global.Microsoft.VisualBasic.ChrW(9) & "0.1" & Global.Microsoft.VisualBasic.ChrW(9) & "     1141.8" & Global.Microsoft.VisualBasic.ChrW(9) & "     4.4135" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.013205", "94.115" & Global.Microsoft.VisualBasic.ChrW(9) & "0.15" & Global.Microsoft.VisualBasic.ChrW(9) & "     1121.4" & Global.Microsoft.VisualBasic.ChrW(9) & "     6.4071" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.012194", "97.236" & Global.Microsoft.VisualBasic.ChrW(9) & "0.2" & Global.Microsoft.VisualBasic.ChrW(9) & "     1105.4" & Global.Microsoft.VisualBasic.ChrW(9) & "     8.3545" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.011426", "Liquid Met" & _
                    "hane", "103.74" & Global.Microsoft.VisualBasic.ChrW(9) & "0.05" & Global.Microsoft.VisualBasic.ChrW(9) & "      433.69" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.9508                     0.015283", "111.51" & Global.Microsoft.VisualBasic.ChrW(9) & "0.1" & Global.Microsoft.VisualBasic.ChrW(9) & "      422.59" & Global.Microsoft.VisualBasic.ChrW(9) & "     1.7946" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.013335", "116.66" & Global.Microsoft.VisualBasic.ChrW(9) & "0.15" & Global.Microsoft.VisualBasic.ChrW(9) & "      414.98" & Global.Microsoft.VisualBasic.ChrW(9) & "     2.6049" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.012098", "120.62" & Global.Microsoft.VisualBasic.ChrW(9) & "0.2" & Global.Microsoft.VisualBasic.ChrW(9) & "      408.95" & Global.Microsoft.VisualBasic.ChrW(9) & "     3.3966" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.011175", "Liquid Hyd" & _
                    "rogen", "18.109" & Global.Microsoft.VisualBasic.ChrW(9) & "0.05" & Global.Microsoft.VisualBasic.ChrW(9) & "       73.111" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.71232" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.0023177", "20.233" & Global.Microsoft.VisualBasic.ChrW(9) & "0.1" & Global.Microsoft.VisualBasic.ChrW(9) & "       70.847" & Global.Microsoft.VisualBasic.ChrW(9) & "     1.3236" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.0019717", "21.679" & Global.Microsoft.VisualBasic.ChrW(9) & "0.15" & Global.Microsoft.VisualBasic.ChrW(9) & "       69.130" & Global.Microsoft.VisualBasic.ChrW(9) & "     1.9131" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.0017382", "22.812" & Global.Microsoft.VisualBasic.ChrW(9) & "0.2" & Global.Microsoft.VisualBasic.ChrW(9) & "       67.666" & Global.Microsoft.VisualBasic.ChrW(9) & "     2.4958" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.0015567", "24.579" & Global.Microsoft.VisualBasic.ChrW(9) & "0.3" & Global.Microsoft.VisualBasic.ChrW(9) & "       65.127" & Global.Microsoft.VisualBasic.ChrW(9) & "     3.6666" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.001276", "25.969" & Global.Microsoft.VisualBasic.ChrW(9) & "0.4" & Global.Microsoft.VisualBasic.ChrW(9) & "       62.855" & Global.Microsoft.VisualBasic.ChrW(9) & "     4.8694" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.0010579", "27.132" & Global.Microsoft.VisualBasic.ChrW(9) & "0.5" & Global.Microsoft.VisualBasic.ChrW(9) & "       60.709" & Global.Microsoft.VisualBasic.ChrW(9) & "     6.1267" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.00087746", "Liquid Eth" & _
                    "anol", "250.0" & Global.Microsoft.VisualBasic.ChrW(9) & "0.00027007  825.15" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.0059878" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.028069", "290.0" & Global.Microsoft.VisualBasic.ChrW(9) & "0.0048932    792.22" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.093800" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.022818", "310.0" & Global.Microsoft.VisualBasic.ChrW(9) & "0.015298" & Global.Microsoft.VisualBasic.ChrW(9) & "     775.23" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.27555" & Global.Microsoft.VisualBasic.ChrW(9) & "     0.02028"})
        Me.lstProperty.Location = New System.Drawing.Point(25, 229)
        Me.lstProperty.Name = "lstProperty"
        Me.lstProperty.Size = New System.Drawing.Size(401, 134)
        Me.lstProperty.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(38, 197)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "T"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(35, 212)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "(K)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(77, 197)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(14, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "P"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(119, 197)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Liquid Density"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(216, 197)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Vapor Density"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(312, 197)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Surface Tension"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(67, 212)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "(MPa)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(131, 212)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "(kg/m^3)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(336, 212)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "(N/m)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(227, 212)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "(kg/m^3)"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(25, 160)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(114, 20)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Bond"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbBond
        '
        Me.tbBond.AcceptsReturn = True
        Me.tbBond.Location = New System.Drawing.Point(145, 162)
        Me.tbBond.Name = "tbBond"
        Me.tbBond.Size = New System.Drawing.Size(100, 20)
        Me.tbBond.TabIndex = 24
        '
        'btnComputeBond
        '
        Me.btnComputeBond.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnComputeBond.Location = New System.Drawing.Point(290, 152)
        Me.btnComputeBond.Name = "btnComputeBond"
        Me.btnComputeBond.Size = New System.Drawing.Size(90, 23)
        Me.btnComputeBond.TabIndex = 25
        Me.btnComputeBond.Text = "Compute Bond"
        Me.btnComputeBond.UseVisualStyleBackColor = True
        Me.btnComputeBond.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(22, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(283, 13)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "(No scientific form for Density and Surface Tension values)"
        '
        'frmProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnPropertyCancel
        Me.ClientSize = New System.Drawing.Size(438, 383)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btnComputeBond)
        Me.Controls.Add(Me.tbBond)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstProperty)
        Me.Controls.Add(Me.labDescription)
        Me.Controls.Add(Me.btnPropertyCancel)
        Me.Controls.Add(Me.btnPropertyOK)
        Me.Controls.Add(Me.tbGravity)
        Me.Controls.Add(Me.tbLength)
        Me.Controls.Add(Me.tbSurfaceTension)
        Me.Controls.Add(Me.labGLevel)
        Me.Controls.Add(Me.labLength)
        Me.Controls.Add(Me.labSurfaceTension)
        Me.Controls.Add(Me.tbDensity)
        Me.Controls.Add(Me.labDensity)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(318, 92)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProperties"
        Me.Text = "Properties"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labDensity As System.Windows.Forms.Label
    Friend WithEvents tbDensity As System.Windows.Forms.TextBox
    Friend WithEvents labSurfaceTension As System.Windows.Forms.Label
    Friend WithEvents labLength As System.Windows.Forms.Label
    Friend WithEvents labGLevel As System.Windows.Forms.Label
    Friend WithEvents tbSurfaceTension As System.Windows.Forms.TextBox
    Friend WithEvents tbLength As System.Windows.Forms.TextBox
    Friend WithEvents tbGravity As System.Windows.Forms.TextBox
    Friend WithEvents btnPropertyOK As System.Windows.Forms.Button
    Friend WithEvents btnPropertyCancel As System.Windows.Forms.Button
    Friend WithEvents labDescription As System.Windows.Forms.Label
    Friend WithEvents lstProperty As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbBond As System.Windows.Forms.TextBox
    Friend WithEvents btnComputeBond As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
