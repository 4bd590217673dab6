' Draws helix/anchor impeller sketches onto the shared TankSketchBMP surface, builds the status
' text shown under the vessel drawing, and decides whether rulers and a floor are drawn. The
' drawing routine picks one geometry per bottom style: flat or angled, elliptical or deep dish,
' shallow dish, or conical. It converts metre values to pixels with MtoP, measuring upward from
' Ybottom and sideways from Xcenter. The text routine reads result arrays and AllData slots for
' drawing DI and writes to three labels on AppMain. The two predicates only read menu check states
' and vessel geometry.
Imports System.Diagnostics.Eventing
Imports System.Drawing.Drawing2D


Partial Module CodeTabDrawing

    'One for the main Drawing Area of the Form...

    Public Sub DrawHelixAnchor(ByVal DI As Integer, ByVal PenVessel As Pen, ByVal WhereTo As Integer)

        ' While this flag is True the sub returns at the first test, before any pen, brush or
        ' bitmap state is touched.
        Dim SkipHelixAnchor As Boolean = True

        Dim P As Integer
        Dim JInt, JZ1Int As Integer

        Dim D, DJ, Z, ZI, ZJ As Double
        Dim XI, XJ, ZB As Double

        Dim I, J As Integer

        Dim CloC As Double

        Dim HH As Double

        Dim HC As Double
        Dim HI As Double

        Dim Hmtp As Int32
        Dim DMtoP As Int32
        Dim DHmtp As Int32
        Dim BDMtoP As Int32
        Dim HHmtp As Int32

        Dim XLeft As Int32
        Dim XRight As Int32
        Dim XLeftI As Int32
        Dim XRightI As Int32

        Dim JJs As Int32
        Dim JJf As Int32

        Dim YI1 As Int32
        Dim YI2 As Int32

        Dim RimColor As Drawing.Color


        Dim BBB As Rectangle
        Dim Br As SolidBrush

        Dim BladeTipClearance As Double

        ' Horizontal vessels are matched case-insensitively by upper-casing the style first;
        ' either condition leaves the bitmap untouched.
        If VesselStyle(DI).ToUpper.Contains("HORIZONTAL") = True Or SkipHelixAnchor Then

            Exit Sub

        Else


            JInt = 0
            JZ1Int = 0

            RimColor = cTsOutline

            Br = New SolidBrush(RimColor)
            ' The incoming pen is replaced by a new 2-pixel rim-coloured pen; because PenVessel is
            ' ByVal, the caller's pen object is neither drawn with nor altered.
            PenVessel = New Pen(RimColor, 2)


            ' Only a starting value; the elliptical branch overwrites position and size on every
            ' step.
            BBB = New Rectangle(10, 10, 10, 10)


            TankSketchBMP.SmoothingMode = SmoothingMode.AntiAlias


            ' Shallow bottoms (under a tenth of the bottom beam) and flat or angled bottoms are
            ' all treated as flat, so the blade is drawn as straight horizontal strokes.
            If BottomDepth(DI) < (0.1 * VesselDrawBeamBottom(DI)) Or BottomStyle(DI).Contains("Angled") Or BottomStyle(DI).Contains("Flat") = True Then

                For P = 0 To 7                          ' draw all impellers one by one

                    ' Only slots flagged both for helix and for anchor drawing are sketched; the
                    ' rest of the eight slots are skipped.
                    If ImpellerHelixToDraw(P, DI) = True And ImpellerAnchorToDraw(P, DI) = True Then

                        ' DJ is the impeller diameter less 2 pixels, expressed in metres. HC, the
                        ' blade band thickness, is the sprite width fraction times that diameter,
                        ' with 1 px trimmed for fractions above 0.1 and 2 px otherwise.
                        DJ = ImpD(P, DI) - 2 / MtoP
                        If HelixSpriteWD(P, DI) > 0.1 Then
                            HC = HelixSpriteWD(P, DI) * (ImpD(P, DI) - 2 / MtoP) - 1 / MtoP
                        Else
                            HC = HelixSpriteWD(P, DI) * (ImpD(P, DI) - 2 / MtoP) - 2 / MtoP
                        End If
                        ' The blade sits at the first clearance but is never placed lower than the
                        ' bottom depth.
                        HI = Math.Max(ImpFirstClearance(P, DI), BottomDepth(DI))
                        D = BottomDepth(DI)

                        DMtoP = CInt(DJ * MtoP)
                        DHmtp = CInt(HC * MtoP)
                        Hmtp = CInt(HI * MtoP)
                        BDMtoP = CInt(D * MtoP)

                        HH = DJ
                        ' A single-blade impeller starts at the shaft centre, so only the right
                        ' half is drawn.
                        If ImpNrBlades(P, DI) = 1 Then
                            XLeft = CInt(Xcenter)
                        Else
                            XLeft = CInt(Xcenter - 0.5 * HH * MtoP)
                        End If
                        XRight = CInt(Xcenter + 0.5 * HH * MtoP)

                        HHmtp = DHmtp

                        JJs = 0
                        ' Max(1, …) keeps the divisor in J / JJf from being zero when HC rounds to
                        ' 0 pixels.
                        JJf = Math.Max(1, HHmtp)


                        For J = JJs To JJf

                            PenVessel.Width = 2
                            ' The first and last lines are 1 px so the band's edges stay thin.
                            If J = JJs Or J = JJf Then
                                PenVessel.Width = 1
                            End If

                            PenVessel.Color = cLightGray

                            XLeftI = CInt(XLeft + 0.9 * HC * MtoP * (J / JJf))
                            If ImpNrBlades(P, DI) = 1 Then
                                XLeftI = XLeft
                            End If
                            XRightI = CInt(XRight - 0.9 * HC * MtoP * (J / JJf))
                            YI2 = CInt(Ybottom - HI * MtoP)
                            YI2 = CInt(YI2 - 0.5 * HC * MtoP * (J / JJf))
                            YI1 = YI2

                            TankSketchBMP.DrawLine(PenVessel, XLeftI, YI1, XRightI, YI2)

                        Next

                        ' A black 1-px outline follows along the base, one pixel below the band,
                        ' and along the top edge. The top edge's ends are pulled inward by the
                        ' band thickness less 2 px to meet the trapezoid's slanted sides.
                        PenVessel.Color = Color.FromArgb(0, 0, 0)
                        PenVessel.Width = 1

                        XLeftI = XLeft
                        XRightI = XRight


                        TankSketchBMP.DrawLine(PenVessel, XLeftI, CInt(Ybottom - HI * MtoP + 1), XRightI, CInt(Ybottom - HI * MtoP + 1))

                        If ImpNrBlades(P, DI) = 1 Then

                            TankSketchBMP.DrawLine(PenVessel, CInt(Xcenter), CInt(Ybottom - HI * MtoP - 0.5 * HC * MtoP - 1), XRightI - DHmtp + 2, CInt(Ybottom - HI * MtoP - 0.5 * HC * MtoP - 1))
                        Else
                            TankSketchBMP.DrawLine(PenVessel, XLeftI + DHmtp - 2, CInt(Ybottom - HI * MtoP - 0.5 * HC * MtoP - 1), XRightI - DHmtp + 2, CInt(Ybottom - HI * MtoP - 0.5 * HC * MtoP - 1))
                        End If

                    End If

                Next P

                Exit Sub


            ElseIf DrawHeadAsEllipse(BottomStyle(DI)) = True Or (DrawHeadAsDish(BottomStyle(DI)) = True And BottomDepth(DI) > (0.4 * VesselDrawBeamBottom(DI))) Then

                ' Elliptical heads, and dishes deeper than 0.4 of the bottom beam, draw the blade
                ' as nested pie outlines that follow the head curvature.
                For P = 0 To 7                          ' draw all impellers one by one

                    If ImpellerHelixToDraw(P, DI) = True And ImpellerAnchorToDraw(P, DI) = True Then

                        DJ = ImpD(P, DI) - 2 / MtoP
                        If HelixSpriteWD(P, DI) > 0.1 Then
                            HC = HelixSpriteWD(P, DI) * (ImpD(P, DI) - 2 / MtoP) - 1 / MtoP
                        Else
                            HC = HelixSpriteWD(P, DI) * (ImpD(P, DI) - 2 / MtoP) - 3 / MtoP
                        End If
                        ' Here HI is the first clearance alone, not raised to the bottom depth as
                        ' in the flat case.
                        HI = ImpFirstClearance(P, DI)
                        D = BottomDepth(DI)

                        DMtoP = CInt(DJ * MtoP)
                        DHmtp = CInt(HC * MtoP)
                        Hmtp = CInt(HI * MtoP)
                        BDMtoP = CInt(D * MtoP)

                        HH = DJ
                        XLeft = CInt(Xcenter - 0.5 * HH * MtoP)
                        HHmtp = CInt(HH * MtoP)

                        ' J runs from the clearance in pixels to clearance plus band thickness.
                        ' Each step moves the rectangle in 1 px per side and its top down 0.7 px,
                        ' while its height drops 1.4 px. With JInt = 30 and HHmtp = 200, J = 40
                        ' gives X = XLeft + 10 and width 180.
                        JInt = Hmtp
                        JZ1Int = DHmtp + Hmtp

                        For J = JInt To JZ1Int

                            PenVessel.Width = 2
                            If J = JInt Or J = JZ1Int Then
                                ' The innermost (4 px) and outermost (2 px) arcs are black to
                                ' outline the band; the arcs between are light gray fill.
                                PenVessel.Color = cBlack
                            Else
                                PenVessel.Color = cLightGray
                            End If
                            If J = JZ1Int Then PenVessel.Width = 2
                            If J = JInt Then PenVessel.Width = 4

                            BBB.X = XLeft + J - JInt
                            BBB.Width = HHmtp - 2 * J + 2 * JInt

                            ' The rectangle is twice the bottom depth tall, so its lower half
                            ' spans the head. DrawPie sweeps clockwise from 0°, drawing the lower
                            ' half (180°), or only the lower-right quarter (90°) for one blade.
                            BBB.Y = CInt(CInt(Ybottom - 2 * D * MtoP) + J * 0.7 - 2)
                            BBB.Height = CInt(CInt(2 * D * MtoP) - 2 * J * 0.7)

                            ' Rectangles of 1 px or less in either direction are skipped rather
                            ' than passed to DrawPie.
                            If BBB.Width > 1 And BBB.Height > 1 Then
                                If ImpNrBlades(P, DI) = 1 Then
                                    TankSketchBMP.DrawPie(PenVessel, BBB, 0, 90)
                                Else
                                    TankSketchBMP.DrawPie(PenVessel, BBB, 0, 180)
                                End If
                            End If

                        Next
                        'Cover part of previous lines with a white line

                        TankSketchBMP.SmoothingMode = SmoothingMode.HighSpeed

                        ' A 5-px white strip at the head's top line, inset 1 px inside the last
                        ' pie's sides, covers the pie's radial edges there. HighSpeed mode keeps
                        ' the strip's borders unblended.
                        Br.Color = cWhite

                        BBB.X += 1
                        BBB.Width -= 2

                        BBB.Y = CInt((Ybottom - (BottomDepth(DI) * MtoP))) - 4
                        BBB.Height = 5

                        TankSketchBMP.FillRectangle(Br, BBB)

                        ' A dashed light gray line is then drawn from −Bm/2 to Bm/2. It sits 1.5
                        ' px (ellipse) or 3 px (dish) above the bottom depth, so it lands inside
                        ' the white strip.
                        If BottomDepth(DI) > 0 And BottomStyle(DI) <> "Flat" And BottomStyle(DI) <> "Angled Back to Front" And BottomStyle(DI) <> "Angled Front to Back" And BottomStyle(DI) <> "Half Cylinder" Then

                            Dim x1, x2 As Double
                            Dim y1, y2 As Double

                            x1 = -Bm / 2
                            x2 = -x1

                            If DrawHeadAsEllipse(BottomStyle(DI)) = True Then
                                y1 = BottomDepth(DI) + 1.5 / MtoP
                            Else
                                y1 = BottomDepth(DI) + 3 / MtoP
                            End If
                            y2 = y1

                            LineInM(x1, y1, x2, y2, PenLightGrayDashed, WhereTo)
                        End If

                        ' Anti-aliasing is restored before the next impeller.
                        TankSketchBMP.SmoothingMode = SmoothingMode.AntiAlias

                    End If

                Next P

                Exit Sub


            ElseIf DrawHeadAsDish(BottomStyle(DI)) = True Then

                Dim xx As Point()
                ReDim xx(6)

                For P = 0 To 7
                    If ImpellerHelixToDraw(P, DI) = True And ImpellerAnchorToDraw(P, DI) = True Then

                        ' Shallow dishes trace the blade as a circular arc. Z is the band
                        ' thickness, scaled by (0.5 + depth/diameter), and Hc is half the gap
                        ' between impeller and vessel diameters.
                        D = ImpD(P, DI)
                        Z = HelixSpriteWD(P, DI) * D - 1 / MtoP
                        Hc = (VesselEffectiveDiameter(DI) - D) / 2

                        z = (0.5 + BottomDepth(DI) / VesselEffectiveDiameter(DI)) * z

                        ' BladeTipClearance is the horizontal half-chord the arc must reach, and
                        ' ZB is its vertical rise from Hc up to the bottom depth.
                        BladeTipClearance = (D / 2 - 0.5 * z) + z * (0.5 - BottomDepth(DI) / VesselEffectiveDiameter(DI))
                        ZB = BottomDepth(DI) - Hc
                        ' CloC is the radius of a circle that touches the horizontal at the origin
                        ' and passes through (BladeTipClearance, ZB), from b² = 2·R·ZB − ZB². For
                        ' example, b = 0.4 and ZB = 0.2 give R = (0.16 + 0.04)/0.4 = 0.5.
                        CloC = (BladeTipClearance * BladeTipClearance + ZB * ZB) / (2 * ZB)
                        PenVessel.Width = CSng(Z * MtoP)


                        For I = 0 To 399

                            ZI = I * ZB / 400
                            XI = (2 * CloC * ZI - ZI * ZI) ^ 0.5

                            ZJ = (I + 10) * ZB / 400
                            XJ = (2 * CloC * ZJ - ZJ * ZJ) ^ 0.5

                            ' Heights are lifted by Hc plus half the band so the stroke's centre
                            ' line follows the arc.
                            ZI = ZI + Hc + Z / 2
                            ZJ = ZJ + Hc + Z / 2

                            ' Segments are kept only within the impeller radius and no higher than
                            ' a quarter band above the bottom depth.
                            If Math.Abs(XJ) <= D / 2 And Math.Abs(XI) <= D / 2 And ZI <= (BottomDepth(DI) + Z / 4) Then

                                ' Each segment is layered: a full-width black stroke drawn
                                ' anti-aliased and then aliased, a dark gray stroke 3 px narrower,
                                ' then a light gray stroke 5 px narrower. This leaves black and
                                ' dark rims around a light core. The extra lines shift one end 2
                                ' px inward or 1 px outward to widen the stroke slightly.
                                TankSketchBMP.SmoothingMode = SmoothingMode.AntiAlias

                                PenVessel.Width = CSng(Z * MtoP)
                                PenVessel.Color = cBlack

                                LineInM(-XI, ZI, -XJ, ZJ, PenVessel, 0)
                                LineInM(XI, ZI, XJ, ZJ, PenVessel, 0)

                                TankSketchBMP.SmoothingMode = SmoothingMode.HighSpeed

                                LineInM(-XI, ZI, -XJ, ZJ, PenVessel, 0)
                                LineInM(XI, ZI, XJ, ZJ, PenVessel, 0)

                                TankSketchBMP.SmoothingMode = SmoothingMode.AntiAlias

                                PenVessel.Width = CSng(Z * MtoP - 3)
                                PenVessel.Color = cVeryDarkGray

                                LineInM(-XI, ZI, -XJ, ZJ, PenVessel, 0)
                                LineInM(-XI + 2 / MtoP, ZI, -XJ, ZJ, PenVessel, 0)
                                LineInM(-XI, ZI, -XJ - 1 / MtoP, ZJ, PenVessel, 0)

                                LineInM(XI, ZI, XJ, ZJ, PenVessel, 0)
                                LineInM(XI - 2 / MtoP, ZI, XJ, ZJ, PenVessel, 0)
                                LineInM(XI, ZI, XJ + 1 / MtoP, ZJ, PenVessel, 0)

                                PenVessel.Width = CSng(Z * MtoP - 5)

                                PenVessel.Color = cLightGray

                                ' The light gray pass is repeated 20 times. With anti-aliasing,
                                ' each repeat pushes the blended edge pixels further toward the
                                ' pen colour.
                                For J = 1 To 20
                                    LineInM(-XI, ZI, -XJ, ZJ, PenVessel, 0)
                                    LineInM(-XI + 2 / MtoP, ZI, -XJ, ZJ, PenVessel, 0)
                                    LineInM(-XI, ZI, -XJ - 1 / MtoP, ZJ, PenVessel, 0)

                                    LineInM(XI, ZI, XJ, ZJ, PenVessel, 0)
                                    LineInM(XI - 2 / MtoP, ZI, XJ, ZJ, PenVessel, 0)
                                    LineInM(XI, ZI, XJ + 1 / MtoP, ZJ, PenVessel, 0)

                                Next J

                            End If

                        Next I

                    End If
                Next P


            ElseIf BottomStyle(DI) = "Conical" Then

                ' On conical bottoms, only impellers whose type contains "Helical" are drawn, as
                ' fans of straight lines from the cone rim to the shaft.
                For P = 0 To 7

                    If ImpellerHelixToDraw(P, DI) = True And ImpellerAnchorToDraw(P, DI) = True Then

                        DJ = ImpD(P, DI) - 2 / MtoP
                        If InStr(ImpellerTypeAD(P, DI), "Helical") > 0 Then
                            If HelixSpriteWD(P, DI) > 0.1 Then
                                HC = HelixSpriteWD(P, DI) * (ImpD(P, DI) - 2 / MtoP) - 1 / MtoP
                            Else
                                HC = HelixSpriteWD(P, DI) * (ImpD(P, DI) - 2 / MtoP) - 2 / MtoP
                            End If
                            ' HI, the height where the lines meet the shaft, is a quarter of the
                            ' gap between vessel and impeller diameters.
                            HI = (VesselEffectiveDiameter(DI) - ImpD(P, DI)) / 4
                            D = BottomDepth(DI)

                            DMtoP = CInt(DJ * MtoP)
                            DHmtp = CInt(HC * MtoP)
                            Hmtp = CInt(HI * MtoP)
                            BDMtoP = CInt(D * MtoP)

                            HH = DJ
                            XLeft = CInt(Xcenter - 0.5 * HH * MtoP)
                            XRight = CInt(Xcenter + 0.5 * HH * MtoP)

                            HHmtp = DHmtp

                            JJs = 0
                            ' For each J the rim ends move 1 px toward the centre while the shaft
                            ' end rises HC·MtoP·(J/JJf)·(2D/DJ). With HC·MtoP = 10 and D/DJ = 0.5,
                            ' the last line rises 10 px. The first and last lines are black edges.
                            ' One-blade impellers draw only the right-hand line.
                            JJf = Math.Max(1, HHmtp)

                            For J = JJs To JJf
                                PenVessel.Width = 2
                                If J = JJs Or J = JJf Then
                                    PenVessel.Color = cBlack
                                Else
                                    PenVessel.Color = cLightGray
                                End If
                                If J = JJf Then PenVessel.Width = 1

                                XLeftI = XLeft + J
                                XRightI = CInt(Xcenter)
                                YI1 = CInt(Ybottom - D * MtoP)
                                YI2 = CInt(Ybottom - HI * MtoP)
                                YI2 = CInt(YI2 - HC * MtoP * (J / JJf) * (2 * D / DJ))
                                If ImpNrBlades(P, DI) = 1 Then
                                    TankSketchBMP.DrawLine(PenVessel, XRight - J, YI1, XRightI, YI2)
                                Else
                                    TankSketchBMP.DrawLine(PenVessel, XLeftI, YI1, XRightI, YI2)
                                    TankSketchBMP.DrawLine(PenVessel, XRight - J, YI1, XRightI, YI2)
                                End If
                            Next

                        End If

                    End If

                Next

            End If
        End If
    End Sub


    ''' <summary>
    ''' Builds three texts for drawing DI: a caption with blending scale and blend time, a phase
    ''' message, and a drive/shaft line. It then writes them to the labels. A yield-stress override
    ''' near the end can replace the first two and clear the third.
    ''' </summary>
    Public Sub DisplayMScaleOnDrawing(ByVal DI As Integer)

        Dim MCap As String
        Dim MM As String
        Dim MV As String
        Dim MT As String

        MCap = ""
        MM = ""
        MV = ""
        MT = ""
        MCap = "Liquid Blending. M-Scale: " & DecSepUI(SAtoShow(FlowBlendingSA(DI))) & ". "
        MCap = MCap & AllData(545, DI) & ". "

        ' With gas dispersion, the blend time in slot 575 is used when it is positive; zero or
        ' less falls back to slot 566.
        If GasDispersion(DI) = True And ConvertDbl(AllData(575, DI)) > 0 Then
            MCap = MCap & "Blendtime: " & TimeString(ConvertDbl(AllData(575, DI))) & " h:m:s."
        Else
            MCap = MCap & "Blendtime: " & TimeString(ConvertDbl(AllData(566, DI))) & " h:m:s."
        End If

        MM = ""
        ' Phase text is built only when M-Phase is above zero. The three cases below are
        ' exclusive, so with neither solids nor gas MM stays empty. The M-Phase value itself
        ' appears only when the TsMphase menu item is checked.
        If CalcMPhase2025Method.MPhase(DI) > 0 Then
            If SolidSuspension(DI) = True And GasDispersion(DI) = False Then
                MM = "Solids Suspension. "
                If AppMain.TsMphase.Checked Then MM = MM & "M-Phase: " & DecSepUI(SAtoShow(CalcMPhase2025Method.MPhase(DI))) & ". "
                ' Cloud height is added only when SuspNNjs exceeds 0.999 and the solids are denser
                ' than liquid 0; otherwise only the suspended percentage is shown.
                If SuspNNjs(DI) > 0.999 And SolidDensity(DI) > Density(0, DI) Then
                    MM = MM & DecSepUI(Format(SuspSuspended(DI), "0")) & "% Suspended. "
                    MM = MM & "CH/Z: " & DecSepUI(Format(SuspCloudHeightZ(DI), "0")) & "%"
                Else
                    MM = MM & DecSepUI(Format(SuspSuspended(DI), "0")) & "% Suspended."
                End If
            End If
            If SolidSuspension(DI) = False And GasDispersion(DI) = True Then
                MM = "Gas Dispersion. "
                If AppMain.TsMphase.Checked Then MM = MM & "M-Phase: " & DecSepUI(SAtoShow(CalcMPhase2025Method.MPhase(DI))) & ". "
                ' Slot 614 text is included only when non-empty. kLa from slot 619 uses format
                ' "0.0##", so 0.05 shows "0.05", 0.1234 shows "0.123" and 2 shows "2.0".
                If AllData(614, DI) <> "" Then
                    MM = MM & DecSepUI(AllData(614, DI)) & ". "
                End If
                MM = MM & "kₗa: " & DecSepUI(Format(ConvertDbl(AllData(619, DI)), "0.0##")) & " 1/s"
            End If
            If SolidSuspension(DI) = True And GasDispersion(DI) = True Then
                MM = "Gas/Solids. "
                If AppMain.TsMphase.Checked Then MM = MM & "M-Phase: " & DecSepUI(SAtoShow(CalcMPhase2025Method.MPhase(DI))) & ". "
                If AllData(614, DI) <> "" Then
                    MM = MM & AllData(614, DI) & ". "
                End If
                MM = MM & "kₗa: " & DecSepUI(Format(ConvertDbl(AllData(619, DI)), "0.0##")) & " 1/s. "
                If SuspNNjsGassed(DI) > 0.999 And SolidDensity(DI) > Density(0, DI) Then
                    MM = MM & DecSepUI(Format(SuspSuspendedGassed(DI), "0")) & "% Suspended. "
                    MM = MM & "CH/Z: " & DecSepUI(Format(SuspCloudHeightZGassed(DI), "0")) & "%"
                Else
                    MM = MM & DecSepUI(Format(SuspSuspendedGassed(DI), "0")) & "% Suspended."
                End If
            End If
        End If

        ' Metric units show kW with rev/s, or with RPM when TsSpeedDLinRPM is checked; imperial
        ' units always show HP and RPM.
        If MetricUnits Then
            If AppMain.TsSpeedDLinRPM.Checked = False Then
                MT = "Main Drive: " & Format(DriveKW(0, DI), "0.##") & "kW@" & Format(DriveRPS(0, DI), "0.##") & "rev/s"
            Else
                MT = "Main Drive: " & Format(DriveKW(0, DI), "0.##") & "kW@" & Format(DriveRPM(0, DI), "0.#") & "RPM"
            End If
        Else
            MT = "Main Drive: " & Format(DriveHP(0, DI), "0.##") & "HP@" & Format(DriveRPM(0, DI), "0.#") & "RPM"
        End If

        MV = MT
        ' Shaft critical speed and the stress ratio are appended only for detailed mechanical
        ' design, and each only when its slot value is positive.
        If DetailedMechanicalDesign(DI) = True Then
            If ConvertDbl(AllData(1496, DI)) > 0 Then
                MV = MV & ". Shaft critical speed: "
                If MetricUnits And (AppMain.TsSpeedDLinRPM.Checked = False) Then
                    MV = MV & DecSepUI(Format(ConvertDbl(AllData(1496, 1)), "0.##")) & " rev/s. "
                Else
                    MV = MV & DecSepUI(Format(ConvertDbl(AllData(1500, 1)), "0.#")) & " RPM. "
                End If
                MV = MV & "Speed / critical: " & DecSepUI(AllData(1504, 1))
            End If
            If ConvertDbl(AllData(1512, DI)) > 0 Or ConvertDbl(AllData(1516, DI)) > 0 Then
                MV = MV & ". Shaft stress / allowable: "
                ' The comparison picks which of slots 1512 and 1516 is shown, the larger value
                ' winning.
                If ConvertDbl(AllData(1512, DI)) > ConvertDbl(AllData(1516, DI)) Then
                    MV = MV & DecSep(AllData(1512, 1))
                Else
                    MV = MV & DecSep(AllData(1516, 1))
                End If
            End If
        End If

        ' Yield-stress fluids with a cavern under 100% replace the caption and drop the drive line
        ' entirely.
        If ViscosityModel(0, DI) = "Yield Stress" And YieldStress(0, DI) <> 0 And CavernVolumePct(DI) < 100 Then
            MCap = "Yield stress fluid. Cavern size < 100%"
            MV = ""
            ' The cannot-draw note appears only when slot 2050 is zero or less and the cavern is
            ' above 0% and at most 98%.
            If ConvertDbl(AllData(2050, DI)) <= 0 And CavernVolumePct(DI) > 0 And CavernVolumePct(DI) <= 98 Then
                MM = "Can not draw cavern for this geometry"
            Else
                MM = ""
            End If
        End If

        AppMain.DrawingCaption.Text = MCap.Trim()
        AppMain.DrawingMessage.Text = MM.Trim()
        If MV.Length > 35 Then
            AppMain.DrawingMessage2.Text = MV.Trim()
        Else
            AppMain.DrawingMessage2.Text = ""
        End If

    End Sub


    Public Function DrawRulersRequired(ByVal DI As Integer, ByVal PbToDraw As Integer) As Boolean
        ' Rulers go only on picture 0, the main area, and only while TsDrawRulers is checked.
        If PbToDraw = 0 And (AppMain.TsDrawRulers.Checked = True) Then     ' not for small figures
            DrawRulersRequired = True
        Else
            DrawRulersRequired = False
        End If

    End Function


    Public Function DrawFloorRequired(ByVal DI As Integer, ByVal whereto As Integer) As Boolean

        Dim DrawFloor As Boolean

        ' Starts True; each test below can only switch it off, so their order does not matter. A
        ' floor needs the menu item checked, a non-horizontal vessel (matched case-sensitively
        ' here), a positive bottom depth, and neither an angled nor a half-cylinder bottom.
        DrawFloor = True
        If AppMain.TsDrawFloor.Checked = False Then DrawFloor = False
        If VesselStyle(DI).Contains("Horizontal") = True Then DrawFloor = False
        If BottomDepth(DI) <= 0 Then DrawFloor = False
        If BottomStyle(DI).Contains("Front to Back") Or BottomStyle(DI).Contains("Back to Front") Or BottomStyle(DI) = "Half Cylinder" Then DrawFloor = False

        DrawFloorRequired = DrawFloor

    End Function

End Module
