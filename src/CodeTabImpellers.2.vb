Partial Module CodeTabImpellers

    ''' <summary>
    ''' Computes four ratio labels for each of the four impeller sets: D/vessel diameter, C/vessel
    ''' diameter, blade width/D, and the pitch ratio from the blade angle. A ratio label is left
    ''' blank whenever a needed input is missing, non-numeric or not above zero.
    ''' </summary>
    Public Sub FillImpellerFormLabels()
        Dim vesseld As Double
        If IsNumeric(AppMain.TB011vesseldiameter.Text) Then
            vesseld = ConvertDbl(AppMain.TB011vesseldiameter.Text)
        Else
            vesseld = 0
        End If

        Dim D1 As Double = 0
        ' Set 1 relies on these zero initialisers. Sets 2 to 4 reuse the same variables and reset
        ' them in their Else branches, so one set's values never leak into the next set's labels.
        If IsNumeric(AppMain.TB081D1.Text) Then
            D1 = ConvertDbl(AppMain.TB081D1.Text)
        End If
        Dim bladew1 As Double = 0
        If IsNumeric(AppMain.TB091bladewidth1.Text) Then
            bladew1 = ConvertDbl(AppMain.TB091bladewidth1.Text)
        End If
        Dim c1 As Double = 0
        If IsNumeric(AppMain.TB131firstc1.Text) Then
            c1 = ConvertDbl(AppMain.TB131firstc1.Text)
        End If
        Dim angle1 As Double = 0
        Dim Pp1 As Double = 0
        If IsNumeric(AppMain.TB111bladeangle1.Text) Then
            angle1 = ConvertDbl(AppMain.TB111bladeangle1.Text)
            ' The pitch ratio is pi times tan(angle), e.g. 45 degrees gives tan = 1 and shows
            ' "3.142". Only angles strictly between 0 and 90 are accepted. Tan is infinite at 90
            ' and not above zero at or below 0, so those give a blank label.
            If angle1 > 0 And angle1 < 90 Then
                angle1 = angle1 * Math.PI / 180
                Pp1 = Math.PI * Math.Tan(angle1)
            Else
                Pp1 = 0
            End If
        Else
            angle1 = 0
            Pp1 = 0
        End If

        If vesseld > 0 And D1 > 0 Then
            ' "0.0##" shows at least one and at most three decimals, e.g. D = 0.5 and vessel = 1.5
            ' shows "0.333".
            AppMain.LB240.Text = DecSepUI(Format(D1 / vesseld, "0.0##"))
        Else
            AppMain.LB240.Text = ""
        End If
        If vesseld > 0 And c1 > 0 Then
            AppMain.LB241.Text = DecSepUI(Format(c1 / vesseld, "0.0##"))
        Else
            AppMain.LB241.Text = ""
        End If
        If bladew1 > 0 And D1 > 0 Then
            AppMain.LB242.Text = DecSepUI(Format(bladew1 / D1, "0.0##"))
        Else
            AppMain.LB242.Text = ""
        End If
        If Pp1 > 0 Then
            AppMain.LB243.Text = DecSepUI(Format(Pp1, "0.0##"))
        Else
            AppMain.LB243.Text = ""
        End If

        ' Every field is reassigned here, including the 0 fallback, so set 1's values cannot carry
        ' over into set 2.
        If IsNumeric(AppMain.TB082D2.Text) Then
            D1 = ConvertDbl(AppMain.TB082D2.Text)
        Else
            D1 = 0
        End If
        If IsNumeric(AppMain.TB092bladewidth2.Text) Then
            bladew1 = ConvertDbl(AppMain.TB092bladewidth2.Text)
        Else
            bladew1 = 0
        End If
        If IsNumeric(AppMain.TB132firstc2.Text) Then
            c1 = ConvertDbl(AppMain.TB132firstc2.Text)
        Else
            c1 = 0
        End If
        If IsNumeric(AppMain.TB112bladeangle2.Text) Then
            angle1 = ConvertDbl(AppMain.TB112bladeangle2.Text)
            If angle1 > 0 And angle1 < 90 Then
                angle1 = angle1 * Math.PI / 180
                Pp1 = Math.PI * Math.Tan(angle1)
            Else
                Pp1 = 0
            End If
        Else
            angle1 = 0
            Pp1 = 0
        End If

        If vesseld > 0 And D1 > 0 Then
            AppMain.LB244.Text = DecSepUI(Format(D1 / vesseld, "0.0##"))
        Else
            AppMain.LB244.Text = ""
        End If
        If vesseld > 0 And c1 > 0 Then
            AppMain.LB245.Text = DecSepUI(Format(c1 / vesseld, "0.0##"))
        Else
            AppMain.LB245.Text = ""
        End If
        If bladew1 > 0 And D1 > 0 Then
            AppMain.LB246.Text = DecSepUI(Format(bladew1 / D1, "0.0##"))
        Else
            AppMain.LB246.Text = ""
        End If
        If Pp1 > 0 Then
            AppMain.LB247.Text = DecSepUI(Format(Pp1, "0.0##"))
        Else
            AppMain.LB247.Text = ""
        End If

        If IsNumeric(AppMain.TB083D3.Text) Then
            D1 = ConvertDbl(AppMain.TB083D3.Text)
        Else
            D1 = 0
        End If
        If IsNumeric(AppMain.TB093bladewidth3.Text) Then
            bladew1 = ConvertDbl(AppMain.TB093bladewidth3.Text)
        Else
            bladew1 = 0
        End If
        If IsNumeric(AppMain.TB133firstc3.Text) Then
            c1 = ConvertDbl(AppMain.TB133firstc3.Text)
        Else
            c1 = 0
        End If
        If IsNumeric(AppMain.TB113bladeangle3.Text) Then
            angle1 = ConvertDbl(AppMain.TB113bladeangle3.Text)
            If angle1 > 0 And angle1 < 90 Then
                angle1 = angle1 * Math.PI / 180
                Pp1 = Math.PI * Math.Tan(angle1)
            Else
                Pp1 = 0
            End If
        Else
            angle1 = 0
            Pp1 = 0
        End If

        If vesseld > 0 And D1 > 0 Then
            AppMain.LB248.Text = DecSepUI(Format(D1 / vesseld, "0.0##"))
        Else
            AppMain.LB248.Text = ""
        End If
        If vesseld > 0 And c1 > 0 Then
            AppMain.LB249.Text = DecSepUI(Format(c1 / vesseld, "0.0##"))
        Else
            AppMain.LB249.Text = ""
        End If
        If bladew1 > 0 And D1 > 0 Then
            AppMain.LB250.Text = DecSepUI(Format(bladew1 / D1, "0.0##"))
        Else
            AppMain.LB250.Text = ""
        End If
        If Pp1 > 0 Then
            AppMain.LB251.Text = DecSepUI(Format(Pp1, "0.0##"))
        Else
            AppMain.LB251.Text = ""
        End If


        If IsNumeric(AppMain.TB084D4.Text) Then
            D1 = ConvertDbl(AppMain.TB084D4.Text)
        Else
            D1 = 0
        End If
        If IsNumeric(AppMain.TB094bladewidth4.Text) Then
            bladew1 = ConvertDbl(AppMain.TB094bladewidth4.Text)
        Else
            bladew1 = 0
        End If
        If IsNumeric(AppMain.TB134firstc4.Text) Then
            c1 = ConvertDbl(AppMain.TB134firstc4.Text)
        Else
            c1 = 0
        End If
        If IsNumeric(AppMain.TB114bladeangle4.Text) Then
            angle1 = ConvertDbl(AppMain.TB114bladeangle4.Text)
            If angle1 > 0 And angle1 < 90 Then
                angle1 = angle1 * Math.PI / 180
                Pp1 = Math.PI * Math.Tan(angle1)
            Else
                Pp1 = 0
            End If
        Else
            angle1 = 0
            Pp1 = 0
        End If

        If vesseld > 0 And D1 > 0 Then
            AppMain.LB252.Text = DecSepUI(Format(D1 / vesseld, "0.0##"))
        Else
            AppMain.LB252.Text = ""
        End If
        If vesseld > 0 And c1 > 0 Then
            AppMain.LB253.Text = DecSepUI(Format(c1 / vesseld, "0.0##"))
        Else
            AppMain.LB253.Text = ""
        End If
        If bladew1 > 0 And D1 > 0 Then
            AppMain.LB254.Text = DecSepUI(Format(bladew1 / D1, "0.0##"))
        Else
            AppMain.LB254.Text = ""
        End If
        If Pp1 > 0 Then
            AppMain.LB255.Text = DecSepUI(Format(Pp1, "0.0##"))
        Else
            AppMain.LB255.Text = ""
        End If

        ' ResumeLayout(False) resumes layout logic without forcing an immediate layout pass.
        AppMain.TabControlRight.ResumeLayout(False)
        AppMain.TabImpellers2.ResumeLayout(False)
        AppMain.TlpImpellerForm.ResumeLayout(False)

    End Sub


    '---------------------------------------------------
    Public Sub FillImpellerBladeWidth(setnr As Integer)
        ' By default an existing width is kept rather than reset.
        FillImpellerBladeWidth(setnr, False)
    End Sub

    Public Sub FillImpellerBladeWidth(setnr As Integer, SetWidthToDefault As Boolean)
        '2 boolean inputparameters may seem too much but:
        '   On start-up of the GUI it should set the default width (line 17) for both VN and WW impellers.
        '   When a new VESSEL or new IMPELLER was selected, it should set the default width only for WW impellers. For VN impellers the FenviNo database should NOT overwrite the width (sigma) value.
        '       because DALNORA requires more freedom, but it usually is set at default 
        'ArrayImpInfo:
        'line 16 = bending radius default for that impeller type (similar to mold or anchor curvature) = WW = .54
        '
        'ArrayImpInfo:
        'LINE # = Sigma (blade width)
        '       VN: 16 pitches wide max / WW: 0.20 to 0.6875 x D2
        'VESSEL SIZE:
        '       D4 = 80-82
        '       D3(3) = 54-55
        'IMPELLER:
        '       D2(2) = 237-239
        '   Max . Pitches: 220-221 (VN=32)
        '   Width; D2 Rule; D3  Rule 015-21
        Dim SigmaBox As TextBox
        Dim stylename As String
        Dim impname As String
        Dim D2index As Integer
        Dim SigmaIndex As Integer

        ' Sets 5 to 8 share the controls and AllData slots of sets 1 to 4. Any other number
        ' returns without changing anything.
        Select Case setnr
            Case 1, 5
                SigmaBox = AppMain.TB091bladewidth1
                stylename = AppMain.CB041impstyle1.Text
                impname = AppMain.CB051imptype1.Text
                D2index = 219
                SigmaIndex = 221
            Case 2, 6
                SigmaBox = AppMain.TB092bladewidth2
                stylename = AppMain.CB042impstyle2.Text
                impname = AppMain.CB052imptype2.Text
                D2index = 237
                SigmaIndex = 239
            Case 3, 7
                SigmaBox = AppMain.TB093bladewidth3
                stylename = AppMain.CB043impstyle3.Text
                impname = AppMain.CB053imptype3.Text
                D2index = 255
                SigmaIndex = 257
            Case 4, 8
                SigmaBox = AppMain.TB094bladewidth4
                stylename = AppMain.CB044impstyle4.Text
                impname = AppMain.CB054imptype4.Text
                D2index = 273
                SigmaIndex = 275
            Case Else
                Exit Sub
        End Select


        Dim W1SigmaDefault As Double 'Line 16 data is always multiplied by D2 to get new Sigma/bladewidth 
        Dim D2ID As Integer = ImpID(impname)

        ' When resetting, both the box and the stored value are cleared. The fallback chain below
        ' then recomputes the width from D2 instead of reusing an old width.
        If Not ImpBladeWidthFixed(D2ID) And SetWidthToDefault Then
            SigmaBox.Text = ""
            AllData(SigmaIndex, DsgnActive) = ""
        End If

        If Not ImpBladeWidthFixed(D2ID) Then
            'the width is not fixed, it can change with each new vessel or new impeller type
            If IsNumeric(SigmaBox.Text) And SigmaBox.Text <> "" Then
                'the user has maybe checked 'keep by vessel' and then changed the bladewidth
                SigmaBox.Text = DecSepUI(PFN(ConvertDbl(SigmaBox.Text)))
                ' A numeric width already in the box wins and is only reformatted. It stays in the
                ' display units it was typed in.
                Exit Sub
            ElseIf SigmaBox.Text = "" Or (Not IsNumeric(SigmaBox.Text)) Then

                W1SigmaDefault = 0
                ' A stored width takes priority over the D2-based default. AllData holds it in
                ' metres, since it is written before the inch conversion below.
                If IsNumeric(AllData(SigmaIndex, DsgnActive)) Then
                    W1SigmaDefault = ConvertDbl(AllData(SigmaIndex, DsgnActive))
                ElseIf IsNumeric(AllData(D2index, DsgnActive)) Then
                    'This section will be skipped after GUI starts and the user selects an impeller and a vessel

                    'FenviNo is introducing a NEW impeller for this vessel
                    'Set the bladewidth to be default, maintain the sigma ratio but apply it to the new D2 value.
                    'The bladewidth should always be a function of impeller D2. DALNORA may allow a "keep by vessel", but internally in Fenvino, the bladewidth is a function of the current D2. Widths should not be carried over via a 'keep by vessel' checkbox.
                    W1SigmaDefault = ImpBladeWidthDflt(D2ID) * ConvertDbl(AllData(D2index, DsgnActive))
                End If
                ' This is stored before the unit conversion, so AllData always keeps metres. For
                ' example, a default factor of 0.2 times D2 = 1.0 gives 0.2 m here.
                If W1SigmaDefault > 0 Then
                    AllData(SigmaIndex, DsgnActive) = W1SigmaDefault
                Else
                    AllData(SigmaIndex, DsgnActive) = ""
                End If
                ' Inches are for display only: 0.2 m / 0.0254 shows about 7.874 in.
                If Not MetricUnits Then
                    W1SigmaDefault = W1SigmaDefault / 0.0254
                End If
                If W1SigmaDefault > 0 Then
                    SigmaBox.Text = DecSepUI(PFN(W1SigmaDefault))
                Else
                    SigmaBox.Text = ""
                End If
            End If
            ObjectEnable(SigmaBox, False, False)
        Else    'the width is FIXED
            ' A fixed-width type keeps no stored width of its own, so an old value cannot
            ' resurface if a variable-width type is selected later.
            ObjectDisable(SigmaBox, False, True)
            AllData(SigmaIndex, DsgnActive) = ""
        End If

        AppMain.TabControlRight.ResumeLayout(False)
        AppMain.TabImpellers2.ResumeLayout(False)
        AppMain.TlpImpellerForm.ResumeLayout(False)
    End Sub

    '---------------------------------------------------
    Public Sub FillImpellerDiskDiameter(setnr As Integer)
        Dim stylename As String
        Dim impname As String

        ' Sets 5 to 8 map onto sets 1 to 4. Any other number returns before the layout calls.
        Select Case setnr
            Case 1, 5
                stylename = AppMain.CB041impstyle1.Text
                impname = AppMain.CB051imptype1.Text
            Case 2, 6
                stylename = AppMain.CB042impstyle2.Text
                impname = AppMain.CB052imptype2.Text
            Case 3, 7
                stylename = AppMain.CB043impstyle3.Text
                impname = AppMain.CB053imptype3.Text
            Case 4, 8
                stylename = AppMain.CB044impstyle4.Text
                impname = AppMain.CB054imptype4.Text
            Case Else
                Exit Sub
        End Select


        AppMain.TabControlRight.ResumeLayout(False)
        AppMain.TabImpellers2.ResumeLayout(False)
        AppMain.TlpImpellerForm.ResumeLayout(False)
    End Sub

    '---------------------------------------------------
    Public Sub FillImpellerBladeNrList(SetNr As Integer, SetDefaultNr As Boolean)
        Dim BladeNrBox As ComboBox
        Dim ImpName As String
        Dim IndexBase As Integer
        Dim StyleName As String
        Dim Impellerset As String
        Dim i As Integer

        'The NFN subs are checking for change -> those checks should be disabled when changing something programatically => will be set as false while in this sub, and changed back (if so) when leaving the sub:
        Dim BackupInputValuesAreBeingSetProgrammatically As Boolean = InputValuesAreBeingSetProgrammatically
        ' The previous flag value is restored at the end rather than set to False, so nested
        ' programmatic updates keep the checks off.
        InputValuesAreBeingSetProgrammatically = True

        Select Case SetNr
            Case 1, 5
                BladeNrBox = AppMain.CB061nrblades1
                StyleName = AppMain.CB041impstyle1.Text
                ImpName = AppMain.CB051imptype1.Text
                IndexBase = 216
            Case 2, 6
                BladeNrBox = AppMain.CB062nrblades2
                StyleName = AppMain.CB042impstyle2.Text
                ImpName = AppMain.CB052imptype2.Text
                IndexBase = 234
            Case 3, 7
                BladeNrBox = AppMain.CB063nrblades3
                StyleName = AppMain.CB043impstyle3.Text
                ImpName = AppMain.CB053imptype3.Text
                IndexBase = 252
            Case 4, 8
                BladeNrBox = AppMain.CB064nrblades4
                StyleName = AppMain.CB044impstyle4.Text
                ImpName = AppMain.CB054imptype4.Text
                IndexBase = 270
            Case Else
                Exit Sub
        End Select


        Impellerset = AllData(IndexBase, DsgnActive)

        Dim impNr As Integer = ImpID(ImpName)
        ' The list is rebuilt every time, so counts allowed by the previously selected type do not
        ' remain.
        BladeNrBox.Items.Clear()
        BladeNrBox.Text = ""
        ' A fixed blade count is shown as its single default entry in a disabled box.
        If ImpNbladesFixed(impNr) Then 'force it on
            ObjectDisable(BladeNrBox, False, False)
            BladeNrBox.Items.Add(ImpNbladesDefaultString(impNr))
            BladeNrBox.Text = ImpNbladesDefaultString(impNr)
        Else
            ObjectEnable(BladeNrBox, False, False)
            ' The range is inclusive of both the minimum and the maximum count.
            For i = ImpNbladesMin(impNr) To ImpNbladesMax(impNr)
                BladeNrBox.Items.Add(i)
            Next
            ' Unless a reset is requested, a stored user choice is shown. An empty slot shows the
            ' type default without storing it.
            If Not SetDefaultNr Then
                If AllData(IndexBase, DsgnActive) <> "" Then
                    'show the user-selected value in the combobox 
                    BladeNrBox.Text = AllData(IndexBase, DsgnActive)
                Else
                    'show the default number of blades
                    BladeNrBox.Text = ImpNbladesDefaultString(impNr)
                End If
            Else
                BladeNrBox.Text = ImpNbladesDefaultString(impNr)
            End If
        End If
        ' The slot is written back only on reset. Otherwise a stored user choice is never
        ' overwritten, even for fixed-count types.
        If SetDefaultNr Then
            AllData(IndexBase, DsgnActive) = BladeNrBox.Text
        End If

        AppMain.TlpImpellerForm.ResumeLayout(False)
        AppMain.TabControlRight.ResumeLayout(False)
        AppMain.TabImpellers2.ResumeLayout(False)
        AppMain.TlpImpellerForm.ResumeLayout(False)

        InputValuesAreBeingSetProgrammatically = BackupInputValuesAreBeingSetProgrammatically
    End Sub

    '------------------------------------------
    Public Sub FillImpellerPumpDir(SetNr As Integer)

        'The NFN subs are checking for change -> those checks should be disabled when changing something programatically => will be set as false while in this sub, and changed back (if so) when leaving the sub:
        Dim BackupInputValuesAreBeingSetProgrammatically As Boolean = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True

        Dim i As Integer
        Dim selStyle As String
        Dim selName As String
        Dim dirbox As ComboBox
        Dim AllDataIndex As Integer
        Select Case SetNr
            Case 1, 5
                dirbox = AppMain.CB071pumpdir1
                selStyle = AppMain.CB041impstyle1.Text
                selName = AppMain.CB051imptype1.Text
                AllDataIndex = 217
            Case 2, 6
                dirbox = AppMain.CB072pumpdir2
                selStyle = AppMain.CB042impstyle2.Text
                selName = AppMain.CB052imptype2.Text
                AllDataIndex = 235
            Case 3, 7
                dirbox = AppMain.CB073pumpdir3
                selStyle = AppMain.CB043impstyle3.Text
                selName = AppMain.CB053imptype3.Text
                AllDataIndex = 253
            Case 4, 8
                dirbox = AppMain.CB074pumpdir4
                selStyle = AppMain.CB044impstyle4.Text
                selName = AppMain.CB054imptype4.Text
                AllDataIndex = 271
            Case Else
                Exit Sub
        End Select

        ' Only the first catalogue entry matching style, name and availability is used. If none
        ' matches, the list is left as it was.
        For i = 1 To 269
            If ImpStyle(i) = selStyle And ImpAvailable(i) And ImpName(i) = selName Then
                ' A fixed direction becomes the only item, shown with disabled colours while the
                ' control stays enabled.
                If ImpPumpDirFixed(i) Then
                    dirbox.Items.Clear()
                    ObjectEnableButWithColorsAsIfDisabled(dirbox, False, True)
                    If ImpDfltPumpDir(ImpID(selName)) = "" Then 'should not be possible, but added just in case error-data is in the array so does not crash
                        ' With an empty default the box is left cleared and nothing is added.
                        Exit For
                    Else
                        dirbox.Items.Add(ImpDfltPumpDir(ImpID(selName)))
                        dirbox.SelectedItem = ImpDfltPumpDir(ImpID(selName))
                        dirbox.Text = ImpDfltPumpDir(ImpID(selName))
                    End If
                Else 'pump direction is not fixed
                    ' Keeping an existing Up/Down list avoids resetting the current selection when
                    ' switching between two types that both allow either direction.
                    If dirbox.Items.Contains("Up") And dirbox.Items.Contains("Down") Then
                        'if it already has both options, just leave the displayed combobox intact
                    Else
                        dirbox.Items.Clear()
                        dirbox.Items.Add("Up")
                        dirbox.Items.Add("Down")
                        ObjectEnable(dirbox, False, False)
                        dirbox.BackColor = SyvivelTBbackColor
                        dirbox.ForeColor = SyvivelTBtextEnabledColor
                    End If
                End If
                Exit For
            End If
        Next

        'Use the stored value (AllData slot) if it's valid for the current impeller; otherwise fall back to the impeller default
        If dirbox.Items.Contains(AllData(AllDataIndex, DsgnActive)) Then
            dirbox.SelectedItem = AllData(AllDataIndex, DsgnActive)
        Else
            dirbox.Text = ImpDfltPumpDir(ImpID(selName))
        End If

        AppMain.TabControlRight.ResumeLayout(False)
        AppMain.TabImpellers2.ResumeLayout(False)
        AppMain.TlpImpellerForm.ResumeLayout(False)

        InputValuesAreBeingSetProgrammatically = BackupInputValuesAreBeingSetProgrammatically

    End Sub

    '-----------------------------------------------
    Public Function PitchDisplayIsNeeded()
        'Pitch needs to be displayed 
        Dim AnsBool As Boolean = False
        Dim i As Integer
        Dim MinI As Integer = 0
        Dim MaxI As Integer = 3
        ' Swapped designs keep the active impeller data in slots 4 to 7 instead of 0 to 3.
        If ImpellerDataIsSwapped(DsgnActive) Then
            MinI = 4
            MaxI = 7
        End If

        For i = MinI To MaxI
            If ImpSet(i, DsgnActive) Then
                ' The match is case-insensitive because of ToUpper. Any single occupied slot with
                ' a listed type makes the result True.
                Select Case ArrayImpInfoCalls.ImpAbbreviation(i, DsgnActive).ToUpper
                    Case "MF", "MFW", "WSE-3", "PROP", "HELICAL", "AUGER", "HLCLANC", "HLCLSCR", "HLCLANCSCR"
                        AnsBool = True

                End Select
            End If
        Next

        Return AnsBool
    End Function

    '-----------------------------------------------
    Public Function WDdisplayIsNeeded()
        'WD (width) needs to be displayed
        ' If any added impeller has a width that is NOT FIXED (so width can be varied by the user)
        Dim AnsBool As Boolean = False
        Dim i As Integer
        Dim MinI As Integer = 0
        Dim MaxI As Integer = 3
        If ImpellerDataIsSwapped(DsgnActive) Then
            MinI = 4
            MaxI = 7
        End If

        For i = MinI To MaxI
            If ImpSet(i, DsgnActive) Then
                ' True as soon as any occupied slot has a width that the user can vary.
                If Not ArrayImpInfoCalls.ImpBladeWidthFixed(i, DsgnActive) Then
                    AnsBool = True
                End If
            End If
        Next

        Return AnsBool
    End Function


End Module
