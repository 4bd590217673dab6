''' <summary>
''' Reports and exports to file, and the printing and clipboard jobs. Save dialogs are answered as a user would (Jobs.Answer).
''' </summary>
<Collection("Program")>
Public Class ReportJobTests
    Public Sub New(f As ProgramFixture)
    End Sub

    <Fact>
    Public Sub ReportTabWritesAndShowsTheReport()
        Designs(2)
        Ui.Enter(AppMain.TB001projectname, "Plant 7")
        AppMain.TabControlRight.SelectedTab = AppMain.TabDrawing
        AppMain.TabControlRight.SelectedTab = AppMain.TabReportList
        Assert.Contains("Plant 7", File.ReadAllText(AppMain.ReportView.Source.LocalPath))
    End Sub

    <Fact>
    Public Sub SaveReportWritesTheReportAndItsDrawing()
        Designs(2)
        Ui.Enter(AppMain.TB001projectname, "Plant 8")
        Dim f = NewFile(".html") ' typed in lower case; the drawing still goes to its own .png
        Answer(f)
        Ui.Click(AppMain.TsSaveReport)
        Dim png = Path.ChangeExtension(f, ".png")
        Assert.Contains("Plant 8", File.ReadAllText(f))
        Assert.Contains("""" & Path.GetFileName(png) & """", File.ReadAllText(f))
        Assert.True(File.Exists(png))
    End Sub

    <Fact>
    Public Sub SaveDrawingWritesTheSketch()
        Designs(2)
        Dim f = NewFile(".png")
        Answer(f)
        Ui.Click(AppMain.TsSaveDrawing)
        Using img = Image.FromFile(f)
            Assert.Equal(AppMain.TankSketch.BackgroundImage.Size, img.Size)
        End Using
    End Sub

    <Fact>
    Public Sub SaveDesignListWritesARowPerDesign()
        Designs(2, 3)
        AllData(649, 7) = "TagX"
        Dim f = NewFile(".HTML")
        Answer(f)
        Ui.Click(AppMain.TsSaveDesignList)
        Dim html = File.ReadAllText(f)
        Assert.Equal(2 + 1 + 2, html.Split({"<tr"}, StringSplitOptions.None).Length - 1) ' title lines, header, a row per design
        Assert.Contains("<td>TagX</td>", html)
    End Sub

    <Fact>
    Public Sub PrintReportWritesTheReportAndShowsItsTab()
        Designs(2)
        Ui.Enter(AppMain.TB001projectname, "Plant 9")
        AppMain.TabControlRight.SelectedTab = AppMain.TabDrawing
        Ui.Click(AppMain.PrintToolStripMenuItem)
        Assert.Same(AppMain.TabReportList, AppMain.TabControlRight.SelectedTab)
        Assert.Contains("Plant 9", File.ReadAllText(AppMain.ReportView.Source.LocalPath))
    End Sub

    ''' <summary>Under Mono only the presence of an image on the clipboard can be read back, not the image.</summary>
    <Fact>
    Public Sub CopyDrawingPutsTheSketchOnTheClipboard()
        Designs(2)
        Clipboard.Clear()
        Ui.Click(AppMain.TsCopyDrawing)
        Assert.True(Clipboard.ContainsImage())
    End Sub

    ''' <summary>The screen grab needs the sketch on the screen, so the window is first fitted to it as a user would.</summary>
    <Fact>
    Public Sub CopyDrawingWithCaptionsPutsTheScreenAreaOnTheClipboard()
        Designs(2)
        Dim was = AppMain.Bounds
        AppMain.Bounds = Screen.PrimaryScreen.Bounds
        Clipboard.Clear()
        Ui.Click(AppMain.TsCopyDrawingCaptions)
        AppMain.Bounds = was
        Assert.True(Clipboard.ContainsImage())
    End Sub
End Class
