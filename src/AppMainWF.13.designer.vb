Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart17()
        Me.CbMdMotorSpeed0.TabIndex = 12
        Me.CbMdMotorSpeed0.Visible = False
        '
        'TbMdSpeedRange0
        '
        Me.TbMdSpeedRange0.Location = New System.Drawing.Point(359, 38)
        Me.TbMdSpeedRange0.Name = "TbMdSpeedRange0"
        Me.TbMdSpeedRange0.Size = New System.Drawing.Size(1, 27)
        Me.TbMdSpeedRange0.TabIndex = 13
        Me.TbMdSpeedRange0.Visible = False
        '
        'CbMdVoltageHz0
        '
        Me.CbMdVoltageHz0.FormattingEnabled = True
        Me.CbMdVoltageHz0.Location = New System.Drawing.Point(359, 71)
        Me.CbMdVoltageHz0.Name = "CbMdVoltageHz0"
        Me.CbMdVoltageHz0.Size = New System.Drawing.Size(1, 28)
        Me.CbMdVoltageHz0.TabIndex = 14
        Me.CbMdVoltageHz0.Visible = False
        '
        'CbMdMotorCover0
        '
        Me.CbMdMotorCover0.FormattingEnabled = True
        Me.CbMdMotorCover0.Location = New System.Drawing.Point(359, 104)
        Me.CbMdMotorCover0.Name = "CbMdMotorCover0"
        Me.CbMdMotorCover0.Size = New System.Drawing.Size(1, 28)
        Me.CbMdMotorCover0.TabIndex = 15
        Me.CbMdMotorCover0.Visible = False
        '
        'CbMdGearboxStyle0
        '
        Me.CbMdGearboxStyle0.FormattingEnabled = True
        Me.CbMdGearboxStyle0.Location = New System.Drawing.Point(359, 137)
        Me.CbMdGearboxStyle0.Name = "CbMdGearboxStyle0"
        Me.CbMdGearboxStyle0.Size = New System.Drawing.Size(1, 28)
        Me.CbMdGearboxStyle0.TabIndex = 16
        Me.CbMdGearboxStyle0.Visible = False
        '
        'CbMdLubrication0
        '
        Me.CbMdLubrication0.FormattingEnabled = True
        Me.CbMdLubrication0.Location = New System.Drawing.Point(359, 170)
        Me.CbMdLubrication0.Name = "CbMdLubrication0"
        Me.CbMdLubrication0.Size = New System.Drawing.Size(1, 28)
        Me.CbMdLubrication0.TabIndex = 17
        Me.CbMdLubrication0.Visible = False
        '
        'CbMdPaintSystem0
        '
        Me.CbMdPaintSystem0.FormattingEnabled = True
        Me.CbMdPaintSystem0.Location = New System.Drawing.Point(359, 203)
        Me.CbMdPaintSystem0.Name = "CbMdPaintSystem0"
        Me.CbMdPaintSystem0.Size = New System.Drawing.Size(1, 28)
        Me.CbMdPaintSystem0.TabIndex = 18
        Me.CbMdPaintSystem0.Visible = False
        '
        'CbMdColor0
        '
        Me.CbMdColor0.FormattingEnabled = True
        Me.CbMdColor0.Location = New System.Drawing.Point(359, 236)
        Me.CbMdColor0.Name = "CbMdColor0"
        Me.CbMdColor0.Size = New System.Drawing.Size(1, 28)
        Me.CbMdColor0.TabIndex = 19
        Me.CbMdColor0.Visible = False
        '
        'LbMdColor0
        '
        Me.LbMdColor0.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LbMdColor0.AutoSize = True
        Me.LbMdColor0.Location = New System.Drawing.Point(357, 239)
        Me.LbMdColor0.Name = "LbMdColor0"
        Me.LbMdColor0.Size = New System.Drawing.Size(1, 20)
        Me.LbMdColor0.TabIndex = 209
        Me.LbMdColor0.Text = "Drive Color"
        Me.LbMdColor0.Visible = False
        '
        'LbMdPaintSystem0
        '
        Me.LbMdPaintSystem0.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LbMdPaintSystem0.AutoSize = True
        Me.LbMdPaintSystem0.Location = New System.Drawing.Point(357, 206)
        Me.LbMdPaintSystem0.Name = "LbMdPaintSystem0"
        Me.LbMdPaintSystem0.Size = New System.Drawing.Size(1, 20)
        Me.LbMdPaintSystem0.TabIndex = 208
        Me.LbMdPaintSystem0.Text = "Drive Paint System"
        Me.LbMdPaintSystem0.Visible = False
        '
        'CbFlange1
        '
        Me.CbFlange1.CausesValidation = False
        Me.CbFlange1.FormattingEnabled = True
        Me.CbFlange1.Location = New System.Drawing.Point(201, 170)
        Me.CbFlange1.MaxDropDownItems = 20
        Me.CbFlange1.Name = "CbFlange1"
        Me.CbFlange1.Size = New System.Drawing.Size(149, 28)
        Me.CbFlange1.TabIndex = 9
        '
        'CbFlange2
        '
        Me.CbFlange2.CausesValidation = False
        Me.CbFlange2.FormattingEnabled = True
        Me.CbFlange2.Location = New System.Drawing.Point(361, 170)
        Me.CbFlange2.MaxDropDownItems = 20
        Me.CbFlange2.Name = "CbFlange2"
        Me.CbFlange2.Size = New System.Drawing.Size(149, 28)
        Me.CbFlange2.TabIndex = 33
        '
        'CbFlange3
        '
        Me.CbFlange3.CausesValidation = False
        Me.CbFlange3.FormattingEnabled = True
        Me.CbFlange3.Location = New System.Drawing.Point(517, 170)
        Me.CbFlange3.MaxDropDownItems = 20
        Me.CbFlange3.Name = "CbFlange3"
        Me.CbFlange3.Size = New System.Drawing.Size(149, 28)
        Me.CbFlange3.TabIndex = 49
        '
        'CbFlange4
        '
        Me.CbFlange4.CausesValidation = False
        Me.CbFlange4.FormattingEnabled = True
        Me.CbFlange4.Location = New System.Drawing.Point(673, 170)
        Me.CbFlange4.MaxDropDownItems = 20
        Me.CbFlange4.Name = "CbFlange4"
        Me.CbFlange4.Size = New System.Drawing.Size(149, 28)
        Me.CbFlange4.TabIndex = 65
        '
        'CbFlangeRating1
        '
        Me.CbFlangeRating1.CausesValidation = False
        Me.CbFlangeRating1.FormattingEnabled = True
        Me.CbFlangeRating1.Location = New System.Drawing.Point(201, 203)
        Me.CbFlangeRating1.MaxDropDownItems = 20
        Me.CbFlangeRating1.Name = "CbFlangeRating1"
        Me.CbFlangeRating1.Size = New System.Drawing.Size(149, 28)
        Me.CbFlangeRating1.TabIndex = 10
        '
        'TbDriveNote2
        '
        Me.TbDriveNote2.Location = New System.Drawing.Point(361, 236)
        Me.TbDriveNote2.Name = "TbDriveNote2"
        Me.TbDriveNote2.Size = New System.Drawing.Size(149, 27)
        Me.TbDriveNote2.TabIndex = 35
        '
        'TbDriveNote3
        '
        Me.TbDriveNote3.Location = New System.Drawing.Point(517, 236)
        Me.TbDriveNote3.Name = "TbDriveNote3"
        Me.TbDriveNote3.Size = New System.Drawing.Size(149, 27)
        Me.TbDriveNote3.TabIndex = 51
        '
        'TbDriveNote4
        '
        Me.TbDriveNote4.Location = New System.Drawing.Point(673, 236)
        Me.TbDriveNote4.Name = "TbDriveNote4"
        Me.TbDriveNote4.Size = New System.Drawing.Size(149, 27)
        Me.TbDriveNote4.TabIndex = 67
        '
        'CbFlangeRating2
        '
        Me.CbFlangeRating2.CausesValidation = False
        Me.CbFlangeRating2.FormattingEnabled = True
        Me.CbFlangeRating2.Location = New System.Drawing.Point(361, 203)
        Me.CbFlangeRating2.MaxDropDownItems = 20
        Me.CbFlangeRating2.Name = "CbFlangeRating2"
        Me.CbFlangeRating2.Size = New System.Drawing.Size(149, 28)
        Me.CbFlangeRating2.TabIndex = 34
        '
        'CbFlangeRating3
        '
        Me.CbFlangeRating3.CausesValidation = False
        Me.CbFlangeRating3.FormattingEnabled = True
        Me.CbFlangeRating3.Location = New System.Drawing.Point(517, 203)
        Me.CbFlangeRating3.MaxDropDownItems = 20
        Me.CbFlangeRating3.Name = "CbFlangeRating3"
        Me.CbFlangeRating3.Size = New System.Drawing.Size(149, 28)
        Me.CbFlangeRating3.TabIndex = 50
        '
        'CbFlangeRating4
        '
        Me.CbFlangeRating4.CausesValidation = False
        Me.CbFlangeRating4.FormattingEnabled = True
        Me.CbFlangeRating4.Location = New System.Drawing.Point(673, 203)
        Me.CbFlangeRating4.MaxDropDownItems = 20
        Me.CbFlangeRating4.Name = "CbFlangeRating4"
        Me.CbFlangeRating4.Size = New System.Drawing.Size(149, 28)
        Me.CbFlangeRating4.TabIndex = 66
        '
        'LbMdMotorSpeed1
        '
        Me.LbMdMotorSpeed1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LbMdMotorSpeed1.AutoSize = True
        Me.LbMdMotorSpeed1.Location = New System.Drawing.Point(91, 272)
        Me.LbMdMotorSpeed1.Name = "LbMdMotorSpeed1"
        Me.LbMdMotorSpeed1.Size = New System.Drawing.Size(104, 20)
        Me.LbMdMotorSpeed1.TabIndex = 228
        Me.LbMdMotorSpeed1.Text = "Speed Control"
        Me.LbMdMotorSpeed1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LbMdSpeedRange1
        '
        Me.LbMdSpeedRange1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LbMdSpeedRange1.AutoSize = True
        Me.LbMdSpeedRange1.Location = New System.Drawing.Point(53, 305)
        Me.LbMdSpeedRange1.Name = "LbMdSpeedRange1"
        Me.LbMdSpeedRange1.Size = New System.Drawing.Size(142, 20)
        Me.LbMdSpeedRange1.TabIndex = 229
        Me.LbMdSpeedRange1.Text = "Motor Speed Range"
        Me.LbMdSpeedRange1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LbMdVoltageHz1
        '
        Me.LbMdVoltageHz1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LbMdVoltageHz1.AutoSize = True
        Me.LbMdVoltageHz1.Location = New System.Drawing.Point(58, 338)
        Me.LbMdVoltageHz1.Name = "LbMdVoltageHz1"
        Me.LbMdVoltageHz1.Size = New System.Drawing.Size(137, 20)
        Me.LbMdVoltageHz1.TabIndex = 230
        Me.LbMdVoltageHz1.Text = "Motor Voltage / Hz"
        Me.LbMdVoltageHz1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LbMdMotorCover1
        '
        Me.LbMdMotorCover1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LbMdMotorCover1.AutoSize = True
        Me.LbMdMotorCover1.Location = New System.Drawing.Point(103, 371)
        Me.LbMdMotorCover1.Name = "LbMdMotorCover1"
        Me.LbMdMotorCover1.Size = New System.Drawing.Size(92, 20)
        Me.LbMdMotorCover1.TabIndex = 231
        Me.LbMdMotorCover1.Text = "Motor Cover"
        Me.LbMdMotorCover1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LbMdGearboxStyle1
        '
        Me.LbMdGearboxStyle1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LbMdGearboxStyle1.AutoSize = True
        Me.LbMdGearboxStyle1.Location = New System.Drawing.Point(94, 404)
        Me.LbMdGearboxStyle1.Name = "LbMdGearboxStyle1"
        Me.LbMdGearboxStyle1.Size = New System.Drawing.Size(101, 20)
        Me.LbMdGearboxStyle1.TabIndex = 232
        Me.LbMdGearboxStyle1.Text = "Gearbox Style"
        Me.LbMdGearboxStyle1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LbMdLubrication1
        '
        Me.LbMdLubrication1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LbMdLubrication1.AutoSize = True
        Me.LbMdLubrication1.Location = New System.Drawing.Point(52, 437)
        Me.LbMdLubrication1.Name = "LbMdLubrication1"
        Me.LbMdLubrication1.Size = New System.Drawing.Size(143, 20)
        Me.LbMdLubrication1.TabIndex = 233
        Me.LbMdLubrication1.Text = "Gearbox Lubrication"
        Me.LbMdLubrication1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LbMdPaintSystem1
        '
        Me.LbMdPaintSystem1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LbMdPaintSystem1.AutoSize = True
        Me.LbMdPaintSystem1.Location = New System.Drawing.Point(64, 470)
        Me.LbMdPaintSystem1.Name = "LbMdPaintSystem1"
        Me.LbMdPaintSystem1.Size = New System.Drawing.Size(131, 20)
        Me.LbMdPaintSystem1.TabIndex = 234
        Me.LbMdPaintSystem1.Text = "Drive Paint System"
        Me.LbMdPaintSystem1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LbMdColor1
        '
        Me.LbMdColor1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LbMdColor1.AutoSize = True
        Me.LbMdColor1.Location = New System.Drawing.Point(111, 503)
        Me.LbMdColor1.Name = "LbMdColor1"
        Me.LbMdColor1.Size = New System.Drawing.Size(84, 20)
        Me.LbMdColor1.TabIndex = 235
        Me.LbMdColor1.Text = "Drive Color"
        Me.LbMdColor1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CbMdMotorSpeed1
        '
        Me.CbMdMotorSpeed1.CausesValidation = False
        Me.CbMdMotorSpeed1.FormattingEnabled = True
        Me.CbMdMotorSpeed1.Location = New System.Drawing.Point(201, 269)
        Me.CbMdMotorSpeed1.Name = "CbMdMotorSpeed1"
        Me.CbMdMotorSpeed1.Size = New System.Drawing.Size(149, 28)
        Me.CbMdMotorSpeed1.TabIndex = 20
        '
        'CbMdVoltageHz1
        '
        Me.CbMdVoltageHz1.CausesValidation = False
        Me.CbMdVoltageHz1.FormattingEnabled = True
        Me.CbMdVoltageHz1.Location = New System.Drawing.Point(201, 335)
        Me.CbMdVoltageHz1.MaxDropDownItems = 20
        Me.CbMdVoltageHz1.Name = "CbMdVoltageHz1"
        Me.CbMdVoltageHz1.Size = New System.Drawing.Size(149, 28)
        Me.CbMdVoltageHz1.TabIndex = 22
        '
        'CbMdGearboxStyle1
        '
        Me.CbMdGearboxStyle1.CausesValidation = False
        Me.CbMdGearboxStyle1.FormattingEnabled = True
        Me.CbMdGearboxStyle1.Location = New System.Drawing.Point(201, 401)
        Me.CbMdGearboxStyle1.MaxDropDownItems = 20
        Me.CbMdGearboxStyle1.Name = "CbMdGearboxStyle1"
        Me.CbMdGearboxStyle1.Size = New System.Drawing.Size(149, 28)
        Me.CbMdGearboxStyle1.TabIndex = 24
        '
        'CbMdLubrication1
        '
        Me.CbMdLubrication1.CausesValidation = False
        Me.CbMdLubrication1.FormattingEnabled = True
        Me.CbMdLubrication1.Location = New System.Drawing.Point(201, 434)
        Me.CbMdLubrication1.Name = "CbMdLubrication1"
        Me.CbMdLubrication1.Size = New System.Drawing.Size(149, 28)
        Me.CbMdLubrication1.TabIndex = 25
        '
        'CbMdPaintSystem1
        '
        Me.CbMdPaintSystem1.CausesValidation = False
        Me.CbMdPaintSystem1.FormattingEnabled = True
        Me.CbMdPaintSystem1.Location = New System.Drawing.Point(201, 467)
        Me.CbMdPaintSystem1.MaxDropDownItems = 20
        Me.CbMdPaintSystem1.Name = "CbMdPaintSystem1"
        Me.CbMdPaintSystem1.Size = New System.Drawing.Size(149, 28)
        Me.CbMdPaintSystem1.TabIndex = 26
        '
        'CbMdColor1
        '
        Me.CbMdColor1.CausesValidation = False
        Me.CbMdColor1.FormattingEnabled = True
        Me.CbMdColor1.Location = New System.Drawing.Point(201, 500)
        Me.CbMdColor1.MaxDropDownItems = 20
        Me.CbMdColor1.Name = "CbMdColor1"
        Me.CbMdColor1.Size = New System.Drawing.Size(149, 28)
        Me.CbMdColor1.TabIndex = 27
        '
        'CbMdMotorSpeed2
        '
        Me.CbMdMotorSpeed2.CausesValidation = False
        Me.CbMdMotorSpeed2.FormattingEnabled = True
        Me.CbMdMotorSpeed2.Location = New System.Drawing.Point(361, 269)
        Me.CbMdMotorSpeed2.Name = "CbMdMotorSpeed2"
        Me.CbMdMotorSpeed2.Size = New System.Drawing.Size(149, 28)
        Me.CbMdMotorSpeed2.TabIndex = 36
        '
        'CbMdVoltageHz2
        '
        Me.CbMdVoltageHz2.CausesValidation = False
        Me.CbMdVoltageHz2.FormattingEnabled = True
        Me.CbMdVoltageHz2.Location = New System.Drawing.Point(361, 335)
        Me.CbMdVoltageHz2.MaxDropDownItems = 20
        Me.CbMdVoltageHz2.Name = "CbMdVoltageHz2"
        Me.CbMdVoltageHz2.Size = New System.Drawing.Size(149, 28)
        Me.CbMdVoltageHz2.TabIndex = 38
        '
        'CbMdMotorCover2
        '
        Me.CbMdMotorCover2.CausesValidation = False
        Me.CbMdMotorCover2.FormattingEnabled = True
        Me.CbMdMotorCover2.Location = New System.Drawing.Point(361, 368)
        Me.CbMdMotorCover2.MaxDropDownItems = 20
        Me.CbMdMotorCover2.Name = "CbMdMotorCover2"
        Me.CbMdMotorCover2.Size = New System.Drawing.Size(149, 28)
        Me.CbMdMotorCover2.TabIndex = 39
        '
        'CbMdGearboxStyle2
        '
        Me.CbMdGearboxStyle2.CausesValidation = False
        Me.CbMdGearboxStyle2.FormattingEnabled = True
        Me.CbMdGearboxStyle2.Location = New System.Drawing.Point(361, 401)
        Me.CbMdGearboxStyle2.MaxDropDownItems = 20
        Me.CbMdGearboxStyle2.Name = "CbMdGearboxStyle2"
        Me.CbMdGearboxStyle2.Size = New System.Drawing.Size(149, 28)
        Me.CbMdGearboxStyle2.TabIndex = 40
        '
        'CbMdLubrication2
        '
        Me.CbMdLubrication2.CausesValidation = False
        Me.CbMdLubrication2.FormattingEnabled = True
        Me.CbMdLubrication2.Location = New System.Drawing.Point(361, 434)
        Me.CbMdLubrication2.Name = "CbMdLubrication2"
        Me.CbMdLubrication2.Size = New System.Drawing.Size(149, 28)
        Me.CbMdLubrication2.TabIndex = 41
        '
        'CbMdPaintSystem2
        '
        Me.CbMdPaintSystem2.CausesValidation = False
        Me.CbMdPaintSystem2.FormattingEnabled = True
        Me.CbMdPaintSystem2.Location = New System.Drawing.Point(361, 467)
        Me.CbMdPaintSystem2.MaxDropDownItems = 20
        Me.CbMdPaintSystem2.Name = "CbMdPaintSystem2"
        Me.CbMdPaintSystem2.Size = New System.Drawing.Size(149, 28)
        Me.CbMdPaintSystem2.TabIndex = 42
        '
        'CbMdColor2
        '
        Me.CbMdColor2.CausesValidation = False
        Me.CbMdColor2.FormattingEnabled = True
        Me.CbMdColor2.Location = New System.Drawing.Point(361, 500)
        Me.CbMdColor2.MaxDropDownItems = 20
        Me.CbMdColor2.Name = "CbMdColor2"
        Me.CbMdColor2.Size = New System.Drawing.Size(149, 28)
        Me.CbMdColor2.TabIndex = 43
        '
        'CbMdMotorSpeed3
        '
        Me.CbMdMotorSpeed3.CausesValidation = False
        Me.CbMdMotorSpeed3.FormattingEnabled = True
        Me.CbMdMotorSpeed3.Location = New System.Drawing.Point(517, 269)
        Me.CbMdMotorSpeed3.Name = "CbMdMotorSpeed3"
        Me.CbMdMotorSpeed3.Size = New System.Drawing.Size(149, 28)
        Me.CbMdMotorSpeed3.TabIndex = 52
        '
        'CbMdVoltageHz3
        '
        Me.CbMdVoltageHz3.CausesValidation = False
        Me.CbMdVoltageHz3.FormattingEnabled = True
        Me.CbMdVoltageHz3.Location = New System.Drawing.Point(517, 335)
        Me.CbMdVoltageHz3.MaxDropDownItems = 20
        Me.CbMdVoltageHz3.Name = "CbMdVoltageHz3"
        Me.CbMdVoltageHz3.Size = New System.Drawing.Size(149, 28)
        Me.CbMdVoltageHz3.TabIndex = 54
        '
        'CbMdMotorCover3
        '
        Me.CbMdMotorCover3.CausesValidation = False
        Me.CbMdMotorCover3.FormattingEnabled = True
        Me.CbMdMotorCover3.Location = New System.Drawing.Point(517, 368)
        Me.CbMdMotorCover3.MaxDropDownItems = 20
        Me.CbMdMotorCover3.Name = "CbMdMotorCover3"
        Me.CbMdMotorCover3.Size = New System.Drawing.Size(149, 28)
        Me.CbMdMotorCover3.TabIndex = 55
        '
        'CbMdGearboxStyle3
        '
        Me.CbMdGearboxStyle3.CausesValidation = False
        Me.CbMdGearboxStyle3.FormattingEnabled = True
        Me.CbMdGearboxStyle3.Location = New System.Drawing.Point(517, 401)
        Me.CbMdGearboxStyle3.MaxDropDownItems = 20
        Me.CbMdGearboxStyle3.Name = "CbMdGearboxStyle3"
        Me.CbMdGearboxStyle3.Size = New System.Drawing.Size(149, 28)
        Me.CbMdGearboxStyle3.TabIndex = 56
        '
        'CbMdLubrication3
        '
        Me.CbMdLubrication3.CausesValidation = False
        Me.CbMdLubrication3.FormattingEnabled = True
        Me.CbMdLubrication3.Location = New System.Drawing.Point(517, 434)
        Me.CbMdLubrication3.Name = "CbMdLubrication3"
        Me.CbMdLubrication3.Size = New System.Drawing.Size(149, 28)
        Me.CbMdLubrication3.TabIndex = 57
        '
        'CbMdPaintSystem3
        '
        Me.CbMdPaintSystem3.CausesValidation = False
        Me.CbMdPaintSystem3.FormattingEnabled = True
        Me.CbMdPaintSystem3.Location = New System.Drawing.Point(517, 467)
        Me.CbMdPaintSystem3.MaxDropDownItems = 20
        Me.CbMdPaintSystem3.Name = "CbMdPaintSystem3"
        Me.CbMdPaintSystem3.Size = New System.Drawing.Size(149, 28)
        Me.CbMdPaintSystem3.TabIndex = 58
        '
        'CbMdColor3
        '
        Me.CbMdColor3.CausesValidation = False
        Me.CbMdColor3.FormattingEnabled = True
        Me.CbMdColor3.Location = New System.Drawing.Point(517, 500)
        Me.CbMdColor3.MaxDropDownItems = 20
        Me.CbMdColor3.Name = "CbMdColor3"
        Me.CbMdColor3.Size = New System.Drawing.Size(149, 28)
        Me.CbMdColor3.TabIndex = 59
        '
        'CbMdMotorSpeed4
        '
        Me.CbMdMotorSpeed4.CausesValidation = False
        Me.CbMdMotorSpeed4.FormattingEnabled = True
        Me.CbMdMotorSpeed4.Location = New System.Drawing.Point(673, 269)
        Me.CbMdMotorSpeed4.Name = "CbMdMotorSpeed4"
        Me.CbMdMotorSpeed4.Size = New System.Drawing.Size(149, 28)
        Me.CbMdMotorSpeed4.TabIndex = 68
        '
        'CbMdVoltageHz4
        '
        Me.CbMdVoltageHz4.CausesValidation = False
        Me.CbMdVoltageHz4.FormattingEnabled = True
        Me.CbMdVoltageHz4.Location = New System.Drawing.Point(673, 335)
        Me.CbMdVoltageHz4.MaxDropDownItems = 20
        Me.CbMdVoltageHz4.Name = "CbMdVoltageHz4"
        Me.CbMdVoltageHz4.Size = New System.Drawing.Size(149, 28)
        Me.CbMdVoltageHz4.TabIndex = 70
        '
        'CbMdMotorCover4
        '
        Me.CbMdMotorCover4.CausesValidation = False
        Me.CbMdMotorCover4.FormattingEnabled = True
        Me.CbMdMotorCover4.Location = New System.Drawing.Point(673, 368)
        Me.CbMdMotorCover4.MaxDropDownItems = 20
        Me.CbMdMotorCover4.Name = "CbMdMotorCover4"
        Me.CbMdMotorCover4.Size = New System.Drawing.Size(149, 28)
        Me.CbMdMotorCover4.TabIndex = 71
        '
        'CbMdGearboxStyle4
        '
        Me.CbMdGearboxStyle4.CausesValidation = False
        Me.CbMdGearboxStyle4.FormattingEnabled = True
        Me.CbMdGearboxStyle4.Location = New System.Drawing.Point(673, 401)
        Me.CbMdGearboxStyle4.MaxDropDownItems = 20
        Me.CbMdGearboxStyle4.Name = "CbMdGearboxStyle4"
        Me.CbMdGearboxStyle4.Size = New System.Drawing.Size(149, 28)
        Me.CbMdGearboxStyle4.TabIndex = 72
        '
        'CbMdLubrication4
        '
        Me.CbMdLubrication4.CausesValidation = False
        Me.CbMdLubrication4.FormattingEnabled = True
        Me.CbMdLubrication4.Location = New System.Drawing.Point(673, 434)
        Me.CbMdLubrication4.Name = "CbMdLubrication4"
        Me.CbMdLubrication4.Size = New System.Drawing.Size(149, 28)
        Me.CbMdLubrication4.TabIndex = 73
        '
        'CbMdPaintSystem4
        '
        Me.CbMdPaintSystem4.CausesValidation = False
        Me.CbMdPaintSystem4.FormattingEnabled = True
        Me.CbMdPaintSystem4.Location = New System.Drawing.Point(673, 467)
        Me.CbMdPaintSystem4.MaxDropDownItems = 20
        Me.CbMdPaintSystem4.Name = "CbMdPaintSystem4"
        Me.CbMdPaintSystem4.Size = New System.Drawing.Size(149, 28)
        Me.CbMdPaintSystem4.TabIndex = 74
        '
        'CbMdColor4
        '
        Me.CbMdColor4.CausesValidation = False
        Me.CbMdColor4.FormattingEnabled = True
        Me.CbMdColor4.Location = New System.Drawing.Point(673, 500)
        Me.CbMdColor4.MaxDropDownItems = 20
        Me.CbMdColor4.Name = "CbMdColor4"
        Me.CbMdColor4.Size = New System.Drawing.Size(149, 28)
        Me.CbMdColor4.TabIndex = 75
        '
        'TbMdSpeedRange1
        '
        Me.TbMdSpeedRange1.Location = New System.Drawing.Point(201, 302)
        Me.TbMdSpeedRange1.Name = "TbMdSpeedRange1"
        Me.TbMdSpeedRange1.Size = New System.Drawing.Size(149, 27)
        Me.TbMdSpeedRange1.TabIndex = 21
        '
        'TbMdSpeedRange2
        '
        Me.TbMdSpeedRange2.Location = New System.Drawing.Point(361, 302)
        Me.TbMdSpeedRange2.Name = "TbMdSpeedRange2"
        Me.TbMdSpeedRange2.Size = New System.Drawing.Size(149, 27)
        Me.TbMdSpeedRange2.TabIndex = 37
        '
        'TbMdSpeedRange3
        '
        Me.TbMdSpeedRange3.Location = New System.Drawing.Point(517, 302)
        Me.TbMdSpeedRange3.Name = "TbMdSpeedRange3"
        Me.TbMdSpeedRange3.Size = New System.Drawing.Size(149, 27)
        Me.TbMdSpeedRange3.TabIndex = 53
        '
        'TbMdSpeedRange4
        '
        Me.TbMdSpeedRange4.Location = New System.Drawing.Point(673, 302)
        Me.TbMdSpeedRange4.Name = "TbMdSpeedRange4"
        Me.TbMdSpeedRange4.Size = New System.Drawing.Size(149, 27)
        Me.TbMdSpeedRange4.TabIndex = 69
        '
        'LbMDrive2
        '
        Me.LbMDrive2.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.LbMDrive2.AutoSize = True
        Me.LbMDrive2.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LbMDrive2.Location = New System.Drawing.Point(363, 16)
        Me.LbMDrive2.Name = "LbMDrive2"
        Me.LbMDrive2.Size = New System.Drawing.Size(56, 20)
        Me.LbMDrive2.TabIndex = 159
        Me.LbMDrive2.Text = "Drive 2"
        '
        'LbMDrive3
        '
        Me.LbMDrive3.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.LbMDrive3.AutoSize = True
        Me.LbMDrive3.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LbMDrive3.Location = New System.Drawing.Point(519, 16)
        Me.LbMDrive3.Name = "LbMDrive3"
        Me.LbMDrive3.Size = New System.Drawing.Size(56, 20)
        Me.LbMDrive3.TabIndex = 160
        Me.LbMDrive3.Text = "Drive 3"
        '
        'LbMDrive4
        '
        Me.LbMDrive4.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.LbMDrive4.AutoSize = True
        Me.LbMDrive4.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LbMDrive4.Location = New System.Drawing.Point(676, 16)
        Me.LbMDrive4.Name = "LbMDrive4"
        Me.LbMDrive4.Size = New System.Drawing.Size(56, 20)
        Me.LbMDrive4.TabIndex = 161
        Me.LbMDrive4.Text = "Drive 4"
        '
        'BtnCopyPasteMechanical
        '
        Me.BtnCopyPasteMechanical.Location = New System.Drawing.Point(647, 6)
        Me.BtnCopyPasteMechanical.Name = "BtnCopyPasteMechanical"
        Me.BtnCopyPasteMechanical.Size = New System.Drawing.Size(119, 32)
        Me.BtnCopyPasteMechanical.TabIndex = 104
        Me.BtnCopyPasteMechanical.Text = "Copy/Paste"
        Me.BtnCopyPasteMechanical.UseVisualStyleBackColor = True
        '
        'CkAdditionalTechnicalData
        '
        Me.CkAdditionalTechnicalData.AutoSize = True
        Me.CkAdditionalTechnicalData.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.CkAdditionalTechnicalData.Location = New System.Drawing.Point(225, 11)
        Me.CkAdditionalTechnicalData.Name = "CkAdditionalTechnicalData"
        Me.CkAdditionalTechnicalData.Size = New System.Drawing.Size(170, 24)
        Me.CkAdditionalTechnicalData.TabIndex = 1
        Me.CkAdditionalTechnicalData.Text = "Drive Technical Data"
        Me.CkAdditionalTechnicalData.UseVisualStyleBackColor = True
        '
        'CkDetailedMechanical
        '
        Me.CkDetailedMechanical.AutoSize = True
        Me.CkDetailedMechanical.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.CkDetailedMechanical.Location = New System.Drawing.Point(17, 11)
        Me.CkDetailedMechanical.Name = "CkDetailedMechanical"
        Me.CkDetailedMechanical.Size = New System.Drawing.Size(158, 24)
        Me.CkDetailedMechanical.TabIndex = 0
        Me.CkDetailedMechanical.Text = "Mechanical Design"
        Me.CkDetailedMechanical.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(780, 6)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(96, 32)
        Me.Button12.TabIndex = 103
        Me.Button12.Text = "Results"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button1Drive
        '
        Me.Button1Drive.Location = New System.Drawing.Point(539, 6)
        Me.Button1Drive.Name = "Button1Drive"
        Me.Button1Drive.Size = New System.Drawing.Size(96, 32)
        Me.Button1Drive.TabIndex = 102
        Me.Button1Drive.Text = "Drive"
        Me.Button1Drive.UseVisualStyleBackColor = True
        Me.Button1Drive.Visible = False
        '
        'GBwettedparts
        '
        Me.GBwettedparts.Controls.Add(Me.TlpWettedParts2)
        Me.GBwettedparts.Controls.Add(Me.TlpWettedParts1)
        Me.GBwettedparts.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.GBwettedparts.Location = New System.Drawing.Point(3, 355)
        Me.GBwettedparts.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.GBwettedparts.Name = "GBwettedparts"
        Me.GBwettedparts.Size = New System.Drawing.Size(873, 151)
        Me.GBwettedparts.TabIndex = 76
        Me.GBwettedparts.TabStop = False
        Me.GBwettedparts.Text = "Wetted Parts"
        Me.GBwettedparts.Visible = False
        '
        'TlpWettedParts2
        '
        Me.TlpWettedParts2.ColumnCount = 4
        Me.TlpWettedParts2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpWettedParts2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.178478!))
        Me.TlpWettedParts2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.792651!))
        Me.TlpWettedParts2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.212597!))
        Me.TlpWettedParts2.Controls.Add(Me.LbMdWetPartsNote, 2, 0)
        Me.TlpWettedParts2.Controls.Add(Me.LbMdSurfaceFinish, 0, 0)
        Me.TlpWettedParts2.Controls.Add(Me.CbMdSurfaceFinish, 1, 0)
        Me.TlpWettedParts2.Controls.Add(Me.TbMdWettedPartsNote, 3, 0)
        Me.TlpWettedParts2.Location = New System.Drawing.Point(16, 103)
        Me.TlpWettedParts2.Margin = New System.Windows.Forms.Padding(0)
        Me.TlpWettedParts2.Name = "TlpWettedParts2"
        Me.TlpWettedParts2.RowCount = 1
        Me.TlpWettedParts2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpWettedParts2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpWettedParts2.Size = New System.Drawing.Size(827, 35)
        Me.TlpWettedParts2.TabIndex = 83
        '
        'LbMdWetPartsNote
        '
        Me.LbMdWetPartsNote.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbMdWetPartsNote.AutoSize = True
        Me.LbMdWetPartsNote.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbMdWetPartsNote.Location = New System.Drawing.Point(375, 3)
        Me.LbMdWetPartsNote.Margin = New System.Windows.Forms.Padding(3)
        Me.LbMdWetPartsNote.Name = "LbMdWetPartsNote"
        Me.LbMdWetPartsNote.Size = New System.Drawing.Size(42, 20)
        Me.LbMdWetPartsNote.TabIndex = 5
        Me.LbMdWetPartsNote.Text = "Note"
        Me.LbMdWetPartsNote.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LbMdSurfaceFinish
        '
        Me.LbMdSurfaceFinish.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbMdSurfaceFinish.AutoSize = True
        Me.LbMdSurfaceFinish.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbMdSurfaceFinish.Location = New System.Drawing.Point(63, 3)
        Me.LbMdSurfaceFinish.Margin = New System.Windows.Forms.Padding(3)
        Me.LbMdSurfaceFinish.Name = "LbMdSurfaceFinish"
        Me.LbMdSurfaceFinish.Size = New System.Drawing.Size(99, 20)
        Me.LbMdSurfaceFinish.TabIndex = 3
        Me.LbMdSurfaceFinish.Text = "Surface Finish"
        Me.LbMdSurfaceFinish.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CbMdSurfaceFinish
        '
        Me.CbMdSurfaceFinish.CausesValidation = False
        Me.CbMdSurfaceFinish.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.CbMdSurfaceFinish.FormattingEnabled = True
        Me.CbMdSurfaceFinish.Location = New System.Drawing.Point(168, 3)
        Me.CbMdSurfaceFinish.MaxDropDownItems = 20
        Me.CbMdSurfaceFinish.Name = "CbMdSurfaceFinish"
        Me.CbMdSurfaceFinish.Size = New System.Drawing.Size(173, 28)
        Me.CbMdSurfaceFinish.TabIndex = 84
        '
        'TbMdWettedPartsNote
        '
        Me.TbMdWettedPartsNote.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.TbMdWettedPartsNote.Location = New System.Drawing.Point(423, 3)
        Me.TbMdWettedPartsNote.Name = "TbMdWettedPartsNote"
        Me.TbMdWettedPartsNote.Size = New System.Drawing.Size(370, 27)
        Me.TbMdWettedPartsNote.TabIndex = 85
        '
        'TlpWettedParts1
        '
        Me.TlpWettedParts1.ColumnCount = 5
        Me.TlpWettedParts1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.987951!))
        Me.TlpWettedParts1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.626507!))
        Me.TlpWettedParts1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.457831!))
        Me.TlpWettedParts1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.653442!))
        Me.TlpWettedParts1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.586931!))
        Me.TlpWettedParts1.Controls.Add(Me.CB008wettedmaterial, 0, 1)
        Me.TlpWettedParts1.Controls.Add(Me.LbWPdensity, 1, 0)
        Me.TlpWettedParts1.Controls.Add(Me.Label41WettedPartsMaterial, 0, 0)
        Me.TlpWettedParts1.Controls.Add(Me.TbWPdensity, 1, 1)
        Me.TlpWettedParts1.Controls.Add(Me.TbWPtensile, 4, 1)
        Me.TlpWettedParts1.Controls.Add(Me.TbWPelasticity, 2, 1)
        Me.TlpWettedParts1.Controls.Add(Me.TbWPYield, 3, 1)
        Me.TlpWettedParts1.Controls.Add(Me.LbWPyield, 3, 0)
        Me.TlpWettedParts1.Controls.Add(Me.LbWPtensile, 4, 0)
        Me.TlpWettedParts1.Controls.Add(Me.LbWPelasticity, 2, 0)
        Me.TlpWettedParts1.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.TlpWettedParts1.Location = New System.Drawing.Point(10, 22)
        Me.TlpWettedParts1.Margin = New System.Windows.Forms.Padding(0)
        Me.TlpWettedParts1.Name = "TlpWettedParts1"
        Me.TlpWettedParts1.RowCount = 2
        Me.TlpWettedParts1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TlpWettedParts1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TlpWettedParts1.Size = New System.Drawing.Size(857, 70)
        Me.TlpWettedParts1.TabIndex = 77
        '
        'CB008wettedmaterial
        '
        Me.CB008wettedmaterial.CausesValidation = False
        Me.CB008wettedmaterial.FormattingEnabled = True
        Me.CB008wettedmaterial.Items.AddRange(New Object() {"Carbon Steel", "Stainless 304", "Stainless 304L", "Stainless 316", "Stainless 316L", "Stainless A2", "Stainless A4", "Alloy 20", "Glass Lined Steel", "Hastelloy B", "Hastelloy C", "Inconel 600", "Monel 400", "Nickel 200", "Titanium"})
        Me.CB008wettedmaterial.Location = New System.Drawing.Point(3, 36)
        Me.CB008wettedmaterial.MaxDropDownItems = 30
        Me.CB008wettedmaterial.Name = "CB008wettedmaterial"
        Me.CB008wettedmaterial.Size = New System.Drawing.Size(211, 28)
        Me.CB008wettedmaterial.TabIndex = 82
        Me.CB008wettedmaterial.Text = "Stainless Steel"
        '
        'LbWPdensity
        '
        Me.LbWPdensity.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LbWPdensity.AutoEllipsis = True
        Me.LbWPdensity.AutoSize = True
        Me.LbWPdensity.Location = New System.Drawing.Point(233, 6)
        Me.LbWPdensity.Name = "LbWPdensity"
        Me.LbWPdensity.Size = New System.Drawing.Size(115, 20)
        Me.LbWPdensity.TabIndex = 1
        Me.LbWPdensity.Text = "Density (kg/m3)"
        '
        'Label41WettedPartsMaterial
        '
        Me.Label41WettedPartsMaterial.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label41WettedPartsMaterial.AutoSize = True
        Me.Label41WettedPartsMaterial.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label41WettedPartsMaterial.Location = New System.Drawing.Point(3, 8)
        Me.Label41WettedPartsMaterial.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label41WettedPartsMaterial.Name = "Label41WettedPartsMaterial"
        Me.Label41WettedPartsMaterial.Size = New System.Drawing.Size(64, 20)
        Me.Label41WettedPartsMaterial.TabIndex = 56
        Me.Label41WettedPartsMaterial.Text = "Material"
        '
        'TbWPdensity
        '
        Me.TbWPdensity.Location = New System.Drawing.Point(233, 36)
        Me.TbWPdensity.Name = "TbWPdensity"
        Me.TbWPdensity.Size = New System.Drawing.Size(100, 27)
        Me.TbWPdensity.TabIndex = 78
        '
        'TbWPtensile
        '
        Me.TbWPtensile.Location = New System.Drawing.Point(674, 36)
        Me.TbWPtensile.Name = "TbWPtensile"
        Me.TbWPtensile.Size = New System.Drawing.Size(100, 27)
        Me.TbWPtensile.TabIndex = 81
        '
        'TbWPelasticity
        '
        Me.TbWPelasticity.Location = New System.Drawing.Point(375, 36)
        Me.TbWPelasticity.Name = "TbWPelasticity"
        Me.TbWPelasticity.Size = New System.Drawing.Size(100, 27)
        Me.TbWPelasticity.TabIndex = 79
        '
        'TbWPYield
        '
        Me.TbWPYield.Location = New System.Drawing.Point(498, 36)
        Me.TbWPYield.Name = "TbWPYield"
        Me.TbWPYield.Size = New System.Drawing.Size(100, 27)
        Me.TbWPYield.TabIndex = 80
        '
        'LbWPyield
        '
        Me.LbWPyield.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LbWPyield.AutoEllipsis = True
        Me.LbWPyield.AutoSize = True
        Me.LbWPyield.Location = New System.Drawing.Point(498, 6)
        Me.LbWPyield.Name = "LbWPyield"
        Me.LbWPyield.Size = New System.Drawing.Size(152, 20)
        Me.LbWPyield.TabIndex = 2
        Me.LbWPyield.Text = "Max Shear Stress (Psi)"
        '
        'LbWPtensile
        '
        Me.LbWPtensile.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LbWPtensile.AutoEllipsis = True
        Me.LbWPtensile.AutoSize = True
        Me.LbWPtensile.Location = New System.Drawing.Point(674, 6)
        Me.LbWPtensile.Name = "LbWPtensile"
        Me.LbWPtensile.Size = New System.Drawing.Size(160, 20)
        Me.LbWPtensile.TabIndex = 3
        Me.LbWPtensile.Text = "Max Tensile Stress (Psi)"
        '
        'LbWPelasticity
        '
        Me.LbWPelasticity.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LbWPelasticity.AutoEllipsis = True
        Me.LbWPelasticity.AutoSize = True
        Me.LbWPelasticity.Location = New System.Drawing.Point(375, 6)
        Me.LbWPelasticity.Name = "LbWPelasticity"
        Me.LbWPelasticity.Size = New System.Drawing.Size(96, 20)
        Me.LbWPelasticity.TabIndex = 4
        Me.LbWPelasticity.Text = "Elasticity (Pa)"
        '
        'Gbimpellers
        '
        Me.Gbimpellers.Controls.Add(Me.TlpImpWeightSetting)
        Me.Gbimpellers.Controls.Add(Me.TableImpWeights)
        Me.Gbimpellers.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Gbimpellers.Location = New System.Drawing.Point(4, 512)
        Me.Gbimpellers.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.Gbimpellers.Name = "Gbimpellers"
        Me.Gbimpellers.Size = New System.Drawing.Size(872, 120)
        Me.Gbimpellers.TabIndex = 86
        Me.Gbimpellers.TabStop = False
        Me.Gbimpellers.Text = "Impellers"
        Me.Gbimpellers.Visible = False
        '
        'TlpImpWeightSetting
        '
        Me.TlpImpWeightSetting.ColumnCount = 3
        Me.TlpImpWeightSetting.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 32.98611!))
        Me.TlpImpWeightSetting.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.527779!))
        Me.TlpImpWeightSetting.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.48611!))
        Me.TlpImpWeightSetting.Controls.Add(Me.Label48, 0, 0)
        Me.TlpImpWeightSetting.Controls.Add(Me.RbWeightCalculate, 1, 0)
        Me.TlpImpWeightSetting.Controls.Add(Me.RbWeightSpecify, 2, 0)
        Me.TlpImpWeightSetting.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.TlpImpWeightSetting.Location = New System.Drawing.Point(88, 22)
        Me.TlpImpWeightSetting.Margin = New System.Windows.Forms.Padding(0)
        Me.TlpImpWeightSetting.Name = "TlpImpWeightSetting"
        Me.TlpImpWeightSetting.RowCount = 1
        Me.TlpImpWeightSetting.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpImpWeightSetting.Size = New System.Drawing.Size(576, 32)
        Me.TlpImpWeightSetting.TabIndex = 87
        '
        'Label48
        '
        Me.Label48.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label48.Location = New System.Drawing.Point(66, 6)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(121, 20)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "Impeller Weights"
        '
        'RbWeightCalculate
        '
        Me.RbWeightCalculate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RbWeightCalculate.AutoSize = True
        Me.RbWeightCalculate.Checked = True
        Me.RbWeightCalculate.Location = New System.Drawing.Point(193, 4)
        Me.RbWeightCalculate.Name = "RbWeightCalculate"
        Me.RbWeightCalculate.Size = New System.Drawing.Size(84, 24)
        Me.RbWeightCalculate.TabIndex = 88
        Me.RbWeightCalculate.TabStop = True
        Me.RbWeightCalculate.Text = "Estimate"
        Me.RbWeightCalculate.UseVisualStyleBackColor = True
        '
        'RbWeightSpecify
        '
        Me.RbWeightSpecify.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RbWeightSpecify.AutoSize = True
        Me.RbWeightSpecify.Location = New System.Drawing.Point(317, 4)
        Me.RbWeightSpecify.Name = "RbWeightSpecify"
        Me.RbWeightSpecify.Size = New System.Drawing.Size(75, 24)
        Me.RbWeightSpecify.TabIndex = 89
        Me.RbWeightSpecify.Text = "Specify"
        Me.RbWeightSpecify.UseVisualStyleBackColor = True
        '
        'TableImpWeights
        '
        Me.TableImpWeights.ColumnCount = 9
        Me.TableImpWeights.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.789473!))
        Me.TableImpWeights.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.526318!))
        Me.TableImpWeights.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.526318!))
        Me.TableImpWeights.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.526318!))
        Me.TableImpWeights.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.526318!))
        Me.TableImpWeights.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.526318!))
        Me.TableImpWeights.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.526318!))
        Me.TableImpWeights.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.526318!))
        Me.TableImpWeights.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.526318!))
        Me.TableImpWeights.Controls.Add(Me.LbImp8, 8, 0)
        Me.TableImpWeights.Controls.Add(Me.TbImpWeight8, 8, 1)
        Me.TableImpWeights.Controls.Add(Me.LbImp7, 7, 0)
        Me.TableImpWeights.Controls.Add(Me.TbImpWeight7, 7, 1)
        Me.TableImpWeights.Controls.Add(Me.LbImp6, 6, 0)
        Me.TableImpWeights.Controls.Add(Me.TbImpWeight6, 6, 1)
        Me.TableImpWeights.Controls.Add(Me.LbImp5, 5, 0)
        Me.TableImpWeights.Controls.Add(Me.TbImpWeight5, 5, 1)
        Me.TableImpWeights.Controls.Add(Me.LbImp4, 4, 0)
        Me.TableImpWeights.Controls.Add(Me.TbImpWeight4, 4, 1)
        Me.TableImpWeights.Controls.Add(Me.LbImp3, 3, 0)
        Me.TableImpWeights.Controls.Add(Me.TbImpWeight3, 3, 1)
        Me.TableImpWeights.Controls.Add(Me.LbImp2, 2, 0)
        Me.TableImpWeights.Controls.Add(Me.TbImpWeight2, 2, 1)
        Me.TableImpWeights.Controls.Add(Me.LbImp1, 1, 0)
    End Sub

End Class
