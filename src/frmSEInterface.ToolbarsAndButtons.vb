' Event handlers for the main form's menus, toolbar buttons and mouse clicks, each turning a user
' action into one or more text commands for the child process held in gSEProcess. Most handlers
' first call ChangeMode when gCommandMode is False, then pass commands through SendCommand or
' ProcessCommand; the view buttons instead wrap a single key between ProcessCommand("s") and
' ProcessCommand("q"). Undo and redo walk a ring of numbered dump files from 0 to maxdump, sharing
' gDmpFileInd and gDmpFileIndUD. Flags such as hiRequestFlag and lrRequestFlag are raised before
' histogram requests and cleared together by the force-stop button. The last two methods check an
' exported PostScript file name and parse its points into VerticesX and VerticesY.
Option Strict Off
Option Explicit On

Imports System.IO

Partial Public Class frmSEInterface
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Relative path, so Process.Start resolves it against the current working directory and opens
    ''' it with the program associated with .htm files.
    ''' </summary>
    Private Const DOCPATH As String = "doc\evolver.htm"


    ' Save facet list to a file
    Private Sub mnuFacetFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFacetFile.Click
        Dim ReturnedFileVEF As String = ""
        Dim FacetResponse As String = ""
        ' ChangeMode runs only when gCommandMode is False; most handlers in this file use the same
        ' guard before sending anything.
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' Cancel ends the handler with nothing sent; any other result takes the chosen file name.
        If dlgSaveFileVEF.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            ReturnedFileVEF = dlgSaveFileVEF.FileName()
            ' Backslashes become forward slashes before the path is placed inside a quoted command
            ' string; every path sent from this file gets the same treatment.
            ReturnedFileVEF = ReturnedFileVEF.Replace("\", "/")
        Else
            Exit Sub
        End If
        ' Only the exact strings "0", "1" and "2" produce a command. Anything else, including the
        ' empty string InputBox returns on Cancel, sends nothing even though a file was already
        ' chosen.
        FacetResponse = InputBox("Facet type = ? 0 for all, 1 for not fixed, 2 for fixed", "Type of facet exported", "0")
        If FacetResponse = "0" Then
            ' Each printed line holds the facet id and then the oid of its first three edges, tab
            ' separated, with the oids padded to eight places. The three branches differ only in
            ' the where filter on fixed.
            SendCommand("{foreach facet ff do {printf ""%d\t %8d\t %8d\t %8d\n"", ff.id, ff.edge[1].oid, ff.edge[2].oid, ff.edge[3].oid} } >>> """ & ReturnedFileVEF & """", gSEProcess)
        ElseIf FacetResponse = "1" Then
            SendCommand("{foreach facet ff where not fixed do {printf ""%d\t %8d\t %8d\t %8d\n"", ff.id, ff.edge[1].oid, ff.edge[2].oid, ff.edge[3].oid} } >>> """ & ReturnedFileVEF & """", gSEProcess)
        ElseIf FacetResponse = "2" Then
            SendCommand("{foreach facet ff where fixed do {printf ""%d\t %8d\t %8d\t %8d\n"", ff.id, ff.edge[1].oid, ff.edge[2].oid, ff.edge[3].oid} } >>> """ & ReturnedFileVEF & """", gSEProcess)
        End If
    End Sub

    Private Sub mnuPostScript_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPostScript.Click
        PostScript()
    End Sub

    ''' <summary>
    ''' The five flags are set through ProcessCommand before the postscript command goes out through
    ''' SendCommand, so the export runs with ps_colorflag and gridflag on and the other three off.
    ''' Nothing is changed when the dialog is cancelled.
    ''' </summary>
    Private Sub PostScript()

        Dim PostScriptCmd As String
        If (gCommandMode = False) Then
            ChangeMode()
        End If
        If dlgSaveFileEPS.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            Dim returnedFile As String = dlgSaveFileEPS.FileName()
            returnedFile = returnedFile.Replace("\", "/")
            ' Builds the command with the path in double quotes, for example postscript
            ' "C:/out/shape.eps".
            PostScriptCmd = "postscript " & """" & returnedFile & """"

            ProcessCommand("ps_colorflag on")
            ProcessCommand("gridflag on")
            ProcessCommand("crossingflag off")
            ProcessCommand("labelflag off")
            ProcessCommand("full_bounding_box off")

            SendCommand(PostScriptCmd, gSEProcess)
        End If

    End Sub

    ' Show deltax deltay deltaz of the geomertry
    Private Sub mnuGeomPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGeomPrn.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' The three assignments run between quiet and quiet off; only the printf at the end writes
        ' the result.
        SendCommand("quiet", gSEProcess)
        ' Each delta is the spread of one coordinate over the vertices that are not fixed: x
        ' values from -1.5 to 2.0 give delta_x = 3.5. The printf shows all three with six decimals
        ' in fields eleven wide.
        SendCommand("delta_x := max(vertex where not fixed, x)- min(vertex where not fixed, x)", gSEProcess)
        SendCommand("delta_y := max(vertex where not fixed, y)- min(vertex where not fixed, y)", gSEProcess)
        SendCommand("delta_z := max(vertex where not fixed, z)- min(vertex where not fixed, z)", gSEProcess)
        SendCommand("printf ""dx: %11.6f  dy: %11.6f  dz: %11.6f\n"", delta_x, delta_y, delta_z", gSEProcess)
        SendCommand("quiet off", gSEProcess)
    End Sub

    Private Sub mnuRectCyl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRectCyl.Click
        ' The parameter form's list and both text boxes are cleared and the form hidden before the
        ' prebuilt form opens, so no old entries remain on it.
        gfrmParameters.plist.Items.Clear()
        gfrmParameters.txtName.Clear()
        gfrmParameters.txtValue.Clear()
        gfrmParameters.Hide()
        My.Forms.frmPrebuiltSqrCyl.Show()
    End Sub

    Private Sub mnuDataBaseOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDataBaseOpenFile.Click
        My.Forms.frmCallDataBase.Show()
    End Sub

    Private Sub mnuDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDoc.Click
        Call Process.Start(DOCPATH)
    End Sub

    Private Sub mnuHelpGeneral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpGeneral.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("h")
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim about As frmAbout
        ' Shown modally, so the main form waits until the about box is closed.
        about = New frmAbout
        about.ShowDialog()
    End Sub

    Private Sub tsbFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFileOpen.Click
        LoadFEDMP()
    End Sub

    Private Sub tsbFileDump_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFileDump.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        Dim DumpCmd As String
        ' On Cancel nothing is sent; otherwise a dump command with the quoted path runs between
        ' quiet on and quiet off.
        If dlgSaveFile.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            Dim returnedFile As String = dlgSaveFile.FileName()
            returnedFile = returnedFile.Replace("\", "/")
            DumpCmd = "dump " & """" & returnedFile & """"
            SendCommand("quiet on", gSEProcess)
            SendCommand(DumpCmd, gSEProcess)
            SendCommand("quiet off", gSEProcess)
        End If
    End Sub

    ''' <summary>
    ''' Steps gDmpFileInd back one place in a ring from 0 to maxdump and loads that numbered dump
    ''' file; from 0 it wraps to maxdump. If the new index equals gDmpFileIndUD, the step is
    ''' reversed, so that slot is never loaded. With gDmpFileInd 3 and gDmpFileIndUD 2, the index
    ''' moves to 2, matches, and returns to 3 with nothing loaded.
    ''' </summary>
    Private Sub tsbUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbUndo.Click
        gDmpFileInd = gDmpFileInd - 1
        Dim tempdmpfile As String
        If gDmpFileInd < 0 Then
            gDmpFileInd = maxdump
        End If
        If gDmpFileInd = gDmpFileIndUD Then
            gDmpFileInd = gDmpFileInd + 1
            If gDmpFileInd > maxdump Then
                gDmpFileInd = 0
            End If
        Else
            ' The file name is bwdpath, the history folder, gTempUndoFile and the index, so index
            ' 4 gives a name ending in 4.dmp inside communication\history.
            tempdmpfile = bwdpath & "communication\history\" & gTempUndoFile & gDmpFileInd.ToString & ".dmp"
            If (gCommandMode = False) Then
                ChangeMode()
            End If
            If File.Exists(tempdmpfile) Then
                tempdmpfile = tempdmpfile.Replace("\", "/")
                ' The load runs between quietload on and quietload off. Only after a successful
                ' load are Total_Energy_Reset and the i command run, in that order.
                SendCommand("quietload on", gSEProcess)
                SendCommand("load " & """" & tempdmpfile & """", gSEProcess)
                SendCommand("quietload off", gSEProcess)
                Total_Energy_Reset()
                SendCommand("i", gSEProcess)
            Else
                ' A missing file reverses the step with the same wrap, leaving the index where it
                ' started. Unlike redo, no message is shown.
                gDmpFileInd = gDmpFileInd + 1
                If gDmpFileInd > maxdump Then
                    gDmpFileInd = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of tsbUndo_Click: moves forward one slot, wrapping from maxdump to 0, and will not
    ''' land on gDmpFileIndUD. For example, gDmpFileInd 5 with gDmpFileIndUD 6 stays at 5.
    ''' </summary>
    Private Sub tsbRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRedo.Click
        gDmpFileInd = gDmpFileInd + 1
        Dim tempdmpfile As String
        If gDmpFileInd > maxdump Then
            gDmpFileInd = 0
        End If
        If gDmpFileInd = gDmpFileIndUD Then
            gDmpFileInd = gDmpFileInd - 1
            If gDmpFileInd < 0 Then
                gDmpFileInd = maxdump
            End If
        Else
            tempdmpfile = bwdpath & "communication\history\" & gTempUndoFile & gDmpFileInd.ToString & ".dmp"
            If (gCommandMode = False) Then
                ChangeMode()
            End If
            ' The load sequence is the same as in undo: quietload on, load, quietload off, then
            ' Total_Energy_Reset and i.
            If File.Exists(tempdmpfile) Then
                tempdmpfile = tempdmpfile.Replace("\", "/")
                SendCommand("quietload on", gSEProcess)
                SendCommand("load " & """" & tempdmpfile & """", gSEProcess)
                SendCommand("quietload off", gSEProcess)
                Total_Energy_Reset()
                SendCommand("i", gSEProcess)
            Else
                MessageBox.Show("Error: cannot open dump file " & tempdmpfile)
                ' As in undo, the step is reversed and the index stays where it was.
                gDmpFileInd = gDmpFileInd - 1
                If gDmpFileInd < 0 Then
                    gDmpFileInd = maxdump
                End If
            End If
        End If
    End Sub


    Private Sub CutToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripButton.Click

    End Sub

    Private Sub tsbShowGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbShowGraph.Click
        If (gCommandMode = False) Then
            ChangeMode()
        End If
        SendCommand("showq", gSEProcess)
    End Sub

    ''' <summary>
    ''' Pattern for this and the view buttons below, through tsbHelpScreen_Click: when gGraphicsMode
    ''' is False, ProcessCommand("s") runs first, then one key is sent through SendCommand, then
    ''' ProcessCommand("q"). The buttons differ only in the key.
    ''' </summary>
    Private Sub tsbTipUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbTipUp.Click
        If (gGraphicsMode = False) Then
            ProcessCommand("s")
        End If
        SendCommand("u", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub tsbTipDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbTipDown.Click
        If gGraphicsMode = False Then
            ProcessCommand("s")
        End If
        SendCommand("d", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub tsbRotateLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRotateLeft.Click
        If (gGraphicsMode = False) Then
            ProcessCommand("s")
        End If
        SendCommand("l", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub tsbRotateRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRotateRight.Click
        If (gGraphicsMode = False) Then
            ProcessCommand("s")
        End If
        SendCommand("r", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub tsbRotateClockwise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRotateClockwise.Click
        If (gGraphicsMode = False) Then
            ProcessCommand("s")
        End If
        SendCommand("c", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub tsbRotateCClockwise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRotateCClockwise.Click
        If (gGraphicsMode = False) Then
            ProcessCommand("s")
        End If
        SendCommand("C", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub tsbZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbZoomIn.Click
        If (gGraphicsMode = False) Then
            ProcessCommand("s")
        End If
        SendCommand("z", gSEProcess)
        ProcessCommand("q")
    End Sub


    Private Sub tsbShrink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbShrink.Click
        If (gGraphicsMode = False) Then
            ProcessCommand("s")
        End If
        ' The key here is also "s", the same letter as the guard, but this one goes through
        ' SendCommand.
        SendCommand("s", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub tsbReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbReset.Click
        If (gGraphicsMode = False) Then
            ProcessCommand("s")
        End If
        SendCommand("R", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub tsbShowEdge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbShowEdge.Click
        If (gGraphicsMode = False) Then
            ProcessCommand("s")
        End If
        SendCommand("e", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub tsbHideSurf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbHideSurf.Click
        If (gGraphicsMode = False) Then
            ProcessCommand("s")
        End If
        SendCommand("H", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub tsbBoundBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBoundBox.Click
        If (gGraphicsMode = False) Then
            ProcessCommand("s")
        End If
        SendCommand("b", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub tsbTorusSurf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbTorusSurf.Click
        If (gGraphicsMode = False) Then
            ProcessCommand("s")
        End If
        SendCommand("t", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub tsbFacetOnConstr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFacetOnConstr.Click
        If Not (gGraphicsMode) Then
            ProcessCommand("s")
        End If
        SendCommand("w", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub tsbFacetOnBond_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFacetOnBond.Click
        If (gGraphicsMode = False) Then
            ProcessCommand("s")
        End If
        SendCommand("B", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub tsbConvConcEdge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbConvConcEdge.Click
        If (gGraphicsMode = False) Then
            ProcessCommand("s")
        End If
        SendCommand("v", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub tsbIncColorNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbIncColorNum.Click
        If (gGraphicsMode = False) Then
            ProcessCommand("s")
        End If
        SendCommand("+", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub tsbDecColorNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDecColorNum.Click
        If gGraphicsMode = False Then
            ProcessCommand("s")
        End If
        SendCommand("-", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub tsbHelpScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbHelpScreen.Click
        If (gGraphicsMode = False) Then
            ProcessCommand("s")
        End If
        SendCommand("?", gSEProcess)
        ProcessCommand("q")
    End Sub

    ''' <summary>
    ''' Unlike the buttons above, q is sent through SendCommand, and no ProcessCommand("q") follows.
    ''' </summary>
    Private Sub tsbExitGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (gGraphicsMode = False) Then
            ProcessCommand("s")
        End If
        SendCommand("q", gSEProcess)
    End Sub

    Private Sub btnPrintInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintInfo.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' Sends i, then prints how many vertices are not fixed, counted by id.
        SendCommand("i", gSEProcess)
        SendCommand("print count(vertex where not fixed, id)", gSEProcess)

    End Sub

    Private Sub btnModel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModel.Click
        Dim modeltype As String = ""

        If gCommandMode = False Then
            ChangeMode()
        End If
        ' Blank input, including the empty string InputBox returns on Cancel, stops quietly. Text
        ' that IsNumeric rejects shows a message. Otherwise the text is appended to M, so 2 sends
        ' M 2.
        modeltype = InputBox("Model type = ? 1 for LINEAR, 2 for QUADRATIC, > 2 for Lagrange", "Model Type", "2", 250, 250)
        If modeltype.Trim = "" Then
            Return
        End If
        If Not IsNumeric(modeltype) Then
            ShowMessage("Please enter an integer!")
            Return
        End If
        SendCommand("M " & modeltype, gSEProcess)

    End Sub

    ' Refine the mesh
    Private Sub btnRefine_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnRefine.MouseDown
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' A left click refines through ProcessCommand. A right click raises lrRequestFlag before
        ' requesting the histogram of lengths of edges that are not fixed; btnForceStop_Click
        ' clears that flag. Other buttons do nothing beyond the mode switch.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ProcessCommand("r")
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            lrRequestFlag = True
            SendCommand("histogram(edge where not fixed, length)", gSEProcess)
        End If
    End Sub

    ' Eliminate short edges.
    Private Sub btnElimEdge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElimEdge.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' Sends the single key t in command mode; in tsbTorusSurf_Click the same letter is sent on
        ' the graphics side instead.
        SendCommand("t", gSEProcess)
    End Sub

    ' Toggle conjugate gradient on or off.
    Private Sub btnTogConjGrad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTogConjGrad.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        SendCommand("U", gSEProcess)
    End Sub

    'Equiangulation, choose u for common equiangulation; u x for no more than x times of equiangulation.
    Private Sub btnEquiangulation_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEquiangulation.MouseDown
        Dim numEquiangulation As String = ""
        Dim tmpstr As String = ""
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' A left click sends u. A right click asks for a count and sends u followed by it, so 3
        ' gives u 3, after the same blank and IsNumeric checks as btnModel_Click.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            tmpstr = "u"
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            numEquiangulation = InputBox("How many time(s)?", "Equiangulation", "1", 250, 250)
            If numEquiangulation.Trim = "" Then
                Return
            End If
            If Not IsNumeric(numEquiangulation) Then
                ShowMessage("Please enter an integer!")
                Return
            End If
            tmpstr = "u " & numEquiangulation
        End If
        ProcessCommand(tmpstr)
    End Sub

    ' To make the mesh smoother, average vertices repeatedly. 
    ' Left click: one time vertex averaging.
    ' Right click: multiple time (users set) of vertex averaging.
    Private Sub btnVertexAveraging_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnVertexAveraging.MouseDown
        Dim numVaverage As String = ""
        Dim tmpstr As String = ""
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' Any button other than left takes the prompted path, so a middle click also asks for a
        ' count; entering 4 gives V 4.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            tmpstr = "V"
        Else
            numVaverage = InputBox("How many times?", "Vertex Averaging", "1", 250, 250)
            If numVaverage.Trim = "" Then
                Return
            End If
            If Not IsNumeric(numVaverage) Then
                ShowMessage("Please enter an integer!")
                Return
            End If
            tmpstr = "V " & numVaverage
        End If
        ProcessCommand(tmpstr)
    End Sub


    Private Sub tbBatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBatch.Click
        ' Reuses the menu handler and passes on the same sender and event arguments.
        mnuLoadCommands_Click(sender, e)
    End Sub

    ' Sends general command input
    Private Sub btnGeneralCommand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGeneralCommand.Click
        Dim ReturnedCmd As String = ""

        If gCommandMode = False Then
            ChangeMode()
        End If
        ' The default text is help. Blank input stops. Purely numeric input is refused, the
        ' reverse of the check in btnModel_Click, because a bare number is not accepted as a
        ' command here.
        ReturnedCmd = InputBox("Command = ?", "Command Input", "help", 250, 250)
        If ReturnedCmd.Trim() = "" Then
            Return
        End If
        If IsNumeric(ReturnedCmd) Then
            ShowMessage("Please enter a command!")
            Return
        End If
        SendCommand(ReturnedCmd, gSEProcess)

    End Sub

    ' Display histogram data.
    Private Sub btnHistogram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistogram.Click
        ' While hiRequestFlag is True, a click does nothing, so a new request cannot start until
        ' the flag is cleared, as btnForceStop_Click does.
        If hiRequestFlag = True Then
        Else
            If gCommandMode = False Then
                ChangeMode()
            End If
            ' The histogram form's list is reset, and its first line names the edge histogram
            ' before either request is sent.
            gfrmHistogram.ListBox1.Items.Clear()
            gfrmHistogram.ListBox1.Items.Add("histogram(edge where not fixed, length)")
            ' The flag is raised before each of the two requests: edge lengths first, then facet
            ' areas.
            hiRequestFlag = True
            SendCommand("histogram(edge where not fixed, length)", gSEProcess)
            hiRequestFlag = True
            SendCommand("histogram(facet where not fixed, area)", gSEProcess)
        End If

    End Sub

    ' Set view transformation expression.
    Private Sub btnTransformExpr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransformExpr.Click
        Dim ptn As String = ""
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' If transforms are off, they are turned on first, keeping gTransformToggle and the toggle
        ' button's text in step with what was sent.
        If gTransformToggle = False Then
            SendCommand("transforms on", gSEProcess)
            gTransformToggle = True
            btnTransformToggle.Text = "Trans on"
        End If
        ptn = InputBox("What is your transform_expr?", "Input the view transfrom expression", "", 250, 250)
        ' The input is placed between double quotes as typed, with no check on its content.
        SendCommand("transform_expr " & """" & ptn & """", gSEProcess)

    End Sub

    Private Sub btnTransformToggle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransformToggle.Click
        ' Flips the state. The Return after turning transforms off is what stops the second If
        ' from turning them straight back on.
        If gTransformToggle = True Then
            SendCommand("transforms off", gSEProcess)
            gTransformToggle = False
            btnTransformToggle.Text = "Trans off"
            Return
        End If
        If gTransformToggle = False Then
            SendCommand("transforms on", gSEProcess)
            gTransformToggle = True
            btnTransformToggle.Text = "Trans on"
        End If
    End Sub

    ' Go command
    ' Left click: 1 geometry evolution action.
    ' Right click: multiple time (users set) of geometry evolution action.
    ' Evolution is energy reduction.
    Private Sub btnGo_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnGo.MouseDown
        Dim goCmd As String = ""
        Dim tmpstr As String = ""
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' A left click sends g. A right click asks for a step count with default 5, so 20 gives g
        ' 20, after the blank and IsNumeric checks.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            tmpstr = "g"
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            goCmd = InputBox("How many step(s)?", "Go Command", "5", 250, 250)
            If goCmd.Trim = "" Then
                Return
            End If
            If Not IsNumeric(goCmd) Then
                ShowMessage("Please enter an integer!")
                Return
            End If
            tmpstr = "g " & goCmd
        End If

        ProcessCommand(tmpstr)

    End Sub

    ' btnGoTen command
    Private Sub btnGoTen_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnGoTen.MouseDown
        Dim tmpstr As String
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' btnGoTen's text is itself the command: a right click edits it and a left click runs
        ' whatever the button shows. Empty input keeps the old text, so Cancel changes nothing.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            tmpstr = InputBox("Change Script Command", "Enter new command", btnGoTen.Text, 250, 250)
            If tmpstr <> "" Then
                btnGoTen.Text = tmpstr
            End If
            Return
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ProcessCommand(btnGoTen.Text)
            Return
        End If
    End Sub


    ' GoVug command.
    ' Left click: 1 geometry evolution action.
    ' Right click: multiple time (users set) of geometry evolution action.
    ' GoVug is used for visualizing energy reduction. 
    Private Sub btnGoGo_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnGoGo.MouseDown
        Dim goCmd As String = ""

        If gCommandMode = False Then
            ChangeMode()
        End If
        ' Same as btnGo_MouseDown but with go_vug, and any non-left button takes the prompted
        ' path; 8 gives go_vug 8.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ProcessCommand("go_vug")
        Else
            goCmd = InputBox("How many step(s)?", "go_vug Command", "5", 250, 250)
            If goCmd.Trim = "" Then
                Return
            End If
            If Not IsNumeric(goCmd) Then
                ShowMessage("Please enter an integer!")
                Return
            End If
            ProcessCommand("go_vug " & goCmd)
        End If

    End Sub


    Private Sub tbCrun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbCrun.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' Runs script_converg through ProcessCommand, then assigns converg_idx through
        ' SendCommand, in that order.
        ProcessCommand("script_converg")
        SendCommand("converg_idx:=3", gSEProcess)
    End Sub

    ' Send hessian command
    Private Sub btnHessian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHessian.Click, mnuHessian.Click
        ' Handles both the toolbar button and the menu item.
        SendCommand("hessian", gSEProcess)
    End Sub

    ' Send eigenprobe command
    Private Sub btnEigenStudy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEigenStudy.Click
        SendCommand("eigenprobe 0", gSEProcess)
    End Sub

    ' Saddle the geometry
    Private Sub btnSaddle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaddle.Click
        SendCommand("saddle", gSEProcess)
    End Sub

    ' Send print command.
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim printCmd As String = ""

        If gCommandMode = False Then
            ChangeMode()
        End If
        printCmd = InputBox("Print ?", "Print detail information", "", 250, 250)
        If printCmd.Trim = "" Then
            Return
        End If
        If IsNumeric(printCmd) Then
            ShowMessage("Please enter a command!")
            Return
        End If
        SendCommand("print " & printCmd, gSEProcess)

    End Sub

    ' Halt go commands
    Private Sub btnForceStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForceStop.Click
        ' Clears each request and capture flag used elsewhere, including hiRequestFlag and
        ' lrRequestFlag raised by the histogram and refine handlers, then hides the histogram
        ' form.
        A_Flag = False
        updateflag = False
        A_Collection_Flag = False
        Get_Target_Next_Flag = False
        Target_To_Parameter_Flag = False
        updateflag = False
        lrBeginCapturingFlag = False
        lrRequestFlag = False
        hiBeginCapturingFlag = False
        hiRequestFlag = False
        hi2Flag = False
        gBody1target = False
        body1targetflag = False

        gfrmHistogram.Hide()


        ' A single '0' character is written to FITBRsw and flushed at once, so it is not left in
        ' the writer's buffer; Interrupt_Click writes the same character.
        FITBRsw.Write("0"c)
        FITBRsw.Flush()

        If gCommandMode = False Then
            ChangeMode()
        End If
        ' After the mode switch, s and then q are sent.
        SendCommand("s", gSEProcess)
        SendCommand("q", gSEProcess)

    End Sub

    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' gList holds the last list argument accepted and is offered as the default. Blank input
        ' restores it and sends nothing; otherwise the input replaces gList, and list followed by
        ' it is sent.
        gListResponse = gList
        gListResponse = InputBox("List ?", "List information", gListResponse, 250, 250)
        If gListResponse.Trim = "" Then
            gListResponse = gList
            Return
        Else
            gList = gListResponse
        End If
        SendCommand("list " & gList, gSEProcess)
    End Sub

    Private Sub Interrupt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FITBRsw.Write("0"c)
        FITBRsw.Flush()
    End Sub

    Private Sub frmSEInterface_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Closing goes ahead only if CheckExit returns True, and the child process is then killed
        ' if it is still running. Otherwise e.Cancel keeps the form open.
        If CheckExit() Then
            If Not gSEProcess.HasExited Then
                gSEProcess.Kill()
            End If
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the file name ends in .ps or .eps; otherwise it shows a message and
    ''' returns False.
    ''' </summary>
    Private Function CheckPSFile(ByVal FN As String) As Boolean
        Dim FP() As String
        ' Splitting on backslash and keeping the last piece leaves only the file name, so a dot in
        ' a folder name is not taken as the extension.
        FP = FN.Split("\".ToCharArray)
        FN = FP(FP.GetUpperBound(0))
        FP = FN.Split(".".ToCharArray)
        ' The text after the last dot of the file name is the extension tested, ignoring case;
        ' "C:\data\shape.v2.EPS" gives "eps" and passes, a name with no dot does not.
        If FP(FP.GetUpperBound(0)).ToLower <> "ps" And FP(FP.GetUpperBound(0)).ToLower <> "eps" Then
            ShowMessage("Invalid PS file")
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Finds the first line starting with "(0) ACADLayer", cuts a fixed-length prefix from it, and
    ''' joins the coordinate text that follows into one space-separated string. It then fills
    ''' VerticesX and VerticesY with Sides points and calls AdjustLength.
    ''' </summary>
    Private Sub ReadPSFile(ByVal FN As String)
        Dim sPoints As String = ""
        Dim TokensPerVertex As Integer = 3
        Dim psFile As StreamReader = File.OpenText(FN)
        Dim tmpline As String
        Do While psFile.Peek <> -1
            tmpline = psFile.ReadLine
            If tmpline.StartsWith("(0) ACADLayer") Then
                tmpline = tmpline.Remove(0, Math.Min(47, tmpline.Length))
                ' A gs remainder sets FixedDraw and moves on to the next line, and a following
                ' line ending in np is skipped too; the coordinate text starts on the line reached
                ' after that.
                If tmpline.StartsWith("gs") Then
                    FixedDraw = True
                    tmpline = psFile.ReadLine
                    If tmpline.EndsWith("np") Then 'discard the layering information
                        tmpline = psFile.ReadLine
                    End If
                End If
                sPoints = tmpline
                tmpline = psFile.ReadLine
                ' Coordinate lines are joined with spaces up to the "showpage" line or the end of
                ' the file. Only the first marker line in the file is read.
                While tmpline IsNot Nothing AndAlso Not tmpline.StartsWith("showpage")
                    sPoints &= " " & tmpline
                    tmpline = psFile.ReadLine
                End While
                sPoints = sPoints.Trim()
                Exit Do
            End If
        Loop
        psFile.Close()
        ' Split with no arguments breaks on white space. Each point takes three tokens, two
        ' numbers and an operator, so 9 tokens give Sides = 3. If no marker line is found, sPoints
        ' stays empty, Split yields one empty token and Sides is 0, leaving both arrays empty.
        Dim segments() As String = sPoints.Split
        Sides = segments.Length \ TokensPerVertex

        ' With FixedDraw set, one point fewer is kept.
        If FixedDraw Then
            Sides -= 1
        End If
        ReDim VerticesX(Sides - 1)
        ReDim VerticesY(Sides - 1)

        Dim i As Integer
        Dim j As Integer = 0
        For i = 0 To VerticesX.GetUpperBound(0)
            ' The operator token follows each pair, so it is skipped before the next pair is read.
            ' For "10 20 m 30 40 l 50 60 l", i=0 reads 10 and 20, i=1 skips m at index 2 and reads
            ' 30 and 40, and i=2 skips l at index 5 and reads 50 and 60.
            If segments(j) = "m" Or segments(j) = "l" Then
                j += 1
            End If
            VerticesX(i) = CDbl(segments(j))
            j += 1
            VerticesY(i) = CDbl(segments(j))
            j += 1
        Next

        ' Called only after both arrays are filled.
        AdjustLength()

    End Sub
End Class
