' Event handlers for the vessel-shape and material combo boxes on the main form: bottom style,
' head style, vessel style, vessel material, wetted parts and sealing. Each GotFocus handler
' records the current text in oldinputtekst, closes picker group boxes, and in preview mode opens
' the matching picture picker with PbX_VesselClosePanels pinned to its corner. Each Leave handler
' compares the trimmed text with that baseline. Only on a change does it write the value into
' AllData through InvoerString and then recalculate. AllData is indexed by row number and the
' active design DsgnActive, and GotFocus must run before Leave so the baseline belongs to the
' current edit.
Imports Microsoft.VisualBasic.Logging
Imports System.Drawing.Printing
Imports Microsoft.Web.WebView2.WinForms

Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the bottom-style combo gets focus, and is also called by its Click handler in
    ''' preview mode. It closes any open head picker, refreshes the bottom and head volumes and
    ''' stores the baseline text. In preview mode it then opens the bottom picker that fits the
    ''' current vessel style.
    ''' </summary>
    Private Sub CB001bottomstyle_gotfocus(sender As Object, e As EventArgs) Handles CB001bottomstyle.GotFocus
        UndoWriteFile(False)
        UndoFromFile = False
        ' Layout is suspended here and resumed at the end with ResumeLayout(True), so the many
        ' Visible and Location changes below are laid out in one pass.
        AppMain.TabControlProcess.SuspendLayout()
        Call HideGrbVesselStyle()

        'close all head openings
        If AppMain.GrbTopHeadStyles.Visible Or AppMain.GrbTankHeadsRight.Visible Or AppMain.GrbHeadsRectangular.Visible Then AppMain.PbX_VesselClosePanels.Visible = False
        AppMain.GrbTopHeadStyles.Visible = False
        AppMain.GrbTankHeadsRight.Visible = False
        AppMain.GrbHeadsRectangular.Visible = False

        UpdateBottomVolume(DsgnActive)
        UpdateHeadVolume(DsgnActive)
        ' oldinputtekst is overwritten on every focus, so the next Leave compares against the text
        ' the combo had on entry.
        oldinputtekst = sender.Text
        Call BottomTopHeadDepthEnabling()
        AppMain.PbX_VesselClosePanels.SuspendLayout()
        If PreviewEquipment = True Then
            ' In preview mode the dropdown shows one item at a time while the picture panel is
            ' used; the non-preview branch restores 20.
            AppMain.CB001bottomstyle.MaxDropDownItems = 1
            Select Case AppMain.CB009vesselstyle.Text
                Case "Cylindrical", "Cylindrical - Multilevel", "Cylindrical - Conical"
                    'show the bottom and hide the top and head
                    AppMain.GrbBottomStyles.Visible = True
                    AppMain.GrbTankHeadsLeft.Visible = False
                    AppMain.GrbBottomsRectangular.Visible = False
                    ' Close button placement, shared by every branch: x is the group's right edge
                    ' minus 5 scaled pixels minus the button width, and y is the group's top plus
                    ' 14 scaled pixels. Example: X=100, Width=300, DispScale=1.5, button width 20
                    ' gives x = 400 - CInt(7.5) - 20 = 400 - 8 - 20 = 372, and y = Y + 21.
                    Dim x As Integer = AppMain.GrbBottomStyles.Location.X + AppMain.GrbBottomStyles.Width
                    Dim y As Integer = AppMain.GrbBottomStyles.Location.Y
                    x = x - CInt(5 * DispScale) - PbX_VesselClosePanels.Width
                    y = y + CInt(14 * DispScale)
                    AppMain.PbX_VesselClosePanels.Location = New Point(x, y)
                    AppMain.PbX_VesselClosePanels.Visible = True
                Case "Rectangular"
                    'show the bottom and hide the top and head
                    AppMain.GrbBottomStyles.Visible = False
                    AppMain.GrbTankHeadsLeft.Visible = False
                    AppMain.GrbBottomsRectangular.Visible = True
                    Dim x As Integer = AppMain.GrbBottomsRectangular.Location.X + AppMain.GrbBottomsRectangular.Width
                    Dim y As Integer = AppMain.GrbBottomsRectangular.Location.Y
                    x = x - CInt(5 * DispScale) - PbX_VesselClosePanels.Width
                    y = y + CInt(14 * DispScale)
                    AppMain.PbX_VesselClosePanels.Location = New Point(x, y)
                    AppMain.PbX_VesselClosePanels.Visible = True
                Case "Cylindrical - Horizontal"
                    'show the bottom and hide the top and head
                    AppMain.GrbBottomStyles.Visible = False
                    AppMain.GrbTankHeadsLeft.Visible = True
                    AppMain.GrbBottomsRectangular.Visible = False
                    Dim x As Integer = AppMain.GrbTankHeadsLeft.Location.X + AppMain.GrbTankHeadsLeft.Width
                    Dim y As Integer = AppMain.GrbTankHeadsLeft.Location.Y
                    x = x - CInt(5 * DispScale) - PbX_VesselClosePanels.Width
                    y = y + CInt(14 * DispScale)
                    AppMain.PbX_VesselClosePanels.Location = New Point(x, y)
                    AppMain.PbX_VesselClosePanels.Visible = True
                ' A vessel style text outside the listed names opens no bottom picker and hides
                ' the close button.
                Case Else
                    AppMain.GrbBottomStyles.Visible = False
                    AppMain.GrbTankHeadsLeft.Visible = False
                    AppMain.GrbBottomsRectangular.Visible = False
                    AppMain.PbX_VesselClosePanels.Visible = False
            End Select
            AppMain.GrbTopHeadStyles.Visible = False
            AppMain.GrbTankHeadsRight.Visible = False
            AppMain.GrbHeadsRectangular.Visible = False
            ' RbBottomAlias is keyed by rows 55 and 47 of the active design, and the item it
            ' returns is checked so the picker starts on the stored choice.
            RbBottomAlias(AllData(55, DsgnActive), AllData(47, DsgnActive)).checked = True
        Else
            AppMain.CB001bottomstyle.MaxDropDownItems = 20
            AppMain.GrbBottomStyles.Visible = False
            AppMain.GrbTopHeadStyles.Visible = False
            AppMain.GrbTankHeadsLeft.Visible = False
            AppMain.GrbTankHeadsRight.Visible = False
            AppMain.GrbBottomsRectangular.Visible = False
            AppMain.GrbHeadsRectangular.Visible = False
            AppMain.PbX_VesselClosePanels.Visible = False
        End If
        AppMain.TabControlProcess.ResumeLayout(True)
        ' BringToFront is applied only when the button is shown, keeping it above the group box it
        ' overlaps.
        If AppMain.PbX_VesselClosePanels.Visible Then AppMain.PbX_VesselClosePanels.BringToFront()
        AppMain.PbX_VesselClosePanels.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Click repeats the focus logic in preview mode, because GotFocus does not fire again when the
    ''' combo already has focus.
    ''' </summary>
    Private Sub CB001bottomstyle_clicked(sender As Object, e As EventArgs) Handles CB001bottomstyle.Click
        Call HideGrbVesselStyle()
        If PreviewEquipment = True Then CB001bottomstyle_gotfocus(sender, e)
    End Sub

    Private Sub CB002headstyle_clicked(sender As Object, e As EventArgs) Handles CB002headstyle.Click
        Call HideGrbVesselStyle()
        If PreviewEquipment = True Then CB002headstyle_gotfocus(sender, e)
    End Sub

    ''' <summary>
    ''' Row 58 always receives the combo text, even when nothing changed. The update chain runs only
    ''' when the trimmed text differs from the baseline and preview mode is off. For example,
    ''' baseline "AB" and new text " AB " compare equal after Trim, so nothing is recalculated.
    ''' </summary>
    Private Sub CB002headstyle_leave(sender As Object, e As EventArgs) Handles CB002headstyle.Leave
        newinputtekst = sender.Text
        AllData(58, DsgnActive) = sender.text
        If Not (Trim(newinputtekst) = Trim(oldinputtekst) Or PreviewEquipment) Then
            'onnodig herhaalde invoer voorkomen
            'door de oldinputtext envoudig te maken kan de cb002headstyle.leave niet meerdere keren gebeuren als de gebruiker deze via de form meerdere malen activeert...
            InvoerString(sender, 58)
            ' Head volume is updated before the total volume is displayed and before the full
            ' recalculation, so both use the new head.
            UpdateHeadVolume(DsgnActive)
            DisplayTotalVolume()
            CalculateAndLVupdate(DsgnActive)
            oldinputtekst = ""
            UndoSetToFile()
        End If
    End Sub

    ''' <summary>
    ''' Head-style counterpart of the bottom focus handler. It always hides the close button first,
    ''' and it also runs CalculateAll and FillFormsFromAllData before the panels are arranged, so
    ''' the form is refreshed from AllData on every focus.
    ''' </summary>
    Private Sub CB002headstyle_gotfocus(sender As Object, e As EventArgs) Handles CB002headstyle.GotFocus
        UndoWriteFile(False)
        UndoFromFile = False
        AppMain.TabControlProcess.SuspendLayout()
        Call HideGrbVesselStyle()

        'close all bottom openings
        If AppMain.GrbBottomStyles.Visible Or AppMain.GrbTankHeadsLeft.Visible Or AppMain.GrbBottomsRectangular.Visible Then AppMain.PbX_VesselClosePanels.Visible = False
        AppMain.GrbBottomStyles.Visible = False
        AppMain.GrbTankHeadsLeft.Visible = False
        AppMain.GrbBottomsRectangular.Visible = False
        AppMain.PbX_VesselClosePanels.Visible = False

        UpdateBottomVolume(DsgnActive)
        UpdateHeadVolume(DsgnActive)
        ' The baseline is taken before CalculateAll and FillFormsFromAllData run, so it holds the
        ' text the combo had when focus arrived.
        oldinputtekst = sender.Text 'oldinputtext overschrijven onafhankelijk of input hierboven behoort te gebeuren of niet
        BottomTopHeadDepthEnabling()
        CalculateAll(DsgnActive)
        FillFormsFromAllData(DsgnActive)
        AppMain.PbX_VesselClosePanels.SuspendLayout()
        If PreviewEquipment = True Then
            AppMain.CB002headstyle.MaxDropDownItems = 1
            Select Case AppMain.CB009vesselstyle.Text
                Case "Cylindrical", "Cylindrical - Multilevel", "Cylindrical - Conical"
                    'show the head and hide the bottom
                    AppMain.GrbTopHeadStyles.Visible = True
                    AppMain.GrbTankHeadsRight.Visible = False
                    AppMain.GrbHeadsRectangular.Visible = False
                    Dim x As Integer = AppMain.GrbTopHeadStyles.Location.X + AppMain.GrbTopHeadStyles.Width
                    Dim y As Integer = AppMain.GrbTopHeadStyles.Location.Y
                    x = x - CInt(5 * DispScale) - PbX_VesselClosePanels.Width
                    y = y + CInt(14 * DispScale)
                    AppMain.PbX_VesselClosePanels.Location = New Point(x, y)
                    AppMain.PbX_VesselClosePanels.Visible = True
                Case "Rectangular"
                    'show the head and hide the bottom
                    AppMain.GrbTopHeadStyles.Visible = False
                    AppMain.GrbTankHeadsRight.Visible = False
                    AppMain.GrbHeadsRectangular.Visible = True
                    Dim x As Integer = AppMain.GrbHeadsRectangular.Location.X + AppMain.GrbHeadsRectangular.Width
                    Dim y As Integer = AppMain.GrbHeadsRectangular.Location.Y
                    x = x - CInt(5 * DispScale) - PbX_VesselClosePanels.Width
                    y = y + CInt(14 * DispScale)
                    AppMain.PbX_VesselClosePanels.Location = New Point(x, y)
                    AppMain.PbX_VesselClosePanels.Visible = True
                Case "Cylindrical - Horizontal"
                    'show the head and hide the bottom
                    AppMain.GrbTopHeadStyles.Visible = False
                    AppMain.GrbTankHeadsRight.Visible = True
                    AppMain.GrbHeadsRectangular.Visible = False
                    Dim x As Integer = AppMain.GrbTankHeadsRight.Location.X + AppMain.GrbTankHeadsRight.Width
                    Dim y As Integer = AppMain.GrbTankHeadsRight.Location.Y
                    x = x - CInt(5 * DispScale) - PbX_VesselClosePanels.Width
                    y = y + CInt(14 * DispScale)
                    AppMain.PbX_VesselClosePanels.Location = New Point(x, y)
                    AppMain.PbX_VesselClosePanels.Visible = True
                Case Else
                    AppMain.GrbTopHeadStyles.Visible = False
                    AppMain.GrbTankHeadsRight.Visible = False
                    AppMain.GrbHeadsRectangular.Visible = False
                    AppMain.PbX_VesselClosePanels.Visible = False
            End Select
            AppMain.GrbBottomStyles.Visible = False
            AppMain.GrbTankHeadsLeft.Visible = False
            AppMain.GrbBottomsRectangular.Visible = False
            ' RbTopHeadAlias is keyed by row 58, which the Leave handler fills from this combo,
            ' and by row 47, the vessel style.
            RbTopHeadAlias(AllData(58, DsgnActive), AllData(47, DsgnActive)).checked = True
        Else
            AppMain.CB002headstyle.MaxDropDownItems = 20
            AppMain.GrbBottomStyles.Visible = False
            AppMain.GrbTopHeadStyles.Visible = False
            AppMain.GrbTankHeadsLeft.Visible = False
            AppMain.GrbTankHeadsRight.Visible = False
            AppMain.GrbBottomsRectangular.Visible = False
            AppMain.GrbHeadsRectangular.Visible = False
            AppMain.PbX_VesselClosePanels.Visible = False
        End If
        AppMain.TabControlProcess.ResumeLayout(True)
        If AppMain.PbX_VesselClosePanels.Visible Then AppMain.PbX_VesselClosePanels.BringToFront()
        AppMain.PbX_VesselClosePanels.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Row 47 takes the combo text and is mirrored into row 34 before the comparison, so both rows
    ''' hold the text even when nothing changed.
    ''' </summary>
    Private Sub CB009vesselstyle_leave(sender As Object, e As EventArgs) Handles CB009vesselstyle.Leave
        newinputtekst = sender.Text
        'invulling opvangen van directe invoer via een macro
        AllData(47, DsgnActive) = sender.text
        AllData(34, DsgnActive) = AllData(47, DsgnActive)
        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            'onnodig herhaalde invoer voorkomen
            'door de oldinputtext eenvoudig te maken kan de CB009vesselstyle.leave niet meerdere keren gebeuren als de gebruiker deze via de form meerdere malen activeert...
            InvoerString(sender, 47)
            ' The mirror is repeated after InvoerString writes row 47, keeping row 34 equal to it
            ' for the calculations that follow.
            AllData(34, DsgnActive) = AllData(47, DsgnActive)
            DisplayTotalVolume()
            UpdateAfterVesselStyleChange()
            ' This recalculation variant is used after a vessel-style change, and it runs after
            ' UpdateAfterVesselStyleChange has adjusted the form.
            CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)
            UndoSetToFile()
        End If
    End Sub

    Private Sub CB009vesselstyle_gotfocus(sender As Object, e As EventArgs) Handles CB009vesselstyle.GotFocus
        Dim DropDownVanaf As Boolean = False
        UndoWriteFile(False)
        UndoFromFile = False
        ' Any open bottom or head panel is closed before the vessel style picker is considered.
        Call CloseVesselBottomAndHeadPanelWhenVesselStyleGetsFocus(True)
        AppMain.TabControlProcess.SuspendLayout()
        oldinputtekst = sender.Text
        If PreviewEquipment = True And DropDownVanaf = True Then
            UndoMakeCopy()
            CB009vesselstyle.MaxDropDownItems = 1
            ' The radio button is chosen from the stored row 47, not from the combo text. A value
            ' outside the five names leaves every button unchanged.
            Select Case AllData(47, DsgnActive)
                Case "Cylindrical"
                    RbCylindrical.Checked = True
                Case "Rectangular"
                    RbRectangular.Checked = True
                Case "Cylindrical - Conical"
                    RbConical.Checked = True
                Case "Cylindrical - Horizontal"
                    RbHorizontal.Checked = True
                Case "Cylindrical - Multilevel"
                    RbMultiLevel.Checked = True
            End Select
            'Show the vessel style group
            AppMain.GrbVesselStyle.Visible = True
            AppMain.TlpVesselStyle.Visible = True
            'Closure button (PbX_VesselClosePanels) moved to the vessel style group
            Dim x As Integer = AppMain.GrbVesselStyle.Location.X + AppMain.GrbVesselStyle.Width
            Dim y As Integer = AppMain.GrbVesselStyle.Location.Y
            x = x - CInt(5 * DispScale) - PbX_VesselClosePanels.Width
            y = y + CInt(14 * DispScale)
            AppMain.PbX_VesselClosePanels.Location = New Point(x, y)
            AppMain.PbX_VesselClosePanels.BringToFront()
            AppMain.PbX_VesselClosePanels.Visible = True
        Else
            AppMain.GrbVesselStyle.Visible = False
            AppMain.TlpVesselStyle.Visible = False
            AppMain.PbX_VesselClosePanels.Visible = False
            ' Outside the picker branch, the group, its layout panel and the close button are
            ' hidden, and the dropdown shows up to 10 items.
            CB009vesselstyle.MaxDropDownItems = 10  '....max number of items displayed at the same time
        End If
        AppMain.TabControlProcess.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' On a change, row 62 is written through InvoerString. Row 1107 then gets the string "True" or
    ''' "False" from CStr, showing whether the typed text matches an item in the material list, and
    ''' recalculation runs without redrawing.
    ''' </summary>
    Private Sub CB010vesselmaterial_leave(sender As Object, e As EventArgs) Handles CB010vesselmaterial.Leave
        newinputtekst = sender.Text
        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            InvoerString(sender, 62)
            AllData(1107, DsgnActive) = CStr(IsStandardVesselMaterial(sender.text))
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    ''' <summary>
    ''' Focus here closes the bottom and head panels and the vessel style group, refreshes both
    ''' volumes and stores the baseline.
    ''' </summary>
    Private Sub CB010vesselmaterial_gotfocus(sender As Object, e As EventArgs) Handles CB010vesselmaterial.GotFocus
        Call CloseVesselBottomAndHeadPanels(True)
        UpdateBottomVolume(DsgnActive)
        UpdateHeadVolume(DsgnActive)
        Call HideGrbVesselStyle()
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' Scans the material combo's items in order and returns True on the first item equal to
    ''' MatName. An empty list gives LstItemsC = -1, so the loop never runs and the result is False.
    ''' Any exception while comparing also returns False.
    ''' </summary>
    Public Function IsStandardVesselMaterial(MatName As String) As Boolean
        Dim LstItemsC As Integer = AppMain.CB010vesselmaterial.Items.Count - 1
        Dim I As Integer
        IsStandardVesselMaterial = False
        Try
            For I = 0 To LstItemsC
                If AppMain.CB010vesselmaterial.Items(I) = MatName Then
                    IsStandardVesselMaterial = True
                    Exit For
                End If
            Next
        Catch
            IsStandardVesselMaterial = False
        End Try
    End Function

    ''' <summary>
    ''' Wetted-parts edits go to row 41. SetStandardShaftMaterialProperties runs before
    ''' CalculateAndLVupdate, so the recalculation uses whatever it sets.
    ''' </summary>
    Private Sub CbWettedPartsVesselTab_leave(sender As Object, e As EventArgs) Handles CbWettedPartsVesselTab.Leave
        newinputtekst = sender.Text
        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            'onnodig herhaalde invoer voorkomen
            'door de oldinputtext eenvoudig te maken kan de TankTabMaterial_leave niet meerdere keren gebeuren als de gebruiker deze via de form meerdere malen activeert...
            InvoerString(sender, 41)
            SetStandardShaftMaterialProperties(DsgnActive)
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub

    ''' <summary>
    ''' One GotFocus handler serves both the wetted-parts and sealing combos, so both share the same
    ''' oldinputtekst baseline.
    ''' </summary>
    Private Sub CbWettedPartsVesselTab_gotfocus(sender As Object, e As EventArgs) Handles CbWettedPartsVesselTab.GotFocus, CbSealingVesselTab.GotFocus
        oldinputtekst = sender.Text
        Call CloseVesselBottomAndHeadPanels(True)
        HideGrbVesselStyle()
    End Sub

    Private Sub CbSealingVesselTab_leave(sender As Object, e As EventArgs) Handles CbSealingVesselTab.Leave
        newinputtekst = sender.Text
        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            ' Sealing edits go to row 39, and on a change row 1474 is set to the same value
            ' straight after.
            InvoerString(sender, 39)
            ' Row 39 and drive 1's sealing row 1474 must agree.
            AllData(1474, DsgnActive) = AllData(39, DsgnActive)
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub

    ''' <summary>
    ''' Acts when the wetted-material dropdown closes after a user choice, not during programmatic
    ''' input, once startup has finished and launch succeeded, and only on the TabMechanical tab. A
    ''' TAB key is then sent to move focus off the combo, and any exception from SendKeys is
    ''' ignored.
    ''' </summary>
    Private Sub CB008wettedmaterial_DropDownClosed(sender As Object, e As EventArgs) Handles CB008wettedmaterial.DropDownClosed
        'We willen juist de actie voor het sluiten van het dropdown menu gebruiken.
        If Not InputValuesAreBeingSetProgrammatically Then
            ' Not (Starting Or Not SuccessfulLaunch) equals Not Starting And SuccessfulLaunch, so
            ' both conditions must hold.
            If Not (Starting Or Not SuccessfulLaunch) Then
                If AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then
                    Try
                        SendKeys.Send("{TAB}") 'This does the trick (activates input field (click event does not work) and fills the combobox...
                    Catch ex As Exception

                    End Try
                End If
            End If
        End If
    End Sub

End Class
