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

    ''' <summary>Clicks a Send menu item the edition shows; returns what the cmd.exe stand-in reported.</summary>
    Private Function Send(item As ToolStripMenuItem) As String
        Assert.True(item.Available)
        File.Delete(Log)
        Ui.Click(item)
        Return File.ReadAllText(Log).TrimEnd()
    End Function

    <Theory>
    <InlineData("SendReportExcel2", "excel")>
    <InlineData("SendReportWord2", "winword")>
    <InlineData("SendReportBrowser2", "msedge")>
    Public Sub ReportGoesToItsProgram(item As String, program As String)
        Dim sent = Send(CallByName(AppMain, item, CallType.Get))
        Assert.Equal($"cmd.exe stand-in: open ""{PathHTMLreportSendToName}"" with {program}", sent)
        Assert.Contains("_", Path.GetFileName(PathHTMLreportSendToName))
        Assert.True(File.Exists(PathHTMLreportSendToName))
    End Sub

    <Fact>
    Public Sub DrawingGoesToPaint()
        Dim sent = Send(AppMain.SendPaint2)
        Assert.Equal($"cmd.exe stand-in: open ""{PathFileTemporaryDrawing}"" with mspaint.exe", sent)
        Assert.True(File.Exists(PathFileTemporaryDrawing))
    End Sub

    <Fact>
    Public Sub DesignListGoesToExcel()
        File.Delete(PathFileTemporaryDesignListHTML)
        Dim sent = Send(AppMain.SendDLExcel2)
        Assert.Equal($"cmd.exe stand-in: open ""{PathFileTemporaryDesignListHTML}"" with excel", sent)
        Assert.True(File.Exists(PathFileTemporaryDesignListHTML))
    End Sub
End Class
