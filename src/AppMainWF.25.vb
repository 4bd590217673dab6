' Event handlers on the main form for baffle and blend inputs. Each one writes the edited value
' into the shared AllData table, at a fixed field index for the active design column DsgnActive,
' and then starts a recalculation. Text inputs work in two steps: GotFocus saves the control's
' text in the shared oldinputtekst, and Leave compares the new text with it so that unchanged
' input triggers no recalculation. GotFocus must therefore run before Leave for the same control.
' Per-baffle fields sit in blocks eleven indices apart, and the baffle mode radio buttons keep
' fields 289, 290 and 1855 consistent with each other.
Option Explicit On

Partial Public Class AppMainWF
	Inherits Form


#Region "Baffles"
	Private Sub RB089bdmanual_click(sender As Object, e As EventArgs) Handles RbBafflesManual.Click

		Call CloseBaffleStylePanels(False)

		' Compares the stored flag 290 with the radio button's state. Clicking a choice that is
		' already active does nothing, so no redundant redesign or recalculation happens.
		If ConvertBool(AllData(290, DsgnActive)) <> ConvertBool(CStr(AppMain.RbBafflesManual.Checked)) Then

			If RbBafflesManual.Checked Then
				' Manual mode clears 289 and the none flag 1855, sets 290 and the text in 1856,
				' and unlocks the four geometry checkboxes. The swap buttons are hidden in this
				' mode.
				AllData(289, DsgnActive) = "FALSE"
				AllData(290, DsgnActive) = "TRUE"
				AllData(1855, DsgnActive) = "FALSE"
				AllData(1856, DsgnActive) = "Manual"
				AppMain.CK031bafflegeo1.Enabled = True
				AppMain.CK032bafflegeo2.Enabled = True
				AppMain.CK033bafflegeo3.Enabled = True
				AppMain.CK034bafflegeo4.Enabled = True
				AppMain.BtnSwapBaffles12.Visible = False
				AppMain.BtnSwapBaffles23.Visible = False
				AppMain.BtnSwapBaffles34.Visible = False
			Else
				AllData(290, DsgnActive) = "FALSE"
				AppMain.CK031bafflegeo1.Enabled = False
				AppMain.CK032bafflegeo2.Enabled = False
				AppMain.CK033bafflegeo3.Enabled = False
				AppMain.CK034bafflegeo4.Enabled = False
			End If

			' DesignBaffles runs first, so the visibility refresh and the recalculation work from
			' baffle data that reflects the new flags.
			Call DesignBaffles(DsgnActive)
			Call VisibilityBaffleForm()
			Call CalculateAndLVupdate(DsgnActive)

		End If

	End Sub


	Private Sub RbNoBaffles_click(sender As Object, e As EventArgs) Handles RbNoBaffles.Click

		Call CloseBaffleStylePanels(False)

		' Same guard as the manual handler, but keyed on field 1855.
		If ConvertBool(AllData(1855, DsgnActive)) <> ConvertBool(CStr(AppMain.RbNoBaffles.Checked)) Then

			If RbNoBaffles.Checked Then
				' Selecting none clears both 289 and 290, sets 1855, and writes "None" into 1856.
				' The geometry checkboxes are locked and the swap buttons hidden.
				AllData(289, DsgnActive) = "FALSE"
				AllData(290, DsgnActive) = "FALSE"
				AllData(1855, DsgnActive) = "TRUE"
				AllData(1856, DsgnActive) = "None"
				AppMain.CK031bafflegeo1.Enabled = False
				AppMain.CK032bafflegeo2.Enabled = False
				AppMain.CK033bafflegeo3.Enabled = False
				AppMain.CK034bafflegeo4.Enabled = False
				AppMain.BtnSwapBaffles12.Visible = False
				AppMain.BtnSwapBaffles23.Visible = False
				AppMain.BtnSwapBaffles34.Visible = False
			Else
				AllData(1855, DsgnActive) = "FALSE"
			End If

			Call DesignBaffles(DsgnActive)
			Call VisibilityBaffleForm()
			Call CalculateAndLVupdate(DsgnActive)

		End If

	End Sub


	'##########
	Private Sub CK031bafflegeo1_click(sender As Object, e As EventArgs) Handles CK031bafflegeo1.Click

		Call CloseBaffleStylePanels(False)

		' The checkbox state is stored as the Boolean's string form and read back elsewhere
		' through ConvertBool. Baffle slots are 11 indices apart (291, 302, 313, 324), with the
		' style at +1 and the count at +2. For example, slot 3 uses 313, 314 and 315.
		AllData(291, DsgnActive) = CStr(CK031bafflegeo1.Checked)
		Call CalculateAndLVupdate(DsgnActive)

	End Sub


	Private Sub CK032bafflegeo2_click(sender As Object, e As EventArgs) Handles CK032bafflegeo2.Click

		Call CloseBaffleStylePanels(False)

		' Slot 2 geometry flag, field 302.
		AllData(302, DsgnActive) = CStr(CK032bafflegeo2.Checked)
		Call CalculateAndLVupdate(DsgnActive)

	End Sub


	Private Sub CK033bafflegeo3_click(sender As Object, e As EventArgs) Handles CK033bafflegeo3.Click

		Call CloseBaffleStylePanels(False)

		' Slot 3 geometry flag, field 313.
		AllData(313, DsgnActive) = CStr(CK033bafflegeo3.Checked)
		Call CalculateAndLVupdate(DsgnActive)

	End Sub


	Private Sub CK034bafflegeo4_click(sender As Object, e As EventArgs) Handles CK034bafflegeo4.Click

		Call CloseBaffleStylePanels(False)

		' Slot 4 geometry flag, field 324.
		AllData(324, DsgnActive) = CStr(CK034bafflegeo4.Checked)
		Call CalculateAndLVupdate(DsgnActive)

	End Sub
	'##########


	'##########
	Private Sub CB027bafflestyle1_clicked(sender As Object, e As EventArgs) Handles CB027bafflestyle1.Click
		' A click on a combo box that already has focus raises no new GotFocus event. In preview
		' mode the focus handler is therefore replayed, so the style panels are refreshed on every
		' click.
		If PreviewEquipment = True Then CB027bafflestyle1_gotfocus(sender, e)
	End Sub


	Private Sub CB028bafflestyle2_clicked(sender As Object, e As EventArgs) Handles CB028bafflestyle2.Click
		If PreviewEquipment = True Then CB028bafflestyle2_gotfocus(sender, e)
	End Sub


	Private Sub CB029bafflestyle3_clicked(sender As Object, e As EventArgs) Handles CB029bafflestyle3.Click
		If PreviewEquipment = True Then CB029bafflestyle3_gotfocus(sender, e)
	End Sub


	Private Sub CB030bafflestyle4_clicked(sender As Object, e As EventArgs) Handles CB030bafflestyle4.Click
		If PreviewEquipment = True Then CB030bafflestyle4_gotfocus(sender, e)
	End Sub


	Private Sub CB027bafflestyle1_leave(sender As Object, e As EventArgs) Handles CB027bafflestyle1.Leave

		newinputtekst = sender.Text

		' The text is written to field 292 before the change check, so the stored value follows
		' the box even when no edit is detected.
		AllData(292, DsgnActive) = sender.text

		If Trim(sender.text) <> Trim(oldinputtekst) Then

			Call InvoerString(sender, 292)
			' If the chosen style is anything other than "None" and BaffleCount for the slot is
			' zero, the count field 293 is set to "1", so a newly chosen style starts with one
			' baffle. BaffleCount counts slots from 0, so slot 1 is index 0.
			If AllData(292, DsgnActive) <> "None" And BaffleCount(0, DsgnActive) = 0 Then
				AllData(293, DsgnActive) = "1"
			End If
			' Reloads the controls from the table so that the adjusted count appears on screen
			' before the recalculation.
			Call FillFormsFromAllData(DsgnActive)
			Call CalculateAndLVupdate(DsgnActive)

		End If

	End Sub


	Private Sub CB027bafflestyle1_gotfocus(sender As Object, e As EventArgs) Handles CB027bafflestyle1.GotFocus

		Dim nostring As Boolean = False

		' Visibility is sampled before VisibilityBaffleForm can change it. The last line compares
		' the before and after states and moves focus to the style radio button matching the
		' current text only when the panel has just appeared.
		Dim GroepBaffleLIN As Boolean = GrbBaffleStyles.Visible 'Remember LIN status before update
		oldinputtekst = sender.Text

		Call VisibilityBaffleForm()

		If PreviewEquipment = True And nostring = True Then
			AppMain.CB027bafflestyle1.MaxDropDownItems = 1
			AppMain.GrbBaffleStyles.Tag = CObj(1)
			Call SetBaffleStylePanels()
			Call CheckBaffleStyleRadioButtons(sender.text)
		Else
			' The drop-down shows up to 20 entries, and any open style panels are closed.
			AppMain.CB027bafflestyle1.MaxDropDownItems = 20
			Call CloseBaffleStylePanels(False)
		End If

		If GrbBaffleStyles.Visible = True And GroepBaffleLIN = False Then RbBaffleAlias(sender.Text).focus()

	End Sub


	Private Sub CB028bafflestyle2_leave(sender As Object, e As EventArgs) Handles CB028bafflestyle2.Leave

		newinputtekst = sender.Text

		' Same as slot 1, with style field 303, count field 304 and BaffleCount index 1.
		AllData(303, DsgnActive) = sender.text

		If Trim(sender.text) <> Trim(oldinputtekst) Then

			Call InvoerString(sender, 303)
			If AllData(303, DsgnActive) <> "None" And BaffleCount(1, DsgnActive) = 0 Then
				AllData(304, DsgnActive) = "1"
			End If
			Call FillFormsFromAllData(DsgnActive)
			Call CalculateAndLVupdate(DsgnActive)

		End If

	End Sub


	Private Sub CB028bafflestyle2_gotfocus(sender As Object, e As EventArgs) Handles CB028bafflestyle2.GotFocus

		Dim nostring As Boolean = False

		Dim GroepBaffleLIN As Boolean = GrbBaffleStyles.Visible 'Remember LIN status before update
		oldinputtekst = sender.Text

		Call VisibilityBaffleForm()

		If PreviewEquipment = True And nostring = True Then
			AppMain.CB028bafflestyle2.MaxDropDownItems = 1
			' Same as slot 1's handler with Tag 2, except that the radio buttons are checked
			' before the panels are set, the reverse of slot 1's order.
			AppMain.GrbBaffleStyles.Tag = CObj(2)
			Call CheckBaffleStyleRadioButtons(sender.text)
			Call SetBaffleStylePanels()
		Else
			AppMain.CB028bafflestyle2.MaxDropDownItems = 20
			Call CloseBaffleStylePanels(False)
		End If

		If GrbBaffleStyles.Visible = True And GroepBaffleLIN = False Then RbBaffleAlias(sender.Text).focus()

	End Sub


	Private Sub CB029bafflestyle3_leave(sender As Object, e As EventArgs) Handles CB029bafflestyle3.Leave

		newinputtekst = sender.Text

		' Same as slot 1, with style field 314, count field 315 and BaffleCount index 2.
		AllData(314, DsgnActive) = sender.text

		If Trim(sender.text) <> Trim(oldinputtekst) Then

			Call InvoerString(sender, 314)
			If AllData(314, DsgnActive) <> "None" And BaffleCount(2, DsgnActive) = 0 Then
				AllData(315, DsgnActive) = "1"
			End If
			Call FillFormsFromAllData(DsgnActive)
			Call CalculateAndLVupdate(DsgnActive)

		End If

	End Sub


	Private Sub CB029bafflestyle3_gotfocus(sender As Object, e As EventArgs) Handles CB029bafflestyle3.GotFocus

		Dim nostring As Boolean = False

		Dim GroepBaffleLIN As Boolean = GrbBaffleStyles.Visible 'Remember LIN status before update
		oldinputtekst = sender.Text

		Call VisibilityBaffleForm()

		If PreviewEquipment = True And nostring = True Then
			AppMain.CB029bafflestyle3.MaxDropDownItems = 1
			' Same as slot 2's handler, with Tag 3.
			AppMain.GrbBaffleStyles.Tag = CObj(3)
			Call CheckBaffleStyleRadioButtons(sender.text)
			Call SetBaffleStylePanels()
		Else
			AppMain.CB029bafflestyle3.MaxDropDownItems = 20
			Call CloseBaffleStylePanels(False)
		End If

		If GrbBaffleStyles.Visible = True And GroepBaffleLIN = False Then RbBaffleAlias(sender.Text).focus()

	End Sub


	Private Sub CB030bafflestyle4_leave(sender As Object, e As EventArgs) Handles CB030bafflestyle4.Leave

		newinputtekst = sender.Text

		' Same as slot 1, with style field 325, count field 326 and BaffleCount index 3.
		AllData(325, DsgnActive) = sender.text

		If Trim(sender.text) <> Trim(oldinputtekst) Then

			Call InvoerString(sender, 325)
			If AllData(325, DsgnActive) <> "None" And BaffleCount(3, DsgnActive) = 0 Then
				AllData(326, DsgnActive) = "1"
			End If
			Call FillFormsFromAllData(DsgnActive)
			Call CalculateAndLVupdate(DsgnActive)

		End If

	End Sub


	Private Sub CB030bafflestyle4_gotfocus(sender As Object, e As EventArgs) Handles CB030bafflestyle4.GotFocus

		Dim nostring As Boolean = False

		Dim GroepBaffleLIN As Boolean = GrbBaffleStyles.Visible 'Remember LIN status before update
		oldinputtekst = sender.Text

		Call VisibilityBaffleForm()

		If PreviewEquipment = True And nostring = True Then
			AppMain.CB030bafflestyle4.MaxDropDownItems = 1
			' Same as slot 2's handler, with Tag 4.
			AppMain.GrbBaffleStyles.Tag = CObj(4)
			Call CheckBaffleStyleRadioButtons(sender.text)
			Call SetBaffleStylePanels()
		Else
			AppMain.CB030bafflestyle4.MaxDropDownItems = 20
			Call CloseBaffleStylePanels(False)
		End If

		If GrbBaffleStyles.Visible = True And GroepBaffleLIN = False Then RbBaffleAlias(sender.Text).focus()

	End Sub


	'##########
