' Draws the two pumping-direction arrows for impeller i, and only when PbToDraw is 0. The arrow
' start points depend on the pumping style (DOWN, UP or RADIAL) and on whether a side-entering
' drive points one way or the other. For angled drives the points are rotated about a pivot. Each
' start point is then checked against the vessel bottom, the liquid level and the vessel walls.
' Down and up arrow angles come from Reynolds number bands, and each arrow is handed to DrawArrow.
Partial Module CodeTabDrawing

    Sub DrawImpellerPumpArrow(i As Integer, DI As Integer, CoffBottom As Double, xCtrM As Double, yCtrM As Double, PbToDraw As Integer)

        If PbToDraw = 0 Then

            ' Returns without drawing if arrows are disabled for this impeller or if the computed
            ' arrow length is zero or negative.
            If Not DrawPumpArrowOK(i, DI) Then Exit Sub

            Dim PumpArrowLengthM As Double = ImpellerPumpArrowLengthInM(i, DI)
            If PumpArrowLengthM <= 0 Then Exit Sub
            Dim id As Integer = ImpConnectedDrive(i, DI)
            Dim DrvOffCtr As Double = DriveOffCenter(id, DI)
            Dim rotx As Double = xCtrM, roty As Double = yCtrM
            Dim Rotate As Double = 0.0
            Dim SideEntU As Boolean = False, SideEntL As Boolean = False, SideEntB As Boolean = False

            If DriveStyle(id, DI) = "Side Entering" Then
                SideEntB = True
                ' In this single-line If, both statements after Then run when DrvOffCtr <= 0, and
                ' both after Else run otherwise. A drive at or left of centre rotates every angle
                ' by -90 and sets SideEntU; otherwise it rotates by +90 and sets SideEntL.
                If DrvOffCtr <= 0.0 Then Rotate = -90.0 : SideEntU = True Else Rotate = 90.0 : SideEntL = True
            End If
            Dim impAngle As Double = 0.0
            ' The drive angle is used only when angled impellers are allowed; otherwise impAngle
            ' stays 0 and no rotation is applied.
            If AngledImpellerAllowed(id, DI) Then
                impAngle = DriveAngle(id, DI)
            End If
            Dim PumpArrowAngle As Double
            Dim plint As Double, plint2 As Double, xplint As Double, xplint2 As Double
            Dim vD As Double = VesselEffectiveDiameter(DI)
            Dim BtmDepth As Double = BottomDepth(DI), TopHdDepth As Double = TopHeadDepth(DI)
            Dim Rey As Double = ImpRey(i, DI)

            Dim PumpArrowZM As String = "NOT Valid"

            ' Fraction of ImpD giving the sideways offset of axial arrow start points; 0.44
            ' replaces 0.4 for Counterflow, MIG and INTERMIG impellers.
            Dim OffCtrBelow As Double = 0.4
            Dim styp As String = ImpPumpDir(i, DI).ToUpper.Trim
            ' An adjustable blade at 80 degrees or more is treated as RADIAL whatever pumping
            ' direction is stored.
            If ImpBladeAngleFixed(i, DI) = False And ImpBladeAngle(i, DI) >= 80.0 Then styp = "RADIAL"

            If ImpellerStyleAD(i, DI) = "Counterflow" Then OffCtrBelow = 0.44
            If ImpellerTypeAD(i, DI).ToUpper = "MIG" Then OffCtrBelow = 0.44
            If ImpellerTypeAD(i, DI).ToUpper = "INTERMIG" Then OffCtrBelow = 0.44
            ' Horizontal vessels zero both head depths, so the lower-limit checks below reduce to
            ' the start height being above zero.
            If HorizontalVessel(DI) Then
                Dim hvr As Double = StraightSide(0, DI)
                BtmDepth = 0.0 : TopHdDepth = 0.0
            End If

            If styp = "DOWN" Then
                If SideEntB And SideEntU Then
                    plint = yCtrM + (OffCtrBelow * ImpD(i, DI))
                    plint2 = yCtrM - (OffCtrBelow * ImpD(i, DI))
                    xplint = DrvOffCtr + ImpHeight(i, DI) + (2.0 / MtoP)
                    xplint2 = DrvOffCtr + ImpHeight(i, DI) + (2.0 / MtoP)
                ElseIf SideEntB And SideEntL Then
                    plint = yCtrM + (OffCtrBelow * ImpD(i, DI))
                    plint2 = yCtrM - (OffCtrBelow * ImpD(i, DI))
                    xplint = DrvOffCtr - ImpHeight(i, DI) - (2.0 / MtoP)
                    xplint2 = DrvOffCtr - ImpHeight(i, DI) - (2.0 / MtoP)
                Else
                    ' Top-entering DOWN arrows start just below CoffBottom. For example, with ImpD
                    ' = 1.0, OffCtrBelow = 0.4 and DrvOffCtr = 0, they sit at x = 0.4 and x =
                    ' -0.4, while PRO-DO-MIX raises them by 0.06 * ImpD.
                    plint = CoffBottom - (2.0 / MtoP)
                    If ImpellerStyleAD(i, DI).ToUpper() = "PRO-DO-MIX" Then plint = plint + (0.06 * ImpD(i, DI))
                    plint2 = plint
                    xplint = (OffCtrBelow * ImpD(i, DI)) + DrvOffCtr
                    xplint2 = (-OffCtrBelow * ImpD(i, DI)) + DrvOffCtr
                    ' The pivot for angled drives moves to the drive axis at DriveImpYlowest; for
                    ' side-entering drives it stays at (xCtrM, yCtrM).
                    rotx = DrvOffCtr
                    roty = DriveImpYlowest(ImpConnectedDrive(i, DI), DI)
                End If
                If impAngle <> 0.0 Then
                    ' Points are rotated by -impAngle about the pivot. The same impAngle is also
                    ' passed to DrawArrow.
                    RotatePointCoordinates(rotx, roty, xplint, plint, -impAngle)
                    RotatePointCoordinates(rotx, roty, xplint2, plint2, -impAngle)
                End If
                ' Only plint is tested: it must lie below the higher of the operating and gassed
                ' levels and at or above 0.4 * BtmDepth. If it fails, neither arrow is drawn.
                If Not (plint < Math.Max(LevelOperating(DI), GassedOperatingLevel(DI)) AndAlso plint >= (0.4 * BtmDepth)) Then Exit Sub

                If ImpSimilarType(i, DI) = "PBT" Then
                    ' Reynolds bands are below 400, 400 up to but not including 1000, and 1000 or
                    ' more. PBT gives 45/60/75 degrees; other types give 45/70/90, steeper at high
                    ' Reynolds number.
                    Select Case Rey
                        Case Is < 400.0
                            PumpArrowAngle = 45.0
                        Case Is < 1000.0
                            PumpArrowAngle = 60.0
                        Case Else
                            PumpArrowAngle = 75.0
                    End Select
                Else
                    Select Case Rey
                        Case Is < 400.0
                            PumpArrowAngle = 45.0
                        Case Is < 1000.0
                            PumpArrowAngle = 70.0
                        Case Else
                            PumpArrowAngle = 90.0
                    End Select
                End If
                ' Mirroring comes before the side-entry rotation. For example, with Rey = 700 and
                ' PBT, 60 becomes 180 - 60 = 120, then 120 + 90 = 210 for SideEntL; with SideEntU
                ' it is simply 60 - 90 = -30.
                If SideEntL Then PumpArrowAngle = 180 - PumpArrowAngle
                PumpArrowAngle = PumpArrowAngle + Rotate
                DrawArrow(PumpArrowAngle, xplint, plint, PumpArrowLengthM, impAngle, DI, PbToDraw)

                ' The second arrow angle is the first one mirrored about vertical (180 minus it),
                ' so the pair is symmetric: 45/135, 60/120, 75/105.
                If ImpSimilarType(i, DI) = "PBT" Then
                    Select Case Rey
                        Case Is < 400.0
                            PumpArrowAngle = 135.0
                        Case Is < 1000.0
                            PumpArrowAngle = 120.0
                        Case Else
                            PumpArrowAngle = 105.0
                    End Select
                Else
                    Select Case Rey
                        Case Is < 400.0
                            PumpArrowAngle = 135.0
                        Case Is < 1000.0
                            PumpArrowAngle = 110.0
                        Case Else
                            PumpArrowAngle = 90.0
                    End Select
                End If
                If SideEntL Then PumpArrowAngle = 180 - PumpArrowAngle
                PumpArrowAngle = PumpArrowAngle + Rotate
                DrawArrow(PumpArrowAngle, xplint2, plint2, PumpArrowLengthM, impAngle, DI, PbToDraw)
            ElseIf styp = "UP" Then
                If SideEntB And SideEntU Then
                    plint = yCtrM + (OffCtrBelow * ImpD(i, DI))
                    plint2 = yCtrM - (OffCtrBelow * ImpD(i, DI))
                    xplint = DrvOffCtr - (2.0 / MtoP)
                    xplint2 = DrvOffCtr - (2.0 / MtoP)
                ElseIf SideEntB And SideEntL Then
                    plint = yCtrM + (OffCtrBelow * ImpD(i, DI))
                    plint2 = yCtrM - (OffCtrBelow * ImpD(i, DI))
                    xplint = DrvOffCtr + (2.0 / MtoP)
                    xplint2 = DrvOffCtr + (2.0 / MtoP)
                Else
                    ' UP arrows start just above the impeller top, CoffBottom + ImpHeight plus the
                    ' same offset, and PRO-DO-MIX lowers them by 0.06 * ImpD.
                    plint = CoffBottom + ImpHeight(i, DI) + (2.0 / MtoP)
                    If ImpellerStyleAD(i, DI).ToUpper() = "PRO-DO-MIX" Then plint = plint - (0.06 * ImpD(i, DI))
                    plint2 = plint
                    xplint = (OffCtrBelow * ImpD(i, DI)) + DrvOffCtr
                    xplint2 = (-OffCtrBelow * ImpD(i, DI)) + DrvOffCtr
                    rotx = DrvOffCtr
                    roty = DriveImpYlowest(ImpConnectedDrive(i, DI), DI)
                End If
                If impAngle <> 0.0 Then
                    RotatePointCoordinates(rotx, roty, xplint, plint, -impAngle)
                    RotatePointCoordinates(rotx, roty, xplint2, plint2, -impAngle)
                End If
                ' Requires plint2 above 0.3 * BtmDepth, the arrow tip plint2 + PumpArrowLengthM
                ' below VesselHeight, and plint below the liquid level. Since And does not
                ' short-circuit, all three are evaluated.
                If Not (plint2 > (0.3 * BtmDepth) And plint2 + PumpArrowLengthM < VesselHeight(DI) And plint < Math.Max(LevelOperating(DI), GassedOperatingLevel(DI))) Then Exit Sub

                ' UP angles are 360 minus the matching DOWN angles: PBT gives 315/300/285, others
                ' 315/290/270.
                If ImpSimilarType(i, DI) = "PBT" Then
                    Select Case Rey
                        Case Is < 400.0
                            PumpArrowAngle = 315.0
                        Case Is < 1000.0
                            PumpArrowAngle = 300.0
                        Case Else
                            PumpArrowAngle = 285.0
                    End Select
                Else
                    Select Case Rey
                        Case Is < 400.0
                            PumpArrowAngle = 315.0
                        Case Is < 1000.0
                            PumpArrowAngle = 290.0
                        Case Else
                            PumpArrowAngle = 270.0
                    End Select
                End If
                If SideEntL Then PumpArrowAngle = 180 - PumpArrowAngle
                PumpArrowAngle = PumpArrowAngle + Rotate
                DrawArrow(PumpArrowAngle, xplint, plint, PumpArrowLengthM, impAngle, DI, PbToDraw)

                ' The second UP arrow is the first mirrored about vertical: 225/240/255 for PBT,
                ' 225/250/270 otherwise.
                If ImpSimilarType(i, DI) = "PBT" Then
                    Select Case Rey
                        Case Is < 400.0
                            PumpArrowAngle = 225.0
                        Case Is < 1000.0
                            PumpArrowAngle = 240.0
                        Case Else
                            PumpArrowAngle = 255.0
                    End Select
                Else
                    Select Case Rey
                        Case Is < 400.0
                            PumpArrowAngle = 225.0
                        Case Is < 1000.0
                            PumpArrowAngle = 250.0
                        Case Else
                            PumpArrowAngle = 270.0
                    End Select
                End If
                If SideEntL Then PumpArrowAngle = 180 - PumpArrowAngle
                PumpArrowAngle = PumpArrowAngle + Rotate
                DrawArrow(PumpArrowAngle, xplint2, plint2, PumpArrowLengthM, impAngle, DI, PbToDraw)
            ElseIf styp = "RADIAL" Then

                ' Side-entering radial arrows start beyond the blade tips, above and below yCtrM
                ' by half ImpD plus the offset, at mid impeller height along x. Retreat-curve
                ' types shift 0.15 * ImpHeight back toward the drive, in opposite directions for
                ' the two sides.
                If SideEntB And SideEntU Then
                    plint = yCtrM + (0.5 * ImpD(i, DI)) + (2.0 / MtoP)
                    plint2 = yCtrM - (0.5 * ImpD(i, DI)) - (2.0 / MtoP)
                    xplint = DrvOffCtr + (0.5 * ImpHeight(i, DI))
                    Select Case ImpellerTypeAD(i, DI).ToUpper
                        Case "RETREAT CURVE", "RETREAT-CURVE"
                            xplint = xplint - (0.15 * ImpHeight(i, DI))
                    End Select
                    xplint2 = xplint
                ElseIf SideEntB And SideEntL Then
                    plint = yCtrM + (0.5 * ImpD(i, DI)) + (2.0 / MtoP)
                    plint2 = yCtrM - (0.5 * ImpD(i, DI)) - (2.0 / MtoP)
                    xplint = DrvOffCtr - (0.5 * ImpHeight(i, DI))
                    Select Case ImpellerTypeAD(i, DI).ToUpper
                        Case "RETREAT CURVE", "RETREAT-CURVE"
                            xplint = xplint + (0.15 * ImpHeight(i, DI))
                    End Select
                    xplint2 = xplint
                Else
                    ' "RETREAT CURVE" and "VERTICAL BLADES" start at 0.7 of the impeller height
                    ' above CoffBottom; "RETREAT-CURVE" and all others start at 0.5.
                    Select Case ImpellerTypeAD(i, DI).ToUpper
                        Case "RETREAT CURVE", "VERTICAL BLADES"
                            plint = CoffBottom + (0.7 * ImpHeight(i, DI))
                        Case "RETREAT-CURVE"
                            plint = CoffBottom + (0.5 * ImpHeight(i, DI))
                        Case Else
                            plint = CoffBottom + (0.5 * ImpHeight(i, DI))
                    End Select
                    plint2 = plint
                    ' Top-entering radial arrows start just outside each blade tip and point
                    ' outward horizontally.
                    xplint = (0.5 * ImpD(i, DI)) + DrvOffCtr + (2.0 / MtoP)
                    xplint2 = (-0.5 * ImpD(i, DI)) + DrvOffCtr - (2.0 / MtoP)
                    rotx = DrvOffCtr
                    roty = DriveImpYlowest(ImpConnectedDrive(i, DI), DI)
                End If
                If impAngle <> 0.0 Then
                    RotatePointCoordinates(rotx, roty, xplint, plint, -impAngle)
                    RotatePointCoordinates(rotx, roty, xplint2, plint2, -impAngle)
                End If
                ' Each radial arrow is checked on its own. Its tip must stay inside half the
                ' effective diameter, and its height must lie between 0.5 * BtmDepth and the
                ' liquid level. The angle is 0, or 270 for side-entering drives.
                If PumpArrowLengthM + xplint < 0.5 * VesselEffectiveDiameter(DI) And plint > 0.5 * BtmDepth And plint < Math.Max(LevelOperating(DI), GassedOperatingLevel(DI)) Then
                    PumpArrowAngle = 0.0
                    If SideEntB Then PumpArrowAngle = 270.0
                    DrawArrow(PumpArrowAngle, xplint, plint, PumpArrowLengthM, impAngle, DI, PbToDraw)
                End If
                ' The opposite arrow mirrors the first check against the negative wall and points
                ' at 180, or 90 for side-entering drives.
                If -PumpArrowLengthM + xplint2 > -0.5 * VesselEffectiveDiameter(DI) And plint2 > 0.5 * BtmDepth And plint2 < Math.Max(LevelOperating(DI), GassedOperatingLevel(DI)) Then
                    PumpArrowAngle = 180.0
                    If SideEntB Then PumpArrowAngle = 90.0
                    DrawArrow(PumpArrowAngle, xplint2, plint2, PumpArrowLengthM, impAngle, DI, PbToDraw)
                End If
            End If
        End If

    End Sub

End Module
