Partial Module CodeTabDrawing

    ' XY-data for bottom curve, for drawing and computations
    ' XY-data for parallel to bottom curve, for drawing and computations

    ''' <summary>
    ''' Fills rows 0 (x) and 1 (y) of ParallelToBottomXY for every point from BottomXY, which
    ''' must already hold the bottom curve for the same DI. Every path ends with
    ''' LimitParallelCurveToAnchorInside, so any new branch should call it too.
    ''' </summary>
    Public Sub CalculateParallelCurveToAnchorInside(ByVal i As Integer, ByVal DI As Integer)
        'Aim: Calculate the curve parallel to bottom curve at depth ImpLowestClearance(i) + ImpBladeWidth(i)

        Dim Intablebottomheight As Double

        Dim Impladewidth As Double = ImpBladeWidth(i, DI)
        Dim IMPrighttopy As Double
        ' maximum clearance possible, given cargo tank height etc.
        Dim MaxClearance As Double = 0.5 * (VesselDrawBeamBottom(DI) - ImpD(i, DI)) + ImpBladeWidth(i, DI)
        Dim PointNr As Integer
        Dim Height As Double = ImpLowestClearance(i, DI) + Impladewidth ' original depth

        ' For example, bottom beam 2.0, impeller diameter 1.6 and blade width 0.1 give a
        ' MaxClearance of 0.3, so a Height of 0.5 is cut to 0.3.
        Intablebottomheight = Math.Min(Height, MaxClearance)

        If (BottomDepth(DI) <= 0 Or VesselDrawBeamBottom(DI) <= 0 Or HorizontalVessel(DI) = True) Then
            ' no drawing of bottom curve,
            ' limit parallel to anchor inside takes care of this

            For PointNr = 0 To CurveNrPoints
                ' same x-values as bottom
                ParallelToBottomXY(0, PointNr) = BottomXY(0, PointNr)
                ParallelToBottomXY(1, PointNr) = BottomXY(1, PointNr) + Intablebottomheight
            Next

            LimitParallelCurveToAnchorInside(i, DI)
            Exit Sub

        ElseIf Intablebottomheight = 0 Then
            For PointNr = 0 To CurveNrPoints
                ParallelToBottomXY(0, PointNr) = BottomXY(0, PointNr)
                ParallelToBottomXY(1, PointNr) = BottomXY(1, PointNr)
            Next

            LimitParallelCurveToAnchorInside(i, DI)
            Exit Sub

        ElseIf BottomStyle(DI) = "Flat" Or BottomStyle(DI).Contains("Angled Front") Or BottomStyle(DI).Contains("Angled Back") Then
            For PointNr = 0 To CurveNrPoints
                ParallelToBottomXY(0, PointNr) = BottomXY(0, PointNr)
                ' Here y is the offset alone, not added to the bottom y. These styles are
                ' caught before the Select Case, so they never reach the blended path.
                ParallelToBottomXY(1, PointNr) = Intablebottomheight
            Next
            LimitParallelCurveToAnchorInside(i, DI)
            Exit Sub

        End If

        Dim AngleMinusPI2_ As Double
        Dim angletopoint0 As Double
        Dim deltax As Double
        Dim deltay As Double
        Dim oneortwo As Integer = 1
        Dim vesselbeamoraftbeam As Double
        Select Case BottomStyle(DI)

            Case "Angled Left to Right", "Angled Right to Left"
                ' entire parallel curve
                angletopoint0 = Math.Atan(BottomDepth(DI) / VesselDrawBeamBottom(DI))
                ' A vertical shift of offset / cos(slope) keeps the perpendicular distance
                ' equal to the offset. For example, depth 1 and beam 1 give 45 degrees, so 0.3
                ' becomes about 0.424.
                AngleMinusPI2_ = Intablebottomheight / Math.Cos(angletopoint0)

                For PointNr = 0 To CurveNrPoints
                    ParallelToBottomXY(0, PointNr) = BottomXY(0, PointNr)
                    ParallelToBottomXY(1, PointNr) = AngleMinusPI2_ + BottomXY(1, PointNr)
                Next
                LimitParallelCurveToAnchorInside(i, DI)
                Exit Sub

            Case "Conical"
                ' entire parallel curve

                'however, beam aft may vary with depth if three level vessel
                vesselbeamoraftbeam = VesselBeam(DI) / 2.0

                If ThreeLevelVessel(DI) Then
                    vesselbeamoraftbeam = VesselT(1, DI) / 2.0
                End If

                ' the angle that bottom curve makes with horizontal, top right corner as reference
                angletopoint0 = Math.Atan(BottomDepth(DI) / vesselbeamoraftbeam)

                AngleMinusPI2_ = Intablebottomheight / Math.Cos(angletopoint0)

                For PointNr = 0 To CurveNrPoints
                    ParallelToBottomXY(0, PointNr) = BottomXY(0, PointNr)
                    ParallelToBottomXY(1, PointNr) = BottomXY(1, PointNr) + AngleMinusPI2_
                Next
                LimitParallelCurveToAnchorInside(i, DI)
                Exit Sub

            Case Else
                ' blended cylindrical:

                IMPrighttopy = 0.0
                ' height to lowest clearance + height to blade bottom
                If Height > MaxClearance Then
                    ' The part of the requested depth cut off by MaxClearance is added back
                    ' vertically. For example, Height 0.5 with MaxClearance 0.3 gives 0.2.
                    IMPrighttopy = Height - MaxClearance
                End If

                For PointNr = 0 To CurveNrPoints
                    'the angle that bottom curve makes with horizontal, right side
                    angletopoint0 = Math.Atan(BottomXY(4, PointNr))

                    deltax = Intablebottomheight * Math.Cos(angletopoint0)
                    deltay = Intablebottomheight * Math.Sin(angletopoint0)
                    ' This is +1 left of the axis, -1 right of it and 0 on it, so offsets
                    ' point toward x = 0 and vanish at the axis.
                    oneortwo = -Math.Sign(BottomXY(0, PointNr))

                    ' x-values
                    If BottomXY(0, PointNr) < 0 Then
                        ' The clamp stops left-half points from crossing to x > 0 when the
                        ' offset exceeds their distance to the axis.
                        ParallelToBottomXY(0, PointNr) = Math.Min(0.0, oneortwo * deltax + BottomXY(0, PointNr))
                    Else
                        ParallelToBottomXY(0, PointNr) = Math.Max(0.0, oneortwo * deltax + BottomXY(0, PointNr))
                    End If
                    'y-values
                    ParallelToBottomXY(1, PointNr) = Math.Max(Height, oneortwo * deltay + BottomXY(1, PointNr) + IMPrighttopy)
                Next

                ' smooth
                For PointNr = 202 To CurveNrPoints
                    ' Running maximum from point 202 outward keeps the right half's x and y
                    ' from ever decreasing, which removes folds where clamped offset points
                    ' double back. Points 199 to 201 act as seeds.
                    ParallelToBottomXY(0, PointNr) = Math.Max(ParallelToBottomXY(0, PointNr), ParallelToBottomXY(0, PointNr - 1))
                    ParallelToBottomXY(1, PointNr) = Math.Max(ParallelToBottomXY(1, PointNr), ParallelToBottomXY(1, PointNr - 1))
                Next
                For PointNr = 198 To 0 Step -1
                    ' Mirror of the right-half pass: going left from point 198 to 0, x never
                    ' increases and y never decreases.
                    ParallelToBottomXY(0, PointNr) = Math.Min(ParallelToBottomXY(0, PointNr), ParallelToBottomXY(0, PointNr + 1))
                    ParallelToBottomXY(1, PointNr) = Math.Max(ParallelToBottomXY(1, PointNr), ParallelToBottomXY(1, PointNr + 1))
                Next

        End Select
        ' parallel end

        ' limit to tank level and bulkheads
        LimitParallelCurveToAnchorInside(i, DI)

    End Sub

End Module
