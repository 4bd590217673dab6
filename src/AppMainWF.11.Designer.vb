Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    <DebuggerStepThrough()>
    Private Sub InitializeComponentPart13()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(AppMainWF))
        PbBM07_ASME6.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbBM07_ASME6.BackgroundImage = CType(resources.GetObject("PbBM07_ASME6.BackgroundImage"), Image)
        PbBM07_ASME6.BackgroundImageLayout = ImageLayout.Zoom
        PbBM07_ASME6.Location = New Point(184, 66)
        PbBM07_ASME6.Margin = New Padding(0)
        PbBM07_ASME6.Name = "PbBM07_ASME6"
        PbBM07_ASME6.Size = New Size(105, 42)
        PbBM07_ASME6.TabIndex = 50
        PbBM07_ASME6.TabStop = False
        PbBM08_ASME10.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbBM08_ASME10.BackgroundImage = CType(resources.GetObject("PbBM08_ASME10.BackgroundImage"), Image)
        PbBM08_ASME10.BackgroundImageLayout = ImageLayout.Zoom
        PbBM08_ASME10.Location = New Point(184, 132)
        PbBM08_ASME10.Margin = New Padding(0)
        PbBM08_ASME10.Name = "PbBM08_ASME10"
        PbBM08_ASME10.Size = New Size(105, 42)
        PbBM08_ASME10.TabIndex = 51
        PbBM08_ASME10.TabStop = False
        RbBM07_ASME6.AutoSize = True
        RbBM07_ASME6.Font = New Font("Segoe UI", 9.75F)
        RbBM07_ASME6.Location = New Point(188, 108)
        RbBM07_ASME6.Margin = New Padding(4, 0, 0, 0)
        RbBM07_ASME6.Name = "RbBM07_ASME6"
        RbBM07_ASME6.Size = New Size(119, 21)
        RbBM07_ASME6.TabIndex = 52
        RbBM07_ASME6.TabStop = True
        RbBM07_ASME6.Text = "ASME F&&D (6%)"
        RbBM07_ASME6.TextAlign = ContentAlignment.TopLeft
        RbBM07_ASME6.UseVisualStyleBackColor = True
        PbBM04_Dish.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbBM04_Dish.BackgroundImage = CType(resources.GetObject("PbBM04_Dish.BackgroundImage"), Image)
        PbBM04_Dish.BackgroundImageLayout = ImageLayout.Zoom
        PbBM04_Dish.Location = New Point(0, 132)
        PbBM04_Dish.Margin = New Padding(0)
        PbBM04_Dish.Name = "PbBM04_Dish"
        PbBM04_Dish.Size = New Size(105, 42)
        PbBM04_Dish.TabIndex = 43
        PbBM04_Dish.TabStop = False
        PbBM05_Elliptical.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbBM05_Elliptical.BackgroundImage = CType(resources.GetObject("PbBM05_Elliptical.BackgroundImage"), Image)
        PbBM05_Elliptical.BackgroundImageLayout = ImageLayout.Zoom
        PbBM05_Elliptical.Location = New Point(0, 198)
        PbBM05_Elliptical.Margin = New Padding(0)
        PbBM05_Elliptical.Name = "PbBM05_Elliptical"
        PbBM05_Elliptical.Size = New Size(105, 42)
        PbBM05_Elliptical.TabIndex = 41
        PbBM05_Elliptical.TabStop = False
        RbBM18_AngleFB.AutoSize = True
        RbBM18_AngleFB.Font = New Font("Segoe UI", 9.75F)
        RbBM18_AngleFB.Location = New Point(188, 636)
        RbBM18_AngleFB.Margin = New Padding(4, 0, 0, 0)
        RbBM18_AngleFB.Name = "RbBM18_AngleFB"
        RbBM18_AngleFB.Size = New Size(147, 21)
        RbBM18_AngleFB.TabIndex = 68
        RbBM18_AngleFB.TabStop = True
        RbBM18_AngleFB.Text = "Angled Front to Back"
        RbBM18_AngleFB.TextAlign = ContentAlignment.TopLeft
        RbBM18_AngleFB.UseVisualStyleBackColor = True
        PbBM18_AngleFB.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbBM18_AngleFB.BackgroundImage = CType(resources.GetObject("PbBM18_AngleFB.BackgroundImage"), Image)
        PbBM18_AngleFB.BackgroundImageLayout = ImageLayout.Stretch
        PbBM18_AngleFB.Location = New Point(184, 596)
        PbBM18_AngleFB.Margin = New Padding(0)
        PbBM18_AngleFB.Name = "PbBM18_AngleFB"
        PbBM18_AngleFB.Size = New Size(105, 40)
        PbBM18_AngleFB.TabIndex = 57
        PbBM18_AngleFB.TabStop = False
        RbBM17_AngleBF.AutoSize = True
        RbBM17_AngleBF.Font = New Font("Segoe UI", 9.75F)
        RbBM17_AngleBF.Location = New Point(4, 636)
        RbBM17_AngleBF.Margin = New Padding(4, 0, 0, 0)
        RbBM17_AngleBF.Name = "RbBM17_AngleBF"
        RbBM17_AngleBF.Size = New Size(147, 21)
        RbBM17_AngleBF.TabIndex = 67
        RbBM17_AngleBF.TabStop = True
        RbBM17_AngleBF.Text = "Angled Back to Front"
        RbBM17_AngleBF.TextAlign = ContentAlignment.TopLeft
        RbBM17_AngleBF.UseVisualStyleBackColor = True
        PbBM17_AngleBF.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbBM17_AngleBF.BackgroundImage = CType(resources.GetObject("PbBM17_AngleBF.BackgroundImage"), Image)
        PbBM17_AngleBF.BackgroundImageLayout = ImageLayout.Stretch
        PbBM17_AngleBF.Location = New Point(0, 596)
        PbBM17_AngleBF.Margin = New Padding(0)
        PbBM17_AngleBF.Name = "PbBM17_AngleBF"
        PbBM17_AngleBF.Size = New Size(105, 40)
        PbBM17_AngleBF.TabIndex = 56
        PbBM17_AngleBF.TabStop = False
        RbBM15_AngleLR.AutoSize = True
        RbBM15_AngleLR.Font = New Font("Segoe UI", 9.75F)
        RbBM15_AngleLR.Location = New Point(4, 570)
        RbBM15_AngleLR.Margin = New Padding(4, 0, 0, 0)
        RbBM15_AngleLR.Name = "RbBM15_AngleLR"
        RbBM15_AngleLR.Size = New Size(142, 21)
        RbBM15_AngleLR.TabIndex = 65
        RbBM15_AngleLR.TabStop = True
        RbBM15_AngleLR.Text = "Angled Left to Right"
        RbBM15_AngleLR.TextAlign = ContentAlignment.TopLeft
        RbBM15_AngleLR.UseVisualStyleBackColor = True
        RbBM16_AngleRL.AutoSize = True
        RbBM16_AngleRL.Font = New Font("Segoe UI", 9.75F)
        RbBM16_AngleRL.Location = New Point(188, 570)
        RbBM16_AngleRL.Margin = New Padding(4, 0, 0, 0)
        RbBM16_AngleRL.Name = "RbBM16_AngleRL"
        RbBM16_AngleRL.Size = New Size(142, 21)
        RbBM16_AngleRL.TabIndex = 66
        RbBM16_AngleRL.TabStop = True
        RbBM16_AngleRL.Text = "Angled Right to Left"
        RbBM16_AngleRL.TextAlign = ContentAlignment.TopLeft
        RbBM16_AngleRL.UseVisualStyleBackColor = True
        PbBM15_AngleLR.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbBM15_AngleLR.BackgroundImage = CType(resources.GetObject("PbBM15_AngleLR.BackgroundImage"), Image)
        PbBM15_AngleLR.BackgroundImageLayout = ImageLayout.Stretch
        PbBM15_AngleLR.Location = New Point(0, 530)
        PbBM15_AngleLR.Margin = New Padding(0)
        PbBM15_AngleLR.Name = "PbBM15_AngleLR"
        PbBM15_AngleLR.Size = New Size(105, 40)
        PbBM15_AngleLR.TabIndex = 54
        PbBM15_AngleLR.TabStop = False
        PbBM16_AngleRL.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbBM16_AngleRL.BackgroundImage = CType(resources.GetObject("PbBM16_AngleRL.BackgroundImage"), Image)
        PbBM16_AngleRL.BackgroundImageLayout = ImageLayout.Stretch
        PbBM16_AngleRL.Location = New Point(184, 530)
        PbBM16_AngleRL.Margin = New Padding(0)
        PbBM16_AngleRL.Name = "PbBM16_AngleRL"
        PbBM16_AngleRL.Size = New Size(105, 40)
        PbBM16_AngleRL.TabIndex = 55
        PbBM16_AngleRL.TabStop = False
        GrbTankHeadsRight.Controls.Add(TlpTankHeadsRight)
        GrbTankHeadsRight.Location = New Point(1249, 10)
        GrbTankHeadsRight.Name = "GrbTankHeadsRight"
        GrbTankHeadsRight.Size = New Size(307, 308)
        GrbTankHeadsRight.TabIndex = 92
        GrbTankHeadsRight.TabStop = False
        GrbTankHeadsRight.Text = "Right Head Style"
        GrbTankHeadsRight.Visible = False
        TlpTankHeadsRight.ColumnCount = 3
        TlpTankHeadsRight.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 90F))
        TlpTankHeadsRight.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 90F))
        TlpTankHeadsRight.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100F))
        TlpTankHeadsRight.Controls.Add(RbRight_01Flat, 0, 1)
        TlpTankHeadsRight.Controls.Add(PbRight_01Flat, 0, 0)
        TlpTankHeadsRight.Controls.Add(PbRight_04Dish, 1, 0)
        TlpTankHeadsRight.Controls.Add(PbRight_02ASME, 0, 2)
        TlpTankHeadsRight.Controls.Add(PbRight_05Elliptical, 1, 2)
        TlpTankHeadsRight.Controls.Add(RbRight_04Dish, 1, 1)
        TlpTankHeadsRight.Controls.Add(RbRight_02ASME, 0, 3)
        TlpTankHeadsRight.Controls.Add(PbRight_06Hemi, 2, 0)
        TlpTankHeadsRight.Controls.Add(RbRight_06Hemi, 2, 1)
        TlpTankHeadsRight.Controls.Add(RbRight_05Elliptical, 1, 3)
        TlpTankHeadsRight.Location = New Point(6, 25)
        TlpTankHeadsRight.Name = "TlpTankHeadsRight"
        TlpTankHeadsRight.RowCount = 4
        TlpTankHeadsRight.RowStyles.Add(New RowStyle(SizeType.Absolute, 110F))
        TlpTankHeadsRight.RowStyles.Add(New RowStyle(SizeType.Absolute, 30F))
        TlpTankHeadsRight.RowStyles.Add(New RowStyle(SizeType.Absolute, 110F))
        TlpTankHeadsRight.RowStyles.Add(New RowStyle(SizeType.Absolute, 30F))
        TlpTankHeadsRight.Size = New Size(295, 278)
        TlpTankHeadsRight.TabIndex = 93
        RbRight_01Flat.AutoSize = True
        RbRight_01Flat.Font = New Font("Segoe UI", 9.75F)
        RbRight_01Flat.Location = New Point(4, 110)
        RbRight_01Flat.Margin = New Padding(4, 0, 0, 0)
        RbRight_01Flat.Name = "RbRight_01Flat"
        RbRight_01Flat.Size = New Size(46, 21)
        RbRight_01Flat.TabIndex = 94
        RbRight_01Flat.TabStop = True
        RbRight_01Flat.Text = "Flat"
        RbRight_01Flat.TextAlign = ContentAlignment.TopLeft
        RbRight_01Flat.UseVisualStyleBackColor = True
        PbRight_01Flat.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbRight_01Flat.BackgroundImage = CType(resources.GetObject("PbRight_01Flat.BackgroundImage"), Image)
        PbRight_01Flat.BackgroundImageLayout = ImageLayout.Zoom
        PbRight_01Flat.Location = New Point(10, 4)
        PbRight_01Flat.Margin = New Padding(10, 0, 0, 0)
        PbRight_01Flat.Name = "PbRight_01Flat"
        PbRight_01Flat.Size = New Size(60, 106)
        PbRight_01Flat.TabIndex = 69
        PbRight_01Flat.TabStop = False
        PbRight_04Dish.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbRight_04Dish.BackgroundImage = CType(resources.GetObject("PbRight_04Dish.BackgroundImage"), Image)
        PbRight_04Dish.BackgroundImageLayout = ImageLayout.Zoom
        PbRight_04Dish.Location = New Point(100, 4)
        PbRight_04Dish.Margin = New Padding(10, 0, 0, 0)
        PbRight_04Dish.Name = "PbRight_04Dish"
        PbRight_04Dish.Size = New Size(60, 106)
        PbRight_04Dish.TabIndex = 83
        PbRight_04Dish.TabStop = False
        PbRight_02ASME.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbRight_02ASME.BackgroundImage = CType(resources.GetObject("PbRight_02ASME.BackgroundImage"), Image)
        PbRight_02ASME.BackgroundImageLayout = ImageLayout.Zoom
        PbRight_02ASME.Location = New Point(10, 144)
        PbRight_02ASME.Margin = New Padding(10, 0, 0, 0)
        PbRight_02ASME.Name = "PbRight_02ASME"
        PbRight_02ASME.Size = New Size(60, 106)
        PbRight_02ASME.TabIndex = 73
        PbRight_02ASME.TabStop = False
        PbRight_05Elliptical.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbRight_05Elliptical.BackgroundImage = CType(resources.GetObject("PbRight_05Elliptical.BackgroundImage"), Image)
        PbRight_05Elliptical.BackgroundImageLayout = ImageLayout.Zoom
        PbRight_05Elliptical.Location = New Point(100, 144)
        PbRight_05Elliptical.Margin = New Padding(10, 0, 0, 0)
        PbRight_05Elliptical.Name = "PbRight_05Elliptical"
        PbRight_05Elliptical.Size = New Size(60, 106)
        PbRight_05Elliptical.TabIndex = 70
        PbRight_05Elliptical.TabStop = False
        RbRight_04Dish.AutoSize = True
        RbRight_04Dish.Font = New Font("Segoe UI", 9.75F)
        RbRight_04Dish.Location = New Point(94, 110)
        RbRight_04Dish.Margin = New Padding(4, 0, 0, 0)
        RbRight_04Dish.Name = "RbRight_04Dish"
        RbRight_04Dish.Size = New Size(51, 21)
        RbRight_04Dish.TabIndex = 95
        RbRight_04Dish.TabStop = True
        RbRight_04Dish.Text = "Dish"
        RbRight_04Dish.TextAlign = ContentAlignment.TopLeft
        RbRight_04Dish.UseVisualStyleBackColor = True
        RbRight_02ASME.AutoSize = True
        RbRight_02ASME.Font = New Font("Segoe UI", 9.75F)
        RbRight_02ASME.Location = New Point(4, 250)
        RbRight_02ASME.Margin = New Padding(4, 0, 0, 0)
        RbRight_02ASME.Name = "RbRight_02ASME"
        RbRight_02ASME.Size = New Size(60, 21)
        RbRight_02ASME.TabIndex = 97
        RbRight_02ASME.TabStop = True
        RbRight_02ASME.Text = "ASME"
        RbRight_02ASME.TextAlign = ContentAlignment.TopLeft
        RbRight_02ASME.UseVisualStyleBackColor = True
        PbRight_06Hemi.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbRight_06Hemi.BackgroundImage = CType(resources.GetObject("PbRight_06Hemi.BackgroundImage"), Image)
        PbRight_06Hemi.BackgroundImageLayout = ImageLayout.Zoom
        PbRight_06Hemi.Location = New Point(190, 4)
        PbRight_06Hemi.Margin = New Padding(10, 0, 0, 0)
        PbRight_06Hemi.Name = "PbRight_06Hemi"
        PbRight_06Hemi.Size = New Size(60, 106)
        PbRight_06Hemi.TabIndex = 84
        PbRight_06Hemi.TabStop = False
        RbRight_06Hemi.AutoSize = True
        RbRight_06Hemi.Font = New Font("Segoe UI", 9.75F)
        RbRight_06Hemi.Location = New Point(184, 110)
        RbRight_06Hemi.Margin = New Padding(4, 0, 0, 0)
        RbRight_06Hemi.Name = "RbRight_06Hemi"
        RbRight_06Hemi.Size = New Size(108, 21)
        RbRight_06Hemi.TabIndex = 96
        RbRight_06Hemi.TabStop = True
        RbRight_06Hemi.Text = "Hemispherical"
        RbRight_06Hemi.TextAlign = ContentAlignment.TopLeft
        RbRight_06Hemi.UseVisualStyleBackColor = True
        RbRight_05Elliptical.AutoSize = True
        RbRight_05Elliptical.Font = New Font("Segoe UI", 9.75F)
        RbRight_05Elliptical.Location = New Point(94, 250)
        RbRight_05Elliptical.Margin = New Padding(4, 0, 0, 0)
        RbRight_05Elliptical.Name = "RbRight_05Elliptical"
        RbRight_05Elliptical.Size = New Size(73, 21)
        RbRight_05Elliptical.TabIndex = 98
        RbRight_05Elliptical.TabStop = True
        RbRight_05Elliptical.Text = "Elliptical"
        RbRight_05Elliptical.TextAlign = ContentAlignment.TopLeft
        RbRight_05Elliptical.UseVisualStyleBackColor = True
        GrbBottomsRectangular.Controls.Add(TlpBottomsRectangular)
        GrbBottomsRectangular.Location = New Point(903, 13)
        GrbBottomsRectangular.Name = "GrbBottomsRectangular"
        GrbBottomsRectangular.Size = New Size(326, 350)
        GrbBottomsRectangular.TabIndex = 99
        GrbBottomsRectangular.TabStop = False
        GrbBottomsRectangular.Text = "Bottom Style"
        GrbBottomsRectangular.Visible = False
        TlpBottomsRectangular.ColumnCount = 2
        TlpBottomsRectangular.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50F))
        TlpBottomsRectangular.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50F))
        TlpBottomsRectangular.Controls.Add(RbRbotSemiCylinder, 1, 1)
        TlpBottomsRectangular.Controls.Add(PbRbotSemiCylinder, 1, 0)
        TlpBottomsRectangular.Controls.Add(RbRbot_01Flat, 0, 1)
        TlpBottomsRectangular.Controls.Add(PbRbot_01Flat, 0, 0)
        TlpBottomsRectangular.Controls.Add(RbRbot_17AngledBF, 0, 7)
        TlpBottomsRectangular.Controls.Add(RbRbot_18AngledFB, 1, 7)
        TlpBottomsRectangular.Controls.Add(PbRbot_17AngledBF, 0, 6)
        TlpBottomsRectangular.Controls.Add(PbRbot_18AngledFB, 1, 6)
        TlpBottomsRectangular.Controls.Add(RbRbot_15AngledLR, 0, 5)
        TlpBottomsRectangular.Controls.Add(RbRbot_16AngledRL, 1, 5)
        TlpBottomsRectangular.Controls.Add(PbRbot_15AngledLR, 0, 4)
        TlpBottomsRectangular.Controls.Add(PbRbot_16AngledRL, 1, 4)
        TlpBottomsRectangular.Controls.Add(PbRectRoundCorners, 0, 2)
        TlpBottomsRectangular.Controls.Add(PbRectCornerFillets, 1, 2)
        TlpBottomsRectangular.Controls.Add(RbRectRoundCorners, 0, 3)
        TlpBottomsRectangular.Controls.Add(RbRectCornerFillets, 1, 3)
        TlpBottomsRectangular.Location = New Point(6, 27)
        TlpBottomsRectangular.Name = "TlpBottomsRectangular"
        TlpBottomsRectangular.RowCount = 8
        TlpBottomsRectangular.RowStyles.Add(New RowStyle(SizeType.Absolute, 50F))
        TlpBottomsRectangular.RowStyles.Add(New RowStyle(SizeType.Absolute, 30F))
        TlpBottomsRectangular.RowStyles.Add(New RowStyle(SizeType.Absolute, 50F))
        TlpBottomsRectangular.RowStyles.Add(New RowStyle(SizeType.Absolute, 30F))
        TlpBottomsRectangular.RowStyles.Add(New RowStyle(SizeType.Absolute, 50F))
        TlpBottomsRectangular.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        TlpBottomsRectangular.RowStyles.Add(New RowStyle(SizeType.Absolute, 50F))
        TlpBottomsRectangular.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        TlpBottomsRectangular.Size = New Size(311, 311)
        TlpBottomsRectangular.TabIndex = 100
        RbRbotSemiCylinder.AutoSize = True
        RbRbotSemiCylinder.Font = New Font("Segoe UI", 9.75F)
        RbRbotSemiCylinder.Location = New Point(159, 50)
        RbRbotSemiCylinder.Margin = New Padding(4, 0, 0, 0)
        RbRbotSemiCylinder.Name = "RbRbotSemiCylinder"
        RbRbotSemiCylinder.Size = New Size(100, 21)
        RbRbotSemiCylinder.TabIndex = 102
        RbRbotSemiCylinder.TabStop = True
        RbRbotSemiCylinder.Text = "Half Cylinder"
        RbRbotSemiCylinder.TextAlign = ContentAlignment.TopLeft
        RbRbotSemiCylinder.UseVisualStyleBackColor = True
        PbRbotSemiCylinder.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbRbotSemiCylinder.BackgroundImage = CType(resources.GetObject("PbRbotSemiCylinder.BackgroundImage"), Image)
        PbRbotSemiCylinder.BackgroundImageLayout = ImageLayout.Stretch
        PbRbotSemiCylinder.Location = New Point(155, 10)
        PbRbotSemiCylinder.Margin = New Padding(0)
        PbRbotSemiCylinder.Name = "PbRbotSemiCylinder"
        PbRbotSemiCylinder.Size = New Size(105, 40)
        PbRbotSemiCylinder.TabIndex = 108
        PbRbotSemiCylinder.TabStop = False
        RbRbot_01Flat.AutoSize = True
        RbRbot_01Flat.Font = New Font("Segoe UI", 9.75F)
        RbRbot_01Flat.Location = New Point(4, 50)
        RbRbot_01Flat.Margin = New Padding(4, 0, 0, 0)
        RbRbot_01Flat.Name = "RbRbot_01Flat"
        RbRbot_01Flat.Size = New Size(46, 21)
        RbRbot_01Flat.TabIndex = 101
        RbRbot_01Flat.TabStop = True
        RbRbot_01Flat.Text = "Flat"
        RbRbot_01Flat.TextAlign = ContentAlignment.TopLeft
        RbRbot_01Flat.UseVisualStyleBackColor = True
        PbRbot_01Flat.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbRbot_01Flat.BackgroundImage = CType(resources.GetObject("PbRbot_01Flat.BackgroundImage"), Image)
        PbRbot_01Flat.BackgroundImageLayout = ImageLayout.Zoom
        PbRbot_01Flat.Location = New Point(0, 5)
        PbRbot_01Flat.Margin = New Padding(0)
        PbRbot_01Flat.Name = "PbRbot_01Flat"
        PbRbot_01Flat.Size = New Size(105, 45)
        PbRbot_01Flat.TabIndex = 83
        PbRbot_01Flat.TabStop = False
        RbRbot_17AngledBF.AutoSize = True
        RbRbot_17AngledBF.Font = New Font("Segoe UI", 9.75F)
        RbRbot_17AngledBF.Location = New Point(4, 286)
        RbRbot_17AngledBF.Margin = New Padding(4, 0, 0, 0)
        RbRbot_17AngledBF.Name = "RbRbot_17AngledBF"
        RbRbot_17AngledBF.Size = New Size(147, 21)
        RbRbot_17AngledBF.TabIndex = 107
        RbRbot_17AngledBF.TabStop = True
        RbRbot_17AngledBF.Text = "Angled Back to Front"
        RbRbot_17AngledBF.TextAlign = ContentAlignment.TopLeft
        RbRbot_17AngledBF.UseVisualStyleBackColor = True
        RbRbot_18AngledFB.AutoSize = True
        RbRbot_18AngledFB.Font = New Font("Segoe UI", 9.75F)
        RbRbot_18AngledFB.Location = New Point(159, 286)
        RbRbot_18AngledFB.Margin = New Padding(4, 0, 0, 0)
        RbRbot_18AngledFB.Name = "RbRbot_18AngledFB"
        RbRbot_18AngledFB.Size = New Size(147, 21)
        RbRbot_18AngledFB.TabIndex = 108
        RbRbot_18AngledFB.TabStop = True
        RbRbot_18AngledFB.Text = "Angled Front to Back"
        RbRbot_18AngledFB.TextAlign = ContentAlignment.TopLeft
        RbRbot_18AngledFB.UseVisualStyleBackColor = True
        PbRbot_17AngledBF.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbRbot_17AngledBF.BackgroundImage = CType(resources.GetObject("PbRbot_17AngledBF.BackgroundImage"), Image)
        PbRbot_17AngledBF.BackgroundImageLayout = ImageLayout.Stretch
        PbRbot_17AngledBF.Location = New Point(0, 246)
        PbRbot_17AngledBF.Margin = New Padding(0)
        PbRbot_17AngledBF.Name = "PbRbot_17AngledBF"
        PbRbot_17AngledBF.Size = New Size(105, 40)
        PbRbot_17AngledBF.TabIndex = 77
        PbRbot_17AngledBF.TabStop = False
        PbRbot_18AngledFB.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbRbot_18AngledFB.BackgroundImage = CType(resources.GetObject("PbRbot_18AngledFB.BackgroundImage"), Image)
        PbRbot_18AngledFB.BackgroundImageLayout = ImageLayout.Stretch
        PbRbot_18AngledFB.Location = New Point(155, 246)
        PbRbot_18AngledFB.Margin = New Padding(0)
        PbRbot_18AngledFB.Name = "PbRbot_18AngledFB"
        PbRbot_18AngledFB.Size = New Size(105, 40)
        PbRbot_18AngledFB.TabIndex = 78
        PbRbot_18AngledFB.TabStop = False
        RbRbot_15AngledLR.AutoSize = True
        RbRbot_15AngledLR.Font = New Font("Segoe UI", 9.75F)
        RbRbot_15AngledLR.Location = New Point(4, 210)
        RbRbot_15AngledLR.Margin = New Padding(4, 0, 0, 0)
        RbRbot_15AngledLR.Name = "RbRbot_15AngledLR"
        RbRbot_15AngledLR.Size = New Size(142, 21)
        RbRbot_15AngledLR.TabIndex = 105
        RbRbot_15AngledLR.TabStop = True
        RbRbot_15AngledLR.Text = "Angled Left to Right"
        RbRbot_15AngledLR.TextAlign = ContentAlignment.TopLeft
        RbRbot_15AngledLR.UseVisualStyleBackColor = True
        RbRbot_16AngledRL.AutoSize = True
        RbRbot_16AngledRL.Font = New Font("Segoe UI", 9.75F)
        RbRbot_16AngledRL.Location = New Point(159, 210)
        RbRbot_16AngledRL.Margin = New Padding(4, 0, 0, 0)
        RbRbot_16AngledRL.Name = "RbRbot_16AngledRL"
        RbRbot_16AngledRL.Size = New Size(142, 21)
        RbRbot_16AngledRL.TabIndex = 106
        RbRbot_16AngledRL.TabStop = True
        RbRbot_16AngledRL.Text = "Angled Right to Left"
        RbRbot_16AngledRL.TextAlign = ContentAlignment.TopLeft
        RbRbot_16AngledRL.UseVisualStyleBackColor = True
        PbRbot_15AngledLR.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbRbot_15AngledLR.BackgroundImage = CType(resources.GetObject("PbRbot_15AngledLR.BackgroundImage"), Image)
        PbRbot_15AngledLR.BackgroundImageLayout = ImageLayout.Stretch
        PbRbot_15AngledLR.Location = New Point(0, 170)
        PbRbot_15AngledLR.Margin = New Padding(0)
        PbRbot_15AngledLR.Name = "PbRbot_15AngledLR"
        PbRbot_15AngledLR.Size = New Size(105, 40)
        PbRbot_15AngledLR.TabIndex = 75
        PbRbot_15AngledLR.TabStop = False
        PbRbot_16AngledRL.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbRbot_16AngledRL.BackgroundImage = CType(resources.GetObject("PbRbot_16AngledRL.BackgroundImage"), Image)
        PbRbot_16AngledRL.BackgroundImageLayout = ImageLayout.Stretch
        PbRbot_16AngledRL.Location = New Point(155, 170)
        PbRbot_16AngledRL.Margin = New Padding(0)
        PbRbot_16AngledRL.Name = "PbRbot_16AngledRL"
        PbRbot_16AngledRL.Size = New Size(105, 40)
        PbRbot_16AngledRL.TabIndex = 76
        PbRbot_16AngledRL.TabStop = False
        PbRectRoundCorners.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbRectRoundCorners.BackgroundImage = CType(resources.GetObject("PbRectRoundCorners.BackgroundImage"), Image)
        PbRectRoundCorners.BackgroundImageLayout = ImageLayout.Zoom
        PbRectRoundCorners.Location = New Point(0, 88)
        PbRectRoundCorners.Margin = New Padding(0)
        PbRectRoundCorners.Name = "PbRectRoundCorners"
        PbRectRoundCorners.Size = New Size(105, 42)
        PbRectRoundCorners.TabIndex = 106
        PbRectRoundCorners.TabStop = False
        PbRectCornerFillets.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        PbRectCornerFillets.BackgroundImage = CType(resources.GetObject("PbRectCornerFillets.BackgroundImage"), Image)
        PbRectCornerFillets.BackgroundImageLayout = ImageLayout.Zoom
        PbRectCornerFillets.Location = New Point(155, 88)
        PbRectCornerFillets.Margin = New Padding(0)
        PbRectCornerFillets.Name = "PbRectCornerFillets"
        PbRectCornerFillets.Size = New Size(105, 42)
        PbRectCornerFillets.TabIndex = 107
        PbRectCornerFillets.TabStop = False
        RbRectRoundCorners.AutoSize = True
        RbRectRoundCorners.Font = New Font("Segoe UI", 9.75F)
        RbRectRoundCorners.Location = New Point(4, 130)
        RbRectRoundCorners.Margin = New Padding(4, 0, 0, 0)
        RbRectRoundCorners.Name = "RbRectRoundCorners"
        RbRectRoundCorners.Size = New Size(129, 21)
        RbRectRoundCorners.TabIndex = 103
        RbRectRoundCorners.TabStop = True
        RbRectRoundCorners.Text = "Rounded Corners"
        RbRectRoundCorners.TextAlign = ContentAlignment.TopLeft
        RbRectRoundCorners.UseVisualStyleBackColor = True
        RbRectCornerFillets.AutoSize = True
        RbRectCornerFillets.Font = New Font("Segoe UI", 9.75F)
        RbRectCornerFillets.Location = New Point(159, 130)
        RbRectCornerFillets.Margin = New Padding(4, 0, 0, 0)
        RbRectCornerFillets.Name = "RbRectCornerFillets"
        RbRectCornerFillets.Size = New Size(102, 21)
        RbRectCornerFillets.TabIndex = 104
        RbRectCornerFillets.TabStop = True
        RbRectCornerFillets.Text = "Corner Fillets"
        RbRectCornerFillets.TextAlign = ContentAlignment.TopLeft
        RbRectCornerFillets.UseVisualStyleBackColor = True
        TabProcess.Controls.Add(TlpProcessOperatingConditions)
        TabProcess.Location = New Point(4, 29)
        TabProcess.Name = "TabProcess"
        TabProcess.Padding = New Padding(3)
        TabProcess.Size = New Size(885, 637)
        TabProcess.TabIndex = 12
        TabProcess.Text = "Process"
        TabProcess.UseVisualStyleBackColor = True
        TlpProcessOperatingConditions.ColumnCount = 4
        TlpProcessOperatingConditions.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 32F))
        TlpProcessOperatingConditions.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 23F))
        TlpProcessOperatingConditions.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 23F))
        TlpProcessOperatingConditions.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 22F))
        TlpProcessOperatingConditions.Controls.Add(Label97operatingConditions, 0, 0)
        TlpProcessOperatingConditions.Controls.Add(LB035, 0, 1)
        TlpProcessOperatingConditions.Controls.Add(TB020level, 1, 1)
        TlpProcessOperatingConditions.Controls.Add(LB032oppressure, 0, 5)
        TlpProcessOperatingConditions.Controls.Add(TB019operatingpressure, 1, 5)
        TlpProcessOperatingConditions.Controls.Add(LB031optemp, 0, 4)
        TlpProcessOperatingConditions.Controls.Add(TB018operatingtemp, 1, 4)
        TlpProcessOperatingConditions.Controls.Add(LB033volume, 0, 3)
        TlpProcessOperatingConditions.Controls.Add(TB041volume, 1, 3)
        TlpProcessOperatingConditions.Controls.Add(LbGassedLevel, 0, 2)
        TlpProcessOperatingConditions.Controls.Add(LbGassedLevelValue, 1, 2)
        TlpProcessOperatingConditions.Controls.Add(LbAveragePcaption, 0, 6)
        TlpProcessOperatingConditions.Controls.Add(LbAveragePvalue, 1, 6)
        TlpProcessOperatingConditions.Controls.Add(LbBottomPcaption, 0, 7)
        TlpProcessOperatingConditions.Controls.Add(LbBottomPValue, 1, 7)
        TlpProcessOperatingConditions.Controls.Add(LbLiqWt, 0, 8)
        TlpProcessOperatingConditions.Controls.Add(LbLiqWtValue, 1, 8)
        TlpProcessOperatingConditions.Controls.Add(LbMixWtValue, 1, 9)
        TlpProcessOperatingConditions.Controls.Add(LbLevelIndicator2, 0, 12)
        TlpProcessOperatingConditions.Controls.Add(TbLevelIndicator2, 1, 12)
        TlpProcessOperatingConditions.Controls.Add(LbLevelIndicator1, 0, 11)
        TlpProcessOperatingConditions.Controls.Add(TbLevelIndicator1, 1, 11)
        TlpProcessOperatingConditions.Controls.Add(LbMixWt, 0, 9)
        TlpProcessOperatingConditions.Controls.Add(LblFillTopHead, 0, 10)
        TlpProcessOperatingConditions.Controls.Add(CkFillTopHeadAllowed, 1, 10)
        TlpProcessOperatingConditions.Controls.Add(Label16, 0, 19)
        TlpProcessOperatingConditions.Controls.Add(TbReaction2Name, 1, 19)
        TlpProcessOperatingConditions.Controls.Add(Label12, 2, 19)
        TlpProcessOperatingConditions.Controls.Add(TbReaction2Time, 3, 19)
        TlpProcessOperatingConditions.Controls.Add(Label14, 0, 18)
        TlpProcessOperatingConditions.Controls.Add(TbReaction1Name, 1, 18)
        TlpProcessOperatingConditions.Controls.Add(Label4, 2, 18)
        TlpProcessOperatingConditions.Controls.Add(TbReaction1Time, 3, 18)
        TlpProcessOperatingConditions.Controls.Add(CkReactions, 0, 17)
        TlpProcessOperatingConditions.Controls.Add(LbResidenceTimeValue, 1, 16)
        TlpProcessOperatingConditions.Controls.Add(LbResidenceTime, 0, 16)
        TlpProcessOperatingConditions.Controls.Add(LbResBlend, 2, 16)
        TlpProcessOperatingConditions.Controls.Add(LbResBlendValue, 3, 16)
        TlpProcessOperatingConditions.Controls.Add(LB057liqflowrate2, 0, 15)
        TlpProcessOperatingConditions.Controls.Add(TbLiqFlowRate, 1, 15)
        TlpProcessOperatingConditions.Controls.Add(Label9LiquidFlows, 0, 14)
        TlpProcessOperatingConditions.Controls.Add(RB001batchsystem, 1, 14)
        TlpProcessOperatingConditions.Controls.Add(RB002cstr, 2, 14)
        TlpProcessOperatingConditions.Controls.Add(LbProcessTime, 0, 13)
        TlpProcessOperatingConditions.Controls.Add(TbProcessTimeValue, 1, 13)
        TlpProcessOperatingConditions.Location = New Point(3, 10)
        TlpProcessOperatingConditions.Name = "TlpProcessOperatingConditions"
        TlpProcessOperatingConditions.RowCount = 20
        TlpProcessOperatingConditions.RowStyles.Add(New RowStyle(SizeType.Absolute, 29F))
        TlpProcessOperatingConditions.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpProcessOperatingConditions.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpProcessOperatingConditions.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpProcessOperatingConditions.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpProcessOperatingConditions.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpProcessOperatingConditions.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpProcessOperatingConditions.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpProcessOperatingConditions.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpProcessOperatingConditions.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpProcessOperatingConditions.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpProcessOperatingConditions.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpProcessOperatingConditions.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpProcessOperatingConditions.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpProcessOperatingConditions.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpProcessOperatingConditions.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpProcessOperatingConditions.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpProcessOperatingConditions.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpProcessOperatingConditions.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpProcessOperatingConditions.RowStyles.Add(New RowStyle(SizeType.Absolute, 20F))
        TlpProcessOperatingConditions.Size = New Size(863, 626)
        TlpProcessOperatingConditions.TabIndex = 0
        Label97operatingConditions.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label97operatingConditions.AutoSize = True
        Label97operatingConditions.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label97operatingConditions.Location = New Point(58, 3)
        Label97operatingConditions.Margin = New Padding(3, 3, 3, 0)
        Label97operatingConditions.Name = "Label97operatingConditions"
        Label97operatingConditions.Size = New Size(215, 20)
        Label97operatingConditions.TabIndex = 49
        Label97operatingConditions.Text = "Process Operating Conditions"
        Label97operatingConditions.TextAlign = ContentAlignment.TopRight
        LB035.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB035.AutoSize = True
        LB035.Location = New Point(132, 32)
        LB035.Margin = New Padding(3, 3, 3, 0)
        LB035.Name = "LB035"
        LB035.Size = New Size(141, 20)
        LB035.TabIndex = 27
        LB035.Text = "Operating Level (m)"
        LB035.TextAlign = ContentAlignment.TopRight
        TB020level.Location = New Point(279, 32)
        TB020level.Margin = New Padding(3, 3, 3, 0)
        TB020level.Name = "TB020level"
        TB020level.Size = New Size(169, 27)
        TB020level.TabIndex = 0
        TB020level.Text = "TB020level"
        LB032oppressure.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB032oppressure.AutoSize = True
        LB032oppressure.Location = New Point(97, 156)
        LB032oppressure.Margin = New Padding(3, 3, 3, 0)
        LB032oppressure.Name = "LB032oppressure"
        LB032oppressure.Size = New Size(176, 20)
        LB032oppressure.TabIndex = 45
        LB032oppressure.Text = "Operating Pressure (Atm)"
        LB032oppressure.TextAlign = ContentAlignment.TopRight
        TB019operatingpressure.Location = New Point(279, 156)
        TB019operatingpressure.Margin = New Padding(3, 3, 3, 0)
        TB019operatingpressure.Name = "TB019operatingpressure"
        TB019operatingpressure.Size = New Size(169, 27)
        TB019operatingpressure.TabIndex = 3
        LB031optemp.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB031optemp.AutoSize = True
        LB031optemp.Location = New Point(80, 125)
        LB031optemp.Margin = New Padding(3, 3, 3, 0)
        LB031optemp.Name = "LB031optemp"
        LB031optemp.Size = New Size(193, 20)
        LB031optemp.TabIndex = 46
        LB031optemp.Text = "Operating Temperature (°C)"
        LB031optemp.TextAlign = ContentAlignment.TopRight
        TB018operatingtemp.Location = New Point(279, 125)
        TB018operatingtemp.Margin = New Padding(3, 3, 3, 0)
        TB018operatingtemp.Name = "TB018operatingtemp"
        TB018operatingtemp.Size = New Size(169, 27)
        TB018operatingtemp.TabIndex = 2
        LB033volume.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB033volume.AutoSize = True
        LB033volume.Location = New Point(110, 94)
        LB033volume.Margin = New Padding(3, 3, 3, 0)
        LB033volume.Name = "LB033volume"
        LB033volume.Size = New Size(163, 20)
        LB033volume.TabIndex = 26
        LB033volume.Text = "Operating Volume (m³)"
        LB033volume.TextAlign = ContentAlignment.TopRight
        TB041volume.Location = New Point(279, 94)
        TB041volume.Margin = New Padding(3, 3, 3, 0)
        TB041volume.Name = "TB041volume"
        TB041volume.Size = New Size(169, 27)
        TB041volume.TabIndex = 1
        TB041volume.Text = "TB041volume"
        LbGassedLevel.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbGassedLevel.AutoSize = True
        LbGassedLevel.Location = New Point(81, 63)
        LbGassedLevel.Margin = New Padding(3, 3, 3, 0)
        LbGassedLevel.Name = "LbGassedLevel"
        LbGassedLevel.Size = New Size(192, 20)
        LbGassedLevel.TabIndex = 74
        LbGassedLevel.Text = "Gassed Operating Level (m)"
        LbGassedLevel.TextAlign = ContentAlignment.TopRight
        LbGassedLevelValue.BorderStyle = BorderStyle.FixedSingle
        LbGassedLevelValue.Location = New Point(279, 63)
        LbGassedLevelValue.Margin = New Padding(3, 3, 3, 0)
        LbGassedLevelValue.Name = "LbGassedLevelValue"
        LbGassedLevelValue.Size = New Size(169, 25)
    End Sub
End Class
