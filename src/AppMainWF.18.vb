' Handles focus and leave events for the vessel input boxes on the main form: head depth, wall and
' bottom thickness, process temperature and pressure, and liquid level. Each GotFocus handler
' stores the box text in oldinputtekst, and the matching Leave handler acts only when the trimmed
' new text differs from it. Rejected input puts the stored text back and exits before AllData is
' touched. Accepted values go into AllData for the active design DsgnActive, dependent values such
' as volumes are refreshed, and a CalculateAndLVupdate variant runs last.
Imports Microsoft.Web.WebView2.WinForms
Partial Public Class AppMainWF
    Inherits Form

    Private Sub TB014topheaddepth_leave(sender As Object, e As EventArgs) Handles TB014topheaddepth.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then

            newinputtekst = newinputtekst.ToUpper.Trim

            ' Zero or negative numbers are rejected unless the text holds "DEG", so an angle entry
            ' such as "30DEG" gets past this check to be handled below.
            If ConvertDbl(newinputtekst) <= 0.0 And Not newinputtekst.Contains("DEG") Then
                sender.Text = oldinputtekst
                Exit Sub
            End If

            ' Angle entry is only interpreted for vessels that are neither horizontal cylinders
            ' nor rectangular; for those styles the text falls through to InvoerDouble.
            If newinputtekst.Contains("DEG") And (Not VesselStyle(DsgnActive) = "Cylindrical - Horizontal" And Not VesselStyle(DsgnActive) = "Rectangular") Then
                ' Mid from the position of "DEG" takes the suffix, and Replace strips it to leave
                ' the number; for "30DEG" the suffix is "DEG", the remainder is "30" and
                ' headconeangle becomes 90 - 30 = 60.
                Dim anglestring As String = Mid(newinputtekst, InStr(newinputtekst, "DEG"))
                anglestring = newinputtekst.Replace(anglestring, "")
                Dim headconeangle As Double = 90.0 - ConvertDbl(anglestring)
                ' An angle only applies to a conical top head, and an entered angle of 90 or more
                ' gives headconeangle <= 0, which is rejected.
                If Not TopHeadStyle(DsgnActive) = "Conical" Or headconeangle <= 0.0 Then
                    sender.Text = oldinputtekst
                    Exit Sub
                End If

                'In AllData is topheaddepth een aparte constante; wij berekenen slechts de topheaddepth
                If headconeangle < 26.6 Then
                    AllData(59, DsgnActive) = VesselT(0, DsgnActive)
                ElseIf headconeangle > 89.5 Then
                    AllData(59, DsgnActive) = 0
                Else
                    ' Worked example: VesselT(0) = 2 and headconeangle = 60 give 0.5 * 2 / tan(60)
                    ' = 1 / 1.732 ≈ 0.577.
                    AllData(59, DsgnActive) = Math.Max(0.0, Math.Min(VesselT(0, DsgnActive), 0.5 * VesselT(0, DsgnActive) / Math.Tan(ConvertDbl(CStr(headconeangle)) * 3.141592653589793 / 180.0)))
                End If

            Else
                InvoerDouble(sender, 59)
            End If

            ' Runs only after the depth is in AllData(59): the head volume is stored in
            ' AllData(60) and shown, then the total volume and the full recalculation are
            ' refreshed.
            Dim TopheadVolume As Double = VolumeTop(DsgnActive)
            AllData(60, DsgnActive) = TopheadVolume
            AppMain.LB029headvolume2.Text = DecSepUI(StringFromDouble(TopheadVolume, 60))
            DisplayTotalVolume()
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub

    Private Sub TB014topheaddepth_gotfocus(sender As Object, e As EventArgs) Handles TB014topheaddepth.GotFocus
        'Advanced you can save getfocus value in oldinputtekst and later compare with losfocus and do somthing only if there is a change
        oldinputtekst = sender.Text
        ' Focusing this box also closes the bottom and head panels and hides the vessel style
        ' group.
        CloseVesselBottomAndHeadPanels(True)
        HideGrbVesselStyle()
    End Sub

    Private Sub TB016wallthickness_leave(sender As Object, e As EventArgs) Handles TB016wallthickness.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            If ConvertDbl(newinputtekst) < 0.0 Then
                sender.Text = oldinputtekst
                Exit Sub
            End If
            ' The value is stored in slot 63, limited to 0..10, and mirrored into slot 179.
            ' TbThrmWallThickness writes the same two slots, so both boxes edit one value.
            InvoerDoubleSetLimit(sender, 63, 0.0, 10.0)
            AllData(179, DsgnActive) = AllData(63, DsgnActive)
            CalculateAndLVupdateNoDrawing(DsgnActive)
            ' A stored zero is shown as an empty box.
            If AppMain.TB016wallthickness.Text = "0" Then
                AppMain.TB016wallthickness.Text = ""
            End If

        End If
    End Sub

    Private Sub TB016wallthickness_gotfocus(sender As Object, e As EventArgs) Handles TB016wallthickness.GotFocus
        'Advanced you can save getfocus value in oldinputtekst and later compare with losfocus and do somthing only if there is a change
        oldinputtekst = sender.Text
        CloseVesselBottomAndHeadPanels(True)
        HideGrbVesselStyle()
    End Sub
    Private Sub TbThrmWallThickness_leave(sender As Object, e As EventArgs) Handles TbThrmWallThickness.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            If ConvertDbl(newinputtekst) < 0.0 Then
                sender.Text = oldinputtekst
                Exit Sub
            End If
            ' Same handling as TB016wallthickness_leave, using this box as sender.
            InvoerDoubleSetLimit(sender, 63, 0.0, 10.0)
            AllData(179, DsgnActive) = AllData(63, DsgnActive)
            CalculateAndLVupdateNoDrawing(DsgnActive)
            If AppMain.TbThrmWallThickness.Text = "0" Then
                AppMain.TbThrmWallThickness.Text = ""
            End If

        End If
    End Sub

    Private Sub TbThrmWallThickness_gotfocus(sender As Object, e As EventArgs) Handles TbThrmWallThickness.GotFocus
        oldinputtekst = sender.Text
        CloseVesselBottomAndHeadPanels(True)
        HideGrbVesselStyle()
    End Sub


    Private Sub TB017bottomthickness_leave(sender As Object, e As EventArgs) Handles TB017bottomthickness.Leave
        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            If ConvertDbl(newinputtekst) < 0.0 Then
                sender.Text = oldinputtekst
                Exit Sub
            End If
            ' The bottom thickness goes into slot 64, limited to 0..10, and is mirrored into slot
            ' 185. TbThrmBottomThickness shares both slots.
            InvoerDoubleSetLimit(sender, 64, 0.0, 10.0)
            AllData(185, DsgnActive) = AllData(64, DsgnActive)
            CalculateAndLVupdateNoDrawing(DsgnActive)
            If AppMain.TB017bottomthickness.Text = "0" Then
                AppMain.TB017bottomthickness.Text = ""
            End If
        End If
    End Sub
    Private Sub TB017bottomthickness_gotfocus(sender As Object, e As EventArgs) Handles TB017bottomthickness.GotFocus
        'Advanced you can save getfocus value in oldinputtekst and later compare with losfocus and do somthing only if there is a change
        oldinputtekst = sender.Text
        CloseVesselBottomAndHeadPanels(True)
        HideGrbVesselStyle()
    End Sub
    Private Sub TbThrmBottomThickness_leave(sender As Object, e As EventArgs) Handles TbThrmBottomThickness.Leave
        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            If ConvertDbl(newinputtekst) < 0.0 Then
                sender.Text = oldinputtekst
                Exit Sub
            End If
            ' Same handling as TB017bottomthickness_leave, using this box as sender.
            InvoerDoubleSetLimit(sender, 64, 0.0, 10.0)
            AllData(185, DsgnActive) = AllData(64, DsgnActive)
            CalculateAndLVupdateNoDrawing(DsgnActive)
            If AppMain.TbThrmBottomThickness.Text = "0" Then
                AppMain.TbThrmBottomThickness.Text = ""
            End If
        End If
    End Sub
    Private Sub TbThrmBottomThickness_gotfocus(sender As Object, e As EventArgs) Handles TbThrmBottomThickness.GotFocus
        oldinputtekst = sender.Text
        CloseVesselBottomAndHeadPanels(True)
        HideGrbVesselStyle()
    End Sub

    Private Sub TB018operatingtemp_leave(sender As Object, e As EventArgs) Handles TB018operatingtemp.Leave

        newinputtekst = sender.Text

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then

            ' Empty or non-numeric text restores the old value and also resets newinputtekst to
            ' it.
            If Trim(sender.text) = "" Then
                sender.Text = oldinputtekst
                newinputtekst = oldinputtekst
                Exit Sub
            End If
            If Not IsNumeric(sender.text) Then
                sender.Text = oldinputtekst
                newinputtekst = oldinputtekst
                Exit Sub
            End If


            ' When the primary liquid is temperature-dependent water, density and viscosity are
            ' recalculated. In non-metric units the displayed density is scaled by 0.001, but
            ' AllData(76) keeps the unscaled value. Viscosity is multiplied by 1000 for both box
            ' and store, and AllData receives the formatted strings.
            If AppMain.CB012primaryliquid.Text = "Water (T-dependent)" Then
                If MetricUnits Then
                    AppMain.TB021density1.Text = Format(DensityWaterProcessTemp(), "0.0")
                Else
                    AppMain.TB021density1.Text = Format(DensityWaterProcessTemp() * 0.001, "0.0###")
                End If
                AppMain.TB022viscosity1.Text = Format(ViscosityWaterProcessTemp() * 1000.0, "0.0#")
                AllData(78, DsgnActive) = Format(ViscosityWaterProcessTemp() * 1000.0, "0.0#")
                AllData(76, DsgnActive) = Format(DensityWaterProcessTemp(), "0.0")
            End If

            ' Same update for the secondary liquid, stored in AllData(90) and AllData(88).
            If AppMain.CB015secondaryliquid.Text = "Water (T-dependent)" Then
                If MetricUnits Then
                    AppMain.TB025density2.Text = Format(DensityWaterProcessTemp(), "0.0")
                Else
                    AppMain.TB025density2.Text = Format(DensityWaterProcessTemp() * 0.001, "0.0###")
                End If
                AppMain.TB023viscosity2.Text = Format(ViscosityWaterProcessTemp() * 1000.0, "0.0#")
                AllData(90, DsgnActive) = Format(ViscosityWaterProcessTemp() * 1000.0, "0.0#")
                AllData(88, DsgnActive) = Format(DensityWaterProcessTemp(), "0.0")
            End If

            newinputtekst = sender.Text
            ' The temperature itself is stored in slot 65 only after the liquid properties above
            ' are written.
            InvoerDouble(sender, 65)
            ' For a standard gas the diffusion coefficient string is recomputed before the
            ' recalculation.
            If IsStandardGas() Then DiffusionCstring(-1, True, True)
            CalculateAndLVupdateNoDrawing(DsgnActive)

        End If
    End Sub
    Private Sub TB018operatingtemp_gotfocus(sender As Object, e As EventArgs) Handles TB018operatingtemp.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbThrmProcessTemp_leave(sender As Object, e As EventArgs) Handles TbThrmProcessTemp.Leave
        ' The thermal tab's temperature box reuses the whole TB018 handler with itself as sender,
        ' so it validates identically and writes the same slot 65.
        TB018operatingtemp_leave(sender, e)
    End Sub
    Private Sub TbThrmProcessTemp_gotfocus(sender As Object, e As EventArgs) Handles TbThrmProcessTemp.GotFocus
        oldinputtekst = sender.Text
    End Sub
    Private Sub TB019operatingpressure_leave(sender As Object, e As EventArgs) Handles TB019operatingpressure.Leave
        Dim pressurechangeallowed As Boolean = True
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            If Trim(sender.text) = "" Then
                sender.Text = oldinputtekst
                newinputtekst = oldinputtekst
                Exit Sub
            End If
            If Not IsNumeric(sender.text) Then
                sender.Text = oldinputtekst
                newinputtekst = oldinputtekst
                Exit Sub
            End If
            ' Accepted pressures lie in the range greater than 0 and up to 10,000,000; anything
            ' else restores the old text.
            If ConvertDbl(sender.text) <= 0.0 Or ConvertDbl(sender.text) > 10000000.0 Then
                sender.Text = oldinputtekst
                newinputtekst = oldinputtekst
                Exit Sub
            End If
            InvoerDouble(sender, 66)
            ' In metric units the stored pressure is converted to pascals: by 100000 when the bar
            ' toggle is checked, otherwise by 101325, the pascals in one standard atmosphere;
            ' entering 2 with bar checked stores 200000.
            If MetricUnits And pressurechangeallowed Then
                If (AppMain.TsPressureBar.Checked) Then
                    AllData(66, DsgnActive) = 100000.0 * ConvertDbl(AllData(66, DsgnActive))
                Else
                    AllData(66, DsgnActive) = 101325 * ConvertDbl(AllData(66, DsgnActive))
                End If
            End If
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TB019operatingpressure_gotfocus(sender As Object, e As EventArgs) Handles TB019operatingpressure.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TabVessel_Leave(sender As Object, e As EventArgs) Handles TabVessel.Leave

        ' Leaving the vessel tab clears flag slot 1629. A level within 0.00001 of the maximum is
        ' snapped to MaxLiquidLevel, then the liquid volume, the level and volume boxes, and the
        ' full calculation are refreshed.
        AllData(1629, DsgnActive) = False
        If LevelOperating(DsgnActive) >= MaxLiquidLevel(DsgnActive) - 0.00001 Then
            AllData(69, DsgnActive) = MaxLiquidLevel(DsgnActive)
        End If
        AllData(72, DsgnActive) = LiquidVolume(DsgnActive)
        AppMain.TB020level.Text = DecSepUI(StringFromDouble(AllData(69, DsgnActive), 69))
        AppMain.TB041volume.Text = OperatingVolumeString(DsgnActive)
        CalculateAndLVupdate(DsgnActive)

    End Sub

    Private Sub TB020liquidlevel_leave(sender As Object, e As EventArgs) Handles TB020level.Leave
        Dim valueDbl As Double
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Slots 1087 and 1088 are cleared as soon as the text changes, even if the input is
            ' then rejected; they are cleared again after a successful update.
            AllData(1087, DsgnActive) = ""
            AllData(1088, DsgnActive) = ""
            If Trim(sender.text) = "" Then
                sender.Text = oldinputtekst
                newinputtekst = oldinputtekst
                ' Empty input also restores the box's background colour to SyvivelTBbackColor.
                sender.backcolor = SyvivelTBbackColor
                Exit Sub
            End If

            ' For a horizontal cylinder, a level at or above VesselT(0) is capped there and the
            ' volume becomes the vessel's total volume. The gassed level is updated and the
            ' handler returns early, skipping InvoerDouble.
            If VesselStyle(DsgnActive) = "Cylindrical - Horizontal" Then
                If ValueFromObjectDouble(AppMain.TB020level, 69) >= VesselT(0, DsgnActive) Then
                    AllData(69, DsgnActive) = VesselT(0, DsgnActive)
                    AllData(72, DsgnActive) = TotalVolumeHorizontalVessel(DsgnActive)
                    AppMain.TB020level.Text = DecSepUI(StringFromDouble(AllData(69, DsgnActive), 69))
                    AppMain.TB041volume.Text = OperatingVolumeString(DsgnActive)
                    AllData(73, DsgnActive) = GassedOperatingLevel(DsgnActive)
                    CalculateAndLVupdate(DsgnActive)
                    Exit Sub
                End If
            End If

            InvoerDouble(sender, 69)
            If VesselStyle(DsgnActive) <> "Cylindrical - Horizontal" Then
                Dim BottomDepth As Double = ValueFromObjectDouble(AppMain.TB013bottomdepth, 56)
                Dim TotalHeight As Double = ValueFromObjectDouble(AppMain.TB010straightside, 48)

                ' For other vessel styles, a level below BottomDepth or above MaxLiquidLevel is
                ' replaced by a clamped value. The box and newinputtekst are then rewritten to
                ' show what was stored.
                If (LevelOperating(DsgnActive) < BottomDepth) Or (LevelOperating(DsgnActive) > MaxLiquidLevel(DsgnActive)) Then
                    AllData(69, DsgnActive) = Math.Max(LevelOperating(DsgnActive), BottomDepth)
                    AllData(69, DsgnActive) = Math.Min(LevelOperating(DsgnActive), MaxLiquidLevel(DsgnActive))
                    AppMain.TB020level.Text = DecSepUI(StringFromDouble(LevelOperating(DsgnActive), 69))
                    newinputtekst = AppMain.TB020level.Text
                End If

            End If
            ' Volume and gassed level are derived from the final stored level, so they come after
            ' any clamping above.
            valueDbl = LiquidVolume(DsgnActive)
            AllData(72, DsgnActive) = valueDbl
            AppMain.TB041volume.Text = OperatingVolumeString(DsgnActive)
            AllData(73, DsgnActive) = GassedOperatingLevel(DsgnActive)

            AllData(1087, DsgnActive) = ""
            AllData(1088, DsgnActive) = ""
            CalculateAndLVupdate(DsgnActive)

        End If
    End Sub

End Class
