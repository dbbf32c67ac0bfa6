''' <summary>
''' The commands of the menus, toolbars, buttons and windows, each checked by what the program
''' sends to the engine or shows.
''' </summary>
Public Class CommandTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each Fact, so every test runs Start and Settle
    ''' here before its first step.
    ''' </summary>
    Public Sub New()
        Start()
        Settle()
    End Sub

    ''' <summary>
    ''' The MouseEventArgs give one click at point (1, 1) with no wheel delta, passed to the
    ''' control's own OnMouseDown; the right button reaches the handlers that ask for input instead
    ''' of running the command.
    ''' </summary>
    Private Sub RightClick(ByVal windowName As String, ByVal buttonName As String)
        Raise(Find(windowName, buttonName), "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0))
    End Sub

    ''' <summary>
    ''' Same event as RightClick but with the left button, for the buttons that act on mouse down
    ''' rather than on Click.
    ''' </summary>
    Private Sub LeftClick(ByVal windowName As String, ByVal buttonName As String)
        Raise(Find(windowName, buttonName), "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
    End Sub

    <Fact>
    Public Sub CommandsGroups_ReportingItemsSendTheirCommands()
        ' Sent().Length is taken before any click, so the later Sends check starts from this count
        ' and the engine lines sent by Start do not count.
        Dim before As Integer = Sent().Length
        For Each item As String In {"Run Consistency Checks ""C""", "Report Count of Elements ""c""", "Information on Status ""i""", "Report Volumes ""v"""}
            ClickMenu("Commands Groups", "Reporting", item)
        Next
        ClickMenu("Commands Groups", "Surface Modification", "Vertex average ""V""")
        ClickMenu("Commands Groups", "Eigenvalue Analysis", "Eigenprobe 0")
        ' The four Reporting items and Vertex average send the letter shown in quotes in their
        ' text, and Eigenprobe 0 sends "eigenprobe 0", in the order they were clicked.
        Assert.True(Sends(before, "C", "c", "i", "v", "V", "eigenprobe 0"))
        Assert.True(Settle())
    End Sub

    <Fact>
    Public Sub GraphicsToolbarAndWindow_SendTheViewKeysInGraphicsMode()
        Dim before As Integer = Sent().Length
        ' The toolbar item is clicked through Run, as the other control accesses in these tests
        ' are, rather than directly from the test thread.
        Run(Sub() CType(Window("frmSEInterface").Controls.Find("tsGraphCommands", True)(0), ToolStrip).Items("tsbRotateLeft").PerformClick())
        ' The rotate button is expected to send "s" and then "q" after the mark.
        Assert.True(Sends(before, "s", "q"))
        ClickMenu("View", "ToolBars", "Graphics")
        Assert.True(WaitFor(Function() Showing("tbGraphics")))
        ' The mark is taken again so the zoom button's "s", "q" pair is checked on its own and the
        ' rotate button's pair cannot satisfy it.
        before = Sent().Length
        ClickButton("tbGraphics", "btnZoomIn")
        Assert.True(Sends(before, "s", "q"))
        Assert.True(Settle())
    End Sub

    <Fact>
    Public Sub MainButtons_SendTheirCommands()
        Dim before As Integer = Sent().Length
        LeftClick("frmSEInterface", "btnGo")
        LeftClick("frmSEInterface", "btnGoGo")
        ClickButton("frmSEInterface", "btnHessian")
        ClickButton("frmSEInterface", "btnEigenStudy")
        ClickButton("frmSEInterface", "btnSaddle")
        ClickButton("frmSEInterface", "btnPrintInfo")
        LeftClick("frmSEInterface", "btnVertexAveraging")
        LeftClick("frmSEInterface", "btnEquiangulation")
        ClickButton("frmSEInterface", "btnTogConjGrad")
        ClickButton("frmSEInterface", "btnTogConjGrad")
        LeftClick("frmSEInterface", "btnRefine")
        ' Expected order: Go gives g, GoGo gives go_vug, EigenStudy gives eigenprobe 0, PrintInfo
        ' gives i, VertexAveraging gives V, Equiangulation gives u, and each of the two
        ' conjugate-gradient toggle clicks gives U.
        Assert.True(Sends(before, "g", "go_vug", "hessian", "eigenprobe 0", "saddle", "i", "V", "u", "U", "U", "r"))
        ' M asks for the model type; Go 10's script is edited with a right click
        ClickButton("frmSEInterface", "btnModel")
        Answer("Model Type", "1")
        RightClick("frmSEInterface", "btnGoTen")
        Answer("Enter new command", "g 2")
        LeftClick("frmSEInterface", "btnGoTen")
        ClickButton("frmSEInterface", "btnTransformToggle")
        ' The mark from the start of the test is kept, so this check and the one below run over a
        ' span that already holds the commands checked above.
        Assert.True(Sends(before, "M 1", "g 2", "transforms on"))
        ' After one toggle click the button caption reads "Trans on"; the second click below is
        ' expected to send "transforms off".
        Assert.Equal("Trans on", Run(Function() Find("frmSEInterface", "btnTransformToggle").Text))
        ClickButton("frmSEInterface", "btnTransformExpr")
        ' The answer "a" comes back quoted in transform_expr "a".
        Answer("Input the view transfrom expression", "a")
        ClickButton("frmSEInterface", "btnTransformToggle")
        Assert.True(Sends(before, "transform_expr ""a""", "transforms off"))
        Assert.True(Settle())
    End Sub

    <Fact>
    Public Sub Histogram_ShowsBothHistograms()
        ClickButton("frmSEInterface", "btnHistogram")
        Assert.True(WaitFor(Function() Showing("Histogram")))
        Dim rows As String() = ListItems("Histogram", "ListBox1")
        ' The edge-length histogram must be the first row, while the facet-area one only has to be
        ' somewhere in the list.
        Assert.Equal("histogram(edge where not fixed, length)", rows(0))
        Assert.Contains("histogram(facet where not fixed, area)", rows)
    End Sub

    <Fact>
    Public Sub RefineRightClick_AsksTheThresholdFromTheEdgeHistogram()
        RightClick("frmSEInterface", "btnRefine")
        Answer("Threshold value of the length for edge refinement", "0.01")
        Dim before As Integer = Sent().Length
        ' The mark is taken between the two answers and both lines are still expected after it, so
        ' lr:=0.01 is only sent once the edge selection is answered.
        Answer("Edge selection", "1")
        Assert.True(Sends(before, "lr:=0.01", "refine edge where not fixed and length > lr"))
        Assert.True(Settle())
    End Sub

    <Fact>
    Public Sub ViewMenu_SendsHistogramsInfoAndParameterList()
        Dim before As Integer = Sent().Length
        For Each item As String In {"All Edges", "Not Fixed Edges", "Fixed Edges"}
            ClickMenu("View", "Histogram", "Edge Length", item)
        Next
        For Each item As String In {"All Facets", "Not Fixed Facets", "Fixed Facets"}
            ClickMenu("View", "Histogram", "Facet Area", item)
        Next
        ClickMenu("View", "Surface Info")
        ClickMenu("View", "Parameter List")
        ' Edges then facets, each as all, not fixed and fixed, in the order the menu items were
        ' clicked, followed by the Surface Info and Parameter List lines.
        Assert.True(Sends(before, "histogram(edge, length)", "histogram(edge where not fixed, length)", "histogram(edge where fixed, length)",
                          "histogram(facet, area)", "histogram(facet where not fixed, area)", "histogram(facet where fixed, area)",
                          "i; printf""Number of vertex not fixed: %d\n"",count(vertex where not fixed, id)", "v", "A"))
        Assert.True(Settle())
        ' Enable Text Output hides and shows the output text
        ClickMenu("View", "Enable Text Output")
        Assert.True(WaitFor(Function() Not Find("frmOutput", "txtOutput").Visible))
        ClickMenu("View", "Enable Text Output")
        Assert.True(WaitFor(Function() Find("frmOutput", "txtOutput").Visible))
    End Sub

    <Fact>
    Public Sub ParameterWindow_SelectEnterAndUpdate()
        ClickButton("frmParameters", "btnParUpdate")
        ' Settle lets the update finish so the list holds its variable rows before row 1 is read.
        Settle()
        Dim list As ListBox = CType(Find("frmParameters", "plist"), ListBox)
        ' row 1 is the first variable: " 1.   name   value"
        Dim name As String = Run(Function() list.Items(1).ToString.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)(1))
        Run(Sub() list.SelectedIndex = 1)
        Assert.Equal(name, Run(Function() Find("frmParameters", "txtName").Text))
        Dim before As Integer = Sent().Length
        Run(Sub() Find("frmParameters", "txtValue").Text = "2")
        ' Enter in the value box is what sends the assignment, here name:=2, followed by v and A.
        Raise(Find("frmParameters", "txtValue"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.True(Sends(before, name & ":=2", "v", "A"))
        ' The list is re-read until row 1 shows the new value, which is expected as " name  2.0"
        ' with a leading space and two spaces before 2.0.
        Assert.True(WaitFor(Function() list.Items.Count > 1 AndAlso list.Items(1).ToString.Contains(" " & name & "  2.0")))
    End Sub

    <Fact>
    Public Sub ToolsColors_SetFacetAndEdgeColors()
        Dim before As Integer = Sent().Length
        ClickMenu("Tools", "Set Facet Color", "Fixed Facets")
        Answer("Fixed Facet Color", "4")
        ClickMenu("Tools", "Set Edge Color", "Single Edge")
        Answer("Edge Number", "1")
        Answer("Single Edge Color", "14")
        ' The expected facet line keeps its trailing space; the single-edge answers 1 and 14 give
        ' edge[ 1 ] with spaces inside the brackets.
        Assert.True(Sends(before, "set facet color 4 where fixed ", "set edge[ 1 ] color 14"))
        Assert.True(Settle())
    End Sub

    <Fact>
    Public Sub GeneralCommands_BondPerturbationAndInfo()
        ClickButton("frmCommands", "btnBond")
        Assert.True(WaitFor(Function() Showing("Properties")))
        ' Bond = rho g L^2 / sigma
        Run(Sub()
                Find("Properties", "tbDensity").Text = "1000"
                Find("Properties", "tbGravity").Text = "10"
                Find("Properties", "tbLength").Text = "0.01"
                Find("Properties", "tbSurfaceTension").Text = "0.05"
            End Sub)
        ' Worked value: 1000 × 10 × 0.01² / 0.05 = 1 / 0.05 = 20.
        Assert.Equal("20", Run(Function() Find("Properties", "tbBond").Text))
        ' A lone minus sign, as typed on the way to a negative value, keeps the last density.
        Run(Sub() Find("Properties", "tbDensity").Text = "-")
        Assert.Equal("20", Run(Function() Find("Properties", "tbBond").Text))
        Run(Sub() Find("Properties", "tbDensity").Text = "1000")
        Dim before As Integer = Sent().Length
        ClickButton("Properties", "btnPropertyOK")
        ' OK sends the shown value with a space after ":=", as "Bond:= 20".
        Assert.True(Sends(before, "Bond:= 20"))
        ClickButton("frmCommands", "btnJiggling")
        Answer("Magnitude of perturbation about x", "0.01")
        Answer("Magnitude of perturbation about y", "0")
        Answer("Magnitude of perturbation about z", "0")
        ClickButton("frmCommands", "btnShowInfo")
        ' Each axis gives "set vertex where not fixed a a+(m)*a" with its own magnitude; only the
        ' x and z lines are listed here, with the y line left out.
        Assert.True(Sends(before, "set vertex where not fixed x x+(0.01)*x", "set vertex where not fixed z z+(0)*z", "i; printf""Number of vertex not fixed: %d\n"",count(vertex where not fixed, id)"))
        Assert.True(Settle())
    End Sub

    <Fact>
    Public Sub SolveDialogs_GridResolutionSetupSettingsPerturbationHessian()
        ClickMenu("Solve", "Grid Resolution Setup")
        Assert.True(WaitFor(Function() Window("Grid Resolution Setup") IsNot Nothing))
        ' The vertex number box starts at 256 when the dialog opens.
        Assert.Equal("256", Run(Function() Find("Grid Resolution Setup", "tbVertNum").Text))
        Dim before As Integer = Sent().Length
        ClickButton("Grid Resolution Setup", "btnOK")
        ' OK with neither option checked raises a message containing "Please check one option",
        ' which Acknowledge returns and closes.
        Assert.Contains("Please check one option", Acknowledge())
        Run(Sub()
                CType(Find("Grid Resolution Setup", "cbVertNum"), CheckBox).Checked = True
                CType(Find("Grid Resolution Setup", "cbMaxLen"), CheckBox).Checked = True
                Find("Grid Resolution Setup", "tbMaxLen").Text = "0.3"
            End Sub)
        ' the two options exclude each other
        Assert.False(Run(Function() CType(Find("Grid Resolution Setup", "cbVertNum"), CheckBox).Checked))
        ClickButton("Grid Resolution Setup", "btnOK")
        Assert.True(Sends(before, "resolution_idx := 2", "lr_max := 0.3"))
        ClickMenu("Solve", "Convergence Run Settings")
        Assert.True(WaitFor(Function() Window("Convergence Run Settings") IsNot Nothing))
        Run(Sub()
                CType(Find("Convergence Run Settings", "cbConstrAdjNo"), CheckBox).Checked = True
                CType(Find("Convergence Run Settings", "cbHessianYes"), CheckBox).Checked = True
                CType(Find("Convergence Run Settings", "cbVertFixNo"), CheckBox).Checked = True
            End Sub)
        ClickButton("Convergence Run Settings", "btnSolveSettingOK")
        ClickMenu("Solve", "Perturbation")
        Answer("Magnitude of perturbation about x", "0")
        Answer("Magnitude of perturbation about y", "0.02")
        Answer("Magnitude of perturbation about z", "0")
        ClickMenu("Solve", "Hessian Analysis")
        ' The No boxes give 0 and the Yes box gives 1; the expected strings keep each line's own
        ' spacing, including the trailing spaces.
        Assert.True(Sends(before, "constr_adj_idx := 0 ", "hessian_idx    := 1  ", "vert_fix_idx := 0 ", "set vertex where not fixed y y+(0.02)*y", "hessian"))
        Assert.True(Settle())
    End Sub

    <Fact>
    Public Sub Postprocessing_ExportsGeometryAndImage()
        Dim folder As String = IO.Path.Combine(Environment.CurrentDirectory, "communication", "tests")
        IO.Directory.CreateDirectory(folder)
        Dim files As String() = {"surface.ver", "surface.edg", "surface.fac", "surface.eps"}
        For Each f As String In files
            ' Old exports are deleted first so the existence wait below can only pass on files
            ' written by this run.
            IO.File.Delete(IO.Path.Combine(folder, f))
        Next
        ClickMenu("Postprocessing", "Export geometry...", "Vertex File")
        Answer("Save As", IO.Path.Combine(folder, files(0)), "Save")
        ' The vertex, edge and facet exports each ask for a save path and then an export type; the
        ' .eps export asks only for the path.
        Answer("Type of vertex exported", "0")
        ClickMenu("Postprocessing", "Export geometry...", "Edge File")
        Answer("Save As", IO.Path.Combine(folder, files(1)), "Save")
        Answer("Type of edge exported", "0")
        ClickMenu("Postprocessing", "Export geometry...", "Facet File")
        Answer("Save As", IO.Path.Combine(folder, files(2)), "Save")
        Answer("Type of facet exported", "0")
        ClickMenu("Postprocessing", "Export geometry...", "Export image as .eps file...")
        Answer("Save As", IO.Path.Combine(folder, files(3)), "Save")
        Assert.True(WaitFor(Function() files.All(Function(f) IO.File.Exists(IO.Path.Combine(folder, f)))))
        Settle()
        ' one row a vertex: id and three coordinates
        Assert.Equal(4, IO.File.ReadAllLines(IO.Path.Combine(folder, files(0)))(0).Split(ChrW(9)).Length)
        Dim before As Integer = Sent().Length
        ClickMenu("Postprocessing", "Geom Print")
        Assert.True(Sends(before, "printf ""dx: %11.6f  dy: %11.6f  dz: %11.6f\n"", delta_x, delta_y, delta_z"))
        ' The printf result reaches the output text, found as a line starting with "dx: ".
        Assert.True(WaitFor(Function() OutputLines().Any(Function(l) l.StartsWith("dx: "))))
        ' A cancelled file sends no export, whatever type is answered.
        ClickMenu("Postprocessing", "Export geometry...", "Facet File")
        Answer("Save As", Nothing, "Cancel")
        ' The type prompt may not appear after a cancel, so it is only waited for briefly and
        ' answered if shown.
        If WaitFor(Function() Window("Type of facet exported") IsNot Nothing, 3) Then Answer("Type of facet exported", "0")
        Assert.True(Settle())
        ' The check is that no sent line reads >>> followed by an empty quoted string, which an
        ' export with no file name would give.
        Assert.DoesNotContain(">>> """"", Sent())
    End Sub

    <Fact>
    Public Sub DataBaseOpenFile_LoadsAFileOfTheFolder()
        ClickMenu("DataBase", "Open File")
        Assert.True(WaitFor(Function() Window("DataBase") IsNot Nothing))
        ' Setting the root path fills lstFiles with the folder's .fe files; the .cmd file in the
        ' same folder is left out.
        Run(Sub() Find("DataBase", "tbRootPath").Text = IO.Path.Combine(Environment.CurrentDirectory, "fe"))
        Dim list As ListBox = CType(Find("DataBase", "lstFiles"), ListBox)
        Dim names As String() = ListItems("DataBase", "lstFiles")
        Assert.Contains("cube.fe", names)
        Assert.Contains("FullSquareCylinder.fe", names)
        Assert.DoesNotContain("gen_com.cmd", names)
        Run(Sub() list.SelectedItem = "cube.fe")
        Dim before As Integer = Sent().Length
        ClickButton("DataBase", "btnOpen")
        ' The load path is built from the current directory with forward slashes and wrapped in
        ' quotes.
        Assert.True(Sends(before, "load """ & Environment.CurrentDirectory & "/fe/cube.fe"""))
        Assert.True(Settle())
    End Sub

    <Fact>
    Public Sub Help_GeneralHelpAndAbout()
        Dim before As Integer = Sent().Length
        ' The menu item text itself contains the quoted letters, and clicking it sends lowercase
        ' h.
        ClickMenu("Help", "General Help ""H"", ""h""")
        Assert.True(Sends(before, "h"))
        Assert.True(Settle())
        ClickMenu("Help", "About Surface Evolver")
        Assert.True(WaitFor(Function() Window("About Surface Evolver") IsNot Nothing))
        ' The About window is closed through Run so it does not stay open for the next test.
        Run(Sub() Window("About Surface Evolver").Close())
        ' The manual Help -> Evolver HTML Documentation opens is in the install folder.
        Assert.True(IO.File.Exists("doc/evolver.htm"))
    End Sub

End Class
