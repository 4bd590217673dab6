' Routes clicks and focus changes from the main form's equipment controls to shared routines and
' to the per-design store AllData. Baffle and sparger styles each pair a radio button with a
' picture box. Both controls of a pair hand the same (radio, picture) pair to one shared routine,
' so either control can select the style. The preview toolstrip items close open preview panels,
' flip a Checked state with its matching flag, and refresh tooltips and drop-down limits.
' Vessel-style controls write the chosen style text into AllData for the active design, then
' update and recalculate. Drive-data boxes write their trimmed text back into AllData on Leave
' when it differs, taking an undo copy first.
Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

#Region "begin of baffles"

    '2017 finished as long as RbBfinxxxxx  exists.

    Private Sub RbExtendedFlat_Click(sender As Object, e As EventArgs) Handles RbExtendedFlat.Click
        ' Flat baffle styles have no picture box partner, so the shared routine receives Nothing
        ' as the picture argument; the picture-backed styles further down pass their paired
        ' PictureBox instead.
        Dim caller As Object = Nothing
        CodePreviewBaffles.BaffleRBClicked(sender, caller)
    End Sub

    Private Sub RbBfStdFlat_Click(sender As Object, e As EventArgs) Handles RbBfStdFlat.Click
        Dim caller As Object = Nothing
        CodePreviewBaffles.BaffleRBClicked(sender, caller)
    End Sub

    Private Sub RbBfFlatT10_Click(sender As Object, e As EventArgs) Handles RbBfFlatT10.Click
        Dim caller As Object = Nothing
        CodePreviewBaffles.BaffleRBClicked(sender, caller)
    End Sub

    Private Sub RbBfFlatT12_Click(sender As Object, e As EventArgs) Handles RbBfFlatT12.Click
        Dim caller As Object = Nothing
        CodePreviewBaffles.BaffleRBClicked(sender, caller)
    End Sub

    ''' <summary>
    ''' The Handles clause, not the method name, decides which control fires this, and here it is
    ''' RbBfFlatT24's click.
    ''' </summary>
    Private Sub RbBfFlatT40_Click(sender As Object, e As EventArgs) Handles RbBfFlatT24.Click
        Dim caller As Object = Nothing
        CodePreviewBaffles.BaffleRBClicked(sender, caller)
    End Sub

    Private Sub RbBfFlatT48_Click(sender As Object, e As EventArgs) Handles RbBfFlatT48.Click
        Dim caller As Object = Nothing
        CodePreviewBaffles.BaffleRBClicked(sender, caller)
    End Sub

    Private Sub RbBfFlatVortex_Click(sender As Object, e As EventArgs) Handles RbBfFlatVortex.Click
        Dim caller As Object = Nothing
        CodePreviewBaffles.BaffleRBClicked(sender, caller)
    End Sub

    Private Sub RbBfFlatDrawdown_Click(sender As Object, e As EventArgs) Handles RbBfFlatDrawdown.Click
        Dim caller As Object = Nothing
        CodePreviewBaffles.BaffleRBClicked(sender, caller)
    End Sub

    Private Sub RbBfConcave_Click(sender As Object, e As EventArgs) Handles RbBfConcave.Click
        ' Passing the paired picture box gives the shared routine both controls of the Concave
        ' pair, the same pair PbBfConcave_Click passes.
        Dim caller As Object = AppMain.PbBfConcave
        CodePreviewBaffles.BaffleRBClicked(sender, caller)
    End Sub

    Private Sub PbBfConcave_Click(sender As Object, e As EventArgs) Handles PbBfConcave.Click
        ' The argument order matches BaffleRBClicked, radio first and picture second, so the
        ' sender goes second and the radio is taken from AppMain.
        CodePreviewBaffles.BafflePictureClicked(AppMain.RbBfConcave, sender)
    End Sub

    Private Sub RbBfFin_Click(sender As Object, e As EventArgs) Handles RbBfFin.Click
        Dim caller As Object = AppMain.PbBfFin
        CodePreviewBaffles.BaffleRBClicked(sender, caller)
    End Sub

    Private Sub PbBfFin_Click(sender As Object, e As EventArgs) Handles PbBfFin.Click
        CodePreviewBaffles.BafflePictureClicked(AppMain.RbBfFin, sender)
    End Sub

    Private Sub RbBfFlattened_Click(sender As Object, e As EventArgs) Handles RbBfFlattened.Click
        Dim caller As Object = AppMain.PbBfFlattened
        CodePreviewBaffles.BaffleRBClicked(sender, caller)
    End Sub

    Private Sub PbBfFlattened_Click(sender As Object, e As EventArgs) Handles PbBfFlattened.Click
        CodePreviewBaffles.BafflePictureClicked(AppMain.RbBfFlattened, sender)
    End Sub

    Private Sub RbBfHstyle_Click(sender As Object, e As EventArgs) Handles RbBfHstyle.Click
        Dim caller As Object = AppMain.PbBfHstyle
        CodePreviewBaffles.BaffleRBClicked(sender, caller)
    End Sub

    Private Sub PbBfHstyle_Click(sender As Object, e As EventArgs) Handles PbBfHstyle.Click
        CodePreviewBaffles.BafflePictureClicked(AppMain.RbBfHstyle, sender)
    End Sub

    Private Sub RbBfDstyle_Click(sender As Object, e As EventArgs) Handles RbBfDstyle.Click
        Dim caller As Object = AppMain.PbBfDstyle
        CodePreviewBaffles.BaffleRBClicked(sender, caller)
    End Sub

    Private Sub PbBfDstyle_Click(sender As Object, e As EventArgs) Handles PbBfDstyle.Click
        CodePreviewBaffles.BafflePictureClicked(AppMain.RbBfDstyle, sender)
    End Sub

    Private Sub RbBfRoundPipe_Click(sender As Object, e As EventArgs) Handles RbBfRoundPipe.Click
        Dim caller As Object = AppMain.PbBfRoundPipe
        CodePreviewBaffles.BaffleRBClicked(sender, caller)
    End Sub

    Private Sub PbBfRoundPipe_Click(sender As Object, e As EventArgs) Handles PbBfRoundPipe.Click
        CodePreviewBaffles.BafflePictureClicked(AppMain.RbBfRoundPipe, sender)
    End Sub

    Private Sub RbBfFinger2_Click(sender As Object, e As EventArgs) Handles RbBfFinger2.Click
        Dim caller As Object = AppMain.PbBfFinger2
        CodePreviewBaffles.BaffleRBClicked(sender, caller)
    End Sub

    Private Sub PbBfFinger2_Click(sender As Object, e As EventArgs) Handles PbBfFinger2.Click
        CodePreviewBaffles.BafflePictureClicked(AppMain.RbBfFinger2, sender)
    End Sub

    Private Sub RbBfFinger3_Click(sender As Object, e As EventArgs) Handles RbBfFinger3.Click
        Dim caller As Object = AppMain.PbBfFinger3
        CodePreviewBaffles.BaffleRBClicked(sender, caller)
    End Sub

    Private Sub PbBfFinger3_Click(sender As Object, e As EventArgs) Handles PbBfFinger3.Click
        CodePreviewBaffles.BafflePictureClicked(AppMain.RbBfFinger3, sender)
    End Sub

    Private Sub RbBfFinger4_Click(sender As Object, e As EventArgs) Handles RbBfFinger4.Click
        Dim caller As Object = AppMain.PbBfFinger4
        CodePreviewBaffles.BaffleRBClicked(sender, caller)
    End Sub

    Private Sub PbBfFinger4_Click(sender As Object, e As EventArgs) Handles PbBfFinger4.Click
        CodePreviewBaffles.BafflePictureClicked(AppMain.RbBfFinger4, sender)
    End Sub

