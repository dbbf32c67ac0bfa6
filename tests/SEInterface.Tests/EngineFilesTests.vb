''' <summary>
''' The jobs that run through the engine's files fe/gen_com_sup.cmd, fe/gen_com.cmd,
''' fe/FullSquareCylinder.fe and fe/topo_change.cmd.
''' </summary>
Public Class EngineFilesTests

    ''' <summary>
    ''' Start returns at once when the main window already exists, so every test class shares one
    ''' program and one engine session, and each test sees whatever state earlier tests left behind.
    ''' </summary>
    Public Sub New()
        Start()
    End Sub

    ''' <summary>
    ''' Prebuilt Set -> Rectangular Cylinder with a fill ratio: the tank's liquid takes that share
    ''' of the tank (0.1 * 2 * 2 * 2).
    ''' </summary>
    Private Sub LoadTank(Optional ByVal topologyChange As Boolean = False)
        ClickMenu("Prebuilt Set", "Rectangular Cylinder")
        ' ClickMenu posts the click without waiting, so the form has to be polled for before its
        ' controls can be set.
        Assert.True(WaitFor(Function() Window("frmPrebuiltSqrCyl") IsNot Nothing))
        ' The form belongs to the program's UI thread, so its text box and check box are set there
        ' through Run.
        Run(Sub()
                CType(Find("frmPrebuiltSqrCyl", "tbFillRat"), TextBox).Text = "0.1"
                ' The topologyChange argument picks which of the two check boxes is ticked; by
                ' default the tank loads with cbNoTopo.
                CType(Find("frmPrebuiltSqrCyl", If(topologyChange, "cbTopo", "cbNoTopo")), CheckBox).Checked = True
            End Sub)
        ClickButton("frmPrebuiltSqrCyl", "btnLoad")
        ' Settle waits for a printed marker, so the load's commands have finished before any test
        ' reads values.
        Settle()
    End Sub

    ''' <summary>
    ''' What the engine prints for expression now.
    ''' </summary>
    Private Shared PrintCount As Integer

    ''' <summary>
    ''' Each call tags its printf with a fresh counter, so the third call prints "value_3 0.8" and
    ''' returns "0.8". A print of the same expression from an earlier call can never be mistaken for
    ''' this one, and the Shared counter keeps tags unique across test instances.
    ''' </summary>
    Private Function Printed(ByVal expression As String) As String
        PrintCount += 1
        Dim tag As String = "value_" & PrintCount & " "
        TypeCommand("printf """ & tag & "%g\n"", " & expression)
        Settle()
        ' Settle guarantees the tagged line has been printed; if it is missing, Last throws and
        ' the test fails.
        Return EngineLines().Last(Function(l) l.StartsWith(tag)).Substring(tag.Length)
    End Function

    Private Function EngineLines() As String()
        ' The engine's out file is split on line feeds and trimmed, so carriage returns and
        ' padding don't spoil the StartsWith checks.
        Return EngineOutput().Split(ChrW(10)).Select(Function(l) l.Trim()).ToArray()
    End Function

    <Fact>
    Public Sub RectangularCylinder_LoadsTheTankWithTheFillRatio()
        LoadTank()
        Assert.Equal("0.8", Printed("body[1].target"))
        ' Assert.Equal rounds both values to one decimal place, so any volume from 0.75 up to just
        ' under 0.85 passes.
        Assert.Equal(0.8, CDbl(Printed("body[1].volume")), 1)
        Assert.Equal("0", Printed("topo_change_1_test_ind"))
        TypeCommand("error := 1")
        ClickButton("frmCommands", "btnSetError")
        Answer("Computation Error", "1")
        Dim energy As Double = CDbl(Printed("total_energy"))
        ' The expected error is 10^(floor(log10|energy|) - 6): an energy of 3.2 gives 1e-6, and
        ' 250 gives 1e-4. It is compared to 12 decimal places.
        Assert.Equal(Math.Pow(10, -6 + Math.Floor(Math.Log10(Math.Abs(energy)))), CDbl(Printed("error")), 12)
    End Sub

    <Fact>
    Public Sub GridResolution_SetsVertexNumber()
        ClickButton("frmCommands", "btnResolution")
        ' Answer waits for each title and pauses afterwards, so the second dialog is found and
        ' answered after the first.
        Answer("Grid Resolution", "1")
        Answer("Grid Resolution (vertex number)", "300")
        Assert.Equal("1", Printed("resolution_idx"))
        Assert.Equal("300", Printed("vertex_number"))
    End Sub

    <Fact>
    Public Sub Run_ConvergesTheSurface()
        ClickButton("frmCommands", "cmdFirstRun")
        Answer("Select Purpose of Computation", "2")
        ' Converging takes longer than WaitFor's default 30 seconds, so the wait is 60.
        Assert.True(WaitFor(Function() EngineLines().Any(Function(l) l.StartsWith("Converged: total_energy")), 60))
    End Sub

    <Fact>
    Public Sub WallRefine_RefinesTheTankOutline()
        LoadTank()
        ClickButton("frmCommands", "btnWallRefine")
        Answer("Tank Wall Refinement", "1")
        Answer("Refine Tank Wall by Vertex Number)", "40")
        ' The count after the colon of "Fixed vertices: N" is parsed; only at least 40 is
        ' required, not exactly 40.
        Assert.True(WaitFor(Function() EngineLines().Any(Function(l) l.StartsWith("Fixed vertices:") AndAlso CInt(l.Split(":"c)(1)) >= 40)))
    End Sub

    <Fact>
    Public Sub FixedSurfaceRefinement_RefinesLongFixedEdges()
        LoadTank()
        ClickMenu("Mesh", "Fixed Surface Refinement")
        Answer("Tank Wall Refinement", "2")
        Answer("Refine Tank Wall by Edge Length", "0.6")
        Assert.True(WaitFor(Function() EngineLines().Any(Function(l) l.StartsWith("Fixed vertices:"))))
        ' Refining by an edge length of 0.6 must leave no fixed edge longer than 0.6.
        Assert.InRange(CDbl(Printed("max(edge where fixed, length)")), 0.1, 0.6)
    End Sub

    <Fact>
    Public Sub BondSweep_StepsBondToTheFinalValue()
        LoadTank()
        TypeCommand("bond_inc := 1")
        TypeCommand("bond_fin := 2")
        ClickButton("frmCommands", "btnBondSweep")
        ' bond_inc and bond_fin are typed before the button, so the sweep steps from its start by
        ' 1 up to 2; the confirming message box is answered Yes.
        Acknowledge("Yes")
        Assert.True(WaitFor(Function() EngineLines().Any(Function(l) l.StartsWith("Bond = 2.000000")), 120))
        Assert.Equal("2", Printed("bond_value"))
    End Sub

    <Fact>
    Public Sub ParameterIncrementRun_StepsPhi()
        LoadTank()
        TypeCommand("converg_idx := 3")
        ClickMenu("Solve", "Go", "Parameter Increment Run")
        Assert.True(WaitFor(Function() Window("Parameter Increment Run") IsNot Nothing))
        Run(Sub()
                CType(Find("Parameter Increment Run", "cbPhi"), CheckBox).Checked = True
                CType(Find("Parameter Increment Run", "tbParInc"), TextBox).Text = "15"
                CType(Find("Parameter Increment Run", "tbParFin"), TextBox).Text = "30"
            End Sub)
        ClickButton("Parameter Increment Run", "btnSweepOK")
        Assert.True(WaitFor(Function() EngineLines().Any(Function(l) l.StartsWith("phi = 30.000000")), 120))
    End Sub

    <Fact>
    Public Sub AspectRatio_KeepingTheVolumeComputesTheFillRatio()
        TypeCommand("set body[1].target pi*(4/3+1)/2")
        TypeCommand("lambda := 1")
        ' Raise calls the button's protected OnMouseClick on the UI thread without waiting, as a
        ' mouse click would.
        Raise(Find("frmCommands", "btnAspectRatio"), "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
        Answer("Tank Aspect Ratio", "2")
        Answer("How do you want to change the volume?", "v")
        ' eta = 1 - target/(pi*(4/3+lambda)) = 1 - (7/6)/(10/3)
        Assert.True(WaitFor(Function() EngineLines().Any(Function(l) l.StartsWith("lambda = 2.000000  eta = 0.650000"))))
    End Sub

    <Fact>
    Public Sub FillRatio_SetsTheTargetVolume()
        TypeCommand("lambda := 1")
        Raise(Find("frmCommands", "btnFillRatio"), "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
        Answer("Tank Fill Ratio", "0.25")
        ' With lambda 1, the expected target is 0.75*pi*(7/3), about 5.4978, compared to four
        ' decimal places.
        Assert.Equal(0.75 * Math.PI * (4 / 3 + 1), CDbl(Printed("body[1].target")), 4)
    End Sub

    <Fact>
    Public Sub GDirection_SetsPhi()
        ClickButton("frmCommands", "btnGravityDir")
        Answer("G Orientation", "30")
        Assert.Equal("30", Printed("phi"))
        ' The G Orientation answer must also leave frmGDirection out of view.
        Assert.False(Run(Function() Window("frmGDirection").Visible))
    End Sub

    <Fact>
    Public Sub SetErrorAndAccuracy_SetTheError()
        ' The cube is loaded with the gen_com*.cmd commands autoloaded, so the program's set_error
        ' command exists.
        LoadWithCommands("fe/cube.fe")
        ClickButton("frmCommands", "btnSetError")
        Answer("Computation Error", "0")
        ' Answering 0 brings up a second Computation Error dialog that takes the explicit value.
        Answer("Computation Error", "0.0001")
        Assert.Equal("0.0001", Printed("error"))
        ClickMenu("Solve", "Accuracy")
        Answer("Computation Error", "1")
        ' set_error: six decades below the energy's magnitude
        Dim energy As Double = CDbl(Printed("total_energy"))
        Assert.Equal(Math.Pow(10, -6 + Math.Floor(Math.Log10(Math.Abs(energy)))), CDbl(Printed("error")), 12)
    End Sub

    <Fact>
    Public Sub ConvergenceRun_ConvergesAndMarksItDone()
        TypeCommand("converg_idx := 2")
        ClickMenu("Solve", "Go", "Convergence Run")
        Assert.True(WaitFor(Function() EngineLines().Any(Function(l) l.StartsWith("Converged: total_energy")), 60))
        ' A convergence run that starts at converg_idx 2 must leave it at 3.
        Assert.Equal("3", Printed("converg_idx"))
    End Sub

    <Fact>
    Public Sub TopologyChange_RunsTheCleanUp()
        LoadTank(topologyChange:=True)
        ClickMenu("Solve", "Topology Change")
        Assert.True(WaitFor(Function() EngineLines().Any(Function(l) l.StartsWith("Topology change:"))))
        Assert.Contains("Vertices popped:", EngineOutput())
    End Sub

    <Fact>
    Public Sub GeomPrint_ShowsInTheScriptOutputWindow()
        ClickButton("frmCommands", "btngeomprint")
        ' The window opens without blocking the test, so its visibility is polled before its list
        ' box is read.
        Assert.True(WaitFor(Function() Showing("Script Output")))
        Dim rows As String() = ListItems("Script Output", "ListBox1")
        Assert.StartsWith("dx:", rows(0))
        Assert.StartsWith("lambda:", rows(1))
    End Sub

End Class
