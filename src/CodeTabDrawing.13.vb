' Draws the anchor-family impellers of vessel DI into the side-view sketch held in TankSketchBMP.
' For each of the eight impeller slots that ImpellerAnchorToDraw flags, DrawAnchorImpellers works
' out corner coordinates in vessel units, with x centred on the shaft axis at 0 and y measured as
' clearance height. It then picks an outline from the impeller type, after remapping that type for
' the bottom style and clearances, converts every point with ConvertPointFromMtoPx, and fills and
' strokes the resulting polygons. Curved outlines are read from module-level arrays such as
' ParallelToBottomXY and CurveFromBottomStretchedToMinMax, which are read after each Calculate
' routine, so a curve has to be copied out before the next calculation's result is read from the
' same array. Blade widths outside a shape's accepted range are replaced and written back through
' SetImpellerBladeWidth, so drawing can change stored impeller data.
Partial Module CodeTabDrawing


    ''' <summary>
    ''' Horizontal vessels are skipped entirely. Each shape works in vessel units and converts to
    ''' pixels only point by point, so every polygon follows the scale ConvertPointFromMtoPx
    ''' applies. The brushes and the pen are created once for the whole call and released after the
    ''' impeller loop.
    ''' </summary>
    Public Sub DrawAnchorImpellers(ByVal DI As Integer, ByVal PenVessel As Pen, ByVal WhereTo As Integer, ByVal DrawHelixAnchors As Boolean)
        Dim n As Integer
        Dim ii As Integer
        ' Naming scheme for the working corners: 1 is the left outer edge, 2 the left inner edge,
        ' 3 the right outer edge and 4 the right inner edge. Top is the upper end of an arm and
        ' Bot its lower end. Several shapes below reassign these to their own meaning before
        ' drawing.
        Dim XTop1, XTop2, XTop3, XTop4, YTop1, YTop2, YTop3, YTop4, XBot1, XBot2, XBot3, XBot4, YBot1, YBot2, YBot3, YBot4 As Double
        ' Scratch outline in vessel units, shared by the curved shapes. The curved Anchor path
        ' fills indices 0 to 804, and the curved helical path reaches index 2 × CurveNrPoints + 6,
        ' so both layouts rely on fitting within these 1001 entries.
        Dim XPar(1000) As Double
        Dim YPar(1000) As Double
        Dim iiV As Integer
        Dim Dummy1, Dummy2, BladeWidth, BladeLength, BladeAngle As Double
        ' Only used to derive the cone angle for conical bottoms.
        Dim VesselRadiusEff As Double
        ' This check comes before any brush or pen is created, so the jump to FinishedHere1 also
        ' bypasses the Dispose calls without leaving anything undisposed.
        If AllDataFunctionCalls.HorizontalVessel(DI) = True Then GoTo FinishedHere1
        iiV = 0
        ' Half the beam: a beam of 2.0 gives a radius of 1.0 for the cone-angle calculation below.
        VesselRadiusEff = AllDataFunctionCalls.VesselBeam(DI) / 2
        ' Three-level vessels take the radius from VesselT(1, DI) instead of the beam.
        If AllDataFunctionCalls.ThreeLevelVessel(DI) = True Then VesselRadiusEff = AllDataFunctionCalls.VesselT(1, DI) / 2
        Dim DrawAsHalfEllipseTop As Boolean = False
        ' Filler paints the solid parts of every shape. FillerDark is used only by the helical
        ' anchors, when the stored blade width exceeds 0.1079 × the impeller diameter.
        Dim Filler As Brush = New SolidBrush(cAnchorFill)
        Dim FillerDark As Brush = New SolidBrush(cAnchorFillDark)
        Dim FillerBrush As Brush
        ' FillerBrush paints the open windows inside Frame and Frame-Open outlines. Those openings
        ' appear white in monochrome sketches and in the liquid fill colour when DrawWithColors is
        ' on.
        If DrawWithColors = False Then
            FillerBrush = New SolidBrush(cWhite)
        Else
            FillerBrush = New SolidBrush(cTsLiquidFill)
        End If
        ' One-pixel black pen shared by all impellers. Some cases change its colour or width, but
        ' each of them leaves it black at width 1, so every later slot starts from the same pen.
        Dim DrawingPen As New Pen(System.Drawing.Color.Black, 1)
        ' Both offsets stay 0 for the whole method, so every added XOffset / MtoP, YOffset / MtoP
        ' or YOffset + XOffset term below contributes nothing at present. The coordinate steps
        ' divide them by MtoP, while the mirror steps add them directly to pixel x values.
        Dim XOffset As Double = 0
        Dim YOffset As Double = 0
        ' Eight impeller slots per vessel. Slots not flagged by ImpellerAnchorToDraw jump straight
        ' to the Next.
        For n = 0 To 7 'Check All Impellers
            If ImpellerAnchorToDraw(n, DI) = False Then GoTo CheckNextImpeller1
            ' Both start at the stored blade width. BladeWidth is the horizontal thickness of an
            ' arm and BladeLength the vertical thickness of the bottom part, which differs from it
            ' only on conical bottoms.
            BladeWidth = ImpBladeWidth(n, DI)
            BladeLength = ImpBladeWidth(n, DI)
            If AllDataFunctionCalls.BottomStyle(DI) = "Conical" Then
                ' Worked example: bottom depth 0.5 and radius 1.0 give an angle of about 0.464
                ' rad, whose cosine is about 0.894, so a 0.1 blade becomes about 0.112 tall. A
                ' band of fixed thickness laid along a slope spans more height than its thickness.
                BladeAngle = Math.Atan(AllDataFunctionCalls.BottomDepth(DI) / VesselRadiusEff) 'not horizontal but at an angle
                BladeLength = BladeLength / Math.Cos(BladeAngle)
            End If
            ' Reset for every slot because the decision depends on ImpD, which varies by impeller.
            ' Hemispherical bottoms always use the half-ellipse form. Other styles for which
            ' DrawHeadAsEllipse is true use it only when the head is deeper than the impeller
            ' radius, for example a depth of 0.6 against an ImpD of 1.0.
            DrawAsHalfEllipseTop = False
            If AllDataFunctionCalls.BottomStyle(DI) = "Hemispherical" = True Then DrawAsHalfEllipseTop = True
            If DrawHeadAsEllipse(AllDataFunctionCalls.BottomStyle(DI)) = True And AllDataFunctionCalls.BottomDepth(DI) > 0.5 * ImpD(n, DI) Then DrawAsHalfEllipseTop = True
            ' Recomputes the head curves for this flag before the parallel-curve routines below
            ' run with the same flag.
            CalculateBottomTopHeadCurves(DI, DrawAsHalfEllipseTop)
            'determine coordinates to be drawn
            XTop1 = -ImpD(n, DI) / 2 + (XOffset / MtoP) 'starting x
            XTop2 = XTop1 + BladeWidth 'continuation x
            XTop3 = ImpD(n, DI) / 2 + (YOffset / MtoP)
            XTop4 = XTop3 - BladeWidth
            YTop1 = ImpHighestClearance(n, DI)
            YTop2 = YTop1
            YTop3 = YTop1
            YTop4 = YTop1
            XBot1 = XTop1
            XBot2 = XTop2
            XBot3 = XTop3
            XBot4 = XTop4
            ' Outer bottom corner height: a curve parallel to the vessel bottom at the lowest
            ' clearance is built across a span widened by 1 / MtoP on each side, so XBot1 lies
            ' inside it rather than on its end. The curve is then sampled at XBot1, and the right
            ' corner reuses that value because the outline is symmetric about x = 0.
            CalculateParallelCurveBottomStretchedFromX0toX1(ImpLowestClearance(n, DI), XTop1 - 1 / MtoP, XTop3 + 1 / MtoP, DI, DrawAsHalfEllipseTop)
            YBot1 = BottomParallelCurveYatX(XBot1, DI)
            YBot3 = YBot1
            ' Inner bottom corner height: the same construction one BladeLength higher, spanning
            ' only the inner edges, sampled at XBot2 and reused for XBot4.
            CalculateParallelCurveBottomStretchedFromX0toX1(ImpLowestClearance(n, DI) + BladeLength, XBot2 - 1 / MtoP, XBot4 + 1 / MtoP, DI, DrawAsHalfEllipseTop)
            YBot2 = BottomParallelCurveYatX(XBot2, DI)
            YBot4 = YBot2
            ' ATD is a local copy, so the remapping below changes only what is drawn here and
            ' never the stored type. Paddles on flat or angled bottoms become plain rectangles.
            Dim ATD As String = ImpellerTypeAD(n, DI)
            If ATD = "Paddle" And AllDataFunctionCalls.BottomStyle(DI) = "Flat" = True Then ATD = "Paddle-Straight"
            If ATD = "Paddle" And AllDataFunctionCalls.BottomStyle(DI).Contains("Angled") = True Then ATD = "Paddle-Straight"
            ' When the anchor's lowest point is above the head depth, the bottom is angled, or
            ' there is no head depth, the anchor does not meet a curved bottom. Curved anchors are
            ' then redrawn with straight sides, and the top-bar variants as an open frame.
            ' Example: depth 0.3 with lowest clearance 0.4 turns Anchor into Anchor-Straight.
            ' Types outside the anchor family pass through unchanged.
            If ImpLowestClearance(n, DI) > AllDataFunctionCalls.BottomDepth(DI) Or AllDataFunctionCalls.BottomStyle(DI).Contains("Angled") = True Or AllDataFunctionCalls.BottomDepth(DI) <= 0 Then
                ' Anchor, Anchor-Scrapers and MAC Anchor all map to Anchor-Straight, not to
                ' Anchor-Straight-Scrapers. Only the two TopBar names reach the
                ' ChangeToHorizontalFrame label, and they reach it only through the GoTo, because
                ' both branches here jump.
                If ATD <> "Anchor" = True AndAlso ATD <> "Anchor-Scrapers" = True AndAlso ATD <> "MAC Anchor" = True Then
                    If ATD = "Anchor-TopBar" = True OrElse ATD = "Anchor-TopBar-Scrapers" = True Then GoTo ChangeToHorizontalFrame
                    GoTo ChooseContinue1
                Else
                    ATD = "Anchor-Straight"
                    GoTo ChooseContinue1
                End If
