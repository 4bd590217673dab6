' Draws the baffles of vessel DI onto TankSketchBMP in three passes after the three-level flat
' helper has run. Plain flat baffles become nested rectangles shaded from a black edge to a pale
' core. "Extended" baffles become polygons that follow a curve parallel to the bottom, and for
' some vessels to the top head, and are filled and outlined pixel by pixel. The remaining styles
' stretch a sprite image into a rectangle. The flat and sprite passes share counter, Cd and Cu, so
' automatically positioned sprites sit inward of any baffles already drawn.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Math

Partial Module CodeTabDrawing

#Region "Draw baffles"

    ''' <summary>
    ''' WhereTo and ThePen are only passed on to DrawBafflesFlatThreeLevelVessel; every drawing step
    ''' below targets TankSketchBMP directly.
    ''' </summary>
    Sub DrawBaffles(DI As Integer, ThePen As Pen, WhereTo As Integer)

        '
        ' DRAW BAFFLES
        '
        '
        ' WhereTo = 0 -> Draw on screen
        ' WhereTo = 1 -> Draw on (print) bitmap
        ' WhereTo = 2 -> Draw on clipboard
        '
        Dim countB As Double
        ' Set from Bm; used for the flat baffle x positions and for the half-width test in the
        ' manual sprite placement.
        Dim VesselBeam As Double
        Dim CalculatedBaffleBeam As Double
        Dim dy As Double
        Dim xPx As Integer
        Dim yPx As Integer
        Dim wPx As Integer
        Dim hPx As Integer
        Dim counti As Integer
        Dim counter As Integer = 0
        Dim BR As Rectangle
        Dim BS As SolidBrush
        Dim Nr As Integer
        Dim BL, BTopY As Double
        Dim DepthToBaffleTop As Double
        Dim MyBaffleStyle As String
        ' Cu and Cd are fractions of a vessel diameter giving the next free right and left x
        ' positions. Each placed baffle moves them toward the centre by its width fraction plus
        ' 0.01.
        Dim Cu As Double = 0.48           ' theoretically 0.5 or less
        Dim Cd As Double = -0.48          ' theoretically -0.5 or more
        ' Number of one-pixel shading rings drawn inside each flat baffle, and the number of fill
        ' passes for contour baffles outside the head.
        Dim BafThickness As Integer = 7
        ' Ring i gets grey Nr = 255 - 0.58^i * 255, so i=0 gives 0 (black edge), i=1 about 107,
        ' i=2 about 169, and the core at i=7 about 249.
        Dim ShadowRatio As Double = 0.58
        Dim DepthInX As Double = 0
        Dim StraightSidesHeightParOptimize As Double = 0
        ' Index of the diameter used in the sprite pass; it only changes for three-level vessels
        ' and otherwise stays 0.
        Dim cd1 As Integer = 0

        ' `Or` evaluates both tests; either one skips all baffle drawing.
        If BaffleDesignNone(DI) Or HorizontalVessel(DI) Then Exit Sub

        VesselBeam = Bm

        ' One brush and one rectangle are reused for every ring; the initial rectangle values are
        ' always overwritten before use.
        BS = New SolidBrush(cTsOutline)
        BR = New Rectangle(10, 10, 10, 10)

        ' Three-level vessels get their flat baffles from this helper, which is why the loop below
        ' skips them.
        DrawBafflesFlatThreeLevelVessel(DI, ThePen, WhereTo)

        ' Up to four baffle sets (0 to 3) are checked, each with at most two baffles drawn, on the
        ' left and right.
        For counti = 0 To 3
            If BaffleSet(counti, DI) And Not ThreeLevelVessel(DI) Then

                MyBaffleStyle = BaffleStyle(counti, DI)

                ' An Extended style falls back to Standard Flat when the vessel is horizontal or
                ' rectangular, the bottom is angled, or there is no bottom depth, so such baffles
                ' are drawn in this flat pass.
                If MyBaffleStyle.Contains("Extended") Then
                    If VesselStyle(DI).Contains("Horizontal") Then MyBaffleStyle = "Standard Flat"
                    If VesselStyle(DI).Contains("Rectangular") Then MyBaffleStyle = "Standard Flat"
                    If BottomStyle(DI).Contains("Angled") Then MyBaffleStyle = "Standard Flat"
                    If BottomDepth(DI) <= 0 Then MyBaffleStyle = "Standard Flat"
                End If

                ' Only plain flat styles are drawn here; "Flattened" styles go to the sprite pass
                ' and "Extended" ones to the contour pass.
                If MyBaffleStyle.Contains("Flat") And Not (MyBaffleStyle.Contains("Flattened") Or MyBaffleStyle.Contains("Extended")) Then
                    ' left baffle as seen by the agitator
                    If BaffleCount(counti, DI) > 0 Then
                        ' x in metres from the vessel centre: the left wall at -VesselBeam/2 plus
                        ' the wall gap. It is converted with MtoP relative to Xcenter.
                        countB = -VesselBeam / 2 + BaffleWall(counti, DI)
                        xPx = CInt(Xcenter + countB * MtoP)
                        dy = BaffleWidth(counti, DI)
                        wPx = CInt(dy * MtoP)
                        ' Height of the baffle top above the datum. yPx subtracts it from Ybottom
                        ' because screen y grows downward.
                        DepthToBaffleTop = BottomDepth(DI) + StraightSide(0, DI) - BaffleTopForDrawing(counti, DI)
                        yPx = CInt(Ybottom - DepthToBaffleTop * MtoP)
                        ' Baffle height is the straight side minus the top and bottom offsets.
                        hPx = CInt((StraightSide(0, DI) - BaffleTopForDrawing(counti, DI) - BaffleBottom(counti, DI)) * MtoP)
                        ' Each ring is inset one pixel per side from the previous one and painted
                        ' lighter, giving a shadowed edge.
                        For i = 0 To BafThickness - 1
                            BR.X = xPx + i
                            BR.Y = yPx + i
                            BR.Width = wPx - 2 * i
                            BR.Height = hPx - 2 * i
                            Nr = 255 - ShadowRatio ^ i * 255
                            BS.Color = Color.FromArgb(Nr, Nr, Nr)
                            TankSketchBMP.FillRectangle(BS, BR)
                        Next
                        ' The core fills whatever remains inside the seventh ring.
                        Nr = 255 - ShadowRatio ^ BafThickness * 255
                        BS.Color = Color.FromArgb(Nr, Nr, Nr)
                        BR.X = xPx + BafThickness
                        BR.Y = yPx + BafThickness
                        BR.Width = wPx - 2 * BafThickness
                        BR.Height = hPx - 2 * BafThickness
                        TankSketchBMP.FillRectangle(BS, BR)
                        ' counter counts every baffle drawn in this pass; the sprite pass uses it
                        ' to choose a side and continue the sequence.
                        counter += 1
                        ' Example: Cd -0.48, width 0.1 m, diameter 1 m gives Cd = -0.48 + 0.1 +
                        ' 0.01 = -0.37.
                        Cd = Cd + BaffleWidth(counti, DI) / VesselT(0, DI) + 0.01
                    End If

                    ' right baffle as seen by the agitator
                    If BaffleCount(counti, DI) > 1 Then
                        ' Mirror of the left baffle: it starts one width plus the wall gap in from
                        ' the right wall, so its right edge sits at the gap.
                        countB = VesselBeam / 2 - BaffleWall(counti, DI) - BaffleWidth(counti, DI)
                        xPx = CInt(Xcenter + countB * MtoP)
                        dy = BaffleWidth(counti, DI)
                        wPx = CInt(dy * MtoP)
                        DepthToBaffleTop = BottomDepth(DI) + StraightSide(0, DI) - BaffleTopForDrawing(counti, DI)
                        yPx = CInt(Ybottom - DepthToBaffleTop * MtoP)
                        hPx = CInt((StraightSide(0, DI) - BaffleTopForDrawing(counti, DI) - BaffleBottom(counti, DI)) * MtoP)
                        For i = 0 To BafThickness - 1
                            BR.X = xPx + i
                            BR.Y = yPx + i
                            BR.Width = wPx - 2 * i
                            BR.Height = hPx - 2 * i
                            Nr = 255 - ShadowRatio ^ i * 255
                            BS.Color = Color.FromArgb(Nr, Nr, Nr)
                            TankSketchBMP.FillRectangle(BS, BR)
                        Next
                        Nr = 255 - ShadowRatio ^ BafThickness * 255
                        BS.Color = Color.FromArgb(Nr, Nr, Nr)
                        BR.X = xPx + BafThickness
                        BR.Y = yPx + BafThickness
                        BR.Width = wPx - 2 * BafThickness
                        BR.Height = hPx - 2 * BafThickness
                        TankSketchBMP.FillRectangle(BS, BR)
                        counter += 1
                        ' Example: Cu 0.48, width 0.1 m, diameter 1 m gives Cu = 0.37.
                        Cu = Cu - BaffleWidth(counti, DI) / VesselT(0, DI) - 0.01
                    End If

                End If

            End If
        Next

        ' The shared brush is released here; the later passes create and dispose their own brushes
        ' and pens.
        BS.Dispose()

        ' The contour pass needs a curved or sloped bottom with depth, so it is skipped when
        ' BottomDepth is zero or less.
        If BottomDepth(DI) > 0 Then
            For counti = 0 To 3
                ' For three-level vessels only set 2 is considered here; other vessels consider
                ' every set.
                If BaffleSet(counti, DI) And BaffleCount(counti, DI) > 0 And Not (ThreeLevelVessel(DI) And Not counti = 2) Then

                    MyBaffleStyle = BaffleStyle(counti, DI)

                    ' The same fallback as in the flat pass, so a style that becomes Standard Flat
                    ' is skipped here.
                    If MyBaffleStyle.Contains("Extended") Then
                        If VesselStyle(DI).Contains("Horizontal") Then MyBaffleStyle = "Standard Flat"
                        If VesselStyle(DI).Contains("Rectangular") Then MyBaffleStyle = "Standard Flat"
                        If BottomStyle(DI).Contains("Angled") Then MyBaffleStyle = "Standard Flat"
                    End If

                    If MyBaffleStyle.Contains("Extended") Then

                        ' Point lists in metres for the bottom polygon and the head polygon. Each
                        ' has 1001 slots and holds the curve points plus up to six corner points.
                        Dim CurveMtoP(1000), CurveYPx(1000), ParamCurveMtoP(1000), ParamCurveYPx(1000) As Double
                        Dim ParallelCurveCounter, ParamCurveCounter As Integer
                        Dim CurveSubCounter, NrSubApprox As Integer
                        Dim Cx As Integer
                        Dim xx, yy As Double
                        Dim RightX As Double
                        Dim StartCount As Integer = 1
                        Dim BaffleSpace As Double
                        ' BD and Bt are the drawing beams at the bottom and at the top head. The
                        ' polygon x coordinates are measured from -BD/2 or -Bt/2.
                        Dim BD As Double = VesselDrawBeamBottom(DI)
                        Dim Bt As Double = VesselDrawBeamTopHead(DI)
                        Dim BaffleInHead As Boolean = False
                        Dim BTR As Double
                        Dim Ts As Double

                        BTR = BaffleTop(counti, DI)
                        Ts = StraightSide(0, DI)

                        ' A baffle reaches into the top head when a cylindrical vessel has a head
                        ' deeper than 0.49 diameters and head filling is allowed, and always in a
                        ' spherical vessel.
                        If TopHeadDepth(DI) > 0.49 * VesselT(0, DI) And AllowFillingOfTopHeadAD(DI) And CylindricalVessel(DI) Then
                            BaffleInHead = True
                        End If

                        If SphericalVessel(DI) Then BaffleInHead = True

                        ' Set 2 of a three-level vessel never enters the head and uses the
                        ' straight side of level 2.
                        If ThreeLevelVessel(DI) And counti = 2 Then
                            BaffleInHead = False
                            Ts = StraightSide(2, DI)
                        End If

                        ' With a head baffle there is one pass (0) that fills and outlines.
                        ' Otherwise passes 0 to 5 fill inset rings and pass 6 draws the outline.
                        If BaffleInHead Then
                            CurveSubCounter = 0
                        Else
                            CurveSubCounter = BafThickness - 1
                        End If

                        ' The first baffle is built on the left side. The second reuses the same
                        ' points with StartCount -1, which mirrors every x about the centre.
                        For counti2 = 1 To Min(2, BaffleCount(counti, DI))

                            ' Offset for the parallel curve: the smaller of the wall gap and
                            ' width/5, but at least two pixels. Example: MtoP 200, gap 0.02 m,
                            ' width 0.1 m gives max(0.01, min(0.02, 0.02)) = 0.02 m.
                            BaffleSpace = BaffleWidth(counti, DI) / 5

                            If counti2 = 2 Then
                                StartCount = -1
                            Else
                                StartCount = 1
                            End If

                            ' A baffle in the left half uses its gap from the left wall. Beyond
                            ' half the beam, the gap to the other wall, BD - wall - width, is
                            ' used. The loops below read ParallelToBottomXY and CurveNrPoints
                            ' after this call.
                            If BaffleWall(counti, DI) < 0.5 * BD Then
                                CalculateParallelCurveBottom(Max(2 / MtoP, Min(BaffleWall(counti, DI), BaffleSpace)), DI, False)
                            Else
                                CalculateParallelCurveBottom(Max(2 / MtoP, Min(BD - BaffleWall(counti, DI) - BaffleWidth(counti, DI), BaffleSpace)), DI, False)
                            End If

                            For CurveSubCounter2 = 0 To CurveSubCounter

                                NrSubApprox = CurveSubCounter2

                                ' The last pass uses no inset, so the outline lies on the baffle's
                                ' true edge.
                                If CurveSubCounter2 = CurveSubCounter Then NrSubApprox = 0

                                ParallelCurveCounter = 0

                                ' left starting point is bottom-most left corner of actual baffle
                                countB = -BD / 2 + BaffleWall(counti, DI) + BaffleWidth(counti, DI) - NrSubApprox / MtoP
                                CurveMtoP(ParallelCurveCounter) = countB
                                ' Heights are in metres above the datum; the lower corner is the
                                ' bottom depth or the first curve point, whichever is higher.
                                CurveYPx(ParallelCurveCounter) = Max(BottomDepth(DI), ParallelToBottomXY(1, 0)) + NrSubApprox / MtoP
                                ParallelCurveCounter += 1
                                ' continue horizontally to left wall to outline bottom-most side of baffle
                                CurveMtoP(ParallelCurveCounter) = CurveMtoP(ParallelCurveCounter - 1)
                                ' The top edge of the baffle is the bottom depth plus the straight
                                ' side less the top offset, lowered by the inset.
                                CurveYPx(ParallelCurveCounter) = BottomDepth(DI) + Ts - BTR - NrSubApprox / MtoP
                                ParallelCurveCounter += 1
                                ' go to bottom-most right corner of baffle
                                RightX = -BD / 2 + BaffleWall(counti, DI) + NrSubApprox / MtoP
                                CurveMtoP(ParallelCurveCounter) = RightX
                                CurveYPx(ParallelCurveCounter) = CurveYPx(ParallelCurveCounter - 1)
                                ParallelCurveCounter += 1
                                ' from there, draw a line to the left until encountering the parallel curve.
                                CurveMtoP(ParallelCurveCounter) = CurveMtoP(ParallelCurveCounter - 1)
                                CurveYPx(ParallelCurveCounter) = Max(BottomDepth(DI), ParallelToBottomXY(1, 0)) + NrSubApprox / MtoP
                                ParallelCurveCounter += 1

                                ' Only curve points whose x lies across the baffle, between RightX
                                ' and countB, are added. This makes the lower edge follow the
                                ' bottom contour.
                                For CounterParallel = 0 To CurveNrPoints
                                    If ParallelToBottomXY(0, CounterParallel) <= countB And ParallelToBottomXY(0, CounterParallel) >= RightX Then
                                        CurveMtoP(ParallelCurveCounter) = ParallelToBottomXY(0, CounterParallel)
                                        CurveYPx(ParallelCurveCounter) = ParallelToBottomXY(1, CounterParallel) + NrSubApprox / MtoP
                                        ParallelCurveCounter += 1
                                    End If
                                Next

                                ' close the curve at top-most left corner of actual baffle
                                CurveMtoP(ParallelCurveCounter) = CurveMtoP(0)
                                CurveYPx(ParallelCurveCounter) = CurveYPx(ParallelCurveCounter - 1)
                                ParallelCurveCounter += 1
                                CurveMtoP(ParallelCurveCounter) = CurveMtoP(0)
                                CurveYPx(ParallelCurveCounter) = CurveYPx(0)

                                ' The VB upper bound makes the array hold ParallelCurveCounter + 1
                                ' points, matching the filled slots.
                                Dim CurvePointsPx(ParallelCurveCounter) As System.Drawing.Point

                                ' curve points need to be in pixels NOT in mtop
                                For Cx = 0 To ParallelCurveCounter
                                    ' The converted pixel values are read back from xx and yy
                                    ' after ConvertPointFromMtoPx.
                                    xx = StartCount * CurveMtoP(Cx)
                                    yy = CurveYPx(Cx)
                                    ConvertPointFromMtoPx(xx, yy)
                                    CurvePointsPx(Cx).X = CInt(xx)
                                    CurvePointsPx(Cx).Y = CInt(yy)
                                Next

                                ' draw the parallel curve on the passivated bottom
                                If Not BaffleInHead Then

                                    ' Passes 0 to 5 fill with ShadedPenColor(1) to
                                    ' ShadedPenColor(6), each ring inset one pixel more than the
                                    ' one before.
                                    If CurveSubCounter2 < CurveSubCounter Then
                                        Dim ShadowBrush As SolidBrush = New SolidBrush(ShadedPenColor(CurveSubCounter2 + 1))

                                        TankSketchBMP.SmoothingMode = Drawing.Drawing2D.SmoothingMode.HighSpeed

                                        TankSketchBMP.FillPolygon(ShadowBrush, CurvePointsPx)
                                        ShadowBrush.Dispose()

                                    Else

                                        ' The outline is drawn twice, first anti-aliased and then
                                        ' aliased, so a hard one-pixel line sits over the softened
                                        ' edge.
                                        Dim SketchPen As Pen = New Pen(System.Drawing.Color.Black, 1)

                                        TankSketchBMP.SmoothingMode = Drawing.Drawing2D.SmoothingMode.AntiAlias

                                        TankSketchBMP.DrawLines(SketchPen, CurvePointsPx)

                                        TankSketchBMP.SmoothingMode = Drawing.Drawing2D.SmoothingMode.HighSpeed

                                        TankSketchBMP.DrawLines(SketchPen, CurvePointsPx)
                                        SketchPen.Dispose()

                                    End If

                                Else

                                    ' Head baffles get only a light grey fill plus the double
                                    ' outline in their single pass.
                                    Dim ShadowBrush As SolidBrush = New SolidBrush(cHyperLightGray)

                                    TankSketchBMP.SmoothingMode = Drawing.Drawing2D.SmoothingMode.HighSpeed

                                    TankSketchBMP.FillPolygon(ShadowBrush, CurvePointsPx)
                                    ShadowBrush.Dispose()

                                    Dim SketchPen As Pen = New Pen(System.Drawing.Color.Black, 1)

                                    TankSketchBMP.SmoothingMode = Drawing.Drawing2D.SmoothingMode.AntiAlias

                                    TankSketchBMP.DrawLines(SketchPen, CurvePointsPx)

                                    TankSketchBMP.SmoothingMode = Drawing.Drawing2D.SmoothingMode.HighSpeed

                                    TankSketchBMP.DrawLines(SketchPen, CurvePointsPx)
                                    SketchPen.Dispose()

                                End If

                                ' The head polygon spans from the baffle's top edge up to a curve
                                ' parallel to the top head. Its offset follows the same rule as
                                ' the bottom, but is measured against Bt.
                                If BaffleInHead Then

                                    If BaffleWall(counti, DI) < 0.5 * Bt Then
                                        CalculateParallelCurveTopHead(Max(2 / MtoP, Min(BaffleWall(counti, DI), BaffleSpace)), DI, False)
                                    Else
                                        CalculateParallelCurveTopHead(Max(2 / MtoP, Min(Bt - BaffleWall(counti, DI) - BaffleWidth(counti, DI), BaffleSpace)), DI, False)
                                    End If

                                    ' as measured above the value for CurveSubCounter2 measures what is inside the arc while CurveSubcounter measures what is outside the arc
                                    ' as the baffles are <= the draft-tube= with the arc being inside the baffle, the sign of NrSubApprox needs to be reversed to do things at the right location

                                    NrSubApprox = CurveSubCounter2
                                    ' Because BaffleInHead forces CurveSubCounter to 0, the only
                                    ' pass has NrSubApprox 0 here.
                                    NrSubApprox = -NrSubApprox

                                    If CurveSubCounter2 = CurveSubCounter Then NrSubApprox = 0

                                    ParamCurveCounter = 0

                                    ' left starting point is bottom-most left corner of actual baffle
                                    countB = -Bt / 2 + BaffleWall(counti, DI) + BaffleWidth(counti, DI) - NrSubApprox / MtoP
                                    ParamCurveMtoP(ParamCurveCounter) = countB
                                    ParamCurveYPx(ParamCurveCounter) = BottomDepth(DI) + Ts - BTR - NrSubApprox / MtoP
                                    ParamCurveCounter += 1
                                    ' continue horizontally to left wall to outline bottom-most side of baffle
                                    RightX = -Bt / 2 + BaffleWall(counti, DI) + NrSubApprox / MtoP
                                    ParamCurveMtoP(ParamCurveCounter) = RightX
                                    ParamCurveYPx(ParamCurveCounter) = ParamCurveYPx(ParamCurveCounter - 1)
                                    ParamCurveCounter += 1
                                    ' from there, draw a line to the left until encountering the parallel curve.

                                    For CounterParallel = 0 To CurveNrPoints
                                        If ParallelToHeadXY(0, CounterParallel) <= countB And ParallelToHeadXY(0, CounterParallel) >= RightX Then
                                            ParamCurveMtoP(ParamCurveCounter) = ParallelToHeadXY(0, CounterParallel)
                                            ParamCurveYPx(ParamCurveCounter) = ParallelToHeadXY(1, CounterParallel) + NrSubApprox / MtoP
                                            ParamCurveCounter += 1
                                        End If
                                    Next

                                    ' close the curve at top-most left corner of actual baffle

                                    ParamCurveMtoP(ParamCurveCounter) = ParamCurveMtoP(0)
                                    ParamCurveYPx(ParamCurveCounter) = ParamCurveYPx(ParamCurveCounter - 1)

                                    ParamCurveCounter += 1
                                    ParamCurveMtoP(ParamCurveCounter) = ParamCurveMtoP(0)
                                    ParamCurveYPx(ParamCurveCounter) = ParamCurveYPx(0)

                                    ' Same conversion and mirroring as the bottom polygon, using a
                                    ' separate point array.
                                    Dim CurvePointsPx2(ParamCurveCounter) As System.Drawing.Point

                                    ' curve points need to be in pixels NOT in mtop
                                    For Cx = 0 To ParamCurveCounter
                                        xx = StartCount * ParamCurveMtoP(Cx)
                                        yy = ParamCurveYPx(Cx)
                                        ConvertPointFromMtoPx(xx, yy)
                                        CurvePointsPx2(Cx).X = CInt(xx)
                                        CurvePointsPx2(Cx).Y = CInt(yy)
                                    Next

                                    ' draw the parallel curve in the head
                                    Dim ShadowBrush As SolidBrush = New SolidBrush(cHyperLightGray)

                                    TankSketchBMP.SmoothingMode = Drawing.Drawing2D.SmoothingMode.HighSpeed

                                    TankSketchBMP.FillPolygon(ShadowBrush, CurvePointsPx2)
                                    ShadowBrush.Dispose()

                                    Dim SketchPen As Pen = New Pen(System.Drawing.Color.Black, 1)

                                    TankSketchBMP.SmoothingMode = Drawing.Drawing2D.SmoothingMode.AntiAlias

                                    TankSketchBMP.DrawLines(SketchPen, CurvePointsPx2)

                                    TankSketchBMP.SmoothingMode = Drawing.Drawing2D.SmoothingMode.HighSpeed

                                    TankSketchBMP.DrawLines(SketchPen, CurvePointsPx2)
                                    SketchPen.Dispose()

                                End If

                            Next

                        Next

                    End If

                End If
            Next
        End If

        ' Sprite pass: each set can yield two baffles (counti2 0 and 1), but only for styles that
        ' DrawBaffleWithSprite accepts.
        For counti = 0 To 3
            For counti2 = 0 To 1
                If BaffleSet(counti, DI) And BaffleCount(counti, DI) > counti2 And DrawBaffleWithSprite(counti, DI) Then

                    ' Loads the sprite for this style into KM_Buffer.PbBuffer, which is read just
                    ' before drawing.
                    SelectBaffleSprite(counti, DI)

                    ' For a three-level vessel the second diameter is used only when it is conical
                    ' and the first level is wider.
                    If ThreeLevelVessel(DI) Then
                        If VesselT(0, DI) > VesselT(1, DI) Then
                            If Not ConicalVessel(DI) Then
                                cd1 = 0
                            Else
                                cd1 = 1
                            End If
                        Else
                            cd1 = 0
                        End If
                    End If

                    ' An editable width is used only when it is positive; otherwise the default
                    ' width applies.
                    If BaffleEditableWidth(counti, DI) And BaffleWidth(counti, DI) > 0 Then
                        CalculatedBaffleBeam = BaffleWidth(counti, DI)
                    Else
                        CalculatedBaffleBeam = BaffleDefaultWidth(counti, DI)
                    End If

                    ' Manual placement: counti2 0 is the left baffle, 1 the right. A negative
                    ' CalculatedBaffleBeam makes the final rectangle run leftward from countB, and
                    ' DrawImage mirrors the sprite.
                    If Not BaffleAutomaticPositioning(DI) Then
                        If counti2 = 0 Then
                            If BaffleWall(counti, DI) <= 0.5 * VesselBeam Then
                                CalculatedBaffleBeam = -CalculatedBaffleBeam
                                ' Left baffle in the near half: countB is its inner edge, -0.5T +
                                ' wall + width, and the image extends back toward the wall.
                                countB = -0.5 * VesselT(cd1, DI) + BaffleWall(counti, DI) - CalculatedBaffleBeam
                            Else
                                countB = -0.5 * VesselT(cd1, DI) + BaffleWall(counti, DI) - 1 / MtoP
                            End If
                        Else
                            If BaffleWall(counti, DI) <= 0.5 * VesselBeam Then
                                CalculatedBaffleBeam = CalculatedBaffleBeam
                                countB = 0.5 * VesselT(cd1, DI) - BaffleWall(counti, DI) - CalculatedBaffleBeam - 1 / MtoP
                            Else
                                CalculatedBaffleBeam = -CalculatedBaffleBeam
                                countB = 0.5 * VesselT(cd1, DI) - BaffleWall(counti, DI)
                            End If
                        End If
                    Else
                        ' Automatic placement alternates on counter, which includes the flat
                        ' baffles drawn earlier. Even counts go left at Cd, mirrored; odd counts
                        ' go right at Cu. Example (T 1 m, width 0.1): case 0 gives countB -0.38,
                        ' drawn leftward to -0.48, and Cd becomes -0.37.
                        Select Case counter
                            Case 0
                                CalculatedBaffleBeam = -CalculatedBaffleBeam
                                countB = VesselT(cd1, DI) * Cd - CalculatedBaffleBeam
                                Cd = Cd - CalculatedBaffleBeam / VesselT(cd1, DI) + 0.01
                            Case 1
                                countB = VesselT(cd1, DI) * Cu - CalculatedBaffleBeam
                                Cu = Cu - CalculatedBaffleBeam / VesselT(cd1, DI) - 0.01
                            Case 2
                                CalculatedBaffleBeam = -CalculatedBaffleBeam
                                countB = VesselT(cd1, DI) * Cd - CalculatedBaffleBeam
                                Cd = Cd - CalculatedBaffleBeam / VesselT(cd1, DI) + 0.01
                            Case 3
                                countB = VesselT(cd1, DI) * Cu - CalculatedBaffleBeam
                                Cu = Cu - CalculatedBaffleBeam / VesselT(cd1, DI) - 0.01
                            Case 4
                                CalculatedBaffleBeam = -CalculatedBaffleBeam
                                countB = VesselT(cd1, DI) * Cd - CalculatedBaffleBeam
                                Cd = Cd - CalculatedBaffleBeam / VesselT(cd1, DI) + 0.01
                            Case 5
                                countB = VesselT(cd1, DI) * Cu - CalculatedBaffleBeam
                                Cu = Cu - CalculatedBaffleBeam / VesselT(cd1, DI) - 0.01
                            ' From counter 6 on, Cd and Cu no longer advance, so later baffles
                            ' reuse the last positions. A counter above 15 leaves countB from the
                            ' previous baffle.
                            Case 6, 8, 10, 12, 14
                                CalculatedBaffleBeam = -CalculatedBaffleBeam
                                countB = VesselT(cd1, DI) * Cd - CalculatedBaffleBeam
                            Case 7, 9, 11, 13, 15
                                countB = VesselT(cd1, DI) * Cu - CalculatedBaffleBeam
                        End Select
                    End If

                    ' Conical length and width are scaled by (T0+T1)/(2·max). Example: T0 1, T1
                    ' 0.6, StraightSide(1) 1.5 gives min(1.42, 0.96) = 0.96, scale 0.8, BL 0.768.
                    If ConicalVessel(DI) Then
                        BL = Min((StraightSide(1, DI) - 0.05 * (VesselT(0, DI) + VesselT(1, DI))), (0.6 * (VesselT(0, DI) + VesselT(1, DI))))
                        BL = BL * (VesselT(0, DI) + VesselT(1, DI)) / (2 * Max(VesselT(0, DI), VesselT(1, DI)))
                        If VesselT(0, DI) > VesselT(1, DI) Then
                            ' When the upper diameter is larger, the baffle shifts outward by half
                            ' the difference between the beam at its lower end and the chosen
                            ' diameter, on the side of countB.
                            DepthInX = VesselBeamAtHeight(BottomDepth(DI) + StraightSideTotalHeight(DI) - BL, DI)
                            DepthInX = Math.Sign(countB) * Math.Abs(DepthInX - VesselT(cd1, DI)) / 2
                        Else
                            DepthInX = 0
                        End If
                        ' Moves the start by the width lost in scaling (width × 0.2 in the
                        ' example), so the scaled sprite keeps its wall-side edge.
                        StraightSidesHeightParOptimize = CalculatedBaffleBeam * (1 - (VesselT(0, DI) + VesselT(1, DI)) / (2 * Max(VesselT(0, DI), VesselT(1, DI))))
                        countB = countB + StraightSidesHeightParOptimize + DepthInX
                        CalculatedBaffleBeam = CalculatedBaffleBeam * (VesselT(0, DI) + VesselT(1, DI)) / (2 * Max(VesselT(0, DI), VesselT(1, DI)))
                    Else
                        ' Other vessels use the straight side less a tenth of the diameter as the
                        ' length.
                        BL = StraightSide(0, DI) - 0.1 * VesselT(0, DI)
                    End If

                    ' An editable bottom distance overrides the computed length with the total
                    ' straight side minus that distance.
                    If BaffleEditableDistanceToBottomStraightSide(counti, DI) Then
                        BL = StraightSideTotalHeight(DI) - BaffleBottom(counti, DI)
                    End If

                    ' Every sprite hangs from the top of the straight side, placed 3 pixels above
                    ' it on screen.
                    BTopY = BottomDepth(DI) + StraightSideTotalHeight(DI)
                    BTopY = CInt(Ybottom - BTopY * MtoP) - 3

                    ' Width and length are rounded to pixels here. The length is clamped at zero,
                    ' but the width keeps its sign so the mirroring still works.
                    CalculatedBaffleBeam = CInt(CalculatedBaffleBeam * MtoP)
                    countB = CInt(Xcenter + countB * MtoP)
                    BL = Max(0, CInt(BL * MtoP))

                    ' A zero width or zero length draws nothing and does not advance counter.
                    If CalculatedBaffleBeam * BL <> 0 Then
                        MySpriteRectangle = New Rectangle(CInt(countB), CInt(BTopY), CInt(CalculatedBaffleBeam), CInt(BL))

                        MySprite = KM_Buffer.PbBuffer.BackgroundImage

                        TankSketchBMP.DrawImage(MySprite, MySpriteRectangle)

                        counter += 1
                    End If

                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' True for every style except "None" that lacks "Flat", and also for "Flattened" styles. All
    ''' other flat styles are drawn as rectangles or contours instead.
    ''' </summary>
    Function DrawBaffleWithSprite(i As Integer, DI As Integer) As Boolean

        If (Not BaffleStyle(i, DI).Contains("Flat") Or BaffleStyle(i, DI).Contains("Flattened")) And BaffleStyle(i, DI) <> "None" Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Maps the trimmed style name to a sprite and stores it in the buffer picture box for
    ''' DrawBaffles to read. Both capitalisations of D-Style are listed, and any unlisted name gets
    ''' the flat baffle sprite.
    ''' </summary>
    Sub SelectBaffleSprite(i As Integer, DI As Integer)

        Select Case BaffleStyle(i, DI).Trim
            Case "Fin Baffle"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Baffles.PbBaffleFin.BackgroundImage
            Case "H-Style"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Baffles.PbBaffleH.BackgroundImage
            Case "D-Style", "d-Style"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Baffles.PbBaffleD.BackgroundImage
            Case "Finger", "Finger (2)"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Baffles.PbBaffleFinger.BackgroundImage
            Case "Finger (3)"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Baffles.PbBaffleFinger3.BackgroundImage
            Case "Finger (4)"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Baffles.PbBaffleFinger4.BackgroundImage
            Case "Dip Tube", "Round Pipe"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Baffles.PbBaffleRoundPipe.BackgroundImage
            Case "Concave"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Baffles.PbConcave.BackgroundImage
            Case "Flattened Pipe"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Baffles.PbBaffleBeavertail.BackgroundImage
            Case Else
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Baffles.PbBaffleFlat.BackgroundImage
        End Select

    End Sub

#End Region

End Module
