''' <summary>
''' Main-window input boxes, check boxes and radio buttons, Undo/Redo, the impeller picture picker
''' and the mechanical navigation buttons.
''' </summary>
<Collection("Program")>
Public Class InputBoxEventTests
    Public Sub New(f As ProgramFixture)
        ' The values below are metric.
        If Not MetricUnits Then Ui.Click(AppMain.TsMetric)
    End Sub

    Private Shared Function Box(name As String) As Object
        Return AppMain.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(AppMain)
    End Function

    ''' <summary>
    ''' One control a family: focus, text, leave, or a click where text is Nothing, which must store
    ''' True. CalculateAll sets TGrefresh.Text back to "Refresh", so it shows the recalculation.
    ''' </summary>
    <Theory>
    <InlineData("CkDetailedMechanical", Nothing, 1494, True)>
    <InlineData("RbWeightSpecify", Nothing, 1495, True)>
    <InlineData("CkAddBoiling", Nothing, 1540, True)>
    <InlineData("CbAddNote2", "note", 1549, False)>
    <InlineData("DTcommententry", "comment", 650, False)>
    <InlineData("TB111bladeangle1", "35", 223, True)>
    <InlineData("TB121impnr1", "2", 224, True)>
    <InlineData("TB132firstc2", "0.6", 243, True)>
    <InlineData("TB154nrbaffles4", "3", 326, True)>
    <InlineData("TB164bafflewidth4", "0.2", 327, True)>
    <InlineData("TB174bafflethickness4", "0.01", 328, True)>
    <InlineData("TB184baffletowall4", "0.03", 329, True)>
    <InlineData("TB194bafflebottom4", "0.1", 330, True)>
    <InlineData("TB204baffletop4", "0.2", 331, True)>
    <InlineData("TB214fblocdeg4", "10", 332, True)>
    <InlineData("TB218lblocdeg4", "280", 333, True)>
    <InlineData("RB102spargermanual", Nothing, 477, True)>
    <InlineData("CB31sparger2", "Pipe Sparger", 494, True)>
    <InlineData("CB32spargerdirection1", "Up", 484, True)>
    <InlineData("TB231spargerd1", "0.5", 481, True)>
    <InlineData("TB234nrholes1", "12", 482, True)>
    <InlineData("TB236holediameter1", "0.006", 483, True)>
    <InlineData("TB237nrspargers1", "2", 485, True)>
    <InlineData("TB237spgoffbottom1", "0.2", 486, True)>
    <InlineData("TB238spgoffbottom1", "0.3", 487, True)>
    <InlineData("TB239fractiongasflow2", "0.4", 495, True)>
    <InlineData("TB45spargerodf3", "0.25", 519, True)>
    Public Sub EnteredValueIsStoredAndDesignRecalculated(name As String, text As String, row As Integer, recalculates As Boolean)
        ProgramFixture.Reset()
        AppMain.TGrefresh.Text = ""
        If text Is Nothing Then Ui.Raise(Box(name), "Click") Else Ui.Enter(Box(name), text)
        Assert.Equal(If(text, "True"), AllData(row, DsgnActive))
        Assert.Equal(If(recalculates, "Refresh", ""), AppMain.TGrefresh.Text)
    End Sub

    ''' <summary>A value the Invoer routine refuses leaves the value entered before.</summary>
    <Theory>
    <InlineData("TB111bladeangle1", "35", "95", 223)>
    <InlineData("TB164bafflewidth4", "0.2", "abc", 327)>
    <InlineData("TB234nrholes1", "12", "", 482)>
    <InlineData("TB131firstc1", "0.6", "x", 225)>
    Public Sub WrongValueIsRefused(name As String, good As String, wrong As String, row As Integer)
        ProgramFixture.Reset()
        Ui.Enter(Box(name), good)
        Ui.Enter(Box(name), wrong)
        Assert.Equal(good, AllData(row, DsgnActive))
    End Sub

    <Fact>
    Public Sub UndoAndRedoThroughToolbarAndEditMenu()
        ProgramFixture.Reset()
        Dim before As String = AllData(481, DsgnActive)
        Ui.Enter(AppMain.TB231spargerd1, "0.5")
        Ui.Click(AppMain.TGUndo)
        Assert.Equal(before, AllData(481, DsgnActive))
        Ui.Click(AppMain.TsMenuRedo)
        Assert.Equal("0.5", AllData(481, DsgnActive))
        Ui.Click(AppMain.TsMenuUndo)
        Assert.Equal(before, AllData(481, DsgnActive))
        Ui.Click(AppMain.TGRedo)
        Assert.Equal("0.5", AllData(481, DsgnActive))
    End Sub

    ''' <summary>
    ''' The picture sets the type, whose blade width can then be entered; a click on the design list
    ''' closes the picker.
    ''' </summary>
    <Fact>
    Public Sub ImpellerPictureSetsThatType()
        ProgramFixture.Reset()
        AppMain.TabControlProcess.SelectedTab = AppMain.TabImpellers2
        Ui.Raise(AppMain.CB051imptype1, "GotFocus")
        Ui.Raise(AppMain.ImpRb05, "Click")
        Assert.Equal("Pitched Blade", ImpellerTypeAD(0, DsgnActive))
        Ui.Enter(AppMain.TB091bladewidth1, "0.21")
        Assert.Equal("0.21", AllData(221, DsgnActive))
        Ui.Raise(AppMain.LVdesignlist, "Click")
        Assert.False(AppMain.ImpImageTable.Visible)
    End Sub

    ''' <summary>The mechanical tab itself is removed in this build, so only the page buttons are checked.</summary>
    <Fact>
    Public Sub MechanicalButtonsOpenTheirPages()
        Ui.Raise(AppMain.Button12, "Click")
        Assert.Same(AppMain.TabPowerLoads, AppMain.TabControlRight.SelectedTab)
        Ui.Raise(AppMain.Button1Drive, "Click")
        Assert.Same(AppMain.TabDrive2, AppMain.TabControlProcess.SelectedTab)
    End Sub
End Class
