''' <summary>
''' Handles the quick agitator design panel by passing keyboard, button, picture and radio button
''' events on to shared helpers and to CalcDesignNewAgitator. Each impeller system has a picture box
''' and a radio button, and both controls' click handlers pass the same pair, so either control
''' gives the same selection handling. Clicks on frames, labels and the panel itself send a Tab so
''' focus moves on. The show-more button flips the shared ShowAll flag, resizes and redraws the
''' systems, and keeps its caption in step with that flag.
''' </summary>
Public Class PanelQuickAgitatorDesign

    '--------Form-events--------

    Private Sub FenviNoAgitator_keydown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter acts like Tab here: the arguments move forward, only to tab stops, into nested
        ' containers, and wrap from the last control back to the first.
        If e.KeyCode = Keys.Return Then
            ' Suppressing the key press keeps the Return keystroke from also reaching the focused
            ' control after focus has moved.
            e.SuppressKeyPress = True
            SelectNextControl(ActiveControl, True, True, True, True)
        End If
    End Sub

    '--------Buttons-click-events--------

    Private Sub BtnDesign_Clicked(sender As Object, e As EventArgs) Handles BtnQadDesign.Click
        ' The design calculation is done entirely by CalcDesignNewAgitator; this handler only
        ' triggers it.
        CalcDesignNewAgitator.DesignAgitator()
    End Sub

    Private Sub CbImpellerType_Leave(sender As Object, e As EventArgs) Handles CbImpellerType.Leave
        ' Reads Text through late binding on the untyped sender, which is the combo box being
        ' left, so the style check uses whatever text it holds at that moment.
        CheckAgitatorStyleRadioButtons(sender.text)
    End Sub

    '--------Impeller-System-Clicked-events--------

    Private Sub PbQuickA1_Clicked(sender As Object, e As EventArgs) Handles PbQuickA1.Click
        ' Every picture handler below passes its radio button first and its picture box second.
        ' Keep each pair identical to the one in the matching radio handler, or the two controls
        ' will select different systems.
        AgitatorPictureClicked(RbQuickA1, PbQuickA1)
    End Sub

    Private Sub PbQuickA2_Clicked(sender As Object, e As EventArgs) Handles PbQuickA2.Click
        AgitatorPictureClicked(RbQuickA2, PbQuickA2)
    End Sub

    Private Sub PbQuickA3_Clicked(sender As Object, e As EventArgs) Handles PbQuickA3.Click
        AgitatorPictureClicked(RbQuickA3, PbQuickA3)
    End Sub

    Private Sub PbQuickA4_Clicked(sender As Object, e As EventArgs) Handles PbQuickA4.Click
        AgitatorPictureClicked(RbQuickA4, PbQuickA4)
    End Sub

    Private Sub PbQuickA5_Clicked(sender As Object, e As EventArgs) Handles PbQuickA5.Click
        AgitatorPictureClicked(RbQuickA5, PbQuickA5)
    End Sub

    Private Sub PbQuickA6_Clicked(sender As Object, e As EventArgs) Handles PbQuickA6.Click
        AgitatorPictureClicked(RbQuickA6, PbQuickA6)
    End Sub

    Private Sub PbQuickA7_Clicked(sender As Object, e As EventArgs) Handles PbQuickA7.Click
        AgitatorPictureClicked(RbQuickA7, PbQuickA7)
    End Sub

    Private Sub PbQuickA8_Clicked(sender As Object, e As EventArgs) Handles PbQuickA8.Click
        AgitatorPictureClicked(RbQuickA8, PbQuickA8)
    End Sub

    Private Sub PbQuickA9_Clicked(sender As Object, e As EventArgs) Handles PbQuickA9.Click
        AgitatorPictureClicked(RbQuickA9, PbQuickA9)
    End Sub

    Private Sub PbQuickA10_Clicked(sender As Object, e As EventArgs) Handles PbQuickA10.Click
        AgitatorPictureClicked(RbQuickA10, PbQuickA10)
    End Sub

    Private Sub PbQuickWideHF_Clicked(sender As Object, e As EventArgs) Handles PbQuickWideHF.Click
        AgitatorPictureClicked(RbQuickWideHF, PbQuickWideHF)
    End Sub

    Private Sub PbQuickMagnetic_Clicked(sender As Object, e As EventArgs) Handles PbQuickMagnetic.Click
        AgitatorPictureClicked(RbQuickMagnetic, PbQuickMagnetic)
    End Sub

    Private Sub PbQuickSide_Clicked(sender As Object, e As EventArgs) Handles PbQuickSide.Click
        AgitatorPictureClicked(RbQuickSide, PbQuickSide)
    End Sub

    Private Sub PbQuickRS_Clicked(sender As Object, e As EventArgs) Handles PbQuickRS.Click
        AgitatorPictureClicked(RbQuickRS, PbQuickRS)
    End Sub

    Private Sub PbQuickCounterFlow_Clicked(sender As Object, e As EventArgs) Handles PbQuickCounterFlow.Click
        ' The radio button is spelled Counterflow and the picture CounterFlow; Visual Basic names
        ' are case-insensitive, but the control names must match the designer names exactly as
        ' written here.
        AgitatorPictureClicked(RbQuickCounterflow, PbQuickCounterFlow)
    End Sub

    Private Sub RbQuickA1_Clicked(sender As Object, e As EventArgs) Handles RbQuickA1.Click
        ' The radio handlers mirror the picture handlers with the same pairs, but call
        ' AgitatorRBClicked instead.
        AgitatorRBClicked(RbQuickA1, PbQuickA1)
    End Sub

    Private Sub RbQuickA2_Clicked(sender As Object, e As EventArgs) Handles RbQuickA2.Click
        AgitatorRBClicked(RbQuickA2, PbQuickA2)
    End Sub

    Private Sub RbQuickA3_Clicked(sender As Object, e As EventArgs) Handles RbQuickA3.Click
        AgitatorRBClicked(RbQuickA3, PbQuickA3)
    End Sub

    Private Sub RbQuickA4_Clicked(sender As Object, e As EventArgs) Handles RbQuickA4.Click
        AgitatorRBClicked(RbQuickA4, PbQuickA4)
    End Sub

    Private Sub RbQuickA5_Clicked(sender As Object, e As EventArgs) Handles RbQuickA5.Click
        AgitatorRBClicked(RbQuickA5, PbQuickA5)
    End Sub

    Private Sub RbQuickA6_Clicked(sender As Object, e As EventArgs) Handles RbQuickA6.Click
        AgitatorRBClicked(RbQuickA6, PbQuickA6)
    End Sub

    Private Sub RbQuickA7_Clicked(sender As Object, e As EventArgs) Handles RbQuickA7.Click
        AgitatorRBClicked(RbQuickA7, PbQuickA7)
    End Sub

    Private Sub RbQuickA8_Clicked(sender As Object, e As EventArgs) Handles RbQuickA8.Click
        AgitatorRBClicked(RbQuickA8, PbQuickA8)
    End Sub

    Private Sub RbQuickA9_Clicked(sender As Object, e As EventArgs) Handles RbQuickA9.Click
        AgitatorRBClicked(RbQuickA9, PbQuickA9)
    End Sub

    Private Sub RbQuickA10_Clicked(sender As Object, e As EventArgs) Handles RbQuickA10.Click
        AgitatorRBClicked(RbQuickA10, PbQuickA10)
    End Sub

    Private Sub RbQuickWideHF_Clicked(sender As Object, e As EventArgs) Handles RbQuickWideHF.Click
        AgitatorRBClicked(RbQuickWideHF, PbQuickWideHF)
    End Sub

    Private Sub RbQuickMagnetic_Clicked(sender As Object, e As EventArgs) Handles RbQuickMagnetic.Click
        AgitatorRBClicked(RbQuickMagnetic, PbQuickMagnetic)
    End Sub

    Private Sub RbQuickSide_Clicked(sender As Object, e As EventArgs) Handles RbQuickSide.Click
        AgitatorRBClicked(RbQuickSide, PbQuickSide)
    End Sub

    Private Sub RbQuickRS_Clicked(sender As Object, e As EventArgs) Handles RbQuickRS.Click
        AgitatorRBClicked(RbQuickRS, PbQuickRS)
    End Sub

    Private Sub RbQuickCounterflow_Clicked(sender As Object, e As EventArgs) Handles RbQuickCounterflow.Click
        AgitatorRBClicked(RbQuickCounterflow, PbQuickCounterFlow)
    End Sub


    '--------Cancel-Clicked--------

    Private Sub BtnQadCancel_Clicked(sender As Object, e As EventArgs) Handles BtnQadCancel.Click
        ' Cancel discards edits by refilling the forms from DsgnActive, and only then updates the
        ' baffle form's visibility.
        FillFormsFromAllData(DsgnActive)
        VisibilityBaffleForm()
    End Sub

    '--------TabIndex-clicks--------

    Private Sub FrameAgitator_Clicked(sender As Object, e As EventArgs) Handles FrameAgitator.Click
        ' The frame, group box, labels and panel take no focus of their own, so a click on them
        ' sends a Tab keystroke to move focus to the next control.
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub GbQadImpSystem_Clicked(sender As Object, e As EventArgs) Handles GbQadImpSystem.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub LblMinMscale_Clicked(sender As Object, e As EventArgs) Handles LblMinMscale.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub LblImpellerType_Clicked(sender As Object, e As EventArgs) Handles LblImpellerType.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub PanelQuickAgitatorDesign_Clicked(sender As Object, e As EventArgs) Handles Me.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub PbShowMoreSystems_Click(sender As Object, e As EventArgs) Handles BtnShowMoreSystems.Click
        ' The pump-direction option is saved and switched off while the panel is resized and
        ' redrawn, then put back at the end.
        AppMain.Cursor = Cursors.WaitCursor
        Dim DrawArrow As Boolean = AppMain.TsDrawPumpDirection.Checked
        AppMain.TsDrawPumpDirection.Checked = False
        ' Toggles ShowAll and sets the caption to match; the check further down relies on the
        ' caption, so the two strings must stay identical.
        If ShowAll = True Then
            ShowAll = False
            BtnShowMoreSystems.Text = "Show More Systems"
        Else
            ShowAll = True
            BtnShowMoreSystems.Text = "Show fewer Systems"
        End If
        ' The panel is sized for the new ShowAll state and repainted before the systems are drawn
        ' again.
        SizeAgitatorForm()
        Refresh()

        ' Layout is held back while the systems are drawn, and ResumeLayout(True) then applies all
        ' pending layout in one pass.
        SuspendLayout()
        DrawAgitatorSystemsSpecial()
        ResumeLayout(True)

        ' The caption reads "Show fewer Systems" only when ShowAll has just become True, so these
        ' five pictures are raised only in the expanded view. Each BringToFront puts its picture
        ' on top, so A8, raised last, ends up frontmost.
        If BtnShowMoreSystems.Text = "Show fewer Systems" Then
            PbQuickMagnetic.BringToFront()
            PbQuickSide.BringToFront()
            PbQuickA7.BringToFront()
            PbQuickA6.BringToFront()
            PbQuickA8.BringToFront()
        End If
        ' Restores the pump-direction option saved at the start, whatever its value was.
        AppMain.TsDrawPumpDirection.Checked = DrawArrow
        AppMain.Cursor = Cursors.Default
    End Sub

End Class
