' Event handlers for the main form that turn user edits into stored design values and keep the
' calculated results and the sketch in step with them. Most text-box handlers follow one pattern.
' GotFocus copies the box text into oldinputtekst. Leave or LostFocus copies it into newinputtekst
' and, only when the trimmed texts differ, writes it into a numbered slot of AllData for
' DsgnActive and then recalculates. Check controls store their state as text in AllData, or in a
' global flag, before recalculating; report and data-sheet items build an HTML file and hand it to
' an external program through a hidden cmd.exe start command.
Imports System.Drawing
Imports System.Drawing.Drawing2D.DashStyle
Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Web.WebView2.WinForms

Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

#Region "Liquid"
    ''' <summary>
    ''' Focus landing on this control only refreshes the liquid panel's visibility; the queued TAB
    ''' then moves focus to the next control in tab order, so the control does not keep focus.
    ''' Exceptions from either step are caught and dropped.
    ''' </summary>
    Private Sub LB051densityliq1_gotfocus(sender As Object, e As EventArgs) Handles LB051densityliq1.GotFocus
        Try
            Call CodeTabLiquids.VisibilityLiquidForm()
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same refresh-and-pass-focus pattern as the first density control, using the same liquid
    ''' visibility call.
    ''' </summary>
    Private Sub LB054densityliq2_gotfocus(sender As Object, e As EventArgs) Handles LB054densityliq2.GotFocus
        Try
            Call CodeTabLiquids.VisibilityLiquidForm()
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Heat Transfer"
    ''' <summary>
    ''' The three heat-transfer controls share the liquid controls' pattern but refresh through
    ''' VisibilityHTRForm before passing focus on with TAB.
    ''' </summary>
    Private Sub LbTubeSideResistance_gotfocus(sender As Object, e As EventArgs) Handles LbTubeSideResistance.GotFocus
        Try
            Call CodeTabHeatSystem.VisibilityHTRForm()
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LB024bottomdepth_GotFocus(sender As Object, e As EventArgs) Handles LB024bottomdepth.GotFocus
        Try
            Call CodeTabHeatSystem.VisibilityHTRForm()
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LB027topheaddepth_GotFocus(sender As Object, e As EventArgs) Handles LB027topheaddepth.GotFocus
        Try
            Call CodeTabHeatSystem.VisibilityHTRForm()
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Menu Drawing"

    ''' <summary>
    ''' sender is typed Object, so Checked is read and set through late binding. The handler flips
    ''' the item itself and mirrors the new state into the global DrawWithColors before
    ''' recalculating, so the recalculation sees the new setting.
    ''' </summary>
    Private Sub TsDrawColors_Click(sender As Object, e As EventArgs) Handles TsDrawColors.Click
        If (sender.checked) Then
            sender.checked = False
            DrawWithColors = False
        Else
            sender.checked = True
            DrawWithColors = True
        End If
        DesignList.CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub CkFillTopHeadAllowed_clicked(sender As Object, e As EventArgs) Handles CkFillTopHeadAllowed.Click
        ' The undo snapshot is taken before slot 1988 changes, so an undo restores the value held
        ' before this click.
        InterfaceUndoRedo.UndoMakeCopy()
        If (sender.checked) Then
            sender.checked = False
            ' The flag is written as CStr text of the Boolean, not as a Boolean.
            AllData(1988, DsgnActive) = CStr(False)
        Else
            sender.checked = True
            AllData(1988, DsgnActive) = CStr(True)
        End If
        DesignList.CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub CkCustomCavernAdjustment_Clicked(sender As Object, e As EventArgs) Handles CkCustomCavernAdjustment.Click
        ' Unlike the handler above, this one does not flip the check. It stores whatever Checked
        ' holds when Click fires into slot 1992 and shows the value box only while it is checked.
        AllData(1992, DsgnActive) = CStr(sender.checked)
        TbCustomCavernAdjustmentValue.Visible = sender.checked
        DesignList.CalculateAndLVupdate(DsgnActive)
    End Sub

    ''' <summary>
    ''' Compares with the text saved by GotFocus. Trimming means whitespace-only edits, such as " 2"
    ''' against "2", cause no write and no recalculation.
    ''' </summary>
    Private Sub TbCustomCavernAdjustmentValue_Leave(sender As Object, e As EventArgs) Handles TbCustomCavernAdjustmentValue.Leave
        newinputtekst = sender.Text
        If (Trim(newinputtekst) <> Trim(oldinputtekst)) Then
            ' Slot 1993 is written through InvoerDoubleLimit with bounds 0.1 and 10. The gas flow
            ' is recalculated in all units before the design list refresh, so the refresh runs
            ' after the gas values are updated.
            Call InterfaceInputFunctions.InvoerDoubleLimit(sender, 1993, 0.1, 10)
            Call CalcGasDispersion.GasFlowCalcInAllUnits(DsgnActive)
            Call DesignList.CalculateAndLVupdate(DsgnActive)
        End If
    End Sub

    ''' <summary>
    ''' oldinputtekst is one form-wide field shared by every text box in this file. It holds the
    ''' right text because a box's GotFocus fires before its own Leave, and only one box has focus
    ''' at a time.
    ''' </summary>
    Private Sub TbCustomCavernAdjustmentValue_GotFocus(sender As Object, e As EventArgs) Handles TbCustomCavernAdjustmentValue.GotFocus
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' Focus moves to the process tab control and any open impeller preview panels close before the
    ''' ruler option toggles. The sketch is redrawn only when DrawingVisible reports that it is
    ''' shown.
    ''' </summary>
    Private Sub TsDrawRulers_Click(sender As Object, e As EventArgs) Handles TsDrawRulers.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        If (TsDrawRulers.Checked = False) Then
            TsDrawRulers.Checked = True
        Else
            TsDrawRulers.Checked = False
        End If
        If (CodeTabDrawing.DrawingVisible()) Then
            Call CodeTabDrawing.DrawTankSketch(DsgnActive, 0)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the ruler item, applied to the pump-direction option.
    ''' </summary>
    Private Sub TsDrawPumpDirection_Click(sender As Object, e As EventArgs) Handles TsDrawPumpDirection.Click
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        If (TsDrawPumpDirection.Checked = False) Then
            TsDrawPumpDirection.Checked = True
        Else
            TsDrawPumpDirection.Checked = False
        End If
        If (CodeTabDrawing.DrawingVisible()) Then
            Call CodeTabDrawing.DrawTankSketch(DsgnActive, 0)
        End If
    End Sub

#End Region

#Region "Menu Website"

    Private Sub TsWebsite_Click(sender As Object, e As EventArgs) Handles TsWebsite.Click
        ' Shell runs cmd.exe with a hidden window, and start opens the page in the browser. Wait
        ' is True with a 2000 ms timeout, so the handler blocks for at most two seconds while cmd
        ' hands off the launch.
        Shell("cmd.exe /C " & "start msedge ""https://www.vendor.example""", AppWinStyle.Hide, True, 2000)
    End Sub

    ''' <summary>
    ''' Same hidden cmd launch, opening the video channel page.
    ''' </summary>
    Private Sub TsYouTube_Click(sender As Object, e As EventArgs) Handles TsYouTube.Click
        Shell("cmd.exe /C " & "start msedge ""https://www.youtube.com/@vendorchannel""", AppWinStyle.Hide, True, 2000)
    End Sub

