' Builds and queries sampled outlines of a vessel's bottom and top head for a tank sketch, and
' paints impeller top bars onto that sketch. CalculateBottomTopHeadCurves fills the shared arrays
' BottomXY and HeadXY from the vessel data for index DI. In those arrays row 0 is x, row 1 is y,
' and rows 2 to 5 are slope, intercept, normal slope and normal intercept. It then copies the x
' and y rows into ParallelToBottomXY, ParallelToHeadXY and CurveFromBottomStretchedToMinMax.
' CalculateCurveFromBottomStretchedToMinMax reruns that build and rescales the bottom copy into a
' requested box. The lookup functions read the arrays as they stand, so they reflect whichever
' vessel was last passed to CalculateBottomTopHeadCurves.
Imports System.Drawing.Drawing2D


Partial Module CodeTabDrawing


    ''' <summary>
    ''' Paints a top bar impeller as a light gray band with black edges at the impeller's clearance,
    ''' and leaves the sketch untouched when any guard below fails. The band spans the impeller
    ''' diameter less two pixels and is centred on Xcenter. It reaches down the screen from the
    ''' clearance height by one blade width.
    ''' </summary>
    Sub DrawAnchorTopBar(i As Integer, DI As Integer)
        ' DrawAnchorTopBar does not paint topbars beneath side entering agitators, 
        ' which are fairly rare anyway, because it does not know to which impeller 
        ' index i the topbar relates, good enough, so long as the other end of 
        ' topbars is welded to the dished head and is therefore stiff, therby 
        ' allowing the tip deflections of both ends to be calculated on 
        ' the basis of requiting a stiff structure. However, a rigorous calculation 
        ' of natural frequency and stress should do justice to the topbar ends 
        ' depending on how they are attached.
        If Not AllDataFunctionCalls.ImpSet(i, DI) Then Exit Sub
        ' Only impellers whose type text contains TOPBAR are drawn; the type is upper-cased first,
        ' so the letter case of the stored type does not matter.
        If Not AllDataFunctionCalls.ImpellerTypeAD(i, DI).ToUpper.Contains("TOPBAR") Then Exit Sub
        If Not OKtoDrawImpeller(i, DI) Then Exit Sub
        ' Impellers without a positive diameter are skipped, and so are horizontal vessels on the
        ' next line.
        If Not AllDataFunctionCalls.ImpD(i, DI) > 0 Then Exit Sub
        If AllDataFunctionCalls.VesselStyle(DI).ToUpper.Contains("HORIZONTAL") Then Exit Sub
        ' Top bars on side-entering drives are not drawn. The drive style is looked up through the
        ' drive the impeller is connected to and compared with the text Side Entering.
        If Not AllDataFunctionCalls.DriveStyle(AllDataFunctionCalls.ImpConnectedDrive(i, DI), DI) = "Side Entering" Then
            ' The pen and brush are created from cTsOutline, but their initializers at once
            ' replace the colour and the pen width, so the band is light gray with one-pixel black
            ' edges.
            Dim TopBarPen As New Pen(cTsOutline, 2) With {
                .Color = cBlack,
                .Width = 1
            }
            Dim rect As Rectangle
            Dim blade As New SolidBrush(cTsOutline) With {
                .Color = cLightGray
            }
            ' Sets the shared surface to HighSpeed smoothing and leaves it that way after
            ' returning, so later drawing on TankSketchBMP inherits this mode unless it resets it.
            TankSketchBMP.SmoothingMode = SmoothingMode.HighSpeed
            ' Subtracting 2/MtoP makes the band two pixels narrower than the impeller once it is
            ' scaled. For ImpD 1 and MtoP 100, TbImpD is 0.98 and the band is 98 pixels wide.
            Dim TbImpD As Double = AllDataFunctionCalls.ImpD(i, DI) - 2 / MtoP
            ' Double expressions assigned to Integer are rounded by VB's implicit conversion,
            ' which rounds half to even, so each end can move by up to half a pixel.
            Dim TbX1 As Integer = Xcenter - 0.5 * TbImpD * MtoP
            Dim TbX2 As Integer = Xcenter + 0.5 * TbImpD * MtoP
            ' Y grows downward on the bitmap, so the clearance is subtracted from Ybottom. TbY2
            ' adds the blade width and therefore lies below TbY1.
            Dim TbY1 As Integer = Ybottom - AllDataFunctionCalls.ImpLastClearance(i, DI) * MtoP
            Dim TbY2 As Integer = Ybottom - AllDataFunctionCalls.ImpLastClearance(i, DI) * MtoP + AllDataFunctionCalls.ImpBladeWidth(i, DI) * MtoP
            ' Abs keeps the rectangle size non-negative. The rectangle is anchored at TbX1, TbY1,
            ' which are its left and upper corner whenever the sizes are positive.
            rect = New Rectangle(TbX1, TbY1, Math.Abs(TbX2 - TbX1), Math.Abs(TbY2 - TbY1))
            TankSketchBMP.FillRectangle(blade, rect)
            TankSketchBMP.DrawLine(TopBarPen, TbX1, TbY1, TbX2, TbY1)    'bottom line
            TankSketchBMP.DrawLine(TopBarPen, TbX1, TbY2, TbX2, TbY2)    'top line
            ' Both GDI+ objects are disposed here because each call creates new ones.
            TopBarPen.Dispose()
            blade.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the head and bottom curves for DI, then maps the bottom outline onto the box
    ''' minx..maxx by miny..maxy and stores the result in CurveFromBottomStretchedToMinMax.
    ''' </summary>
    Sub CalculateCurveFromBottomStretchedToMinMax(minx As Double, maxx As Double, miny As Double, maxy As Double, DI As Integer,
                                                                                            CalcEllipticalAsIfDish As Boolean)
        Dim Bminx As Double = 1.0E+10
        Dim Bmaxx As Double = -1.0E+10
        Dim Bminy As Double = 1.0E+10
        Dim Bmaxy As Double = -1.0E+10
        Dim xscale As Double = 1.0
        Dim yscale As Double = 1.0
        Dim j As Double
        ' This call also refills BottomXY and resets CurveFromBottomStretchedToMinMax to a plain
        ' copy of the bottom, which the loops below then overwrite.
        CalculateBottomTopHeadCurves(DI, CalcEllipticalAsIfDish)
        j = 0
        ' Finds the bounding box of bottom sample points 0 to 400. The box includes the one-pixel
        ' leftward shift that CalculateBottomTopHeadCurves applies to point 0.
        Do
            If BottomXY(0, j) < Bminx Then Bminx = BottomXY(0, j)
            If BottomXY(1, j) < Bminy Then Bminy = BottomXY(1, j)
            If BottomXY(0, j) > Bmaxx Then Bmaxx = BottomXY(0, j)
            If BottomXY(1, j) > Bmaxy Then Bmaxy = BottomXY(1, j)
            j = j + 1
        Loop While j <= 400
        ' A flat or zero-width extent would divide by zero, so the matching scale stays 1 and that
        ' axis is only shifted. A flat bottom therefore becomes a line at miny rather than filling
        ' the box.
        If Not (Bminx = Bmaxx) Then xscale = (maxx - minx) / (Bmaxx - Bminx)
        If Not (Bminy = Bmaxy) Then yscale = (maxy - miny) / (Bmaxy - Bminy)
        j = 0
        Do
            ' First pass: translates the curve so that its lower-left bounding corner sits at
            ' (minx, miny).
            CurveFromBottomStretchedToMinMax(0, j) = BottomXY(0, j) - Bminx + minx
            CurveFromBottomStretchedToMinMax(1, j) = BottomXY(1, j) - Bminy + miny
            j = j + 1
        Loop While j <= 400
        j = 0
        ' Second pass: scales about (minx, miny). For a bottom with x from -1 to 1, minx 0 and
        ' maxx 4, xscale is 2. The point at x 0 moves to 1 in the first pass and to 2 here, the
        ' middle of the box.
        Do
            CurveFromBottomStretchedToMinMax(0, j) = minx + xscale * (CurveFromBottomStretchedToMinMax(0, j) - minx)
            CurveFromBottomStretchedToMinMax(1, j) = miny + yscale * (CurveFromBottomStretchedToMinMax(1, j) - miny)
            j = j + 1
        Loop While j <= 400
    End Sub

    Sub CalculateBottomTopHeadCurves(DI As Integer)
        CalculateBottomTopHeadCurves(DI, False)
    End Sub
    ''' <summary>
    ''' Builds the bottom and top head outlines for vessel DI in the shared arrays, with the points
    ''' of each outline ordered by x from left to right, which the lookup functions rely on. When
    ''' CalcEllipticalAsIfDish is True, shapes that DrawHeadAsEllipse accepts, and Hemispherical
    ''' ones, are built as dished arcs instead.
    ''' </summary>
    Sub CalculateBottomTopHeadCurves(DI As Integer, CalcEllipticalAsIfDish As Boolean)
        ' these curves should be drawn with just one pixel "line thickness" for the smoothing of
        ' Drawing2D to be in effect so, i.e. new pen (colour,1) in MainAPP.vb
        Dim j, k As Integer
        Dim AA, B, C, D, E, F, G, h, L, Z, W, HeadBase As Double ' radius of ellipticalt bottom, tangent points
        Dim BSDgeometry, TSDgeometry As String
        BSDgeometry = AllDataFunctionCalls.BottomStyle(DI)
        TSDgeometry = AllDataFunctionCalls.TopHeadStyle(DI)
        ' Horizontal vessels get a straight bottom at y 0 and a straight top at VesselT(0, DI),
        ' both spanning StraightSide(0, DI). The method returns before the slopes, normals and end
        ' shift are computed, so rows 2 to 5 keep whatever they held.
        If AllDataFunctionCalls.HorizontalVessel(DI) Then
            ' horizontal tank with semicircular flat or dished heads
            W = AllDataFunctionCalls.StraightSide(0, DI)
            For j = 0 To CurveNrPoints
                BottomXY(0, j) = -0.5 * W + j * W / 400
                BottomXY(1, j) = 0
                HeadXY(0, j) = -0.5 * W + j * W / 400
                HeadXY(1, j) = AllDataFunctionCalls.VesselT(0, DI)
                ParallelToBottomXY(0, j) = BottomXY(0, j)
                ParallelToBottomXY(1, j) = BottomXY(1, j)
                ParallelToHeadXY(0, j) = HeadXY(0, j)
                ParallelToHeadXY(1, j) = HeadXY(1, j)
                CurveFromBottomStretchedToMinMax(0, j) = BottomXY(0, j)
                CurveFromBottomStretchedToMinMax(1, j) = BottomXY(1, j)
            Next
            Exit Sub
        Else
            ' Only the local geometry strings change here; the vessel data is not altered.
            If CalcEllipticalAsIfDish Then
                If DrawHeadAsEllipse(BSDgeometry) Then BSDgeometry = "Dish"
                If DrawHeadAsEllipse(TSDgeometry) Then TSDgeometry = "Dish"
                If AllDataFunctionCalls.BottomStyle(DI) = "Hemispherical" Then BSDgeometry = "Dish"
                If AllDataFunctionCalls.TopHeadStyle(DI) = "Hemispherical" Then TSDgeometry = "Dish"
            End If
            ' Create the Bottom and Head depending on the points defining the shape on the height axis
            ' The 2D profile is symmetric around the midplane.
            W = Bm
            ' E and L are the bottom and top head depths. A zero in either leaves that outline as
            ' the flat line set up below.
            E = AllDataFunctionCalls.BottomDepth(DI)
            L = AllDataFunctionCalls.TopHeadDepth(DI)
            ' HeadBase is the height where the top head starts. It is the bottom depth plus the
            ' straight side, or plus all three straight sections on a three-level vessel.
            If AllDataFunctionCalls.ThreeLevelVessel(DI) Then
                HeadBase = AllDataFunctionCalls.StraightSide(0, DI) + AllDataFunctionCalls.StraightSide(1, DI) + AllDataFunctionCalls.StraightSide(2, DI) + E
            Else
                HeadBase = AllDataFunctionCalls.StraightSide(0, DI) + E
            End If
            ' Sets defaults: a flat bottom at y 0 and a flat head at HeadBase, both with zeroed
            ' slope rows. These remain when no shape case below applies or a depth is zero.
            For j = 0 To CurveNrPoints
                BottomXY(0, j) = -0.5 * VesselDrawBeamBottom(DI) + j * VesselDrawBeamBottom(DI) / 400
                BottomXY(1, j) = 0
                BottomXY(2, j) = 0
                BottomXY(3, j) = 0
                BottomXY(4, j) = 0
                BottomXY(5, j) = 0
                ParallelToBottomXY(0, j) = 0.0
                ParallelToBottomXY(1, j) = 0.0
                HeadXY(0, j) = -0.5 * VesselDrawBeamTopHead(DI) + j * VesselDrawBeamTopHead(DI) / 400
                HeadXY(1, j) = HeadBase
                HeadXY(2, j) = 0.0
                HeadXY(3, j) = 0.0
                HeadXY(4, j) = 0.0
                HeadXY(5, j) = 0.0
                ParallelToHeadXY(0, j) = 0
                ParallelToHeadXY(1, j) = 0
            Next
        End If

        ' The bottom shape is only built when both the beam and the depth are positive.
        If VesselDrawBeamBottom(DI) > 0 And E > 0 Then
            ' bottom is drawn from the length and depth data points entered.
            Select Case BSDgeometry
                ' Dished arc: G is the radius of the circle through the apex (0, 0) and the rim
                ' points (±W, F). Each pass raises the height by F/200 and takes the half-chord
                ' sqrt(2·G·a − a²). It writes the right half at 200 + j and the mirrored left half
                ' at 200 − j, so x runs from −W at index 0 to W at index 400.
                Case "Dish", "Hemispherical"
                    W = VesselDrawBeamBottom(DI) / 2.0
                    F = System.Math.Max(AllDataFunctionCalls.BottomDepth(DI), 0.001)
                    ' stop problems at frequent checking when depth is zero
                    G = (W * W + F * F) / (2 * F)
                    k = 200
                    For j = 0 To k - 1
                        W = VesselDrawBeamBottom(DI) / 2.0
                        F = AllDataFunctionCalls.BottomDepth(DI)
                        G = (W * W + F * F) / (2 * F)
                        ' For W 1 and F 0.25, G is 2.125. At j 199 the upper height C is 0.25 and
                        ' D is sqrt(1.0625 − 0.0625) = 1, so index 400 lands on the rim at (1,
                        ' 0.25).
                        AA = 2 * j * F / 400
                        B = (2 * G * AA - AA * AA) ^ 0.5
                        AA = AA
                        C = 2 * (j + 1) * F / 400
                        D = (2 * G * C - C * C) ^ 0.5
                        C = C
                        BottomXY(0, j + k) = B
                        BottomXY(1, j + k) = AA
                        BottomXY(0, j + k + 1) = D
                        BottomXY(1, j + k + 1) = C
                        B = -B
                        D = -D
                        BottomXY(0, k - j) = B
                        BottomXY(1, k - j) = AA
                        BottomXY(0, k - j - 1) = D
                        BottomXY(1, k - j - 1) = C
                    Next
                ' Cone with its point at the centre: y falls by E/200 per index from E at index 0
                ' to 0 at index 200. It then rises at the same rate back to E at the right end,
                ' with x evenly spaced across the beam.
                Case "Conical"
                    G = 2 * E / 400
                    k = 200
                    For j = 0 To k
                        BottomXY(0, j) = -0.5 * VesselDrawBeamBottom(DI) + j * VesselDrawBeamBottom(DI) / 400
                        BottomXY(1, j) = E - j * G
                    Next
                    For j = k + 1 To CurveNrPoints
                        BottomXY(0, j) = -0.5 * VesselDrawBeamBottom(DI) + j * VesselDrawBeamBottom(DI) / 400
                        BottomXY(1, j) = BottomXY(1, k) + (j - k) * G
                    Next
                    ' The two rim points are pushed one pixel outward, which widens the drawn cone
                    ' by a pixel on each side.
                    BottomXY(0, 0) -= 1 / MtoP
                    BottomXY(0, CurveNrPoints) += 1 / MtoP
                ' A single slope from depth E at the left edge down to 0 at the right edge; the
                ' next case is its mirror image.
                Case "Angled Left to Right"
                    G = E / 400
                    For j = 0 To CurveNrPoints
                        BottomXY(0, j) = -0.5 * VesselDrawBeamBottom(DI) + j * VesselDrawBeamBottom(DI) / 400
                        BottomXY(1, j) = E - j * G
                    Next
                Case "Angled Right to Left"
                    G = E / 400
                    For j = 0 To CurveNrPoints
                        BottomXY(0, j) = -0.5 * VesselDrawBeamBottom(DI) + j * VesselDrawBeamBottom(DI) / 400
                        BottomXY(1, j) = j * G
                    Next
                ' FilletStart is the number of indices whose horizontal run roughly equals the
                ' depth, with a minimum of 2, so each fillet is close to a 45 degree chamfer. For
                ' example, beam 2 and E 0.1 give FilletStart 20 and a slope step G of 0.1/19.
                Case "Corner Fillets", "Fillets"
                    Dim FilletStart As Integer = System.Math.Max(2, CInt(400 * E / VesselDrawBeamBottom(DI)))
                    Dim FilletEnd As Integer = CurveNrPoints - FilletStart
                    k = CurveNrPoints
                    ' x steps by beam/399, so it reaches the right edge at index 399. Min clamps
                    ' any later index to that edge, which leaves the last points with equal x; the
                    ' slope code below skips such runs.
                    Z = VesselDrawBeamBottom(DI) / 399
                    G = E / (FilletStart - 1)
                    For j = 0 To FilletStart - 1
                        BottomXY(0, j) = System.Math.Min(0.5 * VesselDrawBeamBottom(DI), -0.5 * VesselDrawBeamBottom(DI) + j * Z)
                        BottomXY(1, j) = System.Math.Max(0, E - j * G)
                    Next
                    For j = FilletStart To FilletEnd
                        BottomXY(0, j) = System.Math.Min(0.5 * VesselDrawBeamBottom(DI), -0.5 * VesselDrawBeamBottom(DI) + j * Z)
                        BottomXY(1, j) = 0
                    Next
                    For j = FilletEnd + 1 To CurveNrPoints
                        BottomXY(0, j) = System.Math.Min(0.5 * VesselDrawBeamBottom(DI), -0.5 * VesselDrawBeamBottom(DI) + j * Z)
                        BottomXY(1, j) = (j - FilletEnd) * G
                    Next
                ' Each corner is the lower part of a circle of radius E, centred at (C, E) on the
                ' left or (W, E) on the right. At the wall, x − C is −E and y is E, and toward the
                ' centre y falls. The outer Max holds y at least half a pixel above 0, and the
                ' inner Max keeps the square root argument non-negative.
                Case "Rounded Corners", "Rounded"
                    Dim CornerStart As Integer = System.Math.Max(2, CInt(400 * E / VesselDrawBeamBottom(DI)))
                    Dim CornerEnd As Integer = CurveNrPoints - CornerStart
                    C = -0.5 * VesselDrawBeamBottom(DI) + E
                    W = 0.5 * VesselDrawBeamBottom(DI) - E
                    Z = VesselDrawBeamBottom(DI) / 399
                    For j = 0 To CornerStart - 3
                        BottomXY(0, j) = System.Math.Min(0.5 * VesselDrawBeamBottom(DI), -0.5 * VesselDrawBeamBottom(DI) + j * Z)
                        BottomXY(1, j) = System.Math.Max(0.5 / MtoP, E - (System.Math.Max(0, E * E - (BottomXY(0, j) - C) ^ 2)) ^ 0.5)
                    Next
                    ' The arcs cover indices up to CornerStart − 3, just short of the circle
                    ' centres, and the floor at y 0 covers the indices between the two arcs.
                    For j = CornerStart - 2 To CornerEnd + 2
                        BottomXY(0, j) = System.Math.Min(0.5 * VesselDrawBeamBottom(DI), -0.5 * VesselDrawBeamBottom(DI) + j * Z)
                        BottomXY(1, j) = 0
                    Next
                    For j = CornerEnd + 3 To CurveNrPoints
                        BottomXY(0, j) = System.Math.Min(0.5 * VesselDrawBeamBottom(DI), -0.5 * VesselDrawBeamBottom(DI) + j * Z)
                        BottomXY(1, j) = System.Math.Max(0.5 / MtoP, E - (System.Math.Max(0, E * E - (BottomXY(0, j) - W) ^ 2)) ^ 0.5)
                    Next
                ' Parametric half ellipse with h running from −π/2 to π/2: x = W sin h and y = F −
                ' F cos h. Index 0 is (−W, F), index 200 is the lowest point (0, 0), and index 400
                ' is (W, F). E is reused inside the loop for the next point's y.
                Case Else ' draw ellipse - not a dished or hemispherical head or funny bottom
                    If DrawHeadAsEllipse(BSDgeometry) Then
                        W = VesselDrawBeamBottom(DI) / 2.0
                        F = AllDataFunctionCalls.BottomDepth(DI)
                        For j = 0 To 399
                            W = VesselDrawBeamBottom(DI) / 2.0
                            F = AllDataFunctionCalls.BottomDepth(DI)
                            h = (-Math.PI / 2) + j * Math.PI / 400
                            B = W * Math.Sin(h)
                            D = -F * Math.Cos(h) + AllDataFunctionCalls.BottomDepth(DI)
                            h = (-Math.PI / 2) + (j + 1) * Math.PI / 400
                            C = W * Math.Sin(h)
                            E = -F * Math.Cos(h) + AllDataFunctionCalls.BottomDepth(DI)
                            BottomXY(0, j) = B
                            BottomXY(1, j) = D
                            BottomXY(0, j + 1) = C
                            BottomXY(1, j + 1) = E
                        Next
                    End If
            End Select
        End If
        ' The top head is only shaped for cylindrical, three-level or conical vessels that have a
        ' positive head beam and depth.
        If (VesselDrawBeamTopHead(DI) > 0 And L > 0) And (AllDataFunctionCalls.CylindricalVessel(DI) Or AllDataFunctionCalls.ThreeLevelVessel(DI) Or AllDataFunctionCalls.ConicalVessel(DI)) Then
            ' head is drawn from the length and depth data points entered.
            Select Case TSDgeometry
                ' The same dished arc as the bottom, flipped by subtracting each height from
                ' VesselHeight, so the apex sits at VesselHeight and the rim lies F below it.
                Case "Dish", "Hemispherical"
                    W = VesselDrawBeamTopHead(DI) / 2.0
                    F = System.Math.Max(AllDataFunctionCalls.TopHeadDepth(DI), 0.001)
                    ' stop problems at frequent checking when depth is zero
                    G = (W * W + F * F) / (2 * F)
                    k = 200
                    For j = 0 To k - 1
                        W = VesselDrawBeamTopHead(DI) / 2.0
                        F = AllDataFunctionCalls.TopHeadDepth(DI)
                        G = (W * W + F * F) / (2 * F)
                        AA = 2 * j * F / 400
                        B = (2 * G * AA - AA * AA) ^ 0.5
                        AA = AA
                        C = 2 * (j + 1) * F / 400
                        D = (2 * G * C - C * C) ^ 0.5
                        C = C
                        AA = AllDataFunctionCalls.VesselHeight(DI) - AA
                        C = AllDataFunctionCalls.VesselHeight(DI) - C
                        HeadXY(0, j + k) = B
                        HeadXY(1, j + k) = AA
                        HeadXY(0, j + k + 1) = D
                        HeadXY(1, j + k + 1) = C
                        B = -B
                        D = -D
                        HeadXY(0, k - j) = B
                        HeadXY(1, k - j) = AA
                        HeadXY(0, k - j - 1) = D
                        HeadXY(1, k - j - 1) = C
                    Next
                ' The head cone rises from HeadBase at the left edge to HeadBase + L at index 200,
                ' then falls back to HeadBase at the right end. Like the bottom cone, its ends are
                ' pushed out by one pixel.
                Case "Conical"
                    G = 2 * L / 400
                    k = Int(200.0)
                    For j = 0 To k
                        HeadXY(0, j) = -0.5 * VesselDrawBeamTopHead(DI) + j * VesselDrawBeamTopHead(DI) / 400
                        HeadXY(1, j) = HeadBase + j * G
                    Next
                    For j = k + 1 To CurveNrPoints
                        HeadXY(0, j) = -0.5 * VesselDrawBeamTopHead(DI) + j * VesselDrawBeamTopHead(DI) / 400
                        HeadXY(1, j) = HeadXY(1, k) - (j - k) * G
                    Next
                    HeadXY(0, 0) -= 1 / MtoP
                    HeadXY(0, CurveNrPoints) += 1 / MtoP
                ' Upper half ellipse: y = F cos h plus the same base height as HeadBase, so the
                ' ends sit at HeadBase and index 200 sits at HeadBase + F.
                Case Else ' draw ellipse - not a dished or hemispherical head or funny shapes
                    If DrawHeadAsEllipse(TSDgeometry) Then
                        W = VesselDrawBeamTopHead(DI) / 2.0
                        F = AllDataFunctionCalls.TopHeadDepth(DI)
                        For j = 0 To 399
                            W = VesselDrawBeamTopHead(DI) / 2.0
                            F = AllDataFunctionCalls.TopHeadDepth(DI)
                            h = (-Math.PI / 2.0) + j * Math.PI / 400
                            B = W * Math.Sin(h)
                            D = F * Math.Cos(h) + AllDataFunctionCalls.BottomDepth(DI) + AllDataFunctionCalls.StraightSide(0, DI)
                            If AllDataFunctionCalls.ThreeLevelVessel(DI) Then D = D + AllDataFunctionCalls.StraightSide(1, DI) + AllDataFunctionCalls.StraightSide(2, DI)
                            h = (-Math.PI / 2.0) + (j + 1) * Math.PI / 400
                            C = W * Math.Sin(h)
                            E = F * Math.Cos(h) + AllDataFunctionCalls.BottomDepth(DI) + AllDataFunctionCalls.StraightSide(0, DI)
                            If AllDataFunctionCalls.ThreeLevelVessel(DI) Then E = E + AllDataFunctionCalls.StraightSide(1, DI) + AllDataFunctionCalls.StraightSide(2, DI)
                            HeadXY(0, j) = B
                            HeadXY(1, j) = D
                            HeadXY(0, j + 1) = C
                            HeadXY(1, j + 1) = E
                        Next
                    End If
            End Select
        End If

        'Bottom slope, intercept and normal:
        j = 0
        ' Row 2 holds the slope. It uses one-sided differences at the two ends and central
        ' differences over neighbours j − 1 and j + 1 inside. Any zero run in x is skipped, so
        ' that index keeps its earlier slope.
        If BottomXY(0, j + 1) - BottomXY(0, j) <> 0 Then
            BottomXY(2, j) = (BottomXY(1, j + 1) - BottomXY(1, j)) / (BottomXY(0, j + 1) - BottomXY(0, j))
        End If
        j = 399
        If BottomXY(0, j + 1) - BottomXY(0, j) <> 0 Then
            BottomXY(2, j + 1) = (BottomXY(1, j + 1) - BottomXY(1, j)) / (BottomXY(0, j + 1) - BottomXY(0, j))
        End If
        For j = 1 To 399
            If (BottomXY(0, j + 1) - BottomXY(0, j - 1)) = 0 Then Continue For
            BottomXY(2, j) = (BottomXY(1, j + 1) - BottomXY(1, j - 1)) / (BottomXY(0, j + 1) - BottomXY(0, j - 1))
        Next
        ' Row 3 is the tangent's y intercept, y − slope·x.
        For j = 0 To CurveNrPoints
            BottomXY(3, j) = BottomXY(1, j) - BottomXY(2, j) * BottomXY(0, j)
        Next
        ' Row 4 is the normal's slope, −1/slope. Where the slope is 0 it keeps its earlier value,
        ' which for a vertical vessel is the 0 set at the start.
        For j = 0 To CurveNrPoints
            If Not (BottomXY(2, j) = 0) Then BottomXY(4, j) = -1 / BottomXY(2, j)
        Next
        ' Row 5 is the normal's intercept. For example, the point (1, 0.25) with slope 0.5 gives
        ' intercept −0.25, normal slope −2 and normal intercept 2.25.
        For j = 0 To CurveNrPoints
            BottomXY(5, j) = BottomXY(1, j) - BottomXY(4, j) * BottomXY(0, j)
        Next

        'HeadXY
        'Head slope, intercept and normal: 
        j = 0
        ' The head's rows 2 to 5 follow the same rules as the bottom's rows above.
        If HeadXY(0, j + 1) - HeadXY(0, j) <> 0 Then
            HeadXY(2, j) = (HeadXY(1, j + 1) - HeadXY(1, j)) / (HeadXY(0, j + 1) - HeadXY(0, j))
        End If
        j = 399
        If HeadXY(0, j + 1) - HeadXY(0, j) <> 0 Then
            HeadXY(2, j + 1) = (HeadXY(1, j + 1) - HeadXY(1, j)) / (HeadXY(0, j + 1) - HeadXY(0, j))
        End If
        For j = 1 To 399
            If (HeadXY(0, j + 1) - HeadXY(0, j - 1)) = 0 Then Continue For
            HeadXY(2, j) = (HeadXY(1, j + 1) - HeadXY(1, j - 1)) / (HeadXY(0, j + 1) - HeadXY(0, j - 1))
        Next
        For j = 0 To CurveNrPoints
            HeadXY(3, j) = HeadXY(1, j) - HeadXY(2, j) * HeadXY(0, j)
        Next
        For j = 0 To CurveNrPoints
            If Not (HeadXY(2, j) = 0) Then HeadXY(4, j) = -1 / HeadXY(2, j)
        Next
        For j = 0 To CurveNrPoints
            HeadXY(5, j) = HeadXY(1, j) - HeadXY(4, j) * HeadXY(0, j)
        Next

        'create parallel lines to the Bottom and Head 
        ' sliding the beginning and end of the xvalue towards 
        ' the size of the diameter size of the bottom/head L/2:
        Dim m As Integer = 199
        ' Bottom points 0 to m are stretched so that point 0 moves one pixel left while point m
        ' stays put. The factor is q = (x_m − x_0 + 1/MtoP)/(x_m − x_0), and each x_j becomes the
        ' new x_0 + q·(x_j − old x_0). For example, x_0 −1, x_199 −0.005 and 1/MtoP 0.01 give q ≈
        ' 1.01005 and leave x_199 unchanged.
        Dim W1 As Double = -1.0
        Dim q As Double = (BottomXY(0, m) - BottomXY(0, 0) - W1 / MtoP) / (BottomXY(0, m) - BottomXY(0, 0))
        BottomXY(0, 0) = BottomXY(0, 0) + W1 / MtoP
        For j = 1 To m
            BottomXY(0, j) = BottomXY(0, 0) + q * (BottomXY(0, j) - BottomXY(0, 0) + W1 / MtoP)
        Next
        ' For the head, q is exactly 1, so only point 0 moves a pixel left and points 1 to m keep
        ' their x.
        q = (HeadXY(0, m) - HeadXY(0, 0)) / (HeadXY(0, m) - HeadXY(0, 0))
        HeadXY(0, 0) = HeadXY(0, 0) + W1 / MtoP
        For j = 1 To m
            HeadXY(0, j) = HeadXY(0, 0) + q * (HeadXY(0, j) - HeadXY(0, 0))
        Next
        ' Rows 2 to 5 were computed before this shift and describe the unshifted x values; the
        ' copies made here carry the shifted ones.
        For j = 0 To CurveNrPoints
            ParallelToBottomXY(0, j) = BottomXY(0, j)
            ParallelToBottomXY(1, j) = BottomXY(1, j)
            ParallelToHeadXY(0, j) = HeadXY(0, j)
            ParallelToHeadXY(1, j) = HeadXY(1, j)
            CurveFromBottomStretchedToMinMax(0, j) = BottomXY(0, j)
            CurveFromBottomStretchedToMinMax(1, j) = BottomXY(1, j)
        Next

    End Sub

    ''' <summary>
    ''' Compares the point with the sample points only, not the segments between them, so the result
    ''' can exceed the true distance by up to half a segment length; DI is not used. For example,
    ''' (0, 1) against a dished bottom with its apex at (0, 0) gives 1 if no other sample is closer.
    ''' </summary>
    Public Function ClosestDistanceToBottom(xx As Double, yy As Double, DI As Integer) As Double
        ' Returns the closest distance to the bottom shape to a point at xx,yy
        Dim CDTB, Dx As Double
        Dim MinC As Double = 10 ^ 10 ' Very large to start with
        For j As Integer = 0 To CurveNrPoints
            Dx = (xx - BottomXY(0, j)) ^ 2
            Dx += (yy - BottomXY(1, j)) ^ 2
            Dx = Dx ^ 0.5
            If Dx < MinC Then MinC = Dx
        Next
        CDTB = MinC

        Return CDTB
    End Function


    ''' <summary>
    ''' Outside the sampled x range, the end heights are returned unchanged. Inside, an exact sample
    ''' x returns its y; otherwise the first pair bracketing xx goes to
    ''' AppMainCODE.InterpolateLinear. The scan assumes x ascends along the array, and 0 is returned
    ''' when no pair brackets xx. DI is not used.
    ''' </summary>
    Public Function BottomYatX(xx As Double, DI As Integer) As Double
        Dim yy As Double
        If xx <= BottomXY(0, 0) Then
            yy = BottomXY(1, 0)
        ElseIf xx >= BottomXY(0, CurveNrPoints) Then
            yy = BottomXY(1, CurveNrPoints)
        Else
            For j As Integer = 0 To CurveNrPoints - 1
                Dim X1 = BottomXY(0, j)
                If X1 = xx Then
                    yy = BottomXY(1, j)
                    Return yy
                End If
                Dim X2 = BottomXY(0, j + 1)
                If X2 = xx Then
                    yy = BottomXY(1, j + 1)
                    Return yy
                End If
                If X1 < xx And X2 > xx Then
                    Dim Y1 = BottomXY(1, j)
                    Dim Y2 = BottomXY(1, j + 1)
                    Dim a As Double = AppMainCODE.InterpolateLinear(xx, X1, Y1, X2, Y2)
                    yy = a
                    Return yy
                End If
            Next
            yy = 0
        End If
        Return yy
    End Function

    ''' <summary>
    ''' Returns the bottom's inclination in degrees, positive where it rises to the right. Left of
    ''' the curve the first segment is used, and right of it the segment from 399 to CurveNrPoints.
    ''' A vertical end segment gives 90.
    ''' </summary>
    Public Function BottomAngleatX(xx As Double, DI As Integer) As Double

        Dim BottomAngle As Double
        BottomAngle = 0
        If xx <= BottomXY(0, 0) Then
            Dim x1 = BottomXY(0, 0)
            Dim y1 = BottomXY(1, 0)
            Dim x2 = BottomXY(0, 1)
            Dim y2 = BottomXY(1, 1)
            If Not (x2 = x1) Then
                Dim angle = Math.Atan((y2 - y1) / (x2 - x1))
                BottomAngle = 180 * angle / Math.PI
            Else
                BottomAngle = 90
            End If
            Return BottomAngle
        ElseIf xx >= BottomXY(0, CurveNrPoints) Then
            Dim x1 = BottomXY(0, 399)
            Dim y1 = BottomXY(1, 399)
            Dim x2 = BottomXY(0, CurveNrPoints)
            Dim y2 = BottomXY(1, CurveNrPoints)
            If Not (x2 = x1) Then
                Dim angle = Math.Atan((y2 - y1) / (x2 - x1))
                BottomAngle = 180 * angle / Math.PI
            Else
                BottomAngle = 90
            End If
            Return BottomAngle
        End If
        Dim j As Integer
        For j = 0 To CurveNrPoints - 1
            Dim x1 = BottomXY(0, j)
            Dim x2 = BottomXY(0, j + 1)
            ' Segments of zero width are passed over, so Atan never divides by zero, and the angle
            ' stays 0 if no segment brackets xx. For example, a rise of 0.01 over 0.01 gives
            ' Atan(1), which is 45 degrees.
            If x2 > x1 And x1 <= xx And x2 >= xx Then
                Dim y1 = BottomXY(1, j)
                Dim y2 = BottomXY(1, j + 1)
                Dim angle = Math.Atan((y2 - y1) / (x2 - x1))
                BottomAngle = 180 * angle / Math.PI
                Exit For
            End If
        Next

        ' The angle is passed through CStr and InterfaceStringFunctions.ConvertDbl before it is
        ' returned.
        BottomAngle = InterfaceStringFunctions.ConvertDbl(CStr(BottomAngle))

        Return BottomAngle
    End Function

    ''' <summary>
    ''' The same lookup as BottomYatX, but on ParallelToBottomXY, which CalculateBottomTopHeadCurves
    ''' leaves as a copy of BottomXY's x and y rows.
    ''' </summary>
    Public Function BottomParallelCurveYatX(xx As Double, DI As Integer) As Double
        Dim yy As Double
        If xx <= ParallelToBottomXY(0, 0) Then
            yy = ParallelToBottomXY(1, 0)
        ElseIf xx >= ParallelToBottomXY(0, CurveNrPoints) Then
            yy = ParallelToBottomXY(1, CurveNrPoints)
        Else
            For j As Integer = 0 To CurveNrPoints - 1
                Dim X1 = ParallelToBottomXY(0, j)
                If X1 = xx Then
                    yy = ParallelToBottomXY(1, j)
                    Return yy
                End If
                Dim X2 = ParallelToBottomXY(0, j + 1)
                If X2 = xx Then
                    yy = ParallelToBottomXY(1, j + 1)
                    Return yy
                End If
                If X1 < xx And X2 > xx Then
                    Dim Y1 = ParallelToBottomXY(1, j)
                    Dim Y2 = ParallelToBottomXY(1, j + 1)
                    Dim a As Double = AppMainCODE.InterpolateLinear(xx, X1, Y1, X2, Y2)
                    yy = a
                    Return yy
                End If
            Next
            yy = 0
        End If
        Return yy

    End Function


End Module
