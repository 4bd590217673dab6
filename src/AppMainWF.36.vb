' Keeps the active design's stored inputs in step with the shaft-method combo boxes and
' additional-weight text boxes, and moves keyboard focus when containers or labels are clicked or
' drop-down lists close. Each editable control saves its text in oldinputtekst on GotFocus. Its
' Leave handler compares the trimmed new text with that saved text and takes an undo snapshot
' before writing to AllData for DsgnActive. Recalculation and list refresh follow each write. The
' two mechanical toolbar buttons set one AllData slot for every design from 6 to DsgnLast and then
' redraw. Many click and drop-down handlers only send a Tab keystroke, which moves focus forward
' so the control being edited raises its Leave event.
Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the text on entry as the baseline for a later Leave comparison. sender is typed
    ''' Object, so .text is resolved late, at run time.
    ''' </summary>
    Private Sub CbShaftDesignMethod2_GotFocus(sender As Object, e As EventArgs) Handles CbShaftDesignMethod2.GotFocus
        oldinputtekst = sender.text
    End Sub

    ''' <summary>
    ''' Unlike the weight boxes, this handler writes and recalculates even when the text is
    ''' unchanged. Only the undo snapshot depends on the comparison, so tabbing through without
    ''' editing still reruns CalculateAll.
    ''' </summary>
    Private Sub CbShaftDesignMethod3_Leave(sender As Object, e As EventArgs) Handles CbShaftDesignMethod3.Leave
        newinputtekst = sender.Text
        ' Trim makes "Auto " and "Auto" compare equal, so a change in padding alone takes no
        ' snapshot.
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' The snapshot is taken before AllData is overwritten below.
            InterfaceUndoRedo.UndoMakeCopy()
        End If
        ' The raw, untrimmed text is stored, not the trimmed form used in the comparison.
        AllData(1912, DsgnActive) = newinputtekst
        ' Contains is case-sensitive and matches anywhere in the text. Text with "Auto" in it sets
        ' slot 449 True, while "auto" leaves it False.
        If newinputtekst.Contains("Auto") Then
            AllData(449, DsgnActive) = True
        Else
            AllData(449, DsgnActive) = False
        End If
        ' Slots 1912 and 449 are both set before these three calls, so the recalculation and the
        ' drive-form visibility see the new values.
        CalculateAll(DsgnActive)
        CalculateAndLVupdate(DsgnActive)
        VisibilityDriveForm()
        ' Clearing the baseline means that a Leave firing again without a fresh GotFocus compares
        ' against empty text, so any non-blank text then counts as a change and takes a snapshot.
        oldinputtekst = ""
    End Sub

    Private Sub CbShaftDesignMethod3_GotFocus(sender As Object, e As EventArgs) Handles CbShaftDesignMethod3.GotFocus
        oldinputtekst = sender.text
    End Sub

    ''' <summary>
    ''' Same sequence as the method-3 handler, but the text goes to slot 1913 and the flag to slot
    ''' 469.
    ''' </summary>
    Private Sub CbShaftDesignMethod4_Leave(sender As Object, e As EventArgs) Handles CbShaftDesignMethod4.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InterfaceUndoRedo.UndoMakeCopy()
        End If
        AllData(1913, DsgnActive) = newinputtekst
        If newinputtekst.Contains("Auto") Then
            AllData(469, DsgnActive) = True
        Else
            AllData(469, DsgnActive) = False
        End If
        CalculateAll(DsgnActive)
        CalculateAndLVupdate(DsgnActive)
        VisibilityDriveForm()
        oldinputtekst = ""
    End Sub

    Private Sub CbShaftDesignMethod4_GotFocus(sender As Object, e As EventArgs) Handles CbShaftDesignMethod4.GotFocus
        oldinputtekst = sender.text
    End Sub

    ''' <summary>
    ''' Only a changed value is processed. When the trimmed texts match, InvoerDouble is not called
    ''' and no recalculation runs.
    ''' </summary>
    Private Sub TbShaftAdditionalWt1_Leave(sender As Object, e As EventArgs) Handles TbShaftAdditionalWt1.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InterfaceUndoRedo.UndoMakeCopy()
            ' The control itself and slot 1918 are passed on. The other three weight boxes use
            ' 1919, 1920 and 1921.
            InvoerDouble(sender, 1918)
            ' Only CalculateAndLVupdate runs here, not CalculateAll. oldinputtekst is not cleared
            ' afterwards, so it keeps the text saved at the last GotFocus.
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub

    Private Sub TbShaftAdditionalWt1_GotFocus(sender As Object, e As EventArgs) Handles TbShaftAdditionalWt1.GotFocus
        oldinputtekst = sender.text
    End Sub
    ''' <summary>
    ''' Same change-only pattern as the first weight box, for slot 1919.
    ''' </summary>
    Private Sub TbShaftAdditionalWt2_Leave(sender As Object, e As EventArgs) Handles TbShaftAdditionalWt2.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InterfaceUndoRedo.UndoMakeCopy()
            InvoerDouble(sender, 1919)
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub

    Private Sub TbShaftAdditionalWt2_GotFocus(sender As Object, e As EventArgs) Handles TbShaftAdditionalWt2.GotFocus
        oldinputtekst = sender.text
    End Sub

    ''' <summary>
    ''' Same change-only pattern, for slot 1920.
    ''' </summary>
    Private Sub TbShaftAdditionalWt3_Leave(sender As Object, e As EventArgs) Handles TbShaftAdditionalWt3.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InterfaceUndoRedo.UndoMakeCopy()
            InvoerDouble(sender, 1920)
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub

    Private Sub TbShaftAdditionalWt3_GotFocus(sender As Object, e As EventArgs) Handles TbShaftAdditionalWt3.GotFocus
        oldinputtekst = sender.text
    End Sub

    ''' <summary>
    ''' Same change-only pattern, for slot 1921.
    ''' </summary>
    Private Sub TbShaftAdditionalWt4_Leave(sender As Object, e As EventArgs) Handles TbShaftAdditionalWt4.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InterfaceUndoRedo.UndoMakeCopy()
            InvoerDouble(sender, 1921)
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub

    Private Sub TbShaftAdditionalWt4_GotFocus(sender As Object, e As EventArgs) Handles TbShaftAdditionalWt4.GotFocus
        oldinputtekst = sender.text
    End Sub


    Private Sub TsTurnOnAllMechanical_Click(sender As Object, e As EventArgs) Handles TsTurnOnAllMechanical.Click
        ' Focus moves off the current input first, so a field still being edited runs its Leave
        ' handler before the bulk change.
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        ' The undo file is written once, before any design's slot changes.
        UndoWriteFile()
        ' The loop covers designs 6 through DsgnLast inclusive. If DsgnLast is below 6 the body
        ' never runs, but the refresh calls after the loop still do.
        For Design As Integer = 6 To DsgnLast Step 1
            AllData(1494, Design) = True
            ' Each design is recalculated right after its flag changes. With DsgnLast = 8, designs
            ' 6, 7 and 8 are each set and recalculated, and the active design then goes through
            ' CalculateAndLVupdate once more below.
            CalculateAll(Design)
        Next
        ' The design list is refilled only after every design has been recalculated.
        FillLVdesignList()
        CalculateAndLVupdate(DsgnActive)
        VisibilityDriveForm()
        VisibilityMechanicalForm()
        AppMain.TabProcess.Refresh()
    End Sub

    ''' <summary>
    ''' Mirror of the turn-on handler, writing False to slot 1494 with the same order of focus,
    ''' undo, loop and refresh.
    ''' </summary>
    Private Sub TsTurnOffAllMechanical_Click(sender As Object, e As EventArgs) Handles TsTurnOffAllMechanical.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        UndoWriteFile()
        For Design As Integer = 6 To DsgnLast Step 1
            AllData(1494, Design) = False
            CalculateAll(Design)
        Next
        FillLVdesignList()
        CalculateAndLVupdate(DsgnActive)
        VisibilityDriveForm()
        VisibilityMechanicalForm()
        AppMain.TabProcess.Refresh()
    End Sub

    ''' <summary>
    ''' Clicking a tab page or panel leaves focus on the current input. Sending a Tab keystroke to
    ''' the active window moves focus to the next control in tab order, so the edited control's
    ''' Leave handler runs. The one-line handlers below do the same for their own containers.
    ''' </summary>
    Private Sub TabProcess_Click(sender As Object, e As EventArgs) Handles TabProcess.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpProcessOperatingConditions_Click(sender As Object, e As EventArgs) Handles TlpProcessOperatingConditions.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TabFluids_Click(sender As Object, e As EventArgs) Handles TabFluids.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpPrimaryLiquid_Click(sender As Object, e As EventArgs) Handles TlpPrimaryLiquid.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TableSecondaryLiquid_Click(sender As Object, e As EventArgs) Handles TableSecondaryLiquid.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TabMechanical_Click(sender As Object, e As EventArgs) Handles TabMechanical.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TabDrive2_Click(sender As Object, e As EventArgs) Handles TabDrive2.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TLPDrivesTop_Click(sender As Object, e As EventArgs) Handles TlpDrivesTop.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TLPDrivesBottom_Click(sender As Object, e As EventArgs) Handles TlpDrivesBottom.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub GBdrives_Click(sender As Object, e As EventArgs) Handles GBdrives.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TableMechanical_Click(sender As Object, e As EventArgs) Handles TableMechanical.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub GBwettedparts_Click(sender As Object, e As EventArgs) Handles GBwettedparts.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub Gbimpellers_Click(sender As Object, e As EventArgs) Handles Gbimpellers.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpImpellerForm_Click(sender As Object, e As EventArgs) Handles TlpImpellerForm.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpImpellerBottom_Click(sender As Object, e As EventArgs) Handles TlpImpellerBottom.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub GrbBaffleGeometry_Click(sender As Object, e As EventArgs) Handles GrbBaffleGeometry.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpBaffleGeometry_Click(sender As Object, e As EventArgs) Handles TlpBaffleGeometry.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub GrbBaffleStyles_Click(sender As Object, e As EventArgs) Handles GrbBaffleStyles.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpBafflesGlass_Click(sender As Object, e As EventArgs) Handles TlpBafflesGlass.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpBafflesFlat_Click(sender As Object, e As EventArgs) Handles TlpBafflesFlat.Click
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Same Tab-forwarding as TabProcess_Click, here for the solids tab.
    ''' </summary>
    Private Sub TabSolids_Click(sender As Object, e As EventArgs) Handles TabSolids.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpSolidSuspension_Click(sender As Object, e As EventArgs) Handles TlpSolidSuspension.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TabParticleSize_Click(sender As Object, e As EventArgs) Handles TabParticleSize.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub GbSieveAnalysis_Click(sender As Object, e As EventArgs) Handles GbSieveAnalysis.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub GbSizeRanges_Click(sender As Object, e As EventArgs) Handles GbSizeRanges.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpCharDiameters_Click(sender As Object, e As EventArgs) Handles TlpCharDiameters.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpSieveAnalysis_Click(sender As Object, e As EventArgs) Handles TlpSieveAnalysis.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpSizeRangesD_Click(sender As Object, e As EventArgs) Handles TlpSizeRangesD.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpSizeRangesAmt_Click(sender As Object, e As EventArgs) Handles TlpSizeRangesAmt.Click
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Same Tab-forwarding, for the gas-flow tab and the group boxes and panels that follow.
    ''' </summary>
    Private Sub TabGasFlow_Click(sender As Object, e As EventArgs) Handles TabGasFlow.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub GrbGasDispersonInputs_Click(sender As Object, e As EventArgs) Handles GrbGasDispersonInputs.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub GrbGasFlowRate_Click(sender As Object, e As EventArgs) Handles GrbGasFlowRate.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpGasFlowRate_Click(sender As Object, e As EventArgs) Handles TlpGasFlowRate.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpGasInputs1_Click(sender As Object, e As EventArgs) Handles TlpGasInputs1.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpGasInputs2_Click(sender As Object, e As EventArgs) Handles TlpGasInputs2.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub GrbCustomCorrelations_Click(sender As Object, e As EventArgs) Handles GrbCustomCorrelations.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub GrbSpargerGeometry_Click(sender As Object, e As EventArgs) Handles GrbSpargerGeometry.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpSpargerGeometry_Click(sender As Object, e As EventArgs) Handles TlpSpargerGeometry.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub GrbSpargerStyles_Click(sender As Object, e As EventArgs) Handles GrbSpargerStyles.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpSpargerStyles_Click(sender As Object, e As EventArgs) Handles TlpSpargerStyles.Click
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Same Tab-forwarding, for the heat tab and its panels.
    ''' </summary>
    Private Sub TabHeat2_Click(sender As Object, e As EventArgs) Handles TabHeat2.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpHTjackets_Click(sender As Object, e As EventArgs) Handles TlpHTjackets.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpHTInternals_Click(sender As Object, e As EventArgs) Handles TlpHTInternals.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TabThermal_Click(sender As Object, e As EventArgs) Handles TabThermal.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub GrbThermalPrimaryLiquid_Click(sender As Object, e As EventArgs) Handles GrbThermalPrimaryLiquid.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpThermalPrimaryLiquid_Click(sender As Object, e As EventArgs) Handles TlpThermalPrimaryLiquid.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub GrbThermalFlowRates_Click(sender As Object, e As EventArgs) Handles GrbThermalFlowRates.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpThermalFlowRates_Click(sender As Object, e As EventArgs) Handles TlpThermalFlowRates.Click
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Same Tab-forwarding, for the draft-tube tab and its four panels.
    ''' </summary>
    Private Sub TabDraftTube2_Click(sender As Object, e As EventArgs) Handles TabDraftTube2.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpDraftTube1_Click(sender As Object, e As EventArgs) Handles TlpDraftTube1.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpDraftTube2_Click(sender As Object, e As EventArgs) Handles TlpDraftTube2.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpDraftTube3_Click(sender As Object, e As EventArgs) Handles TlpDraftTube3.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpDraftTube4_Click(sender As Object, e As EventArgs) Handles TlpDraftTube4.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TabStages2_Click(sender As Object, e As EventArgs) Handles TabStages2.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpStageDividers_Click(sender As Object, e As EventArgs) Handles TlpStageDividers.Click
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Same Tab-forwarding, for the project tab and file-info panel.
    ''' </summary>
    Private Sub TabProject_Click(sender As Object, e As EventArgs) Handles TabProject.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TlpFileInfo_Click(sender As Object, e As EventArgs) Handles TlpFileInfo.Click
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' On click, the results tab refreshes its left column instead of forwarding Tab, as does its
    ''' left panel below.
    ''' </summary>
    Private Sub TabResults_Click(sender As Object, e As EventArgs) Handles TabResults.Click
        DisplayResultsLeftColumn()
    End Sub

    Private Sub TlpResultsPanelLeft_Click(sender As Object, e As EventArgs) Handles TlpResultsPanelLeft.Click
        DisplayResultsLeftColumn()
    End Sub

    ''' <summary>
    ''' Clicking the right results panel only focuses the results tab and does not refresh the
    ''' display.
    ''' </summary>
    Private Sub TlpResultsPanelRight_Click(sender As Object, e As EventArgs) Handles TlpResultsPanelRight.Click
        TabResults.Focus()
    End Sub


    ''' <summary>
    ''' Label clicks pass focus to the related input. The design-name label and ToolStripLabel1 both
    ''' send it to LVdesignlist.
    ''' </summary>
    Private Sub DTname_Click(sender As Object, e As EventArgs) Handles DTname.Click
        LVdesignlist.Focus()
    End Sub

    Private Sub TsDrive1SpeedLabel_Click(sender As Object, e As EventArgs) Handles TsDrive1SpeedLabel.Click
        TsDrive1Speed.Focus()
    End Sub

    Private Sub DTlabellabel_Click(sender As Object, e As EventArgs) Handles DTlabellabel.Click
        DTlabelentry.Focus()
    End Sub

    Private Sub DTcommentlabel_Click(sender As Object, e As EventArgs) Handles DTcommentlabel.Click
        DTcommententry.Focus()
    End Sub

    Private Sub ToolStripLabel1_Click(sender As Object, e As EventArgs) Handles ToolStripLabel1.Click
        LVdesignlist.Focus()
    End Sub

    Private Sub TabApplication_Click(sender As Object, e As EventArgs) Handles TabApplication.Click
        TabControlProcess.Focus()
    End Sub

    ''' <summary>
    ''' Clicking the result-messages box refreshes the left results column, like the results tab
    ''' click.
    ''' </summary>
    Private Sub TbResultMessages_clicked(sender As Object, e As EventArgs) Handles TbResultMessages.Click
        DisplayResultsLeftColumn()
    End Sub

    ''' <summary>
    ''' Acts only when values are not being set by code, start-up is over and launch succeeded.
    ''' TabCompare must also be the selected right-hand tab and hold focus. Then a Tab keystroke
    ''' moves focus off the combo box.
    ''' </summary>
    Private Sub CbCmpDesign1_DropDownClosed(sender As Object, e As EventArgs) Handles CbCmpDesign1.DropDownClosed
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If AppMain.TabControlRight.SelectedTab.Name = "TabCompare" Then
            If TabCompare.ContainsFocus Then
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                    Exit Sub
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same guards and behaviour as CbCmpDesign1_DropDownClosed.
    ''' </summary>
    Private Sub CbCmpDesign2_DropDownClosed(sender As Object, e As EventArgs) Handles CbCmpDesign2.DropDownClosed
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If AppMain.TabControlRight.SelectedTab.Name = "TabCompare" Then
            If TabCompare.ContainsFocus Then
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                    Exit Sub
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same guards and behaviour as CbCmpDesign1_DropDownClosed.
    ''' </summary>
    Private Sub CbCmpDesign3_DropDownClosed(sender As Object, e As EventArgs) Handles CbCmpDesign3.DropDownClosed
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If AppMain.TabControlRight.SelectedTab.Name = "TabCompare" Then
            If TabCompare.ContainsFocus Then
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                    Exit Sub
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same guards and behaviour as CbCmpDesign1_DropDownClosed.
    ''' </summary>
    Private Sub CbCmpDesign4_DropDownClosed(sender As Object, e As EventArgs) Handles CbCmpDesign4.DropDownClosed
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If AppMain.TabControlRight.SelectedTab.Name = "TabCompare" Then
            If TabCompare.ContainsFocus Then
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                    Exit Sub
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Vessel-tab version of the compare guards, checked against TabControlProcess and TabVessel.
    ''' </summary>
    Private Sub CB009vessselstyle_DropDownClosed(sender As Object, e As EventArgs) Handles CB009vesselstyle.DropDownClosed
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabVessel" Then
            If TabVessel.ContainsFocus Then
                Try
                    ' While PreviewEquipment is set, focus is not moved.
                    If Not PreviewEquipment Then SendKeys.Send("{TAB}")
                Catch ex As Exception
                    Exit Sub
                End Try
            End If
        End If
    End Sub

    Private Sub CB001bottomstyle_DropDownClosed(sender As Object, e As EventArgs) Handles CB001bottomstyle.DropDownClosed
        ' PreviewEquipment is checked on entry and again inside the Try. If it is True at either
        ' point, AllData is left untouched.
        If PreviewEquipment Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabVessel" Then
            If TabVessel.ContainsFocus Then
                Try
                    If Not PreviewEquipment Then
                        ' The selected item is written only on drop-down close while TabVessel
                        ' holds focus, and before BottomTopHeadDepthEnabling runs. If the write or
                        ' the enabling call throws, the handler exits quietly and skips the later
                        ' steps.
                        AllData(55, DsgnActive) = sender.selecteditem
                        BottomTopHeadDepthEnabling()
                        SendKeys.Send("{TAB}")
                    End If
                Catch ex As Exception
                    Exit Sub
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as the bottom-style handler but stores the selection in slot 58.
    ''' </summary>
    Private Sub CB002headstyle_DropDownClosed(sender As Object, e As EventArgs) Handles CB002headstyle.DropDownClosed
        If PreviewEquipment Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabVessel" Then
            If TabVessel.ContainsFocus Then
                Try
                    If Not PreviewEquipment Then
                        ' Written before BottomTopHeadDepthEnabling, in the same order as slot 55
                        ' in the bottom-style handler.
                        AllData(58, DsgnActive) = sender.selecteditem
                        BottomTopHeadDepthEnabling()
                        SendKeys.Send("{TAB}")
                    End If
                Catch ex As Exception
                    Exit Sub
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes nothing to AllData. Only the focus advance runs, under the same vessel-tab guards.
    ''' </summary>
    Private Sub CbSealingVesselTab_DropDownClosed(sender As Object, e As EventArgs) Handles CbSealingVesselTab.DropDownClosed
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabVessel" Then
            If TabVessel.ContainsFocus Then
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                    Exit Sub
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same Tab-only pattern for the vessel material list.
    ''' </summary>
    Private Sub CB010vesselmaterial_DropDownClosed(sender As Object, e As EventArgs) Handles CB010vesselmaterial.DropDownClosed
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabVessel" Then
            If TabVessel.ContainsFocus Then
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                    Exit Sub
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same Tab-only pattern for the wetted-parts list. Exceptions exit silently, as in the
    ''' handlers above.
    ''' </summary>
    Private Sub CbWettedPartsVesselTab_DropDownClosed(sender As Object, e As EventArgs) Handles CbWettedPartsVesselTab.DropDownClosed
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabVessel" Then
            If TabVessel.ContainsFocus Then
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                    Exit Sub
                End Try
            End If
        End If
    End Sub
End Class
