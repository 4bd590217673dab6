' Writes design comparisons as standalone UTF-8 HTML pages and can open them in a spreadsheet
' program. SaveDesignListFileBasic dumps the list-view rows from DesignList.FillLVdata into one
' table, and it is the page the Excel and Calc senders open. SaveDetailedTable builds a
' variable-by-design table: FillAllDataDesignListReport first derives report rows into AllData,
' SetReportOrder fixes the category order, and ReportTekst formats each cell, blanking it when
' ReportTekstHasValue says the variable does not apply to that design. All of these share
' module-level arrays indexed by variable row and by design column 6 through DsgnLast, so the fill
' step must run before any formatting.
#Disable Warning BC42016 ' Conversie van 'Double' naar 'Integer'.

Module FileSaveDesignList
    Const DetailedTable As Boolean = True
    Const jmax As Integer = 18
    ''' <summary>
    ''' Paragraph and line-break markup, each ending in CRLF so the written HTML stays one element
    ''' per line.
    ''' </summary>
    Const NewP As String = "<p>" & ControlChars.CrLf
    Const Break As String = "<br>" & ControlChars.CrLf
    Const EndTable As String = "</table>"
    ''' <summary>
    ''' Opens every table row, with cells aligned top-left so multi-line cells line up.
    ''' </summary>
    Const StartRow As String = "<tr valign=""top"" align=""left"">" & ControlChars.CrLf
    Const EndRow As String = "</tr>"
    Const StartCell As String = "<td>"
    ''' <summary>
    ''' The detailed table writes these same background colours inline rather than through these
    ''' constants, so editing a constant does not recolour that table.
    ''' </summary>
    Const StartCellLightYellow As String = "<td style=""background-color:#FFF2CC;"">"
    Const StartCellLighterYellow As String = "<td style=""background-color:#FFF6DD;"">"
    Const StartCellYellow As String = "<td style=""background-color:#FFFF00;"">"
    Const StartCellLightBlue As String = "<td style=""background-color:#C5DDF1;"">"
    Const StartCellLighterBlue As String = "<td style=""background-color:#DDEBF7;"">"
    Const EndCell As String = "</td>" & ControlChars.CrLf
    Const TableBorder As Boolean = True
    ''' <summary>
    ''' Upper index of ReportOrder; VB arrays declared with (NrCategories) hold indices 0 through
    ''' 69, which is 70 slots, and SetReportOrder fills every one of them.
    ''' </summary>
    Public Const NrCategories As Integer = 69

    ''' <summary>
    ''' Last AllData variable row scanned by SaveDetailedTable, which starts its scan at row 23.
    ''' </summary>
    Public Const qMaxRowsToSave As Integer = 2148
    ''' <summary>
    ''' Category codes in report order, compared against column 5 of ADcap to decide which group a
    ''' variable row is printed in.
    ''' </summary>
    Public ReportOrder(NrCategories) As String

