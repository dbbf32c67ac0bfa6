''' <summary>
''' Sets a dimensionless Bond number, rho*glevel*length^2/sigma, from four text fields and sends it
''' to the process held in gSEProcess. Each text or focus handler re-reads every numeric field into
''' the shared variables rho, sigma, length and glevel, recomputes bondComp and writes it to tbBond.
''' Picking a list entry fills density and surface tension from fixed tables, which in turn fires
''' their TextChanged handlers. OK sends whatever tbBond shows and hides the form, so its fields
''' keep their values for the next showing.
''' </summary>
Public Class frmProperties

    Private Sub frmProperties_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' ChangeMode runs only when gCommandMode is False, before any command is sent.
        If Not gCommandMode Then Call ChangeMode()

        ' These commands print the process's current value of bond, framed by blank lines.
        SendCommand("printf ""\n""", gSEProcess)
        SendCommand("printf ""\tBond number = %f\n"",bond", gSEProcess)
        SendCommand("printf ""\n""", gSEProcess)

        ' An empty or non-numeric field, such as a lone minus sign, keeps the last value of that
        ' variable.
        If IsNumeric(Me.tbDensity.Text) Then rho = Convert.ToSingle(tbDensity.Text)
        If IsNumeric(Me.tbSurfaceTension.Text) Then sigma = Convert.ToSingle(tbSurfaceTension.Text)
        If IsNumeric(Me.tbLength.Text) Then length = Convert.ToSingle(tbLength.Text)
        If IsNumeric(Me.tbGravity.Text) Then glevel = Convert.ToSingle(tbGravity.Text)
        ' The result is kept in bondComp but not written to tbBond, so the field still shows its
        ' earlier text until a handler below runs.
        bondComp = rho * glevel * length * length / sigma

    End Sub

    Private Sub tbDensity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDensity.TextChanged
        ' All four fields are re-read, not only this one, so the result is right no matter which
        ' field changed last.
        If IsNumeric(Me.tbDensity.Text) Then rho = Convert.ToSingle(tbDensity.Text)
        If IsNumeric(Me.tbSurfaceTension.Text) Then sigma = Convert.ToSingle(tbSurfaceTension.Text)
        If IsNumeric(Me.tbLength.Text) Then length = Convert.ToSingle(tbLength.Text)
        If IsNumeric(Me.tbGravity.Text) Then glevel = Convert.ToSingle(tbGravity.Text)

        ' Worked example: rho=1000, glevel=9.81, length=0.01, sigma=0.07 gives
        ' 1000*9.81*0.0001/0.07 = 14.01.
        bondComp = rho * glevel * length * length / sigma
        Me.tbBond.Refresh()
        tbBond.Text = bondComp.ToString
    End Sub

    Private Sub tbSurfaceTension_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSurfaceTension.TextChanged
        If IsNumeric(tbDensity.Text) Then rho = Convert.ToSingle(tbDensity.Text)
        If IsNumeric(tbSurfaceTension.Text) Then sigma = Convert.ToSingle(tbSurfaceTension.Text)
        If IsNumeric(tbLength.Text) Then length = Convert.ToSingle(tbLength.Text)
        If IsNumeric(tbGravity.Text) Then glevel = Convert.ToSingle(tbGravity.Text)

        bondComp = rho * glevel * length * length / sigma
        tbBond.Refresh()
        tbBond.Text = bondComp.ToString
    End Sub

    ''' <summary>
    ''' Length and gravity recompute on Leave, not TextChanged, so tbBond updates only once focus
    ''' leaves those boxes.
    ''' </summary>
    Private Sub tbLength_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLength.Leave
        If IsNumeric(tbDensity.Text) Then rho = Convert.ToSingle(tbDensity.Text)
        If IsNumeric(tbSurfaceTension.Text) Then sigma = Convert.ToSingle(tbSurfaceTension.Text)
        If IsNumeric(tbLength.Text) Then length = Convert.ToSingle(tbLength.Text)
        If IsNumeric(tbGravity.Text) Then glevel = Convert.ToSingle(tbGravity.Text)

        bondComp = rho * glevel * length * length / sigma
        tbBond.Refresh()
        tbBond.Text = bondComp.ToString
    End Sub

    Private Sub tbGravity_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbGravity.Leave
        If IsNumeric(tbDensity.Text) Then rho = Convert.ToSingle(tbDensity.Text)
        If IsNumeric(tbSurfaceTension.Text) Then sigma = Convert.ToSingle(tbSurfaceTension.Text)
        If IsNumeric(tbLength.Text) Then length = Convert.ToSingle(tbLength.Text)
        If IsNumeric(tbGravity.Text) Then glevel = Convert.ToSingle(tbGravity.Text)

        bondComp = rho * glevel * length * length / sigma
        tbBond.Refresh()
        tbBond.Text = bondComp.ToString
    End Sub

    ''' <summary>
    ''' The same recompute is run on demand, without the Refresh call the other handlers make.
    ''' </summary>
    Private Sub btnComputeBond_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComputeBond.Click
        If IsNumeric(tbDensity.Text) Then rho = Convert.ToSingle(tbDensity.Text)
        If IsNumeric(tbSurfaceTension.Text) Then sigma = Convert.ToSingle(tbSurfaceTension.Text)
        If IsNumeric(tbLength.Text) Then length = Convert.ToSingle(tbLength.Text)
        If IsNumeric(tbGravity.Text) Then glevel = Convert.ToSingle(tbGravity.Text)

        bondComp = rho * glevel * length * length / sigma
        tbBond.Text = bondComp.ToString
    End Sub

    Private Sub btnPropertyOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPropertyOK.Click
        ' The text of tbBond is sent as shown, so a value typed into it by hand is sent instead of
        ' bondComp.
        SendCommand("Bond:= " & tbBond.Text, gSEProcess)                   ' send bond number to Surface Evolver
        SendCommand("print Bond", gSEProcess)
        ' The form is hidden rather than closed, so its fields and the shared variables keep their
        ' values.
        Me.Visible = False
    End Sub

    Private Sub btnPropertyCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPropertyCancel.Click
        ' Cancel sends nothing and closes the form instead of hiding it as OK does.
        Me.Close()

    End Sub


    Private Sub lstProperty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstProperty.SelectedIndexChanged

        ' Both tables hold 22 entries, indices 0 to 21. The list's SelectedIndex picks the same
        ' index in each, so the list's items must match that order and count.
        Dim rhoTable(21) As Single
        Dim item As Integer = 0

        rhoTable(0) = 0
        rhoTable(1) = 1169.3628
        rhoTable(2) = 1137.3865
        rhoTable(3) = 1114.9929
        rhoTable(4) = 1097.0455
        ' Indices 0, 5, 10 and 18 hold zero in both tables.
        rhoTable(5) = 0

        rhoTable(6) = 432.7392
        rhoTable(7) = 420.7954
        rhoTable(8) = 412.3751
        rhoTable(9) = 405.5534
        rhoTable(10) = 0

        rhoTable(11) = 72.39868
        rhoTable(12) = 69.5234
        rhoTable(13) = 67.2169
        rhoTable(14) = 65.1702
        rhoTable(15) = 61.4604
        rhoTable(16) = 57.9856
        rhoTable(17) = 54.5823
        rhoTable(18) = 0

        rhoTable(19) = 825.144
        rhoTable(20) = 792.1262
        rhoTable(21) = 774.95447

        Dim sigmaTable(21) As Single
        sigmaTable(0) = 0
        sigmaTable(1) = 0.014761
        sigmaTable(2) = 0.013205
        sigmaTable(3) = 0.012194
        sigmaTable(4) = 0.011426
        sigmaTable(5) = 0

        sigmaTable(6) = 0.015283
        sigmaTable(7) = 0.013335
        sigmaTable(8) = 0.012098
        sigmaTable(9) = 0.011175
        sigmaTable(10) = 0

        sigmaTable(11) = 0.0023177
        sigmaTable(12) = 0.0019717
        sigmaTable(13) = 0.0017382
        sigmaTable(14) = 0.0015567
        sigmaTable(15) = 0.001276
        sigmaTable(16) = 0.0010579
        sigmaTable(17) = 0.00087746
        sigmaTable(18) = 0

        sigmaTable(19) = 0.028069
        sigmaTable(20) = 0.022818
        sigmaTable(21) = 0.02028

        item = lstProperty.SelectedIndex
        ' Setting tbDensity.Text fires tbDensity_TextChanged, which recomputes with the old
        ' surface tension. The next line fires tbSurfaceTension_TextChanged, so the last result
        ' uses both new values.
        tbDensity.Text = rhoTable(item).ToString
        tbSurfaceTension.Text = sigmaTable(item).ToString

    End Sub
End Class
