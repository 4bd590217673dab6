Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The trimmed text is compared with the value saved on GotFocus, so leaving without an edit
    ''' skips storing and recalculating.
    ''' </summary>
    Private Sub TbShaftoffbottom2_leave(sender As Object, e As EventArgs) Handles TbShaftoffbottom2.Leave
        newinputtekst = sender.Text
        If Trim$(newinputtekst) = Trim$(oldinputtekst) Then Exit Sub

        ' Only these two exact texts are stored as strings. Any other text, padded or differently
        ' cased, goes to the numeric path.
        If newinputtekst = "Automatic" Or newinputtekst = "Full Height" Then
            InvoerString(sender, 431)
        Else
            InvoerDouble(sender, 431)
        End If
        CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub TbShaftoffbottom2_gotfocus(sender As Object, e As EventArgs) Handles TbShaftoffbottom2.GotFocus
        ' oldinputtekst is one shared field that is overwritten by whichever control gained focus
        ' last. Leave must compare against it before any other control takes focus.
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbShaftoffbottom3_leave(sender As Object, e As EventArgs) Handles TbShaftoffbottom3.Leave
        newinputtekst = sender.Text
        If Trim$(newinputtekst) = Trim$(oldinputtekst) Then Exit Sub

        If newinputtekst = "Automatic" Or newinputtekst = "Full Height" Then
            InvoerString(sender, 451)
        Else
            InvoerDouble(sender, 451)
        End If
        CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub TbShaftoffbottom3_gotfocus(sender As Object, e As EventArgs) Handles TbShaftoffbottom3.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbShaftoffbottom4_leave(sender As Object, e As EventArgs) Handles TbShaftoffbottom4.Leave
        newinputtekst = sender.Text
        If Trim$(newinputtekst) = Trim$(oldinputtekst) Then Exit Sub

        If newinputtekst = "Automatic" Or newinputtekst = "Full Height" Then
            InvoerString(sender, 471)
        Else
            InvoerDouble(sender, 471)
        End If
        CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub TbShaftoffbottom4_gotfocus(sender As Object, e As EventArgs) Handles TbShaftoffbottom4.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub CB041impstyle1_leave(sender As Object, e As EventArgs) Handles CB041impstyle1.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        ' CStr(False) stores the text "False" in slot 1629.
        AllData(1629, DsgnActive) = CStr(False)

        ' Layout stays suspended while the style, lists and visibility change. The children resume
        ' without layout and the panel then lays out once with ResumeLayout(True).
        AppMain.TlpImpellerForm.SuspendLayout()
        AppMain.CB061nrblades1.SuspendLayout()
        AppMain.CB062nrblades2.SuspendLayout()
        AppMain.CB063nrblades3.SuspendLayout()
        AppMain.CB064nrblades4.SuspendLayout()

        ' Which one of the two slot ranges gets "1.0" depends on RbImpellers58: 1906 to 1909 when
        ' it is checked, 1902 to 1905 when not, one slot per impeller.
        If AppMain.RbImpellers58.Checked = True Then
            AllData(1906, DsgnActive) = "1.0"
        Else
            AllData(1902, DsgnActive) = "1.0"
        End If

        ' Style slots step by 18 per impeller: 214, 232, 250 and 268. For impeller 3 that is 214 +
        ' 2 × 18 = 250.
        InvoerString(sender, 214)
        ClearImpellerProperties(1)
        FillImpellerTypeList(1)
        ReadImpellerDataFromForms(DsgnActive)
        VisibilityImpellerFormWDatHub()
        CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)

        AppMain.CB061nrblades1.ResumeLayout(False)
        AppMain.CB062nrblades2.ResumeLayout(False)
        AppMain.CB063nrblades3.ResumeLayout(False)
        AppMain.CB064nrblades4.ResumeLayout(False)

        AppMain.TlpImpellerForm.ResumeLayout(True)
    End Sub

    Private Sub CB041impstyle1_gotfocus(sender As Object, e As EventArgs) Handles CB041impstyle1.GotFocus
        oldinputtekst = sender.Text
        ' Opening a style combo closes any open preview panel first.
        CloseAllPreviewPanels()
    End Sub

    Private Sub CB041impstyle2_leave(sender As Object, e As EventArgs) Handles CB042impstyle2.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        AllData(1629, DsgnActive) = CStr(False)

        AppMain.TlpImpellerForm.SuspendLayout()
        AppMain.CB061nrblades1.SuspendLayout()
        AppMain.CB062nrblades2.SuspendLayout()
        AppMain.CB063nrblades3.SuspendLayout()
        AppMain.CB064nrblades4.SuspendLayout()

        If AppMain.RbImpellers58.Checked = True Then
            AllData(1907, DsgnActive) = "1.0"
        Else
            AllData(1903, DsgnActive) = "1.0"
        End If

        InvoerString(sender, 232)
        ClearImpellerProperties(2)
        FillImpellerTypeList(2)
        ReadImpellerDataFromForms(DsgnActive)
        VisibilityImpellerFormWDatHub()
        CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)

        AppMain.CB061nrblades1.ResumeLayout(False)
        AppMain.CB062nrblades2.ResumeLayout(False)
        AppMain.CB063nrblades3.ResumeLayout(False)
        AppMain.CB064nrblades4.ResumeLayout(False)

        AppMain.TlpImpellerForm.ResumeLayout(True)
    End Sub

    Private Sub CB041impstyle2_gotfocus(sender As Object, e As EventArgs) Handles CB042impstyle2.GotFocus
        oldinputtekst = sender.Text
        CloseAllPreviewPanels()
    End Sub

    Private Sub CB043impstyle3_leave(sender As Object, e As EventArgs) Handles CB043impstyle3.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        AllData(1629, DsgnActive) = CStr(False)

        AppMain.TlpImpellerForm.SuspendLayout()
        AppMain.CB061nrblades1.SuspendLayout()
        AppMain.CB062nrblades2.SuspendLayout()
        AppMain.CB063nrblades3.SuspendLayout()
        AppMain.CB064nrblades4.SuspendLayout()

        If AppMain.RbImpellers58.Checked = True Then
            AllData(1908, DsgnActive) = "1.0"
        Else
            AllData(1904, DsgnActive) = "1.0"
        End If
        InvoerString(sender, 250)
        ClearImpellerProperties(3)
        FillImpellerTypeList(3)
        ReadImpellerDataFromForms(DsgnActive)
        VisibilityImpellerFormWDatHub()

        CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)
        AppMain.CB061nrblades1.ResumeLayout(False)
        AppMain.CB062nrblades2.ResumeLayout(False)
        AppMain.CB063nrblades3.ResumeLayout(False)
        AppMain.CB064nrblades4.ResumeLayout(False)

        AppMain.TlpImpellerForm.ResumeLayout(True)
    End Sub

    Private Sub CB043impstyle3_gotfocus(sender As Object, e As EventArgs) Handles CB043impstyle3.GotFocus
        oldinputtekst = sender.Text
        CloseAllPreviewPanels()
    End Sub

    Private Sub CB044impstyle4_leave(sender As Object, e As EventArgs) Handles CB044impstyle4.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        AllData(1629, DsgnActive) = CStr(False)

        AppMain.TlpImpellerForm.SuspendLayout()
        AppMain.CB061nrblades1.SuspendLayout()
        AppMain.CB062nrblades2.SuspendLayout()
        AppMain.CB063nrblades3.SuspendLayout()
        AppMain.CB064nrblades4.SuspendLayout()

        If AppMain.RbImpellers58.Checked = True Then
            AllData(1909, DsgnActive) = "1.0"
        Else
            AllData(1905, DsgnActive) = "1.0"
        End If
        InvoerString(sender, 268)
        ClearImpellerProperties(4)
        FillImpellerTypeList(4)
        ReadImpellerDataFromForms(DsgnActive)
        VisibilityImpellerFormWDatHub()
        CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)

        AppMain.CB061nrblades1.ResumeLayout(False)
        AppMain.CB062nrblades2.ResumeLayout(False)
        AppMain.CB063nrblades3.ResumeLayout(False)
        AppMain.CB064nrblades4.ResumeLayout(False)

        AppMain.TlpImpellerForm.ResumeLayout(True)
    End Sub

    Private Sub CB044impstyle4_gotfocus(sender As Object, e As EventArgs) Handles CB044impstyle4.GotFocus
        oldinputtekst = sender.Text
        CloseAllPreviewPanels()
    End Sub

    Private Sub CB051imptype1_clicked(sender As Object, e As EventArgs) Handles CB051imptype1.Click
        oldinputtekst = CB051imptype1.Text.Trim()

        If PreviewImpellers Then
            ' GotFocus does not fire again when the combo already has focus, so clicking reruns
            ' that logic to reopen the preview.
            CB051imptype1_gotfocus(sender, e)
        End If
    End Sub

    Private Sub CB052imptype2_clicked(sender As Object, e As EventArgs) Handles CB052imptype2.Click
        oldinputtekst = CB052imptype2.Text.Trim()

        If PreviewImpellers Then
            CB052imptype2_gotfocus(sender, e)
        End If
    End Sub

    Private Sub CB053imptype3_clicked(sender As Object, e As EventArgs) Handles CB053imptype3.Click
        oldinputtekst = CB053imptype3.Text.Trim()

        If PreviewImpellers Then
            CB053imptype3_gotfocus(sender, e)
        End If
    End Sub

    Private Sub CB054imptype4_clicked(sender As Object, e As EventArgs) Handles CB054imptype4.Click
        oldinputtekst = CB054imptype4.Text.Trim()

        If PreviewImpellers Then
            CB054imptype4_gotfocus(sender, e)
        End If
    End Sub

    Public Sub CB051imptype1_leave(sender As Object, e As EventArgs) Handles CB051imptype1.Leave
        If (PreviewImpellers And Trim(CB041impstyle1.Text) = Trim(oldinputtekst)) Then Exit Sub
        If Trim(CB051imptype1.Text) = Trim(oldinputtekst) Then Exit Sub

        Dim imp As Integer = 0
        ' The data index for impeller 1 is 0, or 4 when the impeller data is swapped. Every call
        ' below that takes imp uses that index.
        If ImpellerDataIsSwapped(DsgnActive) Then
            imp += 4
        End If

        AllData(1629, DsgnActive) = CStr(False)
        newinputtekst = CB051imptype1.Text
        ' Slot 215 receives the new type and slot 223 is emptied before the short name is derived.
        AllData(215, DsgnActive) = CB051imptype1.Text
        AllData(223, DsgnActive) = ""
        SetImpellerShortname(imp, DsgnActive)

        AppMain.TlpImpellerForm.SuspendLayout()
        AppMain.CB061nrblades1.SuspendLayout()
        AppMain.CB062nrblades2.SuspendLayout()
        AppMain.CB063nrblades3.SuspendLayout()
        AppMain.CB064nrblades4.SuspendLayout()

        If NeedsNewDefaultViscousImpeller(CB041impstyle1.Text, newinputtekst, oldinputtekst) Then
            InsertDefaultViscous(imp, DsgnActive)
        End If

        If Not ImpBladeWidthFixed(imp, DsgnActive) Then
            ' If ImpBladeWidthDflt is 0.2 and ImpD is 1.5, the width becomes 0.3. That value is
            ' shown as is in metric units and divided by 0.0254 otherwise, about 11.81.
            SetImpellerBladeWidth(imp, DsgnActive, ImpBladeWidthDflt(imp, DsgnActive) * ImpD(imp, DsgnActive))
            If MetricUnits Then
                AppMain.TB091bladewidth1.Text = DecSepUI(PFNNoZero(ImpBladeWidth(imp, DsgnActive)))
            Else
                AppMain.TB091bladewidth1.Text = DecSepUI(PFNNoZero(ImpBladeWidth(imp, DsgnActive) / 0.0254))
            End If
            ObjectEnable(AppMain.TB091bladewidth1, False, False)
        Else
            AllData(221, DsgnActive) = ""
            AppMain.TB091bladewidth1.Text = ""
            ObjectDisable(AppMain.TB091bladewidth1, False, False)
        End If

        ' The blade list and properties are refilled before ReadImpellerDataFromForms, so the data
        ' read back reflects the new type.
        FillImpellerBladeNrList(1, True)
        FillImpellerProperties(1)
        ReadImpellerDataFromForms(DsgnActive)

        CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)
        ' A second calculation pass follows the one that leaves the impeller form alone.
        CalculateAndLVupdateAfterImpellerGraphicSelection(False)

        AppMain.CB061nrblades1.ResumeLayout(False)
        AppMain.CB062nrblades2.ResumeLayout(False)
        AppMain.CB063nrblades3.ResumeLayout(False)
        AppMain.CB064nrblades4.ResumeLayout(False)

        AppMain.TlpImpellerForm.ResumeLayout(True)
    End Sub

    Private Sub CB051imptype1_gotfocus(sender As Object, e As EventArgs) Handles CB051imptype1.GotFocus
        oldinputtekst = CB051imptype1.Text.Trim()
        AppMain.CB051imptype1.SuspendLayout()
        AppMain.CB052imptype2.SuspendLayout()
        AppMain.CB053imptype3.SuspendLayout()
        AppMain.CB054imptype4.SuspendLayout()
        AppMain.TlpImpellerForm.SuspendLayout()

        Dim imptypetekst = AppMain.CB041impstyle1.Text

        ' With previews off or no style chosen, only the plain dropdown list is used.
        If Not PreviewImpellers Or imptypetekst = "" Then
            AppMain.CB051imptype1.MaxDropDownItems = 22
            CloseAllPreviewPanels()
            ' Every path out of this handler resumes all four combos and the panel, so each
            ' Suspend made above is matched.
            AppMain.CB051imptype1.ResumeLayout()
            AppMain.CB052imptype2.ResumeLayout()
            AppMain.CB053imptype3.ResumeLayout()
            AppMain.CB054imptype4.ResumeLayout()
            AppMain.TlpImpellerForm.ResumeLayout(True)
            Exit Sub
        End If

        If PreviewImpellers Then
            If AppMain.RbImpellers58.Checked Then
                ' Graphic dropdown group 5 is used when RbImpellers58 is checked, otherwise group
                ' 1.
                FillImpellerGraphicDropdown(5, DsgnActive)
            Else
                FillImpellerGraphicDropdown(1, DsgnActive)
            End If
            ' Focusing the table raises Leave on this combo. CB051imptype1_leave then finds the
            ' text equal to oldinputtekst, which was just set above, and exits without
            ' recalculating.
            If AppMain.ImpImageTable.Visible Then
                AppMain.ImpImageTable.Focus()
            End If
        End If
        AppMain.CB051imptype1.ResumeLayout()
        AppMain.CB052imptype2.ResumeLayout()
        AppMain.CB053imptype3.ResumeLayout()
        AppMain.CB054imptype4.ResumeLayout()
        AppMain.TlpImpellerForm.ResumeLayout(True)
    End Sub

End Class
