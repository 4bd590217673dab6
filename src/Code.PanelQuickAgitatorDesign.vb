''' <summary>
''' Prepares and shows the quick agitator design dialog. DisplayAgitatorForm runs the whole
''' sequence. FillCbImpellerTypeList first loads the combo list and gives every radio button and
''' picture box its caption and Tag. A system is then preselected from the active design's solids
''' and gas flags, and the controls are sized in units of 50 * DispScale pixels. Sketches are drawn
''' by copying design DsgnActive into scratch slot 2, replacing its impellers and drawing into a
''' numbered target, after which the dialog is shown modally. CheckAgitatorStyleRadioButtons and
''' AgitatorRBClicked both depend on the Tags that FillCbImpellerTypeList writes, so it must run
''' before either of them.
''' </summary>
Module CodePanelQuickAgitatorDesign

    ''' <summary>
    ''' Switch read by DrawAgitatorSystemsSpecial: False blanks and hides the seven extra systems,
    ''' and True shows and draws them. It starts False and is not changed in this module.
    ''' </summary>
    Public ShowAll As Boolean = False

    ''' <summary>
    ''' Lays out the dialog on a grid of 50 * DispScale pixels. Each x or width has lrdif subtracted
    ''' once, and each y or height has udif subtracted twice. At DispScale 1, lrdif = 192 and udif =
    ''' 178, so the panel becomes 1040 - 192 = 848 wide and 868 - 356 = 512 high.
    ''' </summary>
    Public Sub SizeAgitatorForm()
        ' lrdif equals the width given to each table column below, so every horizontal position
        ' shifts left by exactly one column.
        Dim lrdif As Integer = CInt(50 * 3.84 * DispScale)
        Dim udif As Integer = CInt(50 * 3.56 * DispScale)

        PanelQuickAgitatorDesign.Width = CInt(50 * 20.8 * DispScale) - lrdif
        PanelQuickAgitatorDesign.Height = CInt(50 * 17.36 * DispScale) - 2 * udif

        ' Both buttons share one baseline: at DispScale 1 that is 766 - 356 = 410. Cancel sits at
        ' x = 634 - 192 = 442 and Design at x = 800 - 192 = 608.
        PanelQuickAgitatorDesign.BtnQadCancel.Location = New Point(CInt(50 * 12.68 * DispScale) - lrdif, CInt(50 * 15.32 * DispScale) - 2 * udif)
        PanelQuickAgitatorDesign.BtnQadDesign.Location = New Point(CInt(50 * 16 * DispScale) - lrdif, CInt(50 * 15.32 * DispScale) - 2 * udif)

        ' At DispScale 1 the table is 924 - 192 = 732 by 580 - 356 = 224. The group box around it
        ' comes out 24 wider and 40 taller (756 by 264), which leaves a margin for its border and
        ' caption.
        PanelQuickAgitatorDesign.TlpQadImpSystem.Width = CInt(50 * 18.48 * DispScale) - lrdif
        PanelQuickAgitatorDesign.TlpQadImpSystem.Height = CInt(50 * 11.6 * DispScale) - 2 * udif

        PanelQuickAgitatorDesign.GbQadImpSystem.Width = CInt(50 * 18.96 * DispScale) - lrdif
        PanelQuickAgitatorDesign.GbQadImpSystem.Height = CInt(50 * 12.4 * DispScale) - 2 * udif

        ' The show-more button is always hidden here, whatever ShowAll holds.
        PanelQuickAgitatorDesign.BtnShowMoreSystems.Visible = False

        ' Only the first two rows keep a height: 154 and 40 at DispScale 1. Rows 2 to 5 are set to
        ' zero, which collapses them so that a single band of pictures with captions remains.
        PanelQuickAgitatorDesign.TlpQadImpSystem.RowStyles(0).Height = CInt(50 * 3.08 * DispScale)
        PanelQuickAgitatorDesign.TlpQadImpSystem.RowStyles(1).Height = CInt(50 * 0.8 * DispScale)
        PanelQuickAgitatorDesign.TlpQadImpSystem.RowStyles(2).Height = 0
        PanelQuickAgitatorDesign.TlpQadImpSystem.RowStyles(3).Height = 0
        PanelQuickAgitatorDesign.TlpQadImpSystem.RowStyles(4).Height = 0
        PanelQuickAgitatorDesign.TlpQadImpSystem.RowStyles(5).Height = 0

        ' All five columns get the same width, equal to lrdif (192 at DispScale 1).
        PanelQuickAgitatorDesign.TlpQadImpSystem.ColumnStyles(0).Width = CInt(50 * 3.84 * DispScale)
        PanelQuickAgitatorDesign.TlpQadImpSystem.ColumnStyles(1).Width = CInt(50 * 3.84 * DispScale)
        PanelQuickAgitatorDesign.TlpQadImpSystem.ColumnStyles(2).Width = CInt(50 * 3.84 * DispScale)
        PanelQuickAgitatorDesign.TlpQadImpSystem.ColumnStyles(3).Width = CInt(50 * 3.84 * DispScale)
        PanelQuickAgitatorDesign.TlpQadImpSystem.ColumnStyles(4).Width = CInt(50 * 3.84 * DispScale)

    End Sub

    ''' <summary>
    ''' Runs in a fixed order: fill the list, preselect a system, size the controls, draw the
    ''' sketches, then show the dialog. The wait cursor covers only the preparation and is reset
    ''' before ShowDialog, which blocks until the dialog closes.
    ''' </summary>
    Public Sub DisplayAgitatorForm()
        AppMain.Cursor = Cursors.WaitCursor

        ' Must come first, because it clears and refills CbImpellerType and sets the radio Tags
        ' that the Text assignments below must match.
        FillCbImpellerTypeList()

        ' The pump-direction toggle is saved and switched off while the sketches are drawn, then
        ' restored before the dialog opens.
        Dim tempshowpump As Boolean = AppMain.TsDrawPumpDirection.Checked
        AppMain.TsDrawPumpDirection.Checked = False

        ' The branches are tested in order, so a design with both solids and gas always gets the
        ' three phase system, even if its solids would also count as floating. VB And evaluates
        ' both operands here, so each flag is read every time.
        If (SolidSuspension(DsgnActive) And GasDispersion(DsgnActive)) Then
            PanelQuickAgitatorDesign.CbImpellerType.Text = "Three Phase System"
            PanelQuickAgitatorDesign.RbQuickA5.Checked = True
        ElseIf (SolidSuspension(DsgnActive) And SolidDensity(DsgnActive) < Density(0, DsgnActive)) Then
            PanelQuickAgitatorDesign.CbImpellerType.Text = "Floating Solids System"
            PanelQuickAgitatorDesign.RbQuickA10.Checked = True
        ElseIf (SolidSuspension(DsgnActive)) Then
            PanelQuickAgitatorDesign.CbImpellerType.Text = "Solids Suspension System"
            PanelQuickAgitatorDesign.RbQuickA3.Checked = True
        ElseIf (GasDispersion(DsgnActive) And (Not PanelQuickAgitatorDesign.RbQuickWideHF.Checked)) Then
            PanelQuickAgitatorDesign.CbImpellerType.Text = "Gas Dispersion System"
            PanelQuickAgitatorDesign.RbQuickA4.Checked = True ' GD Torus
        ElseIf (GasDispersion(DsgnActive) And PanelQuickAgitatorDesign.RbQuickWideHF.Checked) Then
            PanelQuickAgitatorDesign.CbImpellerType.Text = "Wide Blade Hydrofoil System"
            PanelQuickAgitatorDesign.RbQuickWideHF.Checked = True
        Else
            PanelQuickAgitatorDesign.CbImpellerType.Text = "Hydrofoil System"
            PanelQuickAgitatorDesign.RbQuickA2.Checked = True
        End If
        ' Sizing happens after the selection and before drawing, so the sketches are drawn into
        ' controls that already have their final size.
        SizeAgitatorForm()

        DrawAgitatorSystems()

        AppMain.TsDrawPumpDirection.Checked = tempshowpump
        AppMain.Cursor = Cursors.Default
        PanelQuickAgitatorDesign.ShowDialog()

    End Sub

    ''' <summary>
    ''' Draws four sketches. Before each one, the active design is copied again into scratch slot 2,
    ''' so the impellers replaced for one sketch do not carry into the next. The pairs of
    ''' replacement code and draw target are 2→7, 3→9, 8→8 and 9→10. DsgnActive itself is only read.
    ''' </summary>
    Public Sub DrawAgitatorSystems()
        ' DsgnActive is active design when this form is displayed

        DesignListManagement.AllDataCopyDesign(DsgnActive, 2)
        ReplaceImpellers(2, 2, False)
        DrawTankSketch(2, 0, 7)

        DesignListManagement.AllDataCopyDesign(DsgnActive, 2)
        ReplaceImpellers(3, 2, False)
        DrawTankSketch(2, 0, 9)

        DesignListManagement.AllDataCopyDesign(DsgnActive, 2)
        ReplaceImpellers(8, 2, False)
        DrawTankSketch(2, 0, 8)

        DesignListManagement.AllDataCopyDesign(DsgnActive, 2)
        ReplaceImpellers(9, 2, False)
        DrawTankSketch(2, 0, 10)

    End Sub

    ''' <summary>
    ''' When ShowAll is False, the seven extra systems get the empty sprite image and are hidden
    ''' together with their radios, and nothing is drawn. When True, all seven are first made
    ''' visible and then drawn. Some of them may be hidden again by the vessel-shape and
    ''' liquid-level checks that follow.
    ''' </summary>
    Public Sub DrawAgitatorSystemsSpecial()
        ' DsgnActive is active design when this form is displayed

        If Not ShowAll Then
            ' Suppress Draw for systems given by More Agitators
            PanelQuickAgitatorDesign.PbQuickA6.BackgroundImage = Sprites_Arrows.PbEmpty.BackgroundImage
            PanelQuickAgitatorDesign.PbQuickA7.BackgroundImage = Sprites_Arrows.PbEmpty.BackgroundImage
            PanelQuickAgitatorDesign.PbQuickA8.BackgroundImage = Sprites_Arrows.PbEmpty.BackgroundImage
            PanelQuickAgitatorDesign.PbQuickMagnetic.BackgroundImage = Sprites_Arrows.PbEmpty.BackgroundImage
            PanelQuickAgitatorDesign.PbQuickSide.BackgroundImage = Sprites_Arrows.PbEmpty.BackgroundImage
            PanelQuickAgitatorDesign.PbQuickRS.BackgroundImage = Sprites_Arrows.PbEmpty.BackgroundImage
            PanelQuickAgitatorDesign.PbQuickCounterFlow.BackgroundImage = Sprites_Arrows.PbEmpty.BackgroundImage
            ' 20170411
            PanelQuickAgitatorDesign.PbQuickA6.Visible = False
            PanelQuickAgitatorDesign.PbQuickA7.Visible = False
            PanelQuickAgitatorDesign.PbQuickA8.Visible = False
            PanelQuickAgitatorDesign.PbQuickMagnetic.Visible = False
            PanelQuickAgitatorDesign.PbQuickSide.Visible = False
            PanelQuickAgitatorDesign.PbQuickRS.Visible = False
            PanelQuickAgitatorDesign.PbQuickCounterFlow.Visible = False
            PanelQuickAgitatorDesign.RbQuickA6.Visible = False
            PanelQuickAgitatorDesign.RbQuickA7.Visible = False
            PanelQuickAgitatorDesign.RbQuickA8.Visible = False
            PanelQuickAgitatorDesign.RbQuickMagnetic.Visible = False
            PanelQuickAgitatorDesign.RbQuickSide.Visible = False
            PanelQuickAgitatorDesign.RbQuickRS.Visible = False
            PanelQuickAgitatorDesign.RbQuickCounterflow.Visible = False
        Else
            ' Everything is made visible first; the checks below may hide A8, A6 or A7 again.
            PanelQuickAgitatorDesign.PbQuickA6.Visible = True
            PanelQuickAgitatorDesign.PbQuickA7.Visible = True
            PanelQuickAgitatorDesign.PbQuickA8.Visible = True
            PanelQuickAgitatorDesign.PbQuickMagnetic.Visible = True
            PanelQuickAgitatorDesign.PbQuickSide.Visible = True
            PanelQuickAgitatorDesign.PbQuickRS.Visible = True
            PanelQuickAgitatorDesign.PbQuickCounterFlow.Visible = True
            PanelQuickAgitatorDesign.RbQuickA6.Visible = True
            PanelQuickAgitatorDesign.RbQuickA7.Visible = True
            PanelQuickAgitatorDesign.RbQuickA8.Visible = True
            PanelQuickAgitatorDesign.RbQuickMagnetic.Visible = True
            PanelQuickAgitatorDesign.RbQuickSide.Visible = True
            PanelQuickAgitatorDesign.RbQuickRS.Visible = True
            PanelQuickAgitatorDesign.RbQuickCounterflow.Visible = True

            ' Draw special systems from more agitators selections

            DesignListManagement.AllDataCopyDesign(DsgnActive, 2)
            ' The vessel-shape test reads the scratch copy in slot 2, which at this point matches
            ' DsgnActive. A8 is drawn only for a cylindrical vessel. Otherwise it is hidden and
            ' its image blanked, so a sketch from an earlier showing is not left behind.
            If CylindricalVessel(2) Then
                DesignListManagement.AllDataCopyDesign(DsgnActive, 2)
                ReplaceImpellers(4, 2, False)
                DrawTankSketch(2, 0, 13)
                PanelQuickAgitatorDesign.PbQuickA8.Visible = True
                PanelQuickAgitatorDesign.RbQuickA8.Visible = True
            Else
                PanelQuickAgitatorDesign.PbQuickA8.Visible = False
                PanelQuickAgitatorDesign.RbQuickA8.Visible = False
                ' Only A8 has its image cleared in its hidden case; A6 and A7 are just hidden and
                ' keep whatever image they had.
                PanelQuickAgitatorDesign.PbQuickA8.BackgroundImage = Sprites_Arrows.PbEmpty.BackgroundImage
            End If

            DesignListManagement.AllDataCopyDesign(DsgnActive, 2)
            ' A6 is drawn when the operating level reaches the bottom depth plus half the straight
            ' side, or plus half VesselT. Because the two tests are ORed, the lower threshold
            ' decides. Example: BottomDepth 0.5, StraightSide 2, VesselT 2.4 give thresholds 1.5
            ' and 1.7, so a level of 1.6 passes and 1.4 fails.
            If (LevelOperating(2) >= BottomDepth(2) + 0.5 * StraightSide(0, 2)) Or (LevelOperating(2) >= BottomDepth(2) + 0.5 * VesselT(0, 2)) Then
                ReplaceImpellers(6, 2, False)
                DrawTankSketch(2, 0, 11)
                PanelQuickAgitatorDesign.PbQuickA6.Visible = True
                PanelQuickAgitatorDesign.RbQuickA6.Visible = True
            Else
                PanelQuickAgitatorDesign.PbQuickA6.Visible = False
                PanelQuickAgitatorDesign.RbQuickA6.Visible = False
            End If

            DesignListManagement.AllDataCopyDesign(DsgnActive, 2)
            ' The same level test is repeated on a fresh copy, so A7 follows exactly the same
            ' visibility rule as A6.
            If (LevelOperating(2) >= BottomDepth(2) + 0.5 * StraightSide(0, 2)) Or (LevelOperating(2) >= BottomDepth(2) + 0.5 * VesselT(0, 2)) Then
                ReplaceImpellers(7, 2, False)
                DrawTankSketch(2, 0, 12)
                PanelQuickAgitatorDesign.PbQuickA7.Visible = True
                PanelQuickAgitatorDesign.RbQuickA7.Visible = True
            Else
                PanelQuickAgitatorDesign.PbQuickA7.Visible = False
                PanelQuickAgitatorDesign.RbQuickA7.Visible = False
            End If

            ' The last four systems are drawn without any condition (pairs 12→21, 15→19, 16→20,
            ' 17→22). They keep the visibility set at the start of this branch.
            DesignListManagement.AllDataCopyDesign(DsgnActive, 2)
            ReplaceImpellers(12, 2, False)
            DrawTankSketch(2, 0, 21)

            DesignListManagement.AllDataCopyDesign(DsgnActive, 2)
            ReplaceImpellers(15, 2, False)
            DrawTankSketch(2, 0, 19)

            DesignListManagement.AllDataCopyDesign(DsgnActive, 2)
            ReplaceImpellers(16, 2, False)
            DrawTankSketch(2, 0, 20)

            DesignListManagement.AllDataCopyDesign(DsgnActive, 2)
            ReplaceImpellers(17, 2, False)
            DrawTankSketch(2, 0, 22)

        End If

    End Sub


    ''' <summary>
    ''' Lets a click on a picture act like a click on its radio button, then moves keyboard focus to
    ''' that radio. Both arguments are Object, so the calls on them are late-bound.
    ''' </summary>
    Public Sub AgitatorPictureClicked(RbAgitatorAlias As Object, PbAgitatorAlias As Object)

        ' The PbAgitatorAlias argument is passed on but is not read by AgitatorRBClicked.
        AgitatorRBClicked(RbAgitatorAlias, PbAgitatorAlias)

        RbAgitatorAlias.Focus()

    End Sub

    ''' <summary>
    ''' Checks the given radio and copies its Tag into the combo text. Since the Tag holds the full
    ''' system name set in FillCbImpellerTypeList, the combo text matches one of its entries. Member
    ''' names are resolved late and without regard to case.
    ''' </summary>
    Public Sub AgitatorRBClicked(RbAgitatorAlias As Object, PbAgitatorAlias As Object)

        RbAgitatorAlias.checked = True

        PanelQuickAgitatorDesign.CbImpellerType.Text = RbAgitatorAlias.tag

    End Sub

    ''' <summary>
    ''' Maps a system name to its radio button by case-insensitive substring tests, taken in order.
    ''' Order matters: "Wide Blade Hydrofoil System" hits WIDE before HYDROFOIL and so gives
    ''' RbQuickWideHF, while "Hydrofoil System" gives RbQuickA2. A name that matches no test also
    ''' falls back to RbQuickA2. A Nothing argument throws at ToUpper.
    ''' </summary>
    Public Function RbAgitatorAlias(SelectedAgitatorName As String) As Object
        Dim ImpellerRbNameUC = SelectedAgitatorName.ToUpper

        ' "PBT" lets short names for the pitched blade map to the same radio as the full "Pitched
        ' Blade System".
        If ImpellerRbNameUC.Contains("PITCHED") Or ImpellerRbNameUC.Contains("PBT") Then
            Return PanelQuickAgitatorDesign.RbQuickA1
        ElseIf ImpellerRbNameUC.Contains("ROTOR") Then
            Return PanelQuickAgitatorDesign.RbQuickRS
        ElseIf ImpellerRbNameUC.Contains("WIDE") Then
            Return PanelQuickAgitatorDesign.RbQuickWideHF
        ElseIf ImpellerRbNameUC.Contains("HYDROFOIL") Then
            Return PanelQuickAgitatorDesign.RbQuickA2
        ElseIf ImpellerRbNameUC.Contains("SUSPENSION") Then
            Return PanelQuickAgitatorDesign.RbQuickA3
        ElseIf ImpellerRbNameUC.Contains("FLOATING") Then
            Return PanelQuickAgitatorDesign.RbQuickA10
        ElseIf ImpellerRbNameUC.Contains("GAS") Then
            Return PanelQuickAgitatorDesign.RbQuickA4
        ElseIf ImpellerRbNameUC.Contains("THREE") Then
            Return PanelQuickAgitatorDesign.RbQuickA5
        ElseIf ImpellerRbNameUC.Contains("DRAWDOWN") Then
            Return PanelQuickAgitatorDesign.RbQuickA6
        ElseIf ImpellerRbNameUC.Contains("SURFACE") Then
            Return PanelQuickAgitatorDesign.RbQuickA7
        ElseIf ImpellerRbNameUC.Contains("HELICAL") Then
            Return PanelQuickAgitatorDesign.RbQuickA8
        ElseIf ImpellerRbNameUC.Contains("GLASS") Then
            Return PanelQuickAgitatorDesign.RbQuickA9
        ElseIf ImpellerRbNameUC.Contains("MAGNETIC") Then
            Return PanelQuickAgitatorDesign.RbQuickMagnetic
        ElseIf ImpellerRbNameUC.Contains("COUNTER") Then
            Return PanelQuickAgitatorDesign.RbQuickCounterflow
        ElseIf ImpellerRbNameUC.Contains("SIDE") Then
            Return PanelQuickAgitatorDesign.RbQuickSide
        Else
            Return PanelQuickAgitatorDesign.RbQuickA2
        End If

    End Function

    ''' <summary>
    ''' Walks all fifteen style radios and checks a radio only if its Tag equals the given name
    ''' exactly, unlike the substring tests in RbAgitatorAlias. The Tags set in
    ''' FillCbImpellerTypeList are all different, so at most one radio ends up checked. A name that
    ''' matches no Tag leaves every radio unchecked.
    ''' </summary>
    Public Sub CheckAgitatorStyleRadioButtons(SelectedAgitatorName As String)

        If PanelQuickAgitatorDesign.RbQuickA1.Tag <> SelectedAgitatorName Then
            PanelQuickAgitatorDesign.RbQuickA1.Checked = False
        Else
            PanelQuickAgitatorDesign.RbQuickA1.Checked = True
        End If

        If PanelQuickAgitatorDesign.RbQuickA2.Tag <> SelectedAgitatorName Then
            PanelQuickAgitatorDesign.RbQuickA2.Checked = False
        Else
            PanelQuickAgitatorDesign.RbQuickA2.Checked = True
        End If

        If PanelQuickAgitatorDesign.RbQuickA3.Tag <> SelectedAgitatorName Then
            PanelQuickAgitatorDesign.RbQuickA3.Checked = False
        Else
            PanelQuickAgitatorDesign.RbQuickA3.Checked = True
        End If

        If PanelQuickAgitatorDesign.RbQuickA4.Tag <> SelectedAgitatorName Then
            PanelQuickAgitatorDesign.RbQuickA4.Checked = False
        Else
            PanelQuickAgitatorDesign.RbQuickA4.Checked = True
        End If

        If PanelQuickAgitatorDesign.RbQuickA5.Tag <> SelectedAgitatorName Then
            PanelQuickAgitatorDesign.RbQuickA5.Checked = False
        Else
            PanelQuickAgitatorDesign.RbQuickA5.Checked = True
        End If

        If PanelQuickAgitatorDesign.RbQuickA6.Tag <> SelectedAgitatorName Then
            PanelQuickAgitatorDesign.RbQuickA6.Checked = False
        Else
            PanelQuickAgitatorDesign.RbQuickA6.Checked = True
        End If

        If PanelQuickAgitatorDesign.RbQuickA7.Tag <> SelectedAgitatorName Then
            PanelQuickAgitatorDesign.RbQuickA7.Checked = False
        Else
            PanelQuickAgitatorDesign.RbQuickA7.Checked = True
        End If

        If PanelQuickAgitatorDesign.RbQuickA8.Tag <> SelectedAgitatorName Then
            PanelQuickAgitatorDesign.RbQuickA8.Checked = False
        Else
            PanelQuickAgitatorDesign.RbQuickA8.Checked = True
        End If

        If PanelQuickAgitatorDesign.RbQuickA9.Tag <> SelectedAgitatorName Then
            PanelQuickAgitatorDesign.RbQuickA9.Checked = False
        Else
            PanelQuickAgitatorDesign.RbQuickA9.Checked = True
        End If

        If PanelQuickAgitatorDesign.RbQuickA10.Tag <> SelectedAgitatorName Then
            PanelQuickAgitatorDesign.RbQuickA10.Checked = False
        Else
            PanelQuickAgitatorDesign.RbQuickA10.Checked = True
        End If

        If PanelQuickAgitatorDesign.RbQuickWideHF.Tag <> SelectedAgitatorName Then
            PanelQuickAgitatorDesign.RbQuickWideHF.Checked = False
        Else
            PanelQuickAgitatorDesign.RbQuickWideHF.Checked = True
        End If

        If PanelQuickAgitatorDesign.RbQuickMagnetic.Tag <> SelectedAgitatorName Then
            PanelQuickAgitatorDesign.RbQuickMagnetic.Checked = False
        Else
            PanelQuickAgitatorDesign.RbQuickMagnetic.Checked = True
        End If

        If PanelQuickAgitatorDesign.RbQuickSide.Tag <> SelectedAgitatorName Then
            PanelQuickAgitatorDesign.RbQuickSide.Checked = False
        Else
            PanelQuickAgitatorDesign.RbQuickSide.Checked = True
        End If

        If PanelQuickAgitatorDesign.RbQuickRS.Tag <> SelectedAgitatorName Then
            PanelQuickAgitatorDesign.RbQuickRS.Checked = False
        Else
            PanelQuickAgitatorDesign.RbQuickRS.Checked = True
        End If

        If PanelQuickAgitatorDesign.RbQuickCounterflow.Tag <> SelectedAgitatorName Then
            PanelQuickAgitatorDesign.RbQuickCounterflow.Checked = False
        Else
            PanelQuickAgitatorDesign.RbQuickCounterflow.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Builds the table of system names, refills CbImpellerType and writes each radio's caption and
    ''' each radio and picture Tag. It also sets the visibility of every system except the first
    ''' five.
    ''' </summary>
    Public Sub FillCbImpellerTypeList()
        ' Controls whether the extended list and the extra radios are shown; it is combined with
        ' the vessel-shape test further down.
        Dim showwide As Boolean = False  ' Define for each case

        ' The flag is raised for the whole fill, and the saved value is put back at the end rather
        ' than False. That way a caller that had already raised it keeps it raised after this
        ' returns.
        Dim save As Boolean = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True

        ' Rows 1 to 15 are used and row 0 stays empty. Column 0 holds the full name used for combo
        ' items and Tags, and column 1 holds the short radio caption.
        Dim ImpTypeListA(15, 1) As String
        Dim i As Integer

        ' ImpTypeListA - a list of system types that can be included in a blending (combination) system
        ImpTypeListA(1, 0) = "Pitched Blade System"
        ImpTypeListA(2, 0) = "Hydrofoil System"
        ImpTypeListA(3, 0) = "Solids Suspension System"
        ImpTypeListA(4, 0) = "Gas Dispersion System"
        ImpTypeListA(5, 0) = "Three Phase System"
        ImpTypeListA(6, 0) = "Material Drawdown System"
        ImpTypeListA(7, 0) = "Surface Vortex System"
        ImpTypeListA(8, 0) = "Helical Ribbon Impeller"
        ImpTypeListA(9, 0) = "Glass Lined System"
        ImpTypeListA(10, 0) = "Floating Solids System"
        ImpTypeListA(11, 0) = "Dispersion / Rotor-Stator System"
        ImpTypeListA(12, 0) = "Wide Blade Hydrofoil System"
        ImpTypeListA(13, 0) = "Magnetic Impeller System"
        ImpTypeListA(14, 0) = "Side Entering System"
        ImpTypeListA(15, 0) = "Counterflow Impeller System"

        ImpTypeListA(1, 1) = "Pitched Blade"
        ImpTypeListA(2, 1) = "Hydrofoil"
        ImpTypeListA(3, 1) = "Solids Suspension"
        ImpTypeListA(4, 1) = "Gas Dispersion"
        ImpTypeListA(5, 1) = "Three Phase"
        ImpTypeListA(6, 1) = "Material Drawdown"
        ImpTypeListA(7, 1) = "Surface Vortex"
        ImpTypeListA(8, 1) = "Helical Ribbon"
        ImpTypeListA(9, 1) = "Glass Lined"
        ImpTypeListA(10, 1) = "Floating Solids"
        ImpTypeListA(11, 1) = "Rotor-Stator"
        ImpTypeListA(12, 1) = "Wide Blade HF"
        ImpTypeListA(13, 1) = "Magnetic Impellers"
        ImpTypeListA(14, 1) = "Side Entering"
        ImpTypeListA(15, 1) = "Counterflow"

        PanelQuickAgitatorDesign.CbImpellerType.Items.Clear()
        ' The drop-down shows one item at a time; more can be reached by scrolling.
        PanelQuickAgitatorDesign.CbImpellerType.MaxDropDownItems = 1

        ' The first five systems are always listed.
        For i = 1 To 5
            PanelQuickAgitatorDesign.CbImpellerType.Items().add(ImpTypeListA(i, 0))
        Next

        ' When this branch runs, the remaining systems are appended in the order 9, 10, 6, 7, 8,
        ' then 11 to 15, so the combo order differs from the table index order. All the extra
        ' radios and pictures are then shown; otherwise they are hidden.
        If showwide And CylindricalVessel(DsgnActive) Then

            For i = 9 To 10
                PanelQuickAgitatorDesign.CbImpellerType.Items().add(ImpTypeListA(i, 0))
            Next

            For i = 6 To 8
                PanelQuickAgitatorDesign.CbImpellerType.Items().add(ImpTypeListA(i, 0))
            Next

            For i = 11 To 15
                PanelQuickAgitatorDesign.CbImpellerType.Items().add(ImpTypeListA(i, 0))
            Next
            PanelQuickAgitatorDesign.RbQuickA6.Visible = True
            PanelQuickAgitatorDesign.PbQuickA6.Visible = True
            PanelQuickAgitatorDesign.RbQuickA7.Visible = True
            PanelQuickAgitatorDesign.PbQuickA7.Visible = True
            PanelQuickAgitatorDesign.RbQuickA8.Visible = True
            PanelQuickAgitatorDesign.PbQuickA8.Visible = True
            PanelQuickAgitatorDesign.RbQuickA9.Visible = True
            PanelQuickAgitatorDesign.PbQuickA9.Visible = True
            PanelQuickAgitatorDesign.RbQuickA10.Visible = True
            PanelQuickAgitatorDesign.PbQuickA10.Visible = True
            PanelQuickAgitatorDesign.RbQuickWideHF.Visible = True
            PanelQuickAgitatorDesign.PbQuickWideHF.Visible = True
            PanelQuickAgitatorDesign.RbQuickMagnetic.Visible = True
            PanelQuickAgitatorDesign.PbQuickMagnetic.Visible = True
            PanelQuickAgitatorDesign.RbQuickSide.Visible = True
            PanelQuickAgitatorDesign.PbQuickSide.Visible = True
            PanelQuickAgitatorDesign.RbQuickRS.Visible = True
            PanelQuickAgitatorDesign.PbQuickRS.Visible = True
            PanelQuickAgitatorDesign.RbQuickCounterflow.Visible = True
            PanelQuickAgitatorDesign.PbQuickCounterFlow.Visible = True
        Else  ' 20170411
            PanelQuickAgitatorDesign.RbQuickA6.Visible = False
            PanelQuickAgitatorDesign.PbQuickA6.Visible = False
            PanelQuickAgitatorDesign.RbQuickA7.Visible = False
            PanelQuickAgitatorDesign.PbQuickA7.Visible = False
            PanelQuickAgitatorDesign.RbQuickA8.Visible = False
            PanelQuickAgitatorDesign.PbQuickA8.Visible = False
            PanelQuickAgitatorDesign.RbQuickA9.Visible = False
            PanelQuickAgitatorDesign.PbQuickA9.Visible = False
            PanelQuickAgitatorDesign.RbQuickA10.Visible = False
            PanelQuickAgitatorDesign.PbQuickA10.Visible = False
            PanelQuickAgitatorDesign.RbQuickWideHF.Visible = False
            PanelQuickAgitatorDesign.PbQuickWideHF.Visible = False
            PanelQuickAgitatorDesign.RbQuickMagnetic.Visible = False
            PanelQuickAgitatorDesign.PbQuickMagnetic.Visible = False
            PanelQuickAgitatorDesign.RbQuickSide.Visible = False
            PanelQuickAgitatorDesign.PbQuickSide.Visible = False
            PanelQuickAgitatorDesign.RbQuickRS.Visible = False
            PanelQuickAgitatorDesign.PbQuickRS.Visible = False
            PanelQuickAgitatorDesign.RbQuickCounterflow.Visible = False
            PanelQuickAgitatorDesign.PbQuickCounterFlow.Visible = False
        End If
        ' The captions and Tags below are set on every call, whichever branch ran. Each picture
        ' shares its radio's Tag, so a click on either control gives the same full name. Note that
        ' the rotor-stator radio takes index 11 and the wide blade radio index 12.
        PanelQuickAgitatorDesign.RbQuickA1.Text = ImpTypeListA(1, 1)
        PanelQuickAgitatorDesign.RbQuickA1.Tag = ImpTypeListA(1, 0)
        PanelQuickAgitatorDesign.PbQuickA1.Tag = ImpTypeListA(1, 0)

        PanelQuickAgitatorDesign.RbQuickA2.Text = ImpTypeListA(2, 1)
        PanelQuickAgitatorDesign.RbQuickA2.Tag = ImpTypeListA(2, 0)
        PanelQuickAgitatorDesign.PbQuickA2.Tag = ImpTypeListA(2, 0)

        PanelQuickAgitatorDesign.RbQuickA3.Text = ImpTypeListA(3, 1)
        PanelQuickAgitatorDesign.RbQuickA3.Tag = ImpTypeListA(3, 0)
        PanelQuickAgitatorDesign.PbQuickA3.Tag = ImpTypeListA(3, 0)

        PanelQuickAgitatorDesign.RbQuickA4.Text = ImpTypeListA(4, 1)
        PanelQuickAgitatorDesign.RbQuickA4.Tag = ImpTypeListA(4, 0)
        PanelQuickAgitatorDesign.PbQuickA4.Tag = ImpTypeListA(4, 0)

        PanelQuickAgitatorDesign.RbQuickA5.Text = ImpTypeListA(5, 1)
        PanelQuickAgitatorDesign.RbQuickA5.Tag = ImpTypeListA(5, 0)
        PanelQuickAgitatorDesign.PbQuickA5.Tag = ImpTypeListA(5, 0)

        PanelQuickAgitatorDesign.RbQuickA6.Text = ImpTypeListA(6, 1)
        PanelQuickAgitatorDesign.RbQuickA6.Tag = ImpTypeListA(6, 0)
        PanelQuickAgitatorDesign.PbQuickA6.Tag = ImpTypeListA(6, 0)

        PanelQuickAgitatorDesign.RbQuickA7.Text = ImpTypeListA(7, 1)
        PanelQuickAgitatorDesign.RbQuickA7.Tag = ImpTypeListA(7, 0)
        PanelQuickAgitatorDesign.PbQuickA7.Tag = ImpTypeListA(7, 0)

        PanelQuickAgitatorDesign.RbQuickA8.Text = ImpTypeListA(8, 1)
        PanelQuickAgitatorDesign.RbQuickA8.Tag = ImpTypeListA(8, 0)
        PanelQuickAgitatorDesign.PbQuickA8.Tag = ImpTypeListA(8, 0)

        PanelQuickAgitatorDesign.RbQuickA9.Text = ImpTypeListA(9, 1)
        PanelQuickAgitatorDesign.RbQuickA9.Tag = ImpTypeListA(9, 0)
        PanelQuickAgitatorDesign.PbQuickA9.Tag = ImpTypeListA(9, 0)

        PanelQuickAgitatorDesign.RbQuickA10.Text = ImpTypeListA(10, 1)
        PanelQuickAgitatorDesign.RbQuickA10.Tag = ImpTypeListA(10, 0)
        PanelQuickAgitatorDesign.PbQuickA10.Tag = ImpTypeListA(10, 0)

        PanelQuickAgitatorDesign.RbQuickRS.Text = ImpTypeListA(11, 1)
        PanelQuickAgitatorDesign.RbQuickRS.Tag = ImpTypeListA(11, 0)
        PanelQuickAgitatorDesign.PbQuickRS.Tag = ImpTypeListA(11, 0)

        PanelQuickAgitatorDesign.RbQuickWideHF.Text = ImpTypeListA(12, 1)
        PanelQuickAgitatorDesign.RbQuickWideHF.Tag = ImpTypeListA(12, 0)
        PanelQuickAgitatorDesign.PbQuickWideHF.Tag = ImpTypeListA(12, 0)

        PanelQuickAgitatorDesign.RbQuickMagnetic.Text = ImpTypeListA(13, 1)
        PanelQuickAgitatorDesign.RbQuickMagnetic.Tag = ImpTypeListA(13, 0)
        PanelQuickAgitatorDesign.PbQuickMagnetic.Tag = ImpTypeListA(13, 0)

        PanelQuickAgitatorDesign.RbQuickSide.Text = ImpTypeListA(14, 1)
        PanelQuickAgitatorDesign.RbQuickSide.Tag = ImpTypeListA(14, 0)
        PanelQuickAgitatorDesign.PbQuickSide.Tag = ImpTypeListA(14, 0)

        PanelQuickAgitatorDesign.RbQuickCounterflow.Text = ImpTypeListA(15, 1)
        PanelQuickAgitatorDesign.RbQuickCounterflow.Tag = ImpTypeListA(15, 0)
        PanelQuickAgitatorDesign.PbQuickCounterFlow.Tag = ImpTypeListA(15, 0)

        ' Restores the caller's value of the flag saved on entry.
        InputValuesAreBeingSetProgrammatically = save

    End Sub

    ''' <summary>
    ''' Gives all fifteen system pictures the same square size of Npix * fscale pixels. CInt rounds
    ''' halves to even: for example, Npix 150 and fscale 1.25 give 187.5, which becomes 188.
    ''' </summary>
    Public Sub SizeQuickAgDesPicBoxes(Npix As Integer, fscale As Double)

        ' Auto-sizing is turned off first, so that the explicit Size set below is kept for each
        ' picture.
        PanelQuickAgitatorDesign.PbQuickA1.Autosize = False
        PanelQuickAgitatorDesign.PbQuickA2.Autosize = False
        PanelQuickAgitatorDesign.PbQuickA3.Autosize = False
        PanelQuickAgitatorDesign.PbQuickA4.Autosize = False
        PanelQuickAgitatorDesign.PbQuickA5.Autosize = False
        PanelQuickAgitatorDesign.PbQuickA6.Autosize = False
        PanelQuickAgitatorDesign.PbQuickA7.Autosize = False
        PanelQuickAgitatorDesign.PbQuickA8.Autosize = False
        PanelQuickAgitatorDesign.PbQuickA9.Autosize = False
        PanelQuickAgitatorDesign.PbQuickA10.Autosize = False
        PanelQuickAgitatorDesign.PbQuickCounterFlow.Autosize = False
        PanelQuickAgitatorDesign.PbQuickMagnetic.Autosize = False
        PanelQuickAgitatorDesign.PbQuickRS.Autosize = False
        PanelQuickAgitatorDesign.PbQuickSide.Autosize = False
        PanelQuickAgitatorDesign.PbQuickWideHF.Autosize = False

        PanelQuickAgitatorDesign.PbQuickA1.Size = New Size(CInt(Npix * fscale), CInt(Npix * fscale))
        PanelQuickAgitatorDesign.PbQuickA2.Size = New Size(CInt(Npix * fscale), CInt(Npix * fscale))
        PanelQuickAgitatorDesign.PbQuickA3.Size = New Size(CInt(Npix * fscale), CInt(Npix * fscale))
        PanelQuickAgitatorDesign.PbQuickA4.Size = New Size(CInt(Npix * fscale), CInt(Npix * fscale))
        PanelQuickAgitatorDesign.PbQuickA5.Size = New Size(CInt(Npix * fscale), CInt(Npix * fscale))
        PanelQuickAgitatorDesign.PbQuickA6.Size = New Size(CInt(Npix * fscale), CInt(Npix * fscale))
        PanelQuickAgitatorDesign.PbQuickA7.Size = New Size(CInt(Npix * fscale), CInt(Npix * fscale))
        PanelQuickAgitatorDesign.PbQuickA8.Size = New Size(CInt(Npix * fscale), CInt(Npix * fscale))
        PanelQuickAgitatorDesign.PbQuickA9.Size = New Size(CInt(Npix * fscale), CInt(Npix * fscale))
        PanelQuickAgitatorDesign.PbQuickA10.Size = New Size(CInt(Npix * fscale), CInt(Npix * fscale))
        PanelQuickAgitatorDesign.PbQuickCounterFlow.Size = New Size(CInt(Npix * fscale), CInt(Npix * fscale))
        PanelQuickAgitatorDesign.PbQuickMagnetic.Size = New Size(CInt(Npix * fscale), CInt(Npix * fscale))
        PanelQuickAgitatorDesign.PbQuickRS.Size = New Size(CInt(Npix * fscale), CInt(Npix * fscale))
        PanelQuickAgitatorDesign.PbQuickSide.Size = New Size(CInt(Npix * fscale), CInt(Npix * fscale))
        PanelQuickAgitatorDesign.PbQuickWideHF.Size = New Size(CInt(Npix * fscale), CInt(Npix * fscale))

    End Sub

End Module
