Module InterfaceWindowManagement
    ''' <summary>
    ''' This module maintains variables which monitor screen size and also the sizes of the full window and
    ''' key components of the GUI.
    ''' </summary>
    ''' 
    Public DispScale As Double = 1.0

    Public Const fLowRez As Double = 0.8
    Public Const fUltraLowRez As Double = 0.7
    Public Const fHighRez As Double = 1.25
    Public Const fUltraHighRez As Double = 1.5

    Public StandardResolutionDisplay As Boolean = True
    Public AppMainIsMAXimized As Boolean = False
    Public AppMainIsMINimized As Boolean = False

    Public Const MainWindowHeightDflt As Integer = 1032

    Public MainWindowHeight As Integer = MainWindowHeightDflt

    Public Const MainWindowWidthDflt As Integer = 1792

    Public MainWindowWidth As Integer = MainWindowWidthDflt
    '
    ' The following are constants which are assigned values in screen setting independent sectons of code.
    ' The variable naming convention is that the first part of the name (up to "Minimum") is the variable 
    ' to which the absolute minimum pertains and the remaining part of the name indicates that is set as an
    ' absoute minimum value.
    ' ABSOLUTE MINIMUM WIDTH AND HEIGHT SETTINGS (NORMAL IS TO ALLOW SCROLLING)
    Public Const MainWindowHeightAbsMinimum As Integer = 720
    Public Const MainWindowWidthAbsMinimum As Integer = 1340

    '
    ' The following are default variable values.
    ' All screen size variables are defined in the same units as those used in the Location and Size properties of the variables.
    ' These are in "logical" units of pixels, not actual screen pixels (twips are not used.)
    ''
    Public Const LeftPanelXDflt As Integer = 4
    Public Const LeftPanelYDflt As Integer = 78
    Public Const LeftPanelWidthDflt As Integer = 893
    Public Const LeftPanelHeightDflt As Integer = 672
    Public Const LeftPanelWidthMinimumDflt As Integer = 889
    Public Const LeftPanelHeightMinimumDflt As Integer = 672
    Public Const RightPanelXDflt As Integer = 901
    Public Const RightPanelYDflt As Integer = 78
    Public Const RightPanelWidthDflt As Integer = 872
    Public Const RightPanelWidthMinimumDflt As Integer = 788
    Public Const RightPanelHeightDflt As Integer = 672
    Public Const RightPanelHeightMinimumDflt As Integer = 672
    Public Const PanelBottomXDflt As Integer = 0
    Public Const PanelBottomYDflt As Integer = 751
    Public Const PanelBottomHeightDflt As Integer = 215
    Public Const TableWidthStandardDflt As Integer = 860
    Public Const TableWidthNarrowDflt As Integer = 784
    Public Const CompareTableWidthStandardDflt As Integer = 840
    Public Const ExtraWidthScreenWidthCutoffDflt As Integer = 2000
    Public Const ExtraHeightScreenHeightCutoff1Dflt As Integer = 1300
    Public Const ExtraHeightScreenHeightCutoff2Dflt As Integer = 1300
    Public Const MainWindowDeltaWidthDflt As Integer = 100
    Public Const MainWindowDeltaHeightDflt As Integer = 194
    Public Const PanelHeightDeltaHeightDflt As Integer = 110
    Public Const MainWindowDeltaHeight2Dflt As Integer = 103
    Public Const PanelHeightDeltaHeight2Dflt As Integer = 61
    Public Const DriveBottomTableHeightDflt As Integer = 250
    Public Const ImpellerBottomTableHeightDflt As Integer = 239
    Public Const ImpBottomTableHeightToNotScrollDflt As Integer = 464
    Public Const DriveBottomTableHeightToNotScrollDflt As Integer = 470
    Public Const MainMenuHeightDflt As Integer = 40

    ' COMPONENT X,Y, WIDTH AND HEIGHT SETTINGS
    Public LowResolutionDisplay As Boolean = False
    Public UltraLowResolutionDisplay As Boolean = False
    Public HighResolutionDisplay As Boolean = False
    Public UltraHighResolutionDisplay As Boolean = False

    Public LeftPanelX As Integer = 4
    Public LeftPanelY As Integer = 78
    Public LeftPanelWidth As Integer = 893
    Public LeftPanelHeight As Integer = 672
    Public LeftPanelWidthMinimum As Integer = 889
    Public LeftPanelHeightMinimum As Integer = 672

    Public RightPanelX As Integer = 901
    Public RightPanelY As Integer = 78
    Public RightPanelWidth As Integer = 872
    Public RightPanelWidthMinimum As Integer = 788
    Public RightPanelHeight As Integer = 672
    Public RightPanelHeightMinimum As Integer = 672

    ''' <summary>
    ''' Gap between the panels: 901 − 4 − 893 = 4 at the defaults. Module initializers run once;
    ''' ScaleSizeSettings recomputes this.
    ''' </summary>
    Public RightPanelDistanceXfromLeftPanel As Integer = RightPanelX - LeftPanelX - LeftPanelWidth

    Public PanelBottomX As Integer = 0
    Public PanelBottomY As Integer = 751
    Public PanelBottomHeight As Integer = 215
    Public PanelBottomHeightMinimum As Integer = 135

    ''' <summary>
    ''' Vertical gap below the top panels: 751 − 78 − 672 = 1 at the defaults.
    ''' </summary>
    Public BottomPanelDistanceYbelowTopPanels As Integer = PanelBottomY - LeftPanelY - LeftPanelHeight

    Public Const LVDesignListHeightDflt As Integer = 225
    Public Const LVDesignListHeightMinimumDflt As Integer = 100
    Public Const PanelBottomHeightMinimumDflt As Integer = 135

    Public TableWidthStandard As Integer = 860
    Public TableWidthNarrow As Integer = 784
    Public CompareTableWidthStandard As Integer = 840

    Public ScreenErrorMessageHasBeenShown As Boolean = False
    Public IsLowScreenResolution As Boolean = False
    Public ExtraWidthScreenWidthCutoff As Integer = 2000
    Public ExtraHeightScreenHeightCutoff1 As Integer = 1300
    Public ExtraHeightScreenHeightCutoff2 As Integer = 1300

    ' Change to widths in vertical TableLayoutPanels on Thermal and Phases tabs
    Public MainWindowDeltaWidth As Integer = 100
    Public MainWindowDeltaHeight As Integer = 194
    Public PanelHeightDeltaHeight As Integer = 110

    Public MainWindowDeltaHeight2 As Integer = 103
    Public PanelHeightDeltaHeight2 As Integer = 61

    ' Driver and Impeller bottom table default sizes and scrolling
    Public DriveBottomTableHeight As Integer = 250
    Public ImpellerBottomTableHeight As Integer = 239
    Public ImpBottomTableHeightToNotScroll As Integer = 464
    Public DriveBottomTableHeightToNotScroll As Integer = 470

    Public MainMenuWidth As Integer = 1920
    Public MainMenuHeight As Integer = 40
    Public ReportViewWidth As Integer = RightPanelWidth - 16
    Public ReportViewHeight As Integer = RightPanelHeight - 16
    Public TankSketchWidth As Integer = RightPanelWidth - 16
    Public TankSketchHeight As Integer = RightPanelWidth - 16

    Public ToolsDesignTableWidth As Integer = MainWindowWidth
    Public Panel1ToolbarWidth As Integer = 1920
    ''' <summary>
    ''' At the defaults the toolbar is 38 pixels high and the general tools 36, each 2 less than the
    ''' one before.
    ''' </summary>
    Public Panel1ToolbarHeight As Integer = MainMenuHeight - 2
    Public ToolsGeneralWidth As Integer = 1920
    Public ToolsGeneralHeight As Integer = Panel1ToolbarHeight - 2
    Public Sub SetScreenSizeFlagsFromOS()
        Dim ow = System.Windows.Forms.Screen.FromControl(AppMainWF).Bounds.Width
        Dim oh = System.Windows.Forms.Screen.FromControl(AppMainWF).Bounds.Height
        UltraLowResolutionDisplay = False
        LowResolutionDisplay = False
        StandardResolutionDisplay = False
        HighResolutionDisplay = False
        UltraHighResolutionDisplay = False
        ' The first match wins and all flags were cleared above, so exactly one flag ends up True.
        ' Either dimension being small is enough for the low classes (the width cut is 1792 × 0.8
        ' = 1433.6), but the high classes need both dimensions large.
        If ow < (MainWindowWidthDflt * fLowRez) Or oh < 873.6 Then
            UltraLowResolutionDisplay = True
        ElseIf ow < MainWindowWidthDflt Or oh < 1080 Then
            LowResolutionDisplay = True
        ElseIf ow > 3500 And oh > 1900 Then
            UltraHighResolutionDisplay = True
        ElseIf ow > 2500 And oh > 1400 Then
            HighResolutionDisplay = True
        Else
            StandardResolutionDisplay = True
        End If

    End Sub
    Public Function ZoomPctThatMatchesScreenSizeFromOS() As Integer
        Dim ZOD As Integer

        Dim ow = System.Windows.Forms.Screen.FromControl(AppMainWF).Bounds.Width
        Dim oh = System.Windows.Forms.Screen.FromControl(AppMainWF).Bounds.Height
        ' Same order as SetScreenSizeFlagsFromOS, but the height cut points are 32 lower (841.6
        ' and 1048 instead of 873.6 and 1080). So a screen 1050 high returns 100 here while the
        ' flags mark it low resolution.
        If ow < (MainWindowWidthDflt * fLowRez) Or oh < 841.6 Then
            ZOD = 70
        ElseIf ow < MainWindowWidthDflt Or oh < 1048 Then
            ZOD = 80
        ElseIf ow > 3500 And oh > 1900 Then
            ZOD = 150
        ElseIf ow > 2500 And oh > 1400 Then
            ZOD = 125
        Else
            ZOD = 100
        End If
        Return ZOD
    End Function

    Public Sub SetSizeDTcommententry(ByVal fScale As Double)
        Dim w As Integer
        Select Case fScale
            Case < 0.79
                ' The Double result is rounded to Integer on assignment. At scale 1 the entry is
                ' 462 × 36; at 0.8 it is 320 wide. A scale of exactly 0.79 or 0.99 falls into the
                ' next band.
                w = 0.5 * 700 * fScale
            Case < 0.99
                w = 0.5 * 800 * fScale
            Case Else
                w = 0.5 * 924 * fScale
        End Select
        AppMain.DTcommententry.AutoSize = False
        AppMain.DTcommententry.Size = New System.Drawing.Size(w, 0.5 * 72 * fScale)
    End Sub

    Public Sub SetReportAndDrawingSizeFromTabControlRightSize()
        Dim w, h As Integer
        ' Keeps a 16-pixel scaled margin inside the tab control, for example 20 pixels at
        ' DispScale 1.25.
        h = AppMain.TabControlRight.Height - CInt(16 * DispScale)
        w = AppMain.TabControlRight.Width - CInt(16 * DispScale)
        If AppMain.ReportView.Width <> w Or AppMain.ReportView.Height <> h Then
            AppMain.ReportView.Width = w
            AppMain.ReportView.Height = h
        End If
        ' Captions are repositioned only when the sketch size actually changes.
        If AppMain.TankSketch.Width <> w Or AppMain.TankSketch.Height <> h Then
            AppMain.TankSketch.Width = w
            AppMain.TankSketch.Height = h
            AppMain.DrawingCaption.Location = New Point(6 * DispScale, 6 * DispScale)
            AppMain.DrawingMessage.Location = New Point(6 * DispScale, 28 * DispScale)
            ' Stays 44 scaled pixels above the sketch bottom, so it moves whenever the height
            ' changes.
            AppMain.DrawingMessage2.Location = New Point(6 * DispScale, AppMain.TankSketch.Height - CInt(44 * DispScale))
        End If
    End Sub
    Public Sub SetTabControlRightSizeFromWindowSize(ByVal fScale As Double)
        Dim w, h, x, y As Integer
        ' Height is copied from the left tab control, so TabControlProcess must already have its
        ' final location and size before this is called.
        h = AppMain.TabControlProcess.Height ' normally 672 * fscale, which is also RightPanelHeight
        ' Width is never taken below 1792 × DispScale, so a window narrower than the default keeps
        ' the full-size right panel and scrolls instead. At DispScale 1, with the left control at
        ' x 4 and width 893: x = 4 + 893 + 4 = 901 and w = 1792 − 901 − 19 = 872, the right panel
        ' default.
        w = System.Math.Max(AppMain.Width, CInt(1792 * DispScale))
        x = AppMain.TabControlProcess.Location.X + AppMain.TabControlProcess.Width + CInt(4 * fScale)
        y = AppMain.TabControlProcess.Location.Y
        w = w - x - CInt(19 * fScale)

        If AppMain.TabControlRight.Location.X <> x Or AppMain.TabControlRight.Location.Y <> y Then
            AppMain.TabControlRight.Location = New Point(x, y)
        End If

        If AppMain.TabControlRight.Height <> h Or AppMain.TabControlRight.Width <> w Then
            AppMain.TabControlRight.Height = h
            AppMain.TabControlRight.Width = w
        End If
    End Sub
    Public Sub CenterAppMainWindow()
        ' Any exception leaves the window where it was.
        Try
            Dim ow = System.Windows.Forms.Screen.FromControl(AppMainWF).Bounds.Width
            Dim oh = System.Windows.Forms.Screen.FromControl(AppMainWF).Bounds.Height
            ' The offsets are clamped at zero, so a window larger than the screen is pinned to the
            ' top left. 48 pixels of screen height are left out when centering vertically.
            Dim x As Integer = System.Math.Max(0, (ow - AppMain.Width) / 2.0)
            Dim y As Integer = System.Math.Max(0, (oh - 48 - AppMain.Height) / 2.0)
            AppMain.Location = New Point(x, y)
        Catch ex As Exception

        End Try
    End Sub
    Public Sub SetImpCkCustomAdjustmentsLocation()
        Dim x As Integer = 704 * DispScale
        Dim y As Integer = 14 * DispScale
        AppMain.CkCustomAdjustmentsImpTab.Location = New Point(x, y)
    End Sub
    Public Sub ScaleSizeSettings(ByVal fScale As Double)
        ' Adjusts the size settings to the scale specified in the parameter
        MainWindowHeight = System.Math.Max(MainWindowHeightAbsMinimum, CInt(1032 * fScale))
        MainWindowWidth = System.Math.Max(MainWindowWidthAbsMinimum, CInt(1792 * fScale))
        MainMenuHeight = CInt(40 * fScale)
        LeftPanelX = CInt(4 * fScale)
        LeftPanelY = CInt(78 * fScale)
        LeftPanelWidth = CInt(893 * fScale)
        LeftPanelHeight = CInt(672 * fScale)
        LeftPanelWidthMinimum = CInt(889 * fScale)
        LeftPanelHeightMinimum = CInt(672 * fScale)

        RightPanelX = CInt(901 * fScale)
        RightPanelY = CInt(78 * fScale)
        RightPanelWidth = CInt(872 * fScale)
        RightPanelWidthMinimum = CInt(788 * fScale)
        RightPanelHeight = CInt(672 * fScale)
        RightPanelHeightMinimum = CInt(672 * fScale)


        RightPanelDistanceXfromLeftPanel = RightPanelX - LeftPanelX - LeftPanelWidth

        PanelBottomX = CInt(0 * fScale)
        PanelBottomY = CInt(751 * fScale)
        PanelBottomHeight = CInt(215 * fScale)
        ' Here the minimum equals the full scaled default height. HandleMainWindowResizing later
        ' sets it to 135 × DispScale.
        PanelBottomHeightMinimum = CInt(215 * fScale)

        BottomPanelDistanceYbelowTopPanels = PanelBottomY - LeftPanelY - LeftPanelHeight

        TableWidthStandard = CInt(860 * fScale)
        TableWidthNarrow = CInt(784 * fScale)
        CompareTableWidthStandard = CInt(840 * fScale)

        ExtraWidthScreenWidthCutoff = CInt(2000 * fScale)
        ExtraHeightScreenHeightCutoff1 = CInt(1300 * fScale)
        ExtraHeightScreenHeightCutoff2 = CInt(1300 * fScale)

        MainWindowDeltaWidth = CInt(100 * fScale)
        MainWindowDeltaHeight = CInt(194 * fScale)
        PanelHeightDeltaHeight = CInt(110 * fScale)

        MainWindowDeltaHeight2 = CInt(103 * fScale)
        PanelHeightDeltaHeight2 = CInt(61 * fScale)
        ' Driver and Impeller bottom table default sizes and scrolling
        DriveBottomTableHeight = CInt(250 * fScale)
        ImpellerBottomTableHeight = CInt(239 * fScale)
        ImpBottomTableHeightToNotScroll = CInt(464 * fScale)
        DriveBottomTableHeightToNotScroll = CInt(470 * fScale)
        '
        MainMenuWidth = MainWindowWidth
        MainMenuHeight = CInt(40 * fScale)
        ReportViewWidth = RightPanelWidth - CInt(16 * fScale)
        ReportViewHeight = RightPanelHeight - CInt(16 * fScale)
        TankSketchWidth = RightPanelWidth - CInt(16 * fScale)
        TankSketchHeight = RightPanelWidth - CInt(16 * fScale)
        ToolsDesignTableWidth = MainWindowWidth
        Panel1ToolbarWidth = MainWindowWidth
        Panel1ToolbarHeight = MainMenuHeight - 2
        ToolsGeneralWidth = MainWindowWidth
        ToolsGeneralHeight = Panel1ToolbarHeight - 2


    End Sub

    Public Sub SetResultTableHeightAndLocation(ByVal deltay As Integer)
        ' Called from AppMainCode in ResultsTab.Enter and on Comparison tab and from HandleMainWindowResizing
        ' The purpose of this function is to set the size and location of the results table and the show hide tabs, for two
        ' companion results tables scrolling vertically.

        deltay = System.Math.Max(0, deltay)
        ' deltay is clamped to 0 to 200 scaled pixels, so negative growth gives the base height.
        deltay = System.Math.Min(CInt(200 * DispScale), deltay)
        If AppMain.TlpResultsPanelRight.AutoScroll Then ' add only full rows:  386 pix for 13 rows, plus 29 for each addtl row
            ' Heights add only whole 29-pixel rows to the 386-pixel base. At DispScale 1 with
            ' deltay 100, Int(100 / 29) = 3 rows, giving 473. The clamp above allows at most 6
            ' extra rows, a height of 560.
            AppMain.TlpResultsPanelRight.Height = CInt(386 * DispScale) + CInt(29 * DispScale) * (Int(deltay / 29))
        Else
            AppMain.TlpResultsPanelRight.Height = 400 * DispScale
        End If
        AppMain.PbSmallDrawing.Location = New Point(AppMain.PbSmallDrawing.Location.X, System.Math.Max(CInt(417 * DispScale), AppMain.TlpResultsPanelRight.Height + CInt(10 * DispScale)))
        AppMain.PbHideArrow1.Location = New Point(AppMain.PbHideArrow1.Location.X, AppMain.TlpResultsPanelRight.Height - CInt(6 * DispScale))
        AppMain.PbHideArrow2.Location = New Point(AppMain.PbHideArrow2.Location.X, AppMain.TlpResultsPanelRight.Height - CInt(6 * DispScale))
        Dim y As Integer = 0
        ' Sums rows 0 to 16, so TlpResultsPanelLeft must have at least 17 RowStyles or Item
        ' throws.
        For i = 0 To 16
            y = CInt(y + (AppMain.TlpResultsPanelLeft.RowStyles.Item(i).Height))
        Next
        ' The message box goes below the lowest of three points: 7 below the right table, 414
        ' scaled, or 14 below the left table's first 17 rows.
        AppMain.TbResultMessages.Location = New Point(20 * DispScale,
                    System.Math.Max(AppMain.TlpResultsPanelRight.Height + CInt(7 * DispScale), System.Math.Max(CInt(414 * DispScale), y + CInt(14 * DispScale))))
    End Sub

    Public Sub MainWindowSetAutoScrollProperty()
        ' called on teh ClientSizeChanged event of the form to set  the form's forced autoscroll property on or off depending on whether
        ' any past of the form that is not scrollable from the background window sides would be inaccessible if scroll bars were not provided.

        If AppMain.Width < 0.99 * MainWindowWidth Or AppMain.Height < 0.99 * MainWindowHeight Then
            AppMain.AutoScroll = True
            AppMain.AutoScrollPosition = New Point(0, 0)
        Else
            AppMain.AutoScroll = False

        End If

    End Sub

    Public Sub SetBottomTableHeightsAndScrolling()
        ' This is a common subroutine that is called by HandleMainWindowResizing and SetAppMainStdLayout.

        ' Align Bottom and Drive Top tables
        Dim sdtt As Boolean = False

        ' The suspension table grows to 320 and stops scrolling only once the left tab control is
        ' more than 70 scaled pixels taller than its default.
        If AppMain.TabControlProcess.Height > LeftPanelHeight + CInt(70 * DispScale) Then
            AppMain.TlpSolidSuspension.Size = New Size(610 * DispScale, 320.0F * DispScale)
            AppMain.TlpSolidSuspension.AutoScroll = False
        Else
            AppMain.TlpSolidSuspension.Size = New Size(610 * DispScale, 251.0F * DispScale)
            AppMain.TlpSolidSuspension.AutoScroll = True
        End If
        ' Drives Tab:  Panel containing PropellerTable with DriveTable above it
        If AppMain.TabControlProcess.Height > LeftPanelHeight Then
            ' The bottom table starts directly below the top table and fills to 1 pixel above the
            ' tab control's bottom edge.
            AppMain.TlpDrivesBottom.Location = New Point(0, AppMain.TlpDrivesTop.Location.Y + AppMain.TlpDrivesTop.Size.Height)
            AppMain.TlpDrivesBottom.Size = New Size(AppMain.TlpDrivesTop.Width, AppMain.TabControlProcess.Height - AppMain.TlpDrivesBottom.Location.Y - 1)
            AppMain.TlpImpellerBottom.Location = New Point(0, AppMain.TlpImpellerForm.Location.Y + AppMain.TlpImpellerForm.Size.Height)
            AppMain.TlpImpellerBottom.Size = New Size(AppMain.TlpImpellerForm.Width, AppMain.TabControlProcess.Height - AppMain.TlpImpellerBottom.Location.Y - 1)
        Else
            AppMain.TlpDrivesBottom.Location = New Point(0, AppMain.TlpDrivesTop.Location.Y + AppMain.TlpDrivesTop.Size.Height)
            AppMain.TlpDrivesBottom.Size = New Size(AppMain.TlpDrivesTop.Width, AppMain.TabControlProcess.Height - AppMain.TlpDrivesBottom.Location.Y - 1)
            AppMain.TlpImpellerBottom.Location = New Point(0, AppMain.TlpImpellerForm.Location.Y + AppMain.TlpImpellerForm.Size.Height)
            AppMain.TlpImpellerBottom.Size = New Size(AppMain.TlpImpellerForm.Width, AppMain.TabControlProcess.Height - AppMain.TlpImpellerBottom.Location.Y - 1)
        End If
        ' Impellers Tab  
        CodeTabImpellers.SetImpellerBottomTableAutoScroll()
        ' Scroll for Drives bottom table or not
        If sdtt And DetailedMechanicalDesign(DsgnActive) And AppMain.TlpDrivesBottom.Height < DriveBottomTableHeightToNotScroll Then
            AppMain.TlpDrivesBottom.AutoScroll = True
        Else
            AppMain.TlpDrivesBottom.AutoScroll = False
        End If
    End Sub

    Public Sub SetAppMainStdLayout(ByVal fScale As Double, ByVal SelectDefaultTabs As Boolean)
        ' Adjusts size settings as specified in parameters and assigns the new size to each of the controls
        CodePreviewImpellers.CloseAllPreviewPanels()
        ' Must run first; every size below reads the module variables it sets.
        ScaleSizeSettings(fScale)
        '
        Dim x, y As Integer
        ' The minimum size is 95% of the scaled default, but never below the absolute minimums. At
        ' scale 1 this is 1702 × 980; at 0.8 it is 1362 × 784.
        x = System.Math.Max(CInt(MainWindowWidthDflt * 0.95 * fScale), MainWindowWidthAbsMinimum)
        y = System.Math.Max(CInt(MainWindowHeightDflt * 0.95 * fScale), MainWindowHeightAbsMinimum)

        AppMainWF.MinimumSize = New Size(x, y)
        AppMain.MinimumSize = New Size(x, y)
        AppMainWF.SuspendLayout()

        Dim sw, sh As Integer
        sw = System.Windows.Forms.Screen.FromControl(AppMainWF).Bounds.Width
        sh = System.Windows.Forms.Screen.FromControl(AppMainWF).Bounds.Height
        Dim w, h As Integer
        w = CInt(System.Math.Max((fScale * 1792), sw))


        AppMain.Width = MainWindowWidth  '  1792
        AppMain.Height = MainWindowHeight  '   1032

        '
        ' Set new *sizes* for each of the following objects (width and height only; locations dealt with later)
        ' The code here assigns an entire new width to both panels and then assigns a location to the right panel 
        ' to restore the subpanels to their appropriate default location.

        AppMain.TabControlProcess.Location = New System.Drawing.Point(LeftPanelX, LeftPanelY)  ' 4, 78
        AppMain.TabControlProcess.Height = LeftPanelHeight  '672
        AppMain.TabControlProcess.Width = LeftPanelWidth   ' 893

        AppMain.TabControlRight.Location = New System.Drawing.Point(RightPanelX, RightPanelY)  '901, 78 (Note 901 = 4 + 893 + 4)
        ' Relies on TabControlProcess having been sized on the lines above.
        SetTabControlRightSizeFromWindowSize(fScale)   ' THE LOCATION ABOVE MAY HAVE CHANGED AFTER THIS STEP 
        AppMain.MainMenu.Size = New Size(w, MainMenuHeight)
        AppMain.MainMenu.Location = New System.Drawing.Point(0, 0)

        AppMain.Panel1Toolbar.Size = New System.Drawing.Size(w, Panel1ToolbarHeight)
        ' The toolbar overlaps the menu by 3 pixels. The tab controls are later placed 3 pixels
        ' below the toolbar's bottom edge.
        AppMain.Panel1Toolbar.Location = New System.Drawing.Point(0, AppMain.MainMenu.Height - 3)
        '


        AppMain.ToolsGeneral.Size = New Size(AppMain.Width, ToolsGeneralHeight)
        AppMain.ToolsGeneral.Location = New Point(0, 0)

        AppMain.PanelBottom.Location = New System.Drawing.Point(PanelBottomX, PanelBottomY)    ' (0, 751)
        ' PanelBottomHtFromWindow reads AppMain.Height and PanelBottom.Location.Y, so both
        ' assignments above must come first.
        AppMain.PanelBottom.Height = PanelBottomHtFromWindow(fScale)   ' typcially gives 215 
        AppMain.PanelBottom.Width = AppMain.Width

        AppMain.Panel2MenuBar.Size = New Size(AppMain.Width, Panel1ToolbarHeight)
        AppMain.Panel2MenuBar.Location = New Point(0, 0)

        AppMain.ToolsDesignTable.Width = AppMain.Width   ' Starting at 4, the left 176 pixels has labels for rows
        AppMain.KMStatusStrip.Visible = True

        AppMain.LVdesignlist.Width = AppMain.Width

        ' Reads PanelBottom.Height, so this must follow the bottom panel sizing.
        AppMain.LVdesignlist.Height = LvDesignListHeightFromPanelHt(fScale)

        SetLvDesignListLocation(fScale)

        ' Set Design Table (Actuall a grid-view contol with columns labeled Title, Value and Unit1) column widths
        DesignList.LvDesignListSetWidths(fScale)

        ' This call, SetBottomTableHeightsAndScrolling and
        ' SetReportAndDrawingSizeFromTabControlRightSize scale by DispScale, not fScale. They
        ' agree with the rest of the layout only when the two values are equal.
        SetResultTableHeightAndLocation(0)
        CodeTabCompare.SetCompareTabSizeAndLocations(fScale)

        SetBottomTableHeightsAndScrolling()

        ' Set the column widths of the table layout panels on each of the tabs
        CodeTabImpellers.SetImpTlpColumnWidth(fScale)
        CodeTabDrive.SetDriveTlpColumnWidth()
        CodeTabBaffles.SetBaffleTlpColumnWidth(fScale)
        CodeTabSolids.SetSolidsTlpColumnWidth(fScale)
        CodeTabSparger.SetSpargerTlpColumnWidth(fScale)
        CodeTabHeatSystem.SetHeatSystemTlpColumnWidths(fScale)
        CodeTabMechanical.SetMechanicalTlpColumWidths(fScale)
        CodeTabVessel.SetVesselTlpColumnWidths(fScale)
        CodeTabProcess.SetProcessTlpColumnWidths(fScale)

        '
        CodeTabLiquids.SetLiquidsTlpColumWidths(fScale)
        CodeTabGasFlow.SetGasflowTlpColumWidths(fScale)
        CodeTabThermal.SetThermalTlpColumnWidths(fScale)
        CodeTabLoads.SetTlpLoadsColumnWidths(fScale)

        ' This allow visiblity of pressure drops as well. 

        CodeTabResults.SetTlpResultsPanelLeftColumnWidths(31, fScale)
        CodeTabResults.SetTlpResultsPanelRightColumnsAndRows(31, fScale)
        CodeTabResults.SetTlpResultsObjectsAllToSameSize(fScale)

        ' When the objects below are brought into the visible area, they reset to 16 pixels in size when it should be larger and they
        ' are supposed to autosize. So we'll make sure they are assigned the correct size when the scale changes.
        '
        AppMain.TlpResultsPanelLeft.RowStyles.Item(0).Height = CInt(fScale * 29)
        AppMain.TlpResultsPanelRight.RowStyles.Item(0).Height = CInt(fScale * 29)

        CodeTabDimensionless.SetSizeAndColumnWidthDimensionlessTable(fScale)
        CodeTabPower.SetSizeAndColumnWidthDGvPowerTable(fScale)
        InterfaceSetFontSizes.SetDrawingCaptionFontSizesFromDisplayScaling(fScale)
        SetSizeDTcommententry(fScale)
        InterfaceSetFontSizes.SetStatusBarFontSize(fScale)
        CodeTabSuspension.SetTlpSuspensionResults(fScale)

        SetDTnameLabelWidth(fScale)

        ' Move tab control to adjust for smaller toobar menu height
        AppMain.TabControlProcess.Location = New Point(AppMain.TabControlProcess.Location.X, AppMain.Panel1Toolbar.Location.Y + AppMain.Panel1Toolbar.Height + 3)
        AppMain.TabControlRight.Location = New Point(AppMain.TabControlRight.Location.X, AppMain.Panel1Toolbar.Location.Y + AppMain.Panel1Toolbar.Height + 3)
        '
        '
        ' OBJECTS THAT ARE INSIDE THE LEFT AND RIGHT PANELS:

        ' Impeller Tab
        AppMain.GbCharacteristicDiameters.Location = New Point(AppMain.RbCharacteristicD.Location.X, 90 * fScale)
        AppMain.GbSieveAnalysis.Location = New Point(AppMain.RbSieve.Location.X, 90 * fScale)
        AppMain.GbSizeRanges.Location = New Point(AppMain.RbSizeRanges.Location.X, 90 * fScale)
        AppMain.GbImpellerHeader.Width = CInt(1.1 * AppMain.TabControlProcess.Width)

        AppMain.LbPSDnotApplicable.Location = New System.Drawing.Point(6 * fScale, 16 * fScale)
        AppMain.CkHeatTransferThermalTab.Location = New System.Drawing.Point(20 * fScale, 12 * fScale)
        AppMain.TsMenuRefresh.Visible = False ' use when new RefreshButton graphic is created (the standard Menu icon)
        AppMain.TsMenuMaximize.Visible = False ' these two to be removed from interface later.
        AppMain.TsMenuMinimize.Visible = False

        If fScale < fLowRez Then
            AppMain.CkAdjustNqEnabled.Text = "Custom Pumping Adjust."
        Else
            AppMain.CkAdjustNqEnabled.Text = "Custom Pumping Adjustment"
        End If
        '        
        SetReportAndDrawingSizeFromTabControlRightSize()
        ' Set the tab selection to default choies (Application tab on left and Result tab on right)
        ' default tab selection includes only tabs standard to all systems
        If SelectDefaultTabs Then
            AppMain.TabControlRight.SelectTab(0)
            AppMain.TabControlProcess.SelectedTab = AppMain.TabApplication
        End If

        MainWindowSetAutoScrollProperty()
        ' Calling this layout always returns the window to the Normal state, even if it was
        ' maximized.
        AppMainCODE.AppMain.WindowState = FormWindowState.Normal
        AppMainWF.ResumeLayout(True)
        ' Placed after ResumeLayout. The bottom panel moves down by however much the left tab
        ' control is taller than LeftPanelHeight, and never sits above PanelBottomY.
        AppMain.PanelBottom.Location = New Point(PanelBottomX, Math.Max(PanelBottomY, PanelBottomY + AppMain.TabControlProcess.Height - LeftPanelHeight))
        AppMain.LVdesignlist.ResumeLayout(True)
        AppMain.LVdesignlist.PerformLayout()
        AppMain.LVdesignlist.Refresh()

    End Sub

    Public Sub HandleMainWindowResizing(ByVal sender As Object, ByVal FullUpdate As Boolean)

        ' Purpose:  This Sub resizes the main window and its contents for the current window size and screen scaling factor (DispScale).
        '           It also sets the font sizes for various elements on the form based on the window scaling factor.

        ' Parameters passed: sender is the form; FullUpdate is "True" when called by zoom routine or ResizeEnd.

        If Starting Or Not SuccessfulLaunch Then Exit Sub  ' when starting the app, the objects on the main window are already correct.

        ' Partial updates only switch scrolling off; MainWindowSetAutoScrollProperty decides it
        ' again on a full update.
        If FullUpdate Then CodePreviewImpellers.CloseAllPreviewPanels() Else AppMain.AutoScroll = False

        Dim x, y As Integer
        x = System.Math.Max(CInt(MainWindowWidthDflt * 0.95 * DispScale), MainWindowWidthAbsMinimum)
        y = System.Math.Max(CInt(MainWindowHeightDflt * 0.95 * DispScale), MainWindowHeightAbsMinimum)
        AppMainWF.MinimumSize = New Size(x, y)
        AppMain.MinimumSize = New Size(x, y)
        ' sender is read late-bound. It must be a control exposing Width and Height, and
        ' Screen.FromControl below also needs it to be a Control.
        Dim agh As Integer = sender.Height
        Dim agw As Integer = sender.Width
        ' A full update at exactly the default size falls back to the complete standard layout and
        ' skips the incremental path.
        If agw = MainWindowWidth And agh = MainWindowHeight And FullUpdate Then
            SetAppMainStdLayout(DispScale, False)
            AppMain.AutoScroll = False
            Exit Sub
        End If
        ' In test runs, the form width cannot be made smaller than 1395 and  the form height cannot be made smaller than 822 pixels. This is for normal zoom, window minimized

        Dim newSW As Integer = System.Windows.Forms.Screen.FromControl(sender).Bounds.Width
        Dim newSH As Integer = System.Windows.Forms.Screen.FromControl(sender).Bounds.Height

        ' Clamped at zero, so a window smaller than the default never shrinks the panels below
        ' their scaled sizes.
        Dim deltaW As Integer = Math.Max(0, agw - MainWindowWidth)
        Dim deltaH As Integer = Math.Max(0, agh - MainWindowHeight)
        Dim newWidth As Object = Math.Max(agw, CInt(MainWindowWidthDflt * DispScale))
        Dim nw As Integer = CInt(newWidth)


        ' Changes made below was to accommodate the fact that the screen is extended, the bottom panel should grow taller by the same ratio that the screen width grows wider.
        PanelBottomHeightMinimum = 135 * DispScale
        LeftPanelX = 4 * DispScale
        LeftPanelY = 78 * DispScale
        RightPanelY = LeftPanelY

        AppMain.MainMenu.Width = nw
        AppMain.MainMenu.Location = New Point(0, 0)

        AppMain.Panel1Toolbar.Width = nw
        AppMain.Panel1Toolbar.Location = New Point(0, AppMain.MainMenu.Height - 3)

        AppMain.Panel2MenuBar.Width = nw
        '
        AppMain.TabControlProcess.Location = New System.Drawing.Point(LeftPanelX, LeftPanelY)  ' WinLeft = 4*DispScale, WinTop = 78*DispScale

        ' when windows are resized, on  Panel1Bottom, the bottom edge of the left panel should grow by not more than
        ' half the increased in window height, anbd not more than half way to the design list, from 672*DispScale to 897*dispScale 

        Dim hdiff As Integer = Math.Abs(LVDesignListHeightDflt)
        ' Extra height goes half to the left tab control until that share reaches the design list
        ' default of 225, and only 10% of the rest beyond that. For example, deltaH 300 gives hr
        ' 150 and a height of 822 at scale 1. deltaH 600 gives 225 + 0.1 × 375 = 262.5, which CInt
        ' rounds to even, 262.
        Dim hr As Integer = CInt(deltaH * 0.5)
        If hr > hdiff Then
            hr = hdiff : hr = CInt(hr + 0.1 * (deltaH - hr))
        End If
        AppMain.TabControlProcess.Height = LeftPanelHeight + hr
        ' The left panel takes 20% of any extra width; 500 extra pixels widen it by 100.
        AppMain.TabControlProcess.Width = CInt(LeftPanelWidth + 0.2 * deltaW)

        ' Must follow the left tab control sizing, since the right control's position, width and
        ' height derive from it.
        SetTabControlRightSizeFromWindowSize(DispScale)

        AppMain.PanelBottom.Location = New Point(PanelBottomX, Math.Max(PanelBottomY, PanelBottomY + AppMain.TabControlProcess.Height - LeftPanelHeight))
        SetLvDesignListLocation(DispScale)

        ' If the base window is greater than the absolute minumim default plus the status toolstrip height, do the following
        If agh <= MainWindowHeight - AppMain.KMStatusStrip.Height Then
            AppMain.KMStatusStrip.Visible = False
            AppMain.PanelBottom.Size = New Size(newWidth, Math.Max(PanelBottomHeightMinimum, PanelBottomHtFromWindow(DispScale)))
            AppMain.LVdesignlist.Size = New Size(newWidth, LvDesignListHeightFromPanelHt(DispScale))
        Else
            AppMain.KMStatusStrip.Visible = True
            ' If the base window is less than the absolute minumim default plus the status toolstrip height, do the following
            AppMain.PanelBottom.Size = New Size(newWidth, Math.Max(PanelBottomHeightMinimum, PanelBottomHtFromWindow(DispScale)))
            AppMain.LVdesignlist.Size = New Size(newWidth, LvDesignListHeightFromPanelHt(DispScale))
        End If
        '
        If FullUpdate Then

            ' the size of the lower panel table need not be changed
            ' Set Properties of  DesignTable Control

            SetReportAndDrawingSizeFromTabControlRightSize()
            If AppMain.TabControlRight.SelectedTab.Name = "TabResults" Then
                ' Passes the right panel's growth over its default height. The called routine
                ' clamps this to 0 to 200 scaled pixels.
                SetResultTableHeightAndLocation(AppMain.TabControlRight.Height - RightPanelHeight)
                CodeTabResults.DisplayResultsLeftColumn()
                CodeTabResults.DisplayResultaatTabel(AppMainCODE.DsgnActive)
            End If

            If AppMain.TabControlRight.SelectedTab.Name = "TabCompare" Then
                CodeTabCompare.SetCompareTabSizeAndLocations(DispScale)
            End If
            AppMain.GbImpellerHeader.Width = CInt(AppMain.TabControlProcess.Width * 1.1)
            SetImpCkCustomAdjustmentsLocation()
            DesignList.LvDesignListSetWidths(DispScale)
            SetBottomTableHeightsAndScrolling()
            SetSizeDTcommententry(DispScale)
            InterfaceSetFontSizes.SetStatusBarFontSize(DispScale)
            MainWindowSetAutoScrollProperty()
            CodeTabSuspension.SetTlpSuspensionResults(DispScale)
            ' This allow visiblity of pressure drops as well. 
            CodeTabLoads.SetTlpLoadsColumnWidths(DispScale)
            SetDTnameLabelWidth(DispScale)
            CodeTabBlending.SetTLPBlendingTableSizes(DispScale)
            If DispScale < fLowRez Then
                AppMain.CkAdjustNqEnabled.Text = "Custom Pumping Adjust."
            Else
                AppMain.CkAdjustNqEnabled.Text = "Custom Pumping Adjustment"
            End If
            AppMain.ResumeLayout() : AppMain.TabControlProcess.ResumeLayout() : AppMain.TabControlRight.ResumeLayout()
        End If

    End Sub
    Public Function PanelBottomHtFromWindow(ByVal fscale As Double) As Integer
        ' Called by: HandleMainWindowResizing and by SetAppMainStdLayout
        ' Returns the value of the current height of the main window to set the attribute value "This.PanelBottom.Height",
        ' so that the bottom of the display variables is within the bounds of the main user window.

        ' It lines up the bottom of the app window with the bottom of the bottom panel in the window by
        '   choosing an allowance for the window frame depending on the value of DispScale:
        Dim pth As Integer
        ' The allowance is 48 below scale 0.9 and 40 from there up, plus 16 when maximized.
        Select Case fscale
            Case < 0.75
                pth = 48
                If AppMain.WindowState = FormWindowState.Maximized Then pth += 16
            Case < 0.9
                pth = 48
                If AppMain.WindowState = FormWindowState.Maximized Then pth += 16
            Case < 1.1
                pth = MainMenuHeightDflt
                If AppMain.WindowState = FormWindowState.Maximized Then pth += 16
            Case < 1.3
                pth = MainMenuHeightDflt
                If AppMain.WindowState = FormWindowState.Maximized Then pth += 16
            Case Else
                pth = MainMenuHeightDflt
                If AppMain.WindowState = FormWindowState.Maximized Then pth += 16
        End Select

        ' The panel stretches from its top down to the window bottom, less the frame allowance. At
        ' scale 1, not maximized, Height 1032 and top 751: 1032 − (751 + 40) = 241. The result
        ' never drops below the unscaled 135.
        Dim fTemp As Integer = AppMain.Height - (AppMain.PanelBottom.Location.Y + pth)
        Dim fHtPan As Integer = Math.Max(PanelBottomHeightMinimumDflt, fTemp)
        Return fHtPan
    End Function
    Public Function LvDesignListHeightFromPanelHt(ByVal fScale As Double) As Integer
        Dim fHtPan1 As Integer = AppMain.PanelBottom.Height - AppMain.LVdesignlist.Location.Y - 1
        ' The floor of 100 is not scaled.
        fHtPan1 = System.Math.Max(100, fHtPan1)
        Return fHtPan1
    End Function
    Public Sub SetLvDesignListLocation(ByVal fScale As Double)
        ' The list sits directly below ToolsDesignTable, so that table's height must be final
        ' first.
        AppMain.LVdesignlist.Location = New System.Drawing.Point(0, AppMain.ToolsDesignTable.Height)
    End Sub
    Public Sub SetDTnameLabelWidth(ByVal fScale As Double)
        ' These are fixed pixel widths, not multiplied by fScale. At 1.25, for example, the label
        ' is 180 wide.
        Select Case fScale
            Case < 0.75
                AppMain.DTname.Width = 85
            Case < 0.9
                AppMain.DTname.Width = 100
            Case < 1.1
                AppMain.DTname.Width = 130
            Case < 1.4
                AppMain.DTname.Width = 180
            Case Else
                AppMain.DTname.Width = 220
        End Select

    End Sub

End Module
