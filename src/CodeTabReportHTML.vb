' Turns values from the shared AllData store and from per-impeller and per-drive calculations into
' display strings and HTML fragments for a report. The value functions take an impeller or drive
' index i and a data index DI, return an empty string when that item is not set, and switch to US
' units when MetricUnits is False. FillImpNameTable and FillHTRtable fill the module arrays ImpN
' and HTRtable. StartTable and the RowTekst overloads build table markup from StartRow, StartCell,
' EndCell and EndRow. Every text cell except one passes through ClnTxt, which converts Unicode
' sub- and superscripts and symbols into HTML tags and entities.
Partial Module CodeTabReport
    ''' <summary>
    ''' Rounds the AllData value to three significant figures by formatting it as "0.00E+00" and
    ''' parsing it back before the display formatting. For example, 0.012345 becomes "1.23E-02" and
    ''' then 0.0123.
    ''' </summary>
    Public Function BPF(i As Integer, DI As Integer) As String
        'bodem pitch factor (-)
        BPF = DecSep(PFNNoZero(ConvertDbl(Format(ConvertDbl(AllData(2063 + i, DI)), "0.00E+00"))))
    End Function
    ''' <summary>
    ''' Uses the same three-significant-figure round trip as BPF on a block that starts 8 rows
    ''' later. With i from 0 to 7, as in FillImpNameTable, the blocks at 2063, 2071 and 2079 do not
    ''' overlap.
    ''' </summary>
    Public Function BPFCS(i As Integer, DI As Integer) As String
        'center shaft bodem pitch factor (-)
        BPFCS = DecSep(PFNNoZero(ConvertDbl(Format(ConvertDbl(AllData(2071 + i, DI)), "0.00E+00"))))
    End Function
    ''' <summary>
    ''' Unlike BPF and BPFCS, this value is not rounded to three significant figures first.
    ''' </summary>
    Public Function ProxD(i As Integer, DI As Integer) As String
        'proximity factor distance (-)
        ProxD = DecSep(PFNNoZero(ConvertDbl(AllData(2079 + i, DI))))
    End Function
    Public Function TotHF(i As Integer, DI As Integer) As String
        ' Or does not short-circuit, so ImpSet is evaluated even when the submerged count already
        ' makes the cell blank.
        If ImpCountSubmergedAD(i, DI) <= 0 Or Not ImpSet(i, DI) Then
            TotHF = ""
        Else
            Dim HF As Double
            ' The total force is the per-impeller force times the number of submerged impellers.
            ' For example, 100 per impeller times 2 gives 200, and the US branch turns that into
            ' about 44.96.
            HF = HydraulicForcePerImpellerAD(i, DI) * ImpCountSubmergedAD(i, DI)
            If Not MetricUnits Then
                HF = HF * 0.224809 'lbs
            End If
            TotHF = DecSep(PFNNoZero(HF))
        End If
    End Function
    ''' <summary>
    ''' Divides the impeller's total bending moment by the total hydraulic force computed as in
    ''' TotHF, which gives a length. The result is blank when the impeller is not set or not
    ''' submerged.
    ''' </summary>
    Public Function HFLength(i As Integer, DI As Integer) As String
        If ImpCountSubmergedAD(i, DI) <= 0 Or Not ImpSet(i, DI) Then
            HFLength = ""
        Else
            Dim HF As Double = HydraulicForcePerImpellerAD(i, DI) * ImpCountSubmergedAD(i, DI)
            Dim BM As Double = ImpellerBendingMomentTotalAD(i, DI)
            ' This guard keeps the division below from producing an infinite or undefined Double
            ' when the force is zero.
            If HF = 0 Then
                HFLength = ""
            Else
                HF = BM / HF
                If Not MetricUnits Then
                    ' Dividing by 0.0254 converts metres to inches. For example, BM 300 and HF 200
                    ' give 1.5, which shows as about 59.06.
                    HF = HF / 0.0254
                End If
                HFLength = DecSep(PFNNoZero(HF))
            End If
        End If
    End Function
    ''' <summary>
    ''' Fills all 8 rows of ImpN. Column 0 holds the impeller style and column 1 the name with any
    ''' "⁰" removed. Rows of unset impellers are blanked so that names from a previous DI do not
    ''' remain.
    ''' </summary>
    Public Sub FillImpNameTable(DI As Integer)
        For i As Integer = 0 To 7
            If ImpSet(i, DI) Then
                ImpN(i, 0) = ImpellerStyleAD(i, DI)
                ImpN(i, 1) = ImpName(i, DI).Replace("⁰", "")
            Else
                ImpN(i, 0) = ""
                ImpN(i, 1) = ""
            End If
        Next
    End Sub
    ''' <summary>
    ''' Layout of HTRtable: column 0 holds labels, column 1 ungassed values, column 2 gassed values
    ''' and column 3 units. Rows 0–5 are the wall, 6–11 the bottom, 12–17 the internals and 18–28
    ''' temperatures and viscosities. Rows 29–31 hold the wall, bottom and internals fouling
    ''' resistances.
    ''' </summary>
    Public Sub FillHTRtable(DI As Integer)
        'fill table
        Dim unitfactor As Double = 5.678263
        If MetricUnits Then 'SI
            unitfactor = 1
        End If
        Dim i, j As Integer
        ' Every cell is cleared first because each section below is filled only when its AllData
        ' flag is nonzero. Without this, values from a previous call would stay in skipped
        ' sections.
        For i = 0 To 31
            For j = 0 To 3
                HTRtable(i, j) = ""
            Next
        Next

        HTRtable(0, 0) = ""
        HTRtable(1, 0) = "<b>Wall Total HT Coefficient</b>"
        HTRtable(2, 0) = "<b>Wall Total HT Resistance</b>"
        HTRtable(3, 0) = "Wall Film HT Resistance"
        HTRtable(4, 0) = "Wall Material HT Resistance"
        HTRtable(29, 0) = "Wall Fouling HT Resistance"
        HTRtable(5, 0) = "Wall Jacket Side HT Resistance"
        HTRtable(6, 0) = ""
        HTRtable(7, 0) = "<b>Bottom Total HT Coefficient</b>"
        HTRtable(8, 0) = "<b>Bottom Total HT Resistance</b>"
        HTRtable(9, 0) = "Bottom Film HT Resistance"
        HTRtable(10, 0) = "Bottom Material HT Resistance"
        HTRtable(30, 0) = "Bottom Fouling HT Resistance"
        HTRtable(11, 0) = "Bottom Jacket Side HT Resistance"
        HTRtable(12, 0) = ""
        HTRtable(13, 0) = "<b>Internals Total HT Coefficient</b>"
        HTRtable(14, 0) = "<b>Internals Total HT Resistance</b>"
        HTRtable(15, 0) = "Internals Film HT Resistance"
        HTRtable(16, 0) = "Internals Material HT Resistance"
        HTRtable(31, 0) = "Internals Fouling HT Resistance"
        HTRtable(17, 0) = "Internals Inside HT Resistance"

        HTRtable(18, 0) = "Process Temperature"
        HTRtable(19, 0) = "Effective Viscosity"
        HTRtable(20, 0) = "Wall HT Fluid Temperature"
        HTRtable(21, 0) = "Wall Temperature"
        HTRtable(22, 0) = "Wall Viscosity"
        HTRtable(23, 0) = "Bottom HT Fluid Temperature"
        HTRtable(24, 0) = "Bottom Temperature"
        HTRtable(25, 0) = "Bottom Viscosity"
        HTRtable(26, 0) = "Internals HT Fluid Temperature"
        HTRtable(27, 0) = "Internals Temperature"
        HTRtable(28, 0) = "Internals Viscosity"

        ' The process temperature and the wall, bottom and internals temperature and viscosity
        ' cells read column 1 of AllData, whatever DI is. The viscosity is multiplied by 1000 to
        ' match the mPa.s or cP unit label, and unitfactor is not applied to it.
        HTRtable(18, 1) = AllData(65, 1)
        HTRtable(19, 1) = DecSep(PFN(1000 * EffectiveViscosity(DI)))

        HTRtable(0, 1) = "<b>Ungassed</b>"
        ' The wall section is filled only when AllData(628, DI) is nonzero. Otherwise its value
        ' cells stay blank under the "Ungassed" heading.
        If ConvertDbl(AllData(628, DI)) <> 0 Then
            HTRtable(3, 1) = DecSep(PFNnoZeroE3(unitfactor * ThrmResFilmWall(DI)))
            HTRtable(4, 1) = DecSep(PFNnoZeroE3(unitfactor * ThrmResWallMaterial(DI)))
            HTRtable(5, 1) = DecSep(PFNnoZeroE3(unitfactor * HeatWallExtResistance(DI)))
            ' The total resistance is first stored in the string cell as a number. The next line
            ' takes its reciprocal as the coefficient, and then the cell is overwritten with its
            ' formatted text. The reciprocal must come before that reformat. For example, 0.002
            ' gives a coefficient of 500 in SI. In US units it becomes 0.011357, which gives about
            ' 88.05.
            HTRtable(2, 1) = unitfactor * ThrmResTotalWall(DI)
            HTRtable(1, 1) = DecSep(PFNnoZeroE3(1 / HTRtable(2, 1)))
            HTRtable(2, 1) = DecSep(PFNnoZeroE3(ConvertDbl(HTRtable(2, 1))))
            HTRtable(20, 1) = AllData(182, 1)
            HTRtable(21, 1) = AllData(1098, 1)
            HTRtable(22, 1) = AllData(1101, 1)
            HTRtable(29, 1) = DecSep(PFNnoZeroE3(unitfactor * ThrmFoulingResWallJacket(DI)))
        End If

        HTRtable(6, 1) = "<b>Ungassed</b>"
        ' The bottom section follows the same store, take the reciprocal and reformat sequence as
        ' the wall section, gated on AllData(629, DI).
        If ConvertDbl(AllData(629, DI)) <> 0 Then
            HTRtable(9, 1) = DecSep(PFNnoZeroE3(unitfactor * ThrmResFilmBottom(DI)))
            HTRtable(10, 1) = DecSep(PFNnoZeroE3(unitfactor * ThrmResBottomMaterial(DI)))
            HTRtable(11, 1) = DecSep(PFNnoZeroE3(unitfactor * HeatBottomExtResistance(DI)))
            HTRtable(8, 1) = unitfactor * ThrmResTotalBottom(DI)
            HTRtable(7, 1) = DecSep(PFNnoZeroE3(1 / HTRtable(8, 1)))
            HTRtable(8, 1) = DecSep(PFNnoZeroE3(ConvertDbl(HTRtable(8, 1))))
            HTRtable(23, 1) = AllData(188, 1)
            HTRtable(24, 1) = AllData(1099, 1)
            HTRtable(25, 1) = AllData(1102, 1)
            HTRtable(30, 1) = DecSep(PFNnoZeroE3(unitfactor * ThrmFoulingResBottomJacket(DI)))
        End If

        HTRtable(12, 1) = "<b>Ungassed</b>"
        ' The internals section follows the same sequence again, gated on AllData(630, DI).
        If ConvertDbl(AllData(630, DI)) <> 0 Then 'has internals area in ungassed condition

            HTRtable(15, 1) = DecSep(PFNnoZeroE3(unitfactor * ThrmResFilmInternals(DI)))
            HTRtable(16, 1) = DecSep(PFNnoZeroE3(unitfactor * ThrmResInternalsMaterial(DI)))
            HTRtable(17, 1) = DecSep(PFNnoZeroE3(unitfactor * HeatTubeExtResistance(DI)))
            HTRtable(14, 1) = unitfactor * ThrmResTotalInternals(DI)
            HTRtable(13, 1) = DecSep(PFNnoZeroE3(1 / HTRtable(14, 1)))
            HTRtable(14, 1) = DecSep(PFNnoZeroE3(ConvertDbl(HTRtable(14, 1))))
            HTRtable(26, 1) = AllData(200, 1)
            HTRtable(27, 1) = AllData(1100, 1)
            HTRtable(28, 1) = AllData(1103, 1)
            HTRtable(31, 1) = DecSep(PFNnoZeroE3(unitfactor * ThrmFoulingResCoils(DI)))

        End If

        ' Gassed sections compute only a new film resistance and total. The material, jacket-side
        ' or inside, and fouling resistances are copied as text from the ungassed column. If the
        ' matching ungassed section was skipped, these copies are empty.
        HTRtable(0, 2) = "<b>Gassed</b>"
        If ConvertDbl(AllData(641, DI)) <> 0 Then
            HTRtable(3, 2) = DecSep(PFNnoZeroE3(unitfactor * ThrmResFilmWallGassed(DI)))
            HTRtable(4, 2) = HTRtable(4, 1)
            HTRtable(5, 2) = HTRtable(5, 1)
            HTRtable(2, 2) = unitfactor * ThrmResTotalWallGassed(DI)
            HTRtable(1, 2) = DecSep(PFNnoZeroE3(1 / HTRtable(2, 2)))
            HTRtable(2, 2) = DecSep(PFNnoZeroE3(ConvertDbl(HTRtable(2, 2))))
            HTRtable(29, 2) = HTRtable(29, 1)
        End If

        HTRtable(6, 2) = "<b>Gassed</b>"
        If ConvertDbl(AllData(642, DI)) <> 0 Then
            HTRtable(9, 2) = DecSep(PFNnoZeroE3(unitfactor * ThrmResFilmBottomGassed(DI)))
            HTRtable(10, 2) = HTRtable(10, 1)
            HTRtable(11, 2) = HTRtable(11, 1)
            HTRtable(8, 2) = unitfactor * ThrmResTotalBottomGassed(DI)
            HTRtable(7, 2) = DecSep(PFNnoZeroE3(1 / HTRtable(8, 2)))
            HTRtable(8, 2) = DecSep(PFNnoZeroE3(ConvertDbl(HTRtable(8, 2))))
            HTRtable(30, 2) = HTRtable(30, 1)
        End If

        HTRtable(12, 2) = "<b>Gassed</b>"
        If ConvertDbl(AllData(643, DI)) <> 0 Then
            HTRtable(15, 2) = DecSep(PFNnoZeroE3(unitfactor * ThrmResFilmInternalsGassed(DI)))
            HTRtable(16, 2) = HTRtable(16, 1)
            HTRtable(17, 2) = HTRtable(17, 1)
            HTRtable(14, 2) = unitfactor * ThrmResTotalInternalsGassed(DI)
            HTRtable(13, 2) = DecSep(PFNnoZeroE3(1 / HTRtable(14, 2)))
            HTRtable(14, 2) = DecSep(PFNnoZeroE3(ConvertDbl(HTRtable(14, 2))))
            HTRtable(31, 2) = HTRtable(31, 1)
        End If

        ' The unit labels depend only on MetricUnits, so they appear even for sections whose
        ' values were left blank.
        If MetricUnits Then
            HTRtable(0, 3) = ""
            HTRtable(1, 3) = "(J/m²s°C)"
            HTRtable(2, 3) = "(m²s°C/J)"
            HTRtable(3, 3) = "(m²s°C/J)"
            HTRtable(4, 3) = "(m²s°C/J)"
            HTRtable(5, 3) = "(m²s°C/J)"
            HTRtable(6, 3) = ""
            HTRtable(7, 3) = "(J/m²s°C)"
            HTRtable(8, 3) = "(m²s°C/J)"
            HTRtable(9, 3) = "(m²s°C/J)"
            HTRtable(10, 3) = "(m²s°C/J)"
            HTRtable(11, 3) = "(m²s°C/J)"
            HTRtable(12, 3) = ""
            HTRtable(13, 3) = "(J/m²s°C)"
            HTRtable(14, 3) = "(m²s°C/J)"
            HTRtable(15, 3) = "(m²s°C/J)"
            HTRtable(16, 3) = "(m²s°C/J)"
            HTRtable(17, 3) = "(m²s°C/J)"
            HTRtable(18, 3) = "(°C)"
            HTRtable(19, 3) = "(mPa.s)"
            HTRtable(20, 3) = "(°C)"
            HTRtable(21, 3) = "(°C)"
            HTRtable(22, 3) = "(mPa.s)"
            HTRtable(23, 3) = "(°C)"
            HTRtable(24, 3) = "(°C)"
            HTRtable(25, 3) = "(mPa.s)"
            HTRtable(26, 3) = "(°C)"
            HTRtable(27, 3) = "(°C)"
            HTRtable(28, 3) = "(mPa.s)"
        Else
            HTRtable(0, 3) = ""
            HTRtable(1, 3) = "(BTU/ft²hr°F)"
            HTRtable(2, 3) = "(ft²hr°F/BTU)"
            HTRtable(3, 3) = "(ft²hr°F/BTU)"
            HTRtable(4, 3) = "(ft²hr°F/BTU)"
            HTRtable(5, 3) = "(ft²hr°F/BTU)"
            HTRtable(6, 3) = ""
            HTRtable(7, 3) = "(BTU/ft²hr°F)"
            HTRtable(8, 3) = "(ft²hr°F/BTU)"
            HTRtable(9, 3) = "(ft²hr°F/BTU)"
            HTRtable(10, 3) = "(ft²hr°F/BTU)"
            HTRtable(11, 3) = "(ft²hr°F/BTU)"
            HTRtable(12, 3) = ""
            HTRtable(13, 3) = "(BTU/ft²hr°F)"
            HTRtable(14, 3) = "(ft²hr°F/BTU)"
            HTRtable(15, 3) = "(ft²hr°F/BTU)"
            HTRtable(16, 3) = "(ft²hr°F/BTU)"
            HTRtable(17, 3) = "(ft²hr°F/BTU)"
            HTRtable(18, 3) = "(°F)"
            HTRtable(19, 3) = "(cP)"
            HTRtable(20, 3) = "(°F)"
            HTRtable(21, 3) = "(°F)"
            HTRtable(22, 3) = "(cP)"
            HTRtable(23, 3) = "(°F)"
            HTRtable(24, 3) = "(°F)"
            HTRtable(25, 3) = "(cP)"
            HTRtable(26, 3) = "(°F)"
            HTRtable(27, 3) = "(°F)"
            HTRtable(28, 3) = "(cP)"
        End If
    End Sub
    ''' <summary>
    ''' Maps the check or cross character stored in AllData(1086, DI) to an HTML numeric entity. Any
    ''' other content, including empty, gives an empty string.
    ''' </summary>
    Public Function DesignCheckHTMLcode(DI As Integer) As String
        Dim tekst As String = AllData(1086, DI)
        Select Case tekst
            Case "✔" : Return "&#10004;"
            Case "✘" : Return "&#x2718;"
            Case Else : Return ""
        End Select
    End Function
    ''' <summary>
    ''' Trims the text and then converts symbols to HTML. The order of the Replace calls matters:
    ''' compound patterns must come before the single characters they contain. For example, "⁻¹ᐟ²"
    ''' has to become &lt;sup&gt;-1/2&lt;/sup&gt; before "¹" and "²" would each be wrapped
    ''' separately. "kₗa" must precede "ₗ", "P₉" must precede "₉", and "ⱼₛ₉" must precede "ⱼₛ".
    ''' </summary>
    Public Function ClnTxt(Tekst As String) As String
        Dim tmp As String = Trim(Tekst)
        If tmp = "" Then
            tmp = "&nbsp;" 'empty string does not display in the table, so replace with non break space when no text expected
        Else

            ' The no-break space character is turned into its entity so that it survives in the
            ' HTML output.
            tmp = tmp.Replace(ChrW(&HA0), "&nbsp;")
            tmp = tmp.Replace("⁻¹ᐟ²", "<sup>-1/2</sup>")
            tmp = tmp.Replace("¹ᐟ²", "<sup>1/2</sup>")
            tmp = tmp.Replace("kₗa", "k<Sub>l</Sub>a")
            tmp = tmp.Replace("P₉", "P<Sub>g</Sub>")
            tmp = tmp.Replace("Pᵤ", "P<Sub>u</Sub>")
            tmp = tmp.Replace("ⱼₛ₉", "<Sub>jsg</Sub>")
            tmp = tmp.Replace("ⱼₛ", "<Sub>js</Sub>")
            tmp = tmp.Replace("Flᵤ", "Fl<Sub>u</Sub>")
            tmp = tmp.Replace("Fl₉", "Fl<Sub>g</Sub>")
            tmp = tmp.Replace("Cₚ/Cᵥ", "C<Sub>p</Sub>/C<Sub>v</Sub>")
            tmp = tmp.Replace("≈", "&asymp;")
            ' Single superscript digits are handled after every compound pattern that contains
            ' them. For example, "m²" becomes "m<sup>2</sup>".
            tmp = tmp.Replace("¹", "<sup>1</sup>")
            tmp = tmp.Replace("²", "<sup>2</sup>")
            tmp = tmp.Replace("³", "<sup>3</sup>")
            tmp = tmp.Replace("⁴", "<sup>4</sup>")
            tmp = tmp.Replace("°", "&deg;")
            tmp = tmp.Replace("√", "&radic;")
            tmp = tmp.Replace("✔", "&#x2714;")
            tmp = tmp.Replace("✘", "&#x2718;")
            tmp = tmp.Replace("∝", "&prop;")
            ' Single subscript characters come after the compound patterns above that contain
            ' them, such as "Pᵤ", "Flᵤ" and "P₉".
            tmp = tmp.Replace("ᵤ", "<Sub>u</Sub>")
            tmp = tmp.Replace("₀", "<Sub>0</Sub>")
            tmp = tmp.Replace("₁", "<Sub>1</Sub>")
            tmp = tmp.Replace("₂", "<Sub>2</Sub>")
            tmp = tmp.Replace("₃", "<Sub>3</Sub>")
            tmp = tmp.Replace("₄", "<Sub>4</Sub>")
            tmp = tmp.Replace("₅", "<Sub>5</Sub>")
            tmp = tmp.Replace("₆", "<Sub>6</Sub>")
            tmp = tmp.Replace("₇", "<Sub>7</Sub>")
            tmp = tmp.Replace("₈", "<Sub>8</Sub>")
            tmp = tmp.Replace("₉", "<sub>9</sub>")
            tmp = tmp.Replace("ₗ", "<sub>l</sub>")
            tmp = tmp.Replace("🛈", "&#9432;")
        End If
        Return tmp
    End Function

    ''' <summary>
    ''' Returns only the opening table tag with a light-gray 1px border at full width. The caller
    ''' must add rows and close the table.
    ''' </summary>
    Public Function StartTable(NrColumns As Integer) As String

        StartTable = vbCrLf & "<table COLS=" & NrColumns & " WIDTH=""100%"" border=""1px""" & " bordercolor=""lightgray"">"

    End Function
    ''' <summary>
    ''' Same opening tag as StartTable, but with border 0 and no border colour.
    ''' </summary>
    Public Function StartTableNoBorder(NrColumns As Integer) As String
        StartTableNoBorder = vbCrLf & "<table COLS=" & NrColumns & " WIDTH=""100%"" border=""0""" & ">"
    End Function

    ''' <summary>
    ''' Adds one col element after the opening tag, so the first column gets FirstWidth percent of
    ''' the table width.
    ''' </summary>
    Public Function StartTable(NrColumns As Integer, FirstWidth As Integer) As String
        Dim string1 As String = vbCrLf & "<table COLS=" & NrColumns & " WIDTH=""100%"" border=""1px""" & " bordercolor=""lightgray"">"
        string1 &= "<col style=""width:" & FirstWidth & "%"">"
        Return string1
    End Function

    ''' <summary>
    ''' Adds two col elements, setting the first two column widths in percent. Any remaining columns
    ''' share what is left.
    ''' </summary>
    Public Function StartTable(NrColumns As Integer, FirstWidth As Integer, SecondWidth As Integer) As String
        Dim string1 As String = vbCrLf & "<table COLS=" & NrColumns & " WIDTH=""100%"" border=""1px""" & " bordercolor=""lightgray"">"
        string1 &= "<col style=""width:" & FirstWidth & "%"">" & "<col style=""width:" & SecondWidth & "%"">"
        Return string1
    End Function

    ''' <summary>
    ''' The heading text goes through ClnTxt, so an empty title renders as "&amp;nbsp;".
    ''' </summary>
    Public Function SektionHeader(tekst1 As String) As String
        Return "<h2>" & ClnTxt(tekst1) & "</h2>"
    End Function
    ''' <summary>
    ''' Builds a one-cell row. This and the other text-only RowTekst overloads pass every argument
    ''' through ClnTxt, so empty arguments still give visible, non-collapsing cells.
    ''' </summary>
    Public Function RowTekst(tekst1 As String) As String
        Return StartRow & StartCell & ClnTxt(tekst1) & EndCell &
            EndRow
    End Function

    Public Function RowTekst(ADindeks As Integer, CaptionMetric As String, UnitMetric As String, CaptionUS As String, UnitUS As String) As String
        ' The value cell comes straight from column 1 of AllData without ClnTxt. It is not
        ' trimmed, its symbols are not converted, and an empty value is not replaced by "&nbsp;".
        Dim string1 As String = StartRow
        ' Only the caption and unit change with MetricUnits. The same AllData cell supplies the
        ' value in both branches.
        If MetricUnits Then
            string1 &= StartCell & ClnTxt(CaptionMetric) & EndCell
            string1 &= StartCell & AllData(ADindeks, 1) & EndCell
            string1 &= StartCell & ClnTxt(UnitMetric) & EndCell

        Else
            string1 &= StartCell & ClnTxt(CaptionUS) & EndCell
            string1 &= StartCell & AllData(ADindeks, 1) & EndCell
            string1 &= StartCell & ClnTxt(UnitUS) & EndCell
        End If
        string1 &= EndRow
        Return string1
    End Function

    ''' <summary>
    ''' Two-cell row, with each argument cleaned by ClnTxt.
    ''' </summary>
    Public Function RowTekst(tekst1 As String, tekst2 As String) As String
        Return StartRow & StartCell & ClnTxt(tekst1) & EndCell &
            StartCell & ClnTxt(tekst2) & EndCell &
            EndRow
    End Function

    ''' <summary>
    ''' Three-cell row, with each argument cleaned by ClnTxt.
    ''' </summary>
    Public Function RowTekst(tekst1 As String, tekst2 As String, tekst3 As String) As String
        Return StartRow & StartCell & ClnTxt(tekst1) & EndCell &
            StartCell & ClnTxt(tekst2) & EndCell &
            StartCell & ClnTxt(tekst3) & EndCell &
            EndRow
    End Function

    ''' <summary>
    ''' Four-cell row, with each argument cleaned by ClnTxt.
    ''' </summary>
    Public Function RowTekst(tekst1 As String, tekst2 As String, tekst3 As String, tekst4 As String) As String
        Return StartRow & StartCell & ClnTxt(tekst1) & EndCell &
            StartCell & ClnTxt(tekst2) & EndCell &
            StartCell & ClnTxt(tekst3) & EndCell &
            StartCell & ClnTxt(tekst4) & EndCell &
            EndRow
    End Function

    ''' <summary>
    ''' Five-cell row, with each argument cleaned by ClnTxt.
    ''' </summary>
    Public Function RowTekst(tekst1 As String, tekst2 As String, tekst3 As String, tekst4 As String, tekst5 As String) As String
        Return StartRow & StartCell & ClnTxt(tekst1) & EndCell &
            StartCell & ClnTxt(tekst2) & EndCell &
            StartCell & ClnTxt(tekst3) & EndCell &
            StartCell & ClnTxt(tekst4) & EndCell &
            StartCell & ClnTxt(tekst5) & EndCell &
            EndRow
    End Function

    ''' <summary>
    ''' Nine-cell row. The cell count must match the table's column count for the rows to line up.
    ''' </summary>
    Public Function RowTekst(tekst1 As String, tekst2 As String, tekst3 As String, tekst4 As String, tekst5 As String, tekst6 As String, tekst7 As String, tekst8 As String, tekst9 As String) As String
        Return StartRow &
            StartCell & ClnTxt(tekst1) & EndCell &
            StartCell & ClnTxt(tekst2) & EndCell &
            StartCell & ClnTxt(tekst3) & EndCell &
            StartCell & ClnTxt(tekst4) & EndCell &
            StartCell & ClnTxt(tekst5) & EndCell &
            StartCell & ClnTxt(tekst6) & EndCell &
            StartCell & ClnTxt(tekst7) & EndCell &
            StartCell & ClnTxt(tekst8) & EndCell &
            StartCell & ClnTxt(tekst9) & EndCell &
            EndRow
    End Function
    ''' <summary>
    ''' Ten-cell row, otherwise the same as the nine-cell overload.
    ''' </summary>
    Public Function RowTekst(tekst1 As String, tekst2 As String, tekst3 As String, tekst4 As String, tekst5 As String, tekst6 As String, tekst7 As String, tekst8 As String, tekst9 As String, tekst10 As String) As String
        Return StartRow &
            StartCell & ClnTxt(tekst1) & EndCell &
            StartCell & ClnTxt(tekst2) & EndCell &
            StartCell & ClnTxt(tekst3) & EndCell &
            StartCell & ClnTxt(tekst4) & EndCell &
            StartCell & ClnTxt(tekst5) & EndCell &
            StartCell & ClnTxt(tekst6) & EndCell &
            StartCell & ClnTxt(tekst7) & EndCell &
            StartCell & ClnTxt(tekst8) & EndCell &
            StartCell & ClnTxt(tekst9) & EndCell &
            StartCell & ClnTxt(tekst10) & EndCell &
            EndRow
    End Function
    ''' <summary>
    ''' Returns the check-mark entity only for True and a blank for False.
    ''' </summary>
    Public Function CM(waar As Boolean) As String
        If waar = True Then
            Return "&#10004;"
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' The inverse of CM: it returns the cross entity only for False.
    ''' </summary>
    Public Function XM(waar As Boolean) As String
        If waar = True Then
            Return ""
        Else
            Return "&#x2717;"
        End If
    End Function
    ''' <summary>
    ''' Always returns a mark: a check for True and a cross for False.
    ''' </summary>
    Public Function CMXM(waar As Boolean) As String
        If waar = True Then
            Return "&#10004;"
        Else
            Return "&#x2717;"
        End If
    End Function

    ''' <summary>
    ''' Tip speed is revolutions per second of the connected drive times π times the impeller
    ''' diameter. The result is rounded to three significant figures after any unit conversion. For
    ''' example, 2 rev/s and 0.5 m give 3.14159, which shows as 3.14.
    ''' </summary>
    Public Function TipV(i As Integer, DI As Integer) As String
        If ImpSet(i, DI) Then
            If MetricUnits Then
                TipV = PFNNoZero(ConvertDbl(Format(DriveRPS(ImpConnectedDrive(i, DI), DI) * Math.PI * ImpD(i, DI), "0.00E+00")))
            Else
                ' 196.850393700787 is 60 s/min divided by 0.3048 m/ft, turning m/s into ft/min.
                ' The example above becomes 618.42, which rounds to "6.18E+02" and then 618.
                TipV = PFNNoZero(ConvertDbl(Format(DriveRPS(ImpConnectedDrive(i, DI), DI) * Math.PI * ImpD(i, DI) * 196.850393700787, "0.00E+00"))) 'ft/min
            End If
        Else
            TipV = ""
        End If
    End Function
    ''' <summary>
    ''' Gives the same rounded metric tip speed as TipV, but as a Double. It ignores MetricUnits and
    ''' returns 0 instead of blank for an unset impeller.
    ''' </summary>
    Public Function TipVmsec(i As Integer, DI As Integer) As Double
        If ImpSet(i, DI) Then
            TipVmsec = ConvertDbl(Format(DriveRPS(ImpConnectedDrive(i, DI), DI) * Math.PI * ImpD(i, DI), "0.00E+00"))
        Else
            TipVmsec = 0
        End If
    End Function
    ''' <summary>
    ''' Shows the CalcAll shear value as calculated, with no unit conversion and no DecSep.
    ''' </summary>
    Public Function Shear(i As Integer, DI As Integer) As String
        If ImpSet(i, DI) Then
            Shear = PFNNoZero(CalcAll.ImpShear(i, DI))
        Else
            Shear = ""
        End If
    End Function

    ''' <summary>
    ''' Metric output is the stored diameter. The US branch divides by 0.0254 to convert metres to
    ''' inches, for example 0.5 to about 19.69.
    ''' </summary>
    Public Function Dia(i As Integer, DI As Integer) As String
        If ImpSet(i, DI) Then
            If MetricUnits Then
                Dia = PFNNoZero(ImpD(i, DI))
            Else
                Dia = PFNNoZero(ImpD(i, DI) / 0.0254) 'INCH
            End If
        Else
            Dia = ""
        End If
    End Function
    ''' <summary>
    ''' Uses up to two decimals below 10 and one decimal from 10 upward, with trailing zeros dropped
    ''' by the "#" format. For example, 7.5 stays "7.5", 7.456 gives "7.46" and 12.34 gives "12.3".
    ''' The choice between kW and HP follows MetricUnits.
    ''' </summary>
    Public Function DrivePowerText(i As Integer, DI As Integer) As String
        If DriveSet(i, DI) = False Then
            DrivePowerText = ""
        Else
            If MetricUnits Then
                If DriveKW(i, DI) < 10 Then
                    DrivePowerText = Format(DriveKW(i, DI), "0.##") 'KW
                Else
                    DrivePowerText = Format(DriveKW(i, DI), "0.#") 'KW
                End If

            Else
                If DriveHP(i, DI) < 10 Then
                    DrivePowerText = Format(DriveHP(i, DI), "0.##") 'HP
                Else
                    DrivePowerText = Format(DriveHP(i, DI), "0.#") 'HP
                End If

            End If
        End If
    End Function


End Module
