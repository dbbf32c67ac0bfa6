Imports System.ComponentModel
Public Class frmTotalEnergy

    Private Sub frmTotalEnergy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gTotalEnergyOpened = True
    End Sub

    Private Sub frmTotalEnergy_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        gTotalEnergyOpened = False
        ' The close is cancelled and the form hidden, so the same instance is kept to be shown
        ' again.
        e.Cancel = True
        Me.Hide()
    End Sub

End Class
