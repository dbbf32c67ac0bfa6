' Turns a polygon held in the shared VerticesX and VerticesY arrays into a Surface Evolver
' datafile and hands it to the running evolver process. It also wraps a few Win32 window calls.
' AdjustLength must run first: it normalises the vertices and sets the shared MinX, MinY, MaxX and
' MaxY bounds. CreateDataFile writes those bounds into its constraints and uses them to place the
' centre vertices. It also reads Sides, uses the first Sides vertex entries as the polygon, and
' passes the file name, or a load command in command mode, to SendCommand with gSEProcess.
Partial Public Class frmSEInterface
    Inherits System.Windows.Forms.Form

    Private Sub AdjustLength()
        Dim i As Integer

        ' Seed the minimum with vertex 0; when FixedDraw is True these values are not used, since
        ' the bounds are recomputed after scaling.
        MinX = VerticesX(0)
        MinY = VerticesY(0)

        ' Unless the drawing is fixed, translate the polygon so its smallest x and y become 0,
        ' e.g. (2,3),(6,3),(6,5),(2,5) becomes (0,0),(4,0),(4,2),(0,2).
        If FixedDraw = False Then

            For i = 1 To VerticesX.GetUpperBound(0)
                If VerticesX(i) < MinX Then MinX = VerticesX(i)
                If VerticesY(i) < MinY Then MinY = VerticesY(i)
            Next i

            For i = 0 To VerticesX.GetUpperBound(0)
                VerticesX(i) = VerticesX(i) - MinX
                VerticesY(i) = VerticesY(i) - MinY
            Next i
        End If

        Dim TempLength As Double
        Dim MinLength As Double
        ' MinLength starts as edge 0–1 and ends as the shortest side of the closed polygon,
        ' closing edge from the last vertex back to vertex 0 included; at least two vertices are
        ' needed for index 1 to exist.
        MinLength = Math.Sqrt(Math.Pow(VerticesX(0) - VerticesX(1), 2) + Math.Pow(VerticesY(0) - VerticesY(1), 2))

        For i = 1 To VerticesX.GetUpperBound(0) - 1

            TempLength = Math.Sqrt(Math.Pow(VerticesX(i) - VerticesX(i + 1), 2) + Math.Pow(VerticesY(i) - VerticesY(i + 1), 2))
            If MinLength > TempLength Then MinLength = TempLength

            'Handle wrap around.
            If VerticesX.GetUpperBound(0) = i + 1 Then
                ' The closing edge is checked only on the last pass, so with exactly two vertices
                ' the loop never runs and only edge 0–1 counts.
                TempLength = Math.Sqrt(Math.Pow(VerticesX(i + 1) - VerticesX(0), 2) + Math.Pow(VerticesY(i + 1) - VerticesY(0), 2))
                If MinLength > TempLength Then MinLength = TempLength
            End If
        Next i

        ' Seed the bounds from the unrounded scaled vertex 0; the loop then widens them with the
        ' rounded values.
        MinX = VerticesX(0) / MinLength
        MinY = VerticesY(0) / MinLength
        MaxX = VerticesX(0) / MinLength
        MaxY = VerticesY(0) / MinLength

        ' Divide by the shortest side so it becomes length 1, rounding to one decimal; in the
        ' example MinLength is 2, giving (0,0),(2,0),(2,1),(0,1) with bounds x 0..2 and y 0..1.
        For i = 0 To VerticesX.GetUpperBound(0)
            VerticesX(i) = CDbl(FormatNumber(VerticesX(i) / MinLength, 1))
            VerticesY(i) = CDbl(FormatNumber(VerticesY(i) / MinLength, 1))

            If VerticesX(i) < MinX Then MinX = VerticesX(i)
            If VerticesX(i) > MaxX Then MaxX = VerticesX(i)
            If VerticesY(i) < MinY Then MinY = VerticesY(i)
            If VerticesY(i) > MaxY Then MaxY = VerticesY(i)
        Next i
    End Sub

    Private Sub CreateDataFile(ByVal FName As String)
        Dim EdgeId As Integer
        Dim i As Integer
        Dim j As Integer
        Dim VertScale As Double = 2
        Dim LastBoxVertex As Integer

        Dim FaceKeywords As String

        'Remove path information from the fully qualified name.
        Dim Temp() As String
        ' Keep the text after the last backslash, then the text before the first dot, so
        ' "C:\data\my.shape.txt" becomes "my.fe"; a name with no dot just gains ".fe".
        Temp = FName.Split("\".ToCharArray)
        FName = Temp(Temp.GetUpperBound(0))

        'Remove extension and add .fe
        Temp = FName.Split(".".ToCharArray)
        FName = Temp(0) & ".fe"

        Dim w As IO.StreamWriter
        ' The relative name puts the file in the current working directory, replacing any existing
        ' file of that name.
        w = IO.File.CreateText(FName)

        Dim CenterVertex() As Integer
        Dim ClosesLoop As Boolean
        Dim VerticalEdges As Boolean


        w.WriteLine("gravity_constant 0  // start with gravity off")
        w.WriteLine("PARAMETER angle = 60 //2   // contact angle, degrees")
        w.WriteLine("PARAMETER epsilon = 0.01   // perturbation constant")
        w.WriteLine("PARAMETER error = 1e-6     // max. error for the computation.")

        w.WriteLine("PARAMETER RHO = 1.0        // 2        //")

        w.WriteLine("PARAMETER HT  = 2.0")
        w.WriteLine("#define WALLT  (-cos(angle*pi/180))  // virtual tension of facet on plane")
        w.WriteLine(vbCrLf)

        'Constraint 1 description
        w.WriteLine("constraint 1 nonpositive ")
        ' The nonpositive product (x-MinX)(x-MaxX) ≤ 0 holds exactly when x lies between the
        ' bounds, so constraint 1 (and 2 for y) keeps a vertex inside the box from AdjustLength.
        w.WriteLine("formula: (x-" & MinX.ToString & ")*(x-" & MaxX.ToString & ")")
        w.WriteLine(vbCrLf)

        'Constraint 2 description
        w.WriteLine("constraint 2 nonpositive ")
        w.WriteLine("formula: (y-" & MinY.ToString & ")*(y-" & MaxY.ToString & ")")
        w.WriteLine(vbCrLf)

        'Constraint 3 description
        w.WriteLine("Constraint 3")
        ' Constraints 3 to 6 are the four box walls, each with an energy integrand built on WALLT;
        ' the x walls put it in e2, the y walls in e1.
        w.WriteLine("formula: x = " & MinX.ToString)
        w.WriteLine("energy:")
        w.WriteLine("e1: 0")
        w.WriteLine("e2: z*WALLT")
        w.WriteLine("e3: 0")
        w.WriteLine(vbCrLf)

        'Constraint 4 description
        w.WriteLine("Constraint 4")
        w.WriteLine("formula: x = " & MaxX.ToString)
        w.WriteLine("energy:")
        w.WriteLine("e1: 0")
        w.WriteLine("e2: z*WALLT")
        w.WriteLine("e3: 0")
        w.WriteLine(vbCrLf)

        'Constraint 5 description
        w.WriteLine("Constraint 5")
        w.WriteLine("formula: y = " & MinY.ToString)
        w.WriteLine("energy:")
        w.WriteLine("e1: z*WALLT")
        w.WriteLine("e2: 0")
        w.WriteLine("e3: 0")
        w.WriteLine(vbCrLf)

        'Constraint 6 description
        w.WriteLine("Constraint 6")
        w.WriteLine("formula: y  = " & MaxY.ToString)
        w.WriteLine("energy:")
        w.WriteLine("e1: z*WALLT")
        w.WriteLine("e2: 0")
        w.WriteLine("e3: 0")
        w.WriteLine(vbCrLf)


        w.WriteLine("vertices")

        'We use the term fixed to keep this vertex along the boundary of the box.

        LastBoxVertex = (Sides * 2) - 1
        ' Vertex ids 1..Sides are the polygon at z=0 and ids Sides+1..2*Sides repeat it at
        ' z=VertScale; for Sides=4 these are ids 1-4 and 5-8, and j restarts at 0 so the upper
        ' ring reuses the same x,y.
        j = 0
        For i = 0 To LastBoxVertex
            If i <= Sides - 1 Then
                'This is a vertex on the box.
                w.WriteLine((i + 1).ToString & " " & VerticesX(i).ToString & " " & VerticesY(i).ToString & " 0.0" & " fixed")

            ElseIf i > Sides - 1 And i <= (Sides * 2) - 1 Then
                'This is a new vertex above a point on the box.
                w.WriteLine((i + 1).ToString & " " & VerticesX(j).ToString & " " & VerticesY(j).ToString & " " & VertScale.ToString & " fixed")
                j += 1
            End If
        Next i

        'i is the last point.  Add these points.
        ReDim CenterVertex(6)
        ' After the For loop, i is LastBoxVertex+1 = 2*Sides, so the next free vertex id is i+1.
        ' CenterVertex keeps the six centre vertex ids; its index 6 is never set.
        CenterVertex(0) = i + 1
        CenterVertex(1) = i + 2
        CenterVertex(2) = i + 3
        CenterVertex(3) = i + 4
        CenterVertex(4) = i + 5
        CenterVertex(5) = i + 6

        'Now Add the Center Points
        'We have total points = 2*Sides
        w.WriteLine((i + 1).ToString & " " & FormatNumber((MinX + MaxX) / 2, -1) & " " & FormatNumber((MinY + MaxY) / 2, -1) & " " & FormatNumber(VertScale / 4, -1) & " constraint 1 2")

        ' The six centre vertices sit over the box centre: id i+1 at z=VertScale/4, four at
        ' z=VertScale/2 shifted a quarter of the width or height left, up, right and down, and id
        ' i+6 at 3*VertScale/4; with x 0..2, y 0..1 the left one is (0.5, 0.5, 1).
        w.WriteLine((i + 2).ToString & " " & FormatNumber(((MinX + MaxX) / 2) - ((MaxX - MinX) / 4), -1) & " " & FormatNumber((MinY + MaxY) / 2, -1) & " " & FormatNumber(VertScale / 2, -1) & " constraint 1 2")

        w.WriteLine((i + 3).ToString & " " & FormatNumber((MinX + MaxX) / 2, -1) & " " & FormatNumber((MinY + MaxY) / 2 + ((MaxY - MinY) / 4), -1) & " " & FormatNumber(VertScale / 2, -1) & " constraint 1 2")

        w.WriteLine((i + 4).ToString & " " & FormatNumber((MinX + MaxX) / 2 + ((MaxX - MinX) / 4), -1) & " " & FormatNumber((MinY + MaxY) / 2, -1) & " " & FormatNumber(VertScale / 2, -1) & " constraint 1 2")

        w.WriteLine((i + 5).ToString & " " & FormatNumber((MinX + MaxX) / 2, -1) & " " & FormatNumber(((MinY + MaxY) / 2) - ((MaxY - MinY) / 4), -1) & " " & FormatNumber(VertScale / 2, -1) & " constraint 1 2")

        w.WriteLine((i + 6).ToString & " " & FormatNumber((MinX + MaxX) / 2, -1) & " " & FormatNumber((MinY + MaxY) / 2, -1) & " " & FormatNumber((3 * VertScale) / 4, -1) & " constraint 1 2")

        'Now create the center square points.
        w.WriteLine((i + 7).ToString & " " & "0 0 0 fixed")
        ' Ids i+7 to i+9 are fixed points at the origin and at 1.5 along x and y, joined later by
        ' two bare edges.
        w.WriteLine((i + 8).ToString & " " & "1.5 0 0 fixed")
        w.WriteLine((i + 9).ToString & " " & "0 1.5 0 fixed")

        w.WriteLine(vbCrLf)

        w.WriteLine("edges  /* given by endpoints and attribute */")
        Dim EdgeStart As Integer
        Dim EdgeEnd As Integer


        'Setup .fe file, with ranges
        EdgeId = 1
        ' The loop writes 3*Sides edges: ids 1..Sides close the lower ring, Sides+1..2*Sides the
        ' upper ring, and the rest join vertex k to k+Sides; for Sides=4 that is 1-2, 2-3, 3-4,
        ' 4-1, 5-6, 6-7, 7-8, 8-5, then 1-5, 2-6, 3-7, 4-8.
        EdgeEnd = 2
        EdgeStart = 1
        VerticalEdges = False
        ClosesLoop = False
        For EdgeId = 1 To Sides * 3

            ' ClosesLoop marks the last edge of a loop, which closes back to EdgeStart, the first
            ' vertex of that loop.
            If (ClosesLoop = True) And (VerticalEdges = False) Then
                w.WriteLine(EdgeId.ToString & " " & EdgeId.ToString & " " & EdgeStart.ToString & " no_refine bare fixed color red")
                EdgeStart = EdgeId + 1
                ClosesLoop = False
            ElseIf (ClosesLoop = False) And (VerticalEdges = False) Then
                w.WriteLine(EdgeId.ToString & " " & EdgeId.ToString & " " & EdgeEnd.ToString & " no_refine bare fixed color red")
            Else
                w.WriteLine(EdgeId.ToString & " " & EdgeStart.ToString & " " & EdgeEnd.ToString & " no_refine bare fixed color red")
                EdgeStart += 1
                EdgeEnd += 1
            End If
            ' EdgeEnd reaching a multiple of Sides means the next edge is the ring's last, so it
            ' is flagged to close back to EdgeStart.
            If EdgeEnd Mod Sides = 0 And VerticalEdges = False Then
                ClosesLoop = True
            End If
            ' Integer division first reaches 2 at EdgeId=2*Sides, after both rings; EdgeStart and
            ' EdgeEnd then become 1 and 1+Sides and step together.
            If (EdgeId \ Sides) = 2 And VerticalEdges = False Then
                VerticalEdges = True
                EdgeStart = 1
                EdgeEnd = EdgeStart + Sides
            End If
            If VerticalEdges = False Then
                ' While rings are being written, the next edge ends at its own id plus one.
                EdgeEnd = EdgeId + 2
            End If
        Next EdgeId

        w.WriteLine("//")

        'Create Cetner connecting Edges
        w.WriteLine(EdgeId.ToString & "  " & CenterVertex(0).ToString & " " & CenterVertex(1).ToString & " constraint 1 2")
        ' Once the For loop ends, EdgeId is 3*Sides+1, so these edge ids follow directly after the
        ' box edges.
        w.WriteLine((EdgeId + 1).ToString & "  " & CenterVertex(0).ToString & " " & CenterVertex(2).ToString & " constraint 1 2")
        ' With E = 3*Sides+1, edges E..E+3 are spokes from the lowest centre vertex to the four
        ' middle ones, E+4..E+7 link the middle ones in a ring, and E+8..E+11 join them to the top
        ' centre vertex.
        w.WriteLine((EdgeId + 2).ToString & "  " & CenterVertex(0).ToString & " " & CenterVertex(3).ToString & " constraint 1 2")
        w.WriteLine((EdgeId + 3).ToString & "  " & CenterVertex(0).ToString & " " & CenterVertex(4).ToString & " constraint 1 2")
        w.WriteLine((EdgeId + 4).ToString & "  " & CenterVertex(1).ToString & " " & CenterVertex(2).ToString & " constraint 1 2")
        w.WriteLine((EdgeId + 5).ToString & "  " & CenterVertex(2).ToString & " " & CenterVertex(3).ToString & " constraint 1 2")
        w.WriteLine((EdgeId + 6).ToString & "  " & CenterVertex(3).ToString & " " & CenterVertex(4).ToString & " constraint 1 2")
        w.WriteLine((EdgeId + 7).ToString & "  " & CenterVertex(4).ToString & " " & CenterVertex(1).ToString & " constraint 1 2")

        w.WriteLine((EdgeId + 8).ToString & "  " & CenterVertex(1).ToString & " " & CenterVertex(5).ToString & " constraint 1 2")
        w.WriteLine((EdgeId + 9).ToString & "  " & CenterVertex(2).ToString & " " & CenterVertex(5).ToString & " constraint 1 2")
        w.WriteLine((EdgeId + 10).ToString & "  " & CenterVertex(3).ToString & " " & CenterVertex(5).ToString & " constraint 1 2")
        w.WriteLine((EdgeId + 11).ToString & "  " & CenterVertex(4).ToString & " " & CenterVertex(5).ToString & " constraint 1 2")

        'Create Center Square Body
        w.WriteLine((EdgeId + 12).ToString & " " & (i + 7).ToString & "  " & (i + 8).ToString & " no_refine bare fixed color red")
        w.WriteLine((EdgeId + 13).ToString & " " & (i + 7).ToString & "  " & (i + 9).ToString & " no_refine bare fixed color red")

        w.WriteLine(vbCrLf)

        ' Faces carry constraints 1 and 2 and unit tension; the box and square edges are bare, so
        ' only the centre edges bound faces.
        FaceKeywords = " constraint 1 2 tension 1"

        w.WriteLine("faces  /* given by oriented edge loop */")

        ' Each face is a closed triangle of signed edges; face 1 runs centre 0 to 1 (E), 1 to 2
        ' (E+4), then 2 back to 0 (reversed E+1), and faces 1-4 and 5-8 form the lower and upper
        ' halves of one closed surface.
        w.WriteLine("1   " & EdgeId.ToString & "  " & (EdgeId + 4).ToString & "  -" & (EdgeId + 1).ToString & FaceKeywords)
        w.WriteLine("2   " & (EdgeId + 1).ToString & "  " & (EdgeId + 5).ToString & "  -" & (EdgeId + 2).ToString & FaceKeywords)
        w.WriteLine("3   " & (EdgeId + 2).ToString & "  " & (EdgeId + 6).ToString & "  -" & (EdgeId + 3).ToString & FaceKeywords)
        w.WriteLine("4   " & (EdgeId + 3).ToString & "  " & (EdgeId + 7).ToString & "  -" & EdgeId.ToString & FaceKeywords)

        w.WriteLine("5   " & (EdgeId + 8).ToString & "  -" & (EdgeId + 9).ToString & "  -" & (EdgeId + 4).ToString & FaceKeywords)
        w.WriteLine("6   " & (EdgeId + 9).ToString & "  -" & (EdgeId + 10).ToString & "  -" & (EdgeId + 5).ToString & FaceKeywords)
        w.WriteLine("7   " & (EdgeId + 10).ToString & "  -" & (EdgeId + 11).ToString & "  -" & (EdgeId + 6).ToString & FaceKeywords)
        w.WriteLine("8   " & (EdgeId + 11).ToString & "  -" & (EdgeId + 8).ToString & "  -" & (EdgeId + 7).ToString & FaceKeywords)

        w.WriteLine(vbCrLf)

        w.WriteLine("bodies  /* one body, defined by its oriented faces */")
        ' The single body is bounded by all eight faces, with target volume 0.25 and density 0.
        w.WriteLine("1   1 2 3 4 5 6 7 8   volume 0.25 density 0")

        w.WriteLine("")

        ' Commands after read are run by the evolver once the file loads.
        w.WriteLine("read")
        w.WriteLine("lr :=0.4")

        ' Closing flushes the writer before the evolver is told to load the file.
        w.Close()

        'Modify FName if using CommandMode
        If gCommandMode Then
            'Replace \ with / for SE's sake.
            'For the input file to be successfully loaded in command mode
            FName = FName.Replace("\", "/")
            ' In command mode the name is wrapped as a quoted load command; otherwise the bare
            ' file name is sent.
            FName = "load """ & FName & """"
        End If

        'Process the comand(s)
        SendCommand(FName, gSEProcess)

    End Sub

    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub mnuOutP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A new frmOutput is created and shown only while gOutputFormOpened is False; this handler
        ' does not set the flag, and gOutForm is overwritten by the new instance.
        If gOutputFormOpened = False Then
            gOutForm = New frmOutput
            gOutForm.Show()
        End If
    End Sub

    Private Sub tsGraphCommands_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tsGraphCommands.ItemClicked

    End Sub

#Region "Window Placement Functions"
    Private Sub ResizeSEGraphWin(ByVal WinState As Integer)
        Dim hWnd As Long
        Dim PW As WINDOWPLACEMENT

        '1. Get window handle.
        hWnd = FindWindow(vbNullString, "Surface Evolver - cube")

        '2. Call the Set Placement Function
        '2_2 Set necessary structure values (WINDOWPLACEMENT)
        PW.length = Len(PW)
        ' Only length and showCmd are set, so the window found by its exact caption is minimised;
        ' SetWindowPlacement requires length to hold the structure size.
        PW.showCmd = SW_SHOWMINIMIZED

        SetWindowPlacement(hWnd, PW)
    End Sub
#End Region

    ''' <summary>
    ''' Returns True only for a window that has a non-empty caption, is visible and has no owner;
    ''' each Exit Function leaves the default False.
    ''' </summary>
    Private Function IsTopLevelWindow(ByVal app_hwnd As Long) As Boolean

        'check for a caption
        If Len(WindowText(app_hwnd)) = 0 Then Exit Function
        'check to see if it's visible
        If IsWindowVisible(app_hwnd) = 0& Then Exit Function
        'check to see if it's a child window
        If GetWindow(app_hwnd, GW_OWNER) <> 0& Then Exit Function
        'If we've made it all the way here, consider it a top
        'level window
        IsTopLevelWindow = True
    End Function

    Private Function WindowText(ByVal app_hwnd As Long) As String
        Dim hwnd_length As Long
        Dim Temp As String
        hwnd_length = GetWindowTextLength(app_hwnd)
        ' The buffer has one extra slot for the terminating null, and GetWindowText returns the
        ' count actually copied, used to trim; a 4-character caption gives a 5-space buffer and 4
        ' characters back.
        Temp = Space(hwnd_length + 1)
        hwnd_length = GetWindowText(app_hwnd, Temp, hwnd_length + 1)
        WindowText = Strings.Left(Temp, hwnd_length)
    End Function


End Class
