Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart28()
        Label175stagesID.Margin = New Padding(3, 3, 3, 0)
        Label175stagesID.Name = "Label175stagesID"
        Label175stagesID.Size = New Size(141, 20)
        Label175stagesID.TabIndex = 5
        Label175stagesID.Text = "Inside Diameter (m)"
        Label175stagesID.TextAlign = ContentAlignment.TopRight
        Label176stagesOD.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        Label176stagesOD.AutoSize = True
        Label176stagesOD.Location = New Point(108, 163)
        Label176stagesOD.Margin = New Padding(3, 3, 3, 0)
        Label176stagesOD.Name = "Label176stagesOD"
        Label176stagesOD.Size = New Size(153, 20)
        Label176stagesOD.TabIndex = 6
        Label176stagesOD.Text = "Outside Diameter (m)"
        Label176stagesOD.TextAlign = ContentAlignment.TopRight
        Label177stagesobf.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        Label177stagesobf.AutoSize = True
        Label177stagesobf.Location = New Point(117, 203)
        Label177stagesobf.Margin = New Padding(3, 3, 3, 0)
        Label177stagesobf.Name = "Label177stagesobf"
        Label177stagesobf.Size = New Size(144, 20)
        Label177stagesobf.TabIndex = 7
        Label177stagesobf.Text = "Off-Bottom First (m)"
        Label177stagesobf.TextAlign = ContentAlignment.TopRight
        Label178stagesobl.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        Label178stagesobl.AutoSize = True
        Label178stagesobl.Location = New Point(118, 243)
        Label178stagesobl.Margin = New Padding(3, 3, 3, 0)
        Label178stagesobl.Name = "Label178stagesobl"
        Label178stagesobl.Size = New Size(143, 20)
        Label178stagesobl.TabIndex = 8
        Label178stagesobl.Text = "Off-Bottom Last (m)"
        Label178stagesobl.TextAlign = ContentAlignment.TopRight
        TB281dividerthickness1.Location = New Point(267, 83)
        TB281dividerthickness1.Name = "TB281dividerthickness1"
        TB281dividerthickness1.Size = New Size(100, 27)
        TB281dividerthickness1.TabIndex = 263
        TB282dividerthickness2.Location = New Point(407, 83)
        TB282dividerthickness2.Name = "TB282dividerthickness2"
        TB282dividerthickness2.Size = New Size(100, 27)
        TB282dividerthickness2.TabIndex = 270
        TB283dividerthickness3.Location = New Point(547, 83)
        TB283dividerthickness3.Name = "TB283dividerthickness3"
        TB283dividerthickness3.Size = New Size(100, 27)
        TB283dividerthickness3.TabIndex = 277
        TB291dividerid1.Location = New Point(267, 123)
        TB291dividerid1.Name = "TB291dividerid1"
        TB291dividerid1.Size = New Size(100, 27)
        TB291dividerid1.TabIndex = 264
        TB292dividerid2.Location = New Point(407, 123)
        TB292dividerid2.Name = "TB292dividerid2"
        TB292dividerid2.Size = New Size(100, 27)
        TB292dividerid2.TabIndex = 271
        TB293dividerid3.Location = New Point(547, 123)
        TB293dividerid3.Name = "TB293dividerid3"
        TB293dividerid3.Size = New Size(100, 27)
        TB293dividerid3.TabIndex = 278
        TB301dividerod1.Location = New Point(267, 163)
        TB301dividerod1.Name = "TB301dividerod1"
        TB301dividerod1.Size = New Size(100, 27)
        TB301dividerod1.TabIndex = 265
        TB302dividerod2.Location = New Point(407, 163)
        TB302dividerod2.Name = "TB302dividerod2"
        TB302dividerod2.Size = New Size(100, 27)
        TB302dividerod2.TabIndex = 272
        TB303dividerod3.Location = New Point(547, 163)
        TB303dividerod3.Name = "TB303dividerod3"
        TB303dividerod3.Size = New Size(100, 27)
        TB303dividerod3.TabIndex = 279
        TB401dividerbottom1.Location = New Point(267, 203)
        TB401dividerbottom1.Name = "TB401dividerbottom1"
        TB401dividerbottom1.Size = New Size(100, 27)
        TB401dividerbottom1.TabIndex = 266
        TB402dividerbottom2.Location = New Point(407, 203)
        TB402dividerbottom2.Name = "TB402dividerbottom2"
        TB402dividerbottom2.Size = New Size(100, 27)
        TB402dividerbottom2.TabIndex = 273
        TB403dividerbottom3.Location = New Point(547, 203)
        TB403dividerbottom3.Name = "TB403dividerbottom3"
        TB403dividerbottom3.Size = New Size(100, 27)
        TB403dividerbottom3.TabIndex = 280
        TB405dividerbottom5.Location = New Point(267, 243)
        TB405dividerbottom5.Name = "TB405dividerbottom5"
        TB405dividerbottom5.Size = New Size(100, 27)
        TB405dividerbottom5.TabIndex = 267
        TB402dividerbottom6.Location = New Point(407, 243)
        TB402dividerbottom6.Name = "TB402dividerbottom6"
        TB402dividerbottom6.Size = New Size(100, 27)
        TB402dividerbottom6.TabIndex = 274
        TB407dividerbottom7.Location = New Point(547, 243)
        TB407dividerbottom7.Name = "TB407dividerbottom7"
        TB407dividerbottom7.Size = New Size(100, 27)
        TB407dividerbottom7.TabIndex = 281
        TB284dividerthickness4.Location = New Point(687, 83)
        TB284dividerthickness4.Name = "TB284dividerthickness4"
        TB284dividerthickness4.Size = New Size(100, 27)
        TB284dividerthickness4.TabIndex = 284
        TB294dividerid4.Location = New Point(687, 123)
        TB294dividerid4.Name = "TB294dividerid4"
        TB294dividerid4.Size = New Size(100, 27)
        TB294dividerid4.TabIndex = 285
        TB304dividerod4.Location = New Point(687, 163)
        TB304dividerod4.Name = "TB304dividerod4"
        TB304dividerod4.Size = New Size(100, 27)
        TB304dividerod4.TabIndex = 286
        TB404dividerbottom4.Location = New Point(687, 203)
        TB404dividerbottom4.Name = "TB404dividerbottom4"
        TB404dividerbottom4.Size = New Size(100, 27)
        TB404dividerbottom4.TabIndex = 287
        TB408dividerbottom8.Location = New Point(687, 243)
        TB408dividerbottom8.Name = "TB408dividerbottom8"
        TB408dividerbottom8.Size = New Size(100, 27)
        TB408dividerbottom8.TabIndex = 288
        TB271nrdividers1.Location = New Point(267, 43)
        TB271nrdividers1.Name = "TB271nrdividers1"
        TB271nrdividers1.Size = New Size(100, 27)
        TB271nrdividers1.TabIndex = 262
        TB272nrdividers2.Location = New Point(407, 43)
        TB272nrdividers2.Name = "TB272nrdividers2"
        TB272nrdividers2.Size = New Size(100, 27)
        TB272nrdividers2.TabIndex = 269
        TB273nrdividers3.Location = New Point(547, 43)
        TB273nrdividers3.Name = "TB273nrdividers3"
        TB273nrdividers3.Size = New Size(100, 27)
        TB273nrdividers3.TabIndex = 276
        TB274nrdividers4.Location = New Point(687, 43)
        TB274nrdividers4.Name = "TB274nrdividers4"
        TB274nrdividers4.Size = New Size(100, 27)
        TB274nrdividers4.TabIndex = 283
        Label182StageDivdersCaption.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        Label182StageDivdersCaption.AutoSize = True
        Label182StageDivdersCaption.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label182StageDivdersCaption.Location = New Point(261, 0)
        Label182StageDivdersCaption.Name = "Label182StageDivdersCaption"
        Label182StageDivdersCaption.Size = New Size(0, 20)
        Label182StageDivdersCaption.TabIndex = 48
        TabProject.Controls.Add(Label6)
        TabProject.Controls.Add(TB007projectdescription)
        TabProject.Controls.Add(TlpFileInfo)
        TabProject.Location = New Point(4, 29)
        TabProject.Name = "TabProject"
        TabProject.Size = New Size(885, 637)
        TabProject.TabIndex = 10
        TabProject.Text = "File Info"
        TabProject.UseVisualStyleBackColor = True
        Label6.AutoSize = True
        Label6.Location = New Point(14, 315)
        Label6.Name = "Label6"
        Label6.Size = New Size(98, 20)
        Label6.TabIndex = 13
        Label6.Text = "Project Notes"
        Label6.TextAlign = ContentAlignment.BottomLeft
        TB007projectdescription.AcceptsReturn = True
        TB007projectdescription.Location = New Point(14, 342)
        TB007projectdescription.Multiline = True
        TB007projectdescription.Name = "TB007projectdescription"
        TB007projectdescription.Size = New Size(744, 243)
        TB007projectdescription.TabIndex = 13
        TB007projectdescription.Tag = "Project Description"
        TlpFileInfo.ColumnCount = 2
        TlpFileInfo.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 26.89295F))
        TlpFileInfo.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 73.10705F))
        TlpFileInfo.Controls.Add(TB001projectname, 1, 0)
        TlpFileInfo.Controls.Add(TB002location, 1, 1)
        TlpFileInfo.Controls.Add(TB003customer, 1, 2)
        TlpFileInfo.Controls.Add(TB004designer, 1, 3)
        TlpFileInfo.Controls.Add(TB005vesselmanufacturer, 1, 4)
        TlpFileInfo.Controls.Add(TB006mixermanufacturer, 1, 5)
        TlpFileInfo.Controls.Add(CBprojectlabel, 0, 0)
        TlpFileInfo.Controls.Add(CBlocationlabel, 0, 1)
        TlpFileInfo.Controls.Add(CBcustomerlabel, 0, 2)
        TlpFileInfo.Controls.Add(CBdesignerlabel, 0, 3)
        TlpFileInfo.Controls.Add(CBvessellabel, 0, 4)
        TlpFileInfo.Controls.Add(CBmixerlabel, 0, 5)
        TlpFileInfo.Location = New Point(11, 22)
        TlpFileInfo.Name = "TlpFileInfo"
        TlpFileInfo.RowCount = 7
        TlpFileInfo.RowStyles.Add(New RowStyle(SizeType.Absolute, 50F))
        TlpFileInfo.RowStyles.Add(New RowStyle(SizeType.Absolute, 50F))
        TlpFileInfo.RowStyles.Add(New RowStyle(SizeType.Absolute, 50F))
        TlpFileInfo.RowStyles.Add(New RowStyle(SizeType.Absolute, 50F))
        TlpFileInfo.RowStyles.Add(New RowStyle(SizeType.Absolute, 50F))
        TlpFileInfo.RowStyles.Add(New RowStyle(SizeType.Absolute, 50F))
        TlpFileInfo.RowStyles.Add(New RowStyle(SizeType.Absolute, 50F))
        TlpFileInfo.Size = New Size(801, 302)
        TlpFileInfo.TabIndex = 0
        TB001projectname.Location = New Point(218, 3)
        TB001projectname.Name = "TB001projectname"
        TB001projectname.Size = New Size(529, 27)
        TB001projectname.TabIndex = 2
        TB002location.Location = New Point(218, 53)
        TB002location.Name = "TB002location"
        TB002location.Size = New Size(529, 27)
        TB002location.TabIndex = 4
        TB003customer.Location = New Point(218, 103)
        TB003customer.Name = "TB003customer"
        TB003customer.Size = New Size(529, 27)
        TB003customer.TabIndex = 6
        TB004designer.Location = New Point(218, 153)
        TB004designer.Name = "TB004designer"
        TB004designer.Size = New Size(529, 27)
        TB004designer.TabIndex = 8
        TB005vesselmanufacturer.Location = New Point(218, 203)
        TB005vesselmanufacturer.Name = "TB005vesselmanufacturer"
        TB005vesselmanufacturer.Size = New Size(529, 27)
        TB005vesselmanufacturer.TabIndex = 10
        TB006mixermanufacturer.Location = New Point(218, 253)
        TB006mixermanufacturer.Name = "TB006mixermanufacturer"
        TB006mixermanufacturer.Size = New Size(529, 27)
        TB006mixermanufacturer.TabIndex = 12
        CBprojectlabel.CausesValidation = False
        CBprojectlabel.FormattingEnabled = True
        CBprojectlabel.Items.AddRange(New Object() {"Project Name", "Company", "Location", "Customer", "Designer", "Quote", "Inquiry", "Manufacturer", "Vessel Manufacturer", "Mixer Manufacturer", "Impeller Manufacturer", "Reference", "Drawing", "Bill of Materials", "MSDS"})
        CBprojectlabel.Location = New Point(3, 3)
        CBprojectlabel.MaxDropDownItems = 16
        CBprojectlabel.Name = "CBprojectlabel"
        CBprojectlabel.Size = New Size(200, 28)
        CBprojectlabel.TabIndex = 1
        CBprojectlabel.Text = "Project Name"
        CBlocationlabel.CausesValidation = False
        CBlocationlabel.FormattingEnabled = True
        CBlocationlabel.Items.AddRange(New Object() {"Project Name", "Company", "Location", "Customer", "Designer", "Quote", "Inquiry", "Manufacturer", "Vessel Manufacturer", "Mixer Manufacturer", "Impeller Manufacturer", "Reference", "Drawing", "Bill of Materials", "MSDS"})
        CBlocationlabel.Location = New Point(3, 53)
        CBlocationlabel.MaxDropDownItems = 16
        CBlocationlabel.Name = "CBlocationlabel"
        CBlocationlabel.Size = New Size(200, 28)
        CBlocationlabel.TabIndex = 3
        CBlocationlabel.Text = "Company"
        CBcustomerlabel.CausesValidation = False
        CBcustomerlabel.FormattingEnabled = True
        CBcustomerlabel.Items.AddRange(New Object() {"Project Name", "Company", "Location", "Customer", "Designer", "Quote", "Inquiry", "Manufacturer", "Vessel Manufacturer", "Mixer Manufacturer", "Impeller Manufacturer", "Reference", "Drawing", "Bill of Materials", "MSDS"})
        CBcustomerlabel.Location = New Point(3, 103)
        CBcustomerlabel.MaxDropDownItems = 16
        CBcustomerlabel.Name = "CBcustomerlabel"
        CBcustomerlabel.Size = New Size(200, 28)
        CBcustomerlabel.TabIndex = 5
        CBcustomerlabel.Text = "Location"
        CBdesignerlabel.CausesValidation = False
        CBdesignerlabel.FormattingEnabled = True
        CBdesignerlabel.Items.AddRange(New Object() {"Project Name", "Company", "Location", "Customer", "Designer", "Quote", "Inquiry", "Manufacturer", "Vessel Manufacturer", "Mixer Manufacturer", "Impeller Manufacturer", "Reference", "Drawing", "Bill of Materials", "MSDS"})
        CBdesignerlabel.Location = New Point(3, 153)
        CBdesignerlabel.MaxDropDownItems = 16
        CBdesignerlabel.Name = "CBdesignerlabel"
        CBdesignerlabel.Size = New Size(200, 28)
        CBdesignerlabel.TabIndex = 7
        CBdesignerlabel.Text = "Customer"
        CBvessellabel.CausesValidation = False
        CBvessellabel.FormattingEnabled = True
        CBvessellabel.Items.AddRange(New Object() {"Project Name", "Company", "Location", "Customer", "Designer", "Quote", "Inquiry", "Manufacturer", "Vessel Manufacturer", "Mixer Manufacturer", "Impeller Manufacturer", "Reference", "Drawing", "Bill of Materials", "MSDS"})
        CBvessellabel.Location = New Point(3, 203)
        CBvessellabel.MaxDropDownItems = 16
        CBvessellabel.Name = "CBvessellabel"
        CBvessellabel.Size = New Size(200, 28)
        CBvessellabel.TabIndex = 9
        CBvessellabel.Text = "Designer"
        CBmixerlabel.CausesValidation = False
        CBmixerlabel.FormattingEnabled = True
        CBmixerlabel.Items.AddRange(New Object() {"Project Name", "Company", "Location", "Customer", "Designer", "Quote", "Inquiry", "Manufacturer", "Vessel Manufacturer", "Mixer Manufacturer", "Impeller Manufacturer", "Reference", "Drawing", "Bill of Materials", "MSDS"})
        CBmixerlabel.Location = New Point(3, 253)
        CBmixerlabel.MaxDropDownItems = 16
        CBmixerlabel.Name = "CBmixerlabel"
        CBmixerlabel.Size = New Size(200, 28)
        CBmixerlabel.TabIndex = 11
        CBmixerlabel.Text = "Manufacturer"
        BtnGasFlowRightTab.Location = New Point(654, 10)
        BtnGasFlowRightTab.Name = "BtnGasFlowRightTab"
        BtnGasFlowRightTab.Size = New Size(96, 32)
        BtnGasFlowRightTab.TabIndex = 27
        BtnGasFlowRightTab.Text = "Gas Flow"
        BtnGasFlowRightTab.UseVisualStyleBackColor = True
        BtnSpargerRightTab.Location = New Point(756, 10)
        BtnSpargerRightTab.Name = "BtnSpargerRightTab"
        BtnSpargerRightTab.Size = New Size(96, 32)
        BtnSpargerRightTab.TabIndex = 26
        BtnSpargerRightTab.Text = "Sparger"
        BtnSpargerRightTab.UseVisualStyleBackColor = True
        LabelGasResults.AutoSize = True
        LabelGasResults.Location = New Point(200, 16)
        LabelGasResults.Name = "LabelGasResults"
        LabelGasResults.Size = New Size(344, 20)
        LabelGasResults.TabIndex = 3
        LabelGasResults.Text = "Gas dispersion not applicable. No results to report."
        LabelGasResults.Visible = False
        TlpGasDispersion.ColumnCount = 2
        TlpGasDispersion.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 352F))
        TlpGasDispersion.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 205F))
        TlpGasDispersion.Controls.Add(LB152, 0, 0)
        TlpGasDispersion.Controls.Add(LB152mainimpeller, 1, 0)
        TlpGasDispersion.Controls.Add(LB150, 0, 1)
        TlpGasDispersion.Controls.Add(LB150flowregime, 1, 1)
        TlpGasDispersion.Controls.Add(Label15, 0, 2)
        TlpGasDispersion.Controls.Add(LbFlgFlgflooding, 1, 2)
        TlpGasDispersion.Controls.Add(LB153, 0, 3)
        TlpGasDispersion.Controls.Add(LB154, 0, 4)
        TlpGasDispersion.Controls.Add(LB154processfluidcond, 1, 4)
        TlpGasDispersion.Controls.Add(LB155, 0, 5)
        TlpGasDispersion.Controls.Add(LB155waterstandardcond, 1, 5)
        TlpGasDispersion.Controls.Add(Label32, 0, 6)
        TlpGasDispersion.Controls.Add(LbHoldupCustom, 1, 6)
        TlpGasDispersion.Controls.Add(LB151, 0, 7)
        TlpGasDispersion.Controls.Add(LB156, 0, 8)
        TlpGasDispersion.Controls.Add(LB156klaprocess, 1, 8)
        TlpGasDispersion.Controls.Add(LB157, 0, 9)
        TlpGasDispersion.Controls.Add(LB157klawater, 1, 9)
        TlpGasDispersion.Controls.Add(LbKlaCustom, 0, 10)
        TlpGasDispersion.Controls.Add(LbKlaCustomValue, 1, 10)
        TlpGasDispersion.Controls.Add(LbMTRkgs, 0, 11)
        TlpGasDispersion.Controls.Add(Label34, 0, 12)
        TlpGasDispersion.Controls.Add(LbMTRactual, 1, 12)
        TlpGasDispersion.Controls.Add(Label36, 0, 13)
        TlpGasDispersion.Controls.Add(LbMTRcustom, 1, 13)
        TlpGasDispersion.Font = New Font("Segoe UI", 11.25F)
        TlpGasDispersion.Location = New Point(6, 31)
        TlpGasDispersion.Name = "TlpGasDispersion"
        TlpGasDispersion.RowCount = 14
        TlpGasDispersion.RowStyles.Add(New RowStyle(SizeType.Absolute, 36F))
        TlpGasDispersion.RowStyles.Add(New RowStyle(SizeType.Absolute, 36F))
        TlpGasDispersion.RowStyles.Add(New RowStyle(SizeType.Absolute, 36F))
        TlpGasDispersion.RowStyles.Add(New RowStyle(SizeType.Absolute, 36F))
        TlpGasDispersion.RowStyles.Add(New RowStyle(SizeType.Absolute, 36F))
        TlpGasDispersion.RowStyles.Add(New RowStyle(SizeType.Absolute, 36F))
        TlpGasDispersion.RowStyles.Add(New RowStyle(SizeType.Absolute, 36F))
        TlpGasDispersion.RowStyles.Add(New RowStyle(SizeType.Absolute, 36F))
        TlpGasDispersion.RowStyles.Add(New RowStyle(SizeType.Absolute, 36F))
        TlpGasDispersion.RowStyles.Add(New RowStyle(SizeType.Absolute, 36F))
        TlpGasDispersion.RowStyles.Add(New RowStyle(SizeType.Absolute, 36F))
        TlpGasDispersion.RowStyles.Add(New RowStyle(SizeType.Absolute, 36F))
        TlpGasDispersion.RowStyles.Add(New RowStyle(SizeType.Absolute, 36F))
        TlpGasDispersion.RowStyles.Add(New RowStyle(SizeType.Absolute, 36F))
        TlpGasDispersion.Size = New Size(557, 504)
        TlpGasDispersion.TabIndex = 0
        LB152.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        LB152.AutoSize = True
        LB152.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        LB152.Location = New Point(114, 3)
        LB152.Margin = New Padding(3, 3, 3, 0)
        LB152.Name = "LB152"
        LB152.Size = New Size(235, 20)
        LB152.TabIndex = 2
        LB152.Text = "Primary Gas Dispersion Impeller"
        LB152mainimpeller.BorderStyle = BorderStyle.FixedSingle
        LB152mainimpeller.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LB152mainimpeller.Location = New Point(355, 0)
        LB152mainimpeller.Name = "LB152mainimpeller"
        LB152mainimpeller.Size = New Size(190, 27)
        LB152mainimpeller.TabIndex = 10
        LB152mainimpeller.Text = "LB152mainimpeller"
        LB152mainimpeller.TextAlign = ContentAlignment.MiddleLeft
        LB150.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        LB150.AutoSize = True
        LB150.Location = New Point(254, 39)
        LB150.Margin = New Padding(3, 3, 3, 0)
        LB150.Name = "LB150"
        LB150.Size = New Size(95, 20)
        LB150.TabIndex = 0
        LB150.Text = "Flow Regime"
        LB150flowregime.BorderStyle = BorderStyle.FixedSingle
        LB150flowregime.Location = New Point(355, 36)
        LB150flowregime.Name = "LB150flowregime"
        LB150flowregime.Size = New Size(190, 27)
        LB150flowregime.TabIndex = 8
        LB150flowregime.Text = "LB150flowregime"
        LB150flowregime.TextAlign = ContentAlignment.MiddleLeft
        Label15.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        Label15.AutoSize = True
        Label15.Location = New Point(97, 75)
        Label15.Margin = New Padding(3, 3, 3, 0)
        Label15.Name = "Label15"
        Label15.Size = New Size(252, 20)
        Label15.TabIndex = 29
        Label15.Text = "Gas Flow / Maximum Dispersible (%)"
        LbFlgFlgflooding.BorderStyle = BorderStyle.FixedSingle
        LbFlgFlgflooding.Location = New Point(355, 72)
        LbFlgFlgflooding.Name = "LbFlgFlgflooding"
        LbFlgFlgflooding.Size = New Size(190, 27)
        LbFlgFlgflooding.TabIndex = 28
        LbFlgFlgflooding.Text = "LbFlgFlgflooding"
        LbFlgFlgflooding.TextAlign = ContentAlignment.MiddleLeft
        LB153.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        LB153.AutoSize = True
        LB153.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LB153.Location = New Point(259, 114)
        LB153.Margin = New Padding(3, 6, 3, 0)
        LB153.Name = "LB153"
        LB153.Size = New Size(90, 20)
        LB153.TabIndex = 3
        LB153.Text = "Gas Holdup"
        LB154.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        LB154.AutoSize = True
        LB154.Location = New Point(83, 147)
        LB154.Margin = New Padding(3, 3, 3, 0)
        LB154.Name = "LB154"
        LB154.Size = New Size(266, 20)
        LB154.TabIndex = 4
        LB154.Text = "Holdup α (Process / Actual Conditions)"
        LB154processfluidcond.BorderStyle = BorderStyle.FixedSingle
        LB154processfluidcond.Location = New Point(355, 144)
        LB154processfluidcond.Name = "LB154processfluidcond"
        LB154processfluidcond.Size = New Size(190, 27)
        LB154processfluidcond.TabIndex = 12
        LB154processfluidcond.Text = "LB154processfluidcond"
        LB154processfluidcond.TextAlign = ContentAlignment.MiddleLeft
        LB155.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        LB155.AutoSize = True
        LB155.Location = New Point(75, 183)
        LB155.Margin = New Padding(3, 3, 3, 0)
        LB155.Name = "LB155"
        LB155.Size = New Size(274, 20)
        LB155.TabIndex = 5
        LB155.Text = "Holdup α (Water / Standard Conditions)"
        LB155waterstandardcond.BorderStyle = BorderStyle.FixedSingle
        LB155waterstandardcond.Location = New Point(355, 180)
        LB155waterstandardcond.Name = "LB155waterstandardcond"
        LB155waterstandardcond.Size = New Size(190, 27)
        LB155waterstandardcond.TabIndex = 13
        LB155waterstandardcond.Text = "LB155waterstandardcond"
        LB155waterstandardcond.TextAlign = ContentAlignment.MiddleLeft
        Label32.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        Label32.AutoSize = True
        Label32.Location = New Point(135, 219)
        Label32.Margin = New Padding(3, 3, 3, 0)
        Label32.Name = "Label32"
        Label32.Size = New Size(214, 20)
        Label32.TabIndex = 23
        Label32.Text = "Holdup α (Custom Correlation)"
        LbHoldupCustom.BorderStyle = BorderStyle.FixedSingle
        LbHoldupCustom.Location = New Point(355, 216)
        LbHoldupCustom.Name = "LbHoldupCustom"
        LbHoldupCustom.Size = New Size(190, 27)
        LbHoldupCustom.TabIndex = 24
        LbHoldupCustom.Text = "LbHoldupCustom"
        LB151.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        LB151.AutoSize = True
        LB151.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LB151.Location = New Point(119, 258)
        LB151.Margin = New Padding(3, 6, 3, 0)
        LB151.Name = "LB151"
        LB151.Size = New Size(230, 20)
        LB151.TabIndex = 1
        LB151.Text = "Mass Transfer Coefficient  (1/s)"
        LB156.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        LB156.AutoSize = True
        LB156.Location = New Point(129, 291)
        LB156.Margin = New Padding(3, 3, 3, 0)
        LB156.Name = "LB156"
        LB156.Size = New Size(220, 20)
        LB156.TabIndex = 6
        LB156.Text = "kₗa (Process / Actual Conditions)"
        LB156klaprocess.BorderStyle = BorderStyle.FixedSingle
        LB156klaprocess.Location = New Point(355, 288)
        LB156klaprocess.Name = "LB156klaprocess"
        LB156klaprocess.Size = New Size(190, 27)
        LB156klaprocess.TabIndex = 14
        LB156klaprocess.Text = "LB156klaprocess"
        LB156klaprocess.TextAlign = ContentAlignment.MiddleLeft
        LB157.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        LB157.AutoSize = True
        LB157.Location = New Point(121, 327)
        LB157.Margin = New Padding(3, 3, 3, 0)
        LB157.Name = "LB157"
        LB157.Size = New Size(228, 20)
        LB157.TabIndex = 7
        LB157.Text = "kₗa (Water / Standard Conditions)"
        LB157klawater.BorderStyle = BorderStyle.FixedSingle
        LB157klawater.Location = New Point(355, 324)
        LB157klawater.Name = "LB157klawater"
        LB157klawater.Size = New Size(190, 27)
        LB157klawater.TabIndex = 15
        LB157klawater.Text = "LB157klawater"
        LB157klawater.TextAlign = ContentAlignment.MiddleLeft
        LbKlaCustom.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        LbKlaCustom.AutoSize = True
        LbKlaCustom.Location = New Point(181, 363)
        LbKlaCustom.Margin = New Padding(3, 3, 3, 0)
        LbKlaCustom.Name = "LbKlaCustom"
        LbKlaCustom.Size = New Size(168, 20)
        LbKlaCustom.TabIndex = 21
        LbKlaCustom.Text = "kₗa (Custom Correlation)"
        LbKlaCustomValue.BorderStyle = BorderStyle.FixedSingle
        LbKlaCustomValue.Location = New Point(355, 360)
        LbKlaCustomValue.Name = "LbKlaCustomValue"
        LbKlaCustomValue.Size = New Size(190, 27)
        LbKlaCustomValue.TabIndex = 22
        LbKlaCustomValue.Text = "LbKlaCustomValue"
        LbMTRkgs.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        LbMTRkgs.AutoSize = True
        LbMTRkgs.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        LbMTRkgs.Location = New Point(185, 402)
        LbMTRkgs.Margin = New Padding(3, 6, 3, 0)
        LbMTRkgs.Name = "LbMTRkgs"
        LbMTRkgs.Size = New Size(164, 20)
        LbMTRkgs.TabIndex = 25
        LbMTRkgs.Text = "Oxygen Transfer Rate "
        Label34.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        Label34.AutoSize = True
        Label34.Location = New Point(98, 435)
        Label34.Margin = New Padding(3, 3, 3, 0)
        Label34.Name = "Label34"
        Label34.Size = New Size(251, 20)
        Label34.TabIndex = 26
        Label34.Text = "OTR (kₗa Process / Actual Conditions)"
        LbMTRactual.BorderStyle = BorderStyle.FixedSingle
        LbMTRactual.Location = New Point(355, 432)
        LbMTRactual.Name = "LbMTRactual"
        LbMTRactual.Size = New Size(190, 27)
        LbMTRactual.TabIndex = 29
        LbMTRactual.Text = "LbMTRactual"
        Label36.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        Label36.AutoSize = True
        Label36.Location = New Point(150, 471)
        Label36.Margin = New Padding(3, 3, 3, 0)
        Label36.Name = "Label36"
        Label36.Size = New Size(199, 20)
        Label36.TabIndex = 28
        Label36.Text = "OTR (kₗa Custom Correlation)"
        LbMTRcustom.BorderStyle = BorderStyle.FixedSingle
        LbMTRcustom.Location = New Point(355, 468)
        LbMTRcustom.Name = "LbMTRcustom"
        LbMTRcustom.Size = New Size(190, 27)
        LbMTRcustom.TabIndex = 31
        LbMTRcustom.Text = "LbMTRcustom"
        Label270worstcase.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        Label270worstcase.AutoSize = True
        Label270worstcase.Font = New Font("Segoe UI", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label270worstcase.Location = New Point(37, 33)
        Label270worstcase.Margin = New Padding(3, 3, 3, 0)
        Label270worstcase.Name = "Label270worstcase"
        Label270worstcase.Size = New Size(85, 20)
        Label270worstcase.TabIndex = 1
        Label270worstcase.Text = "Worst Case:"
        Label270worstcase.Visible = False
        Label269bestcase.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        Label269bestcase.AutoSize = True
        Label269bestcase.Font = New Font("Segoe UI", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label269bestcase.Location = New Point(50, 3)
        Label269bestcase.Margin = New Padding(3, 3, 3, 0)
        Label269bestcase.Name = "Label269bestcase"
        Label269bestcase.Size = New Size(72, 20)
        Label269bestcase.TabIndex = 0
        Label269bestcase.Text = "Standard:"
        Label269bestcase.Visible = False
        TlpBlendTimeResults.ColumnCount = 5
        TlpBlendTimeResults.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 126F))
        TlpBlendTimeResults.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 126F))
        TlpBlendTimeResults.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 126F))
        TlpBlendTimeResults.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 126F))
        TlpBlendTimeResults.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 126F))
        TlpBlendTimeResults.Controls.Add(Label239, 1, 0)
        TlpBlendTimeResults.Controls.Add(Label240, 2, 0)
        TlpBlendTimeResults.Controls.Add(Label241, 3, 0)
        TlpBlendTimeResults.Controls.Add(Label244, 0, 2)
        TlpBlendTimeResults.Controls.Add(Label264, 3, 1)
        TlpBlendTimeResults.Controls.Add(Label265, 4, 1)
        TlpBlendTimeResults.Controls.Add(Label262, 2, 1)
        TlpBlendTimeResults.Controls.Add(Label263, 1, 1)
        TlpBlendTimeResults.Controls.Add(Label238, 0, 1)
        TlpBlendTimeResults.Controls.Add(LB201, 1, 2)
        TlpBlendTimeResults.Controls.Add(LB221, 3, 2)
        TlpBlendTimeResults.Controls.Add(LB231, 4, 2)
        TlpBlendTimeResults.Controls.Add(LB211, 2, 2)
        TlpBlendTimeResults.Controls.Add(Label242, 4, 0)
        TlpBlendTimeResults.Controls.Add(Label256, 0, 3)
        TlpBlendTimeResults.Controls.Add(LB203, 1, 3)
        TlpBlendTimeResults.Controls.Add(LB213, 2, 3)
        TlpBlendTimeResults.Controls.Add(LB223, 3, 3)
        TlpBlendTimeResults.Controls.Add(LB233, 4, 3)
        TlpBlendTimeResults.Controls.Add(Label257, 0, 4)
        TlpBlendTimeResults.Controls.Add(LB204, 1, 4)
        TlpBlendTimeResults.Controls.Add(LB214, 2, 4)
        TlpBlendTimeResults.Controls.Add(LB224, 3, 4)
        TlpBlendTimeResults.Controls.Add(LB234, 4, 4)
        TlpBlendTimeResults.Controls.Add(Label258, 0, 5)
        TlpBlendTimeResults.Controls.Add(LB205, 1, 5)
        TlpBlendTimeResults.Controls.Add(LB215, 2, 5)
        TlpBlendTimeResults.Controls.Add(LB225, 3, 5)
        TlpBlendTimeResults.Controls.Add(LB235, 4, 5)
        TlpBlendTimeResults.Controls.Add(Label243, 0, 6)
        TlpBlendTimeResults.Controls.Add(LB206, 1, 6)
        TlpBlendTimeResults.Controls.Add(LB216, 2, 6)
        TlpBlendTimeResults.Controls.Add(LB226, 3, 6)
        TlpBlendTimeResults.Controls.Add(LB236, 4, 6)
        TlpBlendTimeResults.Controls.Add(Label259, 0, 7)
        TlpBlendTimeResults.Controls.Add(LB207, 1, 7)
        TlpBlendTimeResults.Controls.Add(LB217, 2, 7)
        TlpBlendTimeResults.Controls.Add(LB227, 3, 7)
        TlpBlendTimeResults.Controls.Add(LB237, 4, 7)
        TlpBlendTimeResults.Controls.Add(Label260, 0, 8)
        TlpBlendTimeResults.Controls.Add(LB208, 1, 8)
        TlpBlendTimeResults.Controls.Add(LB218, 2, 8)
        TlpBlendTimeResults.Controls.Add(LB228, 3, 8)
        TlpBlendTimeResults.Controls.Add(LB238, 4, 8)
        TlpBlendTimeResults.Controls.Add(Label261, 0, 9)
        TlpBlendTimeResults.Controls.Add(Lb209, 1, 9)
        TlpBlendTimeResults.Controls.Add(Lb219, 2, 9)
        TlpBlendTimeResults.Controls.Add(Lb229, 3, 9)
        TlpBlendTimeResults.Controls.Add(Lb239, 4, 9)
        TlpBlendTimeResults.Font = New Font("Segoe UI", 11.25F)
        TlpBlendTimeResults.Location = New Point(21, 25)
        TlpBlendTimeResults.Name = "TlpBlendTimeResults"
        TlpBlendTimeResults.RowCount = 9
        TlpBlendTimeResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 25F))
        TlpBlendTimeResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 27F))
        TlpBlendTimeResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpBlendTimeResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpBlendTimeResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpBlendTimeResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpBlendTimeResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpBlendTimeResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpBlendTimeResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpBlendTimeResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TlpBlendTimeResults.RowStyles.Add(New RowStyle(SizeType.Absolute, 20F))
        TlpBlendTimeResults.Size = New Size(630, 300)
        TlpBlendTimeResults.TabIndex = 1
        Label239.AutoSize = True
        Label239.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label239.Location = New Point(129, 1)
        Label239.Margin = New Padding(3, 1, 3, 0)
        Label239.Name = "Label239"
        Label239.Size = New Size(72, 20)
        Label239.TabIndex = 1
        Label239.Text = "Standard"
        Label240.AutoSize = True
        Label240.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label240.Location = New Point(255, 1)
        Label240.Margin = New Padding(3, 1, 3, 0)
        Label240.Name = "Label240"
        Label240.Size = New Size(72, 20)
        Label240.TabIndex = 2
        Label240.Text = "Standard"
        Label241.AutoSize = True
        Label241.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label241.Location = New Point(381, 1)
        Label241.Margin = New Padding(3, 1, 3, 0)
        Label241.Name = "Label241"
        Label241.Size = New Size(88, 20)
        Label241.TabIndex = 3
        Label241.Text = "Worst Case"
        Label244.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        Label244.AutoSize = True
        Label244.Location = New Point(86, 52)
        Label244.Name = "Label244"
        Label244.Size = New Size(37, 20)
        Label244.TabIndex = 6
        Label244.Text = "80%"
        Label264.AutoSize = True
        Label264.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label264.Location = New Point(381, 26)
        Label264.Margin = New Padding(3, 1, 3, 0)
        Label264.Name = "Label264"
        Label264.Size = New Size(77, 20)
        Label264.TabIndex = 17
        Label264.Text = "Ungassed"
        Label265.AutoSize = True
        Label265.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        Label265.Location = New Point(507, 26)
        Label265.Margin = New Padding(3, 1, 3, 0)
        Label265.Name = "Label265"
    End Sub
End Class
