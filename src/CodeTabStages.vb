Module CodeTabStages

Public Sub VisibilityStageDividersForm()

    Dim Grow As Boolean = False

    ' The whole stage-divider group is shown only when stage dividers are enabled for the active
    ' design.
    AppMain.GrbStages.Visible = StageDividers(DsgnActive)

    Dim Vis As Boolean = False

    ' Each set checkbox shows or hides its own six inputs: sets 1 to 4 also own divider-bottom
    ' boxes 5 to 8.
    Vis = AppMain.CK041stagedivset1.Checked

    AppMain.TB271nrdividers1.Visible = Vis
    AppMain.TB281dividerthickness1.Visible = Vis
    AppMain.TB291dividerid1.Visible = Vis
    AppMain.TB301dividerod1.Visible = Vis
    AppMain.TB401dividerbottom1.Visible = Vis
    AppMain.TB405dividerbottom5.Visible = Vis

    Vis = AppMain.CK042stagedivset2.Checked

    AppMain.TB272nrdividers2.Visible = Vis
    AppMain.TB282dividerthickness2.Visible = Vis
    AppMain.TB292dividerid2.Visible = Vis
    AppMain.TB302dividerod2.Visible = Vis
    AppMain.TB402dividerbottom2.Visible = Vis
    AppMain.TB402dividerbottom6.Visible = Vis


    Vis = AppMain.CK043stagedivset3.Checked

    AppMain.TB273nrdividers3.Visible = Vis
    AppMain.TB283dividerthickness3.Visible = Vis
    AppMain.TB293dividerid3.Visible = Vis
    AppMain.TB303dividerod3.Visible = Vis
    AppMain.TB403dividerbottom3.Visible = Vis
    AppMain.TB407dividerbottom7.Visible = Vis


    Vis = AppMain.CK044stagedivset4.Checked
    AppMain.TB274nrdividers4.Visible = Vis
    AppMain.TB284dividerthickness4.Visible = Vis
    AppMain.TB294dividerid4.Visible = Vis
    AppMain.TB304dividerod4.Visible = Vis
    AppMain.TB404dividerbottom4.Visible = Vis
    AppMain.TB408dividerbottom8.Visible = Vis

    If Grow And StageDividers(DsgnActive) = True Then
        If StagesSet(0, DsgnActive) Or StagesSet(1, DsgnActive) Then
            AppMain.BtnSwapStageDividers12.Visible = True
            AppMain.BtnSwapStageDividers12.BringToFront()
        Else
            AppMain.BtnSwapStageDividers12.Visible = False
        End If

        If StagesSet(1, DsgnActive) Or StagesSet(2, DsgnActive) Then
            AppMain.BtnSwapStageDividers23.Visible = True
            AppMain.BtnSwapStageDividers23.BringToFront()
        Else
            AppMain.BtnSwapStageDividers23.Visible = False
        End If

        If StagesSet(2, DsgnActive) Or StagesSet(3, DsgnActive) Then
            AppMain.BtnSwapStageDividers34.Visible = True
            AppMain.BtnSwapStageDividers34.BringToFront()
        Else
            AppMain.BtnSwapStageDividers34.Visible = False
        End If
    Else
        AppMain.BtnSwapStageDividers12.Visible = False
        AppMain.BtnSwapStageDividers23.Visible = False
        AppMain.BtnSwapStageDividers34.Visible = False
    End If

End Sub


''' <summary>
''' ToSwap names the neighbouring pair, 12, 23 or 34. DI is the column of AllData to work on.
''' </summary>
Public Sub SwapStageDividers(ToSwap As Integer, DI As Integer)

    '	335	DsgnStageDividerNumbers set 1	unitless	True	0
    '	336	DsgnStageDividerThickness set 1	m	True	0
    '	337	DsgnStageDividerDiaID set 1	m	True	0
    '	338	DsgnStageDividerDiaOD set 1	m	True	0
    '	339	DsgnStageDividerHt set 1	m	True	0
    '	340	DsgnStageDividerSpacing set 1	m	True	0
    '	341	DsgnStageDividerWithBKHead set 1	m	True	0

    '	342	DsgnStageDividerNumbers set 2	unitless	True	0
    '	343	DsgnStageDividerThickness set 2	m	True	0
    '	344	DsgnStageDividerDiaID set 2	m	True	0
    '	345	DsgnStageDividerDiaOD set 2	m	True	0
    '	346	DsgnStageDividerHt set 2	m	True	0
    '	347	DsgnStageDividerSpacing set 2	m	True	0
    '	348	DsgnStageDividerWithBKHead set 2	m	True	0

    '	349	DsgnStageDividerNumbers set 3	unitless	True	0
    '	350	DsgnStageDividerThickness set 3	m	True	0
    '	351	DsgnStageDividerDiaID set 3	m	True	0
    '	352	DsgnStageDividerDiaOD set 3	m	True	0
    '	353	DsgnStageDividerHt set 3	m	True	0
    '	354	DsgnStageDividerSpacing set 3	m	True	0
    '	355	DsgnStageDividerWithBKHead set 3	m	True	0

    Dim II As Integer
    Dim IIto As Integer = 0
    ' Each set is seven consecutive rows, so row II of one set matches row II + 7 of the next.
    Dim dIncrement As Integer = 7
    Dim IIfrom As Integer = 0
    Dim temp As String

    Select Case ToSwap
        Case 12
            IIfrom = 335
            IIto = 341
        Case 23
            IIfrom = 342
            IIto = 348
        Case 34
            IIfrom = 349
            IIto = 355
        ' Any other ToSwap value returns before the undo copy, so it leaves no undo entry.
        Case Else
            Exit Sub
    End Select

    ' The copy is taken before any row changes, so undo brings back the pre-swap order.
    UndoMakeCopy()

    ' For 12, row 335 trades with 342, and so on up to 341 with 348. For 34, rows 349 to 355 trade
    ' with 356 to 362.
    For II = IIfrom To IIto
        temp = AllData(II, DI)
        AllData(II, DI) = AllData(II + dIncrement, DI)
        AllData(II + dIncrement, DI) = temp
    Next


End Sub

End Module
