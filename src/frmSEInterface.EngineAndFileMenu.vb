' Starts and restarts the external engine process behind this form, and carries out the file menu
' that drives it. StartSE and RestartSE pick the engine folder and choose a timestamp name that is
' not yet used in communication\in. They create the matching out, in and br files, find the newest
' numbered undo dump in communication\history, reset the mode flags and launch the process through
' StartgSEProcess. Engine output can be read on two threads started by StartgOutputThread, which
' pass the text to the output box through SetDisplayText. Each menu handler first switches to
' command mode, then sends load, read, dump or chdir commands built from dialog paths, with
' backslashes turned into forward slashes.
Imports System.IO
Imports System.Text
Imports System.Threading

Partial Public Class frmSEInterface
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Executable name, looked for first in bwdpath and then in \evolver\. StartgSEProcess receives
    ''' it as the file to launch.
    ''' </summary>
    Private Const ExeName As String = "levolver.exe"

    Private Sub frmSEInterface_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus

    End Sub

    ''' <summary>
    ''' Takes the working directory as the program folder. bwdpath keeps backslashes and gains a
    ''' trailing one for local file access. fwdpath is the same path with forward slashes, for paths
    ''' given to the engine. For example, C:\app gives bwdpath C:\app\ and fwdpath C:/app/.
    ''' </summary>
    Private Sub frmSEInterface_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            bwdpath = Environment.CurrentDirectory
            ' The folder dialog gets the path before the trailing backslash is added.
            fbdDir.SelectedPath = bwdpath
            ' The trailing separator is needed because later paths are joined directly, as in
            ' bwdpath & ExeName.
            bwdpath = bwdpath & "\"
            fwdpath = bwdpath.Replace("\", "/")

            ' StartSE relies on bwdpath and fwdpath being set just above.
            StartSE()

            gfrmHistogram.TopLevel = True
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Also runs on Load. It stretches the form to the primary screen's width, with AutoSize turned
    ''' off first so that the width set here is kept.
    ''' </summary>
    Private Sub frmSEInterface_LoadFullWidth(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ScreenW As Integer = Screen.PrimaryScreen.Bounds.Width

        MyBase.AutoSize = False

        Me.Width = ScreenW

    End Sub

    Private Sub frmSEInterface_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter


    End Sub

    ''' <summary>
    ''' Hides the companion windows when the main form is minimized and shows them again on restore;
    ''' a maximized state changes nothing here. On restore, the energy, parameters and output
    ''' windows are always shown. The graphics, command and histogram windows return only when their
    ''' flags mark them as in use, so a command window hidden on minimize stays hidden unless
    ''' gtbCommands is set.
    ''' </summary>
    Private Sub frmSEInterface_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        If Me.WindowState = FormWindowState.Minimized Then
            gComForm.Visible = False
            gOutForm.Visible = False
            If gtbGraphics Then
                My.Forms.tbGraphics.Visible = False
            End If

            If gTotalEnergy.Visible Then
                gTotalEnergy.Visible = False
            End If

            If gHistogramOpened Then
                gfrmHistogram.Visible = False
            End If

            If gfrmParameters.Visible Then
                gfrmParameters.Visible = False
            End If
        End If

        If Me.WindowState = FormWindowState.Normal Then
            gTotalEnergy.Visible = True
            gfrmParameters.Visible = True
            gOutForm.Visible = True
            If gtbGraphics Then
                My.Forms.tbGraphics.Visible = True
            End If

            If gtbCommands Then
                gComForm.Visible = True
            End If

            If gHistogramOpened Then
                gfrmHistogram.Visible = True
            End If

        End If

        If gSEGraphWinOpened Then
        End If
    End Sub

    ''' <summary>
    ''' First start of the engine, ending with the command files read, SEInitialize run and, once
    ''' per run, the parameters window opened. Any exception inside the Try is shown, and two q
    ''' lines are written and flushed to the in file.
    ''' </summary>
    Public Sub StartSE()
        Dim gFileLastUpdate As DateTime
        Dim LastUpdate As DateTime
        Dim FileUpdate As DateTime
        Dim dmpfile As String = ""
        Dim gdmpInd As Integer = 0

        ' Baseline date. If no dump file is newer, LastUpdate stays equal to gFileLastUpdate and
        ' the session starts from fe/cube.fe instead of an undo dump.
        LastUpdate = #1/1/2000#
        gFileLastUpdate = LastUpdate

        ' to show the total energy again
        gTotalEnergy.total_energy_text.Items.Clear()
        gTotalEnergy.Show()
        gfrmParameters.Show()

        ' If the executable is not beside the program, the \evolver\ folder at the root of the
        ' current drive is used. The inner check leaves the paths at \evolver\ either way.
        If Not IO.File.Exists(bwdpath & ExeName) Then
            fwdpath = "/evolver/"
            bwdpath = "\evolver\"
            fbdDir.SelectedPath = bwdpath
            If Not IO.File.Exists(bwdpath & ExeName) Then

                fwdpath = "/evolver/"
            End If
        End If

        Dim DtNow As DateTime = Now()
        ' Looks for a timestamp with no existing in file, stepping one second at a time for up to
        ' 31 tries; setting i to 30 ends the loop at the next Next. For example, if the names for
        ' the current second and the next one already exist, the second after that is used.
        For i As Integer = 0 To 30
            If Not IO.File.Exists(bwdpath & "communication\in\" & DtNow.ToString("yyyy-MM-dd_HH-mm-ss") & ".txt") Then
                i = 30
            Else
                DtNow = DtNow.AddSeconds(1)
            End If
        Next

        ' LayerID is passed quoted as the -G argument and LayerFile as the -F argument when the
        ' process starts.
        LayerID = "Fluid Interface Tool Graphics ID " & DtNow.ToString("yyyy-MM-dd_HH-mm-ss")
        LayerFile = DtNow.ToString("yyyy-MM-dd_HH-mm-ss") & ".txt"
        ' If the name is still taken after 31 tries, nothing is created and the start is
        ' abandoned.
        If IO.File.Exists(bwdpath & "communication\in\" & DtNow.ToString("yyyy-MM-dd_HH-mm-ss") & ".txt") Then
            MessageBox.Show("File Layer Mode Error: Cannot create file in " & bwdpath & "communication\in\")
            Exit Sub
        End If

        ' AppendText creates the out file empty and it is closed at once, so that the FileStream
        ' below can open it with FileMode.Open. The communication\out, in and br folders must
        ' already exist, because only history is created here. A failure on these lines happens
        ' before the Try and reaches the Load handler's catch.
        FITINsw = IO.File.AppendText(bwdpath & "communication\out\" & DtNow.ToString("yyyy-MM-dd_HH-mm-ss") & ".txt")
        FITINsw.Close()
        FITINsw = IO.File.AppendText(bwdpath & "communication\in\" & DtNow.ToString("yyyy-MM-dd_HH-mm-ss") & ".txt")
        FITBRsw = IO.File.AppendText(bwdpath & "communication\br\" & DtNow.ToString("yyyy-MM-dd_HH-mm-ss") & ".txt")
        Try

            ' Opens the file read-only with FileShare.ReadWrite, so it can be read here while it
            ' is also open for writing elsewhere.
            FITOUTfs = New FileStream(bwdpath & "communication\out\" & DtNow.ToString("yyyy-MM-dd_HH-mm-ss") & ".txt", System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)
            FITOUTsr = New StreamReader(FITOUTfs)

            If Not IO.Directory.Exists(bwdpath & "communication\history\") Then
                MkDir(bwdpath & "communication\history\")
            End If

            ' Scans the dumps gTempUndoFile0.dmp through gTempUndoFile<maxdump>.dmp and sets
            ' gDmpFileIndUD to the index after the newest one; with <=, a later index wins a tie.
            ' For example, with maxdump 9 and dump 4 newest, gDmpFileIndUD becomes 5,
            ' gDmpFileIndStart 5 and gDmpFileInd 4. If dump 9 is newest, 10 wraps to 0 and
            ' gDmpFileInd wraps to 9. If no dump exists, gDmpFileIndUD keeps whatever value it
            ' had.
            While gdmpInd <= maxdump
                dmpfile = bwdpath & "communication\history\" & gTempUndoFile & gdmpInd.ToString & ".dmp"
                FileUpdate = IO.File.GetLastWriteTime(dmpfile)

                If IO.File.Exists(dmpfile) And LastUpdate <= FileUpdate Then
                    LastUpdate = IO.File.GetLastWriteTime(dmpfile)
                    gDmpFileIndUD = gdmpInd + 1
                End If

                gdmpInd = gdmpInd + 1
            End While
            If gDmpFileIndUD > maxdump Then gDmpFileIndUD = 0

            gDmpFileIndStart = gDmpFileIndUD
            gDmpFileInd = gDmpFileIndUD - 1

            If gDmpFileInd < 0 Then gDmpFileInd = maxdump

            '*****************************
            gFileMode = True
            ' The session starts in file mode with command and graphics mode off, lr reset to 0.5
            ' and the command array reset to a single slot.
            gCommandMode = False
            gGraphicsMode = False
            gLRDefined = False
            gRefined = False
            lr = 0.5
            ReDim gCommandArray(0)
            ' OpenForm shows the form and, through its ByRef argument, sets the caller's flag
            ' field.
            OpenForm(gComForm, gComFormOpened)
            gComForm.Visible = True
            OpenForm(gOutForm, gOutputFormOpened)
            gOutForm.txtOutput.Clear()
            ' The process must be running before any SendCommand below.
            StartgSEProcess(ExeName)
            ' With no dump newer than the baseline, the default fe/cube.fe is processed. Otherwise
            ' the newest dump (one before gDmpFileIndUD, wrapping to maxdump) is loaded between
            ' quietload on and quietload off.
            If LastUpdate = gFileLastUpdate Then
                ProcessCommand(fwdpath & "fe/cube.fe")
            Else
                gdmpInd = gDmpFileIndUD - 1
                If gdmpInd < 0 Then gdmpInd = maxdump
                SendCommand(" ", gSEProcess)
                SendCommand("quietload on", gSEProcess)
                ' The history folder literal is converted to forward slashes to match fwdpath, and
                ' the whole path is quoted.
                SendCommand("load " & Chr(34) & fwdpath & "communication\history\".Replace("\"c, "/"c) & gTempUndoFile & gdmpInd.ToString & ".dmp" & Chr(34), gSEProcess)
                SendCommand("quietload off", gSEProcess)
            End If

            ' Last_fe.txt holds one line, the folder of the last data file loaded, as written by
            ' LoadFEDMP. Without it, the fe\ folder under the program folder is used.
            If IO.File.Exists(bwdpath & "communication\history\Last_fe.txt") Then
                Dim sr As StreamReader = New StreamReader(bwdpath & "communication\history\Last_fe.txt")
                Try
                    Last_fe_dir = sr.ReadLine
                    sr.Close()
                Finally
                    If Not (sr Is Nothing) Then
                        sr.Dispose()
                    End If
                End Try
            Else
                Last_fe_dir = bwdpath & "fe\"
            End If

            SendCommand("s", gSEProcess)
            SendCommand("q", gSEProcess)
            ' The two command files are read before SEInitialize, in the same order that LoadFEDMP
            ' uses.
            SendCommand("chdir " & Chr(34) & fwdpath & "fe" & Chr(34), gSEProcess)
            SendCommand("read " & Chr(34) & fwdpath & "fe/gen_com_sup.cmd" & Chr(34), gSEProcess)
            SendCommand("read " & Chr(34) & fwdpath & "fe/gen_com.cmd" & Chr(34), gSEProcess)
            SEInitialize()
            SendCommand("i", gSEProcess)


            ' A_Flag makes the v, A and empty-line sequence and the opening of the parameters
            ' window happen once per run; LoadFEDMP checks the same flag.
            If Not A_Flag Then
                A_Flag = True
                SendCommand("v", gSEProcess)
                SendCommand("A", gSEProcess)
                SendCommand("", gSEProcess)

                gfrmParametersOpened = True
                gfrmParameters.Show()
            End If
        Catch e As Exception
            MessageBox.Show(e.ToString)
            FITINsw.WriteLine("q")
            FITINsw.WriteLine("q")
            FITINsw.Flush()
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new engine process after the old one has exited, using the same setup as StartSE
    ''' for folders, layer files and the dump index. The differences: the totals are reset, the
    ''' histogram and parameters windows are hidden, and only a blank line, s and q are sent. No
    ''' file is loaded and the command files are not read.
    ''' </summary>
    Public Sub RestartSE()
        Dim gFileLastUpdate As DateTime
        Dim LastUpdate As DateTime
        Dim FileUpdate As DateTime
        Dim dmpfile As String = ""
        Dim gdmpInd As Integer = 0

        LastUpdate = #1/1/2000#
        gFileLastUpdate = LastUpdate

        gTotalEnergy.total_energy_text.Items.Clear()
        Total_Energy_Reset()
        gfrmHistogram.Hide()
        gfrmParameters.Hide()

        If Not IO.File.Exists(bwdpath & ExeName) Then
            fwdpath = "/evolver/"
            bwdpath = "\evolver\"
            fbdDir.SelectedPath = bwdpath
            If Not IO.File.Exists(bwdpath & ExeName) Then

                fwdpath = "/evolver/"
            End If
        End If

        Dim DtNow As DateTime = Now()
        For i As Integer = 0 To 30
            If Not IO.File.Exists(bwdpath & "communication\in\" & DtNow.ToString("yyyy-MM-dd_HH-mm-ss") & ".txt") Then
                i = 30
            Else
                DtNow = DtNow.AddSeconds(1)
            End If
        Next

        ' LayerID is not reassigned here, so -G repeats the ID from the first start while -F gets
        ' the new file name.
        LayerFile = DtNow.ToString("yyyy-MM-dd_HH-mm-ss") & ".txt"
        If IO.File.Exists(bwdpath & "communication\in\" & DtNow.ToString("yyyy-MM-dd_HH-mm-ss") & ".txt") Then
            MessageBox.Show("File Layer Mode Error: Cannot create file in " & bwdpath & "communication\in\")
            Exit Sub
        End If

        FITINsw = IO.File.AppendText(bwdpath & "communication\out\" & DtNow.ToString("yyyy-MM-dd_HH-mm-ss") & ".txt")
        FITINsw.Close()
        FITINsw = IO.File.AppendText(bwdpath & "communication\in\" & DtNow.ToString("yyyy-MM-dd_HH-mm-ss") & ".txt")
        FITBRsw = IO.File.AppendText(bwdpath & "communication\br\" & DtNow.ToString("yyyy-MM-dd_HH-mm-ss") & ".txt")
        Try

            FITOUTfs = New FileStream(bwdpath & "communication\out\" & DtNow.ToString("yyyy-MM-dd_HH-mm-ss") & ".txt", System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)
            FITOUTsr = New StreamReader(FITOUTfs)

            If Not IO.Directory.Exists(bwdpath & "communication\history\") Then
                MkDir(bwdpath & "communication\history\")
            End If

            While gdmpInd <= maxdump
                dmpfile = bwdpath & "communication\history\" & gTempUndoFile & gdmpInd.ToString & ".dmp"
                FileUpdate = IO.File.GetLastWriteTime(dmpfile)

                If IO.File.Exists(dmpfile) And LastUpdate <= FileUpdate Then
                    LastUpdate = IO.File.GetLastWriteTime(dmpfile)
                    gDmpFileIndUD = gdmpInd + 1
                End If

                gdmpInd = gdmpInd + 1
            End While
            If gDmpFileIndUD > maxdump Then gDmpFileIndUD = 0

            gDmpFileIndStart = gDmpFileIndUD
            gDmpFileInd = gDmpFileIndUD - 1

            If gDmpFileInd < 0 Then gDmpFileInd = maxdump

            '*****************************
            gFileMode = True
            gCommandMode = False
            gGraphicsMode = False
            gLRDefined = False
            gRefined = False
            lr = 0.5
            ReDim gCommandArray(0)
            OpenForm(gComForm, gComFormOpened)
            gComForm.Visible = True
            OpenForm(gOutForm, gOutputFormOpened)
            gOutForm.txtOutput.Clear()
            StartgSEProcess(ExeName)
            If Not LastUpdate = gFileLastUpdate Then
                gdmpInd = gDmpFileIndUD - 1
                If gdmpInd < 0 Then gdmpInd = maxdump
            End If
            SendCommand(" ", gSEProcess)
            SendCommand("s", gSEProcess)
            SendCommand("q", gSEProcess)

        Catch e As Exception
            MessageBox.Show(e.ToString)
            FITINsw.WriteLine("q")
            FITINsw.WriteLine("q")
            FITINsw.Flush()
        End Try
    End Sub

    ''' <summary>
    ''' Launches exefile from bwdpath with no window and with standard input, output and error all
    ''' redirected. The -F, -X and quoted -G arguments come from LayerFile, gX and LayerID, so these
    ''' must be set before the call. With LayerFile a.txt and gX 1, the line starts " -F=a.txt -X=1
    ''' -G=".
    ''' </summary>
    Public Sub StartgSEProcess(ByVal exefile As String)
        gSEProcess = New Process()
        With gSEProcess.StartInfo
            .FileName = bwdpath & exefile
            .Arguments = " -F=" & LayerFile & " -X=" & gX & " -G=" & Chr(34) & LayerID & Chr(34)
            .UseShellExecute = False
            .CreateNoWindow = True
            .RedirectStandardOutput = True
            .RedirectStandardError = True
            .RedirectStandardInput = True
            .WorkingDirectory = fwdpath
            .WindowStyle = ProcessWindowStyle.Hidden
        End With
        gSEProcess.Start()

        ' The priority class can only be set once the process has started.
        gSEProcess.PriorityClass = ProcessPriorityClass.Idle
    End Sub

    ''' <summary>
    ''' Standard output and standard error get separate threads, so that neither redirected pipe can
    ''' fill up while the other one is being waited on.
    ''' </summary>
    Private Sub StartgOutputThread()
        gOutputThread = New Thread(New ThreadStart(AddressOf Me.DisplayOutput))
        gErrorThread = New Thread(New ThreadStart(AddressOf Me.DisplayError))

        With gOutputThread
            .Name = "StandardOutput"
            .Start()
        End With
        With gErrorThread
            .Name = "StandardError"
            .Start()
        End With
    End Sub
    ''' <summary>
    ''' Uses the character reader rather than ReadOneLine, so output without a trailing newline,
    ''' such as a prompt, still appears.
    ''' </summary>
    Private Sub DisplayOutput()
        ReadOneChar()
    End Sub

    Public Sub SetDisplayText(ByVal aTextBox As System.Windows.Forms.TextBox, ByVal newText As String)
        ' When appending would pass MaxLength, only the last 1000 characters are kept. With
        ' MaxLength 32767, a 32000-character box plus a 1000-character chunk drops to 1000
        ' characters and then grows to 2000. Called from a reader thread, the text is handed to
        ' the box's own thread.
        If aTextBox.InvokeRequired Then
            aTextBox.Invoke(New Action(Of TextBox, String)(AddressOf SetDisplayText), aTextBox, newText)
            Return
        End If
        If aTextBox.Text.Length + newText.Length > aTextBox.MaxLength Then
            aTextBox.Text = Microsoft.VisualBasic.Right(aTextBox.Text, 1000)
        End If
        aTextBox.AppendText(newText)
    End Sub
    ''' <summary>
    ''' Reads standard output one character at a time into the shared sb and flushes it to the
    ''' output box whenever Peek finds nothing buffered. Partial lines therefore appear without
    ''' waiting for a newline. At a flush, the character read after the last append is added too,
    ''' then sb starts again and a new Read waits for more output. The loop ends when Read returns
    ''' -1 at end of stream.
    ''' </summary>
    Private Sub ReadOneChar()
        Dim ChAsInt As Integer
        ' sr and sb are fields, shared with the rest of the class.
        sr = gSEProcess.StandardOutput
        ChAsInt = sr.Read()
        While ChAsInt <> -1
            sb.Append(ChrW(ChAsInt))
            ChAsInt = sr.Read()
            If sr.Peek() = -1 Then
                If ChAsInt <> -1 Then sb.Append(ChrW(ChAsInt))
                SetDisplayText(gOutForm.txtOutput, sb.ToString)

                ' While a refine is pending in command mode, a chunk that is only a number is
                ' taken as the current lr. The user may edit it before refining, and the value
                ' then set is sent as lr. gRefined is cleared after the first flushed chunk,
                ' numeric or not. The prompt and the commands run on the window's thread.
                If gRefined And gCommandMode Then
                    ' For example, a chunk " 0.25 " trims to 0.25 and is offered as the default.
                    ' If it is accepted unchanged, lr:=0.25 is sent, followed by the refine
                    ' command.
                    If IsNumeric(sb.ToString.Trim) Then
                        LrValue = sb.ToString.Trim()
                        LrValue = CStr(Invoke(New Func(Of String)(Function() InputBox("lr :=", "Threshhold of Edge Length for Refinement", LrValue))))
                        If LrValue <> "" And IsNumeric(LrValue) Then
                            Invoke(New Action(Sub()
                                                  SendCommand("lr:=" & LrValue, gSEProcess)
                                                  ProcessCommand("refine edge where not fixed and length > lr")
                                              End Sub))
                        End If
                    End If
                    gRefined = False
                End If
                ' Each flushed chunk starts with a new, empty builder, so the numeric test above
                ' sees only the latest chunk.
                sb = New StringBuilder("")
                ChAsInt = sr.Read()
            End If
        End While
    End Sub

    ''' <summary>
    ''' Line-based reader for standard output. It skips empty lines, adds CRLF to each line shown
    ''' and clears gHasOutPutError first. An exception while reading is written into the output box
    ''' instead of being raised.
    ''' </summary>
    Private Sub ReadOneLine()
        gHasOutPutError = False
        Dim outputStr As String = gSEProcess.StandardOutput.ReadLine
        Try
            While outputStr IsNot Nothing
                If Not outputStr.Length = 0 Then SetDisplayText(gOutForm.txtOutput, outputStr & vbCrLf)
                outputStr = gSEProcess.StandardOutput.ReadLine
            End While
        Catch ex As Exception
            SetDisplayText(gOutForm.txtOutput, ex.ToString() & vbCrLf)
        End Try
    End Sub

    ''' <summary>
    ''' Reads standard error in the same chunked way as ReadOneChar, but with a local builder.
    ''' gHasOutPutError is set for every character read, and error text goes to the same output box
    ''' as normal output.
    ''' </summary>
    Private Sub DisplayError()
        Dim ErrorReader As StreamReader = gSEProcess.StandardError
        Dim CountInt As Integer
        Dim errorStr As StringBuilder = New StringBuilder("")
        CountInt = ErrorReader.Read()
        While CountInt <> -1
            gHasOutPutError = True
            errorStr.Append(ChrW(CountInt))
            CountInt = ErrorReader.Read()
            If ErrorReader.Peek() = -1 Then
                If CountInt <> -1 Then errorStr.Append(ChrW(CountInt))
                SetDisplayText(gOutForm.txtOutput, errorStr.ToString)
                errorStr = New StringBuilder("")
                CountInt = ErrorReader.Read()
            End If
        End While
    End Sub

    Private Sub OpenForm(ByVal aForm As Form, ByRef Opened As Boolean)
        aForm.Show()
        Opened = True
    End Sub

    Private Sub OpenOutputForm()
        gOutForm.Show()
        gOutputFormOpened = True
    End Sub

    ''' <summary>
    ''' After a directory is chosen, the dialog keeps the backslash form as the open dialog's start
    ''' folder. The engine is sent the forward-slash form in a quoted chdir, and command mode is
    ''' set.
    ''' </summary>
    Private Sub mnuChangeDir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuChangeDir.Click
        If Not gCommandMode Then ChangeMode()
        If Not (fbdDir.ShowDialog() = DialogResult.Cancel) Then
            gFileMode = False
            gCommandMode = True
            DirName = fbdDir.SelectedPath
            dlgOpenFile.InitialDirectory = DirName
            DirName = DirName.Replace("\", "/")

            ProcessCommand("chdir " & Chr(34) & DirName & Chr(34))
        End If
    End Sub

    Private Sub mnuLoadDF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLoadDF.Click
        LoadFEDMP()
    End Sub

    ''' <summary>
    ''' Loads a .fe or .dmp file chosen by the user. Last_fe_dir seeds the dialog folder only on the
    ''' first call in a run; later calls leave InitialDirectory as it is. The chosen file's folder
    ''' is saved to Last_fe.txt for the next StartSE and sent to the engine as chdir. ReadFEFile
    ''' then fills the parameter arrays, and the load runs under quietload. Either branch ends in
    ''' command mode.
    ''' </summary>
    Private Sub LoadFEDMP()
        Dim Ind As Integer
        Dim FEFile As String
        If Not gCommandMode Then ChangeMode()
        If Not Last_fe_dir_read Then
            dlgOpenFile.InitialDirectory = Last_fe_dir
            Last_fe_dir_read = True
        End If
        dlgOpenFile.Title = "Load Data File"
        If Not (dlgOpenFile.ShowDialog() = DialogResult.Cancel) Then
            Call Total_Energy_Reset()
            FEFile = dlgOpenFile.FileName
            gfrmParameters.plist.Items.Clear()
            gfrmParameters.txtName.Clear()
            gfrmParameters.txtValue.Clear()
            gfrmParameters.Hide()
            gfrmHistogram.Hide()


            Me.Text = "Fluid Interface Tool [" & FEFile & "]"
            ' The folder is everything before the last slash of either kind; for example,
            ' C:\data\run.fe gives C:\data.
            Ind = FEFile.LastIndexOfAny("\/".ToCharArray)
            DirName = FEFile.Remove(Ind)
            If IO.File.Exists(bwdpath & "communication\history\Last_fe.txt") Then IO.File.Delete(bwdpath & "communication\history\Last_fe.txt")
            Dim sw As StreamWriter = New StreamWriter(bwdpath & "communication\history\Last_fe.txt")
            Try
                sw.WriteLine(DirName)
                sw.Close()
            Finally
                If Not (sw Is Nothing) Then
                    sw.Dispose()
                End If
            End Try
            fbdDir.SelectedPath = DirName
            DirName = DirName.Replace("\", "/")
            SendCommand("chdir " & Chr(34) & DirName & Chr(34), gSEProcess)

            ' The extension test is case-sensitive, so a name ending in .FE gets the invalid-file
            ' message. In file mode the raw Windows path is passed to ProcessCommand; otherwise it
            ' becomes a quoted load command with forward slashes.
            If FEFile.EndsWith(".fe") Then
                Call ReadFEFile(FEFile)
                If Not gFileMode Then
                    FEFile = FEFile.Replace("\", "/")
                    FEFile = "load " & Chr(34) & FEFile & Chr(34)
                End If
                SendCommand("quietload on", gSEProcess)
                ProcessCommand(FEFile)
                ProcessCommand("set background white")

                SendCommand("s", gSEProcess)
                SendCommand("q", gSEProcess)

                ' The command files and SEInitialize are rerun only when the autoload menu item is
                ' checked.
                If mnuautoload_gen_com.Checked Then
                    SendCommand("read " & Chr(34) & fwdpath & "fe/gen_com_sup.cmd" & Chr(34), gSEProcess)
                    SendCommand("read " & Chr(34) & fwdpath & "fe/gen_com.cmd" & Chr(34), gSEProcess)
                    SEInitialize()
                End If

                SendCommand("quietload off", gSEProcess)
                SendCommand("i", gSEProcess)

                gFileMode = False
                gCommandMode = True
                gGraphicsMode = False

            ElseIf FEFile.EndsWith(".dmp") Then
                Call ReadFEFile(FEFile)
                FEFile = FEFile.Replace("\", "/")
                FEFile = "load " & Chr(34) & FEFile & Chr(34)
                SendCommand("quietload on", gSEProcess)
                ProcessCommand(FEFile)
                ProcessCommand("set background white")
                SendCommand("s", gSEProcess)
                SendCommand("q", gSEProcess)
                SendCommand("quietload off", gSEProcess)
                SendCommand("i", gSEProcess)

                gFileMode = False
                gCommandMode = True
                gGraphicsMode = False
            Else
                ShowMessage("Invalid Data file")
            End If
        End If

        ' Runs even when the dialog was cancelled, so the first call in a run always sends v, A
        ' and an empty line.
        If Not A_Flag Then
            A_Flag = True
            If Not gCommandMode Then ChangeMode()

            SendCommand("v", gSEProcess)
            SendCommand("A", gSEProcess)
            SendCommand("", gSEProcess)
            gfrmParametersOpened = True
            gfrmParameters.Show()
        End If

    End Sub

    Private Sub ReadFEFile(ByVal FN As String)
        Dim index As Integer
        Dim ParStr, valstr As String
        Dim j As Integer
        Dim ParNumExp, ParNum As Integer
        ParNumExp = 0
        ParNum = 0
        Dim sr As StreamReader = File.OpenText(FN)
        While sr.Peek() <> -1
            ParStr = sr.ReadLine()
            If ParStr.ToUpper.StartsWith("PARAMETER") Then ParNumExp = ParNumExp + 1
        End While
        sr.Close()
        ReDim gParName(ParNumExp)
        ReDim gParVal(ParNumExp)
        sr = File.OpenText(FN)
        While sr.Peek() <> -1
            ParStr = sr.ReadLine()
            ' A PARAMETER line with no "=" after its name is not read.
            If ParStr.ToUpper.StartsWith("PARAMETER") And ParStr.IndexOf("=") >= 10 Then
                ParStr = ParStr.Remove(0, 10)
                ParStr = ParStr.Trim()
                index = ParStr.IndexOf("=")
                gParVal(ParNum) = ParStr.Substring(index + 1)
                ParStr = ParStr.Remove(index, gParVal(ParNum).Length + 1)
                gParName(ParNum) = ParStr.Trim
                ' Text from the first "/" onward is dropped, but only when the "/" is not the
                ' first character of the value.
                If gParVal(ParNum).IndexOf("/") > 0 Then
                    j = gParVal(ParNum).IndexOf("/")
                    valstr = gParVal(ParNum).Substring(j)
                    gParVal(ParNum) = gParVal(ParNum).Remove(j, valstr.Length).Trim
                End If
                ParNum = ParNum + 1
            End If
        End While
        sr.Close()
    End Sub

    ''' <summary>
    ''' Defines set_error in the engine to set error_ori, and then error, to 10 raised to (-6 +
    ''' floor(log10|total_energy|)). For example, a total energy of 350 gives floor(2.54) = 2 and
    ''' error 1e-4. It then runs set_error, builds the histograms lh over non-fixed edge lengths and
    ''' ah over non-fixed facet areas, and runs do_name.
    ''' </summary>
    Friend Sub SEInitialize()
        SendCommand("set_error := {error_ori := pow(10, (-6 + floor(log(abs(total_energy))/log(10)))); error := error_ori} ", gSEProcess)
        SendCommand("set_error ", gSEProcess)

        SendCommand("lh := histogram(edge where not fixed, length)", gSEProcess)
        SendCommand("ah := histogram(facet where not fixed, area)", gSEProcess)
        SendCommand("do_name", gSEProcess)
    End Sub

    Private Sub mnuLoadDmp_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        LoadDMP()
    End Sub


    ''' <summary>
    ''' Loads a .dmp file without ReadFEFile, quietload or updating Last_fe.txt, then sets command
    ''' mode. Any other extension is rejected.
    ''' </summary>
    Private Sub LoadDMP()
        Dim File As String
        If Not gCommandMode Then ChangeMode()
        dlgOpenFile.Title = "Load DMP File"
        If Not (dlgOpenFile.ShowDialog() = DialogResult.Cancel) Then
            File = dlgOpenFile.FileName
            If File.EndsWith(".dmp") Then
                File = File.Replace("\", "/")
                File = "load " & Chr(34) & File & Chr(34)
                ProcessCommand(File)

                gFileMode = False
                gCommandMode = True
                gGraphicsMode = False
            Else
                ShowMessage("Invalid DMP File!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only a .cmd file is read; its path is sent quoted with forward slashes, between quietload on
    ''' and quietload off, and command mode is then set.
    ''' </summary>
    Private Sub mnuReadCmd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReadCmd.Click

        Dim CMDFile As String
        If Not gCommandMode Then ChangeMode()
        dlgOpenFileCMD.Title = "Read CMD File"
        If Not (dlgOpenFileCMD.ShowDialog() = DialogResult.Cancel) Then

            CMDFile = dlgOpenFileCMD.FileName
            If CMDFile.EndsWith(".cmd") Then
                CMDFile = CMDFile.Replace("\", "/")
                SendCommand("quietload on", gSEProcess)
                ProcessCommand("read " & Chr(34) & CMDFile & Chr(34))
                SendCommand("quietload off", gSEProcess)

                gFileMode = False
                gCommandMode = True
                gGraphicsMode = False
            Else
                ShowMessage("Invalid Command file")
            End If
        End If
    End Sub

    Private Sub mnuDump_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDump.Click
        DumpFile()
    End Sub

    ''' <summary>
    ''' Sends a quoted dump command for the chosen path. The extension is not checked and the mode
    ''' flags are left unchanged.
    ''' </summary>
    Private Sub DumpFile()
        If Not gCommandMode Then ChangeMode()
        If Not (dlgSaveFile.ShowDialog() = DialogResult.Cancel) Then

            Dim DmpFileName As String
            DmpFileName = dlgSaveFile.FileName
            DmpFileName = DmpFileName.Replace("\", "/")
            DmpFileName = "dump " & Chr(34) & DmpFileName & Chr(34)
            SendCommand(DmpFileName, gSEProcess)
        End If
    End Sub

    ''' <summary>
    ''' A file that passes CheckPSFile is read with ReadPSFile before CreateDataFile is called on
    ''' the same path; the modes are then set to command mode.
    ''' </summary>
    Private Sub mnuLoadEPS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLoadEPS.Click
        Dim PSFN As String

        If Not gCommandMode Then ChangeMode()
        dlgOpenFile.Title = "Load PS/EPS File"
        If Not (dlgOpenFile.ShowDialog() = DialogResult.Cancel) Then
            PSFN = dlgOpenFile.FileName
            If CheckPSFile(PSFN) Then
                ReadPSFile(PSFN)
                CreateDataFile(PSFN)
                FixedDraw = False 'allow draw background once
                gFileMode = False
                gCommandMode = True
                gGraphicsMode = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restarts only after the running process has exited; otherwise a message is shown.
    ''' </summary>
    Private Sub mnuRestartSE1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRestartSE1.Click
        If Not gCommandMode Then ChangeMode()
        If gSEProcess.HasExited Then
            RestartSE()
        Else
            ShowMessage("Surface Evolver is already running!")
        End If


    End Sub

    ''' <summary>
    ''' Calls TerminateSE only while the process is still running.
    ''' </summary>
    Private Sub mnuExitSE1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExitSE1.Click
        If Not gCommandMode Then ChangeMode()
        If Not gSEProcess.HasExited Then
            TerminateSE()
        Else
            ShowMessage("Surface Evolver has already exited!")

        End If
    End Sub

    Private Sub mnuExitSEI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExitSEI.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Switches to command mode if needed, then sends C through ProcessCommand.
    ''' </summary>
    Private Sub mnuRunConsCheck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRunConsCheck.Click
        If Not gCommandMode Then ChangeMode()
        ProcessCommand("C")
    End Sub

End Class
