''' <summary>
''' Estimates how deep the surface vortex reaches for data index DI, using dimensionless PSI
''' coefficients scaled by each impeller's Froude number and diameter. CalcVortexDepth stores a
''' success flag and the depth in AllData. MaxVortexDepth takes the deepest vortex over the
''' qualifying component-list impellers, and VortexDepthHighestImpellerOnly does the same for the
''' highest impeller set alone. Each depth is PSIbase times a submergence factor, Froude number and
''' diameter, then scaled by impeller-type, Reynolds and eccentricity factors. It is finally capped
''' by the liquid height above the impeller plus an offset.
''' </summary>
Module CalcSurfaceVortexDepth


    ''' <summary>
    ''' Writes slot 1220 as the flag and slot 1219 as the depth; on the False path the depth slot
    ''' gets an empty string rather than a number, so readers of slot 1219 must handle both.
    ''' </summary>
    Sub CalcVortexDepth(DI)

        If VortexCalcOK(DI) Then
            AllData(1220, DI) = True
            AllData(1219, DI) = MaxVortexDepth(DI)
        Else
            AllData(1220, DI) = False
            AllData(1219, DI) = ""
        End If

    End Sub


    Function MaxVortexDepth(DI As Integer) As Double

        ' Starts at 0, so with no qualifying impeller the result is 0.
        Dim VortexDepthMax = 0.0
        Dim ImpNr As Integer
        Dim ImpToSurfaceRelative As Double
        Dim PSIFroude As Double
        Dim VortexDepthImpeller As Double
        Dim HeightOffset As Double

        If Not VortexCalcOkAD(DI) Then
            Return 0.0
        End If

        ' The bound is inclusive, so IntCompEntries is the last index, not the count.
        For ImpCount As Integer = 0 To IntCompEntries
            ' Only entries whose column 0 equals 1 and whose impeller set (column 1) has
            ' ImpConnectedDrive equal to 0 contribute.
            If IntCompList(0, ImpCount) = 1 And ImpConnectedDrive(IntCompList(1, ImpCount), DI) = 0 Then

                VortexDepthImpeller = 0.0
                ImpNr = IntCompList(1, ImpCount)

                ' Liquid height above the impeller, from operating level minus columns 5 and 4, as
                ' a fraction of VesselT(0, DI); it is multiplied back by VesselT below to get an
                ' absolute length.
                ImpToSurfaceRelative = ((LevelOperating(DI) - IntCompList(5, ImpCount) - IntCompList(4, ImpCount)) / VesselT(0, DI))
                PSIFroude = PSIbase(ImpNr, DI) * ImpPSIdepthFactor(ImpNr, DI, ImpToSurfaceRelative)
                Dim Froude As Double = ImpFroude(ImpNr, DI)
                ' Base depth in the length unit of ImpD: e.g. PSI 0.7, Froude 0.2 and D 1.0 give
                ' 0.14 before the reducing factors.
                VortexDepthImpeller = PSIFroude * Froude * ImpD(ImpNr, DI)
                VortexDepthImpeller *= ImpTypeDepthFactor(ImpNr, DI)
                VortexDepthImpeller *= ImpReyDepthFactor(ImpRey(ImpNr, DI))

                Dim FEccentric As Double = F_Eccentric_Po_Turbulent(ImpNr, DI)
                ' Only eccentricity factors above 1 reduce the depth; values at or below 1 leave
                ' it unchanged.
                If FEccentric > 1.0 Then
                    VortexDepthImpeller /= (FEccentric ^ 1)
                End If

                If ImpPumpDir(ImpNr, DI).ToUpper = "UP" Then
                    HeightOffset = 0.0
                Else
                    ' Non-upward impellers: the offset falls linearly from 0.3·D at zero
                    ' submergence to 0 at a submergence of 0.9·D, then gains the larger of
                    ' impeller height and half the diameter, and is capped at column 5 of the
                    ' entry.
                    HeightOffset = InterpolateLinearLimited(ImpToSurfaceRelative * VesselT(0, DI), 0, 0.3 * ImpD(ImpNr, DI), 0.9 * ImpD(ImpNr, DI), 0.0)
                    HeightOffset += Math.Max(ImpHeight(ImpNr, DI), 0.5 * ImpD(ImpNr, DI))
                    HeightOffset = Math.Min(HeightOffset, IntCompList(5, ImpCount))
                End If
                ' The vortex cannot reach deeper than the liquid above the impeller plus that
                ' offset.
                VortexDepthImpeller = Math.Min(VortexDepthImpeller, ImpToSurfaceRelative * VesselT(0, DI) + HeightOffset)
                VortexDepthMax = Math.Max(VortexDepthImpeller, VortexDepthMax)
            End If

        Next

        Return VortexDepthMax

    End Function


    Function VortexDepthHighestImpellerOnly(DI As Integer) As Double

        Dim ImpSet As Integer
        Dim Froude As Double
        Dim HeightOffset As Double

        If Not VortexCalcOkAD(DI) Then
            Return 0.0
        End If

        ImpSet = ImpHighestSet(DI)
        ' Same chain as MaxVortexDepth, but only for ImpHighestSet, with submergence taken from
        ' ImpHighestDistanceToSurface.
        Dim ImpToSurfaceRelative As Double = (ImpHighestDistanceToSurface(DI) / VesselT(0, DI))
        Dim PSIFroude As Double = PSIbase(ImpSet, DI) * ImpPSIdepthFactor(ImpSet, DI, ImpToSurfaceRelative)
        Froude = ImpFroude(ImpSet, DI)
        Dim VortexDepth As Double = PSIFroude * Froude * ImpD(ImpSet, DI)
        VortexDepth *= ImpTypeDepthFactor(ImpSet, DI)
        VortexDepth *= ImpReyDepthFactor(ImpRey(ImpSet, DI))

        Dim FEccentric As Double = F_Eccentric_Po_Turbulent(ImpSet, DI)
        If FEccentric > 1.0 Then
            VortexDepth /= (FEccentric)
        End If

        If ImpPumpDir(ImpSet, DI).ToUpper = "UP" Then
            HeightOffset = 0.0
        Else
            ' Disk impellers use only half their height as offset; others add half height to the
            ' interpolated term, and no column-5 cap applies here.
            If ImpHasDisk(ImpSet, DI) Then
                HeightOffset = ImpHeight(ImpSet, DI) * 0.5
            Else
                HeightOffset = InterpolateLinearLimited(ImpHighestDistanceToSurface(DI), 0, 0.3 * ImpD(ImpSet, DI), 0.9 * ImpD(ImpSet, DI), 0.0)
                HeightOffset += 0.5 * ImpHeight(ImpSet, DI)
            End If
        End If
        VortexDepth = Math.Min(VortexDepth, ImpHighestDistanceToSurface(DI) + HeightOffset)

        Return VortexDepth

    End Function


    Function VortexCalcOK(DI As Integer) As Boolean
        ' Returns False for any DI, which sends CalcVortexDepth down its False branch.
        VortexCalcOK = False
        Return VortexCalcOK
    End Function

    Function PSIbase(i As Integer, DI As Integer) As Double

        Dim BaffleNr As Integer = -1
        Dim BaffleCount As Integer = 0
        ' Only baffle index 0 is examined; when it is set, BaffleNr becomes 0.
        If BaffleSet(BaffleCount, DI) Then BaffleNr = BaffleCount
        ' Without a baffle design or a set baffle, takes the larger of both correlations and adds
        ' 10 percent.
        If BaffleDesignNone(DI) Or (Not BaffleNr <> -1) Then Return 1.1 * (Math.Max(PSIbaseBaffleVortex(i, DI), PSIbaseBaffleNarrow(i, DI)))

        ' Narrow flat styles use the narrow correlation, drawdown the larger of the two, and any
        ' other style the vortex correlation.
        Select Case BaffleStyle(BaffleNr, DI)
            Case "Flat - T/40"
                Return PSIbaseBaffleNarrow(i, DI)
            Case "Flat - T/48"
                Return PSIbaseBaffleNarrow(i, DI)
            Case "Flat - Drawdown"
                Return Math.Max(PSIbaseBaffleVortex(i, DI), PSIbaseBaffleNarrow(i, DI))
            Case Else
                Return PSIbaseBaffleVortex(i, DI)
        End Select

    End Function

    Function PSIbaseBaffleVortex(i As Integer, DI As Integer) As Double

        Dim PSI As Double = 0.0
        ' The short-name match is case-sensitive while pump direction is upper-cased; for Po = 1
        ' this gives 1.01 downward, 0.606 upward, and 0.356 for UZB/ZZB or any other direction.
        Select Case ImpShortNameAD(i, DI)
            Case "UZB", "ZZB"
                PSI = 0.356 * (ImpPoTurb(i, DI) ^ 1.32)

            Case Else

                Select Case UCase(ImpPumpDir(i, DI))
                    Case "DOWN"
                        PSI = 1.01 * (ImpPoTurb(i, DI) ^ 0.955)
                    Case "UP"
                        PSI = 1.01 * (ImpPoTurb(i, DI) ^ 0.955)
                        PSI = 0.6 * PSI
                    Case Else
                        PSI = 0.356 * (ImpPoTurb(i, DI) ^ 1.32)
                End Select


        End Select

        Return PSI

    End Function

    Function PSIbaseBaffleNarrow(i As Integer, DI As Integer) As Double

        Dim PSI As Double = 0.0
        ' With Po = 1 this gives 1.56 downward, 0.936 upward, and 3.74 for UZB/ZZB or other
        ' directions; the negative exponent needs Po above 0 to stay finite.
        Select Case ImpShortNameAD(i, DI)
            Case "UZB", "ZZB"
                PSI = 3.74 * (ImpPoTurb(i, DI) ^ (-0.236))
            Case Else
                Select Case UCase(ImpPumpDir(i, DI))
                    Case "DOWN"
                        PSI = 1.56 * (ImpPoTurb(i, DI) ^ (0.553))
                    Case "UP"
                        PSI = 1.56 * (ImpPoTurb(i, DI) ^ (0.553))
                        PSI = 0.6 * PSI
                    Case Else
                        PSI = 3.74 * (ImpPoTurb(i, DI) ^ (-0.236))
                End Select
        End Select

        Return PSI

    End Function


    Function ImpPSIdepthFactorNewMethod(i As Integer, DI As Integer, CTfromSurface As Double) As Double

        ' Cases are tested top-down, so the 1.2 bound is checked first: the factor is 1 up to 0.5,
        ' linear down to 0 at 1.2, and 0 beyond.
        Select Case CTfromSurface
            Case > 1.2
                Return 0.0
            Case > 0.5
                Return InterpolateLinearLimited(CTfromSurface, 0.5, 1.0, 1.2, 0.0)
            Case Else
                Return 1.0
        End Select

    End Function

    Function ImpPSIdepthFactor(i As Integer, DI As Integer, CTfromSurface As Double) As Double

        'Depth factor depends on shape of impeller used, and if axial or radial
        Dim ElF As Double = 1

        'FOR AXIAL impellers with draft tubes vs other axial flow impellers
        If Trim(UCase(ImpPumpDir(i, DI)) = "RADIAL") = True Or Trim(ImpPumpDir(i, DI)) = "" Then

            'Radial and miscellaneous impellers
            'Continuously downward between CT-D = 0 and 1.2
            Select Case CTfromSurface
                ' Radial or blank direction: piecewise linear through (0.4, 1), (0.7, 0.4), (1,
                ' 0.2), (1.2, 0); e.g. CTfromSurface 0.55 gives 1 − 0.6·0.5 = 0.7.
                Case > 1
                    ElF = (InterpolateLinearLimited(CTfromSurface, 1, 0.2, 1.2, 0))
                Case > 0.7
                    ElF = (InterpolateLinearLimited(CTfromSurface, 0.7, 0.4, 1, 0.2))
                Case > 0.4
                    ElF = (InterpolateLinearLimited(CTfromSurface, 0.4, 1, 0.7, 0.4))
                Case Else
                    ElF = 1
            End Select
        Else
            'Axial impellers with draft tube
            Select Case CTfromSurface
                ' Other directions: 1 up to 0.62, then linear to 0.1 at 1.0 and to 0 at 1.1; e.g.
                ' 0.81 gives 1 − 0.9·0.5 = 0.55.
                Case > 1
                    'Slow decrease from 1 to CT-D = 1.1
                    ElF = (InterpolateLinearLimited(CTfromSurface, 1, 0.1, 1.1, 0))
                Case > 0.62
                    ElF = (InterpolateLinearLimited(CTfromSurface, 0.62, 1.0, 1.0, 0.1))

                Case Else
                    ElF = 1
            End Select
        End If

        Return ElF

    End Function


    Function ImpTypeDepthFactor(ImpSetNr As Integer, DI As Integer) As Double

        ' Listed similar types reduce the depth to 60, 70 or 80 percent; unlisted UZB/ZZB short
        ' names get 90 percent, everything else 1.
        Select Case ImpSimilarType(ImpSetNr, DI)
            Case "A310", "HFGL", "HF-M", "HF-N", "HF-W", "HF-XW", "ARI", "ARI2"
                Return 0.6
            Case "JT-2", "IMIG"
                Return 0.7
            Case "PBT", "LVB"
                Return 0.8
            Case Else
                If ImpShortNameAD(ImpSetNr, DI) = "UZB" Or ImpShortNameAD(ImpSetNr, DI) = "ZZB" Then
                    Return 0.90
                Else
                    Return 1.0
                End If
        End Select

    End Function

    Function ImpReyDepthFactor(Reyno As Double) As Double

        ' Order matters: non-positive values return 1 before the low-range branch, 3000 and up
        ' return 1, 300 to 3000 rise from 0.1 to 1 on a logarithmic scale, and values above 0 up
        ' to 300 return 0, removing the vortex.
        Select Case Reyno
            Case <= 0
                Return 1.0
            Case >= 3000
                Return 1.0
            Case > 300
                Return InterpolateLogarithmicLimited(Reyno, 300, 0.1, 3000, 1.0)
            Case Else
                Return 0.0
        End Select

    End Function


End Module
