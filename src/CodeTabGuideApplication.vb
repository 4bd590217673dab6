''' <summary>
''' Holds a fixed catalogue of mixing applications in ApplicationTable, one column per entry, and
''' uses it to drive the industry and application combo boxes and the two description boxes on
''' AppMain. FillApplicationTable writes the raw fields of every column and loads the industry list.
''' It then derives each column's description text, impeller advice and keyword flags, and finishes
''' by calling FillApplicationList. FillApplicationList lists the entries of the selected industry,
''' and FillProcessDesignLists finds the column that matches both selected combos and shows its
''' texts; between them they record the application and both texts in the active design's AllData
''' rows 24 to 26. InitializeApplicationList calls these in that order at start-up, and the three
''' fill Subs each hold InputValuesAreBeingSetProgrammatically True while they run, then restore the
''' value they found.
''' </summary>
Module CodeTabGuideApplication
    ''' <summary>
    ''' Upper column index of ApplicationTable and the index of the last entry. Every loop in this
    ''' module runs from 1 to MaxApplications, so each column in that range needs an entry.
    ''' </summary>
    Public Const MaxApplications As Integer = 74
    ''' <summary>
    ''' Rows are fields and columns are entries, as laid out in the row list inside
    ''' FillApplicationTable. Rows 13 to 16 hold the keyword flags set at the end of
    ''' FillApplicationTable. Integer and Boolean values are stored here as their text, which relies
    ''' on implicit conversion with Option Strict off.
    ''' </summary>
    Public ApplicationTable(17, MaxApplications) As String

    ''' <summary>
    ''' This sets up the table and both combo lists, selects General / Blending and shows its
    ''' description. The order matters: the table comes first, then the list rebuild, then the
    ''' description lookup.
    ''' </summary>
    Public Sub InitializeApplicationList()

        'JUST SET INDUSTRY & APPLICATION DIRECTLY HERE
        '-------------------------------------------------------------'
        AllData(23, 0) = "General"                                    '
        ' These two cells are written at column 0 of AllData, while the Subs called below write
        ' rows 24 to 26 at column DsgnActive. The names match the combo selections made further
        ' down and the industry and application cells of table column 60.
        AllData(24, 0) = "Blending"                                   '
        '-------------------------------------------------------------'

        FillApplicationTable()
        ' The industry must be selected before FillApplicationList runs, because that Sub filters
        ' on CB001industry.SelectedItem. Setting Text selects the item whose text matches exactly.
        AppMain.CB001industry.Text = "General"
        ' FillApplicationTable has already selected "General" and, through its closing call to
        ' FillApplicationList, built the General application list. "Blending" can therefore be
        ' found and selected here, before the list is rebuilt again.
        AppMain.CB002application.Text = "Blending"
        ' FillApplicationList clears the application items. This also drops the selection just
        ' made, so the value it stores in AllData row 24 is the selection after the rebuild, not
        ' "Blending".
        FillApplicationList()

        ' Both combos are set again after the rebuild. Without this, CB002application would have
        ' no selected item, and FillProcessDesignLists would take its clearing branch and show no
        ' description.
        AppMain.CB001industry.Text = "General"
        AppMain.CB002application.Text = "Blending"
        ' With "General" / "Blending" selected, the lookup lands on column 60. It shows that
        ' column's row 12 text, ending in "Design variable: viscosity.", and, because its row 9
        ' code is 1, the advice "Hydrofoil style impellers are recommended."
        FillProcessDesignLists()

    End Sub
    ''' <summary>
    ''' This fills the application combo with the entries whose industry matches the selected one,
    ''' plus one blank item, and stores the selection in the active design's row 24.
    ''' </summary>
    Public Sub FillApplicationList()

        ' The previous flag value is saved and restored rather than reset to False.
        ' FillApplicationTable calls this Sub while it already holds the flag True, and a reset
        ' would end the caller's programmatic section early.
        Dim PreviousFrmValue As Boolean
        ' The saved value is written back only at the very end, after row 24 has been stored. A
        ' call made while the flag is already True therefore leaves it True, and a call made while
        ' it is False leaves it False.
        PreviousFrmValue = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True

        Dim LocalApplicationInd As String
        ' SelectedItem is an Object read into a String. When no industry is selected it is
        ' Nothing, which the comparison below treats like "". Every column from 1 to
        ' MaxApplications has a non-empty industry cell, so in that case nothing matches and the
        ' list holds only the blank item.
        LocalApplicationInd = AppMain.CB001industry.SelectedItem
        ' Clearing the items also resets the combo's selection, so any application chosen before
        ' this call is no longer selected afterwards.
        AppMain.CB002application.Items.Clear()

        'First Fill List of Applications in order in the Table (ind is ApplicationID)
        For Ind = 1 To MaxApplications
            ' Matching is on the exact industry text in row 2, and entries are added in column
            ' order. For "General" the list reads Blending, Solids suspension, Gas dispersion, the
            ' four "Blending -" variants, the two liquid-dispersion entries, Multiphase, "Blending
            ' - corrosive", "Blending - bottom entering mixer", then "Blending and heat transfer"
            ' from column 73, and finally the blank item.
            If ApplicationTable(2, Ind) = LocalApplicationInd Then
                ' Only the name in row 3 is listed. FillProcessDesignLists finds the column again
                ' by name plus industry, and within each industry every name in this table is
                ' distinct, so that lookup lands on a single column.
                AppMain.CB002application.Items.Add(ApplicationTable(3, Ind))
                ' The descriptions are cleared only when at least one application matches. An
                ' industry with no entries leaves the old texts in place.
                AppMain.TB007processdescription.Clear()
                AppMain.TB008designinfo.Clear()
            End If
        Next
        ' A blank item is appended last so the user can choose no application.
        ' FillProcessDesignLists responds to an empty selection by clearing both descriptions.
        AppMain.CB002application.Items.Add("")
        ' Because the list was just cleared and nothing has been selected since, this records the
        ' selection as it stands after the rebuild.
        AllData(24, DsgnActive) = AppMain.CB002application.SelectedItem
        InputValuesAreBeingSetProgrammatically = PreviousFrmValue

    End Sub
    ''' <summary>
    ''' This fills every entry and the industry combo. It then derives row 12 (text), row 0
    ''' (impeller advice) and rows 13 to 16 (flags) in that order, and finally rebuilds the
    ''' application list.
    ''' </summary>
    Public Sub FillApplicationTable()

        ' The flag pattern matters here because FillApplicationList, called at the end, sets and
        ' restores the flag on its own. Saving here first means the caller's value survives both
        ' Subs.
        Dim PreviousFrmValue As Boolean
        PreviousFrmValue = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True

        ' MiniTxt is rebuilt from scratch for each column in the row 12 loop, and LLL holds the
        ' row 9 impeller code read in the row 0 loop.
        Dim MiniTxt As String
        Dim LLL As Integer

        ' Only rows 0 to 12 are cleared here. Rows 13 to 16 are overwritten for every entry in the
        ' flag loop below. Column 0 is cleared, but the loops below read only columns 1 to
        ' MaxApplications.
        For Row = 0 To 12
            For Col = 0 To MaxApplications
                ApplicationTable(Row, Col) = ""
            Next
        Next

        'Row 1-ApplicationID; 2-Industry; 3-Application; 4-Purpose; 5-Phenomena; 6-Parameter; 7,8-M-Scale; 9-AgiInd; 10-DesignTypeID

        'Row 0-ImpelList;  11-MiniDesignText; 12-MiniDesignText (includes 11 unless blank, then)

        ApplicationTable(1, 1) = 1
        ' Row 1 carries one number per industry, and every entry of an industry shares it: 1 for
        ' "Water industries" up to 15 for "General". Row 2 must equal one of the names added to
        ' CB001industry further down, character for character, or the entry never appears in the
        ' application list.
        ApplicationTable(2, 1) = "Water industries"
        ApplicationTable(3, 1) = "Carbon make-down tank"
        ApplicationTable(4, 1) = "Incorporate and suspend activated carbon in water"
        ApplicationTable(5, 1) = "Solids suspension"
        ApplicationTable(6, 1) = "Settling velocity of carbon particles"
        ' Rows 7 and 8 are the lower and upper ends of the agitation scale. Assigning the numbers
        ' 4 and 6 stores the text "4" and "6", and the row 12 builder turns them into "4 to 6.".
        ' Row 8 must be numeric text or empty, because the builder passes it to CInt.
        ApplicationTable(7, 1) = 4
        ApplicationTable(8, 1) = 6
        ' Row 9 may be written as "2" or as 2; both end up as the same text "2". That text is the
        ' impeller code read by IsNumeric and CInt, and here it selects "Axial flow impellers are
        ' recommended."
        ApplicationTable(9, 1) = "2"
        ApplicationTable(10, 1) = 2
        ' The row 11 note is appended straight after the purpose sentence in row 12. Because it is
        ' also searched for the keyword flags, a note that mentions solids, gas dispersion or
        ' heating sets those flags.
        ApplicationTable(11, 1) = "Surface motion and swirl required to improve wetting and accelerate make-down."

        ApplicationTable(1, 2) = 1
        ApplicationTable(2, 2) = "Water industries"
        ApplicationTable(3, 2) = "Day tank"
        ApplicationTable(4, 2) = "Hold carbon in contact with water"
        ApplicationTable(5, 2) = "Solids suspension"
        ApplicationTable(6, 2) = "Settling velocity of carbon particles"
        ApplicationTable(7, 2) = 3
        ApplicationTable(8, 2) = 3
        ApplicationTable(9, 2) = "1"
        ApplicationTable(10, 2) = 1
        ApplicationTable(11, 2) = "This scale of agitation is usually sufficient to resuspend carbon particles after periods with agitator off."

        ApplicationTable(1, 3) = 1
        ApplicationTable(2, 3) = "Water industries"
        ApplicationTable(3, 3) = "Flash mixer"
        ApplicationTable(4, 3) = "Rapid mixing of water-treatment chemicals"
        ApplicationTable(5, 3) = "Blending and motion"
        ApplicationTable(6, 3) = "Viscosity"
        ApplicationTable(7, 3) = 3
        ApplicationTable(8, 3) = 10
        ApplicationTable(9, 3) = "1"
        ApplicationTable(10, 3) = 1
        ApplicationTable(11, 3) = "Scale of agitation depends on retention time and tank geometry. Blend time should be considered."

        ApplicationTable(1, 4) = 1
        ApplicationTable(2, 4) = "Water industries"
        ApplicationTable(3, 4) = "Equalization basin"
        ApplicationTable(4, 4) = "Blending to prevent concentration surges"
        ApplicationTable(5, 4) = "Blending and motion"
        ApplicationTable(6, 4) = "Viscosity"
        ' A lower end of 0 is still shown, since the builder tests for empty text and not for a
        ' zero value. This entry reads "M-Scale: 0 to 1.".
        ApplicationTable(7, 4) = 0
        ApplicationTable(8, 4) = 1
        ApplicationTable(9, 4) = "1"
        ApplicationTable(10, 4) = 1
        ApplicationTable(11, 4) = "Number and size of agitator depends on basin geometry. Sphere of influence for agitator is partially determined by liquid level."

        ApplicationTable(1, 5) = 1
        ApplicationTable(2, 5) = "Water industries"
        ApplicationTable(3, 5) = "Lime-slurry make-up (0-20% solids)"
        ApplicationTable(4, 5) = "Suspend slaked lime (Ca(OH)2) in water"
        ApplicationTable(5, 5) = "Blending and motion"
        ApplicationTable(6, 5) = "Viscosity (Design value based on percent solids)"
        ApplicationTable(7, 5) = 4
        ApplicationTable(8, 5) = 5
        ApplicationTable(9, 5) = "1"
        ApplicationTable(10, 5) = 1
        ApplicationTable(11, 5) = "Small particles give suspension an apparent viscosity (Typical: (A) 10Wt%, SG=1.1, <100mPa.s; (B) 20Wt%, SG=1.2, 200mPa.s)."

        ApplicationTable(1, 6) = 1
        ApplicationTable(2, 6) = "Water industries"
        ApplicationTable(3, 6) = "Lime-slurry make-up (20-38% solids)"
        ApplicationTable(4, 6) = "Suspend slaked lime (Ca(OH)2) in water"
        ApplicationTable(5, 6) = "Blending and motion"
        ApplicationTable(6, 6) = "Viscosity (Design value based on percent solid)"
        ApplicationTable(7, 6) = 6
        ApplicationTable(8, 6) = 7
        ApplicationTable(9, 6) = "1"
        ApplicationTable(10, 6) = 1
        ApplicationTable(11, 6) = "Small particles give suspension an apparent viscosity (Typical: (A) 30Wt%, SG=1.3, 1000mPa.s; (B) 38Wt%, SG=1.4, 5000mPa.s; (C) >38Wt%, pseudoplastic;)."

        ApplicationTable(1, 7) = 1
        ApplicationTable(2, 7) = "Water industries"
        ApplicationTable(3, 7) = "Lime-slurry storage (0-20% solids)"
        ApplicationTable(4, 7) = "Maintain slurry suspension"
        ApplicationTable(5, 7) = "Blending and motion"
        ApplicationTable(6, 7) = "Viscosity (Design value based on percent solid)"
        ApplicationTable(7, 7) = 2
        ApplicationTable(8, 7) = 3
        ApplicationTable(9, 7) = "1"
        ApplicationTable(10, 7) = 1
        ApplicationTable(11, 7) = "Small particles give suspension an apparent viscosity (Typical: (A) 10Wt%, SG=1.1, <100mPa.s; (B) 20Wt%, SG=1.2, 200mPa.s)."

        ApplicationTable(1, 8) = 1
        ApplicationTable(2, 8) = "Water industries"
        ApplicationTable(3, 8) = "Lime-slurry storage (20-38% solids)"
        ApplicationTable(4, 8) = "Maintain slurry suspension"
        ApplicationTable(5, 8) = "Blending and motion"
        ApplicationTable(6, 8) = "Viscosity (Design value based on percent solid)"
        ApplicationTable(7, 8) = 3
        ApplicationTable(8, 8) = 4
        ApplicationTable(9, 8) = "1"
        ApplicationTable(10, 8) = 1
        ApplicationTable(11, 8) = "Small particles give suspension an apparent viscosity (Typical: (A) 30Wt%, SG=1.3, 1000mPa.s; (B) 38Wt%, SG=1.4, 5000mPa.s; (C) >38Wt%, pseudoplastic)."

        ApplicationTable(1, 9) = 1
        ApplicationTable(2, 9) = "Water industries"
        ApplicationTable(3, 9) = "Lime-slaking tank"
        ApplicationTable(4, 9) = "Convert CaO to Ca(OH)2"
        ApplicationTable(5, 9) = "Blending and motion"
        ApplicationTable(6, 9) = "Viscosity"
        ApplicationTable(7, 9) = 8
        ApplicationTable(8, 9) = 10
        ApplicationTable(9, 9) = "1"
        ApplicationTable(10, 9) = 1
        ApplicationTable(11, 9) = "High scale of agitation required to keep balls of dry solids from forming. Upper turbine used to improve make-down."

        ApplicationTable(1, 10) = 2
        ApplicationTable(2, 10) = "Fuels and energy conversion"
        ApplicationTable(3, 10) = "Crude-oil storage"
        ApplicationTable(4, 10) = "Suspend bottom sludge and water in crude"
        ApplicationTable(5, 10) = "Blending and motion"
        ApplicationTable(6, 10) = "Viscosity of crude"
        ApplicationTable(7, 10) = 0
        ApplicationTable(8, 10) = 1
        ' Code 8 gives "Follow the placement guidelines for side-entering impellers.", which
        ' matches the side-entering note in row 11.
        ApplicationTable(9, 10) = "8"
        ApplicationTable(10, 10) = 1
        ApplicationTable(11, 10) = "Side-entering agitators are usually used."

        ApplicationTable(1, 11) = 2
        ApplicationTable(2, 11) = "Fuels and energy conversion"
        ApplicationTable(3, 11) = "Fuel-additive blending"
        ApplicationTable(4, 11) = "Blend miscible additives"
        ApplicationTable(5, 11) = "Blending and motion"
        ApplicationTable(6, 11) = "Viscosity"
        ApplicationTable(7, 11) = 1
        ApplicationTable(8, 11) = 1
        ApplicationTable(9, 11) = "8"
        ApplicationTable(10, 11) = 1
        ApplicationTable(11, 11) = "Location and number of agitators depends on tank configuration. Side entering agitators are usually used."

        ApplicationTable(1, 12) = 2
        ApplicationTable(2, 12) = "Fuels and energy conversion"
        ApplicationTable(3, 12) = "Additive limestone-storage tank"
        ApplicationTable(4, 12) = "Suspend limestone for power-plant SO2 scrubber"
        ApplicationTable(5, 12) = "Solids suspension"
        ApplicationTable(6, 12) = "Settling velocity (design for 0.005 m/s ˜ 1 ft/min)"
        ApplicationTable(7, 12) = 3
        ApplicationTable(8, 12) = 3
        ApplicationTable(9, 12) = 2
        ApplicationTable(10, 12) = 1
        ApplicationTable(11, 12) = "Multiple agitators usually required for small Z/T tank configuration. Usually rubber covered pitched blade turbines."

        ApplicationTable(1, 13) = 2
        ApplicationTable(2, 13) = "Fuels and energy conversion"
        ApplicationTable(3, 13) = "Absorber recycle tank"
        ApplicationTable(4, 13) = "Maintain suspension of calcium sulfites and sulfates and recycled lime or limestone from SO2 scrubber"
        ApplicationTable(5, 13) = "Solids suspension"
        ApplicationTable(6, 13) = "Settling velocity (design for 0.005 m/s ˜ 1 ft/min)"
        ApplicationTable(7, 13) = 3
        ApplicationTable(8, 13) = 6
        ApplicationTable(9, 13) = 2
        ApplicationTable(10, 13) = 1
        ApplicationTable(11, 13) = "Agitator location depends on tank configuration. Rubber covered turbine."

        ApplicationTable(1, 14) = 3
        ApplicationTable(2, 14) = "Ceramics"
        ApplicationTable(3, 14) = "Blunger"
        ApplicationTable(4, 14) = "Break up and suspend ball clay"
        ApplicationTable(5, 14) = "Blending and motion"
        ' The row 12 builder lower-cases the design variable, giving "viscosity (non-newtonian)".
        ' The Replace on "newton" then restores the capital, so the text shows "non-Newtonian".
        ApplicationTable(6, 14) = "Viscosity (non-Newtonian)"
        ApplicationTable(7, 14) = 6
        ApplicationTable(8, 14) = 10
        ApplicationTable(9, 14) = 2
        ApplicationTable(10, 14) = 1
        ApplicationTable(11, 14) = "Wetting agents influence clay-slurry properties. Laboratory test usually required for verification."

        ApplicationTable(1, 15) = 3
        ApplicationTable(2, 15) = "Ceramics"
        ApplicationTable(3, 15) = "Clay storage"
        ApplicationTable(4, 15) = "Maintain clay suspension"
        ApplicationTable(5, 15) = "Blending and motion"
        ApplicationTable(6, 15) = "Apparent viscosity"
        ApplicationTable(7, 15) = 2
        ApplicationTable(8, 15) = 5
        ApplicationTable(9, 15) = 8
        ApplicationTable(10, 15) = 1
        ApplicationTable(11, 15) = "Non-Newtonian viscosity depends on the specific clay and presence of wetting agents."

        ApplicationTable(1, 16) = 4
        ApplicationTable(2, 16) = "Ore refining"
        ApplicationTable(3, 16) = "Leach tank"
        ApplicationTable(4, 16) = "Dissolve ore fraction as ammoniated complex in staged tanks (air sparging used to aid solubility)"
        ApplicationTable(5, 16) = "Solids suspension"
        ApplicationTable(6, 16) = "Solids-settling velocity"
        ApplicationTable(7, 16) = 6
        ApplicationTable(8, 16) = 10
        ApplicationTable(9, 16) = 1
        ApplicationTable(10, 16) = 1
        ApplicationTable(11, 16) = "Stage in process determines the required agitation level."

        ApplicationTable(1, 17) = 4
        ApplicationTable(2, 17) = "Ore refining"
        ApplicationTable(3, 17) = "Reduction autoclave"
        ApplicationTable(4, 17) = "Hydrogen used to reduce metallic complex to metal"
        ApplicationTable(5, 17) = "Gas dispersion"
        ApplicationTable(6, 17) = "Gas flow rate"
        ApplicationTable(7, 17) = 8
        ApplicationTable(8, 17) = 10
        ' Because the phenomena is "Gas dispersion", the scale gets the plain label rather than
        ' the M-Scale one, and row 12 contains "Gas dispersion." so the gas flag is set.
        ApplicationTable(9, 17) = 3
        ApplicationTable(10, 17) = 1
        ApplicationTable(11, 17) = "Special turbines are sometimes used."

        ApplicationTable(1, 18) = 5
        ApplicationTable(2, 18) = "Phosphorous"
        ApplicationTable(3, 18) = "Rock-slurry tank"
        ApplicationTable(4, 18) = "Suspend crushed phosphate rock"
        ApplicationTable(5, 18) = "Solids suspension"
        ApplicationTable(6, 18) = "Settling velocity (typically 0.00025-0.005 m/s ˜ 0.5-1.0 ft/min)"
        ApplicationTable(7, 18) = 3
        ApplicationTable(8, 18) = 5
        ApplicationTable(9, 18) = 1
        ApplicationTable(10, 18) = 1
        ApplicationTable(11, 18) = "Turbine location and scale of agitation depend on location of outlet."

        ApplicationTable(1, 19) = 5
        ApplicationTable(2, 19) = "Phosphorous"
        ApplicationTable(3, 19) = "Attack tank"
        ApplicationTable(4, 19) = "Contacting phosphate rock with sulfuric acid."
        ApplicationTable(5, 19) = "Solids suspension"
        ApplicationTable(6, 19) = "Settling velocity (typically 0.05 m/s ˜ 10 ft/min)"
        ApplicationTable(7, 19) = 8
        ApplicationTable(8, 19) = 10
        ApplicationTable(9, 19) = 1
        ApplicationTable(10, 19) = 1
        ApplicationTable(11, 19) = "Multiple stages are often used. Required agitation level and stage geometry based on previous experience."

        ApplicationTable(1, 20) = 5
        ApplicationTable(2, 20) = "Phosphorous"
        ApplicationTable(3, 20) = "Aging tank"
        ApplicationTable(4, 20) = "Surge capacity with some gypsum crystal growth"
        ApplicationTable(5, 20) = "Solids suspension"
        ApplicationTable(6, 20) = "Settling velocity of gypsum crystals"
        ApplicationTable(7, 20) = 2
        ApplicationTable(8, 20) = 2
        ApplicationTable(9, 20) = 1
        ApplicationTable(10, 20) = 1
        ApplicationTable(11, 20) = "Typically 2 to 7% gypsum solids produced as acid cools."

        ApplicationTable(1, 21) = 6
        ApplicationTable(2, 21) = "Paint and varnish"
        ApplicationTable(3, 21) = "Thin and tint"
        ApplicationTable(4, 21) = "Blending of base, vehicle and pigments"
        ApplicationTable(5, 21) = "Blending and motion"
        ApplicationTable(6, 21) = "Viscosity (use maximum apparent viscosity)"
        ApplicationTable(7, 21) = 6
        ApplicationTable(8, 21) = 10
        ApplicationTable(9, 21) = 1
        ApplicationTable(10, 21) = 1
        ApplicationTable(11, 21) = "Trade-sales paints typically have viscosities from 1000 to 5000 mPa.s. Industrial paints typically have viscosities from 100 to 1000 mPa.s."

        ApplicationTable(1, 22) = 6
        ApplicationTable(2, 22) = "Paint and varnish"
        ApplicationTable(3, 22) = "Feed and hold"
        ApplicationTable(4, 22) = "Maintain product uniformity during temporary holding"
        ApplicationTable(5, 22) = "Blending and motion"
        ApplicationTable(6, 22) = "Viscosity (use the maximum apparent viscosity)"
        ApplicationTable(7, 22) = 3
        ApplicationTable(8, 22) = 3
        ApplicationTable(9, 22) = 1
        ApplicationTable(10, 22) = 1
        ' An empty note adds nothing, so the phenomena sentence follows the purpose directly. With
        ' ends 3 and 3 the scale shows a single "3.".
        ApplicationTable(11, 22) = ""

        ApplicationTable(1, 23) = 6
        ApplicationTable(2, 23) = "Paint and varnish"
        ApplicationTable(3, 23) = "Titanium dioxide"
        ApplicationTable(4, 23) = "Maintain suspension of 60 to 75% of TiO2"
        ApplicationTable(5, 23) = "Blending and motion"
        ApplicationTable(6, 23) = "Viscosity"
        ApplicationTable(7, 23) = 2
        ApplicationTable(8, 23) = 3
        ApplicationTable(9, 23) = 1
        ApplicationTable(10, 23) = 1
        ApplicationTable(11, 23) = "Low speed (< 45 RPM) required. Solids and viscosity: (A) <60Wt%, 100mPa.s; (B) 70Wt%, 500mPa.s; (C) 72Wt%, 1000mPa.s; (D) 75Wt%, 2500mPa.s."

        ApplicationTable(1, 24) = 7
        ApplicationTable(2, 24) = "Adhesives"
        ApplicationTable(3, 24) = "Blend tank"
        ApplicationTable(4, 24) = "Blend ingredients"
        ApplicationTable(5, 24) = "Blending and motion"
        ApplicationTable(6, 24) = "Viscosity (usually high)"
        ApplicationTable(7, 24) = 3
        ApplicationTable(8, 24) = 8
        ApplicationTable(9, 24) = 2
        ApplicationTable(10, 24) = 1
        ApplicationTable(11, 24) = "Design for large D/T. Variable speed drive may be necessary to handle different formulations. Double motion or other high-viscosity agitator may be used for high viscosities. Hydrofoils for low viscosities."

        ApplicationTable(1, 25) = 7
        ApplicationTable(2, 25) = "Adhesives"
        ApplicationTable(3, 25) = "Rubber-cement tank"
        ApplicationTable(4, 25) = "Cutting and dissolving rubber in solvent"
        ApplicationTable(5, 25) = "Blending and motion"
        ApplicationTable(6, 25) = "Maximum viscosity"
        ApplicationTable(7, 25) = 6
        ApplicationTable(8, 25) = 10
        ApplicationTable(9, 25) = 2
        ApplicationTable(10, 25) = 1
        ApplicationTable(11, 25) = "Special turbine may be required."

        ApplicationTable(1, 26) = 8
        ApplicationTable(2, 26) = "Oils, fats and waxes"
        ApplicationTable(3, 26) = "Hydrogenation, flow through type"
        ApplicationTable(4, 26) = "Hydrogen is recirculated"
        ApplicationTable(5, 26) = "Gas dispersion"
        ApplicationTable(6, 26) = "Gas flow rate"
        ApplicationTable(7, 26) = 4
        ApplicationTable(8, 26) = 6
        ApplicationTable(9, 26) = 3
        ApplicationTable(10, 26) = 1
        ApplicationTable(11, 26) = "Radial flow turbines used."

        ApplicationTable(1, 27) = 8
        ApplicationTable(2, 27) = "Oils, fats and waxes"
        ApplicationTable(3, 27) = "Hydrogenation, dead-end type"
        ApplicationTable(4, 27) = "Hydrogen fed as needed"
        ApplicationTable(5, 27) = "Gas dispersion"
        ApplicationTable(6, 27) = "Gas flow rate"
        ApplicationTable(7, 27) = 4
        ApplicationTable(8, 27) = 6
        ApplicationTable(9, 27) = 4
        ApplicationTable(10, 27) = 1
        ApplicationTable(11, 27) = "Upper turbine is pitched blade turbine located near the surface to reincorporate gas from head-space of tank."

        ApplicationTable(1, 28) = 14
        ApplicationTable(2, 28) = "Other applications"
        ApplicationTable(3, 28) = "Sugar-dissolving tank"
        ApplicationTable(4, 28) = "Dissolve dry sugar to form syrup"
        ' This phenomena contains "Solids", so apart from taking the plain scale label, the entry
        ' also gets the solids flag in row 13.
        ApplicationTable(5, 28) = "Blending and motion. Solids suspension"
        ApplicationTable(6, 28) = "Viscosity of final batch"
        ApplicationTable(7, 28) = 3
        ApplicationTable(8, 28) = 3
        ApplicationTable(9, 28) = 1
        ApplicationTable(10, 28) = 1
        ApplicationTable(11, 28) = "Design for the larger agitator as determined by blending and solids suspension requirements."

        ApplicationTable(1, 29) = 10
        ApplicationTable(2, 29) = "Corn wet milling"
        ApplicationTable(3, 29) = "Grind tank"
        ApplicationTable(4, 29) = "Suspend corn following initial grind"
        ApplicationTable(5, 29) = "Solids suspension"
        ApplicationTable(6, 29) = "Settling velocity (0.01 m/s ˜ 2 ft/min)"
        ApplicationTable(7, 29) = 3
        ApplicationTable(8, 29) = 3
        ApplicationTable(9, 29) = 1
        ApplicationTable(10, 29) = 1
        ApplicationTable(11, 29) = ""

        ApplicationTable(1, 30) = 10
        ApplicationTable(2, 30) = "Corn wet milling"
        ApplicationTable(3, 30) = "Starch Storage"
        ApplicationTable(4, 30) = "Holding tank for suspended starch"
        ApplicationTable(5, 30) = "Blending and motion"
        ApplicationTable(6, 30) = "Apparent viscosity"
        ApplicationTable(7, 30) = 3
        ApplicationTable(8, 30) = 4
        ApplicationTable(9, 30) = 1
        ApplicationTable(10, 30) = 1
        ApplicationTable(11, 30) = "Design for minimum liquid level or changing liquid level with multiple turbines."

        ApplicationTable(1, 31) = 10
        ApplicationTable(2, 31) = "Corn wet milling"
        ApplicationTable(3, 31) = "Starch converter (acid)"
        ApplicationTable(4, 31) = "Acid conversion in staged column"
        ApplicationTable(5, 31) = "Blending and motion"
        ApplicationTable(6, 31) = "Maximum viscosity in column"
        ApplicationTable(7, 31) = 10
        ApplicationTable(8, 31) = 12
        ApplicationTable(9, 31) = 1
        ApplicationTable(10, 31) = 1
        ApplicationTable(11, 31) = "Often, most of the power is invested in the lower stages by using larger turbines."

        ApplicationTable(1, 32) = 10
        ApplicationTable(2, 32) = "Corn wet milling"
        ApplicationTable(3, 32) = "Starch converter (enzyme)"
        ApplicationTable(4, 32) = "Enzyme conversion"
        ApplicationTable(5, 32) = "Blending and motion"
        ApplicationTable(6, 32) = "Viscosity (usually low)"
        ApplicationTable(7, 32) = 2
        ApplicationTable(8, 32) = 4
        ApplicationTable(9, 32) = 1
        ApplicationTable(10, 32) = 1
        ApplicationTable(11, 32) = ""

        ApplicationTable(1, 33) = 10
        ApplicationTable(2, 33) = "Corn wet milling"
        ApplicationTable(3, 33) = "Syrup storage"
        ApplicationTable(4, 33) = "Holding tank"
        ApplicationTable(5, 33) = "Blending and motion"
        ApplicationTable(6, 33) = "Viscosity of syrup"
        ApplicationTable(7, 33) = 2
        ApplicationTable(8, 33) = 2
        ApplicationTable(9, 33) = 1
        ApplicationTable(10, 33) = 1
        ApplicationTable(11, 33) = ""

        ApplicationTable(1, 34) = 11
        ApplicationTable(2, 34) = "Fermentations"
        ApplicationTable(3, 34) = "Brew kettles (anaerobic)"
        ApplicationTable(4, 34) = "Beer fermentation"
        ApplicationTable(5, 34) = "Blending and motion"
        ApplicationTable(6, 34) = "Viscosity"
        ApplicationTable(7, 34) = 1
        ApplicationTable(8, 34) = 2
        ApplicationTable(9, 34) = 1
        ApplicationTable(10, 34) = 1
        ApplicationTable(11, 34) = "Only small amount of liquid motion required."

        ApplicationTable(1, 35) = 11
        ApplicationTable(2, 35) = "Fermentations"
        ApplicationTable(3, 35) = "Chemicals/Acids"
        ApplicationTable(4, 35) = "Aerobic fermentations, e.g. acetic acid, citric acid etc"
        ApplicationTable(5, 35) = "Gas dispersion"
        ApplicationTable(6, 35) = "Gas flow rate"
        ApplicationTable(7, 35) = 8
        ApplicationTable(8, 35) = 10
        ' Code 6 selects the concave-blade, gas-dispersing disk turbine advice, the same text as
        ' the other aerobic fermentation entries that carry this code.
        ApplicationTable(9, 35) = 6
        ApplicationTable(10, 35) = 2
        ApplicationTable(11, 35) = "Scale-up from previous experience strongly influences design. Fluids are often non-Newtonian because of suspended cells."

        ApplicationTable(1, 36) = 11
        ApplicationTable(2, 36) = "Fermentations"
        ApplicationTable(3, 36) = "Pharmaceuticals"
        ApplicationTable(4, 36) = "Aerobic fermentations, e.g. penicillin, steroids, vitamins, etc"
        ApplicationTable(5, 36) = "Gas dispersion"
        ApplicationTable(6, 36) = "Gas flow rate"
        ApplicationTable(7, 36) = 9
        ApplicationTable(8, 36) = 10
        ApplicationTable(9, 36) = 6
        ApplicationTable(10, 36) = 2
        ApplicationTable(11, 36) = "Scale-up from previous experience strongly influences design. Fluids are often non-Newtonian because of suspended cells."

        ApplicationTable(1, 37) = 11
        ApplicationTable(2, 37) = "Fermentations"
        ApplicationTable(3, 37) = "Proteins"
        ApplicationTable(4, 37) = "Single-cell protein from hydrocarbon feedstock"
        ApplicationTable(5, 37) = "Gas dispersion"
        ApplicationTable(6, 37) = "Gas flow rate"
        ApplicationTable(7, 37) = 10
        ApplicationTable(8, 37) = 12
        ApplicationTable(9, 37) = 6
        ApplicationTable(10, 37) = 2
        ApplicationTable(11, 37) = "Design depends on substrate. Hydrocarbon substrate requires high intensity agitation because of low oxygen solubility."

        ApplicationTable(1, 38) = 11
        ApplicationTable(2, 38) = "Fermentations"
        ApplicationTable(3, 38) = "Seed, bump or inoculation tank"
        ApplicationTable(4, 38) = "Fermentation to develop cell growth"
        ApplicationTable(5, 38) = "Gas dispersion"
        ApplicationTable(6, 38) = "Gas flow rate"
        ApplicationTable(7, 38) = 8
        ApplicationTable(8, 38) = 10
        ApplicationTable(9, 38) = 6
        ApplicationTable(10, 38) = 2
        ApplicationTable(11, 38) = "Conditions usually similar to primary fermenter."

        ' This entry sits at the last column through MaxApplications rather than at a fixed index
        ' like entries 1 to 73. Raising MaxApplications moves it to the new last column and leaves
        ' the columns in between empty until entries are written there. A column with an empty
        ' industry cell is never listed. Because the list follows column order, not source order,
        ' this entry always appears last among "Fermentations".
        ApplicationTable(1, MaxApplications) = 11
        ApplicationTable(2, MaxApplications) = "Fermentations"
        ApplicationTable(3, MaxApplications) = "Biofuel production (e.g. ethanol or biodiesel)"
        ApplicationTable(4, MaxApplications) = "Multistep processes including hydrolysis and fermentation to produce biofuels. Feedstocks are usually fibrous, lignocellulosic materials, from forestry, agricultural, or other waste; switchgrass; cane bagasse; or any plant matter that is not normally consumed as food."
        ' With an empty phenomena, no phenomena sentence is added to row 12, and the design
        ' variable follows the note directly.
        ApplicationTable(5, MaxApplications) = ""
        ApplicationTable(6, MaxApplications) = "Rheology, overcome yield stress and get motion throughout the vessel."
        ApplicationTable(7, MaxApplications) = 3
        ApplicationTable(8, MaxApplications) = 5
        ApplicationTable(9, MaxApplications) = 1
        ApplicationTable(10, MaxApplications) = 1
        ApplicationTable(11, MaxApplications) = "Relatively large impeller to tank diameter ratios are needed: D/T from 0.5 to 0.75, depending on the materials. "

        ApplicationTable(1, 39) = 12
        ApplicationTable(2, 39) = "Pulp and paper"
        ApplicationTable(3, 39) = "Stock chest"
        ApplicationTable(4, 39) = "Stock uniformity maintained for further processing"
        ApplicationTable(5, 39) = "Blending and motion"
        ApplicationTable(6, 39) = "Percent pulp consistency"
        ApplicationTable(7, 39) = 3
        ApplicationTable(8, 39) = 6
        ApplicationTable(9, 39) = 8
        ApplicationTable(10, 39) = 1
        ApplicationTable(11, 39) = "Geometry of stock chest influences design. Large, side entering agitators are commonly used."

        ApplicationTable(1, 40) = 12
        ApplicationTable(2, 40) = "Pulp and paper"
        ApplicationTable(3, 40) = "Starch cooking"
        ApplicationTable(4, 40) = "Starch preparation for coatings and fillers"
        ApplicationTable(5, 40) = "Blending and motion"
        ApplicationTable(6, 40) = "Maximum viscosity"
        ApplicationTable(7, 40) = 6
        ApplicationTable(8, 40) = 8
        ApplicationTable(9, 40) = 5
        ApplicationTable(10, 40) = 1
        ApplicationTable(11, 40) = "Viscosity goes through a maximum during cooking, typically about 10000 mPa.s."

        ApplicationTable(1, 41) = 12
        ApplicationTable(2, 41) = "Pulp and paper"
        ApplicationTable(3, 41) = "Starch storage"
        ApplicationTable(4, 41) = "Holding tank for starch"
        ApplicationTable(5, 41) = "Blending and motion"
        ApplicationTable(6, 41) = "Viscosity"
        ApplicationTable(7, 41) = 3
        ApplicationTable(8, 41) = 4
        ApplicationTable(9, 41) = 8
        ApplicationTable(10, 41) = 1
        ApplicationTable(11, 41) = "Viscosity is usually less than for cooking."

        ApplicationTable(1, 42) = 12
        ApplicationTable(2, 42) = "Pulp and paper"
        ApplicationTable(3, 42) = "Clay storage"
        ApplicationTable(4, 42) = "Clay for coatings"
        ApplicationTable(5, 42) = "Blending and motion"
        ApplicationTable(6, 42) = "Apparent viscosity"
        ApplicationTable(7, 42) = 3
        ApplicationTable(8, 42) = 4
        ApplicationTable(9, 42) = 8
        ApplicationTable(10, 42) = 1
        ApplicationTable(11, 42) = "Clay suspension behaves like pseudoplastic fluid and contains up to 70% solids."

        ApplicationTable(1, 43) = 13
        ApplicationTable(2, 43) = "Polymers"
        ApplicationTable(3, 43) = "Bulk polymerization (soluble)"
        ApplicationTable(4, 43) = "Polymer is molten or soluble in monomer (e.g. polystyrene, polyester)"
        ApplicationTable(5, 43) = "Blending and motion"
        ApplicationTable(6, 43) = "Maximum viscosity"
        ApplicationTable(7, 43) = 8
        ApplicationTable(8, 43) = 10
        ApplicationTable(9, 43) = 1
        ApplicationTable(10, 43) = 1
        ApplicationTable(11, 43) = "Viscosity increases as polymerization proceeds. Turbine agitators may be used up to 75000 mPa.s. Consider helical ribbons for higher viscosities."

        ApplicationTable(1, 44) = 13
        ApplicationTable(2, 44) = "Polymers"
        ApplicationTable(3, 44) = "Bulk polymerization (insoluble)"
        ApplicationTable(4, 44) = "Polymer is insoluble in monomer (e.g. polyvinyl chloride)"
        ApplicationTable(5, 44) = "Solids suspension"
        ApplicationTable(6, 44) = "Settling velocity (design for 0.13 m/s ˜ 25 ft/min)"
        ApplicationTable(7, 44) = 10
        ' Both ends are 10, so the text comparison sees them as equal and shows the single value
        ' "10.". This means the "or higher" case is not reached here.
        ApplicationTable(8, 44) = 10
        ApplicationTable(9, 44) = 1
        ApplicationTable(10, 44) = 1
        ApplicationTable(11, 44) = "Tip speed determines particle size of polymer."

        ApplicationTable(1, 45) = 13
        ApplicationTable(2, 45) = "Polymers"
        ApplicationTable(3, 45) = "Solution polymerization (soluble polymer)"
        ApplicationTable(4, 45) = "Monomer and polymer are both soluble in solvent (e.g. polypropylene and polyethylene)"
        ApplicationTable(5, 45) = "Blending and motion"
        ApplicationTable(6, 45) = "Maximum viscosity"
        ApplicationTable(7, 45) = 8
        ApplicationTable(8, 45) = 10
        ApplicationTable(9, 45) = 1
        ApplicationTable(10, 45) = 1
        ApplicationTable(11, 45) = "Turbine agitators are usually suitable although helix and anchor agitators are also used. Variable speed agitators may be used."

        ApplicationTable(1, 46) = 13
        ApplicationTable(2, 46) = "Polymers"
        ApplicationTable(3, 46) = "Solution polymerization (insoluble polymer)"
        ApplicationTable(4, 46) = "Monomer soluble but polymer insoluble (e.g. polypropylene and polystyrene)"
        ApplicationTable(5, 46) = "Solids suspension"
        ApplicationTable(6, 46) = "Settling velocity"
        ApplicationTable(7, 46) = 9
        ApplicationTable(8, 46) = 10
        ApplicationTable(9, 46) = 1
        ApplicationTable(10, 46) = 1
        ApplicationTable(11, 46) = "Shear rate and solvent influence particle size. Design strongly influenced by previous experience."

        ApplicationTable(1, 47) = 13
        ApplicationTable(2, 47) = "Polymers"
        ApplicationTable(3, 47) = "Suspension polymerization"
        ApplicationTable(4, 47) = "Liquid monomer droplets polymerize to solid polymer (e.g. PVC, polystyrene, polyethylene, polymethylmethacrylate)"
        ApplicationTable(5, 47) = "Solids suspension"
        ApplicationTable(6, 47) = "Settling velocity (design for 0.13 m/s ˜ 25 ft/min)"
        ApplicationTable(7, 47) = 8
        ApplicationTable(8, 47) = 10
        ApplicationTable(9, 47) = 1
        ApplicationTable(10, 47) = 1
        ApplicationTable(11, 47) = "Tip speed influences droplet size and therefore polymer particle size."

        ApplicationTable(1, 48) = 13
        ApplicationTable(2, 48) = "Polymers"
        ApplicationTable(3, 48) = "Emulsion polymerization"
        ApplicationTable(4, 48) = "Monomer emulsion usually in water stabilized with surfactants (e.g. acrylic polymers, polyvinyl-acetate, butadiene-styrene, copolymers, PVC)"
        ' The phenomena contains neither "SOLID" nor "GAS", so this entry takes the M-Scale label.
        ' That happens although the text mentions two phases.
        ApplicationTable(5, 48) = "Blending and motion (two phases behave As Double  phase)"
        ApplicationTable(6, 48) = "Viscosity (design for 1000 mPa.s)"
        ApplicationTable(7, 48) = 6
        ApplicationTable(8, 48) = 10
        ApplicationTable(9, 48) = 1
        ApplicationTable(10, 48) = 1
        ApplicationTable(11, 48) = "Surfactant is primarily responsible for particle size. Tip speeds around 4 m/s ˜ 800 ft/min necessary to avoid coagulation."

        ApplicationTable(1, 49) = 13
        ApplicationTable(2, 49) = "Polymers"
        ApplicationTable(3, 49) = "Stripper"
        ApplicationTable(4, 49) = "Steam stripping of monomer from polyester"
        ApplicationTable(5, 49) = "Solids suspension"
        ApplicationTable(6, 49) = "Settling velocity (depends on particle size)"
        ApplicationTable(7, 49) = 6
        ApplicationTable(8, 49) = 9
        ApplicationTable(9, 49) = 1
        ApplicationTable(10, 49) = 2
        ApplicationTable(11, 49) = "Scale-up may be based on equal free-liquid surface area/volume. Surface motion important."

        ApplicationTable(1, 50) = 13
        ApplicationTable(2, 50) = "Polymers"
        ApplicationTable(3, 50) = "Blend, Wash or Centrifuge Feed"
        ApplicationTable(4, 50) = "Agitated holding of suspended polymer"
        ApplicationTable(5, 50) = "Solids suspension"
        ApplicationTable(6, 50) = "Settling velocity"
        ApplicationTable(7, 50) = 2
        ApplicationTable(8, 50) = 6
        ApplicationTable(9, 50) = 1
        ApplicationTable(10, 50) = 1
        ApplicationTable(11, 50) = "Level of suspension determined by required uniformity of suspension."

        ApplicationTable(1, 51) = 14
        ApplicationTable(2, 51) = "Other applications"
        ApplicationTable(3, 51) = "Product storage (polymers)"
        ApplicationTable(4, 51) = "Storage of polymer suspensions"
        ApplicationTable(5, 51) = "Solids suspension"
        ApplicationTable(6, 51) = "Settling velocity"
        ApplicationTable(7, 51) = 2
        ApplicationTable(8, 51) = 3
        ApplicationTable(9, 51) = 1
        ApplicationTable(10, 51) = 1
        ApplicationTable(11, 51) = "Higher level of agitation may be required if the polymer particles are sticky."

        ApplicationTable(1, 52) = 14
        ApplicationTable(2, 52) = "Other applications"
        ApplicationTable(3, 52) = "Product storage (emulsions)"
        ApplicationTable(4, 52) = "Storage of emulsions"
        ApplicationTable(5, 52) = "Blending and Motion"
        ApplicationTable(6, 52) = "Viscosity"
        ApplicationTable(7, 52) = 2
        ApplicationTable(8, 52) = 3
        ApplicationTable(9, 52) = 1
        ApplicationTable(10, 52) = 1
        ApplicationTable(11, 52) = ""

        ApplicationTable(1, 53) = 13
        ApplicationTable(2, 53) = "Polymers"
        ApplicationTable(3, 53) = "Slurry tank"
        ApplicationTable(4, 53) = "Carbon-black slurry suspension and storage for elastomers"
        ApplicationTable(5, 53) = "Solids suspension"
        ApplicationTable(6, 53) = "Settling velocity (usually < 0.0025 m/s ˜ 0.5 ft/min)"
        ApplicationTable(7, 53) = 2
        ApplicationTable(8, 53) = 4
        ApplicationTable(9, 53) = 1
        ApplicationTable(10, 53) = 1
        ApplicationTable(11, 53) = "Blending scale of 2-3 for 5Wt% and 3-4 for 10Wt%."

        ApplicationTable(1, 54) = 14
        ApplicationTable(2, 54) = "Other applications"
        ApplicationTable(3, 54) = "Coagulator"
        ApplicationTable(4, 54) = "Chemical or steam coagulation of rubber crumb"
        ApplicationTable(5, 54) = "Solids suspension"
        ApplicationTable(6, 54) = "Settling velocity (design for 0.13 m/s ˜  25 ft/min)"
        ApplicationTable(7, 54) = 9
        ApplicationTable(8, 54) = 10
        ApplicationTable(9, 54) = 1
        ApplicationTable(10, 54) = 1
        ApplicationTable(11, 54) = "High scale of agitation keeps coagulated rubber in crumb form."

        ApplicationTable(1, 55) = 14
        ApplicationTable(2, 55) = "Other applications"
        ApplicationTable(3, 55) = "Crumb tank"
        ApplicationTable(4, 55) = "Washing and suspension of rubber crumb"
        ApplicationTable(5, 55) = "Solids suspension"
        ApplicationTable(6, 55) = "Settling velocity (design for 0.13 m/s ˜ 25 ft/min)"
        ApplicationTable(7, 55) = 6
        ApplicationTable(8, 55) = 8
        ApplicationTable(9, 55) = 2
        ApplicationTable(10, 55) = 1
        ApplicationTable(11, 55) = "Crumb can float. Use upper turbine to create surface swirl. Cut-off baffles may be used."

        ApplicationTable(1, 56) = 10
        ApplicationTable(2, 56) = "Corn wet milling"
        ApplicationTable(3, 56) = "Starch Reactor"
        ApplicationTable(4, 56) = "Add and mix (possibly caustic) chemicals to modify the starch."
        ApplicationTable(5, 56) = "Blending and motion"
        ApplicationTable(6, 56) = "Viscosity"
        ApplicationTable(7, 56) = 6
        ApplicationTable(8, 56) = 8
        ' Code 4 selects the disk turbine plus hydrofoil plus pitched blade turbine advice, which
        ' matches the three-impeller description in row 11.
        ApplicationTable(9, 56) = 4
        ApplicationTable(10, 56) = 3
        ApplicationTable(11, 56) = "Also called a modification tank. If chemicals are added at surface, a pitched blade turbine is used near the surface. Lower impellers are typically a hydrofoil and a disk style turbine. Addition directly into the lowest impeller is recommended."

        ApplicationTable(1, 57) = 14
        ApplicationTable(2, 57) = "Other applications"
        ApplicationTable(3, 57) = "Stripper"
        ApplicationTable(4, 57) = "Steam stripping of monomer from polymer"
        ApplicationTable(5, 57) = "Solids suspension"
        ApplicationTable(6, 57) = "Settling velocity depending on particle size"
        ApplicationTable(7, 57) = 6
        ApplicationTable(8, 57) = 9
        ApplicationTable(9, 57) = 1
        ApplicationTable(10, 57) = 1
        ApplicationTable(11, 57) = "Surface motion is important. Scale-up may be based on equal free liquid surface area or volume."


        ApplicationTable(1, 58) = 14
        ApplicationTable(2, 58) = "Other applications"
        ApplicationTable(3, 58) = "Blend tank, wash tank, or centrifuge feed"
        ApplicationTable(4, 58) = "Agitated holding of suspended polymer"
        ApplicationTable(5, 58) = "Solids suspension"
        ApplicationTable(6, 58) = "Particle settling velocity"
        ApplicationTable(7, 58) = 2
        ApplicationTable(8, 58) = 6
        ApplicationTable(9, 58) = 1
        ApplicationTable(10, 58) = 1
        ApplicationTable(11, 58) = "Level of suspension determined by uniformity required."

        ApplicationTable(1, 59) = 14
        ApplicationTable(2, 59) = "Other applications"
        ApplicationTable(3, 59) = "Slurry tank"
        ApplicationTable(4, 59) = "Carbon-black slurry suspension and storage for elastomers"
        ApplicationTable(5, 59) = "Solids suspension"
        ApplicationTable(6, 59) = "Particle settling velocity (usually < 0.0025 m/s ˜ 0.5 ft/min)"
        ApplicationTable(7, 59) = 2
        ApplicationTable(8, 59) = 4
        ApplicationTable(9, 59) = 1
        ApplicationTable(10, 59) = 1
        ApplicationTable(11, 59) = "Agitation required depends on Wt% solids. For 5Wt% carbon use agitation level 2-3. For 10Wt% carbon use agitation level 3-4."

        ' InitializeApplicationList selects "General" / "Blending" by name at start-up. Renaming
        ' either cell here must be matched there.
        ApplicationTable(1, 60) = 15
        ApplicationTable(2, 60) = "General"
        ApplicationTable(3, 60) = "Blending"
        ApplicationTable(4, 60) = "General liquid blending is the most common application. The type of impeller used is mostly determined by the Reynolds number. For turbulent applications, hydrofoil impellers are generally recommended. For transitional flow and laminar flow, different impeller styles are available depending on the application"
        ApplicationTable(5, 60) = "Blending and motion"
        ApplicationTable(6, 60) = "Viscosity"
        ' With both ends empty, no scale label is written, and the closing branch adds ". " after
        ' "Design variable: viscosity. ". The cleanup turns ". . " into ". ", and Trim leaves row
        ' 12 ending in "viscosity.".
        ApplicationTable(7, 60) = ""
        ApplicationTable(8, 60) = ""
        ApplicationTable(9, 60) = 1
        ApplicationTable(10, 60) = 1
        ApplicationTable(11, 60) = ""

        ApplicationTable(1, 61) = 15
        ApplicationTable(2, 61) = "General"
        ApplicationTable(3, 61) = "Solids suspension"
        ' With no purpose and no note, row 12 starts with the space put before the phenomena,
        ' which Trim removes. The result is "Solids suspension. Design variable: particle
        ' properties and weight percentage.".
        ApplicationTable(4, 61) = ""
        ApplicationTable(5, 61) = "Solids suspension"
        ApplicationTable(6, 61) = "Particle properties and weight percentage"
        ApplicationTable(7, 61) = ""
        ApplicationTable(8, 61) = ""
        ApplicationTable(9, 61) = 1
        ApplicationTable(10, 61) = 1
        ApplicationTable(11, 61) = ""

        ApplicationTable(1, 62) = 15
        ApplicationTable(2, 62) = "General"
        ApplicationTable(3, 62) = "Gas dispersion"
        ApplicationTable(4, 62) = ""
        ' The phenomena is empty here, yet the gas flag is still set, because the flag search also
        ' covers the name in row 3, "Gas dispersion".
        ApplicationTable(5, 62) = ""
        ApplicationTable(6, 62) = "Gas flow rate"
        ApplicationTable(7, 62) = ""
        ApplicationTable(8, 62) = ""
        ' Code 6 maps to the concave-blade gas-dispersing disk turbine with up-pumping hydrofoils.
        ' That is the same advice as the aerobic fermentation entries.
        ApplicationTable(9, 62) = 6
        ApplicationTable(10, 62) = 1
        ApplicationTable(11, 62) = "For high gas-flow rates use a concave blade turbine with vertically asymmetric blades (Bakker turbine). "

        ApplicationTable(1, 63) = 15
        ApplicationTable(2, 63) = "General"
        ApplicationTable(3, 63) = "Blending - side entering mixer"
        ApplicationTable(4, 63) = ""
        ApplicationTable(5, 63) = "Blending and motion"
        ApplicationTable(6, 63) = "Viscosity"
        ApplicationTable(7, 63) = ""
        ApplicationTable(8, 63) = ""
        ApplicationTable(9, 63) = 8
        ApplicationTable(10, 63) = 1
        ApplicationTable(11, 63) = ""

        ApplicationTable(1, 64) = 15
        ApplicationTable(2, 64) = "General"
        ApplicationTable(3, 64) = "Blending - viscous"
        ApplicationTable(4, 64) = ""
        ApplicationTable(5, 64) = "Blending and motion"
        ApplicationTable(6, 64) = "Viscosity"
        ApplicationTable(7, 64) = ""
        ApplicationTable(8, 64) = ""
        ApplicationTable(9, 64) = 7
        ApplicationTable(10, 64) = 1
        ApplicationTable(11, 64) = ""

        ApplicationTable(1, 65) = 15
        ApplicationTable(2, 65) = "General"
        ApplicationTable(3, 65) = "Blending - portable mixer"
        ApplicationTable(4, 65) = ""
        ApplicationTable(5, 65) = "Blending and motion"
        ApplicationTable(6, 65) = "Viscosity"
        ApplicationTable(7, 65) = ""
        ApplicationTable(8, 65) = ""
        ApplicationTable(9, 65) = 9
        ApplicationTable(10, 65) = 1
        ApplicationTable(11, 65) = ""

        ApplicationTable(1, 66) = 15
        ApplicationTable(2, 66) = "General"
        ApplicationTable(3, 66) = "Liquid dispersion - low viscosity"
        ApplicationTable(4, 66) = ""
        ApplicationTable(5, 66) = "Blending and motion"
        ApplicationTable(6, 66) = "Viscosity"
        ApplicationTable(7, 66) = ""
        ApplicationTable(8, 66) = ""
        ' The name "Liquid dispersion - low viscosity" contains "LIQUID DIS" once upper-cased, so
        ' row 15 is set from the name alone.
        ApplicationTable(9, 66) = 10
        ApplicationTable(10, 66) = 2
        ApplicationTable(11, 66) = ""

        ApplicationTable(1, 67) = 15
        ApplicationTable(2, 67) = "General"
        ApplicationTable(3, 67) = "Liquid dispersion - high viscosity"
        ApplicationTable(4, 67) = ""
        ApplicationTable(5, 67) = "Blending and motion"
        ApplicationTable(6, 67) = "Viscosity"
        ApplicationTable(7, 67) = ""
        ApplicationTable(8, 67) = ""
        ApplicationTable(9, 67) = 11
        ApplicationTable(10, 67) = 2
        ApplicationTable(11, 67) = ""

        ApplicationTable(1, 68) = 15
        ApplicationTable(2, 68) = "General"
        ApplicationTable(3, 68) = "Multiphase - liquid-gas-solid"
        ApplicationTable(4, 68) = ""
        ApplicationTable(5, 68) = "Gas dispersion and solids suspension"
        ApplicationTable(6, 68) = "Gas flow rate and off-bottom suspension criterion"
        ApplicationTable(7, 68) = ""
        ApplicationTable(8, 68) = ""
        ' This phenomena names both gas dispersion and solids suspension, so the solids flag and
        ' the gas flag are both set, and code 12 gives the sparger advice.
        ApplicationTable(9, 68) = 12
        ApplicationTable(10, 68) = 2
        ApplicationTable(11, 68) = ""

        ApplicationTable(1, 69) = 15
        ApplicationTable(2, 69) = "General"
        ApplicationTable(3, 69) = "Blending - corrosive"
        ApplicationTable(4, 69) = ""
        ApplicationTable(5, 69) = "Blending and motion"
        ApplicationTable(6, 69) = "Viscosity"
        ApplicationTable(7, 69) = ""
        ApplicationTable(8, 69) = ""
        ApplicationTable(9, 69) = 13
        ApplicationTable(10, 69) = 2
        ApplicationTable(11, 69) = ""

        ApplicationTable(1, 70) = 15
        ApplicationTable(2, 70) = "General"
        ApplicationTable(3, 70) = "Blending - bottom entering mixer"
        ApplicationTable(4, 70) = ""
        ApplicationTable(5, 70) = "Blending and motion"
        ApplicationTable(6, 70) = "Viscosity"
        ApplicationTable(7, 70) = ""
        ApplicationTable(8, 70) = ""
        ApplicationTable(9, 70) = 14
        ApplicationTable(10, 70) = 1
        ApplicationTable(11, 70) = "Bottom entering mixers may be shaft driven or magnetically driven."

        ApplicationTable(1, 71) = 14
        ApplicationTable(2, 71) = "Other applications"
        ApplicationTable(3, 71) = "Explosives"
        ApplicationTable(4, 71) = ""
        ApplicationTable(5, 71) = "Blending and motion"
        ApplicationTable(6, 71) = "Viscosity"
        ApplicationTable(7, 71) = ""
        ApplicationTable(8, 71) = ""
        ApplicationTable(9, 71) = 13
        ApplicationTable(10, 71) = 1
        ApplicationTable(11, 71) = "Usually highly-viscous pastes. May require glass lined high viscosity mixers."

        ApplicationTable(1, 72) = 14
        ApplicationTable(2, 72) = "Other applications"
        ApplicationTable(3, 72) = "Molten glass"
        ApplicationTable(4, 72) = ""
        ApplicationTable(5, 72) = "Blending and motion"
        ApplicationTable(6, 72) = "Viscosity"
        ApplicationTable(7, 72) = ""
        ApplicationTable(8, 72) = ""
        ' Row 9 value 0 selects "Specialized mixing systems are used."
        ApplicationTable(9, 72) = 0
        ApplicationTable(10, 72) = 1
        ApplicationTable(11, 72) = "Extremely high viscosities. Creeping flow. Impellers made out of platinum to prevent them from melting."

        ApplicationTable(1, 73) = 15
        ApplicationTable(2, 73) = "General"
        ' The heat-transfer flag is set twice over here: by the name and by the design variable
        ' "heat transfer rate" in row 12.
        ApplicationTable(3, 73) = "Blending and heat transfer"
        ApplicationTable(4, 73) = ""
        ApplicationTable(5, 73) = "Blending and motion"
        ApplicationTable(6, 73) = "Heat transfer rate"
        ApplicationTable(7, 73) = ""
        ApplicationTable(8, 73) = ""
        ApplicationTable(9, 73) = 1
        ApplicationTable(10, 73) = 1
        ApplicationTable(11, 73) = "External jackets or internal components such as helical coils or plate coils may be used."

        ' The items added here are the only values FillApplicationList can match against row 2. An
        ' industry cell in the table with no item here is never listed, and an item here with no
        ' column lists only the blank.
        AppMain.CB001industry.Items.Clear()
        AppMain.CB001industry.Items.Add("General")
        AppMain.CB001industry.Items.Add("Adhesives")
        AppMain.CB001industry.Items.Add("Ceramics")
        AppMain.CB001industry.Items.Add("Corn wet milling")
        AppMain.CB001industry.Items.Add("Fermentations")
        AppMain.CB001industry.Items.Add("Fuels and energy conversion")
        AppMain.CB001industry.Items.Add("Oils, fats and waxes")
        AppMain.CB001industry.Items.Add("Ore refining")
        AppMain.CB001industry.Items.Add("Paint and varnish")
        AppMain.CB001industry.Items.Add("Phosphorous")
        AppMain.CB001industry.Items.Add("Polymers")
        AppMain.CB001industry.Items.Add("Pulp and paper")
        AppMain.CB001industry.Items.Add("Water industries")
        AppMain.CB001industry.Items.Add("Other applications")
        ' This selects "General" before rows 12, 0 and 13 to 16 are derived. FillApplicationList,
        ' called at the end of this Sub, reads this selection to build the application list.
        AppMain.CB001industry.SelectedItem = "General"

        'BUILD MINI DESIGN TEXT
        'SET DEFAULT IMPELLER LIST FOR REGIME
        For Ind = 1 To MaxApplications
            ' Row 12 is built from the purpose (row 4), the note (row 11), the phenomena (row 5),
            ' the design variable (row 6) and the scale (rows 7 and 8). For column 1 it reads
            ' "Incorporate and suspend activated carbon in water. Surface motion ... make-down.
            ' Solids suspension. Design variable: settling velocity of carbon particles. Typical
            ' scale of agitation: 4 to 6."
            MiniTxt = ""
            If ApplicationTable(4, Ind) <> "" Then
                ' The purpose always gets ". " after it, even when it already ends in a period;
                ' the doubled period is cleaned up further down.
                MiniTxt = ApplicationTable(4, Ind) & ". "
            End If
            If ApplicationTable(11, Ind) <> "" Then
                MiniTxt &= ApplicationTable(11, Ind)
            End If
            ' The leading space separates the phenomena from the note, which has no trailing space
            ' of its own.
            If ApplicationTable(5, Ind) <> "" Then MiniTxt &= " " & ApplicationTable(5, Ind) & ". "
            ' LCase lowers the whole design variable, including any capital inside it; the later
            ' Replace on "newton" restores the one capital this table needs.
            If ApplicationTable(6, Ind) <> "" Then MiniTxt &= "Design variable: " & LCase(ApplicationTable(6, Ind)) & ". "
            ' A phenomena that mentions solids or gas gets the plain label. All others get the
            ' "M-Scale" label, including an empty phenomena cell as in the last entry. Column 28,
            ' "Blending and motion. Solids suspension", takes the plain label.
            If UCase(ApplicationTable(5, Ind)).Contains("SOLID") Or UCase(ApplicationTable(5, Ind)).Contains("GAS") Then
                ' An empty lower end writes no label at all, as for most "General" entries, and
                ' only the closing ". " below is added.
                If ApplicationTable(7, Ind) <> "" Then
                    MiniTxt &= " Typical scale of agitation: " & ApplicationTable(7, Ind)
                End If
            Else
                If ApplicationTable(7, Ind) <> "" Then
                    MiniTxt &= " Typical scale of agitation M-Scale: " & ApplicationTable(7, Ind)
                End If
            End If
            ' The comparison is on text, so equal ends such as 3 and 3 show a single value. When
            ' both ends are empty this also takes the Else branch.
            If ApplicationTable(8, Ind) <> "" And ApplicationTable(8, Ind) <> ApplicationTable(7, Ind) Then
                ' An upper end above 10 is shown as "or higher" and its own number is dropped.
                ' Column 31, with ends 10 and 12, reads "M-Scale: 10 or higher."
                If CInt(ApplicationTable(8, Ind)) > 10 Then
                    ' ChrW(160) is a non-breaking space, so a wrapping text box keeps "4 to 6" or
                    ' "10 or higher" on one line.
                    MiniTxt &= ChrW(160) & "or" & ChrW(160) & "higher."
                Else
                    ' For column 3, with ends 3 and 10, this gives "M-Scale: 3 to 10. ". Since 10
                    ' is not above 10, it still shows as a range.
                    MiniTxt &= ChrW(160) & "to" & ChrW(160) & ApplicationTable(8, Ind) & ". "
                End If
            Else
                ' This branch also runs when no scale label was written. It adds ". " right after
                ' "Design variable: ... . ", leaving ". . ", which the cleanup below reduces.
                MiniTxt &= ". "
            End If
            ' This removes a doubled period where a field already ends in one. Column 19's purpose
            ' ends in "acid." and gains ". ", giving "acid.. ", which becomes "acid. ".
            MiniTxt = Replace(MiniTxt, "..", ".")
            ' This handles the spaced case, ". . ", left when a field's ". " is followed by the
            ' closing ". ". For column 60, "viscosity. . " becomes "viscosity. ".
            MiniTxt = Replace(MiniTxt, ". .", ".")
            ' Replace compares case-sensitively here, so only lowercase "newton" is changed.
            MiniTxt = Replace(MiniTxt, "newton", "Newton")
            ' Trim removes the trailing space left by the last ". " and the leading space left
            ' when the purpose and note are empty.
            MiniTxt = Trim(MiniTxt)
            ' Row 12 is what FillProcessDesignLists shows as the process description, and it is
            ' also searched for the keyword flags below.
            ApplicationTable(12, Ind) = MiniTxt
        Next

        ' Row 0 is built in a separate pass over the same columns, and the flag pass below reads
        ' only rows 12 and 3.
        For Ind = 1 To MaxApplications

            ' A missing or non-numeric row 9 maps to 15. That value falls to Case Else and leaves
            ' the impeller text empty.
            If IsNumeric(ApplicationTable(9, Ind)) Then
                ' CInt turns the stored text, such as "2", into the code used by Select Case.
                LLL = CInt(ApplicationTable(9, Ind))
            Else
                LLL = 15
            End If

            ' Row 9 codes 0 to 14 map to fixed impeller advice, and any other number gives an
            ' empty row 0. Several entries share a code, for example 13 for "Blending - corrosive"
            ' and "Explosives". Changing one sentence changes the advice for every entry that
            ' carries that code.
            Select Case LLL
                ' For column 1, whose row 9 holds "2", this Select lands on Case 2 and stores the
                ' axial flow advice in row 0.
                Case 0
                    ApplicationTable(0, Ind) = "Specialized mixing systems are used."
                Case 1
                    ApplicationTable(0, Ind) = "Hydrofoil style impellers are recommended."
                Case 2
                    ApplicationTable(0, Ind) = "Axial flow impellers are recommended."
                Case 3
                    ApplicationTable(0, Ind) = "A disk turbine plus hydrofoil system is recommended."
                Case 4
                    ApplicationTable(0, Ind) = "A disk turbine plus hydrofoil plus pitched blade turbine system is recommended."
                Case 5
                    ApplicationTable(0, Ind) = "High-solidity, wide-blade, hydrofoils are recommended."
                Case 6
                    ApplicationTable(0, Ind) = "A concave-blade, gas-dispersing disk turbine with up-pumping high solidity hydrofoils is recommended."
                Case 7
                    ApplicationTable(0, Ind) = "For low Reynolds number, viscous mixing, a helical ribbon impeller is recommended."
                Case 8
                    ApplicationTable(0, Ind) = "Follow the placement guidelines for side-entering impellers."
                Case 9
                    ApplicationTable(0, Ind) = "Follow the placement guidelines for portable mixers."
                Case 10
                    ApplicationTable(0, Ind) = "Use one or more hydrofoil impellers on the main shaft in combination with a high-speed disperser on the second shaft."
                Case 11
                    ApplicationTable(0, Ind) = "Use a helical ribbon on the main shaft in combination with a high-speed disperser on the second shaft."
                Case 12
                    ApplicationTable(0, Ind) = "A concave-blade, gas-dispersing disk turbine mounted above the gas sparger along with an axial flow impeller located below the sparger is recommended."
                Case 13
                    ApplicationTable(0, Ind) = "Glass lined mixing equipment is recommended."
                Case 14
                    ApplicationTable(0, Ind) = "Bottom entering impellers."
                Case Else
                    ApplicationTable(0, Ind) = ""
            End Select

        Next

        Dim LowText As String
        ' Each column's four flags are first reset to False and then raised by keyword matches. A
        ' column that matches nothing keeps all four at False.
        For Ind = 1 To MaxApplications
            ' Flags are stored as the strings "True" and "False", so readers must compare or
            ' convert them as text.
            ApplicationTable(13, Ind) = False
            ApplicationTable(14, Ind) = False
            ApplicationTable(15, Ind) = False
            ApplicationTable(16, Ind) = False
            ' The flags are computed from row 12 plus the application name, so this loop must run
            ' after row 12 is built above. Upper-casing makes the search case-insensitive. Any
            ' occurrence counts: column 5 is "Blending and motion" but gets the solids flag
            ' through "percent solids" in its design variable.
            LowText = UCase(ApplicationTable(12, Ind) & ApplicationTable(3, Ind))
            ' InStr returns the 1-based position of the match or 0 when it is absent, and the If
            ' treats any non-zero position as True. For column 20, "gypsum solids" in the note
            ' sets the solids flag.
            If InStr(1, LowText, "SOLID") Then
                ApplicationTable(13, Ind) = True
            End If
            ' Both the spaced and the hyphenated spelling set the gas flag, so either "gas
            ' dispersion" or "gas-dispersing" wording in rows 12 or 3 counts.
            If InStr(1, LowText, "GAS DIS") Then
                ApplicationTable(14, Ind) = True
            End If
            If InStr(1, LowText, "GAS-DIS") Then
                ApplicationTable(14, Ind) = True
            End If
            ' The liquid-dispersion flag comes from the names of the two "Liquid dispersion"
            ' entries. Both spellings are checked, as for gas.
            If InStr(1, LowText, "LIQUID DIS") Then
                ApplicationTable(15, Ind) = True
            End If
            If InStr(1, LowText, "LIQUID-DIS") Then
                ApplicationTable(15, Ind) = True
            End If
            ' Column 73 sets this through "heat transfer" in its name and its design variable.
            If InStr(1, LowText, "HEAT TR") Then
                ApplicationTable(16, Ind) = True
            End If
            ' The heat-transfer flag is also set by "cooling" or "heating" anywhere in the text,
            ' not only by "heat transfer".
            If InStr(1, LowText, "COOLING") Then
                ApplicationTable(16, Ind) = True
            End If
            If InStr(1, LowText, "HEATING") Then
                ApplicationTable(16, Ind) = True
            End If
        Next

        ' The application list is rebuilt only after rows 0 and 12 to 16 are complete, for the
        ' "General" industry selected above.
        FillApplicationList()
        InputValuesAreBeingSetProgrammatically = PreviousFrmValue

    End Sub
    ''' <summary>
    ''' This shows the description and impeller advice of the selected application and stores both
    ''' in the active design's AllData rows 25 and 26.
    ''' </summary>
    Public Sub FillProcessDesignLists()
        ' This Sub has two exit paths, the early Exit Sub for an empty selection and the normal
        ' end, and both restore the saved flag value.
        Dim PreviousFrmValue As Boolean
        PreviousFrmValue = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True

        Dim ApplicationString As String
        ' SelectedItem is Nothing when nothing is selected. Visual Basic compares Nothing equal to
        ' "", so that case also takes the clearing branch.
        ApplicationString = AppMain.CB002application.SelectedItem
        ' The blank item appended by FillApplicationList leads here, as does an empty list, and
        ' both clear the two texts.
        If ApplicationString = "" Then
            AppMain.TB007processdescription.Text = ""
            AppMain.TB008designinfo.Text = ""
            ' The cleared texts are written to the active design's rows 25 and 26. This keeps the
            ' design from holding descriptions of a previously chosen application.
            AllData(25, DsgnActive) = AppMain.TB007processdescription.Text
            AllData(26, DsgnActive) = AppMain.TB008designinfo.Text
            ' The flag must be restored before Exit Sub, otherwise it stays True after this call
            ' returns.
            InputValuesAreBeingSetProgrammatically = PreviousFrmValue
            Exit Sub
        End If

        ' Both variables are assigned only inside the matching branch, and they are used only
        ' there.
        Dim Application As String
        Dim ImpellerTypes As String
        ' Rows are matched on the application name and the selected industry, and the loop stops
        ' at the first matching column. A name that occurs under two industries, such as "Clay
        ' storage" at columns 15 and 42, shows the texts of the selected industry's column. If no column
        ' matches, both text boxes and AllData rows 25 and 26 keep their previous values.
        For Ind = 1 To MaxApplications
            If ApplicationTable(3, Ind) = ApplicationString And ApplicationTable(2, Ind) = AppMain.CB001industry.SelectedItem Then
                ' Row 12 becomes the process description and row 0 the impeller advice. For column
                ' 3 this shows the "3 to 10" scale text and "Hydrofoil style impellers are
                ' recommended.", since its row 9 code is 1.
                Application = ApplicationTable(12, Ind)
                ImpellerTypes = ApplicationTable(0, Ind)
                AppMain.TB007processdescription.Text = Application
                AppMain.TB008designinfo.Text = ImpellerTypes
                ' AllData is filled from the text boxes after they are set, so the stored values
                ' are exactly the texts shown on screen.
                AllData(25, DsgnActive) = AppMain.TB007processdescription.Text
                AllData(26, DsgnActive) = AppMain.TB008designinfo.Text
                ' Stopping at the first match makes the result depend on column order. Within one
                ' industry, though, each name occurs once in this table.
                Exit For
            End If
        Next
        ' The flag is restored whether a column matched or not, so a failed lookup also leaves the
        ' caller's value in place.
        InputValuesAreBeingSetProgrammatically = PreviousFrmValue
    End Sub

End Module
