Imports System.IO

''' <summary>
''' The File menu's jobs, the toolbar's open and save, and the undo ring.
''' </summary>
Public Class FileTests

    Private ReadOnly Folder As String

    Public Sub New()
        Start()
        Folder = Path.Combine(Environment.CurrentDirectory, "communication", "tests")
        Directory.CreateDirectory(Folder)
    End Sub

    <Fact>
    Public Sub LoadFile_ReadsParametersLoadsAndRefusesOtherTypes()
        Dim tank As String = Path.Combine(Environment.CurrentDirectory, "fe", "FullSquareCylinder.fe")
        ClickMenu("File", "Load File (.fe, .dmp)...")
        Answer("Load Data File", tank, "Open")
        Assert.True(WaitFor(Function() Sent().Contains("load """ & tank & """")))
        Assert.Equal("Fluid Interface Tool [" & tank & "]", Run(Function() Window("frmSEInterface").Text))
        Assert.Equal(Path.GetDirectoryName(tank), File.ReadAllLines("communication/history/Last_fe.txt")(0))
        ' Solve -> Property shows the file's first four PARAMETERs
        ClickMenu("Solve", "Property")
        Assert.True(WaitFor(Function() Window("Property") IsNot Nothing))
        Assert.Equal({"lx", "1", "volfrac", "0.5"}, Run(Function() {Find("Property", "labProperty1").Text, Find("Property", "tbProperty1").Text, Find("Property", "labProperty4").Text, Find("Property", "tbProperty4").Text}))
        Run(Sub() Find("Property", "tbProperty1").Text = "1.5")
        ClickButton("Property", "btnPropertyOK")
        Assert.True(WaitFor(Function() Sent().Contains("lx:=1.5")))
        ' the toolbar's save, then the dump loaded again
        Dim dump As String = Path.Combine(Folder, "tank.dmp")
        File.Delete(dump)
        Dim toolbar As ToolStrip = Run(Function() CType(Window("frmSEInterface").Controls.Find("tsGeneralCommands", True)(0), ToolStrip))
        Post(Sub() toolbar.Items("tsbFileDump").PerformClick())
        Answer("Save As", dump, "Save")
        Settle()
        Assert.True(File.Exists(dump))
        ClickMenu("File", "Load File (.fe, .dmp)...")
        Answer("Load Data File", dump, "Open")
        Assert.True(WaitFor(Function() Sent().Contains("load """ & dump & """")))
        ClickMenu("File", "Load File (.fe, .dmp)...")
        Answer("Load Data File", Path.Combine(Environment.CurrentDirectory, "fe", "gen_com.cmd"), "Open")
        Assert.Contains("Invalid", Acknowledge())
    End Sub

    <Fact>
    Public Sub SaveAsDmp_WritesTheDump()
        Dim dump As String = Path.Combine(Folder, "saved.dmp")
        File.Delete(dump)
        ClickMenu("File", "Save as .dmp file...")
        Answer("Save As", dump, "Save")
        Assert.True(WaitFor(Function() File.Exists(dump)))
    End Sub

    <Fact>
    Public Sub SetDirectory_ChangesTheEnginesFolder()
        Dim before As Integer = Sent().Length
        ClickMenu("File", "Set Directory...")
        ' OK once the dialog has filled its folder tree
        Assert.True(WaitFor(Function() Window("Browse For Folder") IsNot Nothing AndAlso AllControls(Window("Browse For Folder")).OfType(Of TreeView).Any(Function(t) t.Nodes.Count > 0)))
        Answer("Browse For Folder", Nothing, "OK")
        ' the folder the dialog shows: the install folder, or the last data file's
        Assert.True(WaitFor(Function() Sent().Substring(before).Split(ChrW(10)).Any(Function(l) l.StartsWith("chdir """ & IO.Path.GetPathRoot(Environment.CurrentDirectory)))))
        Assert.True(Settle())
    End Sub

    <Fact>
    Public Sub ReadCmdFile_ReadsItIntoTheEngine()
        File.WriteAllText(Path.Combine(Folder, "probe.cmd"), "probe_cmd := 17" & vbLf)
        ClickMenu("File", "Read .cmd File...")
        Answer("Read CMD File", Path.Combine(Folder, "probe.cmd"), "Open")
        Assert.True(WaitFor(Function() Sent().Contains("probe.cmd")))
        TypeCommand("print probe_cmd*2")
        Assert.True(WaitFor(Function() OutputLines().Contains("34")))
    End Sub

    <Fact>
    Public Sub LoadCommandsAndLoadHist_ReplayACommandLogWithoutItsDumps()
        ' A session's command log: the data file first, then commands and their undo dumps.
        Dim log As String = Path.Combine(Folder, "log.txt")
        Dim cube As String = Environment.CurrentDirectory & "/fe/cube.fe"
        File.WriteAllLines(log, {cube, "replay_a := 3", "dump """ & Environment.CurrentDirectory & "/communication/history/Temp_Dump_file499.dmp""", "replay_b := replay_a + 4"})
        ClickMenu("File", "Load Commands")
        Answer("Load Evolver Commands", log, "Open")
        Assert.True(WaitFor(Function() Sent().Contains("replay_b := replay_a + 4")))
        TypeCommand("print replay_b")
        Assert.True(WaitFor(Function() OutputLines().Contains("7")))
        Assert.DoesNotContain("Temp_Dump_file499.dmp", Sent())
        ' the main window's "load Hist" button does the same
        File.WriteAllLines(log, {cube, "replay_c := 5"})
        ClickButton("frmSEInterface", "tbBatch")
        Answer("Load Evolver Commands", log, "Open")
        Assert.True(WaitFor(Function() Sent().Contains("replay_c := 5")))
        TypeCommand("print replay_c*3")
        Assert.True(WaitFor(Function() OutputLines().Contains("15")))
    End Sub

    <Fact>
    Public Sub ImportEps_MakesAndLoadsADataFileFromTheLayerPolygon()
        ' The extension is the text after the last dot.
        Dim eps As String = Path.Combine(Folder, "outline.v2.eps")
        ' The layer's marker line holds 47 characters of header, then the first point.
        File.WriteAllLines(eps, {"%!PS-Adobe-3.0 EPSF-3.0", "(0) ACADLayer".PadRight(47) & "0 0 m", "4 0 l", "4 2 l", "0 2 l", "showpage"})
        ClickMenu("File", "Import .eps File...")
        Answer("Load PS/EPS File", eps, "Open")
        Dim dataFile As String = Path.Combine(Folder, "outline.fe")
        Assert.True(WaitFor(Function() File.Exists(dataFile)))
        ' the polygon scaled to a shortest edge of 1: x from 0 to 2, y from 0 to 1
        Dim text As String = File.ReadAllText(dataFile)
        Assert.Contains("formula: (x-0)*(x-2)", text)
        Assert.Contains("formula: (y-0)*(y-1)", text)
        TypeCommand("i")
        Assert.True(WaitFor(Function() OutputLines().Any(Function(l) l.StartsWith("Datafile: ") And l.EndsWith("outline.fe"))))
        ClickMenu("File", "Import .eps File...")
        Answer("Load PS/EPS File", dataFile, "Open")
        Assert.Contains("Invalid", Acknowledge())
    End Sub

    ''' <summary>
    ''' The dump slot loaded last, and the slot of the dump that followed command.
    ''' </summary>
    Private Function Slot(Optional ByVal command As String = Nothing) As String
        Dim lines As String() = Sent().Split(ChrW(10))
        Dim line As String = If(command Is Nothing, lines.Last(Function(l) l.StartsWith("load ")), lines(Array.IndexOf(lines, command) + 1))
        Return line.Substring(line.IndexOf("Temp_Dump_file"))
    End Function

    <Fact>
    Public Sub UndoRedoAndFirst_LoadTheDumpRing()
        TypeCommand("undo_probe := 1")
        TypeCommand("undo_probe := 2")
        Settle()
        Dim toolbar As ToolStrip = Run(Function() CType(Window("frmSEInterface").Controls.Find("tsGeneralCommands", True)(0), ToolStrip))
        ' Each command is followed by a dump: undo steps back over the settle's to := 2's, then := 1's.
        Run(Sub() toolbar.Items("tsbUndo").PerformClick())
        Assert.Equal(Slot("undo_probe := 2"), Slot())
        Run(Sub() toolbar.Items("tsbUndo").PerformClick())
        Assert.Equal(Slot("undo_probe := 1"), Slot())
        Run(Sub() toolbar.Items("tsbRedo").PerformClick())
        Assert.Equal(Slot("undo_probe := 2"), Slot())
        ' First: the session's first dump, the surface as it began
        Run(Sub() toolbar.Items("tsbFirst").PerformClick())
        Dim firstDump As String = Sent().Split(ChrW(10)).First(Function(l) l.StartsWith("dump "))
        Assert.Equal(firstDump.Substring(firstDump.IndexOf("Temp_Dump_file")), Slot())
    End Sub

End Class
