<Collection("Program")>
Public Class SmokeTests
    Public Sub New(f As ProgramFixture)
    End Sub

    <Fact>
    Public Sub DefaultDesignIsLoaded()
        Assert.Equal(6, DsgnActive)
        Assert.Equal("HFoil-Narrow", ImpellerTypeAD(0, DsgnActive))
        Ui.Enter(AppMain.TB011vesseldiameter, "2.5")
        Assert.Equal(2.5, VesselT(0, DsgnActive))
    End Sub
End Class
Public Class BatchSmokeTests
    <Fact>
    Public Sub ProcessCsvWritesResults()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "FenviNoBatch" & Process.GetCurrentProcess().Id)
        Directory.CreateDirectory(dir)
        Dim csv As String = Path.Combine(dir, "tank.csv")
        File.WriteAllText(csv, vbCrLf)
        Batch.Run("-processcsv", csv)
        Assert.True(File.Exists(Path.Combine(dir, "tank_KM.csv")))
    End Sub
End Class