#End Region

#Region "Resize Internals"
    Private Sub BtnResizeHTinternals_Click(sender As Object, e As EventArgs) Handles BtnResizeHTinternals.Click
        ' Acts on the active design only; this handler itself calls no recalculation afterwards.
        Call CodeTabHeatSystem.ResizeHTinternals(DsgnActive)
    End Sub
#End Region

#Region "Drivers"

    ''' <summary>
    ''' Drive weights 1 to 4 map to slots 2007 to 2010, each bounded 0 to 100000; for example, a
    ''' changed TbDriveWeight3 goes to slot 2009. These handlers use LostFocus rather than Leave and
    ''' call the NoDrawing variant of the list refresh.
    ''' </summary>
    Private Sub TbDriveWeight1_lostFocus(sender As Object, e As EventArgs) Handles TbDriveWeight1.LostFocus
        newinputtekst = sender.text
        If (Trim(newinputtekst) <> Trim(oldinputtekst)) Then
            Call InterfaceInputFunctions.InvoerDoubleLimit(sender, 2007, 0.0, 100000)
            Call DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    ''' <summary>
    ''' Captures the text for the LostFocus comparison above.
    ''' </summary>
    Private Sub TbDriveWeight1_GotFocus(sender As Object, e As EventArgs) Handles TbDriveWeight1.GotFocus
        oldinputtekst = sender.text
    End Sub

    Private Sub TbDriveWeight2_lostFocus(sender As Object, e As EventArgs) Handles TbDriveWeight2.LostFocus
        newinputtekst = sender.text
        If (Trim(newinputtekst) <> Trim(oldinputtekst)) Then
            Call InterfaceInputFunctions.InvoerDoubleLimit(sender, 2008, 0.0, 100000)
            Call DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TbDriveWeight2_GotFocus(sender As Object, e As EventArgs) Handles TbDriveWeight2.GotFocus
        oldinputtekst = sender.text
    End Sub

    Private Sub TbDriveWeight3_lostFocus(sender As Object, e As EventArgs) Handles TbDriveWeight3.LostFocus
        newinputtekst = sender.text
        If (Trim(newinputtekst) <> Trim(oldinputtekst)) Then
            Call InterfaceInputFunctions.InvoerDoubleLimit(sender, 2009, 0.0, 100000)
            Call DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TbDriveWeight3_GotFocus(sender As Object, e As EventArgs) Handles TbDriveWeight3.GotFocus
        oldinputtekst = sender.text
    End Sub

    Private Sub TbDriveWeight4_lostFocus(sender As Object, e As EventArgs) Handles TbDriveWeight4.LostFocus
        newinputtekst = sender.text
        If (Trim(newinputtekst) <> Trim(oldinputtekst)) Then
            Call InterfaceInputFunctions.InvoerDoubleLimit(sender, 2010, 0.0, 100000)
            Call DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TbDriveWeight4_GotFocus(sender As Object, e As EventArgs) Handles TbDriveWeight4.GotFocus
        oldinputtekst = sender.text
    End Sub

    ''' <summary>
    ''' Additional weights 1 to 4 follow the same pattern with the same bounds, writing slots 2011
    ''' to 2014.
    ''' </summary>
    Private Sub TbDriveAdditionalWeight1_LostFocus(sender As Object, e As EventArgs) Handles TbDriveAdditionalWeight1.LostFocus
        newinputtekst = sender.text
        If (Trim(newinputtekst) <> Trim(oldinputtekst)) Then
            Call InterfaceInputFunctions.InvoerDoubleLimit(sender, 2011, 0.0, 100000)
            Call DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TbDriveAdditionalWeight1_GotFocus(sender As Object, e As EventArgs) Handles TbDriveAdditionalWeight1.GotFocus
        oldinputtekst = sender.text
    End Sub

    Private Sub TbDriveAdditionalWeight2_LostFocus(sender As Object, e As EventArgs) Handles TbDriveAdditionalWeight2.LostFocus
        newinputtekst = sender.text
        If (Trim(newinputtekst) <> Trim(oldinputtekst)) Then
            Call InterfaceInputFunctions.InvoerDoubleLimit(sender, 2012, 0.0, 100000)
            Call DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TbDriveAdditionalWeight2_GotFocus(sender As Object, e As EventArgs) Handles TbDriveAdditionalWeight2.GotFocus
        oldinputtekst = sender.text
    End Sub

    Private Sub TbDriveAdditionalWeight3_LostFocus(sender As Object, e As EventArgs) Handles TbDriveAdditionalWeight3.LostFocus
        newinputtekst = sender.text
        If (Trim(newinputtekst) <> Trim(oldinputtekst)) Then
            Call InterfaceInputFunctions.InvoerDoubleLimit(sender, 2013, 0.0, 100000)
            Call DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TbDriveAdditionalWeight3_GotFocus(sender As Object, e As EventArgs) Handles TbDriveAdditionalWeight3.GotFocus
        oldinputtekst = sender.text
    End Sub

    Private Sub TbDriveAdditionalWeight4_LostFocus(sender As Object, e As EventArgs) Handles TbDriveAdditionalWeight4.LostFocus
        newinputtekst = sender.text
        If (Trim(newinputtekst) <> Trim(oldinputtekst)) Then
            Call InterfaceInputFunctions.InvoerDoubleLimit(sender, 2014, 0.0, 100000)
            Call DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TbDriveAdditionalWeight4_GotFocus(sender As Object, e As EventArgs) Handles TbDriveAdditionalWeight4.GotFocus
        oldinputtekst = sender.text
    End Sub
