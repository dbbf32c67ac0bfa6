''' <summary>
''' Lets the user load the square cylinder model into the solver process gSEProcess with
''' topology-change tests either on or off, and with a chosen volume fill ratio. The two check boxes
''' keep each other exclusive. btnLoad_Click checks the choice and the ratio, then sends a fixed
''' command sequence: change directory, load the .fe file, set both test indicators to 0 or 1, set
''' the body's target volume, and send "g" with scale_limit at 0 before restoring it to 1.
''' Afterwards it resets the energy total, re-runs SEInitialize and closes the form.
''' </summary>
Public Class frmPrebuiltSqrCyl

    Private Sub frmPrebuiltSqrCyl_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        If gCommandMode = False Then
            ChangeMode()
        End If

    End Sub

    ''' <summary>
    ''' Checking one box clears the other. The CheckedChanged that this raises on the other box
    ''' finds that box unchecked, so the two handlers do not keep calling each other.
    ''' </summary>
    Private Sub cbNoTopo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbNoTopo.CheckedChanged

        If cbNoTopo.Checked = True And cbTopo.Checked = True Then
            cbTopo.Checked = False
        End If

    End Sub


    Private Sub cbTopo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTopo.CheckedChanged

        If cbTopo.Checked = True And cbNoTopo.Checked = True Then
            cbNoTopo.Checked = False
        End If


    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click

        Dim fillRatio As Double

        If gCommandMode = False Then
            ChangeMode()
        End If


        If cbNoTopo.Checked = False And cbTopo.Checked = False Then
            ShowMessage("Please check one option!")
            Exit Sub
        End If

        ' The check box handlers normally stop both boxes from being checked at once, so this
        ' guard only matters if that state is reached another way.
        If cbNoTopo.Checked = True And cbTopo.Checked = True Then
            ShowMessage("Please check only one option!")
            Exit Sub
        End If

        ' The parse only validates the ratio. It uses invariant culture, so "0.5" passes in any
        ' locale, but the raw text, not fillRatio, is what the solver receives.
        If tbFillRat.TextLength = 0 OrElse Not Double.TryParse(tbFillRat.Text, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, fillRatio) Then
            ShowMessage("Please enter a real number for the volume fill ratio!")
            Exit Sub
        End If

        If cbNoTopo.Checked Then
            SendCommand("chdir " & Chr(34) & fwdpath & "fe" & Chr(34), gSEProcess)
            SendCommand("load " & Chr(34) & fwdpath & "fe/FullSquareCylinder.fe" & Chr(34), gSEProcess)
            SendCommand("topo_change_1_test_ind := 0  ", gSEProcess)
            SendCommand("topo_change_2_test_ind := 0  ", gSEProcess)
            SendCommand("volfrac:= " & tbFillRat.Text, gSEProcess)
            ' The solver evaluates the target volume as volfrac times 2*lx*2*ly*lz. For example,
            ' volfrac 0.5 with lx, ly and lz all 1 gives a target of 2.
            SendCommand("set body[1].target volfrac*2*lx*2*ly*lz", gSEProcess)
            SendCommand("scale_limit := 0 ", gSEProcess)
            SendCommand("g ", gSEProcess)
            SendCommand("scale_limit := 1 ", gSEProcess)
            Total_Energy_Reset()

        End If

        If cbTopo.Checked Then
            SendCommand("chdir " & Chr(34) & fwdpath & "fe" & Chr(34), gSEProcess)
            SendCommand("load " & Chr(34) & fwdpath & "fe/FullSquareCylinder.fe" & Chr(34), gSEProcess)
            SendCommand("topo_change_1_test_ind := 1  ", gSEProcess)
            SendCommand("topo_change_2_test_ind := 1  ", gSEProcess)
            SendCommand("volfrac:= " & tbFillRat.Text, gSEProcess)
            SendCommand("set body[1].target volfrac*2*lx*2*ly*lz", gSEProcess)
            SendCommand("scale_limit := 0 ", gSEProcess)
            SendCommand("g ", gSEProcess)
            SendCommand("scale_limit := 1 ", gSEProcess)
            Total_Energy_Reset()
        End If

        ' The load cleared the commands that SEInitialize defines, as after the other loads.
        frmSEInterface.SEInitialize()

        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcel.Click

        Me.Close()

    End Sub


End Class
