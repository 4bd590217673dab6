Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart30()
        Me.LbDissolvingTimeHMS.Size = New System.Drawing.Size(161, 20)
        Me.LbDissolvingTimeHMS.TabIndex = 31
        Me.LbDissolvingTimeHMS.Text = "Dissolving Time (h:m:s)"
        '
        'LbDissolveTimeUngassed
        '
        Me.LbDissolveTimeUngassed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbDissolveTimeUngassed.Location = New System.Drawing.Point(249, 355)
        Me.LbDissolveTimeUngassed.Name = "LbDissolveTimeUngassed"
        Me.LbDissolveTimeUngassed.Size = New System.Drawing.Size(170, 26)
        Me.LbDissolveTimeUngassed.TabIndex = 32
        Me.LbDissolveTimeUngassed.Text = "LbDissolveTimeUngassed"
        Me.LbDissolveTimeUngassed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbDissolveTimeGassed
        '
        Me.LbDissolveTimeGassed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbDissolveTimeGassed.Location = New System.Drawing.Point(434, 355)
        Me.LbDissolveTimeGassed.Name = "LbDissolveTimeGassed"
        Me.LbDissolveTimeGassed.Size = New System.Drawing.Size(170, 26)
        Me.LbDissolveTimeGassed.TabIndex = 33
        Me.LbDissolveTimeGassed.Text = "LbDissolveTimeGassed"
        Me.LbDissolveTimeGassed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbZwtScaption
        '
        Me.LbZwtScaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbZwtScaption.AutoSize = True
        Me.LbZwtScaption.Location = New System.Drawing.Point(346, 69)
        Me.LbZwtScaption.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LbZwtScaption.Name = "LbZwtScaption"
        Me.LbZwtScaption.Size = New System.Drawing.Size(137, 20)
        Me.LbZwtScaption.TabIndex = 40
        Me.LbZwtScaption.Text = "Zwietering S-factor"
        '
        'LB139zwiet
        '
        Me.LB139zwiet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB139zwiet.Location = New System.Drawing.Point(183, 66)
        Me.LB139zwiet.Name = "LB139zwiet"
        Me.LB139zwiet.Size = New System.Drawing.Size(110, 26)
        Me.LB139zwiet.TabIndex = 33
        Me.LB139zwiet.Text = "LB139zwiet"
        Me.LB139zwiet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBcaptionZwietering
        '
        Me.LBcaptionZwietering.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBcaptionZwietering.AutoSize = True
        Me.LBcaptionZwietering.Location = New System.Drawing.Point(31, 69)
        Me.LBcaptionZwietering.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LBcaptionZwietering.Name = "LBcaptionZwietering"
        Me.LBcaptionZwietering.Size = New System.Drawing.Size(146, 20)
        Me.LBcaptionZwietering.TabIndex = 31
        Me.LBcaptionZwietering.Text = "Zwietering Nⱼₛ (RPM)"
        '
        'LbZwieteringS
        '
        Me.LbZwieteringS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbZwieteringS.Location = New System.Drawing.Point(489, 66)
        Me.LbZwieteringS.Name = "LbZwieteringS"
        Me.LbZwieteringS.Size = New System.Drawing.Size(110, 26)
        Me.LbZwieteringS.TabIndex = 41
        Me.LbZwieteringS.Text = "LbZwieteringS"
        Me.LbZwieteringS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBcaptionGMB
        '
        Me.LBcaptionGMB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBcaptionGMB.AutoSize = True
        Me.LBcaptionGMB.Location = New System.Drawing.Point(80, 3)
        Me.LBcaptionGMB.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LBcaptionGMB.Name = "LBcaptionGMB"
        Me.LBcaptionGMB.Size = New System.Drawing.Size(97, 20)
        Me.LBcaptionGMB.TabIndex = 32
        Me.LBcaptionGMB.Text = "GMB Nⱼₛ (1/s)"
        '
        'LB149GMB
        '
        Me.LB149GMB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB149GMB.Location = New System.Drawing.Point(183, 0)
        Me.LB149GMB.Name = "LB149GMB"
        Me.LB149GMB.Size = New System.Drawing.Size(110, 26)
        Me.LB149GMB.TabIndex = 34
        Me.LB149GMB.Text = "LB149GMB"
        Me.LB149GMB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbCaptionCFM
        '
        Me.LbCaptionCFM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbCaptionCFM.AutoSize = True
        Me.LbCaptionCFM.Location = New System.Drawing.Point(83, 36)
        Me.LbCaptionCFM.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LbCaptionCFM.Name = "LbCaptionCFM"
        Me.LbCaptionCFM.Size = New System.Drawing.Size(94, 20)
        Me.LbCaptionCFM.TabIndex = 38
        Me.LbCaptionCFM.Text = "CFM Nⱼₛ (1/s)"
        '
        'LBscaleupexpcaption
        '
        Me.LBscaleupexpcaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBscaleupexpcaption.AutoSize = True
        Me.LBscaleupexpcaption.Location = New System.Drawing.Point(323, 36)
        Me.LBscaleupexpcaption.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LBscaleupexpcaption.Name = "LBscaleupexpcaption"
        Me.LBscaleupexpcaption.Size = New System.Drawing.Size(160, 20)
        Me.LBscaleupexpcaption.TabIndex = 35
        Me.LBscaleupexpcaption.Text = "CFM Scaleup Exponent"
        '
        'LBCorpsteinNjs
        '
        Me.LBCorpsteinNjs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBCorpsteinNjs.Location = New System.Drawing.Point(183, 33)
        Me.LBCorpsteinNjs.Name = "LBCorpsteinNjs"
        Me.LBCorpsteinNjs.Size = New System.Drawing.Size(110, 26)
        Me.LBCorpsteinNjs.TabIndex = 39
        Me.LBCorpsteinNjs.Text = "LBCorpsteinNjs"
        Me.LBCorpsteinNjs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBscaleupexp
        '
        Me.LBscaleupexp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBscaleupexp.Location = New System.Drawing.Point(489, 33)
        Me.LBscaleupexp.Name = "LBscaleupexp"
        Me.LBscaleupexp.Size = New System.Drawing.Size(110, 26)
        Me.LBscaleupexp.TabIndex = 36
        Me.LBscaleupexp.Text = "LBscaleupexp"
        Me.LBscaleupexp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnHtrRightTab
        '
        Me.BtnHtrRightTab.Location = New System.Drawing.Point(654, 10)
        Me.BtnHtrRightTab.Name = "BtnHtrRightTab"
        Me.BtnHtrRightTab.Size = New System.Drawing.Size(96, 32)
        Me.BtnHtrRightTab.TabIndex = 26
        Me.BtnHtrRightTab.Text = "HT System"
        Me.BtnHtrRightTab.UseVisualStyleBackColor = True
        '
        'TlpHtrResult
        '
        Me.TlpHtrResult.ColumnCount = 3
        Me.TlpHtrResult.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.0!))
        Me.TlpHtrResult.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.0!))
        Me.TlpHtrResult.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.0!))
        Me.TlpHtrResult.Controls.Add(Me.LbHtrCapacityPercentCaption, 0, 1)
        Me.TlpHtrResult.Controls.Add(Me.Label331, 1, 0)
        Me.TlpHtrResult.Controls.Add(Me.LbHtrCapacityPercent, 1, 1)
        Me.TlpHtrResult.Controls.Add(Me.Label332, 2, 0)
        Me.TlpHtrResult.Controls.Add(Me.LbHtrCapacityPercentGassed, 2, 1)
        Me.TlpHtrResult.Controls.Add(Me.Label329, 0, 12)
        Me.TlpHtrResult.Controls.Add(Me.LB167coils, 1, 12)
        Me.TlpHtrResult.Controls.Add(Me.LB180coils, 2, 12)
        Me.TlpHtrResult.Controls.Add(Me.Label328, 0, 11)
        Me.TlpHtrResult.Controls.Add(Me.LB166bottom, 1, 11)
        Me.TlpHtrResult.Controls.Add(Me.LB179bottom, 2, 11)
        Me.TlpHtrResult.Controls.Add(Me.Label327, 0, 10)
        Me.TlpHtrResult.Controls.Add(Me.LB165wall, 1, 10)
        Me.TlpHtrResult.Controls.Add(Me.LB178wall, 2, 10)
        Me.TlpHtrResult.Controls.Add(Me.Label326, 0, 9)
        Me.TlpHtrResult.Controls.Add(Me.LB164htc, 1, 9)
        Me.TlpHtrResult.Controls.Add(Me.LB177htc, 2, 9)
        Me.TlpHtrResult.Controls.Add(Me.LbAgitatorHeatCaption, 0, 8)
        Me.TlpHtrResult.Controls.Add(Me.LbAgitatorHeat, 1, 8)
        Me.TlpHtrResult.Controls.Add(Me.LbAgitatorHeatGassed, 2, 8)
        Me.TlpHtrResult.Controls.Add(Me.LbProcessHeatCaption, 0, 7)
        Me.TlpHtrResult.Controls.Add(Me.LbProcessHeat, 1, 7)
        Me.TlpHtrResult.Controls.Add(Me.LbProcessHeatGassed, 2, 7)
        Me.TlpHtrResult.Controls.Add(Me.LbTotalHeatCaption, 0, 6)
        Me.TlpHtrResult.Controls.Add(Me.LbTotalHeat, 1, 6)
        Me.TlpHtrResult.Controls.Add(Me.LbTotalHeatGassed, 2, 6)
        Me.TlpHtrResult.Controls.Add(Me.Label349, 0, 5)
        Me.TlpHtrResult.Controls.Add(Me.LB171coils, 1, 5)
        Me.TlpHtrResult.Controls.Add(Me.LB184coils, 2, 5)
        Me.TlpHtrResult.Controls.Add(Me.Label348, 0, 4)
        Me.TlpHtrResult.Controls.Add(Me.LB170bottom, 1, 4)
        Me.TlpHtrResult.Controls.Add(Me.LB183bottom, 2, 4)
        Me.TlpHtrResult.Controls.Add(Me.Label347, 0, 3)
        Me.TlpHtrResult.Controls.Add(Me.LB169wall, 1, 3)
        Me.TlpHtrResult.Controls.Add(Me.LB182wall, 2, 3)
        Me.TlpHtrResult.Controls.Add(Me.Label330, 0, 2)
        Me.TlpHtrResult.Controls.Add(Me.LB168htrate, 1, 2)
        Me.TlpHtrResult.Controls.Add(Me.LB181htrate, 2, 2)
        Me.TlpHtrResult.Location = New System.Drawing.Point(6, 19)
        Me.TlpHtrResult.Name = "TlpHtrResult"
        Me.TlpHtrResult.RowCount = 13
        Me.TlpHtrResult.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TlpHtrResult.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpHtrResult.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpHtrResult.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpHtrResult.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpHtrResult.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpHtrResult.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpHtrResult.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpHtrResult.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.TlpHtrResult.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpHtrResult.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpHtrResult.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpHtrResult.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpHtrResult.Size = New System.Drawing.Size(581, 407)
        Me.TlpHtrResult.TabIndex = 0
        '
        'LbHtrCapacityPercentCaption
        '
        Me.LbHtrCapacityPercentCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbHtrCapacityPercentCaption.AutoSize = True
        Me.LbHtrCapacityPercentCaption.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LbHtrCapacityPercentCaption.Location = New System.Drawing.Point(33, 25)
        Me.LbHtrCapacityPercentCaption.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LbHtrCapacityPercentCaption.Name = "LbHtrCapacityPercentCaption"
        Me.LbHtrCapacityPercentCaption.Size = New System.Drawing.Size(277, 20)
        Me.LbHtrCapacityPercentCaption.TabIndex = 48
        Me.LbHtrCapacityPercentCaption.Text = "HT System Capacity / Heat Generation"
        Me.LbHtrCapacityPercentCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label331
        '
        Me.Label331.AutoSize = True
        Me.Label331.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label331.Location = New System.Drawing.Point(316, 1)
        Me.Label331.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label331.Name = "Label331"
        Me.Label331.Size = New System.Drawing.Size(77, 20)
        Me.Label331.TabIndex = 10
        Me.Label331.Text = "Ungassed"
        '
        'LbHtrCapacityPercent
        '
        Me.LbHtrCapacityPercent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbHtrCapacityPercent.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LbHtrCapacityPercent.Location = New System.Drawing.Point(316, 25)
        Me.LbHtrCapacityPercent.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LbHtrCapacityPercent.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbHtrCapacityPercent.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbHtrCapacityPercent.Name = "LbHtrCapacityPercent"
        Me.LbHtrCapacityPercent.Size = New System.Drawing.Size(120, 24)
        Me.LbHtrCapacityPercent.TabIndex = 49
        Me.LbHtrCapacityPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label332
        '
        Me.Label332.AutoSize = True
        Me.Label332.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label332.Location = New System.Drawing.Point(449, 1)
        Me.Label332.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label332.Name = "Label332"
        Me.Label332.Size = New System.Drawing.Size(59, 20)
        Me.Label332.TabIndex = 11
        Me.Label332.Text = "Gassed"
        '
        'LbHtrCapacityPercentGassed
        '
        Me.LbHtrCapacityPercentGassed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbHtrCapacityPercentGassed.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LbHtrCapacityPercentGassed.Location = New System.Drawing.Point(449, 25)
        Me.LbHtrCapacityPercentGassed.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LbHtrCapacityPercentGassed.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbHtrCapacityPercentGassed.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbHtrCapacityPercentGassed.Name = "LbHtrCapacityPercentGassed"
        Me.LbHtrCapacityPercentGassed.Size = New System.Drawing.Size(120, 24)
        Me.LbHtrCapacityPercentGassed.TabIndex = 50
        Me.LbHtrCapacityPercentGassed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label329
        '
        Me.Label329.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label329.AutoSize = True
        Me.Label329.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label329.Location = New System.Drawing.Point(204, 376)
        Me.Label329.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label329.Name = "Label329"
        Me.Label329.Size = New System.Drawing.Size(106, 20)
        Me.Label329.TabIndex = 8
        Me.Label329.Text = "Coils (J/m²s°C)"
        Me.Label329.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LB167coils
        '
        Me.LB167coils.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB167coils.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LB167coils.Location = New System.Drawing.Point(316, 376)
        Me.LB167coils.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LB167coils.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB167coils.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB167coils.Name = "LB167coils"
        Me.LB167coils.Size = New System.Drawing.Size(120, 24)
        Me.LB167coils.TabIndex = 30
        Me.LB167coils.Text = "LB167coils"
        Me.LB167coils.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB180coils
        '
        Me.LB180coils.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB180coils.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LB180coils.Location = New System.Drawing.Point(449, 376)
        Me.LB180coils.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LB180coils.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB180coils.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB180coils.Name = "LB180coils"
        Me.LB180coils.Size = New System.Drawing.Size(120, 24)
        Me.LB180coils.TabIndex = 36
        Me.LB180coils.Text = "LB180coils"
        Me.LB180coils.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label328
        '
        Me.Label328.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label328.AutoSize = True
        Me.Label328.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label328.Location = New System.Drawing.Point(186, 345)
        Me.Label328.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label328.Name = "Label328"
        Me.Label328.Size = New System.Drawing.Size(124, 20)
        Me.Label328.TabIndex = 7
        Me.Label328.Text = "Bottom (J/m²s°C)"
        Me.Label328.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LB166bottom
        '
        Me.LB166bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB166bottom.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LB166bottom.Location = New System.Drawing.Point(316, 345)
        Me.LB166bottom.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LB166bottom.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB166bottom.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB166bottom.Name = "LB166bottom"
        Me.LB166bottom.Size = New System.Drawing.Size(120, 24)
        Me.LB166bottom.TabIndex = 24
        Me.LB166bottom.Text = "LB166bottom"
        Me.LB166bottom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB179bottom
        '
        Me.LB179bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB179bottom.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LB179bottom.Location = New System.Drawing.Point(449, 345)
        Me.LB179bottom.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LB179bottom.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB179bottom.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB179bottom.Name = "LB179bottom"
        Me.LB179bottom.Size = New System.Drawing.Size(120, 24)
        Me.LB179bottom.TabIndex = 25
        Me.LB179bottom.Text = "LB179bottom"
        Me.LB179bottom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label327
        '
        Me.Label327.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label327.AutoSize = True
        Me.Label327.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label327.Location = New System.Drawing.Point(207, 314)
        Me.Label327.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label327.Name = "Label327"
        Me.Label327.Size = New System.Drawing.Size(103, 20)
        Me.Label327.TabIndex = 6
        Me.Label327.Text = "Wall (J/m²s°C)"
        Me.Label327.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LB165wall
        '
        Me.LB165wall.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB165wall.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LB165wall.Location = New System.Drawing.Point(316, 314)
        Me.LB165wall.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LB165wall.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB165wall.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB165wall.Name = "LB165wall"
        Me.LB165wall.Size = New System.Drawing.Size(120, 24)
        Me.LB165wall.TabIndex = 22
        Me.LB165wall.Text = "LB165wall"
        Me.LB165wall.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB178wall
        '
        Me.LB178wall.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB178wall.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LB178wall.Location = New System.Drawing.Point(449, 314)
        Me.LB178wall.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LB178wall.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB178wall.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB178wall.Name = "LB178wall"
        Me.LB178wall.Size = New System.Drawing.Size(120, 24)
        Me.LB178wall.TabIndex = 23
        Me.LB178wall.Text = "LB178wall"
        Me.LB178wall.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label326
        '
        Me.Label326.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label326.AutoSize = True
        Me.Label326.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label326.Location = New System.Drawing.Point(135, 283)
        Me.Label326.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label326.Name = "Label326"
        Me.Label326.Size = New System.Drawing.Size(175, 20)
        Me.Label326.TabIndex = 5
        Me.Label326.Text = "Avg Film HT Coefficient"
        Me.Label326.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LB164htc
        '
        Me.LB164htc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB164htc.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LB164htc.Location = New System.Drawing.Point(316, 283)
        Me.LB164htc.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LB164htc.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB164htc.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB164htc.Name = "LB164htc"
        Me.LB164htc.Size = New System.Drawing.Size(120, 24)
        Me.LB164htc.TabIndex = 20
        Me.LB164htc.Text = "LB164htc"
        Me.LB164htc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB177htc
        '
        Me.LB177htc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB177htc.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LB177htc.Location = New System.Drawing.Point(449, 283)
        Me.LB177htc.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LB177htc.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB177htc.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB177htc.Name = "LB177htc"
        Me.LB177htc.Size = New System.Drawing.Size(120, 24)
        Me.LB177htc.TabIndex = 21
        Me.LB177htc.Text = "LB177htc"
        Me.LB177htc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbAgitatorHeatCaption
        '
        Me.LbAgitatorHeatCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbAgitatorHeatCaption.AutoSize = True
        Me.LbAgitatorHeatCaption.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LbAgitatorHeatCaption.Location = New System.Drawing.Point(175, 242)
        Me.LbAgitatorHeatCaption.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LbAgitatorHeatCaption.Name = "LbAgitatorHeatCaption"
        Me.LbAgitatorHeatCaption.Size = New System.Drawing.Size(135, 20)
        Me.LbAgitatorHeatCaption.TabIndex = 43
        Me.LbAgitatorHeatCaption.Text = "Agitator Heat (kW)"
        Me.LbAgitatorHeatCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LbAgitatorHeat
        '
        Me.LbAgitatorHeat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbAgitatorHeat.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LbAgitatorHeat.Location = New System.Drawing.Point(316, 242)
        Me.LbAgitatorHeat.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LbAgitatorHeat.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbAgitatorHeat.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbAgitatorHeat.Name = "LbAgitatorHeat"
        Me.LbAgitatorHeat.Size = New System.Drawing.Size(120, 24)
        Me.LbAgitatorHeat.TabIndex = 47
        Me.LbAgitatorHeat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbAgitatorHeatGassed
        '
        Me.LbAgitatorHeatGassed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbAgitatorHeatGassed.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LbAgitatorHeatGassed.Location = New System.Drawing.Point(449, 242)
        Me.LbAgitatorHeatGassed.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LbAgitatorHeatGassed.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbAgitatorHeatGassed.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbAgitatorHeatGassed.Name = "LbAgitatorHeatGassed"
        Me.LbAgitatorHeatGassed.Size = New System.Drawing.Size(120, 24)
        Me.LbAgitatorHeatGassed.TabIndex = 48
        Me.LbAgitatorHeatGassed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbProcessHeatCaption
        '
        Me.LbProcessHeatCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbProcessHeatCaption.AutoSize = True
        Me.LbProcessHeatCaption.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LbProcessHeatCaption.Location = New System.Drawing.Point(181, 211)
        Me.LbProcessHeatCaption.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LbProcessHeatCaption.Name = "LbProcessHeatCaption"
        Me.LbProcessHeatCaption.Size = New System.Drawing.Size(129, 20)
        Me.LbProcessHeatCaption.TabIndex = 42
        Me.LbProcessHeatCaption.Text = "Process Heat (kW)"
        Me.LbProcessHeatCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LbProcessHeat
        '
        Me.LbProcessHeat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbProcessHeat.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LbProcessHeat.Location = New System.Drawing.Point(316, 211)
        Me.LbProcessHeat.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LbProcessHeat.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbProcessHeat.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbProcessHeat.Name = "LbProcessHeat"
        Me.LbProcessHeat.Size = New System.Drawing.Size(120, 24)
        Me.LbProcessHeat.TabIndex = 45
        Me.LbProcessHeat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbProcessHeatGassed
        '
        Me.LbProcessHeatGassed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbProcessHeatGassed.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LbProcessHeatGassed.Location = New System.Drawing.Point(449, 211)
        Me.LbProcessHeatGassed.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LbProcessHeatGassed.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbProcessHeatGassed.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbProcessHeatGassed.Name = "LbProcessHeatGassed"
        Me.LbProcessHeatGassed.Size = New System.Drawing.Size(120, 24)
        Me.LbProcessHeatGassed.TabIndex = 46
        Me.LbProcessHeatGassed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbTotalHeatCaption
        '
        Me.LbTotalHeatCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbTotalHeatCaption.AutoSize = True
        Me.LbTotalHeatCaption.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LbTotalHeatCaption.Location = New System.Drawing.Point(80, 180)
        Me.LbTotalHeatCaption.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LbTotalHeatCaption.Name = "LbTotalHeatCaption"
        Me.LbTotalHeatCaption.Size = New System.Drawing.Size(230, 20)
        Me.LbTotalHeatCaption.TabIndex = 44
        Me.LbTotalHeatCaption.Text = "Total Heat Production (BTU/hr)"
        Me.LbTotalHeatCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LbTotalHeat
        '
        Me.LbTotalHeat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbTotalHeat.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LbTotalHeat.Location = New System.Drawing.Point(316, 180)
        Me.LbTotalHeat.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LbTotalHeat.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbTotalHeat.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbTotalHeat.Name = "LbTotalHeat"
        Me.LbTotalHeat.Size = New System.Drawing.Size(120, 24)
        Me.LbTotalHeat.TabIndex = 49
        Me.LbTotalHeat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbTotalHeatGassed
        '
        Me.LbTotalHeatGassed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbTotalHeatGassed.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LbTotalHeatGassed.Location = New System.Drawing.Point(449, 180)
        Me.LbTotalHeatGassed.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LbTotalHeatGassed.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbTotalHeatGassed.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbTotalHeatGassed.Name = "LbTotalHeatGassed"
        Me.LbTotalHeatGassed.Size = New System.Drawing.Size(120, 24)
        Me.LbTotalHeatGassed.TabIndex = 50
        Me.LbTotalHeatGassed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label349
        '
        Me.Label349.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label349.AutoSize = True
        Me.Label349.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label349.Location = New System.Drawing.Point(238, 149)
        Me.Label349.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label349.Name = "Label349"
        Me.Label349.Size = New System.Drawing.Size(72, 20)
        Me.Label349.TabIndex = 28
        Me.Label349.Text = "Coils (J/s)"
        Me.Label349.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LB171coils
        '
        Me.LB171coils.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB171coils.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LB171coils.Location = New System.Drawing.Point(316, 149)
        Me.LB171coils.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LB171coils.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB171coils.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB171coils.Name = "LB171coils"
        Me.LB171coils.Size = New System.Drawing.Size(120, 24)
        Me.LB171coils.TabIndex = 34
        Me.LB171coils.Text = "LB171coils"
        Me.LB171coils.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB184coils
        '
        Me.LB184coils.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB184coils.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LB184coils.Location = New System.Drawing.Point(449, 149)
        Me.LB184coils.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LB184coils.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB184coils.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB184coils.Name = "LB184coils"
        Me.LB184coils.Size = New System.Drawing.Size(120, 24)
        Me.LB184coils.TabIndex = 40
        Me.LB184coils.Text = "LB184coils"
        Me.LB184coils.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label348
        '
        Me.Label348.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label348.AutoSize = True
        Me.Label348.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label348.Location = New System.Drawing.Point(220, 118)
        Me.Label348.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label348.Name = "Label348"
        Me.Label348.Size = New System.Drawing.Size(90, 20)
        Me.Label348.TabIndex = 27
        Me.Label348.Text = "Bottom (J/s)"
        Me.Label348.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LB170bottom
        '
        Me.LB170bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB170bottom.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LB170bottom.Location = New System.Drawing.Point(316, 118)
        Me.LB170bottom.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LB170bottom.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB170bottom.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB170bottom.Name = "LB170bottom"
        Me.LB170bottom.Size = New System.Drawing.Size(120, 24)
        Me.LB170bottom.TabIndex = 33
        Me.LB170bottom.Text = "LB170bottom"
        Me.LB170bottom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB183bottom
        '
        Me.LB183bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB183bottom.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LB183bottom.Location = New System.Drawing.Point(449, 118)
        Me.LB183bottom.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LB183bottom.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB183bottom.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB183bottom.Name = "LB183bottom"
        Me.LB183bottom.Size = New System.Drawing.Size(120, 24)
        Me.LB183bottom.TabIndex = 39
        Me.LB183bottom.Text = "LB183bottom"
        Me.LB183bottom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label347
        '
        Me.Label347.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label347.AutoSize = True
        Me.Label347.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label347.Location = New System.Drawing.Point(241, 87)
        Me.Label347.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label347.Name = "Label347"
        Me.Label347.Size = New System.Drawing.Size(69, 20)
        Me.Label347.TabIndex = 26
        Me.Label347.Text = "Wall (J/s)"
        Me.Label347.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LB169wall
        '
        Me.LB169wall.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB169wall.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LB169wall.Location = New System.Drawing.Point(316, 87)
        Me.LB169wall.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LB169wall.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB169wall.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB169wall.Name = "LB169wall"
        Me.LB169wall.Size = New System.Drawing.Size(120, 24)
        Me.LB169wall.TabIndex = 32
        Me.LB169wall.Text = "LB169wall"
        Me.LB169wall.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB182wall
        '
        Me.LB182wall.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB182wall.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LB182wall.Location = New System.Drawing.Point(449, 87)
        Me.LB182wall.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LB182wall.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB182wall.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB182wall.Name = "LB182wall"
        Me.LB182wall.Size = New System.Drawing.Size(120, 24)
        Me.LB182wall.TabIndex = 38
        Me.LB182wall.Text = "LB182wall"
        Me.LB182wall.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label330
        '
        Me.Label330.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label330.AutoSize = True
        Me.Label330.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label330.Location = New System.Drawing.Point(119, 56)
        Me.Label330.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label330.Name = "Label330"
        Me.Label330.Size = New System.Drawing.Size(191, 20)
        Me.Label330.TabIndex = 9
        Me.Label330.Text = "Heat Transfer Rate (Total)"
        Me.Label330.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LB168htrate
        '
        Me.LB168htrate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB168htrate.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LB168htrate.Location = New System.Drawing.Point(316, 56)
        Me.LB168htrate.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LB168htrate.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB168htrate.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB168htrate.Name = "LB168htrate"
        Me.LB168htrate.Size = New System.Drawing.Size(120, 24)
        Me.LB168htrate.TabIndex = 31
        Me.LB168htrate.Text = "LB168htrate"
        Me.LB168htrate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB181htrate
        '
        Me.LB181htrate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB181htrate.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LB181htrate.Location = New System.Drawing.Point(449, 56)
        Me.LB181htrate.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LB181htrate.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB181htrate.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB181htrate.Name = "LB181htrate"
        Me.LB181htrate.Size = New System.Drawing.Size(120, 24)
        Me.LB181htrate.TabIndex = 37
        Me.LB181htrate.Text = "LB181htrate"
        Me.LB181htrate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label325
        '
        Me.Label325.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label325.AutoSize = True
        Me.Label325.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label325.Location = New System.Drawing.Point(18, 124)
        Me.Label325.Name = "Label325"
        Me.Label325.Size = New System.Drawing.Size(134, 20)
        Me.Label325.TabIndex = 4
        Me.Label325.Text = "Vertical Tubes (m²)"
        Me.Label325.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LB163coils
        '
        Me.LB163coils.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB163coils.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LB163coils.Location = New System.Drawing.Point(158, 124)
        Me.LB163coils.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB163coils.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB163coils.Name = "LB163coils"
        Me.LB163coils.Size = New System.Drawing.Size(120, 24)
        Me.LB163coils.TabIndex = 18
        Me.LB163coils.Text = "LB163coils"
        Me.LB163coils.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB176coils
        '
        Me.LB176coils.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB176coils.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LB176coils.Location = New System.Drawing.Point(297, 124)
        Me.LB176coils.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB176coils.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB176coils.Name = "LB176coils"
        Me.LB176coils.Size = New System.Drawing.Size(120, 24)
        Me.LB176coils.TabIndex = 19
        Me.LB176coils.Text = "LB176coils"
        Me.LB176coils.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbEffectiveCoils
        '
        Me.LbEffectiveCoils.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbEffectiveCoils.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LbEffectiveCoils.Location = New System.Drawing.Point(436, 124)
        Me.LbEffectiveCoils.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbEffectiveCoils.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbEffectiveCoils.Name = "LbEffectiveCoils"
        Me.LbEffectiveCoils.Size = New System.Drawing.Size(120, 24)
        Me.LbEffectiveCoils.TabIndex = 27
        Me.LbEffectiveCoils.Text = "LbEffectiveCoils"
        Me.LbEffectiveCoils.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label324
        '
        Me.Label324.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label324.AutoSize = True
        Me.Label324.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label324.Location = New System.Drawing.Point(60, 92)
        Me.Label324.Name = "Label324"
        Me.Label324.Size = New System.Drawing.Size(92, 20)
        Me.Label324.TabIndex = 3
        Me.Label324.Text = "Bottom (m²)"
        Me.Label324.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LB162bottom
        '
        Me.LB162bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB162bottom.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LB162bottom.Location = New System.Drawing.Point(158, 92)
        Me.LB162bottom.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB162bottom.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB162bottom.Name = "LB162bottom"
        Me.LB162bottom.Size = New System.Drawing.Size(120, 24)
        Me.LB162bottom.TabIndex = 16
        Me.LB162bottom.Text = "LB162bottom"
        Me.LB162bottom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB175bottom
        '
        Me.LB175bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB175bottom.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LB175bottom.Location = New System.Drawing.Point(297, 92)
        Me.LB175bottom.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB175bottom.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB175bottom.Name = "LB175bottom"
        Me.LB175bottom.Size = New System.Drawing.Size(120, 24)
        Me.LB175bottom.TabIndex = 17
        Me.LB175bottom.Text = "LB175bottom"
        Me.LB175bottom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbEffectiveBottom
        '
        Me.LbEffectiveBottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbEffectiveBottom.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LbEffectiveBottom.Location = New System.Drawing.Point(436, 92)
        Me.LbEffectiveBottom.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbEffectiveBottom.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbEffectiveBottom.Name = "LbEffectiveBottom"
        Me.LbEffectiveBottom.Size = New System.Drawing.Size(120, 24)
        Me.LbEffectiveBottom.TabIndex = 48
        Me.LbEffectiveBottom.Text = "LbEffectiveBottom"
        Me.LbEffectiveBottom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label323
        '
        Me.Label323.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label323.AutoSize = True
        Me.Label323.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label323.Location = New System.Drawing.Point(81, 60)
        Me.Label323.Name = "Label323"
        Me.Label323.Size = New System.Drawing.Size(71, 20)
        Me.Label323.TabIndex = 2
        Me.Label323.Text = "Wall (m²)"
        Me.Label323.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LB161wall
        '
        Me.LB161wall.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB161wall.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LB161wall.Location = New System.Drawing.Point(158, 60)
        Me.LB161wall.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB161wall.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB161wall.Name = "LB161wall"
        Me.LB161wall.Size = New System.Drawing.Size(120, 24)
        Me.LB161wall.TabIndex = 14
        Me.LB161wall.Text = "LB161wall"
        Me.LB161wall.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB174wall
        '
        Me.LB174wall.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB174wall.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LB174wall.Location = New System.Drawing.Point(297, 60)
        Me.LB174wall.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB174wall.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB174wall.Name = "LB174wall"
        Me.LB174wall.Size = New System.Drawing.Size(120, 24)
        Me.LB174wall.TabIndex = 15
        Me.LB174wall.Text = "LB174wall"
        Me.LB174wall.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbEffectiveWall
        '
        Me.LbEffectiveWall.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbEffectiveWall.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LbEffectiveWall.Location = New System.Drawing.Point(436, 60)
        Me.LbEffectiveWall.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbEffectiveWall.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbEffectiveWall.Name = "LbEffectiveWall"
        Me.LbEffectiveWall.Size = New System.Drawing.Size(120, 24)
        Me.LbEffectiveWall.TabIndex = 47
        Me.LbEffectiveWall.Text = "LbEffectiveWall"
        Me.LbEffectiveWall.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label17.Location = New System.Drawing.Point(108, 28)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(44, 20)
    End Sub

End Class
