Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AppMainWF))
        TsOpenDocFolder.Image = CType(resources.GetObject("TsOpenDocFolder.Image"), System.Drawing.Image)
        TsOpenDocFolder.Name = "TsOpenDocFolder"
        TsOpenDocFolder.Size = New System.Drawing.Size(267, 24)
        TsOpenDocFolder.Text = "Open Documentation Folder"
        ToolStripSeparator89.Name = "ToolStripSeparator89"
        ToolStripSeparator89.Size = New System.Drawing.Size(264, 6)
        TsWebsite.Image = CType(resources.GetObject("TsWebsite.Image"), System.Drawing.Image)
        TsWebsite.Name = "TsWebsite"
        TsWebsite.Size = New System.Drawing.Size(267, 24)
        TsWebsite.Text = "FenviNo LLC Website"
        TsYouTube.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        TsYouTube.Image = CType(resources.GetObject("TsYouTube.Image"), System.Drawing.Image)
        TsYouTube.Name = "TsYouTube"
        TsYouTube.Size = New System.Drawing.Size(267, 24)
        TsYouTube.Text = "FenviNo on YouTube"
        TsMenuRefresh.Name = "TsMenuRefresh"
        TsMenuRefresh.Size = New System.Drawing.Size(156, 36)
        TsMenuRefresh.Text = "| REFRESH DISPLAY |"
        TsMenuRefresh.ToolTipText = "Refresh the FenviNo window display"
        TsMenuRefresh.Visible = False
        TsMenuMaximize.Name = "TsMenuMaximize"
        TsMenuMaximize.Size = New System.Drawing.Size(176, 36)
        TsMenuMaximize.Text = "| MAXIMIZE WINDOW |"
        TsMenuMaximize.ToolTipText = "Maximize the FenviNo WIndow"
        TsMenuMaximize.Visible = False
        TsMenuMinimize.Name = "TsMenuMinimize"
        TsMenuMinimize.Size = New System.Drawing.Size(172, 36)
        TsMenuMinimize.Text = "| MINIMIZE WINDOW |"
        TsMenuMinimize.ToolTipText = "Minimize the FenviNo Window"
        TsMenuMinimize.Visible = False
        'Bottom Panel, for Design tab....
        PanelBottom.BorderStyle = BorderStyle.FixedSingle
        PanelBottom.Controls.Add(ToolsDesignTable)
        PanelBottom.Controls.Add(LVdesignlist)
        PanelBottom.Font = New Font("Segoe UI", 11.25!)
        PanelBottom.Location = New Point(0, 753)
        PanelBottom.Name = "PanelBottom"
        PanelBottom.Size = New Size(1920, 218)
        PanelBottom.TabIndex = 13
        ToolsDesignTable.AutoSize = False
        ToolsDesignTable.BackColor = SystemColors.ControlLight
        ToolsDesignTable.Font = New Font("Segoe UI", 11.25!)
        ToolsDesignTable.GripMargin = New Padding(0)
        ToolsDesignTable.GripStyle = ToolStripGripStyle.Hidden
        ToolsDesignTable.Items.AddRange(New ToolStripItem() {ToolStripSeparator26, DTname, ToolStripSeparator27, DTduplicate, ToolStripSeparator28, DTinsertbelow, ToolStripSeparator30, DTdelete, ToolStripSeparator13, DTmovelabel, DTtop, DTup, DTdown, DTbottom, ToolStripSeparator11, ToolStripLabel1, DTsort, ToolStripDropDownButton1, ToolStripSeparator15, TsDrive1SpeedLabel, TsDrive1Speed, ToolStripSeparator12, DTlabellabel, DTlabelentry, ToolStripSeparator7, DTcommentlabel, DTcommententry, ToolStripSeparator76})
        ToolsDesignTable.Location = New Point(0, 0)
        ToolsDesignTable.Name = "ToolsDesignTable"
        ToolsDesignTable.Padding = New Padding(0, 0, 2, 0)
        ToolsDesignTable.Size = New Size(1918, 36)
        ToolsDesignTable.TabIndex = 15
        ToolsDesignTable.Text = "ToolStrip2"
        ToolStripSeparator26.Name = "ToolStripSeparator26"
        ToolStripSeparator26.Size = New Size(6, 36)
        DTname.AutoSize = False
        DTname.DisplayStyle = ToolStripItemDisplayStyle.Text
        DTname.Font = New Font("Segoe UI", 11.25!, FontStyle.Bold)
        DTname.Image = CType(resources.GetObject("DTname.Image"), System.Drawing.Image)
        DTname.ImageScaling = ToolStripItemImageScaling.None
        DTname.ImageTransparentColor = Color.Magenta
        DTname.Name = "DTname"
        DTname.Size = New Size(140, 33)
        DTname.Text = "Design"
        DTname.TextAlign = ContentAlignment.MiddleLeft
        ToolStripSeparator27.Name = "ToolStripSeparator27"
        ToolStripSeparator27.Size = New Size(6, 36)
        DTduplicate.Image = CType(resources.GetObject("DTduplicate.Image"), System.Drawing.Image)
        DTduplicate.ImageScaling = ToolStripItemImageScaling.None
        DTduplicate.ImageTransparentColor = Color.Magenta
        DTduplicate.Name = "DTduplicate"
        DTduplicate.Size = New Size(93, 33)
        DTduplicate.Text = "Duplicate"
        ToolStripSeparator28.Name = "ToolStripSeparator28"
        ToolStripSeparator28.Size = New Size(6, 36)
        DTinsertbelow.Image = CType(resources.GetObject("DTinsertbelow.Image"), System.Drawing.Image)
        DTinsertbelow.ImageScaling = ToolStripItemImageScaling.None
        DTinsertbelow.ImageTransparentColor = Color.Magenta
        DTinsertbelow.Name = "DTinsertbelow"
        DTinsertbelow.Size = New Size(59, 33)
        DTinsertbelow.Text = "New"
        ToolStripSeparator30.Name = "ToolStripSeparator30"
        ToolStripSeparator30.Size = New Size(6, 36)
        DTdelete.Image = CType(resources.GetObject("DTdelete.Image"), System.Drawing.Image)
        DTdelete.ImageScaling = ToolStripItemImageScaling.None
        DTdelete.ImageTransparentColor = Color.Magenta
        DTdelete.Name = "DTdelete"
        DTdelete.Size = New Size(73, 33)
        DTdelete.Text = "Delete"
        ToolStripSeparator13.Name = "ToolStripSeparator13"
        ToolStripSeparator13.Size = New Size(6, 36)
        DTmovelabel.ImageScaling = ToolStripItemImageScaling.None
        DTmovelabel.Name = "DTmovelabel"
        DTmovelabel.Size = New Size(49, 33)
        DTmovelabel.Text = "Move:"
        DTtop.Image = CType(resources.GetObject("DTtop.Image"), System.Drawing.Image)
        DTtop.ImageScaling = ToolStripItemImageScaling.None
        DTtop.ImageTransparentColor = Color.Magenta
        DTtop.Name = "DTtop"
        DTtop.Size = New Size(54, 33)
        DTtop.Text = "Top"
        DTup.Image = CType(resources.GetObject("DTup.Image"), System.Drawing.Image)
        DTup.ImageScaling = ToolStripItemImageScaling.None
        DTup.ImageTransparentColor = Color.Magenta
        DTup.Name = "DTup"
        DTup.Size = New Size(48, 33)
        DTup.Text = "Up"
        DTdown.Image = CType(resources.GetObject("DTdown.Image"), System.Drawing.Image)
        DTdown.ImageScaling = ToolStripItemImageScaling.None
        DTdown.ImageTransparentColor = Color.Magenta
        DTdown.Name = "DTdown"
        DTdown.Size = New Size(68, 33)
        DTdown.Text = "Down"
        DTbottom.Image = CType(resources.GetObject("DTbottom.Image"), System.Drawing.Image)
        DTbottom.ImageScaling = ToolStripItemImageScaling.None
        DTbottom.ImageTransparentColor = Color.Magenta
        DTbottom.Name = "DTbottom"
        DTbottom.Size = New Size(79, 33)
        DTbottom.Text = "Bottom"
        ToolStripSeparator11.Name = "ToolStripSeparator11"
        ToolStripSeparator11.Size = New Size(6, 36)
        ToolStripLabel1.ImageScaling = ToolStripItemImageScaling.None
        ToolStripLabel1.Name = "ToolStripLabel1"
        ToolStripLabel1.Size = New Size(39, 33)
        ToolStripLabel1.Text = "Sort:"
        DTsort.DropDownItems.AddRange(New ToolStripItem() {ToolStripTagAZ, ToolStripMscaleAZ, ToolStripBlendTimeAZ, ToolStripHtrAZ, ToolStripMotorLoadAZ, ToolStripMotorSizeAZ, ToolStripPowerDrawAZ, ToolStripRotationSpeedAZ, ToolStripVolumeAZ, ToolStripLevelAZ, ToolStripVesselAZ, ToolStripMphaseAZ, ToolStripNNjsAZ, ToolStripKlaAZ})
        DTsort.Image = CType(resources.GetObject("DTsort.Image"), System.Drawing.Image)
        DTsort.ImageScaling = ToolStripItemImageScaling.None
        DTsort.ImageTransparentColor = Color.Magenta
        DTsort.Name = "DTsort"
        DTsort.Size = New Size(29, 33)
        ToolStripTagAZ.Name = "ToolStripTagAZ"
        ToolStripTagAZ.Size = New Size(188, 24)
        ToolStripTagAZ.Text = "Tag"
        ToolStripMscaleAZ.Name = "ToolStripMscaleAZ"
        ToolStripMscaleAZ.Size = New Size(188, 24)
        ToolStripMscaleAZ.Text = "M-Scale"
        ToolStripBlendTimeAZ.Name = "ToolStripBlendTimeAZ"
        ToolStripBlendTimeAZ.Size = New Size(188, 24)
        ToolStripBlendTimeAZ.Text = "Blend Time"
        ToolStripHtrAZ.Name = "ToolStripHtrAZ"
        ToolStripHtrAZ.Size = New Size(188, 24)
        ToolStripHtrAZ.Text = "Heat Transfer"
        ToolStripMotorLoadAZ.Name = "ToolStripMotorLoadAZ"
        ToolStripMotorLoadAZ.Size = New Size(188, 24)
        ToolStripMotorLoadAZ.Text = "Motor Load"
        ToolStripMotorSizeAZ.Name = "ToolStripMotorSizeAZ"
        ToolStripMotorSizeAZ.Size = New Size(188, 24)
        ToolStripMotorSizeAZ.Text = "Motor Size"
        ToolStripPowerDrawAZ.Name = "ToolStripPowerDrawAZ"
        ToolStripPowerDrawAZ.Size = New Size(188, 24)
        ToolStripPowerDrawAZ.Text = "Power Draw"
        ToolStripRotationSpeedAZ.Name = "ToolStripRotationSpeedAZ"
        ToolStripRotationSpeedAZ.Size = New Size(188, 24)
        ToolStripRotationSpeedAZ.Text = "Rotation Speed"
        ToolStripVolumeAZ.Name = "ToolStripVolumeAZ"
        ToolStripVolumeAZ.Size = New Size(188, 24)
        ToolStripVolumeAZ.Text = "Volume"
        ToolStripLevelAZ.Name = "ToolStripLevelAZ"
        ToolStripLevelAZ.Size = New Size(188, 24)
        ToolStripLevelAZ.Text = "Liquid Level"
        ToolStripVesselAZ.Name = "ToolStripVesselAZ"
        ToolStripVesselAZ.Size = New Size(188, 24)
        ToolStripVesselAZ.Text = "Vessel Diameter"
        ToolStripMphaseAZ.Name = "ToolStripMphaseAZ"
        ToolStripMphaseAZ.Size = New Size(188, 24)
        ToolStripMphaseAZ.Text = "Multiphase"
        ToolStripNNjsAZ.Name = "ToolStripNNjsAZ"
        ToolStripNNjsAZ.Size = New Size(188, 24)
        ToolStripNNjsAZ.Text = "N/Nⱼₛ"
        ToolStripKlaAZ.Name = "ToolStripKlaAZ"
        ToolStripKlaAZ.Size = New Size(188, 24)
        ToolStripKlaAZ.Text = "Mass Transfer kₗa"
        ToolStripDropDownButton1.DropDownItems.AddRange(New ToolStripItem() {ToolStripTagZA, ToolStripMscaleZA, ToolStripBlendTimeZA, ToolStripHtrZA, ToolStripMotorLoadZA, ToolStripMotorSizeZA, ToolStripPowerDrawZA, ToolStripRotationSpeedZA, ToolStripVolumeZA, ToolStripLevelZA, ToolStripVesselZA, ToolStripMphaseZA, ToolStripNNJsZA, ToolStripKlaZA})
        ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        ToolStripDropDownButton1.ImageScaling = ToolStripItemImageScaling.None
        ToolStripDropDownButton1.ImageTransparentColor = Color.Magenta
        ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        ToolStripDropDownButton1.Size = New Size(29, 33)
        ToolStripTagZA.Name = "ToolStripTagZA"
        ToolStripTagZA.Size = New Size(188, 24)
        ToolStripTagZA.Text = "Tag"
        ToolStripMscaleZA.Name = "ToolStripMscaleZA"
        ToolStripMscaleZA.Size = New Size(188, 24)
        ToolStripMscaleZA.Text = "M-Scale"
        ToolStripBlendTimeZA.Name = "ToolStripBlendTimeZA"
        ToolStripBlendTimeZA.Size = New Size(188, 24)
        ToolStripBlendTimeZA.Text = "Blend Time"
        ToolStripHtrZA.Name = "ToolStripHtrZA"
        ToolStripHtrZA.Size = New Size(188, 24)
        ToolStripHtrZA.Text = "Heat Transfer"
        ToolStripMotorLoadZA.Name = "ToolStripMotorLoadZA"
        ToolStripMotorLoadZA.Size = New Size(188, 24)
        ToolStripMotorLoadZA.Text = "Motor Load"
        ToolStripMotorSizeZA.Name = "ToolStripMotorSizeZA"
        ToolStripMotorSizeZA.Size = New Size(188, 24)
        ToolStripMotorSizeZA.Text = "Motor Size"
        ToolStripPowerDrawZA.Name = "ToolStripPowerDrawZA"
        ToolStripPowerDrawZA.Size = New Size(188, 24)
        ToolStripPowerDrawZA.Text = "Power Draw"
        ToolStripRotationSpeedZA.Name = "ToolStripRotationSpeedZA"
        ToolStripRotationSpeedZA.Size = New Size(188, 24)
        ToolStripRotationSpeedZA.Text = "Rotation Speed"
        ToolStripVolumeZA.Name = "ToolStripVolumeZA"
        ToolStripVolumeZA.Size = New Size(188, 24)
        ToolStripVolumeZA.Text = "Volume"
        ToolStripLevelZA.Name = "ToolStripLevelZA"
        ToolStripLevelZA.Size = New Size(188, 24)
        ToolStripLevelZA.Text = "Liquid Level"
        ToolStripVesselZA.Name = "ToolStripVesselZA"
        ToolStripVesselZA.Size = New Size(188, 24)
        ToolStripVesselZA.Text = "Vessel Diameter"
        ToolStripMphaseZA.Name = "ToolStripMphaseZA"
        ToolStripMphaseZA.Size = New Size(188, 24)
        ToolStripMphaseZA.Text = "Multiphase"
        ToolStripNNJsZA.Name = "ToolStripNNJsZA"
        ToolStripNNJsZA.Size = New Size(188, 24)
        ToolStripNNJsZA.Text = "N/Nⱼₛ"
        ToolStripKlaZA.Name = "ToolStripKlaZA"
        ToolStripKlaZA.Size = New Size(188, 24)
        ToolStripKlaZA.Text = "Mass Transfer kₗa"
        ToolStripSeparator15.Name = "ToolStripSeparator15"
        ToolStripSeparator15.Size = New Size(6, 36)
        TsDrive1SpeedLabel.AutoSize = False
        TsDrive1SpeedLabel.AutoToolTip = True
        TsDrive1SpeedLabel.ImageScaling = ToolStripItemImageScaling.None
        TsDrive1SpeedLabel.Name = "TsDrive1SpeedLabel"
        TsDrive1SpeedLabel.Size = New Size(50, 33)
        TsDrive1SpeedLabel.Text = "rev/s: "
        TsDrive1Speed.AutoSize = False
        TsDrive1Speed.Font = New Font("Segoe UI", 11.25!)
        TsDrive1Speed.MaxLength = 8
        TsDrive1Speed.Name = "TsDrive1Speed"
        TsDrive1Speed.Size = New Size(60, 34)
        TsDrive1Speed.Text = "1.234"
        ToolStripSeparator12.Name = "ToolStripSeparator12"
        ToolStripSeparator12.Size = New Size(6, 36)
        DTlabellabel.DisplayStyle = ToolStripItemDisplayStyle.Text
        DTlabellabel.ImageScaling = ToolStripItemImageScaling.None
        DTlabellabel.Name = "DTlabellabel"
        DTlabellabel.Size = New Size(35, 33)
        DTlabellabel.Text = "Tag:"
        DTlabelentry.AutoSize = False
        DTlabelentry.Font = New Font("Segoe UI", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DTlabelentry.MaxLength = 32
        DTlabelentry.Name = "DTlabelentry"
        DTlabelentry.Size = New Size(160, 34)
        ToolStripSeparator7.Name = "ToolStripSeparator7"
        ToolStripSeparator7.Size = New Size(6, 36)
        DTcommentlabel.DisplayStyle = ToolStripItemDisplayStyle.Text
        DTcommentlabel.ImageScaling = ToolStripItemImageScaling.None
        DTcommentlabel.Name = "DTcommentlabel"
        DTcommentlabel.Size = New Size(77, 33)
        DTcommentlabel.Text = "Comment:"
        DTcommententry.AutoSize = False
        DTcommententry.BackColor = Color.White
        DTcommententry.Font = New Font("Segoe UI", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DTcommententry.MaxLength = 128
        DTcommententry.Name = "DTcommententry"
        DTcommententry.Size = New Size(462, 34)
        ToolStripSeparator76.Name = "ToolStripSeparator76"
        ToolStripSeparator76.Size = New Size(6, 36)
        ToolStripSeparator76.Visible = False
        LVdesignlist.AutoArrange = False
        LVdesignlist.BorderStyle = BorderStyle.FixedSingle
        LVdesignlist.CausesValidation = False
        LVdesignlist.Columns.AddRange(New ColumnHeader() {ColumnDesignID, ColumnStatus, ColumnHeader3, ColumnHeader4, ColumnHeader5, ColumnHeader6, ColumnHeader7, ColumnHeader8, ColumnHeader9, ColumnHeader10, ColumnHeader11, ColumnHeader12, ColumnHeader13, PgPuColumnHeader, NNjsColumnHeader, ColumnHeader14, MphaseColumnHeader, ColumnHeader15, CommentColumnHeader})
        LVdesignlist.Font = New Font("Segoe UI", 11.25!)
        LVdesignlist.FullRowSelect = True
        LVdesignlist.HeaderStyle = ColumnHeaderStyle.Nonclickable
        LVdesignlist.LabelWrap = False
        LVdesignlist.Location = New Point(1, 39)
        LVdesignlist.MinimumSize = New Size(1360, 80)
        LVdesignlist.MultiSelect = False
        LVdesignlist.Name = "LVdesignlist"
        LVdesignlist.RightToLeft = RightToLeft.Yes
        LVdesignlist.Size = New Size(1920, 220)
        LVdesignlist.TabIndex = 13
        LVdesignlist.TabStop = False
        LVdesignlist.UseCompatibleStateImageBehavior = False
        LVdesignlist.View = View.Details
        ColumnDesignID.Text = "ID"
        ColumnDesignID.TextAlign = HorizontalAlignment.Right
        ColumnDesignID.Width = 45
        ColumnStatus.Text = "🛈"
        ColumnStatus.TextAlign = HorizontalAlignment.Right
        ColumnStatus.Width = 40
        ColumnHeader3.Text = "Vessel"
        ColumnHeader3.TextAlign = HorizontalAlignment.Right
        ColumnHeader3.Width = 100
        ColumnHeader4.Text = "T (m)"
        ColumnHeader4.TextAlign = HorizontalAlignment.Right
        ColumnHeader4.Width = 75
        ColumnHeader5.Text = "Z (m)"
        ColumnHeader5.TextAlign = HorizontalAlignment.Right
        ColumnHeader5.Width = 75
        ColumnHeader6.Text = "Vₗ (m³)"
        ColumnHeader6.TextAlign = HorizontalAlignment.Right
        ColumnHeader6.Width = 90
        ColumnHeader7.Text = "Bottom"
        ColumnHeader7.TextAlign = HorizontalAlignment.Right
        ColumnHeader7.Width = 80
        ColumnHeader8.Text = "Top"
        ColumnHeader8.TextAlign = HorizontalAlignment.Right
        ColumnHeader8.Width = 80
        ColumnHeader9.Text = "Impeller"
        ColumnHeader9.TextAlign = HorizontalAlignment.Right
        ColumnHeader9.Width = 90
        ColumnHeader10.Text = "RPM"
        ColumnHeader10.TextAlign = HorizontalAlignment.Right
        ColumnHeader10.Width = 70
        ColumnHeader11.Text = "P (kW)"
        ColumnHeader11.TextAlign = HorizontalAlignment.Right
        ColumnHeader11.Width = 70
        ColumnHeader12.Text = "Motor (kW)"
        ColumnHeader12.TextAlign = HorizontalAlignment.Right
        ColumnHeader12.Width = 95
        ColumnHeader13.Text = "Load (%)"
        ColumnHeader13.TextAlign = HorizontalAlignment.Right
        ColumnHeader13.Width = 80
        PgPuColumnHeader.Text = "Blend Time"
        PgPuColumnHeader.TextAlign = HorizontalAlignment.Right
        PgPuColumnHeader.Width = 90
        NNjsColumnHeader.Text = "N/Nⱼₛ"
        NNjsColumnHeader.TextAlign = HorizontalAlignment.Right
        ColumnHeader14.Text = "M-Scale"
        ColumnHeader14.TextAlign = HorizontalAlignment.Right
        ColumnHeader14.Width = 75
        MphaseColumnHeader.Text = "Multiphase"
        MphaseColumnHeader.TextAlign = HorizontalAlignment.Right
        MphaseColumnHeader.Width = 95
        ColumnHeader15.Text = "Tag"
        ColumnHeader15.TextAlign = HorizontalAlignment.Right
        ColumnHeader15.Width = 200
        CommentColumnHeader.Text = "Comment"
        CommentColumnHeader.TextAlign = HorizontalAlignment.Right
        CommentColumnHeader.Width = 420
        'GasFlowDesign
        TabGasFlow.Controls.Add(TlpGasFlowCheckBoxes)
        TabGasFlow.Controls.Add(GrbCompressor)
        TabGasFlow.Controls.Add(Button4)
        TabGasFlow.Controls.Add(Button5)
        TabGasFlow.Controls.Add(GrbGasDispersonInputs)
        TabGasFlow.Controls.Add(GrbCustomCorrelations)
        TabGasFlow.Controls.Add(GrbGasFlowRate)
        TabGasFlow.Location = New Point(4, 29)
        TabGasFlow.Name = "TabGasFlow"
        TabGasFlow.Size = New Size(885, 637)
        TabGasFlow.TabIndex = 8
        TabGasFlow.Text = "Gas Flow"
        TabGasFlow.UseVisualStyleBackColor = True
        TlpGasFlowCheckBoxes.ColumnCount = 5
        TlpGasFlowCheckBoxes.ColumnStyles.Add(New ColumnStyle())
        TlpGasFlowCheckBoxes.ColumnStyles.Add(New ColumnStyle())
        TlpGasFlowCheckBoxes.ColumnStyles.Add(New ColumnStyle())
        TlpGasFlowCheckBoxes.ColumnStyles.Add(New ColumnStyle())
        TlpGasFlowCheckBoxes.ColumnStyles.Add(New ColumnStyle())
        TlpGasFlowCheckBoxes.Controls.Add(CkCalculateOTR, 3, 0)
        TlpGasFlowCheckBoxes.Controls.Add(CkCompressor, 4, 0)
        TlpGasFlowCheckBoxes.Controls.Add(CkCustomCorrelations, 1, 0)
        TlpGasFlowCheckBoxes.Controls.Add(CkCalculateMTR, 2, 0)
        TlpGasFlowCheckBoxes.Controls.Add(CheckGasDispersion, 0, 0)
        TlpGasFlowCheckBoxes.Location = New Point(19, 10)
        TlpGasFlowCheckBoxes.Name = "TlpGasFlowCheckBoxes"
        TlpGasFlowCheckBoxes.RowCount = 1
        TlpGasFlowCheckBoxes.RowStyles.Add(New RowStyle(SizeType.Percent, 100F))
        TlpGasFlowCheckBoxes.Size = New Size(660, 30)
        TlpGasFlowCheckBoxes.TabIndex = 95
        CkCalculateOTR.AutoSize = True
        CkCalculateOTR.Font = New Font("Segoe UI", 11.25!)
        CkCalculateOTR.Location = New Point(404, 1)
        CkCalculateOTR.Margin = New Padding(1, 1, 0, 0)
        CkCalculateOTR.Name = "CkCalculateOTR"
        CkCalculateOTR.Size = New Size(71, 24)
        CkCalculateOTR.TabIndex = 12
        CkCalculateOTR.Text = "OTR    "
        CkCalculateOTR.UseVisualStyleBackColor = True
        CkCalculateOTR.Visible = False
        CkCompressor.AutoSize = True
        CkCompressor.Font = New Font("Segoe UI", 11.25!)
        CkCompressor.Location = New Point(476, 1)
        CkCompressor.Margin = New Padding(1, 1, 0, 0)
        CkCompressor.Name = "CkCompressor"
        CkCompressor.Size = New Size(107, 24)
        CkCompressor.TabIndex = 13
        CkCompressor.Text = "Compressor"
        CkCompressor.UseVisualStyleBackColor = True
        CkCompressor.Visible = False
        CkCustomCorrelations.AutoSize = True
        CkCustomCorrelations.Font = New Font("Segoe UI", 11.25!)
        CkCustomCorrelations.Location = New Point(150, 1)
        CkCustomCorrelations.Margin = New Padding(1, 1, 0, 0)
        CkCustomCorrelations.Name = "CkCustomCorrelations"
        CkCustomCorrelations.Size = New Size(178, 24)
        CkCustomCorrelations.TabIndex = 11
        CkCustomCorrelations.Text = "Custom Correlations    "
        CkCustomCorrelations.UseVisualStyleBackColor = True
        CkCustomCorrelations.Visible = False
        CkCalculateMTR.AutoSize = True
        CkCalculateMTR.Font = New Font("Segoe UI", 11.25!)
        CkCalculateMTR.Location = New Point(329, 1)
        CkCalculateMTR.Margin = New Padding(1, 1, 0, 0)
        CkCalculateMTR.Name = "CkCalculateMTR"
        CkCalculateMTR.Size = New Size(74, 24)
        CkCalculateMTR.TabIndex = 13
        CkCalculateMTR.Text = "MTR    "
        CkCalculateMTR.UseVisualStyleBackColor = True
        CkCalculateMTR.Visible = False
        CheckGasDispersion.AutoSize = True
        CheckGasDispersion.Font = New Font("Segoe UI", 11.25!, FontStyle.Bold)
        CheckGasDispersion.Location = New Point(1, 1)
        CheckGasDispersion.Margin = New Padding(1, 1, 0, 0)
        CheckGasDispersion.Name = "CheckGasDispersion"
        CheckGasDispersion.Size = New Size(148, 24)
        CheckGasDispersion.TabIndex = 10
        CheckGasDispersion.Text = "Gas Dispersion    "
        CheckGasDispersion.UseVisualStyleBackColor = True
        GrbCompressor.Controls.Add(TbComPipingDeltaP)
        GrbCompressor.Controls.Add(LbCompressorPvalue)
        GrbCompressor.Controls.Add(LbCompressorP)
        GrbCompressor.Controls.Add(LbCompPipingDeltaP)
        GrbCompressor.Controls.Add(TbCompressorEfficiency)
        GrbCompressor.Controls.Add(LbCompressorEfficiency)
        GrbCompressor.Font = New Font("Segoe UI", 11.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GrbCompressor.Location = New Point(10, 576)
        GrbCompressor.Margin = New Padding(0)
        GrbCompressor.Name = "GrbCompressor"
        GrbCompressor.Size = New Size(857, 54)
        GrbCompressor.TabIndex = 41
        GrbCompressor.TabStop = False
        GrbCompressor.Text = "Compressor"
        GrbCompressor.Visible = False
        TbComPipingDeltaP.Font = New Font("Segoe UI", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TbComPipingDeltaP.Location = New Point(491, 19)
        TbComPipingDeltaP.Margin = New Padding(0)
        TbComPipingDeltaP.MaximumSize = New Size(64, 28)
        TbComPipingDeltaP.MinimumSize = New Size(64, 28)
        TbComPipingDeltaP.Name = "TbComPipingDeltaP"
        TbComPipingDeltaP.Size = New Size(64, 27)
        TbComPipingDeltaP.TabIndex = 43
        LbCompressorPvalue.BorderStyle = BorderStyle.FixedSingle
        LbCompressorPvalue.FlatStyle = FlatStyle.Popup
        LbCompressorPvalue.Font = New Font("Segoe UI", 11.25!)
        LbCompressorPvalue.Location = New Point(752, 19)
        LbCompressorPvalue.Margin = New Padding(0)
        LbCompressorPvalue.Name = "LbCompressorPvalue"
        LbCompressorPvalue.Size = New Size(95, 26)
        LbCompressorPvalue.TabIndex = 106
        LbCompressorPvalue.TextAlign = ContentAlignment.MiddleLeft
        LbCompressorP.AutoSize = True
        LbCompressorP.FlatStyle = FlatStyle.Flat
        LbCompressorP.Font = New Font("Segoe UI", 11.25!)
        LbCompressorP.Location = New Point(569, 20)
        LbCompressorP.Margin = New Padding(0)
        LbCompressorP.Name = "LbCompressorP"
        LbCompressorP.Size = New Size(167, 20)
        LbCompressorP.TabIndex = 105
        LbCompressorP.Text = "Compressor Power (kW)"
        LbCompressorP.TextAlign = ContentAlignment.TopRight
        LbCompPipingDeltaP.AutoSize = True
        LbCompPipingDeltaP.FlatStyle = FlatStyle.Flat
        LbCompPipingDeltaP.Font = New Font("Segoe UI", 11.25!)
        LbCompPipingDeltaP.Location = New Point(299, 20)
        LbCompPipingDeltaP.Margin = New Padding(0)
        LbCompPipingDeltaP.Name = "LbCompPipingDeltaP"
        LbCompPipingDeltaP.Size = New Size(173, 20)
        LbCompPipingDeltaP.TabIndex = 104
        LbCompPipingDeltaP.Text = "Piping Pressure Loss (Psi)"
        LbCompPipingDeltaP.TextAlign = ContentAlignment.TopRight
        TbCompressorEfficiency.Font = New Font("Segoe UI", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TbCompressorEfficiency.Location = New Point(214, 19)
        TbCompressorEfficiency.Margin = New Padding(0)
        TbCompressorEfficiency.MaximumSize = New Size(64, 28)
        TbCompressorEfficiency.MinimumSize = New Size(64, 28)
        TbCompressorEfficiency.Name = "TbCompressorEfficiency"
        TbCompressorEfficiency.Size = New Size(64, 27)
        TbCompressorEfficiency.TabIndex = 42
        LbCompressorEfficiency.AutoSize = True
        LbCompressorEfficiency.Font = New Font("Segoe UI", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LbCompressorEfficiency.Location = New Point(102, 20)
        LbCompressorEfficiency.Margin = New Padding(0)
        LbCompressorEfficiency.Name = "LbCompressorEfficiency"
        LbCompressorEfficiency.Size = New Size(98, 20)
        LbCompressorEfficiency.TabIndex = 102
        LbCompressorEfficiency.Text = "Efficiency (%)"
        LbCompressorEfficiency.TextAlign = ContentAlignment.TopRight
        Button4.Location = New Point(780, 6)
        Button4.Name = "Button4"
        Button4.Size = New Size(96, 32)
        Button4.TabIndex = 45
        Button4.Text = "Results"
        Button4.UseVisualStyleBackColor = True
        Button5.Location = New Point(681, 6)
        Button5.Name = "Button5"
        Button5.Size = New Size(96, 32)
        Button5.TabIndex = 84
        Button5.Text = "Sparger"
        Button5.UseVisualStyleBackColor = True
        Button5.Visible = False
        GrbGasDispersonInputs.Controls.Add(TlpGasInputs2)
        GrbGasDispersonInputs.Controls.Add(TlpGasInputs1)
        GrbGasDispersonInputs.Location = New Point(10, 34)
        GrbGasDispersonInputs.Name = "GrbGasDispersonInputs"
        GrbGasDispersonInputs.Size = New Size(857, 292)
        GrbGasDispersonInputs.TabIndex = 14
        GrbGasDispersonInputs.TabStop = False
        GrbGasDispersonInputs.Visible = False
        TlpGasInputs2.ColumnCount = 2
        TlpGasInputs2.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 59.95086F))
        TlpGasInputs2.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 40.04914F))
        TlpGasInputs2.Controls.Add(TbCaverage, 1, 8)
        TlpGasInputs2.Controls.Add(Label33, 0, 0)
        TlpGasInputs2.Controls.Add(TbCsaturation, 1, 7)
        TlpGasInputs2.Controls.Add(LbCaverage, 0, 8)
        TlpGasInputs2.Controls.Add(TbMoleFractionO2, 1, 0)
        TlpGasInputs2.Controls.Add(Label148molecularwt, 0, 1)
        TlpGasInputs2.Controls.Add(LbCsaturation, 0, 7)
        TlpGasInputs2.Controls.Add(CB020molecularweight, 1, 1)
        TlpGasInputs2.Controls.Add(LB073gassdiffc, 0, 2)
        TlpGasInputs2.Controls.Add(TB057gasdiffcoeff, 1, 2)
        TlpGasInputs2.Controls.Add(LbHenryCoeff, 0, 3)
        TlpGasInputs2.Controls.Add(LbTargetOTR, 0, 4)
        TlpGasInputs2.Controls.Add(TbTargetOTR, 1, 4)
        TlpGasInputs2.Controls.Add(LbMinO2inLiquid, 0, 5)
        TlpGasInputs2.Controls.Add(TbMinO2inLiq, 1, 5)
        TlpGasInputs2.Controls.Add(LbReturnCO2O2, 0, 6)
        TlpGasInputs2.Controls.Add(TbCO2O2, 1, 6)
        TlpGasInputs2.Controls.Add(CbHenri, 1, 3)
        TlpGasInputs2.Location = New Point(444, 16)
        TlpGasInputs2.Name = "TlpGasInputs2"
        TlpGasInputs2.RowCount = 9
        TlpGasInputs2.RowStyles.Add(New RowStyle(SizeType.Absolute, 38F))
        TlpGasInputs2.RowStyles.Add(New RowStyle(SizeType.Absolute, 38F))
        TlpGasInputs2.RowStyles.Add(New RowStyle(SizeType.Absolute, 38F))
        TlpGasInputs2.RowStyles.Add(New RowStyle(SizeType.Absolute, 38F))
        TlpGasInputs2.RowStyles.Add(New RowStyle(SizeType.Absolute, 38F))
        TlpGasInputs2.RowStyles.Add(New RowStyle(SizeType.Absolute, 38F))
        TlpGasInputs2.RowStyles.Add(New RowStyle(SizeType.Absolute, 38F))
        TlpGasInputs2.RowStyles.Add(New RowStyle(SizeType.Absolute, 38F))
        TlpGasInputs2.RowStyles.Add(New RowStyle(SizeType.Absolute, 38F))
        TlpGasInputs2.Size = New Size(407, 266)
        TlpGasInputs2.TabIndex = 23
        TbCaverage.Location = New Point(247, 307)
        TbCaverage.Name = "TbCaverage"
        TbCaverage.Size = New Size(154, 27)
        TbCaverage.TabIndex = 30
        TbCaverage.Visible = False
        Label33.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label33.AutoSize = True
        Label33.Location = New Point(120, 3)
        Label33.Margin = New Padding(3, 3, 3, 0)
        Label33.Name = "Label33"
        Label33.Size = New Size(121, 20)
        Label33.TabIndex = 107
        Label33.Text = "Mole Fraction O₂"
        Label33.TextAlign = ContentAlignment.TopRight
        TbCsaturation.Location = New Point(247, 269)
        TbCsaturation.Name = "TbCsaturation"
        TbCsaturation.Size = New Size(154, 27)
        TbCsaturation.TabIndex = 29
        TbCsaturation.Visible = False
        LbCaverage.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbCaverage.AutoSize = True
        LbCaverage.Location = New Point(99, 307)
        LbCaverage.Margin = New Padding(3, 3, 3, 0)
        LbCaverage.Name = "LbCaverage"
        LbCaverage.Size = New Size(142, 20)
        LbCaverage.TabIndex = 116
        LbCaverage.Text = "C_average (mol/m³)"
        LbCaverage.TextAlign = ContentAlignment.TopRight
        LbCaverage.Visible = False
        TbMoleFractionO2.Location = New Point(247, 3)
        TbMoleFractionO2.Name = "TbMoleFractionO2"
        TbMoleFractionO2.Size = New Size(154, 27)
        TbMoleFractionO2.TabIndex = 24
        Label148molecularwt.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label148molecularwt.AutoSize = True
        Label148molecularwt.Location = New Point(115, 41)
        Label148molecularwt.Margin = New Padding(3, 3, 3, 0)
        Label148molecularwt.Name = "Label148molecularwt"
        Label148molecularwt.Size = New Size(126, 20)
        Label148molecularwt.TabIndex = 108
        Label148molecularwt.Text = "Molecular Weight"
        Label148molecularwt.TextAlign = ContentAlignment.TopRight
        LbCsaturation.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbCsaturation.AutoEllipsis = True
        LbCsaturation.AutoSize = True
        LbCsaturation.Location = New Point(86, 269)
        LbCsaturation.Margin = New Padding(0, 3, 3, 0)
        LbCsaturation.Name = "LbCsaturation"
        LbCsaturation.Size = New Size(155, 20)
        LbCsaturation.TabIndex = 114
        LbCsaturation.Text = "C_saturation (mol/m³)"
        LbCsaturation.TextAlign = ContentAlignment.TopRight
        LbCsaturation.Visible = False
        CB020molecularweight.DropDownStyle = ComboBoxStyle.Simple
        CB020molecularweight.FormattingEnabled = True
        CB020molecularweight.Location = New Point(247, 41)
        CB020molecularweight.Name = "CB020molecularweight"
        CB020molecularweight.Size = New Size(154, 27)
        CB020molecularweight.TabIndex = 25
        LB073gassdiffc.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB073gassdiffc.AutoSize = True
        LB073gassdiffc.Location = New Point(84, 79)
        LB073gassdiffc.Margin = New Padding(3, 3, 3, 0)
        LB073gassdiffc.Name = "LB073gassdiffc"
        LB073gassdiffc.Size = New Size(157, 20)
        LB073gassdiffc.TabIndex = 109
        LB073gassdiffc.Text = "Diffusion Coeff. (m²/s)"
        LB073gassdiffc.TextAlign = ContentAlignment.TopRight
        TB057gasdiffcoeff.Location = New Point(247, 79)
        TB057gasdiffcoeff.Name = "TB057gasdiffcoeff"
        TB057gasdiffcoeff.Size = New Size(154, 27)
        TB057gasdiffcoeff.TabIndex = 26
        LbHenryCoeff.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbHenryCoeff.AutoSize = True
        LbHenryCoeff.Location = New Point(117, 117)
        LbHenryCoeff.Margin = New Padding(3, 3, 3, 0)
        LbHenryCoeff.Name = "LbHenryCoeff"
        LbHenryCoeff.Size = New Size(124, 20)
        LbHenryCoeff.TabIndex = 110
        LbHenryCoeff.Text = "Henry Coefficient"
        LbHenryCoeff.TextAlign = ContentAlignment.TopRight
        LbTargetOTR.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbTargetOTR.AutoSize = True
        LbTargetOTR.Location = New Point(160, 155)
        LbTargetOTR.Margin = New Padding(3, 3, 3, 0)
        LbTargetOTR.Name = "LbTargetOTR"
        LbTargetOTR.Size = New Size(81, 20)
        LbTargetOTR.TabIndex = 112
        LbTargetOTR.Text = "Target OTR"
        LbTargetOTR.TextAlign = ContentAlignment.TopRight
        TbTargetOTR.Location = New Point(247, 155)
        TbTargetOTR.Name = "TbTargetOTR"
        TbTargetOTR.Size = New Size(154, 27)
        TbTargetOTR.TabIndex = 28
        LbMinO2inLiquid.Anchor = AnchorStyles.Top Or AnchorStyles.Right
    End Sub

End Class
