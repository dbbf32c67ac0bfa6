Public Class frmHistogram

    ''' <summary>
    ''' Cancelling the close keeps this instance for the next histogram or script output; it is
    ''' only hidden.
    ''' </summary>
    Private Sub frmHistogram_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        gHistogramOpened = False
        e.Cancel = True
        Me.Hide()
    End Sub

End Class
