Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart31()
        Me.Label17.TabIndex = 43
        Me.Label17.Text = "Total"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LB160htarea.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB160htarea.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LB160htarea.Location = New System.Drawing.Point(158, 28)
        Me.LB160htarea.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB160htarea.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB160htarea.Name = "LB160htarea"
        Me.LB160htarea.Size = New System.Drawing.Size(120, 24)
        Me.LB160htarea.TabIndex = 12
        Me.LB160htarea.Text = "LB160htarea"
        Me.LB160htarea.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LB173htarea.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB173htarea.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LB173htarea.Location = New System.Drawing.Point(297, 28)
        Me.LB173htarea.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LB173htarea.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LB173htarea.Name = "LB173htarea"
        Me.LB173htarea.Size = New System.Drawing.Size(120, 24)
        Me.LB173htarea.TabIndex = 13
        Me.LB173htarea.Text = "LB173htarea"
        Me.LB173htarea.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LbEffectiveArea.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbEffectiveArea.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LbEffectiveArea.Location = New System.Drawing.Point(436, 28)
        Me.LbEffectiveArea.MaximumSize = New System.Drawing.Size(120, 24)
        Me.LbEffectiveArea.MinimumSize = New System.Drawing.Size(120, 24)
        Me.LbEffectiveArea.Name = "LbEffectiveArea"
        Me.LbEffectiveArea.Size = New System.Drawing.Size(120, 24)
        Me.LbEffectiveArea.TabIndex = 46
        Me.LbEffectiveArea.Text = "LbEffectiveArea"
        Me.LbEffectiveArea.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label26.Location = New System.Drawing.Point(158, 4)
        Me.Label26.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(73, 20)
        Me.Label26.TabIndex = 49
        Me.Label26.Text = "Available"
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(297, 4)
        Me.Label19.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(89, 20)
        Me.Label19.TabIndex = 44
        Me.Label19.Text = "Submerged"
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(436, 4)
        Me.Label20.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(70, 20)
        Me.Label20.TabIndex = 45
        Me.Label20.Text = "Effective"
        Me.TabControlRight.CausesValidation = False
        Me.TabControlRight.Controls.Add(Me.TabDrawing)
        Me.TabControlRight.Controls.Add(Me.TabResults)
        Me.TabControlRight.Controls.Add(Me.TabCompare)
        Me.TabControlRight.Controls.Add(Me.TabReportList)
        Me.TabControlRight.Controls.Add(Me.TabPowerLoads)
        Me.TabControlRight.Controls.Add(Me.TabBlendTime2)
        Me.TabControlRight.Controls.Add(Me.TabSuspension2)
        Me.TabControlRight.Controls.Add(Me.TabGas2)
        Me.TabControlRight.Controls.Add(Me.TabHeatTransfer2)
        Me.TabControlRight.Controls.Add(Me.TabPower3)
        Me.TabControlRight.Controls.Add(Me.TabDimensionless3)
        Me.TabControlRight.Controls.Add(Me.TabImpellerBrowser)
        Me.TabControlRight.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.TabControlRight.Location = New System.Drawing.Point(901, 81)
        Me.TabControlRight.Name = "TabControlRight"
        Me.TabControlRight.SelectedIndex = 0
        Me.TabControlRight.Size = New System.Drawing.Size(872, 670)
        Me.TabControlRight.TabIndex = 904
        Me.TabControlRight.TabStop = False
        Me.TabDrawing.BackColor = System.Drawing.Color.White
        Me.TabDrawing.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TabDrawing.Controls.Add(Me.DrawingMessage2)
        Me.TabDrawing.Controls.Add(Me.DrawingMessage)
        Me.TabDrawing.Controls.Add(Me.DrawingCaption)
        Me.TabDrawing.Controls.Add(Me.TankSketch)
        Me.TabDrawing.Location = New System.Drawing.Point(4, 29)
        Me.TabDrawing.Name = "TabDrawing"
        Me.TabDrawing.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDrawing.Size = New System.Drawing.Size(864, 637)
        Me.TabDrawing.TabIndex = 0
        Me.TabDrawing.Text = "Drawing"
        Me.DrawingMessage2.AutoSize = True
        Me.DrawingMessage2.BackColor = System.Drawing.Color.Transparent
        Me.DrawingMessage2.ForeColor = System.Drawing.Color.Black
        Me.DrawingMessage2.Location = New System.Drawing.Point(6, 612)
        Me.DrawingMessage2.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.DrawingMessage2.Name = "DrawingMessage2"
        Me.DrawingMessage2.Size = New System.Drawing.Size(131, 20)
        Me.DrawingMessage2.TabIndex = 3
        Me.DrawingMessage2.Text = "DrawingMessage2"
        Me.DrawingMessage.AutoSize = True
        Me.DrawingMessage.BackColor = System.Drawing.Color.Transparent
        Me.DrawingMessage.ForeColor = System.Drawing.Color.Black
        Me.DrawingMessage.Location = New System.Drawing.Point(6, 28)
        Me.DrawingMessage.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.DrawingMessage.Name = "DrawingMessage"
        Me.DrawingMessage.Size = New System.Drawing.Size(123, 20)
        Me.DrawingMessage.TabIndex = 2
        Me.DrawingMessage.Text = "DrawingMessage"
        Me.DrawingCaption.AutoSize = True
        Me.DrawingCaption.BackColor = System.Drawing.Color.Transparent
        Me.DrawingCaption.ForeColor = System.Drawing.Color.Black
        Me.DrawingCaption.Location = New System.Drawing.Point(6, 6)
        Me.DrawingCaption.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.DrawingCaption.Name = "DrawingCaption"
        Me.DrawingCaption.Size = New System.Drawing.Size(117, 20)
        Me.DrawingCaption.TabIndex = 1
        Me.DrawingCaption.Text = "DrawingCaption"
        Me.TankSketch.BackColor = System.Drawing.Color.White
        Me.TankSketch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.TankSketch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TankSketch.InitialImage = Nothing
        Me.TankSketch.Location = New System.Drawing.Point(2, 2)
        Me.TankSketch.Name = "TankSketch"
        Me.TankSketch.Size = New System.Drawing.Size(850, 600)
        Me.TankSketch.TabIndex = 0
        Me.TankSketch.TabStop = False
        Me.TabResults.Controls.Add(Me.TbResultMessages)
        Me.TabResults.Controls.Add(Me.PbHideArrow1)
        Me.TabResults.Controls.Add(Me.PbHideArrow2)
        Me.TabResults.Controls.Add(Me.PbSmallDrawing)
        Me.TabResults.Controls.Add(Me.TlpResultsPanelRight)
        Me.TabResults.Controls.Add(Me.TlpResultsPanelLeft)
        Me.TabResults.Location = New System.Drawing.Point(4, 29)
        Me.TabResults.Name = "TabResults"
        Me.TabResults.Padding = New System.Windows.Forms.Padding(3)
        Me.TabResults.Size = New System.Drawing.Size(864, 637)
        Me.TabResults.TabIndex = 3
        Me.TabResults.Text = "Results"
        Me.TabResults.UseVisualStyleBackColor = True
        Me.TbResultMessages.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TbResultMessages.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbResultMessages.Location = New System.Drawing.Point(16, 532)
        Me.TbResultMessages.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TbResultMessages.Multiline = True
        Me.TbResultMessages.Name = "TbResultMessages"
        Me.TbResultMessages.ReadOnly = True
        Me.TbResultMessages.Size = New System.Drawing.Size(440, 250)
        Me.TbResultMessages.TabIndex = 5
        Me.TbResultMessages.Tag = "location 6, 380"
        Me.TbResultMessages.Text = "TbResultMessages"
        Me.PbHideArrow1.BackColor = System.Drawing.Color.LightGray
        Me.PbHideArrow1.Location = New System.Drawing.Point(361, 401)
        Me.PbHideArrow1.Name = "PbHideArrow1"
        Me.PbHideArrow1.Size = New System.Drawing.Size(20, 15)
        Me.PbHideArrow1.TabIndex = 6
        Me.PbHideArrow1.TabStop = False
        Me.PbHideArrow2.BackColor = System.Drawing.Color.LightGray
        Me.PbHideArrow2.Location = New System.Drawing.Point(768, 401)
        Me.PbHideArrow2.Name = "PbHideArrow2"
        Me.PbHideArrow2.Size = New System.Drawing.Size(39, 20)
        Me.PbHideArrow2.TabIndex = 7
        Me.PbHideArrow2.TabStop = False
        Me.PbSmallDrawing.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSmallDrawing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PbSmallDrawing.Location = New System.Drawing.Point(490, 417)
        Me.PbSmallDrawing.Name = "PbSmallDrawing"
        Me.PbSmallDrawing.Size = New System.Drawing.Size(252, 216)
        Me.PbSmallDrawing.TabIndex = 4
        Me.PbSmallDrawing.TabStop = False
        Me.PbSmallDrawing.Tag = "location 479,380"
        Me.TlpResultsPanelRight.AutoScroll = True
        Me.TlpResultsPanelRight.AutoScrollMinSize = New System.Drawing.Size(430, 0)
        Me.TlpResultsPanelRight.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TlpResultsPanelRight.ColumnCount = 2
        Me.TlpResultsPanelRight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TlpResultsPanelRight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 225.0!))
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt35Value, 1, 35)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt34Value, 1, 34)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt34, 0, 34)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt33Value, 1, 33)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt32Value, 1, 32)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt31Value, 1, 31)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt30Value, 1, 30)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt29Value, 1, 29)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt31, 0, 31)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt30, 0, 30)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt29, 0, 29)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt28Value, 1, 28)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt27Value, 1, 27)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt26Value, 1, 26)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt25Value, 1, 25)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt26, 0, 26)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt25, 0, 25)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt24Value, 1, 24)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt23Value, 1, 23)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt23, 0, 23)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt22Value, 1, 22)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt21Value, 1, 21)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt21, 0, 21)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt20Value, 1, 20)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt19Value, 1, 19)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt18Value, 1, 18)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt17Value, 1, 17)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt16Value, 1, 16)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt15Value, 1, 15)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt14Value, 1, 14)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt13Value, 1, 13)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt12Value, 1, 12)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt15, 0, 15)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt14, 0, 14)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt13, 0, 13)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt12, 0, 12)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt9, 0, 9)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt9Value, 1, 9)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt0, 0, 0)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt0Value, 1, 0)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt1, 0, 1)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt1Value, 1, 1)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt5, 0, 5)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt5Value, 1, 5)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt6, 0, 6)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt6Value, 1, 6)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt7, 0, 7)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt7Value, 1, 7)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt8, 0, 8)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt8Value, 1, 8)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt10, 0, 10)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt11, 0, 11)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt11Value, 1, 11)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt10Value, 1, 10)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt2Value, 1, 2)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt3Value, 1, 3)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt2, 0, 2)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt3, 0, 3)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt4, 0, 4)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt4Value, 1, 4)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt16, 0, 16)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt17, 0, 17)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt18, 0, 18)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt19, 0, 19)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt20, 0, 20)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt22, 0, 22)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt24, 0, 24)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt27, 0, 27)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt28, 0, 28)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt32, 0, 32)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt33, 0, 33)
        Me.TlpResultsPanelRight.Controls.Add(Me.LbRt35, 0, 35)
        Me.TlpResultsPanelRight.Location = New System.Drawing.Point(360, 7)
        Me.TlpResultsPanelRight.Name = "TlpResultsPanelRight"
        Me.TlpResultsPanelRight.RowCount = 36
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TlpResultsPanelRight.Size = New System.Drawing.Size(445, 407)
        Me.TlpResultsPanelRight.TabIndex = 2
        Me.LbRt35Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt35Value.Location = New System.Drawing.Point(203, 1083)
        Me.LbRt35Value.Name = "LbRt35Value"
        Me.LbRt35Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt35Value.TabIndex = 94
        Me.LbRt34Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt34Value.Location = New System.Drawing.Point(203, 1052)
        Me.LbRt34Value.Name = "LbRt34Value"
        Me.LbRt34Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt34Value.TabIndex = 93
        Me.LbRt34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt34.AutoEllipsis = True
        Me.LbRt34.AutoSize = True
        Me.LbRt34.Location = New System.Drawing.Point(17, 1052)
        Me.LbRt34.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt34.Name = "LbRt34"
        Me.LbRt34.Size = New System.Drawing.Size(180, 24)
        Me.LbRt34.TabIndex = 91
        Me.LbRt34.Text = "LbRt34"
        Me.LbRt34.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt33Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt33Value.Location = New System.Drawing.Point(203, 1021)
        Me.LbRt33Value.Name = "LbRt33Value"
        Me.LbRt33Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt33Value.TabIndex = 90
        Me.LbRt32Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt32Value.Location = New System.Drawing.Point(203, 990)
        Me.LbRt32Value.Name = "LbRt32Value"
        Me.LbRt32Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt32Value.TabIndex = 89
        Me.LbRt31Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt31Value.Location = New System.Drawing.Point(203, 959)
        Me.LbRt31Value.Name = "LbRt31Value"
        Me.LbRt31Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt31Value.TabIndex = 88
        Me.LbRt30Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt30Value.Location = New System.Drawing.Point(203, 928)
        Me.LbRt30Value.Name = "LbRt30Value"
        Me.LbRt30Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt30Value.TabIndex = 87
        Me.LbRt29Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt29Value.Location = New System.Drawing.Point(203, 897)
        Me.LbRt29Value.Name = "LbRt29Value"
        Me.LbRt29Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt29Value.TabIndex = 86
        Me.LbRt31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt31.AutoEllipsis = True
        Me.LbRt31.AutoSize = True
        Me.LbRt31.Location = New System.Drawing.Point(17, 959)
        Me.LbRt31.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt31.Name = "LbRt31"
        Me.LbRt31.Size = New System.Drawing.Size(180, 24)
        Me.LbRt31.TabIndex = 85
        Me.LbRt31.Text = "LbRt31"
        Me.LbRt31.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt30.AutoEllipsis = True
        Me.LbRt30.AutoSize = True
        Me.LbRt30.Location = New System.Drawing.Point(17, 928)
        Me.LbRt30.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt30.Name = "LbRt30"
        Me.LbRt30.Size = New System.Drawing.Size(180, 24)
        Me.LbRt30.TabIndex = 83
        Me.LbRt30.Text = "LbRt30"
        Me.LbRt30.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt29.AutoEllipsis = True
        Me.LbRt29.AutoSize = True
        Me.LbRt29.Location = New System.Drawing.Point(17, 897)
        Me.LbRt29.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt29.Name = "LbRt29"
        Me.LbRt29.Size = New System.Drawing.Size(180, 24)
        Me.LbRt29.TabIndex = 81
        Me.LbRt29.Text = "LbRt29"
        Me.LbRt29.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt28Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt28Value.Location = New System.Drawing.Point(203, 866)
        Me.LbRt28Value.Name = "LbRt28Value"
        Me.LbRt28Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt28Value.TabIndex = 80
        Me.LbRt27Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt27Value.Location = New System.Drawing.Point(203, 835)
        Me.LbRt27Value.Name = "LbRt27Value"
        Me.LbRt27Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt27Value.TabIndex = 79
        Me.LbRt26Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt26Value.Location = New System.Drawing.Point(203, 804)
        Me.LbRt26Value.Name = "LbRt26Value"
        Me.LbRt26Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt26Value.TabIndex = 78
        Me.LbRt25Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt25Value.Location = New System.Drawing.Point(203, 773)
        Me.LbRt25Value.Name = "LbRt25Value"
        Me.LbRt25Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt25Value.TabIndex = 77
        Me.LbRt26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt26.AutoEllipsis = True
        Me.LbRt26.AutoSize = True
        Me.LbRt26.Location = New System.Drawing.Point(17, 804)
        Me.LbRt26.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt26.Name = "LbRt26"
        Me.LbRt26.Size = New System.Drawing.Size(180, 24)
        Me.LbRt26.TabIndex = 75
        Me.LbRt26.Text = "LbRt26"
        Me.LbRt26.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt25.AutoEllipsis = True
        Me.LbRt25.AutoSize = True
        Me.LbRt25.Location = New System.Drawing.Point(17, 773)
        Me.LbRt25.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt25.Name = "LbRt25"
        Me.LbRt25.Size = New System.Drawing.Size(180, 24)
        Me.LbRt25.TabIndex = 73
        Me.LbRt25.Text = "LbRt25"
        Me.LbRt25.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt24Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt24Value.Location = New System.Drawing.Point(203, 742)
        Me.LbRt24Value.Name = "LbRt24Value"
        Me.LbRt24Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt24Value.TabIndex = 72
        Me.LbRt23Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt23Value.Location = New System.Drawing.Point(203, 711)
        Me.LbRt23Value.Name = "LbRt23Value"
        Me.LbRt23Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt23Value.TabIndex = 71
        Me.LbRt23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt23.AutoEllipsis = True
        Me.LbRt23.AutoSize = True
        Me.LbRt23.Location = New System.Drawing.Point(17, 711)
        Me.LbRt23.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt23.Name = "LbRt23"
        Me.LbRt23.Size = New System.Drawing.Size(180, 24)
        Me.LbRt23.TabIndex = 69
        Me.LbRt23.Text = "LbRt23"
        Me.LbRt23.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt22Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt22Value.Location = New System.Drawing.Point(203, 680)
        Me.LbRt22Value.Name = "LbRt22Value"
        Me.LbRt22Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt22Value.TabIndex = 68
        Me.LbRt21Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt21Value.Location = New System.Drawing.Point(203, 649)
        Me.LbRt21Value.Name = "LbRt21Value"
        Me.LbRt21Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt21Value.TabIndex = 67
        Me.LbRt21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt21.AutoEllipsis = True
        Me.LbRt21.AutoSize = True
        Me.LbRt21.Location = New System.Drawing.Point(17, 649)
        Me.LbRt21.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt21.Name = "LbRt21"
        Me.LbRt21.Size = New System.Drawing.Size(180, 24)
        Me.LbRt21.TabIndex = 65
        Me.LbRt21.Text = "LbRt21"
        Me.LbRt21.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt20Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt20Value.Location = New System.Drawing.Point(203, 618)
        Me.LbRt20Value.Name = "LbRt20Value"
        Me.LbRt20Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt20Value.TabIndex = 64
        Me.LbRt19Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt19Value.Location = New System.Drawing.Point(203, 587)
        Me.LbRt19Value.Name = "LbRt19Value"
        Me.LbRt19Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt19Value.TabIndex = 63
        Me.LbRt18Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt18Value.Location = New System.Drawing.Point(203, 556)
        Me.LbRt18Value.Name = "LbRt18Value"
        Me.LbRt18Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt18Value.TabIndex = 62
        Me.LbRt17Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt17Value.Location = New System.Drawing.Point(203, 525)
        Me.LbRt17Value.Name = "LbRt17Value"
        Me.LbRt17Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt17Value.TabIndex = 61
        Me.LbRt16Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt16Value.Location = New System.Drawing.Point(203, 494)
        Me.LbRt16Value.Name = "LbRt16Value"
        Me.LbRt16Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt16Value.TabIndex = 60
        Me.LbRt15Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt15Value.Location = New System.Drawing.Point(203, 463)
        Me.LbRt15Value.Name = "LbRt15Value"
        Me.LbRt15Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt15Value.TabIndex = 59
        Me.LbRt14Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt14Value.Location = New System.Drawing.Point(203, 432)
        Me.LbRt14Value.Name = "LbRt14Value"
        Me.LbRt14Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt14Value.TabIndex = 58
        Me.LbRt13Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt13Value.Location = New System.Drawing.Point(203, 401)
        Me.LbRt13Value.Name = "LbRt13Value"
        Me.LbRt13Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt13Value.TabIndex = 57
        Me.LbRt12Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt12Value.Location = New System.Drawing.Point(203, 370)
        Me.LbRt12Value.Name = "LbRt12Value"
        Me.LbRt12Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt12Value.TabIndex = 56
        Me.LbRt15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt15.AutoEllipsis = True
        Me.LbRt15.AutoSize = True
        Me.LbRt15.Location = New System.Drawing.Point(17, 463)
        Me.LbRt15.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt15.Name = "LbRt15"
        Me.LbRt15.Size = New System.Drawing.Size(180, 24)
        Me.LbRt15.TabIndex = 53
        Me.LbRt15.Text = "LbRt15"
        Me.LbRt15.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt14.AutoEllipsis = True
        Me.LbRt14.AutoSize = True
        Me.LbRt14.Location = New System.Drawing.Point(17, 432)
        Me.LbRt14.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt14.Name = "LbRt14"
        Me.LbRt14.Size = New System.Drawing.Size(180, 24)
        Me.LbRt14.TabIndex = 51
        Me.LbRt14.Text = "LbRt14"
        Me.LbRt14.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt13.AutoEllipsis = True
        Me.LbRt13.AutoSize = True
        Me.LbRt13.Location = New System.Drawing.Point(17, 401)
        Me.LbRt13.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt13.Name = "LbRt13"
        Me.LbRt13.Size = New System.Drawing.Size(180, 24)
        Me.LbRt13.TabIndex = 49
        Me.LbRt13.Text = "LbRt13"
        Me.LbRt13.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt12.AutoEllipsis = True
        Me.LbRt12.AutoSize = True
        Me.LbRt12.Location = New System.Drawing.Point(17, 370)
        Me.LbRt12.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt12.Name = "LbRt12"
        Me.LbRt12.Size = New System.Drawing.Size(180, 24)
        Me.LbRt12.TabIndex = 47
        Me.LbRt12.Text = "LbRt12"
        Me.LbRt12.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt9.AutoEllipsis = True
        Me.LbRt9.AutoSize = True
        Me.LbRt9.Location = New System.Drawing.Point(17, 277)
        Me.LbRt9.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt9.Name = "LbRt9"
        Me.LbRt9.Size = New System.Drawing.Size(180, 24)
        Me.LbRt9.TabIndex = 16
        Me.LbRt9.Text = "LbRt9"
        Me.LbRt9.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt9Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt9Value.Location = New System.Drawing.Point(203, 277)
        Me.LbRt9Value.Name = "LbRt9Value"
        Me.LbRt9Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt9Value.TabIndex = 17
        Me.LbRt0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt0.AutoSize = True
        Me.LbRt0.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbRt0.Location = New System.Drawing.Point(17, 0)
        Me.LbRt0.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt0.Name = "LbRt0"
        Me.LbRt0.Size = New System.Drawing.Size(180, 24)
        Me.LbRt0.TabIndex = 29
        Me.LbRt0.Text = "Dispersion Time (H:m:s)"
        Me.LbRt0.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt0Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt0Value.Location = New System.Drawing.Point(203, 0)
        Me.LbRt0Value.Name = "LbRt0Value"
        Me.LbRt0Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt0Value.TabIndex = 30
        Me.LbRt0Value.Text = "Complete Dispersion (4/4)"
        Me.LbRt0Value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LbRt1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt1.AutoEllipsis = True
        Me.LbRt1.AutoSize = True
        Me.LbRt1.Location = New System.Drawing.Point(17, 29)
        Me.LbRt1.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt1.Name = "LbRt1"
        Me.LbRt1.Size = New System.Drawing.Size(180, 24)
        Me.LbRt1.TabIndex = 31
        Me.LbRt1.Text = "LbRt1"
        Me.LbRt1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt1Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt1Value.Location = New System.Drawing.Point(203, 29)
        Me.LbRt1Value.Name = "LbRt1Value"
        Me.LbRt1Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt1Value.TabIndex = 32
        Me.LbRt5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt5.AutoEllipsis = True
        Me.LbRt5.AutoSize = True
        Me.LbRt5.Location = New System.Drawing.Point(17, 153)
        Me.LbRt5.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt5.Name = "LbRt5"
        Me.LbRt5.Size = New System.Drawing.Size(180, 24)
        Me.LbRt5.TabIndex = 0
        Me.LbRt5.Text = "LbRt5"
        Me.LbRt5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt5Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt5Value.Location = New System.Drawing.Point(203, 153)
        Me.LbRt5Value.Name = "LbRt5Value"
        Me.LbRt5Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt5Value.TabIndex = 1
        Me.LbRt6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt6.AutoEllipsis = True
        Me.LbRt6.AutoSize = True
        Me.LbRt6.Location = New System.Drawing.Point(17, 184)
        Me.LbRt6.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt6.Name = "LbRt6"
        Me.LbRt6.Size = New System.Drawing.Size(180, 24)
        Me.LbRt6.TabIndex = 18
        Me.LbRt6.Text = "LbRt6"
        Me.LbRt6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt6Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt6Value.Location = New System.Drawing.Point(203, 184)
        Me.LbRt6Value.Name = "LbRt6Value"
        Me.LbRt6Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt6Value.TabIndex = 21
        Me.LbRt7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt7.AutoEllipsis = True
        Me.LbRt7.AutoSize = True
        Me.LbRt7.Location = New System.Drawing.Point(17, 215)
        Me.LbRt7.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt7.Name = "LbRt7"
        Me.LbRt7.Size = New System.Drawing.Size(180, 24)
        Me.LbRt7.TabIndex = 19
        Me.LbRt7.Text = "LbRt7"
        Me.LbRt7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt7Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt7Value.Location = New System.Drawing.Point(203, 215)
        Me.LbRt7Value.Name = "LbRt7Value"
        Me.LbRt7Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt7Value.TabIndex = 22
        Me.LbRt8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt8.AutoEllipsis = True
        Me.LbRt8.AutoSize = True
        Me.LbRt8.Location = New System.Drawing.Point(17, 246)
        Me.LbRt8.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt8.Name = "LbRt8"
        Me.LbRt8.Size = New System.Drawing.Size(180, 24)
        Me.LbRt8.TabIndex = 42
        Me.LbRt8.Text = "LbRt8"
        Me.LbRt8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt8Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt8Value.Location = New System.Drawing.Point(203, 246)
        Me.LbRt8Value.Name = "LbRt8Value"
        Me.LbRt8Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt8Value.TabIndex = 43
        Me.LbRt10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt10.AutoEllipsis = True
        Me.LbRt10.AutoSize = True
        Me.LbRt10.Location = New System.Drawing.Point(17, 308)
        Me.LbRt10.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt10.Name = "LbRt10"
        Me.LbRt10.Size = New System.Drawing.Size(180, 24)
        Me.LbRt10.TabIndex = 41
        Me.LbRt10.Text = "LbRt10"
        Me.LbRt10.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt11.AutoEllipsis = True
        Me.LbRt11.AutoSize = True
        Me.LbRt11.Location = New System.Drawing.Point(17, 339)
        Me.LbRt11.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt11.Name = "LbRt11"
        Me.LbRt11.Size = New System.Drawing.Size(180, 24)
        Me.LbRt11.TabIndex = 39
        Me.LbRt11.Text = "LbRt11"
        Me.LbRt11.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt11Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt11Value.Location = New System.Drawing.Point(203, 339)
        Me.LbRt11Value.Name = "LbRt11Value"
        Me.LbRt11Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt11Value.TabIndex = 40
        Me.LbRt10Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt10Value.Location = New System.Drawing.Point(203, 308)
        Me.LbRt10Value.Name = "LbRt10Value"
        Me.LbRt10Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt10Value.TabIndex = 44
        Me.LbRt2Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt2Value.Location = New System.Drawing.Point(203, 60)
        Me.LbRt2Value.Name = "LbRt2Value"
        Me.LbRt2Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt2Value.TabIndex = 36
        Me.LbRt3Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt3Value.Location = New System.Drawing.Point(203, 91)
        Me.LbRt3Value.Name = "LbRt3Value"
        Me.LbRt3Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt3Value.TabIndex = 34
        Me.LbRt2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt2.AutoEllipsis = True
        Me.LbRt2.AutoSize = True
        Me.LbRt2.Location = New System.Drawing.Point(17, 60)
        Me.LbRt2.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt2.Name = "LbRt2"
        Me.LbRt2.Size = New System.Drawing.Size(180, 24)
        Me.LbRt2.TabIndex = 35
        Me.LbRt2.Text = "LbRt2"
        Me.LbRt2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt3.AutoEllipsis = True
        Me.LbRt3.AutoSize = True
        Me.LbRt3.Location = New System.Drawing.Point(17, 91)
        Me.LbRt3.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt3.Name = "LbRt3"
        Me.LbRt3.Size = New System.Drawing.Size(180, 24)
        Me.LbRt3.TabIndex = 33
        Me.LbRt3.Text = "LbRt3"
        Me.LbRt3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt4.AutoEllipsis = True
        Me.LbRt4.AutoSize = True
        Me.LbRt4.Location = New System.Drawing.Point(17, 122)
        Me.LbRt4.MinimumSize = New System.Drawing.Size(180, 24)
        Me.LbRt4.Name = "LbRt4"
        Me.LbRt4.Size = New System.Drawing.Size(180, 24)
        Me.LbRt4.TabIndex = 45
        Me.LbRt4.Text = "LbRt4"
        Me.LbRt4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LbRt4Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbRt4Value.Location = New System.Drawing.Point(203, 122)
        Me.LbRt4Value.Name = "LbRt4Value"
        Me.LbRt4Value.Size = New System.Drawing.Size(210, 24)
        Me.LbRt4Value.TabIndex = 46
        Me.LbRt16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbRt16.AutoEllipsis = True
        Me.LbRt16.AutoSize = True
    End Sub
End Class
