' Event handlers on the main form for sorting, printing, help, tab navigation, drawing copy,
' units, menu case, sessions, data path, blend-time fluid choice and automatic baffles. Most
' handlers first close the impeller preview panels through CodePreviewImpellers and then call
' shared routines. Those routines read and write the AllData table (row, design), where DsgnActive
' picks the design column. Where an input changes, the new state is written into AllData first,
' then a calculation runs (CalculateAll, CalcBlendTime or DesignBaffles), and only then are the
' forms, list or report refreshed. This order keeps the displayed values in step with the stored
' ones.
Option Strict Off
Option Explicit On

Imports System.Drawing.Imaging
Imports System.IO


Partial Public Class AppMainWF
    Inherits Form

#Region "Sort"
#Region "Ascending - Vessel Tag"
    ''' <summary>
    ''' Each sort handler moves focus to TabControlProcess, closes the preview panels and passes a
    ''' fixed column number to SortAllData. The descending handlers below pass the same numbers
    ''' negated, for example 51 here and -51 for the vessel ZA item.
    ''' </summary>
    Private Sub ToolStripVesselAZ_Click(sender As Object, e As EventArgs) Handles ToolStripVesselAZ.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        SortAllData(51)
    End Sub

    Private Sub ToolStripLevelAZ_Click(sender As Object, e As EventArgs) Handles ToolStripLevelAZ.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        SortAllData(69)
    End Sub

    Private Sub ToolStripVolumeAZ_Click(sender As Object, e As EventArgs) Handles ToolStripVolumeAZ.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        SortAllData(72)
    End Sub

    Private Sub ToolStripRotationSpeedAZ_Click(sender As Object, e As EventArgs) Handles ToolStripRotationSpeedAZ.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        SortAllData(404)
    End Sub

    Private Sub ToolStripPowerDrawAZ_Click(sender As Object, e As EventArgs) Handles ToolStripPowerDrawAZ.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        SortAllData(550) '550 = MP2
    End Sub

    ''' <summary>
    ''' Focus is requested twice here. The second call has no further effect on the sort.
    ''' </summary>
    Private Sub ToolStripMotorSizeAZ_Click(sender As Object, e As EventArgs) Handles ToolStripMotorSizeAZ.Click
        TabControlProcess.Focus()
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        SortAllData(400) '400=MOTORHP
    End Sub
#End Region

#Region "Descending ZA"
    ''' <summary>
    ''' The descending handlers mirror the ascending ones with negated arguments. The Mscale, Tag,
    ''' NNjs, BlendTime and MotorLoad items have no ascending counterpart in this region.
    ''' </summary>
    Private Sub ToolStripVesselZA_ClickZA(sender As Object, e As EventArgs) Handles ToolStripVesselZA.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        SortAllData(-51)
    End Sub

    Private Sub ToolStripLevelZA_ClickZA(sender As Object, e As EventArgs) Handles ToolStripLevelZA.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        SortAllData(-69)
    End Sub

    Private Sub ToolStripVolumeZA_ClickZA(sender As Object, e As EventArgs) Handles ToolStripVolumeZA.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        SortAllData(-72)
    End Sub

    Private Sub ToolStripRotationSpeedZA_ClickZA(sender As Object, e As EventArgs) Handles ToolStripRotationSpeedZA.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        SortAllData(-404)
    End Sub

    Private Sub ToolStripPowerDrawZA_ClickZA(sender As Object, e As EventArgs) Handles ToolStripPowerDrawZA.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        SortAllData(-550) '550 = MP2
    End Sub

    Private Sub ToolStripMotorSizeZA_ClickZA(sender As Object, e As EventArgs) Handles ToolStripMotorSizeZA.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        SortAllData(-400) '400=MOTORHP
    End Sub

    Private Sub ToolStripMscaleZA_ClickZA(sender As Object, e As EventArgs) Handles ToolStripMscaleZA.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        SortAllData(-544)
    End Sub

    ''' <summary>
    ''' This is the only sort item that calls SortAllDataString instead of SortAllData. It passes
    ''' -649 with the same negative sign as its neighbours.
    ''' </summary>
    Private Sub ToolStripTagZA_ClickZA(sender As Object, e As EventArgs) Handles ToolStripTagZA.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        SortAllDataString(-649)
    End Sub

    Private Sub ToolStripNNjsZA_Click(sender As Object, e As EventArgs) Handles ToolStripNNJsZA.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        SortAllData(-598)
    End Sub

    Private Sub ToolStripBlendTimeZA_Click(sender As Object, e As EventArgs) Handles ToolStripBlendTimeZA.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        SortAllData(-566)
    End Sub

    Private Sub ToolStripMotorLoadZA_ClickZA(sender As Object, e As EventArgs) Handles ToolStripMotorLoadZA.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        SortAllData(-555) '555 = MTRLDFRAC
    End Sub

