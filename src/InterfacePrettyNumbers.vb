''' <summary>
''' Turns stored SI values and result cells into display text. It picks format patterns by
''' magnitude, blanks zeros, converts to non-metric units through the factor and offset pairs of
''' AllDataConversion, and swaps the decimal separator. Small helpers such as PrettyNumber return
''' format strings that the Format wrappers, unit-conversion functions and FillAllDataDesignPretty
''' reuse. Results depend on shared state read on every call: MetricUnits, SendToSpreadsheet,
''' PcDecimalSeparator and the toolbar check items on AppMain. FillAllDataDesignPretty writes a
''' display copy of every row into column 1 of AllData from source column DI, then reformats or
''' blanks single rows, and changes the decimal point last, so its steps must keep that order.
''' </summary>
Module InterfacePrettyNumbers
    ''' <summary>
    ''' Any comma is first turned into a point, so a comma is read as a decimal separator and never
    ''' as thousands grouping; for spreadsheet output the percent sign is also dropped. During
    ''' spreadsheet output with auto-detect on, the detected PC separator wins over the comma
    ''' toolbar option. Example: "12,5%" becomes "12.5", then "12,5" if the detected separator is a
    ''' comma.
    ''' </summary>
    Public Function DecSep(ByVal tekst As String) As String
        tekst = tekst.Replace(",", ".")
        If SendToSpreadsheet Then
            tekst = tekst.Replace("%", "")
        End If
        ' And does not short-circuit here, so all three conditions are evaluated; an empty
        ' PcDecimalSeparator falls through to the toolbar choice.
        If SendToSpreadsheet And AppMain.TsAutoDetect.Checked And PcDecimalSeparator <> "" Then
            Return tekst.Replace(".", PcDecimalSeparator)
        End If
        If AppMain.TsComma.Checked Then
            Return tekst.Replace(".", ",")
        End If
        Return tekst
    End Function

    ''' <summary>
    ''' Same steps as DecSep, except the final comma choice follows TsCommaGUI instead of TsComma,
    ''' so on-screen and exported text can use different separators.
    ''' </summary>
    Public Function DecSepUI(ByVal tekst As String) As String
        tekst = tekst.Replace(",", ".")
        If SendToSpreadsheet Then
            tekst = tekst.Replace("%", "")
        End If
        If SendToSpreadsheet And AppMain.TsAutoDetect.Checked And PcDecimalSeparator <> "" Then
            Return tekst.Replace(".", PcDecimalSeparator)
        End If
        If AppMain.TsCommaGUI.Checked Then
            Return tekst.Replace(".", ",")
        End If
        Return tekst
    End Function

    ''' <summary>
    ''' Returns a format pattern, not formatted text, keeping about five significant figures by
    ''' dropping one optional decimal per decade. A value whose AbsVal is above 99999, or between 0
    ''' and 0.001, gets an exponent pattern, so 0.0005 formats as 5.00E-04 and 250000 as 2.50E+05.
    ''' Exactly zero falls through to "0.####" and formats as 0.
    ''' </summary>
    Public Function PrettyNumber(ByVal xx As Double) As String
        If AbsVal(xx) > 99999 Or (AbsVal(xx) < 0.001 And AbsVal(xx) > 0.0) Then
            Return "0.00#E+00"
        End If

        ' Each later If overrides the earlier ones, so the last threshold exceeded decides:
        ' 123.456 passes 1, 10 and 100 and ends on "0.##", giving 123.46; 12345.6 ends on "0",
        ' giving 12346.
        PrettyNumber = "0.####"
        If AbsVal(xx) > 1.0# Then PrettyNumber = "0.####"
        If AbsVal(xx) > 10.0# Then PrettyNumber = "0.###"
        If AbsVal(xx) > 100.0# Then PrettyNumber = "0.##"
        If AbsVal(xx) > 1000# Then PrettyNumber = "0.#"
        If AbsVal(xx) > 10000# Then PrettyNumber = "0"
    End Function

    ''' <summary>
    ''' Formats the value with the pattern that PrettyNumber picks for that same value; PFN and the
    ''' StringFromDouble helpers route through here.
    ''' </summary>
    Public Function PrettyFormattedNumber(ByVal xx As Double) As String
        PrettyFormattedNumber = Format(xx, PrettyNumber(xx))
    End Function

    ''' <summary>
    ''' Uses the narrower PrettyNumberSmallE ranges, so values above 9999 already switch to exponent
    ''' form.
    ''' </summary>
    Public Function PrettyFormattedNumbersmalle(ByVal xx As Double) As String
        PrettyFormattedNumbersmalle = Format(xx, PrettyNumberSmallE(xx))
    End Function

    Public Function PFN(ByVal xx As Double) As String
        Return PrettyFormattedNumber(xx)
    End Function

    ''' <summary>
    ''' Exactly zero returns an empty string so a blank cell replaces 0; any other value gets three
    ''' significant figures in exponent form, e.g. 1234 gives 1.23E+03.
    ''' </summary>
    Public Function PFNnoZeroE2(ByVal xx As Double) As String
        If xx = 0.0 Then
            Return ""
        Else
            Return Format(xx, "0.00E+00")
        End If
    End Function

    ''' <summary>
    ''' Four significant figures in exponent form, e.g. 1234.56 gives 1.235E+03; zero is blank.
    ''' </summary>
    Public Function PFNnoZeroE3(ByVal xx As Double) As String
        If xx = 0.0 Then
            Return ""
        Else
            Return Format(xx, "0.000E+00")
        End If
    End Function

    ''' <summary>
    ''' Five significant figures in exponent form; zero is blank.
    ''' </summary>
    Public Function PFNnoZeroE4(ByVal xx As Double) As String
        If xx = 0.0 Then
            Return ""
        Else
            Return Format(xx, "0.0000E+00")
        End If
    End Function

    ''' <summary>
    ''' Fixed one decimal, e.g. 2.46 gives 2.5; only exact zero is blank, so 0.01 still shows 0.0.
    ''' </summary>
    Public Function PFNnoZero1digit(ByVal xx As Double) As String
        If xx = 0.0 Then
            Return ""
        Else
            Return Format(xx, "0.0")
        End If
    End Function

    ''' <summary>
    ''' Fixed two decimals with zero blank; TPMstring and TPMgassedString use it for their
    ''' per-minute figure.
    ''' </summary>
    Public Function PFNnoZero2digits(ByVal xx As Double) As String
        If xx = 0.0 Then
            Return ""
        Else
            Return Format(xx, "0.00")
        End If
    End Function

    ''' <summary>
    ''' Zero is caught before PrettyNumber is consulted, because that pattern would print it as 0.
    ''' </summary>
    Public Function PrettyFormattedNoZero(ByVal xx As Double) As String
        If xx = 0.0 Then
            Return ""
        End If
        PrettyFormattedNoZero = Format(xx, PrettyNumber(xx))
    End Function

    ''' <summary>
    ''' Short alias for PrettyFormattedNoZero, used by the flow, volume and particle-size strings
    ''' below.
    ''' </summary>
    Public Function PFNNoZero(ByVal xx As Double) As String
        Return PrettyFormattedNoZero(xx)
    End Function

    ''' <summary>
    ''' Zero-blanking counterpart of PrettyFormattedNumbersmalle.
    ''' </summary>
    Public Function PrettyFormattedNoZeroSmallE(ByVal xx As Double) As String
        If xx = 0.0 Then
            Return ""
        End If
        PrettyFormattedNoZeroSmallE = Format(xx, PrettyNumberSmallE(xx))
    End Function

    ''' <summary>
    ''' Same scheme as PrettyNumber with one decade less before the exponent switch: above 9999, or
    ''' between 0 and 0.01, it returns "0.00E+00", so 0.005 shows 5.00E-03. Inside that range it
    ''' keeps about four significant figures, e.g. 2.5 takes "0.###" and 123.4 takes "0.#".
    ''' </summary>
    Public Function PrettyNumberSmallE(ByVal xx As Double) As String
        If AbsVal(xx) > 9999 Or (AbsVal(xx) < 0.01 And AbsVal(xx) > 0.0) Then
            Return "0.00E+00"
        End If

        PrettyNumberSmallE = "0.####"
        If AbsVal(xx) > 1.0# Then PrettyNumberSmallE = "0.###"
        If AbsVal(xx) > 10.0# Then PrettyNumberSmallE = "0.##"
        If AbsVal(xx) > 100.0# Then PrettyNumberSmallE = "0.#"
        If AbsVal(xx) > 1000# Then PrettyNumberSmallE = "0"
    End Function
    ''' <summary>
    ''' Builds an hh:mm:ss string and coarsens precision for long times. Anything below 1e-10,
    ''' negatives included, gives an empty string, and anything above 99 hours (356400 s) is clamped
    ''' to the fixed text 99:00:00.
    ''' </summary>
    Public Function TimeString(ByVal TimeInSeconds As Double) As String
        Select Case TimeInSeconds
            Case Is < 0.0000000001
                Return ""
            Case Is > 99 * 60 * 60
                Return "99:00:00"
        End Select
        Dim hours As Integer
        Dim minutes As Integer
        Dim seconds As Integer
        ' Above five hours seconds are rounded to whole minutes, and above one hour to tens of
        ' seconds. CInt rounds half to even, so 18030 s becomes 60 * CInt(300.5) = 18000 and shows
        ' 05:00:00.
        If TimeInSeconds > ((5) * 60 * 60) Then
            TimeInSeconds = 60 * CInt(TimeInSeconds / 60)
        ElseIf TimeInSeconds > ((60) * 60) Then
            TimeInSeconds = 10 * CInt(TimeInSeconds / 10)
        End If

        ' Int truncates each part, and Math.Max keeps minutes from going negative. Example 3725.4
        ' s: rounded to 3730, hours 1, minutes Int(130 / 60) = 2, leaving 10 s, so 01:02:10.
        hours = Int(TimeInSeconds / 3600)
        minutes = Int(Math.Max(0.0#, (TimeInSeconds - hours * 60 * 60) / 60))
        If minutes = 60 Then
            hours += 1
            minutes = 0
        End If
        ' Seconds are rounded by adding 0.5 before Int, which can give 60; the carry rolls that
        ' into minutes and, if needed, hours, so 59.7 s prints 00:01:00 rather than 00:00:60.
        seconds = Int(Math.Max(0.0#, (TimeInSeconds - hours * 60 * 60 - minutes * 60) + 0.5))
        If seconds = 60 Then
            minutes += 1
            seconds = 0
            If minutes = 60 Then
                hours += 1
                minutes = 0
            End If
        End If

        ' Two-digit padding is enough because the clamp at the top keeps hours at 99 or below.
        Dim H As String = Format(hours, "00")
        Dim M As String = Format(minutes, "00")
        Dim S As String = Format(seconds, "00")
        Return H & ":" & M & ":" & S
    End Function

    ''' <summary>
    ''' Gives 60 times total flow over operating volume with two decimals, e.g. flow 0.5 and volume
    ''' 10 give 3.00. A yield-stress fluid whose cavern covers less than 100 percent gives an empty
    ''' string, and so does a non-positive volume, which also avoids dividing by zero.
    ''' </summary>
    Public Function TPMstring(ByVal DI As Integer) As String
        If ViscosityModel(0, DI) = "Yield Stress" And CavernVolumePct(DI) < 100.0# Then Return ""
        If VolumeOperating(DI) > 0.0# Then
            Return PFNnoZero2digits(60.0# * TotalFlowRate(DI) / VolumeOperating(DI))
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Gassed variant: it also needs gas dispersion on and a positive gas flow, and divides the sum
    ''' from TotalFlowRateGassed.
    ''' </summary>
    Public Function TPMgassedString(ByVal DI As Integer) As String
        If ViscosityModel(0, DI) = "Yield Stress" And CavernVolumePct(DI) < 100.0# Then Return ""
        If VolumeOperating(DI) > 0.0# And GasDispersion(DI) And GasFlowKgs(DI) > 0.0# Then
            Return PFNnoZero2digits(60.0# * TotalFlowRateGassed(DI) / VolumeOperating(DI))
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Sums PDrawTotalQ over the eight impeller slots 0 to 7, counting only slots where ImpSet is
    ''' true; with no slot set the result is 0.
    ''' </summary>
    Public Function TotalFlowRate(ByVal DI As Integer) As Double
        Dim i As Integer
        Dim xx As Double

        xx = 0.0#
        For i = 0 To 7
            If ImpSet(i, DI) Then xx += PDrawTotalQ(i, DI)
        Next
        Return xx

    End Function

    ''' <summary>
    ''' Takes the same sum as TotalFlowRate and scales it to the chosen unit: times 3600 for per
    ''' hour, times 60 for per minute, otherwise per second, and non-metric by the factor matching
    ''' the gpm caption. Formatting to "0.000E+00" and reading back with Val rounds to four
    ''' significant figures before PFNNoZero picks a pattern. Example: 0.0123456 per second shown
    ''' per hour is 44.44416, then 4.444E+01, then 44.44. A zero total gives an empty string.
    ''' </summary>
    Public Function TotalFlowRateString(ByVal DI As Integer) As String
        Dim i As Integer
        Dim xx As Double

        xx = 0.0#
        For i = 0 To 7
            If ImpSet(i, DI) Then xx += PDrawTotalQ(i, DI)
        Next
        If MetricUnits Then
            If AppMain.TsFlowRateM3HR.Checked Then
                TotalFlowRateString = PFNNoZero(Val(Format(xx * 3600.0#, "0.000E+00")))
            ElseIf AppMain.TsFlowRateM3MIN.Checked Then
                TotalFlowRateString = PFNNoZero(Val(Format(xx * 60.0#, "0.000E+00")))
            Else
                TotalFlowRateString = PFNNoZero(Val(Format(xx, "0.000E+00")))
            End If
        Else
            ' The non-metric branch ignores which metric flow-rate item is checked.
            TotalFlowRateString = PFNNoZero(Val(Format(xx * 15850.32314, "0.000E+00")))
        End If
    End Function

    ''' <summary>
    ''' Always multiplies the per-second sum by 60, whatever MetricUnits or the toolbar say, with
    ''' the same four-figure rounding and zero blanking.
    ''' </summary>
    Public Function TotalFlowRateStringM3minute(ByVal DI As Integer) As String
        Dim i As Integer
        Dim xx As Double
        xx = 0.0#
        For i = 0 To 7
            If ImpSet(i, DI) Then xx += PDrawTotalQ(i, DI)
        Next
        TotalFlowRateStringM3minute = PFNNoZero(Val(Format(xx * 60.0#, "0.000E+00")))
    End Function

    ''' <summary>
    ''' Always multiplies the per-second sum by 3600, with the same rounding and zero blanking.
    ''' </summary>
    Public Function TotalFlowRateStringM3Hr(ByVal DI As Integer) As String
        Dim i As Integer
        Dim xx As Double
        xx = 0.0#
        For i = 0 To 7
            If ImpSet(i, DI) Then xx += PDrawTotalQ(i, DI)
        Next
        TotalFlowRateStringM3Hr = PFNNoZero(Val(Format(xx * 3600.0#, "0.000E+00")))
    End Function

    ''' <summary>
    ''' Sums the gassed per-slot flows PDrawTotalQg over set slots 0 to 7; TPMgassedString divides
    ''' this sum.
    ''' </summary>
    Public Function TotalFlowRateGassed(ByVal DI As Integer) As Double
        Dim i As Integer
        Dim xx As Double

        xx = 0.0#
        For i = 0 To 7
            If ImpSet(i, DI) Then xx += PDrawTotalQg(i, DI)
        Next
        Return xx

    End Function

    ''' <summary>
    ''' Mirrors TotalFlowRateString, using the gassed per-slot flows.
    ''' </summary>
    Public Function TotalFlowRateGassedString(ByVal DI As Integer) As String
        Dim i As Integer
        Dim xx As Double
        xx = 0.0#
        For i = 0 To 7
            If ImpSet(i, DI) Then xx += PDrawTotalQg(i, DI)
        Next
        If MetricUnits Then
            If AppMain.TsFlowRateM3HR.Checked Then
                TotalFlowRateGassedString = PFNNoZero(Val(Format(xx * 3600.0#, "0.000E+00")))
            ElseIf AppMain.TsFlowRateM3MIN.Checked Then
                TotalFlowRateGassedString = PFNNoZero(Val(Format(xx * 60.0#, "0.000E+00")))
            Else
                TotalFlowRateGassedString = PFNNoZero(Val(Format(xx, "0.000E+00")))
            End If
        Else
            TotalFlowRateGassedString = PFNNoZero(Val(Format(xx * 15850.32314, "0.000E+00")))
        End If
    End Function

    ''' <summary>
    ''' Per-minute gassed flow regardless of the unit settings.
    ''' </summary>
    Public Function TotalFlowRateGassedStringM3minute(ByVal DI As Integer) As String
        Dim i As Integer
        Dim xx As Double
        xx = 0.0#
        For i = 0 To 7
            If ImpSet(i, DI) Then xx += PDrawTotalQg(i, DI)
        Next
        TotalFlowRateGassedStringM3minute = PFNNoZero(Val(Format(xx * 60.0#, "0.000E+00")))
    End Function

    ''' <summary>
    ''' Per-hour gassed flow regardless of the unit settings.
    ''' </summary>
    Public Function TotalFlowRateGassedStringM3Hr(ByVal DI As Integer) As String
        Dim i As Integer
        Dim xx As Double
        xx = 0.0#
        For i = 0 To 7
            If ImpSet(i, DI) Then xx += PDrawTotalQg(i, DI)
        Next
        TotalFlowRateGassedStringM3Hr = PFNNoZero(Val(Format(xx * 3600.0#, "0.000E+00")))
    End Function

    ''' <summary>
    ''' Caption that matches the scaling branches of TotalFlowRateString; caption and values agree
    ''' only because both read the same MetricUnits and toolbar state.
    ''' </summary>
    Public Function TotalFlowRateCaptionString()
        If MetricUnits Then
            If AppMain.TsFlowRateM3HR.Checked Then
                TotalFlowRateCaptionString = "Total Flow Q (m³/hr)"
            ElseIf AppMain.TsFlowRateM3MIN.Checked Then
                TotalFlowRateCaptionString = "Total Flow Q (m³/min)"
            Else
                TotalFlowRateCaptionString = "Total Flow Q (m³/s)"
            End If
        Else
            TotalFlowRateCaptionString = "Total Flow Q (gpm)"
        End If
    End Function

    ''' <summary>
    ''' Reads the late-bound text member of a control and returns the value in stored units. The Try
    ''' turns an object without a text member into 0, and empty or non-numeric text also gives 0.
    ''' Non-metric entries are mapped back with (display - offset) / factor, the inverse of the
    ''' display conversion below: with factor 2 and offset 10, an entry of 30 returns 10.
    ''' </summary>
    Public Function ValueFromObjectDouble(ByVal ObjectAlias As Object, ByVal i As Integer) As Double
        Try
            ' Or evaluates both tests; either a non-numeric or an empty entry stops here.
            If Not IsNumeric(ObjectAlias.text) Or ObjectAlias.text = "" Then Return 0.0#
        Catch ex As Exception
            Return 0.0#
        End Try
        If MetricUnits Then
            Return ConvertDbl(ObjectAlias.text)
        Else
            Return (ConvertDbl(ObjectAlias.text) - AllDataConversion(i, 1)) / AllDataConversion(i, 0)
        End If
    End Function

    ''' <summary>
    ''' Metric text is returned exactly as typed. Non-metric text is mapped back through (value -
    ''' offset) / factor and reformatted with PrettyFormattedNumber. Empty, non-numeric or
    ''' unreadable text gives an empty string.
    ''' </summary>
    Public Function StringFromObjectDouble(ByVal ObjectAlias As Object, ByVal i As Integer) As String
        Try
            If ObjectAlias.text = "" Then Return ""
        Catch ex As Exception
            Return ""
        End Try
        If Not IsNumeric(ObjectAlias.text) Then
            Return ""
        End If
        If MetricUnits Then
            Return ObjectAlias.text
        Else
            Return PrettyFormattedNumber((ConvertDbl(ObjectAlias.text) - AllDataConversion(i, 1)) / AllDataConversion(i, 0))
        End If
    End Function
    ''' <summary>
    ''' Metric values are shown as they are; otherwise value * factor + offset from row i of
    ''' AllDataConversion is shown, e.g. factor 2 and offset 10 turn 10 into 30, before
    ''' PrettyFormattedNumber is applied.
    ''' </summary>
    Public Function StringFromDouble(ByVal xx As Double, ByVal i As Integer) As String
        If MetricUnits Then
            StringFromDouble = PrettyFormattedNumber(xx)
        Else
            xx = xx * AllDataConversion(i, 0) + AllDataConversion(i, 1)
            StringFromDouble = PrettyFormattedNumber(xx)
        End If
    End Function
    ''' <summary>
    ''' Zero is caught here; other values are turned into text with CType and handed to the string
    ''' overload, which also rounds to three significant figures.
    ''' </summary>
    Public Function StringFromDoubleZeroIsBlank(ByVal xx As Double, ByVal i As Integer) As String
        If xx = 0.0# Then Return ""
        Return StringFromDoubleZeroIsBlank(CType(xx, String), i)
    End Function
    ''' <summary>
    ''' Also blanks a shown 1 unless the active design has gas dispersion with positive gas flow; it
    ''' reads DsgnActive, not a design passed in.
    ''' </summary>
    Public Function StringFromDoubleOneAndZeroAreBlank(ByVal xs As String, ByVal i As Integer) As String
        Dim xx As String = StringFromDoubleZeroIsBlank(xs, i)
        If xx = "1" AndAlso (Not GasDispersion(DsgnActive) Or GasFlowKgs(DsgnActive) <= 0.0#) Then
            xx = ""
        End If
        Return xx
    End Function
    ''' <summary>
    ''' Non-numeric text, text that parses as zero, and "0" or empty text are blanked. Values are
    ''' converted first, then rounded to three significant figures through "0.00E+00", then given a
    ''' magnitude pattern: 12345.6 becomes 1.23E+04, then 12300, shown as 12300.
    ''' </summary>
    Public Function StringFromDoubleZeroIsBlank(ByVal xs As String, ByVal i As Integer) As String
        If Not IsNumeric(xs) Then Return ""
        If ConvertDbl(xs) = 0.0# Then Return ""
        If xs = "0" Or xs = "" Then Return ""
        If MetricUnits Then
            Return PrettyFormattedNumber(ConvertDbl(Format(ConvertDbl(xs), "0.00E+00")))
        Else
            Return PrettyFormattedNumber(ConvertDbl(Format(ConvertDbl(ConvertDbl(xs) * AllDataConversion(i, 0) + AllDataConversion(i, 1)), "0.00E+00")))
        End If
    End Function

    ''' <summary>
    ''' Four-significant-figure variant: 12345.6 rounds to 1.235E+04 and shows as 12350.
    ''' </summary>
    Public Function StringFromDoubleZeroIsBlank4Digits(ByVal xs As String, ByVal i As Integer) As String
        If Not IsNumeric(xs) Then Return ""
        If ConvertDbl(xs) = 0.0# Then Return ""
        If xs = "0" Or xs = "" Then Return ""
        If MetricUnits Then
            Return PrettyFormattedNumber(ConvertDbl(Format(ConvertDbl(xs), "0.000E+00")))
        Else
            Return PrettyFormattedNumber(ConvertDbl(Format((ConvertDbl(xs) * AllDataConversion(i, 0) + AllDataConversion(i, 1)), "0.000E+00")))
        End If
    End Function

    ''' <summary>
    ''' Converts to display units first. Magnitudes below 1000 are then rounded to three significant
    ''' figures and larger ones passed through ConvertInt, before the narrower SmallE patterns
    ''' apply. Text that ConvertDbl reads as zero gives an empty string.
    ''' </summary>
    Public Function StringFromDoubleZeroIsBlankSmallE(ByVal xs As String, ByVal i As Integer) As String
        If ConvertDbl(xs) = 0.0# Then Return ""

        Dim xx As Double
        xx = ConvertDbl(xs)
        If Not MetricUnits Then xx = xx * AllDataConversion(i, 0) + AllDataConversion(i, 1)
        If Math.Abs(xx) < 1000.0# Then
            xx = ConvertDbl(Format(xx, "0.00E+00"))
        Else
            xx = ConvertInt(xx)
        End If
        Return PrettyFormattedNumbersmalle(xx)

    End Function

    ''' <summary>
    ''' Non-numeric text gives an empty string; numeric text is parsed with ConvertDbl and handled
    ''' like the Double overload.
    ''' </summary>
    Public Function StringFromDouble(ByVal xs As String, ByVal i As Integer) As String
        Dim xx As Double
        If IsNumeric(xs) Then
            xx = ConvertDbl(xs)
            If MetricUnits Then
                StringFromDouble = PrettyFormattedNumber(xx)
            Else
                xx = xx * AllDataConversion(i, 0) + AllDataConversion(i, 1)
                StringFromDouble = PrettyFormattedNumber(xx)
            End If
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Fixed one decimal after the optional unit conversion; zero shows as 0.0 and is not blanked.
    ''' </summary>
    Public Function StringFromDouble1Digit(ByVal xx As Double, ByVal i As Integer) As String
        If MetricUnits Then
            StringFromDouble1Digit = Format(xx, "0.0")
        Else
            xx = xx * AllDataConversion(i, 0) + AllDataConversion(i, 1)
            StringFromDouble1Digit = Format(xx, "0.0")
        End If
    End Function

    ''' <summary>
    ''' Text overload of the one-decimal display; non-numeric text gives an empty string.
    ''' </summary>
    Public Function StringFromDouble1Digit(ByVal xs As String, ByVal i As Integer) As String
        Dim xx As Double
        If IsNumeric(xs) Then
            xx = ConvertDbl(xs)
            If MetricUnits Then
                StringFromDouble1Digit = Format(xx, "0.0")
            Else
                xx = xx * AllDataConversion(i, 0) + AllDataConversion(i, 1)
                StringFromDouble1Digit = Format(xx, "0.0")
            End If
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Fixed two decimals after the optional unit conversion, so 3 shows as 3.00.
    ''' </summary>
    Public Function StringFromDouble2Digits(ByVal xx As Double, ByVal i As Integer) As String
        If MetricUnits Then
            StringFromDouble2Digits = Format(xx, "0.00")
        Else
            xx = xx * AllDataConversion(i, 0) + AllDataConversion(i, 1)
            StringFromDouble2Digits = Format(xx, "0.00")
        End If
    End Function

    ''' <summary>
    ''' Up to two decimals with trailing zeros dropped: 3 shows as 3 and 3.456 as 3.46.
    ''' FillAllDataDesignPretty uses it for non-metric conductivities.
    ''' </summary>
    Public Function StringFromDoubleMax2Digits(ByVal xx As Double, ByVal i As Integer) As String
        If MetricUnits Then
            StringFromDoubleMax2Digits = Format(xx, "0.##")
        Else
            xx = xx * AllDataConversion(i, 0) + AllDataConversion(i, 1)
            StringFromDoubleMax2Digits = Format(xx, "0.##")
        End If
    End Function

    ''' <summary>
    ''' Text overload of the two-decimal display; non-numeric text gives an empty string.
    ''' </summary>
    Public Function StringFromDouble2Digits(ByVal xs As String, ByVal i As Integer) As String
        Dim xx As Double
        If IsNumeric(xs) Then
            xx = ConvertDbl(xs)
            If MetricUnits Then
                StringFromDouble2Digits = Format(xx, "0.00")
            Else
                xx = xx * AllDataConversion(i, 0) + AllDataConversion(i, 1)
                StringFromDouble2Digits = Format(xx, "0.00")
            End If
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Fixed three decimals after the optional unit conversion.
    ''' </summary>
    Public Function StringFromDouble3Digits(ByVal xx As Double, ByVal i As Integer) As String
        If MetricUnits Then
            StringFromDouble3Digits = Format(xx, "0.000")
        Else
            xx = xx * AllDataConversion(i, 0) + AllDataConversion(i, 1)
            StringFromDouble3Digits = Format(xx, "0.000")
        End If
    End Function

    ''' <summary>
    ''' Text overload of the three-decimal display; non-numeric text gives an empty string.
    ''' </summary>
    Public Function StringFromDouble3Digits(ByVal xs As String, ByVal i As Integer) As String
        Dim xx As Double
        If IsNumeric(xs) Then
            xx = ConvertDbl(xs)
            If MetricUnits Then
                StringFromDouble3Digits = Format(xx, "0.000")
            Else
                xx = xx * AllDataConversion(i, 0) + AllDataConversion(i, 1)
                StringFromDouble3Digits = Format(xx, "0.000")
            End If
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Fixed four decimals after the optional unit conversion.
    ''' </summary>
    Public Function StringFromDouble4Digits(ByVal xx As Double, ByVal i As Integer) As String
        If MetricUnits Then
            StringFromDouble4Digits = Format(xx, "0.0000")
        Else
            xx = xx * AllDataConversion(i, 0) + AllDataConversion(i, 1)
            StringFromDouble4Digits = Format(xx, "0.0000")
        End If
    End Function


    ''' <summary>
    ''' Fixed five decimals after the optional unit conversion.
    ''' </summary>
    Public Function StringFromDouble5Digits(ByVal xx As Double, ByVal i As Integer) As String
        If MetricUnits Then
            StringFromDouble5Digits = Format(xx, "0.00000")
        Else
            xx = xx * AllDataConversion(i, 0) + AllDataConversion(i, 1)
            StringFromDouble5Digits = Format(xx, "0.00000")
        End If
    End Function

    ''' <summary>
    ''' Passes the stored ParticleD of DI on through the text and Double overloads.
    ''' </summary>
    Public Function ParticleDiameterMetricString(ByVal DI As Integer) As String
        Return ParticleDiameterMetricString(ParticleD(DI))
    End Function

    Public Function ParticleDiameterMetricString(ByVal xs As String) As String
        Return ParticleDiameterMetricString(ConvertDbl(xs))
    End Function

    ''' <summary>
    ''' Starts from PFNNoZero and overrides it in three bands, writing a scaled mantissa with a
    ''' literal E-06 or E-03 suffix: 4.5e-5 gives 45.0E-06, 0.0005 gives 500E-06 and 0.0025 gives
    ''' 2.50E-03. The cut at 0.000999 sends that value itself to the E-03 form as 0.999E-03. Values
    ''' below 1e-6 or at least 0.01 keep the PFNNoZero text, and zero stays blank.
    ''' </summary>
    Public Function ParticleDiameterMetricString(ByVal xx As Double) As String
        ParticleDiameterMetricString = PFNNoZero(xx)
        If xx >= 0.000001 And xx < 0.0001 Then ParticleDiameterMetricString = Format(1000000 * xx, "0.0#") + "E-06"
        If xx >= 0.0001 And xx < 0.000999 Then ParticleDiameterMetricString = Format(1000000 * xx, "0.#") + "E-06"
        If xx >= 0.000999 And xx < 0.01 Then ParticleDiameterMetricString = Format(1000 * xx, "0.00#") + "E-03"
    End Function

    ''' <summary>
    ''' Parses the text with ConvertDbl and uses the Double overload.
    ''' </summary>
    Public Function ParticleSizeString(ByVal dp_in_m_tekst As String) As String
        Return ParticleSizeString(ConvertDbl(dp_in_m_tekst))
    End Function

    ''' <summary>
    ''' Non-positive sizes are blank. The unit checks run in a fixed order: micron item first (times
    ''' 1e6), then millimetre (times 1000), then the metric exponent style, and finally inches. A
    ''' checked micron item therefore wins even in non-metric mode.
    ''' </summary>
    Public Function ParticleSizeString(ByVal dp_in_m As Double) As String
        If dp_in_m <= 0 Then
            Return ""
        End If
        If AppMain.TsParticleDmicron.Checked Then
            Return PFN(dp_in_m * 1000000.0#)
        ElseIf AppMain.TsParticleDmm.Checked Then
            Return PFN(dp_in_m * 1000.0#)
        ElseIf MetricUnits Then
            Return ParticleDiameterMetricString(dp_in_m)
        Else
            Return PFN(dp_in_m / 0.0254)            ' show in inches
        End If

    End Function

    ''' <summary>
    ''' Each band starts 0.05 below a whole number, where one-decimal rounding reaches that number,
    ''' so 6.96 reads 7.0/10 (Strong) and never shows 7.0 under the Medium-Strong label. Values from
    ''' 13.95 up are capped at 14.0/10. Values below 0.05, negatives included, leave the chain and
    ''' give 0/10 (None).
    ''' </summary>
    Public Function SAtoShowWithTekst(ByVal xSA As Double) As String
        Dim xS As Double
        Try
            xS = xSA
            If xS >= 14 - 0.05 Then
                Return Format(14.0#, "0.0") & "/10 (Extreme)"
            ElseIf xS >= 13 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Extreme)"
            ElseIf xS >= 10 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Very Powerful)"
            ElseIf xS >= 9 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Powerful)"
            ElseIf xS >= 8 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Very Strong)"
            ElseIf xS >= 7 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Strong)"
            ElseIf xS >= 6 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Medium-Strong)"
            ElseIf xS >= 5 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Medium)"
            ElseIf xS >= 4 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Intermediate)"
            ElseIf xS >= 3 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Moderate)"
            ElseIf xS >= 2 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Mild)"
            ElseIf xS >= 1 - 0.05 Then
                ' The 0.05 to 0.95 range and the 0.95 to 1.95 range both carry the Slow label.
                Return Format(xSA, "0.0") & "/10 (Slow)"
            ElseIf xS >= 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Slow)"
            End If
        Catch ex As Exception
            Return ""
        End Try
        Return "0/10 (None)"
    End Function

    ''' <summary>
    ''' Unlabelled form: from 13.95 the text is ConvertInt(14.0) followed by /10, otherwise the
    ''' value with one decimal; zero and negatives are not blanked.
    ''' </summary>
    Public Function SAtoShow(ByVal xSA As Double) As String
        Try

            If xSA >= 14 - 0.05 Then
                Return ConvertInt(14.0#) & "/10"
            Else
                Return Format(xSA, "0.0") & "/10"
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Same bands and cap as SAtoShowWithTekst, but anything below 0.05 returns an empty string
    ''' instead of the None label.
    ''' </summary>
    Public Function SAtoShowNoZeroWithTekst(ByVal xSA As Double) As String
        Dim xS As Double
        Try
            If xSA < 0.05 Then
                Return ""
            End If
            xS = xSA
            If xS >= 14 - 0.05 Then
                Return Format(14.0#, "0.0") & "/10 (Extreme)"
            ElseIf xS >= 13 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Extreme)"
            ElseIf xS >= 10 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Very Powerful)"
            ElseIf xS >= 9 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Powerful)"
            ElseIf xS >= 8 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Very Strong)"
            ElseIf xS >= 7 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Strong)"
            ElseIf xS >= 6 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Medium-Strong)"
            ElseIf xS >= 5 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Medium)"
            ElseIf xS >= 4 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Intermediate)"
            ElseIf xS >= 3 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Moderate)"
            ElseIf xS >= 2 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Mild)"
            ElseIf xS >= 1 - 0.05 Then
                Return Format(xSA, "0.0") & "/10 (Slow)"
            Else
                Return Format(xSA, "0.0") & "/10 (Slow)"
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Blank below 0.1 and capped at 14 from 13.95; otherwise ConvertInt of the score followed by
    ''' /10, so unlike SAtoShow no decimal is shown.
    ''' </summary>
    Public Function SAtoShowNoZero(ByVal xSA As Double) As String
        Try

            If xSA >= 14 - 0.05 Then
                Return ConvertInt(14.0#) & "/10"
            ElseIf xSA < 0.1 Then
                Return ""
            Else
                Return ConvertInt(xSA) & "/10"
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' A positive user entry stored in row 1088 (metric) or row 1087 (non-metric) of column DI is
    ''' returned as typed. Otherwise the computed VolumeOperating is shown: metric through
    ''' PFNNoZero, non-metric multiplied by 264.1720524, using PrettyNumber patterns below 1000 and
    ''' whole numbers from 1000 up, so a scaled 1234.6 shows 1235. Only the computed text goes
    ''' through DecSepUI.
    ''' </summary>
    Public Function OperatingVolumeString(ByVal DI As Integer) As String
        If MetricUnits Then
            If ConvertDbl(AllData(1088, DI)) > 0.0# Then
                OperatingVolumeString = AllData(1088, DI)
            Else
                OperatingVolumeString = DecSepUI(PFNNoZero(VolumeOperating(DI)))
            End If
        Else
            If ConvertDbl(AllData(1087, DI)) > 0.0# Then
                OperatingVolumeString = AllData(1087, DI)
            Else
                If VolumeOperating(DI) * 264.1720524 < 1000.0# Then
                    OperatingVolumeString = DecSepUI(PFNNoZero(VolumeOperating(DI) * 264.1720524))
                Else
                    OperatingVolumeString = DecSepUI(Format(VolumeOperating(DI) * 264.1720524, "0"))
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Overload that keeps a decimal point by passing CommaAsSeparator as False.
    ''' </summary>
    Public Sub FillAllDataDesignPretty(ByVal DI As Integer)
        FillAllDataDesignPretty(DI, False)
    End Sub

    ''' <summary>
    ''' Builds column 1 of AllData, the display copy, from source column DI. Many later steps read
    ''' column 1 back, so the first loop must run before them. The final separator pass must stay
    ''' last, after every step that parses column 1 text. CommaAsSeparator only matters when
    ''' spreadsheet auto-detect does not apply.
    ''' </summary>
    Public Sub FillAllDataDesignPretty(ByVal DI As Integer, ByVal CommaAsSeparator As Boolean)
        ' Never set to True in this method, so it stays False for the gas dispersion test below.
        Dim ChoseASparger As Boolean = False

        Dim i, j As Integer
        Dim f As Double

        ' Reused below as a plain unit factor for the resistance and heat rows, set to 1 for
        ' metric display.
        Dim DensityMetricISO As Double = 1.0#
        ' Rows of type 3 with numeric text are converted and given PrettyNumber patterns. Every
        ' other row is copied as it is, except that rows 10 to 22 come from column 6 instead of
        ' DI.
        For i = 0 To 2200
            If AllDataType(i) = 3 And IsNumeric(AllData(i, DI)) Then
                If MetricUnits Then
                    f = Val(AllData(i, DI))
                    AllData(i, 1) = Format(f, PrettyNumber(f))
                Else
                    f = Val(AllData(i, DI)) * AllDataConversion(i, 0) + AllDataConversion(i, 1)
                    AllData(i, 1) = Format(f, PrettyNumber(f))
                End If
            Else
                If i >= 10 And i <= 22 Then
                    AllData(i, 1) = AllData(i, 6)
                Else
                    AllData(i, 1) = AllData(i, DI)
                End If
            End If
        Next
        ' Row 53 is shown only for rectangular vessels.
        If VesselStyle(DI) <> "Rectangular" Then AllData(53, 1) = ""

        ' Pressure rows 66 and 2089: metric text is divided by 100000 when the bar item is
        ' checked, otherwise by 101325. Non-metric text uses only the factor from
        ' AllDataConversion, with no offset.
        If MetricUnits Then
            If AppMain.TsPressureBar.Checked Then
                AllData(66, 1) = PFN(ConvertDbl(AllData(66, DI)) / 100000.0#)
                AllData(2089, 1) = PFN(ConvertDbl(AllData(2089, DI)) / 100000.0#)
            Else
                AllData(66, 1) = PFN(ConvertDbl(AllData(66, DI)) / 101325.0#)
                AllData(2089, 1) = PFN(ConvertDbl(AllData(2089, DI)) / 101325.0#)
            End If
        Else
            AllData(66, 1) = Format(ConvertDbl(AllData(66, DI)) * AllDataConversion(66, 0), "0.0###")
            AllData(2089, 1) = Format(ConvertDbl(AllData(2089, DI)) * AllDataConversion(2089, 0), "0.0###")
        End If

        ' Row 73 gets the gassed operating level in metres, or divided by 0.0254 for inches.
        If MetricUnits Then
            AllData(73, 1) = PFN(GassedOperatingLevel(DI))
        Else
            AllData(73, 1) = PFN(GassedOperatingLevel(DI) / 0.0254)
        End If

        ' Solid Suspension Case Results

        If SolidSuspension(DI) Then
            ' Overwrites the first-loop text of the solid suspension result rows with fixed
            ' patterns; percentages are rounded through ConvertInt and given a % suffix.
            AllData(598, 1) = Format(ConvertDbl(AllData(598, DI)), "0.00")
            AllData(596, 1) = Format(ConvertDbl(AllData(596, DI)), "0.00")
            AllData(597, 1) = Format(ConvertDbl(AllData(597, DI)), "0.00")
            AllData(599, 1) = Format(ConvertDbl(AllData(599, DI)), "0.#")
            AllData(600, 1) = Format(ConvertDbl(AllData(600, DI)), "0.#")
            AllData(602, 1) = Format(ConvertInt(AllData(602, DI)), "0") & "%"
            AllData(603, 1) = Format(ConvertInt(AllData(603, DI)), "0") & "%"
            ' Row 601 is shown only when row 603 exceeds 90; row 610 below also needs gas
            ' dispersion.
            If ConvertDbl(AllData(603, DI)) > 90.0# Then
                AllData(601, 1) = Format(ConvertInt(AllData(601, DI)), "0") & "%"
            Else
                AllData(601, 1) = ""
            End If
            AllData(605, 1) = Format(ConvertDbl(AllData(605, DI)), "0.00")
            AllData(606, 1) = Format(ConvertDbl(AllData(606, DI)), "0.00")
            AllData(607, 1) = Format(ConvertDbl(AllData(607, DI)), "0.00")
            AllData(608, 1) = Format(ConvertDbl(AllData(608, DI)), "0.#")
            AllData(609, 1) = Format(ConvertDbl(AllData(609, DI)), "0.#")
            AllData(611, 1) = Format(ConvertInt(AllData(611, DI)), "0") & "%"
            AllData(612, 1) = Format(ConvertInt(AllData(612, DI)), "0") & "%"
            If ConvertDbl(AllData(603, DI)) > 90.0# And GasDispersion(DI) Then
                AllData(610, 1) = Format(ConvertInt(AllData(610, DI)), "0") & "%"
            Else
                AllData(610, 1) = ""
            End If


            ' These read column 1 as the first loop filled it. Rows 1232 and 1233 are blanked when
            ' their companion row is empty or when their own value parses as zero.
            If AllData(596, 1) = "" Or ConvertDbl(AllData(1232, 1)) = 0.0# Then AllData(1232, 1) = ""
            If AllData(606, 1) = "" Or ConvertDbl(AllData(1233, 1)) = 0.0# Then AllData(1233, 1) = ""

            ' Row 1061 is blank when zero, and row 1074 when not positive.
            If ConvertDbl(AllData(1061, DI)) <> 0.0# Then
                AllData(1061, 1) = Format(ConvertDbl(AllData(1061, DI)), "0.00")
            Else
                AllData(1061, 1) = ""
            End If
            If ConvertDbl(AllData(1074, DI)) > 0.0# Then
                AllData(1074, 1) = Format(ConvertDbl(AllData(1074, DI)), "0.0")
            Else
                AllData(1074, 1) = ""
            End If

            ' Rows 1057, 1059 and 1073 are cleared first and refilled only when positive;
            ' non-metric display multiplies them by 60 with one optional decimal.
            AllData(1057, 1) = ""
            AllData(1059, 1) = ""
            AllData(1073, 1) = ""

            If MetricUnits Then
                If ConvertDbl(AllData(1057, DI)) > 0.0# Then AllData(1057, 1) = Format(ConvertDbl(AllData(1057, DI)), "0.00")
                If ConvertDbl(AllData(1059, DI)) > 0.0# Then AllData(1059, 1) = Format(ConvertDbl(AllData(1059, DI)), "0.00")
                If ConvertDbl(AllData(1073, DI)) > 0.0# Then AllData(1073, 1) = Format(ConvertDbl(AllData(1073, DI)), "0.00")
            Else
                If ConvertDbl(AllData(1057, DI)) > 0.0# Then AllData(1057, 1) = Format(ConvertDbl(AllData(1057, DI)) * 60.0#, "0.#")
                If ConvertDbl(AllData(1059, DI)) > 0.0# Then AllData(1059, 1) = Format(ConvertDbl(AllData(1059, DI)) * 60.0#, "0.#")
                If ConvertDbl(AllData(1073, DI)) > 0.0# Then AllData(1073, 1) = Format(ConvertDbl(AllData(1073, DI)) * 60.0#, "0.#")
            End If
            ' When the solid is lighter than the liquid a fixed list of result rows is blanked;
            ' this runs after all the formatting above, so the blanking wins.
            If SolidDensity(DI) - Density(0, DI) < 0.0# Then
                AllData(597, 1) = ""
                AllData(598, 1) = ""
                AllData(600, 1) = ""
                AllData(602, 1) = ""
                AllData(603, 1) = ""
                AllData(606, 1) = ""
                AllData(607, 1) = ""
                AllData(609, 1) = ""
                AllData(548, 1) = ""
                AllData(1057, 1) = ""
                AllData(1073, 1) = ""
                AllData(1059, 1) = ""
                AllData(1061, 1) = ""
                AllData(1074, 1) = ""
                AllData(548, 1) = ""
                AllData(1062, 1) = ""
                AllData(549, 1) = ""
                AllData(601, 1) = ""
                AllData(610, 1) = ""
                AllData(547, 1) = ""
                AllData(1338, 1) = ""
            End If

        End If
        ' Without gas dispersion, rows 604 to 612 are cleared in source column DI as well as in
        ' column 1, so any later reader of those DI cells sees empty text.
        If SolidSuspension(DI) And Not GasDispersion(DI) Then
            For i = 604 To 612
                AllData(i, DI) = ""
            Next
            AllData(605, 1) = ""
            AllData(606, 1) = ""
            AllData(607, 1) = ""
            AllData(608, 1) = ""
            AllData(609, 1) = ""
            AllData(612, 1) = ""
            AllData(611, 1) = ""
        End If
        ' Row 1061 shows only together with row 1073; this check runs after the blanking above.
        If AllData(1073, 1) = "" Then AllData(1061, 1) = ""


        ' Particle sizes in rows 96, 97, 122, 98 to 107, 1579 to 1588 and 1589 to 1598 go through
        ' ParticleSizeString, which blanks non-positive sizes.
        If SolidSuspension(DI) Then
            AllData(122, 1) = ParticleSizeString(AllData(122, DI))
            AllData(97, 1) = ParticleSizeString(AllData(97, DI))
            AllData(96, 1) = ParticleSizeString(AllData(96, DI))
            For i = 0 To 9
                AllData(1579 + i, 1) = ParticleSizeString(AllData(1579 + i, DI))
                AllData(1589 + i, 1) = ParticleSizeString(AllData(1589 + i, DI))
                AllData(98 + i, 1) = ParticleSizeString(AllData(98 + i, DI))
            Next
        End If
        ' Row 97 shows a literal 0 when its source is zero, replacing the blank from above; this
        ' runs even without solid suspension.
        If ConvertDbl(AllData(97, DI)) = 0.0# Then AllData(97, 1) = "0"

        ' These four rows are rounded to three significant figures and blanked when zero; they
        ' read column 1, so they depend on the first loop.
        AllData(1122, 1) = PFNNoZero(ConvertDbl(Format(ConvertDbl(AllData(1122, 1)), "0.00E+00")))
        AllData(1123, 1) = PFNNoZero(ConvertDbl(Format(ConvertDbl(AllData(1123, 1)), "0.00E+00")))
        AllData(2137, 1) = PFNNoZero(ConvertDbl(Format(ConvertDbl(AllData(2137, 1)), "0.00E+00")))
        AllData(2143, 1) = PFNNoZero(ConvertDbl(Format(ConvertDbl(AllData(2143, 1)), "0.00E+00")))
        ' Per impeller slot the rows repeat with stride 19 from row 906 and stride 17 from row
        ' 752. A shown 0 is blanked, and rows 757 and 917 are blanked when their companion row is
        ' empty. Slots not set in column 1 lose rows 1350, 758 and 917.
        For i = 0 To 7
            If AllData(907 + 19 * i, 1) = "0" Then AllData(907 + 19 * i, 1) = ""
            If AllData(752 + 17 * i, 1) = "0" Then AllData(752 + 17 * i, 1) = ""
            If AllData(762 + 17 * i, 1) = "0" Then AllData(762 + 17 * i, 1) = ""
            If AllData(763 + 17 * i, 1) = "0" Then AllData(763 + 17 * i, 1) = ""
            If AllData(758 + 17 * i, 1) = "" Then AllData(757 + 17 * i, 1) = ""
            If AllData(906 + 19 * i, 1) = "" Then AllData(917 + 19 * i, 1) = ""

            If Not ImpSet(i, 1) Then
                AllData(1350 + i, 1) = ""
                AllData(758 + 17 * i, 1) = ""
                AllData(917 + 19 * i, 1) = ""
            End If
        Next

        ' OperatingVolumeString may return a comma from DecSepUI; without CommaAsSeparator it is
        ' turned back into a point so the final pass starts from points.
        AllData(72, 1) = OperatingVolumeString(DI)
        If Not CommaAsSeparator Then AllData(72, 1) = AllData(72, 1).Replace(",", ".")
        ' Raw user volume entries are copied unformatted.
        AllData(1087, 1) = AllData(1087, DI)
        AllData(1088, 1) = AllData(1088, DI)
        ' In non-metric mode an operating pressure between 101300 and 101355 is shown as the fixed
        ' text 14.7, replacing the converted value.
        If Not MetricUnits Then
            If OperatingPressure(DI) < 101355.0# And OperatingPressure(DI) > 101300.0# Then
                AllData(66, 1) = "14.7"
            End If
        End If

        ' Rows 1090 to 1097 appear only for yield-stress fluids and set impeller slots, with one
        ' or two decimals.
        For j = 0 To 7
            If ViscosityModel(0, DI) = "Yield Stress" And ImpSet(j, DI) Then
                AllData(1090 + j, 1) = Format(ConvertDbl(AllData(1090 + j, DI)), "0.0#")
            Else
                AllData(1090 + j, 1) = ""
            End If
        Next
        ' Rows 414, 434, 454 and 474, one per drive, are blank where AngledDriveAllowed is false.
        If Not AngledDriveAllowed(0, DI) Then AllData(414, 1) = ""
        If Not AngledDriveAllowed(1, DI) Then AllData(434, 1) = ""
        If Not AngledDriveAllowed(2, DI) Then AllData(454, 1) = ""
        If Not AngledDriveAllowed(3, DI) Then AllData(474, 1) = ""

        ' Gas Dispersion Description

        If GasDispersion(DI) Then AllData(1119, 1) = Format(ConvertDbl(AllData(1119, DI)), "0.0%")
        ' Row 1119 was just formatted as a percentage, so 0.123 shows 12.3%. Without gas
        ' dispersion only row 1115 is blanked. With it, the gas rows are blanked for horizontal
        ' cylinders or zero gas flow. And binds tighter than Or, and ChoseASparger is False, so
        ' the unbaffled-vessel test never triggers the blanking.
        If Not GasDispersion(DI) Then
            AllData(1115, 1) = ""
        ElseIf VesselStyle(DI) = "Cylindrical - Horizontal" Or GasFlowKgs(DI) <= 0.0# Or CalcGasDispersion.GasDispersionInUnbaffledVesselCase(DI) And ChoseASparger Then
            AllData(617, 1) = ""
            AllData(618, 1) = ""
            AllData(1119, 1) = ""
            AllData(619, 1) = ""
            AllData(620, 1) = ""
            AllData(1113, 1) = ""
            AllData(1122, 1) = ""
            AllData(1123, 1) = ""
        End If
        ' Rows 1122 and 1123 need a positive row 1124 in DI.
        If ConvertDbl(AllData(1124, DI)) <= 0.0# Then
            AllData(1122, 1) = ""
            AllData(1123, 1) = ""
        End If
        ' These checks compare the source text in column DI with exactly "0" and then blank column
        ' 1; drive groups repeat with stride 20.
        If AllData(1204, DI) = "0" Then AllData(1204, 1) = ""
        If AllData(1211, DI) = "0" Then AllData(1211, 1) = ""
        For j = 0 To 3
            If AllData(406 + 20 * j, DI) = "0" Then AllData(406 + 20 * j, 1) = ""
            If AllData(413 + 20 * j, DI) = "0" Then AllData(413 + 20 * j, 1) = ""
            If AllData(414 + 20 * j, DI) = "0" Then AllData(414 + 20 * j, 1) = ""
        Next

        ' Four groups with stride 18: non-positive values in column 1 are blanked.
        For j = 0 To 3
            If ConvertDbl(AllData(226 + 18 * j, 1)) <= 0 Then AllData(226 + 18 * j, 1) = ""
            If ConvertDbl(AllData(669 + 18 * j, 1)) <= 0 Then AllData(669 + 18 * j, 1) = ""
        Next

        ' Repeats the lighter-solid blanking for rows 604 to 612, including rows the earlier list
        ' did not cover.
        If SolidSuspension(DI) And SolidDensity(DI) < Density(0, DI) Then
            AllData(604, 1) = ""
            AllData(605, 1) = ""
            AllData(606, 1) = ""
            AllData(607, 1) = ""
            AllData(608, 1) = ""
            AllData(609, 1) = ""
            AllData(610, 1) = ""
            AllData(611, 1) = ""
            AllData(612, 1) = ""
        End If

        ' Mechanical Design

        If MetricUnits Then
            ' Metric scale-up pressure for DsgnActive, divided by 101325 whether or not the bar
            ' item is checked.
            AllData(1070, 1) = PFN(ScaleUpNewPressure(DsgnActive) / 101325.0#)
        End If

        ' Drives that are in use and have connected impellers get a % suffix on non-empty rows
        ' 1504, 1512 and 1516; other drives have eight rows cleared. The suffix is not doubled on
        ' later calls, because the first loop rebuilds column 1 each time.
        For j = 0 To 3
            If DriveSet(j, 1) And NrImpellersConnectedToDrive(j, DI) > 0 Then
                If AllData(1504 + j, 1) <> "" Then AllData(1504 + j, 1) = AllData(1504 + j, 1) + "%"
                If AllData(1512 + j, 1) <> "" Then AllData(1512 + j, 1) = AllData(1512 + j, 1) + "%"
                If AllData(1516 + j, 1) <> "" Then AllData(1516 + j, 1) = AllData(1516 + j, 1) + "%"

            Else
                AllData(1496 + j, 1) = ""
                AllData(1500 + j, 1) = ""
                AllData(1504 + j, 1) = ""
                AllData(1512 + j, 1) = ""
                AllData(1516 + j, 1) = ""
                AllData(1450 + j, 1) = ""
                AllData(1454 + j, 1) = ""
                AllData(1458 + j, 1) = ""
            End If
        Next
        ' Weight rows 1486 to 1493 are blank for impellers with zero ImpWeight.
        For j = 0 To 7
            If ImpWeight(j, DI) = 0 Then AllData(1486 + j, 1) = ""
        Next

        ' Bands for row 753 + 17 j: non-positive is blank; above 10000 or at most 0.1 is exponent
        ' form; from 100 whole; from 10 one decimal; otherwise up to two decimals. Examples: 250
        ' gives 250, 12.34 gives 12.3, 1.0 gives 1 and 0.05 gives 5.00E-02.
        For j = 0 To 7
            f = ConvertDbl(AllData(753 + 17 * j, DI))
            Select Case f
                Case Is <= 0.0#
                    AllData(753 + 17 * j, 1) = ""
                Case Is > 10000.0#
                    AllData(753 + 17 * j, 1) = Format(f, "0.00E+00")
                Case Is >= 100.0#
                    AllData(753 + 17 * j, 1) = Format(f, "0")
                Case Is >= 10.0#
                    AllData(753 + 17 * j, 1) = Format(f, "0.#")
                Case Is > 1.0#
                    AllData(753 + 17 * j, 1) = Format(f, "0.##")
                Case Is > 0.1
                    AllData(753 + 17 * j, 1) = Format(f, "0.##")
                Case Else
                    AllData(753 + 17 * j, 1) = Format(f, "0.00E+00")
            End Select
        Next

        ' Row 540 uses the same bands as the per-impeller rows above.
        f = ConvertDbl(AllData(540, DI))
        Select Case f
            Case Is <= 0.0#
                AllData(540, 1) = ""
            Case Is > 10000.0#
                AllData(540, 1) = Format(f, "0.00E+00")
            Case Is >= 100.0#
                AllData(540, 1) = Format(f, "0")
            Case Is >= 10.0#
                AllData(540, 1) = Format(f, "0.#")
            Case Is > 1.0#
                AllData(540, 1) = Format(f, "0.##")
            Case Is > 0.1
                AllData(540, 1) = Format(f, "0.##")
            Case Else
                AllData(540, 1) = Format(f, "0.00E+00")
        End Select

        ' Sparger rows 1633 to 1636 are cleared first and refilled only for set spargers with
        ' positive values while gas flows.
        For j = 0 To 3
            AllData(1633 + j, 1) = ""
        Next

        If GasDispersion(DI) And GasFlowKgs(DI) > 0 Then
            For j = 0 To 3
                If SpargerSet(j, DI) And ConvertDbl(AllData(1633 + j, DI)) > 0 Then
                    If MetricUnits Then
                        If AppMain.TsPressureBar.Checked Then
                            AllData(1633 + j, 1) = PFNNoZero(ConvertDbl(AllData(1633 + j, DI)) / 100000.0#)
                        Else
                            AllData(1633 + j, 1) = PFNNoZero(ConvertDbl(AllData(1633 + j, DI)) / 101325.0#)
                        End If
                    Else
                        ' Non-metric sparger pressure uses a fixed factor with two decimals
                        ' instead of AllDataConversion.
                        AllData(1633 + j, 1) = Format(ConvertDbl(AllData(1633 + j, DI)) * 0.0001450377377, "0.00")
                    End If
                End If
            Next
        End If
        ' Raw copy of rows 649 and 650.
        AllData(649, 1) = AllData(649, DI)
        AllData(650, 1) = AllData(650, DI)

        ' Keyed on slot 1 of HeatTransfer: rows 627 to 630 are written with three-figure exponent
        ' format, and any zero in rows 623 to 648 is blanked. The loop after the resistance rows
        ' writes rows 627 to 630 again, so that later loop decides their text.
        If HeatTransfer(1) Then
            For i = 627 To 630
                If MetricUnits Then
                    f = Val(AllData(i, DI))
                    AllData(i, 1) = PFNnoZeroE3(f)

                Else
                    f = Val(AllData(i, DI)) * AllDataConversion(i, 0) + AllDataConversion(i, 1)
                    AllData(i, 1) = PFNnoZeroE3(f)
                End If
            Next

            For i = 623 To 648
                If ConvertDbl(AllData(i, 1)) = 0.0# Then AllData(i, 1) = ""
            Next
        End If
        ' Factor for the fouling and external resistance rows; non-metric display multiplies by a
        ' fixed constant, and PFNnoZeroE2 keeps zero blank.
        DensityMetricISO = 1.0#
        If Not MetricUnits Then DensityMetricISO = 5.678263

        AllData(1709, 1) = PFNnoZeroE2(ThrmFoulingResWallJacket(DI) * DensityMetricISO)
        AllData(1710, 1) = PFNnoZeroE2(ThrmFoulingResBottomJacket(DI) * DensityMetricISO)
        AllData(1711, 1) = PFNnoZeroE2(ThrmFoulingResCoils(DI) * DensityMetricISO)
        AllData(181, 1) = PFNnoZeroE2(HeatWallExtResistance(DI) * DensityMetricISO)
        AllData(187, 1) = PFNnoZeroE2(HeatBottomExtResistance(DI) * DensityMetricISO)
        AllData(199, 1) = PFNnoZeroE2(HeatTubeExtResistance(DI) * DensityMetricISO)

        ' A second factor for rows 627 to 630 and 640 to 643, which these loops always rewrite.
        DensityMetricISO = 1.0#
        If Not MetricUnits Then DensityMetricISO = 0.176110194261872

        For i = 627 To 630
            AllData(i, 1) = PFNnoZeroE3(ConvertDbl(AllData(i, DI)) * DensityMetricISO)
        Next

        For i = 640 To 643
            AllData(i, 1) = PFNnoZeroE3(ConvertDbl(AllData(i, DI)) * DensityMetricISO)
        Next
        ' Non-metric conductivity rows use the conversion of their own row index, with up to two
        ' decimals.
        If Not MetricUnits Then
            AllData(180, 1) = StringFromDoubleMax2Digits(HeatWallConductivity(DI), 180)
            AllData(186, 1) = StringFromDoubleMax2Digits(HeatBottomConductivity(DI), 186)
            AllData(198, 1) = StringFromDoubleMax2Digits(HeatTubeConductivity(DI), 198)
        End If
        ' Thermal fluid properties and heat generation go through the unit-aware helpers with
        ' their own row indices; the heat generation rows blank zero.
        AllData(1684, 1) = StringFromDouble(ThermalFluidDensity(DI), 1684)
        AllData(1685, 1) = StringFromDouble(ThermalFluidViscosity(DI), 1685)
        AllData(1686, 1) = StringFromDouble(ThermalFluidHeatCP(DI), 1686)
        AllData(1687, 1) = StringFromDouble(ThermalFluidConductivityK(DI), 1687)
        AllData(1680, 1) = StringFromDoubleZeroIsBlank(ThrmHeatGenPerMass(DI), 1680)
        AllData(1681, 1) = StringFromDoubleZeroIsBlank(ThrmHeatGenTotal(DI), 1681)
        ' Metric only: rows 631 to 634 and 644 to 647 show one thousandth of the stored value, and
        ' rows 1728 to 1733 and 1735 to 1740 show it as stored, all at four significant figures
        ' with zero blank.
        If MetricUnits Then
            For i = 631 To 634
                AllData(i, 1) = StringFromDoubleZeroIsBlank4Digits(CStr(0.001 * ConvertDbl(AllData(i, DI))), i)
            Next
            For i = 644 To 647
                AllData(i, 1) = StringFromDoubleZeroIsBlank4Digits(CStr(0.001 * ConvertDbl(AllData(i, DI))), i)
            Next

            For i = 1728 To 1733
                AllData(i, 1) = StringFromDoubleZeroIsBlank4Digits(CStr(ConvertDbl(AllData(i, DI))), i)
            Next
            For i = 1735 To 1740
                AllData(i, 1) = StringFromDoubleZeroIsBlank4Digits(CStr(ConvertDbl(AllData(i, DI))), i)
            Next

        End If

        ' When temperatures are not given as averages, the rows for coils, wall jacket or bottom
        ' jacket are blanked where that flow is not positive.
        If Not ThrmSpecifyAverageT(DI) Then
            If ThrmTotalFlowCoils(DI) <= 0.0# Then
                AllData(1693, 1) = ""
                AllData(200, 1) = ""
            End If
            If ThrmTotalFlowWallJacket(DI) <= 0.0# Then
                AllData(1691, 1) = ""
                AllData(182, 1) = ""
            End If
            If ThrmTotalFlowBottomJacket(DI) <= 0.0# Then
                AllData(1692, 1) = ""
                AllData(188, 1) = ""
            End If
        End If


        ' Rows 1713 to 1741 need both heat transfer and a cylindrical vessel.
        If Not (HeatTransfer(DI) And CylindricalVessel(DI)) Then
            For i = 1713 To 1741
                AllData(i, 1) = ""
            Next
        End If

        ' Checks the raw DI text, so a source row 600 or 609 that is empty hides its companion
        ' row.
        If AllData(600, DI) = "" Then AllData(1232, 1) = ""
        If AllData(609, DI) = "" Then AllData(1233, 1) = ""

        ' Blade Automatic Calcs


        For j = 0 To 7
            ' Row 1743 + j needs WDatHubInput. Row 1751 + j needs a set impeller with positive
            ' diameter and positive ImpMinBladeThickness, read for DsgnActive; non-metric display
            ' divides it by 0.0254 with up to two decimals.
            If Not WDatHubInput(j, DI) Then AllData(1743 + j, 1) = ""
            If ImpSet(j, DI) And ImpMinBladeThickness(j, DsgnActive) > 0 And ImpD(j, DI) > 0 Then
                If Not MetricUnits Then
                    AllData(1751 + j, 1) = Format(ConvertDbl(CType(AllData(1751 + j, DI) / 0.0254, String)), "0.0#")
                End If
            Else
                AllData(1751 + j, 1) = ""
            End If
        Next

        ' Vortex Hoogte


        If (VortexDepthAD(DI) > 0.0#) Then
            ' Rows change only with a positive VortexDepthAD: row 1219 is shown with up to three
            ' decimals in metric mode, or divided by 0.0254 otherwise; row 1332 copies that
            ' result, and row 1333 gets its own formatting.
            If MetricUnits Then
                AllData(1219, 1) = Format(ConvertDbl(AllData(1219, DI)), "0.0##")
            Else
                AllData(1219, 1) = Format(ConvertDbl(CType(AllData(1219, DI) / 0.0254, String)), "0.0#")
            End If
            AllData(1332, 1) = AllData(1219, 1)
            AllData(1333, 1) = Format(ConvertDbl(AllData(1333, DI)), "0.0##")
        End If

        ' Row 552 is reformatted only with gas dispersion, positive gas flow and a non-zero value;
        ' otherwise the first-loop text remains.
        If (GasDispersion(DI) And GasFlowKgs(DI) > 0.0#) And ConvertDbl(AllData(552, DI)) <> 0.0# Then AllData(552, 1) = Format(ConvertDbl(AllData(552, DI)), "0.0##")


        ' Thrust rows 1350, 1358 and 1366 of a slot are all blank when ThrustNumberAD is zero or
        ' the slot is unset in column 1; otherwise only row 1350 is rewritten.
        For j = 0 To 7
            If ThrustNumberAD(j, DI) = 0.0# Or Not ImpSet(j, 1) Then
                AllData(1350 + j, 1) = ""
                AllData(1358 + j, 1) = ""
                AllData(1366 + j, 1) = ""
            Else
                AllData(1350 + j, 1) = Format(ThrustNumberAD(j, DI), "0.0##")
            End If
        Next
        ' With automatic baffle design or positioning, the listed styles lose row 296 + 11 j; the
        ' loop below also blanks four more rows for a None style, whatever the automatic setting.
        If BaffleDesignAuto(1) Or BaffleAutomaticPositioning(1) Then
            For j = 0 To 3
                Select Case BaffleStyle(j, 1)
                    Case "Concave", "Fin Baffle", "Flattened Pipe", "H-Style", "D-Style", "Finger (2)", "Finger (3)", "Finger (4)", "Round Pipe", "None"
                        AllData(296 + j * 11, 1) = ""
                End Select
            Next
        End If
        For j = 0 To 3
            Select Case BaffleStyle(j, 1)
                Case "None"
                    AllData(296 + j * 11, 1) = ""
                    AllData(297 + j * 11, 1) = ""
                    AllData(298 + j * 11, 1) = ""
                    AllData(293 + j * 11, 1) = ""
                    AllData(294 + j * 11, 1) = ""
            End Select
        Next


        ' Auto-designed shafts show AutoShaftTorqueToUse; others are blank.
        For j = 0 To 3
            If ShaftDesignAuto(j, DI) Then
                AllData(1858 + j, 1) = AutoShaftTorqueToUse(j, DI)
            Else
                AllData(1858 + j, 1) = ""
            End If
        Next

        ' Flow rows are rescaled from per second to per hour or per minute as the toolbar selects;
        ' with neither item checked, or in non-metric mode, the first-loop text stays.
        If MetricUnits And AppMain.TsFlowRateM3HR.Checked Then
            AllData(95, 1) = PFNNoZero(ConvertDbl(AllData(95, DI)) * 3600.0#)
            AllData(1694, 1) = PFNNoZero(ConvertDbl(AllData(1694, DI)) * 3600.0#)
            AllData(1695, 1) = PFNNoZero(ConvertDbl(AllData(1695, DI)) * 3600.0#)
            AllData(1696, 1) = PFNNoZero(ConvertDbl(AllData(1696, DI)) * 3600.0#)
            AllData(1700, 1) = PFNNoZero(ConvertDbl(AllData(1700, DI)) * 3600.0#)
            AllData(1701, 1) = PFNNoZero(ConvertDbl(AllData(1701, DI)) * 3600.0#)
            AllData(1702, 1) = PFNNoZero(ConvertDbl(AllData(1702, DI)) * 3600.0#)

        ElseIf MetricUnits And AppMain.TsFlowRateM3MIN.Checked Then
            AllData(95, 1) = PFNNoZero(ConvertDbl(AllData(95, DI)) * 60.0#)
            AllData(1694, 1) = PFNNoZero(ConvertDbl(AllData(1694, DI)) * 60.0#)
            AllData(1695, 1) = PFNNoZero(ConvertDbl(AllData(1695, DI)) * 60.0#)
            AllData(1696, 1) = PFNNoZero(ConvertDbl(AllData(1696, DI)) * 60.0#)
            AllData(1700, 1) = PFNNoZero(ConvertDbl(AllData(1700, DI)) * 60.0#)
            AllData(1701, 1) = PFNNoZero(ConvertDbl(AllData(1701, DI)) * 60.0#)
            AllData(1702, 1) = PFNNoZero(ConvertDbl(AllData(1702, DI)) * 60.0#)
        End If

        ' 1 = 1 is always true, so rows 1918 to 1925 are always blank, whatever
        ' DetailedMechanicalDesign returns.
        If (1 = 1) Or Not DetailedMechanicalDesign(DI) Then
            AllData(1922, 1) = ""
            AllData(1923, 1) = ""
            AllData(1924, 1) = ""
            AllData(1925, 1) = ""
            AllData(1918, 1) = ""
            AllData(1919, 1) = ""
            AllData(1920, 1) = ""
            AllData(1921, 1) = ""
        End If
        ' Rows 1958 to 1965: above 100 whole through CInt, which rounds half to even; above 10 one
        ' decimal; above 0 up to two decimals; else blank. 150.5 gives 150 and 12.34 gives 12.3.
        For j = 1958 To 1965
            Select Case ConvertDbl(AllData(j, DI))
                Case Is > 100.0#
                    AllData(j, 1) = CStr(CInt(ConvertDbl(AllData(j, DI))))
                Case Is > 10.0#
                    AllData(j, 1) = Format(ConvertDbl(AllData(j, DI)), "0.#")
                Case Is > 0.0#
                    AllData(j, 1) = Format(ConvertDbl(AllData(j, DI)), "0.##")
                Case Else
                    AllData(j, 1) = ""
            End Select
        Next

        ' Custom power-number rows copy raw DI text for set impellers only, and are all blank when
        ' the feature is off.
        If Not CustomAdjustPowerNrEnabled(DI) Then
            For j = 1902 To 1909
                AllData(j, 1) = ""
            Next
        Else
            For j = 0 To 7
                If ImpSet(j, DI) Then
                    AllData(1902 + j, 1) = AllData(1902 + j, DI)
                Else
                    AllData(1902 + j, 1) = ""
                End If
            Next
        End If


        ' The pumping counterpart formats CustomAdjustPumpingNrValue with up to three decimals.
        If Not CustomAdjustPumpingNrEnabled(DI) Then
            For j = 2038 To 2045
                AllData(j, 1) = ""
            Next
        Else
            For j = 0 To 7
                If ImpSet(j, DI) Then
                    AllData(2038 + j, 1) = Format(CustomAdjustPumpingNrValue(j, DI), "0.0##")
                Else
                    AllData(2038 + j, 1) = ""
                End If
            Next
        End If
        ' Rows 1815 to 1822 show raw user values only with gas dispersion, a set impeller and a
        ' positive PgPuUserSpecifiedValue.
        If Not GasDispersion(DI) Then
            For j = 1815 To 1822
                AllData(j, 1) = ""
            Next
        Else
            For j = 0 To 7
                If ImpSet(j, DI) And PgPuUserSpecifiedValue(j, DI) > 0.0# Then
                    AllData(1815 + j, 1) = AllData(1815 + j, DI)
                Else
                    AllData(1815 + j, 1) = ""
                End If
            Next
        End If

        ' Row 1398 + j needs a positive ImpCountSubmergedAD and a set impeller. Row 1980 + j shows
        ' that count as text for set impellers with positive ImpCount.
        For j = 0 To 7
            If ImpCountSubmergedAD(j, DI) <= 0 Or Not ImpSet(j, DI) Then AllData(1398 + j, 1) = ""
        Next

        For j = 0 To 7
            If Not ImpSet(j, DI) Or ImpCount(j, DI) <= 0 Then
                AllData(1980 + j, 1) = ""
            Else
                AllData(1980 + j, 1) = CType(ImpCountSubmergedAD(j, DI), String)
            End If

        Next

        ' The half-time rows are blank when not positive.
        If ReactionHalfTimeAD(0, DI) <= 0.0# Then AllData(2104, 1) = ""
        If ReactionHalfTimeAD(1, DI) <= 0.0# Then AllData(2105, 1) = ""

        ' Percentage rows that rounded to 0% are blanked.
        If AllData(1343, 1) = "0%" Then AllData(1343, 1) = ""
        If AllData(601, 1) = "0%" Then AllData(601, 1) = ""
        If AllData(610, 1) = "0%" Then AllData(610, 1) = ""

        ' Final separator pass over rows 48 to 2200, skipping type 2 rows. With spreadsheet
        ' auto-detect and a known PC separator, every point becomes that separator; otherwise
        ' points become commas only when CommaAsSeparator is set. It runs after every step that
        ' parses column 1 text.
        If SendToSpreadsheet And AppMain.TsAutoDetect.Checked And PcDecimalSeparator <> "" Then
            For i = 48 To 2200
                If AllDataType(i) <> 2 Then
                    AllData(i, 1) = AllData(i, 1).Replace(".", PcDecimalSeparator)
                End If
            Next
        Else
            If CommaAsSeparator Then
                For i = 48 To 2200
                    If AllDataType(i) <> 2 Then
                        AllData(i, 1) = AllData(i, 1).Replace(".", ",")
                    End If
                Next
            End If
        End If
    End Sub

End Module
