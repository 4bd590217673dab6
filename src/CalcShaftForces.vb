''' <summary>
''' Computes mechanical loads on agitator shafts for design index DI and writes each result as a
''' string into the shared AllData table, with "" marking slots that do not apply. The loads are
''' hydraulic side forces and their moments, torques, combined stresses and their percentage of
''' allowables, axial thrust, force factors and impeller weights. Up to eight impellers and four
''' drives are scanned, and ImpConnectedDrive links each impeller to a drive. CalcDriveShaftTorque
''' must run before CalcHydraulicForce, because the torque-fraction helpers and
''' ShaftTorqueForStressCalcAD read slots 1417–1419 + 9·drive. ShaftHServiceFactor reads slot 1558 +
''' drive, which only CalcHydraulicForce fills.
''' </summary>
Module CalcShaftForces


    ''' <summary>
    ''' Fills the hydraulic-force results for every impeller and the stress results for every drive.
    ''' Square shafts are treated as round shafts of diameter ShaftODtoUseInMechanicalCalc while it
    ''' runs, and they are restored at the end.
    ''' </summary>
    Sub CalcHydraulicForce(DI As Integer)
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim Clearance As Double
        Dim ArmLength As Double
        Dim ImpDistFromMount As Double
        Dim ImpDistFromTip As Double
        Dim tmp As Double
        Dim ID As Double
        Dim ClearanceIncrement As Double
        Dim IDColumn As Double
        Dim UseActualSteadyBearingPositionsForHydraulicForceCalc As Boolean = True
        Dim TotalBendingMoment As Double
        ' Arrays dimensioned (3) hold indices 0 to 3, one per drive. They keep each square shaft's
        ' original type and diameter so both can be written back after the calculation.
        Dim ShaftReturnAsSquareType(3) As String
        Dim ShaftReturnAsSquareDiameter(3) As Double

        CalcAllShaftLengthsAndOffBottomDistances(DI)
        For i = 0 To 3
            ShaftReturnAsSquareType(i) = " "
            If DriveSet(i, DI) = True And ShaftType(i, DI).Contains("Square") Then
                ShaftReturnAsSquareType(i) = ShaftType(i, DI)
                ShaftReturnAsSquareDiameter(i) = ShaftDiameter(i, DI)
                ' The diameter and the type slot 1462 + i are swapped to round-section values so
                ' the stress formulas below, which assume a round section, apply. The loop at the
                ' end writes both back.
                ShaftDiameterSetNewValue(ShaftODtoUseInMechanicalCalc(i, DI), i, DI)
                Select Case ShaftType(i, DI)
                    Case "Square Solid"
                        AllData(1462 + i, DI) = "Solid"
                    Case "Square Hollow"
                        AllData(1462 + i, DI) = "Hollow"
                End Select
            End If
        Next i

        For i = 0 To 7
            If ImpSet(i, DI) = True And ImpD(i, DI) > 0 Then
                If ImpCount(i, DI) > 1 Or GeometryInputsAsViscousImpeller(i, DI) Then
                    ' Several impellers, or viscous geometry, are placed at the mean of the first
                    ' and last clearance; for example, 0.4 and 1.0 give 0.7.
                    Clearance = (ImpFirstClearance(i, DI) + ImpLastClearance(i, DI)) / 2
                Else
                    Clearance = ImpFirstClearance(i, DI)
                End If
                AllData(1374 + i, DI) = CStr(Clearance)
                Select Case DriveStyle(ImpConnectedDrive(i, DI), DI)
                    Case "Top Entering"
                        ' For a top-entering drive the position is the vessel height plus the
                        ' mount height plus the nozzle height, less the clearance.
                        AllData(1382 + i, DI) = CStr(-Clearance + VesselHeight(DI) + DriveMountingHeight(ImpConnectedDrive(i, DI), DI) + ShaftNozzleHeightAD(ImpConnectedDrive(i, DI), DI))
                    Case "Bottom Entering"
                        AllData(1382 + i, DI) = CStr(-Clearance + VesselHeight(DI))
                    Case Else
                        AllData(1382 + i, DI) = ""
                End Select
                ' Per-impeller hydraulic force is the dimensionless factor times the torque over
                ' the impeller diameter, scaled by a fixed constant.
                ' CalcDimensionlessHydraulicForce divides its table values by this same constant.
                AllData(1398 + i, DI) = CStr(0.30159289474462014 * DimensionlessHydraulicForceAD(i, DI) * ImpTorqueForStressCalc(i, DI, UseActualSteadyBearingPositionsForHydraulicForceCalc) / ImpD(i, DI))
                ' ID here is the bearing span: the impeller's average distance to the mount plus
                ' its average distance to the bottom.
                ID = AvgImpellerDistanceToMountAD(i, DI) + AvgImpellerDistanceToBottomAD(i, DI)
                ' With a steady bearing the shaft is treated as supported at both ends, so each
                ' impeller adds a simply supported beam moment rather than a cantilever moment.
                ' Side-entering drives and a zero span fall through to the cantilever branch.
                If DriveShaftSteadyBearing(ImpConnectedDrive(i, DI), DI) And ID > 0 And Not (DriveStyle(ImpConnectedDrive(i, DI), DI) = "Side Entering") Then
                    tmp = 0
                    If ImpCount(i, DI) <= 1 Then
                        ClearanceIncrement = 0
                    Else
                        ' Impellers are spaced evenly from the first clearance to the last. With
                        ' ImpCount of 1 or less the increment is zero, which also avoids dividing
                        ' by zero.
                        ClearanceIncrement = (ImpLastClearance(i, DI) - ImpFirstClearance(i, DI)) / (ImpCount(i, DI) - 1)
                    End If
                    For k = 1 To ImpCount(i, DI)
                        ImpDistFromTip = ImpFirstClearance(i, DI) + (k - 1) * ClearanceIncrement
                        ImpDistFromMount = ID - ImpDistFromTip
                        ' The moment under a point load on span L is F·a·b/L. For example, span 2
                        ' with clearances 0.5 to 1.0 and three impellers gives increment 0.25 and
                        ' distances 0.5, 0.75 and 1.0. The sum is then F·(0.375 + 0.46875 + 0.5) =
                        ' 1.34375·F.
                        tmp += HydraulicForcePerImpellerAD(i, DI) * ImpDistFromTip * ImpDistFromMount / ID
                    Next k
                    AllData(1406 + i, DI) = CStr(tmp)
                Else
                    ' Cantilever moment is the force times the submerged impeller count times the
                    ' lever arm, measured to the mount for top entering or to the bottom for
                    ' bottom entering. Any other style multiplies the force by the whole shaft
                    ' length, without the submerged count.
                    Select Case DriveStyle(ImpConnectedDrive(i, DI), DI)
                        Case "Top Entering"
                            AllData(1406 + i, DI) = CStr(HydraulicForcePerImpellerAD(i, DI) * ImpCountSubmergedAD(i, DI) * AvgImpellerDistanceToMountAD(i, DI))
                        Case "Bottom Entering"
                            AllData(1406 + i, DI) = CStr(HydraulicForcePerImpellerAD(i, DI) * ImpCountSubmergedAD(i, DI) * AvgImpellerDistanceToBottomAD(i, DI))
                        Case Else
                            AllData(1406 + i, DI) = CStr(HydraulicForcePerImpellerAD(i, DI) * ShaftLengthAD(ImpConnectedDrive(i, DI), DI))
                    End Select
                End If
            Else
                ' Unset impellers, and impellers with zero diameter, have all four slots blanked
                ' so no earlier value is left behind.
                AllData(1374 + i, DI) = ""
                AllData(1382 + i, DI) = ""
                AllData(1398 + i, DI) = ""
                AllData(1406 + i, DI) = ""
            End If
        Next i
        For j = 0 To 3
            If DriveSet(j, DI) Then
                ArmLength = 0
                For i = 0 To 7
                    If ImpSet(i, DI) And ImpConnectedDrive(i, DI) = j Then
                        ArmLength += ImpellerBendingMomentTotalAD(i, DI)
                    End If
                Next i
                ' Slot 1422 + 9·j sits in the drive's stride of nine, beside the torque and thrust
                ' slots. It holds the sum of ImpellerBendingMomentTotalAD over the drive's
                ' impellers, accumulated in ArmLength.
                AllData(1422 + 9 * j, DI) = CStr(ArmLength)
            Else
                AllData(1422 + 9 * j, DI) = ""
            End If
        Next j

        For j = 0 To 3
            ID = ShaftDiameter(j, DI)
            ' Stress is computed only for a configured drive with a positive diameter and a
            ' positive ungassed power draw. Otherwise every stress slot for that drive is blanked.
            If DriveSet(j, DI) And ID > 0 And CalcAll.PDrawDriveTotalPu(j, DI) > 0 Then
                If ShaftType(j, DI).Contains("Hollow") Then
                    ' The bore is clamped between 0 and 0.003 below the outside diameter, which
                    ' keeps D⁴ − d⁴ positive. For example, OD 0.1 with bore 0.099 gives 0.097.
                    IDColumn = Math.Max(0, Math.Min(ShaftID(j, DI), ID - 0.003))
                Else
                    IDColumn = 0
                End If
                ' Equivalent moment sqrt(M² + T²) combines bending moment and torque; for example,
                ' M 300 and T 400 give 500.
                ArmLength = Math.Pow(Math.Pow(ShaftBendingMomentAD(j, DI), 2) + Math.Pow(ShaftTorqueForStressCalcAD(j, DI, UseActualSteadyBearingPositionsForHydraulicForceCalc), 2), 0.5)
                AllData(1450 + j, DI) = CStr(ArmLength)
                ' Shear stress of a hollow round shaft under the equivalent moment is
                ' 16·Me·D/(π(D⁴ − d⁴)); with d = 0 this reduces to 16·Me/(πD³).
                AllData(1454 + j, DI) = CStr(16 * ArmLength * ID / (Math.PI * (Math.Pow(ID, 4) - Math.Pow(IDColumn, 4))))

                If GasDispersion(DI) And GasFlowKgs(DI) > 0 Then
                    ' The stress is divided by the drive's gassed or ungassed torque fraction,
                    ' which is 1 when either torque slot is zero. This scales it from the draw
                    ' torque to the torque in slot 1417.
                    AllData(1508 + 12 + j, DI) = CStr(ConvertDbl(AllData(1454 + j, DI)) / DriveGassedTorqueAsFractionOfMaxDriveTorque(j, DI))
                Else
                    AllData(1508 + 12 + j, DI) = CStr(ConvertDbl(AllData(1454 + j, DI)) / DriveUngassedTorqueAsFractionOfMaxDriveTorque(j, DI))
                End If
                If WettedPartsMaxShearStress(DI) > 0 Then
                    ' Utilisation is a percentage of the allowable shear stress to one decimal;
                    ' for example, 30 against 60 gives "50.0". It is blanked when no allowable is
                    ' set, so no division by zero occurs.
                    AllData(1508 + 4 + j, DI) = Format(100 * ConvertDbl(AllData(1454 + j, DI)) / WettedPartsMaxShearStress(DI), "0.0")
                    AllData(1508 + 20 + j, DI) = Format(100 * ConvertDbl(AllData(1508 + 12 + j, DI)) / WettedPartsMaxShearStress(DI), "0.0")
                Else
                    AllData(1508 + 4 + j, DI) = ""
                    AllData(1508 + 20 + j, DI) = ""
                End If

                ' Normal stress uses Me + M, the equivalent moment plus the bending moment, over
                ' the same section term. It is checked against the allowable tensile stress below.
                AllData(1458 + j, DI) = CStr(16 * (ArmLength + ShaftBendingMomentAD(j, DI)) * ID / (Math.PI * (Math.Pow(ID, 4) - Math.Pow(IDColumn, 4))))
                If GasDispersion(DI) And GasFlowKgs(DI) > 0 Then
                    AllData(1508 + 12 + 4 + j, DI) = CStr(ConvertDbl(AllData(1458 + j, DI)) / DriveGassedTorqueAsFractionOfMaxDriveTorque(j, DI))
                Else
                    AllData(1508 + 12 + 4 + j, DI) = CStr(ConvertDbl(AllData(1458 + j, DI)) / DriveUngassedTorqueAsFractionOfMaxDriveTorque(j, DI))
                End If
                If WettedPartsMaxTensileStress(DI) > 0 Then
                    AllData(1508 + 4 + 4 + j, DI) = Format(100 * ConvertDbl(AllData(1458 + j, DI)) / WettedPartsMaxTensileStress(DI), "0.0")
                    AllData(1508 + 20 + 4 + j, DI) = Format(100 * ConvertDbl(AllData(1508 + 12 + 4 + j, DI)) / WettedPartsMaxTensileStress(DI), "0.0")
                Else
                    AllData(1508 + 4 + 4 + j, DI) = ""
                    AllData(1508 + 20 + 4 + j, DI) = ""
                End If

            Else
                AllData(1450 + j, DI) = ""
                AllData(1454 + j, DI) = ""
                AllData(1458 + j, DI) = ""
                AllData(1508 + 4 + j, DI) = ""
                AllData(1508 + 4 + 4 + j, DI) = ""
                AllData(1508 + 12 + j, DI) = ""
                AllData(1508 + 12 + 4 + j, DI) = ""
                AllData(1508 + 20 + j, DI) = ""
                AllData(1508 + 20 + 4 + j, DI) = ""
            End If
        Next j
        ' Bending and combined moments are multiplied by the torque at 100 % load over the
        ' operating torque. The operating torque is the gassed one when gas is dispersed with
        ' positive flow. A zero moment or zero torque blanks both slots.
        If GasDispersion(DI) And GasFlowKgs(DI) > 0 Then
            For j = 0 To 3
                If ShaftBendingMomentAD(j, DI) > 0 And ShaftTorqueGassedAD(j, DI) > 0 Then
                    AllData(1550 + j, DI) = CStr(ShaftBendingMomentAD(j, DI) * ShaftTorqueAt100PctLoadAD(j, DI) / ShaftTorqueGassedAD(j, DI))
                    AllData(1554 + j, DI) = CStr(ShaftCombinedMomentAD(j, DI) * ShaftTorqueAt100PctLoadAD(j, DI) / ShaftTorqueGassedAD(j, DI))
                Else
                    AllData(1550 + j, DI) = ""
                    AllData(1554 + j, DI) = ""
                End If
            Next j
        Else
            For j = 0 To 3
                If ShaftBendingMomentAD(j, DI) > 0 And ShaftTorqueAD(j, DI) > 0 Then
                    AllData(1550 + j, DI) = CStr(ShaftBendingMomentAD(j, DI) * ShaftTorqueAt100PctLoadAD(j, DI) / ShaftTorqueAD(j, DI))
                    AllData(1554 + j, DI) = CStr(ShaftCombinedMomentAD(j, DI) * ShaftTorqueAt100PctLoadAD(j, DI) / ShaftTorqueAD(j, DI))
                Else
                    AllData(1550 + j, DI) = ""
                    AllData(1554 + j, DI) = ""
                End If
            Next j
        End If

        For j = 0 To 3
            If DriveSet(j, DI) Then
                TotalBendingMoment = 0

                For i = 0 To 7
                    If ImpSet(i, DI) And ImpConnectedDrive(i, DI) = j Then
                        ' Lateral force per drive is the force per impeller times the submerged
                        ' count, summed over that drive's impellers. It is stored in slot 1558 +
                        ' j, where ShaftHServiceFactor reads it.
                        TotalBendingMoment += HydraulicForcePerImpellerAD(i, DI) * ImpCountSubmergedAD(i, DI)
                    End If
                Next i
                AllData(1558 + j, DI) = CStr(TotalBendingMoment)
                ' Shaft bending moment divided by that summed force, which gives a length.
                AllData(1995 + j, DI) = CStr(ShaftBendingMomentAD(j, DI) / TotalBendingMoment)
            Else
                AllData(1558 + j, DI) = ""
                AllData(1995 + j, DI) = ""
            End If
        Next j

        For i = 0 To 3
            ' Restores the square type label and diameter saved at the start. This must stay after
            ' every step that reads ShaftDiameter, or those steps would use the square value.
            If DriveSet(i, DI) And ShaftReturnAsSquareType(i).Contains("Square") Then
                AllData(1462 + i, DI) = ShaftReturnAsSquareType(i)
                ShaftDiameterSetNewValue(ShaftReturnAsSquareDiameter(i), i, DI)
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Returns the force in slot 1558 + DriveNr divided by the submerged-count-weighted sum of
    ''' torque over diameter for the drive's impellers, times 2π·0.048. It returns 0 when no
    ''' impeller contributes, and CalcHydraulicForce must have filled the slot first.
    ''' </summary>
    Public Function ShaftHServiceFactor(DriveNr As Integer, DI As Integer) As Double
        Dim TotalTorque As Double = ConvertDbl(AllData(1558 + DriveNr, DI))
        Dim BMImpeller As Double = 0
        Dim returnVar As Double

        For i = 0 To 7
            If ImpSet(i, DI) And ImpConnectedDrive(i, DI) = DriveNr And ImpD(i, DI) > 0 Then
                ' Passing True selects gassed torque whenever gas is dispersed with positive flow.
                BMImpeller += ImpCountSubmergedAD(i, DI) * ImpTorqueForStressCalc(i, DI, True) / ImpD(i, DI)
            End If
        Next i

        If BMImpeller > 0 Then
            returnVar = TotalTorque / (BMImpeller * 2 * Math.PI * 0.048)
        Else
            returnVar = 0
        End If
        Return returnVar
    End Function

    ''' <summary>
    ''' Overload with ForceAsAutomaticHSF set to False, so drives set to a manual factor keep their
    ''' own value.
    ''' </summary>
    Sub CalcDimensionlessHydraulicForce(DI As Integer)
        CalcDimensionlessHydraulicForce(DI, False)
    End Sub
    ''' <summary>
    ''' For each configured impeller, picks a table value by impeller style, blade count, flow
    ''' regime and pumping direction, then converts it, floors it and rounds it. When the drive is
    ''' not "Automatic" and the flag is False, the drive's manual value is copied instead.
    ''' </summary>
    Sub CalcDimensionlessHydraulicForce(DI As Integer, ForceAsAutomaticHSF As Boolean)
        Dim ImpNo As Integer
        Dim FlowStr As String
        Dim DriveNr As Integer
        Dim HF As Double
        Dim Reynolds As Double = 1.5

        ' Sets the flow regime code: "G" whenever gas is dispersed, otherwise from FlowBlendingSA.
        ' For example, 2 gives "M", 4 gives "B", and 6 or more gives "V".
        If GasDispersion(DI) = True Then
            FlowStr = "G"
        Else
            Select Case FlowBlendingSA(DI)
                Case < 3
                    FlowStr = "M"
                Case < 6
                    FlowStr = "B"
                Case Else
                    FlowStr = "V"
            End Select
        End If


        For ImpNo = 0 To 7
            If ImpSet(ImpNo, DI) = True And ImpD(ImpNo, DI) > 0 Then
                DriveNr = ImpConnectedDrive(ImpNo, DI)
                If MinServiceFactorAD(DriveNr, DI) = "Automatic" Or ForceAsAutomaticHSF Then
                    ' Reynolds is reset to 1.5 for each impeller and then raised to the largest
                    ' floor among the conditions that apply. For example, bottom entering (3) with
                    ' settled solids (6) gives 6, since each condition can only raise it.
                    Reynolds = 1.5
                    If DriveStyle(DriveNr, DI).Contains("Side") Then
                        Reynolds = Math.Max(Reynolds, 3)
                    End If
                    If DriveStyle(DriveNr, DI).Contains("Bottom") Then
                        Reynolds = Math.Max(Reynolds, 3)
                    End If
                    If Not DriveAngle(DriveNr, DI) = 0 Then
                        Reynolds = Math.Max(Reynolds, 3)
                    End If
                    If Not DriveOffCenter(DriveNr, DI) = 0 Then
                        Reynolds = Math.Max(Reynolds, 2)
                    End If
                    If CylindricalVessel(DI) = False Then
                        Reynolds = Math.Max(Reynolds, 2)
                    End If
                    If AddImpAtLiqLevelAD(DI) Then
                        Reynolds = Math.Max(Reynolds, 3)
                    End If
                    If AddSettledSolidsAD(DI) Then
                        Reynolds = Math.Max(Reynolds, 6)
                    End If
                    If AddSolidsImpactAD(DI) Then
                        Reynolds = Math.Max(Reynolds, 5)
                    End If
                    If AddBoilingAD(DI) Then
                        Reynolds = Math.Max(Reynolds, 2.3)
                    End If
                    If AddLargeVolumeSolidsAD(DI) Then
                        Reynolds = Math.Max(Reynolds, 4)
                    End If
                    If AddSurfaceVortexAD(DI) Then
                        Reynolds = Math.Max(Reynolds, 3)
                    End If
                    If AddMixWhileDrainingAD(DI) Then
                        Reynolds = Math.Max(Reynolds, 3)
                    End If
                    If GasDispersion(DI) Then
                        Reynolds = Math.Max(Reynolds, 2.7)
                    End If

                    Select Case ImpellerStyleAD(ImpNo, DI)
                        Case "Viscous"
                            Select Case ImpShortNameAD(ImpNo, DI)
                                Case "PADL", "PADS", "HRB"
                                    AllData(1390 + ImpNo, DI) = CStr(0.6)
                                Case Else
                                    AllData(1390 + ImpNo, DI) = CStr(0.3)
                            End Select
                        Case "Dispersers", "Rotor-Stator", "Rotor Stator", "Colloid-Mill"
                            AllData(1390 + ImpNo, DI) = CStr(0.5)
                        Case Else
                            ' Blade counts below 2 get one fixed value whatever the flow, and
                            ' counts above 5 fall to Case Else.
                            Select Case ImpNrBlades(ImpNo, DI)
                                Case < 2
                                    AllData(1390 + ImpNo, DI) = CStr(1.5079644737231006)
                                Case 2
                                    Select Case FlowStr
                                        Case "M", "B"
                                            AllData(1390 + ImpNo, DI) = CStr(0.6)
                                        Case "V"
                                            AllData(1390 + ImpNo, DI) = CStr(0.75)
                                        Case "G"
                                            If ImpPumpDir(ImpNo, DI).ToUpper = "DOWN" Then
                                                AllData(1390 + ImpNo, DI) = CStr(0.9)
                                            Else
                                                AllData(1390 + ImpNo, DI) = CStr(0.75)
                                            End If
                                    End Select
                                Case 3
                                    Select Case FlowStr
                                        Case "M", "B"
                                            AllData(1390 + ImpNo, DI) = CStr(0.45)
                                        Case "V"
                                            AllData(1390 + ImpNo, DI) = CStr(0.5)
                                        Case "G"
                                            If ImpPumpDir(ImpNo, DI).ToUpper = "DOWN" Then
                                                AllData(1390 + ImpNo, DI) = CStr(0.9)
                                            ElseIf ImpPumpDir(ImpNo, DI).ToUpper = "UP" Then
                                                AllData(1390 + ImpNo, DI) = CStr(0.65)
                                            Else
                                                AllData(1390 + ImpNo, DI) = CStr(0.7)
                                            End If
                                    End Select
                                Case 4
                                    Select Case FlowStr
                                        Case "M", "B"
                                            AllData(1390 + ImpNo, DI) = CStr(0.3)
                                        Case "V"
                                            AllData(1390 + ImpNo, DI) = CStr(0.4)
                                        Case "G"
                                            If ImpPumpDir(ImpNo, DI).ToUpper = "DOWN" Then
                                                AllData(1390 + ImpNo, DI) = CStr(0.9)
                                            ElseIf ImpPumpDir(ImpNo, DI).ToUpper = "UP" Then
                                                AllData(1390 + ImpNo, DI) = CStr(0.6)
                                            Else
                                                AllData(1390 + ImpNo, DI) = CStr(0.7)
                                            End If
                                    End Select
                                Case 5
                                    Select Case FlowStr
                                        Case "M"
                                            AllData(1390 + ImpNo, DI) = CStr(0.45)
                                        Case "B", "V"
                                            AllData(1390 + ImpNo, DI) = CStr(0.5)
                                        Case "G"
                                            If ImpPumpDir(ImpNo, DI).ToUpper = "DOWN" Then
                                                AllData(1390 + ImpNo, DI) = CStr(0.9)
                                            ElseIf ImpPumpDir(ImpNo, DI).ToUpper = "UP" Then
                                                AllData(1390 + ImpNo, DI) = CStr(0.65)
                                            Else
                                                AllData(1390 + ImpNo, DI) = CStr(0.75)
                                            End If
                                    End Select
                                Case Else
                                    Select Case FlowStr
                                        Case "M"
                                            AllData(1390 + ImpNo, DI) = CStr(0.3)
                                        Case "B", "V" ' added "or" rather than a separate else statement in case flow should be undefined.
                                            AllData(1390 + ImpNo, DI) = CStr(0.4)
                                        Case "G"
                                            If ImpPumpDir(ImpNo, DI).ToUpper = "DOWN" Then
                                                AllData(1390 + ImpNo, DI) = CStr(0.9)
                                            ElseIf ImpPumpDir(ImpNo, DI).ToUpper = "UP" Then
                                                AllData(1390 + ImpNo, DI) = CStr(0.6)
                                            Else
                                                AllData(1390 + ImpNo, DI) = CStr(0.6)
                                            End If
                                    End Select
                            End Select
                    End Select

                    ' The table value is divided by the same constant CalcHydraulicForce
                    ' multiplies by; for example, 0.9 becomes about 2.984.
                    HF = ConvertDbl(AllData(1390 + ImpNo, DI)) / 0.30159289474462014

                    ' minimum Reynolds F of 1.5 to minimize vibrations from flow eddies and wakes
                    ' see the reference spreadsheet for this method.
                    HF = Math.Max(HF, Reynolds)
                    ' Rounds to the nearest 0.05 through CInt(20·HF)/20, with a floor of 1.5, and
                    ' CInt rounds exact halves to even. For example, 2.984 becomes 59.68, then 60,
                    ' then 3, which Format "0.##" writes as "3".
                    HF = Math.Max(ConvertDbl(CStr(CInt(20 * HF))) / 20, 1.5)

                    AllData(1390 + ImpNo, DI) = Format(HF, "0.##")
                    ' Mirrors the same value into the impeller's block of 17 slots that starts at
                    ' 766.
                    AllData(766 + ImpNo * 17, DI) = AllData(1390 + ImpNo, DI)
                Else
                    ' Manual mode uses the drive's configured value for every impeller on that
                    ' drive.
                    AllData(1390 + ImpNo, DI) = CStr(MinServiceFactorADvalue(DriveNr, DI))
                    AllData(766 + ImpNo * 17, DI) = AllData(1390 + ImpNo, DI)
                End If
            End If
        Next ImpNo
    End Sub

    ''' <summary>
    ''' Computes torque T = 1000·P/(2πn) into slots 1417–1419 + 9·i, from installed drive power,
    ''' ungassed draw and, only with gas dispersion, gassed draw. For example, 15 at 2 rev/s gives
    ''' about 1193.7. Drives without positive speed are blanked.
    ''' </summary>
    Sub CalcDriveShaftTorque(DI As Integer)
        For i = 0 To 3
            If DriveSet(i, DI) And DriveRPS(i, DI) > 0 Then
                AllData(1417 + 9 * i, DI) = CStr(1000 * DriveKW(i, DI) / (2 * Math.PI * DriveRPS(i, DI)))
                AllData(1418 + 9 * i, DI) = CStr(1000 * CalcAll.PDrawDriveTotalPu(i, DI) / (2 * Math.PI * DriveRPS(i, DI)))
                If GasDispersion(DI) Then
                    AllData(1419 + 9 * i, DI) = CStr(1000 * CalcAll.PDrawDriveTotalPg(i, DI) / (2 * Math.PI * DriveRPS(i, DI)))
                Else
                    AllData(1419 + 9 * i, DI) = ""
                End If

            Else
                AllData(1417 + 9 * i, DI) = ""
                AllData(1418 + 9 * i, DI) = ""
                AllData(1419 + 9 * i, DI) = ""
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Returns the ungassed draw torque (slot 1418) as a fraction of the installed torque (slot
    ''' 1417); for example, 600 over 1200 gives 0.5. It returns 1 when the product is not positive,
    ''' so the result is never zero for callers dividing by it.
    ''' </summary>
    Public Function DriveUngassedTorqueAsFractionOfMaxDriveTorque(j As Integer, DI As Integer) As Double
        Dim MaxMaterialPower As Double = ConvertDbl(AllData(1417 + 9 * j, DI))
        Dim LowestMaterialPower As Double = ConvertDbl(AllData(1418 + 9 * j, DI))
        Dim LowestTorqueFractionOfMaxTorque As Double
        If MaxMaterialPower * LowestMaterialPower > 0 Then
            LowestTorqueFractionOfMaxTorque = LowestMaterialPower / MaxMaterialPower
        Else
            LowestTorqueFractionOfMaxTorque = 1
        End If
        Return LowestTorqueFractionOfMaxTorque
    End Function
    ''' <summary>
    ''' Works like the ungassed version but reads the gassed draw torque from slot 1419.
    ''' </summary>
    Public Function DriveGassedTorqueAsFractionOfMaxDriveTorque(j As Integer, DI As Integer) As Double
        Dim MaxMaterialPower As Double = ConvertDbl(AllData(1417 + 9 * j, DI))
        Dim LowestMaterialPower As Double = ConvertDbl(AllData(1419 + 9 * j, DI))
        Dim LowestTorqueFractionOfMaxTorque As Double
        If MaxMaterialPower * LowestMaterialPower > 0 Then
            LowestTorqueFractionOfMaxTorque = LowestMaterialPower / MaxMaterialPower
        Else
            LowestTorqueFractionOfMaxTorque = 1
        End If
        Return LowestTorqueFractionOfMaxTorque
    End Function

    Sub CalcThrust(DI)
        Dim ImpNo As Integer
        Dim DriveNr As Integer

        For ImpNo = 0 To 7
            If ImpSet(ImpNo, DI) = True Then
                Dim UpThrust As Double
                ' Only "UP", in any case, gives +1; "DOWN", a blank or any other text gives −1.
                If ImpPumpDir(ImpNo, DI).ToUpper = "UP" Then
                    UpThrust = 1
                Else
                    UpThrust = -1
                End If
                ' Thrust follows N·ρ·n²·D⁴. With solids suspension, the larger of the liquid
                ' density and the mixture density is used.
                If SolidSuspension(DI) Then
                    AllData(1358 + ImpNo, DI) = CStr(UpThrust * ThrustNumberAD(ImpNo, DI) * Math.Max(Density(0, DI), MixtureDensity(DI)) * ImpRPS(ImpNo, DI) * ImpRPS(ImpNo, DI) * Math.Pow(ImpD(ImpNo, DI), 4))
                Else
                    AllData(1358 + ImpNo, DI) = CStr(UpThrust * ThrustNumberAD(ImpNo, DI) * Density(0, DI) * ImpRPS(ImpNo, DI) * ImpRPS(ImpNo, DI) * Math.Pow(ImpD(ImpNo, DI), 4))
                End If
                ' The total per impeller row scales the per-impeller thrust by the submerged
                ' count.
                AllData(1366 + ImpNo, DI) = CStr(ImpCountSubmergedAD(ImpNo, DI) * ThrustForcePerImpellerAD(ImpNo, DI))
            Else
                AllData(1358 + ImpNo, DI) = ""
                AllData(1366 + ImpNo, DI) = ""
            End If
        Next ImpNo
        For DriveNr = 0 To 3

            If DriveSet(DriveNr, DI) Then
                Dim UpThrust As Double = 0
                For ImpNo = 0 To 7
                    ' Net thrust is summed over every impeller on this drive, so opposite
                    ' directions cancel.
                    If ImpSet(ImpNo, DI) And ImpConnectedDrive(ImpNo, DI) = DriveNr Then UpThrust += TotalThrustForceAD(ImpNo, DI)
                Next ImpNo
                ' A positive net sum stores the label "Down" and a negative one stores "Up" in
                ' slot 1421 + 9·DriveNr. An exact zero blanks both slots.
                Select Case UpThrust
                    Case Is > 0
                        AllData(1420 + 9 * DriveNr, DI) = CStr(UpThrust)
                        AllData(1421 + 9 * DriveNr, DI) = "Down"
                    Case Is < 0
                        AllData(1420 + 9 * DriveNr, DI) = CStr(UpThrust)
                        AllData(1421 + 9 * DriveNr, DI) = "Up"
                    Case Else
                        AllData(1420 + 9 * DriveNr, DI) = ""
                        AllData(1421 + 9 * DriveNr, DI) = ""
                End Select
            Else
                AllData(1420 + 9 * DriveNr, DI) = ""
                AllData(1421 + 9 * DriveNr, DI) = ""
            End If

        Next DriveNr
    End Sub


    ''' <summary>
    ''' Impeller torque is P/(2πn), taken from CalcAll.ImpPower. When gassed is requested and gas
    ''' flows, the power is first scaled by CalcAll.ImpPgPu. Zero speed returns 0, which avoids
    ''' division by zero.
    ''' </summary>
    Public Function ImpTorqueForStressCalc(i As Integer, DI As Integer, CalcAsGassed As Boolean) As Double
        If ImpRPS(i, DI) > 0 Then
            If GasDispersion(DI) And GasFlowKgs(DI) > 0 And CalcAsGassed Then
                Return CalcAll.ImpPgPu(i, DI) * CalcAll.ImpPower(i, DI) / (2 * Math.PI * ImpRPS(i, DI))
            Else
                Return CalcAll.ImpPower(i, DI) / (2 * Math.PI * ImpRPS(i, DI))
            End If
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Reads the draw torque stored by CalcDriveShaftTorque: the gassed slot 1419 when gassed is
    ''' requested and gas flows, otherwise the ungassed slot 1418.
    ''' </summary>
    Public Function ShaftTorqueForStressCalcAD(i As Integer, DI As Integer, CalcAsGassed As Boolean) As Double
        If GasDispersion(DI) And GasFlowKgs(DI) > 0 And CalcAsGassed Then
            Return ConvertDbl(AllData(1419 + 9 * i, DI))
        Else
            Return ConvertDbl(AllData(1418 + 9 * i, DI))
        End If
    End Function

    ''' <summary>
    ''' Sums impeller weight times ImpCount for impellers attached to DriveNr, counting all of them
    ''' rather than only the submerged ones. Returns 0 when none are attached.
    ''' </summary>
    Public Function WeightOfAllImpellersOnShaft(DriveNr As Integer, DI As Integer) As Double
        Dim returnvar As Double
        Dim i As Integer

        returnvar = 0
        For i = 0 To 7
            If ImpSet(i, DI) AndAlso ImpConnectedDrive(i, DI) = DriveNr Then returnvar += ImpWeight(i, DI) * ImpCount(i, DI)
        Next i
        Return returnvar
    End Function

    ''' <summary>
    ''' Adds the shaft weight to the weight of every attached impeller.
    ''' </summary>
    Public Function ShaftTotalWeightIncludingImpellers(DriveNr As Integer, DI As Integer) As Double
        Return ShaftTotalWeightAD(DriveNr, DI) + WeightOfAllImpellersOnShaft(DriveNr, DI)
    End Function

End Module
