''' <summary>
''' Solids and particle-size inputs, drives, shafts, sealing and the Mechanical-tab drive data.
''' </summary>
<Collection("Program")>
Public Class DriveAndSolidsEventTests
    Public Sub New(f As ProgramFixture)
        ProgramFixture.Reset()
        ' The values below are metric.
        If Not MetricUnits Then Ui.Click(AppMain.TsMetric)
    End Sub

    ''' <summary>The form's control of that name, also where its tab is not shown.</summary>
    Private Shared Function Box(name As String) As Control
        Return AppMain.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(AppMain)
    End Function

    ''' <summary>
    ''' One box of each family filled as a user does (focus, type, leave): the value lands in its row
    ''' and, for the families that recalculate, CalculateAll has run (it resets the Resize caption).
    ''' </summary>
    <Theory>
    <InlineData("CB50solidmaterialname", "Glass", 652, "2500", True)>      ' a listed material brings its density
    <InlineData("TB045amount06", "5", 114, "5", True)>
    <InlineData("CbD50Value", "100 mesh", 1583, "0.000149", True)>
    <InlineData("CbSieveD10", "100 mesh", 1598, "0.000149", True)>
    <InlineData("CB051particledia", "1/256 mesh", 122, "9.922E-05", True)> ' 1/256 inch, not taken for 1/2 inch
    <InlineData("TbSievePctPassed10", "40", 1608, "40", True)>
    <InlineData("CBDriveStyle2", "Bottom Entering", 417, "Bottom Entering", True)>
    <InlineData("TBDriveName3", "Main", 439, "Main", False)>
    <InlineData("TB508maximumload4", "12", 462, "12", True)>
    <InlineData("TB510offcenterdistance1", "0.3", 413, "0.3", True)>
    <InlineData("TB511offcenterangle1", "-20", 414, "-20", True)>
    <InlineData("TbShaftLength2", "2.2", 1425, "2.2", True)>               ' drive 2 is off, so no automatic length
    <InlineData("CB007sealing1", "Lip Seal", 39, "Lip Seal", True)>        ' drive 1 also sets the Vessel-tab row
    <InlineData("CbSealingVesselTab", "Labyrinth Seal", 1474, "Labyrinth Seal", True)> ' and back
    <InlineData("CbServiceF3", "2.0", 1480, "2.0", True)>
    <InlineData("CbFlange2", "DN 100", 1229, "DN 100", False)>
    <InlineData("CbFlangeRating2", "PN 16", 1670, "PN 16", False)>
    <InlineData("CbMdMotorSpeed3", "VFD", 1639, "VFD", False)>
    <InlineData("TbMdSpeedRange0", "10-60 Hz", 1641, "10-60 Hz", False)>   ' column 0 is drive 1
    <InlineData("CbMdVoltageHz4", "400/50", 1648, "400/50", False)>
    <InlineData("CbMdMotorCover2", "TEFC", 1650, "TEFC", False)>
    <InlineData("CbMdGearboxStyle1", "Helical", 1653, "Helical", False)>
    <InlineData("CbMdPaintSystem3", "Epoxy", 1659, "Epoxy", False)>
    <InlineData("CbMdColor2", "Blue", 1662, "Blue", False)>
    <InlineData("CbMdLubrication4", "Oil", 1668, "Oil", False)>
    <InlineData("TbBearingSpan2", "0.4", 1471, "0.4", True)>
    <InlineData("TbNozzleHeight1", "0.5", 1414, "0.5", True)>
    <InlineData("TBdriveMtngHeight3", "3.1", 446, "3.1", True)>
    <InlineData("TbDriveNote4", "check seal", 1227, "check seal", False)>
    Public Sub EnteredValueIsStored(name As String, text As String, row As Integer, expected As String, recalc As Boolean)
        AppMain.TgResize.Text = ""
        ' As if the box focused before held the same text: only this box's GotFocus lets the change count.
        oldinputtekst = text
        Ui.Enter(Box(name), text)
        Assert.Equal(expected, AllData(row, DsgnActive))
        Assert.Equal(recalc, AppMain.TgResize.Text = "Resize")
    End Sub

    ''' <summary>The Invoer routines refuse what they check for: the row keeps its value and the box shows it again.</summary>
    <Theory>
    <InlineData("TB508maximumload1", "abc", 402)>   ' InvoerDouble: not a number
    <InlineData("TB511offcenterangle2", "60", 434)> ' InvoerDoubleLimit: beyond 45 degrees
    <InlineData("CbSieveD2", "abc", 1590)>          ' ProcessParticleSizeInput: not a size
    Public Sub BadInputIsRefused(name As String, text As String, row As Integer)
        Dim before As String = AllData(row, DsgnActive)
        Ui.Enter(Box(name), text)
        Assert.Equal(before, AllData(row, DsgnActive))
        Assert.NotEqual(text, Box(name).Text)
    End Sub

    ''' <summary>The inside diameter typed for a shaft made hollow is kept (solid shafts drop it).</summary>
    <Fact>
    Public Sub HollowShaftKeepsItsInsideDiameter()
        Ui.Enter(AppMain.CbShaftType2, "Hollow")
        Ui.Enter(AppMain.CbShaftID2, "0.05")
        Assert.Equal("Hollow", AllData(1463, DsgnActive))
        Assert.Equal("0.05", AllData(1467, DsgnActive))
    End Sub

    ''' <summary>
    ''' Each scaled stress and its percent of the allowed stress have a row of their own: shear and
    ''' tensile stresses in 1520-1527, their percents in 1528-1535.
    ''' </summary>
    <Fact>
    Public Sub ScaledShaftStressesKeepTheirPercents()
        CalculateAll(DsgnActive)
        Dim shear As Double = ConvertDbl(AllData(1520, DsgnActive)), tensile As Double = ConvertDbl(AllData(1524, DsgnActive))
        Assert.True(shear > 0 And tensile > shear)
        Assert.Equal(Format(100 * shear / WettedPartsMaxShearStress(DsgnActive), "0.0"), AllData(1528, DsgnActive))
        Assert.Equal(Format(100 * tensile / WettedPartsMaxTensileStress(DsgnActive), "0.0"), AllData(1532, DsgnActive))
    End Sub

    ''' <summary>Clicking a check box or a size-method button stores its state.</summary>
    <Theory>
    <InlineData("CkD30", 1570, "True")>                      ' default off
    <InlineData("CK057dtstator", 375, "True")>               ' the stator, default off
    <InlineData("CkAutoAdjustShaftLength2", 1424, "False")> ' default on
    <InlineData("RbSieve", 1609, "SA")>                     ' default "CD"
    Public Sub ClickIsStored(name As String, row As Integer, expected As String)
        Ui.Raise(Box(name), "Click")
        Assert.Equal(expected, AllData(row, DsgnActive))
    End Sub
End Class
