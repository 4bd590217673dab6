' Fills the equipment type combo box on the main form, AppMain.CB_Type, with the type names for
' one chosen style. FillTypeList takes the style text, picks the matching group of names and adds
' each name whose ImpAvailable check passes. While it adds items, it raises the shared
' InputValuesAreBeingSetProgrammatically flag and then puts back whatever value the flag had
' before.
Imports System.Drawing.Drawing2D

Partial Module CodeTabGuideEquipment


    ''' <summary>
    ''' Only appends to CB_Type.Items and never clears the list, so any items already in the list
    ''' stay ahead of the new ones. A TheStyle that matches no Case adds nothing, and the flag is
    ''' still restored.
    ''' </summary>
    Public Sub FillTypeList(ByVal TheStyle As String)

        ' Keeps the caller's flag value so the restore at the end does not end an outer
        ' programmatic update early. For example, if a caller already set the flag to True, it
        ' stays True after this call instead of dropping to False.
        Dim WasSetProgrammatically As Boolean = InputValuesAreBeingSetProgrammatically
        ' Marks the list changes made below as programmatic rather than user input, for the code
        ' that reads this shared flag.
        InputValuesAreBeingSetProgrammatically = True

        ' TheStyle must equal one of the Case strings exactly, and there is no Case Else.
        Select Case TheStyle
            ' Both shapes are added with no ImpAvailable check, so this style always yields two
            ' entries.
            Case "Mixing Systems"

                AppMain.CB_Type.Items.Add("Cylindrical - Vertical")
                AppMain.CB_Type.Items.Add("Rectangular")


            ' This group mixes entries that are always present with entries gated by ImpAvailable.
            Case "General"

                ' Added with no check, so the General list is never empty.
                AppMain.CB_Type.Items.Add("Hydrofoil and High-Efficiency")

                ' Entries appear in the order the statements run, not in index order. Here 55 and
                ' 56 are added after 57 and 58.
                If ImpAvailable(52) Then AppMain.CB_Type.Items.Add("Hydrofoil - Narrow")
                If ImpAvailable(53) Then AppMain.CB_Type.Items.Add("Hydrofoil - Intermediate")
                If ImpAvailable(54) Then AppMain.CB_Type.Items.Add("Hydrofoil - Medium")
                If ImpAvailable(57) Then AppMain.CB_Type.Items.Add("Hydrofoil - Wide")
                If ImpAvailable(58) Then AppMain.CB_Type.Items.Add("Hydrofoil - Extra Wide")
                If ImpAvailable(55) Then AppMain.CB_Type.Items.Add("Hydrofoil - Max")
                If ImpAvailable(56) Then AppMain.CB_Type.Items.Add("Hydrofoil - Max T")
                If ImpAvailable(59) Then AppMain.CB_Type.Items.Add("Hydrofoil - WingTip")


                ' Always added. It sits between the gated hydrofoil entries and the gated
                ' Propeller entry.
                AppMain.CB_Type.Items.Add("Pitched Blade")

                If ImpAvailable(62) Then AppMain.CB_Type.Items.Add("Propeller")

                AppMain.CB_Type.Items.Add("Straight Blade")

                If ImpAvailable(64) Then AppMain.CB_Type.Items.Add("Sweeper Curved")
                If ImpAvailable(65) Then AppMain.CB_Type.Items.Add("Sweeper Pitched")
                If ImpAvailable(66) Then AppMain.CB_Type.Items.Add("Sweeper Straight")


            ' Every entry from here on depends on its own ImpAvailable index. If none of a style's
            ' indexes pass, the style adds no items at all.
            Case "Disk Turbine"

                If ImpAvailable(1) Then AppMain.CB_Type.Items.Add("Bakker")
                If ImpAvailable(2) Then AppMain.CB_Type.Items.Add("Middleton")
                If ImpAvailable(3) Then AppMain.CB_Type.Items.Add("Smith")
                If ImpAvailable(4) Then AppMain.CB_Type.Items.Add("Van't Riet")
                If ImpAvailable(5) Then AppMain.CB_Type.Items.Add("Rushton")
                If ImpAvailable(6) Then AppMain.CB_Type.Items.Add("Rushton - Angled Blades")
                If ImpAvailable(8) Then AppMain.CB_Type.Items.Add("Full Disk")
                If ImpAvailable(10) Then AppMain.CB_Type.Items.Add("Vertical Curve")

            ' Only the listed indexes are checked. Numbers left out between them, such as 154, are
            ' never queried here.
            Case "Dispersers"

                If ImpAvailable(152) Then AppMain.CB_Type.Items.Add("Bar Turbine")
                If ImpAvailable(153) Then AppMain.CB_Type.Items.Add("Cowles")
                If ImpAvailable(155) Then AppMain.CB_Type.Items.Add("Disk Disperser")
                If ImpAvailable(156) Then AppMain.CB_Type.Items.Add("Dissolver")
                If ImpAvailable(159) Then AppMain.CB_Type.Items.Add("High Shear")
                If ImpAvailable(161) Then AppMain.CB_Type.Items.Add("Solids Breaker")


            ' Same pattern: one index per name, checked in the order written.
            Case "Glass Lined"

                If ImpAvailable(68) Then AppMain.CB_Type.Items.Add("Angled Blades")
                If ImpAvailable(69) Then AppMain.CB_Type.Items.Add("Concave Blades")
                If ImpAvailable(70) Then AppMain.CB_Type.Items.Add("Curved Blades")
                If ImpAvailable(71) Then AppMain.CB_Type.Items.Add("Disk Flat Blades")
                If ImpAvailable(72) Then AppMain.CB_Type.Items.Add("Hydrofoil Blades")
                If ImpAvailable(73) Then AppMain.CB_Type.Items.Add("Opti Blades")
                If ImpAvailable(74) Then AppMain.CB_Type.Items.Add("Pitched Blades")
                If ImpAvailable(75) Then AppMain.CB_Type.Items.Add("Retreat Curve")
                If ImpAvailable(76) Then AppMain.CB_Type.Items.Add("Ring Flat Blade")
                If ImpAvailable(78) Then AppMain.CB_Type.Items.Add("Vertical Blades")


            ' A single entry stands for two indexes.
            Case "Magnetic"

                ' VB's Or evaluates both ImpAvailable calls and adds one entry if either is True.
                ' For example, 142 False with 143 True still adds "Bottom Magnetic Mixer" once.
                If ImpAvailable(142) Or ImpAvailable(143) Then
                    AppMain.CB_Type.Items.Add("Bottom Magnetic Mixer")
                End If


            ' Index 184 and the ones after it are checked after 179, following the order of the
            ' statements.
            Case "Viscous"

                If ImpAvailable(179) Then AppMain.CB_Type.Items.Add("Helical Ribbon")
                If ImpAvailable(184) Then AppMain.CB_Type.Items.Add("Auger")
                If ImpAvailable(185) Then AppMain.CB_Type.Items.Add("ParaFlow")
                If ImpAvailable(186) Then AppMain.CB_Type.Items.Add("Anchor")
                If ImpAvailable(193) Then AppMain.CB_Type.Items.Add("Frame and Gate")


            ' The longest group. Its display order differs from its index order in two places.
            Case "Specialty"

                If ImpAvailable(99) Then AppMain.CB_Type.Items.Add("Aerators")
                If ImpAvailable(101) Then AppMain.CB_Type.Items.Add("Antiragging")
                If ImpAvailable(102) Then AppMain.CB_Type.Items.Add("Banana Blade")
                If ImpAvailable(103) Then AppMain.CB_Type.Items.Add("Brumagin")
                ' Index 106 is checked before 105, so "Combi Blade" comes before "Clean Edge" in
                ' the list.
                If ImpAvailable(106) Then AppMain.CB_Type.Items.Add("Combi Blade")
                If ImpAvailable(105) Then AppMain.CB_Type.Items.Add("Clean Edge")
                If ImpAvailable(107) Then AppMain.CB_Type.Items.Add("Cup Blade")
                If ImpAvailable(108) Then AppMain.CB_Type.Items.Add("Curved Blade")
                If ImpAvailable(110) Then AppMain.CB_Type.Items.Add("Deep Concave")
                If ImpAvailable(111) Then AppMain.CB_Type.Items.Add("Elephant Ear")
                If ImpAvailable(112) Then AppMain.CB_Type.Items.Add("Foam Breaker")
                If ImpAvailable(113) Then AppMain.CB_Type.Items.Add("Foam Raker")
                If ImpAvailable(114) Then AppMain.CB_Type.Items.Add("Gas Inducer")
                If ImpAvailable(117) Then AppMain.CB_Type.Items.Add("Long Blade")
                If ImpAvailable(118) Then AppMain.CB_Type.Items.Add("LowVisc-Blend")
                If ImpAvailable(119) Then AppMain.CB_Type.Items.Add("MaxVisc-Blend")
                If ImpAvailable(124) Then AppMain.CB_Type.Items.Add("Pumper")
                If ImpAvailable(126) Then AppMain.CB_Type.Items.Add("Ragless")
                If ImpAvailable(128) Then AppMain.CB_Type.Items.Add("Ring Blades")
                ' Index 138 is checked before 130, so "Single Blade" comes before "Slinger".
                If ImpAvailable(138) Then AppMain.CB_Type.Items.Add("Single Blade")
                If ImpAvailable(130) Then AppMain.CB_Type.Items.Add("Slinger")
                If ImpAvailable(133) Then AppMain.CB_Type.Items.Add("Spiral Spring")
                If ImpAvailable(140) Then AppMain.CB_Type.Items.Add("U-Z Blades")


            ' Counterflow entries are gated individually.
            Case "Counterflow"

                If ImpAvailable(145) Then AppMain.CB_Type.Items.Add("Counterflow MK1")
                If ImpAvailable(146) Then AppMain.CB_Type.Items.Add("Counterflow MK2")
                If ImpAvailable(147) Then AppMain.CB_Type.Items.Add("Counterflow Wide")
                ' Index 144 is the lowest index in this group but is added last.
                If ImpAvailable(144) Then AppMain.CB_Type.Items.Add("Counterflow JT")

            ' Manufacturer styles use the same per-index gating as the generic styles.
            Case "Chemineer"

                If ImpAvailable(11) Then AppMain.CB_Type.Items.Add("BT-6")
                If ImpAvailable(12) Then AppMain.CB_Type.Items.Add("CD-6")
                If ImpAvailable(13) Then AppMain.CB_Type.Items.Add("ChemShear")
                If ImpAvailable(18) Then AppMain.CB_Type.Items.Add("HE-3")
                If ImpAvailable(21) Then AppMain.CB_Type.Items.Add("JT-2 Transitional")
                ' Index 21 is checked before 19, so "JT-2 Transitional" comes before "Jetfoil".
                If ImpAvailable(19) Then AppMain.CB_Type.Items.Add("Jetfoil")
                If ImpAvailable(22) Then AppMain.CB_Type.Items.Add("Maxflo")

                ' One combined entry depends on two indexes, and index 24 matters only when 23
                ' passes. With 23 and 24 both True, the entry is "Maxflo W / Y". With 23 True and
                ' 24 False, it is "Maxflo W". With 23 False, nothing is added whatever 24 returns.
                If ImpAvailable(23) Then
                    If ImpAvailable(24) Then
                        AppMain.CB_Type.Items.Add("Maxflo W / Y")
                    Else
                        AppMain.CB_Type.Items.Add("Maxflo W")
                    End If
                End If

                If ImpAvailable(26) Then AppMain.CB_Type.Items.Add("RL-3 (Ragless)")
                If ImpAvailable(28) Then AppMain.CB_Type.Items.Add("SC-3")
                If ImpAvailable(29) Then AppMain.CB_Type.Items.Add("Smoothline")
                If ImpAvailable(30) Then AppMain.CB_Type.Items.Add("WSE-3")
                If ImpAvailable(31) Then AppMain.CB_Type.Items.Add("XE-3")

            ' Five gated entries, checked in rising index order.
            Case "Ekato"

                If ImpAvailable(33) Then AppMain.CB_Type.Items.Add("Combijet")
                If ImpAvailable(35) Then AppMain.CB_Type.Items.Add("EPOX-R")
                If ImpAvailable(36) Then AppMain.CB_Type.Items.Add("Gasjet")
                If ImpAvailable(41) Then AppMain.CB_Type.Items.Add("InterMig and Mig")
                If ImpAvailable(44) Then AppMain.CB_Type.Items.Add("Phasejet")

            ' Several entries combine two names in one item, each still tied to a single index.
            Case "Lightnin"

                If ImpAvailable(80) Then AppMain.CB_Type.Items.Add("A245 / R335 (Aerators)")
                If ImpAvailable(81) Then AppMain.CB_Type.Items.Add("A310 / A510")
                If ImpAvailable(83) Then AppMain.CB_Type.Items.Add("A315 / A345")
                If ImpAvailable(84) Then AppMain.CB_Type.Items.Add("A320 / A340")
                If ImpAvailable(85) Then AppMain.CB_Type.Items.Add("A333 Clean Edge")
                If ImpAvailable(89) Then AppMain.CB_Type.Items.Add("A6000 / A6100")

                If ImpAvailable(92) Then AppMain.CB_Type.Items.Add("KT-3")

                If ImpAvailable(94) Then AppMain.CB_Type.Items.Add("R130")
                If ImpAvailable(95) Then AppMain.CB_Type.Items.Add("R135")
                If ImpAvailable(97) Then AppMain.CB_Type.Items.Add("R500 / R510 (Dispersers)")

            ' Three gated entries, and this is the last style handled.
            Case "Sumitomo"

                If ImpAvailable(149) Then AppMain.CB_Type.Items.Add("LvBlend")
                If ImpAvailable(150) Then AppMain.CB_Type.Items.Add("MaxBlend")
                If ImpAvailable(151) Then AppMain.CB_Type.Items.Add("RfBlend")


        End Select

        ' Puts back the value saved on entry rather than setting False, so nested callers keep
        ' their own state.
        InputValuesAreBeingSetProgrammatically = WasSetProgrammatically

    End Sub

End Module
