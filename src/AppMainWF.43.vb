' Event handlers on the main form that write edits from the impeller and solids inputs into the
' active design's stored data and then recalculate that design's row in the design list. Each
' input records its text into the shared field oldinputtekst on GotFocus. On Leave it compares the
' trimmed text with that baseline and writes only when the text changed, so GotFocus must fire
' before Leave on the same control. The impeller slot comes from RbImpellers58: slots 4 to 7 when
' it is checked, otherwise 0 to 3. The remaining handlers apply dropdown choices, open the
' batch-mode guide, and switch the zoom level.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.ComponentModel.Com2Interop
Imports System.Windows.Input
Imports Microsoft.VisualBasic.FileIO
Imports System.Windows.Forms.ComponentModel.Com2Interop.ActiveX
Imports Microsoft.Web.WebView2.Core

Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the Nq adjustment for the fourth shown impeller, which is slot 7 when RbImpellers58
    ''' is checked and slot 3 otherwise. The trimmed comparison means "1.5 " against a stored "1.5"
    ''' counts as unchanged, so nothing is written and nothing is recalculated.
    ''' </summary>
    Private Sub TbAdjustNq4_leave(sender As Object, e As EventArgs) Handles TbAdjustNq4.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then

            Dim ImpellerNumber As Integer

            If AppMain.RbImpellers58.Checked Then
                ImpellerNumber = 7
            Else
                ImpellerNumber = 3
            End If

            'specification values are stored as strings
            SetImpellerCustomNqAdjustment(ImpellerNumber, DsgnActive, newinputtekst)

            'udate the tab values and the list view columns, then update the design list view
            'since only 1 row has changed now, we will only update 1 row in the list view
            DesignList.CalculateAndLVupdate(DsgnActive)
        End If

    End Sub

    ''' <summary>
    ''' oldinputtekst is one field shared by every input in this file, so each Leave compares
    ''' against the text of whichever control most recently received focus.
    ''' </summary>
    Private Sub TbAdjustNq4_GotFocus(sender As Object, e As EventArgs) Handles TbAdjustNq4.GotFocus

        'store the present value
        oldinputtekst = (sender.text)

    End Sub

    ''' <summary>
    ''' Writes the first Pg/Pu specified value: slot 4 when RbImpellers58 is checked, otherwise slot
    ''' 0. The second, third and fourth boxes below repeat this pattern with slots 5/1, 6/2 and 7/3.
    ''' </summary>
    Private Sub TbActualPgPu1_leave(sender As Object, e As EventArgs) Handles TbActualPgPu1.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then

            Dim ImpellerNumber As Integer

            If AppMainCODE.AppMain.RbImpellers58.Checked Then
                ImpellerNumber = 4
            Else
                ImpellerNumber = 0
            End If

            'specification values are stored as strings
            SetImpellerPgPuSpecifiedValue(ImpellerNumber, DsgnActive, newinputtekst)

            'udate the tab values and the list view columns, then update the design list view
            'since only 1 row has changed now, we will only update 1 row in the list view
            DesignList.CalculateAndLVupdate(DsgnActive)
        End If

    End Sub

    Private Sub TbActualPgPu1_GotFocus(sender As Object, e As EventArgs) Handles TbActualPgPu1.GotFocus

        'store the present value
        oldinputtekst = (sender.text)

    End Sub

    ''' <summary>
    ''' Second box: writes slot 5 when RbImpellers58 is checked, or slot 1 otherwise, and only when
    ''' the trimmed text differs from the GotFocus baseline.
    ''' </summary>
    Private Sub TbActualPgPu2_leave(sender As Object, e As EventArgs) Handles TbActualPgPu2.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then

            Dim ImpellerNumber As Integer

            If AppMainCODE.AppMain.RbImpellers58.Checked Then
                ImpellerNumber = 5
            Else
                ImpellerNumber = 1
            End If

            'specification values are stored as strings
            SetImpellerPgPuSpecifiedValue(ImpellerNumber, DsgnActive, newinputtekst)

            'udate the tab values and the list view columns, then update the design list view
            'since only 1 row has changed now, we will only update 1 row in the list view
            DesignList.CalculateAndLVupdate(DsgnActive)
        End If

    End Sub

    Private Sub TbActualPgPu2_GotFocus(sender As Object, e As EventArgs) Handles TbActualPgPu2.GotFocus

        'store the present value
        oldinputtekst = (sender.text)

    End Sub

    ''' <summary>
    ''' Third box: writes slot 6 when RbImpellers58 is checked, or slot 2 otherwise.
    ''' </summary>
    Private Sub TbActualPgPu3_leave(sender As Object, e As EventArgs) Handles TbActualPgPu3.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then

            Dim ImpellerNumber As Integer

            If AppMainCODE.AppMain.RbImpellers58.Checked Then
                ImpellerNumber = 6
            Else
                ImpellerNumber = 2
            End If

            'specification values are stored as strings
            SetImpellerPgPuSpecifiedValue(ImpellerNumber, DsgnActive, newinputtekst)

            'udate the tab values and the list view columns, then update the design list view
            'since only 1 row has changed now, we will only update 1 row in the list view
            DesignList.CalculateAndLVupdate(DsgnActive)
        End If

    End Sub

    ''' <summary>
    ''' Sets the baseline that TbActualPgPu3_leave compares against.
    ''' </summary>
    Private Sub TbActualPgPu3_GotFocus(sender As Object, e As EventArgs) Handles TbActualPgPu3.GotFocus

        oldinputtekst = (sender.text)

    End Sub

    ''' <summary>
    ''' Fourth box: writes slot 7 when RbImpellers58 is checked, or slot 3 otherwise.
    ''' </summary>
    Private Sub TbActualPgPu4_leave(sender As Object, e As EventArgs) Handles TbActualPgPu4.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then

            Dim ImpellerNumber As Integer

            If AppMainCODE.AppMain.RbImpellers58.Checked Then
                ImpellerNumber = 7
            Else
                ImpellerNumber = 3
            End If

            'specification values are stored as strings
            SetImpellerPgPuSpecifiedValue(ImpellerNumber, DsgnActive, newinputtekst)

            'udate the tab values and the list view columns, then update the design list view
            'since only 1 row has changed now, we will only update 1 row in the list view
            DesignList.CalculateAndLVupdate(DsgnActive)
        End If

    End Sub

    Private Sub TbActualPgPu4_GotFocus(sender As Object, e As EventArgs) Handles TbActualPgPu4.GotFocus

        oldinputtekst = (sender.text)

    End Sub

    ''' <summary>
    ''' Stores the combo's text as the calculate-or-specify choice for the first impeller, slot 4 or
    ''' 0. This handler also does the recalculation after a dropdown selection, because the Tab sent
    ''' by the DropDownClosed handler moves focus off the combo and raises this event.
    ''' </summary>
    Private Sub CbGassedPgPu1_leave(sender As Object, e As EventArgs) Handles CbGassedPgPu1.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then

            Dim ImpellerNumber As Integer

            If AppMainCODE.AppMain.RbImpellers58.Checked Then
                ImpellerNumber = 4
            Else
                ImpellerNumber = 0
            End If

            ' The raw combo text is passed on untrimmed, even though the change test above used
            ' trimmed text.
            SetImpellerPgPuCalculateOrSpecify(ImpellerNumber, DsgnActive, newinputtekst)
            DesignList.CalculateAndLVupdate(DsgnActive)
        End If

    End Sub

    Private Sub CbGassedPgPu1_GotFocus(sender As Object, e As EventArgs) Handles CbGassedPgPu1.GotFocus

        oldinputtekst = (sender.text)

    End Sub

    ''' <summary>
    ''' Second combo: uses slot 5 or 1 and follows the same change test and recalculation as the
    ''' first.
    ''' </summary>
    Private Sub CbGassedPgPu2_leave(sender As Object, e As EventArgs) Handles CbGassedPgPu2.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            Dim ImpellerNumber As Integer

            If AppMainCODE.AppMain.RbImpellers58.Checked Then
                ImpellerNumber = 5
            Else
                ImpellerNumber = 1
            End If

            SetImpellerPgPuCalculateOrSpecify(ImpellerNumber, DsgnActive, newinputtekst)
            DesignList.CalculateAndLVupdate(DsgnActive)
        End If

    End Sub

    Private Sub CbGassedPgPu2_GotFocus(sender As Object, e As EventArgs) Handles CbGassedPgPu2.GotFocus

        'store the present value in case there is a parsing exception
        oldinputtekst = (sender.text)

    End Sub

    ''' <summary>
    ''' Third combo: uses slot 6 or 2.
    ''' </summary>
    Private Sub CbGassedPgPu3_leave(sender As Object, e As EventArgs) Handles CbGassedPgPu3.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then

            Dim ImpellerNumber As Integer

            If AppMainCODE.AppMain.RbImpellers58.Checked Then
                ImpellerNumber = 6
            Else
                ImpellerNumber = 2
            End If

            SetImpellerPgPuCalculateOrSpecify(ImpellerNumber, DsgnActive, newinputtekst)
            DesignList.CalculateAndLVupdate(DsgnActive)
        End If

    End Sub

    Private Sub CbGassedPgPu3_GotFocus(sender As Object, e As EventArgs) Handles CbGassedPgPu3.GotFocus

        'store the present value in case there is a parsing exception
        oldinputtekst = (sender.text)

    End Sub

    ''' <summary>
    ''' Fourth combo: uses slot 7 or 3.
    ''' </summary>
    Private Sub CbGassedPgPu4_leave(sender As Object, e As EventArgs) Handles CbGassedPgPu4.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then

            Dim ImpellerNumber As Integer

            If AppMainCODE.AppMain.RbImpellers58.Checked Then
                ImpellerNumber = 7
            Else
                ImpellerNumber = 3
            End If

            SetImpellerPgPuCalculateOrSpecify(ImpellerNumber, DsgnActive, newinputtekst)
            DesignList.CalculateAndLVupdate(DsgnActive)
        End If

    End Sub

    Private Sub CbGassedPgPu4_GotFocus(sender As Object, e As EventArgs) Handles CbGassedPgPu4.GotFocus

        'store the present value in case there is a parsing exception
        oldinputtekst = (sender.text)

    End Sub

    ''' <summary>
    ''' This checkbox and CkCustomAdjustmentsImpTab both write AllData(2046, DsgnActive), so they
    ''' act as two views of one per-design flag. Checked is read in the Click handler, after the
    ''' click has toggled it, so the new state is the one stored.
    ''' </summary>
    Private Sub CkCustomAdjustmentsRequired_Clicked(sender As Object, e As EventArgs) Handles CkCustomAdjustmentsRequired.Click

        AllData(2046, DsgnActive) = sender.Checked
        DesignList.CalculateAndLVupdate(DsgnActive)

    End Sub


    ''' <summary>
    ''' Writes the same field as CkCustomAdjustmentsRequired. Whichever box was clicked last sets
    ''' the value.
    ''' </summary>
    Private Sub CkCustomAdjustmentsImpTab_Clicked(sender As Object, e As EventArgs) Handles CkCustomAdjustmentsImpTab.Click

        AllData(2046, DsgnActive) = sender.Checked
        DesignList.CalculateAndLVupdate(DsgnActive)

    End Sub

    ''' <summary>
    ''' The guards apply the choice only when a user closes the dropdown. The choice is skipped
    ''' during startup, after a failed launch, while values are being set in code, when another tab
    ''' is selected, or when the impeller tab does not hold focus.
    ''' </summary>
    Private Sub CbGassedPgPu1_DropDownClosed(sender As Object, e As EventArgs) Handles CbGassedPgPu1.DropDownClosed

        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name <> ("TabImpellers2") Then Exit Sub
        If Not TabImpellers2.ContainsFocus Then Exit Sub

        Try

            Dim ImpellerNumber As Integer

            If AppMain.RbImpellers58.Checked Then
                ImpellerNumber = 4
            Else
                ImpellerNumber = 0
            End If

            ' Stores the choice at once but does not recalculate. Recalculation waits for the
            ' Leave raised by the Tab below.
            SetImpellerPgPuCalculateOrSpecify(ImpellerNumber, DsgnActive, sender.text)

            ' Enables the actual Pg/Pu box only when "Specify" was picked and that box is visible.
            ' Any other choice leaves the box's state as it was here.
            If sender.selecteditem = "Specify" And TbActualPgPu1.Visible Then
                ObjectEnable(AppMain.TbActualPgPu1, False, False)
            End If
            ' Moves focus to the next control. That fires CbGassedPgPu1_leave, which compares
            ' against the GotFocus text and runs CalculateAndLVupdate.
            SendKeys.Send("{TAB}")

        Catch ex As Exception
            ' Any exception ends the handler silently, and the Tab is skipped when the failure
            ' happens before it.
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the first combo, using slot 5 or 1 and the second Pg/Pu box.
    ''' </summary>
    Private Sub CbGassedPgPu2_DropDownClosed(sender As Object, e As EventArgs) Handles CbGassedPgPu2.DropDownClosed

        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name <> ("TabImpellers2") Then Exit Sub
        If Not TabImpellers2.ContainsFocus Then Exit Sub

        Try
            Dim ImpellerNumber As Integer
            If AppMain.RbImpellers58.Checked Then
                ImpellerNumber = 5
            Else
                ImpellerNumber = 1
            End If

            SetImpellerPgPuCalculateOrSpecify(ImpellerNumber, DsgnActive, sender.text)

            If sender.selecteditem = "Specify" And TbActualPgPu2.Visible Then
                ObjectEnable(AppMain.TbActualPgPu2, False, False)
            End If

            SendKeys.Send("{TAB}")
        Catch
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Same flow, using slot 6 or 2 and the third Pg/Pu box.
    ''' </summary>
    Private Sub CbGassedPgPu3_DropDownClosed(sender As Object, e As EventArgs) Handles CbGassedPgPu3.DropDownClosed

        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name <> ("TabImpellers2") Then Exit Sub
        If Not TabImpellers2.ContainsFocus Then Exit Sub

        Try

            Dim ImpellerNumber As Integer
            If AppMain.RbImpellers58.Checked Then
                ImpellerNumber = 6
            Else
                ImpellerNumber = 2
            End If

            SetImpellerPgPuCalculateOrSpecify(ImpellerNumber, DsgnActive, sender.text)

            If sender.selecteditem = "Specify" And TbActualPgPu3.Visible Then
                ObjectEnable(AppMain.TbActualPgPu3, False, False)
            End If
            SendKeys.Send("{TAB}")

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Same flow, using slot 7 or 3 and the fourth Pg/Pu box.
    ''' </summary>
    Private Sub CbGassedPgPu4_DropDownClosed(sender As Object, e As EventArgs) Handles CbGassedPgPu4.DropDownClosed

        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name <> ("TabImpellers2") Then Exit Sub
        If Not TabImpellers2.ContainsFocus Then Exit Sub

        Try

            Dim ImpellerNumber As Integer
            If AppMain.RbImpellers58.Checked Then
                ImpellerNumber = 7
            Else
                ImpellerNumber = 3
            End If

            SetImpellerPgPuCalculateOrSpecify(ImpellerNumber, DsgnActive, sender.text)
            If sender.selecteditem = "Specify" And TbActualPgPu4.Visible Then
                ObjectEnable(AppMain.TbActualPgPu4, False, False)
            End If
            SendKeys.Send("{TAB}")

        Catch
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Changes to the slurry viscosity box are ignored while it is disabled. Blank or negative text
    ''' is reverted to the GotFocus text. For example, "-3" restores the previous entry and nothing
    ''' is recalculated.
    ''' </summary>
    Private Sub TbSlurryViscosity_leave(sender As Object, e As EventArgs) Handles TbSlurryViscosity.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then

            If sender.enabled = False Then Exit Sub
            If Trim(sender.text) = "" Or ConvertDbl(sender.text) < 0 Then
                ' newinputtekst is reset as well, so that the shared field matches what the box
                ' now shows.
                sender.Text = oldinputtekst
                newinputtekst = oldinputtekst
            Else

                ' InvoerDoubleLimit works from field 2048 with bounds 0 and 10000000000. The
                ' result is then copied from 2048 into 2049, so both fields hold the same value
                ' for the active design.
                InvoerDoubleLimit(sender, 2048, 0, 10000000000)
                AllData(2049, DsgnActive) = AllData(2048, DsgnActive)
                DesignList.CalculateAndLVupdate(DsgnActive)
            End If
        End If

    End Sub

    Private Sub TbSlurryViscosity_gotfocus(sender As Object, e As EventArgs) Handles TbSlurryViscosity.GotFocus

        'store the present value in case there is a parsing exception
        oldinputtekst = (sender.Text)

    End Sub

    ''' <summary>
    ''' Stores the trimmed method name in AllData(2047, DsgnActive). The viscosity box becomes
    ''' editable only for "Specify".
    ''' </summary>
    Private Sub CbSlurryViscosityMethod_leave(sender As Object, e As EventArgs) Handles CbSlurryViscosityMethod.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then

            AllData(2047, DsgnActive) = sender.text.trim

            ' Any value other than "Specify", including an empty one, disables the viscosity
            ' entry.
            Select Case AllData(2047, DsgnActive)
                Case "Specify"
                    ObjectEnable(AppMain.TbSlurryViscosity, False, False)
                Case Else
                    ObjectDisable(AppMain.TbSlurryViscosity, False, False)
            End Select

            ' Uses the NoDrawing recalculation variant, unlike the impeller handlers above.
            DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)
        End If

    End Sub

    Private Sub CbSlurryViscosityMethod_gotfocus(sender As Object, e As EventArgs) Handles CbSlurryViscosityMethod.GotFocus

        'store the present value in case there is a parsing exception
        oldinputtekst = (sender.Text)

    End Sub

    ''' <summary>
    ''' Only toggles the viscosity box and tabs away. The method itself is stored by
    ''' CbSlurryViscosityMethod_leave when the Tab moves focus. Unlike the impeller combos, this
    ''' handler has no ContainsFocus check, only the tab check.
    ''' </summary>
    Private Sub CbSlurryViscosityMethod_DropDownClosed(sender As Object, e As EventArgs) Handles CbSlurryViscosityMethod.DropDownClosed

        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name <> ("TabSolids") Then Exit Sub

        Try

            ' The check reads the control's own SelectedItem rather than sender, but both refer to
            ' the same combo.
            If CbSlurryViscosityMethod.SelectedItem = "Specify" Then
                ObjectEnable(AppMain.TbSlurryViscosity, False, False)
            Else
                ObjectDisable(AppMain.TbSlurryViscosity, False, False)
            End If
            SendKeys.Send("{TAB}")

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub FenviNoBatchModeMenu_Click(sender As Object, e As EventArgs) Handles FenviNoBatchModeMenu.Click

        'close all open preview windows because they have captions and may get confused with other windows captions while open
        CodePreviewImpellers.CloseAllPreviewPanels()

        Dim SoftwareFullName As String
        ' PathBatchModeGuide is opened as a document path, not as a program.
        SoftwareFullName = PathBatchModeGuide

        'open the guide with the program that is associated with its file type
        Try
            ' UseShellExecute lets the shell choose the program for the file type. A missing file
            ' or a missing association raises an exception, which is swallowed, so the user sees
            ' no message.
            Process.Start(New ProcessStartInfo(SoftwareFullName) With {.UseShellExecute = True})
        Catch ex As Exception
        End Try

        ' When the form scrolls, the view returns to its top-left corner.
        If AppMain.AutoScroll = True Then AppMain.AutoScrollPosition = New Point(0, 0)

    End Sub

    ''' <summary>
    ''' Acts as one item of a radio group. Clicking the item that is already checked returns early,
    ''' so it cannot be unchecked or rezoomed.
    ''' </summary>
    Private Sub TsZoom070_Click(sender As Object, e As EventArgs) Handles TsZoom070.Click

        If sender.checked = True Then Exit Sub

        SuspendLayout()
        ' Starting is forced to True during the zoom so that handlers guarded by it, such as the
        ' DropDownClosed ones, ignore events raised by the relayout. Restoring the saved value
        ' instead of False keeps Starting True if zoom runs during startup.
        Dim vorige As Boolean = Starting
        Starting = True
        sender.checked = True

        TsZoom080.Checked = False
        TsZoom100.Checked = False
        TsZoom125.Checked = False
        TsZoom150.Checked = False
        TsZoom180.Checked = False

        ZoomWindows(70)
        CenterAppMainWindow()
        ' Redraws the tank sketch for the active design at the new size, but only when
        ' DrawingVisible reports it shown.
        If DrawingVisible() = True Then
            DrawTankSketch(DsgnActive, 0)
        End If

        Starting = vorige
        ' ResumeLayout(True) performs the layout that was held back during the zoom, in one pass.
        ResumeLayout(True)
        AppMain.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same radio-group handling as the 70 percent item, at 80 percent. This handler does not
    ''' redraw the tank sketch.
    ''' </summary>
    Private Sub TsZoom080_Click(sender As Object, e As EventArgs) Handles TsZoom080.Click

        If sender.checked = True Then Exit Sub

        SuspendLayout()
        Dim vorige As Boolean = Starting
        Starting = True

        TsZoom070.Checked = False
        sender.checked = True
        TsZoom100.Checked = False
        TsZoom125.Checked = False
        TsZoom150.Checked = False
        TsZoom180.Checked = False

        ZoomWindows(80)
        CenterAppMainWindow()

        Starting = vorige
        ResumeLayout(True)
        AppMain.Cursor = Cursors.Default

    End Sub

End Class