#End Region   'begin of baffles 

#Region "begin of spargers"

    '2017

    Private Sub PbXcloseSpargerPanels_Click(sender As Object, e As EventArgs) Handles PbXcloseSpargerPanels.Click
        ' The same call also runs when this close box gets focus and when the sparger tab is
        ' clicked, so reaching the box by keyboard closes the panels as a mouse click does.
        CodePreviewSpargers.CloseSpargerStylePanelsSetFocusToGasFlowFraction(True)   'Close All tabs
    End Sub

    Private Sub PbXcloseSpargerPanels_gotfocus(sender As Object, e As EventArgs) Handles PbXcloseSpargerPanels.GotFocus
        CodePreviewSpargers.CloseSpargerStylePanelsSetFocusToGasFlowFraction(True)   'Close All tabs
    End Sub

    Private Sub TabSparger2_Click(sender As Object, e As EventArgs) Handles TabSparger2.Click
        CodePreviewSpargers.CloseSpargerStylePanelsSetFocusToGasFlowFraction(True)   'Close All tabs
    End Sub


    Private Sub RbSprgBottleCap_Click(sender As Object, e As EventArgs) Handles RbSprgBottleCap.Click
        ' Sparger pairs pass the picture box inline rather than through a local, with the same
        ' (radio, picture) order that SpargerPictureClicked uses below.
        CodePreviewSpargers.SpargerRBClicked(sender, AppMain.PbSprgBottleCap)
    End Sub

    Private Sub PbSprgBottleCap_Click(sender As Object, e As EventArgs) Handles PbSprgBottleCap.Click
        CodePreviewSpargers.SpargerPictureClicked(AppMain.RbSprgBottleCap, sender)
    End Sub


    Private Sub RbSprgDipTube_Click(sender As Object, e As EventArgs) Handles RbSprgDipTube.Click
        CodePreviewSpargers.SpargerRBClicked(sender, AppMain.PbSprgDipTube)
    End Sub

    Private Sub PbSprgDipTube_Click(sender As Object, e As EventArgs) Handles PbSprgDipTube.Click
        CodePreviewSpargers.SpargerPictureClicked(AppMain.RbSprgDipTube, sender)
    End Sub


    Private Sub RbSprgPipe_Click(sender As Object, e As EventArgs) Handles RbSprgPipe.Click
        CodePreviewSpargers.SpargerRBClicked(sender, AppMain.PbSprgPipe)
    End Sub

    Private Sub PbSprgPipe_Click(sender As Object, e As EventArgs) Handles PbSprgPipe.Click
        CodePreviewSpargers.SpargerPictureClicked(AppMain.RbSprgPipe, sender)
    End Sub


    Private Sub RbSprgPorousPlate_Click(sender As Object, e As EventArgs) Handles RbSprgPorousPlate.Click
        CodePreviewSpargers.SpargerRBClicked(sender, AppMain.PbSprgPorousPlate)
    End Sub

    Private Sub PbSprgPorousPlate_Click(sender As Object, e As EventArgs) Handles PbSprgPorousPlate.Click
        CodePreviewSpargers.SpargerPictureClicked(AppMain.RbSprgPorousPlate, sender)
    End Sub


    Private Sub RbSprgQuadPipe_Click(sender As Object, e As EventArgs) Handles RbSprgQuadPipe.Click
        CodePreviewSpargers.SpargerRBClicked(sender, AppMain.PbSprgQuadPipe)
    End Sub

    Private Sub PbSprgQuadPipe_Click(sender As Object, e As EventArgs) Handles PbSprgQuadPipe.Click
        CodePreviewSpargers.SpargerPictureClicked(AppMain.RbSprgQuadPipe, sender)
    End Sub


    Private Sub RbSprgRing_Click(sender As Object, e As EventArgs) Handles RbSprgRing.Click
        CodePreviewSpargers.SpargerRBClicked(sender, AppMain.PbSprgRing)
    End Sub

    Private Sub PbSprgRing_Click(sender As Object, e As EventArgs) Handles PbSprgRing.Click
        CodePreviewSpargers.SpargerPictureClicked(AppMain.RbSprgRing, sender)
    End Sub


    Private Sub RbSprgStraightPipe_Click(sender As Object, e As EventArgs) Handles RbSprgStraightPipe.Click
        CodePreviewSpargers.SpargerRBClicked(sender, AppMain.PbSprgStraightPipe)
    End Sub

    Private Sub PbSprgStraightPipe_Click(sender As Object, e As EventArgs) Handles PbSprgStraightPipe.Click
        CodePreviewSpargers.SpargerPictureClicked(AppMain.RbSprgStraightPipe, sender)
    End Sub


