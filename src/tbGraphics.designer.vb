<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tbGraphics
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tbGraphics))
        Me.DecColorNum = New System.Windows.Forms.Button()
        Me.btnBackgroundColor = New System.Windows.Forms.Button()
        Me.ConvConcEdge = New System.Windows.Forms.Button()
        Me.btnFacetOnConstr = New System.Windows.Forms.Button()
        Me.btnBoundDox = New System.Windows.Forms.Button()
        Me.btnShowEdge = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnHideSurf = New System.Windows.Forms.Button()
        Me.btnTorusSurf = New System.Windows.Forms.Button()
        Me.btnFacetOnBond = New System.Windows.Forms.Button()
        Me.IncColorNum = New System.Windows.Forms.Button()
        Me.btnRoatateRight = New System.Windows.Forms.Button()
        Me.btnRotateCClockwise = New System.Windows.Forms.Button()
        Me.btnRotateLeft = New System.Windows.Forms.Button()
        Me.btnShrink = New System.Windows.Forms.Button()
        Me.btnTipDown = New System.Windows.Forms.Button()
        Me.btnZoomIn = New System.Windows.Forms.Button()
        Me.btnTipUp = New System.Windows.Forms.Button()
        Me.btnRotateClockwise = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ttGraphicsTB = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DecColorNum
        '
        Me.DecColorNum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DecColorNum.BackColor = System.Drawing.SystemColors.Control
        Me.DecColorNum.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.DecColorNum.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.DecColorNum.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DecColorNum.Location = New System.Drawing.Point(32, 106)
        Me.DecColorNum.Name = "DecColorNum"
        Me.DecColorNum.Size = New System.Drawing.Size(26, 24)
        Me.DecColorNum.TabIndex = 51
        Me.DecColorNum.Text = "-"
        Me.ttGraphicsTB.SetToolTip(Me.DecColorNum, "Decrements color number used for facet edges")
        Me.DecColorNum.UseVisualStyleBackColor = False
        '
        'btnBackgroundColor
        '
        Me.btnBackgroundColor.BackColor = System.Drawing.SystemColors.Control
        Me.btnBackgroundColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnBackgroundColor.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.btnBackgroundColor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBackgroundColor.Location = New System.Drawing.Point(57, 106)
        Me.btnBackgroundColor.Name = "btnBackgroundColor"
        Me.btnBackgroundColor.Size = New System.Drawing.Size(51, 24)
        Me.btnBackgroundColor.TabIndex = 17
        Me.btnBackgroundColor.Text = "BC"
        Me.ttGraphicsTB.SetToolTip(Me.btnBackgroundColor, "Change the background color")
        Me.btnBackgroundColor.UseVisualStyleBackColor = True
        '
        'ConvConcEdge
        '
        Me.ConvConcEdge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ConvConcEdge.BackColor = System.Drawing.SystemColors.Control
        Me.ConvConcEdge.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ConvConcEdge.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ConvConcEdge.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ConvConcEdge.Location = New System.Drawing.Point(82, 83)
        Me.ConvConcEdge.Name = "ConvConcEdge"
        Me.ConvConcEdge.Size = New System.Drawing.Size(26, 24)
        Me.ConvConcEdge.TabIndex = 50
        Me.ConvConcEdge.Text = "v"
        Me.ttGraphicsTB.SetToolTip(Me.ConvConcEdge, "Toggle showing of convex and concave edges in different colors")
        Me.ConvConcEdge.UseVisualStyleBackColor = False
        '
        'btnFacetOnConstr
        '
        Me.btnFacetOnConstr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFacetOnConstr.BackColor = System.Drawing.SystemColors.Control
        Me.btnFacetOnConstr.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFacetOnConstr.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnFacetOnConstr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnFacetOnConstr.Location = New System.Drawing.Point(32, 83)
        Me.btnFacetOnConstr.Name = "btnFacetOnConstr"
        Me.btnFacetOnConstr.Size = New System.Drawing.Size(26, 24)
        Me.btnFacetOnConstr.TabIndex = 49
        Me.btnFacetOnConstr.Text = "w"
        Me.ttGraphicsTB.SetToolTip(Me.btnFacetOnConstr, "Toggle display of facets entirely on constraints")
        Me.btnFacetOnConstr.UseVisualStyleBackColor = False
        '
        'btnBoundDox
        '
        Me.btnBoundDox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBoundDox.BackColor = System.Drawing.SystemColors.Control
        Me.btnBoundDox.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnBoundDox.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnBoundDox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBoundDox.Location = New System.Drawing.Point(82, 60)
        Me.btnBoundDox.Name = "btnBoundDox"
        Me.btnBoundDox.Size = New System.Drawing.Size(26, 24)
        Me.btnBoundDox.TabIndex = 48
        Me.btnBoundDox.Text = "b"
        Me.ttGraphicsTB.SetToolTip(Me.btnBoundDox, "Toggle display of bounding box")
        Me.btnBoundDox.UseVisualStyleBackColor = False
        '
        'btnShowEdge
        '
        Me.btnShowEdge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowEdge.BackColor = System.Drawing.SystemColors.Control
        Me.btnShowEdge.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnShowEdge.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnShowEdge.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnShowEdge.Location = New System.Drawing.Point(32, 60)
        Me.btnShowEdge.Name = "btnShowEdge"
        Me.btnShowEdge.Size = New System.Drawing.Size(26, 24)
        Me.btnShowEdge.TabIndex = 47
        Me.btnShowEdge.Text = "e"
        Me.ttGraphicsTB.SetToolTip(Me.btnShowEdge, "Toggle showing all the facet edges")
        Me.btnShowEdge.UseVisualStyleBackColor = False
        '
        'btnReset
        '
        Me.btnReset.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReset.BackColor = System.Drawing.SystemColors.Control
        Me.btnReset.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnReset.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnReset.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnReset.Location = New System.Drawing.Point(7, 60)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(26, 24)
        Me.btnReset.TabIndex = 38
        Me.btnReset.Text = "R"
        Me.ttGraphicsTB.SetToolTip(Me.btnReset, "Reset viewing angle to original default and rescale the image to fit the window")
        Me.btnReset.UseVisualStyleBackColor = False
        '
        'btnHideSurf
        '
        Me.btnHideSurf.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHideSurf.BackColor = System.Drawing.SystemColors.Control
        Me.btnHideSurf.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnHideSurf.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnHideSurf.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnHideSurf.Location = New System.Drawing.Point(57, 60)
        Me.btnHideSurf.Name = "btnHideSurf"
        Me.btnHideSurf.Size = New System.Drawing.Size(26, 24)
        Me.btnHideSurf.TabIndex = 42
        Me.btnHideSurf.Text = "H"
        Me.ttGraphicsTB.SetToolTip(Me.btnHideSurf, "Toggle hiding hidden surfaces")
        Me.btnHideSurf.UseVisualStyleBackColor = False
        '
        'btnTorusSurf
        '
        Me.btnTorusSurf.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTorusSurf.BackColor = System.Drawing.SystemColors.Control
        Me.btnTorusSurf.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTorusSurf.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnTorusSurf.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnTorusSurf.Location = New System.Drawing.Point(7, 83)
        Me.btnTorusSurf.Name = "btnTorusSurf"
        Me.btnTorusSurf.Size = New System.Drawing.Size(26, 24)
        Me.btnTorusSurf.TabIndex = 43
        Me.btnTorusSurf.Text = "t"
        Me.ttGraphicsTB.SetToolTip(Me.btnTorusSurf, "Reset mode of displaying torus surface")
        Me.btnTorusSurf.UseVisualStyleBackColor = False
        '
        'btnFacetOnBond
        '
        Me.btnFacetOnBond.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFacetOnBond.BackColor = System.Drawing.SystemColors.Control
        Me.btnFacetOnBond.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFacetOnBond.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnFacetOnBond.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnFacetOnBond.Location = New System.Drawing.Point(57, 83)
        Me.btnFacetOnBond.Name = "btnFacetOnBond"
        Me.btnFacetOnBond.Size = New System.Drawing.Size(26, 24)
        Me.btnFacetOnBond.TabIndex = 44
        Me.btnFacetOnBond.Text = "B"
        Me.ttGraphicsTB.SetToolTip(Me.btnFacetOnBond, "Toggle display of facets on boundary or equality constraints attribute")
        Me.btnFacetOnBond.UseVisualStyleBackColor = False
        '
        'IncColorNum
        '
        Me.IncColorNum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IncColorNum.BackColor = System.Drawing.SystemColors.Control
        Me.IncColorNum.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.IncColorNum.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.IncColorNum.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.IncColorNum.Location = New System.Drawing.Point(7, 106)
        Me.IncColorNum.Name = "IncColorNum"
        Me.IncColorNum.Size = New System.Drawing.Size(26, 24)
        Me.IncColorNum.TabIndex = 45
        Me.IncColorNum.Text = "+"
        Me.ttGraphicsTB.SetToolTip(Me.IncColorNum, "Increment color number used for facet edges")
        Me.IncColorNum.UseVisualStyleBackColor = False
        '
        'btnRoatateRight
        '
        Me.btnRoatateRight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRoatateRight.BackColor = System.Drawing.SystemColors.Control
        Me.btnRoatateRight.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRoatateRight.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnRoatateRight.Image = CType(resources.GetObject("btnRoatateRight.Image"), System.Drawing.Image)
        Me.btnRoatateRight.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRoatateRight.Location = New System.Drawing.Point(32, 37)
        Me.btnRoatateRight.Name = "btnRoatateRight"
        Me.btnRoatateRight.Size = New System.Drawing.Size(26, 24)
        Me.btnRoatateRight.TabIndex = 37
        Me.ttGraphicsTB.SetToolTip(Me.btnRoatateRight, "Rotate right")
        Me.btnRoatateRight.UseVisualStyleBackColor = False
        '
        'btnRotateCClockwise
        '
        Me.btnRotateCClockwise.BackColor = System.Drawing.SystemColors.Control
        Me.btnRotateCClockwise.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRotateCClockwise.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnRotateCClockwise.Image = CType(resources.GetObject("btnRotateCClockwise.Image"), System.Drawing.Image)
        Me.btnRotateCClockwise.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRotateCClockwise.Location = New System.Drawing.Point(82, 14)
        Me.btnRotateCClockwise.Name = "btnRotateCClockwise"
        Me.btnRotateCClockwise.Size = New System.Drawing.Size(26, 24)
        Me.btnRotateCClockwise.TabIndex = 39
        Me.ttGraphicsTB.SetToolTip(Me.btnRotateCClockwise, "Rotate counterclockwise about center of screen")
        Me.btnRotateCClockwise.UseVisualStyleBackColor = False
        '
        'btnRotateLeft
        '
        Me.btnRotateLeft.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRotateLeft.BackColor = System.Drawing.SystemColors.Control
        Me.btnRotateLeft.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRotateLeft.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnRotateLeft.Image = CType(resources.GetObject("btnRotateLeft.Image"), System.Drawing.Image)
        Me.btnRotateLeft.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRotateLeft.Location = New System.Drawing.Point(7, 37)
        Me.btnRotateLeft.Name = "btnRotateLeft"
        Me.btnRotateLeft.Size = New System.Drawing.Size(26, 24)
        Me.btnRotateLeft.TabIndex = 36
        Me.ttGraphicsTB.SetToolTip(Me.btnRotateLeft, "Rotate lest")
        Me.btnRotateLeft.UseVisualStyleBackColor = False
        '
        'btnShrink
        '
        Me.btnShrink.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShrink.BackColor = System.Drawing.SystemColors.Control
        Me.btnShrink.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnShrink.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnShrink.Image = CType(resources.GetObject("btnShrink.Image"), System.Drawing.Image)
        Me.btnShrink.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnShrink.Location = New System.Drawing.Point(82, 37)
        Me.btnShrink.Name = "btnShrink"
        Me.btnShrink.Size = New System.Drawing.Size(26, 24)
        Me.btnShrink.TabIndex = 41
        Me.ttGraphicsTB.SetToolTip(Me.btnShrink, "Zoom out")
        Me.btnShrink.UseVisualStyleBackColor = False
        '
        'btnTipDown
        '
        Me.btnTipDown.BackColor = System.Drawing.SystemColors.Control
        Me.btnTipDown.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTipDown.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnTipDown.Image = CType(resources.GetObject("btnTipDown.Image"), System.Drawing.Image)
        Me.btnTipDown.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnTipDown.Location = New System.Drawing.Point(32, 14)
        Me.btnTipDown.Name = "btnTipDown"
        Me.btnTipDown.Size = New System.Drawing.Size(26, 24)
        Me.btnTipDown.TabIndex = 35
        Me.ttGraphicsTB.SetToolTip(Me.btnTipDown, "Tip down")
        Me.btnTipDown.UseVisualStyleBackColor = False
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZoomIn.BackColor = System.Drawing.SystemColors.Control
        Me.btnZoomIn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZoomIn.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnZoomIn.Image = CType(resources.GetObject("btnZoomIn.Image"), System.Drawing.Image)
        Me.btnZoomIn.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnZoomIn.Location = New System.Drawing.Point(57, 37)
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.Size = New System.Drawing.Size(26, 24)
        Me.btnZoomIn.TabIndex = 40
        Me.ttGraphicsTB.SetToolTip(Me.btnZoomIn, "Zoom in")
        Me.btnZoomIn.UseVisualStyleBackColor = False
        '
        'btnTipUp
        '
        Me.btnTipUp.BackColor = System.Drawing.SystemColors.Control
        Me.btnTipUp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTipUp.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnTipUp.Image = CType(resources.GetObject("btnTipUp.Image"), System.Drawing.Image)
        Me.btnTipUp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnTipUp.Location = New System.Drawing.Point(7, 14)
        Me.btnTipUp.Name = "btnTipUp"
        Me.btnTipUp.Size = New System.Drawing.Size(26, 24)
        Me.btnTipUp.TabIndex = 34
        Me.ttGraphicsTB.SetToolTip(Me.btnTipUp, "Tip up")
        Me.btnTipUp.UseVisualStyleBackColor = False
        '
        'btnRotateClockwise
        '
        Me.btnRotateClockwise.BackColor = System.Drawing.SystemColors.Control
        Me.btnRotateClockwise.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRotateClockwise.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnRotateClockwise.Image = CType(resources.GetObject("btnRotateClockwise.Image"), System.Drawing.Image)
        Me.btnRotateClockwise.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRotateClockwise.Location = New System.Drawing.Point(57, 14)
        Me.btnRotateClockwise.Name = "btnRotateClockwise"
        Me.btnRotateClockwise.Size = New System.Drawing.Size(26, 24)
        Me.btnRotateClockwise.TabIndex = 38
        Me.ttGraphicsTB.SetToolTip(Me.btnRotateClockwise, "Rotate clockwise about center of screen")
        Me.btnRotateClockwise.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnRoatateRight)
        Me.GroupBox1.Controls.Add(Me.btnRotateClockwise)
        Me.GroupBox1.Controls.Add(Me.DecColorNum)
        Me.GroupBox1.Controls.Add(Me.btnTipUp)
        Me.GroupBox1.Controls.Add(Me.btnHideSurf)
        Me.GroupBox1.Controls.Add(Me.btnFacetOnConstr)
        Me.GroupBox1.Controls.Add(Me.btnRotateCClockwise)
        Me.GroupBox1.Controls.Add(Me.btnZoomIn)
        Me.GroupBox1.Controls.Add(Me.btnRotateLeft)
        Me.GroupBox1.Controls.Add(Me.btnReset)
        Me.GroupBox1.Controls.Add(Me.IncColorNum)
        Me.GroupBox1.Controls.Add(Me.btnFacetOnBond)
        Me.GroupBox1.Controls.Add(Me.btnBoundDox)
        Me.GroupBox1.Controls.Add(Me.btnTorusSurf)
        Me.GroupBox1.Controls.Add(Me.btnShrink)
        Me.GroupBox1.Controls.Add(Me.btnTipDown)
        Me.GroupBox1.Controls.Add(Me.btnBackgroundColor)
        Me.GroupBox1.Controls.Add(Me.btnShowEdge)
        Me.GroupBox1.Controls.Add(Me.ConvConcEdge)
        Me.GroupBox1.Location = New System.Drawing.Point(1, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(114, 135)
        Me.GroupBox1.TabIndex = 52
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Graphics"
        '
        'tbGraphics
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(120, 139)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(630, 580)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(10, 34)
        Me.Name = "tbGraphics"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DecColorNum As System.Windows.Forms.Button
    Friend WithEvents btnBackgroundColor As System.Windows.Forms.Button
    Friend WithEvents btnTipUp As System.Windows.Forms.Button
    Friend WithEvents ConvConcEdge As System.Windows.Forms.Button
    Friend WithEvents btnTipDown As System.Windows.Forms.Button
    Friend WithEvents btnFacetOnConstr As System.Windows.Forms.Button
    Friend WithEvents btnRotateLeft As System.Windows.Forms.Button
    Friend WithEvents btnBoundDox As System.Windows.Forms.Button
    Friend WithEvents btnRotateClockwise As System.Windows.Forms.Button
    Friend WithEvents btnShowEdge As System.Windows.Forms.Button
    Friend WithEvents btnRoatateRight As System.Windows.Forms.Button
    Friend WithEvents btnZoomIn As System.Windows.Forms.Button
    Friend WithEvents btnShrink As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnHideSurf As System.Windows.Forms.Button
    Friend WithEvents btnRotateCClockwise As System.Windows.Forms.Button
    Friend WithEvents btnTorusSurf As System.Windows.Forms.Button
    Friend WithEvents btnFacetOnBond As System.Windows.Forms.Button
    Friend WithEvents IncColorNum As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ttGraphicsTB As System.Windows.Forms.ToolTip
End Class
