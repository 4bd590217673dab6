Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program behind the expiry check: the steps of AppMainCODE.Main except the two licence
''' calls (CheckLicenseAcceptance, CheckLicenseKey) and the final ShowDialog. The data folder is a
''' new temporary folder, so no user file is read or written.
''' </summary>
Public Class ProgramFixture
    Private Shared Started As Boolean
    Public Shared ReadOnly Home As String = Path.Combine(Path.GetTempPath(), "FenviNoTests" & Process.GetCurrentProcess().Id)

    Public Sub New()
        If Started Then Return
        Started = True
        Directory.CreateDirectory(Home)
        Environment.SetEnvironmentVariable("USERPROFILE", Home)
        Environment.CurrentDirectory = Home
        RunMainBehindTheCheck()
    End Sub

    Private Shared Sub RunMainBehindTheCheck()
        Starting = True
        PcDecimalSeparator = Globalization.CultureInfo.CurrentUICulture.NumberFormat.NumberDecimalSeparator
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
        Starting = True
        RestoreLastSession()
        AllDataToForms.FillFormsFromAllData(DsgnActive)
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
        ' In place of ShowDialog: the window is shown without a modal loop, so tests can drive it.
        AppMain.Show()
        Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>Back to the one default design, through the program's own Close and Start New.</summary>
    Public Shared Sub Reset()
        FileNotSaved = False
        FileManagement.KMFileClose()
        Windows.Forms.Application.DoEvents()
    End Sub
End Class

<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramFixture)
End Class
