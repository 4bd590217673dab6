Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart22()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(AppMainWF))
        RbBfFinger3.Anchor = AnchorStyles.Top
        RbBfFinger3.AutoSize = True
        RbBfFinger3.Location = New Point(586, 151)
        RbBfFinger3.Margin = New Padding(0)
        RbBfFinger3.Name = "RbBfFinger3"
        RbBfFinger3.Size = New Size(45, 24)
        RbBfFinger3.TabIndex = 60
        RbBfFinger3.TabStop = True
        RbBfFinger3.Text = "(3)"
        RbBfFinger3.UseVisualStyleBackColor = True
        ' 
        ' RbBfFinger4
        ' 
        RbBfFinger4.AutoSize = True
        RbBfFinger4.Location = New Point(644, 151)
        RbBfFinger4.Margin = New Padding(0)
        RbBfFinger4.Name = "RbBfFinger4"
        RbBfFinger4.Size = New Size(45, 24)
        RbBfFinger4.TabIndex = 61
        RbBfFinger4.TabStop = True
        RbBfFinger4.Text = "(4)"
        RbBfFinger4.UseVisualStyleBackColor = True
        ' 
        ' PbBfFinger4
        ' 
        PbBfFinger4.BackgroundImage = CType(resources.GetObject("PbBfFinger4.BackgroundImage"), Image)
        PbBfFinger4.BackgroundImageLayout = ImageLayout.Zoom
        PbBfFinger4.Location = New Point(647, 3)
        PbBfFinger4.Name = "PbBfFinger4"
        PbBfFinger4.Size = New Size(51, 142)
        PbBfFinger4.TabIndex = 130
        PbBfFinger4.TabStop = False
        ' 
        ' TlpBafflesFlat
        ' 
        TlpBafflesFlat.ColumnCount = 1
        TlpBafflesFlat.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100F))
        TlpBafflesFlat.Controls.Add(RbBfStdFlat, 0, 0)
        TlpBafflesFlat.Controls.Add(RbBfNone, 0, 8)
        TlpBafflesFlat.Controls.Add(RbBfFlatT10, 0, 1)
        TlpBafflesFlat.Controls.Add(RbBfFlatT12, 0, 2)
        TlpBafflesFlat.Controls.Add(RbBfFlatT24, 0, 3)
        TlpBafflesFlat.Controls.Add(RbBfFlatT48, 0, 4)
        TlpBafflesFlat.Controls.Add(RbBfFlatVortex, 0, 5)
        TlpBafflesFlat.Controls.Add(RbExtendedFlat, 0, 6)
        TlpBafflesFlat.Controls.Add(RbBfFlatDrawdown, 0, 7)
        TlpBafflesFlat.Font = New Font("Segoe UI", 11.25F)
        TlpBafflesFlat.Location = New Point(2, 23)
        TlpBafflesFlat.Name = "TlpBafflesFlat"
        TlpBafflesFlat.RowCount = 9
        TlpBafflesFlat.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        TlpBafflesFlat.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        TlpBafflesFlat.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        TlpBafflesFlat.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        TlpBafflesFlat.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        TlpBafflesFlat.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        TlpBafflesFlat.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        TlpBafflesFlat.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        TlpBafflesFlat.RowStyles.Add(New RowStyle(SizeType.Absolute, 4F))
        TlpBafflesFlat.Size = New Size(160, 213)
        TlpBafflesFlat.TabIndex = 40
        ' 
        ' RbBfStdFlat
        ' 
        RbBfStdFlat.AutoSize = True
        RbBfStdFlat.Location = New Point(3, 3)
        RbBfStdFlat.Name = "RbBfStdFlat"
        RbBfStdFlat.Size = New Size(115, 20)
        RbBfStdFlat.TabIndex = 42
        RbBfStdFlat.TabStop = True
        RbBfStdFlat.Text = "Standard Flat"
        RbBfStdFlat.UseVisualStyleBackColor = True
        ' 
        ' RbBfNone
        ' 
        RbBfNone.AutoSize = True
        RbBfNone.Location = New Point(3, 211)
        RbBfNone.Name = "RbBfNone"
        RbBfNone.Size = New Size(63, 1)
        RbBfNone.TabIndex = 41
        RbBfNone.TabStop = True
        RbBfNone.Text = "None"
        RbBfNone.UseVisualStyleBackColor = True
        RbBfNone.Visible = False
        ' 
        ' RbBfFlatT10
        ' 
        RbBfFlatT10.AutoSize = True
        RbBfFlatT10.Location = New Point(3, 29)
        RbBfFlatT10.Name = "RbBfFlatT10"
        RbBfFlatT10.Size = New Size(95, 20)
        RbBfFlatT10.TabIndex = 43
        RbBfFlatT10.TabStop = True
        RbBfFlatT10.Text = "Flat - T/10"
        RbBfFlatT10.UseVisualStyleBackColor = True
        ' 
        ' RbBfFlatT12
        ' 
        RbBfFlatT12.AutoSize = True
        RbBfFlatT12.Location = New Point(3, 55)
        RbBfFlatT12.Name = "RbBfFlatT12"
        RbBfFlatT12.Size = New Size(95, 20)
        RbBfFlatT12.TabIndex = 44
        RbBfFlatT12.TabStop = True
        RbBfFlatT12.Text = "Flat - T/12"
        RbBfFlatT12.UseVisualStyleBackColor = True
        ' 
        ' RbBfFlatT24
        ' 
        RbBfFlatT24.AutoSize = True
        RbBfFlatT24.Location = New Point(3, 81)
        RbBfFlatT24.Name = "RbBfFlatT24"
        RbBfFlatT24.Size = New Size(95, 20)
        RbBfFlatT24.TabIndex = 45
        RbBfFlatT24.TabStop = True
        RbBfFlatT24.Text = "Flat - T/24"
        RbBfFlatT24.UseVisualStyleBackColor = True
        ' 
        ' RbBfFlatT48
        ' 
        RbBfFlatT48.AutoSize = True
        RbBfFlatT48.Location = New Point(3, 107)
        RbBfFlatT48.Name = "RbBfFlatT48"
        RbBfFlatT48.Size = New Size(95, 20)
        RbBfFlatT48.TabIndex = 46
        RbBfFlatT48.TabStop = True
        RbBfFlatT48.Text = "Flat - T/48"
        RbBfFlatT48.UseVisualStyleBackColor = True
        ' 
        ' RbBfFlatVortex
        ' 
        RbBfFlatVortex.AutoSize = True
        RbBfFlatVortex.Location = New Point(3, 133)
        RbBfFlatVortex.Name = "RbBfFlatVortex"
        RbBfFlatVortex.Size = New Size(107, 20)
        RbBfFlatVortex.TabIndex = 47
        RbBfFlatVortex.TabStop = True
        RbBfFlatVortex.Text = "Flat - Vortex"
        RbBfFlatVortex.UseVisualStyleBackColor = True
        ' 
        ' RbExtendedFlat
        ' 
        RbExtendedFlat.AutoSize = True
        RbExtendedFlat.Location = New Point(3, 159)
        RbExtendedFlat.Name = "RbExtendedFlat"
        RbExtendedFlat.Size = New Size(127, 20)
        RbExtendedFlat.TabIndex = 48
        RbExtendedFlat.TabStop = True
        RbExtendedFlat.Text = "Flat - Extended"
        RbExtendedFlat.UseVisualStyleBackColor = True
        ' 
        ' RbBfFlatDrawdown
        ' 
        RbBfFlatDrawdown.AutoSize = True
        RbBfFlatDrawdown.Location = New Point(3, 185)
        RbBfFlatDrawdown.Margin = New Padding(3, 3, 0, 3)
        RbBfFlatDrawdown.Name = "RbBfFlatDrawdown"
        RbBfFlatDrawdown.Size = New Size(137, 20)
        RbBfFlatDrawdown.TabIndex = 49
        RbBfFlatDrawdown.TabStop = True
        RbBfFlatDrawdown.Text = "Flat - Drawdown"
        RbBfFlatDrawdown.UseVisualStyleBackColor = True
        ' 
        ' TabParticleSize
        ' 
        TabParticleSize.Controls.Add(LbPSDnotApplicable)
        TabParticleSize.Controls.Add(LbPSDMethod)
        TabParticleSize.Controls.Add(RbCharacteristicD)
        TabParticleSize.Controls.Add(RbSizeRanges)
        TabParticleSize.Controls.Add(RbSieve)
        TabParticleSize.Controls.Add(GbSieveAnalysis)
        TabParticleSize.Controls.Add(GbCharacteristicDiameters)
        TabParticleSize.Controls.Add(Label108PSDcaption)
        TabParticleSize.Controls.Add(GbSizeRanges)
        TabParticleSize.Controls.Add(WDlabel)
        TabParticleSize.Controls.Add(LB058weighteddiameter)
        TabParticleSize.Location = New Point(4, 29)
        TabParticleSize.Name = "TabParticleSize"
        TabParticleSize.Padding = New Padding(3)
        TabParticleSize.Size = New Size(885, 637)
        TabParticleSize.TabIndex = 11
        TabParticleSize.Text = "Particles"
        TabParticleSize.UseVisualStyleBackColor = True
        ' 
        ' LbPSDnotApplicable
        ' 
        LbPSDnotApplicable.AutoSize = True
        LbPSDnotApplicable.Location = New Point(200, 11)
        LbPSDnotApplicable.Name = "LbPSDnotApplicable"
        LbPSDnotApplicable.Size = New Size(269, 20)
        LbPSDnotApplicable.TabIndex = 23
        LbPSDnotApplicable.Text = "Particle size distribution not applicable."
        ' 
        ' LbPSDMethod
        ' 
        LbPSDMethod.AutoSize = True
        LbPSDMethod.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LbPSDMethod.Location = New Point(9, 61)
        LbPSDMethod.Name = "LbPSDMethod"
        LbPSDMethod.Size = New Size(64, 20)
        LbPSDMethod.TabIndex = 22
        LbPSDMethod.Text = "Method"
        LbPSDMethod.Visible = False
        ' 
        ' RbCharacteristicD
        ' 
        RbCharacteristicD.AutoSize = True
        RbCharacteristicD.Checked = True
        RbCharacteristicD.Location = New Point(90, 61)
        RbCharacteristicD.Name = "RbCharacteristicD"
        RbCharacteristicD.Size = New Size(188, 24)
        RbCharacteristicD.TabIndex = 21
        RbCharacteristicD.TabStop = True
        RbCharacteristicD.Text = "Characteristic Diameters"
        RbCharacteristicD.UseVisualStyleBackColor = True
        RbCharacteristicD.Visible = False
        ' 
        ' RbSizeRanges
        ' 
        RbSizeRanges.AutoSize = True
        RbSizeRanges.Location = New Point(530, 61)
        RbSizeRanges.Name = "RbSizeRanges"
        RbSizeRanges.Size = New Size(106, 24)
        RbSizeRanges.TabIndex = 20
        RbSizeRanges.Text = "Size Ranges"
        RbSizeRanges.UseVisualStyleBackColor = True
        RbSizeRanges.Visible = False
        ' 
        ' RbSieve
        ' 
        RbSieve.AutoSize = True
        RbSieve.Location = New Point(320, 61)
        RbSieve.Name = "RbSieve"
        RbSieve.Size = New Size(119, 24)
        RbSieve.TabIndex = 19
        RbSieve.Text = "Sieve Analysis"
        RbSieve.UseVisualStyleBackColor = True
        RbSieve.Visible = False
        ' 
        ' GbSieveAnalysis
        ' 
        GbSieveAnalysis.Controls.Add(TlpSieveAnalysis)
        GbSieveAnalysis.Location = New Point(262, 97)
        GbSieveAnalysis.Name = "GbSieveAnalysis"
        GbSieveAnalysis.Size = New Size(280, 495)
        GbSieveAnalysis.TabIndex = 18
        GbSieveAnalysis.TabStop = False
        GbSieveAnalysis.Visible = False
        ' 
        ' TlpSieveAnalysis
        ' 
        TlpSieveAnalysis.ColumnCount = 2
        TlpSieveAnalysis.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 57.874016F))
        TlpSieveAnalysis.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 42.125984F))
        TlpSieveAnalysis.Controls.Add(Label53PSDdiameter3, 0, 0)
        TlpSieveAnalysis.Controls.Add(Label40, 1, 0)
        TlpSieveAnalysis.Controls.Add(TbSievePctPassed1, 1, 1)
        TlpSieveAnalysis.Controls.Add(TbSievePctPassed2, 1, 2)
        TlpSieveAnalysis.Controls.Add(TbSievePctPassed3, 1, 3)
        TlpSieveAnalysis.Controls.Add(TbSievePctPassed4, 1, 4)
        TlpSieveAnalysis.Controls.Add(TbSievePctPassed5, 1, 5)
        TlpSieveAnalysis.Controls.Add(TbSievePctPassed6, 1, 6)
        TlpSieveAnalysis.Controls.Add(TbSievePctPassed7, 1, 7)
        TlpSieveAnalysis.Controls.Add(TbSievePctPassed8, 1, 8)
        TlpSieveAnalysis.Controls.Add(TbSievePctPassed9, 1, 9)
        TlpSieveAnalysis.Controls.Add(TbSievePctPassed10, 1, 10)
        TlpSieveAnalysis.Controls.Add(CbSieveD2, 0, 2)
        TlpSieveAnalysis.Controls.Add(CbSieveD3, 0, 3)
        TlpSieveAnalysis.Controls.Add(CbSieveD4, 0, 4)
        TlpSieveAnalysis.Controls.Add(CbSieveD5, 0, 5)
        TlpSieveAnalysis.Controls.Add(CbSieveD6, 0, 6)
        TlpSieveAnalysis.Controls.Add(CbSieveD7, 0, 7)
        TlpSieveAnalysis.Controls.Add(CbSieveD8, 0, 8)
        TlpSieveAnalysis.Controls.Add(CbSieveD9, 0, 9)
        TlpSieveAnalysis.Controls.Add(CbSieveD10, 0, 10)
        TlpSieveAnalysis.Controls.Add(CbSieveD1, 0, 1)
        TlpSieveAnalysis.Location = New Point(6, 14)
        TlpSieveAnalysis.Name = "TlpSieveAnalysis"
        TlpSieveAnalysis.RowCount = 11
        TlpSieveAnalysis.RowStyles.Add(New RowStyle(SizeType.Absolute, 28F))
        TlpSieveAnalysis.RowStyles.Add(New RowStyle(SizeType.Percent, 9.999999F))
        TlpSieveAnalysis.RowStyles.Add(New RowStyle(SizeType.Percent, 9.999999F))
        TlpSieveAnalysis.RowStyles.Add(New RowStyle(SizeType.Percent, 9.999999F))
        TlpSieveAnalysis.RowStyles.Add(New RowStyle(SizeType.Percent, 9.999999F))
        TlpSieveAnalysis.RowStyles.Add(New RowStyle(SizeType.Percent, 9.999999F))
        TlpSieveAnalysis.RowStyles.Add(New RowStyle(SizeType.Percent, 9.999999F))
        TlpSieveAnalysis.RowStyles.Add(New RowStyle(SizeType.Percent, 9.999999F))
        TlpSieveAnalysis.RowStyles.Add(New RowStyle(SizeType.Percent, 9.999999F))
        TlpSieveAnalysis.RowStyles.Add(New RowStyle(SizeType.Percent, 9.999999F))
        TlpSieveAnalysis.RowStyles.Add(New RowStyle(SizeType.Percent, 9.999999F))
        TlpSieveAnalysis.Size = New Size(268, 474)
        TlpSieveAnalysis.TabIndex = 0
        ' 
        ' Label53PSDdiameter3
        ' 
        Label53PSDdiameter3.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Label53PSDdiameter3.AutoSize = True
        Label53PSDdiameter3.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label53PSDdiameter3.Location = New Point(3, 8)
        Label53PSDdiameter3.Name = "Label53PSDdiameter3"
        Label53PSDdiameter3.Size = New Size(139, 20)
        Label53PSDdiameter3.TabIndex = 10
        Label53PSDdiameter3.Text = "Diameter (micron)"
        ' 
        ' Label40
        ' 
        Label40.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Label40.AutoSize = True
        Label40.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label40.Location = New Point(158, 8)
        Label40.Name = "Label40"
        Label40.Size = New Size(79, 20)
        Label40.TabIndex = 11
        Label40.Text = "% Passing"
        ' 
        ' TbSievePctPassed1
        ' 
        TbSievePctPassed1.Location = New Point(158, 31)
        TbSievePctPassed1.Name = "TbSievePctPassed1"
        TbSievePctPassed1.Size = New Size(100, 27)
        TbSievePctPassed1.TabIndex = 22
        ' 
        ' TbSievePctPassed2
        ' 
        TbSievePctPassed2.Location = New Point(158, 75)
        TbSievePctPassed2.Name = "TbSievePctPassed2"
        TbSievePctPassed2.Size = New Size(100, 27)
        TbSievePctPassed2.TabIndex = 23
        ' 
        ' TbSievePctPassed3
        ' 
        TbSievePctPassed3.Location = New Point(158, 119)
        TbSievePctPassed3.Name = "TbSievePctPassed3"
        TbSievePctPassed3.Size = New Size(100, 27)
        TbSievePctPassed3.TabIndex = 24
        ' 
        ' TbSievePctPassed4
        ' 
        TbSievePctPassed4.Location = New Point(158, 163)
        TbSievePctPassed4.Name = "TbSievePctPassed4"
        TbSievePctPassed4.Size = New Size(100, 27)
        TbSievePctPassed4.TabIndex = 25
        ' 
        ' TbSievePctPassed5
        ' 
        TbSievePctPassed5.Location = New Point(158, 207)
        TbSievePctPassed5.Name = "TbSievePctPassed5"
        TbSievePctPassed5.Size = New Size(100, 27)
        TbSievePctPassed5.TabIndex = 26
        ' 
        ' TbSievePctPassed6
        ' 
        TbSievePctPassed6.Location = New Point(158, 251)
        TbSievePctPassed6.Name = "TbSievePctPassed6"
        TbSievePctPassed6.Size = New Size(100, 27)
        TbSievePctPassed6.TabIndex = 27
        ' 
        ' TbSievePctPassed7
        ' 
        TbSievePctPassed7.Location = New Point(158, 295)
        TbSievePctPassed7.Name = "TbSievePctPassed7"
        TbSievePctPassed7.Size = New Size(100, 27)
        TbSievePctPassed7.TabIndex = 28
        ' 
        ' TbSievePctPassed8
        ' 
        TbSievePctPassed8.Location = New Point(158, 339)
        TbSievePctPassed8.Name = "TbSievePctPassed8"
        TbSievePctPassed8.Size = New Size(100, 27)
        TbSievePctPassed8.TabIndex = 29
        ' 
        ' TbSievePctPassed9
        ' 
        TbSievePctPassed9.Location = New Point(158, 383)
        TbSievePctPassed9.Name = "TbSievePctPassed9"
        TbSievePctPassed9.Size = New Size(100, 27)
        TbSievePctPassed9.TabIndex = 30
        ' 
        ' TbSievePctPassed10
        ' 
        TbSievePctPassed10.Location = New Point(158, 427)
        TbSievePctPassed10.Name = "TbSievePctPassed10"
        TbSievePctPassed10.Size = New Size(100, 27)
        TbSievePctPassed10.TabIndex = 31
        ' 
        ' CbSieveD2
        ' 
        CbSieveD2.CausesValidation = False
        CbSieveD2.FormattingEnabled = True
        CbSieveD2.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CbSieveD2.Location = New Point(3, 75)
        CbSieveD2.MaxDropDownItems = 16
        CbSieveD2.Name = "CbSieveD2"
        CbSieveD2.Size = New Size(121, 28)
        CbSieveD2.TabIndex = 86
        ' 
        ' CbSieveD3
        ' 
        CbSieveD3.CausesValidation = False
        CbSieveD3.FormattingEnabled = True
        CbSieveD3.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CbSieveD3.Location = New Point(3, 119)
        CbSieveD3.MaxDropDownItems = 16
        CbSieveD3.Name = "CbSieveD3"
        CbSieveD3.Size = New Size(121, 28)
        CbSieveD3.TabIndex = 87
        ' 
        ' CbSieveD4
        ' 
        CbSieveD4.CausesValidation = False
        CbSieveD4.FormattingEnabled = True
        CbSieveD4.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CbSieveD4.Location = New Point(3, 163)
        CbSieveD4.MaxDropDownItems = 16
        CbSieveD4.Name = "CbSieveD4"
        CbSieveD4.Size = New Size(121, 28)
        CbSieveD4.TabIndex = 88
        ' 
        ' CbSieveD5
        ' 
        CbSieveD5.CausesValidation = False
        CbSieveD5.FormattingEnabled = True
        CbSieveD5.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CbSieveD5.Location = New Point(3, 207)
        CbSieveD5.MaxDropDownItems = 16
        CbSieveD5.Name = "CbSieveD5"
        CbSieveD5.Size = New Size(121, 28)
        CbSieveD5.TabIndex = 89
        ' 
        ' CbSieveD6
        ' 
        CbSieveD6.CausesValidation = False
        CbSieveD6.FormattingEnabled = True
        CbSieveD6.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CbSieveD6.Location = New Point(3, 251)
        CbSieveD6.MaxDropDownItems = 16
        CbSieveD6.Name = "CbSieveD6"
        CbSieveD6.Size = New Size(121, 28)
        CbSieveD6.TabIndex = 90
        ' 
        ' CbSieveD7
        ' 
        CbSieveD7.CausesValidation = False
        CbSieveD7.FormattingEnabled = True
        CbSieveD7.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CbSieveD7.Location = New Point(3, 295)
        CbSieveD7.MaxDropDownItems = 16
        CbSieveD7.Name = "CbSieveD7"
        CbSieveD7.Size = New Size(121, 28)
        CbSieveD7.TabIndex = 91
        ' 
        ' CbSieveD8
        ' 
        CbSieveD8.CausesValidation = False
        CbSieveD8.FormattingEnabled = True
        CbSieveD8.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CbSieveD8.Location = New Point(3, 339)
        CbSieveD8.MaxDropDownItems = 16
        CbSieveD8.Name = "CbSieveD8"
        CbSieveD8.Size = New Size(121, 28)
        CbSieveD8.TabIndex = 92
        ' 
        ' CbSieveD9
        ' 
        CbSieveD9.CausesValidation = False
        CbSieveD9.FormattingEnabled = True
        CbSieveD9.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CbSieveD9.Location = New Point(3, 383)
        CbSieveD9.MaxDropDownItems = 16
        CbSieveD9.Name = "CbSieveD9"
        CbSieveD9.Size = New Size(121, 28)
        CbSieveD9.TabIndex = 93
        ' 
        ' CbSieveD10
        ' 
        CbSieveD10.CausesValidation = False
        CbSieveD10.FormattingEnabled = True
        CbSieveD10.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CbSieveD10.Location = New Point(3, 427)
        CbSieveD10.MaxDropDownItems = 15
        CbSieveD10.Name = "CbSieveD10"
        CbSieveD10.Size = New Size(121, 28)
        CbSieveD10.TabIndex = 94
        ' 
        ' CbSieveD1
        ' 
        CbSieveD1.CausesValidation = False
        CbSieveD1.FormattingEnabled = True
        CbSieveD1.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CbSieveD1.Location = New Point(3, 31)
        CbSieveD1.MaxDropDownItems = 16
        CbSieveD1.Name = "CbSieveD1"
        CbSieveD1.Size = New Size(121, 28)
        CbSieveD1.TabIndex = 95
        ' 
        ' GbCharacteristicDiameters
        ' 
        GbCharacteristicDiameters.Controls.Add(TlpCharDiameters)
        GbCharacteristicDiameters.Location = New Point(5, 97)
        GbCharacteristicDiameters.Name = "GbCharacteristicDiameters"
        GbCharacteristicDiameters.Size = New Size(255, 495)
        GbCharacteristicDiameters.TabIndex = 17
        GbCharacteristicDiameters.TabStop = False
        GbCharacteristicDiameters.Visible = False
        ' 
        ' TlpCharDiameters
        ' 
        TlpCharDiameters.ColumnCount = 2
        TlpCharDiameters.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 30.603449F))
        TlpCharDiameters.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 69.39655F))
        TlpCharDiameters.Controls.Add(CkD10, 0, 1)
        TlpCharDiameters.Controls.Add(CkD20, 0, 2)
        TlpCharDiameters.Controls.Add(CkD30, 0, 3)
        TlpCharDiameters.Controls.Add(CkD40, 0, 4)
        TlpCharDiameters.Controls.Add(CkD50, 0, 5)
        TlpCharDiameters.Controls.Add(CkD60, 0, 6)
        TlpCharDiameters.Controls.Add(CkD70, 0, 7)
        TlpCharDiameters.Controls.Add(CkD80, 0, 8)
        TlpCharDiameters.Controls.Add(CkD90, 0, 9)
        TlpCharDiameters.Controls.Add(Label53PSDdiameter2, 1, 0)
        TlpCharDiameters.Controls.Add(CbD10Value, 1, 1)
        TlpCharDiameters.Controls.Add(CbD20Value, 1, 2)
        TlpCharDiameters.Controls.Add(CbD30Value, 1, 3)
        TlpCharDiameters.Controls.Add(CbD40Value, 1, 4)
        TlpCharDiameters.Controls.Add(CbD50Value, 1, 5)
        TlpCharDiameters.Controls.Add(CbD60Value, 1, 6)
        TlpCharDiameters.Controls.Add(CbD70Value, 1, 7)
        TlpCharDiameters.Controls.Add(CbD80Value, 1, 8)
        TlpCharDiameters.Controls.Add(CbD90Value, 1, 9)
        TlpCharDiameters.Location = New Point(19, 14)
        TlpCharDiameters.Name = "TlpCharDiameters"
        TlpCharDiameters.RowCount = 10
        TlpCharDiameters.RowStyles.Add(New RowStyle(SizeType.Absolute, 28F))
        TlpCharDiameters.RowStyles.Add(New RowStyle(SizeType.Percent, 11.1111107F))
        TlpCharDiameters.RowStyles.Add(New RowStyle(SizeType.Percent, 11.1111107F))
        TlpCharDiameters.RowStyles.Add(New RowStyle(SizeType.Percent, 11.1111107F))
        TlpCharDiameters.RowStyles.Add(New RowStyle(SizeType.Percent, 11.1111107F))
        TlpCharDiameters.RowStyles.Add(New RowStyle(SizeType.Percent, 11.1111107F))
        TlpCharDiameters.RowStyles.Add(New RowStyle(SizeType.Percent, 11.1111107F))
        TlpCharDiameters.RowStyles.Add(New RowStyle(SizeType.Percent, 11.1111107F))
        TlpCharDiameters.RowStyles.Add(New RowStyle(SizeType.Percent, 11.1111107F))
        TlpCharDiameters.RowStyles.Add(New RowStyle(SizeType.Percent, 11.1111107F))
        TlpCharDiameters.Size = New Size(232, 452)
        TlpCharDiameters.TabIndex = 0
        ' 
        ' CkD10
        ' 
        CkD10.AutoSize = True
        CkD10.Location = New Point(3, 31)
        CkD10.Name = "CkD10"
        CkD10.Size = New Size(55, 24)
        CkD10.TabIndex = 0
        CkD10.Text = "D10"
        CkD10.UseVisualStyleBackColor = True
        ' 
        ' CkD20
        ' 
        CkD20.AutoSize = True
        CkD20.Location = New Point(3, 78)
        CkD20.Name = "CkD20"
        CkD20.Size = New Size(55, 24)
        CkD20.TabIndex = 1
        CkD20.Text = "D20"
        CkD20.UseVisualStyleBackColor = True
        ' 
        ' CkD30
        ' 
        CkD30.AutoSize = True
        CkD30.Location = New Point(3, 125)
        CkD30.Name = "CkD30"
        CkD30.Size = New Size(55, 24)
        CkD30.TabIndex = 2
        CkD30.Text = "D30"
        CkD30.UseVisualStyleBackColor = True
        ' 
        ' CkD40
        ' 
        CkD40.AutoSize = True
        CkD40.Location = New Point(3, 172)
        CkD40.Name = "CkD40"
        CkD40.Size = New Size(55, 24)
        CkD40.TabIndex = 3
        CkD40.Text = "D40"
        CkD40.UseVisualStyleBackColor = True
        ' 
        ' CkD50
        ' 
        CkD50.AutoSize = True
        CkD50.Location = New Point(3, 219)
        CkD50.Name = "CkD50"
        CkD50.Size = New Size(55, 24)
        CkD50.TabIndex = 4
        CkD50.Text = "D50"
        CkD50.UseVisualStyleBackColor = True
        ' 
        ' CkD60
        ' 
        CkD60.AutoSize = True
        CkD60.Location = New Point(3, 266)
        CkD60.Name = "CkD60"
        CkD60.Size = New Size(55, 24)
        CkD60.TabIndex = 5
        CkD60.Text = "D60"
        CkD60.UseVisualStyleBackColor = True
        ' 
        ' CkD70
        ' 
        CkD70.AutoSize = True
        CkD70.Location = New Point(3, 313)
        CkD70.Name = "CkD70"
        CkD70.Size = New Size(55, 24)
        CkD70.TabIndex = 6
        CkD70.Text = "D70"
        CkD70.UseVisualStyleBackColor = True
        ' 
        ' CkD80
        ' 
        CkD80.AutoSize = True
        CkD80.Location = New Point(3, 360)
        CkD80.Name = "CkD80"
        CkD80.Size = New Size(55, 24)
        CkD80.TabIndex = 7
        CkD80.Text = "D80"
        CkD80.UseVisualStyleBackColor = True
        ' 
        ' CkD90
        ' 
        CkD90.AutoSize = True
        CkD90.Location = New Point(3, 407)
        CkD90.Name = "CkD90"
        CkD90.Size = New Size(55, 24)
        CkD90.TabIndex = 8
        CkD90.Text = "D90"
        CkD90.UseVisualStyleBackColor = True
        ' 
        ' Label53PSDdiameter2
        ' 
        Label53PSDdiameter2.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Label53PSDdiameter2.AutoSize = True
        Label53PSDdiameter2.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label53PSDdiameter2.Location = New Point(74, 8)
        Label53PSDdiameter2.Name = "Label53PSDdiameter2"
        Label53PSDdiameter2.Size = New Size(139, 20)
        Label53PSDdiameter2.TabIndex = 9
        Label53PSDdiameter2.Text = "Diameter (micron)"
        ' 
        ' CbD10Value
        ' 
        CbD10Value.CausesValidation = False
        CbD10Value.FormattingEnabled = True
        CbD10Value.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CbD10Value.Location = New Point(74, 31)
        CbD10Value.MaxDropDownItems = 16
        CbD10Value.Name = "CbD10Value"
        CbD10Value.Size = New Size(121, 28)
        CbD10Value.TabIndex = 10
        ' 
        ' CbD20Value
        ' 
        CbD20Value.CausesValidation = False
        CbD20Value.FormattingEnabled = True
        CbD20Value.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CbD20Value.Location = New Point(74, 78)
        CbD20Value.MaxDropDownItems = 16
        CbD20Value.Name = "CbD20Value"
        CbD20Value.Size = New Size(121, 28)
        CbD20Value.TabIndex = 11
        ' 
        ' CbD30Value
        ' 
        CbD30Value.CausesValidation = False
        CbD30Value.FormattingEnabled = True
        CbD30Value.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CbD30Value.Location = New Point(74, 125)
        CbD30Value.MaxDropDownItems = 16
        CbD30Value.Name = "CbD30Value"
        CbD30Value.Size = New Size(121, 28)
        CbD30Value.TabIndex = 12
        ' 
        ' CbD40Value
        ' 
        CbD40Value.CausesValidation = False
        CbD40Value.FormattingEnabled = True
        CbD40Value.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CbD40Value.Location = New Point(74, 172)
        CbD40Value.MaxDropDownItems = 16
        CbD40Value.Name = "CbD40Value"
        CbD40Value.Size = New Size(121, 28)
        CbD40Value.TabIndex = 13
        ' 
        ' CbD50Value
        ' 
        CbD50Value.CausesValidation = False
        CbD50Value.FormattingEnabled = True
        CbD50Value.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CbD50Value.Location = New Point(74, 219)
        CbD50Value.MaxDropDownItems = 16
        CbD50Value.Name = "CbD50Value"
        CbD50Value.Size = New Size(121, 28)
        CbD50Value.TabIndex = 14
        ' 
        ' CbD60Value
        ' 
        CbD60Value.CausesValidation = False
        CbD60Value.FormattingEnabled = True
        CbD60Value.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CbD60Value.Location = New Point(74, 266)
        CbD60Value.MaxDropDownItems = 16
        CbD60Value.Name = "CbD60Value"
        CbD60Value.Size = New Size(121, 28)
        CbD60Value.TabIndex = 15
        ' 
        ' CbD70Value
        ' 
        CbD70Value.CausesValidation = False
        CbD70Value.FormattingEnabled = True
        CbD70Value.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CbD70Value.Location = New Point(74, 313)
        CbD70Value.MaxDropDownItems = 16
        CbD70Value.Name = "CbD70Value"
        CbD70Value.Size = New Size(121, 28)
        CbD70Value.TabIndex = 16
        ' 
        ' CbD80Value
        ' 
        CbD80Value.CausesValidation = False
        CbD80Value.FormattingEnabled = True
        CbD80Value.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CbD80Value.Location = New Point(74, 360)
        CbD80Value.MaxDropDownItems = 16
        CbD80Value.Name = "CbD80Value"
        CbD80Value.Size = New Size(121, 28)
        CbD80Value.TabIndex = 17
        ' 
        ' CbD90Value
        ' 
        CbD90Value.CausesValidation = False
        CbD90Value.FormattingEnabled = True
        CbD90Value.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CbD90Value.Location = New Point(74, 407)
        CbD90Value.MaxDropDownItems = 16
        CbD90Value.Name = "CbD90Value"
        CbD90Value.Size = New Size(121, 28)
        CbD90Value.TabIndex = 18
        ' 
        ' Label108PSDcaption
        ' 
        Label108PSDcaption.AutoSize = True
        Label108PSDcaption.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label108PSDcaption.Location = New Point(6, 11)
        Label108PSDcaption.Name = "Label108PSDcaption"
        Label108PSDcaption.Size = New Size(180, 20)
        Label108PSDcaption.TabIndex = 16
        Label108PSDcaption.Text = "Particle Size Distribution"
        ' 
        ' GbSizeRanges
        ' 
        GbSizeRanges.Controls.Add(TlpSizeRangesAmt)
        GbSizeRanges.Controls.Add(TlpSizeRangesD)
        GbSizeRanges.Location = New Point(542, 97)
        GbSizeRanges.Name = "GbSizeRanges"
        GbSizeRanges.Size = New Size(334, 495)
        GbSizeRanges.TabIndex = 15
        GbSizeRanges.TabStop = False
        GbSizeRanges.Visible = False
        ' 
        ' TlpSizeRangesAmt
        ' 
        TlpSizeRangesAmt.ColumnCount = 1
        TlpSizeRangesAmt.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 157F))
        TlpSizeRangesAmt.Controls.Add(Label54PSDamount, 0, 0)
        TlpSizeRangesAmt.Controls.Add(TB039amount01, 0, 1)
        TlpSizeRangesAmt.Controls.Add(TB040amount02, 0, 2)
        TlpSizeRangesAmt.Controls.Add(TB041amount03, 0, 3)
        TlpSizeRangesAmt.Controls.Add(TB042amount04, 0, 4)
        TlpSizeRangesAmt.Controls.Add(TB043amount04, 0, 5)
        TlpSizeRangesAmt.Controls.Add(TB044amount05, 0, 6)
        TlpSizeRangesAmt.Controls.Add(TB045amount06, 0, 7)
        TlpSizeRangesAmt.Controls.Add(TB046amount07, 0, 8)
        TlpSizeRangesAmt.Controls.Add(TB047amount08, 0, 9)
        TlpSizeRangesAmt.Controls.Add(TB048amount09, 0, 10)
        TlpSizeRangesAmt.Location = New Point(182, 23)
        TlpSizeRangesAmt.Name = "TlpSizeRangesAmt"
        TlpSizeRangesAmt.RowCount = 11
        TlpSizeRangesAmt.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesAmt.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesAmt.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesAmt.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesAmt.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesAmt.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesAmt.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesAmt.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesAmt.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesAmt.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesAmt.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesAmt.RowStyles.Add(New RowStyle(SizeType.Absolute, 20F))
        TlpSizeRangesAmt.Size = New Size(134, 440)
        TlpSizeRangesAmt.TabIndex = 5
        ' 
        ' Label54PSDamount
        ' 
        Label54PSDamount.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
    End Sub

End Class
