' Handles keyboard shortcuts and window resizing for the main form. Enter and Escape first close
' whichever preview panel (impellers, bottom/head, baffles or spargers) is open, checked in that
' order so that one keystroke closes at most one group. Control and Alt shortcuts run undo, redo,
' open, save, tab copy and paste, and the unit switch, each mirroring a toolbar or menu command.
' The resize handlers only run after a successful launch, and the min and max flags kept here
' decide whether a return to Normal state needs a full reflow. Option Strict Off is what lets the
' resize handlers call layout members on the untyped sender.
Option Strict Off

Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form


#Region " $subtitle Sub Appmain_keydown  - Main form keydown handler"
    Public Sub Appmain_keydown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        'window key handler for keys not trapped by other objects
        'certain keys do not raise the keydown event for objects if the window key handler is active...
        'and so are not trapped. Need to look out for and handle those keys.

        ' If the tab key kay event is trapped - then when tabbing the keydown event occurs twice

        If e.KeyCode = Keys.Enter Then
            ' The key press is left unsuppressed for the four named text boxes, so Enter reaches
            ' the box itself instead of moving focus.
            TempTekst = Me.ActiveControl.Name
            Debug.WriteLine("Enter key Name: " & TempTekst)
            If TempTekst = "TB007projectdescription" Or TempTekst = "TB008designinfo" Or TempTekst = "TB009sanitary" Or TempTekst = "TB007processdescription" Then
                e.SuppressKeyPress = False
            ElseIf CodePreviewImpellers.ImpellerTypesPanelNeedsClosing Then
                CodePreviewImpellers.CloseImpImageTableDropDownListAndSetFocusToD()

            ElseIf CodePreviewBottomHeads.BottomAndHeadPanelsNeedClosing Then
                ' The Boolean passed depends only on whether one of the two style combo boxes
                ' holds focus.
                If AppMain.CB001bottomstyle.Focused Or AppMain.CB002headstyle.Focused Then
                    CodePreviewBottomHeads.CloseVesselBottomAndHeadPanels(False)
                Else
                    CodePreviewBottomHeads.CloseVesselBottomAndHeadPanels(True)
                End If
                ' After the panels close, focus moves forward to the next tab stop, searching
                ' nested containers and wrapping past the last control.
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            ElseIf CodePreviewBaffles.BaffleStylesPanelNeedsClosing Then
                ' This follows the same focus test as the bottom and head branch, but focus is not
                ' advanced afterwards.
                If AppMain.CB027bafflestyle1.Focused Or AppMain.CB028bafflestyle2.Focused _
                    Or AppMain.CB029bafflestyle3.Focused Or AppMain.CB030bafflestyle4.Focused Then
                    CodePreviewBaffles.CloseBaffleStylePanelsAndSetFocusToNrBaffles(False)
                Else
                    CodePreviewBaffles.CloseBaffleStylePanelsAndSetFocusToNrBaffles(True)
                End If

            ElseIf CodePreviewSpargers.SpargerStylesPanelNeedsClosing Then
                If AppMain.CB31sparger1.Focused Or AppMain.CB31sparger2.Focused _
                    Or AppMain.CB31sparger3.Focused Or AppMain.CB31sparger4.Focused Then
                    CodePreviewSpargers.CloseSpargerStylePanelsSetFocusToGasFlowFraction(False)
                Else
                    CodePreviewSpargers.CloseSpargerStylePanelsSetFocusToGasFlowFraction(True)
                End If
            Else
                ' prevent beeping when enter is hit and no other control captures the key
                e.SuppressKeyPress = True
                ' This is reached only when no preview panel is open, so Enter then acts like Tab.
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            ' The Escape branches mirror the Enter ones but never move focus or suppress the key;
            ' with no panel open, Escape does nothing.
            If CodePreviewImpellers.ImpellerTypesPanelNeedsClosing() Then
                CodePreviewImpellers.CloseImpImageTableDropDownListAndSetFocusToD()

            ElseIf CodePreviewBottomHeads.BottomAndHeadPanelsNeedClosing Then
                If AppMain.CB001bottomstyle.Focused Or AppMain.CB002headstyle.Focused Then
                    CodePreviewBottomHeads.CloseVesselBottomAndHeadPanels(False)
                Else
                    CodePreviewBottomHeads.CloseVesselBottomAndHeadPanels(True)
                End If

            ElseIf CodePreviewBaffles.BaffleStylesPanelNeedsClosing Then
                If AppMain.CB027bafflestyle1.Focused Or AppMain.CB028bafflestyle2.Focused _
                    Or AppMain.CB029bafflestyle3.Focused Or AppMain.CB030bafflestyle4.Focused Then
                    CodePreviewBaffles.CloseBaffleStylePanelsAndSetFocusToNrBaffles(False)
                Else
                    CodePreviewBaffles.CloseBaffleStylePanelsAndSetFocusToNrBaffles(True)
                End If

            ElseIf CodePreviewSpargers.SpargerStylesPanelNeedsClosing Then
                If AppMain.CB31sparger1.Focused Or AppMain.CB31sparger2.Focused _
                    Or AppMain.CB31sparger3.Focused Or AppMain.CB31sparger4.Focused Then
                    CodePreviewSpargers.CloseSpargerStylePanelsSetFocusToGasFlowFraction(False)
                Else
                    CodePreviewSpargers.CloseSpargerStylePanelsSetFocusToGasFlowFraction(True)
                End If
            End If
        ElseIf e.KeyCode = Keys.Z And e.Control Then
            ' Each shortcut checks whether its toolbar button is enabled, so a shortcut does
            ' nothing while its button is disabled. After an undo, the active design is
            ' recalculated and the design list refreshed.
            If AppMain.TGUndo.Enabled Then
                InterfaceUndoRedo.UndoNow()
                DesignList.CalculateAndLVupdate(DsgnActive)
            End If
        ElseIf e.KeyCode = Keys.Y And e.Control Then
            If AppMain.TGRedo.Enabled Then
                InterfaceUndoRedo.RedoNow()
                DesignList.CalculateAndLVupdate(DsgnActive)
            End If
        ElseIf e.KeyCode = Keys.O And e.Control Then
            If AppMain.TgBtnFileOpen.Enabled Then
                OpenProjectToolStripMenuItem_Click(sender, e)
                ' The form scrolls back to its top-left corner once a project has been opened.
                If AppMain.AutoScroll = True Then
                    AppMain.AutoScrollPosition = New Point(0, 0)
                End If
            End If
        ElseIf e.KeyCode = Keys.S And e.Control Then
            If AppMain.TGsave.Enabled Then
                KMFileSave()
                ' The unsaved flag is cleared once KMFileSave returns, without checking any result
                ' from it.
                FileNotSaved = False
                If AppMain.AutoScroll = True Then
                    AppMain.AutoScrollPosition = New Point(0, 0)
                End If
            End If
        ElseIf e.KeyCode = Keys.C And e.Alt Then
            ' Copy and paste of tab contents use Alt rather than Control.
            If AppMain.TgCopyTab.Enabled Then
                CopyInfoFromActiveTab()
            End If
        ElseIf e.KeyCode = Keys.V And e.Alt Then
            If AppMain.TgPasteTab.Enabled Then
                PasteInfoToActiveTab()

            End If
        ElseIf e.KeyCode = Keys.U And e.Control Then
            ' Ctrl+U switches to US units. The menu item and toolstrip checks are set in pairs so
            ' that both stay in sync. The active design is then recalculated, the forms and list
            ' are refilled, and the report is rebuilt only when its tab is showing.
            MetricUnits = False
            AppMain.USAToolStripMenuItem.Checked = True
            AppMain.TsUSunits.Checked = True
            AppMain.MetricToolStripMenuItem.Checked = False
            AppMain.TsMetric.Checked = False
            SetCaptionUnitsUSA()
            CalculateAll(DsgnActive)
            FillFormsFromAllData(DsgnActive)
            DesignList.FillLVdesignList()
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
                WriteReportFile(DsgnActive)
                AppMain.ReportView.Refresh()
            End If
        ElseIf e.KeyCode = Keys.M And e.Control Then
            ' Ctrl+M mirrors Ctrl+U for metric units, in the same order of steps.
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
        End If
    End Sub

