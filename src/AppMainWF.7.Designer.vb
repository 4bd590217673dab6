Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        LB061particlefsv.Margin = New Padding(3, 3, 3, 0)
        LB061particlefsv.Name = "LB061particlefsv"
        LB061particlefsv.Size = New Size(239, 20)
        LB061particlefsv.TabIndex = 1
        LB061particlefsv.Text = "Particle Free Settling Velocity (m/s)"
        LB061particlefsv.TextAlign = ContentAlignment.TopRight
        ' 
        ' CB051particledia
        ' 
        CB051particledia.CausesValidation = False
        CB051particledia.FormattingEnabled = True
        CB051particledia.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CB051particledia.Location = New Point(362, 135)
        CB051particledia.MaxDropDownItems = 20
        CB051particledia.Name = "CB051particledia"
        CB051particledia.Size = New Size(198, 28)
        CB051particledia.TabIndex = 84
        ' 
        ' TB049solidsdescription
        ' 
        TB049solidsdescription.Location = New Point(362, 36)
        TB049solidsdescription.Name = "TB049solidsdescription"
        TB049solidsdescription.Size = New Size(198, 27)
        TB049solidsdescription.TabIndex = 81
        ' 
        ' CB50solidmaterialname
        ' 
        CB50solidmaterialname.CausesValidation = False
        CB50solidmaterialname.FormattingEnabled = True
        CB50solidmaterialname.Location = New Point(362, 3)
        CB50solidmaterialname.MaxDropDownItems = 16
        CB50solidmaterialname.Name = "CB50solidmaterialname"
        CB50solidmaterialname.Size = New Size(198, 28)
        CB50solidmaterialname.Sorted = True
        CB50solidmaterialname.TabIndex = 80
        ' 
        ' Button11
        ' 
        Button11.Location = New Point(780, 6)
        Button11.Name = "Button11"
        Button11.Size = New Size(96, 32)
        Button11.TabIndex = 99
        Button11.Text = "Results"
        Button11.UseVisualStyleBackColor = True
        ' 
        ' CheckSolidSuspension
        ' 
        CheckSolidSuspension.AutoSize = True
        CheckSolidSuspension.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        CheckSolidSuspension.Location = New Point(20, 11)
        CheckSolidSuspension.Name = "CheckSolidSuspension"
        CheckSolidSuspension.Size = New Size(152, 24)
        CheckSolidSuspension.TabIndex = 22
        CheckSolidSuspension.Text = "Solids Suspension"
        CheckSolidSuspension.UseVisualStyleBackColor = True
        ' 
        ' TlpSolidSuspension
        ' 
        TlpSolidSuspension.AutoScroll = True
        TlpSolidSuspension.ColumnCount = 2
        TlpSolidSuspension.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 59F))
        TlpSolidSuspension.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 41F))
        TlpSolidSuspension.Controls.Add(LB063mixturedensity, 0, 0)
        TlpSolidSuspension.Controls.Add(LB261mixturedensity, 1, 0)
        TlpSolidSuspension.Controls.Add(LB064solidsweight, 0, 1)
        TlpSolidSuspension.Controls.Add(LB262solidsweight, 1, 1)
        TlpSolidSuspension.Controls.Add(LbSlurryViscosityMethod, 0, 2)
        TlpSolidSuspension.Controls.Add(CbSlurryViscosityMethod, 1, 2)
        TlpSolidSuspension.Controls.Add(LbSlurryViscosity, 0, 3)
        TlpSolidSuspension.Controls.Add(TbSlurryViscosity, 1, 3)
        TlpSolidSuspension.Controls.Add(LbSolidsDissolution, 0, 4)
        TlpSolidSuspension.Controls.Add(CbSolidsDissolution, 1, 4)
        TlpSolidSuspension.Controls.Add(LbSolubility, 0, 5)
        TlpSolidSuspension.Controls.Add(CbSolubilityValue, 1, 5)
        TlpSolidSuspension.Controls.Add(LbSolidsDiffusionC, 0, 6)
        TlpSolidSuspension.Controls.Add(CbSolidsDiffCvalue, 1, 6)
        TlpSolidSuspension.Controls.Add(Label374solidsafety, 0, 7)
        TlpSolidSuspension.Controls.Add(CB80solidsafety, 1, 7)
        TlpSolidSuspension.Controls.Add(CkCustomNjsAdjustment, 0, 8)
        TlpSolidSuspension.Controls.Add(TbCustomNjsAdjustmentValue, 1, 8)
        TlpSolidSuspension.Location = New Point(13, 405)
        TlpSolidSuspension.Name = "TlpSolidSuspension"
        TlpSolidSuspension.RowCount = 9
        TlpSolidSuspension.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidSuspension.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidSuspension.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidSuspension.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidSuspension.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidSuspension.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidSuspension.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidSuspension.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidSuspension.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidSuspension.Size = New Size(610, 251)
        TlpSolidSuspension.TabIndex = 89
        TlpSolidSuspension.Visible = False
        ' 
        ' LB063mixturedensity
        ' 
        LB063mixturedensity.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB063mixturedensity.AutoSize = True
        LB063mixturedensity.Location = New Point(189, 3)
        LB063mixturedensity.Margin = New Padding(3, 3, 3, 0)
        LB063mixturedensity.Name = "LB063mixturedensity"
        LB063mixturedensity.Size = New Size(167, 20)
        LB063mixturedensity.TabIndex = 14
        LB063mixturedensity.Text = "Mixture Density (kg/m³)"
        LB063mixturedensity.TextAlign = ContentAlignment.TopRight
        ' 
        ' LB261mixturedensity
        ' 
        LB261mixturedensity.BorderStyle = BorderStyle.FixedSingle
        LB261mixturedensity.Location = New Point(362, 4)
        LB261mixturedensity.Margin = New Padding(3, 4, 3, 0)
        LB261mixturedensity.Name = "LB261mixturedensity"
        LB261mixturedensity.Size = New Size(198, 26)
        LB261mixturedensity.TabIndex = 17
        LB261mixturedensity.Text = "LB261mixturedensity"
        LB261mixturedensity.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' LB064solidsweight
        ' 
        LB064solidsweight.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB064solidsweight.AutoSize = True
        LB064solidsweight.Location = New Point(226, 36)
        LB064solidsweight.Margin = New Padding(3, 3, 3, 0)
        LB064solidsweight.Name = "LB064solidsweight"
        LB064solidsweight.Size = New Size(130, 20)
        LB064solidsweight.TabIndex = 23
        LB064solidsweight.Text = "Solids Weight (kg)"
        LB064solidsweight.TextAlign = ContentAlignment.TopRight
        ' 
        ' LB262solidsweight
        ' 
        LB262solidsweight.BorderStyle = BorderStyle.FixedSingle
        LB262solidsweight.Location = New Point(362, 37)
        LB262solidsweight.Margin = New Padding(3, 4, 3, 0)
        LB262solidsweight.Name = "LB262solidsweight"
        LB262solidsweight.Size = New Size(198, 26)
        LB262solidsweight.TabIndex = 25
        LB262solidsweight.Text = "LB262solidsweight"
        LB262solidsweight.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' LbSlurryViscosityMethod
        ' 
        LbSlurryViscosityMethod.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbSlurryViscosityMethod.AutoSize = True
        LbSlurryViscosityMethod.Location = New Point(108, 69)
        LbSlurryViscosityMethod.Margin = New Padding(3, 3, 3, 0)
        LbSlurryViscosityMethod.Name = "LbSlurryViscosityMethod"
        LbSlurryViscosityMethod.Size = New Size(248, 20)
        LbSlurryViscosityMethod.TabIndex = 100
        LbSlurryViscosityMethod.Text = "Liquid-Solid Slurry Viscosity Method"
        LbSlurryViscosityMethod.TextAlign = ContentAlignment.TopRight
        ' 
        ' CbSlurryViscosityMethod
        ' 
        CbSlurryViscosityMethod.AutoCompleteCustomSource.AddRange(New String() {"Same as liquid viscosity", "Specify", "Calculate"})
        CbSlurryViscosityMethod.FormattingEnabled = True
        CbSlurryViscosityMethod.Items.AddRange(New Object() {"Specify", "Calculate", "Same as liquid viscosity", ""})
        CbSlurryViscosityMethod.Location = New Point(362, 69)
        CbSlurryViscosityMethod.Name = "CbSlurryViscosityMethod"
        CbSlurryViscosityMethod.Size = New Size(198, 28)
        CbSlurryViscosityMethod.TabIndex = 90
        ' 
        ' LbSlurryViscosity
        ' 
        LbSlurryViscosity.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbSlurryViscosity.AutoSize = True
        LbSlurryViscosity.Location = New Point(113, 102)
        LbSlurryViscosity.Margin = New Padding(3, 3, 3, 0)
        LbSlurryViscosity.Name = "LbSlurryViscosity"
        LbSlurryViscosity.Size = New Size(243, 20)
        LbSlurryViscosity.TabIndex = 101
        LbSlurryViscosity.Text = "Liquid-Solid Slurry Viscosity (mPa.s)"
        LbSlurryViscosity.TextAlign = ContentAlignment.TopRight
        ' 
        ' TbSlurryViscosity
        ' 
        TbSlurryViscosity.Location = New Point(362, 102)
        TbSlurryViscosity.Name = "TbSlurryViscosity"
        TbSlurryViscosity.Size = New Size(198, 27)
        TbSlurryViscosity.TabIndex = 91
        ' 
        ' LbSolidsDissolution
        ' 
        LbSolidsDissolution.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbSolidsDissolution.AutoEllipsis = True
        LbSolidsDissolution.AutoSize = True
        LbSolidsDissolution.Location = New Point(229, 135)
        LbSolidsDissolution.Margin = New Padding(3, 3, 3, 0)
        LbSolidsDissolution.Name = "LbSolidsDissolution"
        LbSolidsDissolution.Size = New Size(127, 20)
        LbSolidsDissolution.TabIndex = 99
        LbSolidsDissolution.Text = "Solids Dissolution"
        LbSolidsDissolution.TextAlign = ContentAlignment.TopRight
        ' 
        ' CbSolidsDissolution
        ' 
        CbSolidsDissolution.DropDownStyle = ComboBoxStyle.DropDownList
        CbSolidsDissolution.FormattingEnabled = True
        CbSolidsDissolution.Items.AddRange(New Object() {"Not Soluble", "Solids Dissolve"})
        CbSolidsDissolution.Location = New Point(362, 135)
        CbSolidsDissolution.MaxDropDownItems = 16
        CbSolidsDissolution.Name = "CbSolidsDissolution"
        CbSolidsDissolution.Size = New Size(198, 28)
        CbSolidsDissolution.TabIndex = 92
        ' 
        ' LbSolubility
        ' 
        LbSolubility.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbSolubility.AutoEllipsis = True
        LbSolubility.AutoSize = True
        LbSolubility.Location = New Point(60, 168)
        LbSolubility.Margin = New Padding(3, 3, 3, 0)
        LbSolubility.Name = "LbSolubility"
        LbSolubility.Size = New Size(296, 20)
        LbSolubility.TabIndex = 98
        LbSolubility.Text = "Solubility (Solids Weight / Solution Weight)"
        LbSolubility.TextAlign = ContentAlignment.TopRight
        ' 
        ' CbSolubilityValue
        ' 
        CbSolubilityValue.CausesValidation = False
        CbSolubilityValue.FormattingEnabled = True
        CbSolubilityValue.Items.AddRange(New Object() {"0.26 (Salt-Water)", "0.67 (Sugar-Water)"})
        CbSolubilityValue.Location = New Point(362, 168)
        CbSolubilityValue.Name = "CbSolubilityValue"
        CbSolubilityValue.Size = New Size(198, 28)
        CbSolubilityValue.TabIndex = 93
        ' 
        ' LbSolidsDiffusionC
        ' 
        LbSolidsDiffusionC.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbSolidsDiffusionC.AutoSize = True
        LbSolidsDiffusionC.Location = New Point(166, 201)
        LbSolidsDiffusionC.Margin = New Padding(3, 3, 3, 0)
        LbSolidsDiffusionC.Name = "LbSolidsDiffusionC"
        LbSolidsDiffusionC.Size = New Size(190, 20)
        LbSolidsDiffusionC.TabIndex = 97
        LbSolidsDiffusionC.Text = "Diffusion Coefficient (m²/s)"
        LbSolidsDiffusionC.TextAlign = ContentAlignment.TopRight
        ' 
        ' CbSolidsDiffCvalue
        ' 
        CbSolidsDiffCvalue.CausesValidation = False
        CbSolidsDiffCvalue.FormattingEnabled = True
        CbSolidsDiffCvalue.Items.AddRange(New Object() {"1.49E-09 (Salt-Water)", "6.70E-10 (Sugar-Water)"})
        CbSolidsDiffCvalue.Location = New Point(362, 201)
        CbSolidsDiffCvalue.Name = "CbSolidsDiffCvalue"
        CbSolidsDiffCvalue.Size = New Size(198, 28)
        CbSolidsDiffCvalue.TabIndex = 94
        ' 
        ' Label374solidsafety
        ' 
        Label374solidsafety.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label374solidsafety.AutoSize = True
        Label374solidsafety.Location = New Point(306, 234)
        Label374solidsafety.Margin = New Padding(3, 3, 3, 0)
        Label374solidsafety.Name = "Label374solidsafety"
        Label374solidsafety.Size = New Size(50, 20)
        Label374solidsafety.TabIndex = 27
        Label374solidsafety.Text = "Safety"
        Label374solidsafety.TextAlign = ContentAlignment.TopRight
        ' 
        ' CB80solidsafety
        ' 
        CB80solidsafety.CausesValidation = False
        CB80solidsafety.FormattingEnabled = True
        CB80solidsafety.Location = New Point(362, 234)
        CB80solidsafety.MaxDropDownItems = 16
        CB80solidsafety.Name = "CB80solidsafety"
        CB80solidsafety.Size = New Size(198, 28)
        CB80solidsafety.TabIndex = 95
        CB80solidsafety.Text = "No Safety Concerns"
        ' 
        ' CkCustomNjsAdjustment
        ' 
        CkCustomNjsAdjustment.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        CkCustomNjsAdjustment.AutoSize = True
        CkCustomNjsAdjustment.Location = New Point(176, 267)
        CkCustomNjsAdjustment.Name = "CkCustomNjsAdjustment"
        CkCustomNjsAdjustment.Size = New Size(180, 24)
        CkCustomNjsAdjustment.TabIndex = 96
        CkCustomNjsAdjustment.Text = "Custom Nⱼₛ Adjustment"
        CkCustomNjsAdjustment.UseVisualStyleBackColor = True
        ' 
        ' TbCustomNjsAdjustmentValue
        ' 
        TbCustomNjsAdjustmentValue.Location = New Point(362, 267)
        TbCustomNjsAdjustmentValue.Name = "TbCustomNjsAdjustmentValue"
        TbCustomNjsAdjustmentValue.Size = New Size(198, 27)
        TbCustomNjsAdjustmentValue.TabIndex = 97
        TbCustomNjsAdjustmentValue.Visible = False
        ' 
        ' TabFluids
        ' 
        TabFluids.Controls.Add(CKsecondaryLiquid)
        TabFluids.Controls.Add(TableSecondaryLiquid)
        TabFluids.Controls.Add(TlpPrimaryLiquid)
        TabFluids.Location = New Point(4, 29)
        TabFluids.Name = "TabFluids"
        TabFluids.Size = New Size(885, 637)
        TabFluids.TabIndex = 5
        TabFluids.Text = "Liquids"
        TabFluids.UseVisualStyleBackColor = True
        ' 
        ' CKsecondaryLiquid
        ' 
        CKsecondaryLiquid.AutoSize = True
        CKsecondaryLiquid.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        CKsecondaryLiquid.Location = New Point(135, 313)
        CKsecondaryLiquid.Name = "CKsecondaryLiquid"
        CKsecondaryLiquid.Size = New Size(148, 24)
        CKsecondaryLiquid.TabIndex = 17
        CKsecondaryLiquid.Text = "Secondary Liquid"
        CKsecondaryLiquid.TextAlign = ContentAlignment.MiddleRight
        CKsecondaryLiquid.UseVisualStyleBackColor = True
        ' 
        ' TableSecondaryLiquid
        ' 
        TableSecondaryLiquid.ColumnCount = 2
        TableSecondaryLiquid.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 48.61111F))
        TableSecondaryLiquid.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 51.38889F))
        TableSecondaryLiquid.Controls.Add(LB054densityliq2, 0, 1)
        TableSecondaryLiquid.Controls.Add(CB015secondaryliquid, 1, 0)
        TableSecondaryLiquid.Controls.Add(TB025density2, 1, 1)
        TableSecondaryLiquid.Controls.Add(LB055viscliq2, 0, 2)
        TableSecondaryLiquid.Controls.Add(TB023viscosity2, 1, 2)
        TableSecondaryLiquid.Controls.Add(Label112safetyliquid2, 0, 3)
        TableSecondaryLiquid.Controls.Add(CB017safetyliquid2, 1, 3)
        TableSecondaryLiquid.Controls.Add(Label2LiquidInteraction, 0, 4)
        TableSecondaryLiquid.Controls.Add(CB369liquidInteraction, 1, 4)
        TableSecondaryLiquid.Controls.Add(LblInterfacialTension, 0, 5)
        TableSecondaryLiquid.Controls.Add(LbDropletVolumePercentage, 0, 6)
        TableSecondaryLiquid.Controls.Add(TbDropletVolumePercentageValue, 1, 6)
        TableSecondaryLiquid.Controls.Add(LbDispersionTimeValue, 1, 8)
        TableSecondaryLiquid.Controls.Add(LbDispersionTime, 0, 8)
        TableSecondaryLiquid.Controls.Add(LbDropletDiaValue, 1, 7)
        TableSecondaryLiquid.Controls.Add(LbDropletDia, 0, 7)
        TableSecondaryLiquid.Controls.Add(TbCustomDropSizeAdjustmentValue, 1, 9)
        TableSecondaryLiquid.Controls.Add(CkCustomDropSizeAdjustment, 0, 9)
        TableSecondaryLiquid.Controls.Add(CbInterfacialTension, 1, 5)
        TableSecondaryLiquid.Location = New Point(19, 308)
        TableSecondaryLiquid.Name = "TableSecondaryLiquid"
        TableSecondaryLiquid.RowCount = 10
        TableSecondaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TableSecondaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TableSecondaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TableSecondaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TableSecondaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TableSecondaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TableSecondaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TableSecondaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TableSecondaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TableSecondaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TableSecondaryLiquid.Size = New Size(576, 343)
        TableSecondaryLiquid.TabIndex = 18
        ' 
        ' LB054densityliq2
        ' 
        LB054densityliq2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB054densityliq2.AutoSize = True
        LB054densityliq2.FlatAppearance.BorderSize = 0
        LB054densityliq2.FlatStyle = FlatStyle.Flat
        LB054densityliq2.Location = New Point(135, 34)
        LB054densityliq2.Margin = New Padding(3, 1, 0, 0)
        LB054densityliq2.Name = "LB054densityliq2"
        LB054densityliq2.Size = New Size(145, 30)
        LB054densityliq2.TabIndex = 20
        LB054densityliq2.Text = "Density (kg/m³)"
        LB054densityliq2.TextAlign = ContentAlignment.TopRight
        LB054densityliq2.UseVisualStyleBackColor = True
        ' 
        ' CB015secondaryliquid
        ' 
        CB015secondaryliquid.CausesValidation = False
        CB015secondaryliquid.FormattingEnabled = True
        CB015secondaryliquid.Items.AddRange(New Object() {"(None)", "Acetone", "Chlorine", "Ethanol", "Fermentation Broth", "Oil", "Paint", "Paper Pulp (1% or less)", "Paper Pulp (2%)", "Paper Pulp (3%)", "Paper Pulp (4%)", "Paper Pulp (5% or more)", "Paste", "Water ", "Water (Chlorinated)", "Water (Sea)", "Xantham Gum"})
        CB015secondaryliquid.Location = New Point(283, 3)
        CB015secondaryliquid.MaxDropDownItems = 25
        CB015secondaryliquid.Name = "CB015secondaryliquid"
        CB015secondaryliquid.Size = New Size(255, 28)
        CB015secondaryliquid.TabIndex = 19
        CB015secondaryliquid.Text = "(None)"
        ' 
        ' TB025density2
        ' 
        TB025density2.Location = New Point(283, 36)
        TB025density2.MaximumSize = New Size(169, 28)
        TB025density2.Name = "TB025density2"
        TB025density2.Size = New Size(169, 27)
        TB025density2.TabIndex = 21
        ' 
        ' LB055viscliq2
        ' 
        LB055viscliq2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB055viscliq2.AutoSize = True
        LB055viscliq2.Location = New Point(160, 69)
        LB055viscliq2.Margin = New Padding(3, 3, 3, 0)
        LB055viscliq2.Name = "LB055viscliq2"
        LB055viscliq2.Size = New Size(117, 20)
        LB055viscliq2.TabIndex = 22
        LB055viscliq2.Text = "Viscosity (mPa.s)"
        LB055viscliq2.TextAlign = ContentAlignment.TopRight
        ' 
        ' TB023viscosity2
        ' 
        TB023viscosity2.Location = New Point(283, 69)
        TB023viscosity2.MaximumSize = New Size(169, 28)
        TB023viscosity2.Name = "TB023viscosity2"
        TB023viscosity2.Size = New Size(169, 27)
        TB023viscosity2.TabIndex = 23
        ' 
        ' Label112safetyliquid2
        ' 
        Label112safetyliquid2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label112safetyliquid2.AutoSize = True
        Label112safetyliquid2.Location = New Point(227, 102)
        Label112safetyliquid2.Margin = New Padding(3, 3, 3, 0)
        Label112safetyliquid2.Name = "Label112safetyliquid2"
        Label112safetyliquid2.Size = New Size(50, 20)
        Label112safetyliquid2.TabIndex = 24
        Label112safetyliquid2.Text = "Safety"
        Label112safetyliquid2.TextAlign = ContentAlignment.TopRight
        ' 
        ' CB017safetyliquid2
        ' 
        CB017safetyliquid2.CausesValidation = False
        CB017safetyliquid2.FormattingEnabled = True
        CB017safetyliquid2.Location = New Point(283, 102)
        CB017safetyliquid2.MaxDropDownItems = 16
        CB017safetyliquid2.Name = "CB017safetyliquid2"
        CB017safetyliquid2.Size = New Size(255, 28)
        CB017safetyliquid2.TabIndex = 25
        CB017safetyliquid2.Text = "No Safety Concerns"
        ' 
        ' Label2LiquidInteraction
        ' 
        Label2LiquidInteraction.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label2LiquidInteraction.AutoSize = True
        Label2LiquidInteraction.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label2LiquidInteraction.Location = New Point(144, 135)
        Label2LiquidInteraction.Margin = New Padding(3, 3, 3, 0)
        Label2LiquidInteraction.Name = "Label2LiquidInteraction"
        Label2LiquidInteraction.Size = New Size(133, 20)
        Label2LiquidInteraction.TabIndex = 26
        Label2LiquidInteraction.Text = "Liquid Interaction"
        Label2LiquidInteraction.TextAlign = ContentAlignment.TopRight
        ' 
        ' CB369liquidInteraction
        ' 
        CB369liquidInteraction.DropDownStyle = ComboBoxStyle.DropDownList
        CB369liquidInteraction.FormattingEnabled = True
        CB369liquidInteraction.Items.AddRange(New Object() {"", "Miscible", "Immiscible / Dispersion"})
        CB369liquidInteraction.Location = New Point(283, 135)
        CB369liquidInteraction.Name = "CB369liquidInteraction"
        CB369liquidInteraction.Size = New Size(255, 28)
        CB369liquidInteraction.TabIndex = 27
        ' 
        ' LblInterfacialTension
        ' 
        LblInterfacialTension.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LblInterfacialTension.AutoSize = True
        LblInterfacialTension.Location = New Point(104, 168)
        LblInterfacialTension.Margin = New Padding(3, 3, 3, 0)
        LblInterfacialTension.Name = "LblInterfacialTension"
        LblInterfacialTension.Size = New Size(173, 20)
        LblInterfacialTension.TabIndex = 28
        LblInterfacialTension.Text = "Interfacial Tension (N/m)"
        LblInterfacialTension.TextAlign = ContentAlignment.TopRight
        ' 
        ' LbDropletVolumePercentage
        ' 
        LbDropletVolumePercentage.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbDropletVolumePercentage.AutoSize = True
        LbDropletVolumePercentage.Location = New Point(67, 201)
        LbDropletVolumePercentage.Margin = New Padding(3, 3, 3, 0)
        LbDropletVolumePercentage.Name = "LbDropletVolumePercentage"
        LbDropletVolumePercentage.Size = New Size(210, 20)
        LbDropletVolumePercentage.TabIndex = 30
        LbDropletVolumePercentage.Text = "Volume Percentage 2nd Liquid"
        LbDropletVolumePercentage.TextAlign = ContentAlignment.TopRight
        ' 
        ' TbDropletVolumePercentageValue
        ' 
        TbDropletVolumePercentageValue.Location = New Point(283, 201)
        TbDropletVolumePercentageValue.MaximumSize = New Size(169, 28)
        TbDropletVolumePercentageValue.Name = "TbDropletVolumePercentageValue"
        TbDropletVolumePercentageValue.Size = New Size(169, 27)
        TbDropletVolumePercentageValue.TabIndex = 31
        ' 
        ' LbDispersionTimeValue
        ' 
        LbDispersionTimeValue.BorderStyle = BorderStyle.FixedSingle
        LbDispersionTimeValue.Location = New Point(283, 266)
        LbDispersionTimeValue.Margin = New Padding(3, 3, 3, 0)
        LbDispersionTimeValue.Name = "LbDispersionTimeValue"
        LbDispersionTimeValue.Size = New Size(169, 26)
        LbDispersionTimeValue.TabIndex = 35
        LbDispersionTimeValue.Text = "LbDispersionTimeValue"
        ' 
        ' LbDispersionTime
        ' 
        LbDispersionTime.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbDispersionTime.AutoSize = True
        LbDispersionTime.Location = New Point(114, 266)
        LbDispersionTime.Margin = New Padding(3, 3, 3, 0)
        LbDispersionTime.Name = "LbDispersionTime"
        LbDispersionTime.Size = New Size(163, 20)
        LbDispersionTime.TabIndex = 34
        LbDispersionTime.Text = "Dispersion Time (h:m:s)"
        LbDispersionTime.TextAlign = ContentAlignment.TopRight
        ' 
        ' LbDropletDiaValue
        ' 
        LbDropletDiaValue.BorderStyle = BorderStyle.FixedSingle
        LbDropletDiaValue.Location = New Point(283, 234)
        LbDropletDiaValue.Margin = New Padding(3, 3, 3, 0)
        LbDropletDiaValue.Name = "LbDropletDiaValue"
        LbDropletDiaValue.Size = New Size(169, 26)
        LbDropletDiaValue.TabIndex = 33
        LbDropletDiaValue.Text = "LbDropletDiaValue"
        ' 
        ' LbDropletDia
        ' 
        LbDropletDia.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbDropletDia.AutoSize = True
        LbDropletDia.Location = New Point(110, 234)
        LbDropletDia.Margin = New Padding(3, 3, 3, 0)
        LbDropletDia.Name = "LbDropletDia"
        LbDropletDia.Size = New Size(167, 20)
        LbDropletDia.TabIndex = 32
        LbDropletDia.Text = "Droplet Diameter (inch)"
        LbDropletDia.TextAlign = ContentAlignment.TopRight
        ' 
        ' TbCustomDropSizeAdjustmentValue
        ' 
        TbCustomDropSizeAdjustmentValue.Location = New Point(283, 298)
        TbCustomDropSizeAdjustmentValue.Name = "TbCustomDropSizeAdjustmentValue"
        TbCustomDropSizeAdjustmentValue.Size = New Size(169, 27)
        TbCustomDropSizeAdjustmentValue.TabIndex = 37
        TbCustomDropSizeAdjustmentValue.Visible = False
        ' 
        ' CkCustomDropSizeAdjustment
        ' 
        CkCustomDropSizeAdjustment.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        CkCustomDropSizeAdjustment.AutoSize = True
        CkCustomDropSizeAdjustment.Location = New Point(53, 298)
        CkCustomDropSizeAdjustment.Name = "CkCustomDropSizeAdjustment"
        CkCustomDropSizeAdjustment.Size = New Size(224, 24)
        CkCustomDropSizeAdjustment.TabIndex = 36
        CkCustomDropSizeAdjustment.Text = "Custom Diameter Adjustment"
        CkCustomDropSizeAdjustment.TextAlign = ContentAlignment.TopRight
        CkCustomDropSizeAdjustment.UseVisualStyleBackColor = True
        ' 
        ' CbInterfacialTension
        ' 
        CbInterfacialTension.CausesValidation = False
        CbInterfacialTension.FormattingEnabled = True
        CbInterfacialTension.Items.AddRange(New Object() {"0.072 (Water)", "0.027 (Acetic Acid)", "0.024 (Acetone)", "0.028 (Benzene)", "0.032 (Carbon Disulfide)", "0.027 (Carbon Tetrachloride)", "0.034 (Chlorobenzene)", "0.027 (Chloroform)", "0.024 (Decane)", "0.022 (Ethanol)", "0.048 (Ethylene Glycol)", "0.064 (Glycerol)", "0.022 (Methanol)", "0.021 (Octane)", "0.023 (Propanol)", "0.028 (Toluene)"})
        CbInterfacialTension.Location = New Point(283, 168)
        CbInterfacialTension.MaxDropDownItems = 20
        CbInterfacialTension.Name = "CbInterfacialTension"
        CbInterfacialTension.Size = New Size(255, 28)
        CbInterfacialTension.TabIndex = 29
        ' 
        ' TlpPrimaryLiquid
        ' 
        TlpPrimaryLiquid.ColumnCount = 2
        TlpPrimaryLiquid.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 48.61111F))
        TlpPrimaryLiquid.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 51.38889F))
        TlpPrimaryLiquid.Controls.Add(LB051densityliq1, 0, 1)
        TlpPrimaryLiquid.Controls.Add(Label47PrimaryLiquid, 0, 0)
        TlpPrimaryLiquid.Controls.Add(LB052viscliq1, 0, 3)
        TlpPrimaryLiquid.Controls.Add(TB022viscosity1, 1, 3)
        TlpPrimaryLiquid.Controls.Add(Label50flowindex, 0, 4)
        TlpPrimaryLiquid.Controls.Add(TB023flowindex1, 1, 4)
        TlpPrimaryLiquid.Controls.Add(LB053yieldstressliq1, 0, 5)
        TlpPrimaryLiquid.Controls.Add(TB024yieldstress1, 1, 5)
        TlpPrimaryLiquid.Controls.Add(CB012primaryliquid, 1, 0)
        TlpPrimaryLiquid.Controls.Add(TB021density1, 1, 1)
        TlpPrimaryLiquid.Controls.Add(Label381viscmodel, 0, 2)
        TlpPrimaryLiquid.Controls.Add(CB013viscmodel1, 1, 2)
        TlpPrimaryLiquid.Controls.Add(LblEffectiveVisc, 0, 6)
        TlpPrimaryLiquid.Controls.Add(CkCustomCavernAdjustment, 0, 8)
        TlpPrimaryLiquid.Controls.Add(Label110safetyliquid1, 0, 7)
        TlpPrimaryLiquid.Controls.Add(LblEffectiveViscValue, 1, 6)
        TlpPrimaryLiquid.Controls.Add(TbCustomCavernAdjustmentValue, 1, 8)
        TlpPrimaryLiquid.Controls.Add(CB014safetyliquid1, 1, 7)
        TlpPrimaryLiquid.Location = New Point(19, 10)
        TlpPrimaryLiquid.Name = "TlpPrimaryLiquid"
        TlpPrimaryLiquid.RowCount = 9
        TlpPrimaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpPrimaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpPrimaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpPrimaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpPrimaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpPrimaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpPrimaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpPrimaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpPrimaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpPrimaryLiquid.Size = New Size(576, 297)
        TlpPrimaryLiquid.TabIndex = 0
        ' 
        ' LB051densityliq1
        ' 
        LB051densityliq1.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB051densityliq1.AutoSize = True
        LB051densityliq1.FlatAppearance.BorderSize = 0
        LB051densityliq1.FlatStyle = FlatStyle.Flat
        LB051densityliq1.Location = New Point(135, 34)
        LB051densityliq1.Margin = New Padding(3, 1, 0, 0)
        LB051densityliq1.Name = "LB051densityliq1"
        LB051densityliq1.Size = New Size(145, 30)
        LB051densityliq1.TabIndex = 3
        LB051densityliq1.Text = "Density (kg/m³)"
        LB051densityliq1.TextAlign = ContentAlignment.TopRight
        LB051densityliq1.UseVisualStyleBackColor = True
        ' 
        ' Label47PrimaryLiquid
        ' 
        Label47PrimaryLiquid.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label47PrimaryLiquid.AutoSize = True
        Label47PrimaryLiquid.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label47PrimaryLiquid.Location = New Point(165, 3)
        Label47PrimaryLiquid.Margin = New Padding(3, 3, 3, 0)
        Label47PrimaryLiquid.Name = "Label47PrimaryLiquid"
        Label47PrimaryLiquid.Size = New Size(112, 20)
        Label47PrimaryLiquid.TabIndex = 1
        Label47PrimaryLiquid.Text = "Primary Liquid"
        Label47PrimaryLiquid.TextAlign = ContentAlignment.TopRight
        ' 
        ' LB052viscliq1
        ' 
        LB052viscliq1.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB052viscliq1.AutoSize = True
        LB052viscliq1.Location = New Point(140, 102)
        LB052viscliq1.Margin = New Padding(3, 3, 3, 0)
        LB052viscliq1.Name = "LB052viscliq1"
        LB052viscliq1.Size = New Size(137, 20)
        LB052viscliq1.TabIndex = 7
        LB052viscliq1.Text = "Consistency (mPa.s)"
        LB052viscliq1.TextAlign = ContentAlignment.TopRight
        ' 
        ' TB022viscosity1
        ' 
        TB022viscosity1.Location = New Point(283, 102)
        TB022viscosity1.MaximumSize = New Size(169, 28)
        TB022viscosity1.Name = "TB022viscosity1"
        TB022viscosity1.Size = New Size(169, 27)
        TB022viscosity1.TabIndex = 8
        TB022viscosity1.Text = "1.0"
        ' 
        ' Label50flowindex
        ' 
        Label50flowindex.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label50flowindex.AutoSize = True
        Label50flowindex.Location = New Point(185, 135)
        Label50flowindex.Margin = New Padding(3, 3, 3, 0)
        Label50flowindex.Name = "Label50flowindex"
        Label50flowindex.Size = New Size(92, 20)
        Label50flowindex.TabIndex = 9
        Label50flowindex.Text = "Flow Index n"
        Label50flowindex.TextAlign = ContentAlignment.TopRight
        ' 
        ' TB023flowindex1
        ' 
        TB023flowindex1.Location = New Point(283, 135)
        TB023flowindex1.MaximumSize = New Size(169, 28)
        TB023flowindex1.Name = "TB023flowindex1"
        TB023flowindex1.Size = New Size(169, 27)
        TB023flowindex1.TabIndex = 10
        TB023flowindex1.Text = "0"
        ' 
        ' LB053yieldstressliq1
        ' 
        LB053yieldstressliq1.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB053yieldstressliq1.AutoSize = True
        LB053yieldstressliq1.Location = New Point(164, 168)
        LB053yieldstressliq1.Margin = New Padding(3, 3, 3, 0)
        LB053yieldstressliq1.Name = "LB053yieldstressliq1"
        LB053yieldstressliq1.Size = New Size(113, 20)
        LB053yieldstressliq1.TabIndex = 11
        LB053yieldstressliq1.Text = "Yield Stress (Pa)"
        LB053yieldstressliq1.TextAlign = ContentAlignment.TopRight
        ' 
        ' TB024yieldstress1
        ' 
        TB024yieldstress1.Location = New Point(283, 168)
        TB024yieldstress1.MaximumSize = New Size(169, 28)
        TB024yieldstress1.Name = "TB024yieldstress1"
        TB024yieldstress1.Size = New Size(169, 27)
        TB024yieldstress1.TabIndex = 12
        TB024yieldstress1.Text = "0"
        ' 
        ' CB012primaryliquid
        ' 
        CB012primaryliquid.CausesValidation = False
        CB012primaryliquid.FormattingEnabled = True
        CB012primaryliquid.Items.AddRange(New Object() {"Acetone", "Chlorine", "Ethanol", "Fermentation Broth", "Oil", "Paint", "Paper Pulp (1% or less)", "Paper Pulp (2%)", "Paper Pulp (3%)", "Paper Pulp (4%)", "Paper Pulp (5% or more)", "Paste", "Water ", "Water (Chlorinated)", "Water (Sea)", "Xantham Gum"})
        CB012primaryliquid.Location = New Point(283, 3)
        CB012primaryliquid.MaxDropDownItems = 36
        CB012primaryliquid.Name = "CB012primaryliquid"
        CB012primaryliquid.Size = New Size(255, 28)
        CB012primaryliquid.TabIndex = 2
        CB012primaryliquid.Text = "(Enter Name)"
        ' 
        ' TB021density1
        ' 
        TB021density1.Location = New Point(283, 36)
        TB021density1.MaximumSize = New Size(169, 28)
        TB021density1.Name = "TB021density1"
        TB021density1.Size = New Size(169, 27)
        TB021density1.TabIndex = 4
        TB021density1.Text = "1000"
        ' 
        ' Label381viscmodel
        ' 
        Label381viscmodel.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label381viscmodel.AutoSize = True
        Label381viscmodel.Location = New Point(164, 69)
        Label381viscmodel.Margin = New Padding(3, 3, 3, 0)
        Label381viscmodel.Name = "Label381viscmodel"
        Label381viscmodel.Size = New Size(113, 20)
        Label381viscmodel.TabIndex = 5
        Label381viscmodel.Text = "Viscosity Model"
        Label381viscmodel.TextAlign = ContentAlignment.TopRight
        ' 
        ' CB013viscmodel1
        ' 
        CB013viscmodel1.DropDownStyle = ComboBoxStyle.DropDownList
        CB013viscmodel1.FormattingEnabled = True
        CB013viscmodel1.Items.AddRange(New Object() {"Newtonian", "Power Law", "Yield Stress"})
        CB013viscmodel1.Location = New Point(283, 69)
        CB013viscmodel1.Name = "CB013viscmodel1"
        CB013viscmodel1.Size = New Size(169, 28)
        CB013viscmodel1.TabIndex = 6
        ' 
        ' LblEffectiveVisc
        ' 
        LblEffectiveVisc.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LblEffectiveVisc.AutoSize = True
        LblEffectiveVisc.Location = New Point(99, 201)
        LblEffectiveVisc.Margin = New Padding(3, 3, 3, 0)
        LblEffectiveVisc.Name = "LblEffectiveVisc"
        LblEffectiveVisc.Size = New Size(178, 20)
        LblEffectiveVisc.TabIndex = 13
        LblEffectiveVisc.Text = "Effective Viscosity (mPa.s)"
        LblEffectiveVisc.TextAlign = ContentAlignment.TopRight
        ' 
        ' CkCustomCavernAdjustment
        ' 
        CkCustomCavernAdjustment.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        CkCustomCavernAdjustment.AutoSize = True
        CkCustomCavernAdjustment.Location = New Point(42, 266)
        CkCustomCavernAdjustment.Margin = New Padding(3, 3, 0, 0)
        CkCustomCavernAdjustment.Name = "CkCustomCavernAdjustment"
        CkCustomCavernAdjustment.Size = New Size(238, 24)
        CkCustomCavernAdjustment.TabIndex = 16
        CkCustomCavernAdjustment.Text = "Custom Cavern Size Adjustment"
        CkCustomCavernAdjustment.TextAlign = ContentAlignment.TopLeft
        CkCustomCavernAdjustment.UseVisualStyleBackColor = True
        ' 
        ' Label110safetyliquid1
        ' 
        Label110safetyliquid1.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label110safetyliquid1.AutoSize = True
        Label110safetyliquid1.Location = New Point(227, 233)
        Label110safetyliquid1.Margin = New Padding(3, 3, 3, 0)
        Label110safetyliquid1.Name = "Label110safetyliquid1"
        Label110safetyliquid1.Size = New Size(50, 20)
        Label110safetyliquid1.TabIndex = 15
        Label110safetyliquid1.Text = "Safety"
        Label110safetyliquid1.TextAlign = ContentAlignment.TopRight
        ' 
        ' LblEffectiveViscValue
        ' 
        LblEffectiveViscValue.BorderStyle = BorderStyle.FixedSingle
        LblEffectiveViscValue.Location = New Point(283, 201)
        LblEffectiveViscValue.Margin = New Padding(3, 3, 3, 0)
        LblEffectiveViscValue.Name = "LblEffectiveViscValue"
        LblEffectiveViscValue.Size = New Size(169, 26)
        LblEffectiveViscValue.TabIndex = 14
        ' 
        ' TbCustomCavernAdjustmentValue
        ' 
        TbCustomCavernAdjustmentValue.Location = New Point(283, 266)
        TbCustomCavernAdjustmentValue.Name = "TbCustomCavernAdjustmentValue"
        TbCustomCavernAdjustmentValue.Size = New Size(169, 27)
        TbCustomCavernAdjustmentValue.TabIndex = 16
        TbCustomCavernAdjustmentValue.Visible = False
        ' 
        ' CB014safetyliquid1
        ' 
        CB014safetyliquid1.CausesValidation = False
        CB014safetyliquid1.FormattingEnabled = True
        CB014safetyliquid1.Location = New Point(283, 233)
        CB014safetyliquid1.MaxDropDownItems = 16
        CB014safetyliquid1.Name = "CB014safetyliquid1"
        CB014safetyliquid1.Size = New Size(255, 28)
        CB014safetyliquid1.TabIndex = 15
        CB014safetyliquid1.Text = "No Safety Concerns"
        ' 
        ' TabApplication
        ' 
        TabApplication.Controls.Add(TlpAddInfo)
        TabApplication.Controls.Add(TlpDesignInfo)
        TabApplication.Controls.Add(TlpAddComponents)
        TabApplication.Controls.Add(TlpAddPhenomena)
        TabApplication.Controls.Add(LabelDesignNotes)
        TabApplication.Controls.Add(CkCustomAdjustmentsRequired)
        TabApplication.Location = New Point(4, 29)
        TabApplication.Name = "TabApplication"
        TabApplication.Size = New Size(885, 637)
        TabApplication.TabIndex = 2
        TabApplication.Text = "Design"
        TabApplication.UseVisualStyleBackColor = True
        ' 
        ' TlpAddInfo
        ' 
        TlpAddInfo.ColumnCount = 3
    End Sub


End Class
