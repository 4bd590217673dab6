' Helpers for the tank sketch on TankSketchBMP: a check for whether a drawing-related tab is
' shown, lookups for rotor-stator impellers on a drive, a sweeper blade painter that follows the
' vessel bottom, small red markers and single pixels, and vessel widths snapped to an even pixel
' count. Shared module state carries the scale: MtoP converts metres to pixels and Bm holds the
' drawing width. DrawSweeper swaps Bm for the value from VesselDrawBeamBottom while it runs and
' puts the old value back at the end. Every drawing routine creates its own pen or brush and
' disposes it before returning.
Partial Module CodeTabDrawing

    Public Function DrawingVisible() As Boolean

        Dim TabName As String = AppMain.TabControlRight.SelectedTab.Name
        ' Each page is matched both with and without its "Tab" prefix, so six names cover three
        ' pages.
        If TabName = "TabCompare" _
            OrElse TabName = "TabResults" _
            OrElse TabName = "TabDrawing" _
            OrElse TabName = "Compare" _
            OrElse TabName = "Drawing" _
            OrElse TabName = "Results" Then DrawingVisible = True _
            Else DrawingVisible = False

    End Function

    'Returns True when a rotor-stator type impeller is connected to the drive
    Function DriveHasRotorStator(Drivenr As Integer, DI As Integer) As Boolean

        ' All eight impeller slots are scanned with no early exit, and the result only goes from
        ' False to True. Only set impellers attached to Drivenr count, and the style must be one
        ' of the three spellings below.
        DriveHasRotorStator = False
        For ImpNr = 0 To 7
            If ImpSet(ImpNr, DI) AndAlso ImpConnectedDrive(ImpNr, DI) = Drivenr Then
                Select Case ImpellerStyleAD(ImpNr, DI)
                    Case "Rotor-Stator", "Colloid Mill", "Rotor Stator"
                        DriveHasRotorStator = True
                End Select
            End If
        Next

    End Function
    'Returns array single index of the highest impeller number (higher from top of tank)
    Function ImpNrRotorStator(DriveNR As Integer, DI As Integer) As Integer

        ' Stays -1 when nothing matches. The loop runs upward and overwrites on each match, so the
        ' last matching slot wins. For example, matches in slots 2 and 5 return 5.
        ImpNrRotorStator = -1
        For ImpNr = 0 To 7
            If ImpSet(ImpNr, DI) AndAlso ImpConnectedDrive(ImpNr, DI) = DriveNR Then
                Select Case ImpellerStyleAD(ImpNr, DI)
                    Case "Rotor-Stator", "Colloid Mill", "Rotor Stator"
                        ImpNrRotorStator = ImpNr
                End Select
            End If
        Next

    End Function

    Sub DrawSweeper(ImpNr As Integer, ImpClear As Double, DI As Integer)
        Dim q As Integer
        Dim i As Double 'Radius of Sphere when making dish
        Dim wl As Double 'Bottom Width of Sweeper
        Dim d As Double
        Dim e As Double
        Dim f As Double
        Dim g As Double
        Dim Lmbtd As Double 'leg Maximum blade thickness Distance
        Dim ColorValue As Integer 'Depends on depth
        Dim bwaalf As Double 'Blade width as Low as part of cylindric part
        Dim j As Double 'Angle used for ellipse calculations
        Dim TempBm As Double 'Backup of Bm
        Dim l As Double
        Dim bw As Double
        Dim m As Pen
        Dim Shape As String
        ' Bm is swapped for the bottom beam width here and restored at the end of the sub. Any new
        ' exit path added in between must restore it too.
        TempBm = Bm
        Bm = VesselDrawBeamBottom(DI)
        Shape = UCase(ImpDrawingAbbreviation(ImpNr, DI))
        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        m = New Pen(cTsOutline, 1)
        ' The base blade width is D/14 for the pitched sweeper and D/10 for every other shape.
        If Shape = "SWPP" Then
            bwaalf = ImpD(ImpNr, DI) / 14
        Else
            bwaalf = ImpD(ImpNr, DI) / 10
        End If
        ' A non-fixed blade width scales the base by the set width over the default width. For
        ' example, D=1, default fraction 0.1 and width 0.15 give 0.1 × 0.15 / 0.1 = 0.15.
        If Not ImpBladeWidthFixed(ImpNr, DI) Then bwaalf *= ImpBladeWidth(ImpNr, DI) / (ImpBladeWidthDflt(ImpNr, DI) * ImpD(ImpNr, DI))
        wl = ImpD(ImpNr, DI) ' Dimension in L  must be the same as used in calculation!!!
        ' Segments are drawn only where both ends lie within wl/2 of the axis, so capping wl at
        ' 0.85·Bm keeps the blade off the outer wall band.
        wl = Math.Min(wl, 0.85 * Bm) ' Dimension in L  must be the same as used in calculation!!!
        ' The pen centre line runs half a blade width inside the wall and bottom, so the thick
        ' stroke stays inside the vessel outline.
        bw = (Bm) / 2 - bwaalf / 2
        l = BottomDepth(DI) - bwaalf / 2
        m.Width = bwaalf * MtoP
        'Choose the calculation based on the BottomCurveType!
        Select Case BottomShortName(DI)
            Case "Dish" 'Dish function should be based on geometry of bottom in code!
                bw = (Bm) / 2 - bwaalf / 2
                l = BottomDepth(DI) - bwaalf / 2
                ' This is the sphere radius from half-chord bw and dish depth l: i = (bw² + l²) /
                ' (2l). For example, bw=1 and l=0.5 give i=1.25.
                i = (bw ^ 2 + l ^ 2) / (2 * l)
                m.Width = bwaalf * MtoP

                'Draw The Left Side of the blade
                For q = 0 To 199 'From the bottom to the top!
                    ' The height f steps up in l/200 increments. On the sphere, d = √(2if − f²) is
                    ' the horizontal distance from the axis. The segment end g is 10 steps ahead,
                    ' so consecutive segments overlap.
                    f = q * l / 200
                    d = (2 * i * f - f ^ 2) ^ 0.5
                    g = (q + 10) * l / 200
                    e = (2 * i * g - g ^ 2) ^ 0.5

                    ' The curve is lifted by the impeller clearance, plus 2 pixels expressed in
                    ' metres, plus half the blade width.
                    f = f + ImpClear + 2 / MtoP + bwaalf / 2
                    g = g + ImpClear + 2 / MtoP + bwaalf / 2
                    If Math.Abs(e) < wl / 2 And Math.Abs(d) < wl / 2 Then
                        Select Case Shape
                            Case "SWPC", "KT3", "KT-3", "PPS390"
                                ' Lmbtd is 1 at the axis and 0 at wl/4. That gives 240−255,
                                ' clamped to 64, at the centre, and 240 at a quarter of wl.
                                Lmbtd = 4 * (wl / 4 - Math.Abs(d)) / wl
                                ColorValue = CInt(Math.Min(240, Math.Max(64, 240 - Lmbtd * Lmbtd * 255)))
                            Case "SWPP" 'Pitched blade With clearance distance
                                ' Shading runs from 224, clamped to 200, at the axis down to 32 at
                                ' wl/2.
                                ColorValue = CInt(Math.Min(200, Math.Max(32, 224 - (192 * Math.Abs(2 * d / wl)))))
                            Case "SWPV", "PP390" 'A vertical Blade Sweeper
                                ColorValue = CInt(Math.Min(200, Math.Max(32, 224 - (192 * Math.Abs(2 * d / wl)))))
                        End Select
                        m.Color = Color.FromArgb(ColorValue, ColorValue, ColorValue)
                        ' The left side is drawn at d and e. The right side mirrors it by negating
                        ' x.
                        LineInM(d, f, e, g, m, 0)
                        'Now also the right Side
                        Select Case Shape
                            Case "SWPC", "KT3", "KT-3", "PPS390"
                                Lmbtd = 4 * (wl / 4 - Math.Abs(d)) / wl
                                ColorValue = CInt(Math.Min(240, Math.Max(64, 240 - Lmbtd * Lmbtd * 255)))
                            Case "SWPP" 'Pitched blade With clearance distance
                                ' The right side of the pitched sweeper uses the inverse ramp:
                                ' dark (32) at the axis and bright toward the edge, so the two
                                ' halves look tilted in opposite directions.
                                ColorValue = CInt(Math.Min(200, Math.Max(32, 32 + (192 * Math.Abs(2 * d / wl)))))
                            Case "SWPV", "PP390" 'A vertical Blade Sweeper
                                ColorValue = CInt(Math.Min(200, Math.Max(32, 224 - (192 * Math.Abs(2 * d / wl)))))
                        End Select
                        m.Color = Color.FromArgb(ColorValue, ColorValue, ColorValue)
                        LineInM(-d, f, -e, g, m, 0)
                    End If
                Next
            Case "Ellipse", "ASME", "DIN", "Hemi", "Tori"
                'The Bottom is an ellipse, the curve in drawing is ellipse (or larger)
                'because of firm angle in vessel wall
                bw = (Bm) / 2 - bwaalf / 2
                l = BottomDepth(DI) - bwaalf / 2
                m.Width = bwaalf * MtoP
                'Draw The Left Side of the blade
                For q = 0 To 199 'From the bottom to the top!
                    ' j sweeps from −π/2 toward π/2, so one loop traces the whole curve from the
                    ' left wall (d=−bw, f=BottomDepth) through the centre at q=100 (d=0,
                    ' f=bwaalf/2) to the right side. No mirrored pass is needed.
                    j = (-Math.PI / 2) + q * Math.PI / 200
                    d = bw * Math.Sin(j)
                    f = -l * Math.Cos(j) + BottomDepth(DI)
                    ' Each segment spans 3 steps ahead.
                    j = (-Math.PI / 2) + (q + 3) * Math.PI / 200
                    e = bw * Math.Sin(j)
                    g = -l * Math.Cos(j) + BottomDepth(DI)

                    ' No half blade width is added here, because the curve already ends bwaalf/2
                    ' above the lowest point.
                    f = f + ImpClear + 2 / MtoP
                    g = g + ImpClear + 2 / MtoP
                    Select Case Shape
                        Case "SWPC", "KT3", "KT-3", "PPS390"
                            Lmbtd = 4 * (wl / 4 - Math.Abs(d)) / wl
                            ColorValue = CInt(Math.Min(240, Math.Max(64, 240 - Lmbtd * Lmbtd * 255)))
                        Case "SWPP" 'Pitched blade With clearance distance
                            ' In this single sweep the sign of d picks the side, which reproduces
                            ' the left and right ramps used in the other two cases.
                            If d >= 0 Then
                                ColorValue = CInt(Math.Min(200, Math.Max(32, 224 - (192 * Math.Abs(2 * d / wl)))))
                            Else
                                ColorValue = CInt(Math.Min(200, Math.Max(32, 32 + (192 * Math.Abs(2 * d / wl)))))
                            End If
                        Case "SWPV", "PP390" 'A vertical Blade Sweeper
                            ColorValue = CInt(Math.Min(200, Math.Max(32, 224 - (192 * Math.Abs(2 * d / wl)))))
                    End Select
                    m.Color = Color.FromArgb(ColorValue, ColorValue, ColorValue)
                    ' The colour is computed before the range check, but only segments within wl/2
                    ' are drawn.
                    If Math.Abs(e) < wl / 2 And Math.Abs(d) < wl / 2 Then
                        LineInM(d, f, e, g, m, 0)
                    End If
                Next
            Case Else
                'All other lower parts act Like Cone in this case
                bw = (Bm) / 2
                ' A conical bottom slopes to its depth plus one pixel. Every other shape gets l=0,
                ' which draws horizontal blades.
                If BottomShortName(DI) = "Conical" Then
                    l = BottomDepth(DI) + (1 / MtoP)
                Else
                    l = 0
                End If
                m.Width = bwaalf * MtoP
                'Draw The Left Side of the blade
                For q = 0 To 99 'From the bottom to the top!
                    ' The path is a straight line from the axis outward in 100 steps, and each
                    ' segment spans 4 steps. For example, Bm=2, l=0.5 and q=10 give d=0.1 and
                    ' f=0.05.
                    d = bw * q / 100
                    f = l * q / 100
                    e = (q + 4) * bw / 100
                    g = (q + 4) * l / 100

                    f = f + ImpClear + 2 / MtoP + bwaalf / 2
                    g = g + ImpClear + 2 / MtoP + bwaalf / 2
                    If Math.Abs(e) < wl / 2 And Math.Abs(d) < wl / 2 Then
                        Select Case Shape
                            Case "SWPC", "KT3", "KT-3", "PPS390"
                                Lmbtd = 4 * (wl / 4 - Math.Abs(d)) / wl
                                ColorValue = CInt(Math.Min(240, Math.Max(64, 240 - Lmbtd * Lmbtd * 255)))
                            Case "SWPP" 'Pitched blade With clearance distance
                                ColorValue = CInt(Math.Min(200, Math.Max(32, 224 - (192 * Math.Abs(2 * d / wl))))) '0.0.60 beta5
                            Case "SWPV", "PP390"
                                ColorValue = CInt(Math.Min(200, Math.Max(32, 224 - (192 * Math.Abs(2 * d / wl)))))
                        End Select
                        m.Color = Color.FromArgb(ColorValue, ColorValue, ColorValue)
                        LineInM(d, f, e, g, m, 0)
                        'Now also the right Side
                        Select Case Shape
                            Case "SWPC", "KT3", "KT-3", "PPS390"
                                Lmbtd = 4 * (wl / 4 - Math.Abs(d)) / wl
                                ColorValue = CInt(Math.Min(240, Math.Max(64, 240 - Lmbtd * Lmbtd * 255)))
                            Case "SWPP" 'Pitched blade With clearance distance
                                ColorValue = CInt(Math.Min(200, Math.Max(32, 32 + (192 * Math.Abs(2 * d / wl)))))
                            Case "SWPV", "PP390"
                                ColorValue = CInt(Math.Min(200, Math.Max(32, 224 - (192 * Math.Abs(2 * d / wl)))))
                        End Select
                        m.Color = Color.FromArgb(ColorValue, ColorValue, ColorValue)
                        LineInM(-d, f, -e, g, m, 0)
                    End If
                Next
        End Select
        ' The pen is released and the caller's Bm is restored.
        m.Dispose()
        Bm = TempBm
    End Sub

    Sub DrawRedDot(x As Double, y As Double)

        Dim TheBrush As Brush
        TheBrush = New SolidBrush(cRed)
        ' The square is built around x and y as they stand after the metre-to-pixel conversion.
        ' The Double values are rounded to Integer when stored in each Point.
        ConvertPointFromMtoPx(x, y) ' Transform to Px from Meters
        ' Five points, with the last repeating the first, close a 10×10 pixel square centred on
        ' the point.
        Dim leftTopBottomRight(4) As Point
        leftTopBottomRight(0).X = x - 5
        leftTopBottomRight(0).Y = y - 5

        leftTopBottomRight(1).X = x - 5
        leftTopBottomRight(1).Y = y + 5

        leftTopBottomRight(2).X = x + 5
        leftTopBottomRight(2).Y = y + 5

        leftTopBottomRight(3).X = x + 5
        leftTopBottomRight(3).Y = y - 5

        leftTopBottomRight(4).X = x - 5
        leftTopBottomRight(4).Y = y - 5

        TankSketchBMP.FillPolygon(TheBrush, leftTopBottomRight)
        TheBrush.Dispose()

    End Sub
    Sub DrawRedDot(x As Integer, y As Integer)

        Dim TheBrush As Brush
        TheBrush = New SolidBrush(cRed)
        ' Already in pixels, this overload fills a small 2×2 square with no conversion.
        Dim leftTopBottomRight(4) As Point
        leftTopBottomRight(0).X = x - 1
        leftTopBottomRight(0).Y = y - 1

        leftTopBottomRight(1).X = x - 1
        leftTopBottomRight(1).Y = y + 1

        leftTopBottomRight(2).X = x + 1
        leftTopBottomRight(2).Y = y + 1

        leftTopBottomRight(3).X = x + 1
        leftTopBottomRight(3).Y = y - 1

        leftTopBottomRight(4).X = x - 1
        leftTopBottomRight(4).Y = y - 1

        TankSketchBMP.FillPolygon(TheBrush, leftTopBottomRight)

        TankSketchBMP.FillPolygon(TheBrush, leftTopBottomRight)
        TheBrush.Dispose()
    End Sub

    Sub SetPixelToColor(x As Double, y As Double, TheColor As Color)

        Dim pen As Pen
        pen = New Pen(TheColor, 1)
        ConvertPointFromMtoPx(x, y) ' Transform to Px from Meters
        ' A one-pixel-wide line from (x, y) to (x, y+1) stands in for setting a pixel, because the
        ' Graphics object has no set-pixel call.
        Dim Points(1) As Point
        Points(0).X = x
        Points(0).Y = y
        Points(1).X = x
        Points(1).Y = y + 1
        TankSketchBMP.DrawLines(pen, Points)
        pen.Dispose()

    End Sub

    Sub SetPixelToColor(x As Integer, y As Integer, TheColor As Color)

        Dim pen As Pen
        pen = New Pen(TheColor, 1)
        ' This is the same one-pixel stroke as the Double overload, but the coordinates are taken
        ' as pixels.
        Dim Points(1) As Point
        Points(0).X = x
        Points(0).Y = y
        Points(1).X = x
        Points(1).Y = y + 1
        TankSketchBMP.DrawLines(pen, Points)
        pen.Dispose()

    End Sub

    Function VesselDrawBeamBottom(DI As Integer) As Double

        ' A three-level vessel uses its VesselT(1) value. A rectangular vessel uses the larger of
        ' its width and length. All other vessels use VesselT(0).
        If ThreeLevelVessel(DI) Then
            VesselDrawBeamBottom = VesselT(1, DI)
        ElseIf RectangularVessel(DI) Then
            VesselDrawBeamBottom = Math.Max(VesselWidth(DI), VesselLength(DI))
        Else
            VesselDrawBeamBottom = VesselT(0, DI)
        End If
        ' The width is rounded to whole pixels and raised by one when OddNumber reports it odd,
        ' then converted back to metres, so half the width lands on a whole pixel. For example,
        ' MtoP=100 and 1.234 m give 123, then 124, then 1.24 m.
        VesselDrawBeamBottom = CInt(VesselDrawBeamBottom * MtoP)
        If OddNumber(VesselDrawBeamBottom) Then VesselDrawBeamBottom += 1
        VesselDrawBeamBottom = VesselDrawBeamBottom / MtoP
        Exit Function

    End Function
    Function VesselDrawBeamTopHead(DI As Integer) As Double

        ' Like the bottom width but with no three-level case: only rectangular vessels differ from
        ' VesselT(0).
        If RectangularVessel(DI) Then
            VesselDrawBeamTopHead = Math.Max(VesselWidth(DI), VesselLength(DI))
        Else
            VesselDrawBeamTopHead = VesselT(0, DI)
        End If
        ' The same even-pixel snapping as VesselDrawBeamBottom is applied, so top and bottom
        ' widths align on the same pixel grid.
        VesselDrawBeamTopHead = CInt(VesselDrawBeamTopHead * MtoP)
        If OddNumber(VesselDrawBeamTopHead) Then VesselDrawBeamTopHead += 1
        VesselDrawBeamTopHead = VesselDrawBeamTopHead / MtoP
        Exit Function

    End Function

End Module
