' Lays out the impeller tab so that it follows the current form size and a scale factor. The
' single routine first places the bottom table directly under the upper table and stretches it
' down to the tab control's bottom edge. It then derives five absolute column widths from the
' bottom table's width and gives both tables the same widths, so their columns line up. Finally it
' switches off auto-sizing on each field of the four numbered impeller sets and gives each a fixed
' base size multiplied by fscale. No state is kept between calls, because every width is
' recomputed from the current control sizes.
Imports System.Data.OleDb
Imports System.Net.Mail
Imports Microsoft.VisualBasic.Devices
Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Web.WebView2.WinForms
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports System.Drawing.Printing


Partial Module CodeTabImpellers
    '---------------------------------------------------------------------------------------------------
    '---------------------------------------------------------------------------------------------------
    Public Sub SetImpTlpColumnWidth(fscale As Double)
        '--------------------------------------------------------------
        ' set the columnwidth of two impeller tables for responsivness
        '--------------------------------------------------------------

        'column width house keeping
        '--------------------------
        AppMain.TlpImpellerBottom.Location = New Point(0, AppMain.TlpImpellerForm.Location.Y + AppMain.TlpImpellerForm.Size.Height)
        ' The bottom table takes the upper table's width and fills the tab control's remaining
        ' height, less one pixel. This reads the Location set on the previous line, so the two
        ' lines must stay in this order. Example: tab height 800 and a top at 500 give a height of
        ' 299.
        AppMain.TlpImpellerBottom.Size = New Size(AppMain.TlpImpellerForm.Width, AppMain.TabControlProcess.Height - AppMain.TlpImpellerBottom.Location.Y - 1)

        ' The fractions add up to one, since 0.26 + 4 × 0.185 = 1.0, so the five columns exactly
        ' span the bottom table. Assigning the Double product to an Integer rounds it. Example: a
        ' width of 1000 gives 260 and 185, which total 1000; a width of 1001 gives 260.26 → 260
        ' and 185.185 → 185, leaving one pixel unused.
        Dim firstcolumnwidth As Integer = 0.26 * AppMain.TlpImpellerBottom.Width
        Dim secondcolumnwidth As Integer = 0.185 * AppMain.TlpImpellerBottom.Width
        ' The last column copies the second width, so columns one to four all share the same
        ' width.
        Dim thirdcolumnwidth As Integer = secondcolumnwidth

        ' set table IMPELLER BOTTOM
        '--------------------------
        AppMain.TlpImpellerBottom.ColumnStyles(0).SizeType = SizeType.Absolute
        ' With SizeType.Absolute, Width is read as pixels instead of a percentage share. That lets
        ' the computed widths replace whatever the designer set. Each table must have at least
        ' five column styles, or the index throws.
        AppMain.TlpImpellerBottom.ColumnStyles(0).Width = firstcolumnwidth
        AppMain.TlpImpellerBottom.ColumnStyles(1).SizeType = SizeType.Absolute
        AppMain.TlpImpellerBottom.ColumnStyles(1).Width = secondcolumnwidth
        AppMain.TlpImpellerBottom.ColumnStyles(2).SizeType = SizeType.Absolute
        AppMain.TlpImpellerBottom.ColumnStyles(2).Width = secondcolumnwidth
        AppMain.TlpImpellerBottom.ColumnStyles(3).SizeType = SizeType.Absolute
        AppMain.TlpImpellerBottom.ColumnStyles(3).Width = secondcolumnwidth
        AppMain.TlpImpellerBottom.ColumnStyles(4).SizeType = SizeType.Absolute
        AppMain.TlpImpellerBottom.ColumnStyles(4).Width = thirdcolumnwidth

        ' The upper table gets exactly the same widths as the bottom table, so a field in the
        ' upper table sits straight above the matching column below, whatever the window width.
        AppMain.TlpImpellerForm.ColumnStyles(0).SizeType = SizeType.Absolute
        AppMain.TlpImpellerForm.ColumnStyles(0).Width = firstcolumnwidth
        AppMain.TlpImpellerForm.ColumnStyles(1).SizeType = SizeType.Absolute
        AppMain.TlpImpellerForm.ColumnStyles(1).Width = secondcolumnwidth
        AppMain.TlpImpellerForm.ColumnStyles(2).SizeType = SizeType.Absolute
        AppMain.TlpImpellerForm.ColumnStyles(2).Width = secondcolumnwidth
        AppMain.TlpImpellerForm.ColumnStyles(3).SizeType = SizeType.Absolute
        AppMain.TlpImpellerForm.ColumnStyles(3).Width = secondcolumnwidth
        AppMain.TlpImpellerForm.ColumnStyles(4).SizeType = SizeType.Absolute
        AppMain.TlpImpellerForm.ColumnStyles(4).Width = thirdcolumnwidth

        'set the tlp columns
        AppMain.TbImpellerNote1.AutoSize = False
        ' Auto-sizing is switched off on each control of the first set before its Size is assigned
        ' below. This keeps the control's preferred size from replacing the fixed size.
        AppMain.TbPoTurb1.AutoSize = False
        AppMain.TbWDhub1.AutoSize = False
        AppMain.LbImpMinBthk1.AutoSize = False
        AppMain.TbAdjustPo1.AutoSize = False
        AppMain.LblActualPo1.AutoSize = False
        AppMain.TbAdjustNq1.AutoSize = False
        AppMain.LblActualNq1.AutoSize = False
        AppMain.CbGassedPgPu1.AutoSize = False
        AppMain.TbActualPgPu1.AutoSize = False

        ' Each base size is scaled by fscale, and the Double result is rounded to whole pixels.
        ' Example: fscale 1.25 turns 140 × 27 into 175 × 33.75 → 175 × 34. An fscale of 1 keeps
        ' the base pixels, and 0 would shrink every field to nothing.
        AppMain.TbImpellerNote1.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.TbPoTurb1.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.TbWDhub1.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.LbImpMinBthk1.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.TbAdjustPo1.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.LblActualPo1.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.TbAdjustNq1.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.LblActualNq1.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.CbGassedPgPu1.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.TbActualPgPu1.Size = New Size(140 * fscale, 27 * fscale)

        ' The second set follows the same pattern as the first: auto-size off, then 140 × 27
        ' scaled.
        AppMain.TbImpellerNote2.AutoSize = False
        AppMain.TbPoTurb2.AutoSize = False
        AppMain.TbWDhub2.AutoSize = False
        AppMain.LbImpMinBthk2.AutoSize = False
        AppMain.TbAdjustPo2.AutoSize = False
        AppMain.LblActualPo2.AutoSize = False
        AppMain.TbAdjustNq2.AutoSize = False
        AppMain.LblActualNq2.AutoSize = False
        AppMain.CbGassedPgPu2.AutoSize = False
        AppMain.TbActualPgPu2.AutoSize = False

        ' These sizes match the first set, so fields in the same row stay the same size across
        ' sets one to three.
        AppMain.TbImpellerNote2.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.TbPoTurb2.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.TbWDhub2.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.LbImpMinBthk2.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.TbAdjustPo2.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.LblActualPo2.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.TbAdjustNq2.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.LblActualNq2.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.CbGassedPgPu2.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.TbActualPgPu2.Size = New Size(140 * fscale, 27 * fscale)

        ' The third set repeats the pattern with the same 140 × 27 base size.
        AppMain.TbImpellerNote3.AutoSize = False
        AppMain.TbPoTurb3.AutoSize = False
        AppMain.TbWDhub3.AutoSize = False
        AppMain.LbImpMinBthk3.AutoSize = False
        AppMain.TbAdjustPo3.AutoSize = False
        AppMain.LblActualPo3.AutoSize = False
        AppMain.TbAdjustNq3.AutoSize = False
        AppMain.LblActualNq3.AutoSize = False
        AppMain.CbGassedPgPu3.AutoSize = False
        AppMain.TbActualPgPu3.AutoSize = False

        AppMain.TbImpellerNote3.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.TbPoTurb3.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.TbWDhub3.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.LbImpMinBthk3.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.TbAdjustPo3.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.LblActualPo3.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.TbAdjustNq3.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.LblActualNq3.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.CbGassedPgPu3.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.TbActualPgPu3.Size = New Size(140 * fscale, 27 * fscale)

        ' The fourth set also has auto-sizing switched off before it is sized.
        AppMain.TbImpellerNote4.AutoSize = False
        AppMain.TbPoTurb4.AutoSize = False
        AppMain.TbWDhub4.AutoSize = False
        AppMain.LbImpMinBthk4.AutoSize = False
        AppMain.TbAdjustPo4.AutoSize = False
        AppMain.LblActualPo4.AutoSize = False
        AppMain.TbAdjustNq4.AutoSize = False
        AppMain.LblActualNq4.AutoSize = False
        AppMain.CbGassedPgPu4.AutoSize = False
        AppMain.TbActualPgPu4.AutoSize = False

        ' The fourth set uses a base width of 117 instead of 140, although its table column gets
        ' the same width as the others. Example: at fscale 1.25 the width becomes 146.25 → 146
        ' pixels, while the height stays at 34.
        AppMain.TbImpellerNote4.Size = New Size(117 * fscale, 27 * fscale)
        AppMain.TbPoTurb4.Size = New Size(117 * fscale, 27 * fscale)
        AppMain.TbWDhub4.Size = New Size(117 * fscale, 27 * fscale)
        AppMain.LbImpMinBthk4.Size = New Size(117 * fscale, 27 * fscale)
        AppMain.TbAdjustPo4.Size = New Size(117 * fscale, 27 * fscale)
        AppMain.LblActualPo4.Size = New Size(117 * fscale, 27 * fscale)
        AppMain.TbAdjustNq4.Size = New Size(117 * fscale, 27 * fscale)
        AppMain.LblActualNq4.Size = New Size(117 * fscale, 27 * fscale)
        AppMain.CbGassedPgPu4.Size = New Size(117 * fscale, 27 * fscale)
        AppMain.TbActualPgPu4.Size = New Size(117 * fscale, 27 * fscale)

        ' Sixteen labels, LB240 to LB255, are fixed in size the same way, so each keeps the size
        ' given below instead of growing with its text.
        AppMain.LB240.AutoSize = False
        AppMain.LB241.AutoSize = False
        AppMain.LB242.AutoSize = False
        AppMain.LB243.AutoSize = False
        AppMain.LB244.AutoSize = False
        AppMain.LB245.AutoSize = False
        AppMain.LB246.AutoSize = False
        AppMain.LB247.AutoSize = False
        AppMain.LB248.AutoSize = False
        AppMain.LB249.AutoSize = False
        AppMain.LB250.AutoSize = False
        AppMain.LB251.AutoSize = False
        AppMain.LB252.AutoSize = False
        AppMain.LB253.AutoSize = False
        AppMain.LB254.AutoSize = False
        AppMain.LB255.AutoSize = False


        ' The first twelve of these labels use the 140 × 27 base size, the same as the fields in
        ' sets one to three.
        AppMain.LB240.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.LB241.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.LB242.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.LB243.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.LB244.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.LB245.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.LB246.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.LB247.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.LB248.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.LB249.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.LB250.Size = New Size(140 * fscale, 27 * fscale)
        AppMain.LB251.Size = New Size(140 * fscale, 27 * fscale)

        ' The last four labels use the narrower 117 base width, matching the fourth set's fields
        ' above.
        AppMain.LB252.Size = New Size(117 * fscale, 27 * fscale)
        AppMain.LB253.Size = New Size(117 * fscale, 27 * fscale)
        AppMain.LB254.Size = New Size(117 * fscale, 27 * fscale)
        AppMain.LB255.Size = New Size(117 * fscale, 27 * fscale)

        'set the tlp columns
        AppMain.CB041impstyle1.AutoSize = False
        ' This second group of fields for sets two to four is also made fixed-size; its first
        ' member, CB041impstyle1, is handled on the line above. The group is then sized with a
        ' base height of 28 instead of 27.
        AppMain.CB042impstyle2.AutoSize = False
        AppMain.CB043impstyle3.AutoSize = False
        AppMain.CB044impstyle4.AutoSize = False

        ' Auto-sizing is switched off for the type selectors of all four sets.
        AppMain.CB051imptype1.AutoSize = False
        AppMain.CB052imptype2.AutoSize = False
        AppMain.CB053imptype3.AutoSize = False
        AppMain.CB054imptype4.AutoSize = False

        ' The blade-count selectors of the four sets are set to fixed size.
        AppMain.CB061nrblades1.AutoSize = False
        AppMain.CB062nrblades2.AutoSize = False
        AppMain.CB063nrblades3.AutoSize = False
        AppMain.CB064nrblades4.AutoSize = False

        ' The pump-direction selectors of the four sets are set to fixed size.
        AppMain.CB071pumpdir1.AutoSize = False
        AppMain.CB072pumpdir2.AutoSize = False
        AppMain.CB073pumpdir3.AutoSize = False
        AppMain.CB074pumpdir4.AutoSize = False

        ' The drive selectors of the four sets are set to fixed size.
        AppMain.CBimpellerdrive1.AutoSize = False
        AppMain.CBimpellerdrive2.AutoSize = False
        AppMain.CBimpellerdrive3.AutoSize = False
        AppMain.CBimpellerdrive4.AutoSize = False

        ' The diameter boxes of the four sets are set to fixed size, and the same goes for the
        ' width, angle, number and first/last groups that follow.
        AppMain.TB081D1.AutoSize = False
        AppMain.TB082D2.AutoSize = False
        AppMain.TB083D3.AutoSize = False
        AppMain.TB084D4.AutoSize = False

        AppMain.TB091bladewidth1.AutoSize = False
        AppMain.TB092bladewidth2.AutoSize = False
        AppMain.TB093bladewidth3.AutoSize = False
        AppMain.TB094bladewidth4.AutoSize = False

        AppMain.TB111bladeangle1.AutoSize = False
        AppMain.TB112bladeangle2.AutoSize = False
        AppMain.TB113bladeangle3.AutoSize = False
        AppMain.TB114bladeangle4.AutoSize = False

        AppMain.TB121impnr1.AutoSize = False
        AppMain.TB122impnr2.AutoSize = False
        AppMain.TB123impnr3.AutoSize = False
        AppMain.TB124impnr4.AutoSize = False

        AppMain.TB131firstc1.AutoSize = False
        AppMain.TB132firstc2.AutoSize = False
        AppMain.TB133firstc3.AutoSize = False
        AppMain.TB134firstc4.AutoSize = False

        AppMain.TB141lastc1.AutoSize = False
        AppMain.TB142lastc2.AutoSize = False
        AppMain.TB143lastc3.AutoSize = False
        AppMain.TB144lastc4.AutoSize = False

        ' The style selectors use a base width of 150, like the type and drive selectors, and
        ' every member of this group is 28 high. Example: at fscale 1.25 they become 187.5 × 35 →
        ' 188 × 35, because the rounding goes to the even value.
        AppMain.CB041impstyle1.Size = New Size(150 * fscale, 28 * fscale)
        AppMain.CB042impstyle2.Size = New Size(150 * fscale, 28 * fscale)
        AppMain.CB043impstyle3.Size = New Size(150 * fscale, 28 * fscale)
        AppMain.CB044impstyle4.Size = New Size(150 * fscale, 28 * fscale)

        ' The type selectors share the 150 × 28 base size with the style selectors above.
        AppMain.CB051imptype1.Size = New Size(150 * fscale, 28 * fscale)
        AppMain.CB052imptype2.Size = New Size(150 * fscale, 28 * fscale)
        AppMain.CB053imptype3.Size = New Size(150 * fscale, 28 * fscale)
        AppMain.CB054imptype4.Size = New Size(150 * fscale, 28 * fscale)

        ' The blade-count selectors fall back to the 140 base width. Unlike the first group, the
        ' fourth set here keeps the same width as the others.
        AppMain.CB061nrblades1.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.CB062nrblades2.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.CB063nrblades3.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.CB064nrblades4.Size = New Size(140 * fscale, 28 * fscale)

        ' The pump-direction selectors use 140 × 28 for all four sets.
        AppMain.CB071pumpdir1.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.CB072pumpdir2.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.CB073pumpdir3.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.CB074pumpdir4.Size = New Size(140 * fscale, 28 * fscale)

        ' The drive selectors return to the wider 150 base width.
        AppMain.CBimpellerdrive1.Size = New Size(150 * fscale, 28 * fscale)
        AppMain.CBimpellerdrive2.Size = New Size(150 * fscale, 28 * fscale)
        AppMain.CBimpellerdrive3.Size = New Size(150 * fscale, 28 * fscale)
        AppMain.CBimpellerdrive4.Size = New Size(150 * fscale, 28 * fscale)

        ' The diameter boxes use 140 × 28, and every remaining text field in this group uses the
        ' same size.
        AppMain.TB081D1.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.TB082D2.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.TB083D3.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.TB084D4.Size = New Size(140 * fscale, 28 * fscale)

        ' The blade-width boxes are sized the same as the diameter boxes.
        AppMain.TB091bladewidth1.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.TB092bladewidth2.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.TB093bladewidth3.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.TB094bladewidth4.Size = New Size(140 * fscale, 28 * fscale)

        ' The blade-angle boxes use 140 × 28 in all four sets.
        AppMain.TB111bladeangle1.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.TB112bladeangle2.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.TB113bladeangle3.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.TB114bladeangle4.Size = New Size(140 * fscale, 28 * fscale)

        ' The impeller-number boxes use 140 × 28 in all four sets.
        AppMain.TB121impnr1.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.TB122impnr2.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.TB123impnr3.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.TB124impnr4.Size = New Size(140 * fscale, 28 * fscale)

        ' The first-c boxes use 140 × 28 in all four sets.
        AppMain.TB131firstc1.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.TB132firstc2.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.TB133firstc3.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.TB134firstc4.Size = New Size(140 * fscale, 28 * fscale)

        ' The last-c boxes close the group with the same 140 × 28 base size. The routine then ends
        ' without returning anything, leaving both tables and all their fields resized in place.
        AppMain.TB141lastc1.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.TB142lastc2.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.TB143lastc3.Size = New Size(140 * fscale, 28 * fscale)
        AppMain.TB144lastc4.Size = New Size(140 * fscale, 28 * fscale)

    End Sub

End Module
'---------------------------------------------------------------------------------------------------
'---------------------------------------------------------------------------------------------------
'---------------------------------------------------------------------------------------------------
