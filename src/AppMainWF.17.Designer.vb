Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart21()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AppMainWF))
        TlpBaffleHeader.Size = New Size(568, 30)
        TlpBaffleHeader.TabIndex = 0
        RbBafflesAutomatic.AutoSize = True
        RbBafflesAutomatic.Checked = True
        RbBafflesAutomatic.Location = New Point(161, 3)
        RbBafflesAutomatic.Margin = New Padding(13, 3, 3, 3)
        RbBafflesAutomatic.Name = "RbBafflesAutomatic"
        RbBafflesAutomatic.Size = New Size(96, 24)
        RbBafflesAutomatic.TabIndex = 2
        RbBafflesAutomatic.TabStop = True
        RbBafflesAutomatic.Text = "Automatic"
        RbBafflesAutomatic.UseVisualStyleBackColor = True
        LabelBaffleDesignCaption.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelBaffleDesignCaption.AutoSize = True
        LabelBaffleDesignCaption.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LabelBaffleDesignCaption.Location = New Point(42, 4)
        LabelBaffleDesignCaption.Margin = New Padding(3, 4, 3, 0)
        LabelBaffleDesignCaption.Name = "LabelBaffleDesignCaption"
        LabelBaffleDesignCaption.Size = New Size(103, 20)
        LabelBaffleDesignCaption.TabIndex = 1
        LabelBaffleDesignCaption.Text = "Baffle Design"
        RbBafflesManual.AutoSize = True
        RbBafflesManual.Location = New Point(291, 3)
        RbBafflesManual.Name = "RbBafflesManual"
        RbBafflesManual.Size = New Size(76, 24)
        RbBafflesManual.TabIndex = 3
        RbBafflesManual.Text = "Manual"
        RbBafflesManual.UseVisualStyleBackColor = True
        RbNoBaffles.AutoSize = True
        RbNoBaffles.Location = New Point(405, 3)
        RbNoBaffles.Name = "RbNoBaffles"
        RbNoBaffles.Size = New Size(63, 24)
        RbNoBaffles.TabIndex = 4
        RbNoBaffles.Text = "None"
        RbNoBaffles.UseVisualStyleBackColor = True
        GrbBaffleGeometry.Controls.Add(TlpBaffleGeometry)
        GrbBaffleGeometry.Location = New Point(0, 36)
        GrbBaffleGeometry.Margin = New Padding(0)
        GrbBaffleGeometry.Name = "GrbBaffleGeometry"
        GrbBaffleGeometry.Size = New Size(885, 338)
        GrbBaffleGeometry.TabIndex = 4
        GrbBaffleGeometry.TabStop = False
        TlpBaffleGeometry.ColumnCount = 5
        TlpBaffleGeometry.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 36.0F))
        TlpBaffleGeometry.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 16.0F))
        TlpBaffleGeometry.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 16.0F))
        TlpBaffleGeometry.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 16.0F))
        TlpBaffleGeometry.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 16.0F))
        TlpBaffleGeometry.Controls.Add(LbBaffleHt4, 4, 8)
        TlpBaffleGeometry.Controls.Add(LbBaffleHt3, 3, 8)
        TlpBaffleGeometry.Controls.Add(LbBaffleHt2, 2, 8)
        TlpBaffleGeometry.Controls.Add(LbBaffleHeight, 0, 8)
        TlpBaffleGeometry.Controls.Add(CK034bafflegeo4, 4, 0)
        TlpBaffleGeometry.Controls.Add(CB029bafflestyle3, 3, 1)
        TlpBaffleGeometry.Controls.Add(CK033bafflegeo3, 3, 0)
        TlpBaffleGeometry.Controls.Add(CK032bafflegeo2, 2, 0)
        TlpBaffleGeometry.Controls.Add(LabelNumberofBaffles, 0, 2)
        TlpBaffleGeometry.Controls.Add(CK031bafflegeo1, 1, 0)
        TlpBaffleGeometry.Controls.Add(LB108bafflewidth, 0, 3)
        TlpBaffleGeometry.Controls.Add(TB151nrbaffles1, 1, 2)
        TlpBaffleGeometry.Controls.Add(TB152nrbaffles2, 2, 2)
        TlpBaffleGeometry.Controls.Add(TB153nrbaffles3, 3, 2)
        TlpBaffleGeometry.Controls.Add(TB161bafflewidth1, 1, 3)
        TlpBaffleGeometry.Controls.Add(TB162bafflewidth2, 2, 3)
        TlpBaffleGeometry.Controls.Add(TB163bafflewidth3, 3, 3)
        TlpBaffleGeometry.Controls.Add(TB172bafflethickness2, 2, 4)
        TlpBaffleGeometry.Controls.Add(TB173bafflethickness3, 3, 4)
        TlpBaffleGeometry.Controls.Add(TB181baffletowall1, 1, 5)
        TlpBaffleGeometry.Controls.Add(TB182baffletowall2, 2, 5)
        TlpBaffleGeometry.Controls.Add(TB183baffletowall3, 3, 5)
        TlpBaffleGeometry.Controls.Add(TB191bafflebottom1, 1, 6)
        TlpBaffleGeometry.Controls.Add(TB192bafflebottom2, 2, 6)
        TlpBaffleGeometry.Controls.Add(TB193bafflebottom3, 3, 6)
        TlpBaffleGeometry.Controls.Add(CB027bafflestyle1, 1, 1)
        TlpBaffleGeometry.Controls.Add(CB030bafflestyle4, 4, 1)
        TlpBaffleGeometry.Controls.Add(TB154nrbaffles4, 4, 2)
        TlpBaffleGeometry.Controls.Add(TB164bafflewidth4, 4, 3)
        TlpBaffleGeometry.Controls.Add(TB174bafflethickness4, 4, 4)
        TlpBaffleGeometry.Controls.Add(TB184baffletowall4, 4, 5)
        TlpBaffleGeometry.Controls.Add(TB194bafflebottom4, 4, 6)
        TlpBaffleGeometry.Controls.Add(LB112baffletop, 0, 7)
        TlpBaffleGeometry.Controls.Add(LB111bafflebottom, 0, 6)
        TlpBaffleGeometry.Controls.Add(LB110baffletowall, 0, 5)
        TlpBaffleGeometry.Controls.Add(LB109bafflethickness, 0, 4)
        TlpBaffleGeometry.Controls.Add(TB201baffletop1, 1, 7)
        TlpBaffleGeometry.Controls.Add(TB202baffletop2, 2, 7)
        TlpBaffleGeometry.Controls.Add(TB203baffletop3, 3, 7)
        TlpBaffleGeometry.Controls.Add(LabelBaffleStyle, 0, 1)
        TlpBaffleGeometry.Controls.Add(LabelBaffleGeometryCaption, 0, 0)
        TlpBaffleGeometry.Controls.Add(TB171bafflethickness1, 1, 4)
        TlpBaffleGeometry.Controls.Add(LabelBaffleLastLocDeg, 0, 10)
        TlpBaffleGeometry.Controls.Add(TB215lblocdeg1, 1, 10)
        TlpBaffleGeometry.Controls.Add(TB216lblocdeg2, 2, 10)
        TlpBaffleGeometry.Controls.Add(TB217lblocdeg3, 3, 10)
        TlpBaffleGeometry.Controls.Add(TB218lblocdeg4, 4, 10)
        TlpBaffleGeometry.Controls.Add(LabelBaffleFirstLocDeg, 0, 9)
        TlpBaffleGeometry.Controls.Add(TB211fblocdeg1, 1, 9)
        TlpBaffleGeometry.Controls.Add(TB212fblocdeg2, 2, 9)
        TlpBaffleGeometry.Controls.Add(TB213fblocdeg3, 3, 9)
        TlpBaffleGeometry.Controls.Add(TB214fblocdeg4, 4, 9)
        TlpBaffleGeometry.Controls.Add(LbBaffleHt1, 1, 8)
        TlpBaffleGeometry.Controls.Add(TB204baffletop4, 4, 7)
        TlpBaffleGeometry.Controls.Add(CB028bafflestyle2, 2, 1)
        TlpBaffleGeometry.Location = New Point(8, 16)
        TlpBaffleGeometry.Name = "TlpBaffleGeometry"
        TlpBaffleGeometry.RowCount = 11
        TlpBaffleGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        TlpBaffleGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        TlpBaffleGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        TlpBaffleGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        TlpBaffleGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        TlpBaffleGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        TlpBaffleGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        TlpBaffleGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        TlpBaffleGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        TlpBaffleGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 3.0F))
        TlpBaffleGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 3.0F))
        TlpBaffleGeometry.Size = New Size(854, 316)
        TlpBaffleGeometry.TabIndex = 5
        LbBaffleHt4.BorderStyle = BorderStyle.FixedSingle
        LbBaffleHt4.Location = New Point(718, 276)
        LbBaffleHt4.Margin = New Padding(3, 4, 3, 0)
        LbBaffleHt4.Name = "LbBaffleHt4"
        LbBaffleHt4.Size = New Size(121, 26)
        LbBaffleHt4.TabIndex = 177
        LbBaffleHt4.Text = "LbBaffleHt4"
        LbBaffleHt3.BorderStyle = BorderStyle.FixedSingle
        LbBaffleHt3.Location = New Point(582, 276)
        LbBaffleHt3.Margin = New Padding(3, 4, 3, 0)
        LbBaffleHt3.Name = "LbBaffleHt3"
        LbBaffleHt3.Size = New Size(121, 26)
        LbBaffleHt3.TabIndex = 176
        LbBaffleHt3.Text = "LbBaffleHt3"
        LbBaffleHt2.BorderStyle = BorderStyle.FixedSingle
        LbBaffleHt2.Location = New Point(446, 276)
        LbBaffleHt2.Margin = New Padding(3, 4, 3, 0)
        LbBaffleHt2.Name = "LbBaffleHt2"
        LbBaffleHt2.Size = New Size(121, 26)
        LbBaffleHt2.TabIndex = 175
        LbBaffleHt2.Text = "LbBaffleHt2"
        LbBaffleHeight.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbBaffleHeight.AutoSize = True
        LbBaffleHeight.Location = New Point(180, 275)
        LbBaffleHeight.Margin = New Padding(3, 3, 3, 0)
        LbBaffleHeight.Name = "LbBaffleHeight"
        LbBaffleHeight.Size = New Size(124, 20)
        LbBaffleHeight.TabIndex = 70
        LbBaffleHeight.Text = "Baffle Height (m)"
        LbBaffleHeight.TextAlign = ContentAlignment.TopRight
        CK034bafflegeo4.AutoSize = True
        CK034bafflegeo4.Location = New Point(718, 3)
        CK034bafflegeo4.MinimumSize = New Size(121, 25)
        CK034bafflegeo4.Name = "CK034bafflegeo4"
        CK034bafflegeo4.Size = New Size(121, 25)
        CK034bafflegeo4.TabIndex = 31
        CK034bafflegeo4.Text = "Set 4"
        CK034bafflegeo4.UseVisualStyleBackColor = True
        CB029bafflestyle3.DropDownStyle = ComboBoxStyle.DropDownList
        CB029bafflestyle3.FormattingEnabled = True
        CB029bafflestyle3.Items.AddRange(New Object() {"None", "Standard Flat", "Flat - Extended", "Flat - T/10", "Flat - T/12", "Concave", "Dip Tube", "Fin Baffle", "Flattened Pipe", "Round Pipe", "D-Style", "H-Style", "Finger (2)", "Finger (3)", "Finger (4)", "Flat - T/24", "Flat - T/48", "Flat - Vortex", "Flat - Drawdown"})
        CB029bafflestyle3.Location = New Point(582, 37)
        CB029bafflestyle3.MaxDropDownItems = 20
        CB029bafflestyle3.Name = "CB029bafflestyle3"
        CB029bafflestyle3.Size = New Size(128, 28)
        CB029bafflestyle3.TabIndex = 24
        CK033bafflegeo3.AutoSize = True
        CK033bafflegeo3.Location = New Point(582, 3)
        CK033bafflegeo3.MinimumSize = New Size(121, 25)
        CK033bafflegeo3.Name = "CK033bafflegeo3"
        CK033bafflegeo3.Size = New Size(121, 25)
        CK033bafflegeo3.TabIndex = 23
        CK033bafflegeo3.Text = "Set 3"
        CK033bafflegeo3.UseVisualStyleBackColor = True
        CK032bafflegeo2.AutoSize = True
        CK032bafflegeo2.Location = New Point(446, 3)
        CK032bafflegeo2.MinimumSize = New Size(121, 25)
        CK032bafflegeo2.Name = "CK032bafflegeo2"
        CK032bafflegeo2.Size = New Size(121, 25)
        CK032bafflegeo2.TabIndex = 15
        CK032bafflegeo2.Text = "Set 2"
        CK032bafflegeo2.UseVisualStyleBackColor = True
        LabelNumberofBaffles.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelNumberofBaffles.AutoSize = True
        LabelNumberofBaffles.Location = New Point(174, 71)
        LabelNumberofBaffles.Margin = New Padding(3, 3, 3, 0)
        LabelNumberofBaffles.Name = "LabelNumberofBaffles"
        LabelNumberofBaffles.Size = New Size(130, 20)
        LabelNumberofBaffles.TabIndex = 64
        LabelNumberofBaffles.Text = "Number of Baffles"
        LabelNumberofBaffles.TextAlign = ContentAlignment.TopRight
        CK031bafflegeo1.AutoSize = True
        CK031bafflegeo1.Location = New Point(310, 3)
        CK031bafflegeo1.MinimumSize = New Size(121, 25)
        CK031bafflegeo1.Name = "CK031bafflegeo1"
        CK031bafflegeo1.Size = New Size(121, 25)
        CK031bafflegeo1.TabIndex = 6
        CK031bafflegeo1.Text = "Set 1"
        CK031bafflegeo1.UseVisualStyleBackColor = True
        LB108bafflewidth.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB108bafflewidth.AutoSize = True
        LB108bafflewidth.Location = New Point(185, 105)
        LB108bafflewidth.Margin = New Padding(3, 3, 3, 0)
        LB108bafflewidth.Name = "LB108bafflewidth"
        LB108bafflewidth.Size = New Size(119, 20)
        LB108bafflewidth.TabIndex = 65
        LB108bafflewidth.Text = "Baffle Width (m)"
        LB108bafflewidth.TextAlign = ContentAlignment.TopRight
        TB151nrbaffles1.Location = New Point(310, 71)
        TB151nrbaffles1.Name = "TB151nrbaffles1"
        TB151nrbaffles1.Size = New Size(121, 27)
        TB151nrbaffles1.TabIndex = 8
        TB152nrbaffles2.Location = New Point(446, 71)
        TB152nrbaffles2.Name = "TB152nrbaffles2"
        TB152nrbaffles2.Size = New Size(121, 27)
        TB152nrbaffles2.TabIndex = 17
        TB153nrbaffles3.Location = New Point(582, 71)
        TB153nrbaffles3.Name = "TB153nrbaffles3"
        TB153nrbaffles3.Size = New Size(121, 27)
        TB153nrbaffles3.TabIndex = 25
        TB161bafflewidth1.Location = New Point(310, 105)
        TB161bafflewidth1.Name = "TB161bafflewidth1"
        TB161bafflewidth1.Size = New Size(121, 27)
        TB161bafflewidth1.TabIndex = 9
        TB162bafflewidth2.Location = New Point(446, 105)
        TB162bafflewidth2.Name = "TB162bafflewidth2"
        TB162bafflewidth2.Size = New Size(121, 27)
        TB162bafflewidth2.TabIndex = 18
        TB163bafflewidth3.Location = New Point(582, 105)
        TB163bafflewidth3.Name = "TB163bafflewidth3"
        TB163bafflewidth3.Size = New Size(121, 27)
        TB163bafflewidth3.TabIndex = 26
        TB172bafflethickness2.Location = New Point(446, 139)
        TB172bafflethickness2.Name = "TB172bafflethickness2"
        TB172bafflethickness2.Size = New Size(121, 27)
        TB172bafflethickness2.TabIndex = 19
        TB173bafflethickness3.Location = New Point(582, 139)
        TB173bafflethickness3.Name = "TB173bafflethickness3"
        TB173bafflethickness3.Size = New Size(121, 27)
        TB173bafflethickness3.TabIndex = 27
        TB181baffletowall1.Location = New Point(310, 173)
        TB181baffletowall1.Name = "TB181baffletowall1"
        TB181baffletowall1.Size = New Size(121, 27)
        TB181baffletowall1.TabIndex = 12
        TB182baffletowall2.Location = New Point(446, 173)
        TB182baffletowall2.Name = "TB182baffletowall2"
        TB182baffletowall2.Size = New Size(121, 27)
        TB182baffletowall2.TabIndex = 20
        TB183baffletowall3.Location = New Point(582, 173)
        TB183baffletowall3.Name = "TB183baffletowall3"
        TB183baffletowall3.Size = New Size(121, 27)
        TB183baffletowall3.TabIndex = 28
        TB191bafflebottom1.Location = New Point(310, 207)
        TB191bafflebottom1.Name = "TB191bafflebottom1"
        TB191bafflebottom1.Size = New Size(121, 27)
        TB191bafflebottom1.TabIndex = 13
        TB192bafflebottom2.Location = New Point(446, 207)
        TB192bafflebottom2.Name = "TB192bafflebottom2"
        TB192bafflebottom2.Size = New Size(121, 27)
        TB192bafflebottom2.TabIndex = 21
        TB193bafflebottom3.Location = New Point(582, 207)
        TB193bafflebottom3.Name = "TB193bafflebottom3"
        TB193bafflebottom3.Size = New Size(121, 27)
        TB193bafflebottom3.TabIndex = 29
        CB027bafflestyle1.DropDownStyle = ComboBoxStyle.DropDownList
        CB027bafflestyle1.FormattingEnabled = True
        CB027bafflestyle1.Items.AddRange(New Object() {"None", "Standard Flat", "Flat - Extended", "Flat - T/10", "Flat - T/12", "Concave", "Dip Tube", "Fin Baffle", "Flattened Pipe", "Round Pipe", "D-Style", "H-Style", "Finger (2)", "Finger (3)", "Finger (4)", "Flat - T/24", "Flat - T/48", "Flat - Vortex", "Flat - Drawdown"})
        CB027bafflestyle1.Location = New Point(310, 37)
        CB027bafflestyle1.MaxDropDownItems = 20
        CB027bafflestyle1.Name = "CB027bafflestyle1"
        CB027bafflestyle1.Size = New Size(128, 28)
        CB027bafflestyle1.TabIndex = 7
        CB030bafflestyle4.DropDownStyle = ComboBoxStyle.DropDownList
        CB030bafflestyle4.FormattingEnabled = True
        CB030bafflestyle4.Items.AddRange(New Object() {"None", "Standard Flat", "Flat - Extended", "Flat - T/10", "Flat - T/12", "Concave", "Dip Tube", "Fin Baffle", "Flattened Pipe", "Round Pipe", "D-Style", "H-Style", "Finger (2)", "Finger (3)", "Finger (4)", "Flat - T/24", "Flat - T/48", "Flat - Vortex", "Flat - Drawdown"})
        CB030bafflestyle4.Location = New Point(718, 37)
        CB030bafflestyle4.MaxDropDownItems = 20
        CB030bafflestyle4.Name = "CB030bafflestyle4"
        CB030bafflestyle4.Size = New Size(130, 28)
        CB030bafflestyle4.TabIndex = 32
        TB154nrbaffles4.Location = New Point(718, 71)
        TB154nrbaffles4.Name = "TB154nrbaffles4"
        TB154nrbaffles4.Size = New Size(121, 27)
        TB154nrbaffles4.TabIndex = 33
        TB164bafflewidth4.Location = New Point(718, 105)
        TB164bafflewidth4.Name = "TB164bafflewidth4"
        TB164bafflewidth4.Size = New Size(121, 27)
        TB164bafflewidth4.TabIndex = 34
        TB174bafflethickness4.Location = New Point(718, 139)
        TB174bafflethickness4.Name = "TB174bafflethickness4"
        TB174bafflethickness4.Size = New Size(121, 27)
        TB174bafflethickness4.TabIndex = 35
        TB184baffletowall4.Location = New Point(718, 173)
        TB184baffletowall4.Name = "TB184baffletowall4"
        TB184baffletowall4.Size = New Size(121, 27)
        TB184baffletowall4.TabIndex = 36
        TB194bafflebottom4.Location = New Point(718, 207)
        TB194bafflebottom4.Name = "TB194bafflebottom4"
        TB194bafflebottom4.Size = New Size(121, 27)
        TB194bafflebottom4.TabIndex = 37
        LB112baffletop.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB112baffletop.AutoSize = True
        LB112baffletop.Location = New Point(93, 241)
        LB112baffletop.Margin = New Padding(3, 3, 3, 0)
        LB112baffletop.Name = "LB112baffletop"
        LB112baffletop.Size = New Size(211, 20)
        LB112baffletop.TabIndex = 69
        LB112baffletop.Text = "Baffle to Top Straight Side (m)"
        LB112baffletop.TextAlign = ContentAlignment.TopRight
        LB111bafflebottom.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB111bafflebottom.AutoEllipsis = True
        LB111bafflebottom.AutoSize = True
        LB111bafflebottom.Location = New Point(54, 207)
        LB111bafflebottom.Margin = New Padding(3, 3, 3, 0)
        LB111bafflebottom.Name = "LB111bafflebottom"
        LB111bafflebottom.Size = New Size(250, 20)
        LB111bafflebottom.TabIndex = 68
        LB111bafflebottom.Text = "Baffle to Bottom Straight Side (inch)"
        LB111bafflebottom.TextAlign = ContentAlignment.TopRight
        LB110baffletowall.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB110baffletowall.AutoSize = True
        LB110baffletowall.Location = New Point(178, 173)
        LB110baffletowall.Margin = New Padding(3, 3, 3, 0)
        LB110baffletowall.Name = "LB110baffletowall"
        LB110baffletowall.Size = New Size(126, 20)
        LB110baffletowall.TabIndex = 67
        LB110baffletowall.Text = "Baffle to Wall (m)"
        LB110baffletowall.TextAlign = ContentAlignment.TopRight
        LB109bafflethickness.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB109bafflethickness.AutoSize = True
        LB109bafflethickness.Location = New Point(163, 139)
        LB109bafflethickness.Margin = New Padding(3, 3, 3, 0)
        LB109bafflethickness.Name = "LB109bafflethickness"
        LB109bafflethickness.Size = New Size(141, 20)
        LB109bafflethickness.TabIndex = 66
        LB109bafflethickness.Text = "Baffle Thickness (m)"
        LB109bafflethickness.TextAlign = ContentAlignment.TopRight
        TB201baffletop1.Location = New Point(310, 241)
        TB201baffletop1.Name = "TB201baffletop1"
        TB201baffletop1.Size = New Size(121, 27)
        TB201baffletop1.TabIndex = 14
        TB202baffletop2.Location = New Point(446, 241)
        TB202baffletop2.Name = "TB202baffletop2"
        TB202baffletop2.Size = New Size(121, 27)
        TB202baffletop2.TabIndex = 22
        TB203baffletop3.Location = New Point(582, 241)
        TB203baffletop3.Name = "TB203baffletop3"
        TB203baffletop3.Size = New Size(121, 27)
        TB203baffletop3.TabIndex = 30
        LabelBaffleStyle.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelBaffleStyle.AutoSize = True
        LabelBaffleStyle.Location = New Point(220, 37)
        LabelBaffleStyle.Margin = New Padding(3, 3, 3, 0)
        LabelBaffleStyle.Name = "LabelBaffleStyle"
        LabelBaffleStyle.RightToLeft = RightToLeft.No
        LabelBaffleStyle.Size = New Size(84, 20)
        LabelBaffleStyle.TabIndex = 63
        LabelBaffleStyle.Text = "Baffle Style"
        LabelBaffleStyle.TextAlign = ContentAlignment.TopRight
        LabelBaffleGeometryCaption.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelBaffleGeometryCaption.AutoSize = True
        LabelBaffleGeometryCaption.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LabelBaffleGeometryCaption.Location = New Point(178, 3)
        LabelBaffleGeometryCaption.Margin = New Padding(3, 3, 3, 0)
        LabelBaffleGeometryCaption.Name = "LabelBaffleGeometryCaption"
        LabelBaffleGeometryCaption.Size = New Size(126, 20)
        LabelBaffleGeometryCaption.TabIndex = 62
        LabelBaffleGeometryCaption.Text = "Baffle Geometry"
        LabelBaffleGeometryCaption.TextAlign = ContentAlignment.TopRight
        TB171bafflethickness1.Location = New Point(310, 139)
        TB171bafflethickness1.Name = "TB171bafflethickness1"
        TB171bafflethickness1.Size = New Size(121, 27)
        TB171bafflethickness1.TabIndex = 11
        LabelBaffleLastLocDeg.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelBaffleLastLocDeg.AutoSize = True
        LabelBaffleLastLocDeg.Location = New Point(98, 312)
        LabelBaffleLastLocDeg.Margin = New Padding(3, 3, 3, 0)
        LabelBaffleLastLocDeg.Name = "LabelBaffleLastLocDeg"
        LabelBaffleLastLocDeg.Size = New Size(206, 4)
        LabelBaffleLastLocDeg.TabIndex = 61
        LabelBaffleLastLocDeg.Text = "Last Baffle Location (degrees)"
        LabelBaffleLastLocDeg.Visible = False
        TB215lblocdeg1.Location = New Point(310, 312)
        TB215lblocdeg1.Name = "TB215lblocdeg1"
        TB215lblocdeg1.Size = New Size(121, 27)
        TB215lblocdeg1.TabIndex = 138
        TB215lblocdeg1.Visible = False
        TB216lblocdeg2.Location = New Point(446, 312)
        TB216lblocdeg2.Name = "TB216lblocdeg2"
        TB216lblocdeg2.Size = New Size(121, 27)
        TB216lblocdeg2.TabIndex = 148
        TB216lblocdeg2.Visible = False
        TB217lblocdeg3.Location = New Point(582, 312)
        TB217lblocdeg3.Name = "TB217lblocdeg3"
        TB217lblocdeg3.Size = New Size(121, 27)
        TB217lblocdeg3.TabIndex = 158
        TB217lblocdeg3.Visible = False
        TB218lblocdeg4.Location = New Point(718, 312)
        TB218lblocdeg4.Name = "TB218lblocdeg4"
        TB218lblocdeg4.Size = New Size(121, 27)
        TB218lblocdeg4.TabIndex = 168
        TB218lblocdeg4.Visible = False
        LabelBaffleFirstLocDeg.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelBaffleFirstLocDeg.AutoSize = True
        LabelBaffleFirstLocDeg.Location = New Point(97, 309)
        LabelBaffleFirstLocDeg.Margin = New Padding(3, 3, 3, 0)
        LabelBaffleFirstLocDeg.Name = "LabelBaffleFirstLocDeg"
        LabelBaffleFirstLocDeg.Size = New Size(207, 1)
        LabelBaffleFirstLocDeg.TabIndex = 12
        LabelBaffleFirstLocDeg.Text = "First Baffle Location (degrees)"
        LabelBaffleFirstLocDeg.Visible = False
        TB211fblocdeg1.Location = New Point(310, 309)
        TB211fblocdeg1.Name = "TB211fblocdeg1"
        TB211fblocdeg1.Size = New Size(121, 27)
        TB211fblocdeg1.TabIndex = 137
        TB211fblocdeg1.Visible = False
        TB212fblocdeg2.Location = New Point(446, 309)
        TB212fblocdeg2.Name = "TB212fblocdeg2"
        TB212fblocdeg2.Size = New Size(121, 27)
        TB212fblocdeg2.TabIndex = 147
        TB212fblocdeg2.Visible = False
        TB213fblocdeg3.Location = New Point(582, 309)
        TB213fblocdeg3.Name = "TB213fblocdeg3"
        TB213fblocdeg3.Size = New Size(121, 27)
        TB213fblocdeg3.TabIndex = 157
        TB213fblocdeg3.Visible = False
        TB214fblocdeg4.Location = New Point(718, 309)
        TB214fblocdeg4.Name = "TB214fblocdeg4"
        TB214fblocdeg4.Size = New Size(121, 27)
        TB214fblocdeg4.TabIndex = 167
        TB214fblocdeg4.Visible = False
        LbBaffleHt1.BorderStyle = BorderStyle.FixedSingle
        LbBaffleHt1.ForeColor = SystemColors.ControlText
        LbBaffleHt1.Location = New Point(310, 276)
        LbBaffleHt1.Margin = New Padding(3, 4, 3, 0)
        LbBaffleHt1.Name = "LbBaffleHt1"
        LbBaffleHt1.Size = New Size(121, 26)
        LbBaffleHt1.TabIndex = 174
        LbBaffleHt1.Text = "LbBaffleHt1"
        TB204baffletop4.Location = New Point(718, 241)
        TB204baffletop4.Name = "TB204baffletop4"
        TB204baffletop4.Size = New Size(121, 27)
        TB204baffletop4.TabIndex = 38
        CB028bafflestyle2.DropDownStyle = ComboBoxStyle.DropDownList
        CB028bafflestyle2.FormattingEnabled = True
        CB028bafflestyle2.Items.AddRange(New Object() {"None", "Standard Flat", "Flat - Extended", "Flat - T/10", "Flat - T/12", "Concave", "Dip Tube", "Fin Baffle", "Flattened Pipe", "Round Pipe", "D-Style", "H-Style", "Finger (2)", "Finger (3)", "Finger (4)", "Flat - T/24", "Flat - T/48", "Flat - Vortex", "Flat - Drawdown"})
        CB028bafflestyle2.Location = New Point(446, 37)
        CB028bafflestyle2.MaxDropDownItems = 20
        CB028bafflestyle2.Name = "CB028bafflestyle2"
        CB028bafflestyle2.Size = New Size(128, 28)
        CB028bafflestyle2.TabIndex = 16
        GrbBaffleStyles.Controls.Add(TlpBafflesGlass)
        GrbBaffleStyles.Controls.Add(TlpBafflesFlat)
        GrbBaffleStyles.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        GrbBaffleStyles.Location = New Point(0, 380)
        GrbBaffleStyles.Name = "GrbBaffleStyles"
        GrbBaffleStyles.Size = New Size(885, 242)
        GrbBaffleStyles.TabIndex = 39
        GrbBaffleStyles.TabStop = False
        GrbBaffleStyles.Text = "Baffle Styles"
        GrbBaffleStyles.Visible = False
        TlpBafflesGlass.ColumnCount = 9
        TlpBafflesGlass.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 87.0F))
        TlpBafflesGlass.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 70.0F))
        TlpBafflesGlass.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 93.0F))
        TlpBafflesGlass.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 79.0F))
        TlpBafflesGlass.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 79.0F))
        TlpBafflesGlass.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 73.0F))
        TlpBafflesGlass.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 93.0F))
        TlpBafflesGlass.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 70.0F))
        TlpBafflesGlass.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 70.0F))
        TlpBafflesGlass.Controls.Add(RbBfConcave, 0, 1)
        TlpBafflesGlass.Controls.Add(PbBfFinger3, 7, 0)
        TlpBafflesGlass.Controls.Add(PbBfFin, 1, 0)
        TlpBafflesGlass.Controls.Add(PbBfConcave, 0, 0)
        TlpBafflesGlass.Controls.Add(PbBfFlattened, 2, 0)
        TlpBafflesGlass.Controls.Add(RbBfDstyle, 4, 1)
        TlpBafflesGlass.Controls.Add(RbBfHstyle, 3, 1)
        TlpBafflesGlass.Controls.Add(PbBfHstyle, 3, 0)
        TlpBafflesGlass.Controls.Add(RbBfFlattened, 2, 1)
        TlpBafflesGlass.Controls.Add(PbBfDstyle, 4, 0)
        TlpBafflesGlass.Controls.Add(RbBfFin, 1, 1)
        TlpBafflesGlass.Controls.Add(LblBfFlattened, 2, 2)
        TlpBafflesGlass.Controls.Add(PbBfRoundPipe, 5, 0)
        TlpBafflesGlass.Controls.Add(PbBfFinger2, 6, 0)
        TlpBafflesGlass.Controls.Add(RbBfRoundPipe, 5, 1)
        TlpBafflesGlass.Controls.Add(RbBfFinger2, 6, 1)
        TlpBafflesGlass.Controls.Add(LblbBfRoundPipe, 5, 2)
        TlpBafflesGlass.Controls.Add(RbBfFinger3, 7, 1)
        TlpBafflesGlass.Controls.Add(RbBfFinger4, 8, 1)
        TlpBafflesGlass.Controls.Add(PbBfFinger4, 8, 0)
        TlpBafflesGlass.Font = New Font("Segoe UI", 11.25F)
        TlpBafflesGlass.Location = New Point(150, 20)
        TlpBafflesGlass.Margin = New Padding(0)
        TlpBafflesGlass.Name = "TlpBafflesGlass"
        TlpBafflesGlass.RowCount = 3
        TlpBafflesGlass.RowStyles.Add(New RowStyle(SizeType.Absolute, 151.0F))
        TlpBafflesGlass.RowStyles.Add(New RowStyle(SizeType.Absolute, 26.0F))
        TlpBafflesGlass.RowStyles.Add(New RowStyle(SizeType.Absolute, 26.0F))
        TlpBafflesGlass.Size = New Size(732, 203)
        TlpBafflesGlass.TabIndex = 50
        RbBfConcave.AutoSize = True
        RbBfConcave.Location = New Point(0, 151)
        RbBfConcave.Margin = New Padding(0)
        RbBfConcave.Name = "RbBfConcave"
        RbBfConcave.Size = New Size(83, 24)
        RbBfConcave.TabIndex = 51
        RbBfConcave.TabStop = True
        RbBfConcave.Text = "Concave"
        RbBfConcave.UseVisualStyleBackColor = True
        PbBfFinger3.BackgroundImage = CType(resources.GetObject("PbBfFinger3.BackgroundImage"), Image)
        PbBfFinger3.BackgroundImageLayout = ImageLayout.Zoom
        PbBfFinger3.Location = New Point(577, 3)
        PbBfFinger3.Name = "PbBfFinger3"
        PbBfFinger3.Size = New Size(48, 142)
        PbBfFinger3.TabIndex = 130
        PbBfFinger3.TabStop = False
        PbBfFin.Anchor = AnchorStyles.Top
        PbBfFin.BackgroundImage = CType(resources.GetObject("PbBfFin.BackgroundImage"), Image)
        PbBfFin.BackgroundImageLayout = ImageLayout.Zoom
        PbBfFin.Location = New Point(90, 3)
        PbBfFin.Name = "PbBfFin"
        PbBfFin.Size = New Size(63, 142)
        PbBfFin.TabIndex = 12
        PbBfFin.TabStop = False
        PbBfConcave.Anchor = AnchorStyles.Top
        PbBfConcave.BackgroundImage = CType(resources.GetObject("PbBfConcave.BackgroundImage"), Image)
        PbBfConcave.BackgroundImageLayout = ImageLayout.Zoom
        PbBfConcave.Location = New Point(12, 3)
        PbBfConcave.Name = "PbBfConcave"
        PbBfConcave.Size = New Size(63, 142)
        PbBfConcave.TabIndex = 11
        PbBfConcave.TabStop = False
        PbBfFlattened.Anchor = AnchorStyles.Top
        PbBfFlattened.BackgroundImage = CType(resources.GetObject("PbBfFlattened.BackgroundImage"), Image)
        PbBfFlattened.BackgroundImageLayout = ImageLayout.Zoom
        PbBfFlattened.Location = New Point(172, 3)
        PbBfFlattened.Name = "PbBfFlattened"
        PbBfFlattened.Size = New Size(63, 142)
        PbBfFlattened.TabIndex = 13
        PbBfFlattened.TabStop = False
        RbBfDstyle.AutoSize = True
        RbBfDstyle.Location = New Point(329, 151)
        RbBfDstyle.Margin = New Padding(0)
        RbBfDstyle.Name = "RbBfDstyle"
        RbBfDstyle.Size = New Size(76, 24)
        RbBfDstyle.TabIndex = 56
        RbBfDstyle.TabStop = True
        RbBfDstyle.Text = "D-Style"
        RbBfDstyle.UseVisualStyleBackColor = True
        RbBfHstyle.AutoSize = True
        RbBfHstyle.Location = New Point(250, 151)
        RbBfHstyle.Margin = New Padding(0)
        RbBfHstyle.Name = "RbBfHstyle"
        RbBfHstyle.Size = New Size(76, 24)
        RbBfHstyle.TabIndex = 55
        RbBfHstyle.TabStop = True
        RbBfHstyle.Text = "H-Style"
        RbBfHstyle.UseVisualStyleBackColor = True
        PbBfHstyle.Anchor = AnchorStyles.Top
        PbBfHstyle.BackgroundImage = CType(resources.GetObject("PbBfHstyle.BackgroundImage"), Image)
        PbBfHstyle.BackgroundImageLayout = ImageLayout.Zoom
        PbBfHstyle.Location = New Point(258, 3)
        PbBfHstyle.Name = "PbBfHstyle"
        PbBfHstyle.Size = New Size(63, 142)
        PbBfHstyle.TabIndex = 14
        PbBfHstyle.TabStop = False
        RbBfFlattened.AutoSize = True
        RbBfFlattened.Location = New Point(157, 151)
        RbBfFlattened.Margin = New Padding(0)
        RbBfFlattened.Name = "RbBfFlattened"
        RbBfFlattened.Size = New Size(89, 24)
        RbBfFlattened.TabIndex = 53
        RbBfFlattened.TabStop = True
        RbBfFlattened.Text = "Flattened"
        RbBfFlattened.UseVisualStyleBackColor = True
        PbBfDstyle.Anchor = AnchorStyles.Top
        PbBfDstyle.BackgroundImage = CType(resources.GetObject("PbBfDstyle.BackgroundImage"), Image)
        PbBfDstyle.BackgroundImageLayout = ImageLayout.Zoom
        PbBfDstyle.Location = New Point(337, 3)
        PbBfDstyle.Name = "PbBfDstyle"
        PbBfDstyle.Size = New Size(63, 142)
        PbBfDstyle.TabIndex = 15
        PbBfDstyle.TabStop = False
        RbBfFin.Anchor = AnchorStyles.Top
        RbBfFin.AutoSize = True
        RbBfFin.Location = New Point(100, 151)
        RbBfFin.Margin = New Padding(3, 0, 0, 0)
        RbBfFin.Name = "RbBfFin"
        RbBfFin.Size = New Size(46, 24)
        RbBfFin.TabIndex = 52
        RbBfFin.TabStop = True
        RbBfFin.Text = "Fin"
        RbBfFin.UseVisualStyleBackColor = True
        LblBfFlattened.Anchor = AnchorStyles.Top
        LblBfFlattened.AutoSize = True
        LblBfFlattened.Location = New Point(184, 177)
        LblBfFlattened.Name = "LblBfFlattened"
        LblBfFlattened.Size = New Size(38, 20)
        LblBfFlattened.TabIndex = 54
        LblBfFlattened.Text = "Pipe"
        PbBfRoundPipe.Anchor = AnchorStyles.Top
        PbBfRoundPipe.BackgroundImage = CType(resources.GetObject("PbBfRoundPipe.BackgroundImage"), Image)
        PbBfRoundPipe.BackgroundImageLayout = ImageLayout.Zoom
        PbBfRoundPipe.Location = New Point(413, 3)
        PbBfRoundPipe.Name = "PbBfRoundPipe"
        PbBfRoundPipe.Size = New Size(63, 142)
        PbBfRoundPipe.TabIndex = 17
        PbBfRoundPipe.TabStop = False
        PbBfFinger2.Anchor = AnchorStyles.Top
        PbBfFinger2.BackgroundImage = CType(resources.GetObject("PbBfFinger2.BackgroundImage"), Image)
        PbBfFinger2.BackgroundImageLayout = ImageLayout.Zoom
        PbBfFinger2.Location = New Point(496, 3)
        PbBfFinger2.Name = "PbBfFinger2"
        PbBfFinger2.Size = New Size(63, 142)
        PbBfFinger2.TabIndex = 16
        PbBfFinger2.TabStop = False
        RbBfRoundPipe.AutoSize = True
        RbBfRoundPipe.Location = New Point(408, 151)
        RbBfRoundPipe.Margin = New Padding(0)
        RbBfRoundPipe.Name = "RbBfRoundPipe"
        RbBfRoundPipe.Size = New Size(70, 24)
        RbBfRoundPipe.TabIndex = 57
        RbBfRoundPipe.TabStop = True
        RbBfRoundPipe.Text = "Round"
        RbBfRoundPipe.UseVisualStyleBackColor = True
        RbBfFinger2.AutoSize = True
        RbBfFinger2.Location = New Point(481, 151)
        RbBfFinger2.Margin = New Padding(0)
        RbBfFinger2.Name = "RbBfFinger2"
        RbBfFinger2.Size = New Size(90, 24)
        RbBfFinger2.TabIndex = 59
        RbBfFinger2.TabStop = True
        RbBfFinger2.Text = "Finger (2)"
        RbBfFinger2.UseVisualStyleBackColor = True
        LblbBfRoundPipe.Anchor = AnchorStyles.Top
        LblbBfRoundPipe.AutoSize = True
        LblbBfRoundPipe.Location = New Point(425, 177)
        LblbBfRoundPipe.Name = "LblbBfRoundPipe"
        LblbBfRoundPipe.Size = New Size(38, 20)
        LblbBfRoundPipe.TabIndex = 58
        LblbBfRoundPipe.Text = "Pipe"
    End Sub

End Class
