Module CalcMScalePreviousMethod

    ' This module contains methods for calculating M Scale.
    ' They are kept here to perform QA testing of the updated code with the older method,
    ' are retained if needed, in case the new CALNOTIA method needs bugfixing.

    ' ================================================================================================================================================================================================================
    ' =========================================================== UPDATED M SCALE SHOULD BE USED EXCEPT FOR PURPOSES OF DEBUGGING OR TESTING, KEEP AS TRUE ===========================================================
    ' ================================================================================================================================================================================================================

    Const UseUpdatedMScaleMethod As Boolean = True                                                                     ' TO USE OLD METHOD FOR TESTING, SET AS FALSE ===========================================================

    ' ================================================================================================================================================================================================================
    ' ================================================================================================================================================================================================================
    ' ================================================================================================================================================================================================================

    Public Sub CalcMscaleDetails(DI As Integer)

        ' FenviNo Update to M-Scale (2025), per CALNOTIA, February 2024
        ' this is the METHOD to calculate Mscale

        ClearMscaleDetails(DI)

        If PowerTotal(DI) <= 0 Or FatalCalcError Then
            Exit Sub
        End If

        ' The classic method must run first. It writes slots 544, 1197, 1198, 1630, 1631 and 1632,
        ' and the lines below overwrite them with the blended results. Reversing the order would
        ' leave the classic values in the table.
        CalcMscaleDetailsFenviNoClassicMethod(DI)

        Dim MscaleRpm As Double
        Dim MscaleFeet As Double
        Dim MscaleMeters As Double

        MscaleFeet = BlendingMScale(DI)

        AllData(1198, DI) = CStr(MscaleFeet / 32.808398950131235)  ' Cavern diameters in meters
        AllData(1197, DI) = CStr(MscaleFeet * MScaleVesselArea(DI) / 32.808398950131235)

        ' OVERRIDE WHEN UPDATE SELECTED:
        MscaleMeters = MscaleFeet / 32.808398950131235

        ' Stored before the gas and yield-stress adjustments; slots 1630 and 1632 below get the
        ' adjusted value.
        AllData(1631, DI) = CStr(MscaleMeters)

        ' Only a ratio strictly between 0 and 1 scales the value, and the cube root shrinks it. A
        ' ratio of 0.125 gives a factor of 0.5.
        If GasDispersion(DI) = True And PgPuTotal(DI) > 0 And PgPuTotal(DI) < 1 Then
            MscaleFeet *= PgPuTotal(DI) ^ (1 / 3)
        End If

        ' Per CALNOTIA: Feb 6, 2025; MEMO replaces Feb 2024 update per University of Michigan Study
        If ViscosityModel(0, DI) = "Yield Stress" Then
            CalcCavernVolumePct(DI)
            ' Percent squared over 10000 is the fraction squared, so 60 percent scales the value
            ' by 0.36.
            MscaleFeet = MscaleFeet * CavernVolumePct(DI) * CavernVolumePct(DI) / 10000 ' use Cavern diameter percent squared (Sept, 024)
        End If

        MscaleRpm = MscaleFeet / 32.808398950131235
        MscaleMeters = MscaleRpm

        ' Save the Classic M-Scale cavern diameter.
        AllData(544, DI) = CStr(MscaleFeet)
        AllData(1630, DI) = CStr(MscaleMeters)
        AllData(1632, DI) = CStr(MscaleRpm)

        ' =========================== RPM adjustment 2023 to cap RPM at 50% of Tip Speed =============================

        Dim NonCavPercentOfTips As Double

        NonCavPercentOfTips = MscaleFeet / 32.808398950131235
        ' With zero viscosity this ratio is infinite or NaN, the test below fails and the cap is
        ' skipped.
        NonCavPercentOfTips = NonCavPercentOfTips * VolumeOperating(DI) ^ 0.3333 * Density(0, DI) / EffectiveViscosity(DI)
        If NonCavPercentOfTips < 500 And MscaleFeet > 2 Then
            Dim RpmMax As Double
            Dim AdjPct As Double

            RpmMax = Math.Min(16.4, MscaleFeet)           ' Max allowed on Cavity, 16.4 feet is 5 meters
            NonCavPercentOfTips = Math.Max(NonCavPercentOfTips, 50)
            NonCavPercentOfTips = Math.Min(NonCavPercentOfTips, 500)     ' if reynolds no is over 500, adjPct is not adjusted downward

            AdjPct = InterpolateLinearLimited(NonCavPercentOfTips, 50, 5 / 9, 500, 1)
            AdjPct = InterpolateLinearLimited(MscaleFeet, 2, 1, 16.4, AdjPct)

            ' The cap runs from 2 up to the value limited to 16.4. At 20 feet with AdjPct 5/9 it
            ' is 2 + 14.4 × 5/9 = 10; with AdjPct 1 it is 16.4.
            RpmMax = 2 + (RpmMax - 2) * AdjPct

            ' Replaces the value stored in slot 544 above only when the cap applies.
            AllData(544, DI) = CStr(RpmMax)

        End If


    End Sub

    Public Function BlendingMScale(DI As Integer) As Double

        ' UPDATED FEB 2024 BY CALNOTIA PER UNIVERSITY OF MICHIGAN PAPER:

        BlendingMScale = 0
        Dim Viscosity As Double
        Viscosity = EffectiveViscosity(DI)

        ' Returns 0 without writing to the table when power or viscosity is not positive.
        If PowerTotal(DI) <= 0 Or FatalCalcError Or Viscosity <= 0 Then Exit Function

        Dim TempReynoldsSave As String
        ' Slot 1202 is overwritten with each impeller's Reynolds number inside the loop, so it is
        ' saved here and restored before returning.
        TempReynoldsSave = AllData(1202, DI)


        Dim DiFeet As Double, Area As Double
        Dim Rps As Double
        Dim Rho As Double, Reynolds As Double

        DiFeet = MScaleVesselDiameter(DI)
        Area = MScaleVesselArea(DI)
        Rps = MScaleRPS(DI)
        Rho = Density(0, DI)
        Reynolds = Rho * Rps * (0.4 * DiFeet) ^ 2 / Viscosity ' ================= Updated to 0.4 * D ====================

        Dim NqMscale As Double, RpMscale As Double
        Dim LoopCount As Integer
        Dim DeltaP As Double
        Dim MscaleFeet(7) As Double
        Dim BubblingDiameter As Double = 0

        For nn = 0 To 7
            MscaleFeet(nn) = 0
            If ImpSet(nn, DI) And PDrawTotalP(nn, DI) > 0 Then
                NqMscale = ImpPoMscale(nn, DI)
                ' Each impeller's own density replaces the vessel density read above.
                Rho = ImpRho(nn, DI)

                ' An impeller whose value here is not positive keeps 0 and drops out of the blend.
                If NqMscale > 0 Then

                    For LoopCount = 1 To 10
                        NqMscale = ImpPoMscale(nn, DI)
                        DeltaP = (1000 * PowerTotalUngassed(DI) / (NqMscale * Rho * ImpRPS(nn, DI) ^ 3)) ^ 0.2
                        Reynolds = Rho * ImpRPS(nn, DI) * DeltaP ^ 2 / Viscosity
                        AllData(1202, DI) = CStr(Reynolds)
                    Next

                    RpMscale = ImpNqMscale(nn, DI) * ImpRPS(nn, DI) * DeltaP ^ 3

                    MscaleFeet(nn) = 32.808398950131235 * RpMscale / Area

                End If
            End If
        Next

        For nn = 0 To 7
            ' This is a power-weighted root mean square of the per-impeller values. Two impellers
            ' at 10 and 20 with equal power shares give sqrt(0.5 × 100 + 0.5 × 400), about 15.8.
            ' Impellers left at 0 add nothing.
            BubblingDiameter += MscaleFeet(nn) * MscaleFeet(nn) * PDrawTotalP(nn, DI) / PowerTotalUngassed(DI)
        Next

        BubblingDiameter = BubblingDiameter ^ 0.5

        AllData(1198, DI) = CStr(BubblingDiameter / 32.808398950131235)
        AllData(1197, DI) = CStr(Area * BubblingDiameter / 32.808398950131235)
        AllData(1202, DI) = TempReynoldsSave

        BlendingMScale = BubblingDiameter

    End Function

    Public Sub CalcMscaleDetailsFenviNoClassicMethod(DI As Integer)

        ' This was the original method for mscale
        ' It calculated Mscale as one unified value across all impellers
        ' The new method, CalcMscaleDetails "blends" the Mscale for each individual impeller determined by the 2025 CALNOTIA method

        ' FenviNo Update to M-Scale (2024), February 2024. Per CALNOTIA and University of Michigan reports
        ' This is the METHOD to calculate Mscale

        Dim PowerOverDensity As Double
        Dim AvgPo As Double
        Dim AvgNq As Double
        Dim SumP As Double
        Dim Rpm As Double
        Dim Rps As Double
        Dim DiFeet As Double
        Dim AreaFeet As Double
        Dim CavernVolM3PerMin As Double
        Dim PoMscale As Double, RpMscale As Double
        Dim RpMscaleFeet As Double

        Dim QbaseM3PerMin As Double
        Dim AntMscale As Double
        Dim ReturnToPool As Double

        DiFeet = MScaleVesselDiameter(DI)
        AreaFeet = MScaleVesselArea(DI)

        AllData(1199, DI) = CStr(DiFeet)

        AllData(1200, DI) = CStr(AreaFeet)
        AllData(1202, DI) = CStr(0)

        If PowerTotal(DI) <= 0 Or FatalCalcError Then
            ClearMscaleDetails(DI)
            Exit Sub
        End If

        Dim IterCount As Integer

        Dim PoActive As Double, NqActive As Double
        Dim QmscaleActive As Double, IpMscaleActive As Double

        For IterCount = 1 To 10

            QbaseM3PerMin = 0
            SumP = 0
            AvgPo = 0
            AvgNq = 0
            IpMscaleActive = 0
            QmscaleActive = 0

            For nn = 0 To 7
                If ImpSet(nn, DI) And PDrawTotalP(nn, DI) > 0 Then
                    PoActive = ImpPoMscale(nn, DI)
                    ' Nq cubed over Po, so that the cube root of AvgNq times AvgPo below gives
                    ' back Nq when only one impeller is active.
                    NqActive = ImpNqMscale(nn, DI) ^ 3 / PoActive

                    QbaseM3PerMin += PDrawTotalM(nn, DI)

                    PowerOverDensity = 1000 * PDrawTotalP(nn, DI)

                    SumP += PowerOverDensity   ' variable is Sum of Power of all Impellers

                    AvgPo += PowerOverDensity * PoActive
                    AvgNq += PowerOverDensity * NqActive

                    If PDrawFlowQ(nn, DI) > IpMscaleActive And CalcImpNqAsViscousImpeller(nn, DI) Then
                        IpMscaleActive = PDrawFlowQ(nn, DI)
                    End If

                    QmscaleActive += PDrawTotalQ(nn, DI)
                End If
            Next

            ' If no impeller passes the test above, SumP is 0 and both averages become NaN.
            AvgPo /= SumP
            AvgNq /= SumP

            PoMscale = (AvgNq * AvgPo) ^ (1 / 3)

            ' =========================== UPDATED FEB 2024 =============================

            Rps = MScaleRPS(DI)
            Rpm = 60 * Rps

            ' Uses the larger of the liquid and mixture densities, so a denser mixture gives a
            ' smaller RpMscale.
            RpMscale = (SumP / (AvgPo * Math.Max(Density(0, DI), MixtureDensity(DI)) * Rps ^ 3)) ^ 0.2

            AntMscale = PoMscale * Rps * RpMscale ^ 3
            ' The largest flow among viscous impellers sets a floor on AntMscale.
            AntMscale = Math.Max(AntMscale, IpMscaleActive)

            CavernVolM3PerMin = AntMscale / AreaFeet

            RpMscaleFeet = RpMscale / DiFeet

            ' The factor is 10 / 0.3048, which the velocity conversion below undoes. A
            ' CavernVolM3PerMin of 0.3048 gives a ReturnToPool of 10.
            ReturnToPool = 1 * (60 * CavernVolM3PerMin / 0.3048) / 6

            AllData(1202, DI) = CStr(Density(0, DI) * MScaleRPS(DI) * RpMscale ^ 2 / EffectiveViscosity(DI))

        Next

        ' Return to Pool?
        Dim ReturnToPoolMeter As Double
        Dim VelocityToPool As Double

        ' This is taken from ReturnToPool before the gas and yield-stress adjustments, so slot
        ' 1631 gets the unadjusted velocity while 1632 gets the adjusted one.
        VelocityToPool = 6 * Math.Min(ReturnToPool, 14) * 0.3048 / 60   ' convert GPH/ft2 to meters/minute velocity parallel to the side of a pit

        ' Gas Dispersion Multiplier is set by CALNOTIA for input of gas pressure Pg and reactor volume of Vu which must be USING SAME UNITS
        If GasDispersion(DI) = True And PgPuTotal(DI) > 0 And PgPuTotal(DI) < 1 Then
            ReturnToPool *= PgPuTotal(DI) ^ (1 / 3)
        End If

        ' Per CALNOTIA: Feb 6, 2025; MEMO replaces Feb 2024 update per University of Michigan Study
        If ViscosityModel(0, DI) = "Yield Stress" Then
            CalcCavernVolumePct(DI)
            ReturnToPool = ReturnToPool * CavernVolumePct(DI) * CavernVolumePct(DI) / 10000 ' use Cavern diameter percent squared (Sept, 024)
        End If

        ' The cap of 14 is applied after the gas and yield-stress factors, matching the cap used
        ' for VelocityToPool.
        ReturnToPool = Math.Min(14, ReturnToPool)

        Dim ReturnToPoolVelocity As Double
        ReturnToPoolVelocity = 6 * ReturnToPool * 0.3048 / 60    ' convert GPH/ft2 to meters/minute velocity parallel to the side of a pit

        ReturnToPoolMeter = ReturnToPoolVelocity

        AllData(544, DI) = CStr(ReturnToPool)

        AllData(1190, DI) = CStr(PoMscale)                       ' =========================== UPDATED FEB 2024 =======================
        AllData(1191, DI) = CStr(AvgPo)
        AllData(1192, DI) = CStr(AvgNq)
        AllData(1193, DI) = CStr(RpMscale)
        AllData(1194, DI) = CStr(RpMscaleFeet)
        AllData(1195, DI) = CStr(Rps)
        AllData(1196, DI) = CStr(Rpm)
        AllData(1197, DI) = CStr(AntMscale)
        AllData(1198, DI) = CStr(CavernVolM3PerMin)          ' =========================== UPDATED FEB 2024 ========================

        ' Replaces the Reynolds number written inside the loop with MScaleReynolds.
        AllData(1202, DI) = CStr(MScaleReynolds(DI))

        AllData(1630, DI) = CStr(ReturnToPoolMeter)
        AllData(1632, DI) = CStr(ReturnToPoolVelocity)

        AllData(1631, DI) = CStr(VelocityToPool)             ' =========================== UPDATED FEB 2024 =====================

    End Sub

End Module
