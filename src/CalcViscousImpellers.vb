Module CalcViscousImpellers
    ''' <summary>
    ''' Scales the two-blade straight-blade Nq by (ImpPoAD / straight-blade Po) raised to a
    ''' Reynolds-dependent exponent, then applies a per-type multiplier; the result is 0 when the
    ''' reference Po is not positive.
    ''' </summary>
    Public Function ImpNqViscous(i As Integer, DI As Integer, Reynolds As Double) As Double
        'Not including Booster etc.
        Dim BWi As Double
        ' A missing width is replaced by 10% of the diameter only in this local variable; unlike
        ' ImpPoViscous, nothing is written back to the impeller.
        BWi = ImpBladeWidth(i, DI)
        If BWi <= 0 Then
            BWi = 0.1 * ImpD(i, DI)
        End If

        Dim Po_Straight As Double, Nq_Straight As Object
        ' Both references are evaluated for two blades at this impeller's diameter and speed, so
        ' the ratio below compares the real Po with a plain two-blade straight blade of the same
        ' width.
        Po_Straight = ImpPoStraightBlade(i, DI, 2, BWi, ImpD(i, DI), ImpRPS(i, DI))
        Nq_Straight = ImpNqStraightBlade(i, DI, 2, BWi, ImpD(i, DI), ImpRPS(i, DI))

        Dim Nq As Double = 0
        ' ImpRey is held in 50..200 and mapped from exponent 0.5 at 50 to 0.3333 at 200. Example:
        ' a Po ratio of 8 gives 8^0.5 ≈ 2.83 at Re 50 or below, and 8^0.3333 ≈ 2.0 at Re 200 or
        ' above, so Nq ≈ 2.0 × Nq_Straight there.
        Dim exponent As Double = InterpolateLinear(Math.Min(200, Math.Max(50, ImpRey(i, DI))), 50, 0.5, 200, 0.3333)
        ' A zero or negative reference Po leaves Nq at 0 and avoids a division by zero.
        If Po_Straight > 0 Then
            Nq = Nq_Straight * (ImpPoAD(i, DI) / Po_Straight) ^ exponent
        End If

        ' AUGER, the helical names, PAR/EPAR and HLCLSEG all get 1.6 × Nq; every other name
        ' returns Nq unchanged.
        Select Case ImpShortNameAD(i, DI)
            Case "AUGER"
                Return 1.6 * Nq
            Case "HELICAL", "HLCLANC", "HLCLSCR", "HLCLANCSCR", "PAR", "EPAR"
                Return 1.6 * Nq
            Case "HLCLSEG"
                Return 1.6 * Nq
            Case Else
                Return 1.0 * Nq
        End Select
    End Function


    'New Po calc for all impellers
    Public Function ImpPoViscous(i As Integer, DI As Integer, nRe As Double, ByRef GeometryFactor As Double) As Double
        'GeometryFactor can be used to calculate a maximum Po for helical impellers
        Dim NrLayer As Integer = ImpInfoIndex(i, DI)
        ' Picks a correlation by ImpShortNameAD. In the shaped branches, Po is a laminar term
        ' k·Fgeom/nRe below a threshold Reynolds number and a log-polynomial fit above it, times
        ' baffle and type factors, then scaled by FGP for partial bladed height. GeometryFactor
        ' receives the product of the geometry factors for the caller. nRe is passed ByVal, so the
        ' clamps below affect only this call.
        Dim PofVs As Double, Po As Double, FDT As Double, FL As Double, FGP As Double, FClearance As Double, FHelixSeg As Double, FClearance_Bottom As Double
        Dim Fgeom As Double, FPitch As Double, FTPO As Double, Dratio As Double

        'Same code exist om ImpPoViscous and DimPoViscousNe
        If OKtoCalcImpeller(i, DI) = False Then
            ' When OKtoCalcImpeller is False the result is 0, and GeometryFactor keeps whatever
            ' value the caller passed in.
            Return 0
        End If

        Select Case ImpShortNameAD(i, DI)
            Case "HELIX", "HELICAL", "HLCLANC", "HLCLANCSCR", "HLCLSCR", "HLCLSEG"
                'I am not certain of the impeller clearances therefore PoViscous freezes the first Nr_HLCL impellers (Helix etc.)
                'To solve the problem, hard to detect when loading older files.
                If ImpBladeAngle(i, DI) < 1 Then SetImpellerBladeAngle(i, DI, 17.66)
                ' Angles below 1 or above 60 degrees are stored back as 17.66 through
                ' SetImpellerBladeAngle, so later reads of ImpBladeAngle see the corrected value.
                If ImpBladeAngle(i, DI) > 60 Then SetImpellerBladeAngle(i, DI, 17.66)
                ' A missing width is persisted as 10% of the diameter; without it Dratio below
                ' would be 0.
                If ImpBladeWidth(i, DI) <= 0 Then SetImpellerBladeWidth(i, DI, 0.1 * ImpD(i, DI))

                'Same code also in ImpPoStraightBlade and CheckImpeller()
                'Hard to use PitchFromAngle(ImpBladeAngle(i, DI)), can give negative results for small angles
                FPitch = (PitchFromAngle(ImpBladeAngle(i, DI))) ^ (-0.5)
                'Without a proper function from Helicals it is not allowed to go below 1
                If FPitch <= 0 Then FPitch = 1
                Dratio = ImpBladeWidth(i, DI) / ImpD(i, DI)

                ' FL grows slowly with relative width: B/D 0.1 gives 1, 0.2 gives 2^0.16 ≈ 1.12,
                ' and 0.05 gives about 0.90.
                FL = (Dratio / 0.1) ^ 0.16

                If FL <= 0 Then FL = 1
                ' HLCLSEG uses a fixed 0.707107, the value the blade-count formula gives for one
                ' blade. Otherwise the factor is sqrt(blades/2): 2 blades give 1, 4 give about
                ' 1.41 and 8 give 2.
                If ImpShortNameAD(i, DI) = "HLCLSEG" Then
                    FHelixSeg = 0.707107
                Else
                    '2,3   0.70710678
                    '4     1
                    '8     1.4142136
                    'Högst 2.9
                    FHelixSeg = (ImpNrBlades(i, DI) / 2) ^ 0.5
                End If

                'Added  F_T_Po_HLCL( = FTPO, 31 Jan 2024
                FTPO = Math.Max(0.001, (VesselT(0, DI) - ImpD(i, DI)) / (ImpD(i, DI) / 24))
                ' FTPO compares the wall gap T − D with D/24, takes the inverse square root and is
                ' held in 0.85..2.25. Example: D = 0.96·T gives 0.04T/(0.04T) = 1, so FTPO = 1; D
                ' = 0.98·T gives about 0.49, so FTPO ≈ 1.43. The 0.001 floor on the line above
                ' keeps D ≥ T from giving a non-positive base, and that case ends at the 2.25 cap.
                FTPO = FTPO ^ (-0.5)
                FTPO = Math.Min(FTPO, 2.25)
                FTPO = Math.Max(FTPO, 0.85)

                ' Fgeom and GeometryFactor hold the same product here; GeometryFactor is the ByRef
                ' copy handed back to the caller.
                Fgeom = FPitch * FL * FTPO * FHelixSeg
                GeometryFactor = FPitch * FL * FTPO * FHelixSeg

                'Changed B = 0.919 to 350 Jan 2022
                'Changed Exp mot B = 0.0745 to to C = -2.20 Jan 2022

                If nRe <= 100 Then
                    ' Laminar branch: Po = 350·Fgeom/nRe, with nRe floored at 0.001 so that zero
                    ' or negative Reynolds numbers do not divide by zero. Example: nRe 10 gives
                    ' 35·Fgeom.
                    nRe = Math.Max(nRe, 0.001)
                    Po = 350 * Fgeom / nRe

                    'Factor changed 1.10 to 1.12 Jan 2025
                Else
                    ' Above 100, nRe is held at 100, so this branch evaluates the fit at ln 100 ≈
                    ' 4.605: exp(6.15 − 6.309 + 1.300) ≈ 3.13, and 1.12 × 3.13 ≈ 3.51. That meets
                    ' the laminar branch's 350/100 = 3.5 at the boundary.
                    nRe = Math.Min(nRe, 100)
                    Po = Math.Exp((6.15 - 1.37 * Math.Log(nRe) + 0.0613 * (Math.Log(nRe)) ^ 2))
                    Po = 1.12 * Fgeom * Po
                End If
                ' The baffle correction from F_Baffle_Po is applied before the type multipliers
                ' below.
                Po *= F_Baffle_Po(i, DI)

                'New factor Jan 2025 for more blades than 2
                If ImpShortNameAD(i, DI) = "HLCLANC" Then
                    ' HLCLANC gets 5% more, HLCLSCR 10% more, and HLCLANCSCR both factors (1.155);
                    ' the other helical names keep Po as computed.
                    Po = 1.05 * Po
                End If

                If ImpShortNameAD(i, DI) = "HLCLSCR" Then
                    Po = 1.1 * Po
                End If
                If ImpShortNameAD(i, DI) = "HLCLANCSCR" Then
                    Po = 1.1 * 1.05 * Po
                End If

                ' FClearance is the distance between first and last clearance as a fraction of D.
                ' Example: clearances 0.05 and 0.85 with D 1.0 give 0.8.
                FClearance = Math.Abs(ImpFirstClearance(i, DI) - ImpLastClearance(i, DI)) / ImpD(i, DI)

                ' Names containing "ANC" skip this step. For the others, when BottomDepth lies
                ' between the two clearances, the distance from the first clearance to BottomDepth
                ' is subtracted from FClearance.
                If Not ImpShortNameAD(i, DI).Contains("ANC") Then
                    'When cl 0 is out then ???
                    If ImpFirstClearance(i, DI) < BottomDepth(DI) And ImpLastClearance(i, DI) > BottomDepth(DI) Then
                        FClearance = FClearance - Math.Abs(ImpFirstClearance(i, DI) - BottomDepth(DI))
                    End If
                End If

                ' FClearance is floored at Dratio, the left end point of the interpolation below.
                FClearance = Math.Max(FClearance, Dratio)
                'Helix B is partially datadriven
                FGP = FClearance
                ' For heights under one diameter, Po is blended from Po_Straight at FClearance =
                ' Dratio to the full Po at 1, and FGP becomes the ratio to Po. Example: with
                ' Dratio 0.1, FClearance 0.55 lies halfway, giving (Po_Straight + Po)/2 divided by
                ' Po. At 1 or more, FGP equals FClearance itself, so a height of 1.2 diameters
                ' scales Po by 1.2.
                If FClearance < 1 Then
                    Dim Po_Straight As Double = ImpPoStraightBlade(i, DI, 2, ImpBladeWidth(i, DI), ImpD(i, DI), ImpRPS(i, DI))
                    FGP = InterpolateLinearLimited(FClearance, Dratio, Po_Straight, 1, Po)
                    FGP = FGP / Po
                End If
                Po = Po * FGP
                Return Po

            ' PAR and EPAR use fixed factors: FPitch = 1/sqrt 2 ≈ 0.707 and FL = FHelixSeg = 1, so
            ' Fgeom = 0.707·FTPO. FTPO comes from the same D/24 gap formula as the helical branch.
            Case "PAR", "EPAR" 'Added 22 Feb 2024
                FPitch = 1 / (2 ^ 0.5)
                FL = 1
                FHelixSeg = 1
                FTPO = Math.Max(0.001, (VesselT(0, DI) - ImpD(i, DI)) / (ImpD(i, DI) / 24))
                FTPO = FTPO ^ (-0.5)
                FTPO = Math.Min(FTPO, 2.25)
                FTPO = Math.Max(FTPO, 0.85)

                Fgeom = FPitch * FL * FTPO * FHelixSeg
                GeometryFactor = FPitch * FL * FTPO * FHelixSeg
                'Se notering från 8 Dec 2022 (Pe 29) angående Re < 100
                If nRe <= 100 Then
                    ' This is the same two-regime curve as the helical branch: 350·Fgeom/nRe up to
                    ' 100, and above that the fit held at nRe 100.
                    nRe = Math.Max(nRe, 0.001)
                    Po = 350 * Fgeom / nRe
                Else
                    nRe = Math.Min(nRe, 100)
                    Po = Math.Exp((6.15 - 1.37 * Math.Log(nRe) + 0.0613 * (Math.Log(nRe)) ^ 2))
                    Po = 1.12 * Fgeom * Po
                End If
                Po *= F_Baffle_Po(i, DI)
                ' ImpkHeightA scales PAR/EPAR Po after the baffle factor; this branch has no
                ' clearance blend.
                Po *= ImpkHeightA(i, DI) 'Added 3 mar 2025
                Return Po

            ' MAC branch: laminar constant 400 below nRe 10, its own FTPO from the diameter ratio,
            ' a Po floor in the upper range, and a two-segment clearance blend.
            Case "MAC"
                ' A missing width is written back as 10% of D, as in the other shaped branches.
                If ImpBladeWidth(i, DI) <= 0 Then SetImpellerBladeWidth(i, DI, 0.1 * ImpD(i, DI))

                '2 Jan -2023, Nq B constant
                '2 Jan 2023
                'Dratio will be very small for small tanks, changed lower limit from 0.05 to 0.1
                'Clearance distances from both Paddle and Anchors??
                'Correlation exist for H / T>0.96 and B = 0.072  to  C = 15 ?????

                Dratio = ImpBladeWidth(i, DI) / ImpD(i, DI)

                FL = (Dratio / 0.1) ^ 0.16

                'Added 2 Jan 2023
                '------------------------------------------------------
                If FL <= 0 Then FL = 1

                'Revised 18 Feb 2024
                'freeze at HT = 0.55

                Dim HT As Double
                ' HT here is ImpD / VesselT, the impeller-to-tank diameter ratio; the 0.995 cap
                ' affects only which case is chosen, not the gap formula.
                HT = ImpD(i, DI) / VesselT(0, DI)
                HT = Math.Min(0.995, HT)
                'Same code as in Anchor type impeller
                Select Case HT
                    ' Above 0.96, the gap is compared with D/49. Example: D = 0.98·T gives
                    ' 0.02T/(0.02T) = 1, so FTPO = 1; D = 0.99·T gives about 0.49, so FTPO ≈ 1.42.
                    Case > 0.96
                        FTPO = Math.Max(0.001, (VesselT(0, DI) - ImpD(i, DI)) / (ImpD(i, DI) / 49))
                        FTPO = FTPO ^ (-0.5)
                    Case > 0.55
                        ' The end values 0.5 and 0.7 of this interpolation, and the Case Else
                        ' value 0.5, are all below the 0.85 floor applied after the Select.
                        FTPO = InterpolateLinear(HT, 0.55, 0.5, 0.96, 0.7)
                    Case Else
                        FTPO = 0.5
                End Select

                ' MAC caps FTPO at 1.5, lower than the 2.25 used by the helical and PAR branches.
                FTPO = Math.Min(FTPO, 1.5)
                FTPO = Math.Max(FTPO, 0.85)

                Fgeom = FL * FTPO
                GeometryFactor = FL * FTPO

                If nRe <= 10 Then
                    nRe = Math.Max(nRe, 0.001)
                    Po = 400 * Fgeom / nRe
                Else
                    ' Above 10, nRe is capped at 90. At nRe 10 the cubic in ln nRe gives exp(3.64)
                    ' ≈ 38.2, near the laminar 400/10 = 40; at 90 it gives about 5.3.
                    nRe = Math.Min(nRe, 90)
                    Po = Math.Exp(5.64 - 0.783 * Math.Log(nRe) - 0.0523 * (Math.Log(nRe)) ^ 2 + 0.00674 * (Math.Log(nRe)) ^ 3)
                    ' Po·FTPO is floored at 5.565 before FL multiplies it. With FTPO 0.85 near nRe
                    ' 90, 0.85 × 5.3 ≈ 4.5, so the floor sets Po there.
                    Po = FL * Math.Max(Po * FTPO, 5.565217391304348)
                End If

                'Changed Jan 2024
                Po = Po * Math.Max(0.266, F_Baffle_Po(i, DI))

                FClearance = Math.Abs(ImpFirstClearance(i, DI) - ImpLastClearance(i, DI)) / ImpD(i, DI)
                FClearance = Math.Max(FClearance, Dratio)
                FGP = FClearance
                ' The Po used here already includes the baffle factor, floored at 0.266. There are
                ' two segments: from Po_Straight at Dratio to 0.75·Po at 0.51, then from 0.75·Po
                ' to Po at 1. Example: FClearance 0.755 is midway in the upper segment, giving
                ' 0.875·Po and FGP 0.875.
                If FClearance < 0.51 Then
                    Dim Po_Straight As Double = ImpPoStraightBlade(i, DI, 2, ImpBladeWidth(i, DI), ImpD(i, DI), ImpRPS(i, DI))
                    FGP = InterpolateLinearLimited(FClearance, Dratio, Po_Straight, 0.51, 0.75 * Po)
                    FGP = FGP / Po
                ElseIf FClearance < 1 Then
                    FGP = InterpolateLinearLimited(FClearance, 0.51, 0.75 * Po, 1, Po)
                    FGP = FGP / Po
                End If
                Po = Po * FGP
                Return Po

            ' The names in this Case list share one correlation. They differ only in default
            ' width, type multiplier and, for VIA/VOA and PADL, an angle or bottom-depth term.
            Case "ANCHOR", "PFANC", "ANCST", "ANCSTSCR", "ANCSCR", "ANCTB", "ANCTBSCR",
                 "FRAME", "FRM", "FRO", "GATE", "VB", "VRB", "VIA", "VOA", "PADL", "PADS"
                'Added 5 FEB 22
                'Big blades
                If ImpBladeWidth(i, DI) <= 0 Then
                    ' Missing widths are written back as 10% of D, or 8% for GATE. PADL and PADS
                    ' are in neither list, so a zero width gives Dratio 0 and FL falls back to 1.
                    Select Case ImpShortNameAD(i, DI)
                        Case "ANCHOR", "PFANC", "ANCST", "ANCSTSCR", "ANCSCR", "ANCTB", "ANCTBSCR",
                             "FRAME", "FRM", "FRO", "VB", "VRB", "VIA", "VOA"
                            SetImpellerBladeWidth(i, DI, 0.1 * ImpD(i, DI))
                        Case "GATE"
                            SetImpellerBladeWidth(i, DI, 0.08 * ImpD(i, DI))
                    End Select
                End If

                'Changed Jan 2024, PoStraight now from slightly changed code
                'Special case for big blades is now handled in this function, 2023-02-05
                Dratio = ImpBladeWidth(i, DI) / ImpD(i, DI)

                FL = (Dratio / 0.1) ^ 0.16

                If FL <= 0 Then FL = 1

                Dim HT As Double
                ' HT selection and FTPO clamps are the same as in the MAC branch.
                HT = ImpD(i, DI) / VesselT(0, DI)
                HT = Math.Min(0.995, HT)
                'Same code as in MAC impeller
                Select Case HT
                    Case > 0.96
                        FTPO = Math.Max(0.001, (VesselT(0, DI) - ImpD(i, DI)) / (ImpD(i, DI) / 49))
                        FTPO = FTPO ^ (-0.5)
                    Case > 0.55
                        FTPO = InterpolateLinear(HT, 0.55, 0.5, 0.96, 0.7)
                    Case Else
                        FTPO = 0.5
                End Select

                FTPO = Math.Min(FTPO, 1.5)
                FTPO = Math.Max(FTPO, 0.85)

                Fgeom = FL * FTPO
                GeometryFactor = FL * FTPO

                If nRe <= 10 Then
                    nRe = Math.Max(nRe, 0.001)
                    Po = 400 * Fgeom / nRe
                Else
                    ' With the 1.05 factor, the upper fit at nRe 10 gives 1.05 × 38.2 ≈
                    ' 40.1·Fgeom, matching the laminar 400/10 = 40·Fgeom, so the two regimes join
                    ' at 10. Above 90 the value is held.
                    nRe = Math.Min(nRe, 90)
                    Po = (Math.Exp((5.64 - 0.783 * Math.Log(nRe)) - 0.0523 * (Math.Log(nRe)) ^ 2 + 0.00674 * (Math.Log(nRe)) ^ 3))
                    Po = 1.05 * Fgeom * Po
                End If
                Po = Po * F_Baffle_Po(i, DI)

                ' Type multipliers are applied after the baffle factor; ANCHOR and PFANC are not
                ' listed and keep Po as computed.
                Select Case ImpShortNameAD(i, DI)
                    Case "ANCSTSCR", "ANCSCR"
                        Po = 1.1 * Po
                    Case "ANCTB"
                        Po = 1.05 * Po
                    Case "ANCTBSCR"
                        Po = 1.1 * 1.05 * Po
                    Case "FRAME", "FRM"
                        Po = 1.1 * Po
                    Case "FRO"
                        Po = 1.05 * Po
                    Case "GATE"
                        Po = 1.15 * Po
                    Case "VB", "VRB"
                        Po = 0.95 * Po
                    Case "VIA", "VOA"
                        ' Alpha is 90° minus the blade angle, in radians, and the factor 1 −
                        ' sin(Alpha) is floored at 0.4. Example: angle 90 gives 1, angle 60 gives
                        ' 1 − sin 30° = 0.5, and angle 30 gives 0.134, raised to 0.4. The same
                        ' factor also scales GeometryFactor; the 0.95 does not.
                        Dim Alpha As Double = ImpBladeAngle(i, DI)
                        Alpha = 90 - Alpha
                        Alpha = Alpha * Math.PI / 180
                        Po *= Math.Max(0.4, 1 - Math.Sin(Alpha))
                        Po = 0.95 * Po
                        GeometryFactor = GeometryFactor * Math.Max(0.4, 1 - Math.Sin(Alpha))
                    Case "PADL"
                        ' BottomRatio is BottomDepth over the effective vessel diameter, clamped
                        ' to 0..0.1. So the PADL multiplier runs from 1.3 at zero BottomDepth down
                        ' to 1.2, while PADS always uses 1.3.
                        Dim BottomRatio As Double = BottomDepth(DI) / VesselEffectiveDiameter(DI)
                        BottomRatio = Math.Max(0, Math.Min(0.1, BottomRatio))
                        Po = (1.3 - BottomRatio) * Po
                    Case "PADS"
                        Po = 1.3 * Po
                End Select

                ' Same single-segment clearance blend as the helical branch: Po_Straight at Dratio
                ' rising to Po at one diameter of bladed height, with proportional scaling beyond
                ' that.
                FClearance = Math.Abs(ImpFirstClearance(i, DI) - ImpLastClearance(i, DI)) / ImpD(i, DI)
                FClearance = Math.Max(FClearance, Dratio)
                FGP = FClearance
                If FClearance < 1 Then
                    Dim Po_Straight As Double = ImpPoStraightBlade(i, DI, 2, ImpBladeWidth(i, DI), ImpD(i, DI), ImpRPS(i, DI))
                    FGP = InterpolateLinearLimited(FClearance, Dratio, Po_Straight, 1, Po)
                    FGP = FGP / Po
                End If
                Po = Po * FGP
                Return Po

            ' AUGER puts its clearance factor inside Fgeom rather than after it. Its FTPO uses the
            ' D/49 gap scale with no clamps, and the result gets a final 1.14 multiplier.
            Case "AUGER"
                If ImpBladeAngle(i, DI) < 1 Then SetImpellerBladeAngle(i, DI, 17.66)
                If ImpBladeAngle(i, DI) > 60 Then SetImpellerBladeAngle(i, DI, 17.66)

                ' Width is not defaulted here; a zero width makes FL 0, which the next line
                ' replaces by 1.
                FL = (ImpBladeWidth(i, DI) / ImpD(i, DI) / 0.1) ^ 0.16

                If FL <= 0 Then FL = 1
                FTPO = Math.Max(0.001, (VesselT(0, DI) - ImpD(i, DI)) / (ImpD(i, DI) / 49))
                FTPO = FTPO ^ (-0.5)
                FClearance = Math.Abs(ImpFirstClearance(i, DI) - ImpLastClearance(i, DI)) / ImpD(i, DI)

                FGP = FClearance
                If FClearance < 1 Then
                    ' FGP runs from 0.4 at a bladed height of 0.1·D to 1 at one diameter; at one
                    ' diameter or more it equals FClearance.
                    FGP = InterpolateLinearLimited(FClearance, 0.1, 0.4, 1, 1)
                End If

                ' GeometryFactor leaves out FGP, so the value returned to the caller excludes the
                ' auger's clearance scaling, while Po includes it.
                Fgeom = FGP * FL * FTPO
                GeometryFactor = FL * FTPO

                If nRe <= 10 Then
                    nRe = Math.Max(nRe, 0.001)
                    Po = 400 * Fgeom / nRe
                Else
                    ' Above 10, the fit is evaluated with nRe capped at 100 rather than the 90
                    ' used by the anchor and MAC branches.
                    nRe = Math.Min(nRe, 100)
                    Po = (Math.Exp((5.64 - 0.783 * Math.Log(nRe)) - 0.0523 * (Math.Log(nRe)) ^ 2 + 0.00674 * (Math.Log(nRe)) ^ 3))
                    Po = 1.05 * Fgeom * Po
                End If
                Po = Po * F_Baffle_Po(i, DI)
                Return 1.14 * Po

            Case "HRB"
                ' HRB bypasses the viscous correlation: the two-blade straight-blade Po is
                ' returned directly, with no Reynolds or baffle term here and GeometryFactor 1.
                ImpPoViscous = ImpPoStraightBlade(i, DI, 2, ImpBladeWidth(i, DI), ImpD(i, DI), ImpRPS(i, DI))
                GeometryFactor = 1.0

            ' All other names use the turbulent Po from ImpPoTurb, corrected by F_Re_Po for this
            ' layer (ImpInfoIndex), Reynolds number and ImpBWR, and by the baffle factor;
            ' GeometryFactor is 1.
            Case Else
                'For all else
                ImpPoViscous = ImpPoTurb(i, DI) * F_Re_Po(NrLayer, nRe, ImpBWR(i, DI)) * F_Baffle_Po(i, DI)
                GeometryFactor = 1.0
        End Select
    End Function

    'Old interface call for all impellers
    Public Function ImpPoViscous(i As Integer, DI As Integer) As Double
        'nRe 07 Aug 2021
        'Dup of ImpPoViscous, just a different way of handling missing Re-value
        Dim nRe As Double
        ' This overload takes the Reynolds number from ImpRey and discards the geometry factor
        ' returned by the main overload.
        Dim Fgeom As Double = 1
        If OKtoCalcImpeller(i, DI) = False Then
            Return 0
        End If
        nRe = ImpRey(i, DI)

        Return ImpPoViscous(i, DI, nRe, Fgeom)
    End Function

    ''' <summary>
    ''' This overload takes a caller-supplied Reynolds number and also discards the geometry factor.
    ''' </summary>
    Public Function ImpPoViscous(i As Integer, DI As Integer, nRe As Double) As Double
        Dim Fgeom As Double = 1
        If OKtoCalcImpeller(i, DI) = False Then
            Return 0
        End If
        Return ImpPoViscous(i, DI, nRe, Fgeom)
    End Function

    ''' <summary>
    ''' Baffle multiplier for viscous impellers: the Reynolds number is clamped to 100..10000 and
    ''' the effective baffle count capped at 4; with no baffles the result is 1.
    ''' </summary>
    Public Function F_Baffle_Po_ViscousImpellers(i As Integer, DI As Integer) As Double
        'Hard to find something in the litterature on how baffles influence the power number
        Dim Re, FbafPo, Nbaffles As Double
        Re = Math.Max(100, Math.Min(10000, ImpRey(i, DI)))
        Nbaffles = Math.Min(4, EffectiveBafflesAD(DI))

        If Re < 100 Or Nbaffles <= 0 Then
            Return 1
        End If

        FbafPo = 1
        ' Factor at full effect by baffle count: 0 → 1, 1 → 3, 2 → 4 and 4 → 4.4, with fractional
        ' counts interpolated inside each band. Example: 3 baffles fall on the last band and give
        ' 4.2.
        Select Case Nbaffles
            Case < 1
                FbafPo = InterpolateLinear(Nbaffles, 0, 1, 1, 3)
            Case < 2
                FbafPo = InterpolateLinear(Nbaffles, 1, 3, 2, 4)
            Case Else
                FbafPo = InterpolateLinear(Nbaffles, 2, 4, 4, 4.4)
        End Select

        ' The factor is then blended on a logarithmic Reynolds scale from 1 at Re 100 to FbafPo at
        ' Re 5000. Example: 4 baffles at Re 5000 give 4.4.
        Return InterpolateLogarithmic(Re, 100, 1, 5000, FbafPo)

    End Function

    ''' <summary>
    ''' The Nq baffle factor is the Po factor to the power 0.3333: 4.4 becomes about 1.64, and 3
    ''' about 1.44.
    ''' </summary>
    Public Function F_Baffle_NQ_ViscousImpellers(i As Integer, DI As Integer) As Double
        Return F_Baffle_Po_ViscousImpellers(i, DI) ^ 0.3333
    End Function
    ''' <summary>
    ''' True for every name with "Viscous" style except HRB, SMB and MXB, and for MAC whatever its
    ''' style.
    ''' </summary>
    Public Function CalcImpPoAsViscousImpeller(i As Integer, DI As Integer) As Boolean
        'Impellrar  som behåller gamla Po-beräkning, frusen implementering v2.0
        CalcImpPoAsViscousImpeller = False
        If ImpellerStyleAD(i, DI) = "Viscous" Then
            Select Case ImpShortNameAD(i, DI)
                Case "HRB", "SMB", "MXB"
                    CalcImpPoAsViscousImpeller = False
                Case Else
                    CalcImpPoAsViscousImpeller = True
            End Select
        ElseIf ImpShortNameAD(i, DI) = "MAC" Then
            CalcImpPoAsViscousImpeller = True
        End If
    End Function
    ''' <summary>
    ''' Same rule as CalcImpPoAsViscousImpeller, with PAR also excluded.
    ''' </summary>
    Public Function GeometryInputsAsViscousImpeller(i As Integer, DI As Integer) As Boolean
        'Impellers  with Geometry Inputs for Blade Make etc in UI v2.0 (Po inputs etc)
        GeometryInputsAsViscousImpeller = False
        If ImpellerStyleAD(i, DI) = "Viscous" Then
            Select Case ImpShortNameAD(i, DI)
                Case "HRB", "SMB", "MXB", "PAR"
                    GeometryInputsAsViscousImpeller = False
                Case Else
                    GeometryInputsAsViscousImpeller = True
            End Select
        ElseIf ImpShortNameAD(i, DI) = "MAC" Then
            GeometryInputsAsViscousImpeller = True
        End If
    End Function
    ''' <summary>
    ''' Same rule again, but UZB and ZZB are excluded besides HRB, SMB and MXB, and PAR is included.
    ''' </summary>
    Public Function CalcImpNqAsViscousImpeller(i As Integer, DI As Integer) As Boolean
        'Update 2 of Nq
        CalcImpNqAsViscousImpeller = False
        If ImpellerStyleAD(i, DI) = "Viscous" Then
            Select Case ImpShortNameAD(i, DI)
                Case "HRB", "SMB", "MXB", "UZB", "ZZB"
                    CalcImpNqAsViscousImpeller = False
                Case Else
                    CalcImpNqAsViscousImpeller = True
            End Select
        ElseIf ImpShortNameAD(i, DI) = "MAC" Then
            CalcImpNqAsViscousImpeller = True
        End If
    End Function
    ''' <summary>
    ''' Checks slots 0 to 7 of design DI; only set slots count, so a design with none set returns
    ''' True.
    ''' </summary>
    Public Function AllViscousImpellers(DI As Integer) As Boolean
        Dim answer As Boolean = True
        For i = 0 To 7
            If ImpSet(i, DI) = True Then
                If ImpellerStyleAD(i, DI) <> "Viscous" Then answer = False
            End If
        Next i
        Return answer
    End Function

    ''' <summary>
    ''' Fills AllData defaults for an anchor or helical impeller at slot SetNr of design DI and
    ''' mirrors them into that slot's form controls. It then resets the four baffle groups to zero
    ''' baffles with manual mode and recalculates DsgnActive. Diameter and width are fractions of
    ''' VesselEffectiveDiameter, and the helical pitch is derived from the bladed height.
    ''' </summary>
    Public Sub InsertDefaultAnchorHelix(SetNr As Integer, DI As Integer)
        Dim Offset As Integer
        Dim ImpStyleName As Object = ImpShortNameAD(SetNr, DI)

        Dim Dpos As TextBox,
            Wpos As TextBox,
            Apos As TextBox,
            Ntxt As TextBox,
            Ftxt As TextBox,
            Ltxt As TextBox,
            Dtxt As Label,
            Wtxt As Label,
            Atxt As Label,
            Ptxt As Label,
            T1 As String

        Dim HelixDMax, Hclhelix, HelixP As Double

        'Nätet har nog ändrats med tiden - Eljest kvar av legacy code
        Select Case SetNr
            ' Slots n and n+4 share the same group of form controls. A SetNr outside 0..7 exits
            ' before any data is written, so the controls are always assigned when they are used
            ' below.
            Case 0, 4
                Dpos = AppMain.TB081D1
                Wpos = AppMain.TB091bladewidth1
                Apos = AppMain.TB111bladeangle1
                Dtxt = AppMain.LB240
                Wtxt = AppMain.LB241
                Atxt = AppMain.LB242
                Ptxt = AppMain.LB243
                T1 = AppMain.CB041impstyle1.Text
                ' T1 ends up holding the type combo box text, which the "Helical" tests below
                ' read.
                T1 = AppMain.CB051imptype1.Text
                Ntxt = AppMain.TB121impnr1
                Ftxt = AppMain.TB131firstc1
                Ltxt = AppMain.TB141lastc1
            Case 1, 5
                Dpos = AppMain.TB082D2
                Wpos = AppMain.TB092bladewidth2
                Apos = AppMain.TB112bladeangle2
                Dtxt = AppMain.LB244
                Wtxt = AppMain.LB245
                Atxt = AppMain.LB246
                Ptxt = AppMain.LB247
                T1 = AppMain.CB042impstyle2.Text
                T1 = AppMain.CB052imptype2.Text
                Ntxt = AppMain.TB122impnr2
                Ftxt = AppMain.TB132firstc2
                Ltxt = AppMain.TB142lastc2
            Case 2, 6
                Dpos = AppMain.TB083D3
                Wpos = AppMain.TB093bladewidth3
                Apos = AppMain.TB113bladeangle3
                Dtxt = AppMain.LB248
                Wtxt = AppMain.LB249
                Atxt = AppMain.LB250
                Ptxt = AppMain.LB251
                T1 = AppMain.CB043impstyle3.Text
                T1 = AppMain.CB053imptype3.Text
                Ntxt = AppMain.TB123impnr3
                Ftxt = AppMain.TB133firstc3
                Ltxt = AppMain.TB143lastc3
            Case 3, 7
                Dpos = AppMain.TB084D4
                Wpos = AppMain.TB094bladewidth4
                Apos = AppMain.TB114bladeangle4
                Dtxt = AppMain.LB252
                Wtxt = AppMain.LB253
                Atxt = AppMain.LB254
                Ptxt = AppMain.LB255
                T1 = AppMain.CB044impstyle4.Text
                T1 = AppMain.CB054imptype4.Text
                Ntxt = AppMain.TB124impnr4
                Ftxt = AppMain.TB134firstc4
                Ltxt = AppMain.TB144lastc4
            Case Else
                Exit Sub
        End Select

        ' Offset selects this slot's block in AllData; the indices 216 to 230 below are relative
        ' to it.
        Offset = ImpAllDataOffset(SetNr, DI)
        AllData(216 + Offset, DI) = "2" 'Rows Count
        AllData(217 + Offset, DI) = "Up" 'ImpDirection
        ' Types with "Helical" in the combo text get 96% of the effective vessel diameter and a
        ' width of 10% of that diameter; other types get 98%. Example: an effective diameter of
        ' 2.0 gives 1.92 and 0.192 for a helix.
        If InStr(T1, "Helical") > 0 Then
            'Helical - CB051impstyle1.Text and CB052... and 53,  and 54
            AllData(219 + Offset, DI) = CStr(0.96 * VesselEffectiveDiameter(DI))
            HelixDMax = ConvertDbl(AllData(219 + Offset, DI))
            AllData(221 + Offset, DI) = CStr(0.096 * VesselEffectiveDiameter(DI))
            AllData(227 + Offset, DI) = "0.96"
        Else
            AllData(219 + Offset, DI) = CStr(0.98 * VesselEffectiveDiameter(DI))
            HelixDMax = ConvertDbl(AllData(219 + Offset, DI))
            AllData(221 + Offset, DI) = CStr(0.098 * VesselEffectiveDiameter(DI))
            AllData(227 + Offset, DI) = "0.98"
        End If
        'Change 5 Jan 2022, vSideDistance to Straight Side Height
        AllData(224 + Offset, DI) = "1" 'ImpNrBlades(i, DI)

        ' For the listed names the first clearance is at least BottomDepth; the others use 2% of
        ' the effective diameter regardless of the bottom.
        Select Case ImpStyleName
            Case "ANCST", "ANCSTSCR", "HELICAL", "HLCLSCR", "HLCLSEG"
                AllData(225 + Offset, DI) = CStr(Math.Max(0.02 * VesselEffectiveDiameter(DI), BottomDepth(DI)))
            Case Else
                AllData(225 + Offset, DI) = CStr(0.02 * VesselEffectiveDiameter(DI))
        End Select

        'Sätt ImpLastClearance = Att botten har med svepande översida
        AllData(226 + Offset, DI) = CStr(BottomDepth(DI) + StraightSide(0, DI))
        ' Hclhelix is the last clearance (BottomDepth + StraightSide) minus the larger of
        ' BottomDepth and the first clearance.
        Hclhelix = ConvertDbl(AllData(226 + Offset, DI)) - Math.Max(BottomDepth(DI), ConvertDbl(AllData(225 + Offset, DI)))
        'Equal to ImpHeight but no need for function to convert

        'Revised icts
        AllData(158, DI) = CStr(ConvertDbl(AllData(226, DI)) - Math.Max(BottomDepth(DI), ConvertDbl(AllData(225, DI))))

        AllData(228 + Offset, DI) = "0.02"
        AllData(229 + Offset, DI) = "0.10"

        ' HelixP starts as bladed height over diameter and is used as the pitch ratio after the
        ' adjustment below.
        If InStr(T1, "Helical") > 0 And HelixDMax > 0 Then
            HelixP = Hclhelix / HelixDMax
            ' Below 0.6 the ratio is doubled (0.5 → 1.0). From 1.5 up it is divided by half of
            ' CInt(2·HelixP), which rounds half to even: 1.6 → 3/2 → 1.067, 1.8 → 4/2 → 0.9, and
            ' 2.25 → CInt(4.5) = 4 → 1.125. Values from 0.6 up to 1.5 stay unchanged.
            Select Case HelixP
                Case Is < 0.6
                    HelixP = 2 * HelixP
                    'Change 2023-03-17
                Case Is >= 1.5
                    'Same as standard helix
                    'Was one Helix Turn
                    'New exception if Hclhelix > 1.5*D make two helixes, avoid E = 0.1*D
                    HelixP /= CInt(2 * HelixP) / 2
            End Select
            ' Slot 223 gets the blade angle for this pitch from AngleFromPitch, formatted by PFN;
            ' slot 230 gets the pitch itself.
            AllData(223 + Offset, DI) = PFN(AngleFromPitch(HelixP))

            AllData(230 + Offset, DI) = PFN(HelixP)
        Else
            'INTE
            AllData(223 + Offset, DI) = "" 'ImpBladeAngle(i, DI)

            ' Non-helical types, or a diameter that is not positive, leave angle and pitch empty.
            AllData(230 + Offset, DI) = ""
        End If

        ' For design DI these baffle slots are written with Boolean values; the same slots for
        ' DsgnActive are written further down as "FALSE"/"TRUE" strings together with the form
        ' controls.
        AllData(289, DI) = False
        AllData(290, DI) = True
        AllData(293, DI) = "0"
        AllData(304, DI) = "0"
        AllData(315, DI) = "0"
        AllData(326, DI) = "0"
        AllData(291, DI) = False
        AllData(302, DI) = False
        AllData(313, DI) = False
        AllData(324, DI) = False
        ' Form fields are refreshed from AllData through ConvertDbl, StringFromDouble (given the
        ' absolute slot number) and DecSepUI; the blade count is copied as text.
        Dpos.Text = DecSepUI(StringFromDouble(ConvertDbl(AllData(219 + Offset, DI)), 219))
        Wpos.Text = DecSepUI(StringFromDouble(ConvertDbl(AllData(221 + Offset, DI)), 221))
        Apos.Text = DecSepUI(StringFromDouble(ConvertDbl(AllData(223 + Offset, DI)), 223))
        Dtxt.Text = DecSepUI(StringFromDouble(ConvertDbl(AllData(227 + Offset, DI)), 227))
        Wtxt.Text = DecSepUI(StringFromDouble(ConvertDbl(AllData(228 + Offset, DI)), 228))
        Atxt.Text = DecSepUI(StringFromDouble(ConvertDbl(AllData(229 + Offset, DI)), 229))
        Ptxt.Text = DecSepUI(StringFromDouble(ConvertDbl(AllData(230 + Offset, DI)), 230))
        Ftxt.Text = DecSepUI(StringFromDouble(ConvertDbl(AllData(225 + Offset, DI)), 225))
        Ltxt.Text = DecSepUI(StringFromDouble(ConvertDbl(AllData(226 + Offset, DI)), 226))
        Ntxt.Text = AllData(224 + Offset, DI)
        'Kontrollera först att knapparna också används för autoinsert
        AppMain.CK031bafflegeo1.Checked = False
        AppMain.CK032bafflegeo2.Checked = False
        AppMain.CK033bafflegeo3.Checked = False
        AppMain.CK034bafflegeo4.Checked = False
        ' The four baffle groups sit 11 slots apart (291, 302, 313, 324 and 293, 304, 315, 326),
        ' and each is written next to its checkbox or count box.
        AllData(291, DsgnActive) = "FALSE"
        AllData(302, DsgnActive) = "FALSE"
        AllData(313, DsgnActive) = "FALSE"
        AllData(324, DsgnActive) = "FALSE"
        AppMain.TB151nrbaffles1.Text = "0"
        AppMain.TB152nrbaffles2.Text = "0"
        AppMain.TB153nrbaffles3.Text = "0"
        AppMain.TB154nrbaffles4.Text = "0"
        AllData(293, DsgnActive) = "0"
        AllData(304, DsgnActive) = "0"
        AllData(315, DsgnActive) = "0"
        AllData(326, DsgnActive) = "0"
        AppMain.RbBafflesManual.Checked = True
        AppMain.RbBafflesAutomatic.Checked = False
        AllData(289, DsgnActive) = "FALSE"
        AllData(290, DsgnActive) = "TRUE"
        ' VisibilityBaffleForm runs after all the baffle data is cleared; CalculateAndLVupdate
        ' then recalculates DsgnActive, which is not necessarily DI.
        VisibilityBaffleForm()
        CalculateAndLVupdate(DsgnActive)
    End Sub

    ''' <summary>
    ''' Inserts defaults for a newly chosen viscous impeller at SetNr. Anchor and helical names are
    ''' delegated; other types get TankDiameter-based values in AllData or through SetImpeller...
    ''' calls. The form fields are then refreshed and DsgnActive recalculated.
    ''' </summary>
    Public Sub InsertDefaultViscous(SetNr As Integer, DI As Integer)
        Dim ImpStyleName As Object = ImpShortNameAD(SetNr, DI), Offset As Integer
        Select Case ImpStyleName
            Case "ANCHOR", "ANCSCR", "ANCTB", "ANCTBSCR",
               "ANCST", "ANCSTSCR", "HELICAL", "HLCLSCR",
               "HLCLANC", "HLCLANCSCR", "HLCLSEG"
                InsertDefaultAnchorHelix(SetNr, DI)
                ' HLCLSEG is adjusted after the generic helix defaults: 4 blades, a first
                ' clearance of at least BottomDepth, and a blade angle from the full bladed
                ' height.
                If ImpStyleName = "HLCLSEG" Then
                    SetImpellerNrBlades(SetNr, DI, 4)
                    SetImpellerFirstClearance(SetNr, DI, Math.Max(BottomDepth(DI), 0.02 * VesselT(0, DI)))
                    SetImpellerBladeAngle(SetNr, DI, AngleForHelixSegmentedFromHeight(SetNr, DI))
                End If
                Exit Sub
        End Select

        ' Besides "Viscous"-style impellers, only SMB and MAC continue; the style is read from
        ' DsgnActive while the name comes from DI.
        If ImpellerStyleAD(SetNr, DsgnActive) <> "Viscous" And ImpStyleName <> "SMB" And ImpStyleName <> "MAC" Then Exit Sub

        ' StraightSideHeight is measured from the tank bottom and caps the last clearances set
        ' below.
        Dim StraightSideHeight As Double = StraightSideTotalHeight(DI) + BottomDepth(DI)
        Dim TankDiameter As Double = VesselT(0, DI)

        ' TankDiameter becomes the narrowest relevant width: the smaller of the two VesselT levels
        ' for conical or three-level vessels, or the shorter side of a rectangular vessel.
        If ConicalVessel(DI) Or ThreeLevelVessel(DI) Then TankDiameter = Math.Min(TankDiameter, VesselT(1, DI))
        If RectangularVessel(DI) Then TankDiameter = Math.Min(VesselLength(DI), VesselWidth(DI))

        Dim Dpos As TextBox,
            Wpos As TextBox,
            Apos As TextBox,
            Ntxt As TextBox,
            Ftxt As TextBox,
            Ltxt As TextBox,
            Dtxt As Label,
            Wtxt As Label,
            Atxt As Label,
            Ptxt As Label,
            T1 As String
        Select Case SetNr
            Case 0, 4
                'TB = TextBox, LB = Label
                Dpos = AppMain.TB081D1
                Wpos = AppMain.TB091bladewidth1
                Apos = AppMain.TB111bladeangle1

                Dtxt = AppMain.LB240
                Wtxt = AppMain.LB241
                Atxt = AppMain.LB242
                Ptxt = AppMain.LB243
                T1 = AppMain.CB041impstyle1.Text
                T1 = AppMain.CB051imptype1.Text

                Ntxt = AppMain.TB121impnr1
                Ftxt = AppMain.TB131firstc1
                Ltxt = AppMain.TB141lastc1
            Case 1, 5
                Dpos = AppMain.TB082D2
                Wpos = AppMain.TB092bladewidth2
                Apos = AppMain.TB112bladeangle2

                Dtxt = AppMain.LB244
                Wtxt = AppMain.LB245
                Atxt = AppMain.LB246
                Ptxt = AppMain.LB247
                T1 = AppMain.CB042impstyle2.Text
                T1 = AppMain.CB052imptype2.Text

                Ntxt = AppMain.TB122impnr2
                Ftxt = AppMain.TB132firstc2
                Ltxt = AppMain.TB142lastc2
            Case 2, 6
                Dpos = AppMain.TB083D3
                Wpos = AppMain.TB093bladewidth3
                Apos = AppMain.TB113bladeangle3

                Dtxt = AppMain.LB248
                Wtxt = AppMain.LB249
                Atxt = AppMain.LB250
                Ptxt = AppMain.LB251
                T1 = AppMain.CB043impstyle3.Text
                T1 = AppMain.CB053imptype3.Text

                Ntxt = AppMain.TB123impnr3
                Ftxt = AppMain.TB133firstc3
                Ltxt = AppMain.TB143lastc3
            Case 3, 7
                Dpos = AppMain.TB084D4
                Wpos = AppMain.TB094bladewidth4
                Apos = AppMain.TB114bladeangle4

                Dtxt = AppMain.LB252
                Wtxt = AppMain.LB253
                Atxt = AppMain.LB254
                Ptxt = AppMain.LB255
                T1 = AppMain.CB044impstyle4.Text
                T1 = AppMain.CB054imptype4.Text
                Ntxt = AppMain.TB124impnr4
                Ftxt = AppMain.TB134firstc4
                Ltxt = AppMain.TB144lastc4
            Case Else
                Exit Sub
        End Select
        ' These common defaults apply to every remaining type, and the Select below overrides what
        ' each type needs. Names without their own Case keep only these, and HRB keeps the
        ' 0.25·TankDiameter first clearance and the existing last clearance.
        Offset = ImpAllDataOffset(SetNr, DI)
        AllData(228 + Offset, DI) = "0.25"
        AllData(225 + Offset, DI) = CStr(0.25 * TankDiameter)
        AllData(216 + Offset, DI) = "2" 'Rows Count
        'ImpDirection Shall be set only for coaxial impellers:
        AllData(224 + Offset, DI) = "1" 'ImpNrBlades(i, DI)

        Select Case ImpStyleName
            ' Example with TankDiameter 2, BottomDepth 0.2 and straight side 2.0: diameter 0.4,
            ' first clearance 0.5, last clearance max(0.5 + 1.1, 0.2 + 1.6) = 1.8, which is below
            ' the 2.2 cap.
            Case "AUGER"
                AllData(223 + Offset, DI) = "17.66"
                AllData(230 + Offset, DI) = ""
                AllData(217 + Offset, DI) = "Up"
                AllData(219 + Offset, DI) = CStr(0.2 * TankDiameter)
                AllData(225 + Offset, DI) = CStr(0.25 * TankDiameter)
                AllData(226 + Offset, DI) =
                    CStr(Math.Max(ConvertDbl(AllData(225 + Offset, DI)) + 0.55 * TankDiameter,
                                  BottomDepth(DI) + 0.8 * StraightSideTotalHeight(DI)))
                'Begränsa till botten av tanken
                AllData(226 + Offset, DI) = CStr(Math.Min(ConvertDbl(AllData(226 + Offset, DI)), StraightSideHeight))
                AllData(227 + Offset, DI) = ""
                AllData(228 + Offset, DI) = ""
                AllData(229 + Offset, DI) = ""
                AllData(221 + Offset, DI) = ""
                AllData(216 + Offset, DI) = "1"
            ' The last clearance is the first clearance plus 0.675·TankDiameter, capped at
            ' StraightSideHeight; the width fields are cleared.
            Case "SMB", "MXB"
                AllData(223 + Offset, DI) = ""
                AllData(230 + Offset, DI) = ""
                AllData(217 + Offset, DI) = ""
                AllData(219 + Offset, DI) = CStr(0.5 * TankDiameter)
                AllData(225 + Offset, DI) = CStr(0.2 * TankDiameter)
                AllData(226 + Offset, DI) = CStr((ConvertDbl(AllData(225 + Offset, DI)) + 0.675 * TankDiameter))
                'Bottom limit added 3 Feb 2021
                AllData(226 + Offset, DI) = CStr(Math.Min(ConvertDbl(AllData(226 + Offset, DI)), StraightSideHeight))
                AllData(227 + Offset, DI) = ""
                AllData(227 + Offset, DI) = ""

                AllData(228 + Offset, DI) = ""
                AllData(229 + Offset, DI) = ""
                AllData(221 + Offset, DI) = ""
            ' Diameter is 0.6·TankDiameter, with width ratio 0.10 (0.08 for GATE) in slot 229 and
            ' the absolute width in 221. Example: TankDiameter 2 gives diameter 1.2 and width
            ' 0.12, or 0.096 for GATE.
            Case "GATE", "FRM", "FRO", "VRB", "VIA", "VOA"
                AllData(223 + Offset, DI) = "" 'ImpBladeAngle(i, DI)
                AllData(230 + Offset, DI) = ""
                'ImpDirection
                AllData(217 + Offset, DI) = ""
                AllData(219 + Offset, DI) = CStr(0.6 * TankDiameter)
                AllData(225 + Offset, DI) = CStr(BottomDepth(DI) + 0.02 * TankDiameter)
                AllData(226 + Offset, DI) = CStr(ConvertDbl(AllData(225 + Offset, DI)) + 0.74 * TankDiameter)

                AllData(226 + Offset, DI) = CStr(Math.Min(ConvertDbl(AllData(226 + Offset, DI)), StraightSideHeight))

                AllData(227 + Offset, DI) = ""
                AllData(228 + Offset, DI) = ""

                'Standard Width 10% of D
                AllData(229 + Offset, DI) = "0.10"
                'Ändrad ifrån V-konfiguration Oktober 2023
                If ImpStyleName = "GATE" Then AllData(229 + Offset, DI) = "0.08"
                AllData(221 + Offset, DI) = CStr(ConvertDbl(AllData(229 + Offset, DI)) * ConvertDbl(AllData(219 + Offset, DI)))
            ' Diameter is 0.4·TankDiameter, with a top clearance 0.5·TankDiameter above a bottom
            ' clearance just over BottomDepth, capped at StraightSideHeight; no width is stored.
            Case "PADL", "PADS"
                AllData(223 + Offset, DI) = "" 'ImpBladeAngle(i, DI)    'Inklinationsvinkel
                AllData(230 + Offset, DI) = ""
                AllData(217 + Offset, DI) = ""
                AllData(219 + Offset, DI) = CStr(0.4 * TankDiameter)        'Diameter
                AllData(225 + Offset, DI) = CStr(BottomDepth(DI) + 0.02 * TankDiameter) 'ClearanceBottom
                'Don't set Bottom
                AllData(226 + Offset, DI) = CStr(ConvertDbl(AllData(225 + Offset, DI)) + 0.5 * TankDiameter) 'ClearanceTop
                'Begränsa till botten av tanken
                AllData(226 + Offset, DI) = CStr(Math.Min(ConvertDbl(AllData(226 + Offset, DI)), StraightSideHeight))
                AllData(227 + Offset, DI) = ""
                AllData(228 + Offset, DI) = ""
                AllData(229 + Offset, DI) = ""
                AllData(221 + Offset, DI) = ""
            ' PAR gets diameter 0.9·TankDiameter from a 0.05·TankDiameter clearance, a height of
            ' 0.9·TankDiameter, and a width of 10% of the diameter, i.e. 0.09·TankDiameter.
            Case "PAR"
                AllData(223 + Offset, DI) = "" 'ImpBladeAngle(i, DI)     'Anstlällningsvinkel
                AllData(230 + Offset, DI) = ""
                AllData(217 + Offset, DI) = ""
                AllData(219 + Offset, DI) = CStr(0.9 * TankDiameter)        'Diameter        
                AllData(225 + Offset, DI) = CStr(0.05 * TankDiameter) 'ClearanceBottom
                'Don't set Bottom
                AllData(226 + Offset, DI) =
                    CStr(ConvertDbl(AllData(225 + Offset, DI)) + 0.9 * TankDiameter) 'ClearanceTop
                'Begränsa till botten av tanken
                AllData(226 + Offset, DI) = CStr(Math.Min(ConvertDbl(AllData(226 + Offset, DI)), StraightSideHeight))
                AllData(227 + Offset, DI) = ""
                AllData(228 + Offset, DI) = ""
                'Standard Width 10% of D
                AllData(229 + Offset, DI) = "0.10"
                AllData(221 + Offset, DI) = CStr(ConvertDbl(AllData(229 + Offset, DI)) * ConvertDbl(AllData(219 + Offset, DI)))

            ' The HRB width ratio 0.167 of a 0.6·TankDiameter diameter gives about
            ' 0.1·TankDiameter, close to the 0.1002 that SetExistingViscousImpToDefault sets
            ' directly.
            Case "HRB" 'Value for Circle not available
                AllData(223 + Offset, DI) = "" 'ImpBladeAngle(i, DI)
                AllData(230 + Offset, DI) = ""
                AllData(217 + Offset, DI) = ""
                AllData(219 + Offset, DI) = CStr(0.6 * TankDiameter)
                AllData(227 + Offset, DI) = ""
                AllData(228 + Offset, DI) = ""
                'Standard Width 16.7% of D
                AllData(229 + Offset, DI) = "0.167"
                AllData(221 + Offset, DI) = CStr(ConvertDbl(AllData(229 + Offset, DI)) * ConvertDbl(AllData(219 + Offset, DI)))
            ' MAC uses the setter calls instead of writing AllData directly; the refresh below
            ' then reads this slot's AllData entries.
            Case "MAC"
                SetImpellerDiameter(SetNr, DI, 0.88 * TankDiameter)
                SetImpellerBladeWidth(SetNr, DI, 0.088 * TankDiameter)
                SetImpellerFirstClearance(SetNr, DI, 0.05 * TankDiameter)
                SetImpellerLastClearance(SetNr, DI, 0.93 * TankDiameter)
                SetImpellerNrBlades(SetNr, DI, 2)
                SetImpellerCount(SetNr, DI, 1)

                SetImpellerBladeAngle(SetNr, DI, "")
                SetImpellerPitchD(SetNr, DI, "")
                SetImpellerPumpDir(SetNr, DI, "Radial")

        End Select
        ' This is the same refresh as in InsertDefaultAnchorHelix; empty slots pass through
        ' ConvertDbl before display.
        Dpos.Text = DecSepUI(StringFromDouble(ConvertDbl(AllData(219 + Offset, DI)), 219))
        Wpos.Text = DecSepUI(StringFromDouble(ConvertDbl(AllData(221 + Offset, DI)), 221))
        Apos.Text = DecSepUI(StringFromDouble(ConvertDbl(AllData(223 + Offset, DI)), 223))
        Dtxt.Text = DecSepUI(StringFromDouble(ConvertDbl(AllData(227 + Offset, DI)), 227))
        Wtxt.Text = DecSepUI(StringFromDouble(ConvertDbl(AllData(228 + Offset, DI)), 228))
        Atxt.Text = DecSepUI(StringFromDouble(ConvertDbl(AllData(229 + Offset, DI)), 229))
        Ptxt.Text = DecSepUI(StringFromDouble(ConvertDbl(AllData(230 + Offset, DI)), 230))
        Ftxt.Text = DecSepUI(StringFromDouble(ConvertDbl(AllData(225 + Offset, DI)), 225))
        Ltxt.Text = DecSepUI(StringFromDouble(ConvertDbl(AllData(226 + Offset, DI)), 226))
        Ntxt.Text = AllData(224 + Offset, DI)
        CalculateAndLVupdate(DsgnActive)
    End Sub
    ''' <summary>
    ''' Decides, from the new style and type names and the previous type name, whether picking a
    ''' type should load fresh viscous defaults. The tests run in order and the first match decides.
    ''' </summary>
    Public Function NeedsNewDefaultViscousImpeller(NewStyle As String, NewName As String, OldName As String) As Boolean
        'används i ImpTypeIndexChanged(sender As ComboBox, SetNr As Integer)
        'Rules:
        'If impellers is not viscous and the selected impeller is not MaxBlend impeller it is not allowed to change:
        'Also the same code is used when running InsertDefaultViscous, in that case OldIndexName = ""
        NeedsNewDefaultViscousImpeller = False
        ' An empty old name means a fresh choice, so any "Viscous" style, or the blend type name,
        ' gets defaults.
        If (NewStyle = "Viscous" Or NewName = "MaxBlend") AndAlso OldName.Trim = "" Then
            Return True
        ElseIf NewName = "MAC Anchor" And NewName <> OldName Then
            Return True
        ElseIf NewStyle <> "Viscous" And NewName <> "MaxBlend" Then
            Return False
        ElseIf (InStr(NewName, "Helical") > 0 Or InStr(NewName, "Anchor") > 0 Or InStr(NewName, "ParaFlow") > 0) AndAlso (InStr(OldName, "Helical") = 0 And InStr(OldName, "Anchor") = 0) Then
            Return True
        Else
            ' For the gate, frame and paddle group of names, staying within that group or coming
            ' from a listed helical or anchor name keeps the geometry, and any other old name
            ' reloads. "Horizontal-Blade" and "Auger" always reload, and names in no Case return
            ' the initial False.
            Select Case NewName
                Case "Gate", "Frame", "Frame-Open", "Vertical-In-Angle",
                     "Vertical-Out-Angle", "Vertical-Blades", "Paddle", "Paddle-Straight"
                    Select Case OldName
                        Case "Gate", "Frame", "Frame-Open", "Vertical-In-Angle",
                             "Vertical-Out-Angle", "Vertical-Blades", "Paddle", "Paddle-Straight"
                            Return False
                        Case "Helical-Anchor", "Helical Ribbon", "Helical-Anchor - Scrapers", "Helical-Scrapers"
                            Return False
                        Case "Anchor", "Anchor-Scrapers", "Anchor-TopBar", "Anchor-TopBar-Scrapers", "Anchor-Straight", "Anchor-Straight-Scrapers"
                            'Same Pos-function
                            Return False
                        Case Else
                            Return True
                    End Select
                Case "Horizontal-Blade", "Auger"
                    Return True
            End Select
        End If
    End Function


    ''' <summary>
    ''' Resets an existing viscous impeller in slot SetNr to defaults through the SetImpeller...
    ''' calls; unlike InsertDefaultViscous, it neither touches form controls nor recalculates.
    ''' </summary>
    Public Sub SetExistingViscousImpToDefault(SetNr As Integer, DI As Integer)
        'If Existing imp is a Viscous impeller it will be set to default settings
        If ImpSet(SetNr, DI) = False Then Exit Sub
        ' Unset slots, and impellers that are neither "Viscous" style nor of the blend type, are
        ' left unchanged.
        If ImpellerStyleAD(SetNr, DI) <> "Viscous" And ImpellerTypeAD(SetNr, DI) <> "MaxBlend" Then Exit Sub

        Dim ImpStyleName As Object = ImpShortNameAD(SetNr, DI)
        'Straight side height is total straight side height from tank bottom, including tank bottom height
        Dim StraightSideHeight As Double = StraightSideTotalHeight(DI) + BottomDepth(DI)
        Dim TankDiameter As Double = VesselT(0, DI)

        ' TankDiameter is chosen exactly as in InsertDefaultViscous.
        If ConicalVessel(DI) Or ThreeLevelVessel(DI) Then TankDiameter = Math.Min(TankDiameter, VesselT(1, DI))
        If RectangularVessel(DI) Then TankDiameter = Math.Min(VesselLength(DI), VesselWidth(DI))

        Dim HelixP As Double, Hclhelix As Double

        Select Case ImpStyleName
            ' These anchor names put the first clearance at 2% of TankDiameter regardless of
            ' BottomDepth; ANCST and ANCSTSCR below use at least BottomDepth.
            Case "ANCHOR", "ANCSCR", "ANCTB", "ANCTBSCR"
                SetImpellerDiameter(SetNr, DI, 0.98 * TankDiameter)

                SetImpellerBladeWidth(SetNr, DI, 0.098 * TankDiameter)
                SetImpellerFirstClearance(SetNr, DI, 0.02 * TankDiameter)
                SetImpellerLastClearance(SetNr, DI, BottomDepth(DI) + StraightSideTotalHeight(DI))
                SetImpellerNrBlades(SetNr, DI, 2)
                SetImpellerCount(SetNr, DI, 1)
                'Removed two significant figures and changed a bug caused loading problems
                SetImpellerBladeAngle(SetNr, DI, "")
                SetImpellerPitchD(SetNr, DI, "")

                SetImpellerPumpDir(SetNr, DI, "Radial")

            Case "ANCST", "ANCSTSCR"
                SetImpellerDiameter(SetNr, DI, 0.98 * TankDiameter)

                SetImpellerBladeWidth(SetNr, DI, 0.098 * TankDiameter)
                SetImpellerFirstClearance(SetNr, DI, Math.Max(BottomDepth(DI), 0.02 * TankDiameter))
                SetImpellerLastClearance(SetNr, DI, BottomDepth(DI) + StraightSideTotalHeight(DI))
                SetImpellerNrBlades(SetNr, DI, 2)
                SetImpellerCount(SetNr, DI, 1)
                SetImpellerBladeAngle(SetNr, DI, "")
                SetImpellerPitchD(SetNr, DI, "")
                SetImpellerPumpDir(SetNr, DI, "Radial")

            Case "HELICAL", "HLCLSCR", "HLCLSEG"
                SetImpellerDiameter(SetNr, DI, 0.96 * TankDiameter)
                SetImpellerBladeWidth(SetNr, DI, 0.096 * TankDiameter)
                SetImpellerFirstClearance(SetNr, DI, Math.Max(BottomDepth(DI), 0.02 * TankDiameter))
                SetImpellerLastClearance(SetNr, DI, BottomDepth(DI) + StraightSideTotalHeight(DI))
                SetImpellerNrBlades(SetNr, DI, 2)
                SetImpellerCount(SetNr, DI, 1)
                ' This reads back the clearances just set, so the setter calls above must come
                ' first. Example: TankDiameter 2, BottomDepth 0.3 and straight side 2.0 give first
                ' 0.3, last 2.3, height 2.0 and HelixP 2.0/1.92 ≈ 1.04, which stays unchanged.
                Hclhelix = ImpLastClearance(SetNr, DI) - Math.Max(BottomDepth(DI), ImpFirstClearance(SetNr, DI))

                'Equal to ImpHeight but no need for function to convert
                HelixP = Hclhelix / (0.96 * TankDiameter)
                Select Case HelixP
                    Case Is < 0.6
                        'Changed 2023-03-17
                        HelixP = 2 * HelixP
                    Case Is >= 1.5
                        'Same as standard helix
                        'Was one Helix Turn
                        'New exception if Hclhelix > 1.5*D make two helixes, avoid E = 0.1*D
                        HelixP /= CInt(2 * HelixP) / 2
                End Select
                ' Angle and pitch are stored as PFN text. HLCLSEG then overrides the blade count
                ' to 4 and recomputes the angle from the full height, while its stored pitch stays
                ' the adjusted HelixP.
                SetImpellerBladeAngle(SetNr, DI, PFN(AngleFromPitch(HelixP)))
                SetImpellerPitchD(SetNr, DI, PFN(HelixP))
                If ImpStyleName = "HLCLSEG" Then
                    SetImpellerNrBlades(SetNr, DI, 4)
                    SetImpellerBladeAngle(SetNr, DI, AngleForHelixSegmentedFromHeight(SetNr, DI))
                End If

            ' HLCLANC names use 2% of TankDiameter for the first clearance without the BottomDepth
            ' floor, and otherwise follow the same pitch rule.
            Case "HLCLANC", "HLCLANCSCR"
                SetImpellerDiameter(SetNr, DI, 0.96 * TankDiameter)
                SetImpellerBladeWidth(SetNr, DI, 0.096 * TankDiameter)
                SetImpellerFirstClearance(SetNr, DI, 0.02 * TankDiameter)
                SetImpellerLastClearance(SetNr, DI, BottomDepth(DI) + StraightSideTotalHeight(DI))
                SetImpellerNrBlades(SetNr, DI, 2)
                SetImpellerCount(SetNr, DI, 1)
                Hclhelix = ImpLastClearance(SetNr, DI) - Math.Max(BottomDepth(DI), ImpFirstClearance(SetNr, DI))

                'Equal to ImpHeight but no need for function to convert
                HelixP = Hclhelix / (0.96 * TankDiameter)
                Select Case HelixP
                    Case Is < 0.6
                        'Changed 2023-03-17
                        HelixP = 2 * HelixP
                    Case Is >= 1.5
                        'Same as standard helix
                        'Was one Helix Turn, Changed Case 26 Feb 2022
                        HelixP /= CInt(2 * HelixP) / 2
                End Select
                SetImpellerBladeAngle(SetNr, DI, PFN(AngleFromPitch(HelixP)))
                SetImpellerPitchD(SetNr, DI, PFN(HelixP))

            Case "AUGER"
                SetImpellerDiameter(SetNr, DI, 0.2 * TankDiameter)
                SetImpellerBladeWidth(SetNr, DI, "")
                SetImpellerFirstClearance(SetNr, DI, 0.25 * TankDiameter)
                ' The last clearance is the larger of 0.8·TankDiameter and 80% of the straight
                ' side above BottomDepth, but never above StraightSideHeight.
                SetImpellerLastClearance(SetNr, DI, Math.Min(StraightSideHeight, Math.Max(0.8 * TankDiameter, BottomDepth(DI) + 0.8 * StraightSideTotalHeight(DI))))
                SetImpellerNrBlades(SetNr, DI, 1)
                SetImpellerCount(SetNr, DI, 1)
                SetImpellerBladeAngle(SetNr, DI, "17.66")     'standard for auger, not measured
                SetImpellerPitchD(SetNr, DI, "1.0")         'Same as helix

            Case "SMB", "MXB"
                SetImpellerDiameter(SetNr, DI, 0.5 * TankDiameter)
                SetImpellerBladeWidth(SetNr, DI, "")
                SetImpellerFirstClearance(SetNr, DI, 0.2 * TankDiameter)
                SetImpellerLastClearance(SetNr, DI, Math.Min(StraightSideHeight, 0.675 * TankDiameter))
                SetImpellerNrBlades(SetNr, DI, 2)
                SetImpellerCount(SetNr, DI, 1)
                SetImpellerBladeAngle(SetNr, DI, "")     'standard for HB
                SetImpellerPitchD(SetNr, DI, "")
                SetImpellerPumpDir(SetNr, DI, "Radial")

            ' GATE gets width 0.048·TankDiameter, 8% of its 0.6·TankDiameter diameter; the others
            ' get 0.06·TankDiameter, which is 10%.
            Case "GATE", "FRM", "FRO", "VRB", "VIA", "VOA"
                SetImpellerDiameter(SetNr, DI, 0.6 * TankDiameter)
                SetImpellerBladeWidth(SetNr, DI, 0.06 * TankDiameter)
                If ImpStyleName = "GATE" Then SetImpellerBladeWidth(SetNr, DI, 0.048 * TankDiameter)
                SetImpellerFirstClearance(SetNr, DI, BottomDepth(DI) + 0.02 * TankDiameter)
                SetImpellerLastClearance(SetNr, DI, Math.Min(StraightSideHeight, 0.77 * TankDiameter + BottomDepth(DI)))
                SetImpellerNrBlades(SetNr, DI, 2)
                SetImpellerCount(SetNr, DI, 1)
                SetImpellerBladeAngle(SetNr, DI, "")
                SetImpellerPitchD(SetNr, DI, "")
                SetImpellerPumpDir(SetNr, DI, "Radial") 'Remove from Output file?

            ' Paddle defaults are width 0.5·TankDiameter, diameter 0.4·TankDiameter, and a top
            ' clearance 0.52·TankDiameter above BottomDepth, capped at StraightSideHeight.
            Case "PADL", "PADS"
                SetImpellerDiameter(SetNr, DI, 0.4 * TankDiameter)
                SetImpellerBladeWidth(SetNr, DI, 0.5 * TankDiameter)
                SetImpellerFirstClearance(SetNr, DI, BottomDepth(DI) + 0.02 * TankDiameter)

                SetImpellerLastClearance(SetNr, DI, Math.Min(StraightSideHeight, 0.52 * TankDiameter + BottomDepth(DI)))
                SetImpellerNrBlades(SetNr, DI, 2)
                SetImpellerCount(SetNr, DI, 1)
                SetImpellerBladeAngle(SetNr, DI, "")     'standard Paddle
                SetImpellerPitchD(SetNr, DI, "")
                SetImpellerPumpDir(SetNr, DI, "Radial")

            ' PAR's last clearance is 1.04·TankDiameter above BottomDepth, capped at
            ' StraightSideHeight; its width is cleared.
            Case "PAR"
                SetImpellerDiameter(SetNr, DI, 0.9 * TankDiameter)
                SetImpellerBladeWidth(SetNr, DI, "")
                '8 maj ta bort CLfirst
                SetImpellerFirstClearance(SetNr, DI, 0.05 * TankDiameter)
                SetImpellerLastClearance(SetNr, DI, Math.Min(StraightSideHeight, 1.04 * TankDiameter + BottomDepth(DI)))
                SetImpellerNrBlades(SetNr, DI, 2)
                SetImpellerCount(SetNr, DI, 1)
                SetImpellerBladeAngle(SetNr, DI, "")     'standard Propeller
                SetImpellerPitchD(SetNr, DI, "")

            ' HRB sets no clearances, so the existing ones stay.
            Case "HRB"
                SetImpellerDiameter(SetNr, DI, 0.6 * TankDiameter)
                SetImpellerBladeWidth(SetNr, DI, 0.1002 * TankDiameter)
                SetImpellerNrBlades(SetNr, DI, 2)

                SetImpellerCount(SetNr, DI, 1)
                SetImpellerBladeAngle(SetNr, DI, "")
                SetImpellerPitchD(SetNr, DI, "")
                SetImpellerPumpDir(SetNr, DI, "Radial") 'Remove from Output?

            ' MAC uses 0.8·TankDiameter for diameter and 0.08 for width, so B/D = 0.1 and FL = 1
            ' in ImpPoViscous.
            Case "MAC"
                SetImpellerDiameter(SetNr, DI, 0.8 * TankDiameter)
                'Kept constant 2 Jan 2023
                'Test som inte verkade funka, testade med ändring av rw,  B = 0.112 Apr 2021
                SetImpellerBladeWidth(SetNr, DI, 0.08 * TankDiameter)
                SetImpellerFirstClearance(SetNr, DI, 0.05 * TankDiameter)
                SetImpellerLastClearance(SetNr, DI, 0.85 * TankDiameter)

                SetImpellerNrBlades(SetNr, DI, 2)
                SetImpellerCount(SetNr, DI, 1)
                SetImpellerBladeAngle(SetNr, DI, "")     'standard for MAC, not measured
                SetImpellerPitchD(SetNr, DI, "")
                SetImpellerPumpDir(SetNr, DI, "Radial")
        End Select
    End Sub

    ''' <summary>
    ''' Diameter-ratio factor for Po: 1 up to D/T 0.55, interpolated to 1.4 at 0.96, then twice the
    ''' inverse square root of the gap over D/49, capped at 3.
    ''' </summary>
    Public Function F_DoverT_Po_Viscous(i As Integer, DI As Integer) As Double
        Dim DT As Double = ImpDT(i, DI)
        Select Case DT
            Case Is <= 0.55
                'Correlation is 0 but, for practical reason freeze the value as for 0.55
                'Are there any big enough batches with large impeller and small tank?
                Return 1
            Case Is <= 0.96
                Return InterpolateLinear(DT, 0.55, 1, 0.96, 1.4)
            Case Else
                'This case should not be used for MaxBlend impellers really
                '3 Nov 2021, this need to be reconsidered, at least for Helical impellers
                'Skulle vi ha option att ta bort den? Sätt minst till 1
                Dim T As Double
                'Best effort in this case
                T = Math.Max(0.001, (VesselT(0, DI) - ImpD(i, DI)) / (ImpD(i, DI) / 49))
                ' At D/T 0.96 the gap ratio is 0.04/0.96·49 ≈ 2.04, giving 2·0.70 = 1.40, so this
                ' branch continues the interpolation. D/T 0.98 gives 2, and D/T 0.99 gives about
                ' 2.8.
                T = T ^ (-0.5)
                T *= 2
                Return Math.Min(T, 3)
        End Select
    End Function
    ''' <summary>
    ''' Blade angle for a segmented helix whose pitch ratio is the whole impeller height over D,
    ''' without the doubling or halving of the default pitch rule; the blade count only guards
    ''' against zero.
    ''' </summary>
    Public Function AngleForHelixSegmentedFromHeight(SetNr As Integer, DI As Integer) As Double
        ' Any zero factor returns Nothing, which a Double function gives back as 0.
        If ImpD(SetNr, DI) * ImpHeight(SetNr, DI) * ImpNrBlades(SetNr, DI) = 0 Then Return Nothing
        ' The angle is rounded through Format "0.0##" (one to three decimals) and parsed back with
        ' ConvertDbl. Example: height 2.0 and D 1.92 give a pitch of about 1.042.
        Return ConvertDbl(Format(AngleFromPitch(ImpHeight(SetNr, DI) / ImpD(SetNr, DI)), "0.0##"))
    End Function
End Module
