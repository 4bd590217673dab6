''' <summary>
''' Resizes an agitator design identified by DI. It picks standard motor sizes from required power,
''' respaces impellers up the vessel, and iteratively scales impeller diameters or drive speeds
''' until a drive's power usage meets its maximum-load target. The iterative routines depend on
''' CalcPowerDrawDetails and CalcTotalPowerDrawResults refreshing the per-impeller power that
''' DrivePowerUsage sums, and they finish with CalculateAll. Each standard-value lookup reads a
''' table whose element 0 holds the count of entries that follow.
''' </summary>
Module CalcToolsMenu

    ''' <summary>
    ''' Writes both flags to all four drive slots, whether or not each drive is set.
    ''' </summary>
    Public Sub SetAutoShaftAllDrives(DI As Integer, AutoSetting As Boolean, UseDriveTorque As Boolean)
        For DriveNr = 0 To 3
            SetDriveShaftDesignAuto(DriveNr, DI, AutoSetting)
            SetDriveAutoShaftUseDriveTorque(DriveNr, DI, UseDriveTorque)
        Next
    End Sub


    ''' <summary>
    ''' For each set drive, required power is turned into a percentage of the drive's maximum load,
    ''' and the first standard motor at least that large is chosen.
    ''' </summary>
    Public Sub SetMotorSizes(DI As Integer)
        For DriveNr = 0 To 3
            If DriveSet(DriveNr, DI) Then
                Dim PowerReqd As Double = DrivePowerUseKwAD(DriveNr, DI)
                Dim MaxLoad As Double = DriveMaxLoad(DriveNr, DI)
                ' A non-positive maximum load falls back to 80, so the division below never uses
                ' zero.
                If MaxLoad <= 0 Then MaxLoad = 80

                ' Example: 8 of power at a maximum load of 80 gives a DriveLoad of 10, so the
                ' first standard size of at least 10 is chosen.
                Dim DriveLoad As Double = 100 * PowerReqd / MaxLoad
                If DriveLoad > 0 Then
                    If MetricUnits Then
                        For i As Integer = 1 To StandardMotorKW(0)
                            ' The count test makes the last table entry the fallback when no
                            ' standard size is large enough.
                            If StandardMotorKW(i) >= DriveLoad Or i = CInt(StandardMotorKW(0)) Then
                                SetDrivekW(DriveNr, DI, StandardMotorKW(i))
                                Exit For
                            End If
                        Next
                    Else
                        ' Converts the load from kilowatts to horsepower before searching the HP
                        ' table.
                        DriveLoad *= 1.34102209
                        For i As Integer = 1 To StandardMotorHP(0)
                            If StandardMotorHP(i) >= DriveLoad Or i = CInt(StandardMotorHP(0)) Then
                                SetDriveHP(DriveNr, DI, StandardMotorHP(i))
                                Exit For
                            End If
                        Next
                    End If
                End If
            End If
        Next
    End Sub

    Public Sub RelocateImpellers(DI As Integer)
        Dim NrImpellersTotal As Integer
        Dim MaxLiquidLevel As Double
        Dim ImpellerSpacing As Double = 0
        Dim NextBottomClearance As Double
        Const FirstImp As Integer = 0
        Const LastImp As Integer = 7
        Dim ImpellerSequence(7, 1) As Double
        Dim ImpNr As Integer
        Dim MinLastClear As Double
        Dim MinLastClearImpNr As Integer
        Dim TempX As Double
        Dim i As Integer
        Dim Imp As Integer

        ' An undo copy is taken before any clearance is changed.
        UndoMakeCopy()
        CalcVolumesLevels.LimitLiquidLevel(DI)
        ArrangeImpellerClearances(DI)
        AllData(1629, DI) = False

        MaxLiquidLevel = LevelOperating(DI, True)

        NrImpellersTotal = TotalNrImpellers(DI)

        ' The starting clearance is the larger of the bottom depth and 20% of the smaller of
        ' effective diameter and straight-side height.
        NextBottomClearance = Math.Max(0.2 * Math.Min(VesselEffectiveDiameter(DI), StraightSideTotalHeight(DI)), BottomDepth(DI))
        ' MaxLiquidLevel is reused as the height available for spacing. Example: diameter 2,
        ' height 3, level 2.5, start 0.4 gives max(0.2, 2.5 − 0.4 − 0.5) = 1.6.
        MaxLiquidLevel = Math.Max(0.1 * Math.Min(VesselEffectiveDiameter(DI), StraightSideTotalHeight(DI)), MaxLiquidLevel - NextBottomClearance - 0.25 * Math.Min(VesselEffectiveDiameter(DI), StraightSideTotalHeight(DI)))

        If NrImpellersTotal > 1 Then
            ' With three impellers, 1.6 / 2 = 0.8, which is under the 0.95-diameter cap. With only
            ' one impeller the spacing stays 0.
            ImpellerSpacing = Math.Min(0.95 * VesselEffectiveDiameter(DI), MaxLiquidLevel / (NrImpellersTotal - 1))
        End If

        ' Builds sort keys. Active non-viscous impellers use their current first clearance, and
        ' all others get 1000 so they sort last.
        For ImpNr = FirstImp To LastImp
            ImpellerSequence(ImpNr, 0) = ImpNr
            If ImpSet(ImpNr, DI) And ImpCount(ImpNr, DI) > 0 And ImpellerStyleAD(ImpNr, DI) <> "Viscous" Then
                ImpellerSequence(ImpNr, 1) = ImpFirstClearance(ImpNr, DI)
                If ImpName(ImpNr, DI).Contains("Sweeper") Then
                    ' A sweeper resets the shared starting clearance to 2% of the diameter for
                    ' every impeller. Its tiny key, (ImpNr + 1) × 0.00001, puts sweepers first in
                    ' slot order.
                    NextBottomClearance = 0.02 * VesselEffectiveDiameter(DI)
                    ImpellerSequence(ImpNr, 1) = (ImpNr + 1) * 0.00001
                End If
            Else
                ImpellerSequence(ImpNr, 1) = 1000
            End If
        Next

        'Order the impellers by clearance:
        For ImpNr = FirstImp To LastImp - 1
            ' This is a selection sort on the key, swapping both columns. The strict comparison
            ' keeps the earliest of equal keys.
            MinLastClearImpNr = ImpNr
            MinLastClear = ImpellerSequence(ImpNr, 1)
            For Imp = ImpNr + 1 To LastImp
                If ImpellerSequence(Imp, 1) < MinLastClear Then
                    MinLastClear = ImpellerSequence(Imp, 1)
                    MinLastClearImpNr = Imp
                End If
            Next Imp

            If MinLastClearImpNr > ImpNr Then
                TempX = ImpellerSequence(ImpNr, 0)
                ImpellerSequence(ImpNr, 0) = ImpellerSequence(MinLastClearImpNr, 0)
                ImpellerSequence(MinLastClearImpNr, 0) = TempX
                TempX = ImpellerSequence(ImpNr, 1)
                ImpellerSequence(ImpNr, 1) = ImpellerSequence(MinLastClearImpNr, 1)
                ImpellerSequence(MinLastClearImpNr, 1) = TempX
            End If
        Next ImpNr

        For i = 0 To 7
            ImpNr = ImpellerSequence(i, 0)
            If ImpSet(ImpNr, DI) And ImpCount(ImpNr, DI) > 0 And ImpellerStyleAD(ImpNr, DI) <> "Viscous" Then
                ' A group of ImpCount impellers spans (count − 1) spacings, then one more spacing
                ' leads to the next group. Example: start 0.4, spacing 0.8, count 2 gives first
                ' 0.4, last 1.2 and next 2.0.
                SetImpellerFirstClearance(ImpNr, DI, NextBottomClearance)
                NextBottomClearance += ImpellerSpacing * (ImpCount(ImpNr, DI) - 1)
                SetImpellerLastClearance(ImpNr, DI, NextBottomClearance)
                NextBottomClearance += ImpellerSpacing
            End If
        Next

        ' Clearances are arranged again after the new values are set, and then everything is
        ' recalculated.
        ArrangeImpellerClearances(DI)
        CalculateAll(DI)
    End Sub

    Public Sub DiameterToLoadMotorAllDrives(DI As Integer)
        Dim DriveNr As Integer
        For DriveNr = 0 To 3
            ' Only drives that are set and draw power are resized.
            If DriveSet(DriveNr, DI) AndAlso DrivePowerUsage(DriveNr, DI) > 0 Then DiameterToLoadMotor(DriveNr, DI)
        Next
        CalculateAll(DI)
    End Sub

    ''' <summary>
    ''' Scales the diameters of impellers on one drive by the fifth root of target power over used
    ''' power, which follows the usual power-number relation in which power varies with diameter to
    ''' the fifth. It runs for up to 30 passes.
    ''' </summary>
    Public Sub DiameterToLoadMotor(DriveNr As Integer, DI As Integer)

        Dim MaxDiameter As Double
        Dim PowerUsePerc As Double
        Dim PowerReqd As Double
        Dim NewDiameter As Double
        Dim IterationNr As Integer
        Dim TargetPowerUsePerc As Integer
        Dim BladeWidthAutoExists As Boolean
        Dim BladeWidthAuto(7) As Double
        Dim ImpNr As Integer
        Dim OriginalDiameter As Double = ImpD(0, DsgnActive)
        Dim OriginalBladeWidth As Double = ImpBladeWidth(0, DsgnActive)

        AllData(1629, DI) = False
        ' Impellers whose blade width is not fixed remember their width ratio so that the width
        ' can follow the new diameter. This runs before the exit checks below.
        For ImpNr = 0 To 7
            BladeWidthAuto(ImpNr) = 0
            If ImpSet(ImpNr, DI) AndAlso (Not ImpBladeWidthFixed(ImpInfoIndex(ImpNr, DI)) And ImpBWR(ImpNr, DI) > 0) Then
                BladeWidthAuto(ImpNr) = ImpBWR(ImpNr, DI)
                BladeWidthAutoExists = True
                ImpBladeWidthDflt(ImpNr, DI)
            End If
        Next

        If DrivePowerUsage(DriveNr, DI) <= 0 Or Not DriveSet(DriveNr, DI) Then Exit Sub
        ' Despite its name, MaxDiameter holds the target power, the rating times maximum load
        ' percent. Example: 10 kW at 80 gives 8.
        MaxDiameter = DriveKW(DriveNr, DI) * DriveMaxLoad(DriveNr, DI) / 100
        PowerUsePerc = DrivePowerUsage(DriveNr, DI)
        ' The target is kept in tenths of a percent, so 80 becomes 800. It is compared with
        ' CInt(1000 × usage / kW), so 8 used of 10 kW also gives 800 and ends the loop.
        TargetPowerUsePerc = CInt(DriveMaxLoad(DriveNr, DI) * 10)
        ' A zero rating or maximum load would give a zero scale factor.
        If MaxDiameter <= 0 Or TargetPowerUsePerc <= 0 Then Exit Sub

        For IterationNr = 1 To 30
            ' Example: a target of 8 with a usage of 4 gives a factor of 2^(1/5), about 1.149.
            Dim ExpFactor = Math.Pow(MaxDiameter / PowerUsePerc, 1 / 5)
            For ImpNr = 0 To 7
                If ImpSet(ImpNr, DI) And ImpConnectedDrive(ImpNr, DI) = DriveNr Then
                    Dim MaxImpellerDiameter As Double
                    ' Diameter caps as a share of effective diameter are 25% for viscous augers,
                    ' 99.99% for other viscous styles and 70% for everything else.
                    If ImpellerStyleAD(ImpNr, DI) = "Viscous" Then
                        If ImpType(ImpNr, DI).Contains("Auger") Then
                            MaxImpellerDiameter = 0.25 * VesselEffectiveDiameter(DI)
                        Else
                            MaxImpellerDiameter = 0.9999 * VesselEffectiveDiameter(DI)
                        End If
                    Else
                        MaxImpellerDiameter = 0.7 * VesselEffectiveDiameter(DI)
                    End If
                    ' PowerReqd holds the new diameter here, not a power.
                    PowerReqd = Math.Min(ImpD(ImpNr, DI) * ExpFactor, MaxImpellerDiameter)
                    SetImpellerDiameter(ImpNr, DI, PowerReqd)
                    ' The blade width keeps its stored ratio to the new diameter.
                    If BladeWidthAuto(ImpNr) > 0 Then SetImpellerBladeWidth(ImpNr, DI, BladeWidthAuto(ImpNr) * PowerReqd)
                End If
            Next
            If GasDispersion(DI) Then UpdateInternalComponentsList(DI)
            CalcPowerDrawDetails(DI)
            CalcTotalPowerDrawResults(DI)
            PowerUsePerc = DrivePowerUsage(DriveNr, DI)
            If CInt(1000 * PowerUsePerc / DriveKW(DriveNr, DI)) = TargetPowerUsePerc Then Exit For
        Next

        CalculateAll(DI)
    End Sub

    ''' <summary>
    ''' Sums the per-impeller power of impellers attached to the drive, using gassed power when gas
    ''' dispersion is on. It returns 0 when no impeller is attached.
    ''' </summary>
    Public Function DrivePowerUsage(DriveNr As Integer, DI As Integer) As Double
        Dim PowerRequiredByDrive As Double = 0
        For ImpNr = 0 To 7
            If ImpSet(ImpNr, DI) And ImpConnectedDrive(ImpNr, DI) = DriveNr Then
                If GasDispersion(DI) Then
                    PowerRequiredByDrive += PDrawTotalPg(ImpNr, DI)
                Else
                    PowerRequiredByDrive += PDrawTotalP(ImpNr, DI)
                End If
            End If
        Next
        DrivePowerUsage = PowerRequiredByDrive
    End Function

    Public Sub SpeedToLoadMotorAllDrives(DI As Integer)
        For DriveNr = 0 To 3
            ' SpeedToLoadMotor exits on its own for unset drives, so no check is needed here.
            SpeedToLoadMotor(DriveNr, DI)
        Next
    End Sub

    ''' <summary>
    ''' After load matching, each drive's speed is rounded down to a standard value: in rev/s when
    ''' metric and the RPM toggle is off, otherwise in RPM. AllData(403 + 20n) holds RPM and
    ''' AllData(404 + 20n) holds rev/s, and the other is always re-derived.
    ''' </summary>
    Public Sub StandardSpeedToLoadMotorAllDrives(DI As Integer)

        For DriveNr = 0 To 3
            SpeedToLoadMotor(DriveNr, DI)
            If MetricUnits And Not AppMain.TsSpeedDLinRPM.Checked Then
                AllData(404 + DriveNr * 20, DI) = LowerStandardRPS(ConvertDbl(AllData(404 + DriveNr * 20, DI)))
                AllData(403 + DriveNr * 20, DI) = ConvertDbl(AllData(404 + DriveNr * 20, DI)) * 60
            Else
                AllData(403 + DriveNr * 20, DI) = LowerStandardRPM(ConvertDbl(AllData(403 + DriveNr * 20, DI)))
                AllData(404 + DriveNr * 20, DI) = ConvertDbl(AllData(403 + DriveNr * 20, DI)) / 60
            End If
            CalculateAll(DI)
        Next

    End Sub

    Public Sub SpeedToLoadMotor(DriveNr As Integer, DI As Integer)
        Dim MaxRotSpeed As Double
        Dim PowerUsePerc As Double
        Dim PowerReqd As Double
        Dim RotSpeed As Double
        Dim IterationNr As Integer
        Dim TargetPowerUsePerc As Integer

        LimitLiquidLevel(DI)

        MaxRotSpeed = DriveKW(DriveNr, DI) * DriveMaxLoad(DriveNr, DI) / 100
        PowerUsePerc = DrivePowerUsage(DriveNr, DI)
        ' Speed is floored at 0.01 rev/s so that the multiplicative update cannot stall at zero.
        RotSpeed = Math.Max(0.01, DriveRPS(DriveNr, DI))
        TargetPowerUsePerc = CInt(DriveMaxLoad(DriveNr, DI) * 10)

        If DrivePowerUsage(DriveNr, DI) <= 0 Or Not DriveSet(DriveNr, DI) Or MaxRotSpeed <= 0 Or PowerUsePerc <= 0 Or TargetPowerUsePerc <= 0 Then Exit Sub

        For IterationNr = 1 To 50
            ' Power varies with speed cubed, so the cube-root step is averaged with the current
            ' speed to damp it. Example: speed 2, target 8, usage 1 gives 0.5 × 2 + 0.5 × 2 × 2 =
            ' 3.
            PowerReqd = 0.5 * RotSpeed + 0.5 * RotSpeed * (MaxRotSpeed / PowerUsePerc) ^ (1 / 3)
            AllData(404 + DriveNr * 20, DI) = PowerReqd
            AllData(403 + DriveNr * 20, DI) = PowerReqd * 60

            RotSpeed = PowerReqd
            If GasDispersion(DI) Then UpdateInternalComponentsList(DI)
            CalcPowerDrawDetails(DI)
            CalcTotalPowerDrawResults(DI)
            PowerUsePerc = DrivePowerUsage(DriveNr, DI)

            ' Uses the same tenth-percent match as DiameterToLoadMotor. It also stops if usage
            ' drops to zero.
            If CInt(1000 * PowerUsePerc / DriveKW(DriveNr, DI)) = TargetPowerUsePerc Or PowerUsePerc <= 0 Then Exit For
        Next

        CalculateAll(DI)
        If DriveSet(DriveNr, DI) Then
            ' Speed is clamped to 0.001–60 rev/s and RPM is re-derived, so a recalculation
            ' follows.
            AllData(404 + DriveNr * 20, DI) = Math.Min(60, Math.Max(0.001, ConvertDbl(AllData(404 + DriveNr * 20, DI))))
            AllData(403 + DriveNr * 20, DI) = 60 * ConvertDbl(AllData(404 + DriveNr * 20, DI))
        End If

        CalculateAll(DI)
    End Sub

    ''' <summary>
    ''' Returns the first standard speed strictly above the input, so an exact standard value moves
    ''' up one step. Above the table the input is returned unchanged.
    ''' </summary>
    Function FirstStandardRPM(NonStdRPM As Double) As Double

        For i As Integer = 1 To StandardSpeedsRPM(0)
            If NonStdRPM < StandardSpeedsRPM(i) Then
                Return StandardSpeedsRPM(i)
            End If
        Next i

        Return NonStdRPM
    End Function

    ''' <summary>
    ''' Returns the entry before the first larger one. Example with table 50, 100, 150: 120 gives
    ''' 100, 30 gives 50 and 200 stays 200.
    ''' </summary>
    Function LowerStandardRPM(NonStdRPM As Double) As Double

        For i As Integer = 2 To StandardSpeedsRPM(0)
            If NonStdRPM < StandardSpeedsRPM(i) Then
                Return StandardSpeedsRPM(i - 1)
            End If
        Next i

        Return NonStdRPM
    End Function

    ''' <summary>
    ''' Same rule as FirstStandardRPM, applied to the rev/s table.
    ''' </summary>
    Function FirstStandardRPS(NonStdRPS As Double) As Double

        For i As Integer = 1 To StandardSpeedsRPS(0)
            If NonStdRPS < StandardSpeedsRPS(i) Then
                Return StandardSpeedsRPS(i)
            End If
        Next i

        Return NonStdRPS
    End Function

    ''' <summary>
    ''' Same rule as LowerStandardRPM, applied to the rev/s table.
    ''' </summary>
    Function LowerStandardRPS(NonStdRPS As Double) As Double

        For i As Integer = 2 To StandardSpeedsRPS(0)
            If NonStdRPS < StandardSpeedsRPS(i) Then
                Return StandardSpeedsRPS(i - 1)
            End If
        Next i

        Return NonStdRPS
    End Function

    ''' <summary>
    ''' Returns the first standard kW rating strictly above the input, or the input when it exceeds
    ''' the table.
    ''' </summary>
    Function FirstStandardKW(NonStdKW As Double) As Double

        For i As Integer = 1 To StandardMotorKW(0)
            If NonStdKW < StandardMotorKW(i) Then
                Return StandardMotorKW(i)
            End If
        Next i

        Return NonStdKW
    End Function

    ''' <summary>
    ''' Returns the first standard HP rating strictly above the input, or the input when it exceeds
    ''' the table.
    ''' </summary>
    Function FirstStandardHP(NonStdHP As Double) As Double

        For i As Integer = 1 To StandardMotorHP(0)
            If NonStdHP < StandardMotorHP(i) Then
                Return StandardMotorHP(i)
            End If
        Next i

        Return NonStdHP
    End Function


End Module
