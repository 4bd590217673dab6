' Rescales the main window and its dialog panels to one of six fixed zoom levels, then redoes the
' layout that depends on that level. ZoomWindows maps a requested percentage to a target scale and
' divides it by the current DispScale to get a relative factor. It hands that factor to
' RescaleAllObjects, which passes it to per-control-type and per-panel routines built on
' ObjectScale and ObjectScaleAndRelocate. DispScale is overwritten with the target only after the
' rescale, so it must describe the scale the controls are drawn at when ZoomWindows is entered.
' Most follow-up helpers in ZoomWindows take the absolute DispScale, while the scaling routines
' take the relative factor.
Partial Module InterfaceScaleDisplay


    '-----------------------------------------------------------------------------------------------------
    '#6.4.3.1.1 Zoom windows 100%
    '-----------------------------------------------------------------------------------------------------
    Public Sub ZoomWindows(ZoomPct As Integer)


        'Zoom menustrip to 100% or change fonts

        Dim SafeStarting As Boolean = Starting
        ' The caller's Starting value is saved in SafeStarting and Starting is forced True for the
        ' rescale. It is restored before the recalculation and sketch redraw at the end, so those
        ' run with the caller's value.
        Starting = True
        ' Layout of the form and main menu is suspended so the many size and position changes
        ' below are not laid out one at a time; the matching ResumeLayout calls are at the end of
        ' the method.
        AppMain.Cursor = Cursors.WaitCursor
        AppMain.SuspendLayout()
        AppMain.MainMenu.SuspendLayout()

        ' The four large areas stay hidden while their contents are resized and are shown again
        ' only after all layout helpers have run.
        AppMain.TabControlProcess.Visible = False
        AppMain.TabControlRight.Visible = False
        AppMain.PanelBottom.Visible = False
        AppMain.Panel1Toolbar.Visible = False

        ' All five resolution flags and all six zoom menu checks are cleared, so that exactly one
        ' flag and one check are set by whichever case below is chosen.
        UltraLowResolutionDisplay = False
        LowResolutionDisplay = False
        StandardResolutionDisplay = False
        HighResolutionDisplay = False
        UltraHighResolutionDisplay = False

        AppMain.TsZoom070.Checked = False
        AppMain.TsZoom080.Checked = False
        AppMain.TsZoom100.Checked = False
        AppMain.TsZoom125.Checked = False
        AppMain.TsZoom150.Checked = False
        AppMain.TsZoom180.Checked = False

        'Determine Zoom Factor
        Select Case ZoomPct

            ' Cases are tested top to bottom, giving these bands: above 170 gives 1.8, 141 to 170
            ' gives 1.5, 111 to 140 gives 1.25, below 75 gives 0.7, 75 to 89 gives 0.8, and 90 to
            ' 110 falls to Case Else at 1.0. Because ZoomPct is an integer, 170 itself lands in
            ' the 1.5 band.
            Case > 170

                UltraHighResolutionDisplay = True
                AppMain.TsZoom180.Checked = True
                ' The correction is relative to the scale the controls are at now. Going from 1.25
                ' to 1.8 gives 1.8 / 1.25 = 1.44, so a control 100 pixels wide becomes 144, which
                ' is its 80 pixels at 1.0 times 1.8.
                Dim Correction180 As Double = 1.8 / DispScale

                SetFontSizesTo180()

                RescaleAllObjects(Correction180)

                ' SetAppMainStdLayout gets the absolute target scale, not the correction, with
                ' False as its second argument in every case.
                SetAppMainStdLayout(1.8, False)
                ' DispScale is updated only after RescaleAllObjects because the correction above
                ' has to be computed from the previous value; every case keeps this same order.
                DispScale = 1.8

            Case > 140
                ' The 1.5 band sets the same UltraHighResolutionDisplay flag as the 1.8 band; only
                ' the checked menu item and the scale values tell them apart.
                UltraHighResolutionDisplay = True
                AppMain.TsZoom150.Checked = True
                Dim Correction150 As Double = 1.5F / DispScale

                SetFontSizesTo150()
                RescaleAllObjects(Correction150)

                SetAppMainStdLayout(1.5F, False)
                DispScale = 1.5F

            Case > 110

                HighResolutionDisplay = True
                AppMain.TsZoom125.Checked = True
                Dim Correction12 As Double = 1.25F / DispScale

                SetFontSizesTo125()
                RescaleAllObjects(Correction12)

                SetAppMainStdLayout(1.25F, False)
                DispScale = 1.25F

            Case < 75

                UltraLowResolutionDisplay = True
                AppMain.TsZoom070.Checked = True
                ' Shrinking from 1.0 gives 0.7 / 1.0 = 0.7, so a 200 pixel control becomes 140
                ' pixels.
                Dim LowRes070 As Double = 0.7 / DispScale

                SetFontSizesTo070()
                RescaleAllObjects(LowRes070)

                SetAppMainStdLayout(0.7, False)
                DispScale = 0.7

            Case < 90

                LowResolutionDisplay = True
                AppMain.TsZoom080.Checked = True
                Dim LowRes080 As Double = 0.8 / DispScale

                SetFontSizesTo080()
                RescaleAllObjects(LowRes080)

                SetAppMainStdLayout(0.8, False)
                DispScale = 0.8


            Case Else

                StandardResolutionDisplay = True
                AppMain.TsZoom100.Checked = True
                ' When DispScale is already 1.0 the factor is 1, so controls keep their size, but
                ' fonts and the standard layout are still reapplied.
                Dim LowRes090 As Double = 1 / DispScale

                SetFontSizesTo100()
                RescaleAllObjects(LowRes090)

                SetAppMainStdLayout(1.0F, False)
                DispScale = 1.0F

        End Select

        'Zoom menubar
        Select Case DispScale

            ' DispScale now holds one of the six fixed values, so this chooses the toolbar
            ' captions. At 1.0 and above all three texts are kept, at 0.8 only the load motor
            ' caption remains, and at 0.7 all three are blanked.
            Case > 0.99

                AppMain.TsLoadMotorButton.Text = "Load Motor"
                AppMain.TgBtnSpeed.Text = "Speed"
                AppMain.TgStandardSpeed.Text = "Standard Speed"

            Case > 0.79

                AppMain.TsLoadMotorButton.Text = "Load Motor"
                AppMain.TgBtnSpeed.Text = ""
                AppMain.TgStandardSpeed.Text = ""

            Case Else

                AppMain.TsLoadMotorButton.Text = ""
                AppMain.TgBtnSpeed.Text = ""
                AppMain.TgStandardSpeed.Text = ""


        End Select

        ' From here on the helpers take the new absolute DispScale rather than the relative
        ' correction factor used for the rescale.
        SizeQuickAgDesPicBoxes(150, DispScale)

        ' The report zoom menu is given a percentage, so a DispScale of 1.25 is passed as 125.
        SetMenuItemsForReportZoomFactorFromDisplayScaleInPct(DispScale * 100)
        SetReportZoomFactor()
        SetTabControlRightSizeFromWindowSize(DispScale)
        SetReportAndDrawingSizeFromTabControlRightSize()
        SetImpCkCustomAdjustmentsLocation()
        SetTlpImpellersAllRowsToSameHeight(DispScale)
        PerformLayoutImpellerTabControls()
        VisibilityImpellerForm()
        SetDTnameLabelWidth(DispScale)

        AppMain.AutoScroll = False
        AppMain.TabControlProcess.Visible = True
        AppMain.TabControlRight.Visible = True
        AppMain.PanelBottom.Visible = True
        AppMain.Panel1Toolbar.Visible = True

        Starting = SafeStarting


        ' Selecting an empty range at position 0 clears any text selection in DtLabelEntry2 and
        ' puts its caret at the start.
        AppMain.DtLabelEntry2.Select(0, 0)
        ' Recalculation and the tank sketch redraw run after the rescale, with the caller's
        ' Starting value already restored.
        CalculateAndLVupdate()
        DrawTankSketch(DsgnActive, 0)

        ' ResumeLayout with no argument also performs pending layout. All three calls therefore
        ' apply the queued changes now, with the menu first and the whole form last.
        AppMain.MainMenu.ResumeLayout()
        AppMain.TabImpellers2.ResumeLayout(True)
        AppMain.ResumeLayout(True)

        AppMain.Cursor = Cursors.Default

    End Sub  'Zoom windows

    ''' <summary>
    ''' Applies one relative factor to every scaled group in turn: the per-type routines first, then
    ''' each dialog panel, then the ToolsGeneral strip and the main menu. The factor is expected
    ''' relative to the current DispScale, as ZoomWindows computes it.
    ''' </summary>
    Public Sub RescaleAllObjects(fScale As Double)
        ScaleAndRelocateTabControls(fScale)
        ScaleAndRelocateGroupBoxes(fScale)
        ScaleAndRelocateDataGridViews(fScale)
        ScaleAndRelocatePanels(fScale)
        ScaleAndRelocateTableLayoutPanels(fScale)
        ScaleAndRelocateButtons(fScale)
        ScaleAndRelocateCheckBoxes(fScale)
        ScaleAndRelocateComboBoxes(fScale)
        ScaleAndRelocateLabels(fScale)
        ScaleAndRelocatePictureBoxes(fScale)
        ScaleAndRelocateRadioButtons(fScale)
        ScaleAndRelocateRichTextBoxes(fScale)
        ScaleAndRelocateTextBoxes(fScale)

        ' The dialog panels are referenced directly rather than through AppMain, so each has its
        ' own routine listing its own child controls.
        ScaleAndRelocateAboutPanel(fScale)
        ScaleAndRelocatePanelExit(fScale)
        ScaleAndRelocatePanelLegalNotices(fScale)
        ScaleAndRelocatePanelLicenseCheck(fScale)
        ScaleAndRelocatePanelLicensing(fScale)
        ScaleAndRelocatePanelMechanicalInfoCopyPaste(fScale)
        ScaleAndRelocatePanelQuickAgitatorDesign(fScale)
        ScaleAndRelocatePanelScaleUp(fScale)

        ' Screen indices without panel (Editing)


        ObjectScaleAndRelocate(AppMain.ToolsGeneral, fScale)


        '_____________________________________________________________________


        ' Main Menu not part of Toolstrip or Panel

        ObjectScaleAndRelocate(AppMain.MainMenu, fScale)  'To scale menu objects

        ' Here SetDTnameLabelWidth receives the relative factor; ZoomWindows calls it again
        ' afterwards with the absolute DispScale.
        SetDTnameLabelWidth(fScale)

    End Sub


    '-----------------------------------------------------------------------------------------------------
    '#6.4.1 Scale App Main Windows Form & all nested objects: (a) App Main Form (b) Tabbed Document (c) Tool Strip (d) Panels 
    '-----------------------------------------------------------------------------------------------------

    Public Sub ScaleAppMainWF(fscale As Double)

        ' Sets the form to a 1792 by 1032 base size times an absolute scale, so 1.25 gives 2240 by
        ' 1290. CInt rounds to the nearest integer, sending halves to the even value.
        AppMain.Height = CInt(1032 * fscale)
        AppMain.Width = CInt(1792 * fscale)

    End Sub

    'ObjectScale & ObjectScaleAndRelocate are included in InterfaceGeneral.vb

    Public Sub ScaleAndRelocateAboutPanel(fscale As Double)


        ' AutoSize is switched off on the panel and its labels first, so content-based sizing does
        ' not override the explicit sizes set by the scaling calls.
        PanelAbout.AutoSize = False
        ' Both sizes come from a fixed 494 by 362 base times the factor received, with the Double
        ' to Integer conversion rounding. A factor of 1.5 gives 741 by 543.
        PanelAbout.ClientSize = New Size(494 * fscale, 362 * fscale)
        PanelAbout.Size = New Size(494 * fscale, 362 * fscale)
        PanelAbout.LblKmVersion.AutoSize = False
        PanelAbout.LblFenviNoTM.AutoSize = False
        PanelAbout.LblKmCopyright.AutoSize = False
        PanelAbout.LblKmEmail.AutoSize = False
        PanelAbout.LblKmDate.AutoSize = False
        PanelAbout.LblAbout1.AutoSize = False


        ObjectScaleAndRelocate(PanelAbout.TlpAbout, fscale)
        ObjectScaleAndRelocate(PanelAbout.LblKmVersion, fscale)
        ObjectScaleAndRelocate(PanelAbout.LblFenviNoTM, fscale)
        ObjectScaleAndRelocate(PanelAbout.LblKmCopyright, fscale)
        ObjectScaleAndRelocate(PanelAbout.LblKmEmail, fscale)
        ObjectScaleAndRelocate(PanelAbout.LblKmDate, fscale)
        ObjectScaleAndRelocate(PanelAbout.LblAbout1, fscale)
        ' ResumeLayout(True) followed by PerformLayout makes the panel lay out its table and
        ' labels with their new bounds straight away.
        PanelAbout.ResumeLayout(True)
        PanelAbout.PerformLayout()

    End Sub

    ''' <summary>
    ''' Follows the pattern of the About panel: AutoSize is turned off on the panel and its
    ''' children, the panel itself goes through ObjectScale, and each child goes through
    ''' ObjectScaleAndRelocate.
    ''' </summary>
    Public Sub ScaleAndRelocatePanelExit(fscale As Double)

        PanelExit.AutoSize = False
        PanelExit.PanelExitFenviNo.AutoSize = False
        PanelExit.LblExitFenviNo.AutoSize = False
        PanelExit.YesExitButton.AutoSize = False
        PanelExit.NoGoBackButton.AutoSize = False
        PanelExit.BtnSaveAndExit.AutoSize = False

        ' The panel itself is passed to ObjectScale rather than ObjectScaleAndRelocate, unlike its
        ' children below.
        ObjectScale(PanelExit, fscale)

        ObjectScaleAndRelocate(PanelExit.PanelExitFenviNo, fscale)
        ObjectScaleAndRelocate(PanelExit.LblExitFenviNo, fscale)
        ObjectScaleAndRelocate(PanelExit.YesExitButton, fscale)
        ObjectScaleAndRelocate(PanelExit.NoGoBackButton, fscale)
        ObjectScaleAndRelocate(PanelExit.BtnSaveAndExit, fscale)

    End Sub

    ''' <summary>
    ''' Unlike the About and Exit panels, no AutoSize flags are cleared here, so these controls keep
    ''' whatever AutoSize setting they already have.
    ''' </summary>
    Public Sub ScaleAndRelocatePanelLegalNotices(fscale As Double)

        ObjectScale(PanelLegalNotices, fscale)

        ObjectScaleAndRelocate(PanelLegalNotices.Label1, fscale)
        ObjectScaleAndRelocate(PanelLegalNotices.LegalNoticesText, fscale)
        ObjectScaleAndRelocate(PanelLegalNotices.BtnYesAccept, fscale)

    End Sub

    Public Sub ScaleAndRelocatePanelLicenseCheck(fscale As Double)

        ObjectScale(PanelLicenseCheck, fscale)

        ObjectScaleAndRelocate(PanelLicenseCheck.Label1, fscale)
        ObjectScaleAndRelocate(PanelLicenseCheck.TbLicensee, fscale)
        ObjectScaleAndRelocate(PanelLicenseCheck.Label2, fscale)
        ObjectScaleAndRelocate(PanelLicenseCheck.TbLicenseKey, fscale)
        ObjectScaleAndRelocate(PanelLicenseCheck.Label3, fscale)
        ObjectScaleAndRelocate(PanelLicenseCheck.Label4, fscale)
        ObjectScaleAndRelocate(PanelLicenseCheck.Label5, fscale)
        ObjectScaleAndRelocate(PanelLicenseCheck.LbLicenseType, fscale)
        ObjectScaleAndRelocate(PanelLicenseCheck.LbExpirationDate, fscale)
        ObjectScaleAndRelocate(PanelLicenseCheck.LbMessage, fscale)
        ObjectScaleAndRelocate(PanelLicenseCheck.LbLicenseMessage, fscale)
        ObjectScaleAndRelocate(PanelLicenseCheck.BtnValidate, fscale)
        ObjectScaleAndRelocate(PanelLicenseCheck.BtnClose, fscale)
        ObjectScaleAndRelocate(PanelLicenseCheck.GrbLicenseCheck, fscale)


    End Sub

    Public Sub ScaleAndRelocatePanelLicensing(fscale As Double)

        ObjectScale(PanelLicensing, fscale)

        'Accept Exit
        ObjectScaleAndRelocate(PanelLicensing.BtnYesAccept, fscale)
        ObjectScaleAndRelocate(PanelLicensing.BtnNotAccept, fscale)
        ObjectScaleAndRelocate(PanelLicensing.LicenseText, fscale)
        ObjectScaleAndRelocate(PanelLicensing.Label1, fscale)

    End Sub

    Public Sub ScaleAndRelocatePanelMechanicalInfoCopyPaste(fscale As Double)

        ObjectScale(PanelMechanicalInfoCopyPaste, fscale)

        ObjectScaleAndRelocate(PanelMechanicalInfoCopyPaste.CkSealing, fscale)
        ObjectScaleAndRelocate(PanelMechanicalInfoCopyPaste.CkFlanges, fscale)
        ObjectScaleAndRelocate(PanelMechanicalInfoCopyPaste.CkAdditionalData, fscale)
        ObjectScaleAndRelocate(PanelMechanicalInfoCopyPaste.CkOtherDrivesActiveDesign, fscale)
        ObjectScaleAndRelocate(PanelMechanicalInfoCopyPaste.CkAllDrivesFromTo, fscale)
        ObjectScaleAndRelocate(PanelMechanicalInfoCopyPaste.TbStartDesign, fscale)
        ObjectScaleAndRelocate(PanelMechanicalInfoCopyPaste.Label3, fscale)
        ObjectScaleAndRelocate(PanelMechanicalInfoCopyPaste.TbEndDesign, fscale)

        ObjectScaleAndRelocate(PanelMechanicalInfoCopyPaste.CkAllDrivesAllDesigns, fscale)
        ObjectScaleAndRelocate(PanelMechanicalInfoCopyPaste.CancelIt, fscale)
        ObjectScaleAndRelocate(PanelMechanicalInfoCopyPaste.CopyPasteButton, fscale)
        ObjectScaleAndRelocate(PanelMechanicalInfoCopyPaste.GroupBox1, fscale)
        ObjectScaleAndRelocate(PanelMechanicalInfoCopyPaste.CkRotationDirection, fscale)
        ObjectScaleAndRelocate(PanelMechanicalInfoCopyPaste.CkNote, fscale)
        ObjectScaleAndRelocate(PanelMechanicalInfoCopyPaste.GroupBox2, fscale)


    End Sub

    ''' <summary>
    ''' Each quick design option pairs a picture box with a radio button, and both members of every
    ''' pair are scaled with the same factor so they stay aligned.
    ''' </summary>
    Public Sub ScaleAndRelocatePanelQuickAgitatorDesign(fscale As Double)

        ObjectScale(PanelQuickAgitatorDesign, fscale)

        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.BtnQadDesign, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.BtnQadCancel, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.FrameAgitator, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.CbMscaleInput, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.LblMinMscale, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.CbImpellerType, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.LblImpellerType, fscale)

        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.PbQuickA1, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.GbQadImpSystem, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.TlpQadImpSystem, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.RbQuickMagnetic, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.PbQuickMagnetic, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.RbQuickSide, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.PbQuickSide, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.PbQuickA2, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.RbQuickA2, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.PbQuickA3, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.RbQuickA3, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.RbQuickA1, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.PbQuickA9, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.RbQuickA9, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.PbQuickA4, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.RbQuickA4, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.PbQuickA5, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.RbQuickA5, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.PbQuickWideHF, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.RbQuickWideHF, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.PbQuickRS, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.RbQuickRS, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.RbQuickCounterflow, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.PbQuickCounterFlow, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.PbQuickA10, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.RbQuickA10, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.PbQuickA7, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.RbQuickA7, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.PbQuickA8, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.PbQuickA6, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.RbQuickA8, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.RbQuickA6, fscale)
        ObjectScaleAndRelocate(PanelQuickAgitatorDesign.BtnShowMoreSystems, fscale)


    End Sub

    ''' <summary>
    ''' The scale-up panel holds the current and new values side by side, each text box with its
    ''' label, plus the current and new preview picture boxes; all get the same factor.
    ''' </summary>
    Public Sub ScaleAndRelocatePanelScaleUp(fscale As Double)

        ObjectScale(PanelScaleUp, fscale)

        ObjectScaleAndRelocate(PanelScaleUp.FrameScaleupVessel, fscale)
        ObjectScaleAndRelocate(PanelScaleUp.TbScaleUpNewSSD, fscale)
        ObjectScaleAndRelocate(PanelScaleUp.LblScaleUpNewSSD, fscale)
        ObjectScaleAndRelocate(PanelScaleUp.TbScaleUpSSD, fscale)
        ObjectScaleAndRelocate(PanelScaleUp.LblScaleUpSSD, fscale)
        ObjectScaleAndRelocate(PanelScaleUp.CbScaleUpCriterion, fscale)
        ObjectScaleAndRelocate(PanelScaleUp.LblScaleUpCriterion, fscale)

        ObjectScaleAndRelocate(PanelScaleUp.TbScaleUpNewPressure, fscale)
        ObjectScaleAndRelocate(PanelScaleUp.TbScaleUpNewVesselDiameter, fscale)
        ObjectScaleAndRelocate(PanelScaleUp.LblScaleUpNewPressure, fscale)
        ObjectScaleAndRelocate(PanelScaleUp.LblScaleUpNewDiameter, fscale)
        ObjectScaleAndRelocate(PanelScaleUp.TbScaleUpPressure, fscale)
        ObjectScaleAndRelocate(PanelScaleUp.TbScaleUpVesselDiameter, fscale)
        ObjectScaleAndRelocate(PanelScaleUp.LblScaleUpPressure, fscale)
        ObjectScaleAndRelocate(PanelScaleUp.LblScaleUpDiameter, fscale)
        ObjectScaleAndRelocate(PanelScaleUp.BtnScaleUpCancel, fscale)
        ObjectScaleAndRelocate(PanelScaleUp.BtnScaleUp, fscale)
        ObjectScaleAndRelocate(PanelScaleUp.GbScaleUpPreview, fscale)
        ObjectScaleAndRelocate(PanelScaleUp.LblVesselNew, fscale)
        ObjectScaleAndRelocate(PanelScaleUp.LblVesselCurrent, fscale)
        ObjectScaleAndRelocate(PanelScaleUp.PbScaleUpNew, fscale)
        ObjectScaleAndRelocate(PanelScaleUp.PbScaleUpCurrent, fscale)

    End Sub

    ''' <summary>
    ''' Both main tab controls are scaled and moved with the same relative factor as the rest of the
    ''' form, before the group boxes and other control types.
    ''' </summary>
    Public Sub ScaleAndRelocateTabControls(fScale As Double)

        ' TabControlProcess - TabControlRight   Not as the menu

        ObjectScaleAndRelocate(AppMain.TabControlProcess, fScale)

        ' TabControlRight - in tabcontrol process

        ObjectScaleAndRelocate(AppMain.TabControlRight, fScale)

    End Sub

End Module