#End Region   'begin of spargers 

#Region "Toolstrip tasks"
    Private Sub TsDrawBearing_Click(sender As Object, e As EventArgs) Handles TsDrawBearing.Click
        ' Focus moves to the process tabs and all preview panels are closed before the toggle, the
        ' same opening steps the preview toolstrip handlers use.
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()

        ' Only the item's Checked state changes here; no separate flag is kept for the bearing
        ' option, unlike the preview toggles below.
        If Not TsDrawBearing.Checked Then
            TsDrawBearing.Checked = True
        Else
            TsDrawBearing.Checked = False
        End If

        '=== update graphics if present ===
        If DrawingVisible() Then
            ' Only the active design is redrawn, and only when a drawing is visible.
            Call DrawTankSketch(DsgnActive, 0)
        End If
    End Sub

    Private Sub TsPreviewImpellers_Click(sender As Object, e As EventArgs) Handles TsPreviewImpellers.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()

        ' PreviewImpellers is set to the same value as Checked in both branches, so the flag and
        ' the toolstrip item never disagree after this handler.
        If Not TsPreviewImpellers.Checked Then
            TsPreviewImpellers.Checked = True
            PreviewImpellers = True
        Else
            TsPreviewImpellers.Checked = False
            PreviewImpellers = False
        End If

        ' Tooltips and the drop-down item limit are refreshed after the flag changes, so they
        ' reflect the new preview state.
        TsPreviewsSetToolTipText()
        SetPreviewMaxDropDownItems()

    End Sub


    Private Sub TsPreviewEquipment_Click(sender As Object, e As EventArgs) Handles TsPreviewEquipment.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()

        If Not TsPreviewEquipment.Checked Then
            TsPreviewEquipment.Checked = True
            PreviewEquipment = True
        Else
            TsPreviewEquipment.Checked = False
            PreviewEquipment = False
        End If

        TsPreviewsSetToolTipText()
        SetPreviewMaxDropDownItems()

    End Sub

    Private Sub TsPreviews_Click(sender As Object, e As EventArgs) Handles TsPreviews.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()

        ' The selected process tab decides which preview is toggled: the impellers preview on
        ' TabImpellers2, the equipment preview on any other tab. For example, with a vessel tab
        ' selected, this behaves exactly like TsPreviewEquipment_Click.
        Dim ActiveTabPage As String = TabControlProcess.SelectedTab.Name   '2022sep20
        If ActiveTabPage = "TabImpellers2" Then
            'open impellers preview of tab is "Impellers"
            If Not TsPreviewImpellers.Checked Then
                TsPreviewImpellers.Checked = True
                PreviewImpellers = True
            Else
                TsPreviewImpellers.Checked = False
                PreviewImpellers = False
            End If
        Else
            If Not TsPreviewEquipment.Checked Then
                TsPreviewEquipment.Checked = True
                PreviewEquipment = True
            Else
                TsPreviewEquipment.Checked = False
                PreviewEquipment = False
            End If
        End If

        TsPreviewsSetToolTipText()
        SetPreviewMaxDropDownItems()
    End Sub


    Private Sub TsEquipmentGuide_Click(sender As Object, e As EventArgs) Handles TsEquipmentGuide.Click
        ' Both radios are set explicitly, then the radio's click handler is called directly with
        ' the radio as sender, so the guide switch runs as if the user had clicked
        ' RbEquipmentGuide.
        AppMain.RbEquipmentGuide.Checked = True
        AppMain.RbApplicationGuide.Checked = False
        RbEquipmentGuide_clicked(RbEquipmentGuide, e)

        ' After the guide switch, the right-hand panel moves to the impeller browser tab.
        AppMain.TabControlRight.SelectedTab = TabImpellerBrowser
    End Sub

    Private Sub TsApplicationGuide_Click(sender As Object, e As EventArgs) Handles TsApplicationGuide.Click
        AppMain.RbEquipmentGuide.Checked = False
        AppMain.RbApplicationGuide.Checked = True
        RbApplicationGuide_clicked(RbApplicationGuide, e)

        ' This only happens for the General industry with no application chosen (blank after
        ' trimming). The application list is filled first, Blending is set as the default, then
        ' the process-design lists are filled. Any other industry or application is left as it is.
        If CB001industry.Text = "General" And CB002application.Text.Trim = "" Then
            FillApplicationList()
            CB002application.Text = "Blending"
            FillProcessDesignLists()
        End If

        AppMain.TabControlRight.SelectedTab = TabImpellerBrowser
    End Sub

