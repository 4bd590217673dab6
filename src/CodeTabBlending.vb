''' <summary>
''' Computes how long an agitated batch takes to blend and lays out the blending results tab.
''' CalcBlendTime sums per-impeller blending rate constants from DesignKBlending (which calls
''' ImpKBlending), corrects them for baffling, turns them into times for 80% to 99.9% uniformity,
''' and writes them as strings into AllData slots 556 to 593 of design DI. ImpKBlending picks a
''' helical, ribbon or anchor-style correlation by impeller short name, or a general turbulent
''' correlation. The batch and added-liquid density and viscosity add a multiplier that gives
''' worst-case times. Shear-rate helpers feed the bulk viscosity slots, and the visibility and
''' sizing subs show the table columns that match the computed results.
''' </summary>
Module CodeTabBlending
    ''' <summary>
    ''' Fixed descriptive text for agitation levels 1 and 2; the next two constants give the
    ''' matching text for levels 3 to 6 and 7 to 10.
    ''' </summary>
    Public Const SA12tekst As String = "Agitation levels 1 and 2 are characteristic of applications requiring minimum fluid velocities to achieve the process result. Agitators capable of level 2 will blend miscible liquids to uniformity if specific gravity differences are less than 0.1; blend miscible fluids to uniformity if the viscosity of the most viscous is less than 100 times that of the other; establish complete fluid-batch control; and produce a flat, but moving, fluid-batch surface."
    Public Const SA36tekst As String = "Agitation levels 3 to 6 are characteristic of fluid velocities in most chemical process industries agitated batches. Agitators capable of level 6 will blend miscible liquids to uniformity if specific gravity differences are less than 0.6; blend miscible fluids to uniformity if the viscosity of the most viscous is less than 10000 times that of the other; suspend trace solids (< 2%) with settling rates of 2 to 4 ft/min; and produce surface rippling at lower viscosities."
    Public Const SA710tekst As String = "Agitation levels 7 to 10 are characteristic of applications requiring high fluid velocity for the process result, such as in critical reactors. Agitators capable of level 10 will blend miscible liquids to uniformity if specific gravity differences are less than 1.0; blend miscible fluids to uniformity if the viscosity of the most viscous is less than 100,000 times that of the other; suspend trace solids (< 2%) with settling rates of 4 to 6 ft/min; and produce surging surfaces at low viscosities."
    Public Const UseBulkVisc As Boolean = True

    ''' <summary>
    ''' Blend times follow t = -ln(1 - X) / k, where k is the summed impeller rate constant in 1/s
    ''' and X is the uniformity fraction. Worst-case times multiply those by an addition penalty
    ''' built from the density difference (FractionMVar) and the viscosity ratio
    ''' (TimeConstantAddition) between the added liquid and the batch.
    ''' </summary>
    Public Sub CalcBlendTime(DI As Object)
        Dim ReactionTimes As Boolean = True
        Dim LoopCount As Integer
        Dim KBlending As Double
        Dim TimeConstantAddition As Double = 1.0
        Dim AdditionRatio As Double
        Dim AddMTime80 As Double
        Dim AddMTime85 As Double
        Dim AddMTime90 As Double
        Dim AddMTime95 As Double
        Dim AddMTime96 As Double
        Dim AddMTime97 As Double
        Dim AddMTime98 As Double
        Dim AddMTime99 As Double
        Dim AddMTime999 As Double
        Dim AverageImpellerViscosityPas As Double
        Dim LiquidMixtureDensity As Double
        Dim AverageImpellerDensity As Double = 0.0
        Dim AverageImpellerViscosity As Double = 0.0
        Dim BlendTimeTotal As Double = 1.0
        Dim DiamRatio2Impellers As Double
        Dim AgitationRPS As Double
        Dim VesselDiameterEffective As Double
        Dim FractionMVar As Double = 1.0
        Dim POPDVar As Double
        Dim CauchyM As Double

        ' Resets three flag slots, 208 to True and 209 and 210 to False, on every run before
        ' anything else is tested.
        AllData(208, DI) = CStr(True)
        AllData(209, DI) = CStr(False)
        AllData(210, DI) = CStr(False)
        ' The worst-case table starts hidden here; VisibilityBlendTimeForm decides later whether
        ' to show it.
        AppMain.TlpBlendTimeStandardWorstCase.Visible = False
        ' Clears every result slot first, so a run that exits early or computes no k leaves blanks
        ' rather than numbers from a previous run.
        For LoopCount = 558 To 593
            AllData(LoopCount, DI) = ""
        Next

        AllData(556, DI) = ""
        AllData(557, DI) = ""
        ' The ungassed and gassed 99.9% slots read "0" instead of empty when no time is computed.
        AllData(566, DI) = "0"
        AllData(575, DI) = "0"

        If FatalCalcError Then
            Exit Sub
        End If

        ' For a yield-stress fluid whose cavern fills less than the whole vessel, no blend time is
        ' produced and the cleared slots stay blank.
        If ViscosityModel(0, DI) = "Yield Stress" And CavernVolumePct(DI) < 100 Then
            Exit Sub
        End If

        ' ReactionTimes is always True here, so a non-Newtonian batch uses its bulk effective
        ' viscosity when that is positive, and every other case uses the average impeller
        ' viscosity.
        If ReactionTimes And IsNonNewtonian(DI) And BulkFluidEffectiveViscosityPasAD(DI) > 0 Then
            AverageImpellerViscosityPas = BulkFluidEffectiveViscosityPasAD(DI)
        Else
            AverageImpellerViscosityPas = AverageImpVisc(DI)
        End If
        ' The added fluid starts out equal to the batch fluid, so neither penalty applies unless
        ' one of the branches below sets different addition properties.
        AverageImpellerViscosity = AverageImpellerViscosityPas
        LiquidMixtureDensity = AllDataFunctionCalls.Density(0, DI)
        AverageImpellerDensity = LiquidMixtureDensity
        DiamRatio2Impellers = LargestD(DI)
        AgitationRPS = HighRPS(DI)
        VesselDiameterEffective = VesselEffectiveDiameter(DI)
        ' A secondary liquid takes precedence over user-specified addition properties. Viscosities
        ' arrive in mPa·s and are scaled by 0.001 to Pa·s so they compare directly with
        ' AverageImpellerViscosityPas.
        If BlendTimeAdditionSecondaryFluid(DI) And SecondaryLiquid(DI) Then
            AverageImpellerDensity = AllDataFunctionCalls.Density(1, DI)
            AverageImpellerViscosity = ViscAt1SmPas(1, DI) * 0.001
            If AverageImpellerDensity > Density(0, DI) Then
                AllData(556, DI) = "Small or rapid addition of secondary liquid into an impeller"
                AllData(557, DI) = "Large or slow addition near bottom (secondary liquid sinks)"
            End If
            ' The > 0 test keeps an unset, zero addition density from being reported as a floating
            ' liquid.
            If AverageImpellerDensity > 0 And AverageImpellerDensity < Density(0, DI) Then
                AllData(556, DI) = "Small or rapid addition of secondary liquid into an impeller"
                AllData(557, DI) = "Large or slow addition near surface (secondary liquid floats)"
            End If
        ElseIf BlendTimeAdditionSpecify(DI) Then
            AverageImpellerDensity = BlendTimeAdditionDensity(DI)
            AverageImpellerViscosity = BlendTimeAdditionViscosity(DI) * 0.001
            If AverageImpellerDensity > Density(0, DI) Then
                AllData(556, DI) = "Small or rapid addition of secondary liquid into an impeller"
                AllData(557, DI) = "Large or slow addition near bottom (secondary liquid sinks)"
            End If
            If AverageImpellerDensity > 0 And AverageImpellerDensity < Density(0, DI) Then
                AllData(556, DI) = "Small or rapid addition of secondary liquid into an impeller"
                AllData(557, DI) = "Large or slow addition near surface (secondary liquid floats)"
            End If
        End If

        ' The density penalty applies only when an addition density is set and differs from the
        ' batch. AdditionRatio is Δρ·g·H / (ρmean·N²·D²), with DiamRatio2Impellers holding
        ' LargestD(DI) as the length D.
        If AverageImpellerDensity > 0 And (Math.Abs(AverageImpellerDensity - LiquidMixtureDensity) > 0.0) Then
            'Novak first multi part addition
            Dim VolumeLevelAct As Double = LevelOperating(DI)
            VesselDiameterEffective = VesselEffectiveDiameter(DI)
            AdditionRatio = 0.5 * (LiquidMixtureDensity + AverageImpellerDensity) * AgitationRPS ^ 2 * DiamRatio2Impellers ^ 2
            ' A zero denominator, from zero speed or zero diameter, falls back to no density
            ' penalty instead of dividing.
            If AdditionRatio <> 0 Then
                ' Example: Δρ = 100, H = 2 and a denominator of 0.5·(1000+1100)·2²·1² = 4200 give
                ' 100·9.81·2/4200 ≈ 0.47, which lands in the logarithmic band between 1.0 and
                ' 1.71.
                AdditionRatio = Math.Abs(AverageImpellerDensity - LiquidMixtureDensity) * 9.81 * VolumeLevelAct / AdditionRatio
                If AdditionRatio < 0.3 Then
                    FractionMVar = 1.0 '1/FractionM = 1
                ElseIf AdditionRatio < 1.0 Then
                    FractionMVar = InterpolateLogarithmic(AdditionRatio, 0.3, 1, 1.0, 1.71) '1/FractionM = 0.3 to 1.0
                Else
                    ' Above a ratio of 1 the factor grows as a power law; a ratio of 2 gives
                    ' 1.71·2^0.6 ≈ 2.59.
                    FractionMVar = 1.71 * AdditionRatio ^ (3 / 5) '1/M = 1.7 Max
                End If
                ' The main impeller's base power number is clamped to 0.3 to 1.3, and
                ' (0.3/Po)^0.37 then runs from 1.0 at Po = 0.3 to about 0.58 at Po = 1.3. The
                ' outer clamp matches that range, so higher-Po impellers lower the density
                ' penalty.
                POPDVar = Math.Min(1.3, Math.Max(0.3, ImpBasePo(MainImpeller(DI), DI)))
                POPDVar = (0.3 / POPDVar) ^ (37 / 100)
                POPDVar = Math.Min(1.0, Math.Max(0.58, POPDVar))
                FractionMVar = FractionMVar * POPDVar
                ' Keeps the density factor between 1 and 7, so it can never shorten a blend time.
                FractionMVar = Math.Max(FractionMVar, 1.0)
                FractionMVar = Math.Min(FractionMVar, 7.0)
            Else
                FractionMVar = 1.0
            End If
        Else
            FractionMVar = 1.0 '1/FractionM=1
        End If
        ' The viscosity penalty applies only when the added liquid's viscosity differs from the
        ' batch viscosity. The exponent comes from the highest impeller Reynolds number, floored
        ' at 1000, and from D/T scaled by 0.4.
        If AverageImpellerViscosity > 0 And AverageImpellerViscosityPas > 0 And Not (AverageImpellerViscosity = AverageImpellerViscosityPas) Then
            CauchyM = (-1.823 + 8.864 * (Math.Max(HighestImpReynoldsLiquidMixture(DI), 1000) * (DiamRatio2Impellers / VesselDiameterEffective) / 0.4) ^ -0.1228)  'CauchyM Free from central vortex Novak Page 166 From Norwood reference
            'CauchyM = 0.294 to 0.404, for range D2/H from 0.15 to 0.65, Reynolds Number 100,000 to 5,080,000
            TimeConstantAddition = 1.0 + 0.002061 * (Math.Max(AverageImpellerViscosity / AverageImpellerViscosityPas, AverageImpellerViscosityPas / AverageImpellerViscosity)) ^ CauchyM 'constantA is constant
            'Novaks chart 12  displays range 1 30 to over 7.5 milion
            TimeConstantAddition = Math.Min(8, TimeConstantAddition)
            ' Example: a viscosity ratio of 10000 with an exponent of 0.4 gives 1 +
            ' 0.002061·10000^0.4 ≈ 1.08. Large ratios stop at 8.
            TimeConstantAddition = Math.Max(1, TimeConstantAddition)
        Else
            TimeConstantAddition = 1.0
        End If
        ' The two factors could multiply to as much as 7 × 8 = 56, but the combined penalty is
        ' capped at 20.
        BlendTimeTotal = TimeConstantAddition * FractionMVar
        BlendTimeTotal = Math.Min(BlendTimeTotal, 20)

        ' A zero or negative total k, for example when no impeller qualifies, skips all time
        ' calculations and leaves the cleared slots in place.
        KBlending = DesignKBlending(DI)
        If Not (KBlending <= 0) Then 'Ungassed
            ' BlendTimeBaffleCorrection returns a value of at least 1, so dividing by it can only
            ' lower k and lengthen the times.
            KBlending = KBlending / BlendTimeBaffleCorrection(DI)
            ' The numerators are -ln(1 - X) for X = 0.80, 0.85, 0.90, 0.95, 0.96, 0.97, 0.98, 0.99
            ' and 0.999. With k = 0.1 1/s the 95% time is 29.96 s and the 99% time is 46.05 s.
            AddMTime80 = 1.60944 / KBlending
            AddMTime85 = 1.89712 / KBlending
            AddMTime90 = 2.30259 / KBlending
            AddMTime95 = 2.99573 / KBlending
            AddMTime96 = 3.21888 / KBlending
            AddMTime97 = 3.50656 / KBlending
            AddMTime98 = 3.91202 / KBlending
            AddMTime99 = 4.60517 / KBlending
            AddMTime999 = 6.90776 / KBlending
            AllData(558, DI) = CStr(AddMTime80)
            AllData(559, DI) = CStr(AddMTime85)
            AllData(560, DI) = CStr(AddMTime90)
            AllData(561, DI) = CStr(AddMTime95)
            AllData(562, DI) = CStr(AddMTime96)
            AllData(563, DI) = CStr(AddMTime97)
            AllData(564, DI) = CStr(AddMTime98)
            AllData(565, DI) = CStr(AddMTime99)
            AllData(566, DI) = CStr(AddMTime999)
            ' Worst-case times are written only when the penalty is meaningfully above 1.
            ' Otherwise the addition-position hints are cleared too, because they would describe
            ' no real difference.
            If BlendTimeTotal > 1.01 Then
                AllData(576, DI) = CStr(AddMTime80 * BlendTimeTotal)
                AllData(577, DI) = CStr(AddMTime85 * BlendTimeTotal)
                AllData(578, DI) = CStr(AddMTime90 * BlendTimeTotal)
                AllData(579, DI) = CStr(AddMTime95 * BlendTimeTotal)
                AllData(580, DI) = CStr(AddMTime96 * BlendTimeTotal)
                AllData(581, DI) = CStr(AddMTime97 * BlendTimeTotal)
                AllData(582, DI) = CStr(AddMTime98 * BlendTimeTotal)
                AllData(583, DI) = CStr(AddMTime99 * BlendTimeTotal)
                AllData(584, DI) = CStr(AddMTime999 * BlendTimeTotal)
            Else
                AllData(556, DI) = ""
                AllData(557, DI) = ""
            End If
            ' Gassed times need gas dispersion and impellers suitable for it. They are computed
            ' only inside the ungassed k > 0 branch, and they use the gassed k with its
            ' power-ratio reduction.
            If GasDispersion(DI) And ImpellersSuitableForGasDispersion(DI) Then
                KBlending = DesignKBlendingGassed(DI)
                If KBlending > 0 Then
                    AddMTime80 = 1.60944 / KBlending
                    AddMTime85 = 1.89712 / KBlending
                    AddMTime90 = 2.30259 / KBlending
                    AddMTime95 = 2.99573 / KBlending
                    AddMTime96 = 3.21888 / KBlending
                    AddMTime97 = 3.50656 / KBlending
                    AddMTime98 = 3.91202 / KBlending
                    AddMTime99 = 4.60517 / KBlending
                    AddMTime999 = 6.90776 / KBlending
                    AllData(567, DI) = CStr(AddMTime80)
                    AllData(568, DI) = CStr(AddMTime85)
                    AllData(569, DI) = CStr(AddMTime90)
                    AllData(570, DI) = CStr(AddMTime95)
                    AllData(571, DI) = CStr(AddMTime96)
                    AllData(572, DI) = CStr(AddMTime97)
                    AllData(573, DI) = CStr(AddMTime98)
                    AllData(574, DI) = CStr(AddMTime99)
                    AllData(575, DI) = CStr(AddMTime999)
                    If BlendTimeTotal > 1.001 Then
                        AllData(585, DI) = CStr(AddMTime80 * BlendTimeTotal)
                        AllData(586, DI) = CStr(AddMTime85 * BlendTimeTotal)
                        AllData(587, DI) = CStr(AddMTime90 * BlendTimeTotal)
                        AllData(588, DI) = CStr(AddMTime95 * BlendTimeTotal)
                        AllData(589, DI) = CStr(AddMTime96 * BlendTimeTotal)
                        AllData(590, DI) = CStr(AddMTime97 * BlendTimeTotal)
                        AllData(591, DI) = CStr(AddMTime98 * BlendTimeTotal)
                        AllData(592, DI) = CStr(AddMTime99 * BlendTimeTotal)
                        AllData(593, DI) = CStr(AddMTime999 * BlendTimeTotal)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns a rate constant in 1/s: a 95% blend time tetaB is built from 75/N and geometry
    ''' factors, and then -ln(0.05) is divided by it. Example: 2 blades, Wb/D = 0.1, D/T = 0.96,
    ''' pitch ratio 1, level equal to ribbon height, N = 1 rps and Re &lt; 80 give tetaB = 72 s and
    ''' k ≈ 0.0416 1/s.
    ''' </summary>
    Public Function HelixBlendTimeKK(i As Integer, DI As Integer) As Double
        Dim HelixBlendTime As Double
        Dim tetaB As Double
        Dim D2 As Double
        Dim PD2 As Double 'Pitch to impeller diameter ratio
        Dim WbD As Double 'Blade width to impeller diameter ratio
        Dim Tvessel As Double
        Dim DT As Double
        Dim hv As Double 'Actual liquid height
        Dim DH As Double 'Actual Clearance from bottom

        Dim ns As Double
        ns = ImpNrBlades(i, DI)
        'pitch to impeller diameter ratio
        PD2 = AllDataFunctionCalls.ImpPD(i, DI)
        ' A missing pitch ratio, or one above 4, is replaced by 1.0, so the pitch factor becomes
        ' 1.
        If PD2 <= 0.0 Or PD2 > 4.0 Then
            PD2 = 1.0 '[-], of the helical ribbon
        End If
        WbD = AllDataFunctionCalls.ImpBladeWidth(i, DI) / AllDataFunctionCalls.ImpD(i, DI)
        D2 = AllDataFunctionCalls.ImpD(i, DI)
        Tvessel = AllDataFunctionCalls.VesselT(0, DI)
        hv = AllDataFunctionCalls.LevelOperating(DI)
        DT = D2 / Tvessel
        ' DH is the vertical span of the ribbon, from its highest clearance down to the higher of
        ' the bottom depth and its lowest clearance; the ratio H/DH in the time then penalises a
        ' ribbon that covers only part of the level.
        DH = AllDataFunctionCalls.ImpHighestClearance(i, DI) - Math.Max(AllDataFunctionCalls.BottomDepth(DI), AllDataFunctionCalls.ImpLowestClearance(i, DI))

        tetaB = (75 / AllDataFunctionCalls.ImpRPS(i, DI))

        tetaB = tetaB * (ns / 2) ^ (-2 / 10)
        tetaB = tetaB * (WbD / (1 / 10)) ^ (-16 / 100)
        tetaB = tetaB * ((24 / 25) / DT) ^ (3 / 2)
        tetaB = tetaB * PD2 ^ (113 / 500)

        tetaB = tetaB * (24 / 25) * hv / DH
        ' The Reynolds factor is 1 in creeping flow and falls to 0.3 at Re 10000, so more
        ' turbulent ribbons get shorter times and a larger k.
        tetaB = tetaB * F_Re_BlendTime_for_Helix(i, DI)
        'Novak and Sample equation assume that helical will mix better than they experimented
        HelixBlendTime = 2.99573 / tetaB '-ln(0.05)=2.99573
        Return HelixBlendTime
    End Function
    ''' <summary>
    ''' Declares no return type, so the value comes back as Object. Re is clamped to 1..10000, and
    ''' the factor is 1 below 80, then interpolated logarithmically down to 0.3 at 10000.
    ''' </summary>
    Public Function F_Re_BlendTime_for_Helix(i As Integer, DI As Integer)
        Dim ReMin As Double = Math.Min(10000, Math.Max(1, ImpReyLiquidMixture(i, DI)))
        If ReMin < 80 Then
            Return 1
        Else
            Dim ret As Double = InterpolateLogarithmic(ReMin, 80, 1, 10000, 30 / 100)
            Return ret
        End If

    End Function


    ''' <summary>
    ''' Uses the helical formula with fixed geometry: 2 blades, Wb/D = 0.1 and pitch ratio 2. The
    ''' blade-count and width factors are therefore exactly 1, the pitch factor is 2^0.226 ≈ 1.17,
    ''' and DH is the impeller diameter.
    ''' </summary>
    Public Function ParaFlowBlendTimeKK(i As Integer, DI As Integer) As Double
        Dim ParaFlowBlendTime As Double
        Dim tetaB As Double
        Dim D2 As Double
        Dim PD2 As Double 'Pitch to impeller diameter ratio
        Dim WbD As Double 'Blade width to impeller diameter ratio
        Dim Tvessel As Double
        Dim DT As Double
        Dim hv As Double 'Actual liquid height
        Dim DH As Double 'Actual Clearance from bottom

        PD2 = 2.0  'of the helix ribbon
        WbD = 1 / 10 'of the helix ribbon
        D2 = AllDataFunctionCalls.ImpD(i, DI)
        Tvessel = AllDataFunctionCalls.VesselT(0, DI)
        hv = AllDataFunctionCalls.LevelOperating(DI)
        DT = D2 / Tvessel
        DH = D2


        tetaB = (75 / AllDataFunctionCalls.ImpRPS(i, DI))
        Dim ns As Double = 2 'numberblades
        tetaB = tetaB * (ns / 2) ^ (-2 / 10)
        tetaB = tetaB * (WbD / (1 / 10)) ^ (-16 / 100)
        tetaB = tetaB * ((24 / 25) / DT) ^ (3 / 2)
        tetaB = tetaB * PD2 ^ (113 / 500)
        tetaB = tetaB * (24 / 25) * hv / DH
        tetaB = tetaB * F_Re_BlendTime_for_Helix(i, DI)
        'Novak in chart 29 Assumes in rule that Paravisc will mix better than he experimented
        ParaFlowBlendTime = ImpkHeightA(i, DI) * 2.99573 / tetaB '-ln(0.05)=2.99573
        Return ParaFlowBlendTime
    End Function


    ''' <summary>
    ''' Also returns a rate constant, -ln(0.05)/tetaB, from a base of 0.98/N. Example: at Re = 1000
    ''' the laminar factor f = exp(12.9·1000^-0.135) ≈ 160, which multiplies the blend time.
    ''' </summary>
    Public Function AnchorBlendTimeKK(i As Integer, DI As Integer) As Double
        Dim AnchorBlendTime As Double
        Dim tetaB As Double
        Dim D2 As Double
        Dim WbD As Double 'Blade width to impeller diameter ratio
        Dim Tvessel As Double
        Dim DT As Double
        Dim hv As Double 'Actual liquid height
        Dim DH As Double 'Actual Clearance from bottom
        Dim Re1 As Double
        Dim f As Double

        ' The PADL and PADS shapes use a fixed width ratio of 0.5 instead of the measured blade
        ' width.
        Select Case ImpShortNameAD(i, DI)
            Case "PADL", "PADS"
                WbD = 0.5
            Case Else
                WbD = AllDataFunctionCalls.ImpBladeWidth(i, DI) / AllDataFunctionCalls.ImpD(i, DI)
        End Select

        D2 = AllDataFunctionCalls.ImpD(i, DI)
        Tvessel = AllDataFunctionCalls.VesselT(0, DI)
        hv = AllDataFunctionCalls.LevelOperating(DI)
        DT = D2 / Tvessel
        DH = AllDataFunctionCalls.ImpHighestClearance(i, DI) - Math.Max(AllDataFunctionCalls.BottomDepth(DI), AllDataFunctionCalls.ImpLowestClearance(i, DI))

        ' Re is clamped to 1..10000, so f stays finite. Below 50, f is replaced by a logarithmic
        ' interpolation whose value at Re 1 is ten times its value at Re 50.
        Re1 = Math.Min(10000, Math.Max(1, ImpReyLiquidMixture(i, DI)))
        f = Math.Exp(12.9 * Re1 ^ (-0.135))

        If Re1 < 50 Then
            Dim ln500 As Double = Math.Exp(7.60726875716429)
            f = InterpolateLogarithmic(Re1, 1, 10 * ln500, 50, ln500)
        End If
        tetaB = (98 / 100) / AllDataFunctionCalls.ImpRPS(i, DI)
        tetaB = tetaB * f
        tetaB = tetaB * (WbD / (1 / 10)) ^ (-16 / 100)
        tetaB = tetaB * ((98 / 100) / DT) ^ (3 / 2)

        tetaB = tetaB * (24 / 25) * hv / DH
        AnchorBlendTime = 2.99573 / tetaB '-ln(0.05)=2.99573
        Return AnchorBlendTime
    End Function


    ''' <summary>
    ''' Rate constants of all qualifying slots add up, so each extra working impeller shortens every
    ''' blend time. The loop covers slots 0 to 7, and the function returns 0 when no slot is set,
    ''' typed, drawing power and allowed to calculate.
    ''' </summary>
    Public Function DesignKBlending(DI As Integer) As Double
        Dim TotalK As Double = 0.0
        Dim LoopCount As Integer
        For LoopCount = 0 To 7
            If (ImpSet(LoopCount, DI) = True) And (ImpellerTypeAD(LoopCount, DI) <> "") And (ImpPower(LoopCount, DI) > 0) And (OKtoCalcImpeller(LoopCount, DI) = True) Then
                TotalK = TotalK + ImpKBlending(LoopCount, DI)
            End If
        Next
        Return TotalK
    End Function

    ''' <summary>
    ''' Each impeller's k is scaled by min(1, (Pg/Pu)^(1/3)). For example, Pg/Pu = 0.5 gives 0.794,
    ''' and a ratio above 1 never raises k.
    ''' </summary>
    Public Function DesignKBlendingGassed(DI As Integer) As Double
        Dim TotalK As Double = 0.0
        Dim LoopCount As Integer
        For LoopCount = 0 To 7
            If (ImpSet(LoopCount, DI) = True) And (ImpellerTypeAD(LoopCount, DI) <> "") And (ImpPower(LoopCount, DI) > 0) And (OKtoCalcImpeller(LoopCount, DI) = True) Then
                TotalK = TotalK + ImpKBlending(LoopCount, DI) * Math.Min(1.0, (ImpPgPu(LoopCount, DI) ^ (1.0 / 3.0)))
            End If
        Next
        Return TotalK
    End Function

    ''' <summary>
    ''' Dispatches on the impeller short name: helical and ribbon names, then anchor-family names
    ''' with fixed multipliers on the anchor result, and finally a general turbulent correlation.
    ''' Every branch returns a rate constant in 1/s.
    ''' </summary>
    Public Function ImpKBlending(s As Integer, DI As Integer) As Double
        Dim UseNonNewtonian As Boolean = True
        Dim kblendingSI As Double
        Dim KBlendingA As Double
        Dim KBlendingB As Double
        Dim KBlendingD As Double
        Dim volumeLevelAct As Double
        Dim VesselDiameterEffective As Double
        Dim RPSWave As Double
        Dim POTurb As Double
        Dim FractionRhoAverage As Object
        Dim ImpellerDensity As Object
        Dim SecondaryDensity As Object
        Dim MixtureDensity As Object
        Dim AverageImpellerViscosityPas As Object
        Dim AverageImpellerViscosity As Object
        Dim FractionMuAverage As Object
        Dim ViscRatio As Double
        Dim D2 As Double
        Dim FlowLimit As Double
        Select Case ImpShortNameAD(s, DI)
            Case "HELICAL", "HLCLANC", "HLCLSCR", "HLCLANCSCR", "AUGER", "HLCLSEG"
                ImpKBlending = HelixBlendTimeKK(s, DI)
                Exit Function
            Case "PAR", "EPAR"
                ImpKBlending = ParaFlowBlendTimeKK(s, DI)
                Exit Function
            Case "ANCHOR", "ANCSCR", "ANCST", "ANCSTSCR", "MAC"
                ImpKBlending = AnchorBlendTimeKK(s, DI)
                Exit Function
            Case "ANCTB", "ANCTBSCR", "FRO"
                ImpKBlending = AnchorBlendTimeKK(s, DI) * 1.0163947038113605
                Exit Function
            Case "FRM", "FRAME"
                ImpKBlending = AnchorBlendTimeKK(s, DI) * 1.032276835901463
                Exit Function
            Case "GATE"
                ImpKBlending = AnchorBlendTimeKK(s, DI) * 1.0476846722787847
                Exit Function
            Case "VRB"
                ImpKBlending = AnchorBlendTimeKK(s, DI) * 0.9830492532846131
                Exit Function
            ' The blade factor is max(0.4, 1 - sin(90° - angle))^(1/3). A 90° blade keeps the full
            ' value, 60° gives 0.5^(1/3) ≈ 0.79, and anything flatter than about 53° hits the 0.4
            ' floor, giving ≈ 0.74.
            Case "VIA", "VOA"
                ImpKBlending = AnchorBlendTimeKK(s, DI) * 0.98
                Dim impBladeAngle As Double = AllDataFunctionCalls.ImpBladeAngle(s, DI)
                impBladeAngle = 90 - impBladeAngle 'good if 90 degree perpendicular
                impBladeAngle = impBladeAngle * Math.PI / 180.0
                Dim kbladefactor As Double = Math.Max(0.4, 1 - Math.Sin(impBladeAngle))
                kbladefactor = kbladefactor ^ 0.3333
                If kbladefactor > 0 Then
                    ImpKBlending = ImpKBlending * kbladefactor
                End If
                Exit Function
            Case Else
                KBlendingA = ImpkBlendA(s, DI)
                KBlendingB = ImpkBlendB(s, DI)
                KBlendingD = ImpkBlendD(s, DI)
                volumeLevelAct = LevelOperating(DI)
                VesselDiameterEffective = VesselEffectiveDiameter(DI)
                RPSWave = ImpRPS(s, DI)
                D2 = ImpD(s, DI)
                POTurb = ImpPoTurb(s, DI)
                ' The turbulent base is k = A·N·(D/T)^B·(T/H)^0.5, using the impeller's A, B and
                ' reference power number D.
                kblendingSI = KBlendingA * RPSWave * (D2 / VesselDiameterEffective) ^ KBlendingB * (VesselDiameterEffective / volumeLevelAct) ^ 0.5
                ' A turbulent power number above the reference raises k with exponent 0.33 when B
                ' < 1.7. Every other case, including power numbers below the reference, uses
                ' exponent 0.2.
                If KBlendingB < 1.7 And POTurb > KBlendingD Then
                    kblendingSI = kblendingSI * (POTurb / KBlendingD) ^ 0.33
                Else
                    kblendingSI = kblendingSI * (POTurb / KBlendingD) ^ 0.2
                End If


                FractionRhoAverage = (DropVolumePercent(DI) / 100)
                ImpellerDensity = ImpRho(s, DI)
                SecondaryDensity = Density(1, DI)
                MixtureDensity = ImpellerDensity * (1 - FractionRhoAverage) + SecondaryDensity * FractionRhoAverage
                AverageImpellerViscosityPas = ImpVisc(s, DI)
                If UseNonNewtonian = True And IsNonNewtonian(DI) = True Then
                    If BulkFluidEffectiveViscosityPasAD(DI) > 0 Then
                        AverageImpellerViscosityPas = BulkFluidEffectiveViscosityPasAD(DI)
                    End If
                End If
                AverageImpellerViscosity = ViscAt1SmPas(1, DI) / 1000
                FractionMuAverage = AverageImpellerViscosityPas * (1 - FractionRhoAverage) + AverageImpellerViscosity * FractionRhoAverage
                If (FractionRhoAverage * ImpellerDensity * SecondaryDensity * MixtureDensity * AverageImpellerViscosity * FractionMuAverage = 0) Or SecondaryLiquid(DI) = False Then
                    ViscRatio = ImpellerDensity * (RPSWave) * D2 * D2 / AverageImpellerViscosityPas
                Else
                    ViscRatio = MixtureDensity * (RPSWave) * D2 * D2 / FractionMuAverage
                End If
                ' The Reynolds number used from here on comes from ImpReyLiquidMixture and is
                ' floored at 1, so the logarithm and the division below stay defined.
                ViscRatio = ImpReyLiquidMixture(s, DI)
                ViscRatio = Math.Max(ViscRatio, 1)
                If ViscRatio < 10000 Then
                    ' FlowLimit lowers k in transitional flow. At Re = 1000 it is 0.9764·e^(9.832
                    ' - 1.239·ln 1000) - 1.754 + 0.9764 ≈ 2.71. At Re = 10000 it reaches ≈ 1.00,
                    ' matching the turbulent value of 1.
                    FlowLimit = 0.9764 * Math.Exp(9.832 - 1.239 * Math.Log(ViscRatio)) - 1754 / ViscRatio + 0.9764
                Else
                    FlowLimit = 1.0
                End If
                ' ImpCount multiplies k for impellers counted more than once in a slot.
                ImpKBlending = ImpCount(s, DI) * kblendingSI / FlowLimit
        End Select
    End Function

    ''' <summary>
    ''' Impeller Reynolds number ρND²/μ. When a secondary liquid exists and every term is non-zero,
    ''' the dispersed volume fraction weights both density and viscosity. Example: a fraction of 0.1
    ''' with 1000 and 800 kg/m³ gives 980, and 1 and 0.01 Pa·s give 0.901 Pa·s. The Object-typed
    ''' locals make this arithmetic late-bound.
    ''' </summary>
    Public Function ImpReyLiquidMixture(s As Integer, DI As Integer) As Double
        Dim UseNonNewtonian As Boolean = True
        Dim HelixReynolds As Double
        Dim RPSwave As Double
        Dim Dwave As Double
        Dim FraRhoAve As Object
        Dim ImpellerDensity As Object
        Dim SecondaryDensity As Object
        Dim MixtureDensity As Object
        Dim AverageImpellerViscosityPas As Object
        Dim AverageImpellerViscosity As Object
        Dim FraMuAve As Object
        Dim ViscoAve As Double

        RPSwave = ImpRPS(s, DI)
        Dwave = ImpD(s, DI)
        FraRhoAve = (DropVolumePercent(DI) / 100)
        ImpellerDensity = ImpRho(s, DI)
        SecondaryDensity = Density(1, DI)
        MixtureDensity = ImpellerDensity * (1 - FraRhoAve) + SecondaryDensity * FraRhoAve
        AverageImpellerViscosityPas = ImpVisc(s, DI)
        ' For a non-Newtonian batch, a positive bulk effective viscosity replaces the impeller
        ' viscosity in both the single-fluid and mixture forms.
        If UseNonNewtonian = True And IsNonNewtonian(DI) = True Then
            If BulkFluidEffectiveViscosityPasAD(DI) > 0 Then
                AverageImpellerViscosityPas = BulkFluidEffectiveViscosityPasAD(DI)
            End If
        End If
        AverageImpellerViscosity = ViscAt1SmPas(1, DI) / 1000
        FraMuAve = AverageImpellerViscosityPas * (1 - FraRhoAve) + AverageImpellerViscosity * FraRhoAve
        ' A zero anywhere in the product, including a zero dispersed fraction or zero secondary
        ' viscosity, falls back to the single-fluid form using the impeller density and viscosity.
        If (FraRhoAve * ImpellerDensity * SecondaryDensity * MixtureDensity * AverageImpellerViscosity * FraMuAve = 0) Or SecondaryLiquid(DI) = False Then
            ViscoAve = ImpellerDensity * (RPSwave) * Dwave * Dwave / AverageImpellerViscosityPas
        Else
            ViscoAve = MixtureDensity * (RPSwave) * Dwave * Dwave / FraMuAve
        End If
        HelixReynolds = ViscoAve
        Return HelixReynolds
    End Function

    ''' <summary>
    ''' Returns 0 when no slot is set. CalcBlendTime floors this value at 1000 before using it.
    ''' </summary>
    Public Function HighestImpReynoldsLiquidMixture(DI As Integer) As Double
        Dim MaxReynolds As Double = 0.0
        Dim ReynoldsCurrent As Double
        Dim ii As Integer
        For ii = 0 To 7
            If ImpSet(ii, DI) Then
                ReynoldsCurrent = ImpReyLiquidMixture(ii, DI)
                If ReynoldsCurrent > MaxReynolds Then
                    MaxReynolds = ReynoldsCurrent
                End If
            End If
        Next
        Return MaxReynolds
    End Function

    ''' <summary>
    ''' Returns a factor from 1 to 2.3 that divides k. Rectangular and horizontal vessels, Re ≤ 250
    ''' at the main impeller, and effective baffling of 1 or more all give 1.
    ''' </summary>
    Public Function BlendTimeBaffleCorrection(DI As Integer) As Double
        Dim ReturnValue As Double
        Dim ii As Integer
        Dim AverageImpellerPo As Double = 0.0
        Dim ImpellerCount As Double = 0.0
        If VesselStyle(DI) = "Rectangular" Or VesselStyle(DI) = "Cylindrical - Horizontal" Or ImpReyLiquidMixture(MainImpeller(DI), DI) <= 250 Then
            ReturnValue = 1.0
        ElseIf EffectiveBafflesAD(DI) >= 1.0 Then
            ReturnValue = 1.0
        Else
            ' The factor falls linearly from 2.3 with no baffles to 1.0 at full baffling, for
            ' example 1.65 at 0.5. It is then blended from 1 at Re 250 up to that value at Re 1000
            ' and above.
            Dim BaffledAverageImpellerPo As Double = InterpolateLinear(EffectiveBafflesAD(DI), 0.0, 2.3, 1.0, 1.0) 'low Effective baffles
            BaffledAverageImpellerPo = InterpolateLinear(Math.Min(1000, ImpReyLiquidMixture(MainImpeller(DI), DI)), 250, 1, 1000, BaffledAverageImpellerPo)
            For ii = 0 To 7
                If ImpSet(ii, DI) Then
                    AverageImpellerPo = AverageImpellerPo + F_Eccentric_Po_Turbulent(ii, DI)
                    ImpellerCount = ImpellerCount + 1.0
                End If
            Next
            ' The factor is divided by the square root of the mean eccentric turbulent power
            ' number over the set slots. With a mean Po of 1, the 1.65 example stays at 1.65.
            AverageImpellerPo = AverageImpellerPo / ImpellerCount
            AverageImpellerPo = Math.Pow(AverageImpellerPo, 1 / 2)
            BaffledAverageImpellerPo = BaffledAverageImpellerPo / AverageImpellerPo
            ReturnValue = Math.Min(2.3, Math.Max(1.0, BaffledAverageImpellerPo))
        End If
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Only blanks the shear-rate and viscosity slots 2023 and 2022; no value is computed here.
    ''' </summary>
    Public Sub CalcBulkShearAndViscosityGrenville(DI As Integer)
        AllData(2023, DI) = ""
        AllData(2022, DI) = ""
    End Sub

    ''' <summary>
    ''' Slot 2022 receives the torque-weighted shear rate in 1/s, and 2023 the viscosity at that
    ''' rate converted to mPa·s. With no shear rate, 2022 is left blank and 2023 holds the viscosity
    ''' at 1/s, already in mPa·s.
    ''' </summary>
    Public Sub CalcBulkShearAndViscosity(DI As Integer)
        Dim NovakShearRate As Double = BulkShearAverage(DI)
        If NovakShearRate > 0 Then
            AllData(2022, DI) = CStr(NovakShearRate)
            AllData(2023, DI) = CStr(1000 * ViscosityAtShearRatePas(NovakShearRate, DI))
        Else
            AllData(2022, DI) = ""
            AllData(2023, DI) = CStr(ViscAt1SmPas(0, DI))
        End If
    End Sub

    ''' <summary>
    ''' Estimates one impeller's bulk shear rate in 1/s as a multiple of its speed, times a
    ''' Reynolds-dependent factor interpolated between Re 1 and 1000. That factor runs from 0.5 to
    ''' 0.8 for close-clearance shapes and from 0.2 to 0.6 for the rest.
    ''' </summary>
    Public Function ImpBulkShear(i As Integer, DI As Integer) As Double
        Dim ReturnNovakShearRate As Double
        Select Case ImpShortNameAD(i, DI)
            Case "HELIX", "HELICAL", "HLCLANC", "HLCLANCSCR", "HLCLSCR", "AUGER"
                Dim tip_width As Double
                ' tip_width is the pitch length, so tip_width / sqrt((πD)² + p²) is the pitch
                ' divided by the length of one helical turn. It enters with exponent -0.152.
                tip_width = ImpD(i, DI) * ImpPD(i, DI)
                ReturnNovakShearRate = 25 * ImpRPS(i, DI) * ((ImpD(i, DI)) / VesselEffectiveDiameter(DI)) ^ (1 / 2) * ((tip_width) / (Math.PI ^ 2 * ImpD(i, DI) * ImpD(i, DI) + tip_width * tip_width) ^ 0.5) ^ (-0.152) * InterpolateLogarithmicLimited(ImpRey(i, DI), 1.0, 0.5, 1000.0, 0.8) 'kalid = k in equation 12.12-div-2 it is normally close to 0.8

            Case "ANCHOR", "PFANC", "ANCSCR", "GATE", "FRAME", "ANCTB", "ANCTBSCR", "MAC"
                ReturnNovakShearRate = 25 * ImpRPS(i, DI) * ((ImpD(i, DI)) / VesselEffectiveDiameter(DI)) ^ (1 / 2) * InterpolateLogarithmicLimited(ImpRey(i, DI), 1.0, 0.5, 1000.0, 0.8)
            Case Else
                ' Every other impeller uses the Metzner-Otto constant times speed, halved.
                ReturnNovakShearRate = 1 / 2 * ImpkMetznerOtto(i, DI) * ImpRPS(i, DI) * InterpolateLogarithmicLimited(ImpRey(i, DI), 1.0, 0.2, 1000.0, 0.6)  'use default 1/2 rps
        End Select
        Return ReturnNovakShearRate
    End Function

    ''' <summary>
    ''' Torque-weighted mean shear rate over set impellers with positive torque, with ImpCount
    ''' adding weight. Example: torques 100 and 300 with shears 10 and 20 give (1000 + 6000)/400 =
    ''' 17.5 1/s. The function returns 0 when no torque is found.
    ''' </summary>
    Public Function BulkShearAverage(DI As Integer) As Double
        Dim SavedNovakShearRate As Double
        Dim ShearTotal As Double = 0.0
        Dim TorqueTotal As Double = 0.0
        Dim s As Integer
        For s = 0 To 7
            If ImpSet(s, DI) And PDrawTorqueM(s, DI) > 0 Then
                ShearTotal = ShearTotal + ImpCount(s, DI) * PDrawTorqueM(s, DI) * ImpBulkShear(s, DI)
                TorqueTotal = TorqueTotal + ImpCount(s, DI) * PDrawTorqueM(s, DI)
            End If
        Next
        If TorqueTotal > 0 Then
            SavedNovakShearRate = ShearTotal / TorqueTotal
        Else
            SavedNovakShearRate = 0
        End If
        Return SavedNovakShearRate
    End Function

    ''' <summary>
    ''' Returns viscosity in Pa·s. ViscAt1SmPas is in mPa·s, so every branch ends with ×0.001. A
    ''' non-positive shear rate, a Newtonian model or an unrecognised model name all return the
    ''' viscosity at 1/s.
    ''' </summary>
    Public Function ViscosityAtShearRatePas(Shear As Double, DI As Integer) As Double
        If Shear <= 0 Then
            Return 0.001 * ViscAt1SmPas(0, DI)
        Else
            Select Case ViscosityModel(0, DI)
                Case "Newtonian"
                    Return 0.001 * ViscAt1SmPas(0, DI)  'Pa.s
                Case "Power Law"
                    ' Example: K = 1000 mPa·s·sⁿ with n = 0.5 at 100 1/s gives 1000·100^-0.5 = 100
                    ' mPa·s, returned as 0.1 Pa·s.
                    Return 0.001 * (ViscAt1SmPas(0, DI) * (Shear ^ (FlowIndex(0, DI) - 1))) 'Pa.s

                Case "Yield Stress"
                    ' The yield stress in Pa divided by the shear rate is a viscosity in Pa·s; the
                    ' 1000 factor brings it to mPa·s before it is added to the power-law term.
                    Return 0.001 * (1000.0 * YieldStress(0, DI) / Shear + ViscAt1SmPas(0, DI) * (Shear ^ (FlowIndex(0, DI) - 1))) 'Pa.s
                Case Else
                    Return 0.001 * ViscAt1SmPas(0, DI) 'Default Return Newtonian Pa.s
            End Select
        End If
    End Function

    ''' <summary>
    ''' Only the model name's first character decides, so any name starting with "N" counts as
    ''' Newtonian and every other name as non-Newtonian.
    ''' </summary>
    Public Function IsNonNewtonian(DI As Integer) As Boolean
        If ViscosityModel(0, DI).First() = "N" Then
            IsNonNewtonian = False
        Else
            IsNonNewtonian = True
        End If
    End Function

    ''' <summary>
    ''' Sizes the results table to the visible columns. The two ungassed columns always show, and
    ''' the gassed and worst-case columns get either ColWidth or width 0. The form width is the sum
    ''' of the visible widths.
    ''' </summary>
    Public Sub VisibilityBlendTimeForm(DI As Integer)
        Dim ReactionTimes As Boolean = False
        AppMain.TlpBlendTimeAdditionProperties.Visible = False 'hide sub table
        Dim TotalFormWidth As Integer = 0
        Dim TLPFlagSecondaryAddition As Boolean = False
        Dim TLPFlagGas As Boolean = False
        ' Uses the same 126-pixel base width as SetTLPBlendingTableSizes, scaled by DispScale.
        Dim ColWidth As Integer = CInt(126 * DispScale)
        If (AllData(557, DI).Trim <> "") And 0 Then
            TLPFlagSecondaryAddition = True
        End If
        ' This test checks gas dispersion and gas flow but not impeller suitability, which
        ' CalcBlendTime also requires before it fills the gassed slots.
        If GasDispersion(DI) And GasFlowKgs(DI) > 0 Then
            TLPFlagGas = True
        End If
        ' Layout is suspended so that the many visibility and width changes are applied in a
        ' single pass when ResumeLayout runs at the end.
        AppMain.GbBlendTime.SuspendLayout()
        AppMain.TlpBlendTimeResults.SuspendLayout()
        AppMain.TlpBlendTimeStandardWorstCase.SuspendLayout()
        SetVisibilityStandardUngassed(True) '10 rows
        AppMain.TlpBlendTimeResults.ColumnStyles(0).Width = ColWidth
        AppMain.TlpBlendTimeResults.ColumnStyles(1).Width = ColWidth
        TotalFormWidth = TotalFormWidth + 2 * ColWidth

        If TLPFlagGas = True Then
            SetVisibilityStandardGassed(True) '10 rows
            AppMain.TlpBlendTimeResults.ColumnStyles(2).Width = ColWidth
            TotalFormWidth = TotalFormWidth + ColWidth
        Else
            SetVisibilityStandardGassed(False)
            AppMain.TlpBlendTimeResults.ColumnStyles(2).Width = 0
        End If
        If TLPFlagSecondaryAddition = True Then
            SetVisibilityWorstCaseUnGassed(True)
            AppMain.TlpBlendTimeResults.ColumnStyles(3).Width = ColWidth
            TotalFormWidth = TotalFormWidth + ColWidth
        Else
            SetVisibilityWorstCaseUnGassed(False)
            AppMain.TlpBlendTimeResults.ColumnStyles(3).Width = 0
        End If
        ' The worst-case gassed column appears only when both the gas and secondary-addition flags
        ' are set.
        If (TLPFlagGas = True) And (TLPFlagSecondaryAddition = True) Then
            SetVisibilityWorstCaseGassed(True)
            AppMain.TlpBlendTimeResults.ColumnStyles(4).Width = ColWidth
            TotalFormWidth = TotalFormWidth + ColWidth
        Else
            SetVisibilityWorstCaseGassed(False)
            AppMain.TlpBlendTimeResults.ColumnStyles(4).Width = 0
        End If
        ' Example: with DispScale = 1 and only the gassed column added, the width is 3 × 126 =
        ' 378.
        AppMain.TlpBlendTimeResults.Width = TotalFormWidth
        AppMain.TlpBlendTimeStandardWorstCase.Visible = TLPFlagSecondaryAddition
        AppMain.Label270worstcase.Visible = TLPFlagSecondaryAddition
        AppMain.Label269bestcase.Visible = TLPFlagSecondaryAddition
        AppMain.Label272worstcaseresult.Visible = TLPFlagSecondaryAddition
        AppMain.Label271bestcaseresult.Visible = TLPFlagSecondaryAddition
        If ReactionTimes = True And EnableReactionInputsAllAD(DsgnActive) Then
            AppMain.GrbReactionTimes.Visible = True
        Else
            AppMain.GrbReactionTimes.Visible = False
        End If
        AppMain.GbBlendTime.ResumeLayout(True)
        AppMain.TlpBlendTimeResults.ResumeLayout(True)
        AppMain.TlpBlendTimeStandardWorstCase.ResumeLayout()
    End Sub
    ''' <summary>
    ''' Each SetVisibility sub shows or hides the header labels and the result labels of one results
    ''' column together, so that no column is left half visible.
    ''' </summary>
    Public Sub SetVisibilityStandardUngassed(Viz As Boolean)
        AppMain.Label239.Visible = Viz
        AppMain.Label263.Visible = Viz
        AppMain.LB201.Visible = Viz
        AppMain.LB203.Visible = Viz
        AppMain.LB204.Visible = Viz
        AppMain.LB205.Visible = Viz
        AppMain.LB206.Visible = Viz
        AppMain.LB207.Visible = Viz
        AppMain.LB208.Visible = Viz
        AppMain.Lb209.Visible = Viz
    End Sub
    ''' <summary>
    ''' Same pattern for the standard gassed column.
    ''' </summary>
    Public Sub SetVisibilityStandardGassed(Viz As Boolean)
        AppMain.Label240.Visible = Viz
        AppMain.Label262.Visible = Viz
        AppMain.LB211.Visible = Viz
        AppMain.LB213.Visible = Viz
        AppMain.LB214.Visible = Viz
        AppMain.LB215.Visible = Viz
        AppMain.LB216.Visible = Viz
        AppMain.LB217.Visible = Viz
        AppMain.LB218.Visible = Viz
        AppMain.Lb219.Visible = Viz
    End Sub
    ''' <summary>
    ''' Same pattern for the worst-case ungassed column.
    ''' </summary>
    Public Sub SetVisibilityWorstCaseUnGassed(Viz As Boolean)
        AppMain.Label241.Visible = Viz
        AppMain.Label264.Visible = Viz
        AppMain.LB221.Visible = Viz
        AppMain.LB223.Visible = Viz
        AppMain.LB224.Visible = Viz
        AppMain.LB225.Visible = Viz
        AppMain.LB226.Visible = Viz
        AppMain.LB227.Visible = Viz
        AppMain.LB228.Visible = Viz
        AppMain.Lb229.Visible = Viz
    End Sub
    ''' <summary>
    ''' Same pattern for the worst-case gassed column.
    ''' </summary>
    Public Sub SetVisibilityWorstCaseGassed(Viz As Boolean)
        AppMain.Label242.Visible = Viz
        AppMain.Label265.Visible = Viz
        AppMain.LB231.Visible = Viz
        AppMain.LB233.Visible = Viz
        AppMain.LB234.Visible = Viz
        AppMain.LB235.Visible = Viz
        AppMain.LB236.Visible = Viz
        AppMain.LB237.Visible = Viz
        AppMain.LB238.Visible = Viz
        AppMain.Lb239.Visible = Viz
    End Sub

    ''' <summary>
    ''' Multiplies fixed design-time sizes by fScale. CInt rounds halves to even, so 126 × 1.25 =
    ''' 157.5 becomes 158.
    ''' </summary>
    Public Sub SetTLPBlendingTableSizes(fScale As Double)
        AppMain.TlpReactionTimes.Size = New System.Drawing.Size(CInt(644 * fScale), CInt(186 * fScale))
        AppMain.TlpReactionTimes.Location = New System.Drawing.Point(CInt(18 * fScale), CInt(21 * fScale))

        AppMain.TlpReactionTimes.ColumnStyles(0).Width = CInt(200 * fScale)
        AppMain.TlpReactionTimes.ColumnStyles(1).Width = CInt(148 * fScale)
        AppMain.TlpReactionTimes.ColumnStyles(2).Width = CInt(148 * fScale)
        AppMain.TlpReactionTimes.ColumnStyles(3).Width = CInt(148 * fScale)

        AppMain.TlpReactionTimes.RowStyles(0).Height = CInt(31 * fScale)
        AppMain.TlpReactionTimes.RowStyles(1).Height = CInt(31 * fScale)
        AppMain.TlpReactionTimes.RowStyles(2).Height = CInt(31 * fScale)
        AppMain.TlpReactionTimes.RowStyles(3).Height = CInt(31 * fScale)
        AppMain.TlpReactionTimes.RowStyles(4).Height = CInt(31 * fScale)
        AppMain.TlpReactionTimes.RowStyles(5).Height = CInt(31 * fScale)

        AppMain.GrbReactionTimes.Size = New System.Drawing.Size(CInt(673 * fScale), CInt(215 * fScale))
        AppMain.GrbReactionTimes.Location = New System.Drawing.Point(CInt(30 * fScale), CInt(417 * fScale))

        AppMain.TlpBlendTimeResults.Size = New System.Drawing.Size(CInt(630 * fScale), CInt(298 * fScale))
        AppMain.TlpBlendTimeResults.Location = New System.Drawing.Point(CInt(21 * fScale), CInt(26 * fScale))

        ' All five columns get their full width here; VisibilityBlendTimeForm later sets hidden
        ' columns to 0.
        AppMain.TlpBlendTimeResults.ColumnStyles(0).Width = CInt(126 * fScale)
        AppMain.TlpBlendTimeResults.ColumnStyles(1).Width = CInt(126 * fScale)
        AppMain.TlpBlendTimeResults.ColumnStyles(2).Width = CInt(126 * fScale)
        AppMain.TlpBlendTimeResults.ColumnStyles(3).Width = CInt(126 * fScale)
        AppMain.TlpBlendTimeResults.ColumnStyles(4).Width = CInt(126 * fScale)
        AppMain.TlpBlendTimeResults.RowStyles(0).Height = CInt(25 * fScale)
        AppMain.TlpBlendTimeResults.RowStyles(1).Height = CInt(27 * fScale)
        AppMain.TlpBlendTimeResults.RowStyles(2).Height = CInt(31 * fScale)
        AppMain.TlpBlendTimeResults.RowStyles(3).Height = CInt(31 * fScale)
        AppMain.TlpBlendTimeResults.RowStyles(4).Height = CInt(31 * fScale)
        AppMain.TlpBlendTimeResults.RowStyles(5).Height = CInt(31 * fScale)
        AppMain.TlpBlendTimeResults.RowStyles(6).Height = CInt(31 * fScale)
        AppMain.TlpBlendTimeResults.RowStyles(7).Height = CInt(31 * fScale)
        AppMain.TlpBlendTimeResults.RowStyles(8).Height = CInt(31 * fScale)
        AppMain.TlpBlendTimeResults.RowStyles(9).Height = CInt(31 * fScale)

        AppMain.GbBlendTime.Size = New System.Drawing.Size(CInt(673 * fScale), CInt(390 * fScale))
        AppMain.GbBlendTime.Location = New System.Drawing.Point(CInt(30 * fScale), CInt(20 * fScale))
    End Sub
End Module
