' Returns a turbulent baffle factor for impellers of one manufacturer style, and 0 for any other
' style, an unknown short name or a non-positive base Po. Each recognised short name sets four
' tabulated Po values for tiny, small, medium and large baffling. The pitched-blade and TBF/TBX
' types use lower values when the impeller count exceeds one. The vessel's effective baffle factor
' selects a band, and the Po is interpolated linearly between neighbouring entries. That Po is
' then divided by the base Po, giving a factor that callers multiply back in.
Imports System.Math

Imports FenviNo.AllDataFunctionCalls
Imports FenviNo.ArrayImpInfoCalls
Imports FenviNo.CalcAll
Imports FenviNo.UnitConverter
Imports FenviNo.AppMainCODE

Module CalcManufacturerG

    Public Function F_Baffle_Po_Turbulent_Pfaudler(i As Integer, DI As Integer) As Double
        ' Gives Baffle Factor Fb  Manufacturer Pfaudler  , or 0 if not Pfaudler
        ' Used for Baffle Factor for Small Baffles
        ' Based on UnBaffled Po, using Manufacturer Styles
        Dim F_BaffleFactorPfaudlerLarge, F_BaffleFactorPfaudlerMedium, F_BaffleFactorPfaudlerSmall, F_BaffleFactorPfaudlerTiny As Double
        Dim ImpPoTurbNoBaffle As Double
        Dim EffectiveBaffleFactor As Double
        Dim F_Baffle_Po_Turbulent_Pfaudler_ As Double
        F_Baffle_Po_Turbulent_Pfaudler_ = 0
        ImpPoTurbNoBaffle = ImpBasePo(i, DI)
        If ImpPoTurbNoBaffle <= 0.0 Or ImpellerStyleAD(i, DI) <> "Pfaudler" Then Return F_Baffle_Po_Turbulent_Pfaudler_
        ' Po at zero baffling, the base Po times the unbaffled and eccentric factors; it anchors
        ' the interpolation at an effective baffle factor of 0.
        Dim ImpPoTurbNoBaffleWithBaffles As Double = ImpfUnbaffled(i, DI) * F_Eccentric_Po_Turbulent(i, DI) * ImpPoTurbNoBaffle

        EffectiveBaffleFactor = EffectiveBafflesAD(DI)
        'variables already set based on new Baffle System
        Select Case ImpShortNameAD(i, DI)
            Case "CBT", "CBT_P", "CBR", "CBR_P"
                F_BaffleFactorPfaudlerLarge = 1.9
                F_BaffleFactorPfaudlerMedium = 1.7
                F_BaffleFactorPfaudlerSmall = 1.65
                F_BaffleFactorPfaudlerTiny = 1.57
            Case "GST", "GST_P"
                F_BaffleFactorPfaudlerLarge = 1.82
                F_BaffleFactorPfaudlerMedium = 1.81
                F_BaffleFactorPfaudlerSmall = 1.59
                F_BaffleFactorPfaudlerTiny = 1.42
            Case "MXT", "MXT_P"
                F_BaffleFactorPfaudlerLarge = 0.74
                F_BaffleFactorPfaudlerMedium = 0.71
                F_BaffleFactorPfaudlerSmall = 0.71
                F_BaffleFactorPfaudlerTiny = 0.67
            Case "PBT", "PBT_P"
                ' More than one impeller uses the lower set of tabulated values.
                If ImpCount(i, DI) > 1 Then
                    F_BaffleFactorPfaudlerLarge = 0.875
                    F_BaffleFactorPfaudlerMedium = 0.785
                    F_BaffleFactorPfaudlerSmall = 0.75
                    F_BaffleFactorPfaudlerTiny = 0.72
                Else
                    F_BaffleFactorPfaudlerLarge = 0.97
                    F_BaffleFactorPfaudlerMedium = 0.87
                    F_BaffleFactorPfaudlerSmall = 0.84
                    F_BaffleFactorPfaudlerTiny = 0.8
                End If
            Case "RCI", "RCI_P"
                F_BaffleFactorPfaudlerLarge = 0.66
                F_BaffleFactorPfaudlerMedium = 0.59
                F_BaffleFactorPfaudlerSmall = 0.53
                F_BaffleFactorPfaudlerTiny = 0.47
            Case "TBF", "TBF_P", "TBX", "TBX_P"
                If ImpCount(i, DI) > 1 Then
                    F_BaffleFactorPfaudlerLarge = 0.45
                    F_BaffleFactorPfaudlerMedium = 0.405
                    F_BaffleFactorPfaudlerSmall = 0.4
                    F_BaffleFactorPfaudlerTiny = 0.38
                Else
                    F_BaffleFactorPfaudlerLarge = 0.5
                    F_BaffleFactorPfaudlerMedium = 0.45
                    F_BaffleFactorPfaudlerSmall = 0.44
                    F_BaffleFactorPfaudlerTiny = 0.42
                End If
            ' Unrecognised short names return 0, the same result as a non-matching style.
            Case Else
                Return F_Baffle_Po_Turbulent_Pfaudler_
        End Select
        ' Band edges at 0.65, 0.76, 1.3 and 1.52 mark the tiny, small, medium and large entries.
        ' For CBT at 1.0, interpolating between 1.65 at 0.76 and 1.7 at 1.3 gives about 1.672,
        ' which is then divided by the base Po.
        Select Case EffectiveBaffleFactor
            Case Is <= 0.65
                F_Baffle_Po_Turbulent_Pfaudler_ = InterpolateLinear(EffectiveBaffleFactor, 0.0, ImpPoTurbNoBaffleWithBaffles, 0.65, F_BaffleFactorPfaudlerTiny) / ImpPoTurbNoBaffle
            Case Is <= 0.76
                F_Baffle_Po_Turbulent_Pfaudler_ = InterpolateLinear(EffectiveBaffleFactor, 0.65, F_BaffleFactorPfaudlerTiny, 0.76, F_BaffleFactorPfaudlerSmall) / ImpPoTurbNoBaffle
            Case Is <= 1.3
                F_Baffle_Po_Turbulent_Pfaudler_ = InterpolateLinear(EffectiveBaffleFactor, 0.76, F_BaffleFactorPfaudlerSmall, 1.3, F_BaffleFactorPfaudlerMedium) / ImpPoTurbNoBaffle
            Case Is <= 1.52
                F_Baffle_Po_Turbulent_Pfaudler_ = InterpolateLinear(EffectiveBaffleFactor, 1.3, F_BaffleFactorPfaudlerMedium, 1.52, F_BaffleFactorPfaudlerLarge) / ImpPoTurbNoBaffle
            Case Else
                ' Above 1.52 it interpolates, using the limited variant, from the large entry
                ' toward the base Po itself at 3.33, so the factor trends toward 1 for heavily
                ' baffled vessels.
                F_Baffle_Po_Turbulent_Pfaudler_ = InterpolateLinearLimited(EffectiveBaffleFactor, 1.52, F_BaffleFactorPfaudlerLarge, 3.33, ImpPoTurbNoBaffle) / ImpPoTurbNoBaffle
        End Select
        Return F_Baffle_Po_Turbulent_Pfaudler_
    End Function

End Module
