' Handles edits on the heat-transfer, impeller hub-ratio, power-number and impeller-note controls
' of the main form, plus the toolbar buttons that export the design as CSV. Each input control
' copies its text into the shared oldinputtekst on GotFocus. Its Leave handler puts the current
' text in newinputtekst and, only when the two differ (mostly compared after Trim), writes the
' value into AllData at a fixed row for the active design DsgnActive through the Invoer helpers.
' Where the value feeds heat transfer, CalcHeatTransfer runs before the results are refreshed by
' CalculateAndLVupdateNoDrawing, CalculateAndLVupdate or FillFormsFromAllData. Because one
' oldinputtekst serves every control, the check relies on GotFocus firing before Leave for the
' same control.
Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when the text differs from the snapshot taken on GotFocus, so tabbing through
    ''' without editing triggers no recalculation; this path refreshes results without calling
    ''' CalcHeatTransfer.
    ''' </summary>
    Private Sub CbTubeHTResistance_leave(sender As Object, e As EventArgs) Handles CbTubeHTResistance.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Text containing "Default" anywhere, such as a "Default" list entry, stores the fixed
            ' string "5.0E-04" in row 199 directly, bypassing parsing and the 0 to 1 limit.
            If newinputtekst.Contains("Default") Then
                AllData(199, DsgnActive) = "5.0E-04"
            Else
                ' Any other text is parsed from the control into row 199 and held between 0 and 1.
                InvoerDoubleLimit(sender, 199, 0, 1)
            End If
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub CbTubeHTResistance_gotfocus(sender As Object, e As EventArgs) Handles CbTubeHTResistance.GotFocus
        ' Snapshot used by the Leave handler above to decide whether anything was edited.
        oldinputtekst = sender.Text
    End Sub

    Private Sub TB253wallhtfluidtemp_leave(sender As Object, e As EventArgs) Handles TB253wallhtfluidtemp.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Row 182 is written first and CalcHeatTransfer runs before the refresh, so the list
            ' view shows values computed with the new temperature.
            InvoerDouble(sender, 182)
            CalcHeatTransfer(DsgnActive)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TB253wallhtfluidtemp_gotfocus(sender As Object, e As EventArgs) Handles TB253wallhtfluidtemp.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TB258bottomhtfluidtemp_leave(sender As Object, e As EventArgs) Handles TB258bottomhtfluidtemp.Leave
        newinputtekst = sender.Text
        ' Compared without Trim, so a change only in leading or trailing spaces also counts as an
        ' edit and rewrites row 188.
        If newinputtekst <> oldinputtekst Then
            InvoerDouble(sender, 188)
            CalcHeatTransfer(DsgnActive)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TB258bottomhtfluidtemp_gotfocus(sender As Object, e As EventArgs) Handles TB258bottomhtfluidtemp.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TB269coilhtfluidtemp_leave(sender As Object, e As EventArgs) Handles TB269coilhtfluidtemp.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Coil fluid temperature goes to row 200, followed by the same recalculation order as
            ' the wall and bottom temperatures.
            InvoerDouble(sender, 200)
            CalcHeatTransfer(DsgnActive)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TB269coilhtfluidtemp_gotfocus(sender As Object, e As EventArgs) Handles TB269coilhtfluidtemp.GotFocus
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' One shared GotFocus snapshot for all controls whose Leave events go to the shared handlers
    ''' below.
    ''' </summary>
    Private Sub HeatTransferSystem_gotfocus(sender As Object, e As EventArgs) Handles CbWallJacketType.GotFocus, CbBottomJacketType.GotFocus, CbInternalsType.GotFocus, CbWallConductivityk.GotFocus,
            CbBottomConductivityk.GotFocus, CbTubeConductivityk.GotFocus, CbWallFoulingRes.GotFocus, CbBottomFoulingRes.GotFocus,
            CbTubeFoulingRes.GotFocus, CbWallHTresistance.GotFocus, CbBottomHTresistance.GotFocus, TB249wallareajacketed.GotFocus,
            TB254bottomjacketed.GotFocus, TB259tubediameter.GotFocus, TB260tubewallthickness.GotFocus, TB261tubeshorizontal.GotFocus,
            TB262idinnerloop.GotFocus, TB263idouterloop.GotFocus, TB264tubesvertical.GotFocus, TB265tubeslowest.GotFocus,
            TB266tubeshighest.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub JacketAndInternalsType_leave(sender As Object, e As EventArgs) Handles CbWallJacketType.Leave, CbBottomJacketType.Leave, CbInternalsType.Leave
        Dim row As Integer
        ' The AllData row is picked from the control's Name; if no case matches, row keeps its
        ' Integer default of 0.
        Select Case sender.Name
            Case "CbWallJacketType" : row = 1706
            Case "CbBottomJacketType" : row = 1707
            Case "CbInternalsType" : row = 1708
        End Select
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' The refill captions the jacket width as pipe diameter when the description contains "PIPE".
            InvoerString(sender, row)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    ''' <summary>
    ''' The conductivity and fouling items read "value (label)"; as for CB024heatconductivity the
    ''' label is dropped before parsing, and a value of zero or below restores the earlier text.
    ''' </summary>
    Private Sub ConductivityAndFoulingRes_leave(sender As Object, e As EventArgs) Handles CbWallConductivityk.Leave, CbBottomConductivityk.Leave, CbTubeConductivityk.Leave,
            CbWallFoulingRes.Leave, CbBottomFoulingRes.Leave, CbTubeFoulingRes.Leave
        Dim row As Integer
        ' Conductivities go to rows 180, 186 and 198; fouling resistances to rows 1709, 1710 and
        ' 1711.
        Select Case sender.Name
            Case "CbWallConductivityk" : row = 180
            Case "CbBottomConductivityk" : row = 186
            Case "CbTubeConductivityk" : row = 198
            Case "CbWallFoulingRes" : row = 1709
            Case "CbBottomFoulingRes" : row = 1710
            Case "CbTubeFoulingRes" : row = 1711
        End Select
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Keeps the text before the first "(", so "16.3 (steel)" becomes "16.3 "; text without
            ' "(" comes back whole as element 0 of the Split.
            newinputtekst = Split(newinputtekst, "(")(0)
            ' On this path AllData is not written and no recalculation runs.
            If ConvertDbl(newinputtekst) <= 0 Then
                sender.text = oldinputtekst
            Else
                InvoerDouble(sender, row)
                CalcHeatTransfer(DsgnActive)
                CalculateAndLVupdateNoDrawing(DsgnActive)
            End If
        End If
    End Sub

    Private Sub JacketHTresistance_leave(sender As Object, e As EventArgs) Handles CbWallHTresistance.Leave, CbBottomHTresistance.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' The wall (181) and bottom (187) resistances are limited to 0 to 1, as the tube side.
            newinputtekst = Split(newinputtekst, "(")(0)
            ' The row is chosen by object identity: the wall box writes row 181, any other sender
            ' of this handler writes row 187.
            InvoerDoubleLimit(sender, If(sender Is CbWallHTresistance, 181, 187), 0, 1)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub AreaJacketed_leave(sender As Object, e As EventArgs) Handles TB249wallareajacketed.Leave, TB254bottomjacketed.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Percent of the wall (178) or bottom (184) area that is jacketed.
            InvoerDoubleSetLimit(sender, If(sender Is TB249wallareajacketed, 178, 184), 0, 100)
            CalcHeatTransfer(DsgnActive)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub HTinternals_leave(sender As Object, e As EventArgs) Handles TB259tubediameter.Leave, TB260tubewallthickness.Leave, TB261tubeshorizontal.Leave, TB262idinnerloop.Leave,
            TB263idouterloop.Leave, TB264tubesvertical.Leave, TB265tubeslowest.Leave, TB266tubeshighest.Leave
        Dim row As Integer
        Select Case sender.Name
            Case "TB259tubediameter" : row = 189
            Case "TB260tubewallthickness" : row = 190
            Case "TB261tubeshorizontal" : row = 191
            Case "TB262idinnerloop" : row = 192
            Case "TB263idouterloop" : row = 193
            Case "TB264tubesvertical" : row = 194
            Case "TB265tubeslowest" : row = 195
            Case "TB266tubeshighest" : row = 196
        End Select
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Tube geometry and tube counts go to rows 189 to 196.
            InvoerDouble(sender, row)
            CalcHeatTransfer(DsgnActive)
            ' The full update redraws the coils in the sketch.
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub

    ''' <summary>
    ''' Bound to Leave despite its name. The tube resistance box is always re-enabled here; choosing
    ''' "Calculate" only gives it the disabled colours.
    ''' </summary>
    Private Sub CbCalcTubeHTresistance_LostFocus(sender As Object, e As EventArgs) Handles CbCalcTubeHTresistance.Leave
        AppMain.CbTubeHTResistance.Enabled = True
        If sender.text = "Calculate" Then
            AppMain.CbTubeHTResistance.BackColor = SyvivelTBdisabledColor
            AppMain.CbTubeHTResistance.ForeColor = SyvivelTBtextDisabledColor
        Else
            AppMain.CbTubeHTResistance.BackColor = SyvivelTBbackColor
            AppMain.CbTubeHTResistance.ForeColor = SyvivelTBtextEnabledColor
        End If

        newinputtekst = sender.text
        ' Row 1712 is set on every Leave while "Calculate" is shown, but the recalculation below
        ' runs only when the choice changed since GotFocus.
        If sender.text = "Calculate" Then
            AllData(1712, DsgnActive) = True
            If newinputtekst <> oldinputtekst Then
                ' CalcTubeHTRes returns a Boolean; only when it returns True are the bend rows
                ' 1679 and 1678 updated.
                If CalcTubeHTRes(DsgnActive) Then
                    AllData(1679, DsgnActive) = True    'Bend is used in design
                    AllData(1678, DsgnActive) = False   'Bend is not a spare
                End If
                ' The inside-tube film resistance is computed before CalcHeatTransfer, and
                ' FillFormsFromAllData then refreshes every form control from AllData rather than
                ' only the list view.
                CalcHTRfilmResistanceInsideTube(DsgnActive)
                CalcHeatTransfer(DsgnActive)
                FillFormsFromAllData(DsgnActive)
            End If
        Else
            ' Any other choice clears the flag and passes the tube box to ObjectEnable with both
            ' arguments False; this path does not recalculate.
            AllData(1712, DsgnActive) = False
            ObjectEnable(AppMain.CbTubeHTResistance, False, False)
        End If
    End Sub
    Private Sub CbCalcTubeHTresistance_gotFocus(sender As Object, e As EventArgs) Handles CbCalcTubeHTresistance.GotFocus
        ' Applies the same colouring as the Leave handler, so the tube box already matches the
        ' current choice while focus is in the dropdown.
        AppMain.CbTubeHTResistance.Enabled = True
        If sender.text = "Calculate" Then
            AppMain.CbTubeHTResistance.BackColor = SyvivelTBdisabledColor
            AppMain.CbTubeHTResistance.ForeColor = SyvivelTBtextDisabledColor
        Else
            AppMain.CbTubeHTResistance.BackColor = SyvivelTBbackColor
            AppMain.CbTubeHTResistance.ForeColor = SyvivelTBtextEnabledColor
        End If
        oldinputtekst = sender.Text
    End Sub
    Private Sub RbTempViscStandard_clicked(sender As Object, e As EventArgs) Handles RbTempViscStandard.Click
        ' Row 1742 holds the Boolean as text ("True" or "False"). It is written only when the
        ' stored setting differs from the button state, so clicking the already-selected button
        ' does nothing.
        If ViscTemperatureEffectStandard(DsgnActive) <> sender.checked Then
            AllData(1742, DsgnActive) = CStr(sender.checked)
            CalcHeatTransfer(DsgnActive)
            FillFormsFromAllData(DsgnActive)
            ' The report file is rewritten only while the report tab is showing, which avoids file
            ' writes for an unseen report.
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
                WriteReportFile(DsgnActive)
            End If
        End If
    End Sub
    Private Sub RbTempViscCustom_clicked(sender As Object, e As EventArgs) Handles RbTempViscCustom.Click
        ' The Custom button stores the inverse. Example: the stored setting is standard (True) and
        ' Custom gets checked (True); the two are equal, so "False" is written to row 1742.
        If ViscTemperatureEffectStandard(DsgnActive) = sender.checked Then
            AllData(1742, DsgnActive) = CStr(Not sender.checked)
            CalcHeatTransfer(DsgnActive)
            FillFormsFromAllData(DsgnActive)
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
                WriteReportFile(DsgnActive)
            End If
        End If
    End Sub

    Private Sub TsSaveCSV_Click(sender As Object, e As EventArgs) Handles TsSaveCSV.Click
        ' Moving focus away raises Leave on any control still being edited, so its pending value
        ' reaches AllData before the file is written.
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        KMFileSaveCSVfileAs()
        If AppMain.AutoScroll Then AppMain.AutoScrollPosition = New Point(0, 0)
    End Sub
    Private Sub TsCSVfileToExcel_Click(sender As Object, e As EventArgs) Handles TsCSVfileToExcel.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        ' The /r switch opens the workbook read-only in Excel. The quotes keep a temporary path
        ' with spaces as one argument.
        Dim commandexcel As String = "cmd.exe /C start excel /r """ & PathFileTemporaryCSVfile & """"
        ' All results are recalculated before the temporary CSV is written, so the file reflects
        ' the current inputs.
        CalculateAll(DsgnActive)
        SaveCSVfile(PathFileTemporaryCSVfile, DsgnActive)
        AppMain.Cursor = Cursors.WaitCursor
        ' Shell hides the cmd.exe window and waits at most 2000 ms for it; start returns as soon
        ' as Excel is launched, and the wait cursor shows in the meantime.
        Shell(commandexcel, AppWinStyle.Hide, True, 2000)
        AppMain.Cursor = Cursors.Default
    End Sub
    Private Sub TsCSVfileToCalc_Click(sender As Object, e As EventArgs) Handles TsCSVfileToCalc.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        ' Uses the fixed LibreOffice install path with --view. The whole command is wrapped in an
        ' extra pair of quotes because cmd /C strips the outer ones when the command starts with a
        ' quoted path.
        Dim ODFcalcquery As String = "cmd.exe /C """"C:\Program Files\LibreOffice\program\scalc.exe"" --view """ & PathFileTemporaryCSVfile & """"""
        CalculateAll(DsgnActive)
        SaveCSVfile(PathFileTemporaryCSVfile, DsgnActive)
        AppMain.Cursor = Cursors.WaitCursor
        Shell(ODFcalcquery, AppWinStyle.Hide, True, 2000)
        AppMain.Cursor = Cursors.Default
    End Sub
    Private Sub TbWDhub1_leave(sender As Object, e As EventArgs) Handles TbWDhub1.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' When the 5 to 8 impeller set is selected, the row shifts by 4. Hub 1 then writes row
            ' 1747 instead of 1743.
            Dim is58impellers As Boolean = AppMain.RbImpellers58.Checked
            Dim ii As Integer = 0
            If is58impellers Then ii = 4
            ' The hub ratio is held between 0.01 and 1.
            InvoerDoubleLimit(sender, 1743 + ii, 0.01, 1)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TbWDhub1_GotFocus(sender As Object, e As EventArgs) Handles TbWDhub1.GotFocus
        oldinputtekst = sender.text
    End Sub
    Private Sub TbWDhub2_leave(sender As Object, e As EventArgs) Handles TbWDhub2.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            Dim is58impellers As Boolean = AppMain.RbImpellers58.Checked
            Dim ii As Integer = 0
            If is58impellers Then ii = 4
            ' Hub 2 writes row 1744, or 1748 with the 5 to 8 set.
            InvoerDoubleLimit(sender, 1744 + ii, 0.01, 1)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TbWDhub2_GotFocus(sender As Object, e As EventArgs) Handles TbWDhub2.GotFocus
        oldinputtekst = sender.text
    End Sub
    Private Sub TbWDhub3_leave(sender As Object, e As EventArgs) Handles TbWDhub3.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            Dim is58impellers As Boolean = AppMain.RbImpellers58.Checked
            Dim ii As Integer = 0
            If is58impellers Then ii = 4
            ' Hub 3 writes row 1745, or 1749 with the 5 to 8 set.
            InvoerDoubleLimit(sender, 1745 + ii, 0.01, 1)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TbWDhub3_GotFocus(sender As Object, e As EventArgs) Handles TbWDhub3.GotFocus
        oldinputtekst = sender.text
    End Sub
    Private Sub TbWDhub4_leave(sender As Object, e As EventArgs) Handles TbWDhub4.Leave
        newinputtekst = sender.Text()
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            Dim is58impellers As Boolean = AppMain.RbImpellers58.Checked
            Dim ii As Integer = 0
            If is58impellers Then ii = 4
            ' Hub 4 writes row 1746, or 1750 with the 5 to 8 set.
            InvoerDoubleLimit(sender, 1746 + ii, 0.01, 1)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TbWDhub4_GotFocus(sender As Object, e As EventArgs) Handles TbWDhub4.GotFocus
        oldinputtekst = sender.text
    End Sub

    Private Sub TbTurbPo1_Leave(sender As Object, e As EventArgs) Handles TbPoTurb1.Leave
        newinputtekst = sender.Text()
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            Dim is58impellers As Boolean = AppMain.RbImpellers58.Checked
            Dim ii As Integer = 0
            If is58impellers Then ii = 4
            ' Zero or below restores the base power number for that impeller as text instead of
            ' parsing the input. The parse path's limit of 0 to 20 therefore never receives a
            ' non-positive entry.
            If ConvertDbl(newinputtekst) <= 0 Then
                ' Example with the 5 to 8 set: ii is 4, so row 1771 is filled from ImpBasePo(4).
                AllData(1767 + ii, DsgnActive) = CStr(ImpBasePo(0 + ii, DsgnActive))
            Else
                InvoerDoubleLimit(sender, 1767 + ii, 0, 20)
            End If
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TbTurbPo1_GotFocus(sender As Object, e As EventArgs) Handles TbPoTurb1.GotFocus
        oldinputtekst = sender.text
    End Sub
    Private Sub TbTurbPo2_Leave(sender As Object, e As EventArgs) Handles TbPoTurb2.Leave
        newinputtekst = sender.Text()
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            Dim is58impellers As Boolean = AppMain.RbImpellers58.Checked
            Dim ii As Integer = 0
            If is58impellers Then ii = 4
            If ConvertDbl(newinputtekst) <= 0 Then
                ' Impeller 2 falls back to ImpBasePo(1 + ii) and writes row 1768, or 1772 with the
                ' 5 to 8 set.
                AllData(1768 + ii, DsgnActive) = CStr(ImpBasePo(1 + ii, DsgnActive))
            Else
                InvoerDoubleLimit(sender, 1768 + ii, 0, 20)
            End If
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TbTurbPo2_GotFocus(sender As Object, e As EventArgs) Handles TbPoTurb2.GotFocus
        oldinputtekst = sender.text
    End Sub
    Private Sub TbTurbPo3_Leave(sender As Object, e As EventArgs) Handles TbPoTurb3.Leave
        newinputtekst = sender.Text()
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            Dim is58impellers As Boolean = AppMain.RbImpellers58.Checked
            Dim ii As Integer = 0
            If is58impellers Then ii = 4
            If ConvertDbl(newinputtekst) <= 0 Then
                ' Impeller 3 falls back to ImpBasePo(2 + ii) and writes row 1769, or 1773 with the
                ' 5 to 8 set.
                AllData(1769 + ii, DsgnActive) = CStr(ImpBasePo(2 + ii, DsgnActive))
            Else
                InvoerDoubleLimit(sender, 1769 + ii, 0, 20)
            End If
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TbTurbPo3_GotFocus(sender As Object, e As EventArgs) Handles TbPoTurb3.GotFocus
        oldinputtekst = sender.text
    End Sub
    Private Sub TbTurbPo4_Leave(sender As Object, e As EventArgs) Handles TbPoTurb4.Leave
        newinputtekst = sender.Text()
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            Dim is58impellers As Boolean = AppMain.RbImpellers58.Checked
            Dim ii As Integer = 0
            If is58impellers Then ii = 4
            If ConvertDbl(newinputtekst) <= 0 Then
                ' Impeller 4 falls back to ImpBasePo(3 + ii) and writes row 1770, or 1774 with the
                ' 5 to 8 set.
                AllData(1770 + ii, DsgnActive) = CStr(ImpBasePo(3 + ii, DsgnActive))
            Else
                InvoerDoubleLimit(sender, 1770 + ii, 0, 20)
            End If
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TbTurbPo4_GotFocus(sender As Object, e As EventArgs) Handles TbPoTurb4.GotFocus
        oldinputtekst = sender.text
    End Sub
    Private Sub PbSmallDrawing_clicked(sender As Object, e As EventArgs) Handles PbSmallDrawing.Click
        ' Taking focus first raises Leave on any edited input, so its value is stored before the
        ' sketch is drawn.
        PbSmallDrawing.Focus()
        DrawTankSketch(DsgnActive, 0)
    End Sub
    Private Sub TbImpellerNote1_leave(sender As Object, e As EventArgs) Handles TbImpellerNote1.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' With the 1 to 4 set selected, note 1 goes to row 285; otherwise it goes to row 728.
            If AppMain.RBimpellers14.Checked Then
                InvoerString(sender, 285)
            Else
                InvoerString(sender, 728)
            End If
            ' Notes are plain text and trigger no recalculation, only a report rewrite when the
            ' report tab is showing.
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
                WriteReportFile(DsgnActive)
            End If
        End If
    End Sub
    Private Sub TbImpellerNote1_gotfocus(sender As Object, e As EventArgs) Handles TbImpellerNote1.GotFocus
        oldinputtekst = sender.Text
        ' Any open preview panels are closed when the user starts editing a note.
        CloseAllPreviewPanels()
    End Sub
    Private Sub TbImpellerNote2_leave(sender As Object, e As EventArgs) Handles TbImpellerNote2.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            If AppMain.RBimpellers14.Checked Then
                ' Note 2 uses row 286 for the 1 to 4 set and row 729 otherwise.
                InvoerString(sender, 286)
            Else
                InvoerString(sender, 729)
            End If
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
                WriteReportFile(DsgnActive)
            End If
        End If
    End Sub
    Private Sub TbImpellerNote2_gotfocus(sender As Object, e As EventArgs) Handles TbImpellerNote2.GotFocus
        oldinputtekst = sender.Text
        CloseAllPreviewPanels()
    End Sub

End Class
