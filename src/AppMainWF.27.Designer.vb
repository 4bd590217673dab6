Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart33()
        Me.TlpLoadsDrive.Controls.Add(Me.LbLoad1U, 1, 8)
        Me.TlpLoadsDrive.Controls.Add(Me.LbLoad1G, 2, 8)
        Me.TlpLoadsDrive.Controls.Add(Me.LB127, 0, 7)
        Me.TlpLoadsDrive.Controls.Add(Me.LbMotorLoadUngassed, 1, 7)
        Me.TlpLoadsDrive.Controls.Add(Me.LB127motorload, 2, 7)
        Me.TlpLoadsDrive.Controls.Add(Me.Label22, 0, 6)
        Me.TlpLoadsDrive.Controls.Add(Me.LbTotalFlowCaption, 0, 5)
        Me.TlpLoadsDrive.Controls.Add(Me.LbTotalFlowRate, 1, 5)
        Me.TlpLoadsDrive.Controls.Add(Me.LbTotalFlowGassed, 2, 5)
        Me.TlpLoadsDrive.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.TlpLoadsDrive.Location = New System.Drawing.Point(14, 24)
        Me.TlpLoadsDrive.Name = "TlpLoadsDrive"
        Me.TlpLoadsDrive.RowCount = 12
        Me.TlpLoadsDrive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TlpLoadsDrive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpLoadsDrive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpLoadsDrive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpLoadsDrive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpLoadsDrive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpLoadsDrive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TlpLoadsDrive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpLoadsDrive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpLoadsDrive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpLoadsDrive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpLoadsDrive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpLoadsDrive.Size = New System.Drawing.Size(545, 372)
        Me.TlpLoadsDrive.TabIndex = 3
        '
        'LB122
        '
        Me.LB122.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LB122.AutoSize = True
        Me.LB122.Location = New System.Drawing.Point(50, 26)
        Me.LB122.Name = "LB122"
        Me.LB122.Size = New System.Drawing.Size(160, 20)
        Me.LB122.TabIndex = 0
        Me.LB122.Text = "Total Power Draw (kW)"
        '
        'LabelPowerDrawCaption
        '
        Me.LabelPowerDrawCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelPowerDrawCaption.AutoSize = True
        Me.LabelPowerDrawCaption.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabelPowerDrawCaption.Location = New System.Drawing.Point(116, 3)
        Me.LabelPowerDrawCaption.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.LabelPowerDrawCaption.Name = "LabelPowerDrawCaption"
        Me.LabelPowerDrawCaption.Size = New System.Drawing.Size(94, 20)
        Me.LabelPowerDrawCaption.TabIndex = 12
        Me.LabelPowerDrawCaption.Text = "Power Draw"
        '
        'LB122totalpower
        '
        Me.LB122totalpower.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB122totalpower.Location = New System.Drawing.Point(382, 26)
        Me.LB122totalpower.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB122totalpower.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB122totalpower.Name = "LB122totalpower"
        Me.LB122totalpower.Size = New System.Drawing.Size(120, 24)
        Me.LB122totalpower.TabIndex = 4
        Me.LB122totalpower.Text = "LB122totalpower"
        Me.LB122totalpower.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(216, 3)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 20)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Ungassed"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(382, 3)
        Me.Label9.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 20)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Gassed"
        '
        'LB123powerungassed
        '
        Me.LB123powerungassed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB123powerungassed.Location = New System.Drawing.Point(216, 26)
        Me.LB123powerungassed.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB123powerungassed.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB123powerungassed.Name = "LB123powerungassed"
        Me.LB123powerungassed.Size = New System.Drawing.Size(120, 24)
        Me.LB123powerungassed.TabIndex = 5
        Me.LB123powerungassed.Text = "LB123powerungassed"
        Me.LB123powerungassed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB124pgpu
        '
        Me.LB124pgpu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB124pgpu.Location = New System.Drawing.Point(382, 58)
        Me.LB124pgpu.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB124pgpu.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB124pgpu.Name = "LB124pgpu"
        Me.LB124pgpu.Size = New System.Drawing.Size(120, 24)
        Me.LB124pgpu.TabIndex = 6
        Me.LB124pgpu.Text = "LB124pgpu"
        Me.LB124pgpu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB124
        '
        Me.LB124.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LB124.AutoSize = True
        Me.LB124.Location = New System.Drawing.Point(168, 58)
        Me.LB124.Name = "LB124"
        Me.LB124.Size = New System.Drawing.Size(42, 20)
        Me.LB124.TabIndex = 2
        Me.LB124.Text = "P₉/Pᵤ"
        '
        'LB125pv
        '
        Me.LB125pv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB125pv.Location = New System.Drawing.Point(382, 90)
        Me.LB125pv.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB125pv.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB125pv.Name = "LB125pv"
        Me.LB125pv.Size = New System.Drawing.Size(120, 24)
        Me.LB125pv.TabIndex = 7
        Me.LB125pv.Text = "LB125pv"
        Me.LB125pv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB125
        '
        Me.LB125.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LB125.AutoSize = True
        Me.LB125.Location = New System.Drawing.Point(118, 90)
        Me.LB125.Name = "LB125"
        Me.LB125.Size = New System.Drawing.Size(92, 20)
        Me.LB125.TabIndex = 3
        Me.LB125.Text = "P/V (kW/m³)"
        '
        'LB126pvungassed
        '
        Me.LB126pvungassed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB126pvungassed.Location = New System.Drawing.Point(216, 90)
        Me.LB126pvungassed.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB126pvungassed.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB126pvungassed.Name = "LB126pvungassed"
        Me.LB126pvungassed.Size = New System.Drawing.Size(120, 24)
        Me.LB126pvungassed.TabIndex = 9
        Me.LB126pvungassed.Text = "LB126pvungassed"
        Me.LB126pvungassed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbPmass
        '
        Me.LbPmass.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbPmass.AutoSize = True
        Me.LbPmass.Location = New System.Drawing.Point(104, 122)
        Me.LbPmass.Name = "LbPmass"
        Me.LbPmass.Size = New System.Drawing.Size(106, 20)
        Me.LbPmass.TabIndex = 29
        Me.LbPmass.Text = "P/Mass (W/kg)"
        '
        'LbPmassU
        '
        Me.LbPmassU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbPmassU.Location = New System.Drawing.Point(216, 122)
        Me.LbPmassU.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbPmassU.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbPmassU.Name = "LbPmassU"
        Me.LbPmassU.Size = New System.Drawing.Size(120, 24)
        Me.LbPmassU.TabIndex = 30
        Me.LbPmassU.Text = "LbPmassU"
        '
        'LbPmassG
        '
        Me.LbPmassG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbPmassG.Location = New System.Drawing.Point(382, 122)
        Me.LbPmassG.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbPmassG.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbPmassG.Name = "LbPmassG"
        Me.LbPmassG.Size = New System.Drawing.Size(120, 24)
        Me.LbPmassG.TabIndex = 31
        Me.LbPmassG.Text = "LbPmassG"
        '
        'LBDrive4Caption
        '
        Me.LBDrive4Caption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBDrive4Caption.AutoSize = True
        Me.LBDrive4Caption.Location = New System.Drawing.Point(154, 340)
        Me.LBDrive4Caption.Name = "LBDrive4Caption"
        Me.LBDrive4Caption.Size = New System.Drawing.Size(56, 20)
        Me.LBDrive4Caption.TabIndex = 19
        Me.LBDrive4Caption.Text = "Drive 4"
        '
        'LbLoad4U
        '
        Me.LbLoad4U.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbLoad4U.Location = New System.Drawing.Point(216, 340)
        Me.LbLoad4U.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbLoad4U.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbLoad4U.Name = "LbLoad4U"
        Me.LbLoad4U.Size = New System.Drawing.Size(120, 24)
        Me.LbLoad4U.TabIndex = 23
        Me.LbLoad4U.Text = "LbLoad4U"
        Me.LbLoad4U.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbLoad4G
        '
        Me.LbLoad4G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbLoad4G.Location = New System.Drawing.Point(382, 340)
        Me.LbLoad4G.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbLoad4G.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbLoad4G.Name = "LbLoad4G"
        Me.LbLoad4G.Size = New System.Drawing.Size(120, 24)
        Me.LbLoad4G.TabIndex = 27
        Me.LbLoad4G.Text = "LbLoad4G"
        Me.LbLoad4G.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbLoad3G
        '
        Me.LbLoad3G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbLoad3G.Location = New System.Drawing.Point(382, 308)
        Me.LbLoad3G.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbLoad3G.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbLoad3G.Name = "LbLoad3G"
        Me.LbLoad3G.Size = New System.Drawing.Size(120, 24)
        Me.LbLoad3G.TabIndex = 26
        Me.LbLoad3G.Text = "LbLoad3G"
        Me.LbLoad3G.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbLoad3U
        '
        Me.LbLoad3U.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbLoad3U.Location = New System.Drawing.Point(216, 308)
        Me.LbLoad3U.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbLoad3U.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbLoad3U.Name = "LbLoad3U"
        Me.LbLoad3U.Size = New System.Drawing.Size(120, 24)
        Me.LbLoad3U.TabIndex = 22
        Me.LbLoad3U.Text = "LbLoad3U"
        Me.LbLoad3U.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBDrive3Caption
        '
        Me.LBDrive3Caption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBDrive3Caption.AutoSize = True
        Me.LBDrive3Caption.Location = New System.Drawing.Point(154, 308)
        Me.LBDrive3Caption.Name = "LBDrive3Caption"
        Me.LBDrive3Caption.Size = New System.Drawing.Size(56, 20)
        Me.LBDrive3Caption.TabIndex = 18
        Me.LBDrive3Caption.Text = "Drive 3"
        '
        'LBDrive2Caption
        '
        Me.LBDrive2Caption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBDrive2Caption.AutoSize = True
        Me.LBDrive2Caption.Location = New System.Drawing.Point(154, 276)
        Me.LBDrive2Caption.Name = "LBDrive2Caption"
        Me.LBDrive2Caption.Size = New System.Drawing.Size(56, 20)
        Me.LBDrive2Caption.TabIndex = 17
        Me.LBDrive2Caption.Text = "Drive 2"
        '
        'LbLoad2U
        '
        Me.LbLoad2U.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbLoad2U.Location = New System.Drawing.Point(216, 276)
        Me.LbLoad2U.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbLoad2U.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbLoad2U.Name = "LbLoad2U"
        Me.LbLoad2U.Size = New System.Drawing.Size(120, 24)
        Me.LbLoad2U.TabIndex = 21
        Me.LbLoad2U.Text = "LbLoad2U"
        Me.LbLoad2U.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbLoad2G
        '
        Me.LbLoad2G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbLoad2G.Location = New System.Drawing.Point(382, 276)
        Me.LbLoad2G.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbLoad2G.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbLoad2G.Name = "LbLoad2G"
        Me.LbLoad2G.Size = New System.Drawing.Size(120, 24)
        Me.LbLoad2G.TabIndex = 25
        Me.LbLoad2G.Text = "LbLoad2G"
        Me.LbLoad2G.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBDrive1Caption
        '
        Me.LBDrive1Caption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBDrive1Caption.AutoSize = True
        Me.LBDrive1Caption.Location = New System.Drawing.Point(129, 244)
        Me.LBDrive1Caption.Name = "LBDrive1Caption"
        Me.LBDrive1Caption.Size = New System.Drawing.Size(81, 20)
        Me.LBDrive1Caption.TabIndex = 16
        Me.LBDrive1Caption.Text = "Main Drive"
        '
        'LbLoad1U
        '
        Me.LbLoad1U.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbLoad1U.Location = New System.Drawing.Point(216, 244)
        Me.LbLoad1U.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbLoad1U.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbLoad1U.Name = "LbLoad1U"
        Me.LbLoad1U.Size = New System.Drawing.Size(120, 24)
        Me.LbLoad1U.TabIndex = 20
        Me.LbLoad1U.Text = "LbLoad1U"
        Me.LbLoad1U.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbLoad1G
        '
        Me.LbLoad1G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbLoad1G.Location = New System.Drawing.Point(382, 244)
        Me.LbLoad1G.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbLoad1G.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbLoad1G.Name = "LbLoad1G"
        Me.LbLoad1G.Size = New System.Drawing.Size(120, 24)
        Me.LbLoad1G.TabIndex = 24
        Me.LbLoad1G.Text = "LbLoad1G"
        Me.LbLoad1G.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB127
        '
        Me.LB127.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LB127.AutoSize = True
        Me.LB127.Location = New System.Drawing.Point(138, 212)
        Me.LB127.Name = "LB127"
        Me.LB127.Size = New System.Drawing.Size(72, 20)
        Me.LB127.TabIndex = 10
        Me.LB127.Text = "All Drives"
        '
        'LbMotorLoadUngassed
        '
        Me.LbMotorLoadUngassed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbMotorLoadUngassed.Location = New System.Drawing.Point(216, 212)
        Me.LbMotorLoadUngassed.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbMotorLoadUngassed.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbMotorLoadUngassed.Name = "LbMotorLoadUngassed"
        Me.LbMotorLoadUngassed.Size = New System.Drawing.Size(120, 24)
        Me.LbMotorLoadUngassed.TabIndex = 15
        Me.LbMotorLoadUngassed.Text = "LbMotorLoadUngassed"
        Me.LbMotorLoadUngassed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB127motorload
        '
        Me.LB127motorload.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB127motorload.Location = New System.Drawing.Point(382, 212)
        Me.LB127motorload.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB127motorload.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB127motorload.Name = "LB127motorload"
        Me.LB127motorload.Size = New System.Drawing.Size(120, 24)
        Me.LB127motorload.TabIndex = 11
        Me.LB127motorload.Text = "LB127motorload"
        Me.LB127motorload.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label22.Location = New System.Drawing.Point(119, 189)
        Me.Label22.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(91, 20)
        Me.Label22.TabIndex = 28
        Me.Label22.Text = "Motor Load"
        '
        'LbTotalFlowCaption
        '
        Me.LbTotalFlowCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbTotalFlowCaption.AutoSize = True
        Me.LbTotalFlowCaption.Location = New System.Drawing.Point(39, 154)
        Me.LbTotalFlowCaption.Name = "LbTotalFlowCaption"
        Me.LbTotalFlowCaption.Size = New System.Drawing.Size(171, 20)
        Me.LbTotalFlowCaption.TabIndex = 32
        Me.LbTotalFlowCaption.Text = "Total Flow Rate Q (m³/s)"
        '
        'LbTotalFlowRate
        '
        Me.LbTotalFlowRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbTotalFlowRate.Location = New System.Drawing.Point(216, 154)
        Me.LbTotalFlowRate.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbTotalFlowRate.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbTotalFlowRate.Name = "LbTotalFlowRate"
        Me.LbTotalFlowRate.Size = New System.Drawing.Size(120, 24)
        Me.LbTotalFlowRate.TabIndex = 33
        Me.LbTotalFlowRate.Text = "LbTotalFlowRate"
        '
        'LbTotalFlowGassed
        '
        Me.LbTotalFlowGassed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbTotalFlowGassed.Location = New System.Drawing.Point(382, 154)
        Me.LbTotalFlowGassed.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbTotalFlowGassed.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbTotalFlowGassed.Name = "LbTotalFlowGassed"
        Me.LbTotalFlowGassed.Size = New System.Drawing.Size(120, 24)
        Me.LbTotalFlowGassed.TabIndex = 34
        Me.LbTotalFlowGassed.Text = "LbTotalFlowGassed"
        '
        'GbLoadsShaft
        '
        Me.GbLoadsShaft.Controls.Add(Me.TlpLoadsShaft)
        Me.GbLoadsShaft.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.GbLoadsShaft.Location = New System.Drawing.Point(30, 430)
        Me.GbLoadsShaft.Name = "GbLoadsShaft"
        Me.GbLoadsShaft.Size = New System.Drawing.Size(570, 193)
        Me.GbLoadsShaft.TabIndex = 4
        Me.GbLoadsShaft.TabStop = False
        Me.GbLoadsShaft.Text = "Shaft Loads"
        Me.GbLoadsShaft.Visible = False
        '
        'TlpLoadsShaft
        '
        Me.TlpLoadsShaft.ColumnCount = 4
        Me.TlpLoadsShaft.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 107.0!))
        Me.TlpLoadsShaft.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 151.0!))
        Me.TlpLoadsShaft.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 151.0!))
        Me.TlpLoadsShaft.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 151.0!))
        Me.TlpLoadsShaft.Controls.Add(Me.LbPctCriticalSpeed, 1, 0)
        Me.TlpLoadsShaft.Controls.Add(Me.LbPctYieldStress, 2, 0)
        Me.TlpLoadsShaft.Controls.Add(Me.LbPctTensileStress, 3, 0)
        Me.TlpLoadsShaft.Controls.Add(Me.LbShaftLoad1, 0, 1)
        Me.TlpLoadsShaft.Controls.Add(Me.LbShaftLoad2, 0, 2)
        Me.TlpLoadsShaft.Controls.Add(Me.LbShaftLoad3, 0, 3)
        Me.TlpLoadsShaft.Controls.Add(Me.LbShaftLoad4, 0, 4)
        Me.TlpLoadsShaft.Controls.Add(Me.LbPctCritical4, 1, 4)
        Me.TlpLoadsShaft.Controls.Add(Me.LbPctCritical3, 1, 3)
        Me.TlpLoadsShaft.Controls.Add(Me.LbPctCritical2, 1, 2)
        Me.TlpLoadsShaft.Controls.Add(Me.LbPctCritical1, 1, 1)
        Me.TlpLoadsShaft.Controls.Add(Me.LbPctYield4, 2, 4)
        Me.TlpLoadsShaft.Controls.Add(Me.LbPctYield3, 2, 3)
        Me.TlpLoadsShaft.Controls.Add(Me.LbPctYield2, 2, 2)
        Me.TlpLoadsShaft.Controls.Add(Me.LbPctYield1, 2, 1)
        Me.TlpLoadsShaft.Controls.Add(Me.LbPctTensile4, 3, 4)
        Me.TlpLoadsShaft.Controls.Add(Me.LbPctTensile3, 3, 3)
        Me.TlpLoadsShaft.Controls.Add(Me.LbPctTensile2, 3, 2)
        Me.TlpLoadsShaft.Controls.Add(Me.LbPctTensile1, 3, 1)
        Me.TlpLoadsShaft.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.TlpLoadsShaft.Location = New System.Drawing.Point(4, 24)
        Me.TlpLoadsShaft.Name = "TlpLoadsShaft"
        Me.TlpLoadsShaft.RowCount = 5
        Me.TlpLoadsShaft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpLoadsShaft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpLoadsShaft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpLoadsShaft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpLoadsShaft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpLoadsShaft.Size = New System.Drawing.Size(560, 160)
        Me.TlpLoadsShaft.TabIndex = 0
        '
        'LbPctCriticalSpeed
        '
        Me.LbPctCriticalSpeed.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbPctCriticalSpeed.AutoSize = True
        Me.LbPctCriticalSpeed.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LbPctCriticalSpeed.Location = New System.Drawing.Point(110, 9)
        Me.LbPctCriticalSpeed.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.LbPctCriticalSpeed.Name = "LbPctCriticalSpeed"
        Me.LbPctCriticalSpeed.Size = New System.Drawing.Size(120, 20)
        Me.LbPctCriticalSpeed.TabIndex = 52
        Me.LbPctCriticalSpeed.Text = "% Critical Speed"
        '
        'LbPctYieldStress
        '
        Me.LbPctYieldStress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbPctYieldStress.AutoSize = True
        Me.LbPctYieldStress.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LbPctYieldStress.Location = New System.Drawing.Point(261, 9)
        Me.LbPctYieldStress.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.LbPctYieldStress.Name = "LbPctYieldStress"
        Me.LbPctYieldStress.Size = New System.Drawing.Size(111, 20)
        Me.LbPctYieldStress.TabIndex = 53
        Me.LbPctYieldStress.Text = "% Shear Stress"
        '
        'LbPctTensileStress
        '
        Me.LbPctTensileStress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbPctTensileStress.AutoSize = True
        Me.LbPctTensileStress.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LbPctTensileStress.Location = New System.Drawing.Point(412, 9)
        Me.LbPctTensileStress.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.LbPctTensileStress.Name = "LbPctTensileStress"
        Me.LbPctTensileStress.Size = New System.Drawing.Size(120, 20)
        Me.LbPctTensileStress.TabIndex = 54
        Me.LbPctTensileStress.Text = "% Tensile Stress"
        '
        'LbShaftLoad1
        '
        Me.LbShaftLoad1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbShaftLoad1.AutoSize = True
        Me.LbShaftLoad1.Location = New System.Drawing.Point(23, 35)
        Me.LbShaftLoad1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LbShaftLoad1.Name = "LbShaftLoad1"
        Me.LbShaftLoad1.Size = New System.Drawing.Size(81, 20)
        Me.LbShaftLoad1.TabIndex = 35
        Me.LbShaftLoad1.Text = "Main Drive"
        '
        'LbShaftLoad2
        '
        Me.LbShaftLoad2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbShaftLoad2.AutoSize = True
        Me.LbShaftLoad2.Location = New System.Drawing.Point(48, 67)
        Me.LbShaftLoad2.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LbShaftLoad2.Name = "LbShaftLoad2"
        Me.LbShaftLoad2.Size = New System.Drawing.Size(56, 20)
        Me.LbShaftLoad2.TabIndex = 36
        Me.LbShaftLoad2.Text = "Drive 2"
        '
        'LbShaftLoad3
        '
        Me.LbShaftLoad3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbShaftLoad3.AutoSize = True
        Me.LbShaftLoad3.Location = New System.Drawing.Point(48, 99)
        Me.LbShaftLoad3.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LbShaftLoad3.Name = "LbShaftLoad3"
        Me.LbShaftLoad3.Size = New System.Drawing.Size(56, 20)
        Me.LbShaftLoad3.TabIndex = 37
        Me.LbShaftLoad3.Text = "Drive 3"
        '
        'LbShaftLoad4
        '
        Me.LbShaftLoad4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbShaftLoad4.AutoSize = True
        Me.LbShaftLoad4.Location = New System.Drawing.Point(48, 131)
        Me.LbShaftLoad4.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LbShaftLoad4.Name = "LbShaftLoad4"
        Me.LbShaftLoad4.Size = New System.Drawing.Size(56, 20)
        Me.LbShaftLoad4.TabIndex = 38
        Me.LbShaftLoad4.Text = "Drive 4"
        '
        'LbPctCritical4
        '
        Me.LbPctCritical4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbPctCritical4.Location = New System.Drawing.Point(110, 128)
        Me.LbPctCritical4.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbPctCritical4.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbPctCritical4.Name = "LbPctCritical4"
        Me.LbPctCritical4.Size = New System.Drawing.Size(120, 24)
        Me.LbPctCritical4.TabIndex = 41
        Me.LbPctCritical4.Text = "LbPctCritical4"
        Me.LbPctCritical4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbPctCritical3
        '
        Me.LbPctCritical3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbPctCritical3.Location = New System.Drawing.Point(110, 96)
        Me.LbPctCritical3.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbPctCritical3.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbPctCritical3.Name = "LbPctCritical3"
        Me.LbPctCritical3.Size = New System.Drawing.Size(120, 24)
        Me.LbPctCritical3.TabIndex = 42
        Me.LbPctCritical3.Text = "LbPctCritical3"
        Me.LbPctCritical3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbPctCritical2
        '
        Me.LbPctCritical2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbPctCritical2.Location = New System.Drawing.Point(110, 64)
        Me.LbPctCritical2.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbPctCritical2.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbPctCritical2.Name = "LbPctCritical2"
        Me.LbPctCritical2.Size = New System.Drawing.Size(120, 24)
        Me.LbPctCritical2.TabIndex = 43
        Me.LbPctCritical2.Text = "LbPctCritical2"
        Me.LbPctCritical2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbPctCritical1
        '
        Me.LbPctCritical1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbPctCritical1.Location = New System.Drawing.Point(110, 32)
        Me.LbPctCritical1.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbPctCritical1.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbPctCritical1.Name = "LbPctCritical1"
        Me.LbPctCritical1.Size = New System.Drawing.Size(120, 24)
        Me.LbPctCritical1.TabIndex = 44
        Me.LbPctCritical1.Text = "LbPctCritical1"
        Me.LbPctCritical1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbPctYield4
        '
        Me.LbPctYield4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbPctYield4.Location = New System.Drawing.Point(261, 128)
        Me.LbPctYield4.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbPctYield4.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbPctYield4.Name = "LbPctYield4"
        Me.LbPctYield4.Size = New System.Drawing.Size(120, 24)
        Me.LbPctYield4.TabIndex = 45
        Me.LbPctYield4.Text = "LbPctYield4"
        Me.LbPctYield4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbPctYield3
        '
        Me.LbPctYield3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbPctYield3.Location = New System.Drawing.Point(261, 96)
        Me.LbPctYield3.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbPctYield3.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbPctYield3.Name = "LbPctYield3"
        Me.LbPctYield3.Size = New System.Drawing.Size(120, 24)
        Me.LbPctYield3.TabIndex = 46
        Me.LbPctYield3.Text = "LbPctYield3"
        Me.LbPctYield3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbPctYield2
        '
        Me.LbPctYield2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbPctYield2.Location = New System.Drawing.Point(261, 64)
        Me.LbPctYield2.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbPctYield2.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbPctYield2.Name = "LbPctYield2"
        Me.LbPctYield2.Size = New System.Drawing.Size(120, 24)
        Me.LbPctYield2.TabIndex = 47
        Me.LbPctYield2.Text = "LbPctYield2"
        Me.LbPctYield2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbPctYield1
        '
        Me.LbPctYield1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbPctYield1.Location = New System.Drawing.Point(261, 32)
        Me.LbPctYield1.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbPctYield1.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbPctYield1.Name = "LbPctYield1"
        Me.LbPctYield1.Size = New System.Drawing.Size(120, 24)
        Me.LbPctYield1.TabIndex = 40
        Me.LbPctYield1.Text = "LbPctYield1"
        Me.LbPctYield1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbPctTensile4
        '
        Me.LbPctTensile4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbPctTensile4.Location = New System.Drawing.Point(412, 128)
        Me.LbPctTensile4.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbPctTensile4.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbPctTensile4.Name = "LbPctTensile4"
        Me.LbPctTensile4.Size = New System.Drawing.Size(120, 24)
        Me.LbPctTensile4.TabIndex = 49
        Me.LbPctTensile4.Text = "LbPctTensile4"
        Me.LbPctTensile4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbPctTensile3
        '
        Me.LbPctTensile3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbPctTensile3.Location = New System.Drawing.Point(412, 96)
        Me.LbPctTensile3.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbPctTensile3.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbPctTensile3.Name = "LbPctTensile3"
        Me.LbPctTensile3.Size = New System.Drawing.Size(120, 24)
        Me.LbPctTensile3.TabIndex = 50
        Me.LbPctTensile3.Text = "LbPctTensile3"
        Me.LbPctTensile3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbPctTensile2
        '
        Me.LbPctTensile2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbPctTensile2.Location = New System.Drawing.Point(412, 64)
        Me.LbPctTensile2.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbPctTensile2.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbPctTensile2.Name = "LbPctTensile2"
        Me.LbPctTensile2.Size = New System.Drawing.Size(120, 24)
        Me.LbPctTensile2.TabIndex = 51
        Me.LbPctTensile2.Text = "LbPctTensile2"
        Me.LbPctTensile2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbPctTensile1
        '
        Me.LbPctTensile1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbPctTensile1.Location = New System.Drawing.Point(412, 32)
        Me.LbPctTensile1.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbPctTensile1.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbPctTensile1.Name = "LbPctTensile1"
        Me.LbPctTensile1.Size = New System.Drawing.Size(120, 24)
        Me.LbPctTensile1.TabIndex = 48
        Me.LbPctTensile1.Text = "LbPctTensile1"
        Me.LbPctTensile1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabBlendTime2
        '
        Me.TabBlendTime2.Controls.Add(Me.GrbReactionTimes)
        Me.TabBlendTime2.Controls.Add(Me.GbBlendTime)
        Me.TabBlendTime2.Controls.Add(Me.TlpBlendTimeAdditionProperties)
        Me.TabBlendTime2.Controls.Add(Me.Label266blendtimecaption)
        Me.TabBlendTime2.Controls.Add(Me.Label255)
        Me.TabBlendTime2.Location = New System.Drawing.Point(4, 29)
        Me.TabBlendTime2.Name = "TabBlendTime2"
        Me.TabBlendTime2.Size = New System.Drawing.Size(864, 637)
        Me.TabBlendTime2.TabIndex = 5
        Me.TabBlendTime2.Text = "Blend Time"
        Me.TabBlendTime2.UseVisualStyleBackColor = True
        '
        'GrbReactionTimes
        '
        Me.GrbReactionTimes.Controls.Add(Me.TlpReactionTimes)
        Me.GrbReactionTimes.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrbReactionTimes.Location = New System.Drawing.Point(30, 417)
        Me.GrbReactionTimes.Name = "GrbReactionTimes"
        Me.GrbReactionTimes.Size = New System.Drawing.Size(673, 215)
        Me.GrbReactionTimes.TabIndex = 20
        Me.GrbReactionTimes.TabStop = False
        Me.GrbReactionTimes.Text = "Reaction Times"
        Me.GrbReactionTimes.Visible = False
        '
        'TlpReactionTimes
        '
        Me.TlpReactionTimes.ColumnCount = 4
        Me.TlpReactionTimes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TlpReactionTimes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 148.0!))
        Me.TlpReactionTimes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 148.0!))
        Me.TlpReactionTimes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 148.0!))
        Me.TlpReactionTimes.Controls.Add(Me.LbReactionTimes, 1, 0)
        Me.TlpReactionTimes.Controls.Add(Me.LbReact1Name, 2, 0)
        Me.TlpReactionTimes.Controls.Add(Me.LbReact2Name, 3, 0)
        Me.TlpReactionTimes.Controls.Add(Me.LbReact1TimeScale, 0, 1)
        Me.TlpReactionTimes.Controls.Add(Me.LbReact2TimeScale, 0, 2)
        Me.TlpReactionTimes.Controls.Add(Me.LbMacroMixingTime, 0, 3)
        Me.TlpReactionTimes.Controls.Add(Me.LbMesoMixingTime, 0, 4)
        Me.TlpReactionTimes.Controls.Add(Me.LbMicroMixingTime, 0, 5)
        Me.TlpReactionTimes.Controls.Add(Me.LbR1TimeValue, 1, 1)
        Me.TlpReactionTimes.Controls.Add(Me.LbR2TimeValue, 1, 2)
        Me.TlpReactionTimes.Controls.Add(Me.LbMacroTimeValue, 1, 3)
        Me.TlpReactionTimes.Controls.Add(Me.LbMesoTimeValue, 1, 4)
        Me.TlpReactionTimes.Controls.Add(Me.LbMicroTimeValue, 1, 5)
        Me.TlpReactionTimes.Controls.Add(Me.LbR1TimeA, 2, 1)
        Me.TlpReactionTimes.Controls.Add(Me.LbR1TimeB, 2, 2)
        Me.TlpReactionTimes.Controls.Add(Me.LbR1TimeC, 2, 3)
        Me.TlpReactionTimes.Controls.Add(Me.LbR1TimeD, 2, 4)
        Me.TlpReactionTimes.Controls.Add(Me.LbR1TimeE, 2, 5)
        Me.TlpReactionTimes.Controls.Add(Me.LbRt2TimeA, 3, 1)
        Me.TlpReactionTimes.Controls.Add(Me.LbRt2TimeB, 3, 2)
        Me.TlpReactionTimes.Controls.Add(Me.LbRt2TimeC, 3, 3)
        Me.TlpReactionTimes.Controls.Add(Me.LbRt2TimeD, 3, 4)
        Me.TlpReactionTimes.Controls.Add(Me.LbRt2TimeE, 3, 5)
        Me.TlpReactionTimes.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TlpReactionTimes.Location = New System.Drawing.Point(18, 21)
        Me.TlpReactionTimes.Name = "TlpReactionTimes"
        Me.TlpReactionTimes.RowCount = 6
        Me.TlpReactionTimes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpReactionTimes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpReactionTimes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpReactionTimes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpReactionTimes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpReactionTimes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpReactionTimes.Size = New System.Drawing.Size(644, 186)
        Me.TlpReactionTimes.TabIndex = 0
        '
        'LbReactionTimes
        '
        Me.LbReactionTimes.AutoSize = True
        Me.LbReactionTimes.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbReactionTimes.Location = New System.Drawing.Point(203, 2)
        Me.LbReactionTimes.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.LbReactionTimes.Name = "LbReactionTimes"
        Me.LbReactionTimes.Size = New System.Drawing.Size(67, 20)
        Me.LbReactionTimes.TabIndex = 0
        Me.LbReactionTimes.Text = "Time (s)"
        '
        'LbReact1Name
        '
        Me.LbReact1Name.AutoSize = True
        Me.LbReact1Name.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbReact1Name.Location = New System.Drawing.Point(351, 2)
        Me.LbReact1Name.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.LbReact1Name.Name = "LbReact1Name"
        Me.LbReact1Name.Size = New System.Drawing.Size(78, 20)
        Me.LbReact1Name.TabIndex = 1
        Me.LbReact1Name.Text = "Time / R1"
        '
        'LbReact2Name
        '
        Me.LbReact2Name.AutoSize = True
        Me.LbReact2Name.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbReact2Name.Location = New System.Drawing.Point(499, 2)
        Me.LbReact2Name.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.LbReact2Name.Name = "LbReact2Name"
        Me.LbReact2Name.Size = New System.Drawing.Size(78, 20)
        Me.LbReact2Name.TabIndex = 2
        Me.LbReact2Name.Text = "Time / R2"
        '
        'LbReact1TimeScale
        '
        Me.LbReact1TimeScale.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbReact1TimeScale.AutoSize = True
        Me.LbReact1TimeScale.Location = New System.Drawing.Point(72, 32)
        Me.LbReact1TimeScale.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LbReact1TimeScale.Name = "LbReact1TimeScale"
        Me.LbReact1TimeScale.Size = New System.Drawing.Size(125, 20)
        Me.LbReact1TimeScale.TabIndex = 3
        Me.LbReact1TimeScale.Text = "Time Constant R1"
        '
        'LbReact2TimeScale
        '
        Me.LbReact2TimeScale.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbReact2TimeScale.AutoSize = True
        Me.LbReact2TimeScale.Location = New System.Drawing.Point(72, 63)
        Me.LbReact2TimeScale.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LbReact2TimeScale.Name = "LbReact2TimeScale"
        Me.LbReact2TimeScale.Size = New System.Drawing.Size(125, 20)
        Me.LbReact2TimeScale.TabIndex = 4
        Me.LbReact2TimeScale.Text = "Time Constant R2"
        '
        'LbMacroMixingTime
        '
        Me.LbMacroMixingTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbMacroMixingTime.AutoSize = True
        Me.LbMacroMixingTime.Location = New System.Drawing.Point(60, 94)
        Me.LbMacroMixingTime.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LbMacroMixingTime.Name = "LbMacroMixingTime"
        Me.LbMacroMixingTime.Size = New System.Drawing.Size(137, 20)
        Me.LbMacroMixingTime.TabIndex = 5
        Me.LbMacroMixingTime.Text = "Macro Mixing Time"
        '
        'LbMesoMixingTime
        '
        Me.LbMesoMixingTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbMesoMixingTime.AutoSize = True
        Me.LbMesoMixingTime.Location = New System.Drawing.Point(66, 125)
        Me.LbMesoMixingTime.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LbMesoMixingTime.Name = "LbMesoMixingTime"
        Me.LbMesoMixingTime.Size = New System.Drawing.Size(131, 20)
        Me.LbMesoMixingTime.TabIndex = 6
        Me.LbMesoMixingTime.Text = "Meso Mixing Time"
        '
        'LbMicroMixingTime
        '
        Me.LbMicroMixingTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbMicroMixingTime.AutoSize = True
        Me.LbMicroMixingTime.Location = New System.Drawing.Point(64, 156)
        Me.LbMicroMixingTime.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LbMicroMixingTime.Name = "LbMicroMixingTime"
        Me.LbMicroMixingTime.Size = New System.Drawing.Size(133, 20)
        Me.LbMicroMixingTime.TabIndex = 7
        Me.LbMicroMixingTime.Text = "Micro Mixing Time"
        '
        'LbR1TimeValue
        '
        Me.LbR1TimeValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbR1TimeValue.Location = New System.Drawing.Point(203, 31)
        Me.LbR1TimeValue.Name = "LbR1TimeValue"
        Me.LbR1TimeValue.Size = New System.Drawing.Size(100, 26)
        Me.LbR1TimeValue.TabIndex = 8
        Me.LbR1TimeValue.Text = "LbR1TimeValue"
        '
        'LbR2TimeValue
        '
        Me.LbR2TimeValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbR2TimeValue.Location = New System.Drawing.Point(203, 62)
        Me.LbR2TimeValue.Name = "LbR2TimeValue"
        Me.LbR2TimeValue.Size = New System.Drawing.Size(100, 26)
        Me.LbR2TimeValue.TabIndex = 9
        Me.LbR2TimeValue.Text = "LbR2TimeValue"
        '
        'LbMacroTimeValue
        '
        Me.LbMacroTimeValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbMacroTimeValue.Location = New System.Drawing.Point(203, 93)
        Me.LbMacroTimeValue.Name = "LbMacroTimeValue"
        Me.LbMacroTimeValue.Size = New System.Drawing.Size(100, 26)
        Me.LbMacroTimeValue.TabIndex = 10
        Me.LbMacroTimeValue.Text = "LbMacroTimeValue"
        '
        'LbMesoTimeValue
        '
        Me.LbMesoTimeValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbMesoTimeValue.Location = New System.Drawing.Point(203, 124)
        Me.LbMesoTimeValue.Name = "LbMesoTimeValue"
        Me.LbMesoTimeValue.Size = New System.Drawing.Size(100, 26)
        Me.LbMesoTimeValue.TabIndex = 11
        Me.LbMesoTimeValue.Text = "LbMesoTimeValue"
        '
        'LbMicroTimeValue
        '
        Me.LbMicroTimeValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbMicroTimeValue.Location = New System.Drawing.Point(203, 155)
        Me.LbMicroTimeValue.Name = "LbMicroTimeValue"
        Me.LbMicroTimeValue.Size = New System.Drawing.Size(100, 26)
        Me.LbMicroTimeValue.TabIndex = 12
        Me.LbMicroTimeValue.Text = "LbMicroTimeValue"
        '
        'LbR1TimeA
        '
        Me.LbR1TimeA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbR1TimeA.Location = New System.Drawing.Point(351, 31)
        Me.LbR1TimeA.Name = "LbR1TimeA"
        Me.LbR1TimeA.Size = New System.Drawing.Size(100, 26)
        Me.LbR1TimeA.TabIndex = 13
        Me.LbR1TimeA.Text = "LbR1TimeA"
        '
        'LbR1TimeB
        '
        Me.LbR1TimeB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbR1TimeB.Location = New System.Drawing.Point(351, 62)
        Me.LbR1TimeB.Name = "LbR1TimeB"
        Me.LbR1TimeB.Size = New System.Drawing.Size(100, 26)
        Me.LbR1TimeB.TabIndex = 14
        Me.LbR1TimeB.Text = "LbR1TimeB"
        '
        'LbR1TimeC
        '
        Me.LbR1TimeC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbR1TimeC.Location = New System.Drawing.Point(351, 93)
        Me.LbR1TimeC.Name = "LbR1TimeC"
        Me.LbR1TimeC.Size = New System.Drawing.Size(100, 26)
        Me.LbR1TimeC.TabIndex = 15
        Me.LbR1TimeC.Text = "LbR1TimeC"
        '
        'LbR1TimeD
        '
        Me.LbR1TimeD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbR1TimeD.Location = New System.Drawing.Point(351, 124)
        Me.LbR1TimeD.Name = "LbR1TimeD"
        Me.LbR1TimeD.Size = New System.Drawing.Size(100, 26)
        Me.LbR1TimeD.TabIndex = 16
    End Sub

End Class
