' Helpers for a tank sketch: snapping an impeller width to a fixed set of sizes, rotating and
' cropping bitmaps, and building a cavern outline. DrawCavernOutline builds the cavern outline as
' a half-profile of radius and height points from IntCompList. It integrates that profile into a
' volume percentage that it stores in AllData, and can draw the profile mirrored about Xcenter
' onto TankSketchBMP. It reuses the shared PenCavern and BrushCavern fields and the sketch scale
' (MtoP, Xcenter, Ybottom), so those must be set before it runs.
Imports System.Math
Imports System.Drawing.Drawing2D

Partial Module CodeTabDrawing
    ''' <summary>
    ''' Maps the width from ImpWD onto a fixed ladder of values, rounding to the nearest step. Below
    ''' 0.1 the steps are 0.01 apart with cutoffs halfway between them, and above that the spacing
    ''' is uneven. For example, 0.05 returns 0.05 and 0.13 returns 0.132. Anything at or above 0.192
    ''' returns 0.199, and anything below 0.025, including negatives, returns 0.02.
    ''' </summary>
    Public Function HelixSpriteWD(ByVal j As Integer, ByVal DI As Integer) As Double
        Dim ImpWidthInM As Double
        ImpWidthInM = ImpWD(j, DI)
        If ImpWidthInM < 0.025 Then
            Return 0.02
        ElseIf ImpWidthInM < 0.035 Then
            Return 0.03
        ElseIf ImpWidthInM < 0.045 Then
            Return 0.04
        ElseIf ImpWidthInM < 0.055 Then
            Return 0.05
        ElseIf ImpWidthInM < 0.065 Then
            Return 0.06
        ElseIf ImpWidthInM < 0.075 Then
            Return 0.07
        ElseIf ImpWidthInM < 0.085 Then
            Return 0.08
        ElseIf ImpWidthInM < 0.095 Then
            Return 0.09
        ElseIf ImpWidthInM < 0.108 Then
            Return 0.1
        ElseIf ImpWidthInM < 0.124 Then
            Return 0.116
        ElseIf ImpWidthInM < 0.137 Then
            Return 0.132
        ElseIf ImpWidthInM < 0.149 Then
            Return 0.143
        ElseIf ImpWidthInM < 0.164 Then
            Return 0.156
        ElseIf ImpWidthInM < 0.178 Then
            Return 0.172
        ElseIf ImpWidthInM < 0.192 Then
            Return 0.185
        Else
            Return 0.199
        End If
    End Function

    ''' <summary>
    ''' Rotates img by Angle degrees on a large scratch canvas, then copies out just the rotated
    ''' image. The caller owns the returned bitmap. The scratch bitmap and its Graphics are disposed
    ''' here.
    ''' </summary>
    Private Function RotatedImage(ByVal img As System.Drawing.Image, ByVal Angle As Double) As System.Drawing.Bitmap
        Dim RotD As Integer
        ' RotD is the rounded half-diagonal of img, which sizes the scratch canvas. For a 60x80
        ' image the half-diagonal is 50, so the canvas is 200x200.
        RotD = CInt(0.5 + (0.25 * img.Width * img.Width + 0.25 * img.Height * img.Height) ^ 0.5)
        Dim bmp As New Bitmap(4 * RotD, 4 * RotD)
        Dim overallGraphics As System.Drawing.Graphics
        Dim newImage As Bitmap
        Dim srcRect As Rectangle
        Dim SinofAngle As Double = Sin(PI * Angle / 180)
        Dim CosofAngle As Double = Cos(PI * Angle / 180)
        Dim X1, Y1, X2, Y2, x3, y3, x4, y4 As Integer
        Dim XWdAfterRotation, YTopAfterRotation, YHtAfterRotation As Integer
        Dim i As Integer
        ' The unrotated top-left corner is placed so that the image's right edge sits on the
        ' canvas's right edge. The four corners are then moved by the same rotation that
        ' RotateTransform applies about that point. For example, (X2, Y2) becomes (X1 + w·cos,
        ' w·sin).
        X1 = 4 * RotD - img.Width
        Y1 = 0
        X2 = 4 * RotD
        Y2 = 0
        x3 = 4 * RotD
        y3 = img.Height
        x4 = 4 * RotD - img.Width
        y4 = img.Height
        X2 -= CInt(img.Width - (img.Width * CosofAngle))
        Y2 -= CInt((0 - img.Width) * SinofAngle)
        x3 -= CInt(img.Width - ((img.Width * CosofAngle - img.Height * SinofAngle)))
        y3 -= CInt(img.Height - (img.Width * SinofAngle + img.Height * CosofAngle))
        x4 -= CInt(img.Height * SinofAngle)
        y4 -= CInt(img.Height - (img.Height * CosofAngle))
        ' For angles from 0 to 90 degrees, x4 is the leftmost corner and X2 the rightmost, so this
        ' equals w·cos + h·sin. The height is measured from row 0, the top of the canvas.
        XWdAfterRotation = X2 - x4
        YHtAfterRotation = Max(Max(Y2, y3), y4)
        ' Despite its name, this value holds the smallest corner x, and it becomes the left edge
        ' of the source rectangle.
        YTopAfterRotation = Min(Min(x4, x3), X2)
        i = 0
        bmp.SetResolution(img.HorizontalResolution, img.VerticalResolution)
        overallGraphics = System.Drawing.Graphics.FromImage(bmp)
        overallGraphics.TranslateTransform(X1, Y1)
        overallGraphics.RotateTransform(Angle)
        overallGraphics.DrawImage(img, New PointF(0, 0))
        newImage = New Bitmap(XWdAfterRotation, YHtAfterRotation)
        newImage.SetResolution(img.HorizontalResolution, img.VerticalResolution)
        srcRect = New Rectangle(YTopAfterRotation, i, XWdAfterRotation, YHtAfterRotation)
        Using g = Graphics.FromImage(newImage)
            g.DrawImage(bmp, New Rectangle(0, 0, srcRect.Width, srcRect.Height), srcRect, GraphicsUnit.Pixel)
        End Using
        RotatedImage = newImage

        overallGraphics.Dispose()
        bmp.Dispose()
    End Function

    ''' <summary>
    ''' Keeps only the rows from (TopFractionToCrop + 0.5)·Height down to the bottom of the image.
    ''' For a height of 200 and a fraction of 0.1, the copy starts at row 120 and is 80 rows tall.
    ''' If the fraction is 0.5 or more, the height is not positive and the same bmp instance is
    ''' returned instead of a copy.
    ''' </summary>
    Private Function CroppedIntermediateFractionImage(ByRef bmp As Drawing.Bitmap, ByVal TopFractionToCrop As Double) As Drawing.Bitmap
        Dim x As Integer = CInt(0)
        Dim y As Integer = CInt(bmp.Height * (TopFractionToCrop + 0.5))
        Dim width As Integer = CInt(bmp.Width)
        Dim height As Integer = CInt(bmp.Height * (1 - TopFractionToCrop - 0.5))

        If width <= 0 Or height <= 0 Then Return bmp ' to avoid a problem if top frac = 1

        Dim CropRectangle As New Rectangle(x, y, width, height)
        Dim ReturnImage As Bitmap = bmp.Clone(CropRectangle, bmp.PixelFormat)
        ReturnImage.SetResolution(bmp.HorizontalResolution, bmp.VerticalResolution)

        Return ReturnImage
    End Function

    ''' <summary>
    ''' Drops the top TopFractionToCrop of the rows. For a height of 200 and a fraction of 0.25,
    ''' rows 50 to 199 are kept. If the fraction is 1 or more, the original bmp object is returned
    ''' rather than a clone, so callers cannot assume they received a new bitmap.
    ''' </summary>
    Private Function CroppedTopFractionImage(ByRef bmp As Drawing.Bitmap, ByVal TopFractionToCrop As Double) As Drawing.Bitmap
        Dim x As Integer = CInt(0)
        Dim y As Integer = CInt(bmp.Height * TopFractionToCrop)
        Dim width As Integer = CInt(bmp.Width)
        Dim height As Integer = CInt(bmp.Height * (1 - TopFractionToCrop))

        If width <= 0 Or height <= 0 Then Return bmp ' to avoid a problem if top frac = 1

        Dim CropRectangle As New Rectangle(x, y, width, height)
        Dim ReturnImage As Bitmap = bmp.Clone(CropRectangle, bmp.PixelFormat)
        ReturnImage.SetResolution(bmp.HorizontalResolution, bmp.VerticalResolution)

        Return ReturnImage
    End Function

    ''' <summary>
    ''' Clones the given rectangle, keeping the pixel format and resolution. A zero or negative size
    ''' returns the original bmp instance unchanged.
    ''' </summary>
    Private Function CroppedImage(ByRef bmp As Drawing.Bitmap, ByVal cropX As Integer, ByVal cropY As Integer, ByVal cropWidth As Integer, ByVal cropHeight As Integer) As Drawing.Bitmap
        If cropWidth <= 0 Or cropHeight <= 0 Then Return bmp

        Dim CropRectangle As New Rectangle(cropX, cropY, cropWidth, cropHeight)
        Dim ReturnImage As Bitmap = bmp.Clone(CropRectangle, bmp.PixelFormat)
        ReturnImage.SetResolution(bmp.HorizontalResolution, bmp.VerticalResolution)

        Return ReturnImage
    End Function
    ''' <summary>
    ''' Computes and draws the cavern outline.
    ''' </summary>
    Public Sub DrawCavernOutline(ByVal DI As Integer, ByVal WhereTo As Integer)
        DrawCavernOutline(DI, WhereTo, False)
    End Sub
    ''' <summary>
    ''' Stores the cavern size in AllData at indices 2050, 2051 and 1078. When
    ''' CalcVolumeOnlyDoNotDraw is False and the conditions further down hold, it also draws the
    ''' outline or the filled cavern.
    ''' </summary>
    Public Sub DrawCavernOutline(ByVal DI As Integer, ByVal WhereTo As Integer, ByVal CalcVolumeOnlyDoNotDraw As Boolean)
        Dim J As Integer
        Dim X1, X2, Y1, Y2 As Double
        Dim xyPts(200, 1) As Double
        Dim i, NumPts As Integer
        Dim Volume As Double = 0
        Dim Xshift, dYt As Double
        ' The profile is only built for a Yield Stress fluid with positive power, operating volume
        ' and yield stress. Otherwise all three results are set to 100.
        If ViscosityModel(0, DI) <> "Yield Stress" Or PowerTotal(DI) <= 0 Or VolumeOperating(DI) <= 0 Or YieldStress(0, DI) <= 0 Then
            AllData(2050, DI) = 100
            AllData(2051, DI) = 100
            AllData(1078, DI) = 100
            Exit Sub
        End If
        ' Non-cylindrical vessels, off-centre drives and side-entering drives all skip the
        ' profile. Instead they take the value from CalcCavernSizeInPCTforEquivalentVesselHT1andRT
        ' and leave index 2050 blank.
        If VesselStyle(DI) <> "Cylindrical" Then
            AllData(2050, DI) = ""
            AllData(2051, DI) = CalcCavernSizeInPCTforEquivalentVesselHT1andRT(DI)
            AllData(1078, DI) = AllData(2051, DI)
            Exit Sub
        End If
        For J = 0 To 3
            If DriveSet(J, DI) = True And Abs(DriveOffCenter(J, DI)) > 0.0001 Then
                AllData(2050, DI) = ""
                AllData(2051, DI) = CalcCavernSizeInPCTforEquivalentVesselHT1andRT(DI)
                AllData(1078, DI) = AllData(2051, DI)
                Exit Sub
            End If
            If DriveSet(J, DI) = True And DriveStyle(J, DI) = "Side Entering" Then ' only handle side mounted as one mixer at this time
                AllData(2050, DI) = ""
                AllData(2051, DI) = CalcCavernSizeInPCTforEquivalentVesselHT1andRT(DI)
                AllData(1078, DI) = AllData(2051, DI)
                Exit Sub
            End If
        Next
        ' Called before IntCompList is read below.
        CalcCavernSizes(DI)

        ' If any set impeller is a Viscous style other than Auger, the routine still computes the
        ' volume but draws nothing.
        For J = 0 To 7
            If ImpSet(J, DI) = True Then
                If ImpellerStyleAD(J, DI) = "Viscous" And ImpellerTypeAD(J, DI) <> "Auger" Then
                    CalcVolumeOnlyDoNotDraw = True
                End If
            End If
        Next J

        PenCavern = New System.Drawing.Pen(Color.Blue, 1)
        PenCavern.Width = 1
        PenCavern.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        BrushCavern = New SolidBrush(cTsLiquidFill)
        ' xyPts holds (radius, height) pairs in metres, starting at the origin. The loop below
        ' appends two points per qualifying entry, plus two more whenever a gap opens between
        ' entries.
        xyPts(0, 0) = 0
        xyPts(0, 1) = 0
        NumPts = 1
        Dim XT, XT2, YT, YT2 As Integer
        Dim CavSizeAvg As Double

        ' Each entry with flag 1 and a centre height (column 5 plus half of column 4) below the
        ' liquid level adds a band. The band's radius is 0.52 × column 15, capped at half the
        ' effective diameter. Its vertical extent is column 16, centred on that height. For
        ' example, radius 0.5, centre 1.0 and extent 0.4 give the points (0.5, 0.8) and (0.5,
        ' 1.2).
        For J = 0 To IntCompEntries
            If IntCompList(0, J) = 1 Then
                If IntCompList(5, J) + 0.5 * IntCompList(4, J) < LevelOperating(DI) Then
                    ' The first band moves the start point up the axis to the band's bottom edge.
                    ' i is never assigned before this point, so it starts at VB's default of 0.
                    If i = 0 Then
                        X1 = Min(IntCompList(15, J) * 0.52, VesselEffectiveDiameter(DI) / 2)
                        Y1 = Min((IntCompList(5, J) + 0.5 * IntCompList(4, J) - 0.5 * IntCompList(16, J)), LevelOperating(DI))
                        xyPts(0, 0) = 0
                        xyPts(0, 1) = Y1
                        NumPts = 1
                    End If
                    ' If the next band starts above the previous top, the profile returns to the
                    ' axis, at radius 0, at both heights. This closes the gap so it adds no
                    ' volume.
                    If i > 0 Then
                        Y1 = Min(xyPts(NumPts - 1, 1), LevelOperating(DI))
                        Y2 = Min(IntCompList(5, J) + 0.5 * IntCompList(4, J) - 0.5 * IntCompList(16, J), LevelOperating(DI))
                        If Y2 > Y1 Then
                            xyPts(NumPts, 0) = 0
                            xyPts(NumPts, 1) = Y1
                            NumPts = NumPts + 1
                            xyPts(NumPts, 0) = 0
                            xyPts(NumPts, 1) = Y2
                            NumPts = NumPts + 1
                        End If
                    End If
                    X2 = Min(IntCompList(15, J) * 0.52, VesselEffectiveDiameter(DI) / 2)
                    ' Each height is kept between the previous point's height and the liquid
                    ' level, so the profile never goes downward. It is also kept no lower than
                    ' BottomDepth scaled by the ratio of column 15 to the vessel diameter.
                    Y2 = Min(Max(IntCompList(5, J) + 0.5 * IntCompList(4, J) - 0.5 * IntCompList(16, J), xyPts(NumPts - 1, 1)), LevelOperating(DI))
                    Y2 = Max(Y2, BottomDepth(DI) * IntCompList(15, J) / VesselEffectiveDiameter(DI))
                    xyPts(NumPts, 0) = X2
                    xyPts(NumPts, 1) = Y2
                    NumPts = NumPts + 1
                    X2 = Min(IntCompList(15, J) * 0.52, VesselEffectiveDiameter(DI) / 2)
                    Y2 = Min(Max(IntCompList(5, J) + 0.5 * IntCompList(4, J) + 0.5 * IntCompList(16, J), xyPts(NumPts - 1, 1)), LevelOperating(DI))
                    Y2 = Max(Y2, BottomDepth(DI) * IntCompList(15, J) / VesselEffectiveDiameter(DI))
                    xyPts(NumPts, 0) = X2
                    xyPts(NumPts, 1) = Y2
                    NumPts = NumPts + 1
                    i = i + 1
                End If
            End If
        Next
        ' Closes the top back to the axis so the last band ends with a horizontal segment.
        If xyPts(NumPts - 1, 1) < LevelOperating(DI) Then
            xyPts(NumPts, 0) = 0
            xyPts(NumPts, 1) = xyPts(NumPts - 1, 1)
            NumPts = NumPts + 1
        End If
        For J = 1 To NumPts - 1 ' volume calculated is for existing cavern, assume no cavern if impeller is not rotating
            X1 = xyPts(J - 1, 0)
            Y1 = xyPts(J - 1, 1)
            X2 = xyPts(J, 0)
            Y2 = xyPts(J, 1)
            ' Adds the volume of each segment using the average of its two disc areas. Horizontal
            ' segments add nothing. For (0.5, 0.8) to (0.5, 1.2), the result is π/2 × 0.5 × 0.4 ≈
            ' 0.314, which is the same as π·0.25·0.4.
            Volume = Volume + PI / 2 * (X1 * X1 + X2 * X2) * (Y2 - Y1)
        Next
        CavSizeAvg = 100 * Volume / VolumeOperating(DI)
        'Checking cavern percent to cover the more common smaller cavern cases
        If CavSizeAvg > 95 And CavSizeAvg < 100 Then
            AllData(2050, DI) = Max(CavSizeAvg, CalcCavernSizeInPCTforEquivalentVesselHT1andRT(DI))
        Else
            AllData(2050, DI) = CavSizeAvg
        End If
        AllData(1078, DI) = AllData(2050, DI)
        ' Drawing also requires CavernVolumePct below 98 and no horizontal shaft.
        If CalcVolumeOnlyDoNotDraw = False And CavernVolumePct(DI) < 98 And HasHorizontalShaft(DI) = False Then
            PenCavern.Color = Color.LightGray
            PenCavern.Width = 1
            For J = 1 To NumPts - 1
                X1 = xyPts(J - 1, 0)
                Y1 = xyPts(J - 1, 1)
                X2 = xyPts(J, 0)
                Y2 = xyPts(J, 1)
                ' Metres are converted to pixels from Xcenter and Ybottom. Absolute values put
                ' every point on the left half, and the right half is produced by mirroring.
                XT = CInt(Xcenter - Abs(X1) * MtoP)
                YT = CInt(Ybottom - Abs(Y1) * MtoP)
                XT2 = CInt(Xcenter - Abs(X2) * MtoP)
                YT2 = CInt(Ybottom - Abs(Y2) * MtoP)
                ' Segments with either end below 20% of BottomDepth are skipped.
                If Y1 >= 0.2 * BottomDepth(DI) And Y2 >= 0.2 * BottomDepth(DI) Then
                    If DrawWithColors = True Then
                        ' Fills a band that is symmetric about Xcenter and spans the left point to
                        ' its mirror. The band is inset by one pixel on each side and made two
                        ' pixels shorter in height.
                        TankSketchBMP.FillRectangle(BrushCavern, XT + 1, Min(YT, YT2), CInt(2 * Abs(Xcenter - XT) - 2), Max(0, (Abs(YT2 - YT)) - 2))
                    Else
                        LineInM(X1, Y1, X2, Y2, PenCavern, WhereTo)
                        LineInM(-X1, Y1, -X2, Y2, PenCavern, WhereTo)
                    End If
                End If
            Next J
            PenCavern.Color = Color.Gray
            PenCavern.Width = 1
            ' The second, darker pass redraws each segment offset by 2 pixels. X is pushed
            ' outward, clamped to the vessel radius. Y moves down for segments that widen and up
            ' for those that narrow, clamped between 0 and the liquid level.
            For J = 1 To NumPts - 1
                X1 = xyPts(J - 1, 0)
                Y1 = xyPts(J - 1, 1)
                X2 = xyPts(J, 0)
                Y2 = xyPts(J, 1)
                If Y1 >= 0.2 * BottomDepth(DI) And Y2 >= 0.2 * BottomDepth(DI) Then
                    Xshift = 0
                    If X2 > X1 Then Xshift = -2 / MtoP
                    If X2 < X1 Then Xshift = 2 / MtoP
                    Y1 = Max(0, Min(Y1 + Xshift, LevelOperating(DI)))
                    Y2 = Max(0, Min(Y2 + Xshift, LevelOperating(DI)))
                    dYt = 2 / MtoP
                    If X1 > 0 Then X1 = Max(0, Min(X1 + dYt, 0.5 * VesselEffectiveDiameter(DI)))
                    If X2 > 0 Then X2 = Max(0, Min(X2 + dYt, 0.5 * VesselEffectiveDiameter(DI)))
                    XT = CInt(Xcenter - Abs(X1) * MtoP) + 1
                    YT = CInt(Ybottom - Abs(Y1) * MtoP) + 1
                    XT2 = CInt(Xcenter - Abs(X2) * MtoP) - 2
                    YT2 = CInt(Ybottom - Abs(Y2) * MtoP) - 2
                    If DrawWithColors = True Then
                        TankSketchBMP.FillRectangle(BrushCavern, XT + 1, Min(YT, YT2), CInt(2 * Abs(Xcenter - XT) - 2), Max(0, (Abs(YT2 - YT)) - 2))
                    Else
                        LineInM(X1, Y1, X2, Y2, PenCavern, WhereTo)
                        LineInM(-X1, Y1, -X2, Y2, PenCavern, WhereTo)
                    End If
                End If
            Next J
            If DrawWithColors = True Then

                Dim LevelOperatingPixels As Integer = CInt(Ybottom - LevelOperating(DI) * MtoP)
                Dim ExtraYNeededInPixels As Integer = 0

                ' In colour mode, each non-Viscous impeller band is also filled at its full width
                ' (column 15). Column 1 gives the impeller index passed to ImpStyle and ImpHeight.
                For J = 0 To IntCompEntries
                    If CInt(IntCompList(0, J)) = 1 Then
                        If ImpStyle(CInt(IntCompList(1, J)), DI) <> "Viscous" Then
                            'Rectangle information
                            Dim X As Integer = CInt(Xcenter - 0.5 * IntCompList(15, J) * MtoP)
                            Dim Y As Integer = CInt(Ybottom - IntCompList(5, J) * MtoP - 0.5 * ImpHeight(CInt(IntCompList(1, J)), DI) * MtoP - 0.5 * IntCompList(16, J) * MtoP)

                            ' Clips the rectangle's top to the liquid level and reduces its height
                            ' by the amount clipped, so the fill never rises above the liquid
                            ' surface.
                            If Y < LevelOperatingPixels Then

                                ExtraYNeededInPixels = LevelOperatingPixels - Y

                                Y = LevelOperatingPixels
                            Else
                                ExtraYNeededInPixels = 0
                            End If

                            Dim Width As Integer = CInt(IntCompList(15, J) * MtoP)
                            Dim Height As Integer = CInt(IntCompList(16, J) * MtoP - ExtraYNeededInPixels)

                            TankSketchBMP.FillRectangle(BrushCavern, X, Y, Width, Height)
                        End If
                    End If
                Next J

                'Clean up pass
                'Now that we've added the drawing part, we need to cleanup the colors outside of the cavern
                DrawColoredLiquidCleanupColorsOutsideOfVessel(DI, WhereTo)
            End If
        End If
    End Sub

End Module
