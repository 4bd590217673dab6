Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart25()
        LbTubeSideResistance.Size = New Size(246, 30)
        LbTubeSideResistance.TabIndex = 72
        LbTubeSideResistance.Text = "Tube Side HT Res. (m²s°C/J)"
        LbTubeSideResistance.TextAlign = ContentAlignment.TopRight
        LbTubeSideResistance.UseVisualStyleBackColor = True
        '
        'GrbTlpHTjackets
        '
        GrbTlpHTjackets.AutoScroll = True
        GrbTlpHTjackets.BorderStyle = BorderStyle.FixedSingle
        GrbTlpHTjackets.Controls.Add(TlpHTjackets)
        GrbTlpHTjackets.Location = New Point(5, 115)
        GrbTlpHTjackets.Name = "GrbTlpHTjackets"
        GrbTlpHTjackets.Size = New Size(469, 513)
        GrbTlpHTjackets.TabIndex = 78
        GrbTlpHTjackets.Visible = False
        '
        'TlpHTjackets
        '
        TlpHTjackets.AutoSizeMode = AutoSizeMode.GrowAndShrink
        TlpHTjackets.ColumnCount = 2
        TlpHTjackets.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 300F))
        TlpHTjackets.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 130F))
        TlpHTjackets.Controls.Add(LbWallHTJacket, 0, 0)
        TlpHTjackets.Controls.Add(LbWallJacketDescription, 0, 1)
        TlpHTjackets.Controls.Add(CbWallJacketType, 1, 1)
        TlpHTjackets.Controls.Add(Label58wallareajacketed, 0, 2)
        TlpHTjackets.Controls.Add(TB249wallareajacketed, 1, 2)
        TlpHTjackets.Controls.Add(Label155wallconductivity, 0, 3)
        TlpHTjackets.Controls.Add(CbWallConductivityk, 1, 3)
        TlpHTjackets.Controls.Add(LbThrmWallThickness, 0, 4)
        TlpHTjackets.Controls.Add(TbThrmWallThickness, 1, 4)
        TlpHTjackets.Controls.Add(LbWallFoulingRes, 0, 5)
        TlpHTjackets.Controls.Add(CbWallFoulingRes, 1, 5)
        TlpHTjackets.Controls.Add(LblWallJacketHTRcaption, 0, 6)
        TlpHTjackets.Controls.Add(CbCalcWallJacketHTres, 1, 6)
        TlpHTjackets.Controls.Add(Label156extresistance, 0, 7)
        TlpHTjackets.Controls.Add(CbWallHTresistance, 1, 7)
        TlpHTjackets.Controls.Add(LblWallJacketWidth, 0, 8)
        TlpHTjackets.Controls.Add(TxtWallJacketWidth, 1, 8)
        TlpHTjackets.Controls.Add(LbBottomHTjacket, 0, 9)
        TlpHTjackets.Controls.Add(LbBottomJacketDescription, 0, 10)
        TlpHTjackets.Controls.Add(CbBottomJacketType, 1, 10)
        TlpHTjackets.Controls.Add(Label59wallbottomjacketed, 0, 11)
        TlpHTjackets.Controls.Add(TB254bottomjacketed, 1, 11)
        TlpHTjackets.Controls.Add(LbThrmBottomThickness, 0, 12)
        TlpHTjackets.Controls.Add(TbThrmBottomThickness, 1, 12)
        TlpHTjackets.Controls.Add(Label147bottomconductivity, 0, 13)
        TlpHTjackets.Controls.Add(CbBottomConductivityk, 1, 13)
        TlpHTjackets.Controls.Add(LbBottomFoulingRes, 0, 14)
        TlpHTjackets.Controls.Add(CbBottomFoulingRes, 1, 14)
        TlpHTjackets.Controls.Add(LblBottomJacketHTRcaption, 0, 15)
        TlpHTjackets.Controls.Add(CbCalcBottomJacketHTres, 1, 15)
        TlpHTjackets.Controls.Add(Label157bottomextresistance, 0, 16)
        TlpHTjackets.Controls.Add(CbBottomHTresistance, 1, 16)
        TlpHTjackets.Controls.Add(LblBottomJacketWidthcaption, 0, 17)
        TlpHTjackets.Controls.Add(TxtBottomJacketWidth, 1, 17)
        TlpHTjackets.Location = New Point(1, 1)
        TlpHTjackets.Name = "TlpHTjackets"
        TlpHTjackets.RowCount = 18
        TlpHTjackets.RowStyles.Add(New RowStyle(SizeType.Absolute, 28F))
        TlpHTjackets.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTjackets.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTjackets.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTjackets.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTjackets.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTjackets.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTjackets.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTjackets.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTjackets.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTjackets.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTjackets.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTjackets.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTjackets.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTjackets.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTjackets.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTjackets.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTjackets.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTjackets.Size = New Size(430, 576)
        TlpHTjackets.TabIndex = 16
        '
        'LbWallHTJacket
        '
        LbWallHTJacket.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbWallHTJacket.AutoSize = True
        LbWallHTJacket.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LbWallHTJacket.Location = New Point(186, 3)
        LbWallHTJacket.Margin = New Padding(3, 3, 3, 0)
        LbWallHTJacket.Name = "LbWallHTJacket"
        LbWallHTJacket.Size = New Size(111, 20)
        LbWallHTJacket.TabIndex = 17
        LbWallHTJacket.Text = "Wall HT Jacket"
        LbWallHTJacket.TextAlign = ContentAlignment.MiddleRight
        LbWallHTJacket.Visible = False
        '
        'LbWallJacketDescription
        '
        LbWallJacketDescription.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbWallJacketDescription.AutoSize = True
        LbWallJacketDescription.Location = New Point(135, 31)
        LbWallJacketDescription.Margin = New Padding(3, 3, 3, 0)
        LbWallJacketDescription.Name = "LbWallJacketDescription"
        LbWallJacketDescription.Size = New Size(162, 20)
        LbWallJacketDescription.TabIndex = 18
        LbWallJacketDescription.Text = "Wall Jacket Description"
        LbWallJacketDescription.TextAlign = ContentAlignment.MiddleRight
        LbWallJacketDescription.Visible = False
        '
        'CbWallJacketType
        '
        CbWallJacketType.CausesValidation = False
        CbWallJacketType.FormattingEnabled = True
        CbWallJacketType.Items.AddRange(New Object() {"Dimpled", "Half-Pipe", "Baffled", "Conventional"})
        CbWallJacketType.Location = New Point(303, 29)
        CbWallJacketType.Margin = New Padding(3, 1, 3, 0)
        CbWallJacketType.Name = "CbWallJacketType"
        CbWallJacketType.Size = New Size(119, 28)
        CbWallJacketType.TabIndex = 19
        '
        'Label58wallareajacketed
        '
        Label58wallareajacketed.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label58wallareajacketed.AutoSize = True
        Label58wallareajacketed.Location = New Point(27, 63)
        Label58wallareajacketed.Margin = New Padding(3, 3, 3, 0)
        Label58wallareajacketed.MinimumSize = New Size(270, 21)
        Label58wallareajacketed.Name = "Label58wallareajacketed"
        Label58wallareajacketed.Size = New Size(270, 21)
        Label58wallareajacketed.TabIndex = 22
        Label58wallareajacketed.Text = "Wall Area Jacketed (%)"
        Label58wallareajacketed.TextAlign = ContentAlignment.MiddleRight
        Label58wallareajacketed.Visible = False
        '
        'TB249wallareajacketed
        '
        TB249wallareajacketed.Location = New Point(303, 61)
        TB249wallareajacketed.Margin = New Padding(3, 1, 3, 0)
        TB249wallareajacketed.Name = "TB249wallareajacketed"
        TB249wallareajacketed.Size = New Size(119, 27)
        TB249wallareajacketed.TabIndex = 20
        TB249wallareajacketed.Visible = False
        '
        'Label155wallconductivity
        '
        Label155wallconductivity.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label155wallconductivity.AutoSize = True
        Label155wallconductivity.Location = New Point(27, 95)
        Label155wallconductivity.Margin = New Padding(3, 3, 3, 0)
        Label155wallconductivity.MinimumSize = New Size(270, 21)
        Label155wallconductivity.Name = "Label155wallconductivity"
        Label155wallconductivity.Size = New Size(270, 21)
        Label155wallconductivity.TabIndex = 24
        Label155wallconductivity.Text = "Wall Conductivity k (J/m-s°C)"
        Label155wallconductivity.TextAlign = ContentAlignment.MiddleRight
        Label155wallconductivity.Visible = False
        '
        'CbWallConductivityk
        '
        CbWallConductivityk.CausesValidation = False
        CbWallConductivityk.DropDownWidth = 170
        CbWallConductivityk.FormattingEnabled = True
        CbWallConductivityk.Location = New Point(303, 93)
        CbWallConductivityk.Margin = New Padding(3, 1, 3, 0)
        CbWallConductivityk.MaxDropDownItems = 15
        CbWallConductivityk.Name = "CbWallConductivityk"
        CbWallConductivityk.Size = New Size(119, 28)
        CbWallConductivityk.TabIndex = 21
        CbWallConductivityk.Visible = False
        '
        'LbThrmWallThickness
        '
        LbThrmWallThickness.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbThrmWallThickness.AutoSize = True
        LbThrmWallThickness.Location = New Point(166, 127)
        LbThrmWallThickness.Margin = New Padding(3, 3, 3, 0)
        LbThrmWallThickness.Name = "LbThrmWallThickness"
        LbThrmWallThickness.Size = New Size(131, 20)
        LbThrmWallThickness.TabIndex = 25
        LbThrmWallThickness.Text = "Wall Thickness (m)"
        LbThrmWallThickness.TextAlign = ContentAlignment.MiddleRight
        LbThrmWallThickness.Visible = False
        '
        'TbThrmWallThickness
        '
        TbThrmWallThickness.Location = New Point(303, 125)
        TbThrmWallThickness.Margin = New Padding(3, 1, 3, 0)
        TbThrmWallThickness.Name = "TbThrmWallThickness"
        TbThrmWallThickness.Size = New Size(119, 27)
        TbThrmWallThickness.TabIndex = 22
        TbThrmWallThickness.Visible = False
        '
        'LbWallFoulingRes
        '
        LbWallFoulingRes.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbWallFoulingRes.AutoSize = True
        LbWallFoulingRes.Location = New Point(84, 159)
        LbWallFoulingRes.Margin = New Padding(3, 3, 3, 0)
        LbWallFoulingRes.Name = "LbWallFoulingRes"
        LbWallFoulingRes.Size = New Size(213, 20)
        LbWallFoulingRes.TabIndex = 26
        LbWallFoulingRes.Text = "Wall Fouling HT Res.  (m²s°C/J)"
        LbWallFoulingRes.TextAlign = ContentAlignment.MiddleRight
        LbWallFoulingRes.Visible = False
        '
        'CbWallFoulingRes
        '
        CbWallFoulingRes.CausesValidation = False
        CbWallFoulingRes.DropDownWidth = 150
        CbWallFoulingRes.FormattingEnabled = True
        CbWallFoulingRes.Location = New Point(303, 157)
        CbWallFoulingRes.Margin = New Padding(3, 1, 3, 0)
        CbWallFoulingRes.Name = "CbWallFoulingRes"
        CbWallFoulingRes.Size = New Size(119, 28)
        CbWallFoulingRes.TabIndex = 23
        CbWallFoulingRes.Visible = False
        '
        'LblWallJacketHTRcaption
        '
        LblWallJacketHTRcaption.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LblWallJacketHTRcaption.AutoSize = True
        LblWallJacketHTRcaption.Location = New Point(86, 191)
        LblWallJacketHTRcaption.Margin = New Padding(3, 3, 3, 0)
        LblWallJacketHTRcaption.Name = "LblWallJacketHTRcaption"
        LblWallJacketHTRcaption.Size = New Size(211, 20)
        LblWallJacketHTRcaption.TabIndex = 43
        LblWallJacketHTRcaption.Text = "Wall Jacket Side HT Resistance"
        LblWallJacketHTRcaption.TextAlign = ContentAlignment.MiddleRight
        LblWallJacketHTRcaption.Visible = False
        '
        'CbCalcWallJacketHTres
        '
        CbCalcWallJacketHTres.DropDownWidth = 119
        CbCalcWallJacketHTres.FormattingEnabled = True
        CbCalcWallJacketHTres.Items.AddRange(New Object() {"Specify", "Calculate"})
        CbCalcWallJacketHTres.Location = New Point(303, 189)
        CbCalcWallJacketHTres.Margin = New Padding(3, 1, 3, 0)
        CbCalcWallJacketHTres.Name = "CbCalcWallJacketHTres"
        CbCalcWallJacketHTres.Size = New Size(119, 28)
        CbCalcWallJacketHTres.TabIndex = 24
        CbCalcWallJacketHTres.Visible = False
        '
        'Label156extresistance
        '
        Label156extresistance.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label156extresistance.AutoEllipsis = True
        Label156extresistance.AutoSize = True
        Label156extresistance.Location = New Point(27, 223)
        Label156extresistance.Margin = New Padding(3, 3, 3, 0)
        Label156extresistance.MinimumSize = New Size(270, 21)
        Label156extresistance.Name = "Label156extresistance"
        Label156extresistance.Size = New Size(270, 21)
        Label156extresistance.TabIndex = 28
        Label156extresistance.Text = "Wall Jacket Side HT Res. (m²s°C/J)"
        Label156extresistance.TextAlign = ContentAlignment.MiddleRight
        Label156extresistance.Visible = False
        '
        'CbWallHTresistance
        '
        CbWallHTresistance.CausesValidation = False
        CbWallHTresistance.DropDownWidth = 190
        CbWallHTresistance.FormattingEnabled = True
        CbWallHTresistance.Location = New Point(303, 221)
        CbWallHTresistance.Margin = New Padding(3, 1, 3, 0)
        CbWallHTresistance.Name = "CbWallHTresistance"
        CbWallHTresistance.Size = New Size(119, 28)
        CbWallHTresistance.TabIndex = 25
        CbWallHTresistance.Visible = False
        '
        'LblWallJacketWidth
        '
        LblWallJacketWidth.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LblWallJacketWidth.AutoSize = True
        LblWallJacketWidth.Location = New Point(130, 255)
        LblWallJacketWidth.Margin = New Padding(3, 3, 3, 0)
        LblWallJacketWidth.Name = "LblWallJacketWidth"
        LblWallJacketWidth.Size = New Size(167, 20)
        LblWallJacketWidth.TabIndex = 45
        LblWallJacketWidth.Text = "Wall Jacket Width (inch)"
        LblWallJacketWidth.TextAlign = ContentAlignment.MiddleRight
        LblWallJacketWidth.Visible = False
        '
        'TxtWallJacketWidth
        '
        TxtWallJacketWidth.Location = New Point(303, 253)
        TxtWallJacketWidth.Margin = New Padding(3, 1, 3, 0)
        TxtWallJacketWidth.Name = "TxtWallJacketWidth"
        TxtWallJacketWidth.Size = New Size(119, 27)
        TxtWallJacketWidth.TabIndex = 26
        TxtWallJacketWidth.Visible = False
        '
        'LbBottomHTjacket
        '
        LbBottomHTjacket.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbBottomHTjacket.AutoSize = True
        LbBottomHTjacket.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LbBottomHTjacket.Location = New Point(27, 287)
        LbBottomHTjacket.Margin = New Padding(3, 3, 3, 0)
        LbBottomHTjacket.MinimumSize = New Size(270, 21)
        LbBottomHTjacket.Name = "LbBottomHTjacket"
        LbBottomHTjacket.Size = New Size(270, 21)
        LbBottomHTjacket.TabIndex = 30
        LbBottomHTjacket.Text = "Bottom HT Jacket"
        LbBottomHTjacket.TextAlign = ContentAlignment.MiddleRight
        LbBottomHTjacket.Visible = False
        '
        'LbBottomJacketDescription
        '
        LbBottomJacketDescription.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbBottomJacketDescription.AutoSize = True
        LbBottomJacketDescription.Location = New Point(114, 319)
        LbBottomJacketDescription.Margin = New Padding(3, 3, 3, 0)
        LbBottomJacketDescription.Name = "LbBottomJacketDescription"
        LbBottomJacketDescription.Size = New Size(183, 20)
        LbBottomJacketDescription.TabIndex = 31
        LbBottomJacketDescription.Text = "Bottom Jacket Description"
        LbBottomJacketDescription.TextAlign = ContentAlignment.MiddleRight
        LbBottomJacketDescription.Visible = False
        '
        'CbBottomJacketType
        '
        CbBottomJacketType.CausesValidation = False
        CbBottomJacketType.FormattingEnabled = True
        CbBottomJacketType.Items.AddRange(New Object() {"Dimpled", "Half-Pipe", "Baffled", "Conventional"})
        CbBottomJacketType.Location = New Point(303, 317)
        CbBottomJacketType.Margin = New Padding(3, 1, 3, 0)
        CbBottomJacketType.MaximumSize = New Size(119, 0)
        CbBottomJacketType.Name = "CbBottomJacketType"
        CbBottomJacketType.Size = New Size(119, 28)
        CbBottomJacketType.TabIndex = 28
        CbBottomJacketType.Visible = False
        '
        'Label59wallbottomjacketed
        '
        Label59wallbottomjacketed.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label59wallbottomjacketed.AutoSize = True
        Label59wallbottomjacketed.Location = New Point(27, 351)
        Label59wallbottomjacketed.Margin = New Padding(3, 3, 3, 0)
        Label59wallbottomjacketed.MinimumSize = New Size(270, 21)
        Label59wallbottomjacketed.Name = "Label59wallbottomjacketed"
        Label59wallbottomjacketed.Size = New Size(270, 21)
        Label59wallbottomjacketed.TabIndex = 35
        Label59wallbottomjacketed.Text = "Bottom Area Jacketed (%)"
        Label59wallbottomjacketed.TextAlign = ContentAlignment.MiddleRight
        Label59wallbottomjacketed.Visible = False
        '
        'TB254bottomjacketed
        '
        TB254bottomjacketed.Location = New Point(303, 349)
        TB254bottomjacketed.Margin = New Padding(3, 1, 3, 0)
        TB254bottomjacketed.MaximumSize = New Size(119, 28)
        TB254bottomjacketed.Name = "TB254bottomjacketed"
        TB254bottomjacketed.Size = New Size(119, 27)
        TB254bottomjacketed.TabIndex = 29
        TB254bottomjacketed.Visible = False
        '
        'LbThrmBottomThickness
        '
        LbThrmBottomThickness.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbThrmBottomThickness.AutoSize = True
        LbThrmBottomThickness.Location = New Point(145, 383)
        LbThrmBottomThickness.Margin = New Padding(3, 3, 3, 0)
        LbThrmBottomThickness.Name = "LbThrmBottomThickness"
        LbThrmBottomThickness.Size = New Size(152, 20)
        LbThrmBottomThickness.TabIndex = 37
        LbThrmBottomThickness.Text = "Bottom Thickness (m)"
        LbThrmBottomThickness.TextAlign = ContentAlignment.MiddleRight
        LbThrmBottomThickness.Visible = False
        '
        'TbThrmBottomThickness
        '
        TbThrmBottomThickness.Location = New Point(303, 381)
        TbThrmBottomThickness.Margin = New Padding(3, 1, 3, 0)
        TbThrmBottomThickness.MaximumSize = New Size(119, 28)
        TbThrmBottomThickness.Name = "TbThrmBottomThickness"
        TbThrmBottomThickness.Size = New Size(119, 27)
        TbThrmBottomThickness.TabIndex = 30
        TbThrmBottomThickness.Visible = False
        '
        'Label147bottomconductivity
        '
        Label147bottomconductivity.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label147bottomconductivity.AutoEllipsis = True
        Label147bottomconductivity.AutoSize = True
        Label147bottomconductivity.Location = New Point(27, 415)
        Label147bottomconductivity.Margin = New Padding(3, 3, 3, 0)
        Label147bottomconductivity.MinimumSize = New Size(270, 21)
        Label147bottomconductivity.Name = "Label147bottomconductivity"
        Label147bottomconductivity.Size = New Size(270, 21)
        Label147bottomconductivity.TabIndex = 38
        Label147bottomconductivity.Text = "Bottom Conductivity k (J/m-s°C)"
        Label147bottomconductivity.TextAlign = ContentAlignment.MiddleRight
        Label147bottomconductivity.Visible = False
        '
        'CbBottomConductivityk
        '
        CbBottomConductivityk.CausesValidation = False
        CbBottomConductivityk.DropDownWidth = 170
        CbBottomConductivityk.FormattingEnabled = True
        CbBottomConductivityk.Location = New Point(303, 413)
        CbBottomConductivityk.Margin = New Padding(3, 1, 3, 0)
        CbBottomConductivityk.MaxDropDownItems = 15
        CbBottomConductivityk.MaximumSize = New Size(119, 0)
        CbBottomConductivityk.Name = "CbBottomConductivityk"
        CbBottomConductivityk.Size = New Size(119, 28)
        CbBottomConductivityk.TabIndex = 31
        CbBottomConductivityk.Visible = False
        '
        'LbBottomFoulingRes
        '
        LbBottomFoulingRes.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbBottomFoulingRes.AutoEllipsis = True
        LbBottomFoulingRes.AutoSize = True
        LbBottomFoulingRes.Location = New Point(44, 447)
        LbBottomFoulingRes.Margin = New Padding(0, 3, 3, 0)
        LbBottomFoulingRes.Name = "LbBottomFoulingRes"
        LbBottomFoulingRes.Size = New Size(253, 20)
        LbBottomFoulingRes.TabIndex = 39
        LbBottomFoulingRes.Text = "Bottom Fouling HT Res. (ft²hr°F/BTU)"
        LbBottomFoulingRes.TextAlign = ContentAlignment.MiddleRight
        LbBottomFoulingRes.Visible = False
        '
        'CbBottomFoulingRes
        '
        CbBottomFoulingRes.CausesValidation = False
        CbBottomFoulingRes.DropDownWidth = 150
        CbBottomFoulingRes.FormattingEnabled = True
        CbBottomFoulingRes.Location = New Point(303, 445)
        CbBottomFoulingRes.Margin = New Padding(3, 1, 3, 0)
        CbBottomFoulingRes.MaximumSize = New Size(119, 0)
        CbBottomFoulingRes.Name = "CbBottomFoulingRes"
        CbBottomFoulingRes.Size = New Size(119, 28)
        CbBottomFoulingRes.TabIndex = 32
        CbBottomFoulingRes.Visible = False
        '
        'LblBottomJacketHTRcaption
        '
        LblBottomJacketHTRcaption.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LblBottomJacketHTRcaption.AutoEllipsis = True
        LblBottomJacketHTRcaption.AutoSize = True
        LblBottomJacketHTRcaption.Location = New Point(65, 479)
        LblBottomJacketHTRcaption.Margin = New Padding(3, 3, 3, 0)
        LblBottomJacketHTRcaption.Name = "LblBottomJacketHTRcaption"
        LblBottomJacketHTRcaption.Size = New Size(232, 20)
        LblBottomJacketHTRcaption.TabIndex = 47
        LblBottomJacketHTRcaption.Text = "Bottom Jacket Side HT Resistance"
        LblBottomJacketHTRcaption.TextAlign = ContentAlignment.MiddleRight
        LblBottomJacketHTRcaption.Visible = False
        '
        'CbCalcBottomJacketHTres
        '
        CbCalcBottomJacketHTres.DropDownWidth = 119
        CbCalcBottomJacketHTres.FormattingEnabled = True
        CbCalcBottomJacketHTres.Items.AddRange(New Object() {"Specify", "Calculate"})
        CbCalcBottomJacketHTres.Location = New Point(303, 477)
        CbCalcBottomJacketHTres.Margin = New Padding(3, 1, 3, 0)
        CbCalcBottomJacketHTres.Name = "CbCalcBottomJacketHTres"
        CbCalcBottomJacketHTres.Size = New Size(119, 28)
        CbCalcBottomJacketHTres.TabIndex = 33
        CbCalcBottomJacketHTres.Visible = False
        '
        'Label157bottomextresistance
        '
        Label157bottomextresistance.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label157bottomextresistance.AutoEllipsis = True
        Label157bottomextresistance.AutoSize = True
        Label157bottomextresistance.Location = New Point(27, 511)
        Label157bottomextresistance.Margin = New Padding(3, 3, 3, 0)
        Label157bottomextresistance.MinimumSize = New Size(270, 21)
        Label157bottomextresistance.Name = "Label157bottomextresistance"
        Label157bottomextresistance.Size = New Size(270, 21)
        Label157bottomextresistance.TabIndex = 48
        Label157bottomextresistance.Text = "Bottom Jacket Side HT Res. (m²s°C/J)"
        Label157bottomextresistance.TextAlign = ContentAlignment.MiddleRight
        Label157bottomextresistance.Visible = False
        '
        'CbBottomHTresistance
        '
        CbBottomHTresistance.CausesValidation = False
        CbBottomHTresistance.DropDownWidth = 190
        CbBottomHTresistance.FormattingEnabled = True
        CbBottomHTresistance.Location = New Point(303, 509)
        CbBottomHTresistance.Margin = New Padding(3, 1, 3, 0)
        CbBottomHTresistance.Name = "CbBottomHTresistance"
        CbBottomHTresistance.Size = New Size(119, 28)
        CbBottomHTresistance.TabIndex = 34
        CbBottomHTresistance.Visible = False
        '
        'LblBottomJacketWidthcaption
        '
        LblBottomJacketWidthcaption.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LblBottomJacketWidthcaption.AutoSize = True
        LblBottomJacketWidthcaption.Location = New Point(109, 543)
        LblBottomJacketWidthcaption.Margin = New Padding(3, 3, 3, 0)
        LblBottomJacketWidthcaption.Name = "LblBottomJacketWidthcaption"
        LblBottomJacketWidthcaption.Size = New Size(188, 20)
        LblBottomJacketWidthcaption.TabIndex = 50
        LblBottomJacketWidthcaption.Text = "Bottom Jacket Width (inch)"
        LblBottomJacketWidthcaption.TextAlign = ContentAlignment.MiddleRight
        LblBottomJacketWidthcaption.Visible = False
        '
        'TxtBottomJacketWidth
        '
        TxtBottomJacketWidth.Location = New Point(303, 541)
        TxtBottomJacketWidth.Margin = New Padding(3, 1, 3, 0)
        TxtBottomJacketWidth.Name = "TxtBottomJacketWidth"
        TxtBottomJacketWidth.Size = New Size(119, 27)
        TxtBottomJacketWidth.TabIndex = 35
        TxtBottomJacketWidth.Visible = False
        '
        'BtnResizeHTinternals
        '
        BtnResizeHTinternals.Location = New Point(761, 67)
        BtnResizeHTinternals.Name = "BtnResizeHTinternals"
        BtnResizeHTinternals.Size = New Size(115, 32)
        BtnResizeHTinternals.TabIndex = 71
        BtnResizeHTinternals.Text = "Resize Tubes"
        BtnResizeHTinternals.UseVisualStyleBackColor = True
        BtnResizeHTinternals.Visible = False
        '
        'LblHTRmessage
        '
        LblHTRmessage.AutoSize = True
        LblHTRmessage.Location = New Point(952, 28)
        LblHTRmessage.Margin = New Padding(3, 3, 3, 0)
        LblHTRmessage.Name = "LblHTRmessage"
        LblHTRmessage.Size = New Size(348, 20)
        LblHTRmessage.TabIndex = 0
        LblHTRmessage.Text = "Heat transfer is only available for cylindrical vessels"
        LblHTRmessage.TextAlign = ContentAlignment.TopRight
        LblHTRmessage.Visible = False
        '
        'CheckHeatTransfer
        '
        CheckHeatTransfer.AutoSize = True
        CheckHeatTransfer.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        CheckHeatTransfer.Location = New Point(20, 13)
        CheckHeatTransfer.Name = "CheckHeatTransfer"
        CheckHeatTransfer.Size = New Size(123, 24)
        CheckHeatTransfer.TabIndex = 1
        CheckHeatTransfer.Text = "Heat Transfer"
        CheckHeatTransfer.UseVisualStyleBackColor = True
        '
        'BtnHTsystemResults
        '
        BtnHTsystemResults.Location = New Point(780, 6)
        BtnHTsystemResults.Name = "BtnHTsystemResults"
        BtnHTsystemResults.Size = New Size(96, 32)
        BtnHTsystemResults.TabIndex = 70
        BtnHTsystemResults.Text = "Results"
        BtnHTsystemResults.UseVisualStyleBackColor = True
        '
        'GrbHTsystem
        '
        GrbHTsystem.Controls.Add(TlpHTsystem)
        GrbHTsystem.Location = New Point(5, 16)
        GrbHTsystem.Name = "GrbHTsystem"
        GrbHTsystem.Size = New Size(730, 86)
        GrbHTsystem.TabIndex = 2
        GrbHTsystem.TabStop = False
        '
        'TlpHTsystem
        '
        TlpHTsystem.ColumnCount = 4
        TlpHTsystem.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TlpHTsystem.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TlpHTsystem.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 24.123423F))
        TlpHTsystem.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25.946705F))
        TlpHTsystem.Controls.Add(CK011walljacket, 1, 0)
        TlpHTsystem.Controls.Add(CK012bottomjacket, 2, 0)
        TlpHTsystem.Controls.Add(RB024corkscrews, 3, 1)
        TlpHTsystem.Controls.Add(RB021helicalcoils, 0, 1)
        TlpHTsystem.Controls.Add(RB023platecoils, 2, 1)
        TlpHTsystem.Controls.Add(RB022verticaltubes, 1, 1)
        TlpHTsystem.Controls.Add(Label54, 0, 0)
        TlpHTsystem.Controls.Add(CK013htinternals, 3, 0)
        TlpHTsystem.Location = New Point(6, 23)
        TlpHTsystem.Name = "TlpHTsystem"
        TlpHTsystem.RowCount = 2
        TlpHTsystem.RowStyles.Add(New RowStyle(SizeType.Absolute, 28F))
        TlpHTsystem.RowStyles.Add(New RowStyle(SizeType.Absolute, 28F))
        TlpHTsystem.Size = New Size(713, 60)
        TlpHTsystem.TabIndex = 3
        '
        'CK011walljacket
        '
        CK011walljacket.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        CK011walljacket.AutoSize = True
        CK011walljacket.Location = New Point(181, 3)
        CK011walljacket.Name = "CK011walljacket"
        CK011walljacket.Size = New Size(101, 22)
        CK011walljacket.TabIndex = 5
        CK011walljacket.Text = "Wall Jacket"
        CK011walljacket.UseVisualStyleBackColor = True
        '
        'CK012bottomjacket
        '
        CK012bottomjacket.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        CK012bottomjacket.AutoSize = True
        CK012bottomjacket.Location = New Point(359, 3)
        CK012bottomjacket.Name = "CK012bottomjacket"
        CK012bottomjacket.Size = New Size(122, 22)
        CK012bottomjacket.TabIndex = 6
        CK012bottomjacket.Text = "Bottom Jacket"
        CK012bottomjacket.UseVisualStyleBackColor = True
        '
        'RB024corkscrews
        '
        RB024corkscrews.Anchor = AnchorStyles.Left
        RB024corkscrews.AutoSize = True
        RB024corkscrews.Location = New Point(530, 32)
        RB024corkscrews.Name = "RB024corkscrews"
        RB024corkscrews.Size = New Size(100, 24)
        RB024corkscrews.TabIndex = 14
        RB024corkscrews.TabStop = True
        RB024corkscrews.Text = "Corkscrews"
        RB024corkscrews.UseVisualStyleBackColor = True
        '
        'RB021helicalcoils
        '
        RB021helicalcoils.Anchor = AnchorStyles.Left
        RB021helicalcoils.AutoSize = True
        RB021helicalcoils.Location = New Point(3, 32)
        RB021helicalcoils.Name = "RB021helicalcoils"
        RB021helicalcoils.Size = New Size(109, 24)
        RB021helicalcoils.TabIndex = 8
        RB021helicalcoils.TabStop = True
        RB021helicalcoils.Text = "Helical Coils"
        RB021helicalcoils.UseVisualStyleBackColor = True
        '
        'RB023platecoils
        '
        RB023platecoils.Anchor = AnchorStyles.Left
        RB023platecoils.AutoSize = True
        RB023platecoils.Location = New Point(359, 32)
        RB023platecoils.Name = "RB023platecoils"
        RB023platecoils.Size = New Size(96, 24)
        RB023platecoils.TabIndex = 10
        RB023platecoils.TabStop = True
        RB023platecoils.Text = "Plate Coils"
        RB023platecoils.UseVisualStyleBackColor = True
        '
        'RB022verticaltubes
        '
        RB022verticaltubes.Anchor = AnchorStyles.Left
        RB022verticaltubes.AutoSize = True
        RB022verticaltubes.ForeColor = SystemColors.ControlText
        RB022verticaltubes.Location = New Point(181, 32)
        RB022verticaltubes.Name = "RB022verticaltubes"
        RB022verticaltubes.Size = New Size(119, 24)
        RB022verticaltubes.TabIndex = 9
        RB022verticaltubes.TabStop = True
        RB022verticaltubes.Text = "Vertical Tubes"
        RB022verticaltubes.UseVisualStyleBackColor = True
        '
        'Label54
        '
        Label54.Anchor = AnchorStyles.Left
        Label54.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label54.Location = New Point(3, 2)
        Label54.MaximumSize = New Size(100, 23)
        Label54.MinimumSize = New Size(118, 23)
        Label54.Name = "Label54"
        Label54.Size = New Size(118, 23)
        Label54.TabIndex = 4
        Label54.Text = "Components"
        Label54.TextAlign = ContentAlignment.MiddleLeft
        '
        'CK013htinternals
        '
        CK013htinternals.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        CK013htinternals.AutoSize = True
        CK013htinternals.Location = New Point(530, 3)
        CK013htinternals.Name = "CK013htinternals"
        CK013htinternals.Size = New Size(159, 22)
        CK013htinternals.TabIndex = 7
        CK013htinternals.Text = "Internal Coils/Tubes"
        CK013htinternals.UseVisualStyleBackColor = True
        '
        'LB270wallarea
        '
        LB270wallarea.AutoSize = True
        LB270wallarea.Location = New Point(954, 344)
        LB270wallarea.Margin = New Padding(3, 3, 3, 0)
        LB270wallarea.MinimumSize = New Size(270, 21)
        LB270wallarea.Name = "LB270wallarea"
        LB270wallarea.Size = New Size(270, 21)
        LB270wallarea.TabIndex = 20
        LB270wallarea.Text = "Wall Area (m²)"
        LB270wallarea.TextAlign = ContentAlignment.MiddleLeft
        LB270wallarea.Visible = False
        '
        'LblWallJacketFlowVelocity
        '
        LblWallJacketFlowVelocity.AutoSize = True
        LblWallJacketFlowVelocity.Location = New Point(952, 67)
        LblWallJacketFlowVelocity.Margin = New Padding(3, 3, 3, 0)
        LblWallJacketFlowVelocity.Name = "LblWallJacketFlowVelocity"
        LblWallJacketFlowVelocity.Size = New Size(209, 20)
        LblWallJacketFlowVelocity.TabIndex = 44
        LblWallJacketFlowVelocity.Text = "Wall Jacket Flow Velocity (ft/s)"
        LblWallJacketFlowVelocity.TextAlign = ContentAlignment.MiddleRight
        LblWallJacketFlowVelocity.Visible = False
        '
        'LB271wallarea
        '
        LB271wallarea.BorderStyle = BorderStyle.FixedSingle
        LB271wallarea.Location = New Point(975, 382)
        LB271wallarea.Name = "LB271wallarea"
        LB271wallarea.Size = New Size(118, 26)
        LB271wallarea.TabIndex = 21
        LB271wallarea.Text = "LB271wallar"
        LB271wallarea.TextAlign = ContentAlignment.MiddleLeft
        LB271wallarea.Visible = False
        '
        'TxtWallJacketFlowVel
        '
        TxtWallJacketFlowVel.Location = New Point(952, 102)
        TxtWallJacketFlowVel.Margin = New Padding(3, 1, 3, 0)
        TxtWallJacketFlowVel.Name = "TxtWallJacketFlowVel"
        TxtWallJacketFlowVel.Size = New Size(119, 27)
        TxtWallJacketFlowVel.TabIndex = 27
        TxtWallJacketFlowVel.Visible = False
        '
        'LblWallJacketReCaption
        '
        LblWallJacketReCaption.AutoSize = True
        LblWallJacketReCaption.Location = New Point(952, 145)
        LblWallJacketReCaption.Margin = New Padding(3, 3, 3, 0)
        LblWallJacketReCaption.Name = "LblWallJacketReCaption"
        LblWallJacketReCaption.Size = New Size(166, 20)
        LblWallJacketReCaption.TabIndex = 46
        LblWallJacketReCaption.Text = "Wall Jacket Reynolds Nr"
        LblWallJacketReCaption.TextAlign = ContentAlignment.MiddleRight
        LblWallJacketReCaption.Visible = False
        '
        'LbWallRey
        '
        LbWallRey.BorderStyle = BorderStyle.FixedSingle
        LbWallRey.Location = New Point(953, 171)
        LbWallRey.Name = "LbWallRey"
        LbWallRey.Size = New Size(118, 33)
        LbWallRey.TabIndex = 76
        LbWallRey.Text = "LbWallRey"
        LbWallRey.TextAlign = ContentAlignment.MiddleLeft
        LbWallRey.Visible = False
        '
        'LblBottomJacketFlowVelCaption
        '
        LblBottomJacketFlowVelCaption.AutoSize = True
        LblBottomJacketFlowVelCaption.Location = New Point(952, 216)
        LblBottomJacketFlowVelCaption.Margin = New Padding(3, 3, 3, 0)
        LblBottomJacketFlowVelCaption.Name = "LblBottomJacketFlowVelCaption"
        LblBottomJacketFlowVelCaption.Size = New Size(230, 20)
        LblBottomJacketFlowVelCaption.TabIndex = 48
        LblBottomJacketFlowVelCaption.Text = "Bottom Jacket Flow Velocity (ft/s)"
        LblBottomJacketFlowVelCaption.TextAlign = ContentAlignment.MiddleRight
        LblBottomJacketFlowVelCaption.Visible = False
        '
        'TxtBottomJacketFlowVel
        '
        TxtBottomJacketFlowVel.Location = New Point(953, 243)
        TxtBottomJacketFlowVel.Margin = New Padding(3, 1, 3, 3)
        TxtBottomJacketFlowVel.MaximumSize = New Size(119, 28)
        TxtBottomJacketFlowVel.Name = "TxtBottomJacketFlowVel"
        TxtBottomJacketFlowVel.Size = New Size(119, 27)
        TxtBottomJacketFlowVel.TabIndex = 36
        TxtBottomJacketFlowVel.Visible = False
        '
        'LblBottomJacketReCaption
        '
        LblBottomJacketReCaption.AutoSize = True
        LblBottomJacketReCaption.Location = New Point(952, 280)
        LblBottomJacketReCaption.Margin = New Padding(3, 3, 3, 0)
        LblBottomJacketReCaption.Name = "LblBottomJacketReCaption"
        LblBottomJacketReCaption.Size = New Size(190, 20)
        LblBottomJacketReCaption.TabIndex = 50
        LblBottomJacketReCaption.Text = "Bottom Jacket Reynolds Nr."
        LblBottomJacketReCaption.TextAlign = ContentAlignment.MiddleRight
        LblBottomJacketReCaption.Visible = False
        '
        'LbBottomRey
        '
        LbBottomRey.BorderStyle = BorderStyle.FixedSingle
        LbBottomRey.Location = New Point(954, 308)
        LbBottomRey.Name = "LbBottomRey"
        LbBottomRey.Size = New Size(118, 19)
        LbBottomRey.TabIndex = 77
        LbBottomRey.Text = "LbBottomRey"
        LbBottomRey.TextAlign = ContentAlignment.MiddleLeft
        LbBottomRey.Visible = False
        '
        'Label363wallbottomarea
        '
        Label363wallbottomarea.AutoSize = True
        Label363wallbottomarea.Location = New Point(964, 433)
        Label363wallbottomarea.Margin = New Padding(3, 3, 3, 0)
        Label363wallbottomarea.MinimumSize = New Size(270, 21)
        Label363wallbottomarea.Name = "Label363wallbottomarea"
        Label363wallbottomarea.Size = New Size(270, 21)
        Label363wallbottomarea.TabIndex = 33
        Label363wallbottomarea.Text = "Bottom Area (m²)"
        Label363wallbottomarea.TextAlign = ContentAlignment.MiddleLeft
        Label363wallbottomarea.Visible = False
        '
        'LB272bottomarea
        '
        LB272bottomarea.BorderStyle = BorderStyle.FixedSingle
        LB272bottomarea.Location = New Point(984, 467)
        LB272bottomarea.Name = "LB272bottomarea"
        LB272bottomarea.Size = New Size(118, 26)
        LB272bottomarea.TabIndex = 34
        LB272bottomarea.Text = "LB272bott"
        LB272bottomarea.TextAlign = ContentAlignment.MiddleLeft
        LB272bottomarea.Visible = False
        '
        'TabThermal
        '
        TabThermal.Controls.Add(LblHTRmessage2)
        TabThermal.Controls.Add(CkHeatTransferThermalTab)
        TabThermal.Controls.Add(GrbThermalProcess)
        TabThermal.Controls.Add(GrbThermalPrimaryLiquid)
        TabThermal.Controls.Add(GrbThermalFlowRates)
        TabThermal.Controls.Add(LbThrmHeatGenTotal)
        TabThermal.Location = New Point(4, 29)
        TabThermal.Name = "TabThermal"
        TabThermal.Padding = New Padding(3)
        TabThermal.Size = New Size(885, 637)
    End Sub

End Class
