' Handlers for the design form's material, liquid, viscosity-model, safety and process-gas combo
' boxes, which copy the chosen entry into the AllData table under the active design column
' DsgnActive and then recalculate. Each GotFocus handler records the box's text in the shared
' field oldinputtekst, and most Leave handlers skip their work when the trimmed text still equals
' it, so that comparison relies on focus having entered through the matching GotFocus. Choosing a
' known liquid or gas fills density, viscosity, molecular weight or Cp/Cv from lookup arrays read
' at the same index as the name array, and locks those boxes. An unknown name unlocks them for
' manual entry. Most Leave handlers end by calling CalculateAndLVupdate or its NoDrawing variant.
Imports WF = System.Windows.Forms

Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unlike the other Leave handlers, this one stores the material in slot 41 and recalculates on
    ''' every Leave, changed or not. Only the sketch redraw depends on the text having changed and
    ''' the drawing being visible.
    ''' </summary>
    Private Sub CB008wettedmaterial_leave(sender As Object, e As EventArgs) Handles CB008wettedmaterial.Leave
        newinputtekst = CB008wettedmaterial.Text
        AllData(41, DsgnActive) = Trim(newinputtekst)
        SetStandardShaftMaterialProperties(DsgnActive)
        CalculateAndLVupdateNoDrawing(DsgnActive)
        ' This comparison comes after the recalculation, so an unchanged entry still refreshes the
        ' results but does not redraw the sketch.
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            If DrawingVisible() = True Then
                DrawTankSketch(DsgnActive, 0)
            End If
        End If
    End Sub

    Private Sub CB008wettedmaterial_gotfocus(sender As Object, e As EventArgs) Handles CB008wettedmaterial.GotFocus
        oldinputtekst = CB008wettedmaterial.Text
        ' Entering the material box also closes the vessel bottom and head panels and hides the
        ' vessel-style group.
        CloseVesselBottomAndHeadPanels(True)
        HideGrbVesselStyle()
    End Sub

    ''' <summary>
    ''' The whole handler is skipped when the trimmed text matches the text captured at GotFocus.
    ''' </summary>
    Public Sub CB012primaryliquid_leave(sender As Object, e As EventArgs) Handles CB012primaryliquid.Leave
        If Trim(sender.text) <> Trim(oldinputtekst) Then
            ' UndoMakeCopy runs before any AllData slot is written, so whatever it captures comes
            ' before this edit.
            UndoMakeCopy()
            Dim lInd As Integer
            Dim found As Boolean = False

            newinputtekst = sender.text.trim()
            ' For example, clearing the box and tabbing away restores AllData(75, 0), the value
            ' held in design column 0, and writes it back to the box instead of storing an empty
            ' name.
            If newinputtekst = "" Then
                newinputtekst = AllData(75, 0)
                CB012primaryliquid.Text = newinputtekst
            End If
            AllData(75, DsgnActive) = newinputtekst
            Dim sLiquidName As String = newinputtekst
            ' Only positions 0 through 32 of LiquidNames are searched, and the name must match
            ' exactly. The index lInd then reads density, viscosity, exponent and yield stress
            ' from the arrays that line up with LiquidNames.
            For lInd = 0 To 32
                If LiquidNames(lInd) = sLiquidName Then

                    ' For water, the properties come from the process temperature rather than the
                    ' table. Viscosity is multiplied by 1000, so 0.001002 becomes 1.002 and is
                    ' shown as "1.0".
                    If sLiquidName = "Water (T-dependent)" Then
                        If MetricUnits Then
                            AppMain.TB021density1.Text = Format(DensityWaterProcessTemp, "0.0")
                        Else
                            AppMain.TB021density1.Text = Format(DensityWaterProcessTemp() * 0.001, "0.0###")
                        End If
                        AppMain.TB022viscosity1.Text = Format(1000 * ViscosityWaterProcessTemp, "0.0#")
                        AllData(78, DsgnActive) = Format(1000 * ViscosityWaterProcessTemp, "0.0#")
                        AllData(76, DsgnActive) = Format(DensityWaterProcessTemp, "0.0")
                        AppMain.CB013viscmodel1.SelectedItem = "Newtonian"
                        AllData(77, DsgnActive) = "Newtonian"
                        AllData(79, DsgnActive) = "1.0"
                        AllData(80, DsgnActive) = ""
                    ElseIf sLiquidName.Contains("Paper Pulp") Then
                        If MetricUnits Then
                            AppMain.TB021density1.Text = LiquidDensities(lInd)
                        Else
                            ' For example, a table density "998" is shown as 998 × 0.001 = 0.998,
                            ' formatted "0.998", while slot 76 keeps the unscaled "998".
                            AppMain.TB021density1.Text = Format(ConvertDbl(LiquidDensities(lInd)) * 0.001, "0.0###")
                        End If
                        AppMain.TB022viscosity1.Text = LiquidViscosities(lInd)

                        AllData(78, DsgnActive) = LiquidViscosities(lInd)
                        AllData(76, DsgnActive) = LiquidDensities(lInd)
                        AppMain.CB013viscmodel1.SelectedItem = "Yield Stress"
                        AllData(77, DsgnActive) = "Yield Stress"
                        AllData(79, DsgnActive) = LiquidPowerLawExponent(lInd)
                        AllData(80, DsgnActive) = LiquidYieldStress(lInd)
                    Else
                        If MetricUnits Then
                            AppMain.TB021density1.Text = LiquidDensities(lInd)
                        Else
                            AppMain.TB021density1.Text = Format(ConvertDbl(LiquidDensities(lInd)) * 0.001, "0.0###")
                        End If
                        AppMain.TB022viscosity1.Text = LiquidViscosities(lInd)
                        AllData(78, DsgnActive) = LiquidViscosities(lInd)
                        AllData(76, DsgnActive) = LiquidDensities(lInd)
                        AppMain.CB013viscmodel1.SelectedItem = "Newtonian"
                        AllData(77, DsgnActive) = "Newtonian"
                        AllData(79, DsgnActive) = "1.0"
                        AllData(80, DsgnActive) = ""
                    End If

                    ' A matched liquid locks its property boxes because their values come from the
                    ' table.
                    ObjectDisable(AppMain.TB021density1, False, False)
                    ObjectDisable(AppMain.CB013viscmodel1, False, False)
                    ObjectDisable(AppMain.TB022viscosity1, False, False)
                    ObjectDisable(AppMain.TB023flowindex1, False, True)
                    ObjectDisable(AppMain.TB024yieldstress1, False, True)
                    found = True
                    Exit For
                End If
            Next
            ' No match means a user-defined liquid, so all five property boxes are unlocked. The
            ' values already in AllData slots 76 to 80 are left unchanged.
            If found = False Then
                ObjectEnable(AppMain.TB021density1, False, False)
                ObjectEnable(AppMain.CB013viscmodel1, False, False)
                ObjectEnable(AppMain.TB022viscosity1, False, False)
                ObjectEnable(AppMain.TB023flowindex1, False, False)
                ObjectEnable(AppMain.TB024yieldstress1, False, False)
            End If
            ' Slot 1104 records whether the primary liquid came from the table. Slot 1106 below
            ' records the IsStandardGas result in the same way.
            AllData(1104, DsgnActive) = found

            VisibilityLiquidForm()
            ParticleFSVDisplay()
            ParticleVolFracDisplay()
            If IsStandardGas() Then
                DiffusionCstring(-1, True, True)
                AllData(1106, DsgnActive) = True
            Else
                AllData(1106, DsgnActive) = False
            End If
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub

    ''' <summary>
    ''' Both liquid boxes are reset from AllData first, so oldinputtekst holds the stored name
    ''' rather than any unsaved text.
    ''' </summary>
    Private Sub CB012primaryliquid_gotfocus(sender As Object, e As EventArgs) Handles CB012primaryliquid.GotFocus
        AppMain.CB012primaryliquid.Text = AllData(75, DsgnActive)
        AppMain.CB015secondaryliquid.Text = AllData(87, DsgnActive)
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' Only the three named models change the flow-index and yield-stress boxes, and any other text
    ''' skips all three blocks. Newtonian forces exponent "1.0" and clears the yield stress, while
    ''' Power Law clears only the yield stress and keeps the exponent.
    ''' </summary>
    Private Sub CB013viscmodel1_leave(sender As Object, e As EventArgs) Handles CB013viscmodel1.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            If AppMain.CB013viscmodel1.Text = "Newtonian" Then
                ObjectDisable(AppMain.TB023flowindex1, False, True)
                ObjectDisable(AppMain.TB024yieldstress1, False, True)
                AllData(79, DsgnActive) = "1.0"
                AllData(80, DsgnActive) = ""
            End If
            If AppMain.CB013viscmodel1.Text = "Power Law" Then
                ObjectEnable(AppMain.TB023flowindex1, False, False)
                ObjectDisable(AppMain.TB024yieldstress1, False, True)
                AllData(80, DsgnActive) = ""
            End If
            If AppMain.CB013viscmodel1.Text = "Yield Stress" Then
                ObjectEnable(AppMain.TB023flowindex1, False, False)
                ObjectEnable(AppMain.TB024yieldstress1, False, False)
            End If
            ' InvoerString is given slot 77, the same slot the primary-liquid handler fills with
            ' the model name.
            InvoerString(sender, 77)
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    Private Sub CB013viscmodel1_gotfocus(sender As Object, e As EventArgs) Handles CB013viscmodel1.GotFocus
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' The safety choice goes to InvoerString with slot 82 and triggers no recalculation. The
    ''' report file is rewritten only while the report tab is selected on the right tab control.
    ''' </summary>
    Private Sub CB014safetyliquid1_leave(sender As Object, e As EventArgs) Handles CB014safetyliquid1.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerString(sender, 82)
            Select Case AppMain.TabControlRight.SelectedTab.name
                Case "TabReportList"
                    WriteReportFile(DsgnActive)
            End Select
        End If
    End Sub
    Private Sub CB014safetyliquid1_gotfocus(sender As Object, e As EventArgs) Handles CB014safetyliquid1.GotFocus
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' Unlike the primary handler, the blank fallback and the write to slot 87 happen before the
    ''' change check, so they run even when the text is unchanged, and no undo copy is taken.
    ''' </summary>
    Public Sub CB015secondaryliquid_leave(sender As Object, e As EventArgs) Handles CB015secondaryliquid.Leave
        Dim sLiquidName As String
        Dim lInd As Integer
        Dim found As Boolean = False
        newinputtekst = sender.text
        If newinputtekst.Trim() = "" Then
            newinputtekst = AllData(87, 0)
            CB015secondaryliquid.Text = newinputtekst
        End If
        AllData(87, DsgnActive) = newinputtekst

        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            sLiquidName = sender.Text
            ' Only positions 0 through 28 of LiquidNames are searched here.
            For lInd = 0 To 28
                If LiquidNames(lInd) = sLiquidName Then
                    If sLiquidName = "Water (T-dependent)" Then
                        If MetricUnits Then
                            AppMain.TB025density2.Text = Format(DensityWaterProcessTemp, "0.0")
                        Else
                            AppMain.TB025density2.Text = Format(DensityWaterProcessTemp() * 0.001, "0.0###")
                        End If
                        AppMain.TB023viscosity2.Text = Format(1000 * ViscosityWaterProcessTemp, "0.0#")
                        AllData(90, DsgnActive) = Format(1000 * ViscosityWaterProcessTemp, "0.0#")
                        AllData(88, DsgnActive) = Format(DensityWaterProcessTemp, "0.0")
                    Else
                        If MetricUnits Then
                            AppMain.TB025density2.Text = LiquidDensities(lInd)
                        Else
                            AppMain.TB025density2.Text = Format(ConvertDbl(LiquidDensities(lInd)) * 0.001, "0.0###")
                        End If
                        AppMain.TB023viscosity2.Text = LiquidViscosities(lInd)
                        AllData(90, DsgnActive) = LiquidViscosities(lInd)
                        AllData(88, DsgnActive) = LiquidDensities(lInd)
                    End If

                    ' Each matched secondary liquid is stored as Newtonian in slot 89. Water takes
                    ' its density and viscosity from the process temperature, as in the primary
                    ' handler.
                    AllData(89, DsgnActive) = "Newtonian"
                    ObjectDisable(AppMain.TB025density2, False, False)
                    ObjectDisable(AppMain.TB023viscosity2, False, False)
                    found = True
                    Exit For
                End If
            Next

            ' An unknown name unlocks density and viscosity and also the safety and interaction
            ' boxes.
            If found = False Then
                ObjectEnable(AppMain.TB025density2, False, False)
                ObjectEnable(AppMain.TB023viscosity2, False, False)
                ObjectEnable(AppMain.CB017safetyliquid2, False, False)
                ObjectEnable(AppMain.CB369liquidInteraction, False, False)
            End If

            AllData(1105, DsgnActive) = found
            ' This check runs after the lookup and takes precedence over it. "(None)" or blank
            ' text locks the safety and interaction boxes, and any other name unlocks them, so a
            ' matched liquid also gets both boxes enabled.
            If sLiquidName = "(None)" Or Trim(sender.text) = "" Then
                ObjectDisable(AppMain.TB025density2, False, False)
                ObjectDisable(AppMain.TB023viscosity2, False, False)
                ObjectDisable(AppMain.CB017safetyliquid2, False, True)
                ObjectDisable(AppMain.CB369liquidInteraction, False, True)
            Else
                ObjectEnable(AppMain.CB017safetyliquid2, False, False)
                ObjectEnable(AppMain.CB369liquidInteraction, False, False)
            End If

            newinputtekst = sender.Text
            InvoerString(sender, 87)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub CB015secondaryliquid_gotfocus(sender As Object, e As EventArgs) Handles CB015secondaryliquid.GotFocus
        AppMain.CB012primaryliquid.Text = AllData(75, DsgnActive)
        AppMain.CB015secondaryliquid.Text = AllData(87, DsgnActive)
        ' Uses the same reset as the primary box's GotFocus, so whichever liquid box is entered
        ' captures its stored name.
        oldinputtekst = sender.Text
    End Sub

    Private Sub CB017safetyliquid2_leave(sender As Object, e As EventArgs) Handles CB017safetyliquid2.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Follows the same pattern as the primary safety box, passing slot 94 instead of 82.
            InvoerString(sender, 94)
            Select Case AppMain.TabControlRight.SelectedTab.name
                Case "TabReportList"
                    WriteReportFile(DsgnActive)
            End Select
        End If
    End Sub
    Private Sub CB017safetyliquid2_gotfocus(sender As Object, e As EventArgs) Handles CB017safetyliquid2.GotFocus
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' The gas-derived boxes are unlocked and slot 1106 is cleared first. They are locked again
    ''' only when the name matches one of ProcessGasName positions 0 through 22, so a custom gas
    ''' leaves them editable.
    ''' </summary>
    Private Sub CB018processgas_leave(sender As Object, e As EventArgs) Handles CB018processgas.Leave
        If Trim(sender.text) <> Trim(oldinputtekst) Then
            Dim sGasname As String = AppMain.CB018processgas.Text
            Dim lInd As Integer
            ObjectEnable(AppMain.CB020molecularweight, False, False)
            ObjectEnable(AppMain.CB021gascpcvratio, False, False)
            ObjectEnable(AppMain.TB057gasdiffcoeff, False, False)
            AllData(1106, DsgnActive) = False
            For lInd = 0 To 22
                If ProcessGasName(lInd) = sGasname Then
                    AllData(1106, DsgnActive) = True
                    Select Case AppMain.CB018processgas.Text
                        Case "Air (O₂ Enriched)"
                            '' calculate molecular weight based on nitrogen + oxygen content
                            Dim moleFractionO2 As Double = ConvertDbl(AllData(1127, DsgnActive))
                            Dim O2MW As Double = 31.998
                            Dim N2MW As Double = 28.163
                            ' A stored fraction that ConvertDbl turns into zero is replaced by
                            ' 0.2095. Example: 0.2095 × 31.998 + 0.7905 × 28.163 = 28.966, stored
                            ' and shown as "28.97"; a fraction of 0.3 gives "29.31".
                            If moleFractionO2 = 0 Then
                                moleFractionO2 = 0.2095
                                AllData(1127, DsgnActive) = "0.2095"
                                AppMain.TbMoleFractionO2.text = "0.2095"
                            End If
                            Dim Molewt As Double = moleFractionO2 * O2MW + (1 - moleFractionO2) * N2MW
                            AppMain.CB020molecularweight.Text = Format(Molewt, "0.00")
                            AllData(140, DsgnActive) = Format(Molewt, "0.00")
                        Case "Air"
                            AppMain.CB020molecularweight.Text = ProcessGasMw(lInd)
                            AppMain.TbMoleFractionO2.text = "0.2095"
                        Case "Oxygen (O₂)"
                            AppMain.CB020molecularweight.Text = ProcessGasMw(lInd)
                            AppMain.TbMoleFractionO2.text = "1.0"
                        Case Else
                            AppMain.CB020molecularweight.Text = ProcessGasMw(lInd)
                            AppMain.TbMoleFractionO2.text = ""
                            AllData(1127, DsgnActive) = ""
                    End Select
                    ' This runs for every matched gas, so slot 1127 takes whatever the O₂ box now
                    ' shows. In the enriched case, that is the box's existing text unless the zero
                    ' fallback has just set it.
                    AllData(1127, DsgnActive) = AppMain.TbMoleFractionO2.text
                    AppMain.CB021gascpcvratio.Text = ProcessGasCpCv(lInd)
                    ObjectDisable(AppMain.CB020molecularweight, False, False)
                    ObjectDisable(AppMain.CB021gascpcvratio, False, False)
                    ' Slot 140 is rewritten from the box text, which in the enriched case is the
                    ' same "0.00"-formatted value written above.
                    AllData(140, DsgnActive) = AppMain.CB020molecularweight.Text
                    AllData(143, DsgnActive) = AppMain.CB021gascpcvratio.Text
                    DiffusionCstring(-1, True, True)
                    ObjectDisable(AppMain.TB057gasdiffcoeff, False, False)
                    Exit For
                End If
            Next
            ' An unmatched gas clears the stored O₂ fraction.
            If CBool(AllData(1106, DsgnActive)) = False Then
                AllData(1127, DsgnActive) = ""
            End If

            newinputtekst = sender.text
            ' InvoerString is given slot 135, and GasFlowCalcInAllUnits runs before the final
            ' recalculation.
            InvoerString(sender, 135)
            GasFlowCalcInAllUnits(DsgnActive)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub CB018processgas_gotfocus(sender As Object, e As EventArgs) Handles CB018processgas.GotFocus
        oldinputtekst = sender.Text
    End Sub

End Class
