' Event handlers of the main form that keep the design list, the per-design table AllData and the
' paired check boxes on different tabs in step. Input handlers write a control's value into
' AllData for the design index DsgnActive. They then recalculate with CalculateAndLVupdate,
' recalculate without redrawing, or only redraw the sketch. List commands clear
' UpdateDrawingOnLvDesignListChange around their list operation, so the selection handler skips
' its resize and redraw in the meantime. Text inputs share oldinputtekst, captured on GotFocus, so
' work on Leave happens only when the trimmed text has changed.
Imports System.Drawing.Printing

Imports FenviNo.AppMainCODE

Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes the clicked list entry the active design. Unless a list command has cleared
    ''' UpdateDrawingOnLvDesignListChange or the drawing is hidden, it also resizes the right-hand
    ''' area and redraws the sketch. Nothing runs during startup or after a failed launch.
    ''' </summary>
    Private Sub LVdesignlist_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LVdesignlist.SelectedIndexChanged
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        Try
            CloseAllPreviewPanels()
            AppMain.Cursor = Cursors.WaitCursor
            ' Layout of five containers is suspended so that the title change, the design change
            ' and the redraw lead to one layout pass instead of one per control change.
            AppMain.TabControlRight.SuspendLayout()
            AppMain.PanelBottom.SuspendLayout()
            AppMain.LVdesignlist.SuspendLayout()
            AppMain.TlpBaffleGeometry.SuspendLayout()
            AppMain.TlpBaffleHeader.SuspendLayout()

            ' Entry text n maps to internal design n + 6 - 1. For example, with DsgnLast = 10 and
            ' entry "1" selected, the title reads "Design 1/5" and design 6 becomes active;
            ' Math.Max keeps the shown total at least 1. With no entry selected, the active design
            ' stays as it was.
            If sender.selectedItems.count > 0 Then
                AppMain.DTname.Text = "Design " & sender.selecteditems(0).text & "/" & Math.Max(1, DsgnLast - 6 + 1)
                ChangeActiveDesign(CInt(sender.selecteditems(0).text) + 6 - 1, False)
            End If

            ' DrawTankSketch uses the sizes set by the two preceding calls, so the sizing must
            ' come first.
            If UpdateDrawingOnLvDesignListChange AndAlso DrawingVisible() Then
                SetTabControlRightSizeFromWindowSize(DispScale)
                SetReportAndDrawingSizeFromTabControlRightSize()
                DrawTankSketch(DsgnActive, 0)
            End If

            ' Resumed in reverse order of suspension. Only PanelBottom and TabControlRight pass
            ' True and run the pending layout; the inner three resume without one.
            AppMain.TlpBaffleGeometry.ResumeLayout(False)
            AppMain.TlpBaffleHeader.ResumeLayout(False)
            AppMain.LVdesignlist.ResumeLayout(False)
            AppMain.PanelBottom.ResumeLayout(True) 'Ineens gewijzigd van false true
            AppMain.TabControlRight.ResumeLayout(True) 'Ineens gewijzigd van false true

            AppMain.Cursor = Cursors.Default
        Catch
            AppMain.Cursor = Cursors.Default
            Exit Sub
        End Try

        AppMain.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Copies the active design into a new list entry. As in the other list commands, the redraw
    ''' flag is False during the list change and the recalculation, so selection changes raised
    ''' meanwhile skip the sketch; the flag is restored at the end.
    ''' </summary>
    Private Sub DTduplicate_Click(sender As Object, e As EventArgs) Handles DTduplicate.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        ' New designs are added only while DsgnLast is below 134; at the limit, only the focus
        ' change and the closing of preview panels happen.
        If DsgnLast < 134 Then
            UpdateDrawingOnLvDesignListChange = False
            LVinsertDesign(DsgnActive)
            CalculateAndLVupdate(DsgnActive)
            ' After the insert, which tab is open decides the follow-up: the vessel diameter box
            ' gets focus, or the process form is refreshed.
            If AppMain.TabControlProcess.SelectedTab.Name = "TabVessel" Then AppMain.TB011vesseldiameter.Focus()
            If AppMain.TabControlProcess.SelectedTab.Name = "TabProcess" Then VisibilityProcessForm(DsgnActive)
            UpdateDrawingOnLvDesignListChange = True
        End If
    End Sub

    ''' <summary>
    ''' Passes 0 to LVinsertDesign, where DTduplicate passes the active design; the same 134 limit
    ''' applies.
    ''' </summary>
    Private Sub DTinsertbelow_Click(sender As Object, e As EventArgs) Handles DTinsertbelow.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        If DsgnLast < 134 Then
            UpdateDrawingOnLvDesignListChange = False
            LVinsertDesign(0)
            CalculateAndLVupdate(DsgnActive)
            UpdateDrawingOnLvDesignListChange = True
            ' CBool(1) is True. The flag is set for the active design only after its
            ' recalculation, so that calculation runs without it.
            AllData(1629, DsgnActive) = CBool(1)
            If AppMain.TabControlProcess.SelectedTab.Name = "TabVessel" Then AppMain.TB011vesseldiameter.Focus()
            If AppMain.TabControlProcess.SelectedTab.Name = "TabProcess" Then VisibilityProcessForm(DsgnActive)
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected design one place up (-1), or down (+1) in DTdown_Click; unlike the top
    ''' and bottom moves, no recalculation follows.
    ''' </summary>
    Private Sub DTup_Click(sender As Object, e As EventArgs) Handles DTup.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        UpdateDrawingOnLvDesignListChange = False
        LVmoveDesign(-1)
        UpdateDrawingOnLvDesignListChange = True
    End Sub

    Private Sub DTdown_Click(sender As Object, e As EventArgs) Handles DTdown.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        UpdateDrawingOnLvDesignListChange = False
        LVmoveDesign(1)
        UpdateDrawingOnLvDesignListChange = True
    End Sub

    Private Sub DTtop_Click(sender As Object, e As EventArgs) Handles DTtop.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        UpdateDrawingOnLvDesignListChange = False
        ' After a move to either end of the list, the active design is recalculated, which
        ' refreshes its values and list row.
        LVmoveToTop()
        CalculateAndLVupdate(DsgnActive)
        UpdateDrawingOnLvDesignListChange = True
    End Sub

    Private Sub DTbottom_Click(sender As Object, e As EventArgs) Handles DTbottom.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        UpdateDrawingOnLvDesignListChange = False
        LVmoveToBottom()
        CalculateAndLVupdate(DsgnActive)
        UpdateDrawingOnLvDesignListChange = True
    End Sub

    Private Sub DTdelete_Click(sender As Object, e As EventArgs) Handles DTdelete.Click
        CloseAllPreviewPanels()
        UpdateDrawingOnLvDesignListChange = False
        ' LVdeleteDesign takes no argument; the recalculation then runs on DsgnActive as it stands
        ' after the removal. There is no count check here.
        LVdeleteDesign()
        CalculateAndLVupdate(DsgnActive)
        UpdateDrawingOnLvDesignListChange = True
    End Sub


    ''' <summary>
    ''' Saves the project and clears FileNotSaved, as SaveProjectToolStripMenuItem_Click does from
    ''' the menu; an auto-scrolling form is scrolled back to its top-left.
    ''' </summary>
    Private Sub TGsave_Click(sender As Object, e As EventArgs) Handles TGsave.Click
        CloseAllPreviewPanels()
        TabControlProcess.Focus()
        KMFileSave()
        FileNotSaved = False
        If AppMain.AutoScroll = True Then AppMain.AutoScrollPosition = New Point(0, 0)
    End Sub

    ''' <summary>
    ''' Saves only the active design through KMFileSaveActiveDesign and leaves FileNotSaved as it
    ''' is.
    ''' </summary>
    Private Sub SaveActiveDesignMenuItem_Click(sender As Object, e As EventArgs) Handles SaveActiveDesignMenuItem.Click
        CloseAllPreviewPanels()
        KMFileSaveActiveDesign()
        If AppMain.AutoScroll = True Then AppMain.AutoScrollPosition = New Point(0, 0)
    End Sub

    Private Sub SaveProjectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveProjectToolStripMenuItem.Click
        CloseAllPreviewPanels()
        KMFileSave()
        FileNotSaved = False
        If AppMain.AutoScroll = True Then AppMain.AutoScrollPosition = New Point(0, 0)
    End Sub


    ''' <summary>
    ''' Works only when the trimmed text differs from oldinputtekst, which
    ''' TbParticleDensity_gotfocus captured; " 2500" after "2500" counts as unchanged. The box goes
    ''' to InvoerDouble with slot 652, and both particle displays are refreshed before a
    ''' recalculation without redrawing.
    ''' </summary>
    Private Sub TbParticleDensity_leave(sender As Object, e As EventArgs) Handles TbParticleDensity.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerDouble(sender, 652)
            ParticleFSVDisplay()
            ParticleVolFracDisplay()
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    ''' <summary>
    ''' oldinputtekst and newinputtekst are shared by all inputs in this class, so the value
    ''' captured here holds only until another input gets focus.
    ''' </summary>
    Private Sub TbParticleDensity_gotfocus(sender As Object, e As EventArgs) Handles TbParticleDensity.GotFocus
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' Same changed-text check; the combo text goes through InvoerString to slot 653, and the
    ''' design is recalculated without a redraw.
    ''' </summary>
    Private Sub CB369liquidInteraction_leave(sender As Object, e As EventArgs) Handles CB369liquidInteraction.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerString(sender, 653)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub CB369liquidInteraction_gotfocus(sender As Object, e As EventArgs) Handles CB369liquidInteraction.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub CB50solidmaterialname_leave(sender As Object, e As EventArgs) Handles CB50solidmaterialname.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerString(sender, 120)
            ' A material from the list sets flag 1109, as the TabSolids tab selection does, and its
            ' listed density in slot 652; the fill then locks the density box.
            AllData(1109, DsgnActive) = False
            ' The flag is cleared before the search. A name matching none of the 17 entries (0 to
            ' 16) therefore leaves it False and slot 652 untouched. If several entries match, the
            ' last match's density is kept.
            For i = 0 To 16
                If SolidParticleName(i) = SolidMaterialName(DsgnActive) Then
                    AllData(1109, DsgnActive) = True
                    AllData(652, DsgnActive) = SolidParticleDensity(i)
                End If
            Next
            ParticleFSVDisplay()
            ParticleVolFracDisplay()
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub CB348particlediacalc_leave(sender As Object, e As EventArgs) Handles CB348particlediacalc.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Slot 121 is also written on selection; ParticleSizeDisplay shows or hides the size
            ' distribution inputs for it.
            InvoerString(sender, 121)
            ParticleSizeDisplay()
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub CB80solidsafety_leave(sender As Object, e As EventArgs) Handles CB80solidsafety.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' As the gas and liquid margins of safety, this text is used only by the report.
            InvoerString(sender, 133)
            ' No recalculation follows; the report file is rewritten only while the report tab is
            ' showing, otherwise the new text is just stored.
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub

    ''' <summary>
    ''' One GotFocus handler serves three combos, each capturing its starting text for its own Leave
    ''' handler.
    ''' </summary>
    Private Sub SolidsCombos_gotfocus(sender As Object, e As EventArgs) Handles CB50solidmaterialname.GotFocus, CB348particlediacalc.GotFocus, CB80solidsafety.GotFocus
        oldinputtekst = sender.Text
    End Sub


    ''' <summary>
    ''' Three gas-dispersion boxes mirror one state, stored in slot 30. Setting Checked on a
    ''' mirrored box raises its CheckedChanged where one is handled; those handlers repeat the copy
    ''' but do not recalculate, so the recalculation happens once, in the click handler.
    ''' </summary>
    Private Sub CK001gasdispersion_click(sender As Object, e As EventArgs) Handles CK001gasdispersion.Click
        AppMain.CheckGasDispersion.Checked = AppMain.CK001gasdispersion.Checked
        AppMain.CheckGasSparger.Checked = AppMain.CK001gasdispersion.Checked
        AllData(30, DsgnActive) = AppMain.CK001gasdispersion.Checked
        SetTabsVisibility()
        CalculateAndLVupdate(DsgnActive)
    End Sub

    ''' <summary>
    ''' Also fires when another handler sets this box, which keeps slot 30 and the mirrors in line
    ''' without a recalculation.
    ''' </summary>
    Private Sub CK001gasdispersion_CheckedChanged(sender As Object, e As EventArgs) Handles CK001gasdispersion.CheckedChanged
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        AppMain.CheckGasDispersion.Checked = AppMain.CK001gasdispersion.Checked
        AppMain.CheckGasSparger.Checked = AppMain.CK001gasdispersion.Checked
        ' Reads CheckGasDispersion, set from this box two lines earlier, so the stored value
        ' equals this box's state.
        AllData(30, DsgnActive) = AppMain.CheckGasDispersion.Checked
        SetTabsVisibility()
    End Sub

    Private Sub Checkgasdispersion_click(sender As Object, e As EventArgs) Handles CheckGasDispersion.Click
        AppMain.CK001gasdispersion.Checked = AppMain.CheckGasDispersion.Checked
        AppMain.CheckGasSparger.Checked = AppMain.CheckGasDispersion.Checked
        AllData(30, DsgnActive) = AppMain.CheckGasDispersion.Checked
        ' With gas dispersion off, the three sparger swap buttons are hidden; turning it on does
        ' not show them again here.
        If CK001gasdispersion.Checked = False Then
            AppMain.BtnSwapSparger12.Visible = False
            AppMain.BtnSwapSparger23.Visible = False
            AppMain.BtnSwapSparger34.Visible = False
        End If
        SetTabsVisibility()
        CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub CheckGasSparger_click(sender As Object, e As EventArgs) Handles CheckGasSparger.Click
        AppMain.CheckGasDispersion.Checked = AppMain.CheckGasSparger.Checked
        AppMain.CK001gasdispersion.Checked = AppMain.CheckGasSparger.Checked
        AllData(30, DsgnActive) = AppMain.CheckGasSparger.Checked
        SetTabsVisibility()
        CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub CK002solidsuspension_click(sender As Object, e As EventArgs) Handles CK002solidsuspension.Click
        AppMain.CheckSolidSuspension.Checked = AppMain.CK002solidsuspension.Checked
        AllData(31, DsgnActive) = AppMain.CK002solidsuspension.Checked
        SetTabsVisibility()
        CalculateAndLVupdate(DsgnActive)
    End Sub

    ''' <summary>
    ''' Same mirroring for solids suspension in slot 31, without a recalculation; the click handlers
    ''' do the recalculating.
    ''' </summary>
    Private Sub CheckSolidSuspension_CheckedChanged(sender As Object, e As EventArgs) Handles CheckSolidSuspension.CheckedChanged
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        AppMain.CK002solidsuspension.Checked = AppMain.CheckSolidSuspension.Checked
        AllData(31, DsgnActive) = AppMain.CK002solidsuspension.Checked
        SetTabsVisibility()
    End Sub

    Private Sub Checksolidsuspension_click(sender As Object, e As EventArgs) Handles CheckSolidSuspension.Click
        AppMain.CK002solidsuspension.Checked = AppMain.CheckSolidSuspension.Checked
        AllData(31, DsgnActive) = AppMain.CK002solidsuspension.Checked
        SetTabsVisibility()
        CalculateAndLVupdate(DsgnActive)
    End Sub

    ''' <summary>
    ''' Neither this handler nor CK007stagedividers_clicked recalculates: a change in slot 44 only
    ''' changes tab visibility, the stage-divider form when its tab is open, the swap buttons and
    ''' the sketch.
    ''' </summary>
    Private Sub CheckStageDividers_CheckedChanged(sender As Object, e As EventArgs) Handles CheckStageDividers.CheckedChanged
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        AppMain.CK007stagedividers.Checked = AppMain.CheckStageDividers.Checked
        AllData(44, DsgnActive) = AppMain.CheckStageDividers.Checked
        If CheckStageDividers.Checked = False Then
            AppMain.BtnSwapStageDividers12.Visible = False
            AppMain.BtnSwapStageDividers23.Visible = False
            AppMain.BtnSwapStageDividers34.Visible = False
        End If
        SetTabsVisibility()
        If TabControlProcess.SelectedTab.Name = "TabStages2" Then VisibilityStageDividersForm()
        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
    End Sub

    Private Sub CK007stagedividers_clicked(sender As Object, e As EventArgs) Handles CK007stagedividers.Click
        AppMain.CheckStageDividers.Checked = AppMain.CK007stagedividers.Checked
        AllData(44, DsgnActive) = AppMain.CK007stagedividers.Checked
        SetTabsVisibility()
        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
    End Sub

    ''' <summary>
    ''' Same pattern for the draft tube, using slot 46, the draft-tube form and its three swap
    ''' buttons.
    ''' </summary>
    Private Sub CheckDraftTube_CheckedChanged(sender As Object, e As EventArgs) Handles CheckDraftTube.CheckedChanged
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        AppMain.CK009drafttube.Checked = AppMain.CheckDraftTube.Checked
        AllData(46, DsgnActive) = AppMain.CheckDraftTube.Checked
        If CheckDraftTube.Checked = False Then
            AppMain.BtnSwapDraftTube12.Visible = False
            AppMain.BtnSwapDraftTube23.Visible = False
            AppMain.BtnSwapDraftTube34.Visible = False
        End If
        SetTabsVisibility()
        If TabControlProcess.SelectedTab.Name = "TabDraftTube2" Then VisibilityDraftTubeForm()
        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
    End Sub

    Private Sub CK009drafttube_clicked(sender As Object, e As EventArgs) Handles CK009drafttube.Click
        AppMain.CheckDraftTube.Checked = AppMain.CK009drafttube.Checked
        AllData(46, DsgnActive) = AppMain.CheckDraftTube.Checked
        SetTabsVisibility()
        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
    End Sub

    ''' <summary>
    ''' Three heat-transfer boxes mirror slot 33, and each of their click handlers stores the state
    ''' before syncing the others. Refresh repaints the tab at once after the visibility changes.
    ''' </summary>
    Private Sub CK0045heattransfer_Clicked(sender As Object, e As EventArgs) Handles CK0045heattransfer.Click
        AllData(33, DsgnActive) = AppMain.CK0045heattransfer.Checked
        AppMain.CheckHeatTransfer.Checked = AppMain.CK0045heattransfer.Checked
        AppMain.CkHeatTransferThermalTab.Checked = AppMain.CK0045heattransfer.Checked
        SetTabsVisibility()
        VisibilityHTRForm()
        CalculateAndLVupdate(DsgnActive)
        TabHeat2.Refresh()
    End Sub

    ''' <summary>
    ''' This path also updates the thermal form and repaints TabThermal.
    ''' </summary>
    Private Sub CkHeatTransferThermalTab_Clicked(sender As Object, e As EventArgs) Handles CkHeatTransferThermalTab.Click
        AllData(33, DsgnActive) = AppMain.CkHeatTransferThermalTab.Checked
        AppMain.CK0045heattransfer.Checked = AppMain.CkHeatTransferThermalTab.Checked
        AppMain.CheckHeatTransfer.Checked = AppMain.CkHeatTransferThermalTab.Checked
        SetTabsVisibility()
        VisibilityHTRForm()
        VisibilityThermalForm()
        CalculateAndLVupdate(DsgnActive)
        TabThermal.Refresh()
    End Sub

    Private Sub CheckHeatTransfer_Clicked(sender As Object, e As EventArgs) Handles CheckHeatTransfer.Click
        AllData(33, DsgnActive) = AppMain.CheckHeatTransfer.Checked
        AppMain.CK0045heattransfer.Checked = AppMain.CheckHeatTransfer.Checked
        AppMain.CkHeatTransferThermalTab.Checked = AppMain.CheckHeatTransfer.Checked
        ' When switched on, the bottom jacket, wall jacket and internals boxes are restored from
        ' the active design's stored values, so earlier choices reappear.
        If sender.checked Then
            CK012bottomjacket.Checked = HeatBottomJacket(DsgnActive)
            CK011walljacket.Checked = HeatWallJacket(DsgnActive)
            CK013htinternals.Checked = HeatInternals(DsgnActive)
        End If

        VisibilityHTRForm()
        CalculateAndLVupdate(DsgnActive)
        SetCbSelectionLength0Heat()
    End Sub

    Private Sub CK021impset1_clicked(sender As Object, e As EventArgs) Handles CK021impset1.Click
        ' UndoMakeCopy runs before the change, so its copy holds the state from before the click.
        ' The four impeller-set flags sit 18 slots apart (213, 231, 249, 267); all impeller short
        ' names are rebuilt before the recalculation.
        UndoMakeCopy()
        AllData(213, DsgnActive) = AppMain.CK021impset1.Checked
        CloseAllPreviewPanels()
        SetAllImpShortNamesAD(DsgnActive)
        CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub CK022impset2_clicked(sender As Object, e As EventArgs) Handles CK022impset2.Click
        UndoMakeCopy()
        AllData(231, DsgnActive) = AppMain.CK022impset2.Checked
        CloseAllPreviewPanels()
        SetAllImpShortNamesAD(DsgnActive)
        CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub CK023impset3_clicked(sender As Object, e As EventArgs) Handles CK023impset3.Click
        UndoMakeCopy()
        AllData(249, DsgnActive) = AppMain.CK023impset3.Checked
        CloseAllPreviewPanels()
        SetAllImpShortNamesAD(DsgnActive)
        CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub CK024impset4_clicked(sender As Object, e As EventArgs) Handles CK024impset4.Click
        UndoMakeCopy()
        AllData(267, DsgnActive) = AppMain.CK024impset4.Checked
        CloseAllPreviewPanels()
        SetAllImpShortNamesAD(DsgnActive)
        CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub CKDrivesSet2_Clicked(sender As Object, e As EventArgs) Handles CKDrivesSet2.Click
        ' Drive sets 2 to 4 follow the same undo-then-store order, with slots 20 apart (416, 436,
        ' 456), and the drive form is refreshed before the recalculation.
        UndoMakeCopy()
        AllData(416, DsgnActive) = AppMain.CKDrivesSet2.Checked
        VisibilityDriveForm()
        CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub CKDrivesSet3_Clicked(sender As Object, e As EventArgs) Handles CKDrivesSet3.Click
        UndoMakeCopy()
        AllData(436, DsgnActive) = AppMain.CKDrivesSet3.Checked
        VisibilityDriveForm()
        CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub CKDrivesSet4_Clicked(sender As Object, e As EventArgs) Handles CKDrivesSet4.Click
        UndoMakeCopy()
        AllData(456, DsgnActive) = AppMain.CKDrivesSet4.Checked
        VisibilityDriveForm()
        CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub CK051drafttubeset1_Clicked(sender As Object, e As EventArgs) Handles CK051drafttubeset1.Click
        ' Draft-tube set flags (363, 378, 384, 390) are stored after an undo copy. Only the form
        ' and the sketch are refreshed; no recalculation runs.
        UndoMakeCopy()
        AllData(363, DsgnActive) = AppMain.CK051drafttubeset1.Checked
        VisibilityDraftTubeForm()
        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
    End Sub

    Private Sub CK052drafttubeset2_Clicked(sender As Object, e As EventArgs) Handles CK052drafttubeset2.Click
        UndoMakeCopy()
        AllData(378, DsgnActive) = AppMain.CK052drafttubeset2.Checked
        VisibilityDraftTubeForm()
        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
    End Sub

    Private Sub CK053drafttubeset3_Clicked(sender As Object, e As EventArgs) Handles CK053drafttubeset3.Click
        UndoMakeCopy()
        AllData(384, DsgnActive) = AppMain.CK053drafttubeset3.Checked
        VisibilityDraftTubeForm()
        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
    End Sub

    Private Sub CK054drafttubeset4_Clicked(sender As Object, e As EventArgs) Handles CK054drafttubeset4.Click
        UndoMakeCopy()
        AllData(390, DsgnActive) = AppMain.CK054drafttubeset4.Checked
        VisibilityDraftTubeForm()
        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
    End Sub

End Class
