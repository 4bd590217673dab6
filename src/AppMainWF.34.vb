' Event handlers for the main form copy edited control values into the shared AllData table for
' the active design (DsgnActive), then start a recalculation, refresh the forms or rewrite the
' report. Text boxes use a GotFocus/Leave pair that shares the oldinputtekst and newinputtekst
' fields, so a value is stored only when its text has really changed. Swap buttons first move
' focus away from the edited control, then swap a pair of component slots, recalculate and refresh
' that component's form. Menu items switch the right-hand tab page, toggle result options, and
' keep groups of check items mutually exclusive before reapplying font scaling or report zoom.
Partial Public Class AppMainWF
    Inherits Form

    ''' <summary>
    ''' Commits the note only when its trimmed text differs from the text captured in
    ''' TbImpellerNote3_gotfocus. For example, "Note " and "Note" count as unchanged and nothing is
    ''' written. oldinputtekst is a single field shared by every box on this form, so the matching
    ''' GotFocus handler must run before this one for the comparison to mean anything.
    ''' </summary>
    Private Sub TbImpellerNote3_leave(sender As Object, e As EventArgs) Handles TbImpellerNote3.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' The impeller radio button picks which AllData slot receives the note: 287 when
            ' RBimpellers14 is checked, 730 otherwise. Both branches pass the same sender, so the
            ' text itself is handled identically.
            If AppMain.RBimpellers14.Checked = True Then
                InvoerString(sender, 287)
            Else
                InvoerString(sender, 730)  'Luchterdesign Note 3
            End If

            ' The report is regenerated only while the report list page is selected. On other
            ' pages the new note is not written out here.
            If CType(AppMain.TabControlRight.SelectedTab, TabPage).Name = "TabReportList" Then
                WriteReportFile(DsgnActive)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Captures the text before editing for the Leave comparison and closes any open preview
    ''' panels.
    ''' </summary>
    Private Sub TbImpellerNote3_gotfocus(sender As Object, e As EventArgs) Handles TbImpellerNote3.GotFocus
        oldinputtekst = sender.Text
        CloseAllPreviewPanels()
    End Sub
    ''' <summary>
    ''' Same pattern as note 3, using slots 288 and 731 instead.
    ''' </summary>
    Private Sub TbImpellerNote4_leave(sender As Object, e As EventArgs) Handles TbImpellerNote4.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            If AppMain.RBimpellers14.Checked = True Then
                InvoerString(sender, 288) 'First row
            Else
                InvoerString(sender, 731) 'Luchterdesign Note 4 
            End If
            If CType(AppMain.TabControlRight.SelectedTab, TabPage).Name = "TabReportList" Then
                WriteReportFile(DsgnActive)
            End If
        End If
    End Sub
    Private Sub TbImpellerNote4_gotfocus(sender As Object, e As EventArgs) Handles TbImpellerNote4.GotFocus
        oldinputtekst = sender.Text
        CloseAllPreviewPanels()
    End Sub

    ''' <summary>
    ''' These four menu items only select a page of the right-hand tab control; they write no design
    ''' data.
    ''' </summary>
    Private Sub TsmDrawing_Click(sender As Object, e As EventArgs) Handles TsmDrawing.Click
        AppMain.TabControlRight.SelectedTab = TabDrawing
    End Sub
    Private Sub TsmResults_Click(sender As Object, e As EventArgs) Handles TsmResults.Click
        AppMain.TabControlRight.SelectedTab = TabResults
    End Sub
    Private Sub TsmCompare_Click(sender As Object, e As EventArgs) Handles TsmCompare.Click
        AppMain.TabControlRight.SelectedTab = TabCompare
    End Sub
    Private Sub TsmReport_Click(sender As Object, e As EventArgs) Handles TsmReport.Click
        AppMain.TabControlRight.SelectedTab = TabReportList
    End Sub

    ''' <summary>
    ''' UndoMakeCopy runs before anything changes, so the toggle can be undone as one step.
    ''' </summary>
    Private Sub CkAutoPositionBaffles_clicked(sender As Object, e As EventArgs) Handles CkAutoPositionBaffles.Click
        CloseAllPreviewPanels()
        UndoMakeCopy()
        ' Stores the inverse of the checkbox state: a checked box writes the string "False" to
        ' slot 1857, and an unchecked box writes "True".
        AllData(1857, DsgnActive) = CStr(Not CkAutoPositionBaffles.Checked)
        ' The glass-lined baffle size step runs before the recalculation, so the calculation sees
        ' any size it sets.
        SetDefaultSizeForGlassLinedBafflesIfNeeded(DsgnActive)
        CalculateAndLVupdate(DsgnActive)
    End Sub

    ''' <summary>
    ''' Unlike the note boxes, the torque combos compare directly against the stored AllData value,
    ''' without trimming and without oldinputtekst. The recalculation runs only when the text
    ''' actually differs, so tabbing through unchanged costs nothing.
    ''' </summary>
    Private Sub CbShaftTorque1_Leave(sender As Object, e As EventArgs) Handles CbShaftTorque1.Leave
        If AllData(1858, DsgnActive) = sender.text Then
        Else
            AllData(1858, DsgnActive) = sender.text
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    ''' <summary>
    ''' The four torque combos differ only in their slot: 1858 to 1861, in order.
    ''' </summary>
    Private Sub CbShaftTorque2_Leave(sender As Object, e As EventArgs) Handles CbShaftTorque2.Leave
        If AllData(1859, DsgnActive) = sender.text Then
        Else
            AllData(1859, DsgnActive) = sender.text
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    Private Sub CbShaftTorque3_Leave(sender As Object, e As EventArgs) Handles CbShaftTorque3.Leave
        If AllData(1860, DsgnActive) = sender.text Then
        Else
            AllData(1860, DsgnActive) = sender.text
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    Private Sub CbShaftTorque4_Leave(sender As Object, e As EventArgs) Handles CbShaftTorque4.Leave
        If AllData(1861, DsgnActive) = sender.text Then
        Else
            AllData(1861, DsgnActive) = sender.text
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    ''' <summary>
    ''' On entry the whole design is recalculated and the forms refilled from AllData before the
    ''' user edits. oldinputtekst is taken before that refill, so it holds the text shown at focus
    ''' time; the Leave handler does not use it.
    ''' </summary>
    Private Sub CbShaftTorque1_GotFocus(sender As Object, e As EventArgs) Handles CbShaftTorque1.GotFocus
        oldinputtekst = sender.Text
        CalculateAll(DsgnActive)
        FillFormsFromAllData(DsgnActive)
    End Sub
    Private Sub CbShaftTorque2_GotFocus(sender As Object, e As EventArgs) Handles CbShaftTorque2.GotFocus
        oldinputtekst = sender.Text
        CalculateAll(DsgnActive)
        FillFormsFromAllData(DsgnActive)
    End Sub
    Private Sub CbShaftTorque3_GotFocus(sender As Object, e As EventArgs) Handles CbShaftTorque3.GotFocus
        oldinputtekst = sender.Text
        CalculateAll(DsgnActive)
        FillFormsFromAllData(DsgnActive)
    End Sub
    Private Sub CbShaftTorque4_GotFocus(sender As Object, e As EventArgs) Handles CbShaftTorque4.GotFocus
        oldinputtekst = sender.Text
        CalculateAll(DsgnActive)
        FillFormsFromAllData(DsgnActive)
    End Sub
    Private Sub BtnChangeFont_Click(sender As Object, e As EventArgs)
        ChangeAllFonts(FontScalingFromUI, True)
    End Sub


    ''' <summary>
    ''' Moving focus to TabControlProcess raises Leave on whatever box was being edited, so its
    ''' pending value is committed to AllData before the swap reads the data.
    ''' </summary>
    Private Sub BtnSwapDrive12_Click(sender As Object, e As EventArgs) Handles BtnSwapDrive12.Click
        TabControlProcess.Focus() 'Move focus away from any textCombobox
        CloseAllPreviewPanels()
        ' The pair code matches the button name (12, 23 or 34). The drive form's visibility is
        ' refreshed last, after the swap and the recalculation without drawing.
        SwapDrives(12, DsgnActive)
        CalculateAndLVupdateNoDrawing(DsgnActive)
        VisibilityDriveForm()
    End Sub
    Private Sub BtnSwapDrive23_Click(sender As Object, e As EventArgs) Handles BtnSwapDrive23.Click
        TabControlProcess.Focus()  'Move focus away from any textCombobox
        CloseAllPreviewPanels()
        SwapDrives(23, DsgnActive)
        CalculateAndLVupdateNoDrawing(DsgnActive)
        VisibilityDriveForm()
    End Sub
    Private Sub BtnSwapDrive34_Click(sender As Object, e As EventArgs) Handles BtnSwapDrive34.Click
        TabControlProcess.Focus()  'Move focus away from any textcombobox
        CloseAllPreviewPanels()
        SwapDrives(34, DsgnActive)
        CalculateAndLVupdateNoDrawing(DsgnActive)
        VisibilityDriveForm()
    End Sub
    ''' <summary>
    ''' The baffle, sparger, draft tube and stage divider swap buttons follow the same order as the
    ''' drive buttons. Each one commits focus, closes previews, swaps, recalculates without drawing,
    ''' then refreshes that component's form visibility.
    ''' </summary>
    Private Sub BtnSwapBaffles12_Click(sender As Object, e As EventArgs) Handles BtnSwapBaffles12.Click
        TabControlProcess.Focus() 'Move focus away from any textCombobox
        CloseAllPreviewPanels()
        SwapBaffles(12, DsgnActive)
        CalculateAndLVupdateNoDrawing(DsgnActive)
        VisibilityBaffleForm()
    End Sub
    Private Sub BtnSwapBaffles23_Click(sender As Object, e As EventArgs) Handles BtnSwapBaffles23.Click
        TabControlProcess.Focus() 'Move focus away from any textCombobox
        CloseAllPreviewPanels()
        SwapBaffles(23, DsgnActive)
        CalculateAndLVupdateNoDrawing(DsgnActive)
        VisibilityBaffleForm()
    End Sub
    Private Sub BtnSwapBaffles34_Click(sender As Object, e As EventArgs) Handles BtnSwapBaffles34.Click
        TabControlProcess.Focus() 'Move focus away from any textCombobox
        CloseAllPreviewPanels()
        SwapBaffles(34, DsgnActive)
        CalculateAndLVupdateNoDrawing(DsgnActive)
        VisibilityBaffleForm()
    End Sub
    Private Sub BtnSwapSparger12_Click(sender As Object, e As EventArgs) Handles BtnSwapSparger12.Click
        TabControlProcess.Focus() 'Move focus away from any textCombobox
        CloseAllPreviewPanels()
        SwapSpargers(12, DsgnActive)
        CalculateAndLVupdateNoDrawing(DsgnActive)
        VisibilitySpargerForm()
    End Sub
    Private Sub BtnSwapSparger23_Click(sender As Object, e As EventArgs) Handles BtnSwapSparger23.Click
        TabControlProcess.Focus() 'Move focus away from any textCombobox
        CloseAllPreviewPanels()
        SwapSpargers(23, DsgnActive)
        CalculateAndLVupdateNoDrawing(DsgnActive)
        VisibilitySpargerForm()
    End Sub
    Private Sub BtnSwapSparger34_Click(sender As Object, e As EventArgs) Handles BtnSwapSparger34.Click
        TabControlProcess.Focus() 'Move focus away from any textCombobox
        CloseAllPreviewPanels()
        SwapSpargers(34, DsgnActive)
        CalculateAndLVupdateNoDrawing(DsgnActive)
        VisibilitySpargerForm()
    End Sub
    Private Sub BtnSwapDraftTube12_Click(sender As Object, e As EventArgs) Handles BtnSwapDraftTube12.Click
        TabControlProcess.Focus() 'Move focus away from any textCombobox
        CloseAllPreviewPanels()
        SwapDraftTubes(12, DsgnActive)
        CalculateAndLVupdateNoDrawing(DsgnActive)
        VisibilityDraftTubeForm()
    End Sub
    Private Sub BtnSwapDraftTube23_Click(sender As Object, e As EventArgs) Handles BtnSwapDraftTube23.Click
        TabControlProcess.Focus() 'Move focus away from any textCombobox
        CloseAllPreviewPanels()
        SwapDraftTubes(23, DsgnActive)
        CalculateAndLVupdateNoDrawing(DsgnActive)
        VisibilityDraftTubeForm()
    End Sub
    Private Sub BtnSwapDraftTube34_Click(sender As Object, e As EventArgs) Handles BtnSwapDraftTube34.Click
        TabControlProcess.Focus() 'Move focus away from any textCombobox
        CloseAllPreviewPanels()
        SwapDraftTubes(34, DsgnActive)
        CalculateAndLVupdateNoDrawing(DsgnActive)
        VisibilityDraftTubeForm()
    End Sub
    Private Sub BtnSwapStageDividers12_Click(sender As Object, e As EventArgs) Handles BtnSwapStageDividers12.Click
        TabControlProcess.Focus() 'Move focus away from any textCombobox
        CloseAllPreviewPanels()
        SwapStageDividers(12, DsgnActive)
        CalculateAndLVupdateNoDrawing(DsgnActive)
        VisibilityStageDividersForm()
    End Sub
    Private Sub BtnSwapStageDividers23_Click(sender As Object, e As EventArgs) Handles BtnSwapStageDividers23.Click
        TabControlProcess.Focus() 'Move focus away from any textCombobox
        CloseAllPreviewPanels()
        SwapStageDividers(23, DsgnActive)
        CalculateAndLVupdateNoDrawing(DsgnActive)
        VisibilityStageDividersForm()
    End Sub
    Private Sub BtnSwapStageDividers34_Click(sender As Object, e As EventArgs) Handles BtnSwapStageDividers34.Click
        TabControlProcess.Focus() 'Move focus away from any textCombobox
        CloseAllPreviewPanels()
        SwapStageDividers(34, DsgnActive)
        CalculateAndLVupdateNoDrawing(DsgnActive)
        VisibilityStageDividersForm()
    End Sub

    ''' <summary>
    ''' One undo snapshot covers the whole reset. Impeller indexes 0 to 7 are all set to their
    ''' defaults, then a single recalculation runs after the loop rather than once per impeller.
    ''' </summary>
    Private Sub TsViscousImpsStandard_Click(sender As Object, e As EventArgs) Handles TsViscousImpsStandard.Click
        UndoMakeCopy()
        For imp As Integer = 0 To 7
            SetExistingViscousImpToDefault(imp, DsgnActive)
        Next
        CalculateAndLVupdate(DsgnActive)
    End Sub

    ''' <summary>
    ''' Clicking the unchecked unit checks it and clears the other. Clicking the checked one only
    ''' clears it and leaves the other as it was.
    ''' </summary>
    Private Sub TsFlowRateM3HR_Click(sender As Object, e As EventArgs) Handles TsFlowRateM3HR.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        'Makes sure either M3/MIN or M3/HR is selected.
        If TsFlowRateM3HR.Checked = False Then
            TsFlowRateM3HR.Checked = True
            TsFlowRateM3MIN.Checked = False
        Else
            TsFlowRateM3HR.Checked = False
        End If

        ' Captions are set before FillFormsFromAllData, so the refilled values appear under the
        ' new unit captions. No recalculation runs in this handler.
        SetFlowRateCaptions()
        FillFormsFromAllData(DsgnActive)

        'Write the report if on the tabReportList
        If CType(AppMain.TabControlRight.SelectedTab, TabPage).Name = "TabReportList" Then
            WriteReportFile(DsgnActive)
        End If

    End Sub
    ''' <summary>
    ''' Mirror of TsFlowRateM3HR_Click with the roles of the two items exchanged.
    ''' </summary>
    Private Sub TsFlowRateM3MIN_Click(sender As Object, e As EventArgs) Handles TsFlowRateM3MIN.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        'Makes sure either M3/MIN or M3/HR is selected.
        If TsFlowRateM3MIN.Checked = False Then
            TsFlowRateM3MIN.Checked = True
            TsFlowRateM3HR.Checked = False
        Else
            TsFlowRateM3MIN.Checked = False
        End If

        SetFlowRateCaptions()
        FillFormsFromAllData(DsgnActive)

        'Write the report if on the tabReportList
        If CType(AppMain.TabControlRight.SelectedTab, TabPage).Name = "TabReportList" Then
            WriteReportFile(DsgnActive)
        End If

    End Sub
    ''' <summary>
    ''' The check mark is flipped by hand, then results are recalculated without redrawing, so the
    ''' changed option is reflected at once.
    ''' </summary>
    Private Sub TsAdditionalNjsMethods_click(sender As Object, e As EventArgs) Handles TsAdditionalNjsmethods.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        If TsAdditionalNjsmethods.Checked = False Then TsAdditionalNjsmethods.Checked = True Else TsAdditionalNjsmethods.Checked = False
        CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub

    ''' <summary>
    ''' Same toggle-then-recalculate pattern as TsAdditionalNjsMethods_click.
    ''' </summary>
    Private Sub TsTurbulenceDetails_click(sender As Object, e As EventArgs) Handles TsTurbulenceDetails.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        If TsTurbulenceDetails.Checked = False Then TsTurbulenceDetails.Checked = True Else TsTurbulenceDetails.Checked = False
        CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub
    ''' <summary>
    ''' Same toggle-then-recalculate pattern, for TsMphase.
    ''' </summary>
    Private Sub TsMphase_click(sender As Object, e As EventArgs) Handles TsMphase.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        If TsMphase.Checked = False Then TsMphase.Checked = True Else TsMphase.Checked = False
        CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub

    ''' <summary>
    ''' Clicking an item that is already checked does nothing, so the current size stays selected
    ''' and fonts are not reapplied. Otherwise all seven marks are set explicitly, and
    ''' FontScalingFromUI is evaluated only after they are settled.
    ''' </summary>
    Private Sub TsWindowText110_Click(sender As Object, e As EventArgs) Handles TsWindowText110.Click
        TabControlProcess.Focus()
        If TsWindowText110.Checked = False Then
            TsWindowText110.Checked = True
            TsWindowText100.Checked = False
            TsWindowText090.Checked = False
            TsWindowText080.Checked = False
            TsWindowText067.Checked = False
            TsWindowText060.Checked = False
            TsWindowText050.Checked = False
            ChangeAllFonts(FontScalingFromUI, True)
        End If
    End Sub

    ''' <summary>
    ''' Same as TsWindowText110_Click, but selects the 100 item.
    ''' </summary>
    Private Sub TsWindowText100_Click(sender As Object, e As EventArgs) Handles TsWindowText100.Click
        TabControlProcess.Focus()
        If TsWindowText100.Checked = False Then
            TsWindowText110.Checked = False
            TsWindowText100.Checked = True
            TsWindowText090.Checked = False
            TsWindowText080.Checked = False
            TsWindowText067.Checked = False
            TsWindowText060.Checked = False
            TsWindowText050.Checked = False
            ChangeAllFonts(FontScalingFromUI, True)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, selecting the 090 item.
    ''' </summary>
    Private Sub TsWindowText090_Click(sender As Object, e As EventArgs) Handles TsWindowText090.Click
        TabControlProcess.Focus()
        If TsWindowText090.Checked = False Then
            TsWindowText110.Checked = False
            TsWindowText100.Checked = False
            TsWindowText090.Checked = True
            TsWindowText080.Checked = False
            TsWindowText067.Checked = False
            TsWindowText060.Checked = False
            TsWindowText050.Checked = False
            ChangeAllFonts(FontScalingFromUI, True)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, selecting the 080 item.
    ''' </summary>
    Private Sub TsWindowText080_Click(sender As Object, e As EventArgs) Handles TsWindowText080.Click
        TabControlProcess.Focus()
        If TsWindowText080.Checked = False Then
            TsWindowText110.Checked = False
            TsWindowText100.Checked = False
            TsWindowText090.Checked = False
            TsWindowText080.Checked = True
            TsWindowText067.Checked = False
            TsWindowText060.Checked = False
            TsWindowText050.Checked = False
            ChangeAllFonts(FontScalingFromUI, True)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, selecting the 067 item.
    ''' </summary>
    Private Sub TsWindowText067_Click(sender As Object, e As EventArgs) Handles TsWindowText067.Click
        TabControlProcess.Focus()
        If TsWindowText067.Checked = False Then
            TsWindowText110.Checked = False
            TsWindowText100.Checked = False
            TsWindowText090.Checked = False
            TsWindowText080.Checked = False
            TsWindowText067.Checked = True
            TsWindowText060.Checked = False
            TsWindowText050.Checked = False
            ChangeAllFonts(FontScalingFromUI, True)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, selecting the 060 item.
    ''' </summary>
    Private Sub TsWindowText060_Click(sender As Object, e As EventArgs) Handles TsWindowText060.Click
        TabControlProcess.Focus()
        If TsWindowText060.Checked = False Then
            TsWindowText110.Checked = False
            TsWindowText100.Checked = False
            TsWindowText090.Checked = False
            TsWindowText080.Checked = False
            TsWindowText067.Checked = False
            TsWindowText060.Checked = True
            TsWindowText050.Checked = False
            ChangeAllFonts(FontScalingFromUI, True)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, selecting the 050 item.
    ''' </summary>
    Private Sub TsWindowText050_Click(sender As Object, e As EventArgs) Handles TsWindowText050.Click
        TabControlProcess.Focus()
        If TsWindowText050.Checked = False Then
            TsWindowText110.Checked = False
            TsWindowText100.Checked = False
            TsWindowText090.Checked = False
            TsWindowText080.Checked = False
            TsWindowText067.Checked = False
            TsWindowText060.Checked = False
            TsWindowText050.Checked = True
            ChangeAllFonts(FontScalingFromUI, True)
        End If
    End Sub

    ''' <summary>
    ''' Report zoom items work like the window text items. An already checked item is ignored;
    ''' otherwise all seven marks are reset with this one set, then SetReportZoomFactor applies the
    ''' choice.
    ''' </summary>
    Private Sub TsReportText125_Click(sender As Object, e As EventArgs) Handles TsReportText125.Click
        TabControlProcess.Focus()
        If TsReportText125.Checked = False Then
            TsReportText125.Checked = True
            TsReportText100.Checked = False
            TsReportText090.Checked = False
            TsReportText080.Checked = False
            TsReportText067.Checked = False
            TsReportText180.Checked = False
            TsReportText150.Checked = False
            SetReportZoomFactor()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, selecting the report 100 item.
    ''' </summary>
    Private Sub TsReportText100_Click(sender As Object, e As EventArgs) Handles TsReportText100.Click
        TabControlProcess.Focus()
        If TsReportText100.Checked = False Then
            TsReportText125.Checked = False
            TsReportText100.Checked = True
            TsReportText090.Checked = False
            TsReportText080.Checked = False
            TsReportText067.Checked = False
            TsReportText180.Checked = False
            TsReportText150.Checked = False
            SetReportZoomFactor()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, selecting the report 090 item.
    ''' </summary>
    Private Sub TsReportText090_Click(sender As Object, e As EventArgs) Handles TsReportText090.Click
        TabControlProcess.Focus()
        If TsReportText090.Checked = False Then
            TsReportText125.Checked = False
            TsReportText100.Checked = False
            TsReportText090.Checked = True
            TsReportText080.Checked = False
            TsReportText067.Checked = False
            TsReportText180.Checked = False
            TsReportText150.Checked = False
            SetReportZoomFactor()
        End If
    End Sub
    ''' <summary>
    ''' Same pattern, selecting the report 080 item.
    ''' </summary>
    Private Sub TsReportText080_Click(sender As Object, e As EventArgs) Handles TsReportText080.Click
        TabControlProcess.Focus()
        If TsReportText080.Checked = False Then
            TsReportText125.Checked = False
            TsReportText100.Checked = False
            TsReportText090.Checked = False
            TsReportText080.Checked = True
            TsReportText067.Checked = False
            TsReportText180.Checked = False
            TsReportText150.Checked = False
            SetReportZoomFactor()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, selecting the report 067 item.
    ''' </summary>
    Private Sub TsReportText067_Click(sender As Object, e As EventArgs) Handles TsReportText067.Click
        TabControlProcess.Focus()
        If TsReportText067.Checked = False Then
            TsReportText125.Checked = False
            TsReportText100.Checked = False
            TsReportText090.Checked = False
            TsReportText080.Checked = False
            TsReportText067.Checked = True
            TsReportText180.Checked = False
            TsReportText150.Checked = False
            SetReportZoomFactor()
        End If
    End Sub

    ''' <summary>
    ''' As its Handles clause shows, this handler serves TsReportText180 and selects that item.
    ''' </summary>
    Private Sub TsReportText060_Click(sender As Object, e As EventArgs) Handles TsReportText180.Click
        TabControlProcess.Focus()
        If TsReportText180.Checked = False Then
            TsReportText125.Checked = False
            TsReportText100.Checked = False
            TsReportText090.Checked = False
            TsReportText080.Checked = False
            TsReportText067.Checked = False
            TsReportText180.Checked = True
            TsReportText150.Checked = False
            SetReportZoomFactor()
        End If
    End Sub

    ''' <summary>
    ''' As its Handles clause shows, this handler serves TsReportText150 and selects that item.
    ''' </summary>
    Private Sub TsReportText050_Click(sender As Object, e As EventArgs) Handles TsReportText150.Click
        TabControlProcess.Focus()
        If TsReportText150.Checked = False Then
            TsReportText125.Checked = False
            TsReportText100.Checked = False
            TsReportText090.Checked = False
            TsReportText080.Checked = False
            TsReportText067.Checked = False
            TsReportText180.Checked = False
            TsReportText150.Checked = True
            SetReportZoomFactor()
        End If
    End Sub


    ''' <summary>
    ''' CStr of the Boolean stores "True" or "False" in slot 1894. The value box is visible only
    ''' while the checkbox is checked, and results are recalculated without drawing.
    ''' </summary>
    Private Sub CkCustomNjsAdjustment_Clicked(sender As Object, e As EventArgs) Handles CkCustomNjsAdjustment.Click
        AllData(1894, DsgnActive) = CStr(sender.checked)
        TbCustomNjsAdjustmentValue.Visible = sender.checked
        CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub
    ''' <summary>
    ''' The trimmed text is compared with the value captured on focus. When it has changed,
    ''' InvoerDoubleLimit writes slot 1895 with 0 and 10 passed as its bounds, then results are
    ''' recalculated.
    ''' </summary>
    Private Sub TbCustomNjsAdjustmentValue_Leave(sender As Object, e As EventArgs) Handles TbCustomNjsAdjustmentValue.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerDoubleLimit(sender, 1895, 0, 10)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    ''' <summary>
    ''' Only records the starting text for the Leave comparison; unlike the note boxes, any preview
    ''' panels stay open.
    ''' </summary>
    Private Sub TbCustomNjsAdjustmentValue_GotFocus(sender As Object, e As EventArgs) Handles TbCustomNjsAdjustmentValue.GotFocus
        oldinputtekst = sender.text
    End Sub


End Class
