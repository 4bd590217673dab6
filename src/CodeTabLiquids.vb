''' <summary>
''' Supplies a built-in table of liquids and sets up the liquid input panels. FillLiquidData loads
''' parallel name, density, viscosity, power-law exponent and yield-stress arrays that share one
''' index. FillLiquidLists then copies a leading slice of those names into the primary and secondary
''' combo boxes. VisibilityLiquidForm, LiquidDensityEnableDisable and LiquidDensityInputSetColors
''' look up the chosen combo text in the same array to decide which inputs the user may edit. The
''' water functions give temperature-dependent density and viscosity from fitted formulas, and
''' SetLiquidsTlpColumWidths scales the panel layout by one factor.
''' </summary>
Module CodeTabLiquids
    ''' <summary>
    ''' Inclusive upper index for primary-liquid lookups and list filling, so entries 0 to 32 (33
    ''' names) are used, ending at the first four Paper Pulp grades.
    ''' </summary>
    Public Const NrLiqNames1 As Integer = 32
    ''' <summary>
    ''' Inclusive upper index for the secondary liquid, so entries 0 to 28 (29 names) are used,
    ''' ending at Turpentine and leaving out every Paper Pulp grade.
    ''' </summary>
    Public Const NrLiqNames2 As Integer = 28
    Public Sub VisibilityLiquidForm()
        Dim ShowSecondaryLiquid As Boolean = False
        Dim Index As Integer
        Dim ItemName As String
        Dim liquid1Found As Boolean = False
        Dim PaperPulp1 As Boolean = False

        ' Places the secondary-liquid check box 137 units from the left and 3 units below the top
        ' of the secondary table, both scaled by DispScale, so it overlays the table header at any
        ' display scale.
        AppMain.CKsecondaryLiquid.Location = New Point(CInt(137 * DispScale), CInt(AppMain.TableSecondaryLiquid.Location.Y + 3 * DispScale))
        AppMain.CKsecondaryLiquid.BringToFront()


        ' Exact, case-sensitive match of the untrimmed combo text against the built-in names; any
        ' text not in the first 33 entries counts as a user-defined liquid.
        ItemName = AppMain.CB012primaryliquid.Text
        ' A built-in primary liquid supplies its own density, model and viscosity, so those inputs
        ' go to ObjectDisable. Paper Pulp grades are forced to the Yield Stress model, and every
        ' other built-in liquid is forced to Newtonian.
        For Index = 0 To NrLiqNames1
            If LiquidNames(Index) = ItemName Then
                ObjectDisable(AppMain.TB021density1, False, False)
                ObjectDisable(AppMain.CB013viscmodel1, False, False)
                ObjectDisable(AppMain.TB022viscosity1, False, False)
                liquid1Found = True
                If ItemName.Contains("Paper Pulp") Then
                    AppMain.CB013viscmodel1.Text = "Yield Stress"
                    PaperPulp1 = True
                    ObjectDisable(AppMain.TB023flowindex1, False, False)
                    ObjectDisable(AppMain.TB024yieldstress1, False, False)
                Else
                    AppMain.CB013viscmodel1.Text = "Newtonian"
                    ObjectDisable(AppMain.TB023flowindex1, False, True)
                    ObjectDisable(AppMain.TB024yieldstress1, False, True)
                End If
                Exit For
            End If
        Next Index
        ' No match means a custom liquid, so all five property inputs are made editable and the
        ' user's own viscosity model choice is kept.
        If Not liquid1Found Then
            ObjectEnable(AppMain.TB021density1, False, False)
            ObjectEnable(AppMain.CB013viscmodel1, False, False)
            ObjectEnable(AppMain.TB022viscosity1, False, False)
            ObjectEnable(AppMain.TB023flowindex1, False, False)
            ObjectEnable(AppMain.TB024yieldstress1, False, False)
        End If


        ' The same flag is reused for the secondary lookup and must be cleared first, or a primary
        ' match would count as a secondary match.
        liquid1Found = False
        ItemName = AppMain.CB015secondaryliquid.Text
        ' The "(None)" entry is not in LiquidNames, so choosing it falls through to the not-found
        ' branch below. The block after that then disables those inputs again.
        For Index = 0 To NrLiqNames2
            If LiquidNames(Index) = ItemName Then
                ObjectDisable(AppMain.TB025density2, False, False)
                ObjectDisable(AppMain.TB023viscosity2, False, False)
                liquid1Found = True
                Exit For
            End If
        Next Index
        If Not liquid1Found Then
            ObjectEnable(AppMain.TB025density2, False, False)
            ObjectEnable(AppMain.TB023viscosity2, False, False)
            ObjectEnable(AppMain.CB017safetyliquid2, False, False)
            ObjectEnable(AppMain.CB369liquidInteraction, False, False)
            ObjectEnable(AppMain.CbInterfacialTension, False, False)
            ObjectEnable(AppMain.TbDropletVolumePercentageValue, False, False)
        End If
        ' Must run after the not-found branch. For "(None)", that branch first enables the
        ' secondary inputs, and this block then disables them, so with no secondary liquid every
        ' secondary input ends up disabled.
        If ItemName = "(None)" Or Trim(AppMain.CB015secondaryliquid.Text) = "" Then
            ObjectDisable(AppMain.TB025density2, False, True)
            ObjectDisable(AppMain.TB023viscosity2, False, True)
            ObjectDisable(AppMain.CB017safetyliquid2, False, True)
            ObjectDisable(AppMain.CB369liquidInteraction, False, True)
            ObjectDisable(AppMain.CbInterfacialTension, False, True)
            ObjectDisable(AppMain.TbDropletVolumePercentageValue, False, True)

        Else
            ObjectEnable(AppMain.CB017safetyliquid2, False, False)
            ObjectEnable(AppMain.CB369liquidInteraction, False, False)
            ObjectEnable(AppMain.CbInterfacialTension, False, False)
            ObjectEnable(AppMain.TbDropletVolumePercentageValue, False, False)
        End If

        ' Acts on the model text as it stands after the lookup. For a built-in non-pulp liquid it
        ' is always Newtonian, so flow index and yield stress stay disabled. For a custom liquid
        ' the user's selection decides.
        If AppMain.CB013viscmodel1.Text = "Newtonian" Then
            ObjectDisable(AppMain.TB023flowindex1, False, True)
            ObjectDisable(AppMain.TB024yieldstress1, False, True)
        End If
        ' Power Law uses a flow index but no yield stress, so only the flow index input opens.
        If AppMain.CB013viscmodel1.Text = "Power Law" Then
            ObjectEnable(AppMain.TB023flowindex1, False, False)
            ObjectDisable(AppMain.TB024yieldstress1, False, True)
        End If
        ' A custom Yield Stress liquid needs both flow index and yield stress typed in. The cavern
        ' adjustment check box appears, and its value box is shown only when the active design's
        ' CustomCavernSizeAdjustmentAD flag is set.
        If AppMain.CB013viscmodel1.Text = "Yield Stress" And PaperPulp1 = False Then
            ObjectEnable(AppMain.TB023flowindex1, False, False)
            ObjectEnable(AppMain.TB024yieldstress1, False, False)
            AppMain.CkCustomCavernAdjustment.Visible = True

            If CustomCavernSizeAdjustmentAD(DsgnActive) Then
                AppMain.TbCustomCavernAdjustmentValue.Visible = True
            End If
        ElseIf AppMain.CB013viscmodel1.Text = "Yield Stress" And PaperPulp1 = True Then
            ObjectDisable(AppMain.TB023flowindex1, False, False)
            ObjectDisable(AppMain.TB024yieldstress1, False, False)
            AppMain.CkCustomCavernAdjustment.Visible = True
            If CustomCavernSizeAdjustmentAD(DsgnActive) Then
                AppMain.TbCustomCavernAdjustmentValue.Visible = True
            End If
        Else
            AppMain.CkCustomCavernAdjustment.Visible = False
            AppMain.TbCustomCavernAdjustmentValue.Visible = False
        End If


        If ShowSecondaryLiquid And AppMain.CKsecondaryLiquid.Checked Then
            AppMain.TableSecondaryLiquid.Visible = True
            ' Droplet diameter and dispersion time results only apply to an immiscible dispersion.
            ' The drop-size value box also follows the active design's
            ' CustomAdjustDropDiameterEnabled flag.
            If LiquidInteraction(DsgnActive) = "Immiscible / Dispersion" Then
                AppMain.CkCustomDropSizeAdjustment.Visible = True
                AppMain.TbCustomDropSizeAdjustmentValue.Visible = CustomAdjustDropDiameterEnabled(DsgnActive)
                AppMain.LbDropletDia.Visible = True
                AppMain.LbDropletDiaValue.Visible = True
                AppMain.LbDispersionTimeValue.Visible = True
                AppMain.LbDispersionTime.Visible = True
            Else
                AppMain.CkCustomDropSizeAdjustment.Visible = False
                AppMain.TbCustomDropSizeAdjustmentValue.Visible = False

                AppMain.LbDropletDia.Visible = False
                AppMain.LbDropletDiaValue.Visible = False
                AppMain.LbDispersionTimeValue.Visible = False
                AppMain.LbDispersionTime.Visible = False
            End If
        Else
            AppMain.TableSecondaryLiquid.Visible = False
            AppMain.CKsecondaryLiquid.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds both liquid combo boxes from the built-in table. FillLiquidData runs first so the
    ''' names exist before they are copied.
    ''' </summary>
    Public Sub FillLiquidLists()
        Dim Index As Integer
        Dim PrevSettings As Boolean
        FillLiquidData()
        ' The flag is saved and later restored to its earlier value, not simply set to False, so a
        ' caller that had already set it keeps it set after this returns.
        PrevSettings = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True
        AppMain.CB012primaryliquid.Items.Clear()
        AppMain.CB015secondaryliquid.Items.Clear()
        ' "(None)" goes in first so it is item 0 of the secondary list. VisibilityLiquidForm
        ' checks for this exact text to disable the secondary inputs.
        AppMain.CB015secondaryliquid.Items.Add("(None)")
        For Index = 0 To NrLiqNames1
            AppMain.CB012primaryliquid.Items.Add(LiquidNames(Index))
        Next Index

        For Index = 0 To NrLiqNames2
            AppMain.CB015secondaryliquid.Items.Add(LiquidNames(Index))
        Next Index
        InputValuesAreBeingSetProgrammatically = PrevSettings
    End Sub

    ''' <summary>
    ''' Indices are the shared key across LiquidNames, LiquidDensities, LiquidViscosities,
    ''' LiquidPowerLawExponent and LiquidYieldStress, so an entry added or reordered here must move
    ''' in every array. The combo boxes and lookups depend on that order, through NrLiqNames1 and
    ''' NrLiqNames2.
    ''' </summary>
    Public Sub FillLiquidData()
        LiquidNames(0) = "Water"
        LiquidNames(1) = "Water (T-dependent)"
        LiquidNames(2) = "Fermentation Broth"
        LiquidNames(3) = "Acetic Acid (C₂H₄O₂)"
        LiquidNames(4) = "Acetone ((CH₃)₂CO)"
        LiquidNames(5) = "Anisole (CH₃OC₆H₅)"
        LiquidNames(6) = "Benzene (C₆H₆)"
        LiquidNames(7) = "Carbon Disulfide (CS₂)"
        LiquidNames(8) = "Carbon Tetrachloride (CCl₄)"
        LiquidNames(9) = "Castor Oil"
        LiquidNames(10) = "Chlorobenzene (C₆H₅Cl)"
        LiquidNames(11) = "Chloroform (CHCl₃)"
        LiquidNames(12) = "Decane (C₁₀H₂₂)"
        LiquidNames(13) = "Dodecane (C₁₂H₂₆)"
        LiquidNames(14) = "Ethanol (C₂H₅OH)"
        LiquidNames(15) = "Ethylene Glycol ((CH₂OH)₂)"
        LiquidNames(16) = "Glycerol (C₃H₈O₃)"
        LiquidNames(17) = "Heptane (C₇H₁₆)"
        LiquidNames(18) = "Hexane (C₆H₁₄)"
        LiquidNames(19) = "Kerosene"
        LiquidNames(20) = "Linseed Oil"
        LiquidNames(21) = "Methanol (CH₃OH)"
        LiquidNames(22) = "Octane (C₈H₁₈)"
        LiquidNames(23) = "Phenetole (C₈H₁₀O)"
        LiquidNames(24) = "Phenol (C₆H₅OH)"
        LiquidNames(25) = "Propanol (C₃H₈O)"
        LiquidNames(26) = "Propylene Glycol (C₃H₈O₂)"
        LiquidNames(27) = "Toluene (C₇H₈)"
        LiquidNames(28) = "Turpentine (C₁₀H₁₆)"
        LiquidNames(29) = "Paper Pulp (1%)"
        LiquidNames(30) = "Paper Pulp (2%)"
        LiquidNames(31) = "Paper Pulp (3%)"
        LiquidNames(32) = "Paper Pulp (4%)"
        LiquidNames(33) = "Paper Pulp (5%)"
        LiquidNames(34) = "Paper Pulp (6%)"
        LiquidNames(35) = "Paper Pulp (7%)"

        LiquidDensities(0) = 1000
        LiquidDensities(1) = 1000
        LiquidDensities(2) = 1100
        LiquidDensities(3) = 1049
        LiquidDensities(4) = 784.6
        LiquidDensities(5) = 997.0
        LiquidDensities(6) = 873.8
        LiquidDensities(7) = 1261
        LiquidDensities(8) = 1584
        LiquidDensities(9) = 952
        LiquidDensities(10) = 1100
        LiquidDensities(11) = 1489.0
        LiquidDensities(12) = 726.3
        LiquidDensities(13) = 754.6
        LiquidDensities(14) = 785.1
        LiquidDensities(15) = 1097.0
        LiquidDensities(16) = 1259.0
        LiquidDensities(17) = 679.5
        LiquidDensities(18) = 654.8
        LiquidDensities(19) = 820.1
        LiquidDensities(20) = 924
        LiquidDensities(21) = 786.5
        LiquidDensities(22) = 698.6
        LiquidDensities(23) = 996
        LiquidDensities(24) = 1072
        LiquidDensities(25) = 800.0
        LiquidDensities(26) = 965.3
        LiquidDensities(27) = 867.0
        LiquidDensities(28) = 868.2
        LiquidDensities(29) = 1005
        LiquidDensities(30) = 1010
        LiquidDensities(31) = 1015
        LiquidDensities(32) = 1020
        LiquidDensities(33) = 1025
        LiquidDensities(34) = 1030
        LiquidDensities(35) = 1035

        LiquidViscosities(0) = 1
        LiquidViscosities(1) = 1
        LiquidViscosities(2) = 75
        LiquidViscosities(3) = 1.155
        LiquidViscosities(4) = 0.316
        LiquidViscosities(5) = 1.1
        LiquidViscosities(6) = 0.601
        LiquidViscosities(7) = 0.36
        LiquidViscosities(8) = 0.91
        LiquidViscosities(9) = 650
        LiquidViscosities(10) = 0.8
        LiquidViscosities(11) = 0.53
        LiquidViscosities(12) = 0.859
        LiquidViscosities(13) = 1.34
        LiquidViscosities(14) = 1.095
        LiquidViscosities(15) = 16.2
        LiquidViscosities(16) = 950
        LiquidViscosities(17) = 0.376
        LiquidViscosities(18) = 0.297
        LiquidViscosities(19) = 1.64
        LiquidViscosities(20) = 33.1
        LiquidViscosities(21) = 0.56
        LiquidViscosities(22) = 0.51
        LiquidViscosities(23) = 1.3
        LiquidViscosities(24) = 8
        LiquidViscosities(25) = 1.92
        LiquidViscosities(26) = 42
        LiquidViscosities(27) = 0.55
        LiquidViscosities(28) = 1.375
        LiquidViscosities(29) = 1.1
        LiquidViscosities(30) = 1.1
        LiquidViscosities(31) = 1.1
        LiquidViscosities(32) = 1.1
        LiquidViscosities(33) = 1.1
        LiquidViscosities(34) = 1.1
        LiquidViscosities(35) = 1.1

        Dim Index As Integer
        ' Every one of the 36 entries starts as a plain liquid with exponent 1.0 and zero yield
        ' stress. The loop must run before the Paper Pulp overrides below, or they would be reset.
        For Index = 0 To 35
            LiquidPowerLawExponent(Index) = 1.0
            LiquidYieldStress(Index) = 0.0
        Next Index
        ' Only the Paper Pulp grades, indices 29 to 35, get a yield stress. It rises with
        ' consistency from 3 at 1% to 1300 at 7%.
        LiquidYieldStress(29) = "3"
        LiquidYieldStress(30) = "25"
        LiquidYieldStress(31) = "90"
        LiquidYieldStress(32) = "230"
        LiquidYieldStress(33) = "460"
        LiquidYieldStress(34) = "830"
        LiquidYieldStress(35) = "1300"

    End Sub

    ''' <summary>
    ''' Evaluates the water fits at the current process temperature in kelvin from ProcessTempK. The
    ''' two functions are used together for water whose properties depend on temperature.
    ''' </summary>
    Public Function DensityWaterProcessTemp() As Double
        Return DensityWater(ProcessTempK())
    End Function

    Public Function ViscosityWaterProcessTemp() As Double
        Return ViscosityWater(ProcessTempK())
    End Function

    ''' <summary>
    ''' Takes kelvin, converts to °C, clamps to -30 to 150 °C and applies a rational polynomial fit.
    ''' At 0 °C it returns 999.84, and at 20 °C about 998.2, on the same scale as the 1000 stored
    ''' for Water.
    ''' </summary>
    Public Function DensityWater(TempK As Double) As Double

        Dim Temp As Double, Density As Double
        Temp = TempK - 273.15
        ' --- Bounds ---
        ' The fit diverges above ~165 °C, but values above 100°C will never reached.
        ' Temp is limited to 150 °C for data entry
        Temp = Math.Max(Temp, -30.0) ' allow semi-reasonable extrapolation
        Temp = Math.Min(Temp, 150.0)


        ' Fifth-order numerator divided by a linear denominator. At Temp = 20 the numerator is
        ' about 1335.19 and the denominator 1.3376, giving about 998.2.
        Density = (999.83952 + 16.945176 * Temp - _
                   0.0079870401 * Temp ^ 2 - _
                   0.000046170461 * Temp ^ 3 + _
                   0.00000010556302 * Temp ^ 4 - _
                   0.00000000028054253 * Temp ^ 5) / _
                   (1.0 + 0.01687985 * Temp)

        Return Density

    End Function


    ''' <summary>
    ''' Returns dynamic viscosity in Pa·s. The input is clamped to 0 to 100 °C, and two fits join at
    ''' 20 °C. Both give about 1.002 mPa·s there, so the result is continuous across the branch
    ''' change.
    ''' </summary>
    Public Function ViscosityWater(TempK As Double) As Double


        Dim Temp As Double, ViscLog10 As Double, Viscosity As Double

        Temp = TempK - 273.15
        Temp = Math.Max(Temp, 0.0)
        Temp = Math.Min(Temp, 100.0)

        ' Low temperatures
        If Temp < 20.0 Then
            ' Below 20 °C the fit gives log10 of viscosity in mPa·s. At 0 °C the denominator is
            ' 998.333 - 163.71 + 2.34 = 836.96, so the log is -1.30233 + 1.5544 = 0.2521, which
            ' gives about 1.787 mPa·s.
            ViscLog10 = -1.30233 + 1301 / (998.333 + 8.1855 * (Temp - 20) + 0.00585 * (Temp - 20) ^ 2)
            ViscLog10 = 10 ^ (ViscLog10)
            ' High temperatures
        Else
            ' At or above 20 °C the fit gives log10 of viscosity relative to the 20 °C value. At
            ' exactly 20 the log is 0, so the ratio is 1, and scaling by 1.002 makes 1.002 mPa·s.
            ViscLog10 = (1.3272 * (20 - Temp) - 0.001053 * (Temp - 20) ^ 2) / (Temp + 105)
            ViscLog10 = 10 ^ (ViscLog10)
            ViscLog10 *= 1.002
        End If
        ' The variable holds mPa·s at this point despite its name, and dividing by 1000 converts
        ' it to Pa·s. For example, 1.002 becomes 0.001002.
        Viscosity = ViscLog10 / 1000.0


        ' Returns dynamic viscosity in Pa·s
        Return Viscosity

    End Function


    ''' <summary>
    ''' Makes the primary density editable only for a custom liquid. The name is trimmed first, and
    ''' blank text skips the search, so an empty selection counts as custom and the density input is
    ''' enabled.
    ''' </summary>
    Public Sub LiquidDensityEnableDisable()
        Dim Index As Integer
        Dim ItemName As String
        Dim liquid1Found As Boolean = False

        ItemName = AppMain.CB012primaryliquid.Text.Trim()
        If ItemName <> "" Then
            For Index = 0 To NrLiqNames1
                If LiquidNames(Index) = ItemName Then
                    liquid1Found = True
                    Exit For
                End If
            Next Index
        End If
        If Not liquid1Found Then
            ObjectEnable(AppMain.TB021density1, False, False)
        Else
            ObjectDisable(AppMain.TB021density1, False, False)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same trimmed lookup as LiquidDensityEnableDisable but only recolors the density
    ''' box. It shows enabled colors for a custom or blank liquid and disabled colors for a built-in
    ''' one, without changing its enabled state.
    ''' </summary>
    Public Sub LiquidDensityInputSetColors()
        Dim Index As Integer
        Dim ItemName As String
        Dim liquid1Found As Boolean = False


        ItemName = AppMain.CB012primaryliquid.Text.Trim()
        If ItemName <> "" Then
            For Index = 0 To NrLiqNames1
                If LiquidNames(Index) = ItemName Then
                    liquid1Found = True
                    Exit For
                End If
            Next Index
        End If
        If Not liquid1Found Then
            AppMain.TB021density1.BackColor = SyvivelTBbackColor
            AppMain.TB021density1.ForeColor = SyvivelTBtextEnabledColor
        Else
            AppMain.TB021density1.BackColor = SyvivelTBdisabledColor
            AppMain.TB021density1.ForeColor = SyvivelTBtextDisabledColor
        End If
    End Sub


    ''' <summary>
    ''' The list is cleared first, so calling this again after a unit change replaces the entries
    ''' instead of appending to them. Each entry carries the number followed by the liquid name in
    ''' parentheses.
    ''' </summary>
    Public Sub FillInterfacialTensionDropDownList()

        AppMain.CbInterfacialTension.Items.Clear()

        ' Metric entries list surface tension values from 0.021 to 0.072. Each non-metric entry
        ' below is the metric value divided by about 175, for example 0.072 / 4.11E-04 ≈ 175.2, so
        ' the two lists stay in step entry for entry.
        If MetricUnits Then
            AppMain.CbInterfacialTension.Items.Add("0.072 (Water)")
            AppMain.CbInterfacialTension.Items.Add("0.027 (Acetic Acid)")
            AppMain.CbInterfacialTension.Items.Add("0.024 (Acetone)")
            AppMain.CbInterfacialTension.Items.Add("0.028 (Benzene)")
            AppMain.CbInterfacialTension.Items.Add("0.032 (Carbon Disulfide)")
            AppMain.CbInterfacialTension.Items.Add("0.027 (Carbon Tetrachloride)")
            AppMain.CbInterfacialTension.Items.Add("0.034 (Chlorobenzene)")
            AppMain.CbInterfacialTension.Items.Add("0.027 (Chloroform)")
            AppMain.CbInterfacialTension.Items.Add("0.024 (Decane)")
            AppMain.CbInterfacialTension.Items.Add("0.022 (Ethanol)")
            AppMain.CbInterfacialTension.Items.Add("0.048 (Ethylene Glycol)")
            AppMain.CbInterfacialTension.Items.Add("0.064 (Glycerol)")
            AppMain.CbInterfacialTension.Items.Add("0.022 (Methanol)")
            AppMain.CbInterfacialTension.Items.Add("0.021 (Octane)")
            AppMain.CbInterfacialTension.Items.Add("0.023 (Propanol)")
            AppMain.CbInterfacialTension.Items.Add("0.028 (Toluene)")
        Else
            AppMain.CbInterfacialTension.Items.Add("4.11E-04 (Water)")
            AppMain.CbInterfacialTension.Items.Add("1.54E-04 (Acetic Acid)")
            AppMain.CbInterfacialTension.Items.Add("1.37E-04 (Acetone)")
            AppMain.CbInterfacialTension.Items.Add("1.60E-04 (Benzene)")
            AppMain.CbInterfacialTension.Items.Add("1.83E-04 (Carbon Disulfide)")
            AppMain.CbInterfacialTension.Items.Add("1.54E-04 (Carbon Tetrachloride)")
            AppMain.CbInterfacialTension.Items.Add("1.94E-04 (Chlorobenzene)")
            AppMain.CbInterfacialTension.Items.Add("1.54E-04 (Chloroform)")
            AppMain.CbInterfacialTension.Items.Add("1.37E-04 (Decane)")
            AppMain.CbInterfacialTension.Items.Add("1.26E-04 (Ethanol)")
            AppMain.CbInterfacialTension.Items.Add("2.74E-04 (Ethylene Glycol)")
            AppMain.CbInterfacialTension.Items.Add("3.65E-04 (Glycerol)")
            AppMain.CbInterfacialTension.Items.Add("1.26E-04 (Methanol)")
            AppMain.CbInterfacialTension.Items.Add("1.20E-04 (Octane)")
            AppMain.CbInterfacialTension.Items.Add("1.31E-04 (Propanol)")
            AppMain.CbInterfacialTension.Items.Add("1.60E-04 (Toluene)")
        End If

    End Sub

    ' Normal width fScale=1, Disp@135% fScale=5/7.35=0.679
    Public Sub SetLiquidsTlpColumWidths(fScale As Double)

        ' Column widths 282.24 + 293.76 = 576 match the table width, so both columns fill it. At
        ' fScale 0.679, the width becomes 391 and the columns 192 and 199, which round to the same
        ' 391.
        AppMain.TlpPrimaryLiquid.Size = New Size(576 * fScale, 297 * fScale)
        AppMain.TlpPrimaryLiquid.ColumnStyles(0).Width = CInt(282.24 * fScale)
        AppMain.TlpPrimaryLiquid.ColumnStyles(1).Width = CInt(293.76 * fScale)
        AppMain.TableSecondaryLiquid.Size = New Size(576 * fScale, 343 * fScale)
        AppMain.TableSecondaryLiquid.ColumnStyles(0).Width = CInt(282.24 * fScale)
        AppMain.TableSecondaryLiquid.ColumnStyles(1).Width = CInt(293.76 * fScale)


        ' Ensure the autosize property is false
        AppMain.TB021density1.AutoSize = False
        AppMain.TB022viscosity1.AutoSize = False
        AppMain.TB023flowindex1.AutoSize = False
        AppMain.TB023viscosity2.AutoSize = False
        AppMain.LblEffectiveViscValue.AutoSize = False
        AppMain.LbDropletDiaValue.AutoSize = False
        AppMain.LbDispersionTimeValue.AutoSize = False
        AppMain.TB024yieldstress1.AutoSize = False
        AppMain.TB025density2.AutoSize = False
        AppMain.CB017safetyliquid2.AutoSize = False
        AppMain.CB369liquidInteraction.AutoSize = False
        AppMain.CbInterfacialTension.AutoSize = False
        AppMain.TbDropletVolumePercentageValue.AutoSize = False
        AppMain.CB014safetyliquid1.AutoSize = False
        AppMain.TbCustomCavernAdjustmentValue.AutoSize = False
        AppMain.TbCustomDropSizeAdjustmentValue.AutoSize = False
        AppMain.CB015secondaryliquid.AutoSize = False
        AppMain.TbDropletVolumePercentageValue.AutoSize = False
        AppMain.CB012primaryliquid.AutoSize = False

        ' Value boxes and result labels use 169 units of width and combo boxes 255, all scaled by
        ' fScale. The Size constructor takes integers, so each scaled value is rounded on
        ' conversion.
        AppMain.TB021density1.Size = New Size(169 * fScale, 28 * fScale)
        AppMain.TB022viscosity1.Size = New Size(169 * fScale, 28 * fScale)
        AppMain.TB023flowindex1.Size = New Size(169 * fScale, 28 * fScale)
        AppMain.TB023viscosity2.Size = New Size(169 * fScale, 28 * fScale)
        AppMain.LblEffectiveViscValue.Size = New Size(169 * fScale, 26 * fScale)
        AppMain.LbDropletDiaValue.Size = New Size(169 * fScale, 26 * fScale)
        AppMain.LbDispersionTimeValue.Size = New Size(169 * fScale, 26 * fScale)
        AppMain.TB024yieldstress1.Size = New Size(169 * fScale, 28 * fScale)
        AppMain.TB025density2.Size = New Size(169 * fScale, 28 * fScale)
        AppMain.CB017safetyliquid2.Size = New Size(255 * fScale, 28 * fScale)
        AppMain.CB369liquidInteraction.Size = New Size(255 * fScale, 28 * fScale)
        AppMain.CbInterfacialTension.Size = New Size(255 * fScale, 28 * fScale)
        AppMain.TbDropletVolumePercentageValue.Size = New Size(169 * fScale, 28 * fScale)
        AppMain.CB014safetyliquid1.Size = New Size(255 * fScale, 28 * fScale)
        AppMain.TbCustomCavernAdjustmentValue.Size = New Size(169 * fScale, 28 * fScale)
        AppMain.TbCustomDropSizeAdjustmentValue.Size = New Size(169 * fScale, 28 * fScale)
        AppMain.CB015secondaryliquid.Size = New Size(255 * fScale, 28 * fScale)
        AppMain.TbDropletVolumePercentageValue.Size = New Size(169 * fScale, 28 * fScale)
        AppMain.CB012primaryliquid.Size = New Size(255 * fScale, 28 * fScale)


    End Sub

End Module
