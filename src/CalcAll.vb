''' <summary>
''' Runs the whole calculation pass for one DI column of the shared string table AllData, and holds
''' the impeller, baffle, droplet and turbulence formulas that pass uses. CalculateAll calls the
''' steps in a fixed order, and most steps read back AllData fields that earlier steps wrote, so
''' that order carries the data dependencies. UpdateInternalComponentsList rebuilds the shared
''' numeric table IntCompList, with one entry per impeller, sparger and stage divider, sorted by
''' clearance from the bottom. CalcImpellerWeights, ImpHighestSet and the other list readers depend
''' on that table being current. The power number comes from ImpPo, which multiplies the factors
''' from ImpPoTurb, F_Geometry_Po, F_Re_Po and F_Baffle_Po, and ImpPower, ImpTorque, ImpNq and
''' ImpFlowRate are built on top of it.
''' </summary>
Public Module CalcAll

    ''' <summary>
    ''' Field indices for the first dimension of IntCompList. The second dimension is the entry
    ''' slot, so IntCompList(icC, k) is the clearance of entry k. icType is 1 for an impeller, 2 for
    ''' a sparger, 3 for a stage divider and 0 for an empty slot.
    ''' </summary>
    Public Const icType As Integer = 0
    Public Const icSet As Integer = 1
    ''' <summary>
    ''' icItem is the 1-based position of an entry within its set, and icSet is the set index it
    ''' came from.
    ''' </summary>
    Public Const icItem As Integer = 2
    Public Const icD As Integer = 3
    Public Const icH As Integer = 4
    ''' <summary>
    ''' icC is the distance from the vessel bottom and is the sort key. For impellers, spargers and
    ''' dividers it is spaced evenly between the set's first and last clearance.
    ''' </summary>
    Public Const icC As Integer = 5
    ''' <summary>
    ''' icP receives the absolute pressure at the entry's clearance: the operating pressure plus the
    ''' liquid head above that point.
    ''' </summary>
    Public Const icP As Integer = 6
    ''' <summary>
    ''' Gas mass flow in kg/s released by one sparger entry, which is its share of the total gas
    ''' flow.
    ''' </summary>
    Public Const icKgsSparger As Integer = 7
    ''' <summary>
    ''' Running total of the sparger gas below an impeller, so each impeller is credited with all
    ''' gas released beneath it.
    ''' </summary>
    Public Const icKgsImpeller As Integer = 8
    Public Const icM3sImpeller As Integer = 9
    ''' <summary>
    ''' icFlg is the gas flow number Q/(N·D³), computed from icM3sImpeller.
    ''' </summary>
    Public Const icFlg As Integer = 10
    Public Const icPgPu As Integer = 11
    ''' <summary>
    ''' Set to -1 when gas is flowing and the entry directly below the impeller is a sparger, and to
    ''' 0 otherwise.
    ''' </summary>
    Public Const icDirectlyGassed As Integer = 12
    ''' <summary>
    ''' Regime codes: 0 means no gas or zero speed, 1 flooded, 2 loaded, 3 dispersing. The highest
    ''' code set through ImpRegime drives the overall label.
    ''' </summary>
    Public Const icGasFlowRegime As Integer = 13
    ''' <summary>
    ''' Filled by CalcImpellerWeights after the sort. The sort does not move this field, so it must
    ''' be written after sorting.
    ''' </summary>
    Public Const icImpWeight As Integer = 14
    ''' <summary>
    ''' icCavernD and icCavernH are not written in this module. icCavernH only sets the upper end of
    ''' the field range cleared at the start of UpdateInternalComponentsList.
    ''' </summary>
    Public Const icCavernD As Integer = 15
    Public Const icCavernH As Integer = 16

    ''' <summary>
    ''' Recomputes every result for DI by calling the steps in dependency order. Most steps write
    ''' AllData(index, DI) strings or IntCompList rows that later steps read back, so moving a call
    ''' can leave a step working on values from the previous pass.
    ''' </summary>
    Public Sub CalculateAll(DI As Integer)

        ' The on-screen button captions are only touched when DI is the design currently shown.
        If DI = DsgnActive Then
            AppMainCODE.AppMain.TgResize.Text = "Resize"
            AppMainCODE.AppMain.TGrefresh.Text = "Refresh"
        End If
        AllDataToForms.InputValuesAreBeingSetProgrammatically = False
        ' FatalCalcError starts each pass as False. Any step may set it, and the blocks near the
        ' end then blank the combined results.
        AppMainCODE.FatalCalcError = False
        ' Volume and level come first because pressure, submergence, baffle effectiveness and the
        ' component list all compare positions against LevelOperating.
        CalcVolumesLevels.UpdateOperatingVolumeAndLevel(DI)
        AllDataSetValues.SetAllImpShortNamesAD(DI)
        CalcAverageAndBottomPressure(DI)
        SetRsDfltTurbulentPoValues(DI)
        ' Impeller inputs are checked and magnetic impellers aligned before the baffles and
        ' spargers around them are designed.
        CodeTabImpellers.CheckImpellerInputs(DI)
        CalcReplaceImpellers.AlignMagneticImpellersWithBottom(DI)
        CalcShaftSize.CheckForHorizontalShaft(DI)
        CodeTabBaffles.DesignBaffles(DI)
        CodeTabBaffles.SetDefaultSizeForGlassLinedBafflesIfNeeded(DI)
        CalcGasDispersion.ResetAutoSparger(DI)
        ' First effective-baffle value. It must exist before the component list and the
        ' power-number factors, even though coils and spargers sized later add to it.
        UpdateEffectiveBafflesValue(DI)
        ' IntCompList is rebuilt here, so CalcImpellerWeights, ImpHighestSet and the other list
        ' readers further down see this pass's positions and gas regimes.
        UpdateInternalComponentsList(DI)
        CalcSolidsSuspension.CalcSlurryViscosity(DI)
        ' Submerged counts are stored before the power totals, because those weight each set's
        ' power by its submerged impeller count.
        CalcAllImpCountSubmerged(DI)
        CalcShaftSize.CalcAllShaftLengthsAndOffBottomDistances(DI)
        ' -1 is passed for the first sparger design, before any gas results exist. The gas branch
        ' below calls it again with the main gassed impeller.
        CalcGasDispersion.DesignSparger(DI, -1)
        CalcHeatTransferRates.CalcAreasInternalCoils(DI)
        CalcHeatTransferRates.CalcAreasVessel(DI)
        ' Called again because EffectiveBaffles adds internal-coil area and dip-tube spargers, and
        ' those are only sized by the steps just above.
        UpdateEffectiveBafflesValue(DI)
        ' The flow-regime, power and torque steps that follow read the per-set report blocks
        ' written by this step and by UpdateInternalComponentsList.
        CalcDimensionlessNumbers(DI)
        CalcFlowRegimeResults(DI)
        CalcPowerDrawDetails(DI)
        CalcTotalPowerDrawResults(DI)
        CalcShaftForces.CalcDriveShaftTorque(DI)
        CalcShaftForces.CalcThrust(DI)
        CodeTabBlending.CalcBulkShearAndViscosity(DI)
        CalcViscousCavernSizes.CalcCavernVolumePct(DI)
        CodeTabBlending.CalcBlendTime(DI)
        CalcDropletDispersion(DI)
        CalcImpellerWeights(DI)
        CalcShaftSize.DesignShaft(DI)
        CalcTurbulenceResults(DI)
        CodeTabProcess.CalcTimeScales(DI)
        ' Hydraulic forces are only computed for detailed mechanical design.
        ' CalcImpellerBladeThickness, right after, reads the dimensionless force and leaves its
        ' fields blank when detailed design is off.
        If AllDataFunctionCalls.DetailedMechanicalDesign(DI) Then
            CalcShaftForces.CalcDimensionlessHydraulicForce(DI)
            CalcShaftForces.CalcHydraulicForce(DI)
        End If
        CalcImpellerBladeThickness(DI)
        CalcShaftSize.CalculateAllShaftWeights(DI)
        CalcMScale2025Method.CalcMscaleDetails2025(DI)
        CalcMScale2025Method.CalcAxialFlowRateAndVelocity(DI)
        CalcSurfaceVortexDepth.CalcVortexDepth(DI)
        CalcImpellerBladePassageFrequencies(DI)
        CalcHeatTransferRates.CalcHeatTransfer(DI)
        CalcHeatTransferRates.CalcHeatTransferTime(DI)
        ' Suspension results are either computed or cleared, so nothing from a previous pass
        ' survives. suspTrue is kept for the combined result further down.
        Dim suspTrue As Boolean = CalcSolidsSuspension.SuspensionCalcOK(DI)
        If suspTrue Then
            CalcSolidsSuspension.CalcSolidsSuspensionResults(DI)
            CalcSolidsMassTransfer.CalcSolidsMTR(DI)
        Else
            CalcSolidsSuspension.ClearSuspensionResults(DI)
        End If
        Dim gasTrue As Boolean = CalcGasDispersion.GasDispersionCalcOK(DI)
        If gasTrue Then
            AllData(138, DI) = AllData(65, DI)
            CalcGasDispersion.CalcGasDispersionResults(DI)
            ' Second sparger design, now targeted at the main gassed impeller found by the gas
            ' results.
            CalcGasDispersion.DesignSparger(DI, CalcGasDispersion.GasMainImpeller(DI))
            CalcGasDispersion.CalcGasCompressionPower(DI)
        Else
            CalcGasDispersion.ClearGasDispersionResults(DI)
        End If
        ' Runs after the gas branch, so the Pg/Pu values it copies are the ones just calculated.
        CodeTabImpellers.CopyCalculatedPgPuToSpecifiedPgPu(DI)
        CalcWarningMessages.SetWarningMessages(DI)
        ' The combined result is shown only when no step raised a fatal error and at least one of
        ' the suspension or gas calculations ran. Otherwise it and two related fields are blanked.
        If (Not AppMainCODE.FatalCalcError) And (suspTrue Or gasTrue) Then
            AllData(1077, DI) = InterfacePrettyNumbers.SAtoShow(CalcMPhase2025Method.MPhase(DI))
        Else
            AllData(1077, DI) = "" '2025 method
            AllData(1337, DI) = ""
            AllData(1308, DI) = ""
        End If
        ' Fills AllData(1063) from the suspension agitation scale only when the toggle is on,
        ' solids with a settling velocity are present, and no positive value is set. CInt(10 * x)
        ' / 10 rounds to one decimal: 6.47 becomes 65 / 10 = 6.5.
        If AppMainCODE.AppMain.TsMphase.Checked AndAlso
            AllDataFunctionCalls.SolidSuspension(DI) AndAlso
            (AllDataFunctionCalls.ParticleFreeSV(DI) <> 0 And
            AllDataFunctionCalls.SolidsWfrac(DI) > 0) AndAlso
            AllDataFunctionCalls.SuspAgitationScale(DI) <= 0 Then
            AllData(1063, DI) = CStr(CInt(10 * CalcSolidsSuspension.AgitationScaleSuspension(DI)) / 10)
        End If

        ' A fatal error overrides everything written above and blanks these results even if the
        ' branches filled them.
        If AppMainCODE.FatalCalcError Then
            AllData(544, DI) = ""
            AllData(1063, DI) = ""
            AllData(1077, DI) = "" '2025 method
            AllData(1337, DI) = ""
            AllData(1308, DI) = ""
        End If

        ' The design list report is filled last, so it captures the final values of this pass.
        FileSaveDesignList.FillAllDataDesignListReport(DI)
    End Sub

    ''' <summary>
    ''' Rebuilds IntCompList from scratch in four steps. First it adds entries for impellers,
    ''' spargers and stage dividers. Then it sorts them by clearance. When gas is dispersed, it
    ''' walks upward, giving each impeller the sparger gas below it, its local gas volume, flow
    ''' number, Pg/Pu and flow regime. Finally it writes per-set averages and an overall dispersion
    ''' label into AllData.
    ''' </summary>
    Public Sub UpdateInternalComponentsList(DI As Integer)
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim iset As Integer
        Dim l As Double
        Dim zz As Integer
        Dim FlowKgs As Double
        Dim ImpellerVolm3 As Double
        Dim Froude As Double
        Dim ImpRegime As Integer
        Dim SumGasFraction As Double = 0
        Dim SumGasKgs As Double = 0
        Dim TotalGasDispersionFlowRegime As Integer = 0
        ' Clears fields 0 to icCavernH for slots 0 to 512. Slot 512 is also the scratch slot the
        ' sort uses for swapping, so the list can only hold entries while IntCompEntries stays
        ' below 512.
        For j = 0 To icCavernH
            For k = 0 To 512
                IntCompList(j, k) = 0
            Next
        Next
        ' IntCompEntries is both the entry count and the next free slot.
        IntCompEntries = 0
        For iset = 0 To 7
            ' Only sets that are enabled, typed, drawing power and accepted by OKtoCalcImpeller
            ' get entries. VB And evaluates every term, so each helper is called even when an
            ' earlier term is already False.
            If ImpSet(iset, DI) And ImpellerTypeAD(iset, DI) <> "" And ImpPower(iset, DI) > 0 And OKtoCalcImpeller(iset, DI) Then
                ' For a helical anchor with no first wall clearance, outside a three-level vessel,
                ' AllData(225 + iset) becomes vessel diameter minus impeller diameter. T = 2.0 and
                ' D = 1.9 give 0.1.
                If (ImpellerTypeAD(iset, DI) = "Helical-Anchor" Or
                        ImpellerTypeAD(iset, DI) = "Helical-Anchor-Scrapers") _
                    AndAlso (Not ThreeLevelVessel(DI) And
                    ImpC1T(iset, DI) <= 0) Then
                    AllData(225 + iset, DI) = CStr(VesselT(0, DI) - ImpD(iset, DI))
                End If
                ' One entry per physical impeller, so a set with ImpCount 3 adds three rows that
                ' share the same set index.
                For i = 1 To ImpCount(iset, DI)
                    k = IntCompEntries
                    IntCompEntries = IntCompEntries + 1
                    IntCompList(icType, k) = 1
                    IntCompList(icSet, k) = iset
                    IntCompList(icItem, k) = i
                    IntCompList(icD, k) = ImpD(iset, DI)
                    IntCompList(icH, k) = ImpH(iset, DI)
                    ' A single impeller takes the first clearance directly, because the general
                    ' formula would divide by ImpCount - 1 = 0.
                    If ImpCount(iset, DI) = 1 Then
                        IntCompList(icC, k) = ImpFirstClearance(iset, DI)
                    Else
                        ' Clearances are spaced evenly from first to last. With first 0.5, last
                        ' 2.5 and three impellers, item 2 gets 0.5 - 1 * (0.5 - 2.5) / 2 = 1.5 and
                        ' item 3 gets 2.5.
                        l = ImpFirstClearance(iset, DI)
                        l -= (i - 1) * (ImpFirstClearance(iset, DI) - ImpLastClearance(iset, DI)) /
                            (ImpCount(iset, DI) - 1)
                        IntCompList(icC, k) = l
                    End If
                Next
            End If
        Next

        'alle spargers
        If GasDispersion(DI) Then
            ' The gas fractions of all active sparger sets are summed first, so each set's share
            ' can be normalised.
            For iset = 0 To 3
                If SpargerSet(iset, DI) Then
                    SumGasFraction += SpargerGasFlowFraction(iset, DI)
                End If
            Next
            For iset = 0 To 3
                If SpargerSet(iset, DI) Then
                    For zz = 1 To SpargerCount(iset, DI)
                        k = IntCompEntries
                        IntCompEntries = IntCompEntries + 1
                        IntCompList(icType, k) = 2
                        IntCompList(icSet, k) = iset
                        IntCompList(icItem, k) = zz
                        IntCompList(icD, k) = SpargerDiameter(iset, DI)
                        IntCompList(icH, k) = SpargerH(iset, DI)
                        ' Each sparger gets its set's normalised share, split evenly over that
                        ' set's spargers. With fractions 0.3 and 0.1, 2 kg/s in total and three
                        ' spargers in the first set, each of those gets 2 * (0.3 / 0.4) / 3 = 0.5
                        ' kg/s.
                        If SumGasFraction > 0 Then
                            IntCompList(icKgsSparger, k) = GasFlowKgs(DI) * (SpargerGasFlowFraction(iset, DI) / SumGasFraction) / Math.Max(1, SpargerCount(iset, DI))
                        Else
                            ' When the active fractions sum to zero or less, they are applied as
                            ' given, without normalising.
                            IntCompList(icKgsSparger, k) = GasFlowKgs(DI) * SpargerGasFlowFraction(iset, DI) / Math.Max(1, SpargerCount(iset, DI))
                        End If

                        ' Sparger heights are interpolated upward from the first to the last
                        ' off-bottom distance, with the same even spacing as impellers.
                        If SpargerCount(iset, DI) = 1 Then
                            IntCompList(icC, k) = SpargerOffBottomFirst(iset, DI)
                        Else
                            l = SpargerOffBottomFirst(iset, DI)
                            l += (zz - 1) * (SpargerOffBottomLast(iset, DI) - SpargerOffBottomFirst(iset, DI)) / (SpargerCount(iset, DI) - 1)
                            IntCompList(icC, k) = l
                        End If
                    Next
                End If
            Next
        End If

        'alle dividers
        If StageDividers(DI) Then
            ' Divider entries store the divider inner diameter in icD and its thickness in icH,
            ' and use the same clearance spacing rule.
            For iset = 0 To 3
                If StagesSet(iset, DI) Then
                    For zz = 1 To StagesNrDividers(iset, DI)
                        k = IntCompEntries
                        IntCompEntries = IntCompEntries + 1
                        IntCompList(icType, k) = 3
                        IntCompList(icSet, k) = iset
                        IntCompList(icItem, k) = zz
                        IntCompList(icD, k) = StagesDividerID(iset, DI)
                        IntCompList(icH, k) = StagesDividerThickness(iset, DI)
                        If StagesNrDividers(iset, DI) = 1 Then
                            IntCompList(icC, k) = StagesDividerOffBottomFirst(iset, DI)
                        Else
                            l = StagesDividerOffBottomFirst(iset, DI)
                            l += (zz - 1) * (StagesDividerOffBottomLast(iset, DI) -
                                                StagesDividerOffBottomFirst(iset, DI)) /
                                                (StagesNrDividers(iset, DI) - 1)
                            IntCompList(icC, k) = l
                        End If
                    Next
                End If
            Next
        End If
        'sort
        Dim iList1 As Integer
        Dim iList2 As Integer
        Dim iMin As Integer
        Dim MinC As Double
        ' Selection sort by icC, lowest first. Each pass finds the lowest clearance in the
        ' unsorted tail and swaps it into slot iList1. Afterwards entry 0 is nearest the bottom,
        ' which the bottom-up gas walk relies on.
        iList1 = 0
        iList2 = IntCompEntries - 1
        For i = 0 To IntCompEntries - 2
            iMin = iList1
            MinC = IntCompList(icC, iList1)
            For k = iList1 + 1 To iList2
                If IntCompList(icC, k) < MinC Then
                    MinC = IntCompList(icC, k)
                    iMin = k
                End If
            Next
            ' A swap only moves fields 0 to icGasFlowRegime, through slot 512. icImpWeight is not
            ' moved, which is why CalcImpellerWeights writes it only after this sort.
            If iMin > iList1 Then
                For j = 0 To icGasFlowRegime
                    IntCompList(j, 512) = IntCompList(j, iList1)
                    IntCompList(j, iList1) = IntCompList(j, iMin)
                    IntCompList(j, iMin) = IntCompList(j, 512)
                Next
            End If
            iList1 += 1
        Next

        If GasDispersion(DI) Then

            'gasflow info
            Dim GasInUnbaffledVessel As Boolean
            ' In the unbaffled case an impeller that would be dispersing is reported one regime
            ' lower, as loaded.
            GasInUnbaffledVessel = CalcGasDispersion.GasDispersionInUnbaffledVesselCase(DI)
            ' Walks the sorted list from the bottom up, so SumGasKgs at an impeller holds the gas
            ' from every sparger at a lower clearance. Spargers above an impeller do not feed it.
            For k = 0 To IntCompEntries - 1
                If IsSparger(k) Then 'Sparger
                    SumGasKgs += IntCompList(icKgsSparger, k)
                End If
                If IsImpeller(k) Then
                    iset = CInt(IntCompList(icSet, k))
                    IntCompList(icKgsImpeller, k) = SumGasKgs
                    ' Math.Max(0, k - 1) keeps the index valid when k = 0, and the k > 0 term then
                    ' rejects that case, since And evaluates all three terms.
                    If SumGasKgs > 0 And IntCompList(icType, Math.Max(0, k - 1)) = 2 And k > 0 Then
                        IntCompList(icDirectlyGassed, k) = -1
                    Else
                        IntCompList(icDirectlyGassed, k) = 0
                    End If

                    ' FlowKgs is reused here for pressure in Pa. With 101325 Pa operating
                    ' pressure, level 3 m, clearance 0.5 m and density 1000, it is 101325 + 2.5 *
                    ' 1000 * 9.81 = 125850 Pa.
                    FlowKgs = OperatingPressure(DI) + (LevelOperating(DI) - IntCompList(icC, k)) * Density(0, DI) * 9.81 'total pressure
                    IntCompList(icP, k) = FlowKgs
                    ' ImpellerVolm3 is reused for gas density, from the ideal gas law with molar
                    ' mass in g/mol. At 29 g/mol, 125850 Pa and 25 °C it is 0.029 * 125850 /
                    ' (8.3144 * 298.15), about 1.47 kg/m3.
                    ImpellerVolm3 = 0.001 * GasMolWValue(DI) * FlowKgs / (8.3144 * (OperatingTemperature(DI) + 273.15)) 'gas rho

                    ' Mass flow divided by local density gives the actual gas volume at the
                    ' impeller. A deeper impeller, at higher pressure, sees less volume for the
                    ' same mass.
                    IntCompList(icM3sImpeller, k) = IntCompList(icKgsImpeller, k) / ImpellerVolm3
                    ' FlowKgs now becomes the gas flow number Q / (N * D^3), which the regime
                    ' tests and the Pg/Pu correlation use.
                    FlowKgs = IntCompList(icM3sImpeller, k) / (ImpRPS(CInt(IntCompList(icSet, k)), DI) * IntCompList(icD, k) ^ 3) 'dimensionless gas flow
                    IntCompList(icFlg, k) = FlowKgs

                    ' Impeller Froude number D * N^2 / g. N = 2 rps and D = 0.5 m give 0.204.
                    Froude = IntCompList(icD, k) * ImpRPS(iset, DI) ^ 2 / 9.81 'froude
                    ' A positive user Pg/Pu overrides the correlation for every impeller of the
                    ' set.
                    If PgPuUserSpecified(iset, DI) And PgPuUserSpecifiedValue(iset, DI) > 0 Then
                        IntCompList(icPgPu, k) = PgPuUserSpecifiedValue(iset, DI)
                    Else
                        ' The directly gassed flag reaches the correlation as a Boolean, converted
                        ' from its stored -1 or 0.
                        IntCompList(icPgPu, k) = CalcGasPgPu.PgPuImpCalculated(iset, DI, Froude, FlowKgs, ConvertBool(CStr(IntCompList(icDirectlyGassed, k))))
                    End If
                    ImpRegime = 0
                    ' ImpellerVolm3 is reused a third time, now as the D/T ratio for the regime
                    ' limits.
                    ImpellerVolm3 = IntCompList(icD, k) / VesselEffectiveDiameter(DI)
                    ' Regime 0 is kept when either the flow number or the Froude number is not
                    ' positive, which covers zero gas and zero speed.
                    If FlowKgs > 1.0E-20 And Froude > 1.0E-20 Then
                        ' Regimes are tested from flooded to dispersing, and the first match wins.
                        ' A Froude number below ImpGasMinFr means flooded whatever the gas rate.
                        If Froude < ImpGasMinFr(iset, DI) Then
                            'flooded
                            IntCompList(icGasFlowRegime, k) = 1
                        ElseIf FlowKgs > ImpGasCflooding(iset, DI) * Froude * ImpellerVolm3 ^ 3.5 Then
                            'flooded
                            IntCompList(icGasFlowRegime, k) = 1
                            ' The flooding limit is ImpGasCflooding * Fr * (D/T)^3.5. With a
                            ' coefficient of 30, Fr = 1 and D/T = 0.4 it is 30 * 0.0405, about
                            ' 1.21, so a flow number of 0.1 is not flooded.
                            If ImpRegime < 1 Then
                                ImpRegime = 1
                            End If
                        ElseIf FlowKgs < ImpGasCdispersion(iset, DI) * Froude ^ 0.5 * ImpellerVolm3 ^ 0.5 Then
                            'dispersion
                            If Not GasInUnbaffledVessel Then
                                ' Below ImpGasCdispersion * Fr^0.5 * (D/T)^0.5 the impeller counts
                                ' as dispersing. Flow numbers between this limit and the flooding
                                ' limit fall through to loaded.
                                IntCompList(icGasFlowRegime, k) = 3
                                If ImpRegime < 3 Then
                                    ImpRegime = 3
                                End If
                            Else
                                IntCompList(icGasFlowRegime, k) = 2
                                If ImpRegime < 2 Then
                                    ImpRegime = 2
                                End If
                            End If
                        Else
                            'preloaded
                            IntCompList(icGasFlowRegime, k) = 2
                            If ImpRegime < 2 Then
                                ImpRegime = 2
                            End If
                        End If
                    Else
                        IntCompList(icGasFlowRegime, k) = 0
                    End If
                    ' ImpRegime only changes in the branches that raise it. The overall value
                    ' keeps the highest regime seen on any impeller.
                    TotalGasDispersionFlowRegime = Math.Max(ImpRegime, TotalGasDispersionFlowRegime)
                End If
            Next

            Dim RegimeNr As Double
            Dim SumRegimeNr As Double
            Dim SumFG As Double
            ' For each set, averages Pg/Pu and flow number over that set's impeller entries. A set
            ' with no entries reports Pg/Pu 1 and flow number 0.
            For iset = 0 To 7
                RegimeNr = 0
                SumRegimeNr = 0
                SumFG = 0
                If ImpSet(iset, DI) And ImpellerTypeAD(iset, DI) <> "" And ImpPower(iset, DI) > 0 Then
                    For k = 0 To IntCompEntries - 1
                        If IsImpeller(k) And IntCompList(icSet, k) = iset Then
                            RegimeNr += IntCompList(icPgPu, k)
                            SumRegimeNr += 1
                            SumFG += IntCompList(icFlg, k)
                        End If
                    Next
                End If
                If SumRegimeNr > 0 Then
                    RegimeNr = RegimeNr / SumRegimeNr
                    FlowKgs = SumFG / SumRegimeNr
                Else
                    RegimeNr = 1
                    FlowKgs = 0
                End If
                ' Pg/Pu is forced to 1 for sets not suited to the gas dispersion calculation, but
                ' their average flow number is still reported.
                If Not ImpOKForGasDispersionCalc(iset, DI) Then
                    RegimeNr = 1
                End If
                ' ImpPgPu and ImpGasFlowNumber read these fields back, so later power and
                ' dimensionless results use set averages rather than per-impeller values.
                AllData(917 + iset * 19, DI) = CStr(RegimeNr) 'sumpgpu
                AllData(757 + iset * 17, DI) = CStr(FlowKgs)
            Next
        End If

        ' The overall dispersion label is only built when gas flows and the impellers suit gas
        ' dispersion. Otherwise it and AllData(546) are blanked.
        If GasDispersion(DI) And GasFlowRate(DI) > 0 And
             CalcGasDispersion.ImpellersSuitableForGasDispersion(DI) Then
            Select Case TotalGasDispersionFlowRegime
                Case 0 'no gas disp
                    AllData(614, DI) = "Flooded (0/4)"
                Case 1 'flooded
                    AllData(614, DI) = "Flooded (0/4)"
                    ' A flooded result can be upgraded below 3 vvm by the power-per-volume
                    ' agitation scale. Above 3 it reads coarse and above 6 dispersing; the second
                    ' test overrides the first.
                    If GasFlowVVM(DI) < 3 Then
                        If CalcGasDispersion.AgitationScaleGasDispersionPVonly(DI) > 3 Then
                            AllData(614, DI) = "Coarse Dispersion (1/4)"
                        End If
                        If CalcGasDispersion.AgitationScaleGasDispersionPVonly(DI) > 6 Then
                            AllData(614, DI) = "Dispersing (2/4)"
                        End If
                    End If
                Case 2 'dispersion/preloaded
                    ' In the loaded regime, fine dispersion needs both scales at 9.95 or more.
                    ' Complete dispersion needs MScale 8 or gas scale 6.
                    If AllDataFunctionCalls.MScaleAD(DI) >= 9.95 And AllDataFunctionCalls.GasDispersionSA(DI) >= 9.95 Then
                        AllData(614, DI) = "Fine Dispersion (4/4)"
                    ElseIf (AllDataFunctionCalls.MScaleAD(DI) >= 8 Or AllDataFunctionCalls.GasDispersionSA(DI) >= 6) Then
                        AllData(614, DI) = "Complete Dispersion (3/4)"
                    Else
                        AllData(614, DI) = "Dispersing (2/4)"
                    End If
                Case 3 'fine dispersion
                    ' In the dispersing regime the thresholds are lower, and either scale alone is
                    ' enough for fine dispersion.
                    If AllDataFunctionCalls.MScaleAD(DI) >= 9.95 Or AllDataFunctionCalls.GasDispersionSA(DI) >= 8 Then
                        AllData(614, DI) = "Fine Dispersion (4/4)"
                    Else
                        AllData(614, DI) = "Complete Dispersion (3/4)"
                    End If
                Case Else
                    AllData(614, DI) = ""
            End Select
        Else
            AllData(614, DI) = ""
            AllData(546, DI) = ""
        End If

    End Sub

    ''' <summary>
    ''' Starts True and turns False on any failed check. The set must be enabled, with a style and a
    ''' type, must suit the vessel and drive style, and neither D/T ratio may exceed 1. All checks
    ''' run even after one fails.
    ''' </summary>
    Public Function OKtoCalcImpeller(i As Integer, DI As Integer) As Boolean
        Dim OKtoCalc As Boolean
        OKtoCalc = True
        If Not ImpSet(i, DI) Then OKtoCalc = False

        If ImpellerStyleAD(i, DI).Trim = "" Then OKtoCalc = False

        If ImpellerTypeAD(i, DI).Trim = "" Then OKtoCalc = False

        ' Rectangular vessels, horizontal vessels and side-entering drives each have their own
        ' per-set compatibility test.
        If VesselStyle(DI) = "Rectangular" And Not RectangularVesselOK(i, DI) Then
            OKtoCalc = False
        End If
        If VesselStyle(DI).Contains("Horizontal") And Not HorizontalVesselOK(i, DI) Then
            OKtoCalc = False
        End If
        If DriveStyle(ImpConnectedDrive(i, DI), DI) = "Side Entering" And Not SideEnteringOK(i, DI) Then
            OKtoCalc = False
        End If

        ' D/T above 1, at either the lowest or the highest value, means the impeller cannot fit
        ' the vessel diameter.
        If ImpDTlowest(i, DI) > 1 Or ImpDTHighest(i, DI) > 1 Then
            OKtoCalc = False
        End If

        OKtoCalcImpeller = OKtoCalc
    End Function

    ''' <summary>
    ''' Sums PDrawTotalP over enabled sets connected to drive iDrive. A drive with no sets returns
    ''' 0.
    ''' </summary>
    Public Function PDrawDriveTotalPu(iDrive As Integer, DI As Integer) As Double
        Dim SumP As Double
        Dim i As Integer
        SumP = 0
        For i = 0 To 7
            If AllDataFunctionCalls.ImpSet(i, DI) And AllDataFunctionCalls.ImpConnectedDrive(i, DI) = iDrive Then
                SumP += AllDataFunctionCalls.PDrawTotalP(i, DI)
            End If
        Next
        PDrawDriveTotalPu = SumP
    End Function

    ''' <summary>
    ''' Gassed counterpart of PDrawDriveTotalPu; it sums PDrawTotalPg for each connected set.
    ''' </summary>
    Public Function PDrawDriveTotalPg(iDrive As Integer, DI As Integer) As Double
        Dim SumP As Double
        Dim i As Integer
        SumP = 0
        For i = 0 To 7
            If AllDataFunctionCalls.ImpSet(i, DI) And AllDataFunctionCalls.ImpConnectedDrive(i, DI) = iDrive Then
                SumP += AllDataFunctionCalls.PDrawTotalPg(i, DI)
            End If
        Next
        PDrawDriveTotalPg = SumP
    End Function

    Public Function Gfactor(DI As Integer) As Double
        If (True Or Not AddWaterTreatment(DI)) Then
            Return 0
        Else
            Dim Gf As Double
            Gf = (1000 * PowerTotal(DI) / VolumeOperating(DI) / EffectiveViscosity(DI)) ^ 0.5
            Return Gf
        End If
    End Function

    ''' <summary>
    ''' Estimated weights are written only when the user has not entered weights. A disabled set's
    ''' field is blanked.
    ''' </summary>
    Public Sub CalcImpellerWeights(DI As Integer)
        Dim iset As Integer
        Dim k As Integer

        If Not UserSpecifiedImpellerWeights(DI) Then
            For iset = 0 To 7
                If ImpSet(iset, DI) Then
                    AllData(1486 + iset, DI) = CStr(CalcShaftSize.ImpWeightEstimateKg(iset, DI))
                Else
                    AllData(1486 + iset, DI) = ""
                End If
            Next
        End If

        ' Copies each set's ImpWeight into every impeller entry of that set. It must run after
        ' UpdateInternalComponentsList, whose sort does not carry icImpWeight.
        For k = 0 To IntCompEntries
            If IntCompList(icType, k) = 1 Then
                IntCompList(icImpWeight, k) = ImpWeight(CInt(IntCompList(icSet, k)), DI)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Type codes are stored as Double, so they are rounded before the comparison. 1 is an
    ''' impeller.
    ''' </summary>
    Public Function IsImpeller(j As Integer) As Boolean
        If Math.Round(IntCompList(icType, j)) = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Type code 2 is a sparger.
    ''' </summary>
    Public Function IsSparger(j As Integer) As Boolean
        If Math.Round(IntCompList(icType, j)) = 2 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Type code 3 is a stage divider.
    ''' </summary>
    Public Function IsDivider(j As Integer) As Boolean
        If Math.Round(IntCompList(icType, j)) = 3 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Type 0 marks a cleared slot. After a rebuild, every slot from IntCompEntries up to 511 has
    ''' type 0.
    ''' </summary>
    Public Function IsEmpty(j As Integer) As Boolean
        If Math.Round(IntCompList(icType, j)) = 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Counts every impeller of each enabled set, submerged or not, unlike ImpCountSubmergedTotal.
    ''' </summary>
    Public Function TotalNrImpellers(DI As Integer) As Integer
        Dim d As Integer
        Dim iset As Integer
        d = 0
        For iset = 0 To 7
            If AllDataFunctionCalls.ImpSet(iset, DI) Then
                d += AllDataFunctionCalls.ImpCount(iset, DI)
            End If
        Next
        TotalNrImpellers = d
    End Function

    ''' <summary>
    ''' Scans the shared IntCompList for impeller entries and returns the smallest clearance, with
    ''' its slot through LowestImpIndex. With no impeller it returns 10000 and index 0.
    ''' </summary>
    Public Function CofLowestImpellerIntComList(ByRef LowestImpIndex As Integer) As Double
        LowestImpIndex = 0
        Dim k As Integer
        Dim LowestImp As Double
        LowestImp = 10000
        For k = 0 To IntCompEntries
            If ConvertInt(CStr(IntCompList(icType, k))) = 1 Then
                If IntCompList(icC, k) < LowestImp Then
                    LowestImpIndex = k
                    LowestImp = IntCompList(icC, k)
                End If
            End If
        Next
        CofLowestImpellerIntComList = LowestImp
    End Function

    ''' <summary>
    ''' Uses each connected set's ImpLowestClearance rather than IntCompList, so it does not depend
    ''' on the list being rebuilt. Returns 0 when no enabled set is on the drive.
    ''' </summary>
    Public Function CofLowestImpellerForDrive(DriveNr As Integer, DI As Integer) As Double
        Dim LowestImp As Double
        Dim Value As Double
        Dim index As Object
        Dim i As Integer
        LowestImp = 10000
        index = -1
        For i = 0 To 7
            If ImpSet(i, DI) Then
                If ImpConnectedDrive(i, DI) = DriveNr Then
                    Value = ImpLowestClearance(i, DI)
                    If Value < LowestImp Then
                        LowestImp = Value
                        index = i
                    End If
                End If
            End If
        Next
        If index >= 0 Then
            CofLowestImpellerForDrive = LowestImp
        Else
            CofLowestImpellerForDrive = 0
        End If

    End Function

    ''' <summary>
    ''' Takes no DI, so the result comes from whichever design last rebuilt IntCompList.
    ''' </summary>
    Public Function CofLowestImpellerDsgnActive() As Double
        'gebruik Intcomplist. Dit maakt het mogelijk ook andere impellers te gebruiken
        Dim LowestImpIndex As Integer
        CofLowestImpellerDsgnActive = CofLowestImpellerIntComList(LowestImpIndex)
    End Function

    Public Function ImpH(i As Integer, DI As Integer) As Double 'height of impeller
        ImpH = ImpHeight(i, DI)
    End Function

    ''' <summary>
    ''' Spargers get height 0, so their icC + icH equals their clearance.
    ''' </summary>
    Public Function SpargerH(i As Integer, DI As Integer) As Double
        SpargerH = 0
    End Function

    'Berekenen van diverse dimensieloze getallen
    Public Sub CalcDimensionlessNumbers(DI As Integer)
        Dim j As Integer
        Dim k As Integer

        AllData(746, DI) = "Pitch/D"
        For j = 0 To 7
            If ImpSet(j, DI) And ImpellerTypeAD(j, DI) <> "" And OKtoCalcImpeller(j, DI) Then
                AllData(751 + j * 17, DI) = ArrayImpInfoCalls.ImpAbbreviation(ImpInfoIndex(j, DI)).Replace("_P", "")
                AllData(752 + j * 17, DI) = CStr(ImpNrBlades(j, DI))
                ' Fields that depend on Reynolds are left blank when Re is not positive, which
                ' happens at zero speed or zero diameter.
                If ImpRey(j, DI) > 0 Then
                    AllData(753 + j * 17, DI) = CStr(ImpRey(j, DI))
                    AllData(754 + j * 17, DI) = CStr(ImpFroude(j, DI))
                    AllData(755 + j * 17, DI) = CStr(ImpPo(j, DI))
                    AllData(756 + j * 17, DI) = CStr(ImpNq(j, DI))
                    AllData(761 + j * 17, DI) = CStr(ImpDTforReport(j, DI))
                    AllData(762 + j * 17, DI) = CStr(ImpWD(j, DI))
                    AllData(1350 + j, DI) = CStr(ImpThrustNumber(j, DI))
                Else
                    AllData(753 + j * 17, DI) = ""
                    AllData(754 + j * 17, DI) = ""
                    AllData(755 + j * 17, DI) = ""
                    AllData(756 + j * 17, DI) = ""
                    AllData(761 + j * 17, DI) = ""
                    AllData(762 + j * 17, DI) = ""
                    AllData(1350 + j, DI) = ""
                End If

                ' Gassed values scale Po by Pg/Pu and Nq by (Pg/Pu)^0.333. Pg/Pu 0.6 gives 0.6 *
                ' Po and about 0.843 * Nq.
                If GasDispersion(DI) And ImpRey(j, DI) > 0 Then
                    AllData(757 + j * 17, DI) = CStr(ImpGasFlowNumber(j, DI))
                    AllData(758 + j * 17, DI) = CStr(ImpPgPu(j, DI))
                    AllData(759 + j * 17, DI) = CStr(ImpPo(j, DI) * ImpPgPu(j, DI))
                    AllData(760 + j * 17, DI) = CStr(ImpNq(j, DI) * ImpPgPu(j, DI) ^ 0.333)
                Else
                    AllData(757 + j * 17, DI) = ""
                    AllData(758 + j * 17, DI) = ""
                    AllData(759 + j * 17, DI) = ""
                    AllData(760 + j * 17, DI) = ""
                End If
                ' Pitch ratio derived from the blade angle through PitchFromAngle. Field 766 is
                ' left blank for every set.
                AllData(763 + j * 17, DI) = InterfacePrettyNumbers.PFN(PitchFromAngle(ImpBladeAngle(j, DI)))
                AllData(764 + j * 17, DI) = ""
                ' Wall-clearance ratios are reported only when the clearance is positive.
                If ImpC1T(j, DI) > 0 Then
                    AllData(764 + j * 17, DI) = CStr(ImpC1TforReport(j, DI))
                End If
                AllData(765 + j * 17, DI) = ""
                If ImpC2T(j, DI) > 0 Then
                    AllData(765 + j * 17, DI) = CStr(ImpC2TforReport(j, DI))
                End If
                AllData(766 + j * 17, DI) = ""
            Else
                For k = 751 To 766
                    AllData(k + j * 17, DI) = ""
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Stores each set's submerged impeller count, or a blank when it is zero. CalculateAll runs
    ''' this before the power totals, which weight power by submerged count.
    ''' </summary>
    Public Sub CalcAllImpCountSubmerged(DI As Integer)
        Dim j As Integer
        Dim m As Integer
        For j = 0 To 7
            m = ImpCountSubmerged(j, DI)
            If m > 0 Then
                AllData(1980 + j, DI) = CStr(m)
            Else
                AllData(1980 + j, DI) = ""
            End If
        Next
    End Sub

    ''' <summary>
    ''' Impellers on a horizontal shaft all count as submerged. Otherwise only enabled, typed sets
    ''' with a positive count and diameter are checked, comparing clearances against the operating
    ''' level.
    ''' </summary>
    Public Function ImpCountSubmerged(s As Integer, DI As Integer) As Integer
        Dim ImpCountSubmerged_ As Integer
        Dim n As Integer
        Dim j As Integer
        n = 0
        If DriveStyle(ImpConnectedDrive(s, DI), DI) = "Horizontal Shaft" Then
            ImpCountSubmerged_ = ImpCount(s, DI)
        Else
            If ImpSet(s, DI) And ImpellerTypeAD(s, DI) <> "" And ImpCount(s, DI) > 0 And ImpD(s, DI) > 0 Then
                If ImpCount(s, DI) = 1 Then
                    ' VB And binds tighter than Or. A single impeller therefore counts when its
                    ' first clearance is below the level, or when its last clearance is both below
                    ' the level and positive.
                    If ImpFirstClearance(s, DI) < LevelOperating(DI) Or ImpLastClearance(s, DI) < LevelOperating(DI) And ImpLastClearance(s, DI) > 0 Then
                        n = 1
                    Else
                        n = 0
                    End If
                Else
                    For j = 1 To ImpCount(s, DI)
                        ' Uses the same even spacing as UpdateInternalComponentsList. First 0.5,
                        ' last 2.5, three impellers and level 2.0 give clearances 0.5, 1.5 and
                        ' 2.5, so the count is 2. Only the bottom clearance is compared, not the
                        ' impeller top.
                        If ImpFirstClearance(s, DI) + (j - 1) * (ImpLastClearance(s, DI) - ImpFirstClearance(s, DI)) / (ImpCount(s, DI) - 1) < LevelOperating(DI) Then
                            n += 1
                        End If
                    Next
                End If
            End If

            ImpCountSubmerged_ = n
        End If
        ImpCountSubmerged = ImpCountSubmerged_
    End Function

    ''' <summary>
    ''' Adds ImpCountSubmergedAD over all eight set slots, without testing ImpSet.
    ''' </summary>
    Public Function ImpCountSubmergedTotal(DI As Integer) As Integer
        Dim ImpCountSubmergedTotal_ As Integer
        Dim k As Integer
        Dim j As Integer
        k = 0
        For j = 0 To 7
            k += ImpCountSubmergedAD(j, DI)
        Next
        ImpCountSubmergedTotal_ = k
        ImpCountSubmergedTotal = ImpCountSubmergedTotal_
    End Function

    ''' <summary>
    ''' Percentage of the drive's rated kW taken by its connected sets, counting only submerged
    ''' impellers. Two submerged 5000 W impellers on a 15 kW drive give 100 * 10 / 15, about 66.7.
    ''' </summary>
    Public Function DriveLoad(s As Integer, DI As Integer) As Double
        Dim i As Double
        Dim j As Integer
        i = 0
        For j = 0 To 7
            If ImpSet(j, DI) AndAlso ImpConnectedDrive(j, DI) = s Then
                i += ImpPower(j, DI) * ImpCountSubmergedAD(j, DI) * 0.001 'kW
            End If
        Next

        DriveLoad = 100 * i / DriveKW(s, DI) 'percent
    End Function

    ''' <summary>
    ''' Fills a block of 19 report fields per set, starting at 906 + 19 * j, and power and torque
    ''' totals over all sets. Per-impeller fields hold one impeller's values; the totals and fields
    ''' 914 to 916 and 921 to 923 are multiplied by the submerged count m.
    ''' </summary>
    Public Sub CalcPowerDrawDetails(DI As Integer)
        Dim TotalFlowRatem3s As Double
        Dim TotalPU As Double
        Dim TotalPgPU As Double
        Dim TotalTorque As Double
        Dim TotalTorqueG As Double
        Dim j As Integer
        Dim k As Integer
        Dim m As Integer

        TotalFlowRatem3s = 0.0#
        TotalPU = 0.0#
        TotalPgPU = 0.0#
        TotalTorque = 0.0#
        TotalTorqueG = 0.0#
        For j = 0 To 7
            If AllDataFunctionCalls.ImpSet(j, DI) And AllDataFunctionCalls.ImpellerTypeAD(j, DI) <> "" And AllDataFunctionCalls.ImpCount(j, DI) > 0 And OKtoCalcImpeller(j, DI) Then
                m = ImpCountSubmerged(j, DI)
                ' A fixed blade angle is reset to its default before any power value is read, so
                ' the reported numbers use the default angle.
                If ImpBladeAngleFixed(j, DI) Then
                    SetImpellerBladeAngle(j, DI, ImpBladeAngleDflt(j, DI))
                End If
                AllData(906 + j * 19, DI) = ImpShortNameAD(j, DI).Replace("_P", "")
                AllData(907 + j * 19, DI) = CStr(ImpNrBlades(j, DI))
                AllData(908 + j * 19, DI) = CStr(AllDataFunctionCalls.ImpConnectedDrive(j, DI))
                AllData(913 + j * 19, DI) = CStr(ImpCount(j, DI))
                AllData(909 + j * 19, DI) = CStr(ImpRPS(j, DI))
                AllData(911 + j * 19, DI) = CStr(ImpFlowRate(j, DI))
                AllData(912 + j * 19, DI) = CStr(ImpPower(j, DI) * 0.001)
                AllData(910 + j * 19, DI) = CStr(ImpTorque(j, DI))
                TotalPU = TotalPU + ImpPower(j, DI) * 0.001 * m
                TotalTorque = TotalTorque + ImpTorque(j, DI) * m
                AllData(915 + j * 19, DI) = CStr(ImpFlowRate(j, DI) * m)
                TotalFlowRatem3s = TotalFlowRatem3s + ImpFlowRate(j, DI) * m
                AllData(916 + j * 19, DI) = CStr(ImpPower(j, DI) * 0.001 * m)
                AllData(914 + j * 19, DI) = CStr(ImpTorque(j, DI) * m)
                ' With gas, torque and power scale by Pg/Pu and flow by (Pg/Pu)^0.333, using the
                ' set average that UpdateInternalComponentsList stored in field 917.
                If GasDispersion(DI) Then
                    AllData(918 + j * 19, DI) = CStr(ImpTorque(j, DI) * ImpPgPu(j, DI))
                    AllData(919 + j * 19, DI) = CStr(ImpFlowRate(j, DI) * (ImpPgPu(j, DI) ^ 0.333))
                    AllData(920 + j * 19, DI) = CStr(ImpPower(j, DI) * ImpPgPu(j, DI) * 0.001)
                    TotalPgPU = TotalPgPU + ImpPower(j, DI) * ImpPgPu(j, DI) * 0.001 * m
                    TotalTorqueG = TotalTorqueG + ImpTorque(j, DI) * ImpPgPu(j, DI) * m
                    AllData(921 + j * 19, DI) = CStr(ImpTorque(j, DI) * ImpPgPu(j, DI) * m)
                    AllData(922 + j * 19, DI) = CStr(ImpFlowRate(j, DI) * (ImpPgPu(j, DI) ^ 0.333) * m)
                    AllData(923 + j * 19, DI) = CStr(ImpPower(j, DI) * ImpPgPu(j, DI) * 0.001 * m)
                Else
                    ' Without gas the block from 917 is blanked, so ImpPgPu falls back to 1.
                    AllData(917 + j * 19, DI) = ""
                    AllData(918 + j * 19, DI) = ""
                    AllData(919 + j * 19, DI) = ""
                    AllData(920 + j * 19, DI) = ""
                    AllData(921 + j * 19, DI) = ""
                    AllData(922 + j * 19, DI) = ""
                    AllData(923 + j * 19, DI) = ""
                    ' Without gas the gassed totals mirror the ungassed running totals, so they
                    ' end equal and the ratio written to 552 is 1.
                    TotalPgPU = TotalPU
                    TotalTorqueG = TotalTorque
                End If
            Else
                ' Clearing 906 to 923 also blanks field 917, so ImpPgPu returns 1 for such a set.
                For k = 906 To 923
                    AllData(k + j * 19, DI) = ""
                Next
            End If
        Next
        AllData(550, DI) = CStr(TotalPgPU)
        AllData(551, DI) = CStr(TotalPU)
        AllData(1201, DI) = CStr(TotalTorqueG)
        AllData(1203, DI) = CStr(TotalTorque)
        ' Ratio of gassed to ungassed total power. It defaults to 1.0 when either total is not
        ' positive.
        If TotalPU > 0 And TotalPgPU > 0 Then
            AllData(552, DI) = CStr(TotalPgPU / TotalPU)
        Else
            AllData(552, DI) = "1.0"
        End If
        ' Power per volume in kW/m3 (10 kW in 20 m3 gives 0.5) and power per mass as 1000 * kW /
        ' WeightTotal.
        If VolumeOperating(DI) > 0 Then
            AllData(553, DI) = CStr(TotalPgPU / VolumeOperating(DI))
            AllData(554, DI) = CStr(TotalPU / VolumeOperating(DI))
            AllData(1114, DI) = CStr(1000 * TotalPU / WeightTotal(DI))
            AllData(1115, DI) = CStr(1000 * TotalPgPU / WeightTotal(DI))
        Else
            AllData(553, DI) = ""
            AllData(554, DI) = ""
            AllData(1114, DI) = ""
            AllData(1115, DI) = ""
        End If
    End Sub

    ''' <summary>
    ''' Builds a velocity figure in AllData(544). It divides TotalFlowRate by the cross-section of
    ''' an equivalent cylinder with volume AllData(72) and height equal to diameter. It then scales
    ''' the result for impeller count, gas loading and cavern size, capped at 14.
    ''' </summary>
    Public Sub CalcScaleOfAgitation(TotalFlowRate As Double, DI As Integer)
        Dim Vt As Double
        Dim ImpCountExponent As Double
        Dim D01 As Double
        Dim Vs As Double
        Dim bl As Double
        bl = ConvertDbl(AllData(72, DI))
        If bl < 0.000001 Or AppMainCODE.FatalCalcError Then
            AllData(544, DI) = ""
        Else
            Vt = FlowMainImpReynolds(DI)
            'scale of agitation.
            If Vt >= 1500 Then
                ' The impeller-count exponent is 0 at Reynolds 30 or less and -0.35 at 1500 or
                ' more, interpolated between. Two impellers in turbulent flow give a factor of
                ' 2^-0.35, about 0.785.
                ImpCountExponent = -0.35
            ElseIf Vt <= 30 Then
                ImpCountExponent = 0
            Else
                ImpCountExponent = InterpolateLogXLinearY(FlowMainImpReynolds(DI), 30, 0#, 1500, -0.35)
            End If

            ' A cylinder with H = D has V = pi/4 * D^3, so D = (4V/pi)^(1/3). V = 10 m3 gives
            ' about 2.34 m.
            D01 = (4 * bl / Math.PI) ^ (1 / 3)
            If D01 > 0 Then
                Vs = TotalFlowRate / (Math.PI / 4 * D01 * D01)
                Vs = TotalNrImpellers(DI) ^ ImpCountExponent * 0.9073170731707318 * 32.8 * Vs ^ 1
            Else
                Vs = 0
            End If
            ' Gas loading lowers the value by (Pg/Pu)^(1/3), but only when total Pg/Pu lies
            ' strictly between 0 and 1.
            If GasDispersion(DI) And PgPuTotal(DI) > 0 And PgPuTotal(DI) < 1 Then
                Vs = Vs * PgPuTotal(DI) ^ (1 / 3)
            End If
            ' For yield-stress fluids, the cavern volume is refreshed and the value scaled by the
            ' square of its percentage: 80 % gives 0.64.
            If ViscosityModel(0, DI) = "Yield Stress" Then
                CalcViscousCavernSizes.CalcCavernVolumePct(DI)
                Vs = Vs * CavernVolumePct(DI) * CavernVolumePct(DI) / 10000
            End If
            Vs = Math.Min(14, Vs)
            AllData(544, DI) = CStr(Vs)
        End If
    End Sub

    ''' <summary>
    ''' Percentage of installed drive power in use. DriveDone makes a drive shared by several sets
    ''' count once: sets 0 and 1 on a 15 kW drive and set 2 on a 5 kW drive give 20 kW, so a 12 kW
    ''' draw reads 60.
    ''' </summary>
    Public Sub CalcTotalPowerDrawResults(DI As Integer)
        'share P of drives
        Dim TotalDrivekW As Double
        Dim j As Integer
        Dim DriveDone(3) As Boolean
        TotalDrivekW = 0
        For j = 0 To 3
            DriveDone(j) = False
        Next
        For j = 0 To 7
            If ImpSet(j, DI) AndAlso Not DriveDone(ImpConnectedDrive(j, DI)) Then
                TotalDrivekW += DriveKW(ImpConnectedDrive(j, DI), DI)
                DriveDone(ImpConnectedDrive(j, DI)) = True
            End If
        Next
        ' Left blank when there is no drive power or no draw, which also avoids dividing by zero.
        If TotalDrivekW > 0 And TotalPowerDraw(DI) > 0 Then
            AllData(555, DI) = CStr(100 * TotalPowerDraw(DI) / TotalDrivekW)
        Else
            AllData(555, DI) = "" 'geen percentage shared
        End If
    End Sub

    ''' <summary>
    ''' Reports the main impeller, its set's share of power and its dimensionless numbers. Flow is
    ''' classed by that impeller's Reynolds number: above 5000 turbulent, above 100 transitional,
    ''' otherwise laminar, so Re 2000 reads transitional.
    ''' </summary>
    Public Sub CalcFlowRegimeResults(DI As Integer)
        ' The set index is shown 1-based, followed by the impeller name.
        AllData(538, DI) = CStr(MainImpeller(DI) + 1) & ": " & ArrayImpInfoCalls.ImpName(MainImpeller(DI), DI)
        AllData(539, DI) = CStr(MainImpellerSetPowerDrawFraction(DI) * 100#)
        AllData(540, DI) = CStr(ImpRey(MainImpeller(DI), DI))
        AllData(541, DI) = CStr(ImpFroude(MainImpeller(DI), DI))
        AllData(542, DI) = CStr(ImpPo(MainImpeller(DI), DI))
        AllData(543, DI) = "1.0"
        AllData(544, DI) = ""
        If ConvertDbl(AllData(540, DI)) > 5000 Then
            AllData(545, DI) = "Turbulent"
        ElseIf ConvertDbl(AllData(540, DI)) > 100 Then
            AllData(545, DI) = "Transitional"
        Else
            AllData(545, DI) = "Laminar"
        End If

        AllData(547, DI) = ""
        AllData(548, DI) = ""
        AllData(549, DI) = ""
    End Sub

    ''' <summary>
    ''' True only when at least one power-drawing set has one of the two lined styles tested and no
    ''' power-drawing set has any other style. Sets with PDrawPowerP of zero or less are ignored. It
    ''' also writes TRUE or FALSE into AllData(38).
    ''' </summary>
    Public Function AllImpellersAreGlassLined(DI As Integer) As Boolean
        Dim PDrawGlass As Boolean
        Dim i As Integer
        PDrawGlass = False
        For i = 0 To 7
            If AllDataFunctionCalls.ImpSet(i, DI) And (AllDataFunctionCalls.ImpellerStyleAD(i, DI) = "Glass Lined" Or AllDataFunctionCalls.ImpellerStyleAD(i, DI) = "Pfaudler") And
                        AllDataFunctionCalls.PDrawPowerP(i, DI) > 0 Then
                PDrawGlass = True
            End If
        Next i
        For i = 0 To 7
            If AllDataFunctionCalls.ImpSet(i, DI) And AllDataFunctionCalls.ImpellerStyleAD(i, DI) <> "Glass Lined" And
                        AllDataFunctionCalls.ImpellerStyleAD(i, DI) <> "Pfaudler" And AllDataFunctionCalls.PDrawPowerP(i, DI) > 0 Then
                PDrawGlass = False
            End If
        Next i
        If PDrawGlass Then
            AllImpellersAreGlassLined = True
            AllData(38, DI) = "TRUE"
        Else
            AllImpellersAreGlassLined = False
            AllData(38, DI) = "FALSE"
        End If
    End Function

    Public Function MainImpSetAbbreviation(DI As Integer) As String
        MainImpSetAbbreviation = ArrayImpInfoCalls.ImpAbbreviation(MainImpellerSet(DI), DI)
    End Function

    Public Function MainImpAbbreviation(DI As Integer) As String
        MainImpAbbreviation = ArrayImpInfoCalls.ImpAbbreviation(MainImpeller(DI), DI)
    End Function

    ''' <summary>
    ''' Returns the set whose single impeller draws the most power. Strict &gt; keeps the lowest
    ''' index on ties, and the result is 0 when no set has positive power.
    ''' </summary>
    Public Function MainImpeller(DI As Integer) As Integer
        Dim MainImpeller_ As Integer
        Dim j As Integer
        Dim MainN As Integer
        Dim PowerMain As Double

        MainN = 0
        PowerMain = 0
        For j = 0 To 7
            If ImpSet(j, DI) AndAlso ImpPower(j, DI) > PowerMain Then
                PowerMain = ImpPower(j, DI)
                MainN = j
            End If
        Next
        MainImpeller_ = MainN
        MainImpeller = MainImpeller_
    End Function

    ''' <summary>
    ''' ImpPower is in W and TotalPowerDraw in kW, hence the 0.001: 6000 W over 10 kW gives 0.6.
    ''' Returns 1 when there is no power draw.
    ''' </summary>
    Public Function MainImpellerPowerDrawFraction(DI As Integer) As Double
        If TotalPowerDraw(DI) > 0 Then
            MainImpellerPowerDrawFraction = 0.001 * ImpPower(MainImpeller(DI), DI) / TotalPowerDraw(DI)
        Else
            MainImpellerPowerDrawFraction = 1
        End If

    End Function

    ''' <summary>
    ''' The numerator uses ImpSetPower, which counts every impeller of the set, while TotalPowerDraw
    ''' counts only submerged impellers.
    ''' </summary>
    Public Function MainImpellerSetPowerDrawFraction(DI As Integer) As Double
        If TotalPowerDraw(DI) > 0 Then
            MainImpellerSetPowerDrawFraction = 0.001 * ImpSetPower(MainImpellerSet(DI), DI) / TotalPowerDraw(DI)
        Else
            MainImpellerSetPowerDrawFraction = 1
        End If

    End Function

    ''' <summary>
    ''' Returns the set with the highest count times power. PowerMain starts at 0 and the test is
    ''' &gt;=, so any enabled set qualifies and ties go to the highest index; -1 means no set is
    ''' enabled.
    ''' </summary>
    Public Function MainImpellerSet(DI As Integer) As Integer
        Dim MainImpellerSet_ As Integer
        Dim iset As Integer
        Dim MainN As Integer
        Dim PowerMain As Double

        MainN = -1 'onbekend
        PowerMain = 0
        For iset = 0 To 7
            If ImpSet(iset, DI) AndAlso ImpPower(iset, DI) * ImpCount(iset, DI) >= PowerMain Then
                PowerMain = ImpPower(iset, DI) * ImpCount(iset, DI)
                MainN = iset
            End If
        Next
        MainImpellerSet_ = MainN
        MainImpellerSet = MainImpellerSet_
    End Function

    ''' <summary>
    ''' Only submerged impellers contribute, and the W sum is converted to kW at the end.
    ''' </summary>
    Public Function TotalPowerDraw(DI As Integer) As Double
        'Total power input to tank in kilowatt
        Dim PDraw As Double
        Dim i As Integer
        PDraw = 0
        For i = 0 To 7
            If ImpSet(i, DI) Then
                PDraw = PDraw + ImpPower(i, DI) * ImpCountSubmergedAD(i, DI)
            End If
        Next
        TotalPowerDraw = PDraw / 1000
    End Function

    Public Function TotalPowerDrawWatt(DI As Integer) As Double
        'Total power input to tank in Watt
        Dim PDraw As Double
        Dim i As Integer
        PDraw = 0
        For i = 0 To 7
            If ImpSet(i, DI) Then
                PDraw = PDraw + ImpPower(i, DI) * ImpCountSubmergedAD(i, DI)
            End If
        Next
        TotalPowerDrawWatt = PDraw
    End Function

    ''' <summary>
    ''' Reads back the set-average flow number stored by UpdateInternalComponentsList. Returns 0
    ''' when the field is blank or not numeric.
    ''' </summary>
    Public Function ImpGasFlowNumber(s As Integer, DI As Integer) As Double
        If IsNumeric(AllData(757 + s * 17, DI)) Then
            ImpGasFlowNumber = ConvertDbl(AllData(757 + s * 17, DI))
        Else
            ImpGasFlowNumber = 0
        End If
    End Function

    ''' <summary>
    ''' Apparent viscosity in Pa·s at the impeller shear rate, always from phase 0, with inputs in
    ''' mPa·s. The power law gives K·γ^(n-1): K 100, n 0.5 and γ 25 1/s give 20 mPa·s, or 0.02 Pa·s.
    ''' The yield-stress model adds yield stress divided by shear rate.
    ''' </summary>
    Public Function ImpVisc(i As Integer, DI As Integer) As Double
        Dim Phase As Integer = 0
        Select Case ViscosityModel(Phase, DI)
            Case "Newtonian"
                ImpVisc = 0.001 * ViscAt1SmPas(Phase, DI)
            Case "Power Law"
                ImpVisc = 0.001 * (ViscAt1SmPas(Phase, DI) * ImpShear(i, DI) ^ (FlowIndex(Phase, DI) - 1))
            Case "Yield Stress"
                ImpVisc = 0.001 * (1000 * YieldStress(Phase, DI) / ImpShear(i, DI) + ViscAt1SmPas(Phase, DI) * ImpShear(i, DI) ^ (FlowIndex(Phase, DI) - 1))
            Case Else
                ImpVisc = 0.001 * ViscAt1SmPas(Phase, DI)
        End Select
    End Function

    ''' <summary>
    ''' Reads the set-average Pg/Pu stored in field 917 + 19 * s. A blank or non-numeric field, as
    ''' in ungassed runs, gives 1.
    ''' </summary>
    Public Function ImpPgPu(s As Integer, DI As Integer) As Double
        If IsNumeric(AllData(917 + s * 19, DI)) Then
            ImpPgPu = ConvertDbl(AllData(917 + s * 19, DI))
        Else
            ImpPgPu = 1
        End If
    End Function

    ''' <summary>
    ''' Impeller shear rate in 1/s. Helical and screw types use 25·N·(D/T)^0.5 times a pitch term,
    ''' anchor-like types the same without it, and all others the Metzner–Otto constant times N.
    ''' </summary>
    Public Function ImpShear(i As Integer, DI As Integer) As Double
        Dim DGrote As Double
        Select Case ImpShortNameAD(i, DI)
            Case "HELIX", "HELICAL", "HLCLANC", "HLCLANCSCR", "HLCLSCR", "AUGER"
                DGrote = ImpD(i, DI) * ImpPD(i, DI)
                ' DGrote is the pitch length D·(P/D). The bracket is pitch over the diagonal of
                ' pitch and circumference, the sine of the helix angle, raised to -0.152.
                ImpShear = 25 * ImpRPS(i, DI) * (ImpD(i, DI) / VesselEffectiveDiameter(DI)) ^ 0.5 * (DGrote / (Math.PI ^ 2 * ImpD(i, DI) * ImpD(i, DI) + DGrote * DGrote) ^ 0.5) ^ -0.152

            Case "ANCHOR", "PFANC", "ANCSCR", "GATE", "FRAME", "ANCTB", "ANCTBSCR", "MAC"
                ' Anchor example: N = 1 rps and D/T = 0.9 give 25 * 0.949, about 23.7 1/s.
                ImpShear = 25 * ImpRPS(i, DI) * (ImpD(i, DI) / VesselEffectiveDiameter(DI)) ^ 0.5
            Case Else
                ImpShear = ImpkMetznerOtto(i, DI) * ImpRPS(i, DI)

        End Select
    End Function

    ''' <summary>
    ''' Torque in N·m from P = 2·pi·N·T with N in rps: 5000 W at 2 rps gives about 398 N·m. Zero
    ''' speed returns 0 instead of dividing by zero.
    ''' </summary>
    Public Function ImpTorque(i As Integer, DI As Integer) As Double
        If ImpRPS(i, DI) > 0 Then
            ImpTorque = ImpPower(i, DI) / (2 * Math.PI * ImpRPS(i, DI))
        Else
            ImpTorque = 0
        End If
    End Function

    Public Function ImpTorqueUSA(i As Integer, DI As Integer) As Double
        ' Converts N·m to lbf·ft.
        ImpTorqueUSA = 0.7375610332 * ImpTorque(i, DI)
    End Function

    ''' <summary>
    ''' Sums one impeller per enabled set; the sum is not multiplied by impeller count or submerged
    ''' count.
    ''' </summary>
    Public Function TotalTorque(DI As Integer) As Double
        'totaal Torque in Nm
        Dim Torque As Double
        Dim i As Integer
        Torque = 0
        For i = 0 To 7
            If ImpSet(i, DI) Then
                Torque = Torque + ImpTorque(i, DI)
            End If
        Next
        TotalTorque = Torque
    End Function

    ''' <summary>
    ''' Pumping capacity Q = Nq·N·D^3. Nq 0.8, 2 rps and D 1 m give 1.6 m3/s.
    ''' </summary>
    Public Function ImpFlowRate(i As Integer, DI As Integer) As Double
        'flowrate in m3/s
        ImpFlowRate = ImpNq(i, DI) * ImpRPS(i, DI) * ImpD(i, DI) ^ 3
    End Function

    Public Function ImpFlowRateUSA(i As Integer, DI As Integer) As Double
        'flowrate in gpm
        ImpFlowRateUSA = 15850.32314 * ImpFlowRate(i, DI)
    End Function

    ''' <summary>
    ''' P = Po·rho·N^3·D^5 for one impeller. Po 1.5, rho 1000, 2 rps and D 0.5 m give 1.5 * 1000 * 8
    ''' * 0.03125 = 375 W.
    ''' </summary>
    Public Function ImpPower(i As Integer, DI As Integer) As Double
        'Power in Watt
        ImpPower = ImpPo(i, DI) * ImpRho(i, DI) * ImpRPS(i, DI) ^ 3 * ImpD(i, DI) ^ 5
    End Function

    ''' <summary>
    ''' Same formula times ImpCount, regardless of submergence.
    ''' </summary>
    Public Function ImpSetPower(i As Integer, DI As Integer) As Double
        'Power in Watt
        ImpSetPower = ImpCount(i, DI) * ImpPo(i, DI) * ImpRho(i, DI) * ImpRPS(i, DI) ^ 3 * ImpD(i, DI) ^ 5
    End Function


    ''' <summary>
    ''' Power number for set i. A set that fails OKtoCalcImpeller gets 0. Otherwise the first
    ''' matching branch applies: viscous correlation, rotor-stator curve, user-specified turbulent
    ''' Po, the HRB path, or the general product of factors. The custom power adjustment multiplies
    ''' every branch.
    ''' </summary>
    Public Function ImpPo(i As Integer, DI As Integer) As Double
        Dim j As Integer
        j = ImpInfoIndex(i, DI)

        If OKtoCalcImpeller(i, DI) Then
            If CalcViscousImpellers.CalcImpPoAsViscousImpeller(i, DI) Then
                ImpPo = CalcViscousImpellers.ImpPoViscous(i, DI)
            ElseIf ImpellerStyleAD(i, DI).ToUpper().Contains("ROTOR") Then
                ImpPo = ImpPoRotorStator(i, DI)
            ElseIf ImpTurbPoIsUserSpecified(i, DI) Then
                ' A user turbulent Po is only corrected for Reynolds number; the geometry and
                ' baffle factors are skipped.
                ImpPo = ImpTurbPoUserSpecifiedValue(i, DI) * F_Re_Po(i, DI)
            ElseIf ImpShortNameAD(i, DI) = "HRB" Then ' to pass through main calc
                ' HRB temporarily switches the set to a general straight blade, so the general
                ' correlations see that geometry, then restores the viscous horizontal-blade
                ' settings. The restore must follow, or the set would keep the straight-blade
                ' type. j was read before the switch.
                SetImpellerStyle(i, DI, "General")
                SetImpellerType(i, DI, "Straight Blade")
                SetImpellerShortname(i, DI)
                ImpPo = F_Geometry_Po(i, DI) * ImpPoTurb(i, DI) * F_Re_Po(j, ImpRey(i, DI), ImpBWR(i, DI)) * F_Baffle_Po(i, DI)
                SetImpellerStyle(i, DI, "Viscous")
                SetImpellerType(i, DI, "Horizontal-Blade")
                SetImpellerShortname(i, DI)
            Else
                ' The general case multiplies four independent factors: geometry, turbulent base
                ' Po, Reynolds and baffling. For example 1.05 * 1.3 * 1.2 * 0.9 is about 1.47.
                ImpPo = F_Geometry_Po(i, DI) * ImpPoTurb(i, DI) * F_Re_Po(j, ImpRey(i, DI), ImpBWR(i, DI)) * F_Baffle_Po(i, DI)
            End If
        Else
            ImpPo = 0
        End If
        ImpPo = ImpPo * CustomAdjustPowerNrValue(i, DI)

    End Function

    ''' <summary>
    ''' Rotor-stator power number. It uses the user turbulent Po when positive, otherwise the base
    ''' Po, as the turbulent value.
    ''' </summary>
    Public Function ImpPoRotorStator(i As Integer, DI As Integer) As Double
        Dim Nrotor As Double
        Dim Pot1r As Double
        Dim Nrotor1 As Double

        Nrotor = ImpRey(i, DI)
        If ImpTurbPoUserSpecifiedValue(i, DI) > 0 Then
            Pot1r = ImpTurbPoUserSpecifiedValue(i, DI)
        Else
            Pot1r = ImpBasePo(i, DI)
        End If
        ' At Re 0 or less the turbulent value is returned. Up to Re 1 Po is PoAtRe1 / Re, the
        ' laminar branch. From Re 100000 it is the turbulent value again.
        Select Case Nrotor
            Case Is <= 0 'geen menging
                ImpPoRotorStator = Pot1r
            Case Is <= 1
                ImpPoRotorStator = ImpPoAtRe1(i, DI) / Nrotor
            Case Is >= 100000 'voor turbulente menging geldt Po = constant
                ImpPoRotorStator = Pot1r
            ' Between those limits Po is base + (PoAtRe1 - base) / Re, which meets the laminar
            ' branch at Re 1. Base 2, PoAtRe1 50 and Re 100 give 2.48.
            Case Else
                Nrotor1 = ImpPoAtRe1(i, DI) - Pot1r
                ImpPoRotorStator = Pot1r + Nrotor1 / ImpRey(i, DI)
        End Select

    End Function

    ''' <summary>
    ''' Turbulent power number. A positive user value wins. Otherwise the base Po is multiplied by
    ''' separate ratio factors for viscous span, blade width, blade count and blade angle, and each
    ''' factor is applied only when positive.
    ''' </summary>
    Public Function ImpPoTurb(i As Integer, DI As Integer) As Double
        If ImpTurbPoIsUserSpecified(i, DI) And ImpTurbPoUserSpecifiedValue(i, DI) > 0 Then
            ImpPoTurb = ImpTurbPoUserSpecifiedValue(i, DI)
        Else
            Dim impvalue As Double
            Dim nRatio As Double
            Dim sn1 As String
            Dim sng1 As Double
            impvalue = ImpBasePo(i, DI)

            ' For viscous geometry, Po scales with the impeller span over D relative to the
            ' default span ratio. A span of 1.2 D against a default of 1.0 multiplies Po by 1.2.
            If CalcViscousImpellers.GeometryInputsAsViscousImpeller(i, DI) Then
                Dim DfltHoverDvisc As Double = ArrayImpInfoCalls.DfltHoverDviscImp(i, DI)
                If DfltHoverDvisc > 0 Then
                    nRatio = Math.Abs(ImpFirstClearance(i, DI) - ImpLastClearance(i, DI))
                    nRatio /= ImpD(i, DI)
                    nRatio /= DfltHoverDvisc
                    ' For PADL the span ratio is reduced by (1.3 - lh) / 1.3, with bottom depth
                    ' over T clamped to 0–0.1. lh = 0.1 gives 0.923.
                    If ImpShortNameAD(i, DI) = "PADL" Then
                        Dim lh As Double = BottomDepth(DI) / VesselEffectiveDiameter(DI)
                        lh = Math.Max(0, Math.Min(0.1, lh))
                        nRatio = nRatio * (1.3 - lh) / 1.3
                    End If
                    If nRatio > 0 Then impvalue *= nRatio
                End If
            End If
            ' Blade width W/D is clamped to the set's min and max, divided by the default and
            ' raised to the width exponent. W/D 0.25 against a default of 0.2 with exponent 1
            ' gives 1.25.
            If Not ImpBladeWidthFixed(i, DI) And ImpBladeWidth(i, DI) > 0 And
               ImpBladeWidthDflt(i, DI) > 0 And ImpD(i, DI) > 0 Then
                nRatio = ImpBladeWidth(i, DI) / ImpD(i, DI)
                If ImpBladeWidthMin(i, DI) > 0 Then
                    nRatio = Math.Max(nRatio, ImpBladeWidthMin(i, DI))
                End If
                If ImpBladeWidthMax(i, DI) > 0 Then
                    nRatio = Math.Min(nRatio, ImpBladeWidthMax(i, DI))
                End If
                nRatio /= ImpBladeWidthDflt(i, DI)
                nRatio = nRatio ^ ImpBladeWidthExponent(i, DI)
                If nRatio > 0 Then impvalue *= nRatio
            End If
            ' Blade count is clamped and compared the same way. Six blades against a default of
            ' four with exponent 0.8 give 1.5^0.8, about 1.38.
            If Not ImpNbladesFixed(i, DI) And ImpNbladesDefault(i, DI) > 0 And
                  ImpNrBlades(i, DI) > 0 Then
                nRatio = ImpNrBlades(i, DI)
                If ImpNbladesMin(i, DI) > 0 Then
                    nRatio = Math.Max(nRatio, ImpNbladesMin(i, DI))
                End If
                If ImpNbladesMax(i, DI) > 0 Then
                    nRatio = Math.Min(nRatio, ImpNbladesMax(i, DI))
                End If
                nRatio /= ImpNbladesDefault(i, DI)
                nRatio = nRatio ^ ImpPoNbExponent(i, DI)
                If nRatio > 0 Then impvalue *= nRatio
            End If
            ' The blade angle factor applies only when the angle is adjustable and both the angle
            ' and its default are positive.
            If Not ImpBladeAngleFixed(i, DI) And
                 ImpBladeAngle(i, DI) > 0 And ImpBladeAngleDflt(i, DI) > 0 Then
                sn1 = ImpShortNameAD(i, DI)
                If sn1 = "PBT" OrElse sn1 = "PSHR" OrElse sn1 = "MP4" OrElse sn1 = "PBTOP" Then
                    sng1 = ImpBladeAngle(i, DI)
                    ' The pitched-blade names use fixed anchors: 0.5 below 30°, log interpolation
                    ' to 1 at 45° and 1.73 at 60°, then toward a width-dependent value at 90°.
                    If sng1 < 30 Then
                        impvalue *= 0.5
                    ElseIf sng1 < 45 Then
                        impvalue *= InterpolateLogarithmicLimited(ImpBladeAngle(i, DI), 30, 0.5, 45, 1)
                    ElseIf sng1 < 60 Then
                        impvalue *= InterpolateLogarithmicLimited(ImpBladeAngle(i, DI), 45, 1, 60, 1.73)
                    Else
                        ' The 90° anchor depends on W/D. At W/D = 0.2 it is 2.96 * 0.2 / 0.167 /
                        ' 1.3, about 2.73.
                        nRatio = ImpBladeWidth(i, DI) / ImpD(i, DI)
                        nRatio = 2.96 * nRatio / 0.167 / (1.3 * (nRatio / 0.2) ^ 0.9)
                        impvalue *= InterpolateLogarithmicLimited(ImpBladeAngle(i, DI), 60, 1.73, 90, nRatio)
                    End If
                Else
                    ' Other impellers use a clamped angle ratio raised to the angle exponent, the
                    ' same pattern as width and blade count.
                    nRatio = ImpBladeAngle(i, DI)
                    If ImpBladeAngleMin(i, DI) > 0 Then
                        nRatio = Math.Max(nRatio, ImpBladeAngleMin(i, DI))
                    End If
                    If ImpBladeAngleMax(i, DI) > 0 Then
                        nRatio = Math.Min(nRatio, ImpBladeAngleMax(i, DI))
                    End If
                    nRatio /= ImpBladeAngleDflt(i, DI)
                    nRatio = nRatio ^ ImpBladeAngleExponent(i, DI)
                    If nRatio > 0 Then impvalue *= nRatio
                End If
            End If
            ImpPoTurb = impvalue
        End If
    End Function

    ''' <summary>
    ''' The baffle correction for pumping is the same as the one for power, with or without an
    ''' explicit Reynolds number.
    ''' </summary>
    Public Function F_Baffle_Nq(i As Integer, DI As Integer) As Double
        'Re constant
        F_Baffle_Nq = F_Baffle_Po(i, DI)
    End Function

    Public Function F_Baffle_Nq(i As Integer, DI As Integer, Reynolds As Double) As Double
        'Re constant
        F_Baffle_Nq = F_Baffle_Po(i, DI, Reynolds)
    End Function

    ''' <summary>
    ''' Evaluates the pumping number at the impeller's own Reynolds number. The three-argument
    ''' overload lets callers pass a different Reynolds number.
    ''' </summary>
    Public Function ImpNq(i As Integer, DI As Integer) As Double
        Dim Reynolds As Double

        Reynolds = ImpRey(i, DI)
        ImpNq = ImpNq(i, DI, Reynolds)
    End Function

    ''' <summary>
    ''' Pumping number at a given Reynolds number. Viscous impellers, except four named types, use
    ''' the viscous correlation. Hydrofoils map turbulent Po to Nq, and all others scale the base Nq
    ''' by geometry, baffle and Reynolds factors and by (PoTurb / PoBase)^(1/3).
    ''' </summary>
    Public Function ImpNq(i As Integer, DI As Integer, Reynolds As Double) As Double
        Dim NqTurb As Double
        Dim OneThird As Double
        Dim Nqreturn As Double
        Dim lb As Double

        Nqreturn = 0

        OneThird = 1 / 3
        ' SMB, MXB, UZB and ZZB are excluded from the viscous route even when their power number
        ' is viscous.
        If CalcViscousImpellers.CalcImpNqAsViscousImpeller(i, DI) AndAlso
                 (ImpShortNameAD(i, DI) <> "SMB" And ImpShortNameAD(i, DI) <> "MXB" And
                  ImpShortNameAD(i, DI) <> "UZB" And ImpShortNameAD(i, DI) <> "ZZB") Then
            Nqreturn = CalcViscousImpellers.ImpNqViscous(i, DI, Reynolds) * CustomAdjustPowerNrValue(i, DI) ^ 0.33333
            Nqreturn *= CustomAdjustPumpingNrValue(i, DI)
        Else
            If InStr(ImpellerTypeAD(i, DI), "High Efficiency") > 0 Or InStr(ImpellerTypeAD(i, DI), "Hydrofoil") > 0 Then
                Dim PoT As Double = ImpPoTurb(i, DI)
                Select Case PoT
                    ' At or below the base Po, Nq scales with the cube root of the Po ratio: 1.5
                    ' times the Po gives about 1.145 times the Nq. Above it, Nq follows anchors
                    ' 0.69 at Po 0.65, 0.75 at 0.75 and 0.85 at 1.2.
                    Case <= ImpBasePo(i, DI)
                        Nqreturn = F_Baffle_Nq(i, DI, Reynolds) * ImpBaseNq(i, DI) * F_Re_Nq(i, DI, Reynolds) * (PoT / ImpBasePo(i, DI)) ^ OneThird
                    Case <= 0.65
                        NqTurb = InterpolateLogarithmic(PoT, ImpBasePo(i, DI), ImpBaseNq(i, DI), 0.65, 0.69)
                        Nqreturn = F_Baffle_Nq(i, DI, Reynolds) * NqTurb * F_Re_Nq(i, DI, Reynolds)
                    Case <= 0.75
                        NqTurb = InterpolateLogarithmic(PoT, 0.65, 0.69, 0.75, 0.75)
                        Nqreturn = F_Baffle_Nq(i, DI, Reynolds) * NqTurb * F_Re_Nq(i, DI, Reynolds)
                    Case Else
                        NqTurb = InterpolateLogarithmic(PoT, 0.75, 0.75, 1.2, 0.85)
                        Nqreturn = F_Baffle_Nq(i, DI, Reynolds) * NqTurb * F_Re_Nq(i, DI, Reynolds)
                End Select
                Nqreturn = Nqreturn * F_Geometry_Nq(i, DI) * CustomAdjustPowerNrValue(i, DI) ^ 0.33333
                Nqreturn *= CustomAdjustPumpingNrValue(i, DI)
            ElseIf InStr(ImpellerTypeAD(i, DI), "HFoil-Wide") > 0 Then
                ' HFoil-Wide with four blades uses a fixed turbulent Nq of 0.75; other blade
                ' counts use the cube-root scaling.
                If ImpNrBlades(i, DI) = 4 Then
                    NqTurb = 0.75 'special air foil
                    Nqreturn = F_Baffle_Nq(i, DI, Reynolds) * NqTurb * F_Re_Nq(i, DI, Reynolds)
                Else
                    Nqreturn = F_Baffle_Nq(i, DI, Reynolds) * ImpBaseNq(i, DI) * F_Re_Nq(i, DI, Reynolds) _
                        * ((ImpPoTurb(i, DI) / ImpBasePo(i, DI)) ^ OneThird)
                End If
                Nqreturn = Nqreturn * F_Geometry_Nq(i, DI) * CustomAdjustPowerNrValue(i, DI) ^ 0.33333
                Nqreturn *= CustomAdjustPumpingNrValue(i, DI)
            Else
                Select Case ImpShortNameAD(i, DI)
                    ' HRB does not use the linear Reynolds factor; it uses the straight-blade
                    ' correlation with two blades.
                    Case "HRB" ' niet lineair met Reynolds
                        Nqreturn = ImpNqStraightBlade(i, DI, 2, ImpBladeWidth(i, DI), ImpD(i, DI), ImpRPS(i, DI))
                    ' MPD6 lowers base Nq linearly with blade angle, from 1 at 45° to about 0.938
                    ' at 60°.
                    Case "MPD6"
                        lb = ImpBaseNq(i, DI)
                        lb *=
                            InterpolateLinear(ImpBladeAngle(i, DI), 45, 1, 60, 0.9383972662172109)
                        Nqreturn = lb * F_Geometry_Nq(i, DI) * F_Baffle_Nq(i, DI, Reynolds) * F_Re_Nq(i, DI, Reynolds) *
                                     ((ImpPoTurb(i, DI) / ImpBasePo(i, DI)) ^ OneThird)
                    Case Else
                        Nqreturn = F_Geometry_Nq(i, DI) * F_Baffle_Nq(i, DI, Reynolds) *
                                    ImpBaseNq(i, DI) * F_Re_Nq(i, DI, Reynolds) * ((ImpPoTurb(i, DI) /
                                    ImpBasePo(i, DI)) ^ OneThird)
                End Select
                ' The pitched-blade names lose pumping above 50°, falling by log interpolation to
                ' 0.577 at 90°.
                If ImpShortNameAD(i, DI) = "PBT" OrElse ImpShortNameAD(i, DI) = "PSHR" OrElse
                   ImpShortNameAD(i, DI) = "MP4" OrElse ImpShortNameAD(i, DI) = "PBTOP" OrElse
                   ImpShortNameAD(i, DI) = "SWPP" Then
                    If ImpBladeAngle(i, DI) > 50 Then
                        Nqreturn *= InterpolateLogarithmicLimited(ImpBladeAngle(i, DI), 50, 1, 90, 0.577)
                    End If
                End If
                ' Nq scales with the cube root of Po, so the custom power adjustment enters as its
                ' cube root, before the separate pumping adjustment.
                Nqreturn *= CustomAdjustPowerNrValue(i, DI) ^ 0.33333
                Nqreturn *= CustomAdjustPumpingNrValue(i, DI)
            End If
        End If
        ImpNq = Nqreturn
    End Function

    Public Function F_Re_Nq(i As Integer, DI As Integer) As Double
        Dim Reynolds As Double
        Reynolds = ImpRey(i, DI)
        F_Re_Nq = F_Re_Nq(i, DI, Reynolds)
    End Function

    ''' <summary>
    ''' Reynolds factor for Nq: a tanh step in log10(0.75·Re), clamped to 1..10000, gives lf from 0
    ''' to 1. At 0.75·Re = 100, lf is 0.5; at 10000 and above, lf is 1.
    ''' </summary>
    Public Function F_Re_Nq(i As Integer, DI As Integer, xReynolds As Double) As Double
        Dim ImpNqV As Double
        Dim lf As Double
        Dim lb As Double
        'semilog correlation
        lf = Math.Log10(Math.Max(Math.Min(0.75 * xReynolds, 10000), 1)) - 2
        lf /= 2
        lf *= 1.5
        lf = Math.Tanh(lf)
        lf /= Math.Tanh(1.5)
        lf = (lf + 1) / 2

        lb = ImpBaseNq(i, DI)
        ImpNqV = ImpNqRe1(i, DI)

        ' Blends from ImpNqRe1 at low Re to the base Nq and divides by the base. With ImpNqRe1 at
        ' 0.1 of base and lf 0.5, the factor is 0.55; in the turbulent limit it is 1.
        F_Re_Nq = (ImpNqV + lf * (lb - ImpNqV)) / lb

    End Function

    ''' <summary>
    ''' Nq at Re about 1, as a fraction of base Nq.
    ''' </summary>
    Public Function ImpNqRe1(i As Integer, DI As Integer) As Double
        Dim lb As Double

        lb = ImpBasePo(i, DI)
        ' Radial-like impellers (dispersers, base Po 2 or more, radial pumping or with a disk) use
        ' 0.15 - 0.018·Po, with Po clamped 0.3 to 5. Po 5 gives 0.06 of base Nq.
        If (ImpellerStyleAD(i, DI) = "Dispersers" Or lb >= 2 Or ImpDfltPumpDir(i, DI) = "Radial" Or ImpHasDisk(i, DI)) Then
            lb = Math.Min(5, lb)
            lb = Math.Max(0.3, lb)
            ImpNqRe1 = (0.15 - 0.018 * lb) * ImpBaseNq(i, DI)
        Else
            ' Axial impellers use a linear fall from 0.2 at Po 1 to 0.06 at Po 5; Po 3 gives 0.13.
            lb = Math.Max(1, lb)
            lb = Math.Min(5, lb)
            ImpNqRe1 = (InterpolateLinear(lb, 1, 0.2, 5, 0.06) * ImpBaseNq(i, DI))
        End If
    End Function

    ''' <summary>
    ''' Re = rho·N·D²/mu, with mu the larger of the impeller viscosity and the slurry viscosity. Rho
    ''' 1000, 2 rps, D 0.5 m and mu 0.001 Pa·s give 500000.
    ''' </summary>
    Public Function ImpRey(i As Integer, DI As Integer) As Double
        ImpRey = ImpRho(i, DI) * ImpRPS(i, DI) * ImpD(i, DI) * ImpD(i, DI) / Math.Max(ImpVisc(i, DI), SlurryViscosityADin_Pa_s(DI))
    End Function

    ''' <summary>
    ''' N = 2 rps and D = 0.5 m give 0.204.
    ''' </summary>
    Public Function ImpFroude(i As Integer, DI As Integer) As Double
        'Froude = Rotational speed rps ^ 2 * Diameter / g 
        ImpFroude = ImpRPS(i, DI) * ImpRPS(i, DI) * ImpD(i, DI) / 9.81
    End Function

    '-------------------------
    '   general function
    Public Function F_Baffle_Po(i As Integer, DI As Integer, xReynolds As Double) As Double
        ' Baffle factor on Po at a given Reynolds number. Rotor-stator styles get 1. Others get 1
        ' at low Re, the full turbulent factor from Re 15000, and log interpolation between.
        Dim Po2 As Double
        Dim lPo As Double
        Dim ImfX1 As Double
        Dim ImfX2 As Double

        Select Case ImpellerStyleAD(i, DI)
            Case "Rotor-Stator", "Colloid Mill", "Rotor Stator"
                F_Baffle_Po = 1
            Case Else
                lPo = xReynolds
                ' The low-Re limit is 250 for the RDT, VRDT, VBT and HRB correlations and 100
                ' otherwise.
                Select Case ImpfReCorrelation(i, DI)
                    Case "RDT", "VRDT", "VBT", "HRB"
                        ImfX1 = 250
                        ImfX2 = 15000
                    Case Else
                        ImfX1 = 100
                        ImfX2 = 15000
                End Select
                If lPo <= ImfX1 Then
                    F_Baffle_Po = 1
                Else
                    Po2 = F_Baffle_Po_Turbulent(i, DI)
                    If lPo >= ImfX2 Then
                        F_Baffle_Po = Po2
                    Else
                        F_Baffle_Po = InterpolateLogarithmic(lPo, ImfX1, 1, ImfX2, Po2)
                    End If
                End If

        End Select

    End Function

    Public Function F_Baffle_Po(i As Integer, DI As Integer) As Double
        Dim Reynolds As Double
        Reynolds = ImpRey(i, DI)
        F_Baffle_Po = F_Baffle_Po(i, DI, Reynolds)

    End Function

    ''' <summary>
    ''' Turbulent baffle factor. It is 1 for side-entering drives, rectangular or horizontal
    ''' cylindrical vessels, D/T of 0.05 or less, and 3.33 or more effective baffles. Otherwise it
    ''' is interpolated between the fully unbaffled value and 1.
    ''' </summary>
    Public Function F_Baffle_Po_Turbulent(i As Integer, DI As Integer) As Double
        Dim ImpdtValue As Double
        Dim EffBaffles As Double
        Dim VortexPo As Double
        Dim VortexEff As Double
        Dim RigidPo As Double

        ImpdtValue = ImpDT(i, DI)
        If (DriveStyle(ImpConnectedDrive(i, DI), DI) = "Side Entering" Or VesselStyle(DI) = "Rectangular" Or VesselStyle(DI) = "Cylindrical - Horizontal" Or ImpdtValue <= 0.05) Then
            F_Baffle_Po_Turbulent = 1
        Else
            EffBaffles = EffectiveBafflesAD(DI)
            If EffBaffles >= 3.33 Then
                F_Baffle_Po_Turbulent = 1
            Else
                ' The unbaffled value is reduced less for off-centre shafts, through the eccentric
                ' factor. The interpolation then fades it toward 1 as D/T drops: with VortexPo
                ' 0.4, D/T 0.125 gives 0.7.
                VortexPo = ImpfUnbaffled(i, DI) * F_Eccentric_Po_Turbulent(i, DI)
                'Lineaire interpolatie tussen 0.05 en 0.2
                VortexPo = InterpolateLinearLimited(ImpdtValue, 0.05, 1, 0.2, VortexPo)

                If EffBaffles <= 0 Then 'no baffles
                    F_Baffle_Po_Turbulent = VortexPo
                Else
                    Dim PfaudlerPo As Double
                    ' For one lined impeller style a dedicated function takes over, whenever it
                    ' returns a positive value.
                    If ImpellerStyleAD(i, DI) = "Pfaudler" Then
                        PfaudlerPo = CalcManufacturerG.F_Baffle_Po_Turbulent_Pfaudler(i, DI)
                        If PfaudlerPo > 0 Then
                            F_Baffle_Po_Turbulent = PfaudlerPo
                            Exit Function
                        End If
                    End If

                    ' Anchor values for partial baffling are read from bands of VortexPo. VortexPo
                    ' 0.4 gives RigidPo about 0.849 and VortexEff about 0.939.
                    Select Case VortexPo
                        Case Is >= 0.51
                            RigidPo = Math.Max(0.88, VortexPo)
                            VortexEff = Math.Max(0.97, VortexPo)
                        Case Is >= 0.37
                            RigidPo = InterpolateLinear(VortexPo, 0.37, 0.84, 0.51, 0.88)
                            VortexEff = InterpolateLinear(VortexPo, 0.37, 0.93, 0.51, 0.97)
                        Case Is >= 0.23
                            RigidPo = InterpolateLinear(VortexPo, 0.23, 0.62, 0.37, 0.84)
                            VortexEff = InterpolateLinear(VortexPo, 0.23, 0.88, 0.37, 0.93)
                        Case Else
                            RigidPo = Math.Max(0.62, VortexPo)
                            VortexEff = Math.Max(0.88, VortexPo)
                    End Select
                    ' Piecewise linear in effective baffles: VortexPo at 0, RigidPo at 0.8325
                    ' (3.33 / 4), VortexEff at 1.665 (3.33 / 2) and 1 at 3.33. With the anchors
                    ' above, 2.5 effective baffles give about 0.969.
                    Select Case EffBaffles
                        Case Is <= 0.8325
                            F_Baffle_Po_Turbulent = InterpolateLinear(EffBaffles, 0, VortexPo, 0.8325, RigidPo)
                        Case Is <= 1.665
                            F_Baffle_Po_Turbulent = InterpolateLinear(EffBaffles, 0.8325, RigidPo, 1.665, VortexEff)
                        Case Else
                            F_Baffle_Po_Turbulent = InterpolateLinear(Math.Min(EffBaffles, 3.33), 1.665, VortexEff, 3.33, 1)
                    End Select
                End If

            End If

        End If
    End Function

    ''' <summary>
    ''' Geometry factor on Po from D/T and C/D. It is 1 for excluded styles, missing or disabled
    ''' impellers, and Re below 100.
    ''' </summary>
    Public Function F_Geometry_Po(i As Integer, DI As Integer) As Double

        If (ImpellerStyleAD(i, DI) = "Pfaudler" Or ImpellerStyleAD(i, DI) = "Viscous" Or
          ImpellerStyleAD(i, DI).Contains("Rotor") Or ImpellerStyleAD(i, DI).Contains("Colloid") Or
          ImpD(i, DI) <= 0 Or Not ImpSet(i, DI) Or
          ImpCount(i, DI) < 1) Then
            F_Geometry_Po = 1
            Exit Function
        End If
        If ImpRey(i, DI) < 100 Then
            F_Geometry_Po = 1
            Exit Function
        End If

        Dim impvalue As Double
        Dim f1 As Double
        Dim f2 As Double
        Dim ReFeff As Double
        f1 = F_DoverT_Po(i, DI)
        f2 = F_CoverD_Po(i, DI)
        ' The two factors are multiplied and capped at 1.25, divided by the Reynolds factor when
        ' that exceeds 1, then clamped to 1..1.25. Factors 1.1 and 1.05 with a Reynolds factor of
        ' 1.2 give 1.155 / 1.2, which is lifted to 1.
        impvalue = Math.Min(f1 * f2, 1.25)
        ReFeff = F_Re_Po(i, DI)

        If ReFeff > 1 Then impvalue /= ReFeff
        impvalue = Math.Min(1.25, Math.Max(1, impvalue))
        F_Geometry_Po = impvalue

    End Function

    ''' <summary>
    ''' Above D/T 0.55, Po rises as (D/T / 0.55)^0.5, clamped to 1..1.15. D/T 0.65 gives about
    ''' 1.087.
    ''' </summary>
    Public Function F_DoverT_Po(i As Integer, DI As Integer) As Double

        Dim f1 As Double
        f1 = ImpDT(i, DI)
        If f1 <= 0.55 Then
            F_DoverT_Po = 1
        Else

            Dim impvalue As Double
            impvalue = (f1 / 0.55) ^ 0.5
            impvalue = Math.Min(1.15, Math.Max(1, impvalue))
            F_DoverT_Po = impvalue
        End If
    End Function

    ''' <summary>
    ''' Bottom-clearance boost, for down-pumping impellers only. C/D of 0.5 or more gives 1, below
    ''' 1/8 the cap of 1.15 applies, and between the value is (C/D / 0.5)^-0.1.
    ''' </summary>
    Public Function F_CoverD_Po(i As Integer, DI As Integer) As Double

        If ImpPumpDir(i, DI).ToUpper() <> "DOWN" Then
            F_CoverD_Po = 1
        Else

            Dim f2 As Double
            f2 = ImpLowestClearance(i, DI) / ImpD(i, DI)
            If f2 >= 0.5 Then
                F_CoverD_Po = 1
            Else

                Dim impvalue As Double
                If f2 < 1 / 8 Then
                    impvalue = 1.15
                Else
                    impvalue = (f2 / 0.5) ^ (-0.1)
                End If
                ' Clamped to 1..1.15 and then spread over the set's impellers. C/D 0.25 gives
                ' 2^0.1, about 1.072, which becomes 1 + 0.072 / 2 = 1.036 with two impellers.
                impvalue = Math.Min(1.15, Math.Max(1, impvalue))
                'deel effect over aantal impellers
                impvalue = 1 + (impvalue - 1) / ImpCount(i, DI)
                ' Above a 70° adjustable blade angle the boost tapers linearly to 1 at 90°.
                If Not ImpBladeAngleFixed(i, DI) And ImpBladeAngle(i, DI) > 70 Then
                    impvalue = InterpolateLinearLimited(ImpBladeAngle(i, DI), 70, impvalue,
                                                                           90, 1)
                End If
                F_CoverD_Po = impvalue
            End If
        End If
    End Function

    ''' <summary>
    ''' Geometry factor on Nq. Above D/T 0.55 it falls as (D/T / 0.55)^-0.5, clamped to 0.5..1; D/T
    ''' 0.65 gives about 0.92.
    ''' </summary>
    Public Function F_Geometry_Nq(i As Integer, DI As Integer) As Double
        If (CalcViscousImpellers.CalcImpNqAsViscousImpeller(i, DI) Or
      ImpellerStyleAD(i, DI).Contains("Rotor") Or ImpellerStyleAD(i, DI).Contains("Colloid") Or
          ImpD(i, DI) <= 0 Or Not ImpSet(i, DI) Or
          ImpCount(i, DI) < 1) Then

            F_Geometry_Nq = 1
            Exit Function
        End If

        Dim f1 As Double
        f1 = ImpDT(i, DI)
        If f1 <= 0.55 Then
            F_Geometry_Nq = 1
        Else
            Dim impvalue As Double
            impvalue = (f1 / 0.55) ^ -0.5
            impvalue = Math.Min(1.0, Math.Max(0.5, impvalue))
            F_Geometry_Nq = impvalue
        End If
    End Function

    ''' <summary>
    ''' The thrust factor is the square of the Nq geometry factor, so 0.92 becomes about 0.846. It
    ''' is 1 when no thrust method is set.
    ''' </summary>
    Public Function F_Geometry_Nthrust(i As Integer, DI As Integer) As Double

        If (ArrayImpInfoCalls.ThrustCalcMethod(i, DI).Trim = "" Or ImpD(i, DI) <= 0 Or Not ImpSet(i, DI) Or
          ImpCount(i, DI) < 1) Then

            F_Geometry_Nthrust = 1
            Exit Function
        End If

        F_Geometry_Nthrust = F_Geometry_Nq(i, DI) ^ 2

    End Function

    ''' <summary>
    ''' Off-centre correction on the unbaffled factor Fi. The result multiplied by Fi is 1 - (1 -
    ''' Fi)·exp(k·x), with x = |offset| / T, and the coefficient k runs from -6 at Fi 0.3 to -8 at
    ''' Fi 0.7.
    ''' </summary>
    Public Function F_Eccentric_Po_Turbulent(i As Integer, DI As Integer) As Double
        If DriveStyle(ImpConnectedDrive(i, DI), DI) = "Side Entering" Then
            F_Eccentric_Po_Turbulent = 1
        Else
            Dim Fi As Double
            Dim Fiv As Double
            Dim Fea As Double
            Dim lx As Double
            Dim impvalue As Double

            lx = Math.Abs(DriveOffCenter(ImpConnectedDrive(i, DI), DI) / VesselEffectiveDiameter(DI))
            If lx < 0.001 Then
                F_Eccentric_Po_Turbulent = 1
                Exit Function
            End If

            Fi = ArrayImpInfoCalls.ImpfUnbaffled(i, DI)
            If Fi <= 0.3 Then
                Fiv = -6
            ElseIf Fi >= 0.7 Then
                Fiv = -8
            Else
                Fiv = InterpolateLinear(ArrayImpInfoCalls.ImpfUnbaffled(i, DI), 0.3, -6, 0.7, -8)
            End If

            ' Fi 0.5 gives k = -7. At x = 0.1, 1 - 0.5·exp(-0.7) is about 0.752, and dividing by
            ' Fi returns about 1.50. Offsets below 0.001·T return 1.
            Fea = Math.Exp(Fiv * lx)
            impvalue = 1 - ArrayImpInfoCalls.ImpfUnbaffled(i, DI)
            impvalue = 1 - impvalue * Fea
            Fea = impvalue / ArrayImpInfoCalls.ImpfUnbaffled(i, DI)

            F_Eccentric_Po_Turbulent = Fea

        End If
    End Function

    ''' <summary>
    ''' Stores the current EffectiveBaffles result in AllData(1898); EffectiveBaffles also writes
    ''' that field itself.
    ''' </summary>
    Public Sub UpdateEffectiveBafflesValue(DI As Integer)
        AllData(1898, DI) = CStr(EffectiveBaffles(DI))
    End Sub

    ''' <summary>
    ''' Sums baffle counts weighted by style efficiency, adds coil and dip-tube contributions, and
    ''' applies a floor for non-cylindrical vessels. The result also goes into AllData(1898).
    ''' </summary>
    Public Function EffectiveBaffles(DI As Integer) As Double
        Dim TotalBaffles As Double
        Dim i As Integer
        Dim efficiencyValue As Double
        TotalBaffles = 0
        For i = 0 To 3
            ' Only baffle sets whose bottom, plus the bottom-head depth, lies below the operating
            ' level count.
            If BaffleSet(i, DI) And BaffleBottom(i, DI) + BottomDepth(DI) < LevelOperating(DI) Then
                Select Case BaffleStyle(i, DI)
                    Case "None"
                        efficiencyValue = 0
                    Case "Fin Baffle"
                        efficiencyValue = 0.64
                    Case "H-Style"
                        efficiencyValue = 0.64
                    Case "d-Style", "D-Style"
                        efficiencyValue = 0.64
                    Case "Finger", "Finger (2)"
                        efficiencyValue = 0.61
                    Case "Finger (3)"
                        efficiencyValue = 0.62
                    Case "Finger (4)"
                        efficiencyValue = 0.63
                    Case "Round Pipe"
                        efficiencyValue = 0.55
                    Case "Flattened Pipe"
                        efficiencyValue = 0.65
                    Case "Concave"
                        efficiencyValue = 0.76
                    Case "Standard Flat", "Flat - T/10", "Flat - T/12", "Flat - T/24", "Flat - T/40", "Flat - T/48", "Flat - Vortex", "Flat - Drawdown", "Flat - Extended"
                        ' Flat styles use the wetted-area ratio from FlatBaffleEfficiency;
                        ' unlisted styles count as fully effective.
                        efficiencyValue = FlatBaffleEfficiency(i, DI)

                    Case Else
                        efficiencyValue = 1
                End Select
                TotalBaffles = TotalBaffles + BaffleCount(i, DI) * efficiencyValue
            End If
        Next

        If HeatTransfer(DI) Then
            TotalBaffles += EffectiveBafflesFromCoils(DI)
        End If

        'dip tube sparger as baffle
        If GasDispersion(DI) Then
            ' Each dip-tube sparger set adds 0.55, once per set regardless of sparger count. Four
            ' round-pipe baffles (2.2) plus one dip-tube set give 2.75.
            For i = 0 To 3
                If SpargerSet(i, DI) And SpargerStyle(i, DI) = "Dip Tube" Then
                    TotalBaffles += 0.55
                End If
            Next
        End If

        'rectangular tanks
        If VesselStyle(DI) = "Rectangular" Or VesselStyle(DI) = "Cylindrical - Horizontal" Then
            ' Rectangular and horizontal cylindrical vessels count at least 2.5 effective baffles,
            ' whatever is installed.
            TotalBaffles = Math.Max(TotalBaffles, 2.5)
        End If

        AllData(1898, DI) = CStr(TotalBaffles)
        EffectiveBaffles = TotalBaffles
    End Function

    ''' <summary>
    ''' Converts submerged internal-coil area into equivalent baffles. Returns 0 without heat
    ''' transfer or internals, and with helical coils.
    ''' </summary>
    Public Function EffectiveBafflesFromCoils(DI As Integer) As Double
        If Not HeatTransfer(DI) Or Not HeatInternals(DI) Or HeatHelicalCoils(DI) Then
            Return 0
        End If

        Dim HeightTotal As Double
        Dim AreaTotal As Double
        ' HeightTotal holds an area: a T/12 wide strip over the wetted height above the head, less
        ' T/24. T 2 m, level 2.5 m and head 0.2 m give about 0.369 m2.
        HeightTotal = VesselEffectiveDiameter(DI) / 12 * (LevelOperating(DI) - BottomDepth(DI) - VesselEffectiveDiameter(DI) / 24)
        AreaTotal = CalcHeatTransferRates.HeatInternalsAreaSubmerged(DI)
        If AreaTotal <= 0 Or HeightTotal <= 0 Then
            EffectiveBafflesFromCoils = 0
        Else
            ' Plate coils, vertical tubes and corkscrews count a half, a quarter and an eighth of
            ' their area; each applicable division is applied in turn.
            If HeatPlateCoils(DI) Then
                AreaTotal /= 2
            End If
            If HeatVerticalTubes(DI) Then
                AreaTotal /= 4
            End If
            If HeatCorkscrews(DI) Then
                AreaTotal /= 8
            End If
            Dim BaffleArea As Double
            BaffleArea = AreaTotal
            ' 3 m2 of vertical tubes gives 0.75 / 0.369, about 2.03 equivalent baffles.
            EffectiveBafflesFromCoils = BaffleArea / HeightTotal
        End If

    End Function

    ''' <summary>
    ''' Flat-baffle efficiency is the wetted baffle area over a reference T/12 strip, clamped to
    ''' 0..1. A baffle whose bottom is at or above the level gives 0.
    ''' </summary>
    Public Function FlatBaffleEfficiency(i As Integer, DI As Integer) As Double

        If BaffleBottom(i, DI) + BottomDepth(DI) >= LevelOperating(DI) Then
            FlatBaffleEfficiency = 0
            Exit Function
        End If

        Dim TotalHeatArea As Double
        TotalHeatArea = VesselEffectiveDiameter(DI) / 12 * (LevelOperating(DI) - BottomDepth(DI) - VesselEffectiveDiameter(DI) / 24)

        If TotalHeatArea <= 0 Then
            FlatBaffleEfficiency = 1
        Else
            Dim BevlL As Double
            Dim BevlH As Double
            Dim Hbevl As Double
            Dim Abevl As Double
            Select Case VesselStyleAD(DI)
                Case "Cylindrical - Multilevel"
                    ' In a multilevel vessel, the baffle's vertical span is offset by the
                    ' straight-side heights of the levels below its set index.
                    Select Case i
                        Case 0
                            BevlL = BottomDepth(DI) + StraightSide(2, DI) + StraightSide(1, DI) + BaffleBottom(i, DI)
                            BevlH = BottomDepth(DI) + StraightSide(3, DI) + StraightSide(2, DI) + StraightSide(1, DI) - BaffleTop(i, DI)
                        Case 1
                            BevlL = BottomDepth(DI) + StraightSide(1, DI) + BaffleBottom(i, DI)
                            BevlH = BottomDepth(DI) + StraightSide(2, DI) + StraightSide(1, DI) - BaffleTop(i, DI)
                        Case 2
                            BevlL = BottomDepth(DI) + BaffleBottom(i, DI)
                            BevlH = BottomDepth(DI) + StraightSide(2, DI) - BaffleTop(i, DI)
                        Case Else
                            BevlL = BottomDepth(DI) + BaffleBottom(i, DI)
                            BevlH = BottomDepth(DI) + StraightSideTotalHeight(DI) - BaffleTop(i, DI)
                    End Select
                Case Else
                    BevlL = BottomDepth(DI) + BaffleBottom(i, DI)
                    BevlH = BottomDepth(DI) + StraightSideTotalHeight(DI) - BaffleTop(i, DI)
            End Select
            ' The extended style starts half a bottom-head depth lower.
            If BaffleStyle(i, DI) = "Flat - Extended" Then
                BevlL -= 0.5 * BottomDepth(DI)
            End If
            ' Both ends are capped at the operating level, so a baffle above the liquid has zero
            ' wetted height.
            BevlL = Math.Min(LevelOperating(DI), BevlL)
            BevlH = Math.Min(LevelOperating(DI), BevlH)

            Hbevl = Math.Max(0, BevlH - BevlL)
            Abevl = BaffleWidth(i, DI) * Hbevl
            FlatBaffleEfficiency = Math.Max(0, Math.Min(1, Abevl / TotalHeatArea))
        End If
    End Function

    ''' <summary>
    ''' Converts a Po Reynolds factor into an Nq factor as factor^-1.5, with the factor floored at 1
    ''' so the result never exceeds 1. 1.21 gives about 0.751.
    ''' </summary>
    Public Function F_Re_Nq_From_F_Re_Po(F_Re_Po As Double) As Double

        F_Re_Po = Math.Max(1, F_Re_Po)
        F_Re_Nq_From_F_Re_Po = F_Re_Po ^ -1.5

    End Function

    ''' <summary>
    ''' Two-part version: below 1.3 the exponent is -0.67, above it 1.3^-0.17 times factor^-0.5.
    ''' Both parts give 1.3^-0.67 at 1.3.
    ''' </summary>
    Public Function F_Re_Nq_From_F_Re_Po_OLD(F_Re_Po As Double) As Double

        F_Re_Po = Math.Max(1, F_Re_Po)
        Dim impvalue As Double
        If F_Re_Po < 1.3 Then
            impvalue = F_Re_Po ^ -0.67
        Else
            impvalue = 1.3 ^ -0.17 * F_Re_Po ^ -0.5
        End If
        F_Re_Nq_From_F_Re_Po_OLD = impvalue
    End Function

    ''' <summary>
    ''' Looks up the info index, Reynolds number and blade width ratio for set i and passes them on.
    ''' </summary>
    Public Function F_Re_Po(i As Integer, DI As Integer) As Double
        F_Re_Po = F_Re_Po(ImpInfoIndex(i, DI), ImpRey(i, DI), ImpBWR(i, DI))
    End Function

    ''' <summary>
    ''' Reynolds factor on Po, as Po(Re) / Po(100000), with Po(Re) = A/Re + B + C/(1000 + Re). It is
    ''' 1 at Re 100000 and above and at Re near zero. For A 50, B 1 and C 0, Re 50 gives 2 / 1.0005,
    ''' about 2.0.
    ''' </summary>
    Public Function F_Re_Po(ImpIndex As Integer, Rey As Double, BWRatio As Double) As Double
        Dim Lone As Double
        Dim LOther As Double
        Dim LoneL As Double
        Dim LoneAt5 As Double
        Dim LTurbulent As Double
        Dim ln As Double
        Dim Bn As Double

        If (Rey >= 100000 Or Rey <= 1.0E-20) Then
            F_Re_Po = 1
            Exit Function
        End If
        ' For the HEF and HYD correlations, the coefficient row is chosen by blade width ratio
        ' bands above 0.47, 0.32 and 0.21, or below, instead of by the impeller's own index.
        If ArrayImpInfoCalls.ImpfReCorrelation(ImpIndex) = "HEF" Or
             ArrayImpInfoCalls.ImpfReCorrelation(ImpIndex) = "HYD" Then

            Select Case BWRatio
                Case Is > 0.47
                    Bn = ArrayImpInfoCalls.ImpfReA(58)
                    LOther = ArrayImpInfoCalls.ImpfReB(58)
                    LoneL = ArrayImpInfoCalls.ImpfReC(58)
                Case Is > 0.32
                    Bn = ArrayImpInfoCalls.ImpfReA(57)
                    LOther = ArrayImpInfoCalls.ImpfReB(57)
                    LoneL = ArrayImpInfoCalls.ImpfReC(57)
                Case Is > 0.21
                    Bn = ArrayImpInfoCalls.ImpfReA(54)
                    LOther = ArrayImpInfoCalls.ImpfReB(54)
                    LoneL = ArrayImpInfoCalls.ImpfReC(54)
                Case Else
                    Bn = ArrayImpInfoCalls.ImpfReA(52)
                    LOther = ArrayImpInfoCalls.ImpfReB(52)
                    LoneL = ArrayImpInfoCalls.ImpfReC(52)
            End Select
        Else
            Bn = ArrayImpInfoCalls.ImpfReA(ImpIndex)
            LOther = ArrayImpInfoCalls.ImpfReB(ImpIndex)
            LoneL = ArrayImpInfoCalls.ImpfReC(ImpIndex)
        End If
        ' Below Re 5 the curve switches to pure 1/Re from its value at 5, so Re 2 gives 5·Po(5)/2.
        If Rey >= 5 Then
            Lone = Bn / Rey + LOther + LoneL / (1000 + Rey)
        Else
            LoneAt5 = Bn / 5 + LOther + LoneL / 1005
            Lone = (5 * LoneAt5 / Rey)
        End If
        LTurbulent = Bn / 100000 + LOther + LoneL / 101000 'turbulente limiet
        ' Non-radial impellers are floored at 1; radial ones may fall below 1 in the transitional
        ' range.
        If UCase(ArrayImpInfoCalls.ImpDfltPumpDir(ImpIndex)) <> "RADIAL" Then
            F_Re_Po = Math.Max(1, Lone / LTurbulent)
        Else
            F_Re_Po = (Lone / LTurbulent)
        End If
        ' When PoAtRe1 is known, it takes over below Re 5. The factor is (PoAtRe1 / base) / Re up
        ' to Re 1, then interpolated to the curve's value at 5.
        If Rey < 5 And ArrayImpInfoCalls.ImpPoAtRe1(ImpIndex) > 0 Then
            ln = ArrayImpInfoCalls.ImpPoAtRe1(ImpIndex) / ArrayImpInfoCalls.ImpBasePo(ImpIndex)
            LoneAt5 /= LTurbulent
            If Rey <= 1 Then
                F_Re_Po = ln / Rey
            Else
                F_Re_Po = InterpolateLogarithmic(Rey, 1, ln, 5, LoneAt5)
            End If

        End If

    End Function


    ''' <summary>
    ''' Heat-transfer rate per mass as display text. Blank without heat transfer, with zero mass or
    ''' with zero rate.
    ''' </summary>
    Public Function HtrMassUngassedString(DI As Integer) As String
        If (Not HeatTransfer(DI) Or WeightTotal(DI) <= 0 Or HTRateTotal(DI) = 0) Then
            HtrMassUngassedString = ""
        Else
            Dim V As Double
            If MetricUnits Then
                V = HTRateTotal(DI) / WeightTotal(DI)
            Else
                ' Non-metric output converts W to BTU/h and kg to lb.
                V = HTRateTotal(DI) * 3.4121412 / (WeightTotal(DI) * 2.204622622)
            End If
            HtrMassUngassedString = InterfacePrettyNumbers.PFN(V)
        End If

    End Function

    ''' <summary>
    ''' Gassed counterpart; it also needs gas dispersion to be on.
    ''' </summary>
    Public Function HtrMassGassedString(DI As Integer) As String
        If (Not HeatTransfer(DI) Or WeightTotal(DI) <= 0 Or
            Not GasDispersion(DI) Or HTRateTotalGassed(DI) = 0) Then
            HtrMassGassedString = ""
        Else
            Dim V As Double
            If MetricUnits Then
                V = HTRateTotalGassed(DI) / WeightTotal(DI)
            Else
                V = HTRateTotalGassed(DI) * 3.4121412 / (WeightTotal(DI) * 2.204622622)
            End If

            HtrMassGassedString = InterfacePrettyNumbers.PFN(V)

        End If

    End Function

    ''' <summary>
    ''' Liquid mass from liquid volume and phase-0 density.
    ''' </summary>
    Public Function WeightOfLiquid(DI As Integer) As Double
        Return VolumeOfLiquid(DI) * Density(0, DI)
    End Function

    Public Function WeightOfLiquidTekst(DI As Integer) As String
        If MetricUnits Then
            Return InterfacePrettyNumbers.PFN(WeightOfLiquid(DI))
        Else
            Return InterfacePrettyNumbers.PFN(WeightOfLiquid(DI) * 2.204622622)
        End If
    End Function


    ''' <summary>
    ''' Total mass adds the solids only when solid suspension is on.
    ''' </summary>
    Public Function WeightTotal(DI As Integer) As Double
        If SolidSuspension(DI) Then
            WeightTotal = WeightOfLiquid(DI) + SolidWeight(DI)
        Else
            WeightTotal = WeightOfLiquid(DI)
        End If
    End Function

    Public Function WeightTotalTekst(DI As Integer) As String
        If MetricUnits Then
            Return InterfacePrettyNumbers.PFN(WeightTotal(DI))
        Else
            Return InterfacePrettyNumbers.PFN(WeightTotal(DI) * 2.204622622)
        End If
    End Function

    ''' <summary>
    ''' Area of a circular segment of depth h in a circle of the given diameter. Depth 0 gives 0 and
    ''' a depth of D or more gives the full circle.
    ''' </summary>
    Public Function AreaCircleSegment(Diameter As Double, h As Double) As Double
        Dim r As Double
        Dim s As Double
        r = Diameter / 2
        If h <= 0 Then
            AreaCircleSegment = 0
        ElseIf h >= Diameter Then
            AreaCircleSegment = Math.PI * r * r
        ElseIf h = r Then
            AreaCircleSegment = Math.PI * r * r / 2
        ElseIf h < r Then
            ' For h below the radius, r²·acos(1 - h/r) - (r - h)·sqrt(r² - (r - h)²). D 2 and h
            ' 0.5 give 1.047 - 0.433, about 0.614.
            AreaCircleSegment = r * r * Math.Acos(1 - h / r) - (r - h) * (r * r - (r - h) * (r - h)) ^ 0.5
        Else
            ' Above the radius, the segment on the other side is subtracted from the full circle:
            ' h 1.5 gives pi - 0.614, about 2.527.
            h = Diameter - h
            s = r * r * Math.Acos(1 - h / r) - (r - h) * (r * r - (r - h) * (r - h)) ^ 0.5
            AreaCircleSegment = Math.PI * r * r - s
        End If
    End Function

    ''' <summary>
    ''' Chord width at depth h: D at half depth and 0 at either extreme. D 2 and h 0.5 give
    ''' 2·sqrt(0.75), about 1.73.
    ''' </summary>
    Public Function ChordCircleSegment(Diameter As Double, h As Double) As Double
        Dim r As Double
        r = Diameter / 2
        If h <= 0 Then
            ChordCircleSegment = 0
        ElseIf h >= Diameter Then
            ChordCircleSegment = 0
        ElseIf h = r Then
            ChordCircleSegment = Diameter
        ElseIf h < r Then
            ChordCircleSegment = 2 * (r * r - (r - h) * (r - h)) ^ 0.5
        Else
            h = Diameter - h
            ChordCircleSegment = 2 * (r * r - (r - h) * (r - h)) ^ 0.5
        End If
    End Function

    ''' <summary>
    ''' Pitch ratio pi·tan(angle) for angles strictly between 0 and 90 degrees: 45° gives pi and 30°
    ''' about 1.81. Other angles return 0.
    ''' </summary>
    Public Function PitchFromAngle(angle As Double) As Double
        If angle > 0 And angle < 90 Then
            angle = angle * Math.PI / 180
            PitchFromAngle = Math.PI * Math.Tan(angle)
        Else
            PitchFromAngle = 0
        End If
    End Function

    ''' <summary>
    ''' Inverse of PitchFromAngle: a pitch of pi gives 45°. A non-positive pitch returns 0.
    ''' </summary>
    Public Function AngleFromPitch(Pitch As Double) As Double
        If Pitch > 0 Then
            AngleFromPitch = Math.Atan(Pitch / Math.PI) * 180 / Math.PI
        Else
            AngleFromPitch = 0
        End If
    End Function

    Public Function HighRPS(DI As Integer) As Double
        Dim Highest As Double
        Dim i As Integer
        Highest = 0
        For i = 0 To 7
            If ImpSet(i, DI) AndAlso ImpRPS(i, DI) > Highest Then
                Highest = ImpRPS(i, DI)
            End If
        Next
        HighRPS = Highest
    End Function

    Public Function HighReynolds(DI As Integer) As Double
        Dim Highest As Double
        Dim ReynoldsValue As Double
        Dim i As Integer
        Highest = 0
        For i = 0 To 7
            If ImpSet(i, DI) Then
                ReynoldsValue = ImpRey(i, DI)
                If ReynoldsValue > Highest Then
                    Highest = ReynoldsValue
                End If
            End If
        Next
        HighReynolds = Highest
    End Function

    Public Function LargestD(DI As Integer) As Double
        Dim Highest As Double
        Dim i As Integer
        Highest = 0
        For i = 0 To 7
            If ImpSet(i, DI) AndAlso ImpD(i, DI) > Highest Then
                Highest = ImpD(i, DI)
            End If
        Next
        LargestD = Highest
    End Function

    ''' <summary>
    ''' Starts from the largest diameter, so it returns that value when no smaller positive diameter
    ''' exists, and 0 when no set is enabled.
    ''' </summary>
    Public Function SmallestD(DI As Integer) As Double
        Dim Lowest As Double
        Dim i As Integer
        Lowest = LargestD(DI)
        For i = 0 To 7
            If ImpSet(i, DI) And ImpD(i, DI) > 0 AndAlso ImpD(i, DI) < Lowest Then
                Lowest = ImpD(i, DI)
            End If
        Next
        SmallestD = Lowest
    End Function

    ''' <summary>
    ''' Viscosity averaged with weights ImpCount × PDrawTorqueM. Two impellers at torque 100 and 0.1
    ''' Pa·s plus one at 200 and 0.4 give (20 + 80) / 400 = 0.25. Without weights it falls back to
    ''' set 0.
    ''' </summary>
    Public Function AverageImpVisc(DI As Integer) As Double
        Dim PowerSet As Double
        Dim Powr As Double
        Dim i As Integer
        PowerSet = 0
        Powr = 0
        For i = 0 To 7
            If ImpSet(i, DI) And PDrawTorqueM(i, DI) > 0 Then
                Powr += ImpCount(i, DI) * PDrawTorqueM(i, DI) * ImpVisc(i, DI)
                PowerSet += ImpCount(i, DI) * PDrawTorqueM(i, DI)
            End If
        Next
        If PowerSet > 0 Then
            AverageImpVisc = Powr / PowerSet
        Else
            AverageImpVisc = ImpVisc(0, DI)
        End If
    End Function

    ''' <summary>
    ''' Shear rate averaged with the same torque weights as AverageImpVisc.
    ''' </summary>
    Public Function AverageImpShear(DI As Integer) As Double
        Dim PowerSet As Double
        Dim Powr As Double
        Dim i As Integer
        PowerSet = 0
        Powr = 0
        For i = 0 To 7
            If ImpSet(i, DI) And PDrawTorqueM(i, DI) > 0 Then
                Powr += ImpCount(i, DI) * PDrawTorqueM(i, DI) * ImpShear(i, DI)
                PowerSet += ImpCount(i, DI) * PDrawTorqueM(i, DI)
            End If
        Next
        If PowerSet > 0 Then
            AverageImpShear = Powr / PowerSet
        Else
            AverageImpShear = ImpShear(0, DI)
        End If
    End Function

    ''' <summary>
    ''' Plain mean over enabled sets, ignoring impeller count and torque.
    ''' </summary>
    Public Function AverageImpViscOLD(DI As Integer) As Double
        Dim avgVisc As Double
        Dim NoImp As Double
        Dim i As Integer
        avgVisc = 0
        NoImp = 0
        For i = 0 To 7
            If ImpSet(i, DI) Then
                avgVisc += ImpVisc(i, DI)
                NoImp += 1
            End If
        Next
        If NoImp > 0 Then
            AverageImpViscOLD = avgVisc / NoImp
        Else
            AverageImpViscOLD = ImpVisc(0, DI)
        End If
    End Function

    Public Function AverageImpShearOLD(DI As Integer) As Double
        Dim avgShear As Double
        Dim NoImp As Double
        Dim i As Integer
        avgShear = 0
        NoImp = 0
        For i = 0 To 7
            If ImpSet(i, DI) Then
                avgShear += ImpShear(i, DI)
                NoImp += 1
            End If
        Next
        If NoImp > 0 Then
            AverageImpShearOLD = avgShear / NoImp
        Else
            AverageImpShearOLD = ImpShear(0, DI)
        End If
    End Function


    ''' <summary>
    ''' Sums rated kW over every enabled drive, whether or not a set is connected, unlike
    ''' CalcTotalPowerDrawResults.
    ''' </summary>
    Public Function TotalDrivePowerkW(DI As Integer) As Double
        Dim TotalDrivekW As Double
        Dim i As Integer
        TotalDrivekW = 0
        For i = 0 To 3
            If DriveSet(i, DI) Then
                TotalDrivekW += DriveKW(i, DI)
            End If
        Next
        TotalDrivePowerkW = TotalDrivekW
    End Function

    Public Function TotalDrivePowerHP(DI As Integer) As Double
        Dim TotalDrivekW As Double
        Dim i As Integer
        TotalDrivekW = 0
        For i = 0 To 3
            If DriveSet(i, DI) Then
                TotalDrivekW += DriveHP(i, DI)
            End If
        Next
        TotalDrivePowerHP = TotalDrivekW
    End Function

    ''' <summary>
    ''' Bottom pressure is the top pressure plus rho·g·level, and the average adds half that head.
    ''' Top 101325 Pa, rho 1000 and level 4 m give 140565 Pa and 120945 Pa.
    ''' </summary>
    Public Sub CalcAverageAndBottomPressure(DI As Integer)
        Dim LevelTotal As Double
        Dim g As Double
        Dim BottomPressureatm As Double
        Dim rho As Double
        Dim P1 As Double
        Dim P2 As Double
        Dim PressureTop As Double
        g = 9.81
        rho = Density(0, DI)
        LevelTotal = LevelOperating(DI)
        PressureTop = OperatingPressure(DI)

        P1 = 0
        BottomPressureatm = PressureTop + rho * g * Math.Max(LevelTotal - P1, 0) '1 pascal = 1 newton per vierkante meter
        'average pressure
        P2 = PressureTop + 0.5 * rho * g * (LevelTotal)
        AllData(1075, DI) = CStr(BottomPressureatm)
        AllData(1076, DI) = CStr(P2)
    End Sub

    ''' <summary>
    ''' Volume over liquid flow, for continuous operation only: 10 m3 at 0.01 m3/s gives 1000 s.
    ''' Otherwise 0.
    ''' </summary>
    Public Function ResidenceTime(DI As Integer) As Double
        If Not ContSTR(DI) Or VolumeOperating(DI) <= 0 Or LiquidFlowRate(DI) <= 0 Then
            ResidenceTime = 0
        Else
            ResidenceTime = VolumeOperating(DI) / LiquidFlowRate(DI)
        End If
    End Function

    ''' <summary>
    ''' Residence time divided by the value in AllData(566); 0 when any input is missing or not
    ''' positive.
    ''' </summary>
    Public Function ResidenceTimeOverBlendTime(DI As Integer) As Double
        If Not ContSTR(DI) Or VolumeOperating(DI) <= 0 Or LiquidFlowRate(DI) <= 0 Or
          ConvertDbl(AllData(566, DI)) <= 0 Then
            ResidenceTimeOverBlendTime = 0
        Else
            ResidenceTimeOverBlendTime = VolumeOperating(DI) / LiquidFlowRate(DI) / ConvertDbl(AllData(566, DI))
        End If
    End Function


    ''' <summary>
    ''' Level rise is holdup × volume over the vessel cross-section. Holdup 0.1, 10 m3 and T 2 m add
    ''' about 0.318 m. Only the gassed branch writes AllData(73).
    ''' </summary>
    Public Function GassedOperatingLevel(DI As Integer) As Double
        Dim LevelGGA As Double
        If GasDispersion(DI) And GasDispHoldupProcessFluidCond(DI) > 0 And VesselEffectiveDiameter(DI) > 0 Then
            LevelGGA = GasDispHoldupProcessFluidCond(DI) * VolumeOperating(DI) / (Math.PI / 4 * VesselEffectiveDiameter(DI) * VesselEffectiveDiameter(DI))
            LevelGGA += LevelOperating(DI)
            AllData(73, DI) = CStr(LevelGGA)
            GassedOperatingLevel = LevelGGA
        Else
            GassedOperatingLevel = LevelOperating(DI)
        End If
    End Function

    ''' <summary>
    ''' Non-metric output is in inches; without gas the text is empty.
    ''' </summary>
    Public Function GassedOperatingLevelString(DI As Integer) As String
        If GasDispersion(DI) Then
            If MetricUnits Then
                GassedOperatingLevelString = InterfacePrettyNumbers.PFN(GassedOperatingLevel(DI))
            Else
                GassedOperatingLevelString = InterfacePrettyNumbers.PFN(GassedOperatingLevel(DI) / 0.0254)
            End If
        Else
            GassedOperatingLevelString = ""
        End If
    End Function

    'Berekenen van de diameter van druppels
    Public Sub CalcDropletDispersion(DI As Integer)
        Dim DropD As Double 'maximum druppeldiameter
        Dim ODispm As Double 'fractie disperse fase (0-1)
        Dim Wes As Double
        Dim ViscNr As Double
        Dim PoDrop As Double
        Dim WODens As Double 'mengdensity
        Dim Wdensity As Double 'density continue fase
        Dim Odensity As Double 'density disperse fase
        Dim Odvisc As Double 'viscositeit disperse fase
        Dim N_d As Double
        Dim wervel As Double
        Dim sigma As Double
        Dim PowerVol As Double
        Dim a As Double
        Dim i As Integer
        Dim Vtip As Double
        Dim Re As Double
        Dim Frs As Double
        Dim Wvisc As Double 'viscositeit continue fase
        Dim RotorDropMin As Double
        Dim RotorDrop As Double
        Dim RotorWe As Double
        Dim Cr As Double

        Dim lim1 As Double
        Dim lim2 As Double
        Dim lim3 As Double

        lim1 = 56
        lim2 = 5.525
        lim3 = -2600
        ' The length scale wervel is half the diameter of a cylinder of volume V whose height
        ' equals its diameter: 10 m3 gives about 1.17 m.
        wervel = (VolumeOperating(DI) / (Math.PI / 4)) ^ (1 / 3) / 2
        PowerVol = 1000 * PowerTotal(DI)
        ODispm = DropVolumePercent(DI) / 100
        Wdensity = Density(0, DI)
        Odensity = Density(1, DI)
        WODens = Wdensity * (1 - ODispm) + Odensity * ODispm
        PoDrop = 5.5
        Wvisc = ViscAt1SmPas(0, DI) / 1000
        Odvisc = ViscAt1SmPas(1, DI) / 1000
        sigma = InterfacialTension(DI)
        ' The product test blanks all results if any of the densities, the length, the dispersed
        ' fraction, the dispersed-phase viscosity, the tension or the power is zero. It also
        ' blanks them when the interaction is not a dispersion.
        If Wdensity * Odensity * wervel * ODispm * Odvisc * sigma * PowerVol = 0 Or Not SecondaryLiquid(DI) Or
              LiquidInteraction(DI) <> "Immiscible / Dispersion" Then
            AllData(1079, DI) = ""
            AllData(1081, DI) = ""
            AllData(1082, DI) = ""
            AllData(1083, DI) = ""
            AllData(1084, DI) = ""
            AllData(1085, DI) = ""
            Exit Sub
        End If

        Re = 100000
        ' Fixed-point loop, icFlg times: Po from a Reynolds correlation, the speed N_d from P =
        ' Po·rho·N³·L⁵, then Re from that speed, starting at Re 100000.
        For i = 1 To icFlg
            PoDrop = lim1 / Re + lim2 + lim3 / (1000 + Re)
            N_d = (PowerVol / (PoDrop * Wdensity * wervel ^ 5)) ^ (1 / 3)
            Re = Wdensity * N_d * wervel * wervel / Wvisc
        Next
        Wes = WODens * N_d * N_d * wervel * wervel * wervel / sigma
        ViscNr = (Wdensity / Odensity) ^ 0.5 * Odvisc * N_d * wervel / sigma
        DropD = 0.001 / wervel
        ' Drop ratio iteration d/L = Cr·(1 + 4.42·(1 - 2.5·φ)·Vi·(d/L)^(1/3))^0.6 with Cr =
        ' 0.054·(1 + 3φ)·We^-0.6. With Vi 0, φ 0.1, We 1000 and L 0.5 m the drop is about 0.56 mm.
        For i = 1 To icFlg
            Cr = 0.054 * (1 + 3 * ODispm) * Wes ^ (-0.6)
            a = 1 + 4.42 * (1 - 2.5 * ODispm) * ViscNr * DropD ^ (1 / 3)
            a = a ^ 0.6
            DropD = Cr * a
        Next
        Re = WODens * N_d * wervel * wervel / Wvisc
        Wes = WODens * N_d * N_d * wervel * wervel * wervel / sigma
        Frs = N_d * N_d * wervel / 9.81
        Vtip = 1 / N_d * 1995.3 * 5.169411322549969 * (Wes / Re) ^ 0.97 * Frs ^ (-0.66) * (Odvisc / Wvisc)
        ' Vtip is bounded below by 5 times AllData(566) and above by 400 times AllData(561).
        Vtip = Math.Max(Vtip, 5 * ConvertDbl(AllData(566, DI))) 'lower limit
        Vtip = Math.Min(Vtip, 400 * ConvertDbl(AllData(561, DI))) 'upper limit
        RotorDropMin = 10000000000.0
        For i = 0 To 7
            ' Only power-drawing rotor-stator styles give a rotor drop. Results outside 0..1e9 are
            ' ignored, so RotorDropMin stays at 1e10 when none is valid.
            If ImpSet(i, DI) And ImpPower(i, DI) > 0 AndAlso (ImpellerStyleAD(i, DI) = "Rotor-Stator" Or
              ImpellerStyleAD(i, DI) = "Rotor Stator" Or
              ImpellerStyleAD(i, DI) = "Colloid Mill") Then
                RotorWe = WODens * ImpRPS(i, DI) ^ 2 * ImpD(i, DI) ^ 3 / sigma
                RotorDrop = ImpD(i, DI) * 0.04 * (1 + 3 * ODispm) * RotorWe ^ (-0.58) * (ImpPoTurb(i, DI) / 2.7) ^ (-0.48)
                If RotorDrop > 0 And RotorDrop < 1000000000.0 Then
                    RotorDropMin = Math.Min(RotorDropMin, RotorDrop)
                End If
            End If
        Next i
        ' The rotor drop replaces the vessel drop only when it is smaller. Either result is
        ' multiplied by the custom drop adjustment.
        If RotorDropMin > 0 And RotorDropMin < DropD * wervel Then
            AllData(1079, DI) = CStr(RotorDropMin * CustomAdjustDropDiameterValue(DI))
        Else
            AllData(1079, DI) = CStr(DropD * wervel * CustomAdjustDropDiameterValue(DI))
        End If
        AllData(1079, DI) = Format(ConvertDbl(AllData(1079, DI)), "0.00E+00")
        AllData(1081, DI) = CStr(Wes)
        AllData(1082, DI) = CStr(ViscNr)
        AllData(1083, DI) = CStr(Vtip)
        AllData(1084, DI) = CStr(wervel)
        AllData(1085, DI) = CStr(N_d)

    End Sub

    ''' <summary>
    ''' Enables the bottom and top head depth text boxes only for head styles in the listed curved,
    ''' angled or filleted group; every other style disables them.
    ''' </summary>
    Public Sub EnableDisableBottomHeadDepth(DI As Integer)

        Select Case BottomStyle(DI)
            Case "Angled", "Elliptical", "Conical", "Dish", "Torispherical",
                 "Angled Left to Right", "Angled Right to Left",
                 "Angled Back to Front", "Angled Front to Back",
                 "Rounded Corners", "Corner Fillets",
                 "Rounded", "Fillets"
                InterfaceGeneral.ObjectEnable(AppMainCODE.AppMain.TB013bottomdepth, False, False)
            Case Else
                InterfaceGeneral.ObjectDisable(AppMainCODE.AppMain.TB013bottomdepth, False, False)
        End Select
        Select Case TopHeadStyle(DI)
            Case "Angled", "Elliptical", "Conical", "Dish", "Torispherical",
                 "Angled Left to Right", "Angled Right to Left",
                 "Angled Back to Front", "Angled Front to Back",
                 "Rounded Corners", "Corner Fillets",
                 "Rounded", "Fillets"
                InterfaceGeneral.ObjectEnable(AppMainCODE.AppMain.TB014topheaddepth, False, False)
            Case Else
                InterfaceGeneral.ObjectDisable(AppMainCODE.AppMain.TB014topheaddepth, False, False)
        End Select

    End Sub

    ''' <summary>
    ''' True when every enabled drive is side-entering, and also when no drive is enabled.
    ''' </summary>
    Public Function AllSideEnteringImpellers(DI As Integer) As Boolean
        Dim i As Integer
        Dim AllSide As Boolean
        AllSide = True
        For i = 0 To 3
            If DriveSet(i, DI) Then
                If DriveStyle(i, DI) <> "Side Entering" Then
                    AllSide = False
                End If
            End If
        Next
        AllSideEnteringImpellers = AllSide
    End Function

    ''' <summary>
    ''' Answers for the impeller's connected drive.
    ''' </summary>
    Public Function AngledImpellerAllowed(i As Integer, DI As Integer) As Boolean
        AngledImpellerAllowed = AngledDriveAllowed(ImpConnectedDrive(i, DI), DI)
    End Function

    Public Function AngledDriveAllowed(i As Integer, DI As Integer) As Boolean
        If False And (DriveStyle(i, DI) = "Side Entering" Or DriveStyle(i, DI) = "Bottom Entering") Then
            AngledDriveAllowed = True
        Else
            AngledDriveAllowed = True
        End If
    End Function

    ''' <summary>
    ''' Impeller blade height. Viscous geometry uses 1.1·D for PAR and EPAR and otherwise the set's
    ''' clearance span when positive. All other impellers use D × width factor × angle factor ×
    ''' ImpkHeightA.
    ''' </summary>
    Public Function ImpHeight(i As Integer, DI As Integer) As Double
        Dim f1 As Double
        Dim f2 As Double
        Dim Lengte As Double
        f1 = 1
        f2 = 1
        If CalcViscousImpellers.GeometryInputsAsViscousImpeller(i, DI) Then
            Select Case ImpShortNameAD(i, DI)
                Case "PAR", "EPAR"
                    ImpHeight = 1.1 * ImpD(i, DI)
                    Exit Function
                Case Else
                    Lengte = Math.Abs(ImpFirstClearance(i, DI) - ImpLastClearance(i, DI))
                    If Lengte > 0 Then
                        ImpHeight = Lengte
                        Exit Function
                    End If
            End Select

        End If
        If Not ImpBladeWidthFixed(i, DI) And
            ImpBWR(i, DI) > 0 And ImpBladeWidthDflt(i, DI) > 0 Then
            f1 = ImpBWR(i, DI) / ImpBladeWidthDflt(i, DI)
        Else
            f1 = 1
        End If
        If Not ImpBladeAngleFixed(i, DI) And
            ImpBladeAngle(i, DI) > 0 And ImpBladeAngleDflt(i, DI) > 0 Then
            ' The angle factor is sin(angle) / sin(default). D 1 m, width ratio 0.25 against 0.2
            ' and angle 30° against 45° give 1.25 × 0.707, about 0.88, before ImpkHeightA.
            ' HFoil-Narrow also takes the square root of the width factor.
            f2 = Math.Sin(ImpBladeAngle(i, DI) * Math.PI / 180) / Math.Sin(ImpBladeAngleDflt(i, DI) * Math.PI / 180)
            If ImpellerTypeAD(i, DI) = "HFoil-Narrow" Then f1 ^= 0.5
        Else
            f2 = 1
        End If
        ImpHeight = ImpD(i, DI) * f1 * f2 * ImpkHeightA(i, DI)
    End Function

    ''' <summary>
    ''' Set of the highest impeller whose top (clearance plus height) stays below the level.
    ''' Clearances of 0 or less are never chosen, and -1 means none qualifies.
    ''' </summary>
    Public Function ImpHighestSet(DI As Integer) As Integer 'impeller set met hoogste niveau onder vloeistof
        Dim ImpSetL As Integer
        Dim HighestC As Double
        Dim k As Integer
        ImpSetL = -1
        HighestC = 0
        For k = 0 To IntCompEntries
            If ConvertInt(CStr(IntCompList(icType, k))) = 1 AndAlso
               IntCompList(icC, k) + IntCompList(icH, k) < LevelOperating(DI) AndAlso
               IntCompList(icC, k) > HighestC Then
                HighestC = IntCompList(icC, k)
                ImpSetL = CInt(IntCompList(icSet, k))
            End If
        Next
        ImpHighestSet = ImpSetL
    End Function

    ''' <summary>
    ''' Same search as ImpHighestSet, but returns the IntCompList slot instead of the set.
    ''' </summary>
    Public Function ImpHighestIntCompEntry(DI As Integer) As Integer
        Dim TotalLength As Double
        Dim ImpSetL As Integer
        Dim LowestImpL As Double
        ImpSetL = -1
        LowestImpL = 0
        Dim k As Integer
        For k = 0 To IntCompEntries
            If ConvertInt(CStr(IntCompList(icType, k))) = 1 Then
                TotalLength = IntCompList(icC, k) + IntCompList(icH, k)
                If TotalLength < LevelOperating(DI) Then
                    If IntCompList(icC, k) > LowestImpL Then
                        LowestImpL = IntCompList(icC, k)
                        ImpSetL = k
                    End If
                End If
            End If
        Next
        ImpHighestIntCompEntry = ImpSetL
    End Function

    ''' <summary>
    ''' Liquid depth above the top of that impeller, or -1 when no impeller is fully submerged.
    ''' </summary>
    Public Function ImpHighestDistanceToSurface(DI As Integer) As Double
        Dim j As Integer
        j = ImpHighestIntCompEntry(DI)
        If j >= 0 Then
            ImpHighestDistanceToSurface = LevelOperating(DI) - IntCompList(icC, j) - IntCompList(icH, j)
        Else
            ImpHighestDistanceToSurface = -1
        End If
    End Function

    ''' <summary>
    ''' Thrust number. It is linear in adjusted turbulent Po for the HF and PBT methods and 0 for
    ''' any other method or for non-positive Po or Re. It is then scaled by a Reynolds factor, an
    ''' angle taper and the thrust geometry factor.
    ''' </summary>
    Public Function ImpThrustNumber(i As Integer, DI As Integer) As Double
        Dim CalcMethod As String
        Dim Po As Double
        Dim ReThrust As Double
        Dim LogF As Double

        CalcMethod = ThrustCalcMethod(i, DI)
        Po = ImpPoTurb(i, DI) * CustomAdjustPowerNrValue(i, DI)
        ReThrust = ImpRey(i, DI)
        If Po <= 0 Or ReThrust <= 0 Or Trim(CalcMethod) = "" Then
            ImpThrustNumber = 0
        Else
            ' The Reynolds factor is 1 from Re 1000 and 7.5/Re + 1.22 - 300/(300 + Re) below it;
            ' Re 100 gives 0.545, and Re 1000 gives about 0.997.
            If ReThrust >= 1000 Then
                LogF = 1
            Else
                LogF = 7.5 / ReThrust + 1.22 + -300 / (300 + ReThrust)
            End If

            Dim baseValue As Double
            Select Case CalcMethod
                Case "HF"
                    ' The PBT method with Po 1.27 gives 0.248 × 1.27 + 0.227, about 0.543.
                    baseValue = 0.31372549 * Po + 0.220588235
                Case "PBT"
                    baseValue = 0.248366013 * Po + 0.227124183
                Case Else
                    ImpThrustNumber = 0
                    Exit Function
            End Select
            ' Above a 50° adjustable angle the thrust tapers linearly to 0 at 90°.
            If Not ImpBladeAngleFixed(i, DI) And ImpBladeAngle(i, DI) > 50 Then
                baseValue *= InterpolateLinearLimited(ImpBladeAngle(i, DI), 50, 1, 90, 0)
            End If

            ImpThrustNumber = baseValue * LogF * F_Geometry_Nthrust(i, DI)
        End If
    End Function

    ''' <summary>
    ''' Minimum blade thickness per set, only in detailed mechanical design; all fields are cleared
    ''' first. It reads DimensionlessHydraulicForceAD, so CalculateAll calls it after the hydraulic
    ''' force steps.
    ''' </summary>
    Public Sub CalcImpellerBladeThickness(DI As Integer)
        ClearImpellerBladeThickness(DI)
        If DetailedMechanicalDesign(DI) Then
            Dim j As Integer
            Const UNILOK3 As Double = 0.85
            For j = 0 To 7
                Dim L As Double = 0
                Dim lW3c As Double = PDrawPowerP(j, DI) * 1000
                If ImpSet(j, DI) And lW3c > 0 And BladeThicknessCalcOK(j, DI) Then
                    Dim W3m12 As Double = ImpD(j, DI)
                    Dim W3m13 As Double = W3m12 * ImpWDatHub(j, DI)
                    Dim supp1 As Double = ImpShaftDiameter(j, DI)
                    Dim rw As Double = ImpRPS(j, DI)
                    Dim impN1 As Double = ImpNrBlades(j, DI)
                    Dim sp3 As Double = Math.Sin(ImpBladeAngleForThicknessCalculation(j, DI) * Math.PI / 180)
                    Dim supp4 As Double = 2 * WettedPartsMaxShearStress(DI)
                    Dim impfr As Double = DimensionlessHydraulicForceAD(j, DI)
                    ' Denominator: speed × blades × sin(angle) × 0.85·D/2 × width at hub × twice
                    ' the allowed shear stress.
                    Dim lv3b As Double = rw * impN1 * sp3 * UNILOK3 * (W3m12 / 2) * W3m13 * supp4

                    If lv3b <= 0 Then
                        L = 0
                    Else
                        ' Thickness is 0.981·sqrt(force number × PDrawPowerP×1000 × (0.85·D/2 -
                        ' shaft/2) / denominator). A non-positive numerator or denominator gives
                        ' 0.
                        L = (impfr * lW3c * (UNILOK3 * ((W3m12) / 2) - supp1 / 2) / lv3b)
                        If L <= 0 Then
                            L = 0
                        Else
                            L ^= 0.5
                            L = 0.981 * L
                        End If
                    End If
                    SetImpellerMinimumBladeThickness(j, DI, L)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Angle used in the thickness formula. Disk turbines get 90°, and named types of several
    ''' styles map to fixed angles. Otherwise the blade angle is clamped to 10..90°, or 90° is used
    ''' when the angle is fixed.
    ''' </summary>
    Public Function ImpBladeAngleForThicknessCalculation(i As Integer, DI As Integer) As Double
        If ImpellerStyleAD(i, DI) = "Disk Turbine" Then
            Return 90
        ElseIf ImpellerStyleAD(i, DI) = "General" Then
            Select Case ImpType(i, DI)
                Case "HFoil-Intermediate", "HFoil-Medium", "HFoil-Wide", "HFoil-X-Wide", "Hydrofoil"
                    Return 30
                Case "Straight Blade", "Sweeper Curved"
                    Return 90
                Case "Sweeper Pitched"
                    Return 45
                Case "Sweeper Straight"
                    Return 90
                Case Else
                    Return Math.Min(90, Math.Max(10, ImpBladeAngle(i, DI)))
            End Select

        ElseIf ImpellerStyleAD(i, DI) = "Agimix" Then
            Select Case ImpType(i, DI)
                Case "AGX-HY339", "AGX-AE339"
                    Return 39
                Case "AGX-MXT345"
                    Return 45
                Case "AGX-RSH690", "AGX-PPS390", "AGX-PP390"
                    Return 90
                Case "AGX-HYXW430"
                    Return 30
                Case Else
                    Return Math.Min(90, Math.Max(10, ImpBladeAngle(i, DI)))
            End Select
        ElseIf ImpellerStyleAD(i, DI) = "PRO-DO-MIX" Then
            Select Case ImpType(i, DI)
                Case "EVOLUTION"
                    Return 31
                Case "HURRICANE"
                    Return 31
                Case "MASTER"
                    Return 35
                Case "PREMIUM"
                    Return 31
                Case "EXCELLENT"
                    Return 40
                Case Else
                    Return Math.Min(90, Math.Max(10, ImpBladeAngle(i, DI)))
            End Select
        ElseIf Not ImpBladeAngleFixed(i, DI) Then
            Return Math.Min(90, Math.Max(10, ImpBladeAngle(i, DI)))
        Else
            Return 90
        End If
    End Function

    Public Sub ClearImpellerBladeThickness(DI As Integer)
        AllData(222, DI) = ""
        AllData(240, DI) = ""
        AllData(258, DI) = ""
        AllData(276, DI) = ""
        AllData(665, DI) = ""
        AllData(683, DI) = ""
        AllData(701, DI) = ""
        AllData(719, DI) = ""
        AllData(1751, DI) = ""
        AllData(1752, DI) = ""
        AllData(1753, DI) = ""
        AllData(1754, DI) = ""
        AllData(1755, DI) = ""
        AllData(1756, DI) = ""
        AllData(1757, DI) = ""
        AllData(1758, DI) = ""
    End Sub

    Public Function IsMagneticImpeller(i As Integer, DI As Integer) As Boolean
        If AllDataFunctionCalls.ImpellerStyleAD(i, DI).Contains("Magnet") Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' A magnetic impeller may sit up to half its diameter below the zero clearance: D 0.3 m allows
    ''' -0.15 m. Others stop at 0.
    ''' </summary>
    Public Function MinImpC(i As Integer, DI As Integer) As Double
        If IsMagneticImpeller(i, DI) Then
            Return -0.5 * AllDataFunctionCalls.ImpD(i, DI)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Raises the first clearance to the minimum. When the clamped value is exactly 0 on the active
    ''' design, the text box for sets 0 to 3 is refreshed and the sketch redrawn if visible.
    ''' </summary>
    Public Sub CheckImpMinC(i As Integer, DI As Integer)
        If ImpFirstClearance(i, DI) < MinImpC(i, DI) Then
            SetImpellerFirstClearance(i, DI, MinImpC(i, DI))
            If DI = DsgnActive And ImpFirstClearance(i, DI) = 0 Then
                If i = 0 Then
                    AppMainCODE.AppMain.TB131firstc1.Text = "0"
                ElseIf i = 1 Then
                    AppMainCODE.AppMain.TB132firstc2.Text = "0"
                ElseIf i = 2 Then
                    AppMainCODE.AppMain.TB133firstc3.Text = "0"
                ElseIf i = 3 Then
                    AppMainCODE.AppMain.TB134firstc4.Text = "0"
                End If
                If DI = DsgnActive And CodeTabDrawing.DrawingVisible() Then CodeTabDrawing.DrawTankSketch(DsgnActive, 0)
            End If
        End If
    End Sub

    'used in CalculateAll
    Public Sub SetRsDfltTurbulentPoValues(DI As Integer)
        Dim i As Integer
        ' Rotor styles always use a specified turbulent Po, defaulting to the base Po when none is
        ' set. Other styles have the flag cleared and field 1767 + i blanked. This runs before
        ' ImpPoRotorStator needs the value.
        For i = 0 To 7
            If ImpSet(i, DI) Then
                If ImpellerStyleAD(i, DI).Contains("Rotor") Then
                    SetImpellerTurbulentPoUserSpecified(i, DI, True)

                    If ImpType(i, DI) <> "" Then
                        If ImpTurbPoUserSpecifiedValue(i, DI) <= 0 Then
                            SetImpellerTurbulentPoValue(i, DI, ImpBasePo(i, DI))
                        End If
                    Else
                        AllData(1767 + i, DI) = ""
                    End If
                Else
                    SetImpellerTurbulentPoUserSpecified(i, DI, False)
                    AllData(1767 + i, DI) = ""
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Impellers allowed in transitional flow: viscous geometry, the counterflow style, or one of
    ''' the listed short names.
    ''' </summary>
    Public Function ImpOKforTransitionalFlow(i As Integer, DI As Integer) As Boolean
        If CalcViscousImpellers.GeometryInputsAsViscousImpeller(i, DI) Or
           ImpellerStyleAD(i, DI) = "Counterflow" Then
            Return True
        Else
            Select Case ImpShortNameAD(i, DI)
                Case "PAR", "EPAR", "XB", "SMB",
                     "JT-2", "IMIG",
                     "MIG", "CNTRJT", "CNTRM1", "CNTRM2", "CNTRW", "CNTRI", "CNTRII"
                    Return True
                Case Else
                    Return False
            End Select
        End If

    End Function

    ''' <summary>
    ''' Turbulence scales, calculated only when the main Reynolds number is at least 1000 and power
    ''' is drawn; all fields are cleared first. Kolmogorov length, velocity and time come from
    ''' (ν³/ε)^¼, (νε)^¼ and (ν/ε)^½, with gassed versions when gas flows.
    ''' </summary>
    Public Sub CalcTurbulenceResults(DI As Integer)
        ClearTurbulenceResults(DI)
        Dim kins As Double 'kinematische viskositeit
        kins = EffectiveViscosity(DI) / Density(0, DI)
        If Not (FlowMainImpReynolds(DI) < 1000 Or TotalPowerDraw(DI) <= 0) Then
            AllData(1881, DI) = Format(ConvertDbl(AllData(1114, DI)), "0.000E+00")
            AllData(1885, DI) = Format((kins * DissipationRateEpsilon(DI)) ^ 0.25, "0.00E+00")
            AllData(1883, DI) = Format((kins ^ 3 / DissipationRateEpsilon(DI)) ^ 0.25, "0.00E+00")
            AllData(1884, DI) = Format((kins / DissipationRateEpsilon(DI)) ^ 0.5, "0.0000E+00")
            AllData(1882, DI) = Format((1 / KolmogorovTimeScale(DI)), "0.000E+00")
            If GasDispersion(DI) And GasFlowKgs(DI) > 0 Then
                AllData(1886, DI) = Format(ConvertDbl(AllData(1115, DI)), "0.000E+00")
                AllData(1890, DI) = Format((kins * DissipationRateEpsilonGassed(DI)) ^ 0.25, "0.00E+00")
                AllData(1888, DI) = Format((kins ^ 3 / DissipationRateEpsilonGassed(DI)) ^ 0.25, "0.00E+00")
                AllData(1889, DI) = Format((kins / DissipationRateEpsilonGassed(DI)) ^ 0.5, "0.0000E+00")
                AllData(1887, DI) = Format((1 / KolmogorovTimeScaleGassed(DI)), "0.000E+00")
            End If

            Dim i As Integer
            Dim s As Integer
            Dim ImpPoValue As Double
            Dim a As Double
            Dim dis2 As Double
            Dim DQKolm As Double
            Dim MaxDissipation As Double = 0
            Dim MinLambda As Double = 1000
            Dim MaxGg As Double = 0
            Dim MaxEnergy As Double = 0
            Dim SumEnergy As Double = 0
            Dim lTK As Double
            Dim EpsValue As Double
            Dim t As Double
            Dim LkolmG As Double

            For i = 0 To 7
                If ImpSet(i, DI) And ImpellerStyleAD(i, DI) <> "Viscous" And PDrawTotalQ(i, DI) > 0 Then
                    ' Per set, a local dissipation near the impeller is 1.04·a·Po^0.75·N³·D². Po
                    ' is clamped to 0.1..5.5, and a peaks at 17 for Po 0.27 to 0.33 and falls to
                    ' 12 at both ends.
                    ImpPoValue = Math.Min(5.5, Math.Max(0.1, ImpPo(i, DI)))
                    Select Case ImpPoValue
                        Case Is < 0.27
                            a = InterpolateLinearLimited(ImpPoValue, 0.1, 12, 0.27, 17)
                        Case Is < 0.33
                            a = 17
                        Case Is < 1.3
                            a = InterpolateLinearLimited(ImpPoValue, 0.33, 17, 1.3, 16)
                        Case Is < 1.5
                            a = 16
                        Case Else
                            a = InterpolateLinearLimited(ImpPoValue, 1.5, 16, 5, 12)
                    End Select
                    ' Po 1.5, 2 rps and D 0.5 m give a = 16 and 1.04 × 16 × 1.355 × 8 × 0.25,
                    ' about 45 W/kg.
                    dis2 = 1.04 * a * ImpPoValue ^ 0.75 * ImpRPS(i, DI) ^ 3 * ImpD(i, DI) ^ 2
                    AllData(1926 + i, DI) = CStr(a)
                    AllData(1934 + i, DI) = CStr(dis2)
                    AllData(1942 + i, DI) = CStr((kins ^ 3 / dis2) ^ 0.25)
                    AllData(1950 + i, DI) = CStr((kins / dis2) ^ -0.5)
                    DQKolm = PDrawTotalQ(i, DI)
                    ' Circulation time V/Q, and the set's dissipation scaled by Q/V into a
                    ' volume-weighted energy. The maximum, minimum and sum are tracked across
                    ' sets.
                    AllData(1958 + i, DI) = CStr(VolumeOperating(DI) / DQKolm)
                    AllData(1966 + i, DI) = CStr(dis2 * DQKolm / VolumeOperating(DI))
                    If dis2 > MaxDissipation Then MaxDissipation = dis2
                    If ConvertDbl(AllData(1942 + i, DI)) < MinLambda Then
                        MinLambda = ConvertDbl(AllData(1942 + i, DI))
                    End If
                    If ConvertDbl(AllData(1950 + i, DI)) > MaxGg Then
                        MaxGg = ConvertDbl(AllData(1950 + i, DI))
                    End If
                    If ConvertDbl(AllData(1966 + i, DI)) > MaxEnergy Then
                        MaxEnergy = ConvertDbl(AllData(1966 + i, DI))
                    End If
                    SumEnergy += ConvertDbl(AllData(1966 + i, DI))
                End If
            Next i
            AllData(1974, DI) = Format(MaxDissipation, "0.000E+00")
            ' MinLambda keeps its start value of 1000 when no set qualifies, so only values below
            ' 100 are reported.
            If MinLambda < 100 Then
                AllData(1975, DI) = Format(MinLambda, "0.00E+0")
            Else
                AllData(1975, DI) = ""
            End If
            AllData(1976, DI) = Format(MaxGg, "0.000E+00")
            AllData(1977, DI) = Format(MaxEnergy, "0.00E+00")
            AllData(1978, DI) = Format(SumEnergy, "0.00E+00")
            For s = 1934 To 1941
                If ConvertDbl(AllData(s, DI)) > 0 Then
                    AllData(s, DI) = Format(ConvertDbl(AllData(s, DI)), "0.000E+00")
                Else
                    AllData(s, DI) = ""
                End If
            Next
            For s = 1950 To 1957
                If ConvertDbl(AllData(s, DI)) > 0 Then
                    AllData(s, DI) = Format(ConvertDbl(AllData(s, DI)), "0.000E+00")
                Else
                    AllData(s, DI) = ""
                End If
            Next
            ' Length scales in fields 1942 to 1949 are multiplied by 1e6, converting m to µm, as
            ' are the summary lengths afterward.
            For s = 1942 To 1949
                If ConvertDbl(AllData(s, DI)) > 0 Then
                    AllData(s, DI) = Format(1000000.0 * ConvertDbl(AllData(s, DI)), "0.00E+00")
                Else
                    AllData(s, DI) = ""
                End If
            Next
            For s = 1966 To 1973
                If ConvertDbl(AllData(s, DI)) > 0 Then
                    AllData(s, DI) = Format(ConvertDbl(AllData(s, DI)), "0.00E+00")
                Else
                    AllData(s, DI) = ""
                End If
            Next
            AllData(1975, DI) = CStr(1000000.0 * ConvertDbl(AllData(1975, DI)))
            AllData(1888, DI) = CStr(1000000.0 * ConvertDbl(AllData(1888, DI)))
            AllData(1883, DI) = CStr(1000000.0 * ConvertDbl(AllData(1883, DI)))
            AllData(2030, DI) = InterfacePrettyNumbers.TimeString(ConvertDbl(AllData(561, DI)))
            AllData(2032, DI) = CStr(ConvertDbl(Format(17 * ConvertDbl(AllData(1884, DI)), "0.00E+00")))

            ' Mixing time 2·(L²/ε)^(1/3) + 0.5·(ν/ε)^½·ln 2000 with L = 0.08·V^(1/3). V 8 m3, ε 1
            ' and ν 1e-6 give about 0.593 s. It is repeated with the maximum local dissipation.
            lTK = 0.08 * (VolumeOperating(DI)) ^ (1 / 3)
            EpsValue = DissipationRateEpsilon(DI)
            t = kins
            LkolmG = 2 * (lTK * lTK / EpsValue) ^ (1 / 3)
            LkolmG += 0.5 * (t / EpsValue) ^ 0.5 * Math.Log(2000)
            AllData(2031, DI) = CStr(ConvertDbl(Format(LkolmG, "0.00E+00")))
            EpsValue = ConvertDbl(AllData(1974, DI))
            LkolmG = 2 * (lTK * lTK / EpsValue) ^ (1 / 3)
            LkolmG += 0.5 * (t / EpsValue) ^ 0.5 * Math.Log(2000)
            AllData(2033, DI) = CStr(ConvertDbl(Format(LkolmG, "0.00E+00")))
            AllData(2034, DI) = CStr(ConvertDbl(Format(17 * (kins / EpsValue) ^ 0.5, "0.00E+00")))
        End If
    End Sub

    ''' <summary>
    ''' Blanks every field CalcTurbulenceResults writes up to 1978, plus 2029 to 2032.
    ''' </summary>
    Public Sub ClearTurbulenceResults(DI As Integer)
        AllData(1881, DI) = ""
        AllData(1885, DI) = ""
        AllData(1883, DI) = ""
        AllData(1884, DI) = ""
        AllData(1882, DI) = ""
        AllData(1886, DI) = ""
        AllData(1890, DI) = ""
        AllData(1888, DI) = ""
        AllData(1889, DI) = ""
        AllData(1887, DI) = ""

        Dim s As Integer
        For s = 1926 To 1978
            AllData(s, DI) = ""
        Next

        AllData(2029, DI) = ""
        AllData(2030, DI) = ""
        AllData(2031, DI) = ""
        AllData(2032, DI) = ""
    End Sub

    ''' <summary>
    ''' Mixing intensity as the square root of the sum over sets of count × Nq², with Nq in US units
    ''' (gallons, inches, rpm). One impeller with Po 1.5 at 100 rpm, D 0.5 m, in 10 m3 gives about
    ''' 1.38. Blank unless the toggle is on and AllData(1319) is at least 5000.
    ''' </summary>
    Public Sub CalcMixingIntensity2024(DI As Integer)
        If Not AppMainCODE.AppMain.TsMixingIntensity.Checked Then
            AllData(1891, DI) = ""
            Exit Sub
        End If
        If ConvertDbl(AllData(1319, DI)) < 5000 Or TotalPowerDraw(DI) <= 0 Or VolumeOperating(DI) <= 0 Then
            AllData(1891, DI) = ""
            Exit Sub
        End If

        Dim i As Integer
        Dim VUS As Double
        VUS = VolumeOperating(DI) * 264.1720524
        Dim TotalUS As Double
        Dim ImpDiamUS As Double
        Dim ImpPoGUS As Double
        Dim ImpNsQsmall As Double
        TotalUS = 0
        For i = 0 To 7
            If ImpSet(i, DI) Then
                If GasDispersion(DI) Then
                    ImpPoGUS = DimImpPog(i, DI)
                Else
                    ImpPoGUS = DimImpPo(i, DI)
                End If
                ImpDiamUS = ImpD(i, DI) / 0.0254
                Dim UsRPM As Double : UsRPM = ImpRPM(i, DI)
                ImpNsQsmall = 0.000359 * ImpPoGUS ^ 0.33333 * UsRPM * ImpDiamUS ^ 2.5 / VUS ^ 0.5

                TotalUS = TotalUS + ImpCount(i, DI) * ImpNsQsmall ^ 2
            End If
        Next i
        AllData(1891, DI) = CStr(TotalUS ^ 0.5)
    End Sub

    ''' <summary>
    ''' Straight-blade baffle factor. It is 1 up to Re 250 and otherwise interpolated by Reynolds
    ''' number toward a value set by effective baffles: 0.23 unbaffled, 0.62 at 0.8325, 0.88 at
    ''' 1.665 and 1 at 3.33. One effective baffle gives about 0.672.
    ''' </summary>
    Public Function F_Baffle_Po_StraightBlade(i As Integer, DI As Integer,
        nRe As Double) As Double
        If nRe <= 250 Then
            F_Baffle_Po_StraightBlade = 1
        Else
            Dim EffBaffles As Double
            Dim VortexEff As Double
            EffBaffles = EffectiveBafflesAD(DI)
            If EffBaffles >= 3.33 Then
                VortexEff = 1
            ElseIf EffBaffles <= 0 Then
                VortexEff = 0.23
            ElseIf EffBaffles <= 0.8325 Then
                VortexEff = InterpolateLinear(EffBaffles, 0, 0.23, 0.8325, 0.62)
            ElseIf EffBaffles <= 1.665 Then
                VortexEff = InterpolateLinear(EffBaffles, 0.8325, 0.62, 1.665, 0.88)
            Else
                VortexEff = InterpolateLinear(Math.Min(EffBaffles, 3.33), 1.665, 0.88, 3.33, 1)
            End If
            If nRe >= 15000 Then
                F_Baffle_Po_StraightBlade = VortexEff
            Else
                F_Baffle_Po_StraightBlade = InterpolateLogarithmic(nRe, 250, 1, 15000,
                    VortexEff)
            End If
        End If
    End Function


    ''' <summary>
    ''' Straight-blade power number from its own Reynolds number, using phase-0 density and
    ''' effective viscosity. It is scaled by blade count, width and baffling, with D/T and C/D
    ''' boosts above Re 100.
    ''' </summary>
    Public Function ImpPoStraightBlade(i As Integer, DI As Integer, NB As Integer, WB As Double, DD As Double, RPS As Double) As Double
        Dim Big1 As Double
        Dim Big4 As Double
        Dim VortexEff As Double
        Dim Big3 As Double
        Dim A As Double

        Big4 = 1
        VortexEff = 1
        Big3 = 1
        Dim UT As Double
        Dim GtheregoesthNpunt3 As Double
        Dim GtheregoesthNpunt7 As Double
        Dim CoverD As Double
        UT = DD / VesselT(0, DI)
        GtheregoesthNpunt3 = Density(0, DI) * RPS * DD * DD / AllDataFunctionCalls.EffectiveViscosity(DI)
        GtheregoesthNpunt7 = F_Baffle_Po_StraightBlade(i, DI, GtheregoesthNpunt3)
        CoverD = ImpLowestClearance(i, DI) / DD
        Dim Cb As Double
        Dim Pu As Double
        Cb = 1.210400046409314
        ' Pu tends to 1 at high Reynolds numbers, since 0.2297 × 4.353 is about 1.
        Pu = 0.22972662531587412 * (55 / GtheregoesthNpunt3 + 4.353 + -1400 / (1000 + GtheregoesthNpunt3))
        A = GtheregoesthNpunt3
        Select Case A
            Case Is < 1
                Big1 = 47.7 / GtheregoesthNpunt3
            Case Is < 5
                Big1 = 2.96 * Pu * InterpolateLogarithmic(GtheregoesthNpunt3, 1, Cb, 5, 1)
            Case Else
                Big1 = 2.96 * Pu
        End Select
        ' Six blades at W/D 0.2 scale the value by sqrt(1.5) × 1.198, about 1.47.
        Big1 *= (NB / 4) ^ 0.5
        Big1 *= WB / DD / 0.167
        Big1 *= GtheregoesthNpunt7
        If GtheregoesthNpunt3 > 100 Then
            If UT > 0.55 Then
                Big4 = (UT / 0.55) ^ 0.5
                Big4 = Math.Min(1.15, Math.Max(1, Big4))
            End If
            If CoverD >= 0.5 Then
                VortexEff = 1
            ElseIf CoverD <= 0.125 Then
                VortexEff = 1.15
            Else
                VortexEff = (CoverD / 0.5) ^ (-0.1)
            End If
            VortexEff = Math.Min(1.15, Math.Max(1, VortexEff))
            ' The combined D/T and C/D boost is divided by Pu when Pu exceeds 1 and clamped to
            ' 1..1.15. Unlike F_CoverD_Po, it is not spread over the impeller count.
            Big3 = VortexEff * Big4
            If Pu > 1 Then
                Big3 /= Pu
            End If
            Big3 = Math.Min(1.15, Math.Max(1.0, Big3))
            Big1 = Big3 * Big1
        End If

        ImpPoStraightBlade = Big1
    End Function

    ''' <summary>
    ''' Straight-blade pumping number: 0.6 × cube-root width and blade scaling × baffle factor × D/T
    ''' factor × a Reynolds step. The step uses the same tanh form as F_Re_Nq and rises from 0.09672
    ''' of the turbulent value to 1.
    ''' </summary>
    Public Function ImpNqStraightBlade(i As Integer, DI As Integer, NB As Integer, WB As Double, DD As Double, RPS As Double) As Double

        Dim Big4 As Double
        Dim Big5 As Double
        Dim Big2 As Double
        Dim Big3 As Double
        Dim lwet As Double
        Dim DT As Double

        Big2 = 2.96 * (NB / 4) ^ 0.5 * (WB / DD / 0.167)
        Big3 = F_Baffle_Po_StraightBlade(i, DI, ImpRey(i, DI))
        DT = ImpDT(i, DI)
        Big5 = 1
        If DT > 0.55 Then
            Big5 = (DT / 0.55) ^ -0.5
            Big5 = Math.Min(1, Math.Max(0.5, Big5))
        End If
        Dim Ls As Double
        Ls = Math.Log10(Math.Max(Math.Min(0.75 * ImpRey(i, DI), 10000), 1))
        Ls -= 2
        Ls = Ls / 2
        Ls = Ls * 1.5
        Ls = Math.Tanh(Ls)
        Ls /= Math.Tanh(1.5)
        Ls = (Ls + 1) / 2

        Big4 = 0.09672 * 0.6
        lwet = (Big4 + Ls * (0.6 - Big4)) / (0.6)
        ImpNqStraightBlade = Big5 * Big3 * 0.6 * lwet * (Big2 / 2.96) ^ (1 / 3)
    End Function

    ''' <summary>
    ''' Blade passage frequencies per set, with their ratio to critical speed and the tip-to-wall
    ''' gap over D. All fields are cleared first, and three-level or horizontal vessels and side or
    ''' horizontal drives are skipped.
    ''' </summary>
    Public Sub CalcImpellerBladePassageFrequencies(DI As Integer)

        Dim NOF As Integer
        Dim i As Integer
        Dim c As Integer
        NOF = 0
        For i = 0 To 7
            AllData(2063 + i, DI) = ""
            AllData(2071 + i, DI) = ""
            AllData(2079 + i, DI) = ""
        Next
        If Not (ThreeLevelVessel(DI) Or HorizontalVessel(DI)) Then
            For i = 0 To 3
                If BaffleSet(i, DI) Then
                    NOF = NOF + BaffleCount(i, DI)
                End If
            Next
            For i = 0 To 7
                Dim curDriveIndex As Integer = ImpConnectedDrive(i, DI)
                If ImpSet(i, DI) And ImpD(i, DI) > 0 And Not DriveStyle(curDriveIndex, DI).Contains("Side") And
                Not DriveStyle(curDriveIndex, DI).Contains("Horizontal") Then
                    Dim NC As Double
                    If DetailedMechanicalDesign(DI) Then
                        NC = ImpNcritAD(i, DI)
                    Else
                        NC = 0
                    End If
                    Dim NrBlades As Integer = ImpNrBlades(i, DI)
                    Dim rws As Double = ImpRPS(i, DI)
                    Dim lrc As Double
                    c = NOF
                    ' With no baffles, rectangular vessels use four walls, and cylinders only
                    ' count when the shaft is off-centre by at least D/4. A baffle count equal to
                    ' the blade count gives blades × N; otherwise the frequency is blades ×
                    ' baffles × N.
                    Select Case c
                        Case 0
                            'geen baffles
                            If RectangularVessel(DI) Then
                                If NrBlades = 4 Then
                                    AllData(2063 + i, DI) = CStr(4 * rws)
                                    If NC > 0 Then AllData(2071 + i, DI) = CStr(4 * rws / NC)
                                    lrc = 0.5 * Math.Min(VesselLength(DI), VesselWidth(DI)) - Math.Abs(DriveOffCenter(curDriveIndex, DI)) - 0.5 * ImpD(i, DI)
                                    AllData(2079 + i, DI) = CStr(lrc / ImpD(i, DI))
                                Else
                                    AllData(2063 + i, DI) = CStr(NrBlades * 4 * rws)
                                    If NC > 0 Then AllData(2071 + i, DI) = CStr(NrBlades * 4 * rws / NC)
                                    lrc = 0.5 * Math.Min(VesselLength(DI), VesselWidth(DI)) - Math.Abs(DriveOffCenter(curDriveIndex, DI)) - 0.5 * ImpD(i, DI)
                                    AllData(2079 + i, DI) = CStr(lrc / ImpD(i, DI))
                                End If
                            Else
                                If Math.Abs(DriveOffCenter(curDriveIndex, DI)) >= 0.25 * ImpD(i, DI) Then
                                    AllData(2063 + i, DI) = CStr(NrBlades * rws)
                                    If NC > 0 Then AllData(2071 + i, DI) = CStr(NrBlades * rws / NC)
                                    lrc = 0.5 * VesselT(0, DI) - Math.Abs(DriveOffCenter(curDriveIndex, DI)) - 0.5 * ImpD(i, DI)
                                    AllData(2079 + i, DI) = CStr(lrc / ImpD(i, DI))
                                End If
                            End If
                        Case NrBlades
                            AllData(2063 + i, DI) = CStr(NrBlades * rws)
                            If NC > 0 Then AllData(2071 + i, DI) = CStr(NrBlades * rws / NC)
                            If RectangularVessel(DI) Then
                                lrc = 0.5 * Math.Min(VesselLength(DI), VesselWidth(DI)) - Math.Abs(DriveOffCenter(curDriveIndex, DI)) - 0.5 * ImpD(i, DI)
                                lrc -= 0.1 * Math.Min(VesselLength(DI), VesselWidth(DI))
                            Else
                                lrc = 0.5 * VesselT(0, DI) - Math.Abs(DriveOffCenter(curDriveIndex, DI)) - 0.5 * ImpD(i, DI)
                                lrc -= 0.1 * VesselT(0, DI)
                            End If
                            AllData(2079 + i, DI) = CStr(lrc / ImpD(i, DI))
                        Case Else
                            ' T 2 m, D 0.8 m centred, four baffles, three blades and 2 rps give 24
                            ' Hz, and a gap of (1 - 0.4 - 0.2) / 0.8 = 0.5.
                            AllData(2063 + i, DI) = CStr(NrBlades * NOF * rws)
                            If NC > 0 Then AllData(2071 + i, DI) = CStr(NrBlades * NOF * rws / NC)
                            If RectangularVessel(DI) Then
                                lrc = 0.5 * Math.Min(VesselLength(DI), VesselWidth(DI)) - Math.Abs(DriveOffCenter(curDriveIndex, DI)) - 0.5 * ImpD(i, DI)
                                lrc -= 0.1 * Math.Min(VesselLength(DI), VesselWidth(DI))
                            Else
                                lrc = 0.5 * VesselT(0, DI) - Math.Abs(DriveOffCenter(curDriveIndex, DI)) - 0.5 * ImpD(i, DI)
                                lrc -= 0.1 * VesselT(0, DI)
                            End If
                            AllData(2079 + i, DI) = CStr(lrc / ImpD(i, DI))
                    End Select
                End If

            Next i
        End If
    End Sub

End Module
