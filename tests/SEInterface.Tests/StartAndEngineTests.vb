Imports System.IO

Public Class StartAndEngineTests

    Public Sub New()
        ' Start runs once per test process, so these tests share the program and engine session
        ' with the other test classes.
        Start()
    End Sub

    <Fact>
    Public Sub Start_CreatesSessionFilesLoadsCubeAndShowsVolumeAndParameters()
        ' StartOutput and StartParameters were captured by Start itself, so these checks hold even
        ' when other tests ran first.
        Assert.Contains("Enter command:", StartOutput)
        ' The oldest session file of this run names the out and br files of the engine the program
        ' started with.
        Dim session As String = Path.GetFileName(Sessions().First())
        Assert.True(File.Exists("communication/out/" & session) And File.Exists("communication/br/" & session))
        ' The first line sent to that engine is the data file it loaded.
        Assert.EndsWith("fe/cube.fe", File.ReadLines("communication/in/" & session).First())
        ' The first row is the body's target and actual volume, then the variables.
        Assert.Matches("^\s*1\s+1\s+1\s", StartParameters(0))
        Assert.Contains(StartParameters, Function(r) r.Contains("cube_volume"))
        ' Closing a window hides it, and it can be shown again.
        Dim windows As Form() = {Window("frmOutput"), Window("frmTotalEnergy"), Window("frmParameters"), Window("frmCommands")}
        For Each w As Form In windows
            Run(Sub() w.Close())
        Next
        ' The same Form objects are kept and shown again, so later tests still find every window.
        Assert.True(WaitFor(Function() windows.All(Function(w) Not w.Visible), 5))
        For Each w As Form In windows
            Run(Sub() w.Show())
        Next
    End Sub

    <Fact>
    Public Sub TypedCommand_RunsIsRecordedRecalledAndRerun()
        TypeCommand("print 6*7")
        Assert.True(WaitFor(Function() OutputLines().Contains("42")))
        Dim history As ListBox = CType(Find("frmOutput", "lstCommandHistory"), ListBox)
        Assert.Contains("print 6*7", ListItems("frmOutput", "lstCommandHistory"))
        Dim box As Control = Find("frmOutput", "txtUserInput")
        ' The newest entry is the undo dump that follows the command.
        Raise(box, "OnKeyDown", New KeyEventArgs(Keys.Up))
        Raise(box, "OnKeyDown", New KeyEventArgs(Keys.Up))
        ' The first Up recalls the dump that followed the command, and the second recalls the
        ' command itself.
        Assert.True(WaitFor(Function() box.Text = "print 6*7"))
        Run(Sub() box.Text = "")
        Run(Sub() history.SelectedIndex = history.Items.IndexOf("print 6*7"))
        Raise(history, "OnDoubleClick", EventArgs.Empty)
        ' Double-clicking the selected history row runs it again, so "42" must now appear at least
        ' twice.
        Assert.True(WaitFor(Function() OutputLines().Count(Function(l) l = "42") >= 2))
    End Sub

    <Fact>
    Public Sub Energy_LinesUpdateTheTotalEnergyWindow()
        ' Settling first keeps the iteration count from still changing because of earlier
        ' commands.
        Settle()
        Dim before As Integer = Iterations()
        TypeCommand("g 5")
        Assert.True(WaitFor(Function() Iterations() = before + 5))
        Dim last As String = OutputLines().Last(Function(l) l.Contains("energy:"))
        ' The number is the text after "energy:" up to the next space; its ToString must match how
        ' the window writes it.
        Dim energy As Double = CDbl(last.Split(New String() {"energy:"}, StringSplitOptions.None)(1).Trim().Split(" "c)(0))
        Assert.StartsWith("Total Energy: " & energy.ToString, ListItems("frmTotalEnergy", "total_energy_text")(0))
        ClickMenu("Help", "About Total Energy")
        Assert.Contains("Estimated  Progress%", Acknowledge())
        ' A line that ends with the label holds no energy; the next ones are still counted.
        TypeCommand("print ""energy:""")
        Assert.True(Settle())
        TypeCommand("g 1")
        Assert.True(WaitFor(Function() Iterations() = before + 6))
    End Sub

    Private Function Iterations() As Integer
        Dim rows As String() = ListItems("frmTotalEnergy", "total_energy_text")
        ' Fewer than two rows means no iterations have been counted yet.
        If rows.Length < 2 Then Return 0
        ' The count is the text after the first colon of the second row, up to a space: a row "x:
        ' 12 y" gives 12.
        Return CInt(rows(1).Split(":"c)(1).Trim().Split(" "c)(0))
    End Function

    <Fact>
    Public Sub QuitThenRestart_EndsTheEngineAndStartsANewSession()
        ' Processes are counted relative to this starting number, so other evolver processes on
        ' the machine don't matter.
        Dim engines As Integer = RunningEngines()
        ClickMenu("File", "Quit Evolver")
        Assert.True(WaitFor(Function() Output().Contains("terminated")))
        Assert.True(WaitFor(Function() RunningEngines() = engines - 1, 20))
        ' The interrupt delay set now is the new engine's -X
        ClickMenu("File", "Change Interrupt Delay")
        Answer("Change Interrupt Delay", "0")
        ClickMenu("File", "Restart Evolver")
        Assert.True(WaitFor(Function() RunningEngines() = engines, 20))
        ' The restarted session prints its own prompt in the output window.
        Assert.True(WaitFor(Function() Output().Contains("Graphics command:")))
        Assert.Contains(" -X=0 ", StandInArguments())
        ClickMenu("File", "Change Interrupt Delay")
        Answer("Change Interrupt Delay", "1")
        ClickMenu("File", "Quit Evolver")
        Assert.True(WaitFor(Function() RunningEngines() = engines - 1, 20))
        ClickMenu("File", "Restart Evolver")
        Assert.True(WaitFor(Function() StandInArguments().Contains(" -X=1 ")))
        ' The new session has no surface until one is loaded.
        LoadWithCommands("fe/cube.fe")
    End Sub

    ''' <summary>
    ''' The command line of the stand-in running the newest session.
    ''' </summary>
    Private Function StandInArguments() As String
        Dim session As String = Path.GetFileName(Sessions().Last())
        For Each d As String In Directory.GetDirectories("/proc")
            Try
                ' Arguments in /proc/<pid>/cmdline are separated by NUL characters; spaces make "
                ' -X=0 " matchable.
                Dim line As String = File.ReadAllText(d & "/cmdline").Replace(ChrW(0), " ")
                ' The process is recognised by its -F argument, the newest session's file name.
                If line.Contains("levolver.exe -F=" & session) Then Return line
            Catch ex As Exception
            End Try
        Next
        ' An empty string is returned when no process matches, so Contains checks fail rather than
        ' throw.
        Return ""
    End Function

    ''' <summary>
    ''' The evolver processes alive (not zombies), from /proc.
    ''' </summary>
    Private Function RunningEngines() As Integer
        Return Directory.GetDirectories("/proc").Count(Function(d)
                                                            Try
                                                                ' Entries with no readable stat file, including
                                                                ' processes that end mid-read, throw and are counted
                                                                ' as False.
                                                                Dim stat As String = File.ReadAllText(d & "/stat")
                                                                ' In stat, the name in parentheses is followed by a
                                                                ' state letter; state Z marks a zombie.
                                                                Return stat.Contains("(evolver) ") And Not stat.Contains("(evolver) Z")
                                                            Catch ex As Exception
                                                                Return False
                                                            End Try
                                                        End Function)
    End Function

    <Fact>
    Public Sub Interrupt_StopsARunningCommand()
        ' A refined cube keeps each iteration slow enough for the windows to follow.
        TypeCommand("r 3")
        ' Settling lets the refinement finish before the long run starts.
        Settle()
        TypeCommand("g 100000")
        ' Waiting for this text in the out file ensures the run is under way before the stop is
        ' pressed.
        Assert.True(WaitFor(Function() EngineOutput().Contains("99990.")))
        ClickButton("frmSEInterface", "btnForceStop")
        Assert.True(WaitFor(Function() Output().Contains("Command aborted due to user interrupt"), 60))
        Assert.True(Settle())
        Dim run As String = EngineOutput()
        ' Only output after the last echo of "g 100000" is checked, so earlier runs' lines don't
        ' count.
        Assert.DoesNotContain(" 1. area", run.Substring(run.LastIndexOf("g 100000")))
        ' The plain cube is reloaded so later tests don't start from the refined surface; the path
        ' uses forward slashes.
        TypeCommand("load """ & Environment.CurrentDirectory.Replace("\", "/") & "/fe/cube.fe""")
    End Sub

End Class
