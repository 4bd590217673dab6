' Focus handlers for the impeller cell text boxes: disk diameter boxes for impellers 2 to 4 and
' diameter boxes for impellers 1 to 4. Each GotFocus handler saves the box's text in the shared
' field oldinputtekst and closes the impeller preview panels. The matching Leave handler compares
' the trimmed new text with that saved text, so it stores and recalculates only when the text has
' changed. Disk diameter entries are clamped to a band set by the same impeller's diameter and
' selected type. Diameter entries get a default when the box is cleared and, where allowed, the
' blade width is rescaled with them. Each handler that stores a value ends with
' CalculateAndLVupdate for the active design.
Option Strict Off
Option Explicit On

Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    ' ******************************** CELLS *****************************************

    Private Sub TB072diskdia2_leave(sender As Object, e As System.EventArgs)
        ' newinputtekst and oldinputtekst are shared by all handlers here, so this comparison only
        ' holds if the GotFocus handler of the same box ran last.
        newinputtekst = sender.Text
        ' A box that is left without edits, including whitespace-only differences, skips storing
        ' and recalculation altogether.
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' The type is looked up from the type combo box of impeller 2, and its minimum and
            ' maximum disk diameters act as fractions of impeller 2's diameter.
            Dim mindia As Double = ArrayImpInfoCalls.ImpDiskDmin(ArrayImpInfoCalls.ImpID(AppMain.CB052imptype2.Text))
            Dim maxdia As Double = ArrayImpInfoCalls.ImpDiskDmax(ArrayImpInfoCalls.ImpID(AppMain.CB052imptype2.Text))
            ' Both checks use the non-short-circuit And, and clamping is skipped when either box
            ' is not numeric; the raw text then goes straight to InvoerDouble.
            If IsNumeric(AppMain.TB082D2.Text) And IsNumeric(sender.text) Then
                ' Example: diameter 2.0, max ratio 0.8 and min ratio 0.5 allow 1.0 to 1.6, so an
                ' entry of 1.8 is rewritten as 1.6 and an entry of 0.7 as 1.0.
                If ConvertDbl(sender.text) > maxdia * ConvertDbl(AppMain.TB082D2.Text) Then
                    sender.text = DecSepUI(PFN(ConvertDbl(AppMain.TB082D2.Text) * maxdia))
                End If
                ' The minimum check runs second on the possibly rewritten text, so if a type's min
                ' ratio exceeded its max ratio, the minimum bound would be the one kept.
                If ConvertDbl(sender.text) < mindia * ConvertDbl(AppMain.TB082D2.Text) Then
                    sender.text = DecSepUI(PFN(ConvertDbl(AppMain.TB082D2.Text) * mindia))
                End If
            End If
            ' Refreshed so newinputtekst holds the clamped text rather than what the user typed.
            newinputtekst = sender.Text
            ' Index 238 is the stored slot for this disk diameter; the impeller 3 and 4 handlers
            ' below use 256 and 274 in the same way.
            InvoerDouble(sender, 238)
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    Private Sub TB072diskdia2_gotfocus(sender As Object, e As System.EventArgs)
        oldinputtekst = sender.Text
        CodePreviewImpellers.CloseAllPreviewPanels()
    End Sub
    ''' <summary>
    ''' Same clamp-and-store flow as impeller 2, but using impeller 3's type combo box, diameter box
    ''' TB083D3 and index 256.
    ''' </summary>
    Private Sub TB073diskdia3_leave(sender As Object, e As System.EventArgs)
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            Dim mindia As Double = ArrayImpInfoCalls.ImpDiskDmin(ArrayImpInfoCalls.ImpID(AppMain.CB053imptype3.Text))
            Dim maxdia As Double = ArrayImpInfoCalls.ImpDiskDmax(ArrayImpInfoCalls.ImpID(AppMain.CB053imptype3.Text))
            If IsNumeric(AppMain.TB083D3.Text) And IsNumeric(sender.text) Then
                If ConvertDbl(sender.text) > maxdia * ConvertDbl(AppMain.TB083D3.Text) Then
                    sender.text = DecSepUI(PFN(ConvertDbl(AppMain.TB083D3.Text) * maxdia))
                End If
                If ConvertDbl(sender.text) < mindia * ConvertDbl(AppMain.TB083D3.Text) Then
                    sender.text = DecSepUI(PFN(ConvertDbl(AppMain.TB083D3.Text) * mindia))
                End If
            End If
            newinputtekst = sender.Text
            InvoerDouble(sender, 256)
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    Private Sub TB073diskdia3_gotfocus(sender As Object, e As System.EventArgs)
        oldinputtekst = sender.Text
        CodePreviewImpellers.CloseAllPreviewPanels()
    End Sub
    ''' <summary>
    ''' Same flow again for impeller 4, with CB054imptype4, TB084D4 and index 274.
    ''' </summary>
    Private Sub TB074diskdia4_leave(sender As Object, e As System.EventArgs)
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            Dim mindia As Double = ArrayImpInfoCalls.ImpDiskDmin(ArrayImpInfoCalls.ImpID(AppMain.CB054imptype4.Text))
            Dim maxdia As Double = ArrayImpInfoCalls.ImpDiskDmax(ArrayImpInfoCalls.ImpID(AppMain.CB054imptype4.Text))
            If IsNumeric(AppMain.TB084D4.Text) And IsNumeric(sender.text) Then
                If ConvertDbl(sender.text) > maxdia * ConvertDbl(AppMain.TB084D4.Text) Then
                    sender.text = DecSepUI(PFN(ConvertDbl(AppMain.TB084D4.Text) * maxdia))
                End If
                If ConvertDbl(sender.text) < mindia * ConvertDbl(AppMain.TB084D4.Text) Then
                    sender.text = DecSepUI(PFN(ConvertDbl(AppMain.TB084D4.Text) * mindia))
                End If
            End If
            newinputtekst = sender.Text
            InvoerDouble(sender, 274)
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    Private Sub TB074diskdia4_gotfocus(sender As Object, e As System.EventArgs)
        oldinputtekst = sender.Text
        CodePreviewImpellers.CloseAllPreviewPanels()
    End Sub
    Private Sub TB081D1_leave(sender As Object, e As System.EventArgs) Handles TB081D1.Leave
        newinputtekst = sender.Text
        Dim IX As Integer = 0
        ' When impeller data is swapped, the box for impeller 1 reads and writes slot 4 instead of
        ' slot 0; the D2 to D4 handlers shift by 4 in the same way.
        If ImpellerDataIsSwapped(DsgnActive) Then IX = IX + 4
        ' Clearing the box means the user wants a default rather than an empty value.
        If Trim(newinputtekst) = "" Then
            ' Viscous-style and MaxBlend impellers get their defaults from InsertDefaultViscous
            ' and return early, so no diameter is stored through the code below.
            If ImpellerStyleAD(IX, DsgnActive) = "Viscous" Or ImpellerTypeAD(IX, DsgnActive) = "MaxBlend" Then
                InsertDefaultViscous(IX, DsgnActive)
                CalculateAndLVupdate(DsgnActive)
                Exit Sub
            Else
                ' Otherwise the default is the default D/T ratio times the effective vessel
                ' diameter. The non-metric branch divides by 0.0254 to show inches, so a ratio of
                ' 0.4 on a 2 m vessel gives 0.8, or about 31.5.
                If MetricUnits Then
                    newinputtekst = PFN(ArrayImpInfoCalls.ImpDfltDTratio(IX, DsgnActive) * VesselEffectiveDiameter(DsgnActive))
                Else
                    newinputtekst = PFN(ArrayImpInfoCalls.ImpDfltDTratio(IX, DsgnActive) * VesselEffectiveDiameter(DsgnActive) / 0.0254)
                End If
            End If
            ' The default is written back into the box and then goes through the same change
            ' check, so it is stored only if it differs from the text saved on focus.
            TB081D1.Text = newinputtekst
        End If
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Diameter and blade width are read before InvoerDoubleSetLimit stores the new value,
            ' so they still reflect the old diameter when the width ratio is formed.
            Dim currentDia As Double = AllDataFunctionCalls.ImpD(IX, DsgnActive)
            Dim currentWidth As Double = ImpBladeWidth(IX, DsgnActive)
            AllData(1629, DsgnActive) = False
            ' Stores the entry under index 219, passing 0.0 and the active design's VesselBeam as
            ' the limits.
            InvoerDoubleSetLimit(sender, 219, 0.0, VesselBeam(DsgnActive))
            ' The blade width follows the diameter only when the selected type does not fix blade
            ' width and both old values are positive, which also guards the division below against
            ' zero.
            If Not ArrayImpInfoCalls.ImpBladeWidthFixed(ImpID(AppMain.CB051imptype1.Text)) And currentDia > 0 And currentWidth > 0 Then
                ' Example: old diameter 0.5 and width 0.1 give a ratio of 0.2; a new diameter of
                ' 0.6 then sets the width to 0.12, shown as about 4.72 in inch mode.
                Dim widthRatio As Double = currentWidth / currentDia
                SetImpellerBladeWidth(IX, DsgnActive, widthRatio * ImpD(IX, DsgnActive))
                If MetricUnits Then
                    AppMain.TB091bladewidth1.Text = DecSepUI(PFN(widthRatio * ImpD(IX, DsgnActive)))
                Else
                    AppMain.TB091bladewidth1.Text = DecSepUI(PFN(widthRatio * ImpD(IX, DsgnActive) / 0.0254))
                End If
            Else
                ' Fixed-width types and impellers with no previous diameter or width refill blade
                ' width box 1 through CodeTabImpellers instead.
                CodeTabImpellers.FillImpellerBladeWidth(1, True)
            End If
            ' Labels are refreshed after the blade width is settled and before the recalculation.
            CodeTabImpellers.FillImpellerFormLabels()
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    Private Sub TB081D1_gotfocus(sender As Object, e As System.EventArgs) Handles TB081D1.GotFocus
        oldinputtekst = sender.Text
        ' CheckImpMinC receives the unswapped slot number 0, even when the Leave handler would
        ' work on slot 4.
        CalcAll.CheckImpMinC(0, DsgnActive)
        CodePreviewImpellers.CloseAllPreviewPanels()
    End Sub

    ''' <summary>
    ''' Diameter handler for impeller 2: slot 1 or 5, storage index 237, type from CB052imptype2 and
    ''' fallback blade width box 2.
    ''' </summary>
    Private Sub TB082D2_leave(sender As Object, e As System.EventArgs) Handles TB082D2.Leave
        newinputtekst = sender.Text
        Dim IX As Integer = 1
        If ImpellerDataIsSwapped(DsgnActive) Then IX = IX + 4
        If Trim(newinputtekst) = "" Then
            If ImpellerStyleAD(IX, DsgnActive) = "Viscous" Or ImpellerTypeAD(IX, DsgnActive) = "MaxBlend" Then
                InsertDefaultViscous(IX, DsgnActive)
                CalculateAndLVupdate(DsgnActive)
                Exit Sub
            Else
                If MetricUnits Then
                    newinputtekst = PFN(ArrayImpInfoCalls.ImpDfltDTratio(IX, DsgnActive) * VesselEffectiveDiameter(DsgnActive))
                Else
                    newinputtekst = PFN(ArrayImpInfoCalls.ImpDfltDTratio(IX, DsgnActive) * VesselEffectiveDiameter(DsgnActive) / 0.0254)
                End If
            End If
            TB082D2.Text = newinputtekst
        End If
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            Dim currentDia As Double = AllDataFunctionCalls.ImpD(IX, DsgnActive)
            Dim currentWidth As Double = ImpBladeWidth(IX, DsgnActive)
            AllData(1629, DsgnActive) = False
            InvoerDoubleSetLimit(sender, 237, 0.0, VesselBeam(DsgnActive))
            If Not ArrayImpInfoCalls.ImpBladeWidthFixed(ImpID(AppMain.CB052imptype2.Text)) And currentDia > 0 And currentWidth > 0 Then
                Dim widthRatio As Double = currentWidth / currentDia
                SetImpellerBladeWidth(IX, DsgnActive, widthRatio * ImpD(IX, DsgnActive))
                If MetricUnits Then
                    newinputtekst = PFN(ArrayImpInfoCalls.ImpDfltDTratio(IX, DsgnActive) * VesselEffectiveDiameter(DsgnActive))
                Else
                    newinputtekst = PFN(ArrayImpInfoCalls.ImpDfltDTratio(IX, DsgnActive) * VesselEffectiveDiameter(DsgnActive) / 0.0254)
                End If
            Else
                ' Fixed-width or previously unset cases refill blade width box 2.
                CodeTabImpellers.FillImpellerBladeWidth(2, True)
            End If
            CodeTabImpellers.FillImpellerFormLabels()
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    Private Sub TB082D2_gotfocus(sender As Object, e As System.EventArgs) Handles TB082D2.GotFocus
        oldinputtekst = sender.Text
        CalcAll.CheckImpMinC(1, DsgnActive)
        CodePreviewImpellers.CloseAllPreviewPanels()
    End Sub

    ''' <summary>
    ''' Diameter handler for impeller 3: slot 2 or 6, index 255; in the ratio case it writes the
    ''' rescaled width into TB093bladewidth3.
    ''' </summary>
    Private Sub TB083D3_leave(sender As Object, e As System.EventArgs) Handles TB083D3.Leave
        newinputtekst = sender.Text
        Dim IX As Integer = 2
        If ImpellerDataIsSwapped(DsgnActive) Then IX = IX + 4
        If Trim(newinputtekst) = "" Then
            If ImpellerStyleAD(IX, DsgnActive) = "Viscous" Or ImpellerTypeAD(IX, DsgnActive) = "MaxBlend" Then
                InsertDefaultViscous(IX, DsgnActive)
                CalculateAndLVupdate(DsgnActive)
                Exit Sub
            Else
                If MetricUnits Then
                    newinputtekst = PFN(ArrayImpInfoCalls.ImpDfltDTratio(IX, DsgnActive) * VesselEffectiveDiameter(DsgnActive))
                Else
                    newinputtekst = PFN(ArrayImpInfoCalls.ImpDfltDTratio(IX, DsgnActive) * VesselEffectiveDiameter(DsgnActive) / 0.0254)
                End If
            End If
            TB083D3.Text = newinputtekst
        End If
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            Dim currentDia As Double = AllDataFunctionCalls.ImpD(IX, DsgnActive)
            Dim currentWidth As Double = ImpBladeWidth(IX, DsgnActive)
            AllData(1629, DsgnActive) = False
            InvoerDoubleSetLimit(sender, 255, 0.0, VesselBeam(DsgnActive))
            If Not ArrayImpInfoCalls.ImpBladeWidthFixed(ImpID(AppMain.CB053imptype3.Text)) And currentDia > 0 And currentWidth > 0 Then
                Dim widthRatio As Double = currentWidth / currentDia
                SetImpellerBladeWidth(IX, DsgnActive, widthRatio * ImpD(IX, DsgnActive))
                If MetricUnits Then
                    AppMain.TB093bladewidth3.Text = DecSepUI(PFN(widthRatio * ImpD(IX, DsgnActive)))
                Else
                    AppMain.TB093bladewidth3.Text = DecSepUI(PFN(widthRatio * ImpD(IX, DsgnActive) / 0.0254))
                End If
            Else
                CodeTabImpellers.FillImpellerBladeWidth(3, True)
            End If
            CodeTabImpellers.FillImpellerFormLabels()
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    ''' <summary>
    ''' Saves the text that the D3 Leave handler compares against, and passes slot 2 to
    ''' CheckImpMinC.
    ''' </summary>
    Private Sub TB083D3_gotfocus(sender As Object, e As System.EventArgs) Handles TB083D3.GotFocus
        oldinputtekst = sender.Text
        CalcAll.CheckImpMinC(2, DsgnActive)
        CodePreviewImpellers.CloseAllPreviewPanels()
    End Sub

    ''' <summary>
    ''' Diameter handler for impeller 4: slot 3 or 7, index 273, type from CB054imptype4 and blade
    ''' width box TB094bladewidth4.
    ''' </summary>
    Private Sub TB084D4_leave(sender As Object, e As System.EventArgs) Handles TB084D4.Leave
        newinputtekst = sender.Text
        Dim IX As Integer = 3
        If ImpellerDataIsSwapped(DsgnActive) Then IX = IX + 4
        If Trim(newinputtekst) = "" Then
            If ImpellerStyleAD(IX, DsgnActive) = "Viscous" Or ImpellerTypeAD(IX, DsgnActive) = "MaxBlend" Then
                InsertDefaultViscous(IX, DsgnActive)
                CalculateAndLVupdate(DsgnActive)
                Exit Sub
            Else
                If MetricUnits Then
                    newinputtekst = PFN(ArrayImpInfoCalls.ImpDfltDTratio(IX, DsgnActive) * VesselEffectiveDiameter(DsgnActive))
                Else
                    newinputtekst = PFN(ArrayImpInfoCalls.ImpDfltDTratio(IX, DsgnActive) * VesselEffectiveDiameter(DsgnActive) / 0.0254)
                End If
            End If
            TB084D4.Text = newinputtekst
        End If
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            Dim currentDia As Double = AllDataFunctionCalls.ImpD(IX, DsgnActive)
            Dim currentWidth As Double = ImpBladeWidth(IX, DsgnActive)
            AllData(1629, DsgnActive) = False
            InvoerDoubleSetLimit(sender, 273, 0.0, VesselBeam(DsgnActive))
            If Not ArrayImpInfoCalls.ImpBladeWidthFixed(ImpID(AppMain.CB054imptype4.Text)) And currentDia > 0 And currentWidth > 0 Then
                Dim widthRatio As Double = currentWidth / currentDia
                SetImpellerBladeWidth(IX, DsgnActive, widthRatio * ImpD(IX, DsgnActive))
                If MetricUnits Then
                    AppMain.TB094bladewidth4.Text = DecSepUI(PFN(widthRatio * ImpD(IX, DsgnActive)))
                Else
                    AppMain.TB094bladewidth4.Text = DecSepUI(PFN(widthRatio * ImpD(IX, DsgnActive) / 0.0254))
                End If
            Else
                CodeTabImpellers.FillImpellerBladeWidth(4, True)
            End If
            CodeTabImpellers.FillImpellerFormLabels()
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    ''' <summary>
    ''' Saves the starting text for TB084D4_leave and calls CheckImpMinC with slot 3 before the
    ''' preview panels are closed.
    ''' </summary>
    Private Sub TB084D4_gotfocus(sender As Object, e As System.EventArgs) Handles TB084D4.GotFocus
        oldinputtekst = sender.Text
        CalcAll.CheckImpMinC(3, DsgnActive)
        CodePreviewImpellers.CloseAllPreviewPanels()
    End Sub

End Class