#End Region

#Region "HT Temp Name"

    ''' <summary>
    ''' Uses InvoerDouble with no bounds, writing slot 2025, followed by the NoDrawing refresh.
    ''' </summary>
    Private Sub Tb2ndTemperature_leave(sender As Object, e As EventArgs) Handles Tb2ndTemperature.Leave
        newinputtekst = sender.Text
        If (Trim(newinputtekst) <> Trim(oldinputtekst)) Then
            Call InterfaceInputFunctions.InvoerDouble(sender, 2025)
            Call DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)
        End If

    End Sub

    Private Sub Tb2ndTemperature_gotfocus(sender As Object, e As EventArgs) Handles Tb2ndTemperature.GotFocus

        oldinputtekst = sender.Text

    End Sub

#End Region

#Region "Dropdrown"
    ''' <summary>
    ''' SendToSpreadsheet is set before the report is written, so the writer runs with the flag on.
    ''' The full calculation runs first, so the file reflects the current inputs.
    ''' </summary>
    Private Sub SendReportExcel2_Click(sender As Object, e As EventArgs) Handles SendReportExcel2.Click
        SendToSpreadsheet = True
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        Call CalcAll.CalculateAll(DsgnActive)
        ' The file opened next is PathHTMLreportSendToName, so this write has to produce it before
        ' the launch.
        Call CodeTabReport.WriteReportFile(DsgnActive, True)

        Dim command As String = "cmd.exe /C " & "start excel /r " & """" & PathHTMLreportSendToName & """"
        ' The wait cursor covers only the hidden launch, which Shell waits on for up to 2000 ms.
        AppMain.Cursor = Cursors.WaitCursor
        Shell(command, AppWinStyle.Hide, True, 2000)
        AppMain.Cursor = Cursors.Default
        ' The flag is cleared after the launch. If the report tab is showing, the report is
        ' written again with the default argument and the flag now False.
        SendToSpreadsheet = False
        If (AppMain.TabControlRight.SelectedTab.Name = "TabReportList") Then
            Call CodeTabReport.WriteReportFile(DsgnActive)
        End If
    End Sub

    Private Sub SendReportWord2_Click(sender As Object, e As EventArgs) Handles SendReportWord2.Click
        ' Same calculate-write-launch order as the spreadsheet item, but the flag stays False
        ' throughout and the report tab is not rewritten afterwards.
        SendToSpreadsheet = False
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        Call CalcAll.CalculateAll(DsgnActive)
        Call CodeTabReport.WriteReportFile(DsgnActive, True)
        Dim command As String = "cmd.exe /C " & "start winword /f " & """" & PathHTMLreportSendToName & """"
        AppMain.Cursor = Cursors.WaitCursor
        Shell(command, AppWinStyle.Hide, True, 2000)
        AppMain.Cursor = Cursors.Default
    End Sub

    Private Sub SendReportBrowser2_Click(sender As Object, e As EventArgs) Handles SendReportBrowser2.Click
        ' Browser variant of the same order, with the flag False and no cursor change around the
        ' launch.
        SendToSpreadsheet = False
        TabControlProcess.Focus()
        CodePreviewImpellers.CloseAllPreviewPanels()
        Call CalcAll.CalculateAll(DsgnActive)
        Call CodeTabReport.WriteReportFile(DsgnActive, True)
        Shell("cmd.exe /C " & "start msedge " & """" & PathHTMLreportSendToName & """", AppWinStyle.Hide, True, 2000)
    End Sub

#End Region

#Region "DataSheet"

    ''' <summary>
    ''' NameHTmlFile starts empty. The path opened is whatever SaveDataSheet leaves in it, so the
    ''' launch depends on that call filling in the argument.
    ''' </summary>
    Private Sub TsSendDataSheet_Click(sender As Object, e As EventArgs) Handles TsSendDataSheet.Click
        Dim NameHTmlFile As String = ""
        SendToSpreadsheet = True
        TabControlProcess.Focus()
        AppMain.Cursor = Cursors.WaitCursor
        CodePreviewImpellers.CloseAllPreviewPanels()
        Call FileSaveDataSheet.SaveDataSheet(DsgnActive, NameHTmlFile, True)
        Shell("cmd.exe /C " & "start excel /r " & """" & NameHTmlFile & """", AppWinStyle.Hide, True, 2000)
        AppMain.Cursor = Cursors.Default
        ' The flag is cleared only after the launch, as in the report path above.
        SendToSpreadsheet = False
    End Sub

    ''' <summary>
    ''' Word-processor variant of the same save-then-open sequence, with the flag False.
    ''' </summary>
    Private Sub TsDatasheetToWord_Click(sender As Object, e As EventArgs) Handles TsDatasheetToWord.Click
        Dim NameHTmlFile As String = ""
        SendToSpreadsheet = False
        TabControlProcess.Focus()
        AppMain.Cursor = Cursors.WaitCursor
        CodePreviewImpellers.CloseAllPreviewPanels()
        Call FileSaveDataSheet.SaveDataSheet(DsgnActive, NameHTmlFile, True)
        Shell("cmd.exe /C " & "start winword /f " & """" & NameHTmlFile & """", AppWinStyle.Hide, True, 2000)
        AppMain.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Browser variant of the save-then-open sequence, with the flag False.
    ''' </summary>
    Private Sub TsDatasheetToBrowser_Click(sender As Object, e As EventArgs) Handles TsDatasheetToBrowser.Click
        Dim NameHTmlFile As String = ""
        SendToSpreadsheet = False
        TabControlProcess.Focus()
        AppMain.Cursor = Cursors.WaitCursor
        CodePreviewImpellers.CloseAllPreviewPanels()
        Call FileSaveDataSheet.SaveDataSheet(DsgnActive, NameHTmlFile, True)
        Shell("cmd.exe /C " & "start msedge " & """" & NameHTmlFile & """", AppWinStyle.Hide, True, 2000)
        AppMain.Cursor = Cursors.Default
    End Sub

    Private Sub TsSaveDataSheet_Click(sender As Object, e As EventArgs) Handles TsSaveDataSheet.Click
            ' Saving under a chosen name goes through KMFileSaveDataSheetAs rather than
            ' SaveDataSheet, and no external program is started.
            SendToSpreadsheet = False
            TabControlProcess.Focus()
            CodePreviewImpellers.CloseAllPreviewPanels()
            Call FileSaveDataSheet.KMFileSaveDataSheetAs(DsgnActive)
            AppMain.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Miscellaneous"

    Private Sub TsOpenDocFolder_Click(sender As Object, e As EventArgs) Handles TsOpenDocFolder.Click
        ' The folder is resolved from the running application's directory, so the result does not
        ' depend on the current working directory.
        Dim folderPath = Path.Combine(My.Application.Info.DirectoryPath, "Documentation")
        Process.Start("explorer.exe", folderPath)
    End Sub
#End Region

#Region "Adjust Impeller Capacity"
    Private Sub CkAdjustPoEnabled_Click(sender As Object, e As EventArgs) Handles CkAdjustPoEnabled.Click
        ' The check state is stored as text in slot 1901 and the design is recalculated. As with
        ' the cavern check, Checked is read as it stands when Click fires.
        AllData(1901, DsgnActive) = CStr(sender.checked)
        Call DesignList.CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub CkAdjustNqEnabled_Click(sender As Object, e As EventArgs) Handles CkAdjustNqEnabled.Click
        ' Same as above, using slot 2037.
        AllData(2037, DsgnActive) = CStr(sender.checked)
        Call DesignList.CalculateAndLVupdate(DsgnActive)
    End Sub

    ''' <summary>
    ''' The three Nq boxes map to impeller indexes 0, 1 and 2, shifted to 4, 5 and 6 when
    ''' RbImpellers58 is checked. For example, TbAdjustNq2 with that button checked writes index 5.
    ''' </summary>
    Private Sub TbAdjustNq1_leave(sender As Object, e As EventArgs) Handles TbAdjustNq1.Leave

        newinputtekst = sender.Text
        If (Trim(newinputtekst) <> Trim(oldinputtekst)) Then
            Dim AltImp As Boolean
            Dim indexImp As Integer = 0
            AltImp = AppMain.RbImpellers58.Checked
            If (AltImp) Then
                indexImp = 4
            End If
            ' The untrimmed text is passed on as typed; parsing and storing it are left to
            ' SetImpellerCustomNqAdjustment.
            Call AllDataSetValues.SetImpellerCustomNqAdjustment(indexImp, DsgnActive, newinputtekst)

            Call DesignList.CalculateAndLVupdate(DsgnActive)
        End If

    End Sub
    ''' <summary>
    ''' Captures the text that the Leave handler above compares against.
    ''' </summary>
    Private Sub TbAdjustNq1_GotFocus(sender As Object, e As EventArgs) Handles TbAdjustNq1.GotFocus
        oldinputtekst = sender.text
    End Sub
    ''' <summary>
    ''' Second Nq box: index 1 by default, 5 when RbImpellers58 is checked.
    ''' </summary>
    Private Sub TbAdjustNq2_leave(sender As Object, e As EventArgs) Handles TbAdjustNq2.Leave
        newinputtekst = sender.Text
        If (Trim(newinputtekst) <> Trim(oldinputtekst)) Then
            Dim AltImp As Boolean
            Dim indexImp As Integer = 1
            AltImp = AppMain.RbImpellers58.Checked
            If (AltImp) Then
                indexImp = 5
            End If
            Call AllDataSetValues.SetImpellerCustomNqAdjustment(indexImp, DsgnActive, newinputtekst)

            Call DesignList.CalculateAndLVupdate(DsgnActive)
        End If

    End Sub
    Private Sub TbAdjustNq2_GotFocus(sender As Object, e As EventArgs) Handles TbAdjustNq2.GotFocus
        oldinputtekst = sender.text
    End Sub

    ''' <summary>
    ''' Third Nq box: index 2 by default, 6 when RbImpellers58 is checked.
    ''' </summary>
    Private Sub TbAdjustNq3_leave(sender As Object, e As EventArgs) Handles TbAdjustNq3.Leave
        newinputtekst = sender.Text
        If (Trim(newinputtekst) <> Trim(oldinputtekst)) Then
            Dim AltImp As Boolean
            Dim indexImp As Integer = 2
            AltImp = AppMain.RbImpellers58.Checked
            If (AltImp) Then
                indexImp = 6
            End If
            Call AllDataSetValues.SetImpellerCustomNqAdjustment(indexImp, DsgnActive, newinputtekst)

            Call DesignList.CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    Private Sub TbAdjustNq3_GotFocus(sender As Object, e As EventArgs) Handles TbAdjustNq3.GotFocus
        oldinputtekst = sender.text
    End Sub

#End Region

End Class
