' Turns the Evolver process's text output, read from FITOUTsr on each Timer1 tick, into updates of
' the output box, the histogram or script-output list, the parameters list and the total-energy
' display. Timer1_Tick routes each line through shared flags raised outside it, so a request flag
' must be set before its command's output arrives. The other handlers toggle menu options that the
' routing reads, replay a command file through ProcessCommand and explain the progress formula.
Option Strict On
Imports Microsoft.Win32
Imports System
Imports System.IO
Imports System.IO.Directory
Imports System.Runtime.InteropServices
Partial Public Class frmSEInterface
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads lines until ReadLine gives Nothing or an empty line, because VB's &lt;&gt; treats an
    ''' empty string as equal to Nothing; the remaining lines wait for a later tick. Each line takes
    ''' at most one branch, tested in order: script update, parameter collection, energy, lr
    ''' histogram, hi histogram, body[1] target.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim tmp As String              'stores any line of text
        Dim energy_text As String      'part of the line that holds the energy value
        Dim old_total_energy As Double

        Dim temp_integer As Integer
        Dim ostring As String

        If gSEProcess.HasExited Then Exit Sub

        tmp = FITOUTsr.ReadLine()
        ' A_Flag is one-shot: it starts a collection and empties plist, unless a collection is
        ' already running, which then just continues.
        If A_Flag Then
            A_Flag = False
            If Not (A_Collection_Flag) Then
                A_Collection_Flag = True
                gfrmParameters.plist.Items.Clear()
            End If
        End If
        ' The first line is already read, so control enters at the end-of-input test.
        GoTo getnext
readloop:


        ' Lines from the BEGIN marker to the END marker are buffered and replace the histogram
        ' list at END, and none of them is echoed; once a block has begun it runs to END even if
        ' the option is unchecked meanwhile.
        If mnuWOFUSC.Checked And tmp.Contains("___BEGIN___UPDATE") Then
            gHistogramOpened = True
            gfrmHistogram.Text = "Script Output"
            tmpListBox.Clear()
            updateflag = True
            tmp = FITOUTsr.ReadLine()
        ElseIf updateflag Then
            If tmp.Contains("___END___UPDATE") Then
                gfrmHistogram.ListBox1.Items.Clear()
                For temp_integer = 0 To tmpListBox.Count - 1
                    gfrmHistogram.ListBox1.Items.Add(tmpListBox(temp_integer))
                Next temp_integer
                updateflag = False
                gfrmHistogram.Show()
                tmp = FITOUTsr.ReadLine()
            Else
                tmpListBox.Add(tmp)
                tmp = FITOUTsr.ReadLine()
            End If
        Else
            ' A line with both 'target volume' and 'actual volume' makes the next line a target
            ' row; lines are then skipped until 'Variables:', after which each line is a parameter
            ' row until a prompt ends collection. 'No bodies or quantities' adds a placeholder row
            ' and goes straight to waiting for 'Variables:'.
            If A_Collection_Flag Then
                If Get_Parameter_Next_Flag Then
                    If tmp.Contains("Enter command:") Or tmp.Contains("Permanent variables:") Or tmp.Contains("Number and new value:") Then
                        Get_Parameter_Next_Flag = False
                        A_Collection_Flag = False
                        ' The closing prompt is consumed here and the echo is skipped, so it never
                        ' reaches the output box.
                        tmp = FITOUTsr.ReadLine()
                        GoTo getnext
                    Else
                        gfrmParameters.plist.Items.Add(tmp)
                    End If
                ElseIf Target_To_Parameter_Flag Then
                    If tmp.Contains("Variables:") Then
                        Get_Parameter_Next_Flag = True
                        Target_To_Parameter_Flag = False
                    End If
                ElseIf Get_Target_Next_Flag Then
                    Get_Target_Next_Flag = False
                    Target_To_Parameter_Flag = True
                    gfrmParameters.plist.Items.Add(tmp)
                Else
                    If tmp.Contains("No bodies or quantities") Then
                        Target_To_Parameter_Flag = True
                        gfrmParameters.plist.Items.Add("?       ?       ?       ?")
                    End If
                    If tmp.Contains("target volume") And tmp.Contains("actual volume") Then
                        Get_Target_Next_Flag = True
                    End If
                End If
            ElseIf tmp.Contains("energy:") And Not tmp.Contains("energy: %") Then
                'look for energy level in output message, and if found write it to the form.
                old_total_energy = total_energy

                ' The offset of 7 skips "energy:"; a line that ends there gives an empty text.
                energy_text = tmp.Substring(tmp.IndexOf("energy:") + 7)

                ' Drops characters up to the first '-' or digit, then the text is cut at the next
                ' space: ' 1.2345 area: 3' gives '1.2345'. With no such character the text ends up
                ' empty and CDbl fails into the Catch.
                Do While energy_text.Length > 0 AndAlso (Not (energy_text.Chars(0) = "-"c) And Not (energy_text.Chars(0) <= "9"c And energy_text.Chars(0) >= "0"))
                    energy_text = energy_text.Substring(1)
                Loop
                If energy_text.Contains(" ") Then
                    temp_integer = energy_text.IndexOf(" ")
                    energy_text = energy_text.Remove(temp_integer)
                End If
                Try
                    total_energy = CDbl(energy_text)
                    Call update_total_energy_graph(total_energy)
                    i_total_energy += 1
                    gTotalEnergy.total_energy_text.Items.Clear()
                    Dim total_energy_change As Double
                    total_energy_change = total_energy - old_total_energy
                    gTotalEnergy.total_energy_text.Items.Add("Total Energy: " & total_energy.ToString & "   Total Energy Change: " & total_energy_change.ToString)

                    'Estimated progress

                    If total_energy_change < 0 Then
                        total_energy_change = -total_energy_change
                    End If
                    ' A zero change counts as converged and must bypass the formula, since
                    ' Log10(0) is negative infinity.
                    If total_energy_change = 0 Then
                        temp_integer = 100
                    Else
                        ' Progress drops 14 points per decade of relative change and is 100 at a
                        ' ratio of 1e-7: for total 1.0 after 1.001 the ratio is 0.001, times 1e7
                        ' is 1e4, Log10 gives 4 and 100 - 56 = 44. A total of exactly 0 makes the
                        ' ratio infinite and CInt throws into the Catch, after the graph and
                        ' iteration count were already updated.
                        temp_integer = 100 - CInt(14.0 * (Math.Log10(10000000.0 * Math.Abs((total_energy - old_total_energy) / total_energy))))
                    End If
                    ' Clamped to 0-100 for the bar; a previous total of 0 forces 0.
                    If temp_integer < 0 Or old_total_energy = 0 Then
                        temp_integer = 0
                    ElseIf temp_integer > 100 Then
                        temp_integer = 100
                    End If
                    gTotalEnergy.total_energy_text.Items.Add("Number of Iteration: " & i_total_energy.ToString & "     Progress Estimate: " & temp_integer.ToString & "%")
                    gTotalEnergy.total_energy_bar.Value = temp_integer

                Catch exc As Exception
                    gTotalEnergy.total_energy_text.Items.Clear()
                    gTotalEnergy.total_energy_text.Items.Add(exc.ToString)
                    total_energy = old_total_energy
                End Try


            ElseIf lrRequestFlag Then
                ' The echoed edge-length header starts capture into the histogram list; the next
                ' prompt ends it, shows the list and asks for the threshold.
                If lrBeginCapturingFlag Then
                    If tmp.Contains("Enter command:") Then
                        gHistogramOpened = True
                        gfrmHistogram.Text = "histogram(edge where not fixed, length)"
                        gfrmHistogram.Show()
                        lrBeginCapturingFlag = False
                        lrRequestFlag = False
                        ' An empty answer cancels and an edge choice other than 1 or 2 sends
                        ' nothing; lr is assigned before the refine command that uses it.
                        LrValue = InputBox("Threshold value (lr) = ?", "Threshold value of the length for edge refinement", LrValue, 250, 250)
                        If Not (LrValue.Trim() = "") Then
                            If Not (IsNumeric(LrValue)) Then
                                ShowMessage("Please enter a real number!")
                            Else
                                Dim text As String = InputBox("Refine what edges ? 1: not fixed, 2: fixed", "Edge selection", "1", 250, 250)
                                If text = "1" Then
                                    SendCommand("lr:=" & LrValue, gSEProcess)
                                    ProcessCommand("refine edge where not fixed and length > lr")
                                ElseIf text = "2" Then
                                    SendCommand("lr:=" & LrValue, gSEProcess)
                                    ProcessCommand("refine edge where fixed and length > lr")
                                End If
                            End If
                        End If
                    Else
                        gfrmHistogram.ListBox1.Items.Add(tmp)
                    End If
                ElseIf tmp.Contains("histogram(edge where not fixed, length)") Then
                    lrBeginCapturingFlag = True
                    gfrmHistogram.ListBox1.Items.Clear()
                End If

            ElseIf hiRequestFlag Then
                ' The edge-length header starts capture without being stored, the facet-area
                ' header sets hi2Flag and adds a blank separator, and only a prompt seen after
                ' that header ends capture.
                If hiBeginCapturingFlag Then
                    If tmp.Contains("Enter command:") And hi2Flag Then
                        gHistogramOpened = True
                        gfrmHistogram.Text = "Histogram"
                        gfrmHistogram.Show()
                        hiBeginCapturingFlag = False
                        hiRequestFlag = False
                        hi2Flag = False
                    Else
                        If tmp.Contains("histogram(facet where not fixed, area)") Then
                            hi2Flag = True
                            gfrmHistogram.ListBox1.Items.Add(" ")
                            gfrmHistogram.ListBox1.Items.Add("histogram(facet where not fixed, area)")
                        Else
                            gfrmHistogram.ListBox1.Items.Add(tmp)
                        End If
                    End If
                ElseIf tmp.Contains("histogram(edge where not fixed, length)") Then
                    hiBeginCapturingFlag = True
                End If
            ElseIf tmp.Contains("print body[1].target") And body1targetflag Then
                gBody1target = True
                body1targetflag = False
            ElseIf gBody1target Then
                gBody1target = False
                If Not gCommandMode Then
                    ChangeMode()
                End If
                ' That value is offered as the default; a numeric answer is sent as 'b' followed
                ' by the value.
                ostring = InputBox("Change body[1] volumes or pressures", "Enter new target volume", tmp.Trim(), 250, 250)
                If Not ostring.Trim() = "" Then
                    If Not IsNumeric(ostring) Then
                        ShowMessage("Please enter a real number!")
                    Else
                        SendCommand("b", gSEProcess)
                        SendCommand(ostring, gSEProcess)
                    End If
                End If
            End If
            ' The flags are tested after the branches above updated them, so a line that starts an
            ' lr or hi capture is hidden and the prompt that ends one is shown.
            If Not lrBeginCapturingFlag And Not hiBeginCapturingFlag And Not A_Collection_Flag Then
                gOutForm.txtOutput.AppendText(tmp & vbCrLf)
            End If
            tmp = FITOUTsr.ReadLine()
        End If
getnext:
        If tmp <> Nothing Then
            GoTo readloop
        End If

        ' The box is cleared whole, not trimmed, once it passes this line count.
        If gOutForm.txtOutput.Lines.Length > 1638.4 Then
            gOutForm.txtOutput.Clear()
        End If
    End Sub

    ''' <summary>
    ''' This text is a separate copy of the progress expression and must be kept in step with it.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        MessageBox.Show("When Evolver outputs the text 'energy:' the Fluid Interface Tool interprets this as a change in 'total_energy'" & vbCrLf & _
                        "of the current geometry. The VB equation for 'Estimated  Progress%' is" & vbCrLf & _
                        "100 - CInt(14.0 * (Math.Log10(10000000.0 * Math.Abs((total_energy - old_total_energy) / total_energy))))")
    End Sub

    ''' <summary>
    ''' Sets the dump index to the first one after gDmpFileIndStart, then reuses the undo handler.
    ''' </summary>
    Private Sub tsbFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFirst.Click
        gDmpFileInd = 1 + gDmpFileIndStart
        tsbUndo_Click(sender, e)
    End Sub

    ''' <summary>
    ''' A nonblank first line sends 'q' before the file's commands; an empty first line counts as
    ''' Nothing under VB comparison, while later empty lines are still passed on because the loop
    ''' tests IsNot Nothing.
    ''' </summary>
    Public Sub mnuLoadCommands_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadCommands.Click
        Dim myStream As System.IO.Stream
        Dim tmp As String
        Dim tmp2 As String
        Dim r As StreamReader

        Dim opOpenFileDialog As OpenFileDialog
        opOpenFileDialog = New OpenFileDialog

        If Not gCommandMode Then    'If you are not in command line mode
            ChangeMode()            'changes to Command line mode

        End If

        opOpenFileDialog.DefaultExt = "txt"
        opOpenFileDialog.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        opOpenFileDialog.InitialDirectory = bwdpath & "communication\in"
        opOpenFileDialog.Title = "Load Evolver Commands"

        If opOpenFileDialog.ShowDialog() = DialogResult.OK Then
            myStream = opOpenFileDialog.OpenFile()
            If (myStream) IsNot Nothing Then
                r = New StreamReader(myStream)
                tmp = r.ReadLine()
                If tmp <> Nothing Then
                    SendCommand("q", gSEProcess) ' Remove if you do not want to quit evolver after simulation
                End If
                Do While tmp IsNot Nothing
                    ' Dump commands for the undo history file are skipped; the path is compared in
                    ' its forward-slash form.
                    tmp2 = "dump """ & bwdpath & "communication\history\" & gTempUndoFile
                    If Not (tmp.Contains(tmp2.Replace("\", "/"))) Then
                        ProcessCommand(tmp)
                    End If
                    tmp = r.ReadLine()
                Loop
                r.Close()
                myStream.Close()
            Else
                ShowMessage("Error: Unable to open file.")
            End If
        End If
    End Sub

    Private Sub mnuautoload_gen_com_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuautoload_gen_com.Click
        mnuautoload_gen_com.Checked = Not mnuautoload_gen_com.Checked
    End Sub

    ''' <summary>
    ''' Timer1_Tick reads this check state to decide whether to capture script update blocks.
    ''' </summary>
    Private Sub mnuWOFUSC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWOFUSC.Click
        mnuWOFUSC.Checked = Not mnuWOFUSC.Checked
    End Sub

    Private Sub mnuTxtOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTxtOut.Click
        mnuTxtOut.Checked = Not mnuTxtOut.Checked
        ' Hiding the box does not stop Timer1_Tick from appending to it.
        gOutForm.txtOutput.Visible = mnuTxtOut.Checked
    End Sub

    Private Sub mnuX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuX.Click
        Dim ostring As String = ""
        ' An empty answer keeps gX; otherwise gX is replaced by the trimmed text only if IsNumeric
        ' accepts it.
        ostring = InputBox("Enter a number: 0 to disable, 1-500 for fastest to slowest interrupt response", "Change Interrupt Delay", gX, 250, 250)
        If Not ostring.Trim() = "" Then
            If Not IsNumeric(ostring) Then
                ShowMessage("Please enter an integer!")
            Else
                gX = ostring.Trim()
            End If
        End If
    End Sub

    Private Sub tscGenCom_ContentPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tscGenCom.ContentPanel.Load
    End Sub

    Private Structure RECT
        Dim Left As Long
        Dim Top As Long
        Dim Right As Long
        Dim Bottom As Long
    End Structure
    Private Structure POINTAPI
        Dim X As Long
        Dim Y As Long
    End Structure
    Private Structure WINDOWPLACEMENT
        Dim length As Long
        Dim flags As Long
        Dim showCmd As Long
        Dim ptMinPosition As POINTAPI
        Dim ptMaxPosition As POINTAPI
        Dim rcNormalPosition As RECT
    End Structure
End Class
