Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart32()
        Dim DataGridViewCellStyle1 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As DataGridViewCellStyle = New DataGridViewCellStyle()
        LbRt16.Location = New Point(17, 494)
        LbRt16.MinimumSize = New Size(180, 24)
        LbRt16.Name = "LbRt16"
        LbRt16.Size = New Size(180, 24)
        LbRt16.TabIndex = 48
        LbRt16.Text = "LbRt16"
        LbRt16.TextAlign = ContentAlignment.TopRight
        LbRt17.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbRt17.AutoEllipsis = True
        LbRt17.AutoSize = True
        LbRt17.Location = New Point(17, 525)
        LbRt17.MinimumSize = New Size(180, 24)
        LbRt17.Name = "LbRt17"
        LbRt17.Size = New Size(180, 24)
        LbRt17.TabIndex = 50
        LbRt17.Text = "LbRt17"
        LbRt17.TextAlign = ContentAlignment.TopRight
        LbRt18.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbRt18.AutoEllipsis = True
        LbRt18.AutoSize = True
        LbRt18.Location = New Point(17, 556)
        LbRt18.MinimumSize = New Size(180, 24)
        LbRt18.Name = "LbRt18"
        LbRt18.Size = New Size(180, 24)
        LbRt18.TabIndex = 52
        LbRt18.Text = "LbRt18"
        LbRt18.TextAlign = ContentAlignment.TopRight
        LbRt19.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbRt19.AutoEllipsis = True
        LbRt19.AutoSize = True
        LbRt19.Location = New Point(17, 587)
        LbRt19.MinimumSize = New Size(180, 24)
        LbRt19.Name = "LbRt19"
        LbRt19.Size = New Size(180, 24)
        LbRt19.TabIndex = 54
        LbRt19.Text = "LbRt19"
        LbRt19.TextAlign = ContentAlignment.TopRight
        LbRt20.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbRt20.AutoEllipsis = True
        LbRt20.AutoSize = True
        LbRt20.Location = New Point(17, 618)
        LbRt20.MinimumSize = New Size(180, 24)
        LbRt20.Name = "LbRt20"
        LbRt20.Size = New Size(180, 24)
        LbRt20.TabIndex = 55
        LbRt20.Text = "LbRt20"
        LbRt20.TextAlign = ContentAlignment.TopRight
        LbRt22.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbRt22.AutoEllipsis = True
        LbRt22.AutoSize = True
        LbRt22.Location = New Point(17, 680)
        LbRt22.MinimumSize = New Size(180, 24)
        LbRt22.Name = "LbRt22"
        LbRt22.Size = New Size(180, 24)
        LbRt22.TabIndex = 66
        LbRt22.Text = "LbRt22"
        LbRt22.TextAlign = ContentAlignment.TopRight
        LbRt24.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbRt24.AutoEllipsis = True
        LbRt24.AutoSize = True
        LbRt24.Location = New Point(17, 742)
        LbRt24.MinimumSize = New Size(180, 24)
        LbRt24.Name = "LbRt24"
        LbRt24.Size = New Size(180, 24)
        LbRt24.TabIndex = 70
        LbRt24.Text = "LbRt24"
        LbRt24.TextAlign = ContentAlignment.TopRight
        LbRt27.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbRt27.AutoEllipsis = True
        LbRt27.AutoSize = True
        LbRt27.Location = New Point(17, 835)
        LbRt27.MinimumSize = New Size(180, 24)
        LbRt27.Name = "LbRt27"
        LbRt27.Size = New Size(180, 24)
        LbRt27.TabIndex = 76
        LbRt27.Text = "LbRt27"
        LbRt27.TextAlign = ContentAlignment.TopRight
        LbRt28.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbRt28.AutoEllipsis = True
        LbRt28.AutoSize = True
        LbRt28.Location = New Point(17, 866)
        LbRt28.MinimumSize = New Size(180, 24)
        LbRt28.Name = "LbRt28"
        LbRt28.Size = New Size(180, 24)
        LbRt28.TabIndex = 74
        LbRt28.Text = "LbRt28"
        LbRt28.TextAlign = ContentAlignment.TopRight
        LbRt32.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbRt32.AutoEllipsis = True
        LbRt32.AutoSize = True
        LbRt32.Location = New Point(17, 990)
        LbRt32.MinimumSize = New Size(180, 24)
        LbRt32.Name = "LbRt32"
        LbRt32.Size = New Size(180, 24)
        LbRt32.TabIndex = 84
        LbRt32.Text = "LbRt32"
        LbRt32.TextAlign = ContentAlignment.TopRight
        LbRt33.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbRt33.AutoEllipsis = True
        LbRt33.AutoSize = True
        LbRt33.Location = New Point(17, 1021)
        LbRt33.MinimumSize = New Size(180, 24)
        LbRt33.Name = "LbRt33"
        LbRt33.Size = New Size(180, 24)
        LbRt33.TabIndex = 82
        LbRt33.Text = "LbRt33"
        LbRt33.TextAlign = ContentAlignment.TopRight
        LbRt35.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbRt35.AutoEllipsis = True
        LbRt35.AutoSize = True
        LbRt35.Location = New Point(17, 1083)
        LbRt35.MinimumSize = New Size(180, 24)
        LbRt35.Name = "LbRt35"
        LbRt35.Size = New Size(180, 24)
        LbRt35.TabIndex = 92
        LbRt35.Text = "LbRt35"
        LbRt35.TextAlign = ContentAlignment.TopRight
        TlpResultsPanelLeft.AutoSizeMode = AutoSizeMode.GrowAndShrink
        TlpResultsPanelLeft.ColumnCount = 2
        TlpResultsPanelLeft.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 160F))
        TlpResultsPanelLeft.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 197F))
        TlpResultsPanelLeft.Controls.Add(LabelEffViscValue, 1, 16)
        TlpResultsPanelLeft.Controls.Add(LabelShearRateValue, 1, 15)
        TlpResultsPanelLeft.Controls.Add(LbTipSpeedValue, 1, 14)
        TlpResultsPanelLeft.Controls.Add(LB114powernr, 1, 13)
        TlpResultsPanelLeft.Controls.Add(LB117description, 1, 12)
        TlpResultsPanelLeft.Controls.Add(LB112reynolds, 1, 11)
        TlpResultsPanelLeft.Controls.Add(LB111powerdrawperc, 1, 10)
        TlpResultsPanelLeft.Controls.Add(LB110mainimpeller, 1, 9)
        TlpResultsPanelLeft.Controls.Add(LbStressValue, 1, 8)
        TlpResultsPanelLeft.Controls.Add(LbCritSpeedValue, 1, 7)
        TlpResultsPanelLeft.Controls.Add(LbLoadGassedValue, 1, 6)
        TlpResultsPanelLeft.Controls.Add(LbLoadUngassedValue, 1, 5)
        TlpResultsPanelLeft.Controls.Add(LbMainDriveValue, 1, 4)
        TlpResultsPanelLeft.Controls.Add(LabelPgPu2, 1, 3)
        TlpResultsPanelLeft.Controls.Add(LabelTotPvalG, 1, 2)
        TlpResultsPanelLeft.Controls.Add(LabelTotPvalU, 1, 1)
        TlpResultsPanelLeft.Controls.Add(LabelFlowRegimeCaption, 0, 0)
        TlpResultsPanelLeft.Controls.Add(Label12totPu, 0, 1)
        TlpResultsPanelLeft.Controls.Add(Label13TotPg, 0, 2)
        TlpResultsPanelLeft.Controls.Add(Label4PgPu, 0, 3)
        TlpResultsPanelLeft.Controls.Add(LbMainDrive, 0, 4)
        TlpResultsPanelLeft.Controls.Add(LB110, 0, 9)
        TlpResultsPanelLeft.Controls.Add(LB111, 0, 10)
        TlpResultsPanelLeft.Controls.Add(LB112, 0, 11)
        TlpResultsPanelLeft.Controls.Add(LB117, 0, 12)
        TlpResultsPanelLeft.Controls.Add(LB114, 0, 13)
        TlpResultsPanelLeft.Controls.Add(LbCritSpeed, 0, 7)
        TlpResultsPanelLeft.Controls.Add(LbLoadUngassed, 0, 5)
        TlpResultsPanelLeft.Controls.Add(LbStress, 0, 8)
        TlpResultsPanelLeft.Controls.Add(LbLoadGassed, 0, 6)
        TlpResultsPanelLeft.Controls.Add(Label11EffVisc, 0, 16)
        TlpResultsPanelLeft.Controls.Add(Label10, 0, 15)
        TlpResultsPanelLeft.Controls.Add(LbTipSpeed, 0, 14)
        TlpResultsPanelLeft.Location = New Point(1, 7)
        TlpResultsPanelLeft.Name = "TlpResultsPanelLeft"
        TlpResultsPanelLeft.RowCount = 17
        TlpResultsPanelLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 28F))
        TlpResultsPanelLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpResultsPanelLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpResultsPanelLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpResultsPanelLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpResultsPanelLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpResultsPanelLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpResultsPanelLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpResultsPanelLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpResultsPanelLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpResultsPanelLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpResultsPanelLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpResultsPanelLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpResultsPanelLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpResultsPanelLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpResultsPanelLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpResultsPanelLeft.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpResultsPanelLeft.Size = New Size(357, 520)
        TlpResultsPanelLeft.TabIndex = 3
        LabelEffViscValue.BorderStyle = BorderStyle.FixedSingle
        LabelEffViscValue.Location = New Point(162, 493)
        LabelEffViscValue.Margin = New Padding(2, 0, 0, 0)
        LabelEffViscValue.Name = "LabelEffViscValue"
        LabelEffViscValue.Size = New Size(180, 24)
        LabelEffViscValue.TabIndex = 28
        LabelEffViscValue.Text = "LabelEffViscValue"
        LabelShearRateValue.BorderStyle = BorderStyle.FixedSingle
        LabelShearRateValue.Location = New Point(162, 462)
        LabelShearRateValue.Margin = New Padding(2, 0, 0, 0)
        LabelShearRateValue.Name = "LabelShearRateValue"
        LabelShearRateValue.Size = New Size(180, 24)
        LabelShearRateValue.TabIndex = 26
        LabelShearRateValue.Text = "LabelShearRateValue"
        LbTipSpeedValue.BorderStyle = BorderStyle.FixedSingle
        LbTipSpeedValue.Location = New Point(162, 431)
        LbTipSpeedValue.Margin = New Padding(2, 0, 0, 0)
        LbTipSpeedValue.Name = "LbTipSpeedValue"
        LbTipSpeedValue.Size = New Size(180, 24)
        LbTipSpeedValue.TabIndex = 55
        LbTipSpeedValue.Text = "LbTipSpeedValue"
        LbTipSpeedValue.TextAlign = ContentAlignment.MiddleLeft
        LB114powernr.BorderStyle = BorderStyle.FixedSingle
        LB114powernr.Location = New Point(162, 400)
        LB114powernr.Margin = New Padding(2, 0, 0, 0)
        LB114powernr.Name = "LB114powernr"
        LB114powernr.Size = New Size(180, 24)
        LB114powernr.TabIndex = 11
        LB114powernr.Text = "LB114powernr"
        LB114powernr.TextAlign = ContentAlignment.MiddleLeft
        LB117description.BorderStyle = BorderStyle.FixedSingle
        LB117description.Location = New Point(162, 369)
        LB117description.Margin = New Padding(2, 0, 0, 0)
        LB117description.Name = "LB117description"
        LB117description.Size = New Size(180, 24)
        LB117description.TabIndex = 15
        LB117description.Text = "LB117description"
        LB117description.TextAlign = ContentAlignment.MiddleLeft
        LB112reynolds.BorderStyle = BorderStyle.FixedSingle
        LB112reynolds.Location = New Point(162, 338)
        LB112reynolds.Margin = New Padding(2, 0, 0, 0)
        LB112reynolds.Name = "LB112reynolds"
        LB112reynolds.Size = New Size(180, 24)
        LB112reynolds.TabIndex = 9
        LB112reynolds.Text = "LB112reynolds"
        LB112reynolds.TextAlign = ContentAlignment.MiddleLeft
        LB111powerdrawperc.BorderStyle = BorderStyle.FixedSingle
        LB111powerdrawperc.Location = New Point(162, 307)
        LB111powerdrawperc.Margin = New Padding(2, 0, 0, 0)
        LB111powerdrawperc.Name = "LB111powerdrawperc"
        LB111powerdrawperc.Size = New Size(180, 24)
        LB111powerdrawperc.TabIndex = 8
        LB111powerdrawperc.Text = "LB111powerdrawperc"
        LB111powerdrawperc.TextAlign = ContentAlignment.MiddleLeft
        LB110mainimpeller.BorderStyle = BorderStyle.FixedSingle
        LB110mainimpeller.Location = New Point(162, 276)
        LB110mainimpeller.Margin = New Padding(2, 0, 0, 0)
        LB110mainimpeller.Name = "LB110mainimpeller"
        LB110mainimpeller.Size = New Size(180, 24)
        LB110mainimpeller.TabIndex = 7
        LB110mainimpeller.Text = "LB110mainimpeller"
        LB110mainimpeller.TextAlign = ContentAlignment.MiddleLeft
        LbStressValue.BorderStyle = BorderStyle.FixedSingle
        LbStressValue.Location = New Point(162, 245)
        LbStressValue.Margin = New Padding(2, 0, 0, 0)
        LbStressValue.Name = "LbStressValue"
        LbStressValue.Size = New Size(180, 24)
        LbStressValue.TabIndex = 50
        LbStressValue.Text = "LbStressValue"
        LbCritSpeedValue.BorderStyle = BorderStyle.FixedSingle
        LbCritSpeedValue.Location = New Point(162, 214)
        LbCritSpeedValue.Margin = New Padding(2, 0, 0, 0)
        LbCritSpeedValue.Name = "LbCritSpeedValue"
        LbCritSpeedValue.Size = New Size(180, 24)
        LbCritSpeedValue.TabIndex = 49
        LbCritSpeedValue.Text = "LbCritSpeedValue"
        LbLoadGassedValue.BorderStyle = BorderStyle.FixedSingle
        LbLoadGassedValue.Location = New Point(162, 183)
        LbLoadGassedValue.Margin = New Padding(2, 0, 0, 0)
        LbLoadGassedValue.Name = "LbLoadGassedValue"
        LbLoadGassedValue.Size = New Size(180, 24)
        LbLoadGassedValue.TabIndex = 52
        LbLoadGassedValue.Text = "LbLoadGassedValue"
        LbLoadUngassedValue.BorderStyle = BorderStyle.FixedSingle
        LbLoadUngassedValue.Location = New Point(162, 152)
        LbLoadUngassedValue.Margin = New Padding(2, 0, 0, 0)
        LbLoadUngassedValue.Name = "LbLoadUngassedValue"
        LbLoadUngassedValue.Size = New Size(180, 24)
        LbLoadUngassedValue.TabIndex = 51
        LbLoadUngassedValue.Text = "LbLoadUngassedValue"
        LbMainDriveValue.BorderStyle = BorderStyle.FixedSingle
        LbMainDriveValue.Location = New Point(162, 121)
        LbMainDriveValue.Margin = New Padding(2, 0, 0, 0)
        LbMainDriveValue.Name = "LbMainDriveValue"
        LbMainDriveValue.Size = New Size(180, 24)
        LbMainDriveValue.TabIndex = 53
        LbMainDriveValue.Text = "LbMainDriveValue"
        LabelPgPu2.BorderStyle = BorderStyle.FixedSingle
        LabelPgPu2.Location = New Point(162, 90)
        LabelPgPu2.Margin = New Padding(2, 0, 0, 0)
        LabelPgPu2.Name = "LabelPgPu2"
        LabelPgPu2.Size = New Size(180, 24)
        LabelPgPu2.TabIndex = 42
        LabelPgPu2.Text = "LabelPgPu2"
        LabelTotPvalG.BorderStyle = BorderStyle.FixedSingle
        LabelTotPvalG.Location = New Point(162, 59)
        LabelTotPvalG.Margin = New Padding(2, 0, 0, 0)
        LabelTotPvalG.Name = "LabelTotPvalG"
        LabelTotPvalG.Size = New Size(180, 24)
        LabelTotPvalG.TabIndex = 40
        LabelTotPvalG.Text = "LabelTotPvalG"
        LabelTotPvalU.BorderStyle = BorderStyle.FixedSingle
        LabelTotPvalU.Location = New Point(162, 28)
        LabelTotPvalU.Margin = New Padding(2, 0, 0, 0)
        LabelTotPvalU.Name = "LabelTotPvalU"
        LabelTotPvalU.Size = New Size(180, 24)
        LabelTotPvalU.TabIndex = 38
        LabelTotPvalU.Text = "LabelTotPvalU"
        LabelFlowRegimeCaption.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelFlowRegimeCaption.AutoSize = True
        LabelFlowRegimeCaption.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LabelFlowRegimeCaption.Location = New Point(7, 0)
        LabelFlowRegimeCaption.MinimumSize = New Size(150, 20)
        LabelFlowRegimeCaption.Name = "LabelFlowRegimeCaption"
        LabelFlowRegimeCaption.Size = New Size(150, 20)
        LabelFlowRegimeCaption.TabIndex = 24
        LabelFlowRegimeCaption.Text = "Power Draw"
        LabelFlowRegimeCaption.TextAlign = ContentAlignment.TopRight
        Label12totPu.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label12totPu.AutoSize = True
        Label12totPu.Location = New Point(7, 28)
        Label12totPu.MinimumSize = New Size(150, 20)
        Label12totPu.Name = "Label12totPu"
        Label12totPu.Size = New Size(150, 20)
        Label12totPu.TabIndex = 37
        Label12totPu.Text = "Total Pᵤ (HP)"
        Label12totPu.TextAlign = ContentAlignment.TopRight
        Label13TotPg.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label13TotPg.AutoSize = True
        Label13TotPg.Location = New Point(7, 59)
        Label13TotPg.MinimumSize = New Size(150, 20)
        Label13TotPg.Name = "Label13TotPg"
        Label13TotPg.Size = New Size(150, 20)
        Label13TotPg.TabIndex = 39
        Label13TotPg.Text = "Total P₉ (HP)"
        Label13TotPg.TextAlign = ContentAlignment.TopRight
        Label4PgPu.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label4PgPu.AutoSize = True
        Label4PgPu.Location = New Point(7, 90)
        Label4PgPu.MinimumSize = New Size(150, 20)
        Label4PgPu.Name = "Label4PgPu"
        Label4PgPu.Size = New Size(150, 20)
        Label4PgPu.TabIndex = 41
        Label4PgPu.Text = "P₉/Pᵤ"
        Label4PgPu.TextAlign = ContentAlignment.TopRight
        LbMainDrive.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbMainDrive.AutoSize = True
        LbMainDrive.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LbMainDrive.Location = New Point(7, 121)
        LbMainDrive.MinimumSize = New Size(150, 20)
        LbMainDrive.Name = "LbMainDrive"
        LbMainDrive.Size = New Size(150, 20)
        LbMainDrive.TabIndex = 43
        LbMainDrive.Text = "Main Drive"
        LbMainDrive.TextAlign = ContentAlignment.TopRight
        LB110.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB110.AutoSize = True
        LB110.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LB110.Location = New Point(7, 276)
        LB110.MinimumSize = New Size(150, 20)
        LB110.Name = "LB110"
        LB110.Size = New Size(150, 20)
        LB110.TabIndex = 0
        LB110.Text = "Main Impeller"
        LB110.TextAlign = ContentAlignment.TopRight
        LB111.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB111.AutoSize = True
        LB111.Location = New Point(7, 307)
        LB111.MinimumSize = New Size(150, 20)
        LB111.Name = "LB111"
        LB111.Size = New Size(150, 20)
        LB111.TabIndex = 1
        LB111.Text = "% Total Power Draw"
        LB111.TextAlign = ContentAlignment.TopRight
        LB112.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB112.AutoSize = True
        LB112.Location = New Point(7, 338)
        LB112.MinimumSize = New Size(150, 20)
        LB112.Name = "LB112"
        LB112.Size = New Size(150, 20)
        LB112.TabIndex = 2
        LB112.Text = "Reynolds Re"
        LB112.TextAlign = ContentAlignment.TopRight
        LB117.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB117.AutoSize = True
        LB117.Location = New Point(7, 369)
        LB117.MinimumSize = New Size(150, 20)
        LB117.Name = "LB117"
        LB117.Size = New Size(150, 20)
        LB117.TabIndex = 14
        LB117.Text = "Description"
        LB117.TextAlign = ContentAlignment.TopRight
        LB114.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB114.AutoSize = True
        LB114.Location = New Point(7, 400)
        LB114.MinimumSize = New Size(150, 20)
        LB114.Name = "LB114"
        LB114.Size = New Size(150, 20)
        LB114.TabIndex = 4
        LB114.Text = "Power Po"
        LB114.TextAlign = ContentAlignment.TopRight
        LbCritSpeed.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbCritSpeed.AutoSize = True
        LbCritSpeed.Location = New Point(7, 214)
        LbCritSpeed.MinimumSize = New Size(150, 20)
        LbCritSpeed.Name = "LbCritSpeed"
        LbCritSpeed.Size = New Size(150, 20)
        LbCritSpeed.TabIndex = 46
        LbCritSpeed.Text = "% Critical Speed"
        LbCritSpeed.TextAlign = ContentAlignment.TopRight
        LbLoadUngassed.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbLoadUngassed.AutoSize = True
        LbLoadUngassed.Location = New Point(7, 152)
        LbLoadUngassed.MinimumSize = New Size(150, 20)
        LbLoadUngassed.Name = "LbLoadUngassed"
        LbLoadUngassed.Size = New Size(150, 20)
        LbLoadUngassed.TabIndex = 44
        LbLoadUngassed.Text = "% Loaded"
        LbLoadUngassed.TextAlign = ContentAlignment.TopRight
        LbStress.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbStress.AutoSize = True
        LbStress.Location = New Point(7, 245)
        LbStress.MinimumSize = New Size(150, 20)
        LbStress.Name = "LbStress"
        LbStress.Size = New Size(150, 20)
        LbStress.TabIndex = 45
        LbStress.Text = "% Allowable Stress"
        LbStress.TextAlign = ContentAlignment.TopRight
        LbLoadGassed.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbLoadGassed.AutoSize = True
        LbLoadGassed.Location = New Point(7, 183)
        LbLoadGassed.MinimumSize = New Size(150, 20)
        LbLoadGassed.Name = "LbLoadGassed"
        LbLoadGassed.Size = New Size(150, 20)
        LbLoadGassed.TabIndex = 47
        LbLoadGassed.Text = "% Loaded Gassed"
        LbLoadGassed.TextAlign = ContentAlignment.TopRight
        Label11EffVisc.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label11EffVisc.AutoSize = True
        Label11EffVisc.Location = New Point(7, 493)
        Label11EffVisc.MinimumSize = New Size(150, 20)
        Label11EffVisc.Name = "Label11EffVisc"
        Label11EffVisc.Size = New Size(150, 20)
        Label11EffVisc.TabIndex = 27
        Label11EffVisc.Text = "Eff. Visc. (mPas)"
        Label11EffVisc.TextAlign = ContentAlignment.TopRight
        Label10.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label10.AutoSize = True
        Label10.Location = New Point(7, 462)
        Label10.MinimumSize = New Size(150, 20)
        Label10.Name = "Label10"
        Label10.Size = New Size(150, 20)
        Label10.TabIndex = 25
        Label10.Text = "Impeller Shear (1/s)"
        Label10.TextAlign = ContentAlignment.TopRight
        LbTipSpeed.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbTipSpeed.AutoSize = True
        LbTipSpeed.Location = New Point(7, 431)
        LbTipSpeed.MinimumSize = New Size(150, 20)
        LbTipSpeed.Name = "LbTipSpeed"
        LbTipSpeed.Size = New Size(150, 20)
        LbTipSpeed.TabIndex = 54
        LbTipSpeed.Text = "Tip Speed (m/s)"
        LbTipSpeed.TextAlign = ContentAlignment.TopRight
        TabCompare.BorderStyle = BorderStyle.FixedSingle
        TabCompare.Controls.Add(CkLockActive)
        TabCompare.Controls.Add(Label7)
        TabCompare.Controls.Add(BtnSetActive4)
        TabCompare.Controls.Add(BtnSetActive3)
        TabCompare.Controls.Add(BtnSetActive2)
        TabCompare.Controls.Add(BtnSetActive1)
        TabCompare.Controls.Add(PbComp4)
        TabCompare.Controls.Add(CbCmpDesign4)
        TabCompare.Controls.Add(DGvCompare)
        TabCompare.Controls.Add(BtnCompUpdate)
        TabCompare.Controls.Add(PbComp1)
        TabCompare.Controls.Add(PbComp3)
        TabCompare.Controls.Add(PbComp2)
        TabCompare.Controls.Add(CbCmpDesign3)
        TabCompare.Controls.Add(CbCmpDesign2)
        TabCompare.Controls.Add(CbCmpDesign1)
        TabCompare.Controls.Add(LbCompare)
        TabCompare.Location = New Point(4, 29)
        TabCompare.Name = "TabCompare"
        TabCompare.Size = New Size(864, 637)
        TabCompare.TabIndex = 13
        TabCompare.Text = "Compare"
        TabCompare.UseVisualStyleBackColor = True
        CkLockActive.AutoSize = True
        CkLockActive.Location = New Point(10, 489)
        CkLockActive.Name = "CkLockActive"
        CkLockActive.Size = New Size(139, 24)
        CkLockActive.TabIndex = 13
        CkLockActive.Text = "Column 1 locked"
        CkLockActive.UseVisualStyleBackColor = True
        Label7.AutoSize = True
        Label7.Location = New Point(28, 513)
        Label7.Name = "Label7"
        Label7.Size = New Size(118, 20)
        Label7.TabIndex = 14
        Label7.Text = "to Active Design"
        BtnSetActive4.FlatStyle = FlatStyle.System
        BtnSetActive4.Font = New Font("Segoe UI", 11.25F)
        BtnSetActive4.Location = New Point(690, 593)
        BtnSetActive4.Margin = New Padding(0)
        BtnSetActive4.Name = "BtnSetActive4"
        BtnSetActive4.Size = New Size(120, 32)
        BtnSetActive4.TabIndex = 11
        BtnSetActive4.Text = "Set as Active"
        BtnSetActive4.UseVisualStyleBackColor = True
        BtnSetActive3.FlatStyle = FlatStyle.System
        BtnSetActive3.Font = New Font("Segoe UI", 11.25F)
        BtnSetActive3.Location = New Point(530, 593)
        BtnSetActive3.Margin = New Padding(0)
        BtnSetActive3.Name = "BtnSetActive3"
        BtnSetActive3.Size = New Size(120, 32)
        BtnSetActive3.TabIndex = 9
        BtnSetActive3.Text = "Set as Active"
        BtnSetActive3.UseVisualStyleBackColor = True
        BtnSetActive2.FlatStyle = FlatStyle.System
        BtnSetActive2.Font = New Font("Segoe UI", 11.25F)
        BtnSetActive2.Location = New Point(370, 593)
        BtnSetActive2.Margin = New Padding(0)
        BtnSetActive2.Name = "BtnSetActive2"
        BtnSetActive2.Size = New Size(120, 32)
        BtnSetActive2.TabIndex = 7
        BtnSetActive2.Text = "Set as Active"
        BtnSetActive2.UseVisualStyleBackColor = True
        BtnSetActive1.FlatStyle = FlatStyle.System
        BtnSetActive1.Font = New Font("Segoe UI", 11.25F)
        BtnSetActive1.Location = New Point(210, 593)
        BtnSetActive1.Margin = New Padding(0)
        BtnSetActive1.Name = "BtnSetActive1"
        BtnSetActive1.Size = New Size(120, 32)
        BtnSetActive1.TabIndex = 5
        BtnSetActive1.Text = "Set as Active"
        BtnSetActive1.UseVisualStyleBackColor = True
        PbComp4.BackgroundImageLayout = ImageLayout.Zoom
        PbComp4.BorderStyle = BorderStyle.FixedSingle
        PbComp4.Location = New Point(675, 440)
        PbComp4.Name = "PbComp4"
        PbComp4.Size = New Size(150, 150)
        PbComp4.TabIndex = 12
        PbComp4.TabStop = False
        CbCmpDesign4.FormattingEnabled = True
        CbCmpDesign4.Items.AddRange(New Object() {"Design 1", "Design 2", "Design 3", "Design 4", "Design 5", "Design 6", "Design 7", "Design 8", "Design 9", "Design 10"})
        CbCmpDesign4.Location = New Point(670, 7)
        CbCmpDesign4.Name = "CbCmpDesign4"
        CbCmpDesign4.Size = New Size(150, 28)
        CbCmpDesign4.TabIndex = 4
        DGvCompare.AllowUserToAddRows = False
        DGvCompare.AllowUserToDeleteRows = False
        DGvCompare.AllowUserToResizeColumns = False
        DGvCompare.AllowUserToResizeRows = False
        DGvCompare.BackgroundColor = SystemColors.Control
        DGvCompare.BorderStyle = BorderStyle.None
        DGvCompare.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle1.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = SystemColors.Control
        DataGridViewCellStyle1.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle1.ForeColor = SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = DataGridViewTriState.True
        DGvCompare.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        DGvCompare.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DGvCompare.ColumnHeadersVisible = False
        DataGridViewCellStyle2.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = SystemColors.Control
        DataGridViewCellStyle2.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle2.ForeColor = SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = DataGridViewTriState.False
        DGvCompare.DefaultCellStyle = DataGridViewCellStyle2
        DGvCompare.GridColor = SystemColors.ActiveBorder
        DGvCompare.Location = New Point(10, 48)
        DGvCompare.Name = "DGvCompare"
        DGvCompare.RowHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle3.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = SystemColors.Control
        DataGridViewCellStyle3.Font = New Font("Segoe UI", 11.25F)
        DataGridViewCellStyle3.ForeColor = SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = SystemColors.Control
        DataGridViewCellStyle3.SelectionForeColor = SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = DataGridViewTriState.True
        DGvCompare.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        DGvCompare.RowHeadersVisible = False
        DGvCompare.Size = New Size(840, 376)
        DGvCompare.TabIndex = 21
        BtnCompUpdate.Font = New Font("Segoe UI", 11.25F)
        BtnCompUpdate.Location = New Point(10, 440)
        BtnCompUpdate.Name = "BtnCompUpdate"
        BtnCompUpdate.Size = New Size(140, 32)
        BtnCompUpdate.TabIndex = 0
        BtnCompUpdate.Text = "Reset Table"
        BtnCompUpdate.UseVisualStyleBackColor = True
        PbComp1.BackgroundImageLayout = ImageLayout.Zoom
        PbComp1.BorderStyle = BorderStyle.FixedSingle
        PbComp1.Location = New Point(195, 440)
        PbComp1.Margin = New Padding(0)
        PbComp1.Name = "PbComp1"
        PbComp1.Size = New Size(150, 150)
        PbComp1.TabIndex = 6
        PbComp1.TabStop = False
        PbComp3.BackgroundImageLayout = ImageLayout.Zoom
        PbComp3.BorderStyle = BorderStyle.FixedSingle
        PbComp3.Location = New Point(515, 440)
        PbComp3.Name = "PbComp3"
        PbComp3.Size = New Size(150, 150)
        PbComp3.TabIndex = 10
        PbComp3.TabStop = False
        PbComp2.BackgroundImageLayout = ImageLayout.Zoom
        PbComp2.BorderStyle = BorderStyle.FixedSingle
        PbComp2.Location = New Point(355, 440)
        PbComp2.Name = "PbComp2"
        PbComp2.Size = New Size(150, 150)
        PbComp2.TabIndex = 8
        PbComp2.TabStop = False
        CbCmpDesign3.FormattingEnabled = True
        CbCmpDesign3.Items.AddRange(New Object() {"Design 1", "Design 2", "Design 3", "Design 4", "Design 5", "Design 6", "Design 7", "Design 8", "Design 9", "Design 10"})
        CbCmpDesign3.Location = New Point(510, 7)
        CbCmpDesign3.Name = "CbCmpDesign3"
        CbCmpDesign3.Size = New Size(150, 28)
        CbCmpDesign3.TabIndex = 3
        CbCmpDesign2.FormattingEnabled = True
        CbCmpDesign2.Items.AddRange(New Object() {"Design 1", "Design 2", "Design 3", "Design 4", "Design 5", "Design 6", "Design 7", "Design 8", "Design 9", "Design 10"})
        CbCmpDesign2.Location = New Point(350, 7)
        CbCmpDesign2.Name = "CbCmpDesign2"
        CbCmpDesign2.Size = New Size(150, 28)
        CbCmpDesign2.TabIndex = 2
        CbCmpDesign1.FormattingEnabled = True
        CbCmpDesign1.Items.AddRange(New Object() {"Design 1", "Design 2", "Design 3", "Design 4", "Design 5", "Design 6", "Design 7", "Design 8", "Design 9", "Design 10"})
        CbCmpDesign1.Location = New Point(190, 7)
        CbCmpDesign1.Name = "CbCmpDesign1"
        CbCmpDesign1.Size = New Size(150, 28)
        CbCmpDesign1.TabIndex = 1
        LbCompare.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LbCompare.Location = New Point(4, 10)
        LbCompare.Name = "LbCompare"
        LbCompare.Size = New Size(180, 21)
        LbCompare.TabIndex = 16
        LbCompare.Text = "Designs to compare"
        LbCompare.TextAlign = ContentAlignment.MiddleRight
        TabReportList.Controls.Add(ReportErrorMessage)
        TabReportList.Controls.Add(ReportView)
        TabReportList.Location = New Point(4, 29)
        TabReportList.Name = "TabReportList"
        TabReportList.Padding = New Padding(3)
        TabReportList.Size = New Size(864, 637)
        TabReportList.TabIndex = 1
        TabReportList.Text = "Report"
        TabReportList.UseVisualStyleBackColor = True
        ReportErrorMessage.AutoSize = True
        ReportErrorMessage.Location = New Point(10, 18)
        ReportErrorMessage.Name = "ReportErrorMessage"
        ReportErrorMessage.Size = New Size(449, 20)
        ReportErrorMessage.TabIndex = 3
        ReportErrorMessage.Text = "Not able to display the report. It may be open in another program."
        ReportErrorMessage.Visible = False
        ReportView.AccessibleRole = AccessibleRole.None
        ReportView.AllowExternalDrop = False
        ReportView.CreationProperties = Nothing
        ReportView.DefaultBackgroundColor = Color.White
        ReportView.Location = New Point(2, 2)
        ReportView.Name = "ReportView"
        ReportView.Size = New Size(850, 600)
        ReportView.TabIndex = 2
        ReportView.ZoomFactor = 1R
        TabPowerLoads.Controls.Add(BtnDrive)
        TabPowerLoads.Controls.Add(GbLoadsDrive)
        TabPowerLoads.Controls.Add(GbLoadsShaft)
        TabPowerLoads.Location = New Point(4, 29)
        TabPowerLoads.Name = "TabPowerLoads"
        TabPowerLoads.Size = New Size(864, 637)
        TabPowerLoads.TabIndex = 4
        TabPowerLoads.Text = "Loads"
        TabPowerLoads.UseVisualStyleBackColor = True
        BtnDrive.Location = New Point(756, 10)
        BtnDrive.Name = "BtnDrive"
        BtnDrive.Size = New Size(96, 32)
        BtnDrive.TabIndex = 26
        BtnDrive.Text = "Drive"
        BtnDrive.UseVisualStyleBackColor = True
        GbLoadsDrive.Controls.Add(TlpLoadsDrive)
        GbLoadsDrive.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        GbLoadsDrive.Location = New Point(30, 20)
        GbLoadsDrive.Name = "GbLoadsDrive"
        GbLoadsDrive.Size = New Size(570, 404)
        GbLoadsDrive.TabIndex = 5
        GbLoadsDrive.TabStop = False
        GbLoadsDrive.Text = "Drive Loads"
        TlpLoadsDrive.ColumnCount = 3
        TlpLoadsDrive.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 213F))
        TlpLoadsDrive.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 166F))
        TlpLoadsDrive.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 166F))
        TlpLoadsDrive.Controls.Add(LB122, 0, 1)
        TlpLoadsDrive.Controls.Add(LabelPowerDrawCaption, 0, 0)
        TlpLoadsDrive.Controls.Add(LB122totalpower, 2, 1)
        TlpLoadsDrive.Controls.Add(Label8, 1, 0)
        TlpLoadsDrive.Controls.Add(Label9, 2, 0)
        TlpLoadsDrive.Controls.Add(LB123powerungassed, 1, 1)
        TlpLoadsDrive.Controls.Add(LB124pgpu, 2, 2)
        TlpLoadsDrive.Controls.Add(LB124, 0, 2)
        TlpLoadsDrive.Controls.Add(LB125pv, 2, 3)
        TlpLoadsDrive.Controls.Add(LB125, 0, 3)
        TlpLoadsDrive.Controls.Add(LB126pvungassed, 1, 3)
        TlpLoadsDrive.Controls.Add(LbPmass, 0, 4)
        TlpLoadsDrive.Controls.Add(LbPmassU, 1, 4)
        TlpLoadsDrive.Controls.Add(LbPmassG, 2, 4)
        TlpLoadsDrive.Controls.Add(LBDrive4Caption, 0, 11)
        TlpLoadsDrive.Controls.Add(LbLoad4U, 1, 11)
        TlpLoadsDrive.Controls.Add(LbLoad4G, 2, 11)
        TlpLoadsDrive.Controls.Add(LbLoad3G, 2, 10)
        TlpLoadsDrive.Controls.Add(LbLoad3U, 1, 10)
        TlpLoadsDrive.Controls.Add(LBDrive3Caption, 0, 10)
        TlpLoadsDrive.Controls.Add(LBDrive2Caption, 0, 9)
        TlpLoadsDrive.Controls.Add(LbLoad2U, 1, 9)
        TlpLoadsDrive.Controls.Add(LbLoad2G, 2, 9)
        TlpLoadsDrive.Controls.Add(LBDrive1Caption, 0, 8)
    End Sub

End Class
