Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(AppMainWF))
        TlpSpargerDesign.SuspendLayout()
        GrbSpargerGeometry.SuspendLayout()
        TlpSpargerGeometry.SuspendLayout()
        CType(PbXcloseSpargerPanels, ComponentModel.ISupportInitialize).BeginInit()
        GrbSpargerStyles.SuspendLayout()
        TlpSpargerStyles.SuspendLayout()
        CType(PbSprgDipTube, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSprgBottleCap, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSprgPipe, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSprgPorousPlate, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSprgQuadPipe, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSprgRing, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSprgStraightPipe, ComponentModel.ISupportInitialize).BeginInit()
        TabHeat2.SuspendLayout()
        GrbHTInternals.SuspendLayout()
        TlpHTInternals.SuspendLayout()
        GrbTlpHTjackets.SuspendLayout()
        TlpHTjackets.SuspendLayout()
        GrbHTsystem.SuspendLayout()
        TlpHTsystem.SuspendLayout()
        TabThermal.SuspendLayout()
        GrbThermalProcess.SuspendLayout()
        TlpThermalProcess1.SuspendLayout()
        TlpThermalProcess2.SuspendLayout()
        GrbThermalPrimaryLiquid.SuspendLayout()
        TlpThermalPrimaryLiquid.SuspendLayout()
        GrbThermalFlowRates.SuspendLayout()
        TlpThermalFlowRates.SuspendLayout()
        TlpHtrSpecs.SuspendLayout()
        TabDraftTube2.SuspendLayout()
        TlpDraftTube4.SuspendLayout()
        TlpDraftTube3.SuspendLayout()
        GrbDraftTube.SuspendLayout()
        TlpDraftTube1.SuspendLayout()
        TlpDraftTube2.SuspendLayout()
        TabStages2.SuspendLayout()
        GrbStages.SuspendLayout()
        TlpStageDividers.SuspendLayout()
        TabProject.SuspendLayout()
        TlpFileInfo.SuspendLayout()
        Me.TlpGasDispersion.SuspendLayout()
        TlpBlendTimeResults.SuspendLayout()
        TlpBlendTimeAdditionProperties.SuspendLayout()
        TlpSolidsSuspensionResults.SuspendLayout()
        TlpHtrResult.SuspendLayout()
        TabControlRight.SuspendLayout()
        TabDrawing.SuspendLayout()
        CType(TankSketch, ComponentModel.ISupportInitialize).BeginInit()
        TabResults.SuspendLayout()
        CType(PbHideArrow1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHideArrow2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSmallDrawing, ComponentModel.ISupportInitialize).BeginInit()
        TlpResultsPanelRight.SuspendLayout()
        TlpResultsPanelLeft.SuspendLayout()
        TabCompare.SuspendLayout()
        CType(PbComp4, ComponentModel.ISupportInitialize).BeginInit()
        CType(DGvCompare, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbComp1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbComp3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbComp2, ComponentModel.ISupportInitialize).BeginInit()
        TabReportList.SuspendLayout()
        CType(ReportView, ComponentModel.ISupportInitialize).BeginInit()
        TabPowerLoads.SuspendLayout()
        GbLoadsDrive.SuspendLayout()
        TlpLoadsDrive.SuspendLayout()
        GbLoadsShaft.SuspendLayout()
        TlpLoadsShaft.SuspendLayout()
        TabBlendTime2.SuspendLayout()
        GrbReactionTimes.SuspendLayout()
        TlpReactionTimes.SuspendLayout()
        GbBlendTime.SuspendLayout()
        TlpBlendTimeStandardWorstCase.SuspendLayout()
        TabSuspension2.SuspendLayout()
        GbAdditionalNjsMethods.SuspendLayout()
        TlpAdditionalNjsMethods.SuspendLayout()
        GbSolidsSuspension.SuspendLayout()
        TabGas2.SuspendLayout()
        GbGasDispersion.SuspendLayout()
        TabHeatTransfer2.SuspendLayout()
        GrbHtrAreas.SuspendLayout()
        TlpHtrAreas.SuspendLayout()
        GrbHtrResult.SuspendLayout()
        TabPower3.SuspendLayout()
        CType(DGvPower, ComponentModel.ISupportInitialize).BeginInit()
        TabDimensionless3.SuspendLayout()
        CType(DGvDimensionless, ComponentModel.ISupportInitialize).BeginInit()
        TabImpellerBrowser.SuspendLayout()
        TlpGuidesHeader.SuspendLayout()
        CType(Me.EquipmentPicture2, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EquipmentPicture, ComponentModel.ISupportInitialize).BeginInit()
        TlpEquipmentGuide.SuspendLayout()
        TableLayoutPanel14.SuspendLayout()
        TableLayoutPanel24.SuspendLayout()
        TableLayoutPanelImpSet.SuspendLayout()
        TableLayoutPanel41.SuspendLayout()
        SuspendLayout()
        '
        'KMStatusStrip
        '
        KMStatusStrip.Items.AddRange(New ToolStripItem() {ToolStripStatusLabel1})
        KMStatusStrip.Location = New Point(0, 971)
        KMStatusStrip.Name = "KMStatusStrip"
        KMStatusStrip.RenderMode = ToolStripRenderMode.Professional
        KMStatusStrip.Size = New Size(1776, 22)
        KMStatusStrip.SizingGrip = False
        KMStatusStrip.TabIndex = 3
        KMStatusStrip.Text = "Filename here"
        '
        'ToolStripStatusLabel1
        '
        ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        ToolStripStatusLabel1.Size = New Size(104, 17)
        ToolStripStatusLabel1.Text = "ToolStripFileName"
        '
        'TGprojectnameentry
        '
        TGprojectnameentry.Margin = New Padding(0, 0, 0, 0)
        TGprojectnameentry.Name = "TGprojectnameentry"
        TGprojectnameentry.Size = New Size(100, 25)
        '
        'Panel1Toolbar
        '
        Panel1Toolbar.BackColor = SystemColors.Control
        Panel1Toolbar.BorderStyle = BorderStyle.FixedSingle
        Panel1Toolbar.Controls.Add(ToolsGeneral)
        Panel1Toolbar.Location = New Point(0, 39)
        Panel1Toolbar.Name = "Panel1Toolbar"
        Panel1Toolbar.Size = New Size(1920, 38)
        Panel1Toolbar.TabIndex = 7
        '
        'ToolsGeneral
        '
        ToolsGeneral.AutoSize = False
        ToolsGeneral.BackColor = SystemColors.ControlLight
        ToolsGeneral.Font = New Font("Segoe UI", 11.25F)
        ToolsGeneral.GripMargin = New Padding(0)
        ToolsGeneral.GripStyle = ToolStripGripStyle.Hidden
        ToolsGeneral.Items.AddRange(New ToolStripItem() {ToolStripSeparator59, TgBtnFileOpen, ToolStripSeparator8, TGsave, ToolStripSeparator34, TsBtnFileInfo, ToolStripSeparator23, TGUndo, ToolStripSeparator41, TGRedo, ToolStripSeparator10, TgCopyTab, ToolStripSeparator40, TgPasteTab, ToolStripSeparator33, TGunits, ToolStripSeparator17, TGApplication, ToolStripSeparator19, TGvessel, ToolStripSeparator37, TgProcess, ToolStripSeparator16, TGliquids, ToolStripSeparator5, TgDrive, ToolStripSeparator38, TGimpellers, ToolStripSeparator21, TgBaffles, ToolStripSeparator45, TgGasDispersionBtn, ToolStripSeparator49, TgSolidsSuspensionBTn, ToolStripSeparator55, TgBtnParticleSize, ToolStripSeparator46, TgMechanical, ToolStripSeparator56, TgThermalBtn, ToolStripSeparator48, TgHeatTxfrBtn, ToolStripSeparator67, TgBtnDraftTube, ToolStripSeparator57, TgStagesBtn, ToolStripSeparator58, TsPreviews, ToolStripSeparator73, TsAgitator, ToolStripSeparator14, TGDrawing, ToolStripSeparator22, TsBtnScaleUp, ToolStripSeparator60, TsRelocateButton, ToolStripSeparator47, TsLoadMotorButton, TsSeparatorAftLoadMotor, TgBtnSpeed, TsSeparatorAftSpeed, TgStandardSpeed, TsSeparatorAftStdSpeed, TgResize, TsSeparatorAftResize, TGrefresh, TsSeparatorAftRefresh})
        ToolsGeneral.Location = New Point(0, 0)
        ToolsGeneral.Name = "ToolsGeneral"
        ToolsGeneral.Padding = New Padding(0)
        ToolsGeneral.Size = New Size(1918, 36)
        ToolsGeneral.TabIndex = 6
        ToolsGeneral.Text = "ToolsGeneral"
        '
        'ToolStripSeparator59
        '
        ToolStripSeparator59.Name = "ToolStripSeparator59"
        ToolStripSeparator59.Size = New Size(6, 36)
        '
        'TgBtnFileOpen
        '
        TgBtnFileOpen.Image = CType(resources.GetObject("TgBtnFileOpen.Image"), Image)
        TgBtnFileOpen.ImageScaling = ToolStripItemImageScaling.None
        TgBtnFileOpen.ImageTransparentColor = Color.Magenta
        TgBtnFileOpen.Name = "TgBtnFileOpen"
        TgBtnFileOpen.Size = New Size(65, 33)
        TgBtnFileOpen.Text = "Open"
        TgBtnFileOpen.ToolTipText = "Open File"
        '
        'ToolStripSeparator8
        '
        ToolStripSeparator8.Name = "ToolStripSeparator8"
        ToolStripSeparator8.Size = New Size(6, 36)
        '
        'TGsave
        '
        TGsave.Image = CType(resources.GetObject("TGsave.Image"), Image)
        TGsave.ImageScaling = ToolStripItemImageScaling.None
        TGsave.ImageTransparentColor = Color.Magenta
        TGsave.Name = "TGsave"
        TGsave.Size = New Size(60, 33)
        TGsave.Text = "Save"
        TGsave.ToolTipText = "Save File (ctrl-s)"
        '
        'ToolStripSeparator34
        '
        ToolStripSeparator34.Name = "ToolStripSeparator34"
        ToolStripSeparator34.Size = New Size(6, 36)
        '
        'TsBtnFileInfo
        '
        TsBtnFileInfo.Image = CType(resources.GetObject("TsBtnFileInfo.Image"), Image)
        TsBtnFileInfo.ImageScaling = ToolStripItemImageScaling.None
        TsBtnFileInfo.ImageTransparentColor = Color.Magenta
        TsBtnFileInfo.Name = "TsBtnFileInfo"
        TsBtnFileInfo.Size = New Size(82, 33)
        TsBtnFileInfo.Text = "File Info"
        '
        'ToolStripSeparator23
        '
        ToolStripSeparator23.Name = "ToolStripSeparator23"
        ToolStripSeparator23.Size = New Size(6, 36)
        '
        'TGUndo
        '
        TGUndo.AutoSize = False
        TGUndo.DisplayStyle = ToolStripItemDisplayStyle.Image
        TGUndo.Font = New Font("Segoe UI", 8.25F)
        TGUndo.Image = CType(resources.GetObject("TGUndo.Image"), Image)
        TGUndo.ImageScaling = ToolStripItemImageScaling.None
        TGUndo.ImageTransparentColor = Color.Magenta
        TGUndo.Name = "TGUndo"
        TGUndo.Size = New Size(23, 33)
        TGUndo.Text = "Undo"
        TGUndo.ToolTipText = "Undo (ctrl-z)"
        '
        'ToolStripSeparator41
        '
        ToolStripSeparator41.Name = "ToolStripSeparator41"
        ToolStripSeparator41.Size = New Size(6, 36)
        '
        'TGRedo
        '
        TGRedo.AutoSize = False
        TGRedo.DisplayStyle = ToolStripItemDisplayStyle.Image
        TGRedo.Font = New Font("Segoe UI", 8.25F)
        TGRedo.Image = CType(resources.GetObject("TGRedo.Image"), Image)
        TGRedo.ImageScaling = ToolStripItemImageScaling.None
        TGRedo.ImageTransparentColor = Color.Magenta
        TGRedo.Name = "TGRedo"
        TGRedo.Size = New Size(23, 33)
        TGRedo.Text = "Redo"
        TGRedo.ToolTipText = "Redo (ctrl-y)"
        '
        'ToolStripSeparator10
        '
        ToolStripSeparator10.Name = "ToolStripSeparator10"
        ToolStripSeparator10.Size = New Size(6, 36)
        '
        'TgCopyTab
        '
        TgCopyTab.AutoSize = False
        TgCopyTab.DisplayStyle = ToolStripItemDisplayStyle.Image
        TgCopyTab.Font = New Font("Segoe UI", 8.25F)
        TgCopyTab.Image = CType(resources.GetObject("TgCopyTab.Image"), Image)
        TgCopyTab.ImageScaling = ToolStripItemImageScaling.None
        TgCopyTab.ImageTransparentColor = Color.Magenta
        TgCopyTab.Name = "TgCopyTab"
        TgCopyTab.Size = New Size(23, 33)
        TgCopyTab.Text = "Copy"
        TgCopyTab.ToolTipText = "Copy Inputs from Active Tab (alt-c)"
        '
        'ToolStripSeparator40
        '
        ToolStripSeparator40.Name = "ToolStripSeparator40"
        ToolStripSeparator40.Size = New Size(6, 36)
        '
        'TgPasteTab
        '
        TgPasteTab.AutoSize = False
        TgPasteTab.DisplayStyle = ToolStripItemDisplayStyle.Image
        TgPasteTab.Font = New Font("Segoe UI", 8.25F)
        TgPasteTab.Image = CType(resources.GetObject("TgPasteTab.Image"), Image)
        TgPasteTab.ImageScaling = ToolStripItemImageScaling.None
        TgPasteTab.ImageTransparentColor = Color.Magenta
        TgPasteTab.Name = "TgPasteTab"
        TgPasteTab.Size = New Size(23, 33)
        TgPasteTab.Text = "Paste"
        TgPasteTab.ToolTipText = "Paste Inputs to Active Tab (alt-v)"
        '
        'ToolStripSeparator33
        '
        ToolStripSeparator33.Name = "ToolStripSeparator33"
        ToolStripSeparator33.Size = New Size(6, 36)
        '
        'TGunits
        '
        TGunits.DropDownItems.AddRange(New ToolStripItem() {MetricToolStripMenuItem, USAToolStripMenuItem})
        TGunits.Image = CType(resources.GetObject("TGunits.Image"), Image)
        TGunits.ImageScaling = ToolStripItemImageScaling.None
        TGunits.ImageTransparentColor = Color.Magenta
        TGunits.Name = "TGunits"
        TGunits.Size = New Size(71, 33)
        TGunits.Text = "Units"
        TGunits.ToolTipText = "Units (ctrl-m Metric) (ctrl-u USA)"
        '
        'MetricToolStripMenuItem
        '
        MetricToolStripMenuItem.Checked = True
        MetricToolStripMenuItem.CheckOnClick = True
        MetricToolStripMenuItem.CheckState = CheckState.Checked
        MetricToolStripMenuItem.Name = "MetricToolStripMenuItem"
        MetricToolStripMenuItem.Size = New Size(170, 24)
        MetricToolStripMenuItem.Text = "Metric"
        MetricToolStripMenuItem.ToolTipText = "Metric units (ctrl-m)"
        '
        'USAToolStripMenuItem
        '
        USAToolStripMenuItem.CheckOnClick = True
        USAToolStripMenuItem.Name = "USAToolStripMenuItem"
        USAToolStripMenuItem.Size = New Size(170, 24)
        USAToolStripMenuItem.Text = "US Customary"
        USAToolStripMenuItem.ToolTipText = "USA units (ctrl-u)"
        '
        'ToolStripSeparator17
        '
        ToolStripSeparator17.Name = "ToolStripSeparator17"
        ToolStripSeparator17.Size = New Size(6, 36)
        '
        'TGApplication
        '
        TGApplication.AutoSize = False
        TGApplication.Font = New Font("Segoe UI", 8.25F)
        TGApplication.Image = CType(resources.GetObject("TGApplication.Image"), Image)
        TGApplication.ImageScaling = ToolStripItemImageScaling.None
        TGApplication.ImageTransparentColor = Color.Magenta
        TGApplication.Name = "TGApplication"
        TGApplication.Size = New Size(23, 33)
        TGApplication.ToolTipText = "Design Info"
        '
        'ToolStripSeparator19
        '
        ToolStripSeparator19.Name = "ToolStripSeparator19"
        ToolStripSeparator19.Size = New Size(6, 36)
        '
        'TGvessel
        '
        TGvessel.AutoSize = False
        TGvessel.Font = New Font("Segoe UI", 8.25F)
        TGvessel.Image = CType(resources.GetObject("TGvessel.Image"), Image)
        TGvessel.ImageScaling = ToolStripItemImageScaling.None
        TGvessel.ImageTransparentColor = Color.Magenta
        TGvessel.Name = "TGvessel"
        TGvessel.Size = New Size(23, 33)
        TGvessel.ToolTipText = "Vessel Design"
        '
        'ToolStripSeparator37
        '
        ToolStripSeparator37.Name = "ToolStripSeparator37"
        ToolStripSeparator37.Size = New Size(6, 36)
        '
        'TgProcess
        '
        TgProcess.AutoSize = False
        TgProcess.Font = New Font("Segoe UI", 8.25F)
        TgProcess.Image = CType(resources.GetObject("TgProcess.Image"), Image)
        TgProcess.ImageScaling = ToolStripItemImageScaling.None
        TgProcess.ImageTransparentColor = Color.Magenta
        TgProcess.Name = "TgProcess"
        TgProcess.Size = New Size(23, 33)
        TgProcess.ToolTipText = "Process Operating Conditions"
        '
        'ToolStripSeparator16
        '
        ToolStripSeparator16.Name = "ToolStripSeparator16"
        ToolStripSeparator16.Size = New Size(6, 36)
        '
        'TGliquids
        '
        TGliquids.AutoSize = False
        TGliquids.Font = New Font("Segoe UI", 8.25F)
        TGliquids.Image = CType(resources.GetObject("TGliquids.Image"), Image)
        TGliquids.ImageScaling = ToolStripItemImageScaling.None
        TGliquids.ImageTransparentColor = Color.Magenta
        TGliquids.Name = "TGliquids"
        TGliquids.Size = New Size(23, 33)
        TGliquids.ToolTipText = "Liquids"
        '
        'ToolStripSeparator5
        '
        ToolStripSeparator5.Name = "ToolStripSeparator5"
        ToolStripSeparator5.Size = New Size(6, 36)
        '
        'TgDrive
        '
        TgDrive.AutoSize = False
        TgDrive.Font = New Font("Segoe UI", 8.25F)
        TgDrive.Image = CType(resources.GetObject("TgDrive.Image"), Image)
        TgDrive.ImageScaling = ToolStripItemImageScaling.None
        TgDrive.ImageTransparentColor = Color.Magenta
        TgDrive.Name = "TgDrive"
        TgDrive.Size = New Size(23, 33)
        TgDrive.ToolTipText = "Drives"
        '
        'ToolStripSeparator38
        '
        ToolStripSeparator38.Name = "ToolStripSeparator38"
        ToolStripSeparator38.Size = New Size(6, 36)
        ToolStripSeparator38.Visible = False
        '
        'TGimpellers
        '
        TGimpellers.AutoSize = False
        TGimpellers.Font = New Font("Segoe UI", 8.25F)
        TGimpellers.Image = CType(resources.GetObject("TGimpellers.Image"), Image)
        TGimpellers.ImageScaling = ToolStripItemImageScaling.None
        TGimpellers.ImageTransparentColor = Color.Magenta
        TGimpellers.Name = "TGimpellers"
        TGimpellers.Size = New Size(23, 33)
        TGimpellers.ToolTipText = "Impellers"
        TGimpellers.Visible = False
        '
        'ToolStripSeparator21
        '
        ToolStripSeparator21.Name = "ToolStripSeparator21"
        ToolStripSeparator21.Size = New Size(6, 36)
        ToolStripSeparator21.Visible = False
        '
        'TgBaffles
        '
        TgBaffles.AutoSize = False
        TgBaffles.DisplayStyle = ToolStripItemDisplayStyle.Image
        TgBaffles.Font = New Font("Segoe UI", 8.25F)
        TgBaffles.Image = CType(resources.GetObject("TgBaffles.Image"), Image)
        TgBaffles.ImageScaling = ToolStripItemImageScaling.None
        TgBaffles.ImageTransparentColor = Color.Magenta
        TgBaffles.Name = "TgBaffles"
        TgBaffles.Size = New Size(23, 33)
        TgBaffles.ToolTipText = "Baffle Design"
        TgBaffles.Visible = False
        '
        'ToolStripSeparator45
        '
        ToolStripSeparator45.Name = "ToolStripSeparator45"
        ToolStripSeparator45.Size = New Size(6, 36)
        ToolStripSeparator45.Visible = False
        '
        'TgGasDispersionBtn
        '
        TgGasDispersionBtn.AutoSize = False
        TgGasDispersionBtn.DisplayStyle = ToolStripItemDisplayStyle.Image
        TgGasDispersionBtn.Font = New Font("Segoe UI", 8.25F)
        TgGasDispersionBtn.Image = CType(resources.GetObject("TgGasDispersionBtn.Image"), Image)
        TgGasDispersionBtn.ImageScaling = ToolStripItemImageScaling.None
        TgGasDispersionBtn.ImageTransparentColor = Color.Magenta
        TgGasDispersionBtn.Name = "TgGasDispersionBtn"
        TgGasDispersionBtn.Size = New Size(23, 33)
        TgGasDispersionBtn.ToolTipText = "Gas Flow"
        TgGasDispersionBtn.Visible = False
        '
        'ToolStripSeparator49
        '
        ToolStripSeparator49.Name = "ToolStripSeparator49"
        ToolStripSeparator49.Size = New Size(6, 36)
        ToolStripSeparator49.Visible = False
        '
        'TgSolidsSuspensionBTn
        '
        TgSolidsSuspensionBTn.AutoSize = False
        TgSolidsSuspensionBTn.DisplayStyle = ToolStripItemDisplayStyle.Image
        TgSolidsSuspensionBTn.Font = New Font("Segoe UI", 8.25F)
        TgSolidsSuspensionBTn.Image = CType(resources.GetObject("TgSolidsSuspensionBTn.Image"), Image)
        TgSolidsSuspensionBTn.ImageScaling = ToolStripItemImageScaling.None
        TgSolidsSuspensionBTn.ImageTransparentColor = Color.Magenta
        TgSolidsSuspensionBTn.Name = "TgSolidsSuspensionBTn"
        TgSolidsSuspensionBTn.Size = New Size(23, 33)
        TgSolidsSuspensionBTn.ToolTipText = "Solids Suspension"
        TgSolidsSuspensionBTn.Visible = False
        '
        'ToolStripSeparator55
        '
        ToolStripSeparator55.Name = "ToolStripSeparator55"
        ToolStripSeparator55.Size = New Size(6, 36)
        ToolStripSeparator55.Visible = False
        '
        'TgBtnParticleSize
        '
        TgBtnParticleSize.AutoSize = False
        TgBtnParticleSize.DisplayStyle = ToolStripItemDisplayStyle.Image
        TgBtnParticleSize.Font = New Font("Segoe UI", 8.25F)
        TgBtnParticleSize.Image = CType(resources.GetObject("TgBtnParticleSize.Image"), Image)
        TgBtnParticleSize.ImageScaling = ToolStripItemImageScaling.None
        TgBtnParticleSize.ImageTransparentColor = Color.Magenta
        TgBtnParticleSize.Name = "TgBtnParticleSize"
        TgBtnParticleSize.Size = New Size(23, 33)
        TgBtnParticleSize.ToolTipText = "Particle Size Distribution"
        TgBtnParticleSize.Visible = False
        '
        'ToolStripSeparator46
        '
        ToolStripSeparator46.Name = "ToolStripSeparator46"
        ToolStripSeparator46.Size = New Size(6, 36)
        '
        'TgMechanical
        '
        TgMechanical.AutoSize = False
        TgMechanical.DisplayStyle = ToolStripItemDisplayStyle.Image
        TgMechanical.Font = New Font("Segoe UI", 8.25F)
        TgMechanical.Image = CType(resources.GetObject("TgMechanical.Image"), Image)
        TgMechanical.ImageScaling = ToolStripItemImageScaling.None
        TgMechanical.ImageTransparentColor = Color.Magenta
        TgMechanical.Name = "TgMechanical"
        TgMechanical.Size = New Size(23, 33)
        TgMechanical.ToolTipText = "Mechanical Design"
        TgMechanical.Visible = False
        '
        'ToolStripSeparator56
        '
        ToolStripSeparator56.Name = "ToolStripSeparator56"
        ToolStripSeparator56.Size = New Size(6, 36)
        ToolStripSeparator56.Visible = False
        '
        'TgThermalBtn
        '
        TgThermalBtn.AutoSize = False
        TgThermalBtn.DisplayStyle = ToolStripItemDisplayStyle.Image
        TgThermalBtn.Font = New Font("Segoe UI", 8.25F)
        TgThermalBtn.Image = CType(resources.GetObject("TgThermalBtn.Image"), Image)
        TgThermalBtn.ImageScaling = ToolStripItemImageScaling.None
        TgThermalBtn.ImageTransparentColor = Color.Magenta
        TgThermalBtn.Name = "TgThermalBtn"
        TgThermalBtn.Size = New Size(23, 33)
        TgThermalBtn.ToolTipText = "Heat Transfer System"
        '
        'ToolStripSeparator48
        '
        ToolStripSeparator48.Name = "ToolStripSeparator48"
        ToolStripSeparator48.Size = New Size(6, 36)
        '
        'TgHeatTxfrBtn
        '
        TgHeatTxfrBtn.AutoSize = False
        TgHeatTxfrBtn.DisplayStyle = ToolStripItemDisplayStyle.Image
        TgHeatTxfrBtn.Font = New Font("Segoe UI", 8.25F)
        TgHeatTxfrBtn.Image = CType(resources.GetObject("TgHeatTxfrBtn.Image"), Image)
        TgHeatTxfrBtn.ImageScaling = ToolStripItemImageScaling.None
        TgHeatTxfrBtn.ImageTransparentColor = Color.Magenta
        TgHeatTxfrBtn.Name = "TgHeatTxfrBtn"
        TgHeatTxfrBtn.Size = New Size(23, 33)
        TgHeatTxfrBtn.ToolTipText = "Thermal Properties"
        '
        'ToolStripSeparator67
        '
        ToolStripSeparator67.Name = "ToolStripSeparator67"
        ToolStripSeparator67.Size = New Size(6, 36)
        '
        'TgBtnDraftTube
        '
        TgBtnDraftTube.AutoSize = False
        TgBtnDraftTube.DisplayStyle = ToolStripItemDisplayStyle.Image
        TgBtnDraftTube.Font = New Font("Segoe UI", 8.25F)
        TgBtnDraftTube.Image = CType(resources.GetObject("TgBtnDraftTube.Image"), Image)
        TgBtnDraftTube.ImageScaling = ToolStripItemImageScaling.None
        TgBtnDraftTube.ImageTransparentColor = Color.Magenta
        TgBtnDraftTube.Name = "TgBtnDraftTube"
        TgBtnDraftTube.Size = New Size(23, 33)
        TgBtnDraftTube.ToolTipText = "Draft Tube"
        '
        'ToolStripSeparator57
        '
        ToolStripSeparator57.Name = "ToolStripSeparator57"
        ToolStripSeparator57.Size = New Size(6, 36)
        '
        'TgStagesBtn
        '
        TgStagesBtn.AutoSize = False
        TgStagesBtn.DisplayStyle = ToolStripItemDisplayStyle.Image
        TgStagesBtn.Font = New Font("Segoe UI", 8.25F)
        TgStagesBtn.Image = CType(resources.GetObject("TgStagesBtn.Image"), Image)
        TgStagesBtn.ImageScaling = ToolStripItemImageScaling.None
        TgStagesBtn.ImageTransparentColor = Color.Magenta
        TgStagesBtn.Name = "TgStagesBtn"
        TgStagesBtn.Size = New Size(23, 33)
        TgStagesBtn.ToolTipText = "Stage Dividers"
        '
        'ToolStripSeparator58
        '
        ToolStripSeparator58.Name = "ToolStripSeparator58"
        ToolStripSeparator58.Size = New Size(6, 36)
        '
        'TsPreviews
        '
        TsPreviews.AutoSize = False
        TsPreviews.DisplayStyle = ToolStripItemDisplayStyle.Image
        TsPreviews.Font = New Font("Segoe UI", 8.25F)
        TsPreviews.Image = CType(resources.GetObject("TsPreviews.Image"), Image)
        TsPreviews.ImageScaling = ToolStripItemImageScaling.None
        TsPreviews.ImageTransparentColor = Color.Magenta
        TsPreviews.Name = "TsPreviews"
        TsPreviews.Size = New Size(23, 33)
        TsPreviews.Text = "Switch Previews On/Off"
        '
        'ToolStripSeparator73
        '
        ToolStripSeparator73.Name = "ToolStripSeparator73"
        ToolStripSeparator73.Size = New Size(6, 36)
        '
        'TsAgitator
        '
        TsAgitator.Image = CType(resources.GetObject("TsAgitator.Image"), Image)
        TsAgitator.ImageScaling = ToolStripItemImageScaling.None
        TsAgitator.ImageTransparentColor = Color.Magenta
        TsAgitator.Name = "TsAgitator"
        TsAgitator.Size = New Size(175, 33)
        TsAgitator.Text = "Quick Agitator Design"
        '
        'ToolStripSeparator14
        '
        ToolStripSeparator14.Name = "ToolStripSeparator14"
        ToolStripSeparator14.Size = New Size(6, 36)
        '
        'TGDrawing
        '
        TGDrawing.Image = CType(resources.GetObject("TGDrawing.Image"), Image)
        TGDrawing.ImageScaling = ToolStripItemImageScaling.None
        TGDrawing.ImageTransparentColor = Color.Magenta
        TGDrawing.Name = "TGDrawing"
        TGDrawing.Size = New Size(123, 33)
        TGDrawing.Text = "Copy Drawing"
        TGDrawing.ToolTipText = "Copy Drawing to Clipboard"
        '
        'ToolStripSeparator22
        '
        ToolStripSeparator22.Name = "ToolStripSeparator22"
        ToolStripSeparator22.Size = New Size(6, 36)
        '
        'TsBtnScaleUp
        '
        TsBtnScaleUp.Image = CType(resources.GetObject("TsBtnScaleUp.Image"), Image)
        TsBtnScaleUp.ImageScaling = ToolStripItemImageScaling.None
        TsBtnScaleUp.ImageTransparentColor = Color.Magenta
        TsBtnScaleUp.Name = "TsBtnScaleUp"
        TsBtnScaleUp.Size = New Size(89, 33)
        TsBtnScaleUp.Text = "Scale-Up"
        '
        'ToolStripSeparator60
        '
        ToolStripSeparator60.Name = "ToolStripSeparator60"
        ToolStripSeparator60.Size = New Size(6, 36)
        '
        'TsRelocateButton
        '
        TsRelocateButton.Image = CType(resources.GetObject("TsRelocateButton.Image"), Image)
        TsRelocateButton.ImageScaling = ToolStripItemImageScaling.None
        TsRelocateButton.ImageTransparentColor = Color.Magenta
        TsRelocateButton.Name = "TsRelocateButton"
        TsRelocateButton.Size = New Size(100, 33)
        TsRelocateButton.Text = "Reposition"
        TsRelocateButton.ToolTipText = "Reposition Impellers"
        '
        'ToolStripSeparator47
        '
        ToolStripSeparator47.Name = "ToolStripSeparator47"
        ToolStripSeparator47.Size = New Size(6, 36)
        '
        'TsLoadMotorButton
        '
        TsLoadMotorButton.Image = CType(resources.GetObject("TsLoadMotorButton.Image"), Image)
        TsLoadMotorButton.ImageScaling = ToolStripItemImageScaling.None
        TsLoadMotorButton.ImageTransparentColor = Color.Magenta
        TsLoadMotorButton.Name = "TsLoadMotorButton"
        TsLoadMotorButton.Size = New Size(107, 33)
        TsLoadMotorButton.Text = "Load Motor"
        '
        'TsSeparatorAftLoadMotor
        '
        TsSeparatorAftLoadMotor.Name = "TsSeparatorAftLoadMotor"
        TsSeparatorAftLoadMotor.Size = New Size(6, 36)
        '
        'TgBtnSpeed
        '
        TgBtnSpeed.Image = CType(resources.GetObject("TgBtnSpeed.Image"), Image)
        TgBtnSpeed.ImageScaling = ToolStripItemImageScaling.None
        TgBtnSpeed.ImageTransparentColor = Color.Magenta
        TgBtnSpeed.Name = "TgBtnSpeed"
        TgBtnSpeed.Size = New Size(71, 33)
        TgBtnSpeed.Text = "Speed"
        TgBtnSpeed.ToolTipText = "Speed to Load Motor"
        '
        'TsSeparatorAftSpeed
        '
        TsSeparatorAftSpeed.Name = "TsSeparatorAftSpeed"
        TsSeparatorAftSpeed.Size = New Size(6, 36)
        '
        'TgStandardSpeed
        '
        TgStandardSpeed.Image = CType(resources.GetObject("TgStandardSpeed.Image"), Image)
        TgStandardSpeed.ImageScaling = ToolStripItemImageScaling.None
        TgStandardSpeed.ImageTransparentColor = Color.Magenta
        TgStandardSpeed.Name = "TgStandardSpeed"
        TgStandardSpeed.Size = New Size(135, 33)
        TgStandardSpeed.Text = "Standard Speed"
        TgStandardSpeed.ToolTipText = "Standard Speed to Load Motor"
        '
        'TsSeparatorAftStdSpeed
        '
        TsSeparatorAftStdSpeed.Name = "TsSeparatorAftStdSpeed"
        TsSeparatorAftStdSpeed.Size = New Size(6, 36)
        '
        'TgResize
        '
        TgResize.Image = CType(resources.GetObject("TgResize.Image"), Image)
        TgResize.ImageScaling = ToolStripItemImageScaling.None
        TgResize.ImageTransparentColor = Color.Magenta
        TgResize.Name = "TgResize"
        TgResize.Size = New Size(71, 33)
        TgResize.Text = "Resize"
        TgResize.ToolTipText = "Resize Impellers to Load Motor"
        '
        'TsSeparatorAftResize
        '
        TsSeparatorAftResize.Name = "TsSeparatorAftResize"
        TsSeparatorAftResize.Size = New Size(6, 36)
        '
        'TGrefresh
        '
        TGrefresh.Image = CType(resources.GetObject("TGrefresh.Image"), Image)
        TGrefresh.ImageScaling = ToolStripItemImageScaling.None
        TGrefresh.ImageTransparentColor = Color.Magenta
        TGrefresh.Name = "TGrefresh"
        TGrefresh.Size = New Size(78, 33)
        TGrefresh.Text = "Refresh"
        '
        'TsSeparatorAftRefresh
        '
        TsSeparatorAftRefresh.Name = "TsSeparatorAftRefresh"
        TsSeparatorAftRefresh.Size = New Size(6, 36)
        '
        'Panel2MenuBar
        '
        Panel2MenuBar.BackColor = SystemColors.ActiveCaption
        Panel2MenuBar.BorderStyle = BorderStyle.FixedSingle
        Panel2MenuBar.Controls.Add(MainMenu)
        Panel2MenuBar.Location = New Point(0, 0)
        Panel2MenuBar.MinimumSize = New Size(1360, 32)
        Panel2MenuBar.Name = "Panel2MenuBar"
        Panel2MenuBar.Size = New Size(1920, 40)
        Panel2MenuBar.TabIndex = 8
        '
        'MainMenu
        '
        MainMenu.AutoSize = False
        MainMenu.BackColor = SystemColors.GradientInactiveCaption
        MainMenu.BackgroundImageLayout = ImageLayout.Stretch
        MainMenu.Font = New Font("Segoe UI", 11.25F)
        MainMenu.GripMargin = New Padding(0)
        MainMenu.Items.AddRange(New ToolStripItem() {FileToolStripMenuItem, SendToolStripMenuItem, EditToolStripMenuItem, ProcessToolStripMenuItem, DesignToolStripMenuItem, PerformanceToolStripMenuItem, TsCreate, ToolsToolStripMenuItem, SETTINGSToolStripMenuItem, WindowToolStripMenuItem, HelpToolStripMenuItem, TsMenuRefresh, TsMenuMaximize, TsMenuMinimize})
        MainMenu.Location = New Point(0, 0)
        MainMenu.Name = "MainMenu"
        MainMenu.Size = New Size(1918, 40)
        MainMenu.Stretch = False
        MainMenu.TabIndex = 3
        MainMenu.Text = "MainMenu"
        '
        'FileToolStripMenuItem
        '
        FileToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {OpenProjectToolStripMenuItem, InsertExistingProjectToolStripMenuItem, TsOpenLastSession, ToolStripSeparator6, TsFileOpenExamples, ToolStripSeparator2, OpenVerificationFilesMenu, ToolStripSeparator36, SaveProjectToolStripMenuItem, SaveProjectAsToolStripMenuItem, SaveActiveDesignMenuItem, ToolStripSeparator39, NewProjectToolStripMenuItem, ToolStripSeparator54, TsSaveDataSheet, TsSaveReport, TsSaveDrawing, TsSaveDesignList, TsSaveComparison, TsSaveCSV, ToolStripSeparator63, PrintToolStripMenuItem, PrintDrawing, ToolStripSeparator3, TsFileProperties, ExitToolStripMenuItem, ExitToolStripMenuItem1})
        FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        FileToolStripMenuItem.Size = New Size(47, 36)
        FileToolStripMenuItem.Text = "FILE"
        '
        'OpenProjectToolStripMenuItem
        '
        OpenProjectToolStripMenuItem.BackgroundImageLayout = ImageLayout.None
        OpenProjectToolStripMenuItem.Image = CType(resources.GetObject("OpenProjectToolStripMenuItem.Image"), Image)
        OpenProjectToolStripMenuItem.ImageScaling = ToolStripItemImageScaling.None
        OpenProjectToolStripMenuItem.Name = "OpenProjectToolStripMenuItem"
        OpenProjectToolStripMenuItem.Size = New Size(247, 24)
        OpenProjectToolStripMenuItem.Text = "Open..."
        '
        'InsertExistingProjectToolStripMenuItem
        '
        InsertExistingProjectToolStripMenuItem.BackgroundImageLayout = ImageLayout.None
        InsertExistingProjectToolStripMenuItem.Image = CType(resources.GetObject("InsertExistingProjectToolStripMenuItem.Image"), Image)
        InsertExistingProjectToolStripMenuItem.ImageScaling = ToolStripItemImageScaling.None
        InsertExistingProjectToolStripMenuItem.Name = "InsertExistingProjectToolStripMenuItem"
        InsertExistingProjectToolStripMenuItem.Size = New Size(247, 24)
        InsertExistingProjectToolStripMenuItem.Text = "Insert..."
        '
        'TsOpenLastSession
        '
        TsOpenLastSession.BackgroundImageLayout = ImageLayout.None
        TsOpenLastSession.Image = CType(resources.GetObject("TsOpenLastSession.Image"), Image)
        TsOpenLastSession.ImageScaling = ToolStripItemImageScaling.None
        TsOpenLastSession.Name = "TsOpenLastSession"
        TsOpenLastSession.Size = New Size(247, 24)
        TsOpenLastSession.Text = "Open Last Session"
        '
        'ToolStripSeparator6
        '
        ToolStripSeparator6.Name = "ToolStripSeparator6"
        ToolStripSeparator6.Size = New Size(244, 6)
        '
        'TsFileOpenExamples
        '
        TsFileOpenExamples.BackgroundImageLayout = ImageLayout.None
        TsFileOpenExamples.Image = CType(resources.GetObject("TsFileOpenExamples.Image"), Image)
        TsFileOpenExamples.ImageScaling = ToolStripItemImageScaling.None
        TsFileOpenExamples.Name = "TsFileOpenExamples"
        TsFileOpenExamples.Size = New Size(247, 24)
        TsFileOpenExamples.Text = "Open Examples"
        '
        'ToolStripSeparator2
        '
        ToolStripSeparator2.Name = "ToolStripSeparator2"
        ToolStripSeparator2.Size = New Size(244, 6)
        '
        'OpenVerificationFilesMenu
        '
        OpenVerificationFilesMenu.BackgroundImageLayout = ImageLayout.None
        OpenVerificationFilesMenu.Image = CType(resources.GetObject("OpenVerificationFilesMenu.Image"), Image)
        OpenVerificationFilesMenu.ImageScaling = ToolStripItemImageScaling.None
        OpenVerificationFilesMenu.Name = "OpenVerificationFilesMenu"
        OpenVerificationFilesMenu.Size = New Size(247, 24)
        OpenVerificationFilesMenu.Text = "Open Verification Files..."
        '
        'ToolStripSeparator36
        '
        ToolStripSeparator36.Name = "ToolStripSeparator36"
        ToolStripSeparator36.Size = New Size(244, 6)
        '
        'SaveProjectToolStripMenuItem
        '
        SaveProjectToolStripMenuItem.BackgroundImageLayout = ImageLayout.None
        SaveProjectToolStripMenuItem.Image = CType(resources.GetObject("SaveProjectToolStripMenuItem.Image"), Image)
        SaveProjectToolStripMenuItem.ImageScaling = ToolStripItemImageScaling.None
        SaveProjectToolStripMenuItem.Name = "SaveProjectToolStripMenuItem"
        SaveProjectToolStripMenuItem.Size = New Size(247, 24)
        SaveProjectToolStripMenuItem.Text = "Save"
        '
        'SaveProjectAsToolStripMenuItem
        '
        SaveProjectAsToolStripMenuItem.BackgroundImageLayout = ImageLayout.None
        SaveProjectAsToolStripMenuItem.Image = CType(resources.GetObject("SaveProjectAsToolStripMenuItem.Image"), Image)
        SaveProjectAsToolStripMenuItem.ImageScaling = ToolStripItemImageScaling.None
        SaveProjectAsToolStripMenuItem.Name = "SaveProjectAsToolStripMenuItem"
        SaveProjectAsToolStripMenuItem.Size = New Size(247, 24)
        SaveProjectAsToolStripMenuItem.Text = "Save As..."
        '
        'SaveActiveDesignMenuItem
        '
        SaveActiveDesignMenuItem.BackgroundImageLayout = ImageLayout.None
        SaveActiveDesignMenuItem.Image = CType(resources.GetObject("SaveActiveDesignMenuItem.Image"), Image)
        SaveActiveDesignMenuItem.ImageScaling = ToolStripItemImageScaling.None
        SaveActiveDesignMenuItem.Name = "SaveActiveDesignMenuItem"
        SaveActiveDesignMenuItem.Size = New Size(247, 24)

    End Sub

End Class
