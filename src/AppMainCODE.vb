Option Explicit On
Option Strict On
Option Infer Off
Imports System.IO
Module AppMainCODE

    Public Const CommercialVersion As Boolean = False

    Public Const KmVersionCommercial As String = "2026C"
    Public Const KmVersionStudent As String = "2026C"
    ''' <summary>
    ''' Set to KmVersionStudent by AppStarting, then appended to the main window title and the About
    ''' label in Main.
    ''' </summary>
    Public KmVersion As String
    Public Const KmProgName As String = "FenviNo"
    Public Const KmDate As String = "May 5, 2026 - Build 1007"
    Public StudentVersionExpirationDate As Date = #7/30/2026#
    Public Const DemoMode As Boolean = False
    Public Const LicensedTo As String = ""
    Public CompareAvailable As Boolean = False
    Public Const RequireSpecialLicenseForCommercialImpellers As Boolean = False
    Public Const MScaleFormat As String = "0.0" ' Used to display the M in the M scale
    Public Const MaxMScale As Double = 14 ' Max. M scale value (actually highest possible - no named impeller type  was measured for a higher value)
    Public Const PressureInAtm As Boolean = True ' If false, then bars are used for pressure units (relative pressure)
    Public Const InsertNewDesignIfCreateImpellerSystem As Boolean = True
    Public Const SaveRestoreFontSizeSettings As Boolean = False
    Public ScreenDPI As Integer = 96
    Public DrawWithColors As Boolean = True
    'AppMain
    Public AppMain As New AppMainWF
    ''' <summary>
    ''' AppMain above and AboutFenviNo are created when the module's shared fields are initialised,
    ''' which happens before Main's body runs, so every routine here can reach their controls; Main
    ''' shows AppMain modally as its last step.
    ''' </summary>
    Public AboutFenviNo As New PanelAbout

    ' Utility language literals - EmptyString - Used instead of ""
    Public Const EmptyString As String = ""
    '   AllData DataTypes
    Public Const AllDataTypeString As Integer = 0
    Public Const AllDataTypeInteger As Integer = 1
    Public Const AllDataTypeBoolean As Integer = 2
    Public Const AllDataTypeDouble As Integer = 3
    'Sub ProgUpdate - Update direction (up, down, undo or redo)
    'Sub ProgUpdate - Used to update the data of AllData 
    Public Const DsgnDFLT As Integer = 0
    Public Const DsgnPretty As Integer = 1
    Public Const DsgnScratch As Integer = 2
    Public Const DsgnUndo As Integer = 3
    Public Const DsgnRedo As Integer = 4
    Public Const DsgnCopyPaste As Integer = 5
    ''' <summary>
    ''' DsgnStart is the first AllData column that holds a user design, and the constants above name
    ''' the columns below it. In this module column 0 receives the default design, column 2 serves
    ''' as the swap buffer in both sorts, and AppStarting copies column 0 into columns 2 to 5 as
    ''' well as into the active design.
    ''' </summary>
    Public Const DsgnStart As Integer = 6
    ' Data in AllData.   0 = parameter name, 1 = Value in standard metric units, 
    ' 3 = Conversion Factor Metric -> American System, 5 = Conversion Factor American System -> Metric
    Public Const UseLastOpenedFolderForFiles As Boolean = True
    ''' <summary>
    ''' Set by SetFilePathKmDataFiles to the folder it chooses for the open and save dialogs.
    ''' </summary>
    Public PathToTheOpenFolder As String

    ''' <summary>
    ''' True while Main initialises. SetMenuBarCase, SetFileOverwrite, RestoreLastSession and
    ''' SetFilePathKmDataFiles read their marker files only while it is True; on later calls they
    ''' act on the current menu checks. Main clears it just before showing the main form.
    ''' </summary>
    Public Starting As Boolean = True
    Public Const PI As Double = 3.141592653589793
    ''' <summary>
    ''' AppStarting picks the metric or US caption set from this flag, and SetUnitsAtStartup flips
    ''' it when the ~usaunits marker disagrees with it.
    ''' </summary>
    Public MetricUnits As Boolean = True
    Public Const MaxShaftAngle As Double = 45
    ''' <summary>
    '''AllData array 
    ''' </summary>
    Public Const AllDataMaxRows As Integer = 2200 ' Maximum number of rows (items) used in 'AllData' matrix (1 Design)
    Public AllDataNrRowsReadFromFile As Integer ' Total nr of rows used in Column0 of the 'AllData' matrix  (1 Design)
    Public Const AllDataMaxColumns As Integer = 135 ' Maximum nr of designs (each new design is a new column)
    ' One Project Info set has 13 rows  (row 10 to row 22)
    Public Const ProjectInfoStart As Integer = 10 ' Start row for project info in AllData  (1 Design)
    Public Const ProjectInfoEnd As Integer = 22 ' End row for project info in AllData (1 Design)
    ''' <summary>
    ''' VB array bounds are inclusive upper indexes, so this is 2201 rows by 137 columns of strings.
    ''' Numbers are stored as text; the numeric sort reads them back through ConvertDbl.
    ''' </summary>
    Public AllData(AllDataMaxRows, AllDataMaxColumns + 1) As String ' Main array: contains all the design and performance data of ALL designs
    Public AllDataType(AllDataMaxRows) As Integer
    ''' <summary>
    ''' Two Double slots per row, indexes 0 and 1, filled by AllDataInitialize.FillAllDataConversion
    ''' during AppStarting.
    ''' </summary>
    Public AllDataConversion(AllDataMaxRows, 1) As Double
    Public AllDataScaleUp(AllDataMaxRows) As String
    ''' <summary>
    ''' Six caption slots per AllData row; DisableUnsupportedFeatures writes slot 0 of rows 2035 and
    ''' 2036.
    ''' </summary>
    Public ADcap(AllDataMaxRows, 5) As String
    ''' <summary>
    ''' Sized 22 so that rows ProjectInfoStart to ProjectInfoEnd (10 to 22) use the same index here
    ''' as in AllData; slots 0 to 9 are never written.
    ''' </summary>
    Public ProjectInfoBackup(22) As String ' AllData() Project Info can be copied / pasted / or made empty in AllData() --> make backup, restore, clear
    ' Array with all the impeller information
    Public Const ImpInfoMaxRows As Integer = 269 '                        = Standard ImpInfo array dimension
    Public Const ImpInfoMaxColumns As Integer = 79 '                         change Maximum nr of designs if needed. Minimum nr of properties in Each design = 2 (first property = name, 2nd property = number/Integer)
    ''' <summary>
    ''' 270 rows by 80 columns, filled by ImpellerInformation.FillImpInfo as the very first data
    ''' step in Main, before AppStarting.
    ''' </summary>
    Public ImpInfo(ImpInfoMaxRows, ImpInfoMaxColumns) As String
    Public oldinputtekst As String = ""
    Public newinputtekst As String = ""
    '  TB TempTekst can be used to create text in a textbox 
    Public TempTekst As String = ""
    'Used In Undo
    Public ActiveFileName As String = ""
    Public ActiveFileNameShort As String = ""
    Public DsgnLast As Integer = DsgnStart 'This number represents the LAST used column number in AllData
    Public DsgnActive As Integer = DsgnStart ' This I the CURRENT column number in AllData (used in screens etc.)
    Public UndoIsaDelete As Boolean = False
    Public UndoFromFile As Boolean = False
    Public RedoFromFile As Boolean = False
    Public UndoDeleteColumn As Integer = 0
    ''' <summary>
    ''' Set True by ErrorHappened; no routine in this module resets it.
    ''' </summary>
    Public WasError As Boolean = False
    ' process gas: load the process gas arrays
    Public ProcessGasName(23) As String
    ''' <summary>
    ''' The six process-gas arrays share the upper bound 23, so each holds 24 entries addressed by
    ''' the same index range.
    ''' </summary>
    Public ProcessGasCpCv(23) As Double
    Public ProcessGasMw(23) As Double
    Public ProcessGasVisc20C(23) As Double
    Public ProcessGasDiff25C(23) As Double
    Public ProcessGasDensity20C(23) As Double
    ' Array with all the solid particle information
    Public SolidParticleName(16) As String
    Public SolidParticleDensity(16) As Double
    ' Array with all the liquid information
    Public LiquidNames(35) As String
    Public LiquidDensities(35) As Double
    Public LiquidViscosities(35) As Double
    Public LiquidPowerLawExponent(35) As Double
    Public LiquidYieldStress(35) As Double

    Public ImpellerDisplay5to8 As Boolean = False
    Public OldTabControlPerformanceTabIndex As Integer = 0
    Public NewTabControlPerformanceTabIndex As Integer = 0
    Public OldTabControlDesignTabIndex As Integer = 0
    Public NewTabControlDesignTabIndex As Integer = 0
    Public OldTabControlProcessTabIndex As Integer = 0
    Public NewTabControlProcessTabIndex As Integer = 0
    Public Const MaxRPS As Double = 60
    ''' <summary>
    ''' Highest number used for the numbered report and data-sheet file names built in SetFilePaths;
    ''' it matches the upper bound 99 of PathFileHTMLreportInViewer and PathFileTempHTMLdatasheet.
    ''' </summary>
    Public Const MaxHTMLreportFiles As Integer = 99
    Public Const MinRPS As Double = 0.001
    Public Const EnableMixingIntensity2024 As Boolean = False
    Public PathHTMLreportSendToName As String
    Public IntCompEntries As Integer
    Public ActiveInputTab As String

    Public IntCompList(16, 512) As Double
    Public SyvivelTBbackColor As Color = SystemColors.Window
    Public SyvivelTBdisabledColor As Color = SystemColors.Control
    Public SyvivelTBtextEnabledColor As Color = SystemColors.ControlText
    Public SyvivelTBtextDisabledColor As Color = SystemColors.ControlDarkDark
    Public SyvivelTBwarningColor As Color = SystemColors.Window
    ''' <summary>
    ''' StandardSpeedsRPM - list of standard driver speeds
    ''' </summary>
    Public StandardSpeedsRPM(44) As Double
    ''' <summary>
    ''' Same layout as StandardSpeedsRPM: element 0 holds the highest used index, 44, and entries 1
    ''' to 44 hold ascending speeds.
    ''' </summary>
    Public StandardSpeedsRPS(44) As Double
    ''' <summary>
    ''' StandardMotorKW     - list of standard motor sizes KW
    ''' StandardMotorHP     - list of standard motor sizes HP
    ''' </summary>
    Public StandardMotorKW(32) As Double
    ''' <summary>
    ''' Element 0 holds 31, the highest used index. The kW list has 32 entries, so the two motor
    ''' lists are not index-aligned.
    ''' </summary>
    Public StandardMotorHP(31) As Double
    ''' <summary>
    ''' StandardShaftDiameter - list of standard shaft diameters inches
    ''' </summary>
    Public StandardShaftDiameterInch(18) As Double ' only integers and half-inches
    ''' <summary>
    ''' Element 0 holds 18 as in the inch list; entries 1 to 18 are the inch sizes converted to
    ''' metres.
    ''' </summary>
    PUBLIC StandardShaftDiameterMeter(18) As double
    ''' <summary>
    ''' The application was successfully launched
    ''' </summary>
    Public SuccessfulLaunch As Boolean = False
    ''' The following array holds warning messages
    Public Warningmessages(100) As String
    Public FatalCalcError As Boolean = False
    Public FileNotSaved As Boolean = False
    Public ReportFileNrBeingDisplayed As Integer = 1
    ''' <summary>
    ''' Used to set the number of the design used in the comparison table
    ''' </summary>
    Public DataSheetFileNr As Integer = 1
    Public PathFileHTMLreportInViewer(99) As String
    Public UpdateDrawingOnLvDesignListChange As Boolean = False
    Public PreviewEquipment As Boolean = True
    Public PreviewImpellers As Boolean = True
    Public BaffleStyleName(17) As String
    Public HeadStyleName(20) As String
    Public SpargerStyleName(6) As String
    Public SendToSpreadsheet As Boolean = False
    Public DrawSolidsLines As Boolean = True
    ''' <summary>
    ''' AppStarting sets it False. When it is False, DisableUnsupportedFeatures limits the four
    ''' shaft-type lists to Solid and Hollow.
    ''' </summary>
    Public SquareShaftAllowed As Boolean = True
    ''' <summary>
    ''' DisableUnsupportedFeatures lowers this to 0.75 when LicensedToNorleZa is true.
    ''' </summary>
    Public CriticalSpeedWarningCutOff As Double = 0.8
    ''' <summary>
    ''' Kept equal to the TsBladePassFrequency menu check by SetBladePassingFrequencies.
    ''' </summary>
    Public BladePassFrequency As Boolean = False
    Public PathFileTempHTMLdatasheet(99) As String
    Public ProcessingCSVfile As Boolean = False

    ' CSV file processing
    Public CsvScaleUpNewDiameter As Double = 0
    Public CsvScaleUpNewSSD As Double = 1
    Public CsvScaleUpNewPressure As Double = 100000
    Public CsvScaleUpNewCriterion As String = "Equal Tip Speed"
    Public CsvQuickDesignImpellerSystem As String = "Hydrofoil System"
    Public CsvQuickDesignMinimumMscale As String = "3 (Moderate)"
    Public CsvQuickDesignMinimumMscaleValue As Double = 3
    Public CsvUnitsInReportMetric As Boolean = True
    Public CsvUnitsInNewCSVMetric As Boolean = True

