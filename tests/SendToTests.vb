''' <summary>
''' The Send menu's jobs: each writes its file and hands that file's path to the other program
''' through cmd.exe. The cmd.exe stand-in (stubs/, first on PATH) logs what it was asked to open to
''' the file named by FENVINO_STUB_LOG.
''' </summary>
<Collection("Program")>
Public Class SendToTests
    Private ReadOnly Log As String = Path.Combine(ProgramFixture.Home, "stand-in.log")

    Public Sub New(f As ProgramFixture)
        Environment.SetEnvironmentVariable("FENVINO_STUB_LOG", Log)
    End Sub

    ''' <summary>
    ''' Clicks a Send menu item the edition shows, checks that the stand-in was asked once to open an
    ''' existing file with the program, and returns that file's path.
    ''' </summary>
    Private Function Send(item As ToolStripMenuItem, program As String) As String
        Assert.True(item.Available)
        File.Delete(Log)
        Ui.Click(item)
        Dim sent = File.ReadAllText(Log).TrimEnd()
        Dim sentFile = sent.Split(""""c)(1)
        Assert.Equal($"cmd.exe stand-in: open ""{sentFile}"" with {program}", sent)
        Assert.True(File.Exists(sentFile))
        ' Removed, so that a later send that writes nothing cannot pass on this file.
        File.Delete(sentFile)
        Return sentFile
    End Function

    <Theory>
    <InlineData("SendReportExcel2", "excel")>
    <InlineData("SendReportWord2", "winword")>
    <InlineData("SendReportBrowser2", "msedge")>
    Public Sub ReportGoesToItsProgram(item As String, program As String)
        ' The sent report is a time-tagged copy beside the temporary report, not the viewer's file, with its drawing beside it.
        Dim sent As String = Send(AppMain.SendToolStripMenuItem.DropDownItems(item), program)
        Assert.StartsWith(PathFileTemporaryHTMLreport.Replace(".HTML", "_"), sent)
        Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(sent), Path.GetFileNameWithoutExtension(sent) & ".png")))
    End Sub

    <Fact>
    Public Sub DrawingGoesToPaint()
        Assert.Equal(PathFileTemporaryDrawing, Send(AppMain.SendPaint2, "mspaint.exe"))
    End Sub

    <Fact>
    Public Sub DesignListGoesToExcel()
        File.Delete(PathFileTemporaryDesignListHTML)
        Assert.Equal(PathFileTemporaryDesignListHTML, Send(AppMain.SendDLExcel2, "excel"))
    End Sub
End Class
