Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart34()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.LbR1TimeD.Text = "LbR1TimeD"
        Me.LbR1TimeE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbR1TimeE.Location = New System.Drawing.Point(351, 155)
        Me.LbR1TimeE.Name = "LbR1TimeE"
        Me.LbR1TimeE.Size = New System.Drawing.Size(100, 26)
        Me.LbR1TimeE.TabIndex = 17
        Me.LbR1TimeE.Text = "LbR1TimeE"
        Me.LbRt2TimeA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt2TimeA.Location = New System.Drawing.Point(499, 31)
        Me.LbRt2TimeA.Name = "LbRt2TimeA"
        Me.LbRt2TimeA.Size = New System.Drawing.Size(100, 26)
        Me.LbRt2TimeA.TabIndex = 18
        Me.LbRt2TimeA.Text = "LbRt2TimeA"
        Me.LbRt2TimeB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt2TimeB.Location = New System.Drawing.Point(499, 62)
        Me.LbRt2TimeB.Name = "LbRt2TimeB"
        Me.LbRt2TimeB.Size = New System.Drawing.Size(100, 26)
        Me.LbRt2TimeB.TabIndex = 19
        Me.LbRt2TimeB.Text = "LbRt2TimeB"
        Me.LbRt2TimeC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt2TimeC.Location = New System.Drawing.Point(499, 93)
        Me.LbRt2TimeC.Name = "LbRt2TimeC"
        Me.LbRt2TimeC.Size = New System.Drawing.Size(100, 26)
        Me.LbRt2TimeC.TabIndex = 20
        Me.LbRt2TimeC.Text = "LbRt2TimeC"
        Me.LbRt2TimeD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt2TimeD.Location = New System.Drawing.Point(499, 124)
        Me.LbRt2TimeD.Name = "LbRt2TimeD"
        Me.LbRt2TimeD.Size = New System.Drawing.Size(100, 26)
        Me.LbRt2TimeD.TabIndex = 21
        Me.LbRt2TimeD.Text = "LbRt2TimeD"
        Me.LbRt2TimeE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt2TimeE.Location = New System.Drawing.Point(499, 155)
        Me.LbRt2TimeE.Name = "LbRt2TimeE"
        Me.LbRt2TimeE.Size = New System.Drawing.Size(100, 26)
        Me.LbRt2TimeE.TabIndex = 22
        Me.LbRt2TimeE.Text = "LbRt2TimeE"
        Me.GbBlendTime.Controls.Add(Me.TlpBlendTimeResults)
        Me.GbBlendTime.Controls.Add(Me.TlpBlendTimeStandardWorstCase)
        Me.GbBlendTime.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.GbBlendTime.Location = New System.Drawing.Point(30, 20)
        Me.GbBlendTime.Name = "GbBlendTime"
        Me.GbBlendTime.Size = New System.Drawing.Size(673, 390)
        Me.GbBlendTime.TabIndex = 5
        Me.GbBlendTime.TabStop = False
        Me.GbBlendTime.Text = "Blend Time (h:m:s)"
        '
        'TlpBlendTimeStandardWorstCase
        '
        Me.TlpBlendTimeStandardWorstCase.ColumnCount = 2
        Me.TlpBlendTimeStandardWorstCase.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpBlendTimeStandardWorstCase.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TlpBlendTimeStandardWorstCase.Controls.Add(Me.Label269bestcase, 0, 0)
        Me.TlpBlendTimeStandardWorstCase.Controls.Add(Me.Label270worstcase, 0, 1)
        Me.TlpBlendTimeStandardWorstCase.Controls.Add(Me.Label271bestcaseresult, 1, 0)
        Me.TlpBlendTimeStandardWorstCase.Controls.Add(Me.Label272worstcaseresult, 1, 1)
        Me.TlpBlendTimeStandardWorstCase.Location = New System.Drawing.Point(22, 326)
        Me.TlpBlendTimeStandardWorstCase.Name = "TlpBlendTimeStandardWorstCase"
        Me.TlpBlendTimeStandardWorstCase.RowCount = 2
        Me.TlpBlendTimeStandardWorstCase.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TlpBlendTimeStandardWorstCase.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TlpBlendTimeStandardWorstCase.Size = New System.Drawing.Size(625, 60)
        Me.TlpBlendTimeStandardWorstCase.TabIndex = 4
        '
        'TabSuspension2
        '
        Me.TabSuspension2.Controls.Add(Me.GbAdditionalNjsMethods)
        Me.TabSuspension2.Controls.Add(Me.BtnSolidsTabRight)
        Me.TabSuspension2.Controls.Add(Me.LabelSolidsReport)
        Me.TabSuspension2.Controls.Add(Me.GbSolidsSuspension)
        Me.TabSuspension2.Location = New System.Drawing.Point(4, 29)
        Me.TabSuspension2.Name = "TabSuspension2"
        Me.TabSuspension2.Size = New System.Drawing.Size(864, 637)
        Me.TabSuspension2.TabIndex = 6
        Me.TabSuspension2.Text = "Suspension"
        Me.TabSuspension2.UseVisualStyleBackColor = True
        '
        'GbAdditionalNjsMethods
        '
        Me.GbAdditionalNjsMethods.Controls.Add(Me.TlpAdditionalNjsMethods)
        Me.GbAdditionalNjsMethods.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.GbAdditionalNjsMethods.Location = New System.Drawing.Point(30, 450)
        Me.GbAdditionalNjsMethods.Name = "GbAdditionalNjsMethods"
        Me.GbAdditionalNjsMethods.Size = New System.Drawing.Size(644, 144)
        Me.GbAdditionalNjsMethods.TabIndex = 45
        Me.GbAdditionalNjsMethods.TabStop = False
        Me.GbAdditionalNjsMethods.Text = "Additional Nⱼₛ Methods"
        Me.GbAdditionalNjsMethods.Visible = False
        '
        'TlpAdditionalNjsMethods
        '
        Me.TlpAdditionalNjsMethods.ColumnCount = 4
        Me.TlpAdditionalNjsMethods.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 180.0!))
        Me.TlpAdditionalNjsMethods.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 126.0!))
        Me.TlpAdditionalNjsMethods.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 180.0!))
        Me.TlpAdditionalNjsMethods.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 126.0!))
        Me.TlpAdditionalNjsMethods.Controls.Add(Me.LBcaptionGMB, 0, 0)
        Me.TlpAdditionalNjsMethods.Controls.Add(Me.LbZwtScaption, 2, 2)
        Me.TlpAdditionalNjsMethods.Controls.Add(Me.LB149GMB, 1, 0)
        Me.TlpAdditionalNjsMethods.Controls.Add(Me.LbCaptionCFM, 0, 1)
        Me.TlpAdditionalNjsMethods.Controls.Add(Me.LbZwieteringS, 3, 2)
        Me.TlpAdditionalNjsMethods.Controls.Add(Me.LBCorpsteinNjs, 1, 1)
        Me.TlpAdditionalNjsMethods.Controls.Add(Me.LBscaleupexpcaption, 2, 1)
        Me.TlpAdditionalNjsMethods.Controls.Add(Me.LB139zwiet, 1, 2)
        Me.TlpAdditionalNjsMethods.Controls.Add(Me.LBscaleupexp, 3, 1)
        Me.TlpAdditionalNjsMethods.Controls.Add(Me.LBcaptionZwietering, 0, 2)
        Me.TlpAdditionalNjsMethods.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.TlpAdditionalNjsMethods.Location = New System.Drawing.Point(6, 29)
        Me.TlpAdditionalNjsMethods.Name = "TlpAdditionalNjsMethods"
        Me.TlpAdditionalNjsMethods.RowCount = 3
        Me.TlpAdditionalNjsMethods.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TlpAdditionalNjsMethods.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TlpAdditionalNjsMethods.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TlpAdditionalNjsMethods.Size = New System.Drawing.Size(630, 99)
        Me.TlpAdditionalNjsMethods.TabIndex = 42
        '
        'GbSolidsSuspension
        '
        Me.GbSolidsSuspension.Controls.Add(Me.TlpSolidsSuspensionResults)
        Me.GbSolidsSuspension.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.GbSolidsSuspension.Location = New System.Drawing.Point(30, 20)
        Me.GbSolidsSuspension.Name = "GbSolidsSuspension"
        Me.GbSolidsSuspension.Size = New System.Drawing.Size(647, 421)
        Me.GbSolidsSuspension.TabIndex = 44
        Me.GbSolidsSuspension.TabStop = False
        Me.GbSolidsSuspension.Text = "Solids Suspension"
        Me.GbSolidsSuspension.Visible = False
        '
        'TabGas2
        '
        Me.TabGas2.AutoScroll = True
        Me.TabGas2.Controls.Add(Me.BtnGasFlowRightTab)
        Me.TabGas2.Controls.Add(Me.BtnSpargerRightTab)
        Me.TabGas2.Controls.Add(Me.LabelGasResults)
        Me.TabGas2.Controls.Add(Me.GbGasDispersion)
        Me.TabGas2.Location = New System.Drawing.Point(4, 29)
        Me.TabGas2.Name = "TabGas2"
        Me.TabGas2.Size = New System.Drawing.Size(864, 637)
        Me.TabGas2.TabIndex = 9
        Me.TabGas2.Text = "Gas Dispersion"
        Me.TabGas2.UseVisualStyleBackColor = True
        '
        'GbGasDispersion
        '
        Me.GbGasDispersion.Controls.Add(Me.TlpGasDispersion)
        Me.GbGasDispersion.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.GbGasDispersion.Location = New System.Drawing.Point(30, 20)
        Me.GbGasDispersion.Name = "GbGasDispersion"
        Me.GbGasDispersion.Size = New System.Drawing.Size(585, 560)
        Me.GbGasDispersion.TabIndex = 28
        Me.GbGasDispersion.TabStop = False
        Me.GbGasDispersion.Text = "Gas Dispersion"
        Me.GbGasDispersion.Visible = False
        '
        'TabHeatTransfer2
        '
        Me.TabHeatTransfer2.Controls.Add(Me.BtnThermalRightTab)
        Me.TabHeatTransfer2.Controls.Add(Me.GrbHtrAreas)
        Me.TabHeatTransfer2.Controls.Add(Me.GrbHtrResult)
        Me.TabHeatTransfer2.Controls.Add(Me.BtnHtrRightTab)
        Me.TabHeatTransfer2.Controls.Add(Me.LabelHeatResults)
        Me.TabHeatTransfer2.Location = New System.Drawing.Point(4, 29)
        Me.TabHeatTransfer2.Name = "TabHeatTransfer2"
        Me.TabHeatTransfer2.Size = New System.Drawing.Size(864, 637)
        Me.TabHeatTransfer2.TabIndex = 7
        Me.TabHeatTransfer2.Text = "HT Rate"
        Me.TabHeatTransfer2.UseVisualStyleBackColor = True
        '
        'BtnThermalRightTab
        '
        Me.BtnThermalRightTab.Location = New System.Drawing.Point(756, 10)
        Me.BtnThermalRightTab.Name = "BtnThermalRightTab"
        Me.BtnThermalRightTab.Size = New System.Drawing.Size(96, 32)
        Me.BtnThermalRightTab.TabIndex = 30
        Me.BtnThermalRightTab.Text = "Thermal"
        Me.BtnThermalRightTab.UseVisualStyleBackColor = True
        '
        'GrbHtrAreas
        '
        Me.GrbHtrAreas.Controls.Add(Me.TlpHtrAreas)
        Me.GrbHtrAreas.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.GrbHtrAreas.Location = New System.Drawing.Point(28, 446)
        Me.GrbHtrAreas.Name = "GrbHtrAreas"
        Me.GrbHtrAreas.Size = New System.Drawing.Size(608, 177)
        Me.GrbHtrAreas.TabIndex = 29
        Me.GrbHtrAreas.TabStop = False
        Me.GrbHtrAreas.Text = "Heat Transfer Areas"
        Me.GrbHtrAreas.Visible = False
        '
        'TlpHtrAreas
        '
        Me.TlpHtrAreas.ColumnCount = 4
        Me.TlpHtrAreas.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.1!))
        Me.TlpHtrAreas.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.3!))
        Me.TlpHtrAreas.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.3!))
        Me.TlpHtrAreas.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.3!))
        Me.TlpHtrAreas.Controls.Add(Me.Label26, 1, 0)
        Me.TlpHtrAreas.Controls.Add(Me.Label19, 2, 0)
        Me.TlpHtrAreas.Controls.Add(Me.Label20, 3, 0)
        Me.TlpHtrAreas.Controls.Add(Me.Label17, 0, 1)
        Me.TlpHtrAreas.Controls.Add(Me.LB160htarea, 1, 1)
        Me.TlpHtrAreas.Controls.Add(Me.LB173htarea, 2, 1)
        Me.TlpHtrAreas.Controls.Add(Me.LbEffectiveArea, 3, 1)
        Me.TlpHtrAreas.Controls.Add(Me.Label323, 0, 2)
        Me.TlpHtrAreas.Controls.Add(Me.LB161wall, 1, 2)
        Me.TlpHtrAreas.Controls.Add(Me.LB174wall, 2, 2)
        Me.TlpHtrAreas.Controls.Add(Me.LbEffectiveWall, 3, 2)
        Me.TlpHtrAreas.Controls.Add(Me.Label324, 0, 3)
        Me.TlpHtrAreas.Controls.Add(Me.LB162bottom, 1, 3)
        Me.TlpHtrAreas.Controls.Add(Me.LB175bottom, 2, 3)
        Me.TlpHtrAreas.Controls.Add(Me.LbEffectiveCoils, 3, 4)
        Me.TlpHtrAreas.Controls.Add(Me.LB176coils, 2, 4)
        Me.TlpHtrAreas.Controls.Add(Me.LB163coils, 1, 4)
        Me.TlpHtrAreas.Controls.Add(Me.Label325, 0, 4)
        Me.TlpHtrAreas.Controls.Add(Me.LbEffectiveBottom, 3, 3)
        Me.TlpHtrAreas.Location = New System.Drawing.Point(13, 21)
        Me.TlpHtrAreas.Name = "TlpHtrAreas"
        Me.TlpHtrAreas.RowCount = 5
        Me.TlpHtrAreas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TlpHtrAreas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpHtrAreas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpHtrAreas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpHtrAreas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TlpHtrAreas.Size = New System.Drawing.Size(574, 150)
        Me.TlpHtrAreas.TabIndex = 27
        '
        'GrbHtrResult
        '
        Me.GrbHtrResult.Controls.Add(Me.TlpHtrResult)
        Me.GrbHtrResult.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.GrbHtrResult.Location = New System.Drawing.Point(28, 9)
        Me.GrbHtrResult.Name = "GrbHtrResult"
        Me.GrbHtrResult.Size = New System.Drawing.Size(605, 430)
        Me.GrbHtrResult.TabIndex = 28
        Me.GrbHtrResult.TabStop = False
        Me.GrbHtrResult.Text = "Heat Transfer"
        Me.GrbHtrResult.Visible = False
        '
        'LabelHeatResults
        '
        Me.LabelHeatResults.AutoSize = True
        Me.LabelHeatResults.Location = New System.Drawing.Point(641, 50)
        Me.LabelHeatResults.Name = "LabelHeatResults"
        Me.LabelHeatResults.Size = New System.Drawing.Size(334, 20)
        Me.LabelHeatResults.TabIndex = 5
        Me.LabelHeatResults.Text = "Heat transfer not applicable. No results to report."
        Me.LabelHeatResults.Visible = False
        '
        'TabPower3
        '
        Me.TabPower3.Controls.Add(Me.DGvPower)
        Me.TabPower3.Location = New System.Drawing.Point(4, 29)
        Me.TabPower3.Name = "TabPower3"
        Me.TabPower3.Size = New System.Drawing.Size(864, 637)
        Me.TabPower3.TabIndex = 15
        Me.TabPower3.Text = "Power"
        Me.TabPower3.UseVisualStyleBackColor = True
        '
        'DGvPower
        '
        Me.DGvPower.AllowUserToAddRows = False
        Me.DGvPower.AllowUserToDeleteRows = False
        Me.DGvPower.AllowUserToResizeColumns = False
        Me.DGvPower.AllowUserToResizeRows = False
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.Black
        Me.DGvPower.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle22
        Me.DGvPower.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DGvPower.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGvPower.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.DGvPower.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.DGvPower.ColumnHeadersHeight = 31
        Me.DGvPower.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGvPower.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9})
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGvPower.DefaultCellStyle = DataGridViewCellStyle24
        Me.DGvPower.Enabled = False
        Me.DGvPower.GridColor = System.Drawing.SystemColors.ActiveBorder
        Me.DGvPower.Location = New System.Drawing.Point(4, 4)
        Me.DGvPower.Name = "DGvPower"
        Me.DGvPower.ReadOnly = True
        Me.DGvPower.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.DGvPower.RowHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.DGvPower.RowHeadersVisible = False
        Me.DGvPower.RowTemplate.Height = 30
        Me.DGvPower.Size = New System.Drawing.Size(860, 630)
        Me.DGvPower.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridViewTextBoxColumn1.HeaderText = "Power and Flow"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 162
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Set 1"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 86
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Set 2"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 86
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Set 3"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 86
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Set 4"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 86
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Set 5"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 86
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Set 6"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 86
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Set 7"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 86
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Set 8"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 86
        '
        'TabDimensionless3
        '
        Me.TabDimensionless3.Controls.Add(Me.DGvDimensionless)
        Me.TabDimensionless3.Controls.Add(Me.StandardTableFont)
        Me.TabDimensionless3.Controls.Add(Me.SmallTableFont)
        Me.TabDimensionless3.Location = New System.Drawing.Point(4, 29)
        Me.TabDimensionless3.Name = "TabDimensionless3"
        Me.TabDimensionless3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDimensionless3.Size = New System.Drawing.Size(864, 637)
        Me.TabDimensionless3.TabIndex = 14
        Me.TabDimensionless3.Text = "Dimensionless"
        Me.TabDimensionless3.UseVisualStyleBackColor = True
        '
        'DGvDimensionless
        '
        Me.DGvDimensionless.AllowUserToAddRows = False
        Me.DGvDimensionless.AllowUserToDeleteRows = False
        Me.DGvDimensionless.AllowUserToResizeColumns = False
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.Color.Black
        Me.DGvDimensionless.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle27
        Me.DGvDimensionless.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DGvDimensionless.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGvDimensionless.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.DGvDimensionless.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.DGvDimensionless.ColumnHeadersHeight = 30
        Me.DGvDimensionless.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGvDimensionless.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Variable, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8})
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGvDimensionless.DefaultCellStyle = DataGridViewCellStyle29
        Me.DGvDimensionless.Enabled = False
        Me.DGvDimensionless.GridColor = System.Drawing.SystemColors.ActiveBorder
        Me.DGvDimensionless.Location = New System.Drawing.Point(4, 4)
        Me.DGvDimensionless.Name = "DGvDimensionless"
        Me.DGvDimensionless.ReadOnly = True
        Me.DGvDimensionless.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.DGvDimensionless.RowHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.DGvDimensionless.RowHeadersVisible = False
        Me.DGvDimensionless.RowTemplate.Height = 30
        Me.DGvDimensionless.Size = New System.Drawing.Size(860, 594)
        Me.DGvDimensionless.TabIndex = 0
        '
        'Variable
        '
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Variable.DefaultCellStyle = DataGridViewCellStyle31
        Me.Variable.HeaderText = "Dimensionless"
        Me.Variable.Name = "Variable"
        Me.Variable.ReadOnly = True
        Me.Variable.Width = 162
        '
        'Column1
        '
        Me.Column1.HeaderText = "Set 1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 86
        '
        'Column2
        '
        Me.Column2.HeaderText = "Set 2"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 86
        '
        'Column3
        '
        Me.Column3.HeaderText = "Set 3"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 86
        '
        'Column4
        '
        Me.Column4.HeaderText = "Set 4"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 86
        '
        'Column5
        '
        Me.Column5.HeaderText = "Set 5"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 86
        '
        'Column6
        '
        Me.Column6.HeaderText = "Set 6"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 86
        '
        'Column7
        '
        Me.Column7.HeaderText = "Set 7"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 86
        '
        'Column8
        '
        Me.Column8.HeaderText = "Set 8"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 86
        '
        'StandardTableFont
        '
        Me.StandardTableFont.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StandardTableFont.Location = New System.Drawing.Point(117, 604)
        Me.StandardTableFont.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.StandardTableFont.Name = "StandardTableFont"
        Me.StandardTableFont.Size = New System.Drawing.Size(148, 21)
        Me.StandardTableFont.TabIndex = 21
        Me.StandardTableFont.Text = "StandardTableFont"
        Me.StandardTableFont.Visible = False
        '
        'SmallTableFont
        '
        Me.SmallTableFont.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SmallTableFont.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmallTableFont.Location = New System.Drawing.Point(284, 604)
        Me.SmallTableFont.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.SmallTableFont.Name = "SmallTableFont"
        Me.SmallTableFont.Size = New System.Drawing.Size(160, 21)
        Me.SmallTableFont.TabIndex = 22
        Me.SmallTableFont.Text = "SmallTableFont"
        Me.SmallTableFont.Visible = False
        '
        'TabImpellerBrowser
        '
        Me.TabImpellerBrowser.Controls.Add(Me.TlpGuidesHeader)
        Me.TabImpellerBrowser.Controls.Add(Me.TlpApplicationGuide)
        Me.TabImpellerBrowser.Controls.Add(Me.EquipmentDesc)
        Me.TabImpellerBrowser.Controls.Add(Me.EquipmentLabel2)
        Me.TabImpellerBrowser.Controls.Add(Me.EquipmentLabel)
        Me.TabImpellerBrowser.Controls.Add(Me.EquipmentPicture2)
        Me.TabImpellerBrowser.Controls.Add(Me.EquipmentPicture)
        Me.TabImpellerBrowser.Controls.Add(Me.TlpEquipmentGuide)
        Me.TabImpellerBrowser.Location = New System.Drawing.Point(4, 29)
        Me.TabImpellerBrowser.Name = "TabImpellerBrowser"
        Me.TabImpellerBrowser.Size = New System.Drawing.Size(864, 637)
        Me.TabImpellerBrowser.TabIndex = 2
        Me.TabImpellerBrowser.Text = "Guides"
        Me.TabImpellerBrowser.UseVisualStyleBackColor = True
        '
        'TlpGuidesHeader
        '
        Me.TlpGuidesHeader.ColumnCount = 3
        Me.TlpGuidesHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TlpGuidesHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TlpGuidesHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TlpGuidesHeader.Controls.Add(Me.Label13, 0, 0)
        Me.TlpGuidesHeader.Controls.Add(Me.RbApplicationGuide, 2, 0)
        Me.TlpGuidesHeader.Controls.Add(Me.RbEquipmentGuide, 1, 0)
        Me.TlpGuidesHeader.Location = New System.Drawing.Point(3, 25)
        Me.TlpGuidesHeader.Name = "TlpGuidesHeader"
        Me.TlpGuidesHeader.RowCount = 1
        Me.TlpGuidesHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpGuidesHeader.Size = New System.Drawing.Size(462, 36)
        Me.TlpGuidesHeader.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(3, 8)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3, 0, 10, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(141, 20)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Guide"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'RbApplicationGuide
        '
        Me.RbApplicationGuide.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RbApplicationGuide.AutoSize = True
        Me.RbApplicationGuide.Location = New System.Drawing.Point(311, 7)
        Me.RbApplicationGuide.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.RbApplicationGuide.Name = "RbApplicationGuide"
        Me.RbApplicationGuide.Size = New System.Drawing.Size(148, 24)
        Me.RbApplicationGuide.TabIndex = 8
        Me.RbApplicationGuide.Text = "Application"
        Me.RbApplicationGuide.UseVisualStyleBackColor = True
        '
        'RbEquipmentGuide
        '
        Me.RbEquipmentGuide.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RbEquipmentGuide.AutoSize = True
        Me.RbEquipmentGuide.Checked = True
        Me.RbEquipmentGuide.Location = New System.Drawing.Point(157, 7)
        Me.RbEquipmentGuide.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.RbEquipmentGuide.Name = "RbEquipmentGuide"
        Me.RbEquipmentGuide.Size = New System.Drawing.Size(148, 24)
        Me.RbEquipmentGuide.TabIndex = 9
        Me.RbEquipmentGuide.TabStop = True
        Me.RbEquipmentGuide.Text = "Equipment"
        Me.RbEquipmentGuide.UseVisualStyleBackColor = True
        '
        'EquipmentDesc
        '
        Me.EquipmentDesc.BackColor = System.Drawing.SystemColors.Window
        Me.EquipmentDesc.Location = New System.Drawing.Point(29, 172)
        Me.EquipmentDesc.Name = "EquipmentDesc"
        Me.EquipmentDesc.ReadOnly = True
        Me.EquipmentDesc.Size = New System.Drawing.Size(656, 116)
        Me.EquipmentDesc.TabIndex = 2
        Me.EquipmentDesc.Text = ""
        '
        'EquipmentLabel2
        '
        Me.EquipmentLabel2.AutoSize = True
        Me.EquipmentLabel2.Location = New System.Drawing.Point(359, 553)
        Me.EquipmentLabel2.MaximumSize = New System.Drawing.Size(330, 0)
        Me.EquipmentLabel2.MinimumSize = New System.Drawing.Size(320, 0)
        Me.EquipmentLabel2.Name = "EquipmentLabel2"
        Me.EquipmentLabel2.Size = New System.Drawing.Size(320, 20)
        Me.EquipmentLabel2.TabIndex = 6
        Me.EquipmentLabel2.Text = "Equipment Label 2"
        Me.EquipmentLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EquipmentLabel
        '
        Me.EquipmentLabel.AutoSize = True
        Me.EquipmentLabel.Location = New System.Drawing.Point(18, 553)
        Me.EquipmentLabel.MaximumSize = New System.Drawing.Size(330, 0)
        Me.EquipmentLabel.MinimumSize = New System.Drawing.Size(320, 0)
        Me.EquipmentLabel.Name = "EquipmentLabel"
        Me.EquipmentLabel.Size = New System.Drawing.Size(320, 20)
        Me.EquipmentLabel.TabIndex = 5
        Me.EquipmentLabel.Text = "Equipment Label"
        Me.EquipmentLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EquipmentPicture2
        '
        Me.EquipmentPicture2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.EquipmentPicture2.Location = New System.Drawing.Point(359, 294)
        Me.EquipmentPicture2.Name = "EquipmentPicture2"
        Me.EquipmentPicture2.Size = New System.Drawing.Size(326, 256)
        Me.EquipmentPicture2.TabIndex = 4
        Me.EquipmentPicture2.TabStop = False
        '
        'EquipmentPicture
        '
        Me.EquipmentPicture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.EquipmentPicture.Location = New System.Drawing.Point(18, 294)
        Me.EquipmentPicture.Name = "EquipmentPicture"
        Me.EquipmentPicture.Size = New System.Drawing.Size(326, 256)
        Me.EquipmentPicture.TabIndex = 3
        Me.EquipmentPicture.TabStop = False
        '
        'TlpEquipmentGuide
        '
        Me.TlpEquipmentGuide.ColumnCount = 2
        Me.TlpEquipmentGuide.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TlpEquipmentGuide.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 83.33334!))
        Me.TlpEquipmentGuide.Controls.Add(Me.Label5, 0, 0)
        Me.TlpEquipmentGuide.Controls.Add(Me.CB_Style, 1, 0)
        Me.TlpEquipmentGuide.Controls.Add(Me.Label3, 0, 1)
        Me.TlpEquipmentGuide.Controls.Add(Me.CB_Type, 1, 1)
        Me.TlpEquipmentGuide.Location = New System.Drawing.Point(29, 88)
        Me.TlpEquipmentGuide.Name = "TlpEquipmentGuide"
        Me.TlpEquipmentGuide.RowCount = 2
        Me.TlpEquipmentGuide.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 49.0!))
        Me.TlpEquipmentGuide.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 51.0!))
        Me.TlpEquipmentGuide.Size = New System.Drawing.Size(618, 78)
        Me.TlpEquipmentGuide.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(15, 3)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 20)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Equipment"
        '
        'CB_Style
        '
        Me.CB_Style.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Style.FormattingEnabled = True
        Me.CB_Style.Location = New System.Drawing.Point(106, 3)
        Me.CB_Style.MaxDropDownItems = 20
        Me.CB_Style.Name = "CB_Style"
        Me.CB_Style.Size = New System.Drawing.Size(414, 28)
        Me.CB_Style.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(60, 41)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Type"
        '
        'CB_Type
        '
        Me.CB_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Type.FormattingEnabled = True
        Me.CB_Type.Location = New System.Drawing.Point(106, 41)
        Me.CB_Type.MaxDropDownItems = 25
        Me.CB_Type.Name = "CB_Type"
        Me.CB_Type.Size = New System.Drawing.Size(414, 28)
        Me.CB_Type.TabIndex = 5
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(135, 3)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(62, 19)
        Me.RadioButton7.TabIndex = 2
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "Manual"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(69, 3)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(60, 19)
        Me.RadioButton8.TabIndex = 1
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "Automatic"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.ColumnCount = 3
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel14.Controls.Add(Me.RadioButton7, 2, 0)
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 1
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel14.TabIndex = 0
        '
        'TableLayoutPanel24
        '
        Me.TableLayoutPanel24.ColumnCount = 5
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 32.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TableLayoutPanel24.Controls.Add(Me.ComboBox49, 3, 1)
        Me.TableLayoutPanel24.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel24.Name = "TableLayoutPanel24"
        Me.TableLayoutPanel24.RowCount = 2
        Me.TableLayoutPanel24.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel24.TabIndex = 0
        '
        'ComboBox49
        '
        Me.ComboBox49.FormattingEnabled = True
        Me.ComboBox49.Items.AddRange(New Object() {"None", "Standard Flat", "Fin Baffle", "Flattened Pipe", "H-Style", "D-Style", "Finger", "Round Pipe"})
        Me.ComboBox49.Location = New System.Drawing.Point(135, 3)
        Me.ComboBox49.Name = "ComboBox49"
        Me.ComboBox49.Size = New System.Drawing.Size(28, 23)
        Me.ComboBox49.TabIndex = 35
        '
        'ComboBox50
        '
        Me.ComboBox50.FormattingEnabled = True
        Me.ComboBox50.Items.AddRange(New Object() {"None", "Standard Flat", "Fin Baffle", "Flattened Pipe", "H-Style", "D-Style", "Finger", "Round Pipe"})
        Me.ComboBox50.Location = New System.Drawing.Point(101, 3)
        Me.ComboBox50.Name = "ComboBox50"
        Me.ComboBox50.Size = New System.Drawing.Size(28, 23)
        Me.ComboBox50.TabIndex = 35
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(0, 0)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(200, 100)
        Me.TabPage2.TabIndex = 0
        '
        'OpenFileDialogFenviNo
        '
        Me.OpenFileDialogFenviNo.DefaultExt = "fenvino"
        Me.OpenFileDialogFenviNo.FileName = "*.fenvino"
        Me.OpenFileDialogFenviNo.Filter = "FenviNo files|*.fenvino|All files|*.*"
        Me.OpenFileDialogFenviNo.Title = "Open FenviNo Project"
        '
        'SaveFileDialogFenviNo
        '
        Me.SaveFileDialogFenviNo.DefaultExt = "fenvino"
        Me.SaveFileDialogFenviNo.FileName = "*.fenvino"
        Me.SaveFileDialogFenviNo.Filter = "FenviNo files|*.fenvino|All files|*.*"
        Me.SaveFileDialogFenviNo.Title = "Save FenviNo Project"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 15)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Impellers"
        '
        'RBimps58
        '
        Me.RBimps58.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RBimps58.AutoSize = True
        Me.RBimps58.Location = New System.Drawing.Point(64, 40)
        Me.RBimps58.Name = "RBimps58"
        Me.RBimps58.Size = New System.Drawing.Size(50, 19)
        Me.RBimps58.TabIndex = 2
        Me.RBimps58.Text = "(5-8)"
        Me.RBimps58.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelImpSet
        '
        Me.TableLayoutPanelImpSet.ColumnCount = 3
        Me.TableLayoutPanelImpSet.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanelImpSet.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanelImpSet.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanelImpSet.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanelImpSet.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelImpSet.Name = "TableLayoutPanelImpSet"
        Me.TableLayoutPanelImpSet.RowCount = 1
        Me.TableLayoutPanelImpSet.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanelImpSet.TabIndex = 0
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label94.Location = New System.Drawing.Point(43, 0)
        Me.Label94.MinimumSize = New System.Drawing.Size(68, 24)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(68, 24)
        Me.Label94.TabIndex = 0
        Me.Label94.Text = "Label3"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label95.Location = New System.Drawing.Point(63, 0)
        Me.Label95.MinimumSize = New System.Drawing.Size(68, 24)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(68, 24)
        Me.Label95.TabIndex = 1
        Me.Label95.Text = "Label4"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel41
        '
        Me.TableLayoutPanel41.ColumnCount = 9
        Me.TableLayoutPanel41.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel41.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel41.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel41.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel41.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel41.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel41.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel41.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel41.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel41.Controls.Add(Me.Label94, 1, 2)
        Me.TableLayoutPanel41.Location = New System.Drawing.Point(0, 0)
    End Sub
End Class
