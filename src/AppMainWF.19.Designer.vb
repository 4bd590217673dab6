Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart23()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AppMainWF))
        Label54PSDamount.AutoSize = True
        Label54PSDamount.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label54PSDamount.Location = New Point(3, 20)
        Label54PSDamount.Name = "Label54PSDamount"
        Label54PSDamount.Size = New Size(67, 20)
        Label54PSDamount.TabIndex = 0
        Label54PSDamount.Text = "Amount"
        ' 
        ' TB039amount01
        ' 
        TB039amount01.Location = New Point(3, 43)
        TB039amount01.Name = "TB039amount01"
        TB039amount01.Size = New Size(100, 27)
        TB039amount01.TabIndex = 91
        ' 
        ' TB040amount02
        ' 
        TB040amount02.Location = New Point(3, 83)
        TB040amount02.Name = "TB040amount02"
        TB040amount02.Size = New Size(100, 27)
        TB040amount02.TabIndex = 93
        ' 
        ' TB041amount03
        ' 
        TB041amount03.Location = New Point(3, 123)
        TB041amount03.Name = "TB041amount03"
        TB041amount03.Size = New Size(100, 27)
        TB041amount03.TabIndex = 95
        ' 
        ' TB042amount04
        ' 
        TB042amount04.Location = New Point(3, 163)
        TB042amount04.Name = "TB042amount04"
        TB042amount04.Size = New Size(100, 27)
        TB042amount04.TabIndex = 97
        ' 
        ' TB043amount04
        ' 
        TB043amount04.Location = New Point(3, 203)
        TB043amount04.Name = "TB043amount04"
        TB043amount04.Size = New Size(100, 27)
        TB043amount04.TabIndex = 99
        ' 
        ' TB044amount05
        ' 
        TB044amount05.Location = New Point(3, 243)
        TB044amount05.Name = "TB044amount05"
        TB044amount05.Size = New Size(100, 27)
        TB044amount05.TabIndex = 101
        ' 
        ' TB045amount06
        ' 
        TB045amount06.Location = New Point(3, 283)
        TB045amount06.Name = "TB045amount06"
        TB045amount06.Size = New Size(100, 27)
        TB045amount06.TabIndex = 103
        ' 
        ' TB046amount07
        ' 
        TB046amount07.Location = New Point(3, 323)
        TB046amount07.Name = "TB046amount07"
        TB046amount07.Size = New Size(100, 27)
        TB046amount07.TabIndex = 105
        ' 
        ' TB047amount08
        ' 
        TB047amount08.Location = New Point(3, 363)
        TB047amount08.Name = "TB047amount08"
        TB047amount08.Size = New Size(100, 27)
        TB047amount08.TabIndex = 107
        ' 
        ' TB048amount09
        ' 
        TB048amount09.Location = New Point(3, 403)
        TB048amount09.Name = "TB048amount09"
        TB048amount09.Size = New Size(100, 27)
        TB048amount09.TabIndex = 109
        ' 
        ' TlpSizeRangesD
        ' 
        TlpSizeRangesD.ColumnCount = 1
        TlpSizeRangesD.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 157F))
        TlpSizeRangesD.Controls.Add(Label53PSDdiameter, 0, 0)
        TlpSizeRangesD.Controls.Add(CB028psd01, 0, 1)
        TlpSizeRangesD.Controls.Add(CB029psd02, 0, 2)
        TlpSizeRangesD.Controls.Add(CB030psd03, 0, 3)
        TlpSizeRangesD.Controls.Add(CB031psd04, 0, 4)
        TlpSizeRangesD.Controls.Add(CB032psd05, 0, 5)
        TlpSizeRangesD.Controls.Add(CB033psd06, 0, 6)
        TlpSizeRangesD.Controls.Add(CB034psd07, 0, 7)
        TlpSizeRangesD.Controls.Add(CB035psd08, 0, 8)
        TlpSizeRangesD.Controls.Add(CB036psd09, 0, 9)
        TlpSizeRangesD.Controls.Add(CB037psd10, 0, 10)
        TlpSizeRangesD.Controls.Add(CB038psd11, 0, 11)
        TlpSizeRangesD.Location = New Point(18, 14)
        TlpSizeRangesD.Name = "TlpSizeRangesD"
        TlpSizeRangesD.RowCount = 12
        TlpSizeRangesD.RowStyles.Add(New RowStyle(SizeType.Absolute, 28F))
        TlpSizeRangesD.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesD.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesD.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesD.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesD.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesD.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesD.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesD.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesD.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesD.RowStyles.Add(New RowStyle(SizeType.Absolute, 40F))
        TlpSizeRangesD.RowStyles.Add(New RowStyle(SizeType.Absolute, 20F))
        TlpSizeRangesD.Size = New Size(158, 475)
        TlpSizeRangesD.TabIndex = 4
        ' 
        ' Label53PSDdiameter
        ' 
        Label53PSDdiameter.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Label53PSDdiameter.AutoSize = True
        Label53PSDdiameter.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label53PSDdiameter.Location = New Point(3, 8)
        Label53PSDdiameter.Name = "Label53PSDdiameter"
        Label53PSDdiameter.Size = New Size(139, 20)
        Label53PSDdiameter.TabIndex = 0
        Label53PSDdiameter.Text = "Diameter (micron)"
        ' 
        ' CB028psd01
        ' 
        CB028psd01.CausesValidation = False
        CB028psd01.FormattingEnabled = True
        CB028psd01.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CB028psd01.Location = New Point(3, 31)
        CB028psd01.MaxDropDownItems = 16
        CB028psd01.Name = "CB028psd01"
        CB028psd01.Size = New Size(121, 28)
        CB028psd01.TabIndex = 111
        ' 
        ' CB029psd02
        ' 
        CB029psd02.CausesValidation = False
        CB029psd02.FormattingEnabled = True
        CB029psd02.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CB029psd02.Location = New Point(3, 71)
        CB029psd02.MaxDropDownItems = 16
        CB029psd02.Name = "CB029psd02"
        CB029psd02.Size = New Size(121, 28)
        CB029psd02.TabIndex = 112
        ' 
        ' CB030psd03
        ' 
        CB030psd03.CausesValidation = False
        CB030psd03.FormattingEnabled = True
        CB030psd03.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CB030psd03.Location = New Point(3, 111)
        CB030psd03.MaxDropDownItems = 16
        CB030psd03.Name = "CB030psd03"
        CB030psd03.Size = New Size(121, 28)
        CB030psd03.TabIndex = 113
        ' 
        ' CB031psd04
        ' 
        CB031psd04.CausesValidation = False
        CB031psd04.FormattingEnabled = True
        CB031psd04.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CB031psd04.Location = New Point(3, 151)
        CB031psd04.MaxDropDownItems = 16
        CB031psd04.Name = "CB031psd04"
        CB031psd04.Size = New Size(121, 28)
        CB031psd04.TabIndex = 114
        ' 
        ' CB032psd05
        ' 
        CB032psd05.CausesValidation = False
        CB032psd05.FormattingEnabled = True
        CB032psd05.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CB032psd05.Location = New Point(3, 191)
        CB032psd05.MaxDropDownItems = 16
        CB032psd05.Name = "CB032psd05"
        CB032psd05.Size = New Size(121, 28)
        CB032psd05.TabIndex = 115
        ' 
        ' CB033psd06
        ' 
        CB033psd06.CausesValidation = False
        CB033psd06.FormattingEnabled = True
        CB033psd06.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CB033psd06.Location = New Point(3, 231)
        CB033psd06.MaxDropDownItems = 16
        CB033psd06.Name = "CB033psd06"
        CB033psd06.Size = New Size(121, 28)
        CB033psd06.TabIndex = 116
        ' 
        ' CB034psd07
        ' 
        CB034psd07.CausesValidation = False
        CB034psd07.FormattingEnabled = True
        CB034psd07.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CB034psd07.Location = New Point(3, 271)
        CB034psd07.MaxDropDownItems = 16
        CB034psd07.Name = "CB034psd07"
        CB034psd07.Size = New Size(121, 28)
        CB034psd07.TabIndex = 117
        ' 
        ' CB035psd08
        ' 
        CB035psd08.CausesValidation = False
        CB035psd08.FormattingEnabled = True
        CB035psd08.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CB035psd08.Location = New Point(3, 311)
        CB035psd08.MaxDropDownItems = 16
        CB035psd08.Name = "CB035psd08"
        CB035psd08.Size = New Size(121, 28)
        CB035psd08.TabIndex = 118
        ' 
        ' CB036psd09
        ' 
        CB036psd09.CausesValidation = False
        CB036psd09.FormattingEnabled = True
        CB036psd09.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CB036psd09.Location = New Point(3, 351)
        CB036psd09.MaxDropDownItems = 16
        CB036psd09.Name = "CB036psd09"
        CB036psd09.Size = New Size(121, 28)
        CB036psd09.TabIndex = 119
        ' 
        ' CB037psd10
        ' 
        CB037psd10.CausesValidation = False
        CB037psd10.FormattingEnabled = True
        CB037psd10.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CB037psd10.Location = New Point(3, 391)
        CB037psd10.MaxDropDownItems = 16
        CB037psd10.Name = "CB037psd10"
        CB037psd10.Size = New Size(121, 28)
        CB037psd10.TabIndex = 120
        ' 
        ' CB038psd11
        ' 
        CB038psd11.CausesValidation = False
        CB038psd11.FormattingEnabled = True
        CB038psd11.Items.AddRange(New Object() {"1/2 mesh", "1/4 mesh", "1/8 mesh", "1/32 mesh", "1/64 mesh", "5 mesh", "6 mesh", "7 mesh", "8 mesh", "10 mesh", "12 mesh", "14 mesh", "16 mesh", "18 mesh", "20 mesh", "25 mesh", "30 mesh", "35 mesh", "40 mesh", "45 mesh", "50 mesh", "60 mesh", "70 mesh", "80 mesh", "100 mesh", "120 mesh", "140 mesh", "170 mesh", "200 mesh", "230 mesh", "230 mesh", "270 mesh", "325 mesh", "400 mesh", "500 mesh", "635 mesh"})
        CB038psd11.Location = New Point(3, 431)
        CB038psd11.MaxDropDownItems = 15
        CB038psd11.Name = "CB038psd11"
        CB038psd11.Size = New Size(121, 28)
        CB038psd11.TabIndex = 121
        ' 
        ' WDlabel
        ' 
        WDlabel.BorderStyle = BorderStyle.FixedSingle
        WDlabel.Location = New Point(768, 25)
        WDlabel.MinimumSize = New Size(100, 24)
        WDlabel.Name = "WDlabel"
        WDlabel.Size = New Size(100, 24)
        WDlabel.TabIndex = 14
        WDlabel.TextAlign = ContentAlignment.MiddleLeft
        WDlabel.Visible = False
        ' 
        ' LB058weighteddiameter
        ' 
        LB058weighteddiameter.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LB058weighteddiameter.Location = New Point(522, 25)
        LB058weighteddiameter.Name = "LB058weighteddiameter"
        LB058weighteddiameter.Size = New Size(240, 21)
        LB058weighteddiameter.TabIndex = 2
        LB058weighteddiameter.Text = "Weighted Diameter (micron)"
        LB058weighteddiameter.TextAlign = ContentAlignment.MiddleRight
        LB058weighteddiameter.Visible = False
        ' 
        ' TabSparger2
        ' 
        TabSparger2.Controls.Add(BtnSwapSparger34)
        TabSparger2.Controls.Add(BtnSwapSparger12)
        TabSparger2.Controls.Add(BtnSwapSparger23)
        TabSparger2.Controls.Add(TlpSpargerDesign)
        TabSparger2.Controls.Add(CheckGasSparger)
        TabSparger2.Controls.Add(Button3)
        TabSparger2.Controls.Add(Button2)
        TabSparger2.Controls.Add(GrbSpargerGeometry)
        TabSparger2.Controls.Add(PbXcloseSpargerPanels)
        TabSparger2.Controls.Add(GrbSpargerStyles)
        TabSparger2.Location = New Point(4, 29)
        TabSparger2.Name = "TabSparger2"
        TabSparger2.Size = New Size(885, 637)
        TabSparger2.TabIndex = 16
        TabSparger2.Text = "Sparger"
        TabSparger2.UseVisualStyleBackColor = True
        ' 
        ' BtnSwapSparger34
        ' 
        BtnSwapSparger34.BackgroundImage = CType(resources.GetObject("BtnSwapSparger34.BackgroundImage"), Image)
        BtnSwapSparger34.BackgroundImageLayout = ImageLayout.Stretch
        BtnSwapSparger34.FlatAppearance.BorderColor = Color.White
        BtnSwapSparger34.FlatAppearance.BorderSize = 0
        BtnSwapSparger34.FlatStyle = FlatStyle.Flat
        BtnSwapSparger34.Location = New Point(664, 64)
        BtnSwapSparger34.Name = "BtnSwapSparger34"
        BtnSwapSparger34.Size = New Size(24, 12)
        BtnSwapSparger34.TabIndex = 237
        BtnSwapSparger34.TextImageRelation = TextImageRelation.ImageAboveText
        BtnSwapSparger34.UseVisualStyleBackColor = True
        ' 
        ' BtnSwapSparger12
        ' 
        BtnSwapSparger12.BackgroundImage = CType(resources.GetObject("BtnSwapSparger12.BackgroundImage"), Image)
        BtnSwapSparger12.BackgroundImageLayout = ImageLayout.Stretch
        BtnSwapSparger12.FlatAppearance.BorderColor = Color.White
        BtnSwapSparger12.FlatAppearance.BorderSize = 0
        BtnSwapSparger12.FlatStyle = FlatStyle.Flat
        BtnSwapSparger12.Location = New Point(381, 64)
        BtnSwapSparger12.Name = "BtnSwapSparger12"
        BtnSwapSparger12.Size = New Size(24, 12)
        BtnSwapSparger12.TabIndex = 235
        BtnSwapSparger12.TextImageRelation = TextImageRelation.ImageAboveText
        BtnSwapSparger12.UseVisualStyleBackColor = True
        ' 
        ' BtnSwapSparger23
        ' 
        BtnSwapSparger23.BackgroundImage = CType(resources.GetObject("BtnSwapSparger23.BackgroundImage"), Image)
        BtnSwapSparger23.BackgroundImageLayout = ImageLayout.Stretch
        BtnSwapSparger23.FlatAppearance.BorderColor = Color.White
        BtnSwapSparger23.FlatAppearance.BorderSize = 0
        BtnSwapSparger23.FlatStyle = FlatStyle.Flat
        BtnSwapSparger23.Location = New Point(522, 64)
        BtnSwapSparger23.Name = "BtnSwapSparger23"
        BtnSwapSparger23.Size = New Size(24, 12)
        BtnSwapSparger23.TabIndex = 236
        BtnSwapSparger23.TextImageRelation = TextImageRelation.ImageAboveText
        BtnSwapSparger23.UseVisualStyleBackColor = True
        ' 
        ' TlpSpargerDesign
        ' 
        TlpSpargerDesign.ColumnCount = 3
        TlpSpargerDesign.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 140F))
        TlpSpargerDesign.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 139F))
        TlpSpargerDesign.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 63F))
        TlpSpargerDesign.Controls.Add(LblGasSpargerDesign, 0, 0)
        TlpSpargerDesign.Controls.Add(RB101spargerauto, 1, 0)
        TlpSpargerDesign.Controls.Add(RB102spargermanual, 2, 0)
        TlpSpargerDesign.Location = New Point(168, 9)
        TlpSpargerDesign.Margin = New Padding(0)
        TlpSpargerDesign.Name = "TlpSpargerDesign"
        TlpSpargerDesign.RowCount = 1
        TlpSpargerDesign.RowStyles.Add(New RowStyle(SizeType.Percent, 100F))
        TlpSpargerDesign.Size = New Size(498, 33)
        TlpSpargerDesign.TabIndex = 1
        ' 
        ' LblGasSpargerDesign
        ' 
        LblGasSpargerDesign.Anchor = AnchorStyles.Right
        LblGasSpargerDesign.AutoSize = True
        LblGasSpargerDesign.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LblGasSpargerDesign.Location = New Point(22, 6)
        LblGasSpargerDesign.Margin = New Padding(3)
        LblGasSpargerDesign.Name = "LblGasSpargerDesign"
        LblGasSpargerDesign.Size = New Size(115, 20)
        LblGasSpargerDesign.TabIndex = 2
        LblGasSpargerDesign.Text = "Sparger Design"
        ' 
        ' RB101spargerauto
        ' 
        RB101spargerauto.Anchor = AnchorStyles.Left
        RB101spargerauto.AutoSize = True
        RB101spargerauto.Location = New Point(143, 4)
        RB101spargerauto.Name = "RB101spargerauto"
        RB101spargerauto.Size = New Size(96, 24)
        RB101spargerauto.TabIndex = 3
        RB101spargerauto.TabStop = True
        RB101spargerauto.Text = "Automatic"
        RB101spargerauto.UseVisualStyleBackColor = True
        ' 
        ' RB102spargermanual
        ' 
        RB102spargermanual.Anchor = AnchorStyles.Left
        RB102spargermanual.AutoSize = True
        RB102spargermanual.Location = New Point(282, 4)
        RB102spargermanual.Name = "RB102spargermanual"
        RB102spargermanual.Size = New Size(76, 24)
        RB102spargermanual.TabIndex = 4
        RB102spargermanual.TabStop = True
        RB102spargermanual.Text = "Manual"
        RB102spargermanual.UseVisualStyleBackColor = True
        ' 
        ' CheckGasSparger
        ' 
        CheckGasSparger.AutoSize = True
        CheckGasSparger.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        CheckGasSparger.Location = New Point(20, 11)
        CheckGasSparger.Name = "CheckGasSparger"
        CheckGasSparger.Size = New Size(132, 24)
        CheckGasSparger.TabIndex = 0
        CheckGasSparger.Text = "Gas Dispersion"
        CheckGasSparger.UseVisualStyleBackColor = True
        ' 
        ' Button3
        ' 
        Button3.Location = New Point(780, 6)
        Button3.Name = "Button3"
        Button3.Size = New Size(96, 32)
        Button3.TabIndex = 72
        Button3.Text = "Results"
        Button3.UseVisualStyleBackColor = True
        ' 
        ' Button2
        ' 
        Button2.Location = New Point(680, 6)
        Button2.Name = "Button2"
        Button2.Size = New Size(96, 32)
        Button2.TabIndex = 71
        Button2.Text = "Gas Flow"
        Button2.UseVisualStyleBackColor = True
        Button2.Visible = False
        ' 
        ' GrbSpargerGeometry
        ' 
        GrbSpargerGeometry.Controls.Add(TlpSpargerGeometry)
        GrbSpargerGeometry.Location = New Point(8, 39)
        GrbSpargerGeometry.Name = "GrbSpargerGeometry"
        GrbSpargerGeometry.Size = New Size(853, 435)
        GrbSpargerGeometry.TabIndex = 5
        GrbSpargerGeometry.TabStop = False
        GrbSpargerGeometry.Visible = False
        ' 
        ' TlpSpargerGeometry
        ' 
        TlpSpargerGeometry.ColumnCount = 5
        TlpSpargerGeometry.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 32F))
        TlpSpargerGeometry.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17F))
        TlpSpargerGeometry.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17F))
        TlpSpargerGeometry.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17F))
        TlpSpargerGeometry.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 17F))
        TlpSpargerGeometry.Controls.Add(LblGasSpargerCaption, 0, 0)
        TlpSpargerGeometry.Controls.Add(CB31sparger1, 1, 1)
        TlpSpargerGeometry.Controls.Add(CB31sparger2, 2, 1)
        TlpSpargerGeometry.Controls.Add(LabelSpargerStyle, 0, 1)
        TlpSpargerGeometry.Controls.Add(Ck251spargerset1, 1, 0)
        TlpSpargerGeometry.Controls.Add(Ck251spargerset4, 4, 0)
        TlpSpargerGeometry.Controls.Add(Ck251spargerset3, 3, 0)
        TlpSpargerGeometry.Controls.Add(Ck251spargerset2, 2, 0)
        TlpSpargerGeometry.Controls.Add(CB31sparger3, 3, 1)
        TlpSpargerGeometry.Controls.Add(CB31sparger4, 4, 1)
        TlpSpargerGeometry.Controls.Add(LabelSpargerHoleDiameter, 0, 5)
        TlpSpargerGeometry.Controls.Add(TB236holediameter1, 1, 5)
        TlpSpargerGeometry.Controls.Add(TB236holediameter2, 2, 5)
        TlpSpargerGeometry.Controls.Add(TB236holediameter3, 3, 5)
        TlpSpargerGeometry.Controls.Add(TB236holediameter4, 4, 5)
        TlpSpargerGeometry.Controls.Add(LabelSpargerNrHoles, 0, 4)
        TlpSpargerGeometry.Controls.Add(TB234nrholes1, 1, 4)
        TlpSpargerGeometry.Controls.Add(TB234nrholes2, 2, 4)
        TlpSpargerGeometry.Controls.Add(TB234nrholes3, 3, 4)
        TlpSpargerGeometry.Controls.Add(TB234nrholes4, 4, 4)
        TlpSpargerGeometry.Controls.Add(LabelSpargerDiameter, 0, 3)
        TlpSpargerGeometry.Controls.Add(TB231spargerd1, 1, 3)
        TlpSpargerGeometry.Controls.Add(TB231spargerd2, 2, 3)
        TlpSpargerGeometry.Controls.Add(TB231spargerd3, 3, 3)
        TlpSpargerGeometry.Controls.Add(TB231spargerd4, 4, 3)
        TlpSpargerGeometry.Controls.Add(LabelSpargerFractionFlow, 0, 2)
        TlpSpargerGeometry.Controls.Add(TB239fractiongasflow1, 1, 2)
        TlpSpargerGeometry.Controls.Add(TB239fractiongasflow2, 2, 2)
        TlpSpargerGeometry.Controls.Add(TB239fractiongasflow3, 3, 2)
        TlpSpargerGeometry.Controls.Add(TB239fractiongasflow4, 4, 2)
        TlpSpargerGeometry.Controls.Add(LabelSpargerOCDF, 0, 11)
        TlpSpargerGeometry.Controls.Add(TB45spargerodf1, 1, 11)
        TlpSpargerGeometry.Controls.Add(TB45spargerodf2, 2, 11)
        TlpSpargerGeometry.Controls.Add(TB45spargerodf3, 3, 11)
        TlpSpargerGeometry.Controls.Add(TB45spargerodf4, 4, 11)
        TlpSpargerGeometry.Controls.Add(LabelSpargerOBLS, 0, 10)
        TlpSpargerGeometry.Controls.Add(LabelSpargerOBFS, 0, 9)
        TlpSpargerGeometry.Controls.Add(TB238spgoffbottom1, 1, 10)
        TlpSpargerGeometry.Controls.Add(TB237spgoffbottom1, 1, 9)
        TlpSpargerGeometry.Controls.Add(TB238spgoffbottom2, 2, 10)
        TlpSpargerGeometry.Controls.Add(TB237spgoffbottom2, 2, 9)
        TlpSpargerGeometry.Controls.Add(TB238spgoffbottom3, 3, 10)
        TlpSpargerGeometry.Controls.Add(TB237spgoffbottom3, 3, 9)
        TlpSpargerGeometry.Controls.Add(TB238spgoffbottom4, 4, 10)
        TlpSpargerGeometry.Controls.Add(TB237spgoffbottom4, 4, 9)
        TlpSpargerGeometry.Controls.Add(LabelNrOfSpargers, 0, 8)
        TlpSpargerGeometry.Controls.Add(TB237nrspargers1, 1, 8)
        TlpSpargerGeometry.Controls.Add(TB237nrspargers2, 2, 8)
        TlpSpargerGeometry.Controls.Add(TB237nrspargers3, 3, 8)
        TlpSpargerGeometry.Controls.Add(TB237nrspargers4, 4, 8)
        TlpSpargerGeometry.Controls.Add(LabelSpargerDirection, 0, 7)
        TlpSpargerGeometry.Controls.Add(CB32spargerdirection1, 1, 7)
        TlpSpargerGeometry.Controls.Add(CB32spargerdirection2, 2, 7)
        TlpSpargerGeometry.Controls.Add(CB32spargerdirection3, 3, 7)
        TlpSpargerGeometry.Controls.Add(CB32spargerdirection4, 4, 7)
        TlpSpargerGeometry.Controls.Add(LbSpargerDeltaP, 0, 6)
        TlpSpargerGeometry.Controls.Add(LbSpargerDP1, 1, 6)
        TlpSpargerGeometry.Controls.Add(LbSpargerDP2, 2, 6)
        TlpSpargerGeometry.Controls.Add(LbSpargerDP3, 3, 6)
        TlpSpargerGeometry.Controls.Add(LbSpargerDP4, 4, 6)
        TlpSpargerGeometry.Location = New Point(8, 16)
        TlpSpargerGeometry.Name = "TlpSpargerGeometry"
        TlpSpargerGeometry.RowCount = 12
        TlpSpargerGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 34F))
        TlpSpargerGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 34F))
        TlpSpargerGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 34F))
        TlpSpargerGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 34F))
        TlpSpargerGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 34F))
        TlpSpargerGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 34F))
        TlpSpargerGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 34F))
        TlpSpargerGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 34F))
        TlpSpargerGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 34F))
        TlpSpargerGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 34F))
        TlpSpargerGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 34F))
        TlpSpargerGeometry.RowStyles.Add(New RowStyle(SizeType.Absolute, 20F))
        TlpSpargerGeometry.Size = New Size(836, 413)
        TlpSpargerGeometry.TabIndex = 6
        ' 
        ' LblGasSpargerCaption
        ' 
        LblGasSpargerCaption.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LblGasSpargerCaption.AutoSize = True
        LblGasSpargerCaption.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LblGasSpargerCaption.Location = New Point(164, 3)
        LblGasSpargerCaption.Margin = New Padding(3, 3, 3, 0)
        LblGasSpargerCaption.Name = "LblGasSpargerCaption"
        LblGasSpargerCaption.Size = New Size(100, 20)
        LblGasSpargerCaption.TabIndex = 7
        LblGasSpargerCaption.Text = "Gas Spargers"
        LblGasSpargerCaption.TextAlign = ContentAlignment.TopRight
        ' 
        ' CB31sparger1
        ' 
        CB31sparger1.DropDownStyle = ComboBoxStyle.DropDownList
        CB31sparger1.FormattingEnabled = True
        CB31sparger1.Items.AddRange(New Object() {"Bottle Cap", "Dip Tube", "Pipe Sparger", "Porous Plate", "Quad Sparger", "Ringsparger", "Straight Pipe"})
        CB31sparger1.Location = New Point(270, 37)
        CB31sparger1.Name = "CB31sparger1"
        CB31sparger1.Size = New Size(122, 28)
        CB31sparger1.TabIndex = 19
        ' 
        ' CB31sparger2
        ' 
        CB31sparger2.DropDownStyle = ComboBoxStyle.DropDownList
        CB31sparger2.FormattingEnabled = True
        CB31sparger2.Items.AddRange(New Object() {"Bottle Cap", "Dip Tube", "Pipe Sparger", "Porous Plate", "Quad Sparger", "Ringsparger", "Straight Pipe"})
        CB31sparger2.Location = New Point(412, 37)
        CB31sparger2.Name = "CB31sparger2"
        CB31sparger2.Size = New Size(121, 28)
        CB31sparger2.TabIndex = 30
        ' 
        ' LabelSpargerStyle
        ' 
        LabelSpargerStyle.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelSpargerStyle.AutoSize = True
        LabelSpargerStyle.Location = New Point(223, 37)
        LabelSpargerStyle.Margin = New Padding(3, 3, 3, 0)
        LabelSpargerStyle.Name = "LabelSpargerStyle"
        LabelSpargerStyle.Size = New Size(41, 20)
        LabelSpargerStyle.TabIndex = 8
        LabelSpargerStyle.Text = "Style"
        LabelSpargerStyle.TextAlign = ContentAlignment.TopRight
        ' 
        ' Ck251spargerset1
        ' 
        Ck251spargerset1.AutoSize = True
        Ck251spargerset1.Location = New Point(270, 3)
        Ck251spargerset1.Name = "Ck251spargerset1"
        Ck251spargerset1.Size = New Size(61, 24)
        Ck251spargerset1.TabIndex = 18
        Ck251spargerset1.Text = "Set 1"
        Ck251spargerset1.UseVisualStyleBackColor = True
        ' 
        ' Ck251spargerset4
        ' 
        Ck251spargerset4.AutoSize = True
        Ck251spargerset4.Location = New Point(696, 3)
        Ck251spargerset4.Name = "Ck251spargerset4"
        Ck251spargerset4.Size = New Size(61, 24)
        Ck251spargerset4.TabIndex = 51
        Ck251spargerset4.Text = "Set 4"
        Ck251spargerset4.UseVisualStyleBackColor = True
        ' 
        ' Ck251spargerset3
        ' 
        Ck251spargerset3.AutoSize = True
        Ck251spargerset3.Location = New Point(554, 3)
        Ck251spargerset3.Name = "Ck251spargerset3"
        Ck251spargerset3.Size = New Size(61, 24)
        Ck251spargerset3.TabIndex = 40
        Ck251spargerset3.Text = "Set 3"
        Ck251spargerset3.UseVisualStyleBackColor = True
        ' 
        ' Ck251spargerset2
        ' 
        Ck251spargerset2.AutoSize = True
        Ck251spargerset2.Location = New Point(412, 3)
        Ck251spargerset2.Name = "Ck251spargerset2"
        Ck251spargerset2.Size = New Size(61, 24)
        Ck251spargerset2.TabIndex = 29
        Ck251spargerset2.Text = "Set 2"
        Ck251spargerset2.UseVisualStyleBackColor = True
        ' 
        ' CB31sparger3
        ' 
        CB31sparger3.DropDownStyle = ComboBoxStyle.DropDownList
        CB31sparger3.FormattingEnabled = True
        CB31sparger3.Items.AddRange(New Object() {"Bottle Cap", "Dip Tube", "Pipe Sparger", "Porous Plate", "Quad Sparger", "Ringsparger", "Straight Pipe"})
        CB31sparger3.Location = New Point(554, 37)
        CB31sparger3.Name = "CB31sparger3"
        CB31sparger3.Size = New Size(121, 28)
        CB31sparger3.TabIndex = 41
        ' 
        ' CB31sparger4
        ' 
        CB31sparger4.DropDownStyle = ComboBoxStyle.DropDownList
        CB31sparger4.FormattingEnabled = True
        CB31sparger4.Items.AddRange(New Object() {"Bottle Cap", "Dip Tube", "Pipe Sparger", "Porous Plate", "Quad Sparger", "Ringsparger", "Straight Pipe"})
        CB31sparger4.Location = New Point(696, 37)
        CB31sparger4.Name = "CB31sparger4"
        CB31sparger4.Size = New Size(121, 28)
        CB31sparger4.TabIndex = 52
        ' 
        ' LabelSpargerHoleDiameter
        ' 
        LabelSpargerHoleDiameter.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelSpargerHoleDiameter.AutoSize = True
        LabelSpargerHoleDiameter.Location = New Point(130, 173)
        LabelSpargerHoleDiameter.Margin = New Padding(3, 3, 3, 0)
        LabelSpargerHoleDiameter.Name = "LabelSpargerHoleDiameter"
        LabelSpargerHoleDiameter.Size = New Size(134, 20)
        LabelSpargerHoleDiameter.TabIndex = 12
        LabelSpargerHoleDiameter.Text = "Hole Diameter (m)"
        LabelSpargerHoleDiameter.TextAlign = ContentAlignment.TopRight
        ' 
        ' TB236holediameter1
        ' 
        TB236holediameter1.Location = New Point(270, 173)
        TB236holediameter1.Name = "TB236holediameter1"
        TB236holediameter1.Size = New Size(121, 27)
        TB236holediameter1.TabIndex = 23
        ' 
        ' TB236holediameter2
        ' 
        TB236holediameter2.Location = New Point(412, 173)
        TB236holediameter2.Name = "TB236holediameter2"
        TB236holediameter2.Size = New Size(121, 27)
        TB236holediameter2.TabIndex = 34
        ' 
        ' TB236holediameter3
        ' 
        TB236holediameter3.Location = New Point(554, 173)
        TB236holediameter3.Name = "TB236holediameter3"
        TB236holediameter3.Size = New Size(121, 27)
        TB236holediameter3.TabIndex = 45
        ' 
        ' TB236holediameter4
        ' 
        TB236holediameter4.Location = New Point(696, 173)
        TB236holediameter4.Name = "TB236holediameter4"
        TB236holediameter4.Size = New Size(121, 27)
        TB236holediameter4.TabIndex = 56
        ' 
        ' LabelSpargerNrHoles
        ' 
        LabelSpargerNrHoles.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelSpargerNrHoles.AutoSize = True
        LabelSpargerNrHoles.Location = New Point(141, 139)
        LabelSpargerNrHoles.Margin = New Padding(3, 3, 3, 0)
        LabelSpargerNrHoles.Name = "LabelSpargerNrHoles"
        LabelSpargerNrHoles.Size = New Size(123, 20)
        LabelSpargerNrHoles.TabIndex = 11
        LabelSpargerNrHoles.Text = "Number of Holes"
        LabelSpargerNrHoles.TextAlign = ContentAlignment.TopRight
        ' 
        ' TB234nrholes1
        ' 
        TB234nrholes1.Location = New Point(270, 139)
        TB234nrholes1.Name = "TB234nrholes1"
        TB234nrholes1.Size = New Size(121, 27)
        TB234nrholes1.TabIndex = 22
        ' 
        ' TB234nrholes2
        ' 
        TB234nrholes2.Location = New Point(412, 139)
        TB234nrholes2.Name = "TB234nrholes2"
        TB234nrholes2.Size = New Size(121, 27)
        TB234nrholes2.TabIndex = 33
        ' 
        ' TB234nrholes3
        ' 
        TB234nrholes3.Location = New Point(554, 139)
        TB234nrholes3.Name = "TB234nrholes3"
        TB234nrholes3.Size = New Size(121, 27)
        TB234nrholes3.TabIndex = 44
        ' 
        ' TB234nrholes4
        ' 
        TB234nrholes4.Location = New Point(696, 139)
        TB234nrholes4.Name = "TB234nrholes4"
        TB234nrholes4.Size = New Size(121, 27)
        TB234nrholes4.TabIndex = 55
        ' 
        ' LabelSpargerDiameter
        ' 
        LabelSpargerDiameter.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelSpargerDiameter.AutoSize = True
        LabelSpargerDiameter.Location = New Point(110, 105)
        LabelSpargerDiameter.Margin = New Padding(3, 3, 3, 0)
        LabelSpargerDiameter.Name = "LabelSpargerDiameter"
        LabelSpargerDiameter.Size = New Size(154, 20)
        LabelSpargerDiameter.TabIndex = 10
        LabelSpargerDiameter.Text = "Sparger Diameter (m)"
        LabelSpargerDiameter.TextAlign = ContentAlignment.TopRight
        ' 
        ' TB231spargerd1
        ' 
        TB231spargerd1.Location = New Point(270, 105)
        TB231spargerd1.Name = "TB231spargerd1"
        TB231spargerd1.Size = New Size(121, 27)
        TB231spargerd1.TabIndex = 21
        ' 
        ' TB231spargerd2
        ' 
        TB231spargerd2.Location = New Point(412, 105)
        TB231spargerd2.Name = "TB231spargerd2"
        TB231spargerd2.Size = New Size(121, 27)
        TB231spargerd2.TabIndex = 32
        ' 
        ' TB231spargerd3
        ' 
        TB231spargerd3.Location = New Point(554, 105)
        TB231spargerd3.Name = "TB231spargerd3"
        TB231spargerd3.Size = New Size(121, 27)
        TB231spargerd3.TabIndex = 43
        ' 
        ' TB231spargerd4
        ' 
        TB231spargerd4.Location = New Point(696, 105)
        TB231spargerd4.Name = "TB231spargerd4"
        TB231spargerd4.Size = New Size(121, 27)
        TB231spargerd4.TabIndex = 54
        ' 
        ' LabelSpargerFractionFlow
        ' 
        LabelSpargerFractionFlow.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelSpargerFractionFlow.AutoSize = True
        LabelSpargerFractionFlow.Location = New Point(121, 71)
        LabelSpargerFractionFlow.Margin = New Padding(3, 3, 3, 0)
        LabelSpargerFractionFlow.Name = "LabelSpargerFractionFlow"
        LabelSpargerFractionFlow.Size = New Size(143, 20)
        LabelSpargerFractionFlow.TabIndex = 9
        LabelSpargerFractionFlow.Text = "Fraction of Gas Flow"
        LabelSpargerFractionFlow.TextAlign = ContentAlignment.TopRight
        ' 
        ' TB239fractiongasflow1
        ' 
        TB239fractiongasflow1.Location = New Point(270, 71)
        TB239fractiongasflow1.Name = "TB239fractiongasflow1"
        TB239fractiongasflow1.Size = New Size(121, 27)
        TB239fractiongasflow1.TabIndex = 20
        ' 
        ' TB239fractiongasflow2
        ' 
        TB239fractiongasflow2.Location = New Point(412, 71)
        TB239fractiongasflow2.Name = "TB239fractiongasflow2"
        TB239fractiongasflow2.Size = New Size(121, 27)
        TB239fractiongasflow2.TabIndex = 31
        ' 
        ' TB239fractiongasflow3
        ' 
        TB239fractiongasflow3.Location = New Point(554, 71)
        TB239fractiongasflow3.Name = "TB239fractiongasflow3"
        TB239fractiongasflow3.Size = New Size(121, 27)
        TB239fractiongasflow3.TabIndex = 42
        ' 
        ' TB239fractiongasflow4
        ' 
        TB239fractiongasflow4.Location = New Point(696, 71)
        TB239fractiongasflow4.Name = "TB239fractiongasflow4"
        TB239fractiongasflow4.Size = New Size(121, 27)
        TB239fractiongasflow4.TabIndex = 53
        ' 
        ' LabelSpargerOCDF
        ' 
        LabelSpargerOCDF.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelSpargerOCDF.AutoSize = True
        LabelSpargerOCDF.Location = New Point(105, 377)
        LabelSpargerOCDF.Margin = New Padding(3, 3, 3, 0)
        LabelSpargerOCDF.Name = "LabelSpargerOCDF"
        LabelSpargerOCDF.Size = New Size(159, 20)
        LabelSpargerOCDF.TabIndex = 17
        LabelSpargerOCDF.Text = "Offcenter Distance (m)"
        LabelSpargerOCDF.TextAlign = ContentAlignment.TopRight
        ' 
        ' TB45spargerodf1
        ' 
        TB45spargerodf1.Location = New Point(270, 377)
        TB45spargerodf1.Name = "TB45spargerodf1"
        TB45spargerodf1.Size = New Size(121, 27)
        TB45spargerodf1.TabIndex = 28
        TB45spargerodf1.Visible = False
        ' 
        ' TB45spargerodf2
        ' 
        TB45spargerodf2.Location = New Point(412, 377)
        TB45spargerodf2.Name = "TB45spargerodf2"
        TB45spargerodf2.Size = New Size(121, 27)
        TB45spargerodf2.TabIndex = 39
        TB45spargerodf2.Visible = False
        ' 
        ' TB45spargerodf3
        ' 
        TB45spargerodf3.Location = New Point(554, 377)
        TB45spargerodf3.Name = "TB45spargerodf3"
        TB45spargerodf3.Size = New Size(121, 27)
        TB45spargerodf3.TabIndex = 50
        TB45spargerodf3.Visible = False
        ' 
        ' TB45spargerodf4
        ' 
        TB45spargerodf4.Location = New Point(696, 377)
        TB45spargerodf4.Name = "TB45spargerodf4"
        TB45spargerodf4.Size = New Size(121, 27)
        TB45spargerodf4.TabIndex = 61
        TB45spargerodf4.Visible = False
    End Sub

End Class
