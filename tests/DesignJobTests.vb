Imports System.Linq

''' <summary>Steps shared by the job tests of the design, tools, results, settings and batch jobs.</summary>
Public Module JobSteps
    ''' <summary>True when the item and every menu above it are offered.</summary>
    Public Function Shown(it As ToolStripItem) As Boolean
        While it IsNot Nothing
            If Not it.Available Then Return False
            it = it.OwnerItem
        End While
        Return True
    End Function

    ''' <summary>After a modal panel has ended: the main window takes input again, and the item opens the panel once more.</summary>
    Public Function OpensAgainAndFreesTheWindow(item As ToolStripItem) As Boolean
        Dim enabled As Boolean = AppMain.Enabled, again As Boolean = False
        OnDialog(Sub(d) again = True)
        Ui.Click(item)
        Return enabled And again And AppMain.Enabled
    End Function

    ''' <summary>Does what a user does in the next modal window once it shows; closes it should that fail.</summary>
    Public Sub OnDialog(act As Action(Of Form))
        Dim t As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim d = Windows.Forms.Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                               If d Is Nothing Then Return
                               t.Stop()
                               Try
                                   act(d)
                               Catch
                               End Try
                               If d.Visible Then d.Close()
                           End Sub
        t.Start()
    End Sub
End Module

''' <summary>The design-input tabs (apart from the single input boxes) and the creation of a new agitator design.</summary>
<Collection("Program")>
Public Class DesignJobTests
    Public Sub New(f As ProgramFixture)
    End Sub

    ''' <summary>The Process and Design menu items and toolbar buttons open their input tab (none for a removed tab).</summary>
    <Theory>
    <InlineData("ToolStripMenuItem3", "TabApplication")>
    <InlineData("TGApplication", "TabApplication")>
    <InlineData("ToolStripMenuItem5", "TabVessel")>
    <InlineData("TGvessel", "TabVessel")>
    <InlineData("ToolStripMenuItem4", "TabProcess")>
    <InlineData("TgProcess", "TabProcess")>
    <InlineData("ToolStripMenuItem1", "TabFluids")>
    <InlineData("TGliquids", "TabFluids")>
    <InlineData("SolidsToolStripMenuItem", "TabSolids")>
    <InlineData("ToolStripMenuItem7", Nothing)>
    <InlineData("GasToolStripMenuItem", "TabGasFlow")>
    <InlineData("DriveToolStripMenuItem", "TabDrive2")>
    <InlineData("TgDrive", "TabDrive2")>
    <InlineData("ImpellerToolStripMenuItem", "TabImpellers2")>
    <InlineData("BafflesToolStripMenuItem", "TabBaffles2")>
    <InlineData("GasSpargerToolStripMenuItem", "TabSparger2")>
    Public Sub MenuOrButtonOpensItsInputTab(name As String, tab As String)
        ProgramFixture.Reset()
        AppMain.TabControlProcess.SelectedTab = AppMain.TabProject
        Assert.Equal(tab IsNot Nothing, Shown(Ctl(name)))
        If tab Is Nothing Then Return
        Ui.Click(Ctl(name))
        Assert.Equal(tab, AppMain.TabControlProcess.SelectedTab.Name)
    End Sub

    ''' <summary>A duty ticked on the Design tab stores its flag and shows its inputs.</summary>
    <Fact>
    Public Sub GasDispersionDutyShowsTheGasInputs()
        ProgramFixture.Reset()
        Ui.Raise(AppMain.CK001gasdispersion, "Click")
        Ui.Click(AppMain.GasToolStripMenuItem)
        Assert.Equal("True", AllData(30, DsgnActive))
        Assert.True(AppMain.TlpGasInputs1.Visible)
        Assert.True(AppMain.CheckGasSparger.Checked)
    End Sub

    ''' <summary>The preview settings switch the picture pickers, which show one list item while on.</summary>
    <Fact>
    Public Sub PreviewSettingsSwitchThePickers()
        Dim was As Boolean = PreviewImpellers
        Ui.Click(AppMain.TsPreviewImpellers)
        Assert.Equal(Not was, PreviewImpellers)
        Assert.Equal(If(PreviewImpellers, 1, 20), AppMain.CB051imptype1.MaxDropDownItems)
        Ui.Click(AppMain.TsPreviewImpellers)
        Assert.Equal(was, PreviewImpellers)
    End Sub

    ''' <summary>Quick Agitator Design, from the Create menu and the toolbar, inserts the chosen system after the active design.</summary>
    <Theory, InlineData("TsQuickAgitatorDesign"), InlineData("TsAgitator")>
    Public Sub QuickAgitatorDesignInsertsTheChosenSystem(name As String)
        ProgramFixture.Reset()
        OnDialog(Sub(d)
                     Dim q = FenviNo.My.MyProject.Forms.PanelQuickAgitatorDesign
                     q.CbImpellerType.Text = "Pitched Blade System"
                     q.CbMscaleInput.Text = "6 (Medium-Strong)"
                     q.BtnQadDesign.PerformClick()
                 End Sub)
        Ui.Click(Ctl(name))
        Assert.Equal({7, 7}, {DsgnActive, DsgnLast})
        Assert.Equal("HF-N", ImpShortNameAD(0, 6))
        Assert.Equal("PBT", ImpShortNameAD(0, 7))
        Assert.InRange(MScaleAD(7), 5.95, 7)
        Assert.True(OpensAgainAndFreesTheWindow(AppMain.TsQuickAgitatorDesign))
    End Sub

    ''' <summary>Each Create menu item the edition shows inserts a design with its impeller system.</summary>
    <Theory>
    <InlineData("TsPBTsystem", "PBT x2")>
    <InlineData("TsHydrofoil", "HF-N x2")>
    <InlineData("TsWideBladeHydrofoil", "HF-W x1+HF-W x1")>
    <InlineData("TsSuspension", "HF-N x1+HF-N x1")>
    <InlineData("TsGasDispersionSystem", "BDT x1+HF-W x1")>
    <InlineData("TsThreePhaseSystem", "SDT x1+HF-N x1")>
    <InlineData("TsCounterflow", "CNTRM2 x1+CNTRM2 x1")>
    Public Sub CreateInsertsADesignWithTheSystem(name As String, impeller As String)
        ProgramFixture.Reset()
        Assert.True(Shown(Ctl(name)))
        Ui.Click(Ctl(name))
        Assert.Equal({7, 7}, {DsgnActive, DsgnLast})
        Assert.Equal(impeller, String.Join("+", Enumerable.Range(0, 8).Where(Function(i) ImpSet(i, 7)).Select(Function(i) ImpShortNameAD(i, 7) & " x" & ImpCount(i, 7))))
    End Sub
End Class
