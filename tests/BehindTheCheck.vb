''' <summary>
''' The steps of AppMainCODE.Main except the two licence calls (CheckLicenseAcceptance,
''' CheckLicenseKey) and the final ShowDialog: the program as it starts behind the expiry check.
''' Used by the test fixture and by BatchHost, the child process of the batch-mode tests.
''' </summary>
Public Module BehindTheCheck
    Public Sub StartUp()
        Starting = True
        PcDecimalSeparator = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        PcSystemUICulture = Threading.Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("en-US")
        PathStartInFolder = Environment.CurrentDirectory
        AppProductName = My.Application.Info.ProductName
        ImpellerInformation.FillImpInfo()
        DesignList.LvDesignListGetWidths()
        AppStarting(False)
        DesignList.FillLVdesignList()
        FileManagement.StatusBarFileName()
        CodeTabLiquids.VisibilityLiquidForm()
        CodeTabImpellers.FillImpellerStyleLists()
        CodeTabHeatSystem.FillHTRcomboboxLists()
        CalcAll.CalculateAll(DsgnStart)
        AllDataToForms.FillFormsFromAllData(DsgnStart, False)
        CodeTabReport.DisplayReportFile(DsgnStart)
        SetUnitsAtStartup()
        ' CheckLicenseAcceptance() and CodePanelLicenseCheck.CheckLicenseKey() stand here in Main.
        DisableUnsupportedFeatures()
        SetReportDecimalSeparator()
        SetDrawBearingNozzle()
        SetDrawSolidsLevels()
        SetDrawSurfaceVortex()
        SetAutoDetect()
        SetDrawFloor()
        SetDrawRulers()
        SetDrawPumpDirection()
        SetIncludeDrawingInReport()
        SetPreviews()
        SetDrawColors()
        SetBladePassingFrequencies()
        SetSpeedDLinRPM()
        SetFlowRateM3HR()
        SetFlowRateM3SEC()
        SetParticleDmicron()
        SetParticleDmm()
        InterfaceSetCaptionsAndUnits.SetParticleCaptions()
        SetPressureinBar()
        SetGUIDecimalSeparator()
        SetAdditionalNjsMethods()
        SetTurbulenceDetails()
        SetShowMphase()
        SetDfltDriveRotationDirection()
        SetMilatixDflt()
        SetCalnezaDflt()
        SetNorvotixDflt()
        AddWettedPartsMaterialDuplex()
        If PathFileToOpenAtStartup <> "" Then
            If PathFileToOpenAtStartup.ToLower().Contains("-processcsv") Then
                Starting = True
                FileProcessCommandString.ProcessCommandString(PathFileToOpenAtStartup, True)
            End If
            If PathFileToOpenAtStartup.ToLower().Contains("-combinelist") Then
                Starting = True
                Dim combineResult As Integer = 0
                FileProcessCommandString.CombineFilesFromList(PathFileToOpenAtStartup, True, combineResult)
            End If
            If PathFileToOpenAtStartup.ToLower().Contains("-processlist") Then
                Starting = True
                FileProcessCommandString.ProcessFilesFromList(PathFileToOpenAtStartup, True)
            End If
            If PathFileToOpenAtStartup.ToLower().Contains("-processkaemixfile") Then
                Starting = True
                FileProcessCommandString.ProcessFenviNoFile(PathFileToOpenAtStartup, True)
            End If
            If File.Exists(PathFileToOpenAtStartup) Then
                Starting = True
                FileManagement.KMFileOpen(False, PathFileToOpenAtStartup)
                CalcAll.CalculateAll(DsgnActive)
            End If
        Else
            Starting = True
            RestoreLastSession()
            AllDataToForms.FillFormsFromAllData(DsgnActive)
        End If
        FileNotSaved = False
        Starting = True
        AboutFenviNo.LblKmVersion.Text = "FenviNo™ Student " & KmVersion
        AppMain.Text = "FenviNo Student " & KmVersion
        FenviNo.My.MyProject.Forms.PanelLicensing.Text = "FenviNo Student"
        AboutFenviNo.LblKmDate.Text = KmDate
        InterfaceWindowManagement.SetScreenSizeFlagsFromOS()
        InterfaceScaleDisplay.ZoomWindows(InterfaceWindowManagement.ZoomPctThatMatchesScreenSizeFromOS())
        SetReportSmallerFontSize()
        InterfaceSetFontSizes.SetReportZoomFactor()
        CodeTabImpellers.SetTlpImpellersAllRowsToSameHeight(CInt(InterfaceWindowManagement.DispScale))
        CodeTabImpellers.PerformLayoutImpellerTabControls()
        CodeTabImpellers.VisibilityImpellerForm()
        InterfaceClearInputs.SetCbSelectionLength0DesignInfoApplication()
        UpdateDrawingOnLvDesignListChange = True
        Starting = False
    End Sub
End Module
