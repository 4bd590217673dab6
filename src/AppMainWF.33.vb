' Handles the form's events for design notes, additional-information flags, mechanical inputs and
' thermal inputs, and keeps the active design's column of AllData (indexed by DsgnActive) in step
' with the controls. Most text fields work as a pair: GotFocus copies the text into the shared
' oldinputtekst field, and Leave compares the trimmed new text with it. A value is stored and
' recalculated only when the user really changed it, so GotFocus must run for the same control
' before its Leave. After storing, a handler either recalculates the design list, with or without
' redrawing, or for notes only rewrites the report file when the report tab is showing. Several
' focus and click handlers first close any open style preview panel on the current process tab.
Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    Private Sub TbAddNote4_leave(sender As Object, e As EventArgs) Handles TbAddNote4.Leave
        '*** No Undo available yet, using code similar to InputRecordingTextbox
        newinputtekst = sender.Text
        ' Leading and trailing spaces are ignored, so "abc " after "abc" counts as no change and
        ' nothing is stored or rewritten.
        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            AllData(1547, DsgnActive) = Trim(sender.text)
            ' The report file is rewritten only while TabReportList is the selected right-hand
            ' tab. On other tabs the new note is held only in AllData until something else writes
            ' the report.
            If AppMainCODE.AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub

    Private Sub CbAddNote1_gotfocus(sender As Object, e As EventArgs) Handles CbAddNote1.GotFocus
        ' Each of these GotFocus handlers overwrites the single shared oldinputtekst. The baseline
        ' therefore always belongs to whichever note control was focused last.
        oldinputtekst = sender.Text
    End Sub

    Private Sub CbAddNote2_gotfocus(sender As Object, e As EventArgs) Handles CbAddNote2.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbAddNote3_gotfocus(sender As Object, e As EventArgs) Handles TbAddNote3.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbAddNote4_gotfocus(sender As Object, e As EventArgs) Handles TbAddNote4.GotFocus
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' As TbAddNote4_leave. Note 1 is stored in 1548, note 2 in 1549 and note 3 in 1546.
    ''' </summary>
    Private Sub CbAddNote1_leave(sender As Object, e As EventArgs) Handles CbAddNote1.Leave, CbAddNote2.Leave, TbAddNote3.Leave
        newinputtekst = sender.Text
        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            ' This handler serves only three controls, so the last fallback, 1546, is reached only
            ' by TbAddNote3.
            AllData(If(sender Is CbAddNote1, 1548, If(sender Is CbAddNote2, 1549, 1546)), DsgnActive) = Trim(sender.text)
            If AppMainCODE.AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub

    ''' <summary>
    ''' The additional-information flags are stored in 1536 to 1545, in the order of this list.
    ''' </summary>
    Private Sub CkAddInfo_Clicked(sender As Object, e As EventArgs) _
        Handles CkAddImpAtLiqLevel.Click, CkAddSettledSolids.Click, CkAddMixWhileDraining.Click, CkAddSolidsImpact.Click, CkAddBoiling.Click,
                CkAddLargeVolumeSolids.Click, CkAddSurfaceVortex.Click, CkAddFoaming.Click, CkWaterTreatment.Click, CkAddChlorine.Click
        ' Array.IndexOf finds the sender's position in the same ten controls listed in Handles, in
        ' the same order. For example, CkAddSolidsImpact is at index 3 and maps to 1536 + 3 =
        ' 1539, and CkAddChlorine at index 9 maps to 1545.
        InvoerBoolean(sender, 1536 + Array.IndexOf({CkAddImpAtLiqLevel, CkAddSettledSolids, CkAddMixWhileDraining, CkAddSolidsImpact, CkAddBoiling,
                                                    CkAddLargeVolumeSolids, CkAddSurfaceVortex, CkAddFoaming, CkWaterTreatment, CkAddChlorine}, sender))
        ' The flags change only calculated results, so the list is refreshed without redrawing the
        ' tank sketch.
        CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub


    '============================= Mechanical Handlers in-designer-series =============================
    Private Sub TbMdWettedPartsNote_Leave(sender As Object, e As EventArgs) Handles TbMdWettedPartsNote.Leave
        '* Handled by Undo/Redo
        Dim fieldnr As Integer = 1674
        ' The raw text is compared with the stored value before any undo copy. Leaving the box
        ' unchanged therefore adds no undo step.
        If sender.text = AllData(fieldnr, DsgnActive) Then Exit Sub
        ' The undo copy is taken before AllData is overwritten, so it holds the value that was
        ' there before the edit.
        UndoMakeCopy()
        AllData(fieldnr, DsgnActive) = sender.text.trim
        If AppMainCODE.AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive)
    End Sub


    Private Sub TbMdWettedPartsNote_gotfocus(sender As Object, e As EventArgs) Handles TbMdWettedPartsNote.GotFocus
        ' The baseline is read from the control itself, not from sender. Select(0, 0) puts the
        ' caret at the start without selecting any text.
        oldinputtekst = TbMdWettedPartsNote.Text
        TbMdWettedPartsNote.Select(0, 0)
    End Sub

    Private Sub CkAdditionalTechnicalData_Clicked(sender As Object, e As EventArgs) Handles CkAdditionalTechnicalData.Click
        ' The checkbox state is stored directly, with no recalculation. It affects only which
        ' mechanical fields are shown and what the report contains.
        AllData(1675, DsgnActive) = sender.checked
        VisibilityMechanicalForm()
        If AppMainCODE.AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive)
    End Sub

    Private Sub CkDetailedMechanical_Clicked(sender As Object, e As EventArgs) Handles CkDetailedMechanical.Click
        ' InvoerBoolean gets the sender and row 1494. Visibility is then updated on both the
        ' mechanical and drive forms before the full recalculation and redraw.
        InvoerBoolean(sender, 1494)
        VisibilityMechanicalForm()
        VisibilityDriveForm()
        CalculateAndLVupdate(DsgnActive)
    End Sub

    ''' <summary>
    ''' Either weight button stores whether the impeller weights are user specified.
    ''' </summary>
    Private Sub RbWeightSpecify_clicked(sender As Object, e As EventArgs) Handles RbWeightSpecify.Click, RbWeightCalculate.Click
        ' The value is always read from RbWeightSpecify, whichever button raised the event. A
        ' click on RbWeightCalculate stores whatever RbWeightSpecify shows after that click.
        AllData(1495, DsgnActive) = RbWeightSpecify.Checked
        VisibilityMechanicalForm()
        CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub ImpellerWeightThicknessWettedParts_gotfocus(sender As Object, e As EventArgs) Handles TbImpWeight1.GotFocus, TbImpWeight2.GotFocus, TbImpWeight3.GotFocus, TbImpWeight4.GotFocus,
            TbImpWeight5.GotFocus, TbImpWeight6.GotFocus, TbImpWeight7.GotFocus, TbImpWeight8.GotFocus,
            TbThick1.GotFocus, TbThick2.GotFocus, TbThick3.GotFocus, TbThick4.GotFocus,
            TbThick5.GotFocus, TbThick6.GotFocus, TbThick7.GotFocus, TbThick8.GotFocus,
            TbWPdensity.GotFocus, TbWPelasticity.GotFocus, TbWPYield.GotFocus, TbWPtensile.GotFocus
        ' All twenty weight, thickness and material boxes share this one baseline field.
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' Impeller weights 1-8 (1486-1493, kept only while RbWeightSpecify is on), blade thickness
    ''' 1-8 and the wetted-parts material properties (1482-1485).
    ''' </summary>
    Private Sub ImpellerWeightThicknessWettedParts_leave(sender As Object, e As EventArgs) Handles TbImpWeight1.Leave, TbImpWeight2.Leave, TbImpWeight3.Leave, TbImpWeight4.Leave,
            TbImpWeight5.Leave, TbImpWeight6.Leave, TbImpWeight7.Leave, TbImpWeight8.Leave,
            TbThick1.Leave, TbThick2.Leave, TbThick3.Leave, TbThick4.Leave,
            TbThick5.Leave, TbThick6.Leave, TbThick7.Leave, TbThick8.Leave,
            TbWPdensity.Leave, TbWPelasticity.Leave, TbWPYield.Leave, TbWPtensile.Leave
        Dim row As Integer
        ' Each of the twenty handled names has a case, so row is always assigned before use. The
        ' thickness rows step by 18: 222, 240, 258 and 276 for boxes 1 to 4, then 665, 683, 701
        ' and 719 for boxes 5 to 8.
        Select Case sender.Name
            Case "TbImpWeight1" : row = 1486
            Case "TbImpWeight2" : row = 1487
            Case "TbImpWeight3" : row = 1488
            Case "TbImpWeight4" : row = 1489
            Case "TbImpWeight5" : row = 1490
            Case "TbImpWeight6" : row = 1491
            Case "TbImpWeight7" : row = 1492
            Case "TbImpWeight8" : row = 1493
            Case "TbThick1" : row = 222
            Case "TbThick2" : row = 240
            Case "TbThick3" : row = 258
            Case "TbThick4" : row = 276
            Case "TbThick5" : row = 665
            Case "TbThick6" : row = 683
            Case "TbThick7" : row = 701
            Case "TbThick8" : row = 719
            Case "TbWPdensity" : row = 1482
            Case "TbWPelasticity" : row = 1483
            Case "TbWPYield" : row = 1484
            Case "TbWPtensile" : row = 1485
        End Select
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' InvoerDouble gets the sender and the row chosen above. The full recalculation that
            ' follows also redraws, because weights and thicknesses can change the sketch.
            InvoerDouble(sender, row)
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub

    Private Sub TsDrawSolids_Click(sender As Object, e As EventArgs) Handles TsDrawSolids.Click
        ' Focusing TabControlProcess can raise TabControlProcess_GotFocus below, which closes an
        ' open panel on the current tab. CloseAllPreviewPanels then clears any preview panels that
        ' remain.
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        ' The menu item's Checked state is flipped by hand on each click. DrawSolidsLines then
        ' copies the result.
        If TsDrawSolids.Checked = False Then
            TsDrawSolids.Checked = True
        Else
            TsDrawSolids.Checked = False

        End If
        DrawSolidsLines = TsDrawSolids.Checked

        ' The sketch is redrawn only when DrawingVisible reports it is on screen. Otherwise the
        ' new DrawSolidsLines value takes effect at the next draw.
        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
    End Sub

    Private Sub CbMdSurfaceFinish_leave(sender As Object, e As EventArgs) Handles CbMdSurfaceFinish.Leave
        '* Handled by Undo/Redo
        Dim fieldnr As Integer = 1673

        ' As in TbMdWettedPartsNote_Leave, an unchanged text leaves both AllData and the undo
        ' history untouched.
        If sender.text = AllData(fieldnr, DsgnActive) Then Exit Sub
        UndoMakeCopy()
        AllData(fieldnr, DsgnActive) = sender.text.trim
        If AppMainCODE.AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive)
    End Sub
    Private Sub CbMdSurfaceFinish_gotfocus(sender As Object, e As EventArgs) Handles CbMdSurfaceFinish.GotFocus
        oldinputtekst = CbMdSurfaceFinish.Text
        CbMdSurfaceFinish.Select(0, 0)
    End Sub

    Private Sub CbMdSurfaceFinish_DropDownClosed(sender As Object, e As EventArgs) Handles CbMdSurfaceFinish.DropDownClosed
        '* https://stackoverflow.com/questions/1464831/how-to-customize-enter-key-behavior-with-combo-box
        If Not InputValuesAreBeingSetProgrammatically Then
            If Not (Starting Or Not SuccessfulLaunch) Then
                If AppMainCODE.AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then
                    If TabMechanical.ContainsFocus Then
                        Try
                            ' Sending Tab moves focus off the combo box, which raises
                            ' CbMdSurfaceFinish_leave and stores the chosen finish as soon as the
                            ' list closes. Any exception from SendKeys is caught and ignored.
                            SendKeys.Send("{TAB}")
                        Catch ex As Exception
                        End Try
                    End If
                End If
            End If
        End If
    End Sub

    '*********** Scherm dergelijke problemen oplossen zonder Validated handler

    Private Sub RBimpellers14_GotFocus(sender As Object, e As EventArgs) Handles RBimpellers14.GotFocus
        ' These GotFocus handlers on the impeller option buttons, set check boxes and swap buttons
        ' all close any open preview panel before the user works with the control.
        CloseAllPreviewPanels()
    End Sub

    Private Sub RbImpellers58_GotFocus(sender As Object, e As EventArgs) Handles RbImpellers58.GotFocus
        CloseAllPreviewPanels()
    End Sub

    Private Sub CK021impset1_GotFocus(sender As Object, e As EventArgs) Handles CK021impset1.GotFocus
        CloseAllPreviewPanels()
    End Sub

    Private Sub CK022impset2_GotFocus(sender As Object, e As EventArgs) Handles CK022impset2.GotFocus
        CloseAllPreviewPanels()
    End Sub

    Private Sub CK023impset3_GotFocus(sender As Object, e As EventArgs) Handles CK023impset3.GotFocus
        CloseAllPreviewPanels()
    End Sub

    Private Sub CK024impset4_GotFocus(sender As Object, e As EventArgs) Handles CK024impset4.GotFocus
        CloseAllPreviewPanels()
    End Sub

    Private Sub SwapImp12_GotFocus(sender As Object, e As EventArgs) Handles SwapImp12.GotFocus
        CloseAllPreviewPanels()
    End Sub

    Private Sub SwapImp23_GotFocus(sender As Object, e As EventArgs) Handles SwapImp23.GotFocus
        CloseAllPreviewPanels()
    End Sub

    Private Sub SwapImp34_GotFocus(sender As Object, e As EventArgs) Handles SwapImp34.GotFocus
        CloseAllPreviewPanels()
    End Sub

    Private Sub SwapImp45_GotFocus(sender As Object, e As EventArgs) Handles SwapImp45.GotFocus
        CloseAllPreviewPanels()
    End Sub

    Private Sub TabControlProcess_GotFocus(sender As Object, e As EventArgs) Handles TabControlProcess.GotFocus

        ' Only the four tabs with style drop-down panels are checked. A tab closes its own panel
        ' only when its NeedsClosing check is true. Any other selected tab does nothing.
        Select Case TabControlProcess.SelectedTab.Name
            Case "TabImpellers2"
                If ImpellerTypesPanelNeedsClosing() Then
                    CloseImpImageTableDropDownList()
                    Exit Sub
                End If
            Case "TabBaffles2"
                If BaffleStylesPanelNeedsClosing() Then
                    CloseBaffleStylePanels(False)
                    Exit Sub
                End If
            Case "TabSparger2"
                If SpargerStylesPanelNeedsClosing() Then
                    CloseSpargerStylePanels(False)
                    Exit Sub
                End If
            Case "TabVessel"
                If BottomAndHeadPanelsNeedClosing() Then
                    CloseVesselBottomAndHeadPanels(False)
                    Exit Sub
                End If
        End Select
    End Sub

    Private Sub TlpImpellerForm_Clicked(sender As Object, e As EventArgs) Handles TlpImpellerForm.Click
        ' Clicking empty space in the impeller layout closes an open impeller-type panel and moves
        ' focus, using the variant that also sets focus.
        If ImpellerTypesPanelNeedsClosing() Then
            CloseImpImageTableDropDownListAndSetFocusToD()
        End If
    End Sub

    Private Sub LvDesignList_GotFocus(sender As Object, e As EventArgs) Handles LVdesignlist.GotFocus, LVdesignlist.Click
        ' Nothing is closed during start-up or after a failed launch, because this handler also
        ' runs on Click and the tabs may not be ready yet.
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        Select Case TabControlProcess.SelectedTab.Name
            Case "TabImpellers2"
                If ImpellerTypesPanelNeedsClosing() Then
                    CloseImpImageTableDropDownList()
                    Exit Sub
                End If
            Case "TabBaffles2"
                If BaffleStylesPanelNeedsClosing() Then
                    CloseBaffleStylePanels(False)
                    Exit Sub
                End If
            Case "TabSparger2"
                If SpargerStylesPanelNeedsClosing() Then
                    CloseSpargerStylePanels(False)
                    Exit Sub
                End If
            Case "TabVessel"
                If BottomAndHeadPanelsNeedClosing() Then
                    CloseVesselBottomAndHeadPanels(False)
                    Exit Sub
                End If
        End Select
    End Sub

    Private Sub ToolsDesignTable_Click(sender As Object, e As EventArgs) Handles ToolsDesignTable.Click
        ' The same per-tab panel check as the focus handlers, but there is no early exit, because
        ' a Tab key is always sent afterwards.
        Select Case TabControlProcess.SelectedTab.Name
            Case "TabImpellers2"
                If ImpellerTypesPanelNeedsClosing() Then
                    CloseImpImageTableDropDownList()
                End If
            Case "TabBaffles2"
                If BaffleStylesPanelNeedsClosing() Then
                    CloseBaffleStylePanels(False)
                End If
            Case "TabSparger2"
                If SpargerStylesPanelNeedsClosing() Then
                    CloseSpargerStylePanels(False)
                End If
            Case "TabVessel"
                If BottomAndHeadPanelsNeedClosing() Then
                    CloseVesselBottomAndHeadPanels(False)
                End If
        End Select
        ' The Tab key is sent whether or not a panel was closed, so focus always moves on from the
        ' clicked tool.
        SendKeys.Send("{TAB}")
    End Sub


    '*** Thermal
    Private Sub CkThrmExothermic_clicked(sender As Object, e As EventArgs) Handles CkThrmExothermic.Click
        ' Setting Checked in code does not raise the other box's Click event, so its AllData row
        ' is written here as well. The two flags can never both be true, but both can be false.
        AllData(1676, DsgnActive) = CkThrmExothermic.Checked
        If CkThrmExothermic.Checked Then
            CkThrmEndothermic.Checked = False
            AllData(1677, DsgnActive) = CkThrmEndothermic.Checked
        End If
        CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub

    Private Sub CkThrmEndothermic_clicked(sender As Object, e As EventArgs) Handles CkThrmEndothermic.Click
        AllData(1677, DsgnActive) = CkThrmEndothermic.Checked
        If CkThrmEndothermic.Checked Then
            CkThrmExothermic.Checked = False
            AllData(1676, DsgnActive) = CkThrmExothermic.Checked
        End If
        CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub

    Private Sub RbThrmAverageTemperature_clicked(sender As Object, e As EventArgs) Handles RbThrmAverageTemperature.Click
        ' Both radio states are written on either click, so rows 1678 and 1679 always match the
        ' two buttons.
        AllData(1678, DsgnActive) = RbThrmAverageTemperature.Checked
        AllData(1679, DsgnActive) = RbThrmInletTemperature.Checked
        CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub

    Private Sub RbThrmInletTemperature_clicked(sender As Object, e As EventArgs) Handles RbThrmInletTemperature.Click
        AllData(1678, DsgnActive) = RbThrmAverageTemperature.Checked
        AllData(1679, DsgnActive) = RbThrmInletTemperature.Checked
        CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub

    Private Sub TbThrmHeatGenSpecific_leave(sender As Object, e As EventArgs) Handles TbThrmHeatGenSpecific.Leave
        newinputtekst = sender.Text
        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            ' The value is limited to the range from -1,000,000 to 1,000,000 and stored in 1680.
            ' Its sign is then forced by the process type.
            InvoerDoubleLimit(sender, 1680, -1000000.0, 1000000.0)
            ' With exothermic set, an entry of -250 is stored as 250. With endothermic set, it is
            ' stored as -250. With neither set, the sign the user typed is kept. The endothermic
            ' check runs last.
            If ThrmExothermicProcess(DsgnActive) Then
                AllData(1680, DsgnActive) = Math.Abs(ThrmHeatGenPerMass(DsgnActive))
            End If
            If ThrmEndothermicProcess(DsgnActive) Then
                AllData(1680, DsgnActive) = -Math.Abs(ThrmHeatGenPerMass(DsgnActive))
            End If
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TbThrmHeatGenSpecific_gotfocus(sender As Object, e As EventArgs) Handles TbThrmHeatGenSpecific.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbThermalFdensity_leave(sender As Object, e As EventArgs) Handles TbThermalFdensity.Leave
        newinputtekst = sender.Text
        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            ' Zero and negative values are refused by putting the previous text back and leaving
            ' without storing. The 0.0 lower limit below would still let 0 through, so this check
            ' is what excludes it.
            If ConvertDbl(newinputtekst) <= 0 Then
                sender.text = oldinputtekst
                Exit Sub
            End If
            ' The upper limit is 1E10. The same check-then-store pattern repeats for viscosity
            ' (1685), heat capacity (1686) and conductivity (1687).
            InvoerDoubleLimit(sender, 1684, 0.0, 10000000000.0)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TbThermalFdensity_gotfocus(sender As Object, e As EventArgs) Handles TbThermalFdensity.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbThermalFviscosity_leave(sender As Object, e As EventArgs) Handles TbThermalFviscosity.Leave
        newinputtekst = sender.Text
        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            If ConvertDbl(newinputtekst) <= 0 Then
                sender.text = oldinputtekst
                Exit Sub
            End If
            InvoerDoubleLimit(sender, 1685, 0.0, 10000000000.0)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TbThermalFviscosity_gotfocus(sender As Object, e As EventArgs) Handles TbThermalFviscosity.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbThermalFheatCapacity_leave(sender As Object, e As EventArgs) Handles TbThermalFheatCapacity.Leave
        newinputtekst = sender.Text
        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            If ConvertDbl(newinputtekst) <= 0 Then
                sender.text = oldinputtekst
                Exit Sub
            End If
            InvoerDoubleLimit(sender, 1686, 0.0, 10000000000.0)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TbThermalFheatCapacity_gotfocus(sender As Object, e As EventArgs) Handles TbThermalFheatCapacity.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbThermalFconductivity_leave(sender As Object, e As EventArgs) Handles TbThermalFconductivity.Leave
        newinputtekst = sender.Text
        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            If ConvertDbl(newinputtekst) <= 0 Then
                sender.text = oldinputtekst
                Exit Sub
            End If
            InvoerDoubleLimit(sender, 1687, 0.0, 10000000000.0)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TbThermalFconductivity_gotfocus(sender As Object, e As EventArgs) Handles TbThermalFconductivity.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbThrmInletTWall_leave(sender As Object, e As EventArgs) Handles TbThrmInletTWall.Leave
        newinputtekst = sender.Text
        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            ' Inlet temperatures use InvoerDouble with no limit and no sign check, so zero and
            ' negative temperatures are accepted.
            InvoerDouble(sender, 1688)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TbThrmInletTWall_gotfocus(sender As Object, e As EventArgs) Handles TbThrmInletTWall.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbThrmInletTBottom_leave(sender As Object, e As EventArgs) Handles TbThrmInletTBottom.Leave
        newinputtekst = sender.Text
        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            InvoerDouble(sender, 1689)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TbThrmInletTBottom_gotfocus(sender As Object, e As EventArgs) Handles TbThrmInletTBottom.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbThrmInletTCoils_leave(sender As Object, e As EventArgs) Handles TbThrmInletTCoils.Leave
        newinputtekst = sender.Text
        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            InvoerDouble(sender, 1690)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TbThrmInletTCoils_gotfocus(sender As Object, e As EventArgs) Handles TbThrmInletTCoils.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub LbThrmOutflowTWall_leave(sender As Object, e As EventArgs) Handles LbThrmOutflowTWall.Leave
        newinputtekst = sender.Text
        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            InvoerDouble(sender, 1691)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    ''' <summary>
    ''' One baseline handler covers all three outflow temperature boxes. Only the wall box has its
    ''' own Leave handler. The bottom and coil boxes are handled in
    ''' TbThrmTotalFlowAndOutflowT_leave.
    ''' </summary>
    Private Sub LbThrmOutflowTWall_gotfocus(sender As Object, e As EventArgs) Handles LbThrmOutflowTWall.GotFocus, LbThrmOutflowTBottom.GotFocus, LbThrmOutflowTCoils.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbThrmFlowAndStreams_gotfocus(sender As Object, e As EventArgs) Handles TbThrmTotalFlowWall.GotFocus, TbThrmTotalFlowBottom.GotFocus, TbThrmTotalFlowCoils.GotFocus, TbThrmNrStreamsWall.GotFocus,
            TbThrmNrStreamsBottom.GotFocus, TbThrmNrStreamsCoils.GotFocus
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' Same pattern as the inlet temperatures: total heat-transfer-fluid flows 1694-1696 and the
    ''' bottom and coil outflow temperatures 1692-1693.
    ''' </summary>
    Private Sub TbThrmTotalFlowAndOutflowT_leave(sender As Object, e As EventArgs) Handles TbThrmTotalFlowWall.Leave, TbThrmTotalFlowBottom.Leave, TbThrmTotalFlowCoils.Leave, LbThrmOutflowTBottom.Leave,
            LbThrmOutflowTCoils.Leave
        Dim row As Integer
        ' Each of the five handled names has a case, so row is always set.
        Select Case sender.Name
            Case "TbThrmTotalFlowWall" : row = 1694
            Case "TbThrmTotalFlowBottom" : row = 1695
            Case "TbThrmTotalFlowCoils" : row = 1696
            Case "LbThrmOutflowTBottom" : row = 1692
            Case "LbThrmOutflowTCoils" : row = 1693
        End Select
        newinputtekst = sender.Text
        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            InvoerDouble(sender, row)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TbThrmNrStreams_leave(sender As Object, e As EventArgs) Handles TbThrmNrStreamsWall.Leave, TbThrmNrStreamsBottom.Leave, TbThrmNrStreamsCoils.Leave
        Dim row As Integer
        ' Stream counts are stored with InvoerInteger, unlike the flows and temperatures, which
        ' are stored as doubles. The rows are 1697 to 1699 for wall, bottom and coils.
        Select Case sender.Name
            Case "TbThrmNrStreamsWall" : row = 1697
            Case "TbThrmNrStreamsBottom" : row = 1698
            Case "TbThrmNrStreamsCoils" : row = 1699
        End Select
        newinputtekst = sender.Text
        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            InvoerInteger(sender, row)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

End Class
