''' <summary>
''' Works out gas-dispersion results for one design slot DI: gas compression power, kLa and gas
''' holdup, an agitation scale, a flooding ratio for the main gassed impeller, sparger pressure
''' drops, and the gas flow shown in every unit. Inputs come from the shared AllData(parameter,
''' design) string table and from accessor functions. Results are written back into the same table
''' as strings. CalcGasDispersionResults is the entry point: it checks GasDispersionCalcOK, stores
''' the correlations, and reruns the design chain in slot 2 at standard conditions. Several
''' functions read the shared sorted IntCompList. UpdateInternalComponentsList(DI) must have been
''' run for the current design before these functions are called, because the list has no design
''' index. Automatic sparger design (ResetAutoSparger, DesignSparger) rewrites the sparger parameter
''' block 478–492 and then checks it against SpargerPressureDrop.
''' </summary>
Module CalcGasDispersion
    ''' <summary>
    ''' Regime labels for the five dispersion states. AgitationScaleGasDispersion, KlaStandard and
    ''' GasHoldupStandard compare against them in Select Case. The regime strings stored in
    ''' AllData(614) and returned by GasDispFlowRegime must match them exactly, or those functions
    ''' fall to their Case Else or unmatched branch.
    ''' </summary>
    Public Const FloodedTekst As String = "Flooded (0/4)"
    Public Const CoarseDispersionTekst As String = "Coarse Dispersion (1/4)"
    Public Const DispersingTekst As String = "Dispersing (2/4)"
    Public Const CompletelyDispersedTekst As String = "Complete Dispersion (3/4)"
    Public Const FineDispersionTekst As String = "Fine Dispersion (4/4)"

    Public Const GasDispersionInUnbaffledVesselAllowed As Boolean = True

    Public Sub CalcGasCompressionPower(ByVal DI As Integer) 'kW
        ' Every compression output is blanked before any early exit. A design that has no gas, or
        ' a gas flow of zero or less, then shows empty fields instead of values left over from an
        ' earlier run.
        AllData(2060, DI) = "" : AllData(2061, DI) = "" : AllData(2062, DI) = ""
        AllData(2090, DI) = "" : AllData(2091, DI) = ""
        AllData(2092, DI) = "" : AllData(2093, DI) = "" : AllData(2094, DI) = ""
        If GasDispersion(DI) = False Or GasFlowKgs(DI) <= 0 Then Exit Sub

        Dim MaxSpargerPressureDrop As Double = 0 'Pa
        ' Only the sparger set with the largest pressure drop counts, not the sum of the sets.
        ' Sets that are not enabled are skipped.
        For i As Integer = 0 To 3
            If SpargerSet(i, DI) = False Then Continue For
            MaxSpargerPressureDrop = Math.Max(MaxSpargerPressureDrop, SpargerPressureDropAD(i, DI))
        Next
        ' Adds the hydrostatic bottom pressure and the piping drop to that largest drop. The total
        ' is passed on below, divided by 101325, as the pressure ratio of the compression.
        MaxSpargerPressureDrop += BottomPressure(DI) + PipingPressureDropAD(DI)

        ' The result is in W, so 0.001 gives kW. Inlet gas is taken at 293.15 K. Example: 1 kg/s,
        ' ratio 2 and Cp/Cv 1.4 give about 64.5 kW.
        Dim Pow2060 As Double = 0.001 * CompressionPower(GasFlowKgs(DI), MaxSpargerPressureDrop / 101325.0, GasCpCvRatio(DI), 293.15)
        AllData(2060, DI) = CStr(Pow2060)
        AllData(2061, DI) = CStr(Pow2060 + PowerTotalGassed(DI))
        AllData(2062, DI) = CStr(Pow2060 + PowerTotalUngassed(DI))
        ' Shaft power is divided by the compressor efficiency in percent. Example: 80 % turns 10
        ' kW into 12.5 kW. Entry 2091 adds this to the power of all the drives.
        AllData(2090, DI) = CStr(Pow2060 * 100 / CompressorEfficiencyPctAD(DI))
        AllData(2091, DI) = CStr(TotalPowerOfAllDrivesKW(DI) + Pow2060 * 100 / CompressorEfficiencyPctAD(DI))

        ' The variable is reused for a second case: only the hydrostatic excess of bottom pressure
        ' over operating pressure, floored at 0. Sparger and piping drops are left out here.
        MaxSpargerPressureDrop = Math.Max(0.0, BottomPressure(DI) - OperatingPressure(DI))

        ' The pressure ratio is taken against one standard atmosphere, (101325 + excess)/101325. A
        ' zero excess therefore gives ratio 1 and zero power.
        Dim Pow2092 As Double = 0.001 * CompressionPower(GasFlowKgs(DI), (101325.0 + MaxSpargerPressureDrop) / 101325.0, GasCpCvRatio(DI), 293.15)
        AllData(2092, DI) = CStr(Pow2092)
        AllData(2093, DI) = CStr(Pow2092 + PowerTotalGassed(DI))
        AllData(2094, DI) = CStr(Pow2092 + PowerTotalUngassed(DI))
    End Sub

    ''' <summary>
    ''' Polytropic work per second, ṁ·R·T/e·(r^e − 1), with e = (κ−1)/κ and gas constant 287
    ''' J/(kg·K), in W. Example: κ = 1.4 gives e ≈ 0.2857. With ṁ = 1 kg/s, r = 2 and T = 293.15 K:
    ''' 84 134/0.2857 × (2^0.2857 − 1) ≈ 294 470 × 0.219 ≈ 64 500 W. A ratio of 1 gives 0. A κ of
    ''' exactly 1 makes e zero, and the division is then undefined.
    ''' </summary>
    Public Function CompressionPower(ByVal Mdotkgs As Double, ByVal PstartOverPend As Double, ByVal CpCv As Double, ByVal TinKelvin As Double) As Double 'W
        Dim Exponent As Double = (CpCv - 1) / CpCv
        Dim CompPow = Mdotkgs * 287 * TinKelvin / Exponent * (PstartOverPend ^ Exponent - 1) 'polytropic compression
        Return CompPow
    End Function

    Public Sub CalcGasDispersionResults(ByVal DI As Integer)
        ' The viscosity-model text in 145 is given a default only when it is empty, so a value the
        ' user chose is kept. The default text matches the "Liquid" branch in KlaActual.
        If AllData(145, DI) = "" Then AllData(145, DI) = "Liquid (kₗa ∝ viscosity⁻¹ᐟ²)" 'is set as default
        'check if gas coalescing: 
        If LiquidName(0, DI) = "Fermentation Broth" Then
            AllData(144, DI) = "Non-Coalescing"
            AllData(145, DI) = "Fermentation Broth"
        Else
            ' The design's liquid is searched for in the 25-entry liquid list, and the design's
            ' gas in the 23-entry gas list. When both are found, the design is marked Coalescing
            ' with the liquid viscosity model. When neither branch matches, 144 and 145 keep their
            ' previous values.
            For i As Integer = 0 To 24
                If LiquidNames(i) = LiquidName(0, DI) Then
                    For k As Integer = 0 To 22 'check gases in gas coalescence list
                        If ProcessGasName(k) = GasName(DI) Then
                            AllData(145, DI) = "Liquid (kₗa ∝ viscosity⁻¹ᐟ²)"
                            AllData(144, DI) = "Coalescing"
                            Exit For
                        End If
                    Next
                End If
            Next
        End If
        If GasDispersionCalcOK(DI) = True Then
            ' Each correlation result is stored for display. KlaStandard and GasHoldupStandard for
            ' DI are stored first. The next call then overwrites 620 and 618 with values computed
            ' at standard conditions.
            AllData(613, DI) = GasMainImpellerTekst(DI)
            AllData(618, DI) = CStr(GasHoldupStandard(DI))
            AllData(620, DI) = CStr(KlaStandard(DI))
            AllData(617, DI) = CStr(GasHoldupActual(DI))
            AllData(1119, DI) = CStr(GasHoldupCustom(DI))
            AllData(619, DI) = CStr(KlaActual(DI))
            AllData(1113, DI) = CStr(KlaCustom(DI))
            AllData(1065, DI) = CStr(AgitationScaleGasDispersion(DI))
            ' The standard-condition rerun uses design slot 2 as scratch space. It must follow the
            ' stores above, because it replaces entries 620 and 618.
            CalculateGasHoldupAndKlaAsIfWaterStandardConditions(DI) 'to 2 (temporarily) at standard conditions, but with diameters etc. of actual design

            AllData(1122, DI) = ""
            AllData(1123, DI) = ""

            ' The flooding ratio reads per-impeller results, so it needs GasMainImpeller, which
            ' depends on the internal-components list that was just rebuilt for DI.
            CalcFlgFlgFloodingMainImpeller(DI)

            ' Pressure drops of all four sparger sets are stored. Sets that are not enabled give
            ' 0, because their mass flow per hole is 0.
            AllData(1633, DI) = CStr(SpargerPressureDrop(0, DI))
            AllData(1634, DI) = CStr(SpargerPressureDrop(1, DI))
            AllData(1635, DI) = CStr(SpargerPressureDrop(2, DI))
            AllData(1636, DI) = CStr(SpargerPressureDrop(3, DI))

        Else
            ' When the gas calculation is not valid, every gas output is blanked, and the MTR and
            ' OTR outputs are cleared as well.
            ClearGasDispersionResults(DI)
        End If

        ' Horizontal vessels keep the regime and sparger drops but lose the holdup and kLa fields.
        ' OTR and MTR are then not calculated.
        If HorizontalVessel(DI) = True Then
            AllData(617, DI) = "" : AllData(618, DI) = "" : AllData(1119, DI) = "" : AllData(619, DI) = "" : AllData(620, DI) = "" : AllData(1113, DI) = ""
            AllData(1122, DI) = "" : AllData(1123, DI) = ""
            Exit Sub
        End If
        CalcOTRresults(DI)
        CalcMTRresults(DI)
    End Sub


    Public Function GasDispersionCalcOK(ByVal DI As Integer) As Boolean
        Dim UnbaffledLaminarCheck As Boolean = False
        ' A horizontal shaft rules out the gas calculation before any other check.
        If HasHorizontalShaft(DI) Then Return False
        Dim Rto = False
        ' All of these must hold: no fatal error, at least one sparger at or below the highest
        ' impeller, gas flow above zero, gas dispersion switched on, and at least one suitable
        ' impeller.
        If FatalCalcError = False And AllSpargersAboveImpellers(DI) = False _
        And GasFlowKgs(DI) > 0 _
            And GasDispersion(DI) _
            And ImpellersSuitableForGasDispersion(DI) Then Rto = True
        If GasDispersionInUnbaffledVesselCase(DI) And UnbaffledLaminarCheck And FlowMainImpReynolds(DI) > 100 Then Rto = False
        Return Rto
    End Function

    ''' <summary>
    ''' The vessel counts as unbaffled for gas dispersion only for round vessels with gas flowing
    ''' and effective baffling below 0.6. AgitationScaleGasDispersion then caps its result at 4.
    ''' </summary>
    Public Function GasDispersionInUnbaffledVesselCase(ByVal DI As Integer) As Boolean
        If GasDispersion(DI) And GasFlowKgs(DI) > 0 _
                And RectangularVessel(DI) = False And EffectiveBafflesAD(DI) < 0.6 Then
            Return True
        End If
        Return False
    End Function

    Public Function ImpellersSuitableForGasDispersion(ByVal DI As Integer) As Boolean
        Dim MinOneSuitable As Boolean = False
        ' Scans all eight impeller slots. One suitable impeller is enough: it must pass
        ' ImpOKForGasDispersionCalc, be on a drive that is not side-entering, and have a positive
        ' diameter.
        For imp As Integer = 0 To 7
            If ImpSet(imp, DI) Then
                If ImpOKForGasDispersionCalc(imp, DI) _
                    And DriveStyle(ImpConnectedDrive(imp, DI), DI) <> "Side Entering" _
                    And ImpD(imp, DI) > 0 Then MinOneSuitable = True
            End If
        Next
        Return MinOneSuitable
    End Function

    Public Sub ClearGasDispersionResults(ByVal DI As Integer)
        ' Blanks the holdup, kLa, regime, flooding, sparger-drop and compression outputs together.
        ' This keeps the displayed fields consistent when the gas calculation becomes invalid.
        AllData(613, DI) = ""
        AllData(617, DI) = ""
        AllData(618, DI) = ""
        AllData(1119, DI) = ""
        AllData(619, DI) = ""
        AllData(620, DI) = ""
        AllData(1113, DI) = ""
        AllData(1065, DI) = ""
        AllData(1122, DI) = ""
        AllData(1123, DI) = ""
        AllData(615, DI) = ""
        AllData(1633, DI) = ""
        AllData(1634, DI) = ""
        AllData(1635, DI) = ""
        AllData(1636, DI) = ""
        AllData(1065, DI) = ""
        AllData(619, DI) = ""
        AllData(1346, DI) = ""
        AllData(1347, DI) = ""
        AllData(1348, DI) = ""
        AllData(1349, DI) = ""
        AllData(2060, DI) = ""
        AllData(2061, DI) = ""
        AllData(2062, DI) = ""
        AllData(2090, DI) = ""
        AllData(2091, DI) = ""
        AllData(2092, DI) = ""
        AllData(2093, DI) = ""
        AllData(2094, DI) = ""
        ClearMTRresults(DI)
        ClearOTRresults(DI)
    End Sub

    Public Sub CalcFlgFlgFloodingMainImpeller(ByVal DI As Integer)
        'G (gas) / L (liquid) vs. Q (flow) / N (rpm): define Impeller going flooded with highest gas/liquid
        Dim MainGasDispImp As Integer = GasMainImpeller(DI)
        Dim FlowLiq As Double = ConvertDbl(AllData(757 + MainGasDispImp * 17, DI))
        Dim FlowGas As Double = ConvertDbl(AllData(754 + MainGasDispImp * 17, DI))
        Dim VolFlowFigG As Double = ConvertDbl(AllData(761 + MainGasDispImp * 17, DI))

        ' The flooding reference is the impeller's flooding constant × gas flow × (volume-flow
        ' figure)^3.5. Field 615 then shows 100 × liquid flow / reference with one decimal. A
        ' reference of zero or less leaves the field empty instead of dividing.
        Dim Cflooding As Double = ImpGasCflooding(MainGasDispImp, DI) * FlowGas * VolFlowFigG ^ 3.5
        If Cflooding > 0 Then
            AllData(615, DI) = Format(100 * FlowLiq / Cflooding, "0.0") 'G/L ratio
        Else
            AllData(615, DI) = ""
        End If
    End Sub
    Public Sub CalculateGasHoldupAndKlaAsIfWaterStandardConditions(ByVal DI As Integer)
        ' Copies design DI into scratch slot 2. Size, shape, compartments (138–147), impeller
        ' parameters (74–95), the kLa option and the custom text are then copied from slot 0 into
        ' slot 2.
        AllDataCopyDesign(DI, 2)
        AllData(135, 2) = AllData(135, 0) 'same size
        AllData(134, 2) = AllData(134, 0) 'same shape
        For Compartment As Integer = 138 To 147
            AllData(Compartment, 2) = AllData(Compartment, 0)
        Next
        For parameter As Integer = 74 To 95
            AllData(parameter, 2) = AllData(parameter, 0) 'all the impellers
        Next
        AllData(653, 2) = AllData(653, 0) 'kla option = D sparger
        AllData(1072, 2) = AllData(1072, 0) 'customazible Tekst
        ' The scratch slot is set to 101325 Pa and 15 °C, and flags 31–33 are cleared. The rest of
        ' the geometry stays as copied.
        AllData(66, 2) = "101325.0" 'Pa
        AllData(65, 2) = "15.0" 'C
        AllData(31, 2) = CStr(False)
        AllData(32, 2) = CStr(False)
        AllData(33, 2) = CStr(False)
        ' The design chain runs in dependency order: pressures, then gas flow units, the component
        ' list, dimensionless numbers, flow regime, and power draw. Each step reads what the
        ' earlier steps wrote into slot 2.
        CalcAverageAndBottomPressure(2)
        GasFlowCalcInAllUnits(2)
        UpdateInternalComponentsList(2)
        CalcDimensionlessNumbers(2)
        CalcFlowRegimeResults(2)
        CalcPowerDrawDetails(2)
        CalcTotalPowerDrawResults(2)
        ' kLa and holdup from slot 2 are written back into DI's display fields, which replaces the
        ' values stored before this call. The kLa is multiplied by a fixed factor.
        AllData(620, DI) = CStr(KlaStandard(2) * 0.9830868912019907)
        AllData(618, DI) = CStr(GasHoldupStandard(2))
        ' The internal-components list is rebuilt for DI. Its last rebuild was for slot 2, and
        ' functions such as GasMainImpeller read IntCompList without a design index.
        UpdateInternalComponentsList(DI)
    End Sub
    Public Function TotalPdrawOfGassedImpellersOnlyFraction(ByVal DI As Integer) As Double
        Dim TotalPdrawOfGassedImpellers As Double = 0
        Dim MaxPdrawOfAnyImpeller As Double = 1
        'prepare now for unequal flow distribution
        For i As Integer = 0 To IntCompEntries - 1
            'list is already sorted, so that the highest pdraw array entries come first, 
            'and the first SpargerSets that can be gassed also come first, in the array
            If IntCompList(0, i) = 1 AndAlso IntCompList(8, i) > 0 AndAlso IntCompList(5, i) <= LevelOperating(DI) Then 'ok to gas
                If IntCompList(12, i) = 0 Then 'spargergassedflowfraction is 0 so equal flow distr
                    TotalPdrawOfGassedImpellers += ImpPower(CInt(IntCompList(1, i)), DI) * IntCompList(11, i) * MaxPdrawOfAnyImpeller
                Else
                    TotalPdrawOfGassedImpellers += ImpPower(CInt(IntCompList(1, i)), DI) * IntCompList(11, i)
                End If
            End If
        Next
        ' The summed gassed power is scaled by 0.001 and divided by PowerTotal to give the
        ' fraction of total power drawn by the gassed impellers. The result is 0 when no entry
        ' qualifies.
        Dim Rto As Double = 0.001 * TotalPdrawOfGassedImpellers / PowerTotal(DI)
        Return Rto 'fraction
    End Function
    Public Function MaxGasLoadOfAnyImpellerKgs(ByVal DI As Integer) As Double
        Dim MaxGasLoad As Double = 0
        ' Takes the largest column-8 gas load among entries flagged 1. Unlike the other list
        ' scans, there is no level check. The result is 0 when nothing qualifies, and the kLa and
        ' holdup functions then scale their gas velocity to zero.
        For i As Integer = 0 To IntCompEntries - 1
            'list is already sorted, so that the highest pdraw array entries come first, 
            'and the first SpargerSets that can be gassed also come first, in the array
            If IntCompList(0, i) = 1 AndAlso IntCompList(8, i) > MaxGasLoad Then 'ok to gas
                MaxGasLoad = IntCompList(8, i)
            End If
        Next
        Return MaxGasLoad
    End Function
    Public Function AllSpargersAboveImpellers(ByVal DI As Integer) As Boolean
        Dim NrSpargerSetsToGas As Integer = 0
        Dim NrImpellersToGas As Integer = 0
        Dim LowestSparger As Double = 10000000000.0
        Dim HighestImpeller As Double = -10000000000.0
        ' The highest impeller is the largest first or last clearance over the enabled impeller
        ' slots.
        For imp As Integer = 0 To 7
            If ImpSet(imp, DI) Then
                NrImpellersToGas += 1
                If Math.Max(ImpFirstClearance(imp, DI), ImpLastClearance(imp, DI)) > HighestImpeller Then
                    HighestImpeller = Math.Max(ImpFirstClearance(imp, DI), ImpLastClearance(imp, DI))
                End If
            End If
        Next
        ' The lowest sparger is the smallest first off-bottom elevation over the enabled sets.
        For sparge As Integer = 0 To 3
            If SpargerSet(sparge, DI) Then
                NrSpargerSetsToGas += 1
                If SpargerOffBottomFirst(sparge, DI) < LowestSparger Then
                    LowestSparger = SpargerOffBottomFirst(sparge, DI)
                End If
            End If
        Next
        ' A design with no enabled spargers or no enabled impellers counts as "all above", which
        ' makes GasDispersionCalcOK fail.
        If NrSpargerSetsToGas * NrImpellersToGas <= 0 Then
            Return True
        End If
        ' A sparger exactly level with the highest impeller does not count as above. Example:
        ' impellers at 0.5 m and 1.5 m with the lowest sparger at 2.0 m returns True. With the
        ' sparger at 1.5 m it returns False.
        If LowestSparger > HighestImpeller Then Return True
        Return False
    End Function

    'box 13.16
    Public Function AgitationScaleGasDispersion(ByVal DI As Integer) As Double
        'Agitation Scale (AS) of Gas-Liquid systems according to Middleton and Smith, the performance of mechanically agitated gas-liquid contactors
        Dim AgScaleGasDisp As Double

        Dim AgscaleFigA As Double = AgitationScaleGasDispersionFigA(DI)
        Dim AgScaleTableII As Double = AgitationScaleGasDispersionTableII(DI)
        Dim AgScalePVonly As Double = AgitationScaleGasDispersionPVonly(DI)
        ' The scale is the plain mean of three separate estimates. A guard in the first two
        ' returns 0, which pulls the mean down instead of being skipped.
        AgScaleGasDisp = (AgscaleFigA + AgScaleTableII + AgScalePVonly) / 3
        Dim ImpTypeTekst As String = UCase(GasDispMainImpeller(DI))
        ' The impeller-type factor defaults to 0.8. The checks run in order and later matches
        ' override earlier ones. A name containing both "RUSHTON" and "BT-6" ends at 1.2. Matching
        ' uses the upper-case name, so case does not matter.
        Dim Factor As Double = 0.8
        If ImpTypeTekst.Contains("RUSHTON") _
            Or ImpTypeTekst.Contains("DISK FLAT") _
            Or ImpTypeTekst.Contains("EPOX") _
            Or ImpTypeTekst.Contains("VERTICAL CURVE") Then
            Factor = 1.0
        End If
        If ImpTypeTekst.Contains("RIET") Then Factor = 1.05
        If ImpTypeTekst.Contains("SMITH") _
            Or ImpTypeTekst.Contains("CD-6") _
            Or ImpTypeTekst.Contains("R130") Then Factor = 1.1
        If ImpTypeTekst.Contains("MIDDLETON") Or ImpTypeTekst.Contains("R135") Or ImpTypeTekst.Contains("RFBLEND") _
            Or ImpTypeTekst.Contains("FULL DISK") _
            Or ImpTypeTekst.Contains("PHASEJET") _
            Or ImpTypeTekst.Contains("CONICAL") _
            Or ImpTypeTekst.Contains("CONCAVE") Then
            Factor = 1.15
        End If
        If ImpTypeTekst.Contains("BAKKER") Or ImpTypeTekst.Contains("BT-6") Then Factor = 1.2
        AgScaleGasDisp *= Factor

        ' With few baffles the scale is capped at 4 before the regime limits are applied.
        If GasDispersionInUnbaffledVesselCase(DI) = True Then 'only few baffles
            AgScaleGasDisp = Math.Min(AgScaleGasDisp, 4.0)
        End If
        ' The regime limits differ by direction. Flooded caps the scale at 1. Coarse, Dispersing
        ' and Complete/Fine set floors of 2, 3 and 4. An empty regime only caps at 10. Example: a
        ' mean of 5 with a Rushton gives 5, or 1 if flooded. A coarse result of 1.5 is raised to
        ' 2.
        Select Case GasDispFlowRegime(DI) 'gas flow regime
            Case ""
                AgScaleGasDisp = Math.Min(10, AgScaleGasDisp)
            Case FloodedTekst
                AgScaleGasDisp = Math.Min(1, AgScaleGasDisp)
            Case CoarseDispersionTekst
                AgScaleGasDisp = Math.Max(2, AgScaleGasDisp)
            Case DispersingTekst
                AgScaleGasDisp = Math.Max(3, AgScaleGasDisp)
            Case CompletelyDispersedTekst, FineDispersionTekst
                AgScaleGasDisp = Math.Max(4, AgScaleGasDisp)
        End Select
        ' The final cap keeps the result within 10, whatever the floors did.
        Return Math.Min(10, AgScaleGasDisp)
    End Function


    Public Function AgitationScaleGasDispersionFigA(ByVal DI As Integer) As Double
        'Agitation Scale (AS) of Gas-Liquid systems according to Middleton and Smith, the performance of mechanically agitated gas-liquid contactors

        Dim WeightedImpellerHeight As Double
        ' Works in US units: superficial gas velocity in ft/s, operating volume divided by
        ' 3.785411784, and power × 1.34102 as horsepower. Any non-positive input returns 0.
        Dim U_g As Double = GasFlowVsgFts(DI) 'Superficial Gas Velocity, ft/s
        Dim V_T As Double = VolumeOperating(DI) / 3.785411784 ' Volume in thousands of US gallons
        Dim P_v As Double = PowerTotal(DI) * 1.34102 'power in horsepower

        If U_g * V_T * P_v <= 0 Then Return 0.0

        ' The impeller position is power-weighted: each calculable impeller's gassed draw times
        ' its ImpDT, divided by the total power.
        For i As Integer = 0 To 7
            If OKtoCalcImpeller(i, DI) Then
                WeightedImpellerHeight += PDrawTotalPg(i, DI) * ImpDT(i, DI)
            End If
        Next
        WeightedImpellerHeight /= PowerTotal(DI)

        Dim Krg1 As Double
        ' G1 is power per volume times the weighted height^1.85. It is compared with two
        ' gas-velocity thresholds: GFig1 = 1.91·U_g^0.79 and GcopUg2 = 2.77·U_g^0.83. GcopUg3
        ' depends on G1 itself.
        Dim G1 As Double = P_v / V_T * WeightedImpellerHeight ^ 1.85
        Dim GFig1 As Double = 1.91 * U_g ^ 0.79 'intersection point of fig.1
        Dim GcopUg2 As Double = 2.77 * U_g ^ 0.83 'intersection point of fig.2
        Dim GcopUg3 As Double = 1.7 * G1 ^ 0.65 'intersection point of fig.3

        ' Three bands. At or below GFig1 the result is 0.14. Between the thresholds it is
        ' interpolated logarithmically from (GFig1, 0.14) to (GcopUg2, GcopUg3). Above that it is
        ' GcopUg3. Example: U_g = 0.1 gives GFig1 ≈ 0.31 and GcopUg2 ≈ 0.41, so G1 = 0.2 gives
        ' 0.14.
        Select Case G1
            Case Is <= GFig1 : Krg1 = 0.14
            Case Is < GcopUg2 : Krg1 = InterpolateLogarithmic(G1, GFig1, 0.14, GcopUg2, GcopUg3)
            Case Else : Krg1 = GcopUg3
        End Select
        Return Krg1 * WeightedImpellerHeight ^ (-1.2)
    End Function
    'eq. 92
    Public Function AgitationScaleGasDispersionTableII(ByVal DI As Integer) As Double
        Dim GasUseMetricConversions As Boolean = True

        Dim VolStdCFM As Double = GasFlowVsgMs(DI)
        Dim LiqAmountFtCb As Double = VolumeOperating(DI) * Density(0, DI) / 1000.0
        Dim PowerTotalHP As Double = PowerTotal(DI) * 1000
        Dim Pg As Double = TotalTorque(DI) * PgPuTotal(DI)
        ' Any of the four inputs at zero or below returns 0 before the fractional powers are
        ' taken.
        If VolStdCFM * LiqAmountFtCb * PowerTotalHP * Pg <= 0 Then Return 0.0

        Dim ZdimEq95 As Double
        If GasUseMetricConversions Then
            ' Three correlations are chained. If the first exceeds 2.5, the second is used,
            ' floored at 2.5. If that exceeds 5.5, the third is used, floored at 5.5. Example: a
            ' first result of 3.0 and a second of 2.1 give 2.5. The floors keep the bands from
            ' stepping backwards.
            ZdimEq95 = 0.000000384 * VolStdCFM ^ -1.26 _
            * LiqAmountFtCb ^ -3.07 _
            * PowerTotalHP ^ 0.89 _
            * Pg ^ 1.77
            If ZdimEq95 > 2.5 Then ZdimEq95 = Math.Max(2.5, 0.0935 * VolStdCFM ^ -0.0868 _
            * LiqAmountFtCb ^ -0.663 _
            * PowerTotalHP ^ 0.409 _
            * Pg ^ 0.219)
            If ZdimEq95 > 5.5 Then ZdimEq95 = Math.Max(5.5, 0.136 * VolStdCFM ^ 0.000442 _
            * LiqAmountFtCb ^ -0.551 _
            * PowerTotalHP ^ 0.541 _
            * Pg ^ 0.0144)
        Else
            ZdimEq95 = 0.136 * VolStdCFM ^ 0.000442 _
            * LiqAmountFtCb ^ -0.551 _
            * PowerTotalHP ^ 0.541 _
            * Pg ^ 0.0144
        End If
        Return ZdimEq95
    End Function
    'box 13.15
    Public Function AgitationScaleGasDispersionPVonly(ByVal DI As Integer) As Double
        Dim V As Double
        Dim P_G_v As Double
        V = VolumeOperating(DI) * Density(0, DI) / 1000.0
        ' Gassed power is total power × 1000 × the gassed fraction. V is volume × liquid density /
        ' 1000.
        P_G_v = 1000 * PowerTotal(DI) * TotalPdrawOfGassedImpellersOnlyFraction(DI)

        ' The scale grows with (P/V)^0.55. Example: P/V = 1000 gives 1000^0.55 ≈ 44.7, so the
        ' scale is about 4.9. A V of zero is not guarded here.
        Dim AgitationScaleGas As Double = 0.11 * ((P_G_v / V) ^ (0.55))
        Return AgitationScaleGas 'N
    End Function
    Public Function GasFlowRegimeTekst(ByVal DI As Integer) As String
        ' Returns the stored regime text from 546 as it is, with no calculation.
        Dim GasFlowRegimeResult As String = AllData(546, DI)

        Return GasFlowRegimeResult
    End Function

    Public Function GasRecommendationsTekst(ByVal DI As Integer) As String
        Dim Rto As String = "Recommendations Tekst"
        Return Rto
    End Function

    Public Function GasCommentsTekst(ByVal DI As Integer) As String
        Dim Rto As String = "Comments Tekst"
        Return Rto
    End Function

    Public Function GasMainImpellerTekst(ByVal DI As Integer) As String
        Dim Rto As String
        Dim MainImp As Integer = GasMainImpeller(DI)
        ' The label uses a 1-based number. Example: index 0 named "Rushton" gives "1: Rushton".
        Rto = CStr(MainImp + 1) & ": " & ImpName(MainImp, DI)
        Return Rto
    End Function

    Public Function GasMainImpeller(ByVal DI As Integer) As Integer 'highest load impeller, closest to water level
        Dim Rto As Integer = -1
        ' Because the list is pre-sorted, the first entry that is flagged, has a positive gas load
        ' and sits at or below the level is the main gassed impeller. The Rto = −1 condition keeps
        ' the first match. The result is −1 when none qualifies.
        For i As Integer = 0 To IntCompEntries - 1
            'list is already sorted, so that the highest pdraw array entries come first, 
            'and the first SpargerSets that can be gassed also come first, in the array
            If IntCompList(0, i) = 1 _
            AndAlso IntCompList(8, i) > 0 _
            AndAlso IntCompList(5, i) <= LevelOperating(DI) _
            AndAlso Rto = -1 Then
                Rto = CInt(IntCompList(1, i))
            End If
        Next
        Return Rto
    End Function

    Public Function KlaCustom(ByVal DI As Integer) As Double
        'per volume infl gassed
        Dim DipTubeFraction As Double = 0
        Dim TotalFraction As Double = 0
        Dim DipTubeFractionInTotal As Double = 0
        ' The dip-tube share is counted only for manual sparger design, as dip-tube flow fraction
        ' over the total flow fraction of the enabled sets. For automatic design it stays 0.
        If SpargerDesignAuto(DI) = False Then 'manual sparger
            For i As Integer = 0 To 3
                If SpargerSet(i, DI) Then
                    TotalFraction += SpargerGasFlowFraction(i, DI)
                    If SpargerStyle(i, DI) = "Dip Tube" Then DipTubeFraction += SpargerGasFlowFraction(i, DI)
                End If
            Next
            If TotalFraction > 0 Then DipTubeFractionInTotal = DipTubeFraction / TotalFraction
        End If
        'Fig 2c sheet 3 gassing curves. Kla/(VQN) vs. VQ/N for disk turbine. So Ns = 0.65 N/s
        Dim VolFlowFigG As Double = GasFlowVsgMs(DI)
        If DipTubeFractionInTotal > 0 Then
            ' Dip-tube flow lowers the effective gas velocity linearly, from ×1.0 at 0 % to ×0.1
            ' at 100 %. Example: 50 % gives ×0.55.
            VolFlowFigG *= InterpolateLinear(DipTubeFractionInTotal, 0, 1, 1.0, 0.1)
        End If
        'part of the disk turbine as a function of gas load on that impeller
        VolFlowFigG = VolFlowFigG * MaxGasLoadOfAnyImpellerKgs(DI) / GasFlowKgs(DI)

        ' User coefficients from 1110–1112 give kLa = a·(P/V)^b·(vsg)^c. P/V here is divided by
        ' liquid density, while KlaStandard divides by SG.
        Dim overallscale As Double = ConvertDbl(AllData(1110, DI))
        Dim PvGasScaled As Double = ConvertDbl(AllData(1111, DI))
        Dim GasVolScaled As Double = ConvertDbl(AllData(1112, DI))

        Dim PvGas As Double = 1000 * PowerPVgassed(DI) * TotalPdrawOfGassedImpellersOnlyFraction(DI) / Density(0, DI)
        Dim KlaStand As Double = overallscale * (PvGas ^ PvGasScaled) * (VolFlowFigG ^ GasVolScaled)
        Return KlaStand
    End Function
    'KLa* (Eq 41)
    Public Function KlaStandard(ByVal DI As Integer) As Double
        'per volume infl gassed
        Dim DipTubeFraction As Double = 0
        Dim TotalFraction As Double = 0
        Dim DipTubeFractionInTotal As Double = 0
        If SpargerDesignAuto(DI) = False Then 'manual sparger
            For i As Integer = 0 To 3
                If SpargerSet(i, DI) Then
                    TotalFraction += SpargerGasFlowFraction(i, DI)
                    If SpargerStyle(i, DI) = "Dip Tube" Then DipTubeFraction += SpargerGasFlowFraction(i, DI)
                End If
            Next
            If TotalFraction > 0 Then DipTubeFractionInTotal = DipTubeFraction / TotalFraction
        End If
        'Fig 2c sheet 3 gassing curves. Kla/(VQN) vs. VQ/N for disk turbine. So Ns = 0.65 N/s
        Dim VolFlowFigG As Double = GasFlowVsgMs(DI)
        If DipTubeFractionInTotal > 0 Then
            VolFlowFigG *= InterpolateLinear(DipTubeFractionInTotal, 0, 1, 1.0, 0.1)
        End If
        'part of the disk turbine as a function of gas load on that impeller
        VolFlowFigG = VolFlowFigG * MaxGasLoadOfAnyImpellerKgs(DI) / GasFlowKgs(DI)

        ' The same velocity and power preparation as KlaCustom, but with power per volume divided
        ' by SG.
        Dim PvGas As Double = 1000 * PowerPVgassed(DI) * TotalPdrawOfGassedImpellersOnlyFraction(DI) / SG(DI) 'kg/m2s2
        'Fig 12c sheet 3 gassing curves. Kla vs. P/V for disk turbine. Kla proportional to P/V ^ 0.6 
        Dim coalfactor As Double
        ' The regime sets a multiplier: 0.7 flooded, 0.9 coarse, 1.0 dispersing or better, and 0.9
        ' for any other text, including empty.
        Select Case AllData(614, DI)
            Case FloodedTekst : coalfactor = 0.7
            Case CoarseDispersionTekst : coalfactor = 0.9
            Case DispersingTekst : coalfactor = 1.0
            Case CompletelyDispersedTekst, FineDispersionTekst : coalfactor = 1.0
            Case Else : coalfactor = 0.9
        End Select
        ' Example: P/V = 1000 and vsg = 0.01 with factor 1.0 give 0.015 × 63.1 × 0.0631 ≈ 0.060.
        Dim KlaStand As Double = coalfactor * 0.015 * (PvGas ^ 0.6) * (VolFlowFigG ^ 0.6)
        Return KlaStand
    End Function
    '(Eq 40)
    Public Function KlaActual(ByVal DI As Integer) As Double
        Dim KlaViscFig3 As Double = 1
        ' Viscosity is floored at 0.001 before the ratios, so thin liquids get a factor of at most
        ' 1.
        Dim EffectiveViscosityCp As Double = Math.Max(0.001, EffectiveViscosity(DI))
        ' Suspension or broth models take exponent −0.1 up to 0.03 and an extra −0.5 above it.
        ' Example: 0.1 gives 30^−0.1 × 3.33^−0.5 ≈ 0.71 × 0.55 ≈ 0.39. A "Liquid" model replaces
        ' this below with exponent −0.5 capped at 0.03. Example: 0.01 gives 10^−0.5 ≈ 0.32.
        If GasViscModelKla(DI).Contains("Suspension") _
            Or GasViscModelKla(DI).Contains("Broth") Then
            KlaViscFig3 = (Math.Min(EffectiveViscosityCp, 0.03) / 0.001) ^ -0.1
            KlaViscFig3 *= (Math.Max(0.03, EffectiveViscosityCp) / 0.03) ^ -0.5
        End If
        If GasViscModelKla(DI).Contains("Liquid") Then
            KlaViscFig3 = (Math.Min(EffectiveViscosityCp, 0.03) / 0.001) ^ -0.5
        End If

        Dim KlaCoalBlockFig7 As Double
        ' Any coalescence text containing "Non" or "Electrolyte" raises kLa by 1.9. Every other
        ' text, including empty, counts as coalescing.
        If GasCoalescence(DI).Contains("Non") _
         Or GasCoalescence(DI).Contains("Electrolyte") Then
            KlaCoalBlockFig7 = 1.9
        Else
            'Coalescing gasses
            KlaCoalBlockFig7 = 1.0
        End If

        ' The diffusivity factor is the square root of the gas diffusivity over a fixed reference
        ' value.
        Dim KlaDiffFig4 As Double = (GasDiffusionC(DI) / 0.00000000209) ^ 0.5

        Dim KlaInflGask As Double = KlaStandard(DI) * KlaDiffFig4 * KlaViscFig3 * KlaCoalBlockFig7
        Return KlaInflGask 'per volume infl gass
    End Function
    'Eq. 44
    Public Function GasHoldupStandard(ByVal DI As Integer) As Double
        ' The one-argument form caps holdup at 0.5. GasHoldupActual calls the two-argument form
        ' with a higher cap.
        Return GasHoldupStandard(DI, 0.5) 'maximum set at 50% standard
    End Function
    Public Function GasHoldupStandard(ByVal DI As Integer, ByVal MaxGasHoldup As Double) As Double
        'per volume infl gassed
        Dim DipTubeFraction As Double = 0
        Dim TotalFraction As Double = 0
        Dim DipTubeFractionInTotal As Double = 0
        ' A cap of zero or less falls back to 0.5.
        If MaxGasHoldup <= 0 Then MaxGasHoldup = 0.5
        If SpargerDesignAuto(DI) = False Then 'manual sparger
            For i As Integer = 0 To 3
                If SpargerSet(i, DI) Then
                    TotalFraction += SpargerGasFlowFraction(i, DI)
                    If SpargerStyle(i, DI) = "Dip Tube" Then DipTubeFraction += SpargerGasFlowFraction(i, DI)
                End If
            Next
            If TotalFraction > 0 Then DipTubeFractionInTotal = DipTubeFraction / TotalFraction
        End If

        'Fig 2c sheet 3 gassing curves. Kla/(VQN) vs. VQ/N for disk turbine. So Ns = 0.65 N/s
        Dim VolFlowFigG As Double = GasFlowVsgMs(DI)
        If DipTubeFractionInTotal > 0 Then
            ' Dip-tube flow lowers the holdup velocity more gently than for kLa, to ×0.2 at 100 %.
            ' Example: 50 % gives ×0.6.
            VolFlowFigG *= InterpolateLinear(DipTubeFractionInTotal, 0, 1, 1.0, 0.2) 'influence of Dip tube is less pronounced for hold up. Factor 0.2 at 100% DTF
        End If
        'part of the disk turbine as a function of gas load on that impeller
        VolFlowFigG = VolFlowFigG * MaxGasLoadOfAnyImpellerKgs(DI) / GasFlowKgs(DI)

        Dim PvGas As Double = 1000 * PowerPVgassed(DI) * TotalPdrawOfGassedImpellersOnlyFraction(DI) / SG(DI) 'kg/m2s2
        Dim coalfactor As Double
        Select Case AllData(614, DI)
            Case FloodedTekst : coalfactor = 0.85
            Case CoarseDispersionTekst : coalfactor = 0.95
            Case DispersingTekst : coalfactor = 1.0
            Case CompletelyDispersedTekst, FineDispersionTekst : coalfactor = 1.0
            Case Else : coalfactor = 0.9
        End Select
        ' Holdup = factor × 0.13 × (P/V)^0.33 × vsg^0.67, limited by the cap. The regime factors
        ' here are milder than kLa's: 0.85 flooded and 0.95 coarse.
        Dim HoldupStand As Double = Math.Min(MaxGasHoldup, coalfactor * 0.13 * (PvGas ^ 0.33) * (VolFlowFigG ^ 0.67))

        Return HoldupStand
    End Function
    Public Function GasHoldupCustom(ByVal DI As Integer) As Double
        'per volume infl gassed
        Dim DipTubeFraction As Double = 0
        Dim TotalFraction As Double = 0
        Dim DipTubeFractionInTotal As Double = 0
        If SpargerDesignAuto(DI) = False Then 'manual sparger
            For i As Integer = 0 To 3
                If SpargerSet(i, DI) Then
                    TotalFraction += SpargerGasFlowFraction(i, DI)
                    If SpargerStyle(i, DI) = "Dip Tube" Then DipTubeFraction += SpargerGasFlowFraction(i, DI)
                End If
            Next
            If TotalFraction > 0 Then DipTubeFractionInTotal = DipTubeFraction / TotalFraction
        End If

        'Fig 2c sheet 3 gassing curves. Kla/(VQN) vs. VQ/N for disk turbine. So Ns = 0.65 N/s
        Dim VolFlowFigG As Double = GasFlowVsgMs(DI)
        If DipTubeFractionInTotal > 0 Then
            VolFlowFigG *= InterpolateLinear(DipTubeFractionInTotal, 0, 1, 1.0, 0.2) 'influence of Dip tube is less pronounced for hold up. Factor 0.2 at 100% DTF
        End If
        'part of the disk turbine as a function of gas load on that impeller
        VolFlowFigG = VolFlowFigG * MaxGasLoadOfAnyImpellerKgs(DI) / GasFlowKgs(DI)

        Dim PvGas As Double = 1000 * PowerPVgassed(DI) * TotalPdrawOfGassedImpellersOnlyFraction(DI) / Density(0, DI) 'kg/m2s2
        ' User coefficients from 1116–1118 give holdup = a·(P/V)^b·vsg^c. There is no upper cap,
        ' unlike the standard correlation.
        Dim overallscale As Double = ConvertDbl(AllData(1116, DI))
        Dim PvGasScaled As Double = ConvertDbl(AllData(1117, DI))
        Dim GasVolScaled As Double = ConvertDbl(AllData(1118, DI))

        Dim HoldupCustom As Double = overallscale * (PvGas ^ PvGasScaled) * (VolFlowFigG ^ GasVolScaled)

        Return HoldupCustom
    End Function
    '(Eq 39)
    Public Function GasHoldupActual(ByVal DI As Integer) As Double
        ' The viscosity ratio is clamped between 1 and 1000, so the factor stays between 1 and
        ' about 0.50.
        Dim HoldupViscFig13 As Double = (Math.Min(Math.Max(0.001, EffectiveViscosity(DI)) / 0.001, 1000)) ^ -0.1
        Dim HoldupCoalBlockFig14 As Double
        If GasCoalescence(DI).Contains("Non") _
         Or GasCoalescence(DI).Contains("Electrolyte") Then
            HoldupCoalBlockFig14 = 1.5373222491950413
        Else
            'Coalescing gasses
            HoldupCoalBlockFig14 = 1.0
        End If
        'max Holdup after adjustment for viscosity and coalescence
        Dim HoldupActual As Double = Math.Min(0.5, GasHoldupStandard(DI, 0.8) * HoldupViscFig13 * HoldupCoalBlockFig14)

        Return HoldupActual
    End Function

    Public Function MassFlowPerSpargerInSet(ByVal SpargeSetNr As Integer, ByVal DI As Integer) As Double
        Dim TotalFraction As Double = 0
        Dim NrSpargersFraction As Integer = 0
        Dim HoleRatio As Double = 0
        ' A set that is not enabled, or a gas flow of zero or less, gives 0 immediately.
        If SpargerSet(SpargeSetNr, DI) = False Or GasFlowKgs(DI) <= 0 Then Return 0
        For i As Integer = 0 To 3
            If SpargerSet(i, DI) Then TotalFraction += SpargerGasFlowFraction(i, DI) : NrSpargersFraction += 1
        Next
        If NrSpargersFraction <= 0 Then Return 0
        ' When every enabled set has a fraction of zero, the flow is split equally between them.
        ' Otherwise each set gets its own fraction of the total. Example: 2 kg/s with fractions 3
        ' and 1 gives set 0 1.5 kg/s. With 4 spargers in the set, that is 0.375 kg/s each.
        If TotalFraction <= 0 Then
            HoleRatio = 1 / NrSpargersFraction
        Else
            HoleRatio = SpargerGasFlowFraction(SpargeSetNr, DI) / TotalFraction
        End If
        Return GasFlowKgs(DI) * HoleRatio / Math.Max(1, SpargerCount(SpargeSetNr, DI)) 'mass flow per Sparger in set
    End Function

    Public Function SpargerMassFlowPerHole(ByVal SpargeSetNr As Integer, ByVal DI As Integer) As Double
        ' Hole count is floored at 1, so a set with no holes entered gets the whole sparger flow
        ' through one hole.
        Dim Rto As Double = MassFlowPerSpargerInSet(SpargeSetNr, DI) / Math.Max(1, SpargerNrHoles(SpargeSetNr, DI))
        Return Rto
    End Function

    Public Function SpargerPressureDrop(ByVal SpargeSetNr As Integer, ByVal DI As Integer) As Double
        Dim DH As Double = SpargerHoleDiameter(SpargeSetNr, DI)
        Dim Mdot As Double = SpargerMassFlowPerHole(SpargeSetNr, DI)
        Dim Pnode As Double = BottomPressure(DI)
        Dim GasMW As Double = GasMolWValue(DI)
        Dim GasCpCv As Double = GasCpCvRatio(DI)
        Dim GasTin As Double = 293.15
        Dim DischCoeffCd As Double = 2.9 'discharge coefficient
        Dim Density As Double
        Dim MassFlowPerArea As Double
        Dim IterationCount As Integer
        Dim Pressure As Double = 200000
        ' If hole diameter, flow, bottom pressure, molar mass or Cp/Cv is zero, the result is 0.
        ' This also keeps the first density step from dividing by zero.
        If DH * Mdot * Pnode * GasMW * GasCpCv = 0 Then Return 0 'no flow

        ' Fixed-point iteration from a 200 000 Pa first guess. Each pass recomputes gas density at
        ' bottom pressure plus the current drop, then the hole velocity, then the drop Cd·½·ρ·v².
        ' The loop runs 11 passes with no convergence test.
        For IterationCount = 0 To 10 '11 iterations usually enough for 4 digit accuracy
            ' The expansion factor falls as the drop grows relative to bottom pressure and is
            ' clamped to 0.72–1. Example: κ = 1.4 and drop/Pnode = 0.5 give 1 − 0.14 = 0.86.
            Dim Epx As Double = Math.Min(1, Math.Max(0.72, ((GasCpCv / 1.4) ^ 0.3333333333333333) * (1 - 0.28 * Pressure / Pnode))) 'dependent on DP and GasCP/Cv.

            Dim PressEnd As Double = Pnode + Pressure
            ' Ideal-gas density, with molar mass in g/mol converted by 0.001, at the hole's
            ' downstream pressure and 293.15 K.
            Density = 0.001 * PressEnd * GasMW / (8.3145 * GasTin) '25.8 for air at 10 barg
            MassFlowPerArea = Mdot / ((0.25 * Math.PI * DH * DH) * Density) 'in m/s
            MassFlowPerArea /= Epx 'adjust for expansion through cross sectional area decrease
            Pressure = DischCoeffCd * 0.5 * Density * MassFlowPerArea * MassFlowPerArea
        Next IterationCount
        Return Pressure
    End Function
    Public Sub GasFlowCalcInAllUnits(ByVal DI As Integer)
        ' Non-numeric flow (137) or molar mass (140) leaves all the converted fields untouched.
        If (IsNumeric(AllData(137, DI)) = False _
                Or IsNumeric(AllData(140, DI)) = False) Then Exit Sub
        Dim volume1 As Double
        '       P2V2 / T2 = P1V1 / T1
        'Convert Now to all other conditions
        Dim FlowStdCondM3s As Double = GasFlowInM3StdCond(DI)

        Dim GasMolWeight As Double = ConvertDbl(AllData(140, DI))
        Dim StdCondTempK As Double = 273.15 + ConvertDbl(AllData(65, DI))
        Dim RefActCondTempK As Object = 273.15 + 15 'C, K = 273.15C
        Dim RefActCondPresPa As Object = 101325.0 'Pa
        Dim Gravity As Double = 9.81 'm/s^2
        Dim ImpellerGasSG As Double 'gas density at reference conditions
        Dim RhoLiquid As Double = Density(0, DI)
        Dim StaticHeightOffSet As Double
        Dim DvesselEffective As Double = VesselEffectiveDiameter(DI) 'pressure drop based on empty vessel area
        Dim LevelOperatingMetric As Double = LevelOperating(DI)
        Dim VolumeOperatingM3 As Double = VolumeOperating(DI)

        Dim OperatingPressureBarg As Double = OperatingPressure(DI)

        StaticHeightOffSet = 0
        ' Two reference pressures are used. The operating one adds the full liquid column, as at
        ' the bottom. The average one adds half the column. Actual-volume and CFM outputs use the
        ' first. VVM and superficial velocity use the second.
        Dim RefGasPresPaOperating As Double = OperatingPressureBarg + RhoLiquid * Gravity * Math.Max(LevelOperatingMetric - StaticHeightOffSet, 0)
        Dim RefGasPresPaAverage As Double = OperatingPressureBarg + 0.5 * RhoLiquid * Gravity * LevelOperatingMetric 'halfwayliquid column 

        ' Reference gas density at 15 °C and 101325 Pa. Multiplying the standard m³/s by it gives
        ' kg/s, and ×3600 gives kg/h.
        ImpellerGasSG = 0.001 * GasMolWeight * RefActCondPresPa / (8.3144 * RefActCondTempK)
        volume1 = FlowStdCondM3s * ImpellerGasSG
        AllData(148, DI) = CStr(volume1) 'KG/S

        ImpellerGasSG = 0.001 * GasMolWeight * RefActCondPresPa / (8.3144 * RefActCondTempK)
        volume1 = FlowStdCondM3s * ImpellerGasSG * 3600
        AllData(149, DI) = CStr(volume1) 'KG/HR

        ' Standard volume becomes actual volume through (P_ref/P)·(T_std/T_ref), with T_std taken
        ' from field 65.
        volume1 = FlowStdCondM3s * (RefActCondPresPa / RefGasPresPaOperating) * (StdCondTempK / RefActCondTempK)
        AllData(150, DI) = CStr(volume1) 'Actual Conditions

        AllData(151, DI) = CStr(FlowStdCondM3s)

        'average calculated at half way the height of the liquid
        volume1 = 60 * FlowStdCondM3s * (RefActCondPresPa / RefGasPresPaAverage) * (StdCondTempK / RefActCondTempK) / VolumeOperatingM3
        AllData(152, DI) = CStr(volume1) 'VVM

        volume1 = FlowStdCondM3s * (RefActCondPresPa / RefGasPresPaAverage) * (StdCondTempK / RefActCondTempK)
        ' Superficial velocity is that flow divided by the empty cross-section π·D²/4 of the
        ' effective vessel diameter. Dividing by 0.3048 gives ft/s.
        volume1 /= 0.25 * Math.PI * DvesselEffective * DvesselEffective
        AllData(153, DI) = CStr(volume1) 'vsgms Actual
        volume1 = FlowStdCondM3s * (RefActCondPresPa / RefGasPresPaAverage) * (StdCondTempK / RefActCondTempK) 'm3/s
        volume1 /= 0.25 * Math.PI * DvesselEffective * DvesselEffective
        volume1 /= 0.3048
        AllData(154, DI) = CStr(volume1) 'vsgFT/s Actual

        ' 35.3147 ft³ per m³ and ×60 turn m³/s into ft³/min. The actual figure applies the
        ' operating-pressure ratio, and the standard figure does not.
        volume1 = FlowStdCondM3s * 60.0 * 35.314666721488585 'ft3/min
        volume1 = volume1 * (RefActCondPresPa / RefGasPresPaOperating) * (StdCondTempK / RefActCondTempK)
        AllData(155, DI) = CStr(volume1) 'CFM Actual

        volume1 = FlowStdCondM3s * 60.0 * 35.314666721488585
        AllData(156, DI) = CStr(volume1) 'CFM Standard

        ' Labels on the main form are refreshed only for the design being shown. Imperial units
        ' show mass flow in lb (÷0.4536) and switch the volume and velocity labels to the CFM and
        ' ft/s fields.
        If DI = DsgnActive Then
            AppMain.LB085vvm.Text = DecSepUI(PFN(AllData(152, DI)))
            If MetricUnits Then
                AppMain.LB081kgs.Text = DecSepUI(PFN(AllData(148, DI)))
                AppMain.LB082kghr.Text = DecSepUI(PFN(AllData(149, DI)))
                AppMain.LB083actm3s.Text = DecSepUI(PFN(AllData(150, DI)))
                AppMain.LB084stdm3s.Text = DecSepUI(PFN(AllData(151, DI)))
                AppMain.LB086vsgms.Text = DecSepUI(PFN(AllData(153, DI)))
            Else
                AppMain.LB081kgs.Text = DecSepUI(PFN(AllData(148, DI) / 0.4536))
                AppMain.LB082kghr.Text = DecSepUI(PFN(AllData(149, DI) / 0.4536))
                AppMain.LB083actm3s.Text = DecSepUI(PFN(AllData(155, DI)))
                AppMain.LB084stdm3s.Text = DecSepUI(PFN(AllData(156, DI)))
                AppMain.LB086vsgms.Text = DecSepUI(PFN(AllData(154, DI)))
            End If
        End If
    End Sub
    Public Function GasFlowInM3StdCond(ByVal DI As Integer) As Double
        Dim outolumeM3 As Double
        If (IsNumeric(AllData(137, DI)) = False _
                Or IsNumeric(AllData(140, DI)) = False) Then Return 0
        Dim GasFlowDef As String = AllData(136, DI)
        Dim GasFlowGiven As Double = ConvertDbl(AllData(137, DI))
        Dim volume1 As Double 'in m3
        Dim GasMolWeight As Double = ConvertDbl(AllData(140, DI))
        Dim StdCondTempK As Double = 273.15 + ConvertDbl(AllData(65, DI))
        Dim RefActCondTempK As Object = 273.15 + 15 'C, K = 273.15C
        Dim RefActCondPresPa As Object = 101325.0 'Pa
        Dim Gravity As Double = 9.81 'm/s^2
        Dim ImpellerGasSG As Double 'gas density at reference conditions
        Dim RhoLiquid As Double = Density(0, DI)
        Dim StaticHeightOffSet As Double
        Dim DvesselEffective As Double = VesselEffectiveDiameter(DI) 'pressure drop based on empty vessel area
        Dim LevelOperatingMetric As Double = LevelOperating(DI)
        Dim VolumeOperatingM3 As Double = VolumeOperating(DI)

        Dim OperatingPressureBarg As Double = OperatingPressure(DI)

        StaticHeightOffSet = 0
        Dim RefGasPresPaOperating As Double = OperatingPressureBarg + RhoLiquid * Gravity * Math.Max(LevelOperatingMetric - StaticHeightOffSet, 0)
        Dim RefGasPresPaAverage As Double = OperatingPressureBarg + 0.5 * RhoLiquid * Gravity * LevelOperatingMetric 'halfwayliquid column 
        ' The given flow is converted to standard m³/s according to the unit text in 136, using
        ' the inverse of the factors in GasFlowCalcInAllUnits. Actual CFM and actual m³/s use the
        ' operating pressure. VVM and superficial velocities use the average pressure. Example:
        ' 100 standard CFM ÷ 60 × 0.0283168 ≈ 0.0472 m³/s.
        Select Case GasFlowDef
            'Volumetric Flow Rate (Actual)
            Case "Actual CFM"
                volume1 = GasFlowGiven / 60.0 * 0.028316846592000004
                volume1 = volume1 * (RefActCondPresPa / RefGasPresPaOperating) ^ -1 _
                    * (StdCondTempK / RefActCondTempK) ^ -1
            Case "Standard CFM"
                volume1 = GasFlowGiven / 60.0 * 0.028316846592000004
            Case "Actual Conditions (m3/s)"
                volume1 = GasFlowGiven * (RefActCondPresPa / RefGasPresPaOperating) ^ -1 _
                    * (StdCondTempK / RefActCondTempK) ^ -1
            'Volumetric Flow Rate (Standard)
            Case "Standard Conditions (m3/s)"
                volume1 = GasFlowGiven

            Case "Vol/Vol/Minute (VVM)"
                volume1 = GasFlowGiven * VolumeOperatingM3 / 60.0
                volume1 = volume1 * (RefActCondPresPa / RefGasPresPaAverage) ^ -1 _
                * (StdCondTempK / RefActCondTempK) ^ -1

            Case "Superficial Velocity (ft/s)"
                volume1 = GasFlowGiven * (0.25 * Math.PI * DvesselEffective * DvesselEffective) * 0.3048
                volume1 = volume1 * (RefActCondPresPa / RefGasPresPaAverage) ^ -1 _
                    * (StdCondTempK / RefActCondTempK) ^ -1

            Case "Superficial Velocity (m/s)"
                volume1 = GasFlowGiven * (0.25 * Math.PI * DvesselEffective * DvesselEffective)
                volume1 = volume1 * (RefActCondPresPa / RefGasPresPaAverage) ^ -1 _
                    * (StdCondTempK / RefActCondTempK) ^ -1

            Case "Mass Flow (kg/s)"
                ' Mass flows are divided by the reference gas density at 15 °C and 101325 Pa. The
                ' per-hour forms also divide by 3600, and the lb forms multiply by 0.454.
                ImpellerGasSG = 0.001 * GasMolWeight * RefActCondPresPa / (8.3144 * RefActCondTempK)
                volume1 = GasFlowGiven / ImpellerGasSG

            Case "Mass Flow (kg/hr)"
                ImpellerGasSG = 0.001 * GasMolWeight * RefActCondPresPa / (8.3144 * RefActCondTempK)
                volume1 = GasFlowGiven / ImpellerGasSG / 3600.0

            Case "Mass Flow (lb/s)"
                ImpellerGasSG = 0.001 * GasMolWeight * RefActCondPresPa / (8.3144 * RefActCondTempK)
                volume1 = GasFlowGiven / ImpellerGasSG
                volume1 *= 0.454

            Case "Mass Flow (lb/hr)"
                ImpellerGasSG = 0.001 * GasMolWeight * RefActCondPresPa / (8.3144 * RefActCondTempK)
                volume1 = GasFlowGiven / ImpellerGasSG / 3600.0
                volume1 *= 0.454
            ' Any unit text not listed gives 0, and callers then see no gas flow.
            Case Else
                volume1 = 0.0
        End Select
        outolumeM3 = volume1
        Return outolumeM3
    End Function
    Public Function LowestDiskTurbineOrUpPumper(ByVal DI As Integer) As Integer
        Dim bestimp As Integer = -1
        Dim ff As Integer
        Dim ValueOfImpeller As Double = 1000000

        ' First choice is the lowest enabled impeller that has a disk or is a "Deep Concave" type.
        ' An up-pumping impeller is searched for only when no such impeller exists. When neither
        ' is found, the result is −1.
        For ff = 0 To 7 'look for disk turbine always with gassing
            If ImpSet(ff, DI) And ImpD(ff, DI) > 0 And ImpType(ff, DI) <> "" _
                AndAlso (ArrayImpInfoCalls.ImpHasDisk(ff, DI) _
                        Or ImpType(ff, DI) = "Deep Concave") _
                AndAlso ImpLowestClearance(ff, DI) < ValueOfImpeller Then
                ValueOfImpeller = ImpLowestClearance(ff, DI)
                bestimp = ff
            End If

        Next
        If bestimp >= 0 Then Return bestimp
        For ff = 0 To 7 'look for up-pumping impeller
            If ImpSet(ff, DI) And ImpD(ff, DI) > 0 And ImpType(ff, DI) <> "" _
                    AndAlso ImpPumpDir(ff, DI) = "Up" _
                    AndAlso ImpLowestClearance(ff, DI) < ValueOfImpeller Then
                ValueOfImpeller = ImpLowestClearance(ff, DI)
                bestimp = ff
            End If
        Next
        Return bestimp 'fitting pumper
    End Function

    Public Sub ResetAutoSparger(ByVal DI As Integer)
        ' Only automatic sparger design with gas on and a suitable impeller is reset.
        If GasDispersion(DI) _
                        And SpargerDesignAuto(DI) _
                        AndAlso ImpellersSuitableForGasDispersion(DI) Then
            ' The sparger elevation is set to 0.001 and the component list rebuilt before
            ' designing. Passing −1 lets DesignSparger pick the impeller itself.
            AllData(486, DI) = "0.001" 'always design from bottom
            UpdateInternalComponentsList(DI)
            DesignSparger(DI, -1)
        End If
    End Sub
    '(Eq 46)
    Public Sub DesignSparger(ByVal DI As Integer, ByVal ImpNr As Integer) 'Automatic Design RING Sparger with lowest disktype turbine only, else lowest suitable up-pumping impeller
        If SpargerDesignAuto(DI) Then
            Dim NrHoles As Integer = 8
            Dim NewHoleDiameterManual As Double = 0.004762499999999999 '3/16 inch
            If MetricUnits Then NewHoleDiameterManual = 0.0048
            ' With gas dispersion off, all four sets are disabled and nothing else is changed.
            If GasDispersion(DI) = False Then 'GasDispersion no longer possible
                AllData(478, DI) = "FALSE" 'spargerManual
                AllData(493, DI) = "FALSE" 'SP2_manual
                AllData(508, DI) = "FALSE" 'sp3_manual
                AllData(523, DI) = "FALSE" 'sp4_Manual
                Exit Sub
            End If
            ' An impeller index below 0 falls back to the lowest disk turbine or up-pumper, then
            ' to the main gassed impeller.
            If ImpNr < 0 Then ImpNr = LowestDiskTurbineOrUpPumper(DI)
            If ImpNr < 0 Then ImpNr = GasMainImpeller(DI)
            ' Only set 1 is enabled, as a ring sparger. Sets 2–4 are switched off.
            AllData(478, DI) = "TRUE" 'spargerManual
            AllData(493, DI) = "FALSE" 'SP2_manual
            AllData(508, DI) = "FALSE" 'sp3_manual
            AllData(523, DI) = "FALSE" 'sp4_Manual
            AllData(479, DI) = "Ringsparger" 'SpargeType
            AllData(480, DI) = "1.0" 'resetfactor
            ' Ring diameter is 0.7 × the chosen impeller diameter, or 0.2 × the vessel diameter
            ' when that impeller has no diameter.
            If ImpD(ImpNr, DI) > 0 Then
                AllData(481, DI) = PFN(0.7 * ImpD(ImpNr, DI)) 'Deff
            Else
                AllData(481, DI) = PFN(0.2 * VesselEffectiveDiameter(DI)) 'Deff
            End If
            ' Reads the diameter just written into 481, so it must follow that step. Holes =
            ' diameter / fixed pitch, rounded by CInt and clamped to 8–36. Example: 0.5 m gives
            ' 14.06, so 14 holes.
            NrHoles = Math.Max(8, Math.Min(36, CInt(SpargerDiameter(0, DI) / 0.035559999999999994)))
            AllData(482, DI) = CStr(NrHoles)
            AllData(483, DI) = CStr(NewHoleDiameterManual) 'HoleD
            AllData(484, DI) = "Down" 'down always
            AllData(485, DI) = "1" 'mounted at end of impeller shaft
            'always start from bottom
            AllData(486, DI) = PFN(ImpLowestClearance(ImpNr, DI) - 0.2 * ImpD(ImpNr, DI))
            If SpargerOffBottomFirst(0, DI) <= 0 Then AllData(486, DI) = CStr(Math.Max(0.001, 0.5 * BottomDepth(DI))) 'startInBottom
            AllData(487, DI) = "" 'right side ok
            ' An off-center drive puts its offset into both axis fields. A centered drive leaves
            ' them empty and sets flag 488.
            If DriveOffCenter(ImpConnectedDrive(ImpNr, DI), DI) <> 0 Then
                AllData(489, DI) = CStr(DriveOffCenter(ImpConnectedDrive(ImpNr, DI), DI)) ' offcenter axis in m
                AllData(490, DI) = AllData(489, DI)
                AllData(488, DI) = "" 'gassparger on horizontal impeller?
            Else
                AllData(489, DI) = "" ' offcenter axis in m
                AllData(490, DI) = "" ' offcenter axis in m
                AllData(488, DI) = "TRUE" 'gassparger on horizontal impeller?
            End If
            'enlarge sparger hole 1 until the pressure drop is acceptable
            If SpargerPressureDrop(0, DI) > 34464.28571428572 Then
                For ff As Integer = 5 To 12
                    AllData(483, DI) = CStr(ff * 0.001)
                    If SpargerPressureDrop(0, DI) <= 34464.28571428572 Then Exit For
                Next
            End If
            AllData(1633, DI) = CStr(SpargerPressureDrop(0, DI))
        End If
    End Sub
    Public Function RingSpargerMinFeederPipeID(ByVal SpargerSet As Integer, ByVal DI As Integer) As Double
        If SpargerStyle(SpargerSet, DI) <> "Ringsparger" Then Return 0
        ' The minimum feeder bore is √holes × hole diameter. Example: 16 holes of 4.8 mm give 19.2
        ' mm. Non-ring styles return 0, which the string form shows as empty.
        Return CDbl(SpargerNrHoles(SpargerSet, DI)) ^ 0.5 * SpargerHoleDiameter(SpargerSet, DI)
    End Function
    Public Function RingSpargerMinFeederPipeIDString(ByVal SpargerSet As Integer, ByVal DI As Integer) As String
        Dim Ribmin As Double = RingSpargerMinFeederPipeID(SpargerSet, DI)
        If Ribmin <= 0 Then Return ""
        If MetricUnits = True Then
            Return PFNNoZero(Ribmin)
        Else
            ' Imperial output is in inches with two decimals. Example: 19.2 mm gives "0.76".
            Return Format(Ribmin / 0.0254, "0.00")
        End If
    End Function
    '(Eq 47)
    Public Function RingSpargerMinPipeID(ByVal SpargerSet As Integer, ByVal DI As Integer) As Double
        If SpargerStyle(SpargerSet, DI) <> "Ringsparger" Then Return 0
        ' The ring pipe bore is the feeder result scaled by 0.7072. Example: 16 holes of 4.8 mm
        ' give about 13.6 mm.
        Return 0.7072 * CDbl(SpargerNrHoles(SpargerSet, DI)) ^ 0.5 * SpargerHoleDiameter(SpargerSet, DI)
    End Function
    Public Function RingSpargerMinPipeIDString(ByVal SpargerSet As Integer, ByVal DI As Integer) As String
        Dim Ribmin As Double = RingSpargerMinPipeID(SpargerSet, DI)
        If Ribmin <= 0 Then Return ""
        If MetricUnits = True Then
            Return PFNNoZero(Ribmin)
        Else
            Return Format(Ribmin / 0.0254, "0.00")
        End If
    End Function
    Public Sub SwapSpargers(ByVal ToSwap As Integer, ByVal DI As Integer)
        Dim NrOfPars As Integer = 15
        Dim StartOfPars As Integer = 0
        Dim EndOfPars As Integer = 0
        Dim CTemp As String
        Dim CC As Integer
        ' Codes 12, 23 and 34 swap neighbouring 15-entry sparger blocks: set 1 (478–492) with set
        ' 2, set 2 with set 3, and set 3 with set 4. Any other code does nothing.
        Select Case ToSwap
            Case 12 : StartOfPars = 478 : EndOfPars = 492
            Case 23 : StartOfPars = 493 : EndOfPars = 507
            Case 34 : StartOfPars = 508 : EndOfPars = 522
            Case Else : Exit Sub
        End Select

        ' An undo copy is taken before the exchange so the swap can be undone.
        UndoMakeCopy()
        For CC = StartOfPars To EndOfPars
            CTemp = AllData(CC, DI)
            AllData(CC, DI) = AllData(CC + NrOfPars, DI)
            AllData(CC + NrOfPars, DI) = CTemp
        Next
    End Sub
End Module
