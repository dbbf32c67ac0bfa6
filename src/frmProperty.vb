''' <summary>
''' Edits four named solver parameters. When the form is shown, it fills four label and text box
''' pairs from entries 0 to 3 of gParName and gParVal. On OK, it writes each non-empty box back to
''' gParVal and sends "name:=value" to gSEProcess.
''' </summary>
Public Class frmProperty

    Private Sub frmProperty_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        If gCommandMode = False Then
            ChangeMode()
        End If

        labProperty1.Text = gParName(0)
        tbProperty1.Text = gParVal(0)
        labProperty2.Text = gParName(1)
        tbProperty2.Text = gParVal(1)
        labProperty3.Text = gParName(2)
        tbProperty3.Text = gParVal(2)
        labProperty4.Text = gParName(3)
        tbProperty4.Text = gParVal(3)

    End Sub

    ''' <summary>
    ''' An empty box leaves its parameter unchanged and sends nothing. Text is sent unparsed, so a
    ''' value the solver rejects is still stored in gParVal.
    ''' </summary>
    Private Sub btnPropertyOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPropertyOK.Click

        If tbProperty1.TextLength <> 0 Then
            gParVal(0) = tbProperty1.Text
            SendCommand(gParName(0) & ":=" & tbProperty1.Text, gSEProcess)
        End If

        If tbProperty2.TextLength <> 0 Then
            gParVal(1) = tbProperty2.Text
            SendCommand(gParName(1) & ":=" & tbProperty2.Text, gSEProcess)
        End If

        If tbProperty3.TextLength <> 0 Then
            gParVal(2) = tbProperty3.Text
            SendCommand(gParName(2) & ":=" & tbProperty3.Text, gSEProcess)
        End If

        If tbProperty4.TextLength <> 0 Then
            gParVal(3) = tbProperty4.Text
            SendCommand(gParName(3) & ":=" & tbProperty4.Text, gSEProcess)
        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' Cancel discards any edits, because gParVal changes only in the OK handler.
    ''' </summary>
    Private Sub btnPropertyCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPropertyCancel.Click

        Me.Close()

    End Sub


End Class
