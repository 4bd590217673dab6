' Loads one design's parameters from a CSV file into column DI of the shared AllData table,
' choosing among three column layouts by the header line. CSVFileRead sets the layout fields, then
' for each data line calls FindCommaPositions, which leaves the start offset of each field in
' module-level fields; CSVFileRead reads them right afterwards to cut out index, unit and value.
' Values whose AllDataType is 3 are parsed and scaled by the factor from UnitConversion, which may
' also rewrite the value text; other values are stored as text. Lines with too few commas that
' contain '#' go to ExecuteCommands, which recalculates the design first and then changes
' settings, runs tools, builds impeller systems or sets scale-up inputs. FindCommaPositions
' depends on the layout fields, so it only gives meaningful offsets after CSVFileRead has matched
' a header.
Imports System.IO

Module FileReadCSVfile

    'STANDARD CSV FILE LAYOUT
    'Category,Sub-category,Index,Variable,Unit,Value
    'General,General,1,Project file name,,Driver X 412
    'General,General,2,Project number,,"1, 2"
    'General,General,3,Design name,,No.5 - 20 m3
    '"Physical properties, main tank",Physical properties main tank,11,Tank diameter,M,2.4
    '"Physical properties, main tank",Physical properties main tank,12,Tank height,M,2.4
    '"Physical properties, main tank",Physical properties main tank,18,Tank volume,M3,10.857

    Private NrCommas As Integer
    ''' <summary>
    ''' Field numbers are 1-based comma counts: a field numbered N starts just after the Nth comma
    ''' of the line, so in the long layout IndexComma = 2 means the index is the third field. A
    ''' value of 0 marks a field that starts at column 0, which FindCommaPositions handles by
    ''' setting that offset to 0 directly. NrCommas is also the least number of commas a line needs
    ''' to be treated as data.
    ''' </summary>
    Private IndexComma As Integer
    Private VariableComma As Integer
    Private UnitComma As Integer
    Private ValueComma As Integer
    ''' <summary>
    ''' Character offsets where the index, variable, unit and value fields begin in the line last
    ''' passed to FindCommaPositions. Each call overwrites them, and CSVFileRead reads them straight
    ''' after the call, so no other line may be parsed in between.
    ''' </summary>
    Private IndexCommaPosition As Integer
    Private UnitCommaPosition As Integer
    Private VariableCommaPosition As Integer
    Private ValueCommaPosition As Integer

    ''' <summary>
    ''' Reads FileReadName line by line and writes each recognized value into AllData(index, DI), so
    ''' entries the file does not mention keep the design's existing values. A header that matches
    ''' none of the three layouts ends the routine with nothing read and none of the closing
    ''' assignments made. The layout fields set here stay in place after return and are used by any
    ''' later FindCommaPositions call.
    ''' </summary>
    Public Sub CSVFileRead(FileReadName As String, 'FilenameString
                           DI As Integer) 'DesignIndex
        '_____________________________________________________________________________________________
        Dim TextLine As String = ""
        Dim LineIndex As Integer
        Dim Unit As String
        Dim Value As String
        Dim UnitCF As Double
        '
        Dim sr As New StreamReader(FileReadName)
        Try
        ' The first line is consumed here only to select the layout and is never parsed as data.
        TextLine = InterfaceStringFunctions.CleanStringUpper(sr.ReadLine())
        'Select file type based on the header line
        If TextLine = "CATEGORY,SUBCATEGORY,INDEX,VARIABLE,UNIT,VALUE" Then
            'Long file format
            NrCommas = 5
            ' Long layout: category and sub-category occupy fields 1 and 2, so index, variable,
            ' unit and value start after commas 2, 3, 4 and 5, and a data line needs at least 5
            ' commas.
            IndexComma = 2
            VariableComma = 3
            UnitComma = 4
            ValueComma = 5
        ElseIf TextLine = "INDEX,VARIABLE,UNIT,VALUE" Then
            'Short E-Lab file format
            NrCommas = 3
            ' Short layout with a variable column: the index begins the line and the variable,
            ' unit and value follow commas 1, 2 and 3.
            IndexComma = 0
            VariableComma = 1
            UnitComma = 2
            ValueComma = 3
        ElseIf TextLine = "INDEX,UNIT,VALUE" Then
            'Short file format
            NrCommas = 2
            ' Layout without a variable column: VariableComma equals UnitComma, so the variable
            ' offset equals the unit offset and the index field runs up to the first comma. For
            ' "18,M3,10.857" the commas sit at 2 and 5, giving index "18", unit "M3" and value
            ' "10.857".
            IndexComma = 0
            VariableComma = 1
            UnitComma = 1
            ValueComma = 2
        Else
            'No file format recognized
            'Close reading file
            sr.Close()
            sr.Dispose()
            Exit Sub
        End If
        '
        'Loop through lines in the csv file
        Do While Not sr.EndOfStream
            ' Each remaining line is a data line, a command line, or ignored; blank lines and
            ' lines with too few commas and no '#' are skipped without any effect.
            TextLine = sr.ReadLine()
            ' Only lines that pass this count reach FindCommaPositions, which reads its comma list
            ' up to entry ValueComma - 1 and relies on there being that many entries.
            If InterfaceStringFunctions.CharacterCount(TextLine, ",") >= NrCommas Then
                FindCommaPositions(TextLine)
                ' Worked example for the long layout: in the quoted "Physical properties, main
                ' tank" line with index 11, the comma inside quotes is skipped and the field
                ' commas fall at 32, 62, 65, 79 and 81, so the index is read from 63 with length
                ' 66 - 63 - 1 = 2, giving "11". Math.Max stops the length going negative when two
                ' offsets meet.
                LineIndex = InterfaceStringFunctions.ConvertInt(TextLine.Substring(IndexCommaPosition, Math.Max(0, VariableCommaPosition - IndexCommaPosition - 1)))
                ' Same example: the unit is read from 80 with length 82 - 80 - 1 = 1, giving "M".
                Unit = TextLine.Substring(UnitCommaPosition, Math.Max(0, ValueCommaPosition - UnitCommaPosition - 1))
                'Only replace data which has a value in the comma file
                If TextLine.Length > ValueCommaPosition Then
                    Value = TextLine.Substring(ValueCommaPosition)
                    ' UnitConversion takes Value by reference and replaces it for Fahrenheit and
                    ' Kelvin readings, so it must run before ConvertDbl(Value) reads the text; for
                    ' "212" with unit "F" the stored number becomes 100 with factor 1.
                    If AllDataType(LineIndex) = 3 Then
                        UnitCF = UnitConversion(LineIndex, Unit, Value)
                        ' Example: "2.4" with unit "INCH" gets factor 0.0254 and is stored as
                        ' 0.06096.
                        AllData(LineIndex, DI) = InterfaceStringFunctions.ConvertDbl(Value) * UnitCF
                    Else
                        ' Entries of any other type keep the raw text, and the unit field is
                        ' ignored for them.
                        AllData(LineIndex, DI) = Value
                    End If
                Else
                    Value = ""
                End If
                'If impeller type is defined in csv, force auxilliary data fields to blank as well
                Select Case LineIndex
                    ' These checks read AllData after this line's assignment, so they also fire
                    ' when the line carried no value but the design already held a positive entry.
                    Case 69 'Impeller Type
                        If InterfaceStringFunctions.ConvertDbl(AllData(69, DI)) > 0 Then
                            'We found an impeller type definition, reset impeller type variant definitions
                            AllData(1088, DI) = "" 'ImpTypeVariantName
                            AllData(1087, DI) = "" 'ImpTypeVariantIndex
                        End If
                    Case 72 'Agitator Diameter
                        If InterfaceStringFunctions.ConvertDbl(AllData(72, DI)) > 0 Then
                            'We found an impeller diameter line, so force the impeller type variant again to "user defined"
                            AllData(1088, DI) = InterfaceStringFunctions.ConvertDbl(Format(InterfaceStringFunctions.ConvertDbl(AllData(72, DI)), "0.0###E+00")) 'ImpTypeVariantName
                            AllData(1087, DI) = "" 'ImpTypeVariantIndex
                        End If
                End Select
            Else
                'Too few commas, so a command text may have been found
                If TextLine.Contains("#") Then
                    'Execute the command
                    ExecuteCommands(TextLine, DI)
                End If
            End If
        Loop
        'Blanken niet gebruikte waarden tbv Excel export
        If InterfaceStringFunctions.ConvertDbl(AllData(1221, DI)) <= 0 Then AllData(1221, DI) = "" 'Op schaal gemeten waardes
        ' Runs once after the whole file, whatever lines it held; entries 1221 and 1222 become
        ' empty text unless ConvertDbl gives a positive number for them.
        If InterfaceStringFunctions.ConvertDbl(AllData(1222, DI)) <= 0 Then AllData(1222, DI) = "" 'Op schaal gemeten waardes
        ' These copies come after the loop, so for every file with a recognized header, values the
        ' file supplied for entries 47 and 1301 are replaced by entry 34, and entry 1629 is reset
        ' to False even when the file set it.
        AllData(47, DI) = AllData(34, DI)
        AllData(1301, DI) = AllData(34, DI)
        AllData(1629, DI) = False 'Dispersion system available
        '
        Finally
            'Close reading file
            sr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the multiplier CSVFileRead applies to a number read with unit UnitTekst for entry
    ''' qIndex; for Fahrenheit and Kelvin it instead rewrites ValueTekst in place and returns 1. An
    ''' empty or unlisted unit gives 1, so the number is stored as written.
    ''' </summary>
    Public Function UnitConversion(qIndex As Integer, UnitTekst As String, ByRef ValueTekst As String) As Double
        '_________________________________________________________________________________________________________
        If UnitTekst.Contains("μ") Then
            'For PSD diameter unit, the micron values ranges from 1 to 999, so we test for this along with the micro symbol
            Return 0.000001
        End If
        'First clean unit from extra characters
        '(for correct detection of unit type later)
        UnitTekst = InterfaceStringFunctions.CleanStringUpper(UnitTekst)
        ' Removing brackets and the degree sign lets units written as "(°F)" or "°C" reach the
        ' cases below as F and C.
        UnitTekst = UnitTekst.Replace("(", String.Empty)
        UnitTekst = UnitTekst.Replace(")", String.Empty)
        UnitTekst = UnitTekst.Replace("°", String.Empty)
        'Compute the conversion factor
        Select Case UnitTekst
            Case Is = "" 'No unit, so no conversion needed
                Return 1
            Case Is = "INCH" : Return 0.0254 'Conversion to meter
            ' Fahrenheit: 212 becomes (212 - 32) * 5 / 9 = 100, is formatted as "1.0E+02" and
            ' converted back, so ValueTekst holds 100 and the factor is 1; the result is rounded
            ' to five significant digits on the way.
            Case Is = "F" : ValueTekst = InterfaceStringFunctions.ConvertDbl(Format((InterfaceStringFunctions.ConvertDbl(ValueTekst) - 32) * 5 / 9, "0.0###E+00")) : Return 1 'Conversion to °C
            ' Kelvin: 300 becomes about 26.85 by plain subtraction, without the rounding step used
            ' for Fahrenheit.
            Case Is = "K" : ValueTekst = InterfaceStringFunctions.ConvertDbl(ValueTekst) - 273.15 : Return 1 'Conversion to °C
            ' Fixed factors multiply the number as read: 1.2 SG gives 1200, 2 BAR gives 200000, 5
            ' MM gives 0.005.
            Case Is = "SG" : Return 1000 'Conversion to kg/m3
            Case Is = "ATM" : Return 101325 'Conversion to N/m3
            Case Is = "BAR" : Return 100000 'Conversion to N/m3
            Case Is = "PA", "N/M2", "C" : Return 1 'No conversion needed
            Case Is = "CM" : Return 0.01 'Conversion to meter
            Case Is = "MM" : Return 0.001 'Conversion to meter
            Case Is = "UM", "MICRON" : Return 0.000001 'Conversion to meter
            Case Else
                ' For the listed units the factor depends on the entry, not on the unit text: it
                ' is the reciprocal of AllDataConversion(qIndex, 0) when that is positive, e.g. a
                ' stored 4 yields 0.25, and 1 when it is zero or negative.
                Select Case UnitTekst
                    Case Is = "BTU/FT2HRF",
                             "BTU/FT-HRF",
                             "BTU/HR",
                             "BTU/LBF",
                             "BTU/LB-HR",
                             "CFM",
                             "CP",
                             "DYNE/CM2",
                             "F/S",
                             "FT/MIN",
                             "FT/S",
                             "FT2",
                             "FT2HRF/BTU",
                             "G/L",
                             "G/L-S",
                             "GAL",
                             "GAL/HR",
                             "GAL/MIN",
                             "GAL/S",
                             "GPM",
                             "HP/1000GAL",
                             "HP/1000LB",
                             "INCH",
                             "LB",
                             "LB/HR",
                             "LB/LB",
                             "LB/S",
                             "LBF",
                             "LBF/INCH",
                             "LBF-FT",
                             "LB-FT",
                             "MG/L",
                             "MMOL/L",
                             "MMOL/L-HR",
                             "PSI"
                        If AllDataConversion(qIndex, 0) > 0 Then
                            Return 1 / AllDataConversion(qIndex, 0)
                        Else
                            Return 1
                        End If
                    ' Any unit not named above, including metric ones such as M or M3, passes with
                    ' factor 1.
                    Case Else : Return 1 'No conversion needed
                End Select
        End Select
    End Function

    ''' <summary>
    ''' Fills the offset fields from one line, taking only commas outside quoted fields as
    ''' separators. The field-number fields must already hold a layout set by CSVFileRead, and Tekst
    ''' must contain enough commas, or the list lookups below throw.
    ''' </summary>
    Public Sub FindCommaPositions(Tekst As String)
        '_________________________________________________________________________________________________________
        Dim Posities As New List(Of Integer)
        Dim EveryComma As New List(Of Integer)
        Dim InQuotes As Boolean = False

        'Find comma positions, skipping commas inside a field that starts with a quote
        For Position As Integer = 0 To Tekst.Length - 1
            If Tekst(Position) = """"c Then
                ' A quote opens a quoted field only at the start of the line or right after a
                ' comma, and any quote closes an open one; a quote inside an unquoted field is
                ' treated as text. In '"a, b",c' the comma at 2 is skipped and only the one at 6
                ' is kept.
                If InQuotes OrElse Position = 0 OrElse Tekst(Position - 1) = ","c Then InQuotes = Not InQuotes
            ElseIf Tekst(Position) = ","c Then
                EveryComma.Add(Position)
                If Not InQuotes Then Posities.Add(Position)
            End If
        Next
        ' A stray quote can hide the commas a layout needs; then every comma counts, as before.
        If Posities.Count < NrCommas Then Posities = EveryComma
        'Store comma positions
        Select Case NrCommas
            ' Each offset is the position just after comma number IndexComma, VariableComma,
            ' UnitComma or ValueComma, read from the zero-based list with "- 1".
            Case Is = 5
                'Long E-Lab file format
                'Empty files may not follow formatting
                IndexCommaPosition = Posities(IndexComma - 1) + 1
                VariableCommaPosition = Posities(VariableComma - 1) + 1
                UnitCommaPosition = Posities(UnitComma - 1) + 1
                ValueCommaPosition = Posities(ValueComma - 1) + 1
            Case Is = 3
                'Short E-Lab file format.
                'Empty files may not follow formatting
                IndexCommaPosition = 0
                VariableCommaPosition = Posities(VariableComma - 1) + 1
                UnitCommaPosition = Posities(UnitComma - 1) + 1
                ValueCommaPosition = Posities(ValueComma - 1) + 1
            Case Is = 2
                'Short file format
                IndexCommaPosition = 0
                UnitCommaPosition = Posities(UnitComma - 1) + 1
                ' With no variable column, giving the variable the unit's offset makes CSVFileRead
                ' read the index from 0 up to the comma before the unit.
                VariableCommaPosition = UnitCommaPosition
                ValueCommaPosition = Posities(ValueComma - 1) + 1
        End Select
    End Sub

    ''' <summary>
    ''' Runs one '#' command line against design DI. The text is trimmed and upper-cased and must
    ''' equal a command name exactly, except for the name,value forms handled under Case Else.
    ''' CalculateAll runs first on every call, even when the text matches no command.
    ''' </summary>
    Public Sub ExecuteCommands(ByVal CmdText As String, ByVal DI As Integer)
        '______________________________________________________________________________
        CmdText = CmdText.Trim.ToUpper
        Dim CmdValue As Double
        Dim CharacterIndex As Integer
        CalculateAll(DI) 'make sure current data are fully updated before executing a command

        Select Case CmdText
            ' Report and export unit choices only set flags here; the two UNITSTO commands also
            ' switch the GUI units.
            Case Is = "#NRSEPARATORINREPORTPOINT" : AppMain.TsComma.Checked = False
            Case Is = "#NRSEPARATORINREPORTCOMMA" : AppMain.TsComma.Checked = True
            Case Is = "#UNITSINREPORTMETRIC" : CsvUnitsInReportMetric = True
            Case Is = "#UNITSINREPORTUSCUSTOMARY" : CsvUnitsInReportMetric = False
            Case Is = "#UNITSINNEWCSVMETRIC" : CsvUnitsInNewCSVMetric = True
            Case Is = "#UNITSINNEWCSVUSCUSTOMARY" : CsvUnitsInNewCSVMetric = False
            Case Is = "#UNITSTOMETRIC"
                CsvUnitsInReportMetric = True
                CsvUnitsInNewCSVMetric = True
                FileProcessCommandString.SetGUIunitsToMetric()
            Case Is = "#UNITSTOUSCUSTOMARY"
                CsvUnitsInReportMetric = False
                CsvUnitsInNewCSVMetric = False
                FileProcessCommandString.SetGUIunitsToUSA()

            ' Each tool command is followed by CalculateAndLVupdateNoDrawing(DI) before the next
            ' file line is processed.
            Case Is = "#TOOLSREPOSITION"
                CalcToolsMenu.RelocateImpellers(DI)
                DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#TOOLSLOADMOTOR"
                CalcToolsMenu.StandardSpeedToLoadMotorAllDrives(DI)
                CalcToolsMenu.DiameterToLoadMotorAllDrives(DI)
                DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#TOOLSIMPELLERSPEED"
                CalcToolsMenu.SpeedToLoadMotorAllDrives(DI)
                DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#TOOLSIMPELLERSPEEDSTANDARD"
                CalcToolsMenu.StandardSpeedToLoadMotorAllDrives(DI)
                DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#TOOLSRESIZEIMPELLERS"
                CalcToolsMenu.DiameterToLoadMotorAllDrives(DI)
                DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#TOOLSRESIZEVISCOUSIMPELLERS"
                'Apply standard 8 impellers definitions
                For i = 0 To 7
                    CalcViscousImpellers.SetExistingViscousImpToDefault(i, DI)
                Next
                DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#TOOLSRESIZEMOTORS"
                CalcToolsMenu.SetMotorSizes(DI)
                DesignList.CalculateAndLVupdateNoDrawing(DI)

            ' Drawing toggles set the AppMain menu checks; the solids-level and colour cases also
            ' set the module flags DrawSolidsLines and DrawWithColors, so both must be kept in
            ' step when editing them.
            Case Is = "#SETTINGSDRAWFLOORON" : AppMain.TsDrawFloor.Checked = True
            Case Is = "#SETTINGSDRAWRULERSON" : AppMain.TsDrawRulers.Checked = True
            Case Is = "#SETTINGSDRAWPUMPDIRECTIONARROWSON" : AppMain.TsDrawPumpDirection.Checked = True
            Case Is = "#SETTINGSDRAWSTEADYBEARINGSANDNOZZLESON" : AppMain.TsDrawBearing.Checked = True
            Case Is = "#SETTINGSDRAWSOLIDSLEVELSON" : AppMain.TsDrawSolids.Checked = True : DrawSolidsLines = True
            Case Is = "#SETTINGSDRAWSURFACEVORTEXON" : AppMain.TsDrawSurfaceVortex.Checked = True
            Case Is = "#SETTINGSDRAWINGWITHCOLORSON" : AppMain.TsDrawColors.Checked = True : DrawWithColors = True
            Case Is = "#SETTINGSDRAWFLOOROFF" : AppMain.TsDrawFloor.Checked = False
            Case Is = "#SETTINGSDRAWRULERSOFF" : AppMain.TsDrawRulers.Checked = False
            Case Is = "#SETTINGSDRAWPUMPDIRECTIONARROWSOFF" : AppMain.TsDrawPumpDirection.Checked = False
            Case Is = "#SETTINGSDRAWSTEADYBEARINGSANDNOZZLESOFF" : AppMain.TsDrawBearing.Checked = False
            Case Is = "#SETTINGSDRAWSOLIDSLEVELSOFF" : AppMain.TsDrawSolids.Checked = False : DrawSolidsLines = False
            Case Is = "#SETTINGSDRAWSURFACEVORTEXOFF" : AppMain.TsDrawSurfaceVortex.Checked = False
            Case Is = "#SETTINGSDRAWINGWITHCOLORSOFF" : AppMain.TsDrawColors.Checked = False : DrawWithColors = False

            ' These cases only tick or untick AppMain menu items; no design data changes here.
            Case Is = "#SPEEDINRPMON" : AppMain.TsSpeedDLinRPM.Checked = True
            Case Is = "#PRESSUREBARON" : AppMain.TsPressureBar.Checked = True
            Case Is = "#PARTICLEDMMON" : AppMain.TsParticleDmm.Checked = True
            Case Is = "#PARTICLEDMICRONON" : AppMain.TsParticleDmicron.Checked = True
            Case Is = "#FLOWRATEM3HRON" : AppMain.TsFlowRateM3HR.Checked = True
            Case Is = "#FLOWRATEM3MINON" : AppMain.TsFlowRateM3MIN.Checked = True
            Case Is = "#TURBULENCEDETAILSON" : AppMain.TsTurbulenceDetails.Checked = True
            Case Is = "#ADDITIONALNJSMETHODSON" : AppMain.TsAdditionalNjsmethods.Checked = True
            Case Is = "#MPHASEON" : AppMain.TsMphase.Checked = True
            Case Is = "#MIXINGINTENSITYON" : AppMain.TsMixingIntensity.Checked = True
            Case Is = "#SPEEDINRPMOFF" : AppMain.TsSpeedDLinRPM.Checked = False
            Case Is = "#PRESSUREBAROFF" : AppMain.TsPressureBar.Checked = False
            Case Is = "#PARTICLEDMMOFF" : AppMain.TsParticleDmm.Checked = False
            Case Is = "#PARTICLEDMICRONOFF" : AppMain.TsParticleDmicron.Checked = False
            Case Is = "#FLOWRATEM3HROFF" : AppMain.TsFlowRateM3HR.Checked = False
            Case Is = "#FLOWRATEM3MINOFF" : AppMain.TsFlowRateM3MIN.Checked = False
            Case Is = "#TURBULENCEDETAILSOFF" : AppMain.TsTurbulenceDetails.Checked = False
            Case Is = "#ADDITIONALNJSMETHODSOFF" : AppMain.TsAdditionalNjsmethods.Checked = False
            Case Is = "#MPHASEOFF" : AppMain.TsMphase.Checked = False
            Case Is = "#MIXINGINTENSITYOFF" : AppMain.TsMixingIntensity.Checked = False

            ' The first argument, 1 to 17, selects the impeller system in the order of these
            ' cases; the third is 0 for CREATE commands and CsvQuickDesignMinimumMscaleValue for
            ' QD commands, which otherwise make the same call.
            Case Is = "#CREATEPITCHEDBLADE" : DesignNewImpellerSystem(1, DI, 0, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#CREATEHYDROFOIL" : DesignNewImpellerSystem(2, DI, 0, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#CREATEGASDISPERSION" : DesignNewImpellerSystem(3, DI, 0, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#CREATEHELICALRIBBONIMPELLER" : DesignNewImpellerSystem(4, DI, 0, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#CREATEANCHORIMPELLER" : DesignNewImpellerSystem(5, DI, 0, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#CREATEMATERIALDRAWDOWN" : DesignNewImpellerSystem(6, DI, 0, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#CREATESURFACEVORTEX" : DesignNewImpellerSystem(7, DI, 0, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#CREATESOLIDSSUSPENSION" : DesignNewImpellerSystem(8, DI, 0, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#CREATETHREEPHASE" : DesignNewImpellerSystem(9, DI, 0, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#CREATEGLASSLINED" : DesignNewImpellerSystem(10, DI, 0, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#CREATEFLOATINGSOLIDS" : DesignNewImpellerSystem(11, DI, 0, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#CREATEDISPERSIONROTORSTATOR" : DesignNewImpellerSystem(12, DI, 0, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#CREATEUNBAFFLEDHYDROFOIL" : DesignNewImpellerSystem(13, DI, 0, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#CREATEWIDEBLADEHYDROFOIL" : DesignNewImpellerSystem(14, DI, 0, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#CREATEMAGNETICIMPELLER" : DesignNewImpellerSystem(15, DI, 0, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#CREATESIDEENTERING" : DesignNewImpellerSystem(16, DI, 0, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#CREATECOUNTERFLOWIMPELLER" : DesignNewImpellerSystem(17, DI, 0, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)

            ' QD commands use whatever minimum M-scale value is current, so a "#QDSETMINMSCALE,n"
            ' line must come earlier in the file to affect them.
            Case Is = "#QDPITCHEDBLADE" : DesignNewImpellerSystem(1, DI, CsvQuickDesignMinimumMscaleValue, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#QDHYDROFOIL" : DesignNewImpellerSystem(2, DI, CsvQuickDesignMinimumMscaleValue, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#QDGASDISPERSION" : DesignNewImpellerSystem(3, DI, CsvQuickDesignMinimumMscaleValue, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#QDHELICALRIBBONIMPELLER" : DesignNewImpellerSystem(4, DI, CsvQuickDesignMinimumMscaleValue, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#QDANCHORIMPELLER" : DesignNewImpellerSystem(5, DI, CsvQuickDesignMinimumMscaleValue, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#QDMATERIALDRAWDOWN" : DesignNewImpellerSystem(6, DI, CsvQuickDesignMinimumMscaleValue, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#QDSURFACEVORTEX" : DesignNewImpellerSystem(7, DI, CsvQuickDesignMinimumMscaleValue, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#QDSOLIDSSUSPENSION" : DesignNewImpellerSystem(8, DI, CsvQuickDesignMinimumMscaleValue, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#QDTHREEPHASE" : DesignNewImpellerSystem(9, DI, CsvQuickDesignMinimumMscaleValue, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#QDGLASSLINED" : DesignNewImpellerSystem(10, DI, CsvQuickDesignMinimumMscaleValue, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#QDFLOATINGSOLIDS" : DesignNewImpellerSystem(11, DI, CsvQuickDesignMinimumMscaleValue, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#QDDISPERSIONROTORSTATOR" : DesignNewImpellerSystem(12, DI, CsvQuickDesignMinimumMscaleValue, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#QDUNBAFFLEDHYDROFOIL" : DesignNewImpellerSystem(13, DI, CsvQuickDesignMinimumMscaleValue, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#QDWIDEBLADEHYDROFOIL" : DesignNewImpellerSystem(14, DI, CsvQuickDesignMinimumMscaleValue, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#QDMAGNETICIMPELLER" : DesignNewImpellerSystem(15, DI, CsvQuickDesignMinimumMscaleValue, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#QDSIDEENTERING" : DesignNewImpellerSystem(16, DI, CsvQuickDesignMinimumMscaleValue, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)
            Case Is = "#QDCOUNTERFLOWIMPELLER" : DesignNewImpellerSystem(17, DI, CsvQuickDesignMinimumMscaleValue, 0, False) : DesignList.CalculateAndLVupdateNoDrawing(DI)

            ' Design slot 2 serves as the work area: DI is copied into it, DsgnActive points at it
            ' during DoScaleUp, then the previous active design is restored and slot 2 is copied
            ' back into DI. Whatever slot 2 held before is overwritten.
            Case Is = "#SCALEUPPERFORMSCALEUP"
                'First update currently active data
                CalcAll.CalculateAll(DI)
                'Define the temporary ScaleUp design
                DesignListManagement.AllDataCopyDesign(DI, 2)
                'Perform the scale up
                Dim KeepActiveDsgn As Integer = DsgnActive
                DsgnActive = 2
                CodePanelScaleUp.DoScaleUp(True)
                'Restore active design and data
                DsgnActive = KeepActiveDsgn
                DesignListManagement.AllDataCopyDesign(2, DI) 'Source=design index 2 = ScaleUp design
            ' Criterion commands write the same text to entry 1071 and to the scale-up panel's
            ' combo box, so a later "#SCALEUPPERFORMSCALEUP" line copies it into slot 2 with the
            ' rest of the design.
            Case Is = "#SCALEUPEQUALBLENDTIME" : AllData(1071, DI) = "Equal Blend Time" : PanelScaleUp.CbScaleUpCriterion.Text = AllData(1071, DI)
            Case Is = "#SCALEUPEQUALFROUDENUMBER" : AllData(1071, DI) = "Equal Impeller Froude Number" : PanelScaleUp.CbScaleUpCriterion.Text = AllData(1071, DI)
            Case Is = "#SCALEUPEQUALREYNOLDSNUMBER" : AllData(1071, DI) = "Equal Impeller Reynolds Number" : PanelScaleUp.CbScaleUpCriterion.Text = AllData(1071, DI)
            Case Is = "#SCALEUPEQUALSHEARRATES" : AllData(1071, DI) = "Equal Impeller Shear Rate" : PanelScaleUp.CbScaleUpCriterion.Text = AllData(1071, DI)
            Case Is = "#SCALEUPEQUALMSCALE" : AllData(1071, DI) = "Equal M-Scale / Bulk Fluid Velocities" : PanelScaleUp.CbScaleUpCriterion.Text = AllData(1071, DI)
            Case Is = "#SCALEUPEQUALPOWERPERVOLUME" : AllData(1071, DI) = "Equal Power per Volume" : PanelScaleUp.CbScaleUpCriterion.Text = AllData(1071, DI)
            Case Is = "#SCALEUPEQUALTIPSPEED" : AllData(1071, DI) = "Equal Tip Speed" : PanelScaleUp.CbScaleUpCriterion.Text = AllData(1071, DI)
            Case Is = "#SCALEUPEQUALTORQUEPERVOLUME" : AllData(1071, DI) = "Equal Torque per Volume" : PanelScaleUp.CbScaleUpCriterion.Text = AllData(1071, DI)
            Case Is = "#SCALEUPEQUALTURBULENTDISSIPATIONRATE" : AllData(1071, DI) = "Equal Turbulent Dissipation Rate" : PanelScaleUp.CbScaleUpCriterion.Text = AllData(1071, DI)
            Case Is = "#SCALEUPEQUALTURBULENTEDCF" : AllData(1071, DI) = "Equal Turbulent EDCF" : PanelScaleUp.CbScaleUpCriterion.Text = AllData(1071, DI)

            Case Else
                ' Commands with a value take the form name,value. The comma must be neither first
                ' nor last, and everything after it with commas removed is parsed:
                ' "#QDSETMINMSCALE,7" gives 7.
                CharacterIndex = CmdText.IndexOf(",")
                If CharacterIndex > 0 And CharacterIndex < CmdText.Length - 1 Then
                    CmdValue = InterfaceStringFunctions.ConvertDbl(CmdText.Substring(CharacterIndex).Replace(",", ""))
                    ' Values that are not above zero are dropped; the name tests below use
                    ' Contains, so the command only has to include the keyword.
                    If CmdValue > 0 Then
                        'QuickDesignMinimumMscale
                        If CmdText.Contains("QDSETMINMSCALE") Then
                            'M-scale values in csv file are expressed as integers from 1 to 10
                            'This is the same as the index (1 to 10) in the combobox
                            'The actual M-scale value (from 1 to 10) depends on the fluid viscosity, among other things
                            'So we define the M-scale csv value as an integer, and the index value as the csv value rounded
                            CsvQuickDesignMinimumMscaleValue = CInt(Math.Min(10, Math.Max(1, CmdValue)))
                            ' The label set here is what the quick design panel's combo box shows;
                            ' the number itself stays in CsvQuickDesignMinimumMscaleValue for the
                            ' QD commands.
                            Select Case CInt(CsvQuickDesignMinimumMscaleValue)
                                Case 1 : CsvQuickDesignMinimumMscale = "1 (Slow)"
                                Case 2 : CsvQuickDesignMinimumMscale = "2 (Mild)"
                                Case 3 : CsvQuickDesignMinimumMscale = "3 (Moderate)"
                                Case 4 : CsvQuickDesignMinimumMscale = "4 (Intermediate)"
                                Case 5 : CsvQuickDesignMinimumMscale = "5 (Medium)"
                                Case 6 : CsvQuickDesignMinimumMscale = "6 (Medium-Strong)"
                                Case 7 : CsvQuickDesignMinimumMscale = "7 (Strong)"
                                Case 8 : CsvQuickDesignMinimumMscale = "8 (Very Strong)"
                                Case 9 : CsvQuickDesignMinimumMscale = "9 (Powerful)"
                                Case 10 : CsvQuickDesignMinimumMscale = "10 (Very Powerful)"
                            End Select
                            PanelQuickAgitatorDesign.CbMscaleInput.Text = CsvQuickDesignMinimumMscale
                        ElseIf CmdText.Contains("SCALEUPNEWDIAMETERINMETER") Then
                            ' Values outside 0.01 to 100 are ignored; accepted ones go both to
                            ' CsvScaleUpNewDiameter and to entry 1068 of the design.
                            If CmdValue >= 0.01 And CmdValue <= 100 Then
                                CsvScaleUpNewDiameter = CmdValue
                                AllData(1068, DI) = CmdValue
                            End If
                        ElseIf CmdText.Contains("SCALEUPNEWSTRAIGHTSIDETODIAMETERRATIO") Then
                            ' Same range and double write as the diameter, into CsvScaleUpNewSSD
                            ' and entry 1069.
                            If CmdValue >= 0.01 And CmdValue <= 100 Then
                                CsvScaleUpNewSSD = CmdValue
                                AllData(1069, DI) = CmdValue
                            End If
                        ElseIf CmdText.Contains("SCALEUPNEWPRESSUREINPASCAL") Then
                            ' Accepts 0.01 to 10,000,000; for example 200000 is stored in
                            ' CsvScaleUpNewPressure and in entry 1070.
                            If CmdValue >= 0.01 And CmdValue <= 10000000 Then
                                CsvScaleUpNewPressure = CmdValue
                                AllData(1070, DI) = CmdValue
                            End If
                        End If
                    End If
                End If
        End Select
    End Sub

End Module
