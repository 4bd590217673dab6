Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart27()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(AppMainWF))
        LbThrmHTspecification.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LbThrmHTspecification.Location = New Point(83, 3)
        LbThrmHTspecification.Margin = New Padding(3, 3, 3, 0)
        LbThrmHTspecification.Name = "LbThrmHTspecification"
        LbThrmHTspecification.Size = New Size(207, 20)
        LbThrmHTspecification.TabIndex = 36
        LbThrmHTspecification.Text = "Thermal Liquid Specification"
        ' 
        ' RbThrmInletTemperature
        ' 
        RbThrmInletTemperature.AutoSize = True
        RbThrmInletTemperature.Location = New Point(510, 3)
        RbThrmInletTemperature.Name = "RbThrmInletTemperature"
        RbThrmInletTemperature.Size = New Size(248, 24)
        RbThrmInletTemperature.TabIndex = 38
        RbThrmInletTemperature.Text = "Inlet Temperature and Flow Rates"
        RbThrmInletTemperature.UseVisualStyleBackColor = True
        ' 
        ' RbThrmAverageTemperature
        ' 
        RbThrmAverageTemperature.AutoSize = True
        RbThrmAverageTemperature.Checked = True
        RbThrmAverageTemperature.Location = New Point(296, 3)
        RbThrmAverageTemperature.Name = "RbThrmAverageTemperature"
        RbThrmAverageTemperature.Size = New Size(170, 24)
        RbThrmAverageTemperature.TabIndex = 37
        RbThrmAverageTemperature.TabStop = True
        RbThrmAverageTemperature.Text = "Average Temperature"
        RbThrmAverageTemperature.UseVisualStyleBackColor = True
        ' 
        ' LbThrmHeatGenTotal
        ' 
        LbThrmHeatGenTotal.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbThrmHeatGenTotal.AutoSize = True
        LbThrmHeatGenTotal.Location = New Point(333, 3)
        LbThrmHeatGenTotal.Margin = New Padding(3, 3, 3, 0)
        LbThrmHeatGenTotal.Name = "LbThrmHeatGenTotal"
        LbThrmHeatGenTotal.Size = New Size(243, 20)
        LbThrmHeatGenTotal.TabIndex = 12
        LbThrmHeatGenTotal.Text = "Heat Generation (Total) (BTU/lb-hr)"
        ' 
        ' TabDraftTube2
        ' 
        TabDraftTube2.Controls.Add(CheckDraftTube)
        TabDraftTube2.Controls.Add(TlpDraftTube4)
        TabDraftTube2.Controls.Add(TlpDraftTube3)
        TabDraftTube2.Controls.Add(GrbDraftTube)
        TabDraftTube2.Controls.Add(TlpDraftTube2)
        TabDraftTube2.Location = New Point(4, 29)
        TabDraftTube2.Name = "TabDraftTube2"
        TabDraftTube2.Size = New Size(885, 637)
        TabDraftTube2.TabIndex = 17
        TabDraftTube2.Text = "Draft Tube"
        TabDraftTube2.UseVisualStyleBackColor = True
        ' 
        ' CheckDraftTube
        ' 
        CheckDraftTube.AutoSize = True
        CheckDraftTube.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        CheckDraftTube.Location = New Point(20, 11)
        CheckDraftTube.Name = "CheckDraftTube"
        CheckDraftTube.Size = New Size(103, 24)
        CheckDraftTube.TabIndex = 37
        CheckDraftTube.Text = "Draft Tube"
        CheckDraftTube.UseVisualStyleBackColor = True
        ' 
        ' TlpDraftTube4
        ' 
        TlpDraftTube4.ColumnCount = 3
        TlpDraftTube4.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 32.5974F))
        TlpDraftTube4.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 33.8961F))
        TlpDraftTube4.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 33.33333F))
        TlpDraftTube4.Controls.Add(Label14statorOB, 0, 1)
        TlpDraftTube4.Controls.Add(Label15statorheight, 0, 2)
        TlpDraftTube4.Controls.Add(TB480statoroffbottom, 1, 1)
        TlpDraftTube4.Controls.Add(TB481statorheight, 1, 2)
        TlpDraftTube4.Controls.Add(CK057dtstator, 0, 0)
        TlpDraftTube4.Location = New Point(4, 488)
        TlpDraftTube4.Name = "TlpDraftTube4"
        TlpDraftTube4.RowCount = 3
        TlpDraftTube4.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpDraftTube4.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpDraftTube4.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpDraftTube4.Size = New Size(770, 131)
        TlpDraftTube4.TabIndex = 5
        TlpDraftTube4.Visible = False
        ' 
        ' Label14statorOB
        ' 
        Label14statorOB.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label14statorOB.AutoSize = True
        Label14statorOB.Location = New Point(91, 43)
        Label14statorOB.Margin = New Padding(3, 3, 3, 0)
        Label14statorOB.Name = "Label14statorOB"
        Label14statorOB.Size = New Size(157, 20)
        Label14statorOB.TabIndex = 3
        Label14statorOB.Text = "Stator Off-Bottom (m)"
        Label14statorOB.TextAlign = ContentAlignment.TopRight
        ' 
        ' Label15statorheight
        ' 
        Label15statorheight.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label15statorheight.AutoSize = True
        Label15statorheight.Location = New Point(123, 83)
        Label15statorheight.Margin = New Padding(3, 3, 3, 0)
        Label15statorheight.Name = "Label15statorheight"
        Label15statorheight.Size = New Size(125, 20)
        Label15statorheight.TabIndex = 4
        Label15statorheight.Text = "Stator Height (m)"
        Label15statorheight.TextAlign = ContentAlignment.TopRight
        ' 
        ' TB480statoroffbottom
        ' 
        TB480statoroffbottom.Location = New Point(254, 43)
        TB480statoroffbottom.Name = "TB480statoroffbottom"
        TB480statoroffbottom.Size = New Size(100, 27)
        TB480statoroffbottom.TabIndex = 321
        ' 
        ' TB481statorheight
        ' 
        TB481statorheight.Location = New Point(254, 83)
        TB481statorheight.Name = "TB481statorheight"
        TB481statorheight.Size = New Size(100, 27)
        TB481statorheight.TabIndex = 322
        ' 
        ' CK057dtstator
        ' 
        CK057dtstator.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        CK057dtstator.AutoSize = True
        CK057dtstator.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        CK057dtstator.Location = New Point(177, 3)
        CK057dtstator.Name = "CK057dtstator"
        CK057dtstator.Size = New Size(71, 24)
        CK057dtstator.TabIndex = 320
        CK057dtstator.Text = "Stator"
        CK057dtstator.UseVisualStyleBackColor = True
        ' 
        ' TlpDraftTube3
        ' 
        TlpDraftTube3.ColumnCount = 4
        TlpDraftTube3.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 32.5974F))
        TlpDraftTube3.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17.27273F))
        TlpDraftTube3.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 16.75325F))
        TlpDraftTube3.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 33.37663F))
        TlpDraftTube3.Controls.Add(Label10draftbottomedge, 0, 0)
        TlpDraftTube3.Controls.Add(RB054dtbottomstraight, 1, 0)
        TlpDraftTube3.Controls.Add(RB055dtbottomrounded, 2, 0)
        TlpDraftTube3.Controls.Add(RB056dtbottomflared, 3, 0)
        TlpDraftTube3.Location = New Point(13, 424)
        TlpDraftTube3.Name = "TlpDraftTube3"
        TlpDraftTube3.RowCount = 1
        TlpDraftTube3.RowStyles.Add(New RowStyle(SizeType.Absolute, 44F))
        TlpDraftTube3.Size = New Size(770, 44)
        TlpDraftTube3.TabIndex = 4
        TlpDraftTube3.Visible = False
        ' 
        ' Label10draftbottomedge
        ' 
        Label10draftbottomedge.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label10draftbottomedge.AutoSize = True
        Label10draftbottomedge.Location = New Point(150, 3)
        Label10draftbottomedge.Margin = New Padding(3, 3, 3, 0)
        Label10draftbottomedge.Name = "Label10draftbottomedge"
        Label10draftbottomedge.Size = New Size(97, 20)
        Label10draftbottomedge.TabIndex = 0
        Label10draftbottomedge.Text = "Bottom Edge"
        Label10draftbottomedge.TextAlign = ContentAlignment.TopRight
        Label10draftbottomedge.Visible = False
        ' 
        ' RB054dtbottomstraight
        ' 
        RB054dtbottomstraight.AutoSize = True
        RB054dtbottomstraight.Location = New Point(253, 3)
        RB054dtbottomstraight.Name = "RB054dtbottomstraight"
        RB054dtbottomstraight.Size = New Size(79, 24)
        RB054dtbottomstraight.TabIndex = 317
        RB054dtbottomstraight.TabStop = True
        RB054dtbottomstraight.Text = "Straight"
        RB054dtbottomstraight.UseVisualStyleBackColor = True
        RB054dtbottomstraight.Visible = False
        ' 
        ' RB055dtbottomrounded
        ' 
        RB055dtbottomrounded.AutoSize = True
        RB055dtbottomrounded.Location = New Point(386, 3)
        RB055dtbottomrounded.Name = "RB055dtbottomrounded"
        RB055dtbottomrounded.Size = New Size(87, 24)
        RB055dtbottomrounded.TabIndex = 318
        RB055dtbottomrounded.TabStop = True
        RB055dtbottomrounded.Text = "Rounded"
        RB055dtbottomrounded.UseVisualStyleBackColor = True
        RB055dtbottomrounded.Visible = False
        ' 
        ' RB056dtbottomflared
        ' 
        RB056dtbottomflared.AutoSize = True
        RB056dtbottomflared.Location = New Point(515, 3)
        RB056dtbottomflared.Name = "RB056dtbottomflared"
        RB056dtbottomflared.Size = New Size(68, 24)
        RB056dtbottomflared.TabIndex = 319
        RB056dtbottomflared.TabStop = True
        RB056dtbottomflared.Text = "Flared"
        RB056dtbottomflared.UseVisualStyleBackColor = True
        RB056dtbottomflared.Visible = False
        ' 
        ' GrbDraftTube
        ' 
        GrbDraftTube.Controls.Add(BtnSwapDraftTube34)
        GrbDraftTube.Controls.Add(BtnSwapDraftTube23)
        GrbDraftTube.Controls.Add(BtnSwapDraftTube12)
        GrbDraftTube.Controls.Add(TlpDraftTube1)
        GrbDraftTube.Location = New Point(15, 43)
        GrbDraftTube.Name = "GrbDraftTube"
        GrbDraftTube.Size = New Size(835, 280)
        GrbDraftTube.TabIndex = 138
        GrbDraftTube.TabStop = False
        GrbDraftTube.Visible = False
        ' 
        ' BtnSwapDraftTube34
        ' 
        BtnSwapDraftTube34.BackgroundImage = CType(resources.GetObject("BtnSwapDraftTube34.BackgroundImage"), Image)
        BtnSwapDraftTube34.BackgroundImageLayout = ImageLayout.Stretch
        BtnSwapDraftTube34.FlatAppearance.BorderColor = Color.White
        BtnSwapDraftTube34.FlatAppearance.BorderSize = 0
        BtnSwapDraftTube34.FlatStyle = FlatStyle.Flat
        BtnSwapDraftTube34.Location = New Point(646, 29)
        BtnSwapDraftTube34.Name = "BtnSwapDraftTube34"
        BtnSwapDraftTube34.Size = New Size(24, 12)
        BtnSwapDraftTube34.TabIndex = 137
        BtnSwapDraftTube34.TextImageRelation = TextImageRelation.ImageAboveText
        BtnSwapDraftTube34.UseVisualStyleBackColor = True
        ' 
        ' BtnSwapDraftTube23
        ' 
        BtnSwapDraftTube23.BackgroundImage = CType(resources.GetObject("BtnSwapDraftTube23.BackgroundImage"), Image)
        BtnSwapDraftTube23.BackgroundImageLayout = ImageLayout.Stretch
        BtnSwapDraftTube23.FlatAppearance.BorderColor = Color.White
        BtnSwapDraftTube23.FlatAppearance.BorderSize = 0
        BtnSwapDraftTube23.FlatStyle = FlatStyle.Flat
        BtnSwapDraftTube23.Location = New Point(507, 29)
        BtnSwapDraftTube23.Name = "BtnSwapDraftTube23"
        BtnSwapDraftTube23.Size = New Size(24, 12)
        BtnSwapDraftTube23.TabIndex = 136
        BtnSwapDraftTube23.TextImageRelation = TextImageRelation.ImageAboveText
        BtnSwapDraftTube23.UseVisualStyleBackColor = True
        ' 
        ' BtnSwapDraftTube12
        ' 
        BtnSwapDraftTube12.BackgroundImage = CType(resources.GetObject("BtnSwapDraftTube12.BackgroundImage"), Image)
        BtnSwapDraftTube12.BackgroundImageLayout = ImageLayout.Stretch
        BtnSwapDraftTube12.FlatAppearance.BorderColor = Color.White
        BtnSwapDraftTube12.FlatAppearance.BorderSize = 0
        BtnSwapDraftTube12.FlatStyle = FlatStyle.Flat
        BtnSwapDraftTube12.Location = New Point(368, 29)
        BtnSwapDraftTube12.Name = "BtnSwapDraftTube12"
        BtnSwapDraftTube12.Size = New Size(24, 12)
        BtnSwapDraftTube12.TabIndex = 135
        BtnSwapDraftTube12.TextImageRelation = TextImageRelation.ImageAboveText
        BtnSwapDraftTube12.UseVisualStyleBackColor = True
        ' 
        ' TlpDraftTube1
        ' 
        TlpDraftTube1.ColumnCount = 5
        TlpDraftTube1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 32F))
        TlpDraftTube1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17F))
        TlpDraftTube1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17F))
        TlpDraftTube1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17F))
        TlpDraftTube1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17F))
        TlpDraftTube1.Controls.Add(Label188draftthickness, 0, 5)
        TlpDraftTube1.Controls.Add(TB421dtidbottom1, 1, 2)
        TlpDraftTube1.Controls.Add(TB422dtidbottom2, 2, 2)
        TlpDraftTube1.Controls.Add(TB423dtidbottom3, 3, 2)
        TlpDraftTube1.Controls.Add(TB431dtoffbottom1, 1, 3)
        TlpDraftTube1.Controls.Add(TB432dtoffbottom2, 2, 3)
        TlpDraftTube1.Controls.Add(TB433dtoffbottom3, 3, 3)
        TlpDraftTube1.Controls.Add(TB441dtheight1, 1, 4)
        TlpDraftTube1.Controls.Add(TB442dtheight2, 2, 4)
        TlpDraftTube1.Controls.Add(TB443dtheight3, 3, 4)
        TlpDraftTube1.Controls.Add(TB451dtthickness1, 1, 5)
        TlpDraftTube1.Controls.Add(TB452dtthickness2, 2, 5)
        TlpDraftTube1.Controls.Add(TB453dtthickness3, 3, 5)
        TlpDraftTube1.Controls.Add(TB424dtidbottom4, 4, 2)
        TlpDraftTube1.Controls.Add(TB434dtoffbottom4, 4, 3)
        TlpDraftTube1.Controls.Add(TB444dtheight4, 4, 4)
        TlpDraftTube1.Controls.Add(TB454dtthickness4, 4, 5)
        TlpDraftTube1.Controls.Add(TB411dtidtop1, 1, 1)
        TlpDraftTube1.Controls.Add(TB412dtidtop2, 2, 1)
        TlpDraftTube1.Controls.Add(TB413dtidtop3, 3, 1)
        TlpDraftTube1.Controls.Add(TB414dtidtop4, 4, 1)
        TlpDraftTube1.Controls.Add(Label186draftIDT, 0, 1)
        TlpDraftTube1.Controls.Add(Label185draftheight, 0, 4)
        TlpDraftTube1.Controls.Add(Label187draftIDB, 0, 2)
        TlpDraftTube1.Controls.Add(Label189draftOB, 0, 3)
        TlpDraftTube1.Controls.Add(Label369DraftTubecaption, 0, 0)
        TlpDraftTube1.Controls.Add(CK051drafttubeset1, 1, 0)
        TlpDraftTube1.Controls.Add(CK052drafttubeset2, 2, 0)
        TlpDraftTube1.Controls.Add(CK053drafttubeset3, 3, 0)
        TlpDraftTube1.Controls.Add(CK054drafttubeset4, 4, 0)
        TlpDraftTube1.Location = New Point(3, 21)
        TlpDraftTube1.Name = "TlpDraftTube1"
        TlpDraftTube1.RowCount = 7
        TlpDraftTube1.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpDraftTube1.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpDraftTube1.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpDraftTube1.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpDraftTube1.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpDraftTube1.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpDraftTube1.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpDraftTube1.Size = New Size(825, 250)
        TlpDraftTube1.TabIndex = 38
        ' 
        ' Label188draftthickness
        ' 
        Label188draftthickness.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label188draftthickness.AutoSize = True
        Label188draftthickness.Location = New Point(130, 203)
        Label188draftthickness.Margin = New Padding(3, 3, 3, 0)
        Label188draftthickness.Name = "Label188draftthickness"
        Label188draftthickness.Size = New Size(131, 20)
        Label188draftthickness.TabIndex = 7
        Label188draftthickness.Text = "Wall Thickness (m)"
        Label188draftthickness.TextAlign = ContentAlignment.TopRight
        ' 
        ' TB421dtidbottom1
        ' 
        TB421dtidbottom1.Location = New Point(267, 83)
        TB421dtidbottom1.Name = "TB421dtidbottom1"
        TB421dtidbottom1.Size = New Size(100, 27)
        TB421dtidbottom1.TabIndex = 291
        ' 
        ' TB422dtidbottom2
        ' 
        TB422dtidbottom2.Location = New Point(407, 83)
        TB422dtidbottom2.Name = "TB422dtidbottom2"
        TB422dtidbottom2.Size = New Size(100, 27)
        TB422dtidbottom2.TabIndex = 297
        ' 
        ' TB423dtidbottom3
        ' 
        TB423dtidbottom3.Location = New Point(547, 83)
        TB423dtidbottom3.Name = "TB423dtidbottom3"
        TB423dtidbottom3.Size = New Size(100, 27)
        TB423dtidbottom3.TabIndex = 303
        ' 
        ' TB431dtoffbottom1
        ' 
        TB431dtoffbottom1.Location = New Point(267, 123)
        TB431dtoffbottom1.Name = "TB431dtoffbottom1"
        TB431dtoffbottom1.Size = New Size(100, 27)
        TB431dtoffbottom1.TabIndex = 292
        ' 
        ' TB432dtoffbottom2
        ' 
        TB432dtoffbottom2.Location = New Point(407, 123)
        TB432dtoffbottom2.Name = "TB432dtoffbottom2"
        TB432dtoffbottom2.Size = New Size(100, 27)
        TB432dtoffbottom2.TabIndex = 298
        ' 
        ' TB433dtoffbottom3
        ' 
        TB433dtoffbottom3.Location = New Point(547, 123)
        TB433dtoffbottom3.Name = "TB433dtoffbottom3"
        TB433dtoffbottom3.Size = New Size(100, 27)
        TB433dtoffbottom3.TabIndex = 304
        ' 
        ' TB441dtheight1
        ' 
        TB441dtheight1.Location = New Point(267, 163)
        TB441dtheight1.Name = "TB441dtheight1"
        TB441dtheight1.Size = New Size(100, 27)
        TB441dtheight1.TabIndex = 293
        ' 
        ' TB442dtheight2
        ' 
        TB442dtheight2.Location = New Point(407, 163)
        TB442dtheight2.Name = "TB442dtheight2"
        TB442dtheight2.Size = New Size(100, 27)
        TB442dtheight2.TabIndex = 299
        ' 
        ' TB443dtheight3
        ' 
        TB443dtheight3.Location = New Point(547, 163)
        TB443dtheight3.Name = "TB443dtheight3"
        TB443dtheight3.Size = New Size(100, 27)
        TB443dtheight3.TabIndex = 305
        ' 
        ' TB451dtthickness1
        ' 
        TB451dtthickness1.Location = New Point(267, 203)
        TB451dtthickness1.Name = "TB451dtthickness1"
        TB451dtthickness1.Size = New Size(100, 27)
        TB451dtthickness1.TabIndex = 294
        ' 
        ' TB452dtthickness2
        ' 
        TB452dtthickness2.Location = New Point(407, 203)
        TB452dtthickness2.Name = "TB452dtthickness2"
        TB452dtthickness2.Size = New Size(100, 27)
        TB452dtthickness2.TabIndex = 300
        ' 
        ' TB453dtthickness3
        ' 
        TB453dtthickness3.Location = New Point(547, 203)
        TB453dtthickness3.Name = "TB453dtthickness3"
        TB453dtthickness3.Size = New Size(100, 27)
        TB453dtthickness3.TabIndex = 306
        ' 
        ' TB424dtidbottom4
        ' 
        TB424dtidbottom4.Location = New Point(687, 83)
        TB424dtidbottom4.Name = "TB424dtidbottom4"
        TB424dtidbottom4.Size = New Size(100, 27)
        TB424dtidbottom4.TabIndex = 309
        ' 
        ' TB434dtoffbottom4
        ' 
        TB434dtoffbottom4.Location = New Point(687, 123)
        TB434dtoffbottom4.Name = "TB434dtoffbottom4"
        TB434dtoffbottom4.Size = New Size(100, 27)
        TB434dtoffbottom4.TabIndex = 310
        ' 
        ' TB444dtheight4
        ' 
        TB444dtheight4.Location = New Point(687, 163)
        TB444dtheight4.Name = "TB444dtheight4"
        TB444dtheight4.Size = New Size(100, 27)
        TB444dtheight4.TabIndex = 311
        ' 
        ' TB454dtthickness4
        ' 
        TB454dtthickness4.Location = New Point(687, 203)
        TB454dtthickness4.Name = "TB454dtthickness4"
        TB454dtthickness4.Size = New Size(100, 27)
        TB454dtthickness4.TabIndex = 312
        ' 
        ' TB411dtidtop1
        ' 
        TB411dtidtop1.Location = New Point(267, 43)
        TB411dtidtop1.Name = "TB411dtidtop1"
        TB411dtidtop1.Size = New Size(100, 27)
        TB411dtidtop1.TabIndex = 290
        ' 
        ' TB412dtidtop2
        ' 
        TB412dtidtop2.Location = New Point(407, 43)
        TB412dtidtop2.Name = "TB412dtidtop2"
        TB412dtidtop2.Size = New Size(100, 27)
        TB412dtidtop2.TabIndex = 296
        ' 
        ' TB413dtidtop3
        ' 
        TB413dtidtop3.Location = New Point(547, 43)
        TB413dtidtop3.Name = "TB413dtidtop3"
        TB413dtidtop3.Size = New Size(100, 27)
        TB413dtidtop3.TabIndex = 302
        ' 
        ' TB414dtidtop4
        ' 
        TB414dtidtop4.Location = New Point(687, 43)
        TB414dtidtop4.Name = "TB414dtidtop4"
        TB414dtidtop4.Size = New Size(100, 27)
        TB414dtidtop4.TabIndex = 308
        ' 
        ' Label186draftIDT
        ' 
        Label186draftIDT.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label186draftIDT.AutoSize = True
        Label186draftIDT.Location = New Point(91, 43)
        Label186draftIDT.Margin = New Padding(3, 3, 3, 0)
        Label186draftIDT.Name = "Label186draftIDT"
        Label186draftIDT.Size = New Size(170, 20)
        Label186draftIDT.TabIndex = 5
        Label186draftIDT.Text = "Inside Diameter Top (m)"
        Label186draftIDT.TextAlign = ContentAlignment.TopRight
        ' 
        ' Label185draftheight
        ' 
        Label185draftheight.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label185draftheight.AutoSize = True
        Label185draftheight.Location = New Point(180, 163)
        Label185draftheight.Margin = New Padding(3, 3, 3, 0)
        Label185draftheight.Name = "Label185draftheight"
        Label185draftheight.Size = New Size(81, 20)
        Label185draftheight.TabIndex = 4
        Label185draftheight.Text = "Height (m)"
        Label185draftheight.TextAlign = ContentAlignment.TopRight
        ' 
        ' Label187draftIDB
        ' 
        Label187draftIDB.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label187draftIDB.AutoSize = True
        Label187draftIDB.Location = New Point(66, 83)
        Label187draftIDB.Margin = New Padding(3, 3, 3, 0)
        Label187draftIDB.Name = "Label187draftIDB"
        Label187draftIDB.Size = New Size(195, 20)
        Label187draftIDB.TabIndex = 6
        Label187draftIDB.Text = "Inside Diameter Bottom (m)"
        Label187draftIDB.TextAlign = ContentAlignment.TopRight
        ' 
        ' Label189draftOB
        ' 
        Label189draftOB.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label189draftOB.AutoSize = True
        Label189draftOB.Location = New Point(148, 123)
        Label189draftOB.Margin = New Padding(3, 3, 3, 0)
        Label189draftOB.Name = "Label189draftOB"
        Label189draftOB.Size = New Size(113, 20)
        Label189draftOB.TabIndex = 8
        Label189draftOB.Text = "Off-Bottom (m)"
        Label189draftOB.TextAlign = ContentAlignment.TopRight
        ' 
        ' Label369DraftTubecaption
        ' 
        Label369DraftTubecaption.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label369DraftTubecaption.AutoSize = True
        Label369DraftTubecaption.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label369DraftTubecaption.Location = New Point(261, 0)
        Label369DraftTubecaption.Name = "Label369DraftTubecaption"
        Label369DraftTubecaption.Size = New Size(0, 20)
        Label369DraftTubecaption.TabIndex = 48
        ' 
        ' CK051drafttubeset1
        ' 
        CK051drafttubeset1.AutoSize = True
        CK051drafttubeset1.Checked = True
        CK051drafttubeset1.CheckState = CheckState.Checked
        CK051drafttubeset1.Location = New Point(267, 3)
        CK051drafttubeset1.Name = "CK051drafttubeset1"
        CK051drafttubeset1.Size = New Size(89, 24)
        CK051drafttubeset1.TabIndex = 289
        CK051drafttubeset1.Text = "Section 1"
        CK051drafttubeset1.UseVisualStyleBackColor = True
        ' 
        ' CK052drafttubeset2
        ' 
        CK052drafttubeset2.AutoSize = True
        CK052drafttubeset2.Location = New Point(407, 3)
        CK052drafttubeset2.Name = "CK052drafttubeset2"
        CK052drafttubeset2.Size = New Size(89, 24)
        CK052drafttubeset2.TabIndex = 295
        CK052drafttubeset2.Text = "Section 2"
        CK052drafttubeset2.UseVisualStyleBackColor = True
        ' 
        ' CK053drafttubeset3
        ' 
        CK053drafttubeset3.AutoSize = True
        CK053drafttubeset3.Location = New Point(547, 3)
        CK053drafttubeset3.Name = "CK053drafttubeset3"
        CK053drafttubeset3.Size = New Size(89, 24)
        CK053drafttubeset3.TabIndex = 301
        CK053drafttubeset3.Text = "Section 3"
        CK053drafttubeset3.UseVisualStyleBackColor = True
        ' 
        ' CK054drafttubeset4
        ' 
        CK054drafttubeset4.AutoSize = True
        CK054drafttubeset4.Location = New Point(687, 3)
        CK054drafttubeset4.Name = "CK054drafttubeset4"
        CK054drafttubeset4.Size = New Size(89, 24)
        CK054drafttubeset4.TabIndex = 307
        CK054drafttubeset4.Text = "Section 4"
        CK054drafttubeset4.UseVisualStyleBackColor = True
        ' 
        ' TlpDraftTube2
        ' 
        TlpDraftTube2.ColumnCount = 4
        TlpDraftTube2.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 32.20779F))
        TlpDraftTube2.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17.66234F))
        TlpDraftTube2.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 16.49351F))
        TlpDraftTube2.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 33.8961F))
        TlpDraftTube2.Controls.Add(Label3drafttopedge, 0, 0)
        TlpDraftTube2.Controls.Add(RB051dttopstraight, 1, 0)
        TlpDraftTube2.Controls.Add(RB052dttoprounded, 2, 0)
        TlpDraftTube2.Controls.Add(RB057dttopflared, 3, 0)
        TlpDraftTube2.Location = New Point(13, 363)
        TlpDraftTube2.Name = "TlpDraftTube2"
        TlpDraftTube2.RowCount = 1
        TlpDraftTube2.RowStyles.Add(New RowStyle(SizeType.Absolute, 44F))
        TlpDraftTube2.Size = New Size(770, 44)
        TlpDraftTube2.TabIndex = 3
        TlpDraftTube2.Visible = False
        ' 
        ' Label3drafttopedge
        ' 
        Label3drafttopedge.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label3drafttopedge.AutoSize = True
        Label3drafttopedge.Location = New Point(172, 3)
        Label3drafttopedge.Margin = New Padding(3, 3, 3, 0)
        Label3drafttopedge.Name = "Label3drafttopedge"
        Label3drafttopedge.Size = New Size(72, 20)
        Label3drafttopedge.TabIndex = 0
        Label3drafttopedge.Text = "Top Edge"
        Label3drafttopedge.TextAlign = ContentAlignment.TopRight
        Label3drafttopedge.Visible = False
        ' 
        ' RB051dttopstraight
        ' 
        RB051dttopstraight.AutoSize = True
        RB051dttopstraight.Location = New Point(250, 3)
        RB051dttopstraight.Name = "RB051dttopstraight"
        RB051dttopstraight.Size = New Size(79, 24)
        RB051dttopstraight.TabIndex = 314
        RB051dttopstraight.TabStop = True
        RB051dttopstraight.Text = "Straight"
        RB051dttopstraight.UseVisualStyleBackColor = True
        RB051dttopstraight.Visible = False
        ' 
        ' RB052dttoprounded
        ' 
        RB052dttoprounded.AutoSize = True
        RB052dttoprounded.Location = New Point(385, 3)
        RB052dttoprounded.Name = "RB052dttoprounded"
        RB052dttoprounded.Size = New Size(87, 24)
        RB052dttoprounded.TabIndex = 315
        RB052dttoprounded.TabStop = True
        RB052dttoprounded.Text = "Rounded"
        RB052dttoprounded.UseVisualStyleBackColor = True
        RB052dttoprounded.Visible = False
        ' 
        ' RB057dttopflared
        ' 
        RB057dttopflared.AutoSize = True
        RB057dttopflared.Location = New Point(511, 3)
        RB057dttopflared.Name = "RB057dttopflared"
        RB057dttopflared.Size = New Size(68, 24)
        RB057dttopflared.TabIndex = 316
        RB057dttopflared.TabStop = True
        RB057dttopflared.Text = "Flared"
        RB057dttopflared.UseVisualStyleBackColor = True
        RB057dttopflared.Visible = False
        ' 
        ' TabStages2
        ' 
        TabStages2.Controls.Add(CheckStageDividers)
        TabStages2.Controls.Add(GrbStages)
        TabStages2.Location = New Point(4, 29)
        TabStages2.Name = "TabStages2"
        TabStages2.Size = New Size(885, 637)
        TabStages2.TabIndex = 19
        TabStages2.Text = "Stages"
        TabStages2.UseVisualStyleBackColor = True
        ' 
        ' CheckStageDividers
        ' 
        CheckStageDividers.AutoSize = True
        CheckStageDividers.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        CheckStageDividers.Location = New Point(20, 11)
        CheckStageDividers.Name = "CheckStageDividers"
        CheckStageDividers.Size = New Size(128, 24)
        CheckStageDividers.TabIndex = 35
        CheckStageDividers.Text = "Stage Dividers"
        CheckStageDividers.UseVisualStyleBackColor = True
        ' 
        ' GrbStages
        ' 
        GrbStages.Controls.Add(BtnSwapStageDividers34)
        GrbStages.Controls.Add(BtnSwapStageDividers23)
        GrbStages.Controls.Add(BtnSwapStageDividers12)
        GrbStages.Controls.Add(TlpStageDividers)
        GrbStages.Location = New Point(15, 43)
        GrbStages.Name = "GrbStages"
        GrbStages.Size = New Size(835, 310)
        GrbStages.TabIndex = 141
        GrbStages.TabStop = False
        GrbStages.Visible = False
        ' 
        ' BtnSwapStageDividers34
        ' 
        BtnSwapStageDividers34.BackgroundImage = CType(resources.GetObject("BtnSwapStageDividers34.BackgroundImage"), Image)
        BtnSwapStageDividers34.BackgroundImageLayout = ImageLayout.Stretch
        BtnSwapStageDividers34.FlatAppearance.BorderColor = Color.White
        BtnSwapStageDividers34.FlatAppearance.BorderSize = 0
        BtnSwapStageDividers34.FlatStyle = FlatStyle.Flat
        BtnSwapStageDividers34.Location = New Point(636, 29)
        BtnSwapStageDividers34.Name = "BtnSwapStageDividers34"
        BtnSwapStageDividers34.Size = New Size(24, 12)
        BtnSwapStageDividers34.TabIndex = 140
        BtnSwapStageDividers34.TextImageRelation = TextImageRelation.ImageAboveText
        BtnSwapStageDividers34.UseVisualStyleBackColor = True
        ' 
        ' BtnSwapStageDividers23
        ' 
        BtnSwapStageDividers23.BackgroundImage = CType(resources.GetObject("BtnSwapStageDividers23.BackgroundImage"), Image)
        BtnSwapStageDividers23.BackgroundImageLayout = ImageLayout.Stretch
        BtnSwapStageDividers23.FlatAppearance.BorderColor = Color.White
        BtnSwapStageDividers23.FlatAppearance.BorderSize = 0
        BtnSwapStageDividers23.FlatStyle = FlatStyle.Flat
        BtnSwapStageDividers23.Location = New Point(496, 29)
        BtnSwapStageDividers23.Name = "BtnSwapStageDividers23"
        BtnSwapStageDividers23.Size = New Size(24, 12)
        BtnSwapStageDividers23.TabIndex = 139
        BtnSwapStageDividers23.TextImageRelation = TextImageRelation.ImageAboveText
        BtnSwapStageDividers23.UseVisualStyleBackColor = True
        ' 
        ' BtnSwapStageDividers12
        ' 
        BtnSwapStageDividers12.BackgroundImage = CType(resources.GetObject("BtnSwapStageDividers12.BackgroundImage"), Image)
        BtnSwapStageDividers12.BackgroundImageLayout = ImageLayout.Stretch
        BtnSwapStageDividers12.FlatAppearance.BorderColor = Color.White
        BtnSwapStageDividers12.FlatAppearance.BorderSize = 0
        BtnSwapStageDividers12.FlatStyle = FlatStyle.Flat
        BtnSwapStageDividers12.Location = New Point(356, 29)
        BtnSwapStageDividers12.Name = "BtnSwapStageDividers12"
        BtnSwapStageDividers12.Size = New Size(24, 12)
        BtnSwapStageDividers12.TabIndex = 138
        BtnSwapStageDividers12.TextImageRelation = TextImageRelation.ImageAboveText
        BtnSwapStageDividers12.UseVisualStyleBackColor = True
        ' 
        ' TlpStageDividers
        ' 
        TlpStageDividers.ColumnCount = 5
        TlpStageDividers.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 32F))
        TlpStageDividers.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17F))
        TlpStageDividers.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17F))
        TlpStageDividers.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17F))
        TlpStageDividers.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17F))
        TlpStageDividers.Controls.Add(CK044stagedivset4, 4, 0)
        TlpStageDividers.Controls.Add(CK043stagedivset3, 3, 0)
        TlpStageDividers.Controls.Add(CK042stagedivset2, 2, 0)
        TlpStageDividers.Controls.Add(CK041stagedivset1, 1, 0)
        TlpStageDividers.Controls.Add(Label173NrofDividers, 0, 1)
        TlpStageDividers.Controls.Add(Label174stagesthickness, 0, 2)
        TlpStageDividers.Controls.Add(Label175stagesID, 0, 3)
        TlpStageDividers.Controls.Add(Label176stagesOD, 0, 4)
        TlpStageDividers.Controls.Add(Label177stagesobf, 0, 5)
        TlpStageDividers.Controls.Add(Label178stagesobl, 0, 6)
        TlpStageDividers.Controls.Add(TB281dividerthickness1, 1, 2)
        TlpStageDividers.Controls.Add(TB282dividerthickness2, 2, 2)
        TlpStageDividers.Controls.Add(TB283dividerthickness3, 3, 2)
        TlpStageDividers.Controls.Add(TB291dividerid1, 1, 3)
        TlpStageDividers.Controls.Add(TB292dividerid2, 2, 3)
        TlpStageDividers.Controls.Add(TB293dividerid3, 3, 3)
        TlpStageDividers.Controls.Add(TB301dividerod1, 1, 4)
        TlpStageDividers.Controls.Add(TB302dividerod2, 2, 4)
        TlpStageDividers.Controls.Add(TB303dividerod3, 3, 4)
        TlpStageDividers.Controls.Add(TB401dividerbottom1, 1, 5)
        TlpStageDividers.Controls.Add(TB402dividerbottom2, 2, 5)
        TlpStageDividers.Controls.Add(TB403dividerbottom3, 3, 5)
        TlpStageDividers.Controls.Add(TB405dividerbottom5, 1, 6)
        TlpStageDividers.Controls.Add(TB402dividerbottom6, 2, 6)
        TlpStageDividers.Controls.Add(TB407dividerbottom7, 3, 6)
        TlpStageDividers.Controls.Add(TB284dividerthickness4, 4, 2)
        TlpStageDividers.Controls.Add(TB294dividerid4, 4, 3)
        TlpStageDividers.Controls.Add(TB304dividerod4, 4, 4)
        TlpStageDividers.Controls.Add(TB404dividerbottom4, 4, 5)
        TlpStageDividers.Controls.Add(TB408dividerbottom8, 4, 6)
        TlpStageDividers.Controls.Add(TB271nrdividers1, 1, 1)
        TlpStageDividers.Controls.Add(TB272nrdividers2, 2, 1)
        TlpStageDividers.Controls.Add(TB273nrdividers3, 3, 1)
        TlpStageDividers.Controls.Add(TB274nrdividers4, 4, 1)
        TlpStageDividers.Controls.Add(Label182StageDivdersCaption, 0, 0)
        TlpStageDividers.Location = New Point(3, 21)
        TlpStageDividers.Name = "TlpStageDividers"
        TlpStageDividers.RowCount = 7
        TlpStageDividers.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpStageDividers.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpStageDividers.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpStageDividers.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpStageDividers.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpStageDividers.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpStageDividers.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpStageDividers.Size = New Size(825, 283)
        TlpStageDividers.TabIndex = 36
        ' 
        ' CK044stagedivset4
        ' 
        CK044stagedivset4.AutoSize = True
        CK044stagedivset4.Location = New Point(687, 3)
        CK044stagedivset4.Name = "CK044stagedivset4"
        CK044stagedivset4.Size = New Size(61, 24)
        CK044stagedivset4.TabIndex = 282
        CK044stagedivset4.Text = "Set 4"
        CK044stagedivset4.UseVisualStyleBackColor = True
        ' 
        ' CK043stagedivset3
        ' 
        CK043stagedivset3.AutoSize = True
        CK043stagedivset3.Location = New Point(547, 3)
        CK043stagedivset3.Name = "CK043stagedivset3"
        CK043stagedivset3.Size = New Size(61, 24)
        CK043stagedivset3.TabIndex = 275
        CK043stagedivset3.Text = "Set 3"
        CK043stagedivset3.UseVisualStyleBackColor = True
        ' 
        ' CK042stagedivset2
        ' 
        CK042stagedivset2.AutoSize = True
        CK042stagedivset2.Location = New Point(407, 3)
        CK042stagedivset2.Name = "CK042stagedivset2"
        CK042stagedivset2.Size = New Size(61, 24)
        CK042stagedivset2.TabIndex = 268
        CK042stagedivset2.Text = "Set 2"
        CK042stagedivset2.UseVisualStyleBackColor = True
        ' 
        ' CK041stagedivset1
        ' 
        CK041stagedivset1.AutoSize = True
        CK041stagedivset1.Checked = True
        CK041stagedivset1.CheckState = CheckState.Checked
        CK041stagedivset1.Location = New Point(267, 3)
        CK041stagedivset1.Name = "CK041stagedivset1"
        CK041stagedivset1.Size = New Size(61, 24)
        CK041stagedivset1.TabIndex = 261
        CK041stagedivset1.Text = "Set 1"
        CK041stagedivset1.UseVisualStyleBackColor = True
        ' 
        ' Label173NrofDividers
        ' 
        Label173NrofDividers.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label173NrofDividers.AutoSize = True
        Label173NrofDividers.Location = New Point(122, 43)
        Label173NrofDividers.Margin = New Padding(3, 3, 3, 0)
        Label173NrofDividers.Name = "Label173NrofDividers"
        Label173NrofDividers.Size = New Size(139, 20)
        Label173NrofDividers.TabIndex = 3
        Label173NrofDividers.Text = "Number of Dividers"
        Label173NrofDividers.TextAlign = ContentAlignment.TopRight
        ' 
        ' Label174stagesthickness
        ' 
        Label174stagesthickness.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label174stagesthickness.AutoSize = True
        Label174stagesthickness.Location = New Point(163, 83)
        Label174stagesthickness.Margin = New Padding(3, 3, 3, 0)
        Label174stagesthickness.Name = "Label174stagesthickness"
        Label174stagesthickness.Size = New Size(98, 20)
        Label174stagesthickness.TabIndex = 4
        Label174stagesthickness.Text = "Thickness (m)"
        Label174stagesthickness.TextAlign = ContentAlignment.TopRight
        ' 
        ' Label175stagesID
        ' 
        Label175stagesID.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label175stagesID.AutoSize = True
        Label175stagesID.Location = New Point(120, 123)
    End Sub

End Class
