' Holds the field declarations for the Windows Forms front end: the menu items, tool strips,
' dialogs, timer, image lists and tray icon that make up the window. Every control is declared
' WithEvents so that event handlers elsewhere in the partial class can attach to it with Handles
' clauses. Alongside the controls it imports Win32 functions for consoles, window parenting,
' window enumeration and placement, and process termination. The remaining fields hold form-wide
' state for a working folder, script runs and coordinate arrays with their extents, all starting
' at their language defaults.
Imports System.IO
Partial Public Class frmSEInterface
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for non-visual components such as the timer, image lists and tool tip, so they can
    ''' be disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each WithEvents field lets a method declared with a Handles clause receive that control's
    ''' events, and the binding follows whatever object the field currently holds.
    ''' </summary>
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCommand As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The legacy MainMenu is the root of the MenuItem tree, and each submenu item above is reached
    ''' through its parent's MenuItems collection.
    ''' </summary>
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch controls
    ''' directly, and it fires only while Enabled is True.
    ''' </summary>
    Friend WithEvents tmrCount As System.Windows.Forms.Timer
    Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuPostScript As System.Windows.Forms.MenuItem
    Friend WithEvents dlgPrint As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' Image lists supply the bitmaps that toolbar buttons refer to by index or key.
    ''' </summary>
    Friend WithEvents ilsToolBar As System.Windows.Forms.ImageList
    Friend WithEvents mnuDump As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChangeDir As System.Windows.Forms.MenuItem
    Friend WithEvents dlgPrintPreview As System.Windows.Forms.PrintPreviewDialog
    ''' <summary>
    ''' Shows an icon in the taskbar notification area while its Visible property is True.
    ''' </summary>
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpGeneral As System.Windows.Forms.MenuItem
    Friend WithEvents mnuScriptC As System.Windows.Forms.MenuItem
    Friend WithEvents ilsGraphicsCom As System.Windows.Forms.ImageList
    Friend WithEvents mnuGridRes As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDoc As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReportCountElem As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExtrpolate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInformation As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReportVolume As System.Windows.Forms.MenuItem
    Friend WithEvents mnuListElemExtraAttr As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDoCurvatureTest As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSetAdjConst As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToggleAreaNorm As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSetBodyPress As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSetDiffConst As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSetGravity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToggleJiggling As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSetBondaryGapConst As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToggleModel As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToggleScale As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSetAmbientPress As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReportQuantities As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToggleConjugate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHomothetyToggle As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGo As System.Windows.Forms.MenuItem
    Friend WithEvents mnuJiggle As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSkinnyTriangle As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSubdiviceLongEdges As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSetTargetVol As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNotchRidgesValleys As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPopEdges As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPopVertices As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRefineTriangulation As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRemoveTinyEdges As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEquiangulate6 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVertexAverage As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWeedOut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTorusDuplication As System.Windows.Forms.MenuItem
    Friend WithEvents mnuZoomIn As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToggleDisplay As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDumpSurface As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCreateGraphics As System.Windows.Forms.MenuItem
    Friend WithEvents mnuShowGraphics As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToggleCommLog As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMChar As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSModi As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMisc As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpScreen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEigenAna As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEigenZero As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLoadDF As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRunConsCheck As System.Windows.Forms.MenuItem
    Friend WithEvents fbdDir As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents mnuLoadEPS As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReadCmd As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A single ToolTip component serves many controls, each control's text being registered on it
    ''' separately.
    ''' </summary>
    Friend WithEvents ttpButtons As System.Windows.Forms.ToolTip
    Friend WithEvents mnuDisplay As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAccuracy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSFacetColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSEdgeColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFFacetCol As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNFFacetCol As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFEdgeCol As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNFEdgeCol As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSingleFacetCol As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSingleEdgeCol As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Legacy ToolBarButton fields coexist with the ToolStripButton fields; each kind belongs to
    ''' its own control family and cannot be placed in the other's container.
    ''' </summary>
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Groups the view commands (rotate, tip, zoom, colour steps, display toggles) on one strip so
    ''' it can be shown or docked as a unit.
    ''' </summary>
    Friend WithEvents tsGraphCommands As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbReset As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbbTipUp1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tsbShowEdge As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbHideSurf As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbBoundBox As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbTorusSurf As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFacetOnConstr As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFacetOnBond As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbConvConcEdge As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbTipUp As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbTipDown As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRotateLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRotateRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRotateClockwise As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRotateCClockwise As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbZoomIn As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbShrink As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbIncColorNum As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDecColorNum As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbHelpScreen As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Strip for file, print, clipboard and undo or redo buttons, kept separate from the graphics
    ''' strip.
    ''' </summary>
    Friend WithEvents tsGeneralCommands As System.Windows.Forms.ToolStrip
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFileOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFileDump As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPaste As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Separate dialog instances per file kind let each keep its own filter, title and last file
    ''' name between uses.
    ''' </summary>
    Friend WithEvents dlgOpenFileCMD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSaveFileEPS As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuRestartSE1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExitSE1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExitSEI As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVertexFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdgeFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFacetFile As System.Windows.Forms.MenuItem
    Friend WithEvents tsbShowGraph As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbUndo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRedo As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The container supplies four edge panels plus a content panel, and a tool strip can be
    ''' dragged between the edge panels at run time.
    ''' </summary>
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BottomToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents TopToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents RightToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents LeftToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents ContentPanel As System.Windows.Forms.ToolStripContentPanel
    Friend WithEvents dlgSaveFileVEF As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' The histogram submenu has edge and face branches, each split into all, not fixed and fixed
    ''' items.
    ''' </summary>
    Friend WithEvents mnuHistogram As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHistEdge As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHistEdgeAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHistEdgeNotFixed As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHistEdgeFixed As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHistFace As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHistFaceAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHistFaceNotFixed As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHistFaceFixed As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDataBaseOpenFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGraphicsToolBar As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' Holds a folder path, Nothing until assigned.
    ''' </summary>
    Dim WorkingDir As String
