Module CalcWarningMessages
    Public Sub SetWarningMessages(ByVal DI As Integer)
        Dim ShowSte As Boolean = False
        Dim UnbaffledBafflesAllowed As Boolean = True
        Dim A, B, C, D, E As Integer
        Dim BadCondition As Boolean
        Dim MotorOverloaded As Boolean
        Dim HorMaxDist, HorTempDist As Double
        Dim OverLapping As Boolean
        Dim TestString As Object

        Dim SideEnteringVariousDepths As Boolean = False
        Dim PumperImpellerFound As Boolean = False
        Dim AllCustom As Boolean = False
        'first set all warning messages to blank
        For A = 0 To 100
            ' This also blanks slot 0, which the pass flag below overwrites.
            Warningmessages(A) = ""
        Next
        'then set all report warning messages to blank
        For A = 1310 To 1314
            ' These five report slots are the ones SetReportProgramMessages fills from messages 1
            ' to 5.
            AllData(A, DI) = ""
        Next
        AllData(1086, DI) = "" 'set alert blank

        ' Slot 0 is a pass flag, not a message. It starts True, and any check that should hide the
        ' check mark sets it False. Messages fill slots 1 upward through B, so slot 0 is never
        ' shown or reported.
        Warningmessages(0) = True 'set to true, set to false when message is set
        B = 1 'warning number
        FatalCalcError = False 'set to true if fatal calc error

        'check if there are any non submerged impellers:
        If ImpCountSubmergedTotal(DI) <= 0 Then
            Warningmessages(0) = False 'true when there is no warning
            Warningmessages(B) = "No submerged impellers."
            B = B + 1
            FatalCalcError = True 'calculation not possible if there are no submerged impellers
            SetSelectedResultsToZeroFromWarnings(DI) 'set selected calculation results to zero
        End If

        'check for liquid densities
        If Density(0, DI) < 70 Or Density(0, DI) > 14000 Then
            Warningmessages(B) = "Invalid liquid density."
            B = B + 1
            FatalCalcError = True 'calculation not possible if liquid density is invalid
            SetSelectedResultsToZeroFromWarnings(DI) 'set selected calculation results to zero
        End If
        If TotalPowerDraw(DI) <= 0 Then
            Warningmessages(B) = "Invalid system. Unable to calculate power draw."
            B = B + 1
            FatalCalcError = True 'calculation not possible if power draw is invalid
            SetSelectedResultsToZeroFromWarnings(DI) 'set selected calculation results to zero
        End If
        'yield stress check
        If ViscosityModel(0, DI) = "Yield Stress" And CavernVolumePct(DI) < 100 And Not HasHorizontalShaft(DI) Then
            Warningmessages(0) = False
            Warningmessages(B) = "Yield stress fluid. Cavern size < 100%"
            B = B + 1
            If LiquidName(0, DI).Contains("Paper Pulp (") Then
                Warningmessages(B) = "Paper pulp: test to verify yield stress recommended."
                B = B + 1
            End If
            FatalCalcError = True
        End If

        'cavern drawing check
        If ViscosityModel(0, DI) = "Yield Stress" And YieldStress(0, DI) <> 0 AndAlso (ConvertDbl(AllData(2050, DI)) <= 0 And CavernVolumePct(DI) > 0 And CavernVolumePct(DI) <= 98) Then
            Warningmessages(0) = False
            Warningmessages(B) = "Can not draw cavern for this geometry."
            B = B + 1
            FatalCalcError = True
        End If
        'impeller D/T checks
        BadCondition = False
        For A = 0 To 7
            If ImpSet(A, DI) And ImpShortNameAD(A, DI) <> "" Then
                ' Either the lowest or highest D/T reaching 1 is fatal.
                If ImpDTlowest(A, DI) >= 1 Or ImpDTHighest(A, DI) >= 1 Then BadCondition = True 'impeller D/T ratio too large
                If HeatTransfer(DI) And HeatInternals(DI) Then 'in case of heat transfer
                    ' With internal heat transfer coils, the impeller must be smaller than the
                    ' inner loop diameter.
                    If ImpD(A, DI) >= HeatIDInnerLoop(DI) Then BadCondition = True 'check impeller to inner loop D/T ratio
                End If
                ' The 0.8 D/T limit applies here only when baffles are auto-designed, present and
                ' set.
                If ImpD(A, DI) > 0.8 * VesselEffectiveDiameter(DI) AndAlso BaffleDesignAuto(DI) AndAlso BaffleCount(0, DI) > 0 _
            AndAlso BaffleSet(0, DI) Then 'impeller to tank diameter is too large and baffles are used
                    BadCondition = True
                End If
            End If
        Next
        'check default impeller D/T
        If ImpellerIsStillDefault(DI) Then
            ' An impeller still at its default settings is limited to a D/T of 0.8 unless its
            ' style is viscous.
            If ImpDT(0, DI) > 0.8 And ImpellerStyleAD(0, DI) <> "Viscous" Then
                BadCondition = True
            End If
        End If
        If BadCondition Then
            Warningmessages(0) = False
            Warningmessages(B) = "Impeller D/T too large."
            B = B + 1
            FatalCalcError = True 'bad D/T ratio does not allow calc
        End If
        'impeller to drive offcenter check
        BadCondition = False
        For A = 0 To 7
            If ImpSet(A, DI) And ImpShortNameAD(A, DI) <> "" Then
                If DriveStyle(ImpConnectedDrive(A, DI), DI) <> "Side Entering" And VesselStyle(DI) <> "Cylindrical - Horizontal" _
           AndAlso ImpD(A, DI) >= VesselEffectiveDiameter(DI) - 2 * Math.Abs(DriveOffCenter(ImpConnectedDrive(A, DI), DI)) Then
                    BadCondition = True 'impeller too far off center
                End If
            End If
        Next
        If BadCondition Then
            Warningmessages(0) = False
            Warningmessages(B) = "Impeller too far off-center."
            B = B + 1
            FatalCalcError = True 'impeller too far off center does not allow for calc
        End If
        'drive to offcenter check
        BadCondition = False
        For A = 0 To 3
            If DriveSet(A, DI) Then 'drive is set
                If DriveStyle(A, DI) = "Side Entering" Then 'side entering drive
                    ' A side entering drive may be offset by at most half the vessel beam.
                    If Math.Abs(DriveOffCenter(A, DI)) > 0.5 * VesselBeam(DI) Then
                        BadCondition = True 'drive too far off center (side entering drive)
                    End If
                End If
            End If
        Next
        If BadCondition Then
            Warningmessages(0) = False
            Warningmessages(B) = "Drive too far off-center."
            B = B + 1
            FatalCalcError = True 'drive too far off center (side entering drive) does not allow calc
        End If
        'impeller to bottom check
        BadCondition = False
        For A = 0 To 7
            If ImpSet(A, DI) And ImpShortNameAD(A, DI) <> "" Then
                'magnetic impeller detected:
                If IsMagneticImpeller(A, DI) Then
                    ' Magnetic impellers must sit strictly above the minimum clearance. Regular
                    ' impellers below may sit exactly at it.
                    If ImpLowestClearance(A, DI) <= MinImpC(A, DI) _
                    Or ImpFirstClearance(A, DI) <= MinImpC(A, DI) Then
                        BadCondition = True
                    End If
                Else 'regular impeller
                    If ImpLowestClearance(A, DI) < MinImpC(A, DI) _
                    Or ImpFirstClearance(A, DI) < MinImpC(A, DI) Then
                        BadCondition = True
                    End If
                End If
            End If
        Next
        If BadCondition Then
            Warningmessages(0) = False
            Warningmessages(B) = "Impellers too close to bottom."
            B = B + 1
            FatalCalcError = True 'impeller too close to bottom does not allow calc
        End If

        'impeller overlapping for main design only
        If DI = DsgnActive And OverLapping Then
            HorMaxDist = -100 'set maximum distance between impellers at start of calc at minimum
            BadCondition = False
            SideEnteringVariousDepths = False
            For A = 0 To 3
                If DriveSet(A, DI) Then 'drive is set
                    If DriveStyle(A, DI) = "Side Entering" Then 'side entering drive
                        SideEnteringVariousDepths = True
                    End If
                End If
            Next
            If Not SideEnteringVariousDepths Then
                For D = 0 To IntCompEntries
                    If (HorMaxDist > IntCompList(5, D) And IntCompList(0, D) = 1) Then
                        BadCondition = True 'impeller overlapping
                        Exit For 'stop search
                    ElseIf IntCompList(0, D) = 1 Then
                        HorMaxDist = IntCompList(5, D) + IntCompList(4, D)
                    End If
                Next
                If BadCondition Then
                    Warningmessages(B) = "Impellers overlapping."
                    B = B + 1
                    FatalCalcError = True 'overlapping impellers do not allow calc
                End If
            End If
        End If
        'side entering drive and multiple impellers
        SideEnteringVariousDepths = False
        For A = 0 To 3
            ' C is reset per drive, so impellers are never summed across drives.
            C = 0
            If DriveSet(A, DI) Then 'drive is set
                If DriveStyle(A, DI) = "Side Entering" Then 'side entering drive
                    For D = 0 To 7
                        ' ImpCount is summed, so a single set holding two impellers also breaks
                        ' the one impeller per side entering drive rule.
                        If ImpSet(D, DI) And ImpConnectedDrive(D, DI) = A Then C = C + ImpCount(D, DI)
                    Next
                End If
            End If
            If C > 1 Then SideEnteringVariousDepths = True
        Next
        If SideEnteringVariousDepths Then
            Warningmessages(B) = "Side entering drives can have only one impeller per drive."
            B = B + 1
            FatalCalcError = True 'side entering drive and multiple impellers
        End If

        'shaft id check
        BadCondition = False
        For A = 0 To 3
            If DriveSet(A, DI) Then 'drive is set
                If ShaftType(A, DI).Contains("Hollow") Then 'hollow shaft selected
                    If ShaftID(A, DI) >= ShaftDiameter(A, DI) Then 'shaft ID larger than shaft diameter
                        BadCondition = True
                    End If
                End If
            End If
        Next
        If BadCondition = True Then
            Warningmessages(0) = False
            Warningmessages(B) = "Shaft ID should be smaller than Shaft OD."
            B = B + 1
            FatalCalcError = True 'shaft ID larger than shaft diameter
        End If
        'drive rpm check
        For A = 0 To 3
            If DriveSet(A, DI) Then
                If DriveRPM(A, DI) > 10000 Then
                    Warningmessages(0) = False
                    ' Drives are shown numbered from 1, while the arrays index them from 0.
                    Warningmessages(B) = "Drive " & A + 1 & " RPM is too high."
                    B = B + 1
                    FatalCalcError = True 'rotation RPM is too high
                End If
            End If
        Next

        'pumper impellers in system without stage dividers warning
        PumperImpellerFound = False
        ' The pumper check also runs for batch systems that have stage dividers.
        If Not StageDividers(DI) Or Batch(DI) Then
            For A = 0 To 7
                If ImpSet(A, DI) Then
                    If ImpPower(A, DI) > 0 Then
                        If ImpShortNameAD(A, DI) = "PUMPC" Or ImpShortNameAD(A, DI) = "PUMPS" Then
                            PumperImpellerFound = True
                        End If
                    End If
                End If
            Next
            If PumperImpellerFound Then
                Warningmessages(B) = "Pumper impellers not suitable for this system. Stage dividers and a continuous flow rate > 0 required."
                B = B + 1
                Warningmessages(0) = False
                FatalCalcError = True
            End If
        End If

        'operating temperature check -40 t/m 2000
        If OperatingTemperature(DI) > 2000 Then
            Warningmessages(B) = "Operating temperature is too high."
            B = B + 1
            Warningmessages(0) = False
            FatalCalcError = True
        End If
        If OperatingTemperature(DI) < -40 Then
            Warningmessages(B) = "Operating temperature is too low."
            B = B + 1
            Warningmessages(0) = False
            FatalCalcError = True
        End If
        'operating pressure check
        If OperatingPressure(DI) > 101325000 Then
            ' 101325000 is 1000 × 101325.
            Warningmessages(B) = "Operating pressure is too high."
            B = B + 1
            Warningmessages(0) = False
            FatalCalcError = True
        End If
        'liquid density check: its message is already set at the top
        If Density(0, DI) < 70 Or Density(0, DI) > 14000 Then
            Warningmessages(0) = False
            FatalCalcError = True
        End If
        'secondary liquid density check
        If SecondaryLiquid(DI) And Density(1, DI) <> 0 AndAlso (Density(1, DI) < 70 Or Density(1, DI) > 14000) Then
            Warningmessages(B) = "Invalid secondary liquid density."
            B = B + 1
            Warningmessages(0) = False
            FatalCalcError = True
        End If
        'solidsweight check
        If SolidSuspension(DI) Then
            'solids density
            If SolidDensity(DI) < 0 Or SolidDensity(DI) > 22000 Then
                ' Zero solids density passes this range check.
                Warningmessages(B) = "Invalid solids density."
                B = B + 1
                Warningmessages(0) = False
                FatalCalcError = True
            End If
        End If
        'horizontal shaft vessel compatability check
        If DriveStyle(0, DI) = "Horizontal Shaft" _
        AndAlso VesselStyle(DI) <> "Cylindrical - Horizontal" AndAlso VesselStyle(DI) <> "Rectangular" Then
            ' No FatalCalcError is set here, so this message does not trigger the early exit. Only
            ' drive 0 is checked.
            Warningmessages(B) = "Horizontal shafts not for use with this vessel style."
            B = B + 1
            Warningmessages(0) = False
        End If
        'exit warning messages if a fatal error was detected
        If FatalCalcError Then
            ' From here on, B is still counted so the message lands in the next free slot, but the
            ' report is filled now because the final SetReportProgramMessages call below is never
            ' reached.
            Warningmessages(B) = "Calculated results may not be valid."
            B = B + 1
            AllData(1086, DI) = "✘"
            SetReportProgramMessages(DI) 'set report alerts
            ' Everything after this point reads calculated results such as loads, Reynolds numbers
            ' and stresses. A fatal configuration error skips all of it, so a failed run lists
            ' only the configuration problems.
            Exit Sub 'exit warning messages
        End If
        'impeller diameter violation check:
        For A = 0 To 7 'set
            If ImpSet(A, DI) Then 'impeller is set
                If ImpellerTypeAD(A, DI) <> "" Then
                    ' Exit For reports only the first impeller with zero diameter.
                    If ImpD(A, DI) <= 0 Then
                        Warningmessages(B) = "Impeller " & A + 1 & " diameter is zero."
                        B = B + 1
                        Warningmessages(0) = False
                        Exit For 'impeller diameter violation detected => exit loop
                    End If
                End If
            End If
        Next
        'if system has no horizontal shaft the impeller bottom clearance distance can not be zero
        If Not HasHorizontalShaft(DI) Then
            For A = 0 To 7
                If ImpSet(A, DI) Then
                    If ImpellerTypeAD(A, DI) <> "" Then
                        ' Impellers with zero diameter are skipped here, since they were already
                        ' reported by the check above.
                        If ImpD(A, DI) > 0 Then
                            If ImpFirstClearance(A, DI) <= 0 Then
                                ' Magnetic impellers may have zero bottom clearance, and they
                                ' alone are exempt.
                                If ImpellerStyleAD(A, DI) <> "Magnetic" Then
                                    Warningmessages(B) = "Impeller " & A + 1 & " bottom clearance is zero."
                                    B = B + 1
                                    Warningmessages(0) = False
                                    Exit For
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        End If
        'calculations with rotational speeds that are too close to each other warning message
        If ShowSte AndAlso BladePassFrequency AndAlso (DetailedMechanicalDesign(DI) OrElse AdditionalTechnicalData(DI)) _
        AndAlso Not ThreeLevelVessel(DI) AndAlso Not HorizontalVessel(DI) Then
            For A = 0 To 7
                If ImpSet(A, DI) Then 'impeller is set
                    HorMaxDist = ConvertDbl(AllData(2071 + A, DI))
                    HorTempDist = ConvertDbl(AllData(2079 + A, DI))
                    If HorMaxDist <> 0 And HorTempDist < 0.5 Then
                        If AllData(2079 + A, DI) <> "" Then
                            If HorMaxDist > 0.8 And HorMaxDist < 1.2 Then
                                Warningmessages(B) = "Impeller set " & A + 1 & " blade passing frequency close to shaft critical speed."
                                B = B + 1
                                Warningmessages(0) = False
                                Exit For
                            End If
                        End If
                    End If
                End If
            Next
        End If
        'total number of baffles
        TestString = 0
        ' TestString is an Object, so += uses late binding. It ends up holding the total baffle
        ' count over all set baffle groups, which the helical and anchor checks read.
        For A = 0 To 3
            If BaffleSet(A, DI) Then
                TestString += BaffleCount(A, DI)
            End If
        Next
        'helical ribbon warning
        For A = 0 To 7
            If ImpSet(A, DI) And ArrayImpInfoCalls.ImpName(A, DI).Contains("Helic") Then
                If ImpPower(A, DI) > 0 Then
                    If ImpRey(A, DI) > 200 Then
                        Warningmessages(B) = "Helical ribbon impellers not recommended for Re > 200."
                        B = B + 1
                        Warningmessages(0) = False
                    End If
                    If TestString > 0 Then
                        Warningmessages(B) = "Helical ribbon impellers not for use with baffles."
                        B = B + 1
                        Warningmessages(0) = False
                    End If
                End If
            End If
        Next
        'anchor impeller warning
        For A = 0 To 7
            If ImpSet(A, DI) Then
                ' Names that also contain "Helic" get only the helical ribbon warnings above, not
                ' the anchor ones.
                If ArrayImpInfoCalls.ImpName(A, DI).Contains("Anchor") AndAlso Not ArrayImpInfoCalls.ImpName(A, DI).Contains("Helic") Then
                    If ImpPower(A, DI) > 0 Then
                        If ImpRey(A, DI) > 200 Then
                            Warningmessages(B) = "Anchor impellers not recommended for Re > 200."
                            B = B + 1
                            Warningmessages(0) = False
                        End If
                        If ImpRey(A, DI) < 20 Then
                            Warningmessages(B) = "Anchor impellers not recommended for Re < 20."
                            B = B + 1
                            Warningmessages(0) = False
                        End If
                        If TestString > 0 Then
                            Warningmessages(B) = "Anchor impellers not for use with baffles."
                            B = B + 1
                            Warningmessages(0) = False
                        End If
                    End If
                End If
            End If
        Next

        'all impellers could be submerged warning message:
        If ImpCountSubmergedTotal(DI) < TotalImpellerCount(DI) Then
            Warningmessages(B) = "Not all impellers are submerged."
            B = B + 1
            Warningmessages(0) = False
        End If

        'phase disperion warning message
        If GasDispersionInUnbaffledVesselCase(DI) AndAlso UnbaffledBafflesAllowed AndAlso EffectiveBafflesAD(DI) <= 0 Then
            ' This branch takes priority over the multiphase baffle checks, so only one of the two
            ' baffle messages is given.
            Warningmessages(B) = "Gas dispersion in unbaffled vessel is not recommended. Calculation results may not be accurate."
            B = B + 1
            Warningmessages(0) = False
        ElseIf (GasDispersion(DI) OrElse SolidSuspension(DI)) AndAlso VesselStyle(DI) = "Cylindrical" _
        AndAlso FlowMainImpReynolds(DI) > 100 Then
            ' The effective baffle value sets two tiers. Below 0.6 more baffles are required. From
            ' 0.6 up to 1.2 baffling is called insufficient. This branch is reached only when the
            ' unbaffled gas dispersion case above did not apply, and only for cylindrical vessels
            ' with a Reynolds number above 100.
            HorTempDist = EffectiveBafflesAD(DI)
            If HorTempDist < 0.6 Then
                Warningmessages(B) = "Additional baffles required for multiphase applications."
                B = B + 1
                Warningmessages(0) = False
            ElseIf HorTempDist < 1.2 Then
                ' Solids lighter than the liquid, with a positive fraction, are exempt from the
                ' second tier only, not from the first.
                If SolidSuspension(DI) And SolidsWfrac(DI) > 0 And SolidDensity(DI) < Density(0, DI) Then
                    'no action
                Else
                    Warningmessages(B) = "Insufficient baffles: at least two regular baffles are recommended for multiphase applications."
                    B = B + 1
                    Warningmessages(0) = False
                End If
            End If
        End If

        'overloaded drive warning message
        MotorOverloaded = False
        For A = 0 To 3
            If DriveSet(A, DI) Then 'drive is set
                If GasDispersion(DI) Then 'gasdispersion calculations taken into account
                    ' This is the gassed power as a percentage of rated kW, compared against the
                    ' allowed load with a 0.1% margin. With a max load of 100, the limit is 100.1.
                    ' If DriveKW is zero, Double division gives Infinity for positive power, which
                    ' flags an overload, and NaN for zero power, which does not.
                    If 100 * PDrawDriveTotalPg(A, DI) / DriveKW(A, DI) > 1.001 * DriveMaxLoad(A, DI) Then
                        MotorOverloaded = True 'motor is too highly loaded
                    End If
                Else 'no gas dispersion calculations taken into account
                    If DriveLoad(A, DI) > 1.001 * DriveMaxLoad(A, DI) Then
                        MotorOverloaded = True 'motor is too highly loaded
                    End If
                End If
            End If
        Next
        ' The product is treated as a percentage and compared against 100 with a 0.01 margin.
        ' AllData(555) is one of the slots zeroed by SetSelectedResultsToZeroFromWarnings.
        If PgPuTotal(DI) * ConvertDbl(AllData(555, DI)) > 100.01 Then
            MotorOverloaded = True 'motor is too highly loaded
        End If
        'show motor overload warning message
        If MotorOverloaded Then
            Warningmessages(0) = False
            Warningmessages(B) = "Motor overload(s)."
            B = B + 1
        End If
        'check if the stress limits are exceeded

        If DetailedMechanicalDesign(DI) Then
            MotorOverloaded = False
            For A = 0 To 3
                If DriveSet(A, DI) Then 'drive is set
                    ' Per-drive stress values sit in two blocks of four slots, indexed by drive. A
                    ' value of 101 or more counts as exceeding, which leaves a one point margin
                    ' above 100.
                    If ConvertDbl(AllData(1512 + A, DI)) >= 101 Then
                        MotorOverloaded = True 'shaft stress check
                    End If
                    If ConvertDbl(AllData(1516 + A, DI)) >= 101 Then
                        MotorOverloaded = True 'shaft stress check
                    End If
                End If
            Next
            If MotorOverloaded Then
                Warningmessages(0) = False
                Warningmessages(B) = "Shaft stresses > allowable stresses."
                B = B + 1
            Else
                'check if drive 100% loaded no shaft failure
                For A = 0 To 3
                    ' This is checked only when no current stress is exceeded, so at most one of
                    ' the two shaft stress messages is shown.
                    If DriveSet(A, DI) Then 'drive is set
                        If ConvertDbl(AllData(1528 + A, DI)) >= 101 Then
                            MotorOverloaded = True 'shaft stress check
                        End If
                        If ConvertDbl(AllData(1532 + A, DI)) >= 101 Then
                            MotorOverloaded = True 'shaft stress check
                        End If
                    End If
                Next
                If MotorOverloaded Then
                    Warningmessages(0) = False
                    Warningmessages(B) = "Shaft stresses > allowable stresses if drive is 100% loaded."
                    B = B + 1
                End If
            End If
        End If
        'check if critical speed is close to operating speed
        If DetailedMechanicalDesign(DI) Then
            MotorOverloaded = False
            For A = 0 To 3
                ' AllData(1504 + A) is compared as a percentage, so the window is symmetric around
                ' 100. With a cut-off of 0.9, values between 90 and 110 exclusive are flagged.
                ' Drives with no connected impellers are skipped.
                If DriveSet(A, DI) AndAlso NrImpellersConnectedToDrive(A, DI) > 0 AndAlso ConvertDbl(AllData(1504 + A, DI)) > CriticalSpeedWarningCutOff * 100 AndAlso ConvertDbl(AllData(1504 + A, DI)) < (2 - CriticalSpeedWarningCutOff) * 100 Then
                    MotorOverloaded = True
                End If
            Next
            'show critical speed warning message
            If MotorOverloaded Then
                Warningmessages(0) = False
                ' The cut-off of 0.9 gives "within 10%". CInt rounds, so a cut-off like 0.875
                ' shows 12% or 13% depending on banker's rounding.
                Warningmessages(B) = "Drive speed within " & CInt(100 * (1 - CriticalSpeedWarningCutOff)) & "% of critical speed."
                B = B + 1
            End If
            'check if critical speed is higher than drive operating speed
            MotorOverloaded = False
            For A = 0 To 3
                ' This is independent of the window check above. A value between 100 and the upper
                ' window bound produces both critical speed messages.
                If DriveSet(A, DI) AndAlso NrImpellersConnectedToDrive(A, DI) > 0 AndAlso ConvertDbl(AllData(1504 + A, DI)) > 100 Then
                    MotorOverloaded = True
                End If
            Next
            If MotorOverloaded Then
                Warningmessages(0) = False
                Warningmessages(B) = "Drive speed > critical speed."
                B = B + 1
            End If
        End If

        'gas flooding check
        If GasDispersion(DI) AndAlso GasFlowRate(DI) > 0 AndAlso ImpellersSuitableForGasDispersion(DI) AndAlso Not AllSpargersAboveImpellers(DI) AndAlso AllData(614, DI) = "Flooded (0/4)" Then
            ' The flooded state is detected by an exact string match on AllData(614).
            Warningmessages(0) = False
            Warningmessages(B) = "The system is flooded."
            B = B + 1
        End If

        'check solids weight fraction
        If SolidSuspension(DI) AndAlso ImpellersSuitableForSuspension(DI) Then
            If SolidWeight(DI) <= 0 Then
                Warningmessages(B) = "Solids mass fraction is zero."
                B = B + 1
                Warningmessages(0) = False
            End If
            If ParticleD(DI) <= 0 Then
                Warningmessages(B) = "Solids particle diameter is zero."
                B = B + 1
                Warningmessages(0) = False
            End If
        End If
        'check solids Njs in case of solid suspension and when a solid weight loading has been entered
        If SolidSuspension(DI) AndAlso SolidWeight(DI) > 0 AndAlso ParticleD(DI) > 0 AndAlso ImpellersSuitableForSuspension(DI) Then
            ' Solids count as floating when they are lighter than the liquid or their settling
            ' velocity is negative. The same rule picks surface or bottom advice below.
            If (SolidDensity(DI) < Density(0, DI)) Or ParticleFreeSV(DI) < 0 Then
                Warningmessages(B) = "Floating solids Nⱼₛ calculation is available in FenviNo but not in FenviNo Student."
                B = B + 1
            End If
            If SuspNNjs(DI) <= 0 Then
                If ParticleFreeSV(DI) = 0 Then
                    Warningmessages(B) = "Particle settling velocity is zero. "
                    B = B + 1
                Else
                    Warningmessages(B) = "Solids Nⱼₛ calculation not available for this configuration."
                    B = B + 1
                End If
            End If

            'alertdegree check
            If ConvertBool(AllData(1062, DI)) Then
                Warningmessages(0) = False
                If (SolidDensity(DI) < Density(0, DI)) Or ParticleFreeSV(DI) < 0 Then
                    Warningmessages(B) = "Move impeller closer to surface to prevent secondary flow loop formation and improve suspension performance."
                Else
                    Warningmessages(B) = "Move impeller closer to bottom to prevent secondary flow loop formation and improve suspension performance."
                End If

                B = B + 1
            End If

            ' Zero or negative N/Nⱼₛ means no result and is reported above, so only values from 0
            ' up to 0.8 exclusive are flagged here.
            If SuspNNjs(DI) < 0.8 AndAlso SuspNNjs(DI) > 0 Then
                Warningmessages(0) = False
                Warningmessages(B) = "Operating at N/Nⱼₛ < 0.8 is not recommended."
                B = B + 1
                If SolidsMTRcalcPossible(DI) Then
                    Warningmessages(0) = False
                    Warningmessages(B) = "Dissolving time prediction may not be accurate."
                    B = B + 1
                End If
            End If
        End If
        'liquid level cannot be higher than the cylindrical part of the vessel in standard calcs without vortex and gas/multiphase flow message
        If Not HorizontalVessel(DI) AndAlso LevelOperating(DI) > 1.01 * (BottomDepth(DI) + StraightSideTotalHeight(DI)) _
        AndAlso Not AllowFillingOfTopHeadAD(DI) Then
            Warningmessages(0) = False
            Warningmessages(B) = "Liquid level is too high."
            B = B + 1
        End If
        'vortex calculation!
        If VortexCalcOkAD(DI) AndAlso VortexDepthAD(DI) > 0 _
        AndAlso LevelOperating(DI) + VortexDepthAD(DI) / 5 > 1.001 * (BottomDepth(DI) + StraightSideTotalHeight(DI)) Then
            Warningmessages(0) = False
            Warningmessages(B) = "Surface vortex may cause vessel to overflow."
            B = B + 1
        End If
        'gas flow rate cannot be zero warning message
        If GasDispersion(DI) AndAlso ImpellersSuitableForGasDispersion(DI) AndAlso GasFlowKgs(DI) <= 0 Then
            Warningmessages(0) = False
            Warningmessages(B) = "Gas flow rate is zero."
            B = B + 1
        End If
        'gas holdup flooding overloading conditions:
        If GasDispersion(DI) AndAlso ImpellersSuitableForGasDispersion(DI) AndAlso GasFlowKgs(DI) > 0 Then
            ' The level is scaled by the larger of the two holdups. A level of 2.0 with a holdup
            ' of 0.1 gives 2.2, compared against the vessel height with a 0.1% margin.
            If (1 + Math.Max(GasDispHoldupWaterStandardCond(DI), GasDispHoldupProcessFluidCond(DI))) * LevelOperating(DI) _
            > 1.001 * (BottomDepth(DI) + StraightSideTotalHeight(DI)) Then
                Warningmessages(0) = False
                Warningmessages(B) = "Gas holdup may cause vessel to overflow."
                B = B + 1
            End If
            'spargers below impellers
            If AllSpargersAboveImpellers(DI) Then
                Warningmessages(B) = "At least one sparger that is lower than an impeller is required."
                B = B + 1
                Warningmessages(0) = False
            End If
            'check for gassed down pumping impellers on drives that are not side entering
            For A = 0 To IntCompEntries - 1
                ' Column 1 of IntCompList is used as the impeller index. One hit is enough, so the
                ' loop stops after the first message.
                If IsImpeller(A) AndAlso ConvertDbl(IntCompList(8, A)) > 0 _
                AndAlso ImpPumpDir(IntCompList(1, A), DI) = "Down" _
                AndAlso DriveStyle(ImpConnectedDrive(IntCompList(1, A), DI), DI) <> "Side Entering" Then
                    Warningmessages(B) = "Gassed down pumping impellers may cause mechanical vibrations."
                    B = B + 1
                    Warningmessages(0) = False
                    Exit For
                End If
            Next
            'end checking
            If HorizontalVessel(DI) Then
                Warningmessages(0) = False
                Warningmessages(B) = "Gas dispersion calculations not available for this vessel."
                B = B + 1
            End If
        End If
        If GasDispersion(DI) AndAlso Not ImpellersSuitableForGasDispersion(DI) AndAlso GasFlowKgs(DI) > 0 Then
            Warningmessages(0) = False
            Warningmessages(B) = "Gas dispersion calculations not available for this impeller system."
            B = B + 1
        End If
        'solid suspension not available with current impeller/vesselgeometry combination
        If SolidSuspension(DI) AndAlso Not ImpellersSuitableForSuspension(DI) Then
            Warningmessages(0) = False
            Warningmessages(B) = "Solid suspension calculations not available for this impeller system."
            B = B + 1
        End If
        'gas flow rate suffuceint
        If OTRcalcPossible(DI) AndAlso Not SufficientO2InflowForOTRatC0(DI) AndAlso HenryC(DI) > 0 Then
            Warningmessages(B) = "Oxygen content of gas flow is less than target OTR."
            B = B + 1
            Warningmessages(0) = False
        End If
        'check particle D
        If SolidSuspension(DI) AndAlso (ParticleD(DI) < 0 OrElse ParticleD(DI) > 0.05 * VesselEffectiveDiameter(DI)) Then
            Warningmessages(B) = "Invalid particle diameter."
            B = B + 1
            Warningmessages(0) = False
        End If


        ' This cannot duplicate the paper pulp message from the yield stress block, because that
        ' block sets FatalCalcError and the routine exits before reaching here.
        If LiquidName(0, DI).Contains("Paper Pulp (") Then
            Warningmessages(B) = "Paper pulp: test to verify yield stress recommended."
            B = B + 1
            Warningmessages(0) = False
        End If
        'no impellers connected to active drives
        BadCondition = False
        For A = 0 To 3
            If DriveSet(A, DI) AndAlso NrImpellersConnectedToDrive(A, DI) <= 0 Then
                BadCondition = True
            End If
        Next
        If BadCondition Then
            Warningmessages(B) = "Not all active drives have impellers."
            B = B + 1
            Warningmessages(0) = False
        End If
        'drive not set even though there are impellers connected to it
        BadCondition = False
        For A = 0 To 3
            If (Not DriveSet(A, DI)) AndAlso NrImpellersConnectedToDrive(A, DI) > 0 Then
                BadCondition = True
            End If
        Next
        If BadCondition Then
            Warningmessages(B) = "Not all impellers are connected to an active drive."
            B = B + 1
            Warningmessages(0) = False
        End If
        'check magnetic impeller that is shared with other impellers on same driveshaft
        BadCondition = False
        ' C counts matching impeller sets while E adds up ImpCount. A drive carrying only one
        ' magnetic set whose ImpCount is above one therefore also flags.
        For A = 0 To 3
            If DriveSet(A, DI) Then
                C = 0 'magnetic impellers connected to drive
                E = 0 'all impellers connected to drive
                For D = 0 To 7
                    If ImpSet(D, DI) AndAlso ImpConnectedDrive(D, DI) = A Then 'impeller is set and connected to the drive
                        E = E + ImpCount(D, DI)
                        If IsMagneticImpeller(D, DI) Then
                            C = C + 1
                            ' This is a side effect of a warning check. It runs for every drive
                            ' with a magnetic impeller whether or not the warning fires, and
                            ' calling this routine changes shaft data.
                            ShaftSteadyBearingSetNewValue(False, A, DI) 'impeller connected to drive is a magnetic impeller
                        End If
                    End If
                Next
                'more impellers than magnetic impeller set and at least one magenciimpeller set
                If E > C And C > 0 Then BadCondition = True
            End If
        Next
        If BadCondition Then
            Warningmessages(B) = "Connect magnetic impeller to its own drive."
            B = B + 1
            Warningmessages(0) = False
        End If
        'scrapers can only be used in cylindrical vessels
        BadCondition = False
        If VesselStyle(DI) <> "Cylindrical" Then
            For A = 0 To 7
                If ImpSet(A, DI) Then
                    ' Scraper names are matched after ToUpper. The sweeper names below are matched
                    ' with exact case.
                    Select Case ImpShortNameAD(A, DI).ToUpper
                        Case "ANCSCR", "HLCLSCR", "HLCLANCSCR", "ANCTBSCR"
                            BadCondition = True
                    End Select
                End If
            Next
        End If
        If BadCondition Then
            Warningmessages(B) = "Scrapers can only be used in cylindrical vessels."
            B = B + 1
            Warningmessages(0) = False
        End If
        'viscous impeller only used in cylindrical vessels
        BadCondition = False
        ' This covers rectangular vessels and any style whose name contains "horizontal" in any
        ' case.
        If VesselStyle(DI) = "Rectangular" Or VesselStyle(DI).ToUpper.Contains("HORIZONTAL") Then
            For A = 0 To 7
                If ImpSet(A, DI) Then
                    If ImpellerStyleAD(A, DI) = "Viscous" Then
                        BadCondition = True
                    End If
                End If
            Next
        End If
        If BadCondition Then
            Warningmessages(B) = "Viscous impellers typically only used in cylindrical vessels."
            B = B + 1
            Warningmessages(0) = False
        End If

        'sweeper impeller flat bottom only
        BadCondition = False
        If BottomStyle(DI).ToUpper.Contains("ANGLED") Or VesselStyle(DI).ToUpper.Contains("HORIZONTAL") Then
            For A = 0 To 7
                If ImpSet(A, DI) Then 'impeller is set
                    Select Case ImpShortNameAD(A, DI) 'check shortname for sweeper impellers
                        Case "SWPC", "SWPP", "SWPS", "PPS390", "PP390"
                            BadCondition = True
                    End Select
                End If
            Next
        End If
        If BadCondition Then
            Warningmessages(B) = "Sweeper impeller can not match bottom shape."
            B = B + 1
            Warningmessages(0) = False
        End If
        'sweeper impeller centered
        BadCondition = False
        For A = 0 To 7
            If ImpSet(A, DI) Then 'impeller is set
                Select Case ImpShortNameAD(A, DI) 'check shortname for sweeper impellers
                    Case "SWPC", "SWPP", "SWPS", "PPS390", "PP390"
                        ' A sweeper must be on a drive with zero offset, zero angle and not side
                        ' entering. Any one of these is enough to flag.
                        If Math.Abs(DriveOffCenter(ImpConnectedDrive(A, DI), DI)) > 0 Then
                            BadCondition = True
                        End If
                        If Math.Abs(DriveAngle(ImpConnectedDrive(A, DI), DI)) > 0 Then
                            BadCondition = True
                        End If
                        If DriveStyle(ImpConnectedDrive(A, DI), DI).ToUpper.Contains("SIDE") Then
                            BadCondition = True
                        End If

                End Select
            End If
        Next
        If BadCondition Then
            Warningmessages(B) = "Sweeper impeller needs to be on a centered, vertical shaft. For other configurations, use PBT or SBT instead."
            B = B + 1
            Warningmessages(0) = False
        End If

        'check rotor-stator impeller that is shared with other impellers on same driveshaft
        BadCondition = False
        For A = 0 To 3
            If DriveSet(A, DI) Then
                C = 0 'rotor-stator impellers connected to drive
                E = 0 'all impellers connected to drive
                For D = 0 To 7
                    If ImpSet(D, DI) AndAlso ImpConnectedDrive(D, DI) = A Then 'impeller is set and connected to the drive
                        E = E + ImpCount(D, DI)
                        Select Case ImpellerStyleAD(D, DI) 'check style for rotor-stator impellers
                            Case "Rotor-Stator", "Rotor Stator", "Colloid Mill"
                                C = C + 1
                                ' This is the same side effect as for magnetic impellers. It runs
                                ' whenever a rotor-stator style is found on the drive.
                                ShaftSteadyBearingSetNewValue(False, A, DI) 'impeller connected to drive is a rotor-stator impeller
                        End Select
                    End If
                Next
                'more impellers than rotor-stator impellers and at least one rotor-stator impeller
                If E > C And C > 0 Then BadCondition = True
            End If
        Next
        If BadCondition Then
            Warningmessages(B) = "Connect rotor-stator to its own drive."
            B = B + 1
            Warningmessages(0) = False
        End If

        'any custom adjustments
        AllCustom = True
        If SolidSuspension(DI) And CustomAdjustNjsEnabled(DI) And SuspNjsungas(DI) > 0 Then
            AllCustom = False 'custom adjustments are used
        ElseIf SecondaryLiquid(DI) And CustomAdjustDropDiameterEnabled(DI) And DropSize(DI) > 0 Then
            AllCustom = False
        ElseIf HeatTransfer(DI) And CustomAdjustFilmHTCenabled(DI) Then
            AllCustom = False
        ElseIf HeatTransfer(DI) And CustomAdjustHTrateEnabled(DI) Then
            AllCustom = False
        ElseIf CustomAdjustPowerNrEnabled(DI) Then
            AllCustom = False
        ElseIf CustomAdjustPumpingNrEnabled(DI) Then
            AllCustom = False
        End If

        'display warning message if custom adjustments are used
        If Not AllCustom Then
            ' This is informational only. Slot 0 is not cleared, so the check mark can still be
            ' shown.
            Warningmessages(B) = "Custom adjustments to results are used."
            B = B + 1
        End If

        'user specified Pg/Pu values warning
        AllCustom = True
        If GasDispersion(DI) And CustomAdjustmentsRequired(DI) Then
            For A = 0 To 7
                If ImpSet(A, DI) Then
                    If PgPuUserSpecified(A, DI) Then
                        AllCustom = False
                    End If
                End If
            Next
        End If
        If Not AllCustom Then
            Warningmessages(B) = "User specified Pg/Pu values are used."
            B = B + 1
        End If

        ' The alert is a check mark only when no check cleared slot 0. Some messages, such as the
        ' custom adjustment and Nⱼₛ availability notes, add text without clearing it, so they can
        ' appear next to a check mark.
        If CBool(Warningmessages(0)) Then
            AllData(1086, DI) = "✔"
        Else
            AllData(1086, DI) = ""
        End If
        ' Three-level and horizontal vessels always get a blank alert, even after a pass.
        If ThreeLevelVessel(DI) Then AllData(1086, DI) = "" 'dont show this alert for 3 level vessels
        If HorizontalVessel(DI) Then AllData(1086, DI) = "" 'dont show this alert for horizontal vessels
        'set report warning messages
        SetReportProgramMessages(DI)
    End Sub

    Public Sub SetReportProgramMessages(ByVal DI As Integer)
        Dim A As Integer
        For A = 1 To 5 'up to 5 alert messages
            ' Only slots 1 to 5 reach the report, so the order of the checks decides which
            ' warnings survive. Moving a check earlier can push another one out of the report. The
            ' subscripted Nⱼₛ is flattened to plain "Njs" for the report text.
            AllData(1309 + A, DI) = (Warningmessages(A)).Replace("Nⱼₛ", "Njs")
        Next
    End Sub

    ''' <summary>
    ''' This is idempotent, so calling it from several fatal checks in one run is harmless.
    ''' </summary>
    Public Sub SetSelectedResultsToZeroFromWarnings(ByVal DI As Integer)
        'Zet de volgende waarden op nul bij afgekeurde RT.
        AllData(550, DI) = "0"
        AllData(551, DI) = "0"
        AllData(552, DI) = "0"
        AllData(553, DI) = "0"
        AllData(554, DI) = "0"
        AllData(555, DI) = "0"
        AllData(566, DI) = "0"
        AllData(575, DI) = "0"
        AllData(635, DI) = "0"
        AllData(648, DI) = "0"
    End Sub

    Public Sub SetAndDisplayWarningMessages(ByVal DI As Integer)
        SetWarningMessages(DI)
        AppMain.TbResultMessages.Text = ""
        ' Slot 0 holds the pass flag, so listing starts at 1. Every non-blank slot is shown, not
        ' just the five that reach the report.
        For A As Integer = 1 To 100
            If Warningmessages(A) <> "" Then
                AppMain.TbResultMessages.Text &= "▪ " & Warningmessages(A) & vbCrLf
            End If
        Next
    End Sub

End Module
