''' <summary>
''' A dialog that sets up a one-parameter sweep by sending text commands to the gSEProcess process.
''' Each handler first calls ChangeMode when gCommandMode is False, then sends its commands. Showing
''' the form, or toggling either checkbox, prints the current bond or phi value framed by blank
''' lines. The OK handler checks the inputs, sends the increment and final values for the chosen
''' parameter, starts its routine through ProcessCommand, and then hides the dialog.
''' </summary>
Public Class frmParIncRun
    Private Sub frmParIncRun_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If gCommandMode = False Then ChangeMode()
        SendCommand("printf ""\n""", gSEProcess)
        SendCommand("printf ""\tBond number = %f\n"",bond", gSEProcess)
        SendCommand("printf ""\n""", gSEProcess)
    End Sub

    ''' <summary>
    ''' This runs on both checking and unchecking, so every toggle prints the value again.
    ''' </summary>
    Private Sub cbPhi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPhi.CheckedChanged
        If gCommandMode = False Then ChangeMode()
        SendCommand("printf ""\n""", gSEProcess)
        SendCommand("printf ""\tPhi = %f\n"",phi", gSEProcess)
        SendCommand("printf ""\n""", gSEProcess)
    End Sub

    Private Sub cbBond_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbBond.CheckedChanged
        If gCommandMode = False Then ChangeMode()
        SendCommand("printf ""\n""", gSEProcess)
        SendCommand("printf ""\tBond = %f\n"",Bond", gSEProcess)
        SendCommand("printf ""\n""", gSEProcess)
    End Sub

    Private Sub btnSweepOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSweepOK.Click
        Dim lline As String

        If gCommandMode = False Then ChangeMode()

        ' This test and the next one together allow the sweep only when exactly one checkbox is
        ' ticked.
        If cbPhi.Checked = False And cbBond.Checked = False Then
            ShowMessage("Please check one parameter for sweeping run!")
            Exit Sub
        End If

        If cbPhi.Checked = True And cbBond.Checked = True Then
            ShowMessage("Please check only one parameter for sweeping run!")
            Exit Sub
        End If

        ' Only empty text is rejected here; the contents are sent exactly as typed, without any
        ' numeric check.
        If tbParInc.TextLength = 0 Then
            ShowMessage("Please enter a real number for Increment!")
            Exit Sub
        End If

        If tbParFin.TextLength = 0 Then
            ShowMessage("Please enter a real number for Final Value!")
            Exit Sub
        End If

        If cbPhi.Checked = True Then
            SendCommand("phi_inc:= " & tbParInc.Text, gSEProcess)
            SendCommand("phi_fin:= " & tbParFin.Text, gSEProcess)
            ' If converg_idx is 1 or 2, script_converg runs before phi_rout; for any other value,
            ' phi_rout runs alone.
            lline = "{" & "if converg_idx == 1 or converg_idx ==2 then {script_converg; phi_rout} else phi_rout" & "}"
            ProcessCommand(lline)
        End If

        If cbBond.Checked = True Then
            SendCommand("bond_inc:= " & tbParInc.Text, gSEProcess)
            SendCommand("bond_fin:= " & tbParFin.Text, gSEProcess)
            lline = "{" & "if converg_idx == 1 or converg_idx ==2 then {script_converg; bond_rout} else bond_rout" & "}"
            ProcessCommand(lline)
        End If
        ' Hiding instead of closing keeps this instance alive after the sweep starts.
        Me.Visible = False


    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcel.Click
        Me.Close()
    End Sub
End Class