#Region "Text Literals"
    ' Markup languages
    Public Const MrkTab As String = vbTab
    Public Const MrkComma As String = ","
    Public Const MrkQimp As String = "Qᵢₘₚ"
    Public Const MrkSubi As String = "ᵢ"
    Public Const MrkSubj As String = "ⱼ"
    Public Const MrkSubm As String = "ₘ"
    Public Const MrkSubp As String = "ₚ"
    Public Const MrkSubs As String = "ₛ"
    Public Const MrkInformation As String = "🛈"
    Public Const MrkDegree As String = "°"       'this is translated into &deg; in Function ReplaceSubSuperscriptNumbersWithHTML()
    Public Const MrkBox As String = "☐"
    Public Const MrkWheel As String = "֍"
    Public Const MrkTrademark As String = "™"
    ''' <summary>
    ''' Windows Forms controls treat a single &amp; in Text as a mnemonic marker, so two are needed
    ''' to display one literal ampersand.
    ''' </summary>
    Public Const MrkAmpersand As String = "&&"
    Public Const MrkRegisteredTM As String = "®"
    Public Const MrkCk As String = "✔"
    Public Const MrkX As String = "✘"
    Public Const MrkBar As String = "➖"
    Public Const MrkExc As String = "❗"
    ''' <summary>
    ''' ChrW(160) is the no-break space, which prevents a line break at that point when the text is
    ''' rendered.
    ''' </summary>
    Public Const MrkNBSP As String = ChrW(160) ' "&nbsp;"
    Public Const MrkSqrRoot As String = "√"
    Public Const MrkSupNegHalf As String = "⁻¹ᐟ²"
    Public Const MrkSupHalf As String = "¹ᐟ²"
    Public Const MrkProportional As String = "∝"
    Public Const MrkKla As String = "kₗa"
    Public Const MrkCpCv As String = "Cₚ/Cᵥ"
    Public Const MrkLiquidKlaVisc As String = "Liquid (kₗa ∝ viscosity⁻¹ᐟ²)"
    Public Const MrkSup2 As String = "²"
    Public Const MrkSup3 As String = "³"
    Public Const MrkSup4 As String = "⁴"
    Public Const MrkSupa As String = "ᵃ"
    Public Const MrkSupb As String = "ᵇ"
    Public Const MrkSupc As String = "ᶜ"
    Public Const MrkSupn As String = "ⁿ"
    Public Const MrkSupnminus1 As String = "ⁿ⁻¹"
    Public Const MrkDoubleQuote As String = """"
    Public Const MrkBullitOpen As String = "○"
    Public Const MrkBullit As String = "▪"
    Public Const MrkLineDraw As String = "──"
    Public Const MrkEpsilon As String = "ε"
    Public Const MrkTau As String = "τ"
    Public Const MrkMu As String = "μ"
    Public Const MrkEta As String = "η"
    Public Const MarkGamma As String = "γ"
    Public Const MrkLambda As String = "λ"
    Public Const MarkCR As String = vbCrLf
    ''' <summary>
    ''' &amp;#9; is the HTML numeric character reference for the tab character, the markup
    ''' counterpart of MrkTab.
    ''' </summary>
    Public Const HTMLtab As String = "&#9;"
#End Region

    Public Const Small As Double = 1.0E-20
    Public Const Large As Double = 1.0E+20
    Public Const ImpellerIndexOffset As Integer = 443
    ''' <summary>
    ''' This and the Path* fields that follow are assigned in SetFilePaths. Most name marker files
    ''' whose existence one of the Set* routines tests; the contents of those files are never read
    ''' here.
    ''' </summary>
    Public PathSpeedDLinRPS As String
    Public PathParticleMicron As String
    Public PathParticleDmm As String
    Public PathFlowRateM3HR As String
    Public PathFlowRateM3MIN As String
    Public PathPressureBar As String
    Public PathGUICommaAsDecSeparator As String
    Public PathPreviewImpellers As String
    Public PathPreviewEquipment As String
    Public PathComparisonReportFile As String
    Public PathAutoDetectDecimalSeparatorOff As String
    Public PathDrawFloorOff As String
    Public PathDrawRulersOff As String
    Public PathDrawPumpDirectionOff As String
    Public PathIncludeDrawingInReportOff As String
    Public PathSmallerFontSize As String
    Public PathReportSmallerFontSize As String
    Public PathAdditionalNjsMethods As String
    Public PathTurbulenceDetails As String
    Public PathShowMphase As String
    Public PathDfltDriveCounterCW As String
    Public PathMilatixDflt As String
    Public PathCalnezaDflt As String
    Public PathNorvotixDflt As String
    Public PathTsReportText110 As String
    Public PathTsReportText100 As String
    Public PathTsReportText090 As String
    Public PathTsReportText080 As String
    Public PathTsReportText067 As String
    Public PathTsReportText060 As String
    Public PathTsReportText050 As String
    Public PathTsWindowText110 As String
    Public PathTsWindowText100 As String
    Public PathTsWindowText090 As String
    Public PathTsWindowText080 As String
    Public PathTsWindowText067 As String
    Public PathTsWindowText060 As String
    Public PathTsWindowText050 As String
    Public PathDontDrawColors As String
    Public PathBladePassingFrequencies As String
    ' path for files used to set subroutine options
    Public PathLastUsed As String
    Public PathFenviNoLicense As String ' path to FenviNo license file
    Public PathEmployeeLicenseFile As String
    Public PathMilatixRestrictedLicenseFile As String
    ' Folders with Data Files
    Public PathFolderFenviNoDataFiles As String
    Public PathFolderAppDataFenviNo As String
    Public PathFileTemporaryHTMLreport As String ' last used HTML report name
    Public PathFileTemporaryDesignListHTML As String ' last used HTML designlist name
    Public PathFileTemporaryCSVfile As String ' last used CSV file
    Public PathFileTemporaryDrawing As String ' last used drawing
    Public PathFileExportPDFfile As String
    Public PathStartUSAunits As String
    Public PathLicenseAccepted As String
    ''' <summary>
    ''' Holds the first command-line argument, read in SetFilePaths. With no argument it stays
    ''' Nothing, which VB's string comparison in Main treats as equal to the empty string.
    ''' </summary>
    Public PathFileToOpenAtStartup As String
    Public PathExampleFile As String
    Public PathUser As String
    Public PathMenuProperCase As String
    Public PathReportCommaAsDecSeparator As String
    Public PathDrawBearingNozzle As String
    Public PathDrawSolidLevelsOff As String
    Public PathDrawSurfaceVortexOff As String ' new surface vortex picture
    Public PathRestoreLastSession As String
    Public PathKmFileLastSession As String
    Public PathUndoFile As String
    Public PathRedoFile As String
    ''' <summary>
    ''' Environment.CurrentDirectory captured at the top of Main, so it holds the working folder the
    ''' process started in. SetFilePathKmDataFiles may use it as the dialog folder.
    ''' </summary>
    Public PathStartInFolder As String
    Public PathUseStartInFolder As String
    ' Shortcut to folder where app is located
    Public PathWhereAppWasLaunchedFrom As String ' shortcut to folder where app is lauched
    Public PathOverview As String
    Public PathInstallationGuide As String
    Public PathUserGuide As String
    Public PathVerificationGuide As String
    Public PathBatchModeGuide As String
    Public PathVerificationFiles As String
    Public PathConfirmClose As String
    Public AppProductName As String
    ''' <summary>
    ''' Two-letter language code of the Windows UI culture, captured in Main before the thread's UI
    ''' culture is replaced.
    ''' </summary>
    Public PcSystemUICulture As String
    ''' <summary>
    ''' Decimal separator of the Windows regional format, captured in Main before the thread culture
    ''' becomes en-US.
    ''' </summary>
    Public PcDecimalSeparator As String

    ''' <summary>
    ''' Entry point. Runs the whole startup in a fixed order and ends by showing AppMain modally;
    ''' Main returns, and the program ends, only when that form closes. STAThread gives the UI
    ''' thread the single-threaded apartment that Windows Forms and its common dialogs require.
    ''' </summary>
    <STAThread()>
    Public Sub Main()
        ' Set before anything else, so the routines called below take their startup path and read
        ' marker files instead of menu checks.
        Starting = True
        ' Read from the regional format before the switch below, because afterwards it would
        ' always be the en-US period.
        PcDecimalSeparator = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        ' Captured before the UI culture is switched, for the same reason as the separator above.
        PcSystemUICulture = System.Threading.Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName
        ' From here on, parsing and formatting on this thread follow en-US rules, with a period as
        ' decimal separator, whatever the Windows regional format is.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en-US")
        ' Taken before any dialog or file operation runs, so it reflects the folder the process
        ' was started in.
        PathStartInFolder = Environment.CurrentDirectory
        AppProductName = My.Application.Info.ProductName
        ImpellerInformation.FillImpInfo()
        DesignList.LvDesignListGetWidths()
        ' AppStarting clears AllData, builds all paths, fills lists and seeds the default,
        ' reserved and first design columns; every later step relies on that state.
        AppStarting(False)
        DesignList.FillLVdesignList()
        FileManagement.StatusBarFileName()
        CodeTabLiquids.VisibilityLiquidForm()
        CodeTabImpellers.FillImpellerStyleLists()
        CodeTabHeatSystem.FillHTRcomboboxLists()
        ' Calculates and displays the first design, column DsgnStart, so the forms and the report
        ' hold results before any marker setting below is applied.
        CalcAll.CalculateAll(DsgnStart)
        AllDataToForms.FillFormsFromAllData(DsgnStart, False)
        CodeTabReport.DisplayReportFile(DsgnStart)
        ' Runs after the first fill, so a switch to US units refills the forms and the design list
        ' with the new captions.
        SetUnitsAtStartup()
        ' The acceptance dialog comes first, then the licence key check, then
        ' DisableUnsupportedFeatures, which sets captions, the critical-speed cut-off and menu
        ' visibility from the licence tests.
        CheckLicenseAcceptance()
        CodePanelLicenseCheck.CheckLicenseKey()
        DisableUnsupportedFeatures()
        ' Each Set* call from here on reads one marker file and mirrors it into menu checks. Order
        ' matters only where two calls touch the same items: SetFlowRateM3HR and SetFlowRateM3SEC
        ' both set the two flow-rate items, and the later one decides when both markers exist.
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
        ' Changes only column 0. Design columns that AppStarting already copied from column 0 keep
        ' the value they received then.
        SetDfltDriveRotationDirection()
        SetMilatixDflt()
        SetCalnezaDflt()
        SetNorvotixDflt()
        ' Appends to the material lists without clearing them, so it runs only once here.
        AddWettedPartsMaterialDuplex()
        ' With no argument the value is Nothing, which <> treats as equal to "", so that case
        ' takes the Else branch and restores the last session.
        If PathFileToOpenAtStartup <> "" Then
            ' The switch tests are separate Ifs, not ElseIf, and match anywhere in the lower-cased
            ' argument. An argument containing several switch words runs each matching handler in
            ' turn, and the File.Exists test below still runs afterwards.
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
            ' An argument that names an existing file opens it, then recalculates whichever design
            ' is active after loading.
            If File.Exists(PathFileToOpenAtStartup) Then
                Starting = True
                FileManagement.KMFileOpen(False, PathFileToOpenAtStartup)
                CalcAll.CalculateAll(DsgnActive)
            End If
            ' When an argument was given the last session is never loaded; only the menu check is
            ' brought in line with the ~restorelastsession marker.
            If File.Exists(PathRestoreLastSession) Then
                AppMain.TsRestoreLastSession.Checked = True
            Else
                AppMain.TsRestoreLastSession.Checked = False
            End If
        Else
            Starting = True
            ' RestoreLastSession syncs the menu check and may load the last-session file, then the
            ' forms are filled from whichever design is active.
            RestoreLastSession()
            AllDataToForms.FillFormsFromAllData(DsgnActive)
        End If
        ' Loading and recalculating during startup do not count as unsaved changes.
        FileNotSaved = False
        Starting = True
        AboutFenviNo.LblKmVersion.Text = "FenviNo™ Student " & KmVersion
        AppMain.Text = "FenviNo Student " & KmVersion
        My.Forms.PanelLicensing.Text = "FenviNo Student"
        AboutFenviNo.LblKmDate.Text = KmDate
        InterfaceWindowManagement.SetScreenSizeFlagsFromOS()
        ' The screen-size flags are set from the OS first, then every window is zoomed to the
        ' percentage matched to that screen size.
        InterfaceScaleDisplay.ZoomWindows(InterfaceWindowManagement.ZoomPctThatMatchesScreenSizeFromOS())
        SetReportSmallerFontSize()
        InterfaceSetFontSizes.SetReportZoomFactor()
        ' CInt rounds to the nearest integer, with halves going to the even neighbour: 1.5 gives 2
        ' and 2.5 also gives 2.
        CodeTabImpellers.SetTlpImpellersAllRowsToSameHeight(CInt(InterfaceWindowManagement.DispScale))
        CodeTabImpellers.PerformLayoutImpellerTabControls()
        CodeTabImpellers.VisibilityImpellerForm()
        InterfaceClearInputs.SetCbSelectionLength0DesignInfoApplication()
        ' Turned on only after startup has filled the design list and forms.
        UpdateDrawingOnLvDesignListChange = True
        ' Cleared before ShowDialog, so routines run later from the form's handlers use the menu
        ' checks instead of the marker files. ShowDialog blocks until the main form closes.
        Starting = False
        AppMain.ShowDialog()
    End Sub

    ''' <summary>
    ''' Resets the in-memory state and builds everything the first design needs. It clears AllData,
    ''' sets paths, menu captions and licence texts, reads the customer name and fills the standard
    ''' lists and AllData metadata. It then builds the default design in column 0, calculates it,
    ''' copies it into the active design and columns 2 to 5, fills the forms and sets unit captions
    ''' and scroll behaviour.
    ''' </summary>
    Public Sub AppStarting(UpdateScreenSettings As Boolean)
        ' Empties every cell of columns 0 to AllDataMaxColumns, so no text from an earlier state
        ' reaches the new default design.
        For row As Integer = 0 To AllDataMaxRows
            For col As Integer = 0 To AllDataMaxColumns
                AllData(row, col) = ""
            Next
        Next
        ' Fixed choices for this build: the student version string and no square shafts.
        KmVersion = KmVersionStudent
        SquareShaftAllowed = False
        ActiveFileName = ""
        ActiveFileNameShort = ""
        DsgnLast = DsgnStart
        DsgnActive = DsgnStart
        oldinputtekst = ""
        newinputtekst = ""
        AppMain.LB051densityliq1.FlatAppearance.MouseOverBackColor = SystemColors.Control
        AppMain.LB054densityliq2.FlatAppearance.MouseOverBackColor = SystemColors.Control
        AppMain.LbTubeSideResistance.FlatAppearance.MouseOverBackColor = SystemColors.Control
        AppMain.LB024bottomdepth.FlatAppearance.MouseOverBackColor = SystemColors.Control
        AppMain.LB027topheaddepth.FlatAppearance.MouseOverBackColor = SystemColors.Control
        AppMain.TlpDrivesBottom.HorizontalScroll.Enabled = False
        AppMain.DrawingMessage.Text = ""
        AppMain.DrawingMessage2.Text = ""
        AppMain.TbResultMessages.Text = ""
        AppMain.ImpImageTable.BringToFront()
        AppMain.PbXcloseImpellerPanels.BringToFront()
        ' First SetFilePaths call. Folders and marker paths must exist before the menu-case,
        ' overwrite, licensing and dialog-folder routines below read them.
        SetFilePaths()
        SetMenuBarCase()
        SetLicensingText()
        SetFileOverwrite()
        SetFilePathKmDataFiles()
        ' Reads the customer name before the default design is built, because
        ' CustomizeAllDataDefaultDesign and the second SetFilePaths call test the licence.
        CodePanelLicenseCheck.ReadCustomerNameFromLicenseFile()
        ' Fills the standard speed, motor and shaft tables.
        FillDriveStandardInformation()
        CodeTabGasFlow.ClearGasFlowLabels()
        ' Restricts lists and hides commercial-only controls before any form is filled from
        ' AllData.
        AppAvailableFeatures()
        ' Captions, type codes, conversion factors and scale-up lists for the AllData rows are
        ' prepared before any design is calculated or shown.
        AllDataCaptions.FillAllDataResultCaptions()
        AllDataInitialize.FillAllDataType()
        AllDataInitialize.FillAllDataConversion()
        AllDataInitialize.FillAllScaleUpList()
        CodePreviewSpargers.FillSpargerStyleNames()
        CodePreviewSpargers.SetSpargerStyleControlsTags()
        CodeTabBaffles.FillBaffleStyleNames()
        CodePreviewBaffles.SetBaffleStyleControlsTags()
        CodePreviewBottomHeads.FillBottomHeadNames()
        CodeTabLiquids.FillLiquidLists()
        CodeTabGasFlow.FillProcessGasLists()
        CodeTabSolids.FillSolidParticleLists()
        CodeTabDesignInfo.FillSafetyLists()
        CodeTabGuideApplication.InitializeApplicationList()
        CodeTabDimensionless.DataGridDimensionlessInitialize()
        CodeTabPower.DataGridPowerFlowInitialize()
        CodeTabCompare.InitializeCompTable()
        ' Column 0 becomes the default design, gets licence-specific impeller defaults and is
        ' calculated once, so the copies below carry results as well as inputs.
        AllDataSetDefaults.FillAllDataDefaultDesign(0)
        CustomizeAllDataDefaultDesign(0)
        CalcAll.CalculateAll(0)
        ' DsgnActive equals DsgnStart at this point, so the first design and columns 3, 4, 5 and 2
        ' all start as copies of column 0.
        DesignListManagement.AllDataCopyDesign(0, DsgnActive)
        DesignListManagement.AllDataCopyDesign(0, 3)
        DesignListManagement.AllDataCopyDesign(0, 4)
        DesignListManagement.AllDataCopyDesign(0, 5)
        DesignListManagement.AllDataCopyDesign(0, 2)
        AllDataToForms.FillFormsFromAllData(DsgnActive)
        CodeTabGuideApplication.FillApplicationTable()
        CodeTabLiquids.VisibilityLiquidForm()
        AllDataToForms.SetTabsVisibility()
        CodeTabGuideEquipment.FillEquipmentList(True, True, True)
        ' Second call, now after ReadCustomerNameFromLicenseFile, so its LicensedToNorleZa test
        ' runs with the licence file already read. It also deletes the temporary report and CSV
        ' files again.
        SetFilePaths()
        CodeTabCompare.InitializeCompTab()
        CodeTabMechanical.FillTechnicalDataDropDownLists()
        ' A fresh start has nothing to undo or redo.
        InterfaceUndoRedo.DisableUndoRedo()
        ' Both pairs of unit menu items are kept mutually exclusive, and the caption set follows
        ' MetricUnits. SetUnitsAtStartup may still switch units later in Main.
        If MetricUnits Then
            AppMain.TsMetric.Checked = True
            AppMain.TsUSunits.Checked = False
            AppMain.MetricToolStripMenuItem.Checked = True
            AppMain.USAToolStripMenuItem.Checked = False
            InterfaceSetCaptionsAndUnits.SetCaptionUnitsMetric()
        Else
            AppMain.TsMetric.Checked = False
            AppMain.TsUSunits.Checked = True
            AppMain.MetricToolStripMenuItem.Checked = False
            AppMain.USAToolStripMenuItem.Checked = True
            InterfaceSetCaptionsAndUnits.SetCaptionUnitsUSA()
        End If
        ' AutoScroll is cleared first because, while it is on, the panel manages its own scroll
        ' bars and the Enabled and Visible settings would not hold.
        AppMain.TlpDrivesBottom.AutoScroll = False
        AppMain.TlpDrivesBottom.HorizontalScroll.Enabled = False
        AppMain.TlpDrivesBottom.HorizontalScroll.Visible = False
        AppMain.TlpImpellerBottom.AutoScroll = False
        AppMain.TlpImpellerBottom.HorizontalScroll.Enabled = False
        AppMain.TlpImpellerBottom.HorizontalScroll.Visible = False
        AppMain.TlpResultsPanelRight.AutoScroll = False
        AppMain.TlpResultsPanelRight.HorizontalScroll.Enabled = False
        AppMain.TlpResultsPanelRight.HorizontalScroll.Visible = False
    End Sub

    ''' <summary>
    ''' Marker present turns the option on: the menu check and the BladePassFrequency flag are set
    ''' together, and both are cleared when the marker is absent.
    ''' </summary>
    Public Sub SetBladePassingFrequencies()
        If File.Exists(PathBladePassingFrequencies) Then
            AppMain.TsBladePassFrequency.Checked = True
            BladePassFrequency = True
            Return
        End If
        AppMain.TsBladePassFrequency.Checked = False
        BladePassFrequency = False
    End Sub

    ''' <summary>
    ''' Inverted marker: when ~dontdrawcolors exists, drawing in colour is off. DrawWithColors is
    ''' always left equal to the menu check.
    ''' </summary>
    Public Sub SetDrawColors()
        If File.Exists(PathDontDrawColors) Then
            AppMain.TsDrawColors.Checked = False
            DrawWithColors = False
            Return
        End If
        AppMain.TsDrawColors.Checked = True
        DrawWithColors = True
    End Sub

    ''' <summary>
    ''' The marker is named for revolutions per second, so its presence unchecks the RPM item and
    ''' its absence checks it.
    ''' </summary>
    Public Sub SetSpeedDLinRPM()
        If File.Exists(PathSpeedDLinRPS) Then
            AppMain.TsSpeedDLinRPM.Checked = False
            Return
        End If
        AppMain.TsSpeedDLinRPM.Checked = True
    End Sub

    ''' <summary>
    ''' Checks TsParticleDmicron when the file at PathParticleMicron exists, otherwise clears it.
    ''' This and SetParticleDmm test different markers independently, so both items can end checked
    ''' or both unchecked.
    ''' </summary>
    Public Sub SetParticleDmicron()
        If File.Exists(PathParticleMicron) Then
            AppMain.TsParticleDmicron.Checked = True
            Return
        End If
        AppMain.TsParticleDmicron.Checked = False
    End Sub

    ''' <summary>
    ''' Same pattern as SetParticleDmicron, for TsParticleDmm and the file at PathParticleDmm.
    ''' </summary>
    Public Sub SetParticleDmm()
        If File.Exists(PathParticleDmm) Then
            AppMain.TsParticleDmm.Checked = True
            Return
        End If
        AppMain.TsParticleDmm.Checked = False
    End Sub

    ''' <summary>
    ''' When the m³/h marker exists, checks that item and unchecks the per-minute one; otherwise it
    ''' only unchecks the m³/h item and leaves the per-minute item alone.
    ''' </summary>
    Public Sub SetFlowRateM3HR()
        If File.Exists(PathFlowRateM3HR) Then
            AppMain.TsFlowRateM3HR.Checked = True
            AppMain.TsFlowRateM3MIN.Checked = False
            Return
        End If
        AppMain.TsFlowRateM3HR.Checked = False
    End Sub

    ''' <summary>
    ''' Counterpart for the per-minute item, tested against PathFlowRateM3MIN. Main calls it after
    ''' SetFlowRateM3HR, so with both markers present the per-minute item ends checked and the m³/h
    ''' item unchecked; with neither present both end unchecked.
    ''' </summary>
    Public Sub SetFlowRateM3SEC()
        If File.Exists(PathFlowRateM3MIN) Then
            AppMain.TsFlowRateM3MIN.Checked = True
            AppMain.TsFlowRateM3HR.Checked = False
            Return
        End If
        AppMain.TsFlowRateM3MIN.Checked = False
    End Sub

    ''' <summary>
    ''' Marker present checks the bar pressure item; absent clears it.
    ''' </summary>
    Public Sub SetPressureinBar()
        If File.Exists(PathPressureBar) Then
            AppMain.TsPressureBar.Checked = True
            Return
        End If
        AppMain.TsPressureBar.Checked = False
    End Sub

    ''' <summary>
    ''' Marker present checks the comma-as-decimal-separator item for the user interface; absent
    ''' clears it.
    ''' </summary>
    Public Sub SetGUIDecimalSeparator()
        If File.Exists(PathGUICommaAsDecSeparator) Then
            AppMain.TsCommaGUI.Checked = True
            Return
        End If
        AppMain.TsCommaGUI.Checked = False
    End Sub

    ''' <summary>
    ''' Acts only when the ~usaunits marker and MetricUnits disagree. Marker present with metric
    ''' active switches to US units; marker absent with US active switches back to metric. Either
    ''' switch flips all four menu checks, rewrites captions and refills the forms and design list
    ''' so displayed values use the new units. When they already agree nothing is touched.
    ''' </summary>
    Public Sub SetUnitsAtStartup()
        If File.Exists(PathStartUSAunits) Then
            If MetricUnits Then
                MetricUnits = False
                AppMain.USAToolStripMenuItem.Checked = True
                AppMain.TsUSunits.Checked = True
                AppMain.MetricToolStripMenuItem.Checked = False
                AppMain.TsMetric.Checked = False
                InterfaceSetCaptionsAndUnits.SetCaptionUnitsUSA()
                AllDataToForms.FillFormsFromAllData(DsgnActive)
                DesignList.FillLVdesignList()
                Return
            End If
        ElseIf Not MetricUnits Then
            MetricUnits = True
            AppMain.USAToolStripMenuItem.Checked = False
            AppMain.TsUSunits.Checked = False
            AppMain.MetricToolStripMenuItem.Checked = True
            AppMain.TsMetric.Checked = True
            InterfaceSetCaptionsAndUnits.SetCaptionUnitsMetric()
            AllDataToForms.FillFormsFromAllData(DsgnActive)
            DesignList.FillLVdesignList()
        End If
    End Sub

    ''' <summary>
    ''' Sets the default rotation text in rows 405, 425, 445 and 465 of column 0 and the two
    ''' mutually exclusive menu checks; the marker selects counter-clockwise, its absence clockwise.
    ''' </summary>
    Public Sub SetDfltDriveRotationDirection()
        If File.Exists(PathDfltDriveCounterCW) Then
            AppMain.TsClockwise.Checked = False
            AppMain.TsCounterClockwise.Checked = True
            AllData(405, 0) = "Counter CW"
            AllData(425, 0) = "Counter CW"
            AllData(445, 0) = "Counter CW"
            AllData(465, 0) = "Counter CW"
            Return
        End If
        AppMain.TsClockwise.Checked = True
        AppMain.TsCounterClockwise.Checked = False
        AllData(405, 0) = "Clockwise"
        AllData(425, 0) = "Clockwise"
        AllData(445, 0) = "Clockwise"
        AllData(465, 0) = "Clockwise"
    End Sub

    ''' <summary>
    ''' Marker present checks TsMphase; absent clears it.
    ''' </summary>
    Public Sub SetShowMphase()
        If File.Exists(PathShowMphase) Then
            AppMain.TsMphase.Checked = True
            Return
        End If
        AppMain.TsMphase.Checked = False
    End Sub

    ''' <summary>
    ''' Only when the marker exists, LicensedToMILATIX returns True and customDefaultsEnabled is
    ''' True does it check this item, uncheck the other two and rebuild column 0; otherwise it
    ''' clears the check. And, unlike AndAlso, evaluates every operand, so the licence test runs
    ''' even when the marker is missing.
    ''' </summary>
    Public Sub SetMilatixDflt()
        Dim customDefaultsEnabled As Boolean = False
        If File.Exists(PathMilatixDflt) And CodePanelLicenseCheck.LicensedToMILATIX() And customDefaultsEnabled Then
            AppMain.TsMilatixDflt.Checked = True
            AppMain.TsCalnezaDflt.Checked = False
            AppMain.TsNorvotixDflt.Checked = False
            CustomizeAllDataDefaultDesign(0)
            Return
        End If
        AppMain.TsMilatixDflt.Checked = False
    End Sub

    ''' <summary>
    ''' Same rule as SetMilatixDflt, with the ~dfltmixel marker, LicensedToCALNEZA and
    ''' TsCalnezaDflt.
    ''' </summary>
    Public Sub SetCalnezaDflt()
        Dim customDefaultsEnabled As Boolean = False
        If File.Exists(PathCalnezaDflt) And CodePanelLicenseCheck.LicensedToCALNEZA() And customDefaultsEnabled Then
            AppMain.TsCalnezaDflt.Checked = True
            AppMain.TsMilatixDflt.Checked = False
            AppMain.TsNorvotixDflt.Checked = False
            CustomizeAllDataDefaultDesign(0)
            Return
        End If
        AppMain.TsCalnezaDflt.Checked = False
    End Sub

    ''' <summary>
    ''' Same rule as SetMilatixDflt, with the ~dfltmixion marker, LicensedToNORVOTIX and
    ''' TsNorvotixDflt.
    ''' </summary>
    Public Sub SetNorvotixDflt()
        Dim customDefaultsEnabled As Boolean = False
        If File.Exists(PathNorvotixDflt) And CodePanelLicenseCheck.LicensedToNORVOTIX() And customDefaultsEnabled Then
            AppMain.TsNorvotixDflt.Checked = True
            AppMain.TsMilatixDflt.Checked = False
            AppMain.TsCalnezaDflt.Checked = False
            CustomizeAllDataDefaultDesign(0)
            Return
        End If
        AppMain.TsNorvotixDflt.Checked = False
    End Sub

    ''' <summary>
    ''' Marker present checks the turbulence-details item; absent clears it.
    ''' </summary>
    Public Sub SetTurbulenceDetails()
        If File.Exists(PathTurbulenceDetails) Then
            AppMain.TsTurbulenceDetails.Checked = True
            Return
        End If
        AppMain.TsTurbulenceDetails.Checked = False
    End Sub

    ''' <summary>
    ''' Marker present checks the additional Njs methods item; absent clears it.
    ''' </summary>
    Public Sub SetAdditionalNjsMethods()
        If File.Exists(PathAdditionalNjsMethods) Then
            AppMain.TsAdditionalNjsmethods.Checked = True
            Return
        End If
        AppMain.TsAdditionalNjsmethods.Checked = False
    End Sub

    ''' <summary>
    ''' Marker present checks the comma decimal separator for reports; absent clears it. The
    ''' separate GUI setting is handled by SetGUIDecimalSeparator.
    ''' </summary>
    Public Sub SetReportDecimalSeparator()
        If File.Exists(PathReportCommaAsDecSeparator) Then
            AppMain.TsComma.Checked = True
            Return
        End If
        AppMain.TsComma.Checked = False
    End Sub

    ''' <summary>
    ''' Marker present checks TsDrawBearing; absent clears it.
    ''' </summary>
    Public Sub SetDrawBearingNozzle()
        If File.Exists(PathDrawBearingNozzle) Then
            AppMain.TsDrawBearing.Checked = True
            Return
        End If
        AppMain.TsDrawBearing.Checked = False
    End Sub

    ''' <summary>
    ''' Inverted marker. Unlike most Set* routines it also copies the final check into
    ''' DrawSolidsLines, so the flag and the menu agree after startup.
    ''' </summary>
    Public Sub SetDrawSolidsLevels()
        If File.Exists(PathDrawSolidLevelsOff) Then
            AppMain.TsDrawSolids.Checked = False
        Else
            AppMain.TsDrawSolids.Checked = True
        End If
        DrawSolidsLines = AppMain.TsDrawSolids.Checked
    End Sub

    ''' <summary>
    ''' Inverted marker: the file's presence unchecks the surface-vortex drawing item.
    ''' </summary>
    Public Sub SetDrawSurfaceVortex()
        If File.Exists(PathDrawSurfaceVortexOff) Then
            AppMain.TsDrawSurfaceVortex.Checked = False
            Return
        End If
        AppMain.TsDrawSurfaceVortex.Checked = True
    End Sub

    ''' <summary>
    ''' Inverted marker: presence turns automatic decimal-separator detection off.
    ''' </summary>
    Public Sub SetAutoDetect()
        If File.Exists(PathAutoDetectDecimalSeparatorOff) Then
            AppMain.TsAutoDetect.Checked = False
            Return
        End If
        AppMain.TsAutoDetect.Checked = True
    End Sub

    ''' <summary>
    ''' Inverted marker: presence turns floor drawing off.
    ''' </summary>
    Public Sub SetDrawFloor()
        If File.Exists(PathDrawFloorOff) Then
            AppMain.TsDrawFloor.Checked = False
            Return
        End If
        AppMain.TsDrawFloor.Checked = True
    End Sub

    ''' <summary>
    ''' Inverted marker: presence turns ruler drawing off.
    ''' </summary>
    Public Sub SetDrawRulers()
        If File.Exists(PathDrawRulersOff) Then
            AppMain.TsDrawRulers.Checked = False
            Return
        End If
        AppMain.TsDrawRulers.Checked = True
    End Sub

    ''' <summary>
    ''' Inverted marker: presence turns pump-direction drawing off.
    ''' </summary>
    Public Sub SetDrawPumpDirection()
        If File.Exists(PathDrawPumpDirectionOff) Then
            AppMain.TsDrawPumpDirection.Checked = False
            Return
        End If
        AppMain.TsDrawPumpDirection.Checked = True
    End Sub

    ''' <summary>
    ''' Inverted marker: presence leaves the drawing out of the report.
    ''' </summary>
    Public Sub SetIncludeDrawingInReport()
        If File.Exists(PathIncludeDrawingInReportOff) Then
            AppMain.TsIncludeDrawing.Checked = False
            Return
        End If
        AppMain.TsIncludeDrawing.Checked = True
    End Sub

    ''' <summary>
    ''' Does not consult any marker: clears all seven window-text size items and checks only the 100
    ''' item.
    ''' </summary>
    Public Sub SetSmallerFontSize()
        AppMain.TsWindowText110.Checked = False
        AppMain.TsWindowText100.Checked = False
        AppMain.TsWindowText090.Checked = False
        AppMain.TsWindowText080.Checked = False
        AppMain.TsWindowText067.Checked = False
        AppMain.TsWindowText060.Checked = False
        AppMain.TsWindowText050.Checked = False
        AppMain.TsWindowText100.Checked = True
    End Sub

    ''' <summary>
    ''' Same for the report text sizes: the 100 item ends as the only checked one. Main calls it
    ''' after zooming and before SetReportZoomFactor.
    ''' </summary>
    Public Sub SetReportSmallerFontSize()
        AppMain.TsReportText125.Checked = False
        AppMain.TsReportText100.Checked = False
        AppMain.TsReportText090.Checked = False
        AppMain.TsReportText080.Checked = False
        AppMain.TsReportText067.Checked = False
        AppMain.TsReportText180.Checked = False
        AppMain.TsReportText150.Checked = False
        AppMain.TsReportText100.Checked = True
    End Sub

    ''' <summary>
    ''' The ~notpreview... markers turn previews off when present. Each menu check and its flag are
    ''' set together, then the shared tooltip and the drop-down sizes are refreshed from the new
    ''' flags.
    ''' </summary>
    Public Sub SetPreviews()
        If File.Exists(PathPreviewImpellers) Then
            AppMain.TsPreviewImpellers.Checked = False
            PreviewImpellers = False
        Else
            AppMain.TsPreviewImpellers.Checked = True
            PreviewImpellers = True
        End If
        If File.Exists(PathPreviewEquipment) Then
            AppMain.TsPreviewEquipment.Checked = False
            PreviewEquipment = False
        Else
            AppMain.TsPreviewEquipment.Checked = True
            PreviewEquipment = True
        End If
        TsPreviewsSetToolTipText()
        AllDataToForms.SetPreviewMaxDropDownItems()
    End Sub

    ''' <summary>
    ''' One toolbar button serves both previews: on the tab named TabImpellers2 its tooltip
    ''' describes the impeller preview, on any other tab the equipment preview, and each text states
    ''' the current state.
    ''' </summary>
    Public Sub TsPreviewsSetToolTipText()
        Dim tabName As String = AppMain.TabControlProcess.SelectedTab.Name
        If tabName = "TabImpellers2" Then
            If PreviewImpellers Then
                AppMain.TsPreviews.ToolTipText = "Turn Impeller Selection Preview Off (now On)"
                Return
            End If
            AppMain.TsPreviews.ToolTipText = "Turn Impeller Selection Preview On (now Off)"
            Return
        End If
        If PreviewEquipment Then
            AppMain.TsPreviews.ToolTipText = "Turn Equipment Selection Preview Off (now On)"
            Return
        End If
        AppMain.TsPreviews.ToolTipText = "Turn Equipment Selection Preview On (now Off)"
    End Sub

    ''' <summary>
    ''' Shows the licensing form modally, centred on screen, whenever the ~licenseaccepted marker is
    ''' missing. Any exception is swallowed, so startup continues even if the form cannot be shown.
    ''' </summary>
    Public Sub CheckLicenseAcceptance()
        Try
            My.Forms.PanelLicensing.StartPosition = FormStartPosition.CenterScreen
            If Not File.Exists(PathLicenseAccepted) Then
                My.Forms.PanelLicensing.ShowDialog()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Creates the per-user data folder and the application-data folders, then assigns every
    ''' marker, temporary, session, undo and documentation path. It also reads the command-line
    ''' argument, finds the examples file and deletes the temporary report and CSV left from before.
    ''' AppStarting calls it twice, and the second call can pick different temporary names once the
    ''' licence file has been read.
    ''' </summary>
    Public Sub SetFilePaths()
        PathWhereAppWasLaunchedFrom = My.Application.Info.DirectoryPath
        PathUser = Environment.GetEnvironmentVariable("USERPROFILE")
        ' Builds %USERPROFILE%\KmProgName and creates it if missing; CreateDirectory also creates
        ' any missing parent folders.
        Dim folder As String = Path.Combine(Environment.GetEnvironmentVariable("USERPROFILE"), KmProgName)
        If Not Directory.Exists(folder) Then
            Directory.CreateDirectory(folder)
        End If
        PathFolderFenviNoDataFiles = folder
        AppMain.SaveFileDialogFenviNo.InitialDirectory = PathFolderFenviNoDataFiles
        AppMain.OpenFileDialogFenviNo.InitialDirectory = PathFolderFenviNoDataFiles
        ' Application-data folder that holds the marker files, the session, undo and redo files
        ' and the temporary outputs.
        folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), KmProgName)
        If Not Directory.Exists(folder) Then
            Directory.CreateDirectory(folder)
        End If
        PathFolderAppDataFenviNo = folder
        ' Created so the temporary HTML paths below point into an existing folder.
        Dim htmlFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "FenviNo\HTML")
        If Not Directory.Exists(htmlFolder) Then
            Directory.CreateDirectory(htmlFolder)
        End If
        PathFenviNoLicense = Path.Combine(PathFolderAppDataFenviNo, "FenviNoLicense.txt")
        PathEmployeeLicenseFile = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Microsoft\Windows\.ms_win_license.txt")
        PathMilatixRestrictedLicenseFile = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Milatix\km_ms_win_license.txt")
        ' Marker files. The Set* routines, SetUnitsAtStartup and CheckLicenseAcceptance only test
        ' whether each of these exists.
        PathStartUSAunits = Path.Combine(PathFolderAppDataFenviNo, "~usaunits")
        PathLicenseAccepted = Path.Combine(PathFolderAppDataFenviNo, "~licenseaccepted")
        PathMenuProperCase = Path.Combine(PathFolderAppDataFenviNo, "~menupropercase")
        PathReportCommaAsDecSeparator = Path.Combine(PathFolderAppDataFenviNo, "~reportcommadecsep")
        PathGUICommaAsDecSeparator = Path.Combine(PathFolderAppDataFenviNo, "~guicommadecsep")
        PathDrawBearingNozzle = Path.Combine(PathFolderAppDataFenviNo, "~drawbearing")
        PathDrawSolidLevelsOff = Path.Combine(PathFolderAppDataFenviNo, "~drawsolidlevelsoff")
        PathDrawSurfaceVortexOff = Path.Combine(PathFolderAppDataFenviNo, "~drawsurfacevortexoff")
        PathRestoreLastSession = Path.Combine(PathFolderAppDataFenviNo, "~restorelastsession")
        PathUseStartInFolder = Path.Combine(PathFolderAppDataFenviNo, "~usestartinfolder")
        PathConfirmClose = Path.Combine(PathFolderAppDataFenviNo, "~donotconfirmclose")
        PathKmFileLastSession = Path.Combine(PathFolderAppDataFenviNo, "LastSession.fenvino")
        PathSpeedDLinRPS = Path.Combine(PathFolderAppDataFenviNo, "~speedinrps")
        PathParticleMicron = Path.Combine(PathFolderAppDataFenviNo, "~particledmm")
        PathParticleDmm = Path.Combine(PathFolderAppDataFenviNo, "~particledmicron")
        PathFlowRateM3HR = Path.Combine(PathFolderAppDataFenviNo, "~flowratem3hr")
        PathFlowRateM3MIN = Path.Combine(PathFolderAppDataFenviNo, "~flowratem3min")
        PathPressureBar = Path.Combine(PathFolderAppDataFenviNo, "~pressureinbar")
        PathAutoDetectDecimalSeparatorOff = Path.Combine(PathFolderAppDataFenviNo, "~donotautodetect")
        PathDrawFloorOff = Path.Combine(PathFolderAppDataFenviNo, "~donotdrawfloor")
        PathDrawRulersOff = Path.Combine(PathFolderAppDataFenviNo, "~donotdrawrulers")
        PathDrawPumpDirectionOff = Path.Combine(PathFolderAppDataFenviNo, "~donotdrawpumpdirection")
        PathIncludeDrawingInReportOff = Path.Combine(PathFolderAppDataFenviNo, "~donotincludedrawinginreport")
        PathSmallerFontSize = Path.Combine(PathFolderAppDataFenviNo, "~smallerfontsize")
        PathReportSmallerFontSize = Path.Combine(PathFolderAppDataFenviNo, "~reportsmallerfontsize")
        PathPreviewImpellers = Path.Combine(PathFolderAppDataFenviNo, "~notpreviewimpellers")
        PathPreviewEquipment = Path.Combine(PathFolderAppDataFenviNo, "~notpreviewequipment")
        PathAdditionalNjsMethods = Path.Combine(PathFolderAppDataFenviNo, "~additionalnjsmethods")
        PathTurbulenceDetails = Path.Combine(PathFolderAppDataFenviNo, "~turbulencedetails")
        PathShowMphase = Path.Combine(PathFolderAppDataFenviNo, "~showmphase")
        PathDontDrawColors = Path.Combine(PathFolderAppDataFenviNo, "~dontdrawcolors")
        PathBladePassingFrequencies = Path.Combine(PathFolderAppDataFenviNo, "~bladepassfrequency")
        PathDfltDriveCounterCW = Path.Combine(PathFolderAppDataFenviNo, "~dfltdrivecountercw")
        PathMilatixDflt = Path.Combine(PathFolderAppDataFenviNo, "~dfltmilatix")
        PathCalnezaDflt = Path.Combine(PathFolderAppDataFenviNo, "~dfltmixel")
        PathNorvotixDflt = Path.Combine(PathFolderAppDataFenviNo, "~dfltmixion")
        PathTsReportText110 = Path.Combine(PathFolderAppDataFenviNo, "~reporttext110")
        PathTsReportText100 = Path.Combine(PathFolderAppDataFenviNo, "~reporttext100")
        PathTsReportText090 = Path.Combine(PathFolderAppDataFenviNo, "~reporttext090")
        PathTsReportText080 = Path.Combine(PathFolderAppDataFenviNo, "~reporttext080")
        PathTsReportText067 = Path.Combine(PathFolderAppDataFenviNo, "~reporttext067")
        PathTsReportText060 = Path.Combine(PathFolderAppDataFenviNo, "~reporttext060")
        PathTsReportText050 = Path.Combine(PathFolderAppDataFenviNo, "~reporttext050")
        PathTsWindowText110 = Path.Combine(PathFolderAppDataFenviNo, "~windowtext110")
        PathTsWindowText100 = Path.Combine(PathFolderAppDataFenviNo, "~windowtext100")
        PathTsWindowText090 = Path.Combine(PathFolderAppDataFenviNo, "~windowtext090")
        PathTsWindowText080 = Path.Combine(PathFolderAppDataFenviNo, "~windowtext080")
        PathTsWindowText067 = Path.Combine(PathFolderAppDataFenviNo, "~windowtext067")
        PathTsWindowText060 = Path.Combine(PathFolderAppDataFenviNo, "~windowtext060")
        PathTsWindowText050 = Path.Combine(PathFolderAppDataFenviNo, "~windowtext050")
        ' Undo and redo designs are kept as files in the same application-data folder.
        PathUndoFile = Path.Combine(PathFolderAppDataFenviNo, "Undo.fenvino")
        PathRedoFile = Path.Combine(PathFolderAppDataFenviNo, "Redo.fenvino")
        PathLastUsed = Path.Combine(PathFolderAppDataFenviNo, "LastUsed.txt")
        ' With a NorleZa licence the temporary report, list, drawing and CSV files use Agitation
        ' names; all other cases use FenviNo names.
        If CodePanelLicenseCheck.LicensedToNorleZa() Then
            PathFileTemporaryHTMLreport = Path.Combine(PathFolderAppDataFenviNo, "HTML", "AgitationReport.HTML")
            PathFileTemporaryDesignListHTML = Path.Combine(PathFolderAppDataFenviNo, "HTML", "AgitationDesignList.HTML")
            PathFileTemporaryDrawing = Path.Combine(PathFolderAppDataFenviNo, "AgitationDrawing.png")
            PathFileTemporaryCSVfile = Path.Combine(PathFolderAppDataFenviNo, "AgitationReportCSVfile.csv")
        Else
            PathFileTemporaryHTMLreport = Path.Combine(PathFolderAppDataFenviNo, "HTML", "FenviNoReport.HTML")
            PathFileTemporaryDesignListHTML = Path.Combine(PathFolderAppDataFenviNo, "HTML", "FenviNoDesignList.HTML")
            PathFileTemporaryDrawing = Path.Combine(PathFolderAppDataFenviNo, "FenviNoDrawing.png")
            PathFileTemporaryCSVfile = Path.Combine(PathFolderAppDataFenviNo, "FenviNoCSVfile.csv")
        End If
        ' Derived names: from ...\HTML\FenviNoReport.HTML, viewer file 3 is FenviNoReport3.HTML and
        ' data sheet 3 is FenviNoDataSheet3.HTML. Index 0 is the unnumbered name.
        PathFileHTMLreportInViewer(0) = PathFileTemporaryHTMLreport
        PathFileTempHTMLdatasheet(0) = PathFileTemporaryHTMLreport.Replace("Report", "DataSheet")
        ' Replace acts on the whole path, but only the file extension contains ".HTML", since the
        ' HTML folder name has no leading dot.
        For fileNr As Integer = 1 To MaxHTMLreportFiles
            PathFileHTMLreportInViewer(fileNr) = PathFileTemporaryHTMLreport.Replace(".HTML", CStr(fileNr) & ".HTML")
            PathFileTempHTMLdatasheet(fileNr) = PathFileTempHTMLdatasheet(0).Replace(".HTML", CStr(fileNr) & ".HTML")
        Next
        PathFileTempHTMLdatasheet(0) = PathFileTemporaryHTMLreport.Replace("Report", "DataSheet")
        PathFileExportPDFfile = Path.Combine(PathFolderAppDataFenviNo, "FenviNoReport.pdf")
        PathVerificationFiles = Path.Combine(My.Application.Info.DirectoryPath, "VerificationFiles")
        PathComparisonReportFile = Path.Combine(PathFolderAppDataFenviNo, "HTML", "ComparisonTable.HTML")
        folder = Path.Combine(My.Application.Info.DirectoryPath, "Documentation")
        PathOverview = Path.Combine(folder, "S0-FenviNo-Student-Overview.pdf")
        PathInstallationGuide = Path.Combine(folder, "S1-FenviNo-Student-Installation.pdf")
        PathUserGuide = Path.Combine(folder, "S2-FenviNo-Student-User-Guide.pdf")
        PathVerificationGuide = Path.Combine(folder, "S3-FenviNo-Student-Verification.pdf")
        PathBatchModeGuide = Path.Combine(folder, "")
        ' Only the first argument after the executable is used and any further ones are ignored.
        ' Without one, the field keeps its previous value.
        If Environment.GetCommandLineArgs().Length > 1 Then
            Try
                PathFileToOpenAtStartup = Environment.GetCommandLineArgs()(1)
            Catch ex As Exception
                PathFileToOpenAtStartup = ""
            End Try
        End If
        ' Looks next to the executable first, then in the per-user data folder.
        ' SetFilePathKmDataFiles repeats the fallback with the folder it finally chooses and
        ' disables the examples menu item if neither holds the file.
        PathExampleFile = Path.Combine(PathWhereAppWasLaunchedFrom, "ExamplesKMS.fenvino")
        If Not File.Exists(PathExampleFile) Then
            PathExampleFile = Path.Combine(PathFolderFenviNoDataFiles, "ExamplesKMS.fenvino")
        End If
        ' Removes the earlier temporary report and CSV so a stale file is not displayed; any
        ' failure, such as a file held open elsewhere, is ignored.
        Try
            If File.Exists(PathFileTemporaryHTMLreport) Then
                File.Delete(PathFileTemporaryHTMLreport)
            End If
            If File.Exists(PathFileTemporaryCSVfile) Then
                File.Delete(PathFileTemporaryCSVfile)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the folder for the open and save dialogs. That is the start-in folder when its
    ''' option is on and it passes the checks below, otherwise %USERPROFILE%\FenviNo, which is
    ''' created if missing.
    ''' </summary>
    Public Sub SetFilePathKmDataFiles()
        Dim folder As String
        Dim useStartInFolder As Boolean
        ' At startup the ~usestartinfolder marker decides and is mirrored into the two mutually
        ' exclusive menu items; on later calls the current TsStartInFolder check decides.
        If Starting Then
            If File.Exists(PathUseStartInFolder) Then
                AppMain.TsStartInFolder.Checked = True
                AppMain.TsUserFenviNo.Checked = False
                useStartInFolder = True
            Else
                AppMain.TsStartInFolder.Checked = False
                AppMain.TsUserFenviNo.Checked = True
                useStartInFolder = False
            End If
        ElseIf AppMain.TsStartInFolder.Checked Then
            useStartInFolder = True
        Else
            useStartInFolder = False
        End If
        ' The start-in folder is rejected when it is missing, lies under the listed system or
        ' program paths, or holds FenviNo.exe. String.Contains is case-sensitive, so the path tests
        ' match only the casing written.
        If useStartInFolder Then
            If Not Directory.Exists(PathStartInFolder) Then
                useStartInFolder = False
            End If
            If PathStartInFolder.Contains("C:\Program Files") Then
                useStartInFolder = False
            End If
            If PathStartInFolder.Contains("C:\Windows") Then
                useStartInFolder = False
            End If
            If PathStartInFolder.Contains("C:\VSProjects\FenviNo\bin") Then
                useStartInFolder = False
            End If
            If File.Exists(Path.Combine(PathStartInFolder, "FenviNo.exe")) Then
                useStartInFolder = False
            End If
        End If
        ' Fallback path: rebuilds the per-user folder and creates it if missing, then points both
        ' dialogs at it.
        If Not useStartInFolder Then
            PathUser = Environment.GetEnvironmentVariable("USERPROFILE")
            folder = Path.Combine(Environment.GetEnvironmentVariable("USERPROFILE"), KmProgName)
            If Not Directory.Exists(folder) Then
                Directory.CreateDirectory(folder)
            End If
            PathFolderFenviNoDataFiles = folder
            AppMain.SaveFileDialogFenviNo.InitialDirectory = PathFolderFenviNoDataFiles
            AppMain.OpenFileDialogFenviNo.InitialDirectory = PathFolderFenviNoDataFiles
        Else
            PathFolderFenviNoDataFiles = PathStartInFolder
            AppMain.SaveFileDialogFenviNo.InitialDirectory = PathFolderFenviNoDataFiles
            AppMain.OpenFileDialogFenviNo.InitialDirectory = PathFolderFenviNoDataFiles
        End If
        ' Starts equal to whichever folder was chosen for the dialogs.
        PathToTheOpenFolder = PathFolderFenviNoDataFiles
        ' Only during startup: the examples file is searched again in the chosen folder, and the
        ' menu item is disabled if it is still missing.
        If Starting Then
            If Not File.Exists(PathExampleFile) Then
                PathExampleFile = Path.Combine(PathFolderFenviNoDataFiles, "ExamplesKMS.fenvino")
            End If
            If Not File.Exists(PathExampleFile) Then
                AppMain.TsFileOpenExamples.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Strips the form down to the student feature set. It hides commercial-only controls and menu
    ''' items, removes several tab pages, replaces some combo-box lists with shorter ones and moves
    ''' a few controls to fixed positions and grid rows. AppAvailableFeatures calls it during
    ''' AppStarting.
    ''' </summary>
    Public Sub DisableCommercialOnlyFeatures()
        ' Saves the flag and keeps it set for the whole routine, then restores the saved value
        ' rather than False, so nesting inside AppAvailableFeatures, which also sets it, leaves
        ' the outer state intact.
        Dim previousSetting As Boolean = AllDataToForms.InputValuesAreBeingSetProgrammatically
        AllDataToForms.InputValuesAreBeingSetProgrammatically = True
        AppMain.GrbReactionTimes.Visible = False
        AppMain.GrbCompressor.Visible = False
        AppMain.LbCompressorEfficiency.Visible = False
        AppMain.TbComPipingDeltaP.Visible = False
        AppMain.LbCompressorPvalue.Visible = False
        AppMain.LbCompressorP.Visible = False
        AppMain.TbCompressorEfficiency.Visible = False
        AppMain.LbCompPipingDeltaP.Visible = False
        AppMain.CkReactions.Visible = False
        AppMain.CkCompressor.Visible = False
        AppMain.FenviNoBatchModeMenu.Visible = False
        AppMain.TsOpenDocFolder.Visible = False
        AppMain.TsSendDataSheet.Visible = False
        AppMain.TsDatasheetToBrowser.Visible = False
        AppMain.TsDatasheetToWord.Visible = False
        AppMain.TsSaveDataSheet.Visible = False
        AppMain.ToolStripSeparator90.Visible = False
        AppMain.CkCustomAdjustmentsImpTab.Visible = False
        AppMain.CkCustomAdjustmentsRequired.Visible = False
        AppMain.TsTurnOnAllMechanical.Visible = False
        AppMain.TsTurnOffAllMechanical.Visible = False
        AppMain.CbSolidsDissolution.Visible = False
        AppMain.LbSolidsDissolution.Visible = False
        AppMain.TsSeparatorCustomAdjustments.Visible = False
        AppMain.TsTurnOffCustomAdj.Visible = False
        AppMain.TsTurnOffCustomAdjAll.Visible = False
        AppMain.CkAdjustPoEnabled.Visible = False
        AppMain.TbAdjustPo1.Visible = False
        AppMain.TbAdjustPo2.Visible = False
        AppMain.TbAdjustPo3.Visible = False
        AppMain.TbAdjustPo4.Visible = False
        ' Row 11 of the top drive table shrinks to a height of 1, so the hidden controls in it
        ' leave almost no gap.
        AppMain.TlpDrivesTop.RowStyles(11).Height = 1.0F
        AppMain.TsMilatixDflt.Visible = False
        AppMain.TsCalnezaDflt.Visible = False
        AppMain.TsNorvotixDflt.Visible = False
        AppMain.TsMilatixDflt.Checked = False
        AppMain.TsCalnezaDflt.Checked = False
        AppMain.TsNorvotixDflt.Checked = False
        AppMain.TsMilatixSeparator.Visible = False
        AppMain.TsDrawSurfaceVortex.Visible = False
        AppMain.TsUnbaffledHydrofoil.Visible = False
        AppMain.TsSideEnteringSystem.Visible = False
        AppMain.TsMagneticImpellers.Visible = False
        AppMain.ToolStripSeparator87.Visible = False
        AppMain.ToolStripSeparator83.Visible = False
        AppMain.ToolStripSeparator84.Visible = False
        AppMain.ToolStripSeparator88.Visible = False
        AppMain.ToolStripSeparator29.Visible = False
        AppMain.ToolStripSeparator44.Visible = False
        AppMain.TsAutoShaftDrive.Visible = False
        AppMain.TsAutoShaftDriveAllDesigns.Visible = False
        AppMain.TsAutoShaftImpeller.Visible = False
        AppMain.TsAutoShaftImpellerAllDesigns.Visible = False
        AppMain.TsLiquidDispersion.Visible = False
        AppMain.TsAnchor.Visible = False
        AppMain.CkCustomNjsAdjustment.Visible = False
        AppMain.TbCustomNjsAdjustmentValue.Visible = False
        AppMain.TsMixingIntensity.Checked = False
        AppMain.TsMixingIntensity.Visible = False
        AppMain.TsMphase.Checked = False
        AppMain.TsMphase.Visible = False
        AppMain.TsAdditionalNjsmethods.Checked = False
        AppMain.TsAdditionalNjsmethods.Visible = False
        AppMain.ToolStripSeparator77.Visible = False
        AppMain.ToolStripSeparator78.Visible = False
        AppMain.ToolStripSeparator80.Visible = False
        AppMain.TsBladePassFrequency.Visible = False
        AppMain.TsViscousImpsStandard.Visible = False
        AppMain.ToolStripSeparator20.Visible = False
        AppMain.BtnSwapDrive12.Visible = False
        AppMain.BtnSwapDrive23.Visible = False
        AppMain.BtnSwapDrive34.Visible = False
        AppMain.BtnSwapBaffles12.Visible = False
        AppMain.BtnSwapBaffles23.Visible = False
        AppMain.BtnSwapBaffles34.Visible = False
        AppMain.BtnSwapSparger12.Visible = False
        AppMain.BtnSwapSparger23.Visible = False
        AppMain.BtnSwapSparger34.Visible = False
        AppMain.BtnSwapDraftTube12.Visible = False
        AppMain.BtnSwapDraftTube23.Visible = False
        AppMain.BtnSwapDraftTube34.Visible = False
        AppMain.BtnSwapStageDividers12.Visible = False
        AppMain.BtnSwapStageDividers23.Visible = False
        AppMain.BtnSwapStageDividers34.Visible = False
        AppMain.LblShaftDesignTorque.Visible = False
        AppMain.CbShaftTorque1.Visible = False
        AppMain.CbShaftTorque2.Visible = False
        AppMain.CbShaftTorque3.Visible = False
        AppMain.CbShaftTorque4.Visible = False
        AppMain.GbAdditionalNjsMethods.Visible = False
        AppMain.TsCSVfileToCalc.Visible = False
        AppMain.TsCSVfileToExcel.Visible = False
        AppMain.TsSaveCSV.Visible = False
        AppMain.ToolStripSeparator75.Visible = False
        AppMain.TlpAddInfo.Visible = False
        AppMain.ToolStripSeparator67.Visible = False
        AppMain.ToolStripSeparator56.Visible = False
        AppMain.ToolStripSeparator57.Visible = False
        AppMain.ToolStripSeparator58.Visible = False
        AppMain.TgHeatTxfrBtn.Visible = False
        AppMain.ThermalMenuItem.Visible = False
        AppMain.TgThermalBtn.Visible = False
        AppMain.TgMechanical.Visible = False
        AppMain.MechanicalMenuItem.Visible = False
        AppMain.BtnMechanical.Visible = False
        AppMain.LegalNoticesToolStripMenuItem.Visible = False
        AppMain.TsSaveComparison.Visible = False
        AppMain.ToolStripSeparator70.Visible = False
        AppMain.ComparisonCalc.Visible = False
        AppMain.ComparisonExcel.Visible = False
        AppMain.LbBaffleHt1.Visible = False
        AppMain.LbBaffleHt2.Visible = False
        AppMain.LbBaffleHt3.Visible = False
        AppMain.LbBaffleHt4.Visible = False
        AppMain.LbBaffleHeight.Visible = False
        AppMain.TlpDrivesTop.AutoScroll = False
        AppMain.LabelDriveMtngHeight.Visible = False
        AppMain.LbDriveFlange.Visible = False
        AppMain.LbDriveNote.Visible = False
        AppMain.LbNozzleHeight.Visible = False
        AppMain.LbSolubility.Visible = False
        AppMain.CbSolubilityValue.Visible = False
        AppMain.LbSolidsDiffusionC.Visible = False
        AppMain.CbSolidsDiffCvalue.Visible = False
        AppMain.LbDissolvingTimeHMS.Visible = False
        AppMain.LbDissolveTimeUngassed.Visible = False
        AppMain.LbDissolveTimeGassed.Visible = False
        ' A TableLayoutPanel places a control in the row given to SetRow; these calls put the
        ' sparger caption and list into rows 1 and 2.
        AppMain.TlpSolidSuspension.SetRow(AppMain.LabelSpargerStyle, 2)
        AppMain.TlpSolidSuspension.SetRow(AppMain.CB31sparger1, 2)
        AppMain.TlpSolidSuspension.SetRow(AppMain.LblGasSpargerCaption, 1)
        AppMain.TsDrawBearing.Visible = False
        AppMain.ToolStripSeparator48.Visible = False
        ' Point is a structure, so location is reused by value: each assignment to a Location
        ' property copies the current X and Y, and later changes to location do not move controls
        ' already placed.
        Dim location As Point
        location.X = 70
        location.Y = 60
        AppMain.TlpSpargerDesign.Location = location
        AppMain.TsMaterialDrawdown.Visible = False
        AppMain.TsSurfaceVortex.Visible = False
        AppMain.TlpSpargerGeometry.SetRow(AppMain.CB80solidsafety, 13)
        AppMain.TlpSpargerGeometry.SetRow(AppMain.Label374solidsafety, 13)
        ' The quick design form offers only the three impeller systems added here; the list is
        ' cleared first so a repeated call does not duplicate them.
        My.Forms.PanelQuickAgitatorDesign.CbImpellerType.Items.Clear()
        My.Forms.PanelQuickAgitatorDesign.CbImpellerType.Items.Add("All Pitched Blade System")
        My.Forms.PanelQuickAgitatorDesign.CbImpellerType.Items.Add("All Hydrofoil System")
        My.Forms.PanelQuickAgitatorDesign.CbImpellerType.Items.Add("Gas Dispersion System")
        ' TabPages.Remove takes each page out of its tab control without disposing it; the same
        ' page objects stay reachable through AppMain.
        AppMain.TabControlProcess.TabPages.Remove(AppMain.TabMechanical)
        AppMain.TabControlProcess.TabPages.Remove(AppMain.TabDraftTube2)
        AppMain.TabControlProcess.TabPages.Remove(AppMain.TabStages2)
        AppMain.TabControlProcess.TabPages.Remove(AppMain.TabHeat2)
        AppMain.TabControlProcess.TabPages.Remove(AppMain.TabThermal)
        AppMain.TabControlProcess.TabPages.Remove(AppMain.TabParticleSize)
        AppMain.ToolStripMenuItem7.Visible = False
        AppMain.CB348particlediacalc.Visible = False
        AppMain.LbParticleDspec.Visible = False
        AppMain.TlpSolidSuspension.RowStyles(3).Height = 2.0F
        AppMain.TabControlRight.TabPages.Remove(AppMain.TabCompare)
        AppMain.TabControlRight.TabPages.Remove(AppMain.TabHeatTransfer2)
        AppMain.TsmCompare.Visible = False
        AppMain.TableSecondaryLiquid.Visible = False
        AppMain.CKDrivesSet2.Visible = False
        AppMain.CKDrivesSet3.Visible = False
        AppMain.CKDrivesSet4.Visible = False
        AppMain.TB510offcenterdistance1.Visible = False
        AppMain.LabelDriveOCD.Visible = False
        AppMain.HeatTransferToolStripMenuItem.Visible = False
        AppMain.HeatTransferJacketToolStripMenuItem.Visible = False
        AppMain.StageDividersToolStripMenuItem.Visible = False
        AppMain.DraftTubeToolStripMenuItem.Visible = False
        AppMain.CK0045heattransfer.Visible = False
        AppMain.CK003liquiddispersion.Visible = False
        AppMain.TsHelicalRibbon.Visible = False
        AppMain.ToolStripHtrAZ.Visible = False
        AppMain.ToolStripHtrZA.Visible = False
        AppMain.TgHeatTxfrBtn.Visible = False
        AppMain.TgBtnDraftTube.Visible = False
        AppMain.TgStagesBtn.Visible = False
        AppMain.ToolStripSeparator56.Visible = False
        AppMain.ToolStripSeparator57.Visible = False
        AppMain.TlpBlendTimeAdditionProperties.Visible = False
        AppMain.Label269bestcase.Visible = False
        AppMain.Label271bestcaseresult.Visible = False
        AppMain.Label270worstcase.Visible = False
        AppMain.Label272worstcaseresult.Visible = False
        AppMain.Label239.Visible = False
        AppMain.Label240.Visible = False
        AppMain.Label241.Visible = False
        AppMain.Label242.Visible = False
        AppMain.Label264.Visible = False
        AppMain.Label265.Visible = False
        AppMain.LB221.Visible = False
        AppMain.LB223.Visible = False
        AppMain.LB224.Visible = False
        AppMain.LB225.Visible = False
        AppMain.LB226.Visible = False
        AppMain.LB227.Visible = False
        AppMain.LB228.Visible = False
        AppMain.Lb229.Visible = False
        AppMain.LB231.Visible = False
        AppMain.LB233.Visible = False
        AppMain.LB234.Visible = False
        AppMain.LB235.Visible = False
        AppMain.LB236.Visible = False
        AppMain.LB237.Visible = False
        AppMain.LB238.Visible = False
        AppMain.Lb239.Visible = False
        AppMain.LBDrive1Caption.Visible = False
        AppMain.LbLoad1U.Visible = False
        AppMain.LbLoad1G.Visible = False
        AppMain.LBDrive2Caption.Visible = False
        AppMain.LbLoad2U.Visible = False
        AppMain.LbLoad2G.Visible = False
        AppMain.LBDrive3Caption.Visible = False
        AppMain.LbLoad3U.Visible = False
        AppMain.LbLoad3G.Visible = False
        AppMain.LBDrive4Caption.Visible = False
        AppMain.LbLoad4U.Visible = False
        AppMain.LbLoad4G.Visible = False
        AppMain.TlpAddComponents.Visible = False
        ' Baffle styles are reduced to four entries and spargers to two, with each list cleared
        ' first.
        AppMain.CB027bafflestyle1.Items.Clear()
        AppMain.CB027bafflestyle1.Items.Add("None")
        AppMain.CB027bafflestyle1.Items.Add("Standard Flat")
        AppMain.CB027bafflestyle1.Items.Add("Flat - T/10")
        AppMain.CB027bafflestyle1.Items.Add("Flat - T/12")
        AppMain.CB31sparger1.Items.Clear()
        AppMain.CB31sparger1.Items.Add("Pipe Sparger")
        AppMain.CB31sparger1.Items.Add("Ringsparger")
        AppMain.LabelSpargerOCDF.Visible = False
        AppMain.TB45spargerodf1.Visible = False
        AppMain.Label21.Visible = False
        AppMain.TlpCustomCorrelationsKla.Visible = False
        AppMain.GrbCustomCorrelations.Visible = False
        AppMain.LbHenryCoeff.Visible = False
        AppMain.LbTargetOTR.Visible = False
        AppMain.LbMinO2inLiquid.Visible = False
        AppMain.LbReturnCO2O2.Visible = False
        AppMain.LbMTRkgs.Visible = False
        AppMain.Label34.Visible = False
        AppMain.Label36.Visible = False
        AppMain.LbMTRactual.Visible = False
        AppMain.LbMTRcustom.Visible = False
        AppMain.TB511offcenterangle1.Visible = False
        AppMain.TB511offcenterangle2.Visible = False
        AppMain.TB511offcenterangle3.Visible = False
        AppMain.TB511offcenterangle4.Visible = False
        AppMain.LabelDriveOCA.Visible = False
        AppMain.TsFloatingSolids.Visible = False
        AppMain.TsSurfaceVortex.Visible = False
        AppMain.TsGlassLinedSystem.Visible = False
        ' The quick design form is resized, its extra system pictures and radio buttons are
        ' hidden, its two buttons are placed at fixed pixel coordinates and its height is fixed at
        ' 484 pixels.
        CodePanelQuickAgitatorDesign.SizeAgitatorForm()
        My.Forms.PanelQuickAgitatorDesign.BtnShowMoreSystems.Visible = False
        My.Forms.PanelQuickAgitatorDesign.PbQuickA1.Visible = False
        My.Forms.PanelQuickAgitatorDesign.PbQuickA6.Visible = False
        My.Forms.PanelQuickAgitatorDesign.PbQuickA7.Visible = False
        My.Forms.PanelQuickAgitatorDesign.PbQuickA8.Visible = False
        My.Forms.PanelQuickAgitatorDesign.PbQuickA9.Visible = False
        My.Forms.PanelQuickAgitatorDesign.PbQuickA10.Visible = False
        My.Forms.PanelQuickAgitatorDesign.PbQuickMagnetic.Visible = False
        My.Forms.PanelQuickAgitatorDesign.PbQuickSide.Visible = False
        My.Forms.PanelQuickAgitatorDesign.PbQuickRS.Visible = False
        My.Forms.PanelQuickAgitatorDesign.PbQuickCounterFlow.Visible = False
        My.Forms.PanelQuickAgitatorDesign.PbQuickWideHF.Visible = False
        My.Forms.PanelQuickAgitatorDesign.RbQuickA1.Visible = False
        My.Forms.PanelQuickAgitatorDesign.RbQuickA6.Visible = False
        My.Forms.PanelQuickAgitatorDesign.RbQuickA7.Visible = False
        My.Forms.PanelQuickAgitatorDesign.RbQuickA8.Visible = False
        My.Forms.PanelQuickAgitatorDesign.RbQuickA9.Visible = False
        My.Forms.PanelQuickAgitatorDesign.RbQuickA10.Visible = False
        My.Forms.PanelQuickAgitatorDesign.RbQuickMagnetic.Visible = False
        My.Forms.PanelQuickAgitatorDesign.RbQuickSide.Visible = False
        My.Forms.PanelQuickAgitatorDesign.RbQuickRS.Visible = False
        My.Forms.PanelQuickAgitatorDesign.RbQuickCounterflow.Visible = False
        My.Forms.PanelQuickAgitatorDesign.RbQuickWideHF.Visible = False
        location.X = 614
        location.Y = 400
        My.Forms.PanelQuickAgitatorDesign.BtnQadCancel.Location = location
        location.X = 760
        location.Y = 400
        My.Forms.PanelQuickAgitatorDesign.BtnQadDesign.Location = location
        My.Forms.PanelQuickAgitatorDesign.Height = 484
        location.X = 10
        location.Y = 50
        AppMain.GrbGasDispersonInputs.Location = location
        location.X = 10
        location.Y = 380
        AppMain.GrbGasFlowRate.Location = location
        ' Puts the flag back to the value saved on entry.
        AllDataToForms.InputValuesAreBeingSetProgrammatically = previousSetting
    End Sub

    ''' <summary>
    ''' Runs after the licence key check in Main. Hides further controls, sets licence-dependent
    ''' captions and the critical-speed cut-off, fills the shaft-type lists and sets the
    ''' custom-default menu items. It then picks which external-program Send items are visible from
    ''' whether fixed program folders exist, keeping the input flag set throughout and restoring its
    ''' saved value at the end.
    ''' </summary>
    Public Sub DisableUnsupportedFeatures()
        Dim showCustomDefaults As Boolean = False
        Dim previousSetting As Boolean = AllDataToForms.InputValuesAreBeingSetProgrammatically
        AllDataToForms.InputValuesAreBeingSetProgrammatically = True
        AppMain.CkCustomAdjustmentsRequired.Visible = False
        AppMain.LbThrmHeatGenTotal.Visible = False
        AppMain.LbThrmHeatGenTotalValue.Visible = False
        AppMain.CKdriveShaftAuto1.Visible = False
        AppMain.CKdriveShaftAuto2.Visible = False
        AppMain.CKdriveShaftAuto3.Visible = False
        AppMain.CKdriveShaftAuto4.Visible = False
        AppMain.TsWindowTextSize.Visible = False
        ' Only NorleZa licences get captions for ADcap rows 2035 and 2036 and the 0.75
        ' critical-speed cut-off; otherwise the captions are empty.
        If CodePanelLicenseCheck.LicensedToNorleZa() Then
            SquareShaftAllowed = True
            CriticalSpeedWarningCutOff = 0.75
            ADcap(2035, 0) = "Total Axial Flow Rate"
            ADcap(2036, 0) = "Average Axial Velocity"
        Else
            ADcap(2035, 0) = ""
            ADcap(2036, 0) = ""
        End If
        If UCase(CodePanelLicenseCheck.LicensedToCustomer).Contains("DEVELOPER") Then
            SquareShaftAllowed = True
        End If
        SquareShaftAllowed = False
        ' The four shaft-type lists are cleared and refilled, so each ends with exactly Solid and
        ' Hollow.
        If Not SquareShaftAllowed Then
            AppMain.CbShaftType1.Items.Clear()
            AppMain.CbShaftType2.Items.Clear()
            AppMain.CbShaftType3.Items.Clear()
            AppMain.CbShaftType4.Items.Clear()
            AppMain.CbShaftType1.Items.Add("Solid")
            AppMain.CbShaftType1.Items.Add("Hollow")
            AppMain.CbShaftType2.Items.Add("Solid")
            AppMain.CbShaftType2.Items.Add("Hollow")
            AppMain.CbShaftType3.Items.Add("Solid")
            AppMain.CbShaftType3.Items.Add("Hollow")
            AppMain.CbShaftType4.Items.Add("Solid")
            AppMain.CbShaftType4.Items.Add("Hollow")
        End If
        ' And evaluates LicensedToMILATIX even when showCustomDefaults is False. Whenever the
        ' items are hidden they are also unchecked, and CustomizeAllDataDefaultDesign reads those
        ' checks when it picks defaults.
        If showCustomDefaults And CodePanelLicenseCheck.LicensedToMILATIX() Then
            AppMain.TsMilatixDflt.Visible = True
            AppMain.TsCalnezaDflt.Visible = True
            AppMain.TsNorvotixDflt.Visible = True
            AppMain.TsMilatixSeparator.Visible = True
        Else
            AppMain.TsMilatixDflt.Visible = False
            AppMain.TsCalnezaDflt.Visible = False
            AppMain.TsMilatixSeparator.Visible = False
            AppMain.TsNorvotixDflt.Visible = False
            AppMain.TsMilatixDflt.Checked = False
            AppMain.TsCalnezaDflt.Checked = False
            AppMain.TsNorvotixDflt.Checked = False
        End If
        AppMain.TsMixingIntensity.Checked = False
        AppMain.TsMixingIntensity.Visible = False
        AppMain.SendDLExcel2.Visible = True
        AppMain.SendReportExcel2.Visible = True
        ' Exactly one of the two image-editor Send items is visible, depending on whether the
        ' fixed program folder exists.
        If Directory.Exists("C:\Program Files\paint.net") Then
            AppMain.SendPaintNet2.Visible = True
            AppMain.SendPaint2.Visible = False
        Else
            AppMain.SendPaintNet2.Visible = False
            AppMain.SendPaint2.Visible = True
        End If
        ' A second fixed program folder decides whether three more Send items are shown.
        If Directory.Exists("C:\Program Files\LibreOffice\program") Then
            AppMain.SendDLCalc2.Visible = True
            AppMain.SendReportWriter2.Visible = True
            AppMain.SendReportCalc2.Visible = True
            AppMain.TsCSVfileToCalc.Visible = False
            AppMain.ComparisonCalc.Visible = False
        Else
            AppMain.ComparisonCalc.Visible = False
            AppMain.SendDLCalc2.Visible = False
            AppMain.SendReportWriter2.Visible = False
            AppMain.SendReportCalc2.Visible = False
            AppMain.TsCSVfileToCalc.Visible = False
        End If
        AllDataToForms.InputValuesAreBeingSetProgrammatically = previousSetting
    End Sub

    ''' <summary>
    ''' Interpolates along a power law through (X1, Y1) and (X2, Y2): fits a straight line to the
    ''' base-10 logs and evaluates it at log X. Example: X1 = 1, Y1 = 10, X2 = 100, Y2 = 1000 gives
    ''' slope (3 − 1)/(2 − 0) = 1, so X = 10 gives log Y = 1 − 0 + 1 = 2 and the result 100. X
    ''' values outside the range are extrapolated, not clamped.
    ''' </summary>
    Public Function InterpolateLogarithmic(X As Double, X1 As Double, Y1 As Double, X2 As Double, Y2 As Double) As Double
        Dim result As Double
        Try
            ' Equal X values would divide by zero in the slope, so the mean of the two Y values is
            ' returned instead; for example (5, 2) and (5, 4) give 3 for any X.
            If X2 = X1 Then
                result = 0.5 * (Y1 + Y2)
                Return result
            End If
            Dim slope As Double
            ' Zero or negative arguments make Log10 return −Infinity or NaN rather than throw, so
            ' such values pass into the result.
            Dim logX As Double = Math.Log10(X)
            Dim logY As Double
            Dim logX1 As Double = Math.Log10(X1)
            Dim logY1 As Double
            Dim logX2 As Double = Math.Log10(X2)
            logY1 = Math.Log10(Y1)
            slope = (Math.Log10(Y2) - logY1) / (logX2 - logX1)
            ' Point-slope form rearranged: log Y = log Y1 + slope × (log X − log X1).
            logY = logY1 - slope * logX1 + slope * logX
            result = 10 ^ logY
        Catch ex As Exception
            ' Any exception falls back to the mean of Y1 and Y2.
            result = 0.5 * (Y1 + Y2)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Clamps the power-law result to the range spanned by Y1 and Y2, whichever of them is larger.
    ''' Example: points (1, 10) and (100, 1000) at X = 1000 would give 10000, which is clamped to
    ''' 1000; swapping the two points gives the same result.
    ''' </summary>
    Public Function InterpolateLogarithmicLimited(X As Double, X1 As Double, Y1 As Double, X2 As Double, Y2 As Double) As Double
        Dim result As Double = Math.Min(Math.Max(InterpolateLogarithmic(X, X1, Y1, X2, Y2), Math.Min(Y1, Y2)), Math.Max(Y1, Y2))
        Return result
    End Function

    ''' <summary>
    ''' Straight line through (X1, Y1) and (X2, Y2), extrapolating beyond them. Example: (0, 0) and
    ''' (10, 100) give slope 10, so X = 15 gives 0 − 0 + 150 = 150.
    ''' </summary>
    Public Function InterpolateLinear(X As Double, X1 As Double, Y1 As Double, X2 As Double, Y2 As Double) As Double
        Dim result As Double
        Try
            ' Same equal-X rule as the logarithmic version: the mean of the two Y values.
            If X2 = X1 Then
                result = 0.5 * (Y1 + Y2)
                Return result
            End If
            Dim slope As Double = (Y2 - Y1) / (X2 - X1)
            ' Same point-slope form as the logarithmic version, on plain values: Y = Y1 + slope ×
            ' (X − X1).
            result = Y1 - slope * X1 + slope * X
        Catch ex As Exception
            result = 0.5 * (Y1 + Y2)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Example: with (0, 0) and (10, 100), X = 15 gives 150, clamped to 100, and X = −5 gives −50,
    ''' clamped to 0.
    ''' </summary>
    Public Function InterpolateLinearLimited(X As Double, X1 As Double, Y1 As Double, X2 As Double, Y2 As Double) As Double
        Dim result As Double = Math.Min(Math.Max(InterpolateLinear(X, X1, Y1, X2, Y2), Math.Min(Y1, Y2)), Math.Max(Y1, Y2))
        Return result
    End Function

    ''' <summary>
    ''' Linear in Y against log10 of X, so equal ratios of X give equal steps in Y. Example: (1, 0)
    ''' and (100, 2) at X = 10 become log values 0, 2 and 1, giving Y = 1. InterpolateLinear already
    ''' handles equal X values; the Catch here repeats the mean fallback.
    ''' </summary>
    Public Function InterpolateLogXLinearY(X As Double, X1 As Double, Y1 As Double, X2 As Double, Y2 As Double) As Double
        Dim result As Double
        Try
            result = InterpolateLinear(Math.Log10(X), Math.Log10(X1), Y1, Math.Log10(X2), Y2)
        Catch ex As Exception
            result = 0.5 * (Y1 + Y2)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Returns the magnitude by negating negative input, so −2.5 gives 2.5. A NaN input comes back
    ''' as NaN because the comparison is False.
    ''' </summary>
    Public Function AbsVal(xx As Double) As Double
        Dim result As Double
        If xx < 0 Then
            result = -xx
        Else
            result = xx
        End If
        Return result
    End Function

    ''' <summary>
    ''' Records the failure in the shared WasError flag and shows a modal, generic message. It
    ''' neither logs details nor stops the caller, which continues after OK.
    ''' </summary>
    Public Sub ErrorHappened()
        WasError = True
        MessageBox.Show("An internal error occurred", "Internal Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    ''' <summary>
    ''' Fills the standard drive tables. In each array element 0 holds the highest used index rather
    ''' than a value (44 speeds, 31 horsepower ratings, 32 kW ratings, 18 shaft sizes), and elements
    ''' 1 upward ascend, so a loop from 1 to the value in element 0 visits every entry.
    ''' </summary>
    Public Sub FillDriveStandardInformation()
        StandardSpeedsRPM(0) = 44
        StandardSpeedsRPM(1) = 1
        StandardSpeedsRPM(2) = 1.2
        StandardSpeedsRPM(3) = 1.5
        StandardSpeedsRPM(4) = 1.8
        StandardSpeedsRPM(5) = 2.2
        StandardSpeedsRPM(6) = 2.7
        StandardSpeedsRPM(7) = 3.2
        StandardSpeedsRPM(8) = 4
        StandardSpeedsRPM(9) = 5
        StandardSpeedsRPM(10) = 6
        StandardSpeedsRPM(11) = 7.5
        StandardSpeedsRPM(12) = 9
        StandardSpeedsRPM(13) = 11
        StandardSpeedsRPM(14) = 13.5
        StandardSpeedsRPM(15) = 16.5
        StandardSpeedsRPM(16) = 20
        StandardSpeedsRPM(17) = 25
        StandardSpeedsRPM(18) = 30
        StandardSpeedsRPM(19) = 37
        StandardSpeedsRPM(20) = 45
        StandardSpeedsRPM(21) = 56
        StandardSpeedsRPM(22) = 68
        StandardSpeedsRPM(23) = 84
        StandardSpeedsRPM(24) = 100
        StandardSpeedsRPM(25) = 115
        StandardSpeedsRPM(26) = 125
        StandardSpeedsRPM(27) = 155
        StandardSpeedsRPM(28) = 172
        StandardSpeedsRPM(29) = 190
        StandardSpeedsRPM(30) = 204
        StandardSpeedsRPM(31) = 230
        StandardSpeedsRPM(32) = 280
        StandardSpeedsRPM(33) = 305
        StandardSpeedsRPM(34) = 344
        StandardSpeedsRPM(35) = 350
        StandardSpeedsRPM(36) = 360
        StandardSpeedsRPM(37) = 420
        StandardSpeedsRPM(38) = 480
        StandardSpeedsRPM(39) = 600
        StandardSpeedsRPM(40) = 720
        StandardSpeedsRPM(41) = 840
        StandardSpeedsRPM(42) = 960
        StandardSpeedsRPM(43) = 1170
        StandardSpeedsRPM(44) = 1750
        StandardMotorHP(0) = 31
        StandardMotorHP(1) = 0.25
        StandardMotorHP(2) = 0.5
        StandardMotorHP(3) = 0.75
        StandardMotorHP(4) = 1
        StandardMotorHP(5) = 1.5
        StandardMotorHP(6) = 2
        StandardMotorHP(7) = 3
        StandardMotorHP(8) = 5
        StandardMotorHP(9) = 7.5
        StandardMotorHP(10) = 10
        StandardMotorHP(11) = 15
        StandardMotorHP(12) = 20
        StandardMotorHP(13) = 25
        StandardMotorHP(14) = 30
        StandardMotorHP(15) = 40
        StandardMotorHP(16) = 50
        StandardMotorHP(17) = 60
        StandardMotorHP(18) = 75
        StandardMotorHP(19) = 100
        StandardMotorHP(20) = 125
        StandardMotorHP(21) = 150
        StandardMotorHP(22) = 200
        StandardMotorHP(23) = 250
        StandardMotorHP(24) = 300
        StandardMotorHP(25) = 350
        StandardMotorHP(26) = 400
        StandardMotorHP(27) = 450
        StandardMotorHP(28) = 500
        StandardMotorHP(29) = 600
        StandardMotorHP(30) = 750
        StandardMotorHP(31) = 1000
        ' Shaft sizes in inches, whole and half inches from 1.5 to 10.
        StandardShaftDiameterInch(0) = 18
        StandardShaftDiameterInch(1) = 1.5
        StandardShaftDiameterInch(2) = 2
        StandardShaftDiameterInch(3) = 2.5
        StandardShaftDiameterInch(4) = 3
        StandardShaftDiameterInch(5) = 3.5
        StandardShaftDiameterInch(6) = 4
        StandardShaftDiameterInch(7) = 4.5
        StandardShaftDiameterInch(8) = 5
        StandardShaftDiameterInch(9) = 5.5
        StandardShaftDiameterInch(10) = 6
        StandardShaftDiameterInch(11) = 6.5
        StandardShaftDiameterInch(12) = 7
        StandardShaftDiameterInch(13) = 7.5
        StandardShaftDiameterInch(14) = 8
        StandardShaftDiameterInch(15) = 8.5
        StandardShaftDiameterInch(16) = 9
        StandardShaftDiameterInch(17) = 9.5
        StandardShaftDiameterInch(18) = 10
        ' Speeds in revolutions per second. Entries such as index 24 (100 RPM, 1.667) and index 44
        ' (1750 RPM, 29.17) are the RPM value at the same index divided by 60.
        StandardSpeedsRPS(0) = 44
        StandardSpeedsRPS(1) = 0.0167
        StandardSpeedsRPS(2) = 0.02
        StandardSpeedsRPS(3) = 0.025
        StandardSpeedsRPS(4) = 0.03
        StandardSpeedsRPS(5) = 0.0333
        StandardSpeedsRPS(6) = 0.0367
        StandardSpeedsRPS(7) = 0.045
        StandardSpeedsRPS(8) = 0.0667
        StandardSpeedsRPS(9) = 0.0833
        StandardSpeedsRPS(10) = 0.1
        StandardSpeedsRPS(11) = 0.125
        StandardSpeedsRPS(12) = 0.15
        StandardSpeedsRPS(13) = 0.183
        StandardSpeedsRPS(14) = 0.225
        StandardSpeedsRPS(15) = 0.275
        StandardSpeedsRPS(16) = 0.333
        StandardSpeedsRPS(17) = 0.417
        StandardSpeedsRPS(18) = 0.5
        StandardSpeedsRPS(19) = 0.617
        StandardSpeedsRPS(20) = 0.75
        StandardSpeedsRPS(21) = 0.933
        StandardSpeedsRPS(22) = 1.133
        StandardSpeedsRPS(23) = 1.4
        StandardSpeedsRPS(24) = 1.667
        StandardSpeedsRPS(25) = 1.917
        StandardSpeedsRPS(26) = 2.083
        StandardSpeedsRPS(27) = 2.583
        StandardSpeedsRPS(28) = 2.867
        StandardSpeedsRPS(29) = 3.167
        StandardSpeedsRPS(30) = 3.4
        StandardSpeedsRPS(31) = 3.833
        StandardSpeedsRPS(32) = 4.667
        StandardSpeedsRPS(33) = 5.083
        StandardSpeedsRPS(34) = 5.733
        StandardSpeedsRPS(35) = 5.833
        StandardSpeedsRPS(36) = 6
        StandardSpeedsRPS(37) = 7
        StandardSpeedsRPS(38) = 8
        StandardSpeedsRPS(39) = 10
        StandardSpeedsRPS(40) = 12
        StandardSpeedsRPS(41) = 14
        StandardSpeedsRPS(42) = 16
        StandardSpeedsRPS(43) = 19.5
        StandardSpeedsRPS(44) = 29.17
        ' 32 kW ratings, one more than the horsepower list, so an index here does not match the
        ' same index in StandardMotorHP.
        StandardMotorKW(0) = 32
        StandardMotorKW(1) = 0.25
        StandardMotorKW(2) = 0.37
        StandardMotorKW(3) = 0.5
        StandardMotorKW(4) = 0.75
        StandardMotorKW(5) = 1.1
        StandardMotorKW(6) = 1.5
        StandardMotorKW(7) = 2.2
        StandardMotorKW(8) = 3
        StandardMotorKW(9) = 4
        StandardMotorKW(10) = 5.5
        StandardMotorKW(11) = 7.5
        StandardMotorKW(12) = 11
        StandardMotorKW(13) = 15
        StandardMotorKW(14) = 19
        StandardMotorKW(15) = 22
        StandardMotorKW(16) = 30
        StandardMotorKW(17) = 37
        StandardMotorKW(18) = 45
        StandardMotorKW(19) = 60
        StandardMotorKW(20) = 75
        StandardMotorKW(21) = 93
        StandardMotorKW(22) = 112
        StandardMotorKW(23) = 149
        StandardMotorKW(24) = 186
        StandardMotorKW(25) = 224
        StandardMotorKW(26) = 261
        StandardMotorKW(27) = 298
        StandardMotorKW(28) = 336
        StandardMotorKW(29) = 373
        StandardMotorKW(30) = 447
        StandardMotorKW(31) = 559
        StandardMotorKW(32) = 746
        ' Each entry is the inch entry at the same index times 0.0254; for example 2.5 in gives
        ' 0.0635 m.
        StandardShaftDiameterMeter(0) = 18
        StandardShaftDiameterMeter(1) = 0.0381
        StandardShaftDiameterMeter(2) = 0.0508
        StandardShaftDiameterMeter(3) = 0.0635
        StandardShaftDiameterMeter(4) = 0.0762
        StandardShaftDiameterMeter(5) = 0.0889
        StandardShaftDiameterMeter(6) = 0.1016
        StandardShaftDiameterMeter(7) = 0.1143
        StandardShaftDiameterMeter(8) = 0.127
        StandardShaftDiameterMeter(9) = 0.1397
        StandardShaftDiameterMeter(10) = 0.1524
        StandardShaftDiameterMeter(11) = 0.1651
        StandardShaftDiameterMeter(12) = 0.1778
        StandardShaftDiameterMeter(13) = 0.1905
        StandardShaftDiameterMeter(14) = 0.2032
        StandardShaftDiameterMeter(15) = 0.2159
        StandardShaftDiameterMeter(16) = 0.2286
        StandardShaftDiameterMeter(17) = 0.2413
        StandardShaftDiameterMeter(18) = 0.254
    End Sub

    ''' <summary>
    ''' Selection-sorts the design columns DsgnStart to DsgnLast in place by the numeric value in
    ''' row IndexToSort. A positive index sorts ascending; a negative one sorts descending by row
    ''' |IndexToSort|. Each pass finds the smallest remaining value, or the largest via the sign
    ''' factor, and swaps whole columns so every row of a design moves together. Afterwards the
    ''' first design becomes active and everything is recalculated and redrawn.
    ''' </summary>
    Public Sub SortAllData(IndexToSort As Integer)
        Dim position, lastDesign, minIndex, pass As Integer
        Dim minValue As Double
        Dim direction, row, candidate, slot As Integer
        Dim compDesigns(4) As Integer
        AppMain.Cursor = Cursors.WaitCursor
        ' The undo snapshot is written before any column moves.
        InterfaceUndoRedo.UndoWriteFile()
        ' Project info lives in column DsgnStart only. It is saved here and written back after the
        ' swaps, so it stays in the first column instead of travelling with the design that held
        ' it.
        BackupProjectInfo()
        ' Rows 1563 to 1566 of the active design hold the four comparison-table picks as text;
        ' CompTableDesignNr turns each into a column number so the picks can be followed through
        ' the swaps.
        For slot = 1 To 4
            compDesigns(slot) = CodeTabCompare.CompTableDesignNr(AllData(1562 + slot, DsgnActive))
        Next
        position = DsgnStart
        lastDesign = DsgnLast
        ' Zero takes the Else branch, so row 0 is sorted descending.
        If IndexToSort > 0 Then
            direction = 1
        Else
            direction = -1
            IndexToSort = Math.Abs(IndexToSort)
        End If
        ' Example with direction −1 and values 5, 9, 7: they compare as −5, −9, −7, and −9 is
        ' smallest, so 9 moves first to give 9, 5, 7; the next pass compares −5 with −7 and gives
        ' 9, 7, 5.
        For pass = DsgnStart To DsgnLast - 1
            minIndex = position
            minValue = InterfaceStringFunctions.ConvertDbl(AllData(IndexToSort, position))
            For candidate = position + 1 To lastDesign
                ' minValue keeps the raw value and is multiplied by direction on each comparison.
                ' Strict less-than keeps the earlier column among equal values.
                If direction * InterfaceStringFunctions.ConvertDbl(AllData(IndexToSort, candidate)) < direction * minValue Then
                    minValue = InterfaceStringFunctions.ConvertDbl(AllData(IndexToSort, candidate))
                    minIndex = candidate
                End If
            Next
            ' Column DsgnScratch (2) is the swap buffer, and anything stored there before is
            ' overwritten.
            If minIndex > position Then
                For row = 0 To AllDataMaxRows
                    AllData(row, 2) = AllData(row, position)
                    AllData(row, position) = AllData(row, minIndex)
                    AllData(row, minIndex) = AllData(row, 2)
                Next
                ' Keeps each comparison pick on the same design after a swap: a pick on minIndex
                ' moves to position, and one on position moves to minIndex.
                For slot = 1 To 4
                    If compDesigns(slot) = minIndex Then
                        compDesigns(slot) = position
                    ElseIf compDesigns(slot) = position Then
                        compDesigns(slot) = minIndex
                    End If
                Next
            End If
            position = position + 1
        Next
        RestoreProjectInfo()
        DsgnActive = DsgnStart
        ' Writes the updated picks into every design column as "Design n" with n = column + 1 −
        ' DsgnStart; a pick now in column 8 becomes "Design 3".
        For row = DsgnStart To DsgnLast
            For slot = 1 To 4
                AllData(1562 + slot, row) = "Design " & CStr(compDesigns(slot) + 1 - DsgnStart)
            Next
        Next
        CodeTabCompare.CompSetSelections()
        CodeTabCompare.FillDropDownListsCompTable()
        CodeTabCompare.SetCompButtonCaptions()
        ' Forms are filled before and after recalculation, and the second fill shows the new
        ' results.
        AllDataToForms.FillFormsFromAllData(DsgnActive)
        CalcAll.CalculateAll(DsgnActive)
        DesignList.CalculateAndLVupdate()
        AllDataToForms.FillFormsFromAllData(DsgnActive)
        CodeTabDrawing.DrawTankSketch(DsgnActive, 0)
        AppMain.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same column selection sort, project-info handling and comparison-pick tracking as
    ''' SortAllData, but row IndexToSort is compared as text with String.Compare, which is
    ''' culture-sensitive and here uses the en-US culture set in Main.
    ''' </summary>
    Public Sub SortAllDataString(IndexToSort As Integer)
        Dim position, lastDesign, minIndex, pass As Integer
        Dim minValue As String
        Dim direction, row, candidate, slot As Integer
        Dim compDesigns(4) As Integer
        AppMain.Cursor = Cursors.WaitCursor
        InterfaceUndoRedo.UndoWriteFile()
        BackupProjectInfo()
        For slot = 1 To 4
            compDesigns(slot) = CodeTabCompare.CompTableDesignNr(AllData(1562 + slot, DsgnActive))
        Next
        position = DsgnStart
        lastDesign = DsgnLast
        If IndexToSort > 0 Then
            direction = 1
        Else
            direction = -1
            IndexToSort = Math.Abs(IndexToSort)
        End If
        For pass = DsgnStart To DsgnLast - 1
            minIndex = position
            minValue = AllData(IndexToSort, position)
            For candidate = position + 1 To lastDesign
                ' A candidate replaces the pick when String.Compare(current pick, candidate)
                ' equals direction. With 1 that means the current pick sorts after the candidate,
                ' giving ascending order; with −1 it sorts before it, giving descending order.
                ' Equal strings return 0 and never replace the pick.
                If String.Compare(minValue, AllData(IndexToSort, candidate)) = direction Then
                    minValue = AllData(IndexToSort, candidate)
                    minIndex = candidate
                End If
            Next
            If minIndex > position Then
                For row = 0 To AllDataMaxRows
                    AllData(row, 2) = AllData(row, position)
                    AllData(row, position) = AllData(row, minIndex)
                    AllData(row, minIndex) = AllData(row, 2)
                Next
                For slot = 1 To 4
                    If compDesigns(slot) = minIndex Then
                        compDesigns(slot) = position
                    ElseIf compDesigns(slot) = position Then
                        compDesigns(slot) = minIndex
                    End If
                Next
            End If
            position = position + 1
        Next
        RestoreProjectInfo()
        DsgnActive = DsgnStart
        For row = DsgnStart To DsgnLast
            For slot = 1 To 4
                AllData(1562 + slot, row) = "Design " & CStr(compDesigns(slot) + 1 - DsgnStart)
            Next
        Next
        CodeTabCompare.CompSetSelections()
        CodeTabCompare.FillDropDownListsCompTable()
        CodeTabCompare.SetCompButtonCaptions()
        AllDataToForms.FillFormsFromAllData(DsgnActive)
        CalcAll.CalculateAll(DsgnActive)
        DesignList.CalculateAndLVupdate()
        AllDataToForms.FillFormsFromAllData(DsgnActive)
        CodeTabDrawing.DrawTankSketch(DsgnActive, 0)
        AppMain.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the licence text and the legal-notices text, with paragraphs separated by a blank
    ''' line (two CrLf), and writes them into the licensing and legal-notices forms. AppStarting
    ''' calls it before Main's CheckLicenseAcceptance can show the licensing form, so the text is in
    ''' place when it appears.
    ''' </summary>
    Public Sub SetLicensingText()
        Dim text As String = "DISCLAIMER OF WARRANTY"
        text &= vbCrLf & vbCrLf
        text &= "THIS SOFTWARE Is PROVIDED ""AS Is"" And ANY EXPRESS Or IMPLIED WARRANTIES, INCLUDING, BUT NOT LIMITED TO, THE IMPLIED WARRANTIES OF MERCHANTABILITY And FITNESS FOR A PARTICULAR PURPOSE ARE DISCLAIMED. IN NO EVENT SHALL LICENSOR And IT'S CONTRIBUTORS BE LIABLE FOR ANY DIRECT, INDIRECT, INCIDENTAL, SPECIAL, EXEMPLARY, OR CONSEQUENTIAL DAMAGES (INCLUDING, BUT NOT LIMITED TO, PROCUREMENT OF SUBSTITUTE GOODS OR SERVICES; LOSS OF USE, DATA, OR PROFITS; OR BUSINESS INTERRUPTION) HOWEVER CAUSED AND ON ANY THEORY OF LIABILITY, WHETHER IN CONTRACT, STRICT LIABILITY, OR TORT (INCLUDING NEGLIGENCE OR OTHERWISE) ARISING IN ANY WAY OUT OF THE USE OF THIS SOFTWARE, EVEN IF ADVISED OF THE POSSIBILITY OF SUCH DAMAGE. "
        text &= "IN NO EVENT WILL LICENSOR’S AND IT'S CONTRIBUTORS' AGGREGATE LIABILITY TO LICENSEE EXCEED THE GREATER OF $1,000 OR THE TOTAL OF LICENSE FEES PAID BY LICENSEE TO LICENSOR DURING THE PRECEDING TWELVE MONTHS."
        text &= vbCrLf & vbCrLf
        text &= "LICENSE"
        text &= vbCrLf & vbCrLf
        text &= "Licensor is not conveying to Licensee any title, ownership, copyright or any other intellectual property rights in or related to this Software."
        text &= vbCrLf & vbCrLf
        text &= "This Software License is free for personal, educational, and academic use."
        text &= vbCrLf & vbCrLf
        text &= "RESTRICTIONS ON USE"
        text &= vbCrLf & vbCrLf
        text &= "Commercial use is not allowed."
        text &= vbCrLf & vbCrLf
        text &= "This Software is not allowed to be decompiled, disassembled, reverse engineered or otherwise modified."
        My.Forms.PanelLicensing.LicenseText.Text = text
        text = "TRADEMARKS"
        text &= vbCrLf & vbCrLf
        text &= "Chemineer™ is a trademark of NOV Inc. "
        text &= vbCrLf & vbCrLf
        text &= "Ekato™ is a trademark of Ekato Holding GmbH."
        text &= vbCrLf & vbCrLf
        text &= "Lightnin™ is a trademark of SPX Flow, Inc."
        text &= vbCrLf & vbCrLf
        text &= "Sumitomo™ is a trademark of Sumitomo Heavy Industries, Ltd. "
        text &= vbCrLf & vbCrLf
        text &= "FenviNo is neither affiliated with nor endorsed by any of these companies. Performance information reported by FenviNo for their products is approximate and may differ considerably from the manufacturer's information. The manufacturer's recommendations regarding the usage of their products should be followed."
        text &= vbCrLf & vbCrLf
        text &= "  "
        My.Forms.PanelLegalNotices.LegalNoticesText.Text = text
    End Sub

    ''' <summary>
    ''' Sets the top-level menu captions in upper or proper case. During startup the ~menupropercase
    ''' marker decides and sets the two mutually exclusive checks; after startup the routine
    ''' reapplies whatever TsMenuUpperCase shows.
    ''' </summary>
    Public Sub SetMenuBarCase()
        If Starting Then
            If File.Exists(PathMenuProperCase) Then
                AppMain.TsMenuUpperCase.Checked = False
                AppMain.TsMenuProperCase.Checked = True
            Else
                AppMain.TsMenuUpperCase.Checked = True
                AppMain.TsMenuProperCase.Checked = False
            End If
        End If
        If AppMain.TsMenuUpperCase.Checked Then
            AppMain.FileToolStripMenuItem.Text = "FILE"
            AppMain.SendToolStripMenuItem.Text = "SEND"
            AppMain.EditToolStripMenuItem.Text = "EDIT"
            AppMain.ProcessToolStripMenuItem.Text = "PROCESS"
            AppMain.DesignToolStripMenuItem.Text = "DESIGN"
            AppMain.PerformanceToolStripMenuItem.Text = "PERFORMANCE"
            AppMain.TsCreate.Text = "CREATE"
            AppMain.ToolsToolStripMenuItem.Text = "TOOLS"
            AppMain.SETTINGSToolStripMenuItem.Text = "SETTINGS"
            AppMain.WindowToolStripMenuItem.Text = "WINDOW"
            AppMain.HelpToolStripMenuItem.Text = "HELP"
            Return
        End If
        AppMain.FileToolStripMenuItem.Text = "File"
        AppMain.SendToolStripMenuItem.Text = "Send"
        AppMain.EditToolStripMenuItem.Text = "Edit"
        AppMain.ProcessToolStripMenuItem.Text = "Process"
        AppMain.DesignToolStripMenuItem.Text = "Design"
        AppMain.PerformanceToolStripMenuItem.Text = "Performance"
        AppMain.TsCreate.Text = "Create"
        AppMain.ToolsToolStripMenuItem.Text = "Tools"
        AppMain.SETTINGSToolStripMenuItem.Text = "Settings"
        AppMain.WindowToolStripMenuItem.Text = "Window"
        AppMain.HelpToolStripMenuItem.Text = "Help"
    End Sub

    ''' <summary>
    ''' Only at startup: the marker at PathConfirmClose unchecks TsConfirmOverwrite and its absence
    ''' checks it. After startup the check is left as it is.
    ''' </summary>
    Public Sub SetFileOverwrite()
        If Starting Then
            If File.Exists(PathConfirmClose) Then
                AppMain.TsConfirmOverwrite.Checked = False
                Return
            End If
            AppMain.TsConfirmOverwrite.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' At startup the menu check follows the ~restorelastsession marker. LastSession.fenvino is
    ''' opened only when that check is on and the file exists.
    ''' </summary>
    Public Sub RestoreLastSession()
        If Starting Then
            If File.Exists(PathRestoreLastSession) Then
                AppMain.TsRestoreLastSession.Checked = True
            Else
                AppMain.TsRestoreLastSession.Checked = False
            End If
        End If
        If AppMain.TsRestoreLastSession.Checked AndAlso File.Exists(PathKmFileLastSession) Then
            FileManagement.KMFileOpen(False, PathKmFileLastSession)
            ' Row 0 of the first design column, as loaded from the file, becomes the active file
            ' name shown in the status bar.
            ActiveFileName = AllData(0, DsgnStart)
            FileManagement.StatusBarFileName()
        End If
    End Sub

    ''' <summary>
    ''' Items are appended to both material lists; a NorleZa licence gets different labels.
    ''' </summary>
    Public Sub AddWettedPartsMaterialDuplex()
        If CodePanelLicenseCheck.LicensedToNorleZa() Then
            AppMain.CbWettedPartsVesselTab.Items.Add("DUPLEX (1.4470)")
            AppMain.CbWettedPartsVesselTab.Items.Add("SUPERDUPLEX (1.4469)")
            AppMain.CB008wettedmaterial.Items.Add("DUPLEX (1.4470)")
            AppMain.CB008wettedmaterial.Items.Add("SUPERDUPLEX (1.4469)")
            Return
        End If
        AppMain.CbWettedPartsVesselTab.Items.Add("Duplex (SAF2205)")
        AppMain.CbWettedPartsVesselTab.Items.Add("Super Duplex (SAF2507)")
        AppMain.CB008wettedmaterial.Items.Add("Duplex (SAF2205)")
        AppMain.CB008wettedmaterial.Items.Add("Super Duplex (SAF2507)")
    End Sub

    ''' <summary>
    ''' Overwrites the impeller defaults in column DI, which is column 0 at startup. Eight row
    ''' blocks start at 214, 232, 250, 268 and 657, 675, 693, 711, 18 rows apart within each group,
    ''' and each gets a name at +0, a type at +1, the text 3 at +2 and Down at +3. The first
    ''' matching branch wins: LicensedToNorleZa, then LicensedToObsatix, then three branches that
    ''' also need their menu item checked, otherwise generic values.
    ''' </summary>
    Public Sub CustomizeAllDataDefaultDesign(DI As Integer)
        If CodePanelLicenseCheck.LicensedToNorleZa() Then
            AllData(214, DI) = "NORLEZA"
            AllData(215, DI) = "HURRICANE"
            AllData(232, DI) = "NORLEZA"
            AllData(233, DI) = "HURRICANE"
            AllData(250, DI) = "NORLEZA"
            AllData(251, DI) = "HURRICANE"
            AllData(268, DI) = "NORLEZA"
            AllData(269, DI) = "HURRICANE"
            AllData(657, DI) = "NORLEZA"
            AllData(658, DI) = "HURRICANE"
            AllData(675, DI) = "NORLEZA"
            AllData(676, DI) = "HURRICANE"
            AllData(693, DI) = "NORLEZA"
            AllData(694, DI) = "HURRICANE"
            AllData(711, DI) = "NORLEZA"
            AllData(712, DI) = "HURRICANE"
            AllData(235, DI) = "Down"
            AllData(253, DI) = "Down"
            AllData(271, DI) = "Down"
            AllData(660, DI) = "Down"
            AllData(678, DI) = "Down"
            AllData(696, DI) = "Down"
            AllData(714, DI) = "Down"
            AllData(217, DI) = "Down"
            AllData(235, DI) = "Down"
            AllData(253, DI) = "Down"
            AllData(271, DI) = "Down"
            AllData(660, DI) = "Down"
            AllData(678, DI) = "Down"
            AllData(696, DI) = "Down"
            AllData(714, DI) = "Down"
            AllData(216, DI) = CStr(3)
            AllData(234, DI) = CStr(3)
            AllData(252, DI) = CStr(3)
            AllData(270, DI) = CStr(3)
            AllData(659, DI) = CStr(3)
            AllData(677, DI) = CStr(3)
            AllData(695, DI) = CStr(3)
            AllData(713, DI) = CStr(3)
            Return
        End If
        If CodePanelLicenseCheck.LicensedToObsatix() Then
            AllData(214, DI) = "Obsatix"
            AllData(215, DI) = "AGX-AE339"
            AllData(232, DI) = "Obsatix"
            AllData(233, DI) = "AGX-AE339"
            AllData(250, DI) = "Obsatix"
            AllData(251, DI) = "AGX-AE339"
            AllData(268, DI) = "Obsatix"
            AllData(269, DI) = "AGX-AE339"
            AllData(657, DI) = "Obsatix"
            AllData(658, DI) = "AGX-AE339"
            AllData(675, DI) = "Obsatix"
            AllData(676, DI) = "AGX-AE339"
            AllData(693, DI) = "Obsatix"
            AllData(694, DI) = "AGX-AE339"
            AllData(711, DI) = "Obsatix"
            AllData(712, DI) = "AGX-AE339"
            AllData(217, DI) = "Down"
            AllData(235, DI) = "Down"
            AllData(253, DI) = "Down"
            AllData(271, DI) = "Down"
            AllData(660, DI) = "Down"
            AllData(678, DI) = "Down"
            AllData(696, DI) = "Down"
            AllData(714, DI) = "Down"
            AllData(216, DI) = CStr(3)
            AllData(234, DI) = CStr(3)
            AllData(252, DI) = CStr(3)
            AllData(270, DI) = CStr(3)
            AllData(659, DI) = CStr(3)
            AllData(677, DI) = CStr(3)
            AllData(695, DI) = CStr(3)
            AllData(713, DI) = CStr(3)
            Return
        End If
        ' And evaluates the licence call even when the menu item is unchecked; both must be True
        ' for this branch.
        If CodePanelLicenseCheck.LicensedToMILATIX() And AppMain.TsMilatixDflt.Checked Then
            AllData(214, DI) = "Milatix"
            AllData(215, DI) = "Turbofoil"
            AllData(232, DI) = "Milatix"
            AllData(233, DI) = "Turbofoil"
            AllData(250, DI) = "Milatix"
            AllData(251, DI) = "Turbofoil"
            AllData(268, DI) = "Milatix"
            AllData(269, DI) = "Turbofoil"
            AllData(657, DI) = "Milatix"
            AllData(658, DI) = "Turbofoil"
            AllData(675, DI) = "Milatix"
            AllData(676, DI) = "Turbofoil"
            AllData(693, DI) = "Milatix"
            AllData(694, DI) = "Turbofoil"
            AllData(711, DI) = "Milatix"
            AllData(712, DI) = "Turbofoil"
            AllData(217, DI) = "Down"
            AllData(235, DI) = "Down"
            AllData(253, DI) = "Down"
            AllData(271, DI) = "Down"
            AllData(660, DI) = "Down"
            AllData(678, DI) = "Down"
            AllData(696, DI) = "Down"
            AllData(714, DI) = "Down"
            AllData(216, DI) = CStr(3)
            AllData(234, DI) = CStr(3)
            AllData(252, DI) = CStr(3)
            AllData(270, DI) = CStr(3)
            AllData(659, DI) = CStr(3)
            AllData(677, DI) = CStr(3)
            AllData(695, DI) = CStr(3)
            AllData(713, DI) = CStr(3)
            Return
        End If
        If CodePanelLicenseCheck.LicensedToCALNEZA() And AppMain.TsCalnezaDflt.Checked Then
            AllData(214, DI) = "Calneza"
            AllData(215, DI) = "TTS Propeller"
            AllData(232, DI) = "Calneza"
            AllData(233, DI) = "TTS Propeller"
            AllData(250, DI) = "Calneza"
            AllData(251, DI) = "TTS Propeller"
            AllData(268, DI) = "Calneza"
            AllData(269, DI) = "TTS Propeller"
            AllData(657, DI) = "Calneza"
            AllData(658, DI) = "TTS Propeller"
            AllData(675, DI) = "Calneza"
            AllData(676, DI) = "TTS Propeller"
            AllData(693, DI) = "Calneza"
            AllData(694, DI) = "TTS Propeller"
            AllData(711, DI) = "Calneza"
            AllData(712, DI) = "TTS Propeller"
            AllData(217, DI) = "Down"
            AllData(235, DI) = "Down"
            AllData(253, DI) = "Down"
            AllData(271, DI) = "Down"
            AllData(660, DI) = "Down"
            AllData(678, DI) = "Down"
            AllData(696, DI) = "Down"
            AllData(714, DI) = "Down"
            AllData(216, DI) = CStr(3)
            AllData(234, DI) = CStr(3)
            AllData(252, DI) = CStr(3)
            AllData(270, DI) = CStr(3)
            AllData(659, DI) = CStr(3)
            AllData(677, DI) = CStr(3)
            AllData(695, DI) = CStr(3)
            AllData(713, DI) = CStr(3)
            Return
        End If
        If CodePanelLicenseCheck.LicensedToNORVOTIX() And AppMain.TsNorvotixDflt.Checked Then
            AllData(214, DI) = "Norvotix"
            AllData(215, DI) = "MF3 Hydrofoil"
            AllData(232, DI) = "Norvotix"
            AllData(233, DI) = "MF3 Hydrofoil"
            AllData(250, DI) = "Norvotix"
            AllData(251, DI) = "MF3 Hydrofoil"
            AllData(268, DI) = "Norvotix"
            AllData(269, DI) = "MF3 Hydrofoil"
            AllData(657, DI) = "Norvotix"
            AllData(658, DI) = "MF3 Hydrofoil"
            AllData(675, DI) = "Norvotix"
            AllData(676, DI) = "MF3 Hydrofoil"
            AllData(693, DI) = "Norvotix"
            AllData(694, DI) = "MF3 Hydrofoil"
            AllData(711, DI) = "Norvotix"
            AllData(712, DI) = "MF3 Hydrofoil"
            AllData(217, DI) = "Down"
            AllData(235, DI) = "Down"
            AllData(253, DI) = "Down"
            AllData(271, DI) = "Down"
            AllData(660, DI) = "Down"
            AllData(678, DI) = "Down"
            AllData(696, DI) = "Down"
            AllData(714, DI) = "Down"
            AllData(216, DI) = CStr(3)
            AllData(234, DI) = CStr(3)
            AllData(252, DI) = CStr(3)
            AllData(270, DI) = CStr(3)
            AllData(659, DI) = CStr(3)
            AllData(677, DI) = CStr(3)
            AllData(695, DI) = CStr(3)
            AllData(713, DI) = CStr(3)
            Return
        End If
        ' No licence branch matched, so all eight blocks get the generic names with Down and 3.
        AllData(214, DI) = "General"
        AllData(215, DI) = "HFoil-Narrow"
        AllData(232, DI) = "General"
        AllData(233, DI) = "HFoil-Narrow"
        AllData(250, DI) = "General"
        AllData(251, DI) = "HFoil-Narrow"
        AllData(268, DI) = "General"
        AllData(269, DI) = "HFoil-Narrow"
        AllData(657, DI) = "General"
        AllData(658, DI) = "HFoil-Narrow"
        AllData(675, DI) = "General"
        AllData(676, DI) = "HFoil-Narrow"
        AllData(693, DI) = "General"
        AllData(694, DI) = "HFoil-Narrow"
        AllData(711, DI) = "General"
        AllData(712, DI) = "HFoil-Narrow"
        AllData(217, DI) = "Down"
        AllData(235, DI) = "Down"
        AllData(253, DI) = "Down"
        AllData(271, DI) = "Down"
        AllData(660, DI) = "Down"
        AllData(678, DI) = "Down"
        AllData(696, DI) = "Down"
        AllData(714, DI) = "Down"
        AllData(216, DI) = CStr(3)
        AllData(234, DI) = CStr(3)
        AllData(252, DI) = CStr(3)
        AllData(270, DI) = CStr(3)
        AllData(659, DI) = CStr(3)
        AllData(677, DI) = CStr(3)
        AllData(695, DI) = CStr(3)
        AllData(713, DI) = CStr(3)
    End Sub

    ''' <summary>
    ''' Fills the vessel lists, limits the drive style to top and bottom entering and each
    ''' impeller-drive list to one item, hides extra dimension boxes, then calls
    ''' DisableCommercialOnlyFeatures. The input flag is set around the control changes and restored
    ''' to its previous value.
    ''' </summary>
    Public Sub AppAvailableFeatures()
        CodeTabVessel.FillBottomHeadLists(True)
        CodeTabVessel.FillVesselStyleList(False)
        CodeTabVessel.FillSealingList()
        Dim previousSetting As Boolean = AllDataToForms.InputValuesAreBeingSetProgrammatically
        AllDataToForms.InputValuesAreBeingSetProgrammatically = True
        AppMain.TB010straightside2.Visible = False
        AppMain.TB010straightside3.Visible = False
        AppMain.TB011vesseldiameter.Visible = True
        AppMain.TB011vesseldiameter2.Visible = False
        AppMain.CBDriveStyle1.Items.Clear()
        AppMain.CBDriveStyle1.Items.Add("Top Entering")
        AppMain.CBDriveStyle1.Items.Add("Bottom Entering")
        AppMain.CBimpellerdrive1.Items.Clear()
        AppMain.CBimpellerdrive2.Items.Clear()
        AppMain.CBimpellerdrive3.Items.Clear()
        AppMain.CBimpellerdrive4.Items.Clear()
        AppMain.CBimpellerdrive1.Items.Add("Main Drive")
        AppMain.CBimpellerdrive2.Items.Add("Main Drive")
        AppMain.CBimpellerdrive3.Items.Add("Main Drive")
        AppMain.CBimpellerdrive4.Items.Add("Main Drive")
        DisableCommercialOnlyFeatures()
        AllDataToForms.InputValuesAreBeingSetProgrammatically = previousSetting
    End Sub

    ''' <summary>
    ''' Copies rows ProjectInfoStart to ProjectInfoEnd of column DsgnStart into ProjectInfoBackup at
    ''' the same indexes. A new backup overwrites the old one, so each Backup must pair with its
    ''' Restore with no other Backup in between.
    ''' </summary>
    Public Sub BackupProjectInfo()
        For row As Integer = ProjectInfoStart To ProjectInfoEnd
            ProjectInfoBackup(row) = AllData(row, DsgnStart)
        Next
    End Sub

    ''' <summary>
    ''' Writes the saved rows back into column DsgnStart only; no other column is touched.
    ''' </summary>
    Public Sub RestoreProjectInfo()
        For row As Integer = ProjectInfoStart To ProjectInfoEnd
            AllData(row, DsgnStart) = ProjectInfoBackup(row)
        Next
    End Sub

    ''' <summary>
    ''' Blanks the project-info rows in every column after DsgnStart and keeps column DsgnStart's
    ''' copy; it overwrites ProjectInfoBackup as a side effect.
    ''' </summary>
    Public Sub ClearUnusedProjectInfoFields()
        BackupProjectInfo()
        For row As Integer = ProjectInfoStart To ProjectInfoEnd
            For col As Integer = DsgnStart + 1 To AllDataMaxColumns
                AllData(row, col) = ""
            Next
        Next
        RestoreProjectInfo()
    End Sub

    ''' <summary>
    ''' Shows the primary screen size in pixels and the DPI of a Graphics created from the main
    ''' form; the Graphics is disposed after the message box closes.
    ''' </summary>
    Public Sub GetMonitorInfo()
        Dim graphics As Graphics = AppMain.CreateGraphics()
        MessageBox.Show("ScreenWidth:" & CStr(Screen.PrimaryScreen.Bounds.Width) & " ScreenHeight:" & CStr(Screen.PrimaryScreen.Bounds.Height) & vbCrLf & " DpiX:" & CStr(graphics.DpiX) & " DpiY:" & CStr(graphics.DpiY))
        graphics.Dispose()
    End Sub

    ''' <summary>
    ''' Reports whether the file can be opened for exclusive read-write access. Any IOException
    ''' gives True, and that includes a missing file or folder, because FileNotFoundException and
    ''' DirectoryNotFoundException derive from IOException. Other exceptions, such as
    ''' UnauthorizedAccessException, are not caught and reach the caller.
    ''' </summary>
    Public Function FileIsLocked(filePath As String) As Boolean
        Dim stream As FileStream = Nothing
        Try
            ' FileShare.None requests exclusive access, so the open fails with an IOException
            ' while another handle holds the file in a conflicting way.
            stream = New FileStream(filePath, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            Return False
        Catch ex As IOException
            Return True
        Finally
            ' The handle is released whether or not the open succeeded, so the check itself leaves
            ' the file unlocked.
            If stream IsNot Nothing Then
                stream.Close()
                stream.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Turns the Unicode subscript and superscript characters used in captions into HTML sub and
    ''' sup elements, and the degree sign into &amp;deg;, for HTML reports. Each replacement
    ''' produces only ASCII, so no later step changes an earlier result. Example: MrkSupNegHalf
    ''' becomes
    ''' &lt;sup&gt;-&lt;/sup&gt;&lt;sup&gt;1&lt;/sup&gt;&lt;sup&gt;/&lt;/sup&gt;&lt;sup&gt;2&lt;/sup&gt;,
    ''' and MrkKla becomes k&lt;sub&gt;l&lt;/sub&gt;a. The parameter TempTekst hides the module
    ''' field of that name, so only the local copy changes.
    ''' </summary>
    Public Function ReplaceSubSuperscriptNumbersWithHTML(TempTekst As String) As String
        TempTekst = TempTekst.Replace("₀", "<sub>0</sub>")
        TempTekst = TempTekst.Replace("₁", "<sub>1</sub>")
        TempTekst = TempTekst.Replace("₂", "<sub>2</sub>")
        TempTekst = TempTekst.Replace("₃", "<sub>3</sub>")
        TempTekst = TempTekst.Replace("₄", "<sub>4</sub>")
        TempTekst = TempTekst.Replace("₅", "<sub>5</sub>")
        TempTekst = TempTekst.Replace("₆", "<sub>6</sub>")
        TempTekst = TempTekst.Replace("₇", "<sub>7</sub>")
        TempTekst = TempTekst.Replace("₈", "<sub>8</sub>")
        TempTekst = TempTekst.Replace("ᵢ", "<sub>i</sub>")
        TempTekst = TempTekst.Replace("ⱼ", "<sub>j</sub>")
        TempTekst = TempTekst.Replace("ₘ", "<sub>m</sub>")
        TempTekst = TempTekst.Replace("ₚ", "<sub>p</sub>")
        TempTekst = TempTekst.Replace("ₛ", "<sub>s</sub>")
        TempTekst = TempTekst.Replace("ₗ", "<sub>l</sub>")
        TempTekst = TempTekst.Replace("ᵥ", "<sub>v</sub>")
        TempTekst = TempTekst.Replace("₉", "<sub>g</sub>")
        TempTekst = TempTekst.Replace("ᵤ", "<sub>u</sub>")
        TempTekst = TempTekst.Replace("°", "&deg;")
        TempTekst = TempTekst.Replace("⁻", "<sup>-</sup>")
        TempTekst = TempTekst.Replace("ᐟ", "<sup>/</sup>")
        TempTekst = TempTekst.Replace("¹", "<sup>1</sup>")
        TempTekst = TempTekst.Replace("²", "<sup>2</sup>")
        TempTekst = TempTekst.Replace("³", "<sup>3</sup>")
        TempTekst = TempTekst.Replace("⁴", "<sup>4</sup>")
        TempTekst = TempTekst.Replace("ᵃ", "<sup>a</sup>")
        TempTekst = TempTekst.Replace("ᵇ", "<sup>b</sup>")
        TempTekst = TempTekst.Replace("ᶜ", "<sup>c</sup>")
        TempTekst = TempTekst.Replace("ⁿ", "<sup>n</sup>")
        Dim result As String = TempTekst
        Return result
    End Function

End Module
