' Moves impeller settings between the main form's controls and the AllData table, and normalises
' each impeller's geometry for one design column DI. ReadImpellerDataFromForms copies the four
' form rows into fixed AllData rows. CheckImpellerInputs fills in defaults and corrects the
' clearances, counts, blade width and angle, and pump direction of each set impeller.
' ArrangeImpellerClearances orders the first and last clearances, stores a midpoint and a derived
' height in AllData, and writes the clearances back to the form when DI is the active design.
' Impellers are indexed 0 to 7, and the four form rows show either 0–3 or 4–7 depending on
' ImpellerDataIsSwapped.
Partial Module CodeTabImpellers


    ''' <summary>
    ''' Matching ignores case because the name is upper-cased first. "RS-", "COLLOID" and "MAGNET"
    ''' match anywhere in the name, while PARAFLOW, PARAVISC and MAXBLEND must be the whole name.
    ''' For example, "Magnetic Axial" returns False, but "Paraflow HD" returns True.
    ''' </summary>
    Public Function SetLastClearanceAllowed(ImpName As String) As Boolean
        Dim ret As Boolean = True
        ImpName = ImpName.ToUpper
        If ImpName.Contains("RS-") Then ret = False
        If ImpName.Contains("COLLOID") Then ret = False
        If ImpName.Contains("MAGNET") Then ret = False
        If ImpName = "PARAFLOW" Then ret = False
        If ImpName = "PARAVISC" Then ret = False
        If ImpName = "MAXBLEND" Then ret = False
        Return ret
    End Function

    ''' <summary>
    ''' A row's box gets a value only when its slot is checked and its style text contains "Rotor";
    ''' otherwise it is cleared. Values come from column 1 of rows 1767–1770, or rows 1771–1774 when
    ''' RbImpellers58 is checked.
    ''' </summary>
    Public Sub ImpellerFormFillSpecifiedTurbulentPoValues()

        Dim addidx As Integer = 0
        If AppMain.RbImpellers58.Checked Then addidx = 4

        If AppMain.CK021impset1.Checked And AppMain.CB041impstyle1.Text.Contains("Rotor") Then
            AppMain.TbPoTurb1.Text = AllData(1767 + addidx, 1)
        Else
            AppMain.TbPoTurb1.Text = ""
        End If
        If AppMain.CK022impset2.Checked And AppMain.CB042impstyle2.Text.Contains("Rotor") Then
            AppMain.TbPoTurb2.Text = AllData(1768 + addidx, 1)
        Else
            AppMain.TbPoTurb2.Text = ""
        End If
        If AppMain.CK023impset3.Checked And AppMain.CB043impstyle3.Text.Contains("Rotor") Then
            AppMain.TbPoTurb3.Text = AllData(1769 + addidx, 1)
        Else
            AppMain.TbPoTurb3.Text = ""
        End If
        If AppMain.CK024impset4.Checked And AppMain.CB044impstyle4.Text.Contains("Rotor") Then
            AppMain.TbPoTurb4.Text = AllData(1770 + addidx, 1)
        Else
            AppMain.TbPoTurb4.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Each slot uses a block of 18 rows starting at 213, 231, 249 or 267. The flag, style, type,
    ''' blade count, pump direction and drive sit at offsets 0–5, and the number text sits at offset
    ''' 11. For example, slot 1 uses rows 213–218 and 224. Values are stored as raw text or
    ''' booleans.
    ''' </summary>
    Public Sub ReadImpellerDataFromForms(ByVal DI As Integer)

        AllData(213, DI) = AppMain.CK021impset1.Checked
        AllData(214, DI) = AppMain.CB041impstyle1.Text
        AllData(215, DI) = AppMain.CB051imptype1.Text
        AllData(216, DI) = AppMain.CB061nrblades1.Text
        AllData(217, DI) = AppMain.CB071pumpdir1.Text
        AllData(218, DI) = AppMain.CBimpellerdrive1.Text

        AllData(224, DI) = AppMain.TB121impnr1.Text

        AllData(231, DI) = AppMain.CK022impset2.Checked
        AllData(232, DI) = AppMain.CB042impstyle2.Text
        AllData(233, DI) = AppMain.CB052imptype2.Text
        AllData(234, DI) = AppMain.CB062nrblades2.Text
        AllData(235, DI) = AppMain.CB072pumpdir2.Text
        AllData(236, DI) = AppMain.CBimpellerdrive2.Text

        AllData(242, DI) = AppMain.TB122impnr2.Text

        AllData(249, DI) = AppMain.CK023impset3.Checked
        AllData(250, DI) = AppMain.CB043impstyle3.Text
        AllData(251, DI) = AppMain.CB053imptype3.Text
        AllData(252, DI) = AppMain.CB063nrblades3.Text
        AllData(253, DI) = AppMain.CB073pumpdir3.Text
        AllData(254, DI) = AppMain.CBimpellerdrive3.Text

        AllData(260, DI) = AppMain.TB123impnr3.Text

        AllData(267, DI) = AppMain.CK024impset4.Checked
        AllData(268, DI) = AppMain.CB044impstyle4.Text
        AllData(269, DI) = AppMain.CB054imptype4.Text
        AllData(270, DI) = AppMain.CB064nrblades4.Text
        AllData(271, DI) = AppMain.CB074pumpdir4.Text
        AllData(272, DI) = AppMain.CBimpellerdrive4.Text

        AllData(278, DI) = AppMain.TB124impnr4.Text

    End Sub

    Public Sub CheckImpellerInputs(ByVal DI)

        ' All eight impeller indexes are visited; unset ones are skipped.
        For i = 0 To 7

            If ImpSet(i, DI) Then

                Select Case ImpellerTypeAD(i, DI)

                    Case "Magnetic Axial", "Magnetic Radial"
                        ' Magnetic types always get a zero last clearance and a count of one.
                        SetImpellerLastClearance(i, DI, 0.0)
                        SetImpellerCount(i, DI, 1)


                    Case "U-Blade", "Z-Blade"
                        If GeometryInputsAsViscousImpeller(i, DI) Then
                            ' The last clearance is the first clearance plus diameter ×
                            ' ImpkHeightA. For example, a first clearance of 0.1 with D 0.5 and
                            ' factor 0.8 gives 0.1 + 0.4 = 0.5.
                            Dim LastC As Double = ImpFirstClearance(i, DI)
                            LastC += ImpD(i, DI) * ImpkHeightA(i, DI)
                            SetImpellerLastClearance(i, DI, LastC)
                            SetImpellerCount(i, DI, 1)
                        End If


                    Case "ParaFlow", "Paravisc"
                        ' Same span rule as U- and Z-blades, but applied without the
                        ' viscous-geometry check.
                        Dim LastC As Double = ImpFirstClearance(i, DI)
                        LastC += ImpD(i, DI) * ImpkHeightA(i, DI)
                        SetImpellerLastClearance(i, DI, LastC)
                        SetImpellerCount(i, DI, 1)


                    Case "Vertical-In-Angle", "Vertical-Out-Angle"
                        ' An angle outside the min–max range resets both the angle to its default
                        ' and the blade count to 2.
                        If ImpBladeAngle(i, DI) > ImpBladeAngleMax(i, DI) Or ImpBladeAngle(i, DI) < ImpBladeAngleMin(i, DI) Then
                            SetImpellerBladeAngle(i, DI, ImpBladeAngleDflt(i, DI))
                            SetImpellerNrBlades(i, DI, 2)
                        End If

                End Select

                ' The width defaults to D × the default ratio from the impeller's info entry only
                ' when the width is not fixed, is zero or negative, and D is positive. For
                ' example, D 0.6 with ratio 0.2 gives 0.12.
                If ImpBladeWidthFixed(i, DI) = False AndAlso (ImpBladeWidth(i, DI) <= 0.0 And ImpD(i, DI) > 0.0) Then
                    SetImpellerBladeWidth(i, DI, ImpD(i, DI) * ImpBladeWidthDflt(ImpInfoIndex(i, DI)))
                End If
                ' Only an angle of exactly zero counts as unset here.
                If ImpBladeAngleFixed(i, DI) = False AndAlso (ImpBladeAngle(i, DI) = 0.0 And ImpD(i, DI) > 0.0) Then
                    SetImpellerBladeAngle(i, DI, ImpBladeAngleDflt(ImpInfoIndex(i, DI)))
                End If

                Select Case ImpellerStyleAD(i, DI)
                    Case "Rotor-Stator", "Magnetic"
                        SetImpellerCount(i, DI, 1)

                        'Does not carry through from etabprofile, but is required for calculations
                    Case "Viscous"
                        If ImpShortNameAD(i, DI) <> "HRB" Then
                            SetImpellerCount(i, DI, 1)
                        End If
                End Select

                If GeometryInputsAsViscousImpeller(i, DI) Then
                    ' Keeps the last clearance at least the first clearance plus the blade width,
                    ' so the stored span covers the blade.
                    Dim LastC = Math.Max(ImpLastClearance(i, DI), ImpFirstClearance(i, DI) + ImpBladeWidth(i, DI))
                    SetImpellerLastClearance(i, DI, LastC)
                End If

                ' A fixed direction always takes the default, overriding whatever was entered.
                If ImpPumpDir(i, DI).Trim = "" Or ImpPumpDirFixed(i, DI) Then SetImpellerPumpDir(i, DI, ImpDfltPumpDir(i, DI).Trim)

                ' A non-fixed Radial setting is replaced by an Up or Down default, but only when
                ' both pumping directions are available.
                If ImpPumpDir(i, DI).Trim.ToUpper = "RADIAL" And ImpPumpDirFixed(i, DI) = False And ImpPumpUpAvailable(i, DI) And ImpPumpDownAvailable(i, DI) Then
                    If ImpDfltPumpDir(i, DI).ToUpper = "UP" Or ImpDfltPumpDir(i, DI).ToUpper = "DOWN" Then SetImpellerPumpDir(i, DI, ImpDfltPumpDir(i, DI).Trim)
                End If

            End If

        Next

    End Sub

    Public Sub ArrangeImpellerClearances(ByVal DI)

        For i = 0 To 7

            ' Impellers with a negative MinImpC keep their clearances untouched.
            If ImpSet(i, DI) And MinImpC(i, DI) >= 0.0 Then

                'Set clearances order
                'Which is largest and which is smallest does not matter - first will be eventually used for shaft nozzle
                Dim c1, c2, c As Double

                ' With several impellers or viscous geometry, the pair is sorted and the midpoint
                ' is stored. For example, 1.1 and 0.3 become c1 0.3, c2 1.1 and c 0.7.
                If ImpCount(i, DI) > 1 Or GeometryInputsAsViscousImpeller(i, DI) Then
                    c1 = Math.Min(ImpFirstClearance(i, DI), ImpLastClearanceAD(i, DI))
                    c2 = Math.Max(ImpFirstClearance(i, DI), ImpLastClearanceAD(i, DI))
                    c = (c1 + c2) / 2.0
                Else
                    ' A single impeller keeps only a first clearance. A value of zero or less
                    ' falls back to the highest clearance, clipped at zero, and the last clearance
                    ' becomes 0.
                    c1 = ImpFirstClearance(i, DI)
                    If c1 <= 0.0 Then c1 = Math.Max(0.0, ImpHighestClearance(i, DI))
                    c2 = 0.0
                    c = c1
                End If
                SetImpellerFirstClearance(i, DI, c1)
                SetImpellerLastClearance(i, DI, c2)
                ' Row 1382+i holds vessel height + drive mounting height + shaft nozzle height − c
                ' for the connected drive. For example, 3 + 0.5 + 0.2 − 0.7 gives 3.0.
                AllData(1374 + i, DI) = c
                AllData(1382 + i, DI) = -c + VesselHeight(DI) + DriveMountingHeight(ImpConnectedDrive(i, DI), DI) + ShaftNozzleHeightAD(ImpConnectedDrive(i, DI), DI)

                If DI = DsgnActive Then
                    ' Only the displayed copies are converted to inches (0.0254 m each); the
                    ' AllData values above stay as computed.
                    If Not MetricUnits Then
                        c1 = c1 / 0.0254
                        c2 = c2 / 0.0254
                    End If
                    ' In VB, And binds tighter than Or, so this reads (i ≤ 3 and not swapped) or
                    ' (i ≥ 4 and swapped), which limits writes to the four visible rows.
                    If i <= 3 And Not ImpellerDataIsSwapped(DI) Or i >= 4 And ImpellerDataIsSwapped(DI) Then
                        Select Case i
                            Case 0, 4
                                AppMain.TB131firstc1.Text = DecSepUI(PFN(c1))
                                AppMain.TB141lastc1.Text = DecSepUI(PFNNoZero(c2))
                            Case 1, 5
                                AppMain.TB132firstc2.Text = DecSepUI(PFN(c1))
                                AppMain.TB142lastc2.Text = DecSepUI(PFNNoZero(c2))
                            Case 2, 6
                                AppMain.TB133firstc3.Text = DecSepUI(PFN(c1))
                                AppMain.TB143lastc3.Text = DecSepUI(PFNNoZero(c2))
                            Case 3, 7
                                AppMain.TB134firstc4.Text = DecSepUI(PFN(c1))
                                AppMain.TB144lastc4.Text = DecSepUI(PFNNoZero(c2))
                        End Select

                    End If

                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Copies eight values at a stride of 17 rows, starting at 758 (758, 775, …, 877), into rows
    ''' 1815–1822 of the same design column, one per impeller index.
    ''' </summary>
    Public Sub CopyCalculatedPgPuToSpecifiedPgPu(DI As Integer)
        AllData(1815, DI) = AllData(758, DI)
        AllData(1816, DI) = AllData(775, DI)
        AllData(1817, DI) = AllData(792, DI)
        AllData(1818, DI) = AllData(809, DI)
        AllData(1819, DI) = AllData(826, DI)
        AllData(1820, DI) = AllData(843, DI)
        AllData(1821, DI) = AllData(860, DI)
        AllData(1822, DI) = AllData(877, DI)
    End Sub

End Module
