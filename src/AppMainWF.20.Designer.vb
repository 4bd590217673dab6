Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart24()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AppMainWF))
        LabelSpargerOBLS.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelSpargerOBLS.AutoSize = True
        LabelSpargerOBLS.Location = New Point(67, 343)
        LabelSpargerOBLS.Margin = New Padding(3, 3, 3, 0)
        LabelSpargerOBLS.Name = "LabelSpargerOBLS"
        LabelSpargerOBLS.Size = New Size(197, 20)
        LabelSpargerOBLS.TabIndex = 16
        LabelSpargerOBLS.Text = "Off Bottom Last Sparger (m)"
        LabelSpargerOBLS.TextAlign = ContentAlignment.TopRight
        LabelSpargerOBFS.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelSpargerOBFS.AutoSize = True
        LabelSpargerOBFS.Location = New Point(66, 309)
        LabelSpargerOBFS.Margin = New Padding(3, 3, 3, 0)
        LabelSpargerOBFS.Name = "LabelSpargerOBFS"
        LabelSpargerOBFS.Size = New Size(198, 20)
        LabelSpargerOBFS.TabIndex = 15
        LabelSpargerOBFS.Text = "Off Bottom First Sparger (m)"
        LabelSpargerOBFS.TextAlign = ContentAlignment.TopRight
        TB238spgoffbottom1.Location = New Point(270, 343)
        TB238spgoffbottom1.Name = "TB238spgoffbottom1"
        TB238spgoffbottom1.Size = New Size(121, 27)
        TB238spgoffbottom1.TabIndex = 27
        TB237spgoffbottom1.Location = New Point(270, 309)
        TB237spgoffbottom1.Name = "TB237spgoffbottom1"
        TB237spgoffbottom1.Size = New Size(121, 27)
        TB237spgoffbottom1.TabIndex = 26
        TB238spgoffbottom2.Location = New Point(412, 343)
        TB238spgoffbottom2.Name = "TB238spgoffbottom2"
        TB238spgoffbottom2.Size = New Size(121, 27)
        TB238spgoffbottom2.TabIndex = 38
        TB237spgoffbottom2.Location = New Point(412, 309)
        TB237spgoffbottom2.Name = "TB237spgoffbottom2"
        TB237spgoffbottom2.Size = New Size(121, 27)
        TB237spgoffbottom2.TabIndex = 37
        TB238spgoffbottom3.Location = New Point(554, 343)
        TB238spgoffbottom3.Name = "TB238spgoffbottom3"
        TB238spgoffbottom3.Size = New Size(121, 27)
        TB238spgoffbottom3.TabIndex = 49
        TB237spgoffbottom3.Location = New Point(554, 309)
        TB237spgoffbottom3.Name = "TB237spgoffbottom3"
        TB237spgoffbottom3.Size = New Size(121, 27)
        TB237spgoffbottom3.TabIndex = 48
        TB238spgoffbottom4.Location = New Point(696, 343)
        TB238spgoffbottom4.Name = "TB238spgoffbottom4"
        TB238spgoffbottom4.Size = New Size(121, 27)
        TB238spgoffbottom4.TabIndex = 60
        TB237spgoffbottom4.Location = New Point(696, 309)
        TB237spgoffbottom4.Name = "TB237spgoffbottom4"
        TB237spgoffbottom4.Size = New Size(121, 27)
        TB237spgoffbottom4.TabIndex = 59
        LabelNrOfSpargers.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelNrOfSpargers.AutoSize = True
        LabelNrOfSpargers.Location = New Point(121, 275)
        LabelNrOfSpargers.Margin = New Padding(3, 3, 3, 0)
        LabelNrOfSpargers.Name = "LabelNrOfSpargers"
        LabelNrOfSpargers.Size = New Size(143, 20)
        LabelNrOfSpargers.TabIndex = 14
        LabelNrOfSpargers.Text = "Number of Spargers"
        LabelNrOfSpargers.TextAlign = ContentAlignment.TopRight
        TB237nrspargers1.Location = New Point(270, 275)
        TB237nrspargers1.Name = "TB237nrspargers1"
        TB237nrspargers1.Size = New Size(121, 27)
        TB237nrspargers1.TabIndex = 25
        TB237nrspargers2.Location = New Point(412, 275)
        TB237nrspargers2.Name = "TB237nrspargers2"
        TB237nrspargers2.Size = New Size(121, 27)
        TB237nrspargers2.TabIndex = 36
        TB237nrspargers3.Location = New Point(554, 275)
        TB237nrspargers3.Name = "TB237nrspargers3"
        TB237nrspargers3.Size = New Size(121, 27)
        TB237nrspargers3.TabIndex = 47
        TB237nrspargers4.Location = New Point(696, 275)
        TB237nrspargers4.Name = "TB237nrspargers4"
        TB237nrspargers4.Size = New Size(121, 27)
        TB237nrspargers4.TabIndex = 58
        LabelSpargerDirection.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelSpargerDirection.AutoSize = True
        LabelSpargerDirection.Location = New Point(194, 241)
        LabelSpargerDirection.Margin = New Padding(3, 3, 3, 0)
        LabelSpargerDirection.Name = "LabelSpargerDirection"
        LabelSpargerDirection.Size = New Size(70, 20)
        LabelSpargerDirection.TabIndex = 13
        LabelSpargerDirection.Text = "Direction"
        LabelSpargerDirection.TextAlign = ContentAlignment.TopRight
        CB32spargerdirection1.DropDownStyle = ComboBoxStyle.DropDownList
        CB32spargerdirection1.FormattingEnabled = True
        CB32spargerdirection1.Items.AddRange(New Object() {"Down", "Up"})
        CB32spargerdirection1.Location = New Point(270, 241)
        CB32spargerdirection1.Name = "CB32spargerdirection1"
        CB32spargerdirection1.Size = New Size(121, 28)
        CB32spargerdirection1.TabIndex = 24
        CB32spargerdirection2.DropDownStyle = ComboBoxStyle.DropDownList
        CB32spargerdirection2.FormattingEnabled = True
        CB32spargerdirection2.Items.AddRange(New Object() {"Down", "Up"})
        CB32spargerdirection2.Location = New Point(412, 241)
        CB32spargerdirection2.Name = "CB32spargerdirection2"
        CB32spargerdirection2.Size = New Size(121, 28)
        CB32spargerdirection2.TabIndex = 35
        CB32spargerdirection3.DropDownStyle = ComboBoxStyle.DropDownList
        CB32spargerdirection3.FormattingEnabled = True
        CB32spargerdirection3.Items.AddRange(New Object() {"Down", "Up"})
        CB32spargerdirection3.Location = New Point(554, 241)
        CB32spargerdirection3.Name = "CB32spargerdirection3"
        CB32spargerdirection3.Size = New Size(121, 28)
        CB32spargerdirection3.TabIndex = 46
        CB32spargerdirection4.DropDownStyle = ComboBoxStyle.DropDownList
        CB32spargerdirection4.FormattingEnabled = True
        CB32spargerdirection4.Items.AddRange(New Object() {"Down", "Up"})
        CB32spargerdirection4.Location = New Point(696, 241)
        CB32spargerdirection4.Name = "CB32spargerdirection4"
        CB32spargerdirection4.Size = New Size(121, 28)
        CB32spargerdirection4.TabIndex = 57
        LbSpargerDeltaP.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbSpargerDeltaP.AutoSize = True
        LbSpargerDeltaP.Location = New Point(127, 207)
        LbSpargerDeltaP.Margin = New Padding(3, 3, 3, 0)
        LbSpargerDeltaP.Name = "LbSpargerDeltaP"
        LbSpargerDeltaP.Size = New Size(137, 20)
        LbSpargerDeltaP.TabIndex = 62
        LbSpargerDeltaP.Text = "Pressure Loss (Atm)"
        LbSpargerDeltaP.TextAlign = ContentAlignment.TopRight
        LbSpargerDP1.BorderStyle = BorderStyle.FixedSingle
        LbSpargerDP1.Location = New Point(270, 207)
        LbSpargerDP1.Margin = New Padding(3, 3, 3, 0)
        LbSpargerDP1.Name = "LbSpargerDP1"
        LbSpargerDP1.Size = New Size(120, 26)
        LbSpargerDP1.TabIndex = 63
        LbSpargerDP1.Text = "LbSpargerDP1"
        LbSpargerDP2.BorderStyle = BorderStyle.FixedSingle
        LbSpargerDP2.Location = New Point(412, 207)
        LbSpargerDP2.Margin = New Padding(3, 3, 3, 0)
        LbSpargerDP2.Name = "LbSpargerDP2"
        LbSpargerDP2.Size = New Size(120, 26)
        LbSpargerDP2.TabIndex = 64
        LbSpargerDP2.Text = "LbSpargerDP2"
        LbSpargerDP3.BorderStyle = BorderStyle.FixedSingle
        LbSpargerDP3.Location = New Point(554, 207)
        LbSpargerDP3.Margin = New Padding(3, 3, 3, 0)
        LbSpargerDP3.Name = "LbSpargerDP3"
        LbSpargerDP3.Size = New Size(120, 26)
        LbSpargerDP3.TabIndex = 65
        LbSpargerDP3.Text = "LbSpargerDP3"
        LbSpargerDP4.BorderStyle = BorderStyle.FixedSingle
        LbSpargerDP4.Location = New Point(696, 207)
        LbSpargerDP4.Margin = New Padding(3, 3, 3, 0)
        LbSpargerDP4.Name = "LbSpargerDP4"
        LbSpargerDP4.Size = New Size(120, 26)
        LbSpargerDP4.TabIndex = 66
        LbSpargerDP4.Text = "LbSpargerDP4"
        PbXcloseSpargerPanels.BackgroundImage = CType(resources.GetObject("PbXcloseSpargerPanels.BackgroundImage"), Image)
        PbXcloseSpargerPanels.BackgroundImageLayout = ImageLayout.Zoom
        PbXcloseSpargerPanels.BorderStyle = BorderStyle.FixedSingle
        PbXcloseSpargerPanels.Location = New Point(826, 468)
        PbXcloseSpargerPanels.Name = "PbXcloseSpargerPanels"
        PbXcloseSpargerPanels.Size = New Size(18, 18)
        PbXcloseSpargerPanels.TabIndex = 234
        PbXcloseSpargerPanels.TabStop = False
        PbXcloseSpargerPanels.Visible = False
        GrbSpargerStyles.Controls.Add(TlpSpargerStyles)
        GrbSpargerStyles.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        GrbSpargerStyles.Location = New Point(8, 480)
        GrbSpargerStyles.Name = "GrbSpargerStyles"
        GrbSpargerStyles.Size = New Size(853, 145)
        GrbSpargerStyles.TabIndex = 62
        GrbSpargerStyles.TabStop = False
        GrbSpargerStyles.Text = "Sparger Styles"
        GrbSpargerStyles.Visible = False
        TlpSpargerStyles.ColumnCount = 7
        TlpSpargerStyles.ColumnStyles.Add(New ColumnStyle())
        TlpSpargerStyles.ColumnStyles.Add(New ColumnStyle())
        TlpSpargerStyles.ColumnStyles.Add(New ColumnStyle())
        TlpSpargerStyles.ColumnStyles.Add(New ColumnStyle())
        TlpSpargerStyles.ColumnStyles.Add(New ColumnStyle())
        TlpSpargerStyles.ColumnStyles.Add(New ColumnStyle())
        TlpSpargerStyles.ColumnStyles.Add(New ColumnStyle())
        TlpSpargerStyles.Controls.Add(PbSprgDipTube, 1, 0)
        TlpSpargerStyles.Controls.Add(PbSprgBottleCap, 0, 0)
        TlpSpargerStyles.Controls.Add(PbSprgPipe, 2, 0)
        TlpSpargerStyles.Controls.Add(RbSprgQuadPipe, 4, 1)
        TlpSpargerStyles.Controls.Add(RbSprgPorousPlate, 3, 1)
        TlpSpargerStyles.Controls.Add(PbSprgPorousPlate, 3, 0)
        TlpSpargerStyles.Controls.Add(RbSprgPipe, 2, 1)
        TlpSpargerStyles.Controls.Add(PbSprgQuadPipe, 4, 0)
        TlpSpargerStyles.Controls.Add(RbSprgDipTube, 1, 1)
        TlpSpargerStyles.Controls.Add(RbSprgBottleCap, 0, 1)
        TlpSpargerStyles.Controls.Add(RbSprgRing, 5, 1)
        TlpSpargerStyles.Controls.Add(RbSprgStraightPipe, 6, 1)
        TlpSpargerStyles.Controls.Add(PbSprgRing, 5, 0)
        TlpSpargerStyles.Controls.Add(PbSprgStraightPipe, 6, 0)
        TlpSpargerStyles.Location = New Point(4, 23)
        TlpSpargerStyles.Margin = New Padding(0)
        TlpSpargerStyles.Name = "TlpSpargerStyles"
        TlpSpargerStyles.RowCount = 2
        TlpSpargerStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 90F))
        TlpSpargerStyles.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        TlpSpargerStyles.Size = New Size(840, 119)
        TlpSpargerStyles.TabIndex = 63
        PbSprgDipTube.BackgroundImage = CType(resources.GetObject("PbSprgDipTube.BackgroundImage"), Image)
        PbSprgDipTube.BackgroundImageLayout = ImageLayout.Zoom
        PbSprgDipTube.Location = New Point(119, 3)
        PbSprgDipTube.Name = "PbSprgDipTube"
        PbSprgDipTube.Size = New Size(110, 80)
        PbSprgDipTube.TabIndex = 12
        PbSprgDipTube.TabStop = False
        PbSprgBottleCap.BackgroundImage = CType(resources.GetObject("PbSprgBottleCap.BackgroundImage"), Image)
        PbSprgBottleCap.BackgroundImageLayout = ImageLayout.Zoom
        PbSprgBottleCap.Location = New Point(3, 3)
        PbSprgBottleCap.Name = "PbSprgBottleCap"
        PbSprgBottleCap.Size = New Size(110, 80)
        PbSprgBottleCap.TabIndex = 11
        PbSprgBottleCap.TabStop = False
        PbSprgPipe.BackgroundImage = CType(resources.GetObject("PbSprgPipe.BackgroundImage"), Image)
        PbSprgPipe.BackgroundImageLayout = ImageLayout.Zoom
        PbSprgPipe.Location = New Point(235, 3)
        PbSprgPipe.Name = "PbSprgPipe"
        PbSprgPipe.Size = New Size(110, 80)
        PbSprgPipe.TabIndex = 13
        PbSprgPipe.TabStop = False
        RbSprgQuadPipe.AutoSize = True
        RbSprgQuadPipe.Font = New Font("Segoe UI", 11.25F)
        RbSprgQuadPipe.Location = New Point(465, 91)
        RbSprgQuadPipe.Margin = New Padding(1, 1, 0, 0)
        RbSprgQuadPipe.Name = "RbSprgQuadPipe"
        RbSprgQuadPipe.Size = New Size(119, 24)
        RbSprgQuadPipe.TabIndex = 68
        RbSprgQuadPipe.TabStop = True
        RbSprgQuadPipe.Tag = "Quad Sparger"
        RbSprgQuadPipe.Text = "Quad Sparger"
        RbSprgQuadPipe.UseVisualStyleBackColor = True
        RbSprgPorousPlate.AutoSize = True
        RbSprgPorousPlate.Font = New Font("Segoe UI", 11.25F)
        RbSprgPorousPlate.Location = New Point(349, 91)
        RbSprgPorousPlate.Margin = New Padding(1, 1, 0, 0)
        RbSprgPorousPlate.Name = "RbSprgPorousPlate"
        RbSprgPorousPlate.Size = New Size(108, 24)
        RbSprgPorousPlate.TabIndex = 67
        RbSprgPorousPlate.TabStop = True
        RbSprgPorousPlate.Tag = "Porous Plate"
        RbSprgPorousPlate.Text = "Porous Plate"
        RbSprgPorousPlate.UseVisualStyleBackColor = True
        PbSprgPorousPlate.BackgroundImage = CType(resources.GetObject("PbSprgPorousPlate.BackgroundImage"), Image)
        PbSprgPorousPlate.BackgroundImageLayout = ImageLayout.Zoom
        PbSprgPorousPlate.ErrorImage = Nothing
        PbSprgPorousPlate.Location = New Point(351, 3)
        PbSprgPorousPlate.Name = "PbSprgPorousPlate"
        PbSprgPorousPlate.Size = New Size(110, 80)
        PbSprgPorousPlate.TabIndex = 14
        PbSprgPorousPlate.TabStop = False
        RbSprgPipe.AutoSize = True
        RbSprgPipe.Font = New Font("Segoe UI", 11.25F)
        RbSprgPipe.Location = New Point(233, 91)
        RbSprgPipe.Margin = New Padding(1, 1, 0, 0)
        RbSprgPipe.Name = "RbSprgPipe"
        RbSprgPipe.Size = New Size(112, 24)
        RbSprgPipe.TabIndex = 66
        RbSprgPipe.TabStop = True
        RbSprgPipe.Tag = "Pipe Sparger"
        RbSprgPipe.Text = "Pipe Sparger"
        RbSprgPipe.UseVisualStyleBackColor = True
        PbSprgQuadPipe.BackgroundImage = CType(resources.GetObject("PbSprgQuadPipe.BackgroundImage"), Image)
        PbSprgQuadPipe.BackgroundImageLayout = ImageLayout.Zoom
        PbSprgQuadPipe.Location = New Point(467, 3)
        PbSprgQuadPipe.Name = "PbSprgQuadPipe"
        PbSprgQuadPipe.Size = New Size(110, 80)
        PbSprgQuadPipe.TabIndex = 15
        PbSprgQuadPipe.TabStop = False
        RbSprgDipTube.AutoSize = True
        RbSprgDipTube.Font = New Font("Segoe UI", 11.25F)
        RbSprgDipTube.Location = New Point(117, 91)
        RbSprgDipTube.Margin = New Padding(1, 1, 0, 0)
        RbSprgDipTube.Name = "RbSprgDipTube"
        RbSprgDipTube.Size = New Size(88, 24)
        RbSprgDipTube.TabIndex = 65
        RbSprgDipTube.TabStop = True
        RbSprgDipTube.Tag = "Dip Tube"
        RbSprgDipTube.Text = "Dip Tube"
        RbSprgDipTube.UseVisualStyleBackColor = True
        RbSprgBottleCap.AutoSize = True
        RbSprgBottleCap.Font = New Font("Segoe UI", 11.25F)
        RbSprgBottleCap.Location = New Point(1, 91)
        RbSprgBottleCap.Margin = New Padding(1, 1, 0, 0)
        RbSprgBottleCap.Name = "RbSprgBottleCap"
        RbSprgBottleCap.Size = New Size(97, 24)
        RbSprgBottleCap.TabIndex = 64
        RbSprgBottleCap.TabStop = True
        RbSprgBottleCap.Tag = "Bottle Cap"
        RbSprgBottleCap.Text = "Bottle Cap"
        RbSprgBottleCap.UseVisualStyleBackColor = True
        RbSprgRing.AutoSize = True
        RbSprgRing.Font = New Font("Segoe UI", 11.25F)
        RbSprgRing.Location = New Point(585, 91)
        RbSprgRing.Margin = New Padding(1, 1, 0, 0)
        RbSprgRing.Name = "RbSprgRing"
        RbSprgRing.Size = New Size(107, 24)
        RbSprgRing.TabIndex = 69
        RbSprgRing.TabStop = True
        RbSprgRing.Tag = "Ringsparger"
        RbSprgRing.Text = "Ringsparger"
        RbSprgRing.UseVisualStyleBackColor = True
        RbSprgStraightPipe.AutoSize = True
        RbSprgStraightPipe.Font = New Font("Segoe UI", 11.25F)
        RbSprgStraightPipe.Location = New Point(701, 91)
        RbSprgStraightPipe.Margin = New Padding(1, 1, 0, 0)
        RbSprgStraightPipe.Name = "RbSprgStraightPipe"
        RbSprgStraightPipe.Size = New Size(112, 24)
        RbSprgStraightPipe.TabIndex = 70
        RbSprgStraightPipe.TabStop = True
        RbSprgStraightPipe.Tag = "Straight Pipe"
        RbSprgStraightPipe.Text = "Straight Pipe"
        RbSprgStraightPipe.UseVisualStyleBackColor = True
        PbSprgRing.BackgroundImage = CType(resources.GetObject("PbSprgRing.BackgroundImage"), Image)
        PbSprgRing.BackgroundImageLayout = ImageLayout.Zoom
        PbSprgRing.Location = New Point(587, 3)
        PbSprgRing.Name = "PbSprgRing"
        PbSprgRing.Size = New Size(110, 80)
        PbSprgRing.TabIndex = 16
        PbSprgRing.TabStop = False
        PbSprgStraightPipe.BackgroundImage = CType(resources.GetObject("PbSprgStraightPipe.BackgroundImage"), Image)
        PbSprgStraightPipe.BackgroundImageLayout = ImageLayout.Zoom
        PbSprgStraightPipe.Location = New Point(703, 3)
        PbSprgStraightPipe.Name = "PbSprgStraightPipe"
        PbSprgStraightPipe.Size = New Size(110, 80)
        PbSprgStraightPipe.TabIndex = 17
        PbSprgStraightPipe.TabStop = False
        TabHeat2.Controls.Add(GrbHTInternals)
        TabHeat2.Controls.Add(GrbTlpHTjackets)
        TabHeat2.Controls.Add(BtnResizeHTinternals)
        TabHeat2.Controls.Add(LblHTRmessage)
        TabHeat2.Controls.Add(CheckHeatTransfer)
        TabHeat2.Controls.Add(BtnHTsystemResults)
        TabHeat2.Controls.Add(GrbHTsystem)
        TabHeat2.Controls.Add(LB270wallarea)
        TabHeat2.Controls.Add(LblWallJacketFlowVelocity)
        TabHeat2.Controls.Add(LB271wallarea)
        TabHeat2.Controls.Add(TxtWallJacketFlowVel)
        TabHeat2.Controls.Add(LblWallJacketReCaption)
        TabHeat2.Controls.Add(LbWallRey)
        TabHeat2.Controls.Add(LblBottomJacketFlowVelCaption)
        TabHeat2.Controls.Add(TxtBottomJacketFlowVel)
        TabHeat2.Controls.Add(LblBottomJacketReCaption)
        TabHeat2.Controls.Add(LbBottomRey)
        TabHeat2.Controls.Add(Label363wallbottomarea)
        TabHeat2.Controls.Add(LB272bottomarea)
        TabHeat2.Location = New Point(4, 29)
        TabHeat2.Name = "TabHeat2"
        TabHeat2.Size = New Size(885, 637)
        TabHeat2.TabIndex = 18
        TabHeat2.Text = "HT System"
        TabHeat2.UseVisualStyleBackColor = True
        GrbHTInternals.BorderStyle = BorderStyle.FixedSingle
        GrbHTInternals.Controls.Add(TlpHTInternals)
        GrbHTInternals.Location = New Point(480, 115)
        GrbHTInternals.Name = "GrbHTInternals"
        GrbHTInternals.Size = New Size(398, 513)
        GrbHTInternals.TabIndex = 79
        GrbHTInternals.Visible = False
        TlpHTInternals.ColumnCount = 2
        TlpHTInternals.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 67F))
        TlpHTInternals.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 33F))
        TlpHTInternals.Controls.Add(LabelHTInternalsCaption, 0, 0)
        TlpHTInternals.Controls.Add(LbTubeFoulingRes, 0, 12)
        TlpHTInternals.Controls.Add(Label168tubeconductivity, 0, 11)
        TlpHTInternals.Controls.Add(CbTubeConductivityk, 1, 11)
        TlpHTInternals.Controls.Add(Label167tubewallthickness, 0, 10)
        TlpHTInternals.Controls.Add(TB260tubewallthickness, 1, 10)
        TlpHTInternals.Controls.Add(Label367surfacearea, 0, 9)
        TlpHTInternals.Controls.Add(LB273surfacearea, 1, 9)
        TlpHTInternals.Controls.Add(Label164highestclearance, 0, 8)
        TlpHTInternals.Controls.Add(TB266tubeshighest, 1, 8)
        TlpHTInternals.Controls.Add(Label163lowestclearance, 0, 7)
        TlpHTInternals.Controls.Add(TB265tubeslowest, 1, 7)
        TlpHTInternals.Controls.Add(Label162numbervertical, 0, 6)
        TlpHTInternals.Controls.Add(TB264tubesvertical, 1, 6)
        TlpHTInternals.Controls.Add(Label166ODouterloop, 0, 5)
        TlpHTInternals.Controls.Add(TB263idouterloop, 1, 5)
        TlpHTInternals.Controls.Add(Label165IDinnerloop, 0, 4)
        TlpHTInternals.Controls.Add(TB262idinnerloop, 1, 4)
        TlpHTInternals.Controls.Add(Label161nrhorizontal, 0, 3)
        TlpHTInternals.Controls.Add(TB261tubeshorizontal, 1, 3)
        TlpHTInternals.Controls.Add(Label160tubediameter, 0, 2)
        TlpHTInternals.Controls.Add(TB259tubediameter, 1, 2)
        TlpHTInternals.Controls.Add(LbInternalsDescription, 0, 1)
        TlpHTInternals.Controls.Add(CbInternalsType, 1, 1)
        TlpHTInternals.Controls.Add(LbTubeHTResChoice, 0, 13)
        TlpHTInternals.Controls.Add(CbCalcTubeHTresistance, 1, 13)
        TlpHTInternals.Controls.Add(CbTubeFoulingRes, 1, 12)
        TlpHTInternals.Controls.Add(CbTubeHTResistance, 1, 14)
        TlpHTInternals.Controls.Add(LbTubeSideResistance, 0, 14)
        TlpHTInternals.Location = New Point(1, 1)
        TlpHTInternals.Name = "TlpHTInternals"
        TlpHTInternals.RowCount = 15
        TlpHTInternals.RowStyles.Add(New RowStyle(SizeType.Absolute, 28F))
        TlpHTInternals.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTInternals.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTInternals.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTInternals.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTInternals.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTInternals.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTInternals.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTInternals.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTInternals.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTInternals.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTInternals.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTInternals.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTInternals.RowStyles.Add(New RowStyle(SizeType.Absolute, 32F))
        TlpHTInternals.RowStyles.Add(New RowStyle(SizeType.Absolute, 20F))
        TlpHTInternals.Size = New Size(390, 484)
        TlpHTInternals.TabIndex = 44
        LabelHTInternalsCaption.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelHTInternalsCaption.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LabelHTInternalsCaption.Location = New Point(10, 3)
        LabelHTInternalsCaption.Margin = New Padding(3, 3, 3, 0)
        LabelHTInternalsCaption.Name = "LabelHTInternalsCaption"
        LabelHTInternalsCaption.Size = New Size(248, 21)
        LabelHTInternalsCaption.TabIndex = 45
        LabelHTInternalsCaption.Text = "HT Internals"
        LabelHTInternalsCaption.TextAlign = ContentAlignment.BottomRight
        LbTubeFoulingRes.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbTubeFoulingRes.AutoEllipsis = True
        LbTubeFoulingRes.AutoSize = True
        LbTubeFoulingRes.Location = New Point(45, 383)
        LbTubeFoulingRes.Margin = New Padding(3, 3, 3, 0)
        LbTubeFoulingRes.Name = "LbTubeFoulingRes"
        LbTubeFoulingRes.Size = New Size(213, 20)
        LbTubeFoulingRes.TabIndex = 68
        LbTubeFoulingRes.Text = "Tube Fouling HT Res. (m²s°C/J)"
        LbTubeFoulingRes.TextAlign = ContentAlignment.MiddleRight
        Label168tubeconductivity.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label168tubeconductivity.AutoEllipsis = True
        Label168tubeconductivity.AutoSize = True
        Label168tubeconductivity.Location = New Point(54, 351)
        Label168tubeconductivity.Margin = New Padding(3, 3, 3, 0)
        Label168tubeconductivity.Name = "Label168tubeconductivity"
        Label168tubeconductivity.Size = New Size(204, 20)
        Label168tubeconductivity.TabIndex = 66
        Label168tubeconductivity.Text = "Tube Conductivity k (J/m-s°C)"
        Label168tubeconductivity.TextAlign = ContentAlignment.MiddleRight
        CbTubeConductivityk.CausesValidation = False
        CbTubeConductivityk.DropDownWidth = 170
        CbTubeConductivityk.FormattingEnabled = True
        CbTubeConductivityk.Location = New Point(264, 349)
        CbTubeConductivityk.Margin = New Padding(3, 1, 3, 0)
        CbTubeConductivityk.MaxDropDownItems = 15
        CbTubeConductivityk.Name = "CbTubeConductivityk"
        CbTubeConductivityk.Size = New Size(119, 28)
        CbTubeConductivityk.TabIndex = 67
        Label167tubewallthickness.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label167tubewallthickness.AutoEllipsis = True
        Label167tubewallthickness.AutoSize = True
        Label167tubewallthickness.Location = New Point(90, 319)
        Label167tubewallthickness.Margin = New Padding(3, 3, 3, 0)
        Label167tubewallthickness.Name = "Label167tubewallthickness"
        Label167tubewallthickness.Size = New Size(168, 20)
        Label167tubewallthickness.TabIndex = 64
        Label167tubewallthickness.Text = "Tube Wall Thickness (m)"
        Label167tubewallthickness.TextAlign = ContentAlignment.MiddleRight
        TB260tubewallthickness.Location = New Point(264, 317)
        TB260tubewallthickness.Margin = New Padding(3, 1, 3, 0)
        TB260tubewallthickness.Name = "TB260tubewallthickness"
        TB260tubewallthickness.Size = New Size(119, 27)
        TB260tubewallthickness.TabIndex = 65
        Label367surfacearea.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label367surfacearea.AutoEllipsis = True
        Label367surfacearea.AutoSize = True
        Label367surfacearea.Location = New Point(132, 287)
        Label367surfacearea.Margin = New Padding(3, 3, 3, 0)
        Label367surfacearea.Name = "Label367surfacearea"
        Label367surfacearea.Size = New Size(126, 20)
        Label367surfacearea.TabIndex = 62
        Label367surfacearea.Text = "Surface Area (m²)"
        Label367surfacearea.TextAlign = ContentAlignment.MiddleRight
        LB273surfacearea.Anchor = AnchorStyles.Left
        LB273surfacearea.BorderStyle = BorderStyle.FixedSingle
        LB273surfacearea.Location = New Point(264, 287)
        LB273surfacearea.Name = "LB273surfacearea"
        LB273surfacearea.Size = New Size(118, 26)
        LB273surfacearea.TabIndex = 63
        LB273surfacearea.Text = "LB273surfa"
        LB273surfacearea.TextAlign = ContentAlignment.MiddleLeft
        Label164highestclearance.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label164highestclearance.AutoEllipsis = True
        Label164highestclearance.AutoSize = True
        Label164highestclearance.Location = New Point(34, 255)
        Label164highestclearance.Margin = New Padding(3, 3, 3, 0)
        Label164highestclearance.Name = "Label164highestclearance"
        Label164highestclearance.Size = New Size(224, 20)
        Label164highestclearance.TabIndex = 60
        Label164highestclearance.Text = "Highest Bottom Clearance (inch)"
        Label164highestclearance.TextAlign = ContentAlignment.MiddleRight
        TB266tubeshighest.Location = New Point(264, 253)
        TB266tubeshighest.Margin = New Padding(3, 1, 3, 0)
        TB266tubeshighest.Name = "TB266tubeshighest"
        TB266tubeshighest.Size = New Size(119, 27)
        TB266tubeshighest.TabIndex = 61
        Label163lowestclearance.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label163lowestclearance.AutoEllipsis = True
        Label163lowestclearance.AutoSize = True
        Label163lowestclearance.Location = New Point(53, 223)
        Label163lowestclearance.Margin = New Padding(3, 3, 3, 0)
        Label163lowestclearance.Name = "Label163lowestclearance"
        Label163lowestclearance.Size = New Size(205, 20)
        Label163lowestclearance.TabIndex = 58
        Label163lowestclearance.Text = "Lowest Bottom Clearance (m)"
        Label163lowestclearance.TextAlign = ContentAlignment.MiddleRight
        TB265tubeslowest.Location = New Point(264, 221)
        TB265tubeslowest.Margin = New Padding(3, 1, 3, 0)
        TB265tubeslowest.Name = "TB265tubeslowest"
        TB265tubeslowest.Size = New Size(119, 27)
        TB265tubeslowest.TabIndex = 59
        Label162numbervertical.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label162numbervertical.AutoEllipsis = True
        Label162numbervertical.AutoSize = True
        Label162numbervertical.Location = New Point(142, 191)
        Label162numbervertical.Margin = New Padding(3, 3, 3, 0)
        Label162numbervertical.Name = "Label162numbervertical"
        Label162numbervertical.Size = New Size(116, 20)
        Label162numbervertical.TabIndex = 56
        Label162numbervertical.Text = "Number Vertical"
        Label162numbervertical.TextAlign = ContentAlignment.MiddleRight
        TB264tubesvertical.Location = New Point(264, 189)
        TB264tubesvertical.Margin = New Padding(3, 1, 3, 0)
        TB264tubesvertical.Name = "TB264tubesvertical"
        TB264tubesvertical.Size = New Size(119, 27)
        TB264tubesvertical.TabIndex = 57
        Label166ODouterloop.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label166ODouterloop.AutoEllipsis = True
        Label166ODouterloop.AutoSize = True
        Label166ODouterloop.Location = New Point(121, 159)
        Label166ODouterloop.Margin = New Padding(3, 3, 3, 0)
        Label166ODouterloop.Name = "Label166ODouterloop"
        Label166ODouterloop.Size = New Size(137, 20)
        Label166ODouterloop.TabIndex = 54
        Label166ODouterloop.Text = "OD Outer Loop (m)"
        Label166ODouterloop.TextAlign = ContentAlignment.MiddleRight
        TB263idouterloop.Location = New Point(264, 157)
        TB263idouterloop.Margin = New Padding(3, 1, 3, 0)
        TB263idouterloop.Name = "TB263idouterloop"
        TB263idouterloop.Size = New Size(119, 27)
        TB263idouterloop.TabIndex = 55
        Label165IDinnerloop.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label165IDinnerloop.AutoEllipsis = True
        Label165IDinnerloop.AutoSize = True
        Label165IDinnerloop.Location = New Point(132, 127)
        Label165IDinnerloop.Margin = New Padding(3, 3, 3, 0)
        Label165IDinnerloop.Name = "Label165IDinnerloop"
        Label165IDinnerloop.Size = New Size(126, 20)
        Label165IDinnerloop.TabIndex = 52
        Label165IDinnerloop.Text = "ID Inner Loop (m)"
        Label165IDinnerloop.TextAlign = ContentAlignment.MiddleRight
        TB262idinnerloop.Location = New Point(264, 125)
        TB262idinnerloop.Margin = New Padding(3, 1, 3, 0)
        TB262idinnerloop.Name = "TB262idinnerloop"
        TB262idinnerloop.Size = New Size(119, 27)
        TB262idinnerloop.TabIndex = 53
        Label161nrhorizontal.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label161nrhorizontal.AutoEllipsis = True
        Label161nrhorizontal.AutoSize = True
        Label161nrhorizontal.Location = New Point(121, 95)
        Label161nrhorizontal.Margin = New Padding(3, 3, 3, 0)
        Label161nrhorizontal.Name = "Label161nrhorizontal"
        Label161nrhorizontal.Size = New Size(137, 20)
        Label161nrhorizontal.TabIndex = 50
        Label161nrhorizontal.Text = "Number Horizontal"
        Label161nrhorizontal.TextAlign = ContentAlignment.MiddleRight
        TB261tubeshorizontal.Location = New Point(264, 93)
        TB261tubeshorizontal.Margin = New Padding(3, 1, 3, 0)
        TB261tubeshorizontal.Name = "TB261tubeshorizontal"
        TB261tubeshorizontal.Size = New Size(119, 27)
        TB261tubeshorizontal.TabIndex = 51
        Label160tubediameter.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label160tubediameter.AutoEllipsis = True
        Label160tubediameter.AutoSize = True
        Label160tubediameter.Location = New Point(123, 63)
        Label160tubediameter.Margin = New Padding(3, 3, 3, 0)
        Label160tubediameter.Name = "Label160tubediameter"
        Label160tubediameter.Size = New Size(135, 20)
        Label160tubediameter.TabIndex = 48
        Label160tubediameter.Text = "Tube Diameter (m)"
        Label160tubediameter.TextAlign = ContentAlignment.MiddleRight
        TB259tubediameter.Location = New Point(264, 61)
        TB259tubediameter.Margin = New Padding(3, 1, 3, 0)
        TB259tubediameter.Name = "TB259tubediameter"
        TB259tubediameter.Size = New Size(119, 27)
        TB259tubediameter.TabIndex = 49
        LbInternalsDescription.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbInternalsDescription.AutoEllipsis = True
        LbInternalsDescription.AutoSize = True
        LbInternalsDescription.Location = New Point(173, 31)
        LbInternalsDescription.Margin = New Padding(3, 3, 3, 0)
        LbInternalsDescription.Name = "LbInternalsDescription"
        LbInternalsDescription.Size = New Size(85, 20)
        LbInternalsDescription.TabIndex = 46
        LbInternalsDescription.Text = "Description"
        LbInternalsDescription.TextAlign = ContentAlignment.MiddleRight
        CbInternalsType.CausesValidation = False
        CbInternalsType.DropDownStyle = ComboBoxStyle.Simple
        CbInternalsType.FormattingEnabled = True
        CbInternalsType.Location = New Point(264, 29)
        CbInternalsType.Margin = New Padding(3, 1, 3, 0)
        CbInternalsType.Name = "CbInternalsType"
        CbInternalsType.Size = New Size(119, 27)
        CbInternalsType.TabIndex = 47
        LbTubeHTResChoice.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        LbTubeHTResChoice.AutoEllipsis = True
        LbTubeHTResChoice.AutoSize = True
        LbTubeHTResChoice.Location = New Point(3, 415)
        LbTubeHTResChoice.Margin = New Padding(3, 3, 3, 0)
        LbTubeHTResChoice.Name = "LbTubeHTResChoice"
        LbTubeHTResChoice.Size = New Size(255, 20)
        LbTubeHTResChoice.TabIndex = 70
        LbTubeHTResChoice.Text = "Tube Side HT Resistance"
        LbTubeHTResChoice.TextAlign = ContentAlignment.TopRight
        CbCalcTubeHTresistance.DropDownWidth = 150
        CbCalcTubeHTresistance.FormattingEnabled = True
        CbCalcTubeHTresistance.Items.AddRange(New Object() {"Specify", "Calculate"})
        CbCalcTubeHTresistance.Location = New Point(264, 413)
        CbCalcTubeHTresistance.Margin = New Padding(3, 1, 3, 0)
        CbCalcTubeHTresistance.Name = "CbCalcTubeHTresistance"
        CbCalcTubeHTresistance.Size = New Size(119, 28)
        CbCalcTubeHTresistance.TabIndex = 71
        CbTubeFoulingRes.CausesValidation = False
        CbTubeFoulingRes.DropDownWidth = 150
        CbTubeFoulingRes.FormattingEnabled = True
        CbTubeFoulingRes.Location = New Point(264, 381)
        CbTubeFoulingRes.Margin = New Padding(3, 1, 3, 0)
        CbTubeFoulingRes.Name = "CbTubeFoulingRes"
        CbTubeFoulingRes.Size = New Size(119, 28)
        CbTubeFoulingRes.TabIndex = 69
        CbTubeHTResistance.CausesValidation = False
        CbTubeHTResistance.DropDownWidth = 150
        CbTubeHTResistance.FormattingEnabled = True
        CbTubeHTResistance.Location = New Point(264, 445)
        CbTubeHTResistance.Margin = New Padding(3, 1, 3, 0)
        CbTubeHTResistance.Name = "CbTubeHTResistance"
        CbTubeHTResistance.Size = New Size(119, 28)
        CbTubeHTResistance.TabIndex = 73
        LbTubeSideResistance.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LbTubeSideResistance.AutoSize = True
        LbTubeSideResistance.FlatAppearance.BorderSize = 0
        LbTubeSideResistance.FlatStyle = FlatStyle.Flat
        LbTubeSideResistance.Location = New Point(15, 445)
        LbTubeSideResistance.Margin = New Padding(3, 1, 0, 0)
        LbTubeSideResistance.Name = "LbTubeSideResistance"
    End Sub

End Class
