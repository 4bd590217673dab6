' Handles the form's menu and toolbar clicks for spreadsheet export, display units and decimal
' separators, and the Leave and GotFocus events of the particle-size input boxes. Each menu
' handler first moves focus to TabControlProcess and closes preview panels, then changes state,
' then refreshes the forms, the design list or the report for the active design DsgnActive. The
' input boxes share the fields oldinputtekst and newinputtekst: GotFocus records a box's text, and
' Leave compares the trimmed text against it. Only a changed value is passed on, with a numbered
' AllData slot index, to an input routine, followed by a redisplay and a recalculation without
' drawing. Three options are kept as the presence or absence of a marker file rather than as a
' stored value.
Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

#Region "events"

#Region "File"

    ''' <summary>
    ''' Moving focus to TabControlProcess raises Leave on whichever input box had focus, so an edit
    ''' still in progress is processed before the design list is exported. SendToSpreadsheet is set
    ''' True only around the export call and is cleared right after it, so the flag is visible to
    ''' code run during the export.
    ''' </summary>
    Private Sub SendDLCalc2_Click(sender As System.Object, e As System.EventArgs) Handles SendDLCalc2.Click
        SendToSpreadsheet = True
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        SendDesignListToCalc()
        SendToSpreadsheet = False
        'Depending on current reportview, to show result
        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive) 'report

    End Sub

    ''' <summary>
    ''' Follows the same steps as the design list export, but sends the comparison to Excel. The
    ''' report is rewritten only when the report tab is the one selected.
    ''' </summary>
    Private Sub ComparisonExcel_Click(sender As System.Object, e As System.EventArgs) Handles ComparisonExcel.Click
        SendToSpreadsheet = True
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        SendComparisonToExcel()
        SendToSpreadsheet = False
        'Depending on current reportview, to show result when sending to Excel
        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive) 'report
    End Sub

    ''' <summary>
    ''' Mirrors the Excel comparison handler step for step; only the send routine differs.
    ''' </summary>
    Private Sub ComparisonCalc_Click(sender As System.Object, e As System.EventArgs) Handles ComparisonCalc.Click
        SendToSpreadsheet = True
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        SendComparisonToCalc()
        SendToSpreadsheet = False
        'Depending on current reportview, to show result
        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive) 'report
    End Sub

#End Region

#Region "Tools"


    Private Sub TsSpeedDLinRPM_Click(sender As System.Object, e As System.EventArgs) Handles TsSpeedDLinRPM.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        ' The check state is flipped here by hand, so checked becomes unchecked and unchecked
        ' becomes checked, before the captions below read it.
        If Not TsSpeedDLinRPM.Checked Then TsSpeedDLinRPM.Checked = True Else TsSpeedDLinRPM.Checked = False

        'Change impeller speed toolstrip
        If MetricUnits And Not AppMain.TsSpeedDLinRPM.Checked Then
            ' Rev/s captions are used only when metric units are on and the item is unchecked.
            ' Every other case, including US units with either check state, falls to the RPM
            ' branch. For example, MetricUnits False with the item unchecked still gives "RPM".
            AppMain.LBcaptionGMB.Text = "Nⱼₛ GMB (rev/s)"
            AppMain.LbCaptionCFM.Text = "Nⱼₛ CFM (rev/s)"
            AppMain.LBcaptionZwietering.Text = "Nⱼₛ Zwietering (rev/s)"

            ' Column 9 of the design list carries the speed unit header. The tool strip speed box
            ' is filled from TB062revspeed1 here, but from CbRPMspeed1 in the RPM branch, so each
            ' unit shows the value held in its own box.
            AppMain.LVdesignlist.Columns(9).Text = "rev/s"
            AppMain.TsDrive1SpeedLabel.Text = "rev/s:"
            AppMain.TsDrive1Speed.Text = AppMain.TB062revspeed1.Text
        Else
            AppMain.LBcaptionGMB.Text = "Nⱼₛ GMB (RPM)"
            AppMain.LbCaptionCFM.Text = "Nⱼₛ CFM (RPM)"
            AppMain.LBcaptionZwietering.Text = "Nⱼₛ Zwietering (RPM)"

            ' RPM header for the same column 9, so the list header always matches the tool strip
            ' label.
            AppMain.LVdesignlist.Columns(9).Text = "RPM"
            AppMain.TsDrive1SpeedLabel.Text = "RPM:"
            AppMain.TsDrive1Speed.Text = AppMain.CbRPMspeed1.Text
        End If

        ' The list is recalculated without redrawing the tank, because only speed units and
        ' captions changed. Every row is refilled, since each shows its speed in the new unit.
        CalculateAndLVupdateNoDrawing(DsgnActive)
        FillLVdesignList()
    End Sub


    ''' <summary>
    ''' Turning micron on forces TsParticleDmm off, so these two handlers never leave both items
    ''' checked. Clicking an item that is already checked only unchecks it, which leaves both off.
    ''' </summary>
    Private Sub TsParticleMicron_Click(sender As System.Object, e As System.EventArgs) Handles TsParticleDmicron.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        If Not TsParticleDmicron.Checked Then
            TsParticleDmicron.Checked = True
            TsParticleDmm.Checked = False
        Else
            TsParticleDmicron.Checked = False
        End If

        ' Captions are set before FillFormsFromAllData, so the refilled boxes appear under the new
        ' unit labels.
        SetParticleCaptions()
        FillFormsFromAllData(DsgnActive)
        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive) 'report

    End Sub

    ''' <summary>
    ''' Mirror image of the micron handler: checking mm clears micron, and unchecking mm leaves both
    ''' items off.
    ''' </summary>
    Private Sub TsParticleDmm_Click(sender As System.Object, e As System.EventArgs) Handles TsParticleDmm.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        If Not TsParticleDmm.Checked Then
            TsParticleDmm.Checked = True
            TsParticleDmicron.Checked = False
        Else
            TsParticleDmm.Checked = False
        End If

        SetParticleCaptions()
        FillFormsFromAllData(DsgnActive)
        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive) 'report

    End Sub


    ''' <summary>
    ''' After flipping the bar option, all captions are rebuilt through whichever of the metric or
    ''' US routines matches MetricUnits. Every form is then refilled from AllData.
    ''' </summary>
    Private Sub TsPressureBar_Click(sender As System.Object, e As System.EventArgs) Handles TsPressureBar.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        If Not TsPressureBar.Checked Then TsPressureBar.Checked = True Else TsPressureBar.Checked = False

        If MetricUnits Then SetCaptionUnitsMetric() Else SetCaptionUnitsUSA()
        FillFormsFromAllData(DsgnActive)
        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive) 'report
    End Sub

    ''' <summary>
    ''' The choice survives as a marker file: the file is present when the comma is the decimal
    ''' separator in the GUI, and absent when it is not. File.Create returns an open stream, which
    ''' is disposed at once so the file is not held open. Any IO error is caught and dropped, so the
    ''' check state and the refill below go ahead even if the file could not be created or deleted.
    ''' </summary>
    Private Sub TsCommaGUI_Click(sender As System.Object, e As System.EventArgs) Handles TsCommaGUI.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        If Not TsCommaGUI.Checked Then TsCommaGUI.Checked = True Else TsCommaGUI.Checked = False
        Try
            If AppMain.TsCommaGUI.Checked Then 'Changes comma to decimal separator in GUI
                If Not IO.File.Exists(PathGUICommaAsDecSeparator) Then IO.File.Create(PathGUICommaAsDecSeparator).Dispose()
            Else
                'The file exists so it should be deleted.
                If IO.File.Exists(PathGUICommaAsDecSeparator) Then IO.File.Delete(PathGUICommaAsDecSeparator)
            End If
        Catch ex As Exception

        End Try

        ' Both the forms and the design list are refilled, so every displayed number is
        ' reformatted with the chosen separator.
        FillFormsFromAllData(DsgnActive)
        FillLVdesignList()
    End Sub

    ''' <summary>
    ''' Uses the same marker-file pattern as the GUI option, but with PathReportCommaAsDecSeparator
    ''' for the report. Only the report is affected, so no form or list is refilled.
    ''' </summary>
    Private Sub TsComma_Click(sender As System.Object, e As System.EventArgs) Handles TsComma.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        If Not TsComma.Checked Then TsComma.Checked = True Else TsComma.Checked = False
        Try
            If AppMain.TsComma.Checked Then 'Changes comma to decimal separator in report
                If Not IO.File.Exists(PathReportCommaAsDecSeparator) Then IO.File.Create(PathReportCommaAsDecSeparator).Dispose()
            Else
                If IO.File.Exists(PathReportCommaAsDecSeparator) Then IO.File.Delete(PathReportCommaAsDecSeparator)
            End If
        Catch ex As Exception

        End Try

        ' The report is regenerated and ReportView repainted only when the report tab is selected.
        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
            WriteReportFile(DsgnActive) 'report
            AppMain.ReportView.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Only the sketch depends on this option, so nothing is recalculated. The redraw is skipped
    ''' when DrawingVisible returns False.
    ''' </summary>
    Private Sub TsDrawFloor_Click(sender As System.Object, e As System.EventArgs) Handles TsDrawFloor.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        If Not TsDrawFloor.Checked Then TsDrawFloor.Checked = True Else TsDrawFloor.Checked = False
        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0) 'draw
    End Sub


    ''' <summary>
    ''' Here the marker file records the off state, which is the reverse of the comma options: the
    ''' file exists when the item is unchecked. Nothing is recalculated or refilled, because the
    ''' option only changes how entries are read.
    ''' </summary>
    Private Sub TsAutoDetect_Click(sender As System.Object, e As System.EventArgs) Handles TsAutoDetect.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        If Not TsAutoDetect.Checked Then TsAutoDetect.Checked = True Else TsAutoDetect.Checked = False
        'below turns on or off the automatic detection of decimal separator in data entry fields
        'if off it reads the fields as it is and converts the separator to the current culture's separator
        ' which is linked to the regional setting of Windows (set up in control panel)
        ' the assumption is that the decimal separator is underneath the backspace key
        Try
            If Not AppMain.TsAutoDetect.Checked Then 'Changes to reading as it is, no auto detection of decimal separator
                If Not IO.File.Exists(PathAutoDetectDecimalSeparatorOff) Then IO.File.Create(PathAutoDetectDecimalSeparatorOff).Dispose()
            Else
                If IO.File.Exists(PathAutoDetectDecimalSeparatorOff) Then IO.File.Delete(PathAutoDetectDecimalSeparatorOff)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "UpdateDesignList"


    ''' <summary>
    ''' Leave compares the box's text with what GotFocus stored in oldinputtekst. The comparison is
    ''' made after Trim, so adding spaces alone, such as "5" to " 5 ", does not count as a change,
    ''' while "5" to "5.0" does. Changed text goes to ProcessParticleSizeInput with slot 97; the
    ''' eleven psd boxes use slots 97 to 107 in order.
    ''' </summary>
    Private Sub TB028psd01_leave(sender As System.Object, e As System.EventArgs) Handles CB028psd01.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then ProcessParticleSizeInput(sender, 97)
    End Sub

    ''' <summary>
    ''' Must run before the matching Leave. Because oldinputtekst is one field shared by every box,
    ''' it is overwritten each time any box gains focus.
    ''' </summary>
    Private Sub TB028psd01_gotfocus(sender As System.Object, e As System.EventArgs) Handles CB028psd01.GotFocus
        oldinputtekst = sender.Text
    End Sub


    ''' <summary>
    ''' Second size box, slot 98, following the same trimmed comparison.
    ''' </summary>
    Private Sub TB029psd02_leave(sender As System.Object, e As System.EventArgs) Handles CB029psd02.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then ProcessParticleSizeInput(sender, 98)
    End Sub

    Private Sub TB029psd02_gotfocus(sender As System.Object, e As System.EventArgs) Handles CB029psd02.GotFocus
        oldinputtekst = sender.Text
    End Sub


    Private Sub TB030psd03_leave(sender As System.Object, e As System.EventArgs) Handles CB030psd03.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then ProcessParticleSizeInput(sender, 99)
    End Sub

    Private Sub TB030psd03_gotfocus(sender As System.Object, e As System.EventArgs) Handles CB030psd03.GotFocus
        oldinputtekst = sender.Text
    End Sub


    Private Sub TB031psd04_leave(sender As System.Object, e As System.EventArgs) Handles CB031psd04.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then ProcessParticleSizeInput(sender, 100)
    End Sub

    Private Sub TB031psd04_gotfocus(sender As System.Object, e As System.EventArgs) Handles CB031psd04.GotFocus
        oldinputtekst = sender.Text
    End Sub


    Private Sub TB032psd05_leave(sender As System.Object, e As System.EventArgs) Handles CB032psd05.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then ProcessParticleSizeInput(sender, 101)
    End Sub

    Private Sub TB032psd05_gotfocus(sender As System.Object, e As System.EventArgs) Handles CB032psd05.GotFocus
        oldinputtekst = sender.Text
    End Sub


    Private Sub TB033psd06_leave(sender As System.Object, e As System.EventArgs) Handles CB033psd06.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then ProcessParticleSizeInput(sender, 102)
    End Sub

    Private Sub TB033psd06_gotfocus(sender As System.Object, e As System.EventArgs) Handles CB033psd06.GotFocus
        oldinputtekst = sender.Text
    End Sub


    ''' <summary>
    ''' Seventh size box, slot 103.
    ''' </summary>
    Private Sub TB034psd07_leave(sender As System.Object, e As System.EventArgs) Handles CB034psd07.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then ProcessParticleSizeInput(sender, 103)
    End Sub

    Private Sub TB034psd07_gotfocus(sender As System.Object, e As System.EventArgs) Handles CB034psd07.GotFocus
        oldinputtekst = sender.Text
    End Sub


    Private Sub TB035psd08_leave(sender As System.Object, e As System.EventArgs) Handles CB035psd08.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then ProcessParticleSizeInput(sender, 104)
    End Sub

    Private Sub TB035psd08_gotfocus(sender As System.Object, e As System.EventArgs) Handles CB035psd08.GotFocus
        oldinputtekst = sender.Text
    End Sub


    Private Sub TB036psd09_leave(sender As System.Object, e As System.EventArgs) Handles CB036psd09.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then ProcessParticleSizeInput(sender, 105)
    End Sub

    Private Sub TB036psd09_gotfocus(sender As System.Object, e As System.EventArgs) Handles CB036psd09.GotFocus
        oldinputtekst = sender.Text
    End Sub


    Private Sub TB037psd10_leave(sender As System.Object, e As System.EventArgs) Handles CB037psd10.Leave
        newinputtekst = sender.Text
        ' Tenth size box, slot 106.
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then ProcessParticleSizeInput(sender, 106)
    End Sub

    Private Sub TB037psd10_gotfocus(sender As System.Object, e As System.EventArgs) Handles CB037psd10.GotFocus
        oldinputtekst = sender.Text
    End Sub


    Private Sub TB038psd11_leave(sender As System.Object, e As System.EventArgs) Handles CB038psd11.Leave
        newinputtekst = sender.Text
        ' Eleventh and last size box, slot 107, which is just below the first amount slot, 108.
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then ProcessParticleSizeInput(sender, 107)
    End Sub

    Private Sub TB038psd11_gotfocus(sender As System.Object, e As System.EventArgs) Handles CB038psd11.GotFocus
        oldinputtekst = sender.Text
    End Sub


    ''' <summary>
    ''' Amount boxes take a different path from the size boxes. The value goes through InvoerDouble,
    ''' and then the particle size display and the calculation are refreshed here. TB039 to TB044
    ''' use slots 108 to 113 in order, although two of them carry amount04 in their names.
    ''' </summary>
    Private Sub TB039amount01_leave(sender As System.Object, e As System.EventArgs) Handles TB039amount01.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerDouble(sender, 108)
            ParticleSizeDisplay()
            CalculateAndLVupdateNoDrawing(DsgnActive)   'do not draw, because this is done in the RecalcAndDrawIfVisible wich makes the spreadsheet reload
        End If

    End Sub

    Private Sub TB039amount01_gotfocus(sender As System.Object, e As System.EventArgs) Handles TB039amount01.GotFocus
        oldinputtekst = sender.Text
    End Sub


    Private Sub TB040amount02_leave(sender As System.Object, e As System.EventArgs) Handles TB040amount02.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerDouble(sender, 109)
            ParticleSizeDisplay()
            CalculateAndLVupdateNoDrawing(DsgnActive)   'do not draw, because this is done in the RecalcAndDrawIfVisible wich makes the spreadsheet reload
        End If

    End Sub

    Private Sub TB040amount02_gotfocus(sender As System.Object, e As System.EventArgs) Handles TB040amount02.GotFocus
        oldinputtekst = sender.Text
    End Sub


    Private Sub TB041amount03_leave(sender As System.Object, e As System.EventArgs) Handles TB041amount03.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerDouble(sender, 110)
            ParticleSizeDisplay()
            CalculateAndLVupdateNoDrawing(DsgnActive)   'do not draw, because this is done in the RecalcAndDrawIfVisible wich makes the spreadsheet reload
        End If

    End Sub

    Private Sub TB041amount03_gotfocus(sender As System.Object, e As System.EventArgs) Handles TB041amount03.GotFocus
        oldinputtekst = sender.Text
    End Sub


    Private Sub TB042amount04_leave(sender As System.Object, e As System.EventArgs) Handles TB042amount04.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerDouble(sender, 111)
            ParticleSizeDisplay()
            CalculateAndLVupdateNoDrawing(DsgnActive)   'do not draw, because this is done in the RecalcAndDrawIfVisible wich makes the spreadsheet reload
        End If

    End Sub

    Private Sub TB042amount04_gotfocus(sender As System.Object, e As System.EventArgs) Handles TB042amount04.GotFocus
        oldinputtekst = sender.Text
    End Sub


    Private Sub TB043amount04_leave(sender As System.Object, e As System.EventArgs) Handles TB043amount04.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' TB043amount04 writes slot 112, one above TB042amount04's 111.
            InvoerDouble(sender, 112)
            ParticleSizeDisplay()
            CalculateAndLVupdateNoDrawing(DsgnActive)   'do not draw, because this is done in the RecalcAndDrawIfVisible wich makes the spreadsheet reload
        End If

    End Sub

    ''' <summary>
    ''' This one handler records the starting text for TB043 through TB048, so the Leave handlers of
    ''' all six compare against it.
    ''' </summary>
    Private Sub TB043amount04_gotfocus(sender As System.Object, e As System.EventArgs) Handles TB043amount04.GotFocus, TB044amount05.GotFocus, TB045amount06.GotFocus, TB046amount07.GotFocus, TB047amount08.GotFocus, TB048amount09.GotFocus
        oldinputtekst = sender.Text
    End Sub


    Private Sub TB044amount05_leave(sender As System.Object, e As System.EventArgs) Handles TB044amount05.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerDouble(sender, 113)
            ParticleSizeDisplay()
            CalculateAndLVupdateNoDrawing(DsgnActive)   'do not draw, because this is done in the RecalcAndDrawIfVisible wich makes the spreadsheet reload
        End If

    End Sub

    ''' <summary>
    ''' Amounts 06 to 09 are stored in 114 to 117, and the percent passing sieve 1 to 10 in 1599 to
    ''' 1608, 10 slots after its aperture size.
    ''' </summary>
    Private Sub AmountsAndPctPassed_leave(sender As System.Object, e As System.EventArgs) Handles TB045amount06.Leave, TB046amount07.Leave, TB047amount08.Leave, TB048amount09.Leave,
            TbSievePctPassed1.Leave, TbSievePctPassed2.Leave, TbSievePctPassed3.Leave, TbSievePctPassed4.Leave, TbSievePctPassed5.Leave,
            TbSievePctPassed6.Leave, TbSievePctPassed7.Leave, TbSievePctPassed8.Leave, TbSievePctPassed9.Leave, TbSievePctPassed10.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' The slot is a base plus NumberInName(sender): 1598 for the sieve percent boxes and
            ' 108 for the amounts. Matching the summary, this gives 1599 for TbSievePctPassed1 and
            ' 114 for amount06.
            If sender.Name.StartsWith("TbSievePctPassed") Then InvoerDouble(sender, 1598 + NumberInName(sender)) Else InvoerDouble(sender, 108 + NumberInName(sender))
            ParticleSizeDisplay()
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    ''' <summary>
    ''' Characteristic diameters D10 to D90 are stored in 1579 to 1587, sieve sizes 1 to 10 in 1589
    ''' to 1598.
    ''' </summary>
    Private Sub CharDAndSieveSizes_leave(sender As System.Object, e As System.EventArgs) Handles CbD10Value.Leave, CbD20Value.Leave, CbD30Value.Leave, CbD40Value.Leave, CbD50Value.Leave,
            CbD60Value.Leave, CbD70Value.Leave, CbD80Value.Leave, CbD90Value.Leave,
            CbSieveD1.Leave, CbSieveD2.Leave, CbSieveD3.Leave, CbSieveD4.Leave, CbSieveD5.Leave,
            CbSieveD6.Leave, CbSieveD7.Leave, CbSieveD8.Leave, CbSieveD9.Leave, CbSieveD10.Leave
        newinputtekst = sender.Text
        ' Returns early on unchanged trimmed text, so ProcessParticleSizeInput runs only after a
        ' real edit.
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub
        ' For the D boxes, the slot comes from the fourth character of the control name.
        ' "CbD10Value" gives Mid = "1", so Val is 1 and the slot is 1579; "CbD90Value" gives 9 and
        ' slot 1587. Renaming these controls would shift their slots. Sieve boxes use 1588 plus
        ' NumberInName instead.
        If sender.Name.StartsWith("CbSieveD") Then ProcessParticleSizeInput(sender, 1588 + NumberInName(sender)) Else ProcessParticleSizeInput(sender, 1578 + Val(Mid(sender.Name, 4, 1)))
    End Sub

    ''' <summary>
    ''' A single GotFocus handler serves all 29 boxes: the nine D values, ten sieve sizes and ten
    ''' percent-passed boxes.
    ''' </summary>
    Private Sub ParticleSizeBoxes_gotfocus(sender As System.Object, e As System.EventArgs) Handles CbD10Value.GotFocus, CbD20Value.GotFocus, CbD30Value.GotFocus, CbD40Value.GotFocus, CbD50Value.GotFocus,
            CbD60Value.GotFocus, CbD70Value.GotFocus, CbD80Value.GotFocus, CbD90Value.GotFocus,
            CbSieveD1.GotFocus, CbSieveD2.GotFocus, CbSieveD3.GotFocus, CbSieveD4.GotFocus, CbSieveD5.GotFocus,
            CbSieveD6.GotFocus, CbSieveD7.GotFocus, CbSieveD8.GotFocus, CbSieveD9.GotFocus, CbSieveD10.GotFocus,
            TbSievePctPassed1.GotFocus, TbSievePctPassed2.GotFocus, TbSievePctPassed3.GotFocus, TbSievePctPassed4.GotFocus, TbSievePctPassed5.GotFocus,
            TbSievePctPassed6.GotFocus, TbSievePctPassed7.GotFocus, TbSievePctPassed8.GotFocus, TbSievePctPassed9.GotFocus, TbSievePctPassed10.GotFocus
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' The slot is taken from the name's fourth character, as for the D value boxes. "CkD50" gives
    ''' "5", so the slot is 1567 + 5 = 1572. Checkbox visibility is updated before the display and
    ''' the calculation are refreshed.
    ''' </summary>
    Private Sub CkD10_Click(sender As System.Object, e As System.EventArgs) Handles CkD10.Click, CkD20.Click, CkD30.Click, CkD40.Click, CkD50.Click, CkD60.Click, CkD70.Click, CkD80.Click, CkD90.Click
        ' D10 to D90 are switched on in 1568 to 1576, 11 slots before their diameters.
        InvoerBoolean(sender, 1567 + Val(Mid(sender.Name, 4, 1)))
        VisibilityParticleFormCheckBoxes()
        ParticleSizeDisplay()
        CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub

    Private Sub RbParticleSizeMethod_Click(sender As System.Object, e As System.EventArgs) Handles RbSieve.Click, RbSizeRanges.Click, RbCharacteristicD.Click
        ' UndoMakeCopy runs before row 1609 is written, so any copy it takes still holds the
        ' previous method.
        UndoMakeCopy()
        ' Row 1609 holds the method: "SA" sieve analysis, "SR" size ranges, "CD" characteristic diameters.
        If sender Is AppMain.RbSieve Then AllData(1609, DsgnActive) = "SA"
        ' Each test compares the sender with one button. Since the sender is a single control,
        ' only one assignment takes effect per click.
        If sender Is AppMain.RbSizeRanges Then AllData(1609, DsgnActive) = "SR"
        If sender Is AppMain.RbCharacteristicD Then AllData(1609, DsgnActive) = "CD"
        ParticleSizeDisplay()
        ' As with the other particle inputs, the list is recalculated without redrawing the tank.
        CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub

#End Region

#End Region

End Class
