' Keeps the design-list ListView on AppMain in step with the per-design data in AllData, where
' designs occupy indices 6 to DsgnLast and list row r shows design r + 6. FillLVdata formats every
' design into the LVdata string table. FillLVdesignList then rebuilds all rows from that table,
' while UpdateOneRowInLvData rewrites only one existing row. The CalculateAndLVupdate routines
' recalculate and refill the forms before refreshing the list. Insert, delete, undo-restore and
' the move routines shift designs inside AllData and renumber the four comparison-table selections
' stored at AllData rows 1563 to 1566.
Imports System.Windows
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Module DesignList
    ''' <summary>
    ''' Highest column index, so the list has 19 columns, numbered 0 to 18.
    ''' </summary>
    Const jMaxColumns As Integer = 18
    ''' <summary>
    ''' Formatted cell text, indexed by list row and then column; rows 0 to 129 allow at most 130
    ''' designs.
    ''' </summary>
    Public LVdata(129, jMaxColumns) As String
    ''' <summary>
    ''' Keeps the ListViewItem returned for each row, so single-row updates can rewrite its subitems
    ''' without rebuilding the list.
    ''' </summary>
    Public LVdataListItem(129) As ListViewItem
    ''' <summary>
    ''' Unscaled column widths captured by LvDesignListGetWidths; LvDesignListSetWidths scales from
    ''' these, so repeated scaling never compounds.
    ''' </summary>
    Public LvColumnWidth(jMaxColumns) As Integer

    Sub LvDesignListGetWidths()
        For i = 0 To jMaxColumns
            LvColumnWidth(i) = AppMain.LVdesignlist.Columns(i).Width
        Next
    End Sub

    ''' <summary>
    ''' Must follow LvDesignListGetWidths. A stored width of 80 with fScale 1.25 becomes 100, and
    ''' the Double result is converted implicitly to the Integer width.
    ''' </summary>
    Sub LvDesignListSetWidths(fScale As Double)
        For i = 0 To jMaxColumns
            AppMain.LVdesignlist.Columns(i).Width = LvColumnWidth(i) * fScale
        Next
    End Sub

    ''' <summary>
    ''' Layout suspension is skipped while Starting is set, and the matching resumes are skipped in
    ''' the same case.
    ''' </summary>
    Sub FillLVdesignList()

        If Not Starting Then
            AppMain.LVdesignlist.SuspendLayout()
            AppMain.PanelBottom.SuspendLayout()
        End If

        FillLVdata()

        ' Index of the last row: with DsgnLast = 8 the loop adds rows 0 to 2 for designs 6, 7 and
        ' 8.
        Dim MaxI As Integer = DsgnLast - 6
        AppMain.LVdesignlist.Items.Clear()
        Dim i, j As Integer

        For i = 0 To MaxI
            ' Column 0 becomes the item text and columns 1 to 18 become subitems, so SubItems(j)
            ' later lines up with LVdata(i, j).
            LVdataListItem(i) = AppMain.LVdesignlist.Items.Add(LVdata(i, 0))
            For j = 1 To jMaxColumns
                LVdataListItem(i).SubItems.Add(LVdata(i, j))
            Next

        Next

        Try
            AppMain.PanelBottom.SuspendLayout()
            AppMain.LVdesignlist.SuspendLayout()
            ' If DsgnActive - 6 is not a valid row, Items throws; the Catch then resumes layout
            ' and leaves the Sub early.
            AppMain.LVdesignlist.Items(DsgnActive - 6).Selected = True
            AppMain.LVdesignlist.Items(DsgnActive - 6).Focused = True
            ' Scrolling is only forced when there are more than 8 rows, and the index is clamped
            ' to 0 through Count - 1.
            If DsgnLast - 6 > 7 Then
                AppMain.LVdesignlist.EnsureVisible(Math.Max(0, Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1)))
            End If
            AppMain.PanelBottom.ResumeLayout(False)
            AppMain.LVdesignlist.ResumeLayout(False)

        Catch
            If Not Starting Then
                AppMain.LVdesignlist.ResumeLayout(False)
            End If
            Exit Sub
        End Try

        If Not Starting Then
            AppMain.PanelBottom.ResumeLayout(False)
            AppMain.LVdesignlist.ResumeLayout(False)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the whole LVdata table but copies only row DI - 6 into the existing ListViewItem;
    ''' column 0, the row number, is left as it is. Math.Max keeps the row at 0 or above for DI
    ''' below 6.
    ''' </summary>
    Sub UpdateOneRowInLvData(DI As Integer)

        'Starting design=2. Since 2023 array starts at 0. Thus... Practice of using Lvdata(DsgnActive-2) does not work (crashes on ThermalDesign_3 when 
        'design table selected (starting=True). Safest fix, if including Ssarting into sub, but abandon and exit sub if Starting=true??!! To prevent timer calling sub before lvdata is filled.
        ' DsgnActive = starting design/selected tab page = tankdesign_3

        If Not Starting Then
            AppMain.LVdesignlist.SuspendLayout()
            AppMain.PanelBottom.SuspendLayout()
        End If

        FillLVdata()
        Dim i As Integer = Math.Max(0, DI - 6)
        Dim j As Integer

        Try
            For j = 1 To jMaxColumns
                ' Errors are swallowed, for instance when LVdataListItem has not been filled yet,
                ' so a call made before the list exists does nothing harmful here.
                LVdataListItem(i).SubItems(j).Text = LVdata(i, j)
            Next
        Catch
        End Try

        Try
            ' Columns 17 and 18 are forced to left alignment on each row update.
            AppMain.LVdesignlist.Columns(17).TextAlign = HorizontalAlignment.Left
            AppMain.LVdesignlist.Columns(jMaxColumns).TextAlign = HorizontalAlignment.Left
            AppMain.LVdesignlist.SuspendLayout()
            AppMain.LVdesignlist.Items(DsgnActive - 6).Selected = True
            AppMain.LVdesignlist.Items(DsgnActive - 6).Focused = True
            If DsgnLast - 6 > 7 Then
                AppMain.LVdesignlist.EnsureVisible(Math.Max(0, Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1)))
            End If
            AppMain.LVdesignlist.ResumeLayout(False)
        Catch
            AppMain.LVdesignlist.ResumeLayout(False)

            If Not Starting Then
                'Starting-> Still resume from SuspendLayout. If FillLVdesignlist is resumed before (as below) This is ok
                AppMain.LVdesignlist.ResumeLayout(False)
            End If
            Exit Sub
        End Try

        If Not Starting Then
            AppMain.PanelBottom.ResumeLayout(False)
            AppMain.LVdesignlist.ResumeLayout(False)
        End If
    End Sub

    ''' <summary>
    ''' Writes one row per design, where row i = DI - 6, with column 0 holding the 1-based row
    ''' number. Later assignments in the loop override earlier ones for the same cell, and the units
    ''' setting decides columns 3, 4, 9, 10 and 11.
    ''' </summary>
    Sub FillLVdata()

        Dim i, j As Integer
        Dim DI As Integer 'DesignIndex
        Dim JakFUA As String
        Dim GODsp As Double

        ' Only rows 0 to 100 are blanked before the refill.
        For j = 0 To 100
            For i = 0 To jMaxColumns
                LVdata(j, i) = ""
            Next
        Next

        For DI = 6 To DsgnLast
            i = DI - 6
            LVdata(i, 0) = i + 1
            LVdata(i, 1) = AllData(1086, DI)

            If VesselStyle(DI) = "Rectangular" Then
                LVdata(i, 2) = "Rectangular"
            End If

            If VesselStyle(DI) = "Cylindrical" Then
                LVdata(i, 2) = "Cylindrical"
            End If

            ' Checks run in order and the last match wins: a horizontal cylindrical vessel shows
            ' "Horizontal", and a three-level vessel shows "Conical" or "Multilevel" whatever came
            ' before.
            If HorizontalVessel(DI) Then
                LVdata(i, 2) = "Horizontal"
            End If

            If ThreeLevelVessel(DI) Then
                If ConicalVessel(DI) Then
                    LVdata(i, 2) = "Conical"
                Else
                    LVdata(i, 2) = "Multilevel"
                End If
            End If

            LVdata(i, 6) = BottomShortName(DI)
            LVdata(i, 7) = TopShortName(DI)
            ' Strips the "_P" marker from the impeller abbreviation before display.
            LVdata(i, 8) = MainImpAbbreviation(DI).Replace("_P", "")

            'Assume J = mchMaxPLims to start with? nicer on remarks as well
            GODsp = 1
            ' The multiplier stays 1 unless gas dispersion is on and PgPuTotal is positive.
            If GasDispersion(DI) And (PgPuTotal(DI) > 0) Then GODsp = PgPuTotal(DI)

            If GODsp * ConvertDbl(AllData(555, DI)) > 0 Then
                If GODsp * ConvertDbl(AllData(555, DI)) < 1000 Then
                    ' The product is shown as a percentage: a product of 45 gives 0.45, which the
                    ' "0%" format shows as "45%". Products of 1000 or more show ">1000%", and
                    ' products of zero or less leave the cell blank.
                    LVdata(i, 12) = DecSepUI(Format(0.01 * GODsp * ConvertDbl(AllData(555, DI)), "0%"))
                Else
                    LVdata(i, 12) = ">1000%"
                End If
            Else
                LVdata(i, 12) = ""
            End If

            LVdata(i, 13) = TimeString(ConvertDbl(AllData(566, DI)))
            LVdata(i, 14) = ""
            ' The ungassed value applies when ParticleFreeSV is nonzero. The gassed value then
            ' replaces it when gas dispersion is on and ParticleFreeSV is positive.
            If SolidSuspension(DI) And ConvertDbl(SuspNNjs(DI)) > 0 And Not ParticleFreeSV(DI) = 0 Then
                LVdata(i, 14) = DecSepUI(Format(SuspNNjs(DI), "0.00"))
            End If
            If SolidSuspension(DI) And GasDispersion(DI) And ConvertDbl(SuspNNjsGassed(DI)) > 0 And ParticleFreeSV(DI) > 0 Then
                LVdata(i, 14) = DecSepUI(Format(SuspNNjsGassed(DI), "0.00"))
            End If
            ' The cell is blanked whenever SolidDensity is below Density(0, DI), overriding both
            ' branches above.
            If SolidDensity(DI) < Density(0, DI) And 1 Then 'with new rho(solids) calculations, this value is calculated but not yet implemented in tank
                LVdata(i, 14) = ""
            End If

            If ConvertDbl(AllData(544, DI)) >= 0 Then
                LVdata(i, 15) = DecSepUI(SAtoShow(FlowBlendingSA(DI)))
            Else
                LVdata(i, 15) = ""
            End If

            If MPhase(DI) >= 0 Then
                LVdata(i, 16) = MultiphaseNrStarsString(DI)
            Else
                LVdata(i, 16) = ""
            End If

            LVdata(i, 17) = AllData(649, DI) 'JakFUA is modified for special applications if options are set... see jakFUA in tabdrawing
            LVdata(i, 18) = AllData(650, DI)

            If MetricUnits Then
                LVdata(i, 3) = DecSepUI(Format(ConvertDbl(VesselTforDesignList(DI)), "0.00"))
                LVdata(i, 4) = DecSepUI(Format(ConvertDbl(AllData(69, DI)), "0.00"))
                LVdata(i, 5) = OperatingVolumeString(DI)
                ' In metric mode the menu toggle chooses between AllData rows 403 and 404 for
                ' column 9; non-metric mode always uses 403.
                If AppMain.TsSpeedDLinRPM.Checked Then
                    If ConvertDbl(AllData(403, DI)) < 1000 Then
                        LVdata(i, 9) = DecSepUI(Format(ConvertDbl(AllData(403, DI)), "0.0#"))
                    Else
                        LVdata(i, 9) = DecSepUI(PFNNoZero(ConvertDbl(AllData(403, DI))))
                    End If
                Else
                    If ConvertDbl(AllData(404, DI)) < 1000 Then
                        LVdata(i, 9) = DecSepUI(Format(ConvertDbl(AllData(404, DI)), "0.0#"))
                    Else
                        LVdata(i, 9) = DecSepUI(PFNNoZero(ConvertDbl(AllData(404, DI))))
                    End If
                End If
                If ConvertDbl(AllData(550, DI)) > 0 Then
                    ' Three formats apply: below 0.1 it is scientific, for example 0.05 gives
                    ' "5.0E-02"; below 3000 it has up to two decimals; larger values go through
                    ' PFNNoZero.
                    If ConvertDbl(AllData(550, DI)) < 0.1 Then
                        LVdata(i, 10) = DecSepUI(Format(ConvertDbl(AllData(550, DI)), "0.0E+00"))
                    ElseIf ConvertDbl(AllData(550, DI)) < 3000 Then
                        LVdata(i, 10) = DecSepUI(Format(ConvertDbl(AllData(550, DI)), "0.##"))
                    Else
                        LVdata(i, 10) = DecSepUI(PFNNoZero(ConvertDbl(AllData(550, DI))))
                    End If
                Else
                    LVdata(i, 10) = ""
                End If

                ' The number of decimals drops as power grows: 0.456 gives "0.46", 5.25 gives
                ' "5.25", 52.34 gives "52.3", and 100 or more uses PFNNoZero.
                If TotalDrivePowerkW(DI) < 1 Then
                    LVdata(i, 11) = DecSepUI(Format(TotalDrivePowerkW(DI), "0.00"))
                ElseIf TotalDrivePowerkW(DI) < 10 Then
                    LVdata(i, 11) = DecSepUI(Format(TotalDrivePowerkW(DI), "0.0#"))
                ElseIf TotalDrivePowerkW(DI) < 100 Then
                    LVdata(i, 11) = DecSepUI(Format(TotalDrivePowerkW(DI), "0.#"))
                Else
                    LVdata(i, 11) = DecSepUI(PFNNoZero(TotalDrivePowerkW(DI)))
                End If
            End If

            ' Non-metric display: the lengths in columns 3 and 4 are divided by 0.0254 and shown
            ' with one decimal, and each is blank when its AllData source is not numeric.
            If Not MetricUnits Then
                If IsNumeric(AllData(51, DI)) Then
                    LVdata(i, 3) = DecSepUI(Format(ConvertDbl(VesselTforDesignList(DI) / 0.0254), "0.0"))
                Else
                    LVdata(i, 3) = ""
                End If
                If IsNumeric(AllData(69, DI)) Then
                    LVdata(i, 4) = (DecSepUI(Format(ConvertDbl(AllData(69, DI)) / 0.0254, "0.0")))
                Else
                    LVdata(i, 4) = ""
                End If
                LVdata(i, 5) = OperatingVolumeString(DI)
                If ConvertDbl(AllData(403, DI)) < 1000 Then
                    LVdata(i, 9) = DecSepUI(Format(ConvertDbl(AllData(403, DI)), "0.0#"))
                Else
                    LVdata(i, 9) = DecSepUI(PFNNoZero(ConvertDbl(AllData(403, DI))))
                End If
                If ConvertDbl(AllData(550, DI)) > 0 Then
                    If ConvertDbl(AllData(550, DI)) < 0.1 Then
                        ' The thresholds test the unscaled AllData value, while the text shows the
                        ' value multiplied by 1.34102209.
                        LVdata(i, 10) = DecSepUI(Format(1.34102209 * ConvertDbl(AllData(550, DI)), "0.0E+00"))
                    ElseIf ConvertDbl(AllData(550, DI)) < 3000 Then
                        LVdata(i, 10) = DecSepUI(Format(1.34102209 * ConvertDbl(AllData(550, DI)), "0.##"))
                    Else
                        LVdata(i, 10) = DecSepUI(PFNNoZero(1.34102209 * ConvertDbl(AllData(550, DI))))
                    End If
                Else
                    LVdata(i, 10) = ""
                End If

                If TotalDrivePowerHp(DI) < 1 Then
                    LVdata(i, 11) = DecSepUI(Format(TotalDrivePowerHp(DI), "0.00"))
                ElseIf TotalDrivePowerHp(DI) < 10 Then
                    LVdata(i, 11) = DecSepUI(Format(TotalDrivePowerHp(DI), "0.0#"))
                ElseIf TotalDrivePowerHp(DI) < 100 Then
                    LVdata(i, 11) = DecSepUI(Format(TotalDrivePowerHp(DI), "0.#"))
                Else
                    LVdata(i, 11) = DecSepUI(PFNNoZero(TotalDrivePowerHp(DI)))
                End If
            End If
        Next DI

        SetWarningMessages(DsgnActive)

    End Sub

    ''' <summary>
    ''' The single place that chooses which VesselT entry the list shows.
    ''' </summary>
    Function VesselTforDesignList(DI As Integer) As Double
        VesselTforDesignList = VesselT(0, DI)
    End Function


    ''' <summary>
    ''' Passes -1, meaning the active design is recalculated and the whole list is rebuilt.
    ''' </summary>
    Sub CalculateAndLVupdate()
        CalculateAndLVupdate(-1)
    End Sub

    ''' <summary>
    ''' A negative DI recalculates DsgnActive and rebuilds all rows. Otherwise DI is recalculated
    ''' and only its row is refreshed.
    ''' </summary>
    Sub CalculateAndLVupdate(DI As Integer)
        If Not Starting Then
            AppMain.LVdesignlist.SuspendLayout()
            AppMain.PanelBottom.SuspendLayout()
        End If
        If DI < 0 Then
            CalcAll.CalculateAll(DsgnActive)
            AllDataToForms.FillFormsFromAllData(DsgnActive)
            FillLVdesignList()
        Else
            CalcAll.CalculateAll(DI)
            AllDataToForms.FillFormsFromAllData(DI)
            UpdateOneRowInLvData(DI)
        End If

        ' The test compares DI itself, so the -1 path skips the report and the sketch whenever
        ' DsgnActive is a real design index of 6 or more.
        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" And DI = DsgnActive Then WriteReportFile(DI)

        If DrawingVisible() And DI = DsgnActive Then
            DrawTankSketch(DI, 0)
        End If

        If Not Starting Then
            ' Unlike the sibling routines, this passes True, so layout is performed as soon as it
            ' resumes.
            AppMain.PanelBottom.ResumeLayout(True)
            AppMain.LVdesignlist.ResumeLayout(True)
        End If
        AppMain.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as CalculateAndLVupdate, but it passes False to FillFormsFromAllData and resumes
    ''' layout without forcing it.
    ''' </summary>
    Sub CalculateAndLVupdateDontUpdateImpellerForm(DI As Integer)
        If Not Starting Then
            AppMain.LVdesignlist.SuspendLayout()
            AppMain.PanelBottom.SuspendLayout()
        End If
        If DI < 0 Then
            CalcAll.CalculateAll(DsgnActive)
            AllDataToForms.FillFormsFromAllData(DsgnActive, False)
            FillLVdesignList()
        Else
            CalcAll.CalculateAll(DI)
            AllDataToForms.FillFormsFromAllData(DI, False)
            UpdateOneRowInLvData(DI)
        End If

        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" And DI = DsgnActive Then WriteReportFile(DI)

        If DrawingVisible() And DI = DsgnActive Then DrawTankSketch(DI, 0)

        If Not Starting Then
            AppMain.PanelBottom.ResumeLayout(False)
            AppMain.LVdesignlist.ResumeLayout(False)
        End If

    End Sub

    ''' <summary>
    ''' Always recalculates DsgnActive whatever DI is. DI only selects a full or single-row refresh
    ''' and gates the report; it does not suspend layout or draw.
    ''' </summary>
    Sub CalculateAndLVupdateNoDrawing(DI As Integer)
        CalcAll.CalculateAll(DsgnActive)
        AllDataToForms.FillFormsFromAllData(DsgnActive)

        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" And DI = DsgnActive Then WriteReportFile(DsgnActive)

        If DI < 0 Then
            FillLVdesignList()
        Else
            UpdateOneRowInLvData(DI)
        End If

    End Sub

    ''' <summary>
    ''' Always suspends layout, even while Starting, and writes the active row directly with no Try,
    ''' so LVdataListItem must already hold that row.
    ''' </summary>
    Sub CalculateAndLVupdateAfterImpellerGraphicSelection(UpdateImpellerForm As Boolean)
        AppMain.LVdesignlist.SuspendLayout()
        AppMain.PanelBottom.SuspendLayout()

        CalcAll.CalculateAll(DsgnActive)

        AllDataToForms.FillFormsFromAllData(DsgnActive, UpdateImpellerForm)

        FillLVdata()

        Dim i As Integer = Math.Max(0, DsgnActive - 6)
        Dim j As Integer

        For j = 1 To jMaxColumns
            LVdataListItem(i).SubItems(j).Text = LVdata(i, j)
        Next

        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive)

        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)

        AppMain.PanelBottom.ResumeLayout(False)
        AppMain.LVdesignlist.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' True for ten AllData row indices; of these, 51, 69, 403 and 404 feed columns that FillLVdata
    ''' builds.
    ''' </summary>
    Function FillLVDesignListNeeded(i As Integer) As Boolean
        If i = 51 Or i = 52 Or i = 55 Or i = 58 Or i = 69 Or i = 70 Or i = 404 Or i = 401 Or i = 400 Or i = 403 Then
            FillLVDesignListNeeded = True
        Else
            FillLVDesignListNeeded = False

        End If
    End Function

    ''' <summary>
    ''' Inserts a copy of design isrc directly after the active design and makes the copy active.
    ''' </summary>
    Sub LVinsertDesign(isrc As Integer)
        Dim DI, DNew, i As Integer
        Dim TbReorder(4) As Integer

        BackupProjectInfo()
        If isrc = 0 Then CustomizeAllDataDefaultDesign(0) 'if desig2 input was selected, transfer input values at gui, not in allData, to Design2
        For i = 1 To 4
            ' Comparison slots pointing past the active design move up by one, clamped to 6
            ' through DsgnLast + 1 because DsgnLast has not been incremented yet.
            TbReorder(i) = CompTableDesignNr(AllData(1562 + i, DsgnActive))
            If TbReorder(i) > DsgnActive Then TbReorder(i) = Math.Min(DsgnLast + 1, Math.Max(6, TbReorder(i) + 1))
        Next

        DNew = DsgnActive + 1

        DsgnLast = DsgnLast + 1
        ' Copies run from the top down so that no design is overwritten before it has been moved.
        For DI = DsgnLast To DNew Step -1
            AllDataCopyDesign(DI - 1, DI)
        Next
        ' The source is copied after the shift, so a source index below 6 is not affected by it.
        AllDataCopyDesign(isrc, DNew)

        For DI = 6 To DsgnLast
            For i = 1 To 4
                ' Stores each slot as a 1-based label in every design; design index 8 becomes
                ' "Design 3", since the arithmetic runs before the concatenation.
                AllData(1562 + i, DI) = "Design " & TbReorder(i) + 1 - 6
            Next
        Next

        CompSetSelections()
        FillDropDownListsCompTable()
        SetCompButtonCaptions()

        ' Selects the newly inserted design at its new position.
        ChangeActiveDesign(DsgnActive + 1, True)


        DisableUndoRedo()

        Try
            If AppMain.TabControlRight.SelectedTab.Name = "TabCompare" Then UpdateCompTable(0, AppMain.TsCommaGUI.Checked)
            AppMain.LVdesignlist.EnsureVisible(Math.Max(0, Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1)))

        Catch
            Exit Sub
        End Try

        RestoreProjectInfo() 'restore some values that CalculateAll would overwrite, eventhough there are no calculations invloved. 


    End Sub


    ''' <summary>
    ''' Refuses to act when only one design, index 6, exists.
    ''' </summary>
    Sub LVdeleteDesign()
        If DsgnLast = 6 Then Exit Sub 'never delete the last design

        Dim i, j As Integer
        Dim TbReorder(4) As Integer

        ' The undo copy must be taken before designs are shifted down.
        UndoMakeCopy()

        BackupProjectInfo()
        For i = 1 To 4
            TbReorder(i) = CompTableDesignNr(AllData(1562 + i, DsgnActive))
            ' A slot showing the deleted design is set to 0, which is written later as "Design
            ' -5". Slots above it move down by one.
            If TbReorder(i) = DsgnActive Then
                TbReorder(i) = 0
            ElseIf TbReorder(i) > DsgnActive Then
                TbReorder(i) = Math.Max(6, Math.Min(DsgnLast, TbReorder(i) - 1))
            End If
        Next

        ' Records where the design was removed so LVRestoreDesign can insert at the same position.
        UndoDeleteColumn = DsgnActive
        UndoIsaDelete = True

        ' Copies run upward, and each design overwrites the one below it, starting with the
        ' deleted design.
        For j = DsgnActive + 1 To DsgnLast
            AllDataCopyDesign(j, j - 1)
        Next

        DsgnLast = DsgnLast - 1
        ' Deleting the last design moves the selection to the new last design.
        If DsgnActive > DsgnLast Then DsgnActive = DsgnLast

        For j = 6 To DsgnLast
            For i = 1 To 4
                AllData(1562 + i, j) = "Design " & TbReorder(i) + 1 - 6
            Next
        Next

        CompSetSelections()
        FillDropDownListsCompTable()
        SetCompButtonCaptions()

        AllDataToForms.FillFormsFromAllData(DsgnActive)

        FillLVdesignList()

        Try
            If AppMain.TabControlRight.SelectedTab.Name = "TabCompare" Then UpdateCompTable(0, AppMain.TsCommaGUI.Checked)
            AppMain.LVdesignlist.EnsureVisible(Math.Max(0, Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1)))

        Catch
            Exit Sub
        End Try
        RestoreProjectInfo()
    End Sub


    ''' <summary>
    ''' Reverses a delete by inserting the design held in column 3 back at UndoDeleteColumn.
    ''' </summary>
    Sub LVRestoreDesign()
        If UndoDeleteColumn < 6 Then Exit Sub 'DesignList 1 ''Possibly added Design list 2 comes first... Restoring a design using Undo (ctrl Z) would delete the design at DesignList 2.... 
        ' Setting Starting makes the fill routines skip their layout suspend and resume calls
        ' during the restore.
        Starting = True
        ' LVinsertDesign inserts after DsgnActive, so this puts the copy at UndoDeleteColumn; for
        ' example, column 8 gives DsgnActive 7 and an insert at 8.
        DsgnActive = UndoDeleteColumn - 1
        LVinsertDesign(3) 'send last column which is and not most cases (almost always)... 

        DsgnActive = DsgnActive + 1

        ' Clamps the active index to the range 6 to DsgnLast before the forms are refilled.
        If DsgnActive < 6 Then DsgnActive = 6 'prevent accidentally darawing impeller data collected for undo/redo to permanently erase impellerdata here. 
        If DsgnActive > DsgnLast Then DsgnActive = DsgnLast
        AllDataToForms.FillFormsFromAllData(DsgnActive)
        FillLVdesignList()
        Starting = False

        Try
            If AppMain.TabControlRight.SelectedTab.Name = "TabCompare" Then UpdateCompTable(0, AppMain.TsCommaGUI.Checked)
            AppMain.LVdesignlist.EnsureVisible(Math.Max(0, Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1)))
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Swaps the active design with its neighbour (updown is +1 or -1), and the selection follows
    ''' the moved design.
    ''' </summary>
    Sub LVmoveDesign(updown As Integer)
        If updown = 1 And DsgnActive = DsgnLast Then Exit Sub
        If updown = -1 And DsgnActive = 6 Then Exit Sub

        Dim IsrcDes As Integer = DsgnActive
        Dim InewDes As Integer = DsgnActive + updown
        Dim TbReorder(4) As Integer
        Dim j, DIto As Integer

        BackupProjectInfo()
        For j = 1 To 4
            TbReorder(j) = CompTableDesignNr(AllData(1562 + j, DsgnActive))
            ' The slots of the two swapped designs trade places, so each comparison selection
            ' still points at the same design.
            If TbReorder(j) = DsgnActive + updown Then
                TbReorder(j) = DsgnActive
            ElseIf TbReorder(j) = DsgnActive Then
                TbReorder(j) = Math.Max(6, Math.Min(DsgnLast, DsgnActive + updown))
            End If
        Next

        Dim ih = DsgnActive
        Dim il = DsgnActive + updown
        AllDataSwapDesign(DsgnActive, DsgnActive + updown)

        DsgnActive = DsgnActive + updown

        For DIto = 6 To DsgnLast
            For j = 1 To 4
                AllData(1562 + j, DIto) = "Design " & TbReorder(j) + 1 - 6
            Next
        Next

        CompSetSelections()
        FillDropDownListsCompTable()
        SetCompButtonCaptions()

        AppMain.LVdesignlist.SuspendLayout()

        ' Only the two swapped rows change, so they are refreshed one at a time instead of
        ' rebuilding the list.
        UpdateOneRowInLvData(ih)
        UpdateOneRowInLvData(il)

        ' After a delete, undo stays available and redo stays off; any other case disables both.
        If Not UndoIsaDelete Then
            DisableUndoRedo()
        Else
            AppMain.TGUndo.Enabled = True
            AppMain.TsMenuUndo.Enabled = True
            AppMain.TGRedo.Enabled = False
            AppMain.TsMenuRedo.Enabled = False
        End If

        Try
            If AppMain.TabControlRight.SelectedTab.Name = "TabCompare" Then UpdateCompTable(0, AppMain.TsCommaGUI.Checked)
            AppMain.LVdesignlist.EnsureVisible(Math.Max(0, Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1)))
        Catch
            Exit Sub
        End Try

        RestoreProjectInfo()

        AppMain.LVdesignlist.ResumeLayout(False)

    End Sub


    ''' <summary>
    ''' Rotates the active design to index 6 and shifts designs 6 through DsgnActive - 1 up by one,
    ''' using column 2 as temporary storage.
    ''' </summary>
    Sub LVmoveToTop()
        If DsgnActive = 6 Then Exit Sub

        Dim i, j As Integer
        Dim tbreorder(4) As Integer

        BackupProjectInfo()

        For i = 1 To 4
            tbreorder(i) = CompTableDesignNr(AllData(1562 + i, DsgnActive))
            ' Example with active 9 and DsgnLast 10: a slot at 9 becomes 6, a slot at 7 becomes 8,
            ' and a slot at 10 stays 10.
            If tbreorder(i) = DsgnActive Then
                tbreorder(i) = 6
            ElseIf tbreorder(i) < DsgnActive Then
                tbreorder(i) = Math.Max(6, Math.Min(DsgnLast, tbreorder(i) + 1))
            End If
        Next
        ' Column 2 holds the active design during the rotation, so its previous contents are
        ' replaced.
        AllDataCopyDesign(DsgnActive, 2)
        For i = DsgnActive To 6 Step -1
            AllDataCopyDesign(i - 1, i)
        Next
        ' This final copy sets design 6, overwriting anything the loop wrote there.
        AllDataCopyDesign(2, 6)

        For j = 6 To DsgnLast
            For i = 1 To 4
                AllData(1562 + i, j) = "Design " & tbreorder(i) + 1 - 6
            Next
        Next

        CompSetSelections()
        FillDropDownListsCompTable()
        SetCompButtonCaptions()

        ChangeActiveDesign(6, True)


        Try
            If AppMain.TabControlRight.SelectedTab.Name = "TabCompare" Then UpdateCompTable(0, AppMain.TsCommaGUI.Checked)
            AppMain.LVdesignlist.EnsureVisible(Math.Max(0, Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1)))

        Catch
            Exit Sub
        End Try

        RestoreProjectInfo()

    End Sub


    ''' <summary>
    ''' Rotates the active design to DsgnLast and shifts the designs after it down by one, using
    ''' column 2 as temporary storage.
    ''' </summary>
    Sub LVmoveToBottom()
        If DsgnActive = DsgnLast Then Exit Sub

        Dim i, j, ILast As Integer
        Dim tbreorder(4) As Integer

        BackupProjectInfo()

        For i = 1 To 4
            tbreorder(i) = CompTableDesignNr(AllData(1562 + i, DsgnActive))
            ' The moved design's slot becomes DsgnLast, and slots above the old position move down
            ' by one.
            If tbreorder(i) = DsgnActive Then
                tbreorder(i) = DsgnLast
            ElseIf tbreorder(i) > DsgnActive Then
                tbreorder(i) = Math.Max(6, Math.Min(DsgnLast, tbreorder(i) - 1))
            End If
        Next

        ILast = DsgnLast

        ' Saved before the loop below overwrites the active design's column.
        AllDataCopyDesign(DsgnActive, 2)

        For i = DsgnActive + 1 To DsgnLast
            AllDataCopyDesign(i, i - 1)
        Next

        ' The saved design lands in the last position once the others have shifted down.
        AllDataCopyDesign(2, DsgnLast)

        For j = 6 To DsgnLast
            For i = 1 To 4
                AllData(1562 + i, j) = "Design " & tbreorder(i) + 1 - 6
            Next
        Next

        CompSetSelections()
        FillDropDownListsCompTable()
        SetCompButtonCaptions()

        ChangeActiveDesign(DsgnLast, True)

        Try
            If AppMain.TabControlRight.SelectedTab.Name = "TabCompare" Then UpdateCompTable(0, AppMain.TsCommaGUI.Checked)
            AppMain.LVdesignlist.EnsureVisible(Math.Max(0, Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1)))

        Catch
            Exit Sub
        End Try

        RestoreProjectInfo()

    End Sub

End Module
