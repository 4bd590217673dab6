' Keeps the impeller tab of the main form in line with the stored design data. It recolours the
' input controls, clears one impeller's blade and pumping fields, shows or hides the hub and
' turbulent power-number rows, and swaps two neighbouring impellers' values in AllData. It also
' answers per-impeller questions about which options apply. The form has four numbered columns of
' controls; when RbImpellers58 is checked, those same columns stand for impeller indices 4 to 7
' instead of 0 to 3. SwapImpellers takes an undo copy before it touches AllData, then refills the
' forms, recalculates and refills them again.
Partial Module CodeTabImpellers

    ''' <summary>
    ''' Gives every combo box, dimension text box, clearance text box and note box in all four
    ''' impeller columns the same background colour, SyvivelTBbackColor.
    ''' </summary>
    Public Sub SetImpellerFormColors()
        AppMain.CB041impstyle1.BackColor = SyvivelTBbackColor
        AppMain.CB051imptype1.BackColor = SyvivelTBbackColor
        AppMain.CB061nrblades1.BackColor = SyvivelTBbackColor
        AppMain.CB071pumpdir1.BackColor = SyvivelTBbackColor
        AppMain.CBimpellerdrive1.BackColor = SyvivelTBbackColor
        AppMain.TB081D1.BackColor = SyvivelTBbackColor
        AppMain.TB091bladewidth1.BackColor = SyvivelTBbackColor
        AppMain.TB111bladeangle1.BackColor = SyvivelTBbackColor
        AppMain.TB121impnr1.BackColor = SyvivelTBbackColor
        AppMain.TB131firstc1.BackColor = SyvivelTBbackColor
        AppMain.TB141lastc1.BackColor = SyvivelTBbackColor
        AppMain.CB042impstyle2.BackColor = SyvivelTBbackColor
        AppMain.CB052imptype2.BackColor = SyvivelTBbackColor
        AppMain.CB062nrblades2.BackColor = SyvivelTBbackColor
        AppMain.CB072pumpdir2.BackColor = SyvivelTBbackColor
        AppMain.CBimpellerdrive2.BackColor = SyvivelTBbackColor
        AppMain.TB082D2.BackColor = SyvivelTBbackColor
        AppMain.TB092bladewidth2.BackColor = SyvivelTBbackColor
        AppMain.TB112bladeangle2.BackColor = SyvivelTBbackColor
        AppMain.TB122impnr2.BackColor = SyvivelTBbackColor
        AppMain.TB132firstc2.BackColor = SyvivelTBbackColor
        AppMain.TB142lastc2.BackColor = SyvivelTBbackColor
        AppMain.CB043impstyle3.BackColor = SyvivelTBbackColor
        AppMain.CB053imptype3.BackColor = SyvivelTBbackColor
        AppMain.CB063nrblades3.BackColor = SyvivelTBbackColor
        AppMain.CB073pumpdir3.BackColor = SyvivelTBbackColor
        AppMain.CBimpellerdrive3.BackColor = SyvivelTBbackColor
        AppMain.TB083D3.BackColor = SyvivelTBbackColor
        AppMain.TB093bladewidth3.BackColor = SyvivelTBbackColor
        AppMain.TB113bladeangle3.BackColor = SyvivelTBbackColor
        AppMain.TB123impnr3.BackColor = SyvivelTBbackColor
        AppMain.TB133firstc3.BackColor = SyvivelTBbackColor
        AppMain.TB143lastc3.BackColor = SyvivelTBbackColor
        AppMain.CB044impstyle4.BackColor = SyvivelTBbackColor
        AppMain.CB054imptype4.BackColor = SyvivelTBbackColor
        AppMain.CB064nrblades4.BackColor = SyvivelTBbackColor
        AppMain.CB074pumpdir4.BackColor = SyvivelTBbackColor
        AppMain.CBimpellerdrive4.BackColor = SyvivelTBbackColor
        AppMain.TB084D4.BackColor = SyvivelTBbackColor
        AppMain.TB094bladewidth4.BackColor = SyvivelTBbackColor
        AppMain.TB114bladeangle4.BackColor = SyvivelTBbackColor
        AppMain.TB124impnr4.BackColor = SyvivelTBbackColor
        AppMain.TB134firstc4.BackColor = SyvivelTBbackColor
        AppMain.TB144lastc4.BackColor = SyvivelTBbackColor
        AppMain.TbImpellerNote1.BackColor = SyvivelTBbackColor
        AppMain.TbImpellerNote2.BackColor = SyvivelTBbackColor
        AppMain.TbImpellerNote3.BackColor = SyvivelTBbackColor
        AppMain.TbImpellerNote4.BackColor = SyvivelTBbackColor

        ' ResumeLayout(False) lets layout logic run again without forcing a layout pass right now;
        ' the next layout event applies the colour changes.
        AppMain.TabControlRight.ResumeLayout(False)
        AppMain.TabImpellers2.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' SetNr 1 to 4 and 5 to 8 map onto the same four form columns, so both impeller rows share one
    ''' set of controls. Any other value returns without clearing anything. The blade-count and
    ''' pump-direction lists lose both their items and their text, the blade width and angle boxes
    ''' are blanked, and then the form is read back into the data so the stored values match the
    ''' empty fields.
    ''' </summary>
    Public Sub ClearImpellerProperties(SetNr As Integer) 'Clear Nr of Blades and Pumping direction
        'This happens only after clicking the deleteImpellerProperty in the contecxt box of the TbImpellerType      
        Dim Store As Boolean = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True


        Dim CBpumpdir, CBnrblades As ComboBox
        Dim TBbladewidth, TBbladeangle As TextBox
        Dim TBimpnr, TBfirstc, TBLastc As TextBox
        Dim LBimpnr, LBfirstc, LBlastc, LBbladeheightR As Label

        ' Example: SetNr 6 selects the column-2 controls, exactly as SetNr 2 does.
        Select Case SetNr
            Case 1, 5
                CBpumpdir = AppMain.CB071pumpdir1
                CBnrblades = AppMain.CB061nrblades1
                TBbladewidth = AppMain.TB091bladewidth1
                TBbladeangle = AppMain.TB111bladeangle1
                LBimpnr = AppMain.LB240
                LBfirstc = AppMain.LB241
                LBlastc = AppMain.LB242
                LBbladeheightR = AppMain.LB243
                TBimpnr = AppMain.TB121impnr1
                TBfirstc = AppMain.TB131firstc1
                TBLastc = AppMain.TB141lastc1

            Case 2, 6
                CBpumpdir = AppMain.CB072pumpdir2
                CBnrblades = AppMain.CB062nrblades2
                TBbladewidth = AppMain.TB092bladewidth2
                TBbladeangle = AppMain.TB112bladeangle2
                LBimpnr = AppMain.LB244
                LBfirstc = AppMain.LB245
                LBlastc = AppMain.LB246
                LBbladeheightR = AppMain.LB247
                TBimpnr = AppMain.TB122impnr2
                TBfirstc = AppMain.TB132firstc2
                TBLastc = AppMain.TB142lastc2

            Case 3, 7
                CBpumpdir = AppMain.CB073pumpdir3
                CBnrblades = AppMain.CB063nrblades3
                TBbladewidth = AppMain.TB093bladewidth3
                TBbladeangle = AppMain.TB113bladeangle3
                LBimpnr = AppMain.LB248
                LBfirstc = AppMain.LB249
                LBlastc = AppMain.LB250
                LBbladeheightR = AppMain.LB251
                TBimpnr = AppMain.TB123impnr3
                TBfirstc = AppMain.TB133firstc3
                TBLastc = AppMain.TB143lastc3

            Case 4, 8
                CBpumpdir = AppMain.CB074pumpdir4
                CBnrblades = AppMain.CB064nrblades4
                TBbladewidth = AppMain.TB094bladewidth4
                TBbladeangle = AppMain.TB114bladeangle4
                LBimpnr = AppMain.LB252
                LBfirstc = AppMain.LB253
                LBlastc = AppMain.LB254
                LBbladeheightR = AppMain.LB255
                TBimpnr = AppMain.TB124impnr4
                TBfirstc = AppMain.TB134firstc4
                TBLastc = AppMain.TB144lastc4

            Case Else
                Exit Sub

        End Select


        CBnrblades.Items.Clear()
        CBnrblades.Text = ""

        CBpumpdir.Items.Clear()
        CBpumpdir.Text = ""

        TBbladewidth.Text = ""
        TBbladeangle.Text = ""
        ' Reads the just-cleared controls back into the data of the active design, so the blanks
        ' reach the stored impeller data and are not only shown on screen.
        ReadImpellerDataFromForms(DsgnActive)

        AppMain.TabControlRight.ResumeLayout(False)
        AppMain.TabImpellers2.ResumeLayout(False)

        InputValuesAreBeingSetProgrammatically = Store

    End Sub

    ''' <summary>
    ''' True only when detailed mechanical design is on for design DI, impeller i is set and its
    ''' blade thickness calculation succeeded. VB's And does not short-circuit, so all three
    ''' functions are called even when the first one is False.
    ''' </summary>
    Public Function WDatHubInput(i As Integer, DI As Integer) As Boolean

        WDatHubInput = False
        If (DetailedMechanicalDesign(DI)) And ImpSet(i, DI) And BladeThicknessCalcOK(i, DI) Then WDatHubInput = True
    End Function

    ''' <summary>
    ''' Works in two passes. The first sizes bottom rows 2 and 3 and enables or disables each hub
    ''' text box. The second sets each column's visibility from that column's set checkbox. Enable
    ''' state and visibility are separate: a disabled box still shows when its column is checked.
    ''' Row height scales with the display, for example DispScale 1.25 gives CInt(40) = 40.
    ''' </summary>
    Public Sub VisibilityImpellerFormWDatHub()
        '---------Set and Disable WDHub-------------

        Dim InManyRows As Boolean = AppMain.RbImpellers58.Checked
        Dim I As Integer = 0
        Dim Vis As Boolean
        Dim H As Integer = CInt(32 * DispScale)


        If DetailedMechanicalDesign(DsgnActive) Then
            AppMain.TlpImpellerBottom.RowStyles(2).Height = H
            AppMain.TlpImpellerBottom.RowStyles(3).Height = H

            ' With the 5 to 8 row showing, column 1 checks impeller index 4, column 2 checks index
            ' 5, and so on; the column checkboxes used further down are the same in both modes.
            If InManyRows Then I = 4

            If WDatHubInput(0 + I, DsgnActive) Then
                ObjectEnable(AppMain.TbWDhub1, False, False) 'Otherwise the tooltip is overwritten
            Else
                ObjectDisable(AppMain.TbWDhub1, True, True)
                'Tooltips in subroutine ObjectDisable
            End If

            If WDatHubInput(1 + I, DsgnActive) Then
                ObjectEnable(AppMain.TbWDhub2, False, False) 'Otherwise the tooltip is overwritten
            Else
                ObjectDisable(AppMain.TbWDhub2, True, True)
                'Tooltips in subroutine ObjectDisable
            End If

            If WDatHubInput(2 + I, DsgnActive) Then
                ObjectEnable(AppMain.TbWDhub3, False, False) 'Otherwise the tooltip is overwritten
            Else
                ObjectDisable(AppMain.TbWDhub3, True, True)
                'Tooltips in subroutine ObjectDisable
            End If

            If WDatHubInput(3 + I, DsgnActive) Then
                ObjectEnable(AppMain.TbWDhub4, False, False) 'Otherwise the tooltip is overwritten
            Else
                ObjectDisable(AppMain.TbWDhub4, True, True)
                'Tooltips in subroutine ObjectDisable
            End If

            AppMain.LbWDhub.Visible = True
            AppMain.LbMinBladeThkImpellerForm.Visible = True
        Else
            ' Row heights of 0 collapse the hub and minimum-thickness rows completely, not just
            ' their controls.
            AppMain.LbWDhub.Visible = False
            AppMain.LbWDhub.Visible = False
            AppMain.TbWDhub1.Visible = False
            AppMain.TbWDhub2.Visible = False
            AppMain.TbWDhub3.Visible = False
            AppMain.TbWDhub4.Visible = False
            AppMain.LbMinBladeThkImpellerForm.Visible = False
            AppMain.LbImpMinBthk1.Visible = False
            AppMain.LbImpMinBthk2.Visible = False
            AppMain.LbImpMinBthk3.Visible = False
            AppMain.LbImpMinBthk4.Visible = False
            AppMain.TlpImpellerBottom.RowStyles(2).Height = 0
            AppMain.TlpImpellerBottom.RowStyles(3).Height = 0
        End If

        ' This pass runs after the first one and overrides its visibility, so a column whose set
        ' checkbox is cleared hides its hub box and its minimum-thickness label even in detailed
        ' mode.
        Vis = AppMain.CK021impset1.Checked
        If DetailedMechanicalDesign(DsgnActive) Then
            AppMain.TbWDhub1.Visible = Vis
            AppMain.LbImpMinBthk1.Visible = Vis
        Else
            AppMain.TbWDhub1.Visible = False
            AppMain.LbImpMinBthk1.Visible = False
        End If

        Vis = AppMain.CK022impset2.Checked
        If DetailedMechanicalDesign(DsgnActive) Then
            AppMain.TbWDhub2.Visible = Vis
            AppMain.LbImpMinBthk2.Visible = Vis
        Else
            AppMain.TbWDhub2.Visible = False
            AppMain.LbImpMinBthk2.Visible = False
        End If

        Vis = AppMain.CK023impset3.Checked
        If DetailedMechanicalDesign(DsgnActive) Then
            AppMain.TbWDhub3.Visible = Vis
            AppMain.LbImpMinBthk3.Visible = Vis
        Else
            AppMain.TbWDhub3.Visible = False
            AppMain.LbImpMinBthk3.Visible = False
        End If

        Vis = AppMain.CK024impset4.Checked
        If DetailedMechanicalDesign(DsgnActive) Then
            AppMain.TbWDhub4.Visible = Vis
            AppMain.LbImpMinBthk4.Visible = Vis
        Else
            AppMain.TbWDhub4.Visible = False
            AppMain.LbImpMinBthk4.Visible = False
        End If

        ' True forces an immediate layout so the new row heights and visibility take effect at
        ' once.
        AppMain.TlpImpellerBottom.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' A column shows its turbulent power-number box only when its set checkbox is checked and its
    ''' style text contains "Rotor", a case-sensitive substring test, so "Rotor-Stator" also
    ''' matches. Vis ends up True if any column shows a box, and the shared label and row 1 height
    ''' follow it. Example: only column 3 checked with style "Rotor-Stator" gives Vis True and a row
    ''' height of H.
    ''' </summary>
    Public Sub VisibilityTurbulentPowerNumber()
        Dim Vis As Boolean = False
        Dim H As Integer = CInt(32 * DispScale)

        If AppMain.CK021impset1.Checked And AppMain.CB041impstyle1.Text.Contains("Rotor") Then
            Vis = True
            AppMain.TbPoTurb1.Visible = True
        Else
            AppMain.TbPoTurb1.Visible = False
        End If

        If AppMain.CK022impset2.Checked And AppMain.CB042impstyle2.Text.Contains("Rotor") Then
            Vis = True
            AppMain.TbPoTurb2.Visible = True
        Else
            AppMain.TbPoTurb2.Visible = False
        End If
        If AppMain.CK023impset3.Checked And AppMain.CB043impstyle3.Text.Contains("Rotor") Then
            Vis = True
            AppMain.TbPoTurb3.Visible = True
        Else
            AppMain.TbPoTurb3.Visible = False
        End If
        If AppMain.CK024impset4.Checked And AppMain.CB044impstyle4.Text.Contains("Rotor") Then
            Vis = True
            AppMain.TbPoTurb4.Visible = True
        Else
            AppMain.TbPoTurb4.Visible = False
        End If

        AppMain.LbPoTurbulent.Visible = Vis
        If Vis Then
            AppMain.TlpImpellerBottom.RowStyles(1).Height = H
        Else
            AppMain.TlpImpellerBottom.RowStyles(1).Height = 0
        End If

    End Sub

    ''' <summary>
    ''' ImpsToSwap encodes the adjacent pair as two digits: 12, 23, 34 or 45. Any other value
    ''' returns before the undo copy, so nothing changes. An 18-entry block from StartCat to EndCat
    ''' is first exchanged with the block Offset entries further on; then notes and a set of
    ''' per-impeller arrays are exchanged by impeller index, and the form is rebuilt.
    ''' </summary>
    Public Sub SwapImpellers(ImpsToSwap As Integer, DI As Integer)
        Dim InManyRows As Boolean = AppMain.RbImpellers58.Checked

        'Swap values in AllData for 2 impellers. The set info does not change
        Dim I, H, J, K As Integer
        Dim StartCat = 0, EndCat = 0, Offset = 0
        Dim SwapVariable, SwapNote1, SwapNote2 As String
        Dim Imp1, Imp2 As Integer

        Select Case ImpsToSwap
            Case 12
                StartCat = 213
                EndCat = 230
                Offset = 18
                Imp1 = 0
                Imp2 = 1

            Case 23
                StartCat = 231
                EndCat = 248
                Offset = 18
                Imp1 = 1
                Imp2 = 2

            Case 34
                StartCat = 249
                EndCat = 266
                Offset = 18
                Imp1 = 2
                Imp2 = 3

            Case 45
                StartCat = 267
                EndCat = 284
                Offset = 389
                Imp1 = 3
                Imp2 = 4
            Case Else
                Exit Sub
        End Select

        ' The undo copy is taken before any value moves, so one undo restores the whole pre-swap
        ' state.
        UndoMakeCopy()

        ' Example: pair 12 exchanges entries 213 to 230 with 231 to 248. Pair 45 uses Offset 389,
        ' so entries 267 to 284 are exchanged with 656 to 673. This block swap is the same whether
        ' or not RbImpellers58 is checked.
        For H = StartCat To EndCat
            SwapVariable = AllData(H, DI)
            AllData(H, DI) = AllData(H + Offset, DI)
            AllData(H + Offset, DI) = SwapVariable
        Next

        ' In the 5 to 8 view, the notes and per-impeller arrays use indices 4 to 7. Pair 45
        ' becomes 7 and 0, so the last impeller of the second row is exchanged with the first
        ' impeller of the first row.
        If InManyRows Then
            Select Case ImpsToSwap
                Case 12
                    Imp1 = 4
                    Imp2 = 5
                Case 23
                    Imp1 = 5
                    Imp2 = 6
                Case 34
                    Imp1 = 6
                    Imp2 = 7
                Case 45
                    Imp1 = 7
                    Imp2 = 0
            End Select
        End If

        ' Both notes are read before either one is written, so the second write does not pick up
        ' the value that was just overwritten.
        SwapNote1 = ImpellerNote(Imp1, DI)
        SwapNote2 = ImpellerNote(Imp2, DI)
        SetImpellerNote(Imp1, DI, SwapNote2)
        SetImpellerNote(Imp2, DI, SwapNote1)

        ' Each K is the base of a per-impeller array held in AllData and indexed by impeller
        ' number. Example: K = 1902 with pair 12 in the default view exchanges entries 1902 and
        ' 1903. Most bases are 8 apart, one slot for each of the 8 impeller indices.
        K = 1902
        SwapVariable = AllData(K + Imp1, DI)
        AllData(K + Imp1, DI) = AllData(K + Imp2, DI)
        AllData(K + Imp2, DI) = SwapVariable

        K = 1743
        SwapVariable = AllData(K + Imp1, DI)
        AllData(K + Imp1, DI) = AllData(K + Imp2, DI)
        AllData(K + Imp2, DI) = SwapVariable

        K = 1486
        SwapVariable = AllData(K + Imp1, DI)
        AllData(K + Imp1, DI) = AllData(K + Imp2, DI)
        AllData(K + Imp2, DI) = SwapVariable

        K = 1759
        SwapVariable = AllData(K + Imp1, DI)
        AllData(K + Imp1, DI) = AllData(K + Imp2, DI)
        AllData(K + Imp2, DI) = SwapVariable

        K = 1767
        SwapVariable = AllData(K + Imp1, DI)
        AllData(K + Imp1, DI) = AllData(K + Imp2, DI)
        AllData(K + Imp2, DI) = SwapVariable

        K = 1775
        SwapVariable = AllData(K + Imp1, DI)
        AllData(K + Imp1, DI) = AllData(K + Imp2, DI)
        AllData(K + Imp2, DI) = SwapVariable

        K = 1783
        SwapVariable = AllData(K + Imp1, DI)
        AllData(K + Imp1, DI) = AllData(K + Imp2, DI)
        AllData(K + Imp2, DI) = SwapVariable

        K = 1791
        SwapVariable = AllData(K + Imp1, DI)
        AllData(K + Imp1, DI) = AllData(K + Imp2, DI)
        AllData(K + Imp2, DI) = SwapVariable

        K = 1799
        SwapVariable = AllData(K + Imp1, DI)
        AllData(K + Imp1, DI) = AllData(K + Imp2, DI)
        AllData(K + Imp2, DI) = SwapVariable

        K = 1807
        SwapVariable = AllData(K + Imp1, DI)
        AllData(K + Imp1, DI) = AllData(K + Imp2, DI)
        AllData(K + Imp2, DI) = SwapVariable

        K = 1815
        SwapVariable = AllData(K + Imp1, DI)
        AllData(K + Imp1, DI) = AllData(K + Imp2, DI)
        AllData(K + Imp2, DI) = SwapVariable

        K = 1823
        SwapVariable = AllData(K + Imp1, DI)
        AllData(K + Imp1, DI) = AllData(K + Imp2, DI)
        AllData(K + Imp2, DI) = SwapVariable

        K = 1831
        SwapVariable = AllData(K + Imp1, DI)
        AllData(K + Imp1, DI) = AllData(K + Imp2, DI)
        AllData(K + Imp2, DI) = SwapVariable

        K = 1839
        SwapVariable = AllData(K + Imp1, DI)
        AllData(K + Imp1, DI) = AllData(K + Imp2, DI)
        AllData(K + Imp2, DI) = SwapVariable

        K = 1847
        SwapVariable = AllData(K + Imp1, DI)
        AllData(K + Imp1, DI) = AllData(K + Imp2, DI)
        AllData(K + Imp2, DI) = SwapVariable

        K = 1865
        SwapVariable = AllData(K + Imp1, DI)
        AllData(K + Imp1, DI) = AllData(K + Imp2, DI)
        AllData(K + Imp2, DI) = SwapVariable

        K = 1873
        SwapVariable = AllData(K + Imp1, DI)
        AllData(K + Imp1, DI) = AllData(K + Imp2, DI)
        AllData(K + Imp2, DI) = SwapVariable

        K = 1390
        SwapVariable = AllData(K + Imp1, DI)
        AllData(K + Imp1, DI) = AllData(K + Imp2, DI)
        AllData(K + Imp2, DI) = SwapVariable

        ' Layout is held while checkboxes and type lists change, so the table is not re-laid out
        ' after each one; it is resumed at the end of the method.
        AppMain.TlpImpellerForm.SuspendLayout()

        Select Case ImpsToSwap
            Case 12
                ' The set checkboxes are reloaded from ImpSet for the swapped columns, and their
                ' type lists are refilled. Pair 45 touches only column 4, because the form has no
                ' fifth column.
                AppMain.CK021impset1.Checked = ImpSet(0, DI)
                AppMain.CK022impset2.Checked = ImpSet(1, DI)
                FillImpellerTypeList(0)
                FillImpellerTypeList(1)

            Case 23
                AppMain.CK022impset2.Checked = ImpSet(1, DI)
                AppMain.CK023impset3.Checked = ImpSet(2, DI)
                FillImpellerTypeList(1)
                FillImpellerTypeList(2)

            Case 34
                AppMain.CK023impset3.Checked = ImpSet(2, DI)
                AppMain.CK024impset4.Checked = ImpSet(3, DI)
                FillImpellerTypeList(2)
                FillImpellerTypeList(3)

            Case 45
                AppMain.CK024impset4.Checked = ImpSet(3, DI)
                FillImpellerTypeList(3)
        End Select

        ' The forms are filled both before and after CalculateAll, so they first show the swapped
        ' inputs and then the recalculated results.
        FillFormsFromAllData(DI)
        CalculateAll(DI)
        FillFormsFromAllData(DI)

        ' The report file is rewritten only while the report tab is showing, and for the active
        ' design rather than DI.
        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
            WriteReportFile(DsgnActive)
        End If

        AppMain.TlpImpellerForm.ResumeLayout(True)
        AppMain.TlpImpellerBottom.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' The branches are tested in order and the first match decides. An unset impeller, or one with
    ''' an empty short name, style or type, gives False. Viscous-geometry impellers other than HRB,
    ''' magnetic impellers, and the names PAR, EPAR and SMB give True. Every other case gives False.
    ''' </summary>
    Public Function OnlyOneImpellerAllowed(i As Integer, DI As Integer) As Boolean
        'Rippers, Agitators and Vaned Agitators allowed to calculate D1
        If ImpSet(i, DI) = False Then
            OnlyOneImpellerAllowed = False
        ElseIf ImpShortNameAD(i, DsgnActive) = "" Or ImpellerStyleAD(i, DI) = "" Or ImpellerTypeAD(i, DI) = "" Then
            OnlyOneImpellerAllowed = False
        ElseIf GeometryInputsAsViscousImpeller(i, DsgnActive) And ImpShortNameAD(i, DI) <> "HRB" Then
            OnlyOneImpellerAllowed = True
        ElseIf IsMagneticImpeller(i, DI) Then
            OnlyOneImpellerAllowed = True
        ElseIf ImpShortNameAD(i, DsgnActive) = "PAR" Or ImpShortNameAD(i, DsgnActive) = "EPAR" Or ImpShortNameAD(i, DsgnActive) = "SMB" Then
            OnlyOneImpellerAllowed = True
        Else
            OnlyOneImpellerAllowed = False
        End If
    End Function

    ''' <summary>
    ''' Gives False for magnetic impellers, for a style exactly equal to "Rotor-Stator" (a
    ''' whole-string match, unlike the substring test in VisibilityTurbulentPowerNumber), and for
    ''' the names PAR, EPAR, SMB and MXB. Every other case, including an impeller that is not set,
    ''' gives True, because ImpSet is not checked here.
    ''' </summary>
    Public Function SetLastClearanceAllowed(i As Integer, DI As Integer) As Boolean
        'For some Impellers with 2 surfaces the clearance between the rotor and the stator is stored
        'in the Venturi or Tuyere clearance. It is not used for calculations
        If IsMagneticImpeller(i, DI) Then
            SetLastClearanceAllowed = False
        ElseIf ImpellerStyleAD(i, DI) = "Rotor-Stator" Then
            SetLastClearanceAllowed = False
        ElseIf ImpShortNameAD(i, DsgnActive) = "PAR" Or ImpShortNameAD(i, DsgnActive) = "EPAR" Or ImpShortNameAD(i, DsgnActive) = "SMB" Or ImpShortNameAD(i, DsgnActive) = "MXB" Then
            SetLastClearanceAllowed = False
        Else
            SetLastClearanceAllowed = True
        End If
    End Function
End Module
