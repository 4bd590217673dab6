Imports System.Linq

''' <summary>
''' The batch modes, each run in a child process behind the expiry check with the program's
''' command line (switch, file); the tests read the files the run wrote.
''' </summary>
<Collection("Program")>
Public Class BatchJobTests
    Private ReadOnly Dir As String = Path.Combine(ProgramFixture.Home, Guid.NewGuid().ToString("N"))

    Public Sub New(f As ProgramFixture)
        Directory.CreateDirectory(Dir)
    End Sub

    ''' <summary>The default design with another vessel diameter (row 51), saved by the program.</summary>
    Private Function DesignFile(name As String, diameter As String) As String
        ProgramFixture.Reset()
        AllData(51, 6) = diameter
        FileManagement.FileWrite(Path.Combine(Dir, name))
        Return Path.Combine(Dir, name)
    End Function

    ''' <summary>The vessel diameters (row 51) of the designs in a design file, in design order.</summary>
    Private Shared Function Diameters(designFile As String) As String()
        Dim l As String() = File.ReadAllLines(designFile)
        Dim s As Integer = Array.IndexOf(l, "DataStart") + 1
        Return Enumerable.Range(0, (l.Length - s) \ 3).Where(Function(k) l(s + 3 * k + 1) = "51").Select(Function(k) l(s + 3 * k + 2)).ToArray()
    End Function

    Private Function Written() As String()
        Return Directory.GetFiles(Dir).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>Each -processcsv switch writes the results CSV and what it asks for; the # commands scale the design.</summary>
    <Theory>
    <InlineData("-processcsv", "tank.csv tank_KM.csv")>
    <InlineData("-processcsvpng", "tank.csv tank_KM.csv tank_KM.png")>
    <InlineData("-processcsvhtml", "tank.csv tank_KM.HTML tank_KM.csv")>
    <InlineData("-processcsvhtmlpng", "tank.csv tank_KM.HTML tank_KM.csv tank_KM.png")>
    <InlineData("-processcsvpnghtml", "tank.csv tank_KM.HTML tank_KM.csv tank_KM.png")>
    <InlineData("-processcsvall", "tank.csv tank_KM.HTML tank_KM.csv tank_KM.fenvino tank_KM.png")>
    Public Sub ProcessCsvWritesTheFilesItsSwitchAsksFor(switch As String, expected As String)
        Dim csv As String = Path.Combine(Dir, "tank.csv")
        File.WriteAllLines(csv, {"Index, Unit, Value", "51,inch,100", "#SCALEUPNEWDIAMETERINMETER,2", "#SCALEUPNEWSTRAIGHTSIDETODIAMETERRATIO,1", "#SCALEUPNEWPRESSUREINPASCAL,101325", "#SCALEUPPERFORMSCALEUP"})
        Assert.Equal(0, Batch.Run(switch, csv))
        Assert.Equal(expected.Split(" "c), Written())
        Assert.Contains("Design Info,,9,Design Number,,1", File.ReadAllLines(Path.Combine(Dir, "tank_KM.csv")))
        If switch.EndsWith("all") Then Assert.Equal({"2"}, Diameters(Path.Combine(Dir, "tank_KM.fenvino")))
    End Sub

    ''' <summary>The listed designs, in list order, every design of a file and a CSV at any place; blank lines, missing files and # lines add none.</summary>
    <Fact>
    Public Sub CombineListJoinsTheListedDesignsInOrder()
        Dim list As String = Path.Combine(Dir, "list.txt")
        File.WriteAllLines(Path.Combine(Dir, "a.csv"), {"Index,Unit,Value", "51,mm,1100"})
        File.WriteAllLines(Path.Combine(Dir, "d.csv"), {"Index,Unit,Value", "51,mm,1400"})
        File.WriteAllLines(list, {Path.Combine(Dir, "a.csv"), "", Path.Combine(Dir, "missing.fenvino"), "#SETTINGSDRAWRULERSOFF", DesignFile("b.fenvino", "1.2"), Jobs.ProjectFile(2, 3), Path.Combine(Dir, "d.csv"), DesignFile("c.fenvino", "1.3")})
        Assert.Equal(0, Batch.Run("-combinelist", list))
        Assert.Equal({"1.1", "1.2", "2", "3", "1.4", "1.3"}, Diameters(list & ".fenvino"))
    End Sub

    ''' <summary>The combined designs and every design's drawing, report and CSV, then .DONE.</summary>
    <Fact>
    Public Sub ProcessListExportsEveryListedDesign()
        Dim list As String = Path.Combine(Dir, "list.txt")
        File.WriteAllLines(list, {DesignFile("a.fenvino", "1.1"), DesignFile("b.fenvino", "1.2")})
        Batch.Run("-processlist", list)
        Assert.Equal({"1.1", "1.2"}, Diameters(list & ".fenvino"))
        For Each f In {".DONE", "_KM_DesignList.HTML", "_KM_001.png", "_KM_001.HTML", "_KM_001.csv", "_KM_002.png"}
            Assert.True(File.Exists(list & f), f)
        Next
        Assert.False(File.Exists(list & "_KM_003.png"))
    End Sub

    <Fact>
    Public Sub ProcessListWithNoExistingFileMarksAnError()
        Dim list As String = Path.Combine(Dir, "list.txt")
        File.WriteAllLines(list, {Path.Combine(Dir, "missing.fenvino")})
        Batch.Run("-processlist", list)
        Assert.True(File.Exists(list & ".ERROR"))
        Assert.False(File.Exists(list & ".DONE"))
    End Sub

    ''' <summary>The exports are named after the file without its extension.</summary>
    <Fact>
    Public Sub ProcessFenviNoFileExportsEachDesign()
        Dim x As String = DesignFile("x.fenvino", "1.1")
        Batch.Run("-processkaemixfile", x)
        Assert.Equal({"x.fenvino", "x.fenvino.DONE", "x_KM_001.HTML", "x_KM_001.csv", "x_KM_001.png", "x_KM_DesignList.HTML"}, Written())
    End Sub
    Private Function ReadCsv(ParamArray lines As String()) As Integer
        ProgramFixture.Reset()
        File.WriteAllLines(Path.Combine(Dir, "design.csv"), lines)
        FileReadCSVfile.CSVFileRead(Path.Combine(Dir, "design.csv"), 6)
        Return 6
    End Function

    ''' <summary>CSV units: each unit the reader knows turns the value into the metric value AllData keeps.</summary>
    <Theory>
    <InlineData("51,cm,250", 51, 2.5)>
    <InlineData("51,mm,2500", 51, 2.5)>
    <InlineData("51,micron,2500000", 51, 2.5)>
    <InlineData("51,μm,2500000", 51, 2.5)>
    <InlineData("51,m,2.5", 51, 2.5)>
    <InlineData("72,gal,264.172", 72, 1.0)>
    <InlineData("65,K,300", 65, 26.85)>
    <InlineData("65,(°F),212", 65, 100)>
    <InlineData("66,atm,1", 66, 101325)>
    <InlineData("66,bar,1.5", 66, 150000)>
    <InlineData("76,SG,1.2", 76, 1200)>
    Public Sub CsvUnitIsConvertedToMetric(line As String, row As Integer, metric As Double)
        Dim d As Integer = ReadCsv("Index,Unit,Value", line)
        Assert.Equal(metric, ConvertDbl(AllData(row, d)), 3)
    End Sub

    ''' <summary>CSV layouts: the header picks the layout; a quoted category may hold a comma, a value a decimal comma; an unknown header loads nothing.</summary>
    <Theory>
    <InlineData("Category,Subcategory,Index,Variable,Unit,Value", "Vessel,Tank,51,Diameter,m,2.5", "2.5")>
    <InlineData("Category,Subcategory,Index,Variable,Unit,Value", """Vessel, main tank"",Tank,51,Diameter,m,2.5", "2.5")>
    <InlineData("Index, Variable, Unit, Value", "51,Diameter,m,2,5", "2.5")>
    <InlineData("Index,Unit,Value", "51,m,2.5", "2.5")>
    <InlineData("Category,Sub-category,Index,Variable,Unit,Value", "Vessel,Tank,51,Diameter,m,2.5", "1.0")>
    Public Sub CsvLayoutIsFoundFromTheHeader(header As String, line As String, diameter As String)
        Assert.Equal(diameter, AllData(51, ReadCsv(header, line)))
    End Sub

    ''' <summary>CSV # commands run in file order on the data above them; a value out of range is ignored.</summary>
    <Fact>
    Public Sub CsvCommandsRunInFileOrder()
        Dim d As Integer = ReadCsv("Index,Unit,Value", "51,m,2", "#QDSETMINMSCALE,7", "#QDPITCHEDBLADE", "#SCALEUPNEWDIAMETERINMETER,3", "#SCALEUPNEWDIAMETERINMETER,200", "#TOOLSRESIZEMOTORS")
        Assert.Equal("PBT", ImpShortNameAD(0, d))
        Assert.InRange(MScaleAD(d), 6.95, 8)
        Assert.Equal(3, ConvertDbl(AllData(1068, d)))
        Assert.Equal(StandardMotorKW.Skip(1).First(Function(k) k >= 100 * DrivePowerUsage(0, d) / DriveMaxLoad(0, d)), DriveKW(0, d))
    End Sub

    ''' <summary>A batch run that does not end the program gives the user back the units chosen before it.</summary>
    <Fact>
    Public Sub BatchSettingsComeBackWithTheUsersUnits()
        ProgramFixture.Reset()
        If Not MetricUnits Then Ui.Click(AppMain.TsMetric)
        BackupGUIsettings()
        SetGUIsettingsToDefaultForCSVfileProcessing()
        RestoreGUIsettingsFromBackup()
        Assert.True(MetricUnits)
        Assert.True(AppMain.TsMetric.Checked)
    End Sub
End Class