#End Region

#Region " $subtitle  Sub AppMainWF_SizeChanged - Handles info when main window state is changed (min,max)"
    Private Sub AppMainWF_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Until start-up has finished and the launch has succeeded, size changes are ignored.
        If Not Starting And SuccessfulLaunch Then
            If AppMain.WindowState = FormWindowState.Maximized Then
                AppMainIsMINimized = False
                AppMainIsMAXimized = True
                ' Only the maximize path also repositions the design list and recomputes its
                ' height from the display scale.
                HandleMainWindowResizing(sender, True)
                SetLvDesignListLocation(DispScale)
                AppMain.LVdesignlist.Height = LvDesignListHeightFromPanelHt(DispScale)

                If DrawingVisible() Then
                    DrawTankSketch(DsgnActive, 0)
                End If

                If TabControlRight.SelectedTab.Name = "TabReportList" Then
                    AppMain.ReportView.Refresh()
                End If
            ElseIf AppMain.WindowState = FormWindowState.Minimized Then
                ' Minimizing only records the state; nothing is redrawn.
                AppMainIsMINimized = True
                AppMainIsMAXimized = False

            ElseIf AppMain.WindowState = FormWindowState.Normal Then
                ' A drag resize in Normal state also raises SizeChanged, but both flags are false
                ' then, so only a restore from min or max reflows here; drag resizes are finished
                ' in ResizeEnd.
                If AppMainIsMAXimized Or AppMainIsMINimized Then
                    AppMainIsMINimized = False
                    AppMainIsMAXimized = False

                    HandleMainWindowResizing(sender, True)

                    If DrawingVisible() Then
                        DrawTankSketch(DsgnActive, 0)
                    End If
                    If TabControlRight.SelectedTab.Name = "TabReportList" Then
                        AppMain.ReportView.Refresh()
                    End If

                    If TabControlRight.SelectedTab.Name = "TabResults" Then
                        DisplayResultsLeftColumn()
                    End If
                End If
            End If
            ' The cursor is reset after every handled size change, whichever state branch ran.
            AppMain.Cursor = Cursors.Default
        End If
    End Sub
