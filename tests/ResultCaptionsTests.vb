Imports System.Reflection

<Collection("Program")>
Public Class ResultCaptionsTests
    ''' <summary>
    ''' The fixture argument is accepted so the class can join the "Program" collection, but it is
    ''' never stored; every test works through shared program state instead.
    ''' </summary>
    Public Sub New(f As ProgramFixture)
    End Sub

    <Fact>
    Public Sub ResultsTabShowsCaptionedRowsWithUnits()
        ProgramFixture.Reset()
        Ui.Click(AppMain.TsUSunits)
        ' Captions are read in US units first and metric second, so the test ends in metric, the
        ' units the other checks in this class start from.
        Dim us As String() = ShownResultRows()
        Ui.Click(AppMain.TsMetric)
        Dim metric As String() = ShownResultRows()
        ' Only the first five shown rows are compared. Captions with units change their bracketed
        ' part between the two systems, while unitless captions stay the same.
        Assert.Equal({"Blending M-Scale", "Bulk Fluid Vel. (m/s)", "Blend Time (h:m:s)", "Total Flow Q (m³/s)", "Turnovers / min (1/min)"}, metric.Take(5))
        Assert.Equal({"Blending M-Scale", "Bulk Fluid Vel. (ft/min)", "Blend Time (h:m:s)", "Total Flow Q (gal/min)", "Turnovers / min (1/min)"}, us.Take(5))
        Assert.Contains("P/V (kW/m³)", metric)
        Assert.Contains("P/V (HP/1000 Gal)", us)
    End Sub

    <Theory, InlineData(True), InlineData(False)>
    Public Sub ResultsCsvReadsBackIntoTheSameDesign(metric As Boolean)
        ProgramFixture.Reset()
        Ui.Enter(AppMain.TB011vesseldiameter, "2.5")
        Ui.Enter(AppMain.TB018operatingtemp, "40")
        Ui.Click(If(metric, AppMain.TsMetric, AppMain.TsUSunits))
        Dim csv As String = Path.Combine(ProgramFixture.Home, "design.csv")
        FileSaveCSVfile.SaveCSVfile(csv, DsgnActive)
        ' Indexes 0 to 22 stay Nothing. Only rows from 23 up are copied and later compared, which
        ' matches the filter on the CSV lines below.
        Dim saved(2148) As String
        For n = 23 To 2148 : saved(n) = AllData(n, DsgnActive) : Next
        ' Skip(1) drops the header line. Field 2 holds the row number, so Val keeps only rows 23
        ' and up.
        Dim lines = File.ReadAllLines(csv).Skip(1).Select(Function(l) l.Split(","c)).Where(Function(f) Val(f(2)) >= 23).ToList()
        ' The order is captured before Reset, so the rows are checked against the order that was
        ' in force when the file was written.
        Dim order As List(Of String) = ReportOrder.ToList()
        ' Switching to metric before Reset and the read means the test ends in metric, whichever
        ' units the file was saved in.
        Ui.Click(AppMain.TsMetric)
        ProgramFixture.Reset()
        FileReadCSVfile.CSVFileRead(csv, DsgnActive)

        Assert.True(lines.Count > 300)
        Dim last As Integer = 0
        For Each f In lines
            Dim n As Integer = CInt(f(2))
            Assert.Equal(ADcap(n, 0), f(3))
            ' Positions in the order list must never decrease down the file. For example,
            ' positions 0, 0, 3, 7 pass, but 3 followed by 2 fails. The variable last starts at 0.
            Assert.True(order.IndexOf(ADcap(n, 5)) >= last, "row " & n & " out of SetReportOrder's order")
            last = order.IndexOf(ADcap(n, 5))
            ' Rows with an empty field 5, or whose ADcap column 5 is one of the listed codes, have
            ' only their caption and order checked, not their value.
            If f(5) = "" Or {"U", "S", "V", "V1", "W", "X0", "Y"}.Contains(ADcap(n, 5)) Then Continue For
            If AllDataType(n) = 3 Then
                ' The tolerance is relative 1e-4 plus an absolute 1e-9. A saved value of 2.5
                ' allows a difference of about 0.00025, while a saved 0 allows only 1e-9.
                Assert.True(Math.Abs(ConvertDbl(AllData(n, DsgnActive)) - ConvertDbl(saved(n))) <= 0.0001 * Math.Abs(ConvertDbl(saved(n))) + 0.000000001, "row " & n & ": " & saved(n) & " read back as " & AllData(n, DsgnActive))
            ElseIf AllDataType(n) = 2 Then
                Assert.Equal(ConvertBool(saved(n)), ConvertBool(AllData(n, DsgnActive)))
            Else
                Assert.True(saved(n).Trim = AllData(n, DsgnActive).Trim, "row " & n & ": " & saved(n) & " read back as " & AllData(n, DsgnActive))
            End If
        Next
        ' The 2.5 typed before saving comes back after Reset. This shows the read restored the
        ' file's design rather than the reset default.
        Assert.Equal(2.5, VesselT(0, DsgnActive), 4)
    End Sub

    <Fact>
    Public Sub ReportTekstHidesRowsByCodeAndKeepsPercentRowsUnconverted()
        ProgramFixture.Reset()
        ' With row 237 set to "0.3", ReportTekst still returns empty text for it and for row 88,
        ' while row 219 gives text.
        AllData(237, DsgnActive) = "0.3"
        Assert.NotEqual("", ReportTekst(219, DsgnActive))
        Assert.Equal("", ReportTekst(237, DsgnActive))
        Assert.Equal("", ReportTekst(88, DsgnActive))
        Ui.Click(AppMain.TsUSunits)
        ' Rows 402 and 51 are checked while US units are shown. The switch back to metric
        ' afterwards restores the units the other tests expect.
        Assert.StartsWith("80.00", ReportTekst(402, DsgnActive))
        Assert.Equal("393701E-04", ReportTekst(51, DsgnActive))
        Ui.Click(AppMain.TsMetric)
    End Sub

    ''' <summary>Seconds that round up to a full minute carry on into the hour.</summary>
    <Fact>
    Public Sub TimeJustUnderAnHourShowsAsOneHour()
        ' 3599.6 s rounds to 3600 s. The 60 minutes must carry into one hour, giving 01:00:00
        ' rather than 00:59:60.
        Assert.Equal("01:00:00", TimeString(3599.6))
    End Sub

    ''' <summary>
    ''' Returns the trimmed, non-blank captions of labels LbRt0 to LbRt35 in index order, so hidden
    ''' or empty result rows drop out.
    ''' </summary>
    Private Shared Function ShownResultRows() As String()
        Dim rows As New List(Of String)
        For i = 0 To 35
            ' Both NonPublic and Public flags are passed so the property is found whatever its
            ' access. A name that does not exist makes GetProperty return Nothing, and the call
            ' then throws.
            Dim caption As Label = CType(GetType(AppMainWF).GetProperty("LbRt" & i, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(AppMain), Label)
            If caption.Text.Trim <> "" Then rows.Add(caption.Text.Trim)
        Next
        Return rows.ToArray()
    End Function
End Class
