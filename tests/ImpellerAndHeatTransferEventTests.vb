''' <summary>
''' Impeller weights and blade thickness, wetted parts, heat-transfer jackets and internals,
''' thermal inputs, draft tubes, stator, stage dividers, blend-time addition.
''' </summary>
<Collection("Program")>
Public Class ImpellerAndHeatTransferEventTests
    Public Sub New(f As ProgramFixture)
        ProgramFixture.Reset()
    End Sub

    ''' <summary>The form's control of that name, also where its tab is not shown.</summary>
    Private Shared Function Box(name As String) As Control
        Return AppMain.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(AppMain)
    End Function

    ''' <summary>
    ''' One box of each family filled as a user does (focus, type, leave): the value lands in its row
    ''' and the design is recalculated (every recalculation runs CalcBlendTime, which first clears
    ''' its results from row 558); focused and left again unchanged, it is not recalculated.
    ''' </summary>
    <Theory>
    <InlineData("TbImpWeight2", "12.5", 1487, "12.5")>                     ' kept while weights are specified
    <InlineData("TbThick1", "3", 222, "")>                                  ' CalculateAll clears this row
    <InlineData("TbWPdensity", "7900", 1482, "7900")>
    <InlineData("CbWallJacketType", "Half-Pipe", 1706, "Half-Pipe")>
    <InlineData("CbBottomConductivityk", "26 (Monel 400)", 186, "26")>      ' the label is dropped
    <InlineData("CbTubeFoulingRes", "2.00E-03 (Dirty)", 1711, "2.00E-03")>
    <InlineData("CbWallHTresistance", "1.50E-03 (Conventional)", 181, "1.50E-03")>
    <InlineData("TB254bottomjacketed", "150", 184, "100")>                  ' clamped to 100 %
    <InlineData("TB262idinnerloop", "0.8", 192, "0.8")>
    <InlineData("TbThrmTotalFlowBottom", "5", 1695, "5")>
    <InlineData("TbThrmNrStreamsCoils", "3", 1699, "3")>
    <InlineData("TbThrmEffectivenessWalls", "1.2", 1703, "1.2")>
    <InlineData("TbFilmHtcCalibrationCoils", "0.9", 1864, "0.9")>
    <InlineData("LbThrmOutflowTCoils", "40", 1693, "")>                     ' a result the calculation writes
    <InlineData("TB412dtidtop2", "0.7", 379, "0.7")>
    <InlineData("TB421dtidbottom1", "0.6", 365, "0.6")>
    <InlineData("TB433dtoffbottom3", "0.2", 387, "0.2")>
    <InlineData("TB444dtheight4", "1.1", 394, "1.1")>
    <InlineData("TB451dtthickness1", "0.01", 368, "0.01")>
    <InlineData("TB481statorheight", "0.3", 377, "0.3")>
    <InlineData("TB272nrdividers2", "3", 343, "3")>
    <InlineData("TB283dividerthickness3", "0.02", 351, "0.02")>
    <InlineData("TB294dividerid4", "0.5", 359, "0.5")>
    <InlineData("TB301dividerod1", "1.5", 339, "1.5")>
    <InlineData("TB402dividerbottom6", "1.2", 348, "1.2")>                  ' set 2, last off-bottom
    <InlineData("TB470additiondensity", "1100", 211, "1100")>
    Public Sub EnteredValueIsStoredAndRecalculated(name As String, text As String, row As Integer, expected As String)
        AllData(1495, DsgnActive) = "True"
        AllData(558, DsgnActive) = "stale"
        Ui.Enter(Box(name), text)
        Assert.Equal(expected, AllData(row, DsgnActive))
        Assert.NotEqual("stale", AllData(558, DsgnActive))
        AllData(558, DsgnActive) = "stale"
        Ui.Enter(Box(name), Box(name).Text)
        Assert.Equal("stale", AllData(558, DsgnActive))
    End Sub

    ''' <summary>The Invoer routines refuse what they check for: the row keeps its value and the box shows it again.</summary>
    <Theory>
    <InlineData("TB441dtheight1", "abc", 367)>            ' InvoerDouble: not a number
    <InlineData("TB271nrdividers1", "two", 336)>          ' InvoerInteger: not a number
    <InlineData("TbThrmEffectivenessBottom", "11", 1704)> ' InvoerDoubleLimit: above 10
    <InlineData("CbBottomHTresistance", "2", 187)>        ' InvoerDoubleLimit: above 1
    <InlineData("CbWallConductivityk", "0 (None)", 180)>  ' conductivity of zero
    <InlineData("TB249wallareajacketed", "half", 178)>    ' InvoerDoubleSetLimit: not a number
    Public Sub BadInputIsRefused(name As String, text As String, row As Integer)
        Dim ctl As Control = Box(name)
        Dim before As String = AllData(row, DsgnActive)
        Ui.Enter(ctl, text)
        Assert.Equal(before, AllData(row, DsgnActive))
        Assert.NotEqual(text, ctl.Text)
    End Sub
End Class
