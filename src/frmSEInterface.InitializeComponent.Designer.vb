Partial Class frmSEInterface
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim mnuRectCylUnused As System.Windows.Forms.MenuItem
        Dim ResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSEInterface))
        Me.mnuMain = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuLoadDF = New System.Windows.Forms.MenuItem
        Me.mnuautoload_gen_com = New System.Windows.Forms.MenuItem
        Me.mnuReadCmd = New System.Windows.Forms.MenuItem
        Me.mnuLoadCommands = New System.Windows.Forms.MenuItem
        Me.mnuLoadEPS = New System.Windows.Forms.MenuItem
        Me.mnuDump = New System.Windows.Forms.MenuItem
        Me.mnuExitSE1 = New System.Windows.Forms.MenuItem
        Me.mnuX = New System.Windows.Forms.MenuItem
        Me.mnuRestartSE1 = New System.Windows.Forms.MenuItem
        Me.mnuExitSEI = New System.Windows.Forms.MenuItem
        Me.mnuChangeDir = New System.Windows.Forms.MenuItem
        Me.mnuCommand = New System.Windows.Forms.MenuItem
        Me.mnuReport = New System.Windows.Forms.MenuItem
        Me.mnuRunConsCheck = New System.Windows.Forms.MenuItem
        Me.mnuReportCountElem = New System.Windows.Forms.MenuItem
        Me.mnuExtrpolate = New System.Windows.Forms.MenuItem
        Me.mnuInformation = New System.Windows.Forms.MenuItem
        Me.mnuReportVolume = New System.Windows.Forms.MenuItem
        Me.mnuListElemExtraAttr = New System.Windows.Forms.MenuItem
        Me.mnuDoCurvatureTest = New System.Windows.Forms.MenuItem
        Me.mnuMChar = New System.Windows.Forms.MenuItem
        Me.mnuSetAdjConst = New System.Windows.Forms.MenuItem
        Me.mnuToggleAreaNorm = New System.Windows.Forms.MenuItem
        Me.mnuSetBodyPress = New System.Windows.Forms.MenuItem
        Me.mnuSetDiffConst = New System.Windows.Forms.MenuItem
        Me.mnuSetGravity = New System.Windows.Forms.MenuItem
        Me.mnuToggleJiggling = New System.Windows.Forms.MenuItem
        Me.mnuSetBondaryGapConst = New System.Windows.Forms.MenuItem
        Me.mnuToggleModel = New System.Windows.Forms.MenuItem
        Me.mnuToggleScale = New System.Windows.Forms.MenuItem
        Me.mnuSetAmbientPress = New System.Windows.Forms.MenuItem
        Me.mnuReportQuantities = New System.Windows.Forms.MenuItem
        Me.mnuToggleConjugate = New System.Windows.Forms.MenuItem
        Me.mnuHomothetyToggle = New System.Windows.Forms.MenuItem
        Me.mnuSModi = New System.Windows.Forms.MenuItem
        Me.mnuGo = New System.Windows.Forms.MenuItem
        Me.mnuJiggle = New System.Windows.Forms.MenuItem
        Me.mnuSkinnyTriangle = New System.Windows.Forms.MenuItem
        Me.mnuSubdiviceLongEdges = New System.Windows.Forms.MenuItem
        Me.mnuSetTargetVol = New System.Windows.Forms.MenuItem
        Me.mnuNotchRidgesValleys = New System.Windows.Forms.MenuItem
        Me.mnuPopEdges = New System.Windows.Forms.MenuItem
        Me.mnuPopVertices = New System.Windows.Forms.MenuItem
        Me.mnuRefineTriangulation = New System.Windows.Forms.MenuItem
        Me.mnuRemoveTinyEdges = New System.Windows.Forms.MenuItem
        Me.mnuEquiangulate6 = New System.Windows.Forms.MenuItem
        Me.mnuVertexAverage = New System.Windows.Forms.MenuItem
        Me.mnuWeedOut = New System.Windows.Forms.MenuItem
        Me.mnuTorusDuplication = New System.Windows.Forms.MenuItem
        Me.mnuZoomIn = New System.Windows.Forms.MenuItem
        Me.mnuDisplay = New System.Windows.Forms.MenuItem
        Me.mnuToggleDisplay = New System.Windows.Forms.MenuItem
        Me.mnuDumpSurface = New System.Windows.Forms.MenuItem
        Me.mnuCreateGraphics = New System.Windows.Forms.MenuItem
        Me.mnuShowGraphics = New System.Windows.Forms.MenuItem
        Me.mnuEigenAna = New System.Windows.Forms.MenuItem
        Me.mnuEigenZero = New System.Windows.Forms.MenuItem
        Me.mnuMisc = New System.Windows.Forms.MenuItem
        Me.mnuToggleCommLog = New System.Windows.Forms.MenuItem
        Me.mnuHelpScreen = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuView = New System.Windows.Forms.MenuItem
        Me.mnuHistogram = New System.Windows.Forms.MenuItem
        Me.mnuHistEdge = New System.Windows.Forms.MenuItem
        Me.mnuHistEdgeAll = New System.Windows.Forms.MenuItem
        Me.mnuHistEdgeNotFixed = New System.Windows.Forms.MenuItem
        Me.mnuHistEdgeFixed = New System.Windows.Forms.MenuItem
        Me.mnuHistFace = New System.Windows.Forms.MenuItem
        Me.mnuHistFaceAll = New System.Windows.Forms.MenuItem
        Me.mnuHistFaceNotFixed = New System.Windows.Forms.MenuItem
        Me.mnuHistFaceFixed = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuGraphicsToolBar = New System.Windows.Forms.MenuItem
        Me.mnuGenComToolBar = New System.Windows.Forms.MenuItem
        Me.mnuSurfInfo = New System.Windows.Forms.MenuItem
        Me.mnuParList = New System.Windows.Forms.MenuItem
        Me.mnuWOFUSC = New System.Windows.Forms.MenuItem
        Me.mnuTxtOut = New System.Windows.Forms.MenuItem
        Me.mnuTools = New System.Windows.Forms.MenuItem
        Me.mnuSFacetColor = New System.Windows.Forms.MenuItem
        Me.mnuFFacetCol = New System.Windows.Forms.MenuItem
        Me.mnuNFFacetCol = New System.Windows.Forms.MenuItem
        Me.mnuSingleFacetCol = New System.Windows.Forms.MenuItem
        Me.mnuSEdgeColor = New System.Windows.Forms.MenuItem
        Me.mnuFEdgeCol = New System.Windows.Forms.MenuItem
        Me.mnuNFEdgeCol = New System.Windows.Forms.MenuItem
        Me.mnuSingleEdgeCol = New System.Windows.Forms.MenuItem
        Me.mnuScriptC = New System.Windows.Forms.MenuItem
        Me.mnuFixSurfRef = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuProperty = New System.Windows.Forms.MenuItem
        Me.mnuGridRes = New System.Windows.Forms.MenuItem
        Me.mnuAccuracy = New System.Windows.Forms.MenuItem
        Me.mnuSolveSetting = New System.Windows.Forms.MenuItem
        Me.mnuRun = New System.Windows.Forms.MenuItem
        Me.mnuRunConv = New System.Windows.Forms.MenuItem
        Me.mnuRunSweep = New System.Windows.Forms.MenuItem
        Me.mnuPerturb = New System.Windows.Forms.MenuItem
        Me.mnuTopoChange = New System.Windows.Forms.MenuItem
        Me.mnuHessian = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuExport = New System.Windows.Forms.MenuItem
        Me.mnuVertexFile = New System.Windows.Forms.MenuItem
        Me.mnuEdgeFile = New System.Windows.Forms.MenuItem
        Me.mnuFacetFile = New System.Windows.Forms.MenuItem
        Me.mnuPostScript = New System.Windows.Forms.MenuItem
        Me.mnuGeomPrn = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mnuRectCyl = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuDataBaseOpenFile = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuDoc = New System.Windows.Forms.MenuItem
        Me.mnuHelpGeneral = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.ilsToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.tmrCount = New System.Windows.Forms.Timer(Me.components)
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog
        Me.dlgSaveFile = New System.Windows.Forms.SaveFileDialog
        Me.dlgPrint = New System.Windows.Forms.PrintDialog
        Me.ilsGraphicsCom = New System.Windows.Forms.ImageList(Me.components)
        Me.dlgPrintPreview = New System.Windows.Forms.PrintPreviewDialog
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.fbdDir = New System.Windows.Forms.FolderBrowserDialog
        Me.ttpButtons = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnPrintInfo = New System.Windows.Forms.Button
        Me.btnRefine = New System.Windows.Forms.Button
        Me.btnElimEdge = New System.Windows.Forms.Button
        Me.btnVertexAveraging = New System.Windows.Forms.Button
        Me.btnModel = New System.Windows.Forms.Button
        Me.btnEquiangulation = New System.Windows.Forms.Button
        Me.btnTogConjGrad = New System.Windows.Forms.Button
        Me.tbBatch = New System.Windows.Forms.Button
        Me.btnTransformExpr = New System.Windows.Forms.Button
        Me.btnTransformToggle = New System.Windows.Forms.Button
        Me.btnGeneralCommand = New System.Windows.Forms.Button
        Me.btnHistogram = New System.Windows.Forms.Button
        Me.tbCrun = New System.Windows.Forms.Button
        Me.btnGoGo = New System.Windows.Forms.Button
        Me.btnGoTen = New System.Windows.Forms.Button
        Me.btnGo = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnHessian = New System.Windows.Forms.Button
        Me.btnSaddle = New System.Windows.Forms.Button
        Me.btnEigenStudy = New System.Windows.Forms.Button
        Me.btnForceStop = New System.Windows.Forms.Button
        Me.tsGraphCommands = New System.Windows.Forms.ToolStrip
        Me.tsbShowGraph = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbTipUp = New System.Windows.Forms.ToolStripButton
        Me.tsbTipDown = New System.Windows.Forms.ToolStripButton
        Me.tsbRotateLeft = New System.Windows.Forms.ToolStripButton
        Me.tsbRotateCClockwise = New System.Windows.Forms.ToolStripButton
        Me.tsbRotateRight = New System.Windows.Forms.ToolStripButton
        Me.tsbRotateClockwise = New System.Windows.Forms.ToolStripButton
        Me.tsbZoomIn = New System.Windows.Forms.ToolStripButton
        Me.tsbShrink = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbReset = New System.Windows.Forms.ToolStripButton
        Me.tsbShowEdge = New System.Windows.Forms.ToolStripButton
        Me.tsbHideSurf = New System.Windows.Forms.ToolStripButton
        Me.tsbBoundBox = New System.Windows.Forms.ToolStripButton
        Me.tsbTorusSurf = New System.Windows.Forms.ToolStripButton
        Me.tsbFacetOnConstr = New System.Windows.Forms.ToolStripButton
        Me.tsbFacetOnBond = New System.Windows.Forms.ToolStripButton
        Me.tsbConvConcEdge = New System.Windows.Forms.ToolStripButton
        Me.tsbIncColorNum = New System.Windows.Forms.ToolStripButton
        Me.tsbDecColorNum = New System.Windows.Forms.ToolStripButton
        Me.tsbHelpScreen = New System.Windows.Forms.ToolStripButton
        Me.tbbTipUp1 = New System.Windows.Forms.ToolBarButton
        Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.TopToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.RightToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.LeftToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.ContentPanel = New System.Windows.Forms.ToolStripContentPanel
        Me.tsGeneralCommands = New System.Windows.Forms.ToolStrip
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.tsbFileOpen = New System.Windows.Forms.ToolStripButton
        Me.tsbFileDump = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.tsbFirst = New System.Windows.Forms.ToolStripButton
        Me.tsbUndo = New System.Windows.Forms.ToolStripButton
        Me.tsbRedo = New System.Windows.Forms.ToolStripButton
        Me.CutToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.tsbCopy = New System.Windows.Forms.ToolStripButton
        Me.tsbPaste = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.dlgOpenFileCMD = New System.Windows.Forms.OpenFileDialog
        Me.dlgSaveFileEPS = New System.Windows.Forms.SaveFileDialog
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.tslOpenGL = New System.Windows.Forms.ToolStripLabel
        Me.tslRotate = New System.Windows.Forms.ToolStripLabel
        Me.tslTranslate = New System.Windows.Forms.ToolStripLabel
        Me.tslZoom = New System.Windows.Forms.ToolStripLabel
        Me.tslClockwiseSpin = New System.Windows.Forms.ToolStripLabel
        Me.tslWide = New System.Windows.Forms.ToolStripLabel
        Me.tslNarrow = New System.Windows.Forms.ToolStripLabel
        Me.tslGourard = New System.Windows.Forms.ToolStripLabel
        Me.tslReset = New System.Windows.Forms.ToolStripLabel
        Me.tslCenterImg = New System.Windows.Forms.ToolStripLabel
        Me.tslShowEdge = New System.Windows.Forms.ToolStripLabel
        Me.tslShowFacet = New System.Windows.Forms.ToolStripLabel
        Me.tslProjectiong = New System.Windows.Forms.ToolStripLabel
        Me.tslStereo = New System.Windows.Forms.ToolStripLabel
        Me.tslMoveOrigin = New System.Windows.Forms.ToolStripLabel
        Me.tslNewWindow = New System.Windows.Forms.ToolStripLabel
        Me.tslBoundBox = New System.Windows.Forms.ToolStripLabel
        Me.tslArrowKeys = New System.Windows.Forms.ToolStripLabel
        Me.tslCloseWin = New System.Windows.Forms.ToolStripLabel
        Me.tslHelp = New System.Windows.Forms.ToolStripLabel
        Me.dlgSaveFileVEF = New System.Windows.Forms.SaveFileDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tscGenCom = New System.Windows.Forms.ToolStripContainer
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.pbQUALETIXLogo = New System.Windows.Forms.PictureBox
        mnuRectCylUnused = New System.Windows.Forms.MenuItem
        Me.tsGraphCommands.SuspendLayout()
        Me.tsGeneralCommands.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.tscGenCom.ContentPanel.SuspendLayout()
        Me.tscGenCom.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbQUALETIXLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        mnuRectCylUnused.Index = -1
        mnuRectCylUnused.Text = "Rectangular Cylinder"
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuCommand, Me.mnuView, Me.mnuTools, Me.mnuScriptC, Me.MenuItem3, Me.MenuItem4, Me.MenuItem6, Me.MenuItem2, Me.mnuHelp})
        Me.mnuMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuLoadDF, Me.mnuautoload_gen_com, Me.mnuReadCmd, Me.mnuLoadCommands, Me.mnuLoadEPS, Me.mnuDump, Me.mnuExitSE1, Me.mnuX, Me.mnuRestartSE1, Me.mnuExitSEI, Me.mnuChangeDir})
        Me.mnuFile.Text = "&File"
        '
        'mnuLoadDF
        '
        Me.mnuLoadDF.Index = 0
        Me.mnuLoadDF.Shortcut = System.Windows.Forms.Shortcut.CtrlF
        Me.mnuLoadDF.Text = "Load &File (.fe, .dmp)..."
        '
        'mnuautoload_gen_com
        '
        Me.mnuautoload_gen_com.Index = 1
        Me.mnuautoload_gen_com.Text = "Autoload &gen_com*.cmd"
        '
        'mnuReadCmd
        '
        Me.mnuReadCmd.Index = 2
        Me.mnuReadCmd.Text = "&Read .cmd File..."
        '
        'mnuLoadCommands
        '
        Me.mnuLoadCommands.Index = 3
        Me.mnuLoadCommands.Text = "Load &Commands"
        '
        'mnuLoadEPS
        '
        Me.mnuLoadEPS.Enabled = False
        Me.mnuLoadEPS.Index = 4
        Me.mnuLoadEPS.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        Me.mnuLoadEPS.Text = "Import .eps File..."
        '
        'mnuDump
        '
        Me.mnuDump.Index = 5
        Me.mnuDump.Text = "&Save as .dmp file..."
        '
        'mnuExitSE1
        '
        Me.mnuExitSE1.Index = 6
        Me.mnuExitSE1.Text = "&Quit Evolver"
        '
        'mnuX
        '
        Me.mnuX.Index = 7
        Me.mnuX.Text = "Change Interrupt Delay"
        '
        'mnuRestartSE1
        '
        Me.mnuRestartSE1.Index = 8
        Me.mnuRestartSE1.Text = "Res&tart Evolver"
        '
        'mnuExitSEI
        '
        Me.mnuExitSEI.Index = 9
        Me.mnuExitSEI.Text = "E&xit"
        '
        'mnuChangeDir
        '
        Me.mnuChangeDir.Enabled = False
        Me.mnuChangeDir.Index = 10
        Me.mnuChangeDir.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mnuChangeDir.Text = "Set &Directory..."
        Me.mnuChangeDir.Visible = False
        '
        'mnuCommand
        '
        Me.mnuCommand.Index = 1
        Me.mnuCommand.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuReport, Me.mnuMChar, Me.mnuSModi, Me.mnuDisplay, Me.mnuEigenAna, Me.mnuMisc})
        Me.mnuCommand.Text = "&Commands Groups"
        '
        'mnuReport
        '
        Me.mnuReport.Index = 0
        Me.mnuReport.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRunConsCheck, Me.mnuReportCountElem, Me.mnuExtrpolate, Me.mnuInformation, Me.mnuReportVolume, Me.mnuListElemExtraAttr, Me.mnuDoCurvatureTest})
        Me.mnuReport.Text = "Reporting"
        '
        'mnuRunConsCheck
        '
        Me.mnuRunConsCheck.Index = 0
        Me.mnuRunConsCheck.Text = "Run Consistency Checks ""C"""
        '
        'mnuReportCountElem
        '
        Me.mnuReportCountElem.Index = 1
        Me.mnuReportCountElem.Text = "Report Count of Elements ""c"""
        '
        'mnuExtrpolate
        '
        Me.mnuExtrpolate.Index = 2
        Me.mnuExtrpolate.Text = "Extrapolate ""e"""
        '
        'mnuInformation
        '
        Me.mnuInformation.Index = 3
        Me.mnuInformation.Text = "Information on Status ""i"""
        '
        'mnuReportVolume
        '
        Me.mnuReportVolume.Index = 4
        Me.mnuReportVolume.Text = "Report Volumes ""v"""
        '
        'mnuListElemExtraAttr
        '
        Me.mnuListElemExtraAttr.Index = 5
        Me.mnuListElemExtraAttr.Text = "List Element Extra Attributes ""X"""
        '
        'mnuDoCurvatureTest
        '
        Me.mnuDoCurvatureTest.Index = 6
        Me.mnuDoCurvatureTest.Text = "Do Curvature Test ""z"""
        '
        'mnuMChar
        '
        Me.mnuMChar.Index = 1
        Me.mnuMChar.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSetAdjConst, Me.mnuToggleAreaNorm, Me.mnuSetBodyPress, Me.mnuSetDiffConst, Me.mnuSetGravity, Me.mnuToggleJiggling, Me.mnuSetBondaryGapConst, Me.mnuToggleModel, Me.mnuToggleScale, Me.mnuSetAmbientPress, Me.mnuReportQuantities, Me.mnuToggleConjugate, Me.mnuHomothetyToggle})
        Me.mnuMChar.Text = "Model Characteristics"
        '
        'mnuSetAdjConst
        '
        Me.mnuSetAdjConst.Index = 0
        Me.mnuSetAdjConst.Text = "Set Adjustable Constants ""A"""
        '
        'mnuToggleAreaNorm
        '
        Me.mnuToggleAreaNorm.Index = 1
        Me.mnuToggleAreaNorm.Text = "Toggle Area Normalization ""a"""
        '
        'mnuSetBodyPress
        '
        Me.mnuSetBodyPress.Index = 2
        Me.mnuSetBodyPress.Text = "Set Body Pressures ""b"""
        '
        'mnuSetDiffConst
        '
        Me.mnuSetDiffConst.Index = 3
        Me.mnuSetDiffConst.Text = "Set Diffusion Constant ""f"""
        '
        'mnuSetGravity
        '
        Me.mnuSetGravity.Index = 4
        Me.mnuSetGravity.Text = "Set Gravity ""G"""
        '
        'mnuToggleJiggling
        '
        Me.mnuToggleJiggling.Index = 5
        Me.mnuToggleJiggling.Text = "Toggle Jiggling on Every Move ""J"""
        '
        'mnuSetBondaryGapConst
        '
        Me.mnuSetBondaryGapConst.Index = 6
        Me.mnuSetBondaryGapConst.Text = "Set Boundary Gap Constant ""k"""
        '
        'mnuToggleModel
        '
        Me.mnuToggleModel.Index = 7
        Me.mnuToggleModel.Text = "Toggle Linear/Quadratic model ""M"""
        '
        'mnuToggleScale
        '
        Me.mnuToggleScale.Index = 8
        Me.mnuToggleScale.Text = "Toggle Fixed Motion Scale ""m"""
        '
        'mnuSetAmbientPress
        '
        Me.mnuSetAmbientPress.Index = 9
        Me.mnuSetAmbientPress.Text = "Set Ambient Pressure ""p"""
        '
        'mnuReportQuantities
        '
        Me.mnuReportQuantities.Index = 10
        Me.mnuReportQuantities.Text = "Report or Set Quantities ""Q"""
        '
        'mnuToggleConjugate
        '
        Me.mnuToggleConjugate.Index = 11
        Me.mnuToggleConjugate.Text = "Toggle Conjugate Gradient Method ""U"""
        '
        'mnuHomothetyToggle
        '
        Me.mnuHomothetyToggle.Index = 12
        Me.mnuHomothetyToggle.Text = "Homothety Toggle ""W"""
        '
        'mnuSModi
        '
        Me.mnuSModi.Index = 2
        Me.mnuSModi.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuGo, Me.mnuJiggle, Me.mnuSkinnyTriangle, Me.mnuSubdiviceLongEdges, Me.mnuSetTargetVol, Me.mnuNotchRidgesValleys, Me.mnuPopEdges, Me.mnuPopVertices, Me.mnuRefineTriangulation, Me.mnuRemoveTinyEdges, Me.mnuEquiangulate6, Me.mnuVertexAverage, Me.mnuWeedOut, Me.mnuTorusDuplication, Me.mnuZoomIn})
        Me.mnuSModi.Text = "Surface Modification"
        '
        'mnuGo
        '
        Me.mnuGo.Index = 0
        Me.mnuGo.Text = "Go one iteration step ""g"""
        '
        'mnuJiggle
        '
        Me.mnuJiggle.Index = 1
        Me.mnuJiggle.Text = "Jiggle once ""j"""
        '
        'mnuSkinnyTriangle
        '
        Me.mnuSkinnyTriangle.Index = 2
        Me.mnuSkinnyTriangle.Text = "Skinny triangle long edge divide ""K"""
        '
        'mnuSubdiviceLongEdges
        '
        Me.mnuSubdiviceLongEdges.Index = 3
        Me.mnuSubdiviceLongEdges.Text = "Subdivide long edges ""l"""
        '
        'mnuSetTargetVol
        '
        Me.mnuSetTargetVol.Index = 4
        Me.mnuSetTargetVol.Text = "Set target volumes to actual ""N"""
        '
        'mnuNotchRidgesValleys
        '
        Me.mnuNotchRidgesValleys.Index = 5
        Me.mnuNotchRidgesValleys.Text = "Notch ridges and valleys ""n"""
        '
        'mnuPopEdges
        '
        Me.mnuPopEdges.Index = 6
        Me.mnuPopEdges.Text = "Pop non-minimal edges ""O"""
        '
        'mnuPopVertices
        '
        Me.mnuPopVertices.Index = 7
        Me.mnuPopVertices.Text = "Pop non-minimal vertices ""o"""
        '
        'mnuRefineTriangulation
        '
        Me.mnuRefineTriangulation.Index = 8
        Me.mnuRefineTriangulation.Text = "Refine triangulation ""r"""
        '
        'mnuRemoveTinyEdges
        '
        Me.mnuRemoveTinyEdges.Index = 9
        Me.mnuRemoveTinyEdges.Text = "Remove tiny edges ""t"""
        '
        'mnuEquiangulate6
        '
        Me.mnuEquiangulate6.Index = 10
        Me.mnuEquiangulate6.Text = "Equiangulate ""u"""
        '
        'mnuVertexAverage
        '
        Me.mnuVertexAverage.Index = 11
        Me.mnuVertexAverage.Text = "Vertex average ""V"""
        '
        'mnuWeedOut
        '
        Me.mnuWeedOut.Index = 12
        Me.mnuWeedOut.Text = "Weed out small triangles ""w"""
        '
        'mnuTorusDuplication
        '
        Me.mnuTorusDuplication.Index = 13
        Me.mnuTorusDuplication.Text = "Torus duplication ""y"""
        '
        'mnuZoomIn
        '
        Me.mnuZoomIn.Index = 14
        Me.mnuZoomIn.Text = "Zoom in on vertex ""Z"""
        '
        'mnuDisplay
        '
        Me.mnuDisplay.Index = 3
        Me.mnuDisplay.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuToggleDisplay, Me.mnuDumpSurface, Me.mnuCreateGraphics, Me.mnuShowGraphics})
        Me.mnuDisplay.Text = "Output"
        '
        'mnuToggleDisplay
        '
        Me.mnuToggleDisplay.Index = 0
        Me.mnuToggleDisplay.Text = "Toggle display every iteration ""D"""
        '
        'mnuDumpSurface
        '
        Me.mnuDumpSurface.Index = 1
        Me.mnuDumpSurface.Text = "Dump surface to datafile ""d"""
        '
        'mnuCreateGraphics
        '
        Me.mnuCreateGraphics.Index = 2
        Me.mnuCreateGraphics.Text = "Create graphics display file ""P"""
        '
        'mnuShowGraphics
        '
        Me.mnuShowGraphics.Index = 3
        Me.mnuShowGraphics.Text = "Show triangulation graphically ""s"""
        '
        'mnuEigenAna
        '
        Me.mnuEigenAna.Index = 4
        Me.mnuEigenAna.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEigenZero})
        Me.mnuEigenAna.Text = "Eigenvalue Analysis"
        '
        'mnuEigenZero
        '
        Me.mnuEigenZero.Index = 0
        Me.mnuEigenZero.Text = "Eigenprobe 0"
        '
        'mnuMisc
        '
        Me.mnuMisc.Index = 5
        Me.mnuMisc.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuToggleCommLog, Me.mnuHelpScreen, Me.mnuExit})
        Me.mnuMisc.Text = "Misc"
        '
        'mnuToggleCommLog
        '
        Me.mnuToggleCommLog.Index = 0
        Me.mnuToggleCommLog.Text = "Toggle command logging ""F"""
        '
        'mnuHelpScreen
        '
        Me.mnuHelpScreen.Index = 1
        Me.mnuHelpScreen.Text = "Help screen ""H"", ""h"""
        '
        'mnuExit
        '
        Me.mnuExit.Index = 2
        Me.mnuExit.Text = "Exit ""q"", ""x"""
        '
        'mnuView
        '
        Me.mnuView.Index = 2
        Me.mnuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHistogram, Me.MenuItem1, Me.mnuSurfInfo, Me.mnuParList, Me.mnuWOFUSC, Me.mnuTxtOut})
        Me.mnuView.Text = "&View"
        '
        'mnuHistogram
        '
        Me.mnuHistogram.Index = 0
        Me.mnuHistogram.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHistEdge, Me.mnuHistFace})
        Me.mnuHistogram.Text = "Histogram"
        '
        'mnuHistEdge
        '
        Me.mnuHistEdge.Index = 0
        Me.mnuHistEdge.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHistEdgeAll, Me.mnuHistEdgeNotFixed, Me.mnuHistEdgeFixed})
        Me.mnuHistEdge.Text = "Edge Length"
        '
        'mnuHistEdgeAll
        '
        Me.mnuHistEdgeAll.Index = 0
        Me.mnuHistEdgeAll.Text = "All Edges"
        '
        'mnuHistEdgeNotFixed
        '
        Me.mnuHistEdgeNotFixed.Index = 1
        Me.mnuHistEdgeNotFixed.Text = "Not Fixed Edges"
        '
        'mnuHistEdgeFixed
        '
        Me.mnuHistEdgeFixed.Index = 2
        Me.mnuHistEdgeFixed.Text = "Fixed Edges"
        '
        'mnuHistFace
        '
        Me.mnuHistFace.Index = 1
        Me.mnuHistFace.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHistFaceAll, Me.mnuHistFaceNotFixed, Me.mnuHistFaceFixed})
        Me.mnuHistFace.Text = "Facet Area"
        '
        'mnuHistFaceAll
        '
        Me.mnuHistFaceAll.Index = 0
        Me.mnuHistFaceAll.Text = "All Facets"
        '
        'mnuHistFaceNotFixed
        '
        Me.mnuHistFaceNotFixed.Index = 1
        Me.mnuHistFaceNotFixed.Text = "Not Fixed Facets"
        '
        'mnuHistFaceFixed
        '
        Me.mnuHistFaceFixed.Index = 2
        Me.mnuHistFaceFixed.Text = "Fixed Facets"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuGraphicsToolBar, Me.mnuGenComToolBar})
        Me.MenuItem1.Text = "ToolBars"
        '
        'mnuGraphicsToolBar
        '
        Me.mnuGraphicsToolBar.Index = 0
        Me.mnuGraphicsToolBar.Text = "Graphics"
        '
        'mnuGenComToolBar
        '
        Me.mnuGenComToolBar.Index = 1
        Me.mnuGenComToolBar.Text = "Gernal Commands"
        '
        'mnuSurfInfo
        '
        Me.mnuSurfInfo.Index = 2
        Me.mnuSurfInfo.Text = "Surface Info"
        '
        'mnuParList
        '
        Me.mnuParList.Index = 3
        Me.mnuParList.Text = "Parameter List"
        '
        'mnuWOFUSC
        '
        Me.mnuWOFUSC.Checked = True
        Me.mnuWOFUSC.Index = 4
        Me.mnuWOFUSC.Text = "&Enable Script Output Window"
        '
        'mnuTxtOut
        '
        Me.mnuTxtOut.Checked = True
        Me.mnuTxtOut.Index = 5
        Me.mnuTxtOut.Text = "Enable Text Output"
        '
        'mnuTools
        '
        Me.mnuTools.Index = 3
        Me.mnuTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSFacetColor, Me.mnuSEdgeColor})
        Me.mnuTools.Text = "&Tools"
        '
        'mnuSFacetColor
        '
        Me.mnuSFacetColor.Index = 0
        Me.mnuSFacetColor.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFFacetCol, Me.mnuNFFacetCol, Me.mnuSingleFacetCol})
        Me.mnuSFacetColor.Text = "Set Facet Color"
        '
        'mnuFFacetCol
        '
        Me.mnuFFacetCol.Index = 0
        Me.mnuFFacetCol.Text = "Fixed Facets"
        '
        'mnuNFFacetCol
        '
        Me.mnuNFFacetCol.Index = 1
        Me.mnuNFFacetCol.Text = "Not Fixed Facets"
        '
        'mnuSingleFacetCol
        '
        Me.mnuSingleFacetCol.Index = 2
        Me.mnuSingleFacetCol.Text = "Single Facet"
        '
        'mnuSEdgeColor
        '
        Me.mnuSEdgeColor.Index = 1
        Me.mnuSEdgeColor.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFEdgeCol, Me.mnuNFEdgeCol, Me.mnuSingleEdgeCol})
        Me.mnuSEdgeColor.Text = "Set Edge Color"
        '
        'mnuFEdgeCol
        '
        Me.mnuFEdgeCol.Index = 0
        Me.mnuFEdgeCol.Text = "Fixed Edges"
        '
        'mnuNFEdgeCol
        '
        Me.mnuNFEdgeCol.Index = 1
        Me.mnuNFEdgeCol.Text = "Not Fixed Edges"
        '
        'mnuSingleEdgeCol
        '
        Me.mnuSingleEdgeCol.Index = 2
        Me.mnuSingleEdgeCol.Text = "Single Edge"
        '
        'mnuScriptC
        '
        Me.mnuScriptC.Index = 4
        Me.mnuScriptC.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFixSurfRef})
        Me.mnuScriptC.Text = "&Mesh"
        '
        'mnuFixSurfRef
        '
        Me.mnuFixSurfRef.Enabled = False
        Me.mnuFixSurfRef.Index = 0
        Me.mnuFixSurfRef.Text = "Fixed Surface Refinement"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 5
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuProperty, Me.mnuGridRes, Me.mnuAccuracy, Me.mnuSolveSetting, Me.mnuRun, Me.mnuPerturb, Me.mnuTopoChange, Me.mnuHessian})
        Me.MenuItem3.Text = "&Solve"
        '
        'mnuProperty
        '
        Me.mnuProperty.Index = 0
        Me.mnuProperty.Text = "Property"
        '
        'mnuGridRes
        '
        Me.mnuGridRes.Index = 1
        Me.mnuGridRes.Text = "Grid Resolution Setup"
        '
        'mnuAccuracy
        '
        Me.mnuAccuracy.Index = 2
        Me.mnuAccuracy.Text = "Accuracy"
        '
        'mnuSolveSetting
        '
        Me.mnuSolveSetting.Index = 3
        Me.mnuSolveSetting.Text = "Convergence Run Settings"
        '
        'mnuRun
        '
        Me.mnuRun.Index = 4
        Me.mnuRun.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRunConv, Me.mnuRunSweep})
        Me.mnuRun.Text = "Go"
        '
        'mnuRunConv
        '
        Me.mnuRunConv.Index = 0
        Me.mnuRunConv.Text = "Convergence Run"
        '
        'mnuRunSweep
        '
        Me.mnuRunSweep.Index = 1
        Me.mnuRunSweep.Text = "Parameter Increment Run"
        '
        'mnuPerturb
        '
        Me.mnuPerturb.Index = 5
        Me.mnuPerturb.Text = "Perturbation"
        '
        'mnuTopoChange
        '
        Me.mnuTopoChange.Index = 6
        Me.mnuTopoChange.Text = "Topology Change"
        '
        'mnuHessian
        '
        Me.mnuHessian.Index = 7
        Me.mnuHessian.Text = "Hessian Analysis"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 6
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExport, Me.mnuGeomPrn})
        Me.MenuItem4.Text = "&Postprocessing"
        '
        'mnuExport
        '
        Me.mnuExport.Index = 0
        Me.mnuExport.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVertexFile, Me.mnuEdgeFile, Me.mnuFacetFile, Me.mnuPostScript})
        Me.mnuExport.Text = "Export geometry..."
        '
        'mnuVertexFile
        '
        Me.mnuVertexFile.Index = 0
        Me.mnuVertexFile.Text = "Vertex File"
        '
        'mnuEdgeFile
        '
        Me.mnuEdgeFile.Index = 1
        Me.mnuEdgeFile.Text = "Edge File"
        '
        'mnuFacetFile
        '
        Me.mnuFacetFile.Index = 2
        Me.mnuFacetFile.Text = "Facet File"
        '
        'mnuPostScript
        '
        Me.mnuPostScript.Index = 3
        Me.mnuPostScript.Text = "Export image as .eps file..."
        '
        'mnuGeomPrn
        '
        Me.mnuGeomPrn.Index = 1
        Me.mnuGeomPrn.Text = "Geom Print"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 7
        Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRectCyl})
        Me.MenuItem6.Text = "Prebuilt Set"
        '
        'mnuRectCyl
        '
        Me.mnuRectCyl.Index = 0
        Me.mnuRectCyl.Text = "Rectangular Cylinder"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 8
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDataBaseOpenFile})
        Me.MenuItem2.Text = "&DataBase"
        '
        'mnuDataBaseOpenFile
        '
        Me.mnuDataBaseOpenFile.Index = 0
        Me.mnuDataBaseOpenFile.Text = "Open File"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 9
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDoc, Me.mnuHelpGeneral, Me.mnuAbout, Me.MenuItem5})
        Me.mnuHelp.Text = "&Help"
        '
        'mnuDoc
        '
        Me.mnuDoc.Index = 0
        Me.mnuDoc.Text = "Evolver HTML Documentation"
        '
        'mnuHelpGeneral
        '
        Me.mnuHelpGeneral.Index = 1
        Me.mnuHelpGeneral.Text = "General Help ""H"", ""h"""
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 2
        Me.mnuAbout.Text = "About Surface Evolver"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "About Total Energy"
        '
        'ilsToolBar
        '
        Me.ilsToolBar.ImageStream = CType(ResourceManager.GetObject("ilsToolBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilsToolBar.TransparentColor = System.Drawing.Color.Transparent
        Me.ilsToolBar.Images.SetKeyName(0, "")
        Me.ilsToolBar.Images.SetKeyName(1, "")
        Me.ilsToolBar.Images.SetKeyName(2, "")
        Me.ilsToolBar.Images.SetKeyName(3, "")
        '
        'dlgOpenFile
        '
        Me.dlgOpenFile.AddExtension = False
        Me.dlgOpenFile.DefaultExt = "fe,.dmp"
        Me.dlgOpenFile.Filter = "fe files (*.fe)|*.fe|dmp files(*.dmp)|*.dmp"
        Me.dlgOpenFile.RestoreDirectory = True
        Me.dlgOpenFile.SupportMultiDottedExtensions = True
        '
        'dlgSaveFile
        '
        Me.dlgSaveFile.DefaultExt = "dmp"
        Me.dlgSaveFile.Filter = "dmp files(*.dmp)|*.dmp"
        '
        'ilsGraphicsCom
        '
        Me.ilsGraphicsCom.ImageStream = CType(ResourceManager.GetObject("ilsGraphicsCom.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilsGraphicsCom.TransparentColor = System.Drawing.Color.Transparent
        Me.ilsGraphicsCom.Images.SetKeyName(0, "")
        Me.ilsGraphicsCom.Images.SetKeyName(1, "")
        Me.ilsGraphicsCom.Images.SetKeyName(2, "")
        Me.ilsGraphicsCom.Images.SetKeyName(3, "")
        Me.ilsGraphicsCom.Images.SetKeyName(4, "")
        Me.ilsGraphicsCom.Images.SetKeyName(5, "")
        Me.ilsGraphicsCom.Images.SetKeyName(6, "")
        Me.ilsGraphicsCom.Images.SetKeyName(7, "")
        Me.ilsGraphicsCom.Images.SetKeyName(8, "")
        Me.ilsGraphicsCom.Images.SetKeyName(9, "")
        Me.ilsGraphicsCom.Images.SetKeyName(10, "")
        Me.ilsGraphicsCom.Images.SetKeyName(11, "")
        Me.ilsGraphicsCom.Images.SetKeyName(12, "")
        Me.ilsGraphicsCom.Images.SetKeyName(13, "")
        Me.ilsGraphicsCom.Images.SetKeyName(14, "")
        Me.ilsGraphicsCom.Images.SetKeyName(15, "")
        Me.ilsGraphicsCom.Images.SetKeyName(16, "")
        Me.ilsGraphicsCom.Images.SetKeyName(17, "")
        Me.ilsGraphicsCom.Images.SetKeyName(18, "")
        Me.ilsGraphicsCom.Images.SetKeyName(19, "")
        Me.ilsGraphicsCom.Images.SetKeyName(20, "")
        Me.ilsGraphicsCom.Images.SetKeyName(21, "catQ.gif")
        '
        'dlgPrintPreview
        '
        Me.dlgPrintPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.dlgPrintPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.dlgPrintPreview.ClientSize = New System.Drawing.Size(400, 300)
        Me.dlgPrintPreview.Enabled = True
        Me.dlgPrintPreview.Icon = CType(ResourceManager.GetObject("dlgPrintPreview.Icon"), System.Drawing.Icon)
        Me.dlgPrintPreview.Name = "dlgPrintPreview"
        Me.dlgPrintPreview.Visible = False
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'btnPrintInfo
        '
        Me.btnPrintInfo.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrintInfo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPrintInfo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnPrintInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrintInfo.Location = New System.Drawing.Point(71, 3)
        Me.btnPrintInfo.Name = "btnPrintInfo"
        Me.btnPrintInfo.Size = New System.Drawing.Size(26, 24)
        Me.btnPrintInfo.TabIndex = 48
        Me.btnPrintInfo.Text = "i"
        Me.ttpButtons.SetToolTip(Me.btnPrintInfo, "Report information on status")
        Me.btnPrintInfo.UseVisualStyleBackColor = False
        '
        'btnRefine
        '
        Me.btnRefine.BackColor = System.Drawing.SystemColors.Control
        Me.btnRefine.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRefine.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.btnRefine.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRefine.Location = New System.Drawing.Point(121, 3)
        Me.btnRefine.Name = "btnRefine"
        Me.btnRefine.Size = New System.Drawing.Size(26, 24)
        Me.btnRefine.TabIndex = 50
        Me.btnRefine.Text = "r"
        Me.btnRefine.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ttpButtons.SetToolTip(Me.btnRefine, "Right-click to modify threshold length for edge refinement")
        Me.btnRefine.UseVisualStyleBackColor = False
        '
        'btnElimEdge
        '
        Me.btnElimEdge.BackColor = System.Drawing.SystemColors.Control
        Me.btnElimEdge.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnElimEdge.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnElimEdge.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnElimEdge.Location = New System.Drawing.Point(146, 3)
        Me.btnElimEdge.Name = "btnElimEdge"
        Me.btnElimEdge.Size = New System.Drawing.Size(26, 24)
        Me.btnElimEdge.TabIndex = 51
        Me.btnElimEdge.Text = "t"
        Me.ttpButtons.SetToolTip(Me.btnElimEdge, "Remove tiny edges")
        Me.btnElimEdge.UseVisualStyleBackColor = False
        '
        'btnVertexAveraging
        '
        Me.btnVertexAveraging.BackColor = System.Drawing.SystemColors.Control
        Me.btnVertexAveraging.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnVertexAveraging.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.btnVertexAveraging.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnVertexAveraging.Location = New System.Drawing.Point(221, 3)
        Me.btnVertexAveraging.Name = "btnVertexAveraging"
        Me.btnVertexAveraging.Size = New System.Drawing.Size(26, 24)
        Me.btnVertexAveraging.TabIndex = 54
        Me.btnVertexAveraging.Text = "V"
        Me.ttpButtons.SetToolTip(Me.btnVertexAveraging, "Vertex averaging")
        Me.btnVertexAveraging.UseVisualStyleBackColor = False
        '
        'btnModel
        '
        Me.btnModel.BackColor = System.Drawing.SystemColors.Control
        Me.btnModel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnModel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnModel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnModel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnModel.Location = New System.Drawing.Point(96, 3)
        Me.btnModel.Name = "btnModel"
        Me.btnModel.Size = New System.Drawing.Size(26, 24)
        Me.btnModel.TabIndex = 57
        Me.btnModel.Text = "M"
        Me.ttpButtons.SetToolTip(Me.btnModel, "Toggle linear/Quadratic model")
        Me.btnModel.UseVisualStyleBackColor = False
        '
        'btnEquiangulation
        '
        Me.btnEquiangulation.BackColor = System.Drawing.SystemColors.Control
        Me.btnEquiangulation.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnEquiangulation.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.btnEquiangulation.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEquiangulation.Location = New System.Drawing.Point(196, 3)
        Me.btnEquiangulation.Name = "btnEquiangulation"
        Me.btnEquiangulation.Size = New System.Drawing.Size(26, 24)
        Me.btnEquiangulation.TabIndex = 55
        Me.btnEquiangulation.Text = "u"
        Me.ttpButtons.SetToolTip(Me.btnEquiangulation, "Equiangulation")
        Me.btnEquiangulation.UseVisualStyleBackColor = False
        '
        'btnTogConjGrad
        '
        Me.btnTogConjGrad.BackColor = System.Drawing.SystemColors.Control
        Me.btnTogConjGrad.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTogConjGrad.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnTogConjGrad.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnTogConjGrad.Location = New System.Drawing.Point(171, 3)
        Me.btnTogConjGrad.Name = "btnTogConjGrad"
        Me.btnTogConjGrad.Size = New System.Drawing.Size(26, 24)
        Me.btnTogConjGrad.TabIndex = 56
        Me.btnTogConjGrad.Text = "U"
        Me.ttpButtons.SetToolTip(Me.btnTogConjGrad, "Toggle conjugate gradient method")
        Me.btnTogConjGrad.UseVisualStyleBackColor = False
        '
        'tbBatch
        '
        Me.tbBatch.BackColor = System.Drawing.SystemColors.Control
        Me.tbBatch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.tbBatch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tbBatch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbBatch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.tbBatch.Location = New System.Drawing.Point(7, 3)
        Me.tbBatch.Name = "tbBatch"
        Me.tbBatch.Size = New System.Drawing.Size(65, 24)
        Me.tbBatch.TabIndex = 69
        Me.tbBatch.Text = "load Hist"
        Me.ttpButtons.SetToolTip(Me.tbBatch, "Load a text file with Evolver commands beginning with a .fe|.dmp geometry")
        Me.tbBatch.UseVisualStyleBackColor = False
        '
        'btnTransformExpr
        '
        Me.btnTransformExpr.BackColor = System.Drawing.SystemColors.Control
        Me.btnTransformExpr.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTransformExpr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnTransformExpr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnTransformExpr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnTransformExpr.Location = New System.Drawing.Point(323, 3)
        Me.btnTransformExpr.Name = "btnTransformExpr"
        Me.btnTransformExpr.Size = New System.Drawing.Size(78, 24)
        Me.btnTransformExpr.TabIndex = 73
        Me.btnTransformExpr.Text = "Trans_expr"
        Me.ttpButtons.SetToolTip(Me.btnTransformExpr, "Input transform view series")
        Me.btnTransformExpr.UseVisualStyleBackColor = False
        '
        'btnTransformToggle
        '
        Me.btnTransformToggle.BackColor = System.Drawing.SystemColors.Control
        Me.btnTransformToggle.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTransformToggle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnTransformToggle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnTransformToggle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnTransformToggle.Location = New System.Drawing.Point(400, 3)
        Me.btnTransformToggle.Name = "btnTransformToggle"
        Me.btnTransformToggle.Size = New System.Drawing.Size(78, 24)
        Me.btnTransformToggle.TabIndex = 72
        Me.btnTransformToggle.Text = "Trans Off"
        Me.ttpButtons.SetToolTip(Me.btnTransformToggle, "Toggle off transform view")
        Me.btnTransformToggle.UseVisualStyleBackColor = False
        '
        'btnGeneralCommand
        '
        Me.btnGeneralCommand.BackColor = System.Drawing.SystemColors.Control
        Me.btnGeneralCommand.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnGeneralCommand.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnGeneralCommand.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnGeneralCommand.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnGeneralCommand.Location = New System.Drawing.Point(893, 3)
        Me.btnGeneralCommand.Name = "btnGeneralCommand"
        Me.btnGeneralCommand.Size = New System.Drawing.Size(78, 24)
        Me.btnGeneralCommand.TabIndex = 71
        Me.btnGeneralCommand.Text = "Command"
        Me.ttpButtons.SetToolTip(Me.btnGeneralCommand, "Input a general command")
        Me.btnGeneralCommand.UseVisualStyleBackColor = False
        Me.btnGeneralCommand.Visible = False
        '
        'btnHistogram
        '
        Me.btnHistogram.BackColor = System.Drawing.SystemColors.Control
        Me.btnHistogram.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnHistogram.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnHistogram.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHistogram.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnHistogram.Location = New System.Drawing.Point(246, 3)
        Me.btnHistogram.Name = "btnHistogram"
        Me.btnHistogram.Size = New System.Drawing.Size(78, 24)
        Me.btnHistogram.TabIndex = 70
        Me.btnHistogram.Text = "Histogram"
        Me.ttpButtons.SetToolTip(Me.btnHistogram, "view histogram of edge length or facet area")
        Me.btnHistogram.UseVisualStyleBackColor = False
        '
        'tbCrun
        '
        Me.tbCrun.BackColor = System.Drawing.SystemColors.Control
        Me.tbCrun.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.tbCrun.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tbCrun.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbCrun.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.tbCrun.Location = New System.Drawing.Point(178, 31)
        Me.tbCrun.Name = "tbCrun"
        Me.tbCrun.Size = New System.Drawing.Size(65, 24)
        Me.tbCrun.TabIndex = 77
        Me.tbCrun.Text = "ConvRun"
        Me.ttpButtons.SetToolTip(Me.tbCrun, "Convergence run")
        Me.tbCrun.UseVisualStyleBackColor = False
        '
        'btnGoGo
        '
        Me.btnGoGo.BackColor = System.Drawing.SystemColors.Control
        Me.btnGoGo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnGoGo.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.btnGoGo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnGoGo.Location = New System.Drawing.Point(121, 31)
        Me.btnGoGo.Name = "btnGoGo"
        Me.btnGoGo.Size = New System.Drawing.Size(58, 24)
        Me.btnGoGo.TabIndex = 76
        Me.btnGoGo.Text = "Go_vug"
        Me.ttpButtons.SetToolTip(Me.btnGoGo, "Right-click to set number of iterations")
        Me.btnGoGo.UseVisualStyleBackColor = False
        '
        'btnGoTen
        '
        Me.btnGoTen.BackColor = System.Drawing.SystemColors.Control
        Me.btnGoTen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnGoTen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnGoTen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnGoTen.Location = New System.Drawing.Point(64, 31)
        Me.btnGoTen.Name = "btnGoTen"
        Me.btnGoTen.Size = New System.Drawing.Size(58, 24)
        Me.btnGoTen.TabIndex = 75
        Me.btnGoTen.Text = "Go 10"
        Me.ttpButtons.SetToolTip(Me.btnGoTen, "Right-click to change command")
        Me.btnGoTen.UseVisualStyleBackColor = False
        '
        'btnGo
        '
        Me.btnGo.AccessibleDescription = ""
        Me.btnGo.BackColor = System.Drawing.SystemColors.Control
        Me.btnGo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnGo.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.btnGo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnGo.Location = New System.Drawing.Point(7, 31)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(58, 24)
        Me.btnGo.TabIndex = 74
        Me.btnGo.Text = "Go"
        Me.ttpButtons.SetToolTip(Me.btnGo, "Right-click to set number of iterations")
        Me.btnGo.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrint.Location = New System.Drawing.Point(893, 32)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(78, 24)
        Me.btnPrint.TabIndex = 81
        Me.btnPrint.Text = "Print"
        Me.ttpButtons.SetToolTip(Me.btnPrint, "To print the value of a parameter/variable")
        Me.btnPrint.UseVisualStyleBackColor = False
        Me.btnPrint.Visible = False
        '
        'btnHessian
        '
        Me.btnHessian.BackColor = System.Drawing.SystemColors.Control
        Me.btnHessian.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnHessian.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnHessian.ForeColor = System.Drawing.Color.Black
        Me.btnHessian.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnHessian.Location = New System.Drawing.Point(242, 31)
        Me.btnHessian.Name = "btnHessian"
        Me.btnHessian.Size = New System.Drawing.Size(65, 24)
        Me.btnHessian.TabIndex = 80
        Me.btnHessian.Text = "Hessian"
        Me.ttpButtons.SetToolTip(Me.btnHessian, "Run Hessian")
        Me.btnHessian.UseVisualStyleBackColor = False
        '
        'btnSaddle
        '
        Me.btnSaddle.BackColor = System.Drawing.SystemColors.Control
        Me.btnSaddle.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSaddle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnSaddle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaddle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSaddle.Location = New System.Drawing.Point(370, 31)
        Me.btnSaddle.Name = "btnSaddle"
        Me.btnSaddle.Size = New System.Drawing.Size(65, 24)
        Me.btnSaddle.TabIndex = 79
        Me.btnSaddle.Text = "Saddle"
        Me.ttpButtons.SetToolTip(Me.btnSaddle, "Run Saddle")
        Me.btnSaddle.UseVisualStyleBackColor = False
        '
        'btnEigenStudy
        '
        Me.btnEigenStudy.BackColor = System.Drawing.SystemColors.Control
        Me.btnEigenStudy.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnEigenStudy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnEigenStudy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEigenStudy.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEigenStudy.Location = New System.Drawing.Point(306, 31)
        Me.btnEigenStudy.Name = "btnEigenStudy"
        Me.btnEigenStudy.Size = New System.Drawing.Size(65, 24)
        Me.btnEigenStudy.TabIndex = 78
        Me.btnEigenStudy.Text = "Eigen probe"
        Me.ttpButtons.SetToolTip(Me.btnEigenStudy, "Check eigenvalues")
        Me.btnEigenStudy.UseVisualStyleBackColor = False
        '
        'btnForceStop
        '
        Me.btnForceStop.BackColor = System.Drawing.SystemColors.Control
        Me.btnForceStop.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnForceStop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnForceStop.ForeColor = System.Drawing.Color.Red
        Me.btnForceStop.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnForceStop.Location = New System.Drawing.Point(484, 20)
        Me.btnForceStop.Name = "btnForceStop"
        Me.btnForceStop.Size = New System.Drawing.Size(78, 24)
        Me.btnForceStop.TabIndex = 82
        Me.btnForceStop.Text = "Interrupt"
        Me.ttpButtons.SetToolTip(Me.btnForceStop, "Stop the computation")
        Me.btnForceStop.UseVisualStyleBackColor = False
        '
        'tsGraphCommands
        '
        Me.tsGraphCommands.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.tsGraphCommands.Dock = System.Windows.Forms.DockStyle.None
        Me.tsGraphCommands.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbShowGraph, Me.ToolStripSeparator2, Me.tsbTipUp, Me.tsbTipDown, Me.tsbRotateLeft, Me.tsbRotateCClockwise, Me.tsbRotateRight, Me.tsbRotateClockwise, Me.tsbZoomIn, Me.tsbShrink, Me.ToolStripSeparator3, Me.tsbReset, Me.tsbShowEdge, Me.tsbHideSurf, Me.tsbBoundBox, Me.tsbTorusSurf, Me.tsbFacetOnConstr, Me.tsbFacetOnBond, Me.tsbConvConcEdge, Me.tsbIncColorNum, Me.tsbDecColorNum, Me.tsbHelpScreen})
        Me.tsGraphCommands.Location = New System.Drawing.Point(286, 2)
        Me.tsGraphCommands.Name = "tsGraphCommands"
        Me.tsGraphCommands.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tsGraphCommands.Size = New System.Drawing.Size(484, 25)
        Me.tsGraphCommands.TabIndex = 29
        Me.tsGraphCommands.Text = "ToolStrip1"
        '
        'tsbShowGraph
        '
        Me.tsbShowGraph.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbShowGraph.Image = CType(ResourceManager.GetObject("tsbShowGraph.Image"), System.Drawing.Image)
        Me.tsbShowGraph.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbShowGraph.Name = "tsbShowGraph"
        Me.tsbShowGraph.Size = New System.Drawing.Size(23, 22)
        Me.tsbShowGraph.Text = "Show graphics"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbTipUp
        '
        Me.tsbTipUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTipUp.Image = CType(ResourceManager.GetObject("tsbTipUp.Image"), System.Drawing.Image)
        Me.tsbTipUp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTipUp.Name = "tsbTipUp"
        Me.tsbTipUp.Size = New System.Drawing.Size(23, 22)
        Me.tsbTipUp.Text = "ToolStripButton9"
        Me.tsbTipUp.ToolTipText = "Rotates up image 6 degrees about horizontal axis"
        '
        'tsbTipDown
        '
        Me.tsbTipDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTipDown.Image = CType(ResourceManager.GetObject("tsbTipDown.Image"), System.Drawing.Image)
        Me.tsbTipDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTipDown.Name = "tsbTipDown"
        Me.tsbTipDown.Size = New System.Drawing.Size(23, 22)
        Me.tsbTipDown.Text = "ToolStripButton10"
        Me.tsbTipDown.ToolTipText = "Rotates down image 6 degrees about horizontal axis"
        '
        'tsbRotateLeft
        '
        Me.tsbRotateLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRotateLeft.Image = CType(ResourceManager.GetObject("tsbRotateLeft.Image"), System.Drawing.Image)
        Me.tsbRotateLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRotateLeft.Name = "tsbRotateLeft"
        Me.tsbRotateLeft.Size = New System.Drawing.Size(23, 22)
        Me.tsbRotateLeft.Text = "ToolStripButton11"
        Me.tsbRotateLeft.ToolTipText = "Rotates to the left by 6 degrees about  vertical axis"
        '
        'tsbRotateCClockwise
        '
        Me.tsbRotateCClockwise.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbRotateCClockwise.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRotateCClockwise.Image = CType(ResourceManager.GetObject("tsbRotateCClockwise.Image"), System.Drawing.Image)
        Me.tsbRotateCClockwise.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRotateCClockwise.Name = "tsbRotateCClockwise"
        Me.tsbRotateCClockwise.Size = New System.Drawing.Size(23, 22)
        Me.tsbRotateCClockwise.Text = "ToolStripButton14"
        Me.tsbRotateCClockwise.ToolTipText = "Rotate counterclockwise by 6 degrees about center of screen"
        '
        'tsbRotateRight
        '
        Me.tsbRotateRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRotateRight.Image = CType(ResourceManager.GetObject("tsbRotateRight.Image"), System.Drawing.Image)
        Me.tsbRotateRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRotateRight.Name = "tsbRotateRight"
        Me.tsbRotateRight.Size = New System.Drawing.Size(23, 22)
        Me.tsbRotateRight.Text = "ToolStripButton12"
        Me.tsbRotateRight.ToolTipText = "Rotates to the right by 6 degrees about vertical axis"
        '
        'tsbRotateClockwise
        '
        Me.tsbRotateClockwise.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRotateClockwise.Image = CType(ResourceManager.GetObject("tsbRotateClockwise.Image"), System.Drawing.Image)
        Me.tsbRotateClockwise.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRotateClockwise.Name = "tsbRotateClockwise"
        Me.tsbRotateClockwise.Size = New System.Drawing.Size(23, 22)
        Me.tsbRotateClockwise.Text = "ToolStripButton13"
        Me.tsbRotateClockwise.ToolTipText = "Rotate clockwise by 6 degrees about center of screen"
        '
        'tsbZoomIn
        '
        Me.tsbZoomIn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbZoomIn.Image = CType(ResourceManager.GetObject("tsbZoomIn.Image"), System.Drawing.Image)
        Me.tsbZoomIn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbZoomIn.Name = "tsbZoomIn"
        Me.tsbZoomIn.Size = New System.Drawing.Size(23, 22)
        Me.tsbZoomIn.Text = "ToolStripButton15"
        Me.tsbZoomIn.ToolTipText = "Expands image by factor of 1.2"
        '
        'tsbShrink
        '
        Me.tsbShrink.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbShrink.Image = CType(ResourceManager.GetObject("tsbShrink.Image"), System.Drawing.Image)
        Me.tsbShrink.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbShrink.Name = "tsbShrink"
        Me.tsbShrink.Size = New System.Drawing.Size(23, 22)
        Me.tsbShrink.Text = "ToolStripButton16"
        Me.tsbShrink.ToolTipText = "Contracts image by factor of 1.2"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbReset
        '
        Me.tsbReset.AutoSize = False
        Me.tsbReset.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.tsbReset.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbReset.Image = CType(ResourceManager.GetObject("tsbReset.Image"), System.Drawing.Image)
        Me.tsbReset.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbReset.Name = "tsbReset"
        Me.tsbReset.Size = New System.Drawing.Size(23, 22)
        Me.tsbReset.Text = "ToolStripButton1"
        Me.tsbReset.ToolTipText = "Reset viewing angles to original defaults and rescale the image to fit the viewi" & _
            "ng window"
        '
        'tsbShowEdge
        '
        Me.tsbShowEdge.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbShowEdge.Image = CType(ResourceManager.GetObject("tsbShowEdge.Image"), System.Drawing.Image)
        Me.tsbShowEdge.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbShowEdge.Name = "tsbShowEdge"
        Me.tsbShowEdge.Size = New System.Drawing.Size(23, 22)
        Me.tsbShowEdge.Text = "ToolStripButton2"
        Me.tsbShowEdge.ToolTipText = "Toggle showing all the facet edges"
        '
        'tsbHideSurf
        '
        Me.tsbHideSurf.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbHideSurf.Image = CType(ResourceManager.GetObject("tsbHideSurf.Image"), System.Drawing.Image)
        Me.tsbHideSurf.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHideSurf.Name = "tsbHideSurf"
        Me.tsbHideSurf.Size = New System.Drawing.Size(23, 22)
        Me.tsbHideSurf.Text = "ToolStripButton3"
        Me.tsbHideSurf.ToolTipText = "Toggle hiding hidden surfaces. When ON, takes longer to display image, but looks " & _
            "better"
        '
        'tsbBoundBox
        '
        Me.tsbBoundBox.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBoundBox.Image = CType(ResourceManager.GetObject("tsbBoundBox.Image"), System.Drawing.Image)
        Me.tsbBoundBox.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBoundBox.Name = "tsbBoundBox"
        Me.tsbBoundBox.Size = New System.Drawing.Size(23, 22)
        Me.tsbBoundBox.Text = "ToolStripButton4"
        Me.tsbBoundBox.ToolTipText = "Toggle display of bounding box, useful for visualization orientation"
        '
        'tsbTorusSurf
        '
        Me.tsbTorusSurf.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTorusSurf.Image = CType(ResourceManager.GetObject("tsbTorusSurf.Image"), System.Drawing.Image)
        Me.tsbTorusSurf.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTorusSurf.Name = "tsbTorusSurf"
        Me.tsbTorusSurf.Size = New System.Drawing.Size(23, 22)
        Me.tsbTorusSurf.Text = "ToolStripButton5"
        Me.tsbTorusSurf.ToolTipText = "Reset mode of displaying torus surfaces."
        '
        'tsbFacetOnConstr
        '
        Me.tsbFacetOnConstr.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFacetOnConstr.Image = CType(ResourceManager.GetObject("tsbFacetOnConstr.Image"), System.Drawing.Image)
        Me.tsbFacetOnConstr.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFacetOnConstr.Name = "tsbFacetOnConstr"
        Me.tsbFacetOnConstr.Size = New System.Drawing.Size(23, 22)
        Me.tsbFacetOnConstr.Text = "ToolStripButton6"
        Me.tsbFacetOnConstr.ToolTipText = "Toggles display of facets entirely on constraints. Meant to show traces where su" & _
            "rfaces meet constraints. 'w' stands for wall. Applies to facets runing up agains" & _
            "t inequality constraints."
        '
        'tsbFacetOnBond
        '
        Me.tsbFacetOnBond.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFacetOnBond.Image = CType(ResourceManager.GetObject("tsbFacetOnBond.Image"), System.Drawing.Image)
        Me.tsbFacetOnBond.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFacetOnBond.Name = "tsbFacetOnBond"
        Me.tsbFacetOnBond.Size = New System.Drawing.Size(23, 22)
        Me.tsbFacetOnBond.Text = "ToolStripButton7"
        Me.tsbFacetOnBond.ToolTipText = "Toggles display of facets on boundaries or equality constraints  attribute"
        '
        'tsbConvConcEdge
        '
        Me.tsbConvConcEdge.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbConvConcEdge.Image = CType(ResourceManager.GetObject("tsbConvConcEdge.Image"), System.Drawing.Image)
        Me.tsbConvConcEdge.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbConvConcEdge.Name = "tsbConvConcEdge"
        Me.tsbConvConcEdge.Size = New System.Drawing.Size(23, 22)
        Me.tsbConvConcEdge.Text = "ToolStripButton8"
        Me.tsbConvConcEdge.ToolTipText = "Toggles showing of convex and concave edges in different colors. 'v' stands for '" & _
            "valleys'"
        '
        'tsbIncColorNum
        '
        Me.tsbIncColorNum.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbIncColorNum.Image = CType(ResourceManager.GetObject("tsbIncColorNum.Image"), System.Drawing.Image)
        Me.tsbIncColorNum.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbIncColorNum.Name = "tsbIncColorNum"
        Me.tsbIncColorNum.Size = New System.Drawing.Size(23, 22)
        Me.tsbIncColorNum.Text = "ToolStripButton17"
        Me.tsbIncColorNum.ToolTipText = "Increments color number used for facet edges"
        '
        'tsbDecColorNum
        '
        Me.tsbDecColorNum.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDecColorNum.Image = CType(ResourceManager.GetObject("tsbDecColorNum.Image"), System.Drawing.Image)
        Me.tsbDecColorNum.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDecColorNum.Name = "tsbDecColorNum"
        Me.tsbDecColorNum.Size = New System.Drawing.Size(23, 22)
        Me.tsbDecColorNum.Text = "ToolStripButton18"
        Me.tsbDecColorNum.ToolTipText = "Decrements color number used for facet edges"
        '
        'tsbHelpScreen
        '
        Me.tsbHelpScreen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbHelpScreen.Image = CType(ResourceManager.GetObject("tsbHelpScreen.Image"), System.Drawing.Image)
        Me.tsbHelpScreen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHelpScreen.Name = "tsbHelpScreen"
        Me.tsbHelpScreen.Size = New System.Drawing.Size(23, 22)
        Me.tsbHelpScreen.Text = "ToolStripButton19"
        Me.tsbHelpScreen.ToolTipText = "Prints help screen for graphics commands"
        '
        'tbbTipUp1
        '
        Me.tbbTipUp1.ImageIndex = 0
        Me.tbbTipUp1.Name = "tbbTipUp1"
        Me.tbbTipUp1.ToolTipText = "Rotate Image 6 Degrees About Horizontal Axis (u)"
        '
        'BottomToolStripPanel
        '
        Me.BottomToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.BottomToolStripPanel.Name = "BottomToolStripPanel"
        Me.BottomToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.BottomToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.BottomToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'TopToolStripPanel
        '
        Me.TopToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopToolStripPanel.Name = "TopToolStripPanel"
        Me.TopToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.TopToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TopToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'RightToolStripPanel
        '
        Me.RightToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.RightToolStripPanel.Name = "RightToolStripPanel"
        Me.RightToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RightToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.RightToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'LeftToolStripPanel
        '
        Me.LeftToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftToolStripPanel.Name = "LeftToolStripPanel"
        Me.LeftToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.LeftToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LeftToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'ContentPanel
        '
        Me.ContentPanel.Size = New System.Drawing.Size(150, 150)
        '
        'tsGeneralCommands
        '
        Me.tsGeneralCommands.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.tsGeneralCommands.Dock = System.Windows.Forms.DockStyle.None
        Me.tsGeneralCommands.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.tsbFileOpen, Me.tsbFileDump, Me.PrintToolStripButton, Me.toolStripSeparator, Me.tsbFirst, Me.tsbUndo, Me.tsbRedo, Me.CutToolStripButton, Me.tsbCopy, Me.tsbPaste, Me.toolStripSeparator1, Me.HelpToolStripButton})
        Me.tsGeneralCommands.Location = New System.Drawing.Point(3, 0)
        Me.tsGeneralCommands.Name = "tsGeneralCommands"
        Me.tsGeneralCommands.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tsGeneralCommands.Size = New System.Drawing.Size(277, 25)
        Me.tsGeneralCommands.TabIndex = 31
        Me.tsGeneralCommands.Text = "ToolStrip3"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Enabled = False
        Me.NewToolStripButton.Image = CType(ResourceManager.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "&New"
        '
        'tsbFileOpen
        '
        Me.tsbFileOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFileOpen.Image = CType(ResourceManager.GetObject("tsbFileOpen.Image"), System.Drawing.Image)
        Me.tsbFileOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFileOpen.Name = "tsbFileOpen"
        Me.tsbFileOpen.Size = New System.Drawing.Size(23, 22)
        Me.tsbFileOpen.Text = "&Open"
        '
        'tsbFileDump
        '
        Me.tsbFileDump.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFileDump.Image = CType(ResourceManager.GetObject("tsbFileDump.Image"), System.Drawing.Image)
        Me.tsbFileDump.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFileDump.Name = "tsbFileDump"
        Me.tsbFileDump.Size = New System.Drawing.Size(23, 22)
        Me.tsbFileDump.Text = "&Save"
        Me.tsbFileDump.ToolTipText = "Dump"
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Enabled = False
        Me.PrintToolStripButton.Image = CType(ResourceManager.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton.Text = "&Print"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'tsbFirst
        '
        Me.tsbFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFirst.Image = My.Resources.Resources.control_start_blue
        Me.tsbFirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFirst.Name = "tsbFirst"
        Me.tsbFirst.Size = New System.Drawing.Size(23, 22)
        Me.tsbFirst.Text = "First Geometry"
        '
        'tsbUndo
        '
        Me.tsbUndo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbUndo.Image = CType(ResourceManager.GetObject("tsbUndo.Image"), System.Drawing.Image)
        Me.tsbUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUndo.Name = "tsbUndo"
        Me.tsbUndo.Size = New System.Drawing.Size(23, 22)
        Me.tsbUndo.Text = "Undo"
        Me.tsbUndo.ToolTipText = "Undo"
        '
        'tsbRedo
        '
        Me.tsbRedo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRedo.Image = CType(ResourceManager.GetObject("tsbRedo.Image"), System.Drawing.Image)
        Me.tsbRedo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRedo.Name = "tsbRedo"
        Me.tsbRedo.Size = New System.Drawing.Size(23, 22)
        Me.tsbRedo.Text = "ToolStripButton3"
        Me.tsbRedo.ToolTipText = "Redo"
        '
        'CutToolStripButton
        '
        Me.CutToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CutToolStripButton.Enabled = False
        Me.CutToolStripButton.Image = CType(ResourceManager.GetObject("CutToolStripButton.Image"), System.Drawing.Image)
        Me.CutToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolStripButton.Name = "CutToolStripButton"
        Me.CutToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CutToolStripButton.Text = "C&ut"
        '
        'tsbCopy
        '
        Me.tsbCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCopy.Enabled = False
        Me.tsbCopy.Image = CType(ResourceManager.GetObject("tsbCopy.Image"), System.Drawing.Image)
        Me.tsbCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCopy.Name = "tsbCopy"
        Me.tsbCopy.Size = New System.Drawing.Size(23, 22)
        Me.tsbCopy.Text = "&Copy"
        '
        'tsbPaste
        '
        Me.tsbPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPaste.Enabled = False
        Me.tsbPaste.Image = CType(ResourceManager.GetObject("tsbPaste.Image"), System.Drawing.Image)
        Me.tsbPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPaste.Name = "tsbPaste"
        Me.tsbPaste.Size = New System.Drawing.Size(23, 22)
        Me.tsbPaste.Text = "&Paste"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Enabled = False
        Me.HelpToolStripButton.Image = CType(ResourceManager.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "He&lp"
        '
        'dlgOpenFileCMD
        '
        Me.dlgOpenFileCMD.AddExtension = False
        Me.dlgOpenFileCMD.Filter = "cmd files(*.cmd)|*.cmd"
        '
        'dlgSaveFileEPS
        '
        Me.dlgSaveFileEPS.DefaultExt = "eps"
        Me.dlgSaveFileEPS.Filter = "eps files(*.eps)|*.eps"
        '
        'ToolStripContainer1
        '
        Me.ToolStripContainer1.ContentPanel.BackColor = System.Drawing.SystemColors.MenuBar
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(1266, 3)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStripContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(1266, 28)
        Me.ToolStripContainer1.TabIndex = 32
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.BackColor = System.Drawing.SystemColors.MenuBar
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.tsGeneralCommands)
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AllowMerge = False
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslOpenGL, Me.tslRotate, Me.tslTranslate, Me.tslZoom, Me.tslClockwiseSpin, Me.tslWide, Me.tslNarrow, Me.tslGourard, Me.tslReset, Me.tslCenterImg, Me.tslShowEdge, Me.tslShowFacet, Me.tslProjectiong, Me.tslStereo, Me.tslMoveOrigin, Me.tslNewWindow, Me.tslBoundBox, Me.tslArrowKeys, Me.tslCloseWin, Me.tslHelp})
        Me.ToolStrip2.Location = New System.Drawing.Point(770, 2)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip2.Size = New System.Drawing.Size(255, 25)
        Me.ToolStrip2.TabIndex = 30
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'tslOpenGL
        '
        Me.tslOpenGL.Name = "tslOpenGL"
        Me.tslOpenGL.Size = New System.Drawing.Size(45, 22)
        Me.tslOpenGL.Text = "OpenGL"
        Me.tslOpenGL.ToolTipText = "OpenGL command with graphics window in the foreground "
        '
        'tslRotate
        '
        Me.tslRotate.Name = "tslRotate"
        Me.tslRotate.Size = New System.Drawing.Size(11, 22)
        Me.tslRotate.Text = "r"
        Me.tslRotate.ToolTipText = "Rotate mode for left mouse button"
        '
        'tslTranslate
        '
        Me.tslTranslate.Name = "tslTranslate"
        Me.tslTranslate.Size = New System.Drawing.Size(11, 22)
        Me.tslTranslate.Text = "t"
        Me.tslTranslate.ToolTipText = "Translate mode for left mouse button"
        '
        'tslZoom
        '
        Me.tslZoom.Name = "tslZoom"
        Me.tslZoom.Size = New System.Drawing.Size(12, 22)
        Me.tslZoom.Text = "z"
        Me.tslZoom.ToolTipText = "Zoom mode for left mouse button"
        '
        'tslClockwiseSpin
        '
        Me.tslClockwiseSpin.Name = "tslClockwiseSpin"
        Me.tslClockwiseSpin.Size = New System.Drawing.Size(12, 22)
        Me.tslClockwiseSpin.Text = "c"
        Me.tslClockwiseSpin.ToolTipText = "Clockwise/Counerclockwise spin mode for left mouse button"
        '
        'tslWide
        '
        Me.tslWide.Name = "tslWide"
        Me.tslWide.Size = New System.Drawing.Size(15, 22)
        Me.tslWide.Text = "+"
        Me.tslWide.ToolTipText = "Widen edges"
        '
        'tslNarrow
        '
        Me.tslNarrow.Name = "tslNarrow"
        Me.tslNarrow.Size = New System.Drawing.Size(11, 22)
        Me.tslNarrow.Text = "-"
        Me.tslNarrow.ToolTipText = "Narrow edges"
        '
        'tslGourard
        '
        Me.tslGourard.Name = "tslGourard"
        Me.tslGourard.Size = New System.Drawing.Size(13, 22)
        Me.tslGourard.Text = "g"
        Me.tslGourard.ToolTipText = "Toggle Gourard (smooth) shading"
        '
        'tslReset
        '
        Me.tslReset.Name = "tslReset"
        Me.tslReset.Size = New System.Drawing.Size(14, 22)
        Me.tslReset.Text = "R"
        Me.tslReset.ToolTipText = "Reset the view"
        '
        'tslCenterImg
        '
        Me.tslCenterImg.Name = "tslCenterImg"
        Me.tslCenterImg.Size = New System.Drawing.Size(15, 22)
        Me.tslCenterImg.Text = "m"
        Me.tslCenterImg.ToolTipText = "Center image"
        '
        'tslShowEdge
        '
        Me.tslShowEdge.Name = "tslShowEdge"
        Me.tslShowEdge.Size = New System.Drawing.Size(13, 22)
        Me.tslShowEdge.Text = "e"
        Me.tslShowEdge.ToolTipText = "Toggle showing all edges, regardless of 'show edge' condition"
        '
        'tslShowFacet
        '
        Me.tslShowFacet.Name = "tslShowFacet"
        Me.tslShowFacet.Size = New System.Drawing.Size(11, 22)
        Me.tslShowFacet.Text = "f"
        Me.tslShowFacet.ToolTipText = "Toggle showing all facets, regardless of 'show facet' condition"
        '
        'tslProjectiong
        '
        Me.tslProjectiong.Name = "tslProjectiong"
        Me.tslProjectiong.Size = New System.Drawing.Size(13, 22)
        Me.tslProjectiong.Text = "p"
        Me.tslProjectiong.ToolTipText = "Toggle orthogonal/perspective projection"
        '
        'tslStereo
        '
        Me.tslStereo.Name = "tslStereo"
        Me.tslStereo.Size = New System.Drawing.Size(12, 22)
        Me.tslStereo.Text = "s"
        Me.tslStereo.ToolTipText = "toggle cross-eyed stereo"
        '
        'tslMoveOrigin
        '
        Me.tslMoveOrigin.Name = "tslMoveOrigin"
        Me.tslMoveOrigin.Size = New System.Drawing.Size(13, 22)
        Me.tslMoveOrigin.Text = "F"
        Me.tslMoveOrigin.ToolTipText = "move the rotate/zoom origin to the last picked vertex"
        '
        'tslNewWindow
        '
        Me.tslNewWindow.Name = "tslNewWindow"
        Me.tslNewWindow.Size = New System.Drawing.Size(14, 13)
        Me.tslNewWindow.Text = "G"
        Me.tslNewWindow.ToolTipText = "Start another graphics window with independent camera"
        '
        'tslBoundBox
        '
        Me.tslBoundBox.Name = "tslBoundBox"
        Me.tslBoundBox.Size = New System.Drawing.Size(13, 13)
        Me.tslBoundBox.Text = "o"
        Me.tslBoundBox.ToolTipText = "Toggle drawing a bounding box"
        '
        'tslArrowKeys
        '
        Me.tslArrowKeys.Name = "tslArrowKeys"
        Me.tslArrowKeys.Size = New System.Drawing.Size(62, 13)
        Me.tslArrowKeys.Text = "Arrow Keys"
        Me.tslArrowKeys.ToolTipText = "Translate a bit"
        '
        'tslCloseWin
        '
        Me.tslCloseWin.Name = "tslCloseWin"
        Me.tslCloseWin.Size = New System.Drawing.Size(13, 13)
        Me.tslCloseWin.Text = "x"
        Me.tslCloseWin.ToolTipText = "Close the graphics window"
        '
        'tslHelp
        '
        Me.tslHelp.Name = "tslHelp"
        Me.tslHelp.Size = New System.Drawing.Size(13, 13)
        Me.tslHelp.Text = "h"
        Me.tslHelp.ToolTipText = "Print a help screen on the console window"
        '
        'dlgSaveFileVEF
        '
        Me.dlgSaveFileVEF.DefaultExt = "ver"
        Me.dlgSaveFileVEF.Filter = "ver files (*.ver)|*.ver|edg files(*.edg)|*.edg|fac files(*.fac)|*.fac"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'tscGenCom
        '
        '
        'tscGenCom.ContentPanel
        '
        Me.tscGenCom.ContentPanel.BackColor = System.Drawing.SystemColors.Menu
        Me.tscGenCom.ContentPanel.Controls.Add(Me.PictureBox1)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.pbQUALETIXLogo)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.btnForceStop)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.btnPrint)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.btnHessian)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.btnSaddle)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.btnEigenStudy)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.tbCrun)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.btnGoGo)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.btnGoTen)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.btnGo)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.btnTransformExpr)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.btnTransformToggle)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.btnGeneralCommand)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.btnHistogram)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.tbBatch)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.btnVertexAveraging)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.btnModel)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.btnEquiangulation)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.btnTogConjGrad)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.btnElimEdge)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.btnRefine)
        Me.tscGenCom.ContentPanel.Controls.Add(Me.btnPrintInfo)
        Me.tscGenCom.ContentPanel.Size = New System.Drawing.Size(1019, 58)
        Me.tscGenCom.Location = New System.Drawing.Point(3, 34)
        Me.tscGenCom.Name = "tscGenCom"
        Me.tscGenCom.Size = New System.Drawing.Size(1019, 58)
        Me.tscGenCom.TabIndex = 33
        Me.tscGenCom.Text = "ToolStripContainer2"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.LORVAVEX_Logo_small
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(661, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(86, 58)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 84
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'pbQUALETIXLogo
        '
        Me.pbQUALETIXLogo.Image = My.Resources.Resources.psulogo_crop
        Me.pbQUALETIXLogo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pbQUALETIXLogo.Location = New System.Drawing.Point(605, 3)
        Me.pbQUALETIXLogo.Name = "pbQUALETIXLogo"
        Me.pbQUALETIXLogo.Size = New System.Drawing.Size(50, 52)
        Me.pbQUALETIXLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbQUALETIXLogo.TabIndex = 83
        Me.pbQUALETIXLogo.TabStop = False
        '
        'frmSEInterface
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Menu
        Me.ClientSize = New System.Drawing.Size(1272, 93)
        Me.Controls.Add(Me.tscGenCom)
        Me.Controls.Add(Me.tsGraphCommands)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(ResourceManager.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(1440, 148)
        Me.Menu = Me.mnuMain
        Me.Name = "frmSEInterface"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Fluid Interface Tool"
        Me.ttpButtons.SetToolTip(Me, "Undo")
        Me.TransparencyKey = System.Drawing.Color.LightPink
        Me.tsGraphCommands.ResumeLayout(False)
        Me.tsGraphCommands.PerformLayout()
        Me.tsGeneralCommands.ResumeLayout(False)
        Me.tsGeneralCommands.PerformLayout()
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.tscGenCom.ContentPanel.ResumeLayout(False)
        Me.tscGenCom.ResumeLayout(False)
        Me.tscGenCom.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbQUALETIXLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
