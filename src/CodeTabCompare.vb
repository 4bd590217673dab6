' Builds and maintains a side-by-side comparison of up to four designs: a grid of parameter rows,
' one sketch per slot, and an HTML report that can be saved or opened in an external spreadsheet
' program. Each slot's combobox text ("", "Active Design" or "Design n") is turned into a design
' index in DsgnComp by CompTableDesignNr. The same four texts are stored in AllData rows 1563 to
' 1566 of every design, so the selection carries over when the active design changes.
' UpdateCompTable is the main refresh path: it restores the selections, rebuilds the lists and
' calls FillDataTable, which fills the shared Rezult array through FillRowsDataTable; it then
' rebinds TheData and styles the grid. SaveComparisonReport reads Rezult afterwards, which is why
' it refreshes the table first.
Imports System.IO

Module CodeTabCompare
    ''' <summary>
    ''' Index 0 is set to 0 for the caption column, and indices 1 to 4 hold the design number shown
    ''' in each slot, with 0 meaning an empty or unresolved slot. Several routines recompute it from
    ''' the combobox texts, so it is current only right after one of them has run.
    ''' </summary>
    Public DsgnComp(4) As Integer
    ''' <summary>
    ''' Holds a single double-quote character. It is placed around HTML attribute values and around
    ''' the file path passed on a command line.
    ''' </summary>
    Const CMKstr As String = """"
    ''' <summary>
    ''' Data source of the grid. FillDataTable replaces the whole object, so the grid shows the new
    ''' rows only after DataSource is assigned again.
    ''' </summary>
    Public TheData As New DataTable
    Private TheDataBindingSource As New BindingSource
    Dim NrClicked As Integer = 0
    ''' <summary>
    ''' Shared result buffer with rows 0 to 100: column 0 holds the display caption and columns 1 to
    ''' 4 hold the text for design slots 1 to 4. FillDataTable writes it and SaveComparisonReport
    ''' reads it, so the report shows the last table fill. The total of filled rows must stay within
    ''' these 101 rows, or indexing goes past the bounds.
    ''' </summary>
    Dim Rezult(100, 5) As String

    ''' <summary>
    ''' The lock checkbox is set from CompLock1ActiveAD for the active design, the same value
    ''' CompSetSelections uses to force slot 1 to "Active Design". Button captions come last because
    ''' they read the combobox texts set by the calls before them.
    ''' </summary>
    Public Sub InitializeCompTab()
        If CompareAvailable = False Then Exit Sub
        AppMain.CkLockActive.Checked = CompLock1ActiveAD(DsgnActive)
        InitializeCompTable()
        CompSetSelections()
        FillDropDownListsCompTable()
        SetCompButtonCaptions()
    End Sub
    ''' <summary>
    ''' Prepares the grid: five string columns, flat cell styling and scaled column widths.
    ''' </summary>
    Public Sub InitializeCompTable()
        If CompareAvailable = False Then Exit Sub

        Dim DGvWidth As Integer = AppMain.DGvCompare.Width
        ' Columns are created only when the table has none, so repeated calls keep a single set of
        ' five string columns.
        If TheData.Columns.Count = 0 Then
            TheData.Columns.Add("Column1", GetType(String))
            TheData.Columns.Add("Column2", GetType(String))
            TheData.Columns.Add("Column3", GetType(String))
            TheData.Columns.Add("Column4", GetType(String))
            TheData.Columns.Add("Column5", GetType(String))
        End If

        ' Normal and alternating rows get the same system colours, and the selection colours equal
        ' the normal ones. Clicking a cell therefore shows no highlight, and the rows have no
        ' striping.
        AppMain.DGvCompare.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.SystemColors.Control
        AppMain.DGvCompare.AlternatingRowsDefaultCellStyle.ForeColor = System.Drawing.SystemColors.WindowText
        AppMain.DGvCompare.AlternatingRowsDefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Control
        AppMain.DGvCompare.AlternatingRowsDefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.WindowText
        AppMain.DGvCompare.AlternatingRowsDefaultCellStyle.Font = New Font(AppMain.DGvCompare.Font, FontStyle.Regular)

        AppMain.DGvCompare.RowsDefaultCellStyle.BackColor = System.Drawing.SystemColors.Control
        AppMain.DGvCompare.RowsDefaultCellStyle.ForeColor = System.Drawing.SystemColors.WindowText
        AppMain.DGvCompare.RowsDefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Control
        AppMain.DGvCompare.RowsDefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.WindowText
        AppMain.DGvCompare.RowsDefaultCellStyle.Font = New Font(AppMain.DGvCompare.Font, FontStyle.Regular)

        ' Each call appends one blank row to TheData, which gives the grid something to show
        ' before FillDataTable first replaces the table.
        TheData.Rows.Add("", "", "", "", "")

        AppMain.DGvCompare.DataSource = TheData
        ' Column 0 gets 180 scaled pixels, and the other four share what is left after 200 scaled
        ' pixels. For a 1000-pixel grid at scale 1 each gets (1000 - 200) / 4 = 200 pixels,
        ' leaving 20 pixels spare. The Double result is rounded when it is assigned to the Integer
        ' width.
        AppMain.DGvCompare.Columns(0).Width = InterfaceWindowManagement.DispScale * 180
        AppMain.DGvCompare.Columns(1).Width = (DGvWidth - CInt(200 * InterfaceWindowManagement.DispScale)) / 4
        AppMain.DGvCompare.Columns(2).Width = (DGvWidth - CInt(200 * InterfaceWindowManagement.DispScale)) / 4
        AppMain.DGvCompare.Columns(3).Width = (DGvWidth - CInt(200 * InterfaceWindowManagement.DispScale)) / 4
        AppMain.DGvCompare.Columns(4).Width = (DGvWidth - CInt(200 * InterfaceWindowManagement.DispScale)) / 4

    End Sub
    ''' <summary>
    ''' Shorthand for a full refresh that redraws all four sketches and keeps the dot as the decimal
    ''' separator.
    ''' </summary>
    Public Sub UpdateCompTable()
        If CompareAvailable = False Then Exit Sub

        UpdateCompTable(0, False)
    End Sub
    Public Sub UpdateCompTable(CmpDsgnToDraw As Int32, DecSepComma As Boolean)
        If CompareAvailable = False Then Exit Sub
        ' Initial case of this sub: CmpDsgnToDraw = 0, DecSepComma = False/True => draw the drawings for all designs.
        ' Case CmpDsgnToDraw = -1 => no drawings, only the rest of the table
        ' Any case: if DecSepComma = True, set the decimal separator

        Dim DGvWidth As Integer = AppMain.DGvCompare.Width
        Dim Tekst As String = ""
        ' Layout stays suspended while rows, widths and fonts change, and is resumed at the two
        ' ResumeLayout calls further down.
        AppMain.DGvCompare.SuspendLayout()

        ' Selections are restored from the active design's stored texts before the lists are
        ' rebuilt. DsgnComp is then derived from the resulting combobox texts, so the table
        ' follows the stored selection.
        CompSetSelections()
        FillDropDownListsCompTable()

        ' Maak de array nummers van de designs die vergeleken gaan worden.
        ' 0-tje staat voor de naamgeving van de kolommen
        ' Desgindeling: 6 = Design 1, 7 = Design 2, enz tot DsgnLast.
        DsgnComp(0) = 0
        ' Example: with "Design 3" in slot 1, CompTableDesignNr returns 3 + 6 - 1 = 8, so
        ' DsgnComp(1) = 8.
        DsgnComp(1) = CompTableDesignNr(AppMain.CbCmpDesign1.Text)
        DsgnComp(2) = CompTableDesignNr(AppMain.CbCmpDesign2.Text)
        DsgnComp(3) = CompTableDesignNr(AppMain.CbCmpDesign3.Text)
        DsgnComp(4) = CompTableDesignNr(AppMain.CbCmpDesign4.Text)

        ' Put the headers and the data of the tekeningen in the datatable
        FillDataTable(DecSepComma)

        ' Put data in DGv by linking it to the DatTable to replace the previous data.
        AppMain.DGvCompare.DataSource = TheData

        ' Binding to the new table can recreate the grid columns, so the widths are applied again
        ' with the same formula as in InitializeCompTable.
        AppMain.DGvCompare.Columns(0).Width = InterfaceWindowManagement.DispScale * 180
        AppMain.DGvCompare.Columns(1).Width = (DGvWidth - CInt(200 * InterfaceWindowManagement.DispScale)) / 4
        AppMain.DGvCompare.Columns(2).Width = (DGvWidth - CInt(200 * InterfaceWindowManagement.DispScale)) / 4
        AppMain.DGvCompare.Columns(3).Width = (DGvWidth - CInt(200 * InterfaceWindowManagement.DispScale)) / 4
        AppMain.DGvCompare.Columns(4).Width = (DGvWidth - CInt(200 * InterfaceWindowManagement.DispScale)) / 4

        ' Set the font for the category and title rows to bold.
        Dim DGVr As Integer
        ' Captions are matched exactly after trimming, and only the listed texts turn bold. A
        ' caption renamed in FillRowsDataTable or in ADcap must also be renamed here to stay bold.
        For DGVr = 0 To AppMain.DGvCompare.RowCount() - 1
            ' A cell whose value cannot be converted to a string and trimmed, such as Nothing,
            ' throws here. The catch treats it as an empty caption, so that row gets the regular
            ' font.
            Try
                Tekst = CType(AppMain.DGvCompare(0, DGVr).Value, String).Trim
            Catch ex As Exception
                Tekst = ""
                Exit Try
            End Try
            Select Case Tekst
                Case "Multiphase Flow", "Main Impeller", "Blending M-Scale", "Main Drive (kW)", "Main Drive (HP)", "Total Power (kW)", "Total Power (HP)", "Vessel Diameter (m)", "Vessel Diameter (inch)", "Vessel T (m)", "Vessel T (inch)", "Turbulent <ε> (m²/s³)", "Maximum ε (m²/s³)", "EDCF (m²/s⁴)", "M-Phase"
                    AppMain.DGvCompare.Rows(DGVr).Cells(0).Style.Font = New Font(AppMain.DGvCompare.Font, FontStyle.Bold)
                Case Else
                    AppMain.DGvCompare.Rows(DGVr).Cells(0).Style.Font = New Font(AppMain.DGvCompare.Font, FontStyle.Regular)

            End Select

            ' Set the regular font for each data cell individually.
            AppMain.DGvCompare.Rows(DGVr).Cells(1).Style.Font = New Font(AppMain.DGvCompare.Font, FontStyle.Regular)
            AppMain.DGvCompare.Rows(DGVr).Cells(2).Style.Font = New Font(AppMain.DGvCompare.Font, FontStyle.Regular)
            AppMain.DGvCompare.Rows(DGVr).Cells(3).Style.Font = New Font(AppMain.DGvCompare.Font, FontStyle.Regular)
            AppMain.DGvCompare.Rows(DGVr).Cells(4).Style.Font = New Font(AppMain.DGvCompare.Font, FontStyle.Regular)
        Next

        ' Button captions are refreshed after the table because they compare each slot's resolved
        ' design number with DsgnActive.
        SetCompButtonCaptions()

        ' Rows created by the new binding start at the default height, so the scaled row height is
        ' applied again here.
        SetCompareTableRowHeights(InterfaceWindowManagement.DispScale)

        ' A negative CmpDsgnToDraw ends after the table update; layout is resumed before leaving.
        If CmpDsgnToDraw < 0 Then
            AppMain.DGvCompare.ResumeLayout(True)
            Exit Sub
        End If

        ' Draw all the designs.
        If CmpDsgnToDraw = 0 Then
            ' A slot is drawn only when its design number lies between 6 and DsgnLast; otherwise
            ' its picture is cleared. DrawTankSketch receives the slot number plus one (2 to 5) as
            ' its last argument, the same mapping CompDrawingsForDsgnActive uses.
            If DsgnComp(1) >= 6 And DsgnComp(1) <= DsgnLast Then
                DrawTankSketch(DsgnComp(1), 0, 2)
            Else
                AppMain.PbComp1.BackgroundImage = Nothing
            End If
            If DsgnComp(2) >= 6 And DsgnComp(2) <= DsgnLast Then
                DrawTankSketch(DsgnComp(2), 0, 3)
            Else
                AppMain.PbComp2.BackgroundImage = Nothing
            End If
            If DsgnComp(3) >= 6 And DsgnComp(3) <= DsgnLast Then
                DrawTankSketch(DsgnComp(3), 0, 4)
            Else
                AppMain.PbComp3.BackgroundImage = Nothing
            End If
            If DsgnComp(4) >= 6 And DsgnComp(4) <= DsgnLast Then
                DrawTankSketch(DsgnComp(4), 0, 5)
            Else
                AppMain.PbComp4.BackgroundImage = Nothing
            End If
        Else
            ' Values 1 to 4 redraw only that slot; any other positive value leaves without
            ' drawing.
            If CmpDsgnToDraw < 1 Or CmpDsgnToDraw > 4 Then Exit Sub
            If DsgnComp(CmpDsgnToDraw) >= 6 And DsgnComp(CmpDsgnToDraw) <= DsgnLast Then
                ' Example: CmpDsgnToDraw = 3 with DsgnComp(3) = 7 draws design 7 with target 4.
                DrawTankSketch(DsgnComp(CmpDsgnToDraw), 0, CmpDsgnToDraw + 1)
            Else
                Select Case CmpDsgnToDraw
                    Case 1
                        AppMain.PbComp1.BackgroundImage = Nothing
                    Case 2
                        AppMain.PbComp2.BackgroundImage = Nothing
                    Case 3
                        AppMain.PbComp3.BackgroundImage = Nothing
                    Case 4
                        AppMain.PbComp4.BackgroundImage = Nothing
                End Select
            End If
        End If
        AppMain.DGvCompare.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Fills with dots kept as decimal separators. It only updates TheData and Rezult, so the grid
    ''' needs a new DataSource assignment to show the result.
    ''' </summary>
    Public Sub FillDataTable()
        FillDataTable(False)
    End Sub
    ''' <summary>
    ''' Builds the comparison rows in a fixed order of AllData row numbers. Each block passes an
    ''' inclusive start and end row to FillRowsDataTable, which appends captions and per-slot values
    ''' to Rezult and advances RowCount. The units, several menu toggles, and whether any compared
    ''' design has gas flow or a detailed mechanical design decide which blocks are included. At the
    ''' end only rows with at least one non-empty data cell are copied into a new table, which
    ''' replaces TheData.
    ''' </summary>
    Public Sub FillDataTable(DecSepComma As Boolean)
        If CompareAvailable = False Then Exit Sub

        ' Prepare the data for filling the datatable.
        Dim k, kk As Integer
        Dim kstart As Integer = 0
        Dim kend As Integer = 0
        Dim RowCount As Integer = 0
        Dim unitz As Integer
        Dim tempTable As New DataTable
        Dim Multph As Boolean = False
        Dim Temp As String
        Dim Regime As Boolean = False

        ' Maak de array nummers van de designs die vergeleken gaan worden.
        ' 0-tje staat voor de naamgeving van de kolommen
        ' Desgindeling: 6 = Design 1, 7 = Design 2, enz tot DsgnLast.
        DsgnComp(0) = 0
        DsgnComp(1) = CompTableDesignNr(AppMain.CbCmpDesign1.Text)
        DsgnComp(2) = CompTableDesignNr(AppMain.CbCmpDesign2.Text)
        DsgnComp(3) = CompTableDesignNr(AppMain.CbCmpDesign3.Text)
        DsgnComp(4) = CompTableDesignNr(AppMain.CbCmpDesign4.Text)

        '---------------
        '- FLOW REGIME -
        '---------------
        ' Check if there is a Gas involved => show the Gas based Flow Regime data
        For k = 1 To 4
            ' Regime becomes True when at least one slot's design has gas dispersion with a
            ' positive gas flow, and it switches on the extra gas-related rows below. An empty
            ' slot is checked with design number 0.
            If GasDispersion(DsgnComp(k)) And GasFlowKgs(DsgnComp(k)) > 0 Then Regime = True
        Next

        ' Zet de theData vast op string voor 5 kolommen
        For kk = 0 To 100
            ' Columns 1 to 4 of every row are cleared before filling, and the empty-row filter at
            ' the end depends on this. Rows left from an earlier, longer fill keep their old
            ' caption in column 0 but have no data, so they are dropped. Column 5 receives the
            ' Boolean True in its string form.
            Rezult(kk, 5) = True
            For k = 1 To 4
                Rezult(kk, k) = ""
            Next
        Next

        ' Zet de header tekening vast op 1 (metric units)
        If MetricUnits = True Then
            ' unitz is the ADcap column that FillRowsDataTable appends as unit text to built
            ' captions: 1 for metric units, 2 otherwise.
            unitz = 1
        Else
            unitz = 2
        End If

        ' Select the data range to be included in the DataTable:
        ' The first and last row nr of the section.
        ' Also, add an empty row in between the sections.
        kstart = 51
        kend = kstart
        ' Every block follows the same pattern: kstart and kend give an inclusive range of AllData
        ' rows, with kend = kstart meaning a single row. RowCount, passed by reference, marks
        ' where the next block starts in Rezult.
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
        ' Metric units select row 400 and other units row 401, which FillRowsDataTable captions as
        ' "Main Drive (kW)" and "Main Drive (HP)".
        If MetricUnits = True Then
            kstart = 400
        Else
            kstart = 401
        End If
        kend = kstart
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

        For k = 1 To 4
            ' Multph becomes True when any slot's design has DetailedMechanicalDesign set. Only
            ' then are rows 1496 or 1500 and row 1504 added, captioned as critical speed in rev/s,
            ' in RPM, and as a percentage.
            If DetailedMechanicalDesign(DsgnComp(k)) = True Then Multph = True
        Next
        If Multph = True Then
            ' The rev/s row is used only with metric units and the RPM menu item unchecked; every
            ' other combination uses the RPM row. The speed rows 404/403 and 597/600 follow the
            ' same rule.
            If MetricUnits = True And AppMain.TsSpeedDLinRPM.Checked = False Then
                kstart = 1496
            Else
                kstart = 1500
            End If
            kend = kstart
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
        End If

        ' Under the same rule as above, row 404 is captioned "Speed (rev/s)" and row 403 "Speed
        ' (RPM)".
        If MetricUnits = True And AppMain.TsSpeedDLinRPM.Checked = False Then
            kstart = 404
        Else
            kstart = 403
        End If
        kend = kstart
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

        If Multph = True Then
            kstart = 1504
            kend = kstart
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
        End If

        kstart = 1610
        kend = kstart
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
        ' Rows guarded by Regime appear only when some compared design has gas flow. Where they
        ' land in the table is fixed by where the call sits in this sequence.
        If Regime = True Then
            kstart = 1611
            kend = kstart
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
        End If

        kstart = 1295
        kend = kstart
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
        If Regime = True Then
            kstart = 1296
            kend = kstart
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

            kstart = 1292
            kend = kstart
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
        End If

        kstart = 1293
        kend = kstart
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
        If Regime = True Then
            kstart = 1294
            kend = kstart
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
        End If

        kstart = 1326
        kend = kstart
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

        kstart = 1630
        kend = kstart
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

        kstart = 1327
        kend = kstart
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)


        ' Om Blend Time (g) in Comparison Table als Batch Time te laten zien.
        ' Dit doen er 3 dingen：1. voorlopig de Caption van Blend Time tijdelijk op Batch Time zetten.
        ' 2. Toevoegen van Blend Time (g).
        ' 3. Daarna Blend time weer terugzetten op de juiste Caption: 'Blend Time'.
        kstart = 575
        kend = kstart
        Temp = ADcap(kstart, 0)   ' 1. voorlopig de Caption van Blend Time tijdelijk op Batch Time zetten.
        ADcap(kstart, 0) = "Blend Time (g)"
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)    '2. Toevoegen van Blend Time (g).
        ADcap(kstart, 0) = Temp     '3. Daarna Blend time weer terugzetten op de juiste Caption: 'Blend Time'.

        If MetricUnits = True Then
            Dim Offset As Integer = 0
            ' Offset selects one of three adjacent rows: 0 by default, 1 when TsFlowRateM3MIN is
            ' checked and 2 when TsFlowRateM3HR is checked. If both are checked the later test
            ' wins. Example: with M3HR checked the rows used are 1614 and, with Regime, 1617.
            If AppMain.TsFlowRateM3MIN.Checked Then Offset = 1
            If AppMain.TsFlowRateM3HR.Checked Then Offset = 2

            kstart = 1612 + Offset
            kend = kstart
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

            If Regime = True Then
                kstart = 1615 + Offset
                kend = kstart
                FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
            End If
        Else
            ' Non-metric units use rows 1613 and 1616, the same rows as the metric Offset of 1.
            kstart = 1613
            kend = kstart
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
            If Regime = True Then
                kstart = 1616
                kend = kstart
                FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
            End If
        End If

        kstart = 1618
        kend = kstart
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
        If Regime = True Then
            kstart = 1619
            kend = kstart
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
        End If

        kstart = 1328
        ' A two-row range: rows 1328 and 1329 fill consecutive Rezult rows when both have
        ' captions.
        kend = 1329
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
        If Regime = True Then
            kstart = 1243
            kend = kstart
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
        End If

        kstart = 2028
        kend = kstart
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

        kstart = 2026
        kend = kstart
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

        kstart = 1330
        kend = 1336
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

        kstart = 1337
        kend = 1337
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

        ' Row 1308 is included only when the TsMphase menu item is checked. Its caption is forced
        ' to "M-Phase", which both the grid and the report set in bold.
        If AppMain.TsMphase.Checked Then    ' M-Phase number
            kstart = 1308
            kend = 1308
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
        End If

        kstart = 1338
        kend = 1339
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

        If MetricUnits = True And AppMain.TsSpeedDLinRPM.Checked = False Then
            kstart = 597
            kend = kstart
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
        Else
            kstart = 600
            kend = kstart
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
        End If

        kstart = 1340
        kend = 1345
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
        If Regime = True Then
            kstart = 1346
            kend = 1346
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
            kstart = 1348
            kend = 1349
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
        End If

        ' With TsTurbulenceDetails checked, six turbulence rows are added. Among them are 1881,
        ' captioned "Turbulent <ε> (m²/s³)", and 1978, captioned "EDCF (m²/s⁴)"; both are in the
        ' grid's bold list.
        If AppMain.TsTurbulenceDetails.Checked = True Then
            kstart = 1881
            kend = kstart
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

            kstart = 1882
            kend = kstart
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

            kstart = 1884
            kend = kstart
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

            kstart = 2032
            kend = kstart
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

            kstart = 2031
            kend = kstart
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

            kstart = 1978
            kend = 1978
            FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)
        End If

        kstart = 1315
        kend = kstart
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

        kstart = 1319
        kend = 1320
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

        kstart = 1620
        kend = kstart
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

        kstart = 1324
        kend = 1325
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

        kstart = 1317
        kend = 1318
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

        kstart = 1322
        kend = 1323
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

        kstart = 1321
        kend = kstart
        FillRowsDataTable(kstart, kend, RowCount, unitz, Rezult)

        '--------------------------------
        '- FILL THE V-CAPTIONS CORRECTLY
        '--------------------------------
        ' Plaats de kolomkoppen en de tekeningen
        tempTable.Columns.Add("Column1", GetType(String))
        tempTable.Columns.Add("Column2", GetType(String))
        tempTable.Columns.Add("Column3", GetType(String))
        tempTable.Columns.Add("Column4", GetType(String))
        tempTable.Columns.Add("Column5", GetType(String))

        ' Rows whose four data cells join to "" are skipped, so a parameter with no value for any
        ' selected design produces no grid row. With DecSepComma every dot in the data cells
        ' becomes a comma, for example "1.25" shows as "1,25", while captions keep their dots.
        For k = 0 To RowCount - 1
            ' Don't fill a row when all cells in it are empty.
            If Rezult(k, 1) + Rezult(k, 2) + Rezult(k, 3) + Rezult(k, 4) = "" Then
            Else
                If DecSepComma = False Then
                    tempTable.Rows.Add(Rezult(k, 0), Rezult(k, 1), Rezult(k, 2), Rezult(k, 3), Rezult(k, 4))
                Else
                    tempTable.Rows.Add(Rezult(k, 0), Rezult(k, 1).Replace(".", ","), Rezult(k, 2).Replace(".", ","), Rezult(k, 3).Replace(".", ","), Rezult(k, 4).Replace(".", ","))
                End If
            End If
        Next

        ' TheData now refers to the new table; the grid keeps its previous source until the caller
        ' rebinds it.
        TheData = tempTable

    End Sub

    ''' <summary>
    ''' Appends one Rezult row for each AllData row from kstart to kend whose ADcap caption is
    ''' non-empty. Column 0 gets a display caption and columns 1 to 4 get each slot's formatted
    ''' value. The target row is RowCount at entry plus the offset of kk within the range. Example:
    ''' RowCount = 10, kstart = 1328, kend = 1329 writes Rezult rows 10 and 11 and leaves RowCount
    ''' at 12 when both captions exist. The Rezult argument is the module array, so the writes land
    ''' in shared state.
    ''' </summary>
    Public Sub FillRowsDataTable(kstart As Integer, kend As Integer, ByRef RowCount As Integer, unitz As Integer, ByRef Rezult(,) As String)
        ' This sub fills the rows for the categories of parameters that are to be shown in the DataGridView (DGv) called "Comparison".

        If CompareAvailable = False Then Exit Sub

        ' Index "k" moves through all the rows of Rezult() on after the other.
        Dim k As Integer
        ' In the loop, "k" moves down with 1 each time.
        ' "kk" jumps through all the rowindex numbers of all the datarows between a "kstart" and a "kend",
        ' but it is restricted to the actual rownumbers of Rezult() used in the _ComparisonTable.
        Dim kk As Integer
        Dim i As Integer    ' Counter for the column of Rezult(,)
        Dim RezultRowNr = RowCount

        ' Filter out categories with negative numbers for kstart and kend
        kstart = Math.Max(kstart, 0)
        kend = Math.Max(kend, 0)

        ' In Rezult(,) we use the row index "k" from 0 to the total nr of rows - 1.
        ' The rows that are selected for putting in the DGv are those that are the "RowNr" counterpart
        ' of the summarized c_o_l_umn(0) in Rezult(,).
        ' The row that are not selected are the V-captions, which have all their c_o_l_umn cells empty,
        ' REASON: the V-captions that are summarized in c_o_l_umn(0) of Rezult(,) have all their corresponding cells in the DGv
        ' having the content of the summarized Caption from c_o_l_umn(0), and not the content of their own V-caption!
        ' The row index of the rows to be skipped are omitted from being transferred from Rezult(,) to the DGv.
        For kk = kstart To kend
            ' Bounds were clamped to 0 above, and when kend is below kstart the loop does not run
            ' and RowCount is unchanged. Both terms are non-negative, so k is RowCount at entry
            ' plus kk - kstart.
            k = Math.Max(0, RezultRowNr + kk - kstart)
            ' Select all caption linenumbers that have content and are to be shown in the DGv (DsgnGrid).
            If ADcap(kk, 0) <> "" Then
                RowCount += 1
                ' The listed rows get fixed captions. Any other row is built from its ADcap
                ' caption, a space and the unit text from column unitz, so a caption X with unit Y
                ' becomes "X Y".
                Select Case kk
                    ' Caption vervangingen om consequenties van een vervanging te vermijden
                    ' Deze kk nummers ook in CompareCellContent(i As Int32, kk As Int32) opnemen!
                    Case 1338
                        Rezult(k, 0) = "Solids Flow Regime"
                    Case 1346
                        Rezult(k, 0) = "Gas Flow Regime"
                    Case 400
                        Rezult(k, 0) = "Main Drive (kW)"
                    Case 401
                        Rezult(k, 0) = "Main Drive (HP)"
                    Case 403
                        Rezult(k, 0) = "Speed (RPM)"
                    Case 404
                        Rezult(k, 0) = "Speed (rev/s)"
                    Case 1504
                        Rezult(k, 0) = "% of Critical Speed"
                    Case 1496
                        Rezult(k, 0) = "Critical Speed (rev/s)"
                    Case 1500
                        Rezult(k, 0) = "Critical Speed (RPM)"
                    Case 1321
                        Rezult(k, 0) = "Froude Number"
                    Case 600
                        Rezult(k, 0) = "Nⱼₛ (RPM)"
                    Case 597
                        Rezult(k, 0) = "Nⱼₛ (rev/s)"
                    Case 1881
                        Rezult(k, 0) = "Turbulent <ε> (m²/s³)"
                    Case 1882
                        Rezult(k, 0) = "Eddy Shear (1/s)"
                    Case 1883
                        Rezult(k, 0) = "Eddy Length (μm)"
                    Case 1884
                        Rezult(k, 0) = "Eddy Time (s)"
                    Case 1885
                        Rezult(k, 0) = "Eddy Velocity (m/s)"
                    Case 1886
                        Rezult(k, 0) = "Dissipation ε (g) (m²/s³)"
                    Case 1887
                        Rezult(k, 0) = "Turb. Shear (g) (1/s)"
                    Case 1888
                        Rezult(k, 0) = "Length (g) (μm)"
                    Case 1889
                        Rezult(k, 0) = "Time (g) (s)"
                    Case 1890
                        Rezult(k, 0) = "Velocity (g) (m/s)"
                    Case 1308
                        Rezult(k, 0) = "M-Phase"
                    Case 1337
                        Rezult(k, 0) = "Multiphase Flow"
                    Case 1974
                        Rezult(k, 0) = "Maximum ε (m²/s³)"
                    Case 1975
                        Rezult(k, 0) = "Min Eddy Length (μm)"
                    Case 1976
                        Rezult(k, 0) = "Max Eddy Shear (1/s)"
                    Case 1978
                        Rezult(k, 0) = "EDCF (m²/s⁴)"
                    Case 1979
                        Rezult(k, 0) = "Bulk Reynolds"
                    Case 1268, 1324
                        Rezult(k, 0) = "Impeller Shear (1/s)"
                    Case 2028
                        Rezult(k, 0) = "Temperatures"
                    Case 2026
                        Rezult(k, 0) = "HT Time (h:m:s)"
                    Case Else
                        Rezult(k, 0) = ADcap(kk, 0) & " " & ADcap(kk, unitz)
                End Select
                ' These replacements run after the Select Case, so they also change the fixed
                ' captions. Any later comparison against captions, as in UpdateCompTable and
                ' SaveComparisonReport, sees the replaced form.
                Rezult(k, 0) = Rezult(k, 0).Replace("<sup>3</sup>", "³")
                Rezult(k, 0) = Rezult(k, 0).Replace("Vessel Diameter", "Vessel T")
                Rezult(k, 0) = Rezult(k, 0).Replace("Bulk Fluid Velocity", "Bulk Fluid Vel.")
                Rezult(k, 0) = Rezult(k, 0).Replace("Njs", "Nⱼₛ")

                For i = 1 To 4
                    ' An empty slot (DsgnComp 0) keeps the "" set by FillDataTable's reset.
                    ' Formatting follows AllDataType for the row: 3 is a double, 2 a boolean, 1 an
                    ' integer, and anything else is text.
                    If DsgnComp(i) <> 0 Then
                        Select Case AllDataType(kk)
                            Case 3  ' DoublePrec
                                If kk = 575 Or kk = 2026 Then
                                    ' Rows 575 and 2026 are doubles shown through TimeString. Row
                                    ' 575 is the one captioned "Blend Time (g)" during
                                    ' FillDataTable's temporary caption swap.
                                    Rezult(k, i) = TimeString(ConvertDbl(AllData(kk, DsgnComp(i))))
                                ElseIf kk = 1349 Then
                                    ' Row 1349 shows its stored text only when the design has gas
                                    ' dispersion, a positive gas flow and a positive value;
                                    ' otherwise the cell is cleared explicitly.
                                    If GasDispersion(DsgnComp(i)) And GasFlowKgs(DsgnComp(i)) > 0 And ConvertDbl(AllData(1349, DsgnComp(i))) > 0 Then
                                        Rezult(k, i) = AllData(1349, DsgnComp(i))
                                    Else
                                        Rezult(k, i) = ""
                                    End If
                                ElseIf kk = 1620 Then
                                    ' Main Impeller as string
                                    Rezult(k, i) = TipV(MainImpeller(DsgnComp(i)), DsgnComp(i))
                                Else
                                    ' Other doubles go through StringFromDoubleZeroIsBlankSmallE,
                                    ' with the row number kk as its second argument.
                                    Rezult(k, i) = StringFromDoubleZeroIsBlankSmallE(AllData(kk, DsgnComp(i)), kk)
                                End If
                            Case 2  ' Bool
                                ' A boolean shows "Yes" only when true, and an integer only when
                                ' greater than zero. Otherwise the cell stays empty, so a row that
                                ' is false or zero for every design is dropped by FillDataTable.
                                If ConvertBool(AllData(kk, DsgnComp(i))) = True Then Rezult(k, i) = "Yes"
                            Case 1  ' Integer
                                If ConvertInt(AllData(kk, DsgnComp(i))) > 0 Then Rezult(k, i) = AllData(kk, DsgnComp(i))
                            Case Else   ' String
                                Select Case kk
                                    Case 1337   ' "Multiphase Flow"
                                        ' The multiphase row shows the design's star text first. A
                                        ' solid-suspension design with no stars shows "Floating
                                        ' Solids" instead when its row 1338 holds exactly that
                                        ' text.
                                        Rezult(k, i) = MultiphaseNrStarsString(DsgnComp(i))
                                        If SolidSuspension(DsgnComp(i)) Then
                                            If Rezult(k, i) = "" Then
                                                If AllData(1338, DsgnComp(i)) = "Floating Solids" Then Rezult(k, i) = "Floating Solids"
                                            End If
                                        End If
                                    Case 2028
                                        ' The "Heating Time (" or "Cooling Time (" prefix and
                                        ' every ")" are removed from row 2028, so "Heating Time
                                        ' (x)" becomes "x".
                                        Rezult(k, i) = AllData(kk, DsgnComp(i))
                                        Rezult(k, i) = Rezult(k, i).Replace("Heating Time (", "")
                                        Rezult(k, i) = Rezult(k, i).Replace("Cooling Time (", "")
                                        Rezult(k, i) = Rezult(k, i).Replace(")", "")
                                    Case Else
                                        ' Normal case
                                        Rezult(k, i) = AllData(kk, DsgnComp(i))
                                End Select
                        End Select
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the four slot lists and puts back the active design's stored selections. The
    ''' programmatic-input flag is raised for the whole rebuild and then restored to its previous
    ''' value, so a caller that had already set it keeps it set.
    ''' </summary>
    Public Sub FillDropDownListsCompTable()
        If CompareAvailable = False Then Exit Sub

        Dim k As Integer
        Dim Kream, KW, KSD, KFT As String
        Dim Cprog As Boolean = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True
        ' The stored texts are read before the lists are cleared, so they can be written back into
        ' the comboboxes after the rebuild.
        Kream = AllData(1563, DsgnActive)
        KW = AllData(1564, DsgnActive)
        KSD = AllData(1565, DsgnActive)
        KFT = AllData(1566, DsgnActive)

        ' When all four stored texts are empty, slot 1 becomes "Active Design", both in its
        ' combobox and in row 1563 of every design. Slots 2 to 4 stay empty.
        If Kream & KW & KSD & KFT = "" Then
            ' All are empty: fill with "Active Design".
            Kream = "Active Design"
            For k = 6 To DsgnLast
                AllData(1563, k) = "Active Design"
            Next
        End If

        ' After the Load, fill the selectionlist for CbCmpDesign1 ( refreshing the list of designs )
        AppMain.CbCmpDesign1.Items.Clear()
        AppMain.CbCmpDesign1.Items.Add("")
        AppMain.CbCmpDesign1.Items.Add("Active Design")
        ' Each list holds "", "Active Design" and one entry per design index from 6 to DsgnLast,
        ' numbered from 1: index 6 is "Design 1" and index 8 is "Design 3".
        For k = 6 To DsgnLast
            Dim m As Integer = k + 1 - 6
            AppMain.CbCmpDesign1.Items.Add("Design " & m.ToString)
        Next

        ' After the Load, fill the selectionlist for CbCmpDesign2 ( refreshing the list of designs )
        AppMain.CbCmpDesign2.Items.Clear()
        AppMain.CbCmpDesign2.Items.Add("")
        AppMain.CbCmpDesign2.Items.Add("Active Design")
        For k = 6 To DsgnLast
            Dim m As Integer = k + 1 - 6
            AppMain.CbCmpDesign2.Items.Add("Design " & m.ToString)
        Next

        ' After the Load, fill the selectionlist for CbCmpDesign3 ( refreshing the list of designs )
        AppMain.CbCmpDesign3.Items.Clear()
        AppMain.CbCmpDesign3.Items.Add("")
        AppMain.CbCmpDesign3.Items.Add("Active Design")
        For k = 6 To DsgnLast
            Dim m As Integer = k + 1 - 6
            AppMain.CbCmpDesign3.Items.Add("Design " & m.ToString)
        Next

        ' After the Load, fill the selectionlist for CbCmpDesign4 ( refreshing the list of designs )
        AppMain.CbCmpDesign4.Items.Clear()
        AppMain.CbCmpDesign4.Items.Add("")
        AppMain.CbCmpDesign4.Items.Add("Active Design")
        For k = 6 To DsgnLast
            Dim m As Integer = k + 1 - 6
            AppMain.CbCmpDesign4.Items.Add("Design " & m.ToString)
        Next

        AppMain.CbCmpDesign1.Text = Kream
        AppMain.CbCmpDesign2.Text = KW
        AppMain.CbCmpDesign3.Text = KSD
        AppMain.CbCmpDesign4.Text = KFT

        InputValuesAreBeingSetProgrammatically = Cprog
    End Sub

    ''' <summary>
    ''' Maps a slot text to a design index. "" gives 0, any text containing "active" in any letter
    ''' case gives DsgnActive, and "Design n" gives n + 5. Examples: "Design 1" gives 6 and "Design
    ''' 3" gives 8. "Design 0" would give 5, which is below 6 and becomes 0, and any n above
    ''' DsgnLast - 5 also becomes 0. Callers across the module treat 0 as "no design".
    ''' </summary>
    Function CompTableDesignNr(Tekst As String) As Integer
        ' Computes the designnumber belonging to the 5 possible designstrings that are inputs in the Combobox:
        ' this string can have the value of:
        ' "Active Design", "Design 1", "Design 2" or "Design 3", or "" for none selected.

        If CompareAvailable = False Then Return 0

        If Tekst.Trim = "" Then Return 0
        If Tekst.Trim.ToUpper.Contains("ACTIVE") Then Return DsgnActive

        Tekst = Tekst.Replace("Design ", "")
        Dim X As Integer = ConvertInt(Tekst.Trim)
        ' Return a 1-4 value for all possible X! input of Tekst
        X = X + 6 - 1    ' The X-value needs to be sifted upwards by 1 -> because: Design0 needs to take value 1.
        ' Now Design0 -> 1, Design1 -> 2, etc.
        If X < 6 Then X = 0
        If X > DsgnLast Then X = 0
        Return X
    End Function

    ''' <summary>
    ''' Normalises a slot text to its numbered form through CompTableDesignNr. With DsgnActive = 7,
    ''' "Active Design" gives "Design 2", "Design 2" stays "Design 2", and a text that does not
    ''' resolve gives "".
    ''' </summary>
    Public Function CompTableDesignNrString(Tekst As String) As String
        ' Computes the designstring for the advised Design Tekst.

        If CompareAvailable = False Then Return ""

        If Tekst.Trim = "" Then Return ""
        Dim X As Integer = CompTableDesignNr(Tekst)
        If X = 0 Then Return ""
        X = X + 1 - 6
        Return "Design " & X.ToString
    End Function

    ''' <summary>
    ''' Returns at once only when the active design is unchanged and the compare tab is not shown. A
    ''' changed active design still refreshes DsgnComp and the table, even on another tab, while the
    ''' slot texts are adjusted only on the compare tab. There, with the lock off, the previous
    ''' design stays visible by number and the new active design goes into the first free slot; with
    ''' all four slots filled, the texts stay as they are.
    ''' </summary>
    Public Sub UpdateDropDownsWhenActiveDesignIsChanged(OldActive As Integer, NewActive As Integer)
        ' Calling this procedure, only when the ActiveDesignNr is changed AND when the Compare table is selected.

        If CompareAvailable = False Then Exit Sub
        ' Only do anything when:
        ' - we are in the CompareTab
        ' - NOT when the same design was chosen as the Active one and is still the Active one.
        If OldActive = NewActive And AppMain.TabControlRight.SelectedTab.Name <> "TabCompare" Then Exit Sub

        Dim cbText(4) As String
        Dim cbTextNew(4) As String

        ' Are all selections empty?
        cbText(1) = AppMain.CbCmpDesign1.Text.Trim
        cbText(2) = AppMain.CbCmpDesign2.Text.Trim
        cbText(3) = AppMain.CbCmpDesign3.Text.Trim
        cbText(4) = AppMain.CbCmpDesign4.Text.Trim
        If AppMain.TabControlRight.SelectedTab.Name = "TabCompare" Then
            ' All slots empty: slot 1 gets "Active Design" when the lock is on, otherwise the old
            ' active design by number; for example OldActive = 6 gives "Design 1".
            If cbText(1) & cbText(2) & cbText(3) & cbText(4) = "" Then
                If AppMain.CkLockActive.Checked = True Then
                    AppMain.CbCmpDesign1.Text = "Active Design"
                Else
                    AppMain.CbCmpDesign1.Text = "Design " & (OldActive + 1 - 6).ToString
                End If
            ElseIf cbText(2) & cbText(3) & cbText(4) = "" And AppMain.CkLockActive.Checked = False Then
                ' Only slot 1 filled: an "Active Design" text is frozen to the old design's
                ' number. Example: OldActive 6 and NewActive 8 with slot 1 on "Active Design"
                ' gives "Design 1" in slot 1 and "Design 3" in slot 2. The next two branches do
                ' the same when two or three slots are filled.
                If cbText(1) = "Active Design" Then
                    AppMain.CbCmpDesign1.Text = "Design " & (OldActive + 1 - 6).ToString
                End If
                cbText(1) = AppMain.CbCmpDesign1.Text.Trim
                ' Slot 1 is read again after the freeze, so a slot that already shows the new
                ' design by number prevents a duplicate entry.
                If CompTableDesignNr(cbText(1)) <> NewActive Then
                    AppMain.CbCmpDesign2.Text = "Design " & (NewActive + 1 - 6).ToString
                End If
            ElseIf cbText(3) & cbText(4) = "" And AppMain.CkLockActive.Checked = False Then
                If cbText(1) = "Active Design" Then
                    AppMain.CbCmpDesign1.Text = "Design " & (OldActive + 1 - 6).ToString
                End If
                If cbText(2) = "Active Design" Then
                    AppMain.CbCmpDesign2.Text = "Design " & (OldActive + 1 - 6).ToString
                End If
                cbText(1) = AppMain.CbCmpDesign1.Text.Trim
                cbText(2) = AppMain.CbCmpDesign2.Text.Trim
                If CompTableDesignNr(cbText(1)) <> NewActive AndAlso CompTableDesignNr(cbText(2)) <> NewActive Then
                    AppMain.CbCmpDesign3.Text = "Design " & (NewActive + 1 - 6).ToString
                End If
            ElseIf cbText(4) = "" And AppMain.CkLockActive.Checked = False Then
                If cbText(1) = "Active Design" Then
                    AppMain.CbCmpDesign1.Text = "Design " & (OldActive + 1 - 6).ToString
                End If
                If cbText(2) = "Active Design" Then
                    AppMain.CbCmpDesign2.Text = "Design " & (OldActive + 1 - 6).ToString
                End If
                If cbText(3) = "Active Design" Then
                    AppMain.CbCmpDesign3.Text = "Design " & (OldActive + 1 - 6).ToString
                End If
                cbText(1) = AppMain.CbCmpDesign1.Text.Trim
                cbText(2) = AppMain.CbCmpDesign2.Text.Trim
                cbText(3) = AppMain.CbCmpDesign3.Text.Trim
                If CompTableDesignNr(cbText(1)) <> NewActive AndAlso CompTableDesignNr(cbText(2)) <> NewActive AndAlso CompTableDesignNr(cbText(3)) <> NewActive Then
                    AppMain.CbCmpDesign4.Text = "Design " & (NewActive + 1 - 6).ToString
                End If
            End If

            ' Save the new values to the arrays
            cbTextNew(1) = AppMain.CbCmpDesign1.Text.Trim
            cbTextNew(2) = AppMain.CbCmpDesign2.Text.Trim
            cbTextNew(3) = AppMain.CbCmpDesign3.Text.Trim
            cbTextNew(4) = AppMain.CbCmpDesign4.Text.Trim
            Dim k As Integer
            ' The resulting texts are copied into rows 1563 to 1566 of every design, so
            ' CompSetSelections restores the same selection whichever design becomes active next.
            For k = 6 To DsgnLast
                AllData(1563, k) = cbTextNew(1)
                AllData(1564, k) = cbTextNew(2)
                AllData(1565, k) = cbTextNew(3)
                AllData(1566, k) = cbTextNew(4)
            Next
        End If

        ' In any case: Save the values and refresh the datagridview
        ' Maak de array nummers van de designs die vergeleken gaan worden.
        DsgnComp(0) = 0
        ' DsgnComp is refreshed whenever the guard passes. The table is rebuilt without sketches
        ' (-1) only when the active design changed, using the comma option from TsCommaGUI.
        DsgnComp(1) = CompTableDesignNr(AppMain.CbCmpDesign1.Text)
        DsgnComp(2) = CompTableDesignNr(AppMain.CbCmpDesign2.Text)
        DsgnComp(3) = CompTableDesignNr(AppMain.CbCmpDesign3.Text)
        DsgnComp(4) = CompTableDesignNr(AppMain.CbCmpDesign4.Text)

        ' After this, update the table with refreshed Comparison data and redrawings._____ Only do this when necessary.
        If OldActive <> NewActive Then UpdateCompTable(-1, AppMain.TsCommaGUI.Checked)

        AppMain.TabControlRight.SelectedTab.ResumeLayout()
    End Sub

    ''' <summary>
    ''' A slot's button shows the active design number as "n: Active" in bold when the slot resolves
    ''' to DsgnActive, otherwise "Set as Active" in regular type. The arithmetic runs before the
    ''' &amp; concatenation, so DsgnActive = 8 gives "3: Active".
    ''' </summary>
    Public Sub SetCompButtonCaptions()
        If CompareAvailable = False Then Exit Sub

        Dim Tekst As String
        Tekst = DsgnActive - 6 + 1 & ": Active"

        AppMain.BtnSetActive1.SuspendLayout()
        AppMain.BtnSetActive2.SuspendLayout()
        AppMain.BtnSetActive3.SuspendLayout()
        AppMain.BtnSetActive4.SuspendLayout()

        If CompTableDesignNr(AppMain.CbCmpDesign1.Text) = DsgnActive Then
            AppMain.BtnSetActive1.Text = Tekst
            AppMain.BtnSetActive1.Font = New Font(AppMain.BtnSetActive1.Font, FontStyle.Bold)
        Else
            AppMain.BtnSetActive1.Font = New Font(AppMain.BtnSetActive1.Font, FontStyle.Regular)
            AppMain.BtnSetActive1.Text = "Set as Active"
        End If
        If CompTableDesignNr(AppMain.CbCmpDesign2.Text) = DsgnActive Then
            AppMain.BtnSetActive2.Text = Tekst
            AppMain.BtnSetActive2.Font = New Font(AppMain.BtnSetActive2.Font, FontStyle.Bold)
        Else
            AppMain.BtnSetActive2.Font = New Font(AppMain.BtnSetActive2.Font, FontStyle.Regular)
            AppMain.BtnSetActive2.Text = "Set as Active"
        End If
        If CompTableDesignNr(AppMain.CbCmpDesign3.Text) = DsgnActive Then
            AppMain.BtnSetActive3.Text = Tekst
            AppMain.BtnSetActive3.Font = New Font(AppMain.BtnSetActive3.Font, FontStyle.Bold)
        Else
            AppMain.BtnSetActive3.Font = New Font(AppMain.BtnSetActive3.Font, FontStyle.Regular)
            AppMain.BtnSetActive3.Text = "Set as Active"
        End If
        If CompTableDesignNr(AppMain.CbCmpDesign4.Text) = DsgnActive Then
            AppMain.BtnSetActive4.Text = Tekst
            AppMain.BtnSetActive4.Font = New Font(AppMain.BtnSetActive4.Font, FontStyle.Bold)
        Else
            AppMain.BtnSetActive4.Font = New Font(AppMain.BtnSetActive4.Font, FontStyle.Regular)
            AppMain.BtnSetActive4.Text = "Set as Active"
        End If

        AppMain.BtnSetActive1.ResumeLayout(True)
        AppMain.BtnSetActive2.ResumeLayout(True)
        AppMain.BtnSetActive3.ResumeLayout(True)
        AppMain.BtnSetActive4.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Resets the comparison to the active design alone, shown by number in slot 1 with the lock
    ''' off, and writes that state into rows 1562 to 1566 of every design. It then rebuilds the
    ''' lists, which read those rows back, so the new texts survive the rebuild.
    ''' </summary>
    Sub CompClearSelections()
        If CompareAvailable = False Then Exit Sub
        ' Unlocks the lock, clears all the cBox entries, sets DsgnComp(k) to zeroes etc.

        ' Designs that in AllData(1563-1,DsgnItem) will be compared with the Active Design.
        ' Nothing is needed, if there is no entry in AllData(1563-1,DsgnItem).
        ' It will be equal to the Active Design
        AppMain.CkLockActive.Checked = False
        AppMain.CbCmpDesign1.Text = "Design " & (DsgnActive + 1 - 6).ToString
        AppMain.CbCmpDesign2.Text = ""
        AppMain.CbCmpDesign3.Text = ""
        AppMain.CbCmpDesign4.Text = ""

        Dim k As Integer
        For k = 6 To DsgnLast
            AllData(1562, k) = ""
            ' Row 1563 receives the numbered text, for example "Design 2" when DsgnActive = 7, not
            ' "Active Design". Slot 1 therefore keeps this design after the active design changes
            ' while unlocked.
            AllData(1563, k) = AppMain.CbCmpDesign1.Text
            AllData(1564, k) = ""
            AllData(1565, k) = ""
            AllData(1566, k) = ""
        Next

        FillDropDownListsCompTable()

        ' Maak de array nummers van de designs die vergeleken gaan worden.
        DsgnComp(0) = 0
        DsgnComp(1) = CompTableDesignNr(AppMain.CbCmpDesign1.Text)
        DsgnComp(2) = CompTableDesignNr(AppMain.CbCmpDesign2.Text)
        DsgnComp(3) = CompTableDesignNr(AppMain.CbCmpDesign3.Text)
        DsgnComp(4) = CompTableDesignNr(AppMain.CbCmpDesign4.Text)

        ' Clear all IMAGES, except in cBox1 para el caso en que siempre se comparará con el DsgnActive.
        AppMain.PbComp2.BackgroundImage = Nothing
        AppMain.PbComp3.BackgroundImage = Nothing
        AppMain.PbComp4.BackgroundImage = Nothing
    End Sub
    ''' <summary>
    ''' Loads the four slot texts from the active design's rows 1563 to 1566 and copies them to all
    ''' designs. Slot 1 falls back to "Active Design" when its text does not resolve or the active
    ''' design's lock is set; slots 2 to 4 fall back to "". DsgnComp is then recomputed from the
    ''' final combobox texts.
    ''' </summary>
    Public Sub CompSetSelections()
        If CompareAvailable = False Then Exit Sub
        ' Sets the cBox1-4 + array DsgnComp() selections to zeroes,
        ' but only of those designs that have an active design lock on,
        ' AND the active design is not design type "ZERO".
        ' All settings of all other designs remain the same.

        ' Set the cBox selections.
        Dim k As Integer
        If CompTableDesignNr(AllData(1563, DsgnActive)) = 0 Or CompLock1ActiveAD(DsgnActive) Then
            AppMain.CbCmpDesign1.Text = "Active Design"
            For k = 6 To DsgnLast
                AllData(1563, k) = "Active Design"
            Next
        Else
            AppMain.CbCmpDesign1.Text = AllData(1563, DsgnActive)
            For k = 6 To DsgnLast
                AllData(1563, k) = AllData(1563, DsgnActive)
            Next
        End If

        If CompTableDesignNr(AllData(1564, DsgnActive)) = 0 Then
            AppMain.CbCmpDesign2.Text = ""
            For k = 6 To DsgnLast
                AllData(1564, k) = ""
            Next
        Else
            AppMain.CbCmpDesign2.Text = AllData(1564, DsgnActive)
            For k = 6 To DsgnLast
                AllData(1564, k) = AllData(1564, DsgnActive)
            Next
        End If

        If CompTableDesignNr(AllData(1565, DsgnActive)) = 0 Then
            AppMain.CbCmpDesign3.Text = ""
            For k = 6 To DsgnLast
                AllData(1565, k) = ""
            Next
        Else
            AppMain.CbCmpDesign3.Text = AllData(1565, DsgnActive)
            For k = 6 To DsgnLast
                AllData(1565, k) = AllData(1565, DsgnActive)
            Next
        End If

        If CompTableDesignNr(AllData(1566, DsgnActive)) = 0 Then
            AppMain.CbCmpDesign4.Text = ""
            For k = 6 To DsgnLast
                AllData(1566, k) = ""
            Next
        Else
            AppMain.CbCmpDesign4.Text = AllData(1566, DsgnActive)
            For k = 6 To DsgnLast
                AllData(1566, k) = AllData(1566, DsgnActive)
            Next
        End If

        ' Maak de array nummers van de designs die vergeleken gaan worden.
        DsgnComp(0) = 0
        DsgnComp(1) = CompTableDesignNr(AppMain.CbCmpDesign1.Text)
        DsgnComp(2) = CompTableDesignNr(AppMain.CbCmpDesign2.Text)
        DsgnComp(3) = CompTableDesignNr(AppMain.CbCmpDesign3.Text)
        DsgnComp(4) = CompTableDesignNr(AppMain.CbCmpDesign4.Text)
    End Sub

    ''' <summary>
    ''' Redraws only the slots that resolve to DsgnActive, using the same slot-plus-one target as
    ''' UpdateCompTable; other pictures are left untouched.
    ''' </summary>
    Sub CompDrawingsForDsgnActive()
        If CompareAvailable = False Then Exit Sub
        DsgnComp(1) = CompTableDesignNr(AppMain.CbCmpDesign1.Text)
        DsgnComp(2) = CompTableDesignNr(AppMain.CbCmpDesign2.Text)
        DsgnComp(3) = CompTableDesignNr(AppMain.CbCmpDesign3.Text)
        DsgnComp(4) = CompTableDesignNr(AppMain.CbCmpDesign4.Text)

        ' Redraw the sketches of the designs that are the Active Design.
        If DsgnComp(1) = DsgnActive Then
            DrawTankSketch(DsgnActive, 0, 2)
        End If
        If DsgnComp(2) = DsgnActive Then
            DrawTankSketch(DsgnActive, 0, 3)
        End If
        If DsgnComp(3) = DsgnActive Then
            DrawTankSketch(DsgnActive, 0, 4)
        End If
        If DsgnComp(4) = DsgnActive Then
            DrawTankSketch(DsgnActive, 0, 5)
        End If
    End Sub

    ''' <summary>
    ''' Writes an HTML comparison report to FileWriteName, optionally with PNG copies of the four
    ''' sketches beside it. Design numbers come from the active design's stored slot texts, while
    ''' the parameter rows come from Rezult after UpdateCompTable refreshes it. Any exception stops
    ''' writing and sets AnErrorHappened, and the writer is disposed in Finally. With SendFile the
    ''' path gains a time stamp, and the caller receives the new name through ByRef.
    ''' </summary>
    Sub SaveComparisonReport(ByRef FileWriteName As String, ByRef AnErrorHappened As Boolean, SendFile As Boolean)
        Dim Prefix, Comment, Checked, Signature As String
        Dim k As Int32
        Prefix = ""
        Comment = ""
        Checked = ""
        Signature = ""

        Dim Kream As Integer = CompTableDesignNr(AllData(1563, DsgnActive))
        Dim KW As Integer = CompTableDesignNr(AllData(1564, DsgnActive))
        Dim KSD As Integer = CompTableDesignNr(AllData(1565, DsgnActive))
        Dim KFT As Integer = CompTableDesignNr(AllData(1566, DsgnActive))

        AnErrorHappened = False
        Dim FileW As System.IO.StreamWriter = Nothing
        Try

            ' Add a time stamp to the file name when the file is sent to another program.
            Dim TimeString As String = Date.Now.ToString("yyMMdd-HHmmss")
            ' The stamp "_yyMMdd-HHmmss" is inserted before ".HTML". The Replace is
            ' case-sensitive, so a path ending in ".html" keeps its name unchanged.
            If SendFile = True Then FileWriteName = FileWriteName.Replace(".HTML", "_" & TimeString & ".HTML")

            ' This StreamWriter constructor creates the file or overwrites an existing one.
            FileW = New System.IO.StreamWriter(FileWriteName)

            ' Deze sub aan het begin van de Sub claimen is voldoende voor zowel Compare als Print Test
            UpdateCompTable()
            FileW.WriteLine("<!DOCTYPE html>")
            FileW.WriteLine("<html>")
            FileW.WriteLine("<head><style> #main {margin: auto; } </style>")
            FileW.WriteLine("<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">")
            FileW.WriteLine("<meta name=""description"" content=" & CMKstr & "FenviNo Comparison Report" & CMKstr & ">")
            FileW.WriteLine("</head>")
            FileW.WriteLine("<body id=""main"" text=" & CMKstr & "#000000" & CMKstr & " bgcolor=" & CMKstr & "#FFFFFF" & CMKstr & " link=" & CMKstr & "#0000FF" & CMKstr & " vlink=" & CMKstr & "#551A8B" & CMKstr & " alink=" & CMKstr & "#FF0000" & CMKstr & " valign=" & CMKstr & "top" & CMKstr & " style=" & CMKstr & "font-family:'Arial'" & CMKstr & ">")

            ' Header for Version, Date and Units
            FileW.WriteLine("<p>")
            FileW.WriteLine(RowTekst("FenviNo&trade; Student " & KmVersion & "<br>"))
            FileW.WriteLine(RowTekst("'" & Date.Now & "<br>"))

            ' SectionHeader
            FileW.WriteLine(SektionHeader("Comparison Table"))

            If AppMain.TsIncludeDrawing.Checked = True Then

                ' The sketch files use the report path without its extension plus _A to _D for
                ' slots 1 to 4. The img tags refer only to the file name, so the report has to
                ' stay in the same folder as its PNG files.
                Dim KreamTeken As String = Path.ChangeExtension(FileWriteName, Nothing) & "_A.png"
                Dim KWTeken As String = Path.ChangeExtension(FileWriteName, Nothing) & "_B.png"
                Dim KSDTeken As String = Path.ChangeExtension(FileWriteName, Nothing) & "_C.png"
                Dim KFTTeken As String = Path.ChangeExtension(FileWriteName, Nothing) & "_D.png"

                ' One "&nbsp;" plus 40 more gives 41 non-breaking spaces in one cell. The spacer
                ' row under the pictures repeats it in each design column to keep the columns
                ' open.
                Dim Ruimte As String = "&nbsp;"
                For k = 1 To 40
                    Ruimte = Ruimte & "&nbsp;"
                Next
                Ruimte = "<td>" & Ruimte & "</td>"

                ' Column1 -> KreamTeken
                ' Column2 -> KWTeken
                ' Column3 -> KSDTeken
                ' Column4 -> KFTTeken
                If AllData(1563, DsgnActive).Trim <> "" Then
                    ' A picture is saved only when the slot's stored text is non-empty. If such a
                    ' slot has no BackgroundImage, the Save call throws and the report stops with
                    ' AnErrorHappened set.
                    If File.Exists(KreamTeken) Then File.Delete(KreamTeken)

                    AppMain.PbComp1.BackgroundImage.Save(KreamTeken)

                    Prefix = "<td><img SRC="
                    Prefix = Prefix & CMKstr & Path.GetFileName(KreamTeken) & CMKstr
                    Prefix = Prefix & " BORDER=0 height=150 width="
                    ' The height is fixed at 150 and the width keeps the aspect ratio: a 300 by
                    ' 200 image gives CInt(150 * 300 / 200) = 225.
                    Prefix = Prefix & CStr(CInt(150 * AppMain.PbComp1.BackgroundImage.Width / AppMain.PbComp1.BackgroundImage.Height))
                    Prefix = Prefix & " alt=" & CMKstr & "FenviNo Drawing A" & CMKstr & "></td>"
                Else
                    Prefix = "<td>&nbsp;</td>"
                End If

                If AllData(1564, DsgnActive).Trim <> "" Then
                    If File.Exists(KWTeken) Then File.Delete(KWTeken)
                    AppMain.PbComp2.BackgroundImage.Save(KWTeken)

                    Comment = "<td><img SRC="
                    Comment = Comment & CMKstr & Path.GetFileName(KWTeken) & CMKstr
                    Comment = Comment & " BORDER=0 height=150 width="
                    Comment = Comment & CStr(CInt(150 * AppMain.PbComp2.BackgroundImage.Width / AppMain.PbComp2.BackgroundImage.Height))
                    Comment = Comment & " alt=" & CMKstr & "FenviNo Drawing B" & CMKstr & "></td>"
                Else
                    Comment = "<td>&nbsp;</td>"
                End If

                If AllData(1565, DsgnActive).Trim <> "" Then
                    If File.Exists(KSDTeken) Then File.Delete(KSDTeken)
                    AppMain.PbComp3.BackgroundImage.Save(KSDTeken)

                    Checked = "<td><img SRC="
                    Checked = Checked & CMKstr & Path.GetFileName(KSDTeken) & CMKstr
                    Checked = Checked & " BORDER=0 height=150 width="
                    Checked = Checked & CStr(CInt(150 * AppMain.PbComp3.BackgroundImage.Width / AppMain.PbComp3.BackgroundImage.Height))
                    Checked = Checked & " alt=" & CMKstr & "FenviNo Drawing C" & CMKstr & "></td>"
                Else
                    Checked = "<td>&nbsp;</td>"
                End If

                If AllData(1566, DsgnActive).Trim <> "" Then
                    If File.Exists(KFTTeken) Then File.Delete(KFTTeken)
                    AppMain.PbComp4.BackgroundImage.Save(KFTTeken)

                    Signature = "<td><img SRC="
                    Signature = Signature & CMKstr & Path.GetFileName(KFTTeken) & CMKstr
                    Signature = Signature & " BORDER=0 height=150 width="
                    Signature = Signature & CStr(CInt(150 * AppMain.PbComp4.BackgroundImage.Width / AppMain.PbComp4.BackgroundImage.Height))
                    Signature = Signature & " alt=" & CMKstr & "FenviNo Drawing D" & CMKstr & "></td>"
                Else
                    Signature = "<td>&nbsp;</td>"
                End If

                ' The first cell of the picture table stays empty so the sketches line up with the
                ' design columns of the data table below, which starts with its caption column.
                FileW.WriteLine("<p>")
                FileW.WriteLine("<table COLS=5 WIDTH=" & CMKstr & "100%" & CMKstr & " border=" & CMKstr & "0" & CMKstr & " >")
                FileW.WriteLine("<colgroup>")
                FileW.WriteLine("<col style=" & CMKstr & "width: 250px;" & CMKstr & ">")
                FileW.WriteLine("<col style=" & CMKstr & "width: 250px;" & CMKstr & ">")
                FileW.WriteLine("<col style=" & CMKstr & "width: 250px;" & CMKstr & ">")
                FileW.WriteLine("<col style=" & CMKstr & "width: 250px;" & CMKstr & ">")
                FileW.WriteLine("<col style=" & CMKstr & "width: 250px;" & CMKstr & ">")
                FileW.WriteLine("</colgroup>")
                FileW.WriteLine("<tr valign=" & CMKstr & "center" & CMKstr & " align=" & CMKstr & "left" & CMKstr & " style=" & CMKstr & "height:160px;" & CMKstr & ">")
                FileW.WriteLine("<td>&nbsp;</td>")
                FileW.WriteLine(Prefix)
                FileW.WriteLine(Comment)
                FileW.WriteLine(Checked)
                FileW.WriteLine(Signature)
                FileW.WriteLine("</tr>")
                FileW.WriteLine("<tr>")
                FileW.WriteLine("<td>&nbsp;</td>")
                FileW.WriteLine(Ruimte)
                FileW.WriteLine(Ruimte)
                FileW.WriteLine(Ruimte)
                FileW.WriteLine(Ruimte)
                FileW.WriteLine("</tr>")
                FileW.WriteLine("</table>")
            End If

            FileW.WriteLine(StartTable(5))
            FileW.WriteLine("<colgroup>")
            FileW.WriteLine("<col style=" & CMKstr & "width: 250px;" & CMKstr & ">")
            FileW.WriteLine("<col style=" & CMKstr & "width: 250px;" & CMKstr & ">")
            FileW.WriteLine("<col style=" & CMKstr & "width: 250px;" & CMKstr & ">")
            FileW.WriteLine("<col style=" & CMKstr & "width: 250px;" & CMKstr & ">")
            FileW.WriteLine("<col style=" & CMKstr & "width: 250px;" & CMKstr & ">")
            FileW.WriteLine("</colgroup>")

            ' The header row shows the combobox texts, while the values below use design numbers
            ' resolved from the stored texts. UpdateCompTable has just set the comboboxes from
            ' those stored texts, so the two agree.
            FileW.WriteLine(RowTekst(BoldHtml("Designs to Compare"), BoldHtml(AppMain.CbCmpDesign1.Text), BoldHtml(AppMain.CbCmpDesign2.Text), BoldHtml(AppMain.CbCmpDesign3.Text), BoldHtml(AppMain.CbCmpDesign4.Text)))

            ' Tag
            Prefix = ""
            ' The four variables are reused as the cells for slots 1 to 4. They are reset once
            ' here, and a slot with no stored text is never assigned below, so its cells stay
            ' empty in every following row.
            Comment = ""
            Checked = ""
            Signature = ""
            If AllData(1563, DsgnActive).Trim <> "" Then Prefix = AllData(649, Kream)
            If AllData(1564, DsgnActive).Trim <> "" Then Comment = AllData(649, KW)
            If AllData(1565, DsgnActive).Trim <> "" Then Checked = AllData(649, KSD)
            If AllData(1566, DsgnActive).Trim <> "" Then Signature = AllData(649, KFT)
            FileW.WriteLine(RowTekst("Tag", Prefix, Comment, Checked, Signature))

            ' Comment
            If AllData(1563, DsgnActive).Trim <> "" Then Prefix = AllData(650, Kream)
            If AllData(1564, DsgnActive).Trim <> "" Then Comment = AllData(650, KW)
            If AllData(1565, DsgnActive).Trim <> "" Then Checked = AllData(650, KSD)
            If AllData(1566, DsgnActive).Trim <> "" Then Signature = AllData(650, KFT)
            FileW.WriteLine(RowTekst("Comment", Prefix, Comment, Checked, Signature))

            'Design Check
            If AllData(1563, DsgnActive).Trim <> "" Then Prefix = AllData(1086, Kream)
            If AllData(1564, DsgnActive).Trim <> "" Then Comment = AllData(1086, KW)
            If AllData(1565, DsgnActive).Trim <> "" Then Checked = AllData(1086, KSD)
            If AllData(1566, DsgnActive).Trim <> "" Then Signature = AllData(1086, KFT)
            FileW.WriteLine(RowTekst("Design Check", Prefix, Comment, Checked, Signature))

            ' Vessel
            If AllData(1563, DsgnActive).Trim <> "" Then Prefix = AllData(47, Kream)
            If AllData(1564, DsgnActive).Trim <> "" Then Comment = AllData(47, KW)
            If AllData(1565, DsgnActive).Trim <> "" Then Checked = AllData(47, KSD)
            If AllData(1566, DsgnActive).Trim <> "" Then Signature = AllData(47, KFT)
            FileW.WriteLine(RowTekst("Vessel", Prefix, Comment, Checked, Signature))

            ' Vessel T
            If AllData(1563, DsgnActive).Trim <> "" Then Prefix = DecSep(StringFromDouble(VesselT(0, Kream), 51))
            If AllData(1564, DsgnActive).Trim <> "" Then Comment = DecSep(StringFromDouble(VesselT(0, KW), 51))
            If AllData(1565, DsgnActive).Trim <> "" Then Checked = DecSep(StringFromDouble(VesselT(0, KSD), 51))
            If AllData(1566, DsgnActive).Trim <> "" Then Signature = DecSep(StringFromDouble(VesselT(0, KFT), 51))
            ' The numeric rows are formatted by StringFromDouble with an AllData row number and
            ' then passed through DecSep. The unit in the first column follows MetricUnits.
            If MetricUnits Then
                FileW.WriteLine(RowTekst("T(m)", Prefix, Comment, Checked, Signature))
            Else
                FileW.WriteLine(RowTekst("T(inch)", Prefix, Comment, Checked, Signature))
            End If

            ' Vessel Level
            If AllData(1563, DsgnActive).Trim <> "" Then Prefix = DecSep(StringFromDouble(LevelOperating(Kream), 69))
            If AllData(1564, DsgnActive).Trim <> "" Then Comment = DecSep(StringFromDouble(LevelOperating(KW), 69))
            If AllData(1565, DsgnActive).Trim <> "" Then Checked = DecSep(StringFromDouble(LevelOperating(KSD), 69))
            If AllData(1566, DsgnActive).Trim <> "" Then Signature = DecSep(StringFromDouble(LevelOperating(KFT), 69))
            If MetricUnits Then
                FileW.WriteLine(RowTekst("Z(m)", Prefix, Comment, Checked, Signature))
            Else
                FileW.WriteLine(RowTekst("Z(inch)", Prefix, Comment, Checked, Signature))
            End If

            ' Vessel Volume
            If AllData(1563, DsgnActive).Trim <> "" Then Prefix = DecSep(StringFromDouble(VolumeOperating(Kream), 72))
            If AllData(1564, DsgnActive).Trim <> "" Then Comment = DecSep(StringFromDouble(VolumeOperating(KW), 72))
            If AllData(1565, DsgnActive).Trim <> "" Then Checked = DecSep(StringFromDouble(VolumeOperating(KSD), 72))
            If AllData(1566, DsgnActive).Trim <> "" Then Signature = DecSep(StringFromDouble(VolumeOperating(KFT), 72))
            If MetricUnits Then
                FileW.WriteLine(RowTekst("V<sub>l</sub>(m<sup>3</sup>)", Prefix, Comment, Checked, Signature))
            Else
                FileW.WriteLine(RowTekst("V<sub>l</sub>(Gal)", Prefix, Comment, Checked, Signature))
            End If

            ' Bottom
            If AllData(1563, DsgnActive).Trim <> "" Then Prefix = AllData(55, Kream)
            If AllData(1564, DsgnActive).Trim <> "" Then Comment = AllData(55, KW)
            If AllData(1565, DsgnActive).Trim <> "" Then Checked = AllData(55, KSD)
            If AllData(1566, DsgnActive).Trim <> "" Then Signature = AllData(55, KFT)
            FileW.WriteLine(RowTekst("Bottom", Prefix, Comment, Checked, Signature))

            ' Top Head
            If AllData(1563, DsgnActive).Trim <> "" Then Prefix = AllData(58, Kream)
            If AllData(1564, DsgnActive).Trim <> "" Then Comment = AllData(58, KW)
            If AllData(1565, DsgnActive).Trim <> "" Then Checked = AllData(58, KSD)
            If AllData(1566, DsgnActive).Trim <> "" Then Signature = AllData(58, KFT)
            FileW.WriteLine(RowTekst("Top Head", Prefix, Comment, Checked, Signature))

            ' Rezult rows are written in table order, and rows with no data in any slot are
            ' skipped. The multiphase row is regenerated per design in its HTML form instead of
            ' reusing the grid text. A few captions are set in bold, and all other rows are
            ' written plain.
            For k = 0 To 100
                If Rezult(k, 1) + Rezult(k, 2) + Rezult(k, 3) + Rezult(k, 4) <> "" Then
                    Select Case Rezult(k, 0).Trim
                        Case "Multiphase Flow"
                            FileW.WriteLine(RowTekst(BoldHtml(Rezult(k, 0)), BoldHtml(DecSep(CalcMPhase2025Method.MultiphaseNrStarsStringHTML(Kream))), BoldHtml(DecSep(CalcMPhase2025Method.MultiphaseNrStarsStringHTML(KW))), BoldHtml(DecSep(CalcMPhase2025Method.MultiphaseNrStarsStringHTML(KSD))), BoldHtml(DecSep(CalcMPhase2025Method.MultiphaseNrStarsStringHTML(KFT)))))
                        Case "Main Impeller", "Blending M-Scale", "Main Drive (kW)", "Main Drive (HP)", "Turbulent <ε> (m²/s³)", "M-Phase"
                            FileW.WriteLine(RowTekst(BoldHtml(Rezult(k, 0)), BoldHtml(DecSep(Rezult(k, 1))), BoldHtml(DecSep(Rezult(k, 2))), BoldHtml(DecSep(Rezult(k, 3))), BoldHtml(DecSep(Rezult(k, 4)))))

                        Case Else
                            FileW.WriteLine(RowTekst(Rezult(k, 0), DecSep(Rezult(k, 1)), DecSep(Rezult(k, 2)), DecSep(Rezult(k, 3)), DecSep(Rezult(k, 4))))
                    End Select
                End If
            Next

            FileW.WriteLine("</table>")
            FileW.WriteLine("&nbsp;")
            FileW.WriteLine("<br>")

            FileW.WriteLine("</body>")
            FileW.WriteLine("</html>")

            ' Close flushes the file. The Finally block disposes the writer after both success and
            ' failure.
            FileW.Close()
            FileW.Dispose()

        Catch ex As Exception
            AnErrorHappened = True
        Finally
            If FileW IsNot Nothing Then FileW.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Saves a time-stamped report and opens it through the shell, passing the "/r" switch and the
    ''' quoted path. The path is the stamped name returned ByRef by SaveComparisonReport. A failure
    ''' to start the program is ignored, and the wait cursor shows only while the process starts.
    ''' </summary>
    Public Sub SendComparisonToExcel()
        Dim AnErrorHappened As Boolean = False
        Dim FileWriteName As String = PathComparisonReportFile
        SaveComparisonReport(FileWriteName, AnErrorHappened, True)
        Dim StartInfo As New ProcessStartInfo("excel")
        StartInfo.UseShellExecute = True
        StartInfo.Arguments = "/r " & CMKstr & FileWriteName & CMKstr
        AppMain.Cursor = Cursors.WaitCursor
        Try
            Process.Start(StartInfo)
        Catch ex As Exception
        End Try
        AppMain.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Uses the same save as above. The ByRef file name returned is the stamped one, so the program
    ''' receives the file just written.
    ''' </summary>
    Public Sub SendComparisonToCalc()
        Dim AnErrorHappened As Boolean = False
        Dim FileWriteName As String = PathComparisonReportFile
        SaveComparisonReport(FileWriteName, AnErrorHappened, True)
        ' LibreOffice is expected at this fixed path. The file name is quoted because the path can
        ' contain spaces, and "--view" opens the file as a read-only view. A failed start is ignored.
        Dim StartInfo As New ProcessStartInfo("C:\Program Files\LibreOffice\program\scalc.exe")
        StartInfo.UseShellExecute = False
        StartInfo.Arguments = "--view " & CMKstr & FileWriteName & CMKstr
        AppMain.Cursor = Cursors.WaitCursor
        Try
            Process.Start(StartInfo)
        Catch ex As Exception
        End Try
        AppMain.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Asks the user for a target file, starting in the open folder with a name derived from the
    ''' current file, and writes the report without a time stamp.
    ''' </summary>
    Public Sub SaveComparisonReportAs()
        ' Sub for saving the Comparison report.
        Dim FileWriteName As String
        Dim AnErrorHappened As Boolean = False

        AppMain.SaveFileDialogFenviNo.Title = "Save FenviNo Comparison Table"
        AppMain.SaveFileDialogFenviNo.DefaultExt = "HTML"
        AppMain.SaveFileDialogFenviNo.Filter = "HTML files|*.HTML|All files|*.*"
        AppMain.SaveFileDialogFenviNo.InitialDirectory = PathToTheOpenFolder
        ' The binary compare makes the removal case-sensitive. Example: "Tank.fenvino" gives
        ' "Tank_ComparisonTable". Only the file name is offered because the folder comes from
        ' InitialDirectory.
        FileWriteName = Replace(ActiveFileName, ".fenvino", "", 1, -1, CompareMethod.Binary)
        FileWriteName = FileWriteName & "_ComparisonTable"
        AppMain.SaveFileDialogFenviNo.FileName = System.IO.Path.GetFileName(FileWriteName)

        ' Any dialog result other than Cancel counts as confirmed. An existing file is deleted
        ' first, and a failure there or inside SaveComparisonReport ends in the single error
        ' message below.
        If AppMain.SaveFileDialogFenviNo.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            FileWriteName = AppMain.SaveFileDialogFenviNo.FileName
            Try
                If System.IO.File.Exists(AppMain.SaveFileDialogFenviNo.FileName) = True Then System.IO.File.Delete(AppMain.SaveFileDialogFenviNo.FileName)
                SaveComparisonReport(FileWriteName, AnErrorHappened, False)
            Catch ex As Exception
                AnErrorHappened = True
            End Try
            If AnErrorHappened Then MessageBox.Show("The comparison table could not be saved.", "Save FenviNo Comparison Table", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    Public Sub SetColumnWidthsCompareTable()

    End Sub
    ''' <summary>
    ''' DGvHeight is the scaled space in the tab beyond RightPanelHeight, limited to between 0 and
    ''' 250 scaled pixels. The grid gets 376 scaled pixels plus that space rounded down to whole
    ''' rows of 25 scaled pixels. Example at fScale 1 with 210 pixels of space: Int(210 / 25) = 8
    ''' rows, so the grid is 376 + 200 = 576 pixels high. The controls below are placed at fixed
    ''' offsets plus DGvHeight.
    ''' </summary>
    Sub SetCompareTabSizeAndLocations(ByVal fScale As Double)
        Dim DGvHeight As Integer = fScale * (AppMain.TabControlRight.Height - RightPanelHeight)
        DGvHeight = Math.Max(0, DGvHeight)
        DGvHeight = Math.Min(CInt(250 * fScale), DGvHeight)

        AppMain.PbComp1.Size = New Size(150 * fScale, 150 * fScale)
        AppMain.PbComp2.Size = New Size(150 * fScale, 150 * fScale)
        AppMain.PbComp3.Size = New Size(150 * fScale, 150 * fScale)
        AppMain.PbComp4.Size = New Size(150 * fScale, 150 * fScale)

        ' The row heights need to be set repeatedly to be able to fully adhere to the change of the window.
        Dim RowheightCompareTabTakesPlace As Int32 = 25 * fScale
        Dim k As Integer
        For k = 0 To AppMain.DGvCompare.Rows.Count - 1
            AppMain.DGvCompare.Rows(k).Height = RowheightCompareTabTakesPlace
        Next

        AppMain.DGvCompare.Height = CInt(376 * fScale) + CInt(RowheightCompareTabTakesPlace * Int(DGvHeight / RowheightCompareTabTakesPlace))

        ' The pictures start at 440 and are 150 high, so at scale 1 they end at 590, and the
        ' buttons at 593 sit 3 pixels below them. Changing one of these offsets means checking the
        ' others.
        AppMain.BtnCompUpdate.Location = New Point(AppMain.BtnCompUpdate.Location.X, CInt(440 * fScale) + DGvHeight)
        AppMain.CkLockActive.Location = New Point(AppMain.CkLockActive.Location.X, CInt(489 * fScale) + DGvHeight)
        AppMain.Label7.Location = New Point(AppMain.Label7.Location.X, CInt(513 * fScale) + DGvHeight)
        AppMain.PbComp1.Location = New Point(AppMain.PbComp1.Location.X, CInt(440 * fScale) + DGvHeight)

        AppMain.PbComp2.Location = New Point(AppMain.PbComp2.Location.X, CInt(440 * fScale) + DGvHeight)
        AppMain.PbComp3.Location = New Point(AppMain.PbComp3.Location.X, CInt(440 * fScale) + DGvHeight)
        AppMain.PbComp4.Location = New Point(AppMain.PbComp4.Location.X, CInt(440 * fScale) + DGvHeight)
        AppMain.BtnSetActive1.Location = New Point(AppMain.BtnSetActive1.Location.X, CInt(593 * fScale) + DGvHeight)
        AppMain.BtnSetActive2.Location = New Point(AppMain.BtnSetActive2.Location.X, CInt(593 * fScale) + DGvHeight)
        AppMain.BtnSetActive3.Location = New Point(AppMain.BtnSetActive3.Location.X, CInt(593 * fScale) + DGvHeight)
        AppMain.BtnSetActive4.Location = New Point(AppMain.BtnSetActive4.Location.X, CInt(593 * fScale) + DGvHeight)
    End Sub

    ''' <summary>
    ''' Applies the same height rule as SetCompareTabSizeAndLocations to the rows and the grid only,
    ''' without moving the other controls. UpdateCompTable calls it after rebinding, when new rows
    ''' have the default height.
    ''' </summary>
    Sub SetCompareTableRowHeights(ByVal fScale As Double)

        Dim DGvHeight As Integer = fScale * (AppMain.TabControlRight.Height - RightPanelHeight)
        DGvHeight = Math.Max(0, DGvHeight)
        DGvHeight = Math.Min(CInt(250 * fScale), DGvHeight)

        ' The row heights need to be set repeatedly to be able to fully adhere to the change of the window.
        Dim RowheightCompareTabTakesPlace As Int32 = 25 * fScale
        Dim k As Integer
        For k = 0 To AppMain.DGvCompare.Rows.Count - 1
            AppMain.DGvCompare.Rows(k).Height = RowheightCompareTabTakesPlace
        Next
        AppMain.DGvCompare.Height = CInt(376 * fScale) + CInt(RowheightCompareTabTakesPlace * Int(DGvHeight / RowheightCompareTabTakesPlace))
    End Sub
End Module
