Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart18()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AppMainWF))
        TableImpWeights.Controls.Add(TbImpWeight1, 1, 1)
        TableImpWeights.Controls.Add(LbWeights, 0, 1)
        TableImpWeights.Font = New Font("Segoe UI", 11.25F)
        TableImpWeights.Location = New Point(6, 55)
        TableImpWeights.Margin = New Padding(0)
        TableImpWeights.Name = "TableImpWeights"
        TableImpWeights.RowCount = 2
        TableImpWeights.RowStyles.Add(New RowStyle(SizeType.Absolute, 26.0F))
        TableImpWeights.RowStyles.Add(New RowStyle(SizeType.Absolute, 33.0F))
        TableImpWeights.Size = New Size(830, 60)
        TableImpWeights.TabIndex = 90
        LbImp8.Anchor = AnchorStyles.Left
        LbImp8.AutoSize = True
        LbImp8.Font = New Font("Segoe UI", 11.25F)
        LbImp8.Location = New Point(743, 3)
        LbImp8.Name = "LbImp8"
        LbImp8.Size = New Size(76, 20)
        LbImp8.TabIndex = 166
        LbImp8.Text = "Impeller 8"
        TbImpWeight8.Font = New Font("Segoe UI", 11.25F)
        TbImpWeight8.Location = New Point(743, 29)
        TbImpWeight8.Name = "TbImpWeight8"
        TbImpWeight8.Size = New Size(84, 27)
        TbImpWeight8.TabIndex = 98
        LbImp7.Anchor = AnchorStyles.Left
        LbImp7.AutoSize = True
        LbImp7.Font = New Font("Segoe UI", 11.25F)
        LbImp7.Location = New Point(656, 3)
        LbImp7.Name = "LbImp7"
        LbImp7.Size = New Size(76, 20)
        LbImp7.TabIndex = 165
        LbImp7.Text = "Impeller 7"
        TbImpWeight7.Font = New Font("Segoe UI", 11.25F)
        TbImpWeight7.Location = New Point(656, 29)
        TbImpWeight7.Name = "TbImpWeight7"
        TbImpWeight7.Size = New Size(81, 27)
        TbImpWeight7.TabIndex = 97
        LbImp6.Anchor = AnchorStyles.Left
        LbImp6.AutoSize = True
        LbImp6.Font = New Font("Segoe UI", 11.25F)
        LbImp6.Location = New Point(569, 3)
        LbImp6.Name = "LbImp6"
        LbImp6.Size = New Size(76, 20)
        LbImp6.TabIndex = 164
        LbImp6.Text = "Impeller 6"
        TbImpWeight6.Font = New Font("Segoe UI", 11.25F)
        TbImpWeight6.Location = New Point(569, 29)
        TbImpWeight6.Name = "TbImpWeight6"
        TbImpWeight6.Size = New Size(81, 27)
        TbImpWeight6.TabIndex = 96
        LbImp5.Anchor = AnchorStyles.Left
        LbImp5.AutoSize = True
        LbImp5.Font = New Font("Segoe UI", 11.25F)
        LbImp5.Location = New Point(482, 3)
        LbImp5.Name = "LbImp5"
        LbImp5.Size = New Size(76, 20)
        LbImp5.TabIndex = 163
        LbImp5.Text = "Impeller 5"
        TbImpWeight5.Font = New Font("Segoe UI", 11.25F)
        TbImpWeight5.Location = New Point(482, 29)
        TbImpWeight5.Name = "TbImpWeight5"
        TbImpWeight5.Size = New Size(81, 27)
        TbImpWeight5.TabIndex = 95
        LbImp4.Anchor = AnchorStyles.Left
        LbImp4.AutoSize = True
        LbImp4.Font = New Font("Segoe UI", 11.25F)
        LbImp4.Location = New Point(395, 3)
        LbImp4.Name = "LbImp4"
        LbImp4.Size = New Size(76, 20)
        LbImp4.TabIndex = 162
        LbImp4.Text = "Impeller 4"
        TbImpWeight4.Font = New Font("Segoe UI", 11.25F)
        TbImpWeight4.Location = New Point(395, 29)
        TbImpWeight4.Name = "TbImpWeight4"
        TbImpWeight4.Size = New Size(81, 27)
        TbImpWeight4.TabIndex = 94
        LbImp3.Anchor = AnchorStyles.Left
        LbImp3.AutoSize = True
        LbImp3.Font = New Font("Segoe UI", 11.25F)
        LbImp3.Location = New Point(308, 3)
        LbImp3.Name = "LbImp3"
        LbImp3.Size = New Size(76, 20)
        LbImp3.TabIndex = 161
        LbImp3.Text = "Impeller 3"
        TbImpWeight3.Font = New Font("Segoe UI", 11.25F)
        TbImpWeight3.Location = New Point(308, 29)
        TbImpWeight3.Name = "TbImpWeight3"
        TbImpWeight3.Size = New Size(81, 27)
        TbImpWeight3.TabIndex = 93
        LbImp2.Anchor = AnchorStyles.Left
        LbImp2.AutoSize = True
        LbImp2.Font = New Font("Segoe UI", 11.25F)
        LbImp2.Location = New Point(221, 3)
        LbImp2.Name = "LbImp2"
        LbImp2.Size = New Size(76, 20)
        LbImp2.TabIndex = 160
        LbImp2.Text = "Impeller 2"
        TbImpWeight2.Font = New Font("Segoe UI", 11.25F)
        TbImpWeight2.Location = New Point(221, 29)
        TbImpWeight2.Name = "TbImpWeight2"
        TbImpWeight2.Size = New Size(81, 27)
        TbImpWeight2.TabIndex = 92
        LbImp1.Anchor = AnchorStyles.Left
        LbImp1.AutoSize = True
        LbImp1.Font = New Font("Segoe UI", 11.25F)
        LbImp1.Location = New Point(134, 3)
        LbImp1.Name = "LbImp1"
        LbImp1.Size = New Size(76, 20)
        LbImp1.TabIndex = 159
        LbImp1.Text = "Impeller 1"
        TbImpWeight1.Font = New Font("Segoe UI", 11.25F)
        TbImpWeight1.Location = New Point(134, 29)
        TbImpWeight1.Name = "TbImpWeight1"
        TbImpWeight1.Size = New Size(81, 27)
        TbImpWeight1.TabIndex = 91
        LbWeights.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbWeights.AutoSize = True
        LbWeights.Location = New Point(36, 26)
        LbWeights.Name = "LbWeights"
        LbWeights.Size = New Size(92, 20)
        LbWeights.TabIndex = 178
        LbWeights.Text = "Weights (kg)"
        LbThickness.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbThickness.AutoSize = True
        LbThickness.Location = New Point(352, 387)
        LbThickness.Name = "LbThickness"
        LbThickness.Size = New Size(112, 20)
        LbThickness.TabIndex = 179
        LbThickness.Text = "Thickness (inch)"
        LbThickness.Visible = False
        TbThick1.Enabled = False
        TbThick1.Location = New Point(921, 413)
        TbThick1.Name = "TbThick1"
        TbThick1.Size = New Size(81, 27)
        TbThick1.TabIndex = 94
        TbThick1.Visible = False
        TbThick2.Enabled = False
        TbThick2.Location = New Point(1008, 413)
        TbThick2.Name = "TbThick2"
        TbThick2.Size = New Size(81, 27)
        TbThick2.TabIndex = 95
        TbThick2.Visible = False
        TbThick3.Enabled = False
        TbThick3.Location = New Point(1095, 415)
        TbThick3.Name = "TbThick3"
        TbThick3.Size = New Size(81, 27)
        TbThick3.TabIndex = 96
        TbThick3.Visible = False
        TbThick4.Enabled = False
        TbThick4.Location = New Point(1182, 415)
        TbThick4.Name = "TbThick4"
        TbThick4.Size = New Size(81, 27)
        TbThick4.TabIndex = 97
        TbThick4.Visible = False
        TbThick5.Enabled = False
        TbThick5.Location = New Point(921, 451)
        TbThick5.Name = "TbThick5"
        TbThick5.Size = New Size(81, 27)
        TbThick5.TabIndex = 98
        TbThick5.Visible = False
        TbThick6.Enabled = False
        TbThick6.Location = New Point(1008, 451)
        TbThick6.Name = "TbThick6"
        TbThick6.Size = New Size(81, 27)
        TbThick6.TabIndex = 99
        TbThick6.Visible = False
        TbThick7.Enabled = False
        TbThick7.Location = New Point(1092, 451)
        TbThick7.Name = "TbThick7"
        TbThick7.Size = New Size(81, 27)
        TbThick7.TabIndex = 100
        TbThick7.Visible = False
        TbThick8.Enabled = False
        TbThick8.Location = New Point(1179, 451)
        TbThick8.Name = "TbThick8"
        TbThick8.Size = New Size(84, 27)
        TbThick8.TabIndex = 101
        TbThick8.Visible = False
        TabImpellers2.Controls.Add(PbXcloseImpellerPanels)
        TabImpellers2.Controls.Add(ImpImageTable)
        TabImpellers2.Controls.Add(TlpImpellerBottom)
        TabImpellers2.Controls.Add(SwapImp45)
        TabImpellers2.Controls.Add(SwapImp34)
        TabImpellers2.Controls.Add(SwapImp23)
        TabImpellers2.Controls.Add(SwapImp12)
        TabImpellers2.Controls.Add(TlpImpellerForm)
        TabImpellers2.Controls.Add(GbImpellerHeader)
        TabImpellers2.Location = New Point(4, 29)
        TabImpellers2.Name = "TabImpellers2"
        TabImpellers2.Size = New Size(885, 637)
        TabImpellers2.TabIndex = 20
        TabImpellers2.Text = "Impellers"
        TabImpellers2.UseVisualStyleBackColor = True
        PbXcloseImpellerPanels.BackgroundImage = CType(resources.GetObject("PbXcloseImpellerPanels.BackgroundImage"), Image)
        PbXcloseImpellerPanels.BackgroundImageLayout = ImageLayout.Zoom
        PbXcloseImpellerPanels.BorderStyle = BorderStyle.FixedSingle
        PbXcloseImpellerPanels.Location = New Point(1080, 66)
        PbXcloseImpellerPanels.Name = "PbXcloseImpellerPanels"
        PbXcloseImpellerPanels.Size = New Size(18, 18)
        PbXcloseImpellerPanels.TabIndex = 65
        PbXcloseImpellerPanels.TabStop = False
        PbXcloseImpellerPanels.Visible = False
        ImpImageTable.AutoScroll = True
        ImpImageTable.AutoSizeMode = AutoSizeMode.GrowAndShrink
        ImpImageTable.BackColor = Color.White
        ImpImageTable.BackgroundImageLayout = ImageLayout.Stretch
        ImpImageTable.ColumnCount = 1
        ImpImageTable.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0F))
        ImpImageTable.Controls.Add(ImpBox01, 0, 0)
        ImpImageTable.Controls.Add(ImpBox02, 0, 2)
        ImpImageTable.Controls.Add(ImpBox03, 0, 4)
        ImpImageTable.Controls.Add(ImpBox04, 0, 6)
        ImpImageTable.Controls.Add(ImpBox05, 0, 8)
        ImpImageTable.Controls.Add(ImpBox06, 0, 10)
        ImpImageTable.Controls.Add(ImpBox07, 0, 12)
        ImpImageTable.Controls.Add(ImpBox08, 0, 14)
        ImpImageTable.Controls.Add(ImpBox09, 0, 16)
        ImpImageTable.Controls.Add(ImpBox10, 0, 18)
        ImpImageTable.Controls.Add(ImpBox11, 0, 20)
        ImpImageTable.Controls.Add(ImpBox12, 0, 22)
        ImpImageTable.Controls.Add(ImpBox13, 0, 24)
        ImpImageTable.Controls.Add(ImpBox14, 0, 26)
        ImpImageTable.Controls.Add(ImpBox15, 0, 28)
        ImpImageTable.Controls.Add(ImpBox16, 0, 30)
        ImpImageTable.Controls.Add(ImpBox17, 0, 32)
        ImpImageTable.Controls.Add(ImpBox18, 0, 34)
        ImpImageTable.Controls.Add(ImpBox19, 0, 36)
        ImpImageTable.Controls.Add(ImpBox20, 0, 38)
        ImpImageTable.Controls.Add(ImpRb01, 0, 1)
        ImpImageTable.Controls.Add(ImpRb02, 0, 3)
        ImpImageTable.Controls.Add(ImpRb03, 0, 5)
        ImpImageTable.Controls.Add(ImpRb04, 0, 7)
        ImpImageTable.Controls.Add(ImpRb05, 0, 9)
        ImpImageTable.Controls.Add(ImpRb06, 0, 11)
        ImpImageTable.Controls.Add(ImpRb20, 0, 39)
        ImpImageTable.Controls.Add(ImpRb19, 0, 37)
        ImpImageTable.Controls.Add(ImpRb18, 0, 35)
        ImpImageTable.Controls.Add(ImpRb17, 0, 33)
        ImpImageTable.Controls.Add(ImpRb16, 0, 31)
        ImpImageTable.Controls.Add(ImpRb15, 0, 29)
        ImpImageTable.Controls.Add(ImpRb14, 0, 27)
        ImpImageTable.Controls.Add(ImpRb13, 0, 25)
        ImpImageTable.Controls.Add(ImpRb12, 0, 23)
        ImpImageTable.Controls.Add(ImpRb11, 0, 21)
        ImpImageTable.Controls.Add(ImpRb10, 0, 19)
        ImpImageTable.Controls.Add(ImpRb09, 0, 17)
        ImpImageTable.Controls.Add(ImpRb08, 0, 15)
        ImpImageTable.Controls.Add(ImpRb07, 0, 13)
        ImpImageTable.Controls.Add(ImpRb21, 0, 41)
        ImpImageTable.Controls.Add(ImpRb22, 0, 43)
        ImpImageTable.Controls.Add(ImpRb23, 0, 45)
        ImpImageTable.Controls.Add(ImpRb24, 0, 47)
        ImpImageTable.Controls.Add(ImpRb25, 0, 49)
        ImpImageTable.Controls.Add(ImpRb26, 0, 51)
        ImpImageTable.Controls.Add(ImpBox21, 0, 40)
        ImpImageTable.Controls.Add(ImpBox22, 0, 42)
        ImpImageTable.Controls.Add(ImpBox23, 0, 44)
        ImpImageTable.Controls.Add(ImpBox24, 0, 46)
        ImpImageTable.Controls.Add(ImpBox25, 0, 48)
        ImpImageTable.Controls.Add(ImpBox26, 0, 50)
        ImpImageTable.Font = New Font("Segoe UI", 11.25F)
        ImpImageTable.GrowStyle = TableLayoutPanelGrowStyle.FixedSize
        ImpImageTable.Location = New Point(890, 2)
        ImpImageTable.Margin = New Padding(3, 0, 3, 0)
        ImpImageTable.Name = "ImpImageTable"
        ImpImageTable.RowCount = 52
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 12.0F))
        ImpImageTable.Size = New Size(170, 624)
        ImpImageTable.TabIndex = 90
        ImpImageTable.Tag = "0"
        ImpImageTable.Visible = False
        ImpBox01.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox01.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox01.Location = New Point(13, 2)
        ImpBox01.Margin = New Padding(13, 1, 1, 1)
        ImpBox01.Name = "ImpBox01"
        ImpBox01.Size = New Size(125, 9)
        ImpBox01.TabIndex = 0
        ImpBox01.TabStop = False
        ImpBox02.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox02.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox02.Location = New Point(13, 26)
        ImpBox02.Margin = New Padding(13, 1, 1, 1)
        ImpBox02.Name = "ImpBox02"
        ImpBox02.Size = New Size(125, 9)
        ImpBox02.TabIndex = 1
        ImpBox02.TabStop = False
        ImpBox03.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox03.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox03.Location = New Point(13, 50)
        ImpBox03.Margin = New Padding(13, 1, 1, 1)
        ImpBox03.Name = "ImpBox03"
        ImpBox03.Size = New Size(125, 9)
        ImpBox03.TabIndex = 2
        ImpBox03.TabStop = False
        ImpBox04.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox04.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox04.Location = New Point(13, 74)
        ImpBox04.Margin = New Padding(13, 1, 1, 1)
        ImpBox04.Name = "ImpBox04"
        ImpBox04.Size = New Size(125, 9)
        ImpBox04.TabIndex = 3
        ImpBox04.TabStop = False
        ImpBox05.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox05.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox05.Location = New Point(13, 98)
        ImpBox05.Margin = New Padding(13, 1, 1, 1)
        ImpBox05.Name = "ImpBox05"
        ImpBox05.Size = New Size(125, 9)
        ImpBox05.TabIndex = 4
        ImpBox05.TabStop = False
        ImpBox06.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox06.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox06.Location = New Point(13, 122)
        ImpBox06.Margin = New Padding(13, 1, 1, 1)
        ImpBox06.Name = "ImpBox06"
        ImpBox06.Size = New Size(125, 9)
        ImpBox06.TabIndex = 5
        ImpBox06.TabStop = False
        ImpBox07.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox07.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox07.Location = New Point(13, 146)
        ImpBox07.Margin = New Padding(13, 1, 1, 1)
        ImpBox07.Name = "ImpBox07"
        ImpBox07.Size = New Size(125, 9)
        ImpBox07.TabIndex = 6
        ImpBox07.TabStop = False
        ImpBox08.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox08.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox08.Location = New Point(13, 170)
        ImpBox08.Margin = New Padding(13, 1, 1, 1)
        ImpBox08.Name = "ImpBox08"
        ImpBox08.Size = New Size(125, 9)
        ImpBox08.TabIndex = 7
        ImpBox08.TabStop = False
        ImpBox09.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox09.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox09.Location = New Point(13, 194)
        ImpBox09.Margin = New Padding(13, 1, 1, 1)
        ImpBox09.Name = "ImpBox09"
        ImpBox09.Size = New Size(125, 9)
        ImpBox09.TabIndex = 8
        ImpBox09.TabStop = False
        ImpBox10.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox10.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox10.Location = New Point(13, 218)
        ImpBox10.Margin = New Padding(13, 1, 1, 1)
        ImpBox10.Name = "ImpBox10"
        ImpBox10.Size = New Size(125, 9)
        ImpBox10.TabIndex = 9
        ImpBox10.TabStop = False
        ImpBox11.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox11.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox11.Location = New Point(13, 242)
        ImpBox11.Margin = New Padding(13, 1, 1, 1)
        ImpBox11.Name = "ImpBox11"
        ImpBox11.Size = New Size(125, 9)
        ImpBox11.TabIndex = 10
        ImpBox11.TabStop = False
        ImpBox12.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox12.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox12.Location = New Point(13, 266)
        ImpBox12.Margin = New Padding(13, 1, 1, 1)
        ImpBox12.Name = "ImpBox12"
        ImpBox12.Size = New Size(125, 9)
        ImpBox12.TabIndex = 11
        ImpBox12.TabStop = False
        ImpBox13.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox13.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox13.Location = New Point(13, 290)
        ImpBox13.Margin = New Padding(13, 1, 1, 1)
        ImpBox13.Name = "ImpBox13"
        ImpBox13.Size = New Size(125, 9)
        ImpBox13.TabIndex = 12
        ImpBox13.TabStop = False
        ImpBox14.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox14.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox14.Location = New Point(13, 314)
        ImpBox14.Margin = New Padding(13, 1, 1, 1)
        ImpBox14.Name = "ImpBox14"
        ImpBox14.Size = New Size(125, 9)
        ImpBox14.TabIndex = 13
        ImpBox14.TabStop = False
        ImpBox15.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox15.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox15.Location = New Point(13, 338)
        ImpBox15.Margin = New Padding(13, 1, 1, 1)
        ImpBox15.Name = "ImpBox15"
        ImpBox15.Size = New Size(125, 9)
        ImpBox15.TabIndex = 14
        ImpBox15.TabStop = False
        ImpBox16.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox16.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox16.Location = New Point(13, 362)
        ImpBox16.Margin = New Padding(13, 1, 1, 1)
        ImpBox16.Name = "ImpBox16"
        ImpBox16.Size = New Size(125, 9)
        ImpBox16.TabIndex = 15
        ImpBox16.TabStop = False
        ImpBox17.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox17.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox17.Location = New Point(13, 386)
        ImpBox17.Margin = New Padding(13, 1, 1, 1)
        ImpBox17.Name = "ImpBox17"
        ImpBox17.Size = New Size(125, 9)
        ImpBox17.TabIndex = 16
        ImpBox17.TabStop = False
        ImpBox18.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox18.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox18.Location = New Point(13, 410)
        ImpBox18.Margin = New Padding(13, 1, 1, 1)
        ImpBox18.Name = "ImpBox18"
        ImpBox18.Size = New Size(125, 9)
        ImpBox18.TabIndex = 17
        ImpBox18.TabStop = False
        ImpBox19.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox19.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox19.Location = New Point(13, 434)
        ImpBox19.Margin = New Padding(13, 1, 1, 1)
        ImpBox19.Name = "ImpBox19"
        ImpBox19.Size = New Size(125, 9)
        ImpBox19.TabIndex = 18
        ImpBox19.TabStop = False
        ImpBox20.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox20.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox20.Location = New Point(13, 458)
        ImpBox20.Margin = New Padding(13, 1, 1, 1)
        ImpBox20.Name = "ImpBox20"
        ImpBox20.Size = New Size(125, 9)
        ImpBox20.TabIndex = 19
        ImpBox20.TabStop = False
        ImpRb01.AutoSize = True
        ImpRb01.Location = New Point(3, 15)
        ImpRb01.Name = "ImpRb01"
        ImpRb01.Size = New Size(118, 6)
        ImpRb01.TabIndex = 20
        ImpRb01.TabStop = True
        ImpRb01.Text = "RadioButton2"
        ImpRb01.TextAlign = ContentAlignment.BottomLeft
        ImpRb01.UseVisualStyleBackColor = True
        ImpRb02.AutoSize = True
        ImpRb02.Location = New Point(3, 39)
        ImpRb02.Name = "ImpRb02"
        ImpRb02.Size = New Size(118, 6)
        ImpRb02.TabIndex = 21
        ImpRb02.TabStop = True
        ImpRb02.Text = "RadioButton3"
        ImpRb02.TextAlign = ContentAlignment.TopLeft
        ImpRb02.UseVisualStyleBackColor = True
        ImpRb03.AutoSize = True
        ImpRb03.Location = New Point(3, 63)
        ImpRb03.Name = "ImpRb03"
        ImpRb03.Size = New Size(118, 6)
        ImpRb03.TabIndex = 22
        ImpRb03.TabStop = True
        ImpRb03.Text = "RadioButton4"
        ImpRb03.TextAlign = ContentAlignment.TopLeft
        ImpRb03.UseVisualStyleBackColor = True
        ImpRb04.AutoSize = True
        ImpRb04.Location = New Point(3, 87)
        ImpRb04.Name = "ImpRb04"
        ImpRb04.Size = New Size(118, 6)
        ImpRb04.TabIndex = 23
        ImpRb04.TabStop = True
        ImpRb04.Text = "RadioButton5"
        ImpRb04.TextAlign = ContentAlignment.TopLeft
        ImpRb04.UseVisualStyleBackColor = True
        ImpRb05.AutoSize = True
        ImpRb05.Location = New Point(3, 111)
        ImpRb05.Name = "ImpRb05"
        ImpRb05.Size = New Size(118, 6)
        ImpRb05.TabIndex = 24
        ImpRb05.TabStop = True
        ImpRb05.Text = "RadioButton6"
        ImpRb05.TextAlign = ContentAlignment.TopLeft
        ImpRb05.UseVisualStyleBackColor = True
        ImpRb06.AutoSize = True
        ImpRb06.Location = New Point(3, 135)
        ImpRb06.Name = "ImpRb06"
        ImpRb06.Size = New Size(118, 6)
        ImpRb06.TabIndex = 25
        ImpRb06.TabStop = True
        ImpRb06.Text = "RadioButton9"
        ImpRb06.TextAlign = ContentAlignment.TopLeft
        ImpRb06.UseVisualStyleBackColor = True
        ImpRb20.AutoSize = True
        ImpRb20.Location = New Point(3, 471)
        ImpRb20.Name = "ImpRb20"
        ImpRb20.Size = New Size(14, 6)
        ImpRb20.TabIndex = 38
        ImpRb20.TabStop = True
        ImpRb20.TextAlign = ContentAlignment.TopLeft
        ImpRb20.UseVisualStyleBackColor = True
        ImpRb19.AutoSize = True
        ImpRb19.Location = New Point(3, 447)
        ImpRb19.Name = "ImpRb19"
        ImpRb19.Size = New Size(126, 6)
        ImpRb19.TabIndex = 37
        ImpRb19.TabStop = True
        ImpRb19.Text = "RadioButton21"
        ImpRb19.TextAlign = ContentAlignment.TopLeft
        ImpRb19.UseVisualStyleBackColor = True
        ImpRb18.AutoSize = True
        ImpRb18.Location = New Point(3, 423)
        ImpRb18.Name = "ImpRb18"
        ImpRb18.Size = New Size(126, 6)
        ImpRb18.TabIndex = 36
        ImpRb18.TabStop = True
        ImpRb18.Text = "RadioButton20"
        ImpRb18.TextAlign = ContentAlignment.TopLeft
        ImpRb18.UseVisualStyleBackColor = True
        ImpRb17.AutoSize = True
        ImpRb17.Location = New Point(3, 399)
        ImpRb17.Name = "ImpRb17"
        ImpRb17.Size = New Size(126, 6)
        ImpRb17.TabIndex = 35
        ImpRb17.TabStop = True
        ImpRb17.Text = "RadioButton19"
        ImpRb17.TextAlign = ContentAlignment.TopLeft
        ImpRb17.UseVisualStyleBackColor = True
        ImpRb16.AutoSize = True
        ImpRb16.Location = New Point(3, 375)
        ImpRb16.Name = "ImpRb16"
        ImpRb16.Size = New Size(126, 6)
        ImpRb16.TabIndex = 34
        ImpRb16.TabStop = True
        ImpRb16.Text = "RadioButton18"
        ImpRb16.TextAlign = ContentAlignment.TopLeft
        ImpRb16.UseVisualStyleBackColor = True
        ImpRb15.AutoSize = True
        ImpRb15.Location = New Point(3, 351)
        ImpRb15.Name = "ImpRb15"
        ImpRb15.Size = New Size(126, 6)
        ImpRb15.TabIndex = 33
        ImpRb15.TabStop = True
        ImpRb15.Text = "RadioButton17"
        ImpRb15.TextAlign = ContentAlignment.TopLeft
        ImpRb15.UseVisualStyleBackColor = True
        ImpRb14.AutoSize = True
        ImpRb14.Location = New Point(3, 327)
        ImpRb14.Name = "ImpRb14"
        ImpRb14.Size = New Size(126, 6)
        ImpRb14.TabIndex = 32
        ImpRb14.TabStop = True
        ImpRb14.Text = "RadioButton16"
        ImpRb14.TextAlign = ContentAlignment.TopLeft
        ImpRb14.UseVisualStyleBackColor = True
        ImpRb13.AutoSize = True
        ImpRb13.Location = New Point(3, 303)
        ImpRb13.Name = "ImpRb13"
        ImpRb13.Size = New Size(126, 6)
        ImpRb13.TabIndex = 31
        ImpRb13.TabStop = True
        ImpRb13.Text = "RadioButton15"
        ImpRb13.TextAlign = ContentAlignment.TopLeft
        ImpRb13.UseVisualStyleBackColor = True
        ImpRb12.AutoSize = True
        ImpRb12.Location = New Point(3, 279)
        ImpRb12.Name = "ImpRb12"
        ImpRb12.Size = New Size(126, 6)
        ImpRb12.TabIndex = 30
        ImpRb12.TabStop = True
        ImpRb12.Text = "RadioButton14"
        ImpRb12.TextAlign = ContentAlignment.TopLeft
        ImpRb12.UseVisualStyleBackColor = True
        ImpRb11.AutoSize = True
        ImpRb11.Location = New Point(3, 255)
        ImpRb11.Name = "ImpRb11"
        ImpRb11.Size = New Size(126, 6)
        ImpRb11.TabIndex = 29
        ImpRb11.TabStop = True
        ImpRb11.Text = "RadioButton13"
        ImpRb11.TextAlign = ContentAlignment.TopLeft
        ImpRb11.UseVisualStyleBackColor = True
        ImpRb10.AutoSize = True
        ImpRb10.Location = New Point(3, 231)
        ImpRb10.Name = "ImpRb10"
        ImpRb10.Size = New Size(126, 6)
        ImpRb10.TabIndex = 28
        ImpRb10.TabStop = True
        ImpRb10.Text = "RadioButton12"
        ImpRb10.TextAlign = ContentAlignment.TopLeft
        ImpRb10.UseVisualStyleBackColor = True
        ImpRb09.AutoSize = True
        ImpRb09.Location = New Point(3, 207)
        ImpRb09.Name = "ImpRb09"
        ImpRb09.Size = New Size(126, 6)
        ImpRb09.TabIndex = 27
        ImpRb09.TabStop = True
        ImpRb09.Text = "RadioButton11"
        ImpRb09.TextAlign = ContentAlignment.TopLeft
        ImpRb09.UseVisualStyleBackColor = True
        ImpRb08.AutoSize = True
        ImpRb08.Location = New Point(3, 183)
        ImpRb08.Name = "ImpRb08"
        ImpRb08.Size = New Size(126, 6)
        ImpRb08.TabIndex = 26
        ImpRb08.TabStop = True
        ImpRb08.Text = "RadioButton10"
        ImpRb08.TextAlign = ContentAlignment.TopLeft
        ImpRb08.UseVisualStyleBackColor = True
        ImpRb07.AutoSize = True
        ImpRb07.Location = New Point(3, 159)
        ImpRb07.Name = "ImpRb07"
        ImpRb07.Size = New Size(118, 6)
        ImpRb07.TabIndex = 39
        ImpRb07.TabStop = True
        ImpRb07.Text = "RadioButton2"
        ImpRb07.TextAlign = ContentAlignment.TopLeft
        ImpRb07.UseVisualStyleBackColor = True
        ImpRb21.AutoSize = True
        ImpRb21.Location = New Point(3, 495)
        ImpRb21.Name = "ImpRb21"
        ImpRb21.Size = New Size(118, 6)
        ImpRb21.TabIndex = 40
        ImpRb21.TabStop = True
        ImpRb21.Text = "RadioButton2"
        ImpRb21.UseVisualStyleBackColor = True
        ImpRb22.AutoSize = True
        ImpRb22.Location = New Point(3, 519)
        ImpRb22.Name = "ImpRb22"
        ImpRb22.Size = New Size(118, 6)
        ImpRb22.TabIndex = 41
        ImpRb22.TabStop = True
        ImpRb22.Text = "RadioButton3"
        ImpRb22.UseVisualStyleBackColor = True
        ImpRb23.AutoSize = True
        ImpRb23.Location = New Point(3, 543)
        ImpRb23.Name = "ImpRb23"
        ImpRb23.Size = New Size(118, 6)
        ImpRb23.TabIndex = 42
        ImpRb23.TabStop = True
        ImpRb23.Text = "RadioButton4"
        ImpRb23.UseVisualStyleBackColor = True
        ImpRb24.AutoSize = True
        ImpRb24.Location = New Point(3, 567)
        ImpRb24.Name = "ImpRb24"
        ImpRb24.Size = New Size(118, 6)
        ImpRb24.TabIndex = 43
        ImpRb24.TabStop = True
        ImpRb24.Text = "RadioButton5"
        ImpRb24.UseVisualStyleBackColor = True
        ImpRb25.AutoSize = True
        ImpRb25.Location = New Point(3, 591)
        ImpRb25.Name = "ImpRb25"
        ImpRb25.Size = New Size(118, 6)
        ImpRb25.TabIndex = 44
        ImpRb25.TabStop = True
        ImpRb25.Text = "RadioButton6"
        ImpRb25.UseVisualStyleBackColor = True
        ImpRb26.AutoSize = True
        ImpRb26.Location = New Point(3, 615)
        ImpRb26.Name = "ImpRb26"
        ImpRb26.Size = New Size(118, 6)
        ImpRb26.TabIndex = 45
        ImpRb26.TabStop = True
        ImpRb26.Text = "RadioButton9"
        ImpRb26.UseVisualStyleBackColor = True
        ImpBox21.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        ImpBox21.BackgroundImageLayout = ImageLayout.Zoom
        ImpBox21.Location = New Point(13, 482)
        ImpBox21.Margin = New Padding(13, 1, 1, 1)
        ImpBox21.Name = "ImpBox21"
        ImpBox21.Size = New Size(125, 9)
        ImpBox21.TabIndex = 46
        ImpBox21.TabStop = False
    End Sub

End Class
