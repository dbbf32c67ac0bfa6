' Holds the global state shared by the application's forms for running Surface Evolver as a child
' process, and routes user commands to it. SendCommand writes each command line to FITINsw and
' records it in the output form's history list. ProcessCommand tracks a three-way mode (file,
' command, graphics) in Boolean flags and decides whether a command should be followed by a dump
' for undo. DumpCurrent writes numbered dump files, reusing indices 0 to maxdump in a ring.
' FITINsw, gSEProcess and gCommandArray must be assigned before these routines run, because none
' of them checks for Nothing.
Option Explicit On
Module Module1
    ''' <summary>
    ''' Win32 lookup of a top-level window by class or title; returns a zero handle when no window
    ''' matches, and Auto picks the ANSI or Unicode entry point.
    ''' </summary>
    Declare Auto Function FindWindow Lib "user32" Alias _
        "FindWindow" (ByVal lpClassName As String, _
        ByVal lpWindowName As String) As IntPtr

    ''' <summary>
    ''' Win32 call that queues a message to a window's thread and returns at once, without waiting
    ''' for it to be handled; the result is False on failure.
    ''' </summary>
    Declare Auto Function PostMessage Lib "user32" Alias "PostMessage" _
           (ByVal hWnd As IntPtr, _
           ByVal Msg As Integer, _
           ByVal wParam As Integer, _
           ByVal lParam As Integer) As Boolean

#Region "Process Variables to run Surface Evolver as a child process"
    ''' <summary>
    ''' ProcessCommand reads HasExited and TerminateSE calls Kill on this, so it must be set before
    ''' either runs.
    ''' </summary>
    Public gSEProcess As Process
    Public gOutputThread As Threading.Thread
    Public gErrorThread As Threading.Thread
#End Region

#Region "Variables for Storing Command Lines Read in From File & Entered Through Interface"

    ''' <summary>
    ''' AddToCommandHistory grows this by one slot per call with ReDim Preserve; it must already be
    ''' allocated, even as an empty array, because GetUpperBound is called on it.
    ''' </summary>
    Public gCommandArray() As String
    Public gParName() As String
    Public gParVal() As String

    Public LayerFile As String

    Public LayerID As String


#End Region

#Region "Constants for SendCommand Method"

    Public Const FITIN As String = "communication\in\"
    Public Const FITOUT As String = "communication\out\"
    Public Const FITBR As String = "communication\br\"

#End Region

#Region "StreamWriters and StreamReaders declared here"
    ''' <summary>
    ''' SendCommand writes every command through this writer and flushes it, so the writer must be
    ''' open before the first command is sent.
    ''' </summary>
    Public FITINsw As System.IO.StreamWriter
    Public FITOUTfs As System.IO.FileStream
    Public FITOUTsr As System.IO.StreamReader
    Public FITBRsw As System.IO.StreamWriter
    Public sr As System.IO.StreamReader
#End Region

#Region "Dump File and Optimization strings"
    ''' <summary>
    ''' ANSI kernel32 call that writes a unique file name under lpszPath into the lpTempFileName
    ''' buffer; a wUnique of 0 makes the system choose the number and create the empty file.
    ''' </summary>
    Private Declare Function GetTempFileNameA Lib "kernel32" (ByVal lpszPath As String, _
                       ByVal lpPrefixString As String, _
                       ByVal wUnique As Integer, _
                       ByVal lpTempFileName As String) As Integer

    ''' <summary>
    ''' Base name of the undo dumps; the index and ".dmp" are appended, e.g. Temp_Dump_file3.dmp.
    ''' </summary>
    Public gTempUndoFile As String = "Temp_Dump_file"
    ''' <summary>
    ''' The value contains its own double quotes, so it can be placed into command text as a quoted
    ''' file name.
    ''' </summary>
    Public GoGoFile As String = """gogo_out.dat"""

    Public gOutputContent As String = ""

    ''' <summary>
    ''' DumpCurrent wraps the dump index back to 0 after this value, so at most 501 dump files (0 to
    ''' 500) are reused in a ring.
    ''' </summary>
    Public Const maxdump As Integer = 500
    Public Const gDmpFilePath As String = "communication\history\"

    ''' <summary>
    ''' Surface Evolver command text for histograms of edge lengths and facet areas, limited to
    ''' elements that are not fixed.
    ''' </summary>
    Public Const histogram_string1 As String = "histogram(edge where not fixed, length)"
    Public Const histogram_string2 As String = "histogram(facet where not fixed, area)"


#End Region

#Region "Path Variables"

    Public DirName As String = "C:\"
    Public DataBaseRootPath As String = ""


    'This is the path to the Last_fe_dir file.
    Public Last_fe_dir As String = ".\"
    Public Last_fe_dir_read As Boolean = False

#End Region

#Region "Variables for Operation Mode & Graphics Mode & Command Mode "
    ''' <summary>
    ''' The same folder in forward-slash and backslash form; DumpCurrent builds its path with
    ''' bwdpath and then converts it to forward slashes.
    ''' </summary>
    Public fwdpath As String = "C:/evolver/"
    Public bwdpath As String = "C:\evolver\"

    ''' <summary>
    ''' ProcessCommand sets these so that at most one of them is True; while all are False, commands
    ''' are sent with no mode change and no dump.
    ''' </summary>
    Public gFileMode As Boolean = False
    Public gGraphicsMode As Boolean = False
    Public gCommandMode As Boolean = False
    ''' <summary>
    ''' When True, SendCommand leaves the history selection where it is and resets this flag, so it
    ''' affects only one command.
    ''' </summary>
    Public gComRepeated As Boolean = False
    Public gHasOutPutError As Boolean = False

    Public gRefined As Boolean = False
    Public gLRDefined As Boolean = False
    Public lr As Single = 0
    Public LrValue As String = "0.0"

#End Region

#Region "Variables Used in Multiform Form Interface"
    Public ghistoryindex As Integer = 0

    Public gfrmParameters As New frmParameters
    Public gComForm As New frmCommands
    Public gComTB As New tbCommands
    Public gOutForm As New frmOutput
    Public gTotalEnergy As New frmTotalEnergy
    Public gfrmHistogram As New frmHistogram
    Public gfrmtegraph As New frmtegraph


    Public gtbGraphics As Boolean = False
    Public gtbCommands As Boolean = True
    Public gComFormOpened As Boolean = False
    Public gComTBOpened As Boolean = False
    Public gOutputFormOpened As Boolean = False
    Public gTotalEnergyOpened As Boolean = False

    Public gHistogramOpened As Boolean = False
    Public gfrmParametersOpened As Boolean = False
    Public gSEGraphWinOpened As Boolean = False
#End Region

#Region "Combined Flags for Manager"
    Public A_Flag As Boolean = False
    Public A_Collection_Flag As Boolean = False
    Public Get_Target_Next_Flag As Boolean = False
    Public Target_To_Parameter_Flag As Boolean = False
    Public Get_Parameter_Next_Flag As Boolean = False
#End Region

#Region "Variables to Store Dump File for Undo"
    Public gDmpFileFolder As String = ""
    Public gDmpFileInd As Integer = 0
    ''' <summary>
    ''' The next dump slot to write; DumpCurrent copies it into gDmpFileInd before advancing it, so
    ''' gDmpFileInd holds the last slot written.
    ''' </summary>
    Public gDmpFileIndUD As Integer = 0
    Public gDmpFileIndStart As Integer = 0

#End Region

    Public sb As New System.Text.StringBuilder("")

    Public gGoGo As String = "{V; u; g5}3"
    Public gGoGoResponse As String = "{V; u; g5}3"

    Public gList As String = "vertex where not fixed"
    Public gListResponse As String = "vertex where not fixed"
    Public gTransformToggle As Boolean = False
    Public rho As Single = 0
    Public sigma As Single = 0
    Public length As Single = 0
    Public glevel As Single = 0
    Public bondComp As Single = 0
    Public gVertNumber As String = "256"
    Public gMaxEdgeLen As String = "0.5"

#Region "Variables to display total energy change in the graph"
    Public total_energy As Double = 0
    Public i_total_energy As Integer = 0
#End Region


#Region "Request & Capture Flag for Low Resolution & High Resolution Histogram"
    Public lrRequestFlag As Boolean = False
    Public hiRequestFlag As Boolean = False
    Public hiBeginCapturingFlag As Boolean = False
    Public hi2Flag As Boolean = False
    Public lrBeginCapturingFlag As Boolean = False
#End Region

#Region "Target Flag"
    Public body1targetflag As Boolean = False
    Public gBody1target As Boolean = False
#End Region

#Region "Array to store lr & hr values for graphing"
    ''' <summary>
    ''' Declared with upper bound 2000, so it has 2001 elements, indices 0 to 2000.
    ''' </summary>
    Public tearray(2000) As Double
    Public tearraysize As Integer = 0
    Public tearraycount As Integer = 0
    Public skipsize As Integer = 1
    Public updateflag As Boolean = False
