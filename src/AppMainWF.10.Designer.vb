Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart12()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AppMainWF))
        LB029headvolume2.Margin = New Padding(3, 2, 3, 0)
        LB029headvolume2.Name = "LB029headvolume2"
        LB029headvolume2.Size = New Size(226, 26)
        LB029headvolume2.TabIndex = 27
        LB029headvolume2.Text = "LB029headvolume2"
        LB029headvolume2.TextAlign = ContentAlignment.MiddleLeft
        TB014topheaddepth.Location = New Point(236, 381)
        TB014topheaddepth.Margin = New Padding(3, 1, 3, 0)
        TB014topheaddepth.Name = "TB014topheaddepth"
        TB014topheaddepth.Size = New Size(226, 27)
        TB014topheaddepth.TabIndex = 25
        Label22topHeadStyle.Anchor = AnchorStyles.Right
        Label22topHeadStyle.AutoSize = True
        Label22topHeadStyle.Location = New Point(120, 354)
        Label22topHeadStyle.Margin = New Padding(3, 1, 3, 0)
        Label22topHeadStyle.Name = "Label22topHeadStyle"
        Label22topHeadStyle.Size = New Size(110, 20)
        Label22topHeadStyle.TabIndex = 22
        Label22topHeadStyle.Text = "Top Head Style"
        Label22topHeadStyle.TextAlign = ContentAlignment.TopRight
        CB002headstyle.DropDownStyle = ComboBoxStyle.DropDownList
        CB002headstyle.FormattingEnabled = True
        CB002headstyle.Location = New Point(236, 349)
        CB002headstyle.Margin = New Padding(3, 1, 3, 0)
        CB002headstyle.MaxDropDownItems = 20
        CB002headstyle.Name = "CB002headstyle"
        CB002headstyle.Size = New Size(226, 28)
        CB002headstyle.TabIndex = 23
        LB025bottomvolume1.Anchor = AnchorStyles.Right
        LB025bottomvolume1.AutoSize = True
        LB025bottomvolume1.Location = New Point(84, 322)
        LB025bottomvolume1.Margin = New Padding(3, 1, 3, 0)
        LB025bottomvolume1.Name = "LB025bottomvolume1"
        LB025bottomvolume1.Size = New Size(146, 20)
        LB025bottomvolume1.TabIndex = 20
        LB025bottomvolume1.Text = "Bottom Volume (m³)"
        LB025bottomvolume1.TextAlign = ContentAlignment.TopRight
        LB026bottomvolume2.BorderStyle = BorderStyle.FixedSingle
        LB026bottomvolume2.Location = New Point(236, 318)
        LB026bottomvolume2.Margin = New Padding(3, 2, 3, 0)
        LB026bottomvolume2.Name = "LB026bottomvolume2"
        LB026bottomvolume2.Size = New Size(226, 26)
        LB026bottomvolume2.TabIndex = 21
        LB026bottomvolume2.Text = "LB026bottomvolume2"
        LB026bottomvolume2.TextAlign = ContentAlignment.MiddleLeft
        TB013bottomdepth.Location = New Point(236, 286)
        TB013bottomdepth.Margin = New Padding(3, 1, 3, 0)
        TB013bottomdepth.Name = "TB013bottomdepth"
        TB013bottomdepth.Size = New Size(226, 27)
        TB013bottomdepth.TabIndex = 19
        Label18BottomStyle.Anchor = AnchorStyles.Right
        Label18BottomStyle.AutoSize = True
        Label18BottomStyle.Location = New Point(135, 259)
        Label18BottomStyle.Margin = New Padding(3, 1, 3, 0)
        Label18BottomStyle.Name = "Label18BottomStyle"
        Label18BottomStyle.Size = New Size(95, 20)
        Label18BottomStyle.TabIndex = 16
        Label18BottomStyle.Text = "Bottom Style"
        Label18BottomStyle.TextAlign = ContentAlignment.TopRight
        CB001bottomstyle.DropDownStyle = ComboBoxStyle.DropDownList
        CB001bottomstyle.FormattingEnabled = True
        CB001bottomstyle.Items.AddRange(New Object() {"Flat", "Angled", "ASME", "Conical", "Dish", "Elliptical", "Hemispherical", "Angled Left to Right", "Angled Right to Left", "Angled Back to Front", "Angled Front to Back", "ASME F&D (6%)", "ASME F&D (10%)", "ASME 80:10", "ASME 80:6", "DIN 28011", "DIN 28013 (Semielliptical )", "2:1 Elliptical", "2:1 Elliptical (alternate)", "Torispherical", "", "", ""})
        CB001bottomstyle.Location = New Point(236, 254)
        CB001bottomstyle.Margin = New Padding(3, 1, 3, 0)
        CB001bottomstyle.MaxDropDownItems = 20
        CB001bottomstyle.Name = "CB001bottomstyle"
        CB001bottomstyle.Size = New Size(226, 28)
        CB001bottomstyle.TabIndex = 17
        TB010straightside3.Location = New Point(236, 222)
        TB010straightside3.Margin = New Padding(3, 1, 3, 0)
        TB010straightside3.Name = "TB010straightside3"
        TB010straightside3.Size = New Size(226, 27)
        TB010straightside3.TabIndex = 15
        LblStraightSide3.Anchor = AnchorStyles.Right
        LblStraightSide3.AutoSize = True
        LblStraightSide3.Location = New Point(41, 227)
        LblStraightSide3.Margin = New Padding(3, 1, 3, 0)
        LblStraightSide3.Name = "LblStraightSide3"
        LblStraightSide3.Size = New Size(189, 20)
        LblStraightSide3.TabIndex = 14
        LblStraightSide3.Text = "Straight Side - Lower (inch)"
        LblStraightSide3.TextAlign = ContentAlignment.TopRight
        TB010straightside2.Location = New Point(236, 190)
        TB010straightside2.Margin = New Padding(3, 1, 3, 0)
        TB010straightside2.Name = "TB010straightside2"
        TB010straightside2.Size = New Size(226, 27)
        TB010straightside2.TabIndex = 13
        LblStraightSide2.Anchor = AnchorStyles.Right
        LblStraightSide2.AutoSize = True
        LblStraightSide2.Location = New Point(29, 195)
        LblStraightSide2.Margin = New Padding(3, 1, 3, 0)
        LblStraightSide2.Name = "LblStraightSide2"
        LblStraightSide2.Size = New Size(201, 20)
        LblStraightSide2.TabIndex = 12
        LblStraightSide2.Text = "Conical Section Height (inch)"
        LblStraightSide2.TextAlign = ContentAlignment.TopRight
        TB010straightside.Location = New Point(236, 158)
        TB010straightside.Margin = New Padding(3, 1, 3, 0)
        TB010straightside.Name = "TB010straightside"
        TB010straightside.Size = New Size(226, 27)
        TB010straightside.TabIndex = 11
        TB011vesseldiameter2.Location = New Point(236, 126)
        TB011vesseldiameter2.Margin = New Padding(3, 1, 3, 0)
        TB011vesseldiameter2.Name = "TB011vesseldiameter2"
        TB011vesseldiameter2.Size = New Size(226, 27)
        TB011vesseldiameter2.TabIndex = 9
        LB021straightside.Anchor = AnchorStyles.Right
        LB021straightside.AutoSize = True
        LB021straightside.Location = New Point(109, 163)
        LB021straightside.Margin = New Padding(3, 1, 3, 0)
        LB021straightside.Name = "LB021straightside"
        LB021straightside.Size = New Size(121, 20)
        LB021straightside.TabIndex = 10
        LB021straightside.Text = "Straight Side (m)"
        LB021straightside.TextAlign = ContentAlignment.TopRight
        LblVesselDiameter2.Anchor = AnchorStyles.Right
        LblVesselDiameter2.AutoSize = True
        LblVesselDiameter2.Location = New Point(64, 131)
        LblVesselDiameter2.Margin = New Padding(3, 1, 3, 0)
        LblVesselDiameter2.Name = "LblVesselDiameter2"
        LblVesselDiameter2.Size = New Size(166, 20)
        LblVesselDiameter2.TabIndex = 8
        LblVesselDiameter2.Text = "Diameter - Lower (inch)"
        LblVesselDiameter2.TextAlign = ContentAlignment.TopRight
        LbVesselNote.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbVesselNote.AutoSize = True
        LbVesselNote.Location = New Point(188, 666)
        LbVesselNote.Margin = New Padding(3, 1, 3, 0)
        LbVesselNote.Name = "LbVesselNote"
        LbVesselNote.Size = New Size(42, 20)
        LbVesselNote.TabIndex = 43
        LbVesselNote.Text = "Note"
        TbVesselNote.Location = New Point(236, 666)
        TbVesselNote.Margin = New Padding(3, 1, 3, 0)
        TbVesselNote.Name = "TbVesselNote"
        TbVesselNote.Size = New Size(226, 27)
        TbVesselNote.TabIndex = 44
        LblWettedPartsVesselTab.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LblWettedPartsVesselTab.AutoSize = True
        LblWettedPartsVesselTab.Font = New Font("Segoe UI", 11.25F)
        LblWettedPartsVesselTab.Location = New Point(79, 634)
        LblWettedPartsVesselTab.Margin = New Padding(3, 1, 3, 0)
        LblWettedPartsVesselTab.Name = "LblWettedPartsVesselTab"
        LblWettedPartsVesselTab.Size = New Size(151, 20)
        LblWettedPartsVesselTab.TabIndex = 40
        LblWettedPartsVesselTab.Text = "Wetted Parts Material"
        LblWettedPartsVesselTab.TextAlign = ContentAlignment.TopRight
        CbWettedPartsVesselTab.CausesValidation = False
        CbWettedPartsVesselTab.FormattingEnabled = True
        CbWettedPartsVesselTab.Items.AddRange(New Object() {"Carbon Steel", "Stainless 304", "Stainless 304L", "Stainless 316", "Stainless 316L", "Stainless A2", "Stainless A4", "Acrylic", "Alloy 20", "Glass", "Glass Lined Steel", "Hastelloy B", "Hastelloy C", "Inconel 600", "Monel 400", "Nickel 200", "Titanium"})
        CbWettedPartsVesselTab.Location = New Point(236, 634)
        CbWettedPartsVesselTab.Margin = New Padding(3, 1, 3, 0)
        CbWettedPartsVesselTab.MaxDropDownItems = 16
        CbWettedPartsVesselTab.Name = "CbWettedPartsVesselTab"
        CbWettedPartsVesselTab.Size = New Size(226, 28)
        CbWettedPartsVesselTab.TabIndex = 42
        CbWettedPartsVesselTab.Text = "Stainless Steel"
        Label380bottomThickness.Anchor = AnchorStyles.Right
        Label380bottomThickness.AutoSize = True
        Label380bottomThickness.Location = New Point(74, 607)
        Label380bottomThickness.Margin = New Padding(3, 1, 3, 0)
        Label380bottomThickness.Name = "Label380bottomThickness"
        Label380bottomThickness.Size = New Size(156, 20)
        Label380bottomThickness.TabIndex = 38
        Label380bottomThickness.Text = "Bottom Thickness  (m)"
        Label380bottomThickness.TextAlign = ContentAlignment.TopRight
        TB017bottomthickness.Location = New Point(236, 602)
        TB017bottomthickness.Margin = New Padding(3, 1, 3, 0)
        TB017bottomthickness.Name = "TB017bottomthickness"
        TB017bottomthickness.Size = New Size(226, 27)
        TB017bottomthickness.TabIndex = 39
        Label379wallthickness.Anchor = AnchorStyles.Right
        Label379wallthickness.AutoSize = True
        Label379wallthickness.Location = New Point(99, 575)
        Label379wallthickness.Margin = New Padding(3, 1, 3, 0)
        Label379wallthickness.Name = "Label379wallthickness"
        Label379wallthickness.Size = New Size(131, 20)
        Label379wallthickness.TabIndex = 36
        Label379wallthickness.Text = "Wall Thickness (m)"
        Label379wallthickness.TextAlign = ContentAlignment.TopRight
        TB016wallthickness.Location = New Point(236, 570)
        TB016wallthickness.Margin = New Padding(3, 1, 3, 0)
        TB016wallthickness.Name = "TB016wallthickness"
        TB016wallthickness.Size = New Size(226, 27)
        TB016wallthickness.TabIndex = 37
        Label43vesselMaterial.Anchor = AnchorStyles.Right
        Label43vesselMaterial.AutoSize = True
        Label43vesselMaterial.Location = New Point(122, 543)
        Label43vesselMaterial.Margin = New Padding(3, 1, 3, 0)
        Label43vesselMaterial.Name = "Label43vesselMaterial"
        Label43vesselMaterial.Size = New Size(108, 20)
        Label43vesselMaterial.TabIndex = 34
        Label43vesselMaterial.Text = "Vessel Material"
        Label43vesselMaterial.TextAlign = ContentAlignment.TopRight
        CB010vesselmaterial.CausesValidation = False
        CB010vesselmaterial.FormattingEnabled = True
        CB010vesselmaterial.Items.AddRange(New Object() {"Stainless Steel", "Stainless 304", "Stainless 304L", "Stainless 316", "Stainless 316L", "Stainless A2", "Stainless A4", "Acrylic", "Aluminum", "Alloy 20", "Brick", "Carbon Steel", "Concrete", "Copper", "FRP", "Glass", "Glass Lined Steel", "GRP", "Hastelloy B", "Hastelloy C", "Inconel 600", "Monel 400", "Nickel 200"})
        CB010vesselmaterial.Location = New Point(236, 538)
        CB010vesselmaterial.Margin = New Padding(3, 1, 3, 0)
        CB010vesselmaterial.MaxDropDownItems = 20
        CB010vesselmaterial.Name = "CB010vesselmaterial"
        CB010vesselmaterial.Size = New Size(226, 28)
        CB010vesselmaterial.TabIndex = 35
        CB010vesselmaterial.Text = "Stainless Steel"
        Label38.Anchor = AnchorStyles.Right
        Label38.AutoSize = True
        Label38.Location = New Point(172, 511)
        Label38.Margin = New Padding(3, 1, 3, 0)
        Label38.Name = "Label38"
        Label38.Size = New Size(58, 20)
        Label38.TabIndex = 32
        Label38.Text = "Sealing"
        Label38.TextAlign = ContentAlignment.TopRight
        CbSealingVesselTab.CausesValidation = False
        CbSealingVesselTab.DropDownWidth = 200
        CbSealingVesselTab.FormattingEnabled = True
        CbSealingVesselTab.Items.AddRange(New Object() {"None / Open", "Mechanical Seal", "Single Mechanical Seal", "Double Mechanical Seal", "Stuffing Box", "3 Ring Stuffing Box", "6 Ring Stuffing Box", "Axial Shaft Seal", "Bellow Seal", "Cartridge Seal", "Dripless Seal", "Gas Barrier Seal", "Gland Packing Seal", "Labyrinth Seal", "Lip Seal", "Radial Shaft Seal", "Tandem Seal"})
        CbSealingVesselTab.Location = New Point(236, 506)
        CbSealingVesselTab.Margin = New Padding(3, 1, 3, 0)
        CbSealingVesselTab.MaxDropDownItems = 18
        CbSealingVesselTab.Name = "CbSealingVesselTab"
        CbSealingVesselTab.Size = New Size(226, 28)
        CbSealingVesselTab.TabIndex = 33
        CbSealingVesselTab.Text = "None - Open"
        LblTotalVolume.Anchor = AnchorStyles.Right
        LblTotalVolume.AutoSize = True
        LblTotalVolume.Location = New Point(57, 479)
        LblTotalVolume.Margin = New Padding(3, 1, 3, 0)
        LblTotalVolume.Name = "LblTotalVolume"
        LblTotalVolume.Size = New Size(173, 20)
        LblTotalVolume.TabIndex = 30
        LblTotalVolume.Text = "Vessel Total Volume (m³)"
        LblTotalVolume.TextAlign = ContentAlignment.TopRight
        LblTotalVolumeValue.BorderStyle = BorderStyle.FixedSingle
        LblTotalVolumeValue.Location = New Point(236, 475)
        LblTotalVolumeValue.Margin = New Padding(3, 2, 3, 0)
        LblTotalVolumeValue.Name = "LblTotalVolumeValue"
        LblTotalVolumeValue.Size = New Size(226, 26)
        LblTotalVolumeValue.TabIndex = 31
        LblTotalVolumeValue.Text = "LblTotalVolumeValue"
        LblTotalVolumeValue.TextAlign = ContentAlignment.MiddleLeft
        LblTotalVesselHeight.Anchor = AnchorStyles.Right
        LblTotalVesselHeight.AutoSize = True
        LblTotalVesselHeight.Location = New Point(68, 448)
        LblTotalVesselHeight.Margin = New Padding(3, 1, 3, 0)
        LblTotalVesselHeight.Name = "LblTotalVesselHeight"
        LblTotalVesselHeight.Size = New Size(162, 20)
        LblTotalVesselHeight.TabIndex = 28
        LblTotalVesselHeight.Text = "Vessel Total Height (m)"
        LblTotalVesselHeight.TextAlign = ContentAlignment.TopRight
        LblTotalVesselHeightValue.BorderStyle = BorderStyle.FixedSingle
        LblTotalVesselHeightValue.Location = New Point(236, 444)
        LblTotalVesselHeightValue.Margin = New Padding(3, 2, 3, 0)
        LblTotalVesselHeightValue.Name = "LblTotalVesselHeightValue"
        LblTotalVesselHeightValue.Size = New Size(226, 26)
        LblTotalVesselHeightValue.TabIndex = 29
        LblTotalVesselHeightValue.Text = "LblTotalVesselHeightValue"
        LB024bottomdepth.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB024bottomdepth.AutoSize = True
        LB024bottomdepth.FlatAppearance.BorderSize = 0
        LB024bottomdepth.FlatStyle = FlatStyle.Flat
        LB024bottomdepth.Location = New Point(88, 285)
        LB024bottomdepth.Margin = New Padding(3, 0, 0, 0)
        LB024bottomdepth.Name = "LB024bottomdepth"
        LB024bottomdepth.Size = New Size(145, 30)
        LB024bottomdepth.TabIndex = 18
        LB024bottomdepth.Text = "Bottom Depth (m)"
        LB024bottomdepth.TextAlign = ContentAlignment.TopRight
        LB024bottomdepth.UseVisualStyleBackColor = True
        LB027topheaddepth.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB027topheaddepth.AutoSize = True
        LB027topheaddepth.FlatAppearance.BorderSize = 0
        LB027topheaddepth.FlatStyle = FlatStyle.Flat
        LB027topheaddepth.Location = New Point(77, 381)
        LB027topheaddepth.Margin = New Padding(3, 1, 0, 0)
        LB027topheaddepth.Name = "LB027topheaddepth"
        LB027topheaddepth.Size = New Size(156, 30)
        LB027topheaddepth.TabIndex = 24
        LB027topheaddepth.Text = "Top Head Depth (m)"
        LB027topheaddepth.TextAlign = ContentAlignment.TopRight
        LB027topheaddepth.UseVisualStyleBackColor = True
        GrbBottomStyles.Controls.Add(TlpBottomStyles)
        GrbBottomStyles.Location = New Point(517, 7)
        GrbBottomStyles.MinimumSize = New Size(380, 630)
        GrbBottomStyles.Name = "GrbBottomStyles"
        GrbBottomStyles.Size = New Size(380, 700)
        GrbBottomStyles.TabIndex = 47
        GrbBottomStyles.TabStop = False
        GrbBottomStyles.Text = "Bottom Style"
        GrbBottomStyles.Visible = False
        TlpBottomStyles.ColumnCount = 2
        TlpBottomStyles.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50F))
        TlpBottomStyles.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50F))
        TlpBottomStyles.Controls.Add(RbBMCornerFillets, 1, 15)
        TlpBottomStyles.Controls.Add(RbBMRoundCorners, 0, 15)
        TlpBottomStyles.Controls.Add(PbBMCornerFillets, 1, 14)
        TlpBottomStyles.Controls.Add(PbBMRoundCorners, 0, 14)
        TlpBottomStyles.Controls.Add(RbBM06_Hemi, 0, 13)
        TlpBottomStyles.Controls.Add(PbBM01_Flat, 0, 0)
        TlpBottomStyles.Controls.Add(RbBM13_Elliptical191, 0, 11)
        TlpBottomStyles.Controls.Add(PbBM02_ASME, 1, 0)
        TlpBottomStyles.Controls.Add(RbBM12_DIN28013, 1, 13)
        TlpBottomStyles.Controls.Add(PbBM06_Hemi, 0, 12)
        TlpBottomStyles.Controls.Add(PbBM13_Elliptical191, 0, 10)
        TlpBottomStyles.Controls.Add(PbBM12_DIN28013, 1, 12)
        TlpBottomStyles.Controls.Add(RbBM13_Elliptical21, 0, 9)
        TlpBottomStyles.Controls.Add(RbBM10_ASME806, 1, 9)
        TlpBottomStyles.Controls.Add(RbBM11_DIN28011, 1, 11)
        TlpBottomStyles.Controls.Add(RbBM01_Flat, 0, 1)
        TlpBottomStyles.Controls.Add(PbBM11_DIN28011, 1, 10)
        TlpBottomStyles.Controls.Add(PbBM13_Elliptical21, 0, 8)
        TlpBottomStyles.Controls.Add(PbBM10_ASME806, 1, 8)
        TlpBottomStyles.Controls.Add(RbBM02_ASME, 1, 1)
        TlpBottomStyles.Controls.Add(PbBM03_Conical, 0, 2)
        TlpBottomStyles.Controls.Add(RbBM09_ASME8010, 1, 7)
        TlpBottomStyles.Controls.Add(RbBM05_Elliptical, 0, 7)
        TlpBottomStyles.Controls.Add(RbBM04_Dish, 0, 5)
        TlpBottomStyles.Controls.Add(PbBM09_ASME8010, 1, 6)
        TlpBottomStyles.Controls.Add(RbBM08_ASME10, 1, 5)
        TlpBottomStyles.Controls.Add(RbBM03_Conical, 0, 3)
        TlpBottomStyles.Controls.Add(PbBM07_ASME6, 1, 2)
        TlpBottomStyles.Controls.Add(PbBM08_ASME10, 1, 4)
        TlpBottomStyles.Controls.Add(RbBM07_ASME6, 1, 3)
        TlpBottomStyles.Controls.Add(PbBM04_Dish, 0, 4)
        TlpBottomStyles.Controls.Add(PbBM05_Elliptical, 0, 6)
        TlpBottomStyles.Controls.Add(RbBM18_AngleFB, 1, 19)
        TlpBottomStyles.Controls.Add(PbBM18_AngleFB, 1, 18)
        TlpBottomStyles.Controls.Add(RbBM17_AngleBF, 0, 19)
        TlpBottomStyles.Controls.Add(PbBM17_AngleBF, 0, 18)
        TlpBottomStyles.Controls.Add(RbBM15_AngleLR, 0, 17)
        TlpBottomStyles.Controls.Add(RbBM16_AngleRL, 1, 17)
        TlpBottomStyles.Controls.Add(PbBM15_AngleLR, 0, 16)
        TlpBottomStyles.Controls.Add(PbBM16_AngleRL, 1, 16)
        TlpBottomStyles.Location = New Point(6, 23)
        TlpBottomStyles.Name = "TlpBottomStyles"
        TlpBottomStyles.RowCount = 20
        TlpBottomStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 42F))
        TlpBottomStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 24F))
        TlpBottomStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 42F))
        TlpBottomStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 24F))
        TlpBottomStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 42F))
        TlpBottomStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 24F))
        TlpBottomStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 42F))
        TlpBottomStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 24F))
        TlpBottomStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 42F))
        TlpBottomStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 24F))
        TlpBottomStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 42F))
        TlpBottomStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 24F))
        TlpBottomStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 42F))
        TlpBottomStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 24F))
        TlpBottomStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 42F))
        TlpBottomStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 24F))
        TlpBottomStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 42F))
        TlpBottomStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 24F))
        TlpBottomStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 42F))
        TlpBottomStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 24F))
        TlpBottomStyles.Size = New Size(368, 664)
        TlpBottomStyles.TabIndex = 48
        RbBMCornerFillets.AutoSize = True
        RbBMCornerFillets.Font = New Font("Segoe UI", 9.75F)
        RbBMCornerFillets.Location = New Point(188, 504)
        RbBMCornerFillets.Margin = New Padding(4, 0, 0, 0)
        RbBMCornerFillets.Name = "RbBMCornerFillets"
        RbBMCornerFillets.Size = New Size(102, 21)
        RbBMCornerFillets.TabIndex = 64
        RbBMCornerFillets.TabStop = True
        RbBMCornerFillets.Text = "Corner Fillets"
        RbBMCornerFillets.TextAlign = ContentAlignment.TopLeft
        RbBMCornerFillets.UseVisualStyleBackColor = True
        RbBMRoundCorners.AutoSize = True
        RbBMRoundCorners.Font = New Font("Segoe UI", 9.75F)
        RbBMRoundCorners.ForeColor = SystemColors.ControlText
        RbBMRoundCorners.Location = New Point(4, 504)
        RbBMRoundCorners.Margin = New Padding(4, 0, 0, 0)
        RbBMRoundCorners.Name = "RbBMRoundCorners"
        RbBMRoundCorners.Size = New Size(129, 21)
        RbBMRoundCorners.TabIndex = 63
        RbBMRoundCorners.TabStop = True
        RbBMRoundCorners.Text = "Rounded Corners"
        RbBMRoundCorners.TextAlign = ContentAlignment.TopLeft
        RbBMRoundCorners.UseVisualStyleBackColor = True
        PbBMCornerFillets.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbBMCornerFillets.BackgroundImage = CType(resources.GetObject("PbBMCornerFillets.BackgroundImage"), Image)
        PbBMCornerFillets.BackgroundImageLayout = ImageLayout.Zoom
        PbBMCornerFillets.Location = New Point(184, 462)
        PbBMCornerFillets.Margin = New Padding(0)
        PbBMCornerFillets.Name = "PbBMCornerFillets"
        PbBMCornerFillets.Size = New Size(105, 42)
        PbBMCornerFillets.TabIndex = 68
        PbBMCornerFillets.TabStop = False
        PbBMRoundCorners.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbBMRoundCorners.BackgroundImage = CType(resources.GetObject("PbBMRoundCorners.BackgroundImage"), Image)
        PbBMRoundCorners.BackgroundImageLayout = ImageLayout.Zoom
        PbBMRoundCorners.Location = New Point(0, 462)
        PbBMRoundCorners.Margin = New Padding(0)
        PbBMRoundCorners.Name = "PbBMRoundCorners"
        PbBMRoundCorners.Size = New Size(105, 42)
        PbBMRoundCorners.TabIndex = 67
        PbBMRoundCorners.TabStop = False
        RbBM06_Hemi.AutoSize = True
        RbBM06_Hemi.Font = New Font("Segoe UI", 9.75F)
        RbBM06_Hemi.Location = New Point(4, 438)
        RbBM06_Hemi.Margin = New Padding(4, 0, 0, 0)
        RbBM06_Hemi.Name = "RbBM06_Hemi"
        RbBM06_Hemi.Size = New Size(108, 21)
        RbBM06_Hemi.TabIndex = 61
        RbBM06_Hemi.TabStop = True
        RbBM06_Hemi.Text = "Hemispherical"
        RbBM06_Hemi.TextAlign = ContentAlignment.TopLeft
        RbBM06_Hemi.UseVisualStyleBackColor = True
        PbBM01_Flat.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbBM01_Flat.BackgroundImage = CType(resources.GetObject("PbBM01_Flat.BackgroundImage"), Image)
        PbBM01_Flat.BackgroundImageLayout = ImageLayout.Zoom
        PbBM01_Flat.Location = New Point(0, 0)
        PbBM01_Flat.Margin = New Padding(0)
        PbBM01_Flat.Name = "PbBM01_Flat"
        PbBM01_Flat.Size = New Size(105, 42)
        PbBM01_Flat.TabIndex = 40
        PbBM01_Flat.TabStop = False
        RbBM13_Elliptical191.AutoSize = True
        RbBM13_Elliptical191.Font = New Font("Segoe UI", 9.75F)
        RbBM13_Elliptical191.Location = New Point(4, 372)
        RbBM13_Elliptical191.Margin = New Padding(4, 0, 0, 0)
        RbBM13_Elliptical191.Name = "RbBM13_Elliptical191"
        RbBM13_Elliptical191.Size = New Size(100, 21)
        RbBM13_Elliptical191.TabIndex = 59
        RbBM13_Elliptical191.TabStop = True
        RbBM13_Elliptical191.Text = "Torispherical"
        RbBM13_Elliptical191.TextAlign = ContentAlignment.TopLeft
        RbBM13_Elliptical191.UseVisualStyleBackColor = True
        PbBM02_ASME.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbBM02_ASME.BackgroundImage = CType(resources.GetObject("PbBM02_ASME.BackgroundImage"), Image)
        PbBM02_ASME.BackgroundImageLayout = ImageLayout.Zoom
        PbBM02_ASME.Location = New Point(184, 0)
        PbBM02_ASME.Margin = New Padding(0)
        PbBM02_ASME.Name = "PbBM02_ASME"
        PbBM02_ASME.Size = New Size(105, 42)
        PbBM02_ASME.TabIndex = 49
        PbBM02_ASME.TabStop = False
        RbBM12_DIN28013.AutoSize = True
        RbBM12_DIN28013.Font = New Font("Segoe UI", 9.75F)
        RbBM12_DIN28013.Location = New Point(188, 438)
        RbBM12_DIN28013.Margin = New Padding(4, 0, 0, 0)
        RbBM12_DIN28013.Name = "RbBM12_DIN28013"
        RbBM12_DIN28013.Size = New Size(87, 21)
        RbBM12_DIN28013.TabIndex = 62
        RbBM12_DIN28013.TabStop = True
        RbBM12_DIN28013.Text = "DIN 28013"
        RbBM12_DIN28013.TextAlign = ContentAlignment.TopLeft
        RbBM12_DIN28013.UseVisualStyleBackColor = True
        PbBM06_Hemi.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbBM06_Hemi.BackgroundImage = CType(resources.GetObject("PbBM06_Hemi.BackgroundImage"), Image)
        PbBM06_Hemi.BackgroundImageLayout = ImageLayout.Zoom
        PbBM06_Hemi.Location = New Point(0, 396)
        PbBM06_Hemi.Margin = New Padding(0)
        PbBM06_Hemi.Name = "PbBM06_Hemi"
        PbBM06_Hemi.Size = New Size(105, 42)
        PbBM06_Hemi.TabIndex = 47
        PbBM06_Hemi.TabStop = False
        PbBM13_Elliptical191.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbBM13_Elliptical191.BackgroundImage = CType(resources.GetObject("PbBM13_Elliptical191.BackgroundImage"), Image)
        PbBM13_Elliptical191.BackgroundImageLayout = ImageLayout.Zoom
        PbBM13_Elliptical191.Location = New Point(0, 330)
        PbBM13_Elliptical191.Margin = New Padding(0)
        PbBM13_Elliptical191.Name = "PbBM13_Elliptical191"
        PbBM13_Elliptical191.Size = New Size(105, 42)
        PbBM13_Elliptical191.TabIndex = 45
        PbBM13_Elliptical191.TabStop = False
        PbBM12_DIN28013.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbBM12_DIN28013.BackgroundImage = CType(resources.GetObject("PbBM12_DIN28013.BackgroundImage"), Image)
        PbBM12_DIN28013.BackgroundImageLayout = ImageLayout.Zoom
        PbBM12_DIN28013.Location = New Point(184, 396)
        PbBM12_DIN28013.Margin = New Padding(0)
        PbBM12_DIN28013.Name = "PbBM12_DIN28013"
        PbBM12_DIN28013.Size = New Size(105, 42)
        PbBM12_DIN28013.TabIndex = 48
        PbBM12_DIN28013.TabStop = False
        RbBM13_Elliptical21.AutoSize = True
        RbBM13_Elliptical21.Font = New Font("Segoe UI", 9.75F)
        RbBM13_Elliptical21.Location = New Point(4, 306)
        RbBM13_Elliptical21.Margin = New Padding(4, 0, 0, 0)
        RbBM13_Elliptical21.Name = "RbBM13_Elliptical21"
        RbBM13_Elliptical21.Size = New Size(94, 21)
        RbBM13_Elliptical21.TabIndex = 57
        RbBM13_Elliptical21.TabStop = True
        RbBM13_Elliptical21.Text = "2:1 Elliptical"
        RbBM13_Elliptical21.TextAlign = ContentAlignment.TopLeft
        RbBM13_Elliptical21.UseVisualStyleBackColor = True
        RbBM10_ASME806.AutoSize = True
        RbBM10_ASME806.Font = New Font("Segoe UI", 9.75F)
        RbBM10_ASME806.Location = New Point(188, 306)
        RbBM10_ASME806.Margin = New Padding(4, 0, 0, 0)
        RbBM10_ASME806.Name = "RbBM10_ASME806"
        RbBM10_ASME806.Size = New Size(88, 21)
        RbBM10_ASME806.TabIndex = 58
        RbBM10_ASME806.TabStop = True
        RbBM10_ASME806.Text = "ASME 80:6"
        RbBM10_ASME806.TextAlign = ContentAlignment.TopLeft
        RbBM10_ASME806.UseVisualStyleBackColor = True
        RbBM11_DIN28011.AutoSize = True
        RbBM11_DIN28011.Font = New Font("Segoe UI", 9.75F)
        RbBM11_DIN28011.Location = New Point(188, 372)
        RbBM11_DIN28011.Margin = New Padding(4, 0, 0, 0)
        RbBM11_DIN28011.Name = "RbBM11_DIN28011"
        RbBM11_DIN28011.Size = New Size(87, 21)
        RbBM11_DIN28011.TabIndex = 60
        RbBM11_DIN28011.TabStop = True
        RbBM11_DIN28011.Text = "DIN 28011"
        RbBM11_DIN28011.TextAlign = ContentAlignment.TopLeft
        RbBM11_DIN28011.UseVisualStyleBackColor = True
        RbBM01_Flat.AutoSize = True
        RbBM01_Flat.Font = New Font("Segoe UI", 9.75F)
        RbBM01_Flat.Location = New Point(4, 42)
        RbBM01_Flat.Margin = New Padding(4, 0, 0, 0)
        RbBM01_Flat.Name = "RbBM01_Flat"
        RbBM01_Flat.Size = New Size(46, 21)
        RbBM01_Flat.TabIndex = 49
        RbBM01_Flat.TabStop = True
        RbBM01_Flat.Text = "Flat"
        RbBM01_Flat.TextAlign = ContentAlignment.TopLeft
        RbBM01_Flat.UseVisualStyleBackColor = True
        PbBM11_DIN28011.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbBM11_DIN28011.BackgroundImage = CType(resources.GetObject("PbBM11_DIN28011.BackgroundImage"), Image)
        PbBM11_DIN28011.BackgroundImageLayout = ImageLayout.Zoom
        PbBM11_DIN28011.Location = New Point(184, 330)
        PbBM11_DIN28011.Margin = New Padding(0)
        PbBM11_DIN28011.Name = "PbBM11_DIN28011"
        PbBM11_DIN28011.Size = New Size(105, 42)
        PbBM11_DIN28011.TabIndex = 46
        PbBM11_DIN28011.TabStop = False
        PbBM13_Elliptical21.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbBM13_Elliptical21.BackgroundImage = CType(resources.GetObject("PbBM13_Elliptical21.BackgroundImage"), Image)
        PbBM13_Elliptical21.BackgroundImageLayout = ImageLayout.Zoom
        PbBM13_Elliptical21.Location = New Point(0, 264)
        PbBM13_Elliptical21.Margin = New Padding(0)
        PbBM13_Elliptical21.Name = "PbBM13_Elliptical21"
        PbBM13_Elliptical21.Size = New Size(105, 42)
        PbBM13_Elliptical21.TabIndex = 44
        PbBM13_Elliptical21.TabStop = False
        PbBM10_ASME806.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbBM10_ASME806.BackgroundImage = CType(resources.GetObject("PbBM10_ASME806.BackgroundImage"), Image)
        PbBM10_ASME806.BackgroundImageLayout = ImageLayout.Zoom
        PbBM10_ASME806.Location = New Point(184, 264)
        PbBM10_ASME806.Margin = New Padding(0)
        PbBM10_ASME806.Name = "PbBM10_ASME806"
        PbBM10_ASME806.Size = New Size(105, 42)
        PbBM10_ASME806.TabIndex = 53
        PbBM10_ASME806.TabStop = False
        RbBM02_ASME.AutoSize = True
        RbBM02_ASME.Font = New Font("Segoe UI", 9.75F)
        RbBM02_ASME.Location = New Point(188, 42)
        RbBM02_ASME.Margin = New Padding(4, 0, 0, 0)
        RbBM02_ASME.Name = "RbBM02_ASME"
        RbBM02_ASME.Size = New Size(60, 21)
        RbBM02_ASME.TabIndex = 50
        RbBM02_ASME.TabStop = True
        RbBM02_ASME.Text = "ASME"
        RbBM02_ASME.TextAlign = ContentAlignment.TopLeft
        RbBM02_ASME.UseVisualStyleBackColor = True
        PbBM03_Conical.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbBM03_Conical.BackgroundImage = CType(resources.GetObject("PbBM03_Conical.BackgroundImage"), Image)
        PbBM03_Conical.BackgroundImageLayout = ImageLayout.Zoom
        PbBM03_Conical.Location = New Point(0, 66)
        PbBM03_Conical.Margin = New Padding(0)
        PbBM03_Conical.Name = "PbBM03_Conical"
        PbBM03_Conical.Size = New Size(105, 42)
        PbBM03_Conical.TabIndex = 42
        PbBM03_Conical.TabStop = False
        RbBM09_ASME8010.AutoSize = True
        RbBM09_ASME8010.Font = New Font("Segoe UI", 9.75F)
        RbBM09_ASME8010.Location = New Point(188, 240)
        RbBM09_ASME8010.Margin = New Padding(4, 0, 0, 0)
        RbBM09_ASME8010.Name = "RbBM09_ASME8010"
        RbBM09_ASME8010.Size = New Size(95, 21)
        RbBM09_ASME8010.TabIndex = 56
        RbBM09_ASME8010.TabStop = True
        RbBM09_ASME8010.Text = "ASME 80:10"
        RbBM09_ASME8010.TextAlign = ContentAlignment.TopLeft
        RbBM09_ASME8010.UseVisualStyleBackColor = True
        RbBM05_Elliptical.AutoSize = True
        RbBM05_Elliptical.Font = New Font("Segoe UI", 9.75F)
        RbBM05_Elliptical.Location = New Point(4, 240)
        RbBM05_Elliptical.Margin = New Padding(4, 0, 0, 0)
        RbBM05_Elliptical.Name = "RbBM05_Elliptical"
        RbBM05_Elliptical.Size = New Size(73, 21)
        RbBM05_Elliptical.TabIndex = 55
        RbBM05_Elliptical.TabStop = True
        RbBM05_Elliptical.Text = "Elliptical"
        RbBM05_Elliptical.TextAlign = ContentAlignment.TopLeft
        RbBM05_Elliptical.UseVisualStyleBackColor = True
        RbBM04_Dish.AutoSize = True
        RbBM04_Dish.Font = New Font("Segoe UI", 9.75F)
        RbBM04_Dish.Location = New Point(4, 174)
        RbBM04_Dish.Margin = New Padding(4, 0, 0, 0)
        RbBM04_Dish.Name = "RbBM04_Dish"
        RbBM04_Dish.Size = New Size(51, 21)
        RbBM04_Dish.TabIndex = 53
        RbBM04_Dish.TabStop = True
        RbBM04_Dish.Text = "Dish"
        RbBM04_Dish.TextAlign = ContentAlignment.TopLeft
        RbBM04_Dish.UseVisualStyleBackColor = True
        PbBM09_ASME8010.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbBM09_ASME8010.BackgroundImage = CType(resources.GetObject("PbBM09_ASME8010.BackgroundImage"), Image)
        PbBM09_ASME8010.BackgroundImageLayout = ImageLayout.Zoom
        PbBM09_ASME8010.Location = New Point(184, 198)
        PbBM09_ASME8010.Margin = New Padding(0)
        PbBM09_ASME8010.Name = "PbBM09_ASME8010"
        PbBM09_ASME8010.Size = New Size(105, 42)
        PbBM09_ASME8010.TabIndex = 52
        PbBM09_ASME8010.TabStop = False
        RbBM08_ASME10.AutoSize = True
        RbBM08_ASME10.Font = New Font("Segoe UI", 9.75F)
        RbBM08_ASME10.Location = New Point(188, 174)
        RbBM08_ASME10.Margin = New Padding(4, 0, 0, 0)
        RbBM08_ASME10.Name = "RbBM08_ASME10"
        RbBM08_ASME10.Size = New Size(126, 21)
        RbBM08_ASME10.TabIndex = 54
        RbBM08_ASME10.TabStop = True
        RbBM08_ASME10.Text = "ASME F&&D (10%)"
        RbBM08_ASME10.TextAlign = ContentAlignment.TopLeft
        RbBM08_ASME10.UseVisualStyleBackColor = True
        RbBM03_Conical.AutoSize = True
        RbBM03_Conical.Font = New Font("Segoe UI", 9.75F)
        RbBM03_Conical.Location = New Point(4, 108)
        RbBM03_Conical.Margin = New Padding(4, 0, 0, 0)
        RbBM03_Conical.Name = "RbBM03_Conical"
        RbBM03_Conical.Size = New Size(68, 21)
        RbBM03_Conical.TabIndex = 51
        RbBM03_Conical.TabStop = True
        RbBM03_Conical.Text = "Conical"
        RbBM03_Conical.TextAlign = ContentAlignment.TopLeft
        RbBM03_Conical.UseVisualStyleBackColor = True
    End Sub
End Class
