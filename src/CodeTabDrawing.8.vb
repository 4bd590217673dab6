' Draws agitator shafts and top nozzles onto the tank sketch bitmap, and supplies helpers that
' decide whether shafts and flat baffles are drawn and how baffle sketches are rotated. Dimensions
' in metres are turned into pixels with MtoP and placed relative to Xcenter and Ybottom. Image y
' grows downward, so heights above the bottom are subtracted from Ybottom. Each sprite is copied
' into KM_Buffer.PbBuffer.BackgroundImage and then into TankSketchBMP through the shared MySprite
' and MySpriteRectangle, so those module fields are overwritten on every draw. Where a shaft meets
' the vessel bottom or head, the outline is repainted by calling CalculateBottomTopHeadCurves
' before DrawCurveParallelToBottom or DrawCurveParallelToHead.
Imports System.Drawing.Drawing2D

Partial Module CodeTabDrawing

#Region "Draw Shaft"

    ''' <summary>
    ''' Draws the shaft sprite for each of the four drive slots of vessel DI that OKtoDrawShaft
    ''' accepts and whose DriveAngle is zero. It handles three cases: side entering, horizontal
    ''' shaft, and top entering (the default). A second pass then repaints the bottom outline where
    ''' top-entering shafts reach into the bottom head of vertical vessels.
    ''' </summary>
    Public Sub DrawShaft(DI As Integer, ThePen As Pen, WhereTo As Integer)

        Dim J As Integer = 0
        Dim k As Integer = 0
        ' These locals are reused with different roles per branch; for example dHeight is the
        ' sprite width in the side and horizontal branches but the shaft width in the top-entering
        ' branch, and dTopY is a sprite height.
        Dim dHeight, dTopY, dTopX, ImpA, TopX, sDH As Double
        Dim LenP As Double
        Dim l As Integer
        Dim JJ, NrPenStyles, ImpellerNr As Integer
        Dim xNozzleStart, xNozzleEnd, yCurve As Double
        Dim yAdjust As Double
        Dim ThePenloc As New Pen(cWhite, 1)

        ' Every sprite size below is clamped to at most Bm so a bad shaft diameter cannot produce
        ' a sprite wider than this bound.
        ImpA = Bm

        For JJ = 0 To 3
            If Not OKtoDrawShaft(JJ, DI) Then Continue For
            If DriveAngle(JJ, DI) <> 0 Then Continue For
            If DriveStyle(JJ, DI) = "Side Entering" Then
                For J = 0 To IntCompEntries
                    ' Finds the first entry whose row 0 equals 1 and whose row 1 names an impeller
                    ' connected to drive JJ; J is left on that entry and is read again for the
                    ' vertical placement below.
                    If CInt(IntCompList(0, J)) = 1 AndAlso ImpConnectedDrive(CInt(IntCompList(1, J)), DI) = JJ Then
                        ImpellerNr = CInt(IntCompList(1, J))
                        Exit For
                    End If
                Next
                KM_Buffer.PbBuffer.BackgroundImage = My.Forms.KM_Sprites_Vessels.KmShaftSide.BackgroundImage
                ' Shaft length runs from the inboard side of the impeller (0.4 of its height past
                ' the offset) out to Bm/2. Example: Bm=2, offset 0.5, ImpHeight 0.2 gives
                ' 1-0.5+0.08=0.58 m, which is 58 px at MtoP=100.
                dHeight = Bm / 2 - Math.Abs(DriveOffCenter(JJ, DI)) + 0.4 * ImpHeight(ImpellerNr, DI)
                dHeight = CInt(dHeight * MtoP)
                dTopY = Math.Min(Math.Max(0, ShaftDiameter(JJ, DI)), ImpA)
                dTopY = CInt(MtoP * dTopY)
                ' For a positive offset the sprite starts 0.42 m (in the example) right of Xcenter
                ' and ends at Xcenter+Bm/2·MtoP. For a negative offset the width is subtracted so
                ' the sprite ends at the impeller side and starts at Xcenter−Bm/2·MtoP.
                If DriveOffCenter(JJ, DI) > 0 Then
                    dTopX = DriveOffCenter(JJ, DI) - 0.4 * ImpHeight(ImpellerNr, DI)
                    dTopX = CInt(Xcenter + dTopX * MtoP)
                Else
                    dTopX = DriveOffCenter(JJ, DI) + 0.4 * ImpHeight(ImpellerNr, DI)
                    dTopX = CInt(Xcenter - dHeight + dTopX * MtoP)
                End If
                ' Centres the sprite vertically on the elevation given by rows 5 and 3 of the
                ' matched entry, half the shaft diameter above and below.
                sDH = CInt(Ybottom - 0.5 * dTopY - IntCompList(5, J) * MtoP - 0.5 * IntCompList(3, J) * MtoP)

                MySprite = KM_Buffer.PbBuffer.BackgroundImage
                MySpriteRectangle = New Rectangle(dTopX, sDH, dHeight, dTopY)
                TankSketchBMP.DrawImage(MySprite, MySpriteRectangle)
            ElseIf DriveStyle(JJ, DI) = "Horizontal Shaft" Then
                ' Must run first because it fills ShaftLengthAD and ShaftOffBottom, which are read
                ' in the following lines.
                CalculateShaftLengthAndOffBottomDistance(JJ, DI)
                TopX = -0.5 * ShaftLengthAD(JJ, DI)
                ' The shaft is centred on Xcenter and inset 2 px at each end, since the width
                ' below is reduced by 4 px. Example: length 1 m at MtoP=100 gives left Xcenter−48
                ' and width 96.
                TopX = CInt(Xcenter + TopX * MtoP + (2))
                ' The top edge sits half a diameter above ShaftOffBottom, so the shaft's centre
                ' line lies at the off-bottom distance.
                sDH = ShaftOffBottom(JJ, DI) + 0.5 * ShaftDiameter(JJ, DI)
                sDH = CInt(Ybottom - sDH * MtoP)
                dHeight = ShaftLengthAD(JJ, DI)
                dHeight = CInt(MtoP * dHeight - 4)
                dTopY = ShaftDiameter(JJ, DI)
                dTopY = CInt(MtoP * dTopY)
                KM_Buffer.PbBuffer.BackgroundImage = My.Forms.KM_Sprites_Vessels.KmShaftSide.BackgroundImage
                MySprite = KM_Buffer.PbBuffer.BackgroundImage
                MySpriteRectangle = New Rectangle(TopX, sDH, dHeight, dTopY)
                TankSketchBMP.DrawImage(MySprite, MySpriteRectangle)
            Else  ' default case : Shaft Entering at Top

                ' A top-entering rotor-stator drive is drawn as three parallel shafts: one central
                ' and two offset by ±0.4·ImpD. If no rotor-stator impeller index exists
                ' (negative), it falls back to one shaft.
                If DriveHasRotorStator(JJ, DI) And DriveStyle(JJ, DI).ToUpper.Contains("TOP") Then
                    NrPenStyles = 3
                    ImpellerNr = ImpNrRotorStator(JJ, DI)
                    If ImpellerNr < 0 Then NrPenStyles = 1
                Else
                    NrPenStyles = 1
                End If

                For l = 1 To NrPenStyles
                    KM_Buffer.PbBuffer.BackgroundImage = My.Forms.KM_Sprites_Vessels.PbShaftA.BackgroundImage

                    ' LenP keeps the unscaled width in metres so that TopX below can centre the
                    ' sprite before conversion to pixels.
                    dHeight = Math.Min(Math.Max(0, ShaftDiameter(JJ, DI)), ImpA)
                    LenP = dHeight
                    If NrPenStyles = 3 Then
                        ' For rotor-stator drives the width is held between 0.1 and 0.2 of the
                        ' impeller diameter, and the outer shafts are 70% of that. Example:
                        ' diameter 0.05, ImpD 0.4 clamps to 0.05 m, and the outer shafts become
                        ' 0.035 m.
                        dHeight = Math.Min(dHeight, 0.2 * ImpD(ImpellerNr, DI))
                        dHeight = Math.Max(dHeight, 0.1 * ImpD(ImpellerNr, DI))
                        If l > 1 Then dHeight = 0.7 * dHeight
                        LenP = dHeight
                    End If
                    dHeight = CInt(dHeight * MtoP)
                    ' A manually set top-entering length spans from the off-bottom point to
                    ' VesselHeight. Otherwise the span between the highest and lowest shaft points
                    ' is used; rotor-stator drives always use the VesselHeight form.
                    If DriveStyle(JJ, DI) = "Top Entering" And Not AutomaticShaftLengthAD(JJ, DI) Then
                        dTopY = VesselHeight(DI) - ShaftOffBottom(JJ, DI)
                    Else
                        dTopY = Math.Abs(ShaftYHighest(JJ, DI, True) - ShaftYLowest(JJ, DI, True))
                    End If
                    If NrPenStyles = 3 Then
                        dTopY = VesselHeight(DI) - ShaftOffBottom(JJ, DI)
                    End If
                    ' The extra pixel makes the sprite overlap the part it meets below, so no gap
                    ' appears after integer rounding.
                    dTopY = CInt(dTopY * MtoP) + 1

                    If DriveShaftSteadyBearing(JJ, DI) And DriveStyle(JJ, DI) = "Top Entering" And AppMain.TsDrawBearing.Checked And False And ShaftDiameter(JJ, DI) <= 0.1 * VesselDrawBeamBottom(DI) Then dTopY -= 2

                    ' Subtracting half the width centres the sprite on DriveOffCenter. Passes 2
                    ' and 3 shift it left and right by 0.4·ImpD for the outer rotor-stator shafts.
                    TopX = -Math.Min(Math.Max(0, LenP), ImpA) / 2
                    Select Case l
                        Case 2 : TopX -= 0.4 * ImpD(ImpellerNr, DI)
                        Case 3 : TopX += 0.4 * ImpD(ImpellerNr, DI)
                    End Select
                    TopX += DriveOffCenter(JJ, DI)
                    TopX = CInt(Xcenter + TopX * MtoP)

                    ' The top edge starts at the shaft's highest point, or at the vessel top for
                    ' rotor-stator drives, and is lifted 2 px.
                    sDH = ShaftYHighest(JJ, DI, True)
                    If NrPenStyles = 3 Then sDH = VesselHeight(DI)
                    sDH = CInt(Ybottom - sDH * MtoP) - 2
                    yAdjust = 0
                    ' On vertical round vessels with a top head, yAdjust is the pixel drop from
                    ' VesselHeight to the highest head point under the sprite's left edge, right
                    ' edge and centre. The sprite top is moved down by yAdjust and its height
                    ' reduced by the same amount, so the shaft starts at the head surface while
                    ' its bottom stays put.
                    If Not HorizontalVessel(DI) And Not RectangularVessel(DI) Then
                        xNozzleStart = DriveOffCenter(JJ, DI)
                        xNozzleEnd = dHeight
                        ' For rotor-stator drives the sampled width is 0.8·ImpD, which covers both
                        ' outer shafts at ±0.4·ImpD. xNozzleEnd is in pixels, hence the division
                        ' by MtoP when sampling the head.
                        If NrPenStyles = 3 Then xNozzleEnd = 0.8 * ImpD(ImpellerNr, DI) * MtoP
                        If TopHeadDepth(DI) > 0 Then
                            yAdjust = HeadYatX(xNozzleStart - 0.5 * xNozzleEnd / MtoP, DI)
                            yAdjust = Math.Max(yAdjust, HeadYatX(xNozzleStart + 0.5 * xNozzleEnd / MtoP, DI))
                            yAdjust = Math.Max(yAdjust, HeadYatX(xNozzleStart, DI))
                            yAdjust = VesselHeight(DI) - yAdjust
                            yAdjust = yAdjust * MtoP - 1
                        End If
                    End If
                    MySpriteRectangle = New Rectangle(TopX, sDH + yAdjust, dHeight, dTopY - yAdjust)
                    MySprite = KM_Buffer.PbBuffer.BackgroundImage
                    TankSketchBMP.DrawImage(MySprite, MySpriteRectangle)

                    If DriveShaftSteadyBearing(JJ, DI) And DriveStyle(JJ, DI) = "Top Entering" And AppMain.TsDrawBearing.Checked And False And ShaftDiameter(JJ, DI) <= 0.1 * VesselDrawBeamBottom(DI) Then
                        If LicensedToNorleZa() Then
                            If Not DrawWithColors Then
                                KM_Buffer.PbBuffer.BackgroundImage = My.Forms.KM_Sprites_Manufacturer_P.SteadyBearingProDoMixWhite.BackgroundImage
                            ElseIf ViscosityModel(0, DI) = "Yield Stress" And CavernVolumePct(DI) < 100 Then
                                KM_Buffer.PbBuffer.BackgroundImage = My.Forms.KM_Sprites_Manufacturer_P.SteadyBearingProDoMixStagnant.BackgroundImage
                            Else
                                KM_Buffer.PbBuffer.BackgroundImage = My.Forms.KM_Sprites_Manufacturer_P.SteadyBearingProDoMix.BackgroundImage
                            End If

                        ElseIf Not DrawWithColors Then
                            KM_Buffer.PbBuffer.BackgroundImage = My.Forms.KM_Sprites_Vessels.PbKmSteadyBearingWhite.BackgroundImage
                        ElseIf ViscosityModel(0, DI) = "Yield Stress" And CavernVolumePct(DI) < 100 Then
                            KM_Buffer.PbBuffer.BackgroundImage = My.Forms.KM_Sprites_Vessels.PbKmSteadyBearingStagnant.BackgroundImage
                        Else
                            KM_Buffer.PbBuffer.BackgroundImage = My.Forms.KM_Sprites_Vessels.PbKmSteadyBearing.BackgroundImage
                        End If
                        dHeight = Math.Min(Math.Max(0, 5.2 * ShaftDiameter(JJ, DI)), ImpA)

                        dTopY = Math.Min(0.7 * dHeight, 0.4 * CofLowestImpellerForDrive(JJ, DI))
                        dHeight = CInt(dHeight * MtoP)
                        dTopY = CInt(dTopY * MtoP - 5)
                        If dTopY > 3 Then
                            Dim yOff As Double
                            If Not HorizontalVessel(DI) Then
                                yOff = BottomYatX(DriveOffCenter(JJ, DI) - 0.5 * dHeight / MtoP, DI)
                                yOff = Math.Min(yOff, BottomYatX(DriveOffCenter(JJ, DI) + 0.5 * dHeight / MtoP, DI))
                                yOff = Math.Min(yOff, BottomYatX(DriveOffCenter(JJ, DI), DI))
                                yOff *= MtoP
                            Else
                                yOff = 2
                            End If
                            TopX = -Math.Min(Math.Max(0, 2.6 * ShaftDiameter(JJ, DI)), ImpA)
                            TopX += DriveOffCenter(JJ, DI)

                            TopX = CInt(Xcenter + TopX * MtoP)

                            sDH = CInt(Ybottom - dTopY - 1 - yOff)
                            If VesselStyleAD(DI).Contains("Horizontal") Then
                                sDH += 3
                            End If
                            MySpriteRectangle = New Rectangle(TopX, sDH, dHeight, dTopY)
                            MySprite = KM_Buffer.PbBuffer.BackgroundImage
                            TankSketchBMP.DrawImage(MySprite, MySpriteRectangle)

                            If Not HorizontalVessel(DI) Then
                                dHeight = Math.Min(Math.Max(0, 5.2 * ShaftDiameter(JJ, DI)), ImpA) ' OK
                                TankSketchBMP.SmoothingMode = SmoothingMode.HighSpeed
                                ThePenloc.Color = cWhite
                                ThePenloc.Width = 3

                                yCurve = DriveOffCenter(JJ, DI) - 0.5 * dHeight - 1 / MtoP
                                yAdjust = DriveOffCenter(JJ, DI) + 0.5 * dHeight + 1 / MtoP
                                If Math.Abs(DriveOffCenter(JJ, DI)) <= 0.5 * dHeight Then
                                    CalculateBottomTopHeadCurves(DI, True)
                                    For k = -2 To -20 Step -1
                                        DrawCurveParallelToBottom(k / MtoP, yCurve, yAdjust, DI, ThePenloc, WhereTo, True, 0, 0)
                                    Next
                                Else
                                    CalculateBottomTopHeadCurves(DI, False)
                                    For k = -2 To -20 Step -1
                                        DrawCurveParallelToBottom(k / MtoP, yCurve, yAdjust, DI, ThePenloc, WhereTo, False, 0, 0)
                                    Next
                                End If
                                CalculateBottomTopHeadCurves(DI, False)
                                ThePenloc.Width = 1
                                ThePenloc.Color = cDarkGray
                                DrawCurveParallelToBottom(0 / MtoP, yCurve, yAdjust, DI, ThePenloc, WhereTo)
                                ThePenloc.Color = cBlack
                                DrawCurveParallelToBottom(-1 / MtoP, yCurve, yAdjust, DI, ThePenloc, WhereTo)
                            End If
                        End If
                    End If
                Next
            End If
        Next

        ' Second pass for vertical vessels: top-entering shafts whose off-bottom distance lies
        ' within the bottom head depth cut through the bottom outline. The outline is redrawn
        ' around them, bounded by yCurve and yAdjust, which here are the left and right x limits
        ' of the shaft plus one pixel.
        If Not HorizontalVessel(DI) Then
            For JJ = 0 To 3
                If DriveSet(JJ, DI) Then
                    If OKtoDrawShaft(JJ, DI) And DriveStyle(JJ, DI) = "Top Entering" And ShaftOffBottom(JJ, DI) <= BottomDepth(DI) Then
                        dHeight = ShaftDiameter(JJ, DI)
                        yCurve = DriveOffCenter(JJ, DI) - 0.5 * dHeight - 1 / MtoP
                        yAdjust = DriveOffCenter(JJ, DI) + 0.5 * dHeight + 1 / MtoP
                        TankSketchBMP.SmoothingMode = SmoothingMode.HighSpeed
                        ThePenloc.Color = cWhite
                        ThePenloc.Width = 2
                        ' The second argument to CalculateBottomTopHeadCurves is True only when
                        ' the shaft straddles the centre line, i.e. |offset| is at most half the
                        ' diameter. It is then recomputed with False before the outline strokes.
                        If Math.Abs(DriveOffCenter(JJ, DI)) <= 0.5 * Math.Abs(ShaftDiameter(JJ, DI)) Then
                            CalculateBottomTopHeadCurves(DI, True)
                            ' Nineteen 2 px white strokes at 2 to 20 px offsets from the bottom
                            ' clear the area near the shaft before the outline is redrawn.
                            For k = -2 To -20 Step -1
                                DrawCurveParallelToBottom(k / MtoP, yCurve, yAdjust, DI, ThePenloc, WhereTo, True, 0, 0)
                            Next
                        Else
                            CalculateBottomTopHeadCurves(DI, False)
                            For k = -2 To -20 Step -1
                                DrawCurveParallelToBottom(k / MtoP, yCurve, yAdjust, DI, ThePenloc, WhereTo, False, 0, 0)
                            Next
                        End If
                        CalculateBottomTopHeadCurves(DI, False)
                        ThePenloc.Width = 1
                        ThePenloc.Color = cDarkGray
                        ' For angled and conical bottoms the gray and black outline strokes are
                        ' placed at offsets +1 and 0 instead of 0 and −1.
                        Select Case BottomStyle(DI)
                            Case "Angled Left to Right", "Angled Right to Left", "Conical"
                                DrawCurveParallelToBottom(1 / MtoP, yCurve, yAdjust, DI, ThePenloc, WhereTo)
                                ThePenloc.Color = cBlack
                                DrawCurveParallelToBottom(0 / MtoP, yCurve, yAdjust, DI, ThePenloc, WhereTo)
                            Case Else
                                DrawCurveParallelToBottom(0 / MtoP, yCurve, yAdjust, DI, ThePenloc, WhereTo)
                                ThePenloc.Color = cBlack
                                DrawCurveParallelToBottom(-1 / MtoP, yCurve, yAdjust, DI, ThePenloc, WhereTo)
                        End Select
                    End If
                End If
            Next
        End If
        ' Only the locally created pen is disposed; ThePen belongs to the caller.
        ThePenloc.Dispose()
    End Sub

    ''' <summary>
    ''' Draws a nozzle sprite above the top head for each top-entering, vertical drive with a
    ''' positive nozzle height and a shaft no wider than 0.1·VesselDrawBeamTopHead. It then clears
    ''' and redraws the head outline around the nozzle.
    ''' </summary>
    Public Sub DrawNozzle(DI As Integer, ThePen As Pen, WhereTo As Integer)
        Dim j As Integer = 0
        Dim yCurve As Double
        Dim xNozzleEnd As Double
        Dim xNozzleStart As Double
        Dim yNozzleStart As Double
        Dim dVarious As Double
        Dim yNozzleTop As Double
        Dim ImpA = Bm
        Dim JJ As Integer
        Dim NozzleF = 2.5
        Dim ThePenloc As Pen = New Pen(cWhite, 1)

        If Not AppMain.TsDrawBearing.Checked Or True Or Not DetailedMechanicalDesign(DI) Then ThePenloc.Dispose() : Exit Sub

        KM_Buffer.PbBuffer.BackgroundImage = My.Forms.KM_Sprites_Vessels.PbNozzle.BackgroundImage

        For JJ = 0 To 3
            If Not (DriveSet(JJ, DI) And DriveStyle(JJ, DI) = "Top Entering" And ShaftNozzleHeightAD(JJ, DI) > 0 And ShaftDiameter(JJ, DI) <= 0.1 * VesselDrawBeamTopHead(DI) And DriveAngle(JJ, DI) = 0) Then Continue For
            ' The nozzle width is NozzleF (2.5) times the shaft diameter, clamped to [0, Bm], then
            ' converted to pixels.
            xNozzleEnd = Math.Min(Math.Max(0, NozzleF * ShaftDiameter(JJ, DI)), ImpA)
            xNozzleEnd = CInt(xNozzleEnd * MtoP)
            ' For horizontal vessels both values are VesselT(0,DI), so the height correction below
            ' is zero. For vertical vessels xNozzleStart is the head height at the shaft centre
            ' and yCurve the lowest head height across the nozzle width.
            If HorizontalVessel(DI) Then
                xNozzleStart = VesselT(0, DI)
                yCurve = xNozzleStart
            Else
                xNozzleStart = HeadYatX(DriveOffCenter(JJ, DI), DI)
                yCurve = HeadYatX(DriveOffCenter(JJ, DI) - 0.5 * xNozzleEnd / MtoP, DI)
                yCurve = Math.Min(yCurve, HeadYatX(DriveOffCenter(JJ, DI) + 0.5 * xNozzleEnd / MtoP, DI))
                yCurve = Math.Min(yCurve, HeadYatX(DriveOffCenter(JJ, DI), DI))
            End If
            ' The nozzle height is extended by the drop from the centre to the lowest head point
            ' under it, so the sprite reaches the head across its whole width.
            yNozzleStart = ShaftNozzleHeightAD(JJ, DI) + xNozzleStart - yCurve
            yNozzleStart = CInt(yNozzleStart * MtoP)

            ' The left edge is half the nozzle width (1.25 diameters) left of the drive offset.
            dVarious = -Math.Min(Math.Max(0, 0.5 * NozzleF * ShaftDiameter(JJ, DI)), ImpA)
            dVarious += DriveOffCenter(JJ, DI)
            dVarious = CInt(Xcenter + dVarious * MtoP)
            ' The sprite bottom lands at the lowest head point, lowered 2 px so it overlaps the
            ' head line.
            yNozzleTop = CInt(Ybottom - yNozzleStart - yCurve * MtoP + 2)
            MySpriteRectangle = New Rectangle(dVarious, yNozzleTop, xNozzleEnd, yNozzleStart)
            MySprite = KM_Buffer.PbBuffer.BackgroundImage
            TankSketchBMP.DrawImage(MySprite, MySpriteRectangle)

            TankSketchBMP.SmoothingMode = SmoothingMode.HighSpeed
            ThePenloc.Color = cWhite
            ThePenloc.Width = 3
            xNozzleEnd = xNozzleEnd * MtoP
            ' yNozzleStart and xNozzleStart are reused here as the left and right x limits passed
            ' to DrawCurveParallelToHead.
            yNozzleStart = DriveOffCenter(JJ, DI) - 0.5 * xNozzleEnd - 1 / MtoP
            xNozzleStart = DriveOffCenter(JJ, DI) + 0.5 * xNozzleEnd + 1 / MtoP
            ' Fifty 3 px white strokes at offsets 1 to 50 clear the head under the nozzle. The
            ' head line is then redrawn in dark gray at offset 0 and black at −1.
            For j = 1 To 50
                DrawCurveParallelToHead(j / MtoP, yNozzleStart, xNozzleStart, DI, ThePenloc, WhereTo)
            Next
            ThePenloc.Width = 1
            ThePenloc.Color = cDarkGray
            DrawCurveParallelToHead(0 / MtoP, yNozzleStart, xNozzleStart, DI, ThePenloc, WhereTo)
            ThePenloc.Color = cBlack
            DrawCurveParallelToHead(-1 / MtoP, yNozzleStart, xNozzleStart, DI, ThePenloc, WhereTo)
        Next
        ThePenloc.Dispose()
    End Sub

    ''' <summary>
    ''' True only when the drive slot is set, is not magnetic, and at least one of impeller slots
    ''' 0–7 is set, connected to this drive and has a positive diameter.
    ''' </summary>
    Public Function OKtoDrawShaft(DriveNr As Integer, DI As Integer) As Boolean
        Dim OKtoDrawShaftB As Boolean = False
        Dim NrImpellersConnected As Integer = 0
        If Not DriveSet(DriveNr, DI) Then Return False
        If DriveHasMagneticImpeller(DriveNr, DI) Then Return False
        For k = 0 To 7
            If ImpSet(k, DI) And ImpConnectedDrive(k, DI) = DriveNr And ImpD(k, DI) > 0 Then
                NrImpellersConnected += 1
            End If
        Next
        If NrImpellersConnected > 0 Then OKtoDrawShaftB = True
        Return OKtoDrawShaftB
    End Function

    Public Sub RotatePointCoordinates(ByVal xCtr As Double, ByVal yCtr As Double, ByRef xx As Double, ByRef yy As Double, ByVal AngleDegrees As Double)
        ' given a point with coordinates xx and yy(in Draw Coordinates)
        ' and knowing that this point rotates AngleDegrees(positive or negative)
        ' around a given ctr which coordinates are xCtr and yCtr(Draw Coordinates)
        ' knowing also that in Draw coordinates positive angles are counterclockwise
        ' This function updates variables xx And yy with their new, rotated, values
        ' Get the angle in radians
        Dim theta As Double = AngleDegrees * Math.PI / 180
        ' Calculate the adjusted x and y values before rotation
        Dim adjustX As Double = xx - xCtr
        ' Example: rotating (2,1) about (1,1) by 90° gives adjusted (1,0), rotated (0,1), and
        ' final (1,2).
        Dim adjustY As Double = yy - yCtr

        ' Rotate the adjusted point and add back the center of rotation coordinates
        xx = adjustX * Math.Cos(theta) - adjustY * Math.Sin(theta)
        yy = adjustY * Math.Cos(theta) + adjustX * Math.Sin(theta)
        xx = xx + xCtr
        yy = yy + yCtr
    End Sub

    ''' <summary>
    ''' Gives a tilt angle for a flat baffle lying wholly within section 1 of a three-level vessel
    ''' with differing diameters. The Boolean result is converted to Double: 0 when not rotated, −1
    ''' (VB's value of True) when rotated. The angle itself is returned through RotAngleDegrees,
    ''' which is reset to 0 first.
    ''' </summary>
    Public Function RotateBaffleDrawing(SetNr As Integer, DI As Integer, ByRef RotAngleDegrees As Double, ytop As Double, ybottom As Double) As Double
        Dim OKRotateBaffleDrawingB As Boolean = False
        RotAngleDegrees = 0
        If Not ThreeLevelVessel(DI) Or Not BaffleStyle(SetNr, DI).ToUpper.Contains("FLAT") Or StraightSide(1, DI) <= 0 Or VesselT(0, DI) = VesselT(1, DI) Or BaffleStyle(SetNr, DI).Contains("Flattened") Then Return 0 ' a flattened baffle is not drawn as flat, so it is not rotated
        ' ytop and ybottom are passed by value, so shifting them to heights above the bottom head
        ' affects only this check.
        ytop -= BottomDepth(DI)
        ybottom -= BottomDepth(DI)
        ' Both ends must lie between StraightSide(2) and StraightSide(2)+StraightSide(1) and must
        ' differ.
        If ytop <> ybottom And ytop >= StraightSide(2, DI) And ybottom >= StraightSide(2, DI) And ytop <= StraightSide(2, DI) + StraightSide(1, DI) And ybottom <= StraightSide(2, DI) + StraightSide(1, DI) Then
            OKRotateBaffleDrawingB = True
            ' The angle follows the taper of section 1: half the diameter change over its height.
            ' Example: VesselT 3 and 2 with StraightSide(1)=2 gives atan(0.25), about 14.04°.
            RotAngleDegrees = 180 / Math.PI * Math.Atan(0.5 * (VesselT(0, DI) - VesselT(1, DI)) / StraightSide(1, DI))
        End If
        Return OKRotateBaffleDrawingB
    End Function

    ''' <summary>
    ''' A baffle set qualifies when it is set, styled Flat but not Flattened, has a positive count,
    ''' and leaves a positive height once its top and bottom offsets are removed from the straight
    ''' side.
    ''' </summary>
    Public Function DrawThisFlatBaffleForTLV(i As Integer, DI As Integer) As Boolean
        Dim DrawThisFlatBaffleForTLVB As Boolean = False
        Dim v As Double = 0

        If BaffleSet(i, DI) And (
                    BaffleStyle(i, DI).Contains("Flat") And
                    BaffleCount(i, DI) > 0 And
                    Not BaffleStyle(i, DI).Contains("Flattened")) Then

            ' Sets 0–2 of three-level non-conical vessels use their own section height; other
            ' cases use the total straight side. Example: height 2 with offsets 0.1 and 0.3 leaves
            ' 1.6, so the baffle is drawn.
            If ThreeLevelVesselAndNotConical(DI) And i < 3 Then
                v = StraightSide(i, DI) - Math.Abs(BaffleBottom(i, DI)) - Math.Abs(BaffleTop(i, DI))
            Else
                v = StraightSideTotalHeight(DI) - Math.Abs(BaffleBottom(i, DI)) - Math.Abs(BaffleTop(i, DI))
            End If
            If v > 0 Then DrawThisFlatBaffleForTLVB = True
            ' An extended baffle in set 2 is excluded even when its height is positive.
            If i = 2 And BaffleStyle(i, DI).Contains("Extended") Then DrawThisFlatBaffleForTLVB = False ' not drawn
        End If
        Return DrawThisFlatBaffleForTLVB
    End Function

#End Region

End Module
