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
