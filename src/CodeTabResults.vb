''' <summary>
''' Builds the two results panels of the main form from the per-design arrays AllData, ADcap and
''' AllDataType. DisplayResultaatTabel first has FillResultaatTabel rebuild the module-level
''' Resultaat buffer, one caption and value pair per row, by calling FillRowsResultaatTable on a
''' fixed sequence of AllData index ranges, several of them gated by calculation results and menu
''' toggles. It then copies each buffer row that has both a caption and a value onto the next free
''' pair of the 36 LbRt labels, which it finds through SetObjectAliases, and hides the labels left
''' over. DisplayResultsLeftColumn separately fills the fixed summary labels of the left panel for
''' DsgnActive and collapses rows that do not apply to zero height. The remaining subs blank the
''' values or set panel, column, row and label sizes from a scale factor.
''' </summary>
Module CodeTabResults
    ''' <summary>
    ''' Highest label row index in the right panel. Rows 0 through 35 map to the 36 LbRt
    ''' caption/value pairs, so at most 36 results are shown however many Resultaat rows are filled.
    ''' </summary>
    Const MaxRstRows As Integer = 35
    ''' <summary>
    ''' Row buffer shared by the fill and display steps: column 0 holds the caption and column 1 the
    ''' value of each result row. FillResultaatTabel re-dimensions it to 101 rows by 6 columns,
    ''' which also clears every entry, so it must run before rows are read. Rows never written stay
    ''' Nothing, which compares equal to "" in SetResultaatLabel, so they are skipped.
    ''' </summary>
    Private Resultaat(100, 1) As String

    ''' <summary>
    ''' Entry point for the right-hand results table of design DI. Layout is suspended while the
    ''' labels change and resumed at the end, so the panel is laid out once.
    ''' </summary>
    Public Sub DisplayResultaatTabel(DI As Integer)
        Dim RowCount As Integer = 0
        ' The font size is read once from the panel, so every row label gets the same size in
        ' SetLabelFont.
        Dim SizeFont As Single = AppMain.TlpResultsPanelRight.Font.Size
        ' The buffer is rebuilt before any label changes, so the labels reflect the current data
        ' of design DI.
        FillResultaatTabel(DI)
        AppMain.TlpResultsPanelRight.SuspendLayout()

        ' Scans all 101 buffer rows in order. RowCount counts only rows that actually reach a
        ' label, because SetResultaatLabel advances it only for rows with both a caption and a
        ' value.
        For i = 0 To 100
            ' The check runs before each label is set, so the last label filled is row 35 and the
            ' loop stops once RowCount reaches 36. For example, with 40 complete rows, the last
            ' four are not shown.
            If RowCount > MaxRstRows Then Exit For
            SetResultaatLabel(i, RowCount, SizeFont)
        Next

        ' Blanks and hides label rows from RowCount to 35 so results from an earlier display do
        ' not linger. For example, with 12 rows shown, labels 12 to 35 are cleared. When all 36
        ' labels were used, RowCount is 36 and nothing is cleared.
        If RowCount <= MaxRstRows Then ClearLabelAliases(RowCount, MaxRstRows)
        ' More than 13 visible rows turn on vertical scrolling and show the two arrow pictures on
        ' a control-coloured background. Thirteen or fewer rows turn scrolling off and hide the
        ' pictures.
        If RowCount > 13 Then
            AppMain.TlpResultsPanelRight.HorizontalScroll.Enabled = False
            AppMain.TlpResultsPanelRight.AutoScroll = True
            ' Horizontal scrolling is disabled again after AutoScroll is turned on, and its bar is
            ' made invisible, so only vertical scrolling is left.
            AppMain.TlpResultsPanelRight.HorizontalScroll.Enabled = False
            AppMain.TlpResultsPanelRight.HorizontalScroll.Visible = False
            AppMain.PbHideArrow1.BackColor = SystemColors.Control
            AppMain.PbHideArrow2.BackColor = SystemColors.Control
            AppMain.PbHideArrow1.Visible = True
            AppMain.PbHideArrow2.Visible = True
        Else
            ' With scrolling off, both scroll bars are hidden as well.
            AppMain.TlpResultsPanelRight.AutoScroll = False
            AppMain.TlpResultsPanelRight.VerticalScroll.Visible = False
            AppMain.TlpResultsPanelRight.HorizontalScroll.Visible = False

            AppMain.PbHideArrow1.Visible = False
            AppMain.PbHideArrow2.Visible = False
        End If
        ' Sizes and places the table in the space the right tab control leaves after
        ' RightPanelHeight. This runs only after the row set and the scroll state are final.
        SetResultTableHeightAndLocation(AppMain.TabControlRight.Height - RightPanelHeight)
        AppMain.TlpResultsPanelRight.ResumeLayout()
    End Sub


    ''' <summary>
    ''' Rebuilds Resultaat for design DI. Importal is the running row count passed ByRef to every
    ''' FillRowsResultaatTable call, so each call writes after the rows of the previous one, and the
    ''' call order below is the order of rows on screen. MetricI, kk and ik only carry the first and
    ''' last AllData index of each range; when both are equal, a single index is added.
    ''' </summary>
    Public Sub FillResultaatTabel(DI As Integer)
        Dim MetricI As Integer
        Dim Importal As Integer = 0
        Dim ik As Integer = 0
        '-------- na de grid tabel --- voor de resulataten --------
        ReDim Resultaat(100, 5) 'maximaal 100 lijnen per column
        ' Unconditional rows: 1326, then 1630, then 1327, each a single index.
        Dim kk As Integer = 1326
        ik = kk
        FillRowsResultaatTable(kk, ik, Importal, DI, Resultaat)
        kk = 1630
        ik = kk
        FillRowsResultaatTable(kk, ik, Importal, DI, Resultaat)
        kk = 1327
        ik = kk
        FillRowsResultaatTable(kk, ik, Importal, DI, Resultaat)
        ' Metric units choose one of three indices from the flow-rate menu items: none checked
        ' gives 1612, TsFlowRateM3MIN gives 1613 and TsFlowRateM3HR gives 1614. When both items
        ' are checked, the later test wins and 1614 is used. Other units use 1613.
        If MetricUnits Then
            Dim PumpCapIdx As Integer = 0
            If AppMain.TsFlowRateM3MIN.Checked Then PumpCapIdx = 1
            If AppMain.TsFlowRateM3HR.Checked Then PumpCapIdx = 2
            kk = 1612 + PumpCapIdx
            ik = kk
            FillRowsResultaatTable(kk, ik, Importal, DI, Resultaat)
        Else
            MetricI = 1613
            ik = MetricI
            FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
        End If
        ' After the flow row come 1618 and then the range 1328 to 1329.
        MetricI = 1618
        ik = MetricI
        FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
        kk = 1328
        ik = 1329
        FillRowsResultaatTable(kk, ik, Importal, DI, Resultaat)
        ' Heat-transfer rows are added only when HeatTransfer(DI) holds and AllData(2025) is not
        ' blank. Index 2028 comes before 2026, and the caption of 2026 is chosen from the text of
        ' 2028.
        If AllDataFunctionCalls.HeatTransfer(DI) Then
            If AllData(2025, DI).Trim <> "" Then
                MetricI = 2028
                ik = MetricI
                FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
                MetricI = 2026
                ik = MetricI
                FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
            End If
        End If
        ' The range 1330 to 1336 covers seven consecutive indices, each shown only if its ADcap
        ' caption exists and its value is not blank.
        kk = 1330
        ik = 1336
        FillRowsResultaatTable(kk, ik, Importal, DI, Resultaat)
        ' The 1891 row, captioned Mixing Intensity, is added only when the TsMixingIntensity menu
        ' item is checked. Indices 1295 and 1296 follow unconditionally.
        If AppMain.TsMixingIntensity.Checked Then
            MetricI = 1891
            ik = MetricI
            FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
        End If
        MetricI = 1295
        ik = MetricI
        FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
        MetricI = 1296
        ik = MetricI
        FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)

        ' The 1337 row, captioned Multiphase Flow, appears when either the solids-suspension or
        ' the gas-dispersion calculation succeeded for DI.
        If CalcSolidsSuspension.SuspensionCalcOK(DI) Or CalcGasDispersion.GasDispersionCalcOK(DI) Then
            MetricI = 1337
            ik = 1337
            FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
            If AppMain.TsMphase.Checked And CalcMPhase2025Method.MPhase(DI) > 0 And False Then
                Resultaat(Importal, 0) = "M-Phase"
                Resultaat(Importal, 1) = InterfacePrettyNumbers.DecSepUI(InterfacePrettyNumbers.SAtoShowNoZeroWithTekst(CalcMPhase2025Method.MPhase(DI)))
                Importal = Importal + 1
            End If
        End If

        ' Solids rows need both a successful suspension calculation and SuspNjsungas above zero.
        ' They are 1338, one Nⱼₛ speed row, 1340, 1341, 1342 and the range 1343 to 1345.
        If SuspensionCalcOK(DI) And SuspNjsungas(DI) > 0 Then
            MetricI = 1338
            ik = MetricI
            FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
            ' Nⱼₛ is shown in rev/s (597) for metric units unless TsSpeedDLinRPM is checked, and
            ' in RPM (600) otherwise, so exactly one of the two rows is added.
            If MetricUnits And Not AppMain.TsSpeedDLinRPM.Checked Then
                MetricI = 597
                ik = MetricI
                FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
            Else
                MetricI = 600
                ik = 600
                FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
            End If
            MetricI = 1340
            ik = MetricI
            FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
            MetricI = 1341
            ik = MetricI
            FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
            MetricI = 1342
            ik = MetricI
            FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
            MetricI = 1343
            ' The last solids rows form the range 1343 to 1345, handled in one call.
            ik = 1345
            FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)

        End If

        ' Gas-dispersion rows are 1346 and then the range 1348 to 1349.
        If CalcGasDispersion.GasDispersionCalcOK(DI) Then
            MetricI = 1346 : ik = MetricI
            FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
            MetricI = 1348 : ik = 1349
            FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
        End If

        ' Turbulence rows are added only when FlowMainImpReynolds exceeds 5000 and
        ' TsTurbulenceDetails is checked; a Reynolds number of exactly 5000 adds none. The six
        ' indices are added in the listed order, not numeric order, so 2032 shows before 2031.
        If (FlowMainImpReynolds(DI) > 5000 And AppMain.TsTurbulenceDetails.Checked) Then
            MetricI = 1881 : ik = MetricI
            FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
            MetricI = 1882 : ik = MetricI
            FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
            MetricI = 1884 : ik = MetricI
            FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
            MetricI = 2032 : ik = MetricI
            FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
            MetricI = 2031 : ik = MetricI
            FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
            MetricI = 1978 : ik = 1978
            FillRowsResultaatTable(MetricI, ik, Importal, DI, Resultaat)
        End If

    End Sub


    ''' <summary>
    ''' Update the result table caption and values for the lines kstart to kend.
    ''' </summary>
    ''' <param name="kstart"></param>
    ''' <param name="kend"></param>
    ''' <param name="RowCount"></param>
    ''' <param name="DI"></param>
    ''' <param name="Resultaat"></param>
    Public Sub FillRowsResultaatTable(kstart As Integer, kend As Integer,
                                      ByRef RowCount As Integer, DI As Integer, ByRef Resultaat As String(,))
        ' Writes one Resultaat row for each index k from kstart to kend that has a caption in
        ' ADcap(k, 0); indices without a caption are skipped and do not advance RowCount. The
        ' target row is the RowCount value on entry plus the offset of k within the range. For
        ' example, with RowCount 10 and the range 1330 to 1336, index 1330 goes to row 10 and 1336
        ' to row 16, and RowCount leaves as 17 when all seven captions exist.
        Dim importal As Integer
        Dim [type] As Integer ' is bool is int is fix as in  datatype[]
        Dim ic As Integer = 1 'range is 0 tot 5 kolommen voor de layout
        Dim ir As Integer = RowCount
        Dim kg As Integer = 1
        ' Selects which unit column of ADcap is appended to the default caption: column 1 for
        ' metric units, column 2 otherwise.
        If MetricUnits = False Then kg = 2 'range is 1 of 2
        ' Negative bounds are raised to zero, so a range such as -3 to 2 is read as 0 to 2. If
        ' kstart is above kend, the loop does not run.
        kstart = Math.Max(kstart, 0)
        kend = Math.Max(kend, 0)
        For k As Integer = kstart To kend 'All lines Capitals in Ascapt
            importal = ir + k - kstart
            ' The row index is also clamped, so it is never below zero.
            importal = Math.Max(0, importal)
            ' An index without a caption is skipped entirely, so no row is written for it even
            ' when AllData holds a value.
            If ADcap(k, 0) <> "" Then
                RowCount = RowCount + 1
                'caption----
                Select Case k
                    ' Fixed captions override the ADcap text for the listed indices.
                    Case 1891 : Resultaat(importal, 0) = "Mixing Intensity"
                    Case 1338 : Resultaat(importal, 0) = "Solids Flow Regime"
                    Case 1346 : Resultaat(importal, 0) = "Gas Flow Regime"
                    Case 400 : Resultaat(importal, 0) = "Main Drive (kW)"
                    Case 401 : Resultaat(importal, 0) = "Main Drive (HP)"
                    Case 403 : Resultaat(importal, 0) = "Speed (RPM)"
                    Case 404 : Resultaat(importal, 0) = "Speed (rev/s)"
                    Case 1504 : Resultaat(importal, 0) = "% of Critical Speed"
                    Case 1496 : Resultaat(importal, 0) = "Critical Speed (rev/s)"
                    Case 1500 : Resultaat(importal, 0) = "Critical Speed (RPM)"
                    Case 1321 : Resultaat(importal, 0) = "Froude Number"
                    Case 600 : Resultaat(importal, 0) = "Nⱼₛ (RPM)"
                    Case 597 : Resultaat(importal, 0) = "Nⱼₛ (rev/s)"
                    Case 1331 : Resultaat(importal, 0) = "Dispersion Time (h:m:s)"
                    Case 1881 : Resultaat(importal, 0) = "Turbulent <ε> (m²/s³)"
                    Case 1882 : Resultaat(importal, 0) = "Eddy Shear (1/s)"
                    Case 1883 : Resultaat(importal, 0) = "Eddy Length (μm)"
                    Case 1884 : Resultaat(importal, 0) = "Eddy Time (s)"
                    Case 1885 : Resultaat(importal, 0) = "Eddy Velocity (m/s)"
                    Case 1886 : Resultaat(importal, 0) = "Dissipation ε (g) (m²/s³)"
                    Case 1887 : Resultaat(importal, 0) = "Turb. Shear (g) (1/s)"
                    Case 1888 : Resultaat(importal, 0) = "Length (g) (μm)"
                    Case 1889 : Resultaat(importal, 0) = "Time (g) (s)"
                    Case 1890 : Resultaat(importal, 0) = "Velocity (g) (m/s)"
                    Case 1308, 1337 : Resultaat(importal, 0) = "Multiphase Flow"
                    Case 1974 : Resultaat(importal, 0) = "Maximum ε (m²/s³)"
                    Case 1975 : Resultaat(importal, 0) = "Min Eddy Length (μm)"
                    Case 1976 : Resultaat(importal, 0) = "Max Eddy Shear (1/s)"
                    Case 1978 : Resultaat(importal, 0) = "EDCF (m²/s⁴)"
                    Case 1979 : Resultaat(importal, 0) = "Bulk Reynolds Number"
                    Case 2028 : Resultaat(importal, 0) = "Temperatures"
                    ' The caption of 2026 depends on the text of AllData(2028): text containing
                    ' "Heat" gives the heating caption, and anything else gives the cooling
                    ' caption.
                    Case 2026
                        If AllData(2028, DI).Contains("Heat") Then
                            Resultaat(importal, 0) = "Heating Time (h:m:s)"
                        Else
                            Resultaat(importal, 0) = "Cooling Time (h:m:s)"
                        End If
                    Case Else
                        ' The default caption is the ADcap name, a space and the unit from column
                        ' kg. For example, "Power" with unit "(kW)" gives "Power (kW)".
                        Resultaat(importal, 0) = ADcap(k, 0) & " " & ADcap(k, kg)
                End Select
                ' These replacements apply to every caption, fixed or built. They shorten long
                ' phrases and turn the HTML superscript and the plain "Njs" into Unicode
                ' characters.
                Resultaat(importal, 0) = Resultaat(importal, 0).Replace("<sup>3</sup>", "³")
                Resultaat(importal, 0) = Resultaat(importal, 0).Replace("Vessel Diameter", "Vessel T")
                Resultaat(importal, 0) = Resultaat(importal, 0).Replace("Bulk Fluid Velocity", "Bulk Fluid Vel.")
                Resultaat(importal, 0) = Resultaat(importal, 0).Replace("Njs", "Nⱼₛ")

                ' The AllDataType code decides how the value is formatted; the value always goes
                ' into column 1.
                [type] = AllDataType(k)
                ic = 1  ' value column
                Select Case [type]
                    ' An integer value of zero or below leaves the value empty, and so does a
                    ' false boolean, so SetResultaatLabel skips those rows.
                    Case 1  '1=int
                        If ConvertInt(AllData(k, DI)) > 0 Then
                            Resultaat(importal, ic) = AllData(k, DI)
                        End If
                    Case 2  '2=bool
                        If ConvertBool(AllData(k, DI)) Then
                            Resultaat(importal, ic) = "Yes"
                        End If
                    Case 3  '3=float
                        Select Case k
                            ' Index 575 is shown as a time string built from its numeric value.
                            Case 575
                                Resultaat(importal, ic) = InterfacePrettyNumbers.TimeString(ConvertDbl(AllData(k, DI)))
                            Case 1330
                                Resultaat(importal, ic) = InterfacePrettyNumbers.StringFromDoubleZeroIsBlank(AllData(k, DI), k)
                            ' Indices 600 and 609 are formatted with "0.#", so they keep at most
                            ' one decimal. For example, 123.46 shows as 123.5 and 120 shows as
                            ' 120.
                            Case 600
                                Resultaat(importal, ic) = Format(ConvertDbl(AllData(600, DI)), "0.#")
                            Case 609
                                Resultaat(importal, ic) = Format(ConvertDbl(AllData(609, DI)), "0.#")
                            ' Index 1349 is shown only for gas dispersion with a gas flow above
                            ' zero and a positive value. Otherwise its value is empty and the row
                            ' is not displayed.
                            Case 1349
                                If AllDataFunctionCalls.GasDispersion(DI) And AllDataFunctionCalls.GasFlowKgs(DI) > 0 And ConvertDbl(AllData(1349, DI)) > 0 Then
                                    Resultaat(importal, ic) = AllData(1349, DI)
                                Else
                                    Resultaat(importal, ic) = ""
                                End If
                            ' Indices 1341 and 1342 use StringFromDouble when solids suspension is
                            ' on with a solid weight above zero, and
                            ' StringFromDoubleZeroIsBlankSmallE otherwise.
                            Case 1341, 1342
                                If AllDataFunctionCalls.SolidSuspension(DI) And AllDataFunctionCalls.SolidWeight(DI) > 0 Then
                                    Resultaat(importal, ic) = InterfacePrettyNumbers.StringFromDouble(AllData(k, DI), k)
                                Else
                                    Resultaat(importal, ic) = InterfacePrettyNumbers.StringFromDoubleZeroIsBlankSmallE(AllData(k, DI), k)
                                End If
                            ' Index 2026 is empty, and so hidden, when AllData(2025) is blank. A
                            ' positive time is shown as a time string, and zero or negative gives
                            ' "NA", which keeps the row visible.
                            Case 2026
                                If AllData(2025, DI).Trim = "" Then
                                    Resultaat(importal, ic) = ""
                                ElseIf ConvertDbl(AllData(2026, DI)) > 0 Then
                                    Resultaat(importal, ic) = InterfacePrettyNumbers.TimeString(ConvertDbl(AllData(k, DI)))
                                Else
                                    Resultaat(importal, ic) = "NA"
                                End If
                            Case Else
                                Resultaat(importal, ic) = InterfacePrettyNumbers.StringFromDoubleZeroIsBlankSmallE(AllData(k, DI), k)
                        End Select
                        ' Every float value passes through DecSepUI after its branch has formatted
                        ' it.
                        Resultaat(importal, ic) = InterfacePrettyNumbers.DecSepUI(Resultaat(importal, ic))
                    Case Else 'string etc as in datatype[]
                        Select Case k
                            ' Index 1337 shows MultiphaseNrStarsString. For solids suspension
                            ' where that text is empty and AllData(1338) equals "Floating Solids",
                            ' that phrase is shown instead.
                            Case 1337
                                Resultaat(importal, ic) = MultiphaseNrStarsString(DI)
                                If AllDataFunctionCalls.SolidSuspension(DI) Then If Resultaat(importal, ic) = "" Then If AllData(1338, DI) = "Floating Solids" Then Resultaat(importal, ic) = "Floating Solids"
                            Case 1338
                                ' The value "Floating Solids" in 1338 is blanked, which hides the
                                ' row, unless gas dispersion is on. Other texts are shown as
                                ' stored.
                                If AllData(k, DI) = "Floating Solids" And Not AllDataFunctionCalls.GasDispersion(DI) Then
                                    Resultaat(importal, ic) = ""
                                Else
                                    Resultaat(importal, ic) = AllData(k, DI)
                                End If
                            ' For 2028, the "Heating Time (" or "Cooling Time (" prefix and every
                            ' closing parenthesis are removed, leaving the inner text; "Heating
                            ' Time (20 to 80)" becomes "20 to 80".
                            Case 2028
                                Resultaat(importal, ic) = AllData(k, DI)
                                Resultaat(importal, ic) = Resultaat(importal, ic).Replace("Heating Time (", "")
                                Resultaat(importal, ic) = Resultaat(importal, ic).Replace("Cooling Time (", "")
                                Resultaat(importal, ic) = Resultaat(importal, ic).Replace(")", "")
                            Case Else
                                Resultaat(importal, ic) = (AllData(k, DI))
                        End Select
                        ' Among string values, only 1326 passes through DecSepUI.
                        If k = 1326 Then Resultaat(importal, ic) = InterfacePrettyNumbers.DecSepUI(Resultaat(importal, ic))
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Assign caption and value labels to the ObjectAlias, set the font for highlighted labels, and Increase the Rowcount.
    ''' </summary>
    ''' <param name="j"></param>
    ''' <param name="RowCtr"></param>
    ''' <param name="SizeFont"></param>
    Public Sub SetResultaatLabel(j As Integer, ByRef RowCtr As Integer, SizeFont As Single)
        ' A row reaches a label only if both its caption and its value are non-empty. Otherwise
        ' RowCtr is left unchanged, so the next complete row takes the same label.
        If Resultaat(j, 0) = "" Or Resultaat(j, 1) = "" Then Exit Sub ' no blanks captions or values

        ' use objects alias in common code for forms.
        Dim LbCap As Label = AppMain.LbRt0
        Dim LbVal As Label = AppMain.LbRt0Value
        SetObjectAliases(RowCtr, LbCap, LbVal)
        'use RowCtr to select the actual row position for the Label     
        LbCap.Text = Resultaat(j, 0) 'caption
        LbVal.Text = Resultaat(j, 1) 'value
        LbCap.Visible = True : LbVal.Visible = True
        ' The listed captions are shown bold, with the value in Segoe UI Semibold. All other rows
        ' are reset to regular Segoe UI, so a label reused for a different caption does not keep
        ' the bold style.
        Select Case Resultaat(j, 0).Trim
            Case "Blending M-Scale", "Turbulent <ε> (m²/s³)", "Multiphase Flow", "Maximum ε (m²/s³)", "EDCF (m²/s⁴)", "M-Phase"
                SetLabelFont(LbCap, "Segoe UI", SizeFont, FontStyle.Bold)
                SetLabelFont(LbVal, "Segoe UI Semibold", SizeFont, FontStyle.Bold)
            Case Else
                SetLabelFont(LbCap, "Segoe UI", SizeFont, FontStyle.Regular)
                SetLabelFont(LbVal, "Segoe UI", SizeFont, FontStyle.Regular)
        End Select
        ' Moves to the next label pair only after this one was filled.
        RowCtr = RowCtr + 1
    End Sub

    ''' <summary>
    ''' Replaces a label's font only when the name, size or style differ, so repeated displays do
    ''' not keep creating Font objects.
    ''' </summary>
    Private Sub SetLabelFont(Lb As Label, FontName As String, SizeFont As Single, Style As FontStyle)
        Dim OldFont As Font = Lb.Font
        If OldFont.Name = FontName AndAlso OldFont.Size = SizeFont AndAlso OldFont.Style = Style Then Exit Sub
        Lb.Font = New Font(FontName, SizeFont, Style)
        ' The old font is disposed only when the label has a parent and the font is not the
        ' parent's Font object, which a label shares while it inherits its font. A label without a
        ' parent does not have its old font disposed.
        If Lb.Parent IsNot Nothing AndAlso OldFont IsNot Lb.Parent.Font Then OldFont.Dispose()
    End Sub

    ''' <summary>
    ''' Maps row index ii to its caption and value label through the ByRef parameters. Indices 0 to
    ''' 34 pick the matching pair, and every other index, negative ones included, picks LbRt35.
    ''' </summary>
    Private Sub SetObjectAliases(ii As Integer, ByRef labelalias As Label, ByRef labelvaluealias As Label)
        ' Select the ith object to use as an object alias
        ' also used to set the label object text.
        Select Case ii
            Case 0 : labelalias = AppMain.LbRt0 : labelvaluealias = AppMain.LbRt0Value
            Case 1 : labelalias = AppMain.LbRt1 : labelvaluealias = AppMain.LbRt1Value
            Case 2 : labelalias = AppMain.LbRt2 : labelvaluealias = AppMain.LbRt2Value
            Case 3 : labelalias = AppMain.LbRt3 : labelvaluealias = AppMain.LbRt3Value
            Case 4 : labelalias = AppMain.LbRt4 : labelvaluealias = AppMain.LbRt4Value
            Case 5 : labelalias = AppMain.LbRt5 : labelvaluealias = AppMain.LbRt5Value
            Case 6 : labelalias = AppMain.LbRt6 : labelvaluealias = AppMain.LbRt6Value
            Case 7 : labelalias = AppMain.LbRt7 : labelvaluealias = AppMain.LbRt7Value
            Case 8 : labelalias = AppMain.LbRt8 : labelvaluealias = AppMain.LbRt8Value
            Case 9 : labelalias = AppMain.LbRt9 : labelvaluealias = AppMain.LbRt9Value
            Case 10 : labelalias = AppMain.LbRt10 : labelvaluealias = AppMain.LbRt10Value
            Case 11 : labelalias = AppMain.LbRt11 : labelvaluealias = AppMain.LbRt11Value
            Case 12 : labelalias = AppMain.LbRt12 : labelvaluealias = AppMain.LbRt12Value
            Case 13 : labelalias = AppMain.LbRt13 : labelvaluealias = AppMain.LbRt13Value
            Case 14 : labelalias = AppMain.LbRt14 : labelvaluealias = AppMain.LbRt14Value
            Case 15 : labelalias = AppMain.LbRt15 : labelvaluealias = AppMain.LbRt15Value
            Case 16 : labelalias = AppMain.LbRt16 : labelvaluealias = AppMain.LbRt16Value
            Case 17 : labelalias = AppMain.LbRt17 : labelvaluealias = AppMain.LbRt17Value
            Case 18 : labelalias = AppMain.LbRt18 : labelvaluealias = AppMain.LbRt18Value
            Case 19 : labelalias = AppMain.LbRt19 : labelvaluealias = AppMain.LbRt19Value
            Case 20 : labelalias = AppMain.LbRt20 : labelvaluealias = AppMain.LbRt20Value
            Case 21 : labelalias = AppMain.LbRt21 : labelvaluealias = AppMain.LbRt21Value
            Case 22 : labelalias = AppMain.LbRt22 : labelvaluealias = AppMain.LbRt22Value
            Case 23 : labelalias = AppMain.LbRt23 : labelvaluealias = AppMain.LbRt23Value
            Case 24 : labelalias = AppMain.LbRt24 : labelvaluealias = AppMain.LbRt24Value
            Case 25 : labelalias = AppMain.LbRt25 : labelvaluealias = AppMain.LbRt25Value
            Case 26 : labelalias = AppMain.LbRt26 : labelvaluealias = AppMain.LbRt26Value
            Case 27 : labelalias = AppMain.LbRt27 : labelvaluealias = AppMain.LbRt27Value
            Case 28 : labelalias = AppMain.LbRt28 : labelvaluealias = AppMain.LbRt28Value
            Case 29 : labelalias = AppMain.LbRt29 : labelvaluealias = AppMain.LbRt29Value
            Case 30 : labelalias = AppMain.LbRt30 : labelvaluealias = AppMain.LbRt30Value
            Case 31 : labelalias = AppMain.LbRt31 : labelvaluealias = AppMain.LbRt31Value
            Case 32 : labelalias = AppMain.LbRt32 : labelvaluealias = AppMain.LbRt32Value
            Case 33 : labelalias = AppMain.LbRt33 : labelvaluealias = AppMain.LbRt33Value
            Case 34 : labelalias = AppMain.LbRt34 : labelvaluealias = AppMain.LbRt34Value
            Case Else : labelalias = AppMain.LbRt35 : labelvaluealias = AppMain.LbRt35Value
        End Select
    End Sub

    ''' <summary>
    ''' Clears and hides label rows istart to iend inclusive. A negative istart is raised to zero,
    ''' an istart above iend clears nothing, and labels past iend are left untouched.
    ''' </summary>
    Public Sub ClearLabelAliases(istart As Integer, iend As Integer)
        ' blank result values when they are not used.
        Dim LbCap As Label = AppMain.LbRt0
        Dim LbVal As Label = AppMain.LbRt0Value
        istart = Math.Max(0, istart)
        For i = istart To iend
            SetObjectAliases(i, LbCap, LbVal)
            LbCap.Text = "" : LbVal.Text = ""
            LbCap.Visible = False : LbVal.Visible = False
        Next
    End Sub

    ''' <summary>
    ''' Empties the texts of the left summary values, the message box and the 36 right-table value
    ''' labels. Captions and visibility are left as they are, so hidden rows stay hidden and visible
    ''' captions remain.
    ''' </summary>
    Public Sub BlankResultsSummary()
        '--- ResultSummary
        AppMain.TbResultMessages.Text = ""
        AppMain.LabelTotPvalU.Text = "" : AppMain.LabelTotPvalG.Text = ""
        AppMain.LB110mainimpeller.Text = "" : AppMain.LB111powerdrawperc.Text = "" 'column 1
        AppMain.LB112reynolds.Text = "" : AppMain.LB117description.Text = ""
        AppMain.LB114powernr.Text = ""
        AppMain.LabelShearRateValue.Text = "" : AppMain.LabelEffViscValue.Text = "" 'column 3
        AppMain.LbStressValue.Text = "" : AppMain.LbCritSpeedValue.Text = ""
        AppMain.LbLoadGassedValue.Text = "" : AppMain.LbLoadUngassedValue.Text = ""
        AppMain.LbRt0Value.Text = ""
        AppMain.LbRt1Value.Text = ""
        AppMain.LbRt2Value.Text = ""
        AppMain.LbRt3Value.Text = ""
        AppMain.LbRt4Value.Text = ""
        AppMain.LbRt5Value.Text = ""
        AppMain.LbRt6Value.Text = ""
        AppMain.LbRt7Value.Text = ""
        AppMain.LbRt8Value.Text = ""
        AppMain.LbRt9Value.Text = ""

        AppMain.LbRt10Value.Text = ""
        AppMain.LbRt11Value.Text = ""
        AppMain.LbRt12Value.Text = ""
        AppMain.LbRt13Value.Text = ""
        AppMain.LbRt14Value.Text = ""
        AppMain.LbRt15Value.Text = ""
        AppMain.LbRt16Value.Text = ""
        AppMain.LbRt17Value.Text = ""
        AppMain.LbRt18Value.Text = ""
        AppMain.LbRt19Value.Text = ""

        AppMain.LbRt20Value.Text = ""
        AppMain.LbRt21Value.Text = ""
        AppMain.LbRt22Value.Text = ""
        AppMain.LbRt23Value.Text = ""
        AppMain.LbRt24Value.Text = ""
        AppMain.LbRt25Value.Text = ""
        AppMain.LbRt26Value.Text = ""
        AppMain.LbRt27Value.Text = ""
        AppMain.LbRt28Value.Text = ""
        AppMain.LbRt29Value.Text = ""

        AppMain.LbRt30Value.Text = ""
        AppMain.LbRt31Value.Text = ""
        AppMain.LbRt32Value.Text = ""
        AppMain.LbRt33Value.Text = ""
        AppMain.LbRt34Value.Text = ""
        AppMain.LbRt35Value.Text = ""
    End Sub


    ''' <summary>
    ''' Fills the left summary panel for design DsgnActive. Layout of the tab and panel is
    ''' suspended, row heights are set according to which results apply, and the message box is then
    ''' placed below the taller of the two panels.
    ''' </summary>
    Public Sub DisplayResultsLeftColumn()
        Dim Impeller As Integer = CalcAll.MainImpeller(DsgnActive)
        ' The standard row height is scaled by DispScale. Rows that do not apply get height 0
        ' instead, which collapses them.
        Dim RwHt As Integer = 31 * DispScale
        Dim OutS As String = ""
        '--- DisplaySummaryResults----
        AppMain.TabResults.SuspendLayout()
        AppMain.TlpResultsPanelLeft.SuspendLayout()
        ' The drive text shows power in kW for metric units and HP otherwise; the speed is given
        ' in RPM in both cases.
        If MetricUnits Then
            OutS = DrivePowerText(0, DsgnActive) & "kW @ " & InterfacePrettyNumbers.PFN(DriveRPM(0, DsgnActive)) & "RPM"
        Else
            OutS = DrivePowerText(0, DsgnActive) & "HP @ " & InterfacePrettyNumbers.PFN(DriveRPM(0, DsgnActive)) & "RPM"
        End If
        AppMain.LbMainDriveValue.Text = OutS
        'Set the “Power based” rows
        AppMain.TlpResultsPanelLeft.RowStyles(0).Height = RwHt
        AppMain.TlpResultsPanelLeft.RowStyles(1).Height = RwHt
        AppMain.TlpResultsPanelLeft.RowStyles(4).Height = RwHt
        AppMain.TlpResultsPanelLeft.RowStyles(5).Height = RwHt
        For i = 9 To AppMain.TlpResultsPanelLeft.RowCount - 1
            AppMain.TlpResultsPanelLeft.RowStyles(i).Height = RwHt
        Next

        ' column 1 of the result tabel 
        If AllData(538, DsgnActive) <> "" And CalcAll.TotalPowerDraw(DsgnActive) > 0 Then
            AppMain.LB110mainimpeller.Text = AllData(538, DsgnActive)
            AppMain.LB111powerdrawperc.Text = InterfacePrettyNumbers.DecSepUI(InterfacePrettyNumbers.StringFromDouble1Digit(AllData(539, DsgnActive), 539))   ' % kW
            AppMain.LB112reynolds.Text = AllData(540, 1)    'Reynolds
            AppMain.LB114powernr.Text = InterfacePrettyNumbers.DecSepUI(InterfacePrettyNumbers.StringFromDouble2Digits(AllData(542, DsgnActive), 542))       'Power # 
            AppMain.LB117description.Text = FlowDescription(DsgnActive)
            ' The shear rate is first formatted to four significant digits in scientific notation
            ' and parsed back with Val before PFN. For example, 12345.678 becomes 1.235E+04 and
            ' then 12350.
            AppMain.LabelShearRateValue.Text = InterfacePrettyNumbers.DecSepUI(InterfacePrettyNumbers.PFN(Val(Format(CalcAll.ImpShear(Impeller, DsgnActive), "0.000E+00")))) 'shearrate-15
            ' The effective viscosity is multiplied by 1000 before display, in both the summary
            ' label and LblEffectiveViscValue.
            AppMain.LabelEffViscValue.Text = InterfacePrettyNumbers.DecSepUI(InterfacePrettyNumbers.PFN(CalcAll.ImpVisc(Impeller, DsgnActive) * 1000)) 'effviscosity-17
            AppMain.LblEffectiveViscValue.Text = InterfacePrettyNumbers.DecSepUI(InterfacePrettyNumbers.PFN(CalcAll.ImpVisc(Impeller, DsgnActive) * 1000)) 'effviscosity-17 in display-power calcs
            AppMain.LabelTotPvalU.Text = InterfacePrettyNumbers.DecSepUI(AppMain.LB123powerungassed.Text)
            AppMain.LbLoadUngassedValue.Text = InterfacePrettyNumbers.DecSepUI(AppMain.LbLoad1U.Text)
            ' With gas dispersion, the gassed power, Pg/Pu and gassed-load rows are shown at full
            ' height and sized like LabelTotPvalU. Without it, their texts are cleared, the labels
            ' are hidden, rows 2, 3 and 6 collapse to 0, and the load caption loses its "Ungassed"
            ' word.
            If GasDispersion(DsgnActive) Then
                AppMain.LabelTotPvalG.Text = InterfacePrettyNumbers.DecSepUI(AppMain.LB122totalpower.Text)
                AppMain.LabelPgPu2.Text = InterfacePrettyNumbers.DecSepUI(AppMain.LB124pgpu.Text)
                AppMain.LbLoadGassedValue.Text = InterfacePrettyNumbers.DecSepUI(AppMain.LbLoad1G.Text)
                AppMain.TlpResultsPanelLeft.RowStyles(2).Height = RwHt
                AppMain.TlpResultsPanelLeft.RowStyles(3).Height = RwHt
                AppMain.TlpResultsPanelLeft.RowStyles(6).Height = RwHt

                AppMain.LbLoadUngassed.Text = "% Loaded Ungassed"
                AppMain.LabelTotPvalG.Size = New Size(AppMain.LabelTotPvalU.Width, AppMain.LabelTotPvalU.Height)
                AppMain.LabelPgPu2.Size = New Size(AppMain.LabelTotPvalU.Width, AppMain.LabelTotPvalU.Height)
                AppMain.LbLoadGassedValue.Size = New Size(AppMain.LabelTotPvalU.Width, AppMain.LabelTotPvalU.Height)
                AppMain.LabelTotPvalG.Visible = True : AppMain.Label13TotPg.Visible = True
                AppMain.LabelPgPu2.Visible = True : AppMain.Label4PgPu.Visible = True
                AppMain.LbLoadGassedValue.Visible = True : AppMain.LbLoadGassed.Visible = True
                AppMain.LabelTotPvalG.BringToFront() : AppMain.Label13TotPg.BringToFront()
                AppMain.LabelPgPu2.BringToFront() : AppMain.Label4PgPu.BringToFront()
                AppMain.LbLoadGassedValue.BringToFront() : AppMain.LbLoadGassed.BringToFront()
            Else
                AppMain.LbLoadUngassed.Text = "% Loaded"
                AppMain.LabelTotPvalG.Text = "" : AppMain.LabelPgPu2.Text = ""
                AppMain.LbLoadGassedValue.Text = ""
                AppMain.LabelTotPvalG.Visible = False : AppMain.Label13TotPg.Visible = False
                AppMain.LabelPgPu2.Visible = False : AppMain.Label4PgPu.Visible = False
                AppMain.LbLoadGassedValue.Visible = False : AppMain.LbLoadGassed.Visible = False
                AppMain.TlpResultsPanelLeft.RowStyles(2).Height = 0
                AppMain.TlpResultsPanelLeft.RowStyles(3).Height = 0
                AppMain.TlpResultsPanelLeft.RowStyles(6).Height = 0
            End If

            If DetailedMechanicalDesign(DsgnActive) Then
                ' Critical-speed row 7 is shown unless the drive is side entering or AllData(1496)
                ' is zero or below.
                If DriveStyle(0, DsgnActive) <> "Side Entering" And ConvertDbl(AllData(1496, DsgnActive)) > 0 Then
                    AppMain.LbCritSpeedValue.Text = InterfacePrettyNumbers.DecSepUI(AllData(1504, 1))    'critical Speed-104
                    AppMain.TlpResultsPanelLeft.RowStyles(7).Height = RwHt
                    AppMain.LbCritSpeed.Visible = True
                    AppMain.LbCritSpeed.BringToFront()
                    AppMain.LbCritSpeedValue.Size = New Size(AppMain.LabelTotPvalU.Width, AppMain.LabelTotPvalU.Height)
                    AppMain.LbCritSpeedValue.Visible = True
                    AppMain.LbCritSpeedValue.BringToFront()
                Else
                    AppMain.LbCritSpeedValue.Text = ""
                    AppMain.LbCritSpeed.Visible = False
                    AppMain.LbCritSpeedValue.Visible = False
                    AppMain.TlpResultsPanelLeft.RowStyles(7).Height = 0
                End If

                ' Stress row 8 appears when either AllData(1512) or AllData(1516) is positive;
                ' comparing the two decides which field's text is shown.
                If ConvertDbl(AllData(1512, DsgnActive)) > 0 Or ConvertDbl(AllData(1516, DsgnActive)) > 0 Then
                    If ConvertDbl(AllData(1512, DsgnActive)) > ConvertDbl(AllData(1516, DsgnActive)) Then
                        AppMain.LbStressValue.Text = InterfacePrettyNumbers.DecSepUI(AllData(1512, 1))
                    Else
                        AppMain.LbStressValue.Text = InterfacePrettyNumbers.DecSepUI(AllData(1516, 1))
                    End If
                    AppMain.TlpResultsPanelLeft.RowStyles(8).Height = RwHt
                    AppMain.LbStress.Visible = True
                    AppMain.LbStress.BringToFront()
                    AppMain.LbStressValue.Size = New Size(AppMain.LabelTotPvalU.Width, AppMain.LabelTotPvalU.Height)
                    AppMain.LbStressValue.Visible = True
                    AppMain.LbStressValue.BringToFront()
                Else
                    AppMain.LbStressValue.Text = ""
                    AppMain.LbStress.Visible = False
                    AppMain.LbStressValue.Visible = False
                    AppMain.TlpResultsPanelLeft.RowStyles(8).Height = 0
                End If

                ' The stress caption takes the gassed form only when gas dispersion is on with a
                ' positive gas flow.
                If GasDispersion(DsgnActive) And GasFlowKgs(DsgnActive) > 0 Then
                    AppMain.LbStress.Text = "% Allow. Stress (g)"
                Else
                    AppMain.LbStress.Text = "% Allowable Stress"
                End If

            Else
                ' Without detailed mechanical design, both the critical-speed and stress rows are
                ' cleared, hidden and collapsed, and the stress caption is reset.
                AppMain.LbCritSpeedValue.Text = ""
                AppMain.LbStressValue.Text = ""
                AppMain.LbStress.Text = "% Allowable Stress"
                AppMain.LbCritSpeed.Visible = False
                AppMain.LbCritSpeedValue.Visible = False
                AppMain.LbStress.Visible = False
                AppMain.LbStressValue.Visible = False
                AppMain.TlpResultsPanelLeft.RowStyles(8).Height = 0
                AppMain.TlpResultsPanelLeft.RowStyles(7).Height = 0
            End If

        Else
            BlankResultsSummary()
        End If

        ' Sums all row heights of the left panel, with collapsed rows counting as 0.
        Dim ATh As Integer = 0
        For i = 0 To AppMain.TlpResultsPanelLeft.RowCount - 1
            ATh += AppMain.TlpResultsPanelLeft.RowStyles(i).Height
        Next

        ' The message box is placed 20 scaled pixels from the left, below the lowest of three
        ' limits: the right panel height plus 6, 414, and the left rows plus 14, all scaled. For
        ' example, with DispScale 1, a right panel of 407 and left rows totalling 310, the
        ' candidates are 413, 414 and 324, so the top is 414.
        AppMain.TbResultMessages.Location = New Point(CInt(20 * DispScale), Math.Max(AppMain.TlpResultsPanelRight.Height + CInt(6 * DispScale), Math.Max(CInt(414 * DispScale), ATh + CInt(14 * DispScale))))
        AppMain.TabResults.ResumeLayout(True)
        AppMain.TlpResultsPanelLeft.ResumeLayout(True)
        AppMain.TlpResultsPanelRight.ResumeLayout(True)

        ' After layout resumes, the visible optional value labels are brought to the front of the
        ' z-order and repainted.
        If AppMain.LabelTotPvalG.Visible Then AppMain.LabelTotPvalG.BringToFront() : AppMain.LabelTotPvalG.Refresh()
        If AppMain.LabelPgPu2.Visible Then AppMain.LabelPgPu2.BringToFront() : AppMain.LabelPgPu2.Refresh()
        If AppMain.LbLoadGassedValue.Visible Then AppMain.LbLoadGassedValue.BringToFront() : AppMain.LbLoadGassedValue.Refresh()
        If AppMain.LbCritSpeedValue.Visible Then AppMain.LbCritSpeedValue.BringToFront() : AppMain.LbCritSpeedValue.Refresh()
        If AppMain.LbStressValue.Visible Then AppMain.LbStressValue.BringToFront() : AppMain.LbStressValue.Refresh()
    End Sub

    ''' <summary>
    ''' Sizes the left panel to 357 by 522 scaled pixels, with columns of 160 and 197 that add up to
    ''' the panel width.
    ''' </summary>
    Public Sub SetTlpResultsPanelLeftColumnWidths(RwHt As Integer, fScale As Double)
        AppMain.TlpResultsPanelLeft.Size = New Size(357 * fScale, 522 * fScale)
        AppMain.TlpResultsPanelLeft.ColumnStyles(0).Width = CInt(160 * fScale)
        AppMain.TlpResultsPanelLeft.ColumnStyles(1).Width = CInt(197 * fScale)
    End Sub

    ''' <summary>
    ''' Multiply the size of the table and the widths of its columns and the heights of its rows
    ''' by the current scale factor.
    ''' </summary>
    ''' <param name="RwHt"></param>
    ''' <param name="fScale"></param>
    Public Sub SetTlpResultsPanelRightColumnsAndRows(RwHt As Integer, fScale As Double)

        ' The base size is 445 by 407, with columns of 200 and 245 that add up to the full width.
        AppMain.TlpResultsPanelRight.Size = New Size(445 * fScale, 407 * fScale)
        AppMain.TlpResultsPanelRight.ColumnStyles(0).Width = CInt(200 * fScale)
        AppMain.TlpResultsPanelRight.ColumnStyles(1).Width = CInt(245 * fScale)
        For i = 0 To AppMain.TlpResultsPanelRight.RowCount - 1
            ' Each row height is RwHt times fScale, rounded to whole pixels by CInt. For example,
            ' 28 at 1.25 gives 35, and 28 at 1.1 gives 31.
            AppMain.TlpResultsPanelRight.RowStyles(i).Height = CInt(RwHt * fScale)
        Next
    End Sub

    ''' <summary>
    ''' Gives every label of both result panels a fixed size at scale fScale: the right-table value
    ''' labels get 210 by 26, and the left-panel labels get 180 by 26.
    ''' </summary>
    Public Sub SetTlpResultsObjectsAllToSameSize(fScale As Double)
        ' AutoSize is turned off first, because a label with AutoSize on sizes itself to its text
        ' and would not keep the Size set below.
        AppMain.LbRt0Value.AutoSize = False
        AppMain.LbRt1Value.AutoSize = False
        AppMain.LbRt2Value.AutoSize = False
        AppMain.LbRt3Value.AutoSize = False
        AppMain.LbRt4Value.AutoSize = False
        AppMain.LbRt5Value.AutoSize = False
        AppMain.LbRt6Value.AutoSize = False
        AppMain.LbRt7Value.AutoSize = False
        AppMain.LbRt8Value.AutoSize = False
        AppMain.LbRt9Value.AutoSize = False
        AppMain.LbRt10Value.AutoSize = False
        AppMain.LbRt11Value.AutoSize = False
        AppMain.LbRt12Value.AutoSize = False
        AppMain.LbRt13Value.AutoSize = False
        AppMain.LbRt14Value.AutoSize = False
        AppMain.LbRt15Value.AutoSize = False
        AppMain.LbRt16Value.AutoSize = False
        AppMain.LbRt17Value.AutoSize = False
        AppMain.LbRt18Value.AutoSize = False
        AppMain.LbRt19Value.AutoSize = False
        AppMain.LbRt20Value.AutoSize = False
        AppMain.LbRt21Value.AutoSize = False
        AppMain.LbRt22Value.AutoSize = False
        AppMain.LbRt23Value.AutoSize = False
        AppMain.LbRt24Value.AutoSize = False
        AppMain.LbRt25Value.AutoSize = False
        AppMain.LbRt26Value.AutoSize = False
        AppMain.LbRt27Value.AutoSize = False
        AppMain.LbRt28Value.AutoSize = False
        AppMain.LbRt29Value.AutoSize = False
        AppMain.LbRt30Value.AutoSize = False
        AppMain.LbRt31Value.AutoSize = False
        AppMain.LbRt32Value.AutoSize = False
        AppMain.LbRt33Value.AutoSize = False
        AppMain.LbRt34Value.AutoSize = False
        AppMain.LbRt35Value.AutoSize = False
        ' At fScale 1.5, for example, each value label becomes 315 by 39 pixels.
        AppMain.LbRt0Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt1Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt2Value.Size = New Size(210 * fScale, 26 * fScale)  'width Value Result Tabel, hight of row is 28
        AppMain.LbRt3Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt4Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt5Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt6Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt7Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt8Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt9Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt10Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt11Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt12Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt13Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt14Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt15Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt16Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt17Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt18Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt19Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt20Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt21Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt22Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt23Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt24Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt25Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt26Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt27Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt28Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt29Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt30Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt31Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt32Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt33Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt34Value.Size = New Size(210 * fScale, 26 * fScale)
        AppMain.LbRt35Value.Size = New Size(210 * fScale, 26 * fScale)

        ' TlpResultsPanelLeft
        AppMain.LabelEffViscValue.AutoSize = False
        ' The left panel labels go through the same two steps, AutoSize off and then a fixed 180
        ' by 26 scaled size, which is 270 by 39 at fScale 1.5.
        AppMain.LabelFlowRegimeCaption.AutoSize = False
        AppMain.LabelPgPu2.AutoSize = False
        AppMain.LabelShearRateValue.AutoSize = False
        AppMain.LabelTotPvalG.AutoSize = False
        AppMain.LabelTotPvalU.AutoSize = False
        AppMain.LB110mainimpeller.AutoSize = False
        AppMain.LB111powerdrawperc.AutoSize = False
        AppMain.LB112reynolds.AutoSize = False
        AppMain.LB114powernr.AutoSize = False
        AppMain.LB117description.AutoSize = False
        AppMain.LbCritSpeedValue.AutoSize = False
        AppMain.LbLoadGassedValue.AutoSize = False
        AppMain.LbLoadUngassedValue.AutoSize = False
        AppMain.LbMainDriveValue.AutoSize = False
        AppMain.LbStressValue.AutoSize = False
        AppMain.LbTipSpeedValue.AutoSize = False
        AppMain.LabelEffViscValue.Size = New Size(180 * fScale, 26 * fScale)
        AppMain.LabelFlowRegimeCaption.Size = New Size(180 * fScale, 26 * fScale)
        AppMain.LabelPgPu2.Size = New Size(180 * fScale, 26 * fScale)
        AppMain.LabelShearRateValue.Size = New Size(180 * fScale, 26 * fScale)
        AppMain.LabelTotPvalG.Size = New Size(180 * fScale, 26 * fScale)
        AppMain.LabelTotPvalU.Size = New Size(180 * fScale, 26 * fScale)
        AppMain.LB110mainimpeller.Size = New Size(180 * fScale, 26 * fScale)
        AppMain.LB111powerdrawperc.Size = New Size(180 * fScale, 26 * fScale)
        AppMain.LB112reynolds.Size = New Size(180 * fScale, 26 * fScale)    'width 180 height 26
        AppMain.LB114powernr.Size = New Size(180 * fScale, 26 * fScale)
        AppMain.LB117description.Size = New Size(180 * fScale, 26 * fScale)
        AppMain.LbCritSpeedValue.Size = New Size(180 * fScale, 26 * fScale)
        AppMain.LbLoadGassedValue.Size = New Size(180 * fScale, 26 * fScale)
        AppMain.LbLoadUngassedValue.Size = New Size(180 * fScale, 26 * fScale)
        AppMain.LbMainDriveValue.Size = New Size(180 * fScale, 26 * fScale)
        AppMain.LbStressValue.Size = New Size(180 * fScale, 26 * fScale)
        AppMain.LbTipSpeedValue.Size = New Size(180 * fScale, 26 * fScale)  'width 180 height 26

    End Sub

End Module
