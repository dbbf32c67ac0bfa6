' Turns clicks on the main form's menu items into text commands for the external process held in
' gSEProcess. Most handlers first call ChangeMode when gCommandMode is False, then pass a
' one-letter or short command string to ProcessCommand. Others send raw command text with
' SendCommand, open other forms, or show toolbars. Dialog-driven handlers gather values with
' InputBox or a save dialog, check them with IsNumeric, and splice them into command text for
' colors, refinement targets, error tolerances, perturbations and vertex or edge exports. Several
' handlers assign process-side variables such as tank_wall_res_idx, error_ori and converg_idx in a
' fixed order around named procedures.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class frmSEInterface
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
#End Region
    ''' <summary>
    ''' Sends the single-letter command "c". Every handler of this shape checks gCommandMode first
    ''' and calls ChangeMode only when it is False. The command is therefore always issued after the
    ''' mode switch has run, whatever mode the form was in.
    ''' </summary>
    Private Sub mnuReportCountElem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReportCountElem.Click
        ' Comparing with False rather than toggling means ChangeMode runs at most once per click.
        ' A click while already in command mode leaves the mode as it is.
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' The string goes to ProcessCommand exactly as written. The form does no parsing or
        ' validation of its own before handing it on.
        ProcessCommand("c")

    End Sub

    Private Sub mnuExtrpolate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExtrpolate.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("e")

    End Sub

    Private Sub mnuInformation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInformation.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("i")

    End Sub

    Private Sub mnuReportVolume_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReportVolume.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("v")

    End Sub

    Private Sub mnuListElemExtraAttr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuListElemExtraAttr.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' Letter case is passed unchanged. This "X" and any lower-case "x" reach ProcessCommand as
        ' different strings, as do "A"/"a", "M"/"m", "N"/"n", "O"/"o" and "V"/"v" in the handlers
        ' below.
        ProcessCommand("X")

    End Sub

    Private Sub mnuDoCurvatureTest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDoCurvatureTest.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("z")

    End Sub

    Private Sub mnuSetAdjConst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSetAdjConst.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' Same pattern with "A". The handler for mnuToggleAreaNorm right after it sends the
        ' lower-case "a".
        ProcessCommand("A")

    End Sub

    Private Sub mnuToggleAreaNorm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToggleAreaNorm.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("a")

    End Sub

    Private Sub mnuSetBodyPress_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSetBodyPress.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("b")

    End Sub

    Private Sub mnuSetDiffConst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSetDiffConst.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("f")

    End Sub

    Private Sub mnuSetGravity_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSetGravity.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("G")

    End Sub

    Private Sub mnuToggleJiggling_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToggleJiggling.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("J")

    End Sub

    Private Sub mnuSetBondaryGapConst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSetBondaryGapConst.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("k")
    End Sub

    ''' <summary>
    ''' The _1 suffix is only part of the method name. The Handles clause alone binds this method to
    ''' mnuToggleModel.Click.
    ''' </summary>
    Private Sub mnuToggleModel_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToggleModel.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("M")

    End Sub

    Private Sub mnuToggleScale_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToggleScale.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("m")

    End Sub

    Private Sub mnuSetAmbientPress_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSetAmbientPress.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("p")

    End Sub

    Private Sub mnuReportQuantities_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReportQuantities.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("Q")

    End Sub

    Private Sub mnuToggleConjugate_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToggleConjugate.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("U")

    End Sub

    Private Sub mnuHomothetyToggle_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHomothetyToggle.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("W")

    End Sub

    ''' <summary>
    ''' Sends "g" through the same mode-check-then-ProcessCommand path as the single-letter handlers
    ''' above.
    ''' </summary>
    Private Sub mnuGo_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGo.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("g")

    End Sub

    Private Sub mnuJiggle_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuJiggle.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("j")

    End Sub

    Private Sub mnuSkinnyTriangle_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSkinnyTriangle.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("K")

    End Sub

    Private Sub mnuSubdiviceLongEdges_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSubdiviceLongEdges.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("l")

    End Sub

    Private Sub mnuSetTargetVol_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSetTargetVol.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("N")

    End Sub

    Private Sub mnuNotchRidgesValleys_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNotchRidgesValleys.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("n")

    End Sub

    Private Sub mnuPopEdges_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPopEdges.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("O")

    End Sub

    Private Sub mnuPopVertices_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPopVertices.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("o")

    End Sub

    Private Sub mnuRefineTriangulation_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRefineTriangulation.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("r")

    End Sub

    Private Sub mnuRemoveTinyEdges_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRemoveTinyEdges.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("t")

    End Sub

    Private Sub mnuEquiangulate6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEquiangulate6.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("u")

    End Sub

    Private Sub mnuVertexAverage_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuVertexAverage.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("V")

    End Sub

    Private Sub mnuWeedOut_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuWeedOut.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("w")

    End Sub

    Private Sub mnuTorusDuplication_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTorusDuplication.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("y")

    End Sub

    Private Sub mnuZoomIn_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuZoomIn.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("Z")

    End Sub

    Private Sub mnuToggleDisplay_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToggleDisplay.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("D")

    End Sub

    Private Sub mnuDumpSurface_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDumpSurface.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("d")

    End Sub

    Private Sub mnuCreateGraphics_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCreateGraphics.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("P")

    End Sub

    Private Sub mnuShowGraphics_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuShowGraphics.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("s")

    End Sub

    Private Sub mnuToggleCommLog_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToggleCommLog.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("F")

    End Sub

    Private Sub mnuEigenZero_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEigenZero.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' A multi-word command with an argument goes through the same path as the single letters.
        ' ProcessCommand therefore receives whole command lines, not just key codes.
        ProcessCommand("eigenprobe 0")

    End Sub

    Private Sub mnuHelpScreen_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpScreen.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ProcessCommand("H")

    End Sub

    Private Sub mnuExit_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
        If gCommandMode = False Then
            ChangeMode()
        End If
        ' Exiting goes through the same command path as any other menu item, sending "q" after the
        ' mode check. This handler does not close the form itself.
        ProcessCommand("q")

    End Sub

    ''' <summary>
    ''' The histogram handlers skip the gCommandMode check and ChangeMode. They write their text
    ''' straight to gSEProcess through SendCommand instead of ProcessCommand.
    ''' </summary>
    Private Sub mnuHistEdgeAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHistEdgeAll.Click
        SendCommand("histogram(edge, length)", gSEProcess)
    End Sub

    ''' <summary>
    ''' Same histogram over edge length, limited by the where-clause to edges that are not fixed.
    ''' </summary>
    Private Sub mnuHistEdgeNotFixed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHistEdgeNotFixed.Click
        SendCommand("histogram(edge where not fixed, length)", gSEProcess)
    End Sub

    Private Sub mnuHistEdgeFixed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHistEdgeFixed.Click
        SendCommand("histogram(edge where fixed, length)", gSEProcess)
    End Sub

    ''' <summary>
    ''' The facet histograms use area where the edge ones use length, with the same three filters:
    ''' all, not fixed and fixed.
    ''' </summary>
    Private Sub mnuHistFaceAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHistFaceAll.Click
        SendCommand("histogram(facet, area)", gSEProcess)
    End Sub

    Private Sub mnuHistFaceNotFixed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHistFaceNotFixed.Click
        SendCommand("histogram(facet where not fixed, area)", gSEProcess)
    End Sub

    Private Sub mnuHistFaceFixed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHistFaceFixed.Click
        SendCommand("histogram(facet where fixed, area)", gSEProcess)
    End Sub

    Private Sub mnuGraphicsToolBar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGraphicsToolBar.Click
        ' Shows the graphics toolbar and records in gtbGraphics that it is now visible. Nothing
        ' here hides it or clears the flag.
        tbGraphics.Show()
        gtbGraphics = True
    End Sub

    Private Sub mnuGenComToolBar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGenComToolBar.Click
        ' Makes the shared command form gComForm visible and records that in gtbCommands.
        gComForm.Visible = True
        gtbCommands = True
    End Sub

    Private Sub mnuSurfInfo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSurfInfo.Click
        ' Two commands joined by ";" in one line: "i", then a printf of the count of non-fixed
        ' vertices. The doubled quotes in the VB literal become single quotes in the text that is
        ' sent.
        SendCommand("i; printf""Number of vertex not fixed: %d\n"",count(vertex where not fixed, id)", gSEProcess)
    End Sub

    Private Sub mnuParList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuParList.Click

        ' A_Flag acts as a guard. While it is True, further clicks do nothing, so the parameter
        ' window is not set up or shown twice.
        If A_Flag = False Then
            A_Flag = True
            If gCommandMode = False Then
                ChangeMode()
            End If
            ' "v", "A" and a blank line are sent in this order before the parameter form is shown.
            ' The mode switch comes first so they are issued in command mode.
            SendCommand("v", gSEProcess)
            SendCommand("A", gSEProcess)
            ' An empty string is still sent, which writes a bare line to the process after the "A"
            ' command.
            SendCommand("", gSEProcess)
            ' The flag is set before Show so that other code checking gfrmParametersOpened sees
            ' the form as open once it appears.
            gfrmParametersOpened = True
            gfrmParameters.Show()

        End If

    End Sub

    ''' <summary>
    ''' Builds "set facet color &lt;n&gt; where fixed" from one prompted number. Example: entering 4
    ''' sends "set facet color 4 where fixed ".
    ''' </summary>
    Private Sub mnuFFacetCol_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFFacetCol.Click
        Dim strFFacetCol As String
        Dim strCommand As String

        If gCommandMode = False Then
            ChangeMode()
        End If

        ' The prompt lists the color codes -1 to 15 and pre-fills 4. Pressing Cancel makes
        ' InputBox return an empty string.
        strFFacetCol = InputBox("Color of facets = ? -1(Transparent) 0(Black) " +
        "         1(Blue) 2(Green) 3(Cyan) 4(Red) 5(Magenta) " +
        "            6(Brown) 7(LightGray) 8(DarkGray) 9(LightBlue) " +
        "              10(LightGreen) 11(LightCyan) 12(LightRed) " +
        "          13(LightMagenta) 14(Yellow) 15(White)", "Fixed Facet Color", "4")

        ' IsNumeric rejects empty text, so both Cancel and non-numeric input end with the message
        ' box and send nothing.
        If Not (IsNumeric(strFFacetCol)) Then
            MessageBox.Show("Please enter an integer!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            If strFFacetCol.Trim = "" Then
                strFFacetCol = "0"
            End If

            ' The trailing space is part of the command text sent to ProcessCommand.
            strCommand = "set facet color " + strFFacetCol + " where fixed "
            ProcessCommand(strCommand)

        End If

    End Sub

    ''' <summary>
    ''' Colors non-fixed facets, either all of them or only those on one constraint. Two prompts are
    ''' shown before any check, so both always appear even if the first entry is bad.
    ''' </summary>
    Private Sub mnuNFFacetCol_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNFFacetCol.Click
        Dim strFConstraintNum As String
        Dim strFFacetCol As String
        Dim strCommand As String

        If gCommandMode = False Then
            ChangeMode()
        End If

        strFConstraintNum = InputBox("Constraint number = ? -1(All facets where not fixed )", "Constraint Number", "-1")
        strFFacetCol = InputBox("Color of facets = ? -1(Transparent) 0(Black) " +
        "         1(Blue) 2(Green) 3(Cyan) 4(Red) 5(Magenta) " +
        "            6(Brown) 7(LightGray) 8(DarkGray) 9(LightBlue) " +
        "              10(LightGreen) 11(LightCyan) 12(LightRed) " +
        "          13(LightMagenta) 14(Yellow) 15(White)", "Facet Color", "4")

        ' Both entries must pass IsNumeric. VB's And evaluates both sides, and either failure
        ' shows the same message.
        If Not (IsNumeric(strFFacetCol) And IsNumeric(strFConstraintNum)) Then
            MessageBox.Show("Please enter an integer!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            If strFFacetCol.Trim = "" Then
                strFFacetCol = "0"
            End If

            ' The sentinel is matched as the exact text "-1". Entering "-1.0" or " -1" goes to the
            ' constraint branch with that text instead.
            If strFConstraintNum = "-1" Then
                strCommand = "set facet color " + strFFacetCol + " where not fixed "
            Else
                ' Example: constraint 3 and color 2 give "set facet color 2 where not fixed and
                ' on_constraint 3".
                strCommand = "set facet color " + strFFacetCol + " where not fixed and " +
                  "on_constraint " + strFConstraintNum

            End If
            ProcessCommand(strCommand)
        End If

    End Sub

    ''' <summary>
    ''' Colors one facet picked by its number. Unlike the group handlers, the number prompt has no
    ''' default, so accepting it blank fails IsNumeric.
    ''' </summary>
    Private Sub mnuSingleFacetCol_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSingleFacetCol.Click
        Dim strFacetNum, strFFacetCol As String
        Dim strCommand As String

        If gCommandMode = False Then
            ChangeMode()
        End If

        strFacetNum = InputBox("Facet number = ? ", "Facet Number", "")
        strFFacetCol = InputBox("Color of the facet = ? -1(Transparent) 0(Black) " +
        "         1(Blue) 2(Green) 3(Cyan) 4(Red) 5(Magenta) " +
        "            6(Brown) 7(LightGray) 8(DarkGray) 9(LightBlue) " +
        "              10(LightGreen) 11(LightCyan) 12(LightRed) " +
        "          13(LightMagenta) 14(Yellow) 15(White)", "Single Facet Color", "4")

        If Not (IsNumeric(strFFacetCol) And IsNumeric(strFacetNum)) Then
            MessageBox.Show("Please enter an integer!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            If strFFacetCol.Trim = "" Then
                strFFacetCol = "0"
            End If

            ' Example: facet 12, color 5 gives " set facet[ 12 ] color 5". The leading space and
            ' the spaces inside the brackets are sent as typed.
            strCommand = " set facet[ " + strFacetNum + " ] color " + strFFacetCol
            ProcessCommand(strCommand)
        End If

    End Sub

    ''' <summary>
    ''' Edge version of the fixed-facet handler: one color prompt, numeric check, then "set edge
    ''' color &lt;n&gt; where fixed ".
    ''' </summary>
    Private Sub mnuFEdgeColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFEdgeCol.Click
        Dim strFEdgeCol As String
        Dim strCommand As String

        If gCommandMode = False Then
            ChangeMode()
        End If

        strFEdgeCol = InputBox("Color of edges = ? -1(Transparent) 0(Black) " +
        "         1(Blue) 2(Green) 3(Cyan) 4(Red) 5(Magenta) " +
        "            6(Brown) 7(LightGray) 8(DarkGray) 9(LightBlue) " +
        "              10(LightGreen) 11(LightCyan) 12(LightRed) " +
        "          13(LightMagenta) 14(Yellow) 15(White)", "Fixed Edge Color", "4")

        ' An empty or Cancelled entry fails IsNumeric here, so no command is sent.
        If Not (IsNumeric(strFEdgeCol)) Then
            MessageBox.Show("Please enter an integer!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            If strFEdgeCol.Trim = "" Then
                strFEdgeCol = "0"
            End If

            strCommand = "set edge color " + strFEdgeCol + " where fixed "
            ProcessCommand(strCommand)

        End If

    End Sub

    ''' <summary>
    ''' Edge version of the non-fixed facet handler. A constraint of "-1" colors every non-fixed
    ''' edge, and any other number restricts it to edges on that constraint.
    ''' </summary>
    Private Sub mnuNFEdgeColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNFEdgeCol.Click
        Dim strEConstraintNum As String
        Dim strFEdgeCol As String
        Dim strCommand As String

        If gCommandMode = False Then
            ChangeMode()
        End If

        strEConstraintNum = InputBox("Constraint number = ? -1(All edges where not fixed )", "Constraint Number", "-1")
        strFEdgeCol = InputBox("Color of edges = ? -1(Transparent) 0(Black) " +
        "         1(Blue) 2(Green) 3(Cyan) 4(Red) 5(Magenta) " +
        "            6(Brown) 7(LightGray) 8(DarkGray) 9(LightBlue) " +
        "              10(LightGreen) 11(LightCyan) 12(LightRed) " +
        "          13(LightMagenta) 14(Yellow) 15(White)", "Edge Color", "4")

        If Not (IsNumeric(strFEdgeCol) And IsNumeric(strEConstraintNum)) Then
            MessageBox.Show("Please enter an integer!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            If strFEdgeCol.Trim = "" Then
                strFEdgeCol = "0"
            End If

            ' Exact text comparison, the same as in the facet handler. Only the literal string
            ' "-1" selects all non-fixed edges.
            If strEConstraintNum = "-1" Then
                strCommand = "set edge color " + strFEdgeCol + " where not fixed "
            Else
                ' Example: constraint 2 and color 14 give "set edge color 14 where not fixed and
                ' on_constraint 2".
                strCommand = "set edge color " + strFEdgeCol + " where not fixed and " +
                  "on_constraint " + strEConstraintNum
            End If

            ProcessCommand(strCommand)
        End If

    End Sub

    ''' <summary>
    ''' Colors one edge by number using the same two-prompt, check and send sequence as the
    ''' single-facet handler.
    ''' </summary>
    Private Sub mnuSingleEdgeColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSingleEdgeCol.Click
        Dim strEdgeNum, strFEdgeCol As String
        Dim strCommand As String

        If gCommandMode = False Then
            ChangeMode()
        End If

        strEdgeNum = InputBox("Edge number = ? ", "Edge Number", "")
        strFEdgeCol = InputBox("Color of the edge = ? -1(Transparent) 0(Black) " +
            "         1(Blue) 2(Green) 3(Cyan) 4(Red) 5(Magenta) " +
            "            6(Brown) 7(LightGray) 8(DarkGray) 9(LightBlue) " +
            "              10(LightGreen) 11(LightCyan) 12(LightRed) " +
            "          13(LightMagenta) 14(Yellow) 15(White)", "Single Edge Color", "4")

        If Not (IsNumeric(strFEdgeCol) And IsNumeric(strEdgeNum)) Then
            MessageBox.Show("Please enter an integer!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            If strFEdgeCol.Trim = "" Then
                strFEdgeCol = "0"
            End If

            ' Example: edge 7, color 0 gives "set edge[ 7 ] color 0".
            strCommand = "set edge[ " + strEdgeNum + " ] color " + strFEdgeCol
            ProcessCommand(strCommand)
        End If

    End Sub

    Private Sub mnuFixSurfRef_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFixSurfRef.Click
        ' Refinement of the surface using the original mesh.
        ' To refine, the user has an option to refine based on the length of an edge or on the number of vertices
        Dim strRefIdx As String
        Dim strVertex As String

        ' Both strings start empty so every branch below compares against defined values.
        strRefIdx = ""
        strVertex = ""

        If gCommandMode = False Then
            ChangeMode()
        End If

        ' Only the exact answers "1" and "2" lead anywhere. Any other text, including Cancel's
        ' empty string, falls through to Exit Sub with nothing sent.
        strRefIdx = InputBox("Refine the tank wall by ? " +
        "1: vertex number, 2: maximum edge length", "Tank Wall Refinement", "1")

        If strRefIdx = "1" Then
            ' Refine using vertex number
            SendCommand("tank_wall_res_idx := 1", gSEProcess)
            ' The current count of fixed vertices is printed by the process before the prompt
            ' appears, framed by blank lines. The user sees it before choosing a target.
            SendCommand("printf ""\n""", gSEProcess)
            SendCommand("printf ""\tNumber of vertices where fixed : %d\n"",count(vertex where fixed, id)", gSEProcess)
            SendCommand("printf ""\n""", gSEProcess)
            strVertex = InputBox("Vertex number = ?", "Refine Tank Wall by Vertex Number)", "")
            ' tank_wall_res_idx has already been sent by this point. A blank or Cancelled entry
            ' exits without refining but leaves that index set.
            If Not (strVertex.Trim = "") Then
                If Not (IsNumeric(strVertex)) Then
                    ShowMessage("Please enter an integer!")
                    Exit Sub
                End If
                ' The target is assigned before tank_wall_refine runs, in the same order as the
                ' edge-length branch. The procedure then starts with the new value in place.
                SendCommand("vertex_number_fixed := " + strVertex, gSEProcess)
                ProcessCommand("tank_wall_refine")
            Else
                Exit Sub
            End If

        ElseIf strRefIdx = "2" Then
            ' Refine using Maximum length of edges
            SendCommand("tank_wall_res_idx := 2", gSEProcess)
            SendCommand("printf ""\n""", gSEProcess)
            ' Prints the current maximum fixed-edge length with %f, giving the user a reference
            ' before they enter lr_fixed_max.
            SendCommand("printf ""\tMaximum length of fixed edges : %f\n"",max(edge where fixed, length)", gSEProcess)
            SendCommand("printf ""\n""", gSEProcess)
            strVertex = InputBox("Maximum length of fixed edges (lr) = ?", "Refine Tank Wall by Edge Length", "")
            If Not (strVertex.Trim = "") Then
                If Not (IsNumeric(strVertex)) Then
                    ShowMessage("Please enter a real number!")
                    Exit Sub
                End If
                ' Non-numeric input is stopped above. Numeric text is inserted as typed, so "0.05"
                ' becomes "lr_fixed_max := 0.05".
                SendCommand("lr_fixed_max := " + strVertex, gSEProcess)
                ProcessCommand("tank_wall_refine")
            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Opens the property form. No mode change or command is sent from here.
    ''' </summary>
    Private Sub mnuProperty_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuProperty.Click
        frmProperty.Show()
    End Sub

    ''' <summary>
    ''' Opens the grid-resolution setup form only.
    ''' </summary>
    Private Sub mnuGridRes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGridRes.Click
        frmGridResSetup.Show()
    End Sub


    Private Sub mnuAccuracy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAccuracy.Click

        ' Setting the Accuracy of the solution
        Dim strError_Idx As String
        Dim strError As String

        strError_Idx = ""
        strError = ""

        If gCommandMode = False Then
            ChangeMode()
        End If

        ' "0" lets the user type an error value, "1" uses the process's default, and anything else
        ' or Cancel exits with nothing sent.
        strError_Idx = InputBox("Set error, 0: defined by user;" +
           " 1: use default error", "Computation Error", "1")

        If strError_Idx = "0" Then

            ' Error input by the user
            SendCommand("printf ""\n""", gSEProcess)
            ' Shows the current value of error before the prompt, so the user can compare against
            ' it.
            SendCommand("printf ""\t error = %f\n"",error", gSEProcess)
            SendCommand("printf ""\n""", gSEProcess)

            strError = InputBox("error=?", "Computation Error", "")

            If Not (strError.Trim = "") Then
                If Not (IsNumeric(strError)) Then
                    ShowMessage("Please enter a real number!")
                    Exit Sub
                End If
                ' The old value is saved before error_ori is overwritten. The later comparison
                ' error_ori_old != error_ori can then tell whether the tolerance really changed.
                SendCommand("error_ori_old := error_ori", gSEProcess)
                ' Example: entering 1e-5 sends "error_ori :=1e-5". Then error is copied from
                ' error_ori and error_idx is set to 0 to mark a user-defined value.
                SendCommand("error_ori :=" + strError, gSEProcess)
                SendCommand("error := error_ori", gSEProcess)
                SendCommand("error_idx := 0", gSEProcess)
                SendCommand("print error", gSEProcess)
                ' Set convergence variables to request mesh adaptation
                SendCommand("if error_ori_old != error_ori then {converg_idx :=2}", gSEProcess)
                ' These three conditionals run in order and a later true test overwrites an
                ' earlier one. Example: if both the error and lr_max changed, converg_idx is set
                ' to 2 and then 1, ending at 1. If nothing changed, converg_idx is not touched.
                SendCommand("if vertex_number_old != vertex_number then {converg_idx :=1}", gSEProcess)
                SendCommand("if lr_max_old != lr_max then {converg_idx :=1}", gSEProcess)
            Else
                Exit Sub
            End If

        ElseIf strError_Idx = "1" Then
            ' Default error used (defined on the basis of grid dimension and tank sides)
            SendCommand("error_idx := 1", gSEProcess)
            ' Same save-before-overwrite step as the user branch. Here error_ori is expected to be
            ' changed by set_error, so the comparison below can detect the difference.
            SendCommand("error_ori_old := error_ori", gSEProcess)
            ' set_error runs after error_idx is set to 1 and the old value is saved. The default
            ' is then computed in default mode with the previous value already preserved.
            SendCommand("set_error", gSEProcess)
            SendCommand("print error", gSEProcess)
            ' Set convergence variables to request mesh adaptation
            SendCommand("if error_ori_old != error_ori then {converg_idx :=2}", gSEProcess)
            ' Same precedence as in the user branch: a changed vertex_number or lr_max leaves
            ' converg_idx at 1 even when the error change set it to 2.
            SendCommand("if vertex_number_old != vertex_number then {converg_idx :=1}", gSEProcess)
            SendCommand("if lr_max_old != lr_max then {converg_idx :=1}", gSEProcess)
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Opens the run-settings form without sending anything to the process.
    ''' </summary>
    Private Sub mnuSolveSetting_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSolveSetting.Click
        frmConRunSet.Show()
    End Sub

    Private Sub mnuRun_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRun.Click
    End Sub

    ''' <summary>
    ''' Runs the convergence script after the mode check.
    ''' </summary>
    Private Sub mnuRunConv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRunConv.Click
        If gCommandMode = False Then
            ChangeMode()
        End If

        ProcessCommand("script_converg")
        ' converg_idx is set to 3 only after script_converg has been handed to ProcessCommand.
        ' This overrides the 1 or 2 that mnuAccuracy_Click may have left.
        SendCommand("converg_idx:=3", gSEProcess)
    End Sub

    Private Sub mnuRunSweep_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRunSweep.Click
        ' Opens the parameter-increment run form. Any sweep is driven from that form, not here.
        frmParIncRun.Show()
    End Sub

    ''' <summary>
    ''' Scales each coordinate of every non-fixed vertex by its own factor, prompting for x, then y,
    ''' then z. Each axis is sent as soon as its value is accepted.
    ''' </summary>
    Private Sub mnuPerturb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPerturb.Click
        Dim strXpert, strYpert, strZpert As String

        strXpert = ""
        strYpert = ""
        strZpert = ""

        If gCommandMode = False Then
            ChangeMode()
        End If

        ' The default of 0 gives "x x+(0)*x", which leaves x unchanged. Example: 0.01 turns a
        ' vertex at x=2 into x=2.02.
        strXpert = InputBox("Magnitude = ?", "Magnitude of perturbation about x", "0")

        If Not (strXpert.Trim = "") Then

            ' Bad or blank input on any axis exits at once. Axes already sent stay applied, so a
            ' failure at y keeps the x change.
            If Not (IsNumeric(strXpert)) Then
                ShowMessage("Please enter a real number!")
                Exit Sub
            End If
            ' The value is wrapped in parentheses so a negative entry such as -0.1 yields
            ' x+(-0.1)*x and not x+-0.1*x.
            SendCommand("set vertex where not fixed x x+(" + strXpert + ")*x", gSEProcess)
        Else
            Exit Sub

        End If

        ' The y step runs only after x succeeds, with the same default, check and early exit.
        strYpert = InputBox("Magnitude = ?", "Magnitude of perturbation about y", "0")

        If Not (strYpert.Trim = "") Then

            If Not (IsNumeric(strYpert)) Then
                ShowMessage("Please enter a real number!")
                Exit Sub
            End If
            SendCommand("set vertex where not fixed y y+(" + strYpert + ")*y", gSEProcess)
        Else
            Exit Sub

        End If

        ' The z step comes last and runs only when both earlier axes were accepted.
        strZpert = InputBox("Magnitude = ?", "Magnitude of perturbation about z", "0")

        If Not (strZpert.Trim = "") Then

            If Not (IsNumeric(strZpert)) Then
                ShowMessage("Please enter a real number!")
                Exit Sub
            End If
            SendCommand("set vertex where not fixed z z+(" + strZpert + ")*z", gSEProcess)
        Else
            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' Skips the gCommandMode check. It loads the command file first so that the topo_change it
    ''' defines exists before the second call runs it.
    ''' </summary>
    Private Sub mnuTopoChange_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTopoChange.Click
        ProcessCommand("read ""topo_change.cmd""")
        ProcessCommand("topo_change")
    End Sub

    ''' <summary>
    ''' Writes one line per vertex (id, x, y, z) to a user-chosen file. The path is asked for first
    ''' and the vertex filter second.
    ''' </summary>
    Private Sub mnuVertexFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuVertexFile.Click
        Dim strFilePath As String
        Dim strVertex_Idx As String


        strFilePath = ""
        strVertex_Idx = ""

        If gCommandMode = False Then
            ChangeMode()
        End If

        ' Any result other than Cancel is taken as a confirmed file name.
        If Not dlgSaveFileVEF.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            strFilePath = dlgSaveFileVEF.FileName
            ' Backslashes are turned into forward slashes because the path is embedded in a quoted
            ' string in the command language. In these strings a backslash starts an escape, as in
            ' \n.
            strFilePath = strFilePath.Replace("\", "/")
        Else
            Exit Sub
        End If

        ' Only "0", "1" or "2" produce output. Any other answer, including Cancel, sends nothing,
        ' but the file was already picked.
        strVertex_Idx = InputBox("Vertex type = ? 0 for all, 1 for not fixed, 2 for fixed",
                                 "Type of vertex exported", "0")

        If strVertex_Idx = "0" Then
            ' Each line prints the id followed by three coordinates in %11.8f, which is width 11
            ' with 8 decimals. Output is redirected to the chosen path with >>>.
            SendCommand("{foreach vertex vv do {printf ""%d\t %11.8f\t %11.8f\t %11.8f\n"", " +
                        "vv.id, vv.x, vv.y, vv.z} } >>> """ + strFilePath + """", gSEProcess)

        ElseIf strVertex_Idx = "1" Then
            ' Same format as the all-vertex export, restricted by "where not fixed".
            SendCommand("{foreach vertex vv where not fixed do {printf ""%d\t %11.8f\t %11.8f\t %11.8f\n"", " +
                        "vv.id, vv.x, vv.y, vv.z} } >>> """ + strFilePath + """", gSEProcess)

        ElseIf strVertex_Idx = "2" Then
            ' Same format again, restricted to fixed vertices.
            SendCommand("{foreach vertex vv where fixed do {printf ""%d\t %11.8f\t %11.8f\t %11.8f\n"", " +
                        "vv.id, vv.x, vv.y, vv.z} } >>> """ + strFilePath + """", gSEProcess)
        End If

    End Sub

    ''' <summary>
    ''' Edge export with the same dialog-then-filter sequence as the vertex export. Each line holds
    ''' the edge id and the ids of its two endpoint vertices.
    ''' </summary>
    Private Sub mnuEdgeFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEdgeFile.Click
        Dim strFilePath As String
        Dim strEdge_Idx As String

        strFilePath = ""
        strEdge_Idx = ""

        If gCommandMode = False Then
            ChangeMode()
        End If

        ' The same save dialog dlgSaveFileVEF is reused, so it opens with whatever state the
        ' previous export left in it.
        If Not dlgSaveFileVEF.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            strFilePath = dlgSaveFileVEF.FileName
            strFilePath = strFilePath.Replace("\", "/")
        Else
            Exit Sub
        End If

        ' Only the exact answers "0", "1" or "2" select a filter. Anything else exits after the
        ' file has been chosen, with nothing written.
        strEdge_Idx = InputBox("Edge type = ? 0 for all, 1 for not fixed, 2 for fixed", "Type of edge exported", "0")

        If strEdge_Idx = "0" Then
            ' Endpoints are read as ee.vertex[1] and ee.vertex[2], which are 1-based indices, and
            ' printed in %8d columns after the edge id.
            SendCommand("{foreach edge ee do {printf ""%d\t %8d\t %8d\n"", ee.id, " +
                        "ee.vertex[1].id, ee.vertex[2].id} } >>> """ + strFilePath + """", gSEProcess)
        ElseIf strEdge_Idx = "1" Then
            SendCommand("{foreach edge ee where not fixed do {printf ""%d\t %8d\t %8d\n"", ee.id, " +
                        "ee.vertex[1].id, ee.vertex[2].id} } >>> """ + strFilePath + """", gSEProcess)
        ElseIf strEdge_Idx = "2" Then
            ' Fixed-edge version of the same export line.
            SendCommand("{foreach edge ee where fixed do {printf ""%d\t %8d\t %8d\n"", ee.id, " +
                        "ee.vertex[1].id, ee.vertex[2].id} } >>> """ + strFilePath + """", gSEProcess)
        End If

    End Sub



End Class
