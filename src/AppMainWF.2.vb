Option Explicit On
Partial Public Class AppMainWF
    Inherits Form

    <DebuggerStepThrough()>
    Private Sub InitializeComponentPart14()

        LbGassedLevelValue.TabIndex = 75
        LbGassedLevelValue.Text = "LbGassedLevelValue"
        'LbAveragePcaption
        LbAveragePcaption.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        LbAveragePcaption.AutoSize = True
        LbAveragePcaption.Location = New Point(105, 187)
        LbAveragePcaption.Margin = New Padding(3, 3, 3, 0)
        LbAveragePcaption.Name = "LbAveragePcaption"
        LbAveragePcaption.Size = New Size(168, 20)
        LbAveragePcaption.TabIndex = 62
        LbAveragePcaption.Text = " Average Pressure (Atm)"
        LbAveragePcaption.TextAlign = ContentAlignment.TopRight
        'LbAveragePvalue
        LbAveragePvalue.BorderStyle = BorderStyle.FixedSingle
        LbAveragePvalue.Location = New Point(279, 187)
        LbAveragePvalue.Margin = New Padding(3, 3, 3, 0)
        LbAveragePvalue.Name = "LbAveragePvalue"
        LbAveragePvalue.Size = New Size(169, 25)
        LbAveragePvalue.TabIndex = 63
        LbAveragePvalue.Text = "LbAveragePvalue"
        'LbBottomPcaption
        LbBottomPcaption.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        LbBottomPcaption.AutoSize = True
        LbBottomPcaption.Location = New Point(97, 218)
        LbBottomPcaption.Margin = New Padding(3, 3, 3, 0)
        LbBottomPcaption.Name = "LbBottomPcaption"
        LbBottomPcaption.Size = New Size(176, 20)
        LbBottomPcaption.TabIndex = 61
        LbBottomPcaption.Text = "Pressure at Bottom (Atm)"
        LbBottomPcaption.TextAlign = ContentAlignment.TopRight
        'LbBottomPValue
        LbBottomPValue.BorderStyle = BorderStyle.FixedSingle
        LbBottomPValue.Location = New Point(279, 218)
        LbBottomPValue.Margin = New Padding(3, 3, 3, 0)
        LbBottomPValue.Name = "LbBottomPValue"
        LbBottomPValue.Size = New Size(169, 25)
        LbBottomPValue.TabIndex = 64
        LbBottomPValue.Text = "LbBottomPValue"
        'LbLiqWt
        LbLiqWt.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        LbLiqWt.AutoSize = True
        LbLiqWt.Location = New Point(142, 249)
        LbLiqWt.Margin = New Padding(3, 3, 3, 0)
        LbLiqWt.Name = "LbLiqWt"
        LbLiqWt.Size = New Size(131, 20)
        LbLiqWt.TabIndex = 76
        LbLiqWt.Text = "Liquid Weight (kg)"
        LbLiqWt.TextAlign = ContentAlignment.TopRight
        'LbLiqWtValue
        LbLiqWtValue.BorderStyle = BorderStyle.FixedSingle
        LbLiqWtValue.Location = New Point(279, 249)
        LbLiqWtValue.Margin = New Padding(3, 3, 3, 0)
        LbLiqWtValue.Name = "LbLiqWtValue"
        LbLiqWtValue.Size = New Size(169, 25)
        LbLiqWtValue.TabIndex = 78
        LbLiqWtValue.Text = "LbLiqWtValue"
        'LbMixWtValue
        LbMixWtValue.BorderStyle = BorderStyle.FixedSingle
        LbMixWtValue.Location = New Point(279, 280)
        LbMixWtValue.Margin = New Padding(3, 3, 3, 0)
        LbMixWtValue.Name = "LbMixWtValue"
        LbMixWtValue.Size = New Size(169, 25)
        LbMixWtValue.TabIndex = 79
        LbMixWtValue.Text = "LbMixWtValue"
        'LbLevelIndicator2
        LbLevelIndicator2.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        LbLevelIndicator2.AutoSize = True
        LbLevelIndicator2.Location = New Point(66, 373)
        LbLevelIndicator2.Margin = New Padding(3, 3, 3, 0)
        LbLevelIndicator2.Name = "LbLevelIndicator2"
        LbLevelIndicator2.Size = New Size(207, 20)
        LbLevelIndicator2.TabIndex = 83
        LbLevelIndicator2.Text = "Additional Level Indicator (m)"
        LbLevelIndicator2.TextAlign = ContentAlignment.TopRight
        'TbLevelIndicator2
        TbLevelIndicator2.Location = New Point(279, 373)
        TbLevelIndicator2.Margin = New Padding(3, 3, 3, 0)
        TbLevelIndicator2.Name = "TbLevelIndicator2"
        TbLevelIndicator2.Size = New Size(169, 27)
        TbLevelIndicator2.TabIndex = 6
        'LbLevelIndicator1
        LbLevelIndicator1.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        LbLevelIndicator1.AutoSize = True
        LbLevelIndicator1.Location = New Point(66, 342)
        LbLevelIndicator1.Margin = New Padding(3, 3, 3, 0)
        LbLevelIndicator1.Name = "LbLevelIndicator1"
        LbLevelIndicator1.Size = New Size(207, 20)
        LbLevelIndicator1.TabIndex = 82
        LbLevelIndicator1.Text = "Additional Level Indicator (m)"
        LbLevelIndicator1.TextAlign = ContentAlignment.TopRight
        'TbLevelIndicator1
        TbLevelIndicator1.Location = New Point(279, 342)
        TbLevelIndicator1.Margin = New Padding(3, 3, 3, 0)
        TbLevelIndicator1.Name = "TbLevelIndicator1"
        TbLevelIndicator1.Size = New Size(169, 27)
        TbLevelIndicator1.TabIndex = 5
        'LbMixWt
        LbMixWt.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        LbMixWt.AutoSize = True
        LbMixWt.Location = New Point(133, 280)
        LbMixWt.Margin = New Padding(3, 3, 3, 0)
        LbMixWt.Name = "LbMixWt"
        LbMixWt.Size = New Size(140, 20)
        LbMixWt.TabIndex = 77
        LbMixWt.Text = "Mixture Weight (kg)"
        LbMixWt.TextAlign = ContentAlignment.TopRight
        'LblFillTopHead
        LblFillTopHead.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        LblFillTopHead.AutoSize = True
        LblFillTopHead.Location = New Point(96, 311)
        LblFillTopHead.Margin = New Padding(3, 3, 3, 0)
        LblFillTopHead.Name = "LblFillTopHead"
        LblFillTopHead.Size = New Size(177, 20)
        LblFillTopHead.TabIndex = 84
        LblFillTopHead.Text = "Fill Top Head With Liquid"
        LblFillTopHead.TextAlign = ContentAlignment.TopRight
        'CkFillTopHeadAllowed
        CkFillTopHeadAllowed.AutoCheck = False
        CkFillTopHeadAllowed.Location = New Point(279, 311)
        CkFillTopHeadAllowed.Name = "CkFillTopHeadAllowed"
        CkFillTopHeadAllowed.Size = New Size(187, 25)
        CkFillTopHeadAllowed.TabIndex = 4
        CkFillTopHeadAllowed.Text = "Allowed"
        CkFillTopHeadAllowed.UseVisualStyleBackColor = True
        'Label16
        Label16.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        Label16.AutoSize = True
        Label16.Location = New Point(150, 588)
        Label16.Margin = New Padding(3, 1, 3, 0)
        Label16.Name = "Label16"
        Label16.Size = New Size(123, 20)
        Label16.TabIndex = 93
        Label16.Text = "Reaction 2 Name"
        Label16.TextAlign = ContentAlignment.TopRight
        Label16.Visible = False
        'TbReaction2Name
        TbReaction2Name.Location = New Point(279, 590)
        TbReaction2Name.Margin = New Padding(3, 3, 3, 0)
        TbReaction2Name.Name = "TbReaction2Name"
        TbReaction2Name.Size = New Size(169, 27)
        TbReaction2Name.TabIndex = 14
        TbReaction2Name.Visible = False
        'Label12
        Label12.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        Label12.AutoSize = True
        Label12.Location = New Point(524, 588)
        Label12.Margin = New Padding(0, 1, 3, 0)
        Label12.Name = "Label12"
        Label12.Size = New Size(145, 20)
        Label12.TabIndex = 87
        Label12.Text = "Time Constant R2 (s)"
        Label12.TextAlign = ContentAlignment.TopRight
        Label12.Visible = False
        'TbReaction2Time
        TbReaction2Time.Location = New Point(675, 590)
        TbReaction2Time.Margin = New Padding(3, 3, 3, 0)
        TbReaction2Time.Name = "TbReaction2Time"
        TbReaction2Time.Size = New Size(140, 27)
        TbReaction2Time.TabIndex = 15
        TbReaction2Time.Visible = False
        'Label14
        Label14.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        Label14.AutoSize = True
        Label14.Location = New Point(150, 557)
        Label14.Margin = New Padding(3, 1, 3, 0)
        Label14.Name = "Label14"
        Label14.Size = New Size(123, 20)
        Label14.TabIndex = 92
        Label14.Text = "Reaction 1 Name"
        Label14.TextAlign = ContentAlignment.TopRight
        Label14.Visible = False
        'TbReaction1Name
        TbReaction1Name.Location = New Point(279, 559)
        TbReaction1Name.Margin = New Padding(3, 3, 3, 0)
        TbReaction1Name.Name = "TbReaction1Name"
        TbReaction1Name.Size = New Size(169, 27)
        TbReaction1Name.TabIndex = 12
        TbReaction1Name.Visible = False
        'Label4
        Label4.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        Label4.AutoSize = True
        Label4.Location = New Point(524, 557)
        Label4.Margin = New Padding(0, 1, 3, 0)
        Label4.Name = "Label4"
        Label4.Size = New Size(145, 20)
        Label4.TabIndex = 86
        Label4.Text = "Time Constant R1 (s)"
        Label4.TextAlign = ContentAlignment.TopRight
        Label4.Visible = False
        'TbReaction1Time
        TbReaction1Time.Location = New Point(675, 559)
        TbReaction1Time.Margin = New Padding(3, 3, 3, 0)
        TbReaction1Time.Name = "TbReaction1Time"
        TbReaction1Time.Size = New Size(140, 27)
        TbReaction1Time.TabIndex = 13
        TbReaction1Time.Visible = False
        'CkReactions
        CkReactions.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        CkReactions.AutoSize = True
        CkReactions.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        CkReactions.Location = New Point(138, 529)
        CkReactions.Name = "CkReactions"
        CkReactions.Size = New Size(135, 24)
        CkReactions.TabIndex = 11
        CkReactions.Text = "Reaction Times"
        CkReactions.UseVisualStyleBackColor = True
        'LbResidenceTimeValue
        LbResidenceTimeValue.BorderStyle = BorderStyle.FixedSingle
        LbResidenceTimeValue.Location = New Point(279, 497)
        LbResidenceTimeValue.Margin = New Padding(3, 3, 3, 0)
        LbResidenceTimeValue.Name = "LbResidenceTimeValue"
        LbResidenceTimeValue.Size = New Size(169, 25)
        LbResidenceTimeValue.TabIndex = 73
        LbResidenceTimeValue.Text = "LbResidenceTimeValue"
        'LbResidenceTime
        LbResidenceTime.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        LbResidenceTime.AutoSize = True
        LbResidenceTime.Location = New Point(113, 497)
        LbResidenceTime.Margin = New Padding(3, 3, 3, 0)
        LbResidenceTime.Name = "LbResidenceTime"
        LbResidenceTime.Size = New Size(160, 20)
        LbResidenceTime.TabIndex = 72
        LbResidenceTime.Text = "Residence Time (h:m:s)"
        LbResidenceTime.TextAlign = ContentAlignment.TopRight
        LbResidenceTime.Visible = False
        'LbResBlend
        LbResBlend.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        LbResBlend.AutoSize = True
        LbResBlend.Location = New Point(555, 497)
        LbResBlend.Margin = New Padding(0, 3, 3, 0)
        LbResBlend.Name = "LbResBlend"
        LbResBlend.Size = New Size(114, 20)
        LbResBlend.TabIndex = 80
        LbResBlend.Text = "RT / Blend Time"
        LbResBlend.TextAlign = ContentAlignment.TopRight
        LbResBlend.Visible = False
        'LbResBlendValue
        LbResBlendValue.BorderStyle = BorderStyle.FixedSingle
        LbResBlendValue.Location = New Point(675, 497)
        LbResBlendValue.Margin = New Padding(3, 3, 3, 0)
        LbResBlendValue.Name = "LbResBlendValue"
        LbResBlendValue.Size = New Size(140, 25)
        LbResBlendValue.TabIndex = 81
        LbResBlendValue.Text = "LbResBlendValue"
        LbResBlendValue.Visible = False
        'LB057liqflowrate2
        LB057liqflowrate2.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        LB057liqflowrate2.AutoSize = True
        LB057liqflowrate2.Location = New Point(76, 466)
        LB057liqflowrate2.Margin = New Padding(3, 3, 3, 0)
        LB057liqflowrate2.Name = "LB057liqflowrate2"
        LB057liqflowrate2.Size = New Size(197, 20)
        LB057liqflowrate2.TabIndex = 70
        LB057liqflowrate2.Text = "Continuous Flow Rate (m³/s)"
        LB057liqflowrate2.TextAlign = ContentAlignment.TopRight
        'TbLiqFlowRate
        TbLiqFlowRate.Location = New Point(279, 466)
        TbLiqFlowRate.Margin = New Padding(3, 3, 3, 0)
        TbLiqFlowRate.Name = "TbLiqFlowRate"
        TbLiqFlowRate.Size = New Size(169, 27)
        TbLiqFlowRate.TabIndex = 10
        TbLiqFlowRate.Visible = False
        'Label9LiquidFlows
        Label9LiquidFlows.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        Label9LiquidFlows.AutoSize = True
        Label9LiquidFlows.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label9LiquidFlows.Location = New Point(177, 435)
        Label9LiquidFlows.Margin = New Padding(3, 3, 3, 0)
        Label9LiquidFlows.Name = "Label9LiquidFlows"
        Label9LiquidFlows.Size = New Size(96, 20)
        Label9LiquidFlows.TabIndex = 67
        Label9LiquidFlows.Text = "Liquid Flows"
        Label9LiquidFlows.TextAlign = ContentAlignment.TopRight
        'RB001batchsystem
        RB001batchsystem.AutoSize = True
        RB001batchsystem.Checked = True
        RB001batchsystem.Location = New Point(279, 435)
        RB001batchsystem.Name = "RB001batchsystem"
        RB001batchsystem.Size = New Size(115, 24)
        RB001batchsystem.TabIndex = 8
        RB001batchsystem.TabStop = True
        RB001batchsystem.Text = "Batch System"
        RB001batchsystem.UseVisualStyleBackColor = True
        'RB002cstr
        RB002cstr.AutoSize = True
        RB002cstr.Location = New Point(477, 435)
        RB002cstr.Name = "RB002cstr"
        RB002cstr.Size = New Size(136, 24)
        RB002cstr.TabIndex = 9
        RB002cstr.TabStop = True
        RB002cstr.Text = "Continuous Flow"
        RB002cstr.UseVisualStyleBackColor = True
        'LbProcessTime
        LbProcessTime.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        LbProcessTime.AutoSize = True
        LbProcessTime.Location = New Point(128, 404)
        LbProcessTime.Margin = New Padding(3, 3, 3, 0)
        LbProcessTime.Name = "LbProcessTime"
        LbProcessTime.Size = New Size(145, 20)
        LbProcessTime.TabIndex = 94
        LbProcessTime.Text = "Process Time (hours)"
        LbProcessTime.TextAlign = ContentAlignment.TopRight
        'TbProcessTimeValue
        TbProcessTimeValue.Location = New Point(279, 404)
        TbProcessTimeValue.Margin = New Padding(3, 3, 3, 0)
        TbProcessTimeValue.Name = "TbProcessTimeValue"
        TbProcessTimeValue.Size = New Size(169, 27)
        TbProcessTimeValue.TabIndex = 7
        'TabDrive2
        TabDrive2.Controls.Add(TlpDrivesBottom)
        TabDrive2.Controls.Add(BtnSwapDrive34)
        TabDrive2.Controls.Add(BtnSwapDrive23)
        TabDrive2.Controls.Add(BtnSwapDrive12)
        TabDrive2.Controls.Add(BtnMechanical)
        TabDrive2.Controls.Add(TlpDrivesTop)
        TabDrive2.Location = New Point(4, 29)
        TabDrive2.Name = "TabDrive2"
        TabDrive2.Size = New Size(885, 637)
        TabDrive2.TabIndex = 21
        TabDrive2.Text = "Drive"
        TabDrive2.UseVisualStyleBackColor = True
        'TlpDrivesBottom
        TlpDrivesBottom.AutoScroll = True
        TlpDrivesBottom.ColumnCount = 5
        TlpDrivesBottom.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25.70809F))
        TlpDrivesBottom.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17.48045F))
        TlpDrivesBottom.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17.48045F))
        TlpDrivesBottom.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17.48045F))
        TlpDrivesBottom.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 21.850561F))
        TlpDrivesBottom.Controls.Add(LbDriveShaftImpWt4, 4, 13)
        TlpDrivesBottom.Controls.Add(LbDriveShaftImpWt3, 3, 13)
        TlpDrivesBottom.Controls.Add(LbDriveShaftImpWt2, 2, 13)
        TlpDrivesBottom.Controls.Add(LbDriveShaftImpWt1, 1, 13)
        TlpDrivesBottom.Controls.Add(LbShaftImpellersWeightValue4, 4, 10)
        TlpDrivesBottom.Controls.Add(LbShaftImpellersWeightValue3, 3, 10)
        TlpDrivesBottom.Controls.Add(LbShaftImpellersWeightValue2, 2, 10)
        TlpDrivesBottom.Controls.Add(LbShaftImpellersWeightValue1, 1, 10)
        TlpDrivesBottom.Controls.Add(LbShaftTotalWeightValue4, 4, 9)
        TlpDrivesBottom.Controls.Add(LbShaftTotalWeightValue3, 3, 9)
        TlpDrivesBottom.Controls.Add(LbShaftTotalWeightValue2, 2, 9)
        TlpDrivesBottom.Controls.Add(LbShaftTotalWeightValue1, 1, 9)
        TlpDrivesBottom.Controls.Add(LbShaftImpellersWeight, 0, 10)
        TlpDrivesBottom.Controls.Add(TbShaftAdditionalWt4, 4, 8)
        TlpDrivesBottom.Controls.Add(TbShaftAdditionalWt3, 3, 8)
        TlpDrivesBottom.Controls.Add(TbShaftAdditionalWt2, 2, 8)
        TlpDrivesBottom.Controls.Add(TbShaftAdditionalWt1, 1, 8)
        TlpDrivesBottom.Controls.Add(LbShaftWeightValue4, 4, 7)
        TlpDrivesBottom.Controls.Add(LbShaftWeightValue3, 3, 7)
        TlpDrivesBottom.Controls.Add(LbShaftWeightValue2, 2, 7)
        TlpDrivesBottom.Controls.Add(LbShaftWeightValue1, 1, 7)
        TlpDrivesBottom.Controls.Add(LbShaftWeight, 0, 7)
        TlpDrivesBottom.Controls.Add(TbShaftdiameter4, 4, 3)
        TlpDrivesBottom.Controls.Add(TbShaftoffbottom4, 4, 1)
        TlpDrivesBottom.Controls.Add(TbShaftdiameter3, 3, 3)
        TlpDrivesBottom.Controls.Add(TbShaftoffbottom3, 3, 1)
        TlpDrivesBottom.Controls.Add(TbShaftoffbottom2, 2, 1)
        TlpDrivesBottom.Controls.Add(LabelDriveOCA, 0, 6)
        TlpDrivesBottom.Controls.Add(TbShaftoffbottom1, 1, 1)
        TlpDrivesBottom.Controls.Add(TbShaftdiameter2, 2, 3)
        TlpDrivesBottom.Controls.Add(TB511offcenterangle1, 1, 6)
        TlpDrivesBottom.Controls.Add(TB511offcenterangle2, 2, 6)
        TlpDrivesBottom.Controls.Add(TbShaftdiameter1, 1, 3)
        TlpDrivesBottom.Controls.Add(TB511offcenterangle3, 3, 6)
        TlpDrivesBottom.Controls.Add(TB511offcenterangle4, 4, 6)
        TlpDrivesBottom.Controls.Add(LabelDriveOCD, 0, 5)
        TlpDrivesBottom.Controls.Add(TB510offcenterdistance1, 1, 5)
        TlpDrivesBottom.Controls.Add(TB510offcenterdistance2, 2, 5)
        TlpDrivesBottom.Controls.Add(TB510offcenterdistance3, 3, 5)
        TlpDrivesBottom.Controls.Add(TB510offcenterdistance4, 4, 5)
        TlpDrivesBottom.Controls.Add(LbShaftID, 0, 4)
        TlpDrivesBottom.Controls.Add(CbShaftID1, 1, 4)
        TlpDrivesBottom.Controls.Add(CbShaftID2, 2, 4)
        TlpDrivesBottom.Controls.Add(CbShaftID3, 3, 4)
        TlpDrivesBottom.Controls.Add(CbShaftID4, 4, 4)
        TlpDrivesBottom.Controls.Add(LB100shaftdiameter, 0, 3)
        TlpDrivesBottom.Controls.Add(LbMDriveType, 0, 2)
        TlpDrivesBottom.Controls.Add(CbShaftType1, 1, 2)
        TlpDrivesBottom.Controls.Add(CbShaftType2, 2, 2)
        TlpDrivesBottom.Controls.Add(CbShaftType3, 3, 2)
        TlpDrivesBottom.Controls.Add(CbShaftType4, 4, 2)
        TlpDrivesBottom.Controls.Add(LB101shaftoffbottom, 0, 1)
        TlpDrivesBottom.Controls.Add(LbShaftLength, 0, 0)
        TlpDrivesBottom.Controls.Add(TbShaftLength1, 1, 0)
        TlpDrivesBottom.Controls.Add(TbShaftLength2, 2, 0)
        TlpDrivesBottom.Controls.Add(TbShaftLength3, 3, 0)
        TlpDrivesBottom.Controls.Add(TbShaftLength4, 4, 0)
        TlpDrivesBottom.Controls.Add(LbShaftAdditionalWeight, 0, 8)
        TlpDrivesBottom.Controls.Add(LbShaftTotalWeight, 0, 9)
        TlpDrivesBottom.Controls.Add(CKdriveShaftAuto1, 1, 14)
        TlpDrivesBottom.Controls.Add(CKdriveShaftAuto2, 2, 14)
        TlpDrivesBottom.Controls.Add(CKdriveShaftAuto3, 3, 14)
        TlpDrivesBottom.Controls.Add(CKdriveShaftAuto4, 4, 14)
        TlpDrivesBottom.Controls.Add(LbDriveShaftImpellersWeight, 0, 13)
        TlpDrivesBottom.Controls.Add(LbDriveAdditionalWeight, 0, 12)
        TlpDrivesBottom.Controls.Add(LbDriveWeight, 0, 11)
        TlpDrivesBottom.Controls.Add(TbDriveAdditionalWeight1, 1, 12)
        TlpDrivesBottom.Controls.Add(TbDriveAdditionalWeight2, 2, 12)
        TlpDrivesBottom.Controls.Add(TbDriveAdditionalWeight3, 3, 12)
        TlpDrivesBottom.Controls.Add(TbDriveAdditionalWeight4, 4, 12)
        TlpDrivesBottom.Controls.Add(TbDriveWeight1, 1, 11)
        TlpDrivesBottom.Controls.Add(TbDriveWeight2, 2, 11)
        TlpDrivesBottom.Controls.Add(TbDriveWeight3, 3, 11)
        TlpDrivesBottom.Controls.Add(TbDriveWeight4, 4, 11)
        TlpDrivesBottom.Location = New Point(2, 405)
        TlpDrivesBottom.Name = "TlpDrivesBottom"
        TlpDrivesBottom.RowCount = 15
        TlpDrivesBottom.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesBottom.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesBottom.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesBottom.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesBottom.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesBottom.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesBottom.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesBottom.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpDrivesBottom.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesBottom.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpDrivesBottom.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpDrivesBottom.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesBottom.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpDrivesBottom.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpDrivesBottom.RowStyles.Add(New RowStyle(SizeType.Absolute, 20F))
        TlpDrivesBottom.Size = New Size(875, 250)
        TlpDrivesBottom.TabIndex = 97
        'LbDriveShaftImpWt4
        LbDriveShaftImpWt4.BorderStyle = BorderStyle.FixedSingle
        LbDriveShaftImpWt4.Location = New Point(683, 424)
        LbDriveShaftImpWt4.Margin = New Padding(3, 1, 3, 0)
        LbDriveShaftImpWt4.MaximumSize = New Size(134, 25)
        LbDriveShaftImpWt4.MinimumSize = New Size(134, 25)
        LbDriveShaftImpWt4.Name = "LbDriveShaftImpWt4"
        LbDriveShaftImpWt4.Size = New Size(134, 25)
        LbDriveShaftImpWt4.TabIndex = 233
        LbDriveShaftImpWt4.TextAlign = ContentAlignment.MiddleLeft
        'LbDriveShaftImpWt3
        LbDriveShaftImpWt3.BorderStyle = BorderStyle.FixedSingle
        LbDriveShaftImpWt3.Location = New Point(531, 424)
        LbDriveShaftImpWt3.Margin = New Padding(3, 1, 3, 0)
        LbDriveShaftImpWt3.MaximumSize = New Size(134, 25)
        LbDriveShaftImpWt3.MinimumSize = New Size(134, 25)
        LbDriveShaftImpWt3.Name = "LbDriveShaftImpWt3"
        LbDriveShaftImpWt3.Size = New Size(134, 25)
        LbDriveShaftImpWt3.TabIndex = 232
        LbDriveShaftImpWt3.TextAlign = ContentAlignment.MiddleLeft
        'LbDriveShaftImpWt2
        LbDriveShaftImpWt2.BorderStyle = BorderStyle.FixedSingle
        LbDriveShaftImpWt2.Location = New Point(379, 424)
        LbDriveShaftImpWt2.Margin = New Padding(3, 1, 3, 0)
        LbDriveShaftImpWt2.MaximumSize = New Size(134, 25)
        LbDriveShaftImpWt2.MinimumSize = New Size(134, 25)
        LbDriveShaftImpWt2.Name = "LbDriveShaftImpWt2"
        LbDriveShaftImpWt2.Size = New Size(134, 25)
        LbDriveShaftImpWt2.TabIndex = 231
        LbDriveShaftImpWt2.TextAlign = ContentAlignment.MiddleLeft
        'LbDriveShaftImpWt1
        LbDriveShaftImpWt1.BorderStyle = BorderStyle.FixedSingle
        LbDriveShaftImpWt1.Location = New Point(227, 424)
        LbDriveShaftImpWt1.Margin = New Padding(3, 1, 3, 0)
        LbDriveShaftImpWt1.MaximumSize = New Size(134, 25)
        LbDriveShaftImpWt1.MinimumSize = New Size(134, 25)
        LbDriveShaftImpWt1.Name = "LbDriveShaftImpWt1"
        LbDriveShaftImpWt1.Size = New Size(134, 25)
        LbDriveShaftImpWt1.TabIndex = 230
        LbDriveShaftImpWt1.TextAlign = ContentAlignment.MiddleLeft
        'LbShaftImpellersWeightValue4
        LbShaftImpellersWeightValue4.BorderStyle = BorderStyle.FixedSingle
        LbShaftImpellersWeightValue4.Location = New Point(683, 327)
        LbShaftImpellersWeightValue4.Margin = New Padding(3, 1, 3, 0)
        LbShaftImpellersWeightValue4.MaximumSize = New Size(134, 25)
        LbShaftImpellersWeightValue4.MinimumSize = New Size(134, 25)
        LbShaftImpellersWeightValue4.Name = "LbShaftImpellersWeightValue4"
        LbShaftImpellersWeightValue4.Size = New Size(134, 25)
        LbShaftImpellersWeightValue4.TabIndex = 229
        LbShaftImpellersWeightValue4.TextAlign = ContentAlignment.MiddleLeft
        'LbShaftImpellersWeightValue3
        LbShaftImpellersWeightValue3.BorderStyle = BorderStyle.FixedSingle
        LbShaftImpellersWeightValue3.Location = New Point(531, 327)
        LbShaftImpellersWeightValue3.Margin = New Padding(3, 1, 3, 0)
        LbShaftImpellersWeightValue3.MaximumSize = New Size(134, 25)
        LbShaftImpellersWeightValue3.MinimumSize = New Size(134, 25)
        LbShaftImpellersWeightValue3.Name = "LbShaftImpellersWeightValue3"
        LbShaftImpellersWeightValue3.Size = New Size(134, 25)
        LbShaftImpellersWeightValue3.TabIndex = 228
        LbShaftImpellersWeightValue3.TextAlign = ContentAlignment.MiddleLeft
        'LbShaftImpellersWeightValue2
        LbShaftImpellersWeightValue2.BorderStyle = BorderStyle.FixedSingle
        LbShaftImpellersWeightValue2.Location = New Point(379, 327)
        LbShaftImpellersWeightValue2.Margin = New Padding(3, 1, 3, 0)
        LbShaftImpellersWeightValue2.MaximumSize = New Size(134, 25)
        LbShaftImpellersWeightValue2.MinimumSize = New Size(134, 25)
        LbShaftImpellersWeightValue2.Name = "LbShaftImpellersWeightValue2"
        LbShaftImpellersWeightValue2.Size = New Size(134, 25)
        LbShaftImpellersWeightValue2.TabIndex = 227
        LbShaftImpellersWeightValue2.TextAlign = ContentAlignment.MiddleLeft
        'LbShaftImpellersWeightValue1
        LbShaftImpellersWeightValue1.BorderStyle = BorderStyle.FixedSingle
        LbShaftImpellersWeightValue1.Location = New Point(227, 327)
        LbShaftImpellersWeightValue1.Margin = New Padding(3, 1, 3, 0)
        LbShaftImpellersWeightValue1.MaximumSize = New Size(134, 25)
        LbShaftImpellersWeightValue1.MinimumSize = New Size(134, 25)
        LbShaftImpellersWeightValue1.Name = "LbShaftImpellersWeightValue1"
        LbShaftImpellersWeightValue1.Size = New Size(134, 25)
        LbShaftImpellersWeightValue1.TabIndex = 226
        LbShaftImpellersWeightValue1.TextAlign = ContentAlignment.MiddleLeft
        'LbShaftTotalWeightValue4
        LbShaftTotalWeightValue4.BorderStyle = BorderStyle.FixedSingle
        LbShaftTotalWeightValue4.Location = New Point(683, 296)
        LbShaftTotalWeightValue4.Margin = New Padding(3, 1, 3, 0)
        LbShaftTotalWeightValue4.MaximumSize = New Size(134, 25)
        LbShaftTotalWeightValue4.MinimumSize = New Size(134, 25)
        LbShaftTotalWeightValue4.Name = "LbShaftTotalWeightValue4"
        LbShaftTotalWeightValue4.Size = New Size(134, 25)
        LbShaftTotalWeightValue4.TabIndex = 225
        LbShaftTotalWeightValue4.TextAlign = ContentAlignment.MiddleLeft
        'LbShaftTotalWeightValue3
        LbShaftTotalWeightValue3.BorderStyle = BorderStyle.FixedSingle
        LbShaftTotalWeightValue3.Location = New Point(531, 296)
        LbShaftTotalWeightValue3.Margin = New Padding(3, 1, 3, 0)
        LbShaftTotalWeightValue3.MaximumSize = New Size(134, 25)
        LbShaftTotalWeightValue3.MinimumSize = New Size(134, 25)
        LbShaftTotalWeightValue3.Name = "LbShaftTotalWeightValue3"
        LbShaftTotalWeightValue3.Size = New Size(134, 25)
        LbShaftTotalWeightValue3.TabIndex = 224
        LbShaftTotalWeightValue3.TextAlign = ContentAlignment.MiddleLeft
        'LbShaftTotalWeightValue2
        LbShaftTotalWeightValue2.BorderStyle = BorderStyle.FixedSingle
        LbShaftTotalWeightValue2.Location = New Point(379, 296)
        LbShaftTotalWeightValue2.Margin = New Padding(3, 1, 3, 0)
        LbShaftTotalWeightValue2.MaximumSize = New Size(134, 25)
        LbShaftTotalWeightValue2.MinimumSize = New Size(134, 25)
        LbShaftTotalWeightValue2.Name = "LbShaftTotalWeightValue2"
        LbShaftTotalWeightValue2.Size = New Size(134, 25)
        LbShaftTotalWeightValue2.TabIndex = 223
        LbShaftTotalWeightValue2.TextAlign = ContentAlignment.MiddleLeft
        'LbShaftTotalWeightValue1
        LbShaftTotalWeightValue1.BorderStyle = BorderStyle.FixedSingle
        LbShaftTotalWeightValue1.Location = New Point(227, 296)
        LbShaftTotalWeightValue1.Margin = New Padding(3, 1, 3, 0)
        LbShaftTotalWeightValue1.MaximumSize = New Size(134, 25)
        LbShaftTotalWeightValue1.MinimumSize = New Size(134, 25)
        LbShaftTotalWeightValue1.Name = "LbShaftTotalWeightValue1"
        LbShaftTotalWeightValue1.Size = New Size(134, 25)
        LbShaftTotalWeightValue1.TabIndex = 222
        LbShaftTotalWeightValue1.TextAlign = ContentAlignment.MiddleLeft
        'LbShaftImpellersWeight
        LbShaftImpellersWeight.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        LbShaftImpellersWeight.AutoSize = True
        LbShaftImpellersWeight.Location = New Point(18, 327)
        LbShaftImpellersWeight.Margin = New Padding(3, 1, 3, 0)
        LbShaftImpellersWeight.Name = "LbShaftImpellersWeight"
        LbShaftImpellersWeight.Size = New Size(203, 20)
        LbShaftImpellersWeight.TabIndex = 221
        LbShaftImpellersWeight.Text = "Shaft + Impellers Weight (kg)"
        LbShaftImpellersWeight.TextAlign = ContentAlignment.TopRight
        'TbShaftAdditionalWt4
        TbShaftAdditionalWt4.Location = New Point(683, 263)
        TbShaftAdditionalWt4.Margin = New Padding(3, 1, 3, 3)
        TbShaftAdditionalWt4.Name = "TbShaftAdditionalWt4"
        TbShaftAdditionalWt4.Size = New Size(134, 27)
        TbShaftAdditionalWt4.TabIndex = 89
        'TbShaftAdditionalWt3
        TbShaftAdditionalWt3.Location = New Point(531, 263)
        TbShaftAdditionalWt3.Margin = New Padding(3, 1, 3, 3)
        TbShaftAdditionalWt3.Name = "TbShaftAdditionalWt3"
        TbShaftAdditionalWt3.Size = New Size(134, 27)
        TbShaftAdditionalWt3.TabIndex = 66
        'TbShaftAdditionalWt2
        TbShaftAdditionalWt2.Location = New Point(379, 263)
        TbShaftAdditionalWt2.Margin = New Padding(3, 1, 3, 3)
        TbShaftAdditionalWt2.Name = "TbShaftAdditionalWt2"
        TbShaftAdditionalWt2.Size = New Size(134, 27)
        TbShaftAdditionalWt2.TabIndex = 42
        'TbShaftAdditionalWt1
        TbShaftAdditionalWt1.Location = New Point(227, 263)
        TbShaftAdditionalWt1.Margin = New Padding(3, 1, 3, 3)
        TbShaftAdditionalWt1.Name = "TbShaftAdditionalWt1"
        TbShaftAdditionalWt1.Size = New Size(134, 27)
        TbShaftAdditionalWt1.TabIndex = 19
        'LbShaftWeightValue4
        LbShaftWeightValue4.BorderStyle = BorderStyle.FixedSingle
        LbShaftWeightValue4.Location = New Point(683, 232)
        LbShaftWeightValue4.Margin = New Padding(3, 1, 3, 0)
        LbShaftWeightValue4.MaximumSize = New Size(134, 25)
        LbShaftWeightValue4.MinimumSize = New Size(134, 25)
        LbShaftWeightValue4.Name = "LbShaftWeightValue4"
        LbShaftWeightValue4.Size = New Size(134, 25)
        LbShaftWeightValue4.TabIndex = 88
        LbShaftWeightValue4.TextAlign = ContentAlignment.MiddleLeft
        'LbShaftWeightValue3
        LbShaftWeightValue3.BorderStyle = BorderStyle.FixedSingle
        LbShaftWeightValue3.Location = New Point(531, 232)
        LbShaftWeightValue3.Margin = New Padding(3, 1, 3, 0)
        LbShaftWeightValue3.MaximumSize = New Size(134, 25)
        LbShaftWeightValue3.MinimumSize = New Size(134, 25)
        LbShaftWeightValue3.Name = "LbShaftWeightValue3"
        LbShaftWeightValue3.Size = New Size(134, 25)
        LbShaftWeightValue3.TabIndex = 65
        LbShaftWeightValue3.TextAlign = ContentAlignment.MiddleLeft
        'LbShaftWeightValue2
        LbShaftWeightValue2.BorderStyle = BorderStyle.FixedSingle
        LbShaftWeightValue2.Location = New Point(379, 232)
        LbShaftWeightValue2.Margin = New Padding(3, 1, 3, 0)
        LbShaftWeightValue2.MaximumSize = New Size(134, 25)
        LbShaftWeightValue2.MinimumSize = New Size(134, 25)
        LbShaftWeightValue2.Name = "LbShaftWeightValue2"
        LbShaftWeightValue2.Size = New Size(134, 25)
        LbShaftWeightValue2.TabIndex = 41
        LbShaftWeightValue2.TextAlign = ContentAlignment.MiddleLeft
        'LbShaftWeightValue1
        LbShaftWeightValue1.BorderStyle = BorderStyle.FixedSingle
        LbShaftWeightValue1.Location = New Point(227, 232)
        LbShaftWeightValue1.Margin = New Padding(3, 1, 3, 0)
        LbShaftWeightValue1.MaximumSize = New Size(134, 25)
        LbShaftWeightValue1.MinimumSize = New Size(134, 25)
        LbShaftWeightValue1.Name = "LbShaftWeightValue1"
        LbShaftWeightValue1.Size = New Size(134, 25)
        LbShaftWeightValue1.TabIndex = 18
        LbShaftWeightValue1.TextAlign = ContentAlignment.MiddleLeft
        'LbShaftWeight
        LbShaftWeight.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        LbShaftWeight.AutoSize = True
        LbShaftWeight.Location = New Point(97, 232)
        LbShaftWeight.Margin = New Padding(3, 1, 3, 0)
        LbShaftWeight.Name = "LbShaftWeight"
        LbShaftWeight.Size = New Size(124, 20)
        LbShaftWeight.TabIndex = 203
        LbShaftWeight.Text = "Shaft Weight (kg)"
        LbShaftWeight.TextAlign = ContentAlignment.TopRight
        'TbShaftdiameter4
        TbShaftdiameter4.Location = New Point(683, 100)
        TbShaftdiameter4.Margin = New Padding(3, 1, 3, 3)
        TbShaftdiameter4.Name = "TbShaftdiameter4"
        TbShaftdiameter4.Size = New Size(134, 27)
        TbShaftdiameter4.TabIndex = 84
        'TbShaftoffbottom4
        TbShaftoffbottom4.Location = New Point(683, 34)
        TbShaftoffbottom4.Margin = New Padding(3, 1, 3, 3)
        TbShaftoffbottom4.Name = "TbShaftoffbottom4"
        TbShaftoffbottom4.Size = New Size(134, 27)
        TbShaftoffbottom4.TabIndex = 82
        'TbShaftdiameter3
        TbShaftdiameter3.Location = New Point(531, 100)
        TbShaftdiameter3.Margin = New Padding(3, 1, 3, 3)
        TbShaftdiameter3.Name = "TbShaftdiameter3"
        TbShaftdiameter3.Size = New Size(134, 27)
        TbShaftdiameter3.TabIndex = 61
        'TbShaftoffbottom3
        TbShaftoffbottom3.Location = New Point(531, 34)
        TbShaftoffbottom3.Margin = New Padding(3, 1, 3, 3)
        TbShaftoffbottom3.Name = "TbShaftoffbottom3"
        TbShaftoffbottom3.Size = New Size(134, 27)
        TbShaftoffbottom3.TabIndex = 59
        'TbShaftoffbottom2
        TbShaftoffbottom2.Location = New Point(379, 34)
        TbShaftoffbottom2.Margin = New Padding(3, 1, 3, 3)
        TbShaftoffbottom2.Name = "TbShaftoffbottom2"
        TbShaftoffbottom2.Size = New Size(134, 27)
        TbShaftoffbottom2.TabIndex = 35
        'LabelDriveOCA
        LabelDriveOCA.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        LabelDriveOCA.AutoSize = True
        LabelDriveOCA.Location = New Point(135, 201)
        LabelDriveOCA.Margin = New Padding(3, 3, 3, 0)
        LabelDriveOCA.Name = "LabelDriveOCA"
        LabelDriveOCA.Size = New Size(86, 20)
        LabelDriveOCA.TabIndex = 20
        LabelDriveOCA.Text = "Shaft Angle"
        LabelDriveOCA.TextAlign = ContentAlignment.TopRight
        'TbShaftoffbottom1
        TbShaftoffbottom1.Location = New Point(227, 34)
        TbShaftoffbottom1.Margin = New Padding(3, 1, 3, 3)
        TbShaftoffbottom1.Name = "TbShaftoffbottom1"
        TbShaftoffbottom1.Size = New Size(134, 27)
        TbShaftoffbottom1.TabIndex = 12
        'TbShaftdiameter2
        TbShaftdiameter2.Location = New Point(379, 100)
        TbShaftdiameter2.Margin = New Padding(3, 1, 3, 3)
        TbShaftdiameter2.Name = "TbShaftdiameter2"
        TbShaftdiameter2.Size = New Size(134, 27)
        TbShaftdiameter2.TabIndex = 37
        'TB511offcenterangle1
        TB511offcenterangle1.Location = New Point(227, 199)
        TB511offcenterangle1.Margin = New Padding(3, 1, 3, 3)
        TB511offcenterangle1.Name = "TB511offcenterangle1"
        TB511offcenterangle1.Size = New Size(134, 27)
        TB511offcenterangle1.TabIndex = 17
        'TB511offcenterangle2
        TB511offcenterangle2.Location = New Point(379, 199)
        TB511offcenterangle2.Margin = New Padding(3, 1, 3, 3)
        TB511offcenterangle2.Name = "TB511offcenterangle2"
        TB511offcenterangle2.Size = New Size(134, 27)
        TB511offcenterangle2.TabIndex = 40
        'TbShaftdiameter1
        TbShaftdiameter1.Location = New Point(227, 100)
        TbShaftdiameter1.Margin = New Padding(3, 1, 3, 3)
        TbShaftdiameter1.Name = "TbShaftdiameter1"
        TbShaftdiameter1.Size = New Size(134, 27)
        TbShaftdiameter1.TabIndex = 14
        'TB511offcenterangle3
        TB511offcenterangle3.Location = New Point(531, 199)
        TB511offcenterangle3.Margin = New Padding(3, 1, 3, 3)
        TB511offcenterangle3.Name = "TB511offcenterangle3"
        TB511offcenterangle3.Size = New Size(134, 27)

    End Sub
End Class
