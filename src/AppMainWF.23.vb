' Event handlers on the main form that turn clicks and edits into string values in the shared
' AllData table, indexed by row and by the active design DsgnActive, and then refresh the screen.
' Many handlers follow one order: an undo snapshot, the write to AllData, a refresh of which input
' panels are visible, a recalculation through CalculateAndLVupdate or
' CalculateAndLVupdateNoDrawing, and a redraw of the tank sketch that happens only when
' DrawingVisible is true. Each text box has two handlers. A GotFocus handler stores its text in
' the shared oldinputtekst field, and a Leave handler writes the value back only when the trimmed
' text has changed. Menu items start new impeller systems, adjust motor load, switch tabs, copy or
' paste tab inputs and sort designs.
Partial Public Class AppMainWF
    Inherits Form

    'Deze Sub wordt aangeroepen als in formbodemstator de CK dblistdraftube wordt aangeklikt (via handels)
    ' Hierin wordt boven- en onderbodem getekend.
    Private Sub CK057dtstator_Clicked(sender As Object, e As EventArgs) Handles CK057dtstator.Click
        ' The snapshot is taken before row 375 changes, so undoing returns to the state from
        ' before this click.
        InterfaceUndoRedo.UndoMakeCopy()

        ' Boolean.ToString stores the words "True" or "False". The value goes into row 375 of the
        ' active design's column of AllData.
        AllData(375, DsgnActive) = AppMain.CK057dtstator.Checked.ToString
        ' Visibility is refreshed before the redraw, so the form fields match the new check state
        ' when the sketch is drawn.
        VisibilityDraftTubeForm()

        ' No recalculation runs in this handler. Only the sketch is redrawn, and only when
        ' DrawingVisible returns true.
        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
    End Sub

    ''' <summary>
    ''' The four stage-divider set handlers differ only in their checkbox and their row: 335, 342,
    ''' 349 and 356. These rows are seven apart, the same stride as the divider input rows below.
    ''' </summary>
    Private Sub CK041stagedivset1_Clicked(sender As Object, e As EventArgs) Handles CK041stagedivset1.Click
        InterfaceUndoRedo.UndoMakeCopy()

        AllData(335, DsgnActive) = AppMain.CK041stagedivset1.Checked.ToString
        VisibilityStageDividersForm()
        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
    End Sub

    Private Sub CK042stagedivset2_Clicked(sender As Object, e As EventArgs) Handles CK042stagedivset2.Click
        InterfaceUndoRedo.UndoMakeCopy()

        AllData(342, DsgnActive) = AppMain.CK042stagedivset2.Checked.ToString
        VisibilityStageDividersForm()
        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
    End Sub

    Private Sub CK043stagedivset3_Clicked(sender As Object, e As EventArgs) Handles CK043stagedivset3.Click
        InterfaceUndoRedo.UndoMakeCopy()

        AllData(349, DsgnActive) = AppMain.CK043stagedivset3.Checked.ToString
        VisibilityStageDividersForm()
        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
    End Sub

    Private Sub CK044stagedivset4_Clicked(sender As Object, e As EventArgs) Handles CK044stagedivset4.Click
        InterfaceUndoRedo.UndoMakeCopy()

        AllData(356, DsgnActive) = AppMain.CK044stagedivset4.Checked.ToString
        VisibilityStageDividersForm()
        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
    End Sub

    ''' <summary>
    ''' Records the text a box held on entry, in the shared oldinputtekst field that the Leave
    ''' handlers below compare against. The list includes the divider-count boxes TB271 to TB274,
    ''' whose Leave event goes to TBnrdividers_leave instead of DraftTubeAndStageDivider_leave.
    ''' </summary>
    Private Sub DraftTubeAndStageDivider_gotfocus(sender As Object, e As EventArgs) Handles TB411dtidtop1.GotFocus, TB412dtidtop2.GotFocus, TB413dtidtop3.GotFocus, TB414dtidtop4.GotFocus,
            TB421dtidbottom1.GotFocus, TB422dtidbottom2.GotFocus, TB423dtidbottom3.GotFocus, TB424dtidbottom4.GotFocus,
            TB431dtoffbottom1.GotFocus, TB432dtoffbottom2.GotFocus, TB433dtoffbottom3.GotFocus, TB434dtoffbottom4.GotFocus,
            TB441dtheight1.GotFocus, TB442dtheight2.GotFocus, TB443dtheight3.GotFocus, TB444dtheight4.GotFocus,
            TB451dtthickness1.GotFocus, TB452dtthickness2.GotFocus, TB453dtthickness3.GotFocus, TB454dtthickness4.GotFocus,
            TB480statoroffbottom.GotFocus, TB481statorheight.GotFocus, TB271nrdividers1.GotFocus, TB272nrdividers2.GotFocus,
            TB273nrdividers3.GotFocus, TB274nrdividers4.GotFocus, TB281dividerthickness1.GotFocus, TB282dividerthickness2.GotFocus,
            TB283dividerthickness3.GotFocus, TB284dividerthickness4.GotFocus, TB291dividerid1.GotFocus, TB292dividerid2.GotFocus,
            TB293dividerid3.GotFocus, TB294dividerid4.GotFocus, TB301dividerod1.GotFocus, TB302dividerod2.GotFocus,
            TB303dividerod3.GotFocus, TB304dividerod4.GotFocus, TB401dividerbottom1.GotFocus, TB402dividerbottom2.GotFocus,
            TB403dividerbottom3.GotFocus, TB404dividerbottom4.GotFocus, TB405dividerbottom5.GotFocus, TB402dividerbottom6.GotFocus,
            TB407dividerbottom7.GotFocus, TB408dividerbottom8.GotFocus
        ' sender is typed Object, so .Text is resolved by late binding at run time. Each control
        ' in the Handles list has a Text property.
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' Draft tube 1 uses 364-368 and the stator 376-377; tubes 2-4 start at 379, 385 and 391.
    ''' Stage divider set n uses 337-341 + 7 x (n - 1); the set-2 last off-bottom box is TB402dividerbottom6.
    ''' </summary>
    Private Sub DraftTubeAndStageDivider_leave(sender As Object, e As EventArgs) Handles TB411dtidtop1.Leave, TB412dtidtop2.Leave, TB413dtidtop3.Leave, TB414dtidtop4.Leave,
            TB421dtidbottom1.Leave, TB422dtidbottom2.Leave, TB423dtidbottom3.Leave, TB424dtidbottom4.Leave,
            TB431dtoffbottom1.Leave, TB432dtoffbottom2.Leave, TB433dtoffbottom3.Leave, TB434dtoffbottom4.Leave,
            TB441dtheight1.Leave, TB442dtheight2.Leave, TB443dtheight3.Leave, TB444dtheight4.Leave,
            TB451dtthickness1.Leave, TB452dtthickness2.Leave, TB453dtthickness3.Leave, TB454dtthickness4.Leave,
            TB480statoroffbottom.Leave, TB481statorheight.Leave, TB281dividerthickness1.Leave, TB282dividerthickness2.Leave,
            TB283dividerthickness3.Leave, TB284dividerthickness4.Leave, TB291dividerid1.Leave, TB292dividerid2.Leave,
            TB293dividerid3.Leave, TB294dividerid4.Leave, TB301dividerod1.Leave, TB302dividerod2.Leave,
            TB303dividerod3.Leave, TB304dividerod4.Leave, TB401dividerbottom1.Leave, TB402dividerbottom2.Leave,
            TB403dividerbottom3.Leave, TB404dividerbottom4.Leave, TB405dividerbottom5.Leave, TB402dividerbottom6.Leave,
            TB407dividerbottom7.Leave, TB408dividerbottom8.Leave
        ' row stays 0 if the sender's name matches no Case. Each control in the Handles list has
        ' its own Case, so each Leave event maps to a row.
        Dim row As Integer
        ' Matching is done on the control's Name string. If a text box is renamed in the designer
        ' and its Case label is not updated, row stays 0 for that box.
        Select Case sender.Name
            Case "TB411dtidtop1" : row = 364
            Case "TB412dtidtop2" : row = 379
            Case "TB413dtidtop3" : row = 385
            Case "TB414dtidtop4" : row = 391
            Case "TB421dtidbottom1" : row = 365
            Case "TB422dtidbottom2" : row = 380
            Case "TB423dtidbottom3" : row = 386
            Case "TB424dtidbottom4" : row = 392
            Case "TB431dtoffbottom1" : row = 366
            Case "TB432dtoffbottom2" : row = 381
            Case "TB433dtoffbottom3" : row = 387
            Case "TB434dtoffbottom4" : row = 393
            Case "TB441dtheight1" : row = 367
            Case "TB442dtheight2" : row = 382
            Case "TB443dtheight3" : row = 388
            Case "TB444dtheight4" : row = 394
            Case "TB451dtthickness1" : row = 368
            Case "TB452dtthickness2" : row = 383
            Case "TB453dtthickness3" : row = 389
            Case "TB454dtthickness4" : row = 395
            Case "TB480statoroffbottom" : row = 376
            Case "TB481statorheight" : row = 377
            Case "TB281dividerthickness1" : row = 337
            Case "TB282dividerthickness2" : row = 344
            Case "TB283dividerthickness3" : row = 351
            Case "TB284dividerthickness4" : row = 358
            Case "TB291dividerid1" : row = 338
            Case "TB292dividerid2" : row = 345
            ' Worked example: the set-3 inner diameter goes to 338 + 7 × (3 − 1) = 352.
            Case "TB293dividerid3" : row = 352
            Case "TB294dividerid4" : row = 359
            Case "TB301dividerod1" : row = 339
            Case "TB302dividerod2" : row = 346
            Case "TB303dividerod3" : row = 353
            Case "TB304dividerod4" : row = 360
            Case "TB401dividerbottom1" : row = 340
            Case "TB402dividerbottom2" : row = 347
            Case "TB403dividerbottom3" : row = 354
            Case "TB404dividerbottom4" : row = 361
            Case "TB405dividerbottom5" : row = 341
            Case "TB402dividerbottom6" : row = 348
            Case "TB407dividerbottom7" : row = 355
            Case "TB408dividerbottom8" : row = 362
        End Select
        ' newinputtekst is also a shared form field. It is overwritten here just before the
        ' comparison.
        newinputtekst = sender.Text
        ' Only a real edit triggers any work. Old "250" and new " 250 " trim to the same string,
        ' so nothing is stored or recalculated. A change from "250" to "260" reaches InvoerDouble
        ' and then the recalculation.
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerDouble(sender, row)
            ' The recalculation runs after InvoerDouble, so it starts only once the new input has
            ' been processed.
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub

    ''' <summary>
    ''' Number of stage dividers, set n at 336 + 7 x (n - 1).
    ''' </summary>
    Private Sub TBnrdividers_leave(sender As Object, e As EventArgs) Handles TB271nrdividers1.Leave, TB272nrdividers2.Leave, TB273nrdividers3.Leave, TB274nrdividers4.Leave
        ' Divider counts have their own Leave handler because they go through InvoerInteger rather
        ' than InvoerDouble. Rows 336, 343, 350 and 357 each sit one row before that set's
        ' thickness row.
        Dim row As Integer
        Select Case sender.Name
            Case "TB271nrdividers1" : row = 336
            Case "TB272nrdividers2" : row = 343
            Case "TB273nrdividers3" : row = 350
            Case "TB274nrdividers4" : row = 357
        End Select
        newinputtekst = sender.Text
        ' This is the same trimmed comparison as in the draft-tube handler. An unchanged count
        ' leaves both the data and the results as they were.
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerInteger(sender, row)
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub

    ''' <summary>
    ''' The four sparger set handlers store their check state in rows 478, 493, 508 and 523, which
    ''' are fifteen rows apart.
    ''' </summary>
    Private Sub CB251spargerset1_Clicked(sender As Object, e As EventArgs) Handles Ck251spargerset1.Click
        AllData(478, DsgnActive) = AppMain.Ck251spargerset1.Checked.ToString
        VisibilitySpargerForm()
        ' The recalculation is followed by a separate DrawTankSketch call. That call happens only
        ' when DrawingVisible returns true.
        CalculateAndLVupdateNoDrawing(DsgnActive)

        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
    End Sub

    Private Sub CB251spargerset2_Clicked(sender As Object, e As EventArgs) Handles Ck251spargerset2.Click
        AllData(493, DsgnActive) = AppMain.Ck251spargerset2.Checked.ToString
        VisibilitySpargerForm()
        CalculateAndLVupdateNoDrawing(DsgnActive)
        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
    End Sub

    Private Sub CB251spargerset3_Clicked(sender As Object, e As EventArgs) Handles Ck251spargerset3.Click
        AllData(508, DsgnActive) = AppMain.Ck251spargerset3.Checked.ToString
        VisibilitySpargerForm()
        CalculateAndLVupdateNoDrawing(DsgnActive)
        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
    End Sub

    Private Sub CB251spargerset4_Clicked(sender As Object, e As EventArgs) Handles Ck251spargerset4.Click
        AllData(523, DsgnActive) = AppMain.Ck251spargerset4.Checked.ToString
        VisibilitySpargerForm()
        CalculateAndLVupdateNoDrawing(DsgnActive)

        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
    End Sub

    Private Sub RbImpellers58_CheckedChanged(sender As Object, e As EventArgs) Handles RbImpellers58.CheckedChanged
        ' CheckedChanged also fires when Checked is set from code, for example during start-up.
        ' This guard stops such changes from swapping impeller data before start-up has finished
        ' and succeeded.
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If Not Starting And SuccessfulLaunch Then
            ' Layout is suspended across the data swap and the four list refills.
            ' ResumeLayout(False) then resumes layout without forcing an immediate layout pass.
            AppMain.TlpImpellerForm.SuspendLayout()

            CloseAllPreviewPanels()

            ' A radio button also raises CheckedChanged when it becomes unchecked because another
            ' button in its group was chosen. The swap therefore runs on both transitions, and row
            ' 654 then receives "False".
            ImpellerDataSwap(DsgnActive)
            AllData(654, DsgnActive) = AppMain.RbImpellers58.Checked.ToString

            ' The lists are refilled only after the swap and the row-654 write, so they are built
            ' from the updated state.
            FillImpellerTypeList(1)
            FillImpellerTypeList(2)
            FillImpellerTypeList(3)
            FillImpellerTypeList(4)
            AppMain.TlpImpellerForm.ResumeLayout(False)
        End If
    End Sub

    Private Sub TankSketch_Click(sender As Object, e As EventArgs) Handles TankSketch.Click
        '27-02-2023
        AppMain.Cursor = Cursors.WaitCursor
        CloseAllPreviewPanels()
        ' The window size sets the TabControlRight size, and that size in turn sets the report and
        ' drawing size. These two calls must stay in this order and come before DrawTankSketch.
        SetTabControlRightSizeFromWindowSize(DispScale)
        SetReportAndDrawingSizeFromTabControlRightSize()
        DrawTankSketch(DsgnActive, 0)
        AppMain.Cursor = Cursors.Default
    End Sub

    Private Sub ReportView_Click(sender As Object, e As EventArgs) Handles ReportView.Click
        '17-11-2023 Report doen
        '27-02-2023
        'Hier toe en report

        CloseAllPreviewPanels()

        ' The report and drawing are sized from TabControlRight's current size. Unlike
        ' TankSketch_Click, this handler does not first recompute that size from the window.
        SetReportAndDrawingSizeFromTabControlRightSize()

        CalculateAndLVupdateNoDrawing(DsgnActive)

        ' Index 1 is the tab after index 0, which the impeller menu items select as the drawing
        ' tab.
        AppMain.TabControlRight.SelectTab(1)
        ' No wait cursor is set in this handler. This line only resets whatever cursor an earlier
        ' action left behind.
        AppMain.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Each Ts…_Click item follows one pattern. It closes the previews, may insert the active
    ''' design into the list, builds a new system with DesignNewImpellerSystem using that item's
    ''' type number, and then may change the visible tab.
    ''' </summary>
    Private Sub TsPBTsystem_Click(sender As Object, e As EventArgs) Handles TsPBTsystem.Click
        '25-09-2023 ook if At tab drawing else select drawing
        '27-02-2023
        'als dit vanuit drawing wordt gekozen eerst booze arrow weghalen.
        CloseAllPreviewPanels()
        ' The insert happens only while DsgnLast is below 134. From 134 upward, the new system is
        ' built without inserting first.
        If DsgnLast < 134 Then LVinsertDesign(DsgnActive) 'Undo insert

        ' The type numbers are passed through unchanged: 1 here, and 2, 14, 15, 16, 13, 12, 3, 6,
        ' 4 and 5 for the items that follow.
        DesignNewImpellerSystem(1, DsgnActive, 0)

        ' When the user is on TabDrawing or TabResults, the tab stays as it is. From any other
        ' tab, the view switches to index 0.
        If AppMain.TabControlRight.SelectedTab.Name <> "TabDrawing" AndAlso AppMain.TabControlRight.SelectedTab.Name <> "TabResults" Then AppMain.TabControlRight.SelectTab(0) 'Tab drawing selecteren

    End Sub

    Private Sub TsHydrofoil_Click(sender As Object, e As EventArgs) Handles TsHydrofoil.Click
        '25-09-2023 ook if At tab drawing else select drawing
        '27-02-2023
        'als dit vanuit drawing wordt gekozen eerst booze arrow weghalen.
        CloseAllPreviewPanels()
        If DsgnLast < 134 Then LVinsertDesign(DsgnActive) 'Undo insert

        DesignNewImpellerSystem(2, DsgnActive, 0)
        If AppMain.TabControlRight.SelectedTab.Name <> "TabDrawing" AndAlso AppMain.TabControlRight.SelectedTab.Name <> "TabResults" Then AppMain.TabControlRight.SelectTab(0) 'Tab drawing selecteren
    End Sub

    Private Sub TsWideBladeHydrofoil_Click(sender As Object, e As EventArgs) Handles TsWideBladeHydrofoil.Click
        '25-09-2023 ook if At tab drawing else select drawing
        '27-02-2023
        'als dit vanuit drawing wordt gekozen eerst booze arrow weghalen.
        CloseAllPreviewPanels()
        If DsgnLast < 134 Then LVinsertDesign(DsgnActive) 'Undo insert
        ' This item follows the same pattern, with type 14.
        DesignNewImpellerSystem(14, DsgnActive, 0)

        If AppMain.TabControlRight.SelectedTab.Name <> "TabDrawing" AndAlso AppMain.TabControlRight.SelectedTab.Name <> "TabResults" Then AppMain.TabControlRight.SelectTab(0) 'Tab drawing selecteren
    End Sub

    Private Sub TsMagneticImpellers_Click(sender As Object, e As EventArgs) Handles TsMagneticImpellers.Click
        '25-09-2023 ook if At tab drawing else select drawing
        '27-02-2023 
        'als dit vanuit drawing wordt gekozen eerst booze arrow weghalen.
        CloseAllPreviewPanels()
        If DsgnLast < 134 Then LVinsertDesign(DsgnActive) 'Undo insert
        ' This item follows the same pattern, with type 15.
        DesignNewImpellerSystem(15, DsgnActive, 0)
        If AppMain.TabControlRight.SelectedTab.Name <> "TabDrawing" AndAlso AppMain.TabControlRight.SelectedTab.Name <> "TabResults" Then AppMain.TabControlRight.SelectTab(0) 'Tab drawing selecteren
    End Sub

    Private Sub TsSideEnteringSystem_Click(sender As Object, e As EventArgs) Handles TsSideEnteringSystem.Click
        '25-09-2023 ook if At tab drawing else select drawing

        '27-02-2023
        'als dit vanuit drawing wordt gekozen eerst booze arrow weghalen.
        CloseAllPreviewPanels()
        If DsgnLast < 134 Then LVinsertDesign(DsgnActive) 'Undo insert
        ' This item follows the same pattern, with type 16.
        DesignNewImpellerSystem(16, DsgnActive, 0)
        If AppMain.TabControlRight.SelectedTab.Name <> "TabDrawing" AndAlso AppMain.TabControlRight.SelectedTab.Name <> "TabResults" Then AppMain.TabControlRight.SelectTab(0) 'Tab drawing selecteren
    End Sub

    Private Sub TsUnbaffledHydrofoil_Click(sender As Object, e As EventArgs) Handles TsUnbaffledHydrofoil.Click
        '25-09-2023 ook if At tab drawing else select drawing
        'als dit vanuit drawing wordt gekozen eerst booze arrow weghalen.
        CloseAllPreviewPanels()
        If DsgnLast < 134 Then LVinsertDesign(DsgnActive) 'Undo insert
        ' This item follows the same pattern, with type 13.
        DesignNewImpellerSystem(13, DsgnActive, 0)
        If AppMain.TabControlRight.SelectedTab.Name <> "TabDrawing" AndAlso AppMain.TabControlRight.SelectedTab.Name <> "TabResults" Then AppMain.TabControlRight.SelectTab(0) 'Tab drawing selecteren
    End Sub


    Private Sub TsLiquidDispersionSystem_Click(sender As Object, e As EventArgs) Handles TsLiquidDispersion.Click
        '25-09-2023 ook if At tab drawing else select drawing

        '27-02-2023
        'als dit vanuit drawing wordt gekozen eerst booze arrow weghalen.
        CloseAllPreviewPanels()
        ' Before type 12 is built, three AllData rows are written and mirrored on their controls,
        ' so the data and the controls agree.
        AllData(85, DsgnActive) = True.ToString
        AllData(32, DsgnActive) = True.ToString
        ' Row 653 and the combo box text are set to the same literal. If one is changed, the other
        ' must stay identical to it.
        AllData(653, DsgnActive) = "Immiscible / Dispersion"
        ' Setting Checked from code raises each checkbox's CheckedChanged event, though not its
        ' Click event. Any handler bound to CheckedChanged runs at this point, before the new
        ' system is built.
        AppMain.CKsecondaryLiquid.Checked = True
        AppMain.CK003liquiddispersion.Checked = True
        AppMain.CB369liquidInteraction.Text = "Immiscible / Dispersion"
        AppMain.TableSecondaryLiquid.Visible = True
        If DsgnLast < 134 Then LVinsertDesign(DsgnActive) 'Undo insert
        DesignNewImpellerSystem(12, DsgnActive, 0)
        If AppMain.TabControlRight.SelectedTab.Name <> "TabDrawing" AndAlso AppMain.TabControlRight.SelectedTab.Name <> "TabResults" Then AppMain.TabControlRight.SelectTab(0) 'Tab drawing selecteren
    End Sub

    Private Sub TsGasDispersionSystem_Click(sender As Object, e As EventArgs) Handles TsGasDispersionSystem.Click
        '25-09-2023 ook if At tab drawing else select drawing

        '27-02-2023
        'als dit vanuit drawing wordt gekozen eerst booze arrow weghalen.
        CloseAllPreviewPanels()
        ' Gas dispersion writes only row 30 before building type 3.
        AllData(30, DsgnActive) = True.ToString
        If DsgnLast < 134 Then LVinsertDesign(DsgnActive) 'Undo insert
        DesignNewImpellerSystem(3, DsgnActive, 0)
        If AppMain.TabControlRight.SelectedTab.Name <> "TabDrawing" AndAlso AppMain.TabControlRight.SelectedTab.Name <> "TabResults" Then AppMain.TabControlRight.SelectTab(0) 'Tab drawing selecteren
    End Sub


    Private Sub TsMaterialDrawdown_Click(sender As Object, e As EventArgs) Handles TsMaterialDrawdown.Click
        '25-09-2023 ook if At tab drawing else select drawing

        '27-02-2023
        'als dit vanuit drawing wordt gekozen eerst booze arrow weghalen.
        CloseAllPreviewPanels()
        If DsgnLast < 134 Then LVinsertDesign(DsgnActive) 'Undo insert
        ' This item follows the same pattern, with type 6.
        DesignNewImpellerSystem(6, DsgnActive, 0)
        If AppMain.TabControlRight.SelectedTab.Name <> "TabDrawing" AndAlso AppMain.TabControlRight.SelectedTab.Name <> "TabResults" Then AppMain.TabControlRight.SelectTab(0) 'Tab drawing selecteren
    End Sub


    Private Sub TsHelicalRibbon_Click(sender As Object, e As EventArgs) Handles TsHelicalRibbon.Click
        '25-09-2023 ook if At tab drawing else select drawing

        '27-02-2023
        'als dit vanuit drawing wordt gekozen eerst booze arrow weghalen.
        CloseAllPreviewPanels()
        If DsgnLast < 134 Then LVinsertDesign(DsgnActive) 'Undo insert
        ' This item follows the same pattern, with type 4.
        DesignNewImpellerSystem(4, DsgnActive, 0)
        If AppMain.TabControlRight.SelectedTab.Name <> "TabDrawing" AndAlso AppMain.TabControlRight.SelectedTab.Name <> "TabResults" Then AppMain.TabControlRight.SelectTab(0) 'Tab drawing selecteren
    End Sub

    Private Sub TsAnchor_Click(sender As Object, e As EventArgs) Handles TsAnchor.Click
        '25-09-2023 ook if At tab drawing else select drawing

        '27-02-2023
        'als dit vanuit drawing wordt gekozen eerst booze arrow weghalen.
        CloseAllPreviewPanels()
        If DsgnLast < 134 Then LVinsertDesign(DsgnActive) 'Undo insert
        ' This item follows the same pattern, with type 5.
        DesignNewImpellerSystem(5, DsgnActive, 0)
        If AppMain.TabControlRight.SelectedTab.Name <> "TabDrawing" AndAlso AppMain.TabControlRight.SelectedTab.Name <> "TabResults" Then AppMain.TabControlRight.SelectTab(0) 'Tab drawing selecteren
    End Sub

    Private Sub RPMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RPMToolStripMenuItem.Click
        ' Each motor-load item first sets row 1629 to "False", then closes the previews and takes
        ' an undo snapshot before the drives change.
        AllData(1629, DsgnActive) = False.ToString

        CloseAllPreviewPanels()

        UndoMakeCopy()

        ' This item calls SpeedToLoadMotorAllDrives, while the standard item below calls
        ' StandardSpeedToLoadMotorAllDrives. Both then recalculate with CalculateAndLVupdate.
        SpeedToLoadMotorAllDrives(DsgnActive)
        CalculateAndLVupdate(DsgnActive)
    End Sub
    Private Sub RPMstandardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RPMstandardToolStripMenuItem.Click
        AllData(1629, DsgnActive) = False.ToString

        CloseAllPreviewPanels()

        UndoMakeCopy()

        StandardSpeedToLoadMotorAllDrives(DsgnActive)
        CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub ResizeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResizeToolStripMenuItem.Click
        AllData(1629, DsgnActive) = False.ToString

        CloseAllPreviewPanels()

        UndoMakeCopy()

        DiameterToLoadMotorAllDrives(DsgnActive)
        CalculateAndLVupdate(DsgnActive)
    End Sub
    Private Sub ToolStripLoadMotor_Click(sender As Object, e As EventArgs) Handles ToolStripLoadMotor.Click
        AllData(1629, DsgnActive) = False.ToString

        CloseAllPreviewPanels()

        UndoMakeCopy()

        ' This item runs the standard-speed step first and the diameter step second. These are the
        ' same calls the two single-step items make, in that order. Recalculation then runs once
        ' for both steps, followed by a redraw only when the sketch is visible.
        StandardSpeedToLoadMotorAllDrives(DsgnActive)   'main
        DiameterToLoadMotorAllDrives(DsgnActive)        'resize
        CalculateAndLVupdateNoDrawing(DsgnActive)
        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
    End Sub

    Private Sub RelocateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RelocateToolStripMenuItem.Click
        AllData(1629, DsgnActive) = False.ToString

        CloseAllPreviewPanels()
        ' Relocate shares the row-1629 reset with the other motor-load items. It then recalculates
        ' through CalculateAndLVupdate.
        RelocateImpellers(DsgnActive)
        CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub ScaleUpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ScaleUpToolStripMenuItem.Click
        CloseAllPreviewPanels()
        ' This handler only closes the previews and opens the scale-up display. It writes nothing
        ' to AllData.
        DisplayScaleUpForm()
    End Sub

    Private Sub TgProcess_Click(sender As Object, e As EventArgs) Handles TgProcess.Click
        AppMain.TabControlProcess.SuspendLayout()
        ' Selecting TabApplication first makes the assignment of the target tab a real change even
        ' when that tab was already selected. Assigning the currently selected tab raises no
        ' selection change.
        AppMain.TabControlProcess.SelectedTab = TabApplication
        AppMain.TabControlProcess.SelectedTab = TabProcess
        ' The intermediate switch happens while layout is suspended, so only the final tab is laid
        ' out.
        AppMain.TabControlProcess.ResumeLayout()
    End Sub
    Private Sub TGliquids_Click(sender As Object, e As EventArgs) Handles TGliquids.Click
        AppMain.TabControlProcess.SuspendLayout()
        AppMain.TabControlProcess.SelectedTab = TabApplication
        AppMain.TabControlProcess.SelectedTab = TabFluids
        AppMain.TabControlProcess.ResumeLayout()
    End Sub

    Private Sub TgDrive_Click(sender As Object, e As EventArgs) Handles TgDrive.Click
        AppMain.TabControlProcess.SuspendLayout()
        AppMain.TabControlProcess.SelectedTab = TabApplication
        ' This uses the same TabApplication detour, here to reach TabDrive2.
        AppMain.TabControlProcess.SelectedTab = TabDrive2
        AppMain.TabControlProcess.ResumeLayout()
    End Sub
    Private Sub CbInterfacialTension_leave(sender As Object, e As EventArgs) Handles CbInterfacialTension.Leave
        'unable to select material
        newinputtekst = sender.Text
        ' An unchanged entry exits before any stripping. The comparison uses the text as shown,
        ' including any liquid-name suffix.
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub
        ' Sixteen fixed parenthesised liquid names are removed from the text. For example, "72.8
        ' (Water)" becomes "72.8 " with a trailing space left in. Replace is case-sensitive, so
        ' "(water)" is not removed.
        newinputtekst = newinputtekst.Replace("(Water)", "")
        newinputtekst = newinputtekst.Replace("(Acetic Acid)", "")
        newinputtekst = newinputtekst.Replace("(Acetone)", "")
        newinputtekst = newinputtekst.Replace("(Benzene)", "")
        newinputtekst = newinputtekst.Replace("(Carbon Disulfide)", "")
        newinputtekst = newinputtekst.Replace("(Carbon Tetrachloride)", "")
        newinputtekst = newinputtekst.Replace("(Chlorobenzene)", "")
        newinputtekst = newinputtekst.Replace("(Chloroform)", "")
        newinputtekst = newinputtekst.Replace("(Decane)", "")
        newinputtekst = newinputtekst.Replace("(Ethanol)", "")
        newinputtekst = newinputtekst.Replace("(Ethylene Glycol)", "")
        newinputtekst = newinputtekst.Replace("(Glycerol)", "")
        newinputtekst = newinputtekst.Replace("(Methanol)", "")
        newinputtekst = newinputtekst.Replace("(Octane)", "")
        newinputtekst = newinputtekst.Replace("(Propanol)", "")
        newinputtekst = newinputtekst.Replace("(Toluene)", "")
        ' The stripped text is written back to the combo box before InvoerDouble is called with
        ' row 1072. The control passed to it therefore already carries the cleaned text.
        sender.text = newinputtekst
        InvoerDouble(sender, 1072)

        CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub

    ''' <summary>
    ''' Without this handler, oldinputtekst would still hold the text of whichever box was focused
    ''' last, and the change check on leave would compare against that.
    ''' </summary>
    Private Sub CbInterfacialTension_gotfocus(sender As Object, e As EventArgs) Handles CbInterfacialTension.GotFocus
        'dit is voor de Undo..
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' Copy and paste can each be reached two ways. TgCopyTab and CopyInputsToolStripMenuItem both
    ''' call CopyInfoFromActiveTab. TgPasteTab and ToolStripMenuItem9 both call
    ''' PasteInfoToActiveTab.
    ''' </summary>
    Private Sub TgCopyTab_Click(sender As Object, e As EventArgs) Handles TgCopyTab.Click
        '02-03-2023
        CloseAllPreviewPanels()

        CopyInfoFromActiveTab()
    End Sub

    Private Sub TgPasteTab_Click(sender As Object, e As EventArgs) Handles TgPasteTab.Click
        '02-03-2023
        CloseAllPreviewPanels()

        PasteInfoToActiveTab()
    End Sub

    Private Sub CopyInputsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyInputsToolStripMenuItem.Click
        '02-03-2023
        CloseAllPreviewPanels()

        CopyInfoFromActiveTab()
    End Sub

    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        '02-03-2023
        CloseAllPreviewPanels()

        PasteInfoToActiveTab()
    End Sub

    ''' <summary>
    ''' This selects TabProcess directly, without the TabApplication detour. If TabProcess is
    ''' already selected, no selection change occurs.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        '04-03-2023
        AppMain.TabControlProcess.SelectedTab = TabProcess
    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        '04-03-2023
        AppMain.TabControlRight.SuspendLayout()

        ' The tab is selected and the results are recalculated while layout is suspended.
        ' ResumeLayout(False) then resumes without an immediate layout pass.
        AppMain.TabControlRight.SelectedTab = TabPower3
        CalculateAndLVupdateNoDrawing(DsgnActive)

        AppMain.TabControlRight.ResumeLayout(False)
    End Sub

    Private Sub ToolStripMenuItem24_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem24.Click
        '04-03-2023
        AppMain.TabControlRight.SuspendLayout()

        ' This uses the same sequence as the power tab item, here for TabDimensionless3.
        AppMain.TabControlRight.SelectedTab = TabDimensionless3
        CalculateAndLVupdateNoDrawing(DsgnActive)

        AppMain.TabControlRight.ResumeLayout(False)
    End Sub

    Private Sub ToolStripMphaseAZ_Click(sender As Object, e As EventArgs) Handles ToolStripMphaseAZ.Click
        '07-04-2023
        'handige + lastige manier om data te sorteren.
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        ' The AZ items pass a row number, and the ZA items pass the same row negated. Row 1077 is
        ' used here, and -1077 in the next item.
        SortAllDataString(1077)
    End Sub
    Private Sub ToolStripMphaseZA_Click(sender As Object, e As EventArgs) Handles ToolStripMphaseZA.Click
        '07-04-2023
        'handige + lastige manier om data te sorteren.
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        SortAllDataString(-1077)
    End Sub

    Private Sub ToolStripHTRAZ_Click(sender As Object, e As EventArgs) Handles ToolStripHtrAZ.Click
        '07-04-2023
        'handige + lastige manier om data te sorteren.
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        ' Rows 635 and 619 also come in both signs. Row 649 appears only in its positive form.
        SortAllDataString(635)
    End Sub
    Private Sub ToolStripKlaAZ_Click(sender As Object, e As EventArgs) Handles ToolStripKlaAZ.Click
        '07-04-2023
        'handige + lastige manier om data te sorteren.
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        SortAllDataString(619)
    End Sub
    Private Sub ToolStripHTRZA_Click(sender As Object, e As EventArgs) Handles ToolStripHtrZA.Click
        '07-04-2023
        'handige + lastige manier om data te sorteren.
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        SortAllDataString(-635)
    End Sub
    Private Sub ToolStripKlaZA_Click(sender As Object, e As EventArgs) Handles ToolStripKlaZA.Click
        '07-04-2023
        'handige + lastige manier om data te sorteren.
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        SortAllDataString(-619)
    End Sub

    Private Sub ToolStripTagAZ_Click(sender As Object, e As EventArgs) Handles ToolStripTagAZ.Click
        '07-04-2023
        'handige + lastige manier om data te sorteren.
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        SortAllDataString(649)
    End Sub
    Private Sub ToolStripMscaleAZ_Click(sender As Object, e As EventArgs) Handles ToolStripMscaleAZ.Click
        '07-04-2023
        'handige + lastige manier om data te sorteren.
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        ' SortAllData is used for rows 544, 566, 598 and 555, while SortAllDataString takes rows
        ' 1077, 635, 619 and 649. The SortAllData rows appear only in positive form.
        SortAllData(544)
    End Sub
    Private Sub ToolStripBlendTimeAZ_Click(sender As Object, e As EventArgs) Handles ToolStripBlendTimeAZ.Click
        '07-04-2023
        'handige + lastige manier om data te sorteren.
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        SortAllData(566)
    End Sub

    Private Sub ToolStripNNjsAZ_Click(sender As Object, e As EventArgs) Handles ToolStripNNjsAZ.Click
        '07-04-2023
        'handige + lastige manier om data te sorteren.
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        SortAllData(598)
    End Sub

    Private Sub ToolStripMotorLoadAZ_Click(sender As Object, e As EventArgs) Handles ToolStripMotorLoadAZ.Click
        '07-04-2023
        'handige + lastige manier om data te sorteren.
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        ' This uses the same focus-then-close-previews sequence as every other sort item, with row
        ' 555.
        SortAllData(555)
    End Sub


End Class