#Region "Process Control"
    ''' <summary>
    ''' Returns the handle of the console attached to this process, or zero when there is none.
    ''' </summary>
    Private Declare Function GetConsoleWindow Lib "kernel32" () As IntPtr
    ''' <summary>
    ''' A process can own at most one console, so this returns False if one is already attached.
    ''' </summary>
    Private Declare Function AllocConsole Lib "kernel32" () As Boolean
    ''' <summary>
    ''' Detaches the process from its console; the console window closes once no process is attached
    ''' to it.
    ''' </summary>
    Private Declare Function FreeConsole Lib "kernel32" () As Boolean
    ''' <summary>
    ''' Moves a window under a new parent and returns the previous parent's handle, or zero on
    ''' failure, which is needed to restore the original parent later.
    ''' </summary>
    Private Declare Function SetParent Lib "user32" (ByVal hWndChild As IntPtr, ByVal hWndNewParent As IntPtr) As IntPtr
    ''' <summary>
    ''' Returns the creating thread's id and writes the owning process id into the ByRef argument.
    ''' </summary>
    Declare Function GetWindowThreadProcessId Lib "user32" (ByVal hwnd As Long, ByRef lpdwProcessId As Long) As Long
    ''' <summary>
    ''' The alias binds the ANSI entry point; passing Nothing for the class name matches any class,
    ''' and zero comes back when no window has that title.
    ''' </summary>
    Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    ''' <summary>
    ''' Opens a handle to a process with the access rights given in the mask; zero means the open
    ''' failed.
    ''' </summary>
    Public Declare Function OpenProcess Lib "kernel32" (ByVal dwDesiredAccess As Long, ByVal bInheritHandle As Long, ByVal dwProcessId As Long) As Long
    ''' <summary>
    ''' Ends the process behind the handle immediately with the given exit code, without letting it
    ''' run its own cleanup.
    ''' </summary>
    Public Declare Function TerminateProcess Lib "kernel32" (ByVal hProcess As Long, ByVal uExitCode As Long) As Long
    ''' <summary>
    ''' Every handle returned by OpenProcess must be closed here, or the handle stays open for the
    ''' life of this process.
    ''' </summary>
    Public Declare Function CloseHandle Lib "kernel32.dll" (ByVal hObject As Long) As Long
    ''' <summary>
    ''' Access right that allows waiting on a process handle until the process ends.
    ''' </summary>
    Private Const SYNCHRONIZE As Long = &H100000

    ''' <summary>
    ''' Relationship codes for GetWindow's wCmd argument: first, last, next and previous window in Z
    ''' order, then owner and first child; repeating GW_HWNDNEXT from a first window walks its
    ''' siblings.
    ''' </summary>
    Private Const GW_HWNDFIRST As Integer = 0
    Private Const GW_HWNDLAST As Integer = 1
    Private Const GW_HWNDNEXT As Integer = 2
    Private Const GW_HWNDPREV As Integer = 3
    Private Const GW_OWNER As Integer = 4
    Private Const GW_CHILD As Integer = 5
    ''' <summary>
    ''' showCmd values as used in WINDOWPLACEMENT and ShowWindow calls.
    ''' </summary>
    Private Const SW_SHOWMINIMIZED As Integer = 2
    Private Const SW_SHOWMAXIMIZED As Integer = 3
    Private Const SW_SHOWNORMAL As Integer = 1

    ''' <summary>
    ''' Returns the title length in characters without the terminating null, so a buffer for
    ''' GetWindowText needs one more; a title of 8 characters needs cch = 9.
    ''' </summary>
    Private Declare Function GetWindowTextLength Lib "user32" Alias "GetWindowTextLengthA" (ByVal hwnd As Long) As Long
    ''' <summary>
    ''' Copies at most cch - 1 characters into the preallocated string and returns how many were
    ''' copied, so the buffer must already be filled to that size.
    ''' </summary>
    Private Declare Function GetWindowText Lib "user32" Alias "GetWindowTextA" (ByVal hwnd As Long, ByVal lpString As String, ByVal cch As Long) As Long
    ''' <summary>
    ''' Nonzero when the window has the visible style, even if other windows cover it.
    ''' </summary>
    Private Declare Function IsWindowVisible Lib "user32" (ByVal hwnd As Long) As Long
    ''' <summary>
    ''' The desktop window is the parent of all top-level windows, so GetWindow with GW_CHILD on it
    ''' yields the first top-level window.
    ''' </summary>
    Private Declare Function GetDesktopWindow Lib "user32" () As Long
    Private Declare Function GetWindow Lib "user32" (ByVal hwnd As Long, ByVal wCmd As Long) As Long
    ''' <summary>
    ''' Reads the show state and restored position of a window; SetWindowPlacement applies the same
    ''' fields back.
    ''' </summary>
    Private Declare Function GetWindowPlacement Lib "user32" (ByVal hwnd As Long, ByVal lpwndpl As WINDOWPLACEMENT) As Long
    Private Declare Function SetWindowPlacement Lib "user32" (ByVal hwnd As Long, ByVal lpwndpl As WINDOWPLACEMENT) As Long

#End Region

    ''' <summary>
    ''' The doubled quotes put quotation marks inside the value itself, so it reads "data_out.dat"
    ''' including the quotes.
    ''' </summary>
    Const OUTNAME As String = """data_out.dat"""
#Region "Script File"
    ''' <summary>
    ''' Script state, False and Nothing until set.
    ''' </summary>
    Dim RunScript As Boolean
    Dim DataFilePrinted As Boolean
    Dim ScriptFile As String

#End Region

#Region "Flags"
    Dim Sides As Integer

    Dim FixedDraw As Boolean
#End Region

#Region "Structs"
    ''' <summary>
    ''' Declared without bounds, so each array is Nothing until a ReDim or assignment gives it
    ''' elements.
    ''' </summary>
    Dim VerticesX() As Double
    Dim VerticesY() As Double
    ''' <summary>
    ''' Like every Double field these start at zero, so any extent worked out before they are
    ''' assigned comes out as zero width.
    ''' </summary>
    Dim MinX As Double
    Dim MinY As Double
    Dim MaxX As Double
    Dim MaxY As Double
    Dim ReSizeInd As Integer
#End Region
    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Dim allocated As Boolean
    ''' <summary>
    ''' IntPtr fields start as IntPtr.Zero, the same value Windows returns for "no window".
    ''' </summary>
    Dim hConsoleWindow As IntPtr
    Dim hOldParent As IntPtr
End Class
