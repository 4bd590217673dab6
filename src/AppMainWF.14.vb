' Handles focus and leave events for the impeller type, blade count and pump direction combo boxes
' on the main form. Each GotFocus handler stores the control's current text in the shared
' oldinputtekst, and the matching Leave handler compares the new text with it, so a change is only
' detected when focus arrives before it leaves. A changed type is written into AllData for the
' active design. The blade width is then recomputed, the dependent blade number and property lists
' are refilled, the form is read back into the data, and the design list is recalculated. Blade
' count and pump direction changes go through the generic integer or string input routines and
' then recalculate the active design.
Partial Public Class AppMainWF
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Commits a changed impeller type from the second type box to the shaft data of the active
  ''' design, and does nothing when the text is unchanged.
  ''' </summary>
  Sub CB052imptype2_leave(sender As Object, e As EventArgs) Handles CB052imptype2.Leave
    ' Skips work when the trimmed type text equals the saved text, and also when previews are on
    ' and the matching style box still holds the saved text; e.g. old "X" and new " X " trim to
    ' equal, so nothing is recalculated.
    If Not (PreviewImpellers And (Trim(CB042impstyle2.Text) = Trim(oldinputtekst))) _
      AndAlso Not (Trim(CB052imptype2.Text) = Trim(oldinputtekst)) Then
      ' The shaft index is one less than the box number, and it moves up by four when the impeller
      ' data is swapped, so this box then writes shaft 5.
      Dim shft As Integer = 1
      If ImpellerDataIsSwapped(DsgnActive) Then shft += 4 'update of on data in shaft 1
      ' The flag at index 1629 is reset on every accepted type change, before any of the refills
      ' or recalculation below.
      AllData(1629, DsgnActive) = False

      ' The trimmed text is kept for the viscous-default test below, while AllData receives the
      ' untrimmed box text.
      newinputtekst = CB052imptype2.Text.Trim
      AllData(233, DsgnActive) = CB052imptype2.Text
      AllData(241, DsgnActive) = ""
      SetImpellerShortname(shft, DsgnActive)

      ' Layout of the table and all four blade number boxes is held until the refills below
      ' finish, and it is resumed at the end of this block.
      AppMain.TlpImpellerForm.SuspendLayout()
      AppMain.CB061nrblades1.SuspendLayout()
      AppMain.CB062nrblades2.SuspendLayout()
      AppMain.CB063nrblades3.SuspendLayout()
      AppMain.CB064nrblades4.SuspendLayout()

      'copy calculation choices from other type, if possible
      If NeedsNewDefaultViscousImpeller(CB042impstyle2.Text, newinputtekst, oldinputtekst) Then InsertDefaultViscous(shft, DsgnActive)
      'enable or disable width was done on selection.
      If Not ImpBladeWidthFixed(shft, DsgnActive) Then
        ' A width that is not fixed becomes the default ratio times the impeller diameter, e.g.
        ' 0.2 × 0.5 = 0.1. The non-metric branch shows this as 0.1 / 0.0254 ≈ 3.94.
        SetImpellerBladeWidth(shft, DsgnActive, ImpBladeWidthDflt(shft, DsgnActive) * ImpD(shft, DsgnActive))
        If MetricUnits Then AppMain.TB092bladewidth2.Text = DecSepUI(PFNNoZero(ImpBladeWidth(shft, DsgnActive)))
        If Not MetricUnits Then AppMain.TB092bladewidth2.Text = DecSepUI(PFNNoZero(ImpBladeWidth(shft, DsgnActive) / 0.0254))
        ObjectEnable(AppMain.TB092bladewidth2, False, False)
      Else
        ' For a fixed width, the stored width text and the box are both emptied and the box is
        ' disabled.
        AllData(239, DsgnActive) = ""
        AppMain.TB092bladewidth2.Text = ""
        ObjectDisable(AppMain.TB092bladewidth2, False, False)
      End If
      'geometry limits are dependent:
      FillImpellerBladeNrList(2, True) 'if the style is changed after geometry, it is taken into account here.
      FillImpellerProperties(2) 'if the style is changed after geometry, it is taken into account here.
      ' Runs after the list refills so that the design data picks up the values they put on the
      ' form before the design list is recalculated.
      ReadImpellerDataFromForms(DsgnActive)
      DesignList.CalculateAndLVupdateAfterImpellerGraphicSelection(False)
      AppMain.CB061nrblades1.ResumeLayout(False)
      AppMain.CB062nrblades2.ResumeLayout(False)
      AppMain.CB063nrblades3.ResumeLayout(False)
      AppMain.CB064nrblades4.ResumeLayout(False)
      ' Only the outer table resumes with a layout pass; the blade boxes resume without one.
      AppMain.TlpImpellerForm.ResumeLayout(True)
    End If
  End Sub

  ''' <summary>
  ''' Records the text before editing for the leave handler. When previews are on and a style is
  ''' chosen, it fills the impeller graphic picker instead of using the plain drop-down.
  ''' </summary>
  Private Sub CB052imptype2_gotfocus(sender As Object, e As EventArgs) Handles CB052imptype2.GotFocus

    ' oldinputtekst is shared by every handler in this file, so only the text of the box focused
    ' last is kept.
    oldinputtekst = sender.Text.trim
    AppMain.CB051imptype1.SuspendLayout()
    AppMain.CB052imptype2.SuspendLayout()
    AppMain.CB053imptype3.SuspendLayout()
    AppMain.CB054imptype4.SuspendLayout()
    AppMain.TlpImpellerForm.SuspendLayout()
    Dim imptyp As String = ""

    imptyp = AppMain.CB042impstyle2.Text

    ' With previews off or no style chosen, the plain list shows up to 22 items, any open preview
    ' panels are closed, and layout is resumed before returning early.
    If (Not PreviewImpellers) Or (imptyp = "") Then
      AppMain.CB052imptype2.MaxDropDownItems = 22
      CloseAllPreviewPanels()
      AppMain.CB051imptype1.ResumeLayout()
      AppMain.CB052imptype2.ResumeLayout()
      AppMain.CB053imptype3.ResumeLayout()
      AppMain.CB054imptype4.ResumeLayout()
      AppMain.TlpImpellerForm.ResumeLayout(True)
      Exit Sub
    End If

    If PreviewImpellers Then
      If AppMain.RbImpellers58.Checked Then
        ' The graphic list index is the box number, plus four when RbImpellers58 is checked, so
        ' this box uses 2 or 6.
        FillImpellerGraphicDropdown(6, DsgnActive)
      Else
        FillImpellerGraphicDropdown(2, DsgnActive)
      End If
      ' Moving focus to the image table raises this box's Leave event while its text still matches
      ' oldinputtekst, so the leave handler does nothing yet.
      If AppMain.ImpImageTable.Visible Then AppMain.ImpImageTable.Focus()
    End If

    AppMain.CB051imptype1.ResumeLayout()
    AppMain.CB052imptype2.ResumeLayout()
    AppMain.CB053imptype3.ResumeLayout()
    AppMain.CB054imptype4.ResumeLayout()
    AppMain.TlpImpellerForm.ResumeLayout(True)
  End Sub

  ''' <summary>
  ''' Follows the same flow as the second-box handler, for the third box and AllData slots 251, 257
  ''' and 259.
  ''' </summary>
  Sub CB053imptype3_leave(sender As Object, e As EventArgs) Handles CB053imptype3.Leave
    If Not (PreviewImpellers And (Trim(CB043impstyle3.Text) = Trim(oldinputtekst))) _
      AndAlso Not (Trim(CB053imptype3.Text) = Trim(oldinputtekst)) Then

      Dim shft As Integer = 2 'if the type of Impeller is changed into a completely different type, recalculation of many values is required.
      ' With swapped data this gives shaft 2 + 4 = 6.
      If ImpellerDataIsSwapped(DsgnActive) Then shft += 4 'update of on data in shaft 2
      AllData(1629, DsgnActive) = False

      newinputtekst = CB053imptype3.Text.Trim
      AllData(251, DsgnActive) = CB053imptype3.Text
      AllData(259, DsgnActive) = ""
      SetImpellerShortname(shft, DsgnActive)

      AppMain.TlpImpellerForm.SuspendLayout()
      AppMain.CB061nrblades1.SuspendLayout()
      AppMain.CB062nrblades2.SuspendLayout()
      AppMain.CB063nrblades3.SuspendLayout()
      AppMain.CB064nrblades4.SuspendLayout()

      'copy calculation choices from other type, if possible
      If NeedsNewDefaultViscousImpeller(CB043impstyle3.Text, newinputtekst, oldinputtekst) Then InsertDefaultViscous(shft, DsgnActive)
      'enable or disable width was done on selection.
      If Not ImpBladeWidthFixed(shft, DsgnActive) Then
        ' Applies the same width rule as the second box, written to the third width box.
        SetImpellerBladeWidth(shft, DsgnActive, ImpBladeWidthDflt(shft, DsgnActive) * ImpD(shft, DsgnActive))
        If MetricUnits Then AppMain.TB093bladewidth3.Text = DecSepUI(PFNNoZero(ImpBladeWidth(shft, DsgnActive)))
        If Not MetricUnits Then AppMain.TB093bladewidth3.Text = DecSepUI(PFNNoZero(ImpBladeWidth(shft, DsgnActive) / 0.0254))
        ObjectEnable(AppMain.TB093bladewidth3, False, False)
      Else
        AllData(257, DsgnActive) = ""
        AppMain.TB093bladewidth3.Text = ""
        ObjectDisable(AppMain.TB093bladewidth3, False, False)
      End If
      'geometry limits are dependent:
      FillImpellerBladeNrList(3, True) 'if the style is changed after geometry, it is taken into account here.
      FillImpellerProperties(3) 'if the style is changed after geometry, it is taken into account here.
      ReadImpellerDataFromForms(DsgnActive)
      DesignList.CalculateAndLVupdateAfterImpellerGraphicSelection(False)
      AppMain.CB061nrblades1.ResumeLayout(False)
      AppMain.CB062nrblades2.ResumeLayout(False)
      AppMain.CB063nrblades3.ResumeLayout(False)
      AppMain.CB064nrblades4.ResumeLayout(False)
      AppMain.TlpImpellerForm.ResumeLayout(True)
    End If
  End Sub
  ''' <summary>
  ''' Mirrors the second box's focus handler, using graphic list 3 or 7.
  ''' </summary>
  Private Sub CB053imptype3_gotfocus(sender As Object, e As EventArgs) Handles CB053imptype3.GotFocus

    ' The text is stored untrimmed here, but the leave test trims both sides, so surrounding
    ' spaces still compare equal.
    oldinputtekst = sender.Text
    AppMain.CB051imptype1.SuspendLayout()
    AppMain.CB052imptype2.SuspendLayout()
    AppMain.CB053imptype3.SuspendLayout()
    AppMain.CB054imptype4.SuspendLayout()
    AppMain.TlpImpellerForm.SuspendLayout()
    Dim imptyp As String = ""
    imptyp = AppMain.CB043impstyle3.Text
    If (Not PreviewImpellers) Or (imptyp = "") Then
      AppMain.CB053imptype3.MaxDropDownItems = 22
      CloseAllPreviewPanels()
      AppMain.CB051imptype1.ResumeLayout()
      AppMain.CB052imptype2.ResumeLayout()
      AppMain.CB053imptype3.ResumeLayout()
      AppMain.CB054imptype4.ResumeLayout()
      AppMain.TlpImpellerForm.ResumeLayout(True)
      Exit Sub
    End If

    If PreviewImpellers Then
      If AppMain.RbImpellers58.Checked Then
        FillImpellerGraphicDropdown(7, DsgnActive)
      Else
        FillImpellerGraphicDropdown(3, DsgnActive)
      End If
      If AppMain.ImpImageTable.Visible Then AppMain.ImpImageTable.Focus()
    End If

    AppMain.CB051imptype1.ResumeLayout()
    AppMain.CB052imptype2.ResumeLayout()
    AppMain.CB053imptype3.ResumeLayout()
    AppMain.CB054imptype4.ResumeLayout()
    AppMain.TlpImpellerForm.ResumeLayout(True)

  End Sub
  ''' <summary>
  ''' Follows the same flow for the fourth type box, writing AllData slots 269, 275 and 277, with
  ''' shaft 3 or 7.
  ''' </summary>
  Sub CB054imptype4_leave(sender As Object, e As EventArgs) Handles CB054imptype4.Leave
    If Not (PreviewImpellers And (Trim(CB044impstyle4.Text) = Trim(oldinputtekst))) _
      AndAlso Not (Trim(CB054imptype4.Text) = Trim(oldinputtekst)) Then

      Dim shft As Integer = 3 'if the type of Impeller is changed into a completely different type, recalculation of many values is required.
      If ImpellerDataIsSwapped(DsgnActive) Then shft += 4 'update of on data in shaft 3
      AllData(1629, DsgnActive) = False
      ' newinputtekst is untrimmed here and is passed unchanged to the viscous-default test.
      newinputtekst = CB054imptype4.Text
      AllData(269, DsgnActive) = CB054imptype4.Text
      AllData(277, DsgnActive) = ""
      SetImpellerShortname(shft, DsgnActive)
      AppMain.TlpImpellerForm.SuspendLayout()
      AppMain.CB061nrblades1.SuspendLayout()
      AppMain.CB062nrblades2.SuspendLayout()
      AppMain.CB063nrblades3.SuspendLayout()
      AppMain.CB064nrblades4.SuspendLayout()
      'copy calculation choices from other type, if possible
      If NeedsNewDefaultViscousImpeller(CB044impstyle4.Text, newinputtekst, oldinputtekst) Then InsertDefaultViscous(shft, DsgnActive)
      'enable or disable width was done on selection.
      If Not ImpBladeWidthFixed(shft, DsgnActive) Then
        ' Applies the same width rule, written to the fourth width box.
        SetImpellerBladeWidth(shft, DsgnActive, ImpBladeWidthDflt(shft, DsgnActive) * ImpD(shft, DsgnActive))
        If MetricUnits Then AppMain.TB094bladewidth4.Text = DecSepUI(PFNNoZero(ImpBladeWidth(shft, DsgnActive)))
        If Not MetricUnits Then AppMain.TB094bladewidth4.Text = DecSepUI(PFNNoZero(ImpBladeWidth(shft, DsgnActive) / 0.0254))
        ObjectEnable(AppMain.TB094bladewidth4, False, False)
      Else
        AllData(275, DsgnActive) = ""
        AppMain.TB094bladewidth4.Text = ""
        ObjectDisable(AppMain.TB094bladewidth4, False, False)
      End If
      'geometry limits are dependent:
      FillImpellerBladeNrList(4, True) 'if the style is changed after geometry, it is taken into account here.
      FillImpellerProperties(4) 'if the style is changed after geometry, it is taken into account here.
      ReadImpellerDataFromForms(DsgnActive)
      DesignList.CalculateAndLVupdateAfterImpellerGraphicSelection(False)
      AppMain.CB061nrblades1.ResumeLayout(False)
      AppMain.CB062nrblades2.ResumeLayout(False)
      AppMain.CB063nrblades3.ResumeLayout(False)
      AppMain.CB064nrblades4.ResumeLayout(False)
      AppMain.TlpImpellerForm.ResumeLayout(True)
    End If
  End Sub

  ''' <summary>
  ''' Mirrors the second box's focus handler, using graphic list 4 or 8.
  ''' </summary>
  Private Sub CB054imptype4_gotfocus(sender As Object, e As EventArgs) Handles CB054imptype4.GotFocus
    oldinputtekst = sender.Text
    AppMain.CB051imptype1.SuspendLayout()
    AppMain.CB052imptype2.SuspendLayout()
    AppMain.CB053imptype3.SuspendLayout()
    AppMain.CB054imptype4.SuspendLayout()
    AppMain.TlpImpellerForm.SuspendLayout()
    Dim imptyp As String = ""
    imptyp = AppMain.CB044impstyle4.Text
    If (Not PreviewImpellers) Or (imptyp = "") Then
      AppMain.CB054imptype4.MaxDropDownItems = 22
      CloseAllPreviewPanels()
      AppMain.CB051imptype1.ResumeLayout()
      AppMain.CB052imptype2.ResumeLayout()
      AppMain.CB053imptype3.ResumeLayout()
      AppMain.CB054imptype4.ResumeLayout()
      AppMain.TlpImpellerForm.ResumeLayout(True)
      Exit Sub
    End If

    If PreviewImpellers Then
      If AppMain.RbImpellers58.Checked Then
        FillImpellerGraphicDropdown(8, DsgnActive)
      Else
        FillImpellerGraphicDropdown(4, DsgnActive)
      End If
      If AppMain.ImpImageTable.Visible Then AppMain.ImpImageTable.Focus()
    End If
    AppMain.CB051imptype1.ResumeLayout()
    AppMain.CB052imptype2.ResumeLayout()
    AppMain.CB053imptype3.ResumeLayout()
    AppMain.CB054imptype4.ResumeLayout()
    AppMain.TlpImpellerForm.ResumeLayout(True)
  End Sub
  ''' <summary>
  ''' Each blade count leave handler passes its box and a fixed index to InvoerInteger, then
  ''' recalculates the active design. The indices step by 18 from 216 to 270, the same stride as the
  ''' type slots 233, 251 and 269.
  ''' </summary>
  Private Sub CB061nrblades1_leave(sender As Object, e As EventArgs) Handles CB061nrblades1.Leave
    newinputtekst = sender.Text
    ' Only a real change, ignoring surrounding spaces, triggers parsing and recalculation.
    If Not (Trim(newinputtekst) = Trim(oldinputtekst)) Then
      InvoerInteger(sender, 216)
      DesignList.CalculateAndLVupdate(DsgnActive)
    End If

  End Sub
  ''' <summary>
  ''' Each blade count focus handler saves the old text and closes any graphic preview left open by
  ''' a type box.
  ''' </summary>
  Private Sub CB061nrblades1_gotfocus(sender As Object, e As EventArgs) Handles CB061nrblades1.GotFocus
    oldinputtekst = sender.Text
    CloseAllPreviewPanels()
  End Sub
  Private Sub CB062nrblades2_leave(sender As Object, e As EventArgs) Handles CB062nrblades2.Leave
    newinputtekst = sender.Text
    If Not (Trim(newinputtekst) = Trim(oldinputtekst)) Then
      InvoerInteger(sender, 234)
      DesignList.CalculateAndLVupdate(DsgnActive)
    End If
  End Sub
  Private Sub CB062nrblades2_gotfocus(sender As Object, e As EventArgs) Handles CB062nrblades2.GotFocus
    oldinputtekst = sender.Text
    CloseAllPreviewPanels()
  End Sub
  Private Sub CB063nrblades3_leave(sender As Object, e As EventArgs) Handles CB063nrblades3.Leave
    newinputtekst = sender.Text
    If Not (Trim(newinputtekst) = Trim(oldinputtekst)) Then
      InvoerInteger(sender, 252)
      DesignList.CalculateAndLVupdate(DsgnActive)
    End If
  End Sub
  Private Sub CB063nrblades3_gotfocus(sender As Object, e As EventArgs) Handles CB063nrblades3.GotFocus
    oldinputtekst = sender.Text
    CloseAllPreviewPanels()
  End Sub
  Private Sub CB064nrblades4_leave(sender As Object, e As EventArgs) Handles CB064nrblades4.Leave
    newinputtekst = sender.Text
    If Not (Trim(newinputtekst) = Trim(oldinputtekst)) Then
      InvoerInteger(sender, 270)
      DesignList.CalculateAndLVupdate(DsgnActive)
    End If
  End Sub
  Private Sub CB064nrblades4_gotfocus(sender As Object, e As EventArgs) Handles CB064nrblades4.GotFocus
    oldinputtekst = sender.Text
    CloseAllPreviewPanels()
  End Sub

  ''' <summary>
  ''' Pump direction goes through InvoerString with index 217, one above the first blade count
  ''' index, followed by the same recalculation.
  ''' </summary>
  Private Sub CB071pumpdir1_leave(sender As Object, e As EventArgs) Handles CB071pumpdir1.Leave
    newinputtekst = sender.Text
    If Not (Trim(newinputtekst) = Trim(oldinputtekst)) Then
      InvoerString(sender, 217)
      DesignList.CalculateAndLVupdate(DsgnActive)
    End If
  End Sub

  Private Sub CB071pumpdir1_gotfocus(sender As Object, e As EventArgs) Handles CB071pumpdir1.GotFocus
    ' Any exception while saving the text or closing previews is caught and dropped, so the focus
    ' change still completes.
    Try
      oldinputtekst = sender.Text
      CloseAllPreviewPanels()
    Catch ex As Exception

    End Try
  End Sub

End Class
