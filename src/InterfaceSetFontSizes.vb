''' <summary>
''' Scales the main window's text and its report view to a chosen percentage, and corrects both for
''' the screen DPI held in ScreenDPI. The check marks on the AppMain menu items are the shared state
''' here: the SetFontSizesTo routines and SetMenuItemsForReportZoomFactorFromDisplayScaleInPct set
''' them, and SetReportZoomFactor and FontScalingFromUI read them back as numbers. ChangeAllFonts
''' maps a percentage to three point sizes and walks a fixed list of containers on AppMain and
''' several panel objects. It pushes those sizes through two late-bound helpers, sets the report
''' zoom, and then calls FillFormsFromAllData and SetTextBoxBGColorToDefault. Separate routines size
''' the drawing captions and the status strip from a display scale factor.
''' </summary>
Module InterfaceSetFontSizes

    ''' <summary>
    ''' Turns the checked report-text menu item into a ReportView.ZoomFactor, dividing out the
    ''' screen DPI so the report keeps the same apparent size on high-DPI screens.
    ''' </summary>
    Public Sub SetReportZoomFactor()
        Dim ZoomFactor As Double = 1.0
        ' A ScreenDPI of zero or less leaves the base at 1.0 and avoids dividing by zero. At 144
        ' DPI the base is 96 / 144 ≈ 0.667, so a checked 150% item gives 1.5 × 0.667 = 1.0.
        If ScreenDPI > 0 Then
            ZoomFactor = ZoomFactor * 96 / ScreenDPI
        End If
        ' The first checked item in this chain wins, so only one item should be checked. The 100%
        ' item has no branch of its own, because the Else case already yields 1.0 × base.
        If AppMain.TsReportText180.Checked Then
            AppMain.ReportView.ZoomFactor = 1.8 * ZoomFactor
        ElseIf AppMain.TsReportText150.Checked Then
            AppMain.ReportView.ZoomFactor = 1.5 * ZoomFactor
        ElseIf AppMain.TsReportText125.Checked Then
            AppMain.ReportView.ZoomFactor = 1.25 * ZoomFactor
        ElseIf AppMain.TsReportText090.Checked Then
            AppMain.ReportView.ZoomFactor = 0.9 * ZoomFactor
        ElseIf AppMain.TsReportText080.Checked Then
            AppMain.ReportView.ZoomFactor = 0.8 * ZoomFactor
        ElseIf AppMain.TsReportText067.Checked Then
            AppMain.ReportView.ZoomFactor = 0.67 * ZoomFactor
        Else
            AppMain.ReportView.ZoomFactor = 1.0 * ZoomFactor
        End If
    End Sub

    ''' <summary>
    ''' Clears every report-text item and then checks the single item that matches a display scale
    ''' in percent, so that a later SetReportZoomFactor call picks it up.
    ''' </summary>
    Public Sub SetMenuItemsForReportZoomFactorFromDisplayScaleInPct(ZoomPct As Integer)
        AppMain.TsReportText180.Checked = False
        AppMain.TsReportText150.Checked = False
        AppMain.TsReportText125.Checked = False
        AppMain.TsReportText100.Checked = False
        AppMain.TsReportText090.Checked = False
        AppMain.TsReportText080.Checked = False
        AppMain.TsReportText067.Checked = False
        ' Select Case takes the first true test, so the thresholds must stay in descending order.
        ' For example, 140 fails > 170 and passes > 130, which checks the 150% item. A value of
        ' 120 checks the 125% item, and a value of 90 checks the 90% item.
        Select Case ZoomPct
            Case Is > 170 : AppMain.TsReportText180.Checked = True
            Case Is > 130 : AppMain.TsReportText150.Checked = True
            Case Is > 115 : AppMain.TsReportText125.Checked = True
            Case Is > 95 : AppMain.TsReportText100.Checked = True
            Case Is > 85 : AppMain.TsReportText090.Checked = True
            Case Is > 75 : AppMain.TsReportText080.Checked = True
            Case Is > 60 : AppMain.TsReportText067.Checked = True
            ' Any value of 60 or below, including zero and negative input, falls back to the 100%
            ' item instead of shrinking further.
            Case Else : AppMain.TsReportText100.Checked = True
        End Select
        Exit Sub
    End Sub

    ''' <summary>
    ''' Checks only the 67% window-text item and applies 67%. It passes False, so ChangeAllFonts
    ''' does not suspend the form's layout while the fonts change.
    ''' </summary>
    Public Sub SetFontSizesTo070()
        AppMain.TsWindowText110.Checked = False
        AppMain.TsWindowText100.Checked = False
        AppMain.TsWindowText090.Checked = False
        AppMain.TsWindowText080.Checked = False
        AppMain.TsWindowText067.Checked = True
        AppMain.TsWindowText060.Checked = False
        AppMain.TsWindowText050.Checked = False

        ChangeAllFonts(67, False)
    End Sub

    Public Sub SetFontSizesTo080()
        AppMain.TsWindowText110.Checked = False
        AppMain.TsWindowText100.Checked = False
        AppMain.TsWindowText090.Checked = False
        AppMain.TsWindowText080.Checked = True
        AppMain.TsWindowText067.Checked = False
        AppMain.TsWindowText060.Checked = False
        AppMain.TsWindowText050.Checked = False

        ChangeAllFonts(80, False)
    End Sub


    Public Sub SetFontSizesTo100()
        AppMain.TsWindowText110.Checked = False
        AppMain.TsWindowText100.Checked = True
        AppMain.TsWindowText090.Checked = False
        AppMain.TsWindowText080.Checked = False
        AppMain.TsWindowText067.Checked = False
        AppMain.TsWindowText060.Checked = False
        AppMain.TsWindowText050.Checked = False

        ChangeAllFonts(100, False)
    End Sub

    ''' <summary>
    ''' After this call no window-text item is checked, so FontScalingFromUI takes its Else branch
    ''' and reports 100 until another item is checked. The same holds for the 150% and 180% routines
    ''' below.
    ''' </summary>
    Public Sub SetFontSizesTo125()
        AppMain.TsWindowText110.Checked = False
        AppMain.TsWindowText100.Checked = False
        AppMain.TsWindowText090.Checked = False
        AppMain.TsWindowText080.Checked = False
        AppMain.TsWindowText067.Checked = False
        AppMain.TsWindowText060.Checked = False
        AppMain.TsWindowText050.Checked = False

        ChangeAllFonts(125, False)
    End Sub

    Public Sub SetFontSizesTo150()
        AppMain.TsWindowText110.Checked = False
        AppMain.TsWindowText100.Checked = False
        AppMain.TsWindowText090.Checked = False
        AppMain.TsWindowText080.Checked = False
        AppMain.TsWindowText067.Checked = False
        AppMain.TsWindowText060.Checked = False
        AppMain.TsWindowText050.Checked = False

        ChangeAllFonts(150, False)
    End Sub

    Public Sub SetFontSizesTo180()
        AppMain.TsWindowText110.Checked = False
        AppMain.TsWindowText100.Checked = False
        AppMain.TsWindowText090.Checked = False
        AppMain.TsWindowText080.Checked = False
        AppMain.TsWindowText067.Checked = False
        AppMain.TsWindowText060.Checked = False
        AppMain.TsWindowText050.Checked = False

        ChangeAllFonts(180, False)
    End Sub

    ''' <summary>
    ''' Reads the checked window-text item as a percentage, defaulting to 100 when none is checked,
    ''' and then divides out the screen DPI.
    ''' </summary>
    Public Function FontScalingFromUI() As Integer
        Dim FontScaleReturn, FontScaling As Integer
        If AppMain.TsWindowText110.Checked = True Then
            FontScaling = 110
        ElseIf AppMain.TsWindowText100.Checked = True Then
            FontScaling = 100
        ElseIf AppMain.TsWindowText090.Checked = True Then
            FontScaling = 90
        ElseIf AppMain.TsWindowText080.Checked = True Then
            FontScaling = 80

        ElseIf AppMain.TsWindowText067.Checked = True Then
            FontScaling = 67
        ElseIf AppMain.TsWindowText060.Checked = True Then
            FontScaling = 60
        ElseIf AppMain.TsWindowText050.Checked = True Then
            FontScaling = 50
        Else
            FontScaling = 100
        End If
        'factor in DPI scaling for larger displays
        If ScreenDPI > 0 Then FontScaling = FontScaling * 96 / ScreenDPI

        FontScaleReturn = FontScaling
        Return FontScaleReturn
    End Function

    ''' <summary>
    ''' Picks one point size from a display scale factor and applies it to the children of the
    ''' drawing caption and the two drawing message controls.
    ''' </summary>
    Public Sub SetDrawingCaptionFontSizesFromDisplayScaling(fScale As Double)
        Dim FontSizeX As Object
        ' The scale is converted to a whole percentage, so 1.25 becomes 125, which passes > 115
        ' and gives 12 pt. A scale of 1.5 becomes 150 and gives 14.25 pt.
        Dim ZoomPct As Integer = fScale * 100
        If ZoomPct > 135 Then
            FontSizeX = 14.25
        ElseIf ZoomPct > 115 Then
            FontSizeX = 12
        ElseIf ZoomPct > 95 Then
            FontSizeX = 11.25
        ElseIf ZoomPct > 75 Then
            FontSizeX = 9.75
        ElseIf ZoomPct > 50 Then
            FontSizeX = 9
        Else
            FontSizeX = 11.25
        End If
        ' FontSizeX is an Object holding a Double, and it is converted to the Single parameter
        ' when each call is made.
        SetCtrlFontSize(AppMain.DrawingCaption, FontSizeX)
        SetCtrlFontSize(AppMain.DrawingMessage, FontSizeX)
        SetCtrlFontSize(AppMain.DrawingMessage2, FontSizeX)
    End Sub

    ''' <summary>
    ''' Sets the status strip's child font size in three bands of the display scale factor.
    ''' </summary>
    Public Sub SetStatusBarFontSize(fScale As Double)
        'Addresses an issue where the status bar was appearing very large at 200%+ initial scale factor
        'TESTED this in a 4k environment 150%
        Select Case fScale
            Case Is > 1.7 : SetCtrlFontSize(AppMain.KMStatusStrip, 11.25)
            Case Is < 0.99 : SetCtrlFontSize(AppMain.KMStatusStrip, 8)
            Case Else : SetCtrlFontSize(AppMain.KMStatusStrip, 9.75)
        End Select
    End Sub

    ''' <summary>
    ''' Maps a percentage to a normal, a large and a small point size, then applies them across the
    ''' main form, its tabs, data grids and the panel objects, sets the report zoom, and finally
    ''' refills the forms. When SuspendAndResumeLayout is True, the form's layout is suspended for
    ''' the whole pass and resumed at the end.
    ''' </summary>
    Public Sub ChangeAllFonts(FontScaling As Integer, SuspendAndResumeLayout As Boolean)
        Dim NewFontSize, LargeNewFontSize, SmallNewFontSize As Single

        ' Preview panels are closed before any font is changed, so none of them stays open through
        ' the resizing.
        CloseAllPreviewPanels()

        NewFontSize = 11.25 : LargeNewFontSize = 18 : SmallNewFontSize = 9

        'Fix for now for extreme scales. check these later. If things get too small or large, adjust a little more (25% steps)
        'At these scales, matching between multiple screens becomes less accurate, but allows more control and visibilty for the smallest screens.
        Select Case FontScaling
            ' Any value below 50 uses the same three sizes as the 100% band, not the tiny band
            ' that follows.
            Case Is < 50 : NewFontSize = 11.25 : LargeNewFontSize = 18 : SmallNewFontSize = 9
            'Tiny:
            Case Is < 55 : NewFontSize = 6 : LargeNewFontSize = 9 : SmallNewFontSize = 6
            'Smaller:
            Case Is < 63 : NewFontSize = 7.2 : LargeNewFontSize = 9.75 : SmallNewFontSize = 6
            Case Is < 73 : NewFontSize = 8.25 : LargeNewFontSize = 12 : SmallNewFontSize = 7.2
            Case Is < 85 : NewFontSize = 9 : LargeNewFontSize = 14 : SmallNewFontSize = 7.2
            Case Is < 95 : NewFontSize = 9.75 : LargeNewFontSize = 15.75 : SmallNewFontSize = 8.25
            'Default 100% font scale (newfontsize = what most elements will use)
            Case Is < 105 : NewFontSize = 11.25 : LargeNewFontSize = 18 : SmallNewFontSize = 9
            'Large:
            Case Is < 115 : NewFontSize = 12 : LargeNewFontSize = 18 : SmallNewFontSize = 9
            Case Is < 135 : NewFontSize = 14.25 : LargeNewFontSize = 20.25 : SmallNewFontSize = 9.75
            Case Is < 170 : NewFontSize = 15.75 : LargeNewFontSize = 21.75 : SmallNewFontSize = 9.75
            ' A value of 170 or above, such as 180, gives 20.25, 24 and 11.25 pt.
            Case Else : NewFontSize = 20.25 : LargeNewFontSize = 24 : SmallNewFontSize = 11.25
        End Select

        AppMain.TabControlProcess.SelectedTab = AppMain.TabApplication  'Makes sure all forms show up the same size
        AppMain.TabControlRight.SelectedTab = AppMain.TabDrawing  'Makes sure all forms show up the same size

        AppMain.TabControlProcess.SelectedTab.Refresh() 'Refresh the location of all elements IF NECESSARY 
        ' SuspendLayout is paired with the ResumeLayout(True) at the end of this routine, so any
        ' early exit added between the two would leave layout suspended.
        If SuspendAndResumeLayout = True Then AppMain.SuspendLayout()

        'Set Main Window
        SetCtrlFontSize(AppMain, NewFontSize)

        'Set Report Size
        SetReportZoomFactor()

        ' SetCtrlFontSize only reaches the direct children of the object it is given. That is why
        ' each nested container below needs its own call, and a new nested panel will keep its old
        ' font unless a call is added for it.
        SetCtrlFontSize(AppMain.ToolsGeneral, NewFontSize)
        SetCtrlFontSize(AppMain.PanelBottom, NewFontSize)
        SetCtrlFontSize(AppMain.ToolsDesignTable, NewFontSize)

        SetCtrlFontSize(AppMain.LVdesignlist, NewFontSize)

        ' The status strip's children use the small size, so the status text stays smaller than
        ' the rest of the window at every scale.
        SetCtrlFontSize(AppMain.KMStatusStrip, SmallNewFontSize)

        ' Tool strip items are not in a strip's Controls collection. SetItemFontSize therefore
        ' sets the font of each strip itself, in addition to the SetCtrlFontSize calls above.
        SetItemFontSize(AppMain.ToolsGeneral, NewFontSize)
        SetItemFontSize(AppMain.ToolsDesignTable, NewFontSize)
        SetItemFontSize(AppMain.DTname, NewFontSize)
        SetItemFontSize(AppMain.ToolStripStatusLabel1, SmallNewFontSize)

        'Main Menu
        SetCtrlFontSize(AppMain.MainMenu, NewFontSize)
        ' These calls set the font on each listed menu item itself. Only the items named here get
        ' an explicit font from this routine.
        SetItemFontSize(AppMain.FileToolStripMenuItem, NewFontSize)
        SetItemFontSize(AppMain.SendToolStripMenuItem, NewFontSize)
        SetItemFontSize(AppMain.EditToolStripMenuItem, NewFontSize)
        SetItemFontSize(AppMain.ProcessToolStripMenuItem, NewFontSize)
        SetItemFontSize(AppMain.DesignToolStripMenuItem, NewFontSize)
        SetItemFontSize(AppMain.PerformanceToolStripMenuItem, NewFontSize)
        SetItemFontSize(AppMain.ToolsToolStripMenuItem, NewFontSize)
        SetItemFontSize(AppMain.SETTINGSToolStripMenuItem, NewFontSize)
        SetItemFontSize(AppMain.WindowToolStripMenuItem, NewFontSize)
        SetItemFontSize(AppMain.HelpToolStripMenuItem, NewFontSize)
        SetItemFontSize(AppMain.TsMenuRefresh, NewFontSize)
        SetItemFontSize(AppMain.TsMenuMaximize, NewFontSize)
        SetItemFontSize(AppMain.TsMenuMinimize, NewFontSize)
        SetItemFontSize(AppMain.TsCreate, NewFontSize)

        'Tab Control Process
        SetCtrlFontSize(AppMain.TabControlProcess, NewFontSize)
        ' Each tab page gets its own call because only direct children are resized. A tab page
        ' added later needs a line here.
        SetCtrlFontSize(AppMain.TabApplication, NewFontSize)
        SetCtrlFontSize(AppMain.TabVessel, NewFontSize)
        SetCtrlFontSize(AppMain.TabProcess, NewFontSize)
        SetCtrlFontSize(AppMain.TabFluids, NewFontSize)
        SetCtrlFontSize(AppMain.TabDrive2, NewFontSize)
        SetCtrlFontSize(AppMain.TabMechanical, NewFontSize)
        SetCtrlFontSize(AppMain.TabImpellers2, NewFontSize)
        SetCtrlFontSize(AppMain.TabBaffles2, NewFontSize)
        SetCtrlFontSize(AppMain.TabSolids, NewFontSize)
        SetCtrlFontSize(AppMain.TabParticleSize, NewFontSize)
        SetCtrlFontSize(AppMain.TabGasFlow, NewFontSize)
        SetCtrlFontSize(AppMain.TabSparger2, NewFontSize)
        SetCtrlFontSize(AppMain.TabHeat2, NewFontSize)
        SetCtrlFontSize(AppMain.TabThermal, NewFontSize)
        SetCtrlFontSize(AppMain.TabDraftTube2, NewFontSize)
        SetCtrlFontSize(AppMain.TabStages2, NewFontSize)
        SetCtrlFontSize(AppMain.TabProject, NewFontSize)

        'Tab Application
        SetCtrlFontSize(AppMain.LabelDesignNotes, NewFontSize)
        SetCtrlFontSize(AppMain.TlpDesignInfo, NewFontSize)
        SetCtrlFontSize(AppMain.TlpAddPhenomena, NewFontSize)
        SetCtrlFontSize(AppMain.TlpAddComponents, NewFontSize)
        SetCtrlFontSize(AppMain.TlpAddInfo, NewFontSize)

        'Tab Vessel
        SetCtrlFontSize(AppMain.TlpVesselDesign, NewFontSize)

        'Tab Process
        SetCtrlFontSize(AppMain.TlpProcessOperatingConditions, NewFontSize)
        SetCtrlFontSize(AppMain.TlpPrimaryLiquid, NewFontSize)

        SetCtrlFontSize(AppMain.TableSecondaryLiquid, NewFontSize)
        SetCtrlFontSize(AppMain.TlpDrivesTop, NewFontSize)
        SetCtrlFontSize(AppMain.GBdrives, NewFontSize)

        'Tab Mechanical
        SetCtrlFontSize(AppMain.TableMechanical, NewFontSize)
        SetCtrlFontSize(AppMain.GBwettedparts, NewFontSize)
        SetCtrlFontSize(AppMain.TlpWettedParts1, NewFontSize)
        SetCtrlFontSize(AppMain.TlpWettedParts2, NewFontSize)

        'Tab Impellers
        SetCtrlFontSize(AppMain.Gbimpellers, NewFontSize)
        SetCtrlFontSize(AppMain.ImpImageTable, NewFontSize)
        ' A label and a combo box have no children that matter here, so their own Font is set
        ' through SetItemFontSize instead of SetCtrlFontSize.
        SetItemFontSize(AppMain.LabelImpellerStyle, NewFontSize)
        SetItemFontSize(AppMain.CB041impstyle1, NewFontSize) 'changed 041 to Combo box

        SetCtrlFontSize(AppMain.TlpImpWeightSetting, NewFontSize)
        SetCtrlFontSize(AppMain.TableImpWeights, NewFontSize)
        SetCtrlFontSize(AppMain.GbImpellerHeader, NewFontSize)

        'Tab Baffles
        SetCtrlFontSize(AppMain.TlpBaffleHeader, NewFontSize)
        SetCtrlFontSize(AppMain.GrbBaffleGeometry, NewFontSize)
        SetCtrlFontSize(AppMain.TlpBaffleGeometry, NewFontSize)
        SetCtrlFontSize(AppMain.GrbBaffleStyles, NewFontSize)
        SetCtrlFontSize(AppMain.TlpBafflesFlat, NewFontSize)
        SetCtrlFontSize(AppMain.TlpBafflesGlass, NewFontSize)

        'Tab Solids Suspension
        SetCtrlFontSize(AppMain.TlpSolidSuspension, NewFontSize)
        SetCtrlFontSize(AppMain.TlpSolidSuspensionTop, NewFontSize)

        'Tab Particle Size
        SetCtrlFontSize(AppMain.GbCharacteristicDiameters, NewFontSize)
        SetCtrlFontSize(AppMain.TlpCharDiameters, NewFontSize)

        SetCtrlFontSize(AppMain.GbSieveAnalysis, NewFontSize)
        SetCtrlFontSize(AppMain.TlpSieveAnalysis, NewFontSize)

        SetCtrlFontSize(AppMain.GbSizeRanges, NewFontSize)
        SetCtrlFontSize(AppMain.TlpSizeRangesD, NewFontSize)
        SetCtrlFontSize(AppMain.TlpSizeRangesAmt, NewFontSize)

        'Tab Gas Flow
        SetCtrlFontSize(AppMain.GrbGasDispersonInputs, NewFontSize)
        SetCtrlFontSize(AppMain.GrbGasFlowRate, NewFontSize)
        SetCtrlFontSize(AppMain.TlpGasFlowRate, NewFontSize)
        SetCtrlFontSize(AppMain.GrbCustomCorrelations, NewFontSize)
        SetCtrlFontSize(AppMain.TlpCustomCorrelationsKla, NewFontSize)
        SetCtrlFontSize(AppMain.TlpCustomCorrelationsHoldup, NewFontSize)
        SetCtrlFontSize(AppMain.TlpGasInputs1, NewFontSize)
        SetCtrlFontSize(AppMain.TlpGasInputs2, NewFontSize)

        'Tab Sparge Design
        SetCtrlFontSize(AppMain.TlpSpargerDesign, NewFontSize)
        SetCtrlFontSize(AppMain.GrbSpargerGeometry, NewFontSize)
        SetCtrlFontSize(AppMain.TlpSpargerGeometry, NewFontSize)

        SetCtrlFontSize(AppMain.GrbSpargerStyles, NewFontSize)
        SetCtrlFontSize(AppMain.TlpSpargerStyles, NewFontSize)

        'Tab Heat Sytems
        SetCtrlFontSize(AppMain.GrbHTsystem, NewFontSize)
        SetCtrlFontSize(AppMain.TlpHTsystem, NewFontSize)

        SetCtrlFontSize(AppMain.TlpHTjackets, NewFontSize)
        SetCtrlFontSize(AppMain.TlpHTjackets, NewFontSize)
        SetCtrlFontSize(AppMain.GrbHTInternals, NewFontSize)
        SetCtrlFontSize(AppMain.TlpHTInternals, NewFontSize)

        'Tab Thermal
        SetCtrlFontSize(AppMain.GrbThermalProcess, NewFontSize)
        SetCtrlFontSize(AppMain.TlpThermalProcess1, NewFontSize)
        SetCtrlFontSize(AppMain.TlpThermalProcess2, NewFontSize)

        SetCtrlFontSize(AppMain.GrbThermalPrimaryLiquid, NewFontSize)
        SetCtrlFontSize(AppMain.TlpThermalPrimaryLiquid, NewFontSize)

        SetCtrlFontSize(AppMain.GrbThermalFlowRates, NewFontSize)
        SetCtrlFontSize(AppMain.TlpThermalFlowRates, NewFontSize)


        SetCtrlFontSize(AppMain.TlpHtrSpecs, NewFontSize)

        'Tab Draft Tube
        SetCtrlFontSize(AppMain.TlpDraftTube1, NewFontSize)
        SetCtrlFontSize(AppMain.TlpDraftTube2, NewFontSize)
        SetCtrlFontSize(AppMain.TlpDraftTube3, NewFontSize)
        SetCtrlFontSize(AppMain.TlpDraftTube4, NewFontSize)

        'Tab Stages
        SetCtrlFontSize(AppMain.TlpStageDividers, NewFontSize)

        'Tab Project
        SetCtrlFontSize(AppMain.TlpFileInfo, NewFontSize)
        SetCtrlFontSize(AppMain.TlpGasFlowCheckBoxes, NewFontSize)

        ' The vessel style, head and bottom selector groups and their tables use the small size,
        ' at any scale.
        SetCtrlFontSize(AppMain.GrbBottomStyles, SmallNewFontSize)
        SetCtrlFontSize(AppMain.GrbTopHeadStyles, SmallNewFontSize)
        SetCtrlFontSize(AppMain.GrbTankHeadsLeft, SmallNewFontSize)
        SetCtrlFontSize(AppMain.GrbTankHeadsRight, SmallNewFontSize)
        SetCtrlFontSize(AppMain.GrbBottomsRectangular, SmallNewFontSize)
        SetCtrlFontSize(AppMain.GrbHeadsRectangular, SmallNewFontSize)
        SetCtrlFontSize(AppMain.GrbVesselStyle, SmallNewFontSize)

        SetCtrlFontSize(AppMain.TlpBottomStyles, SmallNewFontSize)
        SetCtrlFontSize(AppMain.TlpTopHeadStyles, SmallNewFontSize)
        SetCtrlFontSize(AppMain.TlpTankHeadsLeft, SmallNewFontSize)
        SetCtrlFontSize(AppMain.TlpTankHeadsRight, SmallNewFontSize)
        SetCtrlFontSize(AppMain.TlpBottomsRectangular, SmallNewFontSize)
        SetCtrlFontSize(AppMain.TlpHeadsRectangular, SmallNewFontSize)
        SetCtrlFontSize(AppMain.TlpVesselStyle, SmallNewFontSize)

        'Tab Control Right
        SetCtrlFontSize(AppMain.TabControlRight, NewFontSize)

        'Tab Drawing
        SetCtrlFontSize(AppMain.TabDrawing, NewFontSize)

        'Tab Results
        SetCtrlFontSize(AppMain.TabResults, NewFontSize)
        SetCtrlFontSize(AppMain.TabCompare, NewFontSize)
        SetCtrlFontSize(AppMain.TabPowerLoads, NewFontSize)
        SetCtrlFontSize(AppMain.TabBlendTime2, NewFontSize)
        SetCtrlFontSize(AppMain.TabSuspension2, NewFontSize)

        SetCtrlFontSize(AppMain.TabGas2, NewFontSize) 'expand gas dispersion panel.
        SetCtrlFontSize(AppMain.TabHeatTransfer2, NewFontSize) 'add heat transfer panel 
        SetCtrlFontSize(AppMain.TabPower3, NewFontSize)
        SetCtrlFontSize(AppMain.TabDimensionless3, NewFontSize)
        SetCtrlFontSize(AppMain.TabImpellerBrowser, NewFontSize)

        SetCtrlFontSize(AppMain.TlpResultsPanelLeft, NewFontSize)
        SetCtrlFontSize(AppMain.TlpResultsPanelRight, NewFontSize)
        SetCtrlFontSize(AppMain.GbLoadsDrive, NewFontSize)
        SetCtrlFontSize(AppMain.TlpLoadsDrive, NewFontSize)
        SetCtrlFontSize(AppMain.TlpLoadsShaft, NewFontSize)

        SetCtrlFontSize(AppMain.GbBlendTime, NewFontSize)
        SetCtrlFontSize(AppMain.TlpBlendTimeResults, NewFontSize)
        SetCtrlFontSize(AppMain.TlpBlendTimeStandardWorstCase, NewFontSize) 'hide when in metric

        SetCtrlFontSize(AppMain.GbSolidsSuspension, NewFontSize)
        SetCtrlFontSize(AppMain.TlpSolidsSuspensionResults, NewFontSize)

        SetCtrlFontSize(AppMain.GbAdditionalNjsMethods, NewFontSize)
        SetCtrlFontSize(AppMain.TlpAdditionalNjsMethods, NewFontSize)

        SetCtrlFontSize(AppMain.GbGasDispersion, NewFontSize) 'expand gas dispersion panel.
        SetCtrlFontSize(AppMain.TlpGasDispersion, NewFontSize) 'expand gas dispersion panel.

        SetCtrlFontSize(AppMain.GrbHtrResult, NewFontSize)
        SetCtrlFontSize(AppMain.TlpHtrResult, NewFontSize)

        SetCtrlFontSize(AppMain.GrbHtrAreas, NewFontSize)

        SetCtrlFontSize(AppMain.TlpHtrAreas, NewFontSize)
        SetCtrlFontSize(AppMain.TlpGuidesHeader, NewFontSize)
        SetCtrlFontSize(AppMain.TlpEquipmentGuide, NewFontSize)
        SetCtrlFontSize(AppMain.TlpApplicationGuide, NewFontSize)
        SetCtrlFontSize(AppMain.GrbReactionTimes, NewFontSize)
        SetCtrlFontSize(AppMain.TlpReactionTimes, NewFontSize)

        'DataGrids
        SetCtrlFontSize(AppMain.DGvCompare, NewFontSize)
        ' Each cell style font copies the family and size of DGvCompare.Font with Regular style.
        ' This drops any bold setting on the header and row fonts.
        AppMain.DGvCompare.AlternatingRowsDefaultCellStyle.Font = New Drawing.Font(AppMain.DGvCompare.Font, FontStyle.Regular)
        AppMain.DGvCompare.RowsDefaultCellStyle.Font = New Drawing.Font(AppMain.DGvCompare.Font, FontStyle.Regular)
        AppMain.DGvCompare.ColumnHeadersDefaultCellStyle.Font = New Drawing.Font(AppMain.DGvCompare.Font, FontStyle.Regular)
        AppMain.DGvCompare.RowHeadersDefaultCellStyle.Font = New Drawing.Font(AppMain.DGvCompare.Font, FontStyle.Regular)

        SetCtrlFontSize(AppMain.DGvPower, NewFontSize)
        AppMain.DGvPower.AlternatingRowsDefaultCellStyle.Font = New Drawing.Font(AppMain.DGvCompare.Font, FontStyle.Regular)
        AppMain.DGvPower.RowsDefaultCellStyle.Font = New Drawing.Font(AppMain.DGvCompare.Font, FontStyle.Regular)
        AppMain.DGvPower.ColumnHeadersDefaultCellStyle.Font = New Drawing.Font(AppMain.DGvCompare.Font, FontStyle.Regular)
        AppMain.DGvPower.RowHeadersDefaultCellStyle.Font = New Drawing.Font(AppMain.DGvCompare.Font, FontStyle.Regular)

        SetCtrlFontSize(AppMain.DGvDimensionless, NewFontSize)
        AppMain.DGvDimensionless.AlternatingRowsDefaultCellStyle.Font = New Drawing.Font(AppMain.DGvCompare.Font, FontStyle.Regular)
        AppMain.DGvDimensionless.RowsDefaultCellStyle.Font = New Drawing.Font(AppMain.DGvCompare.Font, FontStyle.Regular)
        AppMain.DGvDimensionless.ColumnHeadersDefaultCellStyle.Font = New Drawing.Font(AppMain.DGvCompare.Font, FontStyle.Regular)
        AppMain.DGvDimensionless.RowHeadersDefaultCellStyle.Font = New Drawing.Font(AppMain.DGvCompare.Font, FontStyle.Regular)

        'Special overrides for various panel controls that are toolbars on top of panels that need to be sized and shown different.
        'IE a toolnar with a label as the title, that cannot be justified or centered. (because only lefte/right menu, so add a spacer)
        SetCtrlFontSize(PanelAbout, NewFontSize)
        ' The About and Exit panels are the only places where the large size is used. Their labels
        ' get a fixed font family here instead of keeping their current one.
        PanelAbout.LblKmVersion.Font = New Drawing.Font("Comic Sans MS", LargeNewFontSize, FontStyle.Regular)
        PanelAbout.LblFenviNoTM.Font = New Drawing.Font("Comic Sans MS", NewFontSize, FontStyle.Regular)
        PanelAbout.LblKmCopyright.Font = New Drawing.Font("Comic Sans MS", NewFontSize, FontStyle.Regular)
        PanelAbout.LblKmEmail.Font = New Drawing.Font("Comic Sans MS", NewFontSize, FontStyle.Regular)
        PanelAbout.LblKmDate.Font = New Drawing.Font("Comic Sans MS", NewFontSize, FontStyle.Regular)
        PanelAbout.LblAbout1.Font = New Drawing.Font("Comic Sans MS", NewFontSize, FontStyle.Regular)

        SetCtrlFontSize(PanelExit, NewFontSize)
        ' Both the exit panel and its label are set directly to the large bold size, because
        ' SetCtrlFontSize(PanelExit) only reaches the panel's direct children.
        PanelExit.PanelExitFenviNo.Font = New Drawing.Font("Comic Sans MS", LargeNewFontSize, FontStyle.Bold)
        PanelExit.LblExitFenviNo.Font = New Drawing.Font("Comic Sans MS", LargeNewFontSize, FontStyle.Bold)
        ' The exit buttons are set to bold at the normal size after the SetCtrlFontSize call
        ' above, so this style overrides whatever that helper chose for them.
        PanelExit.YesExitButton.Font = New Drawing.Font("Segoe UI", NewFontSize, FontStyle.Bold)
        PanelExit.BtnSaveAndExit.Font = New Drawing.Font("Segoe UI", NewFontSize, FontStyle.Bold)
        PanelExit.NoGoBackButton.Font = New Drawing.Font("Segoe UI", NewFontSize, FontStyle.Bold)

        SetCtrlFontSize(PanelLegalNotices, NewFontSize)

        SetCtrlFontSize(PanelLicenseCheck, NewFontSize)
        ' The license-check group box is nested inside the panel, so it needs its own call for its
        ' children to change.
        SetCtrlFontSize(PanelLicenseCheck.GrbLicenseCheck, NewFontSize)

        SetCtrlFontSize(PanelLicensing, NewFontSize)

        SetCtrlFontSize(PanelScaleUp, NewFontSize)
        SetCtrlFontSize(PanelScaleUp.FrameScaleupVessel, NewFontSize)
        SetCtrlFontSize(PanelScaleUp.GbScaleUpPreview, NewFontSize)

        SetCtrlFontSize(PanelQuickAgitatorDesign, NewFontSize)
        SetCtrlFontSize(PanelQuickAgitatorDesign.FrameAgitator, NewFontSize)
        SetCtrlFontSize(PanelQuickAgitatorDesign.GbQadImpSystem, NewFontSize)
        SetCtrlFontSize(PanelQuickAgitatorDesign.TlpQadImpSystem, NewFontSize)

        SetCtrlFontSize(PanelMechanicalInfoCopyPaste, NewFontSize)
        SetCtrlFontSize(PanelMechanicalInfoCopyPaste.GroupBox1, NewFontSize)
        SetCtrlFontSize(PanelMechanicalInfoCopyPaste.GroupBox2, NewFontSize)
        ' These two members are given their own font through SetItemFontSize, not a children pass,
        ' in the same way as the tool strip items above.
        SetItemFontSize(PanelMechanicalInfoCopyPaste.CancelIt, NewFontSize)
        SetItemFontSize(PanelMechanicalInfoCopyPaste.CopyPasteButton, NewFontSize)

        SetCtrlFontSize(AppMain.GrbCompressor, NewFontSize)

        ' These two calls run after every font has been replaced, inside the suspended layout when
        ' suspension was requested.
        FillFormsFromAllData(DsgnActive)
        SetTextBoxBGColorToDefault()


        ' ResumeLayout(True) forces a layout pass, so the controls are placed again for the new
        ' font sizes.
        If SuspendAndResumeLayout = True Then AppMain.ResumeLayout(True)

    End Sub

    ''' <summary>
    ''' Replaces the font of each direct child in MyObject.Controls, keeping only a bold flag. The
    ''' calls are late-bound, so an object without Controls, or a child without Font, fails at run
    ''' time. Italic, underline and the original font family are not carried over.
    ''' </summary>
    Private Sub SetCtrlFontSize(ByRef MyObject As Object, NewFontSize As Single)
        For Each ctrl In MyObject.Controls
            ' A font name that contains "Semi" is mapped to the semibold family with Bold style.
            ' Any other bold font becomes the bold standard family, and everything else becomes
            ' regular.
            If ctrl.font.name.contains("Semi") Then
                ctrl.font = New Drawing.Font("Segoe UI Semibold", NewFontSize, FontStyle.Bold)
            ElseIf ctrl.font.bold Then
                ctrl.font = New Drawing.Font("Segoe UI", NewFontSize, FontStyle.Bold)
            Else
                ctrl.font = New Drawing.Font("Segoe UI", NewFontSize, FontStyle.Regular)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Applies the same three-way font rule as SetCtrlFontSize, but to the object itself instead of
    ''' to its children. It is used for tool strips, menu items and single controls.
    ''' </summary>
    Private Sub SetItemFontSize(ByRef MyCtrl As Object, NewFontSize As Single)
        If MyCtrl.font.name.contains("Semi") Then
            MyCtrl.font = New Drawing.Font("Segoe UI Semibold", NewFontSize, FontStyle.Bold)
        ElseIf MyCtrl.font.bold Then
            MyCtrl.font = New Drawing.Font("Segoe UI", NewFontSize, FontStyle.Bold)
        Else
            MyCtrl.font = New Drawing.Font("Segoe UI", NewFontSize, FontStyle.Regular)
        End If

    End Sub

End Module
