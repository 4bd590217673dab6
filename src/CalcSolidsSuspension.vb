''' <summary>
''' Computes the just-suspended impeller speed (Njs) of solids in an agitated vessel and writes
''' results, status texts and flags into the shared AllData table for one design index DI.
''' CalcSolidsSuspensionResults drives the work: it clears old results, checks that a suspension
''' calculation applies, sends solids lighter than the liquid to CalcNjsFloatingSolids, and
''' otherwise picks one impeller, averages three Njs correlations (GMBNjs, CFMNjs, ZWTNjs) for it
''' and derives speed ratios, unsuspended percentages, cloud height and a suspension scale. Geometry
''' helpers such as VesselEffectiveDiameter_NJS, ImpClowT_NJS and FlowReversal feed the
''' correlations. CalcPjs and SolidsGassingNjsFactor temporarily overwrite a drive speed in AllData,
''' recompute power and then restore it. The particle routines turn mesh, sieve and size-range
''' inputs into a diameter and settling velocities and show them on the main form.
''' </summary>
Module CalcSolidsSuspension
    ''' <summary>
    ''' These fragments start with a leading space, so any text placed in front of them needs no
    ''' separator of its own.
    ''' </summary>
    Private Const SuspensionMessage12 As String = " is sufficient for applications requiring minimal solids-suspension levels to achieve the process result. The agitator produces motion of all of the solids of the design-properties in the vessel. There will be moving fillets of solids on the tank bottom, which are periodically suspended."
    Private Const SuspensionMessage35 As String = " is sufficient for most suspension applications. This scale is typically used for dissolving solids. The agitator suspends all of the solids completely off the vessel bottom; provides slurry uniformity to at least one-third of fluid-batch height; and is suitable for slurry drawoff at low exit-nozzle elevations."
    Private Const SuspensionMessage68 As String = " is for applications where the solids-suspension level needs to approach uniformity. The agitator provides concentration uniformity of solids to 95% of the fluid batch height and is suitable for slurry drawoff up to 80% of fluid-batch height."
    Private Const SuspensionMessage910 As String = " is for applications where the solids-suspension uniformity is the maximum practical. The agitator provides slurry uniformity of solids to 98% of the fluid-batch height and is suitable for slurry drawoff by means of overflow."
    ''' <summary>
    ''' Flow-reversal explanations: one text speaks of straight blade impellers, the other of losing
    ''' the axial flow pattern.
    ''' </summary>
    Private Const CriticalCDMessageRadialUp As String = "Flow reversal. The straight blade impeller is mounted too far off the bottom or its diameter is too large in order to be able to efficiently suspend solids. The reason is that at this diameter-clearance combination a secondary circulation loop forms below the impeller that decreases suspension performance."
    Private Const CriticalCDMessageDown As String = "Flow reversal. The impeller is mounted too far off the bottom in order to create an axial flow pattern and suspend solids. The flow at the bottom has reversed direction. Lower the impeller or decrease its diameter in order to create an axial flow pattern."

    ''' <summary>
    ''' Display texts for the five suspension states; CalcSolidsSuspensionResults picks one from the
    ''' ratio N/Njs and writes it to AllData(547) and AllData(1338).
    ''' </summary>
    Public Const SettledSolidsTekst As String = "Settled Solids (0/4)"
    Public Const PartialMotionTekst As String = "Partial Motion (1/4)"
    Public Const SolidsMotionTekst As String = "Solids Motion (2/4)"
    Public Const CompleteSuspensionTekst As String = "Complete Suspension (3/4)"
    Public Const FineSuspensionTekst As String = "Fine Suspension (4/4)"

    ''' <summary>
    ''' Multiplier of 1.2 applied to the K or S factor of an impeller when FlowReversal is true,
    ''' which raises its Njs by 20%. The same value is also used as a bottom factor in
    ''' SolidsFbottom, as a minimum power number in NjsJoosten and as a table breakpoint for
    ''' rectangular cloud height.
    ''' </summary>
    Public Const FlowReversalNjsFactor As Double = 1.2

    ''' <summary>
    ''' Convenience overload that runs the full calculation without refreshing the forms.
    ''' </summary>
    Public Sub CalcSolidsSuspensionResults(DI)
        CalcSolidsSuspensionResults(DI, False)
    End Sub

    ''' <summary>
    ''' Results go to AllData(..., DI); the forms are refreshed only when UpdateForms is set and DI
    ''' is the active design.
    ''' </summary>
    Public Sub CalcSolidsSuspensionResults(DI As Integer, UpdateForms As Boolean)
        Dim J As Integer
        Dim NjsGassedCalc As Double = 0
        ' Starts at 1e10 so that any positive Zwietering Njs below it replaces it during the
        ' impeller search.
        Dim ZwietTerspoeling As Double = 10 ^ 10
        ' The value -1 means that no impeller has been chosen yet; every later block tests this
        ' sentinel before using the index.
        Dim HighestNjsImp As Integer = -1
        Dim ZwietTerspoelingNjs As Double = 0
        Dim SyvivelNjsImp As Double = 0
        Dim CftNjsImp As Double = 0
        Dim NjsUngassed As Double
        Dim NNjs As Double
        Dim FloatingSolids As Boolean = False

        ' Clearing comes before the feasibility check, so a design that fails the check is left
        ' with blank results plus whatever flag SuspensionCalcOK writes, such as AllData(1062).
        Call ClearSuspensionResults(DI)
        ' CalcSlurryViscosity writes AllData(2049) before any Njs correlation runs.
        Call CalcSlurryViscosity(DI)

        If FatalCalcError Then Exit Sub
        If SuspensionCalcOK(DI) = False Then Exit Sub

        ' Solids lighter than the liquid go to the floating-solids correlations, which fill the
        ' same result slots as forced suspension. The impeller index then comes from
        ' ImpHighestSet, so the Zwietering search below is skipped, and the FloatingSolids flag
        ' also skips the averaging and gassed blocks.
        If SolidDensity(DI) < Density(0, DI) Then
            FloatingSolids = True
            Call CalcNjsFloatingSolids(DI)
            ' Capped at 11, although AgitationScaleSuspension itself returns at most 10.
            AllData(1063, DI) = Math.Min(11, AgitationScaleSuspension(DI))
            AllData(547, DI) = "Floating Solids"
            AllData(1338, DI) = AllData(547, DI)
            HighestNjsImp = ImpHighestSet(DI)
            If DI = DsgnActive And UpdateForms = True Then
                Call FillFormsFromAllData(DI, False)
            End If
        End If

        'Select the impeller with the lowest Njs according to Zwietering

        If HighestNjsImp = -1 Then ' not floating solids
            ' Among the qualifying impellers, the one with the smallest positive Zwietering Njs is
            ' taken. For example, results of 3.1, 0 and 2.4 rps pick the third impeller. Zero or
            ' negative results are ignored, so an impeller without a valid correlation cannot be
            ' chosen.
            ZwietTerspoeling = 10 ^ 10
            For J = 0 To 7
                ' An impeller qualifies only if it is set, has a short name, has a positive
                ' diameter, clearance ratio and power number, and passes OKtoCalcImpeller.
                If ImpSet(J, DI) And ImpShortNameAD(J, DI) <> "" And ImpD(J, DI) > 0 And
                         ImpClowT_NJS(J, DI) > 0 And ImpPo(J, DI) > 0 And OKtoCalcImpeller(J, DI) Then
                    ZwietTerspoelingNjs = ZWTNjs(J, DI)
                    If ZwietTerspoelingNjs > 0 And ZwietTerspoelingNjs < ZwietTerspoeling Then
                        ZwietTerspoeling = ZwietTerspoelingNjs
                        HighestNjsImp = J
                    End If
                End If
            Next J
        End If

        ' Forced suspension only. The chosen impeller's operating speed in rps is read first, then
        ' its three correlation values, which are averaged below.
        If HighestNjsImp > -1 And Not FloatingSolids Then
            'determine average value of Njs
            NjsUngassed = ImpRPS(HighestNjsImp, DI)
            ZwietTerspoelingNjs = ZWTNjs(HighestNjsImp, DI)
            SyvivelNjsImp = GMBNjs(HighestNjsImp, DI)
            CftNjsImp = CFMNjs(HighestNjsImp, DI)
            ' The S factor is stored only for the active design.
            If DI = DsgnActive Then AllData(1074, DI) = ZwieteringSfactor(HighestNjsImp, DI)

            ' ZwietTerspoeling is reused as an accumulator: the positive Njs values from the three
            ' correlations are summed and divided by how many of them were positive. For example,
            ' GMB 2.0, CFM 0 (not applicable) and Zwietering 2.4 give (2.0+2.4)/2 = 2.2 rps. If
            ' none is positive, the average stays 0.
            ZwietTerspoeling = 0
            J = 0
            If SyvivelNjsImp > 0 Then
                ZwietTerspoeling += SyvivelNjsImp
                J += 1
            End If
            If CftNjsImp > 0 Then
                ZwietTerspoeling += CftNjsImp
                J += 1
            End If
            If ZwietTerspoelingNjs > 0 Then
                ZwietTerspoeling += ZwietTerspoelingNjs
                J += 1
            End If
            If J > 0 Then ZwietTerspoeling /= J

            ' The user correction factor is applied after averaging, so it scales the combined
            ' value rather than each correlation.
            ZwietTerspoeling *= CustomAdjustNjsValue(DI)

            ' Rounds through a formatted string. Values of 10 or more keep four significant digits
            ' (12.3456 becomes 1.235E+01, then 12.35); smaller values keep three (2.2345 becomes
            ' 2.23E+00, then 2.23).
            If ZwietTerspoeling >= 10 Then
                ZwietTerspoeling = ConvertDbl(Format(ZwietTerspoeling, "0.000E+00"))
            Else
                ZwietTerspoeling = ConvertDbl(Format(ZwietTerspoeling, "0.00E+00"))
            End If

            '598 Suspension ratio ungassed
            AllData(595, DI) = (HighestNjsImp + 1) & ": " & ImpName(HighestNjsImp, DI)
            ' The label written just above has the form "index+1: name". Slots 596 to 600 then
            ' receive the operating speed, the averaged Njs, N/Njs as a two-decimal string, and
            ' both speeds in rpm (rps times 60).
            AllData(596, DI) = NjsUngassed
            AllData(597, DI) = ZwietTerspoeling
            AllData(548, DI) = AllData(597, DI)
            ' This is Double division, so a zero Njs gives infinity here rather than an exception.
            AllData(598, DI) = Format(NjsUngassed / ZwietTerspoeling, "0.00")
            AllData(599, DI) = NjsUngassed * 60
            AllData(600, DI) = ZwietTerspoeling * 60
            ' The unsuspended percentage stays blank for vessels that are neither cylindrical nor
            ' rectangular; CInt rounds it to a whole percent.
            AllData(602, DI) = ""
            If CylindricalVessel(DI) Then _
                AllData(602, DI) = CInt(SolidsUnsuspendedSolidsPct(NjsUngassed / ZwietTerspoeling))
            If RectangularVessel(DI) Then _
                AllData(602, DI) = CInt(SolidsUnsuspendedSolidsPctRectangularVessel(NjsUngassed / ZwietTerspoeling))

            ' The suspended percentage is the complement. For example, N/Njs 0.5 in a cylindrical
            ' vessel gives about 90% unsuspended, so 10% suspended.
            AllData(603, DI) = CInt(100 - ConvertDbl(AllData(602, DI)))

            AllData(1057, DI) = SyvivelNjsImp
            AllData(1073, DI) = CftNjsImp
            AllData(1059, DI) = ZwietTerspoelingNjs
            ' Stores the slurry-layer volume-fraction term from CFMnScale, which is negative, for
            ' the free settling velocity.
            AllData(1061, DI) = CFMnScale(ParticleFreeSV(DI))
            ' The flow-reversal slot is reset here and filled again near the end of the method.
            AllData(1062, DI) = ""

            ' Cloud height is computed only when more than 90% of the solids are suspended;
            ' otherwise its three slots are blanked.
            If ConvertDbl(AllData(603, DI)) > 90 Then
                Call CalcCloudHeight(HighestNjsImp, DI)
            Else
                AllData(549, DI) = ""
                AllData(601, DI) = ""
                AllData(610, DI) = ""
            End If
            AllData(1063, DI) = Math.Min(11, AgitationScaleSuspension(DI))
        End If

        ' Gassed block: the averaged ungassed Njs is scaled by SolidsGassingNjsFactor, which
        ' temporarily changes the drive speed in AllData and then restores it.
        If (HighestNjsImp > -1) And GasDispersion(DI) And Not FloatingSolids Then
            NjsUngassed = ImpRPS(HighestNjsImp, DI)
            ' Uses ZwietTerspoeling after the custom factor and rounding, so the gassed Njs
            ' inherits both.
            NjsGassedCalc = ZwietTerspoeling * SolidsGassingNjsFactor(HighestNjsImp, DI)
            If NjsGassedCalc >= 10 Then
                NjsGassedCalc = ConvertDbl(Format(NjsGassedCalc, "0.000E+00"))
            Else
                NjsGassedCalc = ConvertDbl(Format(NjsGassedCalc, "0.00E+00"))
            End If

            AllData(604, DI) = (HighestNjsImp + 1) & ": " & ImpName(HighestNjsImp, DI)
            AllData(605, DI) = NjsUngassed
            AllData(606, DI) = NjsGassedCalc
            AllData(607, DI) = Format(NjsUngassed / NjsGassedCalc, "0.00")
            AllData(608, DI) = NjsUngassed * 60
            AllData(609, DI) = NjsGassedCalc * 60

            ' The gassed cloud height copies the stored cloud height percentage.
            AllData(610, DI) = SuspCloudHeightZ(DI)

            AllData(611, DI) = ""
            If CylindricalVessel(DI) Then _
                AllData(611, DI) = SolidsUnsuspendedSolidsPct(NjsUngassed / NjsGassedCalc)
            If RectangularVessel(DI) Then _
                AllData(611, DI) = SolidsUnsuspendedSolidsPctRectangularVessel(NjsUngassed / NjsGassedCalc)

            ' Unlike the ungassed percentages, these two values are not rounded with CInt.
            AllData(612, DI) = 100 - ConvertDbl(AllData(611, DI))
        Else
            AllData(604, DI) = ""
            AllData(605, DI) = ""
            AllData(606, DI) = ""
            AllData(607, DI) = ""
            AllData(608, DI) = ""
            AllData(609, DI) = ""
            AllData(610, DI) = ""
            AllData(611, DI) = ""
            AllData(612, DI) = ""
        End If

        ' The state text comes from the ratio N/Njs, taken from the gassed ratio when gas is
        ' dispersed. For example, 0.75 gives Partial Motion, 0.9 gives Solids Motion and 1.01
        ' gives Complete Suspension. A zero or negative ratio leaves the text blank.
        If Not FloatingSolids Then
            NNjs = SuspNNjs(DI)
            If (HighestNjsImp > -1) And GasDispersion(DI) Then NNjs = SuspNNjsGassed(DI)

            Select Case NNjs
                Case Is <= 0
                    AllData(547, DI) = ""
                Case Is < 0.7
                    AllData(547, DI) = SettledSolidsTekst
                Case Is < 0.8
                    AllData(547, DI) = PartialMotionTekst
                Case Is < 0.995
                    AllData(547, DI) = SolidsMotionTekst
                Case Is < 1.02
                    AllData(547, DI) = CompleteSuspensionTekst
                ' From 1.02 upwards, Fine Suspension needs MScaleAD of at least 4 and, in
                ' addition, either MScaleAD of 8 or more, a suspension agitation scale of 7 or
                ' more, or a cloud height of 95% or more. Otherwise the text stays Complete
                ' Suspension.
                Case Else
                    AllData(547, DI) = CompleteSuspensionTekst
                    If MScaleAD(DI) >= 4 AndAlso (MScaleAD(DI) >= 8 Or
                        SuspAgitationScale(DI) >= 7 Or SuspCloudHeightZ(DI) >= 95) Then
                        AllData(547, DI) = FineSuspensionTekst
                    End If
            End Select
            AllData(1338, DI) = AllData(547, DI)
        End If

        ' This also runs for floating solids. CalcPjs fills the power-at-Njs slots 1232 and 1233
        ' and leaves the power results at the operating speed; without a chosen impeller those
        ' slots are blanked.
        If HighestNjsImp > -1 Then
            CalcPjs(HighestNjsImp, DI)

            ' Flow reversal is evaluated only for forced suspension and is stored as a Boolean in
            ' AllData(1062).
            If FloatingSolids = False Then AllData(1062, DI) = FlowReversal(HighestNjsImp, DI)
        Else
            AllData(1232, DI) = "" ' PjsCalc_avgPowerUngassed
            AllData(1233, DI) = "" ' PjsCalc_avgPowerGassed
        End If

        ' Results are cut back to the impeller labels and scale slots unless the vessel is
        ' cylindrical with a chosen impeller, or rectangular with a positive Njs in AllData(597).
        ' For example, a rectangular vessel with an Njs of 1.8 keeps everything, while any other
        ' style, or a cylindrical vessel without an impeller, is reduced.
        If (VesselStyle(DI) <> "Cylindrical" Or HighestNjsImp < 0) AndAlso Not (VesselStyle(DI) = "Rectangular" And ConvertDbl(AllData(597, DI)) > 0) Then
            Call ClearSuspensionResultsExceptMphase(DI)
        End If

        ' For floating solids the forms were already filled once above; this second refresh shows
        ' the results written afterwards.
        If DI = DsgnActive And UpdateForms = True Then
            Call FillFormsFromAllData(DI, False)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when solids suspension is on, the free settling velocity is non-zero, the
    ''' solids fraction is positive, at least one impeller is suitable, and the baffle and clearance
    ''' checks below pass.
    ''' </summary>
    Function SuspensionCalcOK(DI As Integer) As Boolean
        Dim CalcPossible As Object ' sometimes contains a Boolean and sometimes a text string
        Dim I0 As Integer

        SuspensionCalcOK = False
        ' A horizontal shaft always makes the calculation impossible.
        If HasHorizontalShaft(DI) Then Exit Function

        CalcPossible = False
        If SolidSuspension(DI) And Not ParticleFreeSV(DI) = 0 And SolidsWfrac(DI) > 0 Then CalcPossible = True

        If Not ImpellersSuitableForSuspension(DI) Then CalcPossible = False

        ' Non-rectangular vessels need an effective baffle count of at least 0.6 when the
        ' main-impeller Reynolds number exceeds 100; rectangular vessels skip this check.
        If Not RectangularVessel(DI) And EffectiveBafflesAD(DI) < 0.6 And FlowMainImpReynolds(DI) > 100 Then CalcPossible = False

        If CalcPossible Then
            ' Starts at 1e5 so that any eligible impeller lowers it; if none qualifies it stays at
            ' 1e5, which also fails the test below.
            Dim MinCfDt = 10 ^ 5
            For I0 = 0 To 7
                ' Side-entering drives are excluded, matching ImpellersSuitableForSuspension.
                If ImpSet(I0, DI) And ImpOKForSolidsSuspensionCalc(I0, DI) And DriveStyle(ImpConnectedDrive(I0, DI), DI) <> "Side Entering" Then
                    MinCfDt = Math.Min(MinCfDt, ImpClowT(I0, DI))
                End If
            Next I0
            ' If even the lowest eligible clearance ratio exceeds 0.9001, the calculation is
            ' refused and AllData(1062) is set to True. Because the results were cleared before
            ' this check runs, the flag survives the early exit.
            If MinCfDt > 0.9001 Then
                CalcPossible = False
                AllData(1062, DI) = True
            End If
        End If

        SuspensionCalcOK = CalcPossible
        Exit Function
    End Function

    ''' <summary>
    ''' Blanks every suspension result slot for DI: the blocks 594-612, 1057-1064 and 1213-1218 plus
    ''' single slots for cloud height, state text, Njs and power at Njs. It then resets further
    ''' results through SetSolidsMTRresultsToZero.
    ''' </summary>
    Public Sub ClearSuspensionResults(DI As Integer)
        Dim I As Integer

        For I = 594 To 612
            AllData(I, DI) = ""
        Next I
        For I = 1057 To 1064
            AllData(I, DI) = ""
        Next I
        AllData(1073, DI) = ""
        AllData(1074, DI) = ""

        AllData(549, DI) = "" ' Slurry layer height
        AllData(547, DI) = ""
        AllData(1338, DI) = ""
        AllData(548, DI) = ""

        For I = 1213 To 1218
            AllData(I, DI) = ""
        Next I

        AllData(1232, DI) = "" ' PjsCalc_avgPowerUngassed
        AllData(1233, DI) = "" ' PjsCalc_avgPowerGassed

        AllData(594, DI) = ""
        AllData(595, DI) = ""

        AllData(604, DI) = ""
        AllData(1063, DI) = ""
        AllData(1064, DI) = ""

        AllData(598, DI) = ""
        AllData(607, DI) = ""
        AllData(1063, DI) = ""

        Call SetSolidsMTRresultsToZero(DI)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Saves the label slots 594, 595 and 604 and the scale slots 1063 and 1064, clears everything,
    ''' then writes them back. The order save, clear, restore is what keeps these five values.
    ''' </summary>
    Public Sub ClearSuspensionResultsExceptMphase(DI As Integer)
        Dim Save594 As String = AllData(594, DI)
        Dim Save595 As String = AllData(595, DI)
        Dim SaveImpTextGassed = AllData(604, DI)
        Dim Save1063 As String = AllData(1063, DI)
        Dim Save1064 As String = AllData(1064, DI)

        Call ClearSuspensionResults(DI)

        AllData(594, DI) = Save594
        AllData(595, DI) = Save595

        AllData(604, DI) = SaveImpTextGassed
        AllData(1063, DI) = Save1063
        AllData(1064, DI) = Save1064
    End Sub

    ''' <summary>
    ''' Returns a suspension agitation scale from 0 to 10 built from settling velocity, batch mass,
    ''' power and torque. The scale is then adjusted for gassing and for how the operating speed
    ''' compares with the Njs values. It returns 0 when solids suspension is off or any input to the
    ''' power law is zero.
    ''' </summary>
    Function AgitationScaleSuspension(DI As Integer) As Double
        Dim VWdivTB As Double = 0
        Dim NumberOfImpellers As Double = 0
        Dim SettlingVelocity As Double
        Dim VLtimesRhoSL As Double
        Dim Ptotal As Double
        Dim CollectiveTorque As Double
        Dim M As Double
        Dim NjsUngassed As Double
        Dim NjsGassed As Double
        Dim NjsGassedAverage As Double
        Dim Ngas As Double
        Dim OldScale As Boolean = True

        If SolidSuspension(DI) = False Then Return 0

        ' The hindered-to-free settling ratio grows with the solids weight fraction. At 10 the
        ' exponent is -0.114+0.0762 = -0.0378, which gives about 0.917.
        VWdivTB = 10 ^ (-0.114 + (0.00762 * SolidsWfrac(DI)))
        SettlingVelocity = Math.Abs(ParticleFreeSV(DI)) * VWdivTB
        VLtimesRhoSL = VolumeOperating(DI) * MixtureDensity(DI) / 1000 ' divide by 1000: mass in tonnes
        Ptotal = PowerTotal(DI) * 1000
        CollectiveTorque = TotalTorque(DI)
        If VWdivTB <> 0 And SettlingVelocity <> 0 And VLtimesRhoSL <> 0 And Ptotal <> 0 And CollectiveTorque <> 0 Then
            ' A floor of 0.0025 keeps the negative exponent on settling velocity from exploding
            ' for very fine particles.
            SettlingVelocity = Math.Max(0.0025, SettlingVelocity)
            If OldScale Then
                ' Results below 3 are lifted (M=1 becomes 1.6, M=2 about 2.43). Results above 6
                ' switch to the flatter second correlation but are not allowed below 6.
                M = 0.0122 * SettlingVelocity ^ (-0.654) * VLtimesRhoSL ^ (-1.31) * Ptotal ^ (0.142) * CollectiveTorque ^ (1.03)
                If M < 3 Then M = 1.6 * M ^ 0.6
                If M > 6 Then M = Math.Max(6, 0.7 * SettlingVelocity ^ (-0.246) * VLtimesRhoSL ^ (-0.461) * Ptotal ^ (0.0614) * CollectiveTorque ^ (0.348))
            Else
                M = 0.7 * SettlingVelocity ^ (-0.246) * VLtimesRhoSL ^ (-0.461) * Ptotal ^ (0.0614) * CollectiveTorque ^ (0.348)
            End If
        Else
            Return 0
        End If
        ' A global factor of 0.88 is applied first. With gas dispersion and 0 < Pg/Pu < 1 the
        ' scale is then multiplied by the cube root of Pg/Pu, so Pg/Pu 0.5 multiplies it by about
        ' 0.794.
        M = M * 0.88
        If GasDispersion(DI) And PgPuTotal(DI) > 0 And PgPuTotal(DI) < 1 Then _
            M = M * PgPuTotal(DI) ^ (1 / 3)

        ' For floating solids all three reference speeds equal the ungassed Njs, and the count is
        ' 1 when that Njs is positive.
        If SolidDensity(DI) < Density(0, DI) Then
            ' floating solids 
            NjsGassed = SuspNjsungas(DI)
            NjsUngassed = SuspNjsungas(DI)
            NjsGassedAverage = SuspNjsungas(DI)
            NumberOfImpellers = 0
            If SuspNjsungas(DI) > 0 Then NumberOfImpellers = 1
        Else
            ' forced suspension 
            NjsGassed = Math.Max(SuspNjsCFMrevs(DI), Math.Max(SuspNjsGMBrevs(DI), SuspNjsZwieteringrevs(DI)))
            ' For forced suspension the gassed reference is the largest of the three correlation
            ' speeds, the ungassed reference is the smallest positive one, and the average is the
            ' mean of the positive ones. NumberOfImpellers counts how many correlations are
            ' positive. For example, CFM 2.0, GMB 0 and Zwietering 2.6 give 2.6, 2.0, 2.3 and a
            ' count of 2.
            NjsUngassed = NjsGassed

            If SuspNjsCFMrevs(DI) > 0 Then NjsUngassed = Math.Min(NjsUngassed, SuspNjsCFMrevs(DI))
            If SuspNjsGMBrevs(DI) > 0 Then NjsUngassed = Math.Min(NjsUngassed, SuspNjsGMBrevs(DI))
            If SuspNjsZwieteringrevs(DI) > 0 Then NjsUngassed = Math.Min(NjsUngassed, SuspNjsZwieteringrevs(DI))

            NjsGassedAverage = 0
            NumberOfImpellers = 0
            If SuspNjsCFMrevs(DI) > 0 Then NjsGassedAverage += SuspNjsCFMrevs(DI)
            If SuspNjsGMBrevs(DI) > 0 Then NjsGassedAverage += SuspNjsGMBrevs(DI)
            If SuspNjsZwieteringrevs(DI) > 0 Then NjsGassedAverage += SuspNjsZwieteringrevs(DI)

            If SuspNjsCFMrevs(DI) > 0 Then NumberOfImpellers += 1
            If SuspNjsGMBrevs(DI) > 0 Then NumberOfImpellers += 1
            If SuspNjsZwieteringrevs(DI) > 0 Then NumberOfImpellers += 1

            If NumberOfImpellers > 0 Then NjsGassedAverage /= NumberOfImpellers
        End If

        Ngas = SuspNungas(DI)

        ' The speed limits apply only when both the operating speed and the ungassed Njs are
        ' positive.
        If (Ngas > 0) And (SuspNjsungas(DI) > 0) Then
            If Ngas < SuspNjsungas(DI) Then M = Math.Min(3, M) ' the (semi-) gassed suspension scale starts in semi-gassed state

            'In gassed state
            If NumberOfImpellers > 1 And Ngas >= NjsUngassed Then M = Math.Max(2.5, M)
            ' Floors raise the scale as the operating speed passes the reference speeds. With two
            ' positive correlations, reaching the largest Njs gives at least 3.5, and 1.5 times it
            ' gives at least 4; with three, these floors become 4 and 5.
            If NumberOfImpellers > 1 And Ngas >= NjsGassed Then M = Math.Max(3.5, M)
            If NumberOfImpellers > 1 And Ngas >= 1.5 * NjsGassed Then M = Math.Max(4, M)
            If NumberOfImpellers > 2 And Ngas >= NjsGassed Then M = Math.Max(4, M)
            If NumberOfImpellers > 2 And Ngas >= 1.5 * NjsGassed Then M = Math.Max(5, M)

            'In semi-gassed state
            If Ngas < 0.9 * SuspNjsungas(DI) Then M = Math.Min(3, M)
            ' Ceilings cap the scale when the speed falls short: below 0.9 of the ungassed Njs at
            ' most 3, below 0.9 of the smallest correlation at most 2.5, and below 0.8 of Njs at
            ' most 2. From 0.95 of Njs upwards the scale is at least 3. Because these run after
            ' the floors, a ceiling wins where both apply.
            If Ngas < 0.9 * NjsUngassed Then M = Math.Min(2.5, M)
            If Ngas < 0.8 * SuspNjsungas(DI) Then M = Math.Min(2, M)
            If Ngas >= 0.95 * SuspNjsungas(DI) Then M = Math.Max(3, M)
        End If

        ' Final cap at 10.
        Return Math.Min(10, M)
    End Function

    ''' <summary>
    ''' Computes total power with the main solids impeller's drive running exactly at the ungassed
    ''' Njs and, when gas flows, at the gassed Njs, storing them in AllData(1232) and AllData(1233).
    ''' It does this by overwriting the drive speed slot and recalculating power. At the end it
    ''' restores the original speed and recalculates again; without that restore the whole design
    ''' would be left at Njs speed.
    ''' </summary>
    Public Sub CalcPjs(MainSolImp As Integer, DI As Integer)
        Dim Imp As Integer = ImpConnectedDrive(MainSolImp, DI)
        ' Drive speed slots are 20 apart starting at 404, so drive 0 uses 404, drive 1 uses 424,
        ' and so on.
        Dim J As Integer = 404 + Imp * 20


        ' The original speed is saved before any overwrite so that it can be restored at the end.
        Dim Nimp As Double = DriveRPS(Imp, DI)
        Dim NjsPpUngassed As Double = SuspNjsungas(DI)
        Dim NjsPpGassed As Double = SuspNjsGassed(DI)

        Dim PjsCalc_avgPowerUngassed As Double
        Dim PjsCalc_avgPowerGassed As Double


        ' Calculate total ungassed power used at exactly njs
        ' Fill ungassed ImpRPS for main solids impeller

        AllData(J, DI) = NjsPpUngassed
        ' The three calls must run in this order: the component list is refreshed from AllData
        ' first, then the per-impeller power, then the totals.
        Call UpdateInternalComponentsList(DI)
        Call CalcPowerDrawDetails(DI)
        Call CalcTotalPowerDrawResults(DI)
        PjsCalc_avgPowerUngassed = PowerUngassed(DI)

        ' Calculate total gassed power at gassed Njs
        If GasDispersion(DI) And NjsPpGassed > 0 And GasFlowKgs(DI) > 0 Then
            AllData(J, DI) = NjsPpGassed
            Call UpdateInternalComponentsList(DI)
            Call CalcPowerDrawDetails(DI)
            Call CalcTotalPowerDrawResults(DI)
            ' The gassed case reads PowerTotal, while the ungassed case reads PowerUngassed.
            PjsCalc_avgPowerGassed = PowerTotal(DI)
        Else
            ' The value is zero, not blank, when there is no gassing or no gassed Njs.
            PjsCalc_avgPowerGassed = 0
        End If

        AllData(1232, DI) = PjsCalc_avgPowerUngassed
        AllData(1233, DI) = PjsCalc_avgPowerGassed


        ' Restore power properties from main solids impeller running at original RPM
        AllData(J, DI) = Nimp
        ' Recalculating after the speed is restored puts every power result back at the operating
        ' point.
        Call UpdateInternalComponentsList(DI)
        Call CalcPowerDrawDetails(DI)
        Call CalcTotalPowerDrawResults(DI)

    End Sub

    ''' <summary>
    ''' Returns gassed Njs divided by ungassed Njs for the main solids impeller, found by
    ''' fixed-point iteration on the drive speed in AllData. Each step sets the speed to 0.1 times
    ''' the previous speed plus 0.9 times Njs times (1/(Pg/Pu))^e, because Po/(Po·Pg/Pu) reduces to
    ''' 1/(Pg/Pu). The original speed and power results are restored before returning.
    ''' </summary>
    Public Function SolidsGassingNjsFactor(MainSolImp As Integer, DI As Integer) As Double
        Dim Imp As Integer = ImpConnectedDrive(MainSolImp, DI)
        Dim J As Integer = 404 + Imp * 20
        Dim Nimp As Double = DriveRPS(Imp, DI)
        Dim NjsGassed As Double
        Dim PgPuImpT As Double
        Dim NjsUngassed As Double = SuspNjsungas(DI)

        ' Start at the ungassed Njs
        AllData(J, DI) = NjsUngassed
        Call UpdateInternalComponentsList(DI)
        PgPuImpT = ImpPgPu(MainSolImp, DI)

        Dim Iteration As Integer
        Dim PoImpT As Double = ImpPoTurb(MainSolImp, DI)
        Dim PgPuImpCalc As Double
        Dim Exponent As Double
        Dim Weging As Double
        Dim OldPoImpT As Double = PoImpT

        ' The exponent is 1/1.1 for down-pumping impellers and 0.5 otherwise. For example, a
        ' down-pumping impeller with Pg/Pu 0.64 converges near (1/0.64)^0.909, which is about
        ' 1.50.
        If ImpPumpDir(MainSolImp, DI) = "Down" Then Exponent = 1 / 1.1 Else Exponent = 0.5
        ' A relaxation weight of 0.9 damps the steps, because Pg/Pu depends on the speed being
        ' solved for.
        Weging = 0.9

        For Iteration = 1 To 100
            NjsGassed = ConvertDbl(AllData(J, DI))
            Call UpdateInternalComponentsList(DI)
            ' Pg/Pu is capped at 1, so no step goes below the ungassed Njs. At exactly 1 the first
            ' step returns Njs unchanged, the power number does not change, and the loop stops
            ' with a factor of 1.
            PgPuImpT = Math.Min(1, ImpPgPu(MainSolImp, DI))
            PgPuImpCalc = PoImpT * PgPuImpT
            AllData(J, DI) = (1 - Weging) * NjsGassed + Weging * NjsUngassed * (PoImpT / PgPuImpCalc) ^ Exponent

            ' Converges when the gassed power number changes by less than 0.2% between steps;
            ' otherwise the loop stops after 100 steps.
            If Math.Abs(OldPoImpT - PgPuImpCalc) / PgPuImpCalc < 0.002 Then Exit For
            OldPoImpT = PgPuImpCalc
        Next Iteration
        Dim GassingFactor As Double = ConvertDbl(AllData(J, DI)) / NjsUngassed

        ' The drive speed is restored and power recomputed so the design is left at its operating
        ' speed.
        AllData(J, DI) = Nimp
        Call UpdateInternalComponentsList(DI)
        Call CalcPowerDrawDetails(DI)
        Call CalcTotalPowerDrawResults(DI)

        Return GassingFactor
    End Function

    ''' <summary>
    ''' Maps N/Njs to the percentage of solids left unsuspended in a cylindrical vessel. Below 0.3
    ''' it is 100. Up to 0.67 a quadratic applies (0.5 gives 100·(0.8642+0.5043-0.4662) = 90.2).
    ''' Above that, straight lines join tabulated points. From 0.8865 up to 0.995 the value is at
    ''' least 1, and from 0.995 on it is 0.
    ''' </summary>
    Public Function SolidsUnsuspendedSolidsPct(N_Njs As Double) As Double
        Select Case N_Njs
            Case Is < 0.3
                Return 100.0
            Case Is < 0.67
                Return Math.Min(100, 100 * (0.8642 + (1.0086 * N_Njs) -
                    (1.8649 * N_Njs * N_Njs)))
            Case Is < 0.7177
                Return 100 * InterpolateLinear(N_Njs, 0.67, 0.70254, 0.7177, 0.5008)
            Case Is < 0.7414
                Return 100 * InterpolateLinear(N_Njs, 0.7177, 0.5008, 0.7414, 0.3005)
            Case Is < 0.7652
                Return 100 * InterpolateLinear(N_Njs, 0.7414, 0.3005, 0.7652, 0.2003)
            Case Is < 0.8127
                Return 100 * InterpolateLinear(N_Njs, 0.7652, 0.2003, 0.8127, 0.1002)
            Case Is < 0.8364
                Return 100 * InterpolateLinear(N_Njs, 0.8127, 0.1002, 0.8364, 0.0485)
            Case Is < 0.8602
                Return 100 * InterpolateLinear(N_Njs, 0.8364, 0.0485, 0.8602, 0.0291)
            Case Is < 0.8865
                Return 100 * InterpolateLinear(N_Njs, 0.8602, 0.0291, 0.8865, 0.0178)
            Case Is < 0.9103
                ' Math.Max keeps at least 1% reported until the ratio reaches 0.995, after which
                ' the value drops straight to 0.
                Return Math.Max(1, 100 * InterpolateLinear(N_Njs, 0.8865, 0.0178, 0.9103, 0.0065))
            Case Is < 0.995
                Return Math.Max(1, 100 * InterpolateLinear(N_Njs, 0.9103, 0.0065, 1, 0.0))
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Rectangular-vessel counterpart, returned as a percentage. Below N/Njs 0.5 it is 100, between
    ''' tabulated points it is linear, and from 1.0 on it is 0. For example, 0.525 lies halfway
    ''' between 0.921 and 0.811, giving 86.6%. Just above 0.5 the value starts at 92.1 rather than
    ''' 100.
    ''' </summary>
    Public Function SolidsUnsuspendedSolidsPctRectangularVessel(NNjs As Double) As Double
        Dim SolidsUnsuspendedSolidsProportionOfVesselVolume As Double = 0.0
        Select Case NNjs
            Case Is < 0.5
                SolidsUnsuspendedSolidsProportionOfVesselVolume = 1.0
            Case Is < 0.55
                SolidsUnsuspendedSolidsProportionOfVesselVolume = InterpolateLinear(NNjs, 0.5, 0.921, 0.55, 0.811)
            Case Is < 0.6
                SolidsUnsuspendedSolidsProportionOfVesselVolume = InterpolateLinear(NNjs, 0.55, 0.811, 0.6, 0.702)
            Case Is < 0.65
                SolidsUnsuspendedSolidsProportionOfVesselVolume = InterpolateLinear(NNjs, 0.6, 0.702, 0.65, 0.611)
            Case Is < 0.7
                SolidsUnsuspendedSolidsProportionOfVesselVolume = InterpolateLinear(NNjs, 0.65, 0.611, 0.7, 0.382)
            Case Is < 0.75
                SolidsUnsuspendedSolidsProportionOfVesselVolume = InterpolateLinear(NNjs, 0.7, 0.382, 0.75, 0.264)
            Case Is < 0.8
                SolidsUnsuspendedSolidsProportionOfVesselVolume = InterpolateLinear(NNjs, 0.75, 0.264, 0.8, 0.184)
            Case Is < 0.85
                SolidsUnsuspendedSolidsProportionOfVesselVolume = InterpolateLinear(NNjs, 0.8, 0.184, 0.85, 0.094)
            Case Is < 0.875
                SolidsUnsuspendedSolidsProportionOfVesselVolume = InterpolateLinear(NNjs, 0.85, 0.094, 0.875, 0.051)
            Case Is < 0.9
                SolidsUnsuspendedSolidsProportionOfVesselVolume = InterpolateLinear(NNjs, 0.875, 0.051, 0.9, 0.024)
            Case Is < 0.925
                SolidsUnsuspendedSolidsProportionOfVesselVolume = InterpolateLinear(NNjs, 0.9, 0.024, 0.925, 0.019)
            Case Is < 0.95
                SolidsUnsuspendedSolidsProportionOfVesselVolume = InterpolateLinear(NNjs, 0.925, 0.019, 0.95, 0.012)
            Case Is < 0.975
                SolidsUnsuspendedSolidsProportionOfVesselVolume = InterpolateLinear(NNjs, 0.95, 0.012, 0.975, 0.002)
            Case Is < 1.0
                SolidsUnsuspendedSolidsProportionOfVesselVolume = InterpolateLinear(NNjs, 0.975, 0.002, 1.0, 0.0)
            Case Else
                SolidsUnsuspendedSolidsProportionOfVesselVolume = 0.0
        End Select
        Return SolidsUnsuspendedSolidsProportionOfVesselVolume * 100
    End Function

    ''' <summary>
    ''' Solids-to-liquid mass ratio in percent, capped at 9900. For example, 20 kg of solids in 80
    ''' kg of liquid gives 25. Without a positive liquid weight the cap itself is returned.
    ''' </summary>
    Public Function SolidsX(DI As Integer) As Double
        If WeightOfLiquid(DI) > 0 Then
            Return Math.Min(9900, 100 * SolidWeight(DI) / WeightOfLiquid(DI))
        Else
            Return 9900
        End If
    End Function

    ''' <summary>
    ''' Relative density difference |rhoS - rhoL| / rhoL. The absolute value makes it positive for
    ''' both settling and floating solids; 2650 against 1000 gives 1.65.
    ''' </summary>
    Public Function SolidsDeltaRhoOverRho(DI As Integer) As Double
        Dim DeltaRhoOverRho As Double
        DeltaRhoOverRho = Math.Abs(SolidDensity(DI) - Density(0, DI)) / Density(0, DI)
        Return DeltaRhoOverRho
    End Function

    ''' <summary>
    ''' Thin alias for EffectiveViscosity.
    ''' </summary>
    Public Function SolidsVisc(DI As Integer) As Double
        Return EffectiveViscosity(DI)
    End Function

    ''' <summary>
    ''' Bottom-shape factor on Njs from bottom depth over effective diameter. Flat bottoms give 1.
    ''' Conical and angled bottoms give 1 + ratio below 0.2 and 1.2 from there on (a ratio of 0.15
    ''' gives 1.15). Every other style gives 1 - ratio below 0.1 and 0.9 from there on (0.05 gives
    ''' 0.95). Both curves meet their constants at the breakpoints.
    ''' </summary>
    Public Function SolidsFbottom(DI As Integer) As Double
        Dim Dtank As Double = Math.Abs(BottomDepth(DI) / VesselEffectiveDiameter_NJS(DI))
        Select Case BottomStyle(DI)
            Case "Flat"
                Return 1.0
            Case "Conical", "Angled", "Angled Left to Right", "Angled Right to Left", "Angled Back to Front", "Angled Front to Back"
                If Dtank < 0.2 Then Return 1 + Dtank Else Return FlowReversalNjsFactor
            Case Else
                If Dtank < 0.1 Then Return 1 - Dtank Else Return 0.9
        End Select
    End Function

    ''' <summary>
    ''' Groups impeller types into COUNTER, HF-UP/HF-DN, PBT-UP/PBT-DN, RADIAL or VISCOUS. Axial
    ''' types are split by pumping direction, where anything other than "Up" counts as down.
    ''' Unlisted types return an empty string, which none of the class-specific branches in the Njs
    ''' routines matches.
    ''' </summary>
    Public Function SolidsImpClassification(i As Integer, DI As Integer) As String
        Dim Classification As String = ""
        Select Case ImpSimilarType(i, DI)
            Case "IMIG", "JT-2"
                Classification = "COUNTER"
            Case "A310", "HFGL", "HF-M", "HF-N", "HF-W", "HF-XW", "LVB", "LV-B", "HE-3", "XEF"
                ' hydrofoil
                If ImpPumpDir(i, DI) = "Up" Then Classification = "HF-UP" Else Classification = "HF-DN"
            Case "ARI2", "PBT", "ARI"
                ' pitched blade
                If ImpPumpDir(i, DI) = "Up" Then Classification = "PBT-UP" Else Classification = "PBT-DN"
            Case "BDT", "CBGL", "GF", "GLDCB", "MDT", "RCI", "RDT", "RING", "SDT", "SPIRAL", "VBT", "SBT", "CBT"
                Classification = "RADIAL"
            Case "ANCHOR", "HELICAL", "HLCLSEG"
                Classification = "VISCOUS"
        End Select
        Return Classification
    End Function

    ''' <summary>
    ''' Reduces the bottom style to Flat or Curved. Names containing ASME, DIN, Ellip or Angled are
    ''' normalised first (for example "ASME F&amp;D (10%)" becomes "ASME"), and unknown styles
    ''' default to Flat.
    ''' </summary>
    Public Function SolidsBottomClassification(DI As Integer) As String

        Dim Tekst As String = ""
        Dim BottomStyleCorrected As String = ""

        BottomStyleCorrected = BottomStyle(DI)
        If BottomStyleCorrected.Contains("ASME") Then BottomStyleCorrected = "ASME"
        If BottomStyleCorrected.Contains("DIN") Then BottomStyleCorrected = "DIN"
        If BottomStyleCorrected.Contains("Ellip") Then BottomStyleCorrected = "Ellipse"
        If BottomStyleCorrected.Contains("Angled") Then BottomStyleCorrected = "Angled"

        Select Case BottomStyleCorrected
            Case "None (Open)", "Flat", "Angled", "Conical"
                Tekst = "Flat"
            Case "Ellips", "Ellipse", "Elliptical", "2:1 Elliptical", "2:1 Elliptical (alternate)", "Hemi", "Hemispherical", "Dish", "ASME", "ASME F&D (6%)", "ASME F&D (10%)", "ASME 80:10", "ASME 80:6", "Torispherical", "Tori", "DIN", "DIN 28011", "DIN 28013"
                Tekst = "Curved"
            Case "Angled Left to Right", "Angled Right to Left", "Angled Back to Front", "Angled Front to Back"
                Tekst = "Flat"
            Case "Rounded Corners", "Corner Fillets"
                Tekst = "Curved"
            Case Else
                Tekst = "Flat"
        End Select
        Return Tekst
    End Function

    ''' <summary>
    ''' Njs from a correlation for axial impellers: K × (settling velocity × drho/rho)^0.28 × fX ×
    ''' fD/T × (equivalent diameter/0.29)^n × bottom factor × clearance term × rectangular factor,
    ''' where n is the negative exponent from CFMnScale. Radial, counterflow, viscous, non-axial and
    ''' horizontal-vessel cases return 0, which the averaging in CalcSolidsSuspensionResults
    ''' ignores.
    ''' </summary>
    Public Function CFMNjs(i As Integer, DI As Integer) As Double
        Dim RectangularFactor As Double = 1
        Dim CilinderNjsA As Double
        Dim K As Double
        Dim ccDeltaRhoRho As Double
        Dim uBezinkVdeeltjes As Double
        Dim FX As Double
        Dim FT As Double
        Dim vcg As Double
        Dim FbodemTank As Double
        Dim ctE As Double

        If ImpPumpDir(i, DI) <> "Up" And ImpPumpDir(i, DI) <> "Down" Then
            ' impeller does not pump solids over (axial pattern).
            Return 0.0
        End If

        If SolidsImpClassification(i, DI) = "VISCOUS" Or SolidsImpClassification(i, DI) = "COUNTER" Or SolidsImpClassification(i, DI) = "RADIAL" Then
            Return 0.0
        End If

        ' Rectangular vessels use the square root of length times width as diameter, plus the
        ' NjsRectangularDivNjsCylindrical correction.
        Select Case VesselStyleAD(DI)
            Case "Cylindrical"
                CilinderNjsA = VesselEffectiveDiameter_NJS(DI) / 0.29

            Case "Rectangular"
                CilinderNjsA = (VesselLength(DI) * VesselWidth(DI)) ^ 0.5 / 0.29

                RectangularFactor = NjsRectangularDivNjsCylindrical(i, DI)

            Case "Cylindrical - Horizontal"
                Return 0.0
            Case Else
                CilinderNjsA = VesselEffectiveDiameter_NJS(DI) / 0.29
        End Select

        K = CFMimpK(i, DI) ' K per impeller type
        ccDeltaRhoRho = Math.Abs(SolidsDeltaRhoOverRho(DI))
        uBezinkVdeeltjes = Math.Abs(ParticleFreeSV(DI))
        FX = CFMfX(DI)
        FT = CFMfDT(i, DI)

        ' Negating the absolute value keeps the exponent negative whatever sign CFMnScale returns,
        ' so a larger vessel lowers this term.
        vcg = -Math.Abs(CFMnScale(uBezinkVdeeltjes))

        FbodemTank = SolidsFbottom(DI)

        ' The clearance term equals 1 at C/T 0.25, with C/T floored at 0.05; C/T 0.5 gives 2^0.1,
        ' about 1.07.
        ctE = (Math.Max(0.05, ImpClowT_NJS(i, DI)) / 0.25) ^ 0.1

        ' Flow reversal raises K by the factor of 1.2.
        If FlowReversal(i, DI) Then K *= FlowReversalNjsFactor

        CFMNjs = K * (uBezinkVdeeltjes * ccDeltaRhoRho) ^ 0.28 * FX * FT * CilinderNjsA ^ vcg * FbodemTank * ctE * RectangularFactor

        ' Up-pumping results are scaled by the ratio of up-pumping to base Zwietering S factors,
        ' which is at least 1.
        If ImpPumpDir(i, DI) = "Up" Then CFMNjs *= ZwieteringSfactorUpDivDown(i, DI)

    End Function

    ''' <summary>
    ''' Solids-fraction factor with the fraction floored at 0.02. It follows a power law below 3 and
    ''' a straight line from 3, and both meet at about 0.944. For example, 1 gives 0.835 and 10
    ''' gives 1.130.
    ''' </summary>
    Public Function CFMfX(DI As Integer) As Double
        Dim SolidsWFractionLimited As Double
        SolidsWFractionLimited = Math.Max(0.02, SolidsWfrac(DI))

        If SolidsWFractionLimited < 3 Then
            CFMfX = 0.606704745 + 0.228383128 * SolidsWFractionLimited ^ 0.356
        Else
            CFMfX = 0.864876977 + 0.026512302 * SolidsWFractionLimited
        End If
    End Function

    ''' <summary>
    ''' Returns minus the solids volume fraction in the slurry layer as a function of the absolute
    ''' settling velocity. Below 1e-5 the fraction is 1.0, below 1e-4 it is 0.99, and above 0.27 it
    ''' is 0.5. In between a polynomial applies, capped at 0.91 above 0.0099 and at 0.81 above
    ''' 0.0249. Everything is then floored at 0.667, so the 0.5 branch also ends at 0.667.
    ''' </summary>
    Public Function CFMnScale(UTms As Double) As Double
        Dim SwitchVar As Double
        Dim VolFracSolidicWithinSlurrylayer As Double

        SwitchVar = Math.Abs(UTms)

        Select Case SwitchVar
            Case Is < 0.00001
                VolFracSolidicWithinSlurrylayer = 1.0
            Case Is < 0.0001
                VolFracSolidicWithinSlurrylayer = 0.99
            Case Is > 0.27
                VolFracSolidicWithinSlurrylayer = 0.5
            Case Is > 0.0249
                VolFracSolidicWithinSlurrylayer = 0.997977 + -9.170426 * SwitchVar +
                    110.7006 * SwitchVar ^ 2 + -1177.645 * SwitchVar ^ 3 + 9030.08 * SwitchVar ^ 4 +
                    -41439.23 * SwitchVar ^ 5 +
                    100281.3 * SwitchVar ^ 6 + -98313.35 * SwitchVar ^ 7
                VolFracSolidicWithinSlurrylayer = Math.Min(VolFracSolidicWithinSlurrylayer, 0.81)
            Case Is > 0.0099
                VolFracSolidicWithinSlurrylayer = 0.997977 + -9.170426 * SwitchVar +
                    110.7006 * SwitchVar ^ 2 + -1177.645 * SwitchVar ^ 3 + 9030.08 * SwitchVar ^ 4 +
                    -41439.23 * SwitchVar ^ 5 + 100281.3 * SwitchVar ^ 6 + -98313.35 * SwitchVar ^ 7
                VolFracSolidicWithinSlurrylayer = Math.Min(VolFracSolidicWithinSlurrylayer, 0.91)
            Case Else
                VolFracSolidicWithinSlurrylayer = 0.997977 + -9.170426 * SwitchVar +
                    110.7006 * SwitchVar ^ 2 + -1177.645 * SwitchVar ^ 3 + 9030.08 * SwitchVar ^ 4 +
                    -41439.23 * SwitchVar ^ 5 + 100281.3 * SwitchVar ^ 6 + -98313.35 * SwitchVar ^ 7
        End Select

        VolFracSolidicWithinSlurrylayer = Math.Max(VolFracSolidicWithinSlurrylayer, 0.667)

        Return -VolFracSolidicWithinSlurrylayer
    End Function

    ''' <summary>
    ''' Impeller constant: 23 for hydrofoil classes and 15 for pitched-blade classes, each times the
    ''' cube root of ImpkNjsD over the turbulent power number. It is 0 when the power number is not
    ''' positive or the class is anything else.
    ''' </summary>
    Public Function CFMimpK(i As Integer, DI As Integer) As Double ' K per impeller type
        If ImpPo(i, DI) > 0 Then
            Select Case SolidsImpClassification(i, DI)
                Case "HYDROFOIL", "HF-DN", "HF-UP"
                    Return 23.0 * (ArrayImpInfoCalls.ImpkNjsD(i, DI) / ImpPoTurb(i, DI)) ^ 0.333
                Case "PBT", "PBT-DN", "PBT-UP"
                    Return 15.0 * (ArrayImpInfoCalls.ImpkNjsD(i, DI) / ImpPoTurb(i, DI)) ^ 0.333
                Case Else
                    Return 0.0
            End Select
        Else
            Return 0.0
        End If
    End Function

    ''' <summary>
    ''' Clearance factor (C/T floored at 0.1, divided by 0.25)^0.2; C/T 0.25 gives 1.
    ''' </summary>
    Public Function CFMfCT(i As Integer, DI As Integer) As Double
        Dim ct_E As Double = Math.Max(ImpClowT_NJS(i, DI), 0.1) / 0.25
        Return ct_E ^ 0.2
    End Function

    ''' <summary>
    ''' Chooses the D/T factor curve by impeller class; all other classes get 1.
    ''' </summary>
    Public Function CFMfDT(i As Integer, DI As Integer) As Double
        Select Case SolidsImpClassification(i, DI)
            Case "HYDROFOIL", "HF-DN", "HF-UP"
                Return CFMfDTHE3(i, DI)
            Case "PBT", "PBT-DN", "PBT-UP"
                Return CFMfDTP4(i, DI)
            Case Else
                Return 1.0
        End Select
    End Function

    ''' <summary>
    ''' D/T is clamped to 0.05..0.75, with a power law below 0.373 and a cubic from there on. D/T
    ''' 0.35 gives 1, and both pieces give about 0.884 at 0.373, so the curve is continuous.
    ''' </summary>
    Public Function CFMfDTHE3(i As Integer, DI As Integer) As Double
        Dim D_T As Double = ImpDTlowest_NJS(i, DI)
        D_T = Math.Max(0.05, D_T)
        D_T = Math.Min(0.75, D_T)
        If D_T < 0.373 Then
            Return (D_T / 0.35) ^ -1.93
        Else
            Return 2.44 - 3.25 * D_T - 7.2 * D_T ^ 2 + 12.68 * D_T ^ 3
        End If

    End Function

    ''' <summary>
    ''' Same clamping, with three pieces switching at 0.369 and 0.556. D/T 0.35 gives 1, and the
    ''' pieces meet at about 0.889 and 1.056.
    ''' </summary>
    Public Function CFMfDTP4(i As Integer, DI As Integer) As Double
        Dim D_T As Double = ImpDTlowest_NJS(i, DI)
        D_T = Math.Max(0.05, D_T)
        D_T = Math.Min(0.75, D_T)
        If D_T < 0.369 Then
            Return (D_T / 0.35) ^ -2.23
        ElseIf D_T < 0.556 Then
            Return 7.77 - 37.16 * D_T + 60.15 * D_T ^ 2 - 27.04 * D_T ^ 3
        Else
            Return -3.374 + 7.967 * D_T
        End If
    End Function

    ''' <summary>
    ''' Njs for down-pumping axial impellers from a power law in power number, diameter, drho/rho,
    ''' particle size, solids volume percent and clearance over diameter. A rectangular vessel
    ''' qualifies only when length and width lie within 5% of each other (2.0 by 2.05 passes, 2.0 by
    ''' 2.2 does not). It then uses the square root of its area as diameter and the rectangular
    ''' correction factor.
    ''' </summary>
    Public Function GMBNjs(i As Integer, DI As Integer) As Double
        Dim GMB_D As Double = VesselEffectiveDiameter_NJS(DI)
        Dim GMBDuit As Object = 1.0

        If VesselStyleAD(DI) = "Rectangular" Then
            If (VesselWidth(DI) <= 0) Or (VesselLength(DI) <= 0) Then
                Return 0.0
            End If
            If (VesselWidth(DI) < (0.95 * VesselLength(DI))) Or (VesselLength(DI) < (0.95 * VesselWidth(DI))) Then
                Return 0.0
            End If
            GMB_D = (VesselWidth(DI) * VesselLength(DI)) ^ 0.5
            GMBDuit = NjsRectangularDivNjsCylindrical(i, DI)
        End If

        If ImpPumpDir(i, DI) <> "Down" Then
            ' impeller does not pump solids over (axial pattern).
            Return 0.0
        End If

        If SolidsImpClassification(i, DI) = "VISCOUS" Or SolidsImpClassification(i, DI) = "COUNTER" Or SolidsImpClassification(i, DI) = "RADIAL" Then
            Return 0.0
        End If

        Dim KFactor As Double
        Dim VolumePct As Double
        Dim DeltaRhoOverRho As Double
        Dim ParticleDiameter As Double
        Dim PoFactor As Double
        Dim ImpDiameter As Double
        Dim CilinderCT As Double
        Dim SolidsWeightFrac As Double
        Dim SolidsDensity As Double
        Dim LiquidDensity As Double

        Select Case VesselStyleAD(DI)
            Case "Cylindrical"
                ' Clearance over diameter is C/T, floored at 0.05, divided by D/T; C/T 0.25 with
                ' D/T 0.35 gives about 0.714.
                CilinderCT = Math.Max(0.05, ImpClowT_NJS(i, DI)) / ImpDTlowest_NJS(i, DI)
            Case "Rectangular"
                CilinderCT = Math.Max(0.05, ImpLowestClearance(i, DI) / GMB_D) / (ImpD(i, DI) / GMB_D)
            Case "Cylindrical - Horizontal"
                Return 0.0
            Case Else
                CilinderCT = Math.Max(0.05, ImpClowT_NJS(i, DI)) / ImpDTlowest_NJS(i, DI)
        End Select

        ' The weight percent in AllData(127) is floored at 0.02 and turned into a fraction. It is
        ' then converted to volume percent with the solid density (652) and liquid density (76).
        SolidsWeightFrac = Math.Max(0.02, ConvertDbl(AllData(127, DI))) / 100.0
        SolidsDensity = ConvertDbl(AllData(652, DI))
        LiquidDensity = ConvertDbl(AllData(76, DI))

        VolumePct = 100.0 * ParticleVF(SolidsWeightFrac, SolidsDensity, LiquidDensity)
        KFactor = ArrayImpInfoCalls.ImpkNjsA(i, DI)
        ParticleDiameter = ParticleD(DI)
        DeltaRhoOverRho = Math.Abs(SolidsDeltaRhoOverRho(DI))
        ImpDiameter = ImpD(i, DI)
        ' The power-number term is Po^-1/3; flow reversal then raises the constant by 1.2.
        PoFactor = ImpPoTurb(i, DI) ^ -0.333

        If FlowReversal(i, DI) Then KFactor *= FlowReversalNjsFactor

        Return KFactor * PoFactor * ImpDiameter ^ -0.667 * (9.81 * DeltaRhoOverRho) ^ 0.5 _
               * ParticleDiameter ^ 0.167 * VolumePct ^ 0.154 * CilinderCT ^ 0.1 * GMBDuit
    End Function

    ''' <summary>
    ''' Zwietering-form Njs: S × nu^0.1 × dp^0.2 × (g·drho/rho)^0.45 × X^0.13 × D^-0.85, with X the
    ''' solids-to-liquid mass percent from SolidsX floored at 0.02. Viscous and counterflow
    ''' impellers return 0 directly; an S factor of 0 from invalid geometry or an unknown class also
    ''' makes the result 0.
    ''' </summary>
    Public Function ZWTNjs(i As Integer, DI As Integer) As Double
        '------------------------------------------------------------------------------------------------'
        'Njs according to Zwietering                                                                     '
        '------------------------------------------------------------------------------------------------'
        Dim S As Double
        Dim NU As Double
        Dim Xw As Double
        Dim Dp As Double
        Dim dRhoVerRho As Double
        Dim ImpDiameter As Double

        If SolidsImpClassification(i, DI) = "VISCOUS" Or SolidsImpClassification(i, DI) = "COUNTER" Then
            Return 0.0
        End If


        S = ZwieteringSfactor(i, DI)
        NU = KinematicViscosity(DI)
        Xw = Math.Max(0.02, SolidsX(DI))
        Dp = ParticleD(DI)
        dRhoVerRho = Math.Abs(SolidsDeltaRhoOverRho(DI))
        ImpDiameter = ImpD(i, DI)

        Return S * NU ^ 0.1 * Dp ^ 0.2 * (9.81 * dRhoVerRho) ^ 0.45 _
               * Xw ^ 0.13 * ImpDiameter ^ -0.85
    End Function

    ''' <summary>
    ''' S factor for near-square rectangular vessels, whose sides lie within 5% of each other. Only
    ''' down-pumping hydrofoils and pitched blades get a value, C0 × (D/T)^C1 × exp(C2 × C/T). The
    ''' pitched-blade constants depend on whether there are at least 3 effective baffles. Every
    ''' other case returns 0.
    ''' </summary>
    Public Function ZwieteringSfactorRectangularVessel(i As Integer, DI As Integer) As Double

        Dim D_TminH As Double
        Dim D_TplusH As Double
        Dim N_PuGas As Double
        Dim MaskNjs As String = ""
        Dim Snost As Double = 0.0

        If VesselStyleAD(DI) <> "Rectangular" Or (VesselWidth(DI) <= 0) Or (VesselLength(DI) <= 0) Then
            Return 0.0
        End If
        If (VesselWidth(DI) < (0.95 * VesselLength(DI))) Or (VesselLength(DI) < (0.95 * VesselWidth(DI))) Then
            Return 0.0
        End If
        Dim EquivalentDiameter As Double = (VesselWidth(DI) * VesselLength(DI)) ^ 0.5
        D_TminH = ImpLowestClearance(i, DI) / EquivalentDiameter
        D_TplusH = ImpD(i, DI) / EquivalentDiameter
        N_PuGas = CalcAll.ImpPoTurb(i, DI)
        If D_TminH * D_TplusH * N_PuGas <= 0 Then
            Return 0.0
        End If

        Dim Constante0 As Double
        Dim Constante1 As Double
        Dim Constante2 As Double

        MaskNjs = SolidsImpClassification(i, DI)
        Select Case MaskNjs
            Case "RADIAL", "COUNTER", "PBT-UP", "HF-UP"
                Snost = 0.0
            Case "HF-DN"
                Constante0 = 3.98
                Constante1 = -0.81
                Constante2 = 0.24
                Snost = Constante0 * D_TplusH ^ Constante1 * Math.Exp(Constante2 * D_TminH)
            Case "PBT-DN"
                If (EffectiveBafflesAD(DI) >= 3) Then
                    Constante0 = 2.17
                    Constante1 = -0.91
                    Constante2 = 0.88
                Else
                    Constante0 = 1.88
                    Constante1 = -1.1
                    Constante2 = 0.88
                End If
                Snost = Constante0 * D_TplusH ^ Constante1 * Math.Exp(Constante2 * D_TminH)
            Case Else
                Snost = 0.0
        End Select

        Return Snost
    End Function

    ''' <summary>
    ''' S factor from cylindrical correlations, scaled by the rectangular correction for rectangular
    ''' vessels. It is 0 for horizontal vessels or when C/T, D/T or the power number is not
    ''' positive. Radial and counterflow impellers use their own power laws with C/T floored at 0.1
    ''' and D/T capped at 0.6. Axial impellers start from a base value that changes form at D/T
    ''' 0.453 and is then adjusted per class.
    ''' </summary>
    Public Function ZwieteringSfactor(i As Integer, DI As Integer) As Double
        Dim D_TminH As Double
        Dim D_TplusH As Double
        Dim N_PuGas As Double
        Dim entryType As Double = 1.0
        Dim Mask As String = ""
        Dim ScoreNjs As Double = 0.0
        Dim ZwieterSfactorAux As Double = 0.0
        Dim BCexp As Double = 0.0

        D_TminH = ImpClowT_NJS(i, DI)
        D_TplusH = ImpDTlowest_NJS(i, DI)
        N_PuGas = CalcAll.ImpPoTurb(i, DI)

        If D_TminH * D_TplusH * N_PuGas <= 0 Then Return 0.0

        Select Case VesselStyleAD(DI)
            Case "Rectangular"
                entryType = NjsRectangularDivNjsCylindrical(i, DI)
            Case "Cylindrical - Horizontal"
                Return 0.0
        End Select


        Mask = SolidsImpClassification(i, DI)
        If Mask = "RADIAL" Or Mask = "COUNTER" Then
            If Mask = "RADIAL" Then
                Return 4.15 * (Math.Max(0.1, D_TminH) ^ 0.31) * (Math.Min(0.6, D_TplusH) ^ -1.37) * N_PuGas ^ -0.333
            Else
                ' counterflow
                Return 4.46 * (Math.Max(0.1, D_TminH) ^ 0.31) * (Math.Min(0.6, D_TplusH) ^ -1.37) * N_PuGas ^ -0.333
            End If
        Else
            ' The base S uses C/T floored at 0.17 and D/T capped at 0.6.
            If D_TplusH > 0.453 Then
                ScoreNjs = 24.9 * (Math.Max(0.17, D_TminH) ^ 0.25) * (Math.Min(0.6, D_TplusH) ^ 1.83) * N_PuGas ^ -0.333
            Else
                ScoreNjs = 3.03 * (Math.Max(0.17, D_TminH) ^ 0.25) * (Math.Min(0.6, D_TplusH) ^ -0.83) * N_PuGas ^ -0.333
            End If

            ' Down-pumping classes scale the base: 0.96 for hydrofoils and 1.02 for pitched
            ' blades. Up-pumping classes take the larger of a bottom-shape-specific correlation
            ' and the base, so they never fall below it. Unknown classes give 0.
            Select Case Mask
                Case "HF-DN" ' down pumping hydrofoil
                    ZwieterSfactorAux = 0.96 * ScoreNjs
                Case "HF-UP"
                    If SolidsBottomClassification(DI) = "Flat" Then
                        BCexp = 0.106 * D_TplusH ^ -1.25
                        ZwieterSfactorAux = Math.Max((2.05 * D_TplusH ^ -2.82 * D_TminH ^ BCexp * (N_PuGas / 0.28) ^ -0.333), ScoreNjs)
                    Else
                        ZwieterSfactorAux = Math.Max((2.21 * D_TplusH ^ -1.32 * Math.Exp((4.47 - 5.71 * D_TplusH) * D_TminH) * (N_PuGas / 0.28) ^ -0.333), ScoreNjs)
                    End If
                Case "PBT-DN"
                    ZwieterSfactorAux = 1.02 * ScoreNjs
                Case "PBT-UP"
                    If SolidsBottomClassification(DI) = "Flat" Then
                        ZwieterSfactorAux = Math.Max((2.55 * D_TminH ^ 0.308 * D_TplusH ^ -1.66 * (N_PuGas / 1.3) ^ -0.333), ScoreNjs)
                    Else
                        ZwieterSfactorAux = Math.Max((2.47 * D_TminH ^ 0.357 * D_TplusH ^ -1.63 * (N_PuGas / 1.3) ^ -0.333), ScoreNjs)
                    End If
                Case Else
                    ZwieterSfactorAux = 0.0
            End Select


            ' Flow reversal multiplies S by 1.2 before the rectangular factor is applied.
            If FlowReversal(i, DI) Then ZwieterSfactorAux *= FlowReversalNjsFactor

            Return ZwieterSfactorAux * entryType
        End If
    End Function

    ''' <summary>
    ''' Ratio of the up-pumping S factor to the base S for axial impellers; CFMNjs uses it to turn a
    ''' result into its up-pumping value. It returns 1 for invalid geometry or non-axial classes.
    ''' Because the up correlation is taken at least equal to the base, the ratio is never below 1.
    ''' </summary>
    Public Function ZwieteringSfactorUpDivDown(i As Integer, DI As Integer) As Double
        ' S-factor Pumping UP divided by S-factor Pumping DOWN

        Dim D_TminH As Double
        Dim D_TplusH As Double
        Dim N_PuGas As Double
        Dim Mask As String = ""
        Dim Snost As Double = 0.0
        Dim SnostTv As Double = 0.0
        Dim BCexp As Double = 0.0

        D_TminH = ImpClowT_NJS(i, DI)
        D_TplusH = ImpDTlowest_NJS(i, DI)
        ' The power number here comes from ImpPo, while ZwieteringSfactor uses ImpPoTurb.
        N_PuGas = CalcAll.ImpPo(i, DI)
        If D_TminH * D_TplusH * N_PuGas <= 0 Then Return 1

        Mask = SolidsImpClassification(i, DI)
        If Mask = "RADIAL" Or Mask = "COUNTER" Or Mask = "VISCOUS" Then Return 1


        If D_TplusH > 0.453 Then
            Snost = 24.9 * (Math.Max(0.17, D_TminH) ^ 0.25) * (Math.Min(0.6, D_TplusH) ^ 1.83) * N_PuGas ^ -0.333
        Else
            Snost = 3.03 * (Math.Max(0.17, D_TminH) ^ 0.25) * (Math.Min(0.6, D_TplusH) ^ -0.83) * N_PuGas ^ -0.333
        End If

        Select Case Mask
            Case "HF-UP", "HF-DN"
                If SolidsBottomClassification(DI) = "Flat" Then
                    BCexp = 0.106 * D_TplusH ^ -1.25
                    SnostTv = Math.Max((2.05 * D_TplusH ^ -2.82 * D_TminH ^ BCexp * (N_PuGas / 0.28) ^ -0.333), Snost)
                Else
                    SnostTv = Math.Max((2.21 * D_TplusH ^ -1.32 * Math.Exp((4.47 - 5.71 * D_TplusH) * D_TminH) * (N_PuGas / 0.28) ^ -0.333), Snost)
                End If
                SnostTv = SnostTv / Snost
            Case "PBT-UP", "PBT-DN"
                If SolidsBottomClassification(DI) = "Flat" Then
                    SnostTv = Math.Max((2.55 * D_TminH ^ 0.308 * D_TplusH ^ -1.66 * (N_PuGas / 1.28) ^ -0.333), Snost)
                Else
                    SnostTv = Math.Max((2.47 * D_TminH ^ 0.357 * D_TplusH ^ -1.63 * (N_PuGas / 1.28) ^ -0.333), Snost)
                End If
                SnostTv = SnostTv / Snost
            Case Else
                SnostTv = 1.0
        End Select

        Return SnostTv
    End Function

    ''' <summary>
    ''' Critical clearance over diameter beyond which the flow reverses. The selector is the
    ''' impeller's ImpkNjsA value, forced to 0 for up-pumping. A selector of 0 uses a linear rule on
    ''' D/T, split into flat and other bottoms; values below 1.4 and from 1.4 up use two exponential
    ''' forms. For example, a flat bottom with D/T 0.5 gives (0.2 - 2·0.07)/0.5 = 0.12.
    ''' </summary>
    Public Function CriticalCD(i As Integer, DI As Integer)
        'Formula, Based on Bohnet data
        Dim imp_DT As Double = ImpDTlowest_NJS(i, DI)
        ' A non-positive D/T returns 0 so the divisions below never divide by it.
        If imp_DT <= 0 Then Return 0
        Dim ImpDirRotation As Double = ArrayImpInfoCalls.ImpkNjsA(i, DI)
        If ImpPumpDir(i, DI) = "Up" Then ImpDirRotation = 0
        Dim Kwaarde As Double
        Select Case ImpDirRotation

            Case 0
                If BottomStyle(DI) = "Flat" Then
                    If imp_DT < 0.43 Then
                        Kwaarde = 0.2
                    Else
                        Kwaarde = 0.2 - 2.0 * (imp_DT - 0.43)
                    End If
                Else
                    ' non-flat bottoms (ellipse, spherical, conical)

                    If imp_DT < 0.4 Then
                        Kwaarde = 0.2
                    Else
                        Kwaarde = 0.3 - 2.0 * (imp_DT - 0.4)
                    End If

                End If
                Kwaarde /= imp_DT

            Case Is < 1.4
                Dim CPa = 1.21
                Dim CPb = 0.1297
                Dim CPc = 2.978
                Kwaarde = (CPa - CPb * Math.Exp(CPc * imp_DT)) / imp_DT
            Case Else
                Dim CPa = 0.604
                Dim CPb = 0.01179
                Dim CPc = 6.589
                Kwaarde = (CPa - CPb * Math.Exp(CPc * imp_DT)) / imp_DT
        End Select

        Return Kwaarde

    End Function

    ''' <summary>
    ''' Cloud height as a fraction of liquid level for one down-pumping impeller. Rectangular
    ''' vessels try the table in the next function first and fall back to the cylindrical
    ''' correlation when that table gives 0, which happens for N/Njs below 0.5.
    ''' </summary>
    Public Function CloudHeightDivZSingleDownPumpingImpeller(i As Integer, DI As Integer) As Double
        If RectangularVessel(DI) Then
            CloudHeightDivZSingleDownPumpingImpeller = CloudHeightDivZSingleDownPumpingImpellerRectangularVessel(DI)
            If CloudHeightDivZSingleDownPumpingImpeller > 0 Then Return CloudHeightDivZSingleDownPumpingImpeller
        End If

        Dim UnboundedCloudHeightZ As Double
        Dim MinimumCloudHeightZ As Double
        Dim PreferredCloudHeightZ As Double
        Dim ImpClearance As Double
        Dim CPa As Double

        ImpClearance = ImpFirstClearance(i, DI) / VesselEffectiveDiameter_NJS(DI)
        CPa = (Math.Max(0.1, ImpClearance) / 0.25) ^ 0.2
        ' The minimum and preferred curves depend on N/Njs, with a clearance term equal to 1 at
        ' C/T 0.25. The result is interpolated on D/T between 0.2 and 0.5 and scaled by diameter
        ' over level. For example, C/T 0.25, N/Njs 1 and D/T 0.35 give curves of 0.650 and 0.850,
        ' hence 0.75, and 0.75 again when diameter equals level.
        MinimumCloudHeightZ = 1 - 17.3 * Math.Exp(-3.9 * CPa * SuspNNjs(DI))
        PreferredCloudHeightZ = 1 - 33.2 * Math.Exp(-5.4 * CPa * SuspNNjs(DI))
        Dim DT = Math.Min(0.7, Math.Max(0.05, ImpD(i, DI) / VesselEffectiveDiameter_NJS(DI)))
        UnboundedCloudHeightZ = (MinimumCloudHeightZ + ((DT - 0.2) * (PreferredCloudHeightZ -
            MinimumCloudHeightZ) / 0.3)) * VesselEffectiveDiameter_NJS(DI) / LevelOperating(DI)
        ' The value is capped at 1 but has no lower bound, so a low N/Njs can give a negative
        ' value.
        UnboundedCloudHeightZ = Math.Min(1.0, UnboundedCloudHeightZ)

        Return UnboundedCloudHeightZ
    End Function

    ''' <summary>
    ''' Table of cloud height over level against N/Njs for rectangular vessels: 0 below 0.5, linear
    ''' between points, and 1 from 1.2 on. The last segment heads towards 1.0 at 1.3 but is cut off
    ''' at 1.2, where it has reached about 0.987.
    ''' </summary>
    Public Function CloudHeightDivZSingleDownPumpingImpellerRectangularVessel(DI As Integer) As Double
        Dim NNjs As Double = SuspNNjs(DI)
        Dim CloudHeightDivZSingle As Double = 0.0
        Select Case NNjs
            Case Is < 0.5
                CloudHeightDivZSingle = 0.0
            Case Is < 0.55
                CloudHeightDivZSingle = InterpolateLinear(NNjs, 0.5, 0.71, 0.55, 0.719)
            Case Is < 0.6
                CloudHeightDivZSingle = InterpolateLinear(NNjs, 0.55, 0.719, 0.6, 0.744)
            Case Is < 0.65
                CloudHeightDivZSingle = InterpolateLinear(NNjs, 0.6, 0.744, 0.65, 0.759)
            Case Is < 0.7
                CloudHeightDivZSingle = InterpolateLinear(NNjs, 0.65, 0.759, 0.7, 0.843)
            Case Is < 0.75
                CloudHeightDivZSingle = InterpolateLinear(NNjs, 0.7, 0.843, 0.75, 0.86)
            Case Is < 0.8
                CloudHeightDivZSingle = InterpolateLinear(NNjs, 0.75, 0.86, 0.8, 0.87)
            Case Is < 0.85
                CloudHeightDivZSingle = InterpolateLinear(NNjs, 0.8, 0.87, 0.85, 0.914)
            Case Is < 0.875
                CloudHeightDivZSingle = InterpolateLinear(NNjs, 0.85, 0.914, 0.875, 0.929)
            Case Is < 0.9
                CloudHeightDivZSingle = InterpolateLinear(NNjs, 0.875, 0.929, 0.9, 0.949)
            Case Is < FlowReversalNjsFactor
                CloudHeightDivZSingle = InterpolateLinear(NNjs, 0.9, 0.949, 1.3, 1.0)
            Case Else
                CloudHeightDivZSingle = 1.0
        End Select
        Return CloudHeightDivZSingle
    End Function

    ''' <summary>
    ''' Writes the cloud height percentage to AllData(601) and copies it to slots 1343, 549 and 610.
    ''' It counts impellers stacked up from the bottom in the internal component list. With none
    ''' counted the result is blank; with one it is the single-impeller correlation. With more it is
    ''' the largest of that correlation, the first clearance, the top of the last counted impeller
    ''' and the settled-bed height, each divided by the level and capped at 1.
    ''' </summary>
    Public Sub CalcCloudHeight(ByVal MainSolImp As Integer, ByVal DI As Integer)

        Dim J As Integer
        Dim Ncroppels As Integer = 0
        Dim LastClearance As Double = 0
        Dim LastHeight As Double = 0
        Dim WorstCloudHeightZ As Double
        Dim VesselDiameter As Double = VesselEffectiveDiameter_NJS(DI)
        Dim TotalLevel As Double = LevelOperating(DI)
        Dim ImpByCl As Double
        Dim NNjs As Double = SuspNNjs(DI)

        ' Packing fraction used for the bed height: 2/3 up to N/Njs 0.7, then linear to 0.5 at 1.0
        ' and to 0.45 at 1.1, constant beyond. For example, 0.85 gives about 0.583.
        If NNjs > 1.1 Then
            ImpByCl = 0.45
        ElseIf NNjs > 1.0 Then
            ImpByCl = InterpolateLinear(SuspNNjs(DI), 1.0, 0.5, 1.1, 0.45)
        ElseIf NNjs > 0.7 Then
            ImpByCl = InterpolateLinear(SuspNNjs(DI), 0.7, 2 / 3, 1.0, 0.5)
        Else
            ImpByCl = 2 / 3
        End If

        ' Only entries whose first column is 1 take part, and only while each lies no more than
        ' one effective diameter above the last counted clearance and below the level. The first
        ' entry that breaks this ends the scan. Entries whose column 3 value is under 0.199
        ' diameters are passed over without ending it.
        For J = 0 To IntCompEntries
            If CInt(IntCompList(0, J)) = 1 Then
                If IntCompList(5, J) <= (LastClearance + VesselDiameter) And IntCompList(5, J) < TotalLevel Then
                    If IntCompList(3, J) >= (0.199 * VesselDiameter) Then
                        LastClearance = IntCompList(5, J)
                        LastHeight = IntCompList(3, J)
                        Ncroppels += 1
                    End If
                Else
                    Exit For
                End If
            End If
        Next J

        Select Case Ncroppels
            Case 0
                AllData(601, DI) = ""
            Case 1
                AllData(601, DI) = CInt(100 * CloudHeightDivZSingleDownPumpingImpeller(MainSolImp, DI))
            Case Else
                WorstCloudHeightZ = (CloudHeightDivZSingleDownPumpingImpeller(MainSolImp, DI))
                WorstCloudHeightZ = Math.Max(WorstCloudHeightZ, ImpFirstClearance(MainSolImp, DI) / TotalLevel)
                WorstCloudHeightZ = Math.Max(WorstCloudHeightZ, (LastHeight + LastClearance) / TotalLevel)
                WorstCloudHeightZ = Math.Max(WorstCloudHeightZ, SolidsBedHeightInMeter(ImpByCl, DI) / TotalLevel)
                WorstCloudHeightZ = Math.Min(WorstCloudHeightZ, 1.0)
                AllData(601, DI) = CInt(100 * WorstCloudHeightZ)
        End Select

        AllData(1343, DI) = AllData(601, DI)
        AllData(549, DI) = AllData(601, DI)
        AllData(610, DI) = AllData(601, DI)

    End Sub

    Function ParticleWF(VFrac As Double, RhoS As Double, RhoL As Double) As Double
        '   Calculates the weight fraction from the volume fraction
        ParticleWF = 0.0
        ' Inverse of ParticleVF, returning 0 unless all three inputs are positive. For example, a
        ' volume fraction of 0.0862 with densities 2650 and 1000 gives about 0.2.
        If (VFrac > 1.0E-20) And (RhoS > 1.0E-20) And (RhoL > 1.0E-20) Then
            ParticleWF = (RhoS / RhoL) / ((1 / VFrac) - (1 - (RhoS / RhoL)))
        End If
    End Function

    Function ParticleVF(WeightFrac As Double, RhoS As Double, RhoL As Double) As Double
        '   Calculates the volume fraction from the weight fraction
        ParticleVF = 0.0
        ' For example, a weight fraction of 0.2 with densities 2650 and 1000 gives 0.2/(2.65·0.8 +
        ' 0.2) = 0.0862.
        If (WeightFrac > 1.0E-20) And (RhoS > 1.0E-20) And (RhoL > 1.0E-20) Then
            ParticleVF = WeightFrac / ((RhoS / RhoL * (1 - WeightFrac)) + WeightFrac)
        End If
    End Function

    ''' <summary>
    ''' Free settling velocity in m/s, negative for solids lighter than the liquid. The diameter
    ''' comes from AllData(122) in Specify mode and from AllData(96) otherwise, multiplied by 1000
    ''' in both cases. The result is 0 when the diameter is not positive or the density and
    ''' viscosity entries are not numeric.
    ''' </summary>
    Function ParticleFSV(DI As Integer) As Double
        Dim Dp As Double
        Dim RhoST, RhoSL, eta As Double
        If AllData(121, DI) = "Specify" Then Dp = ConvertDbl(AllData(122, DI)) * 1000 Else Dp = ConvertDbl(AllData(96, DI)) * 1000
        If Dp > 0 And
        IsNumeric(AllData(652, DI)) And IsNumeric(AllData(76, DI)) And IsNumeric(AllData(78, DI)) Then
            ' convert S.I. to "old" units
            RhoST = SolidDensity(DI) / 1000
            RhoSL = Density(0, DI) / 1000
            eta = EffectiveViscosity(DI) * 1000
        Else
            Return 0.0
        End If
        ' The 1e-20 floors keep the denominator from reaching 0 when the densities are equal and
        ' the viscosity is zero.
        ParticleFSV = 29.26 * Dp * Dp * Math.Abs(RhoST - RhoSL)
        ParticleFSV /= Math.Max(1.0E-20, ((Dp ^ 1.38) * (RhoSL ^ 0.46) * (Math.Max(1.0E-20, Math.Abs(RhoST - RhoSL)) ^ 0.46) + (0.2426 * eta)))
        ' The correlation works in ft/min; multiplying by 0.3048/60 converts the result to m/s.
        ParticleFSV = ParticleFSV * 0.3048 / 60.0

        If RhoST < RhoSL Then ParticleFSV = -ParticleFSV
    End Function

    ''' <summary>
    ''' Hindered settling velocity: the free velocity times (1 - volume fraction)^n, where n is 4.65
    ''' for Re up to 0.65, 4.49·Re^-0.0819 up to 3000 and 2.33 above. For example, n 4.65 at 10%
    ''' volume gives 0.9^4.65, about 0.613 of the free velocity.
    ''' </summary>
    Function ParticleHSV(DI As Integer) As Double
        '   Hindered settling velocity

        Dim SyvivelFreeVinHindered As Double
        Dim I As Integer
        Dim Re As Double
        Dim SyvivelFTcd As Double
        Dim Dp As Double
        Dim RhoST, RhoSL, eta, VFracStuks As Double
        ' A stored free velocity in AllData(125) is preferred over recomputing it.
        If IsNumeric(AllData(125, DI)) Then SyvivelFreeVinHindered = ConvertDbl(AllData(125, DI)) Else _
            SyvivelFreeVinHindered = ParticleFSV(DI)

        ' A non-positive free velocity returns 0, so the sign flip further down is reached only
        ' with a positive velocity.
        If SyvivelFreeVinHindered <= 0 Then Return 0.0

        If IsNumeric(AllData(122, DI)) Then Dp = ConvertDbl(AllData(122, DI)) * 1000 Else Dp = 0

        If IsNumeric(AllData(652, DI)) And IsNumeric(AllData(76, DI)) And
        IsNumeric(AllData(78, DI)) And IsNumeric(AllData(128, DI)) Then
            RhoST = ConvertDbl(AllData(652, DI)) / 1000 'rhoST
            RhoSL = ConvertDbl(AllData(76, DI)) / 1000 'rhoS
            eta = EffectiveViscosity(DI)
            VFracStuks = ConvertDbl(AllData(128, DI)) / 100
        Else
            Return SyvivelFreeVinHindered
        End If

        ' A zero volume fraction means no hindrance, so the free velocity is returned unchanged.
        If VFracStuks <= 0 Then Return SyvivelFreeVinHindered

        ' When no diameter is stored, it is solved from the free-settling correlation by 30
        ' fixed-point steps starting at 1. The result is then written to AllData(122) in metres
        ' and shown on the form.
        If Dp <= 0 Then
            ' determine particle diameter iteratively from the settling velocity
            Dp = 1.0
            For I = 1 To 30
                Dp = SyvivelFreeVinHindered * 60 / 0.3048 * (Dp ^ 1.38 * RhoSL ^ 0.46 * Math.Abs(RhoST - RhoSL) ^ 0.46 + (0.2426 * eta * 1000))
                Dp = Dp / (29.26 * Math.Abs(RhoST - RhoSL))
                Dp = Dp ^ 0.5
            Next I
            AllData(122, DI) = Dp / 1000
            AppMain.CB051particledia.Text = DecSepUI(ParticleSizeString(ParticleD(DsgnActive)))
        End If

        ' The Reynolds number from liquid density, diameter and free velocity selects the
        ' hindrance exponent below.
        Re = RhoSL * Dp * SyvivelFreeVinHindered / eta

        Select Case Re
            Case Is <= 0.65
                SyvivelFTcd = 4.65
            Case Is <= 3000
                SyvivelFTcd = 4.49 * Re ^ -0.0819
            Case Else
                SyvivelFTcd = 2.33
        End Select

        If RhoST < RhoSL Then SyvivelFreeVinHindered = -SyvivelFreeVinHindered

        Return SyvivelFreeVinHindered * (1.0 - VFracStuks) ^ SyvivelFTcd
    End Function

    ''' <summary>
    ''' AllData(1609) chooses the method: "CD" interpolates characteristic sizes, "SA" uses the
    ''' sieve table, and anything else uses the weighted size ranges.
    ''' </summary>
    Function ParticleSizeDistD(DI As Integer) As Double
        Dim Dpart As Double = 0
        Select Case AllData(1609, DI).Trim()
            Case "CD"
                'Interpolation of specified characteristic size (D50, D40, D30, etc.), decimal meters
                Dpart = ParticleDfromCharacteristicSize(DI)
            Case "SA"
                'D50 interpolated from sieve analysis over sieves that bracket the 50% passing. Decimal meters
                Dpart = ParticleDfromSieveAnalysis(DI)
            Case Else
                'Using arithmetic average, decimal meters.
                Dpart = ParticleDfromSizeRange(DI)
        End Select
        Return Dpart
    End Function

    ''' <summary>
    ''' D50 from up to ten sieves, with sizes in slots 1589-1598 and percent passing in 1599-1608. A
    ''' sieve within 0.01 of 50% is returned directly. Otherwise the first adjacent pair that
    ''' straddles 50% is interpolated logarithmically, and 0 is returned when no pair brackets 50%.
    ''' </summary>
    Function ParticleDfromSieveAnalysis(DI As Integer) As Double
        Dim ReturnValue As Double = 0
        Dim I As Integer
        Dim PctPassedLower As Double = 0
        Dim PctPassedUpper As Double = 0
        Dim CharSizeLower As Double = 0
        Dim CharSizeUpper As Double = 0

        ' 50% passing exactly on an even size within the specified particle size range
        For I = 0 To 9
            If ConvertDbl(AllData(1589 + I, DI)) > 0 And ConvertDbl(AllData(1599 + I, DI)) > 49.99 And ConvertDbl(AllData(1599 + I, DI)) < 50.01 Then
                Return ConvertDbl(AllData(1589 + I, DI))
            End If
        Next I

        For I = 0 To 8
            If ConvertDbl(AllData(1589 + I, DI)) > 0 And ConvertDbl(AllData(1589 + I + 1, DI)) > 0 Then
                'Are 50% passing between two sieves
                If ((ConvertDbl(AllData(1599 + I, DI)) > 50) And (ConvertDbl(AllData(1599 + I + 1, DI)) < 50)) Or
                                ((ConvertDbl(AllData(1599 + I, DI)) < 50) And (ConvertDbl(AllData(1599 + I + 1, DI)) > 50)) Then
                    PctPassedLower = ConvertDbl(AllData(1599 + I, DI))
                    CharSizeLower = ConvertDbl(AllData(1589 + I, DI))
                    PctPassedUpper = ConvertDbl(AllData(1599 + I + 1, DI))
                    CharSizeUpper = ConvertDbl(AllData(1589 + I + 1, DI))
                    Exit For
                End If
            End If
        Next I

        If CharSizeLower > 0 And CharSizeUpper > 0 Then
            ReturnValue = InterpolateLogarithmic(50, PctPassedLower, CharSizeLower, PctPassedUpper, CharSizeUpper)
        End If
        Return ReturnValue
    End Function

    ''' <summary>
    ''' D50 from characteristic sizes. A checked, positive D50 is returned as is. Otherwise the
    ''' nearest checked size below 50 (D40 first, down to D10) and the nearest above (D60 first, up
    ''' to D90) are interpolated logarithmically at 50. If either side is missing, the result is 0.
    ''' </summary>
    Function ParticleDfromCharacteristicSize(DI As Integer) As Double

        Dim D50 As Double = 0
        Dim PctPassedLower As Double = 0
        Dim PctPassedUpper As Double = 0
        Dim CharSizeLowerSize As Double = 0
        Dim CharSizeUpperSize As Double = 0

        'Particle size based on interpolation of specified characteristic size

        If AllDataFunctionCalls.CkD50AD(DI) And AllDataFunctionCalls.DiameterD50AD(DI) > 0 Then
            Return AllDataFunctionCalls.DiameterD50AD(DI)
        End If

        If AllDataFunctionCalls.CkD40AD(DI) And AllDataFunctionCalls.DiameterD40AD(DI) > 0 Then
            PctPassedLower = 40 : CharSizeLowerSize = AllDataFunctionCalls.DiameterD40AD(DI)
        ElseIf AllDataFunctionCalls.CkD30AD(DI) And AllDataFunctionCalls.DiameterD30AD(DI) > 0 Then
            PctPassedLower = 30 : CharSizeLowerSize = AllDataFunctionCalls.DiameterD30AD(DI)
        ElseIf AllDataFunctionCalls.CkD20AD(DI) And AllDataFunctionCalls.DiameterD20AD(DI) > 0 Then
            PctPassedLower = 20 : CharSizeLowerSize = AllDataFunctionCalls.DiameterD20AD(DI)
        ElseIf AllDataFunctionCalls.CkD10AD(DI) And AllDataFunctionCalls.DiameterD10AD(DI) > 0 Then
            PctPassedLower = 10 : CharSizeLowerSize = AllDataFunctionCalls.DiameterD10AD(DI)
        End If

        If AllDataFunctionCalls.CkD60AD(DI) And AllDataFunctionCalls.DiameterD60AD(DI) > 0 Then
            PctPassedUpper = 60 : CharSizeUpperSize = AllDataFunctionCalls.DiameterD60AD(DI)
        ElseIf AllDataFunctionCalls.CkD70AD(DI) And AllDataFunctionCalls.DiameterD70AD(DI) > 0 Then
            PctPassedUpper = 70 : CharSizeUpperSize = AllDataFunctionCalls.DiameterD70AD(DI)
        ElseIf AllDataFunctionCalls.CkD80AD(DI) And AllDataFunctionCalls.DiameterD80AD(DI) > 0 Then
            PctPassedUpper = 80 : CharSizeUpperSize = AllDataFunctionCalls.DiameterD80AD(DI)
        ElseIf AllDataFunctionCalls.CkD90AD(DI) And AllDataFunctionCalls.DiameterD90AD(DI) > 0 Then
            PctPassedUpper = 90 : CharSizeUpperSize = AllDataFunctionCalls.DiameterD90AD(DI)
        End If

        If CharSizeLowerSize > 0 And CharSizeUpperSize > 0 Then
            D50 = InterpolateLogarithmic(50, PctPassedLower, CharSizeLowerSize, PctPassedUpper, CharSizeUpperSize)
        End If

        Return D50
    End Function

    ''' <summary>
    ''' Weighted mean of range midpoints. Range J runs from AllData(J) to AllData(J+1) with its
    ''' weight in AllData(J+11), for J from 97 to 106, and a non-positive first bound is first
    ''' forced to 0. Ranges whose upper bound is not above the lower one, or whose weight is not
    ''' positive, are skipped.
    ''' </summary>
    Function ParticleDfromSizeRange(DI As Integer) As Double

        Dim J As Integer
        Dim WL As Integer
        Dim DL As Double
        Dim DU As Double
        Dim Dth As Double
        Dim Wsom As Double = 0
        Dim DxQsom As Double = 0

        ParticleDfromSizeRange = 0

        ' Weighted arithmetic mean of sizes, decimal meters

        If ConvertDbl(AllData(97, DI)) <= 0 Then AllData(97, DI) = 0

        ' For example, 0.1-0.2 with weight 30 and 0.2-0.4 with weight 70 give (30·0.15 +
        ' 70·0.3)/100 = 0.255.
        For J = 97 To 106
            WL = J + 11
            If IsNumeric(AllData(J, DI)) And IsNumeric(AllData(J + 1, DI)) And IsNumeric(AllData(WL, DI)) Then
                DL = Math.Max(ConvertDbl(AllData(J, DI)), 0)
                DU = Math.Max(ConvertDbl(AllData(J + 1, DI)), 0)
                Dth = CDbl(AllData(WL, DI))
                If DU > DL And Dth > 0 Then
                    Wsom += Dth
                    DxQsom += (Dth * (DL + DU)) / 2
                End If
            End If
        Next J

        If Wsom > 0 And DxQsom > 0 Then ParticleDfromSizeRange = DxQsom / Wsom Else ParticleDfromSizeRange = 0.0
        Return ParticleDfromSizeRange

    End Function

    ''' <summary>
    ''' Converts user text to a diameter string. Text containing MESH is looked up in a sieve table
    ''' in metres, estimated for other numbers as 0.02065·mesh^-1.073 (120 mesh gives about 1.21e-4
    ''' m), or matched as an inch fraction; non-metric units divide by 0.0254. Other text is scaled
    ''' from microns or mm when those options are checked, and otherwise returned as typed.
    ''' </summary>
    Function ParticleMeshToDtekst(Tekst As String) As String
        Dim InTekst As String = UCase(Tekst)
        Dim Dwaarde As Double
        If InStr(InTekst, "MESH") > 0 Then
            InTekst = InTekst.Replace("MESH", "")
            InTekst = Trim(InTekst)
            Dwaarde = 0

            Select Case InTekst
                Case "5"
                    Dwaarde = 0.004
                Case "6"
                    Dwaarde = 0.00335
                Case "7"
                    Dwaarde = 0.00282
                Case "8"
                    Dwaarde = 0.00238
                Case "9"
                    Dwaarde = 0.00219
                Case "10"
                    Dwaarde = 0.002
                Case "11"
                    Dwaarde = 0.00184
                Case "12"
                    Dwaarde = 0.00168
                Case "13"
                    Dwaarde = 0.001545
                Case "14"
                    Dwaarde = 0.00141
                Case "15"
                    Dwaarde = 0.0013
                Case "16"
                    Dwaarde = 0.00119
                Case "17"
                    Dwaarde = 0.001095
                Case "18"
                    Dwaarde = 0.001
                Case "19"
                    Dwaarde = 0.0009205
                Case "20"
                    Dwaarde = 0.000841
                Case "25"
                    Dwaarde = 0.000707
                Case "30"
                    Dwaarde = 0.000595
                Case "35"
                    Dwaarde = 0.0005
                Case "40"
                    Dwaarde = 0.00042
                Case "45"
                    Dwaarde = 0.000354
                Case "50"
                    Dwaarde = 0.000297
                Case "60"
                    Dwaarde = 0.00025
                Case "70"
                    Dwaarde = 0.00021
                Case "80"
                    Dwaarde = 0.000177
                Case "100"
                    Dwaarde = 0.000149
                Case "140"
                    Dwaarde = 0.000105
                Case "170"
                    Dwaarde = 0.000088
                Case "200"
                    Dwaarde = 0.000074
                Case "230"
                    Dwaarde = 0.000063
                Case "270"
                    Dwaarde = 0.000053
                Case "325"
                    Dwaarde = 0.000044
                Case "400"
                    Dwaarde = 0.000038
                Case "500"
                    Dwaarde = 0.000025
                Case "635"
                    Dwaarde = 0.00002
            End Select

            If Dwaarde > 0 Then
                'Particle size in corresponding mesh was found in the table
                If Not MetricUnits Then Dwaarde /= 0.0254
                Return Format(Dwaarde, "0.0##E+00")
            ElseIf IsNumeric(InTekst) Then
                'Mesh was a numeric value not corresponding exactly to the table
                'In the interval 1-2000 mesh size fits the following correlation very well: y = 0.0207x-1.073 for metric units
                Dwaarde = Val(InTekst)
                ' Numbers below 1 are treated as inches and converted to metres.
                If Dwaarde < 1 Then
                    Dwaarde = 0.0254 * Dwaarde
                Else
                    Dwaarde = 0.020649999999999998 * Dwaarde ^ -1.073
                End If
                If Not MetricUnits Then Dwaarde /= 0.0254
                Return Format(Dwaarde, "0.0##E+00")
            Else
                'Fractions of an inch such as 1/2, 1/4, 1/16, etc.
                If InStr(InTekst, "1/256") > 0 Then Dwaarde = 0.00009921875
                ' Later matches overwrite earlier ones; text with no listed fraction leaves the
                ' value at 0.
                If InStr(InTekst, "1/128") > 0 Then Dwaarde = 0.0001984375
                If InStr(InTekst, "1/64") > 0 Then Dwaarde = 0.000396875
                If InStr(InTekst, "1/32") > 0 Then Dwaarde = 0.00079375
                If InStr(InTekst, "1/16") > 0 Then Dwaarde = 0.0015875
                If InStr(InTekst, "1/8") > 0 Then Dwaarde = 0.003175
                If InStr(InTekst, "1/4") > 0 Then Dwaarde = 0.00635
                ' "1/256" also contains "1/2", so this test excludes it to keep the 1/256 value.
                If InStr(InTekst, "1/2") > 0 AndAlso InStr(InTekst, "1/256") = 0 Then Dwaarde = 0.0127
                If Not MetricUnits Then Dwaarde /= 0.0254
                Return Format(Dwaarde, "0.0##E+00")
            End If
        Else
            'Particle size is specified in microns or mm
            If AppMain.TsParticleDmicron.Checked Then
                ' The Double result is stored back into the String parameter and returned as text.
                If MetricUnits Then Tekst = ConvertDbl(Tekst) * 0.000001 Else Tekst = ConvertDbl(Tekst) * 0.000001 / 0.0254
            ElseIf AppMain.TsParticleDmm.Checked Then
                If MetricUnits Then Tekst = ConvertDbl(Tekst) * 0.001 Else Tekst = ConvertDbl(Tekst) * 0.001 / 0.0254
            End If
            Return Tekst
        End If
    End Function

    ''' <summary>
    ''' Recomputes the particle diameter and stores it in AllData(96). In Size Distribution mode it
    ''' also copies it to AllData(122) and locks the diameter box. It then refreshes the
    ''' distribution fields and calls ParticleFSVDisplay and CheckParticleD, so the settling
    ''' velocities follow the new size.
    ''' </summary>
    Public Sub ParticleSizeDisplay()
        VisibilityParticleForm()

        Dim ParticleSize_decimal_m As Double
        Dim ParticleSizeText As String

        ParticleSize_decimal_m = ParticleSizeDistD(DsgnActive)
        AllData(96, DsgnActive) = ParticleSize_decimal_m

        ParticleSizeText = StringFromDouble(AllData(96, DsgnActive), 96)

        If AllData(121, DsgnActive) = "Size Distribution" Then
            AllData(122, DsgnActive) = ParticleSize_decimal_m
            AppMain.CB051particledia.Text = DecSepUI(ParticleSizeString(ParticleD(DsgnActive)))
            Call InterfaceGeneral.ObjectDisable(AppMain.CB051particledia, False, False)
        Else
            Call InterfaceGeneral.ObjectEnable(AppMain.CB051particledia, False, False)
        End If

        If MetricUnits Then
            AppMain.WDlabel.Text = ParticleSizeText
        Else
            AppMain.WDlabel.Text = ParticleSizeText
        End If

        Call FillAllDataDesignPretty(DsgnActive, AppMain.TsCommaGUI.Checked)

        AppMain.CbD10Value.Text = AllData(1579, 1)
        AppMain.CbD20Value.Text = AllData(1580, 1)
        AppMain.CbD30Value.Text = AllData(1581, 1)
        AppMain.CbD40Value.Text = AllData(1582, 1)
        AppMain.CbD50Value.Text = AllData(1583, 1)
        AppMain.CbD60Value.Text = AllData(1584, 1)
        AppMain.CbD70Value.Text = AllData(1585, 1)
        AppMain.CbD80Value.Text = AllData(1586, 1)
        AppMain.CbD90Value.Text = AllData(1587, 1)

        AppMain.CbSieveD1.Text = AllData(1589, 1)
        AppMain.CbSieveD2.Text = AllData(1590, 1)
        AppMain.CbSieveD3.Text = AllData(1591, 1)
        AppMain.CbSieveD4.Text = AllData(1592, 1)
        AppMain.CbSieveD5.Text = AllData(1593, 1)
        AppMain.CbSieveD6.Text = AllData(1594, 1)
        AppMain.CbSieveD7.Text = AllData(1595, 1)
        AppMain.CbSieveD8.Text = AllData(1596, 1)
        AppMain.CbSieveD9.Text = AllData(1597, 1)
        AppMain.CbSieveD10.Text = AllData(1598, 1)

        AppMain.TbSievePctPassed1.Text = AllData(1599, 1)
        AppMain.TbSievePctPassed2.Text = AllData(1600, 1)
        AppMain.TbSievePctPassed3.Text = AllData(1601, 1)
        AppMain.TbSievePctPassed4.Text = AllData(1602, 1)
        AppMain.TbSievePctPassed5.Text = AllData(1603, 1)
        AppMain.TbSievePctPassed6.Text = AllData(1604, 1)
        AppMain.TbSievePctPassed7.Text = AllData(1605, 1)
        AppMain.TbSievePctPassed8.Text = AllData(1606, 1)
        AppMain.TbSievePctPassed9.Text = AllData(1607, 1)
        AppMain.TbSievePctPassed10.Text = AllData(1608, 1)

        AppMain.WDlabel.Text = AllData(96, 1)

        Call ParticleFSVDisplay()
        Call CheckParticleD()
    End Sub

    ''' <summary>
    ''' When the diameter is not user-specified and the label shows 0, the combo box, AllData(96)
    ''' and AllData(122) are all reset to "0".
    ''' </summary>
    Public Sub CheckParticleD()
        If AppMain.CB348particlediacalc.SelectedItem <> "Specify" Then
            If ConvertDbl(AppMain.WDlabel.Text) = 0 Then
                AppMain.CB051particledia.Text = "0"
                AllData(96, DsgnActive) = "0"
                AllData(122, DsgnActive) = "0"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the hindered settling velocity in AllData(126). The label is filled only when the
    ''' free-velocity box has text, and a zero result stores "0" and blanks the label.
    ''' </summary>
    Public Sub ParticleHSVDisplay()

        Dim HinderedSV As Double

        HinderedSV = ParticleHSV(DsgnActive)

        If HinderedSV <> 0 Then

            AllData(126, DsgnActive) = HinderedSV
            If AppMain.TB052particlefsv.Text <> "" Then
                AppMain.LB260hinderedsv.Text = DecSepUI(StringFromDouble(AllData(126, DsgnActive), 126))
            Else
                AppMain.LB260hinderedsv.Text = ""
            End If
        Else
            AllData(126, DsgnActive) = "0"
            AppMain.LB260hinderedsv.Text = ""
        End If

        Call CheckParticleD()
    End Sub

    ''' <summary>
    ''' In Calculate mode the free velocity is recomputed into AllData(125) and its box is locked;
    ''' otherwise the box stays editable and the stored value is shown. The hindered velocity is
    ''' refreshed last because it reads AllData(125).
    ''' </summary>
    Public Sub ParticleFSVDisplay()

        Dim FreeSV As Double

        If AllData(123, DsgnActive) = "Calculate" Then
            FreeSV = ParticleFSV(DsgnActive)
            AllData(125, DsgnActive) = FreeSV
            Call InterfaceGeneral.ObjectDisable(AppMain.TB052particlefsv, False, False)
            AppMain.CB283PFSVcalculate.Text = "Calculate"
        Else
            Call InterfaceGeneral.ObjectEnable(AppMain.TB052particlefsv, False, False)
        End If

        Dim sPFSV As String

        If IsNumeric(AllData(125, DsgnActive)) Then
            sPFSV = StringFromDouble(ConvertDbl(AllData(125, DsgnActive)), 125)
        Else
            sPFSV = ""
        End If

        AppMain.TB052particlefsv.Text = DecSepUI(sPFSV)

        Call ParticleHSVDisplay()
    End Sub

    ''' <summary>
    ''' Converts the weight percent in AllData(127) into a volume percent in AllData(128) using the
    ''' solid and liquid densities, then refreshes the mixture density, which depends on the same
    ''' inputs.
    ''' </summary>
    Public Sub ParticleVolFracDisplay() ' volume percentage
        Dim WeightFrac As Double
        Dim VolumePct As Double
        If IsNumeric(AllData(127, DsgnActive)) And IsNumeric(AllData(652, DsgnActive)) And IsNumeric(AllData(76, DsgnActive)) Then
            WeightFrac = ConvertDbl(AllData(127, DsgnActive)) / 100
            Dim RhoST As Double = AllData(652, DsgnActive)
            Dim RhoSL As Double = AllData(76, DsgnActive)
            VolumePct = 100 * ParticleVF(WeightFrac, RhoST, RhoSL)

            AllData(128, DsgnActive) = VolumePct
            AppMain.TB054volumepercent.Text = DecSepUI(StringFromDouble2Digits(VolumePct, 128))
        Else
            AllData(128, DsgnActive) = ""
            AppMain.TB054volumepercent.Text = ""
        End If
        Call ParticleMixtureDensityDisplay()
        Call CheckParticleD()
    End Sub

    ''' <summary>
    ''' Mixture density is the fraction-weighted mean of the solid and liquid densities; a fraction
    ''' of 0.0862 with 2650 and 1000 gives about 1142. The solids volume is that fraction times
    ''' AllData(72), and the solids mass is that volume times the solid density. Without numeric
    ''' inputs the routine falls back to the liquid density.
    ''' </summary>
    Public Sub ParticleMixtureDensityDisplay()
        Dim CCweightFrac As Double
        Dim RhoS As Double
        Dim RhoL As Double
        Dim MDens As Double

        Dim solidsWeight As Double = 0
        Dim WtSol_kg As Double = 0

        If IsNumeric(AllData(127, DsgnActive)) And IsNumeric(AllData(652, DsgnActive)) Then
            Dim VFrac As Double = ConvertDbl(AllData(127, DsgnActive)) / 100
            RhoS = ConvertDbl(AllData(652, DsgnActive))
            RhoL = ConvertDbl(AllData(76, DsgnActive))
            CCweightFrac = ParticleVF(VFrac, RhoS, RhoL)
            MDens = RhoS * CCweightFrac + RhoL * (1 - CCweightFrac)

            AllData(129, DsgnActive) = MDens
            If MetricUnits Then
                AppMain.LB261mixturedensity.Text = DecSepUI(StringFromDouble1Digit(MDens, 129))
            Else
                AppMain.LB261mixturedensity.Text = DecSepUI(StringFromDouble3Digits(MDens, 129))
            End If

            solidsWeight = CCweightFrac * ConvertDbl(AllData(72, DsgnActive))
            AllData(131, DsgnActive) = solidsWeight
            WtSol_kg = solidsWeight * RhoS
            AllData(130, DsgnActive) = WtSol_kg

        Else

            If IsNumeric(AllData(76, DsgnActive)) Then MDens = ConvertDbl(AllData(76, DsgnActive)) Else MDens = 0
            If MDens > 0 Then

                AllData(129, DsgnActive) = MDens
                ' The liquid density is stored but the label is left blank, which makes the block
                ' below blank the solids weight slots as well.
                AppMain.LB261mixturedensity.Text = ""

            Else
                AllData(129, DsgnActive) = ""
                AppMain.LB261mixturedensity.Text = ""
            End If

        End If

        If AppMain.LB261mixturedensity.Text = "" Then
            AppMain.LB262solidsweight.Text = ""
            AllData(130, DsgnActive) = ""
            AllData(131, DsgnActive) = ""
        Else
            AppMain.LB262solidsweight.Text = DecSepUI(StringFromDouble(ConvertDbl(AllData(130, DsgnActive)), 130))
        End If

        Call CheckParticleD()
    End Sub

    ''' <summary>
    ''' True when clearance over diameter exceeds a critical value and C/T also exceeds 0.25.
    ''' Down-pumping hydrofoils and pitched blades use the smaller of a linear limit and an
    ''' exponential curve in D/T. For a hydrofoil with D/T 0.4 the limits are 1.375 and about 1.96,
    ''' so 1.375 applies: C/T 0.3 gives C/D 0.75 (no reversal), while C/T 0.6 gives 1.5 (reversal).
    ''' </summary>
    Public Function FlowReversal(i As Integer, DI As Integer) As Boolean

        Dim MaskNjs As String = ""
        Dim imp_Clow As Double
        Dim imp_DT As Double
        Dim NPuGas As Double
        Dim CritCLinear As Double
        Dim CritC As Double
        Dim CPa As Double
        Dim CPb As Double
        Dim CPc As Double

        imp_Clow = ImpClowT_NJS(i, DI)
        imp_DT = ImpDTlowest_NJS(i, DI)
        NPuGas = CalcAll.ImpPo(i, DI)

        ' Invalid geometry, or an impeller whose first clearance lies within the bottom depth,
        ' returns False.
        If imp_Clow * imp_DT * NPuGas <= 0 Or ImpFirstClearance(i, DI) <= BottomDepth(DI) Then
            Return False
        End If

        MaskNjs = SolidsImpClassification(i, DI)
        Select Case MaskNjs
            Case "HF-DN" ' down-pumping hydrofoils
                CPa = 1.21
                CPb = 0.1297
                CPc = 2.978
                CritCLinear = 0.55
                CritC = Math.Min(CritCLinear / imp_DT, (CPa - CPb * Math.Exp(CPc * imp_DT)) / imp_DT)
            Case "PBT-DN" ' down-pumping Pitched Blade Turbine impeller
                CPa = 0.604
                CPb = 0.01179
                CPc = 6.589
                CritCLinear = 0.4
                CritC = Math.Min(CritCLinear / imp_DT, (CPa - CPb * Math.Exp(CPc * imp_DT)) / imp_DT)
            Case Else
                If BottomDepth(DI) <= 0 Then
                    If imp_DT < 0.43 Then
                        CritCLinear = 0.2
                    Else
                        CritCLinear = 0.2 - 2.0 * (imp_DT - 0.43)
                    End If
                ElseIf imp_DT < 0.4 Then
                    CritCLinear = 0.2
                Else
                    CritCLinear = 0.3 - 2.0 * (imp_DT - 0.4)
                End If

                ' Every other class falls through to this linear rule, split by whether the bottom
                ' has depth. For example, a flat bottom with D/T 0.5 gives (0.2-0.14)/0.5 = 0.12.
                CritC = CritCLinear / imp_DT

        End Select


        If imp_Clow / imp_DT > CritC And imp_Clow > 0.25 Then Return True

        Return False

    End Function

    ''' <summary>
    ''' Builds design ToJ as design FromJ turned upside down, for floating solids. It copies
    ''' everything, sets AllData(48) from AllData(69), makes both bottoms flat with zero depth, and
    ''' recomputes the liquid volume. It then flips the pumping direction of each set impeller and
    ''' mirrors its clearances about the straight-side height.
    ''' </summary>
    Sub CopyDesignUpsideDownForNjsFloatingSolids(ByVal FromJ As Integer, ByVal ToJ As Integer)
        Dim J As Integer

        Call AllDataCopyDesign(FromJ, ToJ)

        ' Vessel height
        AllData(48, ToJ) = AllData(69, FromJ)

        ' Flat bottoms for the flipped vessel
        AllData(55, ToJ) = "Flat"
        AllData(58, ToJ) = "Flat"

        ' Bottom depths are zero
        AllData(57, ToJ) = 0
        AllData(60, ToJ) = 0

        AllData(56, ToJ) = 0
        AllData(59, ToJ) = 0

        ' The volume is recomputed after the geometry changes so that it matches the flat-bottomed
        ' vessel.
        AllData(72, ToJ) = LiquidVolume(ToJ)

        For J = 0 To 7
            If ImpSet(J, ToJ) Then
                InvertImpellerPumpdir(J, ToJ)
                If ImpCount(J, ToJ) > 1 Then
                    ' A multiple impeller swaps ends: the new first clearance comes from the old
                    ' last clearance and the other way round, each measured down from the top. For
                    ' example, height 3, clearance 1 and impeller height 0.2 give 1.8.
                    SetImpellerFirstClearance(J, ToJ, StraightSideTotalHeight(ToJ) - ImpLastClearanceAD(J, FromJ) - ImpHeight(J, FromJ))
                    SetImpellerLastClearance(J, ToJ, StraightSideTotalHeight(ToJ) - ImpFirstClearance(J, FromJ) - ImpHeight(J, FromJ))
                Else
                    SetImpellerFirstClearance(J, ToJ, StraightSideTotalHeight(ToJ) - ImpFirstClearance(J, FromJ) - ImpHeight(J, FromJ))
                End If
            End If
        Next J

    End Sub

    ''' <summary>
    ''' Impellers 0-3 and 4-7 keep their direction in two blocks of slots 18 apart. Only "Up"/"UP"
    ''' and "Down"/"DOWN" are swapped; any other value is left unchanged.
    ''' </summary>
    Sub InvertImpellerPumpdir(ByVal i As Integer, ByVal DI As Integer)
        Dim IndexI As Integer
        Select Case i
            Case 0
                IndexI = 217
            Case 1
                IndexI = 235
            Case 2
                IndexI = 253
            Case 3
                IndexI = 271
            Case 4
                IndexI = 660
            Case 5
                IndexI = 678
            Case 6
                IndexI = 696
            Case 7
                IndexI = 714
        End Select
        Select Case AllData(IndexI, DI)
            Case "Up", "UP"
                AllData(IndexI, DI) = "Down"
            Case "Down", "DOWN"
                AllData(IndexI, DI) = "Up"
        End Select
    End Sub

    ''' <summary>
    ''' Njs for floating solids in a cylindrical vessel with a single drawdown baffle and a
    ''' down-pumping pitched-blade impeller with at least 4 blades. Any unmet condition returns 0.
    ''' The result is sqrt(9.81/D · 0.036 · (D/T)^-3.65 · (drho/rho)^0.42); D/T 0.5, D 1 m and
    ''' drho/rho 0.1 give about 1.30.
    ''' </summary>
    Public Function NjsJoosten(DI As Integer) As Double

        Dim Ncd As Double
        Dim ImpOpDownDistance As Double
        Dim ImpLoc As Integer
        Dim NumberOfDraftTubes As Integer = 0
        Dim J As Integer
        Dim DrawdownBaffle As Boolean = False

        If Not SolidSuspension(DI) Then Return 0
        If SolidDensity(DI) >= Density(0, DI) Then Return 0
        If VesselStyle(DI) <> "Cylindrical" Then Return 0

        ' Baffle counts are summed over slots 0-3. The total must be exactly 1, and at least one
        ' entry must be a drawdown style.
        For J = 0 To 3
            If BaffleSet(J, DI) Then
                NumberOfDraftTubes += BaffleCount(J, DI)
                If BaffleStyle(J, DI).Contains("Drawdown") Then DrawdownBaffle = True
            End If
        Next J

        If NumberOfDraftTubes <> 1 Or Not DrawdownBaffle Then Return 0

        ImpOpDownDistance = ImpHighestDistanceToSurface(DI)
        If ImpOpDownDistance <= 0 Then Return 0
        ' The distance from the top impeller to the surface must lie between 0.3 and 0.8 of
        ' VesselT.
        If ImpOpDownDistance / VesselT(0, DI) < 0.3 Then Return 0
        If ImpOpDownDistance / VesselT(0, DI) > 0.8 Then Return 0
        ImpLoc = ImpHighestSet(DI)
        If ImpellerTypeAD(ImpLoc, DI) <> "Pitched Blade" Then Return 0
        If ImpNrBlades(ImpLoc, DI) < 4 Then Return 0
        If ImpPumpDir(ImpLoc, DI) <> "Down" Then Return 0
        ' Here the constant 1.2 acts as the minimum turbulent power number.
        If ImpPoTurb(ImpLoc, DI) < FlowReversalNjsFactor Then Return 0
        If ImpD(ImpLoc, DI) / VesselT(0, DI) < 0.4 Then Return 0
        If ImpD(ImpLoc, DI) / VesselT(0, DI) > 0.7 Then Return 0

        Ncd = 0.036 * (ImpD(ImpLoc, DI) / VesselT(0, DI)) ^ -3.65 * (
            Math.Abs(SolidDensity(DI) - Density(0, DI)) / Density(0, DI)) ^ 0.42

        Ncd = 9.81 / ImpD(ImpLoc, DI) * Ncd
        Ncd = Ncd ^ 0.5
        Return Ncd
    End Function

    Public Function NjsTakahashi(DI As Integer) As Double
        'Formulas based on pitched blade down pumping impellers in cylindrical tanks from: N. Takahashi, Effect of tank diameter on dimensionless schmidt number for suspension of solids by mixing, J. Chem. Engr. of Japan, 17 (1984), p. 368-374

        Dim Nts As Double
        Dim NjsT As Double
        Dim ImpOpDownDistance As Double
        Dim ImpLoc As Integer
        Dim DensityRatio As Double
        Dim VinTR As Double
        Dim Submergence As Double
        Dim Xw As Double
        Dim CT As Double
        Dim DT As Double
        Dim NjsG As Double
        Dim NsreunW0 As Double
        Dim CPexp As Double
        Dim CPa As Double
        Dim CPb As Double
        Dim CPc As Double

        ' Any failed precondition returns 0, which CalcNjsFloatingSolids treats as having no data.
        If Not SolidSuspension(DI) Then Return 0.0
        If SolidDensity(DI) >= Density(0, DI) Then Return 0.0
        If VesselStyle(DI) <> "Cylindrical" Then Return 0.0
        If EffectiveBafflesAD(DI) < 2 Then Return 0.0
        ImpOpDownDistance = ImpHighestDistanceToSurface(DI)
        If ImpOpDownDistance <= 0 Then Return 0.0
        If ImpOpDownDistance / VesselT(0, DI) > 0.8 Then Return 0.0

        ImpLoc = ImpHighestSet(DI)
        Select Case ImpellerStyleAD(ImpLoc, DI)
            Case "Dispersers", "Rotor-Stator", "Rotor Stator", "Colloid Mill", "Viscous", "Counterflow", "Specialty", "Ekato", "Sumitomo"
                Return 0.0
        End Select
        If ImpellerStyleAD(ImpLoc, DI) = "Lightnin" And ImpellerTypeAD(ImpLoc, DI).Contains("R5") Then Return 0.0
        If ImpellerStyleAD(ImpLoc, DI).Contains("Specialty") Then Return 0.0
        If ImpellerStyleAD(ImpLoc, DI).Contains("Magnet") Then Return 0.0
        If ImpellerTypeAD(ImpLoc, DI).Contains("Magnet") Then Return 0.0
        If ImpellerTypeAD(ImpLoc, DI).Contains("Ring") Then Return 0.0
        If ImpPoTurb(ImpLoc, DI) < 0.24 Then Return 0.0 '   No data <0.24 Po
        If ImpD(ImpLoc, DI) / VesselT(0, DI) < 0.3 Then Return 0.0
        If ImpD(ImpLoc, DI) / VesselT(0, DI) > 0.7 Then Return 0.0

        DensityRatio = Math.Abs(Density(0, DI) - SolidDensity(DI)) / Density(0, DI)
        VinTR = ImpPoTurb(ImpLoc, DI)   'Po
        Xw = SolidsX(DI)   ' Mass fraction
        CT = ParticleD(DI)  ' Particle diameter
        DT = ImpD(ImpLoc, DI) / VesselT(0, DI)
        Submergence = ImpOpDownDistance

        Select Case ImpPumpDir(ImpLoc, DI)
            Case "Up"
                Nts = 3.916
                NjsG = 0.235
                NsreunW0 = 1.15
            Case "Down"
                Nts = 1.702
                NjsG = 0.235
                NsreunW0 = 1.1
            Case Else
                Nts = 0.728
                NjsG = 0.235
                NsreunW0 = 1.1
        End Select

        ' The submergence term is exp(a·(S/T - 0.235)), floored at 1. For example, down-pumping
        ' with S/T 0.5 gives exp(1.702·0.265), about 1.57.
        NjsT = Nts * (Submergence / VesselT(0, DI) - NjsG)   ' Equation (2)
        NjsT = Math.Exp(NjsT)
        NjsT = Math.Max(1.0, NjsT)

        ' Up-pumping picks one of three constant sets from D/T times that term: below 0.493, above
        ' 1.08, or in between. Other directions use fixed constants with the exponent 1/b.
        Select Case ImpPumpDir(ImpLoc, DI)
            Case "Up"
                CPexp = 1.0
                Dim C1C2Dipmlus2 As Double = DT * NjsT ^ CPexp
                If C1C2Dipmlus2 < 0.493 Then
                    CPa = 1.389
                    CPb = -0.235
                    CPc = 1.123
                ElseIf C1C2Dipmlus2 > 1.08 Then
                    CPa = 2.801
                    CPb = -0.235
                    CPc = 1.123
                Else
                    CPa = 2.615
                    CPb = 0.661
                    CPc = 1.472
                End If
            Case "Down"
                CPa = 0.554
                CPb = -1.704
                CPexp = 1.0 / CPb
                CPc = 0.476
            Case Else
                CPa = 0.971
                CPb = -1.27
                CPexp = 1.0 / CPb
                CPc = 0.597
        End Select

        NjsT = VinTR ^ -0.3333 * CPc * CPa * (DT * NjsT ^ CPexp) ^ CPb * DensityRatio ^ 0.425 * CT ^ 0.155 * 9.81 ^ 0.5 * Xw ^ 0.085 * ImpD(ImpLoc, DI) ^ -0.655 * NsreunW0

        Return NjsT
    End Function

    ''' <summary>
    ''' Floating-solids counterpart of the forced-suspension block. It stores the Joosten and
    ''' Takahashi Njs (slots 1213 and 1215) and their speed ratios (1214 and 1216) and takes the
    ''' smaller positive Njs. After the custom factor and rounding, it writes Njs, ratio, speeds and
    ''' percentages into the slots 595-603 used by the main routine. For example, 1.3 and 1.6 rps
    ''' give 1.3; if neither is positive the slots stay blank.
    ''' </summary>
    Public Sub CalcNjsFloatingSolids(DI As Integer)
        Dim HighestNjsImp As Integer = ImpHighestSet(DI)

        AllData(1213, DI) = ""
        AllData(1214, DI) = ""
        AllData(1215, DI) = ""
        AllData(1216, DI) = ""
        AllData(1217, DI) = ""
        AllData(1218, DI) = ""

        If Not SolidSuspension(DI) Then Exit Sub
        If SolidDensity(DI) >= Density(0, DI) Then Exit Sub ' Only for particles lighter than carrier fluid

        AllData(1213, DI) = NjsJoosten(DI)
        AllData(1215, DI) = NjsTakahashi(DI)

        Dim FloatingsolidsNjs = 0.0
        If SuspNjsJoostenAD(DI) > 0 And SuspNjsTakahashiAD(DI) <= 0 Then FloatingsolidsNjs = SuspNjsJoostenAD(DI)
        If SuspNjsJoostenAD(DI) <= 0 And SuspNjsTakahashiAD(DI) > 0 Then FloatingsolidsNjs = SuspNjsTakahashiAD(DI)
        If SuspNjsJoostenAD(DI) > 0 And SuspNjsTakahashiAD(DI) > 0 Then FloatingsolidsNjs = Math.Min(SuspNjsJoostenAD(DI), SuspNjsTakahashiAD(DI))

        If FloatingsolidsNjs <= 0 Then Exit Sub ' no valid data

        If SuspNjsTakahashiAD(DI) > 0 Then AllData(1216, DI) = (ImpRPS(HighestNjsImp, DI) / SuspNjsTakahashiAD(DI))
        If SuspNjsJoostenAD(DI) > 0 Then AllData(1214, DI) = (ImpRPS(HighestNjsImp, DI) / SuspNjsJoostenAD(DI))
        FloatingsolidsNjs = FloatingsolidsNjs * CustomAdjustNjsValue(DI)
        ' Rounded to three significant digits through its formatted string.
        FloatingsolidsNjs = ConvertDbl(Format(FloatingsolidsNjs, "0.00E+00"))
        AllData(1217, DI) = FloatingsolidsNjs
        AllData(1218, DI) = (ImpRPS(HighestNjsImp, DI) / FloatingsolidsNjs)
        AllData(548, DI) = (ImpRPS(HighestNjsImp, DI) / FloatingsolidsNjs)

        AllData(597, DI) = AllData(1217, DI)
        AllData(598, DI) = AllData(1218, DI)

        AllData(595, DI) = (HighestNjsImp + 1) & ": " & ImpName(HighestNjsImp, DI)
        AllData(596, DI) = ImpRPS(HighestNjsImp, DI)
        AllData(548, DI) = AllData(597, DI)
        ' The operating speed in rpm comes from ImpRPM here, not from rps times 60.
        AllData(599, DI) = ImpRPM(HighestNjsImp, DI)
        AllData(600, DI) = FloatingsolidsNjs * 60

        ' Vessels that are neither cylindrical nor rectangular get blank percentages.
        If CylindricalVessel(DI) Then
            AllData(602, DI) = CInt(SolidsUnsuspendedSolidsPct(ImpRPS(HighestNjsImp, DI) / FloatingsolidsNjs))
            AllData(603, DI) = CInt(100 - SolidsUnsuspendedSolidsPct(ImpRPS(HighestNjsImp, DI) / FloatingsolidsNjs))
        ElseIf RectangularVessel(DI) Then
            AllData(602, DI) = CInt(SolidsUnsuspendedSolidsPctRectangularVessel(ImpRPS(HighestNjsImp, DI) / FloatingsolidsNjs))
            If RectangularVessel(DI) Then AllData(603, DI) = CInt(100 - SolidsUnsuspendedSolidsPctRectangularVessel(ImpRPS(HighestNjsImp, DI) / FloatingsolidsNjs))
        Else
            AllData(602, DI) = ""
            AllData(603, DI) = ""
        End If
    End Sub

    ''' <summary>
    ''' True when any set impeller passes ImpOKForSolidsSuspensionCalc and is not on a side-entering
    ''' drive.
    ''' </summary>
    Public Function ImpellersSuitableForSuspension(DI As Integer) As Boolean
        Dim J As Integer
        Dim ImpSuitableForSuspension As Boolean = False
        For J = 0 To 7
            If ImpSet(J, DI) AndAlso (ImpOKForSolidsSuspensionCalc(J, DI) And DriveStyle(ImpConnectedDrive(J, DI), DI) <> "Side Entering") Then ImpSuitableForSuspension = True
        Next J
        Return ImpSuitableForSuspension
    End Function

    ''' <summary>
    ''' Froude number N²D/g at the ungassed Njs. The impeller index is the first character of the
    ''' "number: name" label in AllData(595), minus 1. For example, 2 rps on a 1 m impeller gives
    ''' 4/9.81, about 0.41. Any exception while reading or indexing returns 0.
    ''' </summary>
    Public Function FrJustSuspended(DI As Integer) As Double
        Try
            Dim EffectiveDiameter As Double = ImpD(CInt(CStr(AllData(595, DI)(0))) - 1, DI)
            Dim NjsJustSuspended As Double = SuspNjsungas(DI)
            Return NjsJustSuspended * NjsJustSuspended * EffectiveDiameter / 9.81
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Gassed version, using the label in AllData(604) and the gassed Njs. It returns 0 for gassed
    ''' floating solids or when reading the first character fails, for example on an empty label.
    ''' </summary>
    Public Function FrJustSuspendedGassed(DI As Integer) As Double
        Dim NjsJustSuspended As Double
        Dim EffectiveDiameter As Double
        Dim DL As String
        If GasDispersion(DI) And SolidDensity(DI) < Density(0, DI) Then Return 0.0

        Try
            DL = AllData(604, DI)(0)
        Catch ex As Exception
            Return 0
        End Try

        EffectiveDiameter = ImpD(CInt(DL) - 1, DI)
        NjsJustSuspended = SuspNjsGassed(DI)
        Return NjsJustSuspended * NjsJustSuspended * EffectiveDiameter / 9.81
    End Function

    ''' <summary>
    ''' Slurry viscosity from the volume fraction v: (1 + 2.5v + 10.05v² + 0.00273·e^(16.6v)) times
    ''' the effective viscosity; v = 0.2 gives about 1.98 times. It returns 0 without suspension,
    ''' without solids, or without a positive viscosity.
    ''' </summary>
    Public Function SlurryViscosity(DI As Integer) As Double
        Dim VFrac As Double
        VFrac = SolidsVfrac(DI) * 0.01
        If Not SolidSuspension(DI) Or VFrac <= 0 Or EffectiveViscosity(DI) <= 0 Then
            Return 0.0
        End If
        Return (1.0 + 2.5 * VFrac + 10.05 * VFrac * VFrac + (0.00273 * Math.Exp(16.6 * VFrac))) * EffectiveViscosity(DI)
    End Function

    ''' <summary>
    ''' Cylindrical vessels use VesselT, rectangular ones the square root of length times width, and
    ''' horizontal ones the square root of VesselT times the straight side. Other three-level styles
    ''' use the diameter of a cylinder holding the volume above the bottom over the straight-side
    ''' height; 10 m³ over 3.18 m gives about 2.0 m. A non-positive result falls back to VesselT.
    ''' </summary>
    Public Function VesselEffectiveDiameter_NJS(DI As Integer) As Double
        ' general function that returns a reasonable diameter for calculating njs-values
        Dim tleng As Double = VesselT(0, DI)
        Dim d = tleng

        Select Case AllData(47, DI)
            Case "Cylindrical"
                d = VesselT(0, DI)
            Case "Rectangular"
                d = (VesselLength(DI) * VesselWidth(DI)) ^ 0.5
            Case "Cylindrical - Horizontal"
                d = (tleng * StraightSide(0, DI)) ^ 0.5
            Case Else
                If ThreeLevelVessel(DI) And StraightSideTotalHeight(DI) > 0 Then
                    Dim Volumeoverbottom = CalcVolumesLevels.TotalVesselVolume(DI, False) - BottomVolume(DI)
                    If Volumeoverbottom > 0 Then
                        d = (Volumeoverbottom / StraightSideTotalHeight(DI) / (Math.PI / 4)) ^ 0.5
                    Else
                        d = tleng
                    End If
                Else
                    d = tleng
                End If
        End Select

        If d > 0 Then Return d Else Return tleng
    End Function

    ''' <summary>
    ''' For three-level vessels the lowest clearance is divided by the vessel width at that height,
    ''' otherwise by the effective diameter; the result is 0 when that width is not positive.
    ''' </summary>
    Public Function ImpClowT_NJS(i As Integer, DI As Integer) As Double
        Dim VessD As Double
        If ThreeLevelVessel(DI) Then VessD = VesselBeamAtHeight(ImpLowestClearance(i, DI), DI) Else VessD = VesselEffectiveDiameter_NJS(DI)
        If VessD > 0 Then Return ImpLowestClearance(i, DI) / VessD
        Return 0.0
    End Function


    ''' <summary>
    ''' Diameter ratio built the same way as ImpClowT_NJS, with the same width at the lowest
    ''' clearance, so the two ratios stay consistent.
    ''' </summary>
    Public Function ImpDTlowest_NJS(i As Integer, DI As Integer) As Double
        Dim VessD As Double
        If ThreeLevelVessel(DI) Then VessD = VesselBeamAtHeight(ImpLowestClearance(i, DI), DI) Else VessD = VesselEffectiveDiameter_NJS(DI)
        If VessD > 0 Then Return ImpD(i, DI) / VessD
        Return 0.0
    End Function

    ''' <summary>
    ''' Ratio of rectangular to cylindrical Njs as a function of D/T. Hydrofoils use one table;
    ''' other classes use two tables for low and high effective baffle counts. Those two are then
    ''' interpolated linearly on the baffle count, clamped to 2.5..3.3. InterpolateLogarithmic is
    ''' used between table points, and from D/T 0.65 the factor is 1. For example, D/T 0.5 with a
    ''' baffle count of 2.9 averages 0.956 and 0.8 to 0.878.
    ''' </summary>
    Public Function NjsRectangularDivNjsCylindrical(i As Integer, DI As Integer) As Double
        'Correction factor for rectangular vessels
        Dim ImpDT_SmallOver_Min As Double
        Dim ImpConstanteSmallMin As Double
        Dim ImpConstanteSmallPlus As Double
        Dim ImpConstanteMin As Double
        Dim BaffleRange As Double
        Dim HFRPBT As String
        'Default values:
        ImpConstanteSmallMin = 1.0
        ImpConstanteSmallPlus = 1.0
        ImpConstanteMin = 1.0
        NjsRectangularDivNjsCylindrical = 1.0
        ImpDT_SmallOver_Min = ImpDTlowest_NJS(i, DI)
        BaffleRange = Math.Min(3.3, Math.Max(2.5, EffectiveBafflesAD(DI)))
        HFRPBT = SolidsImpClassification(i, DI)

        Select Case HFRPBT
            Case "HF-DN", "HF-UP"
                Select Case ImpDT_SmallOver_Min
                    Case Is < 0.2
                        ImpConstanteMin = 1.45
                    Case Is < 0.3
                        ImpConstanteMin = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.2, 1.45, 0.3, 1.418)
                    Case Is < 0.4
                        ImpConstanteMin = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.3, 1.418, 0.4, 1.35)
                    Case Is < 0.45
                        ImpConstanteMin = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.4, 1.35, 0.45, 1.296)
                    Case Is < 0.5
                        ImpConstanteMin = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.45, 1.296, 0.5, 1.132)
                    Case Is < 0.55
                        ImpConstanteMin = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.5, 1.132, 0.55, 0.963)
                    Case Is < 0.6
                        ImpConstanteMin = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.55, 0.963, 0.6, 0.744)
                    Case Is < 0.65
                        ImpConstanteMin = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.6, 0.744, 0.65, 1.0)
                    Case Else
                        ImpConstanteMin = 1.0
                End Select
            Case Else
                Select Case ImpDT_SmallOver_Min
                    Case Is < 0.16
                        ImpConstanteSmallPlus = 1.427
                        ImpConstanteSmallMin = 1.417
                    Case Is < 0.2
                        ImpConstanteSmallPlus = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.16, 1.427, 0.2, 1.447)
                        ImpConstanteSmallMin = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.16, 1.417, 0.2, 1.377)
                    Case Is < 0.3
                        ImpConstanteSmallPlus = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.2, 1.447, 0.3, 1.425)
                        ImpConstanteSmallMin = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.2, 1.377, 0.3, 1.256)
                    Case Is < 0.4
                        ImpConstanteSmallPlus = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.3, 1.425, 0.4, 1.328)
                        ImpConstanteSmallMin = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.3, 1.256, 0.4, 1.108)
                    Case Is < 0.45
                        ImpConstanteSmallPlus = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.4, 1.328, 0.45, 1.197)
                        ImpConstanteSmallMin = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.4, 1.108, 0.45, 0.976)
                    Case Is < 0.5
                        ImpConstanteSmallPlus = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.45, 1.197, 0.5, 0.956)
                        ImpConstanteSmallMin = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.45, 0.976, 0.5, 0.8)
                    Case Is < 0.55
                        ImpConstanteSmallPlus = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.5, 0.956, 0.55, 0.735)
                        ImpConstanteSmallMin = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.5, 0.8, 0.55, 0.6)
                    Case Is < 0.6
                        ImpConstanteSmallPlus = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.55, 0.735, 0.6, 0.56)
                        ImpConstanteSmallMin = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.55, 0.6, 0.6, 0.46)
                    Case Is < 0.65
                        ImpConstanteSmallPlus = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.6, 0.56, 0.65, 1.0)
                        ImpConstanteSmallMin = InterpolateLogarithmic(ImpDT_SmallOver_Min, 0.6, 0.46, 0.65, 1.0)
                    Case Else
                        ImpConstanteSmallPlus = 1.0
                        ImpConstanteSmallMin = 1.0
                End Select

                ImpConstanteMin = InterpolateLinear(BaffleRange, 2.5, ImpConstanteSmallPlus, 3.3, ImpConstanteSmallMin)
        End Select

        NjsRectangularDivNjsCylindrical = ImpConstanteMin

    End Function

    ''' <summary>
    ''' Height of the settled bed, whose volume is the solids volume divided by PackingDensity. If
    ''' the bed overfills the bottom, the excess fills the cylinder above, using
    ''' VesselEffectiveDiameter, and the bottom depth is added. Otherwise the depth is scaled by the
    ''' filled fraction to the power 1/3 for conical bottoms and 1/2 for others. For example, 1 m³
    ''' at packing 0.5 becomes 2 m³; with a 0.5 m³ bottom and a 2 m diameter that is 0.48 m above
    ''' the bottom.
    ''' </summary>
    Function SolidsBedHeightInMeter(PackingDensity As Double, DI As Integer) As Double
        If Not SolidSuspension(DI) Or VesselEffectiveDiameter(DI) <= 0 _
            Or SolidVolume(DI) < 0 Or (Not RectangularVessel(DI) And Not CylindricalVessel(DI)) Then
            Return 0.0
        End If

        Dim Hstilt As Double = 0.0
        Dim VsolidsIBottom As Double = (SolidVolume(DI) / PackingDensity) - BottomVolume(DI)

        If VsolidsIBottom >= 0 Then
            'Solids are bedded up within the vessel above the bottom
            Hstilt = VsolidsIBottom / (Math.PI / 4 * VesselEffectiveDiameter(DI) * VesselEffectiveDiameter(DI))
            Hstilt += BottomDepth(DI)
        Else
            'Solids are bedded up within the bottom
            VsolidsIBottom = SolidVolume(DI) / PackingDensity
            If BottomStyle(DI).Contains("Conical") Then
                Hstilt = (BottomDepth(DI) * (VsolidsIBottom / BottomVolume(DI)) ^ 0.333)
            Else
                Hstilt = (BottomDepth(DI) * (VsolidsIBottom / BottomVolume(DI)) ^ 0.5)
            End If
        End If
        Return Hstilt

    End Function

    ''' <summary>
    ''' The cloud height percentage times the operating level, divided by 100.
    ''' </summary>
    Function SolidsCloudHeightInMeter(DI As Integer) As Double
        If Not SolidSuspension(DI) Then Return 0.0
        Return SuspCloudHeightZ(DI) * LevelOperating(DI) / 100.0
    End Function

    ''' <summary>
    ''' Converts the sender's text and passes it to InvoerDoubleSetLimit with bounds 0 and 0.254 for
    ''' slot qIndex. It then refreshes the particle display and recalculates the active design.
    ''' </summary>
    Public Sub ProcessParticleSizeInput(sender As Object, qIndex As Integer)
        newinputtekst = ParticleMeshToDtekst(sender.Text.trim)
        Call InvoerDoubleSetLimit(newinputtekst, sender, qIndex, 0.0, 254 / 1000)
        ParticleSizeDisplay()
        Call CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub


    ''' <summary>
    ''' The factor is the larger of 1 + 2.5v + 7.6v² and (1 - v/0.637)^-1.5925, where the latter's
    ''' base is floored at 0.001 and its value capped at 1000. For example, v = 0.3 gives 2.43 and
    ''' 2.76, so 2.76. Without solids the factor is 1.
    ''' </summary>
    Function SlurryViscosityFactorFromVolFrac(DI As Integer) As Double
        Dim VFrac As Double = SolidsVfrac(DI) * 0.01

        If Not SolidSuspension(DI) Or VFrac <= 0 Then
            Return 1.0
        End If

        Dim Schattingalliespaarecurve As Double = 1.0 + (2.5 * VFrac) + (7.6 * VFrac * VFrac)
        Dim Schattingzuidecurve As Double = Math.Min(1000, ((Math.Max(0.001, 1 - (VFrac / 0.637))) ^ -1.5925))

        Return Math.Max(Schattingalliespaarecurve, Schattingzuidecurve)
    End Function

    ''' <summary>
    ''' Writes the slurry viscosity to AllData(2049). The base is the main impeller's viscosity
    ''' times 1000. Calculate mode multiplies the base by the volume-fraction factor; Specify mode
    ''' uses AllData(2048) but never goes below the base. Without solids, or in any other mode, the
    ''' base alone is stored.
    ''' </summary>
    Public Sub CalcSlurryViscosity(DI As Integer)
        Dim WaterViscosity = CalcAll.ImpVisc(CalcAll.MainImpeller(DI), DI) * 1000
        If Not SolidSuspension(DI) Or SolidsVfrac(DI) <= 0 Then AllData(2049, DI) = WaterViscosity : Exit Sub
        Select Case AllData(2047, DI)
            Case "Calculate"
                AllData(2049, DI) = WaterViscosity * SlurryViscosityFactorFromVolFrac(DI)
            Case "Specify"
                AllData(2049, DI) = Math.Max(WaterViscosity, ConvertDbl(AllData(2048, DI)))
            Case Else
                AllData(2049, DI) = WaterViscosity
        End Select
    End Sub

End Module
