Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart16()
        ' 
        ' CbRPMspeed1
        ' 
        CbRPMspeed1.Items.AddRange(New Object() {"1.0", "1.2", "1.5", "1.8", "2.2", "2.7", "3.2", "4.0", "5.0", "6.0", "7.5", "9.0", "11.0", "13.5", "16.5", "20", "25", "30", "37", "45", "56", "68", "84", "100", "115", "125", "155", "172", "190", "204", "230", "280", "305", "344", "350", "360", "420", "480", "600", "720", "840", "960", "1170", "1750"})
        CbRPMspeed1.Location = New Point(227, 168)
        CbRPMspeed1.MaxDropDownItems = 20
        CbRPMspeed1.Name = "CbRPMspeed1"
        CbRPMspeed1.Size = New Size(134, 28)
        CbRPMspeed1.TabIndex = 4
        ' 
        ' CbRPMspeed2
        ' 
        CbRPMspeed2.CausesValidation = False
        CbRPMspeed2.FormattingEnabled = True
        CbRPMspeed2.Items.AddRange(New Object() {"1.0", "1.2", "1.5", "1.8", "2.2", "2.7", "3.2", "4.0", "5.0", "6.0", "7.5", "9.0", "11.0", "13.5", "16.5", "20", "25", "30", "37", "45", "56", "68", "84", "100", "115", "125", "155", "172", "190", "204", "230", "280", "305", "344", "350", "360", "420", "480", "600", "720", "840", "960", "1170", "1750"})
        CbRPMspeed2.Location = New Point(379, 168)
        CbRPMspeed2.MaxDropDownItems = 20
        CbRPMspeed2.Name = "CbRPMspeed2"
        CbRPMspeed2.Size = New Size(134, 28)
        CbRPMspeed2.TabIndex = 27
        ' 
        ' CbRPMspeed3
        ' 
        CbRPMspeed3.CausesValidation = False
        CbRPMspeed3.FormattingEnabled = True
        CbRPMspeed3.Items.AddRange(New Object() {"1.0", "1.2", "1.5", "1.8", "2.2", "2.7", "3.2", "4.0", "5.0", "6.0", "7.5", "9.0", "11.0", "13.5", "16.5", "20", "25", "30", "37", "45", "56", "68", "84", "100", "115", "125", "155", "172", "190", "204", "230", "280", "305", "344", "350", "360", "420", "480", "600", "720", "840", "960", "1170", "1750"})
        CbRPMspeed3.Location = New Point(531, 168)
        CbRPMspeed3.MaxDropDownItems = 20
        CbRPMspeed3.MaximumSize = New Size(134, 0)
        CbRPMspeed3.Name = "CbRPMspeed3"
        CbRPMspeed3.Size = New Size(130, 28)
        CbRPMspeed3.TabIndex = 51
        ' 
        ' CbRPMspeed4
        ' 
        CbRPMspeed4.CausesValidation = False
        CbRPMspeed4.FormattingEnabled = True
        CbRPMspeed4.Items.AddRange(New Object() {"1.0", "1.2", "1.5", "1.8", "2.2", "2.7", "3.2", "4.0", "5.0", "6.0", "7.5", "9.0", "11.0", "13.5", "16.5", "20", "25", "30", "37", "45", "56", "68", "84", "100", "115", "125", "155", "172", "190", "204", "230", "280", "305", "344", "350", "360", "420", "480", "600", "720", "840", "960", "1170", "1750"})
        CbRPMspeed4.Location = New Point(683, 168)
        CbRPMspeed4.MaxDropDownItems = 20
        CbRPMspeed4.Name = "CbRPMspeed4"
        CbRPMspeed4.Size = New Size(134, 28)
        CbRPMspeed4.TabIndex = 74
        ' 
        ' CB059motorkw1
        ' 
        CB059motorkw1.CausesValidation = False
        CB059motorkw1.FormattingEnabled = True
        CB059motorkw1.Items.AddRange(New Object() {"0.25", "0.50", "0.75", "1.0", "1.5", "2.0", "3.0", "5.0", "7.5", "10", "15", "20", "25", "30", "40", "50", "60", "75", "100", "125", "150", "200", "250", "300", "350", "400", "450", "500", "600", "750", "1000"})
        CB059motorkw1.Location = New Point(227, 102)
        CB059motorkw1.MaxDropDownItems = 22
        CB059motorkw1.Name = "CB059motorkw1"
        CB059motorkw1.Size = New Size(134, 28)
        CB059motorkw1.TabIndex = 2
        ' 
        ' CB059motorkw2
        ' 
        CB059motorkw2.CausesValidation = False
        CB059motorkw2.FormattingEnabled = True
        CB059motorkw2.Items.AddRange(New Object() {"0.25", "0.50", "0.75", "1.0", "1.5", "2.0", "3.0", "5.0", "7.5", "10", "15", "20", "25", "30", "40", "50", "60", "75", "100", "125", "150", "200", "250", "300", "350", "400", "450", "500", "600", "750", "1000"})
        CB059motorkw2.Location = New Point(379, 102)
        CB059motorkw2.MaxDropDownItems = 22
        CB059motorkw2.Name = "CB059motorkw2"
        CB059motorkw2.Size = New Size(134, 28)
        CB059motorkw2.TabIndex = 25
        ' 
        ' CB059motorkw3
        ' 
        CB059motorkw3.CausesValidation = False
        CB059motorkw3.FormattingEnabled = True
        CB059motorkw3.Items.AddRange(New Object() {"0.25", "0.50", "0.75", "1.0", "1.5", "2.0", "3.0", "5.0", "7.5", "10", "15", "20", "25", "30", "40", "50", "60", "75", "100", "125", "150", "200", "250", "300", "350", "400", "450", "500", "600", "750", "1000"})
        CB059motorkw3.Location = New Point(531, 102)
        CB059motorkw3.MaxDropDownItems = 22
        CB059motorkw3.Name = "CB059motorkw3"
        CB059motorkw3.Size = New Size(134, 28)
        CB059motorkw3.TabIndex = 49
        ' 
        ' CB059motorkw4
        ' 
        CB059motorkw4.CausesValidation = False
        CB059motorkw4.FormattingEnabled = True
        CB059motorkw4.Items.AddRange(New Object() {"0.25", "0.50", "0.75", "1.0", "1.5", "2.0", "3.0", "5.0", "7.5", "10", "15", "20", "25", "30", "40", "50", "60", "75", "100", "125", "150", "200", "250", "300", "350", "400", "450", "500", "600", "750", "1000"})
        CB059motorkw4.Location = New Point(683, 102)
        CB059motorkw4.MaxDropDownItems = 22
        CB059motorkw4.Name = "CB059motorkw4"
        CB059motorkw4.Size = New Size(134, 28)
        CB059motorkw4.TabIndex = 72
        ' 
        ' LabelShaftDesign
        ' 
        LabelShaftDesign.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelShaftDesign.AutoSize = True
        LabelShaftDesign.Location = New Point(72, 267)
        LabelShaftDesign.Margin = New Padding(3, 3, 3, 0)
        LabelShaftDesign.Name = "LabelShaftDesign"
        LabelShaftDesign.Size = New Size(149, 20)
        LabelShaftDesign.TabIndex = 33
        LabelShaftDesign.Text = "Shaft Design Method"
        LabelShaftDesign.TextAlign = ContentAlignment.TopRight
        ' 
        ' LabelDriveShaftSupport
        ' 
        LabelDriveShaftSupport.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelDriveShaftSupport.AutoSize = True
        LabelDriveShaftSupport.Location = New Point(121, 300)
        LabelDriveShaftSupport.Margin = New Padding(3, 3, 3, 0)
        LabelDriveShaftSupport.Name = "LabelDriveShaftSupport"
        LabelDriveShaftSupport.Size = New Size(100, 20)
        LabelDriveShaftSupport.TabIndex = 39
        LabelDriveShaftSupport.Text = "Shaft Support"
        LabelDriveShaftSupport.TextAlign = ContentAlignment.TopRight
        ' 
        ' CKdriveSteadyBearing1
        ' 
        CKdriveSteadyBearing1.AutoSize = True
        CKdriveSteadyBearing1.Location = New Point(227, 300)
        CKdriveSteadyBearing1.Name = "CKdriveSteadyBearing1"
        CKdriveSteadyBearing1.Size = New Size(128, 24)
        CKdriveSteadyBearing1.TabIndex = 8
        CKdriveSteadyBearing1.Text = "Steady Bearing"
        CKdriveSteadyBearing1.UseVisualStyleBackColor = True
        ' 
        ' CKdriveSteadyBearing2
        ' 
        CKdriveSteadyBearing2.AutoSize = True
        CKdriveSteadyBearing2.Location = New Point(379, 300)
        CKdriveSteadyBearing2.Name = "CKdriveSteadyBearing2"
        CKdriveSteadyBearing2.Size = New Size(128, 24)
        CKdriveSteadyBearing2.TabIndex = 31
        CKdriveSteadyBearing2.Text = "Steady Bearing"
        CKdriveSteadyBearing2.UseVisualStyleBackColor = True
        ' 
        ' CKdriveSteadyBearing3
        ' 
        CKdriveSteadyBearing3.AutoSize = True
        CKdriveSteadyBearing3.Location = New Point(531, 300)
        CKdriveSteadyBearing3.Name = "CKdriveSteadyBearing3"
        CKdriveSteadyBearing3.Size = New Size(128, 24)
        CKdriveSteadyBearing3.TabIndex = 55
        CKdriveSteadyBearing3.Text = "Steady Bearing"
        CKdriveSteadyBearing3.UseVisualStyleBackColor = True
        ' 
        ' CKdriveSteadyBearing4
        ' 
        CKdriveSteadyBearing4.AutoSize = True
        CKdriveSteadyBearing4.Location = New Point(683, 300)
        CKdriveSteadyBearing4.Name = "CKdriveSteadyBearing4"
        CKdriveSteadyBearing4.Size = New Size(128, 24)
        CKdriveSteadyBearing4.TabIndex = 78
        CKdriveSteadyBearing4.Text = "Steady Bearing"
        CKdriveSteadyBearing4.UseVisualStyleBackColor = True
        ' 
        ' LblShaftDesignTorque
        ' 
        LblShaftDesignTorque.Anchor = AnchorStyles.Right
        LblShaftDesignTorque.AutoSize = True
        LblShaftDesignTorque.Location = New Point(55, 370)
        LblShaftDesignTorque.Margin = New Padding(3, 2, 3, 0)
        LblShaftDesignTorque.Name = "LblShaftDesignTorque"
        LblShaftDesignTorque.Size = New Size(166, 20)
        LblShaftDesignTorque.TabIndex = 203
        LblShaftDesignTorque.Text = "Automatic Shaft Design"
        LblShaftDesignTorque.TextAlign = ContentAlignment.TopRight
        ' 
        ' LbAdjustShaftLength
        ' 
        LbAdjustShaftLength.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbAdjustShaftLength.AutoSize = True
        LbAdjustShaftLength.Location = New Point(129, 330)
        LbAdjustShaftLength.Name = "LbAdjustShaftLength"
        LbAdjustShaftLength.Size = New Size(92, 20)
        LbAdjustShaftLength.TabIndex = 161
        LbAdjustShaftLength.Text = "Shaft Length"
        LbAdjustShaftLength.TextAlign = ContentAlignment.TopRight
        ' 
        ' CbShaftTorque1
        ' 
        CbShaftTorque1.DropDownStyle = ComboBoxStyle.DropDownList
        CbShaftTorque1.FormattingEnabled = True
        CbShaftTorque1.Items.AddRange(New Object() {"Impeller Torque", "Drive Torque", ""})
        CbShaftTorque1.Location = New Point(227, 364)
        CbShaftTorque1.Margin = New Padding(3, 1, 3, 3)
        CbShaftTorque1.Name = "CbShaftTorque1"
        CbShaftTorque1.Size = New Size(134, 28)
        CbShaftTorque1.TabIndex = 10
        ' 
        ' CkAutoAdjustShaftLength1
        ' 
        CkAutoAdjustShaftLength1.AutoSize = True
        CkAutoAdjustShaftLength1.Location = New Point(227, 333)
        CkAutoAdjustShaftLength1.Name = "CkAutoAdjustShaftLength1"
        CkAutoAdjustShaftLength1.Size = New Size(97, 24)
        CkAutoAdjustShaftLength1.TabIndex = 9
        CkAutoAdjustShaftLength1.Text = "Automatic"
        CkAutoAdjustShaftLength1.UseVisualStyleBackColor = True
        ' 
        ' CbShaftTorque2
        ' 
        CbShaftTorque2.DropDownStyle = ComboBoxStyle.DropDownList
        CbShaftTorque2.FormattingEnabled = True
        CbShaftTorque2.Items.AddRange(New Object() {"Impeller Torque", "Drive Torque", ""})
        CbShaftTorque2.Location = New Point(379, 364)
        CbShaftTorque2.Margin = New Padding(3, 1, 3, 3)
        CbShaftTorque2.Name = "CbShaftTorque2"
        CbShaftTorque2.Size = New Size(134, 28)
        CbShaftTorque2.TabIndex = 33
        ' 
        ' CkAutoAdjustShaftLength2
        ' 
        CkAutoAdjustShaftLength2.AutoSize = True
        CkAutoAdjustShaftLength2.Location = New Point(379, 333)
        CkAutoAdjustShaftLength2.Name = "CkAutoAdjustShaftLength2"
        CkAutoAdjustShaftLength2.Size = New Size(97, 24)
        CkAutoAdjustShaftLength2.TabIndex = 32
        CkAutoAdjustShaftLength2.Text = "Automatic"
        CkAutoAdjustShaftLength2.UseVisualStyleBackColor = True
        ' 
        ' CbShaftTorque3
        ' 
        CbShaftTorque3.DropDownStyle = ComboBoxStyle.DropDownList
        CbShaftTorque3.FormattingEnabled = True
        CbShaftTorque3.Items.AddRange(New Object() {"Impeller Torque", "Drive Torque", ""})
        CbShaftTorque3.Location = New Point(531, 364)
        CbShaftTorque3.Margin = New Padding(3, 1, 3, 3)
        CbShaftTorque3.Name = "CbShaftTorque3"
        CbShaftTorque3.Size = New Size(134, 28)
        CbShaftTorque3.TabIndex = 57
        ' 
        ' CkAutoAdjustShaftLength3
        ' 
        CkAutoAdjustShaftLength3.AutoSize = True
        CkAutoAdjustShaftLength3.Location = New Point(531, 333)
        CkAutoAdjustShaftLength3.Name = "CkAutoAdjustShaftLength3"
        CkAutoAdjustShaftLength3.Size = New Size(97, 24)
        CkAutoAdjustShaftLength3.TabIndex = 56
        CkAutoAdjustShaftLength3.Text = "Automatic"
        CkAutoAdjustShaftLength3.UseVisualStyleBackColor = True
        ' 
        ' CbShaftTorque4
        ' 
        CbShaftTorque4.DropDownStyle = ComboBoxStyle.DropDownList
        CbShaftTorque4.FormattingEnabled = True
        CbShaftTorque4.Items.AddRange(New Object() {"Impeller Torque", "Drive Torque", ""})
        CbShaftTorque4.Location = New Point(683, 364)
        CbShaftTorque4.Margin = New Padding(3, 1, 3, 3)
        CbShaftTorque4.Name = "CbShaftTorque4"
        CbShaftTorque4.Size = New Size(134, 28)
        CbShaftTorque4.TabIndex = 80
        ' 
        ' CkAutoAdjustShaftLength4
        ' 
        CkAutoAdjustShaftLength4.AutoSize = True
        CkAutoAdjustShaftLength4.Location = New Point(683, 333)
        CkAutoAdjustShaftLength4.Name = "CkAutoAdjustShaftLength4"
        CkAutoAdjustShaftLength4.Size = New Size(97, 24)
        CkAutoAdjustShaftLength4.TabIndex = 79
        CkAutoAdjustShaftLength4.Text = "Automatic"
        CkAutoAdjustShaftLength4.UseVisualStyleBackColor = True
        ' 
        ' TabMechanical
        ' 
        TabMechanical.Controls.Add(GBdrives)
        TabMechanical.Controls.Add(BtnCopyPasteMechanical)
        TabMechanical.Controls.Add(CkAdditionalTechnicalData)
        TabMechanical.Controls.Add(CkDetailedMechanical)
        TabMechanical.Controls.Add(Button12)
        TabMechanical.Controls.Add(Button1Drive)
        TabMechanical.Controls.Add(GBwettedparts)
        TabMechanical.Controls.Add(Gbimpellers)
        TabMechanical.Controls.Add(LbThickness)
        TabMechanical.Controls.Add(TbThick1)
        TabMechanical.Controls.Add(TbThick2)
        TabMechanical.Controls.Add(TbThick3)
        TabMechanical.Controls.Add(TbThick4)
        TabMechanical.Controls.Add(TbThick5)
        TabMechanical.Controls.Add(TbThick6)
        TabMechanical.Controls.Add(TbThick7)
        TabMechanical.Controls.Add(TbThick8)
        TabMechanical.Location = New Point(4, 29)
        TabMechanical.Name = "TabMechanical"
        TabMechanical.Size = New Size(885, 637)
        TabMechanical.TabIndex = 22
        TabMechanical.Text = "Mechanical"
        TabMechanical.UseVisualStyleBackColor = True
        ' 
        ' GBdrives
        ' 
        GBdrives.Controls.Add(LbMDrive1)
        GBdrives.Controls.Add(TableMechanical)
        GBdrives.Controls.Add(LbMDrive2)
        GBdrives.Controls.Add(LbMDrive3)
        GBdrives.Controls.Add(LbMDrive4)
        GBdrives.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        GBdrives.Location = New Point(4, 40)
        GBdrives.Margin = New Padding(0)
        GBdrives.Name = "GBdrives"
        GBdrives.Size = New Size(872, 313)
        GBdrives.TabIndex = 2
        GBdrives.TabStop = False
        GBdrives.Text = "Drives"
        GBdrives.Visible = False
        ' 
        ' LbMDrive1
        ' 
        LbMDrive1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        LbMDrive1.AutoSize = True
        LbMDrive1.Font = New Font("Segoe UI", 11.25F)
        LbMDrive1.Location = New Point(203, 16)
        LbMDrive1.Name = "LbMDrive1"
        LbMDrive1.Size = New Size(81, 20)
        LbMDrive1.TabIndex = 158
        LbMDrive1.Text = "Main Drive"
        ' 
        ' TableMechanical
        ' 
        TableMechanical.Anchor = AnchorStyles.Right
        TableMechanical.AutoScroll = True
        TableMechanical.AutoSizeMode = AutoSizeMode.GrowAndShrink
        TableMechanical.ColumnCount = 7
        TableMechanical.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 198.0F))
        TableMechanical.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 156.0F))
        TableMechanical.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 2.0F))
        TableMechanical.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 2.0F))
        TableMechanical.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 156.0F))
        TableMechanical.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 156.0F))
        TableMechanical.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 156.0F))
        TableMechanical.Controls.Add(Label42Sealing, 0, 1)
        TableMechanical.Controls.Add(CB007sealing1, 1, 1)
        TableMechanical.Controls.Add(LbServiceFactor, 0, 2)
        TableMechanical.Controls.Add(CbMdMotorCover1, 1, 12)
        TableMechanical.Controls.Add(CbServiceF1, 1, 2)
        TableMechanical.Controls.Add(LbNozzleHeight, 0, 5)
        TableMechanical.Controls.Add(LbMBearingSpan, 0, 3)
        TableMechanical.Controls.Add(TbNozzleHeight1, 1, 5)
        TableMechanical.Controls.Add(TbBearingSpan1, 1, 3)
        TableMechanical.Controls.Add(LabelDriveMtngHeight, 0, 4)
        TableMechanical.Controls.Add(TBdriveMtngHeight1, 1, 4)
        TableMechanical.Controls.Add(LbDriveFlange, 0, 6)
        TableMechanical.Controls.Add(CB007sealing4, 6, 1)
        TableMechanical.Controls.Add(CbServiceF4, 6, 2)
        TableMechanical.Controls.Add(TbBearingSpan4, 6, 3)
        TableMechanical.Controls.Add(TBdriveMtngHeight4, 6, 4)
        TableMechanical.Controls.Add(TbNozzleHeight4, 6, 5)
        TableMechanical.Controls.Add(CB007sealing3, 5, 1)
        TableMechanical.Controls.Add(CbServiceF3, 5, 2)
        TableMechanical.Controls.Add(TbBearingSpan3, 5, 3)
        TableMechanical.Controls.Add(TBdriveMtngHeight3, 5, 4)
        TableMechanical.Controls.Add(TbNozzleHeight3, 5, 5)
        TableMechanical.Controls.Add(CB007sealing2, 4, 1)
        TableMechanical.Controls.Add(CbServiceF2, 4, 2)
        TableMechanical.Controls.Add(TbBearingSpan2, 4, 3)
        TableMechanical.Controls.Add(TBdriveMtngHeight2, 4, 4)
        TableMechanical.Controls.Add(TbNozzleHeight2, 4, 5)
        TableMechanical.Controls.Add(LbMdMotorSpeed0, 2, 1)
        TableMechanical.Controls.Add(LbMdSpeedRange0, 2, 2)
        TableMechanical.Controls.Add(LbMdVoltageHz0, 2, 3)
        TableMechanical.Controls.Add(LbMdMotorCover0, 2, 4)
        TableMechanical.Controls.Add(LbMdGearboxStyle0, 2, 5)
        TableMechanical.Controls.Add(LbMdLubrication0, 2, 6)
        TableMechanical.Controls.Add(LbDriveNote, 0, 8)
        TableMechanical.Controls.Add(TbDriveNote1, 1, 8)
        TableMechanical.Controls.Add(Label47, 0, 7)
        TableMechanical.Controls.Add(CbMdMotorSpeed0, 3, 1)
        TableMechanical.Controls.Add(TbMdSpeedRange0, 3, 2)
        TableMechanical.Controls.Add(CbMdVoltageHz0, 3, 3)
        TableMechanical.Controls.Add(CbMdMotorCover0, 3, 4)
        TableMechanical.Controls.Add(CbMdGearboxStyle0, 3, 5)
        TableMechanical.Controls.Add(CbMdLubrication0, 3, 6)
        TableMechanical.Controls.Add(CbMdPaintSystem0, 3, 7)
        TableMechanical.Controls.Add(CbMdColor0, 3, 8)
        TableMechanical.Controls.Add(LbMdColor0, 2, 8)
        TableMechanical.Controls.Add(LbMdPaintSystem0, 2, 7)
        TableMechanical.Controls.Add(CbFlange1, 1, 6)
        TableMechanical.Controls.Add(CbFlange2, 4, 6)
        TableMechanical.Controls.Add(CbFlange3, 5, 6)
        TableMechanical.Controls.Add(CbFlange4, 6, 6)
        TableMechanical.Controls.Add(CbFlangeRating1, 1, 7)
        TableMechanical.Controls.Add(TbDriveNote2, 4, 8)
        TableMechanical.Controls.Add(TbDriveNote3, 5, 8)
        TableMechanical.Controls.Add(TbDriveNote4, 6, 8)
        TableMechanical.Controls.Add(CbFlangeRating2, 4, 7)
        TableMechanical.Controls.Add(CbFlangeRating3, 5, 7)
        TableMechanical.Controls.Add(CbFlangeRating4, 6, 7)
        TableMechanical.Controls.Add(LbMdMotorSpeed1, 0, 9)
        TableMechanical.Controls.Add(LbMdSpeedRange1, 0, 10)
        TableMechanical.Controls.Add(LbMdVoltageHz1, 0, 11)
        TableMechanical.Controls.Add(LbMdMotorCover1, 0, 12)
        TableMechanical.Controls.Add(LbMdGearboxStyle1, 0, 13)
        TableMechanical.Controls.Add(LbMdLubrication1, 0, 14)
        TableMechanical.Controls.Add(LbMdPaintSystem1, 0, 15)
        TableMechanical.Controls.Add(LbMdColor1, 0, 16)
        TableMechanical.Controls.Add(CbMdMotorSpeed1, 1, 9)
        TableMechanical.Controls.Add(CbMdVoltageHz1, 1, 11)
        TableMechanical.Controls.Add(CbMdGearboxStyle1, 1, 13)
        TableMechanical.Controls.Add(CbMdLubrication1, 1, 14)
        TableMechanical.Controls.Add(CbMdPaintSystem1, 1, 15)
        TableMechanical.Controls.Add(CbMdColor1, 1, 16)
        TableMechanical.Controls.Add(CbMdMotorSpeed2, 4, 9)
        TableMechanical.Controls.Add(CbMdVoltageHz2, 4, 11)
        TableMechanical.Controls.Add(CbMdMotorCover2, 4, 12)
        TableMechanical.Controls.Add(CbMdGearboxStyle2, 4, 13)
        TableMechanical.Controls.Add(CbMdLubrication2, 4, 14)
        TableMechanical.Controls.Add(CbMdPaintSystem2, 4, 15)
        TableMechanical.Controls.Add(CbMdColor2, 4, 16)
        TableMechanical.Controls.Add(CbMdMotorSpeed3, 5, 9)
        TableMechanical.Controls.Add(CbMdVoltageHz3, 5, 11)
        TableMechanical.Controls.Add(CbMdMotorCover3, 5, 12)
        TableMechanical.Controls.Add(CbMdGearboxStyle3, 5, 13)
        TableMechanical.Controls.Add(CbMdLubrication3, 5, 14)
        TableMechanical.Controls.Add(CbMdPaintSystem3, 5, 15)
        TableMechanical.Controls.Add(CbMdColor3, 5, 16)
        TableMechanical.Controls.Add(CbMdMotorSpeed4, 6, 9)
        TableMechanical.Controls.Add(CbMdVoltageHz4, 6, 11)
        TableMechanical.Controls.Add(CbMdMotorCover4, 6, 12)
        TableMechanical.Controls.Add(CbMdGearboxStyle4, 6, 13)
        TableMechanical.Controls.Add(CbMdLubrication4, 6, 14)
        TableMechanical.Controls.Add(CbMdPaintSystem4, 6, 15)
        TableMechanical.Controls.Add(CbMdColor4, 6, 16)
        TableMechanical.Controls.Add(TbMdSpeedRange1, 1, 10)
        TableMechanical.Controls.Add(TbMdSpeedRange2, 4, 10)
        TableMechanical.Controls.Add(TbMdSpeedRange3, 5, 10)
        TableMechanical.Controls.Add(TbMdSpeedRange4, 6, 10)
        TableMechanical.Font = New Font("Segoe UI", 11.25F)
        TableMechanical.Location = New Point(4, 40)
        TableMechanical.Name = "TableMechanical"
        TableMechanical.RowCount = 17
        TableMechanical.RowStyles.Add(New RowStyle(SizeType.Absolute, 2.0F))
        TableMechanical.RowStyles.Add(New RowStyle(SizeType.Absolute, 33.0F))
        TableMechanical.RowStyles.Add(New RowStyle(SizeType.Absolute, 33.0F))
        TableMechanical.RowStyles.Add(New RowStyle(SizeType.Absolute, 33.0F))
        TableMechanical.RowStyles.Add(New RowStyle(SizeType.Absolute, 33.0F))
        TableMechanical.RowStyles.Add(New RowStyle(SizeType.Absolute, 33.0F))
        TableMechanical.RowStyles.Add(New RowStyle(SizeType.Absolute, 33.0F))
        TableMechanical.RowStyles.Add(New RowStyle(SizeType.Absolute, 33.0F))
        TableMechanical.RowStyles.Add(New RowStyle(SizeType.Absolute, 33.0F))
        TableMechanical.RowStyles.Add(New RowStyle(SizeType.Absolute, 33.0F))
        TableMechanical.RowStyles.Add(New RowStyle(SizeType.Absolute, 33.0F))
        TableMechanical.RowStyles.Add(New RowStyle(SizeType.Absolute, 33.0F))
        TableMechanical.RowStyles.Add(New RowStyle(SizeType.Absolute, 33.0F))
        TableMechanical.RowStyles.Add(New RowStyle(SizeType.Absolute, 33.0F))
        TableMechanical.RowStyles.Add(New RowStyle(SizeType.Absolute, 33.0F))
        TableMechanical.RowStyles.Add(New RowStyle(SizeType.Absolute, 33.0F))
        TableMechanical.RowStyles.Add(New RowStyle(SizeType.Absolute, 33.0F))
        TableMechanical.Size = New Size(864, 266)
        TableMechanical.TabIndex = 3
        ' 
        ' Label42Sealing
        ' 
        Label42Sealing.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label42Sealing.AutoSize = True
        Label42Sealing.Location = New Point(137, 5)
        Label42Sealing.Margin = New Padding(3, 3, 3, 0)
        Label42Sealing.Name = "Label42Sealing"
        Label42Sealing.Size = New Size(58, 20)
        Label42Sealing.TabIndex = 170
        Label42Sealing.Text = "Sealing"
        Label42Sealing.TextAlign = ContentAlignment.TopRight
        ' 
        ' CB007sealing1
        ' 
        CB007sealing1.CausesValidation = False
        CB007sealing1.DropDownWidth = 200
        CB007sealing1.FormattingEnabled = True
        CB007sealing1.Items.AddRange(New Object() {"None / Open", "Mechanical Seal", "Single Mechanical Seal", "Double Mechanical Seal", "Stuffing Box", "3 Ring Stuffing Box", "6 Ring Stuffing Box", "Axial Shaft Seal", "Bellow Seal", "Cartridge Seal", "Dripless Seal", "Gas Barrier Seal", "Gland Packing Seal", "Labyrinth Seal", "Lip Seal", "Radial Shaft Seal", "Tandem Seal"})
        CB007sealing1.Location = New Point(201, 5)
        CB007sealing1.MaxDropDownItems = 30
        CB007sealing1.Name = "CB007sealing1"
        CB007sealing1.Size = New Size(149, 28)
        CB007sealing1.TabIndex = 4
        CB007sealing1.Text = "None - Open"
        ' 
        ' LbServiceFactor
        ' 
        LbServiceFactor.Anchor = AnchorStyles.Right
        LbServiceFactor.AutoEllipsis = True
        LbServiceFactor.AutoSize = True
        LbServiceFactor.Location = New Point(28, 41)
        LbServiceFactor.Margin = New Padding(0, 0, 3, 0)
        LbServiceFactor.Name = "LbServiceFactor"
        LbServiceFactor.Size = New Size(167, 20)
        LbServiceFactor.TabIndex = 169
        LbServiceFactor.Text = "Hydraulic Service Factor"
        LbServiceFactor.TextAlign = ContentAlignment.TopRight
        ' 
        ' CbMdMotorCover1
        ' 
        CbMdMotorCover1.CausesValidation = False
        CbMdMotorCover1.FormattingEnabled = True
        CbMdMotorCover1.Location = New Point(201, 368)
        CbMdMotorCover1.MaxDropDownItems = 20
        CbMdMotorCover1.Name = "CbMdMotorCover1"
        CbMdMotorCover1.Size = New Size(149, 28)
        CbMdMotorCover1.TabIndex = 23
        ' 
        ' CbServiceF1
        ' 
        CbServiceF1.CausesValidation = False
        CbServiceF1.DropDownWidth = 260
        CbServiceF1.FormattingEnabled = True
        CbServiceF1.Items.AddRange(New Object() {"Automatic", "1.0 (Light Duty)", "1.5 (Standard)", "2.0 (Medium Duty)", "2.3 (Boiling system)", "2.7 (Gas dispersion)", "3.0 (Liquid level operation)", "3.5 (Heavy duty)", "4.0 (Large volume solid additions)", "5.0 (Impacting of large solids)", "6.0 (Startup in settled solids)", "7.0 (Very heavy duty)"})
        CbServiceF1.Location = New Point(201, 38)
        CbServiceF1.MaxDropDownItems = 16
        CbServiceF1.Name = "CbServiceF1"
        CbServiceF1.Size = New Size(149, 28)
        CbServiceF1.TabIndex = 5
        CbServiceF1.Text = "Automatic"
        ' 
        ' LbNozzleHeight
        ' 
        LbNozzleHeight.Anchor = AnchorStyles.Right
        LbNozzleHeight.AutoSize = True
        LbNozzleHeight.Location = New Point(64, 140)
        LbNozzleHeight.Name = "LbNozzleHeight"
        LbNozzleHeight.Size = New Size(131, 20)
        LbNozzleHeight.TabIndex = 202
        LbNozzleHeight.Text = "Nozzle Height (m)"
        LbNozzleHeight.TextAlign = ContentAlignment.TopRight
        ' 
        ' LbMBearingSpan
        ' 
        LbMBearingSpan.Anchor = AnchorStyles.Right
        LbMBearingSpan.AutoSize = True
        LbMBearingSpan.Location = New Point(71, 74)
        LbMBearingSpan.Name = "LbMBearingSpan"
        LbMBearingSpan.Size = New Size(124, 20)
        LbMBearingSpan.TabIndex = 163
        LbMBearingSpan.Text = "Bearing Span (m)"
        LbMBearingSpan.TextAlign = ContentAlignment.TopRight
        ' 
        ' TbNozzleHeight1
        ' 
        TbNozzleHeight1.Location = New Point(201, 137)
        TbNozzleHeight1.Name = "TbNozzleHeight1"
        TbNozzleHeight1.Size = New Size(149, 27)
        TbNozzleHeight1.TabIndex = 8
        ' 
        ' TbBearingSpan1
        ' 
        TbBearingSpan1.Location = New Point(201, 71)
        TbBearingSpan1.Name = "TbBearingSpan1"
        TbBearingSpan1.Size = New Size(149, 27)
        TbBearingSpan1.TabIndex = 6
        ' 
        ' LabelDriveMtngHeight
        ' 
        LabelDriveMtngHeight.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelDriveMtngHeight.AutoSize = True
        LabelDriveMtngHeight.Location = New Point(32, 104)
        LabelDriveMtngHeight.Margin = New Padding(3, 3, 3, 0)
        LabelDriveMtngHeight.Name = "LabelDriveMtngHeight"
        LabelDriveMtngHeight.Size = New Size(163, 20)
        LabelDriveMtngHeight.TabIndex = 195
        LabelDriveMtngHeight.Text = "Mounting Height (inch)"
        LabelDriveMtngHeight.TextAlign = ContentAlignment.TopRight
        ' 
        ' TBdriveMtngHeight1
        ' 
        TBdriveMtngHeight1.Location = New Point(201, 104)
        TBdriveMtngHeight1.Name = "TBdriveMtngHeight1"
        TBdriveMtngHeight1.Size = New Size(149, 27)
        TBdriveMtngHeight1.TabIndex = 7
        ' 
        ' LbDriveFlange
        ' 
        LbDriveFlange.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbDriveFlange.AutoSize = True
        LbDriveFlange.Location = New Point(106, 170)
        LbDriveFlange.Margin = New Padding(3, 3, 3, 0)
        LbDriveFlange.Name = "LbDriveFlange"
        LbDriveFlange.Size = New Size(89, 20)
        LbDriveFlange.TabIndex = 187
        LbDriveFlange.Text = "Flange Style"
        LbDriveFlange.TextAlign = ContentAlignment.TopRight
        ' 
        ' CB007sealing4
        ' 
        CB007sealing4.CausesValidation = False
        CB007sealing4.DropDownWidth = 200
        CB007sealing4.FormattingEnabled = True
        CB007sealing4.Items.AddRange(New Object() {"None / Open", "Mechanical Seal", "Single Mechanical Seal", "Double Mechanical Seal", "Stuffing Box", "3 Ring Stuffing Box", "6 Ring Stuffing Box", "Axial Shaft Seal", "Bellow Seal", "Cartridge Seal", "Dripless Seal", "Gas Barrier Seal", "Gland Packing Seal", "Labyrinth Seal", "Lip Seal", "Radial Shaft Seal", "Tandem Seal"})
        CB007sealing4.Location = New Point(673, 5)
        CB007sealing4.MaxDropDownItems = 30
        CB007sealing4.Name = "CB007sealing4"
        CB007sealing4.Size = New Size(150, 28)
        CB007sealing4.TabIndex = 60
        CB007sealing4.Text = "None - Open"
        ' 
        ' CbServiceF4
        ' 
        CbServiceF4.CausesValidation = False
        CbServiceF4.DropDownWidth = 260
        CbServiceF4.FormattingEnabled = True
        CbServiceF4.Items.AddRange(New Object() {"Automatic", "1.0 (Light blending)", "1.5 (Intermediate blending)", "2.0 (Strong blending)", "2.3 (Boiling system)", "2.7 (Gas dispersion system)", "3.0 (Significant time at liquid level)", "3.5 (Strong flow stream)", "4.0 (Large volume solid additions)", "5.0 (Impacting of large solids)", "6.0 (Startup in settled solids)", "7.0 (Heavy duty)"})
        CbServiceF4.Location = New Point(673, 38)
        CbServiceF4.MaxDropDownItems = 16
        CbServiceF4.Name = "CbServiceF4"
        CbServiceF4.Size = New Size(149, 28)
        CbServiceF4.TabIndex = 61
        CbServiceF4.Text = "Automatic"
        ' 
        ' TbBearingSpan4
        ' 
        TbBearingSpan4.Location = New Point(673, 71)
        TbBearingSpan4.Name = "TbBearingSpan4"
        TbBearingSpan4.Size = New Size(149, 27)
        TbBearingSpan4.TabIndex = 62
        ' 
        ' TBdriveMtngHeight4
        ' 
        TBdriveMtngHeight4.Location = New Point(673, 104)
        TBdriveMtngHeight4.Name = "TBdriveMtngHeight4"
        TBdriveMtngHeight4.Size = New Size(149, 27)
        TBdriveMtngHeight4.TabIndex = 63
        ' 
        ' TbNozzleHeight4
        ' 
        TbNozzleHeight4.Location = New Point(673, 137)
        TbNozzleHeight4.Name = "TbNozzleHeight4"
        TbNozzleHeight4.Size = New Size(149, 27)
        TbNozzleHeight4.TabIndex = 64
        ' 
        ' CB007sealing3
        ' 
        CB007sealing3.CausesValidation = False
        CB007sealing3.DropDownWidth = 200
        CB007sealing3.FormattingEnabled = True
        CB007sealing3.Items.AddRange(New Object() {"None / Open", "Mechanical Seal", "Single Mechanical Seal", "Double Mechanical Seal", "Stuffing Box", "3 Ring Stuffing Box", "6 Ring Stuffing Box", "Axial Shaft Seal", "Bellow Seal", "Cartridge Seal", "Dripless Seal", "Gas Barrier Seal", "Gland Packing Seal", "Labyrinth Seal", "Lip Seal", "Radial Shaft Seal", "Tandem Seal"})
        CB007sealing3.Location = New Point(517, 5)
        CB007sealing3.MaxDropDownItems = 30
        CB007sealing3.Name = "CB007sealing3"
        CB007sealing3.Size = New Size(149, 28)
        CB007sealing3.TabIndex = 44
        CB007sealing3.Text = "None - Open"
        ' 
        ' CbServiceF3
        ' 
        CbServiceF3.CausesValidation = False
        CbServiceF3.DropDownWidth = 260
        CbServiceF3.FormattingEnabled = True
        CbServiceF3.Items.AddRange(New Object() {"Automatic", "1.0 (Light Duty)", "1.5 (Standard)", "2.0 (Medium Duty)", "2.3 (Boiling system)", "2.7 (Gas dispersion)", "3.0 (Liquid level operation)", "3.5 (Heavy duty)", "4.0 (Large volume solid additions)", "5.0 (Impacting of large solids)", "6.0 (Startup in settled solids)", "7.0 (Very heavy duty)"})
        CbServiceF3.Location = New Point(517, 38)
        CbServiceF3.MaxDropDownItems = 16
        CbServiceF3.Name = "CbServiceF3"
        CbServiceF3.Size = New Size(149, 28)
        CbServiceF3.TabIndex = 45
        CbServiceF3.Text = "Automatic"
        ' 
        ' TbBearingSpan3
        ' 
        TbBearingSpan3.Location = New Point(517, 71)
        TbBearingSpan3.Name = "TbBearingSpan3"
        TbBearingSpan3.Size = New Size(149, 27)
        TbBearingSpan3.TabIndex = 46
        ' 
        ' TBdriveMtngHeight3
        ' 
        TBdriveMtngHeight3.Location = New Point(517, 104)
        TBdriveMtngHeight3.Name = "TBdriveMtngHeight3"
        TBdriveMtngHeight3.Size = New Size(149, 27)
        TBdriveMtngHeight3.TabIndex = 47
        ' 
        ' TbNozzleHeight3
        ' 
        TbNozzleHeight3.Location = New Point(517, 137)
        TbNozzleHeight3.Name = "TbNozzleHeight3"
        TbNozzleHeight3.Size = New Size(149, 27)
        TbNozzleHeight3.TabIndex = 48
        ' 
        ' CB007sealing2
        ' 
        CB007sealing2.CausesValidation = False
        CB007sealing2.DropDownWidth = 200
        CB007sealing2.FormattingEnabled = True
        CB007sealing2.Items.AddRange(New Object() {"None / Open", "Mechanical Seal", "Single Mechanical Seal", "Double Mechanical Seal", "Stuffing Box", "3 Ring Stuffing Box", "6 Ring Stuffing Box", "Axial Shaft Seal", "Bellow Seal", "Cartridge Seal", "Dripless Seal", "Gas Barrier Seal", "Gland Packing Seal", "Labyrinth Seal", "Lip Seal", "Radial Shaft Seal", "Tandem Seal"})
        CB007sealing2.Location = New Point(361, 5)
        CB007sealing2.MaxDropDownItems = 30
        CB007sealing2.Name = "CB007sealing2"
        CB007sealing2.Size = New Size(149, 28)
        CB007sealing2.TabIndex = 28
        CB007sealing2.Text = "None - Open"
        ' 
        ' CbServiceF2
        ' 
        CbServiceF2.CausesValidation = False
        CbServiceF2.DropDownWidth = 260
        CbServiceF2.FormattingEnabled = True
        CbServiceF2.Items.AddRange(New Object() {"Automatic", "1.0 (Light Duty)", "1.5 (Standard)", "2.0 (Medium Duty)", "2.3 (Boiling system)", "2.7 (Gas dispersion)", "3.0 (Liquid level operation)", "3.5 (Heavy duty)", "4.0 (Large volume solid additions)", "5.0 (Impacting of large solids)", "6.0 (Startup in settled solids)", "7.0 (Very heavy duty)"})
        CbServiceF2.Location = New Point(361, 38)
        CbServiceF2.MaxDropDownItems = 16
        CbServiceF2.Name = "CbServiceF2"
        CbServiceF2.Size = New Size(149, 28)
        CbServiceF2.TabIndex = 29
        CbServiceF2.Text = "Automatic"
        ' 
        ' TbBearingSpan2
        ' 
        TbBearingSpan2.Location = New Point(361, 71)
        TbBearingSpan2.Name = "TbBearingSpan2"
        TbBearingSpan2.Size = New Size(149, 27)
        TbBearingSpan2.TabIndex = 30
        ' 
        ' TBdriveMtngHeight2
        ' 
        TBdriveMtngHeight2.Location = New Point(361, 104)
        TBdriveMtngHeight2.Name = "TBdriveMtngHeight2"
        TBdriveMtngHeight2.Size = New Size(149, 27)
        TBdriveMtngHeight2.TabIndex = 31
        ' 
        ' TbNozzleHeight2
        ' 
        TbNozzleHeight2.Location = New Point(361, 137)
        TbNozzleHeight2.Name = "TbNozzleHeight2"
        TbNozzleHeight2.Size = New Size(149, 27)
        TbNozzleHeight2.TabIndex = 32
        ' 
        ' LbMdMotorSpeed0
        ' 
        LbMdMotorSpeed0.Anchor = AnchorStyles.Right
        LbMdMotorSpeed0.AutoSize = True
        LbMdMotorSpeed0.Location = New Point(357, 8)
        LbMdMotorSpeed0.Name = "LbMdMotorSpeed0"
        LbMdMotorSpeed0.Size = New Size(1, 20)
        LbMdMotorSpeed0.TabIndex = 203
        LbMdMotorSpeed0.Text = "Motor Speed"
        LbMdMotorSpeed0.Visible = False
        ' 
        ' LbMdSpeedRange0
        ' 
        LbMdSpeedRange0.Anchor = AnchorStyles.Right
        LbMdSpeedRange0.AutoSize = True
        LbMdSpeedRange0.Location = New Point(357, 41)
        LbMdSpeedRange0.Name = "LbMdSpeedRange0"
        LbMdSpeedRange0.Size = New Size(1, 20)
        LbMdSpeedRange0.TabIndex = 204
        LbMdSpeedRange0.Text = "Motor Speed Range"
        LbMdSpeedRange0.Visible = False
        ' 
        ' LbMdVoltageHz0
        ' 
        LbMdVoltageHz0.Anchor = AnchorStyles.Right
        LbMdVoltageHz0.AutoSize = True
        LbMdVoltageHz0.Location = New Point(357, 74)
        LbMdVoltageHz0.Name = "LbMdVoltageHz0"
        LbMdVoltageHz0.Size = New Size(1, 20)
        LbMdVoltageHz0.TabIndex = 205
        LbMdVoltageHz0.Text = "Motor Voltage / Hz"
        LbMdVoltageHz0.Visible = False
        ' 
        ' LbMdMotorCover0
        ' 
        LbMdMotorCover0.Anchor = AnchorStyles.Right
        LbMdMotorCover0.AutoSize = True
        LbMdMotorCover0.Location = New Point(357, 107)
        LbMdMotorCover0.Name = "LbMdMotorCover0"
        LbMdMotorCover0.Size = New Size(1, 20)
        LbMdMotorCover0.TabIndex = 206
        LbMdMotorCover0.Text = "Motor Cover"
        LbMdMotorCover0.Visible = False
        ' 
        ' LbMdGearboxStyle0
        ' 
        LbMdGearboxStyle0.Anchor = AnchorStyles.Right
        LbMdGearboxStyle0.AutoSize = True
        LbMdGearboxStyle0.Location = New Point(357, 140)
        LbMdGearboxStyle0.Name = "LbMdGearboxStyle0"
        LbMdGearboxStyle0.Size = New Size(1, 20)
        LbMdGearboxStyle0.TabIndex = 207
        LbMdGearboxStyle0.Text = "Gearbox Style"
        LbMdGearboxStyle0.Visible = False
        ' 
        ' LbMdLubrication0
        ' 
        LbMdLubrication0.Anchor = AnchorStyles.Right
        LbMdLubrication0.AutoSize = True
        LbMdLubrication0.Location = New Point(357, 173)
        LbMdLubrication0.Name = "LbMdLubrication0"
        LbMdLubrication0.Size = New Size(1, 20)
        LbMdLubrication0.TabIndex = 210
        LbMdLubrication0.Text = "Gearbox Lubrication"
        LbMdLubrication0.Visible = False
        ' 
        ' LbDriveNote
        ' 
        LbDriveNote.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbDriveNote.AutoSize = True
        LbDriveNote.Location = New Point(153, 236)
        LbDriveNote.Margin = New Padding(3, 3, 3, 0)
        LbDriveNote.Name = "LbDriveNote"
        LbDriveNote.Size = New Size(42, 20)
        LbDriveNote.TabIndex = 192
        LbDriveNote.Text = "Note"
        LbDriveNote.TextAlign = ContentAlignment.TopRight
        ' 
        ' TbDriveNote1
        ' 
        TbDriveNote1.Location = New Point(201, 236)
        TbDriveNote1.Name = "TbDriveNote1"
        TbDriveNote1.Size = New Size(149, 27)
        TbDriveNote1.TabIndex = 11
        ' 
        ' Label47
        ' 
        Label47.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label47.AutoSize = True
        Label47.Location = New Point(95, 200)
        Label47.Name = "Label47"
        Label47.Size = New Size(100, 20)
        Label47.TabIndex = 211
        Label47.Text = "Flange Rating"
        Label47.TextAlign = ContentAlignment.TopRight
        ' 
        ' CbMdMotorSpeed0
        ' 
        CbMdMotorSpeed0.FormattingEnabled = True
        CbMdMotorSpeed0.Items.AddRange(New Object() {"", "Fixed", "Variable", "Two-Speed"})
        CbMdMotorSpeed0.Location = New Point(359, 5)
        CbMdMotorSpeed0.Name = "CbMdMotorSpeed0"
        CbMdMotorSpeed0.Size = New Size(1, 28)
    End Sub

End Class