#End Region   'Toolstrip tasks

#Region "vesselstyle"
    '------ Part of Tab Vessel in drawing

    Private Sub RbCylindrical_Clicked(sender As Object, e As EventArgs) Handles RbCylindrical.Click
        ' Unlike the other style handlers, this one stores the style and recalculates even when
        ' Cylindrical is already stored, so a repeat click reruns the update and calculation.
        RbCylindrical.Checked = True
        AppMain.CB009vesselstyle.Text = "Cylindrical"
        AllData(AD.vesselstyle, DsgnActive) = AppMain.CB009vesselstyle.Text
        UpdateAfterVesselStyleChange()
        CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)
        oldinputtekst = AppMain.CB009vesselstyle.Text
    End Sub

    Private Sub RbRectangular_Clicked(sender As Object, e As EventArgs) Handles RbRectangular.Click
        RbRectangular.Checked = True
        AppMain.CB009vesselstyle.Text = "Rectangular"
        ' Storing and recalculating only on an actual change means a repeat click on the current
        ' style does not rerun UpdateAfterVesselStyleChange or the calculation.
        If AllData(AD.vesselstyle, DsgnActive) <> AppMain.CB009vesselstyle.Text Then
            AllData(AD.vesselstyle, DsgnActive) = AppMain.CB009vesselstyle.Text
            UpdateAfterVesselStyleChange()
            CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)
            ' oldinputtekst records the newly stored style text, set after the recalculation has
            ' run.
            oldinputtekst = AppMain.CB009vesselstyle.Text
        End If
    End Sub

    Private Sub RbHorizontal_Clicked(sender As Object, e As EventArgs) Handles RbHorizontal.Click
        RbHorizontal.Checked = True
        AppMain.CB009vesselstyle.Text = "Cylindrical - Horizontal"
        If AllData(AD.vesselstyle, DsgnActive) <> AppMain.CB009vesselstyle.Text Then
            AllData(AD.vesselstyle, DsgnActive) = AppMain.CB009vesselstyle.Text
            UpdateAfterVesselStyleChange()
            CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)
            oldinputtekst = AppMain.CB009vesselstyle.Text
        End If
    End Sub

    Private Sub RbConical_Clicked(sender As Object, e As EventArgs) Handles RbConical.Click
        RbConical.Checked = True
        AppMain.CB009vesselstyle.Text = "Cylindrical - Conical"
        If AllData(AD.vesselstyle, DsgnActive) <> AppMain.CB009vesselstyle.Text Then
            AllData(AD.vesselstyle, DsgnActive) = AppMain.CB009vesselstyle.Text
            UpdateAfterVesselStyleChange()
            CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)
            oldinputtekst = AppMain.CB009vesselstyle.Text
        End If
    End Sub

    Private Sub RbMultilevel_Clicked(sender As Object, e As EventArgs) Handles RbMultiLevel.Click
        RbMultiLevel.Checked = True
        AppMain.CB009vesselstyle.Text = "Cylindrical - Multilevel"
        If AllData(AD.vesselstyle, DsgnActive) <> AppMain.CB009vesselstyle.Text Then
            AllData(AD.vesselstyle, DsgnActive) = AppMain.CB009vesselstyle.Text
            UpdateAfterVesselStyleChange()
            CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)
            oldinputtekst = AppMain.CB009vesselstyle.Text
        End If
    End Sub


    ''' <summary>
    ''' A picture click checks its radio and moves focus to it, then follows the same guarded
    ''' store-and-recalculate path as the radio handlers.
    ''' </summary>
    Private Sub PbCylindrical_Clicked(sender As Object, e As EventArgs) Handles PbCylindrical.Click
        RbCylindrical.Checked = True
        RbCylindrical.Focus()
        AppMain.CB009vesselstyle.Text = "Cylindrical"
        If AllData(AD.vesselstyle, DsgnActive) <> AppMain.CB009vesselstyle.Text Then
            AllData(AD.vesselstyle, DsgnActive) = AppMain.CB009vesselstyle.Text
            UpdateAfterVesselStyleChange()
            CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)
            oldinputtekst = AppMain.CB009vesselstyle.Text
        End If
    End Sub

    Private Sub PbRectangular_Clicked(sender As Object, e As EventArgs) Handles PbRectangular.Click
        RbRectangular.Checked = True
        RbRectangular.Focus()
        AppMain.CB009vesselstyle.Text = "Rectangular"
        If AllData(AD.vesselstyle, DsgnActive) <> AppMain.CB009vesselstyle.Text Then
            AllData(AD.vesselstyle, DsgnActive) = AppMain.CB009vesselstyle.Text
            UpdateAfterVesselStyleChange()
            CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)
            oldinputtekst = AppMain.CB009vesselstyle.Text
        End If
    End Sub

    Private Sub PbHorizontal_Clicked(sender As Object, e As EventArgs) Handles PbHorizontal.Click
        RbHorizontal.Checked = True
        RbHorizontal.Focus()
        AppMain.CB009vesselstyle.Text = "Cylindrical - Horizontal"
        If AllData(AD.vesselstyle, DsgnActive) <> AppMain.CB009vesselstyle.Text Then
            AllData(AD.vesselstyle, DsgnActive) = AppMain.CB009vesselstyle.Text
            Call UpdateAfterVesselStyleChange()
            Call CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)
            oldinputtekst = AppMain.CB009vesselstyle.Text
        End If
    End Sub

    Private Sub PbConical_Clicked(sender As Object, e As EventArgs) Handles PbConical.Click
        RbConical.Checked = True
        RbConical.Focus()
        AppMain.CB009vesselstyle.Text = "Cylindrical - Conical"
        If AllData(AD.vesselstyle, DsgnActive) <> AppMain.CB009vesselstyle.Text Then
            AllData(AD.vesselstyle, DsgnActive) = AppMain.CB009vesselstyle.Text
            UpdateAfterVesselStyleChange()
            CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)
            oldinputtekst = AppMain.CB009vesselstyle.Text
        End If
    End Sub

    Private Sub PbMultilevel_Clicked(sender As Object, e As EventArgs) Handles PbMultiLevel.Click
        RbMultiLevel.Checked = True
        RbMultiLevel.Focus()
        AppMain.CB009vesselstyle.Text = "Cylindrical - Multilevel"
        If AllData(AD.vesselstyle, DsgnActive) <> AppMain.CB009vesselstyle.Text Then
            AllData(AD.vesselstyle, DsgnActive) = AppMain.CB009vesselstyle.Text
            UpdateAfterVesselStyleChange()
            CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)
            oldinputtekst = AppMain.CB009vesselstyle.Text
        End If
    End Sub

