' Draws a shaded vessel outline for vessel index DI and clears colour outside it in the tank
' sketch. DrawTheVesselOutline converts real-unit geometry to pixels through MtoP, Xcenter and
' Ybottom. It then paints, in turn, the sides as nested rectangles, any three-level walls, dashed
' end lines, the bottom head and the top head, each chosen by the style strings for DI. Walls and
' heads are shaded by repeating a line at pixel offsets i/MtoP with colours that depend on i,
' finishing with a black line. DrawColoredLiquidCleanupColorsOutsideOfVessel first redraws the
' heads and straight side, then whitens each row of TankSketchBMPmemory from both ends until it
' meets a dark pixel.
Partial Module CodeTabDrawing

    Public Sub DrawTheVesselOutline(DI As Integer, PenVessel As Pen, WhereTo As Integer, BottomAndHeadOnly As Boolean)
        'If BottomAndHeadOnly is true then it will only draw the vessel bottom and top head lines (not any top levels / steps or straight sides)
        Dim DrawVesselTotalHeight As Boolean = True
        ' Spherical vessels skip the dashed end lines at the bottom and top head, because
        ' DrawVesselTotalHeight gates that block.
        If SphericalVessel(DI) Then DrawVesselTotalHeight = False
        Dim xr As Double 'x-coordinate of a point in real units
        Dim zr As Double 'z-coordinate of a point in real units
        Dim yhL1, yhL2 As Double 'coordinates of the second point of a line in real units
        Dim yp As Integer 'x-coordinate of a point in pixels
        Dim zp As Integer 'z-coordinate of a point in pixels
        Dim wy As Integer 'width in y units
        Dim hz As Integer 'height in z units
        Dim influz As Integer = 0
        Dim infulwy As Integer = 0
        ' pix sets how many shaded rings the sides get and the offset range of every head and wall
        ' loop; with 5, CInt((pix - 1) / 2) is 2, so the band straddles the real wall line by 2
        ' pixels each way.
        Dim pix As Integer = 5 'width in pixels of outline of the vessel
        ' With BrushStep 0.5, greytone = CInt(255 - 0.5^i * 255) gives 0 (black) for i = 0, then
        ' 128, 191, 223 and 239 for i = 1 to 4.
        Dim BrushStep As Double = 1 * 0.5
        Dim wYL, wyU As Double
        Dim greytone As Integer
        Dim TotalHeight As Double

        wYL = Bm
        wyU = Bm

        ' TotalHeight holds only the bottom depth; the straight-side height is added separately
        ' through BoundaryHeight where the top-head end line is placed.
        TotalHeight = BottomDepth(DI)

        Dim BoundaryHeight As Double = StraightSide(0, DI)
        ' For three-level vessels BoundaryHeight sums all three straight sides, so the top-head
        ' end line sits above the full wall; otherwise only StraightSide(0, DI) counts.
        If ThreeLevelVessel(DI) Then
            BoundaryHeight = BoundaryHeight + StraightSide(1, DI) + StraightSide(2, DI)
        End If

        Dim Brush1 As New SolidBrush(cTsOutline)
        Dim PenOver As New Pen(cTsOutline, 1)
        Dim Rect1 As New Rectangle(10, 10, 10, 10)

        'Draw Sides
        xr = -wYL / 2
        ' The box starts 2 pixels left of the real left wall and is 4 pixels wider, so the band
        ' straddles both walls; e.g. Xcenter 300, wYL 2 and MtoP 100 give yp = 200 - 2 = 198 and
        ' wy = 204.
        yp = CInt(Xcenter + xr * MtoP) - CInt((pix - 1) / 2)
        wy = CInt(wYL * MtoP) + CInt((pix - 1))
        zr = BottomDepth(DI) + StraightSide(0, DI)
        ' A flat top head sets influz = 1, which lifts the box top by 2 pixels and insets each
        ' ring's top edge too, so the band runs along the top; other heads leave the top edge open
        ' for the head curve drawn later.
        If TopHeadStyle(DI) = "Flat" Then
            influz = 1
            zp = CInt(Ybottom - zr * MtoP) - CInt((pix - 1) / 2)
        Else
            zp = CInt(Ybottom - zr * MtoP)
            influz = 0
        End If

        ' Bottoms ending in a horizontal line (flat, front/back angled, half cylinder, or no
        ' depth) keep BottomDepth in the height and set infulwy = 1, so each ring is also inset at
        ' the bottom and the band closes the box there.
        Dim CylinderConeRaisedBottom As Boolean = BottomStyle(DI) = "Flat" Or BottomStyle(DI) = "Angled Front to Back" Or BottomStyle(DI) = "Angled Back to Front" Or BottomStyle(DI) = "Half Cylinder" Or BottomDepth(DI) <= 0
        If CylinderConeRaisedBottom Then
            'Raised Bottom
            zr = BottomDepth(DI) + StraightSide(0, DI)
            ' Example: BottomDepth 0.5, StraightSide 2, MtoP 100 and a flat top give zr*MtoP = 250
            ' and hz = 250 + 2 + 2 = 254, reaching 2 pixels below Ybottom.
            hz = CInt(zr * MtoP) + CInt((pix - 1) / 2) + CInt(influz * ((pix - 1) / 2))
            infulwy = 1
        ElseIf RectangularVessel(DI) And (BottomStyle(DI) = "Rounded Corners" Or BottomStyle(DI) = "Corner Fillets") Then
            'Flat bottom rectangular tank
            zr = StraightSide(0, DI)
            hz = CInt(zr * MtoP) + CInt((pix - 1) / 2) + CInt(influz * ((pix - 1) / 2))
            infulwy = 1
        Else
            'Sunken
            zr = BottomDepth(DI) + StraightSide(0, DI)
            ' Other bottoms (dished, ellipsoidal, conical, side-to-side angled) keep infulwy = 0,
            ' so the rings stay open along the bottom, where the head is drawn separately.
            hz = CInt(zr * MtoP) + CInt(influz * ((pix - 1) / 2))
            infulwy = 0
        End If

        ' Only cylindrical and rectangular styles get the filled side box, and the cleanup call
        ' skips it by passing BottomAndHeadOnly.
        If (VesselStyleAD(DI) = "Cylindrical" Or VesselStyleAD(DI) = "Rectangular") And Not BottomAndHeadOnly Then
            TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.None
            'Cylindrical Side - Draw Cylindrical side of tank
            For i = 0 To pix - 1
                Rect1.X = yp + i
                Rect1.Y = zp + i * influz
                Rect1.Width = wy - 2 * i
                Rect1.Height = hz - i * influz - i * infulwy

                greytone = CInt(255 - (BrushStep ^ i) * 255)
                Brush1.Color = Color.FromArgb(greytone, greytone, greytone)
                TankSketchBMP.FillRectangle(Brush1, Rect1)
            Next
            ' The white fill, inset by pix, covers the interior and leaves just the five shaded
            ' rings.
            Brush1.Color = cWhite
            Rect1.X = yp + pix
            Rect1.Y = zp + pix * influz
            Rect1.Width = wy - 2 * pix
            Rect1.Height = hz - pix * influz - pix * infulwy
            ' Adding 5, the same as pix, offsets the bottom inset taken when infulwy is 1, so the
            ' white reaches over the bottom rings.
            If RectangularVessel(DI) AndAlso (BottomStyle(DI) = "Rounded Corners" Or BottomStyle(DI) = "Corner Fillets") Then
                'Make sure no corners left at bottom of rectangular tank
                Rect1.Height += 5
            End If
            TankSketchBMP.FillRectangle(Brush1, Rect1)
            ' Brush1 is still white here, so this paints a strip 2*pix wide over the side band for
            ' the depth of the bottom. The strip goes on the left for Left to Right and on the
            ' right for Right to Left, starting BottomDepth(DI)*MtoP pixels above Ybottom.
            If BottomStyle(DI) = "Angled Left to Right" Or BottomStyle(DI) = "Angled Right to Left" Then
                'Thick line on sloped bottom to show Angles
                If BottomStyle(DI) = "Angled Left to Right" Then
                    Rect1.X = yp - 1
                Else
                    Rect1.X = yp + wy - pix - 1
                End If
                Rect1.Y = CInt(Ybottom - BottomDepth(DI) * MtoP)
                Rect1.Width = 2 * pix
                Rect1.Height = CInt(BottomDepth(DI) * MtoP) + pix
                TankSketchBMP.FillRectangle(Brush1, Rect1)
            ElseIf VesselStyle(DI) = "Cylindrical" And BottomDepth(DI) > 0 And InStr(BottomStyle(DI), "Angled") = 0 Then
                'Draw thick line on sloped areas of bottom to show extent of vessel
                Rect1.X = yp - 1
                Rect1.Y = CInt(Ybottom - BottomDepth(DI) * MtoP)
                Rect1.Width = 2 * pix
                Rect1.Height = CInt(BottomDepth(DI) * MtoP) + pix
                TankSketchBMP.FillRectangle(Brush1, Rect1)
                Rect1.X = yp + wy - pix - 1
                Rect1.Y = CInt(Ybottom - BottomDepth(DI) * MtoP)
                Rect1.Width = 2 * pix
                Rect1.Height = CInt(BottomDepth(DI) * MtoP) + pix
                TankSketchBMP.FillRectangle(Brush1, Rect1)
            End If
        End If

        ' Each step is drawn as two mirrored lines, left at xr and right at -xr, repeated at i
        ' pixel offsets from lightest (i = 4) to black (i = 0); the black pass uses width 1 and no
        ' antialiasing.
        If ThreeLevelVessel(DI) And Not BottomAndHeadOnly Then
            'Three level Vessel

            'Diverging walls bottom to step 1 (Lowest Step)
            zr = BottomDepth(DI) + StraightSide(2, DI) + StraightSide(1, DI) + StraightSide(0, DI)
            yhL2 = BottomDepth(DI) + StraightSide(2, DI) + StraightSide(1, DI)
            If Math.Abs(zr - yhL2) * MtoP > 1 / 2 Then
                For i = pix - 1 To 0 Step -1
                    greytone = CInt(255 - (BrushStep ^ i) * 255)
                    PenOver.Color = Color.FromArgb(greytone, greytone, greytone)
                    xr = -VesselT(0, DI) / 2 - 2 / MtoP
                    xr += i / MtoP
                    yhL1 = xr
                    If i = 0 Then
                        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.None
                        PenOver.Width = 1
                    Else
                        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                        PenOver.Width = 2
                    End If
                    LineInM(xr, zr, yhL1, yhL2, PenOver, WhereTo)
                    LineInM(-xr, zr, -yhL1, yhL2, PenOver, WhereTo)
                Next
            End If

            'Diverging walls step 1 to step 2
            zr = BottomDepth(DI) + StraightSide(2, DI) + StraightSide(1, DI)
            yhL2 = BottomDepth(DI) + StraightSide(2, DI)
            ' The middle segment goes from VesselT(0) width at its top to VesselT(1) width at its
            ' bottom, so it slants when the widths differ; it is drawn when either its height or
            ' the width change exceeds half a pixel.
            If Math.Abs(zr - yhL2) * MtoP > 1 / 2 Or Math.Abs(VesselT(0, DI) - VesselT(1, DI)) * MtoP > 1 / 2 Then
                For i = pix - 1 To 0 Step -1
                    greytone = CInt(255 - (BrushStep ^ i) * 255)
                    PenOver.Color = Color.FromArgb(greytone, greytone, greytone)
                    xr = -VesselT(0, DI) / 2 - 2 / MtoP
                    xr += i / MtoP
                    yhL1 = -VesselT(1, DI) / 2 - 2 / MtoP
                    yhL1 += i / MtoP
                    If i = 0 Then
                        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.None
                        PenOver.Width = 1
                    Else
                        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                        PenOver.Width = 2
                    End If
                    LineInM(xr, zr, yhL1, yhL2, PenOver, WhereTo)
                    LineInM(-xr, zr, -yhL1, yhL2, PenOver, WhereTo)
                Next
            End If

            'Diverging walls step 2 to bottom head (Highest Step)
            zr = BottomDepth(DI) + StraightSide(2, DI)
            ' The lowest segment runs at VesselT(1) width, only 1 pixel outward, down to the
            ' bottom head, with its end height set per side so it meets the head.
            yhL2 = BottomDepth(DI)
            Dim Yhl2LeftSide, YhL2RightSide As Double
            YhL2LeftSide = BottomDepth(DI)
            YhL2RightSide = BottomDepth(DI)
            ' A side-to-side slope ends the low side at 0 and the other at BottomDepth; front/back
            ' slopes and half cylinders end both sides at 0.
            If BottomStyle(DI) = "Angled Left to Right" Then YhL2RightSide = 0
            If BottomStyle(DI) = "Angled Right to Left" Then YhL2LeftSide = 0
            If BottomStyle(DI) = "Angled Front to Back" Or BottomStyle(DI) = "Angled Back to Front" Or BottomStyle(DI) = "Half Cylinder" Then
                yhL2 = 0
                YhL2LeftSide = 0
                YhL2RightSide = 0
            End If
            If Math.Abs(zr - yhL2) * MtoP > 1 / 2 Then
                For i = pix - 1 To 0 Step -1
                    greytone = CInt(255 - (BrushStep ^ i) * 255)
                    PenOver.Color = Color.FromArgb(greytone, greytone, greytone)
                    xr = -VesselT(1, DI) / 2 - 1 / MtoP
                    xr += i / MtoP
                    yhL1 = xr
                    If i = 0 Then
                        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.None
                        PenOver.Width = 1
                    Else
                        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                        PenOver.Width = 2
                    End If
                    LineInM(xr, zr, yhL1, YhL2LeftSide, PenOver, WhereTo)
                    LineInM(-xr, zr, -yhL1, YhL2RightSide, PenOver, WhereTo)
                Next
            End If

            ' Bottoms that end in a horizontal line get their base closed by horizontal lines
            ' across VesselT(1) width, lifted i pixels above height 0.
            If BottomStyle(DI) = "Flat" Or BottomStyle(DI) = "Angled Front to Back" Or BottomStyle(DI) = "Angled Back to Front" Or BottomStyle(DI) = "Half Cylinder" Or BottomDepth(DI) <= 0 Then
                For i = pix - 1 To 0 Step -1
                    greytone = CInt(255 - (BrushStep ^ i) * 255)
                    PenOver.Color = Color.FromArgb(greytone, greytone, greytone)
                    xr = -VesselT(1, DI) / 2
                    yhL1 = -xr
                    zr = i / MtoP
                    yhL2 = zr
                    If i = 0 Then
                        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.None
                        PenOver.Width = 1
                    Else
                        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                        PenOver.Width = 2
                    End If
                    LineInM(xr, zr, yhL1, yhL2, PenOver, WhereTo)
                Next
            End If

        End If 'of three level vessel

        'Foundation - Sides
        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.None

        Dim PenEndLines As Pen
        If DrawVesselTotalHeight Then
            'Colored Lines at Ends of Bottom and Top Head
            PenEndLines = PenLightGrayDashed
            ' PenEndLines refers to the shared PenLightGrayDashed, so setting its Width changes
            ' that pen for later drawing as well.
            If DrawWithColors Then PenEndLines.Width = 2
            ' The dashed line across the top of the bottom head sits 1 pixel above BottomDepth,
            ' inset 2 pixels at each end, and is drawn only for bottoms that do not already end in
            ' a horizontal line.
            If BottomStyle(DI) <> "Flat" And BottomStyle(DI) <> "Angled Back to Front" And BottomStyle(DI) <> "Angled Front to Back" And BottomStyle(DI) <> "Half Cylinder" Then
                'Colored lines at end of bottom
                xr = -VesselDrawBeamBottom(DI) / 2 + 2 / MtoP
                yhL1 = -xr
                zr = BottomDepth(DI) + 1 / MtoP
                yhL2 = zr
                LineInM(xr, zr, yhL1, yhL2, PenEndLines, WhereTo)
            End If
            If CylindricalVessel(DI) Or ThreeLevelVessel(DI) Then
                If TopHeadStyle(DI) <> "Flat" And TopHeadStyle(DI) <> "None (Open)" Then
                    'Colored lines at end of top head
                    xr = -VesselDrawBeamTopHead(DI) / 2 + 2 / MtoP
                    yhL1 = -xr
                    zr = TotalHeight + BoundaryHeight - 1 / MtoP
                    yhL2 = zr
                    ' The top-head dashed line appears only while LevelOperating(DI) is below it.
                    ' E.g. TotalHeight 0.5 and BoundaryHeight 6 with MtoP 100 place it at 6.49, so
                    ' a level of 6.5 suppresses it.
                    If LevelOperating(DI) < zr Then LineInM(xr, zr, yhL1, yhL2, PenEndLines, WhereTo)
                End If
            End If
        End If

        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        PenOver.Width = 2
        'Bottom Head
        Select Case BottomStyle(DI).Trim()
            Case "Flat", "Angled Front to Back", "Angled Back to Front", "Half Cylinder"
                'Flat Bottom or sloped bottom
                For i = pix - 2 To 0 Step -1
                    PenOver.Color = ShadedPenColor(i + 1)
                    DrawCurveParallelToBottom(i / MtoP, -VesselDrawBeamBottom(DI) / 2, VesselDrawBeamBottom(DI) / 2, DI, PenOver, WhereTo)
                Next
                PenOver.Width = 1
                PenOver.Color = cBlack
                TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.None
                DrawCurveParallelToBottom(-1 / MtoP, -VesselDrawBeamBottom(DI) / 2, VesselDrawBeamBottom(DI) / 2, DI, PenOver, WhereTo) 'Dark line on rightside
                ' Front-to-back slopes and half cylinders get a solid black line at BottomDepth
                ' height; back-to-front gets a dashed light grey one.
                If BottomStyle(DI) = "Angled Front to Back" Or BottomStyle(DI) = "Half Cylinder" Then
                    'Draw horizontal line around back wall
                    xr = -VesselDrawBeamBottom(DI) / 2 + 1 / MtoP
                    yhL1 = -xr
                    zr = TotalHeight
                    yhL2 = zr
                    PenOver.Width = 1
                    PenOver.Color = cBlack
                    LineInM(xr, zr, yhL1, yhL2, PenOver, WhereTo)
                ElseIf BottomStyle(DI) = "Angled Back to Front" Then
                    'Draw horizontal line around front wall
                    xr = -VesselDrawBeamBottom(DI) / 2 + 1 / MtoP
                    yhL1 = -xr
                    zr = TotalHeight
                    yhL2 = zr
                    PenLightGrayDashed.Width = 2
                    LineInM(xr, zr, yhL1, yhL2, PenLightGrayDashed, WhereTo)
                End If
                PenOver.Width = 1
                PenOver.Color = cBlack
                'Dark line at bottom of straight side
                xr = VesselDrawBeamBottom(DI) / 2
                yhL1 = xr
                zr = 0
                ' With pix = 5 the maximum is pix/MtoP, so the mark at the right end rises 5
                ' pixels from the base.
                yhL2 = Math.Max(2 / MtoP, pix / MtoP)
                LineInM(xr, zr, yhL1, yhL2, PenOver, WhereTo)
            Case "Dish"
                'Bottom head to match top head
                For i = pix - 2 To 0 Step -1
                    If i < 1 Then PenOver.Width = 1
                    PenOver.Color = ShadedPenColor(i + 1)
                    DrawCurveParallelToBottom(i / MtoP, DI, PenOver, WhereTo)
                Next
                PenOver.Width = 1
                PenOver.Color = cVeryDarkGray
                ' After the offset curves, the same curve at offset 0 is drawn very dark grey with
                ' antialiasing, then black without it.
                DrawCurveParallelToBottom(0, DI, PenOver, WhereTo)
                PenOver.Color = cBlack
                TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.None
                DrawCurveParallelToBottom(0, DI, PenOver, WhereTo)
            Case "Angled Left to Right" 'Sloped Bottom
                ' The slope runs from BottomDepth on the left to 0 on the right, and the shaded
                ' copies are lifted i pixels; the black line then extends 2 pixels past the left
                ' end and 1 past the right.
                xr = -VesselDrawBeamBottom(DI) / 2 'end of bottom head - left
                yhL1 = VesselDrawBeamBottom(DI) / 2 - 1 / MtoP 'start of straight side right
                zr = BottomDepth(DI) 'left side drops to low point
                yhL2 = 0 'straight side ends at bottom
                PenOver.Width = 2
                TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                For i = pix - 2 To 0 Step -1
                    If i < 1 Then PenOver.Width = 1
                    PenOver.Color = ShadedPenColor(i + 1)
                    LineInM(xr, zr + i / MtoP, yhL1, yhL2 + i / MtoP, PenOver, WhereTo)
                Next
                'Dark line at thickest part of sloped bottom half
                xr = -VesselDrawBeamBottom(DI) / 2 - 2 / MtoP 'long curve begins (fig 7.7-1b)
                yhL1 = VesselDrawBeamBottom(DI) / 2 + 1 / MtoP 'start of straight side right
                PenOver.Width = 1
                PenOver.Color = cBlack
                LineInM(xr, zr, yhL1, yhL2, PenOver, WhereTo)
                'Light background pixels
                TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.None
                ' The black line is drawn twice, antialiased and then aliased, so solid pixels sit
                ' over the blended edge.
                LineInM(xr, zr, yhL1, yhL2, PenOver, WhereTo)
                ' Conical vessels get three vertical strokes at the right end across the slope's
                ' height: grey at the edge and 1 pixel inside, black 1 pixel outside.
                If AllDataFunctionCalls.ConicalVessel(DI) Then
                    'Dark pixels
                    xr = VesselDrawBeamBottom(DI) / 2 'thickest part of sloped bottom
                    PenOver.Color = cGray
                    LineInM(xr, zr, xr, yhL2, PenOver, WhereTo)
                    xr = VesselDrawBeamBottom(DI) / 2 - 1 / MtoP
                    LineInM(xr, zr, xr, yhL2, PenOver, WhereTo)
                    xr = VesselDrawBeamBottom(DI) / 2 + 1 / MtoP
                    PenOver.Color = cBlack
                    LineInM(xr, zr, xr, yhL2, PenOver, WhereTo)
                End If
            Case "Angled Right to Left" 'Sloped Bottom
                ' This mirrors the left-to-right case: 0 on the left, BottomDepth on the right,
                ' and the conical edge strokes go on the left end.
                xr = -VesselDrawBeamBottom(DI) / 2 'end of bottom head - left
                yhL1 = VesselDrawBeamBottom(DI) / 2 - 1 / MtoP 'start of straight side right
                zr = 0 'left side drops to low point
                yhL2 = BottomDepth(DI) 'straight side ends at bottom
                PenOver.Width = 2
                TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                For i = pix - 2 To 0 Step -1
                    If i < 1 Then PenOver.Width = 1
                    PenOver.Color = ShadedPenColor(i + 1)
                    LineInM(xr, zr + i / MtoP, yhL1, yhL2 + i / MtoP, PenOver, WhereTo)
                Next
                'Dark line at thickest part of sloped bottom half
                xr = -VesselDrawBeamBottom(DI) / 2 - 2 / MtoP 'long curve begins (fig 7.7-1b)
                yhL1 = VesselDrawBeamBottom(DI) / 2 + 1 / MtoP 'start of straight side right
                PenOver.Width = 1
                PenOver.Color = cBlack
                LineInM(xr, zr, yhL1, yhL2, PenOver, WhereTo)
                'Light background pixels
                TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.None
                LineInM(xr, zr, yhL1, yhL2, PenOver, WhereTo)
                If AllDataFunctionCalls.ConicalVessel(DI) Then
                    'Dark pixels
                    xr = -VesselDrawBeamBottom(DI) / 2
                    PenOver.Color = cGray
                    LineInM(xr, zr, xr, yhL2, PenOver, WhereTo)
                    xr = -VesselDrawBeamBottom(DI) / 2 + 1 / MtoP
                    LineInM(xr, zr, xr, yhL2, PenOver, WhereTo)
                    xr = -VesselDrawBeamBottom(DI) / 2 - 1 / MtoP
                    PenOver.Color = cBlack
                    LineInM(xr, zr, xr, yhL2, PenOver, WhereTo)
                End If
            Case "Conical"
                'Bottom Head is Conical
                xr = -VesselDrawBeamBottom(DI) / 2 + 1 / MtoP 'end of bottom head - pointing down
                yhL1 = 0
                zr = BottomDepth(DI) 'left side drops to low point
                yhL2 = 0 'straight side ends at bottom
                PenOver.Width = 2
                TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                For i = pix - 2 To 0 Step -1
                    If i < 1 Then PenOver.Width = 1
                    PenOver.Color = ShadedPenColor(i + 1)
                    LineInM(xr, zr + i / MtoP, yhL1, yhL2 + i / MtoP, PenOver, WhereTo)
                    LineInM(-xr, zr + i / MtoP, yhL1, yhL2 + i / MtoP, PenOver, WhereTo)
                Next
                'Dark line at thickest part of sloped bottom half
                xr = -VesselDrawBeamBottom(DI) / 2 - 1 / MtoP 'long curve begins (fig 7.7-1b)
                PenOver.Width = 1
                PenOver.Color = cDarkGray
                LineInM(xr, zr, yhL1, yhL2, PenOver, WhereTo)
                LineInM(-xr, zr, yhL1, yhL2, PenOver, WhereTo)
                'Light background pixels
                TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.None
                PenOver.Color = cBlack
                LineInM(xr, zr, yhL1, yhL2, PenOver, WhereTo)
                LineInM(-xr, zr, yhL1, yhL2, PenOver, WhereTo)
            Case Else
                'Bottom Head is Ellipsoidal - Default
                TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                For i = pix - 2 To 0 Step -1
                    PenOver.Color = ShadedPenColor(i + 1)
                    DrawCurveParallelToBottom(i / MtoP, DI, PenOver, WhereTo)
                Next
                PenOver.Width = 1
                PenOver.Color = cBlack
                TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.None
                DrawCurveParallelToBottom(-1 / MtoP, DI, PenOver, WhereTo) 'Dark line on rightside
                'Dark Background Pixels
                SetPixelToColor(-VesselDrawBeamBottom(DI) / 2 - 2 / MtoP, BottomDepth(DI), cBlack)
                SetPixelToColor(VesselDrawBeamBottom(DI) / 2 + 1 / MtoP, BottomDepth(DI), cBlack)
        End Select

        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        PenOver.Width = 2
        'Top Head
        Select Case TopHeadStyle(DI)
            ' Open tops get only a 2-pixel dark grey line across the top-head beam, 1 pixel below
            ' VesselHeight(DI).
            Case "None (Open)", "None", "Open"
                xr = -VesselDrawBeamTopHead(DI) / 2 + 1 / MtoP 'end of top head - pointing up
                yhL1 = -xr
                zr = VesselHeight(DI) - 1 / MtoP
                yhL2 = zr
                TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.None
                PenOver.Width = 2
                PenOver.Color = cDarkGray
                LineInM(xr, zr, yhL1, yhL2, PenOver, WhereTo) 'large dark line
            Case "Conical"
                'Top Head is Conical
                For i = pix - 1 To 0 Step -1
                    If i < 1 Then PenOver.Width = 1
                    PenOver.Color = ShadedPenColor(i + 1)
                    DrawCurveParallelToHead(i / MtoP, -VesselDrawBeamTopHead(DI) / 2 + 1 / MtoP, VesselDrawBeamTopHead(DI) / 2 - 1 / MtoP, DI, PenOver, WhereTo)
                Next
                PenOver.Width = 1
                PenOver.Color = cBlack
                TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.None
                DrawCurveParallelToHead(0, DI, PenOver, WhereTo) 'Dark line on inside
            Case Else
                'Top Head is Ellipsoidal (Default)
                For i = pix - 2 To 0 Step -1
                    PenOver.Color = ShadedPenColor(i + 1)
                    DrawCurveParallelToHead(i / MtoP, DI, PenOver, WhereTo)
                Next
                PenOver.Width = 1
                PenOver.Color = cBlack
                TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.None
                DrawCurveParallelToHead(-1 / MtoP, DI, PenOver, WhereTo) 'Dark line on inside
        End Select
        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.None
        ' PenVessel is only touched here, reset to cTsVessel and PenVesselWidth; the local Brush1
        ' and PenOver are disposed, while the shared pens stay alive.
        PenVessel.Color = cTsVessel
        PenVessel.Width = PenVesselWidth
        Brush1.Dispose()
        PenOver.Dispose()

    End Sub

    ''' <summary>
    ''' Redraws the heads and straight side, then whitens everything in TankSketchBMPmemory that
    ''' lies outside the first dark pixel found from each end of a row.
    ''' </summary>
    Public Sub DrawColoredLiquidCleanupColorsOutsideOfVessel(DI As Integer, WhereTo As Integer)
        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.None
        ' Passing True skips the side box and the three-level walls, so only the heads and end
        ' lines are drawn.
        DrawTheVesselOutline(DI, PenVessel, WhereTo, True)
        DrawVesselStraightSide(DI, PenVessel, WhereTo)
        Dim y As Integer
        Dim x As Integer

        For y = 0 To TankSketchBMPmemory.Height - 1
            For x = 0 To TankSketchBMPmemory.Width - 1
                ' Any pixel with green below 100 ends the pass whatever its red and blue, so the
                ' black outline stops it but the 128-and-lighter greys of the band do not. E.g. if
                ' the first such pixel in a row is at x = 12, pixels 0 to 11 turn white.
                If TankSketchBMPmemory.GetPixel(x, y).G < 100 Then
                    Exit For
                Else
                    TankSketchBMPmemory.SetPixel(x, y, cWhite)
                End If
            Next
            'start from right end, one by one, and make everything white
            For x = TankSketchBMPmemory.Width - 1 To 0 Step -1
                If TankSketchBMPmemory.GetPixel(x, y).G < 100 Then
                    Exit For
                Else
                    TankSketchBMPmemory.SetPixel(x, y, cWhite)
                End If
            Next
        Next

    End Sub

End Module
