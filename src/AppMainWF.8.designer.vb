Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart10()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(AppMainWF))
        TlpAddInfo.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 29.0F))
        TlpAddInfo.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 34.0F))
        TlpAddInfo.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 37.0F))
        TlpAddInfo.Controls.Add(Label39, 0, 6)
        TlpAddInfo.Controls.Add(LbAdditionalInformation, 0, 0)
        TlpAddInfo.Controls.Add(CkAddImpAtLiqLevel, 1, 0)
        TlpAddInfo.Controls.Add(CkAddSettledSolids, 2, 0)
        TlpAddInfo.Controls.Add(CkAddSolidsImpact, 2, 1)
        TlpAddInfo.Controls.Add(CkAddLargeVolumeSolids, 2, 2)
        TlpAddInfo.Controls.Add(CkWaterTreatment, 1, 4)
        TlpAddInfo.Controls.Add(CkAddChlorine, 2, 4)
        TlpAddInfo.Controls.Add(CkAddFoaming, 2, 3)
        TlpAddInfo.Controls.Add(CkAddMixWhileDraining, 1, 3)
        TlpAddInfo.Controls.Add(CkAddBoiling, 1, 2)
        TlpAddInfo.Controls.Add(CkAddSurfaceVortex, 1, 1)
        TlpAddInfo.Controls.Add(CbAddNote1, 1, 5)
        TlpAddInfo.Controls.Add(CbAddNote2, 2, 5)
        TlpAddInfo.Controls.Add(Label31, 0, 5)
        TlpAddInfo.Controls.Add(TbAddNote3, 1, 6)
        TlpAddInfo.Controls.Add(TbAddNote4, 2, 6)
        TlpAddInfo.Location = New Point(42, 366)
        TlpAddInfo.Name = "TlpAddInfo"
        TlpAddInfo.RowCount = 7
        TlpAddInfo.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        TlpAddInfo.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        TlpAddInfo.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        TlpAddInfo.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        TlpAddInfo.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        TlpAddInfo.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        TlpAddInfo.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        TlpAddInfo.Size = New Size(817, 240)
        TlpAddInfo.TabIndex = 22
        ' 
        ' Label39
        ' 
        Label39.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label39.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label39.Location = New Point(24, 207)
        Label39.Margin = New Padding(3, 3, 3, 0)
        Label39.Name = "Label39"
        Label39.Size = New Size(209, 21)
        Label39.TabIndex = 42
        Label39.Text = "Notes"
        Label39.TextAlign = ContentAlignment.TopRight
        ' 
        ' LbAdditionalInformation
        ' 
        LbAdditionalInformation.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbAdditionalInformation.AutoSize = True
        LbAdditionalInformation.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LbAdditionalInformation.Location = New Point(62, 3)
        LbAdditionalInformation.Margin = New Padding(3, 3, 3, 0)
        LbAdditionalInformation.Name = "LbAdditionalInformation"
        LbAdditionalInformation.Size = New Size(171, 20)
        LbAdditionalInformation.TabIndex = 31
        LbAdditionalInformation.Text = "Additional Information"
        LbAdditionalInformation.TextAlign = ContentAlignment.TopRight
        ' 
        ' CkAddImpAtLiqLevel
        ' 
        CkAddImpAtLiqLevel.AutoSize = True
        CkAddImpAtLiqLevel.Location = New Point(239, 3)
        CkAddImpAtLiqLevel.Name = "CkAddImpAtLiqLevel"
        CkAddImpAtLiqLevel.Size = New Size(218, 24)
        CkAddImpAtLiqLevel.TabIndex = 23
        CkAddImpAtLiqLevel.Text = "Impellers at/near liquid level"
        CkAddImpAtLiqLevel.UseVisualStyleBackColor = True
        ' 
        ' CkAddSettledSolids
        ' 
        CkAddSettledSolids.AutoSize = True
        CkAddSettledSolids.Location = New Point(516, 3)
        CkAddSettledSolids.Name = "CkAddSettledSolids"
        CkAddSettledSolids.Size = New Size(183, 24)
        CkAddSettledSolids.TabIndex = 24
        CkAddSettledSolids.Text = "Startup in settled solids"
        CkAddSettledSolids.UseVisualStyleBackColor = True
        ' 
        ' CkAddSolidsImpact
        ' 
        CkAddSolidsImpact.AutoSize = True
        CkAddSolidsImpact.Location = New Point(516, 37)
        CkAddSolidsImpact.Name = "CkAddSolidsImpact"
        CkAddSolidsImpact.Size = New Size(237, 24)
        CkAddSolidsImpact.TabIndex = 26
        CkAddSolidsImpact.Text = "Large solids impact on impeller"
        CkAddSolidsImpact.UseVisualStyleBackColor = True
        ' 
        ' CkAddLargeVolumeSolids
        ' 
        CkAddLargeVolumeSolids.AutoSize = True
        CkAddLargeVolumeSolids.Location = New Point(516, 71)
        CkAddLargeVolumeSolids.Name = "CkAddLargeVolumeSolids"
        CkAddLargeVolumeSolids.Size = New Size(238, 24)
        CkAddLargeVolumeSolids.TabIndex = 28
        CkAddLargeVolumeSolids.Text = "Large volume addition of solids"
        CkAddLargeVolumeSolids.UseVisualStyleBackColor = True
        ' 
        ' CkWaterTreatment
        ' 
        CkWaterTreatment.AutoSize = True
        CkWaterTreatment.Location = New Point(239, 139)
        CkWaterTreatment.Name = "CkWaterTreatment"
        CkWaterTreatment.Size = New Size(228, 24)
        CkWaterTreatment.TabIndex = 31
        CkWaterTreatment.Text = "Water treatment / flocculation"
        CkWaterTreatment.UseVisualStyleBackColor = True
        ' 
        ' CkAddChlorine
        ' 
        CkAddChlorine.AutoSize = True
        CkAddChlorine.Location = New Point(516, 139)
        CkAddChlorine.Name = "CkAddChlorine"
        CkAddChlorine.Size = New Size(169, 24)
        CkAddChlorine.TabIndex = 32
        CkAddChlorine.Text = "Sanitize with chlorine"
        CkAddChlorine.UseVisualStyleBackColor = True
        ' 
        ' CkAddFoaming
        ' 
        CkAddFoaming.AutoSize = True
        CkAddFoaming.Location = New Point(516, 105)
        CkAddFoaming.Name = "CkAddFoaming"
        CkAddFoaming.Size = New Size(135, 24)
        CkAddFoaming.TabIndex = 30
        CkAddFoaming.Text = "Foaming system"
        CkAddFoaming.UseVisualStyleBackColor = True
        ' 
        ' CkAddMixWhileDraining
        ' 
        CkAddMixWhileDraining.AutoSize = True
        CkAddMixWhileDraining.Location = New Point(239, 105)
        CkAddMixWhileDraining.Name = "CkAddMixWhileDraining"
        CkAddMixWhileDraining.Size = New Size(150, 24)
        CkAddMixWhileDraining.TabIndex = 29
        CkAddMixWhileDraining.Text = "Mix while draining"
        CkAddMixWhileDraining.UseVisualStyleBackColor = True
        ' 
        ' CkAddBoiling
        ' 
        CkAddBoiling.AutoSize = True
        CkAddBoiling.Location = New Point(239, 71)
        CkAddBoiling.Name = "CkAddBoiling"
        CkAddBoiling.Size = New Size(124, 24)
        CkAddBoiling.TabIndex = 27
        CkAddBoiling.Text = "Boiling system"
        CkAddBoiling.UseVisualStyleBackColor = True
        ' 
        ' CkAddSurfaceVortex
        ' 
        CkAddSurfaceVortex.AutoSize = True
        CkAddSurfaceVortex.Location = New Point(239, 37)
        CkAddSurfaceVortex.Name = "CkAddSurfaceVortex"
        CkAddSurfaceVortex.Size = New Size(180, 24)
        CkAddSurfaceVortex.TabIndex = 25
        CkAddSurfaceVortex.Text = "Surface vortex creation"
        CkAddSurfaceVortex.UseVisualStyleBackColor = True
        ' 
        ' CbAddNote1
        ' 
        CbAddNote1.CausesValidation = False
        CbAddNote1.FormattingEnabled = True
        CbAddNote1.Location = New Point(239, 173)
        CbAddNote1.MaxDropDownItems = 14
        CbAddNote1.Name = "CbAddNote1"
        CbAddNote1.Size = New Size(240, 28)
        CbAddNote1.TabIndex = 33
        ' 
        ' CbAddNote2
        ' 
        CbAddNote2.CausesValidation = False
        CbAddNote2.FormattingEnabled = True
        CbAddNote2.Location = New Point(516, 173)
        CbAddNote2.MaxDropDownItems = 14
        CbAddNote2.Name = "CbAddNote2"
        CbAddNote2.Size = New Size(240, 28)
        CbAddNote2.TabIndex = 35
        ' 
        ' Label31
        ' 
        Label31.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label31.AutoSize = True
        Label31.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label31.Location = New Point(180, 173)
        Label31.Margin = New Padding(3, 3, 3, 0)
        Label31.Name = "Label31"
        Label31.Size = New Size(53, 20)
        Label31.TabIndex = 37
        Label31.Text = "Safety"
        Label31.TextAlign = ContentAlignment.TopRight
        ' 
        ' TbAddNote3
        ' 
        TbAddNote3.Location = New Point(239, 207)
        TbAddNote3.Name = "TbAddNote3"
        TbAddNote3.Size = New Size(240, 27)
        TbAddNote3.TabIndex = 34
        ' 
        ' TbAddNote4
        ' 
        TbAddNote4.Location = New Point(516, 207)
        TbAddNote4.Name = "TbAddNote4"
        TbAddNote4.Size = New Size(240, 27)
        TbAddNote4.TabIndex = 36
        ' 
        ' TlpDesignInfo
        ' 
        TlpDesignInfo.ColumnCount = 2
        TlpDesignInfo.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 13.3333321F))
        TlpDesignInfo.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 86.66667F))
        TlpDesignInfo.Controls.Add(LabelTag2, 0, 0)
        TlpDesignInfo.Controls.Add(LabelComment2, 0, 1)
        TlpDesignInfo.Controls.Add(DtLabelEntry2, 1, 0)
        TlpDesignInfo.Controls.Add(DtCommentEntry2, 1, 1)
        TlpDesignInfo.Controls.Add(TB009UserNotes, 1, 2)
        TlpDesignInfo.Controls.Add(LabelNotes2, 0, 2)
        TlpDesignInfo.Location = New Point(42, 39)
        TlpDesignInfo.Name = "TlpDesignInfo"
        TlpDesignInfo.RowCount = 3
        TlpDesignInfo.RowStyles.Add(New RowStyle(SizeType.Absolute, 36.0F))
        TlpDesignInfo.RowStyles.Add(New RowStyle(SizeType.Absolute, 36.0F))
        TlpDesignInfo.RowStyles.Add(New RowStyle(SizeType.Absolute, 161.0F))
        TlpDesignInfo.Size = New Size(795, 186)
        TlpDesignInfo.TabIndex = 10
        ' 
        ' LabelTag2
        ' 
        LabelTag2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelTag2.AutoSize = True
        LabelTag2.Location = New Point(70, 3)
        LabelTag2.Margin = New Padding(3, 3, 3, 0)
        LabelTag2.Name = "LabelTag2"
        LabelTag2.Size = New Size(32, 20)
        LabelTag2.TabIndex = 19
        LabelTag2.Text = "Tag"
        LabelTag2.TextAlign = ContentAlignment.TopRight
        ' 
        ' LabelComment2
        ' 
        LabelComment2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelComment2.AutoSize = True
        LabelComment2.Location = New Point(28, 39)
        LabelComment2.Margin = New Padding(3, 3, 3, 0)
        LabelComment2.Name = "LabelComment2"
        LabelComment2.Size = New Size(74, 20)
        LabelComment2.TabIndex = 20
        LabelComment2.Text = "Comment"
        LabelComment2.TextAlign = ContentAlignment.TopRight
        ' 
        ' DtLabelEntry2
        ' 
        DtLabelEntry2.Location = New Point(108, 3)
        DtLabelEntry2.Name = "DtLabelEntry2"
        DtLabelEntry2.Size = New Size(626, 27)
        DtLabelEntry2.TabIndex = 11
        ' 
        ' DtCommentEntry2
        ' 
        DtCommentEntry2.Location = New Point(108, 39)
        DtCommentEntry2.Name = "DtCommentEntry2"
        DtCommentEntry2.Size = New Size(626, 27)
        DtCommentEntry2.TabIndex = 12
        ' 
        ' TB009UserNotes
        ' 
        TB009UserNotes.AcceptsReturn = True
        TB009UserNotes.Location = New Point(108, 75)
        TB009UserNotes.MaxLength = 256
        TB009UserNotes.Multiline = True
        TB009UserNotes.Name = "TB009UserNotes"
        TB009UserNotes.Size = New Size(626, 97)
        TB009UserNotes.TabIndex = 13
        ' 
        ' LabelNotes2
        ' 
        LabelNotes2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelNotes2.AutoSize = True
        LabelNotes2.Location = New Point(54, 75)
        LabelNotes2.Margin = New Padding(3, 3, 3, 0)
        LabelNotes2.Name = "LabelNotes2"
        LabelNotes2.Size = New Size(48, 20)
        LabelNotes2.TabIndex = 11
        LabelNotes2.Text = "Notes"
        LabelNotes2.TextAlign = ContentAlignment.TopRight
        ' 
        ' TlpAddComponents
        ' 
        TlpAddComponents.ColumnCount = 3
        TlpAddComponents.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 29.0F))
        TlpAddComponents.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 34.0F))
        TlpAddComponents.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 37.0F))
        TlpAddComponents.Controls.Add(Label6AdditionalComponents, 0, 0)
        TlpAddComponents.Controls.Add(CK007stagedividers, 2, 0)
        TlpAddComponents.Controls.Add(CK009drafttube, 1, 0)
        TlpAddComponents.Location = New Point(42, 313)
        TlpAddComponents.Name = "TlpAddComponents"
        TlpAddComponents.RowCount = 1
        TlpAddComponents.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0F))
        TlpAddComponents.Size = New Size(817, 38)
        TlpAddComponents.TabIndex = 19
        ' 
        ' Label6AdditionalComponents
        ' 
        Label6AdditionalComponents.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label6AdditionalComponents.AutoSize = True
        Label6AdditionalComponents.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label6AdditionalComponents.Location = New Point(58, 3)
        Label6AdditionalComponents.Margin = New Padding(3, 3, 3, 0)
        Label6AdditionalComponents.Name = "Label6AdditionalComponents"
        Label6AdditionalComponents.Size = New Size(175, 20)
        Label6AdditionalComponents.TabIndex = 46
        Label6AdditionalComponents.Text = "Additional Components"
        Label6AdditionalComponents.TextAlign = ContentAlignment.TopRight
        ' 
        ' CK007stagedividers
        ' 
        CK007stagedividers.AutoSize = True
        CK007stagedividers.Location = New Point(516, 3)
        CK007stagedividers.Name = "CK007stagedividers"
        CK007stagedividers.Size = New Size(124, 24)
        CK007stagedividers.TabIndex = 21
        CK007stagedividers.Text = "Stage Dividers"
        CK007stagedividers.UseVisualStyleBackColor = True
        ' 
        ' CK009drafttube
        ' 
        CK009drafttube.AutoSize = True
        CK009drafttube.Location = New Point(239, 3)
        CK009drafttube.Name = "CK009drafttube"
        CK009drafttube.Size = New Size(99, 24)
        CK009drafttube.TabIndex = 20
        CK009drafttube.Text = "Draft Tube"
        CK009drafttube.UseVisualStyleBackColor = True
        ' 
        ' TlpAddPhenomena
        ' 
        TlpAddPhenomena.ColumnCount = 3
        TlpAddPhenomena.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 29.0F))
        TlpAddPhenomena.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 34.0F))
        TlpAddPhenomena.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 37.0F))
        TlpAddPhenomena.Controls.Add(Label5AdditionalPhenomena, 0, 0)
        TlpAddPhenomena.Controls.Add(CK002solidsuspension, 2, 0)
        TlpAddPhenomena.Controls.Add(CK0045heattransfer, 1, 1)
        TlpAddPhenomena.Controls.Add(CK003liquiddispersion, 2, 1)
        TlpAddPhenomena.Controls.Add(CK001gasdispersion, 1, 0)
        TlpAddPhenomena.Location = New Point(42, 231)
        TlpAddPhenomena.Name = "TlpAddPhenomena"
        TlpAddPhenomena.RowCount = 2
        TlpAddPhenomena.RowStyles.Add(New RowStyle(SizeType.Absolute, 35.0F))
        TlpAddPhenomena.RowStyles.Add(New RowStyle(SizeType.Absolute, 35.0F))
        TlpAddPhenomena.Size = New Size(817, 73)
        TlpAddPhenomena.TabIndex = 14
        ' 
        ' Label5AdditionalPhenomena
        ' 
        Label5AdditionalPhenomena.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label5AdditionalPhenomena.AutoSize = True
        Label5AdditionalPhenomena.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label5AdditionalPhenomena.Location = New Point(64, 3)
        Label5AdditionalPhenomena.Margin = New Padding(3, 3, 3, 0)
        Label5AdditionalPhenomena.Name = "Label5AdditionalPhenomena"
        Label5AdditionalPhenomena.Size = New Size(169, 20)
        Label5AdditionalPhenomena.TabIndex = 31
        Label5AdditionalPhenomena.Text = "Additional Phenomena"
        Label5AdditionalPhenomena.TextAlign = ContentAlignment.TopRight
        ' 
        ' CK002solidsuspension
        ' 
        CK002solidsuspension.AutoSize = True
        CK002solidsuspension.Location = New Point(516, 3)
        CK002solidsuspension.Name = "CK002solidsuspension"
        CK002solidsuspension.Size = New Size(146, 24)
        CK002solidsuspension.TabIndex = 16
        CK002solidsuspension.Text = "Solids Suspension"
        CK002solidsuspension.UseVisualStyleBackColor = True
        ' 
        ' CK0045heattransfer
        ' 
        CK0045heattransfer.AutoSize = True
        CK0045heattransfer.Location = New Point(239, 38)
        CK0045heattransfer.Name = "CK0045heattransfer"
        CK0045heattransfer.Size = New Size(116, 24)
        CK0045heattransfer.TabIndex = 17
        CK0045heattransfer.Text = "Heat Transfer"
        CK0045heattransfer.UseVisualStyleBackColor = True
        ' 
        ' CK003liquiddispersion
        ' 
        CK003liquiddispersion.AutoSize = True
        CK003liquiddispersion.Location = New Point(516, 38)
        CK003liquiddispersion.Name = "CK003liquiddispersion"
        CK003liquiddispersion.Size = New Size(143, 24)
        CK003liquiddispersion.TabIndex = 18
        CK003liquiddispersion.Text = "Liquid Dispersion"
        CK003liquiddispersion.UseVisualStyleBackColor = True
        ' 
        ' CK001gasdispersion
        ' 
        CK001gasdispersion.AutoSize = True
        CK001gasdispersion.Location = New Point(239, 3)
        CK001gasdispersion.Name = "CK001gasdispersion"
        CK001gasdispersion.Size = New Size(126, 24)
        CK001gasdispersion.TabIndex = 15
        CK001gasdispersion.Text = "Gas Dispersion"
        CK001gasdispersion.UseVisualStyleBackColor = True
        ' 
        ' LabelDesignNotes
        ' 
        LabelDesignNotes.AutoSize = True
        LabelDesignNotes.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LabelDesignNotes.Location = New Point(44, 11)
        LabelDesignNotes.Name = "LabelDesignNotes"
        LabelDesignNotes.Size = New Size(90, 20)
        LabelDesignNotes.TabIndex = 18
        LabelDesignNotes.Text = "Design Info"
        ' 
        ' CkCustomAdjustmentsRequired
        ' 
        CkCustomAdjustmentsRequired.Location = New Point(588, 4)
        CkCustomAdjustmentsRequired.Name = "CkCustomAdjustmentsRequired"
        CkCustomAdjustmentsRequired.Size = New Size(271, 25)
        CkCustomAdjustmentsRequired.TabIndex = 19
        CkCustomAdjustmentsRequired.Text = "Custom Adjustments"
        CkCustomAdjustmentsRequired.UseVisualStyleBackColor = True
        CkCustomAdjustmentsRequired.Visible = False
        ' 
        ' TlpApplicationGuide
        ' 
        TlpApplicationGuide.ColumnCount = 2
        TlpApplicationGuide.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17.91614F))
        TlpApplicationGuide.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 82.08386F))
        TlpApplicationGuide.Controls.Add(Label4DesignInformation, 0, 4)
        TlpApplicationGuide.Controls.Add(TB008designinfo, 1, 4)
        TlpApplicationGuide.Controls.Add(LB003processdesc, 0, 3)
        TlpApplicationGuide.Controls.Add(TB007processdescription, 1, 3)
        TlpApplicationGuide.Controls.Add(LB002application, 0, 2)
        TlpApplicationGuide.Controls.Add(LB001industry, 0, 1)
        TlpApplicationGuide.Controls.Add(CB001industry, 1, 1)
        TlpApplicationGuide.Controls.Add(CB002application, 1, 2)
        TlpApplicationGuide.Controls.Add(LabelApplicationDescription, 0, 0)
        TlpApplicationGuide.Location = New Point(687, 91)
        TlpApplicationGuide.Name = "TlpApplicationGuide"
        TlpApplicationGuide.RowCount = 5
        TlpApplicationGuide.RowStyles.Add(New RowStyle(SizeType.Absolute, 33.0F))
        TlpApplicationGuide.RowStyles.Add(New RowStyle(SizeType.Absolute, 40.0F))
        TlpApplicationGuide.RowStyles.Add(New RowStyle(SizeType.Absolute, 40.0F))
        TlpApplicationGuide.RowStyles.Add(New RowStyle(SizeType.Absolute, 180.0F))
        TlpApplicationGuide.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        TlpApplicationGuide.Size = New Size(787, 400)
        TlpApplicationGuide.TabIndex = 0
        TlpApplicationGuide.Visible = False
        ' 
        ' Label4DesignInformation
        ' 
        Label4DesignInformation.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label4DesignInformation.AutoSize = True
        Label4DesignInformation.Location = New Point(42, 293)
        Label4DesignInformation.Name = "Label4DesignInformation"
        Label4DesignInformation.Size = New Size(96, 20)
        Label4DesignInformation.TabIndex = 3
        Label4DesignInformation.Text = "Mixer Design"
        ' 
        ' TB008designinfo
        ' 
        TB008designinfo.AcceptsReturn = True
        TB008designinfo.BackColor = SystemColors.Window
        TB008designinfo.Location = New Point(144, 296)
        TB008designinfo.Multiline = True
        TB008designinfo.Name = "TB008designinfo"
        TB008designinfo.ReadOnly = True
        TB008designinfo.Size = New Size(626, 65)
        TB008designinfo.TabIndex = 16
        ' 
        ' LB003processdesc
        ' 
        LB003processdesc.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB003processdesc.AutoSize = True
        LB003processdesc.Location = New Point(80, 113)
        LB003processdesc.Name = "LB003processdesc"
        LB003processdesc.Size = New Size(58, 20)
        LB003processdesc.TabIndex = 2
        LB003processdesc.Text = "Process"
        ' 
        ' TB007processdescription
        ' 
        TB007processdescription.BackColor = SystemColors.Window
        TB007processdescription.Location = New Point(144, 116)
        TB007processdescription.Multiline = True
        TB007processdescription.Name = "TB007processdescription"
        TB007processdescription.ReadOnly = True
        TB007processdescription.Size = New Size(626, 162)
        TB007processdescription.TabIndex = 15
        ' 
        ' LB002application
        ' 
        LB002application.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB002application.AutoSize = True
        LB002application.Location = New Point(52, 73)
        LB002application.Name = "LB002application"
        LB002application.Size = New Size(86, 20)
        LB002application.TabIndex = 1
        LB002application.Text = "Application"
        ' 
        ' LB001industry
        ' 
        LB001industry.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB001industry.AutoSize = True
        LB001industry.Location = New Point(77, 33)
        LB001industry.Name = "LB001industry"
        LB001industry.Size = New Size(61, 20)
        LB001industry.TabIndex = 0
        LB001industry.Text = "Industry"
        ' 
        ' CB001industry
        ' 
        CB001industry.DropDownStyle = ComboBoxStyle.DropDownList
        CB001industry.FormattingEnabled = True
        CB001industry.Location = New Point(144, 36)
        CB001industry.MaxDropDownItems = 20
        CB001industry.Name = "CB001industry"
        CB001industry.Size = New Size(626, 28)
        CB001industry.TabIndex = 13
        ' 
        ' CB002application
        ' 
        CB002application.DropDownStyle = ComboBoxStyle.DropDownList
        CB002application.FormattingEnabled = True
        CB002application.Location = New Point(144, 76)
        CB002application.MaxDropDownItems = 20
        CB002application.Name = "CB002application"
        CB002application.Size = New Size(626, 28)
        CB002application.Sorted = True
        CB002application.TabIndex = 14
        ' 
        ' LabelApplicationDescription
        ' 
        LabelApplicationDescription.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelApplicationDescription.AutoSize = True
        LabelApplicationDescription.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LabelApplicationDescription.Location = New Point(49, 0)
        LabelApplicationDescription.Name = "LabelApplicationDescription"
        LabelApplicationDescription.Size = New Size(89, 20)
        LabelApplicationDescription.TabIndex = 32
        LabelApplicationDescription.Text = "Application"
        ' 
        ' TabControlProcess
        ' 
        TabControlProcess.CausesValidation = False
        TabControlProcess.Controls.Add(TabApplication)
        TabControlProcess.Controls.Add(TabVessel)
        TabControlProcess.Controls.Add(TabProcess)
        TabControlProcess.Controls.Add(TabFluids)
        TabControlProcess.Controls.Add(TabDrive2)
        TabControlProcess.Controls.Add(TabMechanical)
        TabControlProcess.Controls.Add(TabImpellers2)
        TabControlProcess.Controls.Add(TabBaffles2)
        TabControlProcess.Controls.Add(TabSolids)
        TabControlProcess.Controls.Add(TabParticleSize)
        TabControlProcess.Controls.Add(TabGasFlow)
        TabControlProcess.Controls.Add(TabSparger2)
        TabControlProcess.Controls.Add(TabHeat2)
        TabControlProcess.Controls.Add(TabThermal)
        TabControlProcess.Controls.Add(TabDraftTube2)
        TabControlProcess.Controls.Add(TabStages2)
        TabControlProcess.Controls.Add(TabProject)
        TabControlProcess.Font = New Font("Segoe UI", 11.25F)
        TabControlProcess.Location = New Point(4, 81)
        TabControlProcess.Name = "TabControlProcess"
        TabControlProcess.SelectedIndex = 0
        TabControlProcess.Size = New Size(893, 670)
        TabControlProcess.TabIndex = 901
        ' 
        ' TabVessel
        ' 
        TabVessel.Controls.Add(GrbTankHeadsLeft)
        TabVessel.Controls.Add(GrbVesselStyle)
        TabVessel.Controls.Add(GrbTopHeadStyles)
        TabVessel.Controls.Add(PbX_VesselClosePanels)
        TabVessel.Controls.Add(GrbHeadsRectangular)
        TabVessel.Controls.Add(TlpVesselDesign)
        TabVessel.Controls.Add(GrbBottomStyles)
        TabVessel.Controls.Add(GrbTankHeadsRight)
        TabVessel.Controls.Add(GrbBottomsRectangular)
        TabVessel.Location = New Point(4, 29)
        TabVessel.Name = "TabVessel"
        TabVessel.Size = New Size(885, 637)
        TabVessel.TabIndex = 9
        TabVessel.Text = "Vessel"
        TabVessel.UseVisualStyleBackColor = True
        ' 
        ' GrbTankHeadsLeft
        ' 
        GrbTankHeadsLeft.Controls.Add(TlpTankHeadsLeft)
        GrbTankHeadsLeft.Location = New Point(1464, 391)
        GrbTankHeadsLeft.Name = "GrbTankHeadsLeft"
        GrbTankHeadsLeft.Size = New Size(307, 308)
        GrbTankHeadsLeft.TabIndex = 85
        GrbTankHeadsLeft.TabStop = False
        GrbTankHeadsLeft.Text = "Left Head Style"
        GrbTankHeadsLeft.Visible = False
        ' 
        ' TlpTankHeadsLeft
        ' 
        TlpTankHeadsLeft.ColumnCount = 3
        TlpTankHeadsLeft.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 90F))
        TlpTankHeadsLeft.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 90F))
        TlpTankHeadsLeft.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100F))
        TlpTankHeadsLeft.Controls.Add(PbLeft_01Flat, 0, 0)
        TlpTankHeadsLeft.Controls.Add(RbLeft_01Flat, 0, 1)
        TlpTankHeadsLeft.Controls.Add(PbLeft_06Hemi, 2, 0)
        TlpTankHeadsLeft.Controls.Add(RbLeft_06Hemi, 2, 1)
        TlpTankHeadsLeft.Controls.Add(PbLeft_04Dish, 1, 0)
        TlpTankHeadsLeft.Controls.Add(RbLeft_04Dish, 1, 1)
        TlpTankHeadsLeft.Controls.Add(PbLeft_02ASME, 0, 2)
        TlpTankHeadsLeft.Controls.Add(RbLeft_02ASME, 0, 3)
        TlpTankHeadsLeft.Controls.Add(PbLeft_05Elliptical, 1, 2)
        TlpTankHeadsLeft.Controls.Add(RbLeft_05Elliptical, 1, 3)
        TlpTankHeadsLeft.Location = New Point(6, 21)
        TlpTankHeadsLeft.Name = "TlpTankHeadsLeft"
        TlpTankHeadsLeft.RowCount = 4
        TlpTankHeadsLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 110F))
        TlpTankHeadsLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 30F))
        TlpTankHeadsLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 110F))
        TlpTankHeadsLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 30F))
        TlpTankHeadsLeft.Size = New Size(295, 278)
        TlpTankHeadsLeft.TabIndex = 86
        ' 
        ' PbLeft_01Flat
        ' 
        PbLeft_01Flat.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbLeft_01Flat.BackgroundImage = CType(resources.GetObject("PbLeft_01Flat.BackgroundImage"), Image)
        PbLeft_01Flat.BackgroundImageLayout = ImageLayout.Zoom
        PbLeft_01Flat.Location = New Point(10, 4)
        PbLeft_01Flat.Margin = New Padding(10, 0, 0, 0)
        PbLeft_01Flat.Name = "PbLeft_01Flat"
        PbLeft_01Flat.Size = New Size(60, 106)
        PbLeft_01Flat.TabIndex = 69
        PbLeft_01Flat.TabStop = False
        ' 
        ' RbLeft_01Flat
        ' 
        RbLeft_01Flat.AutoSize = True
        RbLeft_01Flat.Font = New Font("Segoe UI", 9.75F)
        RbLeft_01Flat.Location = New Point(4, 110)
        RbLeft_01Flat.Margin = New Padding(4, 0, 0, 0)
        RbLeft_01Flat.Name = "RbLeft_01Flat"
        RbLeft_01Flat.Size = New Size(46, 21)
        RbLeft_01Flat.TabIndex = 87
        RbLeft_01Flat.TabStop = True
        RbLeft_01Flat.Text = "Flat"
        RbLeft_01Flat.TextAlign = ContentAlignment.TopLeft
        RbLeft_01Flat.UseVisualStyleBackColor = True
        ' 
        ' PbLeft_06Hemi
        ' 
        PbLeft_06Hemi.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbLeft_06Hemi.BackgroundImage = CType(resources.GetObject("PbLeft_06Hemi.BackgroundImage"), Image)
        PbLeft_06Hemi.BackgroundImageLayout = ImageLayout.Zoom
        PbLeft_06Hemi.Location = New Point(190, 4)
        PbLeft_06Hemi.Margin = New Padding(10, 0, 0, 0)
        PbLeft_06Hemi.Name = "PbLeft_06Hemi"
        PbLeft_06Hemi.Size = New Size(60, 106)
        PbLeft_06Hemi.TabIndex = 84
        PbLeft_06Hemi.TabStop = False
        ' 
        ' RbLeft_06Hemi
        ' 
        RbLeft_06Hemi.AutoSize = True
        RbLeft_06Hemi.Font = New Font("Segoe UI", 9.75F)
        RbLeft_06Hemi.Location = New Point(184, 110)
        RbLeft_06Hemi.Margin = New Padding(4, 0, 0, 0)
        RbLeft_06Hemi.Name = "RbLeft_06Hemi"
        RbLeft_06Hemi.Size = New Size(108, 21)
        RbLeft_06Hemi.TabIndex = 89
        RbLeft_06Hemi.TabStop = True
        RbLeft_06Hemi.Text = "Hemispherical"
        RbLeft_06Hemi.TextAlign = ContentAlignment.TopLeft
        RbLeft_06Hemi.UseVisualStyleBackColor = True
        ' 
        ' PbLeft_04Dish
        ' 
        PbLeft_04Dish.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbLeft_04Dish.BackgroundImage = CType(resources.GetObject("PbLeft_04Dish.BackgroundImage"), Image)
        PbLeft_04Dish.BackgroundImageLayout = ImageLayout.Zoom
        PbLeft_04Dish.Location = New Point(100, 4)
        PbLeft_04Dish.Margin = New Padding(10, 0, 0, 0)
        PbLeft_04Dish.Name = "PbLeft_04Dish"
        PbLeft_04Dish.Size = New Size(60, 106)
        PbLeft_04Dish.TabIndex = 83
        PbLeft_04Dish.TabStop = False
        ' 
        ' RbLeft_04Dish
        ' 
        RbLeft_04Dish.AutoSize = True
        RbLeft_04Dish.Font = New Font("Segoe UI", 9.75F)
        RbLeft_04Dish.Location = New Point(94, 110)
        RbLeft_04Dish.Margin = New Padding(4, 0, 0, 0)
        RbLeft_04Dish.Name = "RbLeft_04Dish"
        RbLeft_04Dish.Size = New Size(51, 21)
        RbLeft_04Dish.TabIndex = 88
        RbLeft_04Dish.TabStop = True
        RbLeft_04Dish.Text = "Dish"
        RbLeft_04Dish.TextAlign = ContentAlignment.TopLeft
        RbLeft_04Dish.UseVisualStyleBackColor = True
        ' 
        ' PbLeft_02ASME
        ' 
        PbLeft_02ASME.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbLeft_02ASME.BackgroundImage = CType(resources.GetObject("PbLeft_02ASME.BackgroundImage"), Image)
        PbLeft_02ASME.BackgroundImageLayout = ImageLayout.Zoom
        PbLeft_02ASME.Location = New Point(10, 144)
        PbLeft_02ASME.Margin = New Padding(10, 0, 0, 0)
        PbLeft_02ASME.Name = "PbLeft_02ASME"
        PbLeft_02ASME.Size = New Size(60, 106)
        PbLeft_02ASME.TabIndex = 73
        PbLeft_02ASME.TabStop = False
        ' 
        ' RbLeft_02ASME
        ' 
        RbLeft_02ASME.AutoSize = True
        RbLeft_02ASME.Font = New Font("Segoe UI", 9.75F)
        RbLeft_02ASME.Location = New Point(4, 250)
        RbLeft_02ASME.Margin = New Padding(4, 0, 0, 0)
        RbLeft_02ASME.Name = "RbLeft_02ASME"
        RbLeft_02ASME.Size = New Size(60, 21)
        RbLeft_02ASME.TabIndex = 90
        RbLeft_02ASME.TabStop = True
        RbLeft_02ASME.Text = "ASME"
        RbLeft_02ASME.TextAlign = ContentAlignment.TopLeft
        RbLeft_02ASME.UseVisualStyleBackColor = True
        ' 
        ' PbLeft_05Elliptical
        ' 
        PbLeft_05Elliptical.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbLeft_05Elliptical.BackgroundImage = CType(resources.GetObject("PbLeft_05Elliptical.BackgroundImage"), Image)
        PbLeft_05Elliptical.BackgroundImageLayout = ImageLayout.Zoom
        PbLeft_05Elliptical.Location = New Point(100, 144)
        PbLeft_05Elliptical.Margin = New Padding(10, 0, 0, 0)
        PbLeft_05Elliptical.Name = "PbLeft_05Elliptical"
        PbLeft_05Elliptical.Size = New Size(60, 106)
        PbLeft_05Elliptical.TabIndex = 70
        PbLeft_05Elliptical.TabStop = False
        ' 
        ' RbLeft_05Elliptical
        ' 
        RbLeft_05Elliptical.AutoSize = True
        RbLeft_05Elliptical.Font = New Font("Segoe UI", 9.75F)
        RbLeft_05Elliptical.Location = New Point(94, 250)
        RbLeft_05Elliptical.Margin = New Padding(4, 0, 0, 0)
        RbLeft_05Elliptical.Name = "RbLeft_05Elliptical"
        RbLeft_05Elliptical.Size = New Size(73, 21)
        RbLeft_05Elliptical.TabIndex = 91
        RbLeft_05Elliptical.TabStop = True
        RbLeft_05Elliptical.Text = "Elliptical"
        RbLeft_05Elliptical.TextAlign = ContentAlignment.TopLeft
        RbLeft_05Elliptical.UseVisualStyleBackColor = True
        ' 
        ' GrbVesselStyle
        ' 
        GrbVesselStyle.Controls.Add(TlpVesselStyle)
        GrbVesselStyle.Location = New Point(1237, 232)
        GrbVesselStyle.Name = "GrbVesselStyle"
        GrbVesselStyle.Size = New Size(378, 260)
        GrbVesselStyle.TabIndex = 120
        GrbVesselStyle.TabStop = False
        GrbVesselStyle.Text = "Vessel Style"
        GrbVesselStyle.Visible = False
        ' 
        ' TlpVesselStyle
        ' 
        TlpVesselStyle.ColumnCount = 3
        TlpVesselStyle.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 33.0F))
        TlpVesselStyle.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 35.0F))
        TlpVesselStyle.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 32.0F))
        TlpVesselStyle.Controls.Add(RbCylindrical, 0, 1)
        TlpVesselStyle.Controls.Add(PbCylindrical, 0, 0)
        TlpVesselStyle.Controls.Add(PbRectangular, 1, 0)
        TlpVesselStyle.Controls.Add(RbRectangular, 1, 1)
        TlpVesselStyle.Controls.Add(PbHorizontal, 0, 2)
        TlpVesselStyle.Controls.Add(RbHorizontal, 0, 3)
        TlpVesselStyle.Controls.Add(PbConical, 1, 2)
        TlpVesselStyle.Controls.Add(RbConical, 1, 3)
        TlpVesselStyle.Controls.Add(RbMultiLevel, 2, 3)
        TlpVesselStyle.Controls.Add(PbMultiLevel, 2, 2)
        TlpVesselStyle.Location = New Point(3, 30)
        TlpVesselStyle.Margin = New Padding(1)
        TlpVesselStyle.Name = "TlpVesselStyle"
        TlpVesselStyle.RowCount = 4
        TlpVesselStyle.RowStyles.Add(New RowStyle(SizeType.Absolute, 80.0F))
        TlpVesselStyle.RowStyles.Add(New RowStyle(SizeType.Absolute, 30.0F))
        TlpVesselStyle.RowStyles.Add(New RowStyle(SizeType.Absolute, 80.0F))
        TlpVesselStyle.RowStyles.Add(New RowStyle(SizeType.Absolute, 25.0F))
        TlpVesselStyle.Size = New Size(368, 218)
        TlpVesselStyle.TabIndex = 121
        ' 
        ' RbCylindrical
        ' 
        RbCylindrical.AutoSize = True
        RbCylindrical.Font = New Font("Segoe UI", 9.75F)
        RbCylindrical.Location = New Point(4, 81)
        RbCylindrical.Margin = New Padding(4, 1, 0, 0)
        RbCylindrical.Name = "RbCylindrical"
        RbCylindrical.Size = New Size(85, 21)
        RbCylindrical.TabIndex = 122
        RbCylindrical.TabStop = True
        RbCylindrical.Text = "Cylindrical"
        RbCylindrical.TextAlign = ContentAlignment.TopLeft
        RbCylindrical.UseVisualStyleBackColor = True
        ' 
        ' PbCylindrical
        ' 
        PbCylindrical.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbCylindrical.BackgroundImage = CType(resources.GetObject("PbCylindrical.BackgroundImage"), Image)
        PbCylindrical.BackgroundImageLayout = ImageLayout.Zoom
        PbCylindrical.Location = New Point(10, 4)
        PbCylindrical.Margin = New Padding(10, 0, 0, 0)
        PbCylindrical.Name = "PbCylindrical"
        PbCylindrical.Size = New Size(68, 76)
        PbCylindrical.TabIndex = 69
        PbCylindrical.TabStop = False
        ' 
        ' PbRectangular
        ' 
        PbRectangular.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbRectangular.BackgroundImage = CType(resources.GetObject("PbRectangular.BackgroundImage"), Image)
        PbRectangular.BackgroundImageLayout = ImageLayout.Zoom
        PbRectangular.Location = New Point(131, 12)
        PbRectangular.Margin = New Padding(10, 5, 0, 0)
        PbRectangular.Name = "PbRectangular"
        PbRectangular.Size = New Size(68, 68)
        PbRectangular.TabIndex = 83
        PbRectangular.TabStop = False
        ' 
        ' RbRectangular
        ' 
        RbRectangular.AutoSize = True
        RbRectangular.Font = New Font("Segoe UI", 9.75F)
        RbRectangular.Location = New Point(125, 81)
        RbRectangular.Margin = New Padding(4, 1, 0, 0)
        RbRectangular.Name = "RbRectangular"
        RbRectangular.Size = New Size(95, 21)
    End Sub

End Class
