' Draws the total-energy history in tearray as a black polyline on te, scaled between the samples'
' minimum and maximum over 400 pixels of height and spread across 2000 pixels of width; closing
' only hides the form so it can be shown again.
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Public Class frmtegraph

    Private Sub frmtegraph_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        e.Cancel = True
        Me.Hide()
    End Sub

    Private Sub te_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles te.Paint
        Dim yc As Integer
        Dim nl As System.Drawing.Point ' newline point
        Dim ol As System.Drawing.Point ' old line point
        Dim tearray_max_value As Double
        Dim tearray_min_value As Double

        tearray_min_value = tearray(0)
        tearray_max_value = tearray(0)

        ' A first sample of 0 is taken as no data, and nothing is drawn.
        If tearray(0) = 0 Then
            Exit Sub
        End If

        ' Indices run through tearraysize inclusive, so tearray must hold tearraysize + 1 values.
        For i As Integer = 0 To tearraysize
            If (tearray(i) < tearray_min_value) Then
                tearray_min_value = tearray(i)
            ElseIf (tearray(i) > tearray_max_value) Then
                tearray_max_value = tearray(i)
            End If
        Next

        ' Values are scaled to 0-399 and then flipped, so larger energies are drawn higher. Equal
        ' values are drawn as a flat line at the bottom.
        If tearray_max_value = tearray_min_value Then tearray_max_value += 1
        ' With min 10 and max 20 a value of 15 gives 199.5, which CInt rounds to 200, drawn at Y =
        ' 199.
        yc = CInt(399.0 * (tearray(0) - tearray_min_value) / (tearray_max_value - tearray_min_value))
        If yc < 0 Then
            yc = 0
        ElseIf yc >= te.Image.Height Then
            yc = te.Image.Height - 1
        End If
        ol.Y = 399 - yc
        ol.X = 0

        For i As Integer = 1 To tearraysize
            yc = CInt(399.0 * (tearray(i) - tearray_min_value) / (tearray_max_value - tearray_min_value))
            If yc < 0 Then
                yc = 0
            ElseIf yc >= te.Image.Height Then
                yc = te.Image.Height - 1
            End If
            nl.Y = 399 - yc
            ' The last sample lands at x = 2000 whatever tearraysize is; with tearraysize 100 each
            ' step is 20 pixels.
            nl.X = CInt(i * 2000.0 / tearraysize)
            e.Graphics.DrawLine(System.Drawing.Pens.Black, nl, ol)
            ol = nl
        Next
    End Sub

End Class