#End Region
#End Region

#Region "Report Menu"


#Region "Report decription code"
    ''' <summary>
    ''' Recalculates the active design before writing the report, so the printed report matches the
    ''' current inputs.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        CalculateAll(DsgnActive)
        ' Each step has its own empty Try, so a failure in one step is swallowed and does not stop
        ' the later steps. For example, if the report file cannot be written, the refresh and
        ' print are still attempted on whatever the view holds.
        Try
            AppMain.TabControlRight.SelectTab("TabReportList")
        Catch ex As Exception
        End Try
        Try
            WriteReportFile(DsgnActive)
        Catch ex As Exception
        End Try
        Try
            AppMain.ReportView.Refresh()
        Catch ex As Exception
        End Try
        Try
            ' Runs the page's print script inside ReportView. The returned task is not awaited, so
            ' this handler carries on before the print dialog has finished.
            AppMain.ReportView.ExecuteScriptAsync("window.print();")
        Catch ex As Exception
        End Try
        ' Scrolls the form back to its top-left corner, but only when the form scrolls at all.
        If AppMain.AutoScroll Then AppMain.AutoScrollPosition = New Point(0, 0)
    End Sub
#End Region
#End Region


#Region "Help Menu"
    ''' <summary>
    ''' Shows form-scaling and screen diagnostics in a message box: scale mode, factor and
    ''' dimensions, primary-screen size and the DPI of this form.
    ''' </summary>
    Private Sub UserGuideToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UserGuideToolStripMenuItem.Click
        Dim g As Drawing.Graphics
        Dim DPIx As Single
        Dim DPIy As Single

        ' The DPI is read from a temporary Graphics for this form. It is disposed straight away
        ' because only the two numbers are needed afterwards.
        g = CreateGraphics()
        DPIx = g.DpiX
        DPIy = g.DpiY
        g.Dispose()

        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()

        Dim scaleFactor = AutoScaleFactor.ToString
        Dim scaleDimension = AutoScaleDimensions.ToString
        Dim scaleMode = AutoScaleMode.ToString

        MessageBox.Show("Auto Scale Mode" & vbCrLf &
                        "             " & scaleMode & vbCrLf &
                        "Auto Scale Factor" & vbCrLf &
                        "             " & scaleFactor & vbCrLf &
                        "Auto Scale Dimensions" & vbCrLf &
                        "             " & scaleDimension & vbCrLf &
                        " ScreenWidth" & vbCrLf &
                        "            " & System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width & vbCrLf &
                        " ScreenHeight" & vbCrLf &
                        "            " & System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height & vbCrLf &
                        " DpiX" & vbCrLf &
                        "            " & DPIx & " DpiY" & vbCrLf & "            " & DPIy)

    End Sub


#Region "Tg Application"
    ''' <summary>
    ''' Only switches the process tab. Unlike its neighbours, it neither moves focus nor closes the
    ''' preview panels.
    ''' </summary>
    Private Sub TGApplication_Click(sender As Object, e As EventArgs) Handles TGApplication.Click
        AppMain.TabControlProcess.SelectedTab = TabApplication
    End Sub
#End Region


#Region "Tg Licences"
    Private Sub TgLicensing_Click(sender As Object, e As EventArgs) Handles TgLicensing.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        ' Centres the licensing panel on the parent and opens it modally, so this handler returns
        ' only after the panel is closed.
        PanelLicensing.StartPosition = FormStartPosition.CenterParent
        PanelLicensing.ShowDialog()
    End Sub
#End Region


#Region "Legal Notices"
    Private Sub LegalNoticesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LegalNoticesToolStripMenuItem.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        PanelLegalNotices.ShowDialog()
    End Sub
#End Region

#End Region


#Region "Tab2 navigation"
    ''' <summary>
    ''' Both Click and GotFocus refresh the sparger information. A mouse click that also gives the
    ''' button focus therefore runs SetSpargerInfo from both handlers, and tabbing onto the button
    ''' refreshes it without switching tabs.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        CodePreviewImpellers.CloseAllPreviewPanels()
        SetSpargerInfo()
        AppMain.TabControlProcess.SelectedTab = TabGasFlow
    End Sub
    Private Sub Button2_GotFocus(sender As Object, e As EventArgs) Handles Button2.GotFocus
        CodePreviewImpellers.CloseAllPreviewPanels()
        SetSpargerInfo()
    End Sub

    ''' <summary>
    ''' Same pairing as Button2, but this button switches the right-hand tab control to TabGas2
    ''' instead of the process tab.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        CodePreviewImpellers.CloseAllPreviewPanels()
        SetSpargerInfo()
        AppMain.TabControlRight.SelectedTab = TabGas2
    End Sub
    Private Sub Button3_GotFocus(sender As Object, e As EventArgs) Handles Button3.GotFocus
        CodePreviewImpellers.CloseAllPreviewPanels()
        SetSpargerInfo()
    End Sub

    ''' <summary>
    ''' The remaining navigation buttons only switch tabs. They do not close the preview panels or
    ''' refresh any data first.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        AppMain.TabControlRight.SelectedTab = TabGas2
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        AppMain.TabControlProcess.SelectedTab = TabSparger2
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles BtnGasFlowRightTab.Click
        AppMain.TabControlProcess.SelectedTab = TabGasFlow
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles BtnSpargerRightTab.Click
        AppMain.TabControlProcess.SelectedTab = TabSparger2
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles BtnSolidsTabRight.Click
        AppMain.TabControlProcess.SelectedTab = TabSolids
    End Sub

    Private Sub BtnThermalRightTab_Click(sender As Object, e As EventArgs) Handles BtnThermalRightTab.Click
        AppMain.TabControlProcess.SelectedTab = TabThermal
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles BtnHtrRightTab.Click
        AppMain.TabControlProcess.SelectedTab = TabHeat2
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles BtnHTsystemResults.Click
        AppMain.TabControlRight.SelectedTab = TabHeatTransfer2
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        AppMain.TabControlRight.SelectedTab = TabSuspension2
    End Sub
#End Region


    ''' <summary>
    ''' Copies only the sketch's BackgroundImage to the clipboard. Text shown in the separate
    ''' caption and message controls is therefore not part of the copied image.
    ''' </summary>
    Private Sub TsCopyDrawing_Click(sender As Object, e As EventArgs) Handles TsCopyDrawing.Click

        'copies drawing to clipboard
        CodePreviewImpellers.CloseAllPreviewPanels()
        AppMain.Cursor = Cursors.WaitCursor
        ' Layout stays suspended while the tab control and drawing are resized and redrawn, then
        ' is resumed once at the end.
        AppMain.TabControlRight.SuspendLayout()
        SetTabControlRightSizeFromWindowSize(DispScale)
        SetReportAndDrawingSizeFromTabControlRightSize()
        AppMain.TabControlRight.SelectTab(0)
        ' The design is recalculated before DrawTankSketch so the sketch is drawn from current
        ' values.
        DesignList.CalculateAndLVupdate(DsgnActive)
        CodeTabDrawing.DrawTankSketch(DsgnActive, 0)
        AppMain.DrawingCaption.Refresh()
        AppMain.DrawingMessage.Refresh()
        AppMain.DrawingMessage2.Refresh()
        AppMain.TankSketch.Refresh()
        AppMain.TabControlRight.Refresh()
        Clipboard.SetImage(AppMain.TankSketch.BackgroundImage)
        AppMain.TabControlRight.ResumeLayout(True)
        AppMain.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Unlike the plain copy, this handler grabs the pixels from the screen, so the captions and
    ''' messages drawn over the sketch area are included. Everything therefore has to be laid out
    ''' and painted before the capture.
    ''' </summary>
    Private Sub TsCopyDrawingWithCaptions_Click(sender As Object, e As EventArgs) Handles TsCopyDrawingCaptions.Click
        'copies drawing to clipboard
        CodePreviewImpellers.CloseAllPreviewPanels()
        AppMain.Cursor = Cursors.WaitCursor
        AppMain.TabControlRight.SuspendLayout()
        SetTabControlRightSizeFromWindowSize(DispScale)
        SetReportAndDrawingSizeFromTabControlRightSize()
        AppMain.TabControlRight.SelectTab(0)
        CodeTabDrawing.DrawTankSketch(DsgnActive, 0)
        ' Layout is resumed and every control refreshed before CopyFromScreen. Otherwise the
        ' screen capture could pick up stale or half-drawn pixels.
        AppMain.DrawingCaption.ResumeLayout(True)
        AppMain.DrawingMessage.ResumeLayout(True)
        AppMain.DrawingMessage2.ResumeLayout(True)
        AppMain.TankSketch.ResumeLayout(True)
        AppMain.TabControlRight.ResumeLayout(True)

        CodePreviewImpellers.CloseAllPreviewPanels()

        DesignList.CalculateAndLVupdate(DsgnActive)

        AppMain.DrawingCaption.Refresh()
        AppMain.DrawingMessage.Refresh()
        AppMain.DrawingMessage2.Refresh()
        AppMain.TankSketch.Refresh()
        AppMain.TabControlRight.Refresh()

        Dim wAdjustment As Integer
        Dim hAdjustment As Integer
        ' Fixed offsets added to the summed control locations to reach the sketch's position on
        ' screen.
        wAdjustment = 10
        hAdjustment = 33

        Dim xPosWindowPos As Integer
        Dim yPosWindowPos As Integer
        ' The screen position is the sum of the nested Location values plus the offsets. For
        ' example, a form at (100, 50), TabControlRight at (400, 30), TabDrawing at (4, 22) and
        ' TankSketch at (0, 0) gives x = 10+100+400+4+0 = 514 and y = 33+50+30+22+0 = 135.
        xPosWindowPos = wAdjustment + AppMain.Location.X + AppMain.TabControlRight.Location.X + AppMain.TabDrawing.Location.X + AppMain.TankSketch.Location.X
        yPosWindowPos = hAdjustment + AppMain.Location.Y + AppMain.TabControlRight.Location.Y + AppMain.TabDrawing.Location.Y + AppMain.TankSketch.Location.Y

        ' The capture is clipped to the smaller of the sketch and the tab page less a margin. A
        ' sketch 800 wide on a 790-wide tab gives min(800, 778) = 778. A tab 12 pixels wide or
        ' less gives a width of zero or below, which the Bitmap constructor rejects.
        Dim width As Integer = Math.Min(AppMain.TankSketch.Width, AppMain.TabDrawing.Width - 12)
        Dim height As Integer = Math.Min(AppMain.TankSketch.Height, AppMain.TabDrawing.Height - 4)

        Dim screenShot As New Bitmap(width, height, Drawing.Imaging.PixelFormat.Format24bppRgb)
        Dim g As Graphics = Graphics.FromImage(screenShot)
        ' Copies screen pixels from the computed origin into the bitmap's top-left corner, for the
        ' full bitmap size.
        g.CopyFromScreen(xPosWindowPos, yPosWindowPos, 0, 0, screenShot.Size)

        Clipboard.SetImage(screenShot)
        g.Dispose()

        ' This is a second ResumeLayout on TabControlRight, which was already resumed before the
        ' capture. The cursor is then restored.
        AppMain.TabControlRight.ResumeLayout(True)
        AppMain.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The unit flag and both pairs of unit menu items (menu bar and toolstrip) are set together,
    ''' so they always show the same choice.
    ''' </summary>
    Private Sub TsUSunits_Click(sender As Object, e As EventArgs) Handles TsUSunits.Click
        CodePreviewImpellers.CloseAllPreviewPanels()
        MetricUnits = False
        AppMain.USAToolStripMenuItem.Checked = True
        AppMain.TsUSunits.Checked = True
        AppMain.MetricToolStripMenuItem.Checked = False
        AppMain.TsMetric.Checked = False
        ' Captions are switched before recalculating and refilling, so the refilled values land
        ' under labels with the new units.
        SetCaptionUnitsUSA()
        CalculateAll(DsgnActive)
        FillFormsFromAllData(DsgnActive)
        DesignList.FillLVdesignList()
        ' The report file is only rewritten when the report tab is showing. Otherwise it is left
        ' as it was until the report is next produced.
        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
            WriteReportFile(DsgnActive)
            AppMain.ReportView.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of TsUSunits_Click, with every flag and checkmark inverted.
    ''' </summary>
    Private Sub TsMetric_Click(sender As Object, e As EventArgs) Handles TsMetric.Click
        CodePreviewImpellers.CloseAllPreviewPanels()
        MetricUnits = True
        AppMain.USAToolStripMenuItem.Checked = False
        AppMain.TsUSunits.Checked = False
        AppMain.MetricToolStripMenuItem.Checked = True
        AppMain.TsMetric.Checked = True
        SetCaptionUnitsMetric()
        CalculateAll(DsgnActive)
        FillFormsFromAllData(DsgnActive)
        DesignList.FillLVdesignList()
        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
            WriteReportFile(DsgnActive)
            AppMain.ReportView.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' The two case items act as a radio pair. Clicking the one already checked exits early, so
    ''' SetMenuBarCase runs only when the case actually changes.
    ''' </summary>
    Private Sub TsMenuUpperCase_Click(sender As Object, e As EventArgs) Handles TsMenuUpperCase.Click
        CodePreviewImpellers.CloseAllPreviewPanels()
        If TsMenuUpperCase.Checked = True Then
            Exit Sub
        End If
        TsMenuUpperCase.Checked = True
        TsMenuProperCase.Checked = False
        SetMenuBarCase()
    End Sub

    Private Sub TsMenuProperCase_Click(sender As Object, e As EventArgs) Handles TsMenuProperCase.Click
        CodePreviewImpellers.CloseAllPreviewPanels()
        If TsMenuProperCase.Checked = True Then
            Exit Sub
        End If
        TsMenuUpperCase.Checked = False
        TsMenuProperCase.Checked = True
        SetMenuBarCase()
    End Sub

    ''' <summary>
    ''' Only flips the checkmark here. This handler does not read the new value.
    ''' </summary>
    Private Sub TsRestoreLastSession_Click(sender As Object, e As EventArgs) Handles TsRestoreLastSession.Click
        CodePreviewImpellers.CloseAllPreviewPanels()
        If TsRestoreLastSession.Checked = False Then
            TsRestoreLastSession.Checked = True
        Else
            TsRestoreLastSession.Checked = False
        End If
    End Sub

    Private Sub TsOpenLastSession_Click(sender As Object, e As EventArgs) Handles TsOpenLastSession.Click

        Dim openFile = False

        CodePreviewImpellers.CloseAllPreviewPanels()
        ' Nothing happens, apart from the scroll reset, when there is no last-session file on
        ' disk.
        If File.Exists(PathKmFileLastSession) = True Then
            ' Confirmation is asked only when there are unsaved changes and the confirm-overwrite
            ' option is checked. In every other case the file opens directly.
            If FileNotSaved = True And AppMain.TsConfirmOverwrite.Checked = True Then
                If MessageBox.Show("Are you sure you want to close this file and open the last session?", "FenviNo - Open Last Sessiom",
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    openFile = True
                End If
            Else
                openFile = True
            End If
            If openFile = True Then
                AppMain.TabControlProcess.SuspendLayout()
                AppMain.Cursor = Cursors.WaitCursor
                ' The undo file is written before the session is loaded and reset to the loaded
                ' file afterwards, so undo starts from the opened session.
                UndoWriteFile()
                KMFileOpen(False, PathKmFileLastSession)
                ' The active file name is taken from the loaded data rather than from the session
                ' path.
                ActiveFileName = AllData(0, 6)
                StatusBarFileName()
                UndoSetToFile()
                AppMain.TabControlProcess.SelectedTab = AppMain.TabApplication
                AppMain.TabControlRight.SelectedTab = AppMain.TabDrawing
                AppMain.Cursor = Cursors.Default
                ' The freshly loaded session counts as saved. ResumeLayout(False) below resumes
                ' without forcing an immediate layout pass.
                FileNotSaved = False
                AppMain.TabControlProcess.ResumeLayout(False)
            End If
        End If
        If AppMain.AutoScroll Then AppMain.AutoScrollPosition = New Point(0, 0)
    End Sub

    Private Sub TsFileProperties_Click(sender As Object, e As EventArgs) Handles TsFileProperties.Click
        CodePreviewImpellers.CloseAllPreviewPanels()
        AppMain.TabControlProcess.SelectedTab = TabProject
        If AppMain.AutoScroll Then AppMain.AutoScrollPosition = New Point(0, 0)
    End Sub

    ''' <summary>
    ''' The two data-path items are mutually exclusive. The path is recomputed only when this item
    ''' was unchecked, but the marker-file sync below runs on every click.
    ''' </summary>
    Private Sub TsUserFenviNo_Click(sender As Object, e As EventArgs) Handles TsUserFenviNo.Click
        'change data path
        CodePreviewImpellers.CloseAllPreviewPanels()
        If TsUserFenviNo.Checked = False Then
            TsStartInFolder.Checked = False
            TsUserFenviNo.Checked = True
            SetFilePathKmDataFiles()
        End If
        'check for file presence
        Try
            If AppMain.TsStartInFolder.Checked = True Then
                ' Disposing the FileStream returned by File.Create closes it at once, leaving only
                ' an empty marker file. Any IO error is swallowed, so the checkmarks can change
                ' even when the marker file cannot be created or deleted.
                If File.Exists(PathUseStartInFolder) = False Then File.Create(PathUseStartInFolder).Dispose()
            Else
                If File.Exists(PathUseStartInFolder) = True Then File.Delete(PathUseStartInFolder)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of TsUserFenviNo_Click: clicking this item when it is already checked changes nothing
    ''' except re-syncing the marker file.
    ''' </summary>
    Private Sub TsStartInFolder_Click(sender As Object, e As EventArgs) Handles TsStartInFolder.Click
        'change data path
        CodePreviewImpellers.CloseAllPreviewPanels()
        If TsStartInFolder.Checked = False Then
            TsStartInFolder.Checked = True
            TsUserFenviNo.Checked = False
            SetFilePathKmDataFiles()
        End If
        Try
            ' Same marker-file sync as in TsUserFenviNo_Click. The file exists only while Start In
            ' Folder is checked.
            If AppMain.TsStartInFolder.Checked = True Then
                If File.Exists(PathUseStartInFolder) = False Then File.Create(PathUseStartInFolder).Dispose()
            Else
                If File.Exists(PathUseStartInFolder) = True Then File.Delete(PathUseStartInFolder)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' All three radio handlers store the state of every option, not just the clicked one, so
    ''' AllData rows 208 to 210 always reflect the whole group.
    ''' </summary>
    Private Sub RB041mainfluid_click(sender As Object, e As EventArgs) Handles RB041mainfluid.Click
        AllData(208, DsgnActive) = RB041mainfluid.Checked
        AllData(209, DsgnActive) = RB042secondaryfluid.Checked
        AllData(210, DsgnActive) = RB043specify.Checked
        ' The addition density and viscosity inputs and their labels are shown only while the
        ' specify option is checked.
        If RB043specify.Checked = False Then
            TB470additiondensity.Visible = False
            TB471additionviscosity.Visible = False
            Label267additiondensity.Visible = False
            Label268additionviscosity.Visible = False
        Else
            TB470additiondensity.Visible = True
            TB471additionviscosity.Visible = True
            Label267additiondensity.Visible = True
            Label268additionviscosity.Visible = True
        End If
        ' Blend time is recalculated from the stored choice before the forms are refilled, so the
        ' new result appears at once.
        CalcBlendTime(DsgnActive)
        FillFormsFromAllData(DsgnActive)
    End Sub

    ''' <summary>
    ''' Identical body to RB041mainfluid_click.
    ''' </summary>
    Private Sub RB042secondaryfluid_click(sender As Object, e As EventArgs) Handles RB042secondaryfluid.Click
        AllData(208, DsgnActive) = RB041mainfluid.Checked
        AllData(209, DsgnActive) = RB042secondaryfluid.Checked
        AllData(210, DsgnActive) = RB043specify.Checked
        If RB043specify.Checked = False Then
            TB470additiondensity.Visible = False
            TB471additionviscosity.Visible = False
            Label267additiondensity.Visible = False
            Label268additionviscosity.Visible = False
        Else
            TB470additiondensity.Visible = True
            TB471additionviscosity.Visible = True
            Label267additiondensity.Visible = True
            Label268additionviscosity.Visible = True
        End If
        CalcBlendTime(DsgnActive)
        FillFormsFromAllData(DsgnActive)
    End Sub

    ''' <summary>
    ''' Identical body to RB041mainfluid_click.
    ''' </summary>
    Private Sub RB043specify_click(sender As Object, e As EventArgs) Handles RB043specify.Click
        AllData(208, DsgnActive) = RB041mainfluid.Checked
        AllData(209, DsgnActive) = RB042secondaryfluid.Checked
        AllData(210, DsgnActive) = RB043specify.Checked
        If RB043specify.Checked = False Then
            TB470additiondensity.Visible = False
            TB471additionviscosity.Visible = False
            Label267additiondensity.Visible = False
            Label268additionviscosity.Visible = False
        Else
            TB470additiondensity.Visible = True
            TB471additionviscosity.Visible = True
            Label267additiondensity.Visible = True
            Label268additionviscosity.Visible = True
        End If
        CalcBlendTime(DsgnActive)
        FillFormsFromAllData(DsgnActive)
    End Sub

    Private Sub TBaddition_gotfocus(sender As Object, e As EventArgs) Handles TB470additiondensity.GotFocus, TB471additionviscosity.GotFocus
        ' Remembers the text on entry. The Leave handler compares against it to decide whether
        ' anything changed.
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' The specified addition density (211) and viscosity (212) refresh the blend times as RB043specify does.
    ''' </summary>
    Private Sub TBaddition_leave(sender As Object, e As EventArgs) Handles TB470additiondensity.Leave, TB471additionviscosity.Leave
        newinputtekst = sender.Text
        ' Trimmed texts are compared, so an edit that only adds or removes surrounding spaces
        ' triggers no recalculation.
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Only the two boxes handled here reach this line, so any sender other than the
            ' density box is treated as the viscosity box.
            InvoerDouble(sender, If(sender Is TB470additiondensity, 211, 212))
            CalcBlendTime(DsgnActive)
            FillFormsFromAllData(DsgnActive)
        End If
    End Sub


    ''' <summary>
    ''' Any open baffle-style panels are closed first, whether or not the stored setting changes.
    ''' </summary>
    Private Sub RB088bdauto_click(sender As Object, e As EventArgs) Handles RbBafflesAutomatic.Click
        CloseBaffleStylePanels(False)
        ' Row 289 is compared with the radio state through ConvertBool. Clicking a button whose
        ' state already matches the stored value does nothing further.
        If ConvertBool(AllData(289, DsgnActive)) <> ConvertBool(CStr(AppMain.RbBafflesAutomatic.Checked)) Then
            If RbBafflesAutomatic.Checked = True Then
                ' Choosing automatic also writes rows 290, 1855 and 1856 and disables the four
                ' baffle-geometry checkboxes. The unchecked branch clears only row 289 and leaves
                ' the checkboxes as they are.
                AllData(289, DsgnActive) = "TRUE"
                AllData(290, DsgnActive) = "FALSE"
                AllData(1855, DsgnActive) = "FALSE"
                AllData(1856, DsgnActive) = "Automatic"
                AppMain.CK031bafflegeo1.Enabled = False
                AppMain.CK032bafflegeo2.Enabled = False
                AppMain.CK033bafflegeo3.Enabled = False
                AppMain.CK034bafflegeo4.Enabled = False
            Else
                AllData(289, DsgnActive) = "FALSE"
            End If
            ' Baffles are redesigned from the updated rows before the form visibility and design
            ' list are refreshed.
            DesignBaffles(DsgnActive)
            VisibilityBaffleForm()
            DesignList.CalculateAndLVupdate(DsgnActive)
        End If
    End Sub

End Class
