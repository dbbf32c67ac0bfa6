' A window of buttons that drive a graphics display through the shared process handle gSEProcess.
' Each view button uses the same three steps: it passes "s" to ProcessCommand only when
' gGraphicsMode is False, sends its own one-character key straight to gSEProcess with SendCommand,
' and then always passes "q" to ProcessCommand. The background button instead builds a text
' command and hands it to ProcessCommand, after making sure gCommandMode is set. Closing the form
' clears the shared gtbGraphics flag.
Imports System.Drawing.Color
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Public Class tbGraphics
#Region "Form Events"
    Private Sub tbGraphics_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
    End Sub 'tbGraphics_MouseEnter


    ''' <summary>
    ''' Runs however the form is closed, so gtbGraphics is reset to False on every close path.
    ''' </summary>
    Private Sub tbGraphics_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        gtbGraphics = False
    End Sub
#End Region

#Region "View Graphics"
    ''' <summary>
    ''' Left click always asks for white, and right click asks the user for a colour number; either
    ''' way the result goes out as one "set background ..." command.
    ''' </summary>
    Private Sub btnBackgroundColor_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnBackgroundColor.MouseDown
        Dim s_color_number As String = ""
        Dim command As String = ""
        ' ChangeMode is called only when gCommandMode is False, so a form already in command mode
        ' is left as it is before the command is sent.
        If gCommandMode = False Then
            Call ChangeMode()
        End If
        If e.Button = MouseButtons.Left Then 'left click: set background white
            command = "set background white"
        ElseIf e.Button = MouseButtons.Right Then
            ' The prompt lists numbers 0 to 15; for example, typing 4 builds the command "set
            ' background 4".
            s_color_number = InputBox("Color =? 0(Black) 1(Blue) 2(Green) 3(Cyan) " & _
                                         "         4(Red) 5(Magenta) 6(Brown) 7(LightGray)  " & _
                                         "           8(DarkGray) 9(LightBlue) 10(LightGreen)  " & _
                                         "           11(LightCyan) 12(LightRed) 13(LightMagenta) 14(Yellow) " & _
                                         "15(White)", "Graphic Window Background Color")
            ' Blank or whitespace-only input, including Cancel (InputBox then returns an empty
            ' string), leaves the handler without sending anything.
            If s_color_number.Trim <> "" Then
                ' Only whether the text is numeric is checked; a numeric entry is appended to the
                ' command exactly as typed.
                If Not IsNumeric(s_color_number) Then
                    ShowMessage("Please input the number for the background color")

                    Exit Sub
                End If
                command = "set background " + s_color_number
            Else
                Exit Sub
            End If
        End If
        Call ProcessCommand(command)

    End Sub

    ''' <summary>
    ''' In this handler and every one below, "s" is sent through ProcessCommand only when
    ''' gGraphicsMode is False, while "q" is sent after the key whether or not "s" was sent, so the
    ''' trailing "q" always follows the keystroke.
    ''' </summary>
    Private Sub btnTipUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTipUp.Click
        If Not gGraphicsMode Then
            ProcessCommand("s")
        End If
        ' The key goes directly to gSEProcess rather than through ProcessCommand, between the "s"
        ' and "q" steps.
        SendCommand("u", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub btnTipDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTipDown.Click
        If Not gGraphicsMode Then
            ProcessCommand("s")
        End If
        SendCommand("d", gSEProcess)
        ProcessCommand("q")
    End Sub
    Private Sub btnRotateLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRotateLeft.Click
        If Not gGraphicsMode Then
            ProcessCommand("s")
        End If
        SendCommand("l", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub btnRoatateRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRoatateRight.Click
        If Not gGraphicsMode Then
            ProcessCommand("s")
        End If
        SendCommand("r", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub btnRotateClockwise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRotateClockwise.Click
        If Not gGraphicsMode Then
            ProcessCommand("s")
        End If
        ' Lowercase "c" here and uppercase "C" in the next handler are sent as distinct keys, so
        ' their case must be kept.
        SendCommand("c", gSEProcess)
        ProcessCommand("q")
    End Sub


    Private Sub btnRotateCClockwise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRotateCClockwise.Click
        If Not gGraphicsMode Then
            ProcessCommand("s")
        End If
        SendCommand("C", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub btnZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomIn.Click
        If Not gGraphicsMode Then
            ProcessCommand("s")
        End If
        SendCommand("z", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub btnShrink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShrink.Click
        If Not gGraphicsMode Then
            ProcessCommand("s")
        End If
        ' This "s" is sent to gSEProcess by SendCommand and is separate from the "s" that may be
        ' passed to ProcessCommand just above.
        SendCommand("s", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        If Not gGraphicsMode Then
            ProcessCommand("s")
        End If
        ' Uppercase "R" is distinct from the lowercase "r" sent by the rotate-right handler.
        SendCommand("R", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub btnShowEdge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowEdge.Click
        If Not gGraphicsMode Then
            ProcessCommand("s")
        End If
        SendCommand("e", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub btnHideSurf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHideSurf.Click
        If Not gGraphicsMode Then
            ProcessCommand("s")
        End If
        ' Uppercase "H" is sent as typed; changing its case would send a different key.
        SendCommand("H", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub btnBoundDox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBoundDox.Click
        If Not gGraphicsMode Then
            ProcessCommand("s")
        End If
        SendCommand("b", gSEProcess)
        ProcessCommand("q")
    End Sub
    Private Sub btnTorusSurf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTorusSurf.Click
        If Not gGraphicsMode Then
            ProcessCommand("s")
        End If
        SendCommand("t", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub btnFacetOnConstr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFacetOnConstr.Click
        If Not gGraphicsMode Then
            ProcessCommand("s")
        End If
        SendCommand("w", gSEProcess)
        ProcessCommand("q")
    End Sub


    Private Sub btnFacetOnBond_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFacetOnBond.Click
        If Not gGraphicsMode Then
            ProcessCommand("s")
        End If
        ' Uppercase "B" is kept distinct from the lowercase "b" sent by the bounding-box handler.
        SendCommand("B", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub ConvConcEdge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvConcEdge.Click
        If Not gGraphicsMode Then
            ProcessCommand("s")
        End If
        SendCommand("v", gSEProcess)
        ProcessCommand("q")

    End Sub
    Private Sub IncColorNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncColorNum.Click
        If Not gGraphicsMode Then
            ProcessCommand("s")
        End If
        ' The "+" here and the "-" in the next handler are single-character keys sent with the
        ' same three-step pattern.
        SendCommand("+", gSEProcess)
        ProcessCommand("q")
    End Sub

    Private Sub DecColorNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DecColorNum.Click
        If Not gGraphicsMode Then
            ProcessCommand("s")
        End If
        SendCommand("-", gSEProcess)
        ProcessCommand("q")
    End Sub
#End Region
End Class
