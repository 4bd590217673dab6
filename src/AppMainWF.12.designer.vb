Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart15()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AppMainWF))
        TB511offcenterangle3.TabIndex = 64
        TB511offcenterangle4.Location = New Point(683, 199)
        TB511offcenterangle4.Margin = New Padding(3, 1, 3, 3)
        TB511offcenterangle4.Name = "TB511offcenterangle4"
        TB511offcenterangle4.Size = New Size(134, 27)
        TB511offcenterangle4.TabIndex = 87
        LabelDriveOCD.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelDriveOCD.AutoSize = True
        LabelDriveOCD.Location = New Point(62, 168)
        LabelDriveOCD.Margin = New Padding(3, 3, 3, 0)
        LabelDriveOCD.Name = "LabelDriveOCD"
        LabelDriveOCD.Size = New Size(159, 20)
        LabelDriveOCD.TabIndex = 19
        LabelDriveOCD.Text = "Offcenter Distance (m)"
        LabelDriveOCD.TextAlign = ContentAlignment.TopRight
        TB510offcenterdistance1.Location = New Point(227, 166)
        TB510offcenterdistance1.Margin = New Padding(3, 1, 3, 3)
        TB510offcenterdistance1.Name = "TB510offcenterdistance1"
        TB510offcenterdistance1.Size = New Size(134, 27)
        TB510offcenterdistance1.TabIndex = 16
        TB510offcenterdistance2.Location = New Point(379, 166)
        TB510offcenterdistance2.Margin = New Padding(3, 1, 3, 3)
        TB510offcenterdistance2.Name = "TB510offcenterdistance2"
        TB510offcenterdistance2.Size = New Size(134, 27)
        TB510offcenterdistance2.TabIndex = 39
        TB510offcenterdistance3.Location = New Point(531, 166)
        TB510offcenterdistance3.Margin = New Padding(3, 1, 3, 3)
        TB510offcenterdistance3.Name = "TB510offcenterdistance3"
        TB510offcenterdistance3.Size = New Size(134, 27)
        TB510offcenterdistance3.TabIndex = 63
        TB510offcenterdistance4.Location = New Point(683, 166)
        TB510offcenterdistance4.Margin = New Padding(3, 1, 3, 3)
        TB510offcenterdistance4.Name = "TB510offcenterdistance4"
        TB510offcenterdistance4.Size = New Size(134, 27)
        TB510offcenterdistance4.TabIndex = 86
        LbShaftID.Anchor = AnchorStyles.Right
        LbShaftID.AutoSize = True
        LbShaftID.Location = New Point(28, 138)
        LbShaftID.Name = "LbShaftID"
        LbShaftID.Size = New Size(193, 20)
        LbShaftID.TabIndex = 202
        LbShaftID.Text = "Shaft Inside Diameter (inch)"
        LbShaftID.TextAlign = ContentAlignment.TopRight
        CbShaftID1.Location = New Point(227, 133)
        CbShaftID1.Margin = New Padding(3, 1, 3, 3)
        CbShaftID1.Name = "CbShaftID1"
        CbShaftID1.Size = New Size(134, 27)
        CbShaftID1.TabIndex = 15
        CbShaftID2.Location = New Point(379, 133)
        CbShaftID2.Margin = New Padding(3, 1, 3, 3)
        CbShaftID2.Name = "CbShaftID2"
        CbShaftID2.Size = New Size(134, 27)
        CbShaftID2.TabIndex = 38
        CbShaftID3.Location = New Point(531, 133)
        CbShaftID3.Margin = New Padding(3, 1, 3, 3)
        CbShaftID3.Name = "CbShaftID3"
        CbShaftID3.Size = New Size(134, 27)
        CbShaftID3.TabIndex = 62
        CbShaftID4.Location = New Point(683, 133)
        CbShaftID4.Margin = New Padding(3, 1, 3, 3)
        CbShaftID4.Name = "CbShaftID4"
        CbShaftID4.Size = New Size(134, 27)
        CbShaftID4.TabIndex = 85
        LB100shaftdiameter.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB100shaftdiameter.AutoSize = True
        LB100shaftdiameter.Location = New Point(85, 102)
        LB100shaftdiameter.Margin = New Padding(3, 3, 3, 0)
        LB100shaftdiameter.Name = "LB100shaftdiameter"
        LB100shaftdiameter.Size = New Size(136, 20)
        LB100shaftdiameter.TabIndex = 13
        LB100shaftdiameter.Text = "Shaft Diameter (m)"
        LB100shaftdiameter.TextAlign = ContentAlignment.TopRight
        LbMDriveType.Anchor = AnchorStyles.Right
        LbMDriveType.AutoSize = True
        LbMDriveType.Location = New Point(143, 72)
        LbMDriveType.Name = "LbMDriveType"
        LbMDriveType.Size = New Size(78, 20)
        LbMDriveType.TabIndex = 197
        LbMDriveType.Text = "Shaft Type"
        LbMDriveType.TextAlign = ContentAlignment.TopRight
        CbShaftType1.DropDownStyle = ComboBoxStyle.DropDownList
        CbShaftType1.FormattingEnabled = True
        CbShaftType1.Items.AddRange(New Object() {"Solid", "Hollow", "Square Solid", "Square Hollow"})
        CbShaftType1.Location = New Point(227, 67)
        CbShaftType1.Margin = New Padding(3, 1, 3, 3)
        CbShaftType1.Name = "CbShaftType1"
        CbShaftType1.Size = New Size(134, 28)
        CbShaftType1.TabIndex = 13
        CbShaftType2.DropDownStyle = ComboBoxStyle.DropDownList
        CbShaftType2.FormattingEnabled = True
        CbShaftType2.Items.AddRange(New Object() {"Solid", "Hollow", "Square Solid", "Square Hollow"})
        CbShaftType2.Location = New Point(379, 67)
        CbShaftType2.Margin = New Padding(3, 1, 3, 3)
        CbShaftType2.Name = "CbShaftType2"
        CbShaftType2.Size = New Size(134, 28)
        CbShaftType2.TabIndex = 36
        CbShaftType3.DropDownStyle = ComboBoxStyle.DropDownList
        CbShaftType3.FormattingEnabled = True
        CbShaftType3.Items.AddRange(New Object() {"Solid", "Hollow", "Square Solid", "Square Hollow"})
        CbShaftType3.Location = New Point(531, 67)
        CbShaftType3.Margin = New Padding(3, 1, 3, 3)
        CbShaftType3.Name = "CbShaftType3"
        CbShaftType3.Size = New Size(134, 28)
        CbShaftType3.TabIndex = 60
        CbShaftType4.DropDownStyle = ComboBoxStyle.DropDownList
        CbShaftType4.FormattingEnabled = True
        CbShaftType4.Items.AddRange(New Object() {"Solid", "Hollow", "Square Solid", "Square Hollow"})
        CbShaftType4.Location = New Point(683, 67)
        CbShaftType4.Margin = New Padding(3, 1, 3, 3)
        CbShaftType4.Name = "CbShaftType4"
        CbShaftType4.Size = New Size(134, 28)
        CbShaftType4.TabIndex = 83
        LB101shaftoffbottom.Anchor = AnchorStyles.Right
        LB101shaftoffbottom.AutoSize = True
        LB101shaftoffbottom.Location = New Point(72, 41)
        LB101shaftoffbottom.Margin = New Padding(3, 3, 3, 0)
        LB101shaftoffbottom.Name = "LB101shaftoffbottom"
        LB101shaftoffbottom.Size = New Size(149, 20)
        LB101shaftoffbottom.TabIndex = 14
        LB101shaftoffbottom.Text = "Shaft Off Bottom (m)"
        LB101shaftoffbottom.TextAlign = ContentAlignment.TopRight
        LbShaftLength.Anchor = AnchorStyles.Right
        LbShaftLength.AutoSize = True
        LbShaftLength.Location = New Point(102, 6)
        LbShaftLength.Name = "LbShaftLength"
        LbShaftLength.Size = New Size(119, 20)
        LbShaftLength.TabIndex = 160
        LbShaftLength.Text = "Shaft Length (m)"
        LbShaftLength.TextAlign = ContentAlignment.TopRight
        TbShaftLength1.Location = New Point(227, 1)
        TbShaftLength1.Margin = New Padding(3, 1, 3, 3)
        TbShaftLength1.Name = "TbShaftLength1"
        TbShaftLength1.Size = New Size(134, 27)
        TbShaftLength1.TabIndex = 11
        TbShaftLength2.Location = New Point(379, 1)
        TbShaftLength2.Margin = New Padding(3, 1, 3, 3)
        TbShaftLength2.Name = "TbShaftLength2"
        TbShaftLength2.Size = New Size(134, 27)
        TbShaftLength2.TabIndex = 34
        TbShaftLength3.Location = New Point(531, 1)
        TbShaftLength3.Margin = New Padding(3, 1, 3, 3)
        TbShaftLength3.Name = "TbShaftLength3"
        TbShaftLength3.Size = New Size(134, 27)
        TbShaftLength3.TabIndex = 58
        TbShaftLength4.Location = New Point(683, 1)
        TbShaftLength4.Margin = New Padding(3, 1, 3, 3)
        TbShaftLength4.Name = "TbShaftLength4"
        TbShaftLength4.Size = New Size(134, 27)
        TbShaftLength4.TabIndex = 81
        LbShaftAdditionalWeight.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbShaftAdditionalWeight.AutoSize = True
        LbShaftAdditionalWeight.Location = New Point(23, 262)
        LbShaftAdditionalWeight.Name = "LbShaftAdditionalWeight"
        LbShaftAdditionalWeight.Size = New Size(198, 20)
        LbShaftAdditionalWeight.TabIndex = 204
        LbShaftAdditionalWeight.Text = "Shaft Additional Weight (kg)"
        LbShaftAdditionalWeight.TextAlign = ContentAlignment.TopRight
        LbShaftTotalWeight.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbShaftTotalWeight.AutoSize = True
        LbShaftTotalWeight.Location = New Point(60, 296)
        LbShaftTotalWeight.Margin = New Padding(3, 1, 3, 0)
        LbShaftTotalWeight.Name = "LbShaftTotalWeight"
        LbShaftTotalWeight.Size = New Size(161, 20)
        LbShaftTotalWeight.TabIndex = 205
        LbShaftTotalWeight.Text = "Shaft Total Weight (kg)"
        LbShaftTotalWeight.TextAlign = ContentAlignment.TopRight
        CKdriveShaftAuto1.AutoSize = True
        CKdriveShaftAuto1.Location = New Point(227, 457)
        CKdriveShaftAuto1.Name = "CKdriveShaftAuto1"
        CKdriveShaftAuto1.Size = New Size(97, 14)
        CKdriveShaftAuto1.TabIndex = 21
        CKdriveShaftAuto1.Text = "Automatic"
        CKdriveShaftAuto1.UseVisualStyleBackColor = True
        CKdriveShaftAuto1.Visible = False
        CKdriveShaftAuto2.AutoSize = True
        CKdriveShaftAuto2.Location = New Point(379, 457)
        CKdriveShaftAuto2.Name = "CKdriveShaftAuto2"
        CKdriveShaftAuto2.Size = New Size(97, 14)
        CKdriveShaftAuto2.TabIndex = 44
        CKdriveShaftAuto2.Text = "Automatic"
        CKdriveShaftAuto2.UseVisualStyleBackColor = True
        CKdriveShaftAuto2.Visible = False
        CKdriveShaftAuto3.AutoSize = True
        CKdriveShaftAuto3.Location = New Point(531, 457)
        CKdriveShaftAuto3.Name = "CKdriveShaftAuto3"
        CKdriveShaftAuto3.Size = New Size(97, 14)
        CKdriveShaftAuto3.TabIndex = 68
        CKdriveShaftAuto3.Text = "Automatic"
        CKdriveShaftAuto3.UseVisualStyleBackColor = True
        CKdriveShaftAuto3.Visible = False
        CKdriveShaftAuto4.AutoSize = True
        CKdriveShaftAuto4.Location = New Point(683, 457)
        CKdriveShaftAuto4.Name = "CKdriveShaftAuto4"
        CKdriveShaftAuto4.Size = New Size(97, 14)
        CKdriveShaftAuto4.TabIndex = 91
        CKdriveShaftAuto4.Text = "Automatic"
        CKdriveShaftAuto4.UseVisualStyleBackColor = True
        CKdriveShaftAuto4.Visible = False
        LbDriveShaftImpellersWeight.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbDriveShaftImpellersWeight.AutoSize = True
        LbDriveShaftImpellersWeight.Location = New Point(16, 424)
        LbDriveShaftImpellersWeight.Margin = New Padding(3, 1, 3, 0)
        LbDriveShaftImpellersWeight.Name = "LbDriveShaftImpellersWeight"
        LbDriveShaftImpellersWeight.Size = New Size(205, 20)
        LbDriveShaftImpellersWeight.TabIndex = 208
        LbDriveShaftImpellersWeight.Text = "Drive + Shaft + Impellers (kg)"
        LbDriveShaftImpellersWeight.TextAlign = ContentAlignment.TopRight
        LbDriveAdditionalWeight.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbDriveAdditionalWeight.AutoSize = True
        LbDriveAdditionalWeight.Location = New Point(22, 391)
        LbDriveAdditionalWeight.Margin = New Padding(3, 1, 3, 0)
        LbDriveAdditionalWeight.Name = "LbDriveAdditionalWeight"
        LbDriveAdditionalWeight.Size = New Size(199, 20)
        LbDriveAdditionalWeight.TabIndex = 207
        LbDriveAdditionalWeight.Text = "Drive Additional Weight (kg)"
        LbDriveAdditionalWeight.TextAlign = ContentAlignment.TopRight
        LbDriveWeight.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbDriveWeight.AutoSize = True
        LbDriveWeight.Location = New Point(96, 358)
        LbDriveWeight.Margin = New Padding(3, 1, 3, 0)
        LbDriveWeight.Name = "LbDriveWeight"
        LbDriveWeight.Size = New Size(125, 20)
        LbDriveWeight.TabIndex = 206
        LbDriveWeight.Text = "Drive Weight (kg)"
        LbDriveWeight.TextAlign = ContentAlignment.TopRight
        TbDriveAdditionalWeight1.Location = New Point(227, 391)
        TbDriveAdditionalWeight1.Margin = New Padding(3, 1, 3, 3)
        TbDriveAdditionalWeight1.Name = "TbDriveAdditionalWeight1"
        TbDriveAdditionalWeight1.Size = New Size(134, 27)
        TbDriveAdditionalWeight1.TabIndex = 217
        TbDriveAdditionalWeight2.Location = New Point(379, 391)
        TbDriveAdditionalWeight2.Margin = New Padding(3, 1, 3, 3)
        TbDriveAdditionalWeight2.Name = "TbDriveAdditionalWeight2"
        TbDriveAdditionalWeight2.Size = New Size(134, 27)
        TbDriveAdditionalWeight2.TabIndex = 218
        TbDriveAdditionalWeight3.Location = New Point(531, 391)
        TbDriveAdditionalWeight3.Margin = New Padding(3, 1, 3, 3)
        TbDriveAdditionalWeight3.Name = "TbDriveAdditionalWeight3"
        TbDriveAdditionalWeight3.Size = New Size(134, 27)
        TbDriveAdditionalWeight3.TabIndex = 219
        TbDriveAdditionalWeight4.Location = New Point(683, 391)
        TbDriveAdditionalWeight4.Margin = New Padding(3, 1, 3, 3)
        TbDriveAdditionalWeight4.Name = "TbDriveAdditionalWeight4"
        TbDriveAdditionalWeight4.Size = New Size(134, 27)
        TbDriveAdditionalWeight4.TabIndex = 220
        TbDriveWeight1.Location = New Point(227, 358)
        TbDriveWeight1.Margin = New Padding(3, 1, 3, 3)
        TbDriveWeight1.Name = "TbDriveWeight1"
        TbDriveWeight1.Size = New Size(134, 27)
        TbDriveWeight1.TabIndex = 213
        TbDriveWeight2.Location = New Point(379, 358)
        TbDriveWeight2.Margin = New Padding(3, 1, 3, 3)
        TbDriveWeight2.Name = "TbDriveWeight2"
        TbDriveWeight2.Size = New Size(134, 27)
        TbDriveWeight2.TabIndex = 214
        TbDriveWeight3.Location = New Point(531, 358)
        TbDriveWeight3.Margin = New Padding(3, 1, 3, 3)
        TbDriveWeight3.Name = "TbDriveWeight3"
        TbDriveWeight3.Size = New Size(134, 27)
        TbDriveWeight3.TabIndex = 215
        TbDriveWeight4.Location = New Point(683, 358)
        TbDriveWeight4.Margin = New Padding(3, 1, 3, 3)
        TbDriveWeight4.Name = "TbDriveWeight4"
        TbDriveWeight4.Size = New Size(134, 27)
        TbDriveWeight4.TabIndex = 216
        BtnSwapDrive34.BackgroundImage = CType(resources.GetObject("BtnSwapDrive34.BackgroundImage"), Image)
        BtnSwapDrive34.BackgroundImageLayout = ImageLayout.Stretch
        BtnSwapDrive34.FlatAppearance.BorderColor = Color.White
        BtnSwapDrive34.FlatAppearance.BorderSize = 0
        BtnSwapDrive34.FlatStyle = FlatStyle.Flat
        BtnSwapDrive34.Location = New Point(630, 20)
        BtnSwapDrive34.Name = "BtnSwapDrive34"
        BtnSwapDrive34.Size = New Size(24, 12)
        BtnSwapDrive34.TabIndex = 94
        BtnSwapDrive34.TextImageRelation = TextImageRelation.ImageAboveText
        BtnSwapDrive34.UseVisualStyleBackColor = True
        BtnSwapDrive23.BackgroundImage = CType(resources.GetObject("BtnSwapDrive23.BackgroundImage"), Image)
        BtnSwapDrive23.BackgroundImageLayout = ImageLayout.Stretch
        BtnSwapDrive23.FlatAppearance.BorderColor = Color.White
        BtnSwapDrive23.FlatAppearance.BorderSize = 0
        BtnSwapDrive23.FlatStyle = FlatStyle.Flat
        BtnSwapDrive23.Location = New Point(480, 20)
        BtnSwapDrive23.Name = "BtnSwapDrive23"
        BtnSwapDrive23.Size = New Size(24, 12)
        BtnSwapDrive23.TabIndex = 93
        BtnSwapDrive23.TextImageRelation = TextImageRelation.ImageAboveText
        BtnSwapDrive23.UseVisualStyleBackColor = True
        BtnSwapDrive12.BackgroundImage = CType(resources.GetObject("BtnSwapDrive12.BackgroundImage"), Image)
        BtnSwapDrive12.BackgroundImageLayout = ImageLayout.Stretch
        BtnSwapDrive12.FlatAppearance.BorderColor = Color.White
        BtnSwapDrive12.FlatAppearance.BorderSize = 0
        BtnSwapDrive12.FlatStyle = FlatStyle.Flat
        BtnSwapDrive12.Location = New Point(330, 20)
        BtnSwapDrive12.Name = "BtnSwapDrive12"
        BtnSwapDrive12.Size = New Size(24, 12)
        BtnSwapDrive12.TabIndex = 92
        BtnSwapDrive12.TextImageRelation = TextImageRelation.ImageAboveText
        BtnSwapDrive12.UseVisualStyleBackColor = True
        BtnMechanical.Location = New Point(780, 6)
        BtnMechanical.Name = "BtnMechanical"
        BtnMechanical.Size = New Size(96, 32)
        BtnMechanical.TabIndex = 96
        BtnMechanical.Text = "Results"
        BtnMechanical.UseVisualStyleBackColor = True
        TlpDrivesTop.ColumnCount = 5
        TlpDrivesTop.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 26.16F))
        TlpDrivesTop.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17.79F))
        TlpDrivesTop.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17.79F))
        TlpDrivesTop.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17.79F))
        TlpDrivesTop.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 20.47F))
        TlpDrivesTop.Controls.Add(Me.CbShaftDesignMethod4, 4, 8)
        TlpDrivesTop.Controls.Add(Me.CbShaftDesignMethod3, 3, 8)
        TlpDrivesTop.Controls.Add(Me.CbShaftDesignMethod2, 2, 8)
        TlpDrivesTop.Controls.Add(Me.CbShaftDesignMethod1, 1, 8)
        TlpDrivesTop.Controls.Add(Me.TBDriveName2, 2, 2)
        TlpDrivesTop.Controls.Add(Me.TBDriveName1, 1, 2)
        TlpDrivesTop.Controls.Add(Me.CKDrivesSet4, 4, 0)
        TlpDrivesTop.Controls.Add(Me.CKDrivesSet3, 3, 0)
        TlpDrivesTop.Controls.Add(Me.CKDrivesSet2, 2, 0)
        TlpDrivesTop.Controls.Add(Me.LabelDrivesCaption, 0, 0)
        TlpDrivesTop.Controls.Add(Me.LabelDrivesStyle, 0, 1)
        TlpDrivesTop.Controls.Add(Me.LabelDriveName, 0, 2)
        TlpDrivesTop.Controls.Add(Me.LabelDriveMotorkW, 0, 3)
        TlpDrivesTop.Controls.Add(Me.LabelDriveMaxLoad, 0, 4)
        TlpDrivesTop.Controls.Add(Me.TB508maximumload1, 1, 4)
        TlpDrivesTop.Controls.Add(Me.CBDriveStyle1, 1, 1)
        TlpDrivesTop.Controls.Add(Me.TB508maximumload2, 2, 4)
        TlpDrivesTop.Controls.Add(Me.CBDriveStyle2, 2, 1)
        TlpDrivesTop.Controls.Add(Me.CBDriveStyle3, 3, 1)
        TlpDrivesTop.Controls.Add(Me.CBDriveStyle4, 4, 1)
        TlpDrivesTop.Controls.Add(Me.TBDriveName3, 3, 2)
        TlpDrivesTop.Controls.Add(Me.TBDriveName4, 4, 2)
        TlpDrivesTop.Controls.Add(Me.TB508maximumload3, 3, 4)
        TlpDrivesTop.Controls.Add(Me.TB508maximumload4, 4, 4)
        TlpDrivesTop.Controls.Add(Me.LabelDriveRotation, 0, 7)
        TlpDrivesTop.Controls.Add(Me.CBrotation1, 1, 7)
        TlpDrivesTop.Controls.Add(Me.CBrotation2, 2, 7)
        TlpDrivesTop.Controls.Add(Me.CBrotation3, 3, 7)
        TlpDrivesTop.Controls.Add(Me.CBrotation4, 4, 7)
        TlpDrivesTop.Controls.Add(Me.LabelDriveSpeedRPS, 0, 6)
        TlpDrivesTop.Controls.Add(Me.TB062revspeed1, 1, 6)
        TlpDrivesTop.Controls.Add(Me.TB062revspeed2, 2, 6)
        TlpDrivesTop.Controls.Add(Me.TB062revspeed3, 3, 6)
        TlpDrivesTop.Controls.Add(Me.TB062revspeed4, 4, 6)
        TlpDrivesTop.Controls.Add(Me.LbDriveSpeedInRPM, 0, 5)
        TlpDrivesTop.Controls.Add(Me.LbDrivesMainDrive, 1, 0)
        TlpDrivesTop.Controls.Add(Me.CbRPMspeed1, 1, 5)
        TlpDrivesTop.Controls.Add(Me.CbRPMspeed2, 2, 5)
        TlpDrivesTop.Controls.Add(Me.CbRPMspeed3, 3, 5)
        TlpDrivesTop.Controls.Add(Me.CbRPMspeed4, 4, 5)
        TlpDrivesTop.Controls.Add(Me.CB059motorkw1, 1, 3)
        TlpDrivesTop.Controls.Add(Me.CB059motorkw2, 2, 3)
        TlpDrivesTop.Controls.Add(Me.CB059motorkw3, 3, 3)
        TlpDrivesTop.Controls.Add(Me.CB059motorkw4, 4, 3)
        TlpDrivesTop.Controls.Add(Me.LabelShaftDesign, 0, 8)
        TlpDrivesTop.Controls.Add(Me.LabelDriveShaftSupport, 0, 9)
        TlpDrivesTop.Controls.Add(Me.CKdriveSteadyBearing1, 1, 9)
        TlpDrivesTop.Controls.Add(Me.CKdriveSteadyBearing2, 2, 9)
        TlpDrivesTop.Controls.Add(Me.CKdriveSteadyBearing3, 3, 9)
        TlpDrivesTop.Controls.Add(Me.CKdriveSteadyBearing4, 4, 9)
        TlpDrivesTop.Controls.Add(Me.LblShaftDesignTorque, 0, 11)
        TlpDrivesTop.Controls.Add(Me.LbAdjustShaftLength, 0, 10)
        TlpDrivesTop.Controls.Add(Me.CbShaftTorque1, 1, 11)
        TlpDrivesTop.Controls.Add(Me.CkAutoAdjustShaftLength1, 1, 10)
        TlpDrivesTop.Controls.Add(Me.CbShaftTorque2, 2, 11)
        TlpDrivesTop.Controls.Add(Me.CkAutoAdjustShaftLength2, 2, 10)
        TlpDrivesTop.Controls.Add(Me.CbShaftTorque3, 3, 11)
        TlpDrivesTop.Controls.Add(Me.CkAutoAdjustShaftLength3, 3, 10)
        TlpDrivesTop.Controls.Add(Me.CbShaftTorque4, 4, 11)
        TlpDrivesTop.Controls.Add(Me.CkAutoAdjustShaftLength4, 4, 10)
        TlpDrivesTop.Location = New Point(2, 10)
        TlpDrivesTop.Name = "TlpDrivesTop"
        TlpDrivesTop.RowCount = 12
        TlpDrivesTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesTop.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesTop.Size = New Size(860, 396)
        TlpDrivesTop.TabIndex = 0
        CbShaftDesignMethod4.DropDownStyle = ComboBoxStyle.DropDownList
        CbShaftDesignMethod4.DropDownWidth = 240
        CbShaftDesignMethod4.FormattingEnabled = True
        CbShaftDesignMethod4.Items.AddRange(New Object() {"Specify", "Automatic", "Auto StdBrng", "Auto No StdBrng"})
        CbShaftDesignMethod4.Location = New Point(683, 267)
        CbShaftDesignMethod4.MaximumSize = New Size(140, 0)
        CbShaftDesignMethod4.MinimumSize = New Size(134, 0)
        CbShaftDesignMethod4.Name = "CbShaftDesignMethod4"
        CbShaftDesignMethod4.Size = New Size(134, 28)
        CbShaftDesignMethod4.TabIndex = 77
        CbShaftDesignMethod3.DropDownStyle = ComboBoxStyle.DropDownList
        CbShaftDesignMethod3.DropDownWidth = 240
        CbShaftDesignMethod3.FormattingEnabled = True
        CbShaftDesignMethod3.Items.AddRange(New Object() {"Specify", "Automatic", "Auto StdBrng", "Auto No StdBrng"})
        CbShaftDesignMethod3.Location = New Point(531, 267)
        CbShaftDesignMethod3.MaximumSize = New Size(140, 0)
        CbShaftDesignMethod3.MinimumSize = New Size(134, 0)
        CbShaftDesignMethod3.Name = "CbShaftDesignMethod3"
        CbShaftDesignMethod3.Size = New Size(134, 28)
        CbShaftDesignMethod3.TabIndex = 54
        CbShaftDesignMethod2.DropDownStyle = ComboBoxStyle.DropDownList
        CbShaftDesignMethod2.DropDownWidth = 240
        CbShaftDesignMethod2.FormattingEnabled = True
        CbShaftDesignMethod2.Items.AddRange(New Object() {"Specify", "Automatic", "Auto StdBrng", "Auto No StdBrng"})
        CbShaftDesignMethod2.Location = New Point(379, 267)
        CbShaftDesignMethod2.MaximumSize = New Size(140, 0)
        CbShaftDesignMethod2.MinimumSize = New Size(134, 0)
        CbShaftDesignMethod2.Name = "CbShaftDesignMethod2"
        CbShaftDesignMethod2.Size = New Size(134, 28)
        CbShaftDesignMethod2.TabIndex = 30
        CbShaftDesignMethod1.DropDownStyle = ComboBoxStyle.DropDownList
        CbShaftDesignMethod1.DropDownWidth = 134
        CbShaftDesignMethod1.FormattingEnabled = True
        CbShaftDesignMethod1.Items.AddRange(New Object() {"Specify", "Automatic", "Auto StdBrng", "Auto No StdBrng"})
        CbShaftDesignMethod1.Location = New Point(227, 267)
        CbShaftDesignMethod1.MaximumSize = New Size(140, 0)
        CbShaftDesignMethod1.MinimumSize = New Size(134, 0)
        CbShaftDesignMethod1.Name = "CbShaftDesignMethod1"
        CbShaftDesignMethod1.Size = New Size(134, 28)
        CbShaftDesignMethod1.TabIndex = 7
        TBDriveName2.Location = New Point(379, 69)
        TBDriveName2.Name = "TBDriveName2"
        TBDriveName2.Size = New Size(134, 27)
        TBDriveName2.TabIndex = 24
        TBDriveName1.Location = New Point(227, 69)
        TBDriveName1.Name = "TBDriveName1"
        TBDriveName1.Size = New Size(134, 27)
        TBDriveName1.TabIndex = 1
        CKDrivesSet4.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        CKDrivesSet4.AutoSize = True
        CKDrivesSet4.Location = New Point(683, 6)
        CKDrivesSet4.Margin = New Padding(3, 4, 3, 3)
        CKDrivesSet4.Name = "CKDrivesSet4"
        CKDrivesSet4.Size = New Size(75, 24)
        CKDrivesSet4.TabIndex = 69
        CKDrivesSet4.Text = "Drive 4"
        CKDrivesSet4.UseVisualStyleBackColor = True
        CKDrivesSet3.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        CKDrivesSet3.AutoSize = True
        CKDrivesSet3.Location = New Point(531, 6)
        CKDrivesSet3.Margin = New Padding(3, 4, 3, 3)
        CKDrivesSet3.Name = "CKDrivesSet3"
        CKDrivesSet3.Size = New Size(75, 24)
        CKDrivesSet3.TabIndex = 46
        CKDrivesSet3.Text = "Drive 3"
        CKDrivesSet3.UseVisualStyleBackColor = True
        CKDrivesSet2.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        CKDrivesSet2.AutoSize = True
        CKDrivesSet2.Location = New Point(379, 6)
        CKDrivesSet2.Margin = New Padding(3, 4, 3, 3)
        CKDrivesSet2.Name = "CKDrivesSet2"
        CKDrivesSet2.Size = New Size(75, 24)
        CKDrivesSet2.TabIndex = 22
        CKDrivesSet2.Text = "Drive 2"
        CKDrivesSet2.UseVisualStyleBackColor = True
        LabelDrivesCaption.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelDrivesCaption.AutoSize = True
        LabelDrivesCaption.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LabelDrivesCaption.Location = New Point(168, 3)
        LabelDrivesCaption.Margin = New Padding(3, 3, 3, 0)
        LabelDrivesCaption.Name = "LabelDrivesCaption"
        LabelDrivesCaption.Size = New Size(53, 20)
        LabelDrivesCaption.TabIndex = 104
        LabelDrivesCaption.Text = "Drives"
        LabelDrivesCaption.TextAlign = ContentAlignment.TopRight
        LabelDrivesStyle.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelDrivesStyle.AutoSize = True
        LabelDrivesStyle.Location = New Point(180, 36)
        LabelDrivesStyle.Margin = New Padding(3, 3, 3, 0)
        LabelDrivesStyle.Name = "LabelDrivesStyle"
        LabelDrivesStyle.Size = New Size(41, 20)
        LabelDrivesStyle.TabIndex = 105
        LabelDrivesStyle.Text = "Style"
        LabelDrivesStyle.TextAlign = ContentAlignment.TopRight
        LabelDriveName.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelDriveName.AutoSize = True
        LabelDriveName.Location = New Point(133, 69)
        LabelDriveName.Margin = New Padding(3, 3, 3, 0)
        LabelDriveName.Name = "LabelDriveName"
        LabelDriveName.Size = New Size(88, 20)
        LabelDriveName.TabIndex = 31
        LabelDriveName.Text = "Drive Name"
        LabelDriveName.TextAlign = ContentAlignment.TopRight
        LabelDriveMotorkW.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelDriveMotorkW.AutoSize = True
        LabelDriveMotorkW.Location = New Point(136, 102)
        LabelDriveMotorkW.Margin = New Padding(3, 3, 3, 0)
        LabelDriveMotorkW.Name = "LabelDriveMotorkW"
        LabelDriveMotorkW.Size = New Size(85, 20)
        LabelDriveMotorkW.TabIndex = 3
        LabelDriveMotorkW.Text = "Motor (kW)"
        LabelDriveMotorkW.TextAlign = ContentAlignment.TopRight
        LabelDriveMaxLoad.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelDriveMaxLoad.AutoSize = True
        LabelDriveMaxLoad.Location = New Point(83, 135)
        LabelDriveMaxLoad.Margin = New Padding(3, 3, 3, 0)
        LabelDriveMaxLoad.Name = "LabelDriveMaxLoad"
        LabelDriveMaxLoad.Size = New Size(138, 20)
        LabelDriveMaxLoad.TabIndex = 7
        LabelDriveMaxLoad.Text = "Maximum Load (%)"
        LabelDriveMaxLoad.TextAlign = ContentAlignment.TopRight
        TB508maximumload1.Location = New Point(227, 135)
        TB508maximumload1.Name = "TB508maximumload1"
        TB508maximumload1.Size = New Size(134, 27)
        TB508maximumload1.TabIndex = 3
        CBDriveStyle1.DropDownStyle = ComboBoxStyle.DropDownList
        CBDriveStyle1.FormattingEnabled = True
        CBDriveStyle1.Items.AddRange(New Object() {"Top Entering", "Bottom Entering", "Side Entering"})
        CBDriveStyle1.Location = New Point(227, 36)
        CBDriveStyle1.Name = "CBDriveStyle1"
        CBDriveStyle1.Size = New Size(134, 28)
        CBDriveStyle1.TabIndex = 0
        TB508maximumload2.Location = New Point(379, 135)
        TB508maximumload2.Name = "TB508maximumload2"
        TB508maximumload2.Size = New Size(134, 27)
        TB508maximumload2.TabIndex = 26
        CBDriveStyle2.DropDownStyle = ComboBoxStyle.DropDownList
        CBDriveStyle2.FormattingEnabled = True
        CBDriveStyle2.Items.AddRange(New Object() {"Top Entering", "Bottom Entering", "Side Entering"})
        CBDriveStyle2.Location = New Point(379, 36)
        CBDriveStyle2.Name = "CBDriveStyle2"
        CBDriveStyle2.Size = New Size(134, 28)
        CBDriveStyle2.TabIndex = 23
        CBDriveStyle3.DropDownStyle = ComboBoxStyle.DropDownList
        CBDriveStyle3.FormattingEnabled = True
        CBDriveStyle3.Items.AddRange(New Object() {"Top Entering", "Bottom Entering", "Side Entering"})
        CBDriveStyle3.Location = New Point(531, 36)
        CBDriveStyle3.Name = "CBDriveStyle3"
        CBDriveStyle3.Size = New Size(134, 28)
        CBDriveStyle3.TabIndex = 47
        CBDriveStyle4.DropDownStyle = ComboBoxStyle.DropDownList
        CBDriveStyle4.FormattingEnabled = True
        CBDriveStyle4.Items.AddRange(New Object() {"Top Entering", "Bottom Entering", "Side Entering"})
        CBDriveStyle4.Location = New Point(683, 36)
        CBDriveStyle4.Name = "CBDriveStyle4"
        CBDriveStyle4.Size = New Size(134, 28)
        CBDriveStyle4.TabIndex = 70
        TBDriveName3.Location = New Point(531, 69)
        TBDriveName3.Name = "TBDriveName3"
        TBDriveName3.Size = New Size(134, 27)
        TBDriveName3.TabIndex = 48
        TBDriveName4.Location = New Point(683, 69)
        TBDriveName4.Name = "TBDriveName4"
        TBDriveName4.Size = New Size(134, 27)
        TBDriveName4.TabIndex = 71
        TB508maximumload3.Location = New Point(531, 135)
        TB508maximumload3.Name = "TB508maximumload3"
        TB508maximumload3.Size = New Size(134, 27)
        TB508maximumload3.TabIndex = 50
        TB508maximumload4.Location = New Point(683, 135)
        TB508maximumload4.Name = "TB508maximumload4"
        TB508maximumload4.Size = New Size(134, 27)
        TB508maximumload4.TabIndex = 73
        LabelDriveRotation.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelDriveRotation.AutoSize = True
        LabelDriveRotation.Location = New Point(155, 234)
        LabelDriveRotation.Margin = New Padding(3, 3, 3, 0)
        LabelDriveRotation.Name = "LabelDriveRotation"
        LabelDriveRotation.Size = New Size(66, 20)
        LabelDriveRotation.TabIndex = 106
        LabelDriveRotation.Text = "Rotation"
        LabelDriveRotation.TextAlign = ContentAlignment.TopRight
        CBrotation1.DropDownStyle = ComboBoxStyle.DropDownList
        CBrotation1.FormattingEnabled = True
        CBrotation1.Items.AddRange(New Object() {"Clockwise", "Counter CW"})
        CBrotation1.Location = New Point(227, 234)
        CBrotation1.Name = "CBrotation1"
        CBrotation1.Size = New Size(134, 28)
        CBrotation1.TabIndex = 6
        CBrotation2.DropDownStyle = ComboBoxStyle.DropDownList
        CBrotation2.FormattingEnabled = True
        CBrotation2.Items.AddRange(New Object() {"Clockwise", "Counter CW"})
        CBrotation2.Location = New Point(379, 234)
        CBrotation2.Name = "CBrotation2"
        CBrotation2.Size = New Size(134, 28)
        CBrotation2.TabIndex = 29
        CBrotation3.DropDownStyle = ComboBoxStyle.DropDownList
        CBrotation3.FormattingEnabled = True
        CBrotation3.Items.AddRange(New Object() {"Clockwise", "Counter CW"})
        CBrotation3.Location = New Point(531, 234)
        CBrotation3.Name = "CBrotation3"
        CBrotation3.Size = New Size(134, 28)
        CBrotation3.TabIndex = 53
        CBrotation4.DropDownStyle = ComboBoxStyle.DropDownList
        CBrotation4.FormattingEnabled = True
        CBrotation4.Items.AddRange(New Object() {"Clockwise", "Counter CW"})
        CBrotation4.Location = New Point(683, 234)
        CBrotation4.Name = "CBrotation4"
        CBrotation4.Size = New Size(134, 28)
        CBrotation4.TabIndex = 76
        LabelDriveSpeedRPS.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelDriveSpeedRPS.AutoSize = True
        LabelDriveSpeedRPS.Location = New Point(136, 201)
        LabelDriveSpeedRPS.Margin = New Padding(3, 3, 3, 0)
        LabelDriveSpeedRPS.Name = "LabelDriveSpeedRPS"
        LabelDriveSpeedRPS.Size = New Size(85, 20)
        LabelDriveSpeedRPS.TabIndex = 5
        LabelDriveSpeedRPS.Text = "Speed (1/s)"
        LabelDriveSpeedRPS.TextAlign = ContentAlignment.TopRight
        TB062revspeed1.Location = New Point(227, 201)
        TB062revspeed1.Name = "TB062revspeed1"
        TB062revspeed1.Size = New Size(134, 27)
        TB062revspeed1.TabIndex = 5
        TB062revspeed2.Location = New Point(379, 201)
        TB062revspeed2.Name = "TB062revspeed2"
        TB062revspeed2.Size = New Size(134, 27)
        TB062revspeed2.TabIndex = 28
        TB062revspeed3.Location = New Point(531, 201)
        TB062revspeed3.Name = "TB062revspeed3"
        TB062revspeed3.Size = New Size(134, 27)
        TB062revspeed3.TabIndex = 52
        TB062revspeed4.Location = New Point(683, 201)
        TB062revspeed4.Name = "TB062revspeed4"
        TB062revspeed4.Size = New Size(134, 27)
        TB062revspeed4.TabIndex = 75
        LbDriveSpeedInRPM.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbDriveSpeedInRPM.AutoSize = True
        LbDriveSpeedInRPM.Location = New Point(126, 168)
        LbDriveSpeedInRPM.Margin = New Padding(3, 3, 3, 0)
        LbDriveSpeedInRPM.Name = "LbDriveSpeedInRPM"
        LbDriveSpeedInRPM.Size = New Size(95, 20)
        LbDriveSpeedInRPM.TabIndex = 156
        LbDriveSpeedInRPM.Text = "Speed (RPM)"
        LbDriveSpeedInRPM.TextAlign = ContentAlignment.TopRight
        LbDrivesMainDrive.Anchor = AnchorStyles.Left
        LbDrivesMainDrive.AutoSize = True
        LbDrivesMainDrive.Location = New Point(227, 6)
        LbDrivesMainDrive.Name = "LbDrivesMainDrive"
        LbDrivesMainDrive.Size = New Size(81, 20)
        LbDrivesMainDrive.TabIndex = 157
        LbDrivesMainDrive.Text = "Main Drive"
        CbRPMspeed1.CausesValidation = False
        CbRPMspeed1.FormattingEnabled = True
    End Sub
End Class