#End Region   'begin of vesselstyle

#Region "menu"

    Private Sub TsGlassLinedSystem_Click(sender As Object, e As EventArgs) Handles TsGlassLinedSystem.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()

        ' A design row is inserted only while DsgnLast is below 134; otherwise
        ' DesignNewImpellerSystem runs without an insert, on whatever design is active.
        Dim ActDsgn As Integer = DsgnLast
        If ActDsgn < 134 Then
            LVinsertDesign(DsgnActive)                                 'insert new design
        End If
        Call DesignNewImpellerSystem(10, DsgnActive, 0)

        ' The right-hand tabs jump to index 0 unless the drawing or results tab is already shown,
        ' so those two views stay in place.
        If AppMain.TabControlRight.SelectedTab.Name <> "TabDrawing" AndAlso AppMain.TabControlRight.SelectedTab.Name <> "TabResults" Then
            AppMain.TabControlRight.SelectTab(0)
        End If
        'we skip here the drawing sub call;this is done in calcDesign...
    End Sub

    ''' <summary>
    ''' Same flow as TsGlassLinedSystem_Click; only the first argument passed to
    ''' DesignNewImpellerSystem differs.
    ''' </summary>
    Private Sub TsFloatingSolids_Click(sender As Object, e As EventArgs) Handles TsFloatingSolids.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()

        Dim ActDsgn As Integer = DsgnLast
        If ActDsgn < 134 Then
            LVinsertDesign(DsgnActive)                                 'insert new design
        End If
        Call DesignNewImpellerSystem(11, DsgnActive, 0)

        If AppMain.TabControlRight.SelectedTab.Name <> "TabDrawing" AndAlso AppMain.TabControlRight.SelectedTab.Name <> "TabResults" Then
            AppMain.TabControlRight.SelectTab(0)
        End If
        'we skip here the drawing sub call;this is done in calcDesign...
    End Sub

