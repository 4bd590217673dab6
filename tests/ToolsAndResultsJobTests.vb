Imports System.Linq

''' <summary>The Tools menu calculations and the results views, then the scale-up criteria.</summary>
<Collection("Program")>
Public Class ToolsAndResultsJobTests
    ''' <summary>
    ''' The fixture argument only places the class in the "Program" collection and is not kept.
    ''' </summary>
    Public Sub New(f As ProgramFixture)
    End Sub

    ''' <summary>
    ''' Returns the project's default form instance, so the dialog callback and the test touch the
    ''' same panel the program shows.
    ''' </summary>
    Private Shared ReadOnly Property ScaleUpPanel As PanelScaleUp
        Get
            Return FenviNo.My.MyProject.Forms.PanelScaleUp
        End Get
    End Property

    Private Shared Function MotorLoad() As Double
        ' Motor load as a percentage of the rated power. For example, 0.2 kW used on a 0.25 kW
        ' motor gives 80.
        Return 100 * DrivePowerUsage(0, DsgnActive) / DriveKW(0, DsgnActive)
    End Function

    Private Shared Function StandardSpeed() As Boolean
        ' Skip(1) leaves the first entry of each standard list out of the match. A speed counts as
        ' standard if either its rpm or its rps value matches.
        Return StandardSpeedsRPM.Skip(1).Contains(DriveRPM(0, DsgnActive)) Or StandardSpeedsRPS.Skip(1).Contains(DriveRPS(0, DsgnActive))
    End Function

    ''' <summary>Reposition puts the impeller at its standard clearance, 20% of the vessel diameter.</summary>
    <Theory, InlineData("RelocateToolStripMenuItem"), InlineData("TsRelocateButton")>
    Public Sub RepositionRestoresTheClearance(name As String)
        ProgramFixture.Reset()
        ' The clearance is first moved to 0.05 so that the restored value differs. With a vessel
        ' diameter of 1 the expected result is 0.2.
        SetImpellerFirstClearance(0, DsgnActive, 0.05)
        Ui.Click(Ctl(name))
        Assert.Equal(0.2 * VesselT(0, DsgnActive), ImpFirstClearance(0, DsgnActive), 6)
    End Sub

    ''' <summary>Speed, standard speed, resize and load motor, from the Tools menu and the toolbar.</summary>
    <Theory>
    <InlineData("RPMToolStripMenuItem", True, False, False)>
    <InlineData("TgBtnSpeed", True, False, False)>
    <InlineData("RPMstandardToolStripMenuItem", False, True, False)>
    <InlineData("TgStandardSpeed", False, True, False)>
    <InlineData("ResizeToolStripMenuItem", True, False, True)>
    <InlineData("TgResize", True, False, True)>
    <InlineData("ToolStripLoadMotor", True, True, True)>
    <InlineData("TsLoadMotorButton", True, True, True)>
    Public Sub ToolLoadsTheMotor(name As String, atMaximumLoad As Boolean, standardSpeed As Boolean, resizes As Boolean)
        ProgramFixture.Reset()
        ' Shrinking the motor to 0.25 kW gives each tool something to change. The diameter and
        ' maximum load are read before the click so they can be compared afterwards.
        SetDrivekW(0, DsgnActive, 0.25)
        Dim d As Double = ImpD(0, DsgnActive), maxLoad As Double = DriveMaxLoad(0, DsgnActive)
        Assert.True(Shown(Ctl(name)))
        Ui.Click(Ctl(name))
        ' Tools that load the motor must land within ±0.1 of the maximum. The others only must not
        ' exceed it. For example, a maximum of 85 gives 84.9–85.1 or 0–85.1.
        Assert.InRange(MotorLoad(), If(atMaximumLoad, maxLoad - 0.1, 0), maxLoad + 0.1)
        ' Me. is needed because the parameter standardSpeed hides the helper function of the same
        ' name.
        Assert.Equal(standardSpeed, Me.StandardSpeed())
        Assert.Equal(resizes, ImpD(0, DsgnActive) <> d)
    End Sub

    ''' <summary>Resize leaves the impellers as they are on a drive allowed no load.</summary>
    <Fact>
    Public Sub ResizeWithNoMaximumLoadKeepsTheDiameter()
        ProgramFixture.Reset()
        Dim d As Double = ImpD(0, DsgnActive)
        ' A maximum load of 0 must leave the diameter exactly equal; no tolerance is applied.
        Ui.Enter(AppMain.TB508maximumload1, "0")
        Ui.Click(AppMain.ResizeToolStripMenuItem)
        Assert.Equal(d, ImpD(0, DsgnActive))
    End Sub

    ''' <summary>Resize Motors picks the smallest standard motor within the maximum load, for this design or all.</summary>
    <Fact>
    Public Sub ResizeMotorsPicksTheSmallestStandardMotor()
        ' Later lines treat designs 6 and 7 as the ones this call leaves, with 7 active.
        Jobs.Designs(1, 1.2)
        For d = 6 To 7
            ' Both motors are oversized to 200 kW, so a smaller pick is visible. Only the active
            ' design 7 changes until the all-designs item is used.
            SetDrivekW(0, d, 200)
        Next
        Ui.Click(AppMain.TsMotorSize)
        ' The smallest rating at which the used power stays within the maximum load. For example,
        ' 3 kW used at an 80% maximum needs 3.75 kW, and the first standard size at or above that
        ' is expected.
        Dim need As Double = 100 * DrivePowerUsage(0, 7) / DriveMaxLoad(0, 7)
        Assert.Equal(StandardMotorKW.Skip(1).First(Function(k) k >= need), DriveKW(0, 7))
        Assert.Equal(200, DriveKW(0, 6))
        Ui.Click(AppMain.TsMotorSizeAll)
        ' After the all-designs item, design 6 also gets a real motor no larger than design 7's.
        Assert.InRange(DriveKW(0, 6), 0.1, DriveKW(0, 7))
    End Sub

    ''' <summary>Drives top or bottom entering, for the active design or all designs.</summary>
    <Theory>
    <InlineData("TsDriveTop", "Top Entering", False)>
    <InlineData("TsDriveTopAllDesigns", "Top Entering", True)>
    <InlineData("TsDrivesBottom", "Bottom Entering", False)>
    <InlineData("TsDrivesBottomAllDesigns", "Bottom Entering", True)>
    Public Sub DriveStyleIsSet(name As String, style As String, allDesigns As Boolean)
        Jobs.Designs(1, 1.2)
        Dim other As String = If(style.StartsWith("Top"), "Bottom Entering", "Top Entering")
        ' Both designs get the opposite style. Design 6 is recalculated so its stored results are
        ' consistent before the click.
        SetDriveStyle(0, 6, other)
        CalculateAll(6)
        SetDriveStyle(0, 7, other)
        Ui.Click(Ctl(name))
        ' Design 6 changes only for the all-designs items; design 7, the active one, always
        ' changes.
        Assert.Equal({If(allDesigns, style, other), style}, {DriveStyle(0, 6), DriveStyle(0, 7)})
        ' The other design was recalculated as well: a new calculation changes none of its results.
        Dim results As String() = Enumerable.Range(0, AllDataMaxRows + 1).Select(Function(r) AllData(r, 6)).ToArray()
        ' If the click had left design 6 unrecalculated, this second calculation would change some
        ' of rows 0 to AllDataMaxRows and the comparison would fail.
        CalculateAll(6)
        Assert.Equal(results, Enumerable.Range(0, AllDataMaxRows + 1).Select(Function(r) AllData(r, 6)))
    End Sub

    ''' <summary>Scale-Up, from the menu and the toolbar, inserts the scaled copy; tip speed kept by default.</summary>
    <Theory, InlineData("ScaleUpToolStripMenuItem"), InlineData("TsBtnScaleUp")>
    Public Sub ScaleUpInsertsTheScaledDesign(name As String)
        ProgramFixture.Reset()
        ' The callback is registered before the click, so it runs while the dialog is open. It
        ' fills the diameter, picks the criterion and presses Scale-Up.
        OnDialog(Sub(d)
                     Ui.Enter(ScaleUpPanel.TbScaleUpNewVesselDiameter, "2")
                     ScaleUpPanel.CbScaleUpCriterion.Text = "Equal Tip Speed"
                     ScaleUpPanel.BtnScaleUp.PerformClick()
                 End Sub)
        Ui.Click(Ctl(name))
        ' The scaled copy becomes design 7, both active and last.
        Assert.Equal({7, 7}, {DsgnActive, DsgnLast})
        Assert.Equal({1.0, 2.0}, {VesselT(0, 6), VesselT(0, 7)})
        ' Equal tip speed keeps n·d. The check expects half the rpm at twice the vessel diameter,
        ' for example 100 rpm becoming 50.
        Assert.Equal(DriveRPM(0, 6) / 2, DriveRPM(0, 7), 6)
    End Sub

    ''' <summary>The quantity each scale-up criterion keeps equal (first drive and impeller).</summary>
    Private Shared Function Kept(criterion As String, DI As Integer) As Double
        ' n is the first drive's speed in rps and d is the first impeller's diameter.
        Dim n As Double = DriveRPS(0, DI), d As Double = ImpD(0, DI)
        Select Case criterion
            Case "Equal Tip Speed" : Return n * d
            Case "Equal Impeller Froude Number" : Return n * n * d
            Case "Equal Impeller Reynolds Number" : Return n * d * d
            Case "Equal Impeller Shear Rate" : Return n
            Case "Equal Power per Volume" : Return TotalPowerDraw(DI) / VolumeOperating(DI)
            Case "Equal Torque per Volume" : Return PDrawTotalM(0, DI) / VolumeOperating(DI)
            Case "Equal M-Scale / Bulk Fluid Velocities" : Return MScaleAD(DI)
            ' Any other criterion, here Equal Blend Time, is compared through AllData row 558.
            Case Else : Return ConvertDbl(AllData(558, DI))
        End Select
    End Function

    ''' <summary>Scale-up to twice the diameter keeps the criterion's quantity.</summary>
    <Theory>
    <InlineData("Equal Tip Speed")>
    <InlineData("Equal Impeller Froude Number")>
    <InlineData("Equal Impeller Reynolds Number")>
    <InlineData("Equal Impeller Shear Rate")>
    <InlineData("Equal Power per Volume")>
    <InlineData("Equal Torque per Volume")>
    <InlineData("Equal M-Scale / Bulk Fluid Velocities")>
    <InlineData("Equal Blend Time")>
    Public Sub ScaleUpKeepsItsCriterion(criterion As String)
        ProgramFixture.Reset()
        Dim before As Double = Kept(criterion, 6)
        ' The panel's inputs are written straight into rows 1068 to 1070 and DoScaleUp is called
        ' directly, so no dialog opens. The straight-side ratio is copied from design 6.
        AllData(1068, 6) = "2"
        AllData(1069, 6) = StraightSide(0, 6) / VesselT(0, 6)
        AllData(1070, 6) = AllData(66, 6)
        ScaleUpPanel.CbScaleUpCriterion.Text = criterion
        CodePanelScaleUp.DoScaleUp()
        Assert.Equal(2.0, VesselT(0, 7), 6)
        ' A ±2% band is allowed. For example, a value of 3.0 before must come out between 2.94 and
        ' 3.06.
        Assert.InRange(Kept(criterion, 7), 0.98 * before, 1.02 * before)
    End Sub

    ''' <summary>The Performance and Help items open their view, which shows the active design's results.</summary>
    <Theory>
    <InlineData("TsmResults", "TabResults", "LbMainDriveValue", "", "")>
    <InlineData("PowerDrawToolStripMenuItem", "TabPowerLoads", "LB123powerungassed", "", "")>
    <InlineData("BlendTimeToolStripMenuItem", "TabBlendTime2", "LB201", "", "")>
    <InlineData("SToolStripMenuItem", "TabSuspension2", "LB133nnjs", "CK002solidsuspension", "TB053weightpercent")>
    <InlineData("GasDispersionToolStripMenuItem", "TabGas2", "LB150flowregime", "CK001gasdispersion", "TB055gasflow")>
    <InlineData("ToolStripMenuItem11", "TabPower3", "DGvPower", "", "")>
    <InlineData("ToolStripMenuItem24", "TabDimensionless3", "DGvDimensionless", "", "")>
    <InlineData("TsEquipmentGuide", "TabImpellerBrowser", "TlpEquipmentGuide", "", "")>
    <InlineData("TsApplicationGuide", "TabImpellerBrowser", "TlpApplicationGuide", "", "")>
    Public Sub PerformanceViewShowsTheResults(name As String, tab As String, shows As String, duty As String, amount As String)
        ProgramFixture.Reset()
        ' For the suspension and gas views, the duty checkbox is switched on and an amount of 0.5
        ' entered, so those views have results to show.
        If duty <> "" Then Ui.Raise(Ctl(duty), "Click")
        If amount <> "" Then Ui.Enter(Ctl(amount), "0.5")
        ' Starting on another tab shows that the click itself selected the expected tab.
        AppMain.TabControlRight.SelectedTab = AppMain.TabReportList
        Assert.True(Shown(Ctl(name)))
        Ui.Click(Ctl(name))
        Assert.Equal(tab, AppMain.TabControlRight.SelectedTab.Name)
        Dim c As Control = Ctl(shows)
        Assert.True(c.Visible, shows)
        ' A grid must have text in the second cell of its first row. A TableLayoutPanel has no
        ' text of its own, so only its visibility is checked.
        If TypeOf c Is DataGridView Then
            Assert.NotEqual("", CStr(CType(c, DataGridView).Rows(0).Cells(1).Value))
        ElseIf Not TypeOf c Is TableLayoutPanel Then
            Assert.NotEqual("", c.Text.Trim())
        End If
    End Sub

    ''' <summary>Application guide: an application listed under two industries is described as the chosen industry's.</summary>
    <Fact>
    Public Sub ApplicationGuideDescribesTheChosenIndustrysApplication()
        ProgramFixture.Reset()
        Ui.Click(AppMain.TsApplicationGuide)
        ' Each control is focused before its item is set, and DoEvents runs after each change, so
        ' the change handlers run in order: industry first, then the application within it.
        AppMain.CB001industry.Focus()
        AppMain.CB001industry.SelectedItem = "Pulp and paper"
        Windows.Forms.Application.DoEvents()
        AppMain.CB002application.Focus()
        AppMain.CB002application.SelectedItem = "Clay storage"
        Windows.Forms.Application.DoEvents()
        Assert.StartsWith("Clay for coatings.", AppMain.TB007processdescription.Text)
        ' The description shown on screen and the one stored in row 25 must be the same text.
        Assert.Equal(AppMain.TB007processdescription.Text, AllData(25, DsgnActive))
    End Sub

    ''' <summary>An impossible liquid density is reported once, and the results are marked as failed.</summary>
    <Fact>
    Public Sub InvalidDensityIsReportedOnce()
        ProgramFixture.Reset()
        Ui.Enter(AppMain.TB021density1, "50")
        ' The messages box must hold exactly these two lines, each ending in CrLf. A repeated
        ' message would break the equality. Row 1086 takes the ✘ mark.
        Assert.Equal("▪ Invalid liquid density." & vbCrLf & "▪ Calculated results may not be valid." & vbCrLf, AppMain.TbResultMessages.Text)
        Assert.Equal({"Invalid liquid density.", "Calculated results may not be valid.", "✘"}, {AllData(1310, DsgnActive), AllData(1311, DsgnActive), AllData(1086, DsgnActive)})
    End Sub

    ''' <summary>The drawing is redrawn for the design, from the menu and by a click on the sketch.</summary>
    <Fact>
    Public Sub DrawingShowsTheActiveDesign()
        ProgramFixture.Reset()
        ' Starting on Results shows that the menu click switched to the drawing tab.
        AppMain.TabControlRight.SelectedTab = AppMain.TabResults
        Ui.Click(AppMain.TsmDrawing)
        Assert.Equal("TabDrawing", AppMain.TabControlRight.SelectedTab.Name)
        ' The first image is kept so that, after row 51 changes to "3" and the design is
        ' recalculated, the sketch click can be shown to produce a new image object with different
        ' pixels.
        Dim small As Image = AppMain.TankSketch.BackgroundImage
        AllData(51, DsgnActive) = "3"
        CalculateAll(DsgnActive)
        Ui.Raise(AppMain.TankSketch, "Click")
        Assert.NotSame(small, AppMain.TankSketch.BackgroundImage)
        Assert.NotEqual(Pixels(small), Pixels(AppMain.TankSketch.BackgroundImage))
    End Sub

    ''' <summary>
    ''' Encodes the image as PNG and then base64, so two images can be compared as strings.
    ''' </summary>
    Private Shared Function Pixels(img As Image) As String
        Using ms As New MemoryStream()
            img.Save(ms, Imaging.ImageFormat.Png)
            Return Convert.ToBase64String(ms.ToArray())
        End Using
    End Function
End Class
