' Runs a console-style window for an external process: txtOutput shows saved output, txtUserInput
' takes typed commands, and lstCommandHistory lists earlier commands below a fixed header row at
' index 0. Typed or recalled commands go through ProcessCommand. The button handlers build command
' strings and mostly pass them to SendCommand with gSEProcess, after calling ChangeMode when
' gCommandMode is False. State is kept in shared globals rather than in the form: gOutputContent
' carries the text between Closing and the next Load, ghistoryindex drives arrow-key recall, and
' flags such as A_Flag and hiRequestFlag mark pending requests that btnForceStop clears together.
Imports System.Math
Imports System.Windows.Forms
Imports System.ComponentModel
Public Class frmOutput

#Region "Variables Declaration"
    ''' <summary>
    ''' Rebuilds the window from the globals each time it loads: the output text comes from
    ''' gOutputContent, the input box starts empty, and the history list is refilled from
    ''' gCommandArray after a fixed header row.
    ''' </summary>
    Private Sub frmOutput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim c As Integer

        Try

            txtOutput.Clear()
            txtOutput.Text = gOutputContent
            txtUserInput.Clear()

            lstCommandHistory.Items.Clear()
            ' The header takes index 0, so history entries start at index 1; the arrow-key recall
            ' and the double-click handler both rely on that offset.
            lstCommandHistory.Items.Add("Command History:")
            If IsNothing(gCommandArray) Then

            Else
                ' Element 0 of gCommandArray is skipped and only indexes 1 through the upper bound
                ' are added. For example, an upper bound of 3 adds three entries at list indexes 1
                ' to 3, while an upper bound of 0 adds nothing.
                If gCommandArray.GetUpperBound(0) > 0 Then

                    For c = 1 To (gCommandArray.GetUpperBound(0))
                        AddToCommandHistory(gCommandArray(c), lstCommandHistory)
                    Next c

                End If

                ' gOutputFormOpened is set to True only when gCommandArray exists; the Closing
                ' handler sets it back to False.
                gOutputFormOpened = True
            End If

        Catch exc As Exception
            ' Any failure while loading is shown to the user as the full exception text instead of
            ' being raised.
            MessageBox.Show(exc.ToString)
        End Try

    End Sub

    Private Sub frmOutput_MouseEnter(ByVal sender As Object, _
                                     ByVal e As System.EventArgs) Handles MyBase.MouseEnter
    End Sub

    ''' <summary>
    ''' Cancelling the close and hiding keep this form alive so it can be shown again; the output
    ''' text is kept in gOutputContent and put back on the next Load. An empty box leaves the
    ''' earlier saved content as it was.
    ''' </summary>
    Private Sub frmOutput_Closing(ByVal sender As Object, _
                                    ByVal e As CancelEventArgs) Handles MyBase.Closing
        If txtOutput.Text <> "" Then
            gOutputContent = txtOutput.Text
        End If
        ' The object stays alive after the close is cancelled, so this flag is the only shown
        ' signal that the window is no longer open.
        gOutputFormOpened = False
        e.Cancel = True
        Me.Hide()
    End Sub
    Private Sub txtUserInput_KeyDown(ByVal sender As Object, _
                                 ByVal e As System.Windows.Forms.KeyEventArgs) _
                                 Handles txtUserInput.KeyDown
        Dim newCmd As String = ""
        ' Enter runs the trimmed text and then empties the box; text that trims to nothing is
        ' ignored and left in the box.
        If e.KeyCode = Keys.Enter Then
            newCmd = txtUserInput.Text.Trim
            If newCmd = "" Then
                'no command:
            Else
                ProcessCommand(newCmd)
                txtUserInput.Text = ""
            End If
        ElseIf e.KeyCode = Keys.Up Then
            'recall commands in the command history.
            If ghistoryindex > 1 Then
                ghistoryindex -= 1
            End If
            txtUserInput.Text = lstCommandHistory.Items(ghistoryindex).ToString

        ElseIf e.KeyCode = Keys.Down Then
            'recall commands in the command history.
            ghistoryindex += 1
            ' Down is clamped to Count - 1. With the header and three commands, Count is 4, so the
            ' index never goes past 3.
            If ghistoryindex > lstCommandHistory.Items.Count - 1 Then
                ghistoryindex = lstCommandHistory.Items.Count - 1
            End If
            txtUserInput.Text = lstCommandHistory.Items(ghistoryindex).ToString

        End If
    End Sub

    Private Sub lstCommandHistory_DoubleClick(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                                Handles lstCommandHistory.DoubleClick

        ' Do not process a double click on the first line in the listbox which is "Command History:"
        If lstCommandHistory.SelectedIndex > 0 Then
            ' gComRepeated is set before ProcessCommand runs, so the flag is already in place
            ' during that call.
            gComRepeated = True
            ProcessCommand(lstCommandHistory.SelectedItem.ToString)
        End If
    End Sub
    Private Sub tsbOutputCopy_Click(ByVal sender As Object, _
                                    ByVal e As System.EventArgs)
        ' Clear Clipboard
        Clipboard.Clear()
        ' The clipboard is cleared first. If both boxes have a selection, the second Copy
        ' overwrites the first, so the txtUserInput selection wins. With no selection in either
        ' box, the clipboard stays empty.
        If txtOutput.SelectionLength > 0 Then
            txtOutput.Copy()
        End If
        If txtUserInput.SelectionLength > 0 Then
            txtUserInput.Copy()
        End If
    End Sub

    Private Sub tsbOutputPaste_Click(ByVal sender As Object, _
                                     ByVal e As System.EventArgs)
        ' Pastes only when the clipboard holds text, and always into txtUserInput whatever control
        ' has focus.
        If Clipboard.GetDataObject().GetDataPresent(DataFormats.Text) = True Then
            txtUserInput.Paste()
        End If

    End Sub

    Private Sub txtOutput_MouseEnter(ByVal sender As Object, _
                                     ByVal e As System.EventArgs) Handles txtOutput.MouseEnter
    End Sub

    Private Sub lstCommandHistory_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstCommandHistory.KeyDown
        ' Enter in the history list reuses the double-click path, including its skip of the header
        ' row.
        If e.KeyCode = Keys.Enter Then
            lstCommandHistory_DoubleClick(sender, e)
        End If
    End Sub
   

#End Region
    Public Sub btnAdjustValues_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A_Flag blocks a second request while one is pending; in this form only btnForceStop
        ' clears it.
        If Not A_Flag Then
            A_Flag = True
            If Not gCommandMode Then
                ChangeMode()
            End If

            ' Sends "v" and then "A", followed by the buffer flush, before the parameters window
            ' is shown.
            SendCommand("v", gSEProcess)
            SendCommand("A", gSEProcess)
            SendCommand("", gSEProcess) ' Flush Buffer
            gfrmParametersOpened = True
            gfrmParameters.Show()

        End If
    End Sub

    Private Sub btnAdjVolOrPre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' body1targetflag is raised before the print request for body[1].target is sent.
        body1targetflag = True
        SendCommand("print body[1].target", gSEProcess)
    End Sub

    Private Sub btnShowVolInfo_MouseClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not gCommandMode Then
            ChangeMode()
        End If
        SendCommand("v", gSEProcess)
    End Sub


    Private Sub btnPrintInfo_MouseClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not gCommandMode Then
            ChangeMode()
        End If
        ' Sends "i" and then a print of the count of non-fixed vertices, as two separate commands.
        SendCommand("i", gSEProcess)
        SendCommand("print count(vertex where not fixed, id)", gSEProcess)
    End Sub

    Private Sub btnRefine_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not gCommandMode Then
            ChangeMode()
        End If
        ' A left click refines through ProcessCommand. A right click instead raises lrRequestFlag
        ' and sends an edge-length histogram request directly.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ProcessCommand("r")
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            lrRequestFlag = True
            SendCommand("histogram(edge where not fixed, length)", gSEProcess)
        End If
    End Sub

    Private Sub btnElimEdge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not gCommandMode Then
            ChangeMode()
        End If
        SendCommand("t", gSEProcess)
    End Sub

    Private Sub btnTogConjGrad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not gCommandMode Then
            ChangeMode()
        End If
        SendCommand("U", gSEProcess)
    End Sub

    Private Sub btnEquiangulation_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim strValue As String = ""
        Dim cmd As String = ""

        If Not gCommandMode Then
            ChangeMode()
        End If
        ' A left click sends plain "u". A right click asks for a count, and entering 3 gives "u
        ' 3". Blank input, including Cancel (for which InputBox returns an empty string), aborts.
        ' Any other button leaves cmd empty, so ProcessCommand receives an empty string.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            cmd = "u"
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            strValue = InputBox("How many time(s)?", "Equiangulation", "1", 250, 250)
            If strValue.Trim <> "" Then
                ' IsNumeric accepts any numeric text, and the text is appended exactly as typed.
                If Not IsNumeric(strValue) Then
                    ShowMessage("Please enter an integer!")
                    Return
                End If
                cmd = "u " + strValue
            Else
                Return
            End If
        End If
        ProcessCommand(cmd)
    End Sub

    Private Sub btnVertexAveraging_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim strValue As String = ""
        Dim cmd As String = ""

        If Not gCommandMode Then
            ChangeMode()
        End If
        ' Unlike the other MouseDown handlers, every button other than left opens the prompt here,
        ' including the middle button.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            cmd = "V"
        Else
            strValue = InputBox("How many times?", "Vertex Averaging", "1", 250, 250)
            If strValue.Trim <> "" Then
                If Not IsNumeric(strValue) Then
                    ShowMessage("Please enter an integer!")
                    Return
                End If
                cmd = "V" + " " + strValue
            Else
                Return
            End If
        End If
        ProcessCommand(cmd)
    End Sub

    Private Sub btnModel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strValue As String = ""

        If Not gCommandMode Then
            ChangeMode()
        End If
        ' Here the result goes straight to SendCommand rather than ProcessCommand. For example,
        ' the default "2" is sent as "M 2".
        strValue = InputBox("Model type = ?" & " 1 for LINEAR, 2 for QUADRATIC, > 2 for Lagrange", "Model Type", "2", 250, 250)
        If strValue.Trim <> "" Then
            If Not IsNumeric(strValue) Then
                ShowMessage("Please enter an integer!")
                Return
            End If
            SendCommand("M" + " " + strValue, gSEProcess)
        Else
            Return
        End If
    End Sub

    Private Sub tbBatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmSEInterface.mnuLoadCommands_Click(sender, e)
    End Sub
    Private Sub btnGeneralCommand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim strValue As String = ""

        If Not gCommandMode Then
            ChangeMode()
        End If
        strValue = InputBox("Command = ?", "Command Input", "help", 250, 250)
        If strValue.Trim <> "" Then
            ' The check is the reverse of the count prompts: purely numeric text is rejected and
            ' any other text is sent unchanged.
            If IsNumeric(strValue) Then
                ShowMessage("Please enter a command!")
                Return
            End If
            SendCommand(strValue, gSEProcess)
        Else
            Return
        End If
    End Sub

    Private Sub btnHistogram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' hiRequestFlag works as a guard, so a second click is ignored until btnForceStop resets
        ' the flag.
        If hiRequestFlag = True Then
            Exit Sub
        End If
        If Not gCommandMode Then
            ChangeMode()
        End If
        ' The histogram list is emptied and given the edge request as its first line before the
        ' two requests (edges by length, then facets by area) are sent.
        gfrmHistogram.ListBox1.Items.Clear()
        gfrmHistogram.ListBox1.Items.Add("histogram(edge where not fixed, length)")

        hiRequestFlag = True
        SendCommand("histogram(edge where not fixed, length)", gSEProcess)
        hiRequestFlag = True
        SendCommand("histogram(facet where not fixed, area)", gSEProcess)
    End Sub
    Private Sub btnTransformExpr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btnTransformToggle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btnGo_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim strValue As String = ""
        Dim cmd As String = ""

        If Not gCommandMode Then
            ChangeMode()
        End If
        ' A left click sends "g". A right click prompts with a default of 5, so accepting the
        ' default gives "g 5".
        If e.Button = Windows.Forms.MouseButtons.Left Then
            cmd = "g"
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            strValue = InputBox("How many step(s)?", "Go Command", "5", 250, 250)
            If strValue.Trim <> "" Then
                If Not IsNumeric(strValue) Then
                    ShowMessage("Please enter an integer!")
                    Return
                End If
                cmd = "g" + " " + strValue
            Else
                Return
            End If
        End If
        ProcessCommand(cmd)
    End Sub
    Private Sub btnGoTen_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub

    Private Sub btnGoGo_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim strValue As String = ""

        If Not gCommandMode Then
            ChangeMode()
        End If

        ' The left button runs "go_vug" directly. Any other button prompts for a step count and
        ' appends it, for example "go_vug 5".
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ProcessCommand("go_vug")
        Else
            strValue = InputBox("How many step(s)?", "go_vug Command", "5", 250, 250)
            If strValue.Trim <> "" Then
                If Not IsNumeric(strValue) Then
                    ShowMessage("Please enter an integer!")
                    Return
                End If
                ProcessCommand("go_vug" + " " + strValue)
            Else
                Return
            End If
        End If
    End Sub
    Private Sub tbCrun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not gCommandMode Then
            ChangeMode()
        End If
        ' The script runs through ProcessCommand, and then the converg_idx assignment is sent
        ' straight to the process.
        ProcessCommand("script_converg")
        SendCommand("converg_idx:=3", gSEProcess)
    End Sub

    Private Sub btnHessian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' These three handlers send their command without calling ChangeMode first.
        SendCommand("hessian", gSEProcess)
    End Sub

    Private Sub btnEigenStudy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SendCommand("eigenprobe 0", gSEProcess)
    End Sub

    Private Sub btnSaddle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SendCommand("saddle", gSEProcess)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strValue As String = ""

        If Not gCommandMode Then
            ChangeMode()
        End If
        strValue = InputBox("Print ?", "Print detail information", "", 250, 250)
        If strValue.Trim <> "" Then
            If IsNumeric(strValue) Then
                ShowMessage("Please enter a command!")
                Return
            End If
            SendCommand("print " + strValue, gSEProcess)
        Else
            Return
        End If
    End Sub
    Private Sub btnForceStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Every request and capture flag is reset, so no pending histogram, parameter or target
        ' request carries over after the stop.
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
        gfrmParameters.Hide()

        ' Flush pushes the single '0' character out at once instead of leaving it in the writer's
        ' buffer.
        FITBRsw.Write("0"c)
        FITBRsw.Flush()

        If Not gCommandMode Then
            ChangeMode()
        End If
        ' After the process is in command mode, "s" and then "q" are sent, in that order.
        SendCommand("s", gSEProcess)
        SendCommand("q", gSEProcess)
    End Sub
    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not gCommandMode Then
            ChangeMode()
        End If
        ' gList holds the last list argument between clicks and is offered as the prompt default.
        ' A blank reply restores gListResponse from gList and sends nothing.
        gListResponse = gList
        gListResponse = InputBox("List ?", "List information", gListResponse, 250, 250)
        If gListResponse.Trim <> "" Then
            gList = gListResponse
        Else
            gListResponse = gList
            Return
        End If
        ' The stored argument is appended, so an argument of "vertices" is sent as "list
        ' vertices".
        SendCommand("list" + " " + gList, gSEProcess)

    End Sub
    Private Sub Interrupt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Sends the same '0' signal as btnForceStop, but leaves all flags, forms and mode
        ' unchanged.
        FITBRsw.Write("0"c)
        FITBRsw.Flush()

    End Sub
    Private Sub txtOutput_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOutput.KeyPress
        ' Leaving Handled False passes every keystroke to the text box's default handling.
        e.Handled = False
    End Sub
End Class
