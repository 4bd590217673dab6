Partial Public Class AppMainWF
    Inherits Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart26()
        TabThermal.TabIndex = 23
        TabThermal.Text = "Thermal"
        TabThermal.UseVisualStyleBackColor = True
        '
        'LblHTRmessage2
        '
        LblHTRmessage2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LblHTRmessage2.AutoSize = True
        LblHTRmessage2.Location = New Point(444, 0)
        LblHTRmessage2.Margin = New Padding(3, 3, 3, 0)
        LblHTRmessage2.Name = "LblHTRmessage2"
        LblHTRmessage2.Size = New Size(348, 20)
        LblHTRmessage2.TabIndex = 0
        LblHTRmessage2.Text = "Heat transfer is only available for cylindrical vessels"
        LblHTRmessage2.TextAlign = ContentAlignment.TopRight
        LblHTRmessage2.Visible = False
        '
        'CkHeatTransferThermalTab
        '
        CkHeatTransferThermalTab.AutoSize = True
        CkHeatTransferThermalTab.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        CkHeatTransferThermalTab.Location = New Point(0, 0)
        CkHeatTransferThermalTab.Name = "CkHeatTransferThermalTab"
        CkHeatTransferThermalTab.Size = New Size(123, 24)
        CkHeatTransferThermalTab.TabIndex = 1
        CkHeatTransferThermalTab.Text = "Heat Transfer"
        CkHeatTransferThermalTab.UseVisualStyleBackColor = True
        '
        'GrbThermalProcess
        '
        GrbThermalProcess.Controls.Add(TlpThermalProcess1)
        GrbThermalProcess.Controls.Add(TlpThermalProcess2)
        GrbThermalProcess.Controls.Add(LbThrmHeatGenTotalValue)
        GrbThermalProcess.Location = New Point(12, 16)
        GrbThermalProcess.Name = "GrbThermalProcess"
        GrbThermalProcess.Size = New Size(838, 88)
        GrbThermalProcess.TabIndex = 2
        GrbThermalProcess.TabStop = False
        GrbThermalProcess.Visible = False
        '
        'TlpThermalProcess1
        '
        TlpThermalProcess1.ColumnCount = 5
        TlpThermalProcess1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 21.648216F))
        TlpThermalProcess1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 15.867159F))
        TlpThermalProcess1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 16.851168F))
        TlpThermalProcess1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 28.905289F))
        TlpThermalProcess1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 16.605165F))
        TlpThermalProcess1.Controls.Add(LbThermalProcess, 0, 0)
        TlpThermalProcess1.Controls.Add(CkThrmExothermic, 1, 0)
        TlpThermalProcess1.Controls.Add(CkThrmEndothermic, 2, 0)
        TlpThermalProcess1.Controls.Add(LbThrmProcessTemp, 3, 0)
        TlpThermalProcess1.Controls.Add(TbThrmProcessTemp, 4, 0)
        TlpThermalProcess1.Location = New Point(16, 16)
        TlpThermalProcess1.Name = "TlpThermalProcess1"
        TlpThermalProcess1.RowCount = 1
        TlpThermalProcess1.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpThermalProcess1.Size = New Size(813, 32)
        TlpThermalProcess1.TabIndex = 3
        '
        'LbThermalProcess
        '
        LbThermalProcess.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbThermalProcess.AutoSize = True
        LbThermalProcess.Location = New Point(115, 3)
        LbThermalProcess.Margin = New Padding(3, 3, 3, 0)
        LbThermalProcess.Name = "LbThermalProcess"
        LbThermalProcess.Size = New Size(58, 20)
        LbThermalProcess.TabIndex = 4
        LbThermalProcess.Text = "Process"
        '
        'CkThrmExothermic
        '
        CkThrmExothermic.AutoSize = True
        CkThrmExothermic.Location = New Point(179, 3)
        CkThrmExothermic.Name = "CkThrmExothermic"
        CkThrmExothermic.Size = New Size(102, 24)
        CkThrmExothermic.TabIndex = 5
        CkThrmExothermic.Text = "Exothermic"
        CkThrmExothermic.UseVisualStyleBackColor = True
        '
        'CkThrmEndothermic
        '
        CkThrmEndothermic.AutoSize = True
        CkThrmEndothermic.Location = New Point(308, 3)
        CkThrmEndothermic.Name = "CkThrmEndothermic"
        CkThrmEndothermic.Size = New Size(112, 24)
        CkThrmEndothermic.TabIndex = 6
        CkThrmEndothermic.Text = "Endothermic"
        CkThrmEndothermic.UseVisualStyleBackColor = True
        '
        'LbThrmProcessTemp
        '
        LbThrmProcessTemp.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbThrmProcessTemp.AutoSize = True
        LbThrmProcessTemp.Location = New Point(481, 3)
        LbThrmProcessTemp.Margin = New Padding(3, 3, 3, 0)
        LbThrmProcessTemp.Name = "LbThrmProcessTemp"
        LbThrmProcessTemp.Size = New Size(193, 20)
        LbThrmProcessTemp.TabIndex = 7
        LbThrmProcessTemp.Text = "Operating Temperature (°C)"
        LbThrmProcessTemp.TextAlign = ContentAlignment.TopRight
        '
        'TbThrmProcessTemp
        '
        TbThrmProcessTemp.Location = New Point(680, 1)
        TbThrmProcessTemp.Margin = New Padding(3, 1, 3, 3)
        TbThrmProcessTemp.Name = "TbThrmProcessTemp"
        TbThrmProcessTemp.Size = New Size(107, 27)
        TbThrmProcessTemp.TabIndex = 8
        '
        'TlpThermalProcess2
        '
        TlpThermalProcess2.ColumnCount = 4
        TlpThermalProcess2.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 31.105398F))
        TlpThermalProcess2.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 16.580976F))
        TlpThermalProcess2.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 35.089973F))
        TlpThermalProcess2.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17.06444F))
        TlpThermalProcess2.Controls.Add(Lb2ndTemperature, 2, 0)
        TlpThermalProcess2.Controls.Add(LbThrmHeatGenSpecific, 0, 0)
        TlpThermalProcess2.Controls.Add(TbThrmHeatGenSpecific, 1, 0)
        TlpThermalProcess2.Controls.Add(Tb2ndTemperature, 3, 0)
        TlpThermalProcess2.Location = New Point(37, 50)
        TlpThermalProcess2.Name = "TlpThermalProcess2"
        TlpThermalProcess2.RowCount = 1
        TlpThermalProcess2.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpThermalProcess2.Size = New Size(793, 32)
        TlpThermalProcess2.TabIndex = 9
        '
        'Lb2ndTemperature
        '
        Lb2ndTemperature.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Lb2ndTemperature.AutoSize = True
        Lb2ndTemperature.Location = New Point(458, 3)
        Lb2ndTemperature.Margin = New Padding(3, 3, 3, 0)
        Lb2ndTemperature.Name = "Lb2ndTemperature"
        Lb2ndTemperature.Size = New Size(195, 20)
        Lb2ndTemperature.TabIndex = 13
        Lb2ndTemperature.Text = "Secondary Temperature (°C)"
        Lb2ndTemperature.TextAlign = ContentAlignment.TopRight
        '
        'LbThrmHeatGenSpecific
        '
        LbThrmHeatGenSpecific.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbThrmHeatGenSpecific.AutoSize = True
        LbThrmHeatGenSpecific.Location = New Point(49, 3)
        LbThrmHeatGenSpecific.Margin = New Padding(3, 3, 3, 0)
        LbThrmHeatGenSpecific.Name = "LbThrmHeatGenSpecific"
        LbThrmHeatGenSpecific.Size = New Size(195, 20)
        LbThrmHeatGenSpecific.TabIndex = 10
        LbThrmHeatGenSpecific.Text = "Heat generation (BTU/lb-hr)"
        '
        'TbThrmHeatGenSpecific
        '
        TbThrmHeatGenSpecific.Location = New Point(250, 1)
        TbThrmHeatGenSpecific.Margin = New Padding(3, 1, 3, 3)
        TbThrmHeatGenSpecific.Name = "TbThrmHeatGenSpecific"
        TbThrmHeatGenSpecific.Size = New Size(107, 27)
        TbThrmHeatGenSpecific.TabIndex = 11
        '
        'Tb2ndTemperature
        '
        Tb2ndTemperature.Location = New Point(659, 1)
        Tb2ndTemperature.Margin = New Padding(3, 1, 3, 3)
        Tb2ndTemperature.Name = "Tb2ndTemperature"
        Tb2ndTemperature.Size = New Size(107, 27)
        Tb2ndTemperature.TabIndex = 12
        '
        'LbThrmHeatGenTotalValue
        '
        LbThrmHeatGenTotalValue.BorderStyle = BorderStyle.FixedSingle
        LbThrmHeatGenTotalValue.Location = New Point(229, -18)
        LbThrmHeatGenTotalValue.Margin = New Padding(3, 3, 3, 0)
        LbThrmHeatGenTotalValue.Name = "LbThrmHeatGenTotalValue"
        LbThrmHeatGenTotalValue.Size = New Size(107, 29)
        LbThrmHeatGenTotalValue.TabIndex = 13
        '
        'GrbThermalPrimaryLiquid
        '
        GrbThermalPrimaryLiquid.Controls.Add(TlpThermalPrimaryLiquid)
        GrbThermalPrimaryLiquid.Location = New Point(12, 103)
        GrbThermalPrimaryLiquid.Name = "GrbThermalPrimaryLiquid"
        GrbThermalPrimaryLiquid.Size = New Size(838, 187)
        GrbThermalPrimaryLiquid.TabIndex = 14
        GrbThermalPrimaryLiquid.TabStop = False
        GrbThermalPrimaryLiquid.Visible = False
        '
        'TlpThermalPrimaryLiquid
        '
        TlpThermalPrimaryLiquid.ColumnCount = 5
        TlpThermalPrimaryLiquid.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 16F))
        TlpThermalPrimaryLiquid.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 27F))
        TlpThermalPrimaryLiquid.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 15F))
        TlpThermalPrimaryLiquid.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 27F))
        TlpThermalPrimaryLiquid.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 15F))
        TlpThermalPrimaryLiquid.Controls.Add(RbTempViscCustom, 3, 1)
        TlpThermalPrimaryLiquid.Controls.Add(RbTempViscStandard, 2, 1)
        TlpThermalPrimaryLiquid.Controls.Add(LbTempVisc, 1, 1)
        TlpThermalPrimaryLiquid.Controls.Add(LabelHTRPrimaryLiquid, 0, 0)
        TlpThermalPrimaryLiquid.Controls.Add(LB313heatcapacity, 1, 0)
        TlpThermalPrimaryLiquid.Controls.Add(LB314heatconductivity, 3, 0)
        TlpThermalPrimaryLiquid.Controls.Add(LbThermalFheatCapacity, 1, 4)
        TlpThermalPrimaryLiquid.Controls.Add(TbThermalFheatCapacity, 2, 4)
        TlpThermalPrimaryLiquid.Controls.Add(LbThermalFconductivity, 3, 4)
        TlpThermalPrimaryLiquid.Controls.Add(LbThermalFviscosity, 3, 3)
        TlpThermalPrimaryLiquid.Controls.Add(TbThermalFconductivity, 4, 4)
        TlpThermalPrimaryLiquid.Controls.Add(TbThermalFviscosity, 4, 3)
        TlpThermalPrimaryLiquid.Controls.Add(LbThermalFdensity, 1, 3)
        TlpThermalPrimaryLiquid.Controls.Add(TbThermalFdensity, 2, 3)
        TlpThermalPrimaryLiquid.Controls.Add(LbHTRThermalFluid, 0, 3)
        TlpThermalPrimaryLiquid.Controls.Add(LbViscExponent, 1, 2)
        TlpThermalPrimaryLiquid.Controls.Add(LbViscExponent2, 3, 2)
        TlpThermalPrimaryLiquid.Controls.Add(CBViscTempExpB, 2, 2)
        TlpThermalPrimaryLiquid.Controls.Add(CB024heatcapacity, 2, 0)
        TlpThermalPrimaryLiquid.Controls.Add(CB024heatconductivity, 4, 0)
        TlpThermalPrimaryLiquid.Location = New Point(6, 16)
        TlpThermalPrimaryLiquid.Name = "TlpThermalPrimaryLiquid"
        TlpThermalPrimaryLiquid.RowCount = 5
        TlpThermalPrimaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpThermalPrimaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpThermalPrimaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpThermalPrimaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpThermalPrimaryLiquid.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpThermalPrimaryLiquid.Size = New Size(826, 165)
        TlpThermalPrimaryLiquid.TabIndex = 15
        '
        'RbTempViscCustom
        '
        RbTempViscCustom.AutoSize = True
        RbTempViscCustom.Location = New Point(481, 36)
        RbTempViscCustom.Name = "RbTempViscCustom"
        RbTempViscCustom.Size = New Size(77, 24)
        RbTempViscCustom.TabIndex = 20
        RbTempViscCustom.Text = "Custom"
        RbTempViscCustom.UseVisualStyleBackColor = True
        '
        'RbTempViscStandard
        '
        RbTempViscStandard.AutoSize = True
        RbTempViscStandard.Checked = True
        RbTempViscStandard.Location = New Point(358, 36)
        RbTempViscStandard.Name = "RbTempViscStandard"
        RbTempViscStandard.Size = New Size(87, 24)
        RbTempViscStandard.TabIndex = 19
        RbTempViscStandard.TabStop = True
        RbTempViscStandard.Text = "Standard"
        RbTempViscStandard.UseVisualStyleBackColor = True
        '
        'LbTempVisc
        '
        LbTempVisc.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbTempVisc.AutoSize = True
        LbTempVisc.Location = New Point(154, 36)
        LbTempVisc.Margin = New Padding(0, 3, 3, 0)
        LbTempVisc.Name = "LbTempVisc"
        LbTempVisc.Size = New Size(198, 20)
        LbTempVisc.TabIndex = 19
        LbTempVisc.Text = "Viscosity Temperature-Effect"
        LbTempVisc.TextAlign = ContentAlignment.TopRight
        '
        'LabelHTRPrimaryLiquid
        '
        LabelHTRPrimaryLiquid.AutoSize = True
        LabelHTRPrimaryLiquid.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LabelHTRPrimaryLiquid.Location = New Point(3, 3)
        LabelHTRPrimaryLiquid.Margin = New Padding(3, 3, 3, 0)
        LabelHTRPrimaryLiquid.Name = "LabelHTRPrimaryLiquid"
        LabelHTRPrimaryLiquid.Size = New Size(112, 20)
        LabelHTRPrimaryLiquid.TabIndex = 16
        LabelHTRPrimaryLiquid.Text = "Primary Liquid"
        '
        'LB313heatcapacity
        '
        LB313heatcapacity.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB313heatcapacity.AutoSize = True
        LB313heatcapacity.Location = New Point(194, 3)
        LB313heatcapacity.Margin = New Padding(3, 3, 3, 0)
        LB313heatcapacity.Name = "LB313heatcapacity"
        LB313heatcapacity.Size = New Size(158, 20)
        LB313heatcapacity.TabIndex = 17
        LB313heatcapacity.Text = "Heat Capacity (J/kg°C)"
        LB313heatcapacity.TextAlign = ContentAlignment.TopRight
        '
        'LB314heatconductivity
        '
        LB314heatconductivity.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB314heatconductivity.AutoSize = True
        LB314heatconductivity.Location = New Point(531, 3)
        LB314heatconductivity.Margin = New Padding(3, 3, 3, 0)
        LB314heatconductivity.Name = "LB314heatconductivity"
        LB314heatconductivity.Size = New Size(167, 20)
        LB314heatconductivity.TabIndex = 18
        LB314heatconductivity.Text = "Conductivity k (J/m-s°C)"
        LB314heatconductivity.TextAlign = ContentAlignment.TopRight
        '
        'LbThermalFheatCapacity
        '
        LbThermalFheatCapacity.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbThermalFheatCapacity.AutoSize = True
        LbThermalFheatCapacity.Location = New Point(194, 133)
        LbThermalFheatCapacity.Margin = New Padding(3, 3, 3, 0)
        LbThermalFheatCapacity.Name = "LbThermalFheatCapacity"
        LbThermalFheatCapacity.Size = New Size(158, 20)
        LbThermalFheatCapacity.TabIndex = 30
        LbThermalFheatCapacity.Text = "Heat Capacity (J/kg°C)"
        LbThermalFheatCapacity.TextAlign = ContentAlignment.TopRight
        LbThermalFheatCapacity.Visible = False
        '
        'TbThermalFheatCapacity
        '
        TbThermalFheatCapacity.Location = New Point(358, 133)
        TbThermalFheatCapacity.Name = "TbThermalFheatCapacity"
        TbThermalFheatCapacity.Size = New Size(106, 27)
        TbThermalFheatCapacity.TabIndex = 31
        TbThermalFheatCapacity.Visible = False
        '
        'LbThermalFconductivity
        '
        LbThermalFconductivity.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbThermalFconductivity.AutoSize = True
        LbThermalFconductivity.Location = New Point(531, 133)
        LbThermalFconductivity.Margin = New Padding(3, 3, 3, 0)
        LbThermalFconductivity.Name = "LbThermalFconductivity"
        LbThermalFconductivity.Size = New Size(167, 20)
        LbThermalFconductivity.TabIndex = 32
        LbThermalFconductivity.Text = "Conductivity k (J/m-s°C)"
        LbThermalFconductivity.TextAlign = ContentAlignment.TopRight
        LbThermalFconductivity.Visible = False
        '
        'LbThermalFviscosity
        '
        LbThermalFviscosity.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbThermalFviscosity.AutoSize = True
        LbThermalFviscosity.Location = New Point(584, 102)
        LbThermalFviscosity.Margin = New Padding(3, 3, 3, 0)
        LbThermalFviscosity.Name = "LbThermalFviscosity"
        LbThermalFviscosity.Size = New Size(114, 20)
        LbThermalFviscosity.TabIndex = 28
        LbThermalFviscosity.Text = "Viscosity (mPas)"
        LbThermalFviscosity.TextAlign = ContentAlignment.TopRight
        LbThermalFviscosity.Visible = False
        '
        'TbThermalFconductivity
        '
        TbThermalFconductivity.Location = New Point(704, 133)
        TbThermalFconductivity.Name = "TbThermalFconductivity"
        TbThermalFconductivity.Size = New Size(106, 27)
        TbThermalFconductivity.TabIndex = 33
        TbThermalFconductivity.Visible = False
        '
        'TbThermalFviscosity
        '
        TbThermalFviscosity.Location = New Point(704, 102)
        TbThermalFviscosity.Name = "TbThermalFviscosity"
        TbThermalFviscosity.Size = New Size(106, 27)
        TbThermalFviscosity.TabIndex = 29
        TbThermalFviscosity.Visible = False
        '
        'LbThermalFdensity
        '
        LbThermalFdensity.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbThermalFdensity.AutoSize = True
        LbThermalFdensity.Location = New Point(237, 102)
        LbThermalFdensity.Margin = New Padding(3, 3, 3, 0)
        LbThermalFdensity.Name = "LbThermalFdensity"
        LbThermalFdensity.Size = New Size(115, 20)
        LbThermalFdensity.TabIndex = 26
        LbThermalFdensity.Text = "Density (kg/m3)"
        LbThermalFdensity.TextAlign = ContentAlignment.TopRight
        LbThermalFdensity.Visible = False
        '
        'TbThermalFdensity
        '
        TbThermalFdensity.Location = New Point(358, 102)
        TbThermalFdensity.Name = "TbThermalFdensity"
        TbThermalFdensity.Size = New Size(106, 27)
        TbThermalFdensity.TabIndex = 27
        TbThermalFdensity.Visible = False
        '
        'LbHTRThermalFluid
        '
        LbHTRThermalFluid.AutoSize = True
        LbHTRThermalFluid.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LbHTRThermalFluid.Location = New Point(3, 102)
        LbHTRThermalFluid.Margin = New Padding(3, 3, 3, 0)
        LbHTRThermalFluid.Name = "LbHTRThermalFluid"
        LbHTRThermalFluid.Size = New Size(114, 20)
        LbHTRThermalFluid.TabIndex = 25
        LbHTRThermalFluid.Text = "Thermal Liquid"
        LbHTRThermalFluid.Visible = False
        '
        'LbViscExponent
        '
        LbViscExponent.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbViscExponent.AutoSize = True
        LbViscExponent.Location = New Point(188, 69)
        LbViscExponent.Margin = New Padding(3, 3, 3, 0)
        LbViscExponent.Name = "LbViscExponent"
        LbViscExponent.Size = New Size(164, 20)
        LbViscExponent.TabIndex = 21
        LbViscExponent.Text = "Viscosity Exponent B(K)"
        LbViscExponent.TextAlign = ContentAlignment.TopRight
        '
        'LbViscExponent2
        '
        LbViscExponent2.AutoSize = True
        LbViscExponent2.Location = New Point(481, 69)
        LbViscExponent2.Margin = New Padding(3, 3, 3, 0)
        LbViscExponent2.Name = "LbViscExponent2"
        LbViscExponent2.Size = New Size(151, 20)
        LbViscExponent2.TabIndex = 24
        LbViscExponent2.Text = "(Viscosity ~ exp(B/T))"
        '
        'CBViscTempExpB
        '
        CBViscTempExpB.CausesValidation = False
        CBViscTempExpB.DropDownWidth = 200
        CBViscTempExpB.FormattingEnabled = True
        CBViscTempExpB.Items.AddRange(New Object() {"0 (No Effect)", "1000 (Standard)", "4000 (Strong Effect)", "7000 (Very Strong Effect)", "10000 (Strongest Effect)"})
        CBViscTempExpB.Location = New Point(358, 69)
        CBViscTempExpB.MaxDropDownItems = 15
        CBViscTempExpB.MaximumSize = New Size(119, 0)
        CBViscTempExpB.Name = "CBViscTempExpB"
        CBViscTempExpB.Size = New Size(117, 28)
        CBViscTempExpB.TabIndex = 22
        '
        'CB024heatcapacity
        '
        CB024heatcapacity.CausesValidation = False
        CB024heatcapacity.DropDownWidth = 140
        CB024heatcapacity.FormattingEnabled = True
        CB024heatcapacity.Items.AddRange(New Object() {"4182 (Water)", "2360 (Ethylene Glycol)", "2500 (Propylene Glycol)", "1900 (Mineral Oil)"})
        CB024heatcapacity.Location = New Point(358, 3)
        CB024heatcapacity.Name = "CB024heatcapacity"
        CB024heatcapacity.Size = New Size(117, 28)
        CB024heatcapacity.TabIndex = 17
        '
        'CB024heatconductivity
        '
        CB024heatconductivity.CausesValidation = False
        CB024heatconductivity.DropDownWidth = 140
        CB024heatconductivity.FormattingEnabled = True
        CB024heatconductivity.Items.AddRange(New Object() {"0.598 (Water)", "0.258 (Ethylene Glycol)", "0.147 (Propylene Glycol)", "0.136 (Mineral Oil)"})
        CB024heatconductivity.Location = New Point(704, 3)
        CB024heatconductivity.Name = "CB024heatconductivity"
        CB024heatconductivity.Size = New Size(119, 28)
        CB024heatconductivity.TabIndex = 18
        '
        'GrbThermalFlowRates
        '
        GrbThermalFlowRates.Controls.Add(TlpThermalFlowRates)
        GrbThermalFlowRates.Controls.Add(TlpHtrSpecs)
        GrbThermalFlowRates.Location = New Point(12, 289)
        GrbThermalFlowRates.Name = "GrbThermalFlowRates"
        GrbThermalFlowRates.Size = New Size(838, 346)
        GrbThermalFlowRates.TabIndex = 34
        GrbThermalFlowRates.TabStop = False
        GrbThermalFlowRates.Visible = False
        '
        'TlpThermalFlowRates
        '
        TlpThermalFlowRates.ColumnCount = 4
        TlpThermalFlowRates.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 42.0F))
        TlpThermalFlowRates.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 19.0F))
        TlpThermalFlowRates.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 20.0F))
        TlpThermalFlowRates.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 19.0F))
        TlpThermalFlowRates.Controls.Add(LbThrmFlowStreamCoils, 3, 6)
        TlpThermalFlowRates.Controls.Add(LbThrmFlowStreamBottom, 2, 6)
        TlpThermalFlowRates.Controls.Add(LbThrmFlowStreamWall, 1, 6)
        TlpThermalFlowRates.Controls.Add(LbThrmInletT, 0, 1)
        TlpThermalFlowRates.Controls.Add(CkThermalWalls, 1, 0)
        TlpThermalFlowRates.Controls.Add(CkThermalBottom, 2, 0)
        TlpThermalFlowRates.Controls.Add(CkThermalCoils, 3, 0)
        TlpThermalFlowRates.Controls.Add(LbThrmFlowStream, 0, 6)
        TlpThermalFlowRates.Controls.Add(LbThrmNrStreams, 0, 5)
        TlpThermalFlowRates.Controls.Add(LbThrmTotalFlow, 0, 4)
        TlpThermalFlowRates.Controls.Add(LbThrmAverageT, 0, 2)
        TlpThermalFlowRates.Controls.Add(LbThrmOutflowT, 0, 3)
        TlpThermalFlowRates.Controls.Add(TB253wallhtfluidtemp, 1, 2)
        TlpThermalFlowRates.Controls.Add(TB258bottomhtfluidtemp, 2, 2)
        TlpThermalFlowRates.Controls.Add(TB269coilhtfluidtemp, 3, 2)
        TlpThermalFlowRates.Controls.Add(TbThrmInletTWall, 1, 1)
        TlpThermalFlowRates.Controls.Add(TbThrmInletTBottom, 2, 1)
        TlpThermalFlowRates.Controls.Add(TbThrmInletTCoils, 3, 1)
        TlpThermalFlowRates.Controls.Add(LbThrmOutflowTWall, 1, 3)
        TlpThermalFlowRates.Controls.Add(LbThrmOutflowTBottom, 2, 3)
        TlpThermalFlowRates.Controls.Add(LbThrmOutflowTCoils, 3, 3)
        TlpThermalFlowRates.Controls.Add(TbThrmTotalFlowWall, 1, 4)
        TlpThermalFlowRates.Controls.Add(TbThrmTotalFlowBottom, 2, 4)
        TlpThermalFlowRates.Controls.Add(TbThrmTotalFlowCoils, 3, 4)
        TlpThermalFlowRates.Controls.Add(TbThrmNrStreamsWall, 1, 5)
        TlpThermalFlowRates.Controls.Add(TbThrmNrStreamsBottom, 2, 5)
        TlpThermalFlowRates.Controls.Add(TbThrmNrStreamsCoils, 3, 5)
        TlpThermalFlowRates.Controls.Add(TbFilmHtcCalibrationWalls, 1, 7)
        TlpThermalFlowRates.Controls.Add(TbFilmHtcCalibrationBottom, 2, 7)
        TlpThermalFlowRates.Controls.Add(TbFilmHtcCalibrationCoils, 3, 7)
        TlpThermalFlowRates.Controls.Add(TbThrmEffectivenessCoils, 3, 8)
        TlpThermalFlowRates.Controls.Add(TbThrmEffectivenessBottom, 2, 8)
        TlpThermalFlowRates.Controls.Add(TbThrmEffectivenessWalls, 1, 8)
        TlpThermalFlowRates.Controls.Add(CkCustomFilmHTCadjustment, 0, 7)
        TlpThermalFlowRates.Controls.Add(CkCustomHTrateAdjustment, 0, 8)
        TlpThermalFlowRates.Location = New Point(7, 46)
        TlpThermalFlowRates.Name = "TlpThermalFlowRates"
        TlpThermalFlowRates.RowCount = 9
        TlpThermalFlowRates.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpThermalFlowRates.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpThermalFlowRates.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpThermalFlowRates.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpThermalFlowRates.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpThermalFlowRates.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpThermalFlowRates.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpThermalFlowRates.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpThermalFlowRates.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpThermalFlowRates.Size = New Size(800, 295)
        TlpThermalFlowRates.TabIndex = 39
        '
        'LbThrmFlowStreamCoils
        '
        LbThrmFlowStreamCoils.BorderStyle = BorderStyle.FixedSingle
        LbThrmFlowStreamCoils.Location = New Point(651, 196)
        LbThrmFlowStreamCoils.Margin = New Padding(3, 4, 3, 0)
        LbThrmFlowStreamCoils.Name = "LbThrmFlowStreamCoils"
        LbThrmFlowStreamCoils.Size = New Size(107, 26)
        LbThrmFlowStreamCoils.TabIndex = 66
        '
        'LbThrmFlowStreamBottom
        '
        LbThrmFlowStreamBottom.BorderStyle = BorderStyle.FixedSingle
        LbThrmFlowStreamBottom.Location = New Point(491, 196)
        LbThrmFlowStreamBottom.Margin = New Padding(3, 4, 3, 0)
        LbThrmFlowStreamBottom.Name = "LbThrmFlowStreamBottom"
        LbThrmFlowStreamBottom.Size = New Size(107, 26)
        LbThrmFlowStreamBottom.TabIndex = 65
        '
        'LbThrmFlowStreamWall
        '
        LbThrmFlowStreamWall.BorderStyle = BorderStyle.FixedSingle
        LbThrmFlowStreamWall.Location = New Point(339, 196)
        LbThrmFlowStreamWall.Margin = New Padding(3, 4, 3, 0)
        LbThrmFlowStreamWall.Name = "LbThrmFlowStreamWall"
        LbThrmFlowStreamWall.Size = New Size(107, 26)
        LbThrmFlowStreamWall.TabIndex = 64
        '
        'LbThrmInletT
        '
        LbThrmInletT.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbThrmInletT.AutoSize = True
        LbThrmInletT.Location = New Point(178, 35)
        LbThrmInletT.Margin = New Padding(3, 3, 3, 0)
        LbThrmInletT.Name = "LbThrmInletT"
        LbThrmInletT.Size = New Size(155, 20)
        LbThrmInletT.TabIndex = 43
        LbThrmInletT.Text = "Inlet Temperature (°C)"
        LbThrmInletT.TextAlign = ContentAlignment.TopRight
        '
        'CkThermalWalls
        '
        CkThermalWalls.AutoSize = True
        CkThermalWalls.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        CkThermalWalls.Location = New Point(339, 3)
        CkThermalWalls.Name = "CkThermalWalls"
        CkThermalWalls.Size = New Size(106, 24)
        CkThermalWalls.TabIndex = 40
        CkThermalWalls.Text = "Wall Jacket"
        CkThermalWalls.UseVisualStyleBackColor = True
        '
        'CkThermalBottom
        '
        CkThermalBottom.AutoSize = True
        CkThermalBottom.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        CkThermalBottom.Location = New Point(491, 3)
        CkThermalBottom.Name = "CkThermalBottom"
        CkThermalBottom.Size = New Size(130, 24)
        CkThermalBottom.TabIndex = 41
        CkThermalBottom.Text = "Bottom Jacket"
        CkThermalBottom.UseVisualStyleBackColor = True
        '
        'CkThermalCoils
        '
        CkThermalCoils.AutoSize = True
        CkThermalCoils.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        CkThermalCoils.Location = New Point(651, 3)
        CkThermalCoils.Name = "CkThermalCoils"
        CkThermalCoils.Size = New Size(61, 24)
        CkThermalCoils.TabIndex = 42
        CkThermalCoils.Text = "Coils"
        CkThermalCoils.UseVisualStyleBackColor = True
        '
        'LbThrmFlowStream
        '
        LbThrmFlowStream.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbThrmFlowStream.AutoSize = True
        LbThrmFlowStream.Location = New Point(150, 195)
        LbThrmFlowStream.Margin = New Padding(3, 3, 3, 0)
        LbThrmFlowStream.Name = "LbThrmFlowStream"
        LbThrmFlowStream.Size = New Size(183, 20)
        LbThrmFlowStream.TabIndex = 63
        LbThrmFlowStream.Text = "Flow per Stream (gal/min)"
        LbThrmFlowStream.TextAlign = ContentAlignment.TopRight
        '
        'LbThrmNrStreams
        '
        LbThrmNrStreams.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbThrmNrStreams.AutoSize = True
        LbThrmNrStreams.Location = New Point(195, 163)
        LbThrmNrStreams.Margin = New Padding(3, 3, 3, 0)
        LbThrmNrStreams.Name = "LbThrmNrStreams"
        LbThrmNrStreams.Size = New Size(138, 20)
        LbThrmNrStreams.TabIndex = 59
        LbThrmNrStreams.Text = "Number of Streams"
        LbThrmNrStreams.TextAlign = ContentAlignment.TopRight
        '
        'LbThrmTotalFlow
        '
        LbThrmTotalFlow.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbThrmTotalFlow.AutoSize = True
        LbThrmTotalFlow.Location = New Point(156, 131)
        LbThrmTotalFlow.Margin = New Padding(3, 3, 3, 0)
        LbThrmTotalFlow.Name = "LbThrmTotalFlow"
        LbThrmTotalFlow.Size = New Size(177, 20)
        LbThrmTotalFlow.TabIndex = 55
        LbThrmTotalFlow.Text = "Total Flow Rate (gal/min)"
        LbThrmTotalFlow.TextAlign = ContentAlignment.TopRight
        '
        'LbThrmAverageT
        '
        LbThrmAverageT.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbThrmAverageT.AutoSize = True
        LbThrmAverageT.Location = New Point(152, 67)
        LbThrmAverageT.Margin = New Padding(3, 3, 3, 0)
        LbThrmAverageT.Name = "LbThrmAverageT"
        LbThrmAverageT.Size = New Size(181, 20)
        LbThrmAverageT.TabIndex = 47
        LbThrmAverageT.Text = "Average Temperature (°C)"
        LbThrmAverageT.TextAlign = ContentAlignment.TopRight
        '
        'LbThrmOutflowT
        '
        LbThrmOutflowT.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbThrmOutflowT.AutoSize = True
        LbThrmOutflowT.Location = New Point(154, 99)
        LbThrmOutflowT.Margin = New Padding(3, 3, 3, 0)
        LbThrmOutflowT.Name = "LbThrmOutflowT"
        LbThrmOutflowT.Size = New Size(179, 20)
        LbThrmOutflowT.TabIndex = 51
        LbThrmOutflowT.Text = "Outflow Temperature (°C)"
        LbThrmOutflowT.TextAlign = ContentAlignment.TopRight
        '
        'TB253wallhtfluidtemp
        '
        TB253wallhtfluidtemp.Location = New Point(339, 67)
        TB253wallhtfluidtemp.Name = "TB253wallhtfluidtemp"
        TB253wallhtfluidtemp.Size = New Size(107, 27)
        TB253wallhtfluidtemp.TabIndex = 48
        '
        'TB258bottomhtfluidtemp
        '
        TB258bottomhtfluidtemp.Location = New Point(491, 67)
        TB258bottomhtfluidtemp.Name = "TB258bottomhtfluidtemp"
        TB258bottomhtfluidtemp.Size = New Size(107, 27)
        TB258bottomhtfluidtemp.TabIndex = 49
        '
        'TB269coilhtfluidtemp
        '
        TB269coilhtfluidtemp.Location = New Point(651, 67)
        TB269coilhtfluidtemp.Name = "TB269coilhtfluidtemp"
        TB269coilhtfluidtemp.Size = New Size(107, 27)
        TB269coilhtfluidtemp.TabIndex = 50
        '
        'TbThrmInletTWall
        '
        TbThrmInletTWall.Location = New Point(339, 35)
        TbThrmInletTWall.Name = "TbThrmInletTWall"
        TbThrmInletTWall.Size = New Size(107, 27)
        TbThrmInletTWall.TabIndex = 44
        '
        'TbThrmInletTBottom
        '
        TbThrmInletTBottom.Location = New Point(491, 35)
        TbThrmInletTBottom.Name = "TbThrmInletTBottom"
        TbThrmInletTBottom.Size = New Size(107, 27)
        TbThrmInletTBottom.TabIndex = 45
        '
        'TbThrmInletTCoils
        '
        TbThrmInletTCoils.Location = New Point(651, 35)
        TbThrmInletTCoils.Name = "TbThrmInletTCoils"
        TbThrmInletTCoils.Size = New Size(107, 27)
        TbThrmInletTCoils.TabIndex = 46
        '
        'LbThrmOutflowTWall
        '
        LbThrmOutflowTWall.BorderStyle = BorderStyle.FixedSingle
        LbThrmOutflowTWall.Location = New Point(339, 100)
        LbThrmOutflowTWall.Margin = New Padding(3, 4, 3, 0)
        LbThrmOutflowTWall.Name = "LbThrmOutflowTWall"
        LbThrmOutflowTWall.Size = New Size(107, 26)
        LbThrmOutflowTWall.TabIndex = 52
        '
        'LbThrmOutflowTBottom
        '
        LbThrmOutflowTBottom.BorderStyle = BorderStyle.FixedSingle
        LbThrmOutflowTBottom.Location = New Point(491, 100)
        LbThrmOutflowTBottom.Margin = New Padding(3, 4, 3, 0)
        LbThrmOutflowTBottom.Name = "LbThrmOutflowTBottom"
        LbThrmOutflowTBottom.Size = New Size(107, 26)
        LbThrmOutflowTBottom.TabIndex = 53
        '
        'LbThrmOutflowTCoils
        '
        LbThrmOutflowTCoils.BorderStyle = BorderStyle.FixedSingle
        LbThrmOutflowTCoils.Location = New Point(651, 100)
        LbThrmOutflowTCoils.Margin = New Padding(3, 4, 3, 0)
        LbThrmOutflowTCoils.Name = "LbThrmOutflowTCoils"
        LbThrmOutflowTCoils.Size = New Size(107, 26)
        LbThrmOutflowTCoils.TabIndex = 54
        '
        'TbThrmTotalFlowWall
        '
        TbThrmTotalFlowWall.Location = New Point(339, 131)
        TbThrmTotalFlowWall.Name = "TbThrmTotalFlowWall"
        TbThrmTotalFlowWall.Size = New Size(107, 27)
        TbThrmTotalFlowWall.TabIndex = 56
        '
        'TbThrmTotalFlowBottom
        '
        TbThrmTotalFlowBottom.Location = New Point(491, 131)
        TbThrmTotalFlowBottom.Name = "TbThrmTotalFlowBottom"
        TbThrmTotalFlowBottom.Size = New Size(107, 27)
        TbThrmTotalFlowBottom.TabIndex = 57
        '
        'TbThrmTotalFlowCoils
        '
        TbThrmTotalFlowCoils.Location = New Point(651, 131)
        TbThrmTotalFlowCoils.Name = "TbThrmTotalFlowCoils"
        TbThrmTotalFlowCoils.Size = New Size(107, 27)
        TbThrmTotalFlowCoils.TabIndex = 58
        '
        'TbThrmNrStreamsWall
        '
        TbThrmNrStreamsWall.Location = New Point(339, 163)
        TbThrmNrStreamsWall.Name = "TbThrmNrStreamsWall"
        TbThrmNrStreamsWall.Size = New Size(107, 27)
        TbThrmNrStreamsWall.TabIndex = 60
        '
        'TbThrmNrStreamsBottom
        '
        TbThrmNrStreamsBottom.Location = New Point(491, 163)
        TbThrmNrStreamsBottom.Name = "TbThrmNrStreamsBottom"
        TbThrmNrStreamsBottom.Size = New Size(107, 27)
        TbThrmNrStreamsBottom.TabIndex = 61
        '
        'TbThrmNrStreamsCoils
        '
        TbThrmNrStreamsCoils.Location = New Point(651, 163)
        TbThrmNrStreamsCoils.Name = "TbThrmNrStreamsCoils"
        TbThrmNrStreamsCoils.Size = New Size(107, 27)
        TbThrmNrStreamsCoils.TabIndex = 62
        '
        'TbFilmHtcCalibrationWalls
        '
        TbFilmHtcCalibrationWalls.Location = New Point(339, 227)
        TbFilmHtcCalibrationWalls.Name = "TbFilmHtcCalibrationWalls"
        TbFilmHtcCalibrationWalls.Size = New Size(107, 27)
        TbFilmHtcCalibrationWalls.TabIndex = 64
        TbFilmHtcCalibrationWalls.Visible = False
        '
        'TbFilmHtcCalibrationBottom
        '
        TbFilmHtcCalibrationBottom.Location = New Point(491, 227)
        TbFilmHtcCalibrationBottom.Name = "TbFilmHtcCalibrationBottom"
        TbFilmHtcCalibrationBottom.Size = New Size(107, 27)
        TbFilmHtcCalibrationBottom.TabIndex = 65
        TbFilmHtcCalibrationBottom.Visible = False
        '
        'TbFilmHtcCalibrationCoils
        '
        TbFilmHtcCalibrationCoils.Location = New Point(651, 227)
        TbFilmHtcCalibrationCoils.Name = "TbFilmHtcCalibrationCoils"
        TbFilmHtcCalibrationCoils.Size = New Size(107, 27)
        TbFilmHtcCalibrationCoils.TabIndex = 66
        TbFilmHtcCalibrationCoils.Visible = False
        '
        'TbThrmEffectivenessCoils
        '
        TbThrmEffectivenessCoils.Location = New Point(651, 259)
        TbThrmEffectivenessCoils.Name = "TbThrmEffectivenessCoils"
        TbThrmEffectivenessCoils.Size = New Size(107, 27)
        TbThrmEffectivenessCoils.TabIndex = 70
        TbThrmEffectivenessCoils.Visible = False
        '
        'TbThrmEffectivenessBottom
        '
        TbThrmEffectivenessBottom.Location = New Point(491, 259)
        TbThrmEffectivenessBottom.Name = "TbThrmEffectivenessBottom"
        TbThrmEffectivenessBottom.Size = New Size(107, 27)
        TbThrmEffectivenessBottom.TabIndex = 69
        TbThrmEffectivenessBottom.Visible = False
        '
        'TbThrmEffectivenessWalls
        '
        TbThrmEffectivenessWalls.Location = New Point(339, 259)
        TbThrmEffectivenessWalls.Name = "TbThrmEffectivenessWalls"
        TbThrmEffectivenessWalls.Size = New Size(107, 27)
        TbThrmEffectivenessWalls.TabIndex = 68
        TbThrmEffectivenessWalls.Visible = False
        '
        'CkCustomFilmHTCadjustment
        '
        CkCustomFilmHTCadjustment.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        CkCustomFilmHTCadjustment.AutoSize = True
        CkCustomFilmHTCadjustment.Location = New Point(44, 227)
        CkCustomFilmHTCadjustment.Name = "CkCustomFilmHTCadjustment"
        CkCustomFilmHTCadjustment.Size = New Size(289, 24)
        CkCustomFilmHTCadjustment.TabIndex = 63
        CkCustomFilmHTCadjustment.Text = "Custom Film HT Coefficient Adjustment"
        CkCustomFilmHTCadjustment.UseVisualStyleBackColor = True
        '
        'CkCustomHTrateAdjustment
        '
        CkCustomHTrateAdjustment.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        CkCustomHTrateAdjustment.AutoSize = True
        CkCustomHTrateAdjustment.Location = New Point(118, 259)
        CkCustomHTrateAdjustment.Name = "CkCustomHTrateAdjustment"
        CkCustomHTrateAdjustment.Size = New Size(215, 24)
        CkCustomHTrateAdjustment.TabIndex = 67
        CkCustomHTrateAdjustment.Text = "Custom HT Rate Adjustment"
        CkCustomHTrateAdjustment.UseVisualStyleBackColor = True
        '
        'TlpHtrSpecs
        '
        TlpHtrSpecs.ColumnCount = 3
        TlpHtrSpecs.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 35.472157F))
        TlpHtrSpecs.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25.90799F))
        TlpHtrSpecs.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 38.619854F))
        TlpHtrSpecs.Controls.Add(LbThrmHTspecification, 0, 0)
        TlpHtrSpecs.Controls.Add(RbThrmInletTemperature, 2, 0)
        TlpHtrSpecs.Controls.Add(RbThrmAverageTemperature, 1, 0)
        TlpHtrSpecs.Location = New Point(6, 14)
        TlpHtrSpecs.Name = "TlpHtrSpecs"
        TlpHtrSpecs.RowCount = 1
        TlpHtrSpecs.RowStyles.Add(New RowStyle(SizeType.Percent, 100F))
        TlpHtrSpecs.Size = New Size(826, 32)
        TlpHtrSpecs.TabIndex = 35
        '
        'LbThrmHTspecification
        '
        LbThrmHTspecification.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbThrmHTspecification.AutoSize = True
    End Sub

End Class
