''' <summary>
''' Issue 5, families F33 to F65: solids and particle-size inputs, drives, shafts, sealing and the
''' Mechanical-tab drive data.
''' </summary>
<Collection("Program")>
Public Class EventHandlerTests_F33_F65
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
    <InlineData("CB50solidmaterialname", "Glass", 652, "2500", True)>      ' F33: a listed material brings its density
    <InlineData("TB045amount06", "5", 114, "5", True)>                     ' F34
    <InlineData("CbD50Value", "100 mesh", 1583, "0.000149", True)>         ' F37
    <InlineData("CbSieveD10", "100 mesh", 1598, "0.000149", True)>         ' F38
    <InlineData("CB051particledia", "1/256 mesh", 122, "9.922E-05", True)> ' 1/256 inch, not taken for 1/2 inch
    <InlineData("TbSievePctPassed10", "40", 1608, "40", True)>             ' F39
    <InlineData("CBDriveStyle2", "Bottom Entering", 417, "Bottom Entering", True)> ' F40
    <InlineData("TBDriveName3", "Main", 439, "Main", False)>               ' F41
    <InlineData("TB508maximumload4", "12", 462, "12", True)>               ' F42
    <InlineData("TB510offcenterdistance1", "0.3", 413, "0.3", True)>       ' F43
    <InlineData("TB511offcenterangle1", "-20", 414, "-20", True)>          ' F44
    <InlineData("TbShaftLength2", "2.2", 1425, "2.2", True)>               ' F47: drive 2 is off, so no automatic length
    <InlineData("CB007sealing1", "Lip Seal", 39, "Lip Seal", True)>        ' F49: drive 1 also sets the Vessel-tab row
    <InlineData("CbSealingVesselTab", "Labyrinth Seal", 1474, "Labyrinth Seal", True)> ' F50: and back
    <InlineData("CbServiceF3", "2.0", 1480, "2.0", True)>                  ' F51
    <InlineData("CbFlange2", "DN 100", 1229, "DN 100", False)>             ' F52
    <InlineData("CbFlangeRating2", "PN 16", 1670, "PN 16", False)>         ' F53
    <InlineData("CbMdMotorSpeed3", "VFD", 1639, "VFD", False)>             ' F54
    <InlineData("TbMdSpeedRange0", "10-60 Hz", 1641, "10-60 Hz", False)>   ' F55: column 0 is drive 1
    <InlineData("CbMdVoltageHz4", "400/50", 1648, "400/50", False)>        ' F56
    <InlineData("CbMdMotorCover2", "TEFC", 1650, "TEFC", False)>           ' F57
    <InlineData("CbMdGearboxStyle1", "Helical", 1653, "Helical", False)>   ' F58
    <InlineData("CbMdPaintSystem3", "Epoxy", 1659, "Epoxy", False)>        ' F59
    <InlineData("CbMdColor2", "Blue", 1662, "Blue", False)>                ' F60
    <InlineData("CbMdLubrication4", "Oil", 1668, "Oil", False)>            ' F61
    <InlineData("TbBearingSpan2", "0.4", 1471, "0.4", True)>               ' F62
    <InlineData("TbNozzleHeight1", "0.5", 1414, "0.5", True)>              ' F63
    <InlineData("TBdriveMtngHeight3", "3.1", 446, "3.1", True)>            ' F64
    <InlineData("TbDriveNote4", "check seal", 1227, "check seal", False)>  ' F65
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
    <InlineData("TB508maximumload1", "abc", 402)>   ' F42, InvoerDouble: not a number
    <InlineData("TB511offcenterangle2", "60", 434)> ' F44, InvoerDoubleLimit: beyond 45 degrees
    <InlineData("CbSieveD2", "abc", 1590)>          ' F38, ProcessParticleSizeInput: not a size
    Public Sub BadInputIsRefused(name As String, text As String, row As Integer)
        Dim before As String = AllData(row, DsgnActive)
        Ui.Enter(Box(name), text)
        Assert.Equal(before, AllData(row, DsgnActive))
        Assert.NotEqual(text, Box(name).Text)
    End Sub

    ''' <summary>F45, F46: the inside diameter typed for a shaft made hollow is kept (solid shafts drop it).</summary>
    <Fact>
    Public Sub HollowShaftKeepsItsInsideDiameter()
        Ui.Enter(AppMain.CbShaftType2, "Hollow")
        Ui.Enter(AppMain.CbShaftID2, "0.05")
        Assert.Equal("Hollow", AllData(1463, DsgnActive))
        Assert.Equal("0.05", AllData(1467, DsgnActive))
    End Sub

    ''' <summary>Clicking a check box (F36, F48, F85) or a size-method button (F35) stores its state.</summary>
    <Theory>
    <InlineData("CkD30", 1570, "True")>                      ' F36: default off
    <InlineData("CK057dtstator", 375, "True")>               ' F85: the stator, default off
    <InlineData("CkAutoAdjustShaftLength2", 1424, "False")> ' F48: default on
    <InlineData("RbSieve", 1609, "SA")>                     ' F35: default "CD"
    Public Sub ClickIsStored(name As String, row As Integer, expected As String)
        Ui.Raise(Box(name), "Click")
        Assert.Equal(expected, AllData(row, DsgnActive))
    End Sub
End Class
