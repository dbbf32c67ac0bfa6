''' <summary>
''' Sets the engine's grid resolution, either by vertex count or by maximum edge length. Shown fills
''' both boxes from gVertNumber and gMaxEdgeLen. The two check boxes exclude each other, but both
''' may be left unchecked. OK stores the trimmed text back into the matching global, sends
''' resolution_idx and the value, and then hides the form, while Cancel closes it.
''' </summary>
Public Class frmGridResSetup

    Private Sub frmGridResSetup_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        If gCommandMode = False Then
            ChangeMode()
        End If
        tbVertNum.Text = gVertNumber
        tbMaxLen.Text = gMaxEdgeLen

    End Sub

    Private Sub cbVertNum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVertNum.CheckedChanged

        ' Clearing cbMaxLen raises its handler, but that handler does nothing because cbMaxLen is
        ' then unchecked.
        If cbVertNum.Checked = True And cbMaxLen.Checked = True Then
            cbMaxLen.Checked = False
        End If

    End Sub

    Private Sub cbMaxLen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMaxLen.CheckedChanged

        If cbMaxLen.Checked = True And cbVertNum.Checked = True Then
            cbVertNum.Checked = False
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If gCommandMode = False Then
            ChangeMode()
        End If

        If cbVertNum.Checked = False And cbMaxLen.Checked = False Then
            ShowMessage("Please check one option!")
            Exit Sub
        End If

        If cbVertNum.Checked Then
            If Not IsNumeric(tbVertNum.Text) Then
                ShowMessage("Please enter an integer!")
                Exit Sub
            End If
            ' The trimmed text itself is stored and sent, so " 12 " sends "vertex_number := 12".
            gVertNumber = tbVertNum.Text.Trim()
            SendCommand("resolution_idx := 1", gSEProcess)
            SendCommand("vertex_number := " & gVertNumber, gSEProcess)
        Else
            If Not IsNumeric(tbMaxLen.Text) Then
                ShowMessage("Please enter a real number!")
                Exit Sub
            End If
            gMaxEdgeLen = tbMaxLen.Text.Trim()
            ' Index 2 selects lr_max, just as index 1 above selects vertex_number.
            SendCommand("resolution_idx := 2", gSEProcess)
            SendCommand("lr_max := " & gMaxEdgeLen, gSEProcess)
        End If

        Me.Hide()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

End Class
