''' <summary>
''' Drives the gas-flow tab of the main form: for a design index DI it decides which groups, rows
''' and inputs are visible or enabled. It fills the process-gas property tables and the gas picker,
''' formats the diffusion coefficient, and sizes controls by a display scale. VisibilityGasFlowForm
''' is the main entry point. It writes the coalescence and kLa-model text into AllData for the
''' design, calls SetVisibilityMtrOtrResults and the row helpers for the OTR and MTR inputs, and
''' ends with VisibilityCompressorInfo. The gas tables are parallel string arrays indexed by the
''' same position as ProcessGasName, so name lookups such as IsStandardGas only match once
''' FillProcessGasData has run. Shared state is the module-level AllData grid, DsgnActive, DispScale
''' and the InputValuesAreBeingSetProgrammatically flag.
''' </summary>
Module CodeTabGasFlow

    ''' <summary>
    ''' Sets whether the compressor checkbox and its detail controls appear for design DI, and where
    ''' the compressor group sits on the tab.
    ''' </summary>
    Public Sub VisibilityCompressorInfo(DI As Integer)

        Dim Visibility As Boolean

        If Not GasDispersion(DI) Or True Then
            AppMain.CkCompressor.Visible = False
            Visibility = False
        Else
            ' The compressor group moves further down when custom correlations are on for this
            ' design; both coordinates scale by DispScale, so at DispScale 2 the group lands at y
            ' 1152 instead of 942.
            If CustomCorrs(DI) Then
                AppMain.GrbCompressor.Location = New Drawing.Point(10 * DispScale, 576 * DispScale)
            Else
                AppMain.GrbCompressor.Location = New Drawing.Point(10 * DispScale, 471 * DispScale)
            End If
            AppMain.CkCompressor.Visible = True
            ' The detail controls follow CalcCompressorPowerAD for this design, so the checkbox
            ' can be visible while the efficiency and pressure fields stay hidden.
            Visibility = CalcCompressorPowerAD(DI)
        End If

        ' One flag drives all seven detail controls, so they always appear and disappear together.
        AppMain.GrbCompressor.Visible = Visibility
        AppMain.LbCompressorEfficiency.Visible = Visibility
        AppMain.TbComPipingDeltaP.Visible = Visibility
        AppMain.LbCompressorPvalue.Visible = Visibility
        AppMain.LbCompressorP.Visible = Visibility
        AppMain.TbCompressorEfficiency.Visible = Visibility
        AppMain.LbCompPipingDeltaP.Visible = Visibility

    End Sub

    ''' <summary>
    ''' Recomputes the visibility and enabled state of the gas-flow tab for design DI, and forces
    ''' coalescence and kLa-model values into AllData when the liquid and gas combination fixes
    ''' them.
    ''' </summary>
    Public Sub VisibilityGasFlowForm(DI As Integer)
        Dim GasMTRSelected As Boolean = False
        Dim VesselICSelected As Boolean = True
        Dim UsedLDMethod As Boolean = True
        Dim CoalescenceVisibility As Boolean = True


        ' Without gas dispersion, the flow-rate, custom-correlation and dispersion-input groups
        ' and the MTR checkbox are all hidden. With dispersion, the custom-correlation group and
        ' the MTR checkbox still start hidden here and are decided further down.
        If Not GasDispersion(DI) Then
            VesselICSelected = False
            AppMain.GrbGasFlowRate.Visible = VesselICSelected
            AppMain.GrbCustomCorrelations.Visible = VesselICSelected
            AppMain.GrbGasDispersonInputs.Visible = VesselICSelected
            AppMain.CkCalculateMTR.Visible = VesselICSelected
        Else
            AppMain.GrbGasFlowRate.Visible = True
            AppMain.GrbCustomCorrelations.Visible = False
            AppMain.CkCalculateMTR.Visible = False
            AppMain.GrbGasDispersonInputs.Visible = True
        End If

        'Set Coalescing condition
        If LiquidName(0, DI) = "Fermentation Broth" Then
            ' Fermentation broth always uses the non-coalescing setting and the broth kLa model,
            ' and both combo boxes are disabled so the user cannot override them.
            AllData(144, DI) = "Non-Coalescing"
            AllData(145, DI) = "Fermentation Broth"
            CoalescenceVisibility = False
            UsedLDMethod = False
        Else
            ' For any other liquid, both values are forced only when the liquid appears in
            ' LiquidNames(0..24) and the gas appears in ProcessGasName(0..22). If either is
            ' user-defined, the values already stored in AllData are kept and both boxes stay
            ' enabled.
            For i As Integer = 0 To 24
                If LiquidNames(i) = LiquidName(0, DI) Then

                    For ii As Integer = 0 To 22
                        If ProcessGasName(ii) = GasName(DI) Then
                            UsedLDMethod = False
                            AllData(145, DI) = "Liquid (kₗa ∝ viscosity⁻¹ᐟ²)"
                            AllData(144, DI) = "Coalescing"
                            CoalescenceVisibility = False
                            Exit For
                        End If
                    Next

                End If
            Next
        End If

        ' The boxes show whatever now sits in AllData, either the forced value or the previously
        ' stored one, passed through DecSepUI for display.
        AppMain.CB022coalescence.Enabled = CoalescenceVisibility
        AppMain.CB023viscmodelkla.Enabled = UsedLDMethod
        AppMain.CB023viscmodelkla.Text = DecSepUI(AllData(145, DI))
        AppMain.CB022coalescence.Text = DecSepUI(AllData(144, DI))

        ' The O₂ mole-fraction box is shown whenever gas dispersion is on, but it is enabled only
        ' for O₂-enriched air, because that is the only gas whose composition the user can set.
        If GasDispersion(DI) Then
            AppMain.TbMoleFractionO2.Visible = True
            If GasName(DI) = "Air (O₂ Enriched)" Then
                ObjectEnable(AppMain.TbMoleFractionO2, False, False)
            Else
                ObjectDisable(AppMain.TbMoleFractionO2, False, False)
            End If
        Else
            AppMain.TbMoleFractionO2.Visible = False
        End If

        ' Show OTR Calculator button only IF process gas is oxygen-containing
        AppMain.CkCalculateOTR.Visible = ShowOTRcalcCheckbox(DI)

        ' this needs to be run even if mixed results are hidden because crash when selecting gas other than air or ait ehr and then ohter liquids
        SetVisibilityMtrOtrResults()

        ' When this branch runs, the custom-correlation detail labels follow the setting stored in
        ' AllData(1189, DI) through ConvertBool, while the kLa and holdup tables are shown
        ' regardless of that setting.
        If GasMTRSelected And GasDispersion(DI) Then
            AppMain.CkCustomCorrelations.Visible = True
            VesselICSelected = ConvertBool(AllData(1189, DI))
            AppMain.GrbCustomCorrelations.Visible = VesselICSelected
            AppMain.Label32.Visible = VesselICSelected
            AppMain.LbHoldupCustom.Visible = VesselICSelected
            AppMain.LbKlaCustom.Visible = VesselICSelected
            AppMain.LbKlaCustomValue.Visible = VesselICSelected
            AppMain.Label21.Visible = True
            AppMain.TlpCustomCorrelationsKla.Visible = True
            AppMain.Label27.Visible = True
            AppMain.TlpCustomCorrelationsHoldup.Visible = True

            ' Only one of the two input row sets is shown at a time. If the OTR inputs are not
            ' chosen, the MTR rows follow CalculateMTRateAD for the active design (DsgnActive)
            ' rather than for DI.
            If DisplayOTRcalcInputs(DI) Then
                VisibilityMTRcalcInputs(False)
                VisibilityOTRcalcInputs(True)
            Else
                VisibilityOTRcalcInputs(False)
                VisibilityMTRcalcInputs(CalculateMTRateAD(DsgnActive))
            End If

        Else
            ' Hides every custom-correlation control and collapses both sets of input rows, so no
            ' space is left for them in the layout.
            AppMain.CkCustomCorrelations.Visible = False
            AppMain.Label21.Visible = False
            AppMain.TlpCustomCorrelationsKla.Visible = False
            AppMain.Label27.Visible = False
            AppMain.TlpCustomCorrelationsHoldup.Visible = False
            AppMain.GrbCustomCorrelations.Visible = False
            AppMain.Label32.Visible = False
            AppMain.LbHoldupCustom.Visible = False
            AppMain.LbKlaCustom.Visible = False
            AppMain.LbKlaCustomValue.Visible = False
            VisibilityOTRcalcInputs(False)
            VisibilityMTRcalcInputs(False)
        End If

        ' Compressor visibility is settled last, for the same DI, after the rest of the tab has
        ' been arranged.
        VisibilityCompressorInfo(DI)

    End Sub

    ''' <summary>
    ''' Checks the text currently in the process-gas combo box rather than GasName(DI), so it
    ''' reflects what the user typed or picked before that choice is stored. It returns True only
    ''' for an exact match with one of the names at indices 0 to 22; a typed custom gas name returns
    ''' False.
    ''' </summary>
    Public Function IsStandardGas() As Boolean
        Dim X As String
        X = AppMain.CB018processgas.Text
        IsStandardGas = False
        For i As Integer = 0 To 22
            If ProcessGasName(i) = X Then
                IsStandardGas = True
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Formats DiffusionC(DI) in scientific notation with two decimals, for example 0.000000001234
    ''' becomes "1.23E-09". Storing and displaying are separate switches, so a caller can refresh
    ''' the text box without overwriting the stored value, or the reverse.
    ''' </summary>
    Public Sub DiffusionCstring(DI As Integer, Store As Boolean, SetText As Boolean)

        Dim DiffC As String
        DiffC = Format(DiffusionC(DI), "0.00E+00")

        If Store Then
            ' A DI of -1 means the active design, so the text goes into DsgnActive's slot; any DI
            ' below -1 stores nothing.
            If DI > -1 Then
                AllData(141, DI) = DiffC
            End If
            If DI = -1 Then
                AllData(141, DsgnActive) = DiffC
            End If
        End If

        If SetText Then
            AppMain.TB057gasdiffcoeff.Text = DecSepUI(DiffC)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the process-gas combo list from the name table.
    ''' </summary>
    Public Sub FillProcessGasLists()

        Dim Temp2 As Boolean
        ' The flag is saved and set so that change handlers can tell this list rebuild apart from
        ' user input. It is restored to its earlier value rather than to False, so an outer caller
        ' that had already set it keeps its own setting.
        Temp2 = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True

        FillProcessGasData()

        ' Items are cleared before the names are added, so repeated calls do not duplicate
        ' entries.
        AppMain.CB018processgas.Items.Clear()
        For i As Integer = 0 To 22
            AppMain.CB018processgas.Items.Add(ProcessGasName(i))
        Next

        InputValuesAreBeingSetProgrammatically = Temp2

    End Sub

    ''' <summary>
    ''' Fills six parallel string arrays in which one index always describes one gas: its name,
    ''' molecular weight, Cp/Cv ratio, diffusivity, viscosity and density. Any new gas needs an
    ''' entry at the same index in every array.
    ''' </summary>
    Public Sub FillProcessGasData()

        ' Define names of substances

        ProcessGasName(0) = "Acetylene (C₂H₂)"
        ProcessGasName(1) = "Air"
        ProcessGasName(2) = "Air (O₂ Enriched)"
        ProcessGasName(3) = "Ammonia (NH₃)"
        ProcessGasName(4) = "Argon (Ar)"
        ProcessGasName(5) = "Carbon Dioxide (CO₂)"
        ProcessGasName(6) = "Carbon Monoxide (CO)"
        ProcessGasName(7) = "Chloroform (CHCl₃)"
        ProcessGasName(8) = "Chloromethane (CH₃Cl)"
        ProcessGasName(9) = "Ethane (C₂H₆)"
        ProcessGasName(10) = "Ethanol (C₂H₅OH)"
        ProcessGasName(11) = "Ethylene (C₂H₄)"
        ProcessGasName(12) = "Helium (He)"
        ProcessGasName(13) = "Hydrogen (H₂)"
        ProcessGasName(14) = "Hydrogen Chloride (HCl)"
        ProcessGasName(15) = "Methane (CH₄)"
        ProcessGasName(16) = "Methanol (CH₃OH)"
        ProcessGasName(17) = "Nitric Oxide (NO)"
        ProcessGasName(18) = "Nitrogen (N₂)"
        ProcessGasName(19) = "Nitrous Oxide (N₂O)"
        ProcessGasName(20) = "Oxygen (O₂)"
        ProcessGasName(21) = "Sulfur Dioxide (SO₂)"
        ProcessGasName(22) = "Toluene (C₇H₈)"
        ProcessGasName(23) = "Water Vapor (H₂O)"

        ' MW
        ProcessGasMw(0) = "26.04" ' C2H2
        ProcessGasMw(1) = "28.97" ' Air
        ' Oxygen-enriched air reuses the air values in every table; only the O₂ mole-fraction
        ' input sets it apart.
        ProcessGasMw(2) = "28.97" ' Oxygen-enriched Air
        ProcessGasMw(3) = "17.03" ' NH3
        ProcessGasMw(4) = "39.95" ' Ar
        ProcessGasMw(5) = "44.01" ' CO2
        ProcessGasMw(6) = "28.01" ' CO
        ProcessGasMw(7) = "119.37" ' CHCl3
        ProcessGasMw(8) = "50.49" ' CH3Cl
        ProcessGasMw(9) = "30.07" ' C2H6
        ProcessGasMw(10) = "46.07" ' C2H5OH
        ProcessGasMw(11) = "28.05" ' C2H4
        ProcessGasMw(12) = "4.00" ' He
        ProcessGasMw(13) = "2.02" ' H2
        ProcessGasMw(14) = "36.46" ' HCl
        ProcessGasMw(15) = "16.04" ' CH4
        ProcessGasMw(16) = "32.04" ' CH3OH
        ProcessGasMw(17) = "30.01" ' NO
        ProcessGasMw(18) = "28.01" ' N2
        ProcessGasMw(19) = "44.01" ' N2O
        ProcessGasMw(20) = "32.00" ' O2
        ProcessGasMw(21) = "64.07" ' SO2
        ProcessGasMw(22) = "92.14" ' C7H8
        ProcessGasMw(23) = "62.11" ' H2O

        ' Cp/Cv @20C
        ProcessGasCpCv(0) = "1.3" ' C2H2
        ProcessGasCpCv(1) = "1.4" ' Air
        ProcessGasCpCv(2) = "1.4" ' Oxygen-enriched Air
        ProcessGasCpCv(3) = "1.32" ' NH3
        ProcessGasCpCv(4) = "1.66" ' Ar
        ProcessGasCpCv(5) = "1.28" ' CO2
        ProcessGasCpCv(6) = "1.4" ' CO
        ProcessGasCpCv(7) = "1.15" ' CHCl3
        ProcessGasCpCv(8) = "1.2" ' CH3Cl
        ProcessGasCpCv(9) = "1.18" ' C2H6
        ProcessGasCpCv(10) = "1.13" ' C2H5OH
        ProcessGasCpCv(11) = "1.24" ' C2H4
        ProcessGasCpCv(12) = "1.66" ' He
        ProcessGasCpCv(13) = "1.41" ' H2
        ProcessGasCpCv(14) = "1.41" ' HCl
        ProcessGasCpCv(15) = "1.32" ' CH4
        ProcessGasCpCv(16) = "1.2" ' CH3OH
        ProcessGasCpCv(17) = "1.4" ' NO
        ProcessGasCpCv(18) = "1.4" ' N2
        ProcessGasCpCv(19) = "1.31" ' N2O
        ProcessGasCpCv(20) = "1.4" ' O2
        ProcessGasCpCv(21) = "1.26" ' SO2
        ProcessGasCpCv(22) = "1.09" ' C7H8
        ProcessGasCpCv(23) = "1.33" ' H2O

        ' Diffusivities @ 25C
        ProcessGasDiff25C(0) = "1.99E-09" ' C2H2
        ProcessGasDiff25C(1) = "2.09E-09" ' Air
        ProcessGasDiff25C(2) = "2.09E-09" ' Oxygen-enriched Air
        ProcessGasDiff25C(3) = "1.53E-09" ' NH3
        ProcessGasDiff25C(4) = "2.50E-09" ' Ar
        ProcessGasDiff25C(5) = "1.91E-09" ' CO2
        ProcessGasDiff25C(6) = "2.30E-09" ' CO
        ProcessGasDiff25C(7) = "1.42E-09" ' CHCl3
        ProcessGasDiff25C(8) = "1.40E-09" ' CH3Cl
        ProcessGasDiff25C(9) = "2.25E-09" ' C2H6
        ProcessGasDiff25C(10) = "1.95E-09" ' C2H5OH
        ProcessGasDiff25C(11) = "2.30E-09" ' C2H4
        ProcessGasDiff25C(12) = "7.28E-09" ' He
        ProcessGasDiff25C(13) = "5.11E-09" ' H2
        ProcessGasDiff25C(14) = "3.07E-09" ' HCl
        ProcessGasDiff25C(15) = "1.84E-09" ' CH4
        ProcessGasDiff25C(16) = "2.20E-09" ' CH3OH
        ProcessGasDiff25C(17) = "2.25E-09" ' NO
        ProcessGasDiff25C(18) = "2.00E-09" ' N2
        ProcessGasDiff25C(19) = "2.57E-09" ' N2O
        ProcessGasDiff25C(20) = "2.42E-09" ' O2
        ProcessGasDiff25C(21) = "1.83E-09" ' SO2
        ProcessGasDiff25C(22) = "1.55E-09" ' C7H8
        ProcessGasDiff25C(23) = "2.30E-09" ' H2O

        ' Viscosities @ 20C
        ProcessGasVisc20C(0) = "1.02E-05" ' C2H2
        ProcessGasVisc20C(1) = "1.81E-05" ' Air
        ProcessGasVisc20C(2) = "1.81E-05" ' Oxygen-enriched Air
        ProcessGasVisc20C(3) = "1.00E-05" ' NH3
        ProcessGasVisc20C(4) = "2.22E-05" ' Ar
        ProcessGasVisc20C(5) = "1.46E-05" ' CO2
        ProcessGasVisc20C(6) = "1.75E-05" ' CO
        ProcessGasVisc20C(7) = "1.00E-05" ' CHCl3
        ProcessGasVisc20C(8) = "1.06E-05" ' CH3Cl
        ProcessGasVisc20C(9) = "9.15E-06" ' C2H6
        ProcessGasVisc20C(10) = "8.35E-06" ' C2H5OH
        ProcessGasVisc20C(11) = "1.01E-05" ' C2H4
        ProcessGasVisc20C(12) = "1.95E-05" ' He
        ProcessGasVisc20C(13) = "8.80E-06" ' H2
        ProcessGasVisc20C(14) = "1.43E-05" ' HCl
        ProcessGasVisc20C(15) = "1.09E-05" ' CH4
        ProcessGasVisc20C(16) = "9.35E-06" ' CH3OH
        ProcessGasVisc20C(17) = "1.90E-05" ' NO
        ProcessGasVisc20C(18) = "1.77E-05" ' N2
        ProcessGasVisc20C(19) = "1.46E-05" ' N2O
        ProcessGasVisc20C(20) = "2.03E-05" ' O2
        ProcessGasVisc20C(21) = "1.25E-05" ' SO2
        ProcessGasVisc20C(22) = "6.86E-06" ' C7H8
        ProcessGasVisc20C(23) = "1.25E-05" ' H2O

        ' Densities @ 20C
        ProcessGasDensity20C(0) = "1.092" ' C2H2
        ProcessGasDensity20C(1) = "1.205" ' Air
        ProcessGasDensity20C(2) = "1.205" ' Oxygen-enriched Air
        ProcessGasDensity20C(3) = "0.717" ' NH3
        ProcessGasDensity20C(4) = "1.661" ' Ar
        ProcessGasDensity20C(5) = "1.842" ' CO2
        ProcessGasDensity20C(6) = "1.165" ' CO
        ProcessGasDensity20C(7) = "4.958" ' CHCl3
        ProcessGasDensity20C(8) = "2.097" ' CH3Cl
        ProcessGasDensity20C(9) = "1.264" ' C2H6
        ProcessGasDensity20C(10) = "1.913" ' C2H5OH
        ProcessGasDensity20C(11) = "1.260" ' C2H4
        ProcessGasDensity20C(12) = "0.166" ' He
        ProcessGasDensity20C(13) = "0.084" ' H2
        ProcessGasDensity20C(14) = "1.528" ' HCl
        ProcessGasDensity20C(15) = "0.668" ' CH4
        ProcessGasDensity20C(16) = "1.331" ' CH3OH
        ProcessGasDensity20C(17) = "1.249" ' NO
        ProcessGasDensity20C(18) = "1.165" ' N2
        ProcessGasDensity20C(19) = "1.828" ' N2O
        ProcessGasDensity20C(20) = "1.331" ' O2
        ProcessGasDensity20C(21) = "2.279" ' SO2
        ProcessGasDensity20C(22) = "3.827" ' C7H8
        ProcessGasDensity20C(23) = "2.580" ' H2O

    End Sub

    ''' <summary>
    ''' Blanks the six flow-rate result labels, which hold the same gas flow in different units, so
    ''' stale results are not shown.
    ''' </summary>
    Public Sub ClearGasFlowLabels()

        AppMain.LB081kgs.Text = ""
        AppMain.LB082kghr.Text = ""
        AppMain.LB083actm3s.Text = ""
        AppMain.LB084stdm3s.Text = ""
        AppMain.LB085vvm.Text = ""
        AppMain.LB086vsgms.Text = ""

    End Sub

    ''' <summary>
    ''' Sizes the gas-input tables, result labels and input controls by fScale, starting from fixed
    ''' base sizes in pixels.
    ''' </summary>
    Public Sub SetGasflowTlpColumWidths(fScale As Double)

        AppMain.TlpGasInputs1.Size = New Size(426 * fScale, 266 * fScale)
        AppMain.TlpGasInputs2.Size = New Size(407 * fScale, 266 * fScale)
        ' TlpGasInputs2 is placed 1 pixel to the right of TlpGasInputs1 after TlpGasInputs1 has
        ' been resized, so this line must stay after the resize. At fScale 2 its X becomes
        ' TlpGasInputs1.X + 853.
        AppMain.TlpGasInputs2.Location = New Point(AppMain.TlpGasInputs1.Location.X + AppMain.TlpGasInputs1.Width + 1, AppMain.TlpGasInputs1.Location.Y)
        AppMain.TlpGasFlowRate.Size = New Size(794 * fScale, 100 * fScale)

        ' labels
        AppMain.LB081kgs.AutoSize = False
        AppMain.LB082kghr.AutoSize = False
        AppMain.LB083actm3s.AutoSize = False
        AppMain.LB084stdm3s.AutoSize = False
        AppMain.LB085vvm.AutoSize = False
        AppMain.LB086vsgms.AutoSize = False
        AppMain.LB081kgs.Size = New Size(110 * fScale, 26 * fScale)
        AppMain.LB082kghr.Size = New Size(110 * fScale, 26 * fScale)
        AppMain.LB083actm3s.Size = New Size(110 * fScale, 26 * fScale)
        AppMain.LB084stdm3s.Size = New Size(110 * fScale, 26 * fScale)
        AppMain.LB085vvm.Size = New Size(110 * fScale, 26 * fScale)
        AppMain.LB086vsgms.Size = New Size(110 * fScale, 26 * fScale)

        ' ctrl
        AppMain.CB018processgas.Size = New Size(233 * fScale, 28 * fScale)
        AppMain.CB019gasflowunit.Size = New Size(233 * fScale, 28 * fScale)
        AppMain.TB055gasflow.Size = New Size(233 * fScale, 28 * fScale)
        AppMain.CB021gascpcvratio.Size = New Size(233 * fScale, 28 * fScale)
        AppMain.CB022coalescence.Size = New Size(233 * fScale, 28 * fScale)
        AppMain.CB023viscmodelkla.Size = New Size(233 * fScale, 28 * fScale)
        AppMain.CB024gassafety.Size = New Size(233 * fScale, 28 * fScale)

        AppMain.TbMoleFractionO2.Size = New Size(154 * fScale, 28 * fScale)
        AppMain.CB020molecularweight.Size = New Size(154 * fScale, 28 * fScale)
        AppMain.TB057gasdiffcoeff.Size = New Size(154 * fScale, 28 * fScale)
        AppMain.CbHenri.Size = New Size(154 * fScale, 28 * fScale)
        AppMain.TbTargetOTR.Size = New Size(154 * fScale, 28 * fScale)
        AppMain.TbMinO2inLiq.Size = New Size(154 * fScale, 28 * fScale)
        AppMain.TbCO2O2.Size = New Size(154 * fScale, 28 * fScale)

        AppMain.GbGasDispersion.Size = New Size(585 * fScale, 545 * fScale)
        AppMain.TlpGasDispersion.Size = New Size(560 * fScale, 505 * fScale)
        ' Column widths are set explicitly with CInt, because the size of the table alone does not
        ' change the widths of its column styles.
        AppMain.TlpGasDispersion.ColumnStyles(0).Width = CInt(352 * fScale)
        AppMain.TlpGasDispersion.ColumnStyles(1).Width = CInt(205 * fScale)

    End Sub

    ''' <summary>
    ''' Shows or collapses rows 7 and 8 of TlpGasInputs2, which hold the saturation and average
    ''' concentration inputs.
    ''' </summary>
    Public Sub VisibilityMTRcalcInputs(Visibility As Boolean)

        Dim H As Integer = 38 * DispScale
        Visibility = False

        ' A hidden row is given zero height as well as having its controls hidden, so the table
        ' leaves no gap; a shown row gets 38 pixels times DispScale.
        If Visibility Then
            AppMain.TlpGasInputs2.RowStyles(7).Height = H
            AppMain.TlpGasInputs2.RowStyles(8).Height = H
        Else
            AppMain.TlpGasInputs2.RowStyles(7).Height = 0
            AppMain.TlpGasInputs2.RowStyles(8).Height = 0
        End If

        ' MTR 
        AppMain.LbCsaturation.Visible = Visibility
        AppMain.TbCsaturation.Visible = Visibility
        AppMain.LbCaverage.Visible = Visibility
        AppMain.TbCaverage.Visible = Visibility

    End Sub

    ''' <summary>
    ''' Shows or collapses rows 3 to 6 of TlpGasInputs2, which hold the Henry coefficient, target
    ''' OTR, minimum O₂ in liquid and CO₂/O₂ inputs, using the same zero-height rule as the MTR
    ''' rows.
    ''' </summary>
    Public Sub VisibilityOTRcalcInputs(Visibility As Boolean)

        Dim H As Integer = 38 * DispScale
        Visibility = False

        If Visibility Then
            AppMain.TlpGasInputs2.RowStyles(3).Height = H
            AppMain.TlpGasInputs2.RowStyles(4).Height = H
            AppMain.TlpGasInputs2.RowStyles(5).Height = H
            AppMain.TlpGasInputs2.RowStyles(6).Height = H
        Else
            AppMain.TlpGasInputs2.RowStyles(3).Height = 0
            AppMain.TlpGasInputs2.RowStyles(4).Height = 0
            AppMain.TlpGasInputs2.RowStyles(5).Height = 0
            AppMain.TlpGasInputs2.RowStyles(6).Height = 0
        End If

        ' Henry
        AppMain.LbHenryCoeff.Visible = Visibility
        AppMain.CbHenri.Visible = Visibility
        AppMain.LbTargetOTR.Visible = Visibility
        AppMain.TbTargetOTR.Visible = Visibility
        AppMain.LbMinO2inLiquid.Visible = Visibility
        AppMain.TbMinO2inLiq.Visible = Visibility
        AppMain.LbReturnCO2O2.Visible = Visibility
        AppMain.TbCO2O2.Visible = Visibility

    End Sub

    ''' <summary>
    ''' Decides whether the OTR calculator inputs should be offered for design DI.
    ''' </summary>
    Public Function DisplayOTRcalcInputs(DI As Integer) As Boolean

        DisplayOTRcalcInputs = False

        ' Only air, O₂-enriched air and pure oxygen qualify. The checks after these only clear the
        ' result, so gas dispersion must be on and the impellers must suit gas dispersion as well.
        If GasName(DI) = "Air" Then DisplayOTRcalcInputs = True
        If GasName(DI) = "Air (O₂ Enriched)" Then DisplayOTRcalcInputs = True
        If GasName(DI) = "Oxygen (O₂)" Then DisplayOTRcalcInputs = True
        If Not GasDispersion(DI) Then DisplayOTRcalcInputs = False

        If Not ImpellersSuitableForGasDispersion(DI) Then DisplayOTRcalcInputs = False

        ' ######################################
        ' we no longer use this method
        DisplayOTRcalcInputs = False

        If Not CalculateOTRateAD(DI) Then DisplayOTRcalcInputs = False

    End Function

    ''' <summary>
    ''' Shows or hides the MTR result labels for the active design (DsgnActive); it takes no index
    ''' parameter.
    ''' </summary>
    Public Sub SetVisibilityMtrOtrResults()

        Dim ShowResults As Boolean = True

        ShowResults = False

        ' Each check below can only clear the flag, never set it: no gas dispersion, a negative
        ' mass flow, neither OTR nor MTR calculation selected, or a horizontal vessel each hide
        ' the results.
        If Not GasDispersion(DsgnActive) Then ShowResults = False
        If GasFlowKgs(DsgnActive) < 0 Then ShowResults = False
        If Not CalculateOTRateAD(DsgnActive) And Not CalculateMTRateAD(DsgnActive) Then ShowResults = False
        If HorizontalVessel(DsgnActive) Then ShowResults = False

        ' When hidden, all five result labels are cleared and the method returns early, so the
        ' custom-correlation labels are never left showing.
        If Not ShowResults Then
            AppMain.LbMTRkgs.Visible = False
            AppMain.Label34.Visible = False
            AppMain.Label36.Visible = False
            AppMain.LbMTRactual.Visible = False
            AppMain.LbMTRcustom.Visible = False
            Exit Sub
        Else
            AppMain.LbMTRkgs.Visible = True
            AppMain.Label34.Visible = True
            AppMain.LbMTRactual.Visible = True
        End If

        ' The custom MTR value and its label are shown only when custom correlations are on for
        ' the active design.
        If CustomCorrs(DsgnActive) Then
            AppMain.LbMTRcustom.Visible = True
            AppMain.Label36.Visible = True
        Else
            AppMain.LbMTRcustom.Visible = False
            AppMain.Label36.Visible = False
        End If

    End Sub

End Module
