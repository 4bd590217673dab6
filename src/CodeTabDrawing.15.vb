' Builds offset curves that run parallel to a vessel's top head and bottom, and draws them with
' LineInM. It reads the shared point tables HeadXY and BottomXY, using row 0 as x, row 1 as y and
' row 4 as a slope, and writes the results into the shared tables ParallelToHeadXY and
' ParallelToBottomXY. The Calculate routines must run before those tables are read, and each run
' overwrites the previous result. The Draw routines call Calculate themselves, then draw each
' segment that lies inside an x window. The lookup functions return a y on a curve for a given x
' by clamping, exact match or interpolation.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D

Partial Module CodeTabDrawing

    Public Function HeadYatX(xx As Double, DI As Integer) As Double
        'DI= discipline #
        Dim i As Integer
        ' The endpoint tests treat x as rising from index 0 to CurveNrPoints. Any x left of the
        ' first point returns the first y, and any x right of the last point returns the last y,
        ' so the curve is held flat outside its span.
        If xx <= HeadXY(0, 0) Then
            HeadYatX = HeadXY(1, 0)
        ElseIf xx >= HeadXY(0, CurveNrPoints) Then
            HeadYatX = HeadXY(1, CurveNrPoints)
        Else
            ' Segments are scanned from the left. A hit on either end of a segment returns the
            ' stored y directly, and only an x strictly inside a segment goes to
            ' InterpolateLinear.
            For i = 0 To CurveNrPoints - 1
                If HeadXY(0, i) = xx Then
                    HeadYatX = HeadXY(1, i)
                    Exit Function
                ElseIf HeadXY(0, i + 1) = xx Then
                    HeadYatX = HeadXY(1, i + 1)
                    Exit Function
                ElseIf HeadXY(0, i) < xx And HeadXY(0, i + 1) > xx Then
                    HeadYatX = InterpolateLinear(xx, HeadXY(0, i), HeadXY(1, i), HeadXY(0, i + 1), HeadXY(1, i + 1))
                    Exit Function
                End If
            Next i
            ' This is reached only when no segment brackets xx, for example when the x values are
            ' not rising or xx is NaN. In that case the caller gets 0, not an edge value.
            HeadYatX = 0
        End If
        Exit Function

    End Function
    ''' <summary>
    ''' Runs the same clamp, match and interpolate lookup as HeadYatX, but on ParallelToHeadXY. That
    ''' table is filled by CalculateParallelCurveTopHead, so the answer belongs to whatever offset
    ''' was computed last.
    ''' </summary>
    Public Function HeadParallelCurveYatX(xx As Double, DI As Integer) As Double
        'DI= discipline #
        Dim i As Integer
        If xx <= ParallelToHeadXY(0, 0) Then
            HeadParallelCurveYatX = ParallelToHeadXY(1, 0)
        ElseIf xx >= ParallelToHeadXY(0, CurveNrPoints) Then
            HeadParallelCurveYatX = ParallelToHeadXY(1, CurveNrPoints)
        Else
            For i = 0 To CurveNrPoints - 1
                If ParallelToHeadXY(0, i) = xx Then
                    HeadParallelCurveYatX = ParallelToHeadXY(1, i)
                    Exit Function
                ElseIf ParallelToHeadXY(0, i + 1) = xx Then
                    HeadParallelCurveYatX = ParallelToHeadXY(1, i + 1)
                    Exit Function
                ElseIf ParallelToHeadXY(0, i) < xx And ParallelToHeadXY(0, i + 1) > xx Then
                    HeadParallelCurveYatX = InterpolateLinear(xx, ParallelToHeadXY(0, i), ParallelToHeadXY(1, i), ParallelToHeadXY(0, i + 1), ParallelToHeadXY(1, i + 1))
                    Exit Function
                End If
            Next i
            HeadParallelCurveYatX = 0
        End If
        Exit Function

    End Function
    Public Sub CalculateParallelCurveBottomStretchedFromX0toX1(Distance As Double, x0 As Double, x1 As Double, DI As Integer, CalcEllipticalAsIfDish As Boolean)
        ' Passes 1e10 as ymax, so the y cap in the full overload has no practical effect.
        CalculateParallelCurveBottomStretchedFromX0toX1(Distance, x0, x1, 10000000000.0, DI, CalcEllipticalAsIfDish)
    End Sub
    ''' <summary>
    ''' Builds the parallel bottom curve, caps its y at ymax, then stretches it horizontally so that
    ''' its ends land on x0 and x1.
    ''' </summary>
    Public Sub CalculateParallelCurveBottomStretchedFromX0toX1(Distance As Double, x0 As Double, x1 As Double, ymax As Double, DI As Integer, CalcEllipticalAsIfDish As Boolean)
        'if distance = 0, creates XY of space in between BottomXY
        Dim i, k, xx0, xx1 As Integer
        Dim dx As Double
        Dim ux, laenge As Double
        Dim dxcurve, dycurve As Double
        Dim xint1, xint0 As Double

        CalculateParallelCurveBottom(Distance, DI, CalcEllipticalAsIfDish)

        ' If the computed curve already covers the whole x0..x1 window, it is kept as computed,
        ' and ymax is not applied.
        If ParallelToBottomXY(0, 0) <= x0 And ParallelToBottomXY(0, CurveNrPoints) >= x1 Then
            Exit Sub
        End If
        ' Conical bottoms and bottoms with no depth are left as computed, without the y cap or the
        ' stretch.
        If BottomStyle(DI) = "Conical" Or BottomDepth(DI) <= 0 Then Exit Sub

        ' Sorting the bounds lets callers pass x0 and x1 in either order.
        xint0 = Math.Min(x0, x1)
        xint1 = Math.Max(x0, x1)

6870:
        ' The original left x is saved here because index 0 is overwritten below and is needed as
        ' the origin of the scaling.
        dx = ParallelToBottomXY(0, 0)
        laenge = Math.Abs(ParallelToBottomXY(0, 0) - ParallelToBottomXY(0, CurveNrPoints))
        dxcurve = Math.Abs(x0 - x1)
        ux = dxcurve / laenge

        ' These defaults hold if every point in a half has the same y as its end point.
        xx0 = 1
        xx1 = CurveNrPoints - 1
        ParallelToBottomXY(0, 0) = xint0
        ParallelToBottomXY(0, CurveNrPoints) = xint1
        For i = 0 To CurveNrPoints
            ParallelToBottomXY(1, i) = Math.Min(ymax, ParallelToBottomXY(1, i))
        Next i
        ' xx0 becomes the first index in the left half whose y differs from the end y, which marks
        ' where the flat lead-in stops and the curved part starts.
        For i = 1 To CurveNrPoints / 2 - 1
            dycurve = Math.Abs(ParallelToBottomXY(1, 0) - ParallelToBottomXY(1, i))
            If dycurve > 0 Then
                xx0 = i
                Exit For
            End If
        Next i
        ' Mirrors the previous search from the right end, giving xx1.
        For i = CurveNrPoints - 1 To CurveNrPoints / 2 + 1 Step -1
            dycurve = Math.Abs(ParallelToBottomXY(1, CurveNrPoints) - ParallelToBottomXY(1, i))
            If dycurve > 0 Then
                xx1 = i
                Exit For
            End If

        Next i

        ' The flat lead-in points are packed into steps of 0.00001 just above xint0, so x stays
        ' strictly rising and lookups never see equal x values.
        For i = 0 To xx0 - 1
            ParallelToBottomXY(0, i) = xint0 + i * 0.00001
        Next i
        ' Packs the flat tail the same way, in steps just below xint1.
        For i = CurveNrPoints To xx1 + 1 Step -1
            ParallelToBottomXY(0, i) = xint1 - (CurveNrPoints - i) * 0.00001
        Next i

        ' laenge is the width of the curved part, measured from points that have not been moved
        ' yet, so ux is the ratio of the target width to that curved width.
        laenge = Math.Abs(ParallelToBottomXY(0, xx0) - ParallelToBottomXY(0, xx1))

        ux = dxcurve / laenge
        For k = xx0 To xx1
            ' Each curved point is mapped to xint0 + ux × (x − original left x), with a floor of
            ' xint0 + 1/MtoP + k·1e-6. For example, with original ends −1 and 1 and target 0..4,
            ' ux ≈ 2, so x = 0 maps to 2.
            ParallelToBottomXY(0, k) = xint0 + Math.Max(1 / MtoP + k * 0.000001, ux * (ParallelToBottomXY(0, k) - dx))

        Next k
    End Sub
    ''' <summary>
    ''' Keeps the x values from CalculateParallelCurveBottom but replaces every y with the bottom's
    ''' own y plus yOffSet. For example, with yOffSet 0.1, a bottom point at y 0.3 ends at 0.4
    ''' whatever Distance is.
    ''' </summary>
    Public Sub CalculateParallelCurveBottomPlusYoffset(Distance As Double, DI As Integer, CalcEllipticalAsIfDish As Boolean, yOffSet As Double)
        'if distance = 0, creates XY of space in between BottomXY

        Dim i As Integer

        CalculateParallelCurveBottom(Distance, DI, CalcEllipticalAsIfDish)

        For i = 0 To CurveNrPoints
            ParallelToBottomXY(1, i) = BottomXY(1, i) + yOffSet
        Next i

    End Sub
    ''' <summary>
    ''' Fills ParallelToBottomXY with the bottom curve offset by Distance. Positive Distance moves
    ''' points inward and upward, and the method picks its way of offsetting by bottom style.
    ''' </summary>
    Public Sub CalculateParallelCurveBottom(Distance As Double, DI As Integer, CalcEllipticalAsIfDish As Boolean)
        'if distance = 0, creates XY of space in between BottomXY

        Dim i, Dir As Integer
        Dim ux, laenge As Double
        Dim uy, dx, DistOffset, DistHorizontalBeam As Double
        Dim dy As Double
        Dim k As Integer
        Dim DrawEllipsePar, UseStar As Boolean
        Dim ysave, xsave As Double
        Dim DTemp As String

        ' With no depth, no bottom beam, or a horizontal vessel, the curve is simply raised by
        ' Distance at every point.
        If BottomDepth(DI) <= 0 Or VesselDrawBeamBottom(DI) <= 0 Or HorizontalVessel(DI) = True Then
            For i = 0 To CurveNrPoints
                ParallelToBottomXY(0, i) = BottomXY(0, i)
                ParallelToBottomXY(1, i) = BottomXY(1, i) + Distance
            Next
            Exit Sub
        End If
        If Distance = 0 Then
            For i = 0 To CurveNrPoints
                ParallelToBottomXY(0, i) = BottomXY(0, i)
                ParallelToBottomXY(1, i) = BottomXY(1, i)
            Next
            Exit Sub
        End If

        ' For flat or front/back angled bottoms, every y becomes Distance itself rather than the
        ' bottom y plus Distance, so the result is a level line.
        If BottomStyle(DI) = "Flat" Or BottomStyle(DI).Contains("Angled Front") Or BottomStyle(DI).Contains("Angled Back") Then
            For i = 0 To CurveNrPoints
                ParallelToBottomXY(0, i) = BottomXY(0, i)
                ParallelToBottomXY(1, i) = Distance
            Next
            Exit Sub
        End If

        DistOffset = Distance

        DrawEllipsePar = DrawHeadAsEllipse(BottomStyle(DI))
        UseStar = False
        Dir = 1

        'first, do for conic and flat heads

        DTemp = BottomStyle(DI)
        ' When asked, styles that are drawn as an ellipse, and hemispherical bottoms, take the
        ' Dish branch, and the ellipse fold-back repair below is switched off.
        If CalcEllipticalAsIfDish Then
            If DrawHeadAsEllipse(DTemp) Then DTemp = "Dish"


            If BottomStyle(DI) = "Hemispherical" Then DTemp = "Dish"

            DrawEllipsePar = False
        End If
        Select Case DTemp
            ' Raises the sloped bottom by Distance / cos(angle), so the perpendicular gap equals
            ' Distance. For example, depth 1 and beam 1 give 45°, so a 0.1 offset raises each
            ' point by about 0.141.
            Case "Angled Left to Right", "Angled Right to Left"
                uy = Math.Atan(BottomDepth(DI) / VesselDrawBeamBottom(DI))
                laenge = DistOffset / Math.Cos(uy)
                For i = 0 To CurveNrPoints
                    ParallelToBottomXY(0, i) = BottomXY(0, i)
                    ParallelToBottomXY(1, i) = laenge + BottomXY(1, i)
                Next i

                Exit Sub

            ' Conical bottoms are raised straight up by DistOffset at every point, with x
            ' unchanged.
            Case "Conical"
                dx = VesselBeam(DI) / 2
                If ThreeLevelVessel(DI) Then dx = VesselT(1, DI) / 2
                uy = Math.Atan(BottomDepth(DI) / dx)
                laenge = DistOffset / Math.Cos(uy)
                For i = 0 To CurveNrPoints
                    ParallelToBottomXY(0, i) = BottomXY(0, i)
                    ParallelToBottomXY(1, i) = BottomXY(1, i) + DistOffset
                Next i

                Exit Sub

            ' Each point moves by DistOffset along the normal taken from its row-4 slope. dx goes
            ' toward the centreline (Dir = −sign x), dy goes up on both sides, and the clamps keep
            ' x from crossing 0 and y from going below DistOffset.
            Case "Dish", "Hemispherical"

                For i = 0 To CurveNrPoints
                        uy = Math.Atan(BottomXY(4, i))

                        dx = DistOffset * Math.Cos(uy)
                        dy = DistOffset * Math.Sin(uy)

                        ' At x = 0 the sign is 0, so the point keeps x = 0 and only the y clamp
                        ' applies.
                        Dir = -Math.Sign(BottomXY(0, i))
                        If BottomXY(0, i) < 0 Then
                            ParallelToBottomXY(0, i) = Math.Min(0, Dir * dx + BottomXY(0, i))
                        Else
                            ParallelToBottomXY(0, i) = Math.Max(0, Dir * dx + BottomXY(0, i))
                        End If
                        ParallelToBottomXY(1, i) = Math.Max(DistOffset, Dir * dy + BottomXY(1, i))

                    Next i
                    ' With an inward (negative) offset, point 200 is replaced by the mean of its
                    ' two neighbours, which evens out the centre of the curve.
                    If DistOffset < 0 Then
                        i = 200
                        ParallelToBottomXY(1, i) = (ParallelToBottomXY(1, i - 1) + ParallelToBottomXY(1, i + 1)) / 2
                    End If


                Exit Sub

            ' Uses the same normal offset as the Dish branch for all remaining styles, and then
            ' repairs ellipse curves.
            Case Else
                For i = 0 To CurveNrPoints
                        uy = Math.Atan(BottomXY(4, i))

                        dx = DistOffset * Math.Cos(uy)
                        dy = DistOffset * Math.Sin(uy)

                        Dir = -Math.Sign(BottomXY(0, i))
                        If BottomXY(0, i) < 0 Then
                            ParallelToBottomXY(0, i) = Math.Min(0, Dir * dx + BottomXY(0, i))
                        Else
                            ParallelToBottomXY(0, i) = Math.Max(0, Dir * dx + BottomXY(0, i))
                        End If
                        ParallelToBottomXY(1, i) = Math.Max(DistOffset, Dir * dy + BottomXY(1, i))

                    Next i
                    If DistOffset < 0 Then
                        i = 200
                        ParallelToBottomXY(1, i) = (ParallelToBottomXY(1, i - 1) + ParallelToBottomXY(1, i + 1)) / 2
                    End If

                ' Walking left from index 199, k ends at the last point reached while x keeps
                ' falling or staying level. Points beyond k, where the offset has folded back, are
                ' mirrored about point k: x is forced left of it and y above it.
                If DrawEllipsePar Then
                    For i = 199 To 1 Step -1
                        If ParallelToBottomXY(0, i - 1) <= ParallelToBottomXY(0, i) Then
                            xsave = ParallelToBottomXY(0, i - 1)
                            ysave = ParallelToBottomXY(1, i - 1)
                            k = i - 1
                        Else
                            Exit For
                        End If
                    Next i
                    If k > 0 Then
                        For i = k - 1 To 0 Step -1
                            ParallelToBottomXY(0, i) = xsave - Math.Abs(ParallelToBottomXY(0, i) - xsave)
                            ParallelToBottomXY(1, i) = ysave + Math.Abs(ParallelToBottomXY(1, i) - ysave)
                        Next i
                    End If
                    ' Does the same on the right half from index 201, mirroring the points after
                    ' the run so that x stays right of point k and y stays above it.
                    For i = 201 To 399
                        If ParallelToBottomXY(0, i + 1) >= ParallelToBottomXY(0, i) Then
                            xsave = ParallelToBottomXY(0, i + 1)
                            ysave = ParallelToBottomXY(1, i + 1)
                            k = i + 1
                        Else
                            Exit For
                        End If
                    Next i
                    If k < CurveNrPoints Then
                        For i = k + 1 To CurveNrPoints
                            ParallelToBottomXY(0, i) = xsave + Math.Abs(ParallelToBottomXY(0, i) - xsave)
                            ParallelToBottomXY(1, i) = ysave + Math.Abs(ParallelToBottomXY(1, i) - ysave)
                        Next i
                    End If
                End If

        End Select

    End Sub
    ''' <summary>
    ''' Fills ParallelToHeadXY with the top head curve offset by Distance. Positive Distance moves
    ''' points downward and inward, and the method picks its way of offsetting by head style.
    ''' </summary>
    Public Sub CalculateParallelCurveTopHead(Distance As Double, DI As Integer, CalcEllipticalAsIfDish As Boolean)
        'if offset distance = 0, set head xy values as curveXY 

        Dim i, Dir As Integer
        Dim ux, laenge As Double
        Dim uy, dx, HeadOffset, DistHorizontalBeam As Double
        Dim dy As Double
        Dim k As Integer
        Dim DrawEllipsePar, UseStar As Boolean
        Dim ysave, xsave As Double
        Dim DTemp As String


        ' A zero offset gives an exact copy of the head points, even for horizontal vessels.
        If Distance = 0 Then
            'do not use any offset or length and set x y values equal
            For i = 0 To CurveNrPoints
                ParallelToHeadXY(0, i) = HeadXY(0, i)
                ParallelToHeadXY(1, i) = HeadXY(1, i)
            Next
            Exit Sub
        End If
        ' With no head depth or a horizontal vessel, the head is simply lowered by Distance.
        If TopHeadDepth(DI) <= 0 Or HorizontalVessel(DI) = True Then
            For i = 0 To CurveNrPoints
                ParallelToHeadXY(0, i) = HeadXY(0, i)
                ParallelToHeadXY(1, i) = HeadXY(1, i) - Distance
            Next
            Exit Sub
        End If

        DrawEllipsePar = DrawHeadAsEllipse(TopHeadStyle(DI))
        UseStar = False
        Dir = 1

        HeadOffset = Distance

        'first, do for conic and flat heads
        Dim TempHeadOffset As Double = VesselHeight(DI) - HeadOffset
        DTemp = TopHeadStyle(DI)
        ' When asked, ellipse-drawn and hemispherical heads take the Dish branch, and the
        ' fold-back repair is switched off.
        If CalcEllipticalAsIfDish Then
            If DrawHeadAsEllipse(DTemp) Then DTemp = "Dish"

            If TopHeadStyle(DI) = "Hemispherical" Then DTemp = "Dish"

            DrawEllipsePar = False
        End If
        Select Case DTemp
            ' Rebuilds flat and open heads as a level line at the first y minus Distance, spaced
            ' evenly at one 400th of the head's x span. For example, a span from −1 to 1 gives a
            ' step of 0.005.
            Case "Flat", "None (Open)" 'first, do for conic and flat heads
                dx = (HeadXY(0, CurveNrPoints) - HeadXY(0, 0)) / 400
                ParallelToHeadXY(0, 0) = dx + HeadXY(0, 0)
                ParallelToHeadXY(1, 0) = -Distance + HeadXY(1, 0)

                For i = 1 To CurveNrPoints
                    ParallelToHeadXY(0, i) = dx + ParallelToHeadXY(0, i - 1)
                    ParallelToHeadXY(1, i) = ParallelToHeadXY(1, 0)
                Next
                Exit Sub

            ' Conical heads are lowered straight down by Distance, with x unchanged.
            Case "Conical"
                dx = VesselBeam(DI) / 2
                uy = Math.Atan(2 * TopHeadDepth(DI) / dx)
                laenge = HeadOffset / Math.Cos(uy)
                For i = 0 To CurveNrPoints
                    ParallelToHeadXY(0, i) = HeadXY(0, i)
                    ParallelToHeadXY(1, i) = HeadXY(1, i) - Distance
                Next i
                Exit Sub

            ' Moves each point along the normal from its row-4 slope. x moves toward the
            ' centreline and is clamped at 0, and y is capped at TempHeadOffset.
            Case "Dish", "Hemispherical"

                For i = 0 To CurveNrPoints
                        uy = Math.Atan(HeadXY(4, i))

                        dx = HeadOffset * Math.Cos(uy)
                        dy = HeadOffset * Math.Sin(uy)

                        If HeadXY(0, i) < 0 Then
                            ParallelToHeadXY(0, i) = Math.Min(0, -Math.Sign(HeadXY(0, i)) * dx + HeadXY(0, i))
                        Else
                            ParallelToHeadXY(0, i) = Math.Max(0, -Math.Sign(HeadXY(0, i)) * dx + HeadXY(0, i))
                        End If
                        ParallelToHeadXY(1, i) = Math.Min(TempHeadOffset, -Math.Sign(HeadXY(0, i)) * dy + HeadXY(1, i))

                    Next i
                    ' With an inward (negative) offset, point 200 becomes the mean of its
                    ' neighbours plus 1/MtoP, which lifts the centre slightly.
                    If HeadOffset < 0 Then
                        i = 200
                        ParallelToHeadXY(1, i) = 1 / MtoP + (ParallelToHeadXY(1, i - 1) + ParallelToHeadXY(1, i + 1)) / 2
                    End If

                Exit Sub

            ' Uses the same normal offset as the Dish branch for all remaining styles, then
            ' repairs ellipse curves.
            Case Else
                For i = 0 To CurveNrPoints
                        uy = Math.Atan(HeadXY(4, i))

                        dx = HeadOffset * Math.Cos(uy)
                        dy = HeadOffset * Math.Sin(uy)

                        If HeadXY(0, i) < 0 Then
                            ParallelToHeadXY(0, i) = Math.Min(0, -Math.Sign(HeadXY(0, i)) * dx + HeadXY(0, i))
                        Else
                            ParallelToHeadXY(0, i) = Math.Max(0, -Math.Sign(HeadXY(0, i)) * dx + HeadXY(0, i))
                        End If
                        ParallelToHeadXY(1, i) = Math.Min(TempHeadOffset, -Math.Sign(HeadXY(0, i)) * dy + HeadXY(1, i))

                    Next i
                    If HeadOffset < 0 Then
                        i = 200
                        ParallelToHeadXY(1, i) = 1 / MtoP + (ParallelToHeadXY(1, i - 1) + ParallelToHeadXY(1, i + 1)) / 2
                    End If

                ' Uses the same fold-back search as the bottom routine, but mirrors y downward
                ' about the saved point because the head opens downward.
                If DrawEllipsePar Then
                    For i = 199 To 1 Step -1
                        If ParallelToHeadXY(0, i - 1) <= ParallelToHeadXY(0, i) Then
                            xsave = ParallelToHeadXY(0, i - 1)
                            ysave = ParallelToHeadXY(1, i - 1)
                            k = i - 1
                        Else
                            Exit For
                        End If
                    Next i
                    If k > 0 Then
                        For i = k - 1 To 0 Step -1
                            ParallelToHeadXY(0, i) = xsave - Math.Abs(ParallelToHeadXY(0, i) - xsave)
                            ParallelToHeadXY(1, i) = ysave - Math.Abs(ParallelToHeadXY(1, i) - ysave)
                        Next i
                    End If
                    For i = 201 To 399
                        If ParallelToHeadXY(0, i + 1) >= ParallelToHeadXY(0, i) Then
                            xsave = ParallelToHeadXY(0, i + 1)
                            ysave = ParallelToHeadXY(1, i + 1)
                            k = i + 1
                        Else
                            Exit For
                        End If
                    Next i
                    If k < CurveNrPoints Then
                        For i = k + 1 To CurveNrPoints
                            ParallelToHeadXY(0, i) = xsave + Math.Abs(ParallelToHeadXY(0, i) - xsave)
                            ParallelToHeadXY(1, i) = ysave - Math.Abs(ParallelToHeadXY(1, i) - ysave)
                        Next i
                    End If
                End If

        End Select

    End Sub
    Public Sub DrawCurveParallelToBottom(Distance As Double, DI As Integer, PenCurve As Pen, WhereTo As Integer)

        ' Uses a ±10000 x window, no dish override and no pixel offset.
        DrawCurveParallelToBottom(Distance, -10000, 10000, DI, PenCurve, WhereTo, False, 0, 0)
    End Sub
    Public Sub DrawCurveParallelToBottom(Distance As Double, xmin As Double, xmax As Double, DI As Integer, PenCurve As Pen, WhereTo As Integer)

        DrawCurveParallelToBottom(Distance, xmin, xmax, DI, PenCurve, WhereTo, False, 0, 0)
    End Sub
    Public Sub DrawCurveParallelToBottom(Distance As Double, xmin As Double, xmax As Double, DI As Integer, PenCurve As Pen, WhereTo As Integer, xoffset As Integer, yoffset As Integer)

        DrawCurveParallelToBottom(Distance, xmin, xmax, DI, PenCurve, WhereTo, False, xoffset, yoffset)
    End Sub
    ''' <summary>
    ''' Recomputes ParallelToBottomXY on every call, so whatever was in that table before is
    ''' overwritten.
    ''' </summary>
    Public Sub DrawCurveParallelToBottom(Distance As Double, xmin As Double, xmax As Double, DI As Integer, PenCurve As Pen, WhereTo As Integer, CalcEllipticalAsIfDish As Boolean, xoffset As Integer, yoffset As Integer)
        Dim i As Integer
        Dim x1, y1, x2, y2 As Double

        CalculateParallelCurveBottom(Distance, DI, CalcEllipticalAsIfDish)

        For i = 0 To CurveNrPoints - 1
            x1 = ParallelToBottomXY(0, i)
            x2 = ParallelToBottomXY(0, i + 1)
            y1 = ParallelToBottomXY(1, i)
            y2 = ParallelToBottomXY(1, i + 1)

            ' A segment that crosses xmin is trimmed to start at xmin. The trims only work for
            ' segments whose x rises from i to i+1.
            If x1 < xmin And x2 > xmin Then
                y1 = InterpolateLinear(xmin, x1, y1, x2, y2)
                x1 = xmin
            End If
            ' A segment that crosses xmax is trimmed to end at xmax.
            If x1 < xmax And x2 > xmax Then
                y2 = InterpolateLinear(xmax, x1, y1, x2, y2)
                x2 = xmax
            End If

            If x1 >= xmin And x2 <= xmax Then
                ' Only segments fully inside the window are drawn, and zero-width segments are
                ' skipped. xoffset and yoffset are divided by MtoP before they are added to the
                ' coordinates.
                If x1 <> x2 Then LineInM(x1 + xoffset / MtoP, y1 + yoffset / MtoP, x2 + xoffset / MtoP, y2 + yoffset / MtoP, PenCurve, WhereTo)

            End If
        Next

    End Sub

    Public Sub DrawCurveParallelToHead(Distance As Double, DI As Integer, PenCurve As Pen, WhereTo As Integer)
        ' Uses a ±10000 x window.
        DrawCurveParallelToHead(Distance, -10000, 10000, DI, PenCurve, WhereTo)
    End Sub
    Public Sub DrawCurveParallelToHead(Distance As Double, xmin As Double, xmax As Double, DI As Integer, PenCurve As Pen, WhereTo As Integer)

        Dim i As Integer
        Dim x1, y1, x2, y2 As Double

        ' Always calls the head calculation with CalcEllipticalAsIfDish = False and applies no
        ' pixel offset, unlike the bottom version.
        CalculateParallelCurveTopHead(Distance, DI, False)

        For i = 0 To CurveNrPoints - 1
            x1 = ParallelToHeadXY(0, i)
            x2 = ParallelToHeadXY(0, i + 1)
            y1 = ParallelToHeadXY(1, i)
            y2 = ParallelToHeadXY(1, i + 1)

            If x1 < xmin And x2 > xmin Then
                y1 = InterpolateLinear(xmin, x1, y1, x2, y2)
                x1 = xmin
            End If
            If x1 < xmax And x2 > xmax Then
                y2 = InterpolateLinear(xmax, x1, y1, x2, y2)
                x2 = xmax
            End If

            If x1 >= xmin And x2 <= xmax Then
                If x1 <> x2 Then LineInM(x1, y1, x2, y2, PenCurve, WhereTo)

            End If
        Next

    End Sub
    ''' <summary>
    ''' Draws the two vertical straight-side lines from the top of the bottom depth up through
    ''' StraightSide(0, DI), and only for cylindrical or rectangular vessels. It uses its own
    ''' width-1 outline pen, which is disposed at the end.
    ''' </summary>
    Public Sub DrawVesselStraightSide(DI As Integer, PenVessel As Pen, WhereTo As Integer)

        Dim PenOutline As Pen
        Dim x1, y1, x2, y2 As Double

        PenOutline = New Pen(cTsOutline, 1)

        Dim CallingSketchcsr As Integer = 5 'bug fix, CodeTabDrawing does not yet know what sketch control is calling

        If VesselStyleAD(DI) = "Cylindrical" Or (VesselStyleAD(DI) = "Rectangular") Then
            ' The HighSpeed smoothing mode stays set on TankSketchBMP after this method returns.
            TankSketchBMP.SmoothingMode = SmoothingMode.HighSpeed
            ' The left line sits outward by (5 − 1) / 2 = 2 units divided by MtoP, and the right
            ' line by (5 − 2) / 2 = 1.5 units divided by MtoP.
            x1 = -Bm / 2 - Math.Max(0, (CallingSketchcsr - 1) / 2 / MtoP)
            x2 = x1
            y1 = BottomDepth(DI)
            y2 = BottomDepth(DI) + StraightSide(0, DI)
            LineInM(x1, y1, x2, y2, PenOutline, WhereTo)

            x1 = Bm / 2 + Math.Max(0, (CallingSketchcsr - 2) / 2 / MtoP)
            x2 = x1
            LineInM(x1, y1, x2, y2, PenOutline, WhereTo)
        End If
        PenOutline.Dispose()

    End Sub
    Public Sub DrawTheVesselOutline(DI As Integer, PenVessel As Pen, WhereTo As Integer)
        ' Forwards to the four-argument overload with False as the last argument.
        DrawTheVesselOutline(DI, PenVessel, WhereTo, False)
    End Sub
End Module