#End Region


#Region "Blend"
	Private Sub TbLiqFlowRate_gotfocus(sender As Object, e As System.EventArgs) Handles TbLiqFlowRate.GotFocus
		' Saves the text so that Leave can detect whether the value was edited.
		oldinputtekst = sender.Text
	End Sub

	Private Sub TbLiqFlowRate_leave(sender As Object, e As System.EventArgs) Handles TbLiqFlowRate.Leave

		newinputtekst = sender.Text

		If Trim(newinputtekst) <> Trim(oldinputtekst) Then
			Call InvoerDouble(sender, 95)
			' InvoerDouble stores the entered number in field 95. In metric mode with the per-hour
			' or per-minute option selected, the value is divided down to a per-second rate. For
			' example, 36 per hour becomes 36 / 3600 = 0.01, and 3 per minute becomes 0.05. Other
			' unit settings leave the value as entered.
			If MetricUnits = True And AppMain.TsFlowRateM3HR.Checked = True Then
				AllData(95, DsgnActive) = CStr(ConvertDbl(AllData(95, DsgnActive)) / 3600)
			ElseIf MetricUnits = True And AppMain.TsFlowRateM3MIN.Checked = True Then
				AllData(95, DsgnActive) = CStr(ConvertDbl(AllData(95, DsgnActive)) / 60)
			End If
			' The residence time and residence-to-blend ratio labels are refreshed directly here,
			' because the following recalculation is the variant without drawing.
			AppMain.LbResidenceTimeValue.Text = TimeString(ResidenceTime(DsgnActive))
			AppMain.LbResBlendValue.Text = DecSepUI(PFNnoZero2digits(ResidenceTimeOverBlendTime(DsgnActive)))
			Call CalculateAndLVupdateNoDrawing(DsgnActive)
		End If

	End Sub


	Private Sub SwapImp12_Click(sender As Object, e As EventArgs) Handles SwapImp12.Click
		' Open preview panels are closed before the swap. The numeric argument names the adjacent
		' pair, from 12 for positions 1 and 2 up to 45 for positions 4 and 5.
		Call CloseAllPreviewPanels()
		Call SwapImpellers(12, DsgnActive)
		Call CalculateAndLVupdateNoDrawing(DsgnActive)
	End Sub


	Private Sub SwapImp23_Click(sender As Object, e As EventArgs) Handles SwapImp23.Click
		Call CloseAllPreviewPanels()
		Call SwapImpellers(23, DsgnActive)
		Call CalculateAndLVupdateNoDrawing(DsgnActive)
	End Sub


	Private Sub SwapImp34_Click(sender As Object, e As EventArgs) Handles SwapImp34.Click
		Call CloseAllPreviewPanels()
		Call SwapImpellers(34, DsgnActive)
		Call CalculateAndLVupdateNoDrawing(DsgnActive)
	End Sub


	Private Sub SwapImp45_Click(sender As Object, e As EventArgs) Handles SwapImp45.Click
		Call CloseAllPreviewPanels()
		Call SwapImpellers(45, DsgnActive)
		Call CalculateAndLVupdateNoDrawing(DsgnActive)
	End Sub


	Private Sub TsBtnFileInfo_Click(sender As Object, e As EventArgs) Handles TsBtnFileInfo.Click
		' Only switches the process tab control to the project tab; no data changes.
		AppMain.TabControlProcess.SelectedTab = TabProject
	End Sub


	Private Sub TbDropletVolumePercentageValue_leave(sender As Object, e As System.EventArgs) Handles TbDropletVolumePercentageValue.Leave

		newinputtekst = sender.Text

		If Trim(newinputtekst) <> Trim(oldinputtekst) Then
			' Accepts values from 0 to 100 and stores them in field 1080.
			Call InvoerDoubleSetLimit(sender, 1080, 0, 100)
			Call CalculateAndLVupdateNoDrawing(DsgnActive)
		End If

	End Sub


	Private Sub TbDropletVolumePercentageValue_gotfocus(sender As Object, e As System.EventArgs) Handles TbDropletVolumePercentageValue.GotFocus
		oldinputtekst = sender.Text
	End Sub


	Private Sub TbRPMspeed1_leave(sender As Object, e As System.EventArgs) Handles CbRPMspeed1.Leave

		'https://stackoverflow.com/questions/40295713/get-change-event-for-numericupdown-with-entering-a-value-manually

		newinputtekst = sender.Text

		If Trim(newinputtekst) <> Trim(oldinputtekst) Then
			Call InvoerDouble(sender, 403)
			' Field 404 is derived from the per-minute value in 403 by dividing by 60, so an entry
			' of 120 gives 2.
			AllData(404, DsgnActive) = CStr(ConvertDbl(AllData(403, DsgnActive)) / 60)
			Call CalculateAndLVupdateNoDrawing(DsgnActive)
			' The recalculation skips drawing, so the tank sketch is redrawn here, but only when
			' it is on screen.
			If DrawingVisible() = True Then Call DrawTankSketch(DsgnActive, 0)
		End If

	End Sub


	Private Sub TbRPMspeed1_gotfocus(sender As Object, e As System.EventArgs) Handles CbRPMspeed1.GotFocus
		oldinputtekst = sender.Text
	End Sub


	Private Sub TbRPMspeed2_leave(sender As Object, e As System.EventArgs) Handles CbRPMspeed2.Leave

		'https://stackoverflow.com/questions/40295713/get-change-event-for-numericupdown-with-entering-a-value-manually

		newinputtekst = sender.Text

		If Trim(newinputtekst) <> Trim(oldinputtekst) Then
			' Same as speed 1, with the entered value in field 423 and the derived per-second
			' value in 424.
			Call InvoerDouble(sender, 423)
			AllData(424, DsgnActive) = CStr(ConvertDbl(AllData(423, DsgnActive)) / 60)
			Call CalculateAndLVupdateNoDrawing(DsgnActive)
			If DrawingVisible() = True Then Call DrawTankSketch(DsgnActive, 0)
		End If

	End Sub


	Private Sub TbRPMspeed2_gotfocus(sender As Object, e As System.EventArgs) Handles CbRPMspeed2.GotFocus
		oldinputtekst = sender.Text
	End Sub
#End Region

End Class
