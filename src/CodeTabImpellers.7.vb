' Shows, enables and sizes the controls of the impeller tab of the main form, reaching every
' control through the shared form instance AppMainCODE.AppMain and keeping no state of its own.
' The controls sit in two table layout panels, TlpImpellerForm and TlpImpellerBottom, and cover
' pump shafts numbered 1 to 4. Making the controls visible and enabled ends with a forced relayout
' of both tables. Row heights for both tables are derived from one row height, and autoscroll on
' the bottom table can be switched off separately. None of the routines calls another, so each
' caller decides the order in which they run.
Partial Module CodeTabImpellers
	'makes all the impeller controls of the four shafts visible and enabled,
	' and lays out the impeller tables again
	Public Sub PerformLayoutImpellerTabControls()

		'below a list of the Impeller items of a pump shaft:
		' impeller note, PoTurb, WDhub, ImpMinBthk,
		' adjust Po, actual Po, adjust Nq, actual Nq, gassed Pg/Pu, actual Pg/Pu,
		' impeller style, impeller type, nr of blades, pump direction, impeller drive,
		' D, blade width, blade angle, impeller nr, first and last contour
		AppMainCODE.AppMain.TbImpellerNote1.Visible = True
		AppMainCODE.AppMain.TbPoTurb1.Visible = True
		AppMainCODE.AppMain.TbWDhub1.Visible = True
		AppMainCODE.AppMain.LbImpMinBthk1.Visible = True
		AppMainCODE.AppMain.TbAdjustPo1.Visible = True
		AppMainCODE.AppMain.LblActualPo1.Visible = True
		AppMainCODE.AppMain.TbAdjustNq1.Visible = True
		AppMainCODE.AppMain.LblActualNq1.Visible = True
		AppMainCODE.AppMain.CbGassedPgPu1.Visible = True
		AppMainCODE.AppMain.TbActualPgPu1.Visible = True
		' From here the same ten items repeat for shaft 2, then for shafts 3 and 4; the trailing
		' digit of each name is the shaft number, so this first group holds forty controls.
		AppMainCODE.AppMain.TbImpellerNote2.Visible = True
		AppMainCODE.AppMain.TbPoTurb2.Visible = True
		AppMainCODE.AppMain.TbWDhub2.Visible = True
		AppMainCODE.AppMain.LbImpMinBthk2.Visible = True
		AppMainCODE.AppMain.TbAdjustPo2.Visible = True
		AppMainCODE.AppMain.LblActualPo2.Visible = True
		AppMainCODE.AppMain.TbAdjustNq2.Visible = True
		AppMainCODE.AppMain.LblActualNq2.Visible = True
		AppMainCODE.AppMain.CbGassedPgPu2.Visible = True
		AppMainCODE.AppMain.TbActualPgPu2.Visible = True
		AppMainCODE.AppMain.TbImpellerNote3.Visible = True
		AppMainCODE.AppMain.TbPoTurb3.Visible = True
		AppMainCODE.AppMain.TbWDhub3.Visible = True
		AppMainCODE.AppMain.LbImpMinBthk3.Visible = True
		AppMainCODE.AppMain.TbAdjustPo3.Visible = True
		AppMainCODE.AppMain.LblActualPo3.Visible = True
		AppMainCODE.AppMain.TbAdjustNq3.Visible = True
		AppMainCODE.AppMain.LblActualNq3.Visible = True
		AppMainCODE.AppMain.CbGassedPgPu3.Visible = True
		AppMainCODE.AppMain.TbActualPgPu3.Visible = True
		AppMainCODE.AppMain.TbImpellerNote4.Visible = True
		AppMainCODE.AppMain.TbPoTurb4.Visible = True
		AppMainCODE.AppMain.TbWDhub4.Visible = True
		AppMainCODE.AppMain.LbImpMinBthk4.Visible = True
		AppMainCODE.AppMain.TbAdjustPo4.Visible = True
		AppMainCODE.AppMain.LblActualPo4.Visible = True
		AppMainCODE.AppMain.TbAdjustNq4.Visible = True
		AppMainCODE.AppMain.LblActualNq4.Visible = True
		AppMainCODE.AppMain.CbGassedPgPu4.Visible = True
		AppMainCODE.AppMain.TbActualPgPu4.Visible = True
		' The sixteen controls LB240 to LB255 carry no shaft digit and are handled as one
		' consecutively numbered run; they are not part of the item list above.
		AppMainCODE.AppMain.LB240.Visible = True
		AppMainCODE.AppMain.LB241.Visible = True
		AppMainCODE.AppMain.LB242.Visible = True
		AppMainCODE.AppMain.LB243.Visible = True
		AppMainCODE.AppMain.LB244.Visible = True
		AppMainCODE.AppMain.LB245.Visible = True
		AppMainCODE.AppMain.LB246.Visible = True
		AppMainCODE.AppMain.LB247.Visible = True
		AppMainCODE.AppMain.LB248.Visible = True
		AppMainCODE.AppMain.LB249.Visible = True
		AppMainCODE.AppMain.LB250.Visible = True
		AppMainCODE.AppMain.LB251.Visible = True
		AppMainCODE.AppMain.LB252.Visible = True
		AppMainCODE.AppMain.LB253.Visible = True
		AppMainCODE.AppMain.LB254.Visible = True
		AppMainCODE.AppMain.LB255.Visible = True
		' From here the controls are grouped by item instead of by shaft: four for style, then
		' four for type, and so on, eleven items and forty-four controls in all. In names such as
		' CB041impstyle1, the last digit of the leading number matches the shaft digit at the end.
		AppMainCODE.AppMain.CB041impstyle1.Visible = True
		AppMainCODE.AppMain.CB042impstyle2.Visible = True
		AppMainCODE.AppMain.CB043impstyle3.Visible = True
		AppMainCODE.AppMain.CB044impstyle4.Visible = True
		AppMainCODE.AppMain.CB051imptype1.Visible = True
		AppMainCODE.AppMain.CB052imptype2.Visible = True
		AppMainCODE.AppMain.CB053imptype3.Visible = True
		AppMainCODE.AppMain.CB054imptype4.Visible = True
		AppMainCODE.AppMain.CB061nrblades1.Visible = True
		AppMainCODE.AppMain.CB062nrblades2.Visible = True
		AppMainCODE.AppMain.CB063nrblades3.Visible = True
		AppMainCODE.AppMain.CB064nrblades4.Visible = True
		AppMainCODE.AppMain.CB071pumpdir1.Visible = True
		AppMainCODE.AppMain.CB072pumpdir2.Visible = True
		AppMainCODE.AppMain.CB073pumpdir3.Visible = True
		AppMainCODE.AppMain.CB074pumpdir4.Visible = True
		AppMainCODE.AppMain.CBimpellerdrive1.Visible = True
		AppMainCODE.AppMain.CBimpellerdrive2.Visible = True
		AppMainCODE.AppMain.CBimpellerdrive3.Visible = True
		AppMainCODE.AppMain.CBimpellerdrive4.Visible = True
		AppMainCODE.AppMain.TB081D1.Visible = True
		AppMainCODE.AppMain.TB082D2.Visible = True
		AppMainCODE.AppMain.TB083D3.Visible = True
		AppMainCODE.AppMain.TB084D4.Visible = True
		AppMainCODE.AppMain.TB091bladewidth1.Visible = True
		AppMainCODE.AppMain.TB092bladewidth2.Visible = True
		AppMainCODE.AppMain.TB093bladewidth3.Visible = True
		AppMainCODE.AppMain.TB094bladewidth4.Visible = True
		AppMainCODE.AppMain.TB111bladeangle1.Visible = True
		AppMainCODE.AppMain.TB112bladeangle2.Visible = True
		AppMainCODE.AppMain.TB113bladeangle3.Visible = True
		AppMainCODE.AppMain.TB114bladeangle4.Visible = True
		AppMainCODE.AppMain.TB121impnr1.Visible = True
		AppMainCODE.AppMain.TB122impnr2.Visible = True
		AppMainCODE.AppMain.TB123impnr3.Visible = True
		AppMainCODE.AppMain.TB124impnr4.Visible = True
		AppMainCODE.AppMain.TB131firstc1.Visible = True
		AppMainCODE.AppMain.TB132firstc2.Visible = True
		AppMainCODE.AppMain.TB133firstc3.Visible = True
		AppMainCODE.AppMain.TB134firstc4.Visible = True
		AppMainCODE.AppMain.TB141lastc1.Visible = True
		AppMainCODE.AppMain.TB142lastc2.Visible = True
		AppMainCODE.AppMain.TB143lastc3.Visible = True
		AppMainCODE.AppMain.TB144lastc4.Visible = True
		' The bottom table is laid out before the form table, here and again after the enabled
		' pass, so both tables place the 100 controls just made visible; PerformLayout forces this
		' now rather than waiting for the next layout event.
		AppMainCODE.AppMain.TlpImpellerBottom.PerformLayout()
		AppMainCODE.AppMain.TlpImpellerForm.PerformLayout()


		' The enabled pass walks exactly the same 100 controls in the same order as the visible
		' pass; a control added to only one of the two lists would get only one of the two
		' settings from this routine.
		AppMainCODE.AppMain.TbImpellerNote1.Enabled = True
		AppMainCODE.AppMain.TbPoTurb1.Enabled = True
		AppMainCODE.AppMain.TbWDhub1.Enabled = True
		AppMainCODE.AppMain.LbImpMinBthk1.Enabled = True
		AppMainCODE.AppMain.TbAdjustPo1.Enabled = True
		AppMainCODE.AppMain.LblActualPo1.Enabled = True
		AppMainCODE.AppMain.TbAdjustNq1.Enabled = True
		AppMainCODE.AppMain.LblActualNq1.Enabled = True
		AppMainCODE.AppMain.CbGassedPgPu1.Enabled = True
		AppMainCODE.AppMain.TbActualPgPu1.Enabled = True
		AppMainCODE.AppMain.TbImpellerNote2.Enabled = True
		AppMainCODE.AppMain.TbPoTurb2.Enabled = True
		AppMainCODE.AppMain.TbWDhub2.Enabled = True
		AppMainCODE.AppMain.LbImpMinBthk2.Enabled = True
		AppMainCODE.AppMain.TbAdjustPo2.Enabled = True
		AppMainCODE.AppMain.LblActualPo2.Enabled = True
		AppMainCODE.AppMain.TbAdjustNq2.Enabled = True
		AppMainCODE.AppMain.LblActualNq2.Enabled = True
		AppMainCODE.AppMain.CbGassedPgPu2.Enabled = True
		AppMainCODE.AppMain.TbActualPgPu2.Enabled = True
		AppMainCODE.AppMain.TbImpellerNote3.Enabled = True
		AppMainCODE.AppMain.TbPoTurb3.Enabled = True
		AppMainCODE.AppMain.TbWDhub3.Enabled = True
		AppMainCODE.AppMain.LbImpMinBthk3.Enabled = True
		AppMainCODE.AppMain.TbAdjustPo3.Enabled = True
		AppMainCODE.AppMain.LblActualPo3.Enabled = True
		AppMainCODE.AppMain.TbAdjustNq3.Enabled = True
		AppMainCODE.AppMain.LblActualNq3.Enabled = True
		AppMainCODE.AppMain.CbGassedPgPu3.Enabled = True
		AppMainCODE.AppMain.TbActualPgPu3.Enabled = True
		AppMainCODE.AppMain.TbImpellerNote4.Enabled = True
		AppMainCODE.AppMain.TbPoTurb4.Enabled = True
		AppMainCODE.AppMain.TbWDhub4.Enabled = True
		AppMainCODE.AppMain.LbImpMinBthk4.Enabled = True
		AppMainCODE.AppMain.TbAdjustPo4.Enabled = True
		AppMainCODE.AppMain.LblActualPo4.Enabled = True
		AppMainCODE.AppMain.TbAdjustNq4.Enabled = True
		AppMainCODE.AppMain.LblActualNq4.Enabled = True
		AppMainCODE.AppMain.CbGassedPgPu4.Enabled = True
		AppMainCODE.AppMain.TbActualPgPu4.Enabled = True
		AppMainCODE.AppMain.LB240.Enabled = True
		AppMainCODE.AppMain.LB241.Enabled = True
		AppMainCODE.AppMain.LB242.Enabled = True
		AppMainCODE.AppMain.LB243.Enabled = True
		AppMainCODE.AppMain.LB244.Enabled = True
		AppMainCODE.AppMain.LB245.Enabled = True
		AppMainCODE.AppMain.LB246.Enabled = True
		AppMainCODE.AppMain.LB247.Enabled = True
		AppMainCODE.AppMain.LB248.Enabled = True
		AppMainCODE.AppMain.LB249.Enabled = True
		AppMainCODE.AppMain.LB250.Enabled = True
		AppMainCODE.AppMain.LB251.Enabled = True
		AppMainCODE.AppMain.LB252.Enabled = True
		AppMainCODE.AppMain.LB253.Enabled = True
		AppMainCODE.AppMain.LB254.Enabled = True
		AppMainCODE.AppMain.LB255.Enabled = True
		AppMainCODE.AppMain.CB041impstyle1.Enabled = True
		AppMainCODE.AppMain.CB042impstyle2.Enabled = True
		AppMainCODE.AppMain.CB043impstyle3.Enabled = True
		AppMainCODE.AppMain.CB044impstyle4.Enabled = True
		AppMainCODE.AppMain.CB051imptype1.Enabled = True
		AppMainCODE.AppMain.CB052imptype2.Enabled = True
		AppMainCODE.AppMain.CB053imptype3.Enabled = True
		AppMainCODE.AppMain.CB054imptype4.Enabled = True
		AppMainCODE.AppMain.CB061nrblades1.Enabled = True
		AppMainCODE.AppMain.CB062nrblades2.Enabled = True
		AppMainCODE.AppMain.CB063nrblades3.Enabled = True
		AppMainCODE.AppMain.CB064nrblades4.Enabled = True
		AppMainCODE.AppMain.CB071pumpdir1.Enabled = True
		AppMainCODE.AppMain.CB072pumpdir2.Enabled = True
		AppMainCODE.AppMain.CB073pumpdir3.Enabled = True
		AppMainCODE.AppMain.CB074pumpdir4.Enabled = True
		AppMainCODE.AppMain.CBimpellerdrive1.Enabled = True
		AppMainCODE.AppMain.CBimpellerdrive2.Enabled = True
		AppMainCODE.AppMain.CBimpellerdrive3.Enabled = True
		AppMainCODE.AppMain.CBimpellerdrive4.Enabled = True
		AppMainCODE.AppMain.TB081D1.Enabled = True
		AppMainCODE.AppMain.TB082D2.Enabled = True
		AppMainCODE.AppMain.TB083D3.Enabled = True
		AppMainCODE.AppMain.TB084D4.Enabled = True
		AppMainCODE.AppMain.TB091bladewidth1.Enabled = True
		AppMainCODE.AppMain.TB092bladewidth2.Enabled = True
		AppMainCODE.AppMain.TB093bladewidth3.Enabled = True
		AppMainCODE.AppMain.TB094bladewidth4.Enabled = True
		AppMainCODE.AppMain.TB111bladeangle1.Enabled = True
		AppMainCODE.AppMain.TB112bladeangle2.Enabled = True
		AppMainCODE.AppMain.TB113bladeangle3.Enabled = True
		AppMainCODE.AppMain.TB114bladeangle4.Enabled = True
		AppMainCODE.AppMain.TB121impnr1.Enabled = True
		AppMainCODE.AppMain.TB122impnr2.Enabled = True
		AppMainCODE.AppMain.TB123impnr3.Enabled = True
		AppMainCODE.AppMain.TB124impnr4.Enabled = True
		AppMainCODE.AppMain.TB131firstc1.Enabled = True
		AppMainCODE.AppMain.TB132firstc2.Enabled = True
		AppMainCODE.AppMain.TB133firstc3.Enabled = True
		AppMainCODE.AppMain.TB134firstc4.Enabled = True
		AppMainCODE.AppMain.TB141lastc1.Enabled = True
		AppMainCODE.AppMain.TB142lastc2.Enabled = True
		AppMainCODE.AppMain.TB143lastc3.Enabled = True
		AppMainCODE.AppMain.TB144lastc4.Enabled = True
		' Second layout pass, after the enabled changes, keeping the same bottom-then-form order
		' as the first.
		AppMainCODE.AppMain.TlpImpellerBottom.PerformLayout()
		AppMainCODE.AppMain.TlpImpellerForm.PerformLayout()

	End Sub

	'the heights of all the rows are set to the same value,
	' except the first row of TlpImpellerForm, which is lower,
	' and the last row of TlpImpellerBottom, which is half as high
	Public Sub SetTlpImpellersAllRowsToSameHeight(RwHt As Integer)
		' The first form row gets 27/32 of the height, rounded by CInt: RwHt 32 gives 27, and RwHt
		' 20 gives 16.875 and so 17. The heights count as pixels only for rows whose style has
		' SizeType Absolute; each table needs a row style for every index used here, or RowStyles
		' throws ArgumentOutOfRangeException.
		AppMainCODE.AppMain.TlpImpellerForm.RowStyles(0).Height = CInt(RwHt * 27 / 32)
		Dim tlpirow As Integer
		' Every remaining form row, from 1 up to the last, gets the full height.
		For tlpirow = 1 To AppMainCODE.AppMain.TlpImpellerForm.RowCount - 1
			AppMainCODE.AppMain.TlpImpellerForm.RowStyles(tlpirow).Height = RwHt
		Next
		' Bottom rows from 1 up to one before the last get the full height. Row 0 of the bottom
		' table is not set in this routine and keeps whatever height it already has; with two rows
		' or fewer this loop runs no times.
		For tlpirow = 1 To AppMainCODE.AppMain.TlpImpellerBottom.RowCount - 2
			AppMainCODE.AppMain.TlpImpellerBottom.RowStyles(tlpirow).Height = RwHt
		Next
		' The index is set explicitly to the last row instead of relying on the loop variable's
		' value after the loop; with a single row this is row 0, which then gets the half height.
		tlpirow = AppMainCODE.AppMain.TlpImpellerBottom.RowCount - 1
		' The last bottom row gets half the height; CInt rounds halves to the even number, so RwHt
		' 25 gives 12.5 and then 12, while RwHt 27 gives 13.5 and then 14.
		AppMainCODE.AppMain.TlpImpellerBottom.RowStyles(tlpirow).Height = CInt(0.5 * RwHt)
	End Sub

	'here autoscroll of the bottom table is disabled again
	Public Sub SetImpellerBottomTableAutoScroll()
		' With AutoScroll off, the bottom table shows no scroll bars, so controls that extend past
		' its bounds are clipped instead of being reachable by scrolling.
		AppMainCODE.AppMain.TlpImpellerBottom.AutoScroll = False
	End Sub

End Module
