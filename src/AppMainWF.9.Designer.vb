Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    'UWAGA: następująca procedura jest wymagana przez projektanta formularzy systemu Windows
    'Możesz to modyfikować, używając projektanta formularzy systemu Windows.  
    'Nie należy modyfikować za pomocą edytora kodu.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AppMainWF))
        RbRectangular.TabIndex = 123
        RbRectangular.TabStop = True
        RbRectangular.Text = "Rectangular"
        RbRectangular.TextAlign = ContentAlignment.TopLeft
        RbRectangular.UseVisualStyleBackColor = True
        PbHorizontal.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbHorizontal.BackgroundImage = CType(resources.GetObject("PbHorizontal.BackgroundImage"), Image)
        PbHorizontal.BackgroundImageLayout = ImageLayout.Zoom
        PbHorizontal.ErrorImage = CType(resources.GetObject("PbHorizontal.ErrorImage"), Image)
        PbHorizontal.Location = New Point(10, 122)
        PbHorizontal.Margin = New Padding(10, 0, 0, 0)
        PbHorizontal.Name = "PbHorizontal"
        PbHorizontal.Size = New Size(76, 68)
        PbHorizontal.TabIndex = 70
        PbHorizontal.TabStop = False
        RbHorizontal.AutoSize = True
        RbHorizontal.Font = New Font("Segoe UI", 9.75F)
        RbHorizontal.Location = New Point(4, 191)
        RbHorizontal.Margin = New Padding(4, 1, 0, 0)
        RbHorizontal.Name = "RbHorizontal"
        RbHorizontal.Size = New Size(86, 21)
        RbHorizontal.TabIndex = 124
        RbHorizontal.TabStop = True
        RbHorizontal.Text = "Horizontal"
        RbHorizontal.TextAlign = ContentAlignment.TopLeft
        RbHorizontal.UseVisualStyleBackColor = True
        PbConical.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbConical.BackgroundImage = CType(resources.GetObject("PbConical.BackgroundImage"), Image)
        PbConical.BackgroundImageLayout = ImageLayout.Zoom
        PbConical.Location = New Point(131, 114)
        PbConical.Margin = New Padding(10, 0, 0, 0)
        PbConical.Name = "PbConical"
        PbConical.Size = New Size(68, 76)
        PbConical.TabIndex = 73
        PbConical.TabStop = False
        RbConical.AutoSize = True
        RbConical.Font = New Font("Segoe UI", 9.75F)
        RbConical.Location = New Point(125, 191)
        RbConical.Margin = New Padding(4, 1, 0, 0)
        RbConical.Name = "RbConical"
        RbConical.Size = New Size(68, 21)
        RbConical.TabIndex = 125
        RbConical.TabStop = True
        RbConical.Text = "Conical"
        RbConical.TextAlign = ContentAlignment.TopLeft
        RbConical.UseVisualStyleBackColor = True
        RbMultiLevel.AutoSize = True
        RbMultiLevel.Font = New Font("Segoe UI", 9.75F)
        RbMultiLevel.Location = New Point(253, 191)
        RbMultiLevel.Margin = New Padding(4, 1, 0, 0)
        RbMultiLevel.Name = "RbMultiLevel"
        RbMultiLevel.Size = New Size(81, 21)
        RbMultiLevel.TabIndex = 126
        RbMultiLevel.TabStop = True
        RbMultiLevel.Text = "Multilevel"
        RbMultiLevel.TextAlign = ContentAlignment.TopLeft
        RbMultiLevel.UseVisualStyleBackColor = True
        PbMultiLevel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbMultiLevel.BackgroundImage = CType(resources.GetObject("PbMultiLevel.BackgroundImage"), Image)
        PbMultiLevel.BackgroundImageLayout = ImageLayout.Zoom
        PbMultiLevel.Location = New Point(259, 114)
        PbMultiLevel.Margin = New Padding(10, 0, 0, 0)
        PbMultiLevel.Name = "PbMultiLevel"
        PbMultiLevel.Size = New Size(68, 76)
        PbMultiLevel.TabIndex = 84
        PbMultiLevel.TabStop = False
        GrbTopHeadStyles.Controls.Add(TlpTopHeadStyles)
        GrbTopHeadStyles.Location = New Point(903, 369)
        GrbTopHeadStyles.Name = "GrbTopHeadStyles"
        GrbTopHeadStyles.Size = New Size(380, 574)
        GrbTopHeadStyles.TabIndex = 68
        GrbTopHeadStyles.TabStop = False
        GrbTopHeadStyles.Text = "Top Head Style"
        GrbTopHeadStyles.Visible = False
        TlpTopHeadStyles.ColumnCount = 2
        TlpTopHeadStyles.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50F))
        TlpTopHeadStyles.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50F))
        TlpTopHeadStyles.Controls.Add(RbTH06_Hemi, 0, 15)
        TlpTopHeadStyles.Controls.Add(RbTH12_DIN28013, 1, 13)
        TlpTopHeadStyles.Controls.Add(PbTH06_Hemi, 0, 14)
        TlpTopHeadStyles.Controls.Add(PbTH12_DIN28013, 1, 12)
        TlpTopHeadStyles.Controls.Add(RbTH11_DIN28011, 1, 11)
        TlpTopHeadStyles.Controls.Add(PbTH11_DIN28011, 1, 10)
        TlpTopHeadStyles.Controls.Add(RbTH13_Elliptical191, 0, 13)
        TlpTopHeadStyles.Controls.Add(RbTH10_ASME806, 1, 9)
        TlpTopHeadStyles.Controls.Add(PbTH10_ASME806, 1, 8)
        TlpTopHeadStyles.Controls.Add(RbTH09_ASME8010, 1, 7)
        TlpTopHeadStyles.Controls.Add(PbTH13_Elliptical191, 0, 12)
        TlpTopHeadStyles.Controls.Add(PbTH09_ASME8010, 1, 6)
        TlpTopHeadStyles.Controls.Add(RbTH08_ASME10, 1, 5)
        TlpTopHeadStyles.Controls.Add(PbTH08_ASME10, 1, 4)
        TlpTopHeadStyles.Controls.Add(RbTH13_Elliptical21, 0, 11)
        TlpTopHeadStyles.Controls.Add(RbTH07_ASME6, 1, 3)
        TlpTopHeadStyles.Controls.Add(PbTH07_ASME6, 1, 2)
        TlpTopHeadStyles.Controls.Add(RbTH02_ASME, 1, 1)
        TlpTopHeadStyles.Controls.Add(PbTH13_Elliptical21, 0, 10)
        TlpTopHeadStyles.Controls.Add(PbTH02_ASME, 1, 0)
        TlpTopHeadStyles.Controls.Add(PbTH00_Open, 0, 0)
        TlpTopHeadStyles.Controls.Add(RbTH00_Open, 0, 1)
        TlpTopHeadStyles.Controls.Add(RbTH05_Elliptical, 0, 9)
        TlpTopHeadStyles.Controls.Add(PbTH01_Flat, 0, 2)
        TlpTopHeadStyles.Controls.Add(RbTH01_Flat, 0, 3)
        TlpTopHeadStyles.Controls.Add(PbTH03_Conical, 0, 4)
        TlpTopHeadStyles.Controls.Add(PbTH05_Elliptical, 0, 8)
        TlpTopHeadStyles.Controls.Add(RbTH03_Conical, 0, 5)
        TlpTopHeadStyles.Controls.Add(PbTH04_Dish, 0, 6)
        TlpTopHeadStyles.Controls.Add(RbTH04_Dish, 0, 7)
        TlpTopHeadStyles.Location = New Point(2, 30)
        TlpTopHeadStyles.Name = "TlpTopHeadStyles"
        TlpTopHeadStyles.RowCount = 16
        TlpTopHeadStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 42F))
        TlpTopHeadStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 24F))
        TlpTopHeadStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 42F))
        TlpTopHeadStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 24F))
        TlpTopHeadStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 42F))
        TlpTopHeadStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 24F))
        TlpTopHeadStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 42F))
        TlpTopHeadStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 24F))
        TlpTopHeadStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 42F))
        TlpTopHeadStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 24F))
        TlpTopHeadStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 42F))
        TlpTopHeadStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 24F))
        TlpTopHeadStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 42F))
        TlpTopHeadStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 24F))
        TlpTopHeadStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 42F))
        TlpTopHeadStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 24F))
        TlpTopHeadStyles.Size = New Size(360, 536)
        TlpTopHeadStyles.TabIndex = 69
        RbTH06_Hemi.AutoSize = True
        RbTH06_Hemi.Font = New Font("Segoe UI", 9.75F)
        RbTH06_Hemi.Location = New Point(4, 504)
        RbTH06_Hemi.Margin = New Padding(4, 0, 0, 0)
        RbTH06_Hemi.Name = "RbTH06_Hemi"
        RbTH06_Hemi.Size = New Size(108, 21)
        RbTH06_Hemi.TabIndex = 84
        RbTH06_Hemi.TabStop = True
        RbTH06_Hemi.Text = "Hemispherical"
        RbTH06_Hemi.TextAlign = ContentAlignment.TopLeft
        RbTH06_Hemi.UseVisualStyleBackColor = True
        RbTH12_DIN28013.AutoSize = True
        RbTH12_DIN28013.Font = New Font("Segoe UI", 9.75F)
        RbTH12_DIN28013.Location = New Point(184, 438)
        RbTH12_DIN28013.Margin = New Padding(4, 0, 0, 0)
        RbTH12_DIN28013.Name = "RbTH12_DIN28013"
        RbTH12_DIN28013.Size = New Size(87, 21)
        RbTH12_DIN28013.TabIndex = 83
        RbTH12_DIN28013.TabStop = True
        RbTH12_DIN28013.Text = "DIN 28013"
        RbTH12_DIN28013.TextAlign = ContentAlignment.TopLeft
        RbTH12_DIN28013.UseVisualStyleBackColor = True
        PbTH06_Hemi.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbTH06_Hemi.BackgroundImage = CType(resources.GetObject("PbTH06_Hemi.BackgroundImage"), Image)
        PbTH06_Hemi.BackgroundImageLayout = ImageLayout.Zoom
        PbTH06_Hemi.Location = New Point(0, 464)
        PbTH06_Hemi.Margin = New Padding(0)
        PbTH06_Hemi.Name = "PbTH06_Hemi"
        PbTH06_Hemi.Size = New Size(105, 40)
        PbTH06_Hemi.TabIndex = 47
        PbTH06_Hemi.TabStop = False
        PbTH12_DIN28013.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbTH12_DIN28013.BackgroundImage = CType(resources.GetObject("PbTH12_DIN28013.BackgroundImage"), Image)
        PbTH12_DIN28013.BackgroundImageLayout = ImageLayout.Zoom
        PbTH12_DIN28013.Location = New Point(180, 396)
        PbTH12_DIN28013.Margin = New Padding(0)
        PbTH12_DIN28013.Name = "PbTH12_DIN28013"
        PbTH12_DIN28013.Size = New Size(105, 42)
        PbTH12_DIN28013.TabIndex = 48
        PbTH12_DIN28013.TabStop = False
        RbTH11_DIN28011.AutoSize = True
        RbTH11_DIN28011.Font = New Font("Segoe UI", 9.75F)
        RbTH11_DIN28011.Location = New Point(184, 372)
        RbTH11_DIN28011.Margin = New Padding(4, 0, 0, 0)
        RbTH11_DIN28011.Name = "RbTH11_DIN28011"
        RbTH11_DIN28011.Size = New Size(87, 21)
        RbTH11_DIN28011.TabIndex = 81
        RbTH11_DIN28011.TabStop = True
        RbTH11_DIN28011.Text = "DIN 28011"
        RbTH11_DIN28011.TextAlign = ContentAlignment.TopLeft
        RbTH11_DIN28011.UseVisualStyleBackColor = True
        PbTH11_DIN28011.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbTH11_DIN28011.BackgroundImage = CType(resources.GetObject("PbTH11_DIN28011.BackgroundImage"), Image)
        PbTH11_DIN28011.BackgroundImageLayout = ImageLayout.Zoom
        PbTH11_DIN28011.Location = New Point(180, 330)
        PbTH11_DIN28011.Margin = New Padding(0)
        PbTH11_DIN28011.Name = "PbTH11_DIN28011"
        PbTH11_DIN28011.Size = New Size(105, 42)
        PbTH11_DIN28011.TabIndex = 46
        PbTH11_DIN28011.TabStop = False
        RbTH13_Elliptical191.AutoSize = True
        RbTH13_Elliptical191.Font = New Font("Segoe UI", 9.75F)
        RbTH13_Elliptical191.Location = New Point(4, 438)
        RbTH13_Elliptical191.Margin = New Padding(4, 0, 0, 0)
        RbTH13_Elliptical191.Name = "RbTH13_Elliptical191"
        RbTH13_Elliptical191.Size = New Size(100, 21)
        RbTH13_Elliptical191.TabIndex = 82
        RbTH13_Elliptical191.TabStop = True
        RbTH13_Elliptical191.Text = "Torispherical"
        RbTH13_Elliptical191.TextAlign = ContentAlignment.TopLeft
        RbTH13_Elliptical191.UseVisualStyleBackColor = True
        RbTH10_ASME806.AutoSize = True
        RbTH10_ASME806.Font = New Font("Segoe UI", 9.75F)
        RbTH10_ASME806.Location = New Point(184, 306)
        RbTH10_ASME806.Margin = New Padding(4, 0, 0, 0)
        RbTH10_ASME806.Name = "RbTH10_ASME806"
        RbTH10_ASME806.Size = New Size(88, 21)
        RbTH10_ASME806.TabIndex = 79
        RbTH10_ASME806.TabStop = True
        RbTH10_ASME806.Text = "ASME 80:6"
        RbTH10_ASME806.TextAlign = ContentAlignment.TopLeft
        RbTH10_ASME806.UseVisualStyleBackColor = True
        PbTH10_ASME806.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbTH10_ASME806.BackgroundImage = CType(resources.GetObject("PbTH10_ASME806.BackgroundImage"), Image)
        PbTH10_ASME806.BackgroundImageLayout = ImageLayout.Zoom
        PbTH10_ASME806.Location = New Point(180, 264)
        PbTH10_ASME806.Margin = New Padding(0)
        PbTH10_ASME806.Name = "PbTH10_ASME806"
        PbTH10_ASME806.Size = New Size(105, 42)
        PbTH10_ASME806.TabIndex = 53
        PbTH10_ASME806.TabStop = False
        RbTH09_ASME8010.AutoSize = True
        RbTH09_ASME8010.Font = New Font("Segoe UI", 9.75F)
        RbTH09_ASME8010.Location = New Point(184, 240)
        RbTH09_ASME8010.Margin = New Padding(4, 0, 0, 0)
        RbTH09_ASME8010.Name = "RbTH09_ASME8010"
        RbTH09_ASME8010.Size = New Size(95, 21)
        RbTH09_ASME8010.TabIndex = 77
        RbTH09_ASME8010.TabStop = True
        RbTH09_ASME8010.Text = "ASME 80:10"
        RbTH09_ASME8010.TextAlign = ContentAlignment.TopLeft
        RbTH09_ASME8010.UseVisualStyleBackColor = True
        PbTH13_Elliptical191.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbTH13_Elliptical191.BackgroundImage = CType(resources.GetObject("PbTH13_Elliptical191.BackgroundImage"), Image)
        PbTH13_Elliptical191.BackgroundImageLayout = ImageLayout.Zoom
        PbTH13_Elliptical191.Location = New Point(0, 396)
        PbTH13_Elliptical191.Margin = New Padding(0)
        PbTH13_Elliptical191.Name = "PbTH13_Elliptical191"
        PbTH13_Elliptical191.Size = New Size(105, 42)
        PbTH13_Elliptical191.TabIndex = 45
        PbTH13_Elliptical191.TabStop = False
        PbTH09_ASME8010.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbTH09_ASME8010.BackgroundImage = CType(resources.GetObject("PbTH09_ASME8010.BackgroundImage"), Image)
        PbTH09_ASME8010.BackgroundImageLayout = ImageLayout.Zoom
        PbTH09_ASME8010.Location = New Point(180, 198)
        PbTH09_ASME8010.Margin = New Padding(0)
        PbTH09_ASME8010.Name = "PbTH09_ASME8010"
        PbTH09_ASME8010.Size = New Size(105, 42)
        PbTH09_ASME8010.TabIndex = 52
        PbTH09_ASME8010.TabStop = False
        RbTH08_ASME10.AutoSize = True
        RbTH08_ASME10.Font = New Font("Segoe UI", 9.75F)
        RbTH08_ASME10.Location = New Point(184, 174)
        RbTH08_ASME10.Margin = New Padding(4, 0, 0, 0)
        RbTH08_ASME10.Name = "RbTH08_ASME10"
        RbTH08_ASME10.Size = New Size(126, 21)
        RbTH08_ASME10.TabIndex = 75
        RbTH08_ASME10.TabStop = True
        RbTH08_ASME10.Text = "ASME F&&D (10%)"
        RbTH08_ASME10.TextAlign = ContentAlignment.TopLeft
        RbTH08_ASME10.UseVisualStyleBackColor = True
        PbTH08_ASME10.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbTH08_ASME10.BackgroundImage = CType(resources.GetObject("PbTH08_ASME10.BackgroundImage"), Image)
        PbTH08_ASME10.BackgroundImageLayout = ImageLayout.Zoom
        PbTH08_ASME10.Location = New Point(180, 132)
        PbTH08_ASME10.Margin = New Padding(0)
        PbTH08_ASME10.Name = "PbTH08_ASME10"
        PbTH08_ASME10.Size = New Size(105, 42)
        PbTH08_ASME10.TabIndex = 51
        PbTH08_ASME10.TabStop = False
        RbTH13_Elliptical21.AutoSize = True
        RbTH13_Elliptical21.Font = New Font("Segoe UI", 9.75F)
        RbTH13_Elliptical21.Location = New Point(4, 372)
        RbTH13_Elliptical21.Margin = New Padding(4, 0, 0, 0)
        RbTH13_Elliptical21.Name = "RbTH13_Elliptical21"
        RbTH13_Elliptical21.Size = New Size(94, 21)
        RbTH13_Elliptical21.TabIndex = 80
        RbTH13_Elliptical21.TabStop = True
        RbTH13_Elliptical21.Text = "2:1 Elliptical"
        RbTH13_Elliptical21.TextAlign = ContentAlignment.TopLeft
        RbTH13_Elliptical21.UseVisualStyleBackColor = True
        RbTH07_ASME6.AutoSize = True
        RbTH07_ASME6.Font = New Font("Segoe UI", 9.75F)
        RbTH07_ASME6.Location = New Point(184, 108)
        RbTH07_ASME6.Margin = New Padding(4, 0, 0, 0)
        RbTH07_ASME6.Name = "RbTH07_ASME6"
        RbTH07_ASME6.Size = New Size(123, 21)
        RbTH07_ASME6.TabIndex = 73
        RbTH07_ASME6.TabStop = True
        RbTH07_ASME6.Text = "ASME  F&&D (6%)"
        RbTH07_ASME6.TextAlign = ContentAlignment.TopLeft
        RbTH07_ASME6.UseVisualStyleBackColor = True
        PbTH07_ASME6.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbTH07_ASME6.BackgroundImage = CType(resources.GetObject("PbTH07_ASME6.BackgroundImage"), Image)
        PbTH07_ASME6.BackgroundImageLayout = ImageLayout.Zoom
        PbTH07_ASME6.Location = New Point(180, 66)
        PbTH07_ASME6.Margin = New Padding(0)
        PbTH07_ASME6.Name = "PbTH07_ASME6"
        PbTH07_ASME6.Size = New Size(105, 42)
        PbTH07_ASME6.TabIndex = 50
        PbTH07_ASME6.TabStop = False
        RbTH02_ASME.AutoSize = True
        RbTH02_ASME.Font = New Font("Segoe UI", 9.75F)
        RbTH02_ASME.Location = New Point(184, 42)
        RbTH02_ASME.Margin = New Padding(4, 0, 0, 0)
        RbTH02_ASME.Name = "RbTH02_ASME"
        RbTH02_ASME.Size = New Size(60, 21)
        RbTH02_ASME.TabIndex = 71
        RbTH02_ASME.TabStop = True
        RbTH02_ASME.Text = "ASME"
        RbTH02_ASME.TextAlign = ContentAlignment.TopLeft
        RbTH02_ASME.UseVisualStyleBackColor = True
        PbTH13_Elliptical21.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbTH13_Elliptical21.BackgroundImage = CType(resources.GetObject("PbTH13_Elliptical21.BackgroundImage"), Image)
        PbTH13_Elliptical21.BackgroundImageLayout = ImageLayout.Zoom
        PbTH13_Elliptical21.Location = New Point(0, 330)
        PbTH13_Elliptical21.Margin = New Padding(0)
        PbTH13_Elliptical21.Name = "PbTH13_Elliptical21"
        PbTH13_Elliptical21.Size = New Size(105, 42)
        PbTH13_Elliptical21.TabIndex = 44
        PbTH13_Elliptical21.TabStop = False
        PbTH02_ASME.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbTH02_ASME.BackgroundImage = CType(resources.GetObject("PbTH02_ASME.BackgroundImage"), Image)
        PbTH02_ASME.BackgroundImageLayout = ImageLayout.Zoom
        PbTH02_ASME.Location = New Point(180, 0)
        PbTH02_ASME.Margin = New Padding(0)
        PbTH02_ASME.Name = "PbTH02_ASME"
        PbTH02_ASME.Size = New Size(105, 42)
        PbTH02_ASME.TabIndex = 49
        PbTH02_ASME.TabStop = False
        PbTH00_Open.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbTH00_Open.BackgroundImage = CType(resources.GetObject("PbTH00_Open.BackgroundImage"), Image)
        PbTH00_Open.BackgroundImageLayout = ImageLayout.Stretch
        PbTH00_Open.Location = New Point(0, 0)
        PbTH00_Open.Margin = New Padding(0)
        PbTH00_Open.Name = "PbTH00_Open"
        PbTH00_Open.Size = New Size(105, 42)
        PbTH00_Open.TabIndex = 54
        PbTH00_Open.TabStop = False
        RbTH00_Open.AutoSize = True
        RbTH00_Open.Font = New Font("Segoe UI", 9.75F)
        RbTH00_Open.Location = New Point(4, 42)
        RbTH00_Open.Margin = New Padding(4, 0, 0, 0)
        RbTH00_Open.Name = "RbTH00_Open"
        RbTH00_Open.Size = New Size(102, 21)
        RbTH00_Open.TabIndex = 70
        RbTH00_Open.TabStop = True
        RbTH00_Open.Text = "None (Open)"
        RbTH00_Open.TextAlign = ContentAlignment.TopLeft
        RbTH00_Open.UseVisualStyleBackColor = True
        RbTH05_Elliptical.AutoSize = True
        RbTH05_Elliptical.Font = New Font("Segoe UI", 9.75F)
        RbTH05_Elliptical.Location = New Point(4, 306)
        RbTH05_Elliptical.Margin = New Padding(4, 0, 0, 0)
        RbTH05_Elliptical.Name = "RbTH05_Elliptical"
        RbTH05_Elliptical.Size = New Size(73, 21)
        RbTH05_Elliptical.TabIndex = 78
        RbTH05_Elliptical.TabStop = True
        RbTH05_Elliptical.Text = "Elliptical"
        RbTH05_Elliptical.TextAlign = ContentAlignment.TopLeft
        RbTH05_Elliptical.UseVisualStyleBackColor = True
        PbTH01_Flat.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbTH01_Flat.BackgroundImage = CType(resources.GetObject("PbTH01_Flat.BackgroundImage"), Image)
        PbTH01_Flat.BackgroundImageLayout = ImageLayout.Zoom
        PbTH01_Flat.Location = New Point(0, 66)
        PbTH01_Flat.Margin = New Padding(0)
        PbTH01_Flat.Name = "PbTH01_Flat"
        PbTH01_Flat.Size = New Size(105, 42)
        PbTH01_Flat.TabIndex = 40
        PbTH01_Flat.TabStop = False
        RbTH01_Flat.AutoSize = True
        RbTH01_Flat.Font = New Font("Segoe UI", 9.75F)
        RbTH01_Flat.Location = New Point(4, 108)
        RbTH01_Flat.Margin = New Padding(4, 0, 0, 0)
        RbTH01_Flat.Name = "RbTH01_Flat"
        RbTH01_Flat.Size = New Size(46, 21)
        RbTH01_Flat.TabIndex = 72
        RbTH01_Flat.TabStop = True
        RbTH01_Flat.Text = "Flat"
        RbTH01_Flat.TextAlign = ContentAlignment.TopLeft
        RbTH01_Flat.UseVisualStyleBackColor = True
        PbTH03_Conical.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbTH03_Conical.BackgroundImage = CType(resources.GetObject("PbTH03_Conical.BackgroundImage"), Image)
        PbTH03_Conical.BackgroundImageLayout = ImageLayout.Zoom
        PbTH03_Conical.Location = New Point(0, 132)
        PbTH03_Conical.Margin = New Padding(0)
        PbTH03_Conical.Name = "PbTH03_Conical"
        PbTH03_Conical.Size = New Size(105, 42)
        PbTH03_Conical.TabIndex = 42
        PbTH03_Conical.TabStop = False
        PbTH05_Elliptical.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbTH05_Elliptical.BackgroundImage = CType(resources.GetObject("PbTH05_Elliptical.BackgroundImage"), Image)
        PbTH05_Elliptical.BackgroundImageLayout = ImageLayout.Zoom
        PbTH05_Elliptical.Location = New Point(0, 264)
        PbTH05_Elliptical.Margin = New Padding(0)
        PbTH05_Elliptical.Name = "PbTH05_Elliptical"
        PbTH05_Elliptical.Size = New Size(105, 42)
        PbTH05_Elliptical.TabIndex = 41
        PbTH05_Elliptical.TabStop = False
        RbTH03_Conical.AutoSize = True
        RbTH03_Conical.Font = New Font("Segoe UI", 9.75F)
        RbTH03_Conical.Location = New Point(4, 174)
        RbTH03_Conical.Margin = New Padding(4, 0, 0, 0)
        RbTH03_Conical.Name = "RbTH03_Conical"
        RbTH03_Conical.Size = New Size(68, 21)
        RbTH03_Conical.TabIndex = 74
        RbTH03_Conical.TabStop = True
        RbTH03_Conical.Text = "Conical"
        RbTH03_Conical.TextAlign = ContentAlignment.TopLeft
        RbTH03_Conical.UseVisualStyleBackColor = True
        PbTH04_Dish.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbTH04_Dish.BackgroundImage = CType(resources.GetObject("PbTH04_Dish.BackgroundImage"), Image)
        PbTH04_Dish.BackgroundImageLayout = ImageLayout.Zoom
        PbTH04_Dish.Location = New Point(0, 198)
        PbTH04_Dish.Margin = New Padding(0)
        PbTH04_Dish.Name = "PbTH04_Dish"
        PbTH04_Dish.Size = New Size(105, 42)
        PbTH04_Dish.TabIndex = 43
        PbTH04_Dish.TabStop = False
        RbTH04_Dish.AutoSize = True
        RbTH04_Dish.Font = New Font("Segoe UI", 9.75F)
        RbTH04_Dish.Location = New Point(4, 240)
        RbTH04_Dish.Margin = New Padding(4, 0, 0, 0)
        RbTH04_Dish.Name = "RbTH04_Dish"
        RbTH04_Dish.Size = New Size(51, 21)
        RbTH04_Dish.TabIndex = 76
        RbTH04_Dish.TabStop = True
        RbTH04_Dish.Text = "Dish"
        RbTH04_Dish.TextAlign = ContentAlignment.TopLeft
        RbTH04_Dish.UseVisualStyleBackColor = True
        PbX_VesselClosePanels.BackgroundImage = CType(resources.GetObject("PbX_VesselClosePanels.BackgroundImage"), Image)
        PbX_VesselClosePanels.BackgroundImageLayout = ImageLayout.Zoom
        PbX_VesselClosePanels.BorderStyle = BorderStyle.FixedSingle
        PbX_VesselClosePanels.Location = New Point(493, 7)
        PbX_VesselClosePanels.Margin = New Padding(0)
        PbX_VesselClosePanels.Name = "PbX_VesselClosePanels"
        PbX_VesselClosePanels.Size = New Size(18, 18)
        PbX_VesselClosePanels.TabIndex = 64
        PbX_VesselClosePanels.TabStop = False
        PbX_VesselClosePanels.Visible = False
        GrbHeadsRectangular.Controls.Add(TlpHeadsRectangular)
        GrbHeadsRectangular.Location = New Point(1289, 494)
        GrbHeadsRectangular.Name = "GrbHeadsRectangular"
        GrbHeadsRectangular.Size = New Size(169, 202)
        GrbHeadsRectangular.TabIndex = 106
        GrbHeadsRectangular.TabStop = False
        GrbHeadsRectangular.Text = "Top Head Style"
        GrbHeadsRectangular.Visible = False
        TlpHeadsRectangular.ColumnCount = 1
        TlpHeadsRectangular.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50F))
        TlpHeadsRectangular.Controls.Add(PbRtop_00Open, 0, 0)
        TlpHeadsRectangular.Controls.Add(RbRtop_00Open, 0, 1)
        TlpHeadsRectangular.Controls.Add(PbRtop_01Flat, 0, 2)
        TlpHeadsRectangular.Controls.Add(RbRtop_01Flat, 0, 3)
        TlpHeadsRectangular.Location = New Point(22, 28)
        TlpHeadsRectangular.Name = "TlpHeadsRectangular"
        TlpHeadsRectangular.RowCount = 4
        TlpHeadsRectangular.RowStyles.Add(New RowStyle(SizeType.Absolute, 50F))
        TlpHeadsRectangular.RowStyles.Add(New RowStyle(SizeType.Absolute, 30F))
        TlpHeadsRectangular.RowStyles.Add(New RowStyle(SizeType.Absolute, 50F))
        TlpHeadsRectangular.RowStyles.Add(New RowStyle(SizeType.Absolute, 28F))
        TlpHeadsRectangular.Size = New Size(139, 166)
        TlpHeadsRectangular.TabIndex = 107
        PbRtop_00Open.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbRtop_00Open.BackgroundImage = CType(resources.GetObject("PbRtop_00Open.BackgroundImage"), Image)
        PbRtop_00Open.BackgroundImageLayout = ImageLayout.Stretch
        PbRtop_00Open.Location = New Point(0, 5)
        PbRtop_00Open.Margin = New Padding(0)
        PbRtop_00Open.Name = "PbRtop_00Open"
        PbRtop_00Open.Size = New Size(105, 45)
        PbRtop_00Open.TabIndex = 70
        PbRtop_00Open.TabStop = False
        RbRtop_00Open.AutoSize = True
        RbRtop_00Open.Font = New Font("Segoe UI", 9.75F)
        RbRtop_00Open.Location = New Point(4, 50)
        RbRtop_00Open.Margin = New Padding(4, 0, 0, 0)
        RbRtop_00Open.Name = "RbRtop_00Open"
        RbRtop_00Open.Size = New Size(102, 21)
        RbRtop_00Open.TabIndex = 108
        RbRtop_00Open.TabStop = True
        RbRtop_00Open.Text = "None (Open)"
        RbRtop_00Open.TextAlign = ContentAlignment.TopLeft
        RbRtop_00Open.UseVisualStyleBackColor = True
        PbRtop_01Flat.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbRtop_01Flat.BackgroundImage = CType(resources.GetObject("PbRtop_01Flat.BackgroundImage"), Image)
        PbRtop_01Flat.BackgroundImageLayout = ImageLayout.Zoom
        PbRtop_01Flat.Location = New Point(0, 85)
        PbRtop_01Flat.Margin = New Padding(0)
        PbRtop_01Flat.Name = "PbRtop_01Flat"
        PbRtop_01Flat.Size = New Size(105, 45)
        PbRtop_01Flat.TabIndex = 69
        PbRtop_01Flat.TabStop = False
        RbRtop_01Flat.AutoSize = True
        RbRtop_01Flat.Font = New Font("Segoe UI", 9.75F)
        RbRtop_01Flat.Location = New Point(4, 130)
        RbRtop_01Flat.Margin = New Padding(4, 0, 0, 0)
        RbRtop_01Flat.Name = "RbRtop_01Flat"
        RbRtop_01Flat.Size = New Size(46, 21)
        RbRtop_01Flat.TabIndex = 109
        RbRtop_01Flat.TabStop = True
        RbRtop_01Flat.Text = "Flat"
        RbRtop_01Flat.TextAlign = ContentAlignment.TopLeft
        RbRtop_01Flat.UseVisualStyleBackColor = True
        TlpVesselDesign.AutoSizeMode = AutoSizeMode.GrowAndShrink
        TlpVesselDesign.ColumnCount = 2
        TlpVesselDesign.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 49F))
        TlpVesselDesign.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 51F))
        TlpVesselDesign.Controls.Add(Label100VesselDesign, 0, 0)
        TlpVesselDesign.Controls.Add(Label12VesselStyle, 0, 1)
        TlpVesselDesign.Controls.Add(CB009vesselstyle, 1, 1)
        TlpVesselDesign.Controls.Add(LB022vesseldiameter, 0, 2)
        TlpVesselDesign.Controls.Add(TB011vesseldiameter, 1, 2)
        TlpVesselDesign.Controls.Add(LB023vesselwidth, 0, 3)
        TlpVesselDesign.Controls.Add(TB012vesselwidth, 1, 3)
        TlpVesselDesign.Controls.Add(LB028headvolume1, 0, 13)
        TlpVesselDesign.Controls.Add(LB029headvolume2, 1, 13)
        TlpVesselDesign.Controls.Add(TB014topheaddepth, 1, 12)
        TlpVesselDesign.Controls.Add(Label22topHeadStyle, 0, 11)
        TlpVesselDesign.Controls.Add(CB002headstyle, 1, 11)
        TlpVesselDesign.Controls.Add(LB025bottomvolume1, 0, 10)
        TlpVesselDesign.Controls.Add(LB026bottomvolume2, 1, 10)
        TlpVesselDesign.Controls.Add(TB013bottomdepth, 1, 9)
        TlpVesselDesign.Controls.Add(Label18BottomStyle, 0, 8)
        TlpVesselDesign.Controls.Add(CB001bottomstyle, 1, 8)
        TlpVesselDesign.Controls.Add(TB010straightside3, 1, 7)
        TlpVesselDesign.Controls.Add(LblStraightSide3, 0, 7)
        TlpVesselDesign.Controls.Add(TB010straightside2, 1, 6)
        TlpVesselDesign.Controls.Add(LblStraightSide2, 0, 6)
        TlpVesselDesign.Controls.Add(TB010straightside, 1, 5)
        TlpVesselDesign.Controls.Add(TB011vesseldiameter2, 1, 4)
        TlpVesselDesign.Controls.Add(LB021straightside, 0, 5)
        TlpVesselDesign.Controls.Add(LblVesselDiameter2, 0, 4)
        TlpVesselDesign.Controls.Add(LbVesselNote, 0, 21)
        TlpVesselDesign.Controls.Add(TbVesselNote, 1, 21)
        TlpVesselDesign.Controls.Add(LblWettedPartsVesselTab, 0, 20)
        TlpVesselDesign.Controls.Add(CbWettedPartsVesselTab, 1, 20)
        TlpVesselDesign.Controls.Add(Label380bottomThickness, 0, 19)
        TlpVesselDesign.Controls.Add(TB017bottomthickness, 1, 19)
        TlpVesselDesign.Controls.Add(Label379wallthickness, 0, 18)
        TlpVesselDesign.Controls.Add(TB016wallthickness, 1, 18)
        TlpVesselDesign.Controls.Add(Label43vesselMaterial, 0, 17)
        TlpVesselDesign.Controls.Add(CB010vesselmaterial, 1, 17)
        TlpVesselDesign.Controls.Add(Label38, 0, 16)
        TlpVesselDesign.Controls.Add(CbSealingVesselTab, 1, 16)
        TlpVesselDesign.Controls.Add(LblTotalVolume, 0, 15)
        TlpVesselDesign.Controls.Add(LblTotalVolumeValue, 1, 15)
        TlpVesselDesign.Controls.Add(LblTotalVesselHeight, 0, 14)
        TlpVesselDesign.Controls.Add(LblTotalVesselHeightValue, 1, 14)
        TlpVesselDesign.Controls.Add(LB024bottomdepth, 0, 9)
        TlpVesselDesign.Controls.Add(LB027topheaddepth, 0, 12)
        TlpVesselDesign.Location = New Point(11, 10)
        TlpVesselDesign.Name = "TlpVesselDesign"
        TlpVesselDesign.RowCount = 22
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 29F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpVesselDesign.RowStyles.Add(New RowStyle(SizeType.Absolute, 20F))
        TlpVesselDesign.Size = New Size(476, 701)
        TlpVesselDesign.TabIndex = 0
        Label100VesselDesign.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label100VesselDesign.AutoSize = True
        Label100VesselDesign.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label100VesselDesign.Location = New Point(126, 3)
        Label100VesselDesign.Margin = New Padding(3, 3, 3, 0)
        Label100VesselDesign.Name = "Label100VesselDesign"
        Label100VesselDesign.Size = New Size(104, 20)
        Label100VesselDesign.TabIndex = 1
        Label100VesselDesign.Text = "Vessel Design"
        Label100VesselDesign.TextAlign = ContentAlignment.TopRight
        Label12VesselStyle.Anchor = AnchorStyles.Right
        Label12VesselStyle.AutoSize = True
        Label12VesselStyle.Location = New Point(145, 35)
        Label12VesselStyle.Margin = New Padding(3, 1, 3, 0)
        Label12VesselStyle.Name = "Label12VesselStyle"
        Label12VesselStyle.Size = New Size(85, 20)
        Label12VesselStyle.TabIndex = 2
        Label12VesselStyle.Text = "Vessel Style"
        Label12VesselStyle.TextAlign = ContentAlignment.TopRight
        CB009vesselstyle.DropDownStyle = ComboBoxStyle.DropDownList
        CB009vesselstyle.FormattingEnabled = True
        CB009vesselstyle.Items.AddRange(New Object() {"Cylindrical", "Cylindrical - Horizontal", "Rectangular"})
        CB009vesselstyle.Location = New Point(236, 30)
        CB009vesselstyle.Margin = New Padding(3, 1, 3, 0)
        CB009vesselstyle.MaxDropDownItems = 20
        CB009vesselstyle.Name = "CB009vesselstyle"
        CB009vesselstyle.Size = New Size(226, 28)
        CB009vesselstyle.TabIndex = 3
        LB022vesseldiameter.Anchor = AnchorStyles.Right
        LB022vesseldiameter.AutoSize = True
        LB022vesseldiameter.Location = New Point(132, 67)
        LB022vesseldiameter.Margin = New Padding(3, 1, 3, 0)
        LB022vesseldiameter.Name = "LB022vesseldiameter"
        LB022vesseldiameter.Size = New Size(98, 20)
        LB022vesseldiameter.TabIndex = 4
        LB022vesseldiameter.Text = "Diameter (m)"
        LB022vesseldiameter.TextAlign = ContentAlignment.TopRight
        TB011vesseldiameter.Location = New Point(236, 62)
        TB011vesseldiameter.Margin = New Padding(3, 1, 3, 0)
        TB011vesseldiameter.Name = "TB011vesseldiameter"
        TB011vesseldiameter.Size = New Size(226, 27)
        TB011vesseldiameter.TabIndex = 5
        LB023vesselwidth.Anchor = AnchorStyles.Right
        LB023vesselwidth.AutoSize = True
        LB023vesselwidth.Location = New Point(154, 99)
        LB023vesselwidth.Margin = New Padding(3, 1, 3, 0)
        LB023vesselwidth.Name = "LB023vesselwidth"
        LB023vesselwidth.Size = New Size(76, 20)
        LB023vesselwidth.TabIndex = 6
        LB023vesselwidth.Text = "Width (m)"
        LB023vesselwidth.TextAlign = ContentAlignment.TopRight
        TB012vesselwidth.Location = New Point(236, 94)
        TB012vesselwidth.Margin = New Padding(3, 1, 3, 0)
        TB012vesselwidth.Name = "TB012vesselwidth"
        TB012vesselwidth.Size = New Size(226, 27)
        TB012vesselwidth.TabIndex = 7
        LB028headvolume1.Anchor = AnchorStyles.Right
        LB028headvolume1.AutoSize = True
        LB028headvolume1.Location = New Point(69, 417)
        LB028headvolume1.Margin = New Padding(3, 1, 3, 0)
        LB028headvolume1.Name = "LB028headvolume1"
        LB028headvolume1.Size = New Size(161, 20)
        LB028headvolume1.TabIndex = 26
        LB028headvolume1.Text = "Top Head Volume (m³)"
        LB028headvolume1.TextAlign = ContentAlignment.TopRight
        LB029headvolume2.BorderStyle = BorderStyle.FixedSingle
        LB029headvolume2.Location = New Point(236, 413)
    End Sub
End Class
