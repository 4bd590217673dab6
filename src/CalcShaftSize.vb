''' <summary>
''' Sizes the agitator shafts of up to four drives (index 0 to 3) carrying up to eight impellers
''' (index 0 to 7) for the design selected by DI, reading and writing the shared AllData table
''' directly by slot number and through setter routines. DesignShaft drives the process. It settles
''' shaft type and steady bearing, computes hydraulic forces, and sizes each automatic shaft from
''' stress and critical-speed limits. It then clamps diameters against vessel and impeller bounds,
''' sets off-bottom distances and lengths, and finally records critical speeds. The helpers supply
''' stress-based diameters, critical frequencies, vessel-based diameter limits, impeller and shaft
''' heights, weights and material property tables. Off-bottom must be set before length, and forces
''' must be recalculated whenever diameter, bearing or length changes.
''' </summary>
Module CalcShaftSize
'--------------------------------------------------------------------------

    Public Const ShaftMinWallThickness As Double = 0.003


    ''' <summary>
    ''' Runs the full shaft design for design DI in five passes over drives and impellers, with the
    ''' layout of the drive tab suspended throughout and resumed at the end. Each pass relies on
    ''' values written by the one before it. The first pass fixes shaft type and bearings, the
    ''' second sizes diameters, the third sets lengths for manual-diameter shafts, the fourth
    ''' handles viscous impellers, and the last blanks magnetic-impeller shafts.
    ''' </summary>
    Public Sub DesignShaft(ByVal DI As Integer)

        ''Calculates shaft diameter for all 4 shafts

        AppMain.TabDrive2.SuspendLayout()

        ' Reused as the drive index in every drive loop, and reassigned from ImpConnectedDrive
        ' inside the impeller loop further down.
        Dim i As Integer
        ' Upper diameter bound for the drive being sized: the drive's own maximum if positive,
        ' else 10% of the vessel reference dimension.
        Dim AllowableShaftD As Double
        ' Working diameter that is clamped step by step and then rounded to whole millimetres
        ' before it is stored.
        Dim ShaftMinDim As Double

        '-----------------------------------------------------------------------

        ''Make shaft solid and remove off bottom for Side Entering

        For i = 0 To 3
            ' For every drive index, set or not, slot 1466+i is blanked unless the type entry at
            ' 1462+i contains Hollow, so non-hollow shafts carry no second dimension.
            If AllData(1462 + i, DI).Contains("Hollow") = False Then
                AllData(1466 + i, DI) = ""
            End If

            ' Side-entering shafts are forced to Solid and their off-bottom slot is cleared,
            ' whether or not the shaft is automatic.
            If DriveSet(i, DI) And DriveStyle(i, DI) = "Side Entering" Then
                AllData(407 + i * 20, DI) = False
                AllData(1415 + 9 * i, DI) = True
                AllData(411 + i * 20, DI) = ""
                AllData(1462 + i, DI) = "Solid"
                ' Slot 36 mirrors the first drive's type entry at 1462, not drive i's, on every
                ' pass of this loop.
                AllData(36, DI) = AllData(1462, DI)
                AllData(1466 + i, DI) = ""
            End If

            ' Automatic shafts are reset to Solid before sizing. The steady bearing is chosen here
            ' so that the off-bottom distance and length set below already reflect it when forces
            ' are computed.
            If DriveSet(i, DI) And ShaftDesignAuto(i, DI) Then

                AllData(1462 + i, DI) = "Solid"
                AllData(36, DI) = AllData(1462, DI)
                AllData(1466 + i, DI) = ""

                ' Applies the recommendation from SteadyBearingRecommended, which can switch a
                ' bearing off as well as on.
                ShaftSteadyBearingSetNewValue(SteadyBearingRecommended(i, DI), i, DI)

                ' With a steady bearing the shaft runs to the vessel bottom (off-bottom 0);
                ' otherwise it stops at the lowest powered, non-magnetic impeller on the drive.
                If DriveShaftSteadyBearing(i, DI) = True Then
                    ShaftOffBottomSetNewValue(0.0R, i, DI)
                Else
                    ShaftOffBottomSetNewValue(DriveImpYlowest(i, DI), i, DI)
                End If

                AllData(1415 + 9 * i, DI) = True
                ' Re-derives off-bottom and, for automatic lengths, the shaft length from the
                ' values just set, using the diameter currently stored.
                CalculateShaftLengthAndOffBottomDistance(i, DI)

            End If
        Next i

        'Calculate dimensionless force 
        'and Shaft Impeller forces to enable calculation of required drive loads
        If DetailedMechanicalDesign(DI) = True Or AdditionalTechnicalData(DI) = True Then
            ' The hydraulic forces must exist before the sizing loop reads the shaft moments. The
            ' second argument is False here and True when neither detailed design nor additional
            ' data is requested.
            CalcDimensionlessHydraulicForce(DI, False)
        Else
            CalcDimensionlessHydraulicForce(DI, True)
        End If
        CalcHydraulicForce(DI)

        'Determine shaft size based on tensile stress
        For i = 0 To 3
            ' Only set drives with automatic design are sized. Every other drive index, including
            ' unset ones, falls to the Else branch and only has its existing diameter clamped.
            If DriveSet(i, DI) And ShaftDesignAuto(i, DI) Then

                ' A positive per-drive maximum wins over the vessel-derived one; zero or negative
                ' means no per-drive limit.
                If DriveMaxShaftDiameter(i, DI) > 0 Then
                    AllowableShaftD = DriveMaxShaftDiameter(i, DI)
                Else
                    AllowableShaftD = MaxDshaftForVessel(DI)
                End If

                ' Recomputed on every pass so each drive is sized after the diameter, bearing and
                ' length already written for lower-numbered drives.
                Call CalcHydraulicForce(DI)
                Dim MechDim As Double = ShaftDiameterToMeetMechanicalRequirements(i, DI)

                ' If the mechanical requirement reaches the allowable diameter on a vertical
                ' top-entering shaft, a steady bearing is tried before accepting a capped
                ' diameter.
                If MechDim >= AllowableShaftD And DriveStyle(i, DI) = "Top Entering" _
                                                          And DriveAngle(i, DI) = 0 Then
                    ' The bearing is added only when none exists, the drive has neither
                    ' rotor-stator nor magnetic impeller, and the design method does not contain
                    ' No StdBrng.
                    If DriveShaftSteadyBearing(i, DI) = False AndAlso (DriveHasRotorStator(i, DI) = False _
                        And DriveHasMagneticImpeller(i, DI) = False) _
                        AndAlso Not ShaftDesignMethod(i, DI).Contains("No StdBrng") Then

                        'Try steady bearing
                        ShaftSteadyBearingSetNewValue(True, i, DI)
                        ' Forces and the required diameter are recomputed with the bearing. The
                        ' bearing stays set even if the new MechDim still exceeds AllowableShaftD.
                        CalcHydraulicForce(DI)
                        MechDim = ShaftDiameterToMeetMechanicalRequirements(i, DI)
                    End If
                End If

                ' Clamp chain, for example allowable 0.1, MechDim 0.03, vessel 1.0 m, largest
                ' impeller 0.8 m. The vessel minimum of 0.025 keeps 0.03, the impeller floor 0.8 ×
                ' 0.05 = 0.04 raises it to 0.04, and the final Min with 0.1 leaves 0.04.
                ShaftMinDim = Math.Min(AllowableShaftD, MechDim)
                If VesselEffectiveDiameter(DI) >= 0.5 Then
                    ' For vessels of 0.5 m effective diameter or more, the floor is 2.5% of the
                    ' vessel reference dimension, itself capped at 0.1 by MinDshaftForVessel.
                    ShaftMinDim = Math.Max(ShaftMinDim, MinDshaftForVessel(DI))
                End If
                '2/3/2013 Allow smaller shaft if vessel 500 mm or less in effective diameter, a minimum of 10 mm
                If VesselEffectiveDiameter(DI) < 0.5 And VesselEffectiveDiameter(DI) >= 0.25 Then
                    ' Between 0.25 and 0.5 m effective diameter the vessel floor is replaced by a
                    ' fixed 0.01.
                    ShaftMinDim = Math.Max(ShaftMinDim, 0.01)
                End If
                '9/3/2014 Allow smaller shaft for vessels 250 mm or less in effective diameter
                If VesselEffectiveDiameter(DI) < 0.25 Then
                    ' Below 0.25 m the floor is 4% of the effective diameter, e.g. 0.2 m gives
                    ' 0.008.
                    ShaftMinDim = Math.Max(ShaftMinDim, VesselEffectiveDiameter(DI) * 0.04)
                End If
                ' A shaft is never smaller than 5% of the largest non-viscous impeller diameter on
                ' the drive.
                ShaftMinDim = Math.Max(ShaftMinDim, MinImpDforDrive(i, DI) * 0.05)
                ' Applied last, so the allowable maximum overrides every minimum above.
                ShaftMinDim = Math.Min(ShaftMinDim, AllowableShaftD)
                ' Rounds to whole millimetres. For example, 0.0347 becomes 34.7 + 0.5 = 35.2,
                ' which gives 35 and then 0.035.
                ShaftMinDim = ConvertInt(1000 * ShaftMinDim + 0.5) / 1000
                ShaftDiameterSetNewValue(ShaftMinDim, i, DI)

                If DriveShaftSteadyBearing(i, DI) = True Then
                    ShaftOffBottomSetNewValue(0.0R, i, DI)
                Else
                    ShaftOffBottomSetNewValue(DriveImpYlowest(i, DI), i, DI)
                End If

                ' Off-bottom and length are refreshed for the new diameter and bearing choice
                ' before the next drive's forces are computed.
                CalculateShaftLengthAndOffBottomDistance(i, DI)
            Else
                ' Non-sized drives keep their diameter, bounded below by 2.5% (automatic) or 1.5%
                ' (manual) of SmallestD and above by 80% of LargestD, written back into slot
                ' 410+20*i.
                If ShaftDesignAuto(i, DI) = True Then
                    If ShaftDiameter(i, DI) < 0.025 * SmallestD(DI) Then
                        AllData(410 + 20 * i, DI) = 0.025 * SmallestD(DI)
                    End If
                Else
                    If ShaftDiameter(i, DI) < 0.015 * SmallestD(DI) Then
                        AllData(410 + 20 * i, DI) = 0.015 * SmallestD(DI)
                    End If
                End If
                If ShaftDiameter(i, DI) > 0.8 * LargestD(DI) Then
                    AllData(410 + 20 * i, DI) = 0.8 * LargestD(DI)
                End If

                ' A steady bearing pins the off-bottom slot to the vessel bottom for top-entering
                ' shafts and to the vessel height for bottom-entering shafts.
                If DriveShaftSteadyBearing(i, DI) And DriveStyle(i, DI) = "Top Entering" Then
                    AllData(411 + 20 * i, DI) = "0"
                End If

                If DriveShaftSteadyBearing(i, DI) And DriveStyle(i, DI) = "Bottom Entering" Then
                    AllData(411 + 20 * i, DI) = VesselHeight(DI)
                End If

            End If
        Next

        'Calculate shaft lengh and off bottom distance for automatic shaft length 
        For i = 0 To 3
            ' Manual-diameter shafts with automatic length get their off-bottom distance and the
            ' value in slot 1416+9*i here. The top-entering length includes mounting and nozzle
            ' heights.
            If DriveSet(i, DI) And Not ShaftDesignAuto(i, DI) _
                  And AutomaticShaftLengthAD(i, DI) Then  '7/9/2013

                Select Case DriveStyle(i, DI)
                    Case "Top Entering"
                        If DriveShaftSteadyBearing(i, DI) Then   '22/2/2008
                            ShaftOffBottomSetNewValue(0.0R, i, DI)
                        Else
                            ShaftOffBottomSetNewValue(DriveImpYlowest(i, DI), i, DI)
                        End If

                        ' Length from the top of the vessel plus mounting and nozzle heights down
                        ' to the off-bottom point, floored at 0. For example, 3 + 0.5 + 0.2 − 0.6
                        ' = 3.1.
                        AllData(1416 + 9 * i, DI) = Math.Max(0, VesselHeight(DI) + DriveMountingHeight(i, DI) + ShaftNozzleHeightAD(i, DI) - ShaftOffBottom(i, DI))

                    Case "Bottom Entering"
                        If DriveShaftSteadyBearing(i, DI) Then   '22/2/2008
                            ShaftOffBottomSetNewValue(VesselHeight(DI), i, DI)
                        Else
                            ShaftOffBottomSetNewValue(DriveImpYHighest(i, DI), i, DI)
                        End If
                        ' For bottom-entering shafts the slot takes the off-bottom height itself,
                        ' since the shaft rises from the bottom to that point.
                        AllData(1416 + 9 * i, DI) = Math.Max(0, ShaftOffBottom(i, DI))

                End Select
            End If
        Next


        'Calculate new impeller if impeller is viscous type
        Dim ShaftL As Double
        ' Walks the eight impellers. The drive index i is taken from each impeller's connection,
        ' so a drive is visited once per impeller attached to it.
        For i1 = 0 To 7
            i = ImpConnectedDrive(i1, DI)
            ' Impellers calculated as viscous impose a top-entering shaft with off-bottom 0 on an
            ' automatic drive. ShaftL acts as a lower bound on the value written to slot 410+20*i.
            If OKtoCalcImpeller(i1, DI) And CalcImpPoAsViscousImpeller(i1, DI) Then
                If ShaftDesignAuto(i, DI) Then
                    ' For example, an effective diameter of 2 m gives 0.06, so the stored value
                    ' becomes at least 0.06.
                    ShaftL = 0.03R * VesselEffectiveDiameter(DI)
                    ' The four cases write the same offsets as 407+20*i, 411+20*i and 410+20*i for
                    ' drives 0 to 3; a drive index outside 0 to 3 writes nothing.
                    Select Case i
                        Case 0
                            AllData(407, DI) = "TRUE"  'Top Entering Shaft
                            AllData(411, DI) = "0"   'Off Bottom distance
                            AllData(410, DI) = Math.Max(ShaftL, ShaftDiameter(i, DI))
                        Case 1
                            AllData(427, DI) = "TRUE"  'Top Entering Shaft
                            AllData(431, DI) = "0"   'Off Bottom distance
                            AllData(430, DI) = Math.Max(ShaftL, ShaftDiameter(i, DI))
                        Case 2
                            AllData(447, DI) = "TRUE"  'Top Entering Shaft
                            AllData(451, DI) = "0"   'Off Bottom distance
                            AllData(450, DI) = Math.Max(ShaftL, ShaftDiameter(i, DI))
                        Case 3
                            AllData(467, DI) = "TRUE"  'Top Entering Shaft
                            AllData(471, DI) = "0"   'Off Bottom distance
                            AllData(470, DI) = Math.Max(ShaftL, ShaftDiameter(i, DI))
                    End Select
                End If
            ElseIf ImpSet(i1, DI) Then
                ' Other set impellers repeat the same diameter bounds and steady-bearing
                ' off-bottom settings used for non-sized drives in the sizing loop.
                If ShaftDesignAuto(i, DI) Then
                    If ShaftDiameter(i, DI) < 0.025 * SmallestD(DI) Then
                        AllData(410 + 20 * i, DI) = 0.025 * SmallestD(DI)
                    End If
                Else
                    If ShaftDiameter(i, DI) < 0.015 * SmallestD(DI) Then
                        AllData(410 + 20 * i, DI) = 0.015 * SmallestD(DI)
                    End If
                End If
                If ShaftDiameter(i, DI) > 0.8 * LargestD(DI) Then
                    AllData(410 + 20 * i, DI) = 0.8 * LargestD(DI)
                End If

                If DriveShaftSteadyBearing(i, DI) And DriveStyle(i, DI) = "Top Entering" Then
                    AllData(411 + 20 * i, DI) = "0"
                End If

                If DriveShaftSteadyBearing(i, DI) And DriveStyle(i, DI) = "Bottom Entering" Then
                    AllData(411 + 20 * i, DI) = VesselHeight(DI)
                End If

            End If
        Next i1

        'Calculate shaft length and offbottom distance if needed
        CalcAllShaftLengthsAndOffBottomDistances(DI)

        'Calculate dimensionless force
        If DetailedMechanicalDesign(DI) = True Or AdditionalTechnicalData(DI) = True Then
            ' Forces are recomputed after CalcAllShaftLengthsAndOffBottomDistances has refreshed
            ' every set drive's off-bottom distance and length. In the detailed branch only DI is
            ' passed.
            CalcDimensionlessHydraulicForce(DI)
        Else
            CalcDimensionlessHydraulicForce(DI, True)
        End If

        ' The critical speeds that follow use the final diameters and lengths, so this must stay
        ' after every diameter and length change above.
        CalcHydraulicForce(DI)

        'Calculate critical speed of all shafts
        CalcShaftCriticalSpeeds(DI)

        'If magnetic impeller, specify the shaft as protective cover
        For i = 0 To 3
            ' Runs after the critical speeds, so automatic shafts on drives with a magnetic
            ' impeller are blanked in slots 410, 411 and 1416 only once those values exist.
            If DriveSet(i, DI) And ShaftDesignAuto(i, DI) Then
                If DriveHasMagneticImpeller(i, DI) = True Then
                    AllData(410 + i * 20, DI) = ""
                    AllData(411 + i * 20, DI) = ""
                    AllData(1416 + 9 * i, DI) = ""
                End If
            End If
        Next i

        ' Pairs with SuspendLayout at the start. Passing False resumes without forcing an
        ' immediate layout pass.
        AppMain.TabDrive2.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' Returns the larger of two diameters from d = (16·T·M/(π·S))^(1/3). The first uses the
    ''' combined moment with the shear limit; the second uses bending plus combined moment with the
    ''' tensile limit. For example, T = 1, M = 400 and S = 40e6 give about 0.0371.
    ''' </summary>
    Function ShaftMinimumDiameterBasedOnStresses(ByVal DriveNr As Integer, ByVal DI As Integer) As Double
        'Calculate minimum diameter based on shear and tensile stresses in shaft

        Dim MinD As Double
        Dim S11 As Double
        Dim DshaftFromStresses As Double
        Dim TorqueAdjustForDrive As Double

        ' AutoShaftTorqueDriveAdjustment returns 1 on every call as coded, so T does not scale
        ' these diameters.
        TorqueAdjustForDrive = AutoShaftTorqueDriveAdjustment(DriveNr, DI, GasDispersionCalcOK(DI))

        '5/9/2014
        S11 = WettedPartsMaxShearStress(DI)
        Dim ShaftDshear = (16 * TorqueAdjustForDrive * ShaftCombinedMomentAD(DriveNr, DI) / (Math.PI * S11)) ^ (1 / 3)

        S11 = WettedPartsMaxTensileStress(DI)
        ' The tensile case adds the bending moment to the combined moment before the cube root, so
        ' it is at least as large as the shear case whenever the tensile and shear limits are
        ' equal.
        DshaftFromStresses = (16 * TorqueAdjustForDrive * (ShaftBendingMomentAD(DriveNr, DI) _
                                + ShaftCombinedMomentAD(DriveNr, DI)) / (Math.PI * S11)) ^ (1 / 3)
        '13/5/2017
        MinD = Math.Max(ShaftDshear, DshaftFromStresses)

        Return MinD

    End Function


    ''' <summary>
    ''' Uses the same two-diameter result as ShaftMinimumDiameterBasedOnStresses when detailed
    ''' design or additional data is on. Otherwise it builds the moment from the drive's torque and
    ''' per-impeller radial terms taken from IntCompList.
    ''' </summary>
    Function ShaftMinimumDiameterBasedOnStressesOLD(ByVal DriveNr As Integer, ByVal DI As Integer) As Double
        'Calculate minimum diameter based on shear and tensile stresses in shaft
        'Based on load only

        Dim Shear As Double
        Dim SF As Double
        Dim SM As Double
        Dim E As Double
        Dim L As Double
        Dim K As Integer
        Dim SumMFd As Double = 0
        Dim DshaftFromStresses As Double
        Dim TorqueAdjustForDrive As Double
        Dim M1 As Double
        Dim S11 As Double

        TorqueAdjustForDrive = AutoShaftTorqueDriveAdjustment(DriveNr, DI, GasDispersionCalcOK(DI))

        ' This early path repeats the moment-based calculation and leaves the function before the
        ' load-only branch below.
        If DetailedMechanicalDesign(DI) = True Or AdditionalTechnicalData(DI) = True Then
            '5/9/2014
            S11 = WettedPartsMaxShearStress(DI)
            Dim ShaftDshear = (16 * TorqueAdjustForDrive * ShaftCombinedMomentAD(DriveNr, DI) / (Math.PI * S11)) ^ (1 / 3)

            S11 = WettedPartsMaxTensileStress(DI)
            DshaftFromStresses = (16 * TorqueAdjustForDrive * (ShaftBendingMomentAD(DriveNr, DI) _
                                    + ShaftCombinedMomentAD(DriveNr, DI)) / (Math.PI * S11)) ^ (1 / 3)
            '13/5/2017
            ShaftMinimumDiameterBasedOnStressesOLD = Math.Max(ShaftDshear, DshaftFromStresses)
            Exit Function
        End If

        ' SF starts at 1 but is replaced by each matching impeller's dimensionless force inside
        ' the loop.
        SF = 1

        Shear = PDrawTotalM(DriveNr, DI)

        '31/12/2010
        For j = 0 To IntCompEntries
            ' Only IntCompList entries with 1 in column 0 whose impeller (column 1) belongs to
            ' this drive contribute. Column 5 gives the height used to form the lever arm L from
            ' the vessel top.
            If IntCompList(0, j) = 1 Then
                K = IntCompList(1, j)
                If DriveNr = ImpConnectedDrive(K, DI) Then
                    M1 = IntCompList(3, j)  'Impeller weight
                    L = VesselHeight(DI) - IntCompList(5, j)
                    E = 1000 * PDrawPowerP(K, DI)
                    SF = DimensionlessHydraulicForceAD(K, DI)
                    'Radial force on impeller
                    SM = E * SF / (2 * Math.PI * DriveRPS(DriveNr, DI) * M1)
                    SumMFd = SumMFd + L * SM
                End If
            End If
        Next

        ' Torque and the summed bending term are combined as the root of the sum of squares. For
        ' example, 300 and 400 give 500.
        M1 = ((Shear) ^ 2 + (SumMFd) ^ 2) ^ 0.5

        S11 = WettedPartsMaxShearStress(DI)
        Dim ShaftDshear1 = (16 * TorqueAdjustForDrive * M1 / (Math.PI * S11)) ^ (1 / 3)

        S11 = WettedPartsMaxTensileStress(DI)
        ' As in the detailed path, the tensile diameter adds the bending sum to the combined
        ' moment before the cube root.
        DshaftFromStresses = (16 * TorqueAdjustForDrive * (SumMFd + M1) / (Math.PI * S11)) ^ (1 / 3)
        ShaftMinimumDiameterBasedOnStressesOLD = Math.Max(ShaftDshear1, DshaftFromStresses)

    End Function

    ''' <summary>
    ''' Force and MinD stay 0, so this reduces to (16·T/(π·τ))^(1/3) from the drive torque alone.
    ''' For example, T = 400 and τ = 40e6 give about 0.0371.
    ''' </summary>
    Function ShaftMinimumDiameterBasedOnTorqueOnly(ByVal DriveNr As Integer, ByVal DI As Integer) As Double
        'Calculate minimum diameter based on shear stress in shaft

        Dim Shear As Double = 0
        Dim Norm As Double = 0
        Dim Force As Double = 0
        Dim MinD As Double = 0

        Shear = PDrawTotalM(DriveNr, DI)

        Norm = WettedPartsMaxShearStress(DI)
        ShaftMinimumDiameterBasedOnTorqueOnly = Math.Max((16 * (Shear ^ 2 + Force ^ 2) ^ 0.5 / (Math.PI * Norm)) ^ (1 / 3), MinD)

    End Function

    ''' <summary>
    ''' Side-entering, angled and rotor-stator drives never get a bearing. An explicit design method
    ''' wins next. Otherwise, gas dispersion on a top-entering drive, or an anchor, helix or
    ''' ParaFlow impeller on the drive, makes it True.
    ''' </summary>
    Function SteadyBearingRecommended(ByVal DriveNr As Integer, ByVal DI As Integer) As Boolean
        'Checks if steady bearing is recommended or not

        Dim F1 As Boolean = False
        Dim Movingt As Integer = 0
        Dim ShaftdesignSpecified As String

        ' The No StdBrng test must precede the StdBrng test because the first string contains the
        ' second.
        ShaftdesignSpecified = ShaftDesignMethod(DriveNr, DI)

        If DriveStyle(DriveNr, DI) = "Side Entering" Or DriveAngle(DriveNr, DI) <> 0 _
            Or DriveHasRotorStator(DriveNr, DI) = True Then
            Return False
        ElseIf ShaftdesignSpecified.Contains("No StdBrng") Then
            Return False
        ElseIf ShaftdesignSpecified.Contains("StdBrng") Then
            Return True
        Else

            If GasDispersion(DI) = True And DriveStyle(DriveNr, DI) = "Top Entering" Then
                F1 = True
            Else

                ' Any one qualifying impeller on this drive is enough. Later impellers cannot
                ' reset F1 to False.
                For Movingt = 0 To 7
                    If ImpSet(Movingt, DI) And ImpConnectedDrive(Movingt, DI) = DriveNr Then
                        If ImpellerAnchorToDraw(Movingt, DI) = True Or ImpellerHelixToDraw(Movingt, DI) = True Then
                            F1 = True
                        End If
                        If ImpellerTypeAD(Movingt, DI) = "ParaFlow" Then
                            F1 = True
                        End If
                    End If
                Next Movingt

            End If

            Return F1
        End If


    End Function

    ''' <summary>
    ''' Returns MaxDshaftT (default 0.1) times a reference vessel dimension. For example, a
    ''' cylindrical vessel with VesselT(0) = 2 m gives 0.2.
    ''' </summary>
    Function MaxDshaftForVessel(ByVal DI As Integer, Optional ByVal MaxDshaftT As Double = 0.1) As Double
        'Returns the maximum shaft diameter 

        Dim F As Double
        ' Cylindrical and conical styles use VesselT(0), rectangular ones the smaller plan side,
        ' and any other style the larger of VesselT(0) and VesselT(1).
        Select Case VesselStyleAD(DI)
            Case "Cylindrical", "Cylindrical - Horizontal"
                F = VesselT(0, DI)
            Case "Cylindrical - Conical"
                F = VesselT(0, DI)
            Case "Rectangular"
                F = Math.Min(VesselWidth(DI), VesselLength(DI))
            Case Else
                F = Math.Max(VesselT(0, DI), VesselT(1, DI))
        End Select
        Return MaxDshaftT * F

    End Function

    ''' <summary>
    ''' Same reference dimension as MaxDshaftForVessel, scaled by MinDshaftT (default 0.025) and
    ''' capped at 0.1. For example, 2 m gives 0.05 and 5 m gives 0.1 rather than 0.125.
    ''' </summary>
    Function MinDshaftForVessel(ByVal DI As Integer, Optional ByVal MinDshaftT As Double = 0.025) As Double
        'Returns the minimum shaft diameter 

        Dim F As Double
        Select Case VesselStyleAD(DI)
            Case "Cylindrical", "Cylindrical - Horizontal"
                F = VesselT(0, DI)
            Case "Cylindrical - Conical"
                F = VesselT(0, DI)
            Case "Rectangular"
                F = Math.Min(VesselWidth(DI), VesselLength(DI))
            Case Else
                F = Math.Max(VesselT(0, DI), VesselT(1, DI))
        End Select
        Return Math.Min(0.1, MinDshaftT * F)

    End Function

    ''' <summary>
    ''' Estimates impeller mass from diameter, power number and shaft torque. Separate correlations
    ''' apply to disk impellers, the listed similar types and all others, each kept between a
    ''' diameter-based minimum and maximum.
    ''' </summary>
    Function ImpWeightEstimateKg(ByVal i As Integer, ByVal DI As Integer) As Double
        'Calculate impeller weight based on reference vendor data
        '  see "Impeller mass.xsl" (updated in "Impeller mass Net FOR CALC.xsl")
        '  - Calculation method 20/1/2022
        '   Similar impeller types:  A310 --- HF-N --- HFGL --- HF-M --- HF-W --- ImIG --- ARI2 --- HF-XW
        '   Hochscherimpeller      --- 2.2 --- HR --- BR
        '   - Calculation method 17/1/2024
        Dim Po As Double = 0
        Dim Dimp As Double = 0

        Dim Mmid As Double
        Dim MMin As Double
        Dim MMax As Double

        Dim Kw As Double = 0
        Dim HasDisk As Boolean

        ' The diameter is floored at 0.06 so the bounds below stay positive for very small or
        ' unset impellers.
        Dimp = Math.Max(0.06, ImpD(i, DI))

        'dispersers

        Select Case ImpellerStyleAD(i, DI)
            ' Viscous and rotor-stator styles return 0, and dispersers use only a diameter power
            ' law, so no power or speed is read for them.
            Case "Viscous", "Rotor-Stator", "Colloid Mill", "Rotor Stator"
                Return 0
            Case "Dispersers"
                Return Math.Max(0.1, 8 * Dimp ^ 1.6)
        End Select

        'Paddle and propeller type

        HasDisk = ImpHasDisk(i, DI)

        Po = CalcAll.ImpPoTurb(i, DI)
        ' Power divided by 2π·rps gives a torque-like term. It is then raised to at least
        ' 100·Po·D^5 so a zero or small power still yields a finite mass.
        Kw = CalcAll.ImpPower(i, DI) / (2 * Math.PI * ImpRPS(i, DI))

        Kw = Math.Max(Kw, 100 * Po * Dimp ^ 5)

        ' Bounds for every correlation below. For D = 0.5, MMin = 6·0.5^1.6 ≈ 1.98 and MMax =
        ' max(10, 200·0.5^2.3) ≈ 40.6.
        MMin = Math.Max(0.1, 6 * Dimp ^ 1.6)
        MMax = Math.Max(10, 200 * Dimp ^ 2.3)

        If HasDisk Then
            ' Disk impellers clamp Po to [2.3, 6] before the correlation and are capped at MMax on
            ' return.
            Po = Math.Max(Po, 2.3)
            Po = Math.Min(Po, 6)
            Mmid = Math.Max(MMin, 1.7 * Po ^ -0.31 * Kw ^ 0.52 * Dimp ^ 1.43)
            Return Math.Min(MMax, Mmid)
        Else

            ' The listed similar types use their own correlation with Po clamped to [0.2, 2]. All
            ' other non-disk types clamp Po to [0.2, 6]. Select Case compares these strings
            ' exactly.
            Select Case ImpSimilarType(i, DI)

                'Hochscherimpeller
                Case "HF-N", "HF-M", "HFGL", "HF-W", "HF-XW", "A310", "ARI2", "IMIG"
                    Po = Math.Max(Po, 0.2)
                    Po = Math.Min(Po, 2)
                    Mmid = Math.Max(MMin, 4.5 * Po ^ 0.42 * Kw ^ 0.4 * Dimp ^ 1.62)
                    Mmid = Math.Min(MMax, Mmid)

                Case Else
                    Po = Math.Max(Po, 0.2)
                    Po = Math.Min(Po, 6)
                    Mmid = Math.Max(MMin, 1.56 * Po ^ -0.3 * Kw ^ 0.51 * Dimp ^ 1.4)
                    Mmid = Math.Min(MMax, Mmid)
            End Select
            Return Mmid
        End If

    End Function

    ''' <summary>
    ''' Earlier-form mass estimate: 9.7 (disk) or 6.3 (no disk) times Po^−0.34 · D^1.8 ·
    ''' torque^0.34. Po is clamped to [2.3, 6] or [0.3, 3], and there is no floor on diameter or
    ''' torque.
    ''' </summary>
    Function ImpWeightEstimateKgOLD(ByVal i As Integer, ByVal DI As Integer) As Double
        'Calculate impeller weight based on reference vendor data
        '  (See Excel spreadsheet "Impeller mass.xlsx" 25/11/2008)
        Dim Po As Double = 0
        Dim M As Double = 0
        Dim Dimp As Double = 0
        Dim HasDisk As Boolean
        Dim Kw As Double = 0

        Kw = CalcAll.ImpPower(i, DI) / (2 * Math.PI * ImpRPS(i, DI))

        Dimp = ImpD(i, DI)
        HasDisk = ImpHasDisk(i, DI)
        Po = ImpBasePo(i, DI)

        If HasDisk Then
            Po = Math.Max(Po, 2.3)
            Po = Math.Min(Po, 6)
            M = 9.7R * (Po ^ -0.34R) * (Dimp ^ 1.8) * Kw ^ 0.34R
        Else
            Po = Math.Max(Po, 0.3)
            Po = Math.Min(Po, 3)
            M = 6.3R * (Po ^ -0.34R) * (Dimp ^ 1.8) * Kw ^ 0.34R
        End If

        Return M

    End Function

    ''' <summary>
    ''' Returns the greatest ImpHighestClearance among set, powered, non-Magnetic impellers on the
    ''' drive. The variable named ImpYLowest holds this maximum.
    ''' </summary>
    Function DriveImpYHighest(ByVal DriveNr As Integer, ByVal DI As Integer) As Double
        'Returns the highest impeller location in the batch vessel

        Dim J As Integer
        ' The −10000 sentinel marks no impeller found, and the function then falls back to the
        ' vessel height.
        Dim ImpYLowest As Double = -10000

        If DriveSet(DriveNr, DI) = True Then
            For J = 0 To 7
                If ImpSet(J, DI) And ImpConnectedDrive(J, DI) = DriveNr And CalcAll.ImpPower(J, DI) > 0 _
                    And ImpType(J, DI) <> "Magnetic" Then ' added 2/8/2011
                    If ImpHighestClearance(J, DI) > ImpYLowest Then
                        ImpYLowest = ImpHighestClearance(J, DI)
                    End If
                End If
            Next J
        End If

        If ImpYLowest <= -10000 Then
            ImpYLowest = VesselHeight(DI)
        End If

        Return ImpYLowest

    End Function

    ''' <summary>
    ''' Mirror of DriveImpYHighest. It returns the least ImpLowestClearance among set, powered,
    ''' non-Magnetic impellers on the drive, or 0 when none qualifies.
    ''' </summary>
    Function DriveImpYlowest(ByVal DriveNr As Integer, ByVal DI As Integer) As Double
        'Returns the lowest impeller location in the batch vessel

        Dim J As Integer
        Dim ImpYLowest As Double = 10000

        If DriveSet(DriveNr, DI) = True Then
            For J = 0 To 7
                If ImpSet(J, DI) And ImpConnectedDrive(J, DI) = DriveNr _
                    And CalcAll.ImpPower(J, DI) > 0 And ImpType(J, DI) <> "Magnetic" Then '2/8/2011
                    If ImpLowestClearance(J, DI) < ImpYLowest Then
                        ImpYLowest = ImpLowestClearance(J, DI)
                    End If
                End If
            Next J
        End If

        If ImpYLowest >= 10000 Then
            ImpYLowest = 0
        End If

        Return ImpYLowest

    End Function

    ''' <summary>
    ''' Lowest point of the shaft. It is 0 with a steady bearing or bottom entry, otherwise the
    ''' lowest qualifying impeller, optionally shifted by the drawing offset. A user-specified
    ''' off-bottom can only lower it, and an angled vessel bottom can only raise it.
    ''' </summary>
    Function ShaftYLowest(ByVal DriveNr As Integer, ByVal DI As Integer, ByVal AddShaftDrawOffset As Boolean) As Double
        'Returns the lowest shaft location in the batch vessel

        Dim J As Integer
        Dim SYLowest As Double = 10000

        'added 22/02/2008
        If DriveSet(DriveNr, DI) = True Then
            If DriveShaftSteadyBearing(DriveNr, DI) = True Or DriveStyle(DriveNr, DI) = "Bottom Entering" Then
                SYLowest = 0
            Else
                For J = 0 To 7
                    If ImpSet(J, DI) And ImpConnectedDrive(J, DI) = DriveNr _
                        And CalcAll.ImpPower(J, DI) > 0 And ImpType(J, DI) <> "Magnetic" Then '2/8/2011
                        If ImpLowestClearance(J, DI) < SYLowest Then
                            SYLowest = ImpLowestClearance(J, DI)
                            If AddShaftDrawOffset Then
                                ' The offset is added only when an impeller becomes the new
                                ' minimum. The shifted value is then what later impellers are
                                ' compared against.
                                SYLowest = SYLowest + ImpD(J, DI) * ShaftDrawingOffset(J, DI, DriveStyle(DriveNr, DI))
                            End If
                        End If
                    End If
                Next J
            End If

            '14/5/2013
            If ShaftOffBottomUserSpecified(DriveNr, DI) Then
                ' A user-specified off-bottom distance is honoured only if it lies below the
                ' impeller-derived point.
                If ShaftOffBottom(DriveNr, DI) < SYLowest Then
                    SYLowest = ShaftOffBottom(DriveNr, DI)
                End If
            End If
        End If

        ' For top-entering shafts in cylindrical or rectangular vessels with a sloped bottom, the
        ' bottom height is taken at the shaft edge nearer the deep side.
        If DriveStyle(DriveNr, DI) = "Top Entering" And (CylindricalVessel(DI) Or RectangularVessel(DI)) Then

            Dim B As Double = VesselBeam(DI)
            Dim YBottomAtShaft As Double = 0
            Dim X1 As Double = 0

            If BottomStyle(DI) = "Angled Left to Right" Then
                ' For example, beam 2, offset 0.5 and shaft 0.1 give X1 = 0.5 − 0.05 + 1 = 1.45.
                ' With depth 0.4 the bottom height is 0.4·(2 − 1.45)/2 = 0.11.
                X1 = DriveOffCenter(DriveNr, DI) - 0.5R * ShaftDiameter(DriveNr, DI)
                X1 = X1 + 0.5R * B
                YBottomAtShaft = BottomDepth(DI) * (B - X1) / B
            ElseIf BottomStyle(DI) = "Angled Right to Left" Then
                X1 = DriveOffCenter(DriveNr, DI) + 0.5R * ShaftDiameter(DriveNr, DI)
                X1 = X1 + 0.5R * B
                YBottomAtShaft = BottomDepth(DI) * (X1) / B
            End If

            SYLowest = Math.Max(SYLowest, YBottomAtShaft)
        End If

        ' Still at the sentinel when the drive is not set or no impeller qualified, and the sloped
        ' bottom did not raise it; the result is then 0.
        If SYLowest >= 10000 Then
            SYLowest = 0
        End If

        Return SYLowest

    End Function

    ''' <summary>
    ''' Highest point of the shaft. It is the vessel height for top-entering shafts or
    ''' bottom-entering shafts with a bearing, otherwise the highest non-Magnetic impeller. Unlike
    ''' DriveImpYHighest, impeller power is not checked here.
    ''' </summary>
    Function ShaftYHighest(ByVal DriveNr As Integer, ByVal DI As Integer, ByVal AddShaftDrawOffset As Boolean) As Double
        'Returns the highest shaft location in the batch vessel

        Dim J As Integer
        Dim SYHighest As Double = -10000

        If DriveSet(DriveNr, DI) = True Then
            If (DriveShaftSteadyBearing(DriveNr, DI) And DriveStyle(DriveNr, DI) = "Bottom Entering") _
                Or DriveStyle(DriveNr, DI) = "Top Entering" Then

                SYHighest = VesselHeight(DI)

            Else

                For J = 0 To 7
                    If ImpSet(J, DI) And ImpConnectedDrive(J, DI) = DriveNr And ImpType(J, DI) <> "Magnetic" Then ' added 25/10/2011
                        If ImpHighestClearance(J, DI) > SYHighest Then
                            SYHighest = ImpHighestClearance(J, DI)
                            ' The drawing offset is applied only for bottom-entering drives, and
                            ' only when the impeller becomes the new maximum.
                            If AddShaftDrawOffset Then
                                If DriveStyle(DriveNr, DI) = "Bottom Entering" Then
                                    SYHighest = SYHighest + ImpD(J, DI) * ShaftDrawingOffset(J, DI, DriveStyle(DriveNr, DI))
                                End If
                            End If
                        End If
                    End If
                Next J

            End If

            '14/5/2013
            If ShaftOffBottomUserSpecified(DriveNr, DI) Then
                If ShaftOffBottom(DriveNr, DI) > SYHighest Then
                    SYHighest = ShaftOffBottom(DriveNr, DI)
                End If
            End If
        End If

        ' With no drive or no impeller, the fallback is the vessel height plus the drive's
        ' mounting height.
        If SYHighest <= -10000 Then
            Return VesselHeight(DI) + DriveMountingHeight(DriveNr, DI)
        End If
        Return SYHighest

    End Function


    ''' <summary>
    ''' Torque as 1000·DriveKW/(2π·DriveRPS), with 0 returned if either input is 0. For example, 5
    ''' and 2 give about 397.9.
    ''' </summary>
    Function DriveTorque(ByVal DriveNr As Integer, ByVal DI As Integer) As Double

        If DriveRPS(DriveNr, DI) = 0 Or DriveKW(DriveNr, DI) = 0 Then
            Return 0
        Else
            Return 1000 * DriveKW(DriveNr, DI) / (2 * Math.PI * DriveRPS(DriveNr, DI))
        End If

    End Function

    ''' <summary>
    ''' Diameter from the full drive torque at 60% of the tensile limit. For example, torque 397.9
    ''' and a limit of 66.2e6 (σ = 39.72e6) give 0.622·(1.0018e-5)^(1/3) ≈ 0.0134.
    ''' </summary>
    Function ShaftDiameterFullyLoadedDrive(ByVal DriveNr As Integer, ByVal DI As Integer) As Double
        'Calculated shaft diameter with selected fraction of allowable tensile stress consumed

        Dim movingt As Double
        Dim maxSigma As Double

        movingt = DriveTorque(DriveNr, DI)

        maxSigma = 0.6 * WettedPartsMaxTensileStress(DI)
        ShaftDiameterFullyLoadedDrive = 0.622 * (movingt / maxSigma) ^ (1 / 3)

    End Function


    ''' <summary>
    ''' Finds the diameter needed for stress, then grows it until the critical frequency reaches the
    ''' margin Ncr. The trial diameters are written through ShaftDiameterSetNewValue so that
    ''' ShaftCriticalFrequency sees them. The stored diameter is restored before returning.
    ''' </summary>
    Function ShaftDiameterToMeetMechanicalRequirements(ByVal DriveNr As Integer, ByVal DI As Integer) As Double
        'Calculates required shaft diameter based on shear and tensile stresses in shaft

        Dim Movingt As Integer
        Dim Dorig As Double
        Dim MinDstress As Double
        Dim movingD As Double = 0
        Dim CriticalFrequency As Double
        ' The margin is 1.25 × DriveRPS, raised to 1.34 × when the licence check below returns
        ' True. For example, 2 rps gives 2.5 or 2.68.
        Dim Ncr As Double = 1.25 * DriveRPS(DriveNr, DI)

        '28/07/2025
        If LicensedToNorleZa() = True Then
            Ncr = 1.34 * DriveRPS(DriveNr, DI)
        End If

        ' The caller's diameter is saved because the trials below overwrite the stored value.
        Dorig = ShaftDiameter(DriveNr, DI)

        MinDstress = ShaftMinimumDiameterBasedOnStresses(DriveNr, DI)
        ShaftDiameterSetNewValue(MinDstress, DriveNr, DI)
        CriticalFrequency = ShaftCriticalFrequency(DriveNr, DI)

        ' A zero critical frequency means not computed, so no adjustment is made and movingD stays
        ' 0.
        If CriticalFrequency < Ncr And CriticalFrequency > 0 Then

            For Movingt = 1 To 10
                ' Frequency scales with diameter here, so each pass multiplies by √(Ncr/fc). For
                ' example, d = 0.04 at fc = 2.0 with Ncr = 2.5 becomes 0.0447. All ten passes run,
                ' so once fc passes Ncr later passes pull the diameter back toward it.
                movingD = ShaftDiameter(DriveNr, DI) * (Ncr / CriticalFrequency) ^ 0.5
                ShaftDiameterSetNewValue(movingD, DriveNr, DI)
                CriticalFrequency = ShaftCriticalFrequency(DriveNr, DI)

            Next Movingt
        End If
        ' Restores the original diameter. The result is the larger of the frequency-driven and
        ' stress diameters.
        ShaftDiameterSetNewValue(Dorig, DriveNr, DI)

        '13/5/2010  
        ShaftDiameterToMeetMechanicalRequirements = Math.Max(movingD, MinDstress)

    End Function

    ''' <summary>
    ''' For each drive, stores the critical frequency in slot 1496+J, 60 times it in 1500+J and
    ''' DriveRPS as a percentage of it in 1504+J. All three are blanked when the drive is
    ''' unsuitable, detailed design is off, or the result is not positive.
    ''' </summary>
    Sub CalcShaftCriticalSpeeds(ByVal DI As Integer)
        'Calculate critical speed

        For J = 0 To 3
            If SuitableForCriticalSpeedCalc(J, DI) And DetailedMechanicalDesign(DI) Then

                Dim BD As Double = 0

                ' Side-entering shafts use the overhung-shaft model here, whereas
                ' ShaftCriticalFrequency, used during sizing, sends them to the no-bearing model.
                If DriveStyle(J, DI) = "Side Entering" Then
                    BD = ShaftCriticalFrequencySideEntering(J, DI)

                ElseIf DriveShaftSteadyBearing(J, DI) Then
                    BD = ShaftCriticalFrequencyWithSteadyBearingHANDBOOK(J, DI)
                Else
                    BD = ShaftCriticalFrequencyNoSteadyBearing(J, DI)   '31/12/2010
                End If

                If BD > 0 Then
                    AllData(1496 + J, DI) = BD
                    AllData(1500 + J, DI) = 60 * BD
                    ' For example, 2 rps against a critical frequency of 4 is stored as 50.0.
                    AllData(1504 + J, DI) = Format(100 * DriveRPS(J, DI) / BD, "0.0")
                Else
                    AllData(1496 + J, DI) = ""
                    AllData(1500 + J, DI) = ""
                    AllData(1504 + J, DI) = ""
                End If
            Else
                AllData(1496 + J, DI) = ""
                AllData(1500 + J, DI) = ""
                AllData(1504 + J, DI) = ""
            End If

        Next

    End Sub

    ''' <summary>
    ''' False for horizontal shafts, unset drives, or non-positive diameter or length. It is also
    ''' False if any impeller on the drive is a viscous or rotor-stator style, MaxBlend in any
    ''' letter case, or exactly MAC Anchor.
    ''' </summary>
    Function SuitableForCriticalSpeedCalc(ByVal DriveNr As Integer, ByVal DI As Integer) As Boolean
        'Determine if critical speed calc is suitable for calculating critical speed

        If DriveStyle(DriveNr, DI) = "Horizontal Shaft" Then
            Return False
        Else

            If DriveSet(DriveNr, DI) = False Or ShaftDiameter(DriveNr, DI) <= 0 Or ShaftLengthAD(DriveNr, DI) <= 0 Then
                Return False
            Else
                Dim F1 As Boolean = True
                Dim Movingt As Integer = 0

                For Movingt = 0 To 7
                    If ImpConnectedDrive(Movingt, DI) = DriveNr And ImpSet(Movingt, DI) Then
                        Select Case ImpellerStyleAD(Movingt, DI)
                            Case "Viscous", "Rotor-Stator", "Rotor Stator", "Colloid Mill"
                                F1 = False
                        End Select
                        If ImpellerTypeAD(Movingt, DI).ToUpper = "MAXBLEND" Then
                            F1 = False
                        End If
                        If ImpellerTypeAD(Movingt, DI) = "MAC Anchor" Then
                            F1 = False
                        End If
                    End If
                Next Movingt
                Return F1

            End If

        End If

    End Function


    ''' <summary>
    ''' Chooses the model used during sizing: 0 for horizontal shafts, the handbook model with a
    ''' steady bearing, and the no-bearing model otherwise, including side-entering shafts.
    ''' </summary>
    Function ShaftCriticalFrequency(ByVal DriveNr As Integer, ByVal DI As Integer) As Double
        'Find shaft critical frequency

        If DriveStyle(DriveNr, DI) = "Horizontal Shaft" Then
            Return 0
        Else

            If DriveShaftSteadyBearing(DriveNr, DI) Then
                Return ShaftCriticalFrequencyWithSteadyBearingHANDBOOK(DriveNr, DI)

            Else    'Side entering shaft uses this method
                Return ShaftCriticalFrequencyNoSteadyBearing(DriveNr, DI)

            End If

        End If


    End Function

    ''' <summary>
    ''' Simple estimate 2180·D/L² from the round-equivalent diameter. It needs a nonzero
    ''' ShaftLengthAD.
    ''' </summary>
    Function ShaftCriticalFrequencyWithSteadyBearing(ByVal DriveNr As Integer, ByVal DI As Integer) As Double


        'Find shaft critical frequency
        'NOT SUITABLE
        If DriveStyle(DriveNr, DI) = "Horizontal Shaft" Then
            Return 0
        Else
            Dim L As Double = ShaftLengthAD(DriveNr, DI)

            Dim movingD As Double = ShaftODtoUseInMechanicalCalc(DriveNr, DI)

            Return 2180 * movingD / (L * L)
        End If

    End Function

    ''' <summary>
    ''' Combines a shaft-only term (Po1) and an impeller term (wfrequency1) as Po1·w1/√(Po1²+w1²),
    ''' which equals 1/√(1/Po1² + 1/w1²). It then scales by √(E/ρ). With no matching IntCompList
    ''' entries w1 stays 0, so the result is 0.
    ''' </summary>
    Function ShaftCriticalFrequencyWithSteadyBearingHANDBOOK(ByVal DriveNr As Integer, ByVal DI As Integer) As Double
        'Find shaft critical frequency

        If DriveStyle(DriveNr, DI) = "Horizontal Shaft" Then
            Return 0
        Else
            Dim i As Integer
            Dim L As Double = ShaftLengthAD(DriveNr, DI)
            Dim D As Double = ShaftODtoUseInMechanicalCalc(DriveNr, DI)

            Dim POMI As Double
            Dim Po1 As Double = 0
            Dim SOB As Double
            Dim SI As Double
            Dim SFd As Double
            Dim Deq As Double
            Dim wfrequency As Double = 0
            Dim wfrequency1 As Double = 0
            Dim wfrequency2 As Double = 0

            '14/5/2013
            For i = 0 To IntCompEntries
                ' Each matching entry adds SOB²·SI²·column 14, where SI is the column-5 height and
                ' SOB the rest of the span. Entries near mid-span weigh most.
                If IntCompList(0, i) = 1 Then
                    If DriveNr = ImpConnectedDrive(IntCompList(1, i), DI) Then
                        SOB = L - IntCompList(5, i)
                        SI = IntCompList(5, i)
                        POMI = IntCompList(14, i)

                        '10/8/2014
                        wfrequency = wfrequency + SOB * SOB * SI * SI * POMI
                    End If
                End If
            Next i


            wfrequency = 16 * wfrequency / (L ^ 4)

            ' Deq keeps its default 0 unless the shaft type contains Hollow, so solid shafts use
            ' the full D^4.
            If ShaftType(DriveNr, DI).Contains("Hollow") Then
                ' The inner diameter is kept at least ShaftMinWallThickness below the outer one.
                ' For example, D = 0.06 with ID = 0.059 uses 0.057.
                Deq = Math.Min(ShaftID(DriveNr, DI), D - ShaftMinWallThickness)  '5/2/2013
            End If

            ' SI is reused here as √(D^4 − Deq^4), replacing the per-entry height from the loop.
            SI = (D ^ 4 - Deq ^ 4) ^ 0.5

            '17/5/2013
            SFd = ShaftWeightForShaftNcCalc(DriveNr, DI) / L

            Po1 = L ^ 2 * SFd ^ 0.5
            ' The shaft-only term uses weight per unit length. A zero denominator leaves Po1 at 0
            ' rather than dividing.
            If Po1 > 0 Then Po1 = 1.03E+7 * SI / Po1
            wfrequency1 = L ^ 1.5 * wfrequency ^ 0.5
            If wfrequency1 > 0 Then wfrequency1 = 6.55E+6 * SI / wfrequency1

            wfrequency2 = (Po1 * Po1 + wfrequency1 * wfrequency1) ^ 0.5
            ' The material scaling is applied only when the combined magnitude and the density are
            ' both positive.
            If wfrequency2 > 0 And WettedPartsDensity(DI) > 0 Then
                wfrequency2 = 3.25E-6 * Po1 * wfrequency1 * (WettedPartsElasticity(DI) / WettedPartsDensity(DI)) ^ 0.5 / wfrequency2
            End If

            Return wfrequency2

        End If

    End Function
    ''' <summary>
    ''' Cantilever model. Impeller loads from IntCompList are weighted by the cube of their distance
    ''' from the shaft end over L, a quarter of the shaft weight is added, and the bearing span LB
    ''' lengthens the effective arm. A zero total load returns 0.
    ''' </summary>
    Function ShaftCriticalFrequencyNoSteadyBearing(ByVal DriveNr As Integer, ByVal DI As Integer) As Double
        'Find shaft critical frequency, no steady bearing

        If DriveStyle(DriveNr, DI) = "Horizontal Shaft" Then
            Return 0
        Else

            Dim i As Integer
            Dim LB As Double = BearingSpan(DriveNr, DI)

            Dim D1 As Double = WettedPartsDensity(DI)
            Dim L As Double = ShaftLengthAD(DriveNr, DI)
            Dim D As Double = ShaftODtoUseInMechanicalCalc(DriveNr, DI)
            Dim POMI As Double
            Dim Po1 As Double = 0
            Dim HI As Double
            Dim wfrequency As Double

            '14/5/2013
            For i = 0 To IntCompEntries
                If IntCompList(0, i) = 1 Then
                    If DriveNr = ImpConnectedDrive(IntCompList(1, i), DI) Then
                        ' HI measures from the column-5 height to the top of the shaft span above
                        ' the off-bottom point, so impellers near the shaft tip count most.
                        HI = L + ShaftOffBottom(DriveNr, DI) - IntCompList(5, i)
                        POMI = IntCompList(14, i)
                        Po1 = Po1 + POMI * ((HI / L) ^ 3)
                    End If
                End If
            Next i

            Po1 = Po1 + 0.25R * ShaftWeightForShaftNcCalc(DriveNr, DI)  '17/5/2013 

            wfrequency = L * Po1 ^ 0.5 * (L + LB) ^ 0.5
            If wfrequency > 0 Then
                wfrequency = 5.33R * D * D * (WettedPartsElasticity(DI) / WettedPartsDensity(DI)) ^ 0.5 / wfrequency
            Else
                wfrequency = 0
            End If

            Return wfrequency

        End If

    End Function

    ''' <summary>
    ''' Despite the name, returns the largest diameter among set, non-Viscous impellers on the
    ''' drive, or 0 if the drive is unset or has none.
    ''' </summary>
    Function MinImpDforDrive(ByVal DriveNr As Integer, ByVal DI As Integer) As Double
        'Returns the largest impeller diameter for this drive

        Dim Count1 As Integer
        Dim LargestImpD As Double = 0


        If DriveSet(DriveNr, DI) = True Then
            For Count1 = 0 To 7
                If ImpConnectedDrive(Count1, DI) = DriveNr And ImpSet(Count1, DI) _
                    And ImpellerStyleAD(Count1, DI) <> "Viscous" Then
                    If ImpD(Count1, DI) > LargestImpD Then
                        LargestImpD = ImpD(Count1, DI)
                    End If
                End If
            Next Count1
        End If

        Return LargestImpD

    End Function
    '------------------------------------------------------------------------------
    Function ShaftMaterialAllowableTensileStressPa(ByVal DI As Integer) As Double

        ' Matches on the trimmed material name. Wherever a name also appears in
        ' SetStandardShaftMaterialProperties, the value equals the one that routine writes to slot
        ' 1485.
        Select Case Trim(WettedPartsMaterial(DI))
            Case "Carbon Steel" ' added 27/3/2012
                ShaftMaterialAllowableTensileStressPa = 62.1E+6
            Case "Stainless 304", "Stainless A2", "Stainless Steel 304SS"  '16/10/2011
                ShaftMaterialAllowableTensileStressPa = 66.2E+6
            Case "Stainless 304L", "Stainless Steel 304LSS", "Stainless Steel", "Glass Lined Steel", "Glass Lined SS" '6/1/2011
                ShaftMaterialAllowableTensileStressPa = 57.9E+6
            Case "Stainless 316", "Stainless Steel 316SS"   '16/10/2011
                ShaftMaterialAllowableTensileStressPa = 68.9E+6
            Case "Stainless 316L", "Stainless Steel 316LSS" 'added 20/10/2009
                ShaftMaterialAllowableTensileStressPa = 60.0E+6
            Case "Stainless A4" 'added 20/10/2009
                ShaftMaterialAllowableTensileStressPa = 60.0E+6
            Case "Hastelloy C"
                ShaftMaterialAllowableTensileStressPa = 91.0E+6
            Case "Hastelloy B"
                ShaftMaterialAllowableTensileStressPa = 98.6E+6
            Case "Monel 400", "Alloy - 400"
                ShaftMaterialAllowableTensileStressPa = 63.4E+6
            Case "Inconel 600", "Alloy - 600"  '10/3/2011
                ShaftMaterialAllowableTensileStressPa = 71.0E+6
            Case "Nickel 200", "Alloy - 200"
                ShaftMaterialAllowableTensileStressPa = 50.3E+6
            Case "Alloy 20", "Alloy - 20", "Carpenter 20"
                ShaftMaterialAllowableTensileStressPa = 76.5E+6
            Case "Titanium", "Titanium Grade 2", "Titanium - Grade 2"
                ShaftMaterialAllowableTensileStressPa = 36.199E+6
            Case "Alloy"
                ShaftMaterialAllowableTensileStressPa = 36.199E+6
            Case "Alloy - 20CB3" '25/10/2011
                ShaftMaterialAllowableTensileStressPa = 72.398E+6
            Case "Alloy - 625"
                ShaftMaterialAllowableTensileStressPa = 94.937E+6
            Case "Alloy - 800"
                ShaftMaterialAllowableTensileStressPa = 69.586E+6
            Case "Alloy - 825"
                ShaftMaterialAllowableTensileStressPa = 79.427E+6
            Case "Alloy - B2"
                ShaftMaterialAllowableTensileStressPa = 102.622E+6
            Case "Alloy - C276"
                ShaftMaterialAllowableTensileStressPa = 91.704E+6
            Case "Aluminum"
                ShaftMaterialAllowableTensileStressPa = 54.0E+6
            Case "Composite"
                ShaftMaterialAllowableTensileStressPa = 30.0E+6
            Case "Plastic Material"
                ShaftMaterialAllowableTensileStressPa = 15.0E+6
            Case "Platinum"
                '13/1/2013
                ShaftMaterialAllowableTensileStressPa = 47.0E+6
            Case "Stainless Steel 317LSS"  '12/9/2012
                ShaftMaterialAllowableTensileStressPa = 68.192E+6
            Case "Super Duplex (SAF2507)", "SUPERDUPLEX (1.4469)"
                ShaftMaterialAllowableTensileStressPa = 140.0E+6
            Case "DUPLEX (1.4470)", "Duplex (SAF2205)"
                ShaftMaterialAllowableTensileStressPa = 125.0E+6

            Case Else
                ' Any unlisted name falls back to 36e6, the lowest bound in the table apart from
                ' composite and plastic.
                ShaftMaterialAllowableTensileStressPa = 36.0E+6
        End Select

    End Function

    ''' <summary>
    ''' Writes standard property strings into slots 1482 to 1485 (and a canonical name into slot 41
    ''' for most cases) for known materials, and sets flag slot 1108 True. Unknown materials clear
    ''' the flag and only fill blank slots, so entered values are kept.
    ''' </summary>
    Sub SetStandardShaftMaterialProperties(ByVal DI As Integer)
        'Source: machine design ISBN 0-07-117355-7

        AllData(1108, DI) = True

        Select Case Trim(WettedPartsMaterial(DI))
            Case "Carbon Steel"
                ' Carbon Steel and the two Hastelloy cases leave slot 41 unchanged. The duplex
                ' cases store numbers in slots 1483 to 1485 rather than strings.
                AllData(1482, DI) = "7833"
                AllData(1483, DI) = "0.205E+12"
                AllData(1484, DI) = "37.2E+06"
                AllData(1485, DI) = "62.1E+06"
            Case "Stainless A2"
                AllData(41, DI) = "Stainless A2"
                AllData(1482, DI) = "8027"
                AllData(1483, DI) = "0.197E+12"
                AllData(1484, DI) = "40.0E+06"
                AllData(1485, DI) = "66.2E+06"
            Case "Stainless 304", "Stainless Steel 304SS"
                AllData(41, DI) = "Stainless 304"
                AllData(1482, DI) = "8027"
                AllData(1483, DI) = "0.197E+12"
                AllData(1484, DI) = "40.0E+06"
                AllData(1485, DI) = "66.2E+06"
            Case "Glass Lined Steel"
                AllData(41, DI) = "Glass Lined Steel"
                AllData(1482, DI) = "8027"
                AllData(1483, DI) = "0.197E+12"
                AllData(1484, DI) = "35.2E+06"
                AllData(1485, DI) = "57.9E+06"
            Case "Glass Lined SS"
                AllData(41, DI) = "Glass Lined SS"
                AllData(1482, DI) = "8027"
                AllData(1483, DI) = "0.197E+12"
                AllData(1484, DI) = "35.2E+06"
                AllData(1485, DI) = "57.9E+06"
            Case "Stainless 304L", "Stainless Steel 304LSS"
                AllData(41, DI) = "Stainless 304L"
                AllData(1482, DI) = "8027"
                AllData(1483, DI) = "0.197E+12"
                AllData(1484, DI) = "35.2E+06"
                AllData(1485, DI) = "57.9E+06"
            Case "Stainless 316", "Stainless Steel 316SS"
                AllData(41, DI) = "Stainless 316"
                AllData(1482, DI) = "8027"
                AllData(1483, DI) = "0.197E+12"
                AllData(1484, DI) = "41.4E+06"
                AllData(1485, DI) = "68.9E+06"
            Case "Stainless 316L", "Stainless Steel 316LSS"
                AllData(41, DI) = "Stainless 316L"
                AllData(1482, DI) = "8027"
                AllData(1483, DI) = "0.197E+12"
                AllData(1484, DI) = "35.9E+06"
                AllData(1485, DI) = "60.0E+06"
            Case "Stainless A4"
                AllData(41, DI) = "Stainless A4"
                AllData(1482, DI) = "8027"
                AllData(1483, DI) = "0.197E+12"
                AllData(1484, DI) = "35.9E+06"
                AllData(1485, DI) = "60.0E+06"
            Case "Hastelloy C"
                AllData(1482, DI) = "8941"
                AllData(1483, DI) = "0.213E+12"
                AllData(1484, DI) = "54.5E+06"
                AllData(1485, DI) = "91.0E+06"
            Case "Hastelloy B"
                AllData(1482, DI) = "9245"
                AllData(1483, DI) = "0.212E+12"
                AllData(1484, DI) = "59.3E+06"
                AllData(1485, DI) = "98.6E+06"
            Case "Monel 400", "Alloy - 400"
                AllData(41, DI) = "Monel 400"
                AllData(1482, DI) = "8830"
                AllData(1483, DI) = "0.179E+12"
                AllData(1484, DI) = "37.9E+06"
                AllData(1485, DI) = "63.4E+06"
            Case "Inconel 600", "Alloy - 600"
                AllData(41, DI) = "Inconel 600"
                AllData(1482, DI) = "8415"
                AllData(1483, DI) = "0.214E+12"
                AllData(1484, DI) = "42.7E+06"
                AllData(1485, DI) = "71.0E+06"
            Case "Nickel 200", "Alloy - 200"
                AllData(41, DI) = "Nickel 200"
                AllData(1482, DI) = "8913"
                AllData(1483, DI) = "0.205E+12"
                AllData(1484, DI) = "30.3E+06"
                AllData(1485, DI) = "50.3E+06"
            Case "Alloy 20", "Alloy - 20", "Carpenter 20"
                AllData(41, DI) = "Alloy 20"
                AllData(1482, DI) = "7999"
                AllData(1483, DI) = "0.193E+12"
                AllData(1484, DI) = "45.5E+06"
                AllData(1485, DI) = "76.5E+06"
            Case "Titanium", "Titanium Grade 2", "Titanium - Grade 2"
                AllData(41, DI) = "Titanium"
                AllData(1482, DI) = "4510"
                AllData(1483, DI) = "0.105E+12"
                AllData(1484, DI) = "21.719E+06"
                AllData(1485, DI) = "36.199E+06"
            Case "Duplex (SAF2205)"
                AllData(41, DI) = "Duplex (SAF2205)"
                AllData(1482, DI) = "8027"
                AllData(1483, DI) = 2.0E+11
                AllData(1484, DI) = 72.18E+6
                AllData(1485, DI) = 125.0E+6
                'Rp0.2 ≥ 440 Mpa | Rm ≥ 640 Mpa [SS-en-10272]
                'Yield strength = Rp0.2 = 0.2% offset proof stress
            Case "DUPLEX (1.4470)"
                AllData(41, DI) = "DUPLEX (1.4470)"
                AllData(1482, DI) = "8027"
                AllData(1483, DI) = 2.0E+11
                AllData(1484, DI) = 72.18E+6
                AllData(1485, DI) = 125.0E+6
            Case "Super Duplex (SAF2507)"  '05/02/2020
                AllData(41, DI) = "Super Duplex (SAF2507)"
                AllData(1482, DI) = "8027"
                AllData(1483, DI) = 2.0E+11
                AllData(1484, DI) = 80.83E+6
                AllData(1485, DI) = 140.0E+6
                'Rp0.2 ≥ 550 Mpa | Rm ≥ 800 Mpa [SS-en-10272]
                'Yield strength = Rp0.2 = 0.2% offset proof stress
            Case "SUPERDUPLEX (1.4469)"
                AllData(41, DI) = "SUPERDUPLEX (1.4469)"
                AllData(1482, DI) = "8027"
                AllData(1483, DI) = 2.0E+11
                AllData(1484, DI) = 80.83E+6
                AllData(1485, DI) = 140.0E+6

            Case Else
                ' Aliases handled only in ShaftMaterialAllowableTensileStressPa, such as Aluminum
                ' or Alloy - 625, land here.
                AllData(1108, DI) = False
                If AllData(41, DI).Trim = "" Then
                    AllData(41, DI) = "Stainless Steel"
                End If
                If AllData(1482, DI).Trim = "" Then
                    AllData(1482, DI) = "8027"
                End If
                If AllData(1483, DI).Trim = "" Then
                    AllData(1483, DI) = "0.197E+12"
                End If
                If AllData(1484, DI).Trim = "" Then
                    AllData(1484, DI) = "40.0E+06"
                End If
                If AllData(1485, DI).Trim = "" Then
                    AllData(1485, DI) = "66.2E+06"
                End If
        End Select
    End Sub

    Function DriveHasMagneticImpeller(ByVal DriveNr As Integer, ByVal DI As Integer) As Boolean
        ' Is there a magnetic impeller on this drive

        Dim F1 As Boolean = False
        For j = 0 To 7
            If ImpSet(j, DI) Then
                If ImpConnectedDrive(j, DI) = DriveNr Then
                    ' Uses IsMagneticImpeller, while the height routines in this module exclude
                    ' impellers by the exact ImpType string Magnetic.
                    If IsMagneticImpeller(j, DI) Then
                        ' 15/12/2017  "magnetic" replaced with isMagneticImpeller 
                        F1 = True
                    End If
                End If
            End If
        Next j

        Return F1

    End Function

    Function NrImpellersConnectedToDrive(ByVal DriveNr As Integer, ByVal DI As Integer) As Integer

        Dim Nr As Integer = 0

        For J = 0 To 7
            ' Sums ImpCount over set impellers on the drive with a positive diameter, so one entry
            ' can contribute several impellers.
            If ImpSet(J, DI) And ImpConnectedDrive(J, DI) = DriveNr And ImpD(J, DI) > 0 Then
                Nr = Nr + ImpCount(J, DI)
            End If
        Next J

        Return Nr

    End Function

    ''' <summary>
    ''' The first condition begins with True, so every call returns 1 and stress diameters are not
    ''' scaled by torque. The ratio branches below divide full-load torque by gassed or ungassed
    ''' shaft torque.
    ''' </summary>
    Function AutoShaftTorqueDriveAdjustment(ByVal DriveNr As Integer, ByVal DI As Integer,
                                            ByVal CalcAsGassed As Boolean) As Double
        'Used to reduce shaft diameter for same shaft loaded with less then maximum torque

        If True Or ShaftDesignAuto(DriveNr, DI) = False Then
            Return 1

        ElseIf AutoShaftUseDriveTorque(DriveNr, DI) = False Then
            Return 1

        ElseIf ShaftTorqueAt100PctLoadAD(DriveNr, DI) * ShaftTorqueAD(DriveNr, DI) <> 0 Then

            If GasDispersion(DI) And Not (GasFlowKgs(DI) * ShaftTorqueGassedAD(DriveNr, DI) = 0) _
                And CalcAsGassed Then

                Return ShaftTorqueAt100PctLoadAD(DriveNr, DI) _
                                                  / ShaftTorqueGassedAD(DriveNr, DI)
            Else
                Return ShaftTorqueAt100PctLoadAD(DriveNr, DI) _
                                                  / ShaftTorqueAD(DriveNr, DI)
            End If
        Else
            Return 1
        End If

    End Function

    ''' <summary>
    ''' For set drives whose design method contains Auto and which are vertical top-entering,
    ''' applies the steady-bearing recommendation; other drives keep their setting.
    ''' </summary>
    Sub SetSteadyBearingIfNeeded(ByVal DI As Integer)
        For Driven = 0 To 3
            If DriveSet(Driven, DI) Then
                If ShaftDesignMethod(Driven, DI).Contains("Auto") Then
                    If DriveStyle(Driven, DI) = "Top Entering" And DriveAngle(Driven, DI) = 0 Then
                        ShaftSteadyBearingSetNewValue(SteadyBearingRecommended(Driven, DI), Driven, DI)
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mass as cross-section × length × density. Round types use π/4·D²; square types use D²
    ''' without π/4. For example, a solid shaft of 0.05 × 2 m at 8027 gives about 31.5.
    ''' </summary>
    Function ShaftWeight(ByVal i As Integer, ByVal DI As Integer) As Double

        Select Case ShaftType(i, DI)
            Case "Solid"
                ShaftWeight = Math.PI / 4 * ShaftDiameter(i, DI) ^ 2 * ShaftLengthAD(i, DI) * WettedPartsDensity(DI)

            Case "Hollow"
                ShaftWeight = Math.PI / 4 * (ShaftDiameter(i, DI) ^ 2 - ShaftID(i, DI) ^ 2) _
                    * ShaftLengthAD(i, DI) * WettedPartsDensity(DI)

            ' Square Hollow subtracts ShaftID² from D² as a plain square area.
            Case "Square Hollow"
                ShaftWeight = (ShaftDiameter(i, DI) ^ 2 - ShaftID(i, DI) ^ 2) _
                    * ShaftLengthAD(i, DI) * WettedPartsDensity(DI)

            Case "Square Solid"
                ShaftWeight = ShaftDiameter(i, DI) ^ 2 * ShaftLengthAD(i, DI) _
                    * WettedPartsDensity(DI)
            Case Else
                ShaftWeight = Math.PI / 4 * ShaftDiameter(i, DI) ^ 2 * ShaftLengthAD(i, DI) * WettedPartsDensity(DI)

        End Select

    End Function

    ''' <summary>
    ''' The local flag is False, so the result is ShaftWeight alone and the additional-load weight
    ''' is not added.
    ''' </summary>
    Function ShaftWeightForShaftNcCalc(ByVal i As Integer, ByVal DI As Integer) As Double
        '17/5/2013
        Dim AddShaftWeightForAdditionalCalcLoad = False

        ShaftWeightForShaftNcCalc = ShaftWeight(i, DI)

        If AddShaftWeightForAdditionalCalcLoad = True And DetailedMechanicalDesign(DI) = True Then
            ShaftWeightForShaftNcCalc = ShaftWeightForShaftNcCalc + ShaftAdditionalWeightAD(i, DI)
        End If

    End Function

    ''' <summary>
    ''' With the local flag False, the condition fails for every drive. Each call therefore sets
    ''' both weights to 0 and blanks slots 1999+i, 2003+i and 2015+i.
    ''' </summary>
    Sub CalculateAllShaftWeights(ByVal DI As Integer)
        Dim AddShaftWeightForAdditionalCalcLoad = False
        Dim i As Integer
        For i = 0 To 3
            If DriveSet(i, DI) And AddShaftWeightForAdditionalCalcLoad = True _
                And DetailedMechanicalDesign(DI) = True Then

                ShaftWeightSetNewValue(ShaftWeight(i, DI), i, DI)
                ShaftTotalWeightSetNewValue(ShaftWeight(i, DI) + ShaftAdditionalWeightAD(i, DI), i, DI)
                'New 26/7/2018
                AllData(1999 + i, DI) = WeightOfAllImpellersOnShaft(i, DI)
                AllData(2003 + i, DI) = ShaftTotalWeightIncludingImpellers(i, DI)

                If WeightDriveAD(i, DI) > 0 Then
                    AllData(2015 + i, DI) = WeightDriveAD(i, DI) + AdditionalWeightDriveAD(i, DI) _
                    + ShaftTotalWeightIncludingImpellersAD(i, DI)
                Else
                    AllData(2015 + i, DI) = ""
                End If

            Else
                ShaftWeightSetNewValue(0, i, DI)
                ShaftTotalWeightSetNewValue(0, i, DI)

                AllData(1999 + i, DI) = ""
                AllData(2003 + i, DI) = ""
                AllData(2015 + i, DI) = ""

            End If

        Next
    End Sub

    ''' <summary>
    ''' Sets the off-bottom distance by entry style. The local flag is False, so DistSteadyBearing
    ''' stays 0 and mounting and nozzle heights are not included.
    ''' </summary>
    Sub CalculateShaftOffBottom(ByVal DriveNr As Integer, ByVal DI As Integer)
        'Find the off bottom distance for the drive shaft specified

        Dim AddDriveMountHeight = False

        Dim movingD As Double
        Dim movingt As Integer
        Dim DistSteadyBearing As Double = 0

        If AddDriveMountHeight = True And DetailedMechanicalDesign(DI) = True Then
            DistSteadyBearing = DriveMountingHeight(DriveNr, DI) + ShaftNozzleHeightAD(DriveNr, DI)
        End If

        Select Case DriveStyle(DriveNr, DI)
            Case "Top Entering"    'Found from bottom of the vessel
                ' With a manual length, a top-entering shaft's off-bottom is what the length
                ' leaves below the vessel top. For example, height 3 and length 2.4 give 0.6.
                If AutomaticShaftLengthAD(DriveNr, DI) = False Then
                    movingD = VesselHeight(DI) + DistSteadyBearing
                    movingD = movingD - ShaftLengthAD(DriveNr, DI)
                Else   'auto shaft length
                    If SteadyBearing(DriveNr, DI) = True Then
                        movingD = 0

                    Else
                        movingD = DriveImpYlowest(DriveNr, DI)
                    End If

                End If
                ShaftOffBottomSetNewValue(movingD, DriveNr, DI)

            ' For bottom-entering shafts the off-bottom is the height the shaft reaches from the
            ' bottom, equal to its length or to the highest impeller.
            Case "Bottom Entering"    'Found from top of vessel
                If AutomaticShaftLengthAD(DriveNr, DI) = False Then
                    movingD = ShaftLengthAD(DriveNr, DI) - DistSteadyBearing
                Else
                    If SteadyBearing(DriveNr, DI) = True Then
                        movingD = VesselHeight(DI)
                    Else
                        movingD = DriveImpYHighest(DriveNr, DI)
                    End If

                End If
                ShaftOffBottomSetNewValue(movingD, DriveNr, DI)

            Case "Horizontal Shaft"
                Dim VesselStyle = VesselStyleAD(DI)
                ' A Horizontal vessel puts the shaft at half of VesselT(0). Other vessels put it
                ' midway up the straight section between bottom and top heads.
                If VesselStyle = "Horizontal" Then
                    movingD = VesselT(0, DI) / 2
                Else
                    movingD = BottomDepth(DI) + 0.5 * (VesselHeight(DI) - BottomDepth(DI) - TopHeadDepth(DI))
                End If
                ShaftOffBottomSetNewValue(movingD, DriveNr, DI)

            Case Else 'Side Entering, length from impeller to steering motor

                movingD = 0
                ' Counts down from 7, so the last assignment comes from the lowest-numbered
                ' impeller on the drive: its first clearance plus half its diameter.
                For movingt = 7 To 0 Step -1
                    If ImpSet(movingt, DI) And ImpConnectedDrive(movingt, DI) = DriveNr Then
                        movingD = ImpFirstClearance(movingt, DI) + 0.5R * ImpD(movingt, DI)
                    End If
                Next movingt
                If movingD > 0 Then
                    ShaftOffBottomSetNewValue(movingD, DriveNr, DI)
                Else
                    ShaftOffBottomSetNewValue(0, DriveNr, DI)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Off-bottom is computed first because every automatic length below is derived from it. With a
    ''' manual length only the off-bottom is refreshed.
    ''' </summary>
    Sub CalculateShaftLengthAndOffBottomDistance(ByVal DriveNr As Integer, ByVal DI As Integer)
        'Added add drive mounting height 20/12/2012

        Dim AddDriveMountHeight = False
        CalculateShaftOffBottom(DriveNr, DI)

        If AutomaticShaftLengthAD(DriveNr, DI) = True Then
            Dim movingD As Double
            Dim DistSteadyBearing As Double = 0
            If AddDriveMountHeight = True _
                And DetailedMechanicalDesign(DI) = True Then
                DistSteadyBearing = DriveMountingHeight(DriveNr, DI) _
                                     + ShaftNozzleHeightAD(DriveNr, DI)
            End If

            Select Case DriveStyle(DriveNr, DI)
                Case "Top Entering"    'Found from bottom of the vessel
                    ' Top-entering length is the vessel height minus off-bottom, floored at 0. For
                    ' example, 3 − 0.6 gives 2.4.
                    movingD = VesselHeight(DI) + DistSteadyBearing
                    movingD = movingD - ShaftOffBottom(DriveNr, DI)
                    movingD = Math.Max(0, movingD)
                    ShaftLengthSetNewValue(movingD, DriveNr, DI)

                Case "Bottom Entering"    'Found from top of vessel
                    movingD = ShaftOffBottom(DriveNr, DI) + DistSteadyBearing
                    movingD = Math.Max(0, movingD)
                    ShaftLengthSetNewValue(movingD, DriveNr, DI)

                Case "Horizontal Shaft"
                    movingD = VesselBeam(DI)
                    ShaftLengthSetNewValue(movingD, DriveNr, DI)

                Case Else 'Side Entering, length from impeller to steering motor

                    ' Side-entering length runs from the wall to the impeller: half the beam minus
                    ' the absolute off-centre distance, plus half the tallest impeller height on
                    ' the drive.
                    movingD = 0.5R * VesselBeam(DI) - Math.Abs(DriveOffCenter(DriveNr, DI)) + DistSteadyBearing
                    movingD = movingD + 0.5R * HeightOfImpellerOnSideEnteringShaft(DriveNr, DI)

                    movingD = Math.Max(0, movingD)
                    ShaftLengthSetNewValue(movingD, DriveNr, DI)

            End Select
        End If


    End Sub

    ''' <summary>
    ''' Refreshes off-bottom and length for every set drive. DesignShaft calls it after all
    ''' diameters are final.
    ''' </summary>
    Sub CalcAllShaftLengthsAndOffBottomDistances(ByVal DI As Integer)

        For i = 0 To 3
            If DriveSet(i, DI) = True Then
                CalculateShaftLengthAndOffBottomDistance(i, DI)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns the round-shaft diameter X whose section measure π(X^4 − ID^4)/(32X) equals the
    ''' square measure (L^4 − ID^4)/(6L). For example, a solid 0.05 square gives about 0.0596.
    ''' Degenerate input returns L unchanged.
    ''' </summary>
    Function RoundShaftODtoMatchSquareShaftL(ByVal L As Double, ByVal ID As Double) As Double
        'Calculate shaft OD for a given wall thickness to match shaft length
        Dim A As Double
        Dim X As Double

        If L <= 0 Or L - ID <= 0 Then
            Return L
        End If

        A = (L ^ 4 - ID ^ 4) / (6 * L)
        ' (π/(32A))^(−1/3) equals (32A/π)^(1/3), which is the exact answer when ID is 0.
        X = (Math.PI / (32 * A)) ^ (-1 / 3)

        If ID > 0 Then
            For I = 1 To 10
                ' Fixed-point iteration on X^4 = 32A·X/π + ID^4, run ten times whenever a bore is
                ' present.
                X = (32 * A / Math.PI * X + ID ^ 4) ^ 0.25
            Next I
        End If

        Return X
    End Function

    ''' <summary>
    ''' Inverse of RoundShaftODtoMatchSquareShaftL. It solves (X^4 − ID^4)/(6X) = π(OD^4 −
    ''' ID^4)/(32·OD) for the square side, so 0.0596 round returns about 0.05.
    ''' </summary>
    Function SquareShaftLtoMatchRoundShaftOD(ByVal OD As Double, ByVal ID As Double) As Double
        'Calculate square shaft thickness for round edged square shaft to match OD

        Dim A As Double
        Dim X As Double

        If OD <= 0 Or OD - ID <= 0 Then
            Return OD
        End If

        A = Math.PI / 32 * ((OD) ^ 4 - (ID) ^ 4) / (OD)
        X = (6 * A) ^ (1 / 3)

        If ID > 0 Then
            For I = 1 To 10
                ' Ten fixed-point passes on X^4 = ID^4 + 6X·A, starting from the solid-shaft
                ' value.
                X = (ID ^ 4 + 6 * X * A) ^ 0.25
            Next I
        End If
        Return X
    End Function

    ''' <summary>
    ''' Square shafts are converted to an equivalent round diameter for the critical-speed models.
    ''' All other types read slot 410+20*DriveNr as stored, including hollow round shafts.
    ''' </summary>
    Function ShaftODtoUseInMechanicalCalc(ByVal DriveNr As Integer, ByVal DI As Integer) As Double
        'Find shaft OD to use for calc NC

        '19/8/2011
        Select Case ShaftType(DriveNr, DI)

            Case "Square Hollow"
                ShaftODtoUseInMechanicalCalc = RoundShaftODtoMatchSquareShaftL(ShaftDiameter(DriveNr, DI) _
                                                                               , ShaftID(DriveNr, DI))

            Case "Square Solid"
                ShaftODtoUseInMechanicalCalc = RoundShaftODtoMatchSquareShaftL(ShaftDiameter(DriveNr, DI) _
                                                                               , 0)

            Case Else
                '6/5/2014
                ShaftODtoUseInMechanicalCalc = ConvertDbl(AllData(410 + DriveNr * 20, DI))

        End Select
    End Function

    Sub CheckForHorizontalShaft(ByVal DI As Integer)
    End Sub

    ''' <summary>
    ''' True when any set drive is a horizontal shaft.
    ''' </summary>
    Function HasHorizontalShaft(ByVal DI As Integer) As Boolean
        Dim F1 As Boolean = False

        For Driven = 0 To 3
            If DriveSet(Driven, DI) And DriveStyle(Driven, DI) = "Horizontal Shaft" Then
                F1 = True
            End If
        Next

        Return F1

    End Function

    ''' <summary>
    ''' Overhung model for a side-entering shaft. The free length matches the side-entering length
    ''' used in CalculateShaftLengthAndOffBottomDistance. The load is the impeller weight plus a
    ''' quarter of the shaft weight over that length.
    ''' </summary>
    Function ShaftCriticalFrequencySideEntering(ByVal DriveNr As Integer, ByVal DI As Integer) As Double
        'Calculate the situation with shaft from the steering motor and into the tank mounted in tank wall

        '17/7/2014

        Dim SOB As Double = 0.5R * VesselBeam(DI) - Math.Abs(DriveOffCenter(DriveNr, DI)) + 0.5 * HeightOfImpellerOnSideEnteringShaft(DriveNr, DI)

        Dim Deq As Double = ShaftID(DriveNr, DI)
        Dim D As Double = ShaftDiameter(DriveNr, DI)

        ' Second moment of area of a hollow round section, with ShaftID as bore; a bore of 0 gives
        ' the solid value.
        Dim SI As Double = Math.PI / 64 * ((D ^ 4 - Deq ^ 4))
        Dim E As Double = WettedPartsElasticity(DI)
        Dim SWI As Double = WettedPartsDensity(DI) * SOB * (Math.PI / 4) * (D ^ 2 - Deq ^ 2)
        Dim SFd As Double = WeightOfAllImpellersOnShaft(DriveNr, DI) + 0.25 * SWI

        ' Any non-positive length, modulus, section or load returns 0, which
        ' CalcShaftCriticalSpeeds treats as no result.
        If SOB <= 0 Or E <= 0 Or SI <= 0 Or SFd <= 0 Then
            Return 0
        Else
            Return 0.275664 * (E * SI / (SFd * (SOB ^ 3))) ^ 0.5
        End If

    End Function

    ''' <summary>
    ''' Returns the tallest ImpHeight among set impellers on a side-entering drive, or 0 for any
    ''' other style or when none is attached.
    ''' </summary>
    Function HeightOfImpellerOnSideEnteringShaft(ByVal DriveNr As Integer, ByVal DI As Integer) As Double

        If Not DriveStyle(DriveNr, DI) = "Side Entering" Then
            Return 0
        Else
            Dim HeighestImp As Double = 0

            For Movingt = 0 To 7
                If ImpSet(Movingt, DI) AndAlso ImpConnectedDrive(Movingt, DI) = DriveNr Then
                    HeighestImp = Math.Max(HeighestImp, ImpHeight(Movingt, DI))
                End If
            Next
            Return HeighestImp
        End If


    End Function

End Module
