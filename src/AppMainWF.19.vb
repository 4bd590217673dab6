' Handles focus and leave events for the level, volume, liquid-property and particle inputs of the
' main form. Each GotFocus handler saves the control's text in the shared oldinputtekst, and the
' matching Leave handler acts only when the trimmed text has changed. It then writes the entry
' into an AllData slot for the active design DsgnActive through an Invoer helper, given a slot
' number and sometimes bounds, and recalculates with CalculateAndLVupdate or its NoDrawing
' variant. The comparison only works if a control's GotFocus runs before its Leave, so
' oldinputtekst holds that same control's earlier text.
Imports FenviNo.UserChecks
Imports Microsoft.Web.WebView2.Core
Imports FenviNo.StringValueConversion


Partial Public Class AppMainWF
    Inherits Form

    ''' <summary>
    ''' Saves the level text so a later edit can be told apart from a plain focus change.
    ''' </summary>
    Private Sub TB020liquidlevel_gotfocus(sender As Object, e As EventArgs) Handles TB020level.GotFocus
        oldinputtekst = CStr(sender.Text)
    End Sub

    ''' <summary>
    ''' Stores level indicator 1 in slot 1221, limited to between zero and the vessel height, and
    ''' then refreshes the sketch and, if it is showing, the report.
    ''' </summary>
    Private Sub TbLevelIndicator1_leave(sender As Object, e As EventArgs) Handles TbLevelIndicator1.Leave
        newinputtekst = CStr(sender.Text)
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' VesselHeight is divided by 0.0254 (metres per inch) for imperial units, so the upper
            ' limit is in the units shown; a 2 m vessel allows up to about 78.74.
            If MetricUnits Then
                InvoerDoubleLimit(sender, 1221, 0, VesselHeight(DsgnActive))
            Else
                InvoerDoubleLimit(sender, 1221, 0, VesselHeight(DsgnActive) / 0.0254)
            End If
            ' Only the sketch and report are refreshed here; no full recalculation is run.
            If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub

    Private Sub TbLevelIndicator1_gotfocus(sender As Object, e As EventArgs) Handles TbLevelIndicator1.GotFocus
        oldinputtekst = CStr(sender.Text)
    End Sub

    ''' <summary>
    ''' Same as indicator 1, but for slot 1222.
    ''' </summary>
    Private Sub TbLevelIndicator2_leave(sender As Object, e As EventArgs) Handles TbLevelIndicator2.Leave
        newinputtekst = CStr(sender.Text)
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            If MetricUnits Then
                InvoerDoubleLimit(sender, 1222, 0, VesselHeight(DsgnActive))
            Else
                InvoerDoubleLimit(sender, 1222, 0, VesselHeight(DsgnActive) / 0.0254)
            End If
            If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub

    Private Sub TbLevelIndicator2_gotfocus(sender As Object, e As EventArgs) Handles TbLevelIndicator2.GotFocus
        oldinputtekst = CStr(sender.Text)
    End Sub

    ''' <summary>
    ''' Sets the operating volume and derives the liquid level from it; slots 1087 and 1088 keep the
    ''' user's raw volume text in imperial and metric units respectively.
    ''' </summary>
    Private Sub TB041volume_leave(sender As Object, e As EventArgs) Handles TB041volume.Leave
        newinputtekst = CStr(sender.Text)
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then

            ' Blank, zero or negative entries are rejected by restoring the saved text, and
            ' newinputtekst is reset so both shared strings stay equal.
            If Trim(sender.text) = "" Or ConvertDbl(sender.text) <= 0 Then
                sender.Text = oldinputtekst
                newinputtekst = oldinputtekst
            Else
                ' For a horizontal cylinder, a volume at or above its total volume fills the
                ' vessel: the level takes VesselT(0), the volume takes the total, and both text
                ' boxes are rewritten from the stored values.
                If VesselStyle(DsgnActive) = "Cylindrical - Horizontal" AndAlso ValueFromObjectDouble(AppMain.TB041volume, 72) >= TotalVolumeHorizontalVessel(DsgnActive) Then
                    ' Both raw-text slots are cleared so no earlier entry outlives the filled
                    ' state.
                    AllData(1087, DsgnActive) = ""
                    AllData(1088, DsgnActive) = ""
                    AllData(69, DsgnActive) = VesselT(0, DsgnActive)
                    AllData(72, DsgnActive) = TotalVolumeHorizontalVessel(DsgnActive)
                    AllData(73, DsgnActive) = GassedOperatingLevel(DsgnActive)
                    AppMain.TB020level.Text = DecSepUI(StringFromDouble(AllData(69, DsgnActive), 69))
                    AppMain.TB041volume.Text = OperatingVolumeString(DsgnActive)
                    CalculateAndLVupdate(DsgnActive)
                Else
                    ' Cleared first so that at most one of the two raw-text slots holds a value
                    ' after this branch.
                    AllData(1087, DsgnActive) = ""
                    AllData(1088, DsgnActive) = ""
                    Dim thisvol As Double = ConvertDbl(newinputtekst)
                    If MetricUnits = False Then
                        ' Dividing by 264.1720524 (US gallons per cubic metre) converts imperial
                        ' input to cubic metres before comparing with TotalVesselVolume; for
                        ' example, 528.34 gallons becomes 2.0.
                        thisvol /= 264.1720524
                    End If
                    If thisvol <= TotalVesselVolume(DsgnActive) Then
                        If MetricUnits Then
                            If ConvertDbl(Trim(newinputtekst)) > 0.0D Then
                                ' Commas become dots so the stored text uses a dot as the decimal
                                ' separator.
                                AllData(1088, DsgnActive) = Trim(newinputtekst).Replace(",", ".")
                            End If
                        Else
                            If ConvertDbl(Trim(newinputtekst)) > 0.0D Then
                                AllData(1087, DsgnActive) = Trim(newinputtekst).Replace(",", ".")
                            End If
                        End If
                        InvoerDouble(sender, 72)
                    Else
                        ' When the entry is larger than the vessel, the volume is capped at the
                        ' vessel's total and the raw text is left cleared.
                        AllData(72, DsgnActive) = TotalVesselVolume(DsgnActive)
                    End If
                    ' The level and gassed level are derived again from the new volume, so they
                    ' follow whichever branch set slot 72.
                    AllData(69, DsgnActive) = CStr(LiquidLvl(DsgnActive))
                    AllData(73, DsgnActive) = GassedOperatingLevel(DsgnActive)
                    CalculateAndLVupdate(DsgnActive)
                End If
            End If

        End If
    End Sub

    Private Sub TB041volume_gotfocus(sender As Object, e As EventArgs) Handles TB041volume.GotFocus
        oldinputtekst = CStr(sender.Text)
    End Sub

    Private Sub TB021density1_leave(sender As Object, e As EventArgs) Handles TB021density1.Leave
        newinputtekst = CStr(sender.Text)
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Blank or negative density is reverted; zero is allowed because the test is strictly
            ' below zero.
            If Trim(sender.text) = "" Or ConvertDbl(sender.text) < 0 Then
                sender.Text = oldinputtekst
                newinputtekst = oldinputtekst
            Else
                InvoerDouble(sender, 76)
                ' The particle displays are refreshed after slot 76 changes, before the
                ' recalculation.
                ParticleFSVDisplay()
                ParticleVolFracDisplay()
                CalculateAndLVupdateNoDrawing(DsgnActive)
            End If
        End If
    End Sub

    Private Sub TB021density1_gotfocus(sender As Object, e As EventArgs) Handles TB021density1.GotFocus
        oldinputtekst = CStr(sender.Text)
    End Sub

    Private Sub TB022viscosity1_leave(sender As Object, e As EventArgs) Handles TB022viscosity1.Leave
        newinputtekst = CStr(sender.Text)
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Blank or negative viscosity is reverted; otherwise the value is stored in slot 78,
            ' bounded from zero to 1e10, and a recalculation with drawing follows.
            If Trim(sender.text) = "" Or ConvertDbl(sender.text) < 0 Then
                sender.Text = oldinputtekst
                newinputtekst = oldinputtekst
            Else
                InvoerDoubleLimit(sender, 78, 0, 1.0E+10)
                CalculateAndLVupdate(DsgnActive)
            End If
        End If
    End Sub
    Private Sub TB022viscosity1_gotfocus(sender As Object, e As EventArgs) Handles TB022viscosity1.GotFocus
        oldinputtekst = CStr(sender.Text)
    End Sub

    Private Sub TB023flowindex1_leave(sender As Object, e As EventArgs) Handles TB023flowindex1.Leave
        newinputtekst = CStr(sender.Text)
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Flow index goes to slot 79, bounded from -10 to 10; no blank check is made here.
            InvoerDoubleLimit(sender, 79, -10, 10)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TB023flowindex1_gotfocus(sender As Object, e As EventArgs) Handles TB023flowindex1.GotFocus
        oldinputtekst = CStr(sender.Text)
    End Sub

    Private Sub TB023viscosity2_leave(sender As Object, e As EventArgs) Handles TB023viscosity2.Leave
        newinputtekst = CStr(sender.Text)
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Second-liquid viscosity goes to slot 90, bounded from zero to 1e10.
            InvoerDoubleLimit(sender, 90, 0, 1.0E+10)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TB023viscosity2_gotfocus(sender As Object, e As EventArgs) Handles TB023viscosity2.GotFocus
        oldinputtekst = CStr(sender.Text)
    End Sub

    ''' <summary>
    ''' Combo entries can carry a fluid label; labels are stripped so only the number is checked.
    ''' </summary>
    Private Sub CB024heatcapacity_leave(sender As Object, e As EventArgs) Handles CB024heatcapacity.Leave

        newinputtekst = CStr(sender.Text)
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then

            ' Has to come before the "(Water)" removal, otherwise the label would already be gone
            ' and this match could not happen.
            newinputtekst = newinputtekst.Replace("0.9989 (Water)", "0.998852 (Water)")
            newinputtekst = newinputtekst.Replace("(Water)", "")
            newinputtekst = newinputtekst.Replace("(Ethylene Glycol)", "")
            newinputtekst = newinputtekst.Replace("(Propylene Glycol)", "")
            newinputtekst = newinputtekst.Replace("(Mineral Oil)", "")

            ' A non-positive number after stripping puts back the saved text; newinputtekst keeps
            ' the stripped text.
            If ConvertDbl(newinputtekst) <= 0 Then
                sender.text = oldinputtekst

            Else
                InvoerDouble(sender, 176)
                ' Slot 83 is kept equal to slot 176 before heat transfer is recalculated.
                AllData(83, DsgnActive) = AllData(176, DsgnActive)
                CalcHeatTransfer(DsgnActive)
                CalculateAndLVupdateNoDrawing(DsgnActive)

            End If


        End If

    End Sub

    Private Sub CB024heatcapacity_gotfocus(sender As Object, e As EventArgs) Handles CB024heatcapacity.GotFocus
        oldinputtekst = CStr(sender.Text)

    End Sub

    Private Sub CBViscTempExpB_leave(sender As Object, e As EventArgs) Handles CBViscTempExpB.Leave
        newinputtekst = CStr(sender.Text)
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            'Try putting in the equvalent number which is hard coded here, as elsewhere
            If newinputtekst.ToUpper.Contains("NO EFFECT") Then
                AllData(1089, DsgnActive) = "0"
            ElseIf newinputtekst.ToUpper.Contains("STANDARD") Then
                AllData(1089, DsgnActive) = "1000"
            ElseIf newinputtekst.ToUpper.Contains("(STRONGEST") Then
                AllData(1089, DsgnActive) = "10000"
            ElseIf newinputtekst.ToUpper.Contains("VERY STRONG") Then
                AllData(1089, DsgnActive) = "7000"
            ElseIf newinputtekst.ToUpper.Contains("(STRONG") Then
                AllData(1089, DsgnActive) = "4000"
            Else
                ' Text matching no keyword is taken as a number and limited to 0 to 10000.
                InvoerDoubleSetLimit(sender, 1089, 0, 10000) 'invoer switch regulation only
            End If

            ' Heat transfer is recalculated on every change, whether the value came from a keyword
            ' or a number.
            CalcHeatTransfer(DsgnActive)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub CBViscTempExpB_gotfocus(sender As Object, e As EventArgs) Handles CBViscTempExpB.GotFocus
        oldinputtekst = CStr(sender.Text)
    End Sub

    ''' <summary>
    ''' Same label stripping as heat capacity, without the water precision swap; the value goes to
    ''' slot 177.
    ''' </summary>
    Private Sub CB024heatconductivity_leave(sender As Object, e As EventArgs) Handles CB024heatconductivity.Leave

        newinputtekst = CStr(sender.Text)
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then

            newinputtekst = newinputtekst.Replace("(Water)", "")
            newinputtekst = newinputtekst.Replace("(Ethylene Glycol)", "")
            newinputtekst = newinputtekst.Replace("(Propylene Glycol)", "")
            newinputtekst = newinputtekst.Replace("(Mineral Oil)", "")

            If ConvertDbl(newinputtekst) <= 0 Then
                sender.text = oldinputtekst

            Else
                InvoerDouble(sender, 177)
                CalcHeatTransfer(DsgnActive)
                CalculateAndLVupdateNoDrawing(DsgnActive)

            End If


        End If


    End Sub

    Private Sub CB024heatconductivity_gotfocus(sender As Object, e As EventArgs) Handles CB024heatconductivity.GotFocus
        oldinputtekst = CStr(sender.Text)

    End Sub

    Private Sub TB024yieldstress1_leave(sender As Object, e As EventArgs) Handles TB024yieldstress1.Leave
        newinputtekst = CStr(sender.Text)
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Yield stress goes to slot 80, and the sketch is then redrawn separately because the
            ' recalculation used here does not draw.
            InvoerDouble(sender, 80)
            CalculateAndLVupdateNoDrawing(DsgnActive)
            If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
        End If
    End Sub

    Private Sub TB024yieldstress1_gotfocus(sender As Object, e As EventArgs) Handles TB024yieldstress1.GotFocus
        oldinputtekst = CStr(sender.Text)
    End Sub

    Private Sub TB025density2_leave(sender As Object, e As EventArgs) Handles TB025density2.Leave
        newinputtekst = CStr(sender.Text)
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Second-liquid density goes to slot 88 with no bounds or blank check.
            InvoerDouble(sender, 88)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TB025density2_gotfocus(sender As Object, e As EventArgs) Handles TB025density2.GotFocus
        oldinputtekst = CStr(sender.Text)
    End Sub

    Private Sub TB049solidsdescription_leave(sender As Object, e As EventArgs) Handles TB049solidsdescription.Leave
        newinputtekst = CStr(sender.Text)
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Solids description is stored as text in slot 118.
            InvoerString(sender, 118)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TB049solidsdescription_gotfocus(sender As Object, e As EventArgs) Handles TB049solidsdescription.GotFocus
        oldinputtekst = CStr(sender.Text)
    End Sub

    Private Sub TB051particlediaCB_leave(sender As Object, e As EventArgs) Handles CB051particledia.Leave
        newinputtekst = CStr(sender.Text)
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' The entry is converted by ParticleMeshToDtekst and written back to the control,
            ' because InvoerDoubleSetLimit reads the control, not newinputtekst.
            newinputtekst = ParticleMeshToDtekst(newinputtekst)
            sender.text = newinputtekst
            ' Particle diameter goes to slot 122, limited to 0 to 0.254.
            InvoerDoubleSetLimit(sender, 122, 0, 0.254)

            ParticleFSVDisplay()
            ' The particle displays and the diameter check run before the recalculation so they
            ' see the new slot 122.
            CheckParticleD()
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TB051particlediaCB_gotfocus(sender As Object, e As EventArgs) Handles CB051particledia.GotFocus
        oldinputtekst = CStr(sender.Text)
    End Sub

    Private Sub TB052particlefsv_leave(sender As Object, e As EventArgs) Handles TB052particlefsv.Leave
        newinputtekst = CStr(sender.Text)
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then

            ' Slot 125 is limited to -10 to 10, and the same particle refresh and check follow as
            ' for the diameter.
            InvoerDoubleSetLimit(sender, 125, -10, 10)
            ParticleFSVDisplay()
            CheckParticleD()
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

End Class
