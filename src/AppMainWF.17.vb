' These handlers edit vessel geometry for the active design held in DsgnActive. GotFocus saves the
' box text in oldinputtekst and closes the side panels. Leave puts the new text in newinputtekst
' and exits if it only differs in whitespace. Otherwise it validates the value, stores it in
' AllData at a fixed index and recomputes the head and liquid volumes that depend on it. It ends
' by calling DisplayTotalVolume and CalculateAndLVupdate. The two HeadDepthUserEditable functions
' decide from the style name whether a depth box stays editable or is forced to its default.
Imports System.Windows.Forms.AxHost
Imports System.Windows.Forms.ComponentModel.Com2Interop

Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    Private Sub TB010straightside_leave(sender As Object, e As EventArgs) Handles TB010straightside.Leave

        newinputtekst = sender.Text
        ' Trimmed text is compared so that a focus pass with no real edit skips validation and the
        ' costly recalculation.
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        ' Straight side goes to index 48, clamped to the range 0 to 100 by the limit routine.
        InvoerDoubleSetLimit(sender, 48, 0, 100) ' STEP LIMIT CHECK

        ' While the impeller is still at its default, index 69 is reset to the smaller of the
        ' operating level and the maximum liquid level, so derived values follow the new height.
        If ImpellerIsStillDefault(DsgnActive) Then AllData(69, DsgnActive) = Math.Min(LevelOperating(DsgnActive), MaxLiquidLevel(DsgnActive)) ' TRIGGER RECALCULATION OF VALUES

        DisplayTotalVolume() : CalculateAndLVupdate(DsgnActive)

    End Sub
    ''' <summary>
    ''' The saved text is the reference the Leave handler compares against and restores on
    ''' rejection.
    ''' </summary>
    Private Sub TB010straightside_gotfocus(sender As Object, e As EventArgs) Handles TB010straightside.GotFocus
        oldinputtekst = sender.Text : CloseVesselBottomAndHeadPanels(True)
    End Sub
    Private Sub TB010straightside2_leave(sender As Object, e As EventArgs) Handles TB010straightside2.Leave

        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        ' Only negative numbers are refused here and zero is accepted; the old text is put back so
        ' the box never shows a value that was not stored.
        If ConvertDbl(newinputtekst) < 0 Then sender.Text = oldinputtekst : Exit Sub
        InvoerDouble(sender, 49) : DisplayTotalVolume() : CalculateAndLVupdate(DsgnActive)

    End Sub
    Private Sub TB010straightside2_gotfocus(sender As Object, e As EventArgs) Handles TB010straightside2.GotFocus
        oldinputtekst = sender.Text : CloseVesselBottomAndHeadPanels(True)
    End Sub
    Private Sub TB010straightside3_leave(sender As Object, e As EventArgs) Handles TB010straightside3.Leave

        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        If ConvertDbl(newinputtekst) < 0 Then sender.Text = oldinputtekst : Exit Sub
        InvoerDouble(sender, 50) : DisplayTotalVolume() : CalculateAndLVupdate(DsgnActive)

    End Sub
    Private Sub TB010straightside3_gotfocus(sender As Object, e As EventArgs) Handles TB010straightside3.GotFocus
        oldinputtekst = sender.Text : CloseVesselBottomAndHeadPanels(True)
    End Sub
    ''' <summary>
    ''' Returns True only for the listed top head style names; any other name returns False, and its
    ''' depth is then overwritten with the default.
    ''' </summary>
    Public Function TopHeadDepthUserEditable(Hstyle As String) As Boolean
        Select Case Hstyle
            Case "Elliptical", "Dish", "Conical", "Torispherical", "Tori"
                Return True
            Case Else
                Return False
        End Select
    End Function
    ''' <summary>
    ''' The bottom list is wider than the top list: it adds the angled, rounded and fillet styles,
    ''' whose depth the user may set.
    ''' </summary>
    Public Function BottomHeadDepthUserEditable(Bstyle As String) As Boolean
        Select Case Bstyle
            Case "Elliptical", "Dish", "Conical", "Angled Left to Right", "Angled Right to Left", "Angled Back to Front", "Angled Front to Back", "Rounded Corners", "Corner Fillets", "Rounded", "Fillets", "Torispherical", "Tori"
                Return True
            Case Else
                Return False
        End Select
    End Function
    Private Sub TB011vesseldiameter_leave(sender As Object, e As EventArgs) Handles TB011vesseldiameter.Leave

        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        InvoerDoubleSetLimit(sender, 51, 0.01, 100) '—————————————————————————————————————————————————————————————————————————————————————————————————————— VESSEL DIAMETER
        ' Three-level vessels keep diameters coupled, so this diameter is raised to at least 0.2
        ' times the second level. For example, with VesselT(0) at 0.3 and VesselT(1) at 2, the
        ' stored value becomes 0.4.
        If ThreeLevelVessel(DsgnActive) Then AllData(51, DsgnActive) = Math.Max(VesselT(0, DsgnActive), 0.2 * VesselT(1, DsgnActive)) ' COUPLING DIAMETERS
        ' Index 54 mirrors index 51, so both are updated together before the impeller labels are
        ' refreshed.
        AllData(54, DsgnActive) = AllData(51, DsgnActive) : FillImpellerFormLabels()

        ' Head defaults depend on diameter. For non-editable styles the depth is overwritten and
        ' its box disabled; editable styles keep the user's depth.
        Dim Dflt As Double = BottomDefaultDepth(DsgnActive)
        If Not BottomHeadDepthUserEditable(CStr(AppMain.CB001bottomstyle.SelectedItem)) Then
            AllData(56, DsgnActive) = Dflt : AppMain.TB013bottomdepth.Text = DecSepUI(StringFromDouble(Dflt, 56))
            ObjectDisable(AppMain.TB013bottomdepth, False, False)
        Else
            ObjectEnable(AppMain.TB013bottomdepth, False, False)
        End If '———————————————————————————————————————————————————————————————————————————————————————————————————————————————————————— BOTTOM DEFAULT DEPTH

        Dflt = TopDefaultDepth(DsgnActive)
        If Not TopHeadDepthUserEditable(CStr(AppMain.CB002headstyle.SelectedItem)) Then
            AllData(59, DsgnActive) = Dflt : AppMain.TB014topheaddepth.Text = DecSepUI(StringFromDouble(Dflt, 59))
            ObjectDisable(AppMain.TB014topheaddepth, False, False)
        Else
            ObjectEnable(AppMain.TB014topheaddepth, False, False)
        End If ' ——————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————————— TOP DEFAULT DEPTH

        ' Volumes are computed after the depths are settled because they depend on them.
        Dim vol As Double = VolumeBottom(DsgnActive) : AllData(57, DsgnActive) = vol ' ————————————————————————————————————————————————————— VOLUME BOTTOM HEAD
        AppMain.LB026bottomvolume2.Text = DecSepUI(StringFromDouble(vol, 57))

        vol = VolumeTop(DsgnActive) : AllData(60, DsgnActive) = vol ' ——————————————————————————————————————————————————————————————————— VOLUME TOP HEAD
        AppMain.LB029headvolume2.Text = DecSepUI(StringFromDouble(vol, 60))

        vol = LiquidVolume(DsgnActive) : AllData(72, DsgnActive) = vol ' ———————————————————————————————————————————————————————————————— LIQUID VOLUME
        AppMain.TB041volume.Text = OperatingVolumeString(DsgnActive)

        BottomTopHeadDepthEnabling() '—————————————————————————————————————————————————————————————————————————————————————————— BOTTOM/TOP DEPTH FIELDS ENABLED

        If ImpellerIsStillDefault(DsgnActive) Then
            ' An impeller-to-tank ratio outside 0.3 to 0.5 resets indices 219 and 225 to 0.4 and
            ' 0.3 of the diameter. A 2 diameter gives 0.8 and 0.6, and flag 1629 is cleared.
            If ImpDT(0, DsgnActive) < 0.3 Or ImpDT(0, DsgnActive) > 0.5 Then
                AllData(219, DsgnActive) = 0.4 * VesselT(0, DsgnActive)
                AllData(225, DsgnActive) = 0.3 * VesselT(0, DsgnActive)
                AllData(1629, DsgnActive) = False
            End If
            AllData(69, DsgnActive) = Math.Min(LevelOperating(DsgnActive), MaxLiquidLevel(DsgnActive)) ' TRIGGER RECALCULATION OF VALUES
        End If
        DisplayTotalVolume() : CalculateAndLVupdate(DsgnActive)

    End Sub
    Private Sub TB011vesseldiameter_gotfocus(sender As Object, e As EventArgs) Handles TB011vesseldiameter.GotFocus
        oldinputtekst = sender.Text : CloseVesselBottomAndHeadPanels(True) : HideGrbVesselStyle()
    End Sub
    Private Sub TB011vesseldiameter2_leave(sender As Object, e As EventArgs) Handles TB011vesseldiameter2.Leave

        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        If ConvertDbl(newinputtekst) < 0 Then sender.Text = oldinputtekst : Exit Sub
        InvoerDouble(sender, 52)
        ' This mirrors the coupling in the diameter handler from the other side: the second level
        ' is kept at no less than 0.2 times the first.
        If ThreeLevelVessel(DsgnActive) Then AllData(52, DsgnActive) = Math.Max(0.2 * VesselT(0, DsgnActive), VesselT(1, DsgnActive))

        Dim vol As Double = LiquidVolume(DsgnActive) : AllData(72, DsgnActive) = vol ' ————————————————————————————————————————————————— LIQUID VOLUME
        If Not MetricUnits Then vol = (vol - AllDataConversion(72, 1)) / AllDataConversion(72, 0)
        AppMain.TB041volume.Text = OperatingVolumeString(DsgnActive)

        DisplayTotalVolume() : CalculateAndLVupdate(DsgnActive)

    End Sub
    Private Sub TB011vesseldiameter2_gotfocus(sender As Object, e As EventArgs) Handles TB011vesseldiameter2.GotFocus
        oldinputtekst = sender.Text : CloseVesselBottomAndHeadPanels(True) : HideGrbVesselStyle()
    End Sub
    Private Sub TB012vesselwidth_leave(sender As Object, e As EventArgs) Handles TB012vesselwidth.Leave

        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        ' Width refuses zero as well as negatives, before the 0.01 to 100 clamp.
        If ConvertDbl(newinputtekst) <= 0 Then sender.Text = oldinputtekst : Exit Sub
        InvoerDoubleSetLimit(sender, 53, 0.01, 100)

        Dim vol As Double = LiquidVolume(DsgnActive) : AllData(72, DsgnActive) = vol ' ————————————————————————————————————————————————— LIQUID VOLUME
        If Not MetricUnits Then vol = (vol - AllDataConversion(72, 1)) / AllDataConversion(72, 0)
        AppMain.TB041volume.Text = OperatingVolumeString(DsgnActive)

        DisplayTotalVolume() : CalculateAndLVupdate(DsgnActive)

    End Sub
    Private Sub TB012vesselwidth_gotfocus(sender As Object, e As EventArgs) Handles TB012vesselwidth.GotFocus
        oldinputtekst = sender.Text : CloseVesselBottomAndHeadPanels(True) : HideGrbVesselStyle()
    End Sub
    Private Sub TB013bottomdepth_leave(sender As Object, e As EventArgs) Handles TB013bottomdepth.Leave

        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        ' Upper-casing lets "deg", "Deg" and "DEG" all select the angle path.
        newinputtekst = newinputtekst.ToUpper.Trim
        ' A non-positive number is refused unless it carries DEG, since an angle entry is not a
        ' plain depth.
        If ConvertDbl(newinputtekst) <= 0 And Not newinputtekst.Contains("DEG") Then sender.Text = oldinputtekst : Exit Sub

        ' Horizontal cylinders never take the angle path, so their DEG text goes to the plain
        ' input routine.
        If newinputtekst.Contains("DEG") And VesselStyle(DsgnActive) <> "Cylindrical - Horizontal" Then
            ' Everything from DEG onward is cut, so "30DEG" leaves "30".
            Dim tekst As String = Mid$(newinputtekst, InStr(newinputtekst, "DEG")) : tekst = newinputtekst.Replace(tekst, "")
            ' The complement is used, so 30 gives 60. Angles of 90 or more give zero or less.
            Dim too_much_angle As Double = 90 - ConvertDbl(tekst) ' ANY ANGLE OF 90 OR GREATER IS REJECTED
            ' And binds tighter than Or. The entry is refused when the style is neither angled nor
            ' conical, or when the complement is not positive.
            If Not BottomStyle(DsgnActive).Contains("Angle") And BottomStyle(DsgnActive) <> "Conical" Or too_much_angle <= 0 Then sender.Text = oldinputtekst : Exit Sub ' OR ANGLE OF ZERO

            Dim MinSizeVesselDim As Double, SecondVesselDim As Double

            ' MinSizeVesselDim is the horizontal run the slope covers and SecondVesselDim caps the
            ' resulting depth.
            Select Case VesselStyle(DsgnActive)
                Case "Cylindrical - Multilevel", "Cylindrical - Conical"
                    MinSizeVesselDim = 0.5 * VesselT(1, DsgnActive)
                    SecondVesselDim = VesselT(1, DsgnActive)
                Case "Rectangular"
                    ' Left/right slopes run across the larger plan dimension; front/back slopes
                    ' use the smaller one.
                    If BottomStyle(DsgnActive).Contains("Left") Or BottomStyle(DsgnActive).Contains("Right") Then
                        MinSizeVesselDim = Math.Max(VesselWidth(DsgnActive), VesselLength(DsgnActive))
                    Else
                        MinSizeVesselDim = Math.Min(VesselWidth(DsgnActive), VesselLength(DsgnActive))
                    End If
                    SecondVesselDim = 0.5 * Math.Max(VesselWidth(DsgnActive), VesselLength(DsgnActive))
                Case Else
                    MinSizeVesselDim = 0.5 * VesselT(0, DsgnActive) : SecondVesselDim = VesselT(0, DsgnActive)
            End Select
            ' A complement under 26.6 means an angle above about 63.4 degrees, and the depth is
            ' simply capped.
            If too_much_angle < 26.6 Then  ' VERY LARGE ANGLE  RESULTS TO VERY LARGE DEPTH  Math.Atan(0.5)*180/pi=26.56 deg
                AllData(56, DsgnActive) = SecondVesselDim
            ElseIf too_much_angle > 89.5 Then ' TOO SHALLOW DEPTH ANGLED -- SET DEPTH TO ZERO
                AllData(56, DsgnActive) = 0
            Else
                ' Depth is the run divided by tan of the complement, which equals run times
                ' tan(angle). For a diameter of 2 at 30 degrees: run 1 divided by tan 60 (1.732)
                ' gives 0.577, under the cap of 2.
                AllData(56, DsgnActive) = Math.Max(0, Math.Min(SecondVesselDim, MinSizeVesselDim / Math.Tan(ConvertDbl(too_much_angle) * Math.PI / 180)))
            End If
        Else
            ' A plain positive number is stored directly as the bottom depth.
            InvoerDouble(sender, 56)                      ' PROCESS INPUT WITHOUT LIMIT CHECKS
        End If

        ' The bottom volume must be refreshed before the liquid volume, which includes the bottom
        ' head.
        Dim vol As Double = VolumeBottom(DsgnActive) : AllData(57, DsgnActive) = vol ' ———————————————————————————————————————————————— VOLUME BOTTOM HEAD
        AppMain.LB026bottomvolume2.Text = DecSepUI(StringFromDouble(vol, 57))

        vol = LiquidVolume(DsgnActive) : AllData(72, DsgnActive) = vol ' ————————————————————————————————————————————————————————————— LIQUID VOLUME
        If Not MetricUnits Then vol = (vol - AllDataConversion(72, 1)) / AllDataConversion(72, 0)
        AppMain.TB041volume.Text = OperatingVolumeString(DsgnActive)

        DisplayTotalVolume() : CalculateAndLVupdate(DsgnActive)

    End Sub
    ''' <summary>
    ''' The vessel style group is hidden as well as the head panels while a dimension is being
    ''' edited.
    ''' </summary>
    Private Sub TB013bottomdepth_gotfocus(sender As Object, e As EventArgs) Handles TB013bottomdepth.GotFocus
        oldinputtekst = sender.Text : CloseVesselBottomAndHeadPanels(True) : HideGrbVesselStyle()
    End Sub
End Class
