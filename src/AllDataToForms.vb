''' <summary>
''' Copies one design's stored entries from the AllData table, indexed by entry number and design
''' column, into the main window's controls, then refreshes captions, visibility and computed result
''' labels to match. FillFormsFromAllData does the fill. DisplayResults recalculates the active
''' design and then calls it without rebuilding the impeller lists. SetCheckBoxesOnForms,
''' SetTabsVisibility and the reaction table routines are called from inside the fill, and
''' SetPreviewMaxDropDownItems sizes drop-down lists for the preview modes.
''' InputValuesAreBeingSetProgrammatically is held True while controls are written, and the helpers
''' that touch it save and restore it. The fill also switches the shared DsgnActive to column 1 for
''' a stretch, so the order of calls inside it matters.
''' </summary>
Module AllDataToForms
    ''' <summary>
    ''' Set while values are pushed into controls. The helpers below save it, set it and restore the
    ''' saved value; FillFormsFromAllData instead ends by setting it to False.
    ''' </summary>
    Public InputValuesAreBeingSetProgrammatically As Boolean = False

    ''' <summary>
    ''' Full fill, impeller form included.
    ''' </summary>
    Public Sub FillFormsFromAllData(ByVal DJ As Integer)
        ' Passing True makes the full fill the default. With it, BlankTextFieldsInForms runs first
        ' and the impeller style, type, blade count and pumping direction lists are rebuilt, which
        ' the two-argument form skips when given False.
        Call FillFormsFromAllData(DJ, True)
    End Sub

    ''' <summary>
    ''' DJ indexes the computed values; most stored inputs come from column 1 whatever DJ is. With
    ''' UpdateImpellerForm False, the impeller input boxes and lists keep their current contents.
    ''' </summary>
    Public Sub FillFormsFromAllData(ByVal DJ As Integer, ByVal UpdateImpellerForm As Boolean)       'D=design; J: 1=hlp, 2=cascade
        ' Nothing in this sub sets this to True, so every If that tests it takes its Else path.
        ' The reaction times table is cleared, the minimum blade thickness labels are blanked and
        ' the secondary liquid table is hidden.
        Dim CheckBoxesToTabs As Boolean = False
        ' The flag is set before anything else, so every control write below runs with it True,
        ' including those made inside the Visibility and Fill routines it calls. A nested helper
        ' that saves the flag therefore saves True and puts True back.
        InputValuesAreBeingSetProgrammatically = True

        ' Designs are numbered from 6 in DsgnActive and DsgnLast but shown from 1, so DsgnActive 8
        ' and DsgnLast 10 give "Design 3/5". Math.Max shows any index below 6 as 1.
        AppMain.DTname.Text = "Design " & Math.Max(1, (DsgnActive - 6 + 1)) & "/" & Math.Max(1, (DsgnLast - 6 + 1))
        Call SetViscosityCaptions()
        ' These visibility routines run against the controls' current state, before this sub
        ' writes the stored values into them. VisibilityDriveForm and VisibilityProcessForm are
        ' called again further down, once the check boxes and combos hold the new values.
        Call VisibilityVesselForm(DsgnActive)
        Call VisibilityBlendTimeForm(DsgnActive)
        Call VisibilityMechanicalForm()
        Call VisibilityBaffleForm()
        Call VisibilityDriveForm()
        Call VisibilityDraftTubeForm()
        Call VisibilityStageDividersForm()
        ' FillAllDataDesignPretty receives the same TsCommaGUI check state that UpdateCompTable
        ' receives below, so both get the same setting for one fill.
        Call FillAllDataDesignPretty(DJ, AppMain.TsCommaGUI.Checked)

        ' Captions are rebuilt only when the unit menu check disagrees with MetricUnits: metric
        ' with TsMetric unchecked, or US units with TsUSunits unchecked.
        If MetricUnits And AppMain.TsMetric.Checked = False Then
            ' Both tests pass MetricUnits itself, so the captions are always rebuilt for the unit
            ' system that is active, never for the one the menu shows.
            Call SetAllCaptionsToCorrectUnits(MetricUnits)
        End If
        ' Example: with MetricUnits False and TsUSunits already checked, neither call runs and the
        ' captions are left as they are.
        If MetricUnits = False And AppMain.TsUSunits.Checked = False Then
            Call SetAllCaptionsToCorrectUnits(MetricUnits)
        End If

        ' Most stored inputs below are read from column 1 through DJ2, whatever DJ is. Computed
        ' values such as VesselHeight, ResidenceTime and the heat transfer areas take DJ, and
        ' several result labels take DsgnActive. Keep each read on the index it uses now when
        ' moving lines.
        Dim DJ2 As Integer = 1      'DesignJ: hlp design, J=1 always

        ' Only a full fill blanks the text fields first. DisplayResults passes False, so any field
        ' it does not write keeps the text it already holds.
        If UpdateImpellerForm Then Call BlankTextFieldsInForms()

        ' Each control suspended here is resumed at the end of the sub. No Try/Finally wraps the
        ' body, so an exception leaves these controls suspended and
        ' InputValuesAreBeingSetProgrammatically set to True.
        AppMain.TabControlRight.SuspendLayout()
        ' This and the other suspended layouts stay suspended through every control write below,
        ' so the window is not laid out again after each assignment.
        AppMain.TabControlProcess.SuspendLayout()
        AppMain.DGvPower.SuspendLayout()
        AppMain.DGvDimensionless.SuspendLayout()
        AppMain.TlpProcessOperatingConditions.SuspendLayout()

        ' The bottom and head style combos are suspended before their selections are set further
        ' down, after FillBottomHeadLists has run.
        AppMain.CB001bottomstyle.SuspendLayout()
        AppMain.CB002headstyle.SuspendLayout()

        ' The comparison grid is rewritten only while its tab is the selected one.
        If AppMain.TabControlRight.SelectedTab.Name = "TabCompare" Then
            ' The tab page's own layout is suspended only around the grid rewrite and resumed with
            ' a layout pass straight after it, unlike the controls suspended above, which wait for
            ' the end of the sub.
            AppMain.TabControlRight.SelectedTab.SuspendLayout()
            ' The first argument is the literal -1 rather than DJ or DsgnActive, and the comma
            ' setting is passed exactly as it is passed to FillAllDataDesignPretty.
            Call UpdateCompTable(-1, AppMain.TsCommaGUI.Checked) 'write data to cells in datagridview1
            AppMain.TabControlRight.SelectedTab.ResumeLayout(True)
        End If

        ' DsgnActive is switched to column 1 further down so FillImpellerProperties reads that
        ' column. Dm keeps the caller's index until it is put back after the bottom and head lists
        ' are filled.
        Dim Dm As Integer = DsgnActive

        ' Sets the check boxes from the DsgnActive column first. Many of the same boxes are
        ' assigned again below from column 1, and that later assignment is what stays on screen.
        Call SetCheckBoxesOnForms(DsgnActive)

        ' Runs after SetCheckBoxesOnForms, so any check box state it reads is the DsgnActive
        ' state, not yet the column 1 state assigned later.
        Call TsPreviewsSetToolTipText()

        ' Everything in this block touches only the impeller controls. DisplayResults passes
        ' False, so after a recalculation these lists keep their items and selections.
        If UpdateImpellerForm Then
            AppMain.CB061nrblades1.SuspendLayout()
            AppMain.CB062nrblades2.SuspendLayout()
            AppMain.CB063nrblades3.SuspendLayout()
            AppMain.CB064nrblades4.SuspendLayout()
            ' For impeller positions not in use, the blade count and pumping direction lists are
            ' emptied and their text cleared. This leaves no entry from a previous fill
            ' selectable. ImpSet index 0-3 maps to controls 1-4.
            If Not ImpSet(0, DsgnActive) Then AppMain.CB061nrblades1.Items.Clear()
            ' ImpSet is read for the caller's design here, while the styles and types below are
            ' read from column 1. The two indexes are the same only when DsgnActive is 1.
            If Not ImpSet(1, DsgnActive) Then AppMain.CB062nrblades2.Items.Clear()
            If Not ImpSet(2, DsgnActive) Then AppMain.CB063nrblades3.Items.Clear()
            If Not ImpSet(3, DsgnActive) Then AppMain.CB064nrblades4.Items.Clear()
            If Not ImpSet(0, DsgnActive) Then AppMain.CB061nrblades1.Text = ""
            If Not ImpSet(1, DsgnActive) Then AppMain.CB062nrblades2.Text = ""
            If Not ImpSet(2, DsgnActive) Then AppMain.CB063nrblades3.Text = ""
            If Not ImpSet(3, DsgnActive) Then AppMain.CB064nrblades4.Text = ""

            ' The pumping direction lists follow the same rule as the blade count lists, so an
            ' unused position has no stale item left in either list.
            If Not ImpSet(0, DsgnActive) Then AppMain.CB071pumpdir1.Items.Clear()
            If Not ImpSet(1, DsgnActive) Then AppMain.CB072pumpdir2.Items.Clear()
            If Not ImpSet(2, DsgnActive) Then AppMain.CB073pumpdir3.Items.Clear()
            If Not ImpSet(3, DsgnActive) Then AppMain.CB074pumpdir4.Items.Clear()
            If Not ImpSet(0, DsgnActive) Then AppMain.CB071pumpdir1.Text = ""
            If Not ImpSet(1, DsgnActive) Then AppMain.CB072pumpdir2.Text = ""
            If Not ImpSet(2, DsgnActive) Then AppMain.CB073pumpdir3.Text = ""
            If Not ImpSet(3, DsgnActive) Then AppMain.CB074pumpdir4.Text = ""

            ' Styles must be selected before FillImpellerTypeList runs, and types only after it,
            ' so each type is looked up in the newly filled list. Keep this order.
            AppMain.CB041impstyle1.SelectedItem = AllData(214, DJ2) 'style imp 1, item 1
            ' Assigning SelectedItem picks the list entry equal to the stored value. A stored
            ' value that matches no item does not select anything new, which is why the impeller
            ' block further down writes the same entries again as Text.
            AppMain.CB042impstyle2.SelectedItem = AllData(232, DJ2) 'style imp 2, item 1
            AppMain.CB043impstyle3.SelectedItem = AllData(250, DJ2) 'style imp 3, item 1
            AppMain.CB044impstyle4.SelectedItem = AllData(268, DJ2) 'style imp 4, item 1

            ' The argument is the impeller position 1 to 4, matching the four style combos just
            ' set, not a design index.
            Call FillImpellerTypeList(1)
            Call FillImpellerTypeList(2)
            Call FillImpellerTypeList(3)
            Call FillImpellerTypeList(4)

            ' Types are matched against the lists FillImpellerTypeList just built. If the stored
            ' type is not among them, the Text assignment in the impeller block below still shows
            ' it.
            AppMain.CB051imptype1.SelectedItem = AllData(215, DJ2) 'imp1, type
            AppMain.CB052imptype2.SelectedItem = AllData(233, DJ2) 'imp2, type
            AppMain.CB053imptype3.SelectedItem = AllData(251, DJ2) 'imp3, type
            AppMain.CB054imptype4.SelectedItem = AllData(269, DJ2) 'imp4, type

            ' Every call from here until DsgnActive is restored sees design index 1,
            ' FillBottomHeadLists included. Code that must use the caller's design belongs after
            ' the restore.
            DsgnActive = DJ2
            ' These four calls take positions 1 to 4 while DsgnActive is 1. The same four calls
            ' are repeated near the end of the sub once DsgnActive is back at the caller's design.
            Call FillImpellerProperties(1)
            Call FillImpellerProperties(2)
            Call FillImpellerProperties(3)
            Call FillImpellerProperties(4)
        End If

        ' Any vessel style other than "Rectangular", an empty entry included, gets the True list
        ' set.
        If AllData(47, DJ2) <> "Rectangular" Then
            ' This call runs on both full and partial fills. On the full path it sees DsgnActive
            ' as 1. On the partial path DsgnActive was never switched, so it sees the caller's
            ' design.
            Call FillBottomHeadLists(True)
        Else
            Call FillBottomHeadLists(False)
        End If

        ' Restores the caller's design. Because the switch to 1 happens only when
        ' UpdateImpellerForm is True, on the partial path this line assigns the value DsgnActive
        ' already holds.
        DsgnActive = Dm 'value saved for later
        ' Receives the literal 1, not DJ or DsgnActive, so the heat balance display uses column 1
        ' whatever design the caller passed.
        Call DisplayHeatBalanceResults(1) 'display results on screen
        Call VisibilityImpellerFormWDatHub()
        Call VisibilityTurbulentPowerNumber()
        ' CheckBoxesToTabs is False here, so the reaction times table is always cleared.
        If CheckBoxesToTabs And EnableReactionInputsAllAD(DJ2) Then
            Call FillReactionTimesTable(DJ2)
        Else
            Call ClearReactionTimesTable()
        End If

        ' Entries 10-15 go to the six label combos and entries 16-21 to the six text boxes, in the
        ' same order. Entry n and entry n + 6 therefore land on the same row, for example 12 and
        ' 18 on the customer row.
        AppMain.CBprojectlabel.Text = AllData(10, DJ2)
        AppMain.CBlocationlabel.Text = AllData(11, DJ2)
        AppMain.CBcustomerlabel.Text = AllData(12, DJ2)
        AppMain.CBdesignerlabel.Text = AllData(13, DJ2)
        AppMain.CBvessellabel.Text = AllData(14, DJ2)
        AppMain.CBmixerlabel.Text = AllData(15, DJ2)

        AppMain.TB001projectname.Text = AllData(16, DJ2)
        AppMain.TB002location.Text = AllData(17, DJ2)
        AppMain.TB003customer.Text = AllData(18, DJ2)
        AppMain.TB004designer.Text = AllData(19, DJ2)
        AppMain.TB005vesselmanufacturer.Text = AllData(20, DJ2)
        AppMain.TB006mixermanufacturer.Text = AllData(21, DJ2)
        ' Stored text marks line breaks with "[NL]". They are turned back into real line breaks
        ' for the multiline box.
        If AllData(22, DJ2) <> "" Then
            ' Example: a stored "Line one[NL]Line two" shows as two lines. Only the exact marker
            ' "[NL]" is replaced; other text passes through unchanged.
            AppMain.TB007projectdescription.Text = AllData(22, DJ2).Replace("[NL]", vbNewLine)
        Else
            ' Only the empty string takes this branch, so Replace is never called on an empty
            ' entry. The box receives the stored value as it is.
            AppMain.TB007projectdescription.Text = AllData(22, DJ2)
        End If
        If AllData(27, DJ2) <> "" Then
            ' The user notes in entry 27 use the same "[NL]" marker and the same empty-string test
            ' as the project description in entry 22.
            AppMain.TB009UserNotes.Text = AllData(27, DJ2).Replace("[NL]", vbNewLine)
        Else
            AppMain.TB009UserNotes.Text = AllData(27, DJ2)
        End If
        Call VisibilityProcessForm(DsgnActive)

        ' Entry 2124 lies far from the other process entries, but like them it is read from column
        ' 1.
        AppMain.TbProcessTimeValue.Text = AllData(2124, DJ2)

        ' A True batch flag blanks the continuous flow fields. Otherwise the fields show the
        ' stored flow rate plus the residence values computed for design DJ.
        If ConvertBool(AllData(28, DJ2)) = True Then
            ' Both radio buttons are set explicitly in each branch, so after the fill the pair
            ' shows exactly one choice whatever state it had before.
            AppMain.RB001batchsystem.Checked = True
            AppMain.RB002cstr.Checked = False
            AppMain.TbLiqFlowRate.Text = ""
            AppMain.LbResidenceTimeValue.Text = ""
            AppMain.LbResBlendValue.Text = ""
        Else
            AppMain.RB002cstr.Checked = True
            AppMain.RB001batchsystem.Checked = False
            AppMain.TbLiqFlowRate.Text = AllData(95, DJ2)
            ' Residence time and its ratio to blend time are computed values, so they are read at
            ' DJ. The flow rate text in entry 95 comes from column 1.
            AppMain.LbResidenceTimeValue.Text = TimeString(ResidenceTime(DJ))
            AppMain.LbResBlendValue.Text = DecSepUI(PFNnoZero2digits(ResidenceTimeOverBlendTime(DJ)))
        End If
        ' SetCheckBoxesOnForms already set CkReactions from DsgnActive. This sets it again from
        ' column 1, and an unchecked box always comes with four blank text boxes.
        If EnableReactionInputsAllAD(DJ2) = True Then
            AppMain.CkReactions.Checked = True
            ' The reaction names come from ReactionDescriptionAD with index 0 and 1, not from
            ' AllData. The times come from entries 2104 and 2105.
            AppMain.TbReaction1Name.Text = ReactionDescriptionAD(0, DJ2)
            AppMain.TbReaction2Name.Text = ReactionDescriptionAD(1, DJ2)
            AppMain.TbReaction1Time.Text = AllData(2104, DJ2)
            AppMain.TbReaction2Time.Text = AllData(2105, DJ2)
        Else
            AppMain.CkReactions.Checked = False
            AppMain.TbReaction1Name.Text = ""
            AppMain.TbReaction2Name.Text = ""
            AppMain.TbReaction1Time.Text = ""
            AppMain.TbReaction2Time.Text = ""
        End If
        ' VisibilityProcessForm already ran above. It runs again only when the process tab is
        ' selected, after the batch and reaction inputs are set.
        If AppMain.TabControlProcess.SelectedTab.Name = "TabProcess" Then
            Call VisibilityProcessForm(DsgnActive)
        End If

        ' The compressor values and CkCompressor come from column 1, and this assignment
        ' overwrites the state SetCheckBoxesOnForms gave the box from DsgnActive.
        AppMain.LbCompressorPvalue.Text = AllData(2090, DJ2)
        AppMain.TbCompressorEfficiency.Text = AllData(2088, DJ2)
        AppMain.TbComPipingDeltaP.Text = AllData(2089, DJ2)
        AppMain.CkCompressor.Checked = CalcCompressorPowerAD(DJ2)

        ' Both custom adjustment boxes read the same entry 2046, so they always agree after a
        ' fill.
        AppMain.CkCustomAdjustmentsRequired.Checked = ConvertBool(AllData(2046, DJ2))
        AppMain.CkCustomAdjustmentsImpTab.Checked = ConvertBool(AllData(2046, DJ2))

        ' Entry 30 drives three boxes at once. Each group of duplicated boxes below likewise reads
        ' one entry, so all copies start in step after every fill.
        AppMain.CK001gasdispersion.Checked = ConvertBool(AllData(30, DJ2))
        AppMain.CheckGasDispersion.Checked = ConvertBool(AllData(30, DJ2))
        AppMain.CheckGasSparger.Checked = ConvertBool(AllData(30, DJ2))
        AppMain.CK002solidsuspension.Checked = ConvertBool(AllData(31, DJ2))

        AppMain.CheckSolidSuspension.Checked = ConvertBool(AllData(31, DJ2))

        AppMain.CK0045heattransfer.Checked = ConvertBool(AllData(33, DJ2))
        AppMain.CheckHeatTransfer.Checked = ConvertBool(AllData(33, DJ2))

        ' CK003liquiddispersion copies this box's state rather than parsing entry 85 again, so it
        ' must stay after this line.
        AppMain.CKsecondaryLiquid.Checked = ConvertBool(AllData(85, DJ2))
        AppMain.CK003liquiddispersion.Checked = AppMain.CKsecondaryLiquid.Checked

        ' This fill also writes data. Entry 32 of column 1 is made equal to entry 85, so after
        ' every fill both hold the value that drives CKsecondaryLiquid.
        AllData(32, DJ2) = AllData(85, DJ2)

        ' Sealing and wetted material are each shown in two boxes from one entry. CB007sealing1 is
        ' written again from entry 1474 and CB008wettedmaterial again from entry 41 further down,
        ' and those later writes are what remain.
        AppMain.CB007sealing1.Text = AllData(39, DJ2)
        AppMain.CbSealingVesselTab.Text = AllData(39, DJ2)
        AppMain.CB008wettedmaterial.Text = AllData(41, DJ2)
        AppMain.CbWettedPartsVesselTab.Text = AllData(41, DJ2)

        AppMain.CK007stagedividers.Checked = ConvertBool(AllData(44, DJ2))
        AppMain.CheckStageDividers.Checked = ConvertBool(AllData(44, DJ2))

        AppMain.CK009drafttube.Checked = ConvertBool(AllData(46, DJ2))
        AppMain.CheckDraftTube.Checked = ConvertBool(AllData(46, DJ2))

        ' The vessel style uses SelectedItem only, with no Text write after it. The width enable
        ' test near the end reads this combo's Text, not entry 47.
        AppMain.CB009vesselstyle.SelectedItem = AllData(47, DJ2)
        ' The three straight side boxes read entries 48-50 and the two diameter boxes read 51-52.
        ' The width in entry 53 is editable only for a rectangular vessel, as set near the end of
        ' the sub.
        AppMain.TB010straightside.Text = AllData(48, DJ2)
        AppMain.TB010straightside2.Text = AllData(49, DJ2)
        AppMain.TB010straightside3.Text = AllData(50, DJ2)
        AppMain.TB011vesseldiameter.Text = AllData(51, DJ2)
        AppMain.TB011vesseldiameter2.Text = AllData(52, DJ2)
        AppMain.TB012vesselwidth.Text = AllData(53, DJ2)

        ' Runs after FillBottomHeadLists, so the stored style is matched against whatever items
        ' that call left in the list. The depth boxes read the entry that follows each style
        ' entry.
        AppMain.CB001bottomstyle.SelectedItem = AllData(55, DJ2)
        AppMain.TB013bottomdepth.Text = AllData(56, DJ2)

        AppMain.CB002headstyle.SelectedItem = AllData(58, DJ2)
        AppMain.TB014topheaddepth.Text = AllData(59, DJ2)
        ' VesselHeight is taken as metres. The US branch divides by 0.0254 to show inches, so 2.0
        ' m becomes 78.74.
        If MetricUnits = True Then
            ' Height is a computed value and is read at DJ. The text box and level values around
            ' it come from column 1.
            AppMain.LblTotalVesselHeightValue.Text = DecSepUI(PFN(VesselHeight(DJ)))
        Else
            AppMain.LblTotalVesselHeightValue.Text = DecSepUI(PFN(VesselHeight(DJ) / 0.0254))
        End If

        ' Wall thickness, bottom thickness and process temperature are each copied to a second box
        ' on the thermal tab from the same entry, 63, 64 and 65.
        AppMain.CB010vesselmaterial.Text = AllData(62, DJ2)
        AppMain.TB016wallthickness.Text = AllData(63, DJ2)
        AppMain.TbThrmWallThickness.Text = AllData(63, DJ2)
        AppMain.TB017bottomthickness.Text = AllData(64, DJ2)
        AppMain.TbThrmBottomThickness.Text = AllData(64, DJ2)
        AppMain.TB018operatingtemp.Text = AllData(65, DJ2)
        AppMain.TbThrmProcessTemp.Text = AllData(65, DJ2)
        AppMain.TB019operatingpressure.Text = AllData(66, DJ2)

        AppMain.TB020level.Text = AllData(69, DJ2)
        ' The gassed level is computed for DJ, while the ungassed level text just above comes from
        ' entry 69 of column 1.
        AppMain.LbGassedLevelValue.Text = DecSepUI(GassedOperatingLevelString(DJ))

        AppMain.TbLevelIndicator1.Text = AllData(1221, DJ2)
        AppMain.TbLevelIndicator2.Text = AllData(1222, DJ2)

        AppMain.TB041volume.Text = AllData(72, DJ2)

        ' Text is assigned after SelectedItem, so the box ends up showing entry 75 even when entry
        ' 74 matched a list item. The same pair pattern is used for the other liquid, solid and
        ' gas combos below.
        AppMain.CB012primaryliquid.SelectedItem = AllData(74, DJ2)
        AppMain.CB012primaryliquid.Text = AllData(75, DJ2)
        AppMain.TB021density1.Text = AllData(76, DJ2)
        ' Like the vessel style, the viscosity model uses SelectedItem only, with no Text
        ' fallback.
        AppMain.CB013viscmodel1.SelectedItem = AllData(77, DJ2)
        AppMain.TB022viscosity1.Text = AllData(78, DJ2)
        AppMain.TB023flowindex1.Text = AllData(79, DJ2)
        AppMain.TB024yieldstress1.Text = AllData(80, DJ2)
        ' Entry 1993 sits among the liquid entries. Its check box, CkCustomCavernAdjustment, is
        ' set only in SetCheckBoxesOnForms, from DsgnActive.
        AppMain.TbCustomCavernAdjustmentValue.Text = AllData(1993, DJ2)
        AppMain.CB014safetyliquid1.Text = AllData(81, DJ2)
        AppMain.CB014safetyliquid1.Text = AllData(82, DJ2)
        AppMain.CB024heatcapacity.Text = AllData(83, DJ2)
        AppMain.CB024heatconductivity.Text = AllData(84, DJ2)

        AppMain.CBViscTempExpB.Text = AllData(1089, DJ2)

        ' The secondary liquid uses the same SelectedItem-then-Text pair as the primary liquid:
        ' entry 86 picks the item, entry 87 sets the text.
        AppMain.CB015secondaryliquid.SelectedItem = AllData(86, DJ2)
        AppMain.CB015secondaryliquid.Text = AllData(87, DJ2)
        AppMain.TB025density2.Text = AllData(88, DJ2)
        AppMain.TB023viscosity2.Text = AllData(90, DJ2)

        ' The slurry viscosity method and value are read from entries 2047 and 2049, both from
        ' column 1.
        AppMain.TbSlurryViscosity.Text = AllData(2049, DJ2)
        AppMain.CbSlurryViscosityMethod.Text = AllData(2047, DJ2)

        AppMain.CB017safetyliquid2.SelectedItem = AllData(93, DJ2)
        AppMain.CB017safetyliquid2.Text = AllData(94, DJ2)

        ' The eleven size class combos take entries 97-107 in order. The ten amount boxes after
        ' them take 108-117, and the solids description takes 118.
        AppMain.CB028psd01.Text = AllData(97, DJ2)
        AppMain.CB029psd02.Text = AllData(98, DJ2)
        AppMain.CB030psd03.Text = AllData(99, DJ2)
        AppMain.CB031psd04.Text = AllData(100, DJ2)
        AppMain.CB032psd05.Text = AllData(101, DJ2)
        AppMain.CB033psd06.Text = AllData(102, DJ2)
        AppMain.CB034psd07.Text = AllData(103, DJ2)
        AppMain.CB035psd08.Text = AllData(104, DJ2)
        AppMain.CB036psd09.Text = AllData(105, DJ2)
        AppMain.CB037psd10.Text = AllData(106, DJ2)
        AppMain.CB038psd11.Text = AllData(107, DJ2)
        AppMain.TB039amount01.Text = AllData(108, DJ2)
        AppMain.TB040amount02.Text = AllData(109, DJ2)
        AppMain.TB041amount03.Text = AllData(110, DJ2)
        AppMain.TB042amount04.Text = AllData(111, DJ2)
        AppMain.TB043amount04.Text = AllData(112, DJ2)
        AppMain.TB044amount05.Text = AllData(113, DJ2)
        AppMain.TB045amount06.Text = AllData(114, DJ2)
        AppMain.TB046amount07.Text = AllData(115, DJ2)
        AppMain.TB047amount08.Text = AllData(116, DJ2)
        AppMain.TB048amount09.Text = AllData(117, DJ2)
        AppMain.TB049solidsdescription.Text = AllData(118, DJ2)

        AppMain.CB50solidmaterialname.Text = AllData(120, DJ2)
        AppMain.CB348particlediacalc.SelectedItem = AllData(121, DJ2)
        ' The particle diameter is not read from a stored entry. It is computed by ParticleD for
        ' DsgnActive and formatted, unlike the neighbouring boxes that read column 1.
        AppMain.CB051particledia.Text = DecSepUI(ParticleSizeString(ParticleD(DsgnActive)))
        AppMain.CB283PFSVcalculate.SelectedItem = AllData(123, DJ2)
        AppMain.TB052particlefsv.Text = AllData(125, DJ2)
        AppMain.TB053weightpercent.Text = AllData(127, DJ2)
        AppMain.TB054volumepercent.Text = AllData(128, DJ2)

        AppMain.CB80solidsafety.SelectedItem = AllData(132, DJ2)
        AppMain.CB80solidsafety.Text = AllData(133, DJ2)
        ' The gas name is written as text from entry 135, and the gas table loop near the end
        ' compares against that text.
        AppMain.CB018processgas.SelectedItem = AllData(134, DJ2)
        AppMain.CB018processgas.Text = AllData(135, DJ2)
        ' The flow unit uses SelectedItem only, while gas name, cp/cv ratio and gas safety each
        ' take a SelectedItem entry followed by a Text entry.
        AppMain.CB019gasflowunit.SelectedItem = AllData(136, DJ2)
        AppMain.TB055gasflow.Text = AllData(137, DJ2)
        ' Molecular weight and cp/cv set here from entries 140 and 143 are replaced by the gas
        ' table loop near the end when the gas name is found in that table.
        AppMain.CB020molecularweight.Text = AllData(140, DJ2)
        AppMain.TB057gasdiffcoeff.Text = AllData(141, DJ2)
        AppMain.CB021gascpcvratio.SelectedItem = AllData(142, DJ2)
        AppMain.CB021gascpcvratio.Text = AllData(143, DJ2)
        AppMain.CB022coalescence.Text = AllData(144, DJ2)
        AppMain.CB023viscmodelkla.Text = AllData(145, DJ2)
        AppMain.CB024gassafety.SelectedItem = AllData(146, DJ2)
        AppMain.CB024gassafety.Text = AllData(147, DJ2)

        AppMain.CB024heatcapacity.Text = AllData(176, DJ2)
        AppMain.CB024heatconductivity.Text = AllData(177, DJ2)
        ' Heat transfer entries are grouped by surface: wall 178-182, bottom 184-188 and tubes
        ' 189-200, with the fouling resistance of the tubes stored apart in entry 1711.
        AppMain.TB249wallareajacketed.Text = AllData(178, DJ2)
        AppMain.CbWallConductivityk.Text = AllData(180, DJ2)
        AppMain.CbWallHTresistance.Text = AllData(181, DJ2)
        AppMain.TB253wallhtfluidtemp.Text = AllData(182, DJ2)
        AppMain.TB254bottomjacketed.Text = AllData(184, DJ2)
        AppMain.CbBottomConductivityk.Text = AllData(186, DJ2)
        AppMain.CbBottomHTresistance.Text = AllData(187, DJ2)
        AppMain.TB259tubediameter.Text = AllData(189, DJ2)
        AppMain.TB260tubewallthickness.Text = AllData(190, DJ2)
        AppMain.TB261tubeshorizontal.Text = AllData(191, DJ2)
        AppMain.TB262idinnerloop.Text = AllData(192, DJ2)
        AppMain.TB263idouterloop.Text = AllData(193, DJ2)
        AppMain.TB264tubesvertical.Text = AllData(194, DJ2)
        AppMain.TB265tubeslowest.Text = AllData(195, DJ2)
        AppMain.TB266tubeshighest.Text = AllData(196, DJ2)
        AppMain.CbTubeConductivityk.Text = AllData(198, DJ2)
        AppMain.CbTubeFoulingRes.Text = AllData(1711, DJ2)
        AppMain.CbTubeHTResistance.Text = AllData(199, DJ2)

        ' The four coil type radios are assigned both True and False values, unlike the fluid
        ' radios below. A False entry therefore does clear one of these.
        AppMain.CK011walljacket.Checked = ConvertBool(AllData(201, DJ2))
        AppMain.CK012bottomjacket.Checked = ConvertBool(AllData(202, DJ2))
        AppMain.CK013htinternals.Checked = ConvertBool(AllData(203, DJ2))
        AppMain.RB021helicalcoils.Checked = ConvertBool(AllData(204, DJ2))
        AppMain.RB022verticaltubes.Checked = ConvertBool(AllData(205, DJ2))
        AppMain.RB023platecoils.Checked = ConvertBool(AllData(206, DJ2))
        AppMain.RB024corkscrews.Checked = ConvertBool(AllData(207, DJ2))

        ' Each jacket keeps four entries in this order: calculate flag, flow velocity, width,
        ' Reynolds number. That is 2052-2055 for the wall and 2056-2059 for the bottom, so the
        ' width is read before the velocity in each pair of lines.
        AppMain.TxtBottomJacketWidth.Text = AllData(2058, DJ2)
        AppMain.TxtBottomJacketFlowVel.Text = AllData(2057, DJ2)
        AppMain.TxtWallJacketWidth.Text = AllData(2054, DJ2)
        AppMain.TxtWallJacketFlowVel.Text = AllData(2053, DJ2)
        AppMain.LbBottomRey.Text = AllData(2059, DJ2)
        AppMain.LbWallRey.Text = AllData(2055, DJ2)
        ' The stored flag becomes the combo text: True shows "Calculate", False shows "Specify".
        If ConvertBool(AllData(2052, DJ2)) Then
            AppMain.CbCalcWallJacketHTres.Text = "Calculate"
        Else
            AppMain.CbCalcWallJacketHTres.Text = "Specify"
        End If
        If ConvertBool(AllData(2056, DJ2)) Then
            AppMain.CbCalcBottomJacketHTres.Text = "Calculate"
        Else
            AppMain.CbCalcBottomJacketHTres.Text = "Specify"
        End If

        ' Radio buttons are only ever checked here, never cleared. Checking one unchecks its
        ' siblings in the same container, so a False value leaves the group as the other two flags
        ' set it.
        If ConvertBool(AllData(208, DJ2)) = True Then AppMain.RB041mainfluid.Checked = ConvertBool(AllData(208, DJ2))
        If ConvertBool(AllData(209, DJ2)) = True Then AppMain.RB042secondaryfluid.Checked = ConvertBool(AllData(209, DJ2))
        If ConvertBool(AllData(210, DJ2)) = True Then AppMain.RB043specify.Checked = ConvertBool(AllData(210, DJ2))

        ' These two boxes are filled whatever the radio state. Their visibility is decided near
        ' the end of the sub from RB043specify.
        AppMain.TB470additiondensity.Text = AllData(211, DJ2)
        AppMain.TB471additionviscosity.Text = AllData(212, DJ2)

        'Impeller form
        If UpdateImpellerForm Then
            ' Each impeller set spans 18 entries starting at 213, 231, 249 and 267: set flag,
            ' style +1, type +2, blades +3, pumping direction +4, drive +5, diameter +6, blade
            ' width +8, blade angle +10, and +11 to +13 for the last three boxes. Entry +9 is
            ' shown later as the thickness. Example: set 3 diameter is 249 + 6 = 255.
            AppMain.CK021impset1.Checked = ConvertBool(AllData(213, DJ2))
            ' The style and type texts repeat the SelectedItem writes made before
            ' FillImpellerTypeList, so a stored value missing from the rebuilt list still appears
            ' as text.
            AppMain.CB041impstyle1.Text = AllData(214, DJ2)
            AppMain.CB051imptype1.Text = AllData(215, DJ2)
            AppMain.CB061nrblades1.Text = AllData(216, DJ2)
            AppMain.CB071pumpdir1.Text = AllData(217, DJ2)

            AppMain.CBimpellerdrive1.Text = AllData(218, DJ2)
            AppMain.TB081D1.Text = AllData(219, DJ2)

            AppMain.TB091bladewidth1.Text = AllData(221, DJ2)

            AppMain.TB111bladeangle1.Text = AllData(223, DJ2)
            AppMain.TB121impnr1.Text = AllData(224, DJ2)
            AppMain.TB131firstc1.Text = AllData(225, DJ2)
            AppMain.TB141lastc1.Text = AllData(226, DJ2)

            ' Set 2 uses the same offsets from 231: style 232, type 233, diameter 237, blade angle
            ' 241.
            AppMain.CK022impset2.Checked = ConvertBool(AllData(231, DJ2))
            AppMain.CB042impstyle2.Text = AllData(232, DJ2)
            AppMain.CB052imptype2.Text = AllData(233, DJ2)
            AppMain.CB062nrblades2.Text = AllData(234, DJ2)
            AppMain.CB072pumpdir2.Text = AllData(235, DJ2)

            AppMain.CBimpellerdrive2.Text = AllData(236, DJ2)
            AppMain.TB082D2.Text = AllData(237, DJ2)

            AppMain.TB092bladewidth2.Text = AllData(239, DJ2)

            AppMain.TB112bladeangle2.Text = AllData(241, DJ2)
            AppMain.TB122impnr2.Text = AllData(242, DJ2)
            AppMain.TB132firstc2.Text = AllData(243, DJ2)
            AppMain.TB142lastc2.Text = AllData(244, DJ2)

            AppMain.CK023impset3.Checked = ConvertBool(AllData(249, DJ2))
            AppMain.CB043impstyle3.Text = AllData(250, DJ2)
            AppMain.CB053imptype3.Text = AllData(251, DJ2)
            AppMain.CB063nrblades3.Text = AllData(252, DJ2)
            AppMain.CB073pumpdir3.Text = AllData(253, DJ2)

            AppMain.CBimpellerdrive3.Text = AllData(254, DJ2)
            AppMain.TB083D3.Text = AllData(255, DJ2)

            AppMain.TB093bladewidth3.Text = AllData(257, DJ2)
            AppMain.TB113bladeangle3.Text = AllData(259, DJ2)
            AppMain.TB123impnr3.Text = AllData(260, DJ2)
            AppMain.TB133firstc3.Text = AllData(261, DJ2)
            AppMain.TB143lastc3.Text = AllData(262, DJ2)

            AppMain.CK024impset4.Checked = ConvertBool(AllData(267, DJ2))
            AppMain.CB044impstyle4.Text = AllData(268, DJ2)
            AppMain.CB054imptype4.Text = AllData(269, DJ2)
            AppMain.CB064nrblades4.Text = AllData(270, DJ2)
            AppMain.CB074pumpdir4.Text = AllData(271, DJ2)

            AppMain.CBimpellerdrive4.Text = AllData(272, DJ2)
            AppMain.TB084D4.Text = AllData(273, DJ2)

            AppMain.TB094bladewidth4.Text = AllData(275, DJ2)

            AppMain.TB114bladeangle4.Text = AllData(277, DJ2)
            AppMain.TB124impnr4.Text = AllData(278, DJ2)
            AppMain.TB134firstc4.Text = AllData(279, DJ2)
            AppMain.TB144lastc4.Text = AllData(280, DJ2)
        End If

        'RESULTS TAB

        If ConvertBool(AllData(654, DJ)) = False Then
            ' The branch is chosen by entry 654 of DJ, the same flag that sets ImpellerDisplay5to8
            ' near the end. Notes, Po, Nq and Pg/Pu read DsgnActive, which is the caller's design
            ' again by now, while hub values read column 1.
            AppMain.TbImpellerNote1.Text = AllData(285, DsgnActive)
            AppMain.TbImpellerNote2.Text = AllData(286, DsgnActive)
            AppMain.TbImpellerNote3.Text = AllData(287, DsgnActive)
            AppMain.TbImpellerNote4.Text = AllData(288, DsgnActive)

            AppMain.TbWDhub1.Text = AllData(1743, DJ2)
            AppMain.TbWDhub2.Text = AllData(1744, DJ2)
            AppMain.TbWDhub3.Text = AllData(1745, DJ2)
            AppMain.TbWDhub4.Text = AllData(1746, DJ2)

            ' Po, Nq and Pg/Pu for set k sit at 755 + 17(k - 1), plus 1 and plus 3. Set 2
            ' therefore has Po at 772, Nq at 773 and Pg/Pu at 775. The entry number is passed as
            ' the second argument of StringFromDoubleZeroIsBlank.
            AppMain.LblActualPo1.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(755, DsgnActive), 755))
            AppMain.LblActualPo2.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(772, DsgnActive), 772))
            AppMain.LblActualPo3.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(789, DsgnActive), 789))
            AppMain.LblActualPo4.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(806, DsgnActive), 806))

            AppMain.LblActualNq1.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(756, DsgnActive), 756))
            AppMain.LblActualNq2.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(773, DsgnActive), 773))
            AppMain.LblActualNq3.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(790, DsgnActive), 790))
            AppMain.LblActualNq4.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(807, DsgnActive), 807))

            AppMain.TbActualPgPu1.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(758, DsgnActive), 758))
            AppMain.TbActualPgPu2.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(775, DsgnActive), 775))
            AppMain.TbActualPgPu3.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(792, DsgnActive), 792))
            AppMain.TbActualPgPu4.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(809, DsgnActive), 809))

            If CheckBoxesToTabs And DetailedMechanicalDesign(DsgnActive) Then
                AppMain.LbImpMinBthk1.Text = AllData(1751, 1)
                AppMain.LbImpMinBthk2.Text = AllData(1752, 1)
                AppMain.LbImpMinBthk3.Text = AllData(1753, 1)
                AppMain.LbImpMinBthk4.Text = AllData(1754, 1)
            Else
                AppMain.LbImpMinBthk1.Text = ""
                AppMain.LbImpMinBthk2.Text = ""
                AppMain.LbImpMinBthk3.Text = ""
                AppMain.LbImpMinBthk4.Text = ""
            End If

            ' Custom Po adjust values are shown only while the adjustment is enabled for column 1.
            ' The disabled path unchecks the box and blanks the values, overriding the state
            ' SetCheckBoxesOnForms gave the box from DsgnActive.
            If CustomAdjustPowerNrEnabled(DJ2) = True Then
                AppMain.CkAdjustPoEnabled.Checked = True
                AppMain.TbAdjustPo1.Text = AllData(1902, 1)
                AppMain.TbAdjustPo2.Text = AllData(1903, 1)
                AppMain.TbAdjustPo3.Text = AllData(1904, 1)
                AppMain.TbAdjustPo4.Text = AllData(1905, 1)
            Else
                AppMain.CkAdjustPoEnabled.Checked = False
                AppMain.TbAdjustPo1.Text = ""
                AppMain.TbAdjustPo2.Text = ""
                AppMain.TbAdjustPo3.Text = ""
                AppMain.TbAdjustPo4.Text = ""
            End If
            ' The Nq adjustment follows the same rule, with its values at 2038-2041 for sets 1-4.
            If CustomAdjustPumpingNrEnabled(DJ2) = True Then
                AppMain.CkAdjustNqEnabled.Checked = True
                AppMain.TbAdjustNq1.Text = AllData(2038, 1)
                AppMain.TbAdjustNq2.Text = AllData(2039, 1)
                AppMain.TbAdjustNq3.Text = AllData(2040, 1)
                AppMain.TbAdjustNq4.Text = AllData(2041, 1)
            Else
                AppMain.CkAdjustNqEnabled.Checked = False
                AppMain.TbAdjustNq1.Text = ""
                AppMain.TbAdjustNq2.Text = ""
                AppMain.TbAdjustNq3.Text = ""
                AppMain.TbAdjustNq4.Text = ""
            End If

        Else
            ' Sets 5-8 use their own blocks: notes 728-731, hub values 1747-1750, Po from 823 (755
            ' + 4 × 17) with the same +1 and +3 offsets, thickness 1755-1758, Po adjust 1906-1909
            ' and Nq adjust 2042-2045.
            AppMain.TbImpellerNote1.Text = AllData(728, DsgnActive)
            AppMain.TbImpellerNote2.Text = AllData(729, DsgnActive)
            AppMain.TbImpellerNote3.Text = AllData(730, DsgnActive)
            AppMain.TbImpellerNote4.Text = AllData(731, DsgnActive)

            AppMain.TbWDhub1.Text = AllData(1747, DJ2)
            AppMain.TbWDhub2.Text = AllData(1748, DJ2)
            AppMain.TbWDhub3.Text = AllData(1749, DJ2)
            AppMain.TbWDhub4.Text = AllData(1750, DJ2)

            AppMain.LblActualPo1.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(823, DsgnActive), 823))
            AppMain.LblActualPo2.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(840, DsgnActive), 840))
            AppMain.LblActualPo3.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(857, DsgnActive), 857))
            AppMain.LblActualPo4.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(874, DsgnActive), 874))

            AppMain.LblActualNq1.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(824, DsgnActive), 824))
            AppMain.LblActualNq2.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(841, DsgnActive), 841))
            AppMain.LblActualNq3.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(858, DsgnActive), 858))
            AppMain.LblActualNq4.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(875, DsgnActive), 875))

            AppMain.TbActualPgPu1.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(826, DsgnActive), 826))
            AppMain.TbActualPgPu2.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(843, DsgnActive), 843))
            AppMain.TbActualPgPu3.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(860, DsgnActive), 860))
            AppMain.TbActualPgPu4.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(877, DsgnActive), 877))

            If CheckBoxesToTabs And DetailedMechanicalDesign(DsgnActive) Then
                AppMain.LbImpMinBthk1.Text = AllData(1755, 1)
                AppMain.LbImpMinBthk2.Text = AllData(1756, 1)
                AppMain.LbImpMinBthk3.Text = AllData(1757, 1)
                AppMain.LbImpMinBthk4.Text = AllData(1758, 1)
            Else
                AppMain.LbImpMinBthk1.Text = ""
                AppMain.LbImpMinBthk2.Text = ""
                AppMain.LbImpMinBthk3.Text = ""
                AppMain.LbImpMinBthk4.Text = ""
            End If

            If CustomAdjustPowerNrEnabled(DJ2) = True Then
                AppMain.CkAdjustPoEnabled.Checked = True
                AppMain.TbAdjustPo1.Text = AllData(1906, 1)
                AppMain.TbAdjustPo2.Text = AllData(1907, 1)
                AppMain.TbAdjustPo3.Text = AllData(1908, 1)
                AppMain.TbAdjustPo4.Text = AllData(1909, 1)
            Else
                AppMain.CkAdjustPoEnabled.Checked = False
                AppMain.TbAdjustPo1.Text = ""
                AppMain.TbAdjustPo2.Text = ""
                AppMain.TbAdjustPo3.Text = ""
                AppMain.TbAdjustPo4.Text = ""
            End If
            If CustomAdjustPumpingNrEnabled(DJ2) = True Then
                AppMain.CkAdjustNqEnabled.Checked = True
                AppMain.TbAdjustNq1.Text = AllData(2042, 1)
                AppMain.TbAdjustNq2.Text = AllData(2043, 1)
                AppMain.TbAdjustNq3.Text = AllData(2044, 1)
                AppMain.TbAdjustNq4.Text = AllData(2045, 1)
            Else
                AppMain.CkAdjustNqEnabled.Checked = False
                AppMain.TbAdjustNq1.Text = ""
                AppMain.TbAdjustNq2.Text = ""
                AppMain.TbAdjustNq3.Text = ""
                AppMain.TbAdjustNq4.Text = ""
            End If
        End If

        'Baffles *********************************************************************
        Call SetRbAutoBaffle(DJ2)
        ' Each baffle set starts 11 entries after the previous one: 291, 302, 313 and 324.
        AppMain.CK031bafflegeo1.Checked = ConvertBool(AllData(291, DJ2))
        ' Within a baffle set: flag, style +1, count +2, width +3, thickness +4, to-wall +5,
        ' bottom +6, top +7, then the two angle boxes +8 and +9. Entry +10 is not read here.
        AppMain.CB027bafflestyle1.Text = AllData(292, DJ2)
        AppMain.TB151nrbaffles1.Text = AllData(293, DJ2)
        AppMain.TB161bafflewidth1.Text = AllData(294, DJ2)
        AppMain.TB171bafflethickness1.Text = AllData(295, DJ2)
        AppMain.TB181baffletowall1.Text = AllData(296, DJ2)
        AppMain.TB191bafflebottom1.Text = AllData(297, DJ2)
        AppMain.TB201baffletop1.Text = AllData(298, DJ2)
        AppMain.TB211fblocdeg1.Text = AllData(299, DJ2)
        AppMain.TB215lblocdeg1.Text = AllData(300, DJ2)

        AppMain.CK032bafflegeo2.Checked = ConvertBool(AllData(302, DJ2))
        AppMain.CB028bafflestyle2.Text = AllData(303, DJ2)
        AppMain.TB152nrbaffles2.Text = AllData(304, DJ2)
        AppMain.TB162bafflewidth2.Text = AllData(305, DJ2)
        AppMain.TB172bafflethickness2.Text = AllData(306, DJ2)
        AppMain.TB182baffletowall2.Text = AllData(307, DJ2)
        AppMain.TB192bafflebottom2.Text = AllData(308, DJ2)
        AppMain.TB202baffletop2.Text = AllData(309, DJ2)
        AppMain.TB212fblocdeg2.Text = AllData(310, DJ2)
        AppMain.TB216lblocdeg2.Text = AllData(311, DJ2)

        AppMain.CK033bafflegeo3.Checked = ConvertBool(AllData(313, DJ2))
        AppMain.CB029bafflestyle3.Text = AllData(314, DJ2)
        AppMain.TB153nrbaffles3.Text = AllData(315, DJ2)
        AppMain.TB163bafflewidth3.Text = AllData(316, DJ2)
        AppMain.TB173bafflethickness3.Text = AllData(317, DJ2)
        AppMain.TB183baffletowall3.Text = AllData(318, DJ2)
        AppMain.TB193bafflebottom3.Text = AllData(319, DJ2)
        AppMain.TB203baffletop3.Text = AllData(320, DJ2)
        AppMain.TB213fblocdeg3.Text = AllData(321, DJ2)
        AppMain.TB217lblocdeg3.Text = AllData(322, DJ2)

        AppMain.CK034bafflegeo4.Checked = ConvertBool(AllData(324, DJ2))
        AppMain.CB030bafflestyle4.Text = AllData(325, DJ2)
        AppMain.TB154nrbaffles4.Text = AllData(326, DJ2)
        AppMain.TB164bafflewidth4.Text = AllData(327, DJ2)
        AppMain.TB174bafflethickness4.Text = AllData(328, DJ2)
        AppMain.TB184baffletowall4.Text = AllData(329, DJ2)
        AppMain.TB194bafflebottom4.Text = AllData(330, DJ2)
        AppMain.TB204baffletop4.Text = AllData(331, DJ2)
        AppMain.TB214fblocdeg4.Text = AllData(332, DJ2)
        AppMain.TB218lblocdeg4.Text = AllData(333, DJ2)

        'STAGE DIVIDERS*********************************************************************
        AppMain.CK041stagedivset1.Checked = ConvertBool(AllData(335, DJ2))
        ' Within a stage divider set: flag, count +1, thickness +2, inside diameter +3, outside
        ' diameter +4, then two bottom boxes +5 and +6.
        AppMain.TB271nrdividers1.Text = AllData(336, DJ2)
        AppMain.TB281dividerthickness1.Text = AllData(337, DJ2)
        AppMain.TB291dividerid1.Text = AllData(338, DJ2)
        AppMain.TB301dividerod1.Text = AllData(339, DJ2)
        AppMain.TB401dividerbottom1.Text = AllData(340, DJ2)
        AppMain.TB405dividerbottom5.Text = AllData(341, DJ2)

        ' Stage divider sets are 7 entries apart: 335, 342, 349 and 356.
        AppMain.CK042stagedivset2.Checked = ConvertBool(AllData(342, DJ2))
        AppMain.TB272nrdividers2.Text = AllData(343, DJ2)
        AppMain.TB282dividerthickness2.Text = AllData(344, DJ2)
        AppMain.TB292dividerid2.Text = AllData(345, DJ2)
        AppMain.TB302dividerod2.Text = AllData(346, DJ2)
        AppMain.TB402dividerbottom2.Text = AllData(347, DJ2)
        AppMain.TB402dividerbottom6.Text = AllData(348, DJ2)

        AppMain.CK043stagedivset3.Checked = ConvertBool(AllData(349, DJ2))
        AppMain.TB273nrdividers3.Text = AllData(350, DJ2)
        AppMain.TB283dividerthickness3.Text = AllData(351, DJ2)
        AppMain.TB293dividerid3.Text = AllData(352, DJ2)
        AppMain.TB303dividerod3.Text = AllData(353, DJ2)
        AppMain.TB403dividerbottom3.Text = AllData(354, DJ2)
        AppMain.TB407dividerbottom7.Text = AllData(355, DJ2)

        AppMain.CK044stagedivset4.Checked = ConvertBool(AllData(356, DJ2))
        AppMain.TB274nrdividers4.Text = AllData(357, DJ2)
        AppMain.TB284dividerthickness4.Text = AllData(358, DJ2)
        AppMain.TB294dividerid4.Text = AllData(359, DJ2)
        AppMain.TB304dividerod4.Text = AllData(360, DJ2)
        AppMain.TB404dividerbottom4.Text = AllData(361, DJ2)
        AppMain.TB408dividerbottom8.Text = AllData(362, DJ2)

        'DRAFT TUBES*********************************************************************
        AppMain.CK051drafttubeset1.Checked = ConvertBool(AllData(363, DJ2))
        ' Draft tube set 1: flag 363, five size boxes 364-368, six shape radios 369-374
        ' alternating top and bottom, stator flag 375 and two stator boxes 376-377.
        AppMain.TB411dtidtop1.Text = AllData(364, DJ2)
        AppMain.TB421dtidbottom1.Text = AllData(365, DJ2)
        AppMain.TB431dtoffbottom1.Text = AllData(366, DJ2)
        AppMain.TB441dtheight1.Text = AllData(367, DJ2)
        AppMain.TB451dtthickness1.Text = AllData(368, DJ2)
        ' Each shape radio is set from its own entry, True or False, so the final state of these
        ' six follows the entries and the order of these lines.
        AppMain.RB051dttopstraight.Checked = ConvertBool(AllData(369, DJ2))
        AppMain.RB054dtbottomstraight.Checked = ConvertBool(AllData(370, DJ2))
        AppMain.RB052dttoprounded.Checked = ConvertBool(AllData(371, DJ2))
        AppMain.RB055dtbottomrounded.Checked = ConvertBool(AllData(372, DJ2))
        AppMain.RB057dttopflared.Checked = ConvertBool(AllData(373, DJ2))
        AppMain.RB056dtbottomflared.Checked = ConvertBool(AllData(374, DJ2))
        AppMain.CK057dtstator.Checked = ConvertBool(AllData(375, DJ2))
        AppMain.TB480statoroffbottom.Text = AllData(376, DJ2)
        AppMain.TB481statorheight.Text = AllData(377, DJ2)

        ' Only draft tube set 1 carries shape and stator entries (369-377). Sets 2-4 are six
        ' entries apart from 378 and have none.
        AppMain.CK052drafttubeset2.Checked = ConvertBool(AllData(378, DJ2))
        AppMain.TB412dtidtop2.Text = AllData(379, DJ2)
        AppMain.TB422dtidbottom2.Text = AllData(380, DJ2)
        AppMain.TB432dtoffbottom2.Text = AllData(381, DJ2)
        AppMain.TB442dtheight2.Text = AllData(382, DJ2)
        AppMain.TB452dtthickness2.Text = AllData(383, DJ2)

        AppMain.CK053drafttubeset3.Checked = ConvertBool(AllData(384, DJ2))
        AppMain.TB413dtidtop3.Text = AllData(385, DJ2)
        AppMain.TB423dtidbottom3.Text = AllData(386, DJ2)
        AppMain.TB433dtoffbottom3.Text = AllData(387, DJ2)
        AppMain.TB443dtheight3.Text = AllData(388, DJ2)
        AppMain.TB453dtthickness3.Text = AllData(389, DJ2)

        AppMain.CK054drafttubeset4.Checked = ConvertBool(AllData(390, DJ2))
        AppMain.TB414dtidtop4.Text = AllData(391, DJ2)
        AppMain.TB424dtidbottom4.Text = AllData(392, DJ2)
        AppMain.TB434dtoffbottom4.Text = AllData(393, DJ2)
        AppMain.TB444dtheight4.Text = AllData(394, DJ2)
        AppMain.TB454dtthickness4.Text = AllData(395, DJ2)

        'DRIVES*********************************************************************
        AppMain.CBDriveStyle1.SelectedItem = AllData(397, DJ2)
        ' Unlike drives 2-4, drive 1 takes both SelectedItem and Text from the same entry 397, and
        ' no drive 1 set flag is read in this sub.
        AppMain.CBDriveStyle1.Text = AllData(397, DJ2)
        AppMain.TBDriveName1.Text = AllData(399, DJ2)
        ' Motor power texts come from DrivePowerText with drive index 0-3 in column 1, not from
        ' AllData directly.
        AppMain.CB059motorkw1.Text = DecSepUI(DrivePowerText(0, DJ2))
        AppMain.CB059motorkw2.Text = DecSepUI(DrivePowerText(1, DJ2))
        AppMain.CB059motorkw3.Text = DecSepUI(DrivePowerText(2, DJ2))
        AppMain.CB059motorkw4.Text = DecSepUI(DrivePowerText(3, DJ2))
        ' Drive 1 reads the revolution speed box from entry 404 and the RPM box from 403. Drives
        ' step by 20, so drive 3 uses 444 and 443.
        AppMain.TB508maximumload1.Text = AllData(402, DJ2)
        AppMain.TB062revspeed1.Text = AllData(404, DJ2)
        AppMain.CbRPMspeed1.Text = AllData(403, DJ2)
        ' The toolbar speed for drive 1 shows the TB062 value only for metric units with speeds
        ' not shown in RPM. Every other case shows the RPM box.
        If MetricUnits And AppMain.TsSpeedDLinRPM.Checked = False Then
            AppMain.TsDrive1Speed.Text = AppMain.TB062revspeed1.Text
        Else
            AppMain.TsDrive1Speed.Text = AppMain.CbRPMspeed1.Text
        End If
        ' Shaft design method, shaft type and service factor are all read through accessor
        ' functions with drive index 0-3.
        AppMain.CbShaftDesignMethod1.Text = ShaftDesignMethod(0, DJ2)
        AppMain.CbShaftDesignMethod2.Text = ShaftDesignMethod(1, DJ2)
        AppMain.CbShaftDesignMethod3.Text = ShaftDesignMethod(2, DJ2)
        AppMain.CbShaftDesignMethod4.Text = ShaftDesignMethod(3, DJ2)
        ' Shaft weights run 1914-1917, additional weights 1918-1921 and totals 1922-1925, one
        ' entry per drive.
        AppMain.LbShaftWeightValue1.Text = AllData(1914, DJ2)
        AppMain.LbShaftWeightValue2.Text = AllData(1915, DJ2)
        AppMain.LbShaftWeightValue3.Text = AllData(1916, DJ2)
        AppMain.LbShaftWeightValue4.Text = AllData(1917, DJ2)
        AppMain.LbShaftTotalWeightValue1.Text = AllData(1922, DJ2)
        AppMain.LbShaftTotalWeightValue2.Text = AllData(1923, DJ2)
        AppMain.LbShaftTotalWeightValue3.Text = AllData(1924, DJ2)
        AppMain.LbShaftTotalWeightValue4.Text = AllData(1925, DJ2)
        AppMain.TbShaftAdditionalWt1.Text = AllData(1918, DJ2)
        AppMain.TbShaftAdditionalWt2.Text = AllData(1919, DJ2)
        AppMain.TbShaftAdditionalWt3.Text = AllData(1920, DJ2)
        AppMain.TbShaftAdditionalWt4.Text = AllData(1921, DJ2)

        ' For drive k the impeller weight, drive weight, additional drive weight and combined
        ' weight sit at 2002 + k, 2006 + k, 2010 + k and 2014 + k. Drive 2 therefore uses 2004,
        ' 2008, 2012 and 2016.
        AppMain.LbShaftImpellersWeightValue1.Text = AllData(2003, DJ2)
        AppMain.TbDriveWeight1.Text = AllData(2007, DJ2)
        AppMain.TbDriveAdditionalWeight1.Text = AllData(2011, DJ2)
        AppMain.LbDriveShaftImpWt1.Text = AllData(2015, DJ2)

        AppMain.LbShaftImpellersWeightValue2.Text = AllData(2004, DJ2)
        AppMain.TbDriveWeight2.Text = AllData(2008, DJ2)
        AppMain.TbDriveAdditionalWeight2.Text = AllData(2012, DJ2)
        AppMain.LbDriveShaftImpWt2.Text = AllData(2016, DJ2)

        AppMain.LbShaftImpellersWeightValue3.Text = AllData(2005, DJ2)
        AppMain.TbDriveWeight3.Text = AllData(2009, DJ2)
        AppMain.TbDriveAdditionalWeight3.Text = AllData(2013, DJ2)
        AppMain.LbDriveShaftImpWt3.Text = AllData(2017, DJ2)

        AppMain.LbShaftImpellersWeightValue4.Text = AllData(2006, DJ2)
        AppMain.TbDriveWeight4.Text = AllData(2010, DJ2)
        AppMain.TbDriveAdditionalWeight4.Text = AllData(2014, DJ2)
        AppMain.LbDriveShaftImpWt4.Text = AllData(2018, DJ2)


        ' Tip speed is computed for the main impeller of DsgnActive, not read from a stored entry.
        AppMain.LbTipSpeedValue.Text = TipV(MainImpeller(DsgnActive), DsgnActive)

        ' For drive k the nozzle height, auto length flag and shaft length are 1405 + 9k, 1406 +
        ' 9k and 1407 + 9k, so drive 1 uses 1414-1416 and drive 4 uses 1441-1443.
        AppMain.TbNozzleHeight1.Text = AllData(1414, DJ2)
        AppMain.TbNozzleHeight2.Text = AllData(1423, DJ2)
        AppMain.TbNozzleHeight3.Text = AllData(1432, DJ2)
        AppMain.TbNozzleHeight4.Text = AllData(1441, DJ2)
        ' These boxes were set by SetCheckBoxesOnForms through AutomaticShaftLengthAD for
        ' DsgnActive. Here they are set again from column 1 entries, and this later state is what
        ' remains.
        AppMain.CkAutoAdjustShaftLength1.Checked = ConvertBool(AllData(1415, DJ2))
        AppMain.CkAutoAdjustShaftLength2.Checked = ConvertBool(AllData(1424, DJ2))
        AppMain.CkAutoAdjustShaftLength3.Checked = ConvertBool(AllData(1433, DJ2))
        AppMain.CkAutoAdjustShaftLength4.Checked = ConvertBool(AllData(1442, DJ2))
        AppMain.TbShaftLength1.Text = AllData(1416, DJ2)
        AppMain.TbShaftLength2.Text = AllData(1425, DJ2)
        AppMain.TbShaftLength3.Text = AllData(1434, DJ2)
        AppMain.TbShaftLength4.Text = AllData(1443, DJ2)

        ' Within drive 1: rotation 405, mounting height 406, steady bearing 407, shaft auto 409,
        ' shaft diameter 410, off bottom 411, then the off-centre distance and angle at 413 and
        ' 414.
        AppMain.CBrotation1.SelectedItem = AllData(405, DJ2)
        AppMain.TBdriveMtngHeight1.Text = AllData(406, DJ2)
        AppMain.CKdriveSteadyBearing1.Checked = ConvertBool(AllData(407, DJ2))

        AppMain.CKdriveShaftAuto1.Checked = ConvertBool(AllData(409, DJ2))
        AppMain.TbShaftdiameter1.Text = AllData(410, DJ2)
        AppMain.TbShaftoffbottom1.Text = AllData(411, DJ2)
        AppMain.TB510offcenterdistance1.Text = AllData(413, DJ2)
        AppMain.TB511offcenterangle1.Text = AllData(414, DJ2)

        ' Drives 2-4 start 20 entries apart (416, 436, 456). Their style text comes from the entry
        ' after the one used for the list selection.
        AppMain.CKDrivesSet2.Checked = ConvertBool(AllData(416, DJ2))
        AppMain.CBDriveStyle2.SelectedItem = AllData(417, DJ2)
        AppMain.CBDriveStyle2.Text = AllData(418, DJ2)
        AppMain.TBDriveName2.Text = AllData(419, DJ2)
        AppMain.TB508maximumload2.Text = AllData(422, DJ2)
        AppMain.TB062revspeed2.Text = AllData(424, DJ2)
        AppMain.CbRPMspeed2.Text = AllData(423, DJ2)
        AppMain.CBrotation2.SelectedItem = AllData(425, DJ2)
        AppMain.TBdriveMtngHeight2.Text = AllData(426, DJ2)
        AppMain.CKdriveSteadyBearing2.Checked = ConvertBool(AllData(427, DJ2))

        AppMain.CKdriveShaftAuto2.Checked = ConvertBool(AllData(429, DJ2))
        AppMain.TbShaftdiameter2.Text = AllData(430, DJ2)
        AppMain.TbShaftoffbottom2.Text = AllData(431, DJ2)
        AppMain.TB510offcenterdistance2.Text = AllData(433, DJ2)
        AppMain.TB511offcenterangle2.Text = AllData(434, DJ2)

        AppMain.CKDrivesSet3.Checked = ConvertBool(AllData(436, DJ2))
        AppMain.CBDriveStyle3.SelectedItem = AllData(437, DJ2)
        AppMain.CBDriveStyle3.Text = AllData(438, DJ2)
        AppMain.TBDriveName3.Text = AllData(439, DJ2)

        ' The shaft torques 1858-1861 for all four drives are written here, between the drive 3
        ' name and its load and speed entries.
        AppMain.CbShaftTorque1.Text = AllData(1858, DJ2)
        AppMain.CbShaftTorque2.Text = AllData(1859, DJ2)
        AppMain.CbShaftTorque3.Text = AllData(1860, DJ2)
        AppMain.CbShaftTorque4.Text = AllData(1861, DJ2)

        AppMain.TB508maximumload3.Text = AllData(442, DJ2)
        AppMain.TB062revspeed3.Text = AllData(444, DJ2)
        AppMain.CbRPMspeed3.Text = AllData(443, DJ2)
        AppMain.CBrotation3.SelectedItem = AllData(445, DJ2)
        AppMain.TBdriveMtngHeight3.Text = AllData(446, DJ2)
        AppMain.CKdriveSteadyBearing3.Checked = ConvertBool(AllData(447, DJ2))

        AppMain.CKdriveShaftAuto3.Checked = ConvertBool(AllData(449, DJ2))
        AppMain.TbShaftdiameter3.Text = AllData(450, DJ2)
        AppMain.TbShaftoffbottom3.Text = AllData(451, DJ2)
        AppMain.TB510offcenterdistance3.Text = AllData(453, DJ2)
        AppMain.TB511offcenterangle3.Text = AllData(454, DJ2)

        AppMain.CKDrivesSet4.Checked = ConvertBool(AllData(456, DJ2))
        AppMain.CBDriveStyle4.SelectedItem = AllData(457, DJ2)
        AppMain.CBDriveStyle4.Text = AllData(458, DJ2)
        AppMain.TBDriveName4.Text = AllData(459, DJ2)
        AppMain.TB508maximumload4.Text = AllData(462, DJ2)
        AppMain.TB062revspeed4.Text = AllData(464, DJ2)
        AppMain.CbRPMspeed4.Text = AllData(463, DJ2)
        AppMain.CBrotation4.SelectedItem = AllData(465, DJ2)
        AppMain.TBdriveMtngHeight4.Text = AllData(466, DJ2)
        AppMain.CKdriveSteadyBearing4.Checked = ConvertBool(AllData(467, DJ2))

        AppMain.CKdriveShaftAuto4.Checked = ConvertBool(AllData(469, DJ2))
        AppMain.TbShaftdiameter4.Text = AllData(470, DJ2)
        AppMain.TbShaftoffbottom4.Text = AllData(471, DJ2)
        AppMain.TB510offcenterdistance4.Text = AllData(473, DJ2)
        AppMain.TB511offcenterangle4.Text = AllData(474, DJ2)

        ' The auto and manual sparger radios are each set from their own entry, 476 and 477.
        AppMain.RB101spargerauto.Checked = ConvertBool(AllData(476, DJ2))
        AppMain.RB102spargermanual.Checked = ConvertBool(AllData(477, DJ2))

        ' Sparger sets are 15 entries apart: 478, 493, 508 and 523.
        AppMain.Ck251spargerset1.Checked = ConvertBool(AllData(478, DJ2))
        ' Within a sparger set: flag, type +1, gas fraction +2, diameter +3, hole count +4, hole
        ' diameter +5, direction +6, count +7, two off-bottom boxes +8 and +9, and the last box
        ' +11. Entry +10 is not read here.
        AppMain.CB31sparger1.Text = AllData(479, DJ2)
        AppMain.TB239fractiongasflow1.Text = AllData(480, DJ2)
        AppMain.TB231spargerd1.Text = AllData(481, DJ2)
        AppMain.TB234nrholes1.Text = AllData(482, DJ2)
        AppMain.TB236holediameter1.Text = AllData(483, DJ2)
        AppMain.CB32spargerdirection1.Text = AllData(484, DJ2)

        AppMain.TB237nrspargers1.Text = AllData(485, DJ2)
        AppMain.TB237spgoffbottom1.Text = AllData(486, DJ2)
        AppMain.TB238spgoffbottom1.Text = AllData(487, DJ2)
        AppMain.TB45spargerodf1.Text = AllData(489, DJ2)

        AppMain.Ck251spargerset2.Checked = ConvertBool(AllData(493, DJ2))
        AppMain.CB31sparger2.Text = AllData(494, DJ2)
        AppMain.TB239fractiongasflow2.Text = AllData(495, DJ2)
        AppMain.TB231spargerd2.Text = AllData(496, DJ2)
        AppMain.TB234nrholes2.Text = AllData(497, DJ2)
        AppMain.TB236holediameter2.Text = AllData(498, DJ2)
        AppMain.CB32spargerdirection2.Text = AllData(499, DJ2)

        AppMain.TB237nrspargers2.Text = AllData(500, DJ2)
        AppMain.TB237spgoffbottom2.Text = AllData(501, DJ2)
        AppMain.TB238spgoffbottom2.Text = AllData(502, DJ2)
        AppMain.TB45spargerodf2.Text = AllData(504, DJ2)

        AppMain.Ck251spargerset3.Checked = ConvertBool(AllData(508, DJ2))
        AppMain.CB31sparger3.Text = AllData(509, DJ2)
        AppMain.TB239fractiongasflow3.Text = AllData(510, DJ2)
        AppMain.TB231spargerd3.Text = AllData(511, DJ2)
        AppMain.TB234nrholes3.Text = AllData(512, DJ2)
        AppMain.TB236holediameter3.Text = AllData(513, DJ2)
        AppMain.CB32spargerdirection3.Text = AllData(514, DJ2)

        AppMain.TB237nrspargers3.Text = AllData(515, DJ2)
        AppMain.TB237spgoffbottom3.Text = AllData(516, DJ2)
        AppMain.TB238spgoffbottom3.Text = AllData(517, DJ2)
        AppMain.TB45spargerodf3.Text = AllData(519, DJ2)

        AppMain.Ck251spargerset4.Checked = ConvertBool(AllData(523, DJ2))
        AppMain.CB31sparger4.Text = AllData(524, DJ2)
        AppMain.TB239fractiongasflow4.Text = AllData(525, DJ2)
        AppMain.TB231spargerd4.Text = AllData(526, DJ2)
        AppMain.TB234nrholes4.Text = AllData(527, DJ2)
        AppMain.TB236holediameter4.Text = AllData(528, DJ2)
        AppMain.CB32spargerdirection4.Text = AllData(529, DJ2)

        AppMain.TB237nrspargers4.Text = AllData(530, DJ2)
        AppMain.TB237spgoffbottom4.Text = AllData(531, DJ2)
        AppMain.TB238spgoffbottom4.Text = AllData(532, DJ2)
        AppMain.TB45spargerodf4.Text = AllData(534, DJ2)

        ' Only LbSpargerDP1 changes colour: grey when sparger design is automatic, normal text
        ' otherwise.
        If SpargerDesignAuto(DsgnActive) Then
            AppMain.LbSpargerDP1.ForeColor = SystemColors.ControlDarkDark
        Else
            AppMain.LbSpargerDP1.ForeColor = SystemColors.ControlText
        End If
        ' The pressure drop labels read entries 1633-1636 of column 1, whichever colour was chosen
        ' above.
        AppMain.LbSpargerDP1.Text = AllData(1633, DJ2)
        AppMain.LbSpargerDP2.Text = AllData(1634, DJ2)
        AppMain.LbSpargerDP3.Text = AllData(1635, DJ2)
        AppMain.LbSpargerDP4.Text = AllData(1636, DJ2)

        'RESULTS

        AppMain.LB110mainimpeller.Text = AllData(538, DJ2)
        AppMain.LB111powerdrawperc.Text = AllData(539, DJ2)
        AppMain.LB112reynolds.Text = AllData(540, DJ2)
        AppMain.LB114powernr.Text = AllData(542, DJ2)
        AppMain.LB117description.Text = AllData(545, DJ2)
        AppMain.LB150flowregime.Text = AllData(614, DJ2)
        AppMain.LB123powerungassed.Text = DecSepUI(StringFromDoubleZeroIsBlank4Digits(AllData(551, DsgnActive), 551))
        AppMain.LB126pvungassed.Text = DecSepUI(StringFromDoubleZeroIsBlank4Digits(AllData(554, DsgnActive), 554))
        ' Ungassed motor load reads column DJ and is shown with one decimal and a percent sign.
        AppMain.LbMotorLoadUngassed.Text = DecSepUI(Format(ConvertDbl(AllData(555, DJ)), "0.0")) & "%"
        AppMain.LbPmassU.Text = DecSepUI(StringFromDoubleZeroIsBlank4Digits(AllData(1114, DsgnActive), 1114))

        ' Gas results depend on GasDispersion for column 1. Near the end, four of these labels are
        ' blanked again when GasDispersion is False for DsgnActive.
        If GasDispersion(DJ2) Then
            AppMain.LB122totalpower.Text = DecSepUI(StringFromDoubleZeroIsBlank4Digits(AllData(550, DsgnActive), 550))
            AppMain.LB124pgpu.Text = AllData(552, DJ2)
            AppMain.LabelPgPu2.Text = AllData(552, DJ2)
            AppMain.LB125pv.Text = DecSepUI(StringFromDoubleZeroIsBlank4Digits(AllData(553, DsgnActive), 553))
            ' Gassed motor load is the ungassed load scaled by Pg/Pu. A load of 80.0 with a ratio
            ' of 0.6 shows "48.0%".
            AppMain.LB127motorload.Text = DecSepUI(Format(ConvertDbl(AllData(555, DJ2)) * ConvertDbl(AllData(552, DJ2)), "0.0")) & "%"
            ' LbPmassG is written twice, and only the formatted DsgnActive value from the second
            ' line stays on screen.
            AppMain.LbPmassG.Text = AllData(1115, 1)
            AppMain.LbPmassG.Text = DecSepUI(StringFromDoubleZeroIsBlank4Digits(AllData(1115, DsgnActive), 1115))
        Else
            AppMain.LB122totalpower.Text = ""
            AppMain.LB124pgpu.Text = ""
            AppMain.LB125pv.Text = ""
            AppMain.LB127motorload.Text = ""
            AppMain.LabelPgPu2.Text = ""
            AppMain.LbPmassG.Text = ""
        End If

        ' The best and worst case results are read as stored text from entries 556 and 557.
        AppMain.Label271bestcaseresult.Text = AllData(556, DJ2)
        AppMain.Label272worstcaseresult.Text = AllData(557, DJ2)

        ' Blend times are four rows of nine entries starting at 558, 567, 576 and 585. The second
        ' entry of each row (559, 568, 577, 586) is not shown, so LB203 reads 560 and LB213 reads
        ' 569.
        AppMain.LB201.Text = TimeString(ConvertDbl(AllData(558, DJ2)))
        AppMain.LB203.Text = TimeString(ConvertDbl(AllData(560, DJ2)))
        AppMain.LB204.Text = TimeString(ConvertDbl(AllData(561, DJ2)))
        AppMain.LB205.Text = TimeString(ConvertDbl(AllData(562, DJ2)))
        AppMain.LB206.Text = TimeString(ConvertDbl(AllData(563, DJ2)))
        AppMain.LB207.Text = TimeString(ConvertDbl(AllData(564, DJ2)))
        AppMain.LB208.Text = TimeString(ConvertDbl(AllData(565, DJ2)))
        AppMain.Lb209.Text = TimeString(ConvertDbl(AllData(566, DJ2)))
        AppMain.LB211.Text = TimeString(ConvertDbl(AllData(567, DJ2)))
        AppMain.LB213.Text = TimeString(ConvertDbl(AllData(569, DJ2)))
        AppMain.LB214.Text = TimeString(ConvertDbl(AllData(570, DJ2)))
        AppMain.LB215.Text = TimeString(ConvertDbl(AllData(571, DJ2)))
        AppMain.LB216.Text = TimeString(ConvertDbl(AllData(572, DJ2)))
        AppMain.LB217.Text = TimeString(ConvertDbl(AllData(573, DJ2)))
        AppMain.LB218.Text = TimeString(ConvertDbl(AllData(574, DJ2)))
        AppMain.Lb219.Text = TimeString(ConvertDbl(AllData(575, DJ2)))
        AppMain.LB221.Text = TimeString(ConvertDbl(AllData(576, DJ2)))
        AppMain.LB223.Text = TimeString(ConvertDbl(AllData(578, DJ2)))
        AppMain.LB224.Text = TimeString(ConvertDbl(AllData(579, DJ2)))
        AppMain.LB225.Text = TimeString(ConvertDbl(AllData(580, DJ2)))
        AppMain.LB226.Text = TimeString(ConvertDbl(AllData(581, DJ2)))
        AppMain.LB227.Text = TimeString(ConvertDbl(AllData(582, DJ2)))
        AppMain.LB228.Text = TimeString(ConvertDbl(AllData(583, DJ2)))
        AppMain.Lb229.Text = TimeString(ConvertDbl(AllData(584, DJ2)))
        AppMain.LB231.Text = TimeString(ConvertDbl(AllData(585, DJ2)))
        AppMain.LB233.Text = TimeString(ConvertDbl(AllData(587, DJ2)))
        AppMain.LB234.Text = TimeString(ConvertDbl(AllData(588, DJ2)))
        AppMain.LB235.Text = TimeString(ConvertDbl(AllData(589, DJ2)))
        AppMain.LB236.Text = TimeString(ConvertDbl(AllData(590, DJ2)))
        AppMain.LB237.Text = TimeString(ConvertDbl(AllData(591, DJ2)))
        AppMain.LB238.Text = TimeString(ConvertDbl(AllData(592, DJ2)))
        AppMain.Lb239.Text = TimeString(ConvertDbl(AllData(593, DJ2)))
        ' Vessel and drive notes take 1223-1227 and flange sizes 1228-1231, all from column 1.
        AppMain.TbVesselNote.Text = AllData(1223, DJ2)
        AppMain.TbDriveNote1.Text = AllData(1224, DJ2)
        AppMain.TbDriveNote2.Text = AllData(1225, DJ2)
        AppMain.TbDriveNote3.Text = AllData(1226, DJ2)
        AppMain.TbDriveNote4.Text = AllData(1227, DJ2)
        AppMain.CbFlange1.Text = AllData(1228, DJ2)
        AppMain.CbFlange2.Text = AllData(1229, DJ2)
        AppMain.CbFlange3.Text = AllData(1230, DJ2)
        AppMain.CbFlange4.Text = AllData(1231, DJ2)

        If SolidParticleMaterialFromListAD(DsgnActive) Then
            ' Particle density is locked when the solid material comes from the list and editable
            ' otherwise. The box text is written later from entry 652 in either case.
            Call ObjectDisable(AppMain.TbParticleDensity, False, False)
        Else
            Call ObjectEnable(AppMain.TbParticleDensity, False, False)
        End If

        ' The whole solids suspension group is shown only when entry 596 parses above zero.
        ' Otherwise every label in the group, both cloud heights included, is blanked.
        If ConvertDbl(AllData(596, DJ2)) > 0 Then
            AppMain.LB130mainimpungas.Text = AllData(595, DJ2)
            AppMain.LB131nungas.Text = AllData(596, DJ2)
            AppMain.LB132njsungas.Text = AllData(597, DJ2)
            AppMain.LB133nnjs.Text = AllData(598, DJ2)
            AppMain.LB134rpm.Text = AllData(599, DJ2)
            AppMain.LB135rpmjs.Text = AllData(600, DJ2)
            AppMain.LB137unsuspended.Text = AllData(602, DJ2)
            AppMain.LB138suspended.Text = AllData(603, DJ2)
            AppMain.LB140mainimpgas.Text = AllData(604, DJ2)
            AppMain.LB141ngassed.Text = AllData(605, DJ2)
            AppMain.LB142njsgassed.Text = AllData(606, DJ2)
            AppMain.LB143nnjsgassed.Text = AllData(607, DJ2)
            AppMain.LB144rpmgassed.Text = AllData(608, DJ2)
            AppMain.LB145rpmjsgassed.Text = AllData(609, DJ2)
            AppMain.LB147unsuspgassed.Text = AllData(611, DJ2)
            AppMain.LB148suspgassed.Text = AllData(612, DJ2)
            ' Solubility is tested only inside the positive branch. When entry 596 is zero or
            ' empty, the dissolution combo keeps whatever text it had before.
            If SolidsAreSolubleAD(DJ2) Then
                AppMain.CbSolidsDissolution.Text = "Solids Dissolve"
            Else
                AppMain.CbSolidsDissolution.Text = "Not Soluble"
            End If

            ' Cloud heights are shown only for solids denser than the primary liquid and a
            ' positive cloud height for DJ.
            If SolidDensity(DJ2) > Density(0, DJ2) And SuspCloudHeightZ(DJ) > 0 Then
                AppMain.LB136cloudheightz.Text = AllData(601, DJ2)
                AppMain.LB146cloudzgassed.Text = AllData(610, DJ2)
            Else
                AppMain.LB136cloudheightz.Text = ""
                AppMain.LB146cloudzgassed.Text = ""
            End If
        Else
            AppMain.LB130mainimpungas.Text = ""
            AppMain.LB131nungas.Text = ""
            AppMain.LB132njsungas.Text = ""
            AppMain.LB133nnjs.Text = ""
            AppMain.LB134rpm.Text = ""
            AppMain.LB135rpmjs.Text = ""
            AppMain.LB136cloudheightz.Text = ""
            AppMain.LB137unsuspended.Text = ""
            AppMain.LB138suspended.Text = ""
            AppMain.LB140mainimpgas.Text = ""
            AppMain.LB141ngassed.Text = ""
            AppMain.LB142njsgassed.Text = ""
            AppMain.LB143nnjsgassed.Text = ""
            AppMain.LB144rpmgassed.Text = ""
            AppMain.LB145rpmjsgassed.Text = ""
            AppMain.LB146cloudzgassed.Text = ""
            AppMain.LB147unsuspgassed.Text = ""
            AppMain.LB148suspgassed.Text = ""

        End If

        ' These two adjustment values read column 1 by literal index, like the Po and Nq adjust
        ' values.
        AppMain.TbCustomDropSizeAdjustmentValue.Text = AllData(1897, 1)
        AppMain.TbCustomNjsAdjustmentValue.Text = AllData(1895, 1)

        ' The gas dispersion result labels 613-620 are shown as stored, with no unit conversion.
        AppMain.LB152mainimpeller.Text = AllData(613, DJ2)
        AppMain.LB154processfluidcond.Text = AllData(617, DJ2)
        AppMain.LbFlgFlgflooding.Text = AllData(615, DJ2)
        AppMain.LB155waterstandardcond.Text = AllData(618, DJ2)
        AppMain.LB156klaprocess.Text = AllData(619, DJ2)
        AppMain.LB157klawater.Text = AllData(620, DJ2)
        AppMain.LB160htarea.Text = AllData(623, DJ2)
        AppMain.LB161wall.Text = AllData(624, DJ2)
        AppMain.LB162bottom.Text = AllData(625, DJ2)
        AppMain.LB163coils.Text = AllData(626, DJ2)
        Dim DJ3 As Integer
        ' Areas are multiplied by this factor: 1 for metric, or 10.7639 square feet per square
        ' metre for US units (2.0 m² shows as 21.53). An empty entry 627 sets it to 0, so every
        ' submerged and effective area product becomes 0.
        Dim Area2LBirminghammetric As Double = 1.0
        If MetricUnits = False Then Area2LBirminghammetric = 10.763910416709722
        If AllData(627, DJ2) = "" Then Area2LBirminghammetric = 0.0
        ' The total multiplies the sum of wall, bottom and internals areas for DJ by the factor
        ' once. Example: 1.5 m² of wall, 0.5 m² of bottom and no internals give 2.0 m², or 21.53
        ' in US units.
        AppMain.LB173htarea.Text = DecSepUI(PFNNoZero((HeatWallAreaSubmerged(DJ) + HeatBottomAreaSubmerged(DJ) + HeatInternalsAreaSubmerged(DJ)) * Area2LBirminghammetric))
        AppMain.LB174wall.Text = DecSepUI(PFNNoZero(HeatWallAreaSubmerged(DJ) * Area2LBirminghammetric))
        AppMain.LB175bottom.Text = DecSepUI(PFNNoZero(HeatBottomAreaSubmerged(DJ) * Area2LBirminghammetric))
        AppMain.LB176coils.Text = DecSepUI(PFNNoZero(HeatInternalsAreaSubmerged(DJ) * Area2LBirminghammetric))

        ' The effective areas use the same factor and the same zeroing on an empty entry 627 as
        ' the submerged areas above.
        AppMain.LbEffectiveArea.Text = DecSepUI(PFNNoZero((HeatWallAreaEffective(DJ) + HeatBottomAreaEffective(DJ) + HeatInternalsAreaEffective(DJ)) * Area2LBirminghammetric))
        AppMain.LbEffectiveWall.Text = DecSepUI(PFNNoZero(HeatWallAreaEffective(DJ) * Area2LBirminghammetric))
        AppMain.LbEffectiveBottom.Text = DecSepUI(PFNNoZero(HeatBottomAreaEffective(DJ) * Area2LBirminghammetric))
        AppMain.LbEffectiveCoils.Text = DecSepUI(PFNNoZero(HeatInternalsAreaEffective(DJ) * Area2LBirminghammetric))
        ' The HTC text comes from entry 627, the same entry whose emptiness zeroed the area factor
        ' above, so blank areas and a blank HTC go together.
        AppMain.LB164htc.Text = AllData(627, DJ2)
        AppMain.LB165wall.Text = AllData(628, DJ2)
        AppMain.LB166bottom.Text = AllData(629, DJ2)
        AppMain.LB167coils.Text = AllData(630, DJ2)
        AppMain.LB168htrate.Text = AllData(631, DJ2)
        AppMain.LB169wall.Text = AllData(632, DJ2)
        AppMain.LB170bottom.Text = AllData(633, DJ2)
        AppMain.LB171coils.Text = AllData(634, DJ2)

        ' The second block of heat transfer results, 640-647, mirrors 627-634 with the same order:
        ' total, wall, bottom, coils, then rate total, wall, bottom, coils.
        AppMain.LB177htc.Text = AllData(640, DJ2)
        AppMain.LB178wall.Text = AllData(641, DJ2)
        AppMain.LB179bottom.Text = AllData(642, DJ2)
        AppMain.LB180coils.Text = AllData(643, DJ2)
        AppMain.LB181htrate.Text = AllData(644, DJ2)
        AppMain.LB182wall.Text = AllData(645, DJ2)
        AppMain.LB183bottom.Text = AllData(646, DJ2)
        AppMain.LB184coils.Text = AllData(647, DJ2)
        ' The tube resistance mode comes from CalcTubeHTRes for DsgnActive, while the wall and
        ' bottom modes above came from stored flags 2052 and 2056 in column 1.
        If CalcTubeHTRes(DsgnActive) Then
            AppMain.CbCalcTubeHTresistance.Text = "Calculate"
        Else
            AppMain.CbCalcTubeHTresistance.Text = "Specify"
        End If

        AppMain.Tb2ndTemperature.Text = AllData(2025, DJ2)
        AppMain.TB258bottomhtfluidtemp.Text = AllData(188, DJ2)
        AppMain.TB269coilhtfluidtemp.Text = AllData(200, DJ2)
        ' The wall fluid temperature box is written again from entry 182, the value it received in
        ' the heat transfer block. This puts the three fluid temperatures 182, 188 and 200 side by
        ' side.
        AppMain.TB253wallhtfluidtemp.Text = AllData(182, DJ2)

        AppMain.TbThrmInletTWall.Text = AllData(1688, DJ2)
        AppMain.TbThrmInletTBottom.Text = AllData(1689, DJ2)
        AppMain.TbThrmInletTCoils.Text = AllData(1690, DJ2)
        AppMain.LbThrmOutflowTWall.Text = AllData(1691, DJ2)
        AppMain.LbThrmOutflowTBottom.Text = AllData(1692, DJ2)
        AppMain.LbThrmOutflowTCoils.Text = AllData(1693, DJ2)
        ' The thermal options are set from DsgnActive functions, repeating what
        ' SetCheckBoxesOnForms did with the same index.
        AppMain.CkThrmExothermic.Checked = ThrmExothermicProcess(DsgnActive)
        AppMain.CkThrmEndothermic.Checked = ThrmEndothermicProcess(DsgnActive)
        AppMain.RbThrmAverageTemperature.Checked = ThrmSpecifyAverageT(DsgnActive)
        AppMain.RbThrmInletTemperature.Checked = ThrmSpecifyInletTflows(DsgnActive)
        AppMain.CbWallJacketType.Text = ThrmDescriptionWallJacket(DsgnActive)
        AppMain.CbBottomJacketType.Text = ThrmDescriptionBottomJacket(DsgnActive)
        AppMain.CbInternalsType.Text = ThrmDescriptionCoils(DsgnActive)

        AppMain.TbThrmHeatGenSpecific.Text = AllData(1680, DJ2)
        AppMain.LbThrmHeatGenTotalValue.Text = AllData(1728, DJ2)

        AppMain.TbThermalFdensity.Text = AllData(1684, DJ2)
        AppMain.TbThermalFviscosity.Text = AllData(1685, DJ2)
        AppMain.TbThermalFheatCapacity.Text = AllData(1686, DJ2)
        AppMain.TbThermalFconductivity.Text = AllData(1687, DJ2)

        ' For each of the three streams (wall, bottom, coils) the total flow, number of streams
        ' and flow per stream sit in blocks of three: 1694-1696, 1697-1699 and 1700-1702.
        AppMain.TbThrmTotalFlowWall.Text = AllData(1694, DJ2)
        AppMain.TbThrmTotalFlowBottom.Text = AllData(1695, DJ2)
        AppMain.TbThrmTotalFlowCoils.Text = AllData(1696, DJ2)
        AppMain.TbThrmNrStreamsWall.Text = AllData(1697, DJ2)
        AppMain.TbThrmNrStreamsBottom.Text = AllData(1698, DJ2)
        AppMain.TbThrmNrStreamsCoils.Text = AllData(1699, DJ2)
        AppMain.LbThrmFlowStreamWall.Text = AllData(1700, DJ2)
        AppMain.LbThrmFlowStreamBottom.Text = AllData(1701, DJ2)
        AppMain.LbThrmFlowStreamCoils.Text = AllData(1702, DJ2)

        AppMain.TbThrmEffectivenessWalls.Text = AllData(1703, DJ2)
        AppMain.TbThrmEffectivenessBottom.Text = AllData(1704, DJ2)
        AppMain.TbThrmEffectivenessCoils.Text = AllData(1705, DJ2)

        AppMain.CbWallFoulingRes.Text = AllData(1709, DJ2)
        AppMain.CbBottomFoulingRes.Text = AllData(1710, DJ2)
        AppMain.CbTubeFoulingRes.Text = AllData(1711, DJ2)

        AppMain.TbFilmHtcCalibrationWalls.Text = AllData(1862, DJ2)
        AppMain.TbFilmHtcCalibrationBottom.Text = AllData(1863, DJ2)
        AppMain.TbFilmHtcCalibrationCoils.Text = AllData(1864, DJ2)

        ' The scale-up inputs live on PanelScaleUp, not AppMain, and take entries 1068-1071. The
        ' criterion is set by SelectedItem only.
        PanelScaleUp.TbScaleUpNewVesselDiameter.Text = AllData(1068, DJ2)
        PanelScaleUp.TbScaleUpNewSSD.Text = AllData(1069, DJ2)
        PanelScaleUp.TbScaleUpNewPressure.Text = AllData(1070, DJ2)
        PanelScaleUp.CbScaleUpCriterion.SelectedItem = AllData(1071, DJ2)
        AppMain.CbInterfacialTension.Text = AllData(1072, DJ2)
        ' Liquid and total weights are computed text for DJ, not stored entries.
        AppMain.LbLiqWtValue.Text = DecSepUI(WeightOfLiquidTekst(DJ))
        AppMain.LbMixWtValue.Text = DecSepUI(WeightTotalTekst(DJ))

        AppMain.LB261mixturedensity.Text = AllData(129, DJ2)
        AppMain.LB262solidsweight.Text = AllData(130, DJ2)
        AppMain.LB260hinderedsv.Text = AllData(126, DJ2)
        AppMain.LB026bottomvolume2.Text = AllData(57, DJ2)
        AppMain.LB029headvolume2.Text = AllData(60, DJ2)
        ' TB041volume is written a second time from entry 72, the same value it received earlier.
        AppMain.TB041volume.Text = AllData(72, DJ2)

        AppMain.LB271wallarea.Text = AllData(175, DJ2)
        AppMain.LB272bottomarea.Text = AllData(183, DJ2)
        AppMain.LB273surfacearea.Text = AllData(197, DJ2)
        ' The design label and comment each go to two boxes from one entry, 649 and 650.
        AppMain.DTlabelentry.Text = AllData(649, DJ2)
        AppMain.DtLabelEntry2.Text = AllData(649, DJ2)
        AppMain.DTcommententry.Text = AllData(650, DJ2)
        AppMain.DtCommentEntry2.Text = AllData(650, DJ2)
        AppMain.TbParticleDensity.Text = AllData(652, DJ2)
        AppMain.CB369liquidInteraction.Text = AllData(653, DJ2)

        AppMain.TbDropletVolumePercentageValue.Text = AllData(1080, DJ2)
        AppMain.LbDropletDiaValue.Text = AllData(1079, DJ2)
        AppMain.LbDispersionTimeValue.Text = TimeString(ConvertDbl(AllData(1083, DJ2)))
        ' Solubility and diffusivity are computed values for column 1 passed through PFNNoZero,
        ' not stored entries.
        AppMain.CbSolubilityValue.Text = DecSepUI(PFNNoZero(SdSolubility(DJ2)))
        AppMain.CbSolidsDiffCvalue.Text = DecSepUI(PFNNoZero(SdDiffusivity(DJ2)))
        ' Only metric units with speeds in RPM multiply the three stored speeds by 60, so 2.5
        ' becomes 150.0. That branch reads column DJ; the other branch shows the column 1 text as
        ' is.
        If AppMain.TsSpeedDLinRPM.Checked = True And MetricUnits Then
            AppMain.LB149GMB.Text = DecSepUI(PFNnoZero1digit(ConvertDbl(AllData(1057, DJ)) * 60))
            AppMain.LBCorpsteinNjs.Text = DecSepUI(PFNnoZero1digit(ConvertDbl(AllData(1073, DJ)) * 60))
            AppMain.LB139zwiet.Text = DecSepUI(PFNnoZero1digit(ConvertDbl(AllData(1059, DJ)) * 60))
        Else
            AppMain.LB149GMB.Text = DecSepUI(AllData(1057, DJ2))
            AppMain.LBCorpsteinNjs.Text = DecSepUI(AllData(1073, DJ2))
            AppMain.LB139zwiet.Text = DecSepUI(AllData(1059, DJ2))
        End If
        ' The scale-up exponent is read as stored text from entry 1061 in every unit setting.
        AppMain.LBscaleupexp.Text = DecSepUI(AllData(1061, DJ2))

        ' Shaft types come from ShaftType with drive index 0-3. Shaft inside diameters 1466-1469,
        ' sealing 1474-1477 and bearing spans 1470-1473 follow per drive.
        AppMain.CbShaftType1.Text = ShaftType(0, DJ2)
        AppMain.CbShaftType2.Text = ShaftType(1, DJ2)
        AppMain.CbShaftType3.Text = ShaftType(2, DJ2)
        AppMain.CbShaftType4.Text = ShaftType(3, DJ2)
        AppMain.CbShaftID1.Text = AllData(1466, DJ2)
        AppMain.CbShaftID2.Text = AllData(1467, DJ2)
        AppMain.CbShaftID3.Text = AllData(1468, DJ2)
        AppMain.CbShaftID4.Text = AllData(1469, DJ2)
        AppMain.CB007sealing1.Text = AllData(1474, DJ2)
        AppMain.CB007sealing2.Text = AllData(1475, DJ2)
        AppMain.CB007sealing3.Text = AllData(1476, DJ2)
        AppMain.CB007sealing4.Text = AllData(1477, DJ2)
        AppMain.TbBearingSpan1.Text = AllData(1470, DJ2)
        AppMain.TbBearingSpan2.Text = AllData(1471, DJ2)
        AppMain.TbBearingSpan3.Text = AllData(1472, DJ2)
        AppMain.TbBearingSpan4.Text = AllData(1473, DJ2)
        AppMain.CbServiceF1.Text = HydServiceFctrForReport(0, DJ2)
        AppMain.CbServiceF2.Text = HydServiceFctrForReport(1, DJ2)
        AppMain.CbServiceF3.Text = HydServiceFctrForReport(2, DJ2)
        AppMain.CbServiceF4.Text = HydServiceFctrForReport(3, DJ2)
        AppMain.CB008wettedmaterial.Text = AllData(41, DJ2)
        AppMain.TbWPdensity.Text = AllData(1482, DJ2)
        AppMain.TbWPelasticity.Text = AllData(1483, DJ2)
        AppMain.TbWPYield.Text = AllData(1484, DJ2)
        AppMain.TbWPtensile.Text = AllData(1485, DJ2)
        ' Thickness boxes 1-4 read offset +9 of each impeller set (222, 240, 258, 276). Sets 5-8
        ' keep the 18-entry spacing at 665, 683, 701 and 719.
        AppMain.TbThick1.Text = AllData(222, DJ2)
        AppMain.TbThick2.Text = AllData(240, DJ2)
        AppMain.TbThick3.Text = AllData(258, DJ2)
        AppMain.TbThick4.Text = AllData(276, DJ2)
        AppMain.TbThick5.Text = AllData(665, DJ2)
        AppMain.TbThick6.Text = AllData(683, DJ2)
        AppMain.TbThick7.Text = AllData(701, DJ2)
        AppMain.TbThick8.Text = AllData(719, DJ2)
        ' Impeller weights for all eight sets are consecutive, 1486-1493.
        AppMain.TbImpWeight1.Text = AllData(1486, DJ2)
        AppMain.TbImpWeight2.Text = AllData(1487, DJ2)
        AppMain.TbImpWeight3.Text = AllData(1488, DJ2)
        AppMain.TbImpWeight4.Text = AllData(1489, DJ2)
        AppMain.TbImpWeight5.Text = AllData(1490, DJ2)
        AppMain.TbImpWeight6.Text = AllData(1491, DJ2)
        AppMain.TbImpWeight7.Text = AllData(1492, DJ2)
        AppMain.TbImpWeight8.Text = AllData(1493, DJ2)

        ' The critical, yield and tensile percentages take 1504-1507, 1512-1515 and 1516-1519.
        ' Entries 1508-1511 are not shown here.
        AppMain.LbPctCritical1.Text = AllData(1504, DJ2)
        AppMain.LbPctCritical2.Text = AllData(1505, DJ2)
        AppMain.LbPctCritical3.Text = AllData(1506, DJ2)
        AppMain.LbPctCritical4.Text = AllData(1507, DJ2)

        AppMain.LbPctYield1.Text = AllData(1512, DJ2)
        AppMain.LbPctYield2.Text = AllData(1513, DJ2)
        AppMain.LbPctYield3.Text = AllData(1514, DJ2)
        AppMain.LbPctYield4.Text = AllData(1515, DJ2)

        AppMain.LbPctTensile1.Text = AllData(1516, DJ2)
        AppMain.LbPctTensile2.Text = AllData(1517, DJ2)
        AppMain.LbPctTensile3.Text = AllData(1518, DJ2)
        AppMain.LbPctTensile4.Text = AllData(1519, DJ2)

        ' The four added notes come from accessor functions for column 1, two into combos and two
        ' into text boxes.
        AppMain.CbAddNote1.Text = AddNote1AD(DJ2)
        AppMain.CbAddNote2.Text = AddNote2AD(DJ2)
        AppMain.TbAddNote3.Text = AddNote3AD(DJ2)
        AppMain.TbAddNote4.Text = AddNote4AD(DJ2)

        ' Each motor detail has a box 0 and boxes 1-4, and box 0 and box 1 share the first entry
        ' of the group. Groups of four start at 1637, 1641, 1645, 1649, 1653, 1657, 1661 and 1665,
        ' so 1637 feeds both CbMdMotorSpeed0 and CbMdMotorSpeed1.
        AppMain.CbMdMotorSpeed0.Text = AllData(1637, DJ2)
        AppMain.CbMdMotorSpeed1.Text = AllData(1637, DJ2)
        AppMain.CbMdMotorSpeed2.Text = AllData(1638, DJ2)
        AppMain.CbMdMotorSpeed3.Text = AllData(1639, DJ2)
        AppMain.CbMdMotorSpeed4.Text = AllData(1640, DJ2)
        AppMain.TbMdSpeedRange0.Text = AllData(1641, DJ2)
        AppMain.TbMdSpeedRange1.Text = AllData(1641, DJ2)
        AppMain.TbMdSpeedRange2.Text = AllData(1642, DJ2)
        AppMain.TbMdSpeedRange3.Text = AllData(1643, DJ2)
        AppMain.TbMdSpeedRange4.Text = AllData(1644, DJ2)
        AppMain.CbMdVoltageHz0.Text = AllData(1645, DJ2)
        AppMain.CbMdVoltageHz1.Text = AllData(1645, DJ2)
        AppMain.CbMdVoltageHz2.Text = AllData(1646, DJ2)
        AppMain.CbMdVoltageHz3.Text = AllData(1647, DJ2)
        AppMain.CbMdVoltageHz4.Text = AllData(1648, DJ2)
        AppMain.CbMdMotorCover0.Text = AllData(1649, DJ2)
        AppMain.CbMdMotorCover1.Text = AllData(1649, DJ2)
        AppMain.CbMdMotorCover2.Text = AllData(1650, DJ2)
        AppMain.CbMdMotorCover3.Text = AllData(1651, DJ2)
        AppMain.CbMdMotorCover4.Text = AllData(1652, DJ2)
        AppMain.CbMdGearboxStyle0.Text = AllData(1653, DJ2)
        AppMain.CbMdGearboxStyle1.Text = AllData(1653, DJ2)
        AppMain.CbMdGearboxStyle2.Text = AllData(1654, DJ2)
        AppMain.CbMdGearboxStyle3.Text = AllData(1655, DJ2)
        AppMain.CbMdGearboxStyle4.Text = AllData(1656, DJ2)
        AppMain.CbMdPaintSystem0.Text = AllData(1657, DJ2)
        AppMain.CbMdPaintSystem1.Text = AllData(1657, DJ2)
        AppMain.CbMdPaintSystem2.Text = AllData(1658, DJ2)
        AppMain.CbMdPaintSystem3.Text = AllData(1659, DJ2)
        AppMain.CbMdPaintSystem4.Text = AllData(1660, DJ2)
        AppMain.CbMdColor0.Text = AllData(1661, DJ2)
        AppMain.CbMdColor1.Text = AllData(1661, DJ2)
        AppMain.CbMdColor2.Text = AllData(1662, DJ2)
        AppMain.CbMdColor3.Text = AllData(1663, DJ2)
        AppMain.CbMdColor4.Text = AllData(1664, DJ2)
        AppMain.CbMdLubrication0.Text = AllData(1665, DJ2)
        AppMain.CbMdLubrication1.Text = AllData(1665, DJ2)
        AppMain.CbMdLubrication2.Text = AllData(1666, DJ2)
        AppMain.CbMdLubrication3.Text = AllData(1667, DJ2)
        AppMain.CbMdLubrication4.Text = AllData(1668, DJ2)

        ' Flange ratings take 1669-1672, one per drive. Surface finish, wetted parts note and the
        ' additional data flag follow at 1673-1675.
        AppMain.CbFlangeRating1.Text = AllData(1669, DJ2)
        AppMain.CbFlangeRating2.Text = AllData(1670, DJ2)
        AppMain.CbFlangeRating3.Text = AllData(1671, DJ2)
        AppMain.CbFlangeRating4.Text = AllData(1672, DJ2)

        AppMain.CbMdSurfaceFinish.Text = AllData(1673, DJ2)
        AppMain.TbMdWettedPartsNote.Text = AllData(1674, DJ2)
        AppMain.CkAdditionalTechnicalData.Checked = ConvertBool(AllData(1675, DJ2))

        ' The Zwietering S value is shown with one decimal only when it parses above zero.
        If ConvertDbl(AllData(1074, DJ2)) > 0 Then
            AppMain.LbZwieteringS.Text = DecSepUI(Format(ConvertDbl(AllData(1074, DJ2)), "0.0"))
        Else
            AppMain.LbZwieteringS.Text = ""
        End If
        ' The solids-to-liquid ratio needs solid suspension for DJ and a positive liquid weight in
        ' column 1; otherwise it is blanked.
        If SolidSuspension(DJ) And WeightOfLiquid(DJ2) > 0 Then
            AppMain.LbWtSolLiqZwtX.Text = DecSepUI(PFNNoZero(SolidsX(DJ)))
        Else
            AppMain.LbWtSolLiqZwtX.Text = ""
        End If

        ' Both values are read from column 1 by literal index.
        AppMain.LbPjsuValue.Text = AllData(1232, 1)
        AppMain.LbPjsgValue.Text = AllData(1233, 1)

        ' Runs after every liquid box above has its value, so it sees the filled state.
        Call VisibilityLiquidForm()

        ' All three gas property boxes are enabled first. The loop below disables them only for a
        ' gas found in the list, so an unlisted gas name leaves them editable and their values
        ' untouched.
        Call ObjectEnable(AppMain.CB020molecularweight, False, False)
        Call ObjectEnable(AppMain.CB021gascpcvratio, False, False)
        Call ObjectEnable(AppMain.TB057gasdiffcoeff, False, False)

        ' Only the first gas whose name equals the combo text is used; Exit For stops the search
        ' there.
        For I As Integer = 0 To 22 'gas
            ' The loop walks gas indexes 0 to 22 in order and compares each ProcessGasName to the
            ' combo text, which was set from entry 135 earlier in this sub.
            If ProcessGasName(I) = AppMain.CB018processgas.Text Then
                ' The match is on the exact combo text. Only three names get their own handling;
                ' every other listed gas shares the Case Else path.
                Select Case AppMain.CB018processgas.Text
                    Case "Air (O₂ Enriched)"

                        ' O₂-enriched air reads its mole fraction from the DsgnActive column, not
                        ' column 1.
                        AppMain.TbMoleFractionO2.Text = DecSepUI(AllData(1127, DsgnActive))
                        Dim MoleFractionO2 As Double = ConvertDbl(AllData(1127, DsgnActive))
                        ' Molar mass is mixed linearly between the two end values. A mole fraction
                        ' of 0.30 gives 0.30 × 31.998 + 0.70 × 28.163 = 29.31.
                        Dim IydrogenMW As Double = MoleFractionO2 * 31.998 + (1.0 - MoleFractionO2) * 28.163
                        AppMain.CB020molecularweight.Text = DecSepUI(Format(IydrogenMW, "0.00"))
                        AllData(140, DsgnActive) = Format(IydrogenMW, "0.00")  'no program update => value set to preserve the original input value when the calculation circle is run again

                    Case "Air"
                        ' Air fixes the box at 0.2095 and oxygen at 1.0, whatever is stored. These
                        ' texts are then parsed back into entry 1127 below.
                        AppMain.CB020molecularweight.Text = DecSepUI(ProcessGasMw(I))
                        AppMain.TbMoleFractionO2.Text = DecSepUI("0.2095")

                    Case "Oxygen (O₂)"
                        AppMain.CB020molecularweight.Text = DecSepUI(ProcessGasMw(I))
                        AppMain.TbMoleFractionO2.Text = DecSepUI("1.0")

                    Case Else
                        ' Any other listed gas takes its molecular weight from the table and
                        ' blanks the mole fraction box, so ConvertDbl of an empty text is what
                        ' gets stored in entry 1127.
                        AppMain.CB020molecularweight.Text = DecSepUI(ProcessGasMw(I))
                        AppMain.TbMoleFractionO2.Text = ""
                End Select
                ' The shown mole fraction is written back to the DsgnActive column. The text box
                ' itself is overwritten from column 1 further down.
                AllData(1127, DsgnActive) = ConvertDbl(AppMain.TbMoleFractionO2.Text)
                ' cp/cv comes from the table for index I, replacing the text set earlier from
                ' entry 143.
                AppMain.CB021gascpcvratio.Text = DecSepUI(ProcessGasCpCv(I))
                Call ObjectDisable(AppMain.CB020molecularweight, False, False)
                Call ObjectDisable(AppMain.CB021gascpcvratio, False, False)
                ' Molecular weight and cp/cv are written back from the boxes. For O₂-enriched air,
                ' the value just stored in entry 140 is therefore replaced by the parsed text of
                ' the same box.
                AllData(140, DsgnActive) = ConvertDbl(AppMain.CB020molecularweight.Text)
                AllData(143, DsgnActive) = ConvertDbl(AppMain.CB021gascpcvratio.Text)
                ' Called only when a listed gas matched, after molecular weight and cp/cv are
                ' stored and before the diffusion box is locked.
                Call DiffusionCstring(-1, True, True)  'show calculated value with reference

                Call ObjectDisable(AppMain.TB057gasdiffcoeff, False, False)
                Exit For
            End If
        Next
        '===================================
        AppMain.LbTotalFlowRate.Text = DecSepUI(TotalFlowRateString(DsgnActive))
        AppMain.LbTotalFlowGassed.Text = DecSepUI(TotalFlowRateGassedString(DsgnActive))
        ' DJ3 holds DJ from here on, and the remaining calls pass DJ3 wherever earlier code passed
        ' DJ.
        DJ3 = DJ

        ' AveragePressure and BottomPressure are treated as pascals. 250000 shows as 2.50 bar,
        ' 2.467 atm or 36.26 psi.
        If MetricUnits Then
            If AppMain.TsPressureBar.Checked Then
                ' AveragePressure and BottomPressure are read at DJ, like the other computed
                ' values in this sub.
                AppMain.LbAveragePvalue.Text = DecSepUI(Format((AveragePressure(DJ) / 100000), "0.00#"))  'Bar
                AppMain.LbBottomPValue.Text = DecSepUI(Format((BottomPressure(DJ) / 100000), "0.00#"))  'Bar
            Else
                AppMain.LbAveragePvalue.Text = DecSepUI(Format((AveragePressure(DJ) / 101325.0), "0.00#")) 'ATM
                AppMain.LbBottomPValue.Text = DecSepUI(Format((BottomPressure(DJ) / 101325.0), "0.00#")) 'ATM
            End If
        Else
            AppMain.LbAveragePvalue.Text = DecSepUI(Format(AveragePressure(DJ) * 0.0001450377377, "0.0#")) 'PSI
            AppMain.LbBottomPValue.Text = DecSepUI(Format(BottomPressure(DJ) * 0.0001450377377, "0.0#")) 'PSI
        End If

        ' Runs after the volume and level boxes above have their values.
        Call DisplayTotalVolume()

        ' Uses the combo text just set rather than entry 47. Only a rectangular vessel has an
        ' editable width.
        If AppMain.CB009vesselstyle.Text <> "Rectangular" Then
            Call ObjectDisable(AppMain.TB012vesselwidth, False, True)
        Else
            Call ObjectEnable(AppMain.TB012vesselwidth, False, False)
        End If

        'IMPELLER FORM

        Dim State_Change_In_Progress_Saved As Boolean = Starting
        ' Starting is saved, set True around the impeller set radio and caption changes, and then
        ' restored. Unlike the input flag, it gets back its earlier value.
        Starting = True
        ' Read from column DJ, unlike most inputs here. False shows sets 1-4 on the four impeller
        ' rows; True relabels the same rows as sets 5-8.
        ImpellerDisplay5to8 = ConvertBool(AllData(654, DJ))
        If ImpellerDisplay5to8 = False Then
            AppMain.RBimpellers14.Checked = True
            AppMain.RbImpellers58.Checked = False

            AppMain.CK021impset1.Text = "Set 1"
            AppMain.CK022impset2.Text = "Set 2"
            AppMain.CK023impset3.Text = "Set 3"
            AppMain.CK024impset4.Text = "Set 4"
        Else
            AppMain.RBimpellers14.Checked = False
            AppMain.RbImpellers58.Checked = True

            AppMain.CK021impset1.Text = "Set 5"
            AppMain.CK022impset2.Text = "Set 6"
            AppMain.CK023impset3.Text = "Set 7"
            AppMain.CK024impset4.Text = "Set 8"
        End If
        Starting = State_Change_In_Progress_Saved
        ' When impeller data is swapped, rows 1-4 show the user Pg/Pu values at index 4-7;
        ' otherwise they show index 0-3.
        If ImpellerDataIsSwapped(DsgnActive) Then
            ' DsgnActive decides whether the data is swapped, while DJ3 picks the column the Pg/Pu
            ' texts are read from.
            AppMain.CbGassedPgPu1.Text = PgPuUserSpecifiedText(4, DJ3) 'gassed Impeller 1 = impeller 5
            AppMain.CbGassedPgPu2.Text = PgPuUserSpecifiedText(5, DJ3)
            AppMain.CbGassedPgPu3.Text = PgPuUserSpecifiedText(6, DJ3)
            AppMain.CbGassedPgPu4.Text = PgPuUserSpecifiedText(7, DJ3)
        Else
            AppMain.CbGassedPgPu1.Text = PgPuUserSpecifiedText(0, DJ3)
            AppMain.CbGassedPgPu2.Text = PgPuUserSpecifiedText(1, DJ3)
            AppMain.CbGassedPgPu3.Text = PgPuUserSpecifiedText(2, DJ3)
            AppMain.CbGassedPgPu4.Text = PgPuUserSpecifiedText(3, DJ3)
        End If
        '========================================
        Call VisibilitySpargerForm()
        ' The particle size and volume fraction displays run after the solids boxes above are
        ' filled.
        Call CalcSolidsSuspension.ParticleSizeDisplay()
        Call CalcSolidsSuspension.ParticleVolFracDisplay()

        ' First of two calls. The second runs near the end, after the drive, thermal and impeller
        ' boxes are final.
        Call DisplayResultsLeftColumn()
        ' Receives the literal 1 as its argument.
        Call DataGridDimensionlessFill(1)
        Call DataGridPowerFlowFill()

        ' FillImpellerProperties runs a second time here. This time DsgnActive is back at the
        ' caller's design rather than column 1.
        If UpdateImpellerForm Then
            Call VisibilityImpellerForm()

            Call FillImpellerProperties(1)
            Call FillImpellerProperties(2)
            Call FillImpellerProperties(3)
            Call FillImpellerProperties(4)
        End If

        ' Gas flow visibility is decided for DsgnActive before the gas results are displayed.
        Call VisibilityGasFlowForm(DsgnActive)
        If GasDispersion(DJ3) Then
            Call DisplayGasDispersionResults()
            ' Gas flow in all units is computed for DsgnActive after the gas dispersion results
            ' are shown, and only when GasDispersion is True for DJ3.
            Call CalcGasDispersion.GasFlowCalcInAllUnits(DsgnActive)
        End If
        ' Addition density and viscosity are visible only when the specify option is checked. That
        ' radio state comes from entries 208-210 above.
        If AppMain.RB043specify.Checked Then
            AppMain.TB470additiondensity.Visible = True
            AppMain.TB471additionviscosity.Visible = True
            AppMain.Label267additiondensity.Visible = True
            AppMain.Label268additionviscosity.Visible = True
        Else
            AppMain.TB470additiondensity.Visible = False
            AppMain.TB471additionviscosity.Visible = False
            AppMain.Label267additiondensity.Visible = False
            AppMain.Label268additionviscosity.Visible = False
        End If

        ' Motor load details and the drawing scale run after the drive boxes above are filled.
        Call CodeTabLoads.DisplayMotorLoadDetails()  'added 3/28/2017
        Call CodeTabDrawing.DisplayMScaleOnDrawing(DsgnActive)

        ' Visibility follows entry 29 of DsgnActive. This is separate from the batch flag in entry
        ' 28 that cleared the flow text above.
        If ConvertBool(AllData(29, DsgnActive)) = True Then
            ' The label and text box are shown or hidden together.
            AppMain.LB057liqflowrate2.Visible = True
            AppMain.TbLiqFlowRate.Visible = True
        Else
            AppMain.LB057liqflowrate2.Visible = False
            AppMain.TbLiqFlowRate.Visible = False
        End If


        ' Helical coils and corkscrews caption the vertical count as vertical, other types as
        ' tangential. The horizontal caption switches to tangential only for corkscrews.
        If AppMain.RB021helicalcoils.Checked Or AppMain.RB024corkscrews.Checked Then
            ' Example: vertical tubes give "Number Tangential" and "Number Horizontal", while
            ' corkscrews give "Number Tangential" for both.
            AppMain.Label162numbervertical.Text = "Number Vertical"
        Else
            AppMain.Label162numbervertical.Text = "Number Tangential"
        End If
        If AppMain.RB024corkscrews.Checked Then
            AppMain.Label161nrhorizontal.Text = "Number Tangential"
        Else
            AppMain.Label161nrhorizontal.Text = "Number Horizontal"
        End If
        ' Set again from DJ3, after SetCheckBoxesOnForms set them from DsgnActive. The two radios
        ' always get opposite values.
        AppMain.RbTempViscCustom.Checked = Not ViscTemperatureEffectStandard(DJ3)
        AppMain.RbTempViscStandard.Checked = ViscTemperatureEffectStandard(DJ3)

        ' Jacket descriptions containing "PIPE" in any case are captioned as pipe inside diameter,
        ' others as jacket width. Metric captions use metres, US captions inches.
        Dim JacketLengthUnitUS As String = " (inch)" 'unit for jacket widths in HTR design; all US values are in inches
        If MetricUnits Then
            If ThrmDescriptionWallJacket(DsgnActive).ToUpper.Contains("PIPE") = False Then
                AppMain.LblWallJacketWidth.Text = "Wall Jacket Width" & " (m)"
            Else
                AppMain.LblWallJacketWidth.Text = "Pipe Inside Diameter" & " (m)"
            End If
            If ThrmDescriptionBottomJacket(DsgnActive).ToUpper.Contains("PIPE") = False Then
                AppMain.LblBottomJacketWidthcaption.Text = "Bottom Jacket Width" & " (m)"
            Else
                AppMain.LblBottomJacketWidthcaption.Text = "Pipe Inside Diameter" & " (m)"
            End If
        Else
            If ThrmDescriptionWallJacket(DsgnActive).ToUpper.Contains("PIPE") = False Then
                AppMain.LblWallJacketWidth.Text = "Wall Jacket Width" & JacketLengthUnitUS
            Else
                AppMain.LblWallJacketWidth.Text = "Pipe Inside Diameter" & JacketLengthUnitUS
            End If
            If ThrmDescriptionBottomJacket(DsgnActive).ToUpper.Contains("PIPE") = False Then
                AppMain.LblBottomJacketWidthcaption.Text = "Bottom Jacket Width" & JacketLengthUnitUS
            Else
                AppMain.LblBottomJacketWidthcaption.Text = "Pipe Inside Diameter" & JacketLengthUnitUS
            End If
        End If
        ' Runs after the jacket captions and all thermal boxes are set.
        Call VisibilityHTRForm()

        ' DisplayResultsLeftColumn runs a second time after all inputs are set. The gas result
        ' labels are blanked after it, so they stay empty without gas dispersion.
        Call DisplayResultsLeftColumn()
        If GasDispersion(DsgnActive) = False Then
            AppMain.LB122totalpower.Text = ""
            AppMain.LB124pgpu.Text = ""
            AppMain.LB125pv.Text = ""
            AppMain.LB127motorload.Text = ""
        End If

        ' Warnings are built for DJ3 after every result label above is written.
        Call SetAndDisplayWarningMessages(DJ3)

        ' The kLa coefficients A-C sit at 1110-1112 with their custom value at 1113. The holdup
        ' coefficients F-H sit at 1116-1118 with 1119. All are read from column 1.
        AppMain.TbKlaA.Text = AllData(1110, 1)
        AppMain.TbKlaB.Text = AllData(1111, 1)
        AppMain.TbKlaC.Text = AllData(1112, 1)
        AppMain.LbKlaCustomValue.Text = AllData(1113, 1)
        AppMain.TbHldpF.Text = AllData(1116, 1)
        AppMain.TbHldpG.Text = AllData(1117, 1)
        AppMain.TbHldpH.Text = AllData(1118, 1)
        AppMain.LbHoldupCustom.Text = AllData(1119, 1)

        ' OTR is tested first. When both rate flags are set, the oxygen captions and entries
        ' 1122-1123 win over the mass transfer ones (2137, 2143). With neither flag, the values
        ' are blanked but the captions keep their last text.
        If CalculateOTRateAD(DJ3) Then
            If MetricUnits Then
                AppMain.LbMTRkgs.Text = "Oxygen Transfer Rate (mol/m³-hr)"
            Else
                AppMain.LbMTRkgs.Text = "Oxygen Transfer Rate (mmol/l-hr)"
            End If
            AppMain.Label34.Text = "OTR (kₗa Process / Actual Conditions)"
            AppMain.Label36.Text = "OTR (kₗa Custom Correlation)"
            AppMain.LbMTRactual.Text = AllData(1122, 1)
            AppMain.LbMTRcustom.Text = AllData(1123, 1)
        ElseIf CalculateMTRateAD(DJ3) Then
            If MetricUnits Then
                AppMain.LbMTRkgs.Text = "Mass Transfer Rate (mol/m³-hr)"
            Else
                AppMain.LbMTRkgs.Text = "Mass Transfer Rate (mmol/l-hr)"
            End If
            AppMain.Label34.Text = "MTR (kₗa Process / Actual Conditions)"
            AppMain.Label36.Text = "MTR (kₗa Custom Correlation)"
            AppMain.LbMTRactual.Text = AllData(2137, 1)
            AppMain.LbMTRcustom.Text = AllData(2143, 1)
        Else
            AppMain.LbMTRactual.Text = ""
            AppMain.LbMTRcustom.Text = ""
        End If
        ' Saturation and average concentration come from 2135 and 2136 of column 1 by literal
        ' index.
        AppMain.TbCsaturation.Text = AllData(2135, 1)
        AppMain.TbCaverage.Text = AllData(2136, 1)

        ' Replaces the mole fraction that the gas loop above put in this box with the column 1
        ' value.
        AppMain.TbMoleFractionO2.Text = AllData(1127, 1)
        ' Henry's constant, target OTR, minimum O₂ and CO₂/O₂ come from 1124-1126 and 1128 of
        ' column 1.
        AppMain.CbHenri.Text = AllData(1124, 1)
        AppMain.TbTargetOTR.Text = AllData(1126, 1)
        AppMain.TbMinO2inLiq.Text = AllData(1125, 1)
        AppMain.TbCO2O2.Text = AllData(1128, 1)

        Call SetBaffleHeightVisibility() 'set visibility of baffle height and calculate all baffle heights
        ' Heights are read after SetBaffleHeightVisibility, for DsgnActive, with baffle index 0-3.
        AppMain.LbBaffleHt1.Text = DecSepUI(BaffleHeightString(0, DsgnActive))
        AppMain.LbBaffleHt2.Text = DecSepUI(BaffleHeightString(1, DsgnActive))
        AppMain.LbBaffleHt3.Text = DecSepUI(BaffleHeightString(2, DsgnActive))
        AppMain.LbBaffleHt4.Text = DecSepUI(BaffleHeightString(3, DsgnActive))

        ' Dissolution times are computed for DJ3 and shown only when SolidsMTRcalcPossible is
        ' True; otherwise both are blank.
        If SolidsMTRcalcPossible(DJ3) Then
            AppMain.LbDissolveTimeUngassed.Text = TimeString(SdTotalDissolutionTime(DJ3))
            AppMain.LbDissolveTimeGassed.Text = TimeString(SdTotalDissolutionTimeGassed(DJ3))
        Else
            AppMain.LbDissolveTimeUngassed.Text = ""
            AppMain.LbDissolveTimeGassed.Text = ""
        End If

        ' CheckBoxesToTabs is False here, so this always hides the table and also hides the
        ' CKsecondaryLiquid box itself.
        If CheckBoxesToTabs And AppMain.CKsecondaryLiquid.Checked Then
            AppMain.TableSecondaryLiquid.Visible = True
        Else
            AppMain.TableSecondaryLiquid.Visible = False
            AppMain.CKsecondaryLiquid.Visible = False
        End If

        ' The depth boxes are enabled or disabled for DsgnActive after their values and the bottom
        ' and head styles are set.
        Call EnableDisableBottomHeadDepth(DsgnActive)

        ' Runs after every check box is final, because it reads CK001gasdispersion,
        ' CheckGasDispersion, CK007stagedividers and CK009drafttube.
        Call SetTabsVisibility()

        ' Second call of VisibilityDriveForm, now with the drive check boxes and combos filled.
        Call VisibilityDriveForm()
        Call CodeTabImpellers.ImpellerFormFillSpecifiedTurbulentPoValues()

        ' The result table is built for DsgnActive, after the impeller Po values are set.
        Call DisplayResultaatTabel(DsgnActive)
        Call SetShaftSizeCaptions()

        Call SetCbSelectionLength0ActiveTab()

        ' No matching SuspendLayout for these three appears in this sub; they resume with a layout
        ' pass. The controls suspended at the start resume without one.
        AppMain.TlpFileInfo.ResumeLayout(True)
        AppMain.TlpDesignInfo.ResumeLayout(True)
        AppMain.TB007projectdescription.ResumeLayout(True)

        ' These resume calls, and the ones that follow, pass False, so no layout pass is forced
        ' for them here.
        AppMain.DGvPower.ResumeLayout(False)
        AppMain.DGvDimensionless.ResumeLayout(False)
        AppMain.TlpProcessOperatingConditions.ResumeLayout(False)

        AppMain.CB061nrblades1.ResumeLayout(False)
        AppMain.CB062nrblades2.ResumeLayout(False)
        AppMain.CB063nrblades3.ResumeLayout(False)
        AppMain.CB064nrblades4.ResumeLayout(False)

        AppMain.CB001bottomstyle.ResumeLayout(False)
        AppMain.CB002headstyle.ResumeLayout(False)

        ' The two tab controls suspended first at the top are resumed last.
        AppMain.TabControlRight.ResumeLayout(False)
        AppMain.TabControlProcess.ResumeLayout(False)
        ' The flag is set to False here instead of being restored. A caller that had it True sees
        ' False after this returns.
        InputValuesAreBeingSetProgrammatically = False
    End Sub


    ''' <summary>
    ''' Saves and restores the caller's flag, so it can run inside FillFormsFromAllData without
    ''' clearing it. Every value is read from column DI.
    ''' </summary>
    Public Sub SetCheckBoxesOnForms(DI As Integer)
        ' The flag saved here is the caller's. Inside FillFormsFromAllData it is True, so the
        ' restore at the end leaves it True.
        Dim SetCheckedCheckBoxesTemporaryDitheringFlag As Boolean = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True

        ' The first ten boxes come from accessor functions for DI. The boxes after them come from
        ' AllData entries parsed with ConvertBool.
        AppMain.CkReactions.Checked = EnableReactionInputsAllAD(DI)
        AppMain.CkCompressor.Checked = CalcCompressorPowerAD(DI)
        AppMain.CkCustomCavernAdjustment.Checked = CustomCavernSizeAdjustmentAD(DI)
        AppMain.CkFillTopHeadAllowed.Checked = AllowFillingOfTopHeadAD(DI)
        AppMain.CkAdjustPoEnabled.Checked = CustomAdjustPowerNrEnabled(DI)
        AppMain.CkAdjustNqEnabled.Checked = CustomAdjustPumpingNrEnabled(DI)
        AppMain.CkCustomDropSizeAdjustment.Checked = CustomAdjustDropDiameterEnabled(DI)
        AppMain.CkCustomFilmHTCadjustment.Checked = CustomAdjustFilmHTCenabled(DI)
        AppMain.CkCustomHTrateAdjustment.Checked = CustomAdjustHTrateEnabled(DI)
        AppMain.CkCustomNjsAdjustment.Checked = CustomAdjustNjsEnabled(DI)

        ' These are the same entries FillFormsFromAllData reads again from column 1, so on that
        ' path this assignment is later overwritten for every box it shares.
        AppMain.CK001gasdispersion.Checked = ConvertBool(AllData(30, DI))
        AppMain.CheckGasDispersion.Checked = ConvertBool(AllData(30, DI))
        AppMain.CheckGasSparger.Checked = ConvertBool(AllData(30, DI))
        AppMain.CK002solidsuspension.Checked = ConvertBool(AllData(31, DI))
        AppMain.CheckSolidSuspension.Checked = ConvertBool(AllData(31, DI))
        AppMain.CK0045heattransfer.Checked = ConvertBool(AllData(33, DI))
        AppMain.CheckHeatTransfer.Checked = ConvertBool(AllData(33, DI))
        AppMain.CK007stagedividers.Checked = ConvertBool(AllData(44, DI))
        AppMain.CK009drafttube.Checked = ConvertBool(AllData(46, DI))
        AppMain.CKsecondaryLiquid.Checked = ConvertBool(AllData(85, DI))
        ' Copies the box just set rather than parsing entry 85 again, so it must stay after that
        ' line.
        AppMain.CK003liquiddispersion.Checked = AppMain.CKsecondaryLiquid.Checked

        AppMain.CK011walljacket.Checked = ConvertBool(AllData(201, DI))
        AppMain.CK012bottomjacket.Checked = ConvertBool(AllData(202, DI))
        AppMain.CK013htinternals.Checked = ConvertBool(AllData(203, DI))
        ' The four coil type radios take True or False from entries 204-207, so a False entry
        ' clears one of these.
        AppMain.RB021helicalcoils.Checked = ConvertBool(AllData(204, DI))
        AppMain.RB022verticaltubes.Checked = ConvertBool(AllData(205, DI))
        AppMain.RB023platecoils.Checked = ConvertBool(AllData(206, DI))
        AppMain.RB024corkscrews.Checked = ConvertBool(AllData(207, DI))

        ' Same check-only rule as in FillFormsFromAllData: a False entry never unchecks its radio
        ' button.
        If ConvertBool(AllData(208, DI)) = True Then AppMain.RB041mainfluid.Checked = ConvertBool(AllData(208, DI))
        If ConvertBool(AllData(209, DI)) = True Then AppMain.RB042secondaryfluid.Checked = ConvertBool(AllData(209, DI))
        If ConvertBool(AllData(210, DI)) = True Then AppMain.RB043specify.Checked = ConvertBool(AllData(210, DI))

        ' Only the four impeller set flags are set here, at the 18-entry spacing 213, 231, 249 and
        ' 267.
        AppMain.CK021impset1.Checked = ConvertBool(AllData(213, DI))

        AppMain.CK022impset2.Checked = ConvertBool(AllData(231, DI))

        AppMain.CK023impset3.Checked = ConvertBool(AllData(249, DI))

        AppMain.CK024impset4.Checked = ConvertBool(AllData(267, DI))

        ' Called with DI before the four baffle set boxes are set from entries 291, 302, 313 and
        ' 324.
        Call CodeTabBaffles.SetRbAutoBaffle(DI)
        AppMain.CK031bafflegeo1.Checked = ConvertBool(AllData(291, DI))
        AppMain.CK032bafflegeo2.Checked = ConvertBool(AllData(302, DI))
        AppMain.CK033bafflegeo3.Checked = ConvertBool(AllData(313, DI))
        AppMain.CK034bafflegeo4.Checked = ConvertBool(AllData(324, DI))

        AppMain.CK041stagedivset1.Checked = ConvertBool(AllData(335, DI))
        AppMain.CK042stagedivset2.Checked = ConvertBool(AllData(342, DI))
        AppMain.CK043stagedivset3.Checked = ConvertBool(AllData(349, DI))
        AppMain.CK044stagedivset4.Checked = ConvertBool(AllData(356, DI))

        AppMain.CK051drafttubeset1.Checked = ConvertBool(AllData(363, DI))
        ' The draft tube shape radios use the same entries 369-374 as the main fill.
        AppMain.RB051dttopstraight.Checked = ConvertBool(AllData(369, DI))
        AppMain.RB054dtbottomstraight.Checked = ConvertBool(AllData(370, DI))
        AppMain.RB052dttoprounded.Checked = ConvertBool(AllData(371, DI))
        AppMain.RB055dtbottomrounded.Checked = ConvertBool(AllData(372, DI))
        AppMain.RB057dttopflared.Checked = ConvertBool(AllData(373, DI))
        AppMain.RB056dtbottomflared.Checked = ConvertBool(AllData(374, DI))
        AppMain.CK057dtstator.Checked = ConvertBool(AllData(375, DI))

        AppMain.CK052drafttubeset2.Checked = ConvertBool(AllData(378, DI))
        AppMain.CK053drafttubeset3.Checked = ConvertBool(AllData(384, DI))
        AppMain.CK054drafttubeset4.Checked = ConvertBool(AllData(390, DI))

        ' Drive 1 has only its steady bearing and shaft auto boxes here. Drives 2-4 add their set
        ' flags at 416, 436 and 456.
        AppMain.CKdriveSteadyBearing1.Checked = ConvertBool(AllData(407, DI))
        AppMain.CKdriveShaftAuto1.Checked = ConvertBool(AllData(409, DI))

        AppMain.CKDrivesSet2.Checked = ConvertBool(AllData(416, DI))

        AppMain.CKdriveSteadyBearing2.Checked = ConvertBool(AllData(427, DI))
        AppMain.CKdriveShaftAuto2.Checked = ConvertBool(AllData(429, DI))

        AppMain.CKDrivesSet3.Checked = ConvertBool(AllData(436, DI))
        AppMain.CKdriveSteadyBearing3.Checked = ConvertBool(AllData(447, DI))
        AppMain.CKdriveShaftAuto3.Checked = ConvertBool(AllData(449, DI))

        AppMain.CKDrivesSet4.Checked = ConvertBool(AllData(456, DI))
        AppMain.CKdriveSteadyBearing4.Checked = ConvertBool(AllData(467, DI))
        AppMain.CKdriveShaftAuto4.Checked = ConvertBool(AllData(469, DI))


        AppMain.RB101spargerauto.Checked = ConvertBool(AllData(476, DI))
        AppMain.RB102spargermanual.Checked = ConvertBool(AllData(477, DI))

        AppMain.Ck251spargerset1.Checked = ConvertBool(AllData(478, DI))
        AppMain.Ck251spargerset2.Checked = ConvertBool(AllData(493, DI))
        AppMain.Ck251spargerset3.Checked = ConvertBool(AllData(508, DI))
        AppMain.Ck251spargerset4.Checked = ConvertBool(AllData(523, DI))

        ' The custom correlation flag comes from entry 1189. The OTR and MTR boxes come from
        ' accessor functions, and both can end up checked.
        AppMain.CkCustomCorrelations.Checked = ConvertBool(AllData(1189, DI))
        AppMain.CkCalculateOTR.Checked = CalculateOTRateAD(DI)
        AppMain.CkCalculateMTR.Checked = CalculateMTRateAD(DI)

        ' Set through AutomaticShaftLengthAD with drive index 0-3, while FillFormsFromAllData
        ' later sets the same boxes from entries 1415, 1424, 1433 and 1442.
        AppMain.CkAutoAdjustShaftLength1.Checked = AutomaticShaftLengthAD(0, DI)
        AppMain.CkAutoAdjustShaftLength2.Checked = AutomaticShaftLengthAD(1, DI)
        AppMain.CkAutoAdjustShaftLength3.Checked = AutomaticShaftLengthAD(2, DI)
        AppMain.CkAutoAdjustShaftLength4.Checked = AutomaticShaftLengthAD(3, DI)

        ' The ten additional-item boxes take consecutive entries 1536-1545.
        AppMain.CkAddImpAtLiqLevel.Checked = ConvertBool(AllData(1536, DI))
        AppMain.CkAddSettledSolids.Checked = ConvertBool(AllData(1537, DI))
        AppMain.CkAddMixWhileDraining.Checked = ConvertBool(AllData(1538, DI))
        AppMain.CkAddSolidsImpact.Checked = ConvertBool(AllData(1539, DI))
        AppMain.CkAddBoiling.Checked = ConvertBool(AllData(1540, DI))
        AppMain.CkAddLargeVolumeSolids.Checked = ConvertBool(AllData(1541, DI))
        AppMain.CkAddSurfaceVortex.Checked = ConvertBool(AllData(1542, DI))
        AppMain.CkAddFoaming.Checked = ConvertBool(AllData(1543, DI))
        AppMain.CkWaterTreatment.Checked = ConvertBool(AllData(1544, DI))
        AppMain.CkAddChlorine.Checked = ConvertBool(AllData(1545, DI))

        ' The two weight radios always get opposite values.
        AppMain.RbWeightSpecify.Checked = UserSpecifiedImpellerWeights(DI)
        AppMain.RbWeightCalculate.Checked = Not UserSpecifiedImpellerWeights(DI)
        ' The detailed mechanical box is set from DetailedMechanicalDesign for DI, the same
        ' function FillFormsFromAllData tests for the blade thickness labels.
        AppMain.CkDetailedMechanical.Checked = DetailedMechanicalDesign(DI)

        ' These thermal tab boxes copy the main form boxes set just above, so they must stay after
        ' them.
        AppMain.CkThermalWalls.Checked = AppMain.CK011walljacket.Checked
        AppMain.CkThermalBottom.Checked = AppMain.CK012bottomjacket.Checked
        AppMain.CkThermalCoils.Checked = AppMain.CK013htinternals.Checked
        AppMain.CkHeatTransferThermalTab.Checked = AppMain.CK0045heattransfer.Checked
        ' These options use accessor functions for DI, the same ones FillFormsFromAllData calls
        ' with DsgnActive.
        AppMain.CkThrmExothermic.Checked = ThrmExothermicProcess(DI)
        AppMain.CkThrmEndothermic.Checked = ThrmEndothermicProcess(DI)
        AppMain.RbThrmAverageTemperature.Checked = ThrmSpecifyAverageT(DI)
        AppMain.RbThrmInletTemperature.Checked = ThrmSpecifyInletTflows(DI)

        AppMain.RbTempViscCustom.Checked = Not ViscTemperatureEffectStandard(DI)
        AppMain.RbTempViscStandard.Checked = ViscTemperatureEffectStandard(DI)

        ' Puts back the saved flag, so a caller outside a fill gets its own value again.
        InputValuesAreBeingSetProgrammatically = SetCheckedCheckBoxesTemporaryDitheringFlag
    End Sub


    ''' <summary>
    ''' Recalculates the active design, then refills without rebuilding the impeller form. The
    ''' report file is rewritten only while the report list tab is selected.
    ''' </summary>
    Sub DisplayResults()
        ' The calculation runs before the fill, so the fill shows AllData as it stands after
        ' CalculateAll has run for the active design.
        Call CalcAll.CalculateAll(DsgnActive)
        ' False keeps the impeller combos and their lists as they are and skips
        ' BlankTextFieldsInForms, so fields the fill does not write keep their text.
        Call FillFormsFromAllData(DsgnActive, False)
        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
            ' The report is written for the same design just calculated and filled.
            Call WriteReportFile(DsgnActive)
        End If
    End Sub


    ''' <summary>
    ''' Gas input panels show when either gas dispersion box is checked. The gas results group also
    ''' needs impellers suitable for gas dispersion and a positive gas mass flow; otherwise the
    ''' explanatory label shows instead.
    ''' </summary>
    Public Sub SetTabsVisibility()
        ' Saves and restores the flag like SetCheckBoxesOnForms. On the path from
        ' FillFormsFromAllData the saved value is True.
        Dim SetsTabsVisibleReentry As Boolean = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True
        If AppMain.CK001gasdispersion.Checked Or AppMain.CheckGasDispersion.Checked Then
            AppMain.TlpGasInputs1.Visible = True
            AppMain.TlpSpargerDesign.Visible = True
            AppMain.GrbSpargerGeometry.Visible = True
            ' And evaluates both operands, so GasFlowKgs is called even when
            ' ImpellersSuitableForGasDispersion is False.
            If ImpellersSuitableForGasDispersion(DsgnActive) And GasFlowKgs(DsgnActive) > 0 Then
                AppMain.GbGasDispersion.Visible = True 'Gas Dispersion Tab Page
                AppMain.LabelGasResults.Visible = False
            Else
                AppMain.GbGasDispersion.Visible = False 'Gas Dispersion Tab Page
                AppMain.LabelGasResults.Visible = True
            End If
        Else
            AppMain.TlpGasInputs1.Visible = False
            AppMain.GbGasDispersion.Visible = False
            AppMain.TlpSpargerDesign.Visible = False
            AppMain.GrbSpargerGeometry.Visible = False
            AppMain.LabelGasResults.Visible = True
        End If
        ' Solid and particle visibility are passed on to their own routines every time, whatever
        ' the gas state.
        Call VisibilitySolidsForm()
        CodeTabParticles.VisibilityParticleForm()

        If AppMain.CK007stagedividers.Checked Then
            AppMain.TlpStageDividers.Visible = True
        Else
            AppMain.TlpStageDividers.Visible = False
        End If

        ' All four draft tube panels follow the single CK009drafttube box, whatever the individual
        ' draft tube set flags hold.
        If AppMain.CK009drafttube.Checked Then
            AppMain.TlpDraftTube1.Visible = True
            AppMain.TlpDraftTube2.Visible = True
            AppMain.TlpDraftTube3.Visible = True
            AppMain.TlpDraftTube4.Visible = True
        Else
            AppMain.TlpDraftTube1.Visible = False
            AppMain.TlpDraftTube2.Visible = False
            AppMain.TlpDraftTube3.Visible = False
            AppMain.TlpDraftTube4.Visible = False
        End If

        InputValuesAreBeingSetProgrammatically = SetsTabsVisibleReentry
    End Sub


    ''' <summary>
    ''' Preview mode limits the vessel, bottom and head lists to one visible item, and impeller
    ''' preview does the same for the impeller type lists. Baffle and sparger lists always get 20.
    ''' </summary>
    Public Sub SetPreviewMaxDropDownItems()
        'set the preview = not to be scrollable for preview = single screen only value
        Dim SetShowAllOnSingleScreen As Integer
        ' Same save-and-restore pattern as the other helpers. On success the caller's value comes
        ' back.
        Dim SetsMaxDropDowns_Reentry As Boolean = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True

        Try
            ' Example: PreviewEquipment True and PreviewImpellers False give 1 for the three
            ' vessel lists and 20 for baffle, sparger and impeller type lists.
            If PreviewEquipment Then SetShowAllOnSingleScreen = 1 Else SetShowAllOnSingleScreen = 20  '20 = default value as selected in the designer
            AppMain.CB001bottomstyle.MaxDropDownItems = SetShowAllOnSingleScreen
            AppMain.CB002headstyle.MaxDropDownItems = SetShowAllOnSingleScreen
            AppMain.CB009vesselstyle.MaxDropDownItems = SetShowAllOnSingleScreen

            SetShowAllOnSingleScreen = 20
            AppMain.CB027bafflestyle1.MaxDropDownItems = SetShowAllOnSingleScreen
            AppMain.CB028bafflestyle2.MaxDropDownItems = SetShowAllOnSingleScreen
            AppMain.CB029bafflestyle3.MaxDropDownItems = SetShowAllOnSingleScreen
            AppMain.CB030bafflestyle4.MaxDropDownItems = SetShowAllOnSingleScreen

            AppMain.CB31sparger1.MaxDropDownItems = SetShowAllOnSingleScreen
            AppMain.CB31sparger2.MaxDropDownItems = SetShowAllOnSingleScreen
            AppMain.CB31sparger3.MaxDropDownItems = SetShowAllOnSingleScreen
            AppMain.CB31sparger4.MaxDropDownItems = SetShowAllOnSingleScreen

            ' The counter is reused, so impeller preview is tested on its own, separately from the
            ' equipment preview.
            If PreviewImpellers Then SetShowAllOnSingleScreen = 1 Else SetShowAllOnSingleScreen = 20
            AppMain.CB051imptype1.MaxDropDownItems = SetShowAllOnSingleScreen
            AppMain.CB052imptype2.MaxDropDownItems = SetShowAllOnSingleScreen
            AppMain.CB053imptype3.MaxDropDownItems = SetShowAllOnSingleScreen
            AppMain.CB054imptype4.MaxDropDownItems = SetShowAllOnSingleScreen
        Catch
            ' An exception returns before the flag is restored, so it keeps the True value set
            ' above.
            Exit Sub
        End Try

        InputValuesAreBeingSetProgrammatically = SetsMaxDropDowns_Reentry
    End Sub


    ''' <summary>
    ''' Blanks all fifteen reaction time labels. Used whenever the table is not filled.
    ''' </summary>
    Public Sub ClearReactionTimesTable()
        ' Clears the five summary values, then row 1 columns A-E and row 2 columns A-E. These are
        ' the same fifteen labels FillReactionTimesTable writes.
        AppMain.LbR1TimeValue.Text = ""
        AppMain.LbR2TimeValue.Text = ""
        AppMain.LbMacroTimeValue.Text = ""
        AppMain.LbMesoTimeValue.Text = ""
        AppMain.LbMicroTimeValue.Text = ""

        AppMain.LbR1TimeA.Text = ""
        AppMain.LbR1TimeB.Text = ""
        AppMain.LbR1TimeC.Text = ""
        AppMain.LbR1TimeD.Text = ""
        AppMain.LbR1TimeE.Text = ""

        AppMain.LbRt2TimeA.Text = ""
        AppMain.LbRt2TimeB.Text = ""
        AppMain.LbRt2TimeC.Text = ""
        AppMain.LbRt2TimeD.Text = ""
        AppMain.LbRt2TimeE.Text = ""
    End Sub

    ''' <summary>
    ''' Writes the reaction time summary and a two-row comparison grid for design DI. The first two
    ''' columns hold half-time ratios, and columns C-E hold stored entries.
    ''' </summary>
    Public Sub FillReactionTimesTable(ByVal DI As Integer)      'DI=design
        'fill reaction times + ratio + t/50

        Dim RatioK1K2asDouble As String = ""
        Dim RatioK2K1asDouble As String = ""
        ' Ratios are formed only when both half times are non-zero; otherwise both stay empty.
        ' Each ratio is rounded to three significant figures through "0.00E+00", so 12.0 / 4.5 =
        ' 2.6667 shows as 2.67.
        If (ReactionHalfTimeAD(0, DI) * ReactionHalfTimeAD(1, DI)) <> 0 Then
            RatioK1K2asDouble = DecSepUI(PFN(ConvertDbl(Format(ReactionHalfTimeAD(0, DsgnActive) / ReactionHalfTimeAD(1, DsgnActive), "0.00E+00"))))
            ' Example: the reverse ratio 4.5 / 12.0 = 0.375 formats as "3.75E-01" and parses back
            ' to 0.375.
            RatioK2K1asDouble = DecSepUI(PFN(ConvertDbl(Format(ReactionHalfTimeAD(1, DsgnActive) / ReactionHalfTimeAD(0, DsgnActive), "0.00E+00"))))
        End If
        ' The two reaction times are shown as stored, from entries 2104 and 2105.
        AppMain.LbR1TimeValue.Text = AllData(2104, DI)
        AppMain.LbR2TimeValue.Text = AllData(2105, DI)
        ' Entry 561 is rounded to three significant figures. Above 119 it is shown as a time
        ' string; otherwise the rounded number is shown, so 45.678 shows as 45.7.
        Dim MacroRatio As Double = ConvertDbl(Format(ConvertDbl(AllData(561, DsgnActive)), "0.00E+00"))
        ' Example: 150.4 rounds to 150, which is above 119, so TimeString receives the unrounded
        ' 150.4. A value of 119.4 rounds to 119 and is shown as a number.
        If MacroRatio > 119 Then
            AppMain.LbMacroTimeValue.Text = TimeString(ConvertDbl(AllData(561, DsgnActive)))
        Else
            AppMain.LbMacroTimeValue.Text = DecSepUI(PFN(MacroRatio))
        End If
        ' Meso and micro times come from 2031 and 2032 of DI as stored text.
        AppMain.LbMesoTimeValue.Text = AllData(2031, DI)
        AppMain.LbMicroTimeValue.Text = AllData(2032, DI)

        ' Each row gives the other reaction's half time relative to its own, so the diagonal is
        ' always "1". Row 1 column B is half time 2 / half time 1, and row 2 column A is its
        ' inverse.
        AppMain.LbR1TimeA.Text = "1"
        AppMain.LbR1TimeB.Text = RatioK2K1asDouble
        ' Columns C-E take 2112, 2116 and 2120 for reaction 1, and the next entries 2113, 2117 and
        ' 2121 for reaction 2, so each column steps by 4.
        AppMain.LbR1TimeC.Text = AllData(2112, DI)
        AppMain.LbR1TimeD.Text = AllData(2116, DI)
        AppMain.LbR1TimeE.Text = AllData(2120, DI)

        AppMain.LbRt2TimeA.Text = RatioK1K2asDouble
        AppMain.LbRt2TimeB.Text = "1"
        AppMain.LbRt2TimeC.Text = AllData(2113, DI)
        AppMain.LbRt2TimeD.Text = AllData(2117, DI)
        AppMain.LbRt2TimeE.Text = AllData(2121, DI)

    End Sub

End Module
