Partial Module CodeTabGuideEquipment

    ''' <summary>
    ''' Fills the equipment guide tab in a fixed order: category list, type list, placeholder
    ''' description, caption alignment, then the two pictures, their captions and the description
    ''' for the selected type. Each flag turns one stage on, and each later stage reads the
    ''' selection the earlier ones leave behind. Passing False, False, True redraws only the
    ''' pictures and texts for the type already selected. FillStyle True alone resets the category
    ''' to "Mixing Systems" but leaves the type list as it was.
    ''' </summary>
    Public Sub FillEquipmentList(FillStyle As Boolean, FillType As Boolean, FillImage As Boolean)

        ' TypeString is assigned and read only inside the image block.
        Dim TypeString As String
        ' Holds the flag's value from before this call, so the exit can put back exactly that
        ' value.
        Dim OldPopulatingState As Boolean

        'Mark the inputs as being set programmatically while the lists and images are filled, and restore the previous state at the end.
        OldPopulatingState = InputValuesAreBeingSetProgrammatically
        ' The flag is set before any Items.Clear or selection change, because those can raise
        ' SelectedIndexChanged on the ComboBox. A handler that reads this flag then sees those
        ' events as programmatic.
        InputValuesAreBeingSetProgrammatically = True

        ' Comparing a Boolean with True gives the same result as testing the flag on its own. The
        ' three flags are checked independently, so all eight combinations are accepted. For
        ' example, True, True, True rebuilds both lists, selects "Mixing Systems" and then shows
        ' the pictures and text for whatever FillTypeList puts first for that category.
        If FillStyle = True Then 'Various sub divisions listed throughout this region of code
            ' Cleared before adding, so repeated calls with FillStyle True always leave exactly
            ' these three categories.
            AppMain.CB_Style.Items.Clear()
            ' Entries appear in the order they are added, so "Mixing Systems" is index 0,
            ' "General" is index 1 and "Disk Turbine" is index 2. The selected entry is the value
            ' FillTypeList later receives, so a renamed entry reaches FillTypeList under its new
            ' text.
            AppMain.CB_Style.Items.Add("Mixing Systems")
            AppMain.CB_Style.Items.Add("General")
            ' Clearing and refilling the categories also drops the user's earlier choice. The
            ' selection set just after these adds always goes back to "Mixing Systems", not to the
            ' category chosen before the call, so a user looking at "General" is moved back to the
            ' first entry.
            AppMain.CB_Style.Items.Add("Disk Turbine")
            ' The string must match one of the three items just added. FillTypeList reads this
            ' selection when FillType is True in the same call.
            AppMain.CB_Style.SelectedItem = "Mixing Systems"
        End If

        ' This block does not depend on FillStyle. With FillStyle False it lists the types for the
        ' category the user already has. If no category is selected at all, CB_Style.SelectedItem
        ' is Nothing, and that Nothing is what FillTypeList receives.
        If FillType = True Then 'Various equipment diagrams listed throughout this region of code
            ' Clearing first means FillTypeList only has to add items. Without it, repeated calls
            ' would stack the types of several categories in one list.
            AppMain.CB_Type.Items.Clear()
            ' This receives the category selected by the block above, or the user's current
            ' category when FillStyle is False. The style block must run first. In the other
            ' order, the types of the previous category would be listed.
            FillTypeList(AppMain.CB_Style.SelectedItem)
            ' FillTypeList must add at least one item for the current category. With an empty
            ' list, setting SelectedIndex to 0 throws ArgumentOutOfRangeException. Selecting the
            ' first entry makes it the type the image block below shows, because that block reads
            ' CB_Type.SelectedItem.
            AppMain.CB_Type.SelectedIndex = 0
        End If

        ' This is the placeholder description: "#" followed by the selected type name, so
        ' "Sealing" gives "#Sealing". With nothing selected, the text is just "#". It is set after
        ' the type block so that it names the newly selected type. It stays on screen when
        ' FillImage is False or when the chosen branch rebuilds the same placeholder.
        AppMain.EquipmentDesc.Text = "#" & CStr(AppMain.CB_Type.SelectedItem)

        ' Set on every call whatever the flags, so captions stay centred under their pictures even
        ' when only the lists are rebuilt.
        AppMain.EquipmentLabel.TextAlign = ContentAlignment.MiddleCenter
        ' Setting Text in the branches below never touches TextAlign. The centring set here
        ' therefore applies to every caption the image block writes, including empty ones, until
        ' other code changes the alignment.
        AppMain.EquipmentLabel2.TextAlign = ContentAlignment.MiddleCenter

        ' With FillImage False, the pictures and captions keep whatever the last image fill set,
        ' while the description has already been reset to the placeholder.
        If FillImage = True Then 'Various equipment diagrams listed throughout this region of code
            ' Trim strips only leading and trailing spaces, so " Anchor " still matches Case
            ' "Anchor", but spaces inside a name must match exactly. The Case labels below are
            ' compared as exact text, so each one must stay identical to a string FillTypeList
            ' puts into CB_Type. A label that drifts by one character sends that type to Case
            ' Else, which shows blank pictures. Under binary comparison, the Visual Basic default,
            ' letter case counts. That is why some names are listed in two casings, such as
            ' "Gasjet" and "GasJet" or "InterMig" and "Intermig".
            TypeString = Trim(AppMain.CB_Type.SelectedItem)

            ' Only the first Case containing the selected text runs. Each label must appear in one
            ' Case only, because a copy of a label in a later Case is never reached. Every branch
            ' sets both pictures, both captions and the description. Any one of the five left
            ' unset would keep the image or text of the type shown before.
            Select Case TypeString

                ' Same two pictures as the "Aerators" / "Surface Aerator" branch further down,
                ' with different captions and description. The branches are separate copies, so an
                ' edit to one is not carried over to the other.
                Case "A245 / R335 (Aerators)", "Aerator Disk", "Aerator Pitched"
                    ' Only BackgroundImage is assigned to the two picture controls in this method,
                    ' and BackgroundImageLayout is never set. Each sprite is therefore drawn with
                    ' whatever layout the picture control already has. The three labels of this
                    ' branch share one pair of captions, so choosing the disk or the pitched
                    ' variant still names both aerators under the pictures.
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA245.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbR335.BackgroundImage
                    AppMain.EquipmentLabel.Text = "A245 surface aerator. Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = "R335 aerator"
                    AppMain.EquipmentDesc.Text = "These impellers are intended to provide surface aeration in waste water treatment plants."

                ' Shares the first picture with the branch above. The PbR335 picture here comes
                ' from KM_Sprites_Manufacturer_L, not KM_Sprites_3D_DiskTurbines.
                Case "AF-245", "RF-335"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA245.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_L.PbR335.BackgroundImage
                    AppMain.EquipmentLabel.Text = "AF-245 surface aerator. Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = "RF-335 aerator"
                    ' This description is a word-for-word copy of the one in the branch above. A
                    ' wording change made there does not reach this branch, and the reverse is
                    ' also true.
                    AppMain.EquipmentDesc.Text = "These impellers are intended to provide surface aeration in waste water treatment plants."

                ' Same pictures and captions as the next branch; only the description differs.
                Case "AF-310 and AF-510"
                    ' The combined label contains the word "and", and it is compared as one whole
                    ' string. It only matches a list entry written exactly this way. A list entry
                    ' of "AF-310" on its own is not listed in any Case, so it shows the Case Else
                    ' blanks and the placeholder "#AF-310".
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA310A.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbHFN2bl.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise: down pumping"
                    ' The second picture has no caption of its own here, so assigning an empty
                    ' string is what removes the caption the previously shown type left under that
                    ' picture.
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Narrow blade hydrofoil impellers. Recommended for low viscosity blending and solid suspension applications. Blade shape is similar for all variations but blade angle and power number vary."

                ' Seven labels, with and without spaces around the slash and with the suffixed
                ' variants, all lead to this one branch.
                Case "A310 / A510", "A310", "A510", "A310/A510", "A510E12", "A510E22", "A510E32"
                    ' A label that differs only in its spacing is not among the seven labels and
                    ' falls to Case Else. One example is a slash with a space on one side only.
                    ' Trim cannot help in that case, because it removes spaces only at the two
                    ' ends of the text.
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA310A.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbHFN2bl.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise: down pumping"
                    ' The centred alignment set before the Select still applies, so this empty
                    ' caption simply shows nothing under the second picture.
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "The A310 was the first true hydrofoil impeller. Recommended for low viscosity blending and solid suspension applications. The A510 has a similar blade shape but comes with different blade angles."

                ' Pictures are shared with "AF-315 and AF-345". The second picture, PbIsoA315Up,
                ' is also used by "Hydrofoil - Wide".
                Case "A315 / A345", "A315", "A345", "A315/A345"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA315Dn.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA315Up.BackgroundImage
                    AppMain.EquipmentLabel.Text = "A315. Clockwise: down pumping"
                    AppMain.EquipmentLabel2.Text = "A345. Clockwise: up pumping"
                    ' The dash in this description is a non-ASCII character. The same character
                    ' appears in the AF branch below, so both texts depend on the source file's
                    ' encoding keeping it.
                    AppMain.EquipmentDesc.Text = "High solidity hydrofoil design recommended for gas–liquid dispersion and mass transfer applications."

                ' Only this exact combined label reaches the branch. Neither AF name on its own is
                ' listed in any Case, so either one would show blank pictures and a "#"
                ' placeholder.
                Case "AF-315 and AF-345"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA315Dn.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA315Up.BackgroundImage
                    ' The captions here carry the AF names. The pictures are shared with the
                    ' branch above, but the caption texts are separate literals, so each branch
                    ' must be edited on its own.
                    AppMain.EquipmentLabel.Text = "AF-315. Clockwise: down pumping"
                    AppMain.EquipmentLabel2.Text = "AF-345. Clockwise: up pumping"
                    AppMain.EquipmentDesc.Text = "High solidity hydrofoil design recommended for gas–liquid dispersion and mass transfer applications."

                ' Pictures are shared with "AF-320 and AF-340". PbIsoA320Dn is also the first
                ' picture of "Hydrofoil - Wide".
                Case "A320 / A340", "A320/A340", "A320", "A340"
                    ' The control on the next line is written with an upper-case PB prefix, while
                    ' this one uses Pb. Visual Basic resolves identifiers without regard to letter
                    ' case, so the difference in capitals has no effect on which control is read.
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA320Dn.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_L.PBIsoA320Up.BackgroundImage
                    AppMain.EquipmentLabel.Text = "A320. Clockwise: down pumping"
                    AppMain.EquipmentLabel2.Text = "A340. Clockwise: up pumping"
                    AppMain.EquipmentDesc.Text = "High solidity hydrofoil design recommended for high viscosity blending applications."

                ' As with the AF-315 pair, only the combined label is listed. "AF-320" or "AF-340"
                ' on its own would fall to Case Else and show the placeholder.
                Case "AF-320 and AF-340"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA320Dn.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_L.PBIsoA320Up.BackgroundImage
                    AppMain.EquipmentLabel.Text = "AF-320. Clockwise: down pumping"
                    AppMain.EquipmentLabel2.Text = "AF-340. Clockwise: up pumping"
                    AppMain.EquipmentDesc.Text = "High solidity hydrofoil design recommended for high viscosity blending applications."

                ' This branch, "AF-333" and "Clean Edge" use the same two pictures and the same
                ' description. Only the first caption differs. The description is copied into
                ' each, so a change must be made three times.
                Case "A333 Clean Edge"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_L.PbR333.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_L.PbA333Bl3.BackgroundImage
                    AppMain.EquipmentLabel.Text = "A333 Clean Edge. Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "This impeller is for low viscosity applications where a ragless impeller is required. The Clean Edge is intended to remain free of fibrous debris."

                ' This label reaches the clean edge pictures through its own Case, separate from
                ' the two neighbouring branches. A list entry that adds " Clean Edge" after the AF
                ' code is not listed and would show blank pictures.
                Case "AF-333"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_L.PbR333.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_L.PbA333Bl3.BackgroundImage
                    AppMain.EquipmentLabel.Text = "AF-333 Clean Edge. Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "This impeller is for low viscosity applications where a ragless impeller is required. The Clean Edge is intended to remain free of fibrous debris."

                Case "Clean Edge"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_L.PbR333.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_L.PbA333Bl3.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clean Edge impeller. Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "This impeller is for low viscosity applications where a ragless impeller is required. The Clean Edge is intended to remain free of fibrous debris."

                ' Same pictures as "AF-6000 and AF-6100". "Hydrofoil - WingTip" reuses the first
                ' picture with a different second one.
                Case "A6000 / A6100", "A6000", "A6100", "A6000/A6100"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA6000.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA6100.BackgroundImage
                    AppMain.EquipmentLabel.Text = "A6000. Clockwise: down pumping"
                    AppMain.EquipmentLabel2.Text = "A6100. Clockwise: down pumping"
                    AppMain.EquipmentDesc.Text = "Composite narrow-blade hydrofoil impeller. The A6000 has blade tips, the A6100 does not. The composite material is suitable for certain corrosive applications."


                ' The label's spacing and capitals must match exactly. A list entry such as
                ' "Hydrofoil - Wingtip", with a lower-case t, would not reach this branch and
                ' would show the Case Else blanks.
                Case "Hydrofoil - WingTip"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA6000.BackgroundImage
                    ' Unlike the pair of branches around it, this branch captions only the first
                    ' picture. The empty second caption leaves the flat view unlabelled.
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_L.PbA6000.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise: down pumping"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Narrow-blade hydrofoil impeller with wing tips. May be manufactured from composite materials that are suitable for certain corrosive applications."

                ' The captions and the description name the AF types. The branch further up that
                ' shows the same pictures keeps its own separate wording, so text edits are not
                ' carried across.
                Case "AF-6000 and AF-6100"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA6000.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA6100.BackgroundImage
                    AppMain.EquipmentLabel.Text = "AF-6000. Clockwise: down pumping"
                    AppMain.EquipmentLabel2.Text = "AF-6100. Clockwise: down pumping"
                    AppMain.EquipmentDesc.Text = "Composite narrow-blade hydrofoil impeller. The AF-6000 has blade tips, the AF-6100 does not. The composite material is suitable for certain corrosive applications."

                ' The first picture is also used by the "Gasjet" branch, paired there with a
                ' different second picture.
                Case "Air Inducer"
                    ' Each caption names a different inducer, one for each picture, and neither
                    ' caption states a rotation direction. This differs from the gas inducer
                    ' branch further down, which captions only the first picture with a rotation.
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_E.PbIsoGasInducer.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D.PbIsoPipeAerator.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Advanced design air inducer"
                    AppMain.EquipmentLabel2.Text = "Basic hollow pipe air inducer"
                    AppMain.EquipmentDesc.Text = "Used in combination with a hollow shaft to draw gas from the head space into the fluid."

                ' Both pictures come from KM_Sprites_Viscous. The first caption gives the rotation
                ' rule for the anchor without a top bar, while the second caption only names the
                ' variant drawn next to it.
                Case "Anchor"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Viscous.PbAnchorNoTopBar.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Viscous.PbAnchor.BackgroundImage
                    AppMain.EquipmentLabel.Text = "No preferred rotation direction"
                    AppMain.EquipmentLabel2.Text = "Anchor with top bar"
                    AppMain.EquipmentDesc.Text = "Typical use: heat transfer in viscous media at Reynolds numbers between 50 and 500."

                ' The two pictures come from different holders: KM_Sprites_3D_GlassLined supplies
                ' the first and KM_Sprites_3D the second. Each caption gives the pumping direction
                ' for both rotations. The three-blade and two-blade captions state opposite
                ' directions for the same clockwise rotation.
                Case "Angled Blades"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_GlassLined.PbGlPBT3arms.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D.PbIsoGLPBT2armsCCW.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Three Blades. Clockwise: down pumping. Counter clockwise: up"
                    AppMain.EquipmentLabel2.Text = "Two Blades. Clockwise: up pumping. Counter clockwise: down"
                    AppMain.EquipmentDesc.Text = "Pitched blades attached to the hub with pipes instead of directly. Same applications as glass lined pitched blade impellers."

                ' Only the first caption states a direction. The second caption just names the
                ' combined helix and auger arrangement shown in the second picture.
                Case "Auger"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Viscous.PbAuger.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Viscous.PbDblHelixAuger.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise: down pumping"
                    AppMain.EquipmentLabel2.Text = "Double flight helix with auger"
                    AppMain.EquipmentDesc.Text = "Used for shear sensitive blending applications, often in combination with a helical ribbon impeller."

                ' Both pictures come from KM_Sprites_Baffles, and each caption names four baffle
                ' styles. A replacement picture that shows a different set of baffles therefore
                ' needs its caption rewritten with it.
                Case "Baffles"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Baffles.PbBafflesLeft4.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Baffles.PbBafflesRight4.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Flat baffle, pipe baffle / dip tube, D-style baffle, and h-style baffle"
                    AppMain.EquipmentLabel2.Text = "Fin baffle, Concave / C-style baffle, flattened pipe / beavertail baffle, and finger baffle"
                    AppMain.EquipmentDesc.Text = "Baffles are used to improve top to bottom blending by converting rotation into axial flow."

                ' Shares the first picture and the full description text with "BT-6". The second
                ' pictures come from different sprite holders.
                Case "Bakker", "RF-BT6"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_DiskTurbines.Pb3DBakker.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbBT6CCW.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = "Counter clockwise rotation"
                    AppMain.EquipmentDesc.Text = "Vertically asymmetric, deep concave blades. Used for the most demanding gas dispersion applications such as fermentation."


                ' Only one picture. The blank sprite clears the second picture, so the image from
                ' the previously shown type does not stay next to this one.
                Case "Banana Blade"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_MiscImpellers.PbBananaHorizontal.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Long, narrow, shallow angle hydrofoil blades. Typically mounted on horizontal shafts and used in water-treatment applications."

                ' The 3D view comes from KM_Sprites_3D_DiskTurbines and the flat view from
                ' KM_Sprites. The sawtooth and dissolver branches further down use the same
                ' pairing of holders.
                Case "Bar Turbine"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoDisperserBarTurbine.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbDisperserBar.BackgroundImage
                    AppMain.EquipmentLabel.Text = "No preferred rotation direction"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Cheap, high shear impeller for liquid-liquid dispersion."

                ' Same output as Case Else: blank pictures, empty captions and the "#"
                ' placeholder, for example "#Bottom Drain". The "Dip Tube", "Sealing" and "Shaft
                ' Steady Bearing" branches below do the same.
                Case "Bottom Drain"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    ' Rebuilds the same placeholder that was set before the Select, so the
                    ' description does not change here.
                    AppMain.EquipmentDesc.Text = "#" & CStr(AppMain.CB_Type.SelectedItem)

                ' Both pictures come from KM_Sprites_Vessels. They are captioned as a 3D view and
                ' a side view of the same arrangement, the same pattern the horizontal, conical
                ' and multilevel vessel branches follow.
                Case "Bottom Entering"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Vessels.PbIsoBottomEntering.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Vessels.TLVbottomEntering.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Bottom entering - 3D view"
                    AppMain.EquipmentLabel2.Text = "Bottom entering - side view"
                    AppMain.EquipmentDesc.Text = "One of the reasons to use a bottom entering shaft is that it keeps the motor and gear drive easily accessible from the ground. No support structure above the vessel is required."

                ' The blank sprite fills the second picture and both captions are emptied. Only
                ' the single 3D picture and the description are shown for this type.
                Case "Bottom Magnetic Mixer"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PbIsoMagneticImpeller.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Magnetic driven bottom-mounted so that no sealing is required. Used in sterile and sanitary applications."

                ' This label shows a clockwise view from KM_Sprites and leaves the second caption
                ' empty. The branch that shares its first picture and description instead shows a
                ' counter clockwise view from KM_Sprites_3D_DiskTurbines with two captions.
                Case "BT-6"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_DiskTurbines.Pb3DBakker.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbBT6.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Vertically asymmetric, deep concave blades. Used for the most demanding gas dispersion applications such as fermentation."

                ' The 3D view comes from KM_Sprites_3D and the top view from KM_Sprites. Only the
                ' first picture is captioned.
                Case "Brumagin"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.Brumagin3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.BrumaginTopView.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "The Brumagin impeller has angled vanes on thin arms."

                ' Same two pictures as "R130". The two descriptions differ only in the opening
                ' sentence.
                Case "CD-6"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoSmith.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbSmith.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Chemineer's version of the Smith turbine. Disk turbine with concave blades. Blades are semi-circular (180 degrees curvature). Used for gas dispersion at intermediate and high gas flows."

                ' Both pictures are blank, but unlike Case Else this branch supplies a real
                ' description. "Smoothline" below does the same.
                Case "Chevron"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Flat plate mixer, usually installed close to the bottom drain to maintain mixing as the vessel is emptied."

                ' Both pictures come from KM_Sprites_Viscous and neither is captioned. The
                ' description alone explains the coaxial arrangement shown.
                Case "Coaxial Shafts"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Viscous.PbCoaxialHelix.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Viscous.PbCoaxialHelixB.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Coaxial shafts may be used to have multiple centered impellers run at different speeds. One shaft may be hollow, with a second shaft running at another speed. "

                ' "Reversible" is matched here as well and shows the same pictures.
                Case "Combijet", "Combi Blade", "Reversible"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoCombiJet.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoCombiSideView.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: down pumping"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Provides a mixed radial / axial flow pattern depending on the rotation direction in combination with high local shear rates."

                ' The pair is captioned clockwise first and counter clockwise second, which
                ' matches the CCW ending of the second control's name.
                Case "Concave Blades"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoGlDiskConcave.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoGlDiskConcaveCCW.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = "Counter clockwise rotation"
                    AppMain.EquipmentDesc.Text = "Used for gas dispersion in low to medium viscosity fluids."

                ' "Counter Flow" with a space and "Counterflow" without are both accepted; list
                ' entries in either spelling reach this branch.
                Case "Counter Flow", "Counterflow", "Counterflow Wide"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PbIsoCounterflow1.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D.PbTwoCounter1.BackgroundImage
                    ' This first caption is written identically in the four counterflow branches.
                    ' The second caption, about staggered mounting, repeats in three of them.
                    ' Changing either wording means editing each copy.
                    AppMain.EquipmentLabel.Text = "Clockwise: center down, outside up"
                    AppMain.EquipmentLabel2.Text = "Impellers are mounted staggered"
                    AppMain.EquipmentDesc.Text = "Different pumping directions at the center and the tip. Typically used for transitional flow applications, where the viscosity and flow regime change substantially during the process. Similar to the Counterflow MK1 but with a wider outer blade"

                ' The second label has two spaces after the hyphen. It matches only a list entry
                ' written with those same two spaces, since Trim does not touch inner spaces.
                Case "Counterflow MK1", "Counter Flow -  1 Blade Tip", "CounterflowTip1"
                    ' Matching uses the whole string. So "Counterflow MK1" reaches this branch,
                    ' while "Counterflow MK1 and MK2", which begins with the same words, reaches
                    ' the combined branch further down.
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoMig3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbMig.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise: center down, outside up"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Different pumping directions at the center and the tip. Typically used for transitional flow applications, where the viscosity and flow regime change substantially during the process. MK1 (shown here) has a single outer blade. MK2 has a double outer blade"

                ' Identical to the next branch in pictures, captions and description. Both need
                ' the same edits.
                Case "Counterflow MK2", "CounterflowTip2"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PbIsoCounterflow2.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D.PbTwoCounter2.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise: center down, outside up"
                    AppMain.EquipmentLabel2.Text = "Impellers are mounted staggered"
                    AppMain.EquipmentDesc.Text = "Different pumping directions at the center and the tip. Typically used for transitional flow applications, where the viscosity and flow regime change substantially during the process. MK1 has a single outer blade. MK2 (shown here) has a double outer blade"

                ' The combined MK1 and MK2 label shows the MK2 pictures and the description that
                ' marks MK2 as the one shown, not the MK1 text.
                Case "Counterflow MK1 and MK2", "Counter Flow - 2 Blade Tips"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PbIsoCounterflow2.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D.PbTwoCounter2.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise: center down, outside up"
                    AppMain.EquipmentLabel2.Text = "Impellers are mounted staggered"
                    AppMain.EquipmentDesc.Text = "Different pumping directions at the center and the tip. Typically used for transitional flow applications, where the viscosity and flow regime change substantially during the process. MK1 has a single outer blade. MK2 (shown here) has a double outer blade"

                ' Its first picture is also the "R510 disperser" picture in the "R500" branch.
                Case "Cowles", "Cowles Blade"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoDisperserCowles.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbDisperserCowles.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "High-speed, high-shear liquid dispersion impeller."

                ' The 3D view comes from KM_Sprites_3D and the side view from KM_Sprites. The
                ' empty second caption leaves the side view unlabelled.
                Case "Cup Blade"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.CupBlade3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.CupBladeSideView.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Open, cup style blades mounted on thin arms"

                ' Singular and plural names are different labels. "Curved Blade" uses
                ' KM_Sprites_3D and KM_Sprites. "Curved Blades" uses a clockwise and counter
                ' clockwise pair from KM_Sprites_3D_GlassLined. The same split applies to "Pitched
                ' Blade" / "Pitched Blades" and "Vertical Blade" / "Vertical Blades".
                Case "Curved Blade"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PbIsoCBT.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbCBT.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Six blades. Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Used for intermediate viscosity media such as oils: blending, homogenization, and heat transfer."

                ' The description repeats the singular branch's text word for word. The two stay
                ' the same only if both are edited together.
                Case "Curved Blades"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_GlassLined.PbIsoGLCBT4.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D_GlassLined.PbIsoGLCBT4CCW.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = "Counter clockwise rotation"
                    AppMain.EquipmentDesc.Text = "Used for intermediate viscosity media such as oils: blending, homogenization, and heat transfer."

                ' All four vessel labels start with "Cylindrical - ". Trim does not touch the
                ' spaces around the hyphen, so a list entry written without those spaces would
                ' fall to Case Else and show the placeholder.
                Case "Cylindrical - Horizontal"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Vessels.PbHorizontalVessel.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Vessels.PbHorizontalSideView.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Horizontal vessel - 3D view"
                    AppMain.EquipmentLabel2.Text = "Horizontal vessel - side view"
                    AppMain.EquipmentDesc.Text = "A horizontal vessel with three impellers is shown. "

                ' The captions are set in the reverse order here. Order within a branch has no
                ' effect, because all five values are set before the refresh after the Select.
                Case "Cylindrical - Vertical"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Vessels.PbIsoVesselCylindrical.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentLabel.Text = "Hydrofoil impellers and flat baffles"
                    AppMain.EquipmentDesc.Text = "Vertical cylindrical vessels are most common. The vessels shown here have single, vertical, centered shafts."

                ' The captions pair a 3D view with a side view, both taken from
                ' KM_Sprites_Vessels, as in the horizontal and multilevel vessel branches.
                Case "Cylindrical - Conical"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Vessels.PbConicalVessel.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Vessels.PbConicalSideView.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Conical vessel - 3D view"
                    AppMain.EquipmentLabel2.Text = "Conical vessel - side view"
                    AppMain.EquipmentDesc.Text = "Conical vessels are sometimes used to make it easier to keep the contents mixed while draining."

                ' The side view control uses the same TLV abbreviation as the second picture of
                ' the bottom entering branch. Both controls come from KM_Sprites_Vessels.
                Case "Cylindrical - Multilevel"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Vessels.PbThreeLevelVessel.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Vessels.PbTLVsideView.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Multilevel vessel - 3D view"
                    AppMain.EquipmentLabel2.Text = "Multilevel vessel - side view"
                    AppMain.EquipmentDesc.Text = "A multilevel vessel consists of an upper and a lower cylindrical level, connected by a conical section."

                ' Three names share one clockwise / counter clockwise pair of pictures.
                Case "Deep Concave", "Gasfoil", "Diskless Concave"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PbGasfoil.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D.PbGasfoilCCW.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = "Counter clockwise rotation"
                    AppMain.EquipmentDesc.Text = "Gas dispersion at low and intermediate flow rates"

                ' Worked case: a list entry of " Dip Tube" with a leading space still lands here
                ' after Trim. The placeholder is rebuilt from the untrimmed selection, though, so
                ' the description reads "# Dip Tube", with the space kept after the "#".
                Case "Dip Tube"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "#" & CStr(AppMain.CB_Type.SelectedItem)

                ' The second control's name starts with Pg, not Pb, so a search of the sprite
                ' controls by a Pb prefix will not find it.
                Case "Disk Flat Blades"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbGlDisk3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D_DiskTurbines.PgGLDiskFlatB.BackgroundImage
                    AppMain.EquipmentLabel.Text = "No preferred rotation direction"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Used for gas dispersion at low flow rates."

                ' Two labels share pictures from KM_Sprites_Manufacturer_C and KM_Sprites, and
                ' both captions are emptied.
                Case "Disperser", "Disk Disperser"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_C.PbIsoDisperserCS4.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbDisperserCS4.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Liquid-liquid dispersion and droplet breakup."

                ' Both captions are empty, so the two views of this impeller are explained only by
                ' the description.
                Case "Dissolver"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_DiskTurbines.Dissolver3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.DissolverSideView.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "A high shear impeller for dissolving, breaking up agglomerates, or creating emulsions."

                ' Both pictures are 3D views from KM_Sprites_Vessels, the second a closer view.
                ' The second caption calls it a top view.
                Case "Draft Tube"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Vessels.PbIsoDraftTube.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Vessels.PbIsoDraftTubeZoom.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Draft tube - 3D view"
                    AppMain.EquipmentLabel2.Text = "Draft tube - top view"
                    AppMain.EquipmentDesc.Text = "Draft tubes may be used to help increase top-to-bottom circulation in tall vessels."

                ' Only a single picture is shown. The description also names the segment impeller,
                ' but no Case label of that name is listed. A list entry with that name would
                ' therefore fall to Case Else.
                Case "Elephant Ear"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_MiscImpellers.PbSegment3Dsmall.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Wide blade axial flow impeller. The blades are cut out of flat plates and have no curvature. This makes them a cheaper alternative to wide blade hydrofoil impellers. These are sometimes also called segment impellers, as the outside curve of the blade is a circle segment."

                ' Three labels share these pictures. Both captions read "Clockwise rotation", one
                ' under each view of the same impeller.
                Case "EPOX-R", "VRTC", "Vertical Curve"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoEpoxR3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoEpoxRSide.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = "Clockwise rotation"
                    AppMain.EquipmentDesc.Text = "A reduced wear impeller for use in pressure oxidation autoclaves (hydrometallurgy)."

                ' The pair comes from KM_Sprites_3D_GlassLined and follows the
                ' clockwise-then-counter-clockwise caption order used by the other glass lined
                ' rotation pairs.
                Case "Foam Breaker"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_GlassLined.PbIsoFoamBreaker.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D_GlassLined.PbIsoFoamBreakerCCW.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = "Counter clockwise rotation"
                    AppMain.EquipmentDesc.Text = "Break up foam in the head space."

                ' Both pictures come from KM_Sprites_MiscImpellers and neither is captioned, so
                ' the description carries all the text for this type.
                Case "Foam Raker"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_MiscImpellers.PbFoamRaker3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_MiscImpellers.PbFoamRakerSide.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Break up foam in the head space. Patent No. US 8,864,880 B2 (Oct. 2014) by Ralletra et al."

                ' This branch sits among the foam branches, not in alphabetical order. Position
                ' has no effect on which branch runs, because each label appears only once, but a
                ' search by alphabet will not find it here. Its two captions distinguish the
                ' curved and straight blade pictures.
                Case "Slinger"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_MiscImpellers.PbSlingerCurved3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_MiscImpellers.PbSlingerStraight3D.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Curved blades"
                    AppMain.EquipmentLabel2.Text = "Straight blades"
                    AppMain.EquipmentDesc.Text = "A slinger is used in the head space to distribute material added from the top over the liquid surface. For curved blades, see Patent Application Pub. No. US 2011/0144384 A1 (Jun. 2011) by Varga et al."

                ' Picture2 is assigned before Picture here. As in every branch, the order does not
                ' matter, because both are set before the refresh.
                Case "Frame", "Gate", "Frame and Gate"
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Viscous.Gate3D.BackgroundImage
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Viscous.PbFrame.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Frame"
                    AppMain.EquipmentLabel2.Text = "Gate"
                    AppMain.EquipmentDesc.Text = "Blending at intermediate to high viscosities."

                ' Both "Gasjet" and "GasJet" are listed because labels are compared with letter
                ' case.
                Case "Gasjet", "GasJet", "Gas Inducer"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_E.PbIsoGasInducer.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbAirInducer.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Provides gas induction through a hollow shaft. "

                ' PbIsoHE3 also appears as the second picture in the two hydrofoil overview
                ' branches.
                Case "HE-3", "AF-HE3"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_C.PbIsoHE3.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_C.PbHE32bl.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation:pumping down"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Narrow blade, high-efficiency impeller. Blade manufactured with a single bend. Suitable for blending, turbulent heat transfer, and solids suspension."

                ' "Heat Exchangers" and "Heat Exchangers (1/2)" both show the first page, and
                ' "(2/2)" has its own branch with other pictures. The page suffix is part of the
                ' label, so each form must be listed.
                Case "Heat Exchangers", "Heat Exchangers (1/2)"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Vessels.PbExternalCoils.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Vessels.PbHelixHeatX.BackgroundImage
                    AppMain.EquipmentLabel.Text = "External jacket with helical coils"
                    AppMain.EquipmentLabel2.Text = "Internal helical heat exchanger coils"
                    AppMain.EquipmentDesc.Text = "Different types of heat exchangers are available. An external jacket with helical coils and a set of internal helical heat exchanger coils are shown."

                ' Only the exact "(2/2)" form reaches this page. A suffix written another way, for
                ' example with a space after the slash, is not listed and shows blank pictures
                ' with the "#" placeholder.
                Case "Heat Exchangers (2/2)"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Vessels.PbHeatScrews.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Vessels.PbVerticalCoils.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Screw heat exchanger coils"
                    AppMain.EquipmentLabel2.Text = "Vertical heat exchanger pipes"
                    AppMain.EquipmentDesc.Text = "Different types of heat exchangers are available. Internal screw heat exchanger coils and vertical heat exchanger pipes are shown."

                ' For the same clockwise rotation, the two captions give opposite directions at
                ' the wall: one for the single flight picture and one for the double flight
                ' picture.
                Case "Helical Ribbon"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Viscous.PbIsoHelixSingle.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Viscous.PbDoubleHelix.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Single flight helix. Clockwise: down at wall."
                    AppMain.EquipmentLabel2.Text = "Double flight helix. Clockwise: up at wall."
                    AppMain.EquipmentDesc.Text = "Used for blending and heat transfer in viscous media: typically for viscosities > 50 Pa-s or Reynolds numbers < 100."

                ' Three labels share these pictures. Two of them differ only in letter case, and
                ' both must be listed because the comparison is case-sensitive.
                Case "High Shear", "ChemShear", "Chemshear"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_C.PbDisperserCS1.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbDisperserCS1.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Narrow blade, high-shear turbine. Used for liquid-liquid dispersion, solid dispersion and breakup, and to create local zones of high shear."

                ' Same pictures and captions as the next branch; this description adds the
                ' extra-efficiency definition.
                Case "Hydrofoil, High-Efficiency, and Extra-Efficiency"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PbHFrolled3bl3D30deg.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_C.PbIsoHE3.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Hydrofoil: blades with smooth curve"
                    AppMain.EquipmentLabel2.Text = "High-efficiency: blades with a clearly visible bend"
                    AppMain.EquipmentDesc.Text = "In FenviNo nomenclature a hydrofoil impeller has blades with a smooth curvature. Typically these are rolled, stamped, or cast. A high-efficiency impeller has blades that show one distinct bend. Pumping efficiency is usually slightly less than that of a hydrofoil. An extra-efficiency impeller has blades that show two or more distinct bends and pumping efficiency is usually close to that of a hydrofoil."

                Case "Hydrofoil and High-Efficiency"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PbHFrolled3bl3D30deg.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_C.PbIsoHE3.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Hydrofoil: blades with smooth curve"
                    AppMain.EquipmentLabel2.Text = "High-efficiency: blades with a clearly visible bend"
                    ' This description differs from the one above: it says "a distinct bend" and
                    ' leaves out the extra-efficiency sentence. Each copy must be maintained
                    ' separately.
                    AppMain.EquipmentDesc.Text = "In FenviNo nomenclature a hydrofoil impeller has blades with a smooth curvature. Typically these are rolled, stamped, or cast. A high-efficiency impeller has blades that show a distinct bend. Pumping efficiency is usually slightly less than that of a hydrofoil. "

                ' Each hydrofoil width can be reached by a long "Hydrofoil - " label and a short
                ' "HFoil-" label. The short forms contain no spaces, so a list entry of "HFoil -
                ' Medium" would fall to Case Else.
                Case "Hydrofoil - Medium", "HFoil-Medium"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PBHFM3bl3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbHFM2bl.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Three blades. Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Medium-width blade, hydrofoil impeller. Recommended for low to medium viscosity blending and solid suspension applications."

                ' The first picture is shared with "Jetfoil" and the two hydrofoil overview
                ' branches.
                Case "Hydrofoil - Narrow", "HFoil-Narrow"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PbHFrolled3bl3D30deg.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D.PbHFN4blUp.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Three blades. Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = "Four blades. Clockwise rotation:pumping up"
                    AppMain.EquipmentDesc.Text = "Narrow-blade, hydrofoil impeller. Recommended for low viscosity blending and solid suspension applications."

                ' Combines the down-pumping picture of the A320 branches with the up-pumping
                ' picture of the A315 branches.
                Case "Hydrofoil - Wide", "HFoil-Wide"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA320Dn.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA315Up.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Three blades. Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = "Four blades. Clockwise rotation: pumping up"
                    AppMain.EquipmentDesc.Text = "Wide-blade, hydrofoil impeller. Recommended for medium to high viscosity blending and solid suspension applications. In up-pumping mode also suitable for gas dispersion."

                ' The short form abbreviates the width as X-Wide. A spelled-out short form is not
                ' listed and would show the Case Else blanks.
                Case "Hydrofoil - Extra Wide", "HFoil-X-Wide"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PbIsoHFWide3bl.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D.PbHfXwideUp.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = "Clockwise rotation: pumping up"
                    AppMain.EquipmentDesc.Text = "Extra-wide blade, hydrofoil impeller. Recommended for side entering applications with viscous materials, such as paper pulp."

                ' Both pictures come from KM_Sprites_3D_GlassLined. As the captions state, both
                ' pump down, one for each rotation direction.
                Case "Hydrofoil Blades", "Hydrofoil GL"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_GlassLined.PbIsoGLHF4blDn.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D_GlassLined.PbIsoGLHF4blCCWDn.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = "Counter clockwise rotation: pumping down"
                    AppMain.EquipmentDesc.Text = "Used for low viscosity blending, homogenization, solids suspension, crystallization, and heat transfer."

                ' Uses the second picture of the "Counterflow MK2" branches as its first.
                Case "InterMig", "Intermig", "InterMig and Mig"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PbTwoCounter2.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbCounterFlow2.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = "Side view"
                    AppMain.EquipmentDesc.Text = "A counterflow impeller with the inner and outer sections of the impeller blades pumping in different directions. It is usually employed with large D/T ratios (> 0.5) and with multiple staggered impellers. The InterMig has double outer blades. The Mig has a single outer blade."

                Case "Jetfoil", "JF-3", "JF3"
                    ' Same first picture and the same description text as "Hydrofoil - Narrow".
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PbHFrolled3bl3D30deg.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbHFrolled40deg.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Narrow-blade, hydrofoil impeller. Recommended for low viscosity blending and solid suspension applications."

                Case "JT-2 Transitional", "Counterflow JT"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_C.PbJT2Iso.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbJT2.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "This is a transitional flow impeller. It is a counterflow impeller with the inner and outer sections of the impeller blade pumping in different directions. "

                Case "KT-3", "KT3"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_MiscImpellers.PbKT3.BackgroundImage
                    ' The second picture is blanked and both captions are emptied, so only the
                    ' single view and the description are shown for this type.
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "The KT-3 (Ralletra Tickler 3-blade) is used to slosh the liquid back and forth on the bottom of the vessel while draining. This helps ensure that the vessel drains completely."
                    ' This is appended with &=, so it must stay directly after the assignment
                    ' above. Otherwise it would be added to the text left by the previous type.
                    AppMain.EquipmentDesc.Text &= " Patent No. US 6,955,461 B2 (Oct. 2005) by Ralletra et al."

                ' Three spellings reach this branch. A spelling with a space in place of the
                ' hyphen is not among them and would show the Case Else blanks.
                Case "LvBlend", "LV-Blend", "LowVisc-Blend"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_S.PbLvBlendIsoImp2.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_S.PbLvBlendIso1Imp.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Recommended for Low Viscosity blending and solid suspension applications. For liquid levels Z/T > 0.7 multiple impellers are recommended."

                ' Only the first picture is captioned. The side view from KM_Sprites stays
                ' unlabelled.
                Case "Long Blade"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.LongBlade3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.LongbladeSide1.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Long blade impellers are usually axial flow impellers. Typically they have flat, angled blades, which can be rectangular or have some rounding to the edges. The mechanical benefit is that using the long blades allows the use of a smaller diameter impeller that may be easier to install in vessels with smaller openings."

                ' Two of the labels differ only in letter case. The third is a separate name that
                ' reaches the same pictures. Both captions are emptied.
                Case "Maxblend", "MaxBlend", "MaxVisc-Blend"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_S.PbIsoMaxBlend.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_S.KmMaxBlend1.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Recommended for intermediate to high viscosity blending operations. Baffles are typically not used. For very high viscosities an outer helical ribbon may be combined with an inner MaxBlend."

                ' Same pictures and captions as the "AF-Max-T" branch; the descriptions differ in
                ' their first sentence.
                Case "Maxflo", "Maxflo T", "Maxflo-T"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_C.PbISOMaxfloT.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_C.PbIsoMaxfloTsideEntering.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = "Side Entering. Clockwise rotation pumps left to right"
                    AppMain.EquipmentDesc.Text = "Originally the Prochem Maxflo-T impeller, used in side entering applications. Wide-blade, hydrofoil impeller. Large hub strengthens the impeller and prevents backflow with high viscosities, such as paper pulp mixing and mining applications."

                ' The long label has a space before the final T, while the short label joins its
                ' parts with hyphens. Each form must match a list entry exactly to reach this
                ' branch.
                Case "AF-Max-T", "HFoil-Max-T", "Hydrofoil - Max T"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_C.PbISOMaxfloT.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_C.PbIsoMaxfloTsideEntering.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = "Side Entering. Clockwise rotation pumps left to right"
                    AppMain.EquipmentDesc.Text = "Wide-blade, hydrofoil impeller. Large hub strengthens the impeller and prevents backflow with high viscosities, such as paper pulp mixing and mining applications."

                ' This branch, "Maxflo W/Y" and "AF-Max-W" share pictures and captions. Each keeps
                ' its own copy of the description, and the copies differ by one or two sentences.
                Case "Maxflo W"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_C.PbMaxfloW.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_C.PbIsoMaxfloWUp.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = "Clockwise rotation: pumping up"
                    AppMain.EquipmentDesc.Text = "Wide-blade, hydrofoil impeller. May use standard size hubs, often 30-degree/3-blades or 45-degree/4-blades. Up pumping, 4 blade versions may be used in gas dispersion applications, such as fermenters. Chemineer offers highly polished, clean versions of these under the Smoothline name for pharmaceutical applications."

                ' The slash form is listed both with and without spaces around the slash, so
                ' either spelling of the list entry reaches this description.
                Case "Maxflo W/Y", "Maxflo W / Y"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_C.PbMaxfloW.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_C.PbIsoMaxfloWUp.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = "Clockwise rotation: pumping up"
                    AppMain.EquipmentDesc.Text = "Wide-blade, hydrofoil impeller. May use standard size hubs, often 30-degree/3-blades or 45-degree/4-blades. Blade shapes for the Maxflo W and Maxflo Y are the same, but the Maxflo W has a larger curvature. Up pumping, 4 blade versions may be used in gas dispersion applications, such as fermenters. Chemineer offers highly polished, clean versions of these under the Smoothline name for pharmaceutical applications."

                ' "Hydrofoil - Max" reaches this branch, whereas "Hydrofoil - Max T" goes to the
                ' side entering wide-blade branch above. The two are compared as whole strings,
                ' not as prefixes.
                Case "AF-Max-W", "AF-Max-Y", "Hydrofoil - Max"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_C.PbMaxfloW.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_C.PbIsoMaxfloWUp.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = "Clockwise rotation: pumping up"
                    AppMain.EquipmentDesc.Text = "Wide-blade, hydrofoil impeller. May use standard size hubs, often 30-degree/3-blades or 45-degree/4-blades. Up pumping, 4 blade versions may be used in gas dispersion applications, such as fermenters."

                ' Shares the first picture with "R135". The second picture comes from
                ' KM_Sprites_3D_DiskTurbines here and from KM_Sprites there.
                Case "Middleton", "RF-135"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoMiddleton.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbMiddletonCCW.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = "Counter clockwise rotation"
                    AppMain.EquipmentDesc.Text = "Deep concave blades designed for gas dispersion at high flow rates."

                ' Both pictures are vessel layouts from KM_Sprites_Vessels, and each has its own
                ' caption describing the drive arrangement drawn.
                Case "Multiple Drives"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Vessels.PbCoaxialDisperser.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Vessels.PbVessel3Impellers.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Three separate vertical shafts"
                    AppMain.EquipmentLabel2.Text = "Three side entering impellers"
                    AppMain.EquipmentDesc.Text = "Multiple drives and shafts may be used to optimize the mixing performance for the particular application."

                ' Three labels reach this branch, two of them differing only in letter case. The
                ' captions give down pumping for both rotation directions.
                Case "Opti Blades", "Optifoil", "OptiFoil"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_GlassLined.Optifoil3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.OptifoilSideC.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = "Counter clockwise rotation: pumping down"
                    AppMain.EquipmentDesc.Text = "Medium width hydrofoil blades with winglets. The bottom of the blades is swept upwards wich allows for mounting close to the bottom to ensure mixing at low liquid levels."

                ' A single picture from KM_Sprites_MiscImpellers is shown. The second picture is
                ' blanked and neither caption has text.
                Case "Paddle"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_MiscImpellers.PbPaddle3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "The paddle is a simple, tall, flat plate."

                ' Two of the three labels differ only in case. Both captions describe clockwise
                ' rotation, but the first says pumping up and the second pumping down, one for
                ' each view.
                Case "ParaFlow", "ParaVisc", "Paravisc"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_MiscImpellers.PbParaFlowc3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_MiscImpellers.PbParaFlowSideCCW.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: pumping up"
                    AppMain.EquipmentLabel2.Text = "Clockwise rotation: pumping down"
                    AppMain.EquipmentDesc.Text = "Combination of a straight blade impeller at the bottom and two helical segments with a pitch of P/D = 2. Used as a cheaper alternative to a helical ribbon of standard pitch of P/D = 1."

                ' Both pictures come from KM_Sprites_Manufacturer_E and neither is captioned, so
                ' the description alone states the purpose.
                Case "Particle Foil", "Solids Breaker"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_E.Ekato2Solidfoil3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoSolidfoilSide.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "This purpose of this impeller is to break up agglomerates of sticky particles without damaging the individual particles."

                ' Same pictures as "Conical Disk"; only the description differs.
                Case "Phasejet"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoPhasejet3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoPhasejetSide.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Ekato recommends the Phasejet for gas dispersion applications. Ekato's literature usually shows it with a downward angled, serrated, conical disk. In practice, however, a lower cost construction method similar to the Middleton turbine is often used."

                ' Both captions are emptied, as in the branch above that shows the same pictures.
                Case "Conical Disk"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoPhasejet3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoPhasejetSide.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "This impeller has a downward angled, serrated, conical disk."

                ' The bare name and "(1/2)" both show this first page; "(2/2)" goes to the next
                ' branch.
                Case "Pitched Blade", "Pitched Blade (1/2)"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PbISOPBT4bl45degDn.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D.PbISOPBT6bl60degUp.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Four blades at 45 degree angle. Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = "Six blades at 60 degree angle. Clockwise rotation: pumping up"
                    AppMain.EquipmentDesc.Text = "Pitched-blade turbine. Used for blending, dispersion, solids suspension, heat transfer, and surface motion."
                    ' Appended to the sentence set just above; keep the two lines together and in
                    ' this order.
                    AppMain.EquipmentDesc.Text &= " Available from all commercial manufacturers."

                ' The stabiliser and open-blade variants are both taken from KM_Sprites_3D, each
                ' with its own caption.
                Case "Pitched Blade (2/2)"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PBTRingStabilizers.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D.PBTOpen3D.BackgroundImage
                    AppMain.EquipmentLabel.Text = "PBT with stabilizer blades"
                    AppMain.EquipmentLabel2.Text = "PBT with open blades"
                    AppMain.EquipmentDesc.Text = "Pitched blade turbines may be equipped with stabilizer blades. In some cases, open blades are used to save weight."

                ' The plural label shows glass lined pictures with opposite rotations. It reuses
                ' the first sentence of the singular branch's description, but without the
                ' sentence that branch appends.
                Case "Pitched Blades"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_GlassLined.PbIsoGlPbt4blDown.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D_GlassLined.PbIsoGlPbt4blUp.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = "Counter clockwise rotation: pumping down"
                    AppMain.EquipmentDesc.Text = "Pitched-blade turbine. Used for blending, dispersion, solids suspension, heat transfer, and surface motion."

                ' Only the 3D picture is captioned. The flat view from KM_Sprites stays
                ' unlabelled.
                Case "Propeller"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PBprop3blISO.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbPropeller2bl.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Mostly used for small mixers and side entering mixers."

                ' The second picture is a vessel layout from KM_Sprites_Vessels rather than a
                ' second view of the impeller, and its caption says so.
                Case "Pumper"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbPumperCurved.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Vessels.PbExtractor.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation (when viewed from the top)."
                    AppMain.EquipmentLabel2.Text = "Typical pumper system configuration."
                    AppMain.EquipmentDesc.Text = "Curved blade pumper style impeller. Pumpers are to be used in combination with stage dividers in continuous flow reactors only."

                ' Same pictures as "CD-6".
                Case "R130"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoSmith.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbSmith.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Lightnin's version of the Smith turbine. Disk turbine with concave blades. Blades are semi-circular (180 degrees curvature). Used for gas dispersion at intermediate and high gas flows."

                Case "R135"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoMiddleton.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbMiddleton.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Lightnin's version of the Middleton impeller. Parabolic radial flow impeller recommended for high shear mixing and gas dispersion applications."

                ' Combines the first pictures of the "Bar Turbine" and "Cowles" branches.
                Case "R500", "R510", "R500 / R510 (Dispersers)"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoDisperserBarTurbine.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoDisperserCowles.BackgroundImage
                    AppMain.EquipmentLabel.Text = "R500 bar turbine"
                    AppMain.EquipmentLabel2.Text = "R510 disperser"
                    AppMain.EquipmentDesc.Text = "The R500 and R510 are Lightnin's versions of the bar turbine and a Cowles-type disperser respectively"

                ' This label and the ragless labels further down are separate branches. They show
                ' different pictures and different descriptions, so editing one does not change
                ' the other.
                Case "Antiragging"
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbRaglessCurved.BackgroundImage
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.IsoRaglessPhl.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: down pumping"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Smooth leading edges that shed of rags and solids to prevent material build up."

                ' The captions contrast the same vessel without and with baffles, one caption for
                ' each picture, both pictures from KM_Sprites_Vessels.
                Case "Rectangular"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Vessels.PbIsoVesselRectangular.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Vessels.PbRectangularBaffles.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Without baffles"
                    AppMain.EquipmentLabel2.Text = "With baffles"
                    AppMain.EquipmentDesc.Text = "Rectangular vessels are often used without baffles as the rectangular shape by itself already has a baffling effect."

                ' A clockwise and counter clockwise pair from KM_Sprites_3D_GlassLined, captioned
                ' in the same order as the other glass lined rotation pairs.
                Case "Retreat Curve"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_GlassLined.PbIsoGLRCI3bl.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D_GlassLined.PbIsoGLRCI3blCCW.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = "Counter clockwise rotation"
                    AppMain.EquipmentDesc.Text = "Used for polymerization for the full range of viscosities."

                ' Both captions read "Clockwise rotation", one under each view of the same
                ' impeller.
                Case "RfBlend", "Full Disk"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_S.SumitomoRfBlend3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_S.SumitomoRfBlendSide.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = "Clockwise rotation"
                    AppMain.EquipmentDesc.Text = "A disk impeller with concave blades for gas dispersion with a large disk diameter."

                ' The description text is the same as in "Ring Flat Blade" below.
                Case "Ring Blades", "Ring Blade"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PbIsoRingMixer3bl.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbRingMixer.BackgroundImage
                    AppMain.EquipmentLabel.Text = "No preferred rotation direction"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Local blending to prevent dead zones."

                ' Only the first picture is captioned. Both pictures differ from the plural ring
                ' branch above, although the description text is the same.
                Case "Ring Flat Blade"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PBTRingFlat3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.RingFlatSideView.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Local blending to prevent dead zones."

                ' Only one picture. The blank sprite is assigned to the second picture before the
                ' first one is set, which makes no difference to what is shown.
                Case "RL-3", "RL-3 (Ragless)", "Ragless"
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites.PbCleanline2bl.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "A ragless impeller, designed to prevent fibrous material build up."

                ' Both pictures come from KM_Sprites_3D, a closer view first and the full unit
                ' second, and neither is captioned. The longer label also covers the colloid mill
                ' that the description mentions.
                Case "Rotor-Stator", "Rotor-Stator and Colloid Mill"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PbRotorStatorZoom.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D.PbRotorStator.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "High-speed, high-shear liquid dispersion and emulsification. Colloid mills have conically shaped internal components."

                ' Only the second caption explains its picture. It names the two rows shown, with
                ' six blades on top and twelve below.
                Case "Rushton"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbRushton3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbRushton6bl12bl.BackgroundImage
                    AppMain.EquipmentLabel.Text = "No preferred rotation direction"
                    AppMain.EquipmentLabel2.Text = "Top: 6 blades. Bottom: 12 blades."
                    AppMain.EquipmentDesc.Text = "Flat-blade, disk turbine. Used for gas dispersion at low and intermediate gas flows. Sometimes used for liquid-liquid dispersion."

                ' The description text is the same as in "Rushton" above.
                Case "Rushton - Angled Blades"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_DiskTurbines.PBRushton60Deg2D3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D_DiskTurbines.PBRushton45Deg2D3D.BackgroundImage
                    ' The degree signs in both captions are non-ASCII characters, like the dash in
                    ' the high solidity descriptions. They rely on the source file keeping its
                    ' encoding.
                    AppMain.EquipmentLabel.Text = "60° blade angle. Clockwise rotation: mixed radial/downward flow."
                    AppMain.EquipmentLabel2.Text = "45° blade angle. Clockwise rotation: mixed radial/downward flow."
                    AppMain.EquipmentDesc.Text = "Flat-blade, disk turbine. Used for gas dispersion at low and intermediate gas flows. Sometimes used for liquid-liquid dispersion."

                ' Two labels reach the same result. Both captions are emptied, so the description
                ' explains the serrated disk alone.
                Case "Sawtooth", "Sawblade"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_DiskTurbines.Sawtooth3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbDisperserSawtooth.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Disk with serrated edges similar to a saw blade "

                ' The generic intermediate hydrofoil label shares this branch with two other
                ' labels. Selecting it shows the same pictures, caption and description.
                Case "SC-3", "AF-SC3", "Hydrofoil - Intermediate"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_C.PbIsoSC3.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_C.PbSC3.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Intermediate blade-width hydrofoil impeller, typically with rolled blades."

                ' Worked case: this label blanks both pictures and sets the description to
                ' "#Sealing". That is exactly the placeholder already set before the Select, so
                ' the text on screen does not change.
                Case "Sealing"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "#" & CStr(AppMain.CB_Type.SelectedItem)

                ' The label has single spaces between its three words. A list entry with a double
                ' space would go to Case Else, which shows the same blanks and placeholder, so the
                ' mismatch would not be visible on screen.
                Case "Shaft Steady Bearing"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "#" & CStr(AppMain.CB_Type.SelectedItem)

                ' Both captions are emptied. The "as shown" in the description refers to the
                ' angled mixer drawn in the pictures.
                Case "Side Entering"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Vessels.PbSideEnteringInGuide.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Vessels.PbSideEnteringAngled.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Side entering mixers are used in oil storage, paper pulp mixing, wastewater circulation, and flue gas desulfurization. For optimum performance the agitators should be angled at a 7-10 degree angle as shown. "

                ' The single picture comes from KM_Sprites_MiscImpellers, and the second picture
                ' is blanked, so no other image appears beside it.
                Case "Single Blade"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_MiscImpellers.PbSingleBladeVessel.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Single-blade impellers are not common. When they are used, they are mounted in a ladder like fashion as shown in the image below."

                ' Shares the first picture with "CD-6" and "R130", but shows a counter clockwise
                ' view as the second picture.
                Case "Smith", "Smith turbine", "RF-130", "RF-CD6"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoSmith.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbSmithCCW.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = "Counter clockwise rotation"
                    AppMain.EquipmentDesc.Text = "Disk turbine with concave blades. Blades are semi-circular (180 degrees curvature). Used for gas dispersion at intermediate and high gas flows."

                Case "Smoothline"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "The Chemineer Smoothline is a highly polished, crevice free version of the Maxflo W impeller. "

                ' Unlike the other two appended descriptions, this first sentence already ends in
                ' a space. For that reason the appended sentence has no leading space of its own.
                Case "Spargers"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Spargers.PbSpargersLeft.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Spargers.PbSpargersRight.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Ring sparger, pipe sparger, and pipe sparger with bottle cap"
                    AppMain.EquipmentLabel2.Text = "Quadruple pipe sparger, and dip tube sparger"
                    AppMain.EquipmentDesc.Text = "Spargers are used to inject gas into the flow. It is recommended that the sparger is placed such that the gas immediately enters the main impeller. "
                    ' Appended to the sentence set just above. Moving it before that line would
                    ' append it to the old description, which the assignment would then overwrite.
                    AppMain.EquipmentDesc.Text &= "For most applications a ring sparger with a diameter of ~3/4 the impeller diameter is recommended."

                ' The 3D view from KM_Sprites_3D and the flat view from KM_Sprites share one
                ' caption, placed under the first picture.
                Case "Spiral Spring"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PbIsoSpiralMixer.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbSpiral.BackgroundImage
                    AppMain.EquipmentLabel.Text = "No preferred rotation direction."
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "The flexible spring blades make it suited for start-up when buried in settled solids."

                ' The first picture gets the closer view and the second gets the whole vessel. The
                ' caption under the first picture describes three dividers forming four zones.
                Case "Stage Dividers"
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Vessels.PbIsoStages.BackgroundImage
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Vessels.PbIsoStagesZoom.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Three dividers creating four zones"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Stage dividers are used to create multiple reaction zones in a vessel, usually with a continuous flow through the system. Typically, the dividers have a central opening to allow flow through the vessel."

                ' Same two pictures as "A245 / R335 (Aerators)" near the top, with different
                ' captions and description.
                Case "Aerators", "Surface Aerator"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA245.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbR335.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Pitched blade impeller with splash guard"
                    AppMain.EquipmentLabel2.Text = "Disk aerator"
                    AppMain.EquipmentDesc.Text = "Mounted at the liquid surface to draw air into the fluid with minimal splashing."

                ' Each sweeper branch pairs a KM_Sprites_Vessels picture with the KM_Sprites
                ' picture of the same name.
                Case "Sweeper Curved"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Vessels.PbSweeperCurved.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbSweeperCurved.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Blade shape matches the vessel bottom shape. Continue mixing while the vessel drains."

                ' Of the three sweeper branches, only this caption gives a pumping direction. Its
                ' description also adds a sentence about sweeping solids that the other two lack.
                Case "Sweeper Pitched"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Vessels.PbSweeperPitched.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbSweeperPitched.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: pumping up"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Blade shape matches the vessel bottom shape. Sweep solids off the bottom. Continue mixing while the vessel drains."

                ' Two labels reach the same pictures here. The straight name is not used by any
                ' other sweeper branch.
                Case "Sweeper Vertical", "Sweeper Straight"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Vessels.PbSweeperVertical.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbSweeperVertical.BackgroundImage
                    AppMain.EquipmentLabel.Text = "No preferred rotation direction"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Blade shape matches the vessel bottom shape. Continue mixing while the vessel drains."

                ' This label contains a plain apostrophe inside the double-quoted string. A list
                ' entry that uses a typographic apostrophe would not match and would fall to Case
                ' Else.
                Case "Van't Riet"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoRiet.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbRietCCW.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation"
                    AppMain.EquipmentLabel2.Text = "Counter clockwise rotation"
                    AppMain.EquipmentDesc.Text = "The first concave blade gas dispersion turbine. Blade curvature of 130-degrees."

                ' Four labels, with and without the "(1/2)" page suffix, share this first page;
                ' the "(2/2)" labels go to the next branch.
                Case "Vertical Blade", "Vertical Blade (1/2)", "Straight Blade", "Straight Blade (1/2)"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.PbVBT4bl.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_3D.PbVBT6blades.BackgroundImage
                    AppMain.EquipmentLabel.Text = "No preferred rotation direction. Four blades"
                    AppMain.EquipmentLabel2.Text = "Six blades"
                    AppMain.EquipmentDesc.Text = "Also known as straight-blade turbine. Used for local liquid motion for blending, dispersion, and keeping outlets clear of solids."

                ' Both "(2/2)" labels share one open-blade page. The bare names without a suffix
                ' go to the first page, not here.
                Case "Vertical Blade (2/2)", "Straight Blade (2/2)"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D.VBTopen3D.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.VBTopenSide.BackgroundImage
                    AppMain.EquipmentLabel.Text = "No preferred rotation direction"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Open blades are sometimes used to save weight."

                ' The plural label shows glass lined pictures: the 3D view from
                ' KM_Sprites_3D_GlassLined and the flat view from KM_Sprites. The singular label
                ' instead shows two KM_Sprites_3D pictures.
                Case "Vertical Blades"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_3D_GlassLined.PbIsoGLVBT4bl.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites.PbGLVBT4bl.BackgroundImage
                    AppMain.EquipmentLabel.Text = "No preferred rotation direction"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Used for low viscosity to intermediate viscosity liquid-liquid dispersion, and low flow rate gas dispersion."

                ' This branch and the next two use the same single picture with a blank second
                ' picture; only the description differs.
                Case "WSE-3"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_C.PbWSE3.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "The WSE-3 is a side entering version of the Maxflo W impeller"

                Case "AF-WSE3"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_C.PbWSE3.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "The AF-WSE3 is a side entering version of the AF-Max-W impeller"

                ' This label uses the HF- prefix, while the other short hydrofoil labels use
                ' HFoil-. Each form must be written exactly as listed to reach its branch.
                Case "HF-Max-SE"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_C.PbWSE3.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Wide blade, side entering impeller"

                ' The label has a hyphen between U and Z and a space before Blades. The first
                ' caption names the single blade picture and the second names the combined
                ' picture.
                Case "U-Z Blades"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Viscous.PbZbladeSmall.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Viscous.PbUZblades.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Z-Blade"
                    AppMain.EquipmentLabel2.Text = "U-Blade and two Z-Blades"
                    AppMain.EquipmentDesc.Text = "The U and Z-blades are used for transitional and viscous flows. The U-blade is at the bottom, and Z-blades are mounted at alternating angles above it. No baffles are used, and for best performance the shaft is mounted off-center. "

                ' Three labels share this branch. Only the first picture is captioned, and the
                ' second caption is emptied.
                Case "XE-3", "XEF", "AF-XE3"
                    AppMain.EquipmentPicture.BackgroundImage = KM_Sprites_Manufacturer_C.PbISOXE3.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Sprites_Manufacturer_C.PbXE32bl.BackgroundImage
                    AppMain.EquipmentLabel.Text = "Clockwise rotation: pumping down"
                    AppMain.EquipmentLabel2.Text = ""
                    AppMain.EquipmentDesc.Text = "Narrow blade, high-efficiency impeller. Blade manufactured with two bends. The long bend extends to the hub and stiffens the blade. Suitable for blending, turbulent heat transfer, and solids suspension."

                ' Any text not listed above ends here, and so does an empty selection. Both
                ' pictures are cleared with the blank sprite, both captions are emptied, and the
                ' description returns to the placeholder. An unlisted type X shows as "#X".
                Case Else
                    ' Every blank picture in this Select reads the same KM_Buffer.PbBlank control.
                    ' Changing that one image therefore changes the look of all blanked pictures
                    ' at once.
                    AppMain.EquipmentPicture.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentPicture2.BackgroundImage = KM_Buffer.PbBlank.BackgroundImage
                    AppMain.EquipmentLabel.Text = ""
                    AppMain.EquipmentLabel2.Text = ""
                    ' CStr is applied to the untrimmed selection. A list entry with surrounding
                    ' spaces, such as " Mixer ", therefore shows "# Mixer " with the spaces kept,
                    ' even though Trim was used to choose this branch.
                    AppMain.EquipmentDesc.Text = "#" & CStr(AppMain.CB_Type.SelectedItem)

            End Select

            ' Refresh repaints the first picture immediately. The second picture and the labels
            ' are left to the normal paint cycle. The call is inside the If, so with FillImage
            ' False no repaint is forced.
            AppMain.EquipmentPicture.Refresh()
        End If

        ' This writes back the value saved at entry rather than False. If the call runs while
        ' another programmatic update already has the flag set, the flag stays True for that outer
        ' caller when this method returns.
        InputValuesAreBeingSetProgrammatically = OldPopulatingState 'Set it back

    End Sub

End Module
