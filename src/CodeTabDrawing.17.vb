' Paints the liquid inside a tank sketch and draws shaded lines on it, working in meters that
' Xcenter, Ybottom and MtoP map to pixels (x to the right of the axis, y upward from the bottom).
' The fill routines read TankSketchBMPmemory pixel by pixel. Dark pixels (green below 100) mark
' the vessel outline, and only near-white pixels (green above 247) are recolored, so the outline
' must already be drawn before any fill. DrawColoredLiquid passes control to
' DrawColoredLiquidSurfaceVortex when a surface vortex is to be shown; that routine first draws
' the vortex curve and then fills around it. Lines go through the LineInM overloads, which plot on
' TankSketchBMP only when WhereTo is 0, and DrawBottomAnchor builds its shaded arm from many short
' LineInM segments.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Font
Imports System.Drawing.Drawing2D
Partial Module CodeTabDrawing

    'Scaling factor





    ' Tank sketch color scheme:

    Public Sub DrawColoredLiquid(ByVal DI As Integer, ByVal WhereTo As Integer)
        If DrawWithColors = False Then Exit Sub
        ' Ji is the pixel row of the liquid surface, counted downward from Ybottom, with the level
        ' capped at the vessel height. Example: Ybottom 500, MtoP 100 and a level of 2 m in a 3 m
        ' vessel give Ji = 300.
        Dim Ji As Integer = Ybottom - MtoP * Math.Min(VesselHeight(DI), LevelOperating(DI))
        ' Hi is the first row filled; by default it is the row just below the surface, 301 in the
        ' example.
        Dim Hi As Integer = Ji + 1
        Dim ji1, ji2 As Integer
        Dim LiquidColor As Color = cTsLiquidFill
        Dim jj, ii As Integer
        Dim SkipFill As Boolean = False
        ' These are the same four conditions that DrawColoredLiquidSurfaceVortex checks on entry.
        ' If the two sets differed, that routine could return without filling anything and no
        ' liquid would be painted.
        If VortexCalcOkAD(DI) And VortexDepthAD(DI) >= 0.001 And DI <> 2 And AppMain.TsDrawSurfaceVortex.Checked Then
            DrawColoredLiquidSurfaceVortex(DI, WhereTo)
            Exit Sub
        End If
        ' Gassing that raises the level moves the start row up. With a gassed level of 2.2 m, Hi
        ' becomes 280, and rows 280 to 299, which lie above Ji, get the gas-liquid color in the
        ' loop below.
        If GasDispersion(DI) And GassedOperatingLevel(DI) > LevelOperating(DI) Then
            Hi = Ybottom - MtoP * Math.Min(VesselHeight(DI), GassedOperatingLevel(DI)) ' presentation weirdness due to axial imp mix and gas
        End If
        ' HighSpeed turns off anti-aliasing for anything drawn afterwards through TankSketchBMP.
        TankSketchBMP.SmoothingMode = SmoothingMode.HighSpeed

        ' For yield-stress fluids a fixed color is chosen and SkipFill is set. SkipFill does not
        ' stop the fill; it only keeps the per-row gas/liquid switch below from replacing that
        ' color. The checks run in order and the last match wins: a cavern of 50% with
        ' AllData(2050) at 0 ends as cHyperLightGray, even though the stagnant check also matched.
        If ViscosityModel(0, DI) = "Yield Stress" And YieldStress(0, DI) <> 0 Then
            If AllData(1328, DI) = "NA" Then
                LiquidColor = cWhite
                SkipFill = True
            End If
            ' The stagnant color is used when the cavern is at most 98% or no impeller is
            ' submerged, except for a horizontal shaft.
            If (CavernVolumePct(DI) <= 98 Or
                    ImpCountSubmergedTotal(DI) <= 0) AndAlso CalcShaftSize.HasHorizontalShaft(DI) = False Then
                LiquidColor = cTsStagnantLiquid
                SkipFill = True
            End If
            If ConvertDbl(AllData(2050, DI)) <= 0 And
         CavernVolumePct(DI) > 0 And CavernVolumePct(DI) <= 98 Then
                LiquidColor = cHyperLightGray
                SkipFill = True
            End If
        End If

        ' Rows are scanned from the start row down to three rows above Ybottom.
        For jj = Hi To Ybottom - 3
            ji1 = 0
            ' The first dark pixel from the left is taken as the left wall. Columns 0 and Width-1
            ' are never examined.
            For ii = 1 To TankSketchBMPmemory.Width - 2
                If TankSketchBMPmemory.GetPixel(ii, jj).G < 100 Then
                    ji1 = ii
                    Exit For
                End If
            Next
            ji2 = 0
            For ii = TankSketchBMPmemory.Width - 2 To 1 Step -1
                If TankSketchBMPmemory.GetPixel(ii, jj).G < 100 Then
                    ji2 = ii
                    Exit For
                End If
            Next
            ' A row with no dark pixel leaves ji1 = 0, and a row with a single dark pixel gives
            ' ji2 = ji1; both are skipped. With walls at columns 40 and 360, columns 40 to 360 are
            ' candidates.
            If ji1 > 0 And ji2 > ji1 Then
                If Not SkipFill Then
                    If jj < Ji Then ' saddle filling between gas and liquid
                        LiquidColor = cTsGasLiquidFill
                    Else
                        LiquidColor = cTsLiquidFill
                    End If
                End If

                For ii = ji1 To ji2
                    ' Only near-white pixels change, so the outline and any internals already
                    ' drawn in darker colors keep their color.
                    If TankSketchBMPmemory.GetPixel(ii, jj).G > 247 Then
                        TankSketchBMPmemory.SetPixel(ii, jj, LiquidColor)
                    End If
                Next
            End If
        Next
    End Sub

    Public Sub DrawColoredLiquidSurfaceVortex(ByVal DI As Integer, ByVal WhereTo As Integer)
        If DrawWithColors = False Then Exit Sub
        ' The same guard as in DrawColoredLiquid is repeated, so a direct call with no vortex to
        ' show does nothing.
        If VortexCalcOkAD(DI) = False Or VortexDepthAD(DI) < 0.001 Or DI = 2 Then
            Exit Sub
        End If
        If AppMain.TsDrawSurfaceVortex.Checked = False Then Exit Sub

        TankSketchBMP.SmoothingMode = SmoothingMode.HighSpeed


        Dim DriveOC As Double = DriveOffCenter(0, DI)
        Dim VortexWidth As Double = Math.Max(0.9 * ShaftDiameter(0, DI), 0.2 * VortexDepthAD(DI)) * (1.0 - DriveOC / VesselT(0, DI))
        Dim VortexRatio As Double = VortexDepthAD(DI) / VesselT(0, DI)
        VortexWidth = InterpolateLinearLimited(VortexRatio, 0.00, 0, 0.5, 0.5 * VortexWidth)
        Dim VortexDepth As Double = VortexDepthAD(DI)
        Dim Vortex1Y As Integer, Vortex2Y As Integer
        Dim ji1, ji2 As Integer
        Dim LiquidColor As Color = cTsLiquidFill
        Dim jj, ii As Integer

        ' DrawSurfaceVortex draws the vortex with PenLiquid. The loops below treat Vortex1Y to
        ' Vortex2Y as the rows the vortex spans and find its pixels by the exact R and G of
        ' cTsVortexShape. Without the earlier HighSpeed mode, blended edge pixels could fail that
        ' exact match.
        Call DrawSurfaceVortex(DI, PenLiquid, WhereTo, Vortex1Y, Vortex2Y)

        ' Left pass: fills from the left wall rightward to the first vortex pixel. The funnel
        ' interior between the two vortex branches is never reached.
        For jj = Vortex1Y To Vortex2Y
            ji1 = 0 : ji2 = 0
            'look for wall
            For ii = 1 To TankSketchBMPmemory.Width - 2
                If TankSketchBMPmemory.GetPixel(ii, jj).G < 100 Then
                    ji1 = ii
                    Exit For
                End If
            Next
            'look for vortex
            For ii = ji1 + 1 To TankSketchBMPmemory.Width - 2
                ' Only R and G are compared; blue is ignored.
                If TankSketchBMPmemory.GetPixel(ii, jj).G = cTsVortexShape.G And TankSketchBMPmemory.GetPixel(ii, jj).R = cTsVortexShape.R Then
                    ji2 = ii
                    Exit For
                End If
            Next

            'draw left side fill
            If ji1 > 0 And ji2 > ji1 Then
                For ii = ji1 To ji2
                    If TankSketchBMPmemory.GetPixel(ii, jj).G > 247 Then
                        TankSketchBMPmemory.SetPixel(ii, jj, LiquidColor)
                    End If
                Next
            End If
        Next

        ' The right pass mirrors the left one. If no right wall is found, ji2 stays 0, the search
        ' loop from -1 down to 1 never runs, and the row is skipped.
        For jj = Vortex1Y To Vortex2Y
            ji1 = 0 : ji2 = 0
            'look for wall
            For ii = TankSketchBMPmemory.Width - 2 To 1 Step -1
                If TankSketchBMPmemory.GetPixel(ii, jj).G < 100 Then
                    ji2 = ii
                    Exit For
                End If
            Next
            'look for vortex
            For ii = ji2 - 1 To 1 Step -1
                If TankSketchBMPmemory.GetPixel(ii, jj).G = cTsVortexShape.G And TankSketchBMPmemory.GetPixel(ii, jj).R = cTsVortexShape.R Then
                    ji1 = ii
                    Exit For
                End If
            Next
            'draw right side fill
            If ji1 > 0 And ji2 > ji1 Then
                For ii = ji1 To ji2
                    If TankSketchBMPmemory.GetPixel(ii, jj).G > 247 Then
                        TankSketchBMPmemory.SetPixel(ii, jj, LiquidColor)
                    End If
                Next
            End If
        Next


        ' Below the vortex tip the fill runs wall to wall, as in DrawColoredLiquid. Row Vortex2Y
        ' is covered here too, so that row is filled across its full width. This routine always
        ' uses cTsLiquidFill, with no gas or yield-stress colors.
        For jj = Vortex2Y To Ybottom - 3
            ji1 = 0 : ji2 = 0
            'look for wall
            For ii = 1 To TankSketchBMPmemory.Width - 2
                If TankSketchBMPmemory.GetPixel(ii, jj).G < 100 Then
                    ji1 = ii
                    Exit For
                End If
            Next
            'look for wall
            For ii = TankSketchBMPmemory.Width - 2 To 1 Step -1
                If TankSketchBMPmemory.GetPixel(ii, jj).G < 100 Then
                    ji2 = ii
                    Exit For
                End If
            Next

            'draw fill
            If ji1 > 0 And ji2 > ji1 Then
                For ii = ji1 To ji2
                    If TankSketchBMPmemory.GetPixel(ii, jj).G > 247 Then
                        TankSketchBMPmemory.SetPixel(ii, jj, LiquidColor)
                    End If
                Next
            End If
        Next
    End Sub


    ''' <summary>
    ''' Out-of-range indexes are clamped rather than rejected: 0 or less gives black, and 6 or more
    ''' gives the lightest gray. The offset LineInM repeats this same ladder inline.
    ''' </summary>
    Public Function ShadedPenColor(ByVal kk As Integer) As Color
        ' k is 1 to 6, gray level
        Select Case kk
            Case Is <= 0
                Return cBlack ' RGB(0, 0, 0)
            Case 1
                Return cDarkGray ' RGB(64, 64, 64)
            Case 2
                Return cGray ' RGB(128, 128, 128)
            Case 3
                Return cLightGray ' RGB(192, 192, 192)
            Case 4
                Return cVeryLightGray ' RGB(224, 224, 224)
            Case 5
                Return cSuperLightGray 'RGB(238, 238, 238)
            Case Else
                Return cHyperLightGray 'RGB(248, 248, 248)
        End Select
    End Function


    ''' <summary>
    ''' Draws the anchor's bottom arm so that it follows the vessel bottom contour, lifted by the
    ''' impeller clearance and clipped to the impeller radius. The arm is drawn as overlapping thick
    ''' segments shaded gray by their distance from the axis.
    ''' </summary>
    Public Sub DrawBottomAnchor(ByVal ImpNr As Integer, ByVal ImpClear As Double, ByVal AncWidth As Double, ByVal DI As Integer)
        Dim ii, mi As Integer
        Dim ShapeBottom As String = UCase(ImpDrawingAbbreviation(ImpNr, DI))
        TankSketchBMP.SmoothingMode = SmoothingMode.AntiAlias

        ' All lengths are in meters. w is the arm width and r is the impeller diameter, so r/2 is
        ' the clipping radius.
        Dim w, r, x1, x2, y1, y2, xc, Ang, Alfa, Beta As Double
        Dim TheButtomPenDark As New Pen(cTsOutline, 1) ' w = 1
        w = AncWidth
        r = ImpD(ImpNr, DI)
        xc = Bm / 2 - (w / 2)
        Alfa = BottomDepth(DI) - w / 2
        ' The pen width converts w to pixels; a 0.05 m arm at MtoP 100 gives a 5-pixel stroke.
        TheButtomPenDark.Width = (w * MtoP)  ' thick line 


        Select Case BottomShortName(DI)
            Case "Dish"
                xc = Bm / 2 - (w / 2)
                Alfa = BottomDepth(DI) - w / 2
                ' Beta is the radius of a circle centered on the axis that passes through the
                ' lowest point and the rim point (xc, Alfa). Example: xc = 1 and Alfa = 0.25 give
                ' (1 + 0.0625) / 0.5 = 2.125. If Alfa is 0, every y is 0 and x becomes NaN, so no
                ' segment passes the radius test and nothing is drawn.
                Beta = (xc * xc + Alfa * Alfa) / (2 * Alfa)
                TheButtomPenDark.Width = (w * MtoP)  ' thick line 

                For ii = 0 To 399
                    y1 = (ii * Alfa) / 400
                    ' From x² + (y − Beta)² = Beta², the half-width at height y is sqrt(2·Beta·y −
                    ' y²).
                    x1 = (2 * Beta * y1 - y1 * y1) ^ 0.5
                    ' Each segment reaches ten steps ahead, so consecutive segments overlap.
                    y2 = ((ii + 10) * Alfa) / 400
                    x2 = (2 * Beta * y2 - y2 * y2) ^ 0.5
                    ' Each point is lifted by the clearance, by 2 pixels expressed in meters, and
                    ' by half the width, because the thick pen is centered on the path.
                    y1 = y1 + ImpClear + 2 / MtoP + w / 2
                    y2 = y2 + ImpClear + 2 / MtoP + w / 2
                    ' A segment is drawn only when both ends lie inside the impeller radius, and
                    ' it is drawn mirrored at +x and −x.
                    If Math.Abs(x2) < r / 2 And Math.Abs(x1) < r / 2 Then
                        ' The gray level falls linearly from the axis outward and is clamped to
                        ' 32..200. At x = 0, 224 is clamped to 200; at x = D/4 it is 128; at x =
                        ' D/2 it is 32.
                        mi = Math.Min(200, Math.Max(32, 224 - 192 * Math.Abs(2 * x1 / ImpD(ImpNr, DI))))  ' gray level for straight line  
                        TheButtomPenDark.Color = Color.FromArgb(mi, mi, mi)
                        LineInM(x1, y1, x2, y2, TheButtomPenDark, 0)
                        mi = Math.Min(200, Math.Max(32, 224 - 192 * Math.Abs(2 * x1 / ImpD(ImpNr, DI))))  ' gray level for straight line  
                        TheButtomPenDark.Color = Color.FromArgb(mi, mi, mi)
                        LineInM(-x1, y1, -x2, y2, TheButtomPenDark, 0)
                    End If

                Next
            Case "Ellipse", "ASME", "DIN", "Hemi", "Tori"
                xc = Bm / 2 - (w / 2)
                Alfa = BottomDepth(DI) - w / 2
                TheButtomPenDark.Width = (w * MtoP)  ' thick line 

                For ii = 0 To 399
                    ' Ang sweeps from −π/2 to just under π/2, so sin runs from −1 to +1 and both
                    ' sides come from one pass without mirroring. At Ang = 0, y = BottomDepth −
                    ' Alfa = w/2, which lifts the center point by half the width.
                    Ang = (ii * Math.PI / 400) - Math.PI / 2
                    x1 = xc * Math.Sin(Ang)
                    y1 = -Alfa * Math.Cos(Ang) + BottomDepth(DI)
                    Ang = ((ii + 3) * Math.PI / 400) - Math.PI / 2
                    x2 = xc * Math.Sin(Ang)
                    y2 = -Alfa * Math.Cos(Ang) + BottomDepth(DI)
                    y1 = y1 + ImpClear + 2 / MtoP
                    y2 = y2 + ImpClear + 2 / MtoP
                    mi = Math.Min(200, Math.Max(32, 224 - 192 * Math.Abs(2 * x1 / ImpD(ImpNr, DI))))  ' gray level for line
                    TheButtomPenDark.Color = Color.FromArgb(mi, mi, mi)
                    If Math.Abs(x2) < r / 2 And Math.Abs(x1) < r / 2 Then
                        LineInM(x1, y1, x2, y2, TheButtomPenDark, 0)
                    End If

                Next
            Case Else 'Flat, Conical    
                ' A straight arm runs from the axis out to Bm/2 and rises by Alfa. Flat bottoms
                ' use 0, so the arm is horizontal; conical bottoms use the bottom depth plus one
                ' pixel.
                xc = Bm / 2
                If BottomShortName(DI) = "Conical" Then Alfa = BottomDepth(DI) + 1 / MtoP Else Alfa = 0
                TheButtomPenDark.Width = (w * MtoP)  ' thick line 

                For ii = 0 To 99
                    x1 = (xc * ii) / 100
                    y1 = (Alfa * ii) / 100
                    ' Each segment spans four steps, so consecutive segments overlap.
                    x2 = ((ii + 4) * xc) / 100
                    y2 = ((ii + 4) * Alfa) / 100
                    y1 = y1 + ImpClear + 2 / MtoP + w / 2
                    y2 = y2 + ImpClear + 2 / MtoP + w / 2
                    If Math.Abs(x2) < r / 2 And Math.Abs(x1) < r / 2 Then
                        mi = Math.Min(200, Math.Max(32, 224 - 192 * Math.Abs(2 * x1 / ImpD(ImpNr, DI))))  ' gray level for straight line   
                        TheButtomPenDark.Color = Color.FromArgb(mi, mi, mi)
                        LineInM(x1, y1, x2, y2, TheButtomPenDark, 0)
                        mi = Math.Min(200, Math.Max(32, 224 - 192 * Math.Abs(2 * x1 / ImpD(ImpNr, DI))))  ' gray level for straight line   
                        TheButtomPenDark.Color = Color.FromArgb(mi, mi, mi)
                        LineInM(-x1, y1, -x2, y2, TheButtomPenDark, 0)
                    End If
                Next
        End Select
        ' The pen is created in this routine and is disposed here.
        TheButtomPenDark.Dispose()
    End Sub

    ''' <summary>
    ''' Meters become whole pixels stored back into the Double arguments. Example: Xcenter 300, MtoP
    ''' 100 and (0.5, 1) give (350, Ybottom − 100).
    ''' </summary>
    Public Sub ConvertPointFromMtoPx(ByRef x As Double, ByRef y As Double)
        x = CInt(Xcenter + MtoP * x)
        y = CInt(Ybottom - MtoP * y)
    End Sub

    ''' <summary>
    ''' This is the inverse mapping. It does not round, so a round trip drops any fractional pixel
    ''' lost by CInt.
    ''' </summary>
    Public Sub ConvertPointFromPxtoM(ByRef x As Double, ByRef y As Double)
        x = (x - Xcenter) / MtoP
        y = -(y - Ybottom) / MtoP
    End Sub

    ''' <summary>
    ''' A nonzero offset draws a band of one-pixel lines beside the path, black at the path and
    ''' lighter with distance, using the same gray ladder as ShadedPenColor. When both offsets are
    ''' 0, the call falls through to the plain overload.
    ''' </summary>
    Public Sub LineInM(ByVal x0 As Double, ByVal y0 As Double, ByVal x1 As Double, ByVal y1 As Double, ByVal OffsetX As Integer, ByVal OffsetY As Integer, ByVal ThePen As Pen, ByVal WhereTo As Integer)
        'WhereTo = 0, bitmap plot
        Dim ix0, ix1, iy0, iy1, io, jr As Integer
        io = 0
        ' draw wide line
        If OffsetX = 0 And OffsetY = 0 Then Call LineInM(x0, y0, x1, y1, ThePen, WhereTo) : Exit Sub

        ' Any exception ends the drawing silently, leaving whatever was already drawn.
        Try
            ' The pen passed in is replaced by the shared ThinPen. Its color changes for each line
            ' and is left black, because the last line of every band has shade index 0.
            ThePen = ThinPen

            If OffsetX < 0 Then
                io = Math.Abs(OffsetX) - 1
                ' For OffsetX = −3, io = 2 and the lines go at +2 pixels (gray), +1 (dark gray)
                ' and 0 (black). The band extends to the right, and the lightest line is drawn
                ' first.
                For jr = 0 To io
                    Select Case io - jr
                        Case 0
                            ThinPen.Color = cBlack
                        Case 1
                            ThinPen.Color = cDarkGray
                        Case 2
                            ThinPen.Color = cGray
                        Case 3
                            ThinPen.Color = cLightGray
                        Case 4
                            ThinPen.Color = cVeryLightGray
                        Case 5
                            ThinPen.Color = cSuperLightGray
                        Case Else
                            ThinPen.Color = cHyperLightGray
                    End Select

                    ix0 = CInt(Xcenter + MtoP * x0) + io - jr
                    ix1 = CInt(Xcenter + MtoP * x1) + io - jr
                    iy0 = Ybottom - MtoP * y0
                    iy1 = Ybottom - MtoP * y1
                    If WhereTo = 0 Then TankSketchBMP.DrawLine(ThePen, ix0, iy0, ix1, iy1)
                Next
            End If

            ' A positive OffsetX builds the same band to the left: shifts of −2, −1, 0 for OffsetX
            ' = 3.
            If OffsetX > 0 Then
                io = Math.Abs(OffsetX) - 1
                For jr = 0 To io
                    Select Case io - jr
                        Case 0
                            ThinPen.Color = cBlack
                        Case 1
                            ThinPen.Color = cDarkGray
                        Case 2
                            ThinPen.Color = cGray
                        Case 3
                            ThinPen.Color = cLightGray
                        Case 4
                            ThinPen.Color = cVeryLightGray
                        Case 5
                            ThinPen.Color = cSuperLightGray
                        Case Else
                            ThinPen.Color = cHyperLightGray
                    End Select

                    ix0 = CInt(Xcenter + MtoP * x0) + jr - io
                    ix1 = CInt(Xcenter + MtoP * x1) + jr - io
                    iy0 = Ybottom - MtoP * y0
                    iy1 = Ybottom - MtoP * y1
                    If WhereTo = 0 Then TankSketchBMP.DrawLine(ThePen, ix0, iy0, ix1, iy1)
                Next
            End If
            ' A negative OffsetY extends the band upward (smaller row numbers) and a positive one
            ' downward. When both offsets are nonzero, both an x band and a y band are drawn.
            If OffsetY < 0 Then
                io = Math.Abs(OffsetY) - 1
                For jr = 0 To io
                    Select Case io - jr
                        Case 0
                            ThinPen.Color = cBlack
                        Case 1
                            ThinPen.Color = cDarkGray
                        Case 2
                            ThinPen.Color = cGray
                        Case 3
                            ThinPen.Color = cLightGray
                        Case 4
                            ThinPen.Color = cVeryLightGray
                        Case 5
                            ThinPen.Color = cSuperLightGray
                        Case Else
                            ThinPen.Color = cHyperLightGray
                    End Select

                    ix0 = Xcenter + MtoP * x0
                    ix1 = Xcenter + MtoP * x1
                    iy0 = CInt(Ybottom - MtoP * y0) + jr - io
                    iy1 = CInt(Ybottom - MtoP * y1) + jr - io
                    If WhereTo = 0 Then TankSketchBMP.DrawLine(ThePen, ix0, iy0, ix1, iy1)
                Next
            End If
            If OffsetY > 0 Then
                io = Math.Abs(OffsetY) - 1
                For jr = 0 To io
                    Select Case io - jr
                        Case 0
                            ThinPen.Color = cBlack
                        Case 1
                            ThinPen.Color = cDarkGray
                        Case 2
                            ThinPen.Color = cGray
                        Case 3
                            ThinPen.Color = cLightGray
                        Case 4
                            ThinPen.Color = cVeryLightGray
                        Case 5
                            ThinPen.Color = cSuperLightGray
                        Case Else
                            ThinPen.Color = cHyperLightGray
                    End Select

                    ix0 = Xcenter + MtoP * x0
                    ix1 = Xcenter + MtoP * x1
                    iy0 = CInt(Ybottom - MtoP * y0) - jr + io
                    iy1 = CInt(Ybottom - MtoP * y1) - jr + io
                    If WhereTo = 0 Then TankSketchBMP.DrawLine(ThePen, ix0, iy0, ix1, iy1)
                Next
            End If


        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Under Option Strict Off, the Double pixel values are rounded implicitly to Integer. A
    ''' WhereTo other than 0 draws nothing, and any exception from conversion or drawing is
    ''' swallowed.
    ''' </summary>
    Public Sub LineInM(ByVal x0 As Double, ByVal y0 As Double, ByVal x1 As Double, ByVal y1 As Double, ByVal ThePen As Pen, ByVal WhereTo As Integer)
        'WhereTo = 0, bitmap plot
        Dim ix0, ix1, iy0, iy1 As Integer
        Try
            ix0 = Xcenter + MtoP * x0
            ix1 = Xcenter + MtoP * x1
            iy0 = Ybottom - MtoP * y0
            iy1 = Ybottom - MtoP * y1
            If WhereTo = 0 Then TankSketchBMP.DrawLine(ThePen, ix0, iy0, ix1, iy1)  ' thick line 
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' This overload defaults to the bitmap target, WhereTo = 0.
    ''' </summary>
    Public Sub LineInM(ByVal x0 As Double, ByVal y0 As Double, ByVal x1 As Double, ByVal y1 As Double, ByVal ThePen As Pen)
        'WhereTo = 0, bitmap plot
        LineInM(x0, y0, x1, y1, ThePen, 0)
    End Sub

    ''' <summary>
    ''' This overload defaults to a black one-pixel pen on the bitmap.
    ''' </summary>
    Public Sub LineInM(ByVal x0 As Double, ByVal y0 As Double, ByVal x1 As Double, ByVal y1 As Double)
        'WhereTo = 0, bitmap plot
        LineInM(x0, y0, x1, y1, Pens.Black, 0)
    End Sub


    ''' <summary>
    ''' The impeller number is read from row 1 of IntCompList for this entry. Its upper-cased pump
    ''' direction and shape abbreviation, the style of its connected drive and its blade count are
    ''' then passed to the other overload.
    ''' </summary>
    Public Sub SelectImpellerSprite(IntCompEntry As Integer, DI As Integer)
        Dim ImpNr As Integer = IntCompList(1, IntCompEntry)
        Dim dir As String = VB.UCase(ImpPumpDir(ImpNr, DI))
        Dim ShapeName As String = VB.UCase(ImpDrawingAbbreviation(ImpNr, DI))
        Dim DriveName As String = DriveStyle(ImpConnectedDrive(ImpNr, DI), DI)
        Dim nBlades As Integer = ImpNrBlades(ImpNr, DI)
        SelectImpellerSprite(DI, ShapeName, dir, DriveName, nBlades)
    End Sub

End Module
