''' <summary>
''' Adapts the process-vessel tab of the main form to the design being edited and fills its
''' drop-down lists. VisibilityVesselForm shows, hides, resizes and relabels the dimension inputs
''' according to the stored vessel style, unit system and horizontal flag, opening or collapsing the
''' matching TableLayoutPanel rows. The Fill routines rebuild the style, head and sealing lists;
''' each saves InputValuesAreBeingSetProgrammatically, sets it True while items are replaced and
''' then puts back the saved value, so nested calls keep the outer setting. BottomShortName and
''' TopShortName reduce a stored head name to a short key. DisplayTotalVolume and
''' SetVesselTlpColumnWidths refresh the volume label and the scaled column and control sizes.
''' </summary>
Module CodeTabVessel
    Public Sub VisibilityVesselForm(DI As Integer) 'defines whether process vessel Tab items are visible
        ' The height of an open dimension row scales with DispScale, and CInt rounds half to even:
        ' at DispScale 1.5, 31 × 1.5 = 46.5, which becomes 46.
        Dim HeightUntilNotes As Integer = CInt(31 * DispScale) 'Fixed height of the design canvas before the note place
        ' Layout is suspended only while the tab is showing the active design. The ResumeLayout at
        ' the end tests the same condition, so the two calls pair up only if neither DsgnActive
        ' nor the selected tab changes in between.
        If DI = DsgnActive And AppMain.TabControlProcess.SelectedTab.Name = "TabVessel" Then AppMain.TlpVesselDesign.SuspendLayout()
        ' The design table follows the tab's height, leaving a scaled 42-pixel margin.
        AppMain.TlpVesselDesign.Height = AppMain.TabControlProcess.Height - CInt(42 * DispScale)
        AppMain.TlpVesselDesign.RowStyles(0).Height = HeightUntilNotes - 3
        ' Clamps the bottom-styles group between 630 and 700 scaled pixels. At DispScale 1 and a
        ' tab height of 600, Min(700, 560) gives 560 and Max(630, 560) gives 630. At a tab height
        ' of 800, Min gives 700, so the group is 700.
        AppMain.GrbBottomStyles.Height = Math.Max(CInt(630 * DispScale), Math.Min(CInt(700 * DispScale), AppMain.TabControlProcess.Height - CInt(40 * DispScale)))
        AppMain.TlpBottomStyles.Height = AppMain.GrbBottomStyles.Height - CInt(36 * DispScale)
        ' Scrolling is turned on whenever the clamp held the group below its 700-pixel upper
        ' bound, so the lower rows stay reachable when the tab is short.
        If AppMain.GrbBottomStyles.Height < 700 * DispScale Then AppMain.TlpBottomStyles.AutoScroll = True Else AppMain.TlpBottomStyles.AutoScroll = False
        ' Every case assigns the same ten visibility flags, the same seven row heights and both
        ' wetted-parts controls, so a switch of style never leaves a setting from the previous
        ' style behind. Row heights follow the controls: row 3 goes with the width inputs, row 4
        ' with the second diameter, rows 5 to 7 with the three height inputs, and a collapsed row
        ' has height 0.
        Select Case AllDataFunctionCalls.VesselStyleAD(DI)
            ' Only this case opens row 3 and shows the width box. The width box copies the
            ' diameter box's width so the two columns line up.
            Case "Rectangular" '25 Rectangular
                AppMain.LB023vesselwidth.Visible = True
                AppMain.TB012vesselwidth.Visible = True
                AppMain.TB012vesselwidth.Width = AppMain.TB011vesseldiameter.Width
                AppMain.LblStraightSide2.Visible = False
                AppMain.LblVesselDiameter2.Visible = False
                AppMain.LblStraightSide3.Visible = False
                AppMain.TB010straightside.Visible = True
                AppMain.LB021straightside.Visible = True
                AppMain.TB010straightside2.Visible = False
                AppMain.TB010straightside3.Visible = False
                AppMain.TB011vesseldiameter2.Visible = False
                AppMain.TlpVesselDesign.RowStyles(0).Height = HeightUntilNotes
                AppMain.TlpVesselDesign.RowStyles(3).Height = HeightUntilNotes
                AppMain.TlpVesselDesign.RowStyles(5).Height = HeightUntilNotes
                AppMain.TlpVesselDesign.RowStyles(6).Height = 0
                AppMain.TlpVesselDesign.RowStyles(7).Height = 0
                AppMain.TlpVesselDesign.RowStyles(4).Height = 0
                AppMain.TlpVesselDesign.RowStyles(20).Height = HeightUntilNotes
                AppMain.CbWettedPartsVesselTab.Visible = True
                AppMain.LblWettedPartsVesselTab.Visible = True
            ' The layout here is identical to Case Else. The only difference for horizontal
            ' vessels is the left and right head wording set further down, which depends on
            ' HorizontalVessel(DI) and not on this string.
            Case "Cylindrical - Horizontal" '16 Horizontal - For all calcs, heads change to left and right heads, along with different diameter and side calcs. Others work normally, if diameters use the controlling geometry ' the vessel is treated as a cylinder in most starndard calculations, with the own function applied for level and volume (and then repeated for left and right links to the cylindrical shape).
                AppMain.LB023vesselwidth.Visible = False
                AppMain.TB012vesselwidth.Visible = False
                AppMain.TB010straightside.Visible = True
                AppMain.LB021straightside.Visible = True
                AppMain.LblStraightSide2.Visible = False
                AppMain.LblVesselDiameter2.Visible = False
                AppMain.LblStraightSide3.Visible = False
                AppMain.TB010straightside2.Visible = False
                AppMain.TB010straightside3.Visible = False
                AppMain.TB011vesseldiameter2.Visible = False
                AppMain.TlpVesselDesign.RowStyles(0).Height = HeightUntilNotes
                AppMain.TlpVesselDesign.RowStyles(3).Height = 0
                AppMain.TlpVesselDesign.RowStyles(5).Height = HeightUntilNotes
                AppMain.TlpVesselDesign.RowStyles(6).Height = 0
                AppMain.TlpVesselDesign.RowStyles(7).Height = 0
                AppMain.TlpVesselDesign.RowStyles(4).Height = 0
                AppMain.TlpVesselDesign.RowStyles(20).Height = HeightUntilNotes
                AppMain.CbWettedPartsVesselTab.Visible = True
                AppMain.LblWettedPartsVesselTab.Visible = True
            ' A conical vessel replaces the single straight side with the second height input and
            ' adds the second diameter. Row 5 is therefore closed and rows 4 and 6 are opened.
            Case "Cylindrical - Conical" '14 Conical
                AppMain.LB023vesselwidth.Visible = False
                AppMain.TB012vesselwidth.Visible = False
                AppMain.TB010straightside.Visible = False
                AppMain.LB021straightside.Visible = False
                AppMain.LblStraightSide2.Visible = True
                AppMain.LblVesselDiameter2.Visible = True
                AppMain.LblStraightSide3.Visible = False
                AppMain.TB010straightside2.Visible = True
                ' Newly shown boxes copy the main diameter box's width, so they match whatever
                ' width SetVesselTlpColumnWidths last gave it.
                AppMain.TB010straightside2.Width = AppMain.TB011vesseldiameter.Width
                AppMain.TB010straightside3.Visible = False
                AppMain.TB011vesseldiameter2.Visible = True
                AppMain.TB011vesseldiameter2.Width = AppMain.TB011vesseldiameter.Width
                AppMain.TlpVesselDesign.RowStyles(0).Height = HeightUntilNotes
                AppMain.TlpVesselDesign.RowStyles(3).Height = 0
                AppMain.TlpVesselDesign.RowStyles(5).Height = 0
                AppMain.TlpVesselDesign.RowStyles(6).Height = HeightUntilNotes
                AppMain.TlpVesselDesign.RowStyles(7).Height = 0
                AppMain.TlpVesselDesign.RowStyles(4).Height = HeightUntilNotes
                AppMain.TlpVesselDesign.RowStyles(20).Height = HeightUntilNotes
                AppMain.CbWettedPartsVesselTab.Visible = True
                AppMain.LblWettedPartsVesselTab.Visible = True
            ' A multilevel vessel shows all three height inputs and the second diameter, opening
            ' rows 4 through 7 together.
            Case "Cylindrical - Multilevel" '15 Multilevel
                AppMain.LB023vesselwidth.Visible = False
                AppMain.TB012vesselwidth.Visible = False
                AppMain.TB010straightside.Visible = True
                AppMain.LB021straightside.Visible = True
                AppMain.LblStraightSide2.Visible = True
                AppMain.LblVesselDiameter2.Visible = True
                AppMain.LblStraightSide3.Visible = True
                AppMain.TB010straightside2.Visible = True
                AppMain.TB010straightside2.Width = AppMain.TB011vesseldiameter.Width
                AppMain.TB010straightside3.Visible = True
                AppMain.TB010straightside3.Width = AppMain.TB011vesseldiameter.Width
                AppMain.TB011vesseldiameter2.Visible = True
                AppMain.TB011vesseldiameter2.Width = AppMain.TB011vesseldiameter.Width
                ' The first row is a scaled 4 pixels shorter here. At DispScale 1.5 this gives 46
                ' − CInt(6) = 40.
                AppMain.TlpVesselDesign.RowStyles(0).Height = HeightUntilNotes - CInt(4 * DispScale)
                AppMain.TlpVesselDesign.RowStyles(3).Height = 0
                AppMain.TlpVesselDesign.RowStyles(5).Height = HeightUntilNotes
                AppMain.TlpVesselDesign.RowStyles(6).Height = HeightUntilNotes
                AppMain.TlpVesselDesign.RowStyles(7).Height = HeightUntilNotes
                AppMain.TlpVesselDesign.RowStyles(4).Height = HeightUntilNotes
                'hide the single bottom level height that appear in most other vessel types
                AppMain.TlpVesselDesign.RowStyles(20).Height = 0
                ' This is the only style that hides the wetted-parts selector.
                AppMain.CbWettedPartsVesselTab.Visible = False
                AppMain.LblWettedPartsVesselTab.Visible = False
            ' This branch covers every style not named above, including plain Cylindrical, Three
            ' Sections, Basin, Spherical and any unrecognised or empty style string.
            Case Else
                AppMain.LB023vesselwidth.Visible = False
                AppMain.TB012vesselwidth.Visible = False
                AppMain.TB010straightside.Visible = True
                AppMain.LB021straightside.Visible = True
                AppMain.LblStraightSide2.Visible = False
                AppMain.LblVesselDiameter2.Visible = False
                AppMain.LblStraightSide3.Visible = False
                AppMain.TB010straightside2.Visible = False
                AppMain.TB010straightside3.Visible = False
                AppMain.TB011vesseldiameter2.Visible = False
                AppMain.TlpVesselDesign.RowStyles(0).Height = HeightUntilNotes
                AppMain.TlpVesselDesign.RowStyles(3).Height = 0
                AppMain.TlpVesselDesign.RowStyles(5).Height = HeightUntilNotes
                AppMain.TlpVesselDesign.RowStyles(6).Height = 0
                AppMain.TlpVesselDesign.RowStyles(7).Height = 0
                AppMain.TlpVesselDesign.RowStyles(4).Height = 0
                AppMain.TlpVesselDesign.RowStyles(20).Height = HeightUntilNotes
                AppMain.CbWettedPartsVesselTab.Visible = True
                AppMain.LblWettedPartsVesselTab.Visible = True
        End Select

        ' Unit suffixes are appended to the label texts, so the labels switch between metric and
        ' imperial units each time this routine runs.
        Dim UnitName As String
        Dim UnitVolume As String
        If MetricUnits Then UnitName = " (m)" Else UnitName = " (inch)"
        If MetricUnits Then UnitVolume = " (m³)" Else UnitVolume = " (Gal)"
        ' The label texts are chosen separately from the layout above. The Conical case leaves
        ' LB021straightside with its previous text because that label is hidden for this style.
        ' Multilevel is the only case that sets all five dimension labels.
        Select Case AllDataFunctionCalls.VesselStyleAD(DI)
            Case "Cylindrical - Multilevel"
                AppMain.LB022vesseldiameter.Text = "Upper Level Diameter" & UnitName
                AppMain.LblVesselDiameter2.Text = "Lower Level Diameter" & UnitName
                AppMain.LB021straightside.Text = "Upper Level Height" & UnitName
                ' In a multilevel vessel the second height input is captioned as the conical
                ' section, while the Conical style below captions the same label as a straight
                ' side.
                AppMain.LblStraightSide2.Text = "Conical Level Height" & UnitName
                AppMain.LblStraightSide3.Text = "Lower Level Height" & UnitName
            Case "Cylindrical - Conical"
                AppMain.LB022vesseldiameter.Text = "Upper Diameter" & UnitName
                AppMain.LblVesselDiameter2.Text = "Lower Diameter" & UnitName
                AppMain.LblStraightSide2.Text = "Straight Side Height" & UnitName
            Case "Rectangular"
                ' For rectangular vessels the diameter input is reused to hold the length.
                AppMain.LB022vesseldiameter.Text = "Length" & UnitName
                AppMain.LB021straightside.Text = "Straight Side" & UnitName
            Case Else
                AppMain.LB022vesseldiameter.Text = "Diameter" & UnitName
                AppMain.LB021straightside.Text = "Straight Side" & UnitName
        End Select

        ' Horizontal vessels rename the bottom and top head captions to left and right heads. The
        ' depth captions take the unit suffix and the volume captions take the volume suffix.
        If AllDataFunctionCalls.HorizontalVessel(DI) Then
            AppMain.Label18BottomStyle.Text = "Left Head Style"
            AppMain.Label22topHeadStyle.Text = "Right Head Style"
            AppMain.LB024bottomdepth.Text = "Left Head Depth" & UnitName
            AppMain.LB025bottomvolume1.Text = "Left Head Volume" & UnitVolume
            AppMain.LB027topheaddepth.Text = "Right Head Depth" & UnitName
            AppMain.LB028headvolume1.Text = "Right Head Volume" & UnitVolume
        Else
            AppMain.Label18BottomStyle.Text = "Bottom Style"
            AppMain.Label22topHeadStyle.Text = "Top Head Style"
            AppMain.LB024bottomdepth.Text = "Bottom Depth" & UnitName
            AppMain.LB025bottomvolume1.Text = "Bottom Volume" & UnitVolume
            AppMain.LB027topheaddepth.Text = "Top Head Depth" & UnitName
            AppMain.LB028headvolume1.Text = "Top Head Volume" & UnitVolume
        End If

        If DI = DsgnActive And AppMain.TabControlProcess.SelectedTab.Name = "TabVessel" Then AppMain.TlpVesselDesign.ResumeLayout()
    End Sub
    ''' <summary>
    ''' Rebuilds both head-style lists from scratch. The contents depend on the cylindrical argument
    ''' and on the active design's stored style, so that style should be stored before this routine
    ''' is called.
    ''' </summary>
    Public Sub FillBottomHeadLists(cylindrical As Boolean)
        ' Saves the current flag value so it can be restored on both exit paths instead of being
        ' forced to False.
        Dim IBASIPS As Boolean = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True
        ' Sorting is turned off so the lists keep the insertion order, which groups related styles
        ' together.
        AppMain.CB001bottomstyle.Sorted = False
        AppMain.CB002headstyle.Sorted = False
        AppMain.CB001bottomstyle.Items.Clear()
        AppMain.CB002headstyle.Items.Clear()
        ' This branch applies only when cylindrical is True and the active design, DsgnActive
        ' rather than an argument, is stored as horizontal. Both ends then get the same five head
        ' shapes, with no open or conical option.
        If cylindrical And AllDataFunctionCalls.VesselStyle(DsgnActive) = "Cylindrical - Horizontal" Then
            AppMain.CB001bottomstyle.Items.Add("Flat")
            AppMain.CB001bottomstyle.Items.Add("ASME")
            AppMain.CB001bottomstyle.Items.Add("Dish")
            AppMain.CB001bottomstyle.Items.Add("Elliptical")
            AppMain.CB001bottomstyle.Items.Add("Hemispherical")
            AppMain.CB002headstyle.Items.Add("Flat")
            AppMain.CB002headstyle.Items.Add("ASME")
            AppMain.CB002headstyle.Items.Add("Dish")
            AppMain.CB002headstyle.Items.Add("Elliptical")
            AppMain.CB002headstyle.Items.Add("Hemispherical")
            ' The flag must be restored before the early exit, or it would stay True after the
            ' routine returns.
            InputValuesAreBeingSetProgrammatically = IBASIPS
            Exit Sub
        End If

        ' A vertical cylindrical vessel offers 20 bottom styles (6 basic shapes, 8 named head
        ' standards and 6 corner or slope forms) and 15 top styles (an open top plus the 6 basic
        ' shapes and the 8 standards).
        If cylindrical Then
            AppMain.CB001bottomstyle.Items.Add("Flat")
            AppMain.CB001bottomstyle.Items.Add("ASME")
            AppMain.CB001bottomstyle.Items.Add("Conical")
            AppMain.CB001bottomstyle.Items.Add("Dish")
            AppMain.CB001bottomstyle.Items.Add("Elliptical")
            AppMain.CB001bottomstyle.Items.Add("Hemispherical")
            'Non-standard Ellipticals
            AppMain.CB001bottomstyle.Items.Add("ASME F&D (6%)")
            AppMain.CB001bottomstyle.Items.Add("ASME F&D (10%)")
            AppMain.CB001bottomstyle.Items.Add("ASME 80:10")
            AppMain.CB001bottomstyle.Items.Add("ASME 80:6")
            AppMain.CB001bottomstyle.Items.Add("DIN 28011")
            AppMain.CB001bottomstyle.Items.Add("DIN 28013")
            AppMain.CB001bottomstyle.Items.Add("2:1 Elliptical")
            AppMain.CB001bottomstyle.Items.Add("Torispherical")
            'Angles for cylindrical tanks
            AppMain.CB001bottomstyle.Items.Add("Rounded Corners")
            AppMain.CB001bottomstyle.Items.Add("Corner Fillets")
            AppMain.CB001bottomstyle.Items.Add("Angled Left to Right")
            AppMain.CB001bottomstyle.Items.Add("Angled Right to Left")
            AppMain.CB001bottomstyle.Items.Add("Angled Back to Front")
            AppMain.CB001bottomstyle.Items.Add("Angled Front to Back")

            AppMain.CB002headstyle.Items.Add("None (Open)")
            AppMain.CB002headstyle.Items.Add("Flat")
            AppMain.CB002headstyle.Items.Add("ASME")
            AppMain.CB002headstyle.Items.Add("Conical")
            AppMain.CB002headstyle.Items.Add("Dish")
            AppMain.CB002headstyle.Items.Add("Elliptical")
            AppMain.CB002headstyle.Items.Add("Hemispherical")
            'Non-standard Ellipticals for tops of cylindrical tanks
            AppMain.CB002headstyle.Items.Add("ASME F&D (6%)")
            AppMain.CB002headstyle.Items.Add("ASME F&D (10%)")
            AppMain.CB002headstyle.Items.Add("ASME 80:10")
            AppMain.CB002headstyle.Items.Add("ASME 80:6")
            AppMain.CB002headstyle.Items.Add("DIN 28011")
            AppMain.CB002headstyle.Items.Add("DIN 28013")
            AppMain.CB002headstyle.Items.Add("2:1 Elliptical")
            AppMain.CB002headstyle.Items.Add("Torispherical")
        Else
            AppMain.CB001bottomstyle.Items.Add("Flat")
            AppMain.CB001bottomstyle.Items.Add("Half Cylinder")
            AppMain.CB001bottomstyle.Items.Add("Rounded Corners")
            AppMain.CB001bottomstyle.Items.Add("Corner Fillets")
            AppMain.CB001bottomstyle.Items.Add("Angled Left to Right")
            AppMain.CB001bottomstyle.Items.Add("Angled Right to Left")
            AppMain.CB001bottomstyle.Items.Add("Angled Back to Front")
            AppMain.CB001bottomstyle.Items.Add("Angled Front to Back")

            AppMain.CB002headstyle.Items.Add("None (Open)")
            AppMain.CB002headstyle.Items.Add("Flat")
        End If
        InputValuesAreBeingSetProgrammatically = IBASIPS
    End Sub
    ''' <summary>
    ''' Fills the vessel-style list with either the two basic styles or all fifteen when listall is
    ''' True. The strings added here are the same values VisibilityVesselForm compares against, so
    ''' renaming one means updating both places.
    ''' </summary>
    Public Sub FillVesselStyleList(listall As Boolean)
        Dim IBASIPS As Boolean = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True
        ' The list is cleared while the flag is True, so code that checks the flag can tell this
        ' change came from the program.
        AppMain.CB009vesselstyle.Items.Clear()
        AppMain.CB009vesselstyle.Sorted = False
        If Not listall Then
            AppMain.CB009vesselstyle.Items.Add("Cylindrical")
            AppMain.CB009vesselstyle.Items.Add("Rectangular")
        Else
            AppMain.CB009vesselstyle.Items.Add("Cylindrical")
            AppMain.CB009vesselstyle.Items.Add("Rectangular")
            AppMain.CB009vesselstyle.Items.Add("Cylindrical - Three Sections")
            AppMain.CB009vesselstyle.Items.Add("Cylindrical - Horizontal")
            AppMain.CB009vesselstyle.Items.Add("Cylindrical - Conical")
            AppMain.CB009vesselstyle.Items.Add("Cylindrical - Multilevel")
            AppMain.CB009vesselstyle.Items.Add("Irregular Shaped")
            AppMain.CB009vesselstyle.Items.Add("Basin")
            AppMain.CB009vesselstyle.Items.Add("Pond")
            AppMain.CB009vesselstyle.Items.Add("Barrel")
            AppMain.CB009vesselstyle.Items.Add("Can")
            AppMain.CB009vesselstyle.Items.Add("Beaker")
            AppMain.CB009vesselstyle.Items.Add("Flask")
            AppMain.CB009vesselstyle.Items.Add("Tube")
            AppMain.CB009vesselstyle.Items.Add("Spherical")
        End If
        InputValuesAreBeingSetProgrammatically = IBASIPS
    End Sub
    ''' <summary>
    ''' Fills five sealing combos with the same 17 entries in the same order. Each list is written
    ''' out separately, so any change to one must be repeated in the other four to keep them
    ''' consistent.
    ''' </summary>
    Public Sub FillSealingList()
        Dim IBASIPS As Boolean = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True
        AppMain.CB007sealing1.Items.Clear()
        AppMain.CB007sealing1.Sorted = False
        ' DropDown style lets the user type a sealing type that is not in the list as well as pick
        ' one from it.
        AppMain.CB007sealing1.DropDownStyle = ComboBoxStyle.DropDown
        AppMain.CB007sealing1.Items.Add("None / Open")
        AppMain.CB007sealing1.Items.Add("Mechanical Seal")
        AppMain.CB007sealing1.Items.Add("Single Mechanical Seal")
        AppMain.CB007sealing1.Items.Add("Double Mechanical Seal")
        AppMain.CB007sealing1.Items.Add("Stuffing Box")
        AppMain.CB007sealing1.Items.Add("3 Ring Stuffing Box")
        AppMain.CB007sealing1.Items.Add("6 Ring Stuffing Box")
        AppMain.CB007sealing1.Items.Add("Axial Shaft Seal")
        AppMain.CB007sealing1.Items.Add("Bellow Seal")
        AppMain.CB007sealing1.Items.Add("Cartridge Seal")
        AppMain.CB007sealing1.Items.Add("Dripless Seal")
        AppMain.CB007sealing1.Items.Add("Gas Barrier Seal")
        AppMain.CB007sealing1.Items.Add("Gland Packing Seal")
        AppMain.CB007sealing1.Items.Add("Labyrinth Seal")
        AppMain.CB007sealing1.Items.Add("Lip Seal")
        AppMain.CB007sealing1.Items.Add("Radial Shaft Seal")
        AppMain.CB007sealing1.Items.Add("Tandem Seal")

        AppMain.CB007sealing2.Items.Clear()
        AppMain.CB007sealing2.Sorted = False
        AppMain.CB007sealing2.DropDownStyle = ComboBoxStyle.DropDown
        AppMain.CB007sealing2.Items.Add("None / Open")
        AppMain.CB007sealing2.Items.Add("Mechanical Seal")
        AppMain.CB007sealing2.Items.Add("Single Mechanical Seal")
        AppMain.CB007sealing2.Items.Add("Double Mechanical Seal")
        AppMain.CB007sealing2.Items.Add("Stuffing Box")
        AppMain.CB007sealing2.Items.Add("3 Ring Stuffing Box")
        AppMain.CB007sealing2.Items.Add("6 Ring Stuffing Box")
        AppMain.CB007sealing2.Items.Add("Axial Shaft Seal")
        AppMain.CB007sealing2.Items.Add("Bellow Seal")
        AppMain.CB007sealing2.Items.Add("Cartridge Seal")
        AppMain.CB007sealing2.Items.Add("Dripless Seal")
        AppMain.CB007sealing2.Items.Add("Gas Barrier Seal")
        AppMain.CB007sealing2.Items.Add("Gland Packing Seal")
        AppMain.CB007sealing2.Items.Add("Labyrinth Seal")
        AppMain.CB007sealing2.Items.Add("Lip Seal")
        AppMain.CB007sealing2.Items.Add("Radial Shaft Seal")
        AppMain.CB007sealing2.Items.Add("Tandem Seal")

        AppMain.CB007sealing3.Items.Clear()
        AppMain.CB007sealing3.Sorted = False
        AppMain.CB007sealing3.DropDownStyle = ComboBoxStyle.DropDown
        AppMain.CB007sealing3.Items.Add("None / Open")
        AppMain.CB007sealing3.Items.Add("Mechanical Seal")
        AppMain.CB007sealing3.Items.Add("Single Mechanical Seal")
        AppMain.CB007sealing3.Items.Add("Double Mechanical Seal")
        AppMain.CB007sealing3.Items.Add("Stuffing Box")
        AppMain.CB007sealing3.Items.Add("3 Ring Stuffing Box")
        AppMain.CB007sealing3.Items.Add("6 Ring Stuffing Box")
        AppMain.CB007sealing3.Items.Add("Axial Shaft Seal")
        AppMain.CB007sealing3.Items.Add("Bellow Seal")
        AppMain.CB007sealing3.Items.Add("Cartridge Seal")
        AppMain.CB007sealing3.Items.Add("Dripless Seal")
        AppMain.CB007sealing3.Items.Add("Gas Barrier Seal")
        AppMain.CB007sealing3.Items.Add("Gland Packing Seal")
        AppMain.CB007sealing3.Items.Add("Labyrinth Seal")
        AppMain.CB007sealing3.Items.Add("Lip Seal")
        AppMain.CB007sealing3.Items.Add("Radial Shaft Seal")
        AppMain.CB007sealing3.Items.Add("Tandem Seal")

        AppMain.CB007sealing4.Items.Clear()
        AppMain.CB007sealing4.Sorted = False
        AppMain.CB007sealing4.DropDownStyle = ComboBoxStyle.DropDown
        AppMain.CB007sealing4.Items.Add("None / Open")
        AppMain.CB007sealing4.Items.Add("Mechanical Seal")
        AppMain.CB007sealing4.Items.Add("Single Mechanical Seal")
        AppMain.CB007sealing4.Items.Add("Double Mechanical Seal")
        AppMain.CB007sealing4.Items.Add("Stuffing Box")
        AppMain.CB007sealing4.Items.Add("3 Ring Stuffing Box")
        AppMain.CB007sealing4.Items.Add("6 Ring Stuffing Box")
        AppMain.CB007sealing4.Items.Add("Axial Shaft Seal")
        AppMain.CB007sealing4.Items.Add("Bellow Seal")
        AppMain.CB007sealing4.Items.Add("Cartridge Seal")
        AppMain.CB007sealing4.Items.Add("Dripless Seal")
        AppMain.CB007sealing4.Items.Add("Gas Barrier Seal")
        AppMain.CB007sealing4.Items.Add("Gland Packing Seal")
        AppMain.CB007sealing4.Items.Add("Labyrinth Seal")
        AppMain.CB007sealing4.Items.Add("Lip Seal")
        AppMain.CB007sealing4.Items.Add("Radial Shaft Seal")
        AppMain.CB007sealing4.Items.Add("Tandem Seal")

        ' The vessel tab's own sealing selector gets the same list as the four numbered combos.
        AppMain.CbSealingVesselTab.Items.Clear()
        AppMain.CbSealingVesselTab.Sorted = False
        AppMain.CbSealingVesselTab.DropDownStyle = ComboBoxStyle.DropDown
        AppMain.CbSealingVesselTab.Items.Add("None / Open")
        AppMain.CbSealingVesselTab.Items.Add("Mechanical Seal")
        AppMain.CbSealingVesselTab.Items.Add("Single Mechanical Seal")
        AppMain.CbSealingVesselTab.Items.Add("Double Mechanical Seal")
        AppMain.CbSealingVesselTab.Items.Add("Stuffing Box")
        AppMain.CbSealingVesselTab.Items.Add("3 Ring Stuffing Box")
        AppMain.CbSealingVesselTab.Items.Add("6 Ring Stuffing Box")
        AppMain.CbSealingVesselTab.Items.Add("Axial Shaft Seal")
        AppMain.CbSealingVesselTab.Items.Add("Bellow Seal")
        AppMain.CbSealingVesselTab.Items.Add("Cartridge Seal")
        AppMain.CbSealingVesselTab.Items.Add("Dripless Seal")
        AppMain.CbSealingVesselTab.Items.Add("Gas Barrier Seal")
        AppMain.CbSealingVesselTab.Items.Add("Gland Packing Seal")
        AppMain.CbSealingVesselTab.Items.Add("Labyrinth Seal")
        AppMain.CbSealingVesselTab.Items.Add("Lip Seal")
        AppMain.CbSealingVesselTab.Items.Add("Radial Shaft Seal")
        AppMain.CbSealingVesselTab.Items.Add("Tandem Seal")

        ' Restores the flag saved at entry, as the other Fill routines do.
        InputValuesAreBeingSetProgrammatically = IBASIPS
    End Sub
    ''' <summary>
    ''' Maps the stored bottom-style name of design DI to a short key. Head standards collapse to
    ''' ASME, DIN, Ellipse, Tori or Hemi; corner forms become Rounded, Fillets or Angled; names not
    ''' listed, such as Half Cylinder, give an empty string.
    ''' </summary>
    Public Function BottomShortName(DI As Integer) As String
        Dim bname As String
        bname = AllDataFunctionCalls.BottomStyle(DI)
        ' An empty stored style returns an empty key at once, without reaching the substring
        ' checks.
        If bname = "" Then Return ""
        ' These substring rewrites run in order and a later match wins. "2:1 Elliptical" becomes
        ' Ellipse, "ASME F&D (6%)" becomes ASME, and a name containing both ASME and Ellip ends up
        ' as Ellipse.
        If bname.Contains("ASME") Then bname = "ASME"
        If bname.Contains("DIN") Then bname = "DIN"
        If bname.Contains("Ellip") Then bname = "Ellipse"
        If bname.Contains("Angled") Then bname = "Angled"
        ' After the rewrites, the Select maps the remaining exact names. Anything unmatched falls
        ' through to Case Else and returns an empty string.
        Select Case bname
            Case "Angled Left to Right", "Angled Right to Left", "Angled Back to Front", "Angled Front to Back"
                Return "Angled"
            Case "Corner Fillets"
                Return "Fillets"
            Case "Rounded Corners"
                Return "Rounded"
            Case "None (Open)"
                Return "Open"
            Case "Flat", "Angled", "Conical", "Dish"
                Return bname
            Case "Ellips", "Ellipse", "Elliptical", "2:1 Elliptical", "2:1 Elliptical (alternate)"
                Return "Ellipse"
            Case "Torispherical"
                Return "Tori"
            Case "Hemi", "Hemispherical"
                Return "Hemi"
            Case "ASME", "ASME F&D (6%)", "ASME F&D (10%)", "ASME 80:10", "ASME 80:6"
                Return "ASME"
            Case "DIN", "DIN 28011", "DIN 28013"
                Return "DIN"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Does the same reduction for the top head as BottomShortName does for the bottom. It has no
    ''' Rounded or Fillets cases and accepts only the full Hemispherical name, so those bottom-only
    ''' forms return an empty string here.
    ''' </summary>
    Public Function TopShortName(DI As Integer) As String
        Dim tname As String
        tname = AllDataFunctionCalls.TopHeadStyle(DI)
        ' As with the bottom, an empty stored top style returns an empty key without further
        ' checks.
        If tname = "" Then Return ""
        If tname.Contains("ASME") Then tname = "ASME"
        If tname.Contains("DIN") Then tname = "DIN"
        If tname.Contains("Ellip") Then tname = "Ellipse"
        If tname.Contains("Angled") Then tname = "Angled"
        Select Case tname
            Case "Angled Left to Right", "Angled Right to Left", "Angled Back to Front", "Angled Front to Back"
                Return "Angled"
            Case "None (Open)"
                Return "Open"
            Case "Flat", "Angled", "Conical", "Dish"
                Return tname
            Case "Ellips", "Ellipse", "Elliptical", "2:1 Elliptical", "2:1 Elliptical (alternate)"
                Return "Ellipse"
            Case "Torispherical"
                Return "Tori"
            Case "Hemispherical"
                Return "Hemi"
            Case "ASME", "ASME F&D (6%)", "ASME F&D (10%)", "ASME 80:10", "ASME 80:6"
                Return "ASME"
            Case "DIN", "DIN 28011", "DIN 28013"
                Return "DIN"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Shows the active design's total volume. The value from TotalVesselVolume is formatted by
    ''' StringFromDouble and then passed through DecSepUI before it is written to the label.
    ''' </summary>
    Public Sub DisplayTotalVolume()
        AppMain.LblTotalVolumeValue.Text = DecSepUI(StringFromDouble(TotalVesselVolume(DsgnActive, True), 72))
    End Sub
    ''' <summary>
    ''' Scales the design table and its inputs by fscale. The two column widths add up to the table
    ''' width: at fscale 1.25 the table is 595 wide and the columns are CInt(291.55) = 292 and
    ''' CInt(303.45) = 303, which also sum to 595.
    ''' </summary>
    Public Sub SetVesselTlpColumnWidths(fscale As Double)
        AppMain.TlpVesselDesign.Width = CInt(476 * fscale)
        AppMain.TlpVesselDesign.ColumnStyles(0).Width = CInt(233.24 * fscale)
        AppMain.TlpVesselDesign.ColumnStyles(1).Width = CInt(242.76 * fscale)
        ' AutoSize is turned off first so the explicit heights set below are not replaced by each
        ' control's automatic sizing.
        AppMain.CB009vesselstyle.AutoSize = False
        AppMain.TB011vesseldiameter.AutoSize = False
        AppMain.TB012vesselwidth.AutoSize = False
        AppMain.TB011vesseldiameter2.AutoSize = False
        AppMain.TB010straightside.AutoSize = False
        AppMain.TB010straightside2.AutoSize = False
        AppMain.TB010straightside3.AutoSize = False
        AppMain.CB001bottomstyle.AutoSize = False
        AppMain.TB013bottomdepth.AutoSize = False
        AppMain.LB026bottomvolume2.AutoSize = False
        AppMain.CB002headstyle.AutoSize = False
        AppMain.TB014topheaddepth.AutoSize = False
        AppMain.LB029headvolume2.AutoSize = False
        AppMain.LblTotalVesselHeightValue.AutoSize = False
        AppMain.LblTotalVolumeValue.AutoSize = False
        AppMain.CbSealingVesselTab.AutoSize = False
        AppMain.CB010vesselmaterial.AutoSize = False
        AppMain.TB016wallthickness.AutoSize = False
        AppMain.TB017bottomthickness.AutoSize = False
        AppMain.CbWettedPartsVesselTab.AutoSize = False
        AppMain.TbVesselNote.AutoSize = False
        ' Input controls are 226 × 28 before scaling. At fscale 1.5 this becomes 339 × 42.
        AppMain.CB009vesselstyle.Size = New Size(CInt(226 * fscale), CInt(28 * fscale))
        AppMain.TB011vesseldiameter.Size = New Size(CInt(226 * fscale), CInt(28 * fscale))
        AppMain.TB012vesselwidth.Size = New Size(CInt(226 * fscale), CInt(28 * fscale))
        AppMain.TB011vesseldiameter2.Size = New Size(CInt(226 * fscale), CInt(28 * fscale))
        AppMain.TB010straightside.Size = New Size(CInt(226 * fscale), CInt(28 * fscale))
        AppMain.TB010straightside2.Size = New Size(CInt(226 * fscale), CInt(28 * fscale))
        AppMain.TB010straightside3.Size = New Size(CInt(226 * fscale), CInt(28 * fscale))
        AppMain.CB001bottomstyle.Size = New Size(CInt(226 * fscale), CInt(28 * fscale))
        AppMain.TB013bottomdepth.Size = New Size(CInt(226 * fscale), CInt(28 * fscale))
        ' Value labels are given height 26 instead of 28, so at fscale 1.5 they are 339 × 39.
        AppMain.LB026bottomvolume2.Size = New Size(CInt(226 * fscale), CInt(26 * fscale))
        AppMain.CB002headstyle.Size = New Size(CInt(226 * fscale), CInt(28 * fscale))
        AppMain.TB014topheaddepth.Size = New Size(CInt(226 * fscale), CInt(28 * fscale))
        AppMain.LB029headvolume2.Size = New Size(CInt(226 * fscale), CInt(26 * fscale))
        AppMain.LblTotalVesselHeightValue.Size = New Size(CInt(226 * fscale), CInt(26 * fscale))
        AppMain.LblTotalVolumeValue.Size = New Size(CInt(226 * fscale), CInt(26 * fscale))
        AppMain.CbSealingVesselTab.Size = New Size(CInt(226 * fscale), CInt(28 * fscale))
        AppMain.CB010vesselmaterial.Size = New Size(CInt(226 * fscale), CInt(28 * fscale))
        AppMain.TB016wallthickness.Size = New Size(CInt(226 * fscale), CInt(28 * fscale))
        AppMain.TB017bottomthickness.Size = New Size(CInt(226 * fscale), CInt(28 * fscale))
        AppMain.CbWettedPartsVesselTab.Size = New Size(CInt(226 * fscale), CInt(28 * fscale))
        ' The note box is sized like the other inputs, so it keeps the same width as the rest of
        ' the column.
        AppMain.TbVesselNote.Size = New Size(CInt(226 * fscale), CInt(28 * fscale))
    End Sub

End Module
