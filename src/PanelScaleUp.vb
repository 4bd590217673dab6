''' <summary>
''' Dialog for entering a new vessel diameter, SSD, pressure and criterion and running a scale-up
''' against the active design. Each text box saves its text into the shared oldinputtekst on
''' GotFocus, then checks the new text on Leave and passes it to GetInputDoubleScaleUp, which
''' converts it and writes it into AllData slots 1068 to 1070 for DsgnActive. The Leave check
''' depends on GotFocus having run first for the same box, because both use the same shared
''' variable. Diameter and SSD changes redraw the preview drawings. Clicks on labels, frames or the
''' form send Tab, so the focused box's Leave handler applies its input. Cancel and closing the form
''' both put the saved backups back into slots 1068 to 1071.
''' </summary>
Public Class PanelScaleUp

    ''' <summary>
    ''' Enter is swallowed and turned into a move to the next control, so leaving a box with Enter
    ''' runs the same Leave validation as tabbing.
    ''' </summary>
    Private Sub FenviNoScaleUp_keydown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            SelectNextControl(ActiveControl, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Trims newinputtekst in place, so callers that compare it to oldinputtekst afterwards see the
    ''' trimmed text.
    ''' </summary>
    Private Sub GetInputDoubleScaleUp(sender As Object, ADR As Integer)
        Dim limiet1 As Double = 0
        Dim limiet2 As Double = 10000000
        newinputtekst = Trim(newinputtekst)
        ' Text outside 0 to 10,000,000 that fails GoedNummer is flagged through ObjectWarning, and
        ' AllData is left unchanged.
        If GoedNummer(newinputtekst, limiet1, limiet2) Then
            sender.BackColor = SyvivelTBbackColor
            ' Text that has not changed writes nothing.
            If newinputtekst <> oldinputtekst Then
                ' In non-metric mode the displayed value is treated as stored value times column 0
                ' plus column 1, and this reverses that. For example, factor 2, offset 0 and input
                ' 10 store 5. Empty text skips this and is stored as it is.
                If Not MetricUnits And newinputtekst <> "" Then
                    Dim value As Double
                    value = ((ConvertDbl(newinputtekst) - AllDataConversion(ADR, 1)) / AllDataConversion(ADR, 0))
                    AllData(ADR, DsgnActive) = CStr(value)
                Else
                    ' In metric mode only the pressure slot is converted; other metric inputs are
                    ' stored as typed.
                    If MetricUnits And ADR = 1070 Then
                        If AppMain.TsPressureBar.Checked Then
                            ' With the bar option checked, 2 is stored as 200000, which is bar to
                            ' pascal; otherwise the factor 101325 applies.
                            AllData(ADR, DsgnActive) = CStr(ConvertDbl(newinputtekst) * 100000)
                        Else
                            AllData(ADR, DsgnActive) = CStr(ConvertDbl(newinputtekst) * 101325)
                        End If
                    Else
                        AllData(ADR, DsgnActive) = newinputtekst
                    End If
                End If
            End If
        Else
            ObjectWarning(sender, False, False)
        End If
    End Sub
    Private Sub TbScaleUpNewVesselDiameter_leave(sender As Object, e As System.EventArgs) Handles TbScaleUpNewVesselDiameter.Leave
        ' In non-metric mode the limits are scaled by about 39.37, giving roughly 0.39 to 3937
        ' instead of 0.01 to 100.
        Dim InchToMetricConversion As Double = 1 / 0.0254
        If MetricUnits Then
            InchToMetricConversion = 1
        End If
        newinputtekst = sender.Text
        ' Out-of-range input puts the earlier text back and does not call GetInputDoubleScaleUp.
        If ConvertDbl(newinputtekst) < 0.01 * InchToMetricConversion Or ConvertDbl(newinputtekst) > 100 * InchToMetricConversion Then
            TbScaleUpNewVesselDiameter.Text = oldinputtekst
        Else
            GetInputDoubleScaleUp(sender, 1068)
            ' This comparison uses the trimmed newinputtekst, so changing only the spaces does not
            ' redraw.
            If oldinputtekst <> newinputtekst Then
                UpdateScaleUpVesselDrawings()
            End If
        End If
    End Sub

    Private Sub TbScaleUpNewVesselDiameter_gotfocus(sender As Object, e As System.EventArgs) Handles TbScaleUpNewVesselDiameter.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbScaleUpNewSSD_leave(sender As Object, e As System.EventArgs) Handles TbScaleUpNewSSD.Leave
        newinputtekst = sender.Text
        ' A zero or negative SSD puts the earlier text back.
        If ConvertDbl(newinputtekst) <= 0 Then
            TbScaleUpNewSSD.Text = oldinputtekst
        Else
            GetInputDoubleScaleUp(sender, 1069)
            If oldinputtekst <> newinputtekst Then
                UpdateScaleUpVesselDrawings()
            End If
        End If
    End Sub

    Private Sub TbScaleUpNewSSD_gotfocus(sender As Object, e As System.EventArgs) Handles TbScaleUpNewSSD.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbScaleUpNewPressure_leave(sender As Object, e As System.EventArgs) Handles TbScaleUpNewPressure.Leave
        newinputtekst = sender.Text
        ' Pressure has the same positive-only check, but a change does not redraw the drawings.
        If ConvertDbl(newinputtekst) <= 0 Then
            TbScaleUpNewPressure.Text = oldinputtekst
        Else
            GetInputDoubleScaleUp(sender, 1070)
        End If
    End Sub

    Private Sub TbScaleUpNewPressure_gotfocus(sender As Object, e As System.EventArgs) Handles TbScaleUpNewPressure.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub CbScaleUpCriterion_leave(sender As Object, e As System.EventArgs) Handles CbScaleUpCriterion.Leave
        ' The criterion text is stored without validation or conversion.
        AllData(1071, DsgnActive) = sender.text
    End Sub

    Private Sub BtnScaleUp_Click(sender As Object, e As System.EventArgs) Handles BtnScaleUp.Click
        DoScaleUp()
    End Sub

    Private Sub BtnScaleUpCancel_Click(sender As Object, e As System.EventArgs) Handles BtnScaleUpCancel.Click
        ' Restores all four slots from the backups, so any edits made in the dialog are discarded.
        AllData(1068, DsgnActive) = ScaleupNewDiameterBackup
        AllData(1069, DsgnActive) = ScaleupNewSSDBackup
        AllData(1070, DsgnActive) = ScaleupNewPressureBackup
        AllData(1071, DsgnActive) = ScaleupNewCriterionBackup
    End Sub

    Private Sub ScaleUpPanel_formclosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Runs on every close, whichever way the form is closed.
        AllData(1068, DsgnActive) = ScaleupNewDiameterBackup
        AllData(1069, DsgnActive) = ScaleupNewSSDBackup
        AllData(1070, DsgnActive) = ScaleupNewPressureBackup
        AllData(1071, DsgnActive) = ScaleupNewCriterionBackup
    End Sub
   
#Region "APPLY INPUTS WITH LEAVING OBJECTS"

    ''' <summary>
    ''' Sending Tab here moves focus away from the active box, which raises its Leave event and
    ''' applies the typed value.
    ''' </summary>
    Private Sub GbScaleUpPreview_click(sender As Object, e As System.EventArgs) Handles GbScaleUpPreview.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub PbScaleUpCurrent_Click(sender As Object, e As System.EventArgs) Handles PbScaleUpCurrent.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub PbScaleUpNew_Click(sender As Object, e As System.EventArgs) Handles PbScaleUpNew.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub LblScaleUpDiameter_Click(sender As Object, e As System.EventArgs) Handles LblScaleUpDiameter.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub LblScaleUpSSD_Click(sender As Object, e As System.EventArgs) Handles LblScaleUpSSD.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub LblScaleUpPressure_Click(sender As Object, e As System.EventArgs) Handles LblScaleUpPressure.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub LblScaleUpCriterion_Click(sender As Object, e As System.EventArgs) Handles LblScaleUpCriterion.Click
        SendKeys.Send("{TAB}")
    End Sub
    Private Sub LblScaleUpNewDiameter_Click(sender As Object, e As System.EventArgs) Handles LblScaleUpNewDiameter.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub LblScaleUpNewSSD_Click(sender As Object, e As System.EventArgs) Handles LblScaleUpNewSSD.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub LblScaleUpNewPressure_Click(sender As Object, e As System.EventArgs) Handles LblScaleUpNewPressure.Click
        SendKeys.Send("{TAB}")
    End Sub


    Private Sub TbScaleUpVesselDiameter_click(sender As Object, e As System.EventArgs) Handles TbScaleUpVesselDiameter.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TbScaleUpSSD_Click(sender As Object, e As System.EventArgs) Handles TbScaleUpSSD.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TbScaleUpPressure_Click(sender As Object, e As System.EventArgs) Handles TbScaleUpPressure.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub FrameScaleupVessel_Click(sender As Object, e As System.EventArgs) Handles FrameScaleupVessel.Click
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub PanelScaleUp_Click(sender As Object, e As System.EventArgs) Handles Me.Click
        SendKeys.Send("{TAB}")
    End Sub
#End Region


End Class