#Disable Warning BC42016 ' Conversie van 'String' naar 'Integer'.
    ''' <summary>
    ''' The Excel and Calc senders go through this entry point, so it decides which page they open.
    ''' </summary>
    Public Sub SaveDesignListFile(FileWriteName As String)
        SaveDesignListFileBasic(FileWriteName)
    End Sub
    ''' <summary>
    ''' Builds the detailed report: a header block, the project fields, then one row per captioned
    ''' variable and one column per design, grouped by category in ReportOrder order.
    ''' </summary>
    Public Sub SaveDetailedTable(FileWritename As String)
        ' The path-only StreamWriter constructor creates or overwrites the file and writes UTF-8,
        ' matching the charset declared in the head.
        Dim sw As New IO.StreamWriter(FileWritename)
        Dim tms As String
        Dim i, S, D1, D2, Dmax As Integer

        Dmax = DsgnLast - 12 + 6
        ' In US units the conversion factor of rows 400, 420, 440 and 460 is set to 1 for the
        ' export, so StringFromDoubleReportNoZero passes those values through without scaling; the
        ' factor is put back once the file is written.
        If MetricUnits = False Then
            AllDataConversion(400, 0) = 1
            AllDataConversion(420, 0) = 1
            AllDataConversion(440, 0) = 1
            AllDataConversion(460, 0) = 1
        End If

        ' Both fills must run before the rows are built, because ReportTekst reads the derived
        ' rows 1244 onward that FillAllDataDesignListReport writes; -1 asks it to cover every
        ' design column.
        DesignList.FillLVdata()
        FillAllDataDesignListReport(-1)

        sw.WriteLine("<!DOCTYPE html>")
        sw.WriteLine("<html>")
        sw.WriteLine("<head><style> #main {margin: auto; } </style>")
        sw.WriteLine("<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">")
        sw.WriteLine("<meta name=""description"" content=""FenviNo Design List"">")
        sw.WriteLine("</head>")
        sw.WriteLine("<body id=""main"" text=""#000000"" bgcolor=""#FFFFFF"" link=""#0000FF"" vlink=""#551A8B"" alink=""#FF0000"" valign=""top"" style=""font-family:'Arial'"">")
        sw.WriteLine("<p>")
        sw.WriteLine(StartTable(1))
        sw.WriteLine(RowTekst("FenviNo&trade; Student " & KmVersion & "<br>"))
        ' In a .NET custom format the slash is replaced by the current culture's date separator,
        ' so the timestamp separator depends on the machine's regional settings.
        sw.WriteLine(RowTekst(Date.Now.ToString("yyyy/MM/dd HH:mm:ss")))
        sw.WriteLine(EndTable)
        sw.WriteLine(StartTable(2, 25))
        ' Project fields 0 to 5 are paired with 6 to 11, giving six two-column rows.
        For i = 0 To 5
            sw.WriteLine(RowTekst(Projekt(i), Projekt(i + 6)))
        Next i
        sw.WriteLine(EndTable)

        ' Project Description
        Dim PD As String = Projekt(12)
        ' The placeholder prompt is removed in both capitalisations, so a description that only
        ' holds the prompt becomes empty and takes the single-break branch below.
        If PD <> "" Then PD = PD.Replace("Enter detailed project description", "")
        If PD <> "" Then PD = PD.Replace("Enter Detailed Project Description", "")
        ' Both the [NL] marker and real CRLF pairs become HTML breaks so multi-line descriptions
        ' keep their lines.
        If PD <> "" Then PD = PD.Replace("[NL]", "<br>")
        If PD <> "" Then PD = PD.Replace(ControlChars.CrLf, "<br>")
        If PD <> "" Then
            sw.WriteLine(RowTekst("<br>", PD, "<br>"))
        Else
            sw.WriteLine(RowTekst("<br>"))
        End If
        '
        Dim len As Integer = DsgnLast - 6 + 6 ' NrCat + NrDsgn + Remarks
        sw.WriteLine(StartTable(len))

        ' Header row: four label columns, then one column per design, numbered from 1; with
        ' DsgnLast = 8, columns 6, 7 and 8 become Design 1, 2 and 3.
        tms = StartRow
        tms &= " <td style=""background-color:#FFFF00;""><b>Category</b></td>" & ControlChars.CrLf
        tms &= " <td style=""background-color:#FFFF00;""><b>Subcategory</b></td>" & ControlChars.CrLf
        tms &= " <td style=""background-color:#FFFF00;""><b>Variable</b></td>" & ControlChars.CrLf
        tms &= " <td style=""background-color:#FFFF00;""><b>Unit</b></td>" & ControlChars.CrLf
        For i = 6 To DsgnLast
            tms &= "<td style=""background-color:#FFFF00;""><b>Design " & i - 6 + 1 & "</b></td>" & ControlChars.CrLf
        Next
        tms &= EndRow
        sw.WriteLine(tms)

        ' Set ReportOrder
        SetReportOrder()

        ' Looping categories outside and variable rows inside groups rows by category and keeps
        ' ascending row order within a group; the 70 codes are distinct, so each row is written at
        ' most once, and a row whose code is absent from ReportOrder is never written.
        For S = 0 To NrCategories
            Dim ReportCat As String = ReportOrder(S)
            For D2 = 23 To qMaxRowsToSave
                ' A row is written only when it has a caption in ADcap column 0 and its trimmed
                ' category code in column 5 equals the current one.
                If (Trim(ADcap(D2, 0)) <> "") And (Trim(ADcap(D2, 5)) = Trim(ReportCat)) Then
                    tms = StartRow
                    ' ADcap columns used here: 3 is the category, 4 the subcategory, 0 the
                    ' variable caption, 1 the metric unit and 2 the US unit.
                    tms = tms & " <td style=""background-color:#C5DDF1;""><i>" & ADcap(D2, 3) & "</i></td>" & ControlChars.CrLf
                    tms = tms & " <td style=""background-color:#DDEBF7;""><i>" & ADcap(D2, 4) & "</i></td>" & ControlChars.CrLf
                    tms = tms & " <td style=""background-color:#FFF2CC;""><b>" & ADcap(D2, 0) & "</b></td>" & ControlChars.CrLf
                    If MetricUnits Then
                        tms = tms & " <td style=""background-color:#FFF6DD;""><b>" & ADcap(D2, 1) & "</b></td>" & ControlChars.CrLf
                    Else
                        tms = tms & " <td style=""background-color:#FFF6DD;""><b>" & ADcap(D2, 2) & "</b></td>" & ControlChars.CrLf
                    End If
                    ' One cell per design; ReportTekst returns an empty string where the variable
                    ' does not apply, so the column stays aligned.
                    For D1 = 6 To DsgnLast
                        tms = tms & " <td>" & ReportTekst(D2, D1) & EndCell
                    Next
                    tms &= "</tr>" & ControlChars.CrLf & ControlChars.CrLf
                    sw.WriteLine(tms)
                End If
            Next D2
        Next S
        sw.WriteLine(EndTable)
        sw.WriteLine("<br>")
        sw.WriteLine("</body>")
        sw.WriteLine("</html>")

        ' Close flushes the buffered text to disk; nothing is on disk in full until this point.
        sw.Close()
        sw.Dispose()

        ' The four factors are set to this fixed value whatever the unit setting, so after any
        ' export these entries hold it even if they held something else before.
        AllDataConversion(400, 0) = 1.34102208959503
        AllDataConversion(420, 0) = 1.34102208959503
        AllDataConversion(440, 0) = 1.34102208959503
        AllDataConversion(460, 0) = 1.34102208959503
    End Sub
    ''' <summary>
    ''' Formats one AllData cell for the detailed report, choosing by AllDataType(i): 1 is trimmed
    ''' text, 2 becomes Yes/No or blank, 3 is numeric formatting with unit conversion, and any other
    ''' type goes through per-row special cases; it returns "" whenever ReportTekstHasValue rejects
    ''' the row for this design.
    ''' </summary>
    Public Function ReportTekst(i As Integer, DI As Integer) As String
        ReportTekst = ""
        If ReportTekstHasValue(i, DI) Then
            Select Case AllDataType(i)
                Case 1 'String
                    ReportTekst = Trim(AllData(i, DI))
                Case 2 'Boolean
                    ' Row 32 is read from row 85 instead; i is passed ByVal, so the change is
                    ' local, but the Select below then sees 85 and shows a false value as blank.
                    If i = 32 Then i = 85
                    If ConvertBool(AllData(i, DI)) = True Then
                        ReportTekst = "Yes"
                    Else
                        ' A false value reads "No" only for the listed rows; every other false
                        ' boolean gives an empty cell.
                        Select Case i
                            Case 201, 202, 203 ' number of baffles
                                ReportTekst = "No"
                            Case 407, 409, 427, 429, 447, 449, 467, 469 ' wall baffle injector, inner tube, yes/no
                                ReportTekst = "No"
                            Case 1129, 1130, 1131, 1152, 1153 ' ointer injector diameter
                                ReportTekst = "No"
                            Case Else
                                ReportTekst = ""
                        End Select
                    End If
                Case 3 'Double
                    Select Case i
                        Case 66, 1075, 1076
                            ' The pressure is divided by 101325 and shown in scientific notation,
                            ' e.g. 202650 gives 2.00000E+00.
                            ReportTekst = Format(ConvertDbl(AllData(i, DI)) / 101325, "0.00000E+00") 'Final pressure
                        Case 617, 618, 1119, 1348
                            If SendToSpreadsheet = True Then
                                ' This Replace writes back into AllData, so the stored value loses
                                ' its percent sign for every later reader, not just this cell.
                                AllData(i, DI) = AllData(i, DI).Replace("%", "") ' For power number is already the % symbol in the allData(...) string
                            End If
                            ' A zero gives an empty cell; otherwise one decimal and a percent
                            ' sign, e.g. row 1348 holding 12.54 gives 12.5%.
                            If ConvertDbl(AllData(i, DI)) <> 0 Then
                                ReportTekst = DecSep(Format(ConvertDbl(AllData(i, DI)), "0.0")) & "%"
                            Else
                                ReportTekst = ""
                            End If
                        Case 97, 411, 431, 451, 471
                            ' These rows use the converter that keeps zeros, so a zero still
                            ' prints as a number.
                            ReportTekst = StringFromDoubleReport(AllData(i, DI), i)
                        Case Else
                            ' Rows whose metric unit caption is exactly "(%)" are printed with two
                            ' decimals and a percent sign; all other doubles go through the
                            ' converter that blanks zero and non-numeric values.
                            If ADcap(i, 1) <> "(%)" Then
                                ReportTekst = StringFromDoubleReportNoZero(AllData(i, DI), i)
                            Else
                                If ConvertDbl(AllData(i, DI)) <> 0 Then
                                    ReportTekst = DecSep(Format(ConvertDbl(AllData(i, DI)), "0.00")) & "%"
                                Else
                                    ReportTekst = ""
                                End If
                            End If
                    End Select
                    ' For spreadsheet export, the finished string of every double branch goes
                    ' through DecSep once more.
                    If SendToSpreadsheet = True Then ReportTekst = DecSep(ReportTekst)
                Case Else
                    Select Case i
                        Case 1086, 1309
                            ' The check and cross marks become Yes and No; any other content
                            ' leaves the cell empty.
                            If AllData(i, DI) = "✘" Then ReportTekst = "No"
                            If AllData(i, DI) = "✔" Then ReportTekst = "Yes"
                        Case 145 ' gas dispersion, mass transfer
                            ' Only a value containing "Liquid" produces text; every other value of
                            ' row 145 gives an empty cell.
                            If AllData(145, DI).Contains("Liquid") Then
                                ReportTekst = "Liquid (k<sub>l</sub>a ~ viscosity<sup>-1/2</sup>)"
                            End If
                        Case 1337
                            ' The rating comes from MultiphaseNrStars, not from AllData; a
                            ' negative count means no rating, e.g. 3 gives 3/4 stars and -1 gives
                            ' an empty cell.
                            If (MultiphaseNrStars(DI) > -1) Then
                                ReportTekst = MultiphaseNrStars(DI) & "/4 stars"
                            Else
                                ReportTekst = ""
                            End If
                        Case 1307, 1308
                            ' Ratings from 10/10 to 15/10 get a decimal on the numerator, e.g.
                            ' 12/10 becomes 12.0/10 before DecSep; other values pass through
                            ' DecSep unchanged.
                            If AllData(i, DI) = "15/10" Then
                                ReportTekst = DecSep("15.0/10")
                            ElseIf AllData(i, DI) = "14/10" Then
                                ReportTekst = DecSep("14.0/10")
                            ElseIf AllData(i, DI) = "13/10" Then
                                ReportTekst = DecSep("13.0/10")
                            ElseIf AllData(i, DI) = "12/10" Then
                                ReportTekst = DecSep("12.0/10")
                            ElseIf AllData(i, DI) = "11/10" Then
                                ReportTekst = DecSep("11.0/10")
                            ElseIf AllData(i, DI) = "10/10" Then
                                ReportTekst = DecSep("10.0/10")
                            Else
                                ReportTekst = DecSep(AllData(i, DI))
                            End If
                        Case 1327, 1331, 1334, 1344
                            ' These time strings are padded with non-breaking spaces on both
                            ' sides.
                            ReportTekst = "&nbsp;" & DecSep(AllData(i, DI)) & "&nbsp;"
                        Case 2024, 2028
                            ' The degree sign is replaced by a space before DecSep.
                            ReportTekst = DecSep(AllData(i, DI).Replace("°", " "))
                        Case Else
                            ReportTekst = DecSep(AllData(i, DI))
                    End Select
            End Select
        End If
    End Function
    ''' <summary>
    ''' Decides from the category code in ADcap(i, 5) whether a variable applies to design DI; it
    ''' starts as True, so any code not matched below, such as X8 or the A and C groups, is always
    ''' shown.
    ''' </summary>
    Public Function ReportTekstHasValue(i As Integer, DI As Integer) As Boolean
        ReportTekstHasValue = True
        Select Case ADcap(i, 5)
            Case "E"
                ' For category E only rows 85 to 94 are checked; they are hidden unless
                ' SecondaryLiquid is set and LiquidName(1) does not contain "None".
                If ((i >= 85) And (i <= 94)) Then ' liquid
                    If (Not SecondaryLiquid(DI)) Or LiquidName(1, DI).Contains("None") Then
                        ReportTekstHasValue = False ' no primary support product
                    End If
                End If
            Case "F1"
                ' Slot codes are 1-based and the flag arrays 0-based, so F1 checks DriveSet(0) and
                ' F4 checks DriveSet(3); K1 to K8 and L1 to L4 follow the same shift.
                If Not DriveSet(0, DI) Then ReportTekstHasValue = False ' B1
            Case "F2"
                If Not DriveSet(1, DI) Then ReportTekstHasValue = False
            Case "F3"
                If Not DriveSet(2, DI) Then ReportTekstHasValue = False
            Case "F4"
                If Not DriveSet(3, DI) Then ReportTekstHasValue = False ' B4
            Case "K1"
                If Not ImpSet(0, DI) Then ReportTekstHasValue = False ' Imp1
            Case "K2"
                If Not ImpSet(1, DI) Then ReportTekstHasValue = False
            Case "K3"
                If Not ImpSet(2, DI) Then ReportTekstHasValue = False
            Case "K4"
                If Not ImpSet(3, DI) Then ReportTekstHasValue = False
            Case "K5"
                If Not ImpSet(4, DI) Then ReportTekstHasValue = False
            Case "K6"
                If Not ImpSet(5, DI) Then ReportTekstHasValue = False
            Case "K7"
                If Not ImpSet(6, DI) Then ReportTekstHasValue = False
            Case "K8"
                If Not ImpSet(7, DI) Then ReportTekstHasValue = False ' Imp8
            Case "L1"
                If Not BaffleSet(0, DI) Then ReportTekstHasValue = False ' Baffle1
            Case "L2"
                If Not BaffleSet(1, DI) Then ReportTekstHasValue = False
            Case "L3"
                If Not BaffleSet(2, DI) Then ReportTekstHasValue = False
            Case "L4"
                If Not BaffleSet(3, DI) Then ReportTekstHasValue = False ' Baffle4
            Case "H"
                If Not SolidSuspension(DI) Then ReportTekstHasValue = False
            Case "V", "V1"
                If Not SolidSuspension(DI) Then ReportTekstHasValue = False
            Case "I"
                If SolidSuspension(DI) Then ' solid suspension
                    If AllData(121, DI) = "Specify" Then ' Tip Speed
                        ReportTekstHasValue = False ' dimensionless N CH NL/nd umfs
                    End If
                Else
                    ReportTekstHasValue = False
                End If
            Case "G"
                If Not GasDispersion(DI) Then ReportTekstHasValue = False
            Case "W"
                If Not GasDispersion(DI) Then ReportTekstHasValue = False
            Case "O", "O1", "O2", "O3", "O4"
                ' All O codes need gas dispersion; O1 to O4 also need their sparger slot, while a
                ' bare O needs only the dispersion flag.
                If GasDispersion(DI) Then ' gas dispersion
                    If (ADcap(i, 5) = "O1") And (Not SpargerSet(0, DI)) Then
                        ReportTekstHasValue = False ' S1
                    ElseIf (ADcap(i, 5) = "O2") And (Not SpargerSet(1, DI)) Then
                        ReportTekstHasValue = False
                    ElseIf (ADcap(i, 5) = "O3") And (Not SpargerSet(2, DI)) Then
                        ReportTekstHasValue = False
                    ElseIf (ADcap(i, 5) = "O4") And (Not SpargerSet(3, DI)) Then
                        ReportTekstHasValue = False ' S4
                    End If
                Else
                    ReportTekstHasValue = False
                End If
            Case "Y"
                ' Y rows need both a possible oxygen-transfer calculation and a positive value in
                ' row 1124; either failing hides the row.
                If Not CalcGasOxygenTransfer.OTRcalcPossible(DI) Or ConvertDbl(AllData(1124, DI)) <= 0 Then
                    ReportTekstHasValue = False
                End If
            Case "P", "P0", "P1", "P2", "P3", "P4", "P5"
                ' Every P code needs heat transfer; only P3, P4 and P5 add a jacket or internals
                ' test, so P, P0, P1 and P2 depend on the heat-transfer flag alone.
                If HeatTransfer(DI) Then
                    Select Case ADcap(i, 5)
                        Case "P3"
                            If Not HeatWallJacket(DI) Then ReportTekstHasValue = False ' wall jacket transfer
                        Case "P4"
                            If Not HeatBottomJacket(DI) Then ReportTekstHasValue = False ' bottom plate jacket heat transfer
                        Case "P5"
                            If Not HeatInternals(DI) Then ReportTekstHasValue = False ' internals jacket heat transfer
                    End Select
                Else
                    ReportTekstHasValue = False
                End If
            Case "X", "X0", "X1", "X2", "X3", "X4", "X5", "X6", "X7"
                ' X codes follow the same rule, with X5, X6 and X7 tied to wall jacket, bottom
                ' jacket and internals.
                If HeatTransfer(DI) Then
                    Select Case ADcap(i, 5) ' Heat transfer but heat transfer set in stage, not here
                        Case "X5"
                            If Not HeatWallJacket(DI) Then ReportTekstHasValue = False ' wall jacket transfer
                        Case "X6"
                            If Not HeatBottomJacket(DI) Then ReportTekstHasValue = False ' bottom plate jacket heat transfer
                        Case "X7"
                            If Not HeatInternals(DI) Then ReportTekstHasValue = False ' internals jacket heat transfer
                    End Select
                Else
                    ReportTekstHasValue = False
                End If
            Case "Q", "Q0", "Q1", "Q2", "Q3", "Q4"
                ' Q codes need stage dividers, and Q1 to Q4 also their stage slot 0 to 3.
                If StageDividers(DI) Then ' Stages option possible
                    If (ADcap(i, 5) = "Q1") And (Not StagesSet(0, DI)) Then
                        ReportTekstHasValue = False
                    ElseIf (ADcap(i, 5) = "Q2") And (Not StagesSet(1, DI)) Then
                        ReportTekstHasValue = False
                    ElseIf (ADcap(i, 5) = "Q3") And (Not StagesSet(2, DI)) Then
                        ReportTekstHasValue = False
                    ElseIf (ADcap(i, 5) = "Q4") And (Not StagesSet(3, DI)) Then
                        ReportTekstHasValue = False
                    End If
                Else
                    ReportTekstHasValue = False
                End If
            Case "R", "R1", "R2", "R3", "R4"
                ' R codes need a draft tube, and R1 to R4 also their slot 0 to 3.
                If DraftTube(DI) Then
                    If (ADcap(i, 5) = "R1") And (Not DraftTubeSet(0, DI)) Then
                        ReportTekstHasValue = False
                    ElseIf (ADcap(i, 5) = "R2") And (Not DraftTubeSet(1, DI)) Then
                        ReportTekstHasValue = False
                    ElseIf (ADcap(i, 5) = "R3") And (Not DraftTubeSet(2, DI)) Then
                        ReportTekstHasValue = False
                    ElseIf (ADcap(i, 5) = "R4") And (Not DraftTubeSet(3, DI)) Then
                        ReportTekstHasValue = False
                    End If
                Else
                    ReportTekstHasValue = False ' no draft tube possible and no draft tube suppoprt products
                End If
        End Select
    End Function

    ''' <summary>
    ''' Converts a stored number for the report without blanking zero; US output is value times the
    ''' factor in column 0 plus the offset in column 1 of AllDataConversion row i, and the six-zero
    ''' exponent pattern puts six digits in the mantissa, e.g. 15 becomes 150000E-04.
    ''' </summary>
    Public Function StringFromDoubleReport(xs As String, i As Integer) As String 'gives a string from 0.00000 up to 999999.E+02
        Dim xd As Double
        Dim Unit As Integer
        xd = ConvertDbl(xs)
        Unit = 0
        If MetricUnits Then ' convert units for other system SI to US or US to US
            StringFromDoubleReport = Format(xd, "000000E+00")
        Else
            StringFromDoubleReport = Format(xd * AllDataConversion(i, Unit) + AllDataConversion(i, Unit + 1), "000000E+00")
        End If
    End Function
    ''' <summary>
    ''' Same conversion as StringFromDoubleReport, but returns "" for text that is not numeric or
    ''' that converts to zero, e.g. "0.0" or "n/a".
    ''' </summary>
    Public Function StringFromDoubleReportNoZero(xs As String, i As Integer) As String 'gives a string from 0.00000 up to 999999.E+02
        Dim xd As Double
        Dim Unit As Integer
        If Not IsNumeric(xs) Then
            StringFromDoubleReportNoZero = ""
            Exit Function
        ElseIf ConvertDbl(xs) = 0 Then
            StringFromDoubleReportNoZero = ""
            Exit Function
        End If
        ' Column 0 of AllDataConversion holds the factor and column 1 the offset, so the
        ' conversion is linear.
        xd = ConvertDbl(xs)
        Unit = 0
        If (Trim(xs) = "0") Or (Trim(xs) = "") Then
            StringFromDoubleReportNoZero = ""
        ElseIf MetricUnits Then ' convert units for other system SI to US or US to US
            StringFromDoubleReportNoZero = Format(xd, "000000E+00")
        Else
            StringFromDoubleReportNoZero = Format(xd * AllDataConversion(i, Unit) + AllDataConversion(i, Unit + 1), "000000E+00")
        End If
    End Function

    ''' <summary>
    ''' Writes the compact design list: one header row from the list-view column captions, then one
    ''' row per design from DesignList.LVdata.
    ''' </summary>
    Public Sub SaveDesignListFileBasic(FileWriteName As String)
        Dim sw1 As New IO.StreamWriter(FileWriteName)
        Dim i, j As Integer
        Dim tms As String
        Dim xs As String

        ' LVdata rows 0 to DsgnLast - 6 give one row per design column 6 to DsgnLast.
        Dim imax As Integer = DsgnLast - 6
        DesignList.FillLVdata()

        sw1.WriteLine("<!DOCTYPE html>")
        sw1.WriteLine("<html>")
        sw1.WriteLine("<head><style> #main {margin: auto; } </style>")
        sw1.WriteLine("<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">")
        sw1.WriteLine("<meta name=""description"" content=""FenviNo Design List"">")
        sw1.WriteLine("</head>")
        sw1.WriteLine("<body id=""main"" text=""#000000"" bgcolor=""#FFFFFF"" link=""#0000FF"" vlink=""#551A8B"" alink=""#FF0000"" valign=""top"" style=""font-family:'Arial'"">")
        sw1.WriteLine("<p>")
        sw1.WriteLine(RowTekst("FenviNo&trade; Student " & KmVersion & "<br>"))
        sw1.WriteLine(RowTekst("'" & Date.Now & "<br>"))
        sw1.WriteLine(SektionHeader("Design List"))
        sw1.WriteLine(StartTable(19))
        tms = StartRow
        ' Nineteen header cells, matching StartTable(19) and the 17 + 2 data cells written per
        ' row.
        For j = 0 To 18
            tms = tms & "<td><b>" & ClnTxt(AppMain.LVdesignlist.Columns(j).Text) & "</b></td>" & ControlChars.CrLf
        Next j
        tms = tms & EndRow
        sw1.WriteLine(tms)
        For i = 0 To imax ' i = Designs
            tms = StartRow
            ' Columns 0 to 16 pass through DecSep; columns 17 and 18 are appended afterwards
            ' without it.
            For j = 0 To 16
                tms = tms & StartCell & DecSep(ClnTxt(DesignList.LVdata(i, j))) & EndCell
            Next j
            ' The rating replacements run on the row text before the last two cells are added, so
            ' those two cells keep their text as stored.
            tms = tms.Replace("15/10", DecSep("15.0/10"))
            tms = tms.Replace("14/10", DecSep("14.0/10"))
            tms = tms.Replace("13/10", DecSep("13.0/10"))
            tms = tms.Replace("12/10", DecSep("12.0/10"))
            tms = tms.Replace("11/10", DecSep("11.0/10"))
            tms = tms.Replace("10/10", DecSep("10.0/10"))
            tms = tms & StartCell & ClnTxt(DesignList.LVdata(i, 17)) & EndCell ' valid
            tms = tms & StartCell & ClnTxt(DesignList.LVdata(i, 18)) & EndCell ' details
            tms = tms & EndRow
            sw1.WriteLine(tms)
        Next i
        sw1.WriteLine(EndTable)
        sw1.WriteLine("<br>")
        sw1.WriteLine("</body>")
        sw1.WriteLine("</html>")
        sw1.Close()
        sw1.Dispose()
    End Sub
    Public Sub SendDesignListToExcel()
        ' The path is wrapped in quotes so paths with spaces reach Excel as one argument; /r opens
        ' the file read-only.
        Dim xs As String = "cmd.exe /C start excel /r " & Chr(34) & PathFileTemporaryDesignListHTML & Chr(34) ' /r open in read only

        ' The page must be written before the command runs, because the command opens whatever is
        ' at the temporary path.
        SaveDesignListFile(PathFileTemporaryDesignListHTML)

        AppMain.Cursor = Cursors.WaitCursor
        ' The command runs in a hidden window and Shell waits at most 2000 ms for it to end before
        ' the cursor is restored.
        Shell(xs, AppWinStyle.Hide, True, 2000)
        AppMain.Cursor = Cursors.Default

    End Sub
    Public Sub SendDesignListToCalc()
        ' The whole command after /C is wrapped in an extra outer pair of quotes, because cmd
        ' strips the first and last quote when the line starts with one; the program path is
        ' fixed, and --view opens the file in view mode.
        Dim xs As String = "cmd.exe /C " & Chr(34) & Chr(34) & "C:\Program Files\LibreOffice\program\scalc.exe" & Chr(34) & " --view " & Chr(34) & PathFileTemporaryDesignListHTML & Chr(34) & Chr(34)

        SaveDesignListFile(PathFileTemporaryDesignListHTML)

        AppMain.Cursor = Cursors.WaitCursor
        Shell(xs, AppWinStyle.Hide, True, 2000)
        AppMain.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Sets the group order of the detailed table; a new category needs its own slot here and a
    ''' larger NrCategories, or its rows are never written.
    ''' </summary>
    Public Sub SetReportOrder()
        ReportOrder(0) = "A1"
        ReportOrder(1) = "A2"
        ReportOrder(2) = "A3"
        ReportOrder(3) = "A5"
        ReportOrder(4) = "C"
        ReportOrder(5) = "C1"
        ReportOrder(6) = "C2"
        ReportOrder(7) = "D"
        ReportOrder(8) = "D1"
        ReportOrder(9) = "D2"
        ReportOrder(10) = "D3"
        ReportOrder(11) = "E"
        ReportOrder(12) = "E1"
        ReportOrder(13) = "E2"
        ReportOrder(14) = "F0"
        ReportOrder(15) = "F1"
        ReportOrder(16) = "F2"
        ReportOrder(17) = "F3"
        ReportOrder(18) = "F4"
        ReportOrder(19) = "G"
        ReportOrder(20) = "H"
        ReportOrder(21) = "I"
        ReportOrder(22) = "K1"
        ReportOrder(23) = "K2"
        ReportOrder(24) = "K3"
        ReportOrder(25) = "K4"
        ReportOrder(26) = "K5"
        ReportOrder(27) = "K6"
        ReportOrder(28) = "K7"
        ReportOrder(29) = "K8"
        ReportOrder(30) = "L"
        ReportOrder(31) = "L1"
        ReportOrder(32) = "L2"
        ReportOrder(33) = "L3"
        ReportOrder(34) = "L4"
        ReportOrder(35) = "O"
        ReportOrder(36) = "O1"
        ReportOrder(37) = "O2"
        ReportOrder(38) = "O3"
        ReportOrder(39) = "O4"
        ReportOrder(40) = "P"
        ReportOrder(41) = "P0"
        ReportOrder(42) = "P1"
        ReportOrder(43) = "P2"
        ReportOrder(44) = "P3"
        ReportOrder(45) = "P4"
        ReportOrder(46) = "P5"
        ReportOrder(47) = "Q1"
        ReportOrder(48) = "Q2"
        ReportOrder(49) = "Q3"
        ReportOrder(50) = "Q4"
        ReportOrder(51) = "R1"
        ReportOrder(52) = "R2"
        ReportOrder(53) = "R3"
        ReportOrder(54) = "R4"
        ReportOrder(55) = "S"
        ReportOrder(56) = "U"
        ReportOrder(57) = "V"
        ReportOrder(58) = "V1"
        ReportOrder(59) = "W"
        ReportOrder(60) = "X0"
        ReportOrder(61) = "X1"
        ReportOrder(62) = "X2"
        ReportOrder(63) = "X3"
        ReportOrder(64) = "X4"
        ReportOrder(65) = "X5"
        ReportOrder(66) = "X6"
        ReportOrder(67) = "X7"
        ReportOrder(68) = "X8"
        ReportOrder(69) = "Y"
    End Sub
    ''' <summary>
    ''' Derives report rows in AllData from the per-design calculation arrays; a negative i covers
    ''' every design column 6 to DsgnLast, any other value only that one column.
    ''' </summary>
    Public Sub FillAllDataDesignListReport(i As Integer)
        Dim j As Integer
        Dim D1, D2, Dmin, Dmax, Unit As Integer
        If i < 0 Then 'All
            Dmin = 6
            Dmax = DsgnLast
        Else
            Dmin = i
            Dmax = i
        End If

        ' Clearing first means rows set only under a condition do not keep a value from an earlier
        ' run once that condition turns off.
        For D1 = Dmin To Dmax
            For j = 1244 To 1309
                AllData(j, D1) = ""
            Next

            For j = 1315 To 1349
                AllData(j, D1) = ""
            Next
            '
            For j = 1610 To 1628
                AllData(j, D1) = ""
            Next

            ' Runs after the clearing so row 1329, which lies in the cleared range, still gets the
            ' volume.
            AllData(1329, D1) = AllData(1242, D1) ' reactor volume

        Next

        For D1 = Dmin To Dmax
            ' Row 53 is blanked for every vessel style other than Rectangular.
            If VesselStyle(D1) <> "Rectangular" Then AllData(53, D1) = "" ' Baffle option only for rectangular tanks

            ' Drive slot k writes rows 1244+3k to 1246+3k, and with gas dispersion rows 1256+3k to
            ' 1258+3k: drawn power as a percentage of DriveKW, the raw value, and the raw value
            ' times 1.34102209; e.g. 7.5 over 10 gives 75.0.
            If DriveSet(0, D1) Then
                AllData(1244, D1) = Format(100 * PDrawDriveTotalPu(0, D1) / DriveKW(0, D1), "0.0")
                AllData(1245, D1) = CStr(PDrawDriveTotalPu(0, D1))
                AllData(1246, D1) = CStr(1.34102209 * PDrawDriveTotalPu(0, D1))
                If GasDispersion(D1) Then
                    AllData(1256, D1) = Format(100 * PDrawDriveTotalPg(0, D1) / DriveKW(0, D1), "0.0")
                    AllData(1257, D1) = CStr(PDrawDriveTotalPg(0, D1))
                    AllData(1258, D1) = CStr(1.34102209 * PDrawDriveTotalPg(0, D1))
                End If
            End If
            If DriveSet(1, D1) Then
                AllData(1247, D1) = Format(100 * PDrawDriveTotalPu(1, D1) / DriveKW(1, D1), "0.0")
                AllData(1248, D1) = CStr(PDrawDriveTotalPu(1, D1))
                AllData(1249, D1) = CStr(1.34102209 * PDrawDriveTotalPu(1, D1))
                If GasDispersion(D1) Then
                    AllData(1259, D1) = Format(100 * PDrawDriveTotalPg(1, D1) / DriveKW(1, D1), "0.0")
                    AllData(1260, D1) = CStr(PDrawDriveTotalPg(1, D1))
                    AllData(1261, D1) = CStr(1.34102209 * PDrawDriveTotalPg(1, D1))
                End If
            End If
            If DriveSet(2, D1) Then
                AllData(1250, D1) = Format(100 * PDrawDriveTotalPu(2, D1) / DriveKW(2, D1), "0.0")
                AllData(1251, D1) = CStr(PDrawDriveTotalPu(2, D1))
                AllData(1252, D1) = CStr(1.34102209 * PDrawDriveTotalPu(2, D1))
                If GasDispersion(D1) Then
                    AllData(1262, D1) = Format(100 * PDrawDriveTotalPg(2, D1) / DriveKW(2, D1), "0.0")
                    AllData(1263, D1) = CStr(PDrawDriveTotalPg(2, D1))
                    AllData(1264, D1) = CStr(1.34102209 * PDrawDriveTotalPg(2, D1))
                End If
            End If
            If DriveSet(3, D1) Then
                AllData(1253, D1) = Format(100 * PDrawDriveTotalPu(3, D1) / DriveKW(3, D1), "0.0")
                AllData(1254, D1) = CStr(PDrawDriveTotalPu(3, D1))
                AllData(1255, D1) = CStr(1.34102209 * PDrawDriveTotalPu(3, D1))
                If GasDispersion(D1) Then
                    AllData(1265, D1) = Format(100 * PDrawDriveTotalPg(3, D1) / DriveKW(3, D1), "0.0")
                    AllData(1266, D1) = CStr(PDrawDriveTotalPg(3, D1))
                    AllData(1267, D1) = CStr(1.34102209 * PDrawDriveTotalPg(3, D1))
                End If
            End If
            '
            If ImpSet(0, D1) Then AllData(1268, D1) = CStr(ImpShear(0, D1))
            If ImpSet(1, D1) Then AllData(1269, D1) = CStr(ImpShear(1, D1))
            If ImpSet(2, D1) Then AllData(1270, D1) = CStr(ImpShear(2, D1))
            If ImpSet(3, D1) Then AllData(1271, D1) = CStr(ImpShear(3, D1))
            If ImpSet(4, D1) Then AllData(1272, D1) = CStr(ImpShear(4, D1))
            If ImpSet(5, D1) Then AllData(1273, D1) = CStr(ImpShear(5, D1))
            If ImpSet(6, D1) Then AllData(1274, D1) = CStr(ImpShear(6, D1))
            If ImpSet(7, D1) Then AllData(1275, D1) = CStr(ImpShear(7, D1))
            '
            If ImpSet(0, D1) Then AllData(1276, D1) = CStr(ImpVisc(0, D1) * 1000)
            If ImpSet(1, D1) Then AllData(1277, D1) = CStr(ImpVisc(1, D1) * 1000)
            If ImpSet(2, D1) Then AllData(1278, D1) = CStr(ImpVisc(2, D1) * 1000)
            If ImpSet(3, D1) Then AllData(1279, D1) = CStr(ImpVisc(3, D1) * 1000)
            If ImpSet(4, D1) Then AllData(1280, D1) = CStr(ImpVisc(4, D1) * 1000)
            If ImpSet(5, D1) Then AllData(1281, D1) = CStr(ImpVisc(5, D1) * 1000)
            If ImpSet(6, D1) Then AllData(1282, D1) = CStr(ImpVisc(6, D1) * 1000)
            If ImpSet(7, D1) Then AllData(1283, D1) = CStr(ImpVisc(7, D1) * 1000)
            '
            If ImpSet(0, D1) Then AllData(1621, D1) = CStr(TipVmsec(0, D1))
            If ImpSet(1, D1) Then AllData(1622, D1) = CStr(TipVmsec(1, D1))
            If ImpSet(2, D1) Then AllData(1623, D1) = CStr(TipVmsec(2, D1))
            If ImpSet(3, D1) Then AllData(1624, D1) = CStr(TipVmsec(3, D1))
            If ImpSet(4, D1) Then AllData(1625, D1) = CStr(TipVmsec(4, D1))
            If ImpSet(5, D1) Then AllData(1626, D1) = CStr(TipVmsec(5, D1))
            If ImpSet(6, D1) Then AllData(1627, D1) = CStr(TipVmsec(6, D1))
            If ImpSet(7, D1) Then AllData(1628, D1) = CStr(TipVmsec(7, D1))
            '
            If ImpSet(MainImpeller(D1), D1) Then AllData(1620, D1) = CStr(TipVmsec(MainImpeller(D1), D1))

            ' Per-impeller geometry rows are 18 apart: slots 0 to 3 start at 227, 245, 263 and
            ' 281, slots 4 to 7 at 670, 688, 706 and 724.
            If ImpSet(0, D1) Then AllData(227, D1) = CStr(ImpDTforReport(0, D1))
            If ImpSet(1, D1) Then AllData(245, D1) = CStr(ImpDTforReport(1, D1))
            If ImpSet(2, D1) Then AllData(263, D1) = CStr(ImpDTforReport(2, D1))
            If ImpSet(3, D1) Then AllData(281, D1) = CStr(ImpDTforReport(3, D1))
            If ImpSet(4, D1) Then AllData(670, D1) = CStr(ImpDTforReport(4, D1))
            If ImpSet(5, D1) Then AllData(688, D1) = CStr(ImpDTforReport(5, D1))
            If ImpSet(6, D1) Then AllData(706, D1) = CStr(ImpDTforReport(6, D1))
            If ImpSet(7, D1) Then AllData(724, D1) = CStr(ImpDTforReport(7, D1))
            '
            If ImpSet(0, D1) Then AllData(228, D1) = CStr(ImpC1TforReport(0, D1))
            If ImpSet(1, D1) Then AllData(246, D1) = CStr(ImpC1TforReport(1, D1))
            If ImpSet(2, D1) Then AllData(264, D1) = CStr(ImpC1TforReport(2, D1))
            If ImpSet(3, D1) Then AllData(282, D1) = CStr(ImpC1TforReport(3, D1))
            If ImpSet(4, D1) Then AllData(671, D1) = CStr(ImpC1TforReport(4, D1))
            If ImpSet(5, D1) Then AllData(689, D1) = CStr(ImpC1TforReport(5, D1))
            If ImpSet(6, D1) Then AllData(707, D1) = CStr(ImpC1TforReport(6, D1))
            If ImpSet(7, D1) Then AllData(725, D1) = CStr(ImpC1TforReport(7, D1))
            '
            If ImpSet(0, D1) Then AllData(229, D1) = CStr(ImpBWR(0, D1))
            If ImpSet(1, D1) Then AllData(247, D1) = CStr(ImpBWR(1, D1))
            If ImpSet(2, D1) Then AllData(265, D1) = CStr(ImpBWR(2, D1))
            If ImpSet(3, D1) Then AllData(283, D1) = CStr(ImpBWR(3, D1))
            If ImpSet(4, D1) Then AllData(672, D1) = CStr(ImpBWR(4, D1))
            If ImpSet(5, D1) Then AllData(690, D1) = CStr(ImpBWR(5, D1))
            If ImpSet(6, D1) Then AllData(708, D1) = CStr(ImpBWR(6, D1))
            If ImpSet(7, D1) Then AllData(726, D1) = CStr(ImpBWR(7, D1))
            '
            If ImpSet(0, D1) Then AllData(230, D1) = CStr(ImpPD(0, D1))
            If ImpSet(1, D1) Then AllData(248, D1) = CStr(ImpPD(1, D1))
            If ImpSet(2, D1) Then AllData(266, D1) = CStr(ImpPD(2, D1))
            If ImpSet(3, D1) Then AllData(284, D1) = CStr(ImpPD(3, D1))
            If ImpSet(4, D1) Then AllData(673, D1) = CStr(ImpPD(4, D1))
            If ImpSet(5, D1) Then AllData(691, D1) = CStr(ImpPD(5, D1))
            If ImpSet(6, D1) Then AllData(709, D1) = CStr(ImpPD(6, D1))
            If ImpSet(7, D1) Then AllData(727, D1) = CStr(ImpPD(7, D1))

            AllData(1284, D1) = CStr(TotalDrivePowerkW(D1))
            AllData(1285, D1) = CStr(TotalDrivePowerHP(D1))

            AllData(1286, D1) = AllData(551, D1) ' Total volume (m^3 @ page 2)
            AllData(1287, D1) = CStr(1.34102209 * ConvertDbl(AllData(551, D1))) ' Total volume (m^3 @ page 2)
            AllData(1288, D1) = Format((ConvertDbl(AllData(555, D1))), "0.0") ' Depth of insert (m)

            AllData(1293, D1) = AllData(1203, D1)
            AllData(1295, D1) = AllData(554, D1) ' total
            AllData(1297, D1) = AllData(1114, D1)
            AllData(1299, D1) = CStr(TotalFlowRate(D1)) '(m^3/s)
            ' Gassed rows are filled only with gas dispersion and a positive gas flow; otherwise
            ' they stay empty from the clearing above.
            If GasDispersion(D1) And (GasFlowKgs(D1) > 0) Then
                AllData(1289, D1) = AllData(550, D1) ' total volume (with gas)
                AllData(1290, D1) = CStr(1.34102209 * ConvertDbl(AllData(550, D1))) ' total volume (with gas)
                AllData(1291, D1) = Format((ConvertDbl(AllData(555, D1)) * ConvertDbl(AllData(552, D1))), "0.0") ' flowrate (with gas)
                AllData(1292, D1) = AllData(552, D1) ' hydraulic volume
                AllData(1294, D1) = AllData(1201, D1)
                AllData(1296, D1) = AllData(553, D1)
                AllData(1298, D1) = AllData(1115, D1)
                AllData(1300, D1) = CStr(TotalFlowRateGassed(D1))
            End If

            AllData(1301, D1) = AllData(47, D1)
            AllData(1302, D1) = AllData(51, D1)
            AllData(1303, D1) = AllData(69, D1)
            AllData(1304, D1) = AllData(70, D1)
            AllData(1305, D1) = AllData(55, D1)
            AllData(1306, D1) = AllData(58, D1)

            ' SA
            AllData(1307, D1) = SAtoShow(FlowBlendingSA(D1))
            ' Rows 1308 and 1337 are written only when MPhase is positive; otherwise they stay
            ' empty.
            If MPhase(D1) > 0 Then
                AllData(1308, D1) = SAtoShow(MPhase(D1))
                AllData(1337, D1) = MultiphaseNrStars(D1) & "/4 stars"
            End If

            AllData(1309, D1) = AllData(1086, D1)

            AllData(1315, D1) = AllData(538, D1) 'Kinematic viscocity real
            AllData(1316, D1) = AllData(539, D1) 'Kinematic viscocity nominal
            ' The main-impeller rows read the slot given by MainImpeller(D1), so they show that
            ' slot's speed.
            AllData(1317, D1) = CStr(ImpRPS(MainImpeller(D1), D1))
            AllData(1318, D1) = CStr(ImpRPM(MainImpeller(D1), D1))
            AllData(1319, D1) = AllData(540, D1) 'Power number (turbulent)
            AllData(1320, D1) = AllData(545, D1) 'Max power number (laminar)
            AllData(1321, D1) = AllData(541, D1) 'Reynolds number (impeller)
            AllData(1322, D1) = AllData(542, D1) 'LaminarOrTurbulent
            '
            AllData(1323, D1) = CStr(DimImpNq(MainImpeller(D1), D1))
            AllData(1324, D1) = CStr(ImpShear(MainImpeller(D1), D1))
            AllData(1325, D1) = CStr(ImpVisc(MainImpeller(D1), D1) * 1000)
            '
            AllData(1326, D1) = SAtoShowWithTekst(FlowBlendingSA(D1))
            AllData(1327, D1) = TimeString(ConvertDbl(AllData(566, D1))) 'Blend time (cavern)
            AllData(1328, D1) = CavernVolumePctTextString(D1) ' Cavern volume for yield stress fluid

            ' Rows 1090 to 1097 lie outside the cleared ranges, so they are blanked here whenever
            ' the first viscosity model is not Yield Stress.
            If ViscosityModel(0, D1) <> "Yield Stress" Then
                For j = 1090 To 1097
                    AllData(j, D1) = ""
                Next
            Else
                AllData(1328, D1) = CavernVolumePctTextString(D1)
            End If

            ' Drop rows are filled only for a positive drop size.
            If DropSize(D1) > 0 Then
                AllData(1330, D1) = AllData(1079, D1) 'Induced addition of components (drop)
                AllData(1331, D1) = TimeString(ConvertDbl(AllData(1083, D1))) 'Time to produce a sharp concentration gradient
            End If

            AllData(1332, D1) = AllData(1219, D1) 'Enhanced power number
            AllData(1333, D1) = CStr(ConvertDbl(AllData(1219, D1)) / VesselT(0, D1)) 'Enhanced power number to blend time

            ' Residence rows are written only when ContSTR(D1) is set and are explicitly blanked
            ' otherwise.
            If ContSTR(D1) Then
                AllData(1334, D1) = TimeString(ResidenceTime(D1))
                AllData(1335, D1) = CStr(ResidenceTimeOverBlendTime(D1))
            Else
                AllData(1334, D1) = ""
                AllData(1335, D1) = ""
            End If
            AllData(1336, D1) = CStr(Gfactor(D1))
            'New category
            If SolidSuspension(D1) Then
                AllData(1338, D1) = AllData(547, D1)
                AllData(1339, D1) = ""
                AllData(1340, D1) = AllData(598, D1)
                AllData(1341, D1) = AllData(602, D1)
                AllData(1342, D1) = AllData(603, D1)
                AllData(1343, D1) = AllData(549, D1)
                If SdTotalDissolutionTime(D1) > 0 Then
                    AllData(1344, D1) = TimeString(SdTotalDissolutionTime(D1))
                    AllData(1345, D1) = AllData(1210, D1)
                End If
            End If
            If GasDispersion(D1) And (GasFlowKgs(D1) > 0) Then
                AllData(1346, D1) = AllData(614, D1)
                AllData(1347, D1) = ""
                ' Stored as a percentage so ReportTekst, which has its own case for row 1348,
                ' shows it with one decimal, e.g. 0.125 becomes 12.5 and prints as 12.5%.
                AllData(1348, D1) = CStr(100 * ConvertDbl(AllData(617, D1)))
                AllData(1349, D1) = Format(GasDispKlaProcessFluidCond(D1), "0.0000")
                AllData(1611, D1) = AllData(550, D1)
                AllData(1615, D1) = CStr(TotalFlowRateGassed(D1)) 'Total volumetric flow gassed
                ' Rows 1616 and 1617 scale row 1300 by 60 and 3600; row 1300 is set above under
                ' the same condition, so this order must be kept.
                AllData(1616, D1) = CStr(ConvertDbl(AllData(1300, D1)) * 60)
                AllData(1617, D1) = CStr(ConvertDbl(AllData(1300, D1)) * 3600)
                AllData(1619, D1) = TPMgassedString(D1)
            End If

            AllData(1610, D1) = AllData(551, D1) 'Total volume (m^3 @ page 2)
            AllData(1612, D1) = CStr(TotalFlowRate(D1))

            ' Rows 1613 and 1614 scale row 1299 by 60 and 3600, and rely on 1299 already having
            ' been set in this pass.
            AllData(1613, D1) = CStr(ConvertDbl(AllData(1299, D1)) * 60)
            AllData(1614, D1) = CStr(ConvertDbl(AllData(1299, D1)) * 3600)
            AllData(1618, D1) = TPMstring(D1)

            ' For a yield-stress fluid whose cavern is under 100 percent, results filled above are
            ' blanked again and row 1326 is set to "0/10 (None)"; this block must stay last so its
            ' overwrites win.
            If (ViscosityModel(0, D1) = "Yield Stress") And (CavernVolumePct(D1) < 100) Then
                AllData(544, D1) = "" ' Vel grad cavern
                AllData(1346, D1) = ""
                AllData(1338, D1) = ""
                AllData(1307, D1) = ""
                AllData(1326, D1) = "0/10 (None)"
                AllData(1077, D1) = ""
                AllData(1337, D1) = ""
                AllData(1308, D1) = ""
                AllData(1618, D1) = ""
                AllData(1619, D1) = ""
                AllData(1197, D1) = ""
                AllData(1198, D1) = ""
                AllData(1630, D1) = ""
                AllData(1631, D1) = ""
                AllData(1632, D1) = ""
            End If
        Next D1

    End Sub

End Module
#Enable Warning BC42016 ' Conversie van 'String' naar 'Integer'.
