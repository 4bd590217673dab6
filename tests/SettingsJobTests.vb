Imports System.Linq

''' <summary>Settings, units and display; help, about and the licence text; then the unit-conversion rule.</summary>
<Collection("Program")>
Public Class SettingsJobTests
    Private ReadOnly Log As String = Path.Combine(ProgramFixture.Home, "stand-in.log")

    Public Sub New(f As ProgramFixture)
        Environment.SetEnvironmentVariable("FENVINO_STUB_LOG", Log)
    End Sub

    ''' <summary>A unit switch: a menu item or toolbar item by name, or a key such as "Ctrl+U".</summary>
    Private Shared Sub Use(how As String)
        If how.StartsWith("Ctrl+") Then Jobs.Press(Keys.Control Or CType([Enum].Parse(GetType(Keys), how.Substring(5)), Keys)) Else Ui.Click(Ctl(how))
    End Sub

    ''' <summary>Each way of switching the units shows the design in those units; AllData stays metric.</summary>
    <Theory>
    <InlineData("TsUSunits", "TsMetric")>
    <InlineData("USAToolStripMenuItem", "MetricToolStripMenuItem")>
    <InlineData("Ctrl+U", "Ctrl+M")>
    Public Sub UnitSwitchShowsTheDesignInThoseUnits(toUS As String, toMetric As String)
        ProgramFixture.Reset()
        Use(toUS)
        Dim us As String() = {CStr(MetricUnits), AppMain.LB022vesseldiameter.Text, AppMain.LVdesignlist.Columns(3).Text, AppMain.TB011vesseldiameter.Text}
        Use(toMetric)
        Assert.Equal({"False", "Diameter (inch)", "T (inch)", "39.37"}, us)
        Assert.Equal({"True", "Diameter (m)", "T (m)", "1"}, {CStr(MetricUnits), AppMain.LB022vesseldiameter.Text, AppMain.LVdesignlist.Columns(3).Text, AppMain.TB011vesseldiameter.Text})
        Assert.Equal("1.0", AllData(51, DsgnActive))
    End Sub

    ''' <summary>A value typed in US units is stored in metric units: factors and the temperature offset.</summary>
    <Theory>
    <InlineData("TB011vesseldiameter", "100", 51, 2.54)>
    <InlineData("TB018operatingtemp", "212", 65, 100)>
    Public Sub ValueTypedInUsUnitsIsStoredMetric(box As String, text As String, row As Integer, metric As Double)
        ProgramFixture.Reset()
        Ui.Click(AppMain.TsUSunits)
        Ui.Enter(Ctl(box), text)
        Ui.Click(AppMain.TsMetric)
        Assert.Equal(metric, ConvertDbl(AllData(row, DsgnActive)), 4)
    End Sub

    ''' <summary>What a setting shows: a control's text, the result-table captions (LbRt*), a template value (#row) or a marker file (~name).</summary>
    Private Shared Function Probe(what As String) As String
        If what.StartsWith("~") Then Return File.Exists(Path.Combine(PathFolderAppDataFenviNo, what)).ToString()
        If what.StartsWith("#") Then Return AllData(CInt(what.Substring(1)), 0)
        If what = "LV" Then Return String.Join("|", AppMain.LVdesignlist.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(x) x.Text))
        If what = "LbRt*" Then Return String.Join("|", Enumerable.Range(0, 36).Select(Function(i) Ctl("LbRt" & i).Text))
        Return Ctl(what).Text
    End Function

    ''' <summary>A click on the setting changes what it shows, a second click puts it back.</summary>
    <Theory>
    <InlineData("TsSpeedDLinRPM", "TsDrive1SpeedLabel")>
    <InlineData("TsPressureBar", "LB032oppressure")>
    <InlineData("TsParticleDmm", "LB060particlediameter")>
    <InlineData("TsParticleDmicron", "LB060particlediameter")>
    <InlineData("TsFlowRateM3HR", "LB057liqflowrate2")>
    <InlineData("TsFlowRateM3MIN", "LB057liqflowrate2")>
    <InlineData("TsTurbulenceDetails", "LbRt*")>
    <InlineData("TsClockwise", "#405")>
    <InlineData("TsCounterClockwise", "#405")>
    <InlineData("TsCommaGUI", "LV")>
    <InlineData("TsCommaGUI", "~guicommadecsep")>
    <InlineData("TsComma", "~reportcommadecsep")>
    <InlineData("TsAutoDetect", "~donotautodetect")>
    Public Sub SettingChangesWhatItShowsAndBack(item As String, what As String)
        ProgramFixture.Reset()
        AppMain.TabControlRight.SelectedTab = AppMain.TabResults
        Dim before As String = Probe(what)
        Assert.True(Shown(Ctl(item)))
        Ui.Click(Ctl(item))
        Dim after As String = Probe(what)
        Ui.Click(Ctl(item))
        Assert.NotEqual(before, after)
        Assert.Equal(before, Probe(what))
    End Sub

    ''' <summary>A unit change shows every row of the design list in the new unit, not only the active one.</summary>
    <Fact>
    Public Sub EveryRowOfTheDesignListTakesTheUnits()
        Designs(2, 3)
        Ui.Click(AppMain.TsSpeedDLinRPM)
        Dim speeds = AppMain.LVdesignlist.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(9).Text).ToArray()
        Ui.Click(AppMain.TsSpeedDLinRPM)
        Assert.Equal(speeds(1), speeds(0))
        Assert.NotEqual(speeds(1), AppMain.LVdesignlist.Items(1).SubItems(9).Text)
        Ui.Click(AppMain.TsUSunits)
        Ui.Click(AppMain.TsFileOpenExamples)
        Dim t = AppMain.LVdesignlist.Items.Cast(Of ListViewItem).Select(Function(r) ConvertDbl(r.SubItems(3).Text)).ToArray()
        Ui.Click(AppMain.TsMetric)
        Assert.Equal(VesselT(0, 7) / 0.0254, t(1), 0)
        Assert.Equal(VesselT(0, 8) / 0.0254, t(2), 0)
    End Sub

    ''' <summary>A new design turns the way the default rotation says.</summary>
    <Fact>
    Public Sub NewDesignTakesTheDefaultRotation()
        ProgramFixture.Reset()
        If AppMain.TsCounterClockwise.Checked Then Ui.Click(AppMain.TsClockwise)
        Ui.Click(AppMain.TsCounterClockwise)
        Ui.Click(AppMain.DTinsertbelow)
        Ui.Click(AppMain.TsClockwise)
        Assert.Equal({"Clockwise", "Counter CW"}, {AllData(405, 6), AllData(405, 7)})
    End Sub

    ''' <summary>Each drawing option redraws the sketch (solids lines on a design with solids; the floor in place of the rulers), and turning it back gives the first drawing again.</summary>
    <Theory>
    <InlineData("TsDrawFloor")>
    <InlineData("TsDrawRulers")>
    <InlineData("TsDrawSolids")>
    <InlineData("TsDrawColors")>
    Public Sub DrawingOptionRedraws(item As String)
        ProgramFixture.Reset()
        Ui.Raise(AppMain.CK002solidsuspension, "Click")
        Ui.Enter(AppMain.TB053weightpercent, "10")
        Ui.Click(AppMain.TsmDrawing)
        If AppMain.TsDrawRulers.Checked Then Ui.Click(AppMain.TsDrawRulers)
        Dim before As String = Pixels()
        Ui.Click(Ctl(item))
        Dim after As String = Pixels()
        Ui.Click(Ctl(item))
        Dim again As String = Pixels()
        Ui.Click(AppMain.TsDrawRulers)
        Assert.NotEqual(before, after)
        Assert.Equal(before, again)
    End Sub

    ''' <summary>Exit keeps With Colors off for the next start (in a child process, as Exit ends it), and on again.</summary>
    <Fact>
    Public Sub ExitKeepsDrawingWithColors()
        Dim marker As String = Path.Combine(ProgramFixture.Home, "batch", "config", "FenviNo", "~dontdrawcolors")
        Batch.Run("-exit", "TsDrawColors")
        Dim off As Boolean = File.Exists(marker)
        Batch.Run("-exit", "TsDrawColors")
        Assert.True(off)
        Assert.False(File.Exists(marker))
    End Sub

    Private Shared Function Pixels() As String
        Using ms As New MemoryStream()
            AppMain.TankSketch.BackgroundImage.Save(ms, Imaging.ImageFormat.Png)
            Return Convert.ToBase64String(ms.ToArray())
        End Using
    End Function

    ''' <summary>Include Drawing in Saved Reports decides whether a saved report gets its picture.</summary>
    <Fact>
    Public Sub IncludeDrawingDecidesThePictureBesideTheReport()
        ProgramFixture.Reset()
        Dim was As Boolean = AppMain.TsIncludeDrawing.Checked
        For Each include In {True, False}
            AppMain.TsIncludeDrawing.Checked = Not include
            Ui.Click(AppMain.TsIncludeDrawing)
            Dim f As String = Path.Combine(ProgramFixture.Home, "report" & include & ".HTML")
            CodeTabReport.WriteReportFile(DsgnActive, True, True, f)
            Assert.Equal(include, File.Exists(f.Replace(".HTML", ".png")))
        Next
        AppMain.TsIncludeDrawing.Checked = was
    End Sub

    ''' <summary>The menu bar in proper case and back in upper case.</summary>
    <Fact>
    Public Sub MenuBarCase()
        Ui.Click(AppMain.TsMenuProperCase)
        Dim proper As String = AppMain.FileToolStripMenuItem.Text & AppMain.SETTINGSToolStripMenuItem.Text
        Ui.Click(AppMain.TsMenuUpperCase)
        Assert.Equal("FileSettings", proper)
        Assert.Equal("FILESETTINGS", AppMain.FileToolStripMenuItem.Text & AppMain.SETTINGSToolStripMenuItem.Text)
    End Sub

    ''' <summary>The report text size sets the report viewer's zoom.</summary>
    <Theory>
    <InlineData("TsReportText180", 1.8)>
    <InlineData("TsReportText150", 1.5)>
    <InlineData("TsReportText125", 1.25)>
    <InlineData("TsReportText090", 0.9)>
    <InlineData("TsReportText080", 0.8)>
    <InlineData("TsReportText067", 0.67)>
    <InlineData("TsReportText100", 1.0)>
    Public Sub ReportTextSizeZoomsTheReport(item As String, factor As Double)
        Ui.Click(Ctl(item))
        Assert.Equal(factor * 96 / ScreenDPI, AppMain.ReportView.ZoomFactor, 6)
        Ui.Click(AppMain.TsReportText100)
    End Sub

    ''' <summary>The window zoom rescales the window and checks its item.</summary>
    <Theory>
    <InlineData("TsZoom125", 1.25)>
    <InlineData("TsZoom080", 0.8)>
    <InlineData("TsZoom100", 1.0)>
    Public Sub ZoomRescalesTheWindow(item As String, scale As Double)
        Dim start As Double = DispScale, width As Integer = AppMain.TabControlProcess.Width
        Ui.Click(Ctl(item))
        Dim now As Double = DispScale, checkedNow As Boolean = CType(Ctl(item), ToolStripMenuItem).Checked, widthNow As Integer = AppMain.TabControlProcess.Width
        InterfaceScaleDisplay.ZoomWindows(CInt(start * 100))
        Assert.Equal(scale, now, 6)
        Assert.True(checkedNow)
        Assert.InRange(widthNow, width * scale / start - 3, width * scale / start + 3)
    End Sub

    ''' <summary>Refresh and Standard Layout put the window's parts back in place.</summary>
    <Theory, InlineData("RefreshToolStripMenuItem"), InlineData("TGrefresh"), InlineData("StandardLayoutToolStripMenuItem")>
    Public Sub RefreshAndStandardLayoutRestoreTheLayout(item As String)
        AppMain.LVdesignlist.Height = 5
        Ui.Click(Ctl(item))
        Assert.Equal(LvDesignListHeightFromPanelHt(DispScale), AppMain.LVdesignlist.Height)
    End Sub

    ''' <summary>The About box names the edition and version.</summary>
    <Fact>
    Public Sub AboutShowsTheEdition()
        Dim shown As String = ""
        OnDialog(Sub(d) shown = AboutFenviNo.LblKmVersion.Text)
        Ui.Click(AppMain.AboutFenviNoToolStripMenuItem)
        Assert.Equal("FenviNo™ Student 2026C", shown)
    End Sub

    ''' <summary>Help › License Agreement shows the agreement; Accept ends it and the window takes input again.</summary>
    <Fact>
    Public Sub LicenseAgreementIsShown()
        Dim shown As String = ""
        OnDialog(Sub(d)
                     shown = CType(d, PanelLicensing).LicenseText.Text
                     CType(d, PanelLicensing).BtnYesAccept.PerformClick()
                 End Sub)
        Ui.Click(AppMain.TgLicensing)
        Assert.StartsWith("DISCLAIMER OF WARRANTY", shown)
        Assert.Contains("Commercial use is not allowed.", shown)
        Assert.True(OpensAgainAndFreesTheWindow(AppMain.TgLicensing))
    End Sub

    ''' <summary>Closing the window asks first; "No, go back" keeps the program, and the window takes input again.</summary>
    <Fact>
    Public Sub ExitBoxGoBackKeepsTheProgram()
        OnDialog(Sub(d) CType(d, PanelExit).NoGoBackButton.PerformClick())
        AppMain.Close()
        Windows.Forms.Application.DoEvents()
        Assert.True(OpensAgainAndFreesTheWindow(AppMain.ExitToolStripMenuItem1))
    End Sub

    ''' <summary>Each Help guide item is offered and hands the shell a guide that ships beside the program (a PDF naming that guide).</summary>
    <Theory>
    <InlineData("FenviNoOverviewMenu", 0, "Overview")>
    <InlineData("FenviNoInstallationMenu", 1, "Installation Guide")>
    <InlineData("FenviNoUserGuideMenu", 2, "User Guide")>
    <InlineData("FenviNoVerificationGuideMenu", 3, "Verification Guide")>
    Public Sub HelpGuideShipsBesideTheProgram(item As String, k As Integer, title As String)
        Dim guide As String = {PathOverview, PathInstallationGuide, PathUserGuide, PathVerificationGuide}(k)
        Assert.True(Shown(Ctl(item)))
        Assert.StartsWith("%PDF", File.ReadAllText(guide))
        Assert.Contains("FenviNo Student - " & title, File.ReadAllText(guide))
        Ui.Click(Ctl(item))
    End Sub

    ''' <summary>The website and video items hand their address to the browser (through the cmd.exe stand-in).</summary>
    <Theory>
    <InlineData("TsWebsite", "https://www.vendor.example")>
    <InlineData("TsYouTube", "https://www.youtube.com/@vendorchannel")>
    Public Sub WebsiteOpensInTheBrowser(item As String, address As String)
        File.Delete(Log)
        Ui.Click(Ctl(item))
        Assert.Equal($"cmd.exe stand-in: open ""{address}"" with msedge", File.ReadAllText(Log).TrimEnd())
    End Sub
End Class
