' Handles focus and leave events for the main form's particle concentration, gas flow, gas
' diffusion, motor power, rotational speed and disk diameter inputs. Each GotFocus handler stores
' the control's text in the shared oldinputtekst. The matching Leave handler acts only when the
' trimmed text has changed. It then writes the value into AllData for the active design
' (DsgnActive) and reruns the calculations and the list and drawing updates. Paired quantities are
' kept in step: weight and volume percent through ParticleWF/ParticleVF, motor power in two slots
' by reciprocal factors, and speed in two slots by a factor of 60. Because oldinputtekst is shared
' by every handler, each Leave relies on its own control's GotFocus having run last.
Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    Private Sub TB052particlefsv_gotfocus(sender As Object, e As EventArgs) Handles TB052particlefsv.GotFocus
        oldinputtekst = sender.Text
    End Sub
    Private Sub TB053weightpercent_leave(sender As Object, e As EventArgs) Handles TB053weightpercent.Leave
        newinputtekst = sender.Text
        ' Comparing trimmed text means adding or removing spaces alone triggers no recalculation.
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Layout of the suspension panel is paused while both percent boxes and the density
            ' display change. ResumeLayout(False) later resumes it without forcing an immediate
            ' layout pass.
            TlpSolidSuspension.SuspendLayout()
            ' Weight percent is stored in slot 127 with the limits 0 and 99. The volume box uses 0
            ' and 67 for slot 128.
            InvoerDoubleSetLimit(sender, 127, 0, 99)
            ' All three slots (weight, slot 652 and slot 76) must be numeric before converting.
            ' Otherwise the volume slot and its box are cleared, so no stale volume stays beside a
            ' changed weight.
            If IsNumeric(AllData(127, DsgnActive)) And IsNumeric(AllData(652, DsgnActive)) And IsNumeric(AllData(76, DsgnActive)) Then
                ' Percent becomes a fraction for ParticleVF and the result is scaled back. For
                ' example, 25 gives 0.25 in, and a returned 0.1 is stored as 10.
                Dim Weight As Double = ConvertDbl(AllData(127, DsgnActive)) / 100
                Dim Particlediam As Double = AllData(652, DsgnActive)
                Dim mixturedens As Double = AllData(76, DsgnActive)
                Dim volume As Double = 100 * ParticleVF(Weight, Particlediam, mixturedens)
                ' The unrounded value goes into AllData, while the text box gets the two-digit
                ' string formatted for slot 128.
                AllData(128, DsgnActive) = CStr(volume)
                AppMain.TB054volumepercent.Text = StringFromDouble2Digits(volume, 128)
            Else
                AllData(128, DsgnActive) = ""
                AppMain.TB054volumepercent.Text = ""
            End If
            ' Density display, particle check and recalculation run after both percent slots hold
            ' consistent values.
            ParticleMixtureDensityDisplay()
            CheckParticleD()
            CalculateAndLVupdate(DsgnActive)
            TlpSolidSuspension.ResumeLayout(False)
        End If
    End Sub
    Private Sub TB053weightpercent_gotfocus(sender As Object, e As EventArgs) Handles TB053weightpercent.GotFocus
        oldinputtekst = sender.Text
    End Sub
    Private Sub TB054volumepercent_leave(sender As Object, e As EventArgs) Handles TB054volumepercent.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            TlpSolidSuspension.SuspendLayout()
            ' Mirror of the weight handler: volume percent in slot 128 drives slot 127 through
            ' ParticleWF, with the same fraction-to-percent scaling.
            InvoerDoubleSetLimit(sender, 128, 0, 67)
            If IsNumeric(AllData(128, DsgnActive)) And IsNumeric(AllData(652, DsgnActive)) And IsNumeric(AllData(76, DsgnActive)) Then
                Dim volume As Double = ConvertDbl(AllData(128, DsgnActive)) / 100
                Dim Particlediam As Double = AllData(652, DsgnActive)
                Dim mixturedens As Double = AllData(76, DsgnActive)
                Dim Weight As Double = 100 * ParticleWF(volume, Particlediam, mixturedens)
                AllData(127, DsgnActive) = CStr(Weight)
                AppMain.TB053weightpercent.Text = StringFromDouble2Digits(Weight, 127)
            Else
                AllData(127, DsgnActive) = ""
                AppMain.TB053weightpercent.Text = ""
            End If
            ParticleMixtureDensityDisplay()
            CheckParticleD()
            CalculateAndLVupdate(DsgnActive)
            TlpSolidSuspension.ResumeLayout(False)
        End If
    End Sub
    Private Sub TB054volumepercent_gotfocus(sender As Object, e As EventArgs) Handles TB054volumepercent.GotFocus
        oldinputtekst = sender.Text
    End Sub
    Private Sub TB055gasflow_leave(sender As Object, e As EventArgs) Handles TB055gasflow.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' An empty gas flow is not sent through InvoerDouble. Instead slot 137 is set to "0"
            ' just long enough for GasFlowCalcInAllUnits to derive the other units from a number,
            ' then set back to empty so the field stays blank.
            If Trim(newinputtekst) <> "" Then
                InvoerDouble(sender, 137)
                GasFlowCalcInAllUnits(DsgnActive)
            Else
                AllData(137, DsgnActive) = "0"
                GasFlowCalcInAllUnits(DsgnActive)
                AllData(137, DsgnActive) = ""
            End If
            ' Full calculation runs first, so the internals list, power draw details and
            ' dispersion display all read updated results before the final list view refresh.
            CalculateAll(DsgnActive)
            UpdateInternalComponentsList(DsgnActive) 'All internals (gas parts etc.)
            CalcPowerDrawDetails(DsgnActive)
            DisplayGasDispersionResults()
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    Private Sub TB055gasflow_gotfocus(sender As Object, e As EventArgs) Handles TB055gasflow.GotFocus
        oldinputtekst = sender.Text
    End Sub
    Private Sub TB057gasdiffcoeff_leave(sender As Object, e As EventArgs) Handles TB057gasdiffcoeff.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' DiffusionCstring(-1, True, True) is called only when the box does not hold a number,
            ' and before InvoerDouble stores slot 141.
            If Not IsNumeric(AppMain.TB057gasdiffcoeff.Text) Then
                DiffusionCstring(-1, True, True)
            End If
            InvoerDouble(sender, 141)
            CalculateAll(DsgnActive)
            DisplayGasDispersionResults()
            ' This refresh uses the no-drawing variant, so the tank sketch is not redrawn for a
            ' diffusion change.
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub TB057gasdiffcoeff_gotfocus(sender As Object, e As EventArgs) Handles TB057gasdiffcoeff.GotFocus
        oldinputtekst = sender.Text
    End Sub
    Private Sub TB059motorkw1_leave(sender As Object, e As EventArgs) Handles CB059motorkw1.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' The unit mode decides which slot holds the typed value. Metric input goes to slot
            ' 400 and slot 401 is derived with factor 1.34102. Otherwise the input goes to 401 and
            ' 400 is derived with 0.7457…, the reciprocal. For example, 10 typed in metric stores
            ' 13.4102 in 401.
            If MetricUnits Then
                InvoerDouble(sender, 400)
                AllData(401, DsgnActive) = CStr(1.34102 * ConvertDbl(AllData(400, DsgnActive)))
            Else
                InvoerDouble(sender, 401)
                AllData(400, DsgnActive) = CStr(0.7457010335416324 * ConvertDbl(AllData(401, DsgnActive)))
            End If
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    Private Sub TB059motorkw1_gotfocus(sender As Object, e As EventArgs) Handles CB059motorkw1.GotFocus
        oldinputtekst = sender.Text
    End Sub
    Private Sub TB059motorkw2_leave(sender As Object, e As EventArgs) Handles CB059motorkw2.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Same two-slot power handling for the second motor field, using slots 420 and 421.
            If MetricUnits Then
                InvoerDouble(sender, 420)
                AllData(421, DsgnActive) = CStr(1.34102 * ConvertDbl(AllData(420, DsgnActive)))
            Else
                InvoerDouble(sender, 421)
                AllData(420, DsgnActive) = CStr(0.7457010335416324 * ConvertDbl(AllData(421, DsgnActive)))
            End If
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    Private Sub TB059motorkw2_gotfocus(sender As Object, e As EventArgs) Handles CB059motorkw2.GotFocus
        oldinputtekst = sender.Text
    End Sub
    Private Sub TB059motorkw3_leave(sender As Object, e As EventArgs) Handles CB059motorkw3.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Same two-slot power handling for the third motor field, using slots 440 and 441.
            If MetricUnits Then
                InvoerDouble(sender, 440)
                AllData(441, DsgnActive) = CStr(1.34102 * ConvertDbl(AllData(440, DsgnActive)))
            Else
                InvoerDouble(sender, 441)
                AllData(440, DsgnActive) = CStr(0.7457010335416324 * ConvertDbl(AllData(441, DsgnActive)))
            End If
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    Private Sub TB059motorkw3_gotfocus(sender As Object, e As EventArgs) Handles CB059motorkw3.GotFocus
        oldinputtekst = sender.Text
    End Sub
    Private Sub TB059motorkw4_leave(sender As Object, e As EventArgs) Handles CB059motorkw4.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Same two-slot power handling for the fourth motor field, using slots 460 and 461.
            If MetricUnits Then
                InvoerDouble(sender, 460)
                AllData(461, DsgnActive) = CStr(1.34102 * ConvertDbl(AllData(460, DsgnActive)))
            Else
                InvoerDouble(sender, 461)
                AllData(460, DsgnActive) = CStr(0.7457010335416324 * ConvertDbl(AllData(461, DsgnActive)))
            End If
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    Private Sub TB059motorkw4_gotfocus(sender As Object, e As EventArgs) Handles CB059motorkw4.GotFocus
        oldinputtekst = sender.Text
    End Sub
    Private Sub TB062revspeed1_leave(sender As Object, e As EventArgs) Handles TB062revspeed1.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Slot 403 is kept at 60 times slot 404. For example, 2.5 stores 150.
            InvoerDouble(sender, 404)
            AllData(403, DsgnActive) = CStr(60 * ConvertDbl(AllData(404, DsgnActive)))
            ' Recalculation skips drawing, and the sketch is then redrawn only when the drawing is
            ' visible, so hidden sketches cost nothing.
            CalculateAndLVupdateNoDrawing(DsgnActive)
            If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
        End If
    End Sub
    Private Sub TB062revspeed1_gotfocus(sender As Object, e As EventArgs) Handles TB062revspeed1.GotFocus
        oldinputtekst = sender.Text
    End Sub
    Private Sub TB062revspeed2_leave(sender As Object, e As EventArgs) Handles TB062revspeed2.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Second speed field: slot 423 is 60 times slot 424, with the same conditional redraw.
            InvoerDouble(sender, 424)
            AllData(423, DsgnActive) = CStr(60 * ConvertDbl(AllData(424, DsgnActive)))
            CalculateAndLVupdateNoDrawing(DsgnActive)
            If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
        End If
    End Sub
    Private Sub TB062revspeed2_gotfocus(sender As Object, e As EventArgs) Handles TB062revspeed2.GotFocus
        oldinputtekst = sender.Text
    End Sub
    Private Sub TB062revspeed3_leave(sender As Object, e As EventArgs) Handles TB062revspeed3.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Third speed field: slot 443 is 60 times slot 444.
            InvoerDouble(sender, 444)
            AllData(443, DsgnActive) = CStr(60 * ConvertDbl(AllData(444, DsgnActive)))
            CalculateAndLVupdateNoDrawing(DsgnActive)
            If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
        End If
    End Sub
    Private Sub TB062revspeed3_gotfocus(sender As Object, e As EventArgs) Handles TB062revspeed3.GotFocus
        oldinputtekst = sender.Text
    End Sub
    Private Sub TB062revspeed4_leave(sender As Object, e As EventArgs) Handles TB062revspeed4.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Fourth speed field: slot 463 is 60 times slot 464. DrawingVisible without
            ' parentheses is the same call as in the other handlers.
            InvoerDouble(sender, 464)
            AllData(463, DsgnActive) = CStr(60 * ConvertDbl(AllData(464, DsgnActive)))
            CalculateAndLVupdateNoDrawing(DsgnActive)
            If DrawingVisible Then DrawTankSketch(DsgnActive, 0)
        End If
    End Sub
    Private Sub TB062revspeed4_gotfocus(sender As Object, e As EventArgs) Handles TB062revspeed4.GotFocus
        oldinputtekst = sender.Text
    End Sub
    Private Sub TB071diskdia1_leave(sender As Object, e As EventArgs)
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Allowed disk diameters are ratios of the D1 box value, looked up from the impeller
            ' type selected in the first impeller combo box.
            Dim DiskDmin As Double = ImpDiskDmin(ImpID(AppMain.CB051imptype1.Text))
            Dim DiskDmax As Double = ImpDiskDmax(ImpID(AppMain.CB051imptype1.Text))
            ' Clamping happens only when both D1 and the typed value are numeric. Otherwise the
            ' text passes to InvoerDouble unchanged.
            If IsNumeric(AppMain.TB081D1.Text) And IsNumeric(sender.text) Then
                ' For example, with D1 = 1.0 and a maximum ratio of 0.75, a typed 0.9 is replaced
                ' by 0.75. The lower bound is checked afterwards, so the minimum wins if the
                ' ratios overlap.
                If ConvertDbl(sender.text) > DiskDmax * ConvertDbl(AppMain.TB081D1.Text) Then
                    sender.text = DecSepUI(PFN(ConvertDbl(AppMain.TB081D1.Text) * DiskDmax))
                End If
                If ConvertDbl(sender.text) < DiskDmin * ConvertDbl(AppMain.TB081D1.Text) Then
                    sender.text = DecSepUI(PFN(ConvertDbl(AppMain.TB081D1.Text) * DiskDmin))
                End If
            End If
            ' newinputtekst is refreshed so it reflects the clamped text actually stored in slot
            ' 220.
            newinputtekst = sender.Text
            InvoerDouble(sender, 220)
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    Private Sub TB071diskdia1_gotfocus(sender As Object, e As EventArgs)
        oldinputtekst = sender.Text
        ' Preview panels are closed whenever this field gains focus, before any edit.
        CloseAllPreviewPanels()
    End Sub
End Class