ChangeToHorizontalFrame:
                ATD = "Frame-Open"
            End If
ChooseContinue1:
            ' There is no Case Else: any type name not listed draws nothing for that slot.
            Select Case ATD
                Case "Anchor", "Anchor-Scrapers", "Anchor-TopBar", "Anchor-TopBar-Scrapers", "MAC Anchor" 'curve parallel to bottom
                    ' Non-conical bottoms get a true curved outline built from two parallel
                    ' curves. Conical bottoms use the straight V outline in the Else branch, built
                    ' from the default corners computed above.
                    If AllDataFunctionCalls.BottomStyle(DI) <> "Conical" Then
                        ' The inner edge of the anchor is read from ParallelToBottomXY. Index 0
                        ' and index CurveNrPoints are its two ends; they become the inner bottom
                        ' corners and pull the inner top x values with them.
                        CalculateParallelCurveToAnchorInside(n, DI)
                        XBot2 = ParallelToBottomXY(0, 0)
                        YBot2 = ParallelToBottomXY(1, 0)
                        XBot4 = ParallelToBottomXY(0, CurveNrPoints)
                        YBot4 = ParallelToBottomXY(1, CurveNrPoints)
                        XTop2 = XBot2
                        XTop4 = XBot4
                        ' The arm tops are raised to at least the higher of the two inner curve
                        ' ends, so an arm never ends below where its curve finishes.
                        YTop1 = System.Math.Max(System.Math.Max(AllDataFunctionCalls.ImpHighestClearance(n, DI), YBot2), YBot4)
                        YTop2 = YTop1
                        YTop3 = YTop1
                        YTop4 = YTop1
                        iiV = 0
                        ' The inner curve's interior points 1 to 399 are copied out now, because
                        ' the outer curve is read next from the same ParallelToBottomXY array.
                        For ii = 1 To 399
                            XPar(iiV) = ParallelToBottomXY(0, ii)
                            YPar(iiV) = ParallelToBottomXY(1, ii)
                            iiV = iiV + 1
                        Next ii
                        ' Outer edge of the anchor. Its ends become the outer bottom corners and
                        ' the outer top x values.
                        CalculateParallelCurveToAnchorBottom(n, DI)
                        XBot1 = ParallelToBottomXY(0, 0)
                        YBot1 = ParallelToBottomXY(1, 0)
                        XBot3 = ParallelToBottomXY(0, CurveNrPoints)
                        YBot3 = ParallelToBottomXY(1, CurveNrPoints)
                        XTop1 = XBot1
                        XTop3 = XBot3
                        ' Outline order after the inner curve: right inner top, right outer top,
                        ' right outer bottom, the outer curve walked backwards, left outer bottom,
                        ' left outer top and left inner top. The closing point returns to the
                        ' first inner curve point. That makes 399 + 3 + 399 + 3 = 804 points, with
                        ' the closing point at index 804.
                        XPar(iiV) = XTop4
                        YPar(iiV) = YTop4
                        iiV = iiV + 1
                        XPar(iiV) = XTop3
                        YPar(iiV) = YTop3
                        iiV = iiV + 1
                        XPar(iiV) = XBot3
                        YPar(iiV) = YBot3
                        iiV = iiV + 1
                        For ii = 399 To 1 Step -1
                            XPar(iiV) = ParallelToBottomXY(0, ii)
                            YPar(iiV) = ParallelToBottomXY(1, ii)
                            iiV = iiV + 1
                        Next ii
                        XPar(iiV) = XBot1
                        YPar(iiV) = YBot1
                        iiV = iiV + 1
                        XPar(iiV) = XTop1
                        YPar(iiV) = YTop1
                        iiV = iiV + 1
                        XPar(iiV) = XTop2
                        YPar(iiV) = YTop2
                        iiV = iiV + 1
                        'Complete Polygon
                        XPar(iiV) = XPar(0)
                        YPar(iiV) = YPar(0)
                        'next convert to pixels and fill polygon
                        Dim ptsV(iiV) As Point
                        ' ptsV has iiV + 1 entries, so the closing point is included.
                        ' ConvertPointFromMtoPx hands its result back through Dummy1 and Dummy2,
                        ' which is why the vessel values are copied into them first and XPar keeps
                        ' vessel units. The assignment to a Point then rounds to whole pixels.
                        For ii = 0 To iiV
                            Dummy1 = XPar(ii)
                            Dummy2 = YPar(ii)
                            ConvertPointFromMtoPx(Dummy1, Dummy2)
                            ptsV(ii).X = Dummy1
                            ptsV(ii).Y = Dummy2
                        Next ii
                        ' The outline is stroked twice: once anti-aliased, then again without
                        ' smoothing over the same points. This also leaves the mode at HighSpeed
                        ' for the drawing calls that follow.
                        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                        TankSketchBMP.FillPolygon(Filler, ptsV)
                        TankSketchBMP.DrawLines(DrawingPen, ptsV)
                        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                        TankSketchBMP.DrawLines(DrawingPen, ptsV)
                    Else
                        ' Conical bottom: an 11-point V. It runs down the left outer edge to the
                        ' outer apex at (0, lowest clearance), up the right outer edge, across the
                        ' right arm top, down the right inner edge to the inner apex one
                        ' BladeLength higher, and back up the left inner edge to the start.
                        Dim ptsV(10) As Point
                        ii = 0
                        Dummy1 = XTop1 : Dummy2 = YTop1
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsV(ii).X = Dummy1
                        ptsV(ii).Y = Dummy2

                        ii = 1
                        Dummy1 = XBot1 : Dummy2 = YBot1
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsV(ii).X = Dummy1
                        ptsV(ii).Y = Dummy2

                        ii = 2
                        Dummy1 = 0 : Dummy2 = ImpLowestClearance(n, DI)
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsV(ii).X = Dummy1
                        ptsV(ii).Y = Dummy2

                        ii = 3
                        Dummy1 = XBot3 : Dummy2 = YBot3
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsV(ii).X = Dummy1
                        ptsV(ii).Y = Dummy2

                        ii = 4
                        Dummy1 = XTop3 : Dummy2 = YTop3
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsV(ii).X = Dummy1
                        ptsV(ii).Y = Dummy2

                        ii = 5
                        Dummy1 = XTop4 : Dummy2 = YTop4
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsV(ii).X = Dummy1
                        ptsV(ii).Y = Dummy2

                        ii = 6
                        Dummy1 = XBot4 : Dummy2 = YBot4
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsV(ii).X = Dummy1
                        ptsV(ii).Y = Dummy2

                        ii = 7
                        Dummy1 = 0 : Dummy2 = ImpLowestClearance(n, DI) + BladeLength
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsV(ii).X = Dummy1
                        ptsV(ii).Y = Dummy2

                        ii = 8
                        Dummy1 = XBot2 : Dummy2 = YBot2
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsV(ii).X = Dummy1
                        ptsV(ii).Y = Dummy2

                        ii = 9
                        Dummy1 = XTop2 : Dummy2 = YTop2
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsV(ii).X = Dummy1
                        ptsV(ii).Y = Dummy2

                        ii = 10
                        Dummy1 = XTop1 : Dummy2 = YTop1
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsV(ii).X = Dummy1
                        ptsV(ii).Y = Dummy2

                        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                        TankSketchBMP.FillPolygon(Filler, ptsV)
                        TankSketchBMP.DrawLines(DrawingPen, ptsV)
                        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                        TankSketchBMP.DrawLines(DrawingPen, ptsV)
                    End If
                    ' Checks the stored type rather than ATD. TopBar names already remapped to
                    ' Frame-Open go to that case and never reach this one. The bar is a band
                    ' BladeWidth deep hanging below YTop1 across the full outer width.
                    If InStr(ImpellerTypeAD(n, DI), "TopBar") > 0 Then
                        Dim ptsT(4) As Point
                        ii = 0
                        Dummy1 = XTop1 : Dummy2 = YTop1
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsT(ii).X = Dummy1
                        ptsT(ii).Y = Dummy2

                        ii = 1
                        Dummy1 = XTop3 : Dummy2 = YTop3
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsT(ii).X = Dummy1
                        ptsT(ii).Y = Dummy2

                        ii = 2
                        Dummy1 = XTop3 : Dummy2 = YTop1 - BladeWidth
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsT(ii).X = Dummy1
                        ptsT(ii).Y = Dummy2

                        ii = 3
                        Dummy1 = XTop1 : Dummy2 = YTop1 - BladeWidth
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsT(ii).X = Dummy1
                        ptsT(ii).Y = Dummy2

                        ii = 4
                        Dummy1 = XTop1 : Dummy2 = YTop1
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsT(ii).X = Dummy1
                        ptsT(ii).Y = Dummy2

                        ' Only the left, top and right edges of the band are stroked. Its lower
                        ' edge is drawn afterwards only between the inner arm edges, so the band
                        ' merges with the arms' outlines.
                        TankSketchBMP.FillPolygon(Filler, ptsT)
                        TankSketchBMP.DrawLine(DrawingPen, ptsT(3), ptsT(0))
                        TankSketchBMP.DrawLine(DrawingPen, ptsT(0), ptsT(1))
                        TankSketchBMP.DrawLine(DrawingPen, ptsT(1), ptsT(2))

                        ' Reuses the first two entries of ptsT for that lower edge, from XTop2 to
                        ' XTop4 at YTop1 - BladeWidth.
                        ii = 0
                        Dummy1 = XTop2 : Dummy2 = YTop1 - BladeWidth
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsT(ii).X = Dummy1
                        ptsT(ii).Y = Dummy2

                        ii = 1
                        Dummy1 = XTop4 : Dummy2 = YTop1 - BladeWidth
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsT(ii).X = Dummy1
                        ptsT(ii).Y = Dummy2

                        TankSketchBMP.DrawLine(DrawingPen, ptsT(0), ptsT(1))
                    End If
                Case "Anchor-Straight", "Anchor-Straight-Scrapers" 'straight sides
                    ' A zero or negative width falls back to 10 % of the diameter and is saved
                    ' back to the impeller data, so the default persists after drawing.
                    If BladeWidth <= 0 Then
                        BladeWidth = 0.1 * ImpD(n, DI)
                        SetImpellerBladeWidth(n, DI, BladeWidth)
                    End If
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                    Dim ptsV(8) As Point
                    ' Coordinates are rebuilt from ImpD and the clearances, ignoring the
                    ' bottom-following values computed before the Select.
                    XTop1 = -ImpD(n, DI) / 2
                    YTop1 = ImpHighestClearance(n, DI)
                    XTop3 = ImpD(n, DI) / 2
                    YTop3 = YTop1
                    XBot1 = XTop1
                    YBot1 = ImpLowestClearance(n, DI)
                    XBot3 = XTop3
                    YBot3 = YBot1

                    ' U outline in nine points: outer left top, both outer bottom corners and
                    ' outer right top, then the inner edge one BladeWidth in, with the inner floor
                    ' one BladeWidth above the lowest clearance. Example: ImpD 1.0, width 0.1 and
                    ' clearances 0.2 to 1.2 give outer x of ±0.5, inner x of ±0.4 and an inner
                    ' floor at 0.3.
                    ii = 0
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 1
                    Dummy1 = XBot1 : Dummy2 = YBot1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 2
                    Dummy1 = XBot3 : Dummy2 = YBot3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 3
                    Dummy1 = XTop3 : Dummy2 = YTop3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 4
                    Dummy1 = XTop3 - BladeWidth : Dummy2 = YTop3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 5
                    Dummy1 = XTop3 - BladeWidth : Dummy2 = YBot3 + BladeWidth
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 6
                    Dummy1 = XTop1 + BladeWidth : Dummy2 = YBot1 + BladeWidth
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 7
                    Dummy1 = XTop1 + BladeWidth : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 8
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    TankSketchBMP.FillPolygon(Filler, ptsV)
                    ' Sets the shared pen colour for the rest of the call as well.
                    DrawingPen.Color = cBlack
                    TankSketchBMP.DrawLines(DrawingPen, ptsV)

                Case "Paddle" 'curved to depth of beam
                    ' The paddle tops, and on non-angled bottoms also its bottom corners, are
                    ' raised to at least the lowest clearance plus the head depth scaled by ImpD /
                    ' VesselDrawBeamBottom. Example: depth 0.4, ImpD 1.0 and VesselDrawBeamBottom
                    ' 2.0 put that level 0.2 above the lowest clearance.
                    YTop3 = System.Math.Max(YTop3, AllDataFunctionCalls.ImpLowestClearance(n, DI) + AllDataFunctionCalls.BottomDepth(DI) * ImpD(n, DI) / VesselDrawBeamBottom(DI))
                    YTop1 = System.Math.Max(YTop1, AllDataFunctionCalls.ImpLowestClearance(n, DI) + AllDataFunctionCalls.BottomDepth(DI) * ImpD(n, DI) / VesselDrawBeamBottom(DI))
                    iiV = 0
                    XPar(iiV) = XTop3 : YPar(iiV) = YTop3
                    iiV = iiV + 1
                    If AllDataFunctionCalls.BottomStyle(DI).Contains("Angled") = False Then
                        YBot3 = System.Math.Max(YBot3, AllDataFunctionCalls.ImpLowestClearance(n, DI) + AllDataFunctionCalls.BottomDepth(DI) * ImpD(n, DI) / VesselDrawBeamBottom(DI))
                        YBot1 = System.Math.Max(YBot1, AllDataFunctionCalls.ImpLowestClearance(n, DI) + AllDataFunctionCalls.BottomDepth(DI) * ImpD(n, DI) / VesselDrawBeamBottom(DI))
                    End If
                    ' Builds CurveFromBottomStretchedToMinMax over the paddle span, widened by 1 /
                    ' MtoP on each side, with y limits of the lowest clearance and that scaled
                    ' level.
                    CalculateCurveFromBottomStretchedToMinMax(XTop1 - 1 / MtoP, XTop3 + 1 / MtoP, AllDataFunctionCalls.ImpLowestClearance(n, DI), _
                                            AllDataFunctionCalls.ImpLowestClearance(n, DI) + AllDataFunctionCalls.BottomDepth(DI) * ImpD(n, DI) / VesselDrawBeamBottom(DI), DI, False)
                    ' The curve is walked from its last index down to 0, keeping only points
                    ' strictly between the two bottom-corner x values. The polygon therefore runs
                    ' Top3, curve, Top1, and closes back to Top3 along a straight top edge.
                    For ii = CurveNrPoints To 0 Step -1
                        If CurveFromBottomStretchedToMinMax(0, ii) < XBot3 And CurveFromBottomStretchedToMinMax(0, ii) > XBot1 Then
                            XPar(iiV) = CurveFromBottomStretchedToMinMax(0, ii)
                            YPar(iiV) = CurveFromBottomStretchedToMinMax(1, ii)
                            iiV = iiV + 1
                        End If
                    Next ii
                    XPar(iiV) = XTop1 : YPar(iiV) = YTop1
                    iiV = iiV + 1
                    'Complete Polygon
                    XPar(iiV) = XPar(0)
                    YPar(iiV) = YPar(0)
                    'next convert to pixels and fill polygon
                    Dim ptsV(iiV) As Point
                    ' Same conversion as for the anchor outline. ptsV holds the closing point at
                    ' index iiV.
                    For ii = 0 To iiV
                        Dummy1 = XPar(ii)
                        Dummy2 = YPar(ii)
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsV(ii).X = Dummy1
                        ptsV(ii).Y = Dummy2
                    Next ii
                    ' The fill always uses the curved polygon. On conical bottoms the stroke
                    ' instead follows a six-point V through the bottom corners and the apex at (0,
                    ' lowest clearance), so the visible edge matches the cone while the fill stays
                    ' curved.
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    TankSketchBMP.FillPolygon(Filler, ptsV)
                    If AllDataFunctionCalls.BottomStyle(DI) <> "Conical" Then
                        TankSketchBMP.DrawLines(DrawingPen, ptsV)
                        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                        TankSketchBMP.DrawLines(DrawingPen, ptsV)
                    Else 'conical
                        Dim ptsVc(5) As Point
                        ii = 0
                        Dummy1 = XTop1 : Dummy2 = YTop1
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsVc(ii).X = Dummy1
                        ptsVc(ii).Y = Dummy2

                        ii = 1
                        Dummy1 = XBot1 : Dummy2 = YBot1
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsVc(ii).X = Dummy1
                        ptsVc(ii).Y = Dummy2

                        ii = 2
                        Dummy1 = 0 : Dummy2 = ImpLowestClearance(n, DI)
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsVc(ii).X = Dummy1
                        ptsVc(ii).Y = Dummy2

                        ii = 3
                        Dummy1 = XBot3 : Dummy2 = YBot3
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsVc(ii).X = Dummy1
                        ptsVc(ii).Y = Dummy2

                        ii = 4
                        Dummy1 = XTop3 : Dummy2 = YTop3
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsVc(ii).X = Dummy1
                        ptsVc(ii).Y = Dummy2

                        ii = 5
                        Dummy1 = XTop1 : Dummy2 = YTop1
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsVc(ii).X = Dummy1
                        ptsVc(ii).Y = Dummy2

                        ' This first stroke is anti-aliased, because the mode set before the fill
                        ' is still active.
                        TankSketchBMP.DrawLines(DrawingPen, ptsVc)
                        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                        TankSketchBMP.DrawLines(DrawingPen, ptsVc)
                    End If
                Case "Frame"
                    ' Frame: an outer rectangle in the anchor fill, with two windows painted over
                    ' it in FillerBrush. This leaves a border of BladeWidth at the sides, top and
                    ' bottom, plus a crossbar of BladeWidth at mid-height.
                    If BladeWidth <= 0 Then
                        BladeWidth = 0.1 * ImpD(n, DI)
                        SetImpellerBladeWidth(n, DI, BladeWidth)
                    End If
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                    Dim ptsV(4) As Point
                    XTop1 = -ImpD(n, DI) / 2 + XOffset / MtoP
                    YTop1 = ImpHighestClearance(n, DI)
                    XTop3 = ImpD(n, DI) / 2 + YOffset / MtoP
                    YTop3 = YTop1
                    XBot1 = XTop1
                    YBot1 = ImpLowestClearance(n, DI)
                    XBot3 = XTop3
                    YBot3 = YBot1

                    ii = 0
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 1
                    Dummy1 = XBot1 : Dummy2 = YBot1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 2
                    Dummy1 = XBot3 : Dummy2 = YBot3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 3
                    Dummy1 = XTop3 : Dummy2 = YTop3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 4
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    TankSketchBMP.FillPolygon(Filler, ptsV)
                    TankSketchBMP.DrawLines(DrawingPen, ptsV)

                    ' Upper window: from one BladeWidth below the top down to half a BladeWidth
                    ' above the midpoint of the clearances. Example: clearances 0.2 and 1.2 with
                    ' width 0.1 give y from 1.1 down to 0.75.
                    XTop1 = -ImpD(n, DI) / 2 + XOffset / MtoP + BladeWidth
                    YTop1 = ImpHighestClearance(n, DI) - BladeWidth
                    XTop3 = ImpD(n, DI) / 2 + YOffset / MtoP - BladeWidth
                    YTop3 = YTop1
                    XBot1 = XTop1
                    YBot1 = 0.5 * (ImpLowestClearance(n, DI) + ImpHighestClearance(n, DI) + BladeWidth)
                    XBot3 = XTop3
                    YBot3 = YBot1

                    ' ptsV is overwritten for each of the three polygons, so each one is drawn
                    ' before the next is built.
                    ii = 0
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 1
                    Dummy1 = XBot1 : Dummy2 = YBot1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 2
                    Dummy1 = XBot3 : Dummy2 = YBot3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 3
                    Dummy1 = XTop3 : Dummy2 = YTop3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 4
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    TankSketchBMP.FillPolygon(FillerBrush, ptsV)
                    TankSketchBMP.DrawLines(DrawingPen, ptsV)

                    ' Lower window: from half a BladeWidth below the midpoint down to one
                    ' BladeWidth above the lowest clearance. With the same numbers, y runs from
                    ' 0.65 to 0.3, leaving a crossbar from 0.65 to 0.75.
                    XTop1 = -ImpD(n, DI) / 2 + XOffset / MtoP + BladeWidth
                    YTop1 = 0.5 * (ImpLowestClearance(n, DI) + ImpHighestClearance(n, DI) - BladeWidth)
                    XTop3 = ImpD(n, DI) / 2 + YOffset / MtoP - BladeWidth
                    YTop3 = YTop1
                    XBot1 = XTop1
                    YBot1 = ImpLowestClearance(n, DI) + BladeWidth
                    XBot3 = XTop3
                    YBot3 = YBot1

                    ii = 0
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 1
                    Dummy1 = XBot1 : Dummy2 = YBot1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 2
                    Dummy1 = XBot3 : Dummy2 = YBot3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 3
                    Dummy1 = XTop3 : Dummy2 = YTop3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 4
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    TankSketchBMP.FillPolygon(FillerBrush, ptsV)
                    TankSketchBMP.DrawLines(DrawingPen, ptsV)
                Case "Frame-Open", "Open Frame"
                    ' Frame-Open is also where TopBar anchors land when they clear the bottom. It
                    ' draws the outer rectangle and one FillerBrush window inset by BladeWidth on
                    ' every side.
                    If BladeWidth <= 0 Then
                        BladeWidth = 0.1 * ImpD(n, DI)
                        SetImpellerBladeWidth(n, DI, BladeWidth)
                    End If
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                    Dim ptsV(4) As Point
                    XTop1 = -ImpD(n, DI) / 2 + XOffset / MtoP
                    YTop1 = ImpHighestClearance(n, DI)
                    XTop3 = ImpD(n, DI) / 2 + YOffset / MtoP
                    YTop3 = YTop1
                    XBot1 = XTop1
                    YBot1 = ImpLowestClearance(n, DI)
                    XBot3 = XTop3
                    YBot3 = YBot1

                    ii = 0
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 1
                    Dummy1 = XBot1 : Dummy2 = YBot1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 2
                    Dummy1 = XBot3 : Dummy2 = YBot3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 3
                    Dummy1 = XTop3 : Dummy2 = YTop3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 4
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    TankSketchBMP.FillPolygon(Filler, ptsV)
                    TankSketchBMP.DrawLines(DrawingPen, ptsV)

                    XTop1 = -ImpD(n, DI) / 2 + XOffset / MtoP + BladeWidth
                    YTop1 = ImpHighestClearance(n, DI) - BladeWidth
                    XTop3 = ImpD(n, DI) / 2 + YOffset / MtoP - BladeWidth
                    YTop3 = YTop1
                    XBot1 = XTop1
                    YBot1 = ImpLowestClearance(n, DI) + BladeWidth
                    XBot3 = XTop3
                    YBot3 = YBot1

                    ii = 0
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 1
                    Dummy1 = XBot1 : Dummy2 = YBot1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 2
                    Dummy1 = XBot3 : Dummy2 = YBot3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 3
                    Dummy1 = XTop3 : Dummy2 = YTop3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 4
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    TankSketchBMP.FillPolygon(FillerBrush, ptsV)
                    TankSketchBMP.DrawLines(DrawingPen, ptsV)
                ' Plain filled rectangle spanning the full diameter between the two clearances.
                ' The stored blade width is neither checked nor changed.
                Case "Paddle-Straight"
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                    Dim ptsV(4) As Point
                    XTop1 = -ImpD(n, DI) / 2 + XOffset / MtoP
                    YTop1 = ImpHighestClearance(n, DI)
                    XTop3 = ImpD(n, DI) / 2 + YOffset / MtoP
                    YTop3 = YTop1
                    XBot1 = XTop1
                    YBot1 = ImpLowestClearance(n, DI)
                    XBot3 = XTop3
                    YBot3 = YBot1

                    ii = 0
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 1
                    Dummy1 = XBot1 : Dummy2 = YBot1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 2
                    Dummy1 = XBot3 : Dummy2 = YBot3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 3
                    Dummy1 = XTop3 : Dummy2 = YTop3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 4
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    TankSketchBMP.FillPolygon(Filler, ptsV)
                    TankSketchBMP.DrawLines(DrawingPen, ptsV)
                ' Gate: the left half is built as one 25-point outline and then mirrored. The
                ' default width here is 8 % of the diameter.
                Case "Gate"
                    If BladeWidth <= 0 Then
                        BladeWidth = 0.08 * ImpD(n, DI)
                        SetImpellerBladeWidth(n, DI, BladeWidth)
                    End If
                    ' Posts repeat every ImpD / 6, so each gap is that pitch minus one post.
                    ' GapHeight is how far each gap reaches from the top or bottom edge, leaving a
                    ' crossbar exactly BladeWidth thick at mid-height. Example: ImpD 1.2 gives
                    ' width 0.096, gap 0.104 and posts starting at -0.6, -0.4 and -0.2. Clearances
                    ' 0.2 and 1.2 then give GapHeight 0.452 and a crossbar from 0.652 to 0.748.
                    Dim GapWidth As Double = ImpD(n, DI) / 6 - BladeWidth
                    Dim GapHeight As Double = (Math.Abs(ImpHighestClearance(n, DI) - ImpLowestClearance(n, DI)) - BladeWidth) / 2
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                    Dim ptsV(24) As Point
                    XTop1 = -ImpD(n, DI) / 2 + XOffset / MtoP
                    YTop1 = ImpHighestClearance(n, DI)
                    XBot1 = XTop1
                    YBot1 = ImpLowestClearance(n, DI)

                    ' Index 24 is the closing point and index 0 copies it, so the polygon starts
                    ' and ends on the same pixel.
                    ii = 24
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 0
                    ptsV(ii).X = ptsV(24).X
                    ptsV(ii).Y = ptsV(24).Y

                    ' Top edge, points 1 to 11: across each post top, down GapHeight into the gap,
                    ' across it and back up. After the third post, the crossbar's top edge runs on
                    ' to the axis at x = 0.
                    ii = 1
                    Dummy1 = XTop1 + BladeWidth : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 2
                    Dummy1 = XTop1 + BladeWidth : Dummy2 = YTop1 - GapHeight
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 3
                    Dummy1 = XTop1 + BladeWidth + GapWidth : Dummy2 = YTop1 - GapHeight
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 4
                    Dummy1 = XTop1 + BladeWidth + GapWidth : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 5
                    Dummy1 = XTop1 + BladeWidth + GapWidth + BladeWidth : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 6
                    Dummy1 = XTop1 + BladeWidth + GapWidth + BladeWidth : Dummy2 = YTop1 - GapHeight
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 7
                    Dummy1 = XTop1 + BladeWidth + GapWidth + BladeWidth + GapWidth : Dummy2 = YTop1 - GapHeight
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 8
                    Dummy1 = XTop1 + BladeWidth + GapWidth + BladeWidth + GapWidth : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 9
                    Dummy1 = XTop1 + BladeWidth + GapWidth + BladeWidth + GapWidth + BladeWidth : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 10
                    Dummy1 = XTop1 + BladeWidth + GapWidth + BladeWidth + GapWidth + BladeWidth : Dummy2 = YTop1 - GapHeight
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 11
                    Dummy1 = 0 : Dummy2 = YTop1 - GapHeight
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ' The bottom edge reuses the same formulas: YTop1 now holds the lowest
                    ' clearance and GapHeight is negated, so YTop1 - GapHeight steps upward into
                    ' the gaps. Points are stored from index 23 down to 12, so the outline
                    ' continues from the axis back along the bottom to the left edge.
                    YTop1 = ImpLowestClearance(n, DI)

                    GapHeight = -GapHeight

                    ii = 23
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 22
                    Dummy1 = XTop1 + BladeWidth : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 21
                    Dummy1 = XTop1 + BladeWidth : Dummy2 = YTop1 - GapHeight
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 20
                    Dummy1 = XTop1 + BladeWidth + GapWidth : Dummy2 = YTop1 - GapHeight
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 19
                    Dummy1 = XTop1 + BladeWidth + GapWidth : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 18
                    Dummy1 = XTop1 + BladeWidth + GapWidth + BladeWidth : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 17
                    Dummy1 = XTop1 + BladeWidth + GapWidth + BladeWidth : Dummy2 = YTop1 - GapHeight
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 16
                    Dummy1 = XTop1 + BladeWidth + GapWidth + BladeWidth + GapWidth : Dummy2 = YTop1 - GapHeight
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 15
                    Dummy1 = XTop1 + BladeWidth + GapWidth + BladeWidth + GapWidth : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 14
                    Dummy1 = XTop1 + BladeWidth + GapWidth + BladeWidth + GapWidth + BladeWidth : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 13
                    Dummy1 = XTop1 + BladeWidth + GapWidth + BladeWidth + GapWidth + BladeWidth : Dummy2 = YTop1 - GapHeight
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 12
                    Dummy1 = 0 : Dummy2 = YTop1 - GapHeight
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    TankSketchBMP.FillPolygon(Filler, ptsV)
                    TankSketchBMP.DrawLines(DrawingPen, ptsV)
                    'do reverse part of gate
                    'reflect all points on center line
                    Dummy1 = 0 : Dummy2 = 0
                    ' Converting (0, 0) yields the pixel position of the shaft axis; only its x is
                    ' used.
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ' Mirrors every point about the axis as 2 × axis - X, so the right half is
                    ' drawn from the same array after the left half.
                    For ii = 0 To 24
                        ptsV(ii).X = 2 * CInt(Dummy1) - ptsV(ii).X + YOffset + XOffset
                    Next
                    TankSketchBMP.FillPolygon(Filler, ptsV)
                    TankSketchBMP.DrawLines(DrawingPen, ptsV)
                ' Horizontal-Blade: ImpCount flat bars across the full diameter, evenly spaced
                ' between the clearances.
                Case "Horizontal-Blade"
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                    Dim ptsV(4) As Point
                    Dim BladeSpacing As Double = 0

                    BladeWidth = ImpBladeWidth(n, DI)
                    ' Widths below 2.5 % or above 30 % of the diameter are replaced by 10 % and
                    ' saved back.
                    If BladeWidth < 0.025 * ImpD(n, DI) Or BladeWidth > 0.3 * ImpD(n, DI) Then
                        BladeWidth = 0.1 * ImpD(n, DI)
                        SetImpellerBladeWidth(n, DI, BladeWidth)
                    End If
                    ' With one blade the spacing stays 0, and the single bar sits at the lowest
                    ' clearance. Example: clearances 0.2 and 1.0 with three blades give a spacing
                    ' of 0.4 and bar bottoms at 0.2, 0.6 and 1.0, each bar extending one
                    ' BladeWidth upward. A count of 0 draws nothing.
                    If ImpCount(n, DI) > 1 Then BladeSpacing = (ImpHighestClearance(n, DI) - ImpLowestClearance(n, DI)) / (ImpCount(n, DI) - 1)

                    For BladeNr As Integer = 1 To ImpCount(n, DI) 'draw as many as there are
                        XTop1 = -ImpD(n, DI) / 2 + XOffset / MtoP
                        YTop1 = ImpLowestClearance(n, DI) + BladeSpacing * (BladeNr - 1) + BladeWidth
                        XTop3 = ImpD(n, DI) / 2 + YOffset / MtoP
                        YTop3 = YTop1
                        XBot1 = XTop1
                        YBot1 = ImpLowestClearance(n, DI) + BladeSpacing * (BladeNr - 1)
                        XBot3 = XTop3
                        YBot3 = YBot1

                        ii = 0
                        Dummy1 = XTop1 : Dummy2 = YTop1
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsV(ii).X = Dummy1
                        ptsV(ii).Y = Dummy2

                        ii = 1
                        Dummy1 = XTop3 : Dummy2 = YTop3
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsV(ii).X = Dummy1
                        ptsV(ii).Y = Dummy2

                        ii = 2
                        Dummy1 = XBot3 : Dummy2 = YBot3
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsV(ii).X = Dummy1
                        ptsV(ii).Y = Dummy2

                        ii = 3
                        Dummy1 = XBot1 : Dummy2 = YBot1
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsV(ii).X = Dummy1
                        ptsV(ii).Y = Dummy2

                        ii = 4
                        Dummy1 = XTop1 : Dummy2 = YTop1
                        ConvertPointFromMtoPx(Dummy1, Dummy2)
                        ptsV(ii).X = Dummy1
                        ptsV(ii).Y = Dummy2

                        TankSketchBMP.FillPolygon(Filler, ptsV)
                        TankSketchBMP.DrawLines(DrawingPen, ptsV)
                    Next
                ' Vertical-Blades: a single bar one BladeWidth wide at the left edge, spanning
                ' both clearances, then mirrored to the right edge. The accepted width range here
                ' is 2.5 % to 20 % of the diameter.
                Case "Vertical-Blades"
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                    Dim ptsV(4) As Point
                    BladeWidth = ImpBladeWidth(n, DI) 'preserve blade width
                    If BladeWidth < 0.025 * ImpD(n, DI) Or BladeWidth > 0.2 * ImpD(n, DI) Then
                        BladeWidth = 0.1 * ImpD(n, DI)
                        SetImpellerBladeWidth(n, DI, BladeWidth)
                    End If
                    XTop1 = -ImpD(n, DI) / 2 + XOffset / MtoP
                    YTop1 = ImpHighestClearance(n, DI)
                    XTop3 = XTop1 + BladeWidth
                    YTop3 = YTop1
                    XBot1 = XTop1
                    YBot1 = ImpLowestClearance(n, DI)
                    XBot3 = XTop3
                    YBot3 = YBot1

                    ii = 0
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 1
                    Dummy1 = XTop3 : Dummy2 = YTop3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 2
                    Dummy1 = XBot3 : Dummy2 = YBot3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 3
                    Dummy1 = XBot1 : Dummy2 = YBot1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 4
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    TankSketchBMP.FillPolygon(Filler, ptsV)
                    TankSketchBMP.DrawLines(DrawingPen, ptsV)
                    'reflect all points on center line
                    Dummy1 = 0 : Dummy2 = 0
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    For ii = 0 To 4
                        ptsV(ii).X = 2 * CInt(Dummy1) - ptsV(ii).X + YOffset + XOffset
                    Next
                    TankSketchBMP.FillPolygon(Filler, ptsV)
                    TankSketchBMP.DrawLines(DrawingPen, ptsV)
                ' Inward-angled blades start at the outer edge at the lowest clearance and slant
                ' inward as they rise. ImpBladeAngle is in degrees and is converted to radians.
                Case "Vertical-Inward-Angle", "Vertical-In-Angle" 'one side higher
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    Dim ptsV(5) As Point
                    BladeAngle = ImpBladeAngle(n, DI)
                    BladeAngle = Math.PI * BladeAngle / 180
                    ' Horizontal run of the slanted blade: its height divided by tan(angle).
                    ' Example: 60° with clearances 0.2 to 1.2 gives a run of about 0.577.
                    Dim DistanceBeam = (ImpHighestClearance(n, DI) - ImpLowestClearance(n, DI)) / Math.Tan(BladeAngle)
                    BladeWidth = ImpBladeWidth(n, DI) 'preserve blade width
                    If BladeWidth < 0.025 * ImpD(n, DI) Or BladeWidth > 0.2 * ImpD(n, DI) Then
                        BladeWidth = 0.1 * ImpD(n, DI)
                        SetImpellerBladeWidth(n, DI, BladeWidth)
                    End If
                    ' The width is measured across the slanted blade, so its horizontal extent is
                    ' width / sin(angle). Example: 0.1 at 60° gives about 0.115; with ImpD 1.0 the
                    ' top corners then land at x of about 0.077 and 0.193.
                    BladeWidth = BladeWidth / Math.Sin(BladeAngle)
                    XBot1 = -ImpD(n, DI) / 2 + XOffset / MtoP
                    YBot1 = ImpLowestClearance(n, DI)
                    XBot3 = XBot1 + BladeWidth
                    YBot3 = YBot1
                    XTop1 = XBot1 + DistanceBeam
                    YTop1 = ImpHighestClearance(n, DI)
                    XTop3 = XTop1 + BladeWidth
                    YTop3 = YTop1
                    Dim CorrectEndCorners As Boolean = False
                    ' A top corner that would pass the far edge at +ImpD / 2 is pulled back to
                    ' that edge and lowered along the blade slope by the overshoot × tan(angle).
                    ' Example: at 30° the run is 1.732, so XTop1 would be 1.232; the overshoot of
                    ' 0.732 lowers that corner by about 0.423.
                    If XTop1 > ImpD(n, DI) / 2 Then
                        DistanceBeam = XTop1 - ImpD(n, DI) / 2
                        XTop1 = ImpD(n, DI) / 2
                        YTop1 = YTop1 - DistanceBeam * Math.Tan(BladeAngle)
                    End If
                    If XTop3 > ImpD(n, DI) / 2 Then
                        DistanceBeam = XTop3 - ImpD(n, DI) / 2
                        XTop3 = ImpD(n, DI) / 2
                        YTop3 = YTop3 - DistanceBeam * Math.Tan(BladeAngle)
                        CorrectEndCorners = True
                    End If
                    ' XTop2 is an extra vertex on the top edge. Without clipping it is the
                    ' midpoint and changes nothing. When the right corner was clipped, it takes
                    ' the larger x and the larger y of the two corners, giving the outline a
                    ' corner where the blade meets the edge.
                    If CorrectEndCorners = False Then
                        XTop2 = (XTop1 + XTop3) / 2
                        YTop2 = (YTop1 + YTop3) / 2
                    Else
                        XTop2 = System.Math.Max(XTop1, XTop3) 'center
                        YTop2 = System.Math.Max(YTop1, YTop3) 'center
                    End If

                    ' Six-point outline: the top edge with its extra vertex, down the right side
                    ' of the blade, along the bottom and back to the start. It is then mirrored
                    ' about the axis like the other blade shapes.
                    ii = 0
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 1
                    Dummy1 = XTop2 : Dummy2 = YTop2
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 2
                    Dummy1 = XTop3 : Dummy2 = YTop3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 3
                    Dummy1 = XBot3 : Dummy2 = YBot3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 4
                    Dummy1 = XBot1 : Dummy2 = YBot1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 5
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    TankSketchBMP.FillPolygon(Filler, ptsV)
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    TankSketchBMP.DrawLines(DrawingPen, ptsV)
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                    'reflect all points on center line
                    Dummy1 = 0 : Dummy2 = 0
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    For ii = 0 To 5
                        ptsV(ii).X = 2 * CInt(Dummy1) - ptsV(ii).X + YOffset + XOffset
                    Next
                    TankSketchBMP.FillPolygon(Filler, ptsV)
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    TankSketchBMP.DrawLines(DrawingPen, ptsV)
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                ' Mirror image in height of the inward case. The blade starts at the outer edge at
                ' the highest clearance and slants inward as it descends, so clipping raises the
                ' clipped corner instead of lowering it, and the extra vertex takes the smaller y.
                Case "Vertical-Outward-Angle", "Vertical-Out-Angle"
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    Dim ptsV(5) As Point
                    BladeAngle = ImpBladeAngle(n, DI)
                    BladeAngle = Math.PI * BladeAngle / 180
                    Dim DistanceBeam = (ImpHighestClearance(n, DI) - ImpLowestClearance(n, DI)) / Math.Tan(BladeAngle)
                    BladeWidth = ImpBladeWidth(n, DI) 'preserve blade width
                    If BladeWidth < 0.025 * ImpD(n, DI) Or BladeWidth > 0.2 * ImpD(n, DI) Then
                        BladeWidth = 0.1 * ImpD(n, DI)
                        SetImpellerBladeWidth(n, DI, BladeWidth)
                    End If
                    BladeWidth = BladeWidth / Math.Sin(BladeAngle)
                    XBot1 = -ImpD(n, DI) / 2 + XOffset / MtoP
                    YBot1 = ImpHighestClearance(n, DI)
                    XBot3 = XBot1 + BladeWidth
                    YBot3 = YBot1
                    XTop1 = XBot1 + DistanceBeam
                    YTop1 = ImpLowestClearance(n, DI)
                    XTop3 = XTop1 + BladeWidth
                    YTop3 = YTop1
                    Dim CorrectEndCorners As Boolean = False
                    If XTop1 > ImpD(n, DI) / 2 Then
                        DistanceBeam = XTop1 - ImpD(n, DI) / 2
                        XTop1 = ImpD(n, DI) / 2
                        YTop1 = YTop1 + DistanceBeam * Math.Tan(BladeAngle)
                    End If
                    If XTop3 > ImpD(n, DI) / 2 Then
                        DistanceBeam = XTop3 - ImpD(n, DI) / 2
                        XTop3 = ImpD(n, DI) / 2
                        YTop3 = YTop3 + DistanceBeam * Math.Tan(BladeAngle)
                        CorrectEndCorners = True
                    End If
                    If CorrectEndCorners = False Then
                        XTop2 = (XTop1 + XTop3) / 2
                        YTop2 = (YTop1 + YTop3) / 2
                    Else
                        XTop2 = System.Math.Max(XTop1, XTop3) 'center
                        YTop2 = System.Math.Min(YTop1, YTop3) 'center
                    End If

                    ii = 0
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 1
                    Dummy1 = XTop2 : Dummy2 = YTop2
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 2
                    Dummy1 = XTop3 : Dummy2 = YTop3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 3
                    Dummy1 = XBot3 : Dummy2 = YBot3
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 4
                    Dummy1 = XBot1 : Dummy2 = YBot1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    ii = 5
                    Dummy1 = XTop1 : Dummy2 = YTop1
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    ptsV(ii).X = Dummy1
                    ptsV(ii).Y = Dummy2

                    TankSketchBMP.FillPolygon(Filler, ptsV)
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    TankSketchBMP.DrawLines(DrawingPen, ptsV)
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                    'reflect all points on center line
                    Dummy1 = 0 : Dummy2 = 0
                    ConvertPointFromMtoPx(Dummy1, Dummy2)
                    For ii = 0 To 5
                        ptsV(ii).X = 2 * CInt(Dummy1) - ptsV(ii).X + YOffset + XOffset
                    Next
                    TankSketchBMP.FillPolygon(Filler, ptsV)
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    TankSketchBMP.DrawLines(DrawingPen, ptsV)
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                ' Helical anchors are drawn only when DrawHelixAnchors is set; otherwise the slot
                ' is skipped.
                Case "Helical-Anchor", "Helical-Anchor-Scrapers"
                    If DrawHelixAnchors = False Then
                        GoTo ChooseEndContinue1
                    End If
                    Dim DI_helix As Double

                    DI_helix = ImpD(n, DI)
                    ' The width comes from HelixSpriteWD as a fraction of the diameter, less 3 /
                    ' MtoP.
                    BladeWidth = (HelixSpriteWD(n, DI)) * DI_helix - 3 / MtoP
                    ' The bottom-part thickness is capped by ClosestDistanceToBottom at the
                    ' default inner corner (XBot2, YBot1). It is then passed through
                    ' InterpolateLinear with the ratio of head depth to VesselDrawBeamBottom and
                    ' the pairs 0.5 with 95 % and 0 with 60 % of that length.
                    BladeLength = System.Math.Min(BladeWidth, ClosestDistanceToBottom(XBot2, YBot1, DI))
                    BladeLength = InterpolateLinear(AllDataFunctionCalls.BottomDepth(DI) / VesselDrawBeamBottom(DI), 0.5, 0.95 * BladeLength,
                                                    0, 0.6 * BladeLength) '5/8/2024

                    YBot1 = System.Math.Max(AllDataFunctionCalls.ImpLowestClearance(n, DI), AllDataFunctionCalls.BottomDepth(DI)) 'highest clearance for 2nd layer of blades
                    YBot3 = YBot1 'highest clearance for 2nd layer of blades

                    'draw head as straight trapezoid
                    Dim DrawNewZoneWall As Boolean = False

                    ' The straight trapezoid is used for heads shallower than 10 % of
                    ' VesselDrawBeamBottom, for angled or flat bottoms, and when the bottom part
                    ' would reach 90 % of the head depth or more.
                    If AllDataFunctionCalls.BottomDepth(DI) < 0.1 * VesselDrawBeamBottom(DI) Then DrawNewZoneWall = True
                    If AllDataFunctionCalls.BottomStyle(DI).Contains("Angled") = True Then DrawNewZoneWall = True
                    If AllDataFunctionCalls.BottomStyle(DI).Contains("Flat") = True Then DrawNewZoneWall = True
                    If AllDataFunctionCalls.ImpLowestClearance(n, DI) + BladeLength >= 0.9 * AllDataFunctionCalls.BottomDepth(DI) Then DrawNewZoneWall = True

                    If DrawNewZoneWall = True Then
                        ' Trapezoid: the base is inset by 1 / MtoP from each edge at the larger of
                        ' the lowest clearance and the head depth. The top is narrowed by
                        ' BladeWidth on each side and raised by 0.7 × BladeWidth. With a single
                        ' blade, the left corners move to x = 0 so only the right half is drawn.
                        XBot1 = (-ImpD(n, DI) / 2) + 1 / MtoP
                        YBot1 = System.Math.Max(AllDataFunctionCalls.ImpLowestClearance(n, DI), AllDataFunctionCalls.BottomDepth(DI))
                        XBot3 = -XBot1
                        YBot3 = YBot1
                        XTop1 = XBot1 + BladeWidth
                        YTop1 = YBot1 + 0.7 * BladeWidth
                        XTop3 = -XTop1
                        YTop3 = YTop1
                        If ImpNrBlades(n, DI) = 1 Then XTop1 = 0 : XBot1 = 0
                        XPar(0) = XTop1 : YPar(0) = YTop1
                        XPar(1) = XTop3 : YPar(1) = YTop3
                        XPar(2) = XBot3 : YPar(2) = YBot3
                        XPar(3) = XBot1 : YPar(3) = YBot1
                        XPar(4) = XPar(0) : YPar(4) = YPar(0)

                        Dim ptsT(4) As Point
                        For ii = 0 To 4
                            Dummy1 = XPar(ii)
                            Dummy2 = YPar(ii)
                            ConvertPointFromMtoPx(Dummy1, Dummy2)
                            ptsT(ii).X = Dummy1
                            ptsT(ii).Y = Dummy2
                        Next ii
                        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                        ' Blades whose stored width is over 0.1079 × ImpD use the dark fill.
                        If ImpBladeWidth(n, DI) > 0.1079 * ImpD(n, DI) Then
                            TankSketchBMP.FillPolygon(FillerDark, ptsT)
                        Else
                            TankSketchBMP.FillPolygon(Filler, ptsT)
                        End If
                        DrawingPen.Color = cBlack
                        DrawingPen.Width = 1
                        TankSketchBMP.DrawLines(DrawingPen, ptsT)
                        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                        TankSketchBMP.DrawLines(DrawingPen, ptsT)
                    Else
                        ' Curved head on non-conical bottoms: a base strip from each outer edge
                        ' inward by BladeWidth less 2 / MtoP, an upper curve between the inner
                        ' ends, and a lower curve over the full diameter.
                        If AllDataFunctionCalls.BottomStyle(DI) <> "Conical" Then
                            XBot1 = (-ImpD(n, DI) / 2) + 1 / MtoP
                            YBot1 = System.Math.Max(AllDataFunctionCalls.ImpLowestClearance(n, DI), AllDataFunctionCalls.BottomDepth(DI))
                            XBot3 = -XBot1
                            YBot3 = YBot1
                            XBot2 = XBot1 + BladeWidth - 2 / MtoP
                            YBot2 = YBot1
                            XBot4 = -XBot2
                            YBot4 = YBot1
                            ' Recomputes the head curves without the half-ellipse form, replacing
                            ' those prepared at the start of this slot, before both curve
                            ' calculations below.
                            CalculateBottomTopHeadCurves(DI, False)

                            ' BladeLength is recomputed from BladeWidth alone, without the
                            ' ClosestDistanceToBottom cap applied above.
                            BladeLength = BladeWidth
                            BladeLength = InterpolateLinear(AllDataFunctionCalls.BottomDepth(DI) / VesselDrawBeamBottom(DI), 0.5, 0.95 * BladeLength,
                                                    0, 0.6 * BladeLength) '5/8/2024

                            ' Upper curve over the inner span, with y limits of the lowest
                            ' clearance plus BladeLength and 4 / MtoP above the base. It is copied
                            ' into XPar right away, before the lower curve is calculated and read
                            ' from the same array.
                            CalculateCurveFromBottomStretchedToMinMax(XBot2, XBot4, AllDataFunctionCalls.ImpLowestClearance(n, DI) + BladeLength, YBot2 + 4 / MtoP, DI, False)
                            ' Outline order: left base, left inner base, upper curve, right inner
                            ' base, right base, lower curve walked backwards, then the closing
                            ' point, which lands at index 2 × CurveNrPoints + 6.
                            iiV = 0
                            XPar(iiV) = XBot1 : YPar(iiV) = YBot1
                            iiV = iiV + 1
                            XPar(iiV) = XBot2 : YPar(iiV) = YBot2
                            iiV = iiV + 1
                            For ii = 0 To CurveNrPoints
                                XPar(iiV) = CurveFromBottomStretchedToMinMax(0, ii)
                                YPar(iiV) = CurveFromBottomStretchedToMinMax(1, ii)
                                iiV = iiV + 1
                            Next ii
                            XPar(iiV) = XBot4 : YPar(iiV) = YBot4
                            iiV = iiV + 1
                            XPar(iiV) = XBot3 : YPar(iiV) = YBot3
                            iiV = iiV + 1
                            CalculateCurveFromBottomStretchedToMinMax(-ImpD(n, DI) / 2, ImpD(n, DI) / 2, AllDataFunctionCalls.ImpLowestClearance(n, DI),
                                                                      System.Math.Max(AllDataFunctionCalls.ImpLowestClearance(n, DI), AllDataFunctionCalls.BottomDepth(DI)), DI, False)
                            For ii = CurveNrPoints To 0 Step -1
                                XPar(iiV) = CurveFromBottomStretchedToMinMax(0, ii)
                                YPar(iiV) = CurveFromBottomStretchedToMinMax(1, ii)
                                iiV = iiV + 1
                            Next ii
                            XPar(iiV) = XPar(0) : YPar(iiV) = YPar(0)

                            Dim ptsB(iiV) As Point
                            ' Each point is lifted by 1 / MtoP before conversion. For a single
                            ' blade, every negative x is clamped to 0, collapsing the left half
                            ' onto the axis.
                            For ii = 0 To iiV
                                Dummy1 = XPar(ii)
                                Dummy2 = YPar(ii) + 1 / MtoP
                                If Dummy1 < 0 And ImpNrBlades(n, DI) = 1 Then Dummy1 = 0
                                ConvertPointFromMtoPx(Dummy1, Dummy2)
                                ptsB(ii).X = Dummy1
                                ptsB(ii).Y = Dummy2
                            Next ii
                            TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                            If ImpBladeWidth(n, DI) > 0.1079 * ImpD(n, DI) Then
                                TankSketchBMP.FillPolygon(FillerDark, ptsB)
                            Else
                                TankSketchBMP.FillPolygon(Filler, ptsB)
                            End If
                            ' Anti-aliased stroke in very dark grey, then an aliased black stroke
                            ' over it. The pen ends black at width 1 for later slots.
                            DrawingPen.Color = cVeryDarkGray
                            DrawingPen.Width = 1
                            TankSketchBMP.DrawLines(DrawingPen, ptsB)
                            TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                            DrawingPen.Color = cBlack
                            DrawingPen.Width = 1
                            TankSketchBMP.DrawLines(DrawingPen, ptsB)
                        Else
                            ' Conical bottom: a chevron through the base corners and inner points
                            ' one BladeWidth in. Its inner apex sits 2 / MtoP above the
                            ' bottom-part top and its outer apex 1 / MtoP below the lowest
                            ' clearance, and every point is lifted 1 / MtoP when converted.
                            XTop1 = (-ImpD(n, DI) / 2) + 1 / MtoP
                            YTop1 = System.Math.Max(AllDataFunctionCalls.ImpLowestClearance(n, DI), AllDataFunctionCalls.BottomDepth(DI))
                            XTop3 = -XTop1
                            YTop3 = YTop1
                            ii = 0
                            XPar(ii) = XTop1 : YPar(ii) = YTop1
                            ii = ii + 1
                            XPar(ii) = XTop1 + BladeWidth : YPar(ii) = YTop1
                            ii = ii + 1
                            XPar(ii) = 0 : YPar(ii) = AllDataFunctionCalls.ImpLowestClearance(n, DI) + BladeLength + 2 / MtoP
                            ii = ii + 1
                            XPar(ii) = XTop3 - BladeWidth : YPar(ii) = YTop3
                            ii = ii + 1
                            XPar(ii) = XTop3 : YPar(ii) = YTop3

                            ii = ii + 1
                            XPar(ii) = 0 : YPar(ii) = AllDataFunctionCalls.ImpLowestClearance(n, DI) - 1 / MtoP
                            ii = ii + 1
                            XPar(ii) = XPar(0) : YPar(ii) = YPar(0)

                            Dim ptsB(6) As Point
                            For ii = 0 To 6
                                Dummy1 = XPar(ii)
                                Dummy2 = YPar(ii) + 1 / MtoP
                                If Dummy1 < 0 And ImpNrBlades(n, DI) = 1 Then Dummy1 = 0
                                ConvertPointFromMtoPx(Dummy1, Dummy2)
                                ptsB(ii).X = Dummy1
                                ptsB(ii).Y = Dummy2
                            Next ii
                            TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                            If ImpBladeWidth(n, DI) > 0.1079 * ImpD(n, DI) Then
                                TankSketchBMP.FillPolygon(FillerDark, ptsB)
                            Else
                                TankSketchBMP.FillPolygon(Filler, ptsB)
                            End If
                            DrawingPen.Color = cVeryDarkGray
                            DrawingPen.Width = 1
                            TankSketchBMP.DrawLines(DrawingPen, ptsB)
                            TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                            DrawingPen.Color = cBlack
                            DrawingPen.Width = 1
                            TankSketchBMP.DrawLines(DrawingPen, ptsB)
                        End If

                    End If 'draw as trapezoid
            End Select
' Both labels fall straight through to Next n, so a skipped helical anchor and an unflagged slot
' behave alike.
ChooseEndContinue1:
CheckNextImpeller1:
        Next n 'next impeller
        ' Released once after all slots. This is reached only when the vessel is not horizontal,
        ' which is the only case where these objects were created.
        Filler.Dispose()
        FillerDark.Dispose()
        FillerBrush.Dispose()
        DrawingPen.Dispose()
FinishedHere1:
    End Sub

End Module
