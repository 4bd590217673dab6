Module CalcGasOxygenTransfer

    ''' <summary>
    ''' The main kla writes to columns 1130 to 1151 and the optional custom kla writes to 1152 to
    ''' 1173, both inside the range ClearOTRresults blanks.
    ''' </summary>
    Public Sub CalcOTRresults(DI As Object)

        'This subroutine just calculates results that will be wanted to be displayed by GetFractionData
        'It doesn't save/change any app settings, such as standard conditions

        'Clear previous results
        ClearOTRresults(DI)

        Dim q As Double
        Dim qCO2 As Double
        Dim p As Double, gasMolW As Double
        Dim TK As Double
        Dim V As Double
        Dim n As Double
        Dim nF_target As Double
        Dim nF_corrected As Double
        Dim nF As Double ' total moles of gas leaving
        Dim Q_out As Double ' actual volume flow of gas leaving
        Dim cO2 As Double ' O2 concentration in the gas leaving, g/m³

        Dim OTR_target As Double
        Dim OTR_corrected As Double
        Dim OTR_actual As Double

        Dim kl As Double

        Dim pO2surface As Double
        Dim pO2Operating As Double
        Dim pO2Bottom As Double
        Dim cO2LiquidMin As Double

        Dim Var_i As Integer


        'Corrections cannot be calculated if the gas dispersion system was not used
        'or if there is no gas flow

        If OTRcalcPossible(DI) = False OrElse ConvertDbl(AllData(1124, DI)) <= 0 Then Exit Sub


        'Expanded volume is Q actual
        TK = OperatingTemperature(DI) + 273.15
        gasMolW = GasMolWValue(DI)
        p = OperatingPressure(DI)

        Dim pBottom = BottomPressure(DI)
        Dim pAvg = AveragePressure(DI)

        V = VolumeOperating(DI)

        'Aspect ratio of the liquid, level over diameter, at least 1
        Dim aoa As Double = Math.Max(1, LevelOperating(DI) / CalcVolumesLevels.VesselEffectiveDiameter(DI))

        ' Gas flow in mol/s; for example, 0.02896 kg/s at 28.96 g/mol gives 1.000 mol/s.
        n = MolesFromKg(GasFlowKgs(DI), GasMolWValue(DI))

        ' With 1 mol/s and a mole fraction of 0.2095, q is 0.2095 mol/s of O2.
        q = n * AirO2MoleFraction(DI)
        qCO2 = n - q 'The rest of the gas, which is not absorbed

        'This amount never changes with time
        AllData(1182, DI) = qCO2
        AllData(1183, DI) = qCO2 * 28.163 * (0.001) 'kg

        'Set up standard values needed for correcting calculations
        OTR_target = TargetOTR(DI) * V / (3600) 'Target OTR is in mol Hr-1 M-3 so we multiply this by the volume and divide by seconds per hour (60 * 60)

        ' O2 left in the gas if exactly the target is absorbed: 0.2095 - 0.1 = 0.1095 mol/s.
        nF_target = q - OTR_target

        'Maximum oxygen transfer if all supplied oxygen were absorbed, g O2 per m³ per second
        OTR_actual = q * 31.998 / V


        ' Below the target the routine stops here, and the later result cells stay blank from
        ' ClearOTRresults.
        If q >= OTR_target Then 'supplied oxygen greater than the target
            AllData(1129, DI) = True
        Else
            AllData(1129, DI) = False
            Exit Sub
        End If

        'Gas leaving at the target OTR: the O2 taken up is partly returned as CO2
        nF = Math.Max(0, n - OTR_target + OTR_target * CO2ReturnFraction(DI))
        Q_out = VolumeM3fromMoles(p, TK, nF)
        cO2 = 31.998 * nF_target / Q_out

        'Henry's law relates the gas concentration to the saturation concentration in the liquid
        Dim cO2_AD As Double = cO2 * HenryC(DI)
        cO2LiquidMin = MinimumO2Liquid_AD(DI)
        pO2Bottom = HenryC(DI) * (31.998 * q / GasFlowActualM3s(DI))
        AllData(1185, DI) = 0.001 * (31.998 * q / GasFlowActualM3s(DI))

        pO2surface = cO2_AD
        ' This is a weighted mean with sqrt(aoa) on the surface value, so aoa = 4 gives (2 ×
        ' surface + bottom) / 3. Since aoa is at least 1, the surface never weighs less than the
        ' bottom.
        pO2Operating = (Math.Pow(aoa, 0.5) * pO2surface + pO2Bottom) / (Math.Pow(aoa, 0.5) + 1)

        ' Starting guess only; the loop replaces kl using kla and the driving force.
        kl = CalcGasDispersion.KlaStandard(DI) * pO2Operating

        Var_i = If(AllDataFunctionCalls.CustomCorrs(DI), 2, 1)

        ' kl is not reset between passes, so the custom pass starts from the main pass's final kl.
        For i = 1 To Var_i

            Dim kla_min As Double
            Dim kla_factor As Integer 'The main run writes to the first block of columns, the custom run 22 columns further on

            If i = 1 Then
                kla_min = AllDataFunctionCalls.KlaActualAD(DI)
                kla_factor = 0
            ElseIf i = 2 Then
                kla_min = AllDataFunctionCalls.KlaCustomAD(DI)
                kla_factor = 22
            End If

            Dim iterations As Integer = 11

            For intCount = 1 To iterations

                'Correct estimates for initial guesses
                nF_corrected = Math.Max(0, q - kl * V / 31.998)

                ' Gas leaving is the unabsorbed rest, the remaining O2, and the CO2 returned for
                ' the absorbed O2.
                nF = Math.Max(0, qCO2 + nF_corrected + (q - nF_corrected) * CO2ReturnFraction(DI))

                Q_out = VolumeM3fromMoles(p, TK, nF)


                ' nF can be clamped to 0, which makes Q_out zero; this guard keeps cO2 finite.
                If Q_out > 0 Then
                    cO2 = 31.998 * nF_corrected / Q_out

                Else
                    cO2 = 0
                End If

                pO2surface = cO2 * HenryC(DI)

                pO2Operating = (Math.Pow(aoa, 0.5) * pO2surface + pO2Bottom) / (Math.Pow(aoa, 0.5) + 1)


                ' kl is updated in the first 10 passes only; the 11th recomputes nF, Q_out, cO2
                ' and pO2 from the final kl so the stored values match OTR_corrected.
                If intCount < iterations Then

                    ' Capped at OTR_actual so uptake cannot exceed all the oxygen supplied.
                    kl = Math.Min(OTR_actual, kla_min * (pO2Operating - cO2LiquidMin))

                    ' Converts g/m³/s to mol/m³/h; for example, 0.0889 × 3600 / 31.998 is about
                    ' 10.0.
                    OTR_corrected = kl * 3600 / 31.998
                End If
            Next

            'Add values to the dt display table

            If OTR_corrected >= AllDataFunctionCalls.TargetOTR_AD(DI) Then
                AllData(1130 + kla_factor, DI) = True
            Else
                AllData(1130 + kla_factor, DI) = False
            End If

            If pO2surface >= AllDataFunctionCalls.MinimumO2Liquid_AD(DI) Then
                AllData(1131 + kla_factor, DI) = True
            Else
                AllData(1131 + kla_factor, DI) = False
            End If


            ' Stored as mol/m³/h, then as mol/s (× V / 3600) and mol/h (× V).
            AllData(1132 + kla_factor, DI) = OTR_corrected
            AllData(1133 + kla_factor, DI) = OTR_corrected * V / 3600
            AllData(1134 + kla_factor, DI) = OTR_corrected * V


            ' kl is stored in kg/m³/s, then as kg/s and kg/h over the volume.
            AllData(1135 + kla_factor, DI) = kl / 1000
            AllData(1136 + kla_factor, DI) = kl * V / 1000
            AllData(1137 + kla_factor, DI) = 3600 * kl * V / 1000

            ' These O2 values in g/m³ are stored as mol/m³ (÷ 31.998) and kg/m³ (× 0.001).
            AllData(1138 + kla_factor, DI) = pO2surface / 31.998
            AllData(1139 + kla_factor, DI) = pO2surface * 0.001

            AllData(1140 + kla_factor, DI) = pO2Operating / 31.998
            AllData(1141 + kla_factor, DI) = pO2Operating * 0.001

            AllData(1142 + kla_factor, DI) = pO2Bottom / 31.998
            AllData(1143 + kla_factor, DI) = pO2Bottom * 0.001

            AllData(1144 + kla_factor, DI) = q

            AllData(1145 + kla_factor, DI) = q * 31.998 / 1000

            ' Leaving O2 under 0.00005 mol/s is stored as zero, and so is its fraction of the
            ' leaving gas.
            If nF_corrected > 0.00005 Then
                AllData(1146 + kla_factor, DI) = nF_corrected
                AllData(1147 + kla_factor, DI) = nF_corrected * 31.998 / 1000
                'Fraction of the gas leaving
                AllData(1149 + kla_factor, DI) = nF_corrected / nF
            Else
                AllData(1146 + kla_factor, DI) = 0
                AllData(1147 + kla_factor, DI) = 0
                'Fraction of the gas leaving
                AllData(1149 + kla_factor, DI) = 0
            End If


            AllData(1148 + kla_factor, DI) = AirO2MoleFraction(DI)
            'CO2 returned from the transferred O2, then as kg
            AllData(1150 + kla_factor, DI) = ConvertDbl(AllData(1133 + kla_factor, DI)) * CO2ReturnFraction(DI)
            ' Converts CO2 from mol/s to kg/s using 44.009 g/mol.
            AllData(1151 + kla_factor, DI) = ConvertDbl(AllData(1150 + kla_factor, DI)) * 44.009 * 0.001


            Select Case i

                Case 1

                    AllData(1174, DI) = nF

                    'Perform gas balance on new corrected values here
                    AllData(1175, DI) = (0.001) * qCO2 * 28.163 + ConvertDbl(AllData(1147 + kla_factor, DI)) + ConvertDbl(AllData(1151 + kla_factor, DI))

                    AllData(1178, DI) = qCO2

                    AllData(1179, DI) = qCO2 * 28.163 * (0.001)

                    AllData(1184, DI) = Q_out

                    AllData(1186, DI) = 0.001 * cO2


                Case 2

                    AllData(1176, DI) = nF

                    'Perform gas balance on new corrected values here
                    AllData(1177, DI) = (0.001) * qCO2 * 28.163 + ConvertDbl(AllData(1147 + kla_factor, DI)) + ConvertDbl(AllData(1151 + kla_factor, DI))

                    AllData(1180, DI) = qCO2

                    AllData(1181, DI) = qCO2 * 28.163 * (0.001)

                    AllData(1187, DI) = Q_out
                    AllData(1188, DI) = 0.001 * cO2

            End Select

        Next

        'Set final duplicate, old, variables, kept for the transition (some references exist within UI code)

        AllData(1122, DI) = AllData(1132, DI)
        AllData(1123, DI) = AllData(1154, DI)

    End Sub

    ''' <summary>
    ''' Density works out to p × MolW / (1000 × 8.3144598 × T), independent of n except that n must
    ''' be nonzero; 28.96 g/mol at 101325 Pa and 298.15 K gives about 1.184 kg/m³.
    ''' </summary>
    Public Function DensityKgM3fromMoles(p As Double, T As Double, n As Double, MolW As Double) As Double
        Dim V As Double
        Dim m As Double
        Dim density As Double
        V = VolumeM3fromMoles(p, T, n)
        m = KgFromMoles(n, MolW)
        density = m / V
        Return density
    End Function

    ''' <summary>
    ''' Ideal gas law: 1 mol at 101325 Pa and 298.15 K gives about 0.02447 m³. p must be nonzero.
    ''' </summary>
    Public Function VolumeM3fromMoles(p As Double, T As Double, n As Double) As Double
        'p Pascal (N/m2)
        'T kelvin
        VolumeM3fromMoles = n * 8.3144598 * T / p
    End Function

    ''' <summary>
    ''' MolW is in g/mol, so kg is scaled to grams first.
    ''' </summary>
    Public Function MolesFromKg(Kg As Double, MolW As Double) As Double
        Return 1000 * Kg / MolW
    End Function

    Public Function KgFromMoles(n As Double, MolW As Double) As Double
        Return MolW * n / 1000 ' g/1000
    End Function

    Public Function OTRcalcPossible(DI As Integer) As Boolean

        'This function tells us whether GetFractionData should calculate corrected (actual) OTR values

        OTRcalcPossible = False

        If AllDataFunctionCalls.GasName(DI) = "Air" Then OTRcalcPossible = True
        If AllDataFunctionCalls.GasName(DI) = "Air (O₂ Enriched)" Then OTRcalcPossible = True
        If AllDataFunctionCalls.GasName(DI) = "Oxygen (O₂)" Then OTRcalcPossible = True

        If AllDataFunctionCalls.GasDispersion(DI) = False Then OTRcalcPossible = False
        If CalcGasDispersion.ImpellersSuitableForGasDispersion(DI) = False Then OTRcalcPossible = False

        OTRcalcPossible = False

        If AllDataFunctionCalls.CalculateOTRateAD(DI) = False Then OTRcalcPossible = False


        'If there is no flow rate specified then we can't do corrections
        If AllDataFunctionCalls.GasFlowKgs(DI) <= 0 Then OTRcalcPossible = False


    End Function

    Public Function ShowOTRcalcCheckbox(DI As Integer) As Boolean

        ShowOTRcalcCheckbox = False

        If AllDataFunctionCalls.GasName(DI) = "Air" Then ShowOTRcalcCheckbox = True
        If AllDataFunctionCalls.GasName(DI) = "Air (O₂ Enriched)" Then ShowOTRcalcCheckbox = True
        If AllDataFunctionCalls.GasName(DI) = "Oxygen (O₂)" Then ShowOTRcalcCheckbox = True

        If AllDataFunctionCalls.GasDispersion(DI) = False Then ShowOTRcalcCheckbox = False
        ShowOTRcalcCheckbox = False

    End Function

    Public Sub ClearOTRresults(DI As Object)

        'This subroutine just clears previous values in the OTR results cells
        'i.e. if the next OTR calculation doesn't calculate anything, then we want it to be empty, not outdated

        For i = 1129 To 1188
            AllData(i, DI) = ""
        Next

        'Also clear the old-version copies of the results
        AllData(1122, DI) = ""
        AllData(1123, DI) = ""

    End Sub


    Public Function DiffusionC(DI As Integer) As Double

        'Retrieves the Diffusion constant for the specified gas in m²/second
        'This value depends on temperature so must be corrected for the system temperature
        'The system temperature can be retrieved from default if DI=-1

        Dim ReturnValue As Double

        Dim T As Double
        Dim Diff As Double
        Dim found As Boolean
        Dim ListCount As Integer
        Dim Gas As String
        Dim MolW As Double
        Dim ViscosV As Double
        Dim MFraction As Double
        found = False

        ' DI = -1 reads the inputs from the main form controls instead of AllData.
        If DI = -1 Then
            T = ProcessTempK()
            Gas = AppMain.CB018processgas.Text
            MolW = ConvertDbl(AppMain.CB020molecularweight.Text)
            ViscosV = ConvertDbl(AppMain.TB022viscosity1.Text)
            MFraction = ConvertDbl(AppMain.TbMoleFractionO2.Text)
        Else
            T = ConvertDbl(AllData(65, DI))
            Gas = AllData(135, DI)
            MolW = ConvertDbl(AllData(140, DI))
            ViscosV = ConvertDbl(AllData(78, DI))
            MFraction = ConvertDbl(AllData(1127, DI)) 'fraction 0 to 1! not 0 to 100%
        End If


        ' Only list entries 0 to 22 are searched, and the first name match wins.
        For ListCount = 0 To 22

            If ProcessGasName(ListCount) = Gas Then

                If Gas = "Air (O₂ Enriched)" Then 'm²/second
                    'Mole Fraction O2, Diffusivity
                    '0, 2.0 E-9
                    '0.2095, 2.09 E-9
                    '1, 2.42 E-9

                    If MFraction <= 0.2095 Then
                        Diff = InterpolateLinear(MFraction, 0.0, 2.0E-9,
                            0.2095, 2.09E-9)
                    Else
                        Diff = InterpolateLinear(MFraction, 0.2095, 2.09E-9,
                            1, 2.42E-9)
                    End If
                Else
                    MolW = ProcessGasMw(ListCount)
                    Diff = ProcessGasDiff25C(ListCount)
                End If

                found = True
                Exit For
            End If
        Next

        'Estimate the diffusion constant if a gas is not found in the list
        If found = False Then

            ' The fallback scales with MolW to the -1/3 power, so MolW 64 gives 1.75E-9 m²/s. MolW
            ' must be positive.
            Diff = (7.0E-9) * (MolW ^ (-1 / 3))

        End If

        'Correct for temperature
        ReturnValue = Diff * T / 298.15

        Return ReturnValue

    End Function

    Public Function DiffO2H2O(DI As Integer) As Double

        'Retrieves the diffusion constant for O2 in H20 m²/second
        '23/11/2018 updated with correct formula

        Dim ReturnValue As Double
        Dim T As Double
        Dim Diff As Double
        Dim n2980 As Double
        Dim nT As Double

        If DI = -1 Then
            T = ProcessTempK()
        Else
            T = AllData(65, DI)
        End If

        n2980 = ViscosityWater(298.15)
        nT = ViscosityWater(T)

        ' Scales 2.42E-9 m²/s by T over the water viscosity ratio, so it returns exactly 2.42E-9
        ' at 298.15 K.
        Diff = (2.42E-9) * (n2980 * T) / (nT * 298.15)

        ReturnValue = Diff

        Return ReturnValue
    End Function

End Module
