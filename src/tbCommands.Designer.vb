<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tbCommands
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tbCommands))
        Me.btnAdjustValues = New System.Windows.Forms.Button()
        Me.btnElimEdge = New System.Windows.Forms.Button()
        Me.btnEigenStudy = New System.Windows.Forms.Button()
        Me.btnGeneralCommand = New System.Windows.Forms.Button()
        Me.btnVertexAveraging = New System.Windows.Forms.Button()
        Me.btnGo = New System.Windows.Forms.Button()
        Me.btnModel = New System.Windows.Forms.Button()
        Me.btnSaddle = New System.Windows.Forms.Button()
        Me.btnAdjVolOrPre = New System.Windows.Forms.Button()
        Me.btnTogConjGrad = New System.Windows.Forms.Button()
        Me.btnEquiangulation = New System.Windows.Forms.Button()
        Me.btnShowVolInfo = New System.Windows.Forms.Button()
        Me.btnHistogram = New System.Windows.Forms.Button()
        Me.btnPrintInfo = New System.Windows.Forms.Button()
        Me.btnGoTen = New System.Windows.Forms.Button()
        Me.btnGoGo = New System.Windows.Forms.Button()
        Me.btnTransformToggle = New System.Windows.Forms.Button()
        Me.btnTransformExpr = New System.Windows.Forms.Button()
        Me.btnRefine = New System.Windows.Forms.Button()
        Me.btnHessian = New System.Windows.Forms.Button()
        Me.ttCommandTB = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnList = New System.Windows.Forms.Button()
        Me.btnForceStop = New System.Windows.Forms.Button()
        Me.tbCrun = New System.Windows.Forms.Button()
        Me.tbBatch = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pbQUALETIXLogo = New System.Windows.Forms.PictureBox()
        Me.pbWaterDrop = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbQUALETIXLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbWaterDrop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAdjustValues
        '
        Me.btnAdjustValues.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnAdjustValues, "btnAdjustValues")
        Me.btnAdjustValues.Name = "btnAdjustValues"
        Me.ttCommandTB.SetToolTip(Me.btnAdjustValues, resources.GetString("btnAdjustValues.ToolTip"))
        Me.btnAdjustValues.UseVisualStyleBackColor = False
        '
        'btnElimEdge
        '
        Me.btnElimEdge.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnElimEdge, "btnElimEdge")
        Me.btnElimEdge.Name = "btnElimEdge"
        Me.ttCommandTB.SetToolTip(Me.btnElimEdge, resources.GetString("btnElimEdge.ToolTip"))
        Me.btnElimEdge.UseVisualStyleBackColor = False
        '
        'btnEigenStudy
        '
        Me.btnEigenStudy.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnEigenStudy, "btnEigenStudy")
        Me.btnEigenStudy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEigenStudy.Name = "btnEigenStudy"
        Me.ttCommandTB.SetToolTip(Me.btnEigenStudy, resources.GetString("btnEigenStudy.ToolTip"))
        Me.btnEigenStudy.UseVisualStyleBackColor = False
        '
        'btnGeneralCommand
        '
        Me.btnGeneralCommand.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnGeneralCommand, "btnGeneralCommand")
        Me.btnGeneralCommand.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnGeneralCommand.Name = "btnGeneralCommand"
        Me.ttCommandTB.SetToolTip(Me.btnGeneralCommand, resources.GetString("btnGeneralCommand.ToolTip"))
        Me.btnGeneralCommand.UseVisualStyleBackColor = False
        '
        'btnVertexAveraging
        '
        Me.btnVertexAveraging.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnVertexAveraging, "btnVertexAveraging")
        Me.btnVertexAveraging.Name = "btnVertexAveraging"
        Me.ttCommandTB.SetToolTip(Me.btnVertexAveraging, resources.GetString("btnVertexAveraging.ToolTip"))
        Me.btnVertexAveraging.UseVisualStyleBackColor = False
        '
        'btnGo
        '
        resources.ApplyResources(Me.btnGo, "btnGo")
        Me.btnGo.BackColor = System.Drawing.SystemColors.Control
        Me.btnGo.Name = "btnGo"
        Me.ttCommandTB.SetToolTip(Me.btnGo, resources.GetString("btnGo.ToolTip"))
        Me.btnGo.UseVisualStyleBackColor = False
        '
        'btnModel
        '
        Me.btnModel.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnModel, "btnModel")
        Me.btnModel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnModel.Name = "btnModel"
        Me.ttCommandTB.SetToolTip(Me.btnModel, resources.GetString("btnModel.ToolTip"))
        Me.btnModel.UseVisualStyleBackColor = False
        '
        'btnSaddle
        '
        Me.btnSaddle.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnSaddle, "btnSaddle")
        Me.btnSaddle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaddle.Name = "btnSaddle"
        Me.ttCommandTB.SetToolTip(Me.btnSaddle, resources.GetString("btnSaddle.ToolTip"))
        Me.btnSaddle.UseVisualStyleBackColor = False
        '
        'btnAdjVolOrPre
        '
        Me.btnAdjVolOrPre.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnAdjVolOrPre, "btnAdjVolOrPre")
        Me.btnAdjVolOrPre.Name = "btnAdjVolOrPre"
        Me.ttCommandTB.SetToolTip(Me.btnAdjVolOrPre, resources.GetString("btnAdjVolOrPre.ToolTip"))
        Me.btnAdjVolOrPre.UseVisualStyleBackColor = False
        '
        'btnTogConjGrad
        '
        Me.btnTogConjGrad.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnTogConjGrad, "btnTogConjGrad")
        Me.btnTogConjGrad.Name = "btnTogConjGrad"
        Me.ttCommandTB.SetToolTip(Me.btnTogConjGrad, resources.GetString("btnTogConjGrad.ToolTip"))
        Me.btnTogConjGrad.UseVisualStyleBackColor = False
        '
        'btnEquiangulation
        '
        Me.btnEquiangulation.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnEquiangulation, "btnEquiangulation")
        Me.btnEquiangulation.Name = "btnEquiangulation"
        Me.ttCommandTB.SetToolTip(Me.btnEquiangulation, resources.GetString("btnEquiangulation.ToolTip"))
        Me.btnEquiangulation.UseVisualStyleBackColor = False
        '
        'btnShowVolInfo
        '
        Me.btnShowVolInfo.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnShowVolInfo, "btnShowVolInfo")
        Me.btnShowVolInfo.Name = "btnShowVolInfo"
        Me.ttCommandTB.SetToolTip(Me.btnShowVolInfo, resources.GetString("btnShowVolInfo.ToolTip"))
        Me.btnShowVolInfo.UseVisualStyleBackColor = False
        '
        'btnHistogram
        '
        Me.btnHistogram.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnHistogram, "btnHistogram")
        Me.btnHistogram.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHistogram.Name = "btnHistogram"
        Me.ttCommandTB.SetToolTip(Me.btnHistogram, resources.GetString("btnHistogram.ToolTip"))
        Me.btnHistogram.UseVisualStyleBackColor = False
        '
        'btnPrintInfo
        '
        Me.btnPrintInfo.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnPrintInfo, "btnPrintInfo")
        Me.btnPrintInfo.Name = "btnPrintInfo"
        Me.ttCommandTB.SetToolTip(Me.btnPrintInfo, resources.GetString("btnPrintInfo.ToolTip"))
        Me.btnPrintInfo.UseVisualStyleBackColor = False
        '
        'btnGoTen
        '
        Me.btnGoTen.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnGoTen, "btnGoTen")
        Me.btnGoTen.Name = "btnGoTen"
        Me.ttCommandTB.SetToolTip(Me.btnGoTen, resources.GetString("btnGoTen.ToolTip"))
        Me.btnGoTen.UseVisualStyleBackColor = False
        '
        'btnGoGo
        '
        Me.btnGoGo.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnGoGo, "btnGoGo")
        Me.btnGoGo.Name = "btnGoGo"
        Me.ttCommandTB.SetToolTip(Me.btnGoGo, resources.GetString("btnGoGo.ToolTip"))
        Me.btnGoGo.UseVisualStyleBackColor = False
        '
        'btnTransformToggle
        '
        Me.btnTransformToggle.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnTransformToggle, "btnTransformToggle")
        Me.btnTransformToggle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnTransformToggle.Name = "btnTransformToggle"
        Me.btnTransformToggle.UseVisualStyleBackColor = False
        '
        'btnTransformExpr
        '
        Me.btnTransformExpr.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnTransformExpr, "btnTransformExpr")
        Me.btnTransformExpr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnTransformExpr.Name = "btnTransformExpr"
        Me.btnTransformExpr.UseVisualStyleBackColor = False
        '
        'btnRefine
        '
        Me.btnRefine.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnRefine, "btnRefine")
        Me.btnRefine.Name = "btnRefine"
        Me.ttCommandTB.SetToolTip(Me.btnRefine, resources.GetString("btnRefine.ToolTip"))
        Me.btnRefine.UseVisualStyleBackColor = False
        '
        'btnHessian
        '
        Me.btnHessian.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnHessian, "btnHessian")
        Me.btnHessian.ForeColor = System.Drawing.Color.Black
        Me.btnHessian.Name = "btnHessian"
        Me.ttCommandTB.SetToolTip(Me.btnHessian, resources.GetString("btnHessian.ToolTip"))
        Me.btnHessian.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnPrint, "btnPrint")
        Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrint.Name = "btnPrint"
        Me.ttCommandTB.SetToolTip(Me.btnPrint, resources.GetString("btnPrint.ToolTip"))
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnList
        '
        Me.btnList.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnList, "btnList")
        Me.btnList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnList.Name = "btnList"
        Me.ttCommandTB.SetToolTip(Me.btnList, resources.GetString("btnList.ToolTip"))
        Me.btnList.UseVisualStyleBackColor = False
        '
        'btnForceStop
        '
        Me.btnForceStop.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnForceStop, "btnForceStop")
        Me.btnForceStop.ForeColor = System.Drawing.Color.Red
        Me.btnForceStop.Name = "btnForceStop"
        Me.ttCommandTB.SetToolTip(Me.btnForceStop, resources.GetString("btnForceStop.ToolTip"))
        Me.btnForceStop.UseVisualStyleBackColor = False
        '
        'tbCrun
        '
        Me.tbCrun.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.tbCrun, "tbCrun")
        Me.tbCrun.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbCrun.Name = "tbCrun"
        Me.ttCommandTB.SetToolTip(Me.tbCrun, resources.GetString("tbCrun.ToolTip"))
        Me.tbCrun.UseVisualStyleBackColor = False
        '
        'tbBatch
        '
        Me.tbBatch.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.tbBatch, "tbBatch")
        Me.tbBatch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbBatch.Name = "tbBatch"
        Me.ttCommandTB.SetToolTip(Me.tbBatch, resources.GetString("tbBatch.ToolTip"))
        Me.tbBatch.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.SE_Interface.My.Resources.Resources.LORVAVEX_Logo_small
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'pbQUALETIXLogo
        '
        Me.pbQUALETIXLogo.Image = Global.SE_Interface.My.Resources.Resources.psulogo_crop
        resources.ApplyResources(Me.pbQUALETIXLogo, "pbQUALETIXLogo")
        Me.pbQUALETIXLogo.Name = "pbQUALETIXLogo"
        Me.pbQUALETIXLogo.TabStop = False
        '
        'pbWaterDrop
        '
        resources.ApplyResources(Me.pbWaterDrop, "pbWaterDrop")
        Me.pbWaterDrop.Name = "pbWaterDrop"
        Me.pbWaterDrop.TabStop = False
        '
        'tbCommands
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.tbBatch)
        Me.Controls.Add(Me.tbCrun)
        Me.Controls.Add(Me.pbQUALETIXLogo)
        Me.Controls.Add(Me.pbWaterDrop)
        Me.Controls.Add(Me.btnForceStop)
        Me.Controls.Add(Me.btnList)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnHessian)
        Me.Controls.Add(Me.btnRefine)
        Me.Controls.Add(Me.btnTransformExpr)
        Me.Controls.Add(Me.btnTransformToggle)
        Me.Controls.Add(Me.btnSaddle)
        Me.Controls.Add(Me.btnEigenStudy)
        Me.Controls.Add(Me.btnGoGo)
        Me.Controls.Add(Me.btnGoTen)
        Me.Controls.Add(Me.btnElimEdge)
        Me.Controls.Add(Me.btnGeneralCommand)
        Me.Controls.Add(Me.btnHistogram)
        Me.Controls.Add(Me.btnAdjustValues)
        Me.Controls.Add(Me.btnGo)
        Me.Controls.Add(Me.btnVertexAveraging)
        Me.Controls.Add(Me.btnModel)
        Me.Controls.Add(Me.btnAdjVolOrPre)
        Me.Controls.Add(Me.btnShowVolInfo)
        Me.Controls.Add(Me.btnPrintInfo)
        Me.Controls.Add(Me.btnEquiangulation)
        Me.Controls.Add(Me.btnTogConjGrad)
        Me.MaximizeBox = False
        Me.Name = "tbCommands"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbQUALETIXLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbWaterDrop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAdjustValues As System.Windows.Forms.Button
    Friend WithEvents btnElimEdge As System.Windows.Forms.Button
    Friend WithEvents btnEigenStudy As System.Windows.Forms.Button
    Friend WithEvents btnGeneralCommand As System.Windows.Forms.Button
    Friend WithEvents btnVertexAveraging As System.Windows.Forms.Button
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents btnModel As System.Windows.Forms.Button
    Friend WithEvents btnSaddle As System.Windows.Forms.Button
    Friend WithEvents btnAdjVolOrPre As System.Windows.Forms.Button
    Friend WithEvents btnTogConjGrad As System.Windows.Forms.Button
    Friend WithEvents btnEquiangulation As System.Windows.Forms.Button
    Friend WithEvents btnShowVolInfo As System.Windows.Forms.Button
    Friend WithEvents btnHistogram As System.Windows.Forms.Button
    Friend WithEvents btnPrintInfo As System.Windows.Forms.Button
    Friend WithEvents btnGoTen As System.Windows.Forms.Button
    Friend WithEvents btnGoGo As System.Windows.Forms.Button
    Friend WithEvents btnTransformToggle As System.Windows.Forms.Button
    Friend WithEvents btnTransformExpr As System.Windows.Forms.Button
    Friend WithEvents btnRefine As System.Windows.Forms.Button
    Friend WithEvents btnHessian As System.Windows.Forms.Button
    Friend WithEvents ttCommandTB As System.Windows.Forms.ToolTip
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnList As System.Windows.Forms.Button
    Friend WithEvents btnForceStop As System.Windows.Forms.Button
    Friend WithEvents pbWaterDrop As System.Windows.Forms.PictureBox
    Friend WithEvents pbQUALETIXLogo As System.Windows.Forms.PictureBox
    Friend WithEvents tbCrun As System.Windows.Forms.Button
    Friend WithEvents tbBatch As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
