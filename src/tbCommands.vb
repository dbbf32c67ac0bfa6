''' <summary>
''' Toolbar form whose buttons turn clicks into command strings and pass them to gSEProcess, either
''' directly through SendCommand or through ProcessCommand. Most handlers first call ChangeMode when
''' gCommandMode is False, and only then send anything. Buttons wired to MouseDown use a left press
''' for the plain command and a right press for an InputBox prompt whose answer is checked with
''' IsNumeric; an empty or cancelled answer sends nothing. State is shared through globals:
''' gComTBOpened tracks visibility, gTransformToggle mirrors the transform button caption, and gList
''' and LrValue remember earlier answers between presses.
''' </summary>
Public Class tbCommands
    Private Sub tbCommands_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Set on each load so the rest of the program sees the toolbar as open; the Closing
        ' handler clears it again.
        gComTBOpened = True


        Dim iWidth As Integer

        iWidth = Screen.PrimaryScreen.Bounds.Width

        ' The toolbar width is tied to the primary screen's width, leaving 524 pixels free; on a
        ' 1920-pixel screen gComTB becomes 1396 wide. A screen narrower than 524 would give a
        ' negative width.
        gComTB.Width = iWidth - 524

    End Sub

    Private Sub tbCommands_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Closing is always cancelled and the form hidden, so the form instance and its button
        ' state stay alive.
        gComTBOpened = False ' causes it to not be selected in the Windows menu
        e.Cancel = True
        Me.Hide()

    End Sub

    Private Sub tbCommands_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clears a separate global from the one the Closing handler resets; because Closing always
        ' cancels, this runs only when the form is really disposed.
        gtbCommands = False
    End Sub

    Private Sub tbCommands_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter

    End Sub

    Private Sub btnAdjustValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdjustValues.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' The mode switch must come before the command so that the single letter is sent in
        ' command mode.
        SendCommand("A", gSEProcess)
    End Sub

    Private Sub btnAdjVolOrPre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdjVolOrPre.Click
        Dim newVolume As String
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' InputBox returns an empty string on Cancel, so Cancel and a blank entry both end the
        ' handler without sending.
        newVolume = InputBox("New volume", "b Command", "1", 250, 250)
        If newVolume.Trim <> "" Then
            ' IsNumeric also accepts values such as 2.5 or 1e3, which are forwarded exactly as
            ' typed despite the integer prompt.
            If Not IsNumeric(newVolume) Then
                ShowMessage("Please enter an integer!")
                Exit Sub
            End If
        Else
            Exit Sub
        End If
        ' The value is sent as its own line right after "b", so the two calls must stay in this
        ' order.
        SendCommand("b", gSEProcess)
        SendCommand(newVolume, gSEProcess)
    End Sub


    Private Sub btnShowVolInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowVolInfo.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        SendCommand("v", gSEProcess)
    End Sub

    Private Sub btnPrintInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintInfo.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        SendCommand("i", gSEProcess)
        ' Two commands go out back to back: "i" first, then a print of how many vertices are not
        ' fixed.
        SendCommand("print count(vertex where not fixed, id)", gSEProcess)

    End Sub

    Private Sub btnRefine_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnRefine.MouseDown
        Dim refineFixedEdges As String = ""


        If gCommandMode = False Then
            ChangeMode()
        End If
        ' MouseDown fires for any button; a middle press matches neither branch, so only the mode
        ' switch happens.
        If e.Button() = MouseButtons.Left Then
            ProcessCommand("r")
        ElseIf e.Button() = MouseButtons.Right Then
            ' LrValue is global and serves as the prompt's default, so the last threshold entered
            ' is offered again next time.
            LrValue = InputBox("Threshold value = ? (Run histogram first if you want to determine)", _
                                "Threshold value of the length for edge refinement", LrValue, 250, 250)

            If LrValue.Trim <> "" Then
                If Not IsNumeric(LrValue) Then
                    ShowMessage("Please enter a real number!")
                    Exit Sub
                End If

                refineFixedEdges = InputBox("Refine what edges ? 1: not fixed, 2: fixed", _
                        "Edge selection", "1", 250, 250)

                ' Any answer other than exactly "1" or "2", including Cancel, sends nothing, and
                ' lr is then not assigned.
                If refineFixedEdges = "1" Then

                    ' lr is set in its own command before the refine that reads it; for example,
                    ' an entry of 0.3 sends "lr:=0.3" and then "refine edge where not fixed and
                    ' length > lr".
                    SendCommand("lr:=" & LrValue, gSEProcess)
                    ProcessCommand("refine edge where not fixed and length > lr")
                ElseIf refineFixedEdges = "2" Then
                    SendCommand("lr:=" & LrValue, gSEProcess)
                    ProcessCommand("refine edge where fixed and length > lr")
                End If
            Else
                Exit Sub
            End If
        End If
    End Sub

    Private Sub btnElimEdge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElimEdge.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        SendCommand("t", gSEProcess)
    End Sub


    Private Sub btnTogConjGrad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTogConjGrad.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        SendCommand("U", gSEProcess)
    End Sub

    Private Sub btnEquiangulation_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEquiangulation.MouseDown
        Dim howManyTimes As String = ""
        Dim equiangulation As String = ""

        If gCommandMode = False Then
            ChangeMode()
        End If
        If e.Button() = MouseButtons.Left Then
            ' A middle press leaves equiangulation empty, so ProcessCommand receives "" at the end
            ' of the handler.
            equiangulation = "u"
        ElseIf e.Button() = MouseButtons.Right Then
            howManyTimes = InputBox("How many time(s)?", "Equiangulation", "1", 250, 250)
            If howManyTimes.Trim <> "" Then
                If Not IsNumeric(howManyTimes) Then
                    ShowMessage("Please enter an integer!")
                    Exit Sub
                Else
                    ' Builds the counted form; an answer of 3 yields "u 3".
                    equiangulation = "u " & howManyTimes
                End If
            Else
                Exit Sub
            End If
        End If
        ProcessCommand(equiangulation)
    End Sub

    Private Sub btnVertexAveraging_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnVertexAveraging.MouseDown
        Dim howManyTimes As String = ""
        Dim vc As String = ""

        If gCommandMode = False Then
            ChangeMode()
        End If
        If e.Button = MouseButtons.Left Then
            vc = "V"
        Else
            howManyTimes = InputBox("How many times?", "Vertex Averaging", "1", 250, 250)
            If howManyTimes.Trim <> "" Then
                If Not IsNumeric(howManyTimes) Then
                    ShowMessage("Please enter an integer!")
                    Exit Sub
                Else
                    vc = "V " & howManyTimes
                End If
            Else
                Exit Sub
            End If
        End If
        ProcessCommand(vc)
    End Sub

    Private Sub btnModel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModel.Click
        Dim Model As String = ""

        If gCommandMode = False Then
            ChangeMode()
        End If
        Model = InputBox("Model type = ? 1 for LINEAR, 2 for QUADRATIC, > 2 for Lagrange", _
                 "Model Type", "2", 250, 250)
        If Model.Trim <> "" Then
            If Not IsNumeric(Model) Then
                ShowMessage("Please enter an integer!")
                Exit Sub
            Else
                ' The answer is appended unchanged, so 2 sends "M 2". Values above 2 are passed
                ' through just the same.
                SendCommand("M " & Model, gSEProcess)
            End If
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnGeneralCommand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGeneralCommand.Click
        Dim GeneralCommand As String = ""

        If gCommandMode = False Then
            ChangeMode()
        End If
        GeneralCommand = InputBox("Command = ?", "Command Input", "help", 250, 250)
        If GeneralCommand.Trim <> "" Then
            ' A purely numeric answer is refused here, which is the reverse of the other prompts;
            ' the default text is "help".
            If IsNumeric(GeneralCommand) Then
                ShowMessage("Please enter a command!")
                Exit Sub
            Else
                SendCommand(GeneralCommand, gSEProcess)
            End If
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnHistogram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistogram.Click
        Dim Histogram As String = ""

        If gCommandMode = False Then
            ChangeMode()
        End If

        Histogram = InputBox("Histogram of  = ? 1 for edge length, 2 for facet area", _
                 "Histogram", "1", 250, 250)

        If Histogram.Trim <> "" Then
            If Not IsNumeric(Histogram) Then
                ShowMessage("Please enter an integer!")
                Exit Sub
            Else
                ' A numeric answer other than "1" or "2" passes validation but sends nothing.
                If Histogram = "1" Then
                    SendCommand("histogram(edge where not fixed, length)", gSEProcess)
                ElseIf Histogram = "2" Then
                    SendCommand("histogram(facet where not fixed, area)", gSEProcess)
                End If
            End If
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnEigenStudy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEigenStudy.Click
        ' This button and the next two send at once, without the ChangeMode check that the other
        ' buttons make.
        SendCommand("eigenprobe 0", gSEProcess)
    End Sub

    Private Sub btnHessian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHessian.Click
        SendCommand("hessian", gSEProcess)
    End Sub

    Private Sub btnSaddle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaddle.Click
        SendCommand("saddle", gSEProcess)
    End Sub

    Private Sub btnGo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnGo.MouseDown
        Dim howManyStep As String = ""
        Dim go As String = ""
        If gCommandMode = False Then
            ChangeMode()
        End If
        If e.Button() = MouseButtons.Left Then
            ' A middle press leaves go empty, and ProcessCommand is then called with "".
            go = "g"
        ElseIf e.Button() = MouseButtons.Right Then
            howManyStep = InputBox("How many step(s)?", "Go Command", "5", 250, 250)
            If howManyStep.Trim <> "" Then
                If Not IsNumeric(howManyStep) Then
                    ShowMessage("Please enter an integer!")
                    Exit Sub
                Else
                    go = "g " & howManyStep
                End If
            Else
                Exit Sub
            End If
        End If
        ProcessCommand(go)
    End Sub

    Private Sub btnGoTen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoTen.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("g 10")
    End Sub

    Private Sub btnGoGo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnGoGo.MouseDown
        Dim howManyStep As String = ""
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' Defines lr with a default of 0.5 before go_vug runs. This handler never sets gLRDefined,
        ' so the default is sent on every press until other code sets the flag.
        If Not gLRDefined Then ProcessCommand("lr :=0.5")
        If e.Button() = MouseButtons.Left Then
            ProcessCommand("go_vug")
        Else
            howManyStep = InputBox("How many step(s)?", "Go_vug Command", "5", 250, 250)
            If howManyStep.Trim <> "" Then
                If Not IsNumeric(howManyStep) Then
                    ShowMessage("Please enter an integer!")
                    Exit Sub
                Else
                    ProcessCommand("go_vug " & howManyStep)
                End If
            Else
                Exit Sub
            End If
        End If
    End Sub

    Private Sub btnTransformExpr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransformExpr.Click
        Dim transformExpr As String = ""

        If gCommandMode = False Then
            ChangeMode()
        End If
        ' Turns transforms on first so that the expression takes effect, and keeps the flag and
        ' the toggle caption in step with what was sent.
        If gTransformToggle = False Then  'in case the button is used before the toggle is used
            SendCommand("transforms on", gSEProcess)
            gTransformToggle = True
            btnTransformToggle.Text = "Trans on"
        End If

        transformExpr = InputBox("What is your transform_expr?", "Input the view transfrom expression", "", 250, 250)
        ' Chr(34) wraps the answer in double quotes, so abc becomes transform_expr "abc". A blank
        ' or cancelled answer is not caught and sends transform_expr "".
        SendCommand("transform_expr " & Chr(34) & transformExpr & Chr(34), gSEProcess)

    End Sub

    Private Sub btnTransformToggle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransformToggle.Click
        ' Flag, command and caption change together, so the caption always shows the state last
        ' sent.
        If gTransformToggle = True Then
            SendCommand("transforms off", gSEProcess)
            gTransformToggle = False
            btnTransformToggle.Text = "Trans off"
        ElseIf gTransformToggle = False Then
            SendCommand("transforms on", gSEProcess)
            gTransformToggle = True
            btnTransformToggle.Text = "Trans on"
        End If
    End Sub


    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim Print As String = ""

        If gCommandMode = False Then
            ChangeMode()
        End If
        Print = InputBox("Print ?", "Print detail information", "", 250, 250)
        If Print.Trim <> "" Then
            ' As with the general command, numeric-only text is refused, and anything else is
            ' appended to "print ".
            If IsNumeric(Print) Then
                ShowMessage("Please enter a command!")
                Exit Sub
            Else
                SendCommand("print " & Print, gSEProcess)
            End If
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click

        If gCommandMode = False Then
            ChangeMode()
        End If
        ' gList keeps the last accepted list argument and becomes the default; for example, after
        ' "vertices" is entered, the next prompt opens with "vertices" already filled in.
        gListResponse = gList
        gListResponse = InputBox("List ?", "List information", gListResponse, 250, 250)
        ' gList is replaced only by a non-blank answer. On Cancel, gListResponse is put back to
        ' gList and nothing is sent.
        If gListResponse.Trim <> "" Then
            gList = gListResponse
        Else
            gListResponse = gList
            Exit Sub
        End If
        SendCommand("list " & gList, gSEProcess)

    End Sub

    Private Sub Interrupt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Writes the character '0' to FITBRsw and flushes at once, so the character does not wait
        ' in the writer's buffer.
        FITBRsw.Write("0"c)
        FITBRsw.Flush()
    End Sub

    Private Sub btnForceStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForceStop.Click
        ' The '0' goes out before the mode switch and before the "s" and "q" lines, so it is
        ' written even if those steps are delayed.
        FITBRsw.Write("0"c)
        FITBRsw.Flush()
        If gCommandMode = False Then
            ChangeMode()
        End If
        SendCommand("s", gSEProcess)
        ' "s" and then "q" are sent as two separate lines, in this order.
        SendCommand("q", gSEProcess)

    End Sub

    Private Sub tbCrun_Click(sender As System.Object, e As System.EventArgs) Handles tbCrun.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' The script name goes through ProcessCommand, but the converg_idx assignment afterward is
        ' sent straight through SendCommand.
        ProcessCommand("script_converg")
        SendCommand("converg_idx:=3", gSEProcess)

    End Sub


    Private Sub tbBatch_Click(sender As System.Object, e As System.EventArgs) Handles tbBatch.Click
        ' Hands the click to the menu handler on frmSEInterface, passing the same sender and event
        ' args, so loading behaves the same from the toolbar as from the menu.
        frmSEInterface.mnuLoadCommands_Click(sender, e)
    End Sub

End Class
