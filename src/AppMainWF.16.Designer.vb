Imports WF = System.Windows.Forms

Partial Public Class AppMainWF
    Inherits WF.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart20()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AppMainWF))
        SwapImp23.Name = "SwapImp23"
        SwapImp23.Size = New Size(24, 12)
        SwapImp23.TabIndex = 81
        SwapImp23.TextImageRelation = WF.TextImageRelation.ImageAboveText
        SwapImp23.UseVisualStyleBackColor = True
        '
        'SwapImp12
        '
        SwapImp12.BackgroundImage = CType(resources.GetObject("SwapImp12.BackgroundImage"), System.Drawing.Image)
        SwapImp12.BackgroundImageLayout = WF.ImageLayout.Stretch
        SwapImp12.FlatAppearance.BorderColor = Color.White
        SwapImp12.FlatAppearance.BorderSize = 0
        SwapImp12.FlatStyle = WF.FlatStyle.Flat
        SwapImp12.Location = New Point(315, 40)
        SwapImp12.Name = "SwapImp12"
        SwapImp12.Size = New Size(24, 12)
        SwapImp12.TabIndex = 80
        SwapImp12.TextImageRelation = WF.TextImageRelation.ImageAboveText
        SwapImp12.UseVisualStyleBackColor = True
        '
        'TlpImpellerForm
        '
        TlpImpellerForm.CausesValidation = False
        TlpImpellerForm.ColumnCount = 5
        TlpImpellerForm.ColumnStyles.Add(New WF.ColumnStyle(WF.SizeType.Percent, 25.46F))
        TlpImpellerForm.ColumnStyles.Add(New WF.ColumnStyle(WF.SizeType.Percent, 18.59F))
        TlpImpellerForm.ColumnStyles.Add(New WF.ColumnStyle(WF.SizeType.Percent, 18.59F))
        TlpImpellerForm.ColumnStyles.Add(New WF.ColumnStyle(WF.SizeType.Percent, 18.59F))
        TlpImpellerForm.ColumnStyles.Add(New WF.ColumnStyle(WF.SizeType.Percent, 18.77F))
        TlpImpellerForm.Controls.Add(LabelImpellerSystem, 0, 0)
        TlpImpellerForm.Controls.Add(CK021impset1, 1, 0)
        TlpImpellerForm.Controls.Add(CK022impset2, 2, 0)
        TlpImpellerForm.Controls.Add(CK023impset3, 3, 0)
        TlpImpellerForm.Controls.Add(CK024impset4, 4, 0)
        TlpImpellerForm.Controls.Add(LabelImpellerType, 0, 3)
        TlpImpellerForm.Controls.Add(CB051imptype1, 1, 3)
        TlpImpellerForm.Controls.Add(CB052imptype2, 2, 3)
        TlpImpellerForm.Controls.Add(CB053imptype3, 3, 3)
        TlpImpellerForm.Controls.Add(CB054imptype4, 4, 3)
        TlpImpellerForm.Controls.Add(LabelImpellerStyle, 0, 2)
        TlpImpellerForm.Controls.Add(CB041impstyle1, 1, 2)
        TlpImpellerForm.Controls.Add(CB042impstyle2, 2, 2)
        TlpImpellerForm.Controls.Add(CB043impstyle3, 3, 2)
        TlpImpellerForm.Controls.Add(CB044impstyle4, 4, 2)
        TlpImpellerForm.Controls.Add(LabelImpellerConnectedDrive, 0, 1)
        TlpImpellerForm.Controls.Add(CBimpellerdrive1, 1, 1)
        TlpImpellerForm.Controls.Add(CBimpellerdrive2, 2, 1)
        TlpImpellerForm.Controls.Add(CBimpellerdrive3, 3, 1)
        TlpImpellerForm.Controls.Add(CBimpellerdrive4, 4, 1)
        TlpImpellerForm.Controls.Add(LabelImpellerBladeAngle, 0, 8)
        TlpImpellerForm.Controls.Add(TB111bladeangle1, 1, 8)
        TlpImpellerForm.Controls.Add(TB112bladeangle2, 2, 8)
        TlpImpellerForm.Controls.Add(TB113bladeangle3, 3, 8)
        TlpImpellerForm.Controls.Add(TB114bladeangle4, 4, 8)
        TlpImpellerForm.Controls.Add(LabelNrOfImpellers, 0, 9)
        TlpImpellerForm.Controls.Add(TB121impnr1, 1, 9)
        TlpImpellerForm.Controls.Add(TB122impnr2, 2, 9)
        TlpImpellerForm.Controls.Add(TB123impnr3, 3, 9)
        TlpImpellerForm.Controls.Add(TB124impnr4, 4, 9)
        TlpImpellerForm.Controls.Add(LB106firstimpclearance, 0, 10)
        TlpImpellerForm.Controls.Add(TB131firstc1, 1, 10)
        TlpImpellerForm.Controls.Add(TB132firstc2, 2, 10)
        TlpImpellerForm.Controls.Add(TB133firstc3, 3, 10)
        TlpImpellerForm.Controls.Add(TB134firstc4, 4, 10)
        TlpImpellerForm.Controls.Add(LB107lastimpclearance, 0, 11)
        TlpImpellerForm.Controls.Add(TB141lastc1, 1, 11)
        TlpImpellerForm.Controls.Add(TB142lastc2, 2, 11)
        TlpImpellerForm.Controls.Add(TB143lastc3, 3, 11)
        TlpImpellerForm.Controls.Add(TB144lastc4, 4, 11)
        TlpImpellerForm.Controls.Add(LB104bladewidth, 0, 6)
        TlpImpellerForm.Controls.Add(LabelImpellerNrBlades, 0, 7)
        TlpImpellerForm.Controls.Add(CB061nrblades1, 1, 7)
        TlpImpellerForm.Controls.Add(TB091bladewidth1, 1, 6)
        TlpImpellerForm.Controls.Add(CB062nrblades2, 2, 7)
        TlpImpellerForm.Controls.Add(TB092bladewidth2, 2, 6)
        TlpImpellerForm.Controls.Add(CB063nrblades3, 3, 7)
        TlpImpellerForm.Controls.Add(TB093bladewidth3, 3, 6)
        TlpImpellerForm.Controls.Add(CB064nrblades4, 4, 7)
        TlpImpellerForm.Controls.Add(TB094bladewidth4, 4, 6)
        TlpImpellerForm.Controls.Add(LB102impdiameter, 0, 5)
        TlpImpellerForm.Controls.Add(LabelImpellerPumpDir, 0, 4)
        TlpImpellerForm.Controls.Add(CB071pumpdir1, 1, 4)
        TlpImpellerForm.Controls.Add(TB081D1, 1, 5)
        TlpImpellerForm.Controls.Add(CB072pumpdir2, 2, 4)
        TlpImpellerForm.Controls.Add(TB082D2, 2, 5)
        TlpImpellerForm.Controls.Add(CB073pumpdir3, 3, 4)
        TlpImpellerForm.Controls.Add(TB083D3, 3, 5)
        TlpImpellerForm.Controls.Add(CB074pumpdir4, 4, 4)
        TlpImpellerForm.Controls.Add(TB084D4, 4, 5)
        TlpImpellerForm.Location = New Point(0, 34)
        TlpImpellerForm.Name = "TlpImpellerForm"
        TlpImpellerForm.RowCount = 12
        TlpImpellerForm.RowStyles.Add(New WF.RowStyle(WF.SizeType.Absolute, 27F))
        TlpImpellerForm.RowStyles.Add(New WF.RowStyle(WF.SizeType.Absolute, 32F))
        TlpImpellerForm.RowStyles.Add(New WF.RowStyle(WF.SizeType.Absolute, 32F))
        TlpImpellerForm.RowStyles.Add(New WF.RowStyle(WF.SizeType.Absolute, 32F))
        TlpImpellerForm.RowStyles.Add(New WF.RowStyle(WF.SizeType.Absolute, 32F))
        TlpImpellerForm.RowStyles.Add(New WF.RowStyle(WF.SizeType.Absolute, 32F))
        TlpImpellerForm.RowStyles.Add(New WF.RowStyle(WF.SizeType.Absolute, 32F))
        TlpImpellerForm.RowStyles.Add(New WF.RowStyle(WF.SizeType.Absolute, 32F))
        TlpImpellerForm.RowStyles.Add(New WF.RowStyle(WF.SizeType.Absolute, 32F))
        TlpImpellerForm.RowStyles.Add(New WF.RowStyle(WF.SizeType.Absolute, 32F))
        TlpImpellerForm.RowStyles.Add(New WF.RowStyle(WF.SizeType.Absolute, 32F))
        TlpImpellerForm.RowStyles.Add(New WF.RowStyle(WF.SizeType.Absolute, 32F))
        TlpImpellerForm.Size = New Size(888, 381)
        TlpImpellerForm.TabIndex = 4
        '
        'LabelImpellerSystem
        '
        LabelImpellerSystem.Anchor = WF.AnchorStyles.Top Or WF.AnchorStyles.Right
        LabelImpellerSystem.AutoSize = True
        LabelImpellerSystem.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LabelImpellerSystem.Location = New Point(223, 0)
        LabelImpellerSystem.Name = "LabelImpellerSystem"
        LabelImpellerSystem.Size = New Size(0, 20)
        LabelImpellerSystem.TabIndex = 95
        '
        'CK021impset1
        '
        CK021impset1.AutoSize = True
        CK021impset1.Location = New Point(229, 0)
        CK021impset1.Margin = New WF.Padding(3, 0, 3, 0)
        CK021impset1.Name = "CK021impset1"
        CK021impset1.Size = New Size(61, 24)
        CK021impset1.TabIndex = 5
        CK021impset1.Text = "Set 1"
        CK021impset1.UseVisualStyleBackColor = True
        '
        'CK022impset2
        '
        CK022impset2.AutoSize = True
        CK022impset2.Location = New Point(394, 0)
        CK022impset2.Margin = New WF.Padding(3, 0, 3, 0)
        CK022impset2.Name = "CK022impset2"
        CK022impset2.Size = New Size(61, 24)
        CK022impset2.TabIndex = 24
        CK022impset2.Text = "Set 2"
        CK022impset2.UseVisualStyleBackColor = True
        '
        'CK023impset3
        '
        CK023impset3.AutoSize = True
        CK023impset3.Location = New Point(559, 0)
        CK023impset3.Margin = New WF.Padding(3, 0, 3, 0)
        CK023impset3.Name = "CK023impset3"
        CK023impset3.Size = New Size(61, 24)
        CK023impset3.TabIndex = 42
        CK023impset3.Text = "Set 3"
        CK023impset3.UseVisualStyleBackColor = True
        '
        'CK024impset4
        '
        CK024impset4.AutoSize = True
        CK024impset4.Location = New Point(724, 0)
        CK024impset4.Margin = New WF.Padding(3, 0, 3, 0)
        CK024impset4.Name = "CK024impset4"
        CK024impset4.Size = New Size(61, 24)
        CK024impset4.TabIndex = 60
        CK024impset4.Text = "Set 4"
        CK024impset4.UseVisualStyleBackColor = True
        '
        'LabelImpellerType
        '
        LabelImpellerType.Anchor = WF.AnchorStyles.Top Or WF.AnchorStyles.Right
        LabelImpellerType.AutoSize = True
        LabelImpellerType.Location = New Point(179, 94)
        LabelImpellerType.Margin = New WF.Padding(3, 3, 3, 0)
        LabelImpellerType.Name = "LabelImpellerType"
        LabelImpellerType.Size = New Size(44, 20)
        LabelImpellerType.TabIndex = 133
        LabelImpellerType.Text = "Type "
        LabelImpellerType.TextAlign = ContentAlignment.TopRight
        '
        'CB051imptype1
        '
        CB051imptype1.DropDownStyle = WF.ComboBoxStyle.DropDownList
        CB051imptype1.DropDownWidth = 180
        CB051imptype1.FormattingEnabled = True
        CB051imptype1.Items.AddRange(New Object() {"HFoil-Medium", "HFoil-Narrow", "HFoil-Wide", "HFoil-X-Wide", "Pitched Blade", "Propeller", "Sweeper Curved", "Sweeper Pitched", "Sweeper Vertical", "Vertical Blade"})
        CB051imptype1.Location = New Point(229, 94)
        CB051imptype1.Margin = New WF.Padding(3, 3, 0, 0)
        CB051imptype1.MaxDropDownItems = 22
        CB051imptype1.Name = "CB051imptype1"
        CB051imptype1.Size = New Size(150, 28)
        CB051imptype1.TabIndex = 8
        '
        'CB052imptype2
        '
        CB052imptype2.DropDownStyle = WF.ComboBoxStyle.DropDownList
        CB052imptype2.DropDownWidth = 180
        CB052imptype2.FormattingEnabled = True
        CB052imptype2.Items.AddRange(New Object() {"HFoil-Medium", "HFoil-Narrow", "HFoil-Wide", "HFoil-X-Wide", "Pitched Blade", "Propeller", "Sweeper Curved", "Sweeper Pitched", "Sweeper Vertical", "Vertical Blade"})
        CB052imptype2.Location = New Point(394, 94)
        CB052imptype2.MaxDropDownItems = 22
        CB052imptype2.Name = "CB052imptype2"
        CB052imptype2.Size = New Size(150, 28)
        CB052imptype2.TabIndex = 27
        '
        'CB053imptype3
        '
        CB053imptype3.DropDownStyle = WF.ComboBoxStyle.DropDownList
        CB053imptype3.DropDownWidth = 180
        CB053imptype3.FormattingEnabled = True
        CB053imptype3.Items.AddRange(New Object() {"HFoil-Medium", "HFoil-Narrow", "HFoil-Wide", "HFoil-X-Wide", "Pitched Blade", "Propeller", "Sweeper Curved", "Sweeper Pitched", "Sweeper Vertical", "Vertical Blade"})
        CB053imptype3.Location = New Point(559, 94)
        CB053imptype3.MaxDropDownItems = 22
        CB053imptype3.Name = "CB053imptype3"
        CB053imptype3.Size = New Size(150, 28)
        CB053imptype3.TabIndex = 45
        '
        'CB054imptype4
        '
        CB054imptype4.DropDownStyle = WF.ComboBoxStyle.DropDownList
        CB054imptype4.DropDownWidth = 180
        CB054imptype4.FormattingEnabled = True
        CB054imptype4.Items.AddRange(New Object() {"HFoil-Medium", "HFoil-Narrow", "HFoil-Wide", "HFoil-X-Wide", "Pitched Blade", "Propeller", "Sweeper Curved", "Sweeper Pitched", "Sweeper Vertical", "Vertical Blade"})
        CB054imptype4.Location = New Point(724, 94)
        CB054imptype4.MaxDropDownItems = 22
        CB054imptype4.Name = "CB054imptype4"
        CB054imptype4.Size = New Size(150, 28)
        CB054imptype4.TabIndex = 63
        '
        'LabelImpellerStyle
        '
        LabelImpellerStyle.Anchor = WF.AnchorStyles.Top Or WF.AnchorStyles.Right
        LabelImpellerStyle.AutoSize = True
        LabelImpellerStyle.Font = New Font("Segoe UI", 11.25F)
        LabelImpellerStyle.Location = New Point(178, 62)
        LabelImpellerStyle.Margin = New WF.Padding(3, 3, 3, 0)
        LabelImpellerStyle.Name = "LabelImpellerStyle"
        LabelImpellerStyle.Size = New Size(45, 20)
        LabelImpellerStyle.TabIndex = 134
        LabelImpellerStyle.Text = "Style "
        LabelImpellerStyle.TextAlign = ContentAlignment.TopRight
        '
        'CB041impstyle1
        '
        CB041impstyle1.DropDownStyle = WF.ComboBoxStyle.DropDownList
        CB041impstyle1.Font = New Font("Segoe UI", 11.25F)
        CB041impstyle1.FormattingEnabled = True
        CB041impstyle1.Items.AddRange(New Object() {"General", "Disk Turbine", "Glass Lined", "Viscous", "Specialty", "Chemineer", "Lightnin"})
        CB041impstyle1.Location = New Point(229, 62)
        CB041impstyle1.Margin = New WF.Padding(3, 3, 0, 0)
        CB041impstyle1.MaxDropDownItems = 20
        CB041impstyle1.Name = "CB041impstyle1"
        CB041impstyle1.Size = New Size(150, 28)
        CB041impstyle1.TabIndex = 7
        '
        'CB042impstyle2
        '
        CB042impstyle2.DropDownStyle = WF.ComboBoxStyle.DropDownList
        CB042impstyle2.FormattingEnabled = True
        CB042impstyle2.Items.AddRange(New Object() {"General", "Disk Turbine", "Glass Lined", "Viscous", "Specialty", "Chemineer", "Lightnin"})
        CB042impstyle2.Location = New Point(394, 62)
        CB042impstyle2.MaxDropDownItems = 20
        CB042impstyle2.Name = "CB042impstyle2"
        CB042impstyle2.Size = New Size(150, 28)
        CB042impstyle2.TabIndex = 26
        '
        'CB043impstyle3
        '
        CB043impstyle3.DropDownStyle = WF.ComboBoxStyle.DropDownList
        CB043impstyle3.FormattingEnabled = True
        CB043impstyle3.Items.AddRange(New Object() {"General", "Disk Turbine", "Glass Lined", "Viscous", "Specialty", "Chemineer", "Lightnin"})
        CB043impstyle3.Location = New Point(559, 62)
        CB043impstyle3.MaxDropDownItems = 20
        CB043impstyle3.Name = "CB043impstyle3"
        CB043impstyle3.Size = New Size(150, 28)
        CB043impstyle3.TabIndex = 44
        '
        'CB044impstyle4
        '
        CB044impstyle4.DropDownStyle = WF.ComboBoxStyle.DropDownList
        CB044impstyle4.FormattingEnabled = True
        CB044impstyle4.Items.AddRange(New Object() {"General", "Disk Turbine", "Glass Lined", "Viscous", "Specialty", "Chemineer", "Lightnin"})
        CB044impstyle4.Location = New Point(724, 62)
        CB044impstyle4.MaxDropDownItems = 20
        CB044impstyle4.Name = "CB044impstyle4"
        CB044impstyle4.Size = New Size(150, 28)
        CB044impstyle4.TabIndex = 62
        '
        'LabelImpellerConnectedDrive
        '
        LabelImpellerConnectedDrive.Anchor = WF.AnchorStyles.Top Or WF.AnchorStyles.Right
        LabelImpellerConnectedDrive.AutoSize = True
        LabelImpellerConnectedDrive.Location = New Point(119, 30)
        LabelImpellerConnectedDrive.Margin = New WF.Padding(3, 3, 3, 0)
        LabelImpellerConnectedDrive.Name = "LabelImpellerConnectedDrive"
        LabelImpellerConnectedDrive.Size = New Size(104, 20)
        LabelImpellerConnectedDrive.TabIndex = 135
        LabelImpellerConnectedDrive.Text = "Connected To "
        LabelImpellerConnectedDrive.TextAlign = ContentAlignment.TopRight
        '
        'CBimpellerdrive1
        '
        CBimpellerdrive1.DropDownStyle = WF.ComboBoxStyle.DropDownList
        CBimpellerdrive1.FormattingEnabled = True
        CBimpellerdrive1.Items.AddRange(New Object() {"Main Drive", "Drive 2", "Drive 3", "Drive 4"})
        CBimpellerdrive1.Location = New Point(229, 30)
        CBimpellerdrive1.Margin = New WF.Padding(3, 3, 0, 0)
        CBimpellerdrive1.Name = "CBimpellerdrive1"
        CBimpellerdrive1.Size = New Size(150, 28)
        CBimpellerdrive1.TabIndex = 6
        '
        'CBimpellerdrive2
        '
        CBimpellerdrive2.DropDownStyle = WF.ComboBoxStyle.DropDownList
        CBimpellerdrive2.FormattingEnabled = True
        CBimpellerdrive2.Items.AddRange(New Object() {"Main Drive", "Drive 2", "Drive 3", "Drive 4"})
        CBimpellerdrive2.Location = New Point(394, 30)
        CBimpellerdrive2.Name = "CBimpellerdrive2"
        CBimpellerdrive2.Size = New Size(150, 28)
        CBimpellerdrive2.TabIndex = 25
        '
        'CBimpellerdrive3
        '
        CBimpellerdrive3.DropDownStyle = WF.ComboBoxStyle.DropDownList
        CBimpellerdrive3.FormattingEnabled = True
        CBimpellerdrive3.Items.AddRange(New Object() {"Main Drive", "Drive 2", "Drive 3", "Drive 4"})
        CBimpellerdrive3.Location = New Point(559, 30)
        CBimpellerdrive3.Name = "CBimpellerdrive3"
        CBimpellerdrive3.Size = New Size(150, 28)
        CBimpellerdrive3.TabIndex = 43
        '
        'CBimpellerdrive4
        '
        CBimpellerdrive4.DropDownStyle = WF.ComboBoxStyle.DropDownList
        CBimpellerdrive4.FormattingEnabled = True
        CBimpellerdrive4.Items.AddRange(New Object() {"Main Drive", "Drive 2", "Drive 3", "Drive 4"})
        CBimpellerdrive4.Location = New Point(724, 30)
        CBimpellerdrive4.Name = "CBimpellerdrive4"
        CBimpellerdrive4.Size = New Size(150, 28)
        CBimpellerdrive4.TabIndex = 61
        '
        'LabelImpellerBladeAngle
        '
        LabelImpellerBladeAngle.Anchor = WF.AnchorStyles.Top Or WF.AnchorStyles.Right
        LabelImpellerBladeAngle.AutoSize = True
        LabelImpellerBladeAngle.Location = New Point(66, 254)
        LabelImpellerBladeAngle.Margin = New WF.Padding(3, 3, 3, 0)
        LabelImpellerBladeAngle.Name = "LabelImpellerBladeAngle"
        LabelImpellerBladeAngle.Size = New Size(157, 20)
        LabelImpellerBladeAngle.TabIndex = 128
        LabelImpellerBladeAngle.Text = "Blade Angle (degrees)"
        LabelImpellerBladeAngle.TextAlign = ContentAlignment.TopRight
        '
        'TB111bladeangle1
        '
        TB111bladeangle1.Location = New Point(229, 254)
        TB111bladeangle1.Margin = New WF.Padding(3, 3, 0, 0)
        TB111bladeangle1.Name = "TB111bladeangle1"
        TB111bladeangle1.Size = New Size(140, 27)
        TB111bladeangle1.TabIndex = 13
        '
        'TB112bladeangle2
        '
        TB112bladeangle2.Location = New Point(394, 254)
        TB112bladeangle2.Name = "TB112bladeangle2"
        TB112bladeangle2.Size = New Size(140, 27)
        TB112bladeangle2.TabIndex = 32
        '
        'TB113bladeangle3
        '
        TB113bladeangle3.Location = New Point(559, 254)
        TB113bladeangle3.Name = "TB113bladeangle3"
        TB113bladeangle3.Size = New Size(140, 27)
        TB113bladeangle3.TabIndex = 50
        '
        'TB114bladeangle4
        '
        TB114bladeangle4.Location = New Point(724, 254)
        TB114bladeangle4.Name = "TB114bladeangle4"
        TB114bladeangle4.Size = New Size(140, 27)
        TB114bladeangle4.TabIndex = 68
        '
        'LabelNrOfImpellers
        '
        LabelNrOfImpellers.Anchor = WF.AnchorStyles.Top Or WF.AnchorStyles.Right
        LabelNrOfImpellers.AutoSize = True
        LabelNrOfImpellers.Location = New Point(73, 286)
        LabelNrOfImpellers.Margin = New WF.Padding(3, 3, 3, 0)
        LabelNrOfImpellers.Name = "LabelNrOfImpellers"
        LabelNrOfImpellers.Size = New Size(150, 20)
        LabelNrOfImpellers.TabIndex = 127
        LabelNrOfImpellers.Text = "Number of Impellers "
        LabelNrOfImpellers.TextAlign = ContentAlignment.TopRight
        '
        'TB121impnr1
        '
        TB121impnr1.Location = New Point(229, 286)
        TB121impnr1.Margin = New WF.Padding(3, 3, 0, 0)
        TB121impnr1.Name = "TB121impnr1"
        TB121impnr1.Size = New Size(140, 27)
        TB121impnr1.TabIndex = 14
        '
        'TB122impnr2
        '
        TB122impnr2.Location = New Point(394, 286)
        TB122impnr2.Name = "TB122impnr2"
        TB122impnr2.Size = New Size(140, 27)
        TB122impnr2.TabIndex = 33
        '
        'TB123impnr3
        '
        TB123impnr3.Location = New Point(559, 286)
        TB123impnr3.Name = "TB123impnr3"
        TB123impnr3.Size = New Size(140, 27)
        TB123impnr3.TabIndex = 51
        '
        'TB124impnr4
        '
        TB124impnr4.Location = New Point(724, 286)
        TB124impnr4.Name = "TB124impnr4"
        TB124impnr4.Size = New Size(140, 27)
        TB124impnr4.TabIndex = 69
        '
        'LB106firstimpclearance
        '
        LB106firstimpclearance.Anchor = WF.AnchorStyles.Top Or WF.AnchorStyles.Right
        LB106firstimpclearance.AutoSize = True
        LB106firstimpclearance.Location = New Point(37, 318)
        LB106firstimpclearance.Margin = New WF.Padding(3, 3, 3, 0)
        LB106firstimpclearance.Name = "LB106firstimpclearance"
        LB106firstimpclearance.Size = New Size(186, 20)
        LB106firstimpclearance.TabIndex = 126
        LB106firstimpclearance.Text = "First Bottom Clearance (m)"
        LB106firstimpclearance.TextAlign = ContentAlignment.TopRight
        '
        'TB131firstc1
        '
        TB131firstc1.Location = New Point(229, 318)
        TB131firstc1.Margin = New WF.Padding(3, 3, 0, 0)
        TB131firstc1.Name = "TB131firstc1"
        TB131firstc1.Size = New Size(140, 27)
        TB131firstc1.TabIndex = 15
        '
        'TB132firstc2
        '
        TB132firstc2.Location = New Point(394, 318)
        TB132firstc2.Name = "TB132firstc2"
        TB132firstc2.Size = New Size(140, 27)
        TB132firstc2.TabIndex = 34
        '
        'TB133firstc3
        '
        TB133firstc3.Location = New Point(559, 318)
        TB133firstc3.Name = "TB133firstc3"
        TB133firstc3.Size = New Size(140, 27)
        TB133firstc3.TabIndex = 52
        '
        'TB134firstc4
        '
        TB134firstc4.Location = New Point(724, 318)
        TB134firstc4.Name = "TB134firstc4"
        TB134firstc4.Size = New Size(140, 27)
        TB134firstc4.TabIndex = 70
        '
        'LB107lastimpclearance
        '
        LB107lastimpclearance.Anchor = WF.AnchorStyles.Top Or WF.AnchorStyles.Right
        LB107lastimpclearance.AutoSize = True
        LB107lastimpclearance.Location = New Point(38, 350)
        LB107lastimpclearance.Margin = New WF.Padding(3, 3, 3, 0)
        LB107lastimpclearance.Name = "LB107lastimpclearance"
        LB107lastimpclearance.Size = New Size(185, 20)
        LB107lastimpclearance.TabIndex = 125
        LB107lastimpclearance.Text = "Last Bottom Clearance (m)"
        LB107lastimpclearance.TextAlign = ContentAlignment.TopRight
        '
        'TB141lastc1
        '
        TB141lastc1.Location = New Point(229, 350)
        TB141lastc1.Margin = New WF.Padding(3, 3, 0, 0)
        TB141lastc1.Name = "TB141lastc1"
        TB141lastc1.Size = New Size(140, 27)
        TB141lastc1.TabIndex = 16
        '
        'TB142lastc2
        '
        TB142lastc2.Location = New Point(394, 350)
        TB142lastc2.Margin = New WF.Padding(3, 3, 0, 0)
        TB142lastc2.Name = "TB142lastc2"
        TB142lastc2.Size = New Size(140, 27)
        TB142lastc2.TabIndex = 35
        '
        'TB143lastc3
        '
        TB143lastc3.Location = New Point(559, 350)
        TB143lastc3.Margin = New WF.Padding(3, 3, 0, 0)
        TB143lastc3.Name = "TB143lastc3"
        TB143lastc3.Size = New Size(140, 27)
        TB143lastc3.TabIndex = 53
        '
        'TB144lastc4
        '
        TB144lastc4.Location = New Point(724, 350)
        TB144lastc4.Margin = New WF.Padding(3, 3, 0, 0)
        TB144lastc4.Name = "TB144lastc4"
        TB144lastc4.Size = New Size(140, 27)
        TB144lastc4.TabIndex = 71
        '
        'LB104bladewidth
        '
        LB104bladewidth.Anchor = WF.AnchorStyles.Top Or WF.AnchorStyles.Right
        LB104bladewidth.AutoSize = True
        LB104bladewidth.Location = New Point(105, 190)
        LB104bladewidth.Margin = New WF.Padding(3, 3, 3, 0)
        LB104bladewidth.Name = "LB104bladewidth"
        LB104bladewidth.Size = New Size(118, 20)
        LB104bladewidth.TabIndex = 130
        LB104bladewidth.Text = "Blade Width (m)"
        LB104bladewidth.TextAlign = ContentAlignment.TopRight
        '
        'LabelImpellerNrBlades
        '
        LabelImpellerNrBlades.Anchor = WF.AnchorStyles.Top Or WF.AnchorStyles.Right
        LabelImpellerNrBlades.AutoSize = True
        LabelImpellerNrBlades.Location = New Point(90, 222)
        LabelImpellerNrBlades.Margin = New WF.Padding(3, 3, 3, 0)
        LabelImpellerNrBlades.Name = "LabelImpellerNrBlades"
        LabelImpellerNrBlades.Size = New Size(133, 20)
        LabelImpellerNrBlades.TabIndex = 129
        LabelImpellerNrBlades.Text = "Number of Blades "
        LabelImpellerNrBlades.TextAlign = ContentAlignment.TopRight
        '
        'CB061nrblades1
        '
        CB061nrblades1.DropDownStyle = WF.ComboBoxStyle.DropDownList
        CB061nrblades1.FormattingEnabled = True
        CB061nrblades1.Location = New Point(229, 222)
        CB061nrblades1.Margin = New WF.Padding(3, 3, 0, 0)
        CB061nrblades1.MaxDropDownItems = 20
        CB061nrblades1.Name = "CB061nrblades1"
        CB061nrblades1.Size = New Size(140, 28)
        CB061nrblades1.TabIndex = 12
        '
        'TB091bladewidth1
        '
        TB091bladewidth1.Location = New Point(229, 190)
        TB091bladewidth1.Margin = New WF.Padding(3, 3, 0, 0)
        TB091bladewidth1.Name = "TB091bladewidth1"
        TB091bladewidth1.Size = New Size(140, 27)
        TB091bladewidth1.TabIndex = 11
        '
        'CB062nrblades2
        '
        CB062nrblades2.DropDownStyle = WF.ComboBoxStyle.DropDownList
        CB062nrblades2.FormattingEnabled = True
        CB062nrblades2.Location = New Point(394, 222)
        CB062nrblades2.MaxDropDownItems = 31
        CB062nrblades2.Name = "CB062nrblades2"
        CB062nrblades2.Size = New Size(140, 28)
        CB062nrblades2.TabIndex = 31
        '
        'TB092bladewidth2
        '
        TB092bladewidth2.Location = New Point(394, 190)
        TB092bladewidth2.Name = "TB092bladewidth2"
        TB092bladewidth2.Size = New Size(140, 27)
        TB092bladewidth2.TabIndex = 30
        '
        'CB063nrblades3
        '
        CB063nrblades3.DropDownStyle = WF.ComboBoxStyle.DropDownList
        CB063nrblades3.FormattingEnabled = True
        CB063nrblades3.Location = New Point(559, 222)
        CB063nrblades3.MaxDropDownItems = 20
        CB063nrblades3.Name = "CB063nrblades3"
        CB063nrblades3.Size = New Size(140, 28)
        CB063nrblades3.TabIndex = 49
        '
        'TB093bladewidth3
        '
        TB093bladewidth3.Location = New Point(559, 190)
        TB093bladewidth3.Name = "TB093bladewidth3"
        TB093bladewidth3.Size = New Size(140, 27)
        TB093bladewidth3.TabIndex = 48
        '
        'CB064nrblades4
        '
        CB064nrblades4.DropDownStyle = WF.ComboBoxStyle.DropDownList
        CB064nrblades4.FormattingEnabled = True
        CB064nrblades4.Location = New Point(724, 222)
        CB064nrblades4.MaxDropDownItems = 20
        CB064nrblades4.Name = "CB064nrblades4"
        CB064nrblades4.Size = New Size(140, 28)
        CB064nrblades4.TabIndex = 67
        '
        'TB094bladewidth4
        '
        TB094bladewidth4.Location = New Point(724, 190)
        TB094bladewidth4.Name = "TB094bladewidth4"
        TB094bladewidth4.Size = New Size(140, 27)
        TB094bladewidth4.TabIndex = 66
        '
        'LB102impdiameter
        '
        LB102impdiameter.Anchor = WF.AnchorStyles.Top Or WF.AnchorStyles.Right
        LB102impdiameter.AutoSize = True
        LB102impdiameter.Location = New Point(125, 158)
        LB102impdiameter.Margin = New WF.Padding(3, 3, 3, 0)
        LB102impdiameter.Name = "LB102impdiameter"
        LB102impdiameter.Size = New Size(98, 20)
        LB102impdiameter.TabIndex = 131
        LB102impdiameter.Text = "Diameter (m)"
        LB102impdiameter.TextAlign = ContentAlignment.TopRight
        '
        'LabelImpellerPumpDir
        '
        LabelImpellerPumpDir.Anchor = WF.AnchorStyles.Top Or WF.AnchorStyles.Right
        LabelImpellerPumpDir.AutoSize = True
        LabelImpellerPumpDir.Location = New Point(107, 126)
        LabelImpellerPumpDir.Margin = New WF.Padding(3, 3, 3, 0)
        LabelImpellerPumpDir.Name = "LabelImpellerPumpDir"
        LabelImpellerPumpDir.Size = New Size(116, 20)
        LabelImpellerPumpDir.TabIndex = 132
        LabelImpellerPumpDir.Text = "Pump Direction "
        LabelImpellerPumpDir.TextAlign = ContentAlignment.TopRight
        '
        'CB071pumpdir1
        '
        CB071pumpdir1.DropDownStyle = WF.ComboBoxStyle.DropDownList
        CB071pumpdir1.ForeColor = SystemColors.WindowText
        CB071pumpdir1.FormattingEnabled = True
        CB071pumpdir1.Items.AddRange(New Object() {"Up", "Down"})
        CB071pumpdir1.Location = New Point(229, 126)
        CB071pumpdir1.Margin = New WF.Padding(3, 3, 0, 0)
        CB071pumpdir1.Name = "CB071pumpdir1"
        CB071pumpdir1.Size = New Size(140, 28)
        CB071pumpdir1.TabIndex = 9
        '
        'TB081D1
        '
        TB081D1.Location = New Point(229, 158)
        TB081D1.Margin = New WF.Padding(3, 3, 0, 0)
        TB081D1.Name = "TB081D1"
        TB081D1.Size = New Size(140, 27)
        TB081D1.TabIndex = 10
        '
        'CB072pumpdir2
        '
        CB072pumpdir2.DropDownStyle = WF.ComboBoxStyle.DropDownList
        CB072pumpdir2.FormattingEnabled = True
        CB072pumpdir2.Items.AddRange(New Object() {"Up", "Down"})
        CB072pumpdir2.Location = New Point(394, 126)
        CB072pumpdir2.Name = "CB072pumpdir2"
        CB072pumpdir2.Size = New Size(140, 28)
        CB072pumpdir2.TabIndex = 28
        '
        'TB082D2
        '
        TB082D2.Location = New Point(394, 158)
        TB082D2.Name = "TB082D2"
        TB082D2.Size = New Size(140, 27)
        TB082D2.TabIndex = 29
        '
        'CB073pumpdir3
        '
        CB073pumpdir3.DropDownStyle = WF.ComboBoxStyle.DropDownList
        CB073pumpdir3.FormattingEnabled = True
        CB073pumpdir3.Items.AddRange(New Object() {"Up", "Down"})
        CB073pumpdir3.Location = New Point(559, 126)
        CB073pumpdir3.Name = "CB073pumpdir3"
        CB073pumpdir3.Size = New Size(140, 28)
        CB073pumpdir3.TabIndex = 46
        '
        'TB083D3
        '
        TB083D3.Location = New Point(559, 158)
        TB083D3.Name = "TB083D3"
        TB083D3.Size = New Size(140, 27)
        TB083D3.TabIndex = 47
        '
        'CB074pumpdir4
        '
        CB074pumpdir4.DropDownStyle = WF.ComboBoxStyle.DropDownList
        CB074pumpdir4.FormattingEnabled = True
        CB074pumpdir4.Items.AddRange(New Object() {"Up", "Down"})
        CB074pumpdir4.Location = New Point(724, 126)
        CB074pumpdir4.Name = "CB074pumpdir4"
        CB074pumpdir4.Size = New Size(140, 28)
        CB074pumpdir4.TabIndex = 64
        '
        'TB084D4
        '
        TB084D4.Location = New Point(724, 158)
        TB084D4.Name = "TB084D4"
        TB084D4.Size = New Size(140, 27)
        TB084D4.TabIndex = 65
        '
        'GbImpellerHeader
        '
        GbImpellerHeader.Controls.Add(CkCustomAdjustmentsImpTab)
        GbImpellerHeader.Controls.Add(RbImpellers58)
        GbImpellerHeader.Controls.Add(RBimpellers14)
        GbImpellerHeader.Controls.Add(Label2)
        GbImpellerHeader.Location = New Point(-10, -10)
        GbImpellerHeader.Margin = New WF.Padding(0)
        GbImpellerHeader.Name = "GbImpellerHeader"
        GbImpellerHeader.Padding = New WF.Padding(0)
        GbImpellerHeader.Size = New Size(1000, 44)
        GbImpellerHeader.TabIndex = 100
        GbImpellerHeader.TabStop = False
        '
        'CkCustomAdjustmentsImpTab
        '
        CkCustomAdjustmentsImpTab.Font = New Font("Segoe UI", 11.25F)
        CkCustomAdjustmentsImpTab.ForeColor = SystemColors.ControlText
        CkCustomAdjustmentsImpTab.Location = New Point(704, 11)
        CkCustomAdjustmentsImpTab.Margin = New WF.Padding(0)
        CkCustomAdjustmentsImpTab.Name = "CkCustomAdjustmentsImpTab"
        CkCustomAdjustmentsImpTab.Size = New Size(190, 23)
        CkCustomAdjustmentsImpTab.TabIndex = 100
        CkCustomAdjustmentsImpTab.Text = "Custom Adjustments"
        CkCustomAdjustmentsImpTab.UseVisualStyleBackColor = True
        '
        'RbImpellers58
        '
        RbImpellers58.AutoSize = True
        RbImpellers58.Font = New Font("Segoe UI", 11.25F)
        RbImpellers58.ForeColor = SystemColors.ControlText
        RbImpellers58.Location = New Point(287, 11)
        RbImpellers58.Margin = New WF.Padding(0)
        RbImpellers58.Name = "RbImpellers58"
        RbImpellers58.Size = New Size(110, 24)
        RbImpellers58.TabIndex = 3
        RbImpellers58.Text = "Edit Sets 5-8"
        RbImpellers58.UseVisualStyleBackColor = True
        '
        'RBimpellers14
        '
        RBimpellers14.AutoSize = True
        RBimpellers14.Checked = True
        RBimpellers14.Font = New Font("Segoe UI", 11.25F)
        RBimpellers14.ForeColor = SystemColors.ControlText
        RBimpellers14.Location = New Point(137, 11)
        RBimpellers14.Margin = New WF.Padding(0)
        RBimpellers14.Name = "RBimpellers14"
        RBimpellers14.Size = New Size(110, 24)
        RBimpellers14.TabIndex = 2
        RBimpellers14.TabStop = True
        RBimpellers14.Text = "Edit Sets 1-4"
        RBimpellers14.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Label2.Anchor = WF.AnchorStyles.Top Or WF.AnchorStyles.Left Or WF.AnchorStyles.Right
        Label2.AutoSize = True
        Label2.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label2.ForeColor = SystemColors.ControlText
        Label2.Location = New Point(41, 12)
        Label2.Margin = New WF.Padding(0)
        Label2.Name = "Label2"
        Label2.Size = New Size(74, 20)
        Label2.TabIndex = 1
        Label2.Text = "Impellers"
        Label2.TextAlign = ContentAlignment.TopRight
        '
        'TabBaffles2
        '
        TabBaffles2.Controls.Add(PbXcloseBafflePanels)
        TabBaffles2.Controls.Add(BtnSwapBaffles34)
        TabBaffles2.Controls.Add(BtnSwapBaffles23)
        TabBaffles2.Controls.Add(BtnSwapBaffles12)
        TabBaffles2.Controls.Add(CkAutoPositionBaffles)
        TabBaffles2.Controls.Add(TlpBaffleHeader)
        TabBaffles2.Controls.Add(GrbBaffleGeometry)
        TabBaffles2.Controls.Add(GrbBaffleStyles)
        TabBaffles2.Location = New Point(4, 29)
        TabBaffles2.Name = "TabBaffles2"
        TabBaffles2.Size = New Size(885, 637)
        TabBaffles2.TabIndex = 15
        TabBaffles2.Text = "Baffles"
        TabBaffles2.UseVisualStyleBackColor = True
        '
        'PbXcloseBafflePanels
        '
        PbXcloseBafflePanels.BackgroundImage = CType(resources.GetObject("PbXcloseBafflePanels.BackgroundImage"), System.Drawing.Image)
        PbXcloseBafflePanels.BackgroundImageLayout = WF.ImageLayout.Zoom
        PbXcloseBafflePanels.BorderStyle = WF.BorderStyle.FixedSingle
        PbXcloseBafflePanels.Location = New Point(857, 377)
        PbXcloseBafflePanels.Name = "PbXcloseBafflePanels"
        PbXcloseBafflePanels.Size = New Size(18, 18)
        PbXcloseBafflePanels.TabIndex = 130
        PbXcloseBafflePanels.TabStop = False
        PbXcloseBafflePanels.Visible = False
        '
        'BtnSwapBaffles34
        '
        BtnSwapBaffles34.BackgroundImage = CType(resources.GetObject("BtnSwapBaffles34.BackgroundImage"), System.Drawing.Image)
        BtnSwapBaffles34.BackgroundImageLayout = WF.ImageLayout.Stretch
        BtnSwapBaffles34.FlatAppearance.BorderColor = Color.White
        BtnSwapBaffles34.FlatAppearance.BorderSize = 0
        BtnSwapBaffles34.FlatStyle = WF.FlatStyle.Flat
        BtnSwapBaffles34.Location = New Point(674, 60)
        BtnSwapBaffles34.Name = "BtnSwapBaffles34"
        BtnSwapBaffles34.Size = New Size(24, 12)
        BtnSwapBaffles34.TabIndex = 134
        BtnSwapBaffles34.TextImageRelation = WF.TextImageRelation.ImageAboveText
        BtnSwapBaffles34.UseVisualStyleBackColor = True
        '
        'BtnSwapBaffles23
        '
        BtnSwapBaffles23.BackgroundImage = CType(resources.GetObject("BtnSwapBaffles23.BackgroundImage"), System.Drawing.Image)
        BtnSwapBaffles23.BackgroundImageLayout = WF.ImageLayout.Stretch
        BtnSwapBaffles23.FlatAppearance.BorderColor = Color.White
        BtnSwapBaffles23.FlatAppearance.BorderSize = 0
        BtnSwapBaffles23.FlatStyle = WF.FlatStyle.Flat
        BtnSwapBaffles23.Location = New Point(537, 60)
        BtnSwapBaffles23.Name = "BtnSwapBaffles23"
        BtnSwapBaffles23.Size = New Size(24, 12)
        BtnSwapBaffles23.TabIndex = 133
        BtnSwapBaffles23.TextImageRelation = WF.TextImageRelation.ImageAboveText
        BtnSwapBaffles23.UseVisualStyleBackColor = True
        '
        'BtnSwapBaffles12
        '
        BtnSwapBaffles12.BackgroundImage = CType(resources.GetObject("BtnSwapBaffles12.BackgroundImage"), System.Drawing.Image)
        BtnSwapBaffles12.BackgroundImageLayout = WF.ImageLayout.Stretch
        BtnSwapBaffles12.FlatAppearance.BorderColor = Color.White
        BtnSwapBaffles12.FlatAppearance.BorderSize = 0
        BtnSwapBaffles12.FlatStyle = WF.FlatStyle.Flat
        BtnSwapBaffles12.Location = New Point(400, 60)
        BtnSwapBaffles12.Name = "BtnSwapBaffles12"
        BtnSwapBaffles12.Size = New Size(24, 12)
        BtnSwapBaffles12.TabIndex = 132
        BtnSwapBaffles12.TextImageRelation = WF.TextImageRelation.ImageAboveText
        BtnSwapBaffles12.UseVisualStyleBackColor = True
        '
        'CkAutoPositionBaffles
        '
        CkAutoPositionBaffles.AutoSize = True
        CkAutoPositionBaffles.Checked = True
        CkAutoPositionBaffles.CheckState = WF.CheckState.Checked
        CkAutoPositionBaffles.Location = New Point(685, 12)
        CkAutoPositionBaffles.MinimumSize = New Size(121, 25)
        CkAutoPositionBaffles.Name = "CkAutoPositionBaffles"
        CkAutoPositionBaffles.Size = New Size(174, 25)
        CkAutoPositionBaffles.TabIndex = 131
        CkAutoPositionBaffles.Text = "Automatic Positioning"
        CkAutoPositionBaffles.UseVisualStyleBackColor = True
        CkAutoPositionBaffles.Visible = False
        '
        'TlpBaffleHeader
        '
        TlpBaffleHeader.ColumnCount = 4
        TlpBaffleHeader.ColumnStyles.Add(New WF.ColumnStyle(WF.SizeType.Percent, 26.056337F))
        TlpBaffleHeader.ColumnStyles.Add(New WF.ColumnStyle(WF.SizeType.Percent, 24.647888F))
        TlpBaffleHeader.ColumnStyles.Add(New WF.ColumnStyle(WF.SizeType.Percent, 20.070423F))
        TlpBaffleHeader.ColumnStyles.Add(New WF.ColumnStyle(WF.SizeType.Percent, 29.225351F))
        TlpBaffleHeader.Controls.Add(RbBafflesAutomatic, 1, 0)
        TlpBaffleHeader.Controls.Add(LabelBaffleDesignCaption, 0, 0)
        TlpBaffleHeader.Controls.Add(RbBafflesManual, 2, 0)
        TlpBaffleHeader.Controls.Add(RbNoBaffles, 3, 0)
        TlpBaffleHeader.Location = New Point(11, 8)
        TlpBaffleHeader.Name = "TlpBaffleHeader"
        TlpBaffleHeader.RowCount = 1
        TlpBaffleHeader.RowStyles.Add(New WF.RowStyle(WF.SizeType.Absolute, 44F))
    End Sub

End Class
