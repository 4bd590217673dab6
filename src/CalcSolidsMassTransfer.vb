''' <summary>
''' Computes solid-liquid mass transfer results for data set DI and stores them in numbered AllData
''' slots. CalcSolidsMTR first asks SolidsMTRcalcPossible and SolidsAreSolubleAD whether the inputs
''' are usable. If either says no, SetSolidsMTRresultsToZero blanks the result slots and the routine
''' stops. Otherwise it builds an intermediate group from the impeller ratio, power per mass,
''' particle size and Schmidt number, and stores coefficient, area and rate values. When gas
''' dispersion is on, it repeats the rate with gassed power.
''' </summary>
Module CalcSolidsMassTransfer
    Public Sub CalcSolidsMTR(DI As Integer)

        'This performs the solids mass transfer rate calc
        'This routine must run after CalcSolidsSuspension() as a prerequisite so that key results are already available

        Dim F1 As Double = 0
        Dim ImpKey As Integer

        Dim ShERsSLs As Double
        Dim ShERsSLaers As Double
        Dim TurbIntensity As Double
        Dim EffectivePowerDensity As Double
        Dim PointOfZeroSuspension As Double

        ' make sure all prerequsites are met
        If SolidsMTRcalcPossible(DI) = False Or SolidsAreSolubleAD(DI) = False Then
            SetSolidsMTRresultsToZero(DI)
            Exit Sub
        End If

        'Get key turbulence intensity
        For ImpKey = 0 To 7
            ' Takes the largest ImpDT among impeller slots 0 to 7 that are set. If no slot is set,
            ' F1 stays 0.
            If ImpSet(ImpKey, DI) = True And ImpDT(ImpKey, DI) > F1 Then F1 = ImpDT(ImpKey, DI)
        Next ImpKey
        ' Clamps to the range 0.25 to 0.5, so 0.6 becomes 0.5 and 0 becomes 0.25.
        F1 = Math.Min(0.5, Math.Max(0.25, F1))

        ' Schmidt number: kinematic viscosity divided by diffusivity.
        ShERsSLs = EffectiveViscosity(DI) / (Density(0, DI) * SdDiffusivity(DI))

        ' Caps power per mass at 10, so higher inputs give the same result as 10.
        EffectivePowerDensity = Math.Min(PowerMassUngassed(DI), 10)

        PointOfZeroSuspension = (ParticleD(DI) ^ 1.3333 * EffectivePowerDensity ^ 0.33333) / (EffectiveViscosity(DI) / Density(0, DI))
        ' Floors the value at 1, so very small particles or low power cannot push it below 1.
        PointOfZeroSuspension = Math.Max(1, PointOfZeroSuspension)

        ShERsSLaers = 0.2 + 0.47 * PointOfZeroSuspension ^ 0.62 * ShERsSLs ^ 0.36 * F1 ^ 0.17
        TurbIntensity = 1 / (8 + 2.35 * (ShERsSLaers - 2))

        ' Solid mass over the mass the liquid can dissolve, clamped to 0 to 1. The next line maps
        ' this to 0.891 to 6.331; for example, 0.5 gives 0.891 + 1.36 = 2.251.
        Dim ce As Double = Math.Min(1, Math.Max(0, SolidWeight(DI) / (SdSolubility(DI) * MixtureDensity(DI) * VolumeOperating(DI))))
        ce = 0.891 + 5.44 * ce ^ 2

        AllData(1205, DI) = ShERsSLaers * SdDiffusivity(DI) / ParticleD(DI)
        AllData(1206, DI) = 6 * SolidsVfrac(DI) * 0.01 / ParticleD(DI)
        AllData(1207, DI) = SDkSL(DI) * SdAp(DI) 'Material transfer coeff x SSA (i.e. particle total surface area per m3)
        AllData(1208, DI) = SdkSLa(DI) * SdSolubility(DI) * Density(0, DI)

        'Now estimate solids mass transfer rate in kg / m3.s

        Dim RhoS As Double = Math.Max(SolidDensity(DI), 0.5 * Density(0, DI))

        ' RhoS is solid density, floored at half the liquid density.
        AllData(1209, DI) = ce * TurbIntensity * (ParticleD(DI) * ParticleD(DI) / SdDiffusivity(DI)) * RhoS / (SdSolubility(DI) * Density(0, DI))

        If GasDispersion(DI) = True Then
            EffectivePowerDensity = Math.Min(PowerMassGassed(DI), 10)

            PointOfZeroSuspension = (ParticleD(DI) ^ 1.3333 * EffectivePowerDensity ^ 0.33333) / (EffectiveViscosity(DI) / Density(0, DI))
            PointOfZeroSuspension = Math.Max(1, PointOfZeroSuspension)

            ShERsSLaers = 0.2 + 0.47 * PointOfZeroSuspension ^ 0.62 * ShERsSLs ^ 0.36 * F1 ^ 0.17
            TurbIntensity = 1 / (8 + 2.35 * (ShERsSLaers - 2))

            ce = Math.Min(1, Math.Max(0, SolidWeight(DI) / (SdSolubility(DI) * MixtureDensity(DI) * VolumeOperating(DI))))
            ce = 0.891 + 5.44 * ce ^ 2

            AllData(1212, DI) = ce * TurbIntensity * (ParticleD(DI) * ParticleD(DI) / SdDiffusivity(DI)) * RhoS / (SdSolubility(DI) * Density(0, DI))
        Else
            ' An empty string marks "no result", the same blank that SetSolidsMTRresultsToZero
            ' writes.
            AllData(1212, DI) = "" 'SSMTRg
        End If
    End Sub
    Public Sub SetSolidsMTRresultsToZero(DI)
        AllData(1205, DI) = ""
        AllData(1206, DI) = ""
        AllData(1207, DI) = ""
        AllData(1208, DI) = ""
        AllData(1209, DI) = ""
        AllData(1212, DI) = ""
        AllData(1210, DI) = ""
    End Sub
    Public Function SolidsMTRcalcPossible(DI As Integer) As Boolean
        'Returns false if solids mtr calc prerequsites not available

        If SolidSuspension(DI) = False Then Return False

        ' These positivity checks cover values that CalcSolidsMTR divides by or raises to
        ' fractional powers.
        If 0 And ParticleD(DI) > 0 And ImpellersSuitableForSuspension(DI) = True And ParticleFreeSV(DI) <> 0 And SolidDensity(DI) > 0 And SolidWeight(DI) > 0 And SdSolubility(DI) > 0 And SdDiffusivity(DI) > 0 And EffectiveViscosity(DI) > 0 And Density(0, DI) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

End Module
