Public Class frmParameters

    ''' <summary>
    ''' Cancelling the close and hiding keep this instance alive for later Show calls.
    ''' </summary>
    Private Sub frmParameters_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        gfrmParametersOpened = False
        e.Cancel = True
        Me.Hide()
    End Sub

    Private Sub frmParameters_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated

    End Sub


    ''' <summary>
    ''' Splits the line into words at characters up to a space: "  3  gravity  1.5" gives
    ''' pdata(0)="3", pdata(1)="gravity", pdata(2)="1.5".
    ''' </summary>
    Private Sub plist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles plist.SelectedIndexChanged
        Dim pdata(100) As String    'array to hold parsed values

        Dim i As Integer = 0          'counter
        Dim j As Integer = 0          'counter for character in word
        Dim k As Integer = 0          'counter of words

        Dim aline As String
        aline = plist.SelectedItem.ToString.TrimEnd()

        Do While i < aline.Length
            If aline.Chars(i) <= " "c Then 'end of this word
                i += 1
            Else
                pdata(k) = aline.Substring(i) 'get remainder of string
                j = 0
                Do
                    i += 1   'go to next character
                    j += 1   'length of this word
                Loop While i < aline.Length AndAlso aline(i) > " "c 'stop at last character of word

                ' After TrimEnd the last word runs to the end of the line, so it is not cut and k
                ' is not advanced.
                If i < aline.Length Then
                    pdata(k) = Strings.Left(pdata(k), j) 'get next word
                    k += 1        'index of next data item
                End If
            End If
        Loop

        'name is pdata(1), value is pdata(2)

        If plist.SelectedIndex > 0 Then
            ' With fewer than three words pdata(2) is Nothing, which VB treats as equal to "", so
            ' both boxes keep their text.
            If pdata(2) <> "" Then
                txtValue.Text = pdata(2)
                txtName.Text = pdata(1)
            End If
        Else
            ' Index 0 holds the target; a "--" value shows "n/a", which the Enter handler never
            ' sends.
            txtName.Text = "body[1].target"
            If pdata(1).Contains("--") Then
                txtValue.Text = "n/a"
            Else
                txtValue.Text = pdata(1)
            End If

        End If
    End Sub

    Private Sub txtValue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtValue.KeyDown
        If e.KeyCode = Keys.Enter And txtValue.Text <> "n/a" Then
            SendCommand(txtName.Text & ":=" & txtValue.Text, gSEProcess)
            gOutForm.btnAdjustValues_Click(sender, e)
        End If
    End Sub

    Private Sub btnParUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParUpdate.Click
        ' A_Flag is set before sending, so repeat clicks send nothing while it stays True.
        If Not A_Flag Then
            A_Flag = True
            If gCommandMode = False Then ChangeMode()
            SendCommand("v", gSEProcess)
            SendCommand("A", gSEProcess)
            SendCommand("", gSEProcess)
            gfrmParametersOpened = True
            gfrmParameters.Show()
        End If
    End Sub

End Class