#End Region

    Public tmpListBox As New ArrayList
    Public gX As String = "1"


#Region "Module Procedures"
    ''' <summary>
    ''' Writes the line and flushes at once so the child sees it immediately, then appends the
    ''' trimmed text to the output form's history list. ghistoryindex is set to the item count, one
    ''' past the last index (3 items gives 3). The new entry is selected unless gComRepeated is set.
    ''' </summary>
    Public Sub SendCommand(ByVal Input As String, Optional ByVal NProcess As Process = Nothing)
        FITINsw.WriteLine(Input)
        FITINsw.Flush()

        'the following should take care of the history
        Dim himarker As Integer = 0

        'added to handle updating of command history
        himarker = gOutForm.lstCommandHistory.Items.Add(Input.Trim())
        ghistoryindex = gOutForm.lstCommandHistory.Items.Count
        If gComRepeated = False Then
            gOutForm.lstCommandHistory.SelectedIndex = himarker
        Else : gComRepeated = False
        End If

    End Sub

    ''' <summary>
    ''' Earlier routing that sends the command first and then switches the mode flags by command; in
    ''' command mode it also writes the undo dump straight to the process's standard input,
    ''' bypassing the history list.
    ''' </summary>
    Public Sub ProcessCommandold(ByVal Command As String)
        'This is SE's normal functional operation

        If gSEProcess.HasExited Then
            ShowMessage("Surface Evolver has terminated, please restart the program!")
            Exit Sub
        End If

        If gFileMode Then
            Select Case Command
                Case "q"
                    TerminateSE()
                    Exit Sub
                Case ""
                    SendCommand("", gSEProcess)
                    gCommandMode = True
                    gFileMode = False
                    gGraphicsMode = False

                Case "s"
                    SendCommand(Command, gSEProcess)
                    gCommandMode = False
                    gGraphicsMode = False
                    gFileMode = True
                    gHasOutPutError = False
                Case Else
                    SendCommand(Command, gSEProcess)
                    If gHasOutPutError = False Then
                        gCommandMode = True
                        gGraphicsMode = False
                        gFileMode = False
                    Else
                        gHasOutPutError = False
                        gFileMode = True
                        gCommandMode = False
                        gGraphicsMode = False
                    End If

            End Select
        ElseIf gCommandMode Then

            Select Case Command
                Case "s"
                    SendCommand("s", gSEProcess)
                    gCommandMode = False
                    gGraphicsMode = True
                    gFileMode = False
                Case "q", "x", "exit"
                    gFileMode = True
                    gCommandMode = False
                    gGraphicsMode = False
                    SendCommand("q", gSEProcess)

                Case ""
                    SendCommand("", gSEProcess)

                Case Else
                    SendCommand(Command, gSEProcess)

                    ' The index is raised before the dump, so from 0 the first file written is
                    ' Temp_Dump_file1.dmp in gDmpFileFolder.
                    gDmpFileInd = gDmpFileInd + 1
                    gDmpFileIndUD = gDmpFileInd

                    gSEProcess.StandardInput.WriteLine("dump " & """" & gDmpFileFolder & gTempUndoFile & gDmpFileInd.ToString & ".dmp" & """")

                    If gDmpFileIndUD >= 0 Then
                        frmSEInterface.tsbUndo.Enabled = True
                    End If

            End Select
        ElseIf gGraphicsMode Then
            Select Case Command
                Case "q", "x"
                    gCommandMode = True
                    gGraphicsMode = False
                    gFileMode = False

                    SendCommand("q", gSEProcess)

                Case Else
                    SendCommand(Command, gSEProcess)

            End Select

        End If

        ' Non-blank commands also go to gCommandArray through AddToCommandHistory, unless the
        ' repeat flag is set, in which case the flag is cleared instead.
        If Not Command.Trim() = "" And gComRepeated = False Then
            AddToCommandHistory(Command, gOutForm.lstCommandHistory)
        ElseIf gComRepeated = True Then
            gComRepeated = False
        End If

        ClearTextBox(gOutForm.txtUserInput)

    End Sub

    ''' <summary>
    ''' Updates the mode flags first, then sends the command, then dumps when required; because the
    ''' dump follows the command, it captures the state after it.
    ''' </summary>
    Public Sub ProcessCommand(ByVal Command As String)
        'This sub compensates for a deficiency in SE which prevents users switching between graphics mode
        'and other modes during optimization process.  It should be removed if SE fixes that deficiency.
        Dim DumpFlag As Boolean = False
        If gSEProcess.HasExited Then
            ShowMessage("Surface Evolver has terminated, please restart the program!")
            Exit Sub
        End If

        ' Any command issued in file mode moves the interface to command mode and requests a dump.
        If gFileMode Then
            gCommandMode = True
            gGraphicsMode = False
            gFileMode = False
            DumpFlag = True

        ElseIf gCommandMode Then

            Select Case Command
                Case "s"
                    gCommandMode = False
                    gGraphicsMode = True
                    gFileMode = False
                Case "q", "x", "exit"
                    gFileMode = True
                    gCommandMode = False
                    gGraphicsMode = False

                    'following strings allow undo without doing a dump.
                Case Else
                    ' Only the first five characters are compared, e.g. "read foo.cmd" becomes
                    ' "read ", which matches and skips the dump; "r" stays "r" and does dump.
                    Dim tmpstr As String = Command
                    If tmpstr.Length > 5 Then
                        tmpstr = tmpstr.Remove(5, tmpstr.Length - 5)
                    End If

                    ' Reads, help requests, "i" and background changes skip the dump.
                    If Not tmpstr = "read " And Not tmpstr = "help " And Not Command = "i" And Not Command.Contains("set background") Then
                        DumpFlag = True
                    End If

            End Select

        ElseIf gGraphicsMode Then
            Select Case Command
                Case "q", "x"
                    gCommandMode = True
                    gGraphicsMode = False
                    gFileMode = False

                Case Else
                    DumpFlag = True
            End Select
        End If

        SendCommand(Command, gSEProcess)
        If DumpFlag Then
            ' The dump is issued outside graphics mode: "q" leaves graphics mode, and "s"
            ' re-enters it afterwards, so the interface ends up back in graphics mode.
            If gGraphicsMode Then SendCommand("q", gSEProcess)
            DumpCurrent()
            If gGraphicsMode Then SendCommand("s", gSEProcess)
        End If
    End Sub


    'Obtain temporary file name for Surface Evolver to store temporary information
    Public Function GetTempFileName() As String
        ' A buffer of spaces 256 characters longer than the path receives the null-terminated
        ' name, and the text before the first Chr(0) is returned.
        Dim strTempPath As String
        Dim strTempFile As String

        strTempPath = bwdpath & "communication\"

        strTempFile = Space(Len(strTempPath) + 256)
        GetTempFileNameA(strTempPath, "", 0, strTempFile)

        GetTempFileName = Left(strTempFile, InStr(strTempFile, Chr(0)) - 1)

    End Function

    Public Sub ShowMessage(ByVal message As String)

        ' The application's product name is used as the caption of the box.
        MessageBox.Show(message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

    End Sub

    Public Sub update_total_energy_graph(ByVal total_energy As Double)

    End Sub
    Public Function CheckExit() As Boolean

        Return True

    End Function

    Public Sub ClearTextBox(ByVal aTextBox As TextBox)

        aTextBox.Clear()

    End Sub

    ''' <summary>
    ''' In file mode an empty command moves the interface to command mode, which also dumps through
    ''' ProcessCommand; in graphics mode "q" returns it to command mode.
    ''' </summary>
    Public Sub ChangeMode()

        If gFileMode Then
            ProcessCommand("")


        ElseIf gGraphicsMode Then
            ProcessCommand("q")
            gGraphicsMode = False
        End If

    End Sub

    Public Sub OpenGraphicsForm()


    End Sub

    ''' <summary>
    ''' ghistoryindex always takes the count of the output form's list, whichever ListBox is passed.
    ''' The array grows by one, e.g. an upper bound of 4 becomes 5, and the command is stored at
    ''' index 5.
    ''' </summary>
    Public Sub AddToCommandHistory(ByVal command As String, ByVal lstC As ListBox)
        Dim UpBound As Integer

        command = command.Trim

        lstC.Items.Add(command)
        ghistoryindex = gOutForm.lstCommandHistory.Items.Count
        UpBound = gCommandArray.GetUpperBound(0) + 1
        ReDim Preserve gCommandArray(UpBound)
        gCommandArray(UpBound) = command

    End Sub

    Public Sub TerminateSE()
        ClearTextBox(gOutForm.txtOutput)
        gOutForm.txtOutput.AppendText(vbCrLf & "Surface Evlover has been terminated!" & vbCrLf)

        ' The message is shown before the process is stopped, so the text appears even if Kill
        ' throws.
        gSEProcess.Kill()

    End Sub

    ''' <summary>
    ''' Because the dump is sent through SendCommand, it also appears in the history list. For
    ''' example, with gDmpFileIndUD = 7 the command is dump
    ''' "C:/evolver/communication/history/Temp_Dump_file7.dmp", gDmpFileInd becomes 7 and
    ''' gDmpFileIndUD becomes 8.
    ''' </summary>
    Public Sub DumpCurrent()

        gDmpFileInd = gDmpFileIndUD

        Dim tmpstr As String = bwdpath + gDmpFilePath + gTempUndoFile + gDmpFileIndUD.ToString + ".dmp"

        tmpstr = tmpstr.Replace("\", "/")

        tmpstr = "dump " & """" & tmpstr & """"

        SendCommand(tmpstr, gSEProcess)

        gDmpFileIndUD = gDmpFileIndUD + 1
        ' Slot 500 is still written; the index then becomes 501, which exceeds maxdump, so it
        ' resets to 0 and the next dump overwrites file 0.
        If gDmpFileIndUD > maxdump Then gDmpFileIndUD = 0
    End Sub

    ''' <summary>
    ''' Clears the energy bar and list on the total-energy form, resets the counters to zero and
    ''' skipsize to 1; of tearray, only element 0 is cleared.
    ''' </summary>
    Public Sub Total_Energy_Reset()
        gTotalEnergy.total_energy_bar.Value = 0
        gTotalEnergy.total_energy_text.Items.Clear()
        total_energy = 0
        i_total_energy = 0
        skipsize = 1
        tearraycount = 0
        tearraysize = 0
        tearray(0) = 0
    End Sub

#End Region

End Module
