' Event handlers on the main form that turn zoom menu clicks and process-input edits into stored
' design values and recalculations. Most text and combo handlers share one pattern: GotFocus saves
' the control's text in oldinputtekst, and Leave compares the new text with it, so an unchanged
' field neither writes AllData nor triggers CalculateAndLVupdateNoDrawing. Each value goes into
' AllData at a fixed row in the column DsgnActive, so an edit changes only the active design. The
' zoom items act as a radio group, and they hold Starting at True while the windows are rescaled.
Partial Public Class AppMainWF
	Inherits System.Windows.Forms.Form

#Region "Zoom"

	Private Sub TsZoom100_Click(sender As Object, e As EventArgs) Handles TsZoom100.Click
		' Clicking the level that is already checked returns at once, so there is no rescale or
		' recentering.
		If sender.checked Then Exit Sub
		Me.SuspendLayout()
		' Starting is saved and forced to True so that handlers guarding on it, such as the
		' DropDownClosed handlers below, ignore events raised during the rescale. It is restored
		' to its saved value rather than set to False, so a zoom during startup leaves Starting
		' set.
		Dim KeepStarting As Boolean = Starting
		Starting = True
		TsZoom070.Checked = False
		TsZoom080.Checked = False
		sender.checked = True
		TsZoom125.Checked = False
		TsZoom150.Checked = False
		TsZoom180.Checked = False
		' The percentage passed matches the item, here 100. The main window is recentered only
		' after the rescale.
		InterfaceScaleDisplay.ZoomWindows(100)
		InterfaceWindowManagement.CenterAppMainWindow()
		Starting = KeepStarting
		' ResumeLayout(True) performs the layout that was held back while the check marks and
		' sizes changed.
		Me.ResumeLayout(True)
		AppMain.Cursor = Cursors.Default
	End Sub

	''' <summary>
	''' Same sequence as the 100% handler, with 125 as the zoom percentage.
	''' </summary>
	Private Sub TsZoom125_Click(sender As Object, e As EventArgs) Handles TsZoom125.Click
		If sender.checked Then Exit Sub
		Me.SuspendLayout()
		Dim KeepStarting As Boolean = Starting
		Starting = True
		sender.checked = True
		TsZoom070.Checked = False
		TsZoom080.Checked = False
		TsZoom100.Checked = False
		sender.checked = True
		TsZoom150.Checked = False
		TsZoom180.Checked = False
		InterfaceScaleDisplay.ZoomWindows(125)
		InterfaceWindowManagement.CenterAppMainWindow()
		Starting = KeepStarting
		Me.ResumeLayout(True)
		AppMain.Cursor = Cursors.Default
	End Sub

	''' <summary>
	''' Same sequence as the 100% handler, with 150 as the zoom percentage.
	''' </summary>
	Private Sub TsZoom150_Click(sender As Object, e As EventArgs) Handles TsZoom150.Click
		If sender.checked Then Exit Sub
		Me.SuspendLayout()
		Dim KeepStarting As Boolean = Starting
		Starting = True
		TsZoom070.Checked = False
		TsZoom080.Checked = False
		TsZoom100.Checked = False
		TsZoom125.Checked = False
		sender.checked = True
		TsZoom180.Checked = False
		InterfaceScaleDisplay.ZoomWindows(150)
		InterfaceWindowManagement.CenterAppMainWindow()
		Starting = KeepStarting
		Me.ResumeLayout(True)
		AppMain.Cursor = Cursors.Default
	End Sub

	''' <summary>
	''' Same sequence as the 100% handler, with 180 as the zoom percentage.
	''' </summary>
	Private Sub TsZoom180_Click(sender As Object, e As EventArgs) Handles TsZoom180.Click
		If sender.checked Then Exit Sub
		Me.SuspendLayout()
		Dim KeepStarting As Boolean = Starting
		Starting = True
		TsZoom070.Checked = False
		TsZoom080.Checked = False
		TsZoom100.Checked = False
		TsZoom125.Checked = False
		TsZoom150.Checked = False
		sender.checked = True
		InterfaceScaleDisplay.ZoomWindows(180)
		InterfaceWindowManagement.CenterAppMainWindow()
		Starting = KeepStarting
		Me.ResumeLayout(True)
		AppMain.Cursor = Cursors.Default
	End Sub

#End Region 'Zoom

#Region "Heat2Wall"

	'------------------------------------------------
	Private Sub CbCalcWallJacketHTres_LostFocus(sender As Object, e As EventArgs) Handles CbCalcWallJacketHTres.Leave
		newinputtekst = sender.text
		' Comparing with the text saved on GotFocus skips the write and the recalculation when the
		' user left the combo unchanged.
		If sender.text = oldinputtekst Then Exit Sub
		' Choosing "Calculate" sets row 2052, sets row 1679 and clears row 1678. Any other text
		' only clears 2052 and leaves rows 1679 and 1678 as they were.
		If sender.text = "Calculate" Then
			AllData(2052, DsgnActive) = True
			AllData(1679, DsgnActive) = True
			AllData(1678, DsgnActive) = False
		Else
			AllData(2052, DsgnActive) = False
		End If
		CalculateAndLVupdateNoDrawing(DsgnActive)
	End Sub

	Private Sub CbCalcWallJacketHTres_gotFocus(sender As Object, e As EventArgs) Handles CbCalcWallJacketHTres.GotFocus
		oldinputtekst = sender.Text
	End Sub

	Private Sub CbCalcWallJacketHTres_DropDownClosed(sender As Object, e As EventArgs) Handles CbCalcWallJacketHTres.DropDownClosed
		' Only a user's pick counts: the handler ignores startup, a failed launch, values set by
		' code, another selected tab, and a TabHeat2 that does not hold the focus.
		If Starting Or Not SuccessfulLaunch Then Exit Sub
		If InputValuesAreBeingSetProgrammatically Then Exit Sub
		If AppMain.TabControlProcess.SelectedTab.Name <> "TabHeat2" Then Exit Sub
		If Not TabHeat2.ContainsFocus Then Exit Sub
		Try
			If sender.selecteditem = "Calculate" Then
				AllData(2052, DsgnActive) = True
				' "Calculate" reveals and enables the flow-velocity box that the calculation uses.
				AppMain.TxtWallJacketFlowVel.Visible = True
				AppMain.TxtWallJacketFlowVel.Enabled = True
			Else
				AllData(2052, DsgnActive) = False
				AppMain.CbWallHTresistance.Enabled = True
				AppMain.CbWallHTresistance.BackColor = SyvivelTBbackColor
				AppMain.CbWallHTresistance.ForeColor = SyvivelTBtextEnabledColor
			End If
			' Tabbing away raises the combo's Leave event, so the LostFocus handler above runs the
			' recalculation; this handler itself never calls it.
			SendKeys.Send("{TAB}")
		Catch ex As Exception

		End Try
	End Sub
#End Region 'WallHT

#Region "Heat2Bottom"

	'------------------------------------------------
	Private Sub CbCalcBottomJacketHTres_LostFocus(sender As Object, e As EventArgs) Handles CbCalcBottomJacketHTres.Leave
		' Mirrors the wall-jacket handler, with row 2056 as the flag. Choosing "Calculate" here
		' also sets row 1679 and clears row 1678.
		newinputtekst = sender.text
		If sender.text = oldinputtekst Then Exit Sub
		If sender.text = "Calculate" Then
			AllData(2056, DsgnActive) = True
			AllData(1679, DsgnActive) = True
			AllData(1678, DsgnActive) = False
		Else
			AllData(2056, DsgnActive) = False
		End If
		CalculateAndLVupdateNoDrawing(DsgnActive)
	End Sub

	Private Sub CbCalcBottomJacketHTres_gotFocus(sender As Object, e As EventArgs) Handles CbCalcBottomJacketHTres.GotFocus
		oldinputtekst = sender.Text
	End Sub

	Private Sub CbCalcBottomJacketHTres_DropDownClosed(sender As Object, e As EventArgs) Handles CbCalcBottomJacketHTres.DropDownClosed
		' Same guards as the wall-jacket DropDownClosed handler; on "Calculate" it reveals
		' TxtBottomJacketFlowVel.
		If Starting Or Not SuccessfulLaunch Then Exit Sub
		If InputValuesAreBeingSetProgrammatically Then Exit Sub
		If AppMain.TabControlProcess.SelectedTab.Name <> "TabHeat2" Then Exit Sub
		If Not TabHeat2.ContainsFocus Then Exit Sub
		Try
			If sender.selecteditem = "Calculate" Then
				AllData(2056, DsgnActive) = True
				AppMain.TxtBottomJacketFlowVel.Visible = True
				AppMain.TxtBottomJacketFlowVel.Enabled = True
			Else
				AllData(2056, DsgnActive) = False
				AppMain.CbWallHTresistance.Enabled = True
				AppMain.CbWallHTresistance.BackColor = SyvivelTBbackColor
				AppMain.CbWallHTresistance.ForeColor = SyvivelTBtextEnabledColor
			End If
			SendKeys.Send("{TAB}")
		Catch ex As Exception

		End Try
	End Sub

	'------------------------------------------------
	Private Sub TxtWallJacketFlowVel_LostFocus(sender As Object, e As EventArgs) Handles TxtWallJacketFlowVel.Leave
		newinputtekst = sender.text
		If newinputtekst = oldinputtekst Then Exit Sub
		' The text, the target row 2053 and the bounds 0 and 100 go to InvoerDoubleLimit, and a
		' recalculation follows.
		InvoerDoubleLimit(sender, 2053, 0, 100)
		CalculateAndLVupdateNoDrawing(DsgnActive)
	End Sub

	Private Sub TxtWallJacketFlowVel_GotFocus(sender As Object, e As EventArgs) Handles TxtWallJacketFlowVel.GotFocus
		oldinputtekst = sender.text
	End Sub

	'------------------------------------------------
	Private Sub TxtWallJacketWidth_LostFocus(sender As Object, e As EventArgs) Handles TxtWallJacketWidth.Leave
		newinputtekst = sender.text
		If newinputtekst = oldinputtekst Then Exit Sub
		' Same as the flow velocity, with target row 2054 and bounds 0 to 100.
		InvoerDoubleLimit(sender, 2054, 0, 100)
		CalculateAndLVupdateNoDrawing(DsgnActive)
	End Sub

	Private Sub TxtWallJacketWidth_GotFocus(sender As Object, e As EventArgs) Handles TxtWallJacketWidth.GotFocus
		oldinputtekst = sender.text
	End Sub

	'------------------------------------------------
	Private Sub TxtBottomJacketFlowVel_LostFocus(sender As Object, e As EventArgs) Handles TxtBottomJacketFlowVel.Leave
		newinputtekst = sender.text
		If newinputtekst = oldinputtekst Then Exit Sub
		' Same handling for the bottom jacket, with target row 2057 and bounds 0 to 100.
		InvoerDoubleLimit(sender, 2057, 0, 100)
		CalculateAndLVupdateNoDrawing(DsgnActive)
	End Sub

	Private Sub TxtBottomJacketFlowVel_GotFocus(sender As Object, e As EventArgs) Handles TxtBottomJacketFlowVel.GotFocus
		oldinputtekst = sender.text
	End Sub

	'------------------------------------------------
	Private Sub TxtBottomJacketWidth_LostFocus(sender As Object, e As EventArgs) Handles TxtBottomJacketWidth.Leave
		newinputtekst = sender.text
		If newinputtekst = oldinputtekst Then Exit Sub
		' Same handling for the bottom jacket width, with target row 2058 and bounds 0 to 100.
		InvoerDoubleLimit(sender, 2058, 0, 100)
		CalculateAndLVupdateNoDrawing(DsgnActive)
	End Sub

	Private Sub TxtBottomJacketWidth_GotFocus(sender As Object, e As EventArgs) Handles TxtBottomJacketWidth.GotFocus
		oldinputtekst = sender.text
	End Sub

#End Region 'JacketBottom

#Region "Compressor"

	Private Sub CkCompressor_Clicked(sender As Object, e As EventArgs) Handles CkCompressor.Click
		' The check state goes straight into row 2087 with no old/new comparison. The gas-flow
		' controls are re-shown before recalculating, so fields that depend on the compressor
		' appear or hide first.
		AllData(2087, DsgnActive) = sender.checked
		VisibilityGasFlowForm(DsgnActive)
		CalculateAndLVupdateNoDrawing(DsgnActive)
	End Sub

	Private Sub TbCompressorEfficiency_Leave(sender As Object, e As EventArgs) Handles TbCompressorEfficiency.Leave
		newinputtekst = sender.text
		If newinputtekst = oldinputtekst Then Exit Sub
		' The efficiency has a lower bound of 10 rather than 0.
		InvoerDoubleLimit(sender, 2088, 10, 100)
		CalculateAndLVupdateNoDrawing(DsgnActive)
	End Sub

	Private Sub TbCompressorEfficiency_GotFocus(sender As Object, e As EventArgs) Handles TbCompressorEfficiency.GotFocus
		oldinputtekst = sender.text
	End Sub

	Private Sub TbComPipingDeltaP_Leave(sender As Object, e As EventArgs) Handles TbComPipingDeltaP.Leave
		newinputtekst = sender.text
		If newinputtekst = oldinputtekst Then Exit Sub
		Dim factor As Double
		' The unit shown in the label decides the multiplier, and ToUpper makes the match ignore
		' case. "(BAR" gives 100000, "(ATM" gives 101325, and any other label leaves the value
		' unscaled.
		If AppMain.LbCompPipingDeltaP.Text.ToUpper.Contains("(BAR") Then
			factor = 100000
		ElseIf AppMain.LbCompPipingDeltaP.Text.ToUpper.Contains("(ATM") Then
			factor = 101325
		Else
			factor = 1
		End If
		' The factor variable now holds the converted value; for example, 0.5 with a bar label
		' gives 0.5 × 100000 = 50000.
		factor *= ConvertDbl(sender.text)
		' The range check applies to the converted value, so with a bar label the input may go up
		' to 100. Values out of range put back the old text and skip the recalculation.
		If factor >= 0 And factor <= 10000000 Then
			AllData(2089, DsgnActive) = factor
			CalculateAndLVupdateNoDrawing(DsgnActive)
		Else
			sender.text = oldinputtekst
		End If
	End Sub

	Private Sub TbComPipingDeltaP_GotFocus(sender As Object, e As EventArgs) Handles TbComPipingDeltaP.GotFocus
		oldinputtekst = sender.text
	End Sub

#End Region 'compressor

#Region "Reactions"

	Private Sub TbReaction1Name_Leave(sender As Object, e As EventArgs) Handles TbReaction1Name.Leave
		newinputtekst = sender.text
		If newinputtekst = oldinputtekst Then Exit Sub
		' Reaction names are stored trimmed and trigger no recalculation. The report file is
		' rewritten only while the report list tab is showing.
		AllData(2100, DsgnActive) = newinputtekst.Trim
		If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive)
	End Sub

	Private Sub TbReaction2Name_Leave(sender As Object, e As EventArgs) Handles TbReaction2Name.Leave
		newinputtekst = sender.text
		If newinputtekst = oldinputtekst Then Exit Sub
		AllData(2101, DsgnActive) = newinputtekst.Trim
		If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive)
	End Sub

	Private Sub TbReaction1Time_Leave(sender As Object, e As EventArgs) Handles TbReaction1Time.Leave
		newinputtekst = sender.text
		If newinputtekst = oldinputtekst Then Exit Sub
		' The reaction time is limited to 0 to 1,000,000 and stored in row 2104; the second
		' reaction uses row 2105.
		InvoerDoubleLimit(sender, 2104, 0, 1000000)
		CalculateAndLVupdateNoDrawing(DsgnActive)
	End Sub

	Private Sub TbReaction2Time_Leave(sender As Object, e As EventArgs) Handles TbReaction2Time.Leave
		newinputtekst = sender.text
		If newinputtekst = oldinputtekst Then Exit Sub
		InvoerDoubleLimit(sender, 2105, 0, 1000000)
		CalculateAndLVupdateNoDrawing(DsgnActive)
	End Sub

	Private Sub TbReaction1Name_GotFocus(sender As Object, e As EventArgs) Handles TbReaction1Name.GotFocus
		oldinputtekst = sender.text
	End Sub

	Private Sub TbReaction2Name_GotFocus(sender As Object, e As EventArgs) Handles TbReaction2Name.GotFocus
		oldinputtekst = sender.text
	End Sub

	Private Sub TbReaction1Time_GotFocus(sender As Object, e As EventArgs) Handles TbReaction1Time.GotFocus
		oldinputtekst = sender.text
	End Sub

	Private Sub TbReaction2Time_GotFocus(sender As Object, e As EventArgs) Handles TbReaction2Time.GotFocus
		oldinputtekst = sender.text
	End Sub

	Private Sub CkReactions_Clicked(sender As Object, e As EventArgs) Handles CkReactions.Click
		' Same pattern as the compressor checkbox: the state goes to row 2095, the process-form
		' controls are re-shown, and then a recalculation runs.
		AllData(2095, DsgnActive) = sender.checked
		VisibilityProcessForm(DsgnActive)
		CalculateAndLVupdateNoDrawing(DsgnActive)
	End Sub

#End Region 'reactions

#Region "ProcessTime"

	Private Sub TbProcessTimeValue_LostFocus(sender As Object, e As EventArgs) Handles TbProcessTimeValue.Leave
		newinputtekst = sender.text
		If newinputtekst = oldinputtekst Then Exit Sub
		' Blank or whitespace input clears row 2124 and recalculates. Row 2125 keeps its previous
		' value.
		If newinputtekst.Trim = "" Then
			AllData(2124, DsgnActive) = ""
			CalculateAndLVupdateNoDrawing(DsgnActive)
			Exit Sub
		End If
		' Zero or negative values put back the old text without storing or recalculating.
		If ConvertDbl(newinputtekst) <= 0 Then
			sender.text = oldinputtekst
			Exit Sub
		Else
			AllData(2124, DsgnActive) = newinputtekst.Trim
			' Row 2124 keeps the trimmed text and row 2125 keeps the number times 3600; for
			' example, 2 gives 7200.
			AllData(2125, DsgnActive) = 3600 * ConvertDbl(newinputtekst)
			CalculateAndLVupdateNoDrawing(DsgnActive)
		End If
	End Sub

	Private Sub TbProcessTimeValue_GotFocus(sender As Object, e As EventArgs) Handles TbProcessTimeValue.GotFocus
		oldinputtekst = sender.text
	End Sub

	Private Sub TsBladePassFrequency_Click(sender As Object, e As EventArgs) Handles TsBladePassFrequency.Click
		' Toggles the shared BladePassFrequency flag and mirrors it in the menu check. This
		' handler triggers no recalculation.
		BladePassFrequency = Not BladePassFrequency
		sender.checked = BladePassFrequency
	End Sub

#End Region 'processtime

	Private Sub CkCalculateOTR_clicked(sender As Object, e As EventArgs) Handles CkCalculateOTR.Click
		' OTR and MTR calculation are kept exclusive. Checking OTR sets row 1899, clears row 2134
		' and unchecks CkCalculateMTR, and setting Checked from code does not raise that box's
		' Click handler. Unchecking only clears row 1899.
		If CkCalculateOTR.Checked Then
			AllData(1899, DsgnActive) = True
			AllData(2134, DsgnActive) = False
			AppMain.CkCalculateMTR.Checked = False
		Else
			AllData(1899, DsgnActive) = False
		End If
		CalculateAndLVupdateNoDrawing(DsgnActive)
	End Sub

End Class
