Imports System.IO
Imports Microsoft.Web.WebView2.WinForms

Partial Module CodeTabReport

    'PartNr2
    Public Sub WriteReportFile(DI As Integer, SendFile As Boolean, SaveAsFile As Boolean, PrescribedFileName As String)
        ' Writes the full HTML report for design DI and, unless SendFile is set, shows it in
        ' ReportView. A sent report goes to the prescribed name or the temporary report path, and
        ' the sketch image may be written beside it. A viewer report goes to the file chosen by
        ' ReportFileNrBeingDisplayed. An exception while writing ends the call without navigation.
        Dim UpdateRelatedData As Boolean = False
        Dim Manufacturer As String
        ' i is the loop index for many separate sections and also the liquid index; each section
        ' assigns it before use, so no value carries over from one section to the next.
        Dim i As Integer
        ' txt is scratch text for the image tag, the two kinds of notes, the program messages, the
        ' cone angles and the percent suffix, and each use assigns it afresh before reading it.
        Dim txt As String
        ' ADtopic is scratch space with 61 slots (0 to 60) shared by several tables. Each table
        ' sets the slots it reads; slots it leaves alone keep the previous table's text.
        Dim ADtopic(60) As String
        ' ArraySet is the offset from a label slot in ADtopic to its unit slot.
        Dim ArraySet As Integer
        ' Row picks a label slot, an AllData row and a unit slot together in the impeller table,
        ' and is the loop counter in the blend-time tables.
        Dim Row As Integer
        ' The four style flags start False on every call and are raised only by the scan that
        ' follows the impeller tables.
        Dim EkatoInvolved As Boolean = False
        Dim ChemineerInvolved As Boolean = False
        Dim LightninInvolved As Boolean = False
        Dim SumitomoInvolved As Boolean = False
        ' ImpCopyrights starts empty, and whether it is still empty after the scan decides if the
        ' trademark notice is written at all.
        Dim ImpCopyrights As String = ""
        Dim ConversionFactor As Double
        Dim FileTimeTag As String
        ' Pstr and Ystr carry the Yes or No text for the process and custom-correlation columns of
        ' the target OTR row.
        Dim Pstr, Ystr As String
        ' ReportFileName is the path the writer opens and, for viewer reports, the address the
        ' viewer is pointed at once the file is closed.
        Dim ReportFileName As String
        Dim ReportImageFile As String
        Dim Units As String
        Dim HeatMax As Double
        Dim Tekst1, Tekst3 As String
        ' Tekst2 and Tekst4 hold the per-mass numbers that Tekst1 and Tekst3 then carry as
        ' formatted text.
        Dim Tekst2, Tekst4 As Double
        Dim VolUnit As String

        ' The tag is year, month, day, hour, minute, second, with HH as the 24-hour clock value.
        ' It only feeds the sent-file name built below.
        FileTimeTag = DateTime.Now.ToString("yyMMdd-HHmmss")
        ' VB's And does not short-circuit, so PrescribedFileName.Length is read on every call,
        ' even when SendFile is False; callers always pass a string. A prescribed name is taken
        ' only when sending and saving with a name of more than four characters. A shorter name
        ' falls back to the temporary path.
        If SendFile And SaveAsFile And PrescribedFileName.Length > 4 Then
            ' The prescribed name is used exactly as given, with no folder or extension added, so
            ' the caller supplies the full target; five characters is the shortest length that
            ' qualifies.
            ReportFileName = PrescribedFileName
        ElseIf SendFile Then
            If SaveAsFile Then
                ' With SaveAsFile set but no usable prescribed name, every such send writes the
                ' same temporary path, so each one replaces the file left by the previous send.
                ReportFileName = PathFileTemporaryHTMLreport
            Else
                ' Without SaveAsFile the time tag is inserted before the extension, so a send does
                ' not overwrite the plain temporary report. Replace is case-sensitive and acts
                ' only on an upper-case ".HTML" in the path.
                ReportFileName = PathFileTemporaryHTMLreport.Replace(".HTML", $"_{FileTimeTag}.HTML")
            End If
        Else
            ' Viewer reports rotate among paths from PathFileHTMLreportInViewer. The index is
            ' advanced in the failure handlers further down, so a failed write or navigation makes
            ' the next call use another file.
            ReportFileName = PathFileHTMLreportInViewer(ReportFileNrBeingDisplayed)
        End If
        ' The chosen path is recorded before writing starts, so it is set even when the write
        ' later fails.
        PathHTMLreportSendToName = ReportFileName
        ' The image name is the report name with its extension swapped for ".png", so both files sit in
        ' one folder. That lets the img tag further down refer to the image by file name alone.
        ReportImageFile = Path.ChangeExtension(ReportFileName, ".png")

        ' VolUnit is only the unit caption for particle diameters in the solids sections. The
        ' micron and mm options take precedence over the metric or imperial setting.
        If AppMain.TsParticleDmicron.Checked Then
            VolUnit = "(micron)"
        ElseIf AppMain.TsParticleDmm.Checked Then
            VolUnit = "(mm)"
        ElseIf MetricUnits Then
            VolUnit = "(m)"
        Else
            VolUnit = "(inch)"
        End If

        ' Reset runs before the Try and again in the failure handler, but it is not called after a
        ' successful write.
        Reset()

        ' Everything from suspending layout to closing the file is inside this one Try. A failure
        ' at any step, including the calculation calls, lands in the single handler at the end.
        Try
            ' Layout stays suspended for the whole write. Both the failure path and the normal end
            ' call ResumeLayout, and any new early exit must do the same.
            AppMain.ReportView.SuspendLayout()
            ' This repeats the name choice made above, so ReportFileName and
            ' PathHTMLreportSendToName both carry the prescribed name in this case.
            If SendFile And SaveAsFile And PrescribedFileName.Length > 4 Then
                ReportFileName = PrescribedFileName
                PathHTMLreportSendToName = PrescribedFileName
            End If
            ' The writer is disposed only at the end of the Try. Disposing flushes and closes the
            ' file, and that must happen before the viewer is pointed at it further down.
            Dim ReportOutput As StreamWriter = New StreamWriter(ReportFileName)
            ' These calls run in this order before the first line is written, so the AllData
            ' values and the HTRtable and ImpN tables read below describe design DI.
            LimitLiquidLevel(DI)
            CalculateAll(DI)
            ' The comma option is passed in here as well. The program messages further down apply
            ' their own comma replacement separately.
            FillAllDataDesignPretty(DI, AppMain.TsComma.Checked)
            FillHTRtable(DI)
            FillImpNameTable(DI)
            ' Each WriteLine adds a line ending, so the file holds one tag or table row per line.
            ReportOutput.WriteLine("<!DOCTYPE html>")
            ReportOutput.WriteLine("<html>")
            ' The style gives the element with id main an automatic margin. The body below carries
            ' that id, so the page content is centred.
            ReportOutput.WriteLine("<head><style> #main {margin: auto; } </style>")
            ' This line provides the encoding for all browsers.
            ReportOutput.WriteLine("<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">")
            ' Provide a description for the select items in search engines.
            ReportOutput.WriteLine("<meta name=""description"" content=""FenviNo HTML Report"">")
            ReportOutput.WriteLine("</head>")
            ' The body fixes black text on a white background, sets the link colours and uses
            ' Arial for the whole page.
            ReportOutput.WriteLine("<body id=""main"" text=""#000000"" bgcolor=""#FFFFFF"" link=""#0000FF"" vlink=""#551A8B"" alink=""#FF0000"" valign=""top"" style=""font-family:'Arial'"">")
            ReportOutput.WriteLine("<p>")
            ' This extra heading is written only for one licence holder.
            If LicensedToNorleZa() Then ReportOutput.WriteLine(SektionHeader("NORLEZA Agitation Report"))
            ReportOutput.WriteLine(StartTable(1)) 'small table without column separation lines, setwidth=1
            ' The first header row joins a fixed product line with the KmVersion value, and the
            ' next row adds the time stamp.
            ReportOutput.WriteLine(RowTekst($"FenviNo&trade; Student {KmVersion}"))
            ' The report time stamp uses the 24-hour clock, unlike the file tag above.
            ReportOutput.WriteLine(RowTekst(DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")))
            ReportOutput.WriteLine(EndTable)
            'Draw Tank Image on top of report
            If SendFile AndAlso AppMain.TsIncludeDrawing.Checked Then
                ' The image saved below is TankSketch.BackgroundImage, so the sketch is drawn for
                ' DI first.
                DrawTankSketch(DI, 0)
                ' An image left by an earlier report of the same name is removed before the new
                ' one is saved.
                If File.Exists(ReportImageFile) Then File.Delete(ReportImageFile)
                ' save new image file
                Call AppMain.TankSketch.BackgroundImage.Save(ReportImageFile)
                ReportOutput.WriteLine("<p>")
                ' The sketch sits in a one-column, full-width table with no border, separate from
                ' the header table above.
                ReportOutput.WriteLine($"<table COLS=1 WIDTH=""100%"" border=""0"">")
                ' The row is fixed at 330 px high, which leaves room for the image scaled to 320
                ' px below.
                ReportOutput.WriteLine($"<tr valign=""center"" align=""left"" style=""height:330px;""><td>")
                txt = "<img SRC="
                txt = txt & $"""{Path.GetFileName(ReportImageFile)}"""
                txt = txt & " BORDER=0 height=320 width="
                ' The image is scaled to 320 px high, and its width follows the aspect ratio. An
                ' 800 x 400 sketch gives 320 * 800 / 400 = 640. CInt rounds to a whole pixel.
                txt = txt & CInt(320 * AppMain.TankSketch.BackgroundImage.Width / AppMain.TankSketch.BackgroundImage.Height)
                txt = txt & " alt=""FenviNo Drawing"">"
                ReportOutput.WriteLine(txt)
                ReportOutput.WriteLine("</td></tr>")
                ReportOutput.WriteLine(EndTable)
            End If

            ' This table is started with two columns, and each RowTekst call in it passes a label
            ' and a value.
            ReportOutput.WriteLine(SektionHeader("File Info"))
            ReportOutput.WriteLine(StartTable(2, 25)) 'small table without column separation lines
            ' The file rows appear only when a design file is open.
            If ActiveFileName <> "" Then ReportOutput.WriteLine(RowTekst("File Name", Path.GetFileName(ActiveFileName)))
            If ActiveFileName <> "" Then ReportOutput.WriteLine(RowTekst("File Path", ActiveFileName))
            ' Projekt holds six labels in 0 to 5 and their values in 6 to 11. Entry 12 holds the
            ' project notes used next.
            For i = 0 To 5
                ReportOutput.WriteLine(RowTekst(Projekt(i), Projekt(i + 6)))
            Next
            ReportOutput.WriteLine(EndTable)
            ' Placeholder prompts are removed first, so untouched notes leave an empty string and
            ' the Project Notes block is skipped. "[NL]" markers and CR LF pairs both become <br>.
            txt = Projekt(12)
            If txt <> "" Then txt = txt.Replace("Enter detailed project description", "")
            If txt <> "" Then txt = txt.Replace("Enter Detailed Project Description", "")
            If txt <> "" Then txt = txt.Replace("[NL]", "<br>")
            If txt <> "" Then txt = txt.Replace(Chr(13) & Chr(10), "<br>")
            If txt <> "" Then ReportOutput.WriteLine(RowTekst("<h2>Project Notes</h2>", txt, "<br>"))

            ReportOutput.WriteLine(SektionHeader("Design Info"))
            ReportOutput.WriteLine(StartTable(2, 25))
            ' The design number shown is DI less 5, so DI 6 prints as design 1.
            ReportOutput.WriteLine(RowTekst("Design", (DI - 5) & " " & DesignCheckHTMLcode(DI)))
            ' Tag and comment are printed as the raw column-DI text of AllData rows 649 and 650,
            ' without DecSep.
            ReportOutput.WriteLine(RowTekst("Tag", AllData(649, DI)))
            ReportOutput.WriteLine(RowTekst("Comment", AllData(650, DI)))
            ' Batch and continuous flow are the only two labels written, so any design that is not
            ' batch is shown as continuous.
            If Batch(DI) Then
                ReportOutput.WriteLine(RowTekst("Liquid Flows", "Batch System"))
            Else
                ReportOutput.WriteLine(RowTekst("Liquid Flows", "Continuous Flow"))
            End If
            ' CMXM is given each flag and supplies the cell text for it; the same call turns other
            ' flags into text further down.
            ReportOutput.WriteLine(RowTekst("Gas Dispersion", CMXM(GasDispersion(DI))))
            ReportOutput.WriteLine(RowTekst("Solid Suspension", CMXM(SolidSuspension(DI))))
            ReportOutput.WriteLine(EndTable)
            ' Placeholder prompts are stripped so untouched notes skip the block. Here "[NL]"
            ' becomes CR LF rather than <br>.
            txt = DesignNotes(DI)
            If txt <> "" Then txt = txt.Replace("Add user application notes", "")
            If txt <> "" Then txt = txt.Replace("Add user notes", "")
            If txt <> "" Then txt = txt.Replace("[NL]", Chr(13) & Chr(10))
            ' Unlike the project notes, design notes are written outside any table, as their own
            ' heading followed by a single text row.
            If txt <> "" Then
                ReportOutput.WriteLine($"<br>")
                ReportOutput.WriteLine($"<h2>Design Notes</h2>")
                ReportOutput.WriteLine(RowTekst(txt))
                ReportOutput.WriteLine($"<br>")
            End If

            ReportOutput.WriteLine($"<br>")
            ' The Program Messages heading is written on every call, even when no caption, message
            ' or warning follows it.
            ReportOutput.WriteLine($"<h2>Program Messages</h2>")
            ' With the comma option every "." becomes "," and then ", " is turned back into ". ".
            ' Decimals change while sentence stops survive. The appended space lets a final stop
            ' be restored too: "N 1.5 rev/s." becomes "N 1,5 rev/s. ".
            If AppMain.TsComma.Checked Then
                ' Each label is reported only when it has text. An empty caption or message adds
                ' no row and no <br>.
                If AppMain.DrawingCaption.Text <> "" Then
                    txt = AppMain.DrawingCaption.Text & " "
                    txt = txt.Replace(".", ",")
                    txt = txt.Replace(", ", ". ")
                    ReportOutput.WriteLine($"{RowTekst(txt)}<br>")
                End If
                If AppMain.DrawingMessage.Text <> "" Then
                    txt = AppMain.DrawingMessage.Text & " "
                    txt = txt.Replace(".", ",")
                    txt = txt.Replace(", ", ". ")
                    ReportOutput.WriteLine($"{RowTekst(txt)}<br>")
                End If
                ' DrawingMessage2 must be longer than 35 characters to be reported, in both the
                ' comma and the plain branch. Shorter text in that label is left out.
                If AppMain.DrawingMessage2.Text.Length > 35 Then
                    txt = AppMain.DrawingMessage2.Text & " "
                    txt = txt.Replace(".", ",")
                    txt = txt.Replace(", ", ". ")
                    ReportOutput.WriteLine($"{RowTekst(txt)}<br>")
                End If
            Else
                ' Without the comma option the three labels are written unchanged, each followed
                ' by a <br> outside the row.
                If AppMain.DrawingCaption.Text <> "" Then ReportOutput.WriteLine($"{RowTekst(AppMain.DrawingCaption.Text)}<br>")
                If AppMain.DrawingMessage.Text <> "" Then ReportOutput.WriteLine($"{RowTekst(AppMain.DrawingMessage.Text)}<br>")
                If AppMain.DrawingMessage2.Text.Length > 35 Then ReportOutput.WriteLine($"{RowTekst(AppMain.DrawingMessage2.Text)}<br>")
            End If
            ' Warningmessages is read from index 1 to 100. Index 0 is not part of the report, and
            ' empty entries are skipped.
            For i = 1 To 100
                If Warningmessages(i) <> "" Then ReportOutput.WriteLine($"{RowTekst(Warningmessages(i) & "<br>")}")
            Next

            ReportOutput.WriteLine(SektionHeader("Vessel Design"))
            ' Vessel Design uses three columns: label, value and unit. Rows that carry only text
            ' fill the unit cell with a non-breaking space.
            ReportOutput.WriteLine(StartTable(3, 30, 30))
            ReportOutput.WriteLine(RowTekst("Vessel Style", VesselStyle(DI), "&nbsp;"))
            ' The five-argument RowTekst form takes an AllData row number plus the label and unit
            ' for metric and for imperial display. The shorter forms take the cell texts directly.
            ReportOutput.WriteLine(RowTekst(48, "Straight Side", "(m)", "Straight Side", "(inch)"))
            ' Every style except exactly "Rectangular" is reported with a diameter. A rectangular
            ' vessel gets a width row and a length row instead.
            If VesselStyle(DI) <> "Rectangular" Then
                ReportOutput.WriteLine(RowTekst(51, "Diameter", "(m)", "Diameter", "(inch)"))
            Else
                ReportOutput.WriteLine(RowTekst(53, "Width", "(m)", "Width", "(inch)"))
                ReportOutput.WriteLine(RowTekst(54, "Vessel Length", "(m)", "Vessel Length", "(inch)"))
            End If
            ReportOutput.WriteLine(RowTekst("Bottom Style", BottomStyle(DI), "&nbsp;"))
            ReportOutput.WriteLine(RowTekst(56, "Bottom Depth", "(m)", "Bottom Depth", "(inch)"))
            ReportOutput.WriteLine(RowTekst(57, "Bottom Volume", "(m<sup>3</sup>)", "Bottom Volume", "(Gal)"))
            txt = BottomConeHalfAngletxt(DI)
            If txt <> "" Then ReportOutput.WriteLine(RowTekst("Bottom Cone Half Angle", txt, "(deg)"))
            ReportOutput.WriteLine(RowTekst("Top Head Style", TopHeadStyle(DI), "&nbsp;"))
            ReportOutput.WriteLine(RowTekst(59, "Top Head Depth", "(m)", "Top Head Depth", "(inch)"))
            ReportOutput.WriteLine(RowTekst(60, "Top Head Volume", "(m<sup>3</sup>)", "Top Head Volume", "(Gal)"))
            txt = TopConeHalfAngletxt(DI)
            If txt <> "" Then ReportOutput.WriteLine(RowTekst("Top Cone Half Angle", txt, "(deg)"))
            If MetricUnits Then
                ReportOutput.WriteLine(RowTekst("Vessel Total Height", DecSep(StringFromDouble((VesselHeight(DsgnActive)), 48)), "(m)"))
                ReportOutput.WriteLine(RowTekst("Vessel Total Volume", DecSep(StringFromDouble((TotalVesselVolume(DsgnActive, True)), 72)), "(m<sup>3</sup>)"))
            Else
                ReportOutput.WriteLine(RowTekst("Vessel Total Height", DecSep(StringFromDouble((VesselHeight(DsgnActive)), 48)), "(inch)"))
                ReportOutput.WriteLine(RowTekst("Vessel Total Volume", DecSep(StringFromDouble((TotalVesselVolume(DsgnActive, True)), 72)), "(Gal)"))
            End If
            ' Sealing and the two material rows print the text returned by their functions, with
            ' no number formatting.
            ReportOutput.WriteLine(RowTekst("Sealing", Sealing(DI), "&nbsp;"))
            ReportOutput.WriteLine(RowTekst("Vessel Material", VesselMaterialName(DI), "&nbsp;"))
            ReportOutput.WriteLine(RowTekst(63, "Wall Thickness", "(m)", "Wall Thickness", "(inch)"))
            ReportOutput.WriteLine(RowTekst(64, "Bottom Thickness", "(m)", "Bottom Thickness", "(inch)"))
            ReportOutput.WriteLine(RowTekst("Wetted Parts Material", WettedPartsMaterial(DI), "&nbsp;"))
            If UpdateRelatedData And (DetailedMechanicalDesign(DI) Or AdditionalTechnicalData(DI)) Then
                ReportOutput.WriteLine(RowTekst(1482, "Density", "(kg/m<sup>3</sup>)", "Specific Gravity", "&nbsp;"))
                ReportOutput.WriteLine(RowTekst(1483, "Elasticity", "(Pa)", "Elasticity", "(psi)"))
                ReportOutput.WriteLine(RowTekst(1484, "Max Allowed Shear Stress", "(Pa)", "Max Allowed Shear Stress", "(psi)"))
                ReportOutput.WriteLine(RowTekst(1485, "Max Allowed Tensile Stress", "(Pa)", "Max Allowed Tensile Stress", "(psi)"))
            End If
            ' The note is the column-DI text of AllData row 1223, written through the plain
            ' three-cell form rather than the row-number form.
            ReportOutput.WriteLine(RowTekst("Note", AllData(1223, DI), "&nbsp;"))
            ReportOutput.WriteLine(EndTable)

            ReportOutput.WriteLine(SektionHeader("Process Operating Conditions"))
            ReportOutput.WriteLine(StartTable(3, 30, 30))
            ReportOutput.WriteLine(RowTekst(69, "Operating Level", "(m)", "Operating Level", "(inch)"))
            ' Z/T is the operating level over the effective vessel diameter, to two decimals. A
            ' level of 3.0 in a vessel of 2.0 reads 1.50, the same in either unit system.
            ReportOutput.WriteLine(RowTekst("Operating Z/T", DecSep(Format(LevelOperating(DI) / VesselEffectiveDiameter(DI), "0.00")), ""))
            ReportOutput.WriteLine(RowTekst(73, "Gassed Operating Level", "(m)", "Gassed Operating Level", "(inch)"))
            ' Gassed Z/T divides the gassed level by the same effective diameter. A gassed level
            ' of 3.3 in a vessel of 2.0 reads 1.65.
            ReportOutput.WriteLine(RowTekst("Gassed Z/T", DecSep(Format(GassedOperatingLevel(DI) / VesselEffectiveDiameter(DI), "0.00")), ""))
            ReportOutput.WriteLine(RowTekst(72, "Operating Volume", "(m<sup>3</sup>)", "Operating Volume", "(Gal)"))
            ReportOutput.WriteLine(RowTekst(65, "Operating Temperature", "(°C)", "Operating Temperature", "(°F)"))
            ' Pressures are held in pascal: 0.0001450377377 converts Pa to psi, 100000 Pa is one
            ' bar and 101325 Pa one atm. 300000 Pa reads 43.51 psi, 3.00 bar and 2.961 atm.
            ' Imperial mode writes the psi rows and then the bar or atm rows as well.
            If MetricUnits = False Then
                ' The "0.0#" format keeps one or two decimals, so a value of 43.5 prints as 43.5
                ' and 43.5113 prints as 43.51.
                ReportOutput.WriteLine(RowTekst("Operating Pressure", DecSep(Format(OperatingPressure(DI) * 0.0001450377377, "0.0#")), "(psi)"))
                ReportOutput.WriteLine(RowTekst("Average Pressure", DecSep(Format(AveragePressure(DI) * 0.0001450377377, "0.0#")), "(psi)"))
                ReportOutput.WriteLine(RowTekst("Bottom Pressure", DecSep(Format(BottomPressure(DI) * 0.0001450377377, "0.0#")), "(psi)"))
            End If
            ' Only one of the bar or atm groups is written, whichever unit system is active. The
            ' "0.00#" format gives two or three decimals, so 2.96125 atm prints as 2.961.
            If AppMain.TsPressureBar.Checked Then
                ReportOutput.WriteLine(RowTekst("Operating Pressure", DecSep(Format(OperatingPressure(DI) / (100000), "0.00#")), "(Bar)"))
                ReportOutput.WriteLine(RowTekst("Average Pressure", DecSep(Format(AveragePressure(DI) / (100000), "0.00#")), "(Bar)"))
                ReportOutput.WriteLine(RowTekst("Bottom Pressure", DecSep(Format(BottomPressure(DI) / (100000), "0.00#")), "(Bar)"))
            Else
                ReportOutput.WriteLine(RowTekst("Operating Pressure", DecSep(Format(OperatingPressure(DI) / 101325, "0.00#")), "(Atm)"))
                ReportOutput.WriteLine(RowTekst("Average Pressure", DecSep(Format(AveragePressure(DI) / 101325, "0.00#")), "(Atm)"))
                ReportOutput.WriteLine(RowTekst("Bottom Pressure", DecSep(Format(BottomPressure(DI) / 101325, "0.00#")), "(Atm)"))
            End If
            ' Solids and mixture weights appear only with solid suspension. The solids figure is
            ' the column-1 text of AllData row 130.
            If MetricUnits Then
                ' WeightOfLiquidTekst already returns text, so only DecSep is applied. The kg or
                ' lb caption is the only part that depends on the unit system.
                ReportOutput.WriteLine(RowTekst("Liquid Weight", DecSep(WeightOfLiquidTekst(DI)), "(kg)"))
                If SolidSuspension(DI) Then
                    ReportOutput.WriteLine(RowTekst("Solids Weight", DecSep(AllData(130, 1)), "(kg)"))
                    ReportOutput.WriteLine(RowTekst("Mixture Weight", DecSep(WeightTotalTekst(DI)), "(kg)"))
                End If
            Else
                ReportOutput.WriteLine(RowTekst("Liquid Weight", DecSep(WeightOfLiquidTekst(DI)), "(lb)"))
                If SolidSuspension(DI) Then
                    ReportOutput.WriteLine(RowTekst("Solids Weight", DecSep(AllData(130, 1)), "(lb)"))
                    ReportOutput.WriteLine(RowTekst("Mixture Weight", DecSep(WeightTotalTekst(DI)), "(lb)"))
                End If
            End If
            ReportOutput.WriteLine(RowTekst(1221, "Additional Level Indicator 1", "(m)", "Additional Level Indicator 1", "(inch)"))
            ReportOutput.WriteLine(RowTekst(1222, "Additional Level Indicator 2", "(m)", "Additional Level Indicator 2", "(inch)"))

            'Is the flowrate in M3/sec, M3/min, M3/hr, gpm
            If MetricUnits And AppMain.TsFlowRateM3HR.Checked Then
                ReportOutput.WriteLine(RowTekst(95, "Continuous Flow Rate", "(m<sup>3</sup>/hr)", "Continuous Flow Rate", "(gal/min)"))
            ElseIf MetricUnits And AppMain.TsFlowRateM3MIN.Checked Then
                ReportOutput.WriteLine(RowTekst(95, "Continuous Flow Rate", "(m<sup>3</sup>/min)", "Continuous Flow Rate", "(gal/min)"))
            Else
                ReportOutput.WriteLine(RowTekst(95, "Continuous Flow Rate", "(m<sup>3</sup>/s)", "Continuous Flow Rate", "(gal/min)"))
            End If
            ' Residence figures apply to continuous flow only. Otherwise the rows keep their place
            ' with blank values.
            If ContSTR(DI) Then
                ' ContSTR decides between real and blank residence rows, while Batch further up
                ' only chooses the flow label.
                ReportOutput.WriteLine(RowTekst("Residence Time", TimeString(ResidenceTime(DI)), "(h:m:s)"))
                ReportOutput.WriteLine(RowTekst("Residence Time / Blend Time", DecSep(PFNnoZero2digits(ResidenceTimeOverBlendTime(DI))), "&nbsp;"))
            Else
                ReportOutput.WriteLine(RowTekst("Residence Time", "&nbsp;", "(h:m:s)"))
                ReportOutput.WriteLine(RowTekst("Residence Time / Blend Time", "&nbsp;", "&nbsp;"))
            End If
            ReportOutput.WriteLine(EndTable)

            ReportOutput.WriteLine(SektionHeader("Liquids"))
            ReportOutput.WriteLine(StartTable(3, 30, 30))
            ' i is reused as the liquid index: 0 is the primary liquid here and 1 the secondary
            ' one below.
            i = 0
            ReportOutput.WriteLine(RowTekst("Primary Liquid", LiquidName(i, DI), "&nbsp;"))
            ' Specific gravity has no unit, so the imperial unit caption is an empty string.
            ReportOutput.WriteLine(RowTekst(76, "Density", "(kg/m<sup>3</sup>)", "Specific Gravity", ""))
            ReportOutput.WriteLine(RowTekst("Viscosity Model", ViscosityModel(i, DI), "&nbsp;"))
            ' Any model other than "Newtonian" is reported with consistency, flow index and yield
            ' stress rows.
            If ViscosityModel(i, DI) = "Newtonian" Then
                ReportOutput.WriteLine(RowTekst(78, "Viscosity", "(mPa.s)", "Viscosity", "(cP)"))
            Else
                ReportOutput.WriteLine(RowTekst(78, "Consistency", "(mPa.s<sup>n</sup>)", "Consistency", "(cP.s<sup>n-1</sup>)"))
                ' The doubled quote puts a literal quotation mark after "Flow Index n" in the
                ' label cell.
                ReportOutput.WriteLine(RowTekst("Flow Index n""", DecSep(FlowIndex(i, DI)), "&nbsp;"))
                ReportOutput.WriteLine(RowTekst(80, "Yield Stress", "(Pa)", "Yield Stress", "(Dyne/cm²)"))
            End If
            ' Heat capacity and conductivity rows are written for the primary liquid only, and
            ' only when heat transfer is on for the design.
            If HeatTransfer(DI) Then
                ReportOutput.WriteLine(RowTekst(83, "Heat Capacity", "(J/kg°C)", "Heat Capacity", "(BTU/lb°F)"))
                ReportOutput.WriteLine(RowTekst(84, "Conductivity k", "(J/m-s°C)", "Conductivity k", "(BTU/ft-hr°F)"))
            End If
            ReportOutput.WriteLine(RowTekst("Safety", SafetyText(i, DI), "&nbsp;"))
            ReportOutput.WriteLine(EndTable)

            ' The secondary liquid reads AllData rows 12 above the primary ones, such as 88
            ' against 76 and 90 against 78.
            If SecondaryLiquid(DI) Then
                ' The secondary table has no section header of its own, so it reads as a
                ' continuation of the Liquids section.
                ReportOutput.WriteLine(StartTable(3, 30, 30))
                i = 1
                ReportOutput.WriteLine(RowTekst("Secondary Liquid", LiquidName(i, DI), "&nbsp;"))
                ReportOutput.WriteLine(RowTekst(88, "Density", "(kg/m<sup>3</sup>)", "Specific Gravity", ""))
                ReportOutput.WriteLine(RowTekst("Viscosity Model", ViscosityModel(i, DI), "&nbsp;"))
                If ViscosityModel(i, DI) = "Newtonian" Then
                    ReportOutput.WriteLine(RowTekst(90, "Viscosity", "(mPa.s)", "Viscosity", "(cP)"))
                Else
                    ReportOutput.WriteLine(RowTekst(90, "Consistency", "(mPa.s<sup>n</sup>)", "Consistency", "(cP.s<sup>n-1</sup>)"))
                    ReportOutput.WriteLine(RowTekst("Flow Index n""", DecSep(FlowIndex(i, DI)), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst(92, "Yield Stress", "(Pa)", "Yield Stress", "(Dyne/cm²)"))
                End If
                ReportOutput.WriteLine(RowTekst("Safety", SafetyText(i, DI), "&nbsp;"))
                ' Interaction, interfacial tension, volume share, droplet size and dispersion time
                ' describe the liquid pair, so they appear only in the secondary table.
                ReportOutput.WriteLine(RowTekst("Liquid Interaction", LiquidInteraction(DI), "&nbsp;"))
                ReportOutput.WriteLine(RowTekst(1072, "Interfacial Tension", "(N/m)", "Interfacial Tension", "(lbf/inch)"))
                ReportOutput.WriteLine(RowTekst(1080, "Volume Percentage", "(%)", "Volume Percentage", "(%)"))
                ReportOutput.WriteLine(RowTekst(1079, "Droplet Diameter", "(m)", "Droplet Diameter", "(inch)"))
                ' Dispersion time is read as column-DI text of row 1083, turned into a number by
                ' ConvertDbl and then formatted by TimeString.
                ReportOutput.WriteLine(RowTekst("Dispersion Time", TimeString(ConvertDbl(AllData(1083, DI))), "(h:m:s)"))
                If CustomAdjustDropDiameterEnabled(DI) Then ReportOutput.WriteLine(RowTekst("Custom Droplet Size Adjustment", DecSep(PFN(CustomAdjustDropDiameterValue(DI))), ""))
                ReportOutput.WriteLine(EndTable)
            End If

            ReportOutput.WriteLine(SektionHeader("Drives"))
            ' Drives run from 0 to 3. Index 0 is titled main drive and the others are numbered
            ' from 2. EndTable and a blank row follow every index, set or not.
            For i = 0 To 3
                If DriveSet(i, DI) Then
                    ReportOutput.WriteLine(StartTable(3, 45, 30))
                    If i = 0 Then
                        ReportOutput.WriteLine(RowTekst("<b>MAIN DRIVE</b>", "&nbsp;", "&nbsp;"))
                    Else
                        ' Index 1 prints as DRIVE 2 and index 3 as DRIVE 4, matching the one-based
                        ' drive numbers used in the impeller sections.
                        ReportOutput.WriteLine(RowTekst("<b>DRIVE " & CStr(i + 1) & "</b>", "&nbsp;", "&nbsp;"))
                    End If
                    ReportOutput.WriteLine(RowTekst("Style", DriveStyle(i, DI), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst("Drive Name", DriveName(i, DI), "&nbsp;"))
                    ' DrivePowerText supplies the number in both branches; only the kW or HP
                    ' caption depends on the unit system.
                    If MetricUnits Then
                        ReportOutput.WriteLine(RowTekst("Motor", DecSep(DrivePowerText(i, DI)), "(kW)"))
                    Else
                        ReportOutput.WriteLine(RowTekst("Motor", DecSep(DrivePowerText(i, DI)), "(HP)"))
                    End If
                    ReportOutput.WriteLine(RowTekst("Maximum Load", DecSep(PFNNoZero(DriveMaxLoad(i, DI))), "(%)"))
                    ' Drive data uses fixed strides: 9 AllData rows per drive from 1414 to 1422,
                    ' 20 rows per drive from 403 to 411, and one row per drive for the blocks
                    ' starting at 1450, 1454 and similar. Drive index 2 reads full-load torque
                    ' from 1435 and speed in RPM from 443.
                    ReportOutput.WriteLine(RowTekst(1417 + (9 * i), "Torque at 100% Load", "(Nm)", "Torque at 100% Load", "(lbf-ft)"))
                    ' Both speed rows use the same caption in either unit system, so RPM and rev/s
                    ' each appear once whichever units are active. Drive index 1 reads 423 and
                    ' 424.
                    ReportOutput.WriteLine(RowTekst(403 + (20 * i), "Speed", "(RPM)", "Speed", "(RPM)"))
                    ReportOutput.WriteLine(RowTekst(404 + (20 * i), "Speed", "(rev/s)", "Speed", "(rev/s)"))
                    ReportOutput.WriteLine(RowTekst("Rotation", DriveRotationDirection(i, DI), "&nbsp;"))
                    If UpdateRelatedData And (DetailedMechanicalDesign(DI) Or AdditionalTechnicalData(DI)) Then
                        ReportOutput.WriteLine(RowTekst("<b>Mechanical</b>", "&nbsp;", "&nbsp;"))
                        If SealingAD(i, DI) <> "" Then ReportOutput.WriteLine(RowTekst("Sealing", SealingAD(i, DI), "&nbsp;"))
                        ReportOutput.WriteLine(RowTekst("Hydraulic Service Factor", HydServiceFctrForReport(i, DI), "&nbsp;"))
                        ReportOutput.WriteLine(RowTekst(1470 + i, "Bearing Span", "(m)", "MBearing Span", "(inch)"))
                        ReportOutput.WriteLine(RowTekst(406 + (20 * i), "Mounting Height", "(m)", "Mounting Height", "(inch)"))
                        ReportOutput.WriteLine(RowTekst(1414 + (9 * i), "Nozzle Height", "(m)", "Nozzle Height", "(inch)"))
                        If FlangeStyleAD(i, DI) <> "" Then ReportOutput.WriteLine(RowTekst("Flange Style", FlangeStyleAD(i, DI), "&nbsp;"))
                        If FlangeRatingAD(i, DI) <> "" Then ReportOutput.WriteLine(RowTekst("Flange Rating", FlangeRatingAD(i, DI), "&nbsp;"))
                        If DriveNoteAD(i, DI) <> "" Then ReportOutput.WriteLine(RowTekst("Note", DriveNoteAD(i, DI), "&nbsp;"))
                    End If

                    If UpdateRelatedData And AdditionalTechnicalData(DI) Then
                        If MotorSpeedControlAD(i, DI) <> "" Then ReportOutput.WriteLine(RowTekst("Speed Control", MotorSpeedControlAD(i, DI), "&nbsp;"))
                        If MotorSpeedRangeAD(i, DI) <> "" Then ReportOutput.WriteLine(RowTekst("Speed Range", MotorSpeedRangeAD(i, DI), "&nbsp;"))
                        If VoltageHzAD(i, DI) <> "" Then ReportOutput.WriteLine(RowTekst("Motor Voltage / Hz", VoltageHzAD(i, DI), "&nbsp;"))
                        If LicensedToNorleZa() Then
                            If MotorCoverAD(i, DI) <> "" Then ReportOutput.WriteLine(RowTekst("Motor Canopy", MotorCoverAD(i, DI), "&nbsp;"))
                        Else
                            If MotorCoverAD(i, DI) <> "" Then ReportOutput.WriteLine(RowTekst("Motor Cover", MotorCoverAD(i, DI), "&nbsp;"))
                        End If
                        If DriveStyleMechAD(i, DI) <> "" Then ReportOutput.WriteLine(RowTekst("Gearbox Style", DriveStyleMechAD(i, DI), "&nbsp;"))
                        If DriveLubricationAD(i, DI) <> "" Then ReportOutput.WriteLine(RowTekst("Gearbox Lubrication", DriveLubricationAD(i, DI), "&nbsp;"))
                        If PaintSystemAD(i, DI) <> "" Then ReportOutput.WriteLine(RowTekst("Drive Paint System", PaintSystemAD(i, DI), "&nbsp;"))
                        If PaintColorAD(i, DI) <> "" Then ReportOutput.WriteLine(RowTekst("Drive Color", PaintColorAD(i, DI), "&nbsp;"))
                    End If

                    ' With no impellers on the drive, the power draw, shaft and stress blocks are
                    ' replaced by a single message row.
                    If NrImpellersConnectedToDrive(i, DI) > 0 Then
                        ReportOutput.WriteLine(RowTekst("<b>Power Draw</b>", "&nbsp;", "&nbsp;"))
                        ' Manufacturer is reused here to hold the load text, and a value that
                        ' formats as "0.0" is shown blank. Load, kW and HP take three consecutive
                        ' rows per drive from 1244, and from 1256 when gassed. Drive index 1 reads
                        ' 1247, 1248 and 1249.
                        Manufacturer = DecSep(AllData(1244 + (3 * i), DI))
                        ' Only the exact text "0.0" is blanked. Texts such as "0", "0,0" or "0.00"
                        ' pass through and print as they are.
                        If Manufacturer = "0.0" Then Manufacturer = ""
                        ReportOutput.WriteLine(RowTekst("Load", Manufacturer, "(%)"))
                        If MetricUnits Then
                            ' Power draw takes the kW row in metric mode and the HP row in
                            ' imperial mode, so no conversion happens here. Drive index 3 reads
                            ' 1254 or 1255.
                            ReportOutput.WriteLine(RowTekst("Power Draw", DecSep(PFNNoZero(ConvertDbl(AllData(1245 + (3 * i), DI)))), "(kW)"))
                        Else
                            ReportOutput.WriteLine(RowTekst("Power Draw", DecSep(PFNNoZero(ConvertDbl(AllData(1246 + (3 * i), DI)))), "(HP)"))
                        End If
                        ' This writes into AllData itself. A bare "0" is cleared so the row that
                        ' follows shows an empty cell, and the cleared text stays in place for
                        ' anything that reads AllData after the report.
                        If AllData(1418 + (9 * i), 1) = "0" Then AllData(1418 + (9 * i), 1) = ""
                        ReportOutput.WriteLine(RowTekst(1418 + (9 * i), "Shaft Torque", "(Nm)", "Shaft Torque", "(lbf-ft)"))
                        ' The gassed load is printed as stored. Unlike the ungassed load above, a
                        ' "0.0" here is not blanked.
                        ReportOutput.WriteLine(RowTekst("Load (gassed)", DecSep(AllData(1256 + (3 * i), DI)), "(%)"))
                        If MetricUnits Then
                            ReportOutput.WriteLine(RowTekst("Power Draw (gassed)", DecSep(PFNNoZero(ConvertDbl(AllData(1257 + (3 * i), DI)))), "(kW)"))
                        Else
                            ReportOutput.WriteLine(RowTekst("Power Draw (gassed)", DecSep(PFNNoZero(ConvertDbl(AllData(1258 + (3 * i), DI)))), "(HP)"))
                        End If
                        ReportOutput.WriteLine(RowTekst(1419 + (9 * i), "Shaft Torque (gassed)", "(Nm)", "Shaft Torque (gassed)", "(lbf-ft)"))
                        ReportOutput.WriteLine(RowTekst("<b>Shaft</b>", "&nbsp;", "&nbsp;"))
                        ' The method name is fetched once for the Select; the Case Else branch
                        ' calls ShaftDesignMethod again to get the printed text.
                        Dim ShDesMethod As String = ShaftDesignMethod(i, DI)
                        ' The two automatic design codes are spelled out in full, and any other
                        ' method name is printed as stored.
                        Select Case ShDesMethod
                            Case "Auto StdBrng"
                                ReportOutput.WriteLine(RowTekst("Shaft Design", "Auto Steady Bearing", "&nbsp;"))
                            Case "Auto No StdBrng"
                                ReportOutput.WriteLine(RowTekst("Shaft Design", "Auto No Steady Bearing", "&nbsp;"))
                            Case Else
                                ReportOutput.WriteLine(RowTekst("Shaft Design", ShaftDesignMethod(i, DI), "&nbsp;"))
                        End Select
                        ' Steady bearing and automatic length are flags, and CMXM turns each into
                        ' its cell text, as it does for the design flags earlier in the report.
                        ReportOutput.WriteLine(RowTekst("Steady Bearing", CMXM(DriveShaftSteadyBearing(i, DI)), "&nbsp;"))
                        ReportOutput.WriteLine(RowTekst("Automatic Shaft Length", CMXM(AutomaticShaftLengthAD(i, DI)), "&nbsp;"))
                        If UpdateRelatedData And ShaftDesignAuto(i, DI) Then
                            ReportOutput.WriteLine(RowTekst("Automatic Shaft Design Basis", AutoShaftTorqueToUse(i, DI), "&nbsp;"))
                        End If
                        ' The shaft type row is written with a bold label, and the same type text
                        ' decides whether width or diameter labels follow.
                        ReportOutput.WriteLine(RowTekst("<b>Shaft Type</b>", ShaftType(i, DI), "&nbsp;"))
                        ReportOutput.WriteLine(RowTekst(1416 + (9 * i), "Shaft Length", "(m)", "Shaft Length", "(inch)"))
                        ReportOutput.WriteLine(RowTekst(411 + (20 * i), "Shaft Off Bottom", "(m)", "Shaft Off Bottom", "(inch)"))
                        ' The same AllData rows hold the shaft size for both shapes; only the
                        ' labels switch to width for square shafts.
                        If ShaftType(i, DI).Contains("Square") Then
                            ' Contains is a case-sensitive substring test, so any type name that
                            ' includes "Square" takes the width labels, and a name with "square"
                            ' in lower case does not.
                            ReportOutput.WriteLine(RowTekst(410 + (20 * i), "Shaft Width", "(m)", "Shaft Width", "(inch)"))
                            ReportOutput.WriteLine(RowTekst(1466 + i, "Shaft Inside Width", "(m)", "Shaft Inside Width", "(inch)"))
                        Else
                            ReportOutput.WriteLine(RowTekst(410 + (20 * i), "Shaft Diameter", "(m)", "Shaft Diameter", "(inch)"))
                            ReportOutput.WriteLine(RowTekst(1466 + i, "Shaft Inside Diameter", "(m)", "Shaft Inside Diameter", "(inch)"))
                        End If

                    Else
                        ' The drive header, style, name, motor, load, torque, speed and rotation
                        ' rows have already been written above this message.
                        ReportOutput.WriteLine(RowTekst("<b>Power Draw</b>", "No impellers connected", "&nbsp;"))
                    End If

                    If UpdateRelatedData And DetailedMechanicalDesign(DI) And NrImpellersConnectedToDrive(i, DI) > 0 Then
                        ' The heading mentions the drive only when the drive weight plus its
                        ' additional weight, read from column DI, is above zero. The drive rows
                        ' below use the same test.
                        If ConvertDbl(AllData(2007 + i, DI)) + ConvertDbl(AllData(2011 + i, DI)) > 0 Then
                            ReportOutput.WriteLine(RowTekst("<b>Shaft and Drive Weights</b>", "&nbsp;", "&nbsp;"))
                        Else
                            ReportOutput.WriteLine(RowTekst("<b>Shaft Weights</b>", "&nbsp;", "&nbsp;"))
                        End If
                        If MetricUnits Then
                            ReportOutput.WriteLine(RowTekst("Shaft Weight", DecSep(AllData(1914 + i, 1)), "(kg)"))
                            ReportOutput.WriteLine(RowTekst("Shaft Additional Weight", DecSep(AllData(1918 + i, 1)), "(kg)"))
                            ReportOutput.WriteLine(RowTekst("Shaft Total Weight", DecSep(AllData(1922 + i, 1)), "(kg)"))
                            ReportOutput.WriteLine(RowTekst("Weight of Impellers on Shaft", DecSep(PFN(WeightOfAllImpellersOnShaft(i, DI))), "(kg)"))
                            ReportOutput.WriteLine(RowTekst("Shaft Total Weight with Impellers", DecSep(PFN(ShaftTotalWeightIncludingImpellers(i, DI))), "(kg)"))
                            If ConvertDbl(AllData(2007 + i, DI)) + ConvertDbl(AllData(2011 + i, DI)) > 0 Then
                                ReportOutput.WriteLine(RowTekst("Drive Weight", DecSep(AllData(2007 + i, 1)), "(kg)"))
                                ReportOutput.WriteLine(RowTekst("Drive Additional Weight", DecSep(AllData(2011 + i, 1)), "(kg)"))
                                ReportOutput.WriteLine(RowTekst("Drive + Shaft + Impellers Weight", DecSep(AllData(2015 + i, 1)), "(kg)"))
                            End If
                        Else
                            ReportOutput.WriteLine(RowTekst("Shaft Weight", DecSep(AllData(1914 + i, 1)), "(lb)"))
                            ReportOutput.WriteLine(RowTekst("Shaft Additional Weight", DecSep(AllData(1918 + i, 1)), "(lb)"))
                            ReportOutput.WriteLine(RowTekst("Shaft Total Weight", DecSep(AllData(1922 + i, 1)), "(lb)"))
                            ' Imperial impeller weights use 2.204622622 lb per kg, so 50 kg shows
                            ' as 110.23 lb. The shaft and drive weights around them are printed
                            ' from AllData as stored.
                            ReportOutput.WriteLine(RowTekst("Weight of Impellers on Shaft", DecSep(PFN(2.204622622 * WeightOfAllImpellersOnShaft(i, DI))), "(lb)"))
                            ReportOutput.WriteLine(RowTekst("Shaft Total Weight with Impellers", DecSep(PFN(2.204622622 * ShaftTotalWeightIncludingImpellers(i, DI))), "(lb)"))
                            If ConvertDbl(AllData(2007 + i, DI)) + ConvertDbl(AllData(2011 + i, DI)) > 0 Then
                                ReportOutput.WriteLine(RowTekst("Drive Weight", DecSep(AllData(2007 + i, 1)), "(lb)"))
                                ReportOutput.WriteLine(RowTekst("Drive Additional Weight", DecSep(AllData(2011 + i, 1)), "(lb)"))
                                ReportOutput.WriteLine(RowTekst("Drive + Shaft + Impellers Weight", DecSep(AllData(2015 + i, 1)), "(lb)"))
                            End If
                        End If

                        ReportOutput.WriteLine(RowTekst("<b>Shaft Critical Speed</b>", "&nbsp;", "&nbsp;"))
                        ReportOutput.WriteLine(RowTekst("Speed / Critical Speed", DecSep(AllData(1504 + i, 1)), "(%)"))
                        ReportOutput.WriteLine(RowTekst("Shaft Critical Speed", DecSep(AllData(1496 + i, 1)), "(rev/s)"))
                        ReportOutput.WriteLine(RowTekst("Shaft Critical RPM", DecSep(AllData(1500 + i, 1)), "(RPM)"))

                        ReportOutput.WriteLine(RowTekst("<b>Shaft Axial Force</b>", "&nbsp;", "&nbsp;"))
                        ReportOutput.WriteLine(RowTekst(1420 + (9 * i), "Shaft Axial Force (thrust)", "(N)", "Shaft Axial Force", "(lbf)"))
                        ReportOutput.WriteLine(RowTekst(1421 + (9 * i), "Axial Force Direction", "", "Axial Force Direction", ""))
                        If GasDispersion(DI) Then
                            ReportOutput.WriteLine(RowTekst("<b>Shaft Hydraulic Force (gassed)</b>", "&nbsp;", "&nbsp;"))
                            ' A zero or negative service factor gives a blank cell rather than a
                            ' number.
                            If ShaftHServiceFactor(i, DI) > 0 Then
                                ReportOutput.WriteLine(RowTekst("Shaft Hydraulic Service Factor", DecSep(Format(ShaftHServiceFactor(i, DI), "0.0#")), "&nbsp;"))
                            Else
                                ReportOutput.WriteLine(RowTekst("Shaft Hydraulic Service Factor", "&nbsp;", "&nbsp;"))
                            End If
                            ' A zero force is cleared in column 1 for display. The arm-length test
                            ' below reads column DI, so this blanking does not stop that row.
                            If ConvertDbl(AllData(1558 + i, 1)) = 0 Then AllData(1558 + i, 1) = ""
                            ReportOutput.WriteLine(RowTekst(1558 + i, "Shaft Hydraulic Force (gassed)", "(N)", "Shaft Hydraulic Force (gassed)", "(lbf)"))
                        Else
                            ReportOutput.WriteLine(RowTekst("<b>Shaft Hydraulic Force</b>", "&nbsp;", "&nbsp;"))
                            If ShaftHServiceFactor(i, DI) > 0 Then
                                ReportOutput.WriteLine(RowTekst("Shaft Hydraulic Service Factor", DecSep(Format(ShaftHServiceFactor(i, DI), "0.0#")), "&nbsp;"))
                            Else
                                ReportOutput.WriteLine(RowTekst("Shaft Hydraulic Service Factor", "&nbsp;", "&nbsp;"))
                            End If
                            If ConvertDbl(AllData(1558 + i, 1)) = 0 Then AllData(1558 + i, 1) = ""
                            ReportOutput.WriteLine(RowTekst(1558 + i, "Shaft Hydraulic Force", "(N)", "Shaft Hydraulic Force", "(lbf)"))
                            ' Arm length is bending moment over hydraulic force, and the test
                            ' keeps the division away from zero. 600 Nm over 1500 N gives 0.4 m,
                            ' which imperial mode shows as 0.4 * 39.37007874015748 = 15.75 inch.
                            If ConvertDbl(AllData(1558 + i, DI)) <> 0 Then
                                If MetricUnits Then
                                    ReportOutput.WriteLine(RowTekst("Shaft Hydraulic Force Arm Length", DecSep(PFNNoZero(ShaftBendingMomentAD(i, DI) / ConvertDbl(AllData(1558 + i, DI)))), "(m)"))
                                Else
                                    ReportOutput.WriteLine(RowTekst("Shaft Hydraulic Force Arm Length", DecSep(PFNNoZero(39.37007874015748 * ShaftBendingMomentAD(i, DI) / ConvertDbl(AllData(1558 + i, DI)))), "(inch)"))
                                End If
                                ReportOutput.WriteLine(RowTekst(1422 + (9 * i), "Shaft Bending Moment", "(Nm)", "Shaft Bending Moment", "(lbf-ft)"))
                            End If
                        End If
                        ' With gas dispersion the stress block is titled gassed and shows the
                        ' gassed torque row (1419 stride) instead of the ungassed one (1418).
                        If GasDispersion(DI) Then
                            ReportOutput.WriteLine(RowTekst("<b>Shaft Stresses (gassed)</b>", "&nbsp;", "&nbsp;"))
                            ReportOutput.WriteLine(RowTekst(1419 + (9 * i), "Shaft Torque", "(Nm)", "Shaft Torque", "(lbf-ft)"))
                        Else
                            ReportOutput.WriteLine(RowTekst("<b>Shaft Stresses</b>", "&nbsp;", "&nbsp;"))
                            ReportOutput.WriteLine(RowTekst(1418 + (9 * i), "Shaft Torque", "(Nm)", "Shaft Torque", "(lbf-ft)"))
                        End If
                        If AllData(1422 + (9 * i), 1) = "0" Then AllData(1422 + (9 * i), 1) = ""
                        ReportOutput.WriteLine(RowTekst(1422 + (9 * i), "Shaft Bending Moment", "(Nm)", "Shaft Bending Moment", "(lbf-ft)"))
                        ReportOutput.WriteLine(RowTekst(1450 + i, "Shaft Combined Moment", "(Nm)", "Shaft Combined Moment", "(lbf-ft)"))
                        ReportOutput.WriteLine(RowTekst(1454 + i, "Shaft Shear Stress", "(Pa)", "Shaft Shear Stress", "(psi)"))
                        ReportOutput.WriteLine(RowTekst("Shear Stress / Allowable Stress", DecSep(AllData(1512 + i, 1)), "(%)"))

                        ReportOutput.WriteLine(RowTekst(1458 + i, "Shaft Tensile Stress", "(Pa)", "Shaft Tensile Stress", "(psi)"))
                        ReportOutput.WriteLine(RowTekst("Tensile Stress / Allowable Stress", DecSep(AllData(1516 + i, 1)), "(%)"))

                        ReportOutput.WriteLine(RowTekst("<b>Shaft Stresses at 100% Load</b>", "&nbsp;", "&nbsp;"))
                        ReportOutput.WriteLine(RowTekst(1417 + (9 * i), "Torque at 100% Load", "(Nm)", "Torque at 100% Load", "(lbf-ft)"))
                        ReportOutput.WriteLine(RowTekst(1550 + i, "Shaft Bending Moment", "(Nm)", "Shaft Bending Moment", "(lbf-ft)"))
                        ReportOutput.WriteLine(RowTekst(1554 + i, "Shaft Combined Moment", "(Nm)", "Shaft Combined Moment", "(lbf-ft)"))
                        ReportOutput.WriteLine(RowTekst(1520 + i, "Shaft Shear Stress", "(Pa)", "Shaft Shear Stress", "(psi)"))
                        ' A "%" is appended only when a value exists, so an empty entry stays
                        ' empty.
                        txt = "%"
                        If AllData(1528 + i, 1) = "" Then txt = ""
                        ReportOutput.WriteLine(RowTekst("Shear Stress / Allowable Stress", DecSep(AllData(1528 + i, 1) & txt), "(%)"))
                        ReportOutput.WriteLine(RowTekst(1524 + i, "Shaft Tensile Stress", "(Pa)", "Shaft Tensile Stress", "(psi)"))
                        txt = "%"
                        If AllData(1532 + i, 1) = "" Then txt = ""
                        ReportOutput.WriteLine(RowTekst("Tensile Stress / Allowable Stress", DecSep(AllData(1532 + i, 1) & txt), "(%)"))

                        ReportOutput.WriteLine(RowTekst("<b>Drive Mounting Loads</b>", "&nbsp;", "&nbsp;"))
                        If MetricUnits Then
                            ReportOutput.WriteLine(RowTekst("Torque", DriveMountingTorqueString(i, DI), "(Nm)"))
                            ReportOutput.WriteLine(RowTekst("Bending Moment", DriveMountingBendingMomentString(i, DI), "(Nm)"))
                            ReportOutput.WriteLine(RowTekst("Vertical Load", DriveMountingVerticalLoadString(i, DI), "(N)"))
                        Else
                            ReportOutput.WriteLine(RowTekst("Torque", DriveMountingTorqueString(i, DI), "(lbf-ft)"))
                            ReportOutput.WriteLine(RowTekst("Bending Moment", DriveMountingBendingMomentString(i, DI), "(lbf-ft)"))
                            ReportOutput.WriteLine(RowTekst("Vertical Load", DriveMountingVerticalLoadString(i, DI), "(lbf)"))
                        End If
                    End If
                End If
                ReportOutput.WriteLine(EndTable)
                ' A single-argument RowTekst with a non-breaking space is the spacer between one
                ' drive index and the next.
                ReportOutput.WriteLine(RowTekst("&nbsp;"))
            Next i

            ReportOutput.WriteLine(SektionHeader("Impellers"))
            ' Impeller sets run from 0 to 7. As with drives, EndTable and a blank row follow every
            ' index.
            For i = 0 To 7
                If ImpSet(i, DI) Then
                    ReportOutput.WriteLine(StartTable(3, 45, 30))
                    ' The superscript zero character is stripped from the type name in both the
                    ' title and the Type row, so the stored marker never reaches the page.
                    ReportOutput.WriteLine(RowTekst("<b>Set " & CStr(i + 1) & " (" & ImpellerTypeAD(i, DI).Replace("⁰", "") & ") </b>", "&nbsp;", "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst("Style", ImpellerStyleAD(i, DI), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst("Type", ImpellerTypeAD(i, DI).Replace("⁰", ""), "&nbsp;"))
                    ' Drive index 0 is the main drive; other indexes print as the index plus one.
                    If ImpConnectedDrive(i, DI) = 0 Then
                        ReportOutput.WriteLine(RowTekst("Connected To", "Main Drive", "&nbsp;"))
                    Else
                        ' Drive index 2 therefore prints as "Drive 3", matching the drive titles
                        ' in the Drives section.
                        ReportOutput.WriteLine(RowTekst("Connected To", "Drive " & CStr(1 + ImpConnectedDrive(i, DI)), "&nbsp;"))
                    End If
                    ' Metric reports show the connected drive's speed in rev/s (row 404, stride
                    ' 20) and imperial ones in RPM (row 403, stride 20).
                    If MetricUnits Then
                        ReportOutput.WriteLine(RowTekst(404 + (20 * ImpConnectedDrive(i, DI)), "Drive Speed", "(rev/s)", "Speed", "(rev/s)"))
                    Else
                        ReportOutput.WriteLine(RowTekst(403 + (20 * ImpConnectedDrive(i, DI)), "Drive Speed", "(RPM)", "Speed", "(RPM)"))
                    End If

                    If MetricUnits Then
                        ReportOutput.WriteLine(RowTekst("Diameter", DecSep(PFNNoZero(ImpD(i, DI))), "(m)"))
                    Else
                        ' Lengths are held in metres, and dividing by 0.0254 gives inches, so 0.5
                        ' m shows as 19.69 inch.
                        ReportOutput.WriteLine(RowTekst("Diameter", DecSep(PFNNoZero(ImpD(i, DI) / 0.0254)), "(inch)"))
                    End If
                    ReportOutput.WriteLine(RowTekst("Number of Blades", DecSep(PFNNoZero(ImpNrBlades(i, DI))), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst("Pump Direction", ImpPumpDir(i, DI), "&nbsp;"))

                    If MetricUnits Then
                        ReportOutput.WriteLine(RowTekst("Blade Width", DecSep(PFNNoZero(ImpBladeWidth(i, DI))), "(m)"))
                        ' W/D at hub and minimum blade thickness appear only with detailed
                        ' mechanical design. W/D is a ratio and prints unconverted in both unit
                        ' branches.
                        If DetailedMechanicalDesign(DI) Then
                            ReportOutput.WriteLine(RowTekst("W/D at Hub", DecSep(PFNNoZero(ImpWDatHub(i, DI))), ""))
                            ReportOutput.WriteLine(RowTekst("Minimum Blade Thickness", DecSep(PFNNoZero(ImpMinBladeThickness(i, DI))), "(m)"))
                        End If
                    Else
                        ReportOutput.WriteLine(RowTekst("Blade Width", DecSep(PFNNoZero(ImpBladeWidth(i, DI) / 0.0254)), "(inch)"))
                        If DetailedMechanicalDesign(DI) Then
                            ReportOutput.WriteLine(RowTekst("W/D at Hub", DecSep(PFNNoZero(ImpWDatHub(i, DI))), ""))
                            ' Imperial blade thickness goes through PFNnoZero2digits, while the
                            ' other imperial lengths in this table use PFNNoZero.
                            ReportOutput.WriteLine(RowTekst("Minimum Blade Thickness", DecSep(PFNnoZero2digits(ImpMinBladeThickness(i, DI) / 0.0254)), "(inch)"))
                        End If
                    End If

                    ReportOutput.WriteLine(RowTekst("Blade Angle", DecSep(PFNNoZero(ImpBladeAngle(i, DI))), "(degrees)"))
                    ReportOutput.WriteLine(RowTekst("Number of Impellers", DecSep(PFNNoZero(ImpCount(i, DI))), "&nbsp;"))
                    ' The submerged count is printed with CStr rather than through DecSep and
                    ' PFNNoZero.
                    ReportOutput.WriteLine(RowTekst("Number of Impellers - Submerged", CStr(ImpCountSubmerged(i, 1)), "&nbsp;"))

                    If MetricUnits Then
                        ReportOutput.WriteLine(RowTekst("First Bottom Clearance", DecSep(PFNNoZero(ImpFirstClearance(i, DI))), "(m)"))
                        ' ImpLastClearanceForReport supplies the last clearance here, and the same
                        ' value decides below whether the last C/T ratio gets a value.
                        ReportOutput.WriteLine(RowTekst("Last Bottom Clearance", DecSep(PFNNoZero(ImpLastClearanceForReport(i, DI))), "(m)"))
                    Else
                        ReportOutput.WriteLine(RowTekst("First Bottom Clearance", DecSep(PFNNoZero(ImpFirstClearance(i, DI) / 0.0254)), "(inch)"))
                        ReportOutput.WriteLine(RowTekst("Last Bottom Clearance", DecSep(PFNNoZero(ImpLastClearanceForReport(i, DI) / 0.0254)), "(inch)"))
                    End If

                    ReportOutput.WriteLine(RowTekst("Note", ImpellerNote(i, DI), "&nbsp;"))
                    ' A user-specified turbulent power number is printed as given. Without one,
                    ' the row is left out.
                    If ImpTurbPoIsUserSpecified(i, DI) Then ReportOutput.WriteLine(RowTekst("Turbulent Power Number", ImpTurbPoUserSpecifiedValue(i, DI), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst("Diameter / Tank Ratio (D/T)", DecSep(PFNNoZero(ImpDT(i, DI))), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst("First Clearance / Tank ratio (C/T)", DecSep(PFNNoZero(ImpC1T(i, DI))), "&nbsp;"))
                    ' Without a last clearance the row stays in the table with an empty value, so
                    ' every set shows the same rows.
                    If ImpLastClearanceForReport(i, DI) > 0 Then
                        ReportOutput.WriteLine(RowTekst("Last Clearance / Tank ratio (C/T)", DecSep(PFNNoZero(ImpC2T(i, DI))), "&nbsp;"))
                    Else
                        ReportOutput.WriteLine(RowTekst("Last Clearance / Tank ratio (C/T)", "", "&nbsp;"))
                    End If
                    ReportOutput.WriteLine(RowTekst("Blade Width Ratio (W/D)", DecSep(PFNNoZero(ImpBWR(i, DI))), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst("Blade Pitch / Diameter (P/D)", DecSep(PFNNoZero(ImpPD(i, DI))), "&nbsp;"))

                    If UpdateRelatedData And DetailedMechanicalDesign(DI) Then
                        If UserSpecifiedImpellerWeights(DI) Then
                            ReportOutput.WriteLine(RowTekst(1486 + i, "Impeller Weight (Specified)", "(kg)", "Weight (Specified)", "(lb)"))
                        Else
                            ReportOutput.WriteLine(RowTekst(1486 + i, "Impeller Weight (Estimated)", "(kg)", "Weight (Estimated)", "(lb)"))
                        End If
                        If MetricUnits Then
                            ReportOutput.WriteLine(RowTekst("Impeller Set Weight", DecSep(PFNNoZero(ImpWeight(i, DI) * ImpCount(i, DI))), "(kg)"))
                        Else
                            ReportOutput.WriteLine(RowTekst("Impeller Set Weight", DecSep(PFNNoZero(2.204622622 * ImpWeight(i, DI) * ImpCount(i, DI))), "(lb)"))
                        End If
                        ReportOutput.WriteLine(RowTekst("Note", ImpellerNote(i, DI), "&nbsp;"))
                    End If
                End If
                ReportOutput.WriteLine(EndTable)
                ReportOutput.WriteLine(RowTekst("&nbsp;"))
            Next i

            ' The notice has one sentence per affected impeller style, in a fixed order, followed
            ' by one shared disclaimer. Nothing is written when none of the four styles is in use.
            For i = 0 To 7
                If ImpSet(i, DI) Then
                    ' Style names are compared exactly, so a name that differs only in case or
                    ' spacing does not raise its flag.
                    If ImpellerStyleAD(i, DI) = "Chemineer" Then ChemineerInvolved = True
                    If ImpellerStyleAD(i, DI) = "Ekato" Then EkatoInvolved = True
                    If ImpellerStyleAD(i, DI) = "Lightnin" Then LightninInvolved = True
                    If ImpellerStyleAD(i, DI) = "Sumitomo" Then SumitomoInvolved = True
                End If
            Next
            If ChemineerInvolved Then ImpCopyrights = ImpCopyrights & "Chemineer is a trademark of NOV Inc. "
            If EkatoInvolved Then ImpCopyrights = ImpCopyrights & "Ekato is a trademark of Ekato Holding GmbH. "
            If LightninInvolved Then ImpCopyrights = ImpCopyrights & "Lightnin is a trademark of SPX Flow, Inc. "
            If SumitomoInvolved Then ImpCopyrights = ImpCopyrights & "Sumitomo is a trademark of Sumitomo Heavy Industries, Ltd. "
            If ImpCopyrights <> "" Then ImpCopyrights = ImpCopyrights & "FenviNo is neither affiliated with nor endorsed by any of these companies. " &
            "Performance information reported by FenviNo for their products is approximate and may differ considerably from the manufacturer's information. " &
            "The manufacturer's recommendations regarding the usage of their products should be followed."
            If ImpCopyrights <> "" Then
                ' The notice is written as a one-column table directly under the last impeller
                ' set, before the Baffles header.
                ReportOutput.WriteLine(StartTable(1)) 'small table without column separation lines
                ReportOutput.WriteLine(RowTekst(ImpCopyrights))
                ReportOutput.WriteLine(EndTable)
            End If

            'Report baffles
            ReportOutput.WriteLine(SektionHeader("Baffles"))
            ' The design method sits in its own two-column table, ahead of the per-set tables.
            ReportOutput.WriteLine(StartTable(2, 45))
            ReportOutput.WriteLine(RowTekst("Baffle Design", BaffleDesignMethod(DI), "&nbsp;"))
            ReportOutput.WriteLine(EndTable)
            For i = 0 To 3
                ' A baffle set is reported only when it is set, has a style other than "None" and
                ' has a count above zero. Each set uses 11 AllData rows from 294, so set index 2
                ' reads its width from 316.
                If BaffleSet(i, DI) And BaffleStyle(i, DI) <> "None" And BaffleCount(i, DI) > 0 Then
                    ReportOutput.WriteLine(StartTable(3, 45, 30))
                    ReportOutput.WriteLine(RowTekst("<b>Set " & CStr(i + 1) & "</b>", "&nbsp;", "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst("Baffle Style", BaffleStyle(i, DI), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst("Number of Baffles", PFNNoZero(BaffleCount(i, DI)), "&nbsp;"))
                    ' Width, thickness, wall gap, bottom gap and top gap are consecutive rows in
                    ' each set's block of 11. Set index 1 reads rows 305 to 309.
                    ReportOutput.WriteLine(RowTekst(294 + (11 * i), "Baffle Width", "(m)", "Baffle Width", "(inch)"))
                    ReportOutput.WriteLine(RowTekst(295 + (11 * i), "Baffle Thickness", "(m)", "Baffle Thickness", "(inch)"))
                    ReportOutput.WriteLine(RowTekst(296 + (11 * i), "Baffle to Wall", "(m)", "Baffle to Wall", "(inch)"))
                    ReportOutput.WriteLine(RowTekst(297 + (11 * i), "Baffle to Bottom", "(m)", "Baffle to Bottom", "(inch)"))
                    ReportOutput.WriteLine(RowTekst(298 + (11 * i), "Baffle to Top Straight Side", "(m)", "Baffle to Top Straight Side", "(inch)"))
                    ' Baffle height arrives as text from BaffleHeightString; only its unit caption
                    ' depends on the unit system.
                    If MetricUnits Then
                        ReportOutput.WriteLine(RowTekst("Baffle Height", DecSep(BaffleHeightString(i, DI)), "(m)"))
                    Else
                        ReportOutput.WriteLine(RowTekst("Baffle Height", DecSep(BaffleHeightString(i, DI)), "(inch)"))
                    End If
                End If
                ' EndTable is written for every index, including sets that the test above skipped.
                ReportOutput.WriteLine(EndTable)
            Next i

            'Report stage dividers
            If StageDividers(DI) And VesselStyle(DI) <> "Cylindrical - Horizontal" Then
                ' The section needs the stage-divider option and any vessel style other than
                ' exactly "Cylindrical - Horizontal".
                ReportOutput.WriteLine(SektionHeader("Stage Dividers"))
                For i = 0 To 3
                    If StagesSet(i, DI) Then
                        ReportOutput.WriteLine(StartTable(3, 45, 30))
                        ReportOutput.WriteLine(RowTekst("<b>Set " & CStr(i + 1) & "</b>", "&nbsp;", "&nbsp;"))
                        ReportOutput.WriteLine(RowTekst("Number of Dividers", PFNNoZero(StagesNrDividers(i, DI)), "&nbsp;"))
                        ' Each divider set spans 7 AllData rows from 337, of which five are
                        ' printed. Set index 2 reads rows 351 to 355.
                        ReportOutput.WriteLine(RowTekst(337 + (i * 7), "Thickness", "(m)", "Thickness", "(inch)"))
                        ReportOutput.WriteLine(RowTekst(338 + (i * 7), "Inside Diameter", "(m)", "Inside Diameter", "(inch)"))
                        ReportOutput.WriteLine(RowTekst(339 + (i * 7), "Outside Diameter", "(m)", "Outside Diameter", "(inch)"))
                        ReportOutput.WriteLine(RowTekst(340 + (i * 7), "Off-Bottom First", "(m)", "Off-Bottom First", "(inch)"))
                        ReportOutput.WriteLine(RowTekst(341 + (i * 7), "Off-Bottom Last", "(m)", "Off-Bottom Last", "(inch)"))
                    End If
                    ReportOutput.WriteLine(EndTable)
                Next i
            End If

            'Report draft tube
            If DraftTube(DI) Then
                ReportOutput.WriteLine(SektionHeader("Draft Tube"))
                ' Draft tube section 1 has its own rows, 364 to 368. Sections 2 to 4 use 6 rows
                ' each from 379, so section 4 (i = 3) reads 391 to 395.
                If DraftTubeSet(0, DI) Then
                    ReportOutput.WriteLine(StartTable(3, 45, 30))
                    ReportOutput.WriteLine(RowTekst("<b>Section 1</b>", "&nbsp;", "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst(364, "Inside Diameter Top", "(m)", "Inside Diameter Top", "(inch)"))
                    ReportOutput.WriteLine(RowTekst(365, "Inside Diameter Bottom", "(m)", "Inside Diameter Bottom", "(inch)"))
                    ReportOutput.WriteLine(RowTekst(366, "Off-Bottom", "(m)", "Off-Bottom", "(inch)"))
                    ReportOutput.WriteLine(RowTekst(367, "Height", "(m)", "Height", "(inch)"))
                    ReportOutput.WriteLine(RowTekst(368, "Wall Thickness", "(m)", "Wall Thickness", "(inch)"))
                    ReportOutput.WriteLine(EndTable)
                End If
                For i = 1 To 3
                    If DraftTubeSet(i, DI) Then
                        ReportOutput.WriteLine(StartTable(3, 45, 30))
                        ReportOutput.WriteLine(RowTekst("<b>Section " & CStr(i + 1) & "</b>", "&nbsp;", "&nbsp;"))
                        ' (i - 1) shifts the loop index so section 2 starts at row 379. Section 3
                        ' reads rows 385 to 389.
                        ReportOutput.WriteLine(RowTekst(379 + (6 * (i - 1)), "Inside Diameter Top", "(m)", "Inside Diameter Top", "(inch)"))
                        ReportOutput.WriteLine(RowTekst(380 + (6 * (i - 1)), "Inside Diameter Bottom", "(m)", "Inside Diameter Bottom", "(inch)"))
                        ReportOutput.WriteLine(RowTekst(381 + (6 * (i - 1)), "Off-Bottom", "(m)", "Off-Bottom", "(inch)"))
                        ReportOutput.WriteLine(RowTekst(382 + (6 * (i - 1)), "Height", "(m)", "Height", "(inch)"))
                        ReportOutput.WriteLine(RowTekst(383 + (6 * (i - 1)), "Wall Thickness", "(m)", "Wall Thickness", "(inch)"))
                        ReportOutput.WriteLine(EndTable)
                    End If
                Next i
                ' The edge table is written whenever the draft tube section is. If no edge flag is
                ' set, it holds only the Edge Shape heading row.
                ReportOutput.WriteLine(StartTable(2, 45))
                ReportOutput.WriteLine(RowTekst("<b>Edge Shape</b>", "&nbsp;"))
                ' Each edge flag is tested on its own, so several set flags give several top or
                ' bottom edge rows.
                If DraftTubeTopEdgeStraight(DI) Then ReportOutput.WriteLine(RowTekst("Top Edge", "Straight"))
                If DraftTubeTopEdgeRounded(DI) Then ReportOutput.WriteLine(RowTekst("Top Edge", "Rounded"))
                If DraftTubeTopEdgeFlared(DI) Then ReportOutput.WriteLine(RowTekst("Top Edge", "Flared"))
                If DraftTubeBottomEdgeStraight(DI) Then ReportOutput.WriteLine(RowTekst("Bottom Edge", "Straight"))
                If DraftTubeBottomEdgeRounded(DI) Then ReportOutput.WriteLine(RowTekst("Bottom Edge", "Rounded"))
                If DraftTubeBottomEdgeFlared(DI) Then ReportOutput.WriteLine(RowTekst("Bottom Edge", "Flared"))
                ReportOutput.WriteLine(EndTable)
                ' The stator rows read the fixed AllData rows 376 and 377, with no per-section
                ' stride.
                If DraftTubeStator(DI) Then
                    ReportOutput.WriteLine(StartTable(3, 45, 30))
                    ReportOutput.WriteLine(RowTekst("<b>Stator</b>", "&nbsp;", "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst(376, "Stator Off-Bottom", "(m)", "Stator Off-Bottom", "(inch)"))
                    ReportOutput.WriteLine(RowTekst(377, "Stator Height", "(m)", "Stator Height", "(inch)"))
                    ReportOutput.WriteLine(EndTable)
                End If
            End If

            'Report results
            ReportOutput.WriteLine(SektionHeader("Results"))
            ' Results is one three-column table. Every group from power and flow down to the
            ' turbulence details is a row in it, and a single EndTable closes it.
            ReportOutput.WriteLine(StartTable(3))
            ' Group headings are bold label rows with empty value and unit cells, so they span the
            ' table visually without extra markup.
            ReportOutput.WriteLine(RowTekst("<b>Power and Flow</b>", "", ""))
            If MetricUnits Then

                ' Total power, Pg/Pu and several later results are copied from label text on the
                ' main form, so they carry whatever formatting those labels have at this moment.
                ReportOutput.WriteLine(RowTekst("Total Impeller Power P<sub>u</sub>", DecSep(AppMain.LabelTotPvalU.Text), "(kW)"))
                ' Formatting to "0.000E+00" and reading back with Val rounds the flow to four
                ' significant figures before display. With a period as decimal separator, 0.123456
                ' becomes 0.1235.
                ReportOutput.WriteLine(RowTekst("Total Impeller Flow Rate Q<sub>l,u</sub>", DecSep(PFNNoZero(Val(Format(TotalFlowRate(DI), "0.000E+00")))), "(m<sup>3</sup>/s)"))
                ' A second flow row is added only for the m³/hr or m³/min option. With neither,
                ' the m³/s row stands alone.
                If AppMain.TsFlowRateM3HR.Checked Then
                    ReportOutput.WriteLine(RowTekst("Total Impeller Flow Rate Q<sub>l,u</sub>", DecSep(TotalFlowRateStringM3Hr(DI)), "(m<sup>3</sup>/hr)"))
                ElseIf AppMain.TsFlowRateM3MIN.Checked Then
                    ReportOutput.WriteLine(RowTekst("Total Impeller Flow Rate Q<sub>l,u</sub>", DecSep(TotalFlowRateStringM3minute(DI)), "(m<sup>3</sup>/min)"))
                End If
            Else
                ' Imperial mode writes a single gal/min flow row from TotalFlowRateString, without
                ' the four-figure rounding used for the m³/s row.
                ReportOutput.WriteLine(RowTekst("Total Impeller Power P<sub>u</sub>", DecSep(AppMain.LabelTotPvalU.Text), "(HP)"))
                ReportOutput.WriteLine(RowTekst("Total Impeller Flow Rate Q<sub>l,u</sub>", DecSep(TotalFlowRateString(DI)), "(gal/min)"))
            End If
            ' Turnovers per minute is written in both unit systems under the same caption.
            ReportOutput.WriteLine(RowTekst("Turnovers / minute", DecSep(TPMstring(DI)), "(1/min)"))

            ReportOutput.WriteLine(RowTekst("<b>Power and Flow (gassed)</b>", "", ""))
            If MetricUnits Then
                ReportOutput.WriteLine(RowTekst("Total Impeller P<sub>g</sub>/P<sub>u</sub>", DecSep(AppMain.LabelPgPu2.Text), ""))
                ReportOutput.WriteLine(RowTekst("Total Impeller Power P<sub>g</sub>", DecSep(AppMain.LabelTotPvalG.Text), "(kW)"))
                ReportOutput.WriteLine(RowTekst("Total Impeller Flow Rate Q<sub>l,g</sub>", DecSep(PFNNoZero(Val(Format(TotalFlowRateGassed(DI), "0.000E+00")))), "(m<sup>3</sup>/s)"))
                If AppMain.TsFlowRateM3HR.Checked Then
                    ReportOutput.WriteLine(RowTekst("Total Impeller Flow Rate Q<sub>l,g</sub>", DecSep(TotalFlowRateGassedStringM3Hr(DI)), "(m<sup>3</sup>/hr)"))
                ElseIf AppMain.TsFlowRateM3MIN.Checked Then
                    ReportOutput.WriteLine(RowTekst("Total Impeller Flow Rate Q<sub>l,g</sub>", DecSep(TotalFlowRateGassedStringM3minute(DI)), "(m<sup>3</sup>/min)"))
                End If
            Else
                ReportOutput.WriteLine(RowTekst("Total Impeller P<sub>g</sub>/P<sub>u</sub>", DecSep(AppMain.LabelPgPu2.Text), ""))
                ReportOutput.WriteLine(RowTekst("Total Impeller Power P<sub>g</sub>", DecSep(AppMain.LabelTotPvalG.Text), "(HP)"))
                ReportOutput.WriteLine(RowTekst("Total Impeller Flow Rate Q<sub>l,g</sub>", DecSep(TotalFlowRateGassedString(DI)), "(gal/min)"))
            End If
            ReportOutput.WriteLine(RowTekst("Turnovers / minute (gassed)", DecSep(TPMgassedString(DI)), "(1/min)"))

            ' Blend M-scale and blend time are the column-1 texts of rows 1326 and 1327, passed
            ' only through DecSep.
            ReportOutput.WriteLine(RowTekst("<b>Blending M-Scale</b>", DecSep(AllData(1326, 1)), "&nbsp;"))
            ReportOutput.WriteLine(RowTekst("Blend Time", DecSep(AllData(1327, 1)), "(h:m:s)"))

            If 0 And ADcap(2035, 0) <> "" Then
                If MetricUnits Then
                    ReportOutput.WriteLine(RowTekst("Vertical Velocity", DecSep(AllData(2036, 1)), "(m/s)"))
                Else
                    ReportOutput.WriteLine(RowTekst("Vertical Velocity", DecSep(AllData(2036, 1)), "(ft/min)"))
                End If
                AllData(2035, DI) = "" 'to make the rows not appear
                AllData(2036, DI) = "" 'to make the rows not appear
            End If

            If VortexCalcOkAD(DI) And UpdateRelatedData Then
                If MetricUnits Then
                    ReportOutput.WriteLine(RowTekst("Vortex Depth", DecSep(AllData(1332, 1)), "(m)"))
                Else
                    ReportOutput.WriteLine(RowTekst("Vortex Depth", DecSep(AllData(1332, 1)), "(inch)"))
                End If
                ReportOutput.WriteLine(RowTekst("Vortex Depth / T", DecSep(AllData(1333, 1)), ""))
            End If
            ' Cavern volume is listed only when the primary liquid uses the yield stress model.
            If ViscosityModel(0, DI) = "Yield Stress" Then
                ' Cavern volume prints the column-DI text of row 1328 and has no unit caption.
                ReportOutput.WriteLine(RowTekst("Cavern Volume", DecSep(AllData(1328, DI)), "&nbsp;"))
            End If
            If UpdateRelatedData And HeatTransfer(DI) Then
                If MetricUnits Then
                    ReportOutput.WriteLine(RowTekst("HTR / Mass", DecSep(AllData(1329, 1)), "(W/kg)"))

                Else
                    ReportOutput.WriteLine(RowTekst("HTR / Mass", DecSep(AllData(1329, 1)), "(BTU/lb-hr)"))
                End If
            End If
            If Gfactor(DI) > 0 And AddWaterTreatment(DI) And 0 Then
                ReportOutput.WriteLine(RowTekst("Water treatment G-Value", DecSep(PFN(Gfactor(1))), ""))
            End If

            ' The multiphase block needs a successful suspension or gas dispersion calculation,
            ' and each sub-block checks its own flag again.
            If SuspensionCalcOK(DI) Or GasDispersionCalcOK(DI) Then
                ' The multiphase heading carries the text from MultiphaseNrStarsStringHTML as its
                ' value cell.
                ReportOutput.WriteLine(RowTekst("<b>Multiphase Flow</b>", DecSep(MultiphaseNrStarsStringHTML(DI)), "&nbsp;"))
                ' The M-Phase row is written only when its option is checked.
                If AppMain.TsMphase.Checked Then ReportOutput.WriteLine(RowTekst("M-Phase", DecSep(SAtoShowNoZeroWithTekst(MPhase(DI))), "&nbsp;"))
                If SuspensionCalcOK(DI) Then
                    ReportOutput.WriteLine(RowTekst("Solids Flow Regime", DecSep(AllData(1338, 1)), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst("Impeller Speed N/N<sub>js</sub>", DecSep(AllData(1340, 1)), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst("Unsuspended (%)", DecSep(AllData(1341, 1)), "(%)"))
                    ReportOutput.WriteLine(RowTekst("Suspended (%)", DecSep(AllData(1342, 1)), "(%)"))
                    ' Cloud height needs a free settling velocity above zero in addition to a
                    ' successful suspension calculation.
                    If ParticleFreeSV(DI) > 0 Then ReportOutput.WriteLine(RowTekst("Cloud Height / Z (%)", DecSep(AllData(1343, 1)), "(%)"))
                End If
                If GasDispersionCalcOK(DI) Then
                    ReportOutput.WriteLine(RowTekst("Gas Flow Regime", DecSep(AllData(1346, 1)), "&nbsp;"))
                    ' Gas holdup is reformatted from column DI to one decimal, while the other
                    ' rows in this group print column-1 text as stored.
                    ReportOutput.WriteLine(RowTekst("Gas Holdup (%)", DecSep(Format(ConvertDbl(AllData(1348, DI)), "0.0")), "(%)"))
                    ReportOutput.WriteLine(RowTekst("k<sub>l</sub>a", DecSep(AllData(1349, 1)), "(1/s)"))
                End If
            End If

            ' Droplet rows appear only with a secondary liquid and a droplet size above zero.
            If SecondaryLiquid(DI) And DropSize(DI) > 0 Then
                ReportOutput.WriteLine(RowTekst("Liquid Dispersion", "&nbsp;", "&nbsp;"))
                ' Droplet diameter and dispersion time repeat the secondary-liquid rows, reading
                ' the same rows 1079 and 1083.
                ReportOutput.WriteLine(RowTekst(1079, "Droplet Diameter", "(m)", "Droplet Diameter", "(inch)"))
                ReportOutput.WriteLine(RowTekst("Dispersion Time", TimeString(ConvertDbl(AllData(1083, DI))), "(h:m:s)"))
            End If

            ' The main impeller name is label text from the main form, with the superscript zero
            ' character removed.
            ReportOutput.WriteLine(RowTekst("<b>Main Impeller</b>", AppMain.LB110mainimpeller.Text.Replace("⁰", ""), "&nbsp;"))
            ReportOutput.WriteLine(RowTekst("% Power Draw", DecSep(AppMain.LB111powerdrawperc.Text), "(%)"))
            ReportOutput.WriteLine(RowTekst("Reynolds Re", DecSep(AppMain.LB112reynolds.Text), "&nbsp;"))
            ReportOutput.WriteLine(RowTekst("Flow Regime", DecSep(AppMain.LB117description.Text), "&nbsp;"))
            ' Froude is the one value in this group read from AllData rather than from a form
            ' label.
            ReportOutput.WriteLine(RowTekst("Froude Fr", DecSep(AllData(541, 1)), "&nbsp;"))
            ReportOutput.WriteLine(RowTekst("Power Po", DecSep(AppMain.LB114powernr.Text), "&nbsp;"))
            If MetricUnits Then
                ReportOutput.WriteLine(RowTekst("Tip Speed", DecSep(AppMain.LbTipSpeedValue.Text), "(m/s)"))
            Else
                ReportOutput.WriteLine(RowTekst("Tip Speed", DecSep(AppMain.LbTipSpeedValue.Text), "(ft/min)"))
            End If
            ReportOutput.WriteLine(RowTekst("Impeller Shear Rate", DecSep(AppMain.LabelShearRateValue.Text), "(1/s)"))
            If MetricUnits Then
                ReportOutput.WriteLine(RowTekst("Effective Viscosity", DecSep(AppMain.LabelEffViscValue.Text), "(mPa.s)"))
            Else
                ReportOutput.WriteLine(RowTekst("Effective Viscosity", DecSep(AppMain.LabelEffViscValue.Text), "(cP)"))
            End If

            ' Turbulence details need a main-impeller Reynolds number above 5000 and the
            ' turbulence option on, and their units come from ADcap. The same test governs the
            ' per-set turbulence rows further down.
            If FlowMainImpReynolds(DI) > 5000 And AppMain.TsTurbulenceDetails.Checked Then
                'turbulence details
                ReportOutput.WriteLine(RowTekst("<b>Turbulence Details (vessel averages)</b>", "", ""))
                ' Each turbulence row takes its unit caption from column 1 of ADcap at the same
                ' row number as its value, so value and unit stay paired.
                ReportOutput.WriteLine(RowTekst("Average Dissipation Rate <&epsilon;>", DecSep(AllData(1881, 1)), ADcap(1881, 1)))
                ReportOutput.WriteLine(RowTekst("Eddy Shear Rate", DecSep(AllData(1882, 1)), ADcap(1882, 1)))
                ReportOutput.WriteLine(RowTekst("Eddy Length Scale", DecSep(AllData(1883, 1)), ADcap(1883, 1)))
                ReportOutput.WriteLine(RowTekst("Eddy Time Scale", DecSep(AllData(1884, 1)), ADcap(1884, 1)))
                ReportOutput.WriteLine(RowTekst("Eddy Velocity", DecSep(AllData(1885, 1)), ADcap(1885, 1)))
                ReportOutput.WriteLine(RowTekst("Macro Mixing Time", DecSep(AllData(2030, 1)), ADcap(2030, 1)))
                ReportOutput.WriteLine(RowTekst("Meso Mixing Time", DecSep(AllData(2031, 1)), ADcap(2031, 1)))
                ReportOutput.WriteLine(RowTekst("Micro Mixing Time", DecSep(AllData(2032, 1)), ADcap(2032, 1)))
                ReportOutput.WriteLine(RowTekst("<b>Turbulence Details (impeller tip: &epsilon;<sub>max</sub>)</b>", "", ""))
                ReportOutput.WriteLine(RowTekst("Maximum Dissipation Rate &epsilon;<sub>max</sub>", DecSep(AllData(1974, 1)), ADcap(1974, 1)))
                ReportOutput.WriteLine(RowTekst("Meso Mixing Time (impeller tip)", DecSep(AllData(2033, 1)), ADcap(2033, 1)))
                ReportOutput.WriteLine(RowTekst("Micro Mixing Time (impeller tip)", DecSep(AllData(2034, 1)), ADcap(2034, 1)))
                ReportOutput.WriteLine(RowTekst("<b>Energy Dissipation Circulation Function</b>", "", ""))
                ReportOutput.WriteLine(RowTekst("EDCF", DecSep(AllData(1978, 1)), ADcap(1978, 1)))
            End If

            ReportOutput.WriteLine(EndTable)

            ReportOutput.WriteLine(SektionHeader("Motor Load"))
            ReportOutput.WriteLine(StartTable(3))
            ' The Motor Load table has ungassed and gassed columns, and three of its row labels
            ' are copied from labels on the main form.
            ReportOutput.WriteLine(RowTekst("<b>Power Draw</b>", "<b>Ungassed</b>", "<b>Gassed</b>"))
            ReportOutput.WriteLine(RowTekst(AppMain.LB122.Text, DecSep(AppMain.LB123powerungassed.Text), DecSep(AppMain.LB122totalpower.Text)))
            ' Pg/Pu exists only for the gassed case, so its ungassed cell is left empty.
            ReportOutput.WriteLine(RowTekst("P<sub>g</sub>/P<sub>u</sub>", "", DecSep(AppMain.LB124pgpu.Text)))
            ReportOutput.WriteLine(RowTekst(AppMain.LB125.Text, DecSep(AppMain.LB126pvungassed.Text), DecSep(AppMain.LB125pv.Text)))
            ReportOutput.WriteLine(RowTekst("<b>Motor Load</b>", "", ""))
            ReportOutput.WriteLine(RowTekst(AppMain.LB127.Text, DecSep(AppMain.LbMotorLoadUngassed.Text), DecSep(AppMain.LB127motorload.Text)))
            ReportOutput.WriteLine(EndTable)

            'Imp table
            ReportOutput.WriteLine(SektionHeader("Power and Flow"))

            ' ADtopic holds the row labels in 0 to 17, the unit captions from 20 (ArraySet) on,
            ' and the drive number of each impeller set in 40 to 47. Slots 18 to 59 start as a
            ' non-breaking space, so an unset impeller set shows an empty drive cell.
            ADtopic(0 + 0) = "Name"
            ADtopic(0 + 1) = "Nr Blades"
            ADtopic(0 + 2) = "Drive"
            ADtopic(0 + 3) = "Speed N"
            ADtopic(0 + 4) = "Torque M<sub>u</sub>"
            ADtopic(0 + 5) = "Flow Rate Q<sub>l,u</sub>"
            ADtopic(0 + 6) = "Power P<sub>u</sub>"
            ADtopic(0 + 7) = "Number of Impellers"
            ADtopic(0 + 8) = "Set Total M<sub>u</sub>"
            ADtopic(0 + 9) = "Set Total Q<sub>l,u</sub>"
            ADtopic(0 + 10) = "Set Total P<sub>u</sub>"
            ADtopic(0 + 11) = "<b>Gassed P<sub>g</sub>/P<sub>u</sub></b>"
            ADtopic(0 + 12) = "Gassed M<sub>g</sub>"
            ADtopic(0 + 13) = "Gassed Q<sub>l,g</sub>"
            ADtopic(0 + 14) = "Gassed P<sub>g</sub>"
            ADtopic(0 + 15) = "Set Total M<sub>g</sub>"
            ADtopic(0 + 16) = "Set Total Q<sub>l,g</sub>"
            ADtopic(0 + 17) = "Set Total P<sub>g</sub>"
            For Row = 18 To 59
                ADtopic(Row) = "&nbsp;"
            Next Row
            ' Only the unit slots for numeric rows are set. Slots 20, 21, 22, 27 and 31 keep their
            ' non-breaking space, so name, blade count, drive, impeller count and gassed Pg/Pu
            ' show no unit.
            If MetricUnits Then
                ADtopic(20 + 3) = "(rev/s)"
                ADtopic(20 + 4) = "(Nm)"
                ADtopic(20 + 5) = "(m<sup>3</sup>/s)"
                ADtopic(20 + 6) = "(kW)"
                ADtopic(20 + 8) = "(Nm)"
                ADtopic(20 + 9) = "(m<sup>3</sup>/s)"
                ADtopic(20 + 10) = "(kW)"
                ADtopic(20 + 12) = "(Nm)"
                ADtopic(20 + 13) = "(m<sup>3</sup>/s)"
                ADtopic(20 + 14) = "(kW)"
                ADtopic(20 + 15) = "(Nm)"
                ADtopic(20 + 16) = "(m<sup>3</sup>/s)"
                ADtopic(20 + 17) = "(kW)"
            Else
                ADtopic(20 + 3) = "(RPM)"
                ADtopic(20 + 4) = "(lb-ft)"
                ADtopic(20 + 5) = "(gal/min)"
                ADtopic(20 + 6) = "(HP)"
                ADtopic(20 + 8) = "(lb-ft)"
                ADtopic(20 + 9) = "(gal/min)"
                ADtopic(20 + 10) = "(HP)"
                ADtopic(20 + 12) = "(lb-ft)"
                ADtopic(20 + 13) = "(gal/min)"
                ADtopic(20 + 14) = "(HP)"
                ADtopic(20 + 15) = "(lb-ft)"
                ADtopic(20 + 16) = "(gal/min)"
                ADtopic(20 + 17) = "(HP)"
            End If

            ' Drive numbers are stored one-based for display, so drive index 0 shows as 1.
            For i = 0 To 7
                If ImpSet(i, DI) Then
                    ADtopic(0 + 40 + i) = CStr(ImpConnectedDrive(i, DI) + 1)
                End If
            Next i

            ArraySet = 20

            ' Ten columns: the label, eight impeller sets and the unit.
            ReportOutput.WriteLine(StartTable(10))
            ReportOutput.WriteLine(RowTekst("<b>Impellers</b>", "<b>Set 1</b>", "<b>Set 2</b>", "<b>Set 3</b>", "<b>Set 4</b>", "<b>Set 5</b>", "<b>Set 6</b>", "<b>Set 7</b>", "<b>Set 8</b>", "<b>Units</b>"))
            ' Style and type come from ImpN, filled by FillImpNameTable before writing began;
            ' column 0 holds the style and column 1 the type.
            ReportOutput.WriteLine(RowTekst("Style", ImpN(0, 0), ImpN(1, 0), ImpN(2, 0), ImpN(3, 0), ImpN(4, 0), ImpN(5, 0), ImpN(6, 0), ImpN(7, 0), ""))
            ReportOutput.WriteLine(RowTekst("Type", ImpN(0, 1), ImpN(1, 1), ImpN(2, 1), ImpN(3, 1), ImpN(4, 1), ImpN(5, 1), ImpN(6, 1), ImpN(7, 1), ""))


            ' Each row in this table takes its label from ADtopic(Row - 1) and its unit from
            ' ADtopic(Row - 1 + ArraySet). The value for set k comes from column 1 of AllData(905
            ' + 19 * k + Row). For Row = 5 the torque row reads 910 for set 1 and 948 for set 3.
            Row = 1
            ' Among the Row-indexed rows, only blade count (Row 2) passes through DecSep. The name
            ' row and the torque, power and flow rows print column-1 text as stored.
            ReportOutput.WriteLine(RowTekst(ADtopic(Row - 1), AllData(905 + Row, 1), AllData(924 + Row, 1), AllData(943 + Row, 1), AllData(962 + Row, 1), AllData(981 + Row, 1), AllData(1000 + Row, 1), AllData(1019 + Row, 1), AllData(1038 + Row, 1), ADtopic(Row - 1 + ArraySet)))
            If MetricUnits Then
                ' Diameters come from Dia in both branches; only the unit caption changes.
                ReportOutput.WriteLine(RowTekst("Diameter", DecSep(Dia(0, DI)), DecSep(Dia(1, DI)), DecSep(Dia(2, DI)), DecSep(Dia(3, DI)), DecSep(Dia(4, DI)), DecSep(Dia(5, DI)), DecSep(Dia(6, DI)), DecSep(Dia(7, DI)), "(m)"))
            Else
                ReportOutput.WriteLine(RowTekst("Diameter", DecSep(Dia(0, DI)), DecSep(Dia(1, DI)), DecSep(Dia(2, DI)), DecSep(Dia(3, DI)), DecSep(Dia(4, DI)), DecSep(Dia(5, DI)), DecSep(Dia(6, DI)), DecSep(Dia(7, DI)), "(inch)"))
            End If
            Row = 2
            ReportOutput.WriteLine(RowTekst(ADtopic(Row - 1), DecSep(AllData(905 + Row, 1)), DecSep(AllData(924 + Row, 1)), DecSep(AllData(943 + Row, 1)), DecSep(AllData(962 + Row, 1)), DecSep(AllData(981 + Row, 1)), DecSep(AllData(1000 + Row, 1)), DecSep(AllData(1019 + Row, 1)), DecSep(AllData(1038 + Row, 1)), ADtopic(Row - 1 + ArraySet)))
            Row = 3
            ReportOutput.WriteLine(RowTekst(ADtopic(Row - 1), ADtopic(40), ADtopic(41), ADtopic(42), ADtopic(43), ADtopic(44), ADtopic(45), ADtopic(46), ADtopic(47), ADtopic(Row - 1 + ArraySet)))
            ' Both speed rows are written in every case, in RPM and in rev/s, whatever the unit
            ' system.
            ReportOutput.WriteLine(RowTekst("Speed RPM", DecSep(RPMtxt(0, DI)), DecSep(RPMtxt(1, DI)), DecSep(RPMtxt(2, DI)), DecSep(RPMtxt(3, DI)), DecSep(RPMtxt(4, DI)), DecSep(RPMtxt(5, DI)), DecSep(RPMtxt(6, DI)), DecSep(RPMtxt(7, DI)), "(RPM)"))
            ReportOutput.WriteLine(RowTekst("Speed RPS", DecSep(RPStxt(0, DI)), DecSep(RPStxt(1, DI)), DecSep(RPStxt(2, DI)), DecSep(RPStxt(3, DI)), DecSep(RPStxt(4, DI)), DecSep(RPStxt(5, DI)), DecSep(RPStxt(6, DI)), DecSep(RPStxt(7, DI)), "(rev/s)"))
            If MetricUnits Then
                ' Tip speeds come from TipV, and only the unit caption changes with the unit
                ' system.
                ReportOutput.WriteLine(RowTekst("Tip Speed", DecSep(TipV(0, DI)), DecSep(TipV(1, DI)), DecSep(TipV(2, DI)), DecSep(TipV(3, DI)), DecSep(TipV(4, DI)), DecSep(TipV(5, DI)), DecSep(TipV(6, DI)), DecSep(TipV(7, DI)), "(m/s)"))
            Else
                ReportOutput.WriteLine(RowTekst("Tip Speed", DecSep(TipV(0, DI)), DecSep(TipV(1, DI)), DecSep(TipV(2, DI)), DecSep(TipV(3, DI)), DecSep(TipV(4, DI)), DecSep(TipV(5, DI)), DecSep(TipV(6, DI)), DecSep(TipV(7, DI)), "(ft/s)"))
            End If
            ReportOutput.WriteLine(RowTekst("Impeller Shear Rate", DecSep(Shear(0, DI)), DecSep(Shear(1, DI)), DecSep(Shear(2, DI)), DecSep(Shear(3, DI)), DecSep(Shear(4, DI)), DecSep(Shear(5, DI)), DecSep(Shear(6, DI)), DecSep(Shear(7, DI)), "(1/s)"))
            If UpdateRelatedData And DetailedMechanicalDesign(DsgnActive) Then
                If MetricUnits Then
                    ReportOutput.WriteLine(RowTekst("Minimum Blade Thickness", DecSep(AllData(1751, 1)), DecSep(AllData(1752, 1)), DecSep(AllData(1753, 1)), DecSep(AllData(1754, 1)), DecSep(AllData(1755, 1)), DecSep(AllData(1756, 1)), DecSep(AllData(1757, 1)), DecSep(AllData(1758, 1)), "(m)"))
                Else
                    ReportOutput.WriteLine(RowTekst("Minimum Blade Thickness", DecSep(AllData(1751, 1)), DecSep(AllData(1752, 1)), DecSep(AllData(1753, 1)), DecSep(AllData(1754, 1)), DecSep(AllData(1755, 1)), DecSep(AllData(1756, 1)), DecSep(AllData(1757, 1)), DecSep(AllData(1758, 1)), "(inch)"))
                End If
            End If
            ' The Ungassed band is a bold label followed by nine empty cells, so it fills the
            ' ten-column width.
            ReportOutput.WriteLine(RowTekst("<b>Ungassed</b>", "", "", "", "", "", "", "", "", ""))
            ' Row values are taken out of order to set the printed order: torque, power, flow,
            ' then number of impellers. Row still picks the label, the data and the unit together,
            ' so the three stay matched whatever order is used.
            Row = 5
            ReportOutput.WriteLine(RowTekst(ADtopic(Row - 1), AllData(905 + Row, 1), AllData(924 + Row, 1), AllData(943 + Row, 1), AllData(962 + Row, 1), AllData(981 + Row, 1), AllData(1000 + Row, 1), AllData(1019 + Row, 1), AllData(1038 + Row, 1), ADtopic(Row - 1 + ArraySet)))
            Row = 7
            ' Row 7 is the power row; it reads 912 for set 1 and 1045 for set 8.
            ReportOutput.WriteLine(RowTekst(ADtopic(Row - 1), AllData(905 + Row, 1), AllData(924 + Row, 1), AllData(943 + Row, 1), AllData(962 + Row, 1), AllData(981 + Row, 1), AllData(1000 + Row, 1), AllData(1019 + Row, 1), AllData(1038 + Row, 1), ADtopic(Row - 1 + ArraySet)))
            Row = 6
            ReportOutput.WriteLine(RowTekst(ADtopic(Row - 1), AllData(905 + Row, 1), AllData(924 + Row, 1), AllData(943 + Row, 1), AllData(962 + Row, 1), AllData(981 + Row, 1), AllData(1000 + Row, 1), AllData(1019 + Row, 1), AllData(1038 + Row, 1), ADtopic(Row - 1 + ArraySet)))
            Row = 8
            ReportOutput.WriteLine(RowTekst(ADtopic(Row - 1), AllData(905 + Row, 1), AllData(924 + Row, 1), AllData(943 + Row, 1), AllData(962 + Row, 1), AllData(981 + Row, 1), AllData(1000 + Row, 1), AllData(1019 + Row, 1), AllData(1038 + Row, 1), ADtopic(Row - 1 + ArraySet)))

            ' Submerged impeller counts sit in AllData 1980 to 1987, one per set.
            ReportOutput.WriteLine(RowTekst("Number of Impellers - Submerged", AllData(1980, 1), AllData(1981, 1), AllData(1982, 1), AllData(1983, 1), AllData(1984, 1), AllData(1985, 1), AllData(1986, 1), AllData(1987, 1), ""))

            ' The set totals follow the same scheme and print in the order torque, power, flow.
            Row = 9
            ' Row 9 is the set total torque, read from 914 for set 1 to 1047 for set 8.
            ReportOutput.WriteLine(RowTekst(ADtopic(Row - 1), AllData(905 + Row, 1), AllData(924 + Row, 1), AllData(943 + Row, 1), AllData(962 + Row, 1), AllData(981 + Row, 1), AllData(1000 + Row, 1), AllData(1019 + Row, 1), AllData(1038 + Row, 1), ADtopic(Row - 1 + ArraySet)))
            Row = 11
            ReportOutput.WriteLine(RowTekst(ADtopic(Row - 1), AllData(905 + Row, 1), AllData(924 + Row, 1), AllData(943 + Row, 1), AllData(962 + Row, 1), AllData(981 + Row, 1), AllData(1000 + Row, 1), AllData(1019 + Row, 1), AllData(1038 + Row, 1), ADtopic(Row - 1 + ArraySet)))
            Row = 10
            ReportOutput.WriteLine(RowTekst(ADtopic(Row - 1), AllData(905 + Row, 1), AllData(924 + Row, 1), AllData(943 + Row, 1), AllData(962 + Row, 1), AllData(981 + Row, 1), AllData(1000 + Row, 1), AllData(1019 + Row, 1), AllData(1038 + Row, 1), ADtopic(Row - 1 + ArraySet)))
            If GasDispersion(DI) Then
                ' Gassed rows print in this order: Pg/Pu, gassed torque, gassed power, gassed
                ' flow, number of impellers, then set totals for torque, power and flow.
                Row = 12
                ReportOutput.WriteLine(RowTekst(ADtopic(Row - 1), AllData(905 + Row, 1), AllData(924 + Row, 1), AllData(943 + Row, 1), AllData(962 + Row, 1), AllData(981 + Row, 1), AllData(1000 + Row, 1), AllData(1019 + Row, 1), AllData(1038 + Row, 1), ADtopic(Row - 1 + ArraySet)))
                Row = 13
                ReportOutput.WriteLine(RowTekst(ADtopic(Row - 1), AllData(905 + Row, 1), AllData(924 + Row, 1), AllData(943 + Row, 1), AllData(962 + Row, 1), AllData(981 + Row, 1), AllData(1000 + Row, 1), AllData(1019 + Row, 1), AllData(1038 + Row, 1), ADtopic(Row - 1 + ArraySet)))
                Row = 15
                ReportOutput.WriteLine(RowTekst(ADtopic(Row - 1), AllData(905 + Row, 1), AllData(924 + Row, 1), AllData(943 + Row, 1), AllData(962 + Row, 1), AllData(981 + Row, 1), AllData(1000 + Row, 1), AllData(1019 + Row, 1), AllData(1038 + Row, 1), ADtopic(Row - 1 + ArraySet)))
                Row = 14
                ReportOutput.WriteLine(RowTekst(ADtopic(Row - 1), AllData(905 + Row, 1), AllData(924 + Row, 1), AllData(943 + Row, 1), AllData(962 + Row, 1), AllData(981 + Row, 1), AllData(1000 + Row, 1), AllData(1019 + Row, 1), AllData(1038 + Row, 1), ADtopic(Row - 1 + ArraySet)))
                Row = 8
                ' The repeated impeller-count row has values only when GasDispersion(1) is set.
                ' Otherwise it is written with empty cells, so the row count stays the same.
                If GasDispersion(1) Then
                    ReportOutput.WriteLine(RowTekst(ADtopic(Row - 1), AllData(905 + Row, 1), AllData(924 + Row, 1), AllData(943 + Row, 1), AllData(962 + Row, 1), AllData(981 + Row, 1), AllData(1000 + Row, 1), AllData(1019 + Row, 1), AllData(1038 + Row, 1), ADtopic(Row - 1 + ArraySet)))
                Else
                    ' The empty variant keeps the label but leaves all nine other cells blank,
                    ' including the unit.
                    ReportOutput.WriteLine(RowTekst(ADtopic(Row - 1), "", "", "", "", "", "", "", "", ""))
                End If
                Row = 16
                ReportOutput.WriteLine(RowTekst(ADtopic(Row - 1), AllData(905 + Row, 1), AllData(924 + Row, 1), AllData(943 + Row, 1), AllData(962 + Row, 1), AllData(981 + Row, 1), AllData(1000 + Row, 1), AllData(1019 + Row, 1), AllData(1038 + Row, 1), ADtopic(Row - 1 + ArraySet)))
                ' Row 18 takes its label from slot 17 and its unit from slot 37, which is the set
                ' total gassed power.
                Row = 18
                ReportOutput.WriteLine(RowTekst(ADtopic(Row - 1), AllData(905 + Row, 1), AllData(924 + Row, 1), AllData(943 + Row, 1), AllData(962 + Row, 1), AllData(981 + Row, 1), AllData(1000 + Row, 1), AllData(1019 + Row, 1), AllData(1038 + Row, 1), ADtopic(Row - 1 + ArraySet)))
                Row = 17
                ReportOutput.WriteLine(RowTekst(ADtopic(Row - 1), AllData(905 + Row, 1), AllData(924 + Row, 1), AllData(943 + Row, 1), AllData(962 + Row, 1), AllData(981 + Row, 1), AllData(1000 + Row, 1), AllData(1019 + Row, 1), AllData(1038 + Row, 1), ADtopic(Row - 1 + ArraySet)))
            End If
            If UpdateRelatedData And (DetailedMechanicalDesign(DI) Or AdditionalTechnicalData(DI)) Then
                If GasDispersion(DI) Then
                    ReportOutput.WriteLine(RowTekst("<b>Hydraulic Forces (gassed)</b>", "", "", "", "", "", "", "", "", ""))
                Else
                    ReportOutput.WriteLine(RowTekst("<b>Hydraulic Forces</b>", "", "", "", "", "", "", "", "", ""))
                End If
                ' Hydraulic service factors sit 17 rows apart per set (766, 783, up to 885), and
                ' forces per impeller sit in 1398 to 1405.
                ReportOutput.WriteLine(RowTekst("Hydraulic Service Factor", AllData(766, 1), AllData(783, 1), AllData(800, 1), AllData(817, 1), AllData(834, 1), AllData(851, 1), AllData(868, 1), AllData(885, 1), ""))
                If MetricUnits Then
                    ReportOutput.WriteLine(RowTekst("Hydraulic Force (per impeller)", AllData(1398, 1), AllData(1399, 1), AllData(1400, 1), AllData(1401, 1), AllData(1402, 1), AllData(1403, 1), AllData(1404, 1), AllData(1405, 1), "(N)"))
                Else
                    ReportOutput.WriteLine(RowTekst("Hydraulic Force (per impeller)", AllData(1398, 1), AllData(1399, 1), AllData(1400, 1), AllData(1401, 1), AllData(1402, 1), AllData(1403, 1), AllData(1404, 1), AllData(1405, 1), "(lbf)"))
                End If
                If MetricUnits Then
                    ReportOutput.WriteLine(RowTekst("Set Total Hydraulic Force", TotHF(0, DI), TotHF(1, DI), TotHF(2, DI), TotHF(3, DI), TotHF(4, DI), TotHF(5, DI), TotHF(6, DI), TotHF(7, DI), "(N)"))
                Else
                    ReportOutput.WriteLine(RowTekst("Set Total Hydraulic Force", TotHF(0, DI), TotHF(1, DI), TotHF(2, DI), TotHF(3, DI), TotHF(4, DI), TotHF(5, DI), TotHF(6, DI), TotHF(7, DI), "(lbf)"))
                End If
                ' Blade pass rows are left out for three-level and horizontal vessels.
                If BladePassFrequency And Not ThreeLevelVessel(DI) And Not HorizontalVessel(DI) Then
                    ReportOutput.WriteLine(RowTekst("Blade Pass Frequency (Hz)", BPF(0, DI), BPF(1, DI), BPF(2, DI), BPF(3, DI), BPF(4, DI), BPF(5, DI), BPF(6, DI), BPF(7, DI), "(1/s)"))
                    ReportOutput.WriteLine(RowTekst("BPF / Critical Speed", BPFCS(0, DI), BPFCS(1, DI), BPFCS(2, DI), BPFCS(3, DI), BPFCS(4, DI), BPFCS(5, DI), BPFCS(6, DI), BPFCS(7, DI), ""))
                End If
            End If
            ' The per-set turbulence block reads one row per set from 1958, 1934 and 1966, with
            ' fixed unit captions rather than ADcap.
            If FlowMainImpReynolds(DI) > 5000 And AppMain.TsTurbulenceDetails.Checked Then
                ReportOutput.WriteLine(RowTekst("<b>Turbulence Details</b>", "", "", "", "", "", "", "", "", ""))
                ReportOutput.WriteLine(RowTekst("Circulation Time", AllData(1958, 1), AllData(1959, 1), AllData(1960, 1), AllData(1961, 1), AllData(1962, 1), AllData(1963, 1), AllData(1964, 1), AllData(1965, 1), "(s)"))
                ReportOutput.WriteLine(RowTekst("Maximum Epsilon", AllData(1934, 1), AllData(1935, 1), AllData(1936, 1), AllData(1937, 1), AllData(1938, 1), AllData(1939, 1), AllData(1940, 1), AllData(1941, 1), "(m<sup>2</sup>/s<sup>3</sup>)"))
                ReportOutput.WriteLine(RowTekst("Impeller Set EDCF", AllData(1966, 1), AllData(1967, 1), AllData(1968, 1), AllData(1969, 1), AllData(1970, 1), AllData(1971, 1), AllData(1972, 1), AllData(1973, 1), "(m<sup>2</sup>/s<sup>4</sup>)"))
            End If
            ReportOutput.WriteLine(EndTable)

            ReportOutput.WriteLine(SektionHeader("Blend Time"))
            ' The addition table has three columns when the addition is specified and two
            ' otherwise. The Standard and Worst Case rows below use cell counts to match.
            If UpdateRelatedData And SecondaryLiquid(DI) And AllData(557, 1) <> "" Then
                If BlendTimeAdditionSpecify(DI) Then
                    ReportOutput.WriteLine(StartTable(3, 45, 30))
                Else
                    ReportOutput.WriteLine(StartTable(2, 25, 50))
                End If
                If BlendTimeAdditionMainFluid(DI) Then ReportOutput.WriteLine(RowTekst("<b>Addition Properties</b>", "Primary Liquid"))
                If BlendTimeAdditionSecondaryFluid(DI) Then ReportOutput.WriteLine(RowTekst("<b>Addition Properties</b>", "Secondary Liquid"))
                If BlendTimeAdditionSpecify(DI) Then
                    ReportOutput.WriteLine(RowTekst("<b>Addition Properties</b>", "Specify", "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst(211, "Addition Density", "(kg/m<sup>3</sup>)", "Addition Specific Gravity", ""))
                    ReportOutput.WriteLine(RowTekst(212, "Addition Viscosity", "(mPa.s)", "Addition Viscosity", "(cP)"))
                End If
                If BlendTimeAdditionSpecify(DI) Then
                    ReportOutput.WriteLine(RowTekst("Standard", AllData(556, 1), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst("Worst Case", AllData(557, 1), "&nbsp;"))
                Else
                    ReportOutput.WriteLine(RowTekst("Standard", AllData(556, 1)))
                    ReportOutput.WriteLine(RowTekst("Worst Case", AllData(557, 1)))
                End If
                ReportOutput.WriteLine(EndTable)
                ReportOutput.WriteLine(RowTekst("&nbsp;"))
            End If

            ' ADtopic 0 to 8 are reused as uniformity labels. Row r reads the ungassed time from
            ' 558 + r and the gassed time from 567 + r, so the 95 % row reads 561 and 570.
            ADtopic(0 + 0) = "80%"
            ADtopic(0 + 1) = "85%"
            ADtopic(0 + 2) = "90%"
            ADtopic(0 + 3) = "95%"
            ADtopic(0 + 4) = "96%"
            ADtopic(0 + 5) = "97%"
            ADtopic(0 + 6) = "98%"
            ADtopic(0 + 7) = "99%"
            ADtopic(0 + 8) = "100%"
            If AllData(557, DI).Trim <> "" And 0 Then
                ReportOutput.WriteLine(StartTable(5))
                ReportOutput.WriteLine(RowTekst("<b>Blend Time (h:m:s)</b>", "Standard", "Standard", "Worst Case", "Worst Case"))
                ReportOutput.WriteLine(RowTekst("Uniformity", "Ungassed", "Gassed", "Ungassed", "Gassed"))
                For Row = 0 To 8
                    ReportOutput.WriteLine(RowTekst(ADtopic(Row), TimeString(ConvertDbl(AllData(558 + Row, 1))), TimeString(ConvertDbl(AllData(567 + Row, 1))), TimeString(ConvertDbl(AllData(576 + Row, 1))), TimeString(ConvertDbl(AllData(585 + Row, 1)))))
                Next Row
                ReportOutput.WriteLine(EndTable)
            Else
                ' The three-column form gives the ungassed and gassed times for each uniformity
                ' level, from 80 % to 100 %.
                ReportOutput.WriteLine(StartTable(3))
                ReportOutput.WriteLine(RowTekst("<b>Blend Time (h:m:s)</b>", "", ""))
                ReportOutput.WriteLine(RowTekst("Uniformity", "Ungassed", "Gassed"))
                For Row = 0 To 8
                    ' The 100 % row reads 566 for ungassed and 575 for gassed. Each stored text is
                    ' converted with ConvertDbl before TimeString formats it.
                    ReportOutput.WriteLine(RowTekst(ADtopic(Row), TimeString(ConvertDbl(AllData(558 + Row, 1))), TimeString(ConvertDbl(AllData(567 + Row, 1)))))
                Next Row
                ReportOutput.WriteLine(EndTable)
            End If

            If UpdateRelatedData And EnableReactionInputsAllAD(DI) Then
                ReportOutput.WriteLine(SektionHeader("Reaction Times"))
                ReportOutput.WriteLine(StartTable(4))
                ' ADtopic 0 to 3 are reused as the four cells of each reaction row, and a zero
                ' time constant leaves its cell blank.
                ADtopic(0) = "Reaction 1 Name"
                ADtopic(1) = AllData(2100, DI)
                ADtopic(2) = "Time Constant R1 (s)"
                ADtopic(3) = ""
                If ReactionHalfTimeAD(0, DI) <> 0 Then ADtopic(3) = DecSep(AllData(2104, DI))
                ReportOutput.WriteLine(RowTekst(ADtopic(0), ADtopic(1), ADtopic(2), ADtopic(3)))
                ADtopic(0) = "Reaction 2 Name"
                ADtopic(1) = AllData(2101, DI)
                ADtopic(2) = "Time Constant R2 (s)"
                ADtopic(3) = ""
                If ReactionHalfTimeAD(1, DI) <> 0 Then ADtopic(3) = DecSep(AllData(2105, DI))
                ReportOutput.WriteLine(RowTekst(ADtopic(0), ADtopic(1), ADtopic(2), ADtopic(3)))
                ReportOutput.WriteLine(EndTable)

                ReportOutput.WriteLine(RowTekst("&nbsp;"))

                ReportOutput.WriteLine(StartTable(4))
                ADtopic(0) = "&nbsp;"
                ADtopic(1) = "<b>Time(s)</b>"
                ADtopic(2) = "<b>Time / R1</b>"
                ADtopic(3) = "<b>Time / R2</b>"
                ReportOutput.WriteLine(RowTekst(ADtopic(0), ADtopic(1), ADtopic(2), ADtopic(3)))
                ADtopic(0) = "Time Constant R1"
                ADtopic(1) = ""
                ADtopic(2) = ""
                ADtopic(3) = ""
                If ReactionHalfTimeAD(0, DI) <> 0 Then ADtopic(1) = DecSep(AllData(2104, DI))
                ' Both time constants must be nonzero before either ratio is formed, which keeps
                ' the division away from zero.
                If ReactionHalfTimeAD(0, DI) * ReactionHalfTimeAD(1, DI) <> 0 Then
                    ADtopic(2) = "1"
                    ADtopic(3) = DecSep(PFN(ConvertDbl(Format(ReactionHalfTimeAD(1, DsgnActive) / ReactionHalfTimeAD(0, DsgnActive), "0.00E+00"))))
                End If
                ReportOutput.WriteLine(RowTekst(ADtopic(0), ADtopic(1), ADtopic(2), ADtopic(3)))
                ADtopic(0) = "Time Constant R2"
                ADtopic(1) = ""
                ADtopic(2) = ""
                ADtopic(3) = ""
                If ReactionHalfTimeAD(1, DI) <> 0 Then ADtopic(1) = DecSep(AllData(2105, DI))
                If ReactionHalfTimeAD(0, DI) * ReactionHalfTimeAD(1, DI) <> 0 Then
                    ADtopic(2) = DecSep(PFN(ConvertDbl(Format(ReactionHalfTimeAD(0, DsgnActive) / ReactionHalfTimeAD(1, DsgnActive), "0.00E+00"))))
                    ADtopic(3) = "1"
                End If
                ReportOutput.WriteLine(RowTekst(ADtopic(0), ADtopic(1), ADtopic(2), ADtopic(3)))
                ADtopic(0) = "Macro Mixing Time"
                ' Row 561 is the ungassed 95 % blend time from the table above, rounded here to
                ' three significant figures. Values above 119 s are shown through TimeString;
                ' smaller ones are shown as seconds.
                Dim MacroMixingTime = ConvertDbl(Format(ConvertDbl(AllData(561, DI)), "0.00E+00"))
                If MacroMixingTime > 2 * 60 - 1 Then
                    ADtopic(1) = TimeString(ConvertDbl(AllData(561, DI)))
                Else
                    ADtopic(1) = DecSep(PFN(MacroMixingTime))
                End If
                ADtopic(2) = DecSep(PFNNoZero(ConvertDbl(AllData(2112, DI))))
                ADtopic(3) = DecSep(PFNNoZero(ConvertDbl(AllData(2113, DI))))
                ReportOutput.WriteLine(RowTekst(ADtopic(0), ADtopic(1), ADtopic(2), ADtopic(3)))
                ADtopic(0) = "Meso Mixing Time"
                ADtopic(1) = DecSep(PFNNoZero(ConvertDbl(AllData(2031, DI))))
                ADtopic(2) = DecSep(PFNNoZero(ConvertDbl(AllData(2116, DI))))
                ADtopic(3) = DecSep(PFNNoZero(ConvertDbl(AllData(2117, DI))))
                ReportOutput.WriteLine(RowTekst(ADtopic(0), ADtopic(1), ADtopic(2), ADtopic(3)))
                ADtopic(0) = "Micro Mixing Time"
                ADtopic(1) = DecSep(PFNNoZero(ConvertDbl(AllData(2032, DI))))
                ADtopic(2) = DecSep(PFNNoZero(ConvertDbl(AllData(2120, DI))))
                ADtopic(3) = DecSep(PFNNoZero(ConvertDbl(AllData(2121, DI))))
                ReportOutput.WriteLine(RowTekst(ADtopic(0), ADtopic(1), ADtopic(2), ADtopic(3)))
                ReportOutput.WriteLine(EndTable)
            End If

            If SolidSuspension(DI) Then
                ReportOutput.WriteLine(SektionHeader("Solids"))
                ReportOutput.WriteLine(StartTable(3, 30, 30))
                ReportOutput.WriteLine(RowTekst("Solids Description", SolidDescription(DI), "&nbsp;"))
                ReportOutput.WriteLine(RowTekst("Solids Material", SolidMaterialName(DI), "&nbsp;"))
                ' Two Particle Diameter rows are written: first the column-DI text of row 121 with
                ' no unit, then the column-1 text of row 122 with the VolUnit caption.
                ReportOutput.WriteLine(RowTekst("Particle Diameter", DecSep(AllData(121, DI)), "&nbsp;"))
                ReportOutput.WriteLine(RowTekst("Particle Diameter", AllData(122, 1), VolUnit))
                ' Settling velocity likewise prints the column-DI text of row 123 without a unit
                ' caption.
                ReportOutput.WriteLine(RowTekst("Settling Velocity", DecSep(AllData(123, DI)), "&nbsp;"))
                ReportOutput.WriteLine(RowTekst(125, "Particle Free Settling Velocity", "(m/s)", "Particle Free Settling Velocity", "(ft/s)"))
                ReportOutput.WriteLine(RowTekst(126, "Hindered Settling Velocity", "(m/s)", "Hindered Settling Velocity", "(ft/s)"))
                ReportOutput.WriteLine(RowTekst("Solids Weight / Mixture Weight", DecSep(SolidsWfrac(1)), "(%)"))
                ' The solids-to-liquid ratio is written only when the liquid weight is above zero.
                If WeightOfLiquid(DI) > 0 Then
                    ReportOutput.WriteLine(RowTekst("Solids Weight / Liquid Weight", DecSep(PFNNoZero(SolidsX(DI))), "(%)"))
                Else
                    ReportOutput.WriteLine(RowTekst("Solids Weight / Liquid Weight", "&nbsp;", "(%)"))
                End If
                ReportOutput.WriteLine(RowTekst("Solids Volume / Operating Volume", DecSep(SolidsVfrac(1)), "(%)"))
                ReportOutput.WriteLine(RowTekst(129, "Mixture Density", "(kg/m<sup>3</sup>)", "Mixture Specific Gravity", ""))
                ReportOutput.WriteLine(RowTekst(130, "Solids Weight", "(kg)", "Solids Weight", "(lb)"))
                ReportOutput.WriteLine(RowTekst(131, "Solids Volume", "(m<sup>3</sup>)", "Solids Volume", "(Gal)"))
                If 0 And AllData(2047, DI) <> "" Then
                    ReportOutput.WriteLine(RowTekst("Slurry Viscosity Method", AllData(2047, DI), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst(2049, "Slurry Viscosity", "(mPa.s)", "Slurry Viscosity", "(cP)"))
                End If
                ReportOutput.WriteLine(RowTekst("Safety", SolidSafetyText(DI), "&nbsp;"))
                If CustomAdjustNjsEnabled(DI) Then ReportOutput.WriteLine(RowTekst("Custom N<Sub>js</Sub> Adjustment", DecSep(PFN(CustomAdjustNjsValue(DI))), "&nbsp;"))
                ReportOutput.WriteLine(EndTable)
            End If

            ' The size distribution is reported only when the particle diameter entry is not
            ' "Specify".
            If SolidSuspension(DI) And AllData(121, DI) <> "Specify" Then
                ReportOutput.WriteLine(SektionHeader("Particle Size Distribution"))
                ReportOutput.WriteLine(StartTable(3, 30, 30))
                ' Weighted diameter is the column-1 text of row 96, with the same VolUnit caption
                ' as the solids section.
                ReportOutput.WriteLine(RowTekst("Weighted Diameter", AllData(96, 1), VolUnit))
                ReportOutput.WriteLine(EndTable)
                ReportOutput.WriteLine(StartTable(2, 40))
                ' The two column headings of the distribution table are copied from labels on the
                ' main form.
                ReportOutput.WriteLine(RowTekst(AppMain.Label53PSDdiameter.Text, DecSep(AppMain.Label54PSDamount.Text)))
                ' Diameters sit in rows 97 to 106 and amounts in 108 to 117. The first diameter is
                ' always shown, and the list stops at the first later zero. An amount is printed
                ' only when the next diameter is nonzero, so the last diameter closes the range
                ' with a blank. Diameters 10, 20, 30, 0 give 10 and 20 with amounts and 30
                ' without.
                For i = 0 To 9
                    If i = 0 Or (i > 0 And ConvertDbl(AllData(97 + i, 1)) <> 0) Then
                        ' And does not short-circuit, so when i is 9 AllData row 107 is still
                        ' read, though the i < 9 test alone decides the branch.
                        If i < 9 And ConvertDbl(AllData(97 + i + 1, 1)) <> 0 Then
                            ReportOutput.WriteLine(RowTekst(AllData(97 + i, 1), AllData(108 + i, 1)))
                        Else
                            ReportOutput.WriteLine(RowTekst(AllData(97 + i, 1), "&nbsp;"))
                        End If
                    Else
                        ' Exit For ends the list at the first zero diameter after the first entry,
                        ' so any non-zero entries beyond that point are not shown.
                        Exit For
                    End If
                Next
                ReportOutput.WriteLine(EndTable)
            End If

            If SuspensionCalcOK(DI) Then
                ReportOutput.WriteLine(SektionHeader("Solids Suspension"))
                ' ADtopic 0 to 8 hold the suspension labels and 10 to 18 their units, read as i +
                ' 10. Ungassed values are at 595 + i and gassed values at 604 + i.
                ADtopic(0) = "Primary Suspension Impeller"
                ADtopic(1) = "N"
                ADtopic(2) = "N<Sub>js</Sub>"
                ADtopic(3) = "N/N<Sub>js</Sub>"
                ADtopic(4) = "RPM"
                ADtopic(5) = "RPM<Sub>js</Sub>"
                ADtopic(6) = "Cloud Height / Z"
                ADtopic(7) = "Unsuspended"
                ADtopic(8) = "Suspended"
                ' Slot 10 is a non-breaking space, so the impeller-name row has a blank unit cell.
                ' Slot 13 is empty for the dimensionless N/Njs ratio.
                ADtopic(10) = "&nbsp;"
                ADtopic(11) = "(rev/s)"
                ADtopic(12) = "(rev/s)"
                ADtopic(13) = ""
                ADtopic(14) = "(RPM)"
                ADtopic(15) = "(RPM)"
                ADtopic(16) = "(%)"
                ADtopic(17) = "(%)"
                ADtopic(18) = "(%)"
                ReportOutput.WriteLine(StartTable(4))
                ' A four-column table: label, ungassed, gassed and unit, with the header row
                ' leaving the label and unit cells empty.
                ReportOutput.WriteLine(RowTekst("", "<b>Ungassed</b>", "<b>Gassed</b>", ""))
                ' Rows 0 to 5 are written in a loop with the superscript zero removed from both
                ' values. Rows 6 to 8 follow separately without that removal.
                For i = 0 To 5
                    ReportOutput.WriteLine(RowTekst(ADtopic(i), AllData(595 + i, 1).Replace("⁰", ""), AllData(604 + i, 1).Replace("⁰", ""), ADtopic(i + 10)))
                Next i
                If MetricUnits Then
                    ' In metric mode the just-suspended powers from PjsuAD and PjsgAD are printed
                    ' in kW as held.
                    ReportOutput.WriteLine(RowTekst("Power P<Sub>js</Sub>", DecSep(PFNNoZero(PjsuAD(DI))), DecSep(PFNNoZero(PjsgAD(DI))), "(kW)"))
                Else
                    ' Imperial mode uses 1.34102209 HP per kW, so 10 kW shows as 13.41 HP.
                    ReportOutput.WriteLine(RowTekst("Power P<Sub>js</Sub>", DecSep(PFNNoZero(PjsuAD(DI) * 1.34102209)), DecSep(PFNNoZero(PjsgAD(DI) * 1.34102209)), "(HP)"))
                End If
                If 0 Or SolidDensity(DI) >= Density(0, DI) Then
                    ' The Froude row has values only when the solids are at least as dense as the
                    ' primary liquid. Otherwise all four of its cells are empty.
                    ReportOutput.WriteLine(RowTekst("Froude Fr<Sub>js</Sub>", DecSep(PFNNoZero(FrJustSuspended(DI))), DecSep(PFNNoZero(FrJustSuspendedGassed(DI))), ""))
                Else
                    ReportOutput.WriteLine(RowTekst("Froude Fr<Sub>js</Sub>", "", "", ""))
                End If
                ' The cloud height row appears only when the solids are at least as dense as the
                ' primary liquid. A "0%" is cleared in AllData first so it prints blank, and that
                ' cleared text stays there after the report.
                If SolidDensity(DI) >= Density(0, DI) Then
                    ' i is set to 6 so the shared pattern reads rows 601 and 610 and takes the
                    ' percent unit from slot 16.
                    i = 6
                    If AllData(601, 1) = "0%" Then AllData(601, 1) = ""
                    If AllData(610, 1) = "0%" Then AllData(610, 1) = ""
                    ReportOutput.WriteLine(RowTekst(ADtopic(i), AllData(595 + i, 1), AllData(604 + i, 1), ADtopic(i + 10)))
                End If
                ' Unsuspended and suspended rows are written in every case, reading 602 and 611,
                ' then 603 and 612.
                For i = 7 To 8
                    ReportOutput.WriteLine(RowTekst(ADtopic(i), AllData(595 + i, 1), AllData(604 + i, 1), ADtopic(i + 10)))
                Next i
                If SolidDensity(DI) > Density(0, DI) And 0 And AppMain.TsAdditionalNjsmethods.Checked Then
                    If MetricUnits Then
                        ReportOutput.WriteLine(RowTekst("N<Sub>js</Sub> GMB", AllData(1057, 1), "", "(rev/s)"))
                        ReportOutput.WriteLine(RowTekst("N<Sub>js</Sub> CFM", AllData(1073, 1), "", "(rev/s)"))
                        ReportOutput.WriteLine(RowTekst("CFM Scaleup Exponent", AllData(1061, 1), "", ""))
                        ReportOutput.WriteLine(RowTekst("N<Sub>js</Sub> Zwietering", AllData(1059, 1), "", "(rev/s"))
                    Else
                        ReportOutput.WriteLine(RowTekst("N<Sub>js</Sub> GMB", AllData(1057, 1), "", "(RPM)"))
                        ReportOutput.WriteLine(RowTekst("N<Sub>js</Sub> CFM", AllData(1073, 1), "", "(RPM)"))
                        ReportOutput.WriteLine(RowTekst("CFM Scaleup Exponent", AllData(1061, 1), "", ""))
                        ReportOutput.WriteLine(RowTekst("N<Sub>js</Sub> Zwietering", AllData(1059, 1), "", "(RPM"))
                    End If
                    If ConvertDbl(AllData(1074, DI)) > 0 Then ReportOutput.WriteLine(RowTekst("Zwietering S-factor", DecSep(Format(ConvertDbl(AllData(1074, DI)), "0.0")), "", ""))
                End If
                ReportOutput.WriteLine(EndTable)
            End If

            ' The mass transfer section depends only on SolidsMTRcalcPossible, not on
            ' SuspensionCalcOK.
            If SolidsMTRcalcPossible(DI) Then
                ReportOutput.WriteLine(SektionHeader("Solids Mass Transfer"))
                ReportOutput.WriteLine(StartTable(3, 45, 30))
                ' Metric and imperial captions match for most rows here; solubility is the only
                ' row whose unit switches, to lb/lb.
                ReportOutput.WriteLine(RowTekst(1211, "Solubility", "(kg/kg)", "Solubility", "(lb/lb)"))
                ReportOutput.WriteLine(RowTekst(1204, "Diffusion Coefficient", "(m<sup>2</sup>/s)", "Diffusion Coeff.", "(m<sup>2</sup>/s)"))
                ReportOutput.WriteLine(RowTekst(1205, "Mass transfer coefficient k<Sub>SL</Sub>", "(m/s)", "Mass transfer coefficient k<Sub>SL</Sub>", "(m/s)"))
                ReportOutput.WriteLine(RowTekst(1206, "Interfacial area a", "(m<sup>2</sup>/m<sup>3</sup>)", "Interfacial area a", "(m<sup>2</sup>/m<sup>3</sup>)"))
                ReportOutput.WriteLine(RowTekst(1207, "k<Sub>SL</Sub>a", "(1/s)", "k<Sub>SL</Sub>a", "(1/s)"))
                ReportOutput.WriteLine(RowTekst(1208, "Initial Rate Of Dissolving", "(kg/m<sup>3</sup>-s)", "Initial Rate Of Dissolving", "(kg/m<sup>3</sup>-s)"))
                ReportOutput.WriteLine(RowTekst(1209, "Total Dissolving Time", "(s)", "Total Dissolving Time", "(s)"))
                ReportOutput.WriteLine(RowTekst(1212, "Total Dissolving Time Gassed", "(s)", "Total Dissolving Time Gassed", "(s)"))
                ' The two dissolving times appear twice: as stored values in seconds from rows
                ' 1209 and 1212, and again formatted by TimeString.
                ReportOutput.WriteLine(RowTekst("Total Dissolving Time", TimeString(SdTotalDissolutionTime(DI)), "(h:m:s)"))
                ReportOutput.WriteLine(RowTekst("Total Dissolving Time Gassed", TimeString(SdTotalDissolutionTimeGassed(DI)), "(h:m:s)"))
                ReportOutput.WriteLine(EndTable)
            End If

            If GasDispersion(DI) Then
                ReportOutput.WriteLine(SektionHeader("Gas Flow"))
                ReportOutput.WriteLine(StartTable(3, 30, 30))
                ReportOutput.WriteLine(RowTekst("Process Gas", GasName(DI), "&nbsp;"))
                ReportOutput.WriteLine(RowTekst(138, "Inlet Temperature", "(°C)", "Inlet Temperature", "(°F)"))
                ' Molecular weight comes from GasMolWValue, which also divides the mass flow in
                ' the oxygen section further down.
                ReportOutput.WriteLine(RowTekst("Molecular Weight", DecSep(GasMolWValue(DI)), "&nbsp;"))
                ReportOutput.WriteLine(RowTekst(141, "Diffusion Coeff.", "(m/s²)", "Diffusion Coeff.", "(m/s²)"))
                ReportOutput.WriteLine(RowTekst("Gas C<sub>p</sub>/C<sub>V</sub> ratio", DecSep(GasCpCvRatio(DI)), "&nbsp;"))
                ReportOutput.WriteLine(RowTekst("Coalescence Behavior", GasCoalescence(DI), "&nbsp;"))
                ReportOutput.WriteLine(RowTekst("Viscosity model (k<sub>l</sub>a)", GasViscModelKla(DI), "&nbsp;"))
                If UpdateRelatedData And CustomCorrs(DI) Then
                    ReportOutput.WriteLine(RowTekst("Custom k<sub>l</sub>a - C<sub>kla</sub>", AllData(1110, 1), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst("Custom k<sub>l</sub>a - A", AllData(1111, 1), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst("Custom k<sub>l</sub>a - B", AllData(1112, 1), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst("Custom Holdup &alpha; - C<sub>&alpha;</sub>", AllData(1116, 1), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst("Custom Holdup &alpha; - a", AllData(1117, 1), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst("Custom Holdup &alpha; - b", AllData(1118, 1), "&nbsp;"))
                End If
                ReportOutput.WriteLine(RowTekst("Safety", GasSafetyText(DI), "&nbsp;"))
                ReportOutput.WriteLine(RowTekst("Gas Flow Specification", GasFlowUnit(DI), "&nbsp;"))
                ' The gas flow row uses the GasFlowUnit caption for both unit systems.
                ReportOutput.WriteLine(RowTekst(137, "Gas Flow", GasFlowUnit(DI), "Gas Flow", GasFlowUnit(DI)))
                If MetricUnits Then
                    ' Metric mass flow is written per second and per hour, from two separate
                    ' functions.
                    ReportOutput.WriteLine(RowTekst("Mass Flow", DecSep(PFN(GasFlowKgs(DI))), "(kg/s)"))
                    ReportOutput.WriteLine(RowTekst("Mass Flow", DecSep(PFN(GasFlowKghr(DI))), "(kg/hr)"))
                    ReportOutput.WriteLine(RowTekst("Actual Conditions", DecSep(PFN(GasFlowActualM3s(DI))), "(m<sup>3</sup>/s)"))
                    ReportOutput.WriteLine(RowTekst("Standard Conditions", DecSep(PFN(GasFlowStdM3s(DI))), "(m<sup>3</sup>/s)"))
                    ReportOutput.WriteLine(RowTekst("Superficial Velocity", DecSep(PFN(GasFlowVsgMs(DI))), "(m/s)"))
                Else
                    ' Imperial mass flow divides by 0.454 kg per lb, so 1 kg/s shows as about 2.20
                    ' lb/s.
                    ReportOutput.WriteLine(RowTekst("Mass Flow", DecSep(PFN(GasFlowKgs(DI) / 0.454)), "(lb/s)"))
                    ReportOutput.WriteLine(RowTekst("Mass Flow", DecSep(PFN(GasFlowKghr(DI) / 0.454)), "(lb/hr)"))
                    ' Imperial volume flows come from the ACFM and SCFM functions rather than from
                    ' converting the m³/s values.
                    ReportOutput.WriteLine(RowTekst("Actual Conditions", DecSep(PFN(GasFlowACFM(DI))), "(ACFM)"))
                    ReportOutput.WriteLine(RowTekst("Standard Conditions", DecSep(PFN(GasFlowSCFM(DI))), "(SCFM)"))
                    ReportOutput.WriteLine(RowTekst("Superficial Velocity", DecSep(PFN(GasFlowVsgFts(DI))), "(ft/s)"))
                End If
                ' VVM is printed in both unit systems without conversion.
                ReportOutput.WriteLine(RowTekst("Vol/Vol/Min", DecSep(PFN(GasFlowVVM(DI))), "(VVM)"))
                ' Compressor power, combined power and efficiency use AllData rows 2090, 2091 and
                ' 2088 through the row-number form.
                ReportOutput.WriteLine(RowTekst(2090, "<b>Compressor Power Required</b>", "(kW)", "<b>Compressor Power Required</b>", "(HP)"))
                ReportOutput.WriteLine(RowTekst(2091, "Drive + Compressor Power", "(kW)", "Drive + Compressor Power", "(HP)"))
                ReportOutput.WriteLine(RowTekst(2088, "Compressor Efficiency", "(%)", "Compressor Efficiency", "(%)"))
                ' The metric pressure-loss caption follows the bar option; the imperial one is
                ' always psi.
                If AppMain.TsPressureBar.Checked Then
                    ReportOutput.WriteLine(RowTekst(2089, "Piping Pressure Loss", "(Bar)", "Piping Pressure Loss", "(psi)"))
                Else
                    ReportOutput.WriteLine(RowTekst(2089, "Piping Pressure Loss", "(Atm)", "Piping Pressure Loss", "(psi)"))
                End If
                ReportOutput.WriteLine(EndTable)
            End If

            If GasDispersion(DI) Then
                ReportOutput.WriteLine(SektionHeader("Gas Spargers"))
                ReportOutput.WriteLine(StartTable(2, 45))
                ' The first table reports only the automatic or manual mode; each set follows in
                ' its own table.
                If SpargerDesignAuto(DI) Then
                    ReportOutput.WriteLine(RowTekst("Sparger Design", "Automatic"))
                Else
                    ReportOutput.WriteLine(RowTekst("Sparger Design", "Manual"))
                End If
                ReportOutput.WriteLine(EndTable)
                ' Each sparger set uses 15 AllData rows from 481, and pressure loss uses one row
                ' per set from 1633.
                For i = 0 To 3
                    If SpargerSet(i, DI) Then
                        ReportOutput.WriteLine(StartTable(3, 45, 30))
                        ReportOutput.WriteLine(RowTekst("<b>Set " & CStr(i + 1) & "</b>", "&nbsp;", "&nbsp;"))
                        ReportOutput.WriteLine(RowTekst("Sparger Style", SpargerStyle(i, DI), "&nbsp;"))
                        ' Within each set's 15-row block, diameter is the first row and hole
                        ' diameter the third. Set index 1 reads 496 and 498.
                        ReportOutput.WriteLine(RowTekst(481 + (i * 15), "Sparger Diameter", "(m)", "Sparger Diameter", "(inch)"))
                        ReportOutput.WriteLine(RowTekst("Number Of Holes", PFNNoZero(SpargerNrHoles(i, DI)), "&nbsp;"))
                        ReportOutput.WriteLine(RowTekst(483 + (i * 15), "Hole Diameter", "(m)", "Hole Diameter", "(inch)"))
                        ' Set index 2 reads its pressure loss from row 1635, under the bar or atm
                        ' caption in metric mode.
                        If AppMain.TsPressureBar.Checked Then
                            ReportOutput.WriteLine(RowTekst(1633 + i, "Pressure Loss", "(Bar)", "Pressure Loss", "(psi)"))
                        Else
                            ReportOutput.WriteLine(RowTekst(1633 + i, "Pressure Loss", "(Atm)", "Pressure Loss", "(psi)"))
                        End If
                        ' The minimum pipe ID rows are added only for the exact style
                        ' "Ringsparger".
                        If SpargerStyle(i, DI) = "Ringsparger" Then
                            If MetricUnits Then
                                ReportOutput.WriteLine(RowTekst("Minimum Sparger Pipe ID", DecSep(RingSpargerMinPipeIDString(i, DI)), "(m)"))
                                ReportOutput.WriteLine(RowTekst("Minimum Feed Pipe ID", DecSep(RingSpargerMinFeederPipeIDString(i, DI)), "(m)"))
                            Else
                                ReportOutput.WriteLine(RowTekst("Minimum Sparger Pipe ID", DecSep(RingSpargerMinPipeIDString(i, DI)), "(inch)"))
                                ReportOutput.WriteLine(RowTekst("Minimum Feed Pipe ID", DecSep(RingSpargerMinFeederPipeIDString(i, DI)), "(inch)"))
                            End If
                        End If
                        ReportOutput.WriteLine(RowTekst("Sparger Direction", SpargerDirection(i, DI), "&nbsp;"))
                        ReportOutput.WriteLine(RowTekst("Number Of Spargers", PFNNoZero(SpargerCount(i, DI)), "&nbsp;"))
                        ' First and last sparger heights are the sixth and seventh rows of each
                        ' block. Set index 3 reads 531 and 532.
                        ReportOutput.WriteLine(RowTekst(486 + (i * 15), "Off Bottom First Sparger", "(m)", "Off Bottom First Sparger", "(inch)"))
                        ReportOutput.WriteLine(RowTekst(487 + (i * 15), "Off Bottom Last Sparger", "(m)", "Off Bottom Last Sparger", "(inch)"))
                    End If
                    ReportOutput.WriteLine(EndTable)
                Next i
            End If
            ' This section needs a successful gas dispersion calculation, a flag separate from the
            ' GasDispersion option that gates the gas flow and sparger sections.
            If GasDispersionCalcOK(DI) Then
                ReportOutput.WriteLine(SektionHeader("Gas Dispersion"))
                ReportOutput.WriteLine(StartTable(3))
                ' The primary impeller name is the column-DI text of row 613 with the superscript
                ' zero removed.
                ReportOutput.WriteLine(RowTekst("<b>Primary Gas Dispersion Impeller</b>", AllData(613, DI).Replace("⁰", ""), ""))
                ReportOutput.WriteLine(RowTekst(614, "Gas Flow Regime", "", "Gas Flow", ""))
                ReportOutput.WriteLine(RowTekst(615, "Gas Flow / Maximum Dispersible", "(%)", "Gas Flow / Maximum Dispersible", "(%)"))
                ' Row 616 heads both the holdup group and the mass transfer group, each time under
                ' a different bold label.
                ReportOutput.WriteLine(RowTekst(616, "<b>Gas Holdup &alpha;</b>", "", "<b>Gas Holdup &alpha;</b>", ""))
                ' Holdup rows 617 and 618 are overwritten in column 1 with percent text before
                ' they are printed. The "0.0%" format multiplies by 100, so 0.053 becomes "5.3%".
                ' These writes stay in AllData after the report.
                AllData(617, 1) = DecSep(Format(GasDispHoldupProcessFluidCond(DI), "0.0%"))
                AllData(618, 1) = DecSep(Format(ConvertDbl(AllData(618, DI)), "0.0%"))
                ReportOutput.WriteLine(RowTekst(617, "Holdup &alpha; (Process / Actual Conditions)", "(%)", "Holdup &alpha; (Process / Actual Conditions)", "(%)"))
                ReportOutput.WriteLine(RowTekst(618, "Holdup &alpha; (Water / Standard Conditions)", "(%)", "Holdup &alpha; (Water / Standard Conditions)", "(%)"))
                If UpdateRelatedData And CustomCorrs(DI) Then ReportOutput.WriteLine(RowTekst(1119, "Holdup &alpha; (Custom Correlation)", "(%)", "Holdup &alpha; (Custom Correlation)", "(%)"))
                ReportOutput.WriteLine(RowTekst(616, "<b>Mass Transfer Coefficient k<Sub>l</Sub>a</b>", "(1/s)", "<b>Mass Transfer Coefficient k<Sub>l</Sub>a</b>", "(1/s)"))
                ReportOutput.WriteLine(RowTekst(619, "k<Sub>l</Sub>a (Process / Actual Conditions)", "(1/s)", "k<Sub>l</Sub>a (Process / Actual Conditions)", "(1/s)"))
                ReportOutput.WriteLine(RowTekst(620, "k<Sub>l</Sub>a (Water / Standard Conditions)", "(1/s)", "k<Sub>l</Sub>a (Water / Standard Conditions)", "(1/s)"))
                If UpdateRelatedData And CustomCorrs(DI) Then ReportOutput.WriteLine(RowTekst(1113, "k<Sub>l</Sub>a (Custom Correlation)", "(1/s)", "k<Sub>l</Sub>a (Custom Correlation)", "(1/s)"))
                ReportOutput.WriteLine(EndTable)
            End If

            ' This section needs gas dispersion, the mass-transfer option and a positive value at
            ' row 2137 in column DI.
            If GasDispersion(DI) And CalculateMTRateAD(DI) And ConvertDbl(AllData(2137, DI)) > 0 Then
                ReportOutput.WriteLine(SektionHeader("Mass Transfer Rate"))
                ReportOutput.WriteLine(StartTable(3))
                ReportOutput.WriteLine(RowTekst("<b>Process Gas</b>", GasName(DI), "&nbsp;"))
                ' Saturation and average concentrations print the column-DI text with DecSep under
                ' a fixed mol/m³ caption.
                ReportOutput.WriteLine(RowTekst("C_saturation", DecSep(AllData(2135, DI)), "(mol/m<sup>3</sup>)"))
                ReportOutput.WriteLine(RowTekst("C_average", DecSep(AllData(2136, DI)), "(mol/m<sup>3</sup>)"))
                ReportOutput.WriteLine(EndTable)

                ReportOutput.WriteLine($"<br>") 'to make background count separation
                ReportOutput.WriteLine(StartTable(4))
                ' With custom correlations the table gains a second value column. Without them
                ' that column is left empty.
                If CustomCorrs(DI) Then
                    ReportOutput.WriteLine(RowTekst("", "<b>Process / Actual Conditions</b>", "<b>Custom Correlation</b>", ""))
                    ReportOutput.WriteLine(RowTekst("<b>k<Sub>l</Sub>a</b>", DecSep(PFN(KlaActualAD(DI))), DecSep(PFN(KlaCustomAD(DI))), "(1/s)"))
                Else
                    ReportOutput.WriteLine(RowTekst("", "<b>k<Sub>l</Sub>a (Process / Actual Conditions)</b>", "", ""))
                    ReportOutput.WriteLine(RowTekst("k<Sub>l</Sub>a", CStr(KlaActualAD(1)), "", "(1/s)"))
                End If
                ' Both unit systems read the same AllData rows; only the captions differ, and the
                ' mol/s and mol/hr captions are shared.
                If MetricUnits Then
                    ' Process values come from rows 2137 to 2142 and custom values from 2143 to
                    ' 2148, in the same order six rows apart.
                    ReportOutput.WriteLine(RowTekst("<b>MTR</b>", AllData(2137, 1), AllData(2143, 1), "(mol/m<sup>3</sup>-hr)"))
                    ReportOutput.WriteLine(RowTekst("MTR Total", AllData(2138, 1), AllData(2144, 1), "(mol/s)"))
                    ReportOutput.WriteLine(RowTekst("MTR Total", AllData(2139, 1), AllData(2145, 1), "(mol/hr)"))
                    ReportOutput.WriteLine(RowTekst("MTR", AllData(2140, 1), AllData(2146, 1), "(kg/m<sup>3</sup>-s)"))
                    ReportOutput.WriteLine(RowTekst("MTR Total", AllData(2141, 1), AllData(2147, 1), "(kg/s)"))
                    ReportOutput.WriteLine(RowTekst("MTR Total", AllData(2142, 1), AllData(2148, 1), "(kg/hr)"))
                Else
                    ReportOutput.WriteLine(RowTekst("<b>MTR</b>", AllData(2137, 1), AllData(2143, 1), "(mmol/l-hr)"))
                    ReportOutput.WriteLine(RowTekst("MTR Total", AllData(2138, 1), AllData(2144, 1), "(mol/s)"))
                    ReportOutput.WriteLine(RowTekst("MTR Total", AllData(2139, 1), AllData(2145, 1), "(mol/hr)"))
                    ReportOutput.WriteLine(RowTekst("MTR", AllData(2140, 1), AllData(2146, 1), "(g/l-s)"))
                    ReportOutput.WriteLine(RowTekst("MTR Total", AllData(2141, 1), AllData(2147, 1), "(lb/s)"))
                    ReportOutput.WriteLine(RowTekst("MTR Total", AllData(2142, 1), AllData(2148, 1), "(lb/hr)"))
                End If
                ReportOutput.WriteLine(EndTable)
            End If

            ' This section also needs a positive value at row 1124, which is printed below as the
            ' Henry coefficient.
            If OTRcalcPossible(DI) And ConvertDbl(AllData(1124, DI)) > 0 Then
                ReportOutput.WriteLine(SektionHeader("Oxygen Transfer Rate"))
                ReportOutput.WriteLine(StartTable(3))
                ReportOutput.WriteLine(RowTekst("<b>Process Gas</b>", GasName(DI), "&nbsp;"))
                ReportOutput.WriteLine(RowTekst(1127, "Mole Fraction O<Sub>2</Sub>", "(mol/mol)", "Mole Fraction O<Sub>2</Sub>", "(mol/mol)"))
                ReportOutput.WriteLine(RowTekst("Molecular Weight", DecSep(GasMolWValue(DI)), "&nbsp;"))
                ReportOutput.WriteLine(RowTekst(141, "Diffusion Coeff.", "(m/s<sup>2</sup>)", "Diffusion Coeff.", "(m/s<sup>2</sup>)"))
                ' The Henry coefficient row has no unit caption in either unit system.
                ReportOutput.WriteLine(RowTekst(1124, "Henry Coefficient", "", "Henry Coefficient", ""))
                ' Target OTR appears under one caption per unit system. The four total rows after
                ' it are worked out from it here rather than read from AllData.
                ReportOutput.WriteLine(RowTekst(1126, "<b>Target OTR</b>", "(mol/m<sup>3</sup>-hr)", "TargetOTR", "(mmol/l-hr)"))
                ' Target OTR is per cubic metre per hour. Multiplied by the operating volume in m³
                ' it gives mol/hr; divided by 3600 it gives mol/s; and 0.031998 kg/mol turns moles
                ' of O2 into mass. 10 m³ at 50 mol/m³-hr is 500 mol/hr, 0.139 mol/s and 16.0
                ' kg/hr.
                ReportOutput.WriteLine(RowTekst("Target OTR Total", DecSep(PFNNoZero(VolumeOperating(DI) * ConvertDbl(AllData(1126, DI)) / 3600)), "(mol/s)"))
                ReportOutput.WriteLine(RowTekst("Target OTR Total", DecSep(PFNNoZero(VolumeOperating(DI) * ConvertDbl(AllData(1126, DI)))), "(mol/hr)"))
                ReportOutput.WriteLine(RowTekst("Target OTR Total", DecSep(PFNNoZero(0.031998 * VolumeOperating(DI) * ConvertDbl(AllData(1126, DI)) / 3600)), "(kg/s)"))
                ReportOutput.WriteLine(RowTekst("Target OTR Total", DecSep(PFNNoZero(0.031998 * VolumeOperating(DI) * ConvertDbl(AllData(1126, DI)))), "(kg/hr)"))
                ReportOutput.WriteLine(RowTekst(1125, "<b>Minimum O<Sub>2</Sub> In Liquid</b>", "(g/m<sup>3</sup>)", "Minimum O<Sub>2</Sub> In Liquid", "(mg/l)"))
                ' g/m³ times 0.001 gives g/l and kg/m³, which are numerically equal. Dividing by
                ' 31.998 g/mol gives mol/m³, which equals mmol/l. 8 g/m³ gives 0.008 and 0.25.
                ReportOutput.WriteLine(RowTekst("Minimum O<Sub>2</Sub> In Liquid", DecSep(PFNNoZero(0.001 * ConvertDbl(AllData(1125, DI)))), "(g/l)"))
                ReportOutput.WriteLine(RowTekst("Minimum O<Sub>2</Sub> In Liquid", DecSep(PFNNoZero(0.001 * ConvertDbl(AllData(1125, DI)))), "(kg/m<sup>3</sup>)"))
                ReportOutput.WriteLine(RowTekst("Minimum O<Sub>2</Sub> In Liquid", DecSep(PFNNoZero(ConvertDbl(AllData(1125, DI)) / 31.998)), "(mole/m<sup>3</sup>)"))
                ReportOutput.WriteLine(RowTekst("Minimum O<Sub>2</Sub> In Liquid", DecSep(PFNNoZero(ConvertDbl(AllData(1125, DI)) / 31.998)), "(mmole/l)"))
                ReportOutput.WriteLine(RowTekst(1128, "<b>Return CO<Sub>2</Sub>/O<Sub>2</Sub></b>", "(mol/mol)", "Return CO<Sub>2</Sub>/O<Sub>2</Sub>", "(mol/mol)"))
                ReportOutput.WriteLine(EndTable)

                ReportOutput.WriteLine($"<br>") 'to make background count separation
                ReportOutput.WriteLine(StartTable(4))
                If CustomCorrs(DI) Then
                    ReportOutput.WriteLine(RowTekst("", "<b>Process / Actual Conditions</b>", "<b>Custom Correlation</b>", ""))
                    ReportOutput.WriteLine(RowTekst("<b>k<Sub>l</Sub>a</b>", DecSep(PFN(KlaActualAD(DI))), DecSep(PFN(KlaCustomAD(DI))), "(1/s)"))
                    ' The Yes/No flags come from row 1130 for process conditions and row 1152 for
                    ' the custom correlation.
                    If ConvertBool(AllData(1130, 1)) = True Then Pstr = "Yes" Else Pstr = "No"
                    If ConvertBool(AllData(1152, 1)) = True Then Ystr = "Yes" Else Ystr = "No"
                    ReportOutput.WriteLine(RowTekst("Target OTR achieved?", Pstr, Ystr, ""))
                Else
                    ReportOutput.WriteLine(RowTekst("", "<b>k<Sub>l</Sub>a (Process / Actual Conditions)</b>", "", ""))
                    ReportOutput.WriteLine(RowTekst("k<Sub>l</Sub>a", CStr(KlaActualAD(1)), "", "(1/s)"))
                    If ConvertBool(AllData(1130, 1)) = True Then Pstr = "Yes" Else Pstr = "No"
                    ReportOutput.WriteLine(RowTekst("Target OTR achieved?", Pstr, "", ""))
                End If
                If MetricUnits Then
                    ' Metric OTR and saturation rows read process values from 1132 to 1143 and
                    ' custom values from 1154 to 1165, 22 rows apart.
                    ReportOutput.WriteLine(RowTekst("<b>OTR</b>", AllData(1132, 1), AllData(1154, 1), "(mol/m<sup>3</sup>-hr)"))
                    ReportOutput.WriteLine(RowTekst("OTR Total", AllData(1133, 1), AllData(1155, 1), "(mol/s)"))
                    ReportOutput.WriteLine(RowTekst("OTR Total", AllData(1134, 1), AllData(1156, 1), "(mol/hr)"))
                    ReportOutput.WriteLine(RowTekst("OTR", AllData(1135, 1), AllData(1157, 1), "(kg/m<sup>3</sup>-s)"))
                    ReportOutput.WriteLine(RowTekst("OTR Total", AllData(1136, 1), AllData(1158, 1), "(kg/s)"))
                    ReportOutput.WriteLine(RowTekst("OTR Total", AllData(1137, 1), AllData(1159, 1), "(kg/hr)"))
                    ReportOutput.WriteLine(RowTekst("<b>Do Saturation</b>", "", "", ""))
                    ReportOutput.WriteLine(RowTekst("Do<Sub>sat</Sub> Top", AllData(1138, 1), AllData(1160, 1), "(mol/m<sup>3</sup>)"))
                    ReportOutput.WriteLine(RowTekst("Do<Sub>sat</Sub> Top", AllData(1139, 1), AllData(1161, 1), "(kg/m<sup>3</sup>)"))
                    ReportOutput.WriteLine(RowTekst("Do<Sub>sat</Sub> Effective", AllData(1140, 1), AllData(1162, 1), "(mol/m<sup>3</sup>)"))
                    ReportOutput.WriteLine(RowTekst("Do<Sub>sat</Sub> Effective", AllData(1141, 1), AllData(1163, 1), "(kg/m<sup>3</sup>)"))
                    ReportOutput.WriteLine(RowTekst("Do<Sub>sat</Sub> Bottom", AllData(1142, 1), AllData(1164, 1), "(mol/m<sup>3</sup>)"))
                    ReportOutput.WriteLine(RowTekst("Do<Sub>sat</Sub> Bottom", AllData(1143, 1), AllData(1165, 1), "(kg/m<sup>3</sup>)"))
                    ' The inflow and outflow groups have the same rows with or without custom
                    ' correlations; without them the custom column is left empty.
                    If CustomCorrs(DI) Then
                        ReportOutput.WriteLine(RowTekst("<b>Gas Inflow</b>", "", "", ""))
                        ' Inflow is the same for both columns, so one value fills both cells.
                        ReportOutput.WriteLine(RowTekst("Gas In (Actual)", DecSep(PFN(GasFlowActualM3s(DI))), DecSep(PFN(GasFlowActualM3s(DI))), "(m<sup>3</sup>/s)"))
                        ' Row 1185 fills both columns, so the inlet concentration reads the same
                        ' under each heading.
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Concentration In", AllData(1185, 1), AllData(1185, 1), "(kg/m<sup>3</sup>)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Mole Fraction In", AllData(1148, 1), AllData(1170, 1), "(mol/mol)"))
                        ' Molar gas flow is 1000 times the mass flow in kg/s over the molar mass
                        ' in g/mol. 0.029 kg/s of a 29 g/mol gas is 1 mol/s.
                        ReportOutput.WriteLine(RowTekst("Total Gas In", DecSep(PFN(1000 * GasFlowKgs(DI) / GasMolWValue(DI))), DecSep(PFN(1000 * GasFlowKgs(DI) / GasMolWValue(DI))), "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("Total Gas In", DecSep(PFN(GasFlowKgs(DI))), DecSep(PFN(GasFlowKgs(DI))), "(kg/s)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> In", AllData(1144, 1), AllData(1166, 1), "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> In", AllData(1145, 1), AllData(1167, 1), "(kg/s)"))
                        ' Other gases in likewise uses rows 1182 and 1183 for both columns.
                        ReportOutput.WriteLine(RowTekst("Other Gases In", AllData(1182, 1), AllData(1182, 1), "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("Other Gases In", AllData(1183, 1), AllData(1183, 1), "(kg/s)"))

                        ReportOutput.WriteLine(RowTekst("<b>Gas Outflow</b>", "", "", ""))
                        ' Outflow rows pair a process row with a custom row, such as 1184 with
                        ' 1187 for gas out and 1174 with 1176 for total gas.
                        ReportOutput.WriteLine(RowTekst("Gas Out (Actual Conditions)", AllData(1184, 1), AllData(1187, 1), "(m<sup>3</sup>/s)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Concentration Out", AllData(1186, 1), AllData(1188, 1), "(kg/m<sup>3</sup>)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Mole Fraction Out", AllData(1149, 1), AllData(1171, 1), "(mol/mol)"))
                        ReportOutput.WriteLine(RowTekst("Total Gas Out", AllData(1174, 1), AllData(1176, 1), "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("Total Gas Out", AllData(1175, 1), AllData(1177, 1), "(kg/s)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Outflow", AllData(1146, 1), AllData(1168, 1), "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Outflow", AllData(1147, 1), AllData(1169, 1), "(kg/s)"))
                        ReportOutput.WriteLine(RowTekst("CO<Sub>2</Sub> Produced Out", AllData(1150, 1), AllData(1172, 1), "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("CO<Sub>2</Sub> Produced Out", AllData(1151, 1), AllData(1173, 1), "(kg/s)"))
                        ReportOutput.WriteLine(RowTekst("Other Gases Out", AllData(1178, 1), AllData(1180, 1), "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("Other Gases Out", AllData(1179, 1), AllData(1181, 1), "(kg/s)"))
                    Else
                        ReportOutput.WriteLine(RowTekst("<b>Gas Inflow</b>", "", "", ""))
                        ReportOutput.WriteLine(RowTekst("Gas In (Actual)", DecSep(PFN(GasFlowActualM3s(DI))), "", "(m<sup>3</sup>/s)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Concentration In", AllData(1185, 1), "", "(kg/m<sup>3</sup>)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Mole Fraction In", AllData(1148, 1), "", "(mol/mol)"))
                        ReportOutput.WriteLine(RowTekst("Total Gas In", DecSep(PFN(1000 * GasFlowKgs(DI) / GasMolWValue(DI))), "", "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("Total Gas In", DecSep(PFN(GasFlowKgs(DI))), "", "(kg/s)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> In", AllData(1144, 1), "", "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> In", AllData(1145, 1), "", "(kg/s)"))
                        ReportOutput.WriteLine(RowTekst("Other Gases In", AllData(1182, 1), "", "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("Other Gases In", AllData(1183, 1), "", "(kg/s)"))

                        ReportOutput.WriteLine(RowTekst("<b>Gas Outflow</b>", "", "", ""))
                        ReportOutput.WriteLine(RowTekst("Gas Out (Actual Conditions)", AllData(1184, 1), "", "(m<sup>3</sup>/s)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Concentration Out", AllData(1186, 1), "", "(kg/m<sup>3</sup>)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Mole Fraction Out", AllData(1149, 1), "", "(mol/mol)"))
                        ReportOutput.WriteLine(RowTekst("Total Gas Out", AllData(1174, 1), "", "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("Total Gas Out", AllData(1175, 1), "", "(kg/s)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Outflow", AllData(1146, 1), "", "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Outflow", AllData(1147, 1), "", "(kg/s)"))
                        ReportOutput.WriteLine(RowTekst("CO<Sub>2</Sub> Produced Out", AllData(1150, 1), "", "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("CO<Sub>2</Sub> Produced Out", AllData(1151, 1), "", "(kg/s)"))
                        ReportOutput.WriteLine(RowTekst("Other Gases Out", AllData(1178, 1), "", "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("Other Gases Out", AllData(1179, 1), "", "(kg/s)"))
                    End If
                Else
                    ' The imperial OTR block reads the same AllData rows as the metric one; only
                    ' the captions change, such as mmol/l-hr in place of mol/m³-hr.
                    ReportOutput.WriteLine(RowTekst("<b>OTR</b>", AllData(1132, 1), AllData(1154, 1), "(mmol/l-hr)"))
                    ReportOutput.WriteLine(RowTekst("OTR Total", AllData(1133, 1), AllData(1155, 1), "(mol/s)"))
                    ReportOutput.WriteLine(RowTekst("OTR Total", AllData(1134, 1), AllData(1156, 1), "(mol/hr)"))
                    ReportOutput.WriteLine(RowTekst("OTR", AllData(1135, 1), AllData(1157, 1), "(g/l-s)"))
                    ReportOutput.WriteLine(RowTekst("OTR Total", AllData(1136, 1), AllData(1158, 1), "(lb/s)"))
                    ReportOutput.WriteLine(RowTekst("OTR Total", AllData(1137, 1), AllData(1159, 1), "(lb/hr)"))
                    ReportOutput.WriteLine(RowTekst("<b>Do Saturation</b>", "", "", ""))
                    ReportOutput.WriteLine(RowTekst("Do<Sub>sat</Sub> Top", AllData(1138, 1), AllData(1160, 1), "(mmol/l)"))
                    ReportOutput.WriteLine(RowTekst("Do<Sub>sat</Sub> Top", AllData(1139, 1), AllData(1161, 1), "(g/l)"))
                    ReportOutput.WriteLine(RowTekst("Do<Sub>sat</Sub> Effective", AllData(1140, 1), AllData(1162, 1), "(mmol/l)"))
                    ReportOutput.WriteLine(RowTekst("Do<Sub>sat</Sub> Effective", AllData(1141, 1), AllData(1163, 1), "(g/l)"))
                    ReportOutput.WriteLine(RowTekst("Do<Sub>sat</Sub> Bottom", AllData(1142, 1), AllData(1164, 1), "(mmol/l)"))
                    ReportOutput.WriteLine(RowTekst("Do<Sub>sat</Sub> Bottom", AllData(1143, 1), AllData(1165, 1), "(g/l)"))
                    If CustomCorrs(DI) Then
                        ReportOutput.WriteLine(RowTekst("<b>Gas Inflow</b>", "", "", ""))
                        ReportOutput.WriteLine(RowTekst("Gas In (Actual)", DecSep(PFN(GasFlowACFM(DI))), DecSep(PFN(GasFlowACFM(DI))), "(ACFM)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Concentration In", AllData(1185, 1), AllData(1185, 1), "(g/l)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Mole Fraction In", AllData(1148, 1), AllData(1170, 1), "(mol/mol)"))
                        ReportOutput.WriteLine(RowTekst("Total Gas In", DecSep(PFN(1000 * GasFlowKgs(DI) / GasMolWValue(DI))), DecSep(PFN(1000 * GasFlowKgs(DI) / GasMolWValue(DI))), "(mol/s)"))
                        ' 2.204622622 lb per kg converts the mass flow, while the mol/s row needs
                        ' no conversion.
                        ReportOutput.WriteLine(RowTekst("Total Gas In", DecSep(PFN(2.204622622 * GasFlowKgs(DI))), DecSep(PFN(2.204622622 * GasFlowKgs(DI))), "(lb/s)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> In", AllData(1144, 1), AllData(1166, 1), "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> In", AllData(1145, 1), AllData(1167, 1), "(lb/s)"))
                        ReportOutput.WriteLine(RowTekst("Other Gases In", AllData(1182, 1), AllData(1182, 1), "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("Other Gases In", AllData(1183, 1), AllData(1183, 1), "(kg/s)"))

                        ReportOutput.WriteLine(RowTekst("<b>Gas Outflow</b>", "", "", ""))
                        ReportOutput.WriteLine(RowTekst("Gas Out (Actual Conditions)", AllData(1184, 1), AllData(1187, 1), "(ACFM)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Concentration Out", AllData(1186, 1), AllData(1188, 1), "(g/l)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Mole Fraction Out", AllData(1149, 1), AllData(1171, 1), "(mol/mol)"))
                        ReportOutput.WriteLine(RowTekst("Total Gas Out", AllData(1174, 1), AllData(1176, 1), "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("Total Gas Out", AllData(1175, 1), AllData(1177, 1), "(lb/s)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Out", AllData(1146, 1), AllData(1168, 1), "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Out", AllData(1147, 1), AllData(1169, 1), "(lb/s)"))
                        ReportOutput.WriteLine(RowTekst("CO<Sub>2</Sub> Produced Out", AllData(1150, 1), AllData(1172, 1), "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("CO<Sub>2</Sub> Produced Out", AllData(1151, 1), AllData(1173, 1), "(lb/s)"))
                        ReportOutput.WriteLine(RowTekst("Other Gases Out", AllData(1178, 1), AllData(1180, 1), "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("Other Gases Out", AllData(1179, 1), AllData(1181, 1), "(lb/s)"))

                    Else
                        ReportOutput.WriteLine(RowTekst("<b>Gas Inflow</b>", "", "", ""))
                        ReportOutput.WriteLine(RowTekst("Gas In (Actual)", DecSep(PFN(GasFlowACFM(DI))), "", "(ACFM)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Concentration In", AllData(1185, 1), "", "(g/l)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Mole Fraction In", AllData(1148, 1), "", "(mol/mol)"))
                        ReportOutput.WriteLine(RowTekst("Total Gas In", DecSep(PFN(1000 * GasFlowKgs(DI) / GasMolWValue(DI))), "", "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("Total Gas In", DecSep(PFN(2.204622622 * GasFlowKgs(DI))), "", "(lb/s)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> In", AllData(1144, 1), "", "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> In", AllData(1145, 1), "", "(lb/s)"))
                        ReportOutput.WriteLine(RowTekst("Other Gases In", AllData(1182, 1), "", "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("Other Gases In", AllData(1183, 1), "", "(kg/s)"))

                        ReportOutput.WriteLine(RowTekst("<b>Gas Outflow</b>", "", "", ""))
                        ReportOutput.WriteLine(RowTekst("Gas Out (Actual Conditions)", AllData(1184, 1), "", "(ACFM)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Concentration Out", AllData(1186, 1), "", "(g/l)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Mole Fraction Out", AllData(1149, 1), "", "(mol/mol)"))
                        ReportOutput.WriteLine(RowTekst("Total Gas Out", AllData(1174, 1), "", "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("Total Gas Out", AllData(1175, 1), "", "(lb/s)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Out", AllData(1146, 1), "", "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("O<Sub>2</Sub> Out", AllData(1147, 1), "", "(lb/s)"))
                        ReportOutput.WriteLine(RowTekst("CO<Sub>2</Sub> Produced Out", AllData(1150, 1), "", "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("CO<Sub>2</Sub> Produced Out", AllData(1151, 1), "", "(lb/s)"))
                        ReportOutput.WriteLine(RowTekst("Other Gases Out", AllData(1178, 1), "", "(mol/s)"))
                        ReportOutput.WriteLine(RowTekst("Other Gases Out", AllData(1179, 1), "", "(lb/s)"))

                    End If
                End If
                ReportOutput.WriteLine(EndTable)
            End If

            'Thermal report
            If HeatTransfer(DI) And VesselStyle(DI) = "Cylindrical" And 0 Then
                ReportOutput.WriteLine(SektionHeader("Heat Transfer"))
                ReportOutput.WriteLine(StartTable(3, 45, 30))
                ReportOutput.WriteLine(RowTekst("<b>THERMAL</b>", "&nbsp;", "&nbsp;"))
                ReportOutput.WriteLine(RowTekst(65, "Process Operating Temperature", "(°C)", "Operating Temperature", "(°F)"))
                If AllData(2025, DI).Trim() <> "" Then
                    If MetricUnits Then
                        ReportOutput.WriteLine(RowTekst("Secondary Temperature", AllData(2025, 1), "(°C)"))
                    Else
                        ReportOutput.WriteLine(RowTekst("Secondary Temperature", AllData(2025, 1), "(°F)"))
                    End If
                    If ConvertDbl(AllData(2026, DI)) > 0 Then
                        ReportOutput.WriteLine(RowTekst(AllData(2028, DI), TimeString(ConvertDbl(AllData(2026, DI))), "(h:m:s)"))
                    Else
                        ReportOutput.WriteLine(RowTekst("Heat Transfer Time", "", "(h:m:s)"))
                    End If
                End If
                If AllData(2019, DI).Trim() <> "" Then
                    If MetricUnits Then
                        ReportOutput.WriteLine(RowTekst("Equilibrium Temperature", AllData(2019, 1), "(°C)"))
                    Else
                        ReportOutput.WriteLine(RowTekst("Equilibrium Temperature", AllData(2019, 1), "(°F)"))
                    End If
                    If ConvertDbl(AllData(2020, DI)) > 0 Then
                        ReportOutput.WriteLine(RowTekst("Time to Equilibrium Temperature", TimeString(ConvertDbl(AllData(2020, DI))), "(h:m:s)"))
                    Else
                        ReportOutput.WriteLine(RowTekst("Time to Equilibrium Temperature", "", "(h:m:s)"))
                    End If
                End If
                If ThrmExothermicProcess(DI) Then
                    ReportOutput.WriteLine(RowTekst("Exothermic Process", DecSep(CMXM(ThrmExothermicProcess(DI))), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst("Endothermic Process", "&nbsp;", "&nbsp;"))
                ElseIf ThrmEndothermicProcess(DI) Then
                    ReportOutput.WriteLine(RowTekst("Exothermic Process", "&nbsp;", "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst("Endothermic Process", DecSep(CMXM(ThrmEndothermicProcess(DI))), "&nbsp;"))
                Else
                    ReportOutput.WriteLine(RowTekst("Exothermic Process", "&nbsp;", "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst("Endothermic Process", "&nbsp;", "&nbsp;"))
                End If
                ReportOutput.WriteLine(RowTekst(1680, "Process Specific Heat Generation", "(W/kg)", "Process Specific Heat Generation", "(BTU/lb-hr)"))
                ReportOutput.WriteLine(RowTekst(1728, "Total Process Heat Generation", "(kW)", "Total Process Heat Generation", "(BTU/hr)"))
                ReportOutput.WriteLine(RowTekst("<b>Primary Liquid</b>", "&nbsp;", "&nbsp;"))
                ReportOutput.WriteLine(RowTekst(176, "Primary Liquid Heat Capacity", "(J/kg°C)", "Primary Liquid Heat Capacity", "(BTU/lb°F)"))
                ReportOutput.WriteLine(RowTekst(177, "Primary Liquid Conductivity k", "(J/m-s°C)", "Primary Liquid Conductivity k", "(BTU/ft-hr°F)"))
                If ViscTemperatureEffectStandard(DI) Then
                    ReportOutput.WriteLine(RowTekst("Viscosity Temperature-Effect Exponent", AllData(1089, 0), "&nbsp;"))
                Else
                    ReportOutput.WriteLine(RowTekst(1089, "Viscosity Temperature-Effect Exponent", "&nbsp;", "Viscosity Temperature-Effect Exponent", "&nbsp;"))
                End If
                ReportOutput.WriteLine(RowTekst("<b>Thermal Liquid</b>", "&nbsp;", "&nbsp;"))
                ReportOutput.WriteLine(RowTekst(1684, "Thermal Liquid Density", "(kg/m<sup>3</sup>)", "Thermal Liquid Specific Gravity", ""))
                ReportOutput.WriteLine(RowTekst(1685, "Thermal Liquid Viscosity", "(mPa.s)", "Thermal Liquid Viscosity", "(cP)"))
                ReportOutput.WriteLine(RowTekst(1686, "Thermal Liquid Heat Capacity", "(J/kg°C)", "Thermal Liquid Heat Capacity", "(BTU/lb°F)"))
                ReportOutput.WriteLine(RowTekst(1687, "Thermal Liquid Conductivity k", "(J/m-s°C)", "Thermal Liquid Conductivity k", "(BTU/ft-hr°F)"))
                ReportOutput.WriteLine(RowTekst("<b>Thermal Liquid Specification</b>", "&nbsp;", "&nbsp;"))
                ReportOutput.WriteLine(RowTekst("Specify Average Temperature", DecSep(CMXM(ThrmSpecifyAverageT(DI))), "&nbsp;"))
                ReportOutput.WriteLine(RowTekst("Specify Inlet Temperature and Flow Rates", DecSep(CMXM(ThrmSpecifyInletTflows(DI))), "&nbsp;"))
                ReportOutput.WriteLine(EndTable)

                ReportOutput.WriteLine($"<br>") 'to make background count separation
                ReportOutput.WriteLine(StartTable(3, 45, 30))
                ReportOutput.WriteLine(RowTekst("<b>HEAT TRANSFER SYSTEM</b>", "&nbsp;", "&nbsp;"))
                ReportOutput.WriteLine(RowTekst("Wall Jacket", DecSep(CMXM(HeatWallJacket(DI))), "&nbsp;"))
                ReportOutput.WriteLine(RowTekst("Bottom Jacket", DecSep(CMXM(HeatBottomJacket(DI))), "&nbsp;"))
                ReportOutput.WriteLine(RowTekst("Internals", DecSep(CMXM(HeatInternals(DI))), "&nbsp;"))
                ReportOutput.WriteLine(RowTekst("Helical Coils", DecSep(CMXM(HeatHelicalCoils(DI))), "&nbsp;"))
                ReportOutput.WriteLine(RowTekst("Vertical Tubes", DecSep(CMXM(HeatVerticalTubes(DI))), "&nbsp;"))
                ReportOutput.WriteLine(RowTekst("Plate Coils", DecSep(CMXM(HeatPlateCoils(DI))), "&nbsp;"))
                ReportOutput.WriteLine(RowTekst("Cork Screws", DecSep(CMXM(HeatCorkscrews(DI))), "&nbsp;"))

                If HeatWallJacket(1) Then
                    ReportOutput.WriteLine(RowTekst("<b>Wall Jacket</b>", AllData(1706, 1), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst(175, "Wall Area", "(m²)", "Wall Area", "(ft²)"))
                    ReportOutput.WriteLine(RowTekst("Wall Area Jacketed", DecSep(PFNNoZero(100 * HeatAreaJacketedFraction(DI))), "(%)"))
                    ReportOutput.WriteLine(RowTekst(179, "Wall Thickness", "(m)", "Wall Thickness", "(inch)"))
                    ReportOutput.WriteLine(RowTekst(180, "Wall Material Conductivity k", "(J/m-s°C)", "Wall Material Conductivity k", "(BTU/ft-hr°F)"))
                    ReportOutput.WriteLine(RowTekst(1709, "Wall Fouling HT Resistance", "(m²s°C/J)", "Wall Fouling HT Resistance", "(ft²hr°F/BTU)"))
                    ReportOutput.WriteLine(RowTekst(181, "Wall Jacket Side HT Resistance", "(m²s°C/J)", "Wall Jacket HT Resistance", "(ft²hr°F/BTU)"))
                    If ThrmSpecifyAverageT(DI) Then ReportOutput.WriteLine(RowTekst(182, "Wall Jacket Average Temperature", "(°C)", "Wall Jacket Average Temperature", "(°F)"))
                    If ThrmSpecifyInletTflows(DI) Then
                        ReportOutput.WriteLine(RowTekst(1688, "Wall Jacket Inlet Temperature", "(°C)", "Wall Jacket Inlet Temperature", "(°F)"))
                        ReportOutput.WriteLine(RowTekst(182, "Wall Jacket Average Temperature", "(°C)", "Wall Jacket Average Temperature", "(°F)"))
                        ReportOutput.WriteLine(RowTekst(1691, "Wall Jacket Outflow Temperature", "(°C)", "Wall Jacket Outflow Temperature", "(°F)"))
                        If MetricUnits And AppMain.TsFlowRateM3HR.Checked Then
                            ReportOutput.WriteLine(RowTekst(1694, "Total Flow Rate", "(m<sup>3</sup>/hr)", "Total Flow Rate", "(gpm)"))
                        ElseIf MetricUnits And AppMain.TsFlowRateM3MIN.Checked Then
                            ReportOutput.WriteLine(RowTekst(1694, "Total Flow Rate", "(m<sup>3</sup>/min)", "Total Flow Rate", "(gpm)"))
                        Else
                            ReportOutput.WriteLine(RowTekst(1694, "Total Flow Rate", "(m<sup>3</sup>/s)", "Total Flow Rate", "(gpm)"))
                        End If
                        'Report maximum heat transfer rate based on flow rate
                        If MetricUnits Then
                            Units = "(kW)" : ConversionFactor = 1
                        Else
                            Units = "(BTU/hr)" : ConversionFactor = 3412.1412
                        End If
                        HeatMax = 0
                        ' Maximum heat rate is inlet minus process temperature, times flow, heat
                        ' capacity and density, over 1000. With flow in m³/s, cp in J/kg°C and
                        ' density in kg/m³ the result is kW. For example, 20 °C x 0.002 x 4180 x
                        ' 1000 / 1000 = 167.2 kW, or about 570,510 BTU/hr with 3412.1412. The
                        ' result is negative when the inlet is colder than the process and stays 0
                        ' without flow.
                        If ThrmTotalFlowWallJacket(DI) > 0 Then
                            HeatMax = (ThrmInletTwallJacket(DI) - OperatingTemperature(DI)) * ThrmTotalFlowWallJacket(DI) * ThermalFluidHeatCP(DI) * ThermalFluidDensity(DI) / 1000
                            HeatMax = HeatMax * ConversionFactor
                        End If
                        ReportOutput.WriteLine(RowTekst("Maximum HTR Based on Flow Rate", PFNNoZero(HeatMax), Units))
                    End If
                    If CustomAdjustFilmHTCenabled(DI) Then
                        ReportOutput.WriteLine(RowTekst(1862, "Custom Film HT Coefficient Adjustment", "", "Custom Film HT Coefficient Adjustment", ""))
                    End If
                    If CustomAdjustHTrateEnabled(DI) Then
                        ReportOutput.WriteLine(RowTekst(1703, "Custom HT Rate Adjustment", "", "Custom HT Rate Adjustment", ""))
                    End If
                End If

                If HeatBottomJacket(1) Then
                    ReportOutput.WriteLine(RowTekst("<b>Bottom Jacket</b>", AllData(1707, 1), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst(183, "Bottom Area", "(m²)", "Bottom Area", "(ft²)"))
                    ReportOutput.WriteLine(RowTekst("Bottom Area Jacketed", DecSep(PFNNoZero(100 * HeatBottomAreaJacketedFraction(DI))), "(%)"))
                    ReportOutput.WriteLine(RowTekst(185, "Bottom Thickness", "(m)", "Bottom Thickness", "(inch)"))
                    ReportOutput.WriteLine(RowTekst(186, "Bottom Material Conductivity k", "(J/m-s°C)", "Bottom Material Conductivity k", "(BTU/ft-hr°F)"))
                    ReportOutput.WriteLine(RowTekst(1710, "Bottom Fouling HT Resistance", "(m²s°C/J)", "Bottom Fouling HT Resistance", "(ft²hr°F/BTU)"))
                    ReportOutput.WriteLine(RowTekst(187, "Bottom Jacket Side HT Resistance", "(m²s°C/J)", "Bottom Jacket HT Resistance", "(ft²hr°F/BTU)"))
                    If ThrmSpecifyAverageT(DI) Then ReportOutput.WriteLine(RowTekst(188, "Bottom Jacket Average Temperature", "(°C)", "Bottom Jacket Average Temperature", "(°F)"))
                    If ThrmSpecifyInletTflows(DI) Then
                        ReportOutput.WriteLine(RowTekst(1689, "Bottom Jacket Inlet Temperature", "(°C)", "Bottom Jacket Inlet Temperature", "(°F)"))
                        ReportOutput.WriteLine(RowTekst(188, "Bottom Jacket Average Temperature", "(°C)", "Bottom Jacket Average Temperature", "(°F)"))
                        ReportOutput.WriteLine(RowTekst(1692, "Bottom Jacket Outflow Temperature", "(°C)", "Bottom Jacket Outflow Temperature", "(°F)"))
                        If MetricUnits And AppMain.TsFlowRateM3HR.Checked Then
                            ReportOutput.WriteLine(RowTekst(1695, "Total Flow Rate", "(m<sup>3</sup>/hr)", "Total Flow Rate", "(gpm)"))
                        ElseIf MetricUnits And AppMain.TsFlowRateM3MIN.Checked Then
                            ReportOutput.WriteLine(RowTekst(1695, "Total Flow Rate", "(m<sup>3</sup>/min)", "Total Flow Rate", "(gpm)"))
                        Else
                            ReportOutput.WriteLine(RowTekst(1695, "Total Flow Rate", "(m<sup>3</sup>/s)", "Total Flow Rate", "(gpm)"))
                        End If
                        'Report maximum heat transfer rate based on flow rate
                        If MetricUnits Then
                            Units = "(kW)" : ConversionFactor = 1
                        Else
                            Units = "(BTU/hr)" : ConversionFactor = 3412.1412
                        End If
                        HeatMax = 0
                        ' This is the wall-jacket formula applied to the bottom jacket inlet
                        ' temperature and flow.
                        If ThrmTotalFlowBottomJacket(DI) > 0 Then
                            HeatMax = (ThrmInletTbottomJacket(DI) - OperatingTemperature(DI)) * ThrmTotalFlowBottomJacket(DI) * ThermalFluidHeatCP(DI) * ThermalFluidDensity(DI) / 1000
                            HeatMax = HeatMax * ConversionFactor
                        End If
                        ReportOutput.WriteLine(RowTekst("Maximum HTR Based on Flow Rate", PFNNoZero(HeatMax), Units))
                    End If
                    If CustomAdjustFilmHTCenabled(DI) Then ReportOutput.WriteLine(RowTekst(1863, "Custom Film HT Coefficient Adjustment", "", "Custom Film HT Coefficient Adjustment", ""))
                    If CustomAdjustHTrateEnabled(DI) Then ReportOutput.WriteLine(RowTekst(1704, "Custom HT Rate Adjustment", "", "Custom HT Rate Adjustment", ""))
                End If

                If HeatInternals(1) Then
                    If HeatHelicalCoils(DI) Then ReportOutput.WriteLine(RowTekst("<b>Internals</b>", "Helical Coils", "&nbsp;"))
                    If HeatVerticalTubes(DI) Then ReportOutput.WriteLine(RowTekst("<b>Internals</b>", "Vertical Tubes", "&nbsp;"))
                    If HeatPlateCoils(DI) Then ReportOutput.WriteLine(RowTekst("<b>Internals</b>", "Plate Coils", "&nbsp;"))
                    If HeatCorkscrews(DI) Then ReportOutput.WriteLine(RowTekst("<b>Internals</b>", "Corkscrews", "&nbsp;"))
                    If AllData(1708, 1).Trim() <> "" Then ReportOutput.WriteLine(RowTekst("Internals", AllData(1708, 1), "&nbsp;"))
                    If HeatPlateCoils(DI) Then
                        ReportOutput.WriteLine(RowTekst(190, "Plate Wall Thickness", "(m)", "Plate Wall Thickness", "(inch)"))
                        ReportOutput.WriteLine(RowTekst(198, "Plate Material Conductivity k", "(J/m-s°C)", "Plate Material Conductivity k", "(BTU/ft-hr°F)"))
                    Else
                        ReportOutput.WriteLine(RowTekst(189, "Tube Diameter", "(m)", "Tube Diameter", "(inch)"))
                        ReportOutput.WriteLine(RowTekst(190, "Tube Wall Thickness", "(m)", "Tube Wall Thickness", "(inch)"))
                        ReportOutput.WriteLine(RowTekst(198, "Tube Material Conductivity k", "(J/m-s°C)", "Tube Material Conductivity k", "(BTU/ft-hr°F)"))
                    End If
                    ' For corkscrews the horizontal tube count is labelled as tangential.
                    If HeatHelicalCoils(DI) Or HeatVerticalTubes(DI) Then ReportOutput.WriteLine(RowTekst("Number Horizontal", DecSep(PFNNoZero(HeatTubesHorizontal(DI))), "&nbsp;"))
                    If HeatCorkscrews(DI) Then ReportOutput.WriteLine(RowTekst("Number Tangential", DecSep(PFNNoZero(HeatTubesHorizontal(DI))), "&nbsp;"))
                    ReportOutput.WriteLine(RowTekst(192, "ID Inner Loop", "(m)", "ID Inner Loop", "(inch)"))
                    ReportOutput.WriteLine(RowTekst(193, "OD Outer Loop", "(m)", "OD Outer Loop", "(inch)"))
                    ' For plate coils and vertical tubes the vertical count is labelled as
                    ' tangential.
                    If HeatPlateCoils(DI) Or HeatVerticalTubes(DI) Then
                        ReportOutput.WriteLine(RowTekst("Number Tangential", DecSep(PFNNoZero(HeatTubesVertical(DI))), "&nbsp;"))
                    Else
                        ReportOutput.WriteLine(RowTekst("Number Vertical", DecSep(PFNNoZero(HeatTubesVertical(DI))), "&nbsp;"))
                    End If

                    ReportOutput.WriteLine(RowTekst(195, "Lowest Bottom Clearance", "(m)", "Lowest Bottom Clearance", "(inch)"))
                    ReportOutput.WriteLine(RowTekst(196, "Highest Bottom Clearance", "(m)", "Highest Bottom Clearance", "(inch)"))
                    ReportOutput.WriteLine(RowTekst(197, "Surface Area", "(m²)", "Surface Area", "(ft²)"))
                    If HeatPlateCoils(DI) Then
                        ReportOutput.WriteLine(RowTekst(1709, "Plate Fouling HT Resistance", "(m²s°C/J)", "Plate Fouling HT Resistance", "(ft²hr°F/BTU)"))
                        ReportOutput.WriteLine(RowTekst(199, "Plate Inside HT Resistance", "(m²s°C/J)", "Plate Inside HT Resistance", "(ft²hr°F/BTU)"))
                    Else
                        ReportOutput.WriteLine(RowTekst(1709, "Tube Fouling HT Resistance", "(m²s°C/J)", "Tube Fouling HT Resistance", "(ft²hr°F/BTU)"))
                        ReportOutput.WriteLine(RowTekst(199, "Tube Side HT Resistance", "(m²s°C/J)", "Tube Side HT Resistance", "(ft²hr°F/BTU)"))
                    End If
                    If ThrmSpecifyAverageT(DI) Then ReportOutput.WriteLine(RowTekst(200, "Average Temperature", "(°C)", "Average Temperature", "(°F)"))
                    If ThrmSpecifyInletTflows(DI) Then
                        ReportOutput.WriteLine(RowTekst(1690, "Inlet Temperature", "(°C)", "Inlet Temperature", "(°F)"))
                        ReportOutput.WriteLine(RowTekst(200, "Average Temperature", "(°C)", "Average Temperature", "(°F)"))
                        ReportOutput.WriteLine(RowTekst(1693, "Outflow Temperature", "(°C)", "Outflow Temperature", "(°F)"))
                        If MetricUnits And AppMain.TsFlowRateM3HR.Checked Then
                            ReportOutput.WriteLine(RowTekst(1696, "Total Flow Rate", "(m<sup>3</sup>/hr)", "Total Flow Rate", "(gpm)"))
                            If RequireInputForNrStreams(DI) Then
                                ReportOutput.WriteLine(RowTekst(1699, "Number of Streams", "", "Number of Streams", ""))
                                ReportOutput.WriteLine(RowTekst(1702, "Flow Rate per Stream", "(m<sup>3</sup>/hr)", "Flow Rate per Stream", "(gpm)"))
                            End If
                        ElseIf MetricUnits And AppMain.TsFlowRateM3MIN.Checked Then
                            ReportOutput.WriteLine(RowTekst(1696, "Total Flow Rate", "(m<sup>3</sup>/min)", "Total Flow Rate", "(gpm)"))
                            If RequireInputForNrStreams(DI) Then
                                ReportOutput.WriteLine(RowTekst(1699, "Number of Streams", "", "Number of Streams", ""))
                                ReportOutput.WriteLine(RowTekst(1702, "Flow Rate per Stream", "(m<sup>3</sup>/min)", "Flow Rate per Stream", "(gpm)"))
                            End If
                        Else
                            ReportOutput.WriteLine(RowTekst(1696, "Total Flow Rate", "(m<sup>3</sup>/s)", "Total Flow Rate", "(gpm)"))
                            If RequireInputForNrStreams(DI) Then
                                ReportOutput.WriteLine(RowTekst(1699, "Number of Streams", "", "Number of Streams", ""))
                                ReportOutput.WriteLine(RowTekst(1702, "Flow Rate per Stream", "(m<sup>3</sup>/s)", "Flow Rate per Stream", "(gpm)"))
                            End If
                        End If
                        'Report maximum heat transfer rate based on flow rate
                        If MetricUnits Then
                            Units = "(kW)" : ConversionFactor = 1
                        Else
                            Units = "(BTU/hr)" : ConversionFactor = 3412.1412
                        End If
                        HeatMax = 0
                        ' This is the wall-jacket formula applied to the internals inlet
                        ' temperature and coil flow.
                        If ThrmTotalFlowCoils(DI) > 0 Then
                            HeatMax = (ThrmInletTinternals(DI) - OperatingTemperature(DI)) * ThrmTotalFlowCoils(DI) * ThermalFluidHeatCP(DI) * ThermalFluidDensity(DI) / 1000
                            HeatMax = HeatMax * ConversionFactor
                        End If
                        ReportOutput.WriteLine(RowTekst("Maximum HTR Based on Flow Rate", PFNNoZero(HeatMax), Units))
                    End If
                    If CustomAdjustFilmHTCenabled(DI) Then ReportOutput.WriteLine(RowTekst(1864, "Custom Film HT Coefficient Adjustment", "", "Custom Film HT Coefficient Adjustment", ""))
                    If CustomAdjustHTrateEnabled(DI) Then ReportOutput.WriteLine(RowTekst(1705, "Custom HT Rate Adjustment", "", "Custom HT Rate Adjustment", ""))
                End If
                ReportOutput.WriteLine(EndTable)

                'Now results
                If MetricUnits Then
                    Units = "(kW)"
                Else
                    Units = "(BTU/hr)"
                End If
                ReportOutput.WriteLine($"<br>") 'to make background count separation
                ReportOutput.WriteLine(StartTable(4))
                ReportOutput.WriteLine(RowTekst("<b>HEAT TRANSFER RATES</b>", "<b>Ungassed</b>", "<b>Gassed</b>", ""))
                ReportOutput.WriteLine(RowTekst("<b>Net Heat</b>", AllData(1733, 1), AllData(1740, 1), Units))
                ' Heat per mass is 1000 times kW over total weight in kg, giving W/kg, and
                ' 1.547721214 converts W/kg to BTU/lb-hr. 50 kW over 10 000 kg gives 5 W/kg or
                ' 7.74 BTU/lb-hr. The gassed column is filled only with gas dispersion.
                Tekst2 = 1000 * ConvertDbl(AllData(1733, DI)) / WeightTotal(DI) : If Not MetricUnits Then Tekst2 = Tekst2 * 1.547721214
                Tekst1 = DecSep(PFNNoZero(Tekst2))
                If GasDispersion(DI) Then
                    Tekst4 = 1000 * ConvertDbl(AllData(1740, DI)) / WeightTotal(DI) : If Not MetricUnits Then Tekst4 = Tekst4 * 1.547721214
                    Tekst3 = DecSep(PFNNoZero(Tekst4))
                Else
                    Tekst3 = ""
                End If
                If MetricUnits Then
                    Units = "(W/kg)"
                Else
                    Units = "(BTU/lb-hr)"
                End If
                ReportOutput.WriteLine(RowTekst("Net Heat / Mass", Tekst1, Tekst3, Units))
                If MetricUnits Then
                    ReportOutput.WriteLine(RowTekst("Temperature Change", AllData(635, 1), AllData(648, 1), "(°C/s)"))
                Else
                    ' A rate of change needs only the 9/5 factor and no offset, so 0.01 °C/s is
                    ' 0.018 °F/s.
                    ReportOutput.WriteLine(RowTekst("Temperature Change", DecSep(PFN(HTRateCelsiusSecond(DI) * 9 / 5)), DecSep(PFN(HTRateCelsiusSecondGassed(DI) * 9 / 5)), "(°F/s)"))
                End If
                ReportOutput.WriteLine(RowTekst("Total HT Rate / Heat Generation", AllData(1734, 1), AllData(1741, 1), "(%)"))
                If MetricUnits Then
                    ReportOutput.WriteLine(RowTekst("<b>Total HT Rate</b>", AllData(631, 1), AllData(644, 1), Units))
                    ReportOutput.WriteLine(RowTekst("Total HT Rate / Mass", DecSep(HtrMassUngassedString(DI)), DecSep(HtrMassGassedString(DI)), "(W/kg)"))
                Else
                    ReportOutput.WriteLine(RowTekst("<b>Total HT Rate</b>", AllData(631, 1), AllData(644, 1), Units))
                    ReportOutput.WriteLine(RowTekst("Total HT Rate / Mass", DecSep(HtrMassUngassedString(DI)), DecSep(HtrMassGassedString(DI)), "(BTU/lb-hr)"))
                End If
                ReportOutput.WriteLine(RowTekst("Wall Jacket", AllData(632, 1), AllData(645, 1), Units))
                ReportOutput.WriteLine(RowTekst("Bottom Jacket", AllData(633, 1), AllData(646, 1), Units))
                ReportOutput.WriteLine(RowTekst("Internals", AllData(634, 1), AllData(647, 1), Units))
                ReportOutput.WriteLine(RowTekst("<b>Total Heat Generation</b>", AllData(1731, 1), AllData(1738, 1), Units))
                ' This uses the same per-mass conversion for total heat generation, from rows 1731
                ' and 1738.
                Tekst2 = 1000 * ConvertDbl(AllData(1731, DI)) / WeightTotal(DI) : If Not MetricUnits Then Tekst2 = Tekst2 * 1.547721214
                Tekst1 = DecSep(PFNNoZero(Tekst2))
                If GasDispersion(DI) Then
                    Tekst4 = 1000 * ConvertDbl(AllData(1738, DI)) / WeightTotal(DI) : If Not MetricUnits Then Tekst4 = Tekst4 * 1.547721214
                    Tekst3 = DecSep(PFNNoZero(Tekst4))
                Else
                    Tekst3 = ""
                End If
                If MetricUnits Then
                    Units = "(W/kg)"
                Else
                    Units = "(BTU/lb-hr)"
                End If
                ReportOutput.WriteLine(RowTekst("Total Heat Generation / Mass", Tekst1, Tekst3, Units))
                ReportOutput.WriteLine(RowTekst("Process Heat", AllData(1728, 1), AllData(1735, 1), Units))
                ReportOutput.WriteLine(RowTekst("Agitator Heat", AllData(1729, 1), AllData(1736, 1), Units))
                ReportOutput.WriteLine(EndTable)

                ReportOutput.WriteLine($"<br>") 'to make background count separation
                ADtopic(0) = "<b>HT Area</b>"
                ADtopic(1) = "Wall Area"
                ADtopic(2) = "Bottom Area"
                ADtopic(3) = "Internals Area"
                ADtopic(4) = "<b>Avg Film HT Coefficient</b>"
                ADtopic(5) = "Wall Film HT Coefficient"
                ADtopic(6) = "Bottom Film HT Coefficient"
                ADtopic(7) = "Internals Film HT Coefficient"
                ADtopic(8) = "<b>HT Rate</b>"
                ADtopic(9) = "Wall HT Rate"
                ADtopic(10) = "Bottom HT Rate"
                ADtopic(11) = "Internals HT Rate"
                ADtopic(12) = "Temperature Change"
                If MetricUnits Then
                    ' ArraySet picks the unit captions, 20 for metric and 40 for imperial, while
                    ' the labels stay in 0 to 12.
                    ArraySet = 0 + 20
                    ADtopic(0 + 20) = "(m²)"
                    ADtopic(1 + 20) = "(m²)"
                    ADtopic(2 + 20) = "(m²)"
                    ADtopic(3 + 20) = "(m²)"
                    ADtopic(4 + 20) = "(J/m²s°C)"
                    ADtopic(5 + 20) = "(J/m²s°C)"
                    ADtopic(6 + 20) = "(J/m²s°C)"
                    ADtopic(7 + 20) = "(J/m²s°C)"
                    ADtopic(8 + 20) = "(J/s)"
                    ADtopic(9 + 20) = "(J/s)"
                    ADtopic(10 + 20) = "(J/s)"
                    ADtopic(11 + 20) = "(J/s)"
                    ADtopic(12 + 20) = "(°C/s)"
                Else
                    ArraySet = 0 + 40
                    ADtopic(0 + 40) = "(ft²)"
                    ADtopic(1 + 40) = "(ft²)"
                    ADtopic(2 + 40) = "(ft²)"
                    ADtopic(3 + 40) = "(ft²)"
                    ADtopic(4 + 40) = "(BTU/ft²hr°F)"
                    ADtopic(5 + 40) = "(BTU/ft²hr°F)"
                    ADtopic(6 + 40) = "(BTU/ft²hr°F)"
                    ADtopic(7 + 40) = "(BTU/ft²hr°F)"
                    ADtopic(8 + 40) = "(BTU/hr)"
                    ADtopic(9 + 40) = "(BTU/hr)"
                    ADtopic(10 + 40) = "(BTU/hr)"
                    ADtopic(11 + 40) = "(BTU/hr)"
                    ADtopic(12 + 40) = "(°F/s)"
                End If

                ReportOutput.WriteLine($"<br>") 'to make background count separation
                ReportOutput.WriteLine(StartTable(4))
                ReportOutput.WriteLine(RowTekst("<b>HT Coefficients and Resistances</b>", "<b>Ungassed</b>", "<b>Gassed</b>", ""))
                ' Film coefficients are read from 627 to 630 ungassed and 640 to 643 gassed, with
                ' their units at Row + ArraySet.
                For Row = 4 To 7
                    ReportOutput.WriteLine(RowTekst(ADtopic(Row), AllData(623 + Row, 1), AllData(636 + Row, 1), ADtopic(Row + ArraySet)))
                Next Row
                If HeatWallJacket(DI) Then
                    ' HTRtable rows come in groups per surface. The wall group is 0 to 4, then 29,
                    ' then 5; bottom is 6 to 10, 30, 11; internals is 12 to 16, 31, 17. The extra
                    ' row is printed just before the last row of each group.
                    For Row = 0 To 4
                        ReportOutput.WriteLine(RowTekst(HTRtable(Row, 0), HTRtable(Row, 1), HTRtable(Row, 2), HTRtable(Row, 3)))
                    Next
                    Row = 0 + 29
                    ReportOutput.WriteLine(RowTekst(HTRtable(Row, 0), HTRtable(Row, 1), HTRtable(Row, 2), HTRtable(Row, 3)))
                    Row = 0 + 5
                    ReportOutput.WriteLine(RowTekst(HTRtable(Row, 0), HTRtable(Row, 1), HTRtable(Row, 2), HTRtable(Row, 3)))
                End If

                If HeatBottomJacket(DI) Then
                    For Row = 0 + 6 To 0 + 10
                        ReportOutput.WriteLine(RowTekst(HTRtable(Row, 0), HTRtable(Row, 1), HTRtable(Row, 2), HTRtable(Row, 3)))
                    Next
                    Row = 0 + 30
                    ReportOutput.WriteLine(RowTekst(HTRtable(Row, 0), HTRtable(Row, 1), HTRtable(Row, 2), HTRtable(Row, 3)))
                    Row = 0 + 11
                    ReportOutput.WriteLine(RowTekst(HTRtable(Row, 0), HTRtable(Row, 1), HTRtable(Row, 2), HTRtable(Row, 3)))
                End If

                If HeatInternals(DI) Then
                    For Row = 0 + 12 To 0 + 16
                        ReportOutput.WriteLine(RowTekst(HTRtable(Row, 0), HTRtable(Row, 1), HTRtable(Row, 2), HTRtable(Row, 3)))
                    Next
                    Row = 0 + 31
                    ReportOutput.WriteLine(RowTekst(HTRtable(Row, 0), HTRtable(Row, 1), HTRtable(Row, 2), HTRtable(Row, 3)))
                    Row = 0 + 17
                    ReportOutput.WriteLine(RowTekst(HTRtable(Row, 0), HTRtable(Row, 1), HTRtable(Row, 2), HTRtable(Row, 3)))
                End If
                ReportOutput.WriteLine(EndTable)

                ReportOutput.WriteLine($"<br>") 'to make background count separation
                ConversionFactor = 1
                Units = "(m²)"
                If Not MetricUnits Then Units = "(ft²)"
                If Not MetricUnits Then ConversionFactor = 10.763910416709722 'ConversionFactor changes area in m2 to ft2
                If AllData(627, DI) = "" Then ConversionFactor = 0 'zorgt dat data niet bestaan als ze niet in gebruik zijn
                ReportOutput.WriteLine(StartTable(5))
                ReportOutput.WriteLine(RowTekst("<b>AREAS</b>", "<b>Available</b>", "<b>Submerged</b>", "<b>Effective</b>", ""))
                ' Submerged and effective totals are the sum of the three surfaces times the area
                ' factor. With the factor at 0, these cells print as zero like the per-surface
                ' ones.
                ReportOutput.WriteLine(RowTekst("<b>Total HT Area</b>", AllData(623, 1), DecSep(PFNNoZero((HeatWallAreaSubmerged(DI) + HeatBottomAreaSubmerged(DI) + HeatInternalsAreaSubmerged(DI)) * ConversionFactor)), DecSep(PFNNoZero((HeatWallAreaEffective(DI) + HeatBottomAreaEffective(DI) + HeatInternalsAreaEffective(DI)) * ConversionFactor)), Units))
                ReportOutput.WriteLine(RowTekst("Wall Area", AllData(624, 1), DecSep(PFNNoZero(HeatWallAreaSubmerged(DI) * ConversionFactor)), DecSep(PFNNoZero(HeatWallAreaEffective(DI) * ConversionFactor)), Units))
                ReportOutput.WriteLine(RowTekst("Bottom Area", AllData(625, 1), DecSep(PFNNoZero(HeatBottomAreaSubmerged(DI) * ConversionFactor)), DecSep(PFNNoZero(HeatBottomAreaEffective(DI) * ConversionFactor)), Units))
                ReportOutput.WriteLine(RowTekst("Internals Area", AllData(626, 1), DecSep(PFNNoZero(HeatInternalsAreaSubmerged(DI) * ConversionFactor)), DecSep(PFNNoZero(HeatInternalsAreaEffective(DI) * ConversionFactor)), Units))
                ReportOutput.WriteLine(EndTable)

                ' The temperature and viscosity rows (HTRtable 18 to 28, columns 0, 1 and 3) are
                ' written only for the "Developer" licence type.
                If LicenseType = "Developer" Then
                    ReportOutput.WriteLine($"<br>") 'to make background count separation
                    ReportOutput.WriteLine($"<b>Temperatures And Viscosities</b>")
                    ReportOutput.WriteLine(StartTable(3))
                    For Row = 18 To 28
                        ReportOutput.WriteLine(RowTekst(HTRtable(Row, 0), HTRtable(Row, 1), HTRtable(Row, 3)))
                    Next
                    ReportOutput.WriteLine(EndTable)
                End If

            End If

            'Dimensionless section
            ReportOutput.WriteLine(SektionHeader("Dimensionless Numbers"))
            ' ADtopic 0 to 15 are reset as labels for the dimensionless table, and 16 to 59 are
            ' blanked.
            ADtopic(0 + 0) = "Name"
            ADtopic(0 + 1) = "Nr Blades"
            ADtopic(0 + 2) = "Reynolds Re"
            ADtopic(0 + 3) = "Froude Fr"
            ADtopic(0 + 4) = "Power Po"
            ADtopic(0 + 5) = "Pumping Nq"
            ADtopic(0 + 6) = "Gas Flow Fl"
            ADtopic(0 + 7) = "P<Sub>g</Sub>/P<Sub>u</Sub>"
            ADtopic(0 + 8) = "Po<Sub>g</Sub>"
            ADtopic(0 + 9) = "Nq<Sub>g</Sub>"
            ADtopic(0 + 10) = "D/T"
            ADtopic(0 + 11) = "W/D"
            ADtopic(0 + 12) = "Pitch/D"
            ADtopic(0 + 13) = "C<Sub>1</Sub>/T"
            ADtopic(0 + 14) = "C<Sub>2</Sub>/T"
            ADtopic(0 + 15) = "Hydraulic Factor"

            For Row = 16 To 59
                ADtopic(Row) = "&nbsp;"
            Next Row

            ' Nine columns: the label and eight sets, with no unit column in this table.
            ReportOutput.WriteLine(StartTable(9))
            ReportOutput.WriteLine(RowTekst("<b>Impellers</b>", "<b>Set 1</b>", "<b>Set 2</b>", "<b>Set 3</b>", "<b>Set 4</b>", "<b>Set 5</b>", "<b>Set 6</b>", "<b>Set 7</b>", "<b>Set 8</b>"))
            ReportOutput.WriteLine(RowTekst("Style", ImpN(0, 0), ImpN(1, 0), ImpN(2, 0), ImpN(3, 0), ImpN(4, 0), ImpN(5, 0), ImpN(6, 0), ImpN(7, 0)))
            ReportOutput.WriteLine(RowTekst("Type", ImpN(0, 1), ImpN(1, 1), ImpN(2, 1), ImpN(3, 1), ImpN(4, 1), ImpN(5, 1), ImpN(6, 1), ImpN(7, 1)))
            ' Dimensionless values use 17 AllData rows per set from 751 (751, 768, up to 870), and
            ' ADtopic(i) labels row i. Reynolds for set 4 reads 802 + 2 = 804. The custom Po and
            ' Nq rows go after Froude and before Power Po, and the thrust number goes after
            ' Pumping Nq.
            For i = 0 To 3
                ReportOutput.WriteLine(RowTekst(ADtopic(i), AllData(751 + i, 1), AllData(768 + i, 1), AllData(785 + i, 1), AllData(802 + i, 1), AllData(819 + i, 1), AllData(836 + i, 1), AllData(853 + i, 1), AllData(870 + i, 1)))
            Next i
            ' Custom Po adjustments read rows 1902 to 1909 and custom Nq adjustments rows 2038 to
            ' 2045, one row per set.
            If CustomAdjustPowerNrEnabled(1) Then ReportOutput.WriteLine(RowTekst("Custom Po Adjustment", AllData(1902, 1), AllData(1903, 1), AllData(1904, 1), AllData(1905, 1), AllData(1906, 1), AllData(1907, 1), AllData(1908, 1), AllData(1909, 1)))
            If CustomAdjustPumpingNrEnabled(1) Then ReportOutput.WriteLine(RowTekst("Custom Nq Adjustment", AllData(2038, 1), AllData(2039, 1), AllData(2040, 1), AllData(2041, 1), AllData(2042, 1), AllData(2043, 1), AllData(2044, 1), AllData(2045, 1)))
            For i = 4 To 5
                ReportOutput.WriteLine(RowTekst(ADtopic(i), AllData(751 + i, 1), AllData(768 + i, 1), AllData(785 + i, 1), AllData(802 + i, 1), AllData(819 + i, 1), AllData(836 + i, 1), AllData(853 + i, 1), AllData(870 + i, 1)))
            Next i
            ' Thrust numbers read rows 1350 to 1357, one row per set.
            ReportOutput.WriteLine(RowTekst("Thrust Number Nt", AllData(1350, 1), AllData(1351, 1), AllData(1352, 1), AllData(1353, 1), AllData(1354, 1), AllData(1355, 1), AllData(1356, 1), AllData(1357, 1)))
            ' This loop runs from gas flow Fl through C2/T. Row 6 for set 8 reads 876.
            For i = 6 To 14
                ReportOutput.WriteLine(RowTekst(ADtopic(i), AllData(751 + i, 1), AllData(768 + i, 1), AllData(785 + i, 1), AllData(802 + i, 1), AllData(819 + i, 1), AllData(836 + i, 1), AllData(853 + i, 1), AllData(870 + i, 1)))
            Next i
            ReportOutput.WriteLine(EndTable)

            ReportOutput.WriteLine("&nbsp;")
            ReportOutput.WriteLine($"<br>")
            ReportOutput.WriteLine("</body>")
            ReportOutput.WriteLine("</html>")

            ' Close the stream.
            ReportOutput.Dispose()

        Catch ex As Exception
            ' On any failure the viewer file index moves on, wrapping from 99 back to 1, so the
            ' next viewer report uses another path from PathFileHTMLreportInViewer. Layout is
            ' resumed and the method returns without pointing the viewer at anything.
            If ReportFileNrBeingDisplayed >= 99 Then ReportFileNrBeingDisplayed = 1 Else ReportFileNrBeingDisplayed += 1
            AppMain.ReportView.ResumeLayout(True)
            ' Reset runs again on the failure path, matching the call made before the Try.
            Reset()
            ' Exit Sub skips the navigation block and the final ResumeLayout, which has already
            ' been called just above.
            Exit Sub
        End Try

        If SendFile = False Then
            ' The Uri constructor needs an absolute file path here. This line sits outside both
            ' Try blocks, so a relative name would raise to the caller.
            Dim ReportUriAddress As Uri = New Uri(ReportFileName)
            ' Only viewer reports reach this block. A sent report goes straight to the final
            ' ResumeLayout with no navigation.
            Try
                ' Reload is called before Source changes only after startup, with a successful
                ' launch and the report tab selected. Otherwise only Source is set.
                If Not Starting And SuccessfulLaunch And AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
                    AppMain.ReportView.Reload()
                    AppMain.ReportView.Source = ReportUriAddress
                Else
                    AppMain.ReportView.Source = ReportUriAddress
                End If
            Catch ex As Exception
                ' If navigation fails, the index advances and Source is set once more. A second
                ' failure here is not caught in this method.
                If ReportFileNrBeingDisplayed >= 99 Then ReportFileNrBeingDisplayed = 1 Else ReportFileNrBeingDisplayed += 1
                AppMain.ReportView.Source = ReportUriAddress
            End Try
        End If
        ' This matches the SuspendLayout at the start for the normal path.
        AppMain.ReportView.ResumeLayout(True)
    End Sub
End Module
