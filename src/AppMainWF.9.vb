Imports System.IO
Imports Microsoft.Web.WebView2.WinForms

Partial Public Class AppMainWF
    Inherits Form

    Private Sub TbMinO2inLiq_leave(sender As Object, e As EventArgs) Handles TbMinO2inLiq.Leave
        newinputtekst = sender.Text
        ' Leave compares the trimmed text with the text saved on GotFocus. Unchanged input, or a
        ' change in spaces only, skips conversion and the full recalculation.
        If Trim(newinputtekst) = Trim(oldinputtekst) Then
            Exit Sub
        End If

        ' The second argument is the data slot this box writes. Every box has its own number, so a
        ' copied handler must change it.
        InvoerDouble(sender, 1125)

        'Looping the calculations:
        CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub
    ''' <summary>
    ''' oldinputtekst is shared by every input box. It holds the text of the box that last got
    ''' focus, so each box needs both the GotFocus and the Leave handler.
    ''' </summary>
    Private Sub TbMinO2inLiq_gotfocus(sender As Object, e As EventArgs) Handles TbMinO2inLiq.GotFocus
        oldinputtekst = sender.Text
    End Sub


    Private Sub TbCO2O2_leave(sender As Object, e As EventArgs) Handles TbCO2O2.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then
            Exit Sub
        End If

        ' Same pattern as the minimum oxygen box, writing slot 1128.
        InvoerDouble(sender, 1128)

        'Looping the calculations:
        CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub
    Private Sub TbCO2O2_gotfocus(sender As Object, e As EventArgs) Handles TbCO2O2.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        AppMain.TabControlProcess.SelectedTab = TabApplication
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        AppMain.TabControlProcess.SelectedTab = TabFluids
    End Sub

    Private Sub SolidsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SolidsToolStripMenuItem.Click
        AppMain.TabControlProcess.SelectedTab = TabSolids
    End Sub

    Private Sub GasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GasToolStripMenuItem.Click
        AppMain.TabControlProcess.SelectedTab = TabGasFlow
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        AppMain.TabControlProcess.SelectedTab = TabVessel
    End Sub

    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        AppMain.TabControlProcess.SelectedTab = TabParticleSize
    End Sub


    Private Sub ExitToolStripMenuItem1_Click_1(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem1.Click
        TabControlProcess.Focus()   'Avoid new data entry issue. No focus on data input field that has not yet received new value.
        CloseAllPreviewPanels()
        PanelExit.ShowDialog()

        ' The scroll is reset after the dialog closes, so the window is back at the upper left if
        ' the user stays in the program.
        If AppMain.AutoScroll Then
            AppMain.AutoScrollPosition = New Point(0, 0)     'Start from the upper left corner
        End If
    End Sub


    Private Sub DriveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DriveToolStripMenuItem.Click
        AppMain.TabControlProcess.SelectedTab = TabDrive2
    End Sub

    Private Sub ImpellerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpellerToolStripMenuItem.Click
        AppMain.TabControlProcess.SelectedTab = TabImpellers2
    End Sub
    Private Sub BafflesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BafflesToolStripMenuItem.Click
        AppMain.TabControlProcess.SelectedTab = TabBaffles2
    End Sub

    Private Sub GasSpargerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GasSpargerToolStripMenuItem.Click
        AppMain.TabControlProcess.SelectedTab = TabSparger2
    End Sub

    ''' <summary>
    ''' Visibility is set before the page is selected, so it appears with the right fields for the
    ''' current design.
    ''' </summary>
    Private Sub HeatTransferJacketToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HeatTransferJacketToolStripMenuItem.Click
        VisibilityHTRForm()
        AppMain.TabControlProcess.SelectedTab = TabHeat2
    End Sub
    Private Sub ThermalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ThermalMenuItem.Click
        VisibilityThermalForm()
        AppMain.TabControlProcess.SelectedTab = TabThermal
    End Sub
    Private Sub MechanicalMenuItem_Click(sender As Object, e As EventArgs) Handles MechanicalMenuItem.Click
        VisibilityMechanicalForm()
        AppMain.TabControlProcess.SelectedTab = TabMechanical
    End Sub
    ''' <summary>
    ''' The toolbar buttons and Edit menu items do what Ctrl+Z and Ctrl+Y do in Appmain_keydown.
    ''' </summary>
    Private Sub TGUndo_Click(sender As Object, e As EventArgs) Handles TGUndo.Click, TsMenuUndo.Click
        If AppMain.TGUndo.Enabled Then
            InterfaceUndoRedo.UndoNow()
            DesignList.CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    Private Sub TGRedo_Click(sender As Object, e As EventArgs) Handles TGRedo.Click, TsMenuRedo.Click
        If AppMain.TGRedo.Enabled Then
            InterfaceUndoRedo.RedoNow()
            DesignList.CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    ''' <summary>
    ''' Power results are rebuilt before their page is shown, so the page never shows stale totals.
    ''' </summary>
    Private Sub PowerDrawToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PowerDrawToolStripMenuItem.Click, BtnMechanical.Click, Button12.Click
        DisplayTotalPowerDrawResults()
        AppMain.TabControlRight.SelectedTab = TabPowerLoads
    End Sub

    Private Sub BlendTimeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BlendTimeToolStripMenuItem.Click
        AppMain.TabControlRight.SelectedTab = TabBlendTime2
    End Sub
    Private Sub SToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SToolStripMenuItem.Click
        AppMain.TabControlRight.SelectedTab = TabSuspension2
    End Sub

    Private Sub GasDispersionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GasDispersionToolStripMenuItem.Click
        AppMain.TabControlRight.SelectedTab = TabGas2
    End Sub

    Private Sub HeatTransferToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HeatTransferToolStripMenuItem.Click
        AppMain.TabControlRight.SelectedTab = TabHeatTransfer2
    End Sub

    Private Sub StageDividersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StageDividersToolStripMenuItem.Click
        AppMain.TabControlProcess.SelectedTab = TabStages2
    End Sub

    Private Sub DraftTubeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DraftTubeToolStripMenuItem.Click
        AppMain.TabControlProcess.SelectedTab = TabDraftTube2
    End Sub

    Private Sub TGimpellers_Click(sender As Object, e As EventArgs) Handles TGimpellers.Click
        CloseAllPreviewPanels()
        ' Switching through TabApplication first makes the tab control change its selection even
        ' when the target page is already showing, so that page's selection handling runs again.
        ' SuspendLayout keeps the in-between page from being laid out.
        AppMain.TabControlProcess.SuspendLayout()
        AppMain.TabControlProcess.SelectedTab = TabApplication
        AppMain.TabControlProcess.SelectedTab = TabImpellers2
        AppMain.TabControlProcess.ResumeLayout(True)

    End Sub

    ''' <summary>
    ''' Same two-step tab switch as the impellers button, ending on the vessel page.
    ''' </summary>
    Private Sub TGvessel_Click(sender As Object, e As EventArgs) Handles TGvessel.Click
        CloseAllPreviewPanels()
        AppMain.TabControlProcess.SuspendLayout()
        AppMain.TabControlProcess.SelectedTab = TabApplication
        AppMain.TabControlProcess.SelectedTab = TabVessel
        AppMain.TabControlProcess.ResumeLayout(True)
    End Sub

    Private Sub StandardLayoutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StandardLayoutToolStripMenuItem.Click

        Dim ScreenExtWidth As Integer = Screen.FromControl(Me).Bounds.Width
        Dim ScreenExtHt As Integer = Screen.FromControl(Me).Bounds.Height


        Me.SuspendLayout()

        AppMain.TGrefresh.Text = "Refresh"
        AppMain.TgResize.Text = "Resize"
        TabControlProcess.Focus()   'Avoid new data entry issue. No focus on data input field that has not yet received new value.
        CloseAllPreviewPanels()
        ' TabApplication and TabDrawing are the default pages after a layout reset.
        AppMain.TabControlProcess.SelectedTab = TabApplication   'Default when nothing is selected
        AppMain.TabControlRight.SelectedTab = TabDrawing
        SetTextBoxBGColorToDefault()
        SetAppMainStdLayout(DispScale, False)

        'Update Font in Report
        SetMenuItemsForReportZoomFactorFromDisplayScaleInPct(CInt(DispScale * 100))
        ' For example, DispScale 1.25 selects the 125 percent zoom menu item before the zoom is
        ' applied.
        SetReportZoomFactor()


        CalculateAndLVupdate()

        CenterAppMainWindow()

        AppMain.Cursor = Cursors.Default
        Me.ResumeLayout(True)
    End Sub

    Private Sub MinimizeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MinimizeToolStripMenuItem.Click
        Try
            TabControlProcess.Focus()   'Avoid new data entry issue. No focus on data input field that has not yet received new value.
            CloseAllPreviewPanels()
            AppMain.WindowState = FormWindowState.Minimized
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' A failure while minimizing or maximizing is ignored, so the window simply keeps its state.
    ''' </summary>
    Private Sub TsMenuMinimize_Click(sender As Object, e As EventArgs) Handles TsMenuMinimize.Click
        Try
            TabControlProcess.Focus()   'Avoid new data entry issue. No focus on data input field that has not yet received new value.
            CloseAllPreviewPanels()
            Me.WindowState = FormWindowState.Minimized
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TsMenuMaximize_Click(sender As Object, e As EventArgs) Handles TsMenuMaximize.Click
        Try
            TabControlProcess.Focus()   'Avoid new data entry issue. No focus on data input field that has not yet received new value.
            CloseAllPreviewPanels()
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Both refresh menu items share the toolbar handler, so the three entries behave the same.
    ''' </summary>
    Private Sub TsMenuRefresh_Click(sender As Object, e As EventArgs) Handles TsMenuRefresh.Click
        TGrefresh_Click(sender, e)
    End Sub
    Private Sub RefreshToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RefreshToolStripMenuItem.Click
        TGrefresh_Click(sender, e)
    End Sub

    Private Sub TGrefresh_Click(sender As Object, e As EventArgs) Handles TGrefresh.Click

        Reset()

        Me.SuspendLayout()

        ' Order matters. The report and drawing sizes come from the tab control size, the list
        ' height fills the panel height, and the location uses both.
        SetTabControlRightSizeFromWindowSize(DispScale)         'Set the space available for Tab pages of Result Tabs
        SetReportAndDrawingSizeFromTabControlRightSize()        'Set size to avail. space

        'Panel bottom ht set to proportion of available window height
        AppMain.PanelBottom.Height = PanelBottomHtFromWindow(DispScale)
        'ListView design list variable height set to fill the panel
        AppMain.LVdesignlist.Height = LvDesignListHeightFromPanelHt(DispScale)
        'Set location of Listview to bottom left
        SetLvDesignListLocation(DispScale)

        AppMain.TGrefresh.Text = "Refresh"        'Reset to base as long as there is no reliable mechanism to know if there are unsuccesfull pic load instances
        AppMain.TgResize.Text = "Resize"                'This is often a good way to get everything in shape

        TabControlProcess.Focus()   'Avoid new data entry issue. No focus on data input field that has not yet received new value.
        CloseAllPreviewPanels()

        'To avoid null or infinity variables:
        LimitLiquidLevel(DsgnActive)
        ' Volumes are computed after the liquid level is clamped, so they never use an
        ' out-of-range level.
        UpdateBottomVolume(DsgnActive)
        UpdateHeadVolume(DsgnActive)


        SetTextBoxBGColorToDefault()

        'Adjust all impeller locations for impeller - fire and add-on:
        ArrangeImpellerClearances(DsgnActive)

        ' Captions switch before the calculation, so the list is filled with the current unit
        ' labels.
        If MetricUnits Then
            SetCaptionUnitsMetric()
        Else
            SetCaptionUnitsUSA()
        End If
        'Some jobs are done better after CalculateAndLVupdate()
        CalculateAndLVupdate(DsgnActive)

        ' Visibility is set after the calculation, because it depends on the values that
        ' calculation produced.
        VisibilityImpellerFormWDatHub()     'Settings for ImpellerForm visibility with or without dataHub
        VisibilityMechanicalForm()          'Settings for MechanicalForm visibility
        VisibilityProcessForm(DsgnActive)     'Settings for ImpellerForm visibility

        ' Columns 17 and 18 are set by index, so the list needs at least 19 columns.
        AppMain.LVdesignlist.Columns(17).TextAlign = HorizontalAlignment.Left
        AppMain.LVdesignlist.Columns(18).TextAlign = HorizontalAlignment.Left
        AppMain.LVdesignlist.Update()
        ' Update paints any pending invalid areas now, and Refresh then forces a full repaint with
        ' the new alignment.
        AppMain.LVdesignlist.Refresh()

        ' The report number cycles through 1 to 99. At 99 it wraps to 1, and from 0 it becomes 1.
        ' It advances on every refresh, even when no report is written.
        If ReportFileNrBeingDisplayed >= 99 Then
            ReportFileNrBeingDisplayed = 1
        Else
            ReportFileNrBeingDisplayed = ReportFileNrBeingDisplayed + 1
        End If
        ' Pages are identified by their Name strings here and below. Renaming a tab page in the
        ' designer silently turns these branches off.
        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
            WriteReportFile(DsgnActive)
        End If
        AppMain.ReportView.Refresh()

        If AppMain.TabControlRight.SelectedTab.Name = "TabCompare" Then
            UpdateCompTable(0, AppMain.TsCommaGUI.Checked)
        End If

        AppMain.Cursor = Cursors.Default

        Me.ResumeLayout(True)

        'Refresh pic in TlpDrivesBottom in TabDrive. Replaces Callcalculateall and causes pic to be complete.
        If AppMain.TabControlProcess.SelectedTab.Name = "TabDrive2" Then
            AppMain.TlpDrivesBottom.Refresh()
        End If
        If TabControlRight.SelectedTab.Name = "TabResults" Then
            AppMain.TlpResultsPanelRight.Refresh()
        End If

        Me.Refresh()

    End Sub

    Private Sub TGDrawing_Click(sender As Object, e As EventArgs) Handles TGDrawing.Click
        TabControlProcess.Focus()                       'Avoid new data entry issue. No focus on data input field that has not yet received new value.
        CloseAllPreviewPanels()
        LimitLiquidLevel(DsgnActive)                    'ht within max and min level
        ' Selection is by index, so the drawing must stay the first page of TabControlRight.
        AppMain.TabControlRight.SelectTab(0)            'Drawing is 1st page of TabControlRight
        CalculateAndLVupdate(DsgnActive)                'Because drawing rescales to axial scale. changes variables like impeller clearance.
        ' The image is copied after the calculation, so the clipboard gets the rescaled drawing,
        ' not the previous one.
        Clipboard.SetImage(AppMain.TankSketch.BackgroundImage)
    End Sub
    Private Sub TGDrawing_DoubleClick(sender As Object, e As EventArgs) Handles TGDrawing.DoubleClick
        TabControlProcess.Focus()                       'Avoid new data entry issue. No focus on data input field that has not yet received new value.
        CloseAllPreviewPanels()
        LimitLiquidLevel(DsgnActive)
        AppMain.TabControlRight.SelectTab(0)            'Drawing is 1st page of TabControlRight
        CalculateAndLVupdate(DsgnActive)                'Because drawing rescales to axial scale. changes variables like impeller clearance.

        Clipboard.SetImage(AppMain.TankSketch.BackgroundImage)

    End Sub


    Private Sub NewProjectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewProjectToolStripMenuItem.Click

        Dim NewFanswer As Boolean = False
        CloseAllPreviewPanels()
        ' The question is asked only when there are unsaved changes and the confirm option is
        ' checked. Otherwise the current project is dropped without asking.
        If FileNotSaved And AppMain.TsConfirmOverwrite.Checked = True Then
            Dim reply As Integer
            reply = MessageBox.Show("There are unsaved changes. Are you sure you want to close this file and start a new one?", "FenviNo - Close File", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If reply = DialogResult.Yes Then
                NewFanswer = True
            End If
        Else
            NewFanswer = True
        End If
        If NewFanswer = True Then
            Reset()

            'So that when file is saved, undo/redo list of file shows the file name
            UndoWriteFile()
            'Close current file
            KMFileClose()
            'Create new file
            UndoSetToFile()

            FileNotSaved = False    'Because it was just saved - completely empty.

            AppMain.TabControlProcess.SelectedTab = TabApplication
            AppMain.TabControlRight.SelectedTab = TabDrawing

            'Stop user from seeing initial design selected from the list:
            'First desing imported into impeller type in GUI form
            AllDataCopyDesign(DsgnActive, 3)
            'First desing imported into baffles type in GUI form
            AllDataCopyDesign(DsgnActive, 4)
            'First desing imported into ellipsoidal top type in GUI form
            AllDataCopyDesign(DsgnActive, 5)
            'First desing imported into Sparger O-ring type in GUI form
            AllDataCopyDesign(DsgnActive, 2)

            'Make 38: Gas specified as True 
            'A lot of calcs are based on Gas which should only occur when there is a 2nd phase
            AllData(1629, DsgnActive) = True
        End If

        If AppMain.AutoScroll Then
            AppMain.AutoScrollPosition = New Point(0, 0)        'Start from the upper left corner
        End If

        AppMain.ResumeLayout(True)

    End Sub
    Private Sub OpenProjectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenProjectToolStripMenuItem.Click
        Dim KMOpenFanswer As Boolean = False
        CloseAllPreviewPanels()

        ' Same confirmation rule as New Project.
        If FileNotSaved And AppMain.TsConfirmOverwrite.Checked = True Then
            Dim reply As Integer

            reply = MessageBox.Show("There are unsaved changes. Are you sure you want to close the current file and open a new one?", "FenviNo - Open File", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If reply = DialogResult.Yes Then
                KMOpenFanswer = True
            End If
        Else
            KMOpenFanswer = True
        End If

        If KMOpenFanswer Then
            'Writes file in sync with UndoList, so when saved right after 1st time, it shows name of file
            UndoWriteFile()

            KMFileOpen(False, "")

            'Post files change data processing
            UndoSetToFile()

            AppMain.TabControlProcess.SelectedTab = TabApplication        'We don't want to display blank datahub
        End If

        If AppMain.AutoScroll Then
            AppMain.AutoScrollPosition = New Point(0, 0)        'Start from the upper left corner
        End If

        AppMain.ResumeLayout(True)
    End Sub
    ''' <summary>
    ''' There is no confirmation here, because the current designs stay and the opened project's
    ''' designs are added to them.
    ''' </summary>
    Private Sub InsertExistingProjectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InsertExistingProjectToolStripMenuItem.Click
        CloseAllPreviewPanels()

        'Writes file in sync with UndoList, so when saved right after 1st time, it shows name of file
        UndoWriteFile()

        KMFileOpen(True, "")           'Here the insert Open file, so that we can add other designs.

        'Post files change data processing
        UndoSetToFile()

        ' The inserted designs exist only in memory until the project is saved.
        FileNotSaved = True    'In preparation for saving the insert file.

        If AppMain.AutoScroll Then
            AppMain.AutoScrollPosition = New Point(0, 0)        'Start from the upper left corner
        End If

        AppMain.ResumeLayout(True)
    End Sub
    Private Sub SaveProjectAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveProjectAsToolStripMenuItem.Click
        CloseAllPreviewPanels()
        KMFileSaveAs()

        If AppMain.AutoScroll Then
            AppMain.AutoScrollPosition = New Point(0, 0)        'Start from the upper left corner
        End If
    End Sub

    Private Sub ToolStripOpenExampleFile(sender As Object, e As EventArgs) Handles TsFileOpenExamples.Click
        Dim KMOpenFanswer As Boolean = False
        ' Units are captured before loading, because loading the example can change MetricUnits.
        ' They are put back below, so the user keeps the unit system they had.
        Dim CurrMetricStatus As Boolean = MetricUnits
        CloseAllPreviewPanels()
        ' A missing example file does nothing: no prompt and no message.
        If File.Exists(PathExampleFile) Then          'Avoids crash if file doesn't exist
            If FileNotSaved And AppMain.TsConfirmOverwrite.Checked = True Then
                Dim reply As Integer
                reply = MessageBox.Show("There are unsaved changes. Are you sure you want to close the current file and open the examples?", "FenviNo - Open Examples", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If reply = DialogResult.Yes Then
                    KMOpenFanswer = True
                End If
            Else
                KMOpenFanswer = True
            End If
            If KMOpenFanswer Then

                'Writes file in sync with UndoList, so it is saved or deleted properly.
                UndoWriteFile()

                KMFileOpen(False, PathExampleFile)

                ' Scale-up inputs are cleared before the post-load processing, so that processing
                ' starts without them.
                ClearScaleUpInputsAllDesigns()

                'Post load data processing. False: Calc not filled from undolist, but from project data
                UndoSetToFile()

                'Avoid that it looks like example project is an existing file that we can save easily.
                'Also SaveAs routine asks for confirmation of overwrite of existing file.
                ActiveFileName = ""
                FileNotSaved = False

                AppMain.TabControlProcess.SelectedTab = AppMain.TabApplication        'We don't want to display blank datahub

                'After reading in file and if there is a change in U/SI units, make sure all data are correct
                If CurrMetricStatus <> MetricUnits Then
                    'Automatically set correct units after loading example file
                    MetricUnits = CurrMetricStatus
                    SetAllCaptionsToCorrectUnits(MetricUnits)       'If change in units
                    'Just update the relevant displayed results (listview)
                    CalculateAndLVupdate(DsgnActive)                'Some jobs are done better after CalculateAndLVupdate()
                    FillLVdesignList()                              'Every row in the restored units, not only the active one
                End If
            End If
        End If
        If AppMain.AutoScroll Then
            AppMain.AutoScrollPosition = New Point(0, 0)        'Start from the upper left corner
        End If
    End Sub
    Private Sub AboutFenviNoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutFenviNoToolStripMenuItem.Click
        CloseAllPreviewPanels()
        AboutFenviNo.ShowDialog()
    End Sub
    '========================================================================================================================
    'Metric/US 
    '========================================================================================================================
    Private Sub MetricToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MetricToolStripMenuItem.Click
        TabControlProcess.Focus()   'Avoid new data entry issue. No focus on data input field that has not yet received new value.
        CloseAllPreviewPanels()
        MetricUnits = True
        AppMain.USAToolStripMenuItem.Checked = False
        AppMain.TsUSunits.Checked = False
        AppMain.MetricToolStripMenuItem.Checked = True
        AppMain.TsMetric.Checked = True

        ' Order is captions, recalculation, forms, then list, so every field and list row shows
        ' values in the new units.
        SetCaptionUnitsMetric()
        CalculateAll(DsgnActive)
        FillFormsFromAllData(DsgnActive)
        FillLVdesignList()
        ' The report is rewritten only while its page is showing. Otherwise it is written when
        ' that page is next shown or on refresh.
        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
            WriteReportFile(DsgnActive)
            AppMain.ReportView.Refresh()
        End If
    End Sub
    Private Sub USAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles USAToolStripMenuItem.Click
        TabControlProcess.Focus()   'Avoid new data entry issue. No focus on data input field that has not yet received new value.
        CloseAllPreviewPanels()
        MetricUnits = False
        AppMain.USAToolStripMenuItem.Checked = True
        AppMain.TsUSunits.Checked = True
        AppMain.MetricToolStripMenuItem.Checked = False
        AppMain.TsMetric.Checked = False

        SetCaptionUnitsUSA()
        CalculateAll(DsgnActive)
        FillFormsFromAllData(DsgnActive)
        FillLVdesignList()
        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
            WriteReportFile(DsgnActive)
            AppMain.ReportView.Refresh()
        End If
    End Sub

    Private Sub CB001bottomstyle_leave(sender As Object, e As EventArgs) Handles CB001bottomstyle.Leave
        newinputtekst = sender.Text
        ' The text is stored in slot 55 before the unchanged and preview checks, so the store
        ' happens even when the rest of the handler is skipped.
        AllData(55, DsgnActive) = sender.text

        'Next is required to avoid checking, because setting Bottom style to flat when designwindow has not yet been LOADED, also fires leave event
        If Trim(newinputtekst) = Trim(oldinputtekst) Or PreviewEquipment Then
            Exit Sub
        End If

        InvoerString(sender, 55)

        'Some jobs are done better after CalculateAndLVupdate()
        UpdateBottomVolume(DsgnActive)
        DisplayTotalVolume()

        CalculateAndLVupdate(DsgnActive)
        UndoFromFile = True                             'For readablity. Differentiate from else which is undo change to memory list F.I.F.O.
        ' Cleared so a later Leave with no GotFocus before it is never treated as unchanged.
        oldinputtekst = ""
        UndoSetToFile()
    End Sub

End Class
