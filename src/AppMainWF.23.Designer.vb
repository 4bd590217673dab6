Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart29()
        Label265.Size = New Size(59, 20)
        Label265.TabIndex = 18
        Label265.Text = "Gassed"
        Label262.AutoSize = True
        Label262.Font = New Font("Segoe UI", 11.25!, FontStyle.Bold)
        Label262.Location = New Point(255, 26)
        Label262.Margin = New Padding(3, 1, 3, 0)
        Label262.Name = "Label262"
        Label262.Size = New Size(59, 20)
        Label262.TabIndex = 15
        Label262.Text = "Gassed"
        Label263.AutoSize = True
        Label263.Font = New Font("Segoe UI", 11.25!, FontStyle.Bold)
        Label263.Location = New Point(129, 26)
        Label263.Margin = New Padding(3, 1, 3, 0)
        Label263.Name = "Label263"
        Label263.Size = New Size(77, 20)
        Label263.TabIndex = 16
        Label263.Text = "Ungassed"
        Label238.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label238.AutoSize = True
        Label238.Font = New Font("Segoe UI", 11.25!, FontStyle.Bold)
        Label238.Location = New Point(37, 26)
        Label238.Margin = New Padding(3, 1, 3, 0)
        Label238.Name = "Label238"
        Label238.Size = New Size(86, 20)
        Label238.TabIndex = 0
        Label238.Text = "Uniformity"
        LB201.BorderStyle = BorderStyle.FixedSingle
        LB201.Location = New Point(129, 52)
        LB201.Name = "LB201"
        LB201.Size = New Size(100, 26)
        LB201.TabIndex = 20
        LB201.Text = "88:88:88"
        LB201.TextAlign = ContentAlignment.MiddleLeft
        LB221.BorderStyle = BorderStyle.FixedSingle
        LB221.Location = New Point(381, 52)
        LB221.Name = "LB221"
        LB221.Size = New Size(100, 26)
        LB221.TabIndex = 38
        LB221.Text = "LB221"
        LB221.TextAlign = ContentAlignment.MiddleLeft
        LB231.BorderStyle = BorderStyle.FixedSingle
        LB231.Location = New Point(507, 52)
        LB231.Name = "LB231"
        LB231.Size = New Size(100, 26)
        LB231.TabIndex = 47
        LB231.Text = "LB231"
        LB231.TextAlign = ContentAlignment.MiddleLeft
        LB211.BorderStyle = BorderStyle.FixedSingle
        LB211.Location = New Point(255, 52)
        LB211.Name = "LB211"
        LB211.Size = New Size(100, 26)
        LB211.TabIndex = 30
        LB211.Text = "LB211"
        LB211.TextAlign = ContentAlignment.MiddleLeft
        Label242.AutoSize = True
        Label242.Font = New Font("Segoe UI", 11.25!, FontStyle.Bold)
        Label242.Location = New Point(507, 1)
        Label242.Margin = New Padding(3, 1, 3, 0)
        Label242.Name = "Label242"
        Label242.Size = New Size(88, 20)
        Label242.TabIndex = 4
        Label242.Text = "Worst Case"
        Label256.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label256.AutoSize = True
        Label256.Location = New Point(86, 83)
        Label256.Name = "Label256"
        Label256.Size = New Size(37, 20)
        Label256.TabIndex = 8
        Label256.Text = "90%"
        LB203.BorderStyle = BorderStyle.FixedSingle
        LB203.Location = New Point(129, 83)
        LB203.Name = "LB203"
        LB203.Size = New Size(100, 26)
        LB203.TabIndex = 22
        LB203.Text = "LB203"
        LB203.TextAlign = ContentAlignment.MiddleLeft
        LB213.BorderStyle = BorderStyle.FixedSingle
        LB213.Location = New Point(255, 83)
        LB213.Name = "LB213"
        LB213.Size = New Size(100, 26)
        LB213.TabIndex = 31
        LB213.Text = "LB213"
        LB213.TextAlign = ContentAlignment.MiddleLeft
        LB223.BorderStyle = BorderStyle.FixedSingle
        LB223.Location = New Point(381, 83)
        LB223.Name = "LB223"
        LB223.Size = New Size(100, 26)
        LB223.TabIndex = 40
        LB223.Text = "LB223"
        LB223.TextAlign = ContentAlignment.MiddleLeft
        LB233.BorderStyle = BorderStyle.FixedSingle
        LB233.Location = New Point(507, 83)
        LB233.Name = "LB233"
        LB233.Size = New Size(100, 26)
        LB233.TabIndex = 49
        LB233.Text = "LB233"
        LB233.TextAlign = ContentAlignment.MiddleLeft
        Label257.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label257.AutoSize = True
        Label257.Location = New Point(86, 114)
        Label257.Name = "Label257"
        Label257.Size = New Size(37, 20)
        Label257.TabIndex = 9
        Label257.Text = "95%"
        LB204.BorderStyle = BorderStyle.FixedSingle
        LB204.Location = New Point(129, 114)
        LB204.Name = "LB204"
        LB204.Size = New Size(100, 26)
        LB204.TabIndex = 23
        LB204.Text = "LB204"
        LB204.TextAlign = ContentAlignment.MiddleLeft
        LB214.BorderStyle = BorderStyle.FixedSingle
        LB214.Location = New Point(255, 114)
        LB214.Name = "LB214"
        LB214.Size = New Size(100, 26)
        LB214.TabIndex = 32
        LB214.Text = "LB214"
        LB214.TextAlign = ContentAlignment.MiddleLeft
        LB224.BorderStyle = BorderStyle.FixedSingle
        LB224.Location = New Point(381, 114)
        LB224.Name = "LB224"
        LB224.Size = New Size(100, 26)
        LB224.TabIndex = 41
        LB224.Text = "LB224"
        LB224.TextAlign = ContentAlignment.MiddleLeft
        LB234.BorderStyle = BorderStyle.FixedSingle
        LB234.Location = New Point(507, 114)
        LB234.Name = "LB234"
        LB234.Size = New Size(100, 26)
        LB234.TabIndex = 50
        LB234.Text = "LB234"
        LB234.TextAlign = ContentAlignment.MiddleLeft
        Label258.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label258.AutoSize = True
        Label258.Location = New Point(86, 145)
        Label258.Name = "Label258"
        Label258.Size = New Size(37, 20)
        Label258.TabIndex = 10
        Label258.Text = "96%"
        LB205.BorderStyle = BorderStyle.FixedSingle
        LB205.Location = New Point(129, 145)
        LB205.Name = "LB205"
        LB205.Size = New Size(100, 26)
        LB205.TabIndex = 24
        LB205.Text = "LB205"
        LB205.TextAlign = ContentAlignment.MiddleLeft
        LB215.BorderStyle = BorderStyle.FixedSingle
        LB215.Location = New Point(255, 145)
        LB215.Name = "LB215"
        LB215.Size = New Size(100, 26)
        LB215.TabIndex = 33
        LB215.Text = "LB215"
        LB215.TextAlign = ContentAlignment.MiddleLeft
        LB225.BorderStyle = BorderStyle.FixedSingle
        LB225.Location = New Point(381, 145)
        LB225.Name = "LB225"
        LB225.Size = New Size(100, 26)
        LB225.TabIndex = 42
        LB225.Text = "LB225"
        LB225.TextAlign = ContentAlignment.MiddleLeft
        LB235.BorderStyle = BorderStyle.FixedSingle
        LB235.Location = New Point(507, 145)
        LB235.Name = "LB235"
        LB235.Size = New Size(100, 26)
        LB235.TabIndex = 51
        LB235.Text = "LB235"
        LB235.TextAlign = ContentAlignment.MiddleLeft
        Label243.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label243.AutoSize = True
        Label243.Location = New Point(86, 176)
        Label243.Name = "Label243"
        Label243.Size = New Size(37, 20)
        Label243.TabIndex = 11
        Label243.Text = "97%"
        LB206.BorderStyle = BorderStyle.FixedSingle
        LB206.Location = New Point(129, 176)
        LB206.Name = "LB206"
        LB206.Size = New Size(100, 26)
        LB206.TabIndex = 25
        LB206.Text = "LB206"
        LB206.TextAlign = ContentAlignment.MiddleLeft
        LB216.BorderStyle = BorderStyle.FixedSingle
        LB216.Location = New Point(255, 176)
        LB216.Name = "LB216"
        LB216.Size = New Size(100, 26)
        LB216.TabIndex = 34
        LB216.Text = "LB216"
        LB216.TextAlign = ContentAlignment.MiddleLeft
        LB226.BorderStyle = BorderStyle.FixedSingle
        LB226.Location = New Point(381, 176)
        LB226.Name = "LB226"
        LB226.Size = New Size(100, 26)
        LB226.TabIndex = 43
        LB226.Text = "LB226"
        LB226.TextAlign = ContentAlignment.MiddleLeft
        LB236.BorderStyle = BorderStyle.FixedSingle
        LB236.Location = New Point(507, 176)
        LB236.Name = "LB236"
        LB236.Size = New Size(100, 26)
        LB236.TabIndex = 52
        LB236.Text = "LB236"
        LB236.TextAlign = ContentAlignment.MiddleLeft
        Label259.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label259.AutoSize = True
        Label259.Location = New Point(86, 207)
        Label259.Name = "Label259"
        Label259.Size = New Size(37, 20)
        Label259.TabIndex = 12
        Label259.Text = "98%"
        LB207.BorderStyle = BorderStyle.FixedSingle
        LB207.Location = New Point(129, 207)
        LB207.Name = "LB207"
        LB207.Size = New Size(100, 26)
        LB207.TabIndex = 26
        LB207.Text = "LB207"
        LB207.TextAlign = ContentAlignment.MiddleLeft
        LB217.BorderStyle = BorderStyle.FixedSingle
        LB217.Location = New Point(255, 207)
        LB217.Name = "LB217"
        LB217.Size = New Size(100, 26)
        LB217.TabIndex = 35
        LB217.Text = "LB217"
        LB217.TextAlign = ContentAlignment.MiddleLeft
        LB227.BorderStyle = BorderStyle.FixedSingle
        LB227.Location = New Point(381, 207)
        LB227.Name = "LB227"
        LB227.Size = New Size(100, 26)
        LB227.TabIndex = 44
        LB227.Text = "LB227"
        LB227.TextAlign = ContentAlignment.MiddleLeft
        LB237.BorderStyle = BorderStyle.FixedSingle
        LB237.Location = New Point(507, 207)
        LB237.Name = "LB237"
        LB237.Size = New Size(100, 26)
        LB237.TabIndex = 53
        LB237.Text = "LB237"
        LB237.TextAlign = ContentAlignment.MiddleLeft
        Label260.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label260.AutoSize = True
        Label260.Location = New Point(86, 238)
        Label260.Name = "Label260"
        Label260.Size = New Size(37, 20)
        Label260.TabIndex = 13
        Label260.Text = "99%"
        LB208.BorderStyle = BorderStyle.FixedSingle
        LB208.Location = New Point(129, 238)
        LB208.Name = "LB208"
        LB208.Size = New Size(100, 26)
        LB208.TabIndex = 27
        LB208.Text = "LB208"
        LB208.TextAlign = ContentAlignment.MiddleLeft
        LB218.BorderStyle = BorderStyle.FixedSingle
        LB218.Location = New Point(255, 238)
        LB218.Name = "LB218"
        LB218.Size = New Size(100, 26)
        LB218.TabIndex = 36
        LB218.Text = "LB218"
        LB218.TextAlign = ContentAlignment.MiddleLeft
        LB228.BorderStyle = BorderStyle.FixedSingle
        LB228.Location = New Point(381, 238)
        LB228.Name = "LB228"
        LB228.Size = New Size(100, 26)
        LB228.TabIndex = 45
        LB228.Text = "LB228"
        LB228.TextAlign = ContentAlignment.MiddleLeft
        LB238.BorderStyle = BorderStyle.FixedSingle
        LB238.Location = New Point(507, 238)
        LB238.Name = "LB238"
        LB238.Size = New Size(100, 26)
        LB238.TabIndex = 54
        LB238.Text = "LB238"
        LB238.TextAlign = ContentAlignment.MiddleLeft
        Label261.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label261.AutoSize = True
        Label261.Location = New Point(78, 269)
        Label261.Name = "Label261"
        Label261.Size = New Size(45, 20)
        Label261.TabIndex = 59
        Label261.Text = "100%"
        Lb209.BorderStyle = BorderStyle.FixedSingle
        Lb209.Location = New Point(129, 269)
        Lb209.Name = "Lb209"
        Lb209.Size = New Size(100, 26)
        Lb209.TabIndex = 55
        Lb209.Text = "Lb209"
        Lb209.TextAlign = ContentAlignment.MiddleLeft
        Lb219.BorderStyle = BorderStyle.FixedSingle
        Lb219.Location = New Point(255, 269)
        Lb219.Name = "Lb219"
        Lb219.Size = New Size(100, 26)
        Lb219.TabIndex = 56
        Lb219.Text = "Lb219"
        Lb219.TextAlign = ContentAlignment.MiddleLeft
        Lb229.BorderStyle = BorderStyle.FixedSingle
        Lb229.Location = New Point(381, 269)
        Lb229.Name = "Lb229"
        Lb229.Size = New Size(100, 26)
        Lb229.TabIndex = 57
        Lb229.Text = "Lb229"
        Lb229.TextAlign = ContentAlignment.MiddleLeft
        Lb239.BorderStyle = BorderStyle.FixedSingle
        Lb239.Location = New Point(507, 269)
        Lb239.Name = "Lb239"
        Lb239.Size = New Size(100, 26)
        Lb239.TabIndex = 58
        Lb239.Text = "Lb239"
        Lb239.TextAlign = ContentAlignment.MiddleLeft
        Label255.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label255.AutoSize = True
        Label255.Location = New Point(810, 379)
        Label255.Name = "Label255"
        Label255.Size = New Size(37, 20)
        Label255.TabIndex = 7
        Label255.Text = "85%"
        Label255.Visible = False
        Label266blendtimecaption.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label266blendtimecaption.AutoSize = True
        Label266blendtimecaption.Font = New Font("Segoe UI", 11.25!, FontStyle.Bold)
        Label266blendtimecaption.Location = New Point(717, 265)
        Label266blendtimecaption.Name = "Label266blendtimecaption"
        Label266blendtimecaption.Size = New Size(142, 20)
        Label266blendtimecaption.TabIndex = 19
        Label266blendtimecaption.Text = "Blend Time (h:m:s)"
        Label266blendtimecaption.Visible = False
        Label272worstcaseresult.AutoSize = True
        Label272worstcaseresult.Font = New Font("Segoe UI", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label272worstcaseresult.Location = New Point(128, 33)
        Label272worstcaseresult.Margin = New Padding(3, 3, 3, 0)
        Label272worstcaseresult.Name = "Label272worstcaseresult"
        Label272worstcaseresult.Size = New Size(348, 20)
        Label272worstcaseresult.TabIndex = 3
        Label272worstcaseresult.Text = "Large or slow addition near bottom (additive sinks)"
        Label271bestcaseresult.AutoSize = True
        Label271bestcaseresult.Font = New Font("Segoe UI", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label271bestcaseresult.Location = New Point(128, 3)
        Label271bestcaseresult.Margin = New Padding(3, 3, 3, 0)
        Label271bestcaseresult.Name = "Label271bestcaseresult"
        Label271bestcaseresult.Size = New Size(403, 20)
        Label271bestcaseresult.TabIndex = 2
        Label271bestcaseresult.Text = "Small or rapid addition of secondary liquid into an impeller"
        TlpBlendTimeAdditionProperties.ColumnCount = 4
        TlpBlendTimeAdditionProperties.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 30F))
        TlpBlendTimeAdditionProperties.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 20.66474F))
        TlpBlendTimeAdditionProperties.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 29.19075F))
        TlpBlendTimeAdditionProperties.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 20F))
        TlpBlendTimeAdditionProperties.Controls.Add(Label237additionproperties, 0, 0)
        TlpBlendTimeAdditionProperties.Controls.Add(RB041mainfluid, 1, 0)
        TlpBlendTimeAdditionProperties.Controls.Add(RB042secondaryfluid, 2, 0)
        TlpBlendTimeAdditionProperties.Controls.Add(RB043specify, 3, 0)
        TlpBlendTimeAdditionProperties.Controls.Add(Label267additiondensity, 0, 1)
        TlpBlendTimeAdditionProperties.Controls.Add(TB470additiondensity, 1, 1)
        TlpBlendTimeAdditionProperties.Controls.Add(Label268additionviscosity, 2, 1)
        TlpBlendTimeAdditionProperties.Controls.Add(TB471additionviscosity, 3, 1)
        TlpBlendTimeAdditionProperties.Location = New Point(724, 296)
        TlpBlendTimeAdditionProperties.Name = "TlpBlendTimeAdditionProperties"
        TlpBlendTimeAdditionProperties.RowCount = 3
        TlpBlendTimeAdditionProperties.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpBlendTimeAdditionProperties.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpBlendTimeAdditionProperties.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpBlendTimeAdditionProperties.Size = New Size(692, 69)
        TlpBlendTimeAdditionProperties.TabIndex = 0
        TlpBlendTimeAdditionProperties.Visible = False
        Label237additionproperties.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label237additionproperties.AutoSize = True
        Label237additionproperties.Font = New Font("Segoe UI", 11.25!, FontStyle.Bold)
        Label237additionproperties.Location = New Point(58, 3)
        Label237additionproperties.Margin = New Padding(3, 3, 3, 0)
        Label237additionproperties.Name = "Label237additionproperties"
        Label237additionproperties.Size = New Size(146, 20)
        Label237additionproperties.TabIndex = 0
        Label237additionproperties.Text = "Addition Properties"
        Label237additionproperties.Visible = False
        RB041mainfluid.AutoSize = True
        RB041mainfluid.Location = New Point(210, 3)
        RB041mainfluid.Name = "RB041mainfluid"
        RB041mainfluid.Size = New Size(122, 24)
        RB041mainfluid.TabIndex = 1
        RB041mainfluid.TabStop = True
        RB041mainfluid.Text = "Primary Liquid"
        RB041mainfluid.UseVisualStyleBackColor = True
        RB042secondaryfluid.AutoSize = True
        RB042secondaryfluid.Location = New Point(353, 3)
        RB042secondaryfluid.Name = "RB042secondaryfluid"
        RB042secondaryfluid.Size = New Size(141, 24)
        RB042secondaryfluid.TabIndex = 2
        RB042secondaryfluid.TabStop = True
        RB042secondaryfluid.Text = "Secondary Liquid"
        RB042secondaryfluid.UseVisualStyleBackColor = True
        RB043specify.AutoSize = True
        RB043specify.Location = New Point(555, 3)
        RB043specify.Name = "RB043specify"
        RB043specify.Size = New Size(75, 24)
        RB043specify.TabIndex = 3
        RB043specify.TabStop = True
        RB043specify.Text = "Specify"
        RB043specify.UseVisualStyleBackColor = True
        Label267additiondensity.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label267additiondensity.AutoSize = True
        Label267additiondensity.Location = New Point(29, 36)
        Label267additiondensity.Margin = New Padding(3, 3, 3, 0)
        Label267additiondensity.Name = "Label267additiondensity"
        Label267additiondensity.Size = New Size(175, 20)
        Label267additiondensity.TabIndex = 4
        Label267additiondensity.Text = "Addition Density (kg/m³)"
        Label267additiondensity.Visible = False
        TB470additiondensity.Location = New Point(210, 36)
        TB470additiondensity.Name = "TB470additiondensity"
        TB470additiondensity.Size = New Size(100, 27)
        TB470additiondensity.TabIndex = 4
        TB470additiondensity.Visible = False
        Label268additionviscosity.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label268additionviscosity.AutoSize = True
        Label268additionviscosity.Location = New Point(370, 36)
        Label268additionviscosity.Margin = New Padding(3, 3, 3, 0)
        Label268additionviscosity.Name = "Label268additionviscosity"
        Label268additionviscosity.Size = New Size(179, 20)
        Label268additionviscosity.TabIndex = 5
        Label268additionviscosity.Text = "Addition Viscosity (mPa.s)"
        Label268additionviscosity.Visible = False
        TB471additionviscosity.Location = New Point(555, 36)
        TB471additionviscosity.Name = "TB471additionviscosity"
        TB471additionviscosity.Size = New Size(100, 27)
        TB471additionviscosity.TabIndex = 5
        TB471additionviscosity.Visible = False
        BtnSolidsTabRight.Location = New Point(756, 10)
        BtnSolidsTabRight.Name = "BtnSolidsTabRight"
        BtnSolidsTabRight.Size = New Size(96, 32)
        BtnSolidsTabRight.TabIndex = 25
        BtnSolidsTabRight.Text = "Solids"
        BtnSolidsTabRight.UseVisualStyleBackColor = True
        LabelSolidsReport.AutoSize = True
        LabelSolidsReport.Location = New Point(200, 16)
        LabelSolidsReport.Name = "LabelSolidsReport"
        LabelSolidsReport.Size = New Size(364, 20)
        LabelSolidsReport.TabIndex = 2
        LabelSolidsReport.Text = "Solids suspension not applicable. No results to report."
        LabelSolidsReport.Visible = False
        TlpSolidsSuspensionResults.ColumnCount = 3
        TlpSolidsSuspensionResults.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 246F))
        TlpSolidsSuspensionResults.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 185F))
        TlpSolidsSuspensionResults.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 185F))
        TlpSolidsSuspensionResults.Controls.Add(Label283, 1, 0)
        TlpSolidsSuspensionResults.Controls.Add(Label284, 2, 0)
        TlpSolidsSuspensionResults.Controls.Add(LB130, 0, 1)
        TlpSolidsSuspensionResults.Controls.Add(LB130mainimpungas, 1, 1)
        TlpSolidsSuspensionResults.Controls.Add(LB140mainimpgas, 2, 1)
        TlpSolidsSuspensionResults.Controls.Add(LB135, 0, 2)
        TlpSolidsSuspensionResults.Controls.Add(LB135rpmjs, 1, 2)
        TlpSolidsSuspensionResults.Controls.Add(LB145rpmjsgassed, 2, 2)
        TlpSolidsSuspensionResults.Controls.Add(LB132, 0, 3)
        TlpSolidsSuspensionResults.Controls.Add(LB132njsungas, 1, 3)
        TlpSolidsSuspensionResults.Controls.Add(LB142njsgassed, 2, 3)
        TlpSolidsSuspensionResults.Controls.Add(LB133, 0, 4)
        TlpSolidsSuspensionResults.Controls.Add(LB133nnjs, 1, 4)
        TlpSolidsSuspensionResults.Controls.Add(LB143nnjsgassed, 2, 4)
        TlpSolidsSuspensionResults.Controls.Add(LB134, 0, 5)
        TlpSolidsSuspensionResults.Controls.Add(LB134rpm, 1, 5)
        TlpSolidsSuspensionResults.Controls.Add(LB144rpmgassed, 2, 5)
        TlpSolidsSuspensionResults.Controls.Add(LB131, 0, 6)
        TlpSolidsSuspensionResults.Controls.Add(LB131nungas, 1, 6)
        TlpSolidsSuspensionResults.Controls.Add(LB141ngassed, 2, 6)
        TlpSolidsSuspensionResults.Controls.Add(LbPjs, 0, 7)
        TlpSolidsSuspensionResults.Controls.Add(LbPjsuValue, 1, 7)
        TlpSolidsSuspensionResults.Controls.Add(LbPjsgValue, 2, 7)
        TlpSolidsSuspensionResults.Controls.Add(LB137, 0, 8)
        TlpSolidsSuspensionResults.Controls.Add(LB137unsuspended, 1, 8)
        TlpSolidsSuspensionResults.Controls.Add(LB147unsuspgassed, 2, 8)
        TlpSolidsSuspensionResults.Controls.Add(LB138, 0, 9)
        TlpSolidsSuspensionResults.Controls.Add(LB138suspended, 1, 9)
        TlpSolidsSuspensionResults.Controls.Add(LB148suspgassed, 2, 9)
        TlpSolidsSuspensionResults.Controls.Add(LB136, 0, 10)
        TlpSolidsSuspensionResults.Controls.Add(LB136cloudheightz, 1, 10)
        TlpSolidsSuspensionResults.Controls.Add(LB146cloudzgassed, 2, 10)
        TlpSolidsSuspensionResults.Controls.Add(LbDissolvingTimeHMS, 0, 11)
        TlpSolidsSuspensionResults.Controls.Add(LbDissolveTimeUngassed, 1, 11)
        TlpSolidsSuspensionResults.Controls.Add(LbDissolveTimeGassed, 2, 11)
        TlpSolidsSuspensionResults.Font = New Font("Segoe UI", 11.25!)
        TlpSolidsSuspensionResults.Location = New Point(6, 23)
        TlpSolidsSuspensionResults.Name = "TlpSolidsSuspensionResults"
        TlpSolidsSuspensionResults.RowCount = 12
        TlpSolidsSuspensionResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 25F))
        TlpSolidsSuspensionResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidsSuspensionResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidsSuspensionResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidsSuspensionResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidsSuspensionResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidsSuspensionResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidsSuspensionResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidsSuspensionResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidsSuspensionResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidsSuspensionResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidsSuspensionResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 33F))
        TlpSolidsSuspensionResults.Size = New Size(618, 388)
        TlpSolidsSuspensionResults.TabIndex = 0
        Label283.AutoSize = True
        Label283.Font = New Font("Segoe UI", 11.25!, FontStyle.Bold)
        Label283.Location = New Point(249, 0)
        Label283.Name = "Label283"
        Label283.Size = New Size(77, 20)
        Label283.TabIndex = 9
        Label283.Text = "Ungassed"
        Label284.AutoSize = True
        Label284.Font = New Font("Segoe UI", 11.25!, FontStyle.Bold)
        Label284.Location = New Point(434, 0)
        Label284.Name = "Label284"
        Label284.Size = New Size(59, 20)
        Label284.TabIndex = 10
        Label284.Text = "Gassed"
        LB130.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB130.AutoSize = True
        LB130.Font = New Font("Segoe UI", 11.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        LB130.Location = New Point(33, 25)
        LB130.Name = "LB130"
        LB130.Size = New Size(210, 20)
        LB130.TabIndex = 7
        LB130.Text = "Primary Suspension Impeller"
        LB130mainimpungas.BorderStyle = BorderStyle.FixedSingle
        LB130mainimpungas.Font = New Font("Segoe UI", 11.25!, FontStyle.Bold)
        LB130mainimpungas.Location = New Point(249, 25)
        LB130mainimpungas.Name = "LB130mainimpungas"
        LB130mainimpungas.Size = New Size(170, 26)
        LB130mainimpungas.TabIndex = 11
        LB130mainimpungas.Text = "LB130mainimpungas"
        LB130mainimpungas.TextAlign = ContentAlignment.MiddleLeft
        LB140mainimpgas.BorderStyle = BorderStyle.FixedSingle
        LB140mainimpgas.Font = New Font("Segoe UI", 11.25!, FontStyle.Bold)
        LB140mainimpgas.Location = New Point(434, 25)
        LB140mainimpgas.Name = "LB140mainimpgas"
        LB140mainimpgas.Size = New Size(170, 26)
        LB140mainimpgas.TabIndex = 12
        LB140mainimpgas.Text = "LB140mainimpgas"
        LB140mainimpgas.TextAlign = ContentAlignment.MiddleLeft
        LB135.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB135.AutoSize = True
        LB135.Font = New Font("Segoe UI", 11.25!, FontStyle.Bold)
        LB135.Location = New Point(166, 58)
        LB135.Name = "LB135"
        LB135.Size = New Size(77, 20)
        LB135.TabIndex = 0
        LB135.Text = "Nⱼₛ (RPM)"
        LB135rpmjs.BorderStyle = BorderStyle.FixedSingle
        LB135rpmjs.Font = New Font("Segoe UI", 11.25!, FontStyle.Bold)
        LB135rpmjs.Location = New Point(249, 58)
        LB135rpmjs.Name = "LB135rpmjs"
        LB135rpmjs.Size = New Size(170, 26)
        LB135rpmjs.TabIndex = 21
        LB135rpmjs.Text = "LB135rpmjs"
        LB135rpmjs.TextAlign = ContentAlignment.MiddleLeft
        LB145rpmjsgassed.BorderStyle = BorderStyle.FixedSingle
        LB145rpmjsgassed.Font = New Font("Segoe UI", 11.25!, FontStyle.Bold)
        LB145rpmjsgassed.Location = New Point(434, 58)
        LB145rpmjsgassed.Name = "LB145rpmjsgassed"
        LB145rpmjsgassed.Size = New Size(170, 26)
        LB145rpmjsgassed.TabIndex = 22
        LB145rpmjsgassed.Text = "LB145rpmjsgassed"
        LB145rpmjsgassed.TextAlign = ContentAlignment.MiddleLeft
        LB132.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB132.AutoSize = True
        LB132.Location = New Point(182, 91)
        LB132.Name = "LB132"
        LB132.Size = New Size(61, 20)
        LB132.TabIndex = 2
        LB132.Text = "Nⱼₛ (1/s)"
        LB132njsungas.BorderStyle = BorderStyle.FixedSingle
        LB132njsungas.Location = New Point(249, 91)
        LB132njsungas.Name = "LB132njsungas"
        LB132njsungas.Size = New Size(170, 26)
        LB132njsungas.TabIndex = 15
        LB132njsungas.Text = "LB132njsungas"
        LB132njsungas.TextAlign = ContentAlignment.MiddleLeft
        LB142njsgassed.BorderStyle = BorderStyle.FixedSingle
        LB142njsgassed.Location = New Point(434, 91)
        LB142njsgassed.Name = "LB142njsgassed"
        LB142njsgassed.Size = New Size(170, 26)
        LB142njsgassed.TabIndex = 16
        LB142njsgassed.Text = "LB142njsgassed"
        LB142njsgassed.TextAlign = ContentAlignment.MiddleLeft
        LB133.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB133.AutoSize = True
        LB133.Location = New Point(199, 124)
        LB133.Name = "LB133"
        LB133.Size = New Size(44, 20)
        LB133.TabIndex = 3
        LB133.Text = "N/Nⱼₛ"
        LB133nnjs.BorderStyle = BorderStyle.FixedSingle
        LB133nnjs.Location = New Point(249, 124)
        LB133nnjs.Name = "LB133nnjs"
        LB133nnjs.Size = New Size(170, 26)
        LB133nnjs.TabIndex = 17
        LB133nnjs.Text = "LB133nnjs"
        LB133nnjs.TextAlign = ContentAlignment.MiddleLeft
        LB143nnjsgassed.BorderStyle = BorderStyle.FixedSingle
        LB143nnjsgassed.Location = New Point(434, 124)
        LB143nnjsgassed.Name = "LB143nnjsgassed"
        LB143nnjsgassed.Size = New Size(170, 26)
        LB143nnjsgassed.TabIndex = 18
        LB143nnjsgassed.Text = "LB143nnjsgassed"
        LB143nnjsgassed.TextAlign = ContentAlignment.MiddleLeft
        LB134.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB134.AutoSize = True
        LB134.Location = New Point(179, 157)
        LB134.Name = "LB134"
        LB134.Size = New Size(64, 20)
        LB134.TabIndex = 27
        LB134.Text = "N (RPM)"
        LB134rpm.BorderStyle = BorderStyle.FixedSingle
        LB134rpm.Location = New Point(249, 157)
        LB134rpm.Name = "LB134rpm"
        LB134rpm.Size = New Size(170, 26)
        LB134rpm.TabIndex = 19
        LB134rpm.Text = "LB134rpm"
        LB134rpm.TextAlign = ContentAlignment.MiddleLeft
        LB144rpmgassed.BorderStyle = BorderStyle.FixedSingle
        LB144rpmgassed.Location = New Point(434, 157)
        LB144rpmgassed.Name = "LB144rpmgassed"
        LB144rpmgassed.Size = New Size(170, 26)
        LB144rpmgassed.TabIndex = 20
        LB144rpmgassed.Text = "LB144rpmgassed"
        LB144rpmgassed.TextAlign = ContentAlignment.MiddleLeft
        LB131.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB131.AutoSize = True
        LB131.Location = New Point(189, 190)
        LB131.Name = "LB131"
        LB131.Size = New Size(54, 20)
        LB131.TabIndex = 28
        LB131.Text = "N (1/s)"
        LB131nungas.BorderStyle = BorderStyle.FixedSingle
        LB131nungas.Location = New Point(249, 190)
        LB131nungas.Name = "LB131nungas"
        LB131nungas.Size = New Size(170, 26)
        LB131nungas.TabIndex = 13
        LB131nungas.Text = "LB131nungas"
        LB131nungas.TextAlign = ContentAlignment.MiddleLeft
        LB141ngassed.BorderStyle = BorderStyle.FixedSingle
        LB141ngassed.Location = New Point(434, 190)
        LB141ngassed.Name = "LB141ngassed"
        LB141ngassed.Size = New Size(170, 26)
        LB141ngassed.TabIndex = 14
        LB141ngassed.Text = "LB141ngassed"
        LB141ngassed.TextAlign = ContentAlignment.MiddleLeft
        LbPjs.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbPjs.AutoSize = True
        LbPjs.Location = New Point(184, 223)
        LbPjs.Name = "LbPjs"
        LbPjs.Size = New Size(59, 20)
        LbPjs.TabIndex = 34
        LbPjs.Text = "Pⱼₛ (kW)"
        LbPjsuValue.BorderStyle = BorderStyle.FixedSingle
        LbPjsuValue.Location = New Point(249, 223)
        LbPjsuValue.Name = "LbPjsuValue"
        LbPjsuValue.Size = New Size(170, 26)
        LbPjsuValue.TabIndex = 44
        LbPjsuValue.Text = "LbPjsuValue"
        LbPjsuValue.TextAlign = ContentAlignment.MiddleLeft
        LbPjsgValue.BorderStyle = BorderStyle.FixedSingle
        LbPjsgValue.Location = New Point(434, 223)
        LbPjsgValue.Name = "LbPjsgValue"
        LbPjsgValue.Size = New Size(170, 26)
        LbPjsgValue.TabIndex = 44
        LbPjsgValue.Text = "LbPjsgValue"
        LbPjsgValue.TextAlign = ContentAlignment.MiddleLeft
        LB137.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB137.AutoSize = True
        LB137.Location = New Point(145, 256)
        LB137.Name = "LB137"
        LB137.Size = New Size(98, 20)
        LB137.TabIndex = 5
        LB137.Text = "Unsuspended"
        LB137unsuspended.BorderStyle = BorderStyle.FixedSingle
        LB137unsuspended.Location = New Point(249, 256)
        LB137unsuspended.Name = "LB137unsuspended"
        LB137unsuspended.Size = New Size(170, 26)
        LB137unsuspended.TabIndex = 25
        LB137unsuspended.Text = "LB137unsuspended"
        LB137unsuspended.TextAlign = ContentAlignment.MiddleLeft
        LB147unsuspgassed.BorderStyle = BorderStyle.FixedSingle
        LB147unsuspgassed.Location = New Point(434, 256)
        LB147unsuspgassed.Name = "LB147unsuspgassed"
        LB147unsuspgassed.Size = New Size(170, 26)
        LB147unsuspgassed.TabIndex = 26
        LB147unsuspgassed.Text = "LB147unsuspgassed"
        LB147unsuspgassed.TextAlign = ContentAlignment.MiddleLeft
        LB138.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB138.AutoSize = True
        LB138.Location = New Point(161, 289)
        LB138.Name = "LB138"
        LB138.Size = New Size(82, 20)
        LB138.TabIndex = 4
        LB138.Text = "Suspended"
        LB138suspended.BorderStyle = BorderStyle.FixedSingle
        LB138suspended.Location = New Point(249, 289)
        LB138suspended.Name = "LB138suspended"
        LB138suspended.Size = New Size(170, 26)
        LB138suspended.TabIndex = 8
        LB138suspended.Text = "LB138suspended"
        LB138suspended.TextAlign = ContentAlignment.MiddleLeft
        LB148suspgassed.BorderStyle = BorderStyle.FixedSingle
        LB148suspgassed.Location = New Point(434, 289)
        LB148suspgassed.Name = "LB148suspgassed"
        LB148suspgassed.Size = New Size(170, 26)
        LB148suspgassed.TabIndex = 29
        LB148suspgassed.Text = "LB148suspgassed"
        LB148suspgassed.TextAlign = ContentAlignment.MiddleLeft
        LB136.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LB136.AutoSize = True
        LB136.Location = New Point(123, 322)
        LB136.Name = "LB136"
        LB136.Size = New Size(120, 20)
        LB136.TabIndex = 6
        LB136.Text = "Cloud Height / Z"
        LB136cloudheightz.BorderStyle = BorderStyle.FixedSingle
        LB136cloudheightz.Location = New Point(249, 322)
        LB136cloudheightz.Name = "LB136cloudheightz"
        LB136cloudheightz.Size = New Size(170, 26)
        LB136cloudheightz.TabIndex = 23
        LB136cloudheightz.Text = "LB136cloudheightz"
        LB136cloudheightz.TextAlign = ContentAlignment.MiddleLeft
        LB146cloudzgassed.BorderStyle = BorderStyle.FixedSingle
        LB146cloudzgassed.Location = New Point(434, 322)
        LB146cloudzgassed.Name = "LB146cloudzgassed"
        LB146cloudzgassed.Size = New Size(170, 26)
        LB146cloudzgassed.TabIndex = 24
        LB146cloudzgassed.Text = "LB146cloudzgassed"
        LB146cloudzgassed.TextAlign = ContentAlignment.MiddleLeft
        LbDissolvingTimeHMS.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbDissolvingTimeHMS.AutoSize = True
        LbDissolvingTimeHMS.Location = New Point(82, 355)
        LbDissolvingTimeHMS.Name = "LbDissolvingTimeHMS"
    End Sub
End Class
