Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do Not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart19()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AppMainWF))
        Me.ImpBox22.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.ImpBox22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImpBox22.Location = New System.Drawing.Point(13, 506)
        Me.ImpBox22.Margin = New System.Windows.Forms.Padding(13, 1, 1, 1)
        Me.ImpBox22.Name = "ImpBox22"
        Me.ImpBox22.Size = New System.Drawing.Size(125, 9)
        Me.ImpBox22.TabIndex = 47
        Me.ImpBox22.TabStop = False
        Me.ImpBox23.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.ImpBox23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImpBox23.Location = New System.Drawing.Point(13, 530)
        Me.ImpBox23.Margin = New System.Windows.Forms.Padding(13, 1, 1, 1)
        Me.ImpBox23.Name = "ImpBox23"
        Me.ImpBox23.Size = New System.Drawing.Size(125, 9)
        Me.ImpBox23.TabIndex = 48
        Me.ImpBox23.TabStop = False
        Me.ImpBox24.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.ImpBox24.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImpBox24.Location = New System.Drawing.Point(13, 554)
        Me.ImpBox24.Margin = New System.Windows.Forms.Padding(13, 1, 1, 1)
        Me.ImpBox24.Name = "ImpBox24"
        Me.ImpBox24.Size = New System.Drawing.Size(125, 9)
        Me.ImpBox24.TabIndex = 49
        Me.ImpBox24.TabStop = False
        Me.ImpBox25.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.ImpBox25.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImpBox25.Location = New System.Drawing.Point(13, 578)
        Me.ImpBox25.Margin = New System.Windows.Forms.Padding(13, 1, 1, 1)
        Me.ImpBox25.Name = "ImpBox25"
        Me.ImpBox25.Size = New System.Drawing.Size(125, 9)
        Me.ImpBox25.TabIndex = 50
        Me.ImpBox25.TabStop = False
        Me.ImpBox26.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.ImpBox26.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImpBox26.Location = New System.Drawing.Point(13, 602)
        Me.ImpBox26.Margin = New System.Windows.Forms.Padding(13, 1, 1, 1)
        Me.ImpBox26.Name = "ImpBox26"
        Me.ImpBox26.Size = New System.Drawing.Size(125, 9)
        Me.ImpBox26.TabIndex = 51
        Me.ImpBox26.TabStop = False
        Me.TlpImpellerBottom.AutoScroll = True
        Me.TlpImpellerBottom.ColumnCount = 5
        Me.TlpImpellerBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.46!))
        Me.TlpImpellerBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.59!))
        Me.TlpImpellerBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.59!))
        Me.TlpImpellerBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.59!))
        Me.TlpImpellerBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.77!))
        Me.TlpImpellerBottom.Controls.Add(Me.LbGassedPgPuRatio, 0, 13)
        Me.TlpImpellerBottom.Controls.Add(Me.LB252, 4, 4)
        Me.TlpImpellerBottom.Controls.Add(Me.LB248, 3, 4)
        Me.TlpImpellerBottom.Controls.Add(Me.LB244, 2, 4)
        Me.TlpImpellerBottom.Controls.Add(Me.LblActualNq4, 4, 11)
        Me.TlpImpellerBottom.Controls.Add(Me.LblActualNq3, 3, 11)
        Me.TlpImpellerBottom.Controls.Add(Me.LblActualNq2, 2, 11)
        Me.TlpImpellerBottom.Controls.Add(Me.LblActualNq1, 1, 11)
        Me.TlpImpellerBottom.Controls.Add(Me.LblActualPo4, 4, 9)
        Me.TlpImpellerBottom.Controls.Add(Me.LblActualPo3, 3, 9)
        Me.TlpImpellerBottom.Controls.Add(Me.LblActualPo2, 2, 9)
        Me.TlpImpellerBottom.Controls.Add(Me.LabelImpellerAlignment, 0, 0)
        Me.TlpImpellerBottom.Controls.Add(Me.TbImpellerNote1, 1, 0)
        Me.TlpImpellerBottom.Controls.Add(Me.TbImpellerNote2, 2, 0)
        Me.TlpImpellerBottom.Controls.Add(Me.TbImpellerNote3, 3, 0)
        Me.TlpImpellerBottom.Controls.Add(Me.TbImpellerNote4, 4, 0)
        Me.TlpImpellerBottom.Controls.Add(Me.LbPoTurbulent, 0, 1)
        Me.TlpImpellerBottom.Controls.Add(Me.TbPoTurb1, 1, 1)
        Me.TlpImpellerBottom.Controls.Add(Me.TbPoTurb2, 2, 1)
        Me.TlpImpellerBottom.Controls.Add(Me.TbPoTurb3, 3, 1)
        Me.TlpImpellerBottom.Controls.Add(Me.LB243, 1, 7)
        Me.TlpImpellerBottom.Controls.Add(Me.TbAdjustPo1, 1, 8)
        Me.TlpImpellerBottom.Controls.Add(Me.TbActualPgPu1, 1, 13)
        Me.TlpImpellerBottom.Controls.Add(Me.TbActualPgPu2, 2, 13)
        Me.TlpImpellerBottom.Controls.Add(Me.TbActualPgPu3, 3, 13)
        Me.TlpImpellerBottom.Controls.Add(Me.TbActualPgPu4, 4, 13)
        Me.TlpImpellerBottom.Controls.Add(Me.LbGassedPgPuSetting, 0, 12)
        Me.TlpImpellerBottom.Controls.Add(Me.CbGassedPgPu1, 1, 12)
        Me.TlpImpellerBottom.Controls.Add(Me.CbGassedPgPu2, 2, 12)
        Me.TlpImpellerBottom.Controls.Add(Me.CbGassedPgPu3, 3, 12)
        Me.TlpImpellerBottom.Controls.Add(Me.CbGassedPgPu4, 4, 12)
        Me.TlpImpellerBottom.Controls.Add(Me.LblImpNqNrtxt, 0, 11)
        Me.TlpImpellerBottom.Controls.Add(Me.CkAdjustNqEnabled, 0, 10)
        Me.TlpImpellerBottom.Controls.Add(Me.TbAdjustNq2, 2, 10)
        Me.TlpImpellerBottom.Controls.Add(Me.TbAdjustNq3, 3, 10)
        Me.TlpImpellerBottom.Controls.Add(Me.TbAdjustNq4, 4, 10)
        Me.TlpImpellerBottom.Controls.Add(Me.LblImpPoNrtxt, 0, 9)
        Me.TlpImpellerBottom.Controls.Add(Me.CkAdjustPoEnabled, 0, 8)
        Me.TlpImpellerBottom.Controls.Add(Me.TbAdjustPo2, 2, 8)
        Me.TlpImpellerBottom.Controls.Add(Me.TbAdjustPo3, 3, 8)
        Me.TlpImpellerBottom.Controls.Add(Me.TbAdjustPo4, 4, 8)
        Me.TlpImpellerBottom.Controls.Add(Me.LabelImpellerPDcaption, 0, 7)
        Me.TlpImpellerBottom.Controls.Add(Me.LB247, 2, 7)
        Me.TlpImpellerBottom.Controls.Add(Me.LB251, 3, 7)
        Me.TlpImpellerBottom.Controls.Add(Me.LB255, 4, 7)
        Me.TlpImpellerBottom.Controls.Add(Me.LbWDhub, 0, 2)
        Me.TlpImpellerBottom.Controls.Add(Me.TbWDhub1, 1, 2)
        Me.TlpImpellerBottom.Controls.Add(Me.TbWDhub2, 2, 2)
        Me.TlpImpellerBottom.Controls.Add(Me.TbWDhub3, 3, 2)
        Me.TlpImpellerBottom.Controls.Add(Me.TbWDhub4, 4, 2)
        Me.TlpImpellerBottom.Controls.Add(Me.LbMinBladeThkImpellerForm, 0, 3)
        Me.TlpImpellerBottom.Controls.Add(Me.LabelImpellerDTcaption, 0, 4)
        Me.TlpImpellerBottom.Controls.Add(Me.LbImpMinBthk1, 1, 3)
        Me.TlpImpellerBottom.Controls.Add(Me.LbImpMinBthk2, 2, 3)
        Me.TlpImpellerBottom.Controls.Add(Me.LbImpMinBthk3, 3, 3)
        Me.TlpImpellerBottom.Controls.Add(Me.LbImpMinBthk4, 4, 3)
        Me.TlpImpellerBottom.Controls.Add(Me.LabelImpellerWDcaption, 0, 5)
        Me.TlpImpellerBottom.Controls.Add(Me.LB242, 1, 5)
        Me.TlpImpellerBottom.Controls.Add(Me.LB241, 1, 6)
        Me.TlpImpellerBottom.Controls.Add(Me.LB246, 2, 5)
        Me.TlpImpellerBottom.Controls.Add(Me.LB245, 2, 6)
        Me.TlpImpellerBottom.Controls.Add(Me.LB250, 3, 5)
        Me.TlpImpellerBottom.Controls.Add(Me.LB249, 3, 6)
        Me.TlpImpellerBottom.Controls.Add(Me.LB254, 4, 5)
        Me.TlpImpellerBottom.Controls.Add(Me.LB253, 4, 6)
        Me.TlpImpellerBottom.Controls.Add(Me.LabelImpellerCTcaption, 0, 6)
        Me.TlpImpellerBottom.Controls.Add(Me.TbPoTurb4, 4, 1)
        Me.TlpImpellerBottom.Controls.Add(Me.TbAdjustNq1, 1, 10)
        Me.TlpImpellerBottom.Controls.Add(Me.LblActualPo1, 1, 9)
        Me.TlpImpellerBottom.Controls.Add(Me.LB240, 1, 4)
        Me.TlpImpellerBottom.Location = New System.Drawing.Point(0, 415)
        Me.TlpImpellerBottom.Name = "TlpImpellerBottom"
        Me.TlpImpellerBottom.RowCount = 15
        Me.TlpImpellerBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpImpellerBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpImpellerBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpImpellerBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpImpellerBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpImpellerBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpImpellerBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpImpellerBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpImpellerBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpImpellerBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpImpellerBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpImpellerBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpImpellerBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpImpellerBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpImpellerBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.TlpImpellerBottom.Size = New System.Drawing.Size(888, 239)
        Me.TlpImpellerBottom.TabIndex = 99
        Me.LbGassedPgPuRatio.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.LbGassedPgPuRatio.AutoEllipsis = True
        Me.LbGassedPgPuRatio.AutoSize = True
        Me.LbGassedPgPuRatio.Location = New System.Drawing.Point(91, 419)
        Me.LbGassedPgPuRatio.Margin = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.LbGassedPgPuRatio.Name = "LbGassedPgPuRatio"
        Me.LbGassedPgPuRatio.Size = New System.Drawing.Size(132, 20)
        Me.LbGassedPgPuRatio.TabIndex = 185
        Me.LbGassedPgPuRatio.Text = "Gassed P₉/Pᵤ Ratio"
        Me.LbGassedPgPuRatio.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LB252.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB252.Location = New System.Drawing.Point(724, 129)
        Me.LB252.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LB252.Name = "LB252"
        Me.LB252.Size = New System.Drawing.Size(117, 27)
        Me.LB252.TabIndex = 197
        Me.LB252.Text = "LB252"
        Me.LB248.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB248.Location = New System.Drawing.Point(559, 129)
        Me.LB248.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LB248.Name = "LB248"
        Me.LB248.Size = New System.Drawing.Size(140, 27)
        Me.LB248.TabIndex = 196
        Me.LB248.Text = "LB248"
        Me.LB244.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB244.Location = New System.Drawing.Point(394, 129)
        Me.LB244.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LB244.Name = "LB244"
        Me.LB244.Size = New System.Drawing.Size(140, 27)
        Me.LB244.TabIndex = 195
        Me.LB244.Text = "LB244"
        Me.LblActualNq4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblActualNq4.Location = New System.Drawing.Point(724, 353)
        Me.LblActualNq4.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LblActualNq4.Name = "LblActualNq4"
        Me.LblActualNq4.Size = New System.Drawing.Size(117, 27)
        Me.LblActualNq4.TabIndex = 193
        Me.LblActualNq4.Text = "LblActualNq4"
        Me.LblActualNq3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblActualNq3.Location = New System.Drawing.Point(559, 353)
        Me.LblActualNq3.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LblActualNq3.Name = "LblActualNq3"
        Me.LblActualNq3.Size = New System.Drawing.Size(140, 27)
        Me.LblActualNq3.TabIndex = 192
        Me.LblActualNq3.Text = "LblActualNq3"
        Me.LblActualNq2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblActualNq2.Location = New System.Drawing.Point(394, 353)
        Me.LblActualNq2.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LblActualNq2.Name = "LblActualNq2"
        Me.LblActualNq2.Size = New System.Drawing.Size(140, 27)
        Me.LblActualNq2.TabIndex = 191
        Me.LblActualNq2.Text = "LblActualNq2"
        Me.LblActualNq1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblActualNq1.Location = New System.Drawing.Point(229, 353)
        Me.LblActualNq1.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LblActualNq1.Name = "LblActualNq1"
        Me.LblActualNq1.Size = New System.Drawing.Size(140, 27)
        Me.LblActualNq1.TabIndex = 190
        Me.LblActualNq1.Text = "LblActualNq1"
        Me.LblActualPo4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblActualPo4.Location = New System.Drawing.Point(724, 289)
        Me.LblActualPo4.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LblActualPo4.Name = "LblActualPo4"
        Me.LblActualPo4.Size = New System.Drawing.Size(117, 27)
        Me.LblActualPo4.TabIndex = 189
        Me.LblActualPo4.Text = "LblActualPo"
        Me.LblActualPo3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblActualPo3.Location = New System.Drawing.Point(559, 289)
        Me.LblActualPo3.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LblActualPo3.Name = "LblActualPo3"
        Me.LblActualPo3.Size = New System.Drawing.Size(140, 27)
        Me.LblActualPo3.TabIndex = 188
        Me.LblActualPo3.Text = "LblActualPo"
        Me.LblActualPo2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblActualPo2.Location = New System.Drawing.Point(394, 289)
        Me.LblActualPo2.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LblActualPo2.Name = "LblActualPo2"
        Me.LblActualPo2.Size = New System.Drawing.Size(140, 27)
        Me.LblActualPo2.TabIndex = 187
        Me.LblActualPo2.Text = "LblActualPo"
        Me.LabelImpellerAlignment.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.LabelImpellerAlignment.AutoSize = True
        Me.LabelImpellerAlignment.Location = New System.Drawing.Point(177, 3)
        Me.LabelImpellerAlignment.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LabelImpellerAlignment.Name = "LabelImpellerAlignment"
        Me.LabelImpellerAlignment.Size = New System.Drawing.Size(46, 20)
        Me.LabelImpellerAlignment.TabIndex = 174
        Me.LabelImpellerAlignment.Text = "Note "
        Me.LabelImpellerAlignment.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.TbImpellerNote1.Location = New System.Drawing.Point(229, 1)
        Me.TbImpellerNote1.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TbImpellerNote1.Name = "TbImpellerNote1"
        Me.TbImpellerNote1.Size = New System.Drawing.Size(150, 27)
        Me.TbImpellerNote1.TabIndex = 100
        Me.TbImpellerNote2.Location = New System.Drawing.Point(394, 1)
        Me.TbImpellerNote2.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TbImpellerNote2.Name = "TbImpellerNote2"
        Me.TbImpellerNote2.Size = New System.Drawing.Size(150, 27)
        Me.TbImpellerNote2.TabIndex = 120
        Me.TbImpellerNote3.Location = New System.Drawing.Point(559, 1)
        Me.TbImpellerNote3.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TbImpellerNote3.Name = "TbImpellerNote3"
        Me.TbImpellerNote3.Size = New System.Drawing.Size(150, 27)
        Me.TbImpellerNote3.TabIndex = 140
        Me.TbImpellerNote4.Location = New System.Drawing.Point(724, 1)
        Me.TbImpellerNote4.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TbImpellerNote4.Name = "TbImpellerNote4"
        Me.TbImpellerNote4.Size = New System.Drawing.Size(117, 27)
        Me.TbImpellerNote4.TabIndex = 160
        Me.LbPoTurbulent.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.LbPoTurbulent.AutoSize = True
        Me.LbPoTurbulent.Location = New System.Drawing.Point(49, 35)
        Me.LbPoTurbulent.Margin = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.LbPoTurbulent.Name = "LbPoTurbulent"
        Me.LbPoTurbulent.Size = New System.Drawing.Size(174, 20)
        Me.LbPoTurbulent.TabIndex = 175
        Me.LbPoTurbulent.Text = "Turbulent Power Number"
        Me.LbPoTurbulent.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.TbPoTurb1.Location = New System.Drawing.Point(229, 33)
        Me.TbPoTurb1.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TbPoTurb1.Name = "TbPoTurb1"
        Me.TbPoTurb1.Size = New System.Drawing.Size(140, 27)
        Me.TbPoTurb1.TabIndex = 101
        Me.TbPoTurb2.Location = New System.Drawing.Point(394, 33)
        Me.TbPoTurb2.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TbPoTurb2.Name = "TbPoTurb2"
        Me.TbPoTurb2.Size = New System.Drawing.Size(140, 27)
        Me.TbPoTurb2.TabIndex = 121
        Me.TbPoTurb3.Location = New System.Drawing.Point(559, 33)
        Me.TbPoTurb3.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TbPoTurb3.Name = "TbPoTurb3"
        Me.TbPoTurb3.Size = New System.Drawing.Size(140, 27)
        Me.TbPoTurb3.TabIndex = 141
        Me.LB243.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB243.Location = New System.Drawing.Point(229, 225)
        Me.LB243.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LB243.Name = "LB243"
        Me.LB243.Size = New System.Drawing.Size(140, 27)
        Me.LB243.TabIndex = 107
        Me.LB243.Text = "LB243"
        Me.TbAdjustPo1.BackColor = System.Drawing.SystemColors.Window
        Me.TbAdjustPo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TbAdjustPo1.Location = New System.Drawing.Point(229, 257)
        Me.TbAdjustPo1.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TbAdjustPo1.Name = "TbAdjustPo1"
        Me.TbAdjustPo1.Size = New System.Drawing.Size(140, 27)
        Me.TbAdjustPo1.TabIndex = 109
        Me.TbActualPgPu1.AcceptsTab = True
        Me.TbActualPgPu1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbActualPgPu1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TbActualPgPu1.Location = New System.Drawing.Point(229, 419)
        Me.TbActualPgPu1.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.TbActualPgPu1.Name = "TbActualPgPu1"
        Me.TbActualPgPu1.Size = New System.Drawing.Size(140, 27)
        Me.TbActualPgPu1.TabIndex = 114
        Me.TbActualPgPu2.AcceptsTab = True
        Me.TbActualPgPu2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbActualPgPu2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TbActualPgPu2.Location = New System.Drawing.Point(394, 419)
        Me.TbActualPgPu2.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.TbActualPgPu2.Name = "TbActualPgPu2"
        Me.TbActualPgPu2.Size = New System.Drawing.Size(140, 27)
        Me.TbActualPgPu2.TabIndex = 132
        Me.TbActualPgPu3.AcceptsTab = True
        Me.TbActualPgPu3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbActualPgPu3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TbActualPgPu3.Location = New System.Drawing.Point(559, 419)
        Me.TbActualPgPu3.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.TbActualPgPu3.Name = "TbActualPgPu3"
        Me.TbActualPgPu3.Size = New System.Drawing.Size(140, 27)
        Me.TbActualPgPu3.TabIndex = 152
        Me.TbActualPgPu4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbActualPgPu4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TbActualPgPu4.Location = New System.Drawing.Point(724, 419)
        Me.TbActualPgPu4.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.TbActualPgPu4.Name = "TbActualPgPu4"
        Me.TbActualPgPu4.Size = New System.Drawing.Size(117, 27)
        Me.TbActualPgPu4.TabIndex = 172
        Me.LbGassedPgPuSetting.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.LbGassedPgPuSetting.AutoEllipsis = True
        Me.LbGassedPgPuSetting.AutoSize = True
        Me.LbGassedPgPuSetting.Location = New System.Drawing.Point(130, 387)
        Me.LbGassedPgPuSetting.Margin = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.LbGassedPgPuSetting.Name = "LbGassedPgPuSetting"
        Me.LbGassedPgPuSetting.Size = New System.Drawing.Size(93, 20)
        Me.LbGassedPgPuSetting.TabIndex = 184
        Me.LbGassedPgPuSetting.Text = "Gassed P₉/Pᵤ"
        Me.LbGassedPgPuSetting.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CbGassedPgPu1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbGassedPgPu1.FormattingEnabled = True
        Me.CbGassedPgPu1.Items.AddRange(New Object() {"Calculate", "Specify"})
        Me.CbGassedPgPu1.Location = New System.Drawing.Point(229, 385)
        Me.CbGassedPgPu1.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.CbGassedPgPu1.MaxDropDownItems = 20
        Me.CbGassedPgPu1.Name = "CbGassedPgPu1"
        Me.CbGassedPgPu1.Size = New System.Drawing.Size(140, 28)
        Me.CbGassedPgPu1.TabIndex = 113
        Me.CbGassedPgPu2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbGassedPgPu2.FormattingEnabled = True
        Me.CbGassedPgPu2.Items.AddRange(New Object() {"Calculate", "Specify"})
        Me.CbGassedPgPu2.Location = New System.Drawing.Point(394, 385)
        Me.CbGassedPgPu2.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.CbGassedPgPu2.MaxDropDownItems = 20
        Me.CbGassedPgPu2.Name = "CbGassedPgPu2"
        Me.CbGassedPgPu2.Size = New System.Drawing.Size(140, 28)
        Me.CbGassedPgPu2.TabIndex = 131
        Me.CbGassedPgPu3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbGassedPgPu3.FormattingEnabled = True
        Me.CbGassedPgPu3.Items.AddRange(New Object() {"Calculate", "Specify"})
        Me.CbGassedPgPu3.Location = New System.Drawing.Point(559, 385)
        Me.CbGassedPgPu3.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.CbGassedPgPu3.MaxDropDownItems = 20
        Me.CbGassedPgPu3.Name = "CbGassedPgPu3"
        Me.CbGassedPgPu3.Size = New System.Drawing.Size(140, 28)
        Me.CbGassedPgPu3.TabIndex = 151
        Me.CbGassedPgPu4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbGassedPgPu4.FormattingEnabled = True
        Me.CbGassedPgPu4.Items.AddRange(New Object() {"Calculate", "Specify"})
        Me.CbGassedPgPu4.Location = New System.Drawing.Point(724, 385)
        Me.CbGassedPgPu4.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.CbGassedPgPu4.MaxDropDownItems = 20
        Me.CbGassedPgPu4.Name = "CbGassedPgPu4"
        Me.CbGassedPgPu4.Size = New System.Drawing.Size(117, 28)
        Me.CbGassedPgPu4.TabIndex = 171
        Me.LblImpNqNrtxt.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.LblImpNqNrtxt.AutoEllipsis = True
        Me.LblImpNqNrtxt.AutoSize = True
        Me.LblImpNqNrtxt.Location = New System.Drawing.Point(38, 355)
        Me.LblImpNqNrtxt.Margin = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.LblImpNqNrtxt.Name = "LblImpNqNrtxt"
        Me.LblImpNqNrtxt.Size = New System.Drawing.Size(185, 20)
        Me.LblImpNqNrtxt.TabIndex = 183
        Me.LblImpNqNrtxt.Text = "Impeller Pumping Number"
        Me.LblImpNqNrtxt.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CkAdjustNqEnabled.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.CkAdjustNqEnabled.AutoSize = True
        Me.CkAdjustNqEnabled.Location = New System.Drawing.Point(5, 323)
        Me.CkAdjustNqEnabled.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.CkAdjustNqEnabled.Name = "CkAdjustNqEnabled"
        Me.CkAdjustNqEnabled.Size = New System.Drawing.Size(221, 24)
        Me.CkAdjustNqEnabled.TabIndex = 111
        Me.CkAdjustNqEnabled.Text = "Custom Pumping Adjustment"
        Me.CkAdjustNqEnabled.UseVisualStyleBackColor = True
        Me.TbAdjustNq2.Location = New System.Drawing.Point(394, 321)
        Me.TbAdjustNq2.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TbAdjustNq2.Name = "TbAdjustNq2"
        Me.TbAdjustNq2.Size = New System.Drawing.Size(140, 27)
        Me.TbAdjustNq2.TabIndex = 130
        Me.TbAdjustNq3.Location = New System.Drawing.Point(559, 321)
        Me.TbAdjustNq3.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TbAdjustNq3.Name = "TbAdjustNq3"
        Me.TbAdjustNq3.Size = New System.Drawing.Size(140, 27)
        Me.TbAdjustNq3.TabIndex = 150
        Me.TbAdjustNq4.Location = New System.Drawing.Point(724, 321)
        Me.TbAdjustNq4.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TbAdjustNq4.Name = "TbAdjustNq4"
        Me.TbAdjustNq4.Size = New System.Drawing.Size(117, 27)
        Me.TbAdjustNq4.TabIndex = 170
        Me.LblImpPoNrtxt.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.LblImpPoNrtxt.AutoEllipsis = True
        Me.LblImpPoNrtxt.AutoSize = True
        Me.LblImpPoNrtxt.Location = New System.Drawing.Point(57, 291)
        Me.LblImpPoNrtxt.Margin = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.LblImpPoNrtxt.Name = "LblImpPoNrtxt"
        Me.LblImpPoNrtxt.Size = New System.Drawing.Size(166, 20)
        Me.LblImpPoNrtxt.TabIndex = 182
        Me.LblImpPoNrtxt.Text = "Impeller Power Number"
        Me.LblImpPoNrtxt.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CkAdjustPoEnabled.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.CkAdjustPoEnabled.AutoSize = True
        Me.CkAdjustPoEnabled.Location = New System.Drawing.Point(24, 259)
        Me.CkAdjustPoEnabled.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.CkAdjustPoEnabled.Name = "CkAdjustPoEnabled"
        Me.CkAdjustPoEnabled.Size = New System.Drawing.Size(202, 24)
        Me.CkAdjustPoEnabled.TabIndex = 108
        Me.CkAdjustPoEnabled.Text = "Custom Power Adjustment"
        Me.CkAdjustPoEnabled.UseVisualStyleBackColor = True
        Me.TbAdjustPo2.Location = New System.Drawing.Point(394, 257)
        Me.TbAdjustPo2.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TbAdjustPo2.Name = "TbAdjustPo2"
        Me.TbAdjustPo2.Size = New System.Drawing.Size(140, 27)
        Me.TbAdjustPo2.TabIndex = 128
        Me.TbAdjustPo3.Location = New System.Drawing.Point(559, 257)
        Me.TbAdjustPo3.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TbAdjustPo3.Name = "TbAdjustPo3"
        Me.TbAdjustPo3.Size = New System.Drawing.Size(140, 27)
        Me.TbAdjustPo3.TabIndex = 148
        Me.TbAdjustPo4.Location = New System.Drawing.Point(724, 257)
        Me.TbAdjustPo4.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TbAdjustPo4.Name = "TbAdjustPo4"
        Me.TbAdjustPo4.Size = New System.Drawing.Size(117, 27)
        Me.TbAdjustPo4.TabIndex = 168
        Me.LabelImpellerPDcaption.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.LabelImpellerPDcaption.AutoEllipsis = True
        Me.LabelImpellerPDcaption.AutoSize = True
        Me.LabelImpellerPDcaption.Location = New System.Drawing.Point(25, 227)
        Me.LabelImpellerPDcaption.Margin = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.LabelImpellerPDcaption.Name = "LabelImpellerPDcaption"
        Me.LabelImpellerPDcaption.Size = New System.Drawing.Size(198, 20)
        Me.LabelImpellerPDcaption.TabIndex = 181
        Me.LabelImpellerPDcaption.Text = "Blade Pitch / Diameter (P/D)"
        Me.LabelImpellerPDcaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LB247.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB247.Location = New System.Drawing.Point(394, 225)
        Me.LB247.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LB247.Name = "LB247"
        Me.LB247.Size = New System.Drawing.Size(140, 27)
        Me.LB247.TabIndex = 127
        Me.LB247.Text = "LB247"
        Me.LB251.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB251.Location = New System.Drawing.Point(559, 225)
        Me.LB251.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LB251.Name = "LB251"
        Me.LB251.Size = New System.Drawing.Size(140, 27)
        Me.LB251.TabIndex = 147
        Me.LB251.Text = "LB251"
        Me.LB255.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB255.Location = New System.Drawing.Point(724, 225)
        Me.LB255.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LB255.Name = "LB255"
        Me.LB255.Size = New System.Drawing.Size(117, 27)
        Me.LB255.TabIndex = 167
        Me.LB255.Text = "LB255"
        Me.LbWDhub.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.LbWDhub.AutoSize = True
        Me.LbWDhub.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LbWDhub.Location = New System.Drawing.Point(134, 67)
        Me.LbWDhub.Margin = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.LbWDhub.Name = "LbWDhub"
        Me.LbWDhub.Size = New System.Drawing.Size(89, 20)
        Me.LbWDhub.TabIndex = 176
        Me.LbWDhub.Text = "W/D at Hub"
        Me.LbWDhub.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.TbWDhub1.Location = New System.Drawing.Point(229, 65)
        Me.TbWDhub1.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TbWDhub1.Name = "TbWDhub1"
        Me.TbWDhub1.Size = New System.Drawing.Size(140, 27)
        Me.TbWDhub1.TabIndex = 102
        Me.TbWDhub2.Location = New System.Drawing.Point(394, 65)
        Me.TbWDhub2.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TbWDhub2.Name = "TbWDhub2"
        Me.TbWDhub2.Size = New System.Drawing.Size(140, 27)
        Me.TbWDhub2.TabIndex = 122
        Me.TbWDhub3.Location = New System.Drawing.Point(559, 65)
        Me.TbWDhub3.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TbWDhub3.Name = "TbWDhub3"
        Me.TbWDhub3.Size = New System.Drawing.Size(140, 27)
        Me.TbWDhub3.TabIndex = 142
        Me.TbWDhub4.Location = New System.Drawing.Point(724, 65)
        Me.TbWDhub4.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TbWDhub4.Name = "TbWDhub4"
        Me.TbWDhub4.Size = New System.Drawing.Size(117, 27)
        Me.TbWDhub4.TabIndex = 162
        Me.LbMinBladeThkImpellerForm.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.LbMinBladeThkImpellerForm.AutoSize = True
        Me.LbMinBladeThkImpellerForm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LbMinBladeThkImpellerForm.Location = New System.Drawing.Point(37, 99)
        Me.LbMinBladeThkImpellerForm.Margin = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.LbMinBladeThkImpellerForm.Name = "LbMinBladeThkImpellerForm"
        Me.LbMinBladeThkImpellerForm.Size = New System.Drawing.Size(186, 20)
        Me.LbMinBladeThkImpellerForm.TabIndex = 177
        Me.LbMinBladeThkImpellerForm.Text = "Min. Blade Thickness (Inch)"
        Me.LbMinBladeThkImpellerForm.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LabelImpellerDTcaption.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.LabelImpellerDTcaption.AutoSize = True
        Me.LabelImpellerDTcaption.Location = New System.Drawing.Point(31, 131)
        Me.LabelImpellerDTcaption.Margin = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.LabelImpellerDTcaption.Name = "LabelImpellerDTcaption"
        Me.LabelImpellerDTcaption.Size = New System.Drawing.Size(192, 20)
        Me.LabelImpellerDTcaption.TabIndex = 178
        Me.LabelImpellerDTcaption.Text = "Diameter / Tank Ratio (D/T)"
        Me.LabelImpellerDTcaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbImpMinBthk1.AcceptsTab = True
        Me.LbImpMinBthk1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbImpMinBthk1.Location = New System.Drawing.Point(229, 97)
        Me.LbImpMinBthk1.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LbImpMinBthk1.Multiline = True
        Me.LbImpMinBthk1.Name = "LbImpMinBthk1"
        Me.LbImpMinBthk1.ReadOnly = True
        Me.LbImpMinBthk1.Size = New System.Drawing.Size(140, 25)
        Me.LbImpMinBthk1.TabIndex = 103
        Me.LbImpMinBthk2.AcceptsTab = True
        Me.LbImpMinBthk2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbImpMinBthk2.Location = New System.Drawing.Point(394, 97)
        Me.LbImpMinBthk2.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LbImpMinBthk2.Multiline = True
        Me.LbImpMinBthk2.Name = "LbImpMinBthk2"
        Me.LbImpMinBthk2.ReadOnly = True
        Me.LbImpMinBthk2.Size = New System.Drawing.Size(140, 27)
        Me.LbImpMinBthk2.TabIndex = 123
        Me.LbImpMinBthk3.AcceptsTab = True
        Me.LbImpMinBthk3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbImpMinBthk3.Location = New System.Drawing.Point(559, 97)
        Me.LbImpMinBthk3.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LbImpMinBthk3.Multiline = True
        Me.LbImpMinBthk3.Name = "LbImpMinBthk3"
        Me.LbImpMinBthk3.ReadOnly = True
        Me.LbImpMinBthk3.Size = New System.Drawing.Size(140, 27)
        Me.LbImpMinBthk3.TabIndex = 143
        Me.LbImpMinBthk4.AcceptsTab = True
        Me.LbImpMinBthk4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbImpMinBthk4.Location = New System.Drawing.Point(724, 97)
        Me.LbImpMinBthk4.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LbImpMinBthk4.Multiline = True
        Me.LbImpMinBthk4.Name = "LbImpMinBthk4"
        Me.LbImpMinBthk4.ReadOnly = True
        Me.LbImpMinBthk4.Size = New System.Drawing.Size(117, 27)
        Me.LbImpMinBthk4.TabIndex = 163
        Me.LabelImpellerWDcaption.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.LabelImpellerWDcaption.AutoSize = True
        Me.LabelImpellerWDcaption.Location = New System.Drawing.Point(48, 163)
        Me.LabelImpellerWDcaption.Margin = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.LabelImpellerWDcaption.Name = "LabelImpellerWDcaption"
        Me.LabelImpellerWDcaption.Size = New System.Drawing.Size(175, 20)
        Me.LabelImpellerWDcaption.TabIndex = 179
        Me.LabelImpellerWDcaption.Text = "Blade Width Ratio (W/D)"
        Me.LabelImpellerWDcaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LB242.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB242.Location = New System.Drawing.Point(229, 161)
        Me.LB242.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LB242.Name = "LB242"
        Me.LB242.Size = New System.Drawing.Size(140, 27)
        Me.LB242.TabIndex = 105
        Me.LB242.Text = "LB242"
        Me.LB241.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB241.Location = New System.Drawing.Point(229, 193)
        Me.LB241.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LB241.Name = "LB241"
        Me.LB241.Size = New System.Drawing.Size(140, 27)
        Me.LB241.TabIndex = 106
        Me.LB241.Text = "LB241"
        Me.LB246.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB246.Location = New System.Drawing.Point(394, 161)
        Me.LB246.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LB246.Name = "LB246"
        Me.LB246.Size = New System.Drawing.Size(140, 27)
        Me.LB246.TabIndex = 125
        Me.LB246.Text = "LB246"
        Me.LB245.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB245.Location = New System.Drawing.Point(394, 193)
        Me.LB245.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LB245.Name = "LB245"
        Me.LB245.Size = New System.Drawing.Size(140, 27)
        Me.LB245.TabIndex = 126
        Me.LB245.Text = "LB245"
        Me.LB250.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB250.Location = New System.Drawing.Point(559, 161)
        Me.LB250.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LB250.Name = "LB250"
        Me.LB250.Size = New System.Drawing.Size(140, 27)
        Me.LB250.TabIndex = 145
        Me.LB250.Text = "LB250"
        Me.LB249.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB249.Location = New System.Drawing.Point(559, 193)
        Me.LB249.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LB249.Name = "LB249"
        Me.LB249.Size = New System.Drawing.Size(140, 27)
        Me.LB249.TabIndex = 146
        Me.LB249.Text = "LB249"
        Me.LB254.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB254.Location = New System.Drawing.Point(724, 161)
        Me.LB254.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LB254.Name = "LB254"
        Me.LB254.Size = New System.Drawing.Size(117, 27)
        Me.LB254.TabIndex = 165
        Me.LB254.Text = "LB254"
        Me.LB253.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB253.Location = New System.Drawing.Point(724, 193)
        Me.LB253.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LB253.Name = "LB253"
        Me.LB253.Size = New System.Drawing.Size(117, 27)
        Me.LB253.TabIndex = 166
        Me.LB253.Text = "LB253"
        Me.LabelImpellerCTcaption.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.LabelImpellerCTcaption.AutoSize = True
        Me.LabelImpellerCTcaption.Location = New System.Drawing.Point(30, 195)
        Me.LabelImpellerCTcaption.Margin = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.LabelImpellerCTcaption.Name = "LabelImpellerCTcaption"
        Me.LabelImpellerCTcaption.Size = New System.Drawing.Size(193, 20)
        Me.LabelImpellerCTcaption.TabIndex = 180
        Me.LabelImpellerCTcaption.Text = "Clearance / Tank Ratio (C/T)"
        Me.LabelImpellerCTcaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.TbPoTurb4.Location = New System.Drawing.Point(724, 33)
        Me.TbPoTurb4.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TbPoTurb4.Name = "TbPoTurb4"
        Me.TbPoTurb4.Size = New System.Drawing.Size(117, 27)
        Me.TbPoTurb4.TabIndex = 161
        Me.TbAdjustNq1.Location = New System.Drawing.Point(229, 321)
        Me.TbAdjustNq1.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.TbAdjustNq1.Name = "TbAdjustNq1"
        Me.TbAdjustNq1.Size = New System.Drawing.Size(140, 27)
        Me.TbAdjustNq1.TabIndex = 112
        Me.LblActualPo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblActualPo1.Location = New System.Drawing.Point(229, 289)
        Me.LblActualPo1.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LblActualPo1.Name = "LblActualPo1"
        Me.LblActualPo1.Size = New System.Drawing.Size(140, 27)
        Me.LblActualPo1.TabIndex = 186
        Me.LblActualPo1.Text = "LblActualPo"
        Me.LB240.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB240.Location = New System.Drawing.Point(229, 129)
        Me.LB240.Margin = New System.Windows.Forms.Padding(3, 1, 0, 0)
        Me.LB240.Name = "LB240"
        Me.LB240.Size = New System.Drawing.Size(140, 27)
        Me.LB240.TabIndex = 194
        Me.LB240.Text = "LB240"
        Me.SwapImp45.BackgroundImage = CType(resources.GetObject("SwapImp45.BackgroundImage"), System.Drawing.Image)
        Me.SwapImp45.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SwapImp45.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.SwapImp45.FlatAppearance.BorderSize = 0
        Me.SwapImp45.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SwapImp45.Location = New System.Drawing.Point(816, 40)
        Me.SwapImp45.Name = "SwapImp45"
        Me.SwapImp45.Size = New System.Drawing.Size(24, 12)
        Me.SwapImp45.TabIndex = 83
        Me.SwapImp45.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.SwapImp45.UseVisualStyleBackColor = True
        Me.SwapImp34.BackgroundImage = CType(resources.GetObject("SwapImp34.BackgroundImage"), System.Drawing.Image)
        Me.SwapImp34.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SwapImp34.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.SwapImp34.FlatAppearance.BorderSize = 0
        Me.SwapImp34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SwapImp34.Location = New System.Drawing.Point(649, 40)
        Me.SwapImp34.Name = "SwapImp34"
        Me.SwapImp34.Size = New System.Drawing.Size(24, 12)
        Me.SwapImp34.TabIndex = 82
        Me.SwapImp34.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.SwapImp34.UseVisualStyleBackColor = True
        Me.SwapImp23.BackgroundImage = CType(resources.GetObject("SwapImp23.BackgroundImage"), System.Drawing.Image)
        Me.SwapImp23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SwapImp23.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.SwapImp23.FlatAppearance.BorderSize = 0
        Me.SwapImp23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SwapImp23.Location = New System.Drawing.Point(482, 40)
    End Sub

End Class
