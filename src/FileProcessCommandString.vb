Module FileProcessCommandString

    Dim ReportCommaBackup As Boolean

    Dim BackupTSDrawFloor, BackupTSDrawRulers, BackupTSDrawPumpDirection, BackupTSDrawBearing, BackupTSDrawSolids, BackupTSDrawSurfaceVortex, BackupTSDrawColors As Boolean
    Dim BackupIncludeDrawingInReport As Boolean
    Dim BackupTsSpeedDLinRPM, BackupTsPressureBar, BackupTsParticleDmm, BackupTsParticleDmicron, BackupTsFlowRateM3HR, BackupTsFlowRateM3MIN As Boolean
    Dim BackupTsTurbulenceDetails, BackupTsAdditionalNjsmethods, BackupTsMphase, BackupTsMixingIntensity As Boolean
    Dim BackupTsMetricUnits As Boolean

    ''' <summary>
    ''' Batch entry for one design file. The path is GetCommandLineArgs()(2), the second argument
    ''' after the executable. When EndFenviNoWhenDone is True the process ends here through End, so
    ''' RestoreGUIsettingsFromBackup only runs when it is False.
    ''' </summary>
    Public Sub ProcessFenviNoFile(ByVal CommandString As String, ByVal EndFenviNoWhenDone As Boolean)

        ' open fenvino file and save report (html) and drawing (png) and csv file
        ' the path of the fenvino file is read from System.Environment.GetCommandLineArgs

        Dim Filename As String
        Dim ReportFilename As String
        Dim CSVfilename As String

        Dim iDs As Integer              ' design from/to

        Dim PathFilename As String      ' path and filename

        Dim ProcessError As Boolean
        Dim ErrorFilename As String     ' error filename

        ' ERROR-check

        ProcessError = False
        Dim arrgsOK As String() = System.Environment.GetCommandLineArgs()
        PathFilename = arrgsOK(2)
        ErrorFilename = PathFilename & ".ERROR"

        Dim DoneFilename As String
        DoneFilename = PathFilename & ".DONE"
        ' remove .DONE file and .ERROR file if they exist
        Try

            If System.IO.File.Exists(DoneFilename) Then
                System.IO.File.Delete(DoneFilename)
            End If
            If System.IO.File.Exists(ErrorFilename) Then
                System.IO.File.Delete(ErrorFilename)
            End If

        Catch ex As Exception
            ' not necessary, but continuing
        End Try

        ' This requires a path at least as long as the 8-character ".fenvino".
        If (PathFilename.Length < 8) Then
            ProcessError = True
        End If

        If PathFilename.ToLower.Contains(".fenvino") = False Then
            ProcessError = True
        End If

        If System.IO.File.Exists(PathFilename) = False Then
            ProcessError = True
        End If

        ' Without EndFenviNoWhenDone this returns silently and writes no marker. With it, only
        ' .ERROR is written and the process ends.
        If ProcessError = True Then

            If EndFenviNoWhenDone = False Then
                Exit Sub
            Else        'if a process error has occurred
                System.IO.File.Create(ErrorFilename)
                End
            End If
        End If

        ' ERROR-check passed

        BackupGUIsettings()

        Dim SizeDefault As Integer
        SizeDefault = DsgnActive
        Dim RunErrorOccurred As Boolean = False
        Try

            FileManagement.KMFileOpen(False, PathFilename)

            ' Create output filenames
            PathFilename = PathFilename.Substring(0, PathFilename.Length - 8)
            CSVfilename = PathFilename & "_KM_DesignList.HTML"
            SaveDesignListFile(CSVfilename)

            Starting = False

            ' Designs start at 6, and output numbers start at 001: design 6 gives "001" and design
            ' 8 gives "003".
            For iDs = 6 To DsgnLast
                DesignListManagement.ChangeActiveDesign(iDs, False)

                Call CodeTabDrawing.DrawTankSketch(iDs, 0)

                Filename = PathFilename & "_KM_" & Format(iDs - 6 + 1, "000") & ".png"
                AppMain.TankSketch.BackgroundImage.Save(Filename)

                ReportFilename = PathFilename & "_KM_" & Format(iDs - 6 + 1, "000") & ".HTML"
                Call WriteReportFile(iDs, True, True, ReportFilename)

                CSVfilename = PathFilename & "_KM_" & Format(iDs - 6 + 1, "000") & ".csv"
                FileSaveCSVfile.SaveCSVfile(CSVfilename, iDs)

            Next
        Catch ex As Exception
            RunErrorOccurred = True
        End Try

        If EndFenviNoWhenDone Then
            Try
                ' .DONE is written only when nothing failed. If creating it throws, the run counts
                ' as failed and .ERROR is written instead.
                If System.IO.File.Exists(DoneFilename) = False And RunErrorOccurred = False Then
                    System.IO.File.Create(DoneFilename)
                End If
            Catch ex As Exception
                RunErrorOccurred = True
            End Try
            If RunErrorOccurred = True Then
                System.IO.File.Create(ErrorFilename)
            End If

            End
        End If

        RestoreGUIsettingsFromBackup()

    End Sub

    ''' <summary>
    ''' Batch entry for a list file. The list is combined into designs 6 and up by
    ''' CombineFilesFromList, then every design is exported as in ProcessFenviNoFile. Output names
    ''' keep the list's full name, so "list.csv" gives "list.csv_KM_001.png".
    ''' </summary>
    Public Sub ProcessFilesFromList(ByVal CommandString As String, ByVal EndFenviNoWhenDone As Boolean)
        ' read csv file
        ' in csv file, names of fenvino files are given
        ' from those fenvino files, make one fenvino file
        ' open that single file
        ' make for all the designs the report and the png file

        Dim arrgsOK As String() = System.Environment.GetCommandLineArgs()

        Dim PathFilename As String
        Dim DoneFilename, ErrorFilename As String

        Dim Filename As String
        Dim ReportFilename As String
        Dim CSVfilename As String
        Dim iDs As Integer              ' design from/to

        Dim ProcessError As Boolean

        ProcessError = False
        PathFilename = arrgsOK(2)
        DoneFilename = PathFilename & ".DONE"

        ErrorFilename = PathFilename & ".ERROR"
        ' remove .DONE file and .ERROR file if they exist
        Try

            If System.IO.File.Exists(DoneFilename) Then
                System.IO.File.Delete(DoneFilename)
            End If
            If System.IO.File.Exists(ErrorFilename) Then
                System.IO.File.Delete(ErrorFilename)
            End If

        Catch ex As Exception
            ' not necessary, but continuing
        End Try

        If (PathFilename.Length <= 0) Then
            ProcessError = True
        End If

        If System.IO.File.Exists(PathFilename) = False Then
            ProcessError = True
        End If

        If ProcessError = True Then

            If EndFenviNoWhenDone = False Then
                Exit Sub
            Else        'if a process error has occurred
                System.IO.File.Create(ErrorFilename)
                End
            End If
        End If

        ' ERROR-check passed

        BackupGUIsettings()


        Dim SizeDefault As Integer
        SizeDefault = DsgnActive
        Dim RunErrorOccurred As Boolean = False
        Dim nrOpenedFiles As Integer = 0
        Try
            ' False keeps CombineFilesFromList from ending the process, so the marker files below
            ' are still written here.
            CombineFilesFromList(CommandString, False, nrOpenedFiles)
            ' If no listed file existed, nothing is exported and the run is marked as an error.
            If nrOpenedFiles > 0 Then
                ' Create output filenames
                CSVfilename = PathFilename & "_KM_DesignList.HTML"
                SaveDesignListFile(CSVfilename)

                Starting = False

                For iDs = 6 To DsgnLast
                    DesignListManagement.ChangeActiveDesign(iDs, False)

                    Call CodeTabDrawing.DrawTankSketch(iDs, 0)

                    Filename = PathFilename & "_KM_" & Format(iDs - 6 + 1, "000") & ".png"
                    AppMain.TankSketch.BackgroundImage.Save(Filename)

                    ReportFilename = PathFilename & "_KM_" & Format(iDs - 6 + 1, "000") & ".HTML"
                    Call WriteReportFile(iDs, True, True, ReportFilename)

                    CSVfilename = PathFilename & "_KM_" & Format(iDs - 6 + 1, "000") & ".csv"
                    FileSaveCSVfile.SaveCSVfile(CSVfilename, iDs)

                Next
            Else
                RunErrorOccurred = True
            End If

        Catch ex As Exception
            RunErrorOccurred = True
        End Try

        If EndFenviNoWhenDone Then
            Try
                If System.IO.File.Exists(DoneFilename) = False And RunErrorOccurred = False Then
                    System.IO.File.Create(DoneFilename)
                End If
            Catch ex As Exception
                RunErrorOccurred = True
            End Try
            If RunErrorOccurred = True Then
                System.IO.File.Create(ErrorFilename)
            End If

            End
        End If
        RestoreGUIsettingsFromBackup()

    End Sub

    ''' <summary>
    ''' Reads the list file named in the command line, one entry per line. Blank lines are skipped.
    ''' Lines starting with "#" are settings commands. Any other line is a design file path.
    ''' Commands and file opens run in file order, so a command affects only what follows it.
    ''' </summary>
    Public Sub CombineFilesFromList(ByVal CommandString As String, ByVal EndFenviNoWhenDone As Boolean, ByRef NrFilesOpened As Integer)
        ' read csv file
        ' in csv file, names of fenvino files are given
        ' from those fenvino files, make one fenvino file
        ' open that single file
        ' so in kaemixes results are saved in design 6 and higher

        Dim PathFilename As String
        Dim ProcessError As Boolean

        ' ERROR-check

        ProcessError = False
        Dim arrgsOK As String() = System.Environment.GetCommandLineArgs()
        PathFilename = arrgsOK(2)

        If (PathFilename.Length <= 0) Then
            ProcessError = True
        End If

        If System.IO.File.Exists(PathFilename) = False Then
            ProcessError = True
        End If

        ' With EndFenviNoWhenDone False this returns with NrFilesOpened unchanged, and
        ' ProcessFilesFromList starts it at 0.
        If ProcessError = True Then

            If EndFenviNoWhenDone = False Then
                Exit Sub
            Else        'if a process error has occurred
                End
            End If
        End If

        ' ERROR-check passed

        Dim OneLine As String

        OneLine = ""
        Dim reader As New System.IO.StreamReader(PathFilename)

        ' The combined set always starts at design 6: the first file opened replaces the design
        ' in place there, and the later files are appended.
        NrFilesOpened = 0
        DsgnActive = 6
        DsgnLast = 6
        DesignListManagement.ChangeActiveDesign(6, False)

        While (Not reader.EndOfStream)
            OneLine = reader.ReadLine()
            OneLine = OneLine.Trim
            If String.IsNullOrEmpty(OneLine) = False Then
                If OneLine(0) = "#" Then
                    ' a line starting with # is a command
                    ExecuteCommandFromFileList(OneLine)

                Else
                    ' Paths that do not exist are skipped without notice and are not counted.
                    If System.IO.File.Exists(OneLine) Then
                        FileManagement.KMFileOpen(NrFilesOpened > 0, OneLine)
                        ' After each file, the last design is made active before the next file is
                        ' opened.
                        DesignListManagement.ChangeActiveDesign(DsgnLast, False)
                        NrFilesOpened = NrFilesOpened + 1
                    End If
                End If
            End If
        End While
        ChangeActiveDesign(6, False)
        ' DsgnLast is the count KMFileOpen left: a file may hold several designs.
        reader.Close()
        reader.Dispose()

        Try
            AllData(0, 6) = PathFilename
            ' The combined design is also written next to the list, for example "list.csv" gives
            ' "list.csv.fenvino". Errors here are ignored.
            FileManagement.FileWrite(PathFilename & ".fenvino")
        Catch ex As Exception
            ' continue processing: the new fenvino file is only for information purposes
        End Try

        If EndFenviNoWhenDone Then
            End
        End If

    End Sub

    ''' <summary>
    ''' Batch entry for a data file. The output switch is read from CommandString. The results CSV
    ''' is always written. PNG, HTML and fenvino are written only as the switch requests. Each output
    ''' has its own Try, so one failure does not stop the others. Errors are swallowed and no marker
    ''' files are written.
    ''' </summary>
    Public Sub ProcessCommandString(ByVal CommandString As String, ByVal EndFenviNoWhenDone As Boolean)
        ' -processcsvkaemix and possibly for example -drawfloorrulersoff
        ' -processcsvpng and possibly for example -drawfloorrulersoff
        ' -processcsvhtml and possibly for example -drawfloorrulersoff
        ' -processcsvall and possibly for example -drawfloorrulersoff

        ' -processcsvpnghtml and possibly for example -drawfloorrulersoff
        ' -processcsvhtmlpng and possibly for example -drawfloorrulersoff

        Dim SavePng As Boolean = False
        Dim SaveReport As Boolean = False
        Dim SaveFenvinoFile As Boolean = False

        Dim PathFilename As String
        Dim fNameOut As String, htmlNameOut As String
        Dim ProcessError As Boolean

        ' ERROR-check

        ProcessError = False
        Dim arrgsOK As String() = System.Environment.GetCommandLineArgs()
        PathFilename = arrgsOK(2)

        If (PathFilename.Length <= 0) Then
            ProcessError = True
        End If

        If System.IO.File.Exists(PathFilename) = False Then
            ProcessError = True
        End If

        If ProcessError = True Then

            If EndFenviNoWhenDone = False Then
                Exit Sub
            Else        'if a process error has occurred
                End
            End If
        End If

        ' ERROR-check passed

        BackupGUIsettings()           ' backup GUI settings

        SetGUIsettingsToDefaultForCSVfileProcessing()

        Dim MetricUnitsPrior As Boolean

        MetricUnitsPrior = MetricUnits

        ' Display units are switched to metric before the file is opened. MetricUnitsPrior
        ' restores the user's choice at the end.
        If MetricUnits = False Then
            SetGUIunitsToMetric()
            InterfaceSetCaptionsAndUnits.SetCaptionUnitsMetric()
            DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)
        End If

        ProcessingCSVfile = True
        AppMain.TsTurbulenceDetails.Checked = True
        AppMain.TsAdditionalNjsmethods.Checked = True

        ' The order matters: "-processcsvhtmlpng" contains "-processcsvhtml", and
        ' "-processcsvpnghtml" contains "-processcsvpng". The combined switches must therefore be
        ' tested before the single ones. If no switch matches, only the CSV is written.
        If CommandString.ToLower.Contains("-processcsvhtmlpng") Then
            SavePng = True
            SaveReport = True
        ElseIf CommandString.ToLower.Contains("-processcsvpnghtml") Then
            SavePng = True
            SaveReport = True
        ElseIf CommandString.ToLower.Contains("-processcsvall") Then
            SavePng = True
            SaveReport = True
            SaveFenvinoFile = True
        ElseIf CommandString.ToLower.Contains("-processcsvpng") Then
            SavePng = True
        ElseIf CommandString.ToLower.Contains("-processcsvhtml") Then
            SaveReport = True
        End If


        Try
            Starting = True     ' this is used to suppress messages in starting
            FileManagement.KMFileOpen(False, PathFilename)       ' here messages should be suppressed
            CalcAll.CalculateAll(DsgnActive) ' calculate current design and designs below
            ' CsvUnitsInNewCSVMetric decides the units of the written CSV. It is reset to True at
            ' the end of a run that does not end the process.
            If CsvUnitsInNewCSVMetric = False Then
                SetGUIunitsToUSA()
                InterfaceSetCaptionsAndUnits.SetCaptionUnitsUSA()
            Else
                SetGUIunitsToMetric()
                InterfaceSetCaptionsAndUnits.SetCaptionUnitsMetric()
            End If
            DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)

            ' This strips a 4-character extension, for example "data.csv" becomes "data_KM.csv".
            fNameOut = PathFilename.Substring(0, PathFilename.Length - 4)
            FileSaveCSVfile.SaveCSVfile(fNameOut & "_KM.csv", 6)

        Catch ex As Exception

        End Try

        Try
            If SavePng Then
                ' save also drawing png-file
                fNameOut = PathFilename.Substring(0, PathFilename.Length - 4)
                fNameOut = fNameOut & "_KM.png"

                AppMain.TankSketch.BackgroundImage.Save(fNameOut)

            End If
        Catch ex As Exception

        End Try

        Try
            If SaveFenvinoFile Then
                ' and save also  fenvino state
                fNameOut = PathFilename.Substring(0, PathFilename.Length - 4)
                fNameOut = fNameOut & "_KM.fenvino"
                AllData(0, 6) = PathFilename
                FileManagement.FileWrite(fNameOut)

            End If

        Catch ex As Exception

        End Try

        Try
            If SaveReport Then
                ' The report is written without the drawing and to the output path. The drawing
                ' option and the temporary report path are put back afterwards.
                Dim htmlReportNamePrior As String = PathFileTemporaryHTMLreport
                Dim DrawDefault As Boolean
                DrawDefault = AppMain.TsIncludeDrawing.Checked
                AppMain.TsIncludeDrawing.Checked = False
                htmlNameOut = PathFilename.Substring(0, PathFilename.Length - 4)
                htmlNameOut = htmlNameOut & "_KM.HTML"
                PathFileTemporaryHTMLreport = htmlNameOut
                Starting = False
                SuccessfulLaunch = True
                CodeTabReport.WriteReportFile(DsgnActive, True, True, htmlNameOut)
                AppMain.TsIncludeDrawing.Checked = DrawDefault
                PathFileTemporaryHTMLreport = htmlReportNamePrior
            End If
        Catch ex As Exception

        End Try


        ProcessingCSVfile = False     ' resets csv file processing to false


        ' End terminates here, so neither the user's units nor the GUI settings are restored in
        ' this mode.
        If EndFenviNoWhenDone Then
            End
        End If

        If MetricUnitsPrior = True Then
            SetGUIunitsToMetric()
            InterfaceSetCaptionsAndUnits.SetCaptionUnitsMetric()
        Else
            SetGUIunitsToUSA()
            InterfaceSetCaptionsAndUnits.SetCaptionUnitsUSA()
        End If

        RestoreGUIsettingsFromBackup()      ' restore GUI settings
        ' These reset the Csv* options to their defaults after each run that does not end the
        ' process, so the next run does not inherit them.
        CsvScaleUpNewDiameter = 0       ' diameter of new tank; 0 suppresses scaling results to new diameter
        CsvScaleUpNewSSD = 1 ' new SSD, only used if CsvScaleUpNewDiameter > 0
        CsvScaleUpNewPressure = 100000  ' new pressure
        CsvScaleUpNewCriterion = "Equal Tip Speed"
        CsvQuickDesignImpellerSystem = "Hydrofoil System"
        CsvQuickDesignMinimumMscale = "3 (Moderate)"
        CsvQuickDesignMinimumMscaleValue = 3
        CsvUnitsInReportMetric = True       'False means USA units
        CsvUnitsInNewCSVMetric = True       'False means USA units

        DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)


    End Sub

    ''' <summary>
    ''' Handles one "#" line of a file list. Matching ignores case and surrounding spaces. Unknown
    ''' commands do nothing.
    ''' </summary>
    Public Sub ExecuteCommandFromFileList(ByVal commandstring As String)
        ' these are individual commands from files
        Dim cmStr As String = commandstring.Trim.ToUpper
        Select Case cmStr
            Case "#NRSEPARATORINREPORTPOINT"
                AppMain.TsComma.Checked = False
                Exit Sub
            Case "#NRSEPARATORINREPORTCOMMA"
                AppMain.TsComma.Checked = True
                Exit Sub
            ' This changes the display units and also the units used for report and CSV output.
            Case "#UNITSTOMETRIC"
                CsvUnitsInReportMetric = True       'False means USA units
                CsvUnitsInNewCSVMetric = True       'False means USA units
                SetGUIunitsToMetric()
                Exit Sub
            Case "#UNITSTOUSCUSTOMARY"
                CsvUnitsInReportMetric = False       'False means USA units
                CsvUnitsInNewCSVMetric = False       'False means USA units
                SetGUIunitsToUSA()
                Exit Sub
            Case "#SPEEDINRPMON"
                AppMain.TsSpeedDLinRPM.Checked = True
                Exit Sub
            Case "#PRESSUREBARON"
                AppMain.TsPressureBar.Checked = True
                Exit Sub
            Case "#PARTICLEDMMON"
                AppMain.TsParticleDmm.Checked = True
                Exit Sub
            Case "#PARTICLEDMICRONON"
                AppMain.TsParticleDmicron.Checked = True
                Exit Sub
            Case "#FLOWRATEM3HRON"
                AppMain.TsFlowRateM3HR.Checked = True
                Exit Sub
            Case "#FLOWRATEM3MINON"
                AppMain.TsFlowRateM3MIN.Checked = True
                Exit Sub
            Case "#SPEEDINRPMOFF"
                AppMain.TsSpeedDLinRPM.Checked = False
                Exit Sub
            Case "#PRESSUREBAROFF"
                AppMain.TsPressureBar.Checked = False
                Exit Sub
            Case "#PARTICLEDMMOFF"
                AppMain.TsParticleDmm.Checked = False
                Exit Sub
            Case "#PARTICLEDMICRONOFF"
                AppMain.TsParticleDmicron.Checked = False
                Exit Sub
            Case "#FLOWRATEM3HROFF"
                AppMain.TsFlowRateM3HR.Checked = False
                Exit Sub
            Case "#FLOWRATEM3MINOFF"
                AppMain.TsFlowRateM3MIN.Checked = False
                Exit Sub
            Case "#TURBULENCEDETAILSOFF"
                AppMain.TsTurbulenceDetails.Checked = False
                Exit Sub
            Case "#ADDITIONALNJSMETHODSOFF"
                AppMain.TsAdditionalNjsmethods.Checked = False
                Exit Sub
            Case "#MPHASEOFF"
                AppMain.TsMphase.Checked = False
                Exit Sub
            Case "#MIXINGINTENSITYOFF"
                AppMain.TsMixingIntensity.Checked = False
                Exit Sub
            Case "#TURBULENCEDETAILSON"
                AppMain.TsTurbulenceDetails.Checked = True
                Exit Sub
            Case "#ADDITIONALNJSMETHODSON"
                AppMain.TsAdditionalNjsmethods.Checked = True
                Exit Sub
            Case "#MPHASEON"
                AppMain.TsMphase.Checked = True
                Exit Sub
            Case "#MIXINGINTENSITYON"
                AppMain.TsMixingIntensity.Checked = True
                Exit Sub
            Case "#SETTINGSDRAWFLOORON"
                AppMain.TsDrawFloor.Checked = True
                Exit Sub
            Case "#SETTINGSDRAWRULERSON"
                AppMain.TsDrawRulers.Checked = True
                Exit Sub
            Case "#SETTINGSDRAWPUMPDIRECTIONARROWSON"
                AppMain.TsDrawPumpDirection.Checked = True
                Exit Sub
            Case "#SETTINGSDRAWSTEADYBEARINGSANDNOZZLESON"
                AppMain.TsDrawBearing.Checked = True
                Exit Sub
            Case "#SETTINGSDRAWSOLIDSLEVELSON"
                AppMain.TsDrawSolids.Checked = True
                ' The drawing reads DrawSolidsLines and DrawWithColors as well as the menu checks,
                ' so both are kept in step here and in the OFF cases.
                DrawSolidsLines = True
                Exit Sub
            Case "#SETTINGSDRAWSURFACEVORTEXON"
                AppMain.TsDrawSurfaceVortex.Checked = True
                Exit Sub
            Case "#SETTINGSDRAWINGWITHCOLORSON"
                AppMain.TsDrawColors.Checked = True
                DrawWithColors = True
                Exit Sub

            Case "#SETTINGSDRAWFLOOROFF"
                AppMain.TsDrawFloor.Checked = False
                Exit Sub
            Case "#SETTINGSDRAWRULERSOFF"
                AppMain.TsDrawRulers.Checked = False
                Exit Sub
            Case "#SETTINGSDRAWPUMPDIRECTIONARROWSOFF"
                AppMain.TsDrawPumpDirection.Checked = False
                Exit Sub
            Case "#SETTINGSDRAWSTEADYBEARINGSANDNOZZLESOFF"
                AppMain.TsDrawBearing.Checked = False
                Exit Sub
            Case "#SETTINGSDRAWSOLIDSLEVELSOFF"
                AppMain.TsDrawSolids.Checked = False
                DrawSolidsLines = False
                Exit Sub
            Case "#SETTINGSDRAWSURFACEVORTEXOFF"
                AppMain.TsDrawSurfaceVortex.Checked = False
                Exit Sub
            Case "#SETTINGSDRAWINGWITHCOLORSOFF"
                AppMain.TsDrawColors.Checked = False
                DrawWithColors = False
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Fixed display and drawing settings for data-file processing, independent of the user's
    ''' choices. It is called only after BackupGUIsettings so that those choices can be restored.
    ''' </summary>
    Public Sub SetGUIsettingsToDefaultForCSVfileProcessing()

        AppMain.TsSpeedDLinRPM.Checked = True
        AppMain.TsParticleDmm.Checked = True

        AppMain.TsTurbulenceDetails.Checked = True
        AppMain.TsMphase.Checked = True
        AppMain.TsAdditionalNjsmethods.Checked = True
        AppMain.TsMixingIntensity.Checked = False

        AppMain.TsIncludeDrawing.Checked = False

        AppMain.TsDrawFloor.Checked = True
        AppMain.TsDrawRulers.Checked = True
        AppMain.TsDrawPumpDirection.Checked = True
        AppMain.TsDrawBearing.Checked = False
        AppMain.TsDrawSolids.Checked = True
        AppMain.TsDrawSurfaceVortex.Checked = True
        AppMain.TsDrawColors.Checked = True
        DrawWithColors = True
        DrawSolidsLines = True
        ' The metric and US menu items must always be the inverse of each other and follow
        ' MetricUnits. The same four assignments repeat in every unit setter.
        MetricUnits = True
        AppMain.MetricToolStripMenuItem.Checked = MetricUnits
        AppMain.USAToolStripMenuItem.Checked = Not MetricUnits
        AppMain.TsMetric.Checked = MetricUnits
        AppMain.TsUSunits.Checked = Not MetricUnits

    End Sub

    Public Sub BackupGUIunitsSettings()
        BackupTsMetricUnits = MetricUnits
    End Sub

    Public Sub RestoreGUIunitsSettings()
        MetricUnits = BackupTsMetricUnits
        AppMain.MetricToolStripMenuItem.Checked = MetricUnits
        AppMain.USAToolStripMenuItem.Checked = Not MetricUnits
        AppMain.TsMetric.Checked = MetricUnits
        AppMain.TsUSunits.Checked = Not MetricUnits
    End Sub

    Public Sub SetGUIunitsToMetric()
        MetricUnits = True
        AppMain.MetricToolStripMenuItem.Checked = MetricUnits
        AppMain.USAToolStripMenuItem.Checked = Not MetricUnits
        AppMain.TsMetric.Checked = MetricUnits
        AppMain.TsUSunits.Checked = Not MetricUnits

    End Sub

    Public Sub SetGUIunitsToUSA()
        MetricUnits = False
        AppMain.MetricToolStripMenuItem.Checked = MetricUnits
        AppMain.USAToolStripMenuItem.Checked = Not MetricUnits
        AppMain.TsMetric.Checked = MetricUnits
        AppMain.TsUSunits.Checked = Not MetricUnits
    End Sub

    ''' <summary>
    ''' There is a single set of module-level backup fields, so a second call before a restore
    ''' overwrites the first backup.
    ''' </summary>
    Public Sub BackupGUIsettings()
        ReportCommaBackup = AppMain.TsComma.Checked
        BackupTSDrawFloor = AppMain.TsDrawFloor.Checked
        BackupTSDrawRulers = AppMain.TsDrawRulers.Checked
        BackupTSDrawPumpDirection = AppMain.TsDrawPumpDirection.Checked
        BackupTSDrawBearing = AppMain.TsDrawBearing.Checked
        BackupTSDrawSolids = AppMain.TsDrawSolids.Checked
        BackupTSDrawSurfaceVortex = AppMain.TsDrawSurfaceVortex.Checked
        BackupTSDrawColors = AppMain.TsDrawColors.Checked
        BackupIncludeDrawingInReport = AppMain.TsIncludeDrawing.Checked

        BackupTsSpeedDLinRPM = AppMain.TsSpeedDLinRPM.Checked
        BackupTsPressureBar = AppMain.TsPressureBar.Checked
        BackupTsParticleDmm = AppMain.TsParticleDmm.Checked
        BackupTsParticleDmicron = AppMain.TsParticleDmicron.Checked
        BackupTsFlowRateM3HR = AppMain.TsFlowRateM3HR.Checked
        BackupTsFlowRateM3MIN = AppMain.TsFlowRateM3MIN.Checked
        BackupTsTurbulenceDetails = AppMain.TsTurbulenceDetails.Checked
        BackupTsAdditionalNjsmethods = AppMain.TsAdditionalNjsmethods.Checked
        BackupTsMphase = AppMain.TsMphase.Checked
        BackupTsMixingIntensity = AppMain.TsMixingIntensity.Checked
        BackupGUIunitsSettings()
    End Sub

    Public Sub RestoreGUIsettingsFromBackup()
        AppMain.TsComma.Checked = ReportCommaBackup
        AppMain.TsDrawFloor.Checked = BackupTSDrawFloor
        AppMain.TsDrawRulers.Checked = BackupTSDrawRulers
        AppMain.TsDrawPumpDirection.Checked = BackupTSDrawPumpDirection
        AppMain.TsDrawBearing.Checked = BackupTSDrawBearing
        AppMain.TsDrawSolids.Checked = BackupTSDrawSolids
        AppMain.TsDrawSurfaceVortex.Checked = BackupTSDrawSurfaceVortex
        AppMain.TsDrawColors.Checked = BackupTSDrawColors
        AppMain.TsIncludeDrawing.Checked = BackupIncludeDrawingInReport

        AppMain.TsSpeedDLinRPM.Checked = BackupTsSpeedDLinRPM
        AppMain.TsPressureBar.Checked = BackupTsPressureBar
        AppMain.TsParticleDmm.Checked = BackupTsParticleDmm
        AppMain.TsParticleDmicron.Checked = BackupTsParticleDmicron
        AppMain.TsFlowRateM3HR.Checked = BackupTsFlowRateM3HR
        AppMain.TsFlowRateM3MIN.Checked = BackupTsFlowRateM3MIN
        AppMain.TsTurbulenceDetails.Checked = BackupTsTurbulenceDetails
        AppMain.TsAdditionalNjsmethods.Checked = BackupTsAdditionalNjsmethods
        AppMain.TsMphase.Checked = BackupTsMphase
        AppMain.TsMixingIntensity.Checked = BackupTsMixingIntensity

        ' These flags follow the restored drawing checks, as in ExecuteCommandFromFileList.
        DrawWithColors = BackupTSDrawColors
        DrawSolidsLines = BackupTSDrawSolids

        ' BackupTsMetricUnits is written by BackupGUIunitsSettings, which BackupGUIsettings calls.
        MetricUnits = BackupTsMetricUnits
        AppMain.MetricToolStripMenuItem.Checked = MetricUnits
        AppMain.USAToolStripMenuItem.Checked = Not MetricUnits
        AppMain.TsMetric.Checked = MetricUnits
        AppMain.TsUSunits.Checked = Not MetricUnits

    End Sub

End Module
