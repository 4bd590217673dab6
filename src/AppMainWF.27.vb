' Event handlers on the main form that copy edits from label, note, flange and solids-dissolution
' controls into the AllData table for the active design, and that run toolbar actions. Text fields
' share one pattern: GotFocus stores the text in the shared oldinputtekst, Leave compares the
' trimmed new text against it, and only on a real change stores the value and, if TabReportList is
' showing, rewrites the report. Values are stored either through InvoerString/InvoerDouble with a
' row number, or by UndoMakeCopy followed by a direct AllData assignment. Tab buttons close the
' preview panels before selecting a page of AppMain.TabControlProcess or calling a menu handler.
' Design buttons may insert a list entry, then call DesignNewImpellerSystem with a type code and
' bring the first right-hand tab forward.
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic.Devices
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Web.WebView2.WinForms
Imports Microsoft.Web.WebView2.Core
Imports System.Data.Common

Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

#Region " Code Process Flow Sheet"
#Disable Warning IDE1006 ' Naming Styles ==========================================================================

#End Region ' Code Process Flow Sheet

    ''' <summary>
    ''' Trimming both sides means whitespace-only edits are not changes: "Tank A " left after
    ''' focusing "Tank A" writes nothing. A real change goes to InvoerString with row 12, and the
    ''' report is rewritten only while its list tab is visible, so a hidden report is not rebuilt on
    ''' every edit.
    ''' </summary>
    Private Sub TB003customerlabel_leave(sender As Object, e As EventArgs) Handles CBcustomerlabel.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerString(sender, 12)
            If CStr(AppMain.TabControlRight.SelectedTab.Name) = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub
    ''' <summary>
    ''' oldinputtekst is one variable shared by every field here, so each Leave comparison is only
    ''' valid if this control's GotFocus was the last one to store it.
    ''' </summary>
    Private Sub TB003customerlabel_gotfocus(sender As Object, e As EventArgs) Handles CBcustomerlabel.GotFocus
        oldinputtekst = sender.Text    ' oldinputtekst is string
    End Sub
    ''' <summary>
    ''' Same flow as the customer label, stored through InvoerString in row 13.
    ''' </summary>
    Private Sub TB004designerlabel_leave(sender As Object, e As EventArgs) Handles CBdesignerlabel.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerString(sender, 13)
            If CStr(AppMain.TabControlRight.SelectedTab.Name) = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub
    Private Sub TB004designerlabel_gotfocus(sender As Object, e As EventArgs) Handles CBdesignerlabel.GotFocus
        oldinputtekst = sender.Text    ' oldinputtekst is string
    End Sub
    ''' <summary>
    ''' Same flow, row 14; the mixer label below uses row 15.
    ''' </summary>
    Private Sub Cbvessellabel_leave(sender As Object, e As EventArgs) Handles CBvessellabel.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerString(sender, 14)
            If CStr(AppMain.TabControlRight.SelectedTab.Name) = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub
    Private Sub Cbvessellabel_gotfocus(sender As Object, e As EventArgs) Handles CBvessellabel.GotFocus
        oldinputtekst = sender.Text    ' oldinputtekst is string
    End Sub
    Private Sub TB006mixerlabel_leave(sender As Object, e As EventArgs) Handles CBmixerlabel.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerString(sender, 15)
            If CStr(AppMain.TabControlRight.SelectedTab.Name) = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub
    Private Sub TB006mixerlabel_gotfocus(sender As Object, e As EventArgs) Handles CBmixerlabel.GotFocus
        oldinputtekst = sender.Text    ' oldinputtekst is string
    End Sub
    ''' <summary>
    ''' Closing the preview panels first keeps them from covering the process page that is selected
    ''' next.
    ''' </summary>
    Private Sub TgBaffles_Click(sender As Object, e As EventArgs) Handles TgBaffles.Click
        CloseAllPreviewPanels()
        AppMain.TabControlProcess.SelectedTab = TabBaffles2
    End Sub
    Private Sub TgThermalBtn_Click(sender As Object, e As EventArgs) Handles TgThermalBtn.Click
        ' Moving focus to TabControlProcess makes any text field that still has focus raise its
        ' Leave event, so a pending edit is committed before the page changes.
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        AppMain.TabControlProcess.SelectedTab = TabHeat2
    End Sub
    Private Sub TgMechanical_Click(sender As Object, e As EventArgs) Handles TgMechanical.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        AppMain.TabControlProcess.SelectedTab = TabMechanical
    End Sub
    Private Sub TgGasDispersionBtn_Click(sender As Object, e As EventArgs) Handles TgGasDispersionBtn.Click
        CloseAllPreviewPanels()
        AppMain.TabControlProcess.SelectedTab = TabGasFlow
    End Sub
    Private Sub TgHeatTxfrBtn_Click(sender As Object, e As EventArgs) Handles TgHeatTxfrBtn.Click
        CloseAllPreviewPanels()
        ' Layout of the form is suspended while the page is switched, and ResumeLayout(True) then
        ' does the deferred layout in one pass.
        Me.SuspendLayout()
        AppMain.TabControlProcess.SelectedTab = TabThermal
        Me.ResumeLayout(True)
    End Sub
    Private Sub TgSolidsSuspensionBTn_Click(sender As Object, e As EventArgs) Handles TgSolidsSuspensionBTn.Click
        CloseAllPreviewPanels()
        AppMain.TabControlProcess.SelectedTab = TabSolids
    End Sub
    Private Sub TgBtnParticleSize_Click(sender As Object, e As EventArgs) Handles TgBtnParticleSize.Click
        CloseAllPreviewPanels()
        AppMain.TabControlProcess.SelectedTab = TabParticleSize
    End Sub
    Private Sub TgBtnDraftTube_Click(sender As Object, e As EventArgs) Handles TgBtnDraftTube.Click
        CloseAllPreviewPanels()
        AppMain.TabControlProcess.SelectedTab = TabDraftTube2
    End Sub
    Private Sub TgStagesBtn_Click(sender As Object, e As EventArgs) Handles TgStagesBtn.Click
        CloseAllPreviewPanels()
        AppMain.TabControlProcess.SelectedTab = TabStages2
    End Sub
    Private Sub TgBtnFileOpen_Click(sender As Object, e As EventArgs) Handles TgBtnFileOpen.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        OpenProjectToolStripMenuItem_Click(sender, e)
        ' After a project is opened, an auto-scrolling AppMain is scrolled back to its top-left
        ' corner.
        If AppMain.AutoScroll = True Then AppMain.AutoScrollPosition = New Point(0, 0)
    End Sub
    Private Sub TgBtnSpeed_Click(sender As Object, e As EventArgs) Handles TgBtnSpeed.Click
        ' Row 1629 of the active design is set to False before each of the speed, resize and
        ' standard-speed actions, which then run through the matching menu handlers.
        AllData(1629, DsgnActive) = False
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        RPMToolStripMenuItem_Click(sender, e)
    End Sub
    Private Sub TgBtnResize_Click(sender As Object, e As EventArgs) Handles TgResize.Click
        AllData(1629, DsgnActive) = False
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        ResizeToolStripMenuItem_Click(sender, e)
    End Sub
    Private Sub TgBtnStandardSpeed_Click(sender As Object, e As EventArgs) Handles TgStandardSpeed.Click
        AllData(1629, DsgnActive) = False
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        RPMstandardToolStripMenuItem_Click(sender, e)
    End Sub
    Private Sub CbSolidsDissolution_gotfocus(sender As Object, e As EventArgs) Handles CbSolidsDissolution.GotFocus
        oldinputtekst = sender.Text    ' oldinputtekst is string
    End Sub
    Private Sub CbSolidsDissolution_leave(sender As Object, e As EventArgs) Handles CbSolidsDissolution.Leave
        newinputtekst = sender.Text    ' newinputtekst is string
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Contains is case-sensitive, so only text with "Not" stores False in row 1900; any
            ' other text, including "not", stores True. The solids form visibility is then
            ' refreshed and the design recalculated.
            If sender.text.contains("Not") Then AllData(1900, DsgnActive) = False Else AllData(1900, DsgnActive) = True
            VisibilitySolidsForm()
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub CbSolubilityValue_gotfocus(sender As Object, e As EventArgs) Handles CbSolubilityValue.GotFocus
        oldinputtekst = sender.Text    ' oldinputtekst is string
    End Sub
    Private Sub CbSolubilityValue_leave(sender As Object, e As EventArgs) Handles CbSolubilityValue.Leave
        newinputtekst = sender.Text    ' newinputtekst is string
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' The two preset names are turned into numeric text in the shared newinputtekst before
            ' InvoerDouble stores row 1211; plain numbers pass through unchanged.
            If newinputtekst.Contains("Salt-Water") Then newinputtekst = "0.26" Else If newinputtekst.Contains("Sugar-Water") Then newinputtekst = "0.67"
            InvoerDouble(sender, 1211)
            ' The stored fraction is capped at 1, so an entry of 1.5 is saved as 1, a 100%
            ' ceiling; values of 1 or below are kept.
            If ConvertDbl(AllData(1211, DsgnActive)) > 1 Then AllData(1211, DsgnActive) = 1     ' > 100%
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub CbSolidsDiffCvalue_gotfocus(sender As Object, e As EventArgs) Handles CbSolidsDiffCvalue.GotFocus
        oldinputtekst = sender.Text    ' oldinputtekst is string
    End Sub
    Private Sub CbSolidsDiffCvalue_leave(sender As Object, e As EventArgs) Handles CbSolidsDiffCvalue.Leave
        newinputtekst = sender.Text    ' newinputtekst is string
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Same preset handling as solubility, with numeric text for the two named systems,
            ' stored through InvoerDouble in row 1204.
            If newinputtekst.Contains("Salt-Water") Then newinputtekst = "1.49E-09" Else If newinputtekst.Contains("Sugar-Water") Then newinputtekst = "6.70E-10"
            InvoerDouble(sender, 1204)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TsSaveDesignList_Click(sender As Object, e As EventArgs) Handles TsSaveDesignList.Click
        CloseAllPreviewPanels()
        KMFileSaveDesignListAs()
        If AppMain.AutoScroll = True Then AppMain.AutoScrollPosition = New Point(0, 0)
    End Sub
    Private Sub TsSurfaceVortex_Click(sender As Object, e As EventArgs) Handles TsSurfaceVortex.Click
        CloseAllPreviewPanels()
        ' A list entry is inserted only while DsgnLast is below 134: at 133 one is added, at 134
        ' none is, and the new system with type code 7 is still built on DsgnActive.
        If DsgnLast < 134 Then LVinsertDesign(DsgnActive)
        DesignNewImpellerSystem(7, DsgnActive, 0)
        ' The first right-hand tab is selected unless the drawing or results tab is already
        ' showing, so either of those stays in view.
        If (AppMain.TabControlRight.SelectedTab.Name <> "TabDrawing") AndAlso (AppMain.TabControlRight.SelectedTab.Name <> "TabResults") Then AppMain.TabControlRight.SelectTab(0)
    End Sub
    Private Sub TsCounterflow_Click(sender As Object, e As EventArgs) Handles TsCounterflow.Click
        CloseAllPreviewPanels()
        If DsgnLast < 134 Then LVinsertDesign(DsgnActive)
        DesignNewImpellerSystem(17, DsgnActive, 0)
        ' Only this design button rewrites the report. When the report list is showing it is
        ' rewritten first, and the switch to tab 0 below still runs because TabReportList is
        ' neither of the two exempt tabs.
        If CStr(AppMain.TabControlRight.SelectedTab.Name) = "TabReportList" Then WriteReportFile(DsgnActive)
        If (AppMain.TabControlRight.SelectedTab.Name <> "TabDrawing") AndAlso (AppMain.TabControlRight.SelectedTab.Name <> "TabResults") Then AppMain.TabControlRight.SelectTab(0)
    End Sub
    Private Sub TsSuspension_Click(sender As Object, e As EventArgs) Handles TsSuspension.Click
        CloseAllPreviewPanels()
        If DsgnLast < 134 Then LVinsertDesign(DsgnActive)
        ' Row 31 is set to True before the suspension system, type code 8, is built.
        AllData(31, DsgnActive) = True  ' Close choice Suspension
        DesignNewImpellerSystem(8, DsgnActive, 0)
        If (AppMain.TabControlRight.SelectedTab.Name <> "TabDrawing") AndAlso (AppMain.TabControlRight.SelectedTab.Name <> "TabResults") Then AppMain.TabControlRight.SelectTab(0)
    End Sub
    Private Sub TsThreePhaseSystem_Click(sender As Object, e As EventArgs) Handles TsThreePhaseSystem.Click
        CloseAllPreviewPanels()
        If DsgnLast < 134 Then LVinsertDesign(DsgnActive)
        ' The three-phase system sets both rows 30 and 31 to True before building type code 9.
        AllData(30, DsgnActive) = True  ' Three Phase System
        AllData(31, DsgnActive) = True
        DesignNewImpellerSystem(9, DsgnActive, 0)
        If (AppMain.TabControlRight.SelectedTab.Name <> "TabDrawing") AndAlso (AppMain.TabControlRight.SelectedTab.Name <> "TabResults") Then AppMain.TabControlRight.SelectTab(0)  'bring the drawing to the front
    End Sub
    Private Sub TbVesselNote_Leave(sender As Object, e As EventArgs) Handles TbVesselNote.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            UndoMakeCopy()
            ' The note is assigned directly instead of through InvoerString, so the trimmed text
            ' goes into row 1223 exactly as typed; UndoMakeCopy runs first, while the row still
            ' holds the old value.
            AllData(1223, DsgnActive) = Trim(sender.text)
            If CStr(AppMain.TabControlRight.SelectedTab.Name) = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub
    Private Sub TbVesselNote_gotfocus(sender As Object, e As EventArgs) Handles TbVesselNote.GotFocus
        oldinputtekst = sender.Text    ' oldinputtekst is string
        ' Focusing the note also calls CloseVesselBottomAndHeadPanels with True, after the old
        ' text has been stored.
        CloseVesselBottomAndHeadPanels(True)
    End Sub
    ''' <summary>
    ''' Flanges 1 to 4 use rows 1228 to 1231 in order, each with the same UndoMakeCopy and
    ''' direct-assignment flow.
    ''' </summary>
    Private Sub CbFlange1_Leave(sender As Object, e As EventArgs) Handles CbFlange1.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            UndoMakeCopy()
            AllData(1228, DsgnActive) = Trim(sender.text)
            If CStr(AppMain.TabControlRight.SelectedTab.Name) = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub
    Private Sub CbFlange2_Leave(sender As Object, e As EventArgs) Handles CbFlange2.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            UndoMakeCopy()
            AllData(1229, DsgnActive) = Trim(sender.text)
            If CStr(AppMain.TabControlRight.SelectedTab.Name) = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub
    Private Sub CbFlange3_Leave(sender As Object, e As EventArgs) Handles CbFlange3.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            UndoMakeCopy()
            AllData(1230, DsgnActive) = Trim(sender.text)
            If CStr(AppMain.TabControlRight.SelectedTab.Name) = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub
    Private Sub CbFlange4_Leave(sender As Object, e As EventArgs) Handles CbFlange4.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            UndoMakeCopy()
            AllData(1231, DsgnActive) = Trim(sender.text)
            If CStr(AppMain.TabControlRight.SelectedTab.Name) = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub
    ''' <summary>
    ''' Drive notes 1 and 2 use rows 1224 and 1225, next to the vessel note in row 1223.
    ''' </summary>
    Private Sub TbDriveNote1_Leave(sender As Object, e As EventArgs) Handles TbDriveNote1.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            UndoMakeCopy()
            AllData(1224, DsgnActive) = Trim(sender.text)
            If CStr(AppMain.TabControlRight.SelectedTab.Name) = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub
    Private Sub TbDriveNote2_Leave(sender As Object, e As EventArgs) Handles TbDriveNote2.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            UndoMakeCopy()
            AllData(1225, DsgnActive) = Trim(sender.text)
            If CStr(AppMain.TabControlRight.SelectedTab.Name) = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub
    ''' <summary>
    ''' One handler serves drive notes 3 and 4. NumberInName takes the number from the sending
    ''' control, so note 3 goes to row 1226 and note 4 to row 1227, just below the flange rows
    ''' starting at 1228.
    ''' </summary>
    Private Sub TbDriveNote3_Leave(sender As Object, e As EventArgs) Handles TbDriveNote3.Leave, TbDriveNote4.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            UndoMakeCopy()
            ' The note of drive i is row 1223 + i.
            AllData(1223 + NumberInName(sender), DsgnActive) = Trim(sender.text)
            ' As in the other note handlers, the report is rewritten only while TabReportList is
            ' the selected right-hand tab.
            If CStr(AppMain.TabControlRight.SelectedTab.Name) = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub

End Class

#Enable Warning IDE1006 ' Naming Styles ==========================================================================
