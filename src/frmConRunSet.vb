''' <summary>
''' Collects three yes/no run settings (constraint runtime adjustment, doing the Hessian, and vertex
''' fixing for the Hessian) and sends each one as an assignment command to the process held in
''' gSEProcess. Each setting is a pair of check boxes whose CheckedChanged handlers keep the two
''' boxes opposite to each other. On OK, every pair is validated, then one assignment of 1 or 0 is
''' sent per pair and the form is hidden. Cancel closes the form without sending anything.
''' </summary>
Public Class frmConRunSet

    ''' <summary>
    ''' Shown is raised only the first time the form is displayed, so ChangeMode runs at most once
    ''' per form object, and only while gCommandMode is False. Showing the form again after OK has
    ''' hidden it does not repeat the call.
    ''' </summary>
    Private Sub frmConRunSet_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If gCommandMode = False Then
            Call ChangeMode()
        End If

    End Sub

    Private Sub cbConstrAdjYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbConstrAdjYes.CheckedChanged

        ' Trace: checking Yes unchecks No, which raises No's handler. That handler sees No is
        ' False and sets Yes to True, which it already is, so no further event fires and the
        ' cascade stops. Unchecking Yes runs the same way in reverse and leaves No checked.
        If cbConstrAdjYes.Checked = True Then
            cbConstrAdjNo.Checked = False
        End If

        If cbConstrAdjYes.Checked = False Then
            cbConstrAdjNo.Checked = True
        End If

    End Sub

    Private Sub cbConstrAdjNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbConstrAdjNo.CheckedChanged

        If cbConstrAdjNo.Checked = True Then
            cbConstrAdjYes.Checked = False
        End If

        If cbConstrAdjNo.Checked = False Then
            cbConstrAdjYes.Checked = True
        End If

    End Sub

    Private Sub cbHessianYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbHessianYes.CheckedChanged

        If cbHessianYes.Checked = True Then
            cbHessianNo.Checked = False
        End If

        If cbHessianYes.Checked = False Then
            cbHessianNo.Checked = True
        End If

    End Sub

    Private Sub cbHessianNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbHessianNo.CheckedChanged

        If cbHessianNo.Checked = True Then
            cbHessianYes.Checked = False
        End If

        If cbHessianNo.Checked = False Then
            cbHessianYes.Checked = True
        End If

    End Sub

    Private Sub cbVertFixYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVertFixYes.CheckedChanged

        If cbVertFixYes.Checked = True Then
            cbVertFixNo.Checked = False
        End If

        If cbVertFixYes.Checked = False Then
            cbVertFixNo.Checked = True
        End If

    End Sub

    Private Sub cbVertFixNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVertFixNo.CheckedChanged

        If cbVertFixNo.Checked = True Then
            cbVertFixYes.Checked = False
        End If

        If cbVertFixNo.Checked = False Then
            cbVertFixYes.Checked = True
        End If

    End Sub

    Private Sub btnSolveSettingOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSolveSettingOK.Click

        ' All three pairs are validated before any SendCommand call, so the first failure returns
        ' with nothing sent. These guards catch a pair left with both or neither box checked, a
        ' state the pair handlers have not normalized.
        If cbConstrAdjYes.Checked = False And cbConstrAdjNo.Checked = False Then
            ShowMessage("Please check only one option for Constraint Runtime Adjustment!")
            Return
        End If

        If cbConstrAdjYes.Checked = True And cbConstrAdjNo.Checked = True Then
            ShowMessage("Please check only one option for Constraint Runtime Adjustment!")
            Return
        End If

        If cbHessianYes.Checked = False And cbHessianNo.Checked = False Then
            ShowMessage("Please check only one option for Do Hessian!")
            Return
        End If

        If cbHessianYes.Checked = True And cbHessianNo.Checked = True Then
            ShowMessage("Please check only one option for Do Hessian!")
            Return
        End If

        If cbVertFixYes.Checked = False And cbVertFixNo.Checked = False Then
            ShowMessage("Please check only one option for Vertex Fixing for Hessian!")
            Return
        End If

        If cbVertFixYes.Checked = True And cbVertFixNo.Checked = True Then
            ShowMessage("Please check only one option for Vertex Fixing for Hessian!")
            Return
        End If


        ' Each pair sends exactly one assignment, 1 for Yes and 0 for No, in a fixed order:
        ' constraint adjustment, then Hessian, then vertex fixing.
        If cbConstrAdjYes.Checked = True Then
            SendCommand("constr_adj_idx := 1 ", gSEProcess)
        ElseIf cbConstrAdjNo.Checked = True Then
            SendCommand("constr_adj_idx := 0 ", gSEProcess)
        End If

        If cbHessianYes.Checked = True Then
            SendCommand("hessian_idx    := 1  ", gSEProcess)
        ElseIf cbHessianNo.Checked = True Then
            SendCommand("hessian_idx    := 0  ", gSEProcess)
        End If

        If cbVertFixYes.Checked = True Then
            SendCommand("vert_fix_idx := 1 ", gSEProcess)
        ElseIf cbVertFixNo.Checked = True Then
            SendCommand("vert_fix_idx := 0 ", gSEProcess)
        End If

        ' Hides rather than closes, so the form keeps its check box states for the next time it is
        ' shown.
        Me.Visible = False

    End Sub

    Private Sub btnSolveSettingCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSolveSettingCancel.Click
        Me.Close()

    End Sub

End Class
