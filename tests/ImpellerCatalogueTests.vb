''' <summary>The impeller catalogue (ImpellerInformation.FillImpInfo) and the rules it feeds.</summary>
<Collection("Program")>
Public Class ImpellerCatalogueTests
    Public Sub New(f As ProgramFixture)
    End Sub

    ''' <summary>The active design draws power, and no result is NaN or infinite.</summary>
    Private Shared Sub AssertCalculated(what As String)
        Assert.True(ConvertDbl(AllData(551, DsgnActive)) > 0, what & ": no power")
        For row As Integer = 0 To AllDataMaxRows
            Dim cell As String = If(AllData(row, DsgnActive), "")
            Assert.False(cell.Contains("NaN") OrElse cell.Contains("Infinity") OrElse cell.Contains("∞"), what & ": AllData(" & row & ") = " & cell)
        Next
    End Sub

    <Fact>
    Public Sub DefaultDesignDrawsPowerAndPumps()
        ProgramFixture.Reset()
        Assert.Equal("HF-N", ImpShortNameAD(0, DsgnActive))
        AssertCalculated("default design")
        Assert.True(ConvertDbl(AllData(911, DsgnActive)) > 0)
        Assert.Equal("", AllData(490, DsgnActive)) ' the shaft sizing leaves sparger 1's off-centre row alone
    End Sub

    ''' <summary>A horizontal vessel with a dished head of no depth, as a design file may hold it.</summary>
    <Fact>
    Public Sub HorizontalVesselWithADishOfNoDepthCalculates()
        ProgramFixture.Reset()
        AllData(47, DsgnActive) = "Cylindrical - Horizontal"
        AllData(55, DsgnActive) = "Dish"
        AllData(56, DsgnActive) = "0"
        CalculateAll(DsgnActive)
        AssertCalculated("horizontal vessel, dish of depth 0")
    End Sub

    ''' <summary>Outside the viscous families, Po follows the Reynolds number it is given (the turbulent Po at high Re).</summary>
    <Fact>
    Public Sub PowerNumberFollowsTheGivenReynoldsNumber()
        ProgramFixture.Reset()
        Assert.True(ImpPoViscous(0, DsgnActive, 10.0) > ImpPoViscous(0, DsgnActive, 1000000.0))
    End Sub

    <Fact>
    Public Sub EveryTypeThePickerOffersCalculates()
        ProgramFixture.Reset()
        For Each style As String In AppMain.CB041impstyle1.Items.Cast(Of String).ToArray()
            Ui.Enter(AppMain.CB041impstyle1, style)
            Dim offered As String() = AppMain.CB051imptype1.Items.Cast(Of String).ToArray()
            Assert.NotEmpty(offered)
            For n As Integer = 1 To offered.Length
                ' The type list opens the picture picker; a click on picture n chooses its type.
                Ui.Raise(AppMain.CB051imptype1, "GotFocus")
                Assert.Equal(offered(n - 1), AppMain.ImpImageTable.Controls("ImpRb" & n.ToString("00")).Text)
                Ui.Raise(AppMain.ImpImageTable.Controls("ImpBox" & n.ToString("00")), "Click")
                Assert.Equal(offered(n - 1), ImpellerTypeAD(0, DsgnActive))
                AssertCalculated(style & " / " & offered(n - 1))
            Next
        Next
    End Sub

    <Fact>
    Public Sub EveryMixingSystemBuildsADesignThatCalculates()
        ProgramFixture.Reset()
        For Each item As ToolStripItem In {AppMain.TsPBTsystem, AppMain.TsHydrofoil, AppMain.TsGasDispersionSystem, AppMain.TsHelicalRibbon,
                AppMain.TsAnchor, AppMain.TsMaterialDrawdown, AppMain.TsSurfaceVortex, AppMain.TsSuspension, AppMain.TsThreePhaseSystem,
                AppMain.TsGlassLinedSystem, AppMain.TsFloatingSolids, AppMain.TsLiquidDispersion, AppMain.TsUnbaffledHydrofoil,
                AppMain.TsWideBladeHydrofoil, AppMain.TsMagneticImpellers, AppMain.TsSideEnteringSystem, AppMain.TsCounterflow}
            Dim before As Integer = DsgnLast
            Ui.Raise(item, "Click")
            Assert.Equal(before + 1, DsgnLast)
            AssertCalculated(item.Name & " (" & ImpellerTypeAD(0, DsgnActive) & ")")
        Next
    End Sub

    <Fact>
    Public Sub ReynoldsCorrectionGivesTheLaminarConstant()
        ' Handbook: Po·Re is about 70 for a Rushton turbine and 50 for a 45° pitched blade in
        ' laminar flow; at Re 1E5 the turbulent base Po holds.
        Dim rushton As Integer = ImpID("Rushton"), pbt As Integer = ImpID("Pitched Blade")
        Assert.InRange(ImpBasePo(rushton) * F_Re_Po(rushton, 1, 0.2), 66, 74)
        Assert.InRange(ImpBasePo(pbt) * F_Re_Po(pbt, 1, 0.2), 47, 53)
        Assert.InRange(F_Re_Po(rushton, 99999, 0.2), 1, 1.001)
    End Sub

    <Fact>
    Public Sub BladeCountAndAngleScaleThePitchedBladePowerNumber()
        ProgramFixture.Reset()
        Dim DI As Integer = DsgnActive
        SetImpellerType(0, DI, "Pitched Blade")
        SetImpellerShortname(0, DI)
        SetImpellerBladeWidth(0, DI, 0.2 * ImpD(0, DI))
        SetImpellerNrBlades(0, DI, 4)
        SetImpellerBladeAngle(0, DI, 45.0)
        Assert.InRange(ImpPoTurb(0, DI), 1.25, 1.3)
        SetImpellerNrBlades(0, DI, 6)
        Assert.InRange(ImpPoTurb(0, DI), 1.6, 1.9)
        SetImpellerNrBlades(0, DI, 4)
        SetImpellerBladeAngle(0, DI, 30.0)
        Assert.InRange(ImpPoTurb(0, DI), 0.6, 0.7)
    End Sub

    <Fact>
    Public Sub ConcaveBladesKeepMorePowerUnderGasThanRushton()
        ProgramFixture.Reset()
        Dim DI As Integer = DsgnActive
        SetImpellerStyle(0, DI, "Disk Turbine")
        SetImpellerType(0, DI, "Rushton")
        SetImpellerShortname(0, DI)
        Assert.InRange(PgPuImpCalculated(0, DI, 0.5, 0.05, True), 0.35, 0.65)
        SetImpellerType(0, DI, "Smith")
        SetImpellerShortname(0, DI)
        Assert.InRange(PgPuImpCalculated(0, DI, 0.5, 0.05, True), 0.7, 0.95)
    End Sub
End Class
