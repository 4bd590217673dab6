' Builds a one-page HTML datasheet for one design, plus a PNG of the tank sketch, from the values
' held in AppMainCode.AllData and the AllDataFunctionCalls accessors. KMFileSaveDataSheetAs asks
' the user for a target file, removes any old copy and hands the path to SaveDataSheet.
' SaveDataSheet can also write to a numbered temporary slot, advancing the shared
' AppMainCode.DataSheetFileNr counter so that the next call uses the next slot. Before writing any
' line it runs CalcAll.CalculateAll and InterfacePrettyNumbers.FillAllDataDesignPretty, then
' writes header, vessel, process, liquid, drive, impeller, multiphase and message rows in a fixed
' order. DriveMechString supplies the optional critical-speed and stress text for each drive row.
Option Strict Off
Option Explicit On

Imports System.IO

Module FileSaveDataSheet
    ''' <summary>
    ''' Lets the user save the datasheet under a chosen name, then calls SaveDataSheet in
    ''' explicit-path mode. AppMainCode.ActiveFileName is saved on entry and put back on both the
    ''' normal and the error exit.
    ''' </summary>
    Public Sub KMFileSaveDataSheetAs(DI As Integer)

        Dim lStrFilePath As String
        Dim ShortFileName As String
        ShortFileName = AppMainCode.ActiveFileName
        lStrFilePath = ""
        With AppMainCode.AppMain.SaveFileDialogFenviNo
            .Title = "Save FenviNo Datasheet"
            .DefaultExt = "HTML"
            .Filter = "HTML files|*.HTML|" &
                     "All files|*.*"
            .InitialDirectory = AppMainCode.PathToTheOpenFolder
            ' The suggested name is built from the open file name without its ".fenvino" part. VB
            ' Replace is case-sensitive by default, so only that exact lower-case spelling is
            ' removed.
            lStrFilePath = Replace(AppMainCode.ActiveFileName, ".fenvino", "")
            ' The number uses the same offset of 5 as the "Design:" row: DsgnActive 7 gives 7 + 1
            ' - 6 = 2, so "Tank.fenvino" becomes "Tank_002_DataSheet".
            lStrFilePath = lStrFilePath & "_" & Format(AppMainCode.DsgnActive + 1 - 6, "000") & "_DataSheet"
            ' Only the bare name is put in the dialog, because the folder comes from
            ' InitialDirectory.
            .FileName = Path.GetFileName(lStrFilePath)
            ' Any result other than Cancel is treated as acceptance.
            If .ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
                'One or more files selected
                lStrFilePath = .FileName
                If lStrFilePath.Trim <> "" Then
                    Try
                        ' If the existing file cannot be deleted, the Catch shows a message and
                        ' exits, and nothing is written.
                        If File.Exists(.FileName) Then
                            File.Delete(.FileName)
                        End If
                        ' SendFile is False and the path is not empty, so SaveDataSheet takes its
                        ' explicit-path branch and leaves lStrFilePath unchanged.
                        SaveDataSheet(DI, lStrFilePath, False)
                    Catch ex As Exception
                        MsgBox("The datasheet could not be saved: " & ex.Message, MsgBoxStyle.Exclamation)
                        AppMainCode.ActiveFileName = ShortFileName
                        Exit Sub
                    End Try
                End If
            End If
        End With
        AppMainCode.ActiveFileName = ShortFileName
    End Sub
    ''' <summary>
    ''' Writes the page to FileWriteName, or to a temporary slot file when SendFile is set or the
    ''' name is empty. In the slot case the final path is passed back through the ByRef
    ''' FileWriteName. If no writer can be opened, it returns without writing anything.
    ''' </summary>
    Public Sub SaveDataSheet(DI As Integer, ByRef FileWriteName As String, Optional ByVal SendFile As Boolean = False)
        Dim PngFileName As String
        ' Always True here, so the drawing block always runs.
        Dim WriteDrawing As Boolean = True
        Dim sw1 As StreamWriter
        ' This timestamp goes into both slot file names, so each temporary page and its PNG get a
        ' distinct pair of names.
        Dim TS As String = DateTime.Now.ToString("yyMMdd-HHmmss")
        Dim IND As Integer
        Dim IMP As Integer
        Dim S As String
        Dim S2 As String

        ' An HTML character reference for a tab character, placed between each row label and its
        ' value.
        Dim TAB As String = "&#9;"
        Dim TAB4 As String = "&nbsp;"
        ' One starting &nbsp; plus 20 from the loop gives 21 non-breaking spaces. The result is a
        ' fixed-width empty cell used as padding in the header table.
        For IND = 1 To 20
            TAB4 = TAB4 & "&nbsp;"
        Next
        TAB4 = "<td>" & TAB4 & "</td>"

        ' Slot mode: "x.HTML" from the slot path becomes "x_TS.png" and "x_TS.HTML", so the page
        ' and the image sit in the same folder.
        If SendFile Or FileWriteName = "" Then
            Try
                FileWriteName = AppMainCode.PathFileTempHTMLdatasheet(AppMainCode.DataSheetFileNr)
                PngFileName = FileWriteName.Replace(".HTML", "_" & TS & ".png")
                Dim KMFile As String
                KMFile = PngFileName.Replace(".png", ".HTML")
                sw1 = New StreamWriter(KMFile)
                FileWriteName = KMFile
            Catch ex As Exception 'Could be still open or not available!
                ' If the slot file cannot be opened, the counter moves to the next slot and wraps
                ' from 99 back to 1, then one more attempt is made.
                AppMainCode.DataSheetFileNr += 1
                If AppMainCode.DataSheetFileNr = 99 Then AppMainCode.DataSheetFileNr = 1
                Try
                    Reset()
                    FileWriteName = AppMainCode.PathFileTempHTMLdatasheet(AppMainCode.DataSheetFileNr)
                    PngFileName = FileWriteName.Replace(".HTML", "_" & TS & ".png")
                    Dim KMFile As String
                    KMFile = PngFileName.Replace(".png", ".HTML")
                    sw1 = New StreamWriter(KMFile)
                    FileWriteName = KMFile
                Catch ex2 As Exception
                    ' After a second failure the counter still advances, so the next call starts
                    ' on a fresh slot. The method then exits with no writer and no output.
                    AppMainCode.DataSheetFileNr += 1
                    If AppMainCode.DataSheetFileNr = 99 Then AppMainCode.DataSheetFileNr = 1
                    Reset()
                    Exit Sub
                End Try
            End Try
        Else
            Try
                ' Explicit mode: the PNG takes the page name with a .png extension, in the same
                ' folder.
                PngFileName = Path.ChangeExtension(FileWriteName, ".png")
                sw1 = New StreamWriter(FileWriteName)
            Catch ex As Exception
                Reset()
                Exit Sub
            End Try
        End If
        ' After a writer opens, the counter advances once more, keeping the slot number in the
        ' range 1 to 98. For example, 98 becomes 99 and is then set to 1.
        AppMainCode.DataSheetFileNr += 1
        If AppMainCode.DataSheetFileNr = 99 Then AppMainCode.DataSheetFileNr = 1

        ' Every later row reads AllData, so this call and the next one must stay ahead of the
        ' first write. The calculation runs for DsgnActive while most rows read AllData column 1
        ' or column DI.
        CalcAll.CalculateAll(AppMainCode.DsgnActive) 'Performs the calculation, MUST be there!
        ' The decimal-comma menu setting is passed on here. Rows below also apply DecSep or
        ' DecSepUI to individual values.
        Call InterfacePrettyNumbers.FillAllDataDesignPretty(DI, AppMainCode.AppMain.TsComma.Checked)

        Try
            sw1.WriteLine("<!DOCTYPE html>")
            sw1.WriteLine("<html>")
            sw1.WriteLine("<head><style> #main {margin: auto; } </style>")
            sw1.WriteLine("<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">")
            sw1.WriteLine("<meta name=""description"" content=""FenviNo Datasheet"">")
            sw1.WriteLine("</head>")
            sw1.WriteLine("<body id=""main"" text=""#000000"" bgcolor=""#FFFFFF"" link=""#0000FF"" vlink=""#551A8B"" alink=""#FF0000"" valign=""top"" style=""font-family:'Arial'"">")

            sw1.WriteLine("<p>")
            sw1.WriteLine("<table COLS=4 WIDTH=""100%"" border=""0px"" bordercolor=""white"" style=""font-size: 24px;""><col style=""width:30%"">")
            ' The brand shown in the header cell depends on the license check.
            If CodePanelLicenseCheck.LicensedToNorleZa() Then
                sw1.WriteLine("<td><b>NORLEZA</b>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;</td>")
            Else
                sw1.WriteLine("<td><b>FenviNo</b>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;</td>")
            End If

            sw1.WriteLine("<td><b>Datasheet</b></td>")
            sw1.WriteLine(TAB4)
            sw1.WriteLine(TAB4)
            sw1.WriteLine("</table>")

            sw1.WriteLine("<p style=""text-align: Left;""> ")
            sw1.WriteLine("Date / Time: " & TAB & DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss") & "<br>" & vbCrLf)
            sw1.WriteLine("File Name: " & TAB & Path.GetFileName(AppMainCode.ActiveFileName) & "<br>")
            sw1.WriteLine("File Path: " & TAB & AppMainCode.ActiveFileName & "<br>")
            ' The design number shown is DI minus 5, so DI 6 prints "Design: 1".
            sw1.WriteLine("Design: " & TAB & DI - 5 & " " & CodeTabReport.DesignCheckHTMLcode(DI) & "<br>")
            ' Entry IND of Projekt is paired with entry IND + 6. A pair is written only when both
            ' entries are non-blank.
            For IND = 0 To 5
                If AllDataFunctionCalls.Projekt(IND).Trim <> "" And AllDataFunctionCalls.Projekt(IND + 6).Trim <> "" Then
                    sw1.WriteLine(AllDataFunctionCalls.Projekt(IND) & TAB & AllDataFunctionCalls.Projekt(IND + 6) & "<br>")
                End If
            Next
            If AppMainCode.AllData(649, DI).Trim <> "" Then sw1.WriteLine("Tag: " & TAB & AppMainCode.AllData(649, DI) & "<br>")
            If AppMainCode.AllData(650, DI).Trim <> "" Then sw1.WriteLine("Comment: " & TAB & AppMainCode.AllData(650, DI) & "<br>")

            ' Projekt(12) is written as notes after the default prompt text is removed in both
            ' casings and "[NL]" and CRLF are turned into <br>. If nothing is left, no notes row
            ' appears.
            S = AllDataFunctionCalls.Projekt(12)
            If S <> "" Then S = S.Replace("Enter detailed project description", "")
            If S <> "" Then S = S.Replace("Enter Detailed Project Description", "")
            If S <> "" Then S = S.Replace("[NL]", "<br>")
            If S <> "" Then S = S.Replace(vbCrLf, "<br>")
            If S <> "" Then sw1.WriteLine("Project Notes: " & TAB & S & "<br>")

            sw1.WriteLine("</p>")

            'WRITE a .png drawing file
            If WriteDrawing Then
                ' The page shows whatever TankSketch.BackgroundImage holds after this call, so the
                ' drawing must come before the save below.
                CodeTabDrawing.DrawTankSketch(DI, 0)
                ' Any old image is deleted first, so the save writes a fresh file.
                If File.Exists(PngFileName) Then
                    File.Delete(PngFileName)
                End If
                AppMainCode.AppMain.TankSketch.BackgroundImage.Save(PngFileName)
                sw1.WriteLine("<table COLS=1 WIDTH=""100%"" border=""0"">")
                sw1.WriteLine("<tr valign=""center"" align=""left"" style=""height:330px;""><td>")
                S = "<img SRC="
                ' Only the file name goes into SRC, so the page finds the image only while the PNG
                ' stays beside the HTML file.
                S = S & "" & Chr(34) & Path.GetFileName(PngFileName) & Chr(34) & ""
                ' The height is fixed at 320 and the width keeps the aspect ratio: an 800 x 400
                ' image gives width 320 * 800 / 400 = 640.
                S = S & " BORDER=0 height=320 width=" & CInt(320 * AppMainCode.AppMain.TankSketch.BackgroundImage.Width / AppMainCode.AppMain.TankSketch.BackgroundImage.Height)
                S = S & " alt=""FenviNo Drawing"">"
                sw1.WriteLine(S)
                sw1.WriteLine("</td></tr>")
                sw1.WriteLine("</table>")
            End If

            S = "Vessel: " & TAB & AllDataFunctionCalls.VesselStyleAD(DI) & ". "
            ' The volume is computed directly for DsgnActive, not read from AllData.
            S = S & InterfacePrettyNumbers.DecSep(InterfacePrettyNumbers.StringFromDouble(CalcVolumesLevels.TotalVesselVolume(AppMainCode.DsgnActive, True), 72))
            S2 = "m<sup>3</sup>. "
            If Not AppMainCode.MetricUnits Then S2 = " Gal. "
            S = S & S2
            ' Every style takes its first dimension from AllData column 1. The second dimension is
            ' the vessel height, except for horizontal cylinders, which use VesselBeam. Conical,
            ' multilevel and unknown styles are treated like a plain cylinder.
            Select Case AllDataFunctionCalls.VesselStyleAD(DI)
                Case "Cylindrical"
                    S = S & "IDxHt: "
                    S = S & AppMainCode.AllData(51, 1) & " x "
                    S = S & InterfacePrettyNumbers.StringFromDouble(AllDataFunctionCalls.VesselHeight(DI), 48)
                Case "Rectangular"
                    S = S & "LxWxHt: "
                    S = S & AppMainCode.AllData(54, 1) & " x "
                    S = S & AppMainCode.AllData(53, 1) & " x "
                    S = S & InterfacePrettyNumbers.StringFromDouble(AllDataFunctionCalls.VesselHeight(DI), 48)
                Case "Cylindrical - Horizontal"
                    S = S & "IDxHt: "
                    S = S & AppMainCode.AllData(51, 1) & " x "
                    S = S & InterfacePrettyNumbers.StringFromDouble(AllDataFunctionCalls.VesselBeam(DI), 48)
                Case "Cylindrical - Conical", "Cylindrical - Multilevel"
                    S = S & "IDxHt: "
                    S = S & AppMainCode.AllData(51, 1) & " x "
                    S = S & InterfacePrettyNumbers.StringFromDouble(AllDataFunctionCalls.VesselHeight(DI), 48)
                Case Else
                    S = S & "IDxHt: "
                    S = S & AppMainCode.AllData(51, 1) & " x "
                    S = S & InterfacePrettyNumbers.StringFromDouble(AllDataFunctionCalls.VesselHeight(DI), 48)
            End Select
            ' DecSep runs over the whole assembled row, including the volume part that was already
            ' passed through DecSep.
            S = InterfacePrettyNumbers.DecSep(S)
            S2 = " m "
            If Not AppMainCode.MetricUnits Then S2 = " inch "
            S = S & S2 & " <br>"
            sw1.WriteLine(S)
            ' A leading &nbsp; stands in for the label, so this row lines up as a continuation of
            ' the vessel row.
            S = "&nbsp;" & TAB & " "
            If AllDataFunctionCalls.VesselMaterialName(DI).Trim <> "" _
            Then S = S & AllDataFunctionCalls.VesselMaterialName(DI).Replace("Stainless Steel", "Stainless") & ". "
            ' Sealing is left out when the top head style contains "Open", even if a sealing value
            ' is set.
            If AllDataFunctionCalls.Sealing(DI).Trim <> "" And Not AllDataFunctionCalls.TopHeadStyle(DI).Contains("Open") _
            Then S = S & AllDataFunctionCalls.Sealing(DI) & ". "
            If AllDataFunctionCalls.WettedPartsMaterial(DI).Trim <> "" Then S = S & "Wetted Parts: " & AllDataFunctionCalls.WettedPartsMaterial(DI).Replace("Stainless Steel", "Stainless")
            S = S & " <br>"
            sw1.WriteLine(S)

            S = "Process: " & TAB & " "
            S = S & InterfacePrettyNumbers.DecSep(AppMainCode.AllData(65, 1))
            S2 = "&deg;C. "
            If Not AppMainCode.MetricUnits Then S2 = "&deg;F. "
            S = S & S2
            ' The pressure unit is psi for non-metric units. For metric units it is Bar or Atm,
            ' depending on the TsPressureBar menu item.
            S = S & InterfacePrettyNumbers.DecSep(AppMainCode.AllData(66, 1))
            If Not AppMainCode.MetricUnits Then
                S2 = " psi. "
            Else
                If AppMainCode.AppMain.TsPressureBar.Checked Then
                    S2 = " Bar. "
                Else
                    S2 = " Atm. "
                End If
            End If
            S = S & S2
            S = S & "Level: " & InterfacePrettyNumbers.DecSep(AppMainCode.AllData(69, 1))
            S2 = " m. "
            If Not AppMainCode.MetricUnits Then S2 = " inch. "
            S = S & S2

            S = S & "Volume: " & InterfacePrettyNumbers.DecSep(AppMainCode.AllData(72, 1))
            S2 = " m<sup>3</sup>"
            If Not AppMainCode.MetricUnits Then S2 = " Gal"
            S = S & S2 & " <br>"
            sw1.WriteLine(S)

            S = "Liquid: " & TAB & " " & AllDataFunctionCalls.LiquidName(0, DI) & ". "
            ' The sub- and superscript conversion runs on the name part only, before the density
            ' and viscosity are appended.
            S = AppMainCode.ReplaceSubSuperscriptNumbersWithHTML(S)
            If AppMainCode.MetricUnits Then
                S = S & InterfacePrettyNumbers.DecSep(AppMainCode.AllData(76, 1)) & " kg/m<sup>3</sup>. "
            Else
                S = S & "SG: " & InterfacePrettyNumbers.DecSep(AppMainCode.AllData(76, 1)) & ". "
            End If
            ' Power-law and yield-stress fluids get a label instead of a viscosity figure. Only
            ' the remaining models print AllData(78, 1).
            Select Case AllDataFunctionCalls.ViscosityModel(0, DI)
                Case "Power Law"
                    S = S & " Power law fluid "
                Case "Yield Stress"
                    S = S & " Yield stress fluid "
                Case Else
                    S = S & "Visc: " & AppMainCode.AllData(78, 1)
                    S2 = "mPa.s "
                    If Not AppMainCode.MetricUnits Then S2 = " cP"
                    S = S & S2
            End Select
            S = S & " <br>"
            sw1.WriteLine(S)

            If AllDataFunctionCalls.SecondaryLiquid(DI) Then
                S = "Second Liquid: " & TAB & " " & AllDataFunctionCalls.LiquidName(1, DI) & ". "
                S = AppMainCode.ReplaceSubSuperscriptNumbersWithHTML(S)
                If AppMainCode.MetricUnits Then
                    S = S & InterfacePrettyNumbers.DecSep(AppMainCode.AllData(88, 1)) & " kg/m<sup>3</sup>. "
                Else
                    S = S & "SG: " & InterfacePrettyNumbers.DecSep(AppMainCode.AllData(88, 1)) & ". "
                End If
                Select Case AllDataFunctionCalls.ViscosityModel(1, DI)
                    Case "Power Law"
                        S = S & " Power law fluid "
                    Case "Yield Stress"
                        S = S & " Yield stress fluid "
                    Case Else
                        S = S & AppMainCode.AllData(90, 1)
                        S2 = "mPa.s "
                        If Not AppMainCode.MetricUnits Then S2 = " cP"
                        S = S & S2
                End Select
                S = S & " <br>"
                sw1.WriteLine(S)
            End If
            ' Continuous or Batch always opens the phenomena row, and each active phenomenon flag
            ' is appended after it.
            If AllDataFunctionCalls.ContSTR(DI) Then S = "Phenomena: " & TAB & " Continuous. " Else S = "Phenomena: " & TAB & " Batch. "
            If AllDataFunctionCalls.GasDispersion(DI) Then S = S & " Gassed. "
            If AllDataFunctionCalls.SolidSuspension(DI) Then S = S & " Solids. "
            If AllDataFunctionCalls.HeatTransfer(DI) Then S = S & " Heat transfer. "
            If AllDataFunctionCalls.LiquidDispersion(DI) Then S = S & " Liquid Dispersion. "
            S = S & " <br>"
            sw1.WriteLine(S)

            'Continuous flow

            If AllDataFunctionCalls.ContSTR(DI) And CalcAll.ResidenceTime(DI) > 0 And AllDataFunctionCalls.LiquidFlowRate(DI) > 0 Then
                S = "Continuous Flow: " & TAB & " "
                If AppMainCode.MetricUnits And AppMainCode.AppMain.TsFlowRateM3HR.Checked Then
                    S = S & AppMainCode.AllData(95, 1) & " m<sup>3</sup>/hr. " 'Continuous flow rate
                ElseIf AppMainCode.MetricUnits And AppMainCode.AppMain.TsFlowRateM3MIN.Checked Then
                    S = S & AppMainCode.AllData(95, 1) & " m<sup>3</sup>/min. " 'Continuous flow rate
                ElseIf AppMainCode.MetricUnits Then
                    S = S & AppMainCode.AllData(95, 1) & " m<sup>3</sup>/s. " 'Continuous flow rate
                Else
                    S = S & AppMainCode.AllData(95, 1) & " gal/min. " 'Continuous flow rate
                End If
                S = S & "RT: " & InterfacePrettyNumbers.TimeString(CalcAll.ResidenceTime(DI)) & " (h:m:s). "
                S = S & "RT/BlendT: " & InterfacePrettyNumbers.DecSep(InterfacePrettyNumbers.PFNnoZero2digits(CalcAll.ResidenceTimeOverBlendTime(DI)))
                S = S & " <br>"
                sw1.WriteLine(S)
            End If

            ' Up to four drives are listed. Drive 0 is labelled "Main Drive" and the others use
            ' IND + 1, so IND 2 prints "Drive 3".
            For IND = 0 To 3
                If AllDataFunctionCalls.DriveSet(IND, DI) Then
                    If IND = 0 Then S = "Main Drive: " & TAB Else S = "Drive " & IND + 1 & ": " & TAB & " "
                    If AppMainCode.MetricUnits Then
                        If Not AppMainCode.AppMain.TsSpeedDLinRPM.Checked Then
                            S = S & Format(AllDataFunctionCalls.DriveKW(IND, DI), "0.##") & "kW@" & Format(AllDataFunctionCalls.DriveRPS(IND, DI), "0.##") & "rev/s"
                        Else
                            S = S & Format(AllDataFunctionCalls.DriveKW(IND, DI), "0.##") & "kW@" & Format(AllDataFunctionCalls.DriveRPM(IND, DI), "0.#") & "RPM"
                        End If
                    Else
                        S = S & Format(AllDataFunctionCalls.DriveHP(IND, DI), "0.##") & "HP@" & Format(AllDataFunctionCalls.DriveRPM(IND, DI), "0.#") & "RPM"
                    End If
                    ' Each drive's values sit at a fixed stride: load at 1244 + 3 * IND and shaft
                    ' at 410 + 20 * IND. IND 2 reads rows 1250 and 450.
                    S = S & ". " & InterfacePrettyNumbers.DecSep(AppMainCode.AllData(1244 + 3 * IND, 1)) & "% load."
                    If AppMainCode.MetricUnits Then
                        S = S & InterfacePrettyNumbers.DecSep(AppMainCode.AllData(410 + 20 * IND, 1)) & " m shaft"
                    Else
                        S = S & InterfacePrettyNumbers.DecSep(AppMainCode.AllData(410 + 20 * IND, 1)) & " inch shaft"
                    End If
                    S = S & " <br>"
                    sw1.WriteLine(S)
                    S = DriveMechString(IND, DI)
                    If S <> "" Then
                        ' A TAB is put after "Critical speed:" so the mechanical row lines up with
                        ' the other value columns.
                        S = S.Replace("Critical speed:", "Critical speed:" & TAB)
                        S = S & " <br>"
                        sw1.WriteLine(S)
                    End If

                    S2 = " m "
                    If Not AppMainCode.MetricUnits Then S2 = " inch "
                    ' Declared with an initializer inside the loop, so it resets to True for each
                    ' drive. Only the first impeller on a drive gets the "Impellers:" label.
                    Dim FirstImpeller As Boolean = True
                    For IMP = 0 To 7
                        ' All eight impeller slots are scanned for each drive, and a slot is
                        ' listed under the drive whose number matches its ImpConnectedDrive.
                        If AllDataFunctionCalls.ImpSet(IMP, DI) And AllDataFunctionCalls.ImpConnectedDrive(IMP, DI) = IND Then
                            If FirstImpeller Then
                                S = "Impellers: " & TAB & " "
                                FirstImpeller = False
                            Else
                                S = "&nbsp;" & TAB & " "
                            End If
                            S = S & InterfacePrettyNumbers.DecSep(InterfacePrettyNumbers.StringFromDouble(AllDataFunctionCalls.ImpD(IMP, DI), 219)) & S2
                            S = S & ArrayImpInfoCalls.ImpName(IMP, DI)
                            ' The count appears only when it is above one, for example " (3x)".
                            If AllDataFunctionCalls.ImpCount(IMP, DI) > 1 Then S = S & " (" & AllDataFunctionCalls.ImpCount(IMP, DI) & "x)"
                            S = S & " <br>"
                            sw1.WriteLine(S)
                        End If
                    Next
                End If
            Next

            If AppMainCode.AppMain.DrawingCaption.Text <> "" Then
                ' The drawing caption is reused as the blending row after the "Liquid Blending."
                ' prefix is removed.
                S = AppMainCode.AppMain.DrawingCaption.Text.Replace("Liquid Blending.", "").Trim
                S = "Blending: " & TAB & " " & S
                S = S & " <br>"
                sw1.WriteLine(S)
            End If

            S = "Total Flow Q:" & TAB & " "
            Dim Ind2 As Integer
            ' Ind2 picks AllData row 1612, 1613 or 1614. The m3/hr menu item is tested last, so it
            ' wins if both items are checked. The non-metric branch reads row 1613.
            If AppMainCode.MetricUnits Then
                Ind2 = 0
                S2 = " m<sup>3</sup>/s. "
                If AppMainCode.AppMain.TsFlowRateM3MIN.Checked Then
                    Ind2 = 1
                    S2 = " m<sup>3</sup>/min. "
                End If
                If AppMainCode.AppMain.TsFlowRateM3HR.Checked Then
                    Ind2 = 2
                    S2 = "m<sup>3</sup>/hr. "
                End If
                Dim Ind3 As Integer
                Ind3 = 1612 + Ind2
                S = S & AppMainCode.AllData(Ind3, 1) & S2
            Else
                S2 = " gal/min. "
                S = S & AppMainCode.AllData(1613, 1) & S2
            End If
            S2 = " m/s. "
            If Not AppMainCode.MetricUnits Then S2 = " ft/min. "
            S = S & "Bulk vel: " & AppMainCode.AllData(1630, 1)
            S = S & S2
            S = S & " Turnovers/min: " & AppMainCode.AllData(1618, 1)
            S = S & " <br>"
            sw1.WriteLine(S)

            'Velocity and suspension and OTR

            If CalcSolidsSuspension.SuspensionCalcOK(DI) Or CalcGasDispersion.GasDispersionCalcOK(DI) Then
                S = "Multiphase: " & TAB & " "
                S = S & InterfacePrettyNumbers.DecSep(CalcMPhase2025Method.MultiphaseNrStarsStringHTML(DI))
                S = S & " <br>"
                sw1.WriteLine(S)
            End If

            If CalcSolidsSuspension.SuspensionCalcOK(DI) Then
                S = "Solids Suspension:" & TAB & " "
                S = S & InterfacePrettyNumbers.DecSep(AppMainCode.AllData(1338, 1)) & ". "
                ' Cloud height is added only when SuspNNjs is above 0.999 and the solids are
                ' denser than the first liquid.
                If AllDataFunctionCalls.SuspNNjs(DI) > 0.999 And AllDataFunctionCalls.SolidDensity(DI) > AllDataFunctionCalls.Density(0, DI) Then
                    S = S & InterfacePrettyNumbers.DecSepUI(Format(AllDataFunctionCalls.SuspSuspended(DI), "0")) & "% Suspended. "
                    S = S & "CH/Z: " & InterfacePrettyNumbers.DecSepUI(Format(AllDataFunctionCalls.SuspCloudHeightZ(DI), "0")) & "%"
                Else
                    S = S & InterfacePrettyNumbers.DecSepUI(Format(AllDataFunctionCalls.SuspSuspended(DI), "0")) & "% Suspended."
                End If
                S = S & " <br>"
                sw1.WriteLine(S)
                If CalcSolidsMassTransfer.SolidsMTRcalcPossible(DI) Then
                    S = "Dissolving Time:" & TAB & " "
                    S = S & InterfacePrettyNumbers.TimeString(AllDataFunctionCalls.SdTotalDissolutionTime(DI))
                    S = S & " (h:m:s)"
                    S = S & " <br>"
                    sw1.WriteLine(S)
                End If
            End If

            If CalcGasDispersion.GasDispersionCalcOK(DI) Then
                S = "Gas Dispersion:" & TAB & " "
                ' The gas rows read column DI, not column 1. The kla text is parsed and then
                ' reformatted to one to three decimals.
                If AppMainCode.AllData(614, DI) <> "" Then S = S & InterfacePrettyNumbers.DecSepUI(AppMainCode.AllData(614, DI)) & ". "
                S = S & "k<sub>l</sub>a: " & InterfacePrettyNumbers.DecSepUI(Format(InterfaceStringFunctions.ConvertDbl(AppMainCode.AllData(619, DI)), "0.0##")) & " 1/s"
                S = S & " <br>"
                sw1.WriteLine(S)
            End If

            ' Liquid dispersion needs a second liquid, a positive drop size and a positive time in
            ' AllData(1083, DI).
            If AllDataFunctionCalls.SecondaryLiquid(DI) And AllDataFunctionCalls.DropSize(DI) > 0 And InterfaceStringFunctions.ConvertDbl(AppMainCode.AllData(1083, DI)) > 0 Then
                S = "Liquid Dispersion:" & TAB & " Droplets: "
                S = S & AppMainCode.AllData(1330, 1)
                S2 = " m. Time: "
                If Not AppMainCode.MetricUnits Then S2 = " inch. Time: "
                S = S & S2
                S = S & InterfacePrettyNumbers.TimeString(InterfaceStringFunctions.ConvertDbl(AppMainCode.AllData(1083, DI)))
                S = S & " (h:m:s)"
                S = S & " <br>"
                sw1.WriteLine(S)
            End If

            If AllDataFunctionCalls.HeatTransfer(DI) Then
                If InterfaceStringFunctions.ConvertDbl(AppMainCode.AllData(2026, DI)) > 0 Then
                    S = "Heat Transfer:" & TAB & " "
                    ' Degree signs in the label are turned into &deg; so the page shows them
                    ' correctly.
                    S = S & AppMainCode.AllData(2028, DI).Replace("°", "&deg;") & ": "
                    S = S & InterfacePrettyNumbers.TimeString(InterfaceStringFunctions.ConvertDbl(AppMainCode.AllData(2026, DI)))
                    S = S & " (h:m:s)"
                    S = S & " <br>"
                    sw1.WriteLine(S)
                End If
            End If

            If AppMainCode.Warningmessages(1).Trim <> "" Then 'Messages need to be cleared first! in ClearReportHTML
                S = "Messages:" & TAB & " "
                S = S & AppMainCode.Warningmessages(1)
                S = S & " <br>"
                sw1.WriteLine(S)
                ' Messages from index 2 up to 100 follow under an empty label. The list stops at
                ' the first empty entry, and index 0 is not read.
                For IND = 2 To 100
                    If AppMainCode.Warningmessages(IND) = "" Then Exit For
                    S = "&nbsp; " & TAB & " "
                    S = S & AppMainCode.Warningmessages(IND)
                    S = S & " <br>"
                    sw1.WriteLine(S)
                Next
            End If
            sw1.WriteLine("&nbsp;")
            sw1.WriteLine("<br>")
            sw1.WriteLine("</body>")
            sw1.WriteLine("</html>")
            ' Disposing flushes and closes the writer. Until then the page may not be complete on
            ' disk.
            sw1.Dispose()

        Catch ex As Exception
            ' On any write failure the slot counter moves on, wrapping at 99 or above, and Reset
            ' closes files opened through FileOpen. The partly written page is left as it is, and
            ' a message is shown.
            If AppMainCode.DataSheetFileNr >= 99 Then AppMainCode.DataSheetFileNr = 1 Else AppMainCode.DataSheetFileNr = AppMainCode.DataSheetFileNr + 1
            ' Dispose has its own Try so that a second failure while closing cannot escape from
            ' this handler.
            Try
                sw1.Dispose()
            Catch
            End Try
            Reset()
            MsgBox("The datasheet could not be written completely: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the mechanical text for drive i, or an empty string when detailed mechanical design
    ''' is off or no value qualifies.
    ''' </summary>
    Public Function DriveMechString(i As Integer, DI As Integer) As String
        Dim lResultString As String = ""
        If AllDataFunctionCalls.DetailedMechanicalDesign(DI) Then
            ' Side-entering drives and drives without a positive critical speed in column DI get
            ' no critical-speed part. The printed figures come from column 1.
            If AllDataFunctionCalls.DriveStyle(i, DI) <> "Side Entering" And InterfaceStringFunctions.ConvertDbl(AppMainCode.AllData(1496 + i, DI)) > 0 Then
                lResultString = lResultString & "Critical speed: "
                ' Rev/s is shown only for metric units with the RPM menu item unchecked; otherwise
                ' the RPM value from 1500 + i is shown.
                If AppMainCode.MetricUnits And Not AppMainCode.AppMain.TsSpeedDLinRPM.Checked Then
                    lResultString = lResultString & InterfacePrettyNumbers.DecSepUI(Format(InterfaceStringFunctions.ConvertDbl(AppMainCode.AllData(1496 + i, 1)), "0.##")) & " rev/s. "
                Else
                    lResultString = lResultString & InterfacePrettyNumbers.DecSepUI(Format(InterfaceStringFunctions.ConvertDbl(AppMainCode.AllData(1500 + i, 1)), "0.#")) & " RPM. "
                End If
                lResultString = lResultString & "Speed / critical: " & InterfacePrettyNumbers.DecSepUI(AppMainCode.AllData(1504 + i, 1))
            End If
            ' The stress part begins with ". " so that it follows the speed text. It prints the
            ' column-1 value of whichever of the two entries is larger in column DI: for i = 1,
            ' rows 1513 and 1517 are compared.
            If InterfaceStringFunctions.ConvertDbl(AppMainCode.AllData(1512 + i, DI)) > 0 Or InterfaceStringFunctions.ConvertDbl(AppMainCode.AllData(1516 + i, DI)) > 0 Then
                lResultString = lResultString & ". Stress / allowable: "
                If InterfaceStringFunctions.ConvertDbl(AppMainCode.AllData(1512 + i, DI)) > InterfaceStringFunctions.ConvertDbl(AppMainCode.AllData(1516 + i, DI)) Then
                    lResultString = lResultString & InterfacePrettyNumbers.DecSep(AppMainCode.AllData(1512 + i, 1))
                Else
                    lResultString = lResultString & InterfacePrettyNumbers.DecSep(AppMainCode.AllData(1516 + i, 1))
                End If
            End If
        End If
        Return lResultString
    End Function

End Module
