' Computes a scale-of-agitation value for one case from impeller pumping flows and writes it, with
' derived figures, into that case's AllData columns. CalcMscaleDetails2025 is the entry point. It
' clears the outputs and takes BlendingMScaleMethod2025, then reduces the value by the cavern
' fraction for yield-stress fluids and by the gassed power ratio under gas dispersion, storing
' each stage. The vessel is treated as a cylinder whose height equals its diameter, sized from the
' operating volume. The Reynolds helpers reuse the number stored in column 1202 when it is
' positive, so the Po, Nq and baffle lookups share one Reynolds number.
' CalcAxialFlowRateAndVelocity separately totals axial pumping flow and velocity.
Imports System.Math
Imports FenviNo.UnitConverter
Imports FenviNo.ColumnIndexConstants
Imports FenviNo.CalcAll
Imports FenviNo.InterfaceStringFunctions
Imports FenviNo.AllDataFunctionCalls
Imports FenviNo.ArrayImpInfoCalls

Module CalcMScale2025Method

    ''' <summary>
    ''' Impeller terms are combined as a sum of 1.5 powers and then taken to the 1/1.5 power, so
    ''' larger flows dominate: two equal terms of 1.0 give 2^(2/3) ≈ 1.59, not 2.
    ''' </summary>
    Const MscaleQimpellerExponent As Double = 1.5
    ''' <summary>
    ''' Multiplied into each impeller's flow-per-area term and divided back out for the
    ''' dimensionless output columns.
    ''' </summary>
    Const MScaleFactor As Double = 32.808398950131235 ' convert MAgitaor in kW/m3
    Public Sub CalcMscaleDetails2025(DI As Integer)
        ' Clearing first means an early exit below leaves blank columns rather than results from
        ' an earlier run.
        ClearMscaleDetails(DI)
        If PowerTotal(DI) <= 0.0 Or FatalCalcError Then Exit Sub
        Dim MScaleResult, MScaleGasFree, MScaleResultWOCavern, MScaleStandard As Double
        MScaleResult = BlendingMScaleMethod2025(DI)
        If ViscosityModel(0, DI) = "Yield Stress" Then
            CalcCavernVolumePct(DI) ' requires values from Turbulent calculations
            ' Multiplying by the percentage squared over 10000 applies the cavern fraction
            ' squared, so an 80% cavern leaves 0.64 of the value.
            MScaleResult = MScaleResult * CavernVolumePct(DI) * CavernVolumePct(DI) / 10000.0
        End If
        'update fields
        'Dimensionless Agitator n^2*D^2
        AllData(1198, DI) = MScaleResult / MScaleFactor
        'Ieq fully turbulent
        AllData(1197, DI) = MScaleResult * MScaleVesselArea(DI) / MScaleFactor
        'Agitator n^2*D^2
        MScaleResultWOCavern = MScaleResult / MScaleFactor
        ' Column 1631 holds the value after any cavern reduction but before the gas reduction
        ' below.
        AllData(1631, DI) = MScaleResultWOCavern
        ' Applies only when the gassed-to-ungassed power ratio lies strictly between 0 and 1; the
        ' cube root softens it, so a ratio of 0.512 multiplies the value by 0.8.
        If GasDispersion(DI) And PgPuTotal(DI) > 0.0 And PgPuTotal(DI) < 1.0 Then
            'use MscaleGasFree as base value, then add gas
            MScaleResult = MScaleResult * (PgPuTotal(DI) ^ (1.0 / 3.0))
        End If
        'Standard Mscale
        MScaleGasFree = MScaleResult / MScaleFactor
        MScaleStandard = MScaleGasFree
        ' Column 544 keeps the scaled value, while 1630 and 1632 receive the same value divided by
        ' MScaleFactor, so those two are always equal here.
        AllData(544, DI) = MScaleResult
        AllData(1630, DI) = MScaleStandard
        AllData(1632, DI) = MScaleGasFree
        'use current vessel diameter and reynolds for display - 
        AllData(1202, DI) = MScaleReynolds(DI)
    End Sub

    Public Function BlendingMScaleMethod2025(DI As Integer) As Double
        ' see Detail spreadsheet 20150327
        ' Mscale Method only uses Height / Diameter, does not work for partially filled
        Dim ImpFlow As Double
        Dim MScaleLocal As Double()
        Dim ImpMscaleSum As Double
        Dim MViscosity As Double = EffectiveViscosity(DI)
        ' Returns 0 when there is no power, a fatal error is flagged, or the effective viscosity
        ' is not positive.
        If PowerTotal(DI) <= 0.0 Or FatalCalcError = True Or MViscosity <= 0 Then Return 0.0
        ' This is the cross-sectional area from MScaleVesselArea, so each impeller term is pumping
        ' flow per area, times MScaleFactor.
        Dim MScaleVesselVolume As Double = MScaleVesselArea(DI)
        ReDim MScaleLocal(7)
        ImpMscaleSum = 0.0
        For iMScale = 0 To 7
            MScaleLocal(iMScale) = 0.0
            If ImpSet(iMScale, DI) Then
                ' Pumping flow Nq·N·D³ of one impeller: Nq 0.8 at 2 rev/s with D 0.5 m gives 0.2
                ' m³/s.
                ImpFlow = ImpNq(iMScale, DI) * ImpRPS(iMScale, DI) * ImpD(iMScale, DI) ^ 3
                MScaleLocal(iMScale) = MScaleFactor * ImpFlow / MScaleVesselVolume
                ' The term is multiplied by the impeller's submerged count before summing, so two
                ' identical submerged impellers contribute twice its 1.5 power.
                ImpMscaleSum = ImpMscaleSum + ImpCountSubmergedAD(iMScale, DI) * (MScaleLocal(iMScale) ^ MscaleQimpellerExponent)
            End If
        Next
        ImpMscaleSum = ImpMscaleSum ^ (1 / MscaleQimpellerExponent)
        Return ImpMscaleSum
    End Function

    ' new subs to calculate amd display results
    Public Sub ClearMscaleDetails(DI As Integer)
        AllData(1190, DI) = ""
        AllData(1191, DI) = ""
        AllData(1192, DI) = ""
        AllData(1193, DI) = ""
        AllData(1194, DI) = ""
        AllData(1195, DI) = ""
        AllData(1196, DI) = ""
        AllData(1197, DI) = ""
        AllData(1198, DI) = ""
        AllData(1202, DI) = ""
        AllData(544, DI) = ""
        AllData(1630, DI) = ""
        AllData(1632, DI) = ""
        AllData(1631, DI) = ""
    End Sub

    Public Function MScaleVesselDiameter(DI As Integer) As Double
        ' Diameter of a cylinder whose height equals its diameter and that holds the operating
        ' volume, from V = πD³/4; 1 m³ gives D ≈ 1.084 m.
        Return (4.0 * VolumeOperating(DI) / PI) ^ (1.0 / 3.0)
    End Function

    Public Function MScaleVesselArea(DI As Integer) As Double
        Return PI / 4.0 * MScaleVesselDiameter(DI) ^ 2
    End Function

    Public Function MScaleRPS(DI As Integer) As Double
        ' Back-calculates a shaft speed from P = 2πNT, using ungassed power and total ungassed
        ' torque; the factor 1000 scales power relative to torque.
        Return 1000.0 * PowerUngassed(DI) / (2.0 * PI * TorqueTotalUngassed(DI))
    End Function

    Public Function MScaleReynolds(DI As Integer) As Double
        ' A positive value already stored in column 1202 takes precedence, so after
        ' CalcMscaleDetails2025 writes it, later calls return that number instead of recomputing.
        If ConvertDbl(AllData(1202, DI)) > 0.0 Then
            Return ConvertDbl(AllData(1202, DI))
        Else
            ' Re = ρND²/μ, using the back-calculated speed and a nominal impeller diameter of 0.4
            ' times the equivalent vessel diameter.
            Return Density(0, DI) * MScaleRPS(DI) * (0.4 * MScaleVesselDiameter(DI)) ^ 2 / EffectiveViscosity(DI)
        End If
    End Function

    Public Function ImpPoMscale(i As Integer, DI As Integer) As Double
        ' also handles Viscous Impeller Po
        Dim ImpNrInfo As Integer
        ImpNrInfo = ImpInfoIndex(i, DI)
        ' Impellers that cannot be calculated return 0, and viscous impellers skip the
        ' Reynolds-based path entirely.
        If OKtoCalcImpeller(i, DI) Then
            If CalcImpPoAsViscousImpeller(i, DI) Then
                Return ImpPoViscous(i, DI)
            Else
                ' A user-specified turbulent Po is still corrected by the impeller's own Reynolds
                ' factor, not the scale Reynolds number.
                If ImpTurbPoIsUserSpecified(i, DI) Then
                    'factor exists - constant value unde rall conditions
                    Return ImpTurbPoUserSpecifiedValue(i, DI) * F_Re_Po(i, DI)
                Else
                    Dim MScaleReynoldsLocal As Double = MScaleReynolds(DI)
                    ' The Reynolds factor here takes the impeller-info index and the scale
                    ' Reynolds number rather than the impeller slot, and the baffle factor is also
                    ' evaluated at that Reynolds number.
                    Return F_Geometry_Po(i, DI) * ImpPoTurb(i, DI) * F_Re_Po(ImpNrInfo, MScaleReynoldsLocal, ImpBWR(i, DI)) * F_Baffle_Po_Mscale(i, DI)
                End If
            End If
        End If
        Return 0.0
    End Function

    Public Function ImpNqMscale(i As Integer, DI As Integer) As Double
        Dim ReynoldsMscale As Double = MScaleReynolds(DI)
        Return ImpNq(i, DI, ReynoldsMscale)
    End Function

    Public Function F_Re_NqMscale(i As Integer, DI As Integer) As Double
        Dim ReynoldsMscale As Double = MScaleReynolds(DI)
        Return F_Re_Nq(i, DI, ReynoldsMscale)
    End Function

    Public Function F_Baffle_Po_Mscale(i As Integer, DI As Integer) As Double
        Dim ReynoldsMscale As Double = MScaleReynolds(DI)
        Return F_Baffle_Po(i, DI, ReynoldsMscale)
    End Function
    Public Sub CalcAxialFlowRateAndVelocity(DI As Integer)
        ' When the caption for column 2035 is empty, both output columns are blanked and nothing
        ' is computed.
        If ADcap(2035, 0) = "" Then
            AllData(2035, DI) = ""
            AllData(2036, DI) = ""
            Exit Sub
        End If
        Dim AxialFlowRateAllImp As Double = 0.0
        Dim EffectiveDiam, AxialVelocity As Double
        Dim iAxFRAI As Integer
        For iAxFRAI = 0 To 7
            ' Counts only impellers whose drive is neither side-entering nor horizontal-shaft and
            ' whose default pumping direction is not radial, each weighted by its submerged count.
            If ImpSet(iAxFRAI, DI) AndAlso
                DriveStyle(ImpConnectedDrive(iAxFRAI, DI), DI) <> "Side Entering" AndAlso
                DriveStyle(ImpConnectedDrive(iAxFRAI, DI), DI) <> "Horizontal Shaft" AndAlso
                ImpDfltPumpDir(iAxFRAI, DI).ToUpper <> "RADIAL" Then AxialFlowRateAllImp += ImpNq(iAxFRAI, DI) * ImpRPS(iAxFRAI, DI) * ImpD(iAxFRAI, DI) ^ 3 * ImpCountSubmergedAD(iAxFRAI, DI)
        Next iAxFRAI
        AllData(2035, DI) = AxialFlowRateAllImp
        ' Holds the cross-sectional area for the effective vessel diameter, so velocity is flow
        ' over area: 0.2 m³/s through a 1 m diameter (0.785 m²) gives about 0.25 m/s.
        EffectiveDiam = PI / 4.0 * VesselEffectiveDiameter(DI) ^ 2
        If EffectiveDiam > 0.0 Then
            ' ignore air volume for now
            AxialVelocity = AxialFlowRateAllImp / EffectiveDiam
            AllData(2036, DI) = AxialVelocity
        Else
            AllData(2036, DI) = ""
        End If
    End Sub

End Module