#End Region

#Region " $title Sub AppMainWF_resize  - Handles resizing of main window"
    Private Sub AppMainWF_resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Not Starting And SuccessfulLaunch Then
            ' Layout is suspended around the resize work so the controls reflow once when it is
            ' resumed and performed.
            sender.SuspendLayout()

            ' This pass uses False, while SizeChanged and ResizeEnd pass True.
            HandleMainWindowResizing(sender, False)

            sender.ResumeLayout(True)
            sender.PerformLayout()
        End If
    End Sub

    Private Sub AppMainWF_resize_Begin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        If Not Starting And SuccessfulLaunch Then
            ' At the start of a drag, the preview panels are closed and autoscroll is turned off;
            ' this handler does not turn autoscroll back on.
            CodePreviewImpellers.CloseAllPreviewPanels()
            sender.autoscroll = False
        End If

    End Sub

    Private Sub AppMainWF_resize_End(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        If Not Starting And SuccessfulLaunch Then
            HandleMainWindowResizing(sender, True)

            ' The two right-tab buttons are hidden once the form is more than 10 pixels narrower
            ' than MainWindowWidth. For example, with 1200 a width of 1189 hides them and a width
            ' of 1190 shows them.
            If Me.Width < MainWindowWidth - 10 Then
                BtnThermalRightTab.Visible = False
                BtnHtrRightTab.Visible = False
            Else
                BtnThermalRightTab.Visible = True 'widen bar - restore thermal data btn
                BtnHtrRightTab.Visible = True 'widen bar - restore heat transfer btn
            End If

            ' The sketch, report and results column are redrawn only if they are currently
            ' visible.
            If DrawingVisible() Then
                DrawTankSketch(DsgnActive, 0)
            End If
            If TabControlRight.SelectedTab.Name = "TabReportList" Then
                AppMain.ReportView.Refresh()
            End If

            If TabControlRight.SelectedTab.Name = "TabResults" Then
                DisplayResultsLeftColumn()
            End If
            AppMain.Cursor = Cursors.Default
        End If
    End Sub
#End Region


End Class
