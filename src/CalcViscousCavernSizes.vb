''' <summary>
''' Estimates the size of the well-mixed region (cavern) that impellers form in a yield-stress
''' fluid, both per impeller and as a percentage of the operating volume. CalcCavernSizes walks the
''' impeller component list and, for each active entry, stores the results of ImpCavernDiameter and
''' ImpCavernHeight in slots 15 and 16. It also stores a cross-section fraction in AllData. All
''' three sizing routines treat a Newtonian or Power Law model, or a non-positive yield stress, as
''' having no cavern limit. An optional user adjustment factor scales the results only when it is
''' enabled and lies between 0.1 and 10.
''' </summary>
Module CalcViscousCavernSizes


    Sub CalcCavernVolumePct(DI As Integer)

        AllData(2050, DI) = "" 'Reset cavern height to ... means calculate
        AllData(2051, DI) = "" 'Reset cavern diameter to ... mean calculate
        AllData(1078, DI) = "" 'Reset cavern volume to ... means calculate
        ' Runs after the three AllData slots are blanked, so the outline is drawn with freshly
        ' computed sizes rather than previously stored ones.
        DrawCavernOutline(DI, 0, True)

    End Sub


    Sub CalcCavernSizes(DI As Integer)
        ' Sets IntCompArrayList position 15 and 16 with cavern size values for each impeller
        For i = 0 To IntCompEntries

            ' Only entries whose column 0 equals 1 are sized; column 1 holds the impeller index
            ' that the size functions use and that offsets the AllData row.
            If (IntCompList(0, i) = 1) Then

                ' Set cavern diameter and height

                IntCompList(15, i) = ImpCavernDiameter(IntCompList(1, i), DI) ' set Cavern diameter
                IntCompList(16, i) = ImpCavernHeight(IntCompList(1, i), DI) ' set Cavern height

                ' The fraction is cavern diameter over effective vessel diameter plus 0.01, capped
                ' at 1. For example, 0.5 over 2.0 gives 0.26, and a cavern as wide as the vessel
                ' gives 1.01, which is capped to 1.0.
                AllData(1090 + IntCompList(1, i), DI) = Math.Min(1.0, 0.01 + (IntCompList(15, i) / VesselEffectiveDiameter(DI))) 'Cavern cross fraction

            End If
        Next

    End Sub

    Function ImpCavernDiameter(i As Integer, DI As Integer) As Double
        'This function calculates the cavern diameter of an impeller


        Dim ImpD As Double = AllDataFunctionCalls.ImpD(i, DI) 'Impeller Diameter

        ' A zero or negative diameter returns 0 before the viscosity-model check, so even a
        ' Newtonian fluid gets 0 here.
        If ImpD <= 0 Then Return 0 ' deal with stopped Impeller

        Dim ImpPowerNumberTurbulent As Double
        Dim ImpPowerTurbulent As Double

        If ViscosityModel(0, DI) = "Newtonian" Or ViscosityModel(0, DI) = "Power Law" Or YieldStress(0, DI) <= 0.0 Then

            ImpCavernDiameter = VesselBeam(DI) ' No yield stress, the cavern fills the vessel

        Else

            ' Determine if the impeller is a viscous impeller if it is use the Rey base Power number with the entered clearance
            If CalcImpPoAsViscousImpeller(i, DI) Then
                ' Viscous impellers use the power number evaluated with the argument 1000, then
                ' scaled by ImpD over the absolute span between the first and last clearance.
                ImpPowerNumberTurbulent = ImpPoViscous(i, DI, 1000.0)
                ImpPowerNumberTurbulent = ImpPowerNumberTurbulent * ImpD / Math.Abs(ImpFirstClearance(i, DI) - ImpLastClearance(i, DI))
            Else
                ImpPowerNumberTurbulent = ImpPoTurb(i, DI)
            End If

            ' Worked example: Po=1, rho=1000, N=2, D=0.5 gives 1*1000*4*0.03125=125. With a yield
            ' stress of 10 this becomes 12.5, then ×0.1378 is about 1.72, and its cube root makes
            ' the diameter about 1.2.
            ImpPowerTurbulent = ImpPowerNumberTurbulent * ImpRho(i, DI) * ImpRPS(i, DI) ^ 2 * ImpD ^ 5
            ImpCavernDiameter = ImpPowerTurbulent / YieldStress(0, DI)
            ImpCavernDiameter = 0.13779680975357939 * ImpCavernDiameter
            ImpCavernDiameter = ImpCavernDiameter ^ (1.0# / 3.0#)

            ' An enabled factor outside 0.1 to 10 is ignored silently rather than clamped.
            If CustomCavernSizeAdjustmentAD(DI) AndAlso (CustomCavernSizeAdjustmentValueAD(DI) >= 0.1 And CustomCavernSizeAdjustmentValueAD(DI) <= 10) Then
                ImpCavernDiameter = ImpCavernDiameter * CustomCavernSizeAdjustmentValueAD(DI)
            End If

            ' Viscous-geometry impellers are capped only by the vessel beam; the others also get a
            ' floor of 1.1×ImpD, so a computed 0.4 with D=0.5 rises to 0.55.
            If CalcViscousImpellers.GeometryInputsAsViscousImpeller(i, DI) Then
                ImpCavernDiameter = Math.Min(AllDataFunctionCalls.VesselBeam(DI), ImpCavernDiameter)
            Else
                ImpCavernDiameter = Math.Min(AllDataFunctionCalls.VesselBeam(DI), Math.Max(1.1 * ImpD, ImpCavernDiameter))
            End If

        End If


    End Function


    Function ImpCavernHeight(i As Integer, DI As Integer) As Double
        'This function calculates the cavern height of an impeller

        Dim ImpDiam As Double 'Impeller Diameter
        Dim ImpPowerTurbulent As Double
        Dim Dc As Double
        Dim PiHb As Double
        Dim Dbb As Double

        ' Unlike the diameter routine, this one has no stopped-impeller check, so a zero diameter
        ' still yields twice the level here.
        If ViscosityModel(0, DI) = "Newtonian" Or ViscosityModel(0, DI) = "Power Law" Or YieldStress(0, DI) <= 0.0 Then  ' Just use cavern height = 2*level operating

            ImpCavernHeight = 2 * LevelOperating(DI)

        ElseIf GeometryInputsAsViscousImpeller(i, DI) Then
            ' Worked example: ImpH 1.0 and blade width 0.1 give 1.4; with the highest clearance at
            ' 2.2 and the level at 2.0, the height drops to 1.2. An impeller wholly at or above
            ' the level gets 0.
            If ImpLowestClearance(i, DI) < LevelOperating(DI) Then
                ImpCavernHeight = 1.2 * ImpH(i, DI) + 2 * ImpBladeWidth(i, DI)
                If ImpHighestClearance(i, DI) > LevelOperating(DI) Then
                    'reduce the height by the part of the impeller above the level.
                    ImpCavernHeight = ImpCavernHeight - Math.Abs(LevelOperating(DI) - ImpHighestClearance(i, DI))
                End If
            Else
                ImpCavernHeight = 0
            End If
        Else


            ' Here the Po·rho·N²·D⁵ term is divided by 2π, and Dc uses the effective vessel
            ' diameter cubed; Dbb is the cube root of the term over the yield stress.
            ImpPowerTurbulent = ImpPoTurb(i, DI) * ImpRho(i, DI) * ImpRPS(i, DI) ^ 2 * ImpD(i, DI) ^ 5 / (2 * Math.PI)
            Dc = 1.155 * VesselEffectiveDiameter(DI) ^ 3 * YieldStress(0, DI)
            Dbb = (ImpPowerTurbulent / YieldStress(0, DI)) ^ (1.0# / 3.0#)

            ' The height factor depends on the impeller family: 0.66, 0.6, 0.55, or 0.4 for any
            ' unlisted type.
            Select Case ImpSimilarType(i, DI)
                Case "HF-N", "HF-M", "HF-W", "HF-XW", "HFGL", "A310", "HE-3", "XE-3", "XEF", "ARI", "ARI2"
                    PiHb = 0.66
                Case "IMIG", "JT-2", "LVB", "LV-B"
                    PiHb = 0.6
                Case "PBT"
                    PiHb = 0.55
                Case Else
                    PiHb = 0.4
            End Select

            ' The base width is the vessel beam once Dbb reaches it, otherwise the larger of
            ' 1.1×ImpD and Dbb; it is then scaled by the square root of the term over Dc.
            If Dbb >= AllDataFunctionCalls.VesselBeam(DI) Then
                ImpCavernHeight = PiHb * AllDataFunctionCalls.VesselBeam(DI) * ((ImpPowerTurbulent / Dc) ^ 0.5)
            Else
                ImpDiam = ImpD(i, DI)
                ImpCavernHeight = PiHb * Math.Max(1.1 * ImpDiam, Dbb) * ((ImpPowerTurbulent / Dc) ^ 0.5)
            End If

            If CustomCavernSizeAdjustmentAD(DI) AndAlso (CustomCavernSizeAdjustmentValueAD(DI) >= 0.1 And CustomCavernSizeAdjustmentValueAD(DI) <= 10) Then
                ImpCavernHeight = ImpCavernHeight * CustomCavernSizeAdjustmentValueAD(DI)
            End If

            ' This floor is applied after the user adjustment, so a factor below 1 cannot push the
            ' height under the impeller height.
            ImpCavernHeight = Math.Max(ImpCavernHeight, ImpH(i, DI)) ' to make sure cavity height is larger than or equal to impeller height

        End If

    End Function

    ''' <summary>
    ''' Returns 100 when there is no yield stress, and 0 when no impeller is submerged or the
    ''' ungassed power or torque is not positive; otherwise the percentage is computed and is not
    ''' capped.
    ''' </summary>
    Function CalcCavernSizeInPCTforEquivalentVesselHT1andRT(DI As Integer) As Double
        'Deals with a zero yield stress
        If (ViscosityModel(0, DI) = "Newtonian" Or ViscosityModel(0, DI) = "Power Law" Or YieldStress(0, DI) <= 0.0) Then  ' NOTE Yield stress for AllDATA must be > 0.0
            Return 100.0
        ElseIf (ImpCountSubmergedTotal(DI) <= 0) Or (PowerTotalUngassed(DI) <= 0.0) Or (TorqueTotalUngassed(DI) <= 0.0) Then
            Return 0.0
        End If

        Dim tau_y_Shear As Double = 56.0
        Dim K_Shear As Double = 5.525
        Dim n_Shear As Double = -2600.0
        Dim Hb_Impeller As Double = 5.5

        ' Power is scaled by 1000, and the speed is derived from it as P/(2π·T) using the total
        ' torque; Ti_Avg is the torque per submerged impeller.
        Dim Power As Double = PowerTotalUngassed(DI) * 1000
        Dim ZK As Integer = ImpCountSubmergedTotal(DI)
        Dim Ti_Avg As Double = TorqueTotalUngassed(DI) / CDbl(ZK)
        Dim Rho As Double = Density(0, DI)
        Dim Vis1 As Double = 100.0
        Dim Rps_HR As Double = Power / (2.0 * Math.PI * TorqueTotalUngassed(DI))
        Dim ImpDMain As Double = ImpD(MainImpeller(DI), DI)
        Dim Don As Double
        ' Garage (12×speed) serves as the shear rate in the apparent viscosity Don below.
        Dim Garage As Double = 12.0 * Rps_HR
        ' DBBD is the diameter of a cylinder whose height equals its diameter and which holds the
        ' operating volume; a volume of 1 gives about 1.084.
        Dim DBBD As Double = (VolumeOperating(DI) / (Math.PI / 4.0)) ^ (1.0 / 3.0)
        Dim tau_y1 As Double
        Dim DcmGlass As Double
        Dim DCM As Double
        Dim fD As Double
        Dim zk1 As Integer

        Dim sigma_y As Double = 1.155 * DBBD ^ 3 * YieldStress(0, DI)
        Dim Dc As Double
        Dim Beta As Double = 1
        If CustomCavernSizeAdjustmentAD(DI) AndAlso (CustomCavernSizeAdjustmentValueAD(DI) >= 0.1 And CustomCavernSizeAdjustmentValueAD(DI) <= 10) Then
            Beta = CustomCavernSizeAdjustmentValueAD(DI)
        End If
        Dim CavernSize_R_PCT_Shear As Double
        Dim FP_Shear As Double = 0.0
        Dim zkF As Integer = 0 'sum of the number of submerged impellers on all shafts
        Dim zkFp As Integer = 0

        ' FP_Shear becomes a submerged-count-weighted mean factor; two submerged A310 and one PBT
        ' give (1.08+0.4)/3 ≈ 0.493.
        For i = 0 To 7
            If ImpSet(i, DI) Then
                Select Case ArrayImpInfoCalls.ImpSimilarType(i, DI)
                    Case "HF-N", "HF-M", "HF-W", "HF-XW", "HFGL", "A310", "HE-3", "XE-3", "XEF", "ARI", "ARI2"
                        zkFp = AllDataFunctionCalls.ImpCountSubmergedAD(i, DI)
                        FP_Shear = FP_Shear + (0.54 * zkFp)
                        zkF = zkF + zkFp
                    Case "IMIG", "JT-2", "LVB", "LV-B"
                        zkFp = AllDataFunctionCalls.ImpCountSubmergedAD(i, DI)
                        FP_Shear = FP_Shear + (0.45 * zkFp)
                        zkF = zkF + zkFp
                    Case "PBT"
                        zkFp = AllDataFunctionCalls.ImpCountSubmergedAD(i, DI)
                        FP_Shear = FP_Shear + (0.4 * zkFp)
                        zkF = zkF + zkFp
                    Case Else
                        zkFp = AllDataFunctionCalls.ImpCountSubmergedAD(i, DI)
                        FP_Shear = FP_Shear + (0.35 * zkFp)
                        zkF = zkF + zkFp
                End Select
            End If
        Next
        If zkF > 0 Then
            FP_Shear = FP_Shear / zkF
        Else
            ' Also covers the case where no impeller slot is set.
            FP_Shear = 0.35 'avoids the division by 0
        End If

        ' Runs ten fixed passes with no convergence test, starting from Vis1=100; Don does not
        ' change between passes, so only Vis1 and tau_y1 evolve.
        For zk1 = 1 To 10
            tau_y1 = tau_y_Shear / Vis1 + K_Shear + n_Shear / (1000.0 + Vis1)
            DcmGlass = (Power / (tau_y1 * Rho * Rps_HR ^ 3)) ^ 0.2
            Don = 0.001 * (1000.0 * YieldStress(0, DI) / Garage + ViscAt1SmPas(0, DI) * Garage ^ (FlowIndex(0, DI) - 1.0))
            Vis1 = Rho * Rps_HR * DcmGlass * DcmGlass / Don
        Next

        tau_y1 = tau_y_Shear / Vis1 + K_Shear + n_Shear / (1000.0 + Vis1)
        ' Fifth root of power over the fixed factor 5.5, density and speed cubed.
        DcmGlass = (Power / (5.5 * Rho * Rps_HR ^ 3)) ^ 0.2

        Dc = 0.1378 * Hb_Impeller * Rho * Rps_HR * Rps_HR * DcmGlass ^ 5 / YieldStress(0, DI)

        ' The exponent 0.333 stands in for a cube root.
        Dc = Dc ^ 0.333

        DCM = Dc

        ' The height uses the smaller of DBBD and DCM, scaled by Beta, FP_Shear and the square
        ' root of average torque over sigma_y.
        If DCM > DBBD Then
            fD = Beta * FP_Shear * DBBD * (Ti_Avg / sigma_y) ^ 0.5
        Else
            fD = Beta * FP_Shear * DCM * (Ti_Avg / sigma_y) ^ 0.5
        End If

        ' Treated as ZK stacked cylinders; ZK=2, diameter 1.0 and fD 0.5 give about 0.785, which
        ' is 39.3% of a volume of 2.
        CavernSize_R_PCT_Shear = ZK * 0.25 * Math.PI * (Math.Min(DBBD, Beta * DCM) ^ 2) * fD
        CavernSize_R_PCT_Shear = (100.0 * CavernSize_R_PCT_Shear) / VolumeOperating(DI)

        Return CavernSize_R_PCT_Shear


    End Function

End Module
