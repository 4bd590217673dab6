Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        ' 
        ' LbMinO2inLiquid
        ' 
        LbMinO2inLiquid.AutoEllipsis = True
        LbMinO2inLiquid.AutoSize = True
        LbMinO2inLiquid.Location = New Point(87, 193)
        LbMinO2inLiquid.Margin = New Padding(0, 3, 3, 0)
        LbMinO2inLiquid.Name = "LbMinO2inLiquid"
        LbMinO2inLiquid.Size = New Size(154, 20)
        LbMinO2inLiquid.TabIndex = 113
        LbMinO2inLiquid.Text = "Minimum O₂ in Liquid"
        LbMinO2inLiquid.TextAlign = ContentAlignment.TopRight
        ' 
        ' TbMinO2inLiq
        ' 
        TbMinO2inLiq.Location = New Point(247, 193)
        TbMinO2inLiq.Name = "TbMinO2inLiq"
        TbMinO2inLiq.Size = New Size(154, 27)
        TbMinO2inLiq.TabIndex = 29
        ' 
        ' LbReturnCO2O2
        ' 
        LbReturnCO2O2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbReturnCO2O2.AutoSize = True
        LbReturnCO2O2.Location = New Point(64, 231)
        LbReturnCO2O2.Margin = New Padding(3, 3, 3, 0)
        LbReturnCO2O2.Name = "LbReturnCO2O2"
        LbReturnCO2O2.Size = New Size(177, 20)
        LbReturnCO2O2.TabIndex = 114
        LbReturnCO2O2.Text = "Return CO₂/O₂ (mol/mol)"
        LbReturnCO2O2.TextAlign = ContentAlignment.TopRight
        ' 
        ' TbCO2O2
        ' 
        TbCO2O2.Location = New Point(247, 231)
        TbCO2O2.Name = "TbCO2O2"
        TbCO2O2.Size = New Size(154, 27)
        TbCO2O2.TabIndex = 30
        ' 
        ' CbHenri
        ' 
        CbHenri.CausesValidation = False
        CbHenri.DropDownWidth = 170
        CbHenri.FormattingEnabled = True
        CbHenri.Items.AddRange(New Object() {"0.032 (O₂-H₂O 25 °C)", "0.027 (O₂-H₂O 37 °C)"})
        CbHenri.Location = New Point(247, 117)
        CbHenri.Name = "CbHenri"
        CbHenri.Size = New Size(154, 28)
        CbHenri.TabIndex = 27
        ' 
        ' TlpGasInputs1
        ' 
        TlpGasInputs1.ColumnCount = 2
        TlpGasInputs1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 44F))
        TlpGasInputs1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 56F))
        TlpGasInputs1.Controls.Add(LblProcessGas, 0, 0)
        TlpGasInputs1.Controls.Add(CB018processgas, 1, 0)
        TlpGasInputs1.Controls.Add(Label60gasflowunit, 0, 1)
        TlpGasInputs1.Controls.Add(CB019gasflowunit, 1, 1)
        TlpGasInputs1.Controls.Add(LB071gasflow, 0, 2)
        TlpGasInputs1.Controls.Add(TB055gasflow, 1, 2)
        TlpGasInputs1.Controls.Add(Label154gascpcv, 0, 3)
        TlpGasInputs1.Controls.Add(CB021gascpcvratio, 1, 3)
        TlpGasInputs1.Controls.Add(Label153coalescence, 0, 4)
        TlpGasInputs1.Controls.Add(CB022coalescence, 1, 4)
        TlpGasInputs1.Controls.Add(Label152viscmodelkla, 0, 5)
        TlpGasInputs1.Controls.Add(CB023viscmodelkla, 1, 5)
        TlpGasInputs1.Controls.Add(Label109safety, 0, 6)
        TlpGasInputs1.Controls.Add(CB024gassafety, 1, 6)
        TlpGasInputs1.Location = New Point(15, 16)
        TlpGasInputs1.Name = "TlpGasInputs1"
        TlpGasInputs1.RowCount = 7
        TlpGasInputs1.RowStyles.Add(New RowStyle(SizeType.Absolute, 38F))
        TlpGasInputs1.RowStyles.Add(New RowStyle(SizeType.Absolute, 38F))
        TlpGasInputs1.RowStyles.Add(New RowStyle(SizeType.Absolute, 38F))
        TlpGasInputs1.RowStyles.Add(New RowStyle(SizeType.Absolute, 38F))
        TlpGasInputs1.RowStyles.Add(New RowStyle(SizeType.Absolute, 38F))
        TlpGasInputs1.RowStyles.Add(New RowStyle(SizeType.Absolute, 38F))
        TlpGasInputs1.RowStyles.Add(New RowStyle(SizeType.Absolute, 38F))
        TlpGasInputs1.Size = New Size(426, 266)
        TlpGasInputs1.TabIndex = 15
        ' 
        ' LblProcessGas
        ' 
        LblProcessGas.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LblProcessGas.AutoSize = True
        LblProcessGas.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LblProcessGas.Location = New Point(92, 3)
        LblProcessGas.Margin = New Padding(3, 3, 3, 0)
        LblProcessGas.Name = "LblProcessGas"
        LblProcessGas.Size = New Size(92, 20)
        LblProcessGas.TabIndex = 100
        LblProcessGas.Text = "Process Gas"
        LblProcessGas.TextAlign = ContentAlignment.TopRight
        ' 
        ' CB018processgas
        ' 
        CB018processgas.CausesValidation = False
        CB018processgas.FormattingEnabled = True
        CB018processgas.Location = New Point(190, 3)
        CB018processgas.MaxDropDownItems = 30
        CB018processgas.Name = "CB018processgas"
        CB018processgas.Size = New Size(233, 28)
        CB018processgas.Sorted = True
        CB018processgas.TabIndex = 16
        ' 
        ' Label60gasflowunit
        ' 
        Label60gasflowunit.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label60gasflowunit.AutoSize = True
        Label60gasflowunit.Location = New Point(85, 41)
        Label60gasflowunit.Margin = New Padding(3, 3, 3, 0)
        Label60gasflowunit.Name = "Label60gasflowunit"
        Label60gasflowunit.Size = New Size(99, 20)
        Label60gasflowunit.TabIndex = 101
        Label60gasflowunit.Text = "Gas Flow Unit"
        Label60gasflowunit.TextAlign = ContentAlignment.TopRight
        ' 
        ' CB019gasflowunit
        ' 
        CB019gasflowunit.DropDownStyle = ComboBoxStyle.DropDownList
        CB019gasflowunit.FormattingEnabled = True
        CB019gasflowunit.Items.AddRange(New Object() {"Mass Flow (kg/s)", "Mass Flow (kg/hr)", "Actual Conditions (m3/s)", "Standard Conditions (m3/s)", "Vol/Vol/Minute (VVM)", "Superficial Velocity (m/s)", "Superficial Velocity (ft/s)", "Mass Flow (lb/s)", "Mass Flow (lb/hr)", "Actual CFM", "Standard CFM"})
        CB019gasflowunit.Location = New Point(190, 41)
        CB019gasflowunit.MaxDropDownItems = 12
        CB019gasflowunit.Name = "CB019gasflowunit"
        CB019gasflowunit.Size = New Size(233, 28)
        CB019gasflowunit.TabIndex = 17
        ' 
        ' LB071gasflow
        ' 
        LB071gasflow.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB071gasflow.AutoSize = True
        LB071gasflow.Location = New Point(71, 79)
        LB071gasflow.Margin = New Padding(3, 3, 3, 0)
        LB071gasflow.Name = "LB071gasflow"
        LB071gasflow.Size = New Size(113, 20)
        LB071gasflow.TabIndex = 102
        LB071gasflow.Text = "Gas Flow (m³/s)"
        LB071gasflow.TextAlign = ContentAlignment.TopRight
        ' 
        ' TB055gasflow
        ' 
        TB055gasflow.Location = New Point(190, 79)
        TB055gasflow.Name = "TB055gasflow"
        TB055gasflow.Size = New Size(233, 27)
        TB055gasflow.TabIndex = 18
        ' 
        ' Label154gascpcv
        ' 
        Label154gascpcv.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label154gascpcv.AutoSize = True
        Label154gascpcv.Location = New Point(79, 117)
        Label154gascpcv.Margin = New Padding(3, 3, 3, 0)
        Label154gascpcv.Name = "Label154gascpcv"
        Label154gascpcv.Size = New Size(105, 20)
        Label154gascpcv.TabIndex = 103
        Label154gascpcv.Text = "Gas Cₚ/Cᵥ ratio"
        Label154gascpcv.TextAlign = ContentAlignment.TopRight
        ' 
        ' CB021gascpcvratio
        ' 
        CB021gascpcvratio.DropDownStyle = ComboBoxStyle.Simple
        CB021gascpcvratio.FormattingEnabled = True
        CB021gascpcvratio.Location = New Point(190, 117)
        CB021gascpcvratio.Name = "CB021gascpcvratio"
        CB021gascpcvratio.Size = New Size(233, 29)
        CB021gascpcvratio.TabIndex = 19
        ' 
        ' Label153coalescence
        ' 
        Label153coalescence.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label153coalescence.AutoSize = True
        Label153coalescence.Location = New Point(31, 155)
        Label153coalescence.Margin = New Padding(3, 3, 3, 0)
        Label153coalescence.Name = "Label153coalescence"
        Label153coalescence.Size = New Size(153, 20)
        Label153coalescence.TabIndex = 104
        Label153coalescence.Text = "Coalescence Behavior"
        Label153coalescence.TextAlign = ContentAlignment.TopRight
        ' 
        ' CB022coalescence
        ' 
        CB022coalescence.DropDownStyle = ComboBoxStyle.DropDownList
        CB022coalescence.FormattingEnabled = True
        CB022coalescence.Items.AddRange(New Object() {"Clean Water", "Coalescing", "Non-Coalescing", "Electrolyte-Water"})
        CB022coalescence.Location = New Point(190, 155)
        CB022coalescence.Name = "CB022coalescence"
        CB022coalescence.Size = New Size(233, 28)
        CB022coalescence.TabIndex = 20
        ' 
        ' Label152viscmodelkla
        ' 
        Label152viscmodelkla.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label152viscmodelkla.AutoSize = True
        Label152viscmodelkla.Location = New Point(40, 193)
        Label152viscmodelkla.Margin = New Padding(3, 3, 3, 0)
        Label152viscmodelkla.Name = "Label152viscmodelkla"
        Label152viscmodelkla.Size = New Size(144, 20)
        Label152viscmodelkla.TabIndex = 105
        Label152viscmodelkla.Text = "Viscosity model (kₗa)"
        Label152viscmodelkla.TextAlign = ContentAlignment.TopRight
        ' 
        ' CB023viscmodelkla
        ' 
        CB023viscmodelkla.DropDownStyle = ComboBoxStyle.DropDownList
        CB023viscmodelkla.FormattingEnabled = True
        CB023viscmodelkla.Items.AddRange(New Object() {"Liquid (kₗa ∝ viscosity⁻¹ᐟ²)", "Fine Suspension", "Fermentation Broth", "None (Diff. Coeff.  effect only)"})
        CB023viscmodelkla.Location = New Point(190, 193)
        CB023viscmodelkla.Name = "CB023viscmodelkla"
        CB023viscmodelkla.Size = New Size(233, 28)
        CB023viscmodelkla.TabIndex = 21
        ' 
        ' Label109safety
        ' 
        Label109safety.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label109safety.AutoSize = True
        Label109safety.Location = New Point(134, 231)
        Label109safety.Margin = New Padding(3, 3, 3, 0)
        Label109safety.Name = "Label109safety"
        Label109safety.Size = New Size(50, 20)
        Label109safety.TabIndex = 106
        Label109safety.Text = "Safety"
        Label109safety.TextAlign = ContentAlignment.TopRight
        ' 
        ' CB024gassafety
        ' 
        CB024gassafety.CausesValidation = False
        CB024gassafety.FormattingEnabled = True
        CB024gassafety.Location = New Point(190, 231)
        CB024gassafety.MaxDropDownItems = 16
        CB024gassafety.Name = "CB024gassafety"
        CB024gassafety.Size = New Size(233, 28)
        CB024gassafety.TabIndex = 22
        CB024gassafety.Text = "No Safety Concerns"
        ' 
        ' GrbCustomCorrelations
        ' 
        GrbCustomCorrelations.Controls.Add(Label21)
        GrbCustomCorrelations.Controls.Add(Label27)
        GrbCustomCorrelations.Controls.Add(TlpCustomCorrelationsKla)
        GrbCustomCorrelations.Controls.Add(TlpCustomCorrelationsHoldup)
        GrbCustomCorrelations.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        GrbCustomCorrelations.Location = New Point(10, 471)
        GrbCustomCorrelations.Name = "GrbCustomCorrelations"
        GrbCustomCorrelations.Size = New Size(857, 102)
        GrbCustomCorrelations.TabIndex = 31
        GrbCustomCorrelations.TabStop = False
        GrbCustomCorrelations.Text = "Custom Correlations"
        GrbCustomCorrelations.Visible = False
        ' 
        ' Label21
        ' 
        Label21.AutoSize = True
        Label21.Font = New Font("Segoe UI", 11.25F)
        Label21.Location = New Point(21, 25)
        Label21.Name = "Label21"
        Label21.Size = New Size(249, 20)
        Label21.TabIndex = 27
        Label21.Text = "kₗa = Cᴋₗᴀ {P/ρV (W/kg)}ᴬ  {vₛ₉ (m/s)}ᴮ"
        ' 
        ' Label27
        ' 
        Label27.AutoSize = True
        Label27.Font = New Font("Segoe UI", 11.25F)
        Label27.Location = New Point(429, 21)
        Label27.Name = "Label27"
        Label27.Size = New Size(316, 20)
        Label27.TabIndex = 29
        Label27.Text = "Gas Holdup α = Cα {P/ρV (W/kg)}ᵃ  {vₛ₉ (m/s)}ᵇ"
        ' 
        ' TlpCustomCorrelationsKla
        ' 
        TlpCustomCorrelationsKla.ColumnCount = 6
        TlpCustomCorrelationsKla.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 13.13131F))
        TlpCustomCorrelationsKla.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 21.5736F))
        TlpCustomCorrelationsKla.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 11.16751F))
        TlpCustomCorrelationsKla.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 22.84264F))
        TlpCustomCorrelationsKla.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 10.50119F))
        TlpCustomCorrelationsKla.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 20.20202F))
        TlpCustomCorrelationsKla.Controls.Add(Label23, 0, 0)
        TlpCustomCorrelationsKla.Controls.Add(Label24, 2, 0)
        TlpCustomCorrelationsKla.Controls.Add(Label25, 4, 0)
        TlpCustomCorrelationsKla.Controls.Add(TbKlaA, 1, 0)
        TlpCustomCorrelationsKla.Controls.Add(TbKlaB, 3, 0)
        TlpCustomCorrelationsKla.Controls.Add(TbKlaC, 5, 0)
        TlpCustomCorrelationsKla.Font = New Font("Segoe UI", 11.25F)
        TlpCustomCorrelationsKla.Location = New Point(5, 54)
        TlpCustomCorrelationsKla.Name = "TlpCustomCorrelationsKla"
        TlpCustomCorrelationsKla.RowCount = 1
        TlpCustomCorrelationsKla.RowStyles.Add(New RowStyle(SizeType.Percent, 100F))
        TlpCustomCorrelationsKla.Size = New Size(386, 35)
        TlpCustomCorrelationsKla.TabIndex = 32
        ' 
        ' Label23
        ' 
        Label23.Anchor = AnchorStyles.Right
        Label23.AutoSize = True
        Label23.Location = New Point(13, 7)
        Label23.Name = "Label23"
        Label23.Size = New Size(34, 20)
        Label23.TabIndex = 0
        Label23.Text = "Cᴋₗᴀ"
        ' 
        ' Label24
        ' 
        Label24.Anchor = AnchorStyles.Right
        Label24.AutoSize = True
        Label24.Location = New Point(154, 7)
        Label24.Name = "Label24"
        Label24.Size = New Size(19, 20)
        Label24.TabIndex = 1
        Label24.Text = "A"
        ' 
        ' Label25
        ' 
        Label25.Anchor = AnchorStyles.Right
        Label25.AutoSize = True
        Label25.Location = New Point(283, 7)
        Label25.Name = "Label25"
        Label25.Size = New Size(18, 20)
        Label25.TabIndex = 2
        Label25.Text = "B"
        ' 
        ' TbKlaA
        ' 
        TbKlaA.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        TbKlaA.Location = New Point(53, 4)
        TbKlaA.MaximumSize = New Size(100, 28)
        TbKlaA.MinimumSize = New Size(64, 28)
        TbKlaA.Name = "TbKlaA"
        TbKlaA.Size = New Size(64, 28)
        TbKlaA.TabIndex = 33
        TbKlaA.Text = "TbKlaA"
        ' 
        ' TbKlaB
        ' 
        TbKlaB.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        TbKlaB.Location = New Point(179, 4)
        TbKlaB.MaximumSize = New Size(64, 28)
        TbKlaB.MinimumSize = New Size(64, 28)
        TbKlaB.Name = "TbKlaB"
        TbKlaB.Size = New Size(64, 28)
        TbKlaB.TabIndex = 34
        TbKlaB.Text = "TbKlaB"
        ' 
        ' TbKlaC
        ' 
        TbKlaC.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        TbKlaC.Location = New Point(307, 4)
        TbKlaC.MaximumSize = New Size(64, 28)
        TbKlaC.MinimumSize = New Size(64, 28)
        TbKlaC.Name = "TbKlaC"
        TbKlaC.Size = New Size(64, 28)
        TbKlaC.TabIndex = 35
        TbKlaC.Text = "TbKlaC"
        ' 
        ' TlpCustomCorrelationsHoldup
        ' 
        TlpCustomCorrelationsHoldup.ColumnCount = 6
        TlpCustomCorrelationsHoldup.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 13.13131F))
        TlpCustomCorrelationsHoldup.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 20.56555F))
        TlpCustomCorrelationsHoldup.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 11.82519F))
        TlpCustomCorrelationsHoldup.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 21.07969F))
        TlpCustomCorrelationsHoldup.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 10.28278F))
        TlpCustomCorrelationsHoldup.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 24.16452F))
        TlpCustomCorrelationsHoldup.Controls.Add(Label28, 0, 0)
        TlpCustomCorrelationsHoldup.Controls.Add(Label29, 2, 0)
        TlpCustomCorrelationsHoldup.Controls.Add(Label30, 4, 0)
        TlpCustomCorrelationsHoldup.Controls.Add(TbHldpF, 1, 0)
        TlpCustomCorrelationsHoldup.Controls.Add(TbHldpG, 3, 0)
        TlpCustomCorrelationsHoldup.Controls.Add(TbHldpH, 5, 0)
        TlpCustomCorrelationsHoldup.Font = New Font("Segoe UI", 11.25F)
        TlpCustomCorrelationsHoldup.Location = New Point(434, 54)
        TlpCustomCorrelationsHoldup.Name = "TlpCustomCorrelationsHoldup"
        TlpCustomCorrelationsHoldup.RowCount = 1
        TlpCustomCorrelationsHoldup.RowStyles.Add(New RowStyle(SizeType.Percent, 100F))
        TlpCustomCorrelationsHoldup.Size = New Size(368, 35)
        TlpCustomCorrelationsHoldup.TabIndex = 37
        ' 
        ' Label28
        ' 
        Label28.Anchor = AnchorStyles.Right
        Label28.AutoSize = True
        Label28.Location = New Point(17, 7)
        Label28.Name = "Label28"
        Label28.Size = New Size(27, 20)
        Label28.TabIndex = 0
        Label28.Text = "Cα"
        ' 
        ' Label29
        ' 
        Label29.Anchor = AnchorStyles.Right
        Label29.AutoSize = True
        Label29.Location = New Point(144, 7)
        Label29.Name = "Label29"
        Label29.Size = New Size(17, 20)
        Label29.TabIndex = 1
        Label29.Text = "a"
        ' 
        ' Label30
        ' 
        Label30.Anchor = AnchorStyles.Right
        Label30.AutoSize = True
        Label30.Location = New Point(256, 7)
        Label30.Name = "Label30"
        Label30.Size = New Size(18, 20)
        Label30.TabIndex = 2
        Label30.Text = "b"
        ' 
        ' TbHldpF
        ' 
        TbHldpF.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        TbHldpF.Location = New Point(50, 4)
        TbHldpF.MaximumSize = New Size(100, 28)
        TbHldpF.MinimumSize = New Size(64, 28)
        TbHldpF.Name = "TbHldpF"
        TbHldpF.Size = New Size(64, 28)
        TbHldpF.TabIndex = 38
        TbHldpF.Text = "TbHldpF"
        ' 
        ' TbHldpG
        ' 
        TbHldpG.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        TbHldpG.Location = New Point(167, 4)
        TbHldpG.MaximumSize = New Size(64, 28)
        TbHldpG.MinimumSize = New Size(64, 28)
        TbHldpG.Name = "TbHldpG"
        TbHldpG.Size = New Size(64, 28)
        TbHldpG.TabIndex = 39
        TbHldpG.Text = "TbHldpG"
        ' 
        ' TbHldpH
        ' 
        TbHldpH.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        TbHldpH.Location = New Point(280, 4)
        TbHldpH.MaximumSize = New Size(64, 28)
        TbHldpH.MinimumSize = New Size(64, 28)
        TbHldpH.Name = "TbHldpH"
        TbHldpH.Size = New Size(64, 28)
        TbHldpH.TabIndex = 40
        TbHldpH.Text = "TbHldpH"
        ' 
        ' GrbGasFlowRate
        ' 
        GrbGasFlowRate.Controls.Add(TlpGasFlowRate)
        GrbGasFlowRate.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        GrbGasFlowRate.Location = New Point(10, 335)
        GrbGasFlowRate.Name = "GrbGasFlowRate"
        GrbGasFlowRate.Size = New Size(857, 128)
        GrbGasFlowRate.TabIndex = 94
        GrbGasFlowRate.TabStop = False
        GrbGasFlowRate.Text = "Gas Flow Rate"
        GrbGasFlowRate.Visible = False
        ' 
        ' TlpGasFlowRate
        ' 
        TlpGasFlowRate.ColumnCount = 4
        TlpGasFlowRate.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 30F))
        TlpGasFlowRate.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 18.59558F))
        TlpGasFlowRate.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 31.20936F))
        TlpGasFlowRate.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 20F))
        TlpGasFlowRate.Controls.Add(LB081, 0, 0)
        TlpGasFlowRate.Controls.Add(LB081kgs, 1, 0)
        TlpGasFlowRate.Controls.Add(LB082, 0, 1)
        TlpGasFlowRate.Controls.Add(LB082kghr, 1, 1)
        TlpGasFlowRate.Controls.Add(LB085, 0, 2)
        TlpGasFlowRate.Controls.Add(LB085vvm, 1, 2)
        TlpGasFlowRate.Controls.Add(LB083, 2, 0)
        TlpGasFlowRate.Controls.Add(LB083actm3s, 3, 0)
        TlpGasFlowRate.Controls.Add(LB084, 2, 1)
        TlpGasFlowRate.Controls.Add(LB084stdm3s, 3, 1)
        TlpGasFlowRate.Controls.Add(LB086, 2, 2)
        TlpGasFlowRate.Controls.Add(LB086vsgms, 3, 2)
        TlpGasFlowRate.Location = New Point(19, 24)
        TlpGasFlowRate.Name = "TlpGasFlowRate"
        TlpGasFlowRate.RowCount = 3
        TlpGasFlowRate.RowStyles.Add(New RowStyle(SizeType.Percent, 33.33333F))
        TlpGasFlowRate.RowStyles.Add(New RowStyle(SizeType.Percent, 33.33333F))
        TlpGasFlowRate.RowStyles.Add(New RowStyle(SizeType.Percent, 33.33333F))
        TlpGasFlowRate.Size = New Size(794, 100)
        TlpGasFlowRate.TabIndex = 34
        ' 
        ' LB081
        ' 
        LB081.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB081.AutoSize = True
        LB081.FlatStyle = FlatStyle.Flat
        LB081.Font = New Font("Segoe UI", 11.25F)
        LB081.Location = New Point(116, 3)
        LB081.Margin = New Padding(3, 3, 3, 0)
        LB081.Name = "LB081"
        LB081.Size = New Size(119, 20)
        LB081.TabIndex = 13
        LB081.Text = "Mass Flow (kg/s)"
        LB081.TextAlign = ContentAlignment.TopRight
        ' 
        ' LB081kgs
        ' 
        LB081kgs.BorderStyle = BorderStyle.FixedSingle
        LB081kgs.FlatStyle = FlatStyle.Popup
        LB081kgs.Font = New Font("Segoe UI", 11.25F)
        LB081kgs.Location = New Point(241, 4)
        LB081kgs.Margin = New Padding(3, 4, 3, 0)
        LB081kgs.Name = "LB081kgs"
        LB081kgs.Size = New Size(110, 26)
        LB081kgs.TabIndex = 6
        LB081kgs.Text = "LB081kgs"
        LB081kgs.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' LB082
        ' 
        LB082.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB082.AutoSize = True
        LB082.Font = New Font("Segoe UI", 11.25F)
        LB082.Location = New Point(109, 36)
        LB082.Margin = New Padding(3, 3, 3, 0)
        LB082.Name = "LB082"
        LB082.Size = New Size(126, 20)
        LB082.TabIndex = 14
        LB082.Text = "Mass Flow (kg/hr)"
        LB082.TextAlign = ContentAlignment.TopRight
        ' 
        ' LB082kghr
        ' 
        LB082kghr.BorderStyle = BorderStyle.FixedSingle
        LB082kghr.Font = New Font("Segoe UI", 11.25F)
        LB082kghr.Location = New Point(241, 37)
        LB082kghr.Margin = New Padding(3, 4, 3, 0)
        LB082kghr.Name = "LB082kghr"
        LB082kghr.Size = New Size(110, 26)
        LB082kghr.TabIndex = 7
        LB082kghr.Text = "LB082kghr"
        LB082kghr.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' LB085
        ' 
        LB085.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB085.AutoSize = True
        LB085.Font = New Font("Segoe UI", 11.25F)
        LB085.Location = New Point(81, 69)
        LB085.Margin = New Padding(3, 3, 3, 0)
        LB085.Name = "LB085"
        LB085.Size = New Size(154, 20)
        LB085.TabIndex = 10
        LB085.Text = "Vol/Vol/Minute (VVM)"
        LB085.TextAlign = ContentAlignment.TopRight
        ' 
        ' LB085vvm
        ' 
        LB085vvm.BorderStyle = BorderStyle.FixedSingle
        LB085vvm.Font = New Font("Segoe UI", 11.25F)
        LB085vvm.Location = New Point(241, 70)
        LB085vvm.Margin = New Padding(3, 4, 3, 0)
        LB085vvm.Name = "LB085vvm"
        LB085vvm.Size = New Size(110, 26)
        LB085vvm.TabIndex = 15
        LB085vvm.Text = "LB085vvm"
        LB085vvm.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' LB083
        ' 
        LB083.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB083.AutoSize = True
        LB083.Font = New Font("Segoe UI", 11.25F)
        LB083.Location = New Point(459, 3)
        LB083.Margin = New Padding(3, 3, 3, 0)
        LB083.Name = "LB083"
        LB083.Size = New Size(171, 20)
        LB083.TabIndex = 1
        LB083.Text = "Actual Conditions (m³/s)"
        LB083.TextAlign = ContentAlignment.TopRight
        ' 
        ' LB083actm3s
        ' 
        LB083actm3s.BorderStyle = BorderStyle.FixedSingle
        LB083actm3s.Font = New Font("Segoe UI", 11.25F)
        LB083actm3s.Location = New Point(636, 4)
        LB083actm3s.Margin = New Padding(3, 4, 3, 0)
        LB083actm3s.Name = "LB083actm3s"
        LB083actm3s.Size = New Size(110, 26)
        LB083actm3s.TabIndex = 8
        LB083actm3s.Text = "LB083actm3s"
        LB083actm3s.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' LB084
        ' 
        LB084.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB084.AutoSize = True
        LB084.Font = New Font("Segoe UI", 11.25F)
        LB084.Location = New Point(441, 36)
        LB084.Margin = New Padding(3, 3, 3, 0)
        LB084.Name = "LB084"
        LB084.Size = New Size(189, 20)
        LB084.TabIndex = 2
        LB084.Text = "Standard Conditions (m³/s)"
        LB084.TextAlign = ContentAlignment.TopRight
        ' 
        ' LB084stdm3s
        ' 
        LB084stdm3s.BorderStyle = BorderStyle.FixedSingle
        LB084stdm3s.Font = New Font("Segoe UI", 11.25F)
        LB084stdm3s.Location = New Point(636, 37)
        LB084stdm3s.Margin = New Padding(3, 4, 3, 0)
        LB084stdm3s.Name = "LB084stdm3s"
        LB084stdm3s.Size = New Size(110, 26)
        LB084stdm3s.TabIndex = 9
        LB084stdm3s.Text = "LB084stdm3s"
        LB084stdm3s.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' LB086
        ' 
        LB086.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB086.AutoSize = True
        LB086.Font = New Font("Segoe UI", 11.25F)
        LB086.Location = New Point(456, 69)
        LB086.Margin = New Padding(3, 3, 3, 0)
        LB086.Name = "LB086"
        LB086.Size = New Size(174, 20)
        LB086.TabIndex = 11
        LB086.Text = "Superficial Velocity (m/s)"
        LB086.TextAlign = ContentAlignment.TopRight
        ' 
        ' LB086vsgms
        ' 
        LB086vsgms.BorderStyle = BorderStyle.FixedSingle
        LB086vsgms.Font = New Font("Segoe UI", 11.25F)
        LB086vsgms.Location = New Point(636, 70)
        LB086vsgms.Margin = New Padding(3, 4, 3, 0)
        LB086vsgms.Name = "LB086vsgms"
        LB086vsgms.Size = New Size(110, 26)
        LB086vsgms.TabIndex = 16
        LB086vsgms.Text = "LB086vsgms"
        LB086vsgms.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' TabSolids
        ' 
        TabSolids.Controls.Add(TlpSolidSuspensionTop)
        TabSolids.Controls.Add(Button11)
        TabSolids.Controls.Add(CheckSolidSuspension)
        TabSolids.Controls.Add(TlpSolidSuspension)
        TabSolids.Location = New Point(4, 29)
        TabSolids.Name = "TabSolids"
        TabSolids.Size = New Size(885, 637)
        TabSolids.TabIndex = 7
        TabSolids.Text = "Solids"
        TabSolids.UseVisualStyleBackColor = True
        ' 
        ' TlpSolidSuspensionTop
        ' 
        TlpSolidSuspensionTop.ColumnCount = 2
        TlpSolidSuspensionTop.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 59F))
        TlpSolidSuspensionTop.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 41F))
        TlpSolidSuspensionTop.Controls.Add(TB053weightpercent, 1, 8)
        TlpSolidSuspensionTop.Controls.Add(Label30weightpercent, 0, 8)
        TlpSolidSuspensionTop.Controls.Add(Label32SolidMaterial, 0, 1)
        TlpSolidSuspensionTop.Controls.Add(TB054volumepercent, 1, 10)
        TlpSolidSuspensionTop.Controls.Add(Label31volumepercent, 0, 10)
        TlpSolidSuspensionTop.Controls.Add(LB260hinderedsv, 1, 7)
        TlpSolidSuspensionTop.Controls.Add(LB062hinderedsv, 0, 7)
        TlpSolidSuspensionTop.Controls.Add(LbWtSolLiqZwtX, 1, 9)
        TlpSolidSuspensionTop.Controls.Add(Label11, 0, 9)
        TlpSolidSuspensionTop.Controls.Add(TB052particlefsv, 1, 6)
        TlpSolidSuspensionTop.Controls.Add(Label28SolidDescription, 0, 0)
        TlpSolidSuspensionTop.Controls.Add(CB283PFSVcalculate, 1, 5)
        TlpSolidSuspensionTop.Controls.Add(LbParticleDensity, 0, 2)
        TlpSolidSuspensionTop.Controls.Add(LbParticleDspec, 0, 3)
        TlpSolidSuspensionTop.Controls.Add(CB348particlediacalc, 1, 3)
        TlpSolidSuspensionTop.Controls.Add(LB060particlediameter, 0, 4)
        TlpSolidSuspensionTop.Controls.Add(TbParticleDensity, 1, 2)
        TlpSolidSuspensionTop.Controls.Add(LbSettlingVspec, 0, 5)
        TlpSolidSuspensionTop.Controls.Add(LB061particlefsv, 0, 6)
        TlpSolidSuspensionTop.Controls.Add(CB051particledia, 1, 4)
        TlpSolidSuspensionTop.Controls.Add(TB049solidsdescription, 1, 1)
        TlpSolidSuspensionTop.Controls.Add(CB50solidmaterialname, 1, 0)
        TlpSolidSuspensionTop.Location = New Point(13, 38)
        TlpSolidSuspensionTop.Name = "TlpSolidSuspensionTop"
        TlpSolidSuspensionTop.RowCount = 11
        TlpSolidSuspensionTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidSuspensionTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidSuspensionTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidSuspensionTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidSuspensionTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidSuspensionTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidSuspensionTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidSuspensionTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidSuspensionTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidSuspensionTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidSuspensionTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidSuspensionTop.Size = New Size(610, 366)
        TlpSolidSuspensionTop.TabIndex = 79
        TlpSolidSuspensionTop.Visible = False
        ' 
        ' TB053weightpercent
        ' 
        TB053weightpercent.Location = New Point(362, 267)
        TB053weightpercent.Name = "TB053weightpercent"
        TB053weightpercent.Size = New Size(198, 27)
        TB053weightpercent.TabIndex = 87
        ' 
        ' Label30weightpercent
        ' 
        Label30weightpercent.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label30weightpercent.AutoSize = True
        Label30weightpercent.Location = New Point(115, 267)
        Label30weightpercent.Margin = New Padding(3, 3, 3, 0)
        Label30weightpercent.Name = "Label30weightpercent"
        Label30weightpercent.Size = New Size(241, 20)
        Label30weightpercent.TabIndex = 4
        Label30weightpercent.Text = "Solids Weight / Mixture Weight (%)"
        Label30weightpercent.TextAlign = ContentAlignment.TopRight
        ' 
        ' Label32SolidMaterial
        ' 
        Label32SolidMaterial.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label32SolidMaterial.AutoSize = True
        Label32SolidMaterial.Location = New Point(227, 36)
        Label32SolidMaterial.Margin = New Padding(3, 3, 3, 0)
        Label32SolidMaterial.Name = "Label32SolidMaterial"
        Label32SolidMaterial.Size = New Size(129, 20)
        Label32SolidMaterial.TabIndex = 8
        Label32SolidMaterial.Text = "Solids Description"
        Label32SolidMaterial.TextAlign = ContentAlignment.TopRight
        ' 
        ' TB054volumepercent
        ' 
        TB054volumepercent.Location = New Point(362, 333)
        TB054volumepercent.Name = "TB054volumepercent"
        TB054volumepercent.Size = New Size(198, 27)
        TB054volumepercent.TabIndex = 88
        ' 
        ' Label31volumepercent
        ' 
        Label31volumepercent.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label31volumepercent.AutoSize = True
        Label31volumepercent.Location = New Point(92, 333)
        Label31volumepercent.Margin = New Padding(3, 3, 3, 0)
        Label31volumepercent.Name = "Label31volumepercent"
        Label31volumepercent.Size = New Size(264, 20)
        Label31volumepercent.TabIndex = 5
        Label31volumepercent.Text = "Solids Volume / Operating Volume (%)"
        Label31volumepercent.TextAlign = ContentAlignment.TopRight
        ' 
        ' LB260hinderedsv
        ' 
        LB260hinderedsv.BorderStyle = BorderStyle.FixedSingle
        LB260hinderedsv.Location = New Point(362, 235)
        LB260hinderedsv.Margin = New Padding(3, 4, 3, 0)
        LB260hinderedsv.Name = "LB260hinderedsv"
        LB260hinderedsv.Size = New Size(198, 26)
        LB260hinderedsv.TabIndex = 13
        LB260hinderedsv.Text = "LB260hinderedsv"
        LB260hinderedsv.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' LB062hinderedsv
        ' 
        LB062hinderedsv.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB062hinderedsv.AutoSize = True
        LB062hinderedsv.Location = New Point(135, 234)
        LB062hinderedsv.Margin = New Padding(3, 3, 3, 0)
        LB062hinderedsv.Name = "LB062hinderedsv"
        LB062hinderedsv.Size = New Size(221, 20)
        LB062hinderedsv.TabIndex = 3
        LB062hinderedsv.Text = "Hindered Settling Velocity (m/s)"
        LB062hinderedsv.TextAlign = ContentAlignment.TopRight
        ' 
        ' LbWtSolLiqZwtX
        ' 
        LbWtSolLiqZwtX.BorderStyle = BorderStyle.FixedSingle
        LbWtSolLiqZwtX.Location = New Point(362, 301)
        LbWtSolLiqZwtX.Margin = New Padding(3, 4, 3, 0)
        LbWtSolLiqZwtX.Name = "LbWtSolLiqZwtX"
        LbWtSolLiqZwtX.Size = New Size(198, 26)
        LbWtSolLiqZwtX.TabIndex = 95
        LbWtSolLiqZwtX.Text = "LbWtSolLiqZwtX"
        ' 
        ' Label11
        ' 
        Label11.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label11.AutoSize = True
        Label11.Location = New Point(124, 300)
        Label11.Margin = New Padding(3, 3, 3, 0)
        Label11.Name = "Label11"
        Label11.Size = New Size(232, 20)
        Label11.TabIndex = 94
        Label11.Text = "Solids Weight / Liquid Weight (%)"
        Label11.TextAlign = ContentAlignment.TopRight
        ' 
        ' TB052particlefsv
        ' 
        TB052particlefsv.Location = New Point(362, 201)
        TB052particlefsv.Name = "TB052particlefsv"
        TB052particlefsv.Size = New Size(198, 27)
        TB052particlefsv.TabIndex = 86
        ' 
        ' Label28SolidDescription
        ' 
        Label28SolidDescription.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label28SolidDescription.AutoSize = True
        Label28SolidDescription.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label28SolidDescription.Location = New Point(244, 3)
        Label28SolidDescription.Margin = New Padding(3, 3, 3, 0)
        Label28SolidDescription.Name = "Label28SolidDescription"
        Label28SolidDescription.Size = New Size(112, 20)
        Label28SolidDescription.TabIndex = 21
        Label28SolidDescription.Text = "Solids Material"
        Label28SolidDescription.TextAlign = ContentAlignment.TopRight
        ' 
        ' CB283PFSVcalculate
        ' 
        CB283PFSVcalculate.DropDownStyle = ComboBoxStyle.DropDownList
        CB283PFSVcalculate.FormattingEnabled = True
        CB283PFSVcalculate.Items.AddRange(New Object() {"Specify", "Calculate"})
        CB283PFSVcalculate.Location = New Point(362, 168)
        CB283PFSVcalculate.Name = "CB283PFSVcalculate"
        CB283PFSVcalculate.Size = New Size(198, 28)
        CB283PFSVcalculate.TabIndex = 85
        ' 
        ' LbParticleDensity
        ' 
        LbParticleDensity.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbParticleDensity.AutoSize = True
        LbParticleDensity.Location = New Point(199, 69)
        LbParticleDensity.Margin = New Padding(3, 3, 3, 0)
        LbParticleDensity.Name = "LbParticleDensity"
        LbParticleDensity.Size = New Size(157, 20)
        LbParticleDensity.TabIndex = 90
        LbParticleDensity.Text = "Solids Density (kg/m³)"
        LbParticleDensity.TextAlign = ContentAlignment.TopRight
        ' 
        ' LbParticleDspec
        ' 
        LbParticleDspec.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbParticleDspec.AutoSize = True
        LbParticleDspec.Location = New Point(233, 102)
        LbParticleDspec.Margin = New Padding(3, 3, 3, 0)
        LbParticleDspec.Name = "LbParticleDspec"
        LbParticleDspec.Size = New Size(123, 20)
        LbParticleDspec.TabIndex = 92
        LbParticleDspec.Text = "Particle Diameter"
        LbParticleDspec.TextAlign = ContentAlignment.TopRight
        ' 
        ' CB348particlediacalc
        ' 
        CB348particlediacalc.DropDownStyle = ComboBoxStyle.DropDownList
        CB348particlediacalc.FormattingEnabled = True
        CB348particlediacalc.Items.AddRange(New Object() {"Specify", "Size Distribution"})
        CB348particlediacalc.Location = New Point(362, 102)
        CB348particlediacalc.Name = "CB348particlediacalc"
        CB348particlediacalc.Size = New Size(198, 28)
        CB348particlediacalc.TabIndex = 83
        ' 
        ' LB060particlediameter
        ' 
        LB060particlediameter.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB060particlediameter.AutoSize = True
        LB060particlediameter.Location = New Point(206, 135)
        LB060particlediameter.Margin = New Padding(3, 3, 3, 0)
        LB060particlediameter.Name = "LB060particlediameter"
        LB060particlediameter.Size = New Size(150, 20)
        LB060particlediameter.TabIndex = 0
        LB060particlediameter.Text = "Particle Diameter (m)"
        LB060particlediameter.TextAlign = ContentAlignment.TopRight
        ' 
        ' TbParticleDensity
        ' 
        TbParticleDensity.Location = New Point(362, 69)
        TbParticleDensity.Name = "TbParticleDensity"
        TbParticleDensity.Size = New Size(198, 27)
        TbParticleDensity.TabIndex = 82
        ' 
        ' LbSettlingVspec
        ' 
        LbSettlingVspec.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbSettlingVspec.AutoSize = True
        LbSettlingVspec.Location = New Point(184, 168)
        LbSettlingVspec.Margin = New Padding(3, 3, 3, 0)
        LbSettlingVspec.Name = "LbSettlingVspec"
        LbSettlingVspec.Size = New Size(172, 20)
        LbSettlingVspec.TabIndex = 93
        LbSettlingVspec.Text = "Settling Velocity Method"
        LbSettlingVspec.TextAlign = ContentAlignment.TopRight
        ' 
        ' LB061particlefsv
        ' 
        LB061particlefsv.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB061particlefsv.AutoSize = True
        LB061particlefsv.Location = New Point(117, 201)
    End Sub

End Class
