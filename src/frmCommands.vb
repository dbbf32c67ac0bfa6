' Provides a window of buttons that each change a parameter in, or start a computation in, the
' external process held in gSEProcess by sending it text commands. Many handlers follow the same
' path: call ChangeMode when gCommandMode is False, have the process print the current value, ask
' for a new value with InputBox, check it with IsNumeric, then send assignments and routine names
' built from the answer. Cancel, a blank reply or a non-number ends a handler early, and nothing
' after that point is sent. The shared flag gComFormOpened is set on Load and cleared on Closing.
' Closing only hides the form, so the same instance can be shown again.
Option Explicit On
Imports System.ComponentModel
Public Class frmCommands

    Private Sub frmCommands_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'sets the boolean value for frmCommands Open to true (is open)
        gComFormOpened = True
    End Sub

    ''' <summary>
    ''' Clearing gComFormOpened before cancelling means the flag reads False while the form is
    ''' hidden, even though the instance still exists.
    ''' </summary>
    Private Sub frmCommands_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        'sets the boolean value for frmCommands Open to false (is closed)
        gComFormOpened = False
        ' Cancelling stops the form from being closed and disposed; it is hidden instead, so it can
        ' be shown again.
        e.Cancel = True
        Me.Hide()
    End Sub

    Private Sub frmCommands_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter
    End Sub

    ''' <summary>
    ''' Only shows frmProperties; no command is sent to the process from here.
    ''' </summary>
    Private Sub btnBond_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBond.Click
        'Set Bond number
        frmProperties.Show()
    End Sub

    Private Sub btnChangeGravity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravityDir.Click
        Dim cmd As String = ""

        ' ChangeMode is called only when gCommandMode is False, so the commands below are sent
        ' after that switch; the same guard opens most handlers in this form.
        If gCommandMode = False Then
            ChangeMode()
        End If

        ' The direction form stays visible only while the prompt is open; every path out of this
        ' handler, including Cancel and bad input, hides it again.
        frmGDirection.Show()

        ' The three printf commands make the process show the current phi between blank lines
        ' before the prompt, so the old value is on screen while the new one is typed.
        SendCommand("printf ""\n""", gSEProcess)
        SendCommand("printf ""\tphi = %f deg\n"",phi", gSEProcess)
        SendCommand("printf ""\n""", gSEProcess)
        ' InputBox returns an empty string on Cancel, which the Trim test treats like a blank
        ' answer, leaving phi unchanged.
        cmd = InputBox("phi=?", "G Orientation")
        If cmd.Trim() <> "" Then
            If IsNumeric(cmd) = False Then
                ShowMessage("Please enter a real number!")
                frmGDirection.Hide()
                Exit Sub
            End If
            ' The answer is appended as typed, so an input of 30 sends phi :=30.
            ProcessCommand("phi :=" & cmd)
        Else
            frmGDirection.Hide()
            Exit Sub
        End If

        frmGDirection.Hide()

    End Sub

    Private Sub btnAspectRatio_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAspectRatio.MouseClick
        Dim cmd As String = ""

        'setting the command mode

        If gCommandMode = False Then
            ChangeMode()
        End If

        'sending commands to print Aspect rate

        SendCommand("printf ""\n""", gSEProcess)
        SendCommand("printf ""\tAspect Ratio (lambda) = %f\n"",lambda", gSEProcess)
        SendCommand("printf ""\n""", gSEProcess)

        'send the Aspect rate command to be modified
        cmd = InputBox("lambda=?", "Tank Aspect Ratio")
        If cmd.Trim() <> "" Then
            If IsNumeric(cmd) = False Then
                ShowMessage("Please enter a real number!")
                Exit Sub
            End If
            ' Order matters: lam_old is taken from lambda before lambda is overwritten, and
            ' lam_new and ar_pre_op are sent while lambda still holds the old value.
            SendCommand("cons_rel", gSEProcess)
            SendCommand("lam_old:=lambda", gSEProcess)
            SendCommand("lam_new := " & cmd, gSEProcess)
            SendCommand("ar_pre_op", gSEProcess)
            SendCommand("lambda := " & cmd, gSEProcess)
            ' Only the exact answer v keeps the volume; any other reply, including Cancel or an
            ' upper-case V, takes the fill-ratio branch.
            cmd = InputBox("Your options: v(keep the volume); r(keep the fill ratio)", "How do you want to change the volume?", "v")
            If cmd = "v" Then
                ' Keeping the volume leaves body[1].target alone and solves eta from it. Example:
                ' target 2.094 with the new lambda 1 gives eta = 1 - 2.094/(7/3)/pi, about 0.714.
                SendCommand("eta:=1 - body[1].target/(4/3+lambda)/pi", gSEProcess)
                SendCommand("print eta", gSEProcess)
            Else
                ' Keeping the fill ratio sets the target from eta instead, the inverse of the
                ' formula above: eta 0.5 with lambda 0 gives 0.5*pi*4/3, about 2.094. cons_adj_idx
                ' is set to 0 around go_vug and then back to 1.
                SendCommand("set body[1].target (1-eta)*(pi*(4/3+lambda))", gSEProcess)
                ProcessCommand("cons_adj_idx:=0; go_vug; cons_adj_idx :=1")
            End If
            ' ar_op is sent last on both branches, after lambda and the target or eta have been
            ' set to agree.
            ProcessCommand("ar_op")

        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnFillRatio_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnFillRatio.MouseClick
        Dim lgEta As String = ""

        'setting the command mode
        If gCommandMode = False Then
            ChangeMode()
        End If

        'printing the filled ratio 
        SendCommand("printf ""\n""", gSEProcess)
        SendCommand("printf ""\tFill Ratio (eta) = %f\n"",eta", gSEProcess)
        SendCommand("printf ""\n""", gSEProcess)

        'changing the volume of the tank with the input of the user
        lgEta = InputBox("eta=?", "Tank Fill Ratio")
        If lgEta.Trim() <> "" Then
            If IsNumeric(lgEta) = False Then
                ShowMessage("Please enter a real number!")
                Exit Sub
            End If
            ' eta is assigned before the target is recomputed, since the target expression reads
            ' eta and lambda. Example: eta 0.25 with lambda 2 gives 0.75*pi*(10/3), about 7.85.
            SendCommand("eta :=" & lgEta, gSEProcess)
            ProcessCommand("set body[1].target (1-eta)*(pi*(4/3+lambda))")
            ' The same cons_adj_idx 0, go_vug, 1 sequence as in the aspect-ratio handler follows
            ' the target change.
            ProcessCommand("cons_adj_idx:=0; go_vug; cons_adj_idx :=1")
        Else
            Exit Sub
        End If

    End Sub

    Private Sub btnResolution_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResolution.Click
        Dim cmdTxt As String = ""
        Dim cmd As String = ""

        'setting the commandmode
        If gCommandMode = False Then
            ChangeMode()
        End If

        'determining the kind of resolutionmode : 1:vertex number, 2:maximum edge length
        cmdTxt = InputBox("Vertex number or maximum edge length ? 1: vertex number, 2: maximum edge length", "Grid Resolution", "1")
        ' Only the exact replies 1 and 2 are handled; any other reply, Cancel included, returns
        ' without sending anything.
        If cmdTxt = "1" Then
            ' resolution_idx is sent before the value is asked for, so cancelling or rejecting the
            ' value prompt still leaves the index switched.
            SendCommand("resolution_idx := 1", gSEProcess)

            SendCommand("printf ""\n""", gSEProcess)
            SendCommand("printf ""\tNumber of vertices where not fixed = %d\n"",count(vertex where not fixed, id)", gSEProcess)
            SendCommand("printf ""\n""", gSEProcess)
            cmd = InputBox("Vertex number = ? ", "Grid Resolution (vertex number)")
            If cmd.Trim() <> "" Then
                If IsNumeric(cmd) = False Then
                    ShowMessage("Please enter an integer!")
                    Exit Sub
                End If
                ' This handler sends only the assignment and runs no routine afterwards, unlike
                ' the tank-wall handler.
                SendCommand("vertex_number := " & cmd, gSEProcess)
            Else
                Exit Sub
            End If

        ElseIf cmdTxt = "2" Then
            SendCommand("resolution_idx := 2", gSEProcess)
            SendCommand("lh", gSEProcess)
            SendCommand("printf ""\n""", gSEProcess)
            SendCommand("printf ""\tMaximum length of edges where not fixed = %f\n"",max(edge where not fixed, length)", gSEProcess)
            SendCommand("printf ""\n""", gSEProcess)

            cmd = InputBox("Maximum edge length (lr) = ", "Grid Resolution (maximum edge length)")
            If cmd.Trim() <> "" Then
                If IsNumeric(cmd) = False Then
                    ShowMessage("Please enter a real number!")
                    Exit Sub
                End If
                SendCommand("lr_max := " & cmd, gSEProcess)
            Else
                Exit Sub
            End If

        End If
    End Sub

    Private Sub btnSetError_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetError.Click
        Dim cmdTxt As String = ""
        Dim cmd As String = ""

        'setting command mode
        If gCommandMode = False Then
            ChangeMode()
        End If

        'determining whether to select automatically error or to define by the user
        cmdTxt = InputBox("Set error, 0: defined by user; 1: use default", "Computation Error", "1")
        ' 0 lets the user type a value, 1 restores the default through set_error; any other reply
        ' does nothing.
        If cmdTxt = "0" Then

            'sending the command that print the initial value of the error
            SendCommand("printf ""\n""", gSEProcess)
            SendCommand("printf ""\terror = %f\n"",error", gSEProcess)
            SendCommand("printf ""\n""", gSEProcess)
            cmd = InputBox("error=?", "Computation Error")
            If cmd.Trim() <> "" Then
                If IsNumeric(cmd) = False Then
                    ShowMessage("Please enter a real number!")
                    Exit Sub
                End If
                ' The typed value is stored in error_ori and copied into error, and error_idx is
                ' set to 0, matching the 1 sent by the default branch.
                SendCommand("error_ori :=" & cmd, gSEProcess)
                SendCommand("error := error_ori", gSEProcess)
                SendCommand("error_idx := 0", gSEProcess)
                SendCommand("print error", gSEProcess)
            Else
                Exit Sub
            End If

        ElseIf cmdTxt = "1" Then
            ' set_error runs after error_idx is set to 1, and print error then echoes the
            ' resulting value.
            SendCommand("error_idx := 1", gSEProcess)
            SendCommand("set_error", gSEProcess)
            SendCommand("print error", gSEProcess)
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnWallRefine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWallRefine.Click
        Dim cmdTxt As String = ""
        Dim cmd As String = ""

        'setting commands mode
        If gCommandMode = False Then
            ChangeMode()
        End If

        'determining the process that will be used to refine the tank wall : vertex or edge length
        cmdTxt = InputBox("Refine the tank wall by ? 1: vertex number, 2: maximum edge length", "Tank Wall Refinement", "1")
        ' Works like the resolution handler but for fixed vertices and edges; here
        ' tank_wall_refine is run right after a valid value is stored.
        If cmdTxt = "1" Then
            ' tank_wall_res_idx is set before the value prompt, so a cancelled or rejected value
            ' leaves it changed without any refinement.
            SendCommand("tank_wall_res_idx := 1", gSEProcess)
            SendCommand("printf ""\n""", gSEProcess)
            SendCommand("printf ""\tNumber of vertices where fixed : %d\n"",count(vertex where fixed, id)", gSEProcess)
            SendCommand("printf ""\n""", gSEProcess)
            cmd = InputBox("Vertex number = ?", "Refine Tank Wall by Vertex Number)")
            If cmd.Trim() <> "" Then
                If IsNumeric(cmd) = False Then
                    ShowMessage("Please enter an integer!")
                    Exit Sub
                End If
                SendCommand("vertex_number_fixed := " & cmd, gSEProcess)
                ProcessCommand("tank_wall_refine")
            Else
                Exit Sub
            End If
        ElseIf cmdTxt = "2" Then
            SendCommand("tank_wall_res_idx := 2", gSEProcess)
            SendCommand("printf ""\n""", gSEProcess)
            SendCommand("printf ""\tMaximum length of fixed edges : %f\n"",max(edge where fixed, length)", gSEProcess)
            SendCommand("printf ""\n""", gSEProcess)
            cmd = InputBox("Maximum length of fixed edges (lr) = ?", "Refine Tank Wall by Edge Length")
            If cmd.Trim() <> "" Then
                If IsNumeric(cmd) = False Then
                    ShowMessage("Please enter a real number!")
                    Exit Sub
                End If
                SendCommand("lr_fixed_max := " & cmd, gSEProcess)
                ProcessCommand("tank_wall_refine")
            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnJiggling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJiggling.Click
        Dim msgx As String = ""
        Dim msgy As String = ""
        Dim msgz As String = ""

        'setting command mode
        If gCommandMode = False Then
            ChangeMode()
        End If

        ' Each axis is asked for in turn with a default of 0; Cancel, a blank or a non-number on
        ' any axis stops there, but axes already sent stay applied.
        msgx = InputBox("Magnitude = ?", "Magnitude of perturbation about x", "0")
        If msgx.Trim <> "" Then
            If IsNumeric(msgx) = False Then
                ShowMessage("Please enter a real number!")
                Exit Sub
            End If
            ' The command scales each free coordinate by 1 plus the magnitude, so 0.01 moves x = 2
            ' to 2.02; the parentheses keep a negative input working, so -0.1 gives 0.9 times x. A
            ' magnitude of 0 leaves vertices in place.
            SendCommand("set vertex where not fixed x x+(" & msgx & ")*x", gSEProcess)
        Else
            Exit Sub
        End If
        msgy = InputBox("Magnitude = ?", "Magnitude of perturbation about y", "0")
        If msgy.Trim <> "" Then
            If IsNumeric(msgy) = False Then
                ShowMessage("Please enter a real number!")
                Exit Sub
            End If
            SendCommand("set vertex where not fixed y y+(" & msgy & ")*y", gSEProcess)
        Else
            Exit Sub
        End If
        msgz = InputBox("Magnitude = ?", "Magnitude of perturbation about z", "0")
        If msgz.Trim <> "" Then
            If IsNumeric(msgz) = False Then
                ShowMessage("Please enter a real number!")
                Exit Sub
            End If
            SendCommand("set vertex where not fixed z z+(" & msgz & ")*z", gSEProcess)
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnGeomPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btngeomprint.Click

        'setting command mode
        If gCommandMode = False Then
            ChangeMode()
        End If

        'calling for the procedure that allow us print this geomety 
        SendCommand("geom_print", gSEProcess)

    End Sub

    Private Sub btnShowInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowInfo.Click
        ' i and the printf go out as one line separated by a semicolon, and this handler sends
        ' them without the gCommandMode check the others make.
        SendCommand("i; printf""Number of vertex not fixed: %d\n"",count(vertex where not fixed, id)", gSEProcess)
    End Sub

    Private Sub cmdInitialRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirstRun.Click
        Dim msg As String = ""

        'setting command mode
        If gCommandMode = False Then
            ChangeMode()
        End If

        'performing a convergence process on this geometry when the user chooses to perform this button
        'the expression "script_converg" runs the selected computation

        msg = InputBox("Run computation for ? 1: grid resolution, 2: convergence", "Select Purpose of Computation", "1")
        ' Both choices run the same script_converg routine; only the converg_idx value sent first
        ' differs, and any other reply sends nothing.
        If msg = "1" Then
            SendCommand("converg_idx:=1", gSEProcess)
            ProcessCommand("script_converg")

        ElseIf msg = "2" Then
            SendCommand("converg_idx:=2", gSEProcess)
            ProcessCommand("script_converg")
        Else
            Exit Sub
        End If

    End Sub

    Private Sub btnBondSweep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBondSweep.Click

        'printing the current Bond number
        SendCommand("printf ""\n""", gSEProcess)
        SendCommand("printf ""Bond number = %f\n"",bond", gSEProcess)
        SendCommand("print bond_value", gSEProcess)

        'Asking the user if he is sure to start this prosses of bond sweeping
        If MessageBox.Show("Are you sure to start Bond # sweeping computation?", "Bond # Sweep", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            'starting the bond sweeping routine
            ProcessCommand("bond_rout")
        Else
            'If the user dicides not to continue no more commands are needed, than we return and wait for another instruction
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The graphics window is looked up by class name and title on each call, and the message
    ''' number is posted with zero wParam and lParam.
    ''' </summary>
    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'posts a message to the graphics window of the evolver program

        'setting the command mode
        If gCommandMode = False Then
            ChangeMode()
        End If

        'finding the graphics window of the evolver program
        Dim lpClassName As String = "SDL_app"
        Dim lpWindowName As String = "Graphics window"
        ' PostMessage queues the message without waiting for the window to process it, so this
        ' handler returns at once.
        PostMessage(FindWindow(lpClassName, lpWindowName), 32762, 0, 0)

    End Sub
End Class