#End Region   'menu

#Region "Motor Speed input Leave_tb12pb"

    Private Sub CbMdMotorSpeed0_Leave(sender As Object, e As EventArgs) Handles CbMdMotorSpeed0.Leave

        ' 1637 is the CbMdMotorSpeed base in CbMdDriveData_Leave, so this box writes the same
        ' AllData row that handler writes when its offset i is 0.
        Dim id As Integer = 1637
        ' The undo copy is made only when the text differs from the stored value, and before
        ' AllData is overwritten. Leaving a box unchanged adds nothing to the undo history.
        If Not sender.text = AllData(id, DsgnActive) Then
            Call UndoMakeCopy()
            AllData(id, DsgnActive) = sender.text.trim

            ' The report file is rewritten only while the report list tab is showing; on any other
            ' tab it is left as is.
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
                Call WriteReportFile(DsgnActive)
            End If

        End If
    End Sub

    ''' <summary>
    ''' The other drive-data boxes, as CbMdMotorSpeed0_Leave. Each field has four rows, one per
    ''' drive; column 0 (single-drive layout) and column 1 both write drive 1's row.
    ''' </summary>
    Private Sub CbMdDriveData_Leave(sender As Object, e As EventArgs) Handles CbMdMotorSpeed1.Leave, CbMdMotorSpeed2.Leave, CbMdMotorSpeed3.Leave, CbMdMotorSpeed4.Leave,
            TbMdSpeedRange0.Leave, TbMdSpeedRange1.Leave, TbMdSpeedRange2.Leave, TbMdSpeedRange3.Leave, TbMdSpeedRange4.Leave,
            CbMdVoltageHz0.Leave, CbMdVoltageHz1.Leave, CbMdVoltageHz2.Leave, CbMdVoltageHz3.Leave, CbMdVoltageHz4.Leave,
            CbMdMotorCover0.Leave, CbMdMotorCover1.Leave, CbMdMotorCover2.Leave, CbMdMotorCover3.Leave, CbMdMotorCover4.Leave,
            CbMdGearboxStyle0.Leave, CbMdGearboxStyle1.Leave, CbMdGearboxStyle2.Leave, CbMdGearboxStyle3.Leave, CbMdGearboxStyle4.Leave,
            CbMdPaintSystem0.Leave, CbMdPaintSystem1.Leave, CbMdPaintSystem2.Leave, CbMdPaintSystem3.Leave, CbMdPaintSystem4.Leave,
            CbMdColor0.Leave, CbMdColor1.Leave, CbMdColor2.Leave, CbMdColor3.Leave, CbMdColor4.Leave,
            CbMdLubrication0.Leave, CbMdLubrication1.Leave, CbMdLubrication2.Leave, CbMdLubrication3.Leave, CbMdLubrication4.Leave,
            CbFlangeRating1.Leave, CbFlangeRating2.Leave, CbFlangeRating3.Leave, CbFlangeRating4.Leave
        ' Math.Max clamps the offset at 0, so NumberInName results of 0 and 1 both give i = 0, and
        ' a result of 3 gives i = 2.
        Dim i As Integer = Math.Max(0, NumberInName(sender) - 1)
        Dim id As Integer
        ' TrimEnd strips every trailing character from 0 to 4, leaving the field prefix:
        ' CbMdColor3 becomes CbMdColor, and with i = 2 the id is 1661 + 2 = 1663. Each base is 4
        ' above the previous one, so the four rows of one field never overlap the next field.
        ' Every control in the Handles list matches one case, so id is always set before use.
        Select Case sender.Name.TrimEnd("01234".ToCharArray)
            Case "CbMdMotorSpeed" : id = 1637 + i
            Case "TbMdSpeedRange" : id = 1641 + i
            Case "CbMdVoltageHz" : id = 1645 + i
            Case "CbMdMotorCover" : id = 1649 + i
            Case "CbMdGearboxStyle" : id = 1653 + i
            Case "CbMdPaintSystem" : id = 1657 + i
            Case "CbMdColor" : id = 1661 + i
            Case "CbMdLubrication" : id = 1665 + i
            Case "CbFlangeRating" : id = 1669 + i
        End Select
        ' The change check, undo copy and report refresh work as in CbMdMotorSpeed0_Leave, but use
        ' the id computed above.
        If Not sender.text = AllData(id, DsgnActive) Then
            Call UndoMakeCopy()
            AllData(id, DsgnActive) = sender.text.trim
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then Call WriteReportFile(DsgnActive)
        End If
    End Sub


#End Region   'Motor Speed input Leave_tb12pb

End Class
