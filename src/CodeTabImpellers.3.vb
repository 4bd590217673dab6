' Refreshes the Impellers tab for the active design DsgnActive by deciding, control by control,
' what is shown, enabled, checked and filled in. One public routine reads design flags such as
' CustomAdjustmentsRequired, GasDispersion and DetailedMechanicalDesign. It also reads the four
' impeller checkboxes, the RBimpellers14 radio button and values in AllData. From these it writes
' row heights, label texts and Visible, Checked and enabled states on AppMain. Several controls
' are written more than once in one pass, so the order of steps decides the final state. Helpers
' for the WD-at-hub column, the turbulent power numbers and the bottom table's auto-scroll are
' called along the way.
Partial Module CodeTabImpellers

#Region "Set visibility and position and content of Impeller Panel and content"
    ''' <summary>
    ''' VisibilityImpellerForm()  ' sets visibility of controls on form Impellers
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub VisibilityImpellerForm()

        ' Local flag that gates the adjust Po and Nq boxes in each of the four impeller blocks
        ' below.
        Dim PointTextBoxSolvedImpCoordDist As Boolean = False
        ' Reused by all four impeller blocks; it is reloaded from that impeller's checkbox before
        ' the block sets its controls.
        Dim ImpIsSet As Boolean

        ' Row height for optional rows, scaled to the display. With DispScale 1.5 it is 48. CInt
        ' rounds to nearest, so DispScale 1.3 gives 41.6, which becomes 42.
        Dim HeightFHO As Integer = CInt(32 * DispScale)
        ' Rows 8, 10 and 12 of the bottom table share one rule: full scaled height when the active
        ' design requires custom adjustments, and height 0 otherwise, which collapses them.
        If CustomAdjustmentsRequired(DsgnActive) Then
            ' These rows were temporarily hidden, but must still be visible if CustomAdjustmentsRequired (so always impacts mechanical design)
            AppMain.TlpImpellerBottom.RowStyles(8).Height = HeightFHO   ' Leave formatting  Jacket cooling heating 
            AppMain.TlpImpellerBottom.RowStyles(10).Height = HeightFHO
            AppMain.TlpImpellerBottom.RowStyles(12).Height = HeightFHO
        Else
            AppMain.TlpImpellerBottom.RowStyles(8).Height = 0S   ' Leave formatting  Jacket cooling heating 
            AppMain.TlpImpellerBottom.RowStyles(10).Height = 0S
            AppMain.TlpImpellerBottom.RowStyles(12).Height = 0S
        End If

        ' Steps 1 and 2 below are a work around for a windows display bug with UpDown controls taking
        '                                    By enabling DoubleBuffering:
        ' .1 The actual background value (which conceals the upDownControl, shines thru making the upDownControl invalid
        ' .2 On enabling the upDownControl it displays incorrectly - in a white box without border and the updown arrows missing

        If CBool(WDdisplayIsNeeded()) Then
            ' Row 5 and its caption follow WDdisplayIsNeeded. The labels LB242, LB246, LB250 and
            ' LB254 set in this branch are set again in the impeller blocks, where each impeller's
            ' checkbox decides.
            AppMain.TlpImpellerBottom.RowStyles(5).Height = HeightFHO 'Wd seal diameter _3
            AppMain.LabelImpellerWDcaption.Visible = True  ' Wd seal diameter with units 
            AppMain.LabelImpellerWDcaption.Refresh()  '  work around trick
            AppMain.LabelImpellerCTcaption.Refresh()  ' no idea why

            AppMain.LB242.Visible = True
            AppMain.LB246.Visible = True
            AppMain.LB250.Visible = True
            AppMain.LB254.Visible = True
        Else
            AppMain.TlpImpellerBottom.RowStyles(5).Height = 0S  ' Leave formatting
            AppMain.LabelImpellerWDcaption.Visible = False  ' Wd seal diameter with units 

            AppMain.LB242.Visible = False
            AppMain.LB246.Visible = False
            AppMain.LB250.Visible = False
            AppMain.LB254.Visible = False
        End If

        ' Pitch row 7 and its caption follow the same pattern. The per-impeller blocks later
        ' overwrite the four pitch labels set here.
        If CBool(PitchDisplayIsNeeded()) Then
            AppMain.TlpImpellerBottom.RowStyles(7).Height = HeightFHO ' pitch  + end clearances _4
            AppMain.LabelImpellerPDcaption.Visible = True  ' pitch with units
            AppMain.LB243.Visible = True
            AppMain.LB247.Visible = True
            AppMain.LB251.Visible = True
            AppMain.LB255.Visible = True
        Else
            AppMain.TlpImpellerBottom.RowStyles(7).Height = 0S  ' Leave formatting
            AppMain.LabelImpellerPDcaption.Visible = False  ' pitch with units
            AppMain.LB243.Visible = False
            AppMain.LB247.Visible = False
            AppMain.LB251.Visible = False
            AppMain.LB255.Visible = False
        End If

        ' Runs after the WD and pitch rows are sized and before any per-impeller visibility is
        ' set.
        VisibilityImpellerFormWDatHub()

        SetRsDfltTurbulentPoValues(DsgnActive)  ' Shows default value in RS when no specific value was found

        VisibilityTurbulentPowerNumber()

        ' First of two calls. It runs again near the end, once every visibility change has been
        ' made.
        SetImpellerBottomTableAutoScroll()

        ' *******************************************
        ' set Actual Power and Pumping numbers - only when tab impeller is active
        If AppMain.RBimpellers14.Checked Then
            ' With RBimpellers14 checked, the four labels show AllData entries 755, 772, 789 and
            ' 806, which are spaced 17 apart. Otherwise they show 823, 840, 857 and 874, which
            ' continue the same spacing (806 + 17 = 823). Each index is also passed as the second
            ' argument to StringFromDoubleZeroIsBlank.
            AppMain.LblActualPo1.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(755, DsgnActive), 755))
            AppMain.LblActualPo2.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(772, DsgnActive), 772))
            AppMain.LblActualPo3.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(789, DsgnActive), 789))
            AppMain.LblActualPo4.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(806, DsgnActive), 806))
        Else
            AppMain.LblActualPo1.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(823, DsgnActive), 823))
            AppMain.LblActualPo2.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(840, DsgnActive), 840))
            AppMain.LblActualPo3.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(857, DsgnActive), 857))
            AppMain.LblActualPo4.Text = DecSepUI(StringFromDoubleZeroIsBlank(AllData(874, DsgnActive), 874))
        End If
        ' *******************************************

        ' set drop down length to just show available combination - not all combinations
        If PreviewImpellers Then   ' false by default
            ' When PreviewImpellers is set, each impeller type combo box shows one item in its
            ' drop-down. Otherwise up to 22 items show before the list scrolls.
            AppMain.CB051imptype1.MaxDropDownItems = 1
            AppMain.CB052imptype2.MaxDropDownItems = 1
            AppMain.CB053imptype3.MaxDropDownItems = 1
            AppMain.CB054imptype4.MaxDropDownItems = 1
        Else
            AppMain.CB051imptype1.MaxDropDownItems = 22
            AppMain.CB052imptype2.MaxDropDownItems = 22
            AppMain.CB053imptype3.MaxDropDownItems = 22
            AppMain.CB054imptype4.MaxDropDownItems = 22
        End If

        ' The gassed Pg/Pu setting label is decided here and decided again with the same rule near
        ' the end of the routine. The adjust checkboxes appear only when custom adjustments are
        ' required.
        If CustomAdjustmentsRequired(DsgnActive) Then
            If GasDispersion(DsgnActive) Then
                AppMain.LbGassedPgPuSetting.Visible = True
            Else
                AppMain.LbGassedPgPuSetting.Visible = False
            End If
            AppMain.CkAdjustPoEnabled.Visible = True
            AppMain.CkAdjustNqEnabled.Visible = True
        Else
            AppMain.LbGassedPgPuSetting.Visible = False
            AppMain.CkAdjustPoEnabled.Visible = False
            AppMain.CkAdjustNqEnabled.Visible = False
        End If

        ' impeller 1
        ImpIsSet = AppMain.CK021impset1.Checked  ' Get individual impeller set true/false (false if hidden)

        ' Every input, label and note of impeller 1 follows its checkbox. The controls after this
        ' list need an extra design flag as well.
        AppMain.CB041impstyle1.Visible = ImpIsSet ' 1
        AppMain.CB051imptype1.Visible = ImpIsSet
        AppMain.CB061nrblades1.Visible = ImpIsSet
        AppMain.CB071pumpdir1.Visible = ImpIsSet
        AppMain.CBimpellerdrive1.Visible = ImpIsSet
        AppMain.TB081D1.Visible = ImpIsSet
        AppMain.TB091bladewidth1.Visible = ImpIsSet
        AppMain.TB111bladeangle1.Visible = ImpIsSet
        AppMain.TB121impnr1.Visible = ImpIsSet
        AppMain.TB131firstc1.Visible = ImpIsSet
        AppMain.TB141lastc1.Visible = ImpIsSet
        AppMain.LB240.Visible = ImpIsSet
        AppMain.LB241.Visible = ImpIsSet
        AppMain.LB242.Visible = ImpIsSet
        AppMain.LB243.Visible = ImpIsSet
        AppMain.TbImpellerNote1.Visible = ImpIsSet
        AppMain.LblActualPo1.Visible = ImpIsSet
        AppMain.LblActualNq1.Visible = ImpIsSet
        ' The gassed Pg/Pu combo needs both gas dispersion and custom adjustments, while the
        ' actual Pg/Pu box needs only gas dispersion. Without gas dispersion both stay hidden,
        ' whatever the checkbox says.
        If GasDispersion(DsgnActive) Then
            If CustomAdjustmentsRequired(DsgnActive) Then
                AppMain.CbGassedPgPu1.Visible = ImpIsSet
            Else
                AppMain.CbGassedPgPu1.Visible = False
            End If

            AppMain.TbActualPgPu1.Visible = ImpIsSet
        Else
            AppMain.CbGassedPgPu1.Visible = False
            AppMain.TbActualPgPu1.Visible = False
        End If

        ' The hub WD box can appear only for detailed mechanical design, and then only when the
        ' impeller is set.
        If DetailedMechanicalDesign(DsgnActive) Then
            AppMain.TbWDhub1.Visible = ImpIsSet
        Else
            AppMain.TbWDhub1.Visible = False
        End If

        ' SetLastClearanceAllowed is given this impeller line's type text. When it returns True
        ' the last-clearance box is enabled; otherwise it is disabled.
        If SetLastClearanceAllowed(AppMain.CB051imptype1.Text) Then  ' Disable Last clearance when Impelllerline 1 disc impeller
            ObjectEnable(AppMain.TB141lastc1, False, False)
        Else
            ObjectDisable(AppMain.TB141lastc1, False, True)
        End If

        ' An adjust box is shown only when three things hold: the local flag, the matching
        ' custom-adjust flag for the design, and this impeller's checkbox.
        If PointTextBoxSolvedImpCoordDist = True And CustomAdjustPowerNrEnabled(DsgnActive) Then
            ' PointTextBoxSolvedImpCoordDist = False -  Turned invisible only when /S shape function needed
            AppMain.TbAdjustPo1.Visible = ImpIsSet
        Else
            AppMain.TbAdjustPo1.Visible = False
        End If

        If PointTextBoxSolvedImpCoordDist = True And CustomAdjustPumpingNrEnabled(DsgnActive) Then
            AppMain.TbAdjustNq1.Visible = ImpIsSet
        Else
            AppMain.TbAdjustNq1.Visible = False   ' No need to display
        End If

        ' Impeller 2
        ImpIsSet = AppMain.CK022impset2.Checked  ' Get individual impeller set true/false (false if hidden)

        ' Impeller 2 repeats the impeller 1 rules with its own checkbox, its own controls and
        ' labels LB244 to LB247.
        AppMain.CB042impstyle2.Visible = ImpIsSet  ' 2
        AppMain.CB052imptype2.Visible = ImpIsSet
        AppMain.CB062nrblades2.Visible = ImpIsSet
        AppMain.CB072pumpdir2.Visible = ImpIsSet
        AppMain.CBimpellerdrive2.Visible = ImpIsSet
        AppMain.TB082D2.Visible = ImpIsSet
        AppMain.TB092bladewidth2.Visible = ImpIsSet
        AppMain.TB112bladeangle2.Visible = ImpIsSet
        AppMain.TB122impnr2.Visible = ImpIsSet
        AppMain.TB132firstc2.Visible = ImpIsSet
        AppMain.TB142lastc2.Visible = ImpIsSet
        AppMain.LB244.Visible = ImpIsSet
        AppMain.LB245.Visible = ImpIsSet
        AppMain.LB246.Visible = ImpIsSet
        AppMain.LB247.Visible = ImpIsSet
        AppMain.TbImpellerNote2.Visible = ImpIsSet
        AppMain.LblActualPo2.Visible = ImpIsSet
        AppMain.LblActualNq2.Visible = ImpIsSet
        If GasDispersion(DsgnActive) Then
            If CustomAdjustmentsRequired(DsgnActive) Then
                AppMain.CbGassedPgPu2.Visible = ImpIsSet
            Else
                AppMain.CbGassedPgPu2.Visible = False
            End If
            AppMain.TbActualPgPu2.Visible = ImpIsSet
        Else
            AppMain.CbGassedPgPu2.Visible = False
            AppMain.TbActualPgPu2.Visible = False
        End If

        If DetailedMechanicalDesign(DsgnActive) Then
            AppMain.TbWDhub2.Visible = ImpIsSet
        Else
            AppMain.TbWDhub2.Visible = False
        End If

        If SetLastClearanceAllowed(AppMain.CB052imptype2.Text) Then  ' Disable Last clearance when Impelllerline 2 disc impeller
            ObjectEnable(AppMain.TB142lastc2, False, False)
        Else
            ObjectDisable(AppMain.TB142lastc2, False, True)
        End If

        If PointTextBoxSolvedImpCoordDist = True And CustomAdjustPowerNrEnabled(DsgnActive) Then
            AppMain.TbAdjustPo2.Visible = ImpIsSet
        Else
            AppMain.TbAdjustPo2.Visible = False
        End If

        If PointTextBoxSolvedImpCoordDist = True And CustomAdjustPumpingNrEnabled(DsgnActive) Then
            AppMain.TbAdjustNq2.Visible = ImpIsSet
        Else
            AppMain.TbAdjustNq2.Visible = False    ' No need to display
        End If

        ' Impeller 3
        ImpIsSet = AppMain.CK023impset3.Checked  ' Get individual impeller set true/false (false if hidden)

        ' Impeller 3 repeats the same rules with labels LB248 to LB251.
        AppMain.CB043impstyle3.Visible = ImpIsSet  ' 3
        AppMain.CB053imptype3.Visible = ImpIsSet
        AppMain.CB063nrblades3.Visible = ImpIsSet
        AppMain.CB073pumpdir3.Visible = ImpIsSet
        AppMain.CBimpellerdrive3.Visible = ImpIsSet
        AppMain.TB083D3.Visible = ImpIsSet
        AppMain.TB093bladewidth3.Visible = ImpIsSet
        AppMain.TB113bladeangle3.Visible = ImpIsSet
        AppMain.TB123impnr3.Visible = ImpIsSet
        AppMain.TB133firstc3.Visible = ImpIsSet
        AppMain.TB143lastc3.Visible = ImpIsSet
        AppMain.LB248.Visible = ImpIsSet
        AppMain.LB249.Visible = ImpIsSet
        AppMain.LB250.Visible = ImpIsSet
        AppMain.LB251.Visible = ImpIsSet
        AppMain.TbImpellerNote3.Visible = ImpIsSet
        AppMain.LblActualPo3.Visible = ImpIsSet
        AppMain.LblActualNq3.Visible = ImpIsSet
        If GasDispersion(DsgnActive) Then
            If CustomAdjustmentsRequired(DsgnActive) Then
                AppMain.CbGassedPgPu3.Visible = ImpIsSet
            Else
                AppMain.CbGassedPgPu3.Visible = False
            End If
            AppMain.TbActualPgPu3.Visible = ImpIsSet
        Else
            AppMain.CbGassedPgPu3.Visible = False
            AppMain.TbActualPgPu3.Visible = False
        End If

        If DetailedMechanicalDesign(DsgnActive) Then
            AppMain.TbWDhub3.Visible = ImpIsSet
        Else
            AppMain.TbWDhub3.Visible = False
        End If

        If SetLastClearanceAllowed(AppMain.CB053imptype3.Text) Then  ' Disable Last clearance when Impelllerline 3 disc impeller
            ObjectEnable(AppMain.TB143lastc3, False, False)
        Else
            ObjectDisable(AppMain.TB143lastc3, False, True)
        End If

        If PointTextBoxSolvedImpCoordDist = True And CustomAdjustPowerNrEnabled(DsgnActive) Then
            AppMain.TbAdjustPo3.Visible = ImpIsSet
        Else
            AppMain.TbAdjustPo3.Visible = False
        End If

        If PointTextBoxSolvedImpCoordDist = True And CustomAdjustPumpingNrEnabled(DsgnActive) Then
            AppMain.TbAdjustNq3.Visible = ImpIsSet
        Else
            AppMain.TbAdjustNq3.Visible = False    ' No need to display 
        End If

        ' Impeller 4
        ImpIsSet = AppMain.CK024impset4.Checked  ' Get individual impeller set true/false (false if hidden)

        ' Impeller 4 repeats the same rules with labels LB252 to LB255.
        AppMain.CB044impstyle4.Visible = ImpIsSet  'Impeller 4 style display
        AppMain.CB054imptype4.Visible = ImpIsSet
        AppMain.CB064nrblades4.Visible = ImpIsSet
        AppMain.CB074pumpdir4.Visible = ImpIsSet
        AppMain.CBimpellerdrive4.Visible = ImpIsSet
        AppMain.TB084D4.Visible = ImpIsSet
        AppMain.TB094bladewidth4.Visible = ImpIsSet
        AppMain.TB114bladeangle4.Visible = ImpIsSet
        AppMain.TB124impnr4.Visible = ImpIsSet
        AppMain.TB134firstc4.Visible = ImpIsSet
        AppMain.TB144lastc4.Visible = ImpIsSet
        AppMain.LB252.Visible = ImpIsSet
        AppMain.LB253.Visible = ImpIsSet
        AppMain.LB254.Visible = ImpIsSet
        AppMain.LB255.Visible = ImpIsSet
        AppMain.TbImpellerNote4.Visible = ImpIsSet
        AppMain.LblActualPo4.Visible = ImpIsSet
        AppMain.LblActualNq4.Visible = ImpIsSet
        If GasDispersion(DsgnActive) Then
            If CustomAdjustmentsRequired(DsgnActive) Then
                AppMain.CbGassedPgPu4.Visible = ImpIsSet
            Else
                AppMain.CbGassedPgPu4.Visible = False
            End If
            AppMain.TbActualPgPu4.Visible = ImpIsSet
        Else
            AppMain.CbGassedPgPu4.Visible = False
            AppMain.TbActualPgPu4.Visible = False
        End If

        If DetailedMechanicalDesign(DsgnActive) Then
            AppMain.TbWDhub4.Visible = ImpIsSet
        Else
            AppMain.TbWDhub4.Visible = False
        End If

        If SetLastClearanceAllowed(AppMain.CB054imptype4.Text) Then  ' Disable Last clearance when Impelllerline 4 disc impeller
            ObjectEnable(AppMain.TB144lastc4, False, False)
        Else
            ObjectDisable(AppMain.TB144lastc4, False, True)
        End If

        If PointTextBoxSolvedImpCoordDist = True And CustomAdjustPowerNrEnabled(DsgnActive) Then
            AppMain.TbAdjustPo4.Visible = ImpIsSet
        Else
            AppMain.TbAdjustPo4.Visible = False
        End If

        If PointTextBoxSolvedImpCoordDist = True And CustomAdjustPumpingNrEnabled(DsgnActive) Then
            AppMain.TbAdjustNq4.Visible = ImpIsSet
        Else
            AppMain.TbAdjustNq4.Visible = False    ' No need to display
        End If

        ' The Po checkbox and the four adjust Po boxes are driven by the design flags, not by the
        ' checkbox's own state. They are checked and enabled only when both power-number
        ' adjustment and custom adjustments are on. Setting Checked raises CheckedChanged when the
        ' value changes, so any handler on it runs during this refresh.
        If CustomAdjustPowerNrEnabled(DsgnActive) And CustomAdjustmentsRequired(DsgnActive) Then
            AppMain.CkAdjustPoEnabled.Checked = True
            ObjectEnable(AppMain.TbAdjustPo1, False, False)
            ObjectEnable(AppMain.TbAdjustPo2, False, False)
            ObjectEnable(AppMain.TbAdjustPo3, False, False)
            ObjectEnable(AppMain.TbAdjustPo4, False, False)
        Else
            AppMain.CkAdjustPoEnabled.Checked = False
            ObjectDisable(AppMain.TbAdjustPo1, False, True)
            ObjectDisable(AppMain.TbAdjustPo2, False, True)
            ObjectDisable(AppMain.TbAdjustPo3, False, True)
            ObjectDisable(AppMain.TbAdjustPo4, False, True)
        End If

        ' The pumping-number checkbox and the four adjust Nq boxes follow the same rule, using the
        ' pumping-number flag.
        If CustomAdjustPumpingNrEnabled(DsgnActive) And CustomAdjustmentsRequired(DsgnActive) Then
            AppMain.CkAdjustNqEnabled.Checked = True
            ObjectEnable(AppMain.TbAdjustNq1, False, False)
            ObjectEnable(AppMain.TbAdjustNq2, False, False)
            ObjectEnable(AppMain.TbAdjustNq3, False, False)
            ObjectEnable(AppMain.TbAdjustNq4, False, False)
        Else
            AppMain.CkAdjustNqEnabled.Checked = False
            ObjectDisable(AppMain.TbAdjustNq1, False, True)
            ObjectDisable(AppMain.TbAdjustNq2, False, True)
            ObjectDisable(AppMain.TbAdjustNq3, False, True)
            ObjectDisable(AppMain.TbAdjustNq4, False, True)
        End If
        ' ********************************************************************************
        If GasDispersion(DsgnActive) Then

            ' The branch tests ConvertBool of the text of Not CBool(AllData(654)). CBool treats
            ' any nonzero value as True, so AllData(654) = 0 yields the text "True". The first
            ' branch maps text boxes 1 to 4 to PgPuUserSpecified indices 0 to 3; the second maps
            ' them to indices 4 to 7.
            If ConvertBool(CStr(Not CBool(AllData(654, DsgnActive)))) Then     ' RB_impellers14  = AllData(654, DsgnActive) 
                ' Param 1-4 Frech shown

                ' TbActualPgPu1
                If PgPuUserSpecified(0, DsgnActive) Then ' if Impeller setting 1  of used is indicated - enable direct entry in Pg/Pu value
                    ObjectEnable(AppMain.TbActualPgPu1, False, False)
                Else
                    ObjectDisable(AppMain.TbActualPgPu1, False, False)
                End If

                ' TbActualPgPu2
                If PgPuUserSpecified(1, DsgnActive) Then ' if Impeller setting 2  of used is indicated - enable direct entry in Pg/Pu value
                    ObjectEnable(AppMain.TbActualPgPu2, False, False)
                Else
                    ObjectDisable(AppMain.TbActualPgPu2, False, False)
                End If

                ' TbActualPgPu3
                If PgPuUserSpecified(2, DsgnActive) Then ' if Impeller setting 3  of used is indicated - enable direct entry in Pg/Pu value
                    ObjectEnable(AppMain.TbActualPgPu3, False, False)
                Else
                    ObjectDisable(AppMain.TbActualPgPu3, False, False)
                End If

                If PgPuUserSpecified(3, DsgnActive) Then ' if Impeller setting 4  of used is indicated - enable direct entry in Pg/Pu value
                    ObjectEnable(AppMain.TbActualPgPu4, False, False)
                Else
                    ObjectDisable(AppMain.TbActualPgPu4, False, False)
                End If
            Else
                ' Param 5-8 CF shown

                ' TbActualPgPu1
                If PgPuUserSpecified(4, DsgnActive) Then ' if Impeller setting 5  of used is indicated - enable direct entry in Pg/Pu value
                    ObjectEnable(AppMain.TbActualPgPu1, False, False)
                Else
                    ObjectDisable(AppMain.TbActualPgPu1, False, False)
                End If

                ' TbActualPgPu2
                If PgPuUserSpecified(5, DsgnActive) Then ' if Impeller setting 6  of used is indicated - enable direct entry in Pg/Pu value
                    ObjectEnable(AppMain.TbActualPgPu2, False, False)
                Else
                    ObjectDisable(AppMain.TbActualPgPu2, False, False)
                End If

                ' TbActualPgPu3
                If PgPuUserSpecified(6, DsgnActive) Then ' if Impeller setting 7  of used is indicated - enable direct entry in Pg/Pu value
                    ObjectEnable(AppMain.TbActualPgPu3, False, False)
                Else
                    ObjectDisable(AppMain.TbActualPgPu3, False, False)
                End If

                ' TbActualPgPu4
                If PgPuUserSpecified(7, DsgnActive) Then ' if Impeller setting 8  of used is indicated - enable direct entry in Pg/Pu value
                    ObjectEnable(AppMain.TbActualPgPu4, False, False)
                Else
                    ObjectDisable(AppMain.TbActualPgPu4, False, False)
                End If
            End If
        End If
        ' ********************************************************************************


        If AppMain.CK021impset1.Checked = False And AppMain.CK022impset2.Checked = False Then
            ' Each swap button between neighbouring impellers is hidden only when both impellers
            ' of its pair are unset. If either is set, the button is shown and brought to the
            ' front, above overlapping controls in the table.
            AppMain.SwapImp12.Visible = False
        Else
            AppMain.SwapImp12.Visible = True    ' Turn on visibility of exchange impeller button
            AppMain.SwapImp12.BringToFront()
        End If

        If AppMain.CK022impset2.Checked = False And AppMain.CK023impset3.Checked = False Then
            AppMain.SwapImp23.Visible = False
        Else
            AppMain.SwapImp23.Visible = True    ' Turn on visibility of exchange impeller button
            AppMain.SwapImp23.BringToFront()
        End If

        If AppMain.CK023impset3.Checked = False And AppMain.CK024impset4.Checked = False Then
            AppMain.SwapImp34.Visible = False
        Else
            AppMain.SwapImp34.Visible = True    ' Turn on visibility of exchange impeller button
            AppMain.SwapImp34.BringToFront()
        End If

        ' The fourth swap button reads ImpSet for the active design rather than checkboxes. With
        ' RBimpellers14 checked it pairs indices 3 and 4; otherwise it pairs indices 0 and 7.
        If AppMain.RBimpellers14.Checked Then
            If ImpSet(3, DsgnActive) = False And ImpSet(4, DsgnActive) = False Then
                AppMain.SwapImp45.Visible = False
            Else
                AppMain.SwapImp45.Visible = True    ' Turn on visibility of exchange impeller button
                AppMain.SwapImp45.BringToFront()
            End If
        Else
            If ImpSet(0, DsgnActive) = False And ImpSet(7, DsgnActive) = False Then
                AppMain.SwapImp45.Visible = False
            Else
                AppMain.SwapImp45.Visible = True    ' Turn on visibility of exchange impeller button
                AppMain.SwapImp45.BringToFront()
            End If
        End If


        ' The final pass sets the gassed Pg/Pu setting label again by the earlier rule, and shows
        ' the ratio label on gas dispersion alone. These are the values that remain after the
        ' routine.
        If GasDispersion(DsgnActive) Then
            If CustomAdjustmentsRequired(DsgnActive) Then
                AppMain.LbGassedPgPuSetting.Visible = True
            Else
                AppMain.LbGassedPgPuSetting.Visible = False
            End If
            AppMain.LbGassedPgPuRatio.Visible = True
        Else
            AppMain.LbGassedPgPuSetting.Visible = False
            AppMain.LbGassedPgPuRatio.Visible = False
        End If

        ' ResumeLayout(True) on the tab control, the impeller tables and the blade-count combo
        ' boxes performs any pending layout, so the row-height and visibility changes above take
        ' effect on screen.
        AppMain.TabControlRight.ResumeLayout(True)
        AppMain.TabImpellers2.ResumeLayout(True)
        AppMain.TlpImpellerForm.ResumeLayout(True)
        AppMain.TlpImpellerBottom.ResumeLayout(True)
        AppMain.CB061nrblades1.ResumeLayout(True)
        AppMain.CB062nrblades2.ResumeLayout(True)
        AppMain.CB063nrblades3.ResumeLayout(True)
        AppMain.CB064nrblades4.ResumeLayout(True)

        ' Second call, made after every row height and Visible change in the routine.
        SetImpellerBottomTableAutoScroll()

        ' Repeats the pitch-label hiding because the per-impeller blocks may have made LB243,
        ' LB247, LB251 and LB255 visible again from their checkboxes.
        If Not PitchDisplayIsNeeded() Then
            AppMain.LB243.Visible = False
            AppMain.LB247.Visible = False
            AppMain.LB251.Visible = False
            AppMain.LB255.Visible = False
        End If

    End Sub

#End Region
End Module
