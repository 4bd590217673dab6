''' <summary>
''' Computes heat-transfer results for one design index DI, held in the shared AllData table. The
''' design is a stirred vessel heated or cooled through a wall jacket, a bottom jacket and internal
''' coils, tubes or plate coils. CalcHeatTransfer drives the sequence: clear results, fill defaults
''' from design 0, compute surface areas, compute jacket-side resistances, run the per-surface
''' iterations, then sum everything into a kW heat balance. Each surface routine iterates coolant
''' temperature against transferred power and stores an ungassed and, with gas dispersion, a gassed
''' result. The equilibrium-temperature and heating-time routines copy the design into scratch
''' design 2 and rerun CalcHeatTransfer there, so that slot is overwritten. Impeller helpers combine
''' per-impeller coefficients over impeller positions 0 to 7.
''' </summary>
Module CalcHeatTransferRates
    ''' <summary>
    ''' Entry point for one design index. It works only when heat transfer is on, the vessel is
    ''' cylindrical and there is no horizontal shaft. The steps pass data through AllData in a fixed
    ''' order: areas, jacket-side resistances, per-surface coefficients and powers, sums, heat
    ''' balance, then per-time and per-mass figures. If FatalCalcError is set when the area step
    ''' returns, the routine leaves with only the cleared and defaulted slots written.
    ''' </summary>
    Sub CalcHeatTransfer(ByVal DI As Integer) 'calculate heat transfer rates
        ' Clearing comes first so that every early exit below leaves blank results, not figures
        ' from an earlier run of the same design.
        Call ClearHeatTransferResults(DI)

        If HeatTransfer(DI) And CylindricalVessel(DI) Then
            If HasHorizontalShaft(DI) Then Exit Sub
            ' Slot 1678 receives the negation of the inlet-temperature mode flag. Assigning a
            ' Boolean into the table stores its text form.
            AllData(1678, DI) = Not ThrmSpecifyInletTflows(DI)
            ' Slots 1684 to 1690 each fall back to the entry of design 0 when blank, so design 0
            ' supplies defaults. A filled entry is never overwritten here.
            If AllData(1684, DI) = "" Then AllData(1684, DI) = AllData(1684, 0)
            If AllData(1685, DI) = "" Then AllData(1685, DI) = AllData(1685, 0)
            If AllData(1686, DI) = "" Then AllData(1686, DI) = AllData(1686, 0)
            If AllData(1687, DI) = "" Then AllData(1687, DI) = AllData(1687, 0)
            If AllData(1688, DI) = "" Then AllData(1688, DI) = AllData(1688, 0)
            If AllData(1689, DI) = "" Then AllData(1689, DI) = AllData(1689, 0)
            If AllData(1690, DI) = "" Then AllData(1690, DI) = AllData(1690, 0)

            ' Heat generation per unit mass times total weight gives the total generated heat kept
            ' in slot 1681.
            AllData(1681, DI) = ThrmHeatGenPerMass(DI) * WeightTotal(DI)
            AllData(1682, DI) = PowerTotal(DI) * 1000.0#
            AllData(1683, DI) = ThrmAgitatorPowerInput(DI) + ThrmHeatGenTotal(DI)

            ' Per-stream flow for each exchanger is its total flow shared evenly between its
            ' streams. For example, a total of 0.006 over 3 streams gives 0.002 per stream.
            AllData(1700, DI) = ThrmTotalFlowWallJacket(DI) / ThrmNrStreamsWallJacket(DI)
            AllData(1701, DI) = ThrmTotalFlowBottomJacket(DI) / ThrmNrStreamsBottomJacket(DI)
            AllData(1702, DI) = ThrmTotalFlowCoils(DI) / ThrmNrStreamsCoils(DI)

            ' Areas must exist before any coefficient step. These three calls write the available,
            ' submerged and effective area slots (175, 183, 197, 624 to 626 and 1234 to 1241). The
            ' surface routines and the weighted averages below read those slots.
            CalcAreasInternalCoils(DI)
            CalcAreasVessel(DI)
            CalcAreasEffectiveAndSubmerged(DI)
            If FatalCalcError Then
                Exit Sub
            End If
            'heat transfer coefficients
            CalcWallJacketSideHTC(DI)
            ' Each jacket-side routine runs directly before the surface routine of the same
            ' jacket. That way the side resistance it writes into slot 181 or 187 is fresh when
            ' that surface is calculated.
            CalcHTRWallJacket(DI)
            CalcBottomJacketSideHTC(DI)
            CalcHTRBottomJacket(DI)
            ' Coils run last. Their inside-tube film resistance (slot 199) is refreshed from
            ' within CalcHTRCoils, not here.
            CalcHTRCoils(DI)

            ' Surfaces that are switched off have their available area blanked, so the total in
            ' slot 623 covers only enabled surfaces.
            If HeatWallJacket(DI) = False Then AllData(624, DI) = ""
            If HeatBottomJacket(DI) = False Then AllData(625, DI) = ""
            If HeatInternals(DI) = False Then AllData(626, DI) = ""
            AllData(623, DI) = ConvertDbl(AllData(624, DI)) + ConvertDbl(AllData(625, DI)) + ConvertDbl(AllData(626, DI))
            If ConvertDbl(AllData(623, DI)) > 0 Then
                ' Mean film coefficient weighted by effective area. For example, a wall of 2 m² at
                ' 500 and internals of 1 m² at 800 give (2·500 + 1·800) / 3 = 600.
                AllData(627, DI) = (HeatWallAreaEffective(DI) * ConvertDbl(AllData(628, DI)) +
                HeatBottomAreaEffective(DI) * ConvertDbl(AllData(629, DI)) +
                HeatInternalsAreaEffective(DI) * ConvertDbl(AllData(630, DI))) /
                (HeatWallAreaEffective(DI) + HeatBottomAreaEffective(DI) + HeatInternalsAreaEffective(DI))
                ' With gas dispersion, the same area weighting is applied to the gassed
                ' coefficients in 641 to 643, and the result goes to slot 640.
                If GasDispersion(DI) Then 'gassed
                    AllData(640, DI) = (HeatWallAreaEffective(DI) * ConvertDbl(AllData(641, DI)) +
                    HeatBottomAreaEffective(DI) * ConvertDbl(AllData(642, DI)) +
                    HeatInternalsAreaEffective(DI) * ConvertDbl(AllData(643, DI))) /
                    (HeatWallAreaEffective(DI) + HeatBottomAreaEffective(DI) + HeatInternalsAreaEffective(DI))
                End If
            End If
            ' Slots 632 to 634 hold each surface's power with its sign flipped. The total in 631
            ' is therefore positive when the coolant is warmer than the process and heat flows
            ' into it. 644 is the gassed counterpart built from 645 to 647.
            AllData(631, DI) = ConvertDbl(AllData(632, DI)) + ConvertDbl(AllData(633, DI)) + ConvertDbl(AllData(634, DI))
            AllData(644, DI) = ConvertDbl(AllData(645, DI)) + ConvertDbl(AllData(646, DI)) + ConvertDbl(AllData(647, DI))

            ' CalcHeatBalance reads the totals 631 and 644 formed just above. Its results 1733 and
            ' 1740 are read by the lines that follow, so this call must stay between them.
            Call CalcHeatBalance(DI)
            'Heat generation only - temperature rise per unit time
            AllData(635, DI) = 1000.0# * ConvertDbl(AllData(1733, DI)) / (WeightTotal(DI) * HeatCpPrimaryLiquid(DI))

            'Heat generation only - temperature rise per unit time
            AllData(648, DI) = 1000.0# * ConvertDbl(AllData(1740, DI)) / (WeightTotal(DI) * HeatCpPrimaryLiquid(DI))

            ' Total heat transfer rate per unit of total weight. Slot 1329 receives the same value
            ' so both places agree.
            AllData(1242, DI) = HTRateTotal(DI) / WeightTotal(DI)
            AllData(1329, DI) = AllData(1242, DI)
            If GasDispersion(DI) = True Then
                AllData(1243, DI) = HTRateTotalGassed(DI) / WeightTotal(DI)
            Else
                AllData(1243, DI) = ""
            End If

            ' Only the design equal to DsgnActive refreshes the results form. The repeated calls
            ' on scratch design 2 from the equilibrium and time routines redraw nothing unless
            ' design 2 is the active one.
            If DI = DsgnActive Then
                UpdateHTRresultsForm(DsgnActive)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Computes the coolant-side resistance of the wall jacket when CalcWallJacketHTRes allows it.
    ''' Velocity gives a Reynolds number, and a Nusselt correlation is chosen by keywords in the
    ''' jacket description. The resistance is stored as Width / (Nu·k) in slot 181. The velocity
    ''' (2053) and the raw Reynolds number (2055) are stored alongside. The bottom-jacket routine
    ''' repeats this logic line for line, so a change to one correlation must be mirrored there.
    ''' </summary>
    Sub CalcWallJacketSideHTC(ByVal DI As Integer)
        If CalcWallJacketHTRes(DI) Then
            'Moved here - Oct 2025
            'Wall jacket HTC determined with Friend or Zogg method stored in 181
            AllData(2053, DI) = WallJacketFlowVelocityCalc(DI)

            ' A zero or negative product of velocity and width means no flow channel. The Reynolds
            ' slot is blanked and the routine leaves, so slot 181 keeps whatever it held before.
            If WallJacketFlowVelocityAD(DI) * WallJacketWidthAD(DI) <= 0.0# Then
                AllData(2055, DI) = ""
                Exit Sub
            End If
            Dim Diam As Double = VesselT(0, DI) 'internal vessel diameter
            Dim DiamOuter As Double = Diam + (2.0# * WallJacketWidthAD(DI)) 'outer vessel diameter
            Dim DiamMid As Double = Diam + WallJacketWidthAD(DI) 'mid vessel diameter
            ' Width is the length scale (Do² − Di²) / Di. For example, Di = 2 m and a jacket width
            ' of 0.05 m give Do = 2.1 and (4.41 − 4) / 2 = 0.205 m. The PIPE branch replaces this
            ' value.
            Dim Width As Double = (DiamOuter * DiamOuter - Diam * Diam) / Diam
            ' Turbulent-flow enhancement factor. With the numbers above, 1 + 3.5 · 0.205 / 2.05 =
            ' 1.35. Only the branch for Re of 10000 or more applies it.
            Dim WidthMultiplier As Double = 1.0# + (3.5 * Width / DiamMid)

            ' Held at 1, so the laminar branch carries no wall-viscosity correction.
            Dim ViscRatio As Double = 1.0#
            Dim CoefA, CoefB, CoefC, CoefD, CoefE, CoefF, Nussel, ReyNo, Prandl As Double

            ' Keywords are tested in a fixed order on the upper-cased description: DIMPL, PIPE,
            ' the unbaffled terms, then BAFF or SPIRAL. The unbaffled test must come before the
            ' BAFF test because NO BAFF, NO-BAFF and UNBAFF all contain BAFF and would otherwise
            ' fall into the baffled branch.
            Dim Des As String = ThrmDescriptionWallJacket(DI).ToUpper

            ' Prandtl number of the coolant. The same 0.001 viscosity factor appears in every
            ' Reynolds number below, so both dimensionless groups use one viscosity scale.
            Prandl = 0.001 * ThermalFluidViscosity(DI) * ThermalFluidHeatCP(DI) /
                ThermalFluidConductivityK(DI)
            ' Dimple jackets use the annulus length Width in the Reynolds number and the highest
            ' laminar constant of all branches.
            If Des.Contains("DIMPL") Then
                'Dimple type professional jacket
                ReyNo = WallJacketFlowVelocityAD(DI) * Width * ThermalFluidDensity(DI) /
                    (0.001 * ThermalFluidViscosity(DI))
                CoefA = 0.081
                CoefB = 0.8
                CoefC = 0.33
                CoefD = 2.04
                CoefE = 0.45
                CoefF = 0.33
            ElseIf Des.Contains("PIPE") Then
                ' For a pipe jacket, the Reynolds number uses the raw jacket width. Width is then
                ' reassigned to π·w/2 (0.0785 m for w = 0.05) and becomes the length in h =
                ' Nu·k/Width. WidthMultiplier still comes from the annulus figure computed
                ' earlier.
                ReyNo = WallJacketFlowVelocityAD(DI) * WallJacketWidthAD(DI) * ThermalFluidDensity(DI) /
                    (0.001 * ThermalFluidViscosity(DI))
                Width = Math.PI * WallJacketWidthAD(DI) / 2.0# 'effective flow width for rectangular duct
                CoefA = 0.03105 'Perry
                CoefB = 0.8
                CoefC = 0.33
                CoefD = 1.02
                CoefE = 0.45
                CoefF = 0.33
            ElseIf Des.Contains("CONVENTIONAL") Or Des.Contains("NO BAFF") Or Des.Contains("NO-BAFF") Or Des.Contains("UNBAFF") Then
                ReyNo = WallJacketFlowVelocityAD(DI) * Width * ThermalFluidDensity(DI) /
                    (0.001 * ThermalFluidViscosity(DI))
                CoefA = 0.027
                CoefB = 0.8
                CoefC = 0.33
                CoefD = 1.02
                CoefE = 0.45
                CoefF = 0.33
            ElseIf Des.Contains("BAFF") Or Des.Contains("SPIRAL") Then 'Zogg case
                ReyNo = WallJacketFlowVelocityAD(DI) * Width * ThermalFluidDensity(DI) /
                    (0.001 * ThermalFluidViscosity(DI))
                CoefA = 0.05778
                CoefB = 0.8
                CoefC = 0.33
                CoefD = 1.53
                CoefE = 0.45
                CoefF = 0.33
            Else : 'default
                ReyNo = WallJacketFlowVelocityAD(DI) * Width * ThermalFluidDensity(DI) /
                    (0.001 * ThermalFluidViscosity(DI))
                CoefA = 0.027
                CoefB = 0.8
                CoefC = 0.33
                CoefD = 1.02
                CoefE = 0.45
                CoefF = 0.33
            End If
            ' The unclamped Reynolds number is stored, so the displayed value can lie outside the
            ' range used for Nusselt.
            AllData(2055, DI) = ReyNo

            ' Clamp to 10 ≤ Re ≤ 500000 before the power laws. For example, Re = 3 is evaluated as
            ' 10 and Re = 800000 as 500000.
            ReyNo = Math.Max(10, ReyNo)
            ReyNo = Math.Min(500000, ReyNo)
            ' At Re of 10000 or more the turbulent form with WidthMultiplier applies, and at 2100
            ' or less the laminar form. In between, InterpolateLogarithmic blends the laminar
            ' value at 2100 with the turbulent value at 10000 (both without multipliers). A value
            ' of exactly 2100 takes the laminar case.
            Select Case ReyNo 'Nusselt number
                Case Is >= 10000.0#
                    Nussel = CoefA * ReyNo ^ CoefB * Prandl ^ CoefC * WidthMultiplier
                Case Is <= 2100.0#
                    Nussel = CoefD * ReyNo ^ CoefE * Prandl ^ CoefF * ViscRatio
                Case Else
                    Dim NusselAt2100 As Double = CoefD * 2100 ^ CoefE * Prandl ^ CoefF
                    Dim NusselAt10000 As Double = CoefA * 10000 ^ CoefB * Prandl ^ CoefC
                    Nussel = InterpolateLogarithmic(ReyNo, 2100, NusselAt2100, 10000.0#, NusselAt10000)
            End Select

            Dim CoeffA As Double
            ' Film coefficient h = Nu·k/Width, stored as its inverse. For example, Nu = 200, k =
            ' 0.6 and Width = 0.205 give h ≈ 585 and a resistance ≈ 0.00171.
            CoeffA = Nussel * ThermalFluidConductivityK(DI) / Width
            AllData(181, DI) = 1.0# / CoeffA 'store side resistance wall jacket
        End If
    End Sub
    ''' <summary>
    ''' Coolant velocity equals total flow divided by flow area. A zero width or zero flow returns 0
    ''' before any division. A pipe jacket uses half a circle of diameter w per stream (0.125·π·w²)
    ''' times the stream count. Otherwise the full annulus between Di and Di + 2w is used. For
    ''' example, Di = 2, w = 0.05 give 0.25·π·0.41 ≈ 0.322, so a flow of 0.01 gives ≈ 0.031.
    ''' </summary>
    Function WallJacketFlowVelocityCalc(ByVal DI As Integer) As Double
        If WallJacketWidthAD(DI) * ThrmTotalFlowWallJacket(DI) = 0.0# Then
            WallJacketFlowVelocityCalc = 0.0#
        Else
            Dim Flow As Double = ThrmTotalFlowWallJacket(DI)
            Dim FlowArea As Double
            If ThrmDescriptionWallJacket(DI).ToUpper.Contains("PIPE") Then 'jacket pipe
                FlowArea = 0.125 * Math.PI * WallJacketWidthAD(DI) * WallJacketWidthAD(DI) * ThrmNrStreamsWallJacket(DI)
            Else : 'jacketed wall region
                Dim VesselID As Double = VesselT(0, DI)
                Dim JacketOD As Double = VesselID + (2.0# * WallJacketWidthAD(DI))
                FlowArea = 0.25 * Math.PI * (JacketOD * JacketOD - VesselID * VesselID)
            End If
            WallJacketFlowVelocityCalc = Flow / FlowArea 'in m/s
        End If
    End Function
    ''' <summary>
    ''' Bottom-jacket counterpart of the wall velocity. In the non-pipe case the area is
    ''' 0.125·π·(Do² − Di²), half the annulus area the wall version uses, with Do built from the
    ''' bottom jacket width.
    ''' </summary>
    Function BottomJacketFlowVelocityCalc(ByVal DI As Integer) As Double
        If BottomJacketWidthAD(DI) * ThrmTotalFlowBottomJacket(DI) = 0.0# Then
            BottomJacketFlowVelocityCalc = 0.0#
        Else
            Dim Flow As Double = ThrmTotalFlowBottomJacket(DI)
            Dim FlowArea As Double
            If ThrmDescriptionBottomJacket(DI).ToUpper.Contains("PIPE") Then 'bottom jacket pipe
                FlowArea = 0.125 * Math.PI * BottomJacketWidthAD(DI) * BottomJacketWidthAD(DI) * ThrmNrStreamsBottomJacket(DI)
            Else 'jacketed bottom
                Dim VesselID As Double = VesselT(0, DI)
                Dim JacketOD As Double = VesselID + (2.0# * BottomJacketWidthAD(DI))
                FlowArea = 0.125 * Math.PI * (JacketOD * JacketOD - VesselID * VesselID)
            End If
            BottomJacketFlowVelocityCalc = Flow / FlowArea 'in m/s
        End If
    End Function
    ''' <summary>
    ''' Same correlation scheme as the wall jacket side, driven by the bottom jacket width, velocity
    ''' and description. It stores velocity in 2057, the raw Reynolds number in 2059 and the side
    ''' resistance in 187. When velocity times width is not positive, slot 187 keeps its previous
    ''' value.
    ''' </summary>
    Sub CalcBottomJacketSideHTC(ByVal DI As Integer)
        If CalcBottomJacketHTRes(DI) Then
            'Moved here - Oct 2025
            'Bottom jacket HTC determined with Friend or Zogg method stored in 187
            AllData(2057, DI) = BottomJacketFlowVelocityCalc(DI)

            If BottomJacketFlowVelocityAD(DI) * BottomJacketWidthAD(DI) <= 0.0# Then
                AllData(2059, DI) = ""
                Exit Sub
            End If
            Dim Diam As Double = VesselT(0, DI) 'internal vessel diameter
            Dim DiamOuter As Double = Diam + (2.0# * BottomJacketWidthAD(DI)) 'outer vessel diameter
            Dim DiamMid As Double = Diam + BottomJacketWidthAD(DI) 'mid vessel diameter
            Dim Width As Double = (DiamOuter * DiamOuter - Diam * Diam) / Diam
            Dim WidthMultiplier As Double = 1.0# + (3.5 * Width / DiamMid)

            Dim ViscRatio As Double = 1.0#
            Dim CoefA, CoefB, CoefC, CoefD, CoefE, CoefF, Nussel, ReyNo, Prandl As Double

            ' Keyword order matters here as in the wall routine. The unbaffled terms must be
            ' tested before BAFF because they contain it.
            Dim Des As String = ThrmDescriptionBottomJacket(DI).ToUpper

            Prandl = 0.001 * ThermalFluidViscosity(DI) * ThermalFluidHeatCP(DI) /
                ThermalFluidConductivityK(DI)
            If Des.Contains("DIMPL") Then
                'Dimple type professional jacket
                ReyNo = BottomJacketFlowVelocityAD(DI) * Width * ThermalFluidDensity(DI) /
                    (0.001 * ThermalFluidViscosity(DI))
                CoefA = 0.081
                CoefB = 0.8
                CoefC = 0.33
                CoefD = 2.04
                CoefE = 0.45
                CoefF = 0.33
            ElseIf Des.Contains("PIPE") Then
                ReyNo = BottomJacketFlowVelocityAD(DI) * BottomJacketWidthAD(DI) * ThermalFluidDensity(DI) /
                    (0.001 * ThermalFluidViscosity(DI))
                ' Pipe case: Reynolds uses the raw width, then Width becomes π·w/2 for the final
                ' coefficient.
                Width = Math.PI * BottomJacketWidthAD(DI) / 2.0# 'effective flow width for rectangular duct
                CoefA = 0.03105 'Perry
                CoefB = 0.8
                CoefC = 0.33
                CoefD = 1.02
                CoefE = 0.45
                CoefF = 0.33
            ElseIf Des.Contains("CONVENTIONAL") Or Des.Contains("NO BAFF") Or Des.Contains("NO-BAFF") Or Des.Contains("UNBAFF") Then
                ReyNo = BottomJacketFlowVelocityAD(DI) * Width * ThermalFluidDensity(DI) /
                    (0.001 * ThermalFluidViscosity(DI))
                CoefA = 0.027
                CoefB = 0.8
                CoefC = 0.33
                CoefD = 1.02
                CoefE = 0.45
                CoefF = 0.33
            ElseIf Des.Contains("BAFF") Or Des.Contains("SPIRAL") Then 'Zogg case
                ReyNo = BottomJacketFlowVelocityAD(DI) * Width * ThermalFluidDensity(DI) /
                    (0.001 * ThermalFluidViscosity(DI))
                CoefA = 0.05778
                CoefB = 0.8
                CoefC = 0.33
                CoefD = 1.53
                CoefE = 0.45
                CoefF = 0.33
            Else : 'default
                ReyNo = BottomJacketFlowVelocityAD(DI) * Width * ThermalFluidDensity(DI) /
                    (0.001 * ThermalFluidViscosity(DI))
                CoefA = 0.027
                CoefB = 0.8
                CoefC = 0.33
                CoefD = 1.02
                CoefE = 0.45
                CoefF = 0.33
            End If
            AllData(2059, DI) = ReyNo

            ' Same clamp to 10 to 500000 as the wall routine before picking the Nusselt regime.
            ReyNo = Math.Max(10, ReyNo)
            ReyNo = Math.Min(500000, ReyNo)
            Select Case ReyNo 'Nusselt number
                Case Is >= 10000
                    Nussel = CoefA * ReyNo ^ CoefB * Prandl ^ CoefC * WidthMultiplier
                Case Is <= 2100
                    Nussel = CoefD * ReyNo ^ CoefE * Prandl ^ CoefF * ViscRatio
                Case Else
                    Dim NusselAt2100 As Double = CoefD * 2100 ^ CoefE * Prandl ^ CoefF
                    Dim NusselAt10000 As Double = CoefA * 10000 ^ CoefB * Prandl ^ CoefC
                    Nussel = InterpolateLogarithmic(ReyNo, 2100, NusselAt2100, 10000, NusselAt10000)
            End Select

            Dim CoeffA As Double
            ' h = Nu·k/Width. Its inverse is the bottom-jacket side resistance read later by the
            ' overall resistance chain.
            CoeffA = Nussel * ThermalFluidConductivityK(DI) / Width
            AllData(187, DI) = 1.0# / CoeffA 'store side resistance bottom jacket
        End If
    End Sub
    ''' <summary>
    ''' Builds the heat balance in kW: ungassed in 1728 to 1734, gassed in 1735 to 1741. The entries
    ''' are generated heat, agitator power, net process power, transferred heat, the total and the
    ''' relative duty. It reads the surface totals 631 and 644, so it must run after they are
    ''' summed. CalcHeatTransfer and the time routines then read 1733 and 1740.
    ''' </summary>
    Sub CalcHeatBalance(ByVal DI As Integer)
        'clear heat balance
        For H As Integer = 1728 To 1741
            AllData(H, DI) = ""
        Next
        'positive
        AllData(1728, DI) = ThrmHeatGenPerMass(DI) * WeightTotal(DI) * 0.001 'kW
        If GasDispersion(DI) = True Then
            ' Generated heat is taken as the same whether gassed or not.
            AllData(1735, DI) = AllData(1728, DI)
        End If 'no gas heat generation with bulk gas

        'negative 
        AllData(1729, DI) = PowerTotalUngassed(DI) 'kW
        ' Gassed agitator power replaces the ungassed figure in the gassed column.
        If GasDispersion(DI) = True Then AllData(1736, DI) = PowerTotalGassed(DI)

        AllData(1730, DI) = "" 'kw ignore heat of vaporisation

        If GasDispersion(DI) = True Then
            ' Adiabatic compression heat of the gas, from atmospheric 101325 Pa up to the bottom
            ' pressure at the standard gas flow, converted from W to kW. It is kept in 1737. The
            ' gassed net power below sums only 1735 and 1736.
            AllData(1737, DI) = 0.001 * GasAdiabaticHeatOfCompressionInWatts(DI,
            101325, BottomPressure(DI), GasFlowStdM3s(DI)) 'kw
            'Required to dispersed process fluid in gas volume
        End If
        ' Net process power = generated heat + agitator power.
        AllData(1731, DI) = ConvertDbl(AllData(1728, DI)) + ConvertDbl(AllData(1729, DI)) 'net power on process kW
        If GasDispersion(DI) = True Then
            AllData(1738, DI) = ConvertDbl(AllData(1735, DI)) + ConvertDbl(AllData(1736, DI))
        End If

        ' Slot 631 is in W, so it is scaled to kW to sit beside the other balance entries.
        AllData(1732, DI) = ConvertDbl(AllData(631, DI)) * 0.001
        If GasDispersion(DI) = True Then AllData(1739, DI) = ConvertDbl(AllData(644, DI)) * 0.001

        ' Total net heat flow = transferred heat + net process power. A positive value means the
        ' process warms. Later steps divide this figure to get temperature rise and heating times.
        AllData(1733, DI) = ConvertDbl(AllData(1732, DI)) + ConvertDbl(AllData(1731, DI))
        If GasDispersion(DI) = True Then
            AllData(1740, DI) = ConvertDbl(AllData(1739, DI)) + ConvertDbl(AllData(1738, DI))
        End If
        'relative heat duty
        If ConvertDbl(AllData(1731, DI)) <> 0.0# Then
            Dim dTemp As Double
            dTemp = 100.0# * ConvertDbl(AllData(1732, DI)) / ConvertDbl(AllData(1731, DI))
            ' Rounds to 0 decimals at 100 or more, 1 decimal at 10 or more, otherwise 2. CInt
            ' rounds halves to even. For example, 1732 = −45.678 and 1731 = 12.3 give −371.37,
            ' which becomes 371 after rounding and the absolute value.
            Select Case Math.Abs(dTemp)
                Case Is >= 100.0#
                    dTemp = CInt(dTemp)
                Case Is >= 10.0#
                    dTemp = CInt(10.0# * dTemp) / 10.0#
                Case Else
                    dTemp = CInt(100.0# * dTemp) / 100.0#
            End Select
            AllData(1734, DI) = Math.Abs(dTemp)
        End If

        ' Gassed relative duty, computed only when gas is dispersed and gassed net power is
        ' nonzero, with the same rounding rules.
        If GasDispersion(DI) = True And ConvertDbl(AllData(1738, DI)) <> 0.0# Then
            Dim dTemp As Double
            dTemp = 100.0# * (ConvertDbl(AllData(1739, DI))) / ConvertDbl(AllData(1738, DI))
            Select Case Math.Abs(dTemp)
                Case Is >= 100.0#
                    dTemp = CInt(dTemp)
                Case Is >= 10.0#
                    dTemp = CInt(10.0# * dTemp) / 10.0#
                Case Else
                    dTemp = CInt(100.0# * dTemp) / 100.0#
            End Select
            AllData(1741, DI) = Math.Abs(dTemp)
        End If
    End Sub
    ''' <summary>
    ''' Work of adiabatic compression of a gas flow from P1 to P2: (7/2)·Q·P1·((P2/P1)^((γ−1)/γ) −
    ''' 1). It returns 0 when the Cp/Cv ratio or P1 is zero, which avoids dividing by either. For
    ''' example, γ = 1.4, P1 = 101325, P2 = 2·P1 and Q = 0.01 give 3.5·0.01·101325·(2^0.2857 − 1) ≈
    ''' 777 W.
    ''' </summary>
    Function GasAdiabaticHeatOfCompressionInWatts(ByVal DI As Integer, ByVal P1 As Double,
    ByVal P2 As Double, ByVal VolFlowP1 As Double) As Double 'result watts
        If GasCpCvRatio(DI) * P1 = 0.0# Then
            GasAdiabaticHeatOfCompressionInWatts = 0.0#
        Else
            Dim Exponent As Double = (GasCpCvRatio(DI) - 1.0#) / GasCpCvRatio(DI)
            'cooling : P2 < P1 and VolFlowP1 > 0, so output sign is negative
            Dim ECoeff As Double = 7.0#
            ' Math.Abs makes the result non-negative whichever way the pressure ratio goes.
            GasAdiabaticHeatOfCompressionInWatts = Math.Abs(-(ECoeff / 2.0#) * VolFlowP1 * P1 *
            ((P2 / P1) ^ Exponent - 1.0#))
        End If
    End Function
    ''' <summary>
    ''' Heat transfer through internal coils, vertical tubes, corkscrews or plate coils. The
    ''' process-side film coefficient comes from impeller totals; resistances add in series (tube
    ''' wall, film, external, fouling); power = area·ΔT/R·effectiveness. In inlet-temperature mode
    ''' it runs 20 passes, moving the average coolant temperature with the heat taken up and an
    ''' LMTD. Otherwise it runs 5 passes that only refine the wall-viscosity correction. Results go
    ''' to 630, 634, 639, 643, 647, 1715 to 1727, 200 and 1693.
    ''' </summary>
    Sub CalcHTRCoils(ByVal DI As Integer)
        ' Leaves with no internals, with no positive internal area, or in inlet/outlet mode
        ' without positive coil flow. In every such case the cleared result slots stay blank.
        If HeatInternals(DI) = False Then Exit Sub
        If HeatSurfaceAreaInternals(DI) <= 0.0# Then Exit Sub
        If ThrmSpecifyAverageT(DI) = False And
           ThrmTotalFlowCoils(DI) <= 0.0# Then Exit Sub
        Dim OperatingK As Double = OperatingTemperatureK(DI)
        Dim TempK As Double
        Dim GasFactor As Double = 1.0#
        If GasDispersion(DI) = True Then
            ' Gas dispersion lowers the film coefficient by the cube root of the power ratio. For
            ' example, PgPuTotal = 0.6 gives a factor of 0.843, which later divides into the film
            ' coefficient.
            GasFactor = PgPuTotal(DI) ^ (1.0# / 3.0#)
        End If

        ' Inlet-temperature mode needs more passes because coolant temperature and power feed back
        ' on each other.
        Dim NrIt As Integer = 5
        If ThrmSpecifyInletTflows(DI) = True Then NrIt = 20

        Dim iT As Integer
        Dim iR As Double
        Dim ViscReyCorr, ViscFluidK As Double
        Dim HeatHelicalCorr As Double
        Dim coil_id As Double
        Dim FilmHtcCoils As Double
        Dim UnscaledHTR As Double
        Dim Area As Double
        Dim TubWallConvRes As Double
        Dim Resistance, VApplied, TubWallCondRes As Double
        Dim DT As Double
        Dim R, Tnow As Double
        Dim TinletK As Double = ThrmInletTinternalsK(DI)
        Dim T1 As Double
        Dim AveragePassPercent As Double = 50.0#
        ' Before the first pass, the temperature for the viscosity correction is weighted 1:3
        ' between process and coolant. For example, 350 K and 300 K give (350 + 900) / 4 = 312.5
        ' K.
        iR = HeatTubeFluidTemperatureK(DI)
        ViscFluidK = (OperatingK + 3.0# * iR) / 4.0#
        AllData(1100, DI) = ViscFluidK - 273.15
        ViscReyCorr = ViscosityRatio(OperatingK, ViscFluidK, DI)
        ' Displayed viscosity equals effective viscosity scaled by 1000 and divided by the
        ' temperature ratio. It is recomputed after every pass.
        AllData(1103, DI) = 1000.0# * EffectiveViscosity(DI) / ViscReyCorr

        ' Largest power the coolant stream can carry: its full temperature span to the process
        ' times flow, Cp and density. For example, 20 K · 0.001 · 4180 · 1000 = 83600 W. In
        ' inlet/outlet mode the power is capped at this value.
        Dim VAppliedMax As Double = Math.Abs((ThrmInletTinternals(DI) - OperatingTemperature(DI)) *
            ThrmTotalFlowCoils(DI) * ThermalFluidHeatCP(DI) * ThermalFluidDensity(DI)) 'watt

        ' Wall conduction resistance: thickness over conductivity for plates. Tubes use
        ' D·ln(D/Di)/k, referred to the outer diameter. For example, D = 0.05, Di = 0.044 and k =
        ' 16 give 0.05 · 0.1278 / 16 ≈ 0.0004.
        If HeatPlateCoils(DI) Then
            TubWallCondRes = HeatTubeWallThickness(DI) / HeatTubeConductivity(DI)
        Else
            TubWallCondRes = HeatTubeDiameter(DI) * Math.Log(HeatTubeDiameter(DI) / HeatTubeInsideDiameter(DI))
            TubWallCondRes = TubWallCondRes / HeatTubeConductivity(DI)
        End If
        AllData(1715, DI) = TubWallCondRes
        Area = HeatInternalsAreaEffective(DI)
        ' The available area feeds the total in slot 623. The power uses the effective (submerged)
        ' area held in Area.
        AllData(626, DI) = HeatInternalsAreaAvailable(DI)

        ' Refreshes the inside-tube film resistance in slot 199 before the passes start.
        If CalcTubeHTRes(DI) Then
            CalcHTRfilmResistanceInsideTube(DI)
        End If
        coil_id = HeatTubeDiameter(DI) 'At first assumed tube is same diameter as coil
        ' Plate coils replace the tube diameter with a quarter of half the loop span. For example,
        ' loops of 1.6 and 1.0 give 0.5 · 0.6 / 4 = 0.075.
        If HeatPlateCoils(DI) = True Then 'modified Oct-2019
            coil_id = 0.5 * Math.Abs(HeatODOuterLoop(DI) - HeatIDInnerLoop(DI))
            coil_id = coil_id / 4.0#
            'ala AIChE Chem Eng Vol 95 No 3 pp60-70 ("Heat Transfer to Agitated Fluids")
            'Plate coils have normally 4 passes within the jacket --> the characteristic length to use in 
            'Nusselt equations is = W/4 instead of W/2 or 72% of the average jacket distance
        End If

        For iT = 1 To NrIt
            ' With specified coolant temperatures, the coolant average stays fixed and each pass
            ' only updates the viscosity correction below.
            If ThrmSpecifyInletTflows(DI) = False Then
                iR = HeatTubeFluidTemperatureK(DI)
                TempK = iR
                AllData(1693, DI) = TempK - 273.15
                AllData(200, DI) = iR - 273.15
            ElseIf iT = 1 Then
                ' First pass: the outflow is guessed midway between process and inlet, and the
                ' average coolant temperature midway between that guess and the inlet. For
                ' example, 350 K and 300 K give 325 K and 312.5 K.
                TempK = (OperatingK + ThrmInletTinternalsK(DI)) / 2.0#
                iR = (TempK + ThrmInletTinternalsK(DI)) / 2.0#
                T1 = TempK
                AllData(1693, DI) = TempK - 273.15
                AllData(200, DI) = iR - 273.15
            ElseIf TinletK = OperatingK Then
                TempK = OperatingK 'to avoid illegal devision by zero
                T1 = TempK
                AllData(1693, DI) = TempK - 273.15
                iR = OperatingK
                AllData(200, DI) = iR - 273.15
            Else
                ' The outflow comes from the energy balance, with HTRateCoils divided by
                ' Cp·density·flow. It is clamped to stay 0.000001 K short of the process
                ' temperature on the inlet's side, so the LMTD logarithm keeps a positive
                ' argument.
                T1 = TempK
                'Calculate outflow temperature 
                TempK = TinletK - (HTRateCoils(DI) /
                  (ThermalFluidHeatCP(DI) * ThermalFluidDensity(DI) * ThrmTotalFlowCoils(DI)))
                If TinletK < OperatingK Then
                    TempK = Math.Min(TempK, OperatingK - 0.000001)
                Else
                    TempK = Math.Max(TempK, OperatingK + 0.000001)
                End If
                ' Damping: the outflow moves only half way from the previous value. For example,
                ' from 325 K towards a new 335 K it lands on 330 K. The average coolant
                ' temperature is then process minus LMTD. For example, 350, 300 and 330 give 32.7,
                ' so 317.3 K.
                TempK = T1 + AveragePassPercent / 100.0# * (TempK - T1) 'current average outflow
                AllData(1693, DI) = TempK - 273.15 'display variable
                iR = OperatingK - LogMeanTempDifference(OperatingK, TinletK, TempK)
                AllData(200, DI) = iR - 273.15
            End If

            ' Each type flag overwrites HeatHelicalCorr, so the last true flag wins. Corkscrews
            ' reuse the helical coil total and exponent. A zero factor ends the routine, leaving
            ' the results of earlier passes in place.
            If HeatHelicalCoils(DI) Then HeatHelicalCorr = ImpKhtrHelicalCoilsTotal(DI) *
            Prandtl(DI) ^ 0.37 * ViscReyCorr ^ 0.14
            If HeatVerticalTubes(DI) Then HeatHelicalCorr = ImpKhtrTubeBundleTotal(DI) *
            Prandtl(DI) ^ 0.3 * ViscReyCorr ^ 0.14
            If HeatPlateCoils(DI) Then HeatHelicalCorr = ImpKhtrPlateCoilsTotal(DI) *
            Prandtl(DI) ^ 0.33 * ViscReyCorr ^ 0.14
            If HeatCorkscrews(DI) Then HeatHelicalCorr = ImpKhtrHelicalCoilsTotal(DI) *
            Prandtl(DI) ^ 0.37 * ViscReyCorr ^ 0.14
            If HeatHelicalCorr = 0.0# Then Exit Sub
            ' Film coefficient = factor · process conductivity / characteristic length, then
            ' scaled by the user calibration factor.
            UnscaledHTR = HeatHelicalCorr * HeatkPrimaryLiquid(DI) / coil_id
            FilmHtcCoils = UnscaledHTR * FilmHtcCalibrationCoils(DI)
            AllData(630, DI) = FilmHtcCoils
            Resistance = 1 / FilmHtcCoils 'film or side resistance coil
            AllData(1718, DI) = Resistance 'store unscaled coil side resistance
            ' Overall resistance is the series sum of conduction, film, external and fouling
            ' resistances. A zero sum would divide by zero below, so it exits first.
            TubWallConvRes = TubWallCondRes + Resistance + HeatTubeExtResistance(DI) +
                ThrmFoulingResCoils(DI)
            AllData(1721, DI) = TubWallConvRes
            If TubWallConvRes = 0.0# Then Exit Sub
            ' Driving difference between process and average coolant temperature. It is positive
            ' when the process is warmer, i.e. when cooling.
            R = OperatingK - iR

            ' Power = area · ΔT / resistance · effectiveness. If anything here throws, the routine
            ' exits with the earlier pass results left in place.
            Try
                VApplied = Area * R / TubWallConvRes 'in watt
                VApplied *= ThrmEffectivenessCoils(DI)
                If ThrmSpecifyAverageT(DI) = False Then 'specify inlet outlet temperatures
                    ' In inlet/outlet mode, the magnitude is capped at what the coolant stream can
                    ' carry while the sign is kept.
                    VApplied = Math.Sign(VApplied) * Math.Min(Math.Abs(VApplied), VAppliedMax)
                End If
            Catch ex As Exception
                Exit Sub
            End Try
            ' Stored with its sign flipped, so a positive figure means heat into the process.
            AllData(634, DI) = -VApplied 'store applied power with loop
            If GasDispersion(DI) = True Then
                ' Gassed resistance is the film resistance divided by the gas factor and by the
                ' liquid fraction. For example, h = 1000, factor 0.843 and holdup 0.1 give
                ' 0.001186 / 0.9 ≈ 0.00132.
                Resistance = 1.0# / (FilmHtcCoils * GasFactor)
                Resistance = Resistance / (1.0# - GasDispHoldupProcessFluidCond(DI))
                AllData(1724, DI) = Resistance 'store gassed coil side resistance
                TubWallConvRes = TubWallCondRes + Resistance + HeatTubeExtResistance(DI) + ThrmFoulingResCoils(DI)
                AllData(1727, DI) = TubWallConvRes
                VApplied = Area * R / TubWallConvRes 'in watt
                VApplied *= ThrmEffectivenessCoils(DI)
                If ThrmSpecifyAverageT(DI) = False Then 'specify inlet outlet temperatures
                    VApplied = Math.Sign(VApplied) * Math.Min(Math.Abs(VApplied), VAppliedMax)
                End If
                AllData(639, DI) = Area
                AllData(643, DI) = 1.0# / Resistance
                AllData(647, DI) = -VApplied
            Else
                AllData(639, DI) = ""
                AllData(643, DI) = ""
                AllData(647, DI) = ""
            End If

            ' Wall temperature for the viscosity ratio: a linear interpolation from coolant
            ' temperature at resistance 0 to process temperature at the total resistance, read at
            ' the resistance short of the film. For example, iR 317, process 350 and 0.0004 of
            ' 0.0014 give 317 + 33 · 0.286 ≈ 326.4 K. When gassed, the total is the gassed one.
            ViscFluidK = InterpolateLinear(TubWallCondRes +
                HeatTubeExtResistance(DI) + ThrmFoulingResCoils(DI), 0, iR, TubWallConvRes, OperatingK)
            AllData(1100, DI) = ViscFluidK - 273.15
            ViscReyCorr = ViscosityRatio(OperatingK, ViscFluidK, DI)
            AllData(1103, DI) = 1000.0# * EffectiveViscosity(DI) / ViscReyCorr
        Next
        ' After the passes in inlet mode, the final outflow is clamped at the process temperature,
        ' this time without a margin. Slot 200 is then replaced by the process temperature plus
        ' total resistance times the inlet-to-outflow duty over area.
        If ThrmSpecifyInletTflows(DI) Then
            TempK = TinletK - (HTRateCoils(DI) /
              (ThermalFluidHeatCP(DI) * ThermalFluidDensity(DI) * ThrmTotalFlowCoils(DI)))
            If TinletK < OperatingK Then
                TempK = Math.Min(TempK, OperatingK)
            Else
                TempK = Math.Max(TempK, OperatingK)
            End If
            AllData(1693, DI) = TempK - 273.15
            DT = (ThrmInletTinternals(DI) - ThrmOutflowTcoils(DI)) * ThrmTotalFlowCoils(DI) *
                ThermalFluidHeatCP(DI) * ThermalFluidDensity(DI)
            Tnow = ThrmResTotalInternals(DI) * DT / Area
            AllData(200, DI) = PFN(OperatingTemperature(DI) + Tnow)
        End If
    End Sub
    ''' <summary>
    ''' Coolant film resistance inside the tube, stored in slot 199. Outside inlet-temperature mode,
    ''' or with no per-stream flow, the value of design 0 is copied. Otherwise Re and Pr of the
    ''' coolant feed Nu = 0.027·Re^0.8·Pr^0.33·correction, and the resistance is length / (Nu·k).
    ''' </summary>
    Sub CalcHTRfilmResistanceInsideTube(ByVal DI As Integer)
        'calculate film heat transfer resistance inside tube or coil
        If CalcTubeHTRes(DI) = False Then Exit Sub
        If ThrmSpecifyInletTflows(DI) = False Or ThrmFlowPerStreamCoils(DI) <= 0.0# Then
            AllData(199, DI) = AllData(199, 0) : Exit Sub
        End If
        Dim DistWall As Double 'distance tube center to vessel wall
        ' Distance from the tube centre used in the curvature correction. For example, a tube of
        ' 0.044 with a distance of 1.575 gives 1 + 3.5 · 0.044 / 1.575 ≈ 1.098.
        DistWall = HeatODOuterLoop(DI) - 0.5 * HeatTubeDiameter(DI)
        Dim coil_id, FlowArea, Prndtl, ReyNobr As Double
        If HeatPlateCoils(DI) = True Then
            ' Plate coils are treated as a rectangular channel. Its width is half the loop span
            ' and its hydraulic length is a quarter of that, so FlowArea here holds per-stream
            ' flow over channel cross-section, i.e. a velocity.
            Dim coil_ID_Virtual As Double = 0.5 * Math.Abs(HeatODOuterLoop(DI) - HeatIDInnerLoop(DI))
            coil_id = coil_ID_Virtual / 4.0#
            'Di is based on width/4 assuming 4 pass design
            FlowArea = ThrmFlowPerStreamCoils(DI) / (coil_ID_Virtual * coil_id)
            ReyNobr = ThermalFluidDensity(DI) * FlowArea * coil_id / (0.001 * ThermalFluidViscosity(DI))
        Else
            coil_id = HeatTubeInsideDiameter(DI) 'true circular inside diameter is used
            ' Round tubes use the true inside diameter. FlowArea again holds velocity: per-stream
            ' flow over the circular section.
            FlowArea = ThrmFlowPerStreamCoils(DI) / (0.25 * Math.PI * (coil_id * coil_id)) 'supposed evenly off flow
            ReyNobr = ThermalFluidDensity(DI) * FlowArea * coil_id / (0.001 * ThermalFluidViscosity(DI))
        End If
        Prndtl = PrandtlInsideTube(DI)
        ' A zero Reynolds or Prandtl number leaves slot 199 unchanged.
        If ReyNobr * Prndtl = 0.0# Then Exit Sub
        Dim CorrFact As Double = 1.0#

        ' The curvature correction applies only to helical and corkscrew coils. Straight tubes and
        ' plate coils keep 1.
        If HeatVerticalTubes(DI) = False And HeatPlateCoils(DI) = False Then
            CorrFact = 1.0# + 3.5 * coil_id / DistWall
        End If

        Dim NusselNoHB As Double = 0.027 * ReyNobr ^ 0.8 * Prndtl ^ 0.33 * CorrFact
        Dim CoeffD As Double
        CoeffD = coil_id / (NusselNoHB * ThermalFluidConductivityK(DI)) 'store heat transfer resistance
        ' Floored at 0.00005, so a very high coefficient never gives a near-zero resistance.
        AllData(199, DI) = Math.Max(0.00005, CoeffD)
    End Sub
    ''' <summary>
    ''' Bottom-jacket version of the coil scheme. The characteristic length is the effective vessel
    ''' diameter, the wall is thickness over conductivity, and the impeller factor is the largest
    ''' bottom coefficient of all impellers. Results go to 625, 629, 633, 638, 642, 646, 1714, 1717,
    ''' 1720, 1723, 1726, 188 and 1692. Iteration counts, clamps and damping match the coil routine.
    ''' </summary>
    Sub CalcHTRBottomJacket(ByVal DI As Integer)
        If HeatBottomJacket(DI) = False Then Exit Sub
        If ThrmSpecifyAverageT(DI) = False And
           ThrmTotalFlowBottomJacket(DI) <= 0.0# Then Exit Sub
        Dim OperatingK As Double = OperatingTemperatureK(DI)
        Dim EffectiveBottomDiameter As Double = CalcVolumesLevels.VesselEffectiveDiameter(DI)
        Dim TempK As Double
        Dim GasFactor As Double = 1.0#
        If GasDispersion(DI) = True Then
            GasFactor = PgPuTotal(DI) ^ (1.0# / 3.0#)
        End If
        Dim NrIt As Integer = 5
        If ThrmSpecifyInletTflows(DI) = True Then NrIt = 20

        Dim iT As Integer
        Dim iR As Double
        Dim ViscReyCorr, ViscFluidK As Double
        Dim HeatCorr As Double
        Dim FilmHtcBottom As Double
        Dim UnscaledHTR As Double
        Dim Area As Double
        Dim TubWallConvRes As Double
        Dim Resistance, VApplied, TubWallCondRes As Double
        Dim DT As Double
        Dim R, Tnow As Double
        Dim TinletK As Double = ThrmInletTbottomJacketK(DI)
        Dim T1 As Double
        Dim AveragePassPercent As Double = 50.0#
        iR = HeatBottomFluidTemperatureK(DI)
        ViscFluidK = (OperatingK + 3.0# * iR) / 4.0#
        AllData(1099, DI) = ViscFluidK - 273.15
        ViscReyCorr = ViscosityRatio(OperatingK, ViscFluidK, DI)
        AllData(1102, DI) = 1000.0# * EffectiveViscosity(DI) / ViscReyCorr

        ' Cap on the power the bottom-jacket coolant stream can carry, used only in inlet/outlet
        ' mode.
        Dim VAppliedMax As Double = Math.Abs((ThrmInletTbottomJacket(DI) - OperatingTemperature(DI)) *
                                             ThrmTotalFlowBottomJacket(DI) * ThermalFluidHeatCP(DI) * ThermalFluidDensity(DI))

        TubWallCondRes = HeatBottomThickness(DI) / HeatBottomConductivity(DI)
        AllData(1714, DI) = TubWallCondRes

        Area = HeatBottomAreaEffective(DI)
        AllData(625, DI) = HeatBottomAreaAvailable(DI)
        For iT = 1 To NrIt
            If ThrmSpecifyInletTflows(DI) = False Then
                iR = HeatBottomFluidTemperatureK(DI)
                TempK = iR
                AllData(1692, DI) = TempK - 273.15
                AllData(188, DI) = iR - 273.15
            ElseIf iT = 1 Then
                TempK = (OperatingK + ThrmInletTbottomJacketK(DI)) / 2.0#
                iR = (TempK + ThrmInletTbottomJacketK(DI)) / 2.0#
                T1 = TempK
                AllData(1692, DI) = TempK - 273.15
                AllData(188, DI) = iR - 273.15
            ElseIf TinletK = OperatingK Then
                TempK = OperatingK 'to avoid illegal result  : division by zero
                T1 = TempK
                AllData(1692, DI) = TempK - 273.15
                iR = OperatingK
                AllData(188, DI) = iR - 273.15
            Else
                ' Energy balance on the coolant, clamped short of the process temperature and
                ' damped by half towards the new value before the LMTD.
                T1 = TempK
                TempK = TinletK - (HTRateBottom(DI) /
                    (ThermalFluidHeatCP(DI) * ThermalFluidDensity(DI) * ThrmTotalFlowBottomJacket(DI)))
                If TinletK < OperatingK Then
                    TempK = Math.Min(TempK, OperatingK - 0.000001)
                Else
                    TempK = Math.Max(TempK, OperatingK + 0.000001)
                End If
                TempK = T1 + AveragePassPercent / 100.0# * (TempK - T1) 'current average outflow
                AllData(1692, DI) = TempK - 273.15 'display variable
                iR = OperatingK - LogMeanTempDifference(OperatingK, TinletK, TempK)
                AllData(188, DI) = iR - 273.15
            End If
            ' Process-side factor with Pr^(1/3) and viscosity ratio^0.14. A zero impeller total
            ' ends the routine.
            HeatCorr = ImpKhtrBottomTotal(DI) * Prandtl(DI) ^ (1.0# / 3.0#) * ViscReyCorr ^ 0.14
            If HeatCorr = 0.0# Then Exit Sub
            UnscaledHTR = HeatCorr * HeatkPrimaryLiquid(DI) / EffectiveBottomDiameter
            FilmHtcBottom = UnscaledHTR * FilmHtcCalibrationBottomJacket(DI) 'actual film heat transfer coefficient for bottom jacket
            AllData(629, DI) = FilmHtcBottom
            Resistance = 1.0# / FilmHtcBottom 'film or side resistance bottom jacket
            AllData(1717, DI) = Resistance
            TubWallConvRes = TubWallCondRes + Resistance + HeatBottomExtResistance(DI) + ThrmFoulingResBottomJacket(DI)
            AllData(1720, DI) = TubWallConvRes
            If TubWallConvRes = 0.0# Then Exit Sub
            R = OperatingK - iR

            Try
                VApplied = Area * R / TubWallConvRes
                VApplied *= ThrmEffectivenessBottomJacket(DI)
                If ThrmSpecifyAverageT(DI) = False Then 'specify inlet outlet temperatures
                    VApplied = Math.Sign(VApplied) * Math.Min(Math.Abs(VApplied), VAppliedMax)
                End If
            Catch ex As Exception
                Exit Sub
            End Try

            AllData(633, DI) = -VApplied
            If GasDispersion(DI) = True Then
                ' Gassed resistance: the film resistance divided by the cube-root gas factor and
                ' by the liquid fraction.
                Resistance = 1.0# / (FilmHtcBottom * GasFactor)
                Resistance = Resistance / (1.0# - GasDispHoldupProcessFluidCond(DI))
                AllData(1723, DI) = Resistance 'store corrected side resistance bottom jacket
                TubWallConvRes = TubWallCondRes + Resistance + HeatBottomExtResistance(DI) +
                   ThrmFoulingResBottomJacket(DI)
                AllData(1726, DI) = TubWallConvRes 'unscaled overall resistance bottom 
                VApplied = Area * R / TubWallConvRes 'in watt
                VApplied *= ThrmEffectivenessBottomJacket(DI)
                If ThrmSpecifyAverageT(DI) = False Then 'specify inlet outlet temperatures
                    VApplied = Math.Sign(VApplied) * Math.Min(Math.Abs(VApplied), VAppliedMax)
                End If
                AllData(638, DI) = Area
                AllData(642, DI) = 1.0# / Resistance
                AllData(646, DI) = -VApplied
            Else
                AllData(638, DI) = ""
                AllData(642, DI) = ""
                AllData(646, DI) = ""
            End If

            ' Wall temperature for the next viscosity ratio, interpolated on the resistance chain
            ' between coolant and process temperature.
            ViscFluidK = InterpolateLinear(TubWallCondRes +
                HeatBottomExtResistance(DI) + ThrmFoulingResBottomJacket(DI), 0.0#, iR, TubWallConvRes, OperatingK)
            AllData(1099, DI) = ViscFluidK - 273.15
            ViscReyCorr = ViscosityRatio(OperatingK, ViscFluidK, DI)
            AllData(1102, DI) = 1000.0# * EffectiveViscosity(DI) / ViscReyCorr
        Next
        ' Final outflow clamped at the process temperature. Slot 188 then takes the process
        ' temperature plus total resistance times duty over area.
        If ThrmSpecifyInletTflows(DI) Then
            TempK = TinletK - (HTRateBottom(DI) /
                (ThermalFluidHeatCP(DI) * ThermalFluidDensity(DI) * ThrmTotalFlowBottomJacket(DI)))
            If TinletK < OperatingK Then
                TempK = Math.Min(TempK, OperatingK)
            Else
                TempK = Math.Max(TempK, OperatingK)
            End If
            AllData(1692, DI) = TempK - 273.15
            DT = (ThrmInletTbottomJacket(DI) - ThrmOutflowTbottomJacket(DI)) * ThrmTotalFlowBottomJacket(DI) *
                ThermalFluidHeatCP(DI) * ThermalFluidDensity(DI)
            Tnow = ThrmResTotalBottom(DI) * DT / Area
            AllData(188, DI) = PFN(OperatingTemperature(DI) + Tnow)
        End If
    End Sub
    ''' <summary>
    ''' Wall-jacket version of the same scheme, using the effective vessel diameter as length and
    ''' the wall's thickness and conductivity. The impeller factor comes from ImpKhtrWallTotal.
    ''' Results go to 624, 628, 632, 637, 641, 645, 1713, 1716, 1719, 1722, 1725, 182 and 1691.
    ''' </summary>
    Sub CalcHTRWallJacket(ByVal DI As Integer)
        If HeatWallJacket(DI) = False Then Exit Sub
        If ThrmSpecifyAverageT(DI) = False And
           ThrmTotalFlowWallJacket(DI) <= 0.0# Then Exit Sub
        Dim OperatingK As Double = OperatingTemperatureK(DI)
        Dim EffectiveWallDiameter As Double = CalcVolumesLevels.VesselEffectiveDiameter(DI)
        Dim TempK As Double
        Dim GasFactor As Double = 1.0#
        If GasDispersion(DI) = True Then
            GasFactor = PgPuTotal(DI) ^ (1.0# / 3.0#)
        End If
        Dim NrIt As Integer = 5
        If ThrmSpecifyInletTflows(DI) = True Then NrIt = 20

        Dim iT As Integer
        Dim iR As Double
        Dim ViscReyCorr, ViscFluidK As Double
        Dim HeatCorr As Double
        Dim FilmHtcWall As Double
        Dim UnscaledHTR As Double
        Dim Area As Double
        Dim TubWallConvRes As Double
        Dim Resistance, VApplied, TubWallCondRes As Double
        Dim DT As Double
        Dim R, Tnow As Double
        Dim TinletK As Double = ThrmInletTwallJacketK(DI)
        Dim T1 As Double
        Dim AveragePassPercent As Double = 50.0#
        iR = HeatWallFluidTemperatureK(DI)
        ViscFluidK = (OperatingK + 3.0# * iR) / 4.0#
        AllData(1098, DI) = ViscFluidK - 273.15
        ViscReyCorr = ViscosityRatio(OperatingK, ViscFluidK, DI)
        AllData(1101, DI) = 1000.0# * EffectiveViscosity(DI) / ViscReyCorr
        ' Cap on the power the wall-jacket coolant can carry: inlet-to-process span times flow, Cp
        ' and density.
        Dim VAppliedMax As Double = Math.Abs((ThrmInletTwallJacket(DI) - OperatingTemperature(DI)) *
                                             ThrmTotalFlowWallJacket(DI) * ThermalFluidHeatCP(DI) * ThermalFluidDensity(DI))

        TubWallCondRes = HeatWallThickness(DI) / HeatWallConductivity(DI)
        AllData(1713, DI) = TubWallCondRes

        Area = HeatWallAreaEffective(DI)
        AllData(624, DI) = HeatWallAreaAvailable(DI)
        For iT = 1 To NrIt
            ' With specified coolant temperatures only the display slot 1691 is updated each pass.
            ' Slot 182 is written in the other branches.
            If ThrmSpecifyInletTflows(DI) = False Then
                iR = HeatWallFluidTemperatureK(DI)
                TempK = iR
                AllData(1691, DI) = TempK - 273.15
            ElseIf iT = 1 Then
                TempK = (OperatingK + ThrmInletTwallJacketK(DI)) / 2.0#
                iR = (TempK + ThrmInletTwallJacketK(DI)) / 2.0#
                T1 = TempK
                AllData(1691, DI) = TempK - 273.15
                AllData(182, DI) = iR - 273.15
            ElseIf TinletK = OperatingK Then
                TempK = OperatingK 'to avoid illegal results: division by zero
                T1 = TempK
                AllData(1691, DI) = TempK - 273.15
                iR = OperatingK
                AllData(182, DI) = iR - 273.15
            Else
                T1 = TempK
                ' Outflow from the coolant energy balance, clamped 0.000001 K short of the process
                ' temperature and then damped half way before the LMTD.
                TempK = TinletK - (HTRateWalls(DI) /
                    (ThermalFluidHeatCP(DI) * ThermalFluidDensity(DI) * ThrmTotalFlowWallJacket(DI)))
                If TinletK < OperatingK Then
                    TempK = Math.Min(TempK, OperatingK - 0.000001)
                Else
                    TempK = Math.Max(TempK, OperatingK + 0.000001)
                End If
                TempK = T1 + AveragePassPercent / 100.0# * (TempK - T1) 'current average outflow
                AllData(1691, DI) = TempK - 273.15 'display variable
                iR = OperatingK - LogMeanTempDifference(OperatingK, TinletK, TempK)
                AllData(182, DI) = iR - 273.15
            End If
            ' Impeller wall factor times Pr^(1/3) and viscosity ratio^0.14. Dividing by the
            ' effective diameter gives the film coefficient.
            HeatCorr = ImpKhtrWallTotal(DI) * Prandtl(DI) ^ (1.0# / 3.0#) * ViscReyCorr ^ 0.14
            If HeatCorr = 0.0# Then Exit Sub
            UnscaledHTR = HeatCorr * HeatkPrimaryLiquid(DI) / EffectiveWallDiameter
            FilmHtcWall = UnscaledHTR * FilmHtcCalibrationWallJacket(DI) 'actual film heat transfer coefficient for wall jacket
            AllData(628, DI) = FilmHtcWall
            Resistance = 1.0# / FilmHtcWall 'film or side resistance wall jacket
            AllData(1716, DI) = Resistance 'store unscaled side resistance wall jacket
            TubWallConvRes = TubWallCondRes + Resistance + HeatWallExtResistance(DI) + ThrmFoulingResWallJacket(DI)
            AllData(1719, DI) = TubWallConvRes 'unscaled overall resistance 
            If TubWallConvRes = 0.0# Then Exit Sub
            R = OperatingK - iR

            Try
                VApplied = Area * R / TubWallConvRes
                VApplied *= ThrmEffectivenessWallJacket(DI)
                If ThrmSpecifyAverageT(DI) = False Then 'specify inlet outlet temperatures
                    VApplied = Math.Sign(VApplied) * Math.Min(Math.Abs(VApplied), VAppliedMax)
                End If
            Catch ex As Exception
                Exit Sub
            End Try
            AllData(632, DI) = -VApplied
            If GasDispersion(DI) = True Then
                ' Gassed resistance scaled by the gas factor and the liquid fraction, feeding the
                ' gassed power and coefficient in 641 and 645.
                Resistance = 1.0# / (FilmHtcWall * GasFactor)
                Resistance = Resistance / (1.0# - GasDispHoldupProcessFluidCond(DI))
                AllData(1722, DI) = Resistance 'store corrected side resistance wall jacket
                TubWallConvRes = TubWallCondRes + Resistance + HeatWallExtResistance(DI) + ThrmFoulingResWallJacket(DI)
                AllData(1725, DI) = TubWallConvRes 'unscaled overall resistance 
                VApplied = Area * R / TubWallConvRes 'in watt
                VApplied *= ThrmEffectivenessWallJacket(DI)
                If ThrmSpecifyAverageT(DI) = False Then 'specify inlet outlet temperatures
                    VApplied = Math.Sign(VApplied) * Math.Min(Math.Abs(VApplied), VAppliedMax)
                End If
                AllData(637, DI) = Area
                AllData(641, DI) = 1.0# / Resistance
                AllData(645, DI) = -VApplied
            Else
                AllData(637, DI) = ""
                AllData(641, DI) = ""
                AllData(645, DI) = ""
            End If

            ' Temperature at the film surface for the next viscosity ratio, interpolated along the
            ' resistance chain.
            ViscFluidK = InterpolateLinear(TubWallCondRes +
                HeatWallExtResistance(DI) + ThrmFoulingResWallJacket(DI), 0.0#, iR, TubWallConvRes, OperatingK)
            AllData(1098, DI) = ViscFluidK - 273.15
            ViscReyCorr = ViscosityRatio(OperatingK, ViscFluidK, DI)
            AllData(1101, DI) = 1000.0# * EffectiveViscosity(DI) / ViscReyCorr
        Next
        ' Final outflow clamped at the process temperature. Slot 182 takes the process temperature
        ' plus total resistance times duty over area.
        If ThrmSpecifyInletTflows(DI) Then
            TempK = TinletK - (HTRateWalls(DI) /
                (ThermalFluidHeatCP(DI) * ThermalFluidDensity(DI) * ThrmTotalFlowWallJacket(DI)))
            If TinletK < OperatingK Then
                TempK = Math.Min(TempK, OperatingK)
            Else
                TempK = Math.Max(TempK, OperatingK)
            End If
            AllData(1691, DI) = TempK - 273.15
            DT = (ThrmInletTwallJacket(DI) - ThrmOutflowTwallJacket(DI)) * ThrmTotalFlowWallJacket(DI) *
                ThermalFluidHeatCP(DI) * ThermalFluidDensity(DI)
            Tnow = ThrmResTotalWall(DI) * DT / Area
            AllData(182, DI) = PFN(OperatingTemperature(DI) + Tnow)
        End If
    End Sub
    ''' <summary>
    ''' Log-mean temperature difference between a process at constant temperature and a coolant
    ''' going from inlet to outlet. It returns 0 when process equals inlet or inlet equals outlet,
    ''' avoiding a zero denominator. For example, 350, 300 and 330 give (20 − 50) / ln(20/50) ≈
    ''' 32.7. The callers' clamps keep both differences the same sign, so the log argument stays
    ''' positive.
    ''' </summary>
    Function LogMeanTempDifference(ByVal Tprocess As Double, ByVal TcoolantIn As Double,
    ByVal TcoolantOut As Double) As Double

        If Tprocess = TcoolantIn Or TcoolantIn = TcoolantOut Then
            LogMeanTempDifference = 0.0#
        Else
            Dim nTemp As Double = (Tprocess - TcoolantOut) - (Tprocess - TcoolantIn)
            Dim dTemp As Double = Math.Log((Tprocess - TcoolantOut) / (Tprocess - TcoolantIn))
            LogMeanTempDifference = nTemp / dTemp
        End If
    End Function
    ''' <summary>
    ''' Full wall area when the wall jacket is on, otherwise 0.
    ''' </summary>
    Function HeatWallAreaAvailable(ByVal DI As Integer) As Double
        If HeatWallJacket(DI) = False Then
            HeatWallAreaAvailable = 0.0#
        Else
            HeatWallAreaAvailable = HeatWallArea(DI)
        End If
    End Function
    ''' <summary>
    ''' Wetted wall area at the operating level. It is 0 when the level is within 0.000001 of the
    ''' bottom depth, when the straight side is absent, when the level is not positive, or when the
    ''' jacket is off. Three-level vessels add a lower cylinder, a conical transition and an upper
    ''' straight side. Horizontal cylinders use the wetted arc times the length. Other styles scale
    ''' the full wall area by the filled fraction of the straight side.
    ''' </summary>
    Function HeatWallAreaSubmerged(ByVal DI As Integer) As Double
        Dim nLevel As Double = LevelOperating(DI)
        If nLevel < BottomDepth(DI) + 0.000001 Then
            HeatWallAreaSubmerged = 0.0#
        ElseIf (CylindricalVessel(DI) Or RectangularVessel(DI) Or
        ConicalVessel(DI)) AndAlso StraightSide(0, DI) < 0.000001 Then
            HeatWallAreaSubmerged = 0.0#
        ElseIf ThreeLevelVessel(DI) AndAlso StraightSide(0, DI) + StraightSide(1, DI) +
        StraightSide(2, DI) < 0.000001 Then
            HeatWallAreaSubmerged = 0.0#
        ElseIf nLevel <= 0.0# Or HeatWallJacket(DI) = False Then
            HeatWallAreaSubmerged = 0.0#
        ElseIf ThreeLevelVessel(DI) Then
            Dim Area_StraightConical As Double = 0.0#
            Dim Area_Cylindrical As Double = 0.0#
            Dim Area_ToriSpherical As Double = 0.0#
            Select Case nLevel
                Case Is <= BottomDepth(DI)
                    'no wetted wall area
                Case Is <= StraightSide(2, DI) + BottomDepth(DI)
                    ' Level inside the lower straight section of diameter VesselT(1): a cylinder
                    ' of the wetted height.
                    Area_Cylindrical = Math.PI * VesselT(1, DI) * (nLevel - BottomDepth(DI))
                Case Is <= StraightSide(2, DI) + StraightSide(1, DI) + BottomDepth(DI)
                    ' Level in the transition: the full lower cylinder plus a partial frustum. Its
                    ' slant length comes from the wetted height and the change in diameter, and
                    ' its area is π/2 · slant · (lower diameter + diameter at the level).
                    Area_Cylindrical = Math.PI * VesselT(1, DI) * StraightSide(2, DI)
                    Dim NwLevel As Double = nLevel - BottomDepth(DI) - StraightSide(2, DI)
                    Dim nDsph As Double = VesselBeamAtHeight(nLevel, DI)
                    Dim ds As Double = (NwLevel ^ 2.0# + (VesselT(1, DI) - nDsph) ^ 2.0#) ^ 0.5
                    Area_ToriSpherical = Math.PI / 2.0# * ds * (VesselT(1, DI) + nDsph)
                Case Else
                    ' Level above the transition: the full lower cylinder, the full frustum, and
                    ' the whole upper straight side at any level past this point.
                    Area_Cylindrical = Math.PI * VesselT(1, DI) * StraightSide(2, DI)
                    Dim nConic As Double = StraightSide(1, DI)
                    Dim ds As Double = (nConic ^ 2.0# + (VesselT(1, DI) - VesselT(0, DI)) ^ 2.0#) ^ 0.5
                    Area_ToriSpherical = Math.PI / 2.0# * ds * (VesselT(1, DI) + VesselT(0, DI))
                    Area_StraightConical = Math.PI * VesselT(0, DI) * StraightSide(0, DI)
            End Select
            HeatWallAreaSubmerged = ConvertDbl(CStr(Area_StraightConical +
                Area_Cylindrical + Area_ToriSpherical))
        ElseIf VesselStyle(DI) = "Cylindrical - Horizontal" Then
            Dim Radius As Double = VesselT(0, DI) * 0.5
            Dim ArcDepth, CordLen, ArcAngle As Double
            Select Case nLevel
                Case Is >= VesselT(0, DI)
                    HeatWallAreaSubmerged = HeatWallAreaAvailable(DI) 'vessel full
                Case Is > 0.5 * VesselT(0, DI)
                    ' Above half full: the dry arc over the liquid is subtracted from the full
                    ' circumference. The chord follows from the sagitta as √(8·h·(r − h/2)) and
                    ' the arc as 2r·asin(c/2r). For example, D = 2 and a level of 1.5 give c =
                    ' 1.732, a dry arc of 2.094 and a wetted perimeter of 4.189 per unit length.
                    ArcDepth = VesselT(0, DI) - nLevel 'arc depth above center line
                    CordLen = (Radius - 0.5 * ArcDepth) * 8.0# * ArcDepth 'length of chord between angle arm
                    CordLen = CordLen ^ 0.5
                    ArcAngle = 2.0# * Math.Asin(0.5 * CordLen / Radius) * Radius
                    HeatWallAreaSubmerged = StraightSide(0, DI) * (Math.PI * VesselT(0, DI) - ArcAngle)
                Case Is = 0.5 * VesselT(0, DI)
                    HeatWallAreaSubmerged = 0.5 * HeatWallAreaAvailable(DI) 'half full
                Case Else
                    ' Below half full: the wetted arc itself, with the liquid depth as sagitta,
                    ' times the straight length.
                    ArcDepth = nLevel 'arc depth above center line
                    CordLen = (Radius - 0.5 * ArcDepth) * 8.0# * ArcDepth 'length of chord between angle arm
                    CordLen = CordLen ^ 0.5
                    ArcAngle = 2.0# * Math.Asin(0.5 * CordLen / Radius) * Radius
                    HeatWallAreaSubmerged = ConvertDbl(CStr(StraightSide(0, DI) * ArcAngle))
            End Select
        Else : 'all other styles of vessels
            ' Filled fraction of the straight side, clamped to 0 to 1. For example, level 1.2,
            ' bottom depth 0.3 and straight height 1.8 give 0.5 of the wall area.
            HeatWallAreaSubmerged = ConvertDbl(CStr(HeatWallArea(DI) * Math.Min(1.0#, Math.Max(0.0#, LevelOperating(DI) -
                BottomDepth(DI)) / StraightSideTotalHeight(DI))))
        End If
    End Function
    Function HeatWallAreaEffective(ByVal DI As Integer) As Double
        If HeatWallJacket(DI) = False Then
            HeatWallAreaEffective = 0.0#
        Else
            ' Effective wall area is the submerged area times the jacketed fraction.
            HeatWallAreaEffective = HeatWallAreaSubmerged(DI) * HeatAreaJacketedFraction(DI)
        End If
    End Function
    Function HeatBottomAreaAvailable(ByVal DI As Integer) As Double
        If HeatBottomJacket(DI) = False Then
            HeatBottomAreaAvailable = 0.0#
        Else
            HeatBottomAreaAvailable = HeatBottomArea(DI)
        End If
    End Function
    Function HeatBottomAreaSubmerged(ByVal DI As Integer) As Double
        ' The bottom counts as fully wetted whenever there is any liquid and the bottom jacket is
        ' on.
        If LevelOperating(DI) <= 0.0# Or HeatBottomJacket(DI) = False Then
            HeatBottomAreaSubmerged = 0.0#
        Else 'bottom area is always submerged
            HeatBottomAreaSubmerged = HeatBottomArea(DI)
        End If
    End Function
    Function HeatBottomAreaEffective(ByVal DI As Integer) As Double
        If HeatBottomJacket(DI) = False Then
            HeatBottomAreaEffective = 0.0#
        Else
            HeatBottomAreaEffective = HeatBottomAreaSubmerged(DI) * HeatBottomAreaJacketedFraction(DI)
        End If
    End Function
    Function HeatInternalsAreaAvailable(ByVal DI As Integer) As Double
        If HeatInternals(DI) = False Then
            HeatInternalsAreaAvailable = 0.0#
        Else
            HeatInternalsAreaAvailable = ConvertDbl(CStr(HeatSurfaceAreaInternals(DI)))
        End If
    End Function
    Function HeatInternalsAreaSubmerged(ByVal DI As Integer) As Double
        If LevelOperating(DI) <= 0.0# Or HeatInternals(DI) = False Then
            HeatInternalsAreaSubmerged = 0.0#
            Exit Function
        End If
        ' Internals fully below the level count in full. Otherwise the area scales linearly
        ' between the lowest and highest clearance, floored at 0. For example, clearances 0.2 and
        ' 1.2 with a level of 0.7 give half the area.
        If HeatHighestBottomClearance(DI) <= LevelOperating(DI) Then
            HeatInternalsAreaSubmerged = ConvertDbl(CStr(HeatSurfaceAreaInternals(DI)))
        Else
            HeatInternalsAreaSubmerged =
            ConvertDbl(CStr(Math.Max(0.0#, HeatSurfaceAreaInternals(DI) *
            (LevelOperating(DI) - HeatLowestBottomClearance(DI)) /
             (HeatHighestBottomClearance(DI) - HeatLowestBottomClearance(DI)))))
        End If
    End Function
    Function HeatInternalsAreaEffective(ByVal DI As Integer) As Double
        If HeatInternals(DI) = False Then
            HeatInternalsAreaEffective = 0.0#
        Else
            ' Internals have no jacketed fraction, so effective area equals submerged area.
            HeatInternalsAreaEffective = HeatInternalsAreaSubmerged(DI)
        End If
    End Function
    ''' <summary>
    ''' Viscosity ratio exp(B/T1) / exp(B/T2). B comes from design 0 slot 1089 when the standard
    ''' temperature effect is chosen, otherwise from the design. B = 0 gives 1. For example, B =
    ''' 2000, T1 = 350 and T2 = 326.4 give exp(−0.413) ≈ 0.66. Callers raise the ratio to 0.14.
    ''' </summary>
    Function ViscosityRatio(ByVal TempK1 As Double, ByVal TempK2 As Double,
    ByVal DI As Integer) As Double
        Dim B As Double
        If ViscTemperatureEffectStandard(DI) Then
            B = ConvertDbl(AllData(1089, 0))
        Else
            B = ViscTempExponentB(DI)
        End If
        If B = 0.0# Then
            ViscosityRatio = 1.0#
        Else
            ViscosityRatio = Math.Exp(B / TempK1) /
               Math.Exp(B / TempK2)
        End If
    End Function
    ''' <summary>
    ''' Process Prandtl number, using the average impeller viscosity with no 0.001 factor. It
    ''' returns 0 when conductivity is not positive.
    ''' </summary>
    Function Prandtl(ByVal DI As Integer) As Double
        'Prandtl number process liquid
        If HeatkPrimaryLiquid(DI) > 0.0# Then
            Prandtl = HeatCpPrimaryLiquid(DI) * AverageImpVisc(DI) / HeatkPrimaryLiquid(DI)
        Else
            Prandtl = 0.0#
        End If
    End Function
    ''' <summary>
    ''' Coolant Prandtl number, with the 0.001 viscosity factor the jacket routines also use. It
    ''' returns 0 when conductivity is not positive.
    ''' </summary>
    Function PrandtlInsideTube(ByVal DI As Integer) As Double
        'Prandtl number fluid inside tube e.g. coils
        If ThermalFluidConductivityK(DI) > 0.0# Then
            PrandtlInsideTube = ThermalFluidHeatCP(DI) * ThermalFluidViscosity(DI) * 0.001 /
            ThermalFluidConductivityK(DI)
        Else
            PrandtlInsideTube = 0.0#
        End If
    End Function
    ''' <summary>
    ''' Wall factor over all impellers. Close-running types in the list add their full coefficient
    ''' and count the fraction of liquid height they span. Other types add a share weighted by
    ''' impeller count. Non-numeric coefficients are skipped. When the spans sum above 1, the whole
    ''' sum is divided by it. For example, two anchors of 100 each spanning 0.8 give 200 / 1.6 =
    ''' 125.
    ''' </summary>
    Function ImpKhtrWallTotal(ByVal DI As Integer) As Double
        'proportionate effect on heat transfer - many impellers
        Dim nTemp, Sumht As Double
        nTemp = 0.0# : Sumht = 0.0#
        For iT As Integer = 0 To 7
            If OKtoCalcImpeller(iT, DI) Then
                If IsNumeric(ImpKhtrWall(iT, DI)) Then
                    Select Case ImpShortNameAD(iT, DI)
                        Case "ANCHOR", "PFANC", "ANCSCR",
                             "HELIX", "HELICAL", "HLCLANC", "HLCLANCSCR", "HLCLSCR",
                             "PAR", "EPAR", "ANCTB", "ANCTBSCR",
                             "HLCLSEG", "MAC"
                            Sumht += ImpKhtrWall(iT, DI) : nTemp += Math.Min(1.0#, ImpHeight(iT, DI) / LevelOperating(DI))
                        Case Else 'not a close running agitator
                            Sumht = Sumht + ImpKhtrWall(iT, DI) * ImpCount(iT, DI) / TotalNrImpellers(DI)
                    End Select
                End If
            End If
        Next
        If nTemp > 1.0# Then Sumht /= nTemp
        ImpKhtrWallTotal = Sumht
    End Function
    ''' <summary>
    ''' Takes the largest bottom coefficient of the active impellers instead of a weighted mean. It
    ''' is 0 when no impeller is active.
    ''' </summary>
    Function ImpKhtrBottomTotal(ByVal DI As Integer) As Double
        'get highest value of all impellers
        Dim Sumht, nTemp As Double
        Sumht = 0.0# : nTemp = 0.0#
        For iT As Integer = 0 To 7
            If OKtoCalcImpeller(iT, DI) Then
                nTemp = ImpKhtrBottom(iT, DI)
                If nTemp > Sumht Then Sumht = nTemp
            End If
        Next
        ImpKhtrBottomTotal = Sumht
    End Function
    ''' <summary>
    ''' Count-weighted mean over active impellers: Σ coefficient · count / total impellers. For
    ''' example, factors 80 (count 2) and 50 (count 1) give (160 + 50) / 3 = 70.
    ''' </summary>
    Function ImpKhtrHelicalCoilsTotal(ByVal DI As Integer) As Double
        're-normalise multiple impellers
        Dim Sumht As Double = 0.0#
        For iT As Integer = 0 To 7
            If OKtoCalcImpeller(iT, DI) Then
                Sumht = Sumht + ImpKhtrHelicalCoils(iT, DI) * ImpCount(iT, DI) / TotalNrImpellers(DI)
            End If
        Next
        ImpKhtrHelicalCoilsTotal = Sumht
    End Function
    ''' <summary>
    ''' Same count-weighted mean as the helical coil total, for vertical tube bundles.
    ''' </summary>
    Function ImpKhtrTubeBundleTotal(ByVal DI As Integer) As Double
        're-normalise multiple impellers
        Dim Sumht As Double = 0.0#
        For iT As Integer = 0 To 7
            If OKtoCalcImpeller(iT, DI) Then
                Sumht = Sumht + ImpKhtrTubeBundle(iT, DI) * ImpCount(iT, DI) / TotalNrImpellers(DI)
            End If
        Next
        ImpKhtrTubeBundleTotal = Sumht
    End Function
    ''' <summary>
    ''' Same count-weighted mean, for plate coils.
    ''' </summary>
    Function ImpKhtrPlateCoilsTotal(ByVal DI As Integer) As Double
        're-normalise multiple impellers
        Dim Sumht As Double = 0.0#
        For iT As Integer = 0 To 7
            If OKtoCalcImpeller(iT, DI) Then
                Sumht = Sumht + ImpKhtrPlateCoils(iT, DI) * ImpCount(iT, DI) / TotalNrImpellers(DI)
            End If
        Next
        ImpKhtrPlateCoilsTotal = Sumht
    End Function
    ''' <summary>
    ''' Reynolds exponent: 1/3 up to Re 12, 2/3 from Re 100, linear between. For example, Re 56
    ''' gives 1/3 + (44/88) · 1/3 = 0.5.
    ''' </summary>
    Function ReynoldsExponentNusselt(ByVal ReyNo As Double) As Double
        'the Nusselt equations for batches use variable Reynolds exponents
        'useful for calculating film heat transfer coefficients
        Dim ReynoldsLow As Double = 12.0#
        Dim ReynoldsHigh As Double = 100.0#
        Dim ExponentLow As Double = 1.0# / 3.0#
        Dim Exponenthigh As Double = 2.0# / 3.0#
        Select Case ReyNo
            Case Is <= ReynoldsLow
                ReynoldsExponentNusselt = ExponentLow
            Case Is < ReynoldsHigh
                ReynoldsExponentNusselt = InterpolateLinear(ReyNo, ReynoldsLow,
                    ExponentLow, ReynoldsHigh, Exponenthigh)
            Case Else
                ReynoldsExponentNusselt = Exponenthigh
        End Select
    End Function
    Function ImpKhtrWall(ByVal s As Integer, ByVal DI As Integer) As Double
        ' Impellers calculated as viscous use the viscous wall correlation. All others use the
        ' standard one.
        If CalcImpPoAsViscousImpeller(s, DI) Then
            ImpKhtrWall = ImpKhtrWallViscous(s, DI)
        Else
            ImpKhtrWall = ImpKhtrWallStandard(s, DI)
        End If
    End Function
    ''' <summary>
    ''' Standard wall factor A · (Po/C)^(4/15) · Re^x · min(2, (D/(H/N))^0.15), where x comes from
    ''' ReynoldsExponentNusselt. It is 0 for impellers that fail OKtoCalcImpeller. For example, D =
    ''' 2, level 2 and two impellers give 2^0.15 ≈ 1.11 for the last factor.
    ''' </summary>
    Function ImpKhtrWallStandard(ByVal s As Integer, ByVal DI As Integer) As Double
        Dim CoefA, ReyNo, ReyNoExponent, CoefC, NrImp, Vcm, PoTurb As Double
        ReyNo = ImpRey(s, DI)
        ReyNoExponent = ReynoldsExponentNusselt(ReyNo)
        If OKtoCalcImpeller(s, DI) = False Then
            ImpKhtrWallStandard = 0.0#
        Else
            CoefA = ImpkHeatA(s, DI)
            CoefC = ImpkHeatC(s, DI)
            NrImp = TotalNrImpellers(DI)
            Vcm = VesselEffectiveDiameter(DI)
            PoTurb = ImpPoTurb(s, DI)
            ImpKhtrWallStandard = CoefA * (PoTurb / CoefC) ^ 0.26666666666666666 * ReyNo ^ ReyNoExponent *
            Math.Min(2.0#, (Vcm / (LevelOperating(DI) / NrImp)) ^ 0.15)
        End If
    End Function
    ''' <summary>
    ''' Viscous wall factor for anchor-like and helical-like short names. It is a regime-dependent
    ''' y·Re^C times TurbFact^(4/15), the fraction of liquid height the impeller spans, and a
    ''' scraper factor. Other names fall back to the standard correlation. TurbFact starts at 1 and
    ''' is passed to ImpPoViscous, the only place it can change.
    ''' </summary>
    Function ImpKhtrWallViscous(ByVal s As Integer, ByVal DI As Integer) As Double
        Dim WallHTRcorr As Double = Math.Min(1.0#, ImpHeight(s, DI) / LevelOperating(DI))

        'code rewritten to use effective diameter instead of $Vcm - June 2021
        'set up for data obtained in ideal vessels - see heat transfer journal
        Dim ReyNo As Double = ImpRey(s, DI)
        Dim C As Double = 0.66667
        Dim y As Double
        Dim CoefB As Double = 1.0#
        Dim TurbFact As Double = 1.0#
        ImpPoViscous(s, DI, ReyNo, TurbFact)
        Select Case ImpShortNameAD(s, DI)
            Case "ANCHOR", "PFANC",
                "ANCST", "ANCSTSCR", "ANCSCR", "ANCTB", "ANCTBSCR",
                "FRAME", "FRM", "FRO", "GATE", "VB", "VRB", "VIA", "VOA", "MAC"
                ' Anchor-like regimes switch at Re 12 and 100, raising the exponent from 1/3 to
                ' 2/3 while the constant falls.
                Select Case ReyNo
                    Case Is < 12.0#
                        C = 0.33333
                        y = 1.044
                    Case Is < 100.0#
                        C = 0.5
                        y = 0.69
                    Case Else
                        C = 0.66667
                        y = 0.3203
                        'redetermined from latest data - June 2021
                End Select
            Case "HELIX", "HELICAL", "HLCLANC", "HLCLANCSCR", "HLCLSCR",
                "PAR", "EPAR", "HLCLSEG"
                ' Helical-like regimes switch at Re 13 and 210, and the constant is then raised by
                ' 4% for every regime.
                Select Case ReyNo
                    Case Is < 13.0#
                        C = 0.33333
                        y = 0.9354
                    Case Is < 210.0#
                        C = 0.5
                        y = 0.61
                    Case Else
                        C = 0.66667
                        y = 0.2502
                End Select
                y *= 1.04 'revised increase by 4% due to correlation error
            Case Else
                ImpKhtrWallViscous = ImpKhtrWallStandard(s, DI) : Exit Function
        End Select
        Select Case ImpShortNameAD(s, DI)
            ' Scraper variants multiply the result by 1.3.
            Case "ANCSCR", "HLCLANCSCR", "HLCLSCR", "ANCTBSCR"
                CoefB = 1.3
            Case Else
                CoefB = 1.0#
        End Select
        ' For example, an anchor at Re 50 takes C = 0.5 and y = 0.69, giving 0.69 · 7.07 ≈ 4.88
        ' before the turbulence, span and scraper factors.
        y = y * ReyNo ^ C
        'applied power number corrections due to turbulence effects
        y = y * TurbFact ^ 0.26666666666666666
        y = y * WallHTRcorr
        y = y * CoefB
        ImpKhtrWallViscous = y
    End Function
    Function ImpKhtrWallViscousHelicalRibbonNagata(ByVal s As Integer, ByVal DI As Integer) As Double
        'not used - factor of 2*B instead of B^2*...
        Dim CoefA As Double = 0.42
        'helical ribbon impeller in vessel    
        Dim ReyNo As Double = ImpRey(s, DI)
        ImpKhtrWallViscousHelicalRibbonNagata = CoefA * ReyNo ^ 0.33333

    End Function
    ''' <summary>
    ''' Bottom factor B · (P/C)^(4/15) · Re^x. Close-running drawing abbreviations use C itself, so
    ''' their ratio is 1. A lowest clearance above half the vessel diameter reduces it by
    ''' √(0.5/(c/D)), floored at 0.5. For example, c/D = 0.8 gives ≈ 0.79.
    ''' </summary>
    Function ImpKhtrBottom(ByVal s As Integer, ByVal DI As Integer) As Double
        Dim CoefB, ReyNo, ReyNoExponent, CoefC, Vcm, dTemp, LwClr As Double
        ReyNo = ImpRey(s, DI)
        ReyNoExponent = ReynoldsExponentNusselt(ReyNo)
        If OKtoCalcImpeller(s, DI) = False Then
            ImpKhtrBottom = 0.0#
        Else
            CoefB = ImpkHeatB(s, DI)
            CoefC = ImpkHeatC(s, DI)
            Vcm = VesselEffectiveDiameter(DI)
            LwClr = ImpLowestClearance(s, DI)
            Select Case UCase(ImpDrawingAbbreviation(s, DI))
                Case "HELICAL", "AUGER", "ANCHOR", "PAR", "EPAR", "ANCHORTB", "ANCHORTBSCR", "HLCLSEG", "MAC"
                    dTemp = CoefC
                Case Else
                    dTemp = ImpPoTurb(s, DI)
            End Select
            ImpKhtrBottom = CoefB * (dTemp / CoefC) ^ 0.26666666666666666 * ReyNo ^ ReyNoExponent 'Vcm not applied here instead of wall jacket code
            If LwClr / Vcm > 0.5 Then
                ImpKhtrBottom = ImpKhtrBottom * Math.Max(0.5,
                        (0.5 / (LwClr / Vcm)) ^ 0.5)
            End If

        End If
    End Function
    ''' <summary>
    ''' Helical coil factor: the standard form times (d/D)^0.1, the height factor and max(0.2,
    ''' √(tube/D)). More than one horizontal tube row multiplies by 0.92 per extra row. For example,
    ''' tube/D = 0.025 gives √ = 0.158, floored to 0.2, and 3 rows give 0.92² ≈ 0.846.
    ''' </summary>
    Function ImpKhtrHelicalCoils(ByVal s As Integer, ByVal DI As Integer) As Double
        Dim CoefD, ReyNo, ReyNoExponent, CoefC, NrImp, Vcm, ImpDVcm, CoilDVcm, dTemp As Double
        ReyNo = ImpRey(s, DI)
        ReyNoExponent = ReynoldsExponentNusselt(ReyNo)
        If OKtoCalcImpeller(s, DI) = False Then
            ImpKhtrHelicalCoils = 0.0#
        Else
            CoefD = ImpkHeatD(s, DI)
            CoefC = ImpkHeatC(s, DI)
            NrImp = TotalNrImpellers(DI)
            Vcm = VesselEffectiveDiameter(DI)
            ImpDVcm = ImpD(s, DI) / Vcm
            CoilDVcm = HeatTubeDiameter(DI) / Vcm
            Select Case UCase(ImpDrawingAbbreviation(s, DI))
                Case "HELICAL", "AUGER", "PAR", "EPAR", "ANCHOR", "ANCHORTB", "ANCHORTBSCR", "HLCLSEG", "MAC"
                    dTemp = CoefC
                Case Else
                    dTemp = ImpPoTurb(s, DI)
            End Select
            ImpKhtrHelicalCoils = CoefD * (dTemp / CoefC) ^ 0.26666666666666666 * ReyNo ^ ReyNoExponent _
             * ImpDVcm ^ 0.1 * Math.Min(2.0#, (Vcm / (LevelOperating(DI) / NrImp)) ^ 0.15) *
             Math.Max(0.2, CoilDVcm ^ 0.5)
            If HeatTubesHorizontal(DI) > 1.0# Then
                ImpKhtrHelicalCoils = ImpKhtrHelicalCoils * 0.92 ^ (HeatTubesHorizontal(DI) - 1.0#)
            End If
        End If
    End Function
    ''' <summary>
    ''' Tube bundle factor with the Reynolds exponent capped at 0.65 and (d/D)^0.33. Above 2
    ''' horizontal tubes it scales by (2/n)^0.2. Bundles are vertical tubes / 6, at least 1, and
    ''' each extra bundle costs a factor 0.92. For example, 4 horizontal tubes give 0.871, and 18
    ''' vertical tubes give 3 bundles and 0.846.
    ''' </summary>
    Function ImpKhtrTubeBundle(ByVal s As Integer, ByVal DI As Integer) As Double
        Dim CoefE, ReyNo, ReyNoExponent, CoefC, NrImp, Vcm, ImpDVcm, dTemp,
        NtubeBundles As Double
        ReyNo = ImpRey(s, DI)
        'Equation range (2000<Re<217000) REMOVED SINCE REGRESSION LOOKED WILD OUTSIDE THIS RANGE - DEC 2019
        ReyNoExponent = Math.Min(0.65, ReynoldsExponentNusselt(ReyNo))
        'Exponent reduced to max=0.65 instead of max=0.667 which provides better fit since logarithmic interpolation is not used in fit. 
        If OKtoCalcImpeller(s, DI) = False Then
            ImpKhtrTubeBundle = 0.0#
        Else
            CoefE = ImpkHeatE(s, DI)
            CoefC = ImpkHeatC(s, DI)
            NrImp = TotalNrImpellers(DI)
            Vcm = VesselEffectiveDiameter(DI)
            ImpDVcm = ImpD(s, DI) / Vcm
            Select Case UCase(ImpDrawingAbbreviation(s, DI))
                Case "HELICAL", "AUGER", "PAR", "EPAR", "ANCHOR", "ANCHORTB", "ANCHORTBSCR", "HLCLSEG", "MAC"
                    dTemp = CoefC
                Case Else
                    dTemp = ImpPoTurb(s, DI)
            End Select
            ImpKhtrTubeBundle = CoefE * (dTemp / CoefC) ^ 0.26666666666666666 * ReyNo ^ ReyNoExponent _
            * ImpDVcm ^ 0.33 * Math.Min(2.0#, (Vcm / (LevelOperating(DI) / NrImp)) ^ 0.15)
            If HeatTubesHorizontal(DI) > 2.0# Then
                ImpKhtrTubeBundle = ImpKhtrTubeBundle * (2.0# / HeatTubesHorizontal(DI)) ^ 0.2
            End If
            NtubeBundles = Math.Max(1.0#, HeatTubesVertical(DI) / 6.0#)
            If NtubeBundles > 1.0# Then
                ImpKhtrTubeBundle = ImpKhtrTubeBundle * 0.92 ^ (NtubeBundles - 1.0#)
            End If
        End If
    End Function
    ''' <summary>
    ''' Plate coil factor with the Reynolds exponent capped at 0.66 and the height factor. Above 4
    ''' horizontal tubes it scales by (4/n)^0.2. For example, 8 gives 0.5^0.2 ≈ 0.87.
    ''' </summary>
    Function ImpKhtrPlateCoils(ByVal s As Integer, ByVal DI As Integer) As Double

        Dim CoefF, ReyNo, ReyNoExponent, CoefC, Vcm, dTemp As Double
        ReyNo = ImpRey(s, DI)
        'Plate coil heat transfer - maximum value of x=0.666667 --- MAY 2019
        'Max value x=0.66
        ReyNoExponent = Math.Min(0.66, ReynoldsExponentNusselt(ReyNo))
        If OKtoCalcImpeller(s, DI) = False Then
            ImpKhtrPlateCoils = 0.0#
        Else
            CoefF = ImpkHeatF(s, DI)
            CoefC = ImpkHeatC(s, DI)
            Vcm = VesselEffectiveDiameter(DI)
            Select Case UCase(ImpDrawingAbbreviation(s, DI))
                Case "HELICAL", "AUGER", "PAR", "EPAR", "ANCHOR", "ANCHORTB", "ANCHORTBSCR", "HLCLSEG"
                    dTemp = CoefC
                Case Else
                    dTemp = ImpPoTurb(s, DI)
            End Select
            ImpKhtrPlateCoils = CoefF * (dTemp / CoefC) ^ 0.26666666666666666 * ReyNo ^ ReyNoExponent _
             * Math.Min(2.0#, (Vcm / (LevelOperating(DI) / TotalNrImpellers(DI))) ^ 0.15)

            If HeatTubesHorizontal(DI) > 4.0# Then
                ImpKhtrPlateCoils = ImpKhtrPlateCoils * (4.0# / HeatTubesHorizontal(DI)) ^ 0.2
            End If

        End If
    End Function
    ''' <summary>
    ''' Outer surface area of the internals, stored in slot 197 and copied to 626. Only the first
    ''' matching type among helical coils, vertical tubes, corkscrews and plate coils is used. The
    ''' first three need positive horizontal and vertical counts.
    ''' </summary>
    Sub CalcAreasInternalCoils(ByVal DI As Integer)
        Dim iH, iV As Integer
        iH = HeatTubesHorizontal(DI) : iV = HeatTubesVertical(DI)
        Dim GoHiBottomClear, GoLoBottomClear As Double
        GoHiBottomClear = HeatHighestBottomClearance(DI) : GoLoBottomClear = HeatLowestBottomClearance(DI)
        Dim TubeDiameter, LoopIndiam, LoopOutDiam As Double
        TubeDiameter = HeatTubeDiameter(DI)
        LoopIndiam = HeatIDInnerLoop(DI) : LoopOutDiam = HeatODOuterLoop(DI)
        Dim TotalArea As Double = 0.0#
        ' Reset to 0 first, so a design with no matching type or zero counts ends with area 0.
        AllData(197, DI) = TotalArea
        AllData(626, DI) = AllData(197, DI)
        Dim height, SurfArea As Double
        Dim LoopDiam As Double 'as average loop center line
        Dim RoundOneTube As Integer
        If HeatHelicalCoils(DI) And iH * iV > 0 Then
            ' Each of iV turns rises by the clearance span over iV. LoopDiam actually holds a
            ' radius. The iH concentric coils are spaced evenly from the inner loop plus half a
            ' tube to the outer loop minus half a tube.
            height = Math.Abs(GoHiBottomClear - GoLoBottomClear) / Math.Max(1, iV)
            If iH > 1 Then
                For RoundOneTube = 1 To iH
                    LoopDiam = LoopIndiam / 2.0# + TubeDiameter / 2.0# + (RoundOneTube - 1) *
                        (LoopOutDiam / 2.0# - LoopIndiam / 2.0# - TubeDiameter) / (iH - 1)
                    ' Turn length √((2πr)² + pitch²) times the tube circumference. For example, r
                    ' = 0.525, pitch 0.1, 10 turns and a tube of 0.05 give 3.300 · 10 · 0.157 ≈
                    ' 5.18.
                    SurfArea = 2.0# * Math.PI * LoopDiam
                    SurfArea = (SurfArea * SurfArea + height * height) ^ 0.5
                    TotalArea = TotalArea + iV * SurfArea * (Math.PI * TubeDiameter)
                Next
            Else 'only one tube
                LoopDiam = LoopIndiam / 2.0# + TubeDiameter / 2.0#
                SurfArea = 2.0# * Math.PI * LoopDiam
                SurfArea = (SurfArea * SurfArea + height * height) ^ 0.5
                TotalArea = TotalArea + iV * SurfArea * (Math.PI * TubeDiameter)
            End If
            AllData(197, DI) = TotalArea
            AllData(626, DI) = AllData(197, DI)
        ElseIf HeatVerticalTubes(DI) And iH * iV > 0 Then
            ' Straight vertical tubes: count times span height times tube circumference.
            TotalArea = iH * iV * Math.Abs(GoHiBottomClear - GoLoBottomClear) * Math.PI * TubeDiameter
            AllData(197, DI) = TotalArea
            AllData(626, DI) = AllData(197, DI)
        ElseIf HeatCorkscrews(DI) And iH * iV > 0 Then
            height = Math.Abs(GoHiBottomClear - GoLoBottomClear) / Math.Max(1, iV)
            ' For corkscrews, this radius is half of (outer − inner loop − tube diameter). Every
            ' one of the iH·iV turns uses it.
            LoopDiam = Math.Abs(LoopOutDiam - LoopIndiam - TubeDiameter) / 2.0# 'center to center between the two coils
            SurfArea = 2.0# * Math.PI * LoopDiam
            SurfArea = (SurfArea * SurfArea + height * height) ^ 0.5
            TotalArea = iH * iV * SurfArea * (Math.PI * TubeDiameter)
            AllData(197, DI) = TotalArea
            AllData(626, DI) = AllData(197, DI)
        ElseIf HeatPlateCoils(DI) Then
            ' Plate coils: iV plates, each of clearance span times loop span.
            TotalArea = iV * Math.Abs(GoLoBottomClear - GoHiBottomClear) *
                        Math.Abs(LoopOutDiam - LoopIndiam)
            AllData(197, DI) = TotalArea
            AllData(626, DI) = AllData(197, DI)
        End If
    End Sub
    ''' <summary>
    ''' Wall area (slot 175, copied to 624) and bottom area (slot 183, copied to 625) of the vessel.
    ''' The wall is chosen by vessel style and the bottom by bottom style. The bottom area set in
    ''' the rectangular case is replaced by the bottom-style selection below before slot 183 is
    ''' written again.
    ''' </summary>
    Sub CalcAreasVessel(ByVal DI As Integer)
        Dim BotDepth As Double = BottomDepth(DI), BotStyle As String = BottomStyle(DI)
        Dim BottomArea, WallArea As Double
        Dim VStyle As String = VesselStyle(DI), VEd As Double = VesselEffectiveDiameter(DI)
        Dim VLength, VWidth, VRadius, VStraightHeight As Double
        VRadius = VEd / 2.0# : VLength = VesselLength(DI) : VWidth = VesselWidth(DI)
        VStraightHeight = StraightSide(0, DI)
        Select Case VStyle
            Case "Rectangular"
                ' Rectangular bottom: the shorter side times the slant across the longer side.
                BottomArea = Math.Min(VWidth, VLength) * (Math.Max(VWidth, VLength) ^ 2.0# +
                BotDepth ^ 2.0#) ^ 0.5
                AllData(183, DI) = BottomArea
                WallArea = 2.0# * (VWidth + VLength) * VStraightHeight
                AllData(175, DI) = WallArea
            Case "Cylindrical - Multilevel", "Cylindrical - Conical" 'conical
                ' Multilevel and conical vessels: upper cylinder, lower cylinder of diameter
                ' VesselT(1), and the frustum joining them, π/2 · slant · (sum of diameters).
                WallArea = Math.PI * VEd * VStraightHeight
                WallArea += Math.PI * VesselT(1, DI) * StraightSide(2, DI)
                Dim bslower As Double = (StraightSide(1, DI) ^ 2.0# +
                (VesselT(1, DI) - VesselT(0, DI)) ^ 2.0#) ^ 0.5
                WallArea += Math.PI / 2.0# * bslower * (VesselT(1, DI) + VesselT(0, DI))
                AllData(175, DI) = WallArea
            Case Else
                WallArea = Math.PI * VEd * VStraightHeight
                AllData(175, DI) = WallArea
        End Select
        AllData(624, DI) = AllData(175, DI)
        ' A bottom depth of 0 or less always gives a flat disc, whatever the bottom style.
        If BotDepth > 0.0# Then
            Select Case BotStyle
                Case "Flat" : BottomArea = Math.PI / 4.0# * VEd ^ 2.0# 'flat bottom
                Case "Dish" : BottomArea = AreaDishHead(VEd, BotDepth)
                ' Angled bottom: area derived as twice the bottom volume over the depth.
                Case "Angled" : BottomArea = 2.0# * VolumeBottom(DI) / BotDepth 'cone
                Case "Conical" : BottomArea = Math.PI * VRadius * Math.Sqrt(BotDepth * BotDepth +
                VRadius * VRadius)
                Case "Hemispherical" : BottomArea = Math.PI / 2.0# * VEd ^ 2.0#
                Case "Torispherical" : BottomArea = AreaToriSphericalHead(VEd, BotDepth)
                Case "Angled Left to Right", "Angled Right to Left", "Angled Back to Front",
                         "Angled Front to Back"
                    ' Flat-angled bottoms: the disc area times the slant factor √(D² + h²) / D.
                    BottomArea = Math.Sqrt(VEd ^ 2.0# + BotDepth ^ 2.0#) / VEd
                    BottomArea = BottomArea * 0.25 * Math.PI * VEd ^ 2.0#
                Case "ASME F&D (6%)", "ASME" 'ellipsoidal
                    BottomArea = VEd * VEd * 0.930583
                Case "ASME F&D (10%)", "DIN 28011"
                    BottomArea = VEd * VEd * 0.989987
                Case "ASME 80:10"
                    BottomArea = VEd * VEd * 1.01468
                Case "ASME 80:6"
                    BottomArea = VEd * VEd * 0.96118
                Case "DIN 28013"
                    BottomArea = VEd * VEd * 1.087921
                Case "Corner Fillets"
                    ' Corner fillets: a ring of radius h·√2 (since bottom half-width minus fillet
                    ' centre equals the depth) plus a flat centre. For example, D = 2 and h = 0.2
                    ' give π · 1.8 · 0.283 + π · 0.64 ≈ 3.61.
                    Dim XbotFlat As Double = BottomDepth(DI)
                    Dim XYbotFlat As Double = 0.5 * VesselT(0, DI)
                    Dim XYfilletCenter As Double = 0.5 * VesselT(0, DI) - BottomDepth(DI)
                    Dim cornerFilletRadius As Double = ((XYbotFlat - XYfilletCenter) *
                        (XYbotFlat - XYfilletCenter) + XbotFlat * XbotFlat) ^ 0.5
                    BottomArea = Math.PI * (XYbotFlat + XYfilletCenter) * cornerFilletRadius 'fillet ring
                    BottomArea += Math.PI * XYfilletCenter * XYfilletCenter 'flat center
                Case "Rounded Corners" 'is different from dished, round corner has wall growing from the straight side
                    'as the minor radius of an ellips. standard values h/Di=0.2 -> kl=0.5127, h/Di=0.3->kl=0.5794,
                    'h/Di=0.5->kl=0.6589 https://en.wikipedia.org/wiki/Ellipse 
                    'whereby kl = 2X / Di = 2 * sin(0.5 teta) ---> teta= 1.1101 radians
                    Dim XbotFlat As Double = BottomDepth(DI)
                    Dim XYellipsCenter As Double = 0.5 * VesselT(0, DI) - BottomDepth(DI)
                    'kminorelips divided by Dmajor -->
                    Dim CoefKH As Double = XbotFlat / XYellipsCenter
                    Dim AreaPartOne As Double = 39.47841760435743 * XbotFlat * XYellipsCenter '4 * pi^2
                    Dim CoefKW As Double
                    Select Case CoefKH
                        Case Is <= 0.2 : CoefKW = InterpolateLogarithmicLimited(CoefKH, 0.0#, 0.5,
                        0.2, 0.5127)
                        Case Is <= 0.3 : CoefKW = InterpolateLogarithmicLimited(CoefKH, 0.2, 0.5127,
                        0.3, 0.5794)
                        Case Else : CoefKW = InterpolateLogarithmicLimited(CoefKH, 0.3, 0.5794,
                        0.5, 0.6589)
                    End Select
                    ' Rounded-corner area: half of 4π² · depth · remaining radius · the
                    ' interpolated coefficient, plus the flat disc inside.
                    BottomArea = 0.5 * AreaPartOne * CoefKW
                    Dim BottomCylinderArea As Double = Math.PI * XYellipsCenter * XYellipsCenter
                    BottomArea += BottomCylinderArea
                Case Else 'any other bottom style - elliptical head
                    BottomArea = AreaEllipticalHead(VEd, BotDepth)
            End Select
        Else : BottomArea = Math.PI / 4.0# * VEd ^ 2.0#
        End If
        AllData(183, DI) = BottomArea
        AllData(625, DI) = AllData(183, DI)
    End Sub
    ''' <summary>
    ''' Spherical cap area π(a² + h²): a flat disc when the depth is not positive, a hemisphere from
    ''' half the diameter up. For example, D = 2 and h = 0.5 give π · 1.25 ≈ 3.93.
    ''' </summary>
    Function AreaDishHead(ByVal Diameter As Double, ByVal Depth As Double) As Double
        If Depth <= 0.0# Then
            AreaDishHead = Math.PI / 4.0# * Diameter ^ 2.0# 'flat bottom
        ElseIf Depth >= 0.5 * Diameter Then
            AreaDishHead = Math.PI / 2.0# * Diameter ^ 2.0# 'semi sphere
            'follows also with Depth beyond 0.5*Diameter
        Else
            Dim a As Double = Diameter / 2.0#
            AreaDishHead = Math.PI * (a ^ 2.0# + Depth ^ 2.0#)
        End If
    End Function
    ''' <summary>
    ''' Half-ellipsoid area with e = 2h/D, flat at zero depth and hemispherical from half the
    ''' diameter. For example, D = 2 and h = 0.5 give π · (1 + 0.5 · ln(3.732) / 1.732) ≈ 4.34.
    ''' </summary>
    Function AreaEllipticalHead(ByVal Diameter As Double, ByVal Depth As Double) As Double
        If Depth <= 0.0# Then
            AreaEllipticalHead = Math.PI / 4.0# * Diameter ^ 2.0# 'flat bottom
        ElseIf Depth >= 0.5 * Diameter Then
            AreaEllipticalHead = Math.PI / 2.0# * Diameter ^ 2.0# 'semi sphere
            'follows also with Depth beyond 0.5*Diameter
        Else
            Dim e As Double = 2.0# * Depth / Diameter
            Dim e2 As Double = e * e
            AreaEllipticalHead = Math.PI / 4.0# * Diameter * Diameter * (1.0# + e * (Math.Log(1.0# / e +
                    (1.0# / e2 - 1.0#) ^ 0.5) / (1.0# / e2 - 1.0#) ^ 0.5))
        End If
    End Function
    ''' <summary>
    ''' Torispherical area taken as two thirds elliptical plus one third dish. With the numbers
    ''' above, (2 · 4.34 + 3.93) / 3 ≈ 4.20.
    ''' </summary>
    Function AreaToriSphericalHead(ByVal Diameter As Double, ByVal Depth As Double) As Double
        AreaToriSphericalHead = (2.0# * AreaEllipticalHead(Diameter, Depth) +
            AreaDishHead(Diameter, Depth)) / 3.0#

    End Function
    ''' <summary>
    ''' Writes total and per-surface submerged areas (1234 to 1237) and effective areas (1238 to
    ''' 1241). Per-surface slots are written only for enabled surfaces, and ClearHeatTransferResults
    ''' does not blank this range, so slots of disabled surfaces keep earlier values.
    ''' </summary>
    Sub CalcAreasEffectiveAndSubmerged(ByVal DI As Integer)
        Dim Area As Double = 0.0#
        If HeatWallJacket(DI) Then Area = HeatWallAreaSubmerged(DI)
        If HeatBottomJacket(DI) Then Area += HeatBottomAreaSubmerged(DI)
        If HeatInternals(DI) Then Area += HeatInternalsAreaSubmerged(DI)
        AllData(1234, DI) = Area
        If HeatWallJacket(DI) Then AllData(1235, DI) = HeatWallAreaSubmerged(DI)
        If HeatBottomJacket(DI) Then AllData(1236, DI) = HeatBottomAreaSubmerged(DI)
        If HeatInternals(DI) Then AllData(1237, DI) = HeatInternalsAreaSubmerged(DI)

        Area = 0.0#
        If HeatWallJacket(DI) Then Area = HeatWallAreaEffective(DI)
        If HeatBottomJacket(DI) Then Area += HeatBottomAreaEffective(DI)
        If HeatInternals(DI) Then Area += HeatInternalsAreaEffective(DI)
        AllData(1238, DI) = Area
        If HeatWallJacket(DI) Then AllData(1239, DI) = HeatWallAreaEffective(DI)
        If HeatBottomJacket(DI) Then AllData(1240, DI) = HeatBottomAreaEffective(DI)
        If HeatInternals(DI) Then AllData(1241, DI) = HeatInternalsAreaEffective(DI)
    End Sub
    Function FahrenheitFromCelsius(ByVal Celsius As Double) As Double
        FahrenheitFromCelsius = Celsius * 9.0# / 5.0# + 32.0#
    End Function
    ''' <summary>
    ''' Blanks the result slots that this module fills on each run. Slots outside these ranges, such
    ''' as the side resistances 181, 187 and 199, keep their last values between runs.
    ''' </summary>
    Sub ClearHeatTransferResults(ByVal DI As Integer)
        For i As Integer = 623 To 648
            AllData(i, DI) = ""
        Next
        For i As Integer = 1691 To 1693
            AllData(i, DI) = ""
        Next
        For i As Integer = 1713 To 1741
            AllData(i, DI) = ""
        Next

        For i As Integer = 2019 To 2021
            AllData(i, DI) = ""
        Next
        For iR As Integer = 2026 To 2028
            AllData(iR, DI) = ""
        Next
        AllData(2024, DI) = ""
        AllData(1242, DI) = ""
        AllData(1329, DI) = ""
        AllData(1243, DI) = ""
    End Sub
    ''' <summary>
    ''' Lowest coolant temperature among enabled surfaces, taken from inlet temperatures in inlet
    ''' mode, otherwise from the specified coolant temperatures. It starts at 1E+10, so with no
    ''' surface enabled that value is returned. When generated heat in slot 1728 is negative, the
    ''' equilibrium temperature also competes, computed if blank. If it stays blank, 0 is used.
    ''' </summary>
    Function LowestCoolingTemperature(ByVal DI As Integer) As Double

        'Returns the lowest cooling temperature
        'used to estimate minimum temperature of vessel

        Dim OverallT As Double = 1.0E+10 'keeps track of lowest
        If ThrmSpecifyInletTflows(DI) Then
            If HeatWallJacket(DI) Then OverallT = Math.Min(OverallT, ThrmInletTwallJacket(DI))
            If HeatBottomJacket(DI) Then OverallT = Math.Min(OverallT, ThrmInletTbottomJacket(DI))
            If HeatInternals(DI) Then OverallT = Math.Min(OverallT, ThrmInletTinternals(DI))
        Else 'fluid temperatures specified
            If HeatWallJacket(DI) Then OverallT = Math.Min(OverallT, HeatWallFluidTemperature(DI))
            If HeatBottomJacket(DI) Then OverallT = Math.Min(OverallT, HeatBottomFluidTemperature(DI))
            If HeatInternals(DI) Then OverallT = Math.Min(OverallT, HeatTubeFluidTemperature(DI))
        End If

        If ConvertDbl(AllData(1728, DI)) < 0 Then
            If AllData(2019, DI) = "" Then CalculateEquilibriumTemperature(DI)
            If AllData(2019, DI) <> "" Then OverallT = Math.Min(OverallT, ConvertDbl(AllData(2019, DI))) Else OverallT = Math.Min(OverallT, 0.0#)
        End If

        LowestCoolingTemperature = OverallT

    End Function
    ''' <summary>
    ''' Highest coolant temperature among enabled surfaces, by the same mode rule. It returns −1E+10
    ''' when no surface is enabled, and no equilibrium term is considered.
    ''' </summary>
    Function HighestHeatingTemperature(ByVal DI As Integer) As Double
        'Returns the highest heating temperature

        Dim OverallT As Double = -1.0E+10 'keeps track of highest
        If ThrmSpecifyInletTflows(DI) Then
            If HeatWallJacket(DI) Then OverallT = Math.Max(OverallT, ThrmInletTwallJacket(DI))
            If HeatBottomJacket(DI) Then OverallT = Math.Max(OverallT, ThrmInletTbottomJacket(DI))
            If HeatInternals(DI) Then OverallT = Math.Max(OverallT, ThrmInletTinternals(DI))
        Else 'fluid temperatures specified
            If HeatWallJacket(DI) Then OverallT = Math.Max(OverallT, HeatWallFluidTemperature(DI))
            If HeatBottomJacket(DI) Then OverallT = Math.Max(OverallT, HeatBottomFluidTemperature(DI))
            If HeatInternals(DI) Then OverallT = Math.Max(OverallT, HeatTubeFluidTemperature(DI))
        End If

        HighestHeatingTemperature = OverallT

    End Function

    ''' <summary>
    ''' Time to come within 0.5 K of the equilibrium temperature, written to slot 2020 and, with
    ''' gas, to 2021. The label goes to 2024. It needs |Q| of at least 1 W, a gap of more than 1.99
    ''' K, a known equilibrium, and a rate sign pointing towards equilibrium.
    ''' </summary>
    Sub CalcHeatTransferTimeEquilibrium(ByVal DI As Integer) 'heat transfer rate
        'calculate heat transfer time until 0.5 K from the equilibrium temperature
        'calculates also the gassed heat time separately if gas dispersion is specified
        'rewritten using equilibrium temperature instead of tank starting temperature 
        AllData(2020, DI) = "" : AllData(2021, DI) = ""
        AllData(2024, DI) = ""
        If HeatTransfer(DI) = True And CylindricalVessel(DI) = True Then

            Dim HTime As Double
            ' Equilibrium is recomputed on every call, which reruns CalcHeatTransfer on scratch
            ' design 2.
            CalculateEquilibriumTemperature(DI)
            Dim QrelHTR As Double = 1000.0# * ConvertDbl(AllData(1733, DI))
            Dim Teq As Double = ConvertDbl(AllData(2019, DI))
            Dim TinitialProc As Double = OperatingTemperature(DI)

            If Math.Abs(QrelHTR) < 1.0# Or Math.Abs(TinitialProc - Teq) <= 1.99 Or
                    AllData(2019, DI) = "" Then Exit Sub
            Dim TendHTR As Double
            If TinitialProc <= Teq - 1.99 And QrelHTR > 0.0# Then 'heating
                TendHTR = -0.5 + Teq
                AllData(2024, DI) = "Heating Time"
            ElseIf TinitialProc >= Teq + 1.99 And QrelHTR < 0.0# Then
                TendHTR = 0.5 + Teq
                AllData(2024, DI) = "Cooling Time"
            Else : Exit Sub
            End If
            Dim Mass As Double = MassLiqOnly(DI), CpPlantIdealGas As Double = HeatCpPrimaryLiquid(DI)
            ' Time from a first-order approach: −ln(0.5/ΔT) · m·Cp·ΔT / |Q|. For example, start 20
            ' and equilibrium 80 give an end of 79.5 and ΔT = 59. With m·Cp = 4E6 and Q = 50000,
            ' that is 4720 · ln(118) ≈ 22500 in the units of m·Cp/Q.
            Dim Tchange As Double = Math.Abs(TinitialProc - TendHTR + 0.5)
            Dim Delta_Q As Double = Mass * CpPlantIdealGas * Tchange
            Dim OverallQ As Double = Math.Abs(Delta_Q / QrelHTR)
            Dim dlt As Double = 0.5 / Tchange
            HTime = -Math.Log(dlt) * OverallQ
            AllData(2020, DI) = HTime
            If GasDispersion(DI) = True Then
                QrelHTR = 1000.0# * ConvertDbl(AllData(1740, DI))
                ' The gassed time is computed only when gassed and ungassed net rates share a
                ' sign. It reuses the same heat amount and ratio.
                If ConvertDbl(AllData(1733, DI)) * QrelHTR > 0.0# Then
                    'gassed and premulitplied sign
                    OverallQ = Math.Abs(Delta_Q / QrelHTR)
                    HTime = -Math.Log(dlt) * OverallQ
                    AllData(2021, DI) = HTime
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the process temperature at which the net heat flow in slot 1733 is zero, using a
    ''' secant search. It blanks 2019 first. When the transferred power 631 is near zero it leaves
    ''' the slot blank. When the net flow is already near zero it copies slot 65. Otherwise it works
    ''' on a copy in scratch design 2.
    ''' </summary>
    Sub CalculateEquilibriumTemperature(ByVal DsgnNr As Integer)
        AllData(2019, DsgnNr) = "" : If HeatTransfer(DsgnNr) = False OrElse CylindricalVessel(DsgnNr) = False Then Exit Sub
        If HasHorizontalShaft(DsgnNr) Then Exit Sub
        If Math.Abs(ConvertDbl(AllData(631, DsgnNr))) < 0.0001 Then Exit Sub ' not tested - perhaps to avoid small numbers
        Dim QrelHTR As Double = ConvertDbl(AllData(1733, DsgnNr)) 'kw relative HTR
        If Math.Abs(QrelHTR) < 0.0001 Then ' not tested - perhaps to avoid small numbers
            AllData(2019, DsgnNr) = AllData(65, DsgnNr)
            Exit Sub
        End If

        Dim TorigionalMain As Integer = 2
        ' The design is copied into slot 2 so that changing the temperature and rerunning
        ' CalcHeatTransfer leaves the caller's design untouched.
        AllDataCopyDesign(DsgnNr, TorigionalMain)
        Dim InitialTemperature As Double = OperatingTemperature(TorigionalMain) 'original operating temperature main tank
        Dim T_i2 As Double, DQ_i2 As Double, nIters As Integer
        Dim dT As Double = 20.0#
        'Already decided before if gassed or not
        If QrelHTR > 0 Then dT = 20.0# Else dT = -20.0# 'Heating or cooling
        T_i2 = InitialTemperature + dT
        Try
            For nIters = 0 To 10
                AllData(65, TorigionalMain) = T_i2 : CalcHeatTransfer(TorigionalMain) 'calc heat transfer rates
                DQ_i2 = ConvertDbl(AllData(1733, TorigionalMain)) 'new power in kw unit = kw
                Dim S As Double
                Dim Grad As Double
                'quasi newton
                If dT <> 0.0# Then Grad = (DQ_i2 - QrelHTR) / dT Else Grad = 0.0#
                If Grad = 0.0# Then Exit For
                S = DQ_i2 - Grad * T_i2
                InitialTemperature = T_i2
                T_i2 = -S / Grad
                QrelHTR = DQ_i2
                dT = T_i2 - InitialTemperature
                ' Stops when |Q| < 0.0001 kW, when the step is under 0.01 K, or after 11
                ' evaluations. A zero gradient also stops it.
                If Math.Abs(DQ_i2) < 0.0001 Or Math.Abs(dT) < 0.01 Then Exit For
            Next nIters
            ' Rounded to two decimals with CInt, so halves round to even. Any exception leaves the
            ' slot blank.
            T_i2 = CInt(T_i2 * 100.0#) / 100.0# 'round to two decimals
            AllData(2019, DsgnNr) = T_i2
        Catch ex As Exception
            AllData(2019, DsgnNr) = ""
        End Try
    End Sub
    ''' <summary>
    ''' Time to reach the target temperature in slot 2025 from the operating temperature. It writes
    ''' the time to 2026, the gassed time to 2027 and a label to 2028. A blank or non-numeric target
    ''' is blanked and the routine leaves. Times outside (0, 356400] are left blank.
    ''' </summary>
    Sub CalcHeatTransferTime(ByVal DI As Integer) 'heat transfer rate
        AllData(2026, DI) = "" : AllData(2027, DI) = "" : AllData(2028, DI) = ""
        If HeatTransfer(DI) = True And CylindricalVessel(DI) = True Then
            If HasHorizontalShaft(DI) = True Then Exit Sub
            If AllData(2025, DI).Trim <> "" Then
                If IsNumeric(AllData(2025, DI)) = False Then
                    AllData(2025, DI) = "" : Exit Sub
                End If
            Else
                AllData(2025, DI) = "" : Exit Sub
            End If
            Dim Tfinal As Double, DQungassed As Double, DQgassed, HTime As Double
            DQungassed = ConvertDbl(AllData(1733, DI)) * 1000.0#
            DQgassed = ConvertDbl(AllData(1740, DI)) * 1000.0#
            Tfinal = ConvertDbl(AllData(2025, DI)) : Dim TinitialProc As Double = OperatingTemperature(DI)
            If Math.Abs(DQungassed) < 1.0# Or Math.Abs(TinitialProc - Tfinal) <= 1.99 Then Exit Sub
            Dim OverallQtime As Double
            'Check that change is possible
            If TinitialProc <= Tfinal - 1.99 And DQungassed < 0.0# Or
                    TinitialProc >= Tfinal + 1.99 And DQungassed > 0.0# Then
                ' Reverse case: design 2 gets the target as operating temperature and the old
                ' operating temperature as target. Rates are recomputed there, and start and end
                ' swap, so the time is computed for the opposite direction.
                AllDataCopyDesign(DI, 2) : AllData(65, 2) = AllData(2025, DI) : AllData(2025, 2) = AllData(65, DI)
                CalcHeatTransfer(2) 'calculate rate of heat transfer in plant reactor
                DQungassed = 1000.0# * ConvertDbl(AllData(1733, 2)) : DQgassed = 1000.0# * ConvertDbl(AllData(1740, 2))
                Tfinal = ConvertDbl(AllData(65, DI))
                TinitialProc = ConvertDbl(AllData(2025, DI))
                'verified reverse heating/cooling 4 nov 2020
            End If
            'revised based on equilibrium temperature rather than initial operating temperature - March 2021
            If TinitialProc >= Tfinal + 1.99 And DQungassed < 0.0# Then
                ' A cooling target is raised to the lowest coolant temperature. For example,
                ' target 5 with coolant at 10 becomes 10.
                Tfinal = Math.Max(Tfinal, LowestCoolingTemperature(DI))
            ElseIf TinitialProc <= Tfinal - 1.99 And DQungassed > 0.0# And Tfinal > HighestHeatingTemperature(DI) Then
                If AllData(2019, DI) = "" Then CalculateEquilibriumTemperature(DI)
                If AllData(2019, DI) <> "" Then
                    Dim Teq As Double = ConvertDbl(AllData(2019, DI))
                    If TinitialProc < Teq And Tfinal > Teq Then Tfinal = Math.Min(Tfinal, Teq)
                End If
            End If

            Dim TinitF, TfinalF As String
            If MetricUnits = True Then
                TinitF = Format(TinitialProc, "0.##")
                TfinalF = Format(Tfinal, "0.##") & "°C"
            Else
                TinitF = Format(FahrenheitFromCelsius(TinitialProc), "0.##")
                TfinalF = Format(FahrenheitFromCelsius(Tfinal), "0.##") & "°F"
            End If
            ' HTime holds the end temperature here, half a kelvin short of the target, before it
            ' is reused for the time.
            If TinitialProc <= Tfinal - 1.99 And DQungassed > 0.0# Then
                HTime = -0.5 + Tfinal
                AllData(2028, DI) = "Heating Time (" & TinitF & " to " & TfinalF & ")"
            ElseIf TinitialProc >= Tfinal + 1.99 And DQungassed < 0.0# Then
                HTime = 0.5 + Tfinal
                AllData(2028, DI) = "Cooling Time (" & TinitF & " to " & TfinalF & ")"
            Else : Exit Sub
            End If

            Dim Cp As Double, Mass As Double, Tchnge2 As Double, DelQ2 As Double, dnmntr2 As Double
            Mass = MassLiqOnly(DI)
            Cp = HeatCpPrimaryLiquid(DI)
            ' For example, start 20 and target 60 give an end of 59.5 and ΔT = |20 − 59.5 + 0.5| =
            ' 39. The time is ln(78) · m·Cp·39 / |Q|.
            Tchnge2 = Math.Abs(TinitialProc - HTime + 0.5) 'Keeping dTlog<+/-0.5
            DelQ2 = Mass * Cp * Tchnge2
            OverallQtime = Math.Abs(DelQ2 / DQungassed)
            dnmntr2 = 0.5 / Tchnge2
            HTime = -Math.Log(dnmntr2) * OverallQtime
            If HTime > 0.0# And HTime <= 356400 Then
                AllData(2026, DI) = HTime
            Else : AllData(2026, DI) = ""
            End If

            ' The gassed time uses the same heat amount and ratio, and is computed only when
            ' gassed and ungassed rates share a sign.
            If GasDispersion(DI) = True AndAlso DQgassed * DQungassed > 0.0# Then
                OverallQtime = Math.Abs(DelQ2 / DQgassed)
                HTime = -Math.Log(dnmntr2) * OverallQtime
                AllData(2027, DI) = HTime
            End If
        End If
    End Sub
End Module
