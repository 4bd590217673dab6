''' <summary>
''' Every accessor reads one design column DI of the AllData string table. Slot numbers are fixed
''' positions in that table, so changing a number moves the value for every saved design. Several
''' accessors also write defaults back into AllData while reading, so reading a value can change the
''' stored data.
''' </summary>
Module AllDataFunctionCalls

    'ad
    Public Function MTR_Csaturation_mol_m3(ByVal DI As Integer) As Double
        MTR_Csaturation_mol_m3 = ConvertDbl(AllData(2135, DI))
    End Function

    'ad
    Public Function MTR_Caverage_mol_m3(ByVal DI As Integer) As Double
        MTR_Caverage_mol_m3 = ConvertDbl(AllData(2136, DI))
    End Function

    'ad
    Public Function CalculateMTRateAD(ByVal DI As Integer) As Boolean
        CalculateMTRateAD = False
    End Function

    'ad
    Public Function ProcessTimeUserEntryAD(ByVal DI As Integer) As String
        ProcessTimeUserEntryAD = AllData(2124, DI)
    End Function

    'ad
    Public Function ProcessTimeSecondsAD(ByVal DI As Integer) As Double
        ProcessTimeSecondsAD = ConvertDbl(AllData(2125, DI))
    End Function

    'ad
    Public Function ProcessTimeDivByResidenceTimeAD(ByVal DI As Integer) As Double
        ProcessTimeDivByResidenceTimeAD = ConvertDbl(AllData(2126, DI))
    End Function

    'ad
    Public Function ProcessTimeDivByMacromixingTimeAD(ByVal DI As Integer) As Double
        ProcessTimeDivByMacromixingTimeAD = ConvertDbl(AllData(2127, DI))
    End Function

    'ad
    Public Function ProcessTimeDivByMesomixingTimeAD(ByVal DI As Integer) As Double
        ProcessTimeDivByMesomixingTimeAD = ConvertDbl(AllData(2128, DI))
    End Function

    'ad
    Public Function ProcessTimeDivByMicromixingTimeAD(ByVal DI As Integer) As Double
        ProcessTimeDivByMicromixingTimeAD = ConvertDbl(AllData(2129, DI))
    End Function


    'ad
    Public Function ProcessTimeDivByReactionHTAD(ByVal i As Integer, ByVal DI As Integer) As Double
        ' Reaction ratios use the same four-slot indexing, with reaction i at 2130 + i.
        ProcessTimeDivByReactionHTAD = ConvertDbl(AllData(2130 + i, DI))
    End Function

    'ad
    Public Function EnableTimeScaleAnalysisAD(ByVal DI As Integer) As Boolean
        EnableTimeScaleAnalysisAD = ConvertBool(AllData(2094, DI))
    End Function

    'ad
    Public Function EnableReactionInputsAllAD(ByVal DI As Integer) As Boolean
        EnableReactionInputsAllAD = False
    End Function

    'ad
    Public Function EnableReactionInputAD(ByVal i As Integer, ByVal DI As Integer) As Boolean
        ' Reaction fields come in blocks of four slots (for example, descriptions at 2100-2103),
        ' so i runs from 0 to 3.
        EnableReactionInputAD = ConvertBool(AllData(2096 + i, DI))
    End Function

    'ad
    Public Function ReactionDescriptionAD(ByVal i As Integer, ByVal DI As Integer) As String
        ReactionDescriptionAD = AllData(2100 + i, DI).Trim
    End Function

    'ad
    Public Function ReactionHalfTimeAD(ByVal i As Integer, ByVal DI As Integer) As Double
        ReactionHalfTimeAD = ConvertDbl(AllData(2104 + i, DI))
    End Function

    'ad
    Public Function ReactionHTDivResidenceTimeAD(ByVal i As Integer, ByVal DI As Integer) As Double
        ReactionHTDivResidenceTimeAD = ConvertDbl(AllData(2108 + i, DI))
    End Function

    'ad
    Public Function ReactionHTDivMacromixingTimeAD(ByVal i As Integer, ByVal DI As Integer) As Double
        ReactionHTDivMacromixingTimeAD = ConvertDbl(AllData(2112 + i, DI))
    End Function

    'ad
    Public Function ReactionHTDivMesomixingTimeAD(ByVal i As Integer, ByVal DI As Integer) As Double
        ReactionHTDivMesomixingTimeAD = ConvertDbl(AllData(2116 + i, DI))
    End Function

    'ad
    Public Function ReactionHTDivMicromixingTimeAD(ByVal i As Integer, ByVal DI As Integer) As Double
        ReactionHTDivMicromixingTimeAD = ConvertDbl(AllData(2120 + i, DI))
    End Function

    'ad
    Public Function GasCompressionPowerAD(ByVal DI As Integer) As Double
        GasCompressionPowerAD = ConvertDbl(AllData(2060, DI))
    End Function

    'ad
    Public Function GCPplusPimpellersGassedAD(ByVal DI As Integer) As Double
        GCPplusPimpellersGassedAD = ConvertDbl(AllData(2061, DI))
    End Function

    'ad
    Public Function GCPplusPimpellersUngassedAD(ByVal DI As Integer) As Double
        GCPplusPimpellersUngassedAD = ConvertDbl(AllData(2062, DI))
    End Function

    'ad
    Public Function CalcCompressorPowerAD(ByVal DI As Integer) As Boolean
        CalcCompressorPowerAD = ConvertBool(AllData(2087, DI))
    End Function

    'ad
    Public Function CompressorEfficiencyPctAD(ByVal DI As Integer) As Double
        CompressorEfficiencyPctAD = ConvertDbl(AllData(2088, DI))
    End Function

    'ad
    Public Function PipingPressureDropAD(ByVal DI As Integer) As Double
        PipingPressureDropAD = ConvertDbl(AllData(2089, DI))
    End Function

    'ad
    Public Function CompressorRequiredPowerAD(ByVal DI As Integer) As Double
        CompressorRequiredPowerAD = ConvertDbl(AllData(2090, DI))
    End Function

    'ad
    Public Function CompressorPlusMotorPowerAD(ByVal DI As Integer) As Double
        CompressorPlusMotorPowerAD = ConvertDbl(AllData(2091, DI))
    End Function


    'ad
    Public Function GasExpansionPowerInputAD(ByVal DI As Integer) As Double
        GasExpansionPowerInputAD = ConvertDbl(AllData(2092, DI))
    End Function

    'ad
    Public Function GEPplusPimpellersGassedAD(ByVal DI As Integer) As Double
        GEPplusPimpellersGassedAD = ConvertDbl(AllData(2093, DI))
    End Function

    'ad
    Public Function GEPplusPimpellersUngassedAD(ByVal DI As Integer) As Double
        GEPplusPimpellersUngassedAD = ConvertDbl(AllData(2094, DI))
    End Function

    'ad
    Public Function ShaftNcritAD(ByVal i As Integer, ByVal DI As Integer) As Double
        ShaftNcritAD = ConvertDbl(AllData(1496 + i, DI))
    End Function

    'ad
    Public Function ImpNcritAD(ByVal i As Integer, ByVal DI As Integer) As Double
        ' The critical speed is looked up by the connected drive index, not by impeller index.
        ImpNcritAD = ShaftNcritAD(ImpConnectedDrive(i, DI), DI)
    End Function

    Public Function SpargerPressureDropAD(ByVal i As Integer, ByVal DI As Integer) As Double
        ' The stored pressure drop applies only when gas dispersion is on and this sparger is set;
        ' otherwise the result is 0, so totals leave it out.
        If Not GasDispersion(DI) Or Not SpargerSet(i, DI) Then
            SpargerPressureDropAD = 0.0#
        Else
            SpargerPressureDropAD = ConvertDbl(AllData(1633 + i, DI))
        End If
    End Function

    'ad
    Public Function WallJacketFlowVelocityAD(ByVal DI As Integer) As Double
        WallJacketFlowVelocityAD = ConvertDbl(AllData(2053, DI))
    End Function

    'ad
    Public Function WallJacketWidthAD(ByVal DI As Integer) As Double
        WallJacketWidthAD = ConvertDbl(AllData(2054, DI))
    End Function

    'ad
    Public Function WallJacketReynoldsNrAD(ByVal DI As Integer) As Double
        WallJacketReynoldsNrAD = ConvertDbl(AllData(2055, DI))
    End Function

    'ad
    Public Function BottomJacketFlowVelocityAD(ByVal DI As Integer) As Double
        BottomJacketFlowVelocityAD = ConvertDbl(AllData(2057, DI))
    End Function

    'ad
    Public Function BottomJacketWidthAD(ByVal DI As Integer) As Double
        BottomJacketWidthAD = ConvertDbl(AllData(2058, DI))
    End Function

    'ad
    Public Function BottomJacketReynoldsNrAD(ByVal DI As Integer) As Double
        BottomJacketReynoldsNrAD = ConvertDbl(AllData(2059, DI))
    End Function

    'ad
    Public Function CalcWallJacketHTRes(ByVal DI As Integer) As Boolean
        If ConvertBool(AllData(2052, DI)) Then
            CalcWallJacketHTRes = True
        Else
            CalcWallJacketHTRes = False
        End If
    End Function

    'ad
    Public Function CalcBottomJacketHTRes(ByVal DI As Integer) As Boolean
        If ConvertBool(AllData(2056, DI)) Then
            CalcBottomJacketHTRes = True
        Else
            CalcBottomJacketHTRes = False
        End If
    End Function


    'ad
    Public Function SlurryViscosityADin_Pa_s(DI As Integer) As Double
        ' The stored value is scaled by 0.001, so 50 gives 0.05.
        SlurryViscosityADin_Pa_s = 0.001 * ConvertDbl(AllData(2049, DI))
    End Function

    'ad
    Public Function CustomAdjustmentsRequired(ByVal DI As Integer) As Boolean
        CustomAdjustmentsRequired = ConvertBool(AllData(2046, DI))
    End Function

    'ad
    Public Function PgPuUserSpecifiedValue(ByVal i As Integer, ByVal DI As Integer) As Double
        If PgPuUserSpecified(i, DI) Then
            PgPuUserSpecifiedValue = ConvertDbl(AllData(1815 + i, DI))
        Else
            PgPuUserSpecifiedValue = 0.0#
        End If
    End Function

    'ad
    Public Function PgPuUserSpecifiedText(ByVal i As Integer, ByVal DI As Integer) As String
        If PgPuUserSpecified(i, DI) Then
            PgPuUserSpecifiedText = "Specify"
        Else
            PgPuUserSpecifiedText = "Calculate"
        End If
    End Function

    'ad
    Public Function PgPuUserSpecified(ByVal i As Integer, ByVal DI As Integer) As Boolean
        Dim OldV As Boolean = False
        If OldV And CustomAdjustmentsRequired(DI) Then
            If ConvertBool(AllData(1807 + i, DI)) Or AllData(1807 + i, DI).ToUpper = "SPECIFY" Then
                PgPuUserSpecified = True
            Else
                PgPuUserSpecified = False
            End If
        Else
            PgPuUserSpecified = False
        End If
    End Function


    'ad
    Public Function CustomAdjustPumpingNrValue(ByVal i As Integer, ByVal DI As Integer) As Double
        If Not CustomAdjustPumpingNrEnabled(DI) Or 1 = 1 Or Not CustomAdjustmentsRequired(DI) Then
            CustomAdjustPumpingNrValue = 1.0#
        Else
            Dim V As Double = ConvertDbl(AllData(2038 + i, DI))
            If V > 0.0# Then
                CustomAdjustPumpingNrValue = V
            Else
                CustomAdjustPumpingNrValue = 1.0#
            End If
        End If
    End Function


    'ad
    Public Function CustomAdjustPumpingNrEnabled(ByVal DI As Integer) As Boolean
        Dim OldV As Boolean = False
        If OldV And CustomAdjustmentsRequired(DI) Then
            CustomAdjustPumpingNrEnabled = ConvertBool(AllData(2037, DI))
        Else
            CustomAdjustPumpingNrEnabled = False
        End If
    End Function

    'ad
    Public Function TotalAxialFlowRateAD(ByVal DI As Integer) As Double
        TotalAxialFlowRateAD = ConvertDbl(AllData(2035, DI))
    End Function

    'ad
    Public Function AverageAxialVelocityAD(ByVal DI As Integer) As Double
        AverageAxialVelocityAD = ConvertDbl(AllData(2036, DI))
    End Function

    'ad
    Public Function BulkFluidEffectiveViscosityPasAD(ByVal DI As Integer) As Double
        ' This is scaled by 0.001 in the same way as the slurry viscosity.
        BulkFluidEffectiveViscosityPasAD = 0.001 * ConvertDbl(AllData(2023, DI))
    End Function

    'ad
    Public Function BulkFluidShearRateAD(ByVal DI As Integer) As Double
        BulkFluidShearRateAD = ConvertDbl(AllData(2022, DI))
    End Function

    'ad
    Public Function WeightOfAllImpellersOnShaftAD(ByVal i As Integer, ByVal DI As Integer) As Double
        WeightOfAllImpellersOnShaftAD = ConvertDbl(AllData(1999 + i, DI))
    End Function

    'ad
    Public Function ShaftTotalWeightIncludingImpellersAD(ByVal i As Integer, ByVal DI As Integer) As Double
        ShaftTotalWeightIncludingImpellersAD = ConvertDbl(AllData(2003 + i, DI))
    End Function

    'ad
    Public Function ShaftHydraulicForceArmLengthAD(ByVal i As Integer, ByVal DI As Integer) As Double
        ShaftHydraulicForceArmLengthAD = ConvertDbl(AllData(1995 + i, DI))
    End Function

    'ad
    Public Function WeightDriveAD(ByVal i As Integer, ByVal DI As Integer) As Double
        WeightDriveAD = ConvertDbl(AllData(2007 + i, DI))
    End Function

    'ad
    Public Function AdditionalWeightDriveAD(ByVal i As Integer, ByVal DI As Integer) As Double
        AdditionalWeightDriveAD = ConvertDbl(AllData(2011 + i, DI))
    End Function

    'ad
    Public Function AllWeightsDriveAD(ByVal i As Integer, ByVal DI As Integer) As Double
        AllWeightsDriveAD = ConvertDbl(AllData(2015 + i, DI))
    End Function

    'ad
    Public Function CustomCavernSizeAdjustmentValueAD(ByVal DI As Integer) As Double
        CustomCavernSizeAdjustmentValueAD = ConvertDbl(AllData(1993, DI))
    End Function

    'ad
    Public Function CustomCavernSizeAdjustmentAD(ByVal DI As Integer) As Boolean
        CustomCavernSizeAdjustmentAD = ConvertBool(AllData(1992, DI))
    End Function

    'ad
    Public Function SolidsSettledBedHeightAD(ByVal DI As Integer) As Double
        SolidsSettledBedHeightAD = ConvertDbl(AllData(1991, DI))
    End Function

    'ad
    Public Function LevelOfLiquidInTopHeadAD(ByVal DI As Integer) As Double
        LevelOfLiquidInTopHeadAD = ConvertDbl(AllData(1990, DI))
    End Function

    'ad
    Public Function VolumeLiquidInTopHeadAD(ByVal DI As Integer) As Double
        VolumeLiquidInTopHeadAD = ConvertDbl(AllData(1989, DI))
    End Function

    'ad
    Public Function AllowFillingOfTopHeadAD(ByVal DI As Integer) As Boolean
        AllowFillingOfTopHeadAD = ConvertBool(AllData(1988, DI))
    End Function

    'ad
    Public Function ImpCountSubmergedAD(ByVal i As Integer, ByVal DI As Integer) As Integer
        ImpCountSubmergedAD = ConvertInt(AllData(1980 + i, DI))
    End Function


    'AD
    Public Function ShaftWeightAD(ByVal i As Integer, ByVal DI As Integer) As Double
        ShaftWeightAD = ConvertDbl(AllData(1914 + i, DI))
    End Function

    'AD
    Public Function ShaftAdditionalWeightAD(ByVal i As Integer, ByVal DI As Integer) As Double
        ShaftAdditionalWeightAD = ConvertDbl(AllData(1918 + i, DI))
    End Function


    'AD
    Public Function ShaftTotalWeightAD(ByVal i As Integer, ByVal DI As Integer) As Double
        ShaftTotalWeightAD = ConvertDbl(AllData(1922 + i, DI))
    End Function


    'AD
    Public Function ShaftDesignMethod(ByVal i As Integer, ByVal DI As Integer) As String
        ' An empty method is filled from the flag at slot 409 + 20i and written back. Later calls,
        ' including ShaftDesignAuto, then see the text instead of the flag.
        Dim T As String = Trim(AllData(1910 + i, DI))
        If T = "" Then
            If ConvertBool(AllData(409 + i * 20, DI)) Then
                AllData(1910 + i, DI) = "Automatic"       'defaults to automatic
                ShaftDesignMethod = "Automatic"
            Else
                AllData(1910 + i, DI) = "Specify"
                ShaftDesignMethod = "Specify"
            End If
        Else
            ShaftDesignMethod = T
        End If
    End Function

    'ad
    Public Function CustomAdjustPowerNrValue(ByVal i As Integer, ByVal DI As Integer) As Double
        If Not CustomAdjustPowerNrEnabled(DI) Or 1 = 1 Then
            CustomAdjustPowerNrValue = 1.0#
        Else
            Dim V As Double = ConvertDbl(AllData(1902 + i, DI))
            If V > 0.0# Then
                CustomAdjustPowerNrValue = V
            Else
                CustomAdjustPowerNrValue = 1.0#
            End If
        End If
    End Function


    'ad
    Public Function CustomAdjustPowerNrEnabled(ByVal DI As Integer) As Boolean
        Dim OldV As Boolean = False
        If OldV And CustomAdjustmentsRequired(DI) Then
            CustomAdjustPowerNrEnabled = ConvertBool(AllData(1901, DI))
        Else
            CustomAdjustPowerNrEnabled = False
        End If
    End Function

    Public Function SolidsAreSolubleAD(ByVal DI As Integer) As Boolean
        SolidsAreSolubleAD = False
    End Function

    Public Function CalculateOTRateAD(ByVal DI As Integer) As Boolean
        CalculateOTRateAD = False
    End Function

    'ad
    Public Function EffectiveBafflesAD(ByVal DI As Integer) As Double
        EffectiveBafflesAD = ConvertDbl(AllData(1898, DI))
    End Function

    'ad
    Public Function CustomAdjustFilmHTCenabled(ByVal DI As Integer) As Boolean
        CustomAdjustFilmHTCenabled = False
    End Function

    'ad
    Public Function CustomAdjustHTrateEnabled(ByVal DI As Integer) As Boolean
        CustomAdjustHTrateEnabled = False
    End Function

    'ad
    Public Function CustomAdjustNjsEnabled(ByVal DI As Integer) As Boolean
        CustomAdjustNjsEnabled = False
    End Function

    'ad
    Public Function CustomAdjustNjsValue(ByVal DI As Integer) As Double
        If Not CustomAdjustNjsEnabled(DI) Then
            CustomAdjustNjsValue = 1.0#
        Else
            Dim CAnjs1 As Double = ConvertDbl(AllData(1895, DI))
            If CAnjs1 <= 0.0# Then
                AllData(1895, DI) = "1.0"
                CustomAdjustNjsValue = 1.0#
            Else
                CustomAdjustNjsValue = CAnjs1
            End If
        End If
    End Function

    'ad
    Public Function CustomAdjustDropDiameterEnabled(ByVal DI As Integer) As Boolean
        CustomAdjustDropDiameterEnabled = False
    End Function

    'ad
    Public Function CustomAdjustDropDiameterValue(ByVal DI As Integer) As Double
        If Not CustomAdjustDropDiameterEnabled(DI) Then
            CustomAdjustDropDiameterValue = 1.0#
        Else
            Dim CAn As Double = ConvertDbl(AllData(1897, DI))
            If CAn <= 0 Then
                AllData(1897, DI) = "1.0"
                CustomAdjustDropDiameterValue = 1.0#
            Else
                CustomAdjustDropDiameterValue = CAn
            End If
        End If
    End Function

    'ad
    Public Function DissipationRateEpsilon(ByVal DI As Integer) As Double
        DissipationRateEpsilon = ConvertDbl(AllData(1881, DI))
    End Function

    'ad
    Public Function KolmogorovShearRate(ByVal DI As Integer) As Double
        KolmogorovShearRate = ConvertDbl(AllData(1882, DI))
    End Function

    'ad
    Public Function KolmogorovLengthScale(ByVal DI As Integer) As Double
        KolmogorovLengthScale = ConvertDbl(AllData(1883, DI))
    End Function

    'ad
    Public Function KolmogorovTimeScale(ByVal DI As Integer) As Double
        KolmogorovTimeScale = ConvertDbl(AllData(1884, DI))
    End Function


    'ad
    Public Function KolmogorovVelocity(ByVal DI As Integer) As Double
        KolmogorovVelocity = ConvertDbl(AllData(1885, DI))
    End Function

    'ad
    Public Function DissipationRateEpsilonGassed(ByVal DI As Integer) As Double
        ' Gassed values sit five slots after their ungassed counterparts; for example, epsilon is
        ' at 1881 and 1886.
        DissipationRateEpsilonGassed = ConvertDbl(AllData(1886, DI))
    End Function

    'ad
    Public Function KolmogorovShearRateGassed(ByVal DI As Integer) As Double
        KolmogorovShearRateGassed = ConvertDbl(AllData(1887, DI))
    End Function

    'ad
    Public Function KolmogorovLengthScaleGassed(ByVal DI As Integer) As Double
        KolmogorovLengthScaleGassed = ConvertDbl(AllData(1888, DI))
    End Function

    'ad
    Public Function KolmogorovTimeScaleGassed(ByVal DI As Integer) As Double
        KolmogorovTimeScaleGassed = ConvertDbl(AllData(1889, DI))
    End Function


    'ad
    Public Function KolmogorovVelocityGassed(ByVal DI As Integer) As Double
        KolmogorovVelocityGassed = ConvertDbl(AllData(1890, DI))
    End Function

    'AD
    Public Function ImpShortNameAD(ByVal i As Integer, ByVal DI As Integer) As String
        ImpShortNameAD = AllData(1865 + i, DI)
    End Function

    'AD
    Public Function ImpInfoIndex(ByVal i As Integer, ByVal DI As Integer) As Integer
        ImpInfoIndex = ConvertInt(AllData(1873 + i, DI))
    End Function

    'ad
    Public Function FilmHtcCalibrationBottomJacket(ByVal DI As Integer) As Double
        If Not CustomAdjustFilmHTCenabled(DI) Then
            FilmHtcCalibrationBottomJacket = 1.0#
        Else
            Dim CAN1 As Double = ConvertDbl(AllData(1863, DI))
            If CAN1 <= 0.0# Then
                AllData(1863, DI) = "1"
                CAN1 = 1.0#
            End If
            FilmHtcCalibrationBottomJacket = CAN1
        End If
    End Function


    'ad
    Public Function FilmHtcCalibrationWallJacket(ByVal DI As Integer) As Double
        If Not CustomAdjustFilmHTCenabled(DI) Then
            FilmHtcCalibrationWallJacket = 1.0#
        Else
            Dim CAN1 As Double = ConvertDbl(AllData(1862, DI))
            If CAN1 <= 0.0# Then
                AllData(1862, DI) = "1"
                CAN1 = 1.0#
            End If
            FilmHtcCalibrationWallJacket = CAN1
        End If
    End Function

    'ad
    Public Function FilmHtcCalibrationCoils(ByVal DI As Integer) As Double
        If Not CustomAdjustFilmHTCenabled(DI) Then
            FilmHtcCalibrationCoils = 1.0#
        Else
            Dim CAN1 As Double = ConvertDbl(AllData(1864, DI))
            If CAN1 <= 0.0# Then
                AllData(1864, DI) = "1"
                CAN1 = 1.0#
            End If
            FilmHtcCalibrationCoils = CAN1
        End If
    End Function

    'ad
    Public Function AutoShaftUseDriveTorque(ByVal i As Integer, ByVal DI As Integer) As Boolean
        Dim OldV As Boolean = False
        If OldV And AllData(1858 + i, DI).Contains("Drive") Then
            AutoShaftUseDriveTorque = True
        Else
            AutoShaftUseDriveTorque = False
        End If
    End Function

    'ad
    Public Function AutoShaftTorqueToUse(ByVal i As Integer, ByVal DI As Integer) As String
        Dim OldV As Boolean = False
        If OldV And AllData(1858 + i, DI).Contains("Drive") Then
            AutoShaftTorqueToUse = "Drive Torque"
        Else
            AutoShaftTorqueToUse = "Impeller Torque"
        End If
    End Function

    'ad
    Public Function ImpTurbPoUserSpecifiedValue(ByVal i As Integer, ByVal DI As Integer) As Double
        ImpTurbPoUserSpecifiedValue = ConvertDbl(AllData(1767 + i, DI))
    End Function

    'ad
    Public Function ImpTurbPoIsUserSpecified(ByVal i As Integer, ByVal DI As Integer) As Boolean
        ImpTurbPoIsUserSpecified = ConvertBool(AllData(1759 + i, DI))
    End Function

    'ad
    Public Function ImpMinBladeThickness(ByVal i As Integer, ByVal DI As Integer) As Double
        ImpMinBladeThickness = ConvertDbl(AllData(1751 + i, DI))
    End Function

    'ad
    Public Function ImpWDatHub(ByVal i As Integer, ByVal DI As Integer) As Double
        ImpWDatHub = ConvertDbl(AllData(1743 + i, DI))
    End Function

    'ad
    Public Function CalcTubeHTRes(ByVal DI As Integer) As Boolean
        CalcTubeHTRes = ConvertBool(AllData(1712, DI))
    End Function

    'ad
    Public Function ViscTemperatureEffectStandard(DI As Integer) As Boolean
        ViscTemperatureEffectStandard = ConvertBool(AllData(1742, DI))
    End Function

    'ad
    Public Function ThrmResWallMaterial(ByVal DI As Integer) As Double
        ThrmResWallMaterial = ConvertDbl(AllData(1713, DI))
    End Function

    'ad
    Public Function ThrmResBottomMaterial(ByVal DI As Integer) As Double
        ThrmResBottomMaterial = ConvertDbl(AllData(1714, DI))
    End Function

    'ad
    Public Function ThrmResInternalsMaterial(ByVal DI As Integer) As Double
        ThrmResInternalsMaterial = ConvertDbl(AllData(1715, DI))
    End Function

    'ad
    Public Function ThrmResFilmWall(ByVal DI As Integer) As Double
        ThrmResFilmWall = ConvertDbl(AllData(1716, DI))
    End Function

    'ad
    Public Function ThrmResFilmBottom(ByVal DI As Integer) As Double
        ThrmResFilmBottom = ConvertDbl(AllData(1717, DI))
    End Function

    'ad
    Public Function ThrmResFilmInternals(ByVal DI As Integer) As Double
        ThrmResFilmInternals = ConvertDbl(AllData(1718, DI))
    End Function

    'ad
    Public Function ThrmResTotalWall(ByVal DI As Integer) As Double
        ThrmResTotalWall = ConvertDbl(AllData(1719, DI))
    End Function

    'ad
    Public Function ThrmResTotalBottom(ByVal DI As Integer) As Double
        ThrmResTotalBottom = ConvertDbl(AllData(1720, DI))
    End Function

    'ad
    Public Function ThrmResTotalInternals(ByVal DI As Integer) As Double
        ThrmResTotalInternals = ConvertDbl(AllData(1721, DI))
    End Function


    'ad
    Public Function ThrmResFilmWallGassed(ByVal DI As Integer) As Double
        ' Gassed film and total resistances come six slots after the ungassed ones; for example,
        ' film wall is at 1716 and 1722.
        ThrmResFilmWallGassed = ConvertDbl(AllData(1722, DI))
    End Function


    'ad
    Public Function ThrmResFilmBottomGassed(ByVal DI As Integer) As Double
        ThrmResFilmBottomGassed = ConvertDbl(AllData(1723, DI))
    End Function

    'ad
    Public Function ThrmResFilmInternalsGassed(ByVal DI As Integer) As Double
        ThrmResFilmInternalsGassed = ConvertDbl(AllData(1724, DI))
    End Function

    'ad
    Public Function ThrmResTotalWallGassed(ByVal DI As Integer) As Double
        ThrmResTotalWallGassed = ConvertDbl(AllData(1725, DI))
    End Function

    'ad
    Public Function ThrmResTotalBottomGassed(ByVal DI As Integer) As Double
        ThrmResTotalBottomGassed = ConvertDbl(AllData(1726, DI))
    End Function

    'ad
    Public Function ThrmResTotalInternalsGassed(ByVal DI As Integer) As Double
        ThrmResTotalInternalsGassed = ConvertDbl(AllData(1727, DI))
    End Function

    'ad
    Public Function ThrmExothermicProcess(ByVal DI As Integer) As Boolean
        ThrmExothermicProcess = ConvertBool(AllData(1676, DI))
    End Function

    'ad
    Public Function ThrmEndothermicProcess(ByVal DI As Integer) As Boolean
        ThrmEndothermicProcess = ConvertBool(AllData(1677, DI))
    End Function

    'ad
    Public Function ThrmSpecifyAverageT(ByVal DI As Integer) As Boolean
        ThrmSpecifyAverageT = ConvertBool(AllData(1678, DI))
    End Function

    'ad
    Public Function ThrmSpecifyInletTflows(ByVal DI As Integer) As Boolean
        ThrmSpecifyInletTflows = ConvertBool(AllData(1679, DI))
    End Function

    'ad
    Public Function ThrmHeatGenPerMass(ByVal DI As Integer) As Double
        ' With neither process flag set there is no heat generation, whatever is stored in slot
        ' 1680.
        If Not ThrmExothermicProcess(DI) And Not ThrmEndothermicProcess(DI) Then
            ThrmHeatGenPerMass = 0.0#
        Else
            Dim V As Double = ConvertDbl(AllData(1680, DI))
            ' The flags set the sign, not the entry: exothermic makes the value positive and
            ' endothermic makes it negative, so -5 with exothermic gives 5. If both flags are set,
            ' the endothermic step runs last and the result is negative.
            If ThrmExothermicProcess(DI) Then
                V = Math.Abs(V)
            End If
            If ThrmEndothermicProcess(DI) Then
                V = -Math.Abs(V)
            End If
            ' The signed value is written back so that slot 1680 matches what the calculations
            ' use.
            AllData(1680, DI) = V
            ThrmHeatGenPerMass = V
        End If
    End Function

    'ad
    Public Function ThrmHeatGenTotal(ByVal DI As Integer) As Double
        ThrmHeatGenTotal = ConvertDbl(AllData(1681, DI))
    End Function

    'ad
    Public Function ThrmAgitatorPowerInput(ByVal DI As Integer) As Double
        ThrmAgitatorPowerInput = ConvertDbl(AllData(1682, DI))
    End Function

    'ad
    Public Function ThrmNetPowerInput(ByVal DI As Integer) As Double
        ThrmNetPowerInput = ConvertDbl(AllData(1683, DI))
    End Function

    'ad
    Public Function ThermalFluidDensity(ByVal DI As Integer) As Double
        ' A density that is not positive is replaced by the value in column 0 of AllData, and that
        ' value is stored for this design. If column 0 is not positive either, the result stays
        ' non-positive.
        Dim V As Double = ConvertDbl(AllData(1684, DI))
        If V <= 0.0# Then
            AllData(1684, DI) = AllData(1684, 0)
            V = ConvertDbl(AllData(1684, DI))
        End If
        ThermalFluidDensity = V
    End Function

    'ad
    Public Function ThermalFluidViscosity(ByVal DI As Integer) As Double
        ' This uses the same column 0 fallback as ThermalFluidDensity.
        Dim V As Double = ConvertDbl(AllData(1685, DI))
        If V <= 0.0# Then
            AllData(1685, DI) = AllData(1685, 0)
            V = ConvertDbl(AllData(1685, DI))
        End If
        ThermalFluidViscosity = V
    End Function

    'ad
    Public Function ThermalFluidHeatCP(ByVal DI As Integer) As Double
        ' This uses the same column 0 fallback as ThermalFluidDensity.
        Dim V As Double = ConvertDbl(AllData(1686, DI))
        If V <= 0.0# Then
            AllData(1686, DI) = AllData(1686, 0)
            V = ConvertDbl(AllData(1686, DI))
        End If
        ThermalFluidHeatCP = V
    End Function

    'ad
    Public Function ThermalFluidConductivityK(ByVal DI As Integer) As Double
        ' This uses the same column 0 fallback as ThermalFluidDensity.
        Dim V As Double = ConvertDbl(AllData(1687, DI))
        If V <= 0.0# Then
            AllData(1687, DI) = AllData(1687, 0)
            V = ConvertDbl(AllData(1687, DI))
        End If
        ThermalFluidConductivityK = V
    End Function

    'ad
    Public Function ThrmInletTwallJacket(ByVal DI As Integer) As Double
        ThrmInletTwallJacket = ConvertDbl(AllData(1688, DI))
    End Function

    'ad
    Public Function ThrmInletTwallJacketK(ByVal DI As Integer) As Double
        ' Stored temperatures are in Celsius, and adding 273.15 gives Kelvin; for example, 25
        ' becomes 298.15.
        ThrmInletTwallJacketK = ConvertDbl(AllData(1688, DI)) + 273.15
    End Function

    'ad
    Public Function ThrmInletTbottomJacket(ByVal DI As Integer) As Double
        ThrmInletTbottomJacket = ConvertDbl(AllData(1689, DI))
    End Function

    'ad
    Public Function ThrmInletTbottomJacketK(ByVal DI As Integer) As Double
        ThrmInletTbottomJacketK = ConvertDbl(AllData(1689, DI)) + 273.15
    End Function

    'ad
    Public Function ThrmInletTinternals(ByVal DI As Integer) As Double
        ThrmInletTinternals = ConvertDbl(AllData(1690, DI))
    End Function

    'ad
    Public Function ThrmInletTinternalsK(ByVal DI As Integer) As Double
        ThrmInletTinternalsK = ConvertDbl(AllData(1690, DI)) + 273.15
    End Function

    'ad
    Public Function ThrmOutflowTwallJacket(ByVal DI As Integer) As Double
        ThrmOutflowTwallJacket = ConvertDbl(AllData(1691, DI))
    End Function

    'ad
    Public Function ThrmOutflowTwallJacketK(ByVal DI As Integer) As Double
        ThrmOutflowTwallJacketK = ConvertDbl(AllData(1691, DI)) + 273.15
    End Function

    'ad
    Public Function ThrmOutflowTbottomJacket(ByVal DI As Integer) As Double
        ThrmOutflowTbottomJacket = ConvertDbl(AllData(1692, DI))
    End Function

    'ad
    Public Function ThrmOutflowTbottomJacketK(ByVal DI As Integer) As Double
        ThrmOutflowTbottomJacketK = ConvertDbl(AllData(1692, DI)) + 273.15
    End Function

    'ad
    Public Function ThrmOutflowTcoils(ByVal DI As Integer) As Double
        ThrmOutflowTcoils = ConvertDbl(AllData(1693, DI))
    End Function

    'ad
    Public Function ThrmOutflowTcoilsK(ByVal DI As Integer) As Double
        ThrmOutflowTcoilsK = ConvertDbl(AllData(1693, DI)) + 273.15
    End Function

    'ad
    Public Function ThrmTotalFlowWallJacket(ByVal DI As Integer) As Double
        ThrmTotalFlowWallJacket = ConvertDbl(AllData(1694, DI))
    End Function

    'ad
    Public Function ThrmTotalFlowBottomJacket(ByVal DI As Integer) As Double
        ThrmTotalFlowBottomJacket = ConvertDbl(AllData(1695, DI))
    End Function

    'ad
    Public Function ThrmTotalFlowCoils(ByVal DI As Integer) As Double
        ThrmTotalFlowCoils = ConvertDbl(AllData(1696, DI))
    End Function

    'ad
    Public Function ThrmNrStreamsWallJacket(ByVal DI As Integer) As Integer
        ' There is always at least one stream. A zero, negative or empty count is stored as 1
        ' before reading, so per-stream divisions never see 0.
        If ConvertInt(AllData(1697, DI)) <= 0 Then
            AllData(1697, DI) = "1"
        End If
        ThrmNrStreamsWallJacket = ConvertInt(AllData(1697, DI))
    End Function

    'ad
    Public Function ThrmNrStreamsBottomJacket(ByVal DI As Integer) As Integer
        ' This applies the same minimum of one stream as the wall jacket.
        If ConvertInt(AllData(1698, DI)) <= 0 Then
            AllData(1698, DI) = "1"
        End If
        ThrmNrStreamsBottomJacket = ConvertInt(AllData(1698, DI))
    End Function

    'ad
    Public Function ThrmNrStreamsCoils(ByVal DI As Integer) As Integer
        ' This applies the same minimum of one stream as the wall jacket.
        If ConvertInt(AllData(1699, DI)) <= 0 Then
            AllData(1699, DI) = "1"
        End If
        ThrmNrStreamsCoils = ConvertInt(AllData(1699, DI))
    End Function

    'ad
    Public Function ThrmFlowPerStreamWallJacket(ByVal DI As Integer) As Double
        ThrmFlowPerStreamWallJacket = ConvertDbl(AllData(1700, DI))
    End Function

    'ad
    Public Function ThrmFlowPerStreamBottomJacket(ByVal DI As Integer) As Double
        ThrmFlowPerStreamBottomJacket = ConvertDbl(AllData(1701, DI))
    End Function

    'ad
    Public Function ThrmFlowPerStreamCoils(ByVal DI As Integer) As Double
        ThrmFlowPerStreamCoils = ConvertDbl(AllData(1702, DI))
    End Function

    'ad
    Public Function ThrmEffectivenessBottomJacket(ByVal DI As Integer) As Double
        If Not CustomAdjustHTrateEnabled(DI) Then
            ThrmEffectivenessBottomJacket = 1.0#
        Else
            Dim CAN1 As Double = ConvertDbl(AllData(1704, DI))
            If CAN1 <= 0.0# Then
                AllData(1704, DI) = "1"
                CAN1 = 1.0#
            End If
            ThrmEffectivenessBottomJacket = CAN1
        End If
    End Function

    'ad
    Public Function ThrmEffectivenessWallJacket(ByVal DI As Integer) As Double
        If Not CustomAdjustHTrateEnabled(DI) Then
            ThrmEffectivenessWallJacket = 1.0#
        Else
            Dim CAN1 As Double = ConvertDbl(AllData(1703, DI))
            If CAN1 <= 0.0# Then
                AllData(1703, DI) = "1"
                CAN1 = 1.0#
            End If
            ThrmEffectivenessWallJacket = CAN1
        End If
    End Function

    'ad
    Public Function ThrmEffectivenessCoils(ByVal DI As Integer) As Double
        If Not CustomAdjustHTrateEnabled(DI) Then
            ThrmEffectivenessCoils = 1.0#
        Else
            Dim CAN1 As Double = ConvertDbl(AllData(1705, DI))
            If CAN1 <= 0.0# Then
                AllData(1705, DI) = "1"
                CAN1 = 1.0#
            End If
            ThrmEffectivenessCoils = CAN1
        End If
    End Function

    'ad
    Public Function ThrmDescriptionWallJacket(ByVal DI As Integer) As String
        ThrmDescriptionWallJacket = AllData(1706, DI).Trim
    End Function

    'ad
    Public Function ThrmDescriptionBottomJacket(ByVal DI As Integer) As String
        ThrmDescriptionBottomJacket = AllData(1707, DI).Trim
    End Function

    'ad
    Public Function ThrmDescriptionCoils(ByVal DI As Integer) As String
        ThrmDescriptionCoils = AllData(1708, DI).Trim
    End Function

    'ad
    Public Function ThrmFoulingResWallJacket(ByVal DI As Integer) As Double
        ThrmFoulingResWallJacket = ConvertDbl(AllData(1709, DI))
    End Function

    'ad
    Public Function ThrmFoulingResBottomJacket(ByVal DI As Integer) As Double
        ThrmFoulingResBottomJacket = ConvertDbl(AllData(1710, DI))
    End Function

    'ad
    Public Function ThrmFoulingResCoils(ByVal DI As Integer) As Double
        ThrmFoulingResCoils = ConvertDbl(AllData(1711, DI))
    End Function

    'ad
    Public Function HydServiceFctrForReport(ByVal i As Integer, ByVal DI As Integer) As String
        ' This is the raw text of the service factor slot that MinServiceFactor and
        ' MinServiceFactorAD also read.
        HydServiceFctrForReport = AllData(1478 + i, DI)
    End Function

    'ad
    Public Function MotorSpeedControlAD(ByVal i As Integer, ByVal DI As Integer) As String
        MotorSpeedControlAD = AllData(1637 + i, DI).Trim
    End Function

    'ad
    Public Function MotorSpeedRangeAD(ByVal i As Integer, ByVal DI As Integer) As String
        MotorSpeedRangeAD = AllData(1641 + i, DI).Trim
    End Function

    'ad
    Public Function VoltageHzAD(ByVal i As Integer, ByVal DI As Integer) As String
        VoltageHzAD = AllData(1645 + i, DI).Trim
    End Function


    'ad
    Public Function MotorCoverAD(ByVal i As Integer, ByVal DI As Integer) As String
        MotorCoverAD = AllData(1649 + i, DI).Trim
    End Function

    'ad
    Public Function DriveStyleMechAD(ByVal i As Integer, ByVal DI As Integer) As String
        DriveStyleMechAD = AllData(1653 + i, DI).Trim
    End Function

    'ad
    Public Function DriveLubricationAD(ByVal i As Integer, ByVal DI As Integer) As String
        DriveLubricationAD = AllData(1665 + i, DI).Trim
    End Function

    'ad
    Public Function PaintSystemAD(ByVal i As Integer, ByVal DI As Integer) As String
        PaintSystemAD = AllData(1657 + i, DI).Trim
    End Function

    'ad
    Public Function PaintColorAD(ByVal i As Integer, ByVal DI As Integer) As String
        PaintColorAD = AllData(1661 + i, DI).Trim
    End Function

    'ad
    Public Function WettedPartsNoteAD(ByVal DI As Integer) As String
        WettedPartsNoteAD = AllData(1674, DI).Trim
    End Function

    'ad
    Public Function SurfaceFinishAD(ByVal DI As Integer) As String
        SurfaceFinishAD = AllData(1673, DI).Trim
    End Function

    'ad
    Public Function FlangeStyleAD(ByVal i As Integer, ByVal DI As Integer) As String
        FlangeStyleAD = AllData(1228 + i, DI).Trim
    End Function

    'ad
    Public Function FlangeRatingAD(ByVal i As Integer, ByVal DI As Integer) As String
        FlangeRatingAD = AllData(1669 + i, DI).Trim
    End Function

    'ad
    Public Function DriveNoteAD(ByVal i As Integer, ByVal DI As Integer) As String
        DriveNoteAD = AllData(1224 + i, DI).Trim
    End Function

    'ad
    Public Function SealingAD(ByVal i As Integer, ByVal DI As Integer) As String
        SealingAD = AllData(1474 + i, DI).Trim
    End Function

    'ad
    Public Function ImpellerIsStillDefault(ByVal DI As Integer) As Boolean
        ImpellerIsStillDefault = ConvertBool(AllData(1629, DI))
    End Function


    'ad
    Public Function SieveAmountPassed1AD(ByVal DI As Integer) As Double
        ' The amount passed for each sieve is 10 slots after its aperture size; for example, sieve
        ' 1 is at 1589 and 1599.
        SieveAmountPassed1AD = ConvertDbl(AllData(1599, DI))
    End Function

    'ad
    Public Function SieveAmountPassed2AD(ByVal DI As Integer) As Double
        SieveAmountPassed2AD = ConvertDbl(AllData(1600, DI))
    End Function

    'ad
    Public Function SieveAmountPassed3AD(ByVal DI As Integer) As Double
        SieveAmountPassed3AD = ConvertDbl(AllData(1601, DI))
    End Function

    'ad
    Public Function SieveAmountPassed4AD(ByVal DI As Integer) As Double
        SieveAmountPassed4AD = ConvertDbl(AllData(1602, DI))
    End Function

    'ad
    Public Function SieveAmountPassed5AD(ByVal DI As Integer) As Double
        SieveAmountPassed5AD = ConvertDbl(AllData(1603, DI))
    End Function

    'ad
    Public Function SieveAmountPassed6AD(ByVal DI As Integer) As Double
        SieveAmountPassed6AD = ConvertDbl(AllData(1604, DI))
    End Function

    'ad
    Public Function SieveAmountPassed7AD(ByVal DI As Integer) As Double
        SieveAmountPassed7AD = ConvertDbl(AllData(1605, DI))
    End Function

    'ad
    Public Function SieveAmountPassed8AD(ByVal DI As Integer) As Double
        SieveAmountPassed8AD = ConvertDbl(AllData(1606, DI))
    End Function

    'ad
    Public Function SieveAmountPassed9AD(ByVal DI As Integer) As Double
        SieveAmountPassed9AD = ConvertDbl(AllData(1607, DI))
    End Function

    'ad
    Public Function SieveAmountPassed10AD(ByVal DI As Integer) As Double
        SieveAmountPassed10AD = ConvertDbl(AllData(1608, DI))
    End Function

    'ad
    Public Function SieveApertureSize1AD(ByVal DI As Integer) As Double
        SieveApertureSize1AD = ConvertDbl(AllData(1589, DI))
    End Function
    'ad
    Public Function SieveApertureSize2AD(ByVal DI As Integer) As Double
        SieveApertureSize2AD = ConvertDbl(AllData(1590, DI))
    End Function
    'ad
    Public Function SieveApertureSize3AD(ByVal DI As Integer) As Double
        SieveApertureSize3AD = ConvertDbl(AllData(1591, DI))
    End Function
    'ad
    Public Function SieveApertureSize4AD(ByVal DI As Integer) As Double
        SieveApertureSize4AD = ConvertDbl(AllData(1592, DI))
    End Function
    'ad
    Public Function SieveApertureSize5AD(ByVal DI As Integer) As Double
        SieveApertureSize5AD = ConvertDbl(AllData(1593, DI))
    End Function
    'ad
    Public Function SieveApertureSize6AD(ByVal DI As Integer) As Double
        SieveApertureSize6AD = ConvertDbl(AllData(1594, DI))
    End Function
    'ad
    Public Function SieveApertureSize7AD(ByVal DI As Integer) As Double
        SieveApertureSize7AD = ConvertDbl(AllData(1595, DI))
    End Function
    'ad
    Public Function SieveApertureSize8AD(ByVal DI As Integer) As Double
        SieveApertureSize8AD = ConvertDbl(AllData(1596, DI))
    End Function
    'ad
    Public Function SieveApertureSize9AD(ByVal DI As Integer) As Double
        SieveApertureSize9AD = ConvertDbl(AllData(1597, DI))
    End Function
    'ad
    Public Function SieveApertureSize10AD(ByVal DI As Integer) As Double
        SieveApertureSize10AD = ConvertDbl(AllData(1598, DI))
    End Function

    'ad
    Public Function DiameterD00AD(ByVal DI As Integer) As Double
        DiameterD00AD = ConvertDbl(AllData(1578, DI))
    End Function

    'ad
    Public Function DiameterD10AD(ByVal DI As Integer) As Double
        DiameterD10AD = ConvertDbl(AllData(1579, DI))
    End Function
    'ad
    Public Function DiameterD20AD(ByVal DI As Integer) As Double
        DiameterD20AD = ConvertDbl(AllData(1580, DI))
    End Function
    'ad
    Public Function DiameterD30AD(ByVal DI As Integer) As Double
        DiameterD30AD = ConvertDbl(AllData(1581, DI))
    End Function
    'ad
    Public Function DiameterD40AD(ByVal DI As Integer) As Double
        DiameterD40AD = ConvertDbl(AllData(1582, DI))
    End Function
    'ad
    Public Function DiameterD50AD(ByVal DI As Integer) As Double
        DiameterD50AD = ConvertDbl(AllData(1583, DI))
    End Function
    'ad
    Public Function DiameterD60AD(ByVal DI As Integer) As Double
        DiameterD60AD = ConvertDbl(AllData(1584, DI))
    End Function
    'ad
    Public Function DiameterD70AD(ByVal DI As Integer) As Double
        DiameterD70AD = ConvertDbl(AllData(1585, DI))
    End Function
    'ad
    Public Function DiameterD80AD(ByVal DI As Integer) As Double
        DiameterD80AD = ConvertDbl(AllData(1586, DI))
    End Function
    'ad
    Public Function DiameterD90AD(ByVal DI As Integer) As Double
        DiameterD90AD = ConvertDbl(AllData(1587, DI))
    End Function
    'ad
    Public Function DiameterD100AD(ByVal DI As Integer) As Double
        DiameterD100AD = ConvertDbl(AllData(1588, DI))
    End Function


    'ad
    Public Function CkD10AD(ByVal DI As Integer) As Boolean
        ' Each check box is 11 slots before its diameter, so D10 is at 1568 and 1579. D00 has no
        ' check box.
        CkD10AD = ConvertBool(AllData(1568, DI))
    End Function
    'ad
    Public Function CkD20AD(ByVal DI As Integer) As Boolean
        CkD20AD = ConvertBool(AllData(1569, DI))
    End Function
    'ad
    Public Function CkD30AD(ByVal DI As Integer) As Boolean
        CkD30AD = ConvertBool(AllData(1570, DI))
    End Function
    'ad
    Public Function CkD40AD(ByVal DI As Integer) As Boolean
        CkD40AD = ConvertBool(AllData(1571, DI))
    End Function
    'ad
    Public Function CkD50AD(ByVal DI As Integer) As Boolean
        CkD50AD = ConvertBool(AllData(1572, DI))
    End Function
    'ad
    Public Function CkD60AD(ByVal DI As Integer) As Boolean
        CkD60AD = ConvertBool(AllData(1573, DI))
    End Function
    'ad
    Public Function CkD70AD(ByVal DI As Integer) As Boolean
        CkD70AD = ConvertBool(AllData(1574, DI))
    End Function
    'ad
    Public Function CkD80AD(ByVal DI As Integer) As Boolean
        CkD80AD = ConvertBool(AllData(1575, DI))
    End Function
    'ad
    Public Function CkD90AD(ByVal DI As Integer) As Boolean
        CkD90AD = ConvertBool(AllData(1576, DI))
    End Function
    'ad
    Public Function CkD100AD(ByVal DI As Integer) As Boolean
        CkD100AD = ConvertBool(AllData(1577, DI))
    End Function

    'AD
    Public Function CompLock1ActiveAD(ByVal DI As Integer) As Boolean
        CompLock1ActiveAD = ConvertBool(AllData(1562, DI))
    End Function

    'ad
    Public Function SolidParticleMaterialFromListAD(ByVal DI As Integer) As Boolean
        SolidParticleMaterialFromListAD = ConvertBool(AllData(1109, DI))
    End Function

    'ad
    Public Function AddImpAtLiqLevelAD(ByVal DI As Integer) As Boolean
        AddImpAtLiqLevelAD = ConvertBool(AllData(1536, DI))
    End Function

    'ad
    Public Function AddSettledSolidsAD(ByVal DI As Integer) As Boolean
        AddSettledSolidsAD = ConvertBool(AllData(1537, DI))
    End Function

    'ad
    Public Function AddMixWhileDrainingAD(ByVal DI As Integer) As Boolean
        AddMixWhileDrainingAD = ConvertBool(AllData(1538, DI))
    End Function

    'ad
    Public Function AddSolidsImpactAD(ByVal DI As Integer) As Boolean
        AddSolidsImpactAD = ConvertBool(AllData(1539, DI))
    End Function

    'ad
    Public Function AddBoilingAD(ByVal DI As Integer) As Boolean
        AddBoilingAD = ConvertBool(AllData(1540, DI))
    End Function

    'ad
    Public Function AddLargeVolumeSolidsAD(ByVal DI As Integer) As Boolean
        AddLargeVolumeSolidsAD = ConvertBool(AllData(1541, DI))
    End Function

    'ad
    Public Function AddSurfaceVortexAD(ByVal DI As Integer) As Boolean
        AddSurfaceVortexAD = ConvertBool(AllData(1542, DI))
    End Function

    'ad
    Public Function AddFoamingAD(ByVal DI As Integer) As Boolean
        AddFoamingAD = ConvertBool(AllData(1543, DI))
    End Function

    'ad
    Public Function AddWaterTreatment(ByVal DI As Integer) As Boolean
        AddWaterTreatment = ConvertBool(AllData(1544, DI))
    End Function

    'ad
    Public Function AddChlorineAD(ByVal DI As Integer) As Boolean
        AddChlorineAD = ConvertBool(AllData(1545, DI))
    End Function

    'ad
    Public Function AddNote1AD(ByVal DI As Integer) As String
        ' Note numbers do not follow slot order: notes 1 and 2 are at slots 1548-1549, and notes 3
        ' and 4 are at 1546-1547.
        AddNote1AD = AllData(1548, DI)
    End Function

    'ad
    Public Function AddNote2AD(ByVal DI As Integer) As String
        AddNote2AD = AllData(1549, DI)
    End Function

    'ad
    Public Function AddNote3AD(ByVal DI As Integer) As String
        AddNote3AD = AllData(1546, DI)
    End Function

    'ad
    Public Function AddNote4AD(ByVal DI As Integer) As String
        AddNote4AD = AllData(1547, DI)
    End Function

    'ad
    Public Function WettedPartsMaxTensileStress(ByVal DI As Integer) As Double
        WettedPartsMaxTensileStress = ConvertDbl(AllData(1485, DI))
    End Function

    'ad
    Public Function WettedPartsMaxShearStress(ByVal DI As Integer) As Double
        WettedPartsMaxShearStress = ConvertDbl(AllData(1484, DI))
    End Function

    'ad
    Public Function WettedPartsElasticity(ByVal DI As Integer) As Double
        WettedPartsElasticity = ConvertDbl(AllData(1483, DI))
    End Function

    'ad
    Public Function WettedPartsDensity(ByVal DI As Integer) As Double
        WettedPartsDensity = ConvertDbl(AllData(1482, DI))
    End Function

    'ad
    Public Function MinServiceFactor(ByVal i As Integer, ByVal DI As Integer) As Double
        MinServiceFactor = ConvertDbl(AllData(1478 + i, DI))
    End Function

    'ad
    Public Function Seal(ByVal i As Integer, ByVal DI As Integer) As String
        Seal = AllData(1474 + i, DI).Trim
    End Function

    'ad
    Public Function BearingSpan(ByVal i As Integer, ByVal DI As Integer) As Double
        BearingSpan = ConvertDbl(AllData(1470 + i, DI))
    End Function

    'ad
    Public Function ShaftID(ByVal i As Integer, ByVal DI As Integer) As Double
        ' Only hollow shafts have an inside diameter; solid or unrecognised types give 0.
        Select Case AllData(1462 + i, DI)
            Case "Hollow", "Square Hollow"
                ShaftID = ConvertDbl(AllData(1466 + i, DI))
            Case Else
                ShaftID = 0.0#
        End Select
    End Function

    Public Function ShaftType(ByVal i As Integer, ByVal DI As Integer) As String
        ' Any unrecognised type text is reported as Solid.
        Select Case AllData(1462 + i, DI)
            Case "Hollow", "Solid", "Square Hollow", "Square Solid"
                ShaftType = AllData(1462 + i, DI)
            Case Else
                ShaftType = "Solid"
        End Select
    End Function

    'ad
    Public Function UserSpecifiedImpellerWeights(ByVal DI As Integer) As Boolean
        ' An empty entry defaults to True and is written back.
        If AllData(1495, DI) = "" Then
            AllData(1495, DI) = True
        End If
        UserSpecifiedImpellerWeights = ConvertBool(AllData(1495, DI))
    End Function

    'ad
    Public Function DetailedMechanicalDesign(ByVal DI As Integer) As Boolean
        DetailedMechanicalDesign = ConvertBool(AllData(1494, DI))
    End Function

    'ad
    Public Function AdditionalTechnicalData(ByVal DI As Integer) As Boolean
        AdditionalTechnicalData = ConvertBool(AllData(1675, DI))
    End Function

    'ad
    Public Function DrivePowerUseKwAD(ByVal i As Integer, ByVal DI As Integer) As Double
        ' Drive power values are 3 slots apart, so drive i reads 1245 + 3i. The gassed values
        ' start at 1257.
        DrivePowerUseKwAD = ConvertDbl(AllData(1245 + 3 * i, DI))
    End Function


    'ad
    Public Function DrivePowerUseGassedKwAD(ByVal i As Integer, ByVal DI As Integer) As Double
        DrivePowerUseGassedKwAD = ConvertDbl(AllData(1257 + 3 * i, DI))
    End Function

    'ad
    Public Function ThrustNumberAD(ByVal i As Integer, ByVal DI As Integer) As Double
        ThrustNumberAD = ConvertDbl(AllData(1350 + i, DI))
    End Function

    'ad
    Public Function ThrustForcePerImpellerAD(ByVal i As Integer, ByVal DI As Integer) As Double
        ThrustForcePerImpellerAD = ConvertDbl(AllData(1358 + i, DI))
    End Function

    'ad
    Public Function TotalThrustForceAD(ByVal i As Integer, ByVal DI As Integer) As Double
        TotalThrustForceAD = ConvertDbl(AllData(1366 + i, DI))
    End Function

    'ad
    Public Function AvgImpellerDistanceToBottomAD(ByVal i As Integer, ByVal DI As Integer) As Double
        AvgImpellerDistanceToBottomAD = ConvertDbl(AllData(1374 + i, DI))
    End Function


    'ad
    Public Function AvgImpellerDistanceToMountAD(ByVal i As Integer, ByVal DI As Integer) As Double
        AvgImpellerDistanceToMountAD = ConvertDbl(AllData(1382 + i, DI))
    End Function


    'AD
    Public Function MinServiceFactorADvalue(ByVal i As Integer, ByVal DI As Integer) As Double
        ' A stored number of 1 or more is returned as it is. Smaller values and non-numeric text
        ' go through the text path below, where empty text gives 0.
        If ConvertDbl(AllData(1478 + i, DI)) >= 1.0# Then
            MinServiceFactorADvalue = ConvertDbl(AllData(1478 + i, DI))
        Else
            Dim T As String = Trim(AllData(1478 + i, DI))
            If T = "" Then
                MinServiceFactorADvalue = 0.0#
            Else
                ' When the whole text converts to 0, only its first four characters are tried
                ' again; for example, 1.25 typical becomes 1.25.
                If ConvertDbl(T) = 0 Then
                    T = T.Substring(0, Math.Min(4, Len(T)))
                End If
                ' On the text path, values above 10 are capped at 10 and values under 1 give 0.
                If ConvertDbl(T) > 10.0# Then
                    MinServiceFactorADvalue = 10.0#
                ElseIf ConvertDbl(T) >= 1.0# Then
                    MinServiceFactorADvalue = ConvertDbl(T)
                Else
                    MinServiceFactorADvalue = 0.0#
                End If
            End If
        End If
    End Function

    'ad
    Public Function MinServiceFactorAD(ByVal i As Integer, ByVal DI As Integer) As String
        ' This is the display form of the same slot. Automatic, empty text and values under 1 all
        ' show Automatic, and values above 10 show 10.0. Other values use the format 0.0#, so 2
        ' shows 2.0 and 1.256 shows 1.26.
        If AllData(1478 + i, DI) = "Automatic" Then
            MinServiceFactorAD = "Automatic"
        Else
            Dim T As String = Trim(AllData(1478 + i, DI))
            If T = "" Then
                MinServiceFactorAD = "Automatic"
            Else
                If ConvertDbl(T) = 0 Then
                    T = T.Substring(0, Math.Min(4, Len(T)))
                End If
                If ConvertDbl(T) > 10.0# Then
                    MinServiceFactorAD = "10.0"
                ElseIf ConvertDbl(T) >= 1.0# Then
                    MinServiceFactorAD = Format(ConvertDbl(T), "0.0#")
                Else
                    MinServiceFactorAD = "Automatic"
                End If
            End If
        End If
    End Function


    'AD
    Public Function DimensionlessHydraulicForceAD(ByVal i As Integer, DI As Integer) As Double
        DimensionlessHydraulicForceAD = ConvertDbl(AllData(1390 + i, DI))
    End Function

    'AD
    Public Function HydraulicForcePerImpellerAD(ByVal i As Integer, DI As Integer) As Double
        ' A shaft with no submerged impellers has no hydraulic load, so the stored value is
        ' ignored and 0 is returned.
        If ImpCountSubmergedAD(i, DI) > 0 Then
            HydraulicForcePerImpellerAD = ConvertDbl(AllData(1398 + i, DI))
        Else
            HydraulicForcePerImpellerAD = 0.0#
        End If
    End Function

    'AD
    Public Function ImpellerBendingMomentTotalAD(ByVal i As Integer, DI As Integer) As Double
        ' A bending moment is returned only when at least one impeller on the shaft is submerged,
        ' as for the force.
        If ImpCountSubmergedAD(i, DI) > 0 Then
            ImpellerBendingMomentTotalAD = ConvertDbl(AllData(1406 + i, DI))
        Else
            ImpellerBendingMomentTotalAD = 0.0#
        End If
    End Function

    'AD
    Public Function ShaftNozzleHeightAD(ByVal i As Integer, DI As Integer) As Double
        ' Each shaft has 9 consecutive slots from 1414: nozzle height, automatic length flag,
        ' length, torque at full load, torque, gassed torque, axial force, direction and bending
        ' moment.
        ShaftNozzleHeightAD = ConvertDbl(AllData(1414 + 9 * i, DI))
    End Function

    'AD
    Public Function AutomaticShaftLengthAD(ByVal i As Integer, DI As Integer) As Boolean
        AutomaticShaftLengthAD = ConvertBool(AllData(1415 + 9 * i, DI))
    End Function

    'AD
    Public Function ShaftLengthAD(ByVal i As Integer, DI As Integer) As Double
        ShaftLengthAD = ConvertDbl(AllData(1416 + 9 * i, DI))
    End Function

    'AD
    Public Function ShaftTorqueAt100PctLoadAD(ByVal i As Integer, DI As Integer) As Double
        ShaftTorqueAt100PctLoadAD = ConvertDbl(AllData(1417 + 9 * i, DI))
    End Function

    'AD
    Public Function ShaftTorqueAD(ByVal i As Integer, DI As Integer) As Double
        ShaftTorqueAD = ConvertDbl(AllData(1418 + 9 * i, DI))
    End Function

    'AD
    Public Function ShaftTorqueGassedAD(ByVal i As Integer, DI As Integer) As Double
        ShaftTorqueGassedAD = ConvertDbl(AllData(1419 + 9 * i, DI))
    End Function

    'AD
    Public Function ShaftAxialForceAD(ByVal i As Integer, DI As Integer) As Double
        ShaftAxialForceAD = ConvertDbl(AllData(1420 + 9 * i, DI))
    End Function

    'AD
    Public Function ShaftAxialForceDirectionAD(ByVal i As Integer, DI As Integer) As String
        ShaftAxialForceDirectionAD = ConvertDbl(AllData(1421 + 9 * i, DI))
    End Function

    'AD
    Public Function ShaftBendingMomentAD(ByVal i As Integer, DI As Integer) As Double
        ShaftBendingMomentAD = ConvertDbl(AllData(1422 + 9 * i, DI))
    End Function

    'AD
    Public Function ShaftCombinedMomentAD(ByVal i As Integer, DI As Integer) As Double
        ShaftCombinedMomentAD = ConvertDbl(AllData(1450 + i, DI))
    End Function


    'AD
    Public Function PjsuAD(ByVal DI As Integer) As Double
        PjsuAD = ConvertDbl(AllData(1232, DI))
    End Function

    'AD
    Public Function PjsgAD(ByVal DI As Integer) As Double
        PjsgAD = ConvertDbl(AllData(1233, DI))
    End Function


    'AD
    Public Function AdditionalLevelIndicator1(ByVal DI As Integer) As Double
        AdditionalLevelIndicator1 = ConvertDbl(AllData(1221, DI))
    End Function

    'AD
    Public Function AdditionalLevelIndicator2(ByVal DI As Integer) As Double
        AdditionalLevelIndicator2 = ConvertDbl(AllData(1222, DI))
    End Function


    'AD
    Public Function VortexDepthAD(ByVal DI As Integer) As Double
        VortexDepthAD = ConvertDbl(AllData(1219, DI))
    End Function

    'AD
    Public Function VortexCalcOkAD(ByVal DI As Integer) As Boolean
        VortexCalcOkAD = ConvertBool(AllData(1220, DI))
    End Function

    'AD
    Public Function SuspNjsFloatingAD(ByVal DI As Integer) As Double
        SuspNjsFloatingAD = ConvertDbl(AllData(1217, DI))
    End Function

    'AD
    Public Function SuspNNjsFloatingAD(ByVal DI As Integer) As Double
        SuspNNjsFloatingAD = ConvertDbl(AllData(1218, DI))
    End Function

    'AD
    Public Function SuspNjsJoostenAD(ByVal DI As Integer) As Double
        SuspNjsJoostenAD = ConvertDbl(AllData(1213, DI))
    End Function

    'AD
    Public Function SuspNNjsJoostenAD(ByVal DI As Integer) As Double
        SuspNNjsJoostenAD = ConvertDbl(AllData(1214, DI))
    End Function

    'AD
    Public Function SuspNjsTakahashiAD(ByVal DI As Integer) As Double
        SuspNjsTakahashiAD = ConvertDbl(AllData(1215, DI))
    End Function

    'AD
    Public Function SuspNNjsTakahashiAD(ByVal DI As Integer) As Double
        SuspNNjsTakahashiAD = ConvertDbl(AllData(1216, DI))
    End Function


    'AD
    Public Function SdDiffusivity(ByVal DI As Integer) As Double
        SdDiffusivity = ConvertDbl(AllData(1204, DI))
    End Function

    'AD
    Public Function SDkSL(ByVal DI As Integer) As Double
        SDkSL = ConvertDbl(AllData(1205, DI))
    End Function

    'AD
    Public Function SdAp(ByVal DI As Integer) As Double
        SdAp = ConvertDbl(AllData(1206, DI))
    End Function

    'AD
    Public Function SdkSLa(ByVal DI As Integer) As Double
        SdkSLa = ConvertDbl(AllData(1207, DI))
    End Function

    'AD
    Public Function SdInitialRateOfDissolution(ByVal DI As Integer) As Double
        SdInitialRateOfDissolution = ConvertDbl(AllData(1208, DI))
    End Function


    'AD
    Public Function SdTotalDissolutionTime(ByVal DI As Integer) As Double
        SdTotalDissolutionTime = ConvertDbl(AllData(1209, DI))
    End Function

    Public Function SdTotalDissolutionTimeGassed(DI As Integer) As Double
        SdTotalDissolutionTimeGassed = ConvertDbl(AllData(1212, DI))
    End Function

    Public Function SdMessage(DI As Integer) As String
        SdMessage = AllData(1210, DI)
    End Function


    'ad
    Public Function SdSolubility(ByVal DI As Integer) As Double
        SdSolubility = ConvertDbl(AllData(1211, DI))
    End Function

    'ad
    Public Function CustomCorrs(ByVal DI As Integer) As Boolean
        CustomCorrs = ConvertBool(AllData(1189, DI))
    End Function


    'AD
    Public Function MinimumO2Liquid_AD(ByVal DI As Integer) As Double
        MinimumO2Liquid_AD = ConvertDbl(AllData(1125, DI))
    End Function

    'AD
    Public Function TargetOTR_AD(ByVal DI As Integer) As Double
        TargetOTR_AD = ConvertDbl(AllData(1126, DI))
    End Function


    'AD
    Public Function SufficientO2InflowForOTRatC0(DI As Integer) As Boolean
        SufficientO2InflowForOTRatC0 = ConvertBool(AllData(1129, DI))
    End Function

    'AD
    Public Function AirO2MoleFraction(DI As Integer) As Double
        AirO2MoleFraction = ConvertDbl(AllData(1127, DI))
    End Function

    'AD
    Public Function CO2ReturnFraction(DI As Integer) As Double
        CO2ReturnFraction = ConvertDbl(AllData(1128, DI))
    End Function

    'AD
    Public Function KlaStandardAD(DI As Integer) As Double
        ' Slots 619 and 620 are shared with GasDispKlaProcessFluidCond and
        ' GasDispKlaWaterStandardCond, so writing either pair changes both.
        KlaStandardAD = ConvertDbl(AllData(620, DI))
    End Function

    'AD
    Public Function KlaActualAD(DI As Integer) As Double
        KlaActualAD = ConvertDbl(AllData(619, DI))
    End Function

    'AD
    Public Function KlaCustomAD(DI As Integer) As Double
        KlaCustomAD = ConvertDbl(AllData(1113, DI))
    End Function

    'AD
    Public Function KlaA(DI As Integer) As Double
        KlaA = ConvertDbl(AllData(1110, DI))
    End Function

    'AD
    Public Function KlaB(DI As Integer) As Double
        KlaB = ConvertDbl(AllData(1111, DI))
    End Function

    'AD
    Public Function KlaC(DI As Integer) As Double
        KlaC = ConvertDbl(AllData(1112, DI))
    End Function

    'AD
    Public Function PowerMassUngassed(DI As Integer) As Double
        PowerMassUngassed = ConvertDbl(AllData(1114, DI))
    End Function

    'AD
    Public Function PowerMassGassed(DI As Integer) As Double
        PowerMassGassed = ConvertDbl(AllData(1115, DI))
    End Function

    'AD
    Public Function HoldupA(DI As Integer) As Double
        HoldupA = ConvertDbl(AllData(1116, DI))
    End Function

    'AD
    Public Function HoldupB(DI As Integer) As Double
        HoldupB = ConvertDbl(AllData(1117, DI))
    End Function

    'AD
    Public Function HoldupC(DI As Integer) As Double
        HoldupC = ConvertDbl(AllData(1118, DI))
    End Function

    'AD
    Public Function HoldupCustom(DI As Integer) As Double
        HoldupCustom = ConvertDbl(AllData(1119, DI))
    End Function

    'AD
    Public Function Cstar(DI As Integer) As Double
        Cstar = ConvertDbl(AllData(1120, DI))
    End Function

    'AD
    Public Function Cavg(DI As Integer) As Double
        Cavg = ConvertDbl(AllData(1121, DI))
    End Function

    'AD
    Public Function MTR(DI As Integer) As Double
        MTR = ConvertDbl(AllData(1122, DI))
    End Function

    'AD
    Public Function MTRcustom(DI As Integer) As Double
        MTRcustom = ConvertDbl(AllData(1123, DI))
    End Function

    'AD
    Public Function HenryC(DI As Integer) As Double
        ' Only a positive constant is kept. Anything else is cleared to an empty string in AllData
        ' and reported as 0.
        If ConvertDbl(AllData(1124, DI)) > 0.0# Then
            HenryC = ConvertDbl(AllData(1124, DI))
        Else
            AllData(1124, DI) = ""
            HenryC = 0.0#
        End If
    End Function

    'AD
    Public Function TargetOTR(DI As Integer) As Double
        ' This reads the same slot, 1126, as TargetOTR_AD.
        TargetOTR = ConvertDbl(AllData(1126, DI))
    End Function

    'AD
    Public Function ViscTempExponentB(DI As Integer) As Double
        ViscTempExponentB = ConvertDbl(AllData(1089, DI))
    End Function

    'AD
    Public Function DropVolumePercent(DI As Integer) As Double
        DropVolumePercent = ConvertDbl(AllData(1080, DI))
    End Function

    'AD
    Public Function DropSize(DI As Integer) As Double
        DropSize = ConvertDbl(AllData(1079, DI))
    End Function

    'AD
    Public Function LiquidFlowRate(DI As Integer) As Double
        LiquidFlowRate = ConvertDbl(AllData(95, DI))
    End Function

    'AD
    Public Function LiquidFlowRateString(DI As Integer) As String
        ' Slot 95 holds the flow per second. Metric display multiplies by 3600 for per hour or by
        ' 60 for per minute, and otherwise shows the per-second value. If both menu items are
        ' checked, the per-minute factor wins because it is applied last.
        If MetricUnits Then
            Dim F As Double = 1.0#
            If AppMain.TsFlowRateM3HR.Checked Then
                F = 3600.0#
            End If
            If AppMain.TsFlowRateM3MIN.Checked Then
                F = 60.0#
            End If
            LiquidFlowRateString = PFN(F * ConvertDbl(AllData(95, DI)))
        Else
            ' The factor converts cubic metres per second to US gallons per minute; for example,
            ' 0.01 gives about 158.5.
            LiquidFlowRateString = PFN(ConvertDbl(AllData(95, DI)) * 15850.32314)
        End If
    End Function

    'AD
    Public Function InterfacialTension(DI As Integer) As Double
        InterfacialTension = ConvertDbl(AllData(1072, DI))
    End Function

    'AD
    Public Function KinematicViscosity(DI As Integer) As Double
        ' This is the effective viscosity divided by the primary liquid density. Both are Double,
        ' so a zero density gives an infinite or NaN result rather than an exception.
        KinematicViscosity = EffectiveViscosity(DI) / Density(0, DI)
    End Function

    'AD
    Public Function EffectiveViscosity(DI As Integer) As Double
        EffectiveViscosity = AverageImpVisc(DI)
    End Function

    'AD
    Public Function ThreeLevelVesselAndNotConical(DI As Integer) As Boolean
        If ThreeLevelVessel(DI) And Not ConicalVessel(DI) Then
            ThreeLevelVesselAndNotConical = True
        Else
            ThreeLevelVesselAndNotConical = False
        End If
    End Function

    'AD
    Public Function ThreeLevelVessel(DI As Integer) As Boolean
        ' Any style whose name contains LEVEL, in any letter case, counts, plus the conical style.
        ' Conical vessels therefore also take the level-dependent paths.
        If VesselStyleAD(DI).ToUpper.Contains("LEVEL") Or VesselStyleAD(DI) = "Cylindrical - Conical" Then
            ThreeLevelVessel = True
        Else
            ThreeLevelVessel = False
        End If
    End Function

    'AD
    Public Function ConicalVessel(DI As Integer) As Boolean
        If VesselStyleAD(DI) = "Cylindrical - Conical" Then
            ConicalVessel = True
        Else
            ConicalVessel = False
        End If
    End Function

    'AD
    Public Function HorizontalVessel(DI As Integer) As Boolean
        ' This matches any style containing HORIZ in any letter case, such as Cylindrical -
        ' Horizontal.
        If VesselStyleAD(DI).ToUpper.Contains("HORIZ") Then
            HorizontalVessel = True
        Else
            HorizontalVessel = False
        End If
    End Function

    'AD
    Public Function RectangularVessel(DI As Integer) As Boolean
        If VesselStyleAD(DI).ToUpper.Contains("RECTANG") Then      'rectangular, rectangular - stacked
            RectangularVessel = True
        Else
            RectangularVessel = False
        End If
    End Function

    'AD
    Public Function CylindricalVessel(DI As Integer) As Boolean
        ' Only an exact match counts, so Cylindrical - Multilevel and the other cylindrical
        ' variants are not included.
        If VesselStyleAD(DI).ToUpper = "CYLINDRICAL" Then
            CylindricalVessel = True
        Else
            CylindricalVessel = False
        End If
    End Function


    'AD
    Public Function SphericalVessel(DI As Integer) As Boolean
        Dim F As Boolean = False
        If VesselStyleAD(DI).ToUpper = "CYLINDRICAL" Then
            If BottomStyle(DI) = "Hemispherical" Then
                If TopHeadStyle(DI) = "Hemispherical" Then
                    ' A cylinder with two hemispherical heads counts as a sphere when the straight
                    ' side is at most 10% of the diameter, so T = 2 allows a straight side of up
                    ' to 0.2.
                    If StraightSide(0, DI) <= 0.1 * VesselT(0, DI) Then
                        F = True
                    End If
                End If
            End If
        End If
        SphericalVessel = F
    End Function


    'AD
    Public Function VesselBeam(DI As Integer) As Double
        Select Case VesselStyle(DI)
            Case "Cylindrical"
                VesselBeam = VesselT(0, DI)
            Case "Cylindrical - Horizontal"
                ' A horizontal vessel's beam is its length along the axis: the straight side plus
                ' both head depths.
                VesselBeam = StraightSide(0, DI) + BottomDepth(DI) + TopHeadDepth(DI)
            Case "Cylindrical - Multilevel", "Cylindrical - Conical"
                ' Level and conical vessels take the larger of the two diameters.
                VesselBeam = Math.Max(VesselT(0, DI), VesselT(1, DI))
            Case "Rectangular", "Rectangular - Stacked"
                VesselBeam = Math.Max(VesselWidth(DI), VesselLength(DI))
            Case Else
                ' Unknown styles are treated like rectangular ones.
                VesselBeam = Math.Max(VesselWidth(DI), VesselLength(DI))
        End Select
    End Function



    'AD
    Public Function VesselBeamAtHeight(Ht As Double, DI As Integer) As Double
        If ThreeLevelVessel(DI) Then
            ' For three-level vessels the height is measured from the vessel bottom. At or above
            ' the bottom depth plus both lower straight sides, the top diameter T(0) applies. At
            ' or below the bottom depth plus StraightSide(2), the lower diameter T(1) applies. In
            ' between, InterpolateLinear works across those two band edges.
            If Ht >= BottomDepth(DI) + StraightSide(2, DI) + StraightSide(1, DI) Then
                VesselBeamAtHeight = VesselT(0, DI)
            ElseIf Ht <= BottomDepth(DI) + StraightSide(2, DI) Then
                VesselBeamAtHeight = VesselT(1, DI)
            Else
                Dim Ht1 As Double = BottomDepth(DI) + StraightSide(2, DI) + StraightSide(1, DI)
                Dim T1 As Double = VesselT(0, DI)
                Dim Ht2 As Double = BottomDepth(DI) + StraightSide(2, DI)
                Dim T2 As Double = VesselT(1, DI)
                VesselBeamAtHeight = AppMainCODE.InterpolateLinear(Ht, Ht1, T1, Ht2, T2)
            End If
        Else
            ' Other styles use one beam for every height.
            VesselBeamAtHeight = VesselBeam(DI)
        End If
    End Function

    'AD
    Public Function VesselHeight(DI As Integer) As Double
        Select Case VesselStyle(DI)
            Case "Cylindrical"
                VesselHeight = StraightSide(0, DI) + BottomDepth(DI) + TopHeadDepth(DI)
            Case "Cylindrical - Horizontal"
                ' A horizontal vessel lies on its side, so its height is its diameter.
                VesselHeight = VesselT(0, DI)
            Case "Rectangular"
                VesselHeight = StraightSide(0, DI) + BottomDepth(DI) + TopHeadDepth(DI)
            Case "Cylindrical - Conical"
                ' The conical style keeps its straight side in level 1, slot 49.
                VesselHeight = StraightSide(1, DI) + BottomDepth(DI) + TopHeadDepth(DI)
            Case Else
                ' Multilevel and other styles add all their straight sides through
                ' StraightSideTotalHeight.
                VesselHeight = BottomDepth(DI) + StraightSideTotalHeight(DI) + TopHeadDepth(DI)
        End Select
    End Function


    'AD
    Public Function ImpCavernDT(ByVal i As Integer, ByVal DI As Integer) As Double
        ImpCavernDT = ConvertDbl(AllData(1090 + i, DI))
    End Function


    'AD
    Public Function CavernVolumePct(ByVal DI As Integer) As Double
        ' The result is held between 0 and 100, and anything above 99 counts as the full vessel.
        ' For example, 99.5 gives 100 and -3 gives 0.
        If ConvertDbl(AllData(1078, DI)) > 99 Then
            CavernVolumePct = 100.0#
        Else
            CavernVolumePct = Math.Max(0.0#, ConvertDbl(AllData(1078, DI)))
        End If
    End Function

    'AD
    Public Function CavernVolumePctTextString(ByVal DI As Integer) As String
        ' Only yield-stress fluids with positive total power and positive operating volume get a
        ' cavern band; otherwise the text is empty.
        If ViscosityModel(0, DI) <> "Yield Stress" Or PowerTotal(DI) <= 0.0# Or VolumeOperating(DI) <= 0.0# Then
            CavernVolumePctTextString = ""
        Else
            ' A yield-stress model without a positive yield stress gives NA.
            If YieldStress(0, DI) <= 0.0# Then
                CavernVolumePctTextString = "NA"
            Else
                Dim V As Double = CavernVolumePct(DI)
                ' Bands are 10% wide from 10% upward, with 5-10% and 0-5% at the bottom; for
                ' example, 47 gives 40-50%.
                If V >= 99.0# Then
                    CavernVolumePctTextString = "100%"
                ElseIf V >= 90.0# Then
                    CavernVolumePctTextString = "90-100%"
                ElseIf V >= 80.0# Then
                    CavernVolumePctTextString = "80-90%"
                ElseIf V >= 70.0# Then
                    CavernVolumePctTextString = "70-80%"
                ElseIf V >= 60.0# Then
                    CavernVolumePctTextString = "60-70%"
                ElseIf V >= 50.0# Then
                    CavernVolumePctTextString = "50-60%"
                ElseIf V >= 40.0# Then
                    CavernVolumePctTextString = "40-50%"
                ElseIf V >= 30.0# Then
                    CavernVolumePctTextString = "30-40%"
                ElseIf V >= 20.0# Then
                    CavernVolumePctTextString = "20-30%"
                ElseIf V >= 10.0# Then
                    CavernVolumePctTextString = "10-20%"
                ElseIf V >= 5.0# Then
                    CavernVolumePctTextString = "5-10%"
                Else
                    CavernVolumePctTextString = "0-5%"
                End If
            End If
        End If
    End Function


    'AD
    Public Function SG(ByVal DI As Integer) As Double                               'specific gravity used in calculations
        ' When solids are suspended, the heavier of liquid density and mixture density is used.
        ' Dividing by 1000 gives the ratio; for example, 1100 gives 1.1.
        If SolidSuspension(DI) Then
            SG = Math.Max(Density(0, DI), MixtureDensity(DI)) / 1000.0#
        Else
            SG = Density(0, DI) / 1000.0#
        End If
    End Function

    'AD
    Public Function ImpRho(ByVal i As Integer, ByVal DI As Integer) As Double
        ' The same density is returned for every impeller; i has no effect on the result.
        If SolidSuspension(DI) Then
            ImpRho = Math.Max(Density(0, DI), MixtureDensity(DI))
        Else
            ImpRho = Density(0, DI)
        End If
    End Function

    'AD
    Public Function ImpShaftDiameter(ByVal i As Integer, ByVal DI As Integer) As Double
        ' Shaft diameter, speed and critical speed come from the drive the impeller is attached
        ' to, not from the impeller's own slots.
        ImpShaftDiameter = ShaftDiameter(ImpConnectedDrive(i, DI), DI)
    End Function

    'AD
    Public Function ImpRPS(ByVal i As Integer, ByVal DI As Integer) As Double
        ImpRPS = DriveRPS(ImpConnectedDrive(i, DI), DI)
    End Function

    'AD
    Public Function ImpRPM(ByVal i As Integer, ByVal DI As Integer) As Double
        ImpRPM = DriveRPM(ImpConnectedDrive(i, DI), DI)
    End Function

    'ad
    Public Function Projekt(ByVal i As Integer) As String
        ' This overload always reads design column 6.
        Dim AD As String = AllData(10 + i, 6)
        If AD <> "" Then
            ' Stored text uses the marker [NL] for line breaks, and it is expanded to CR LF here.
            ' Empty text is returned unchanged.
            AD = AD.Replace("[NL]", vbCrLf)
        End If
        Projekt = AD
    End Function

    'ad
    Public Function Projekt(ByVal i As Integer, DI As Integer) As String
        Dim AD As String = AllData(10 + i, DI)
        If AD <> "" Then
            AD = AD.Replace("[NL]", vbCrLf)
        End If
        Projekt = AD
    End Function

    'ad
    Public Function SurfaceTreatment(ByVal DI As Integer) As String
        SurfaceTreatment = AllData(651, DI)
    End Function

    'ad
    Public Function LiquidInteraction(ByVal DI As Integer) As String
        LiquidInteraction = AllData(653, DI)
    End Function
    '**********************************************************************************
    'BASIC INPUT     BASIC INPUT     BASIC INPUT     BASIC INPUT     BASIC INPUT 
    '**********************************************************************************

    'ad
    Public Function Industry(ByVal DI As Integer) As String
        ' The [NL] markers are expanded to CR LF in the same way as in Projekt.
        If AllData(23, DI) <> "" Then
            Industry = AllData(23, DI).Replace("[NL]", vbCrLf)
        Else
            Industry = AllData(23, DI)
        End If
    End Function
    'ad
    Public Function Application(ByVal DI As Integer) As String
        Dim AD As String = AllData(24, DI)
        If AD <> "" Then
            AD = AD.Replace("[NL]", vbCrLf)
        End If
        Application = AD
    End Function
    'ad
    Public Function ProcessDescription(ByVal DI As Integer) As String
        Dim AD As String = AllData(25, DI)
        If AD <> "" Then
            AD = AD.Replace("[NL]", vbCrLf)
        End If
        ProcessDescription = AD
    End Function
    'ad
    Public Function DesignInfo(ByVal DI As Integer) As String
        Dim AD As String = AllData(26, DI)
        If AD <> "" Then
            AD = AD.Replace("[NL]", vbCrLf)
        End If
        DesignInfo = AD
    End Function

    'ad
    Public Function DesignNotes(ByVal DI As Integer) As String
        Dim AD As String = AllData(27, DI)
        If AD <> "" Then
            AD = AD.Replace("[NL]", vbCrLf)
        End If
        DesignNotes = AD
    End Function

    'ad
    Public Function Batch(ByVal DI As Integer) As Boolean
        Batch = ConvertBool(AllData(28, DI))
    End Function
    'ad
    Public Function ContSTR(ByVal DI As Integer) As Boolean
        ContSTR = ConvertBool(AllData(29, DI))
    End Function
    'ad
    Public Function GasDispersion(ByVal DI As Integer) As Boolean
        GasDispersion = ConvertBool(AllData(30, DI))
    End Function
    'ad
    Public Function SolidSuspension(ByVal DI As Integer) As Boolean
        SolidSuspension = ConvertBool(AllData(31, DI))
    End Function
    'ad
    Public Function LiquidDispersion(ByVal DI As Integer) As Boolean
        LiquidDispersion = ConvertBool(AllData(32, DI))
    End Function
    'ad
    Public Function HeatTransfer(ByVal DI As Integer) As Boolean
        HeatTransfer = ConvertBool(AllData(33, DI))
    End Function
    '*********************************************************************************
    'ad
    Public Function VesselStyleAD(ByVal DI As Integer) As String
        ' Slot 47 is the source. Slot 34 is overwritten with it on every call, so a value written
        ' only to slot 34 is lost on the next read. All the vessel style tests below go through
        ' this copy.
        AllData(34, DI) = AllData(47, DI)
        VesselStyleAD = AllData(34, DI)
    End Function
    'ad
    Public Function MixerStyle(ByVal DI As Integer) As String
        MixerStyle = AllData(35, DI)
    End Function
    'ad
    Public Function ShaftType(ByVal DI As Integer) As String
        ShaftType = AllData(36, DI)
    End Function
    'ad
    Public Function ImpellerSystem(ByVal DI As Integer) As String
        ImpellerSystem = AllData(37, DI)
    End Function
    'ad
    Public Function GlassLined(ByVal DI As Integer) As Boolean
        GlassLined = ConvertBool(AllData(38, DI))
    End Function
    'ad
    Public Function Sealing(ByVal DI As Integer) As String
        Sealing = AllData(39, DI)
    End Function
    'ad
    Public Function WettedPartsMaterial(ByVal DI As Integer) As String
        WettedPartsMaterial = AllData(41, DI)
    End Function
    'ad
    Public Function SteadyBearing(ByVal DI As Integer) As Boolean
        SteadyBearing = ConvertBool(AllData(42, DI))
    End Function

    'ad
    Public Function SteadyBearing(ByVal i As Integer, ByVal DI As Integer) As Boolean
        SteadyBearing = DriveShaftSteadyBearing(i, DI)
    End Function

    'ad
    Public Function BottomDrain(ByVal DI As Integer) As Boolean
        BottomDrain = ConvertBool(AllData(43, DI))
    End Function
    'ad
    Public Function StageDividers(ByVal DI As Integer) As Boolean
        StageDividers = ConvertBool(AllData(44, DI))
    End Function
    'ad
    Public Function DipTube(ByVal DI As Integer) As Boolean
        DipTube = ConvertBool(AllData(45, DI))
    End Function
    'ad
    Public Function DraftTube(ByVal DI As Integer) As Boolean
        DraftTube = ConvertBool(AllData(46, DI))
    End Function
    '*********************************************************************************
    'ad
    Public Function VesselStyle(ByVal DI As Integer) As String
        ' This reads slot 47 directly, without refreshing slot 34 the way VesselStyleAD does.
        VesselStyle = AllData(47, DI)
    End Function

    'ad
    Public Function StraightSide(ByVal i As Integer, ByVal DI As Integer) As Double
        ' Which levels carry a straight side depends on the style. Multilevel uses slots 48-50 for
        ' levels 0-2, conical has only level 1 (slot 49), and every other style has only level 0
        ' (slot 48). Levels a style does not use return 0, so a sum over all three levels stays
        ' correct for every style.
        If VesselStyleAD(DI) = "Cylindrical - Multilevel" Then
            StraightSide = ConvertDbl(AllData(48 + i, DI))
        ElseIf VesselStyleAD(DI) = "Cylindrical - Conical" Then
            If i = 1 Then
                StraightSide = ConvertDbl(AllData(48 + i, DI))
            Else
                StraightSide = 0.0#
            End If
        Else
            If i = 0 Then
                StraightSide = ConvertDbl(AllData(48 + i, DI))
            Else
                StraightSide = 0.0#
            End If
        End If
    End Function
    'ad
    Public Function StraightSideTotalHeight(ByVal DI As Integer) As Double
        Select Case VesselStyleAD(DI)
            Case "Cylindrical - Multilevel"
                ' This must stay in line with StraightSide: the total adds only the levels that
                ' the style uses.
                StraightSideTotalHeight = ConvertDbl(AllData(48, DI)) +
                    ConvertDbl(AllData(49, DI)) +
                    ConvertDbl(AllData(50, DI))
            Case "Cylindrical - Conical"
                StraightSideTotalHeight = ConvertDbl(AllData(49, DI))
            Case Else
                StraightSideTotalHeight = ConvertDbl(AllData(48, DI))
        End Select
    End Function
    'ad
    Public Function VesselT(ByVal i As Integer, ByVal DI As Integer) As Double
        VesselT = ConvertDbl(AllData(51 + i, DI))
    End Function
    'ad
    Public Function VesselWidth(ByVal DI As Integer) As Double
        VesselWidth = ConvertDbl(AllData(53, DI))
    End Function
    'ad
    Public Function VesselLength(ByVal DI As Integer) As Double
        VesselLength = ConvertDbl(AllData(54, DI))
    End Function
    'ad
    Public Function BottomStyle(ByVal DI As Integer) As String
        BottomStyle = AllData(55, DI)
    End Function
    'ad
    Public Function BottomDepth(ByVal DI As Integer) As Double
        BottomDepth = ConvertDbl(AllData(56, DI))
    End Function
    'ad
    Public Function BottomVolume(ByVal DI As Integer) As Double
        BottomVolume = ConvertDbl(AllData(57, DI))
    End Function
    'ad
    Public Function TopHeadStyle(ByVal DI As Integer) As String
        TopHeadStyle = AllData(58, DI)
    End Function
    'ad
    Public Function TopHeadDepth(ByVal DI As Integer) As Double
        TopHeadDepth = ConvertDbl(AllData(59, DI))
    End Function
    'ad
    Public Function TopHeadVolume(ByVal DI As Integer) As Double
        TopHeadVolume = ConvertDbl(AllData(60, DI))
    End Function
    'ad
    Public Function VesselMaterialName(ByVal DI As Integer) As String
        VesselMaterialName = AllData(62, DI)
    End Function
    'ad
    Public Function WallThickness(ByVal DI As Integer) As Double
        WallThickness = ConvertDbl(AllData(63, DI))
    End Function
    'ad
    Public Function BottomThickness(ByVal DI As Integer) As Double
        BottomThickness = ConvertDbl(AllData(64, DI))
    End Function
    'ad
    Public Function OperatingTemperature(ByVal DI As Integer) As Double
        OperatingTemperature = ConvertDbl(AllData(65, DI))
    End Function

    'ad
    Public Function OperatingTemperatureK(ByVal DI As Integer) As Double
        ' This is the operating temperature from slot 65, converted from Celsius to Kelvin.
        OperatingTemperatureK = ConvertDbl(AllData(65, DI)) + 273.15
    End Function

    Public Function OperatingPressure(ByVal DI As Integer) As Double
        OperatingPressure = ConvertDbl(AllData(66, DI))
    End Function
    'ad
    Public Function AveragePressure(ByVal DI As Integer) As Double
        AveragePressure = ConvertDbl(AllData(1076, DI))
    End Function
    'ad
    Public Function BottomPressure(ByVal DI As Integer) As Double
        BottomPressure = ConvertDbl(AllData(1075, DI))
    End Function
    'ad
    Public Function LiqLevSpec(ByVal DI As Integer) As String
        LiqLevSpec = AllData(68, DI)
    End Function
    'ad
    Public Function LevelOperating(ByVal DI As Integer) As Double
        LevelOperating = ConvertDbl(AllData(69, DI))
    End Function

    'ad
    Public Function LevelOperating(ByVal DI As Integer, ByVal LimitToTopStraightSide As Boolean) As Double
        If LimitToTopStraightSide Then
            ' With the limit set, the level is capped at CalcVolumesLevels.MaxLiquidLevel for this
            ' design. The stored level is not changed.
            LevelOperating = Math.Min(ConvertDbl(AllData(69, DI)), CalcVolumesLevels.MaxLiquidLevel(DI, False))
        Else
            LevelOperating = ConvertDbl(AllData(69, DI))
        End If
    End Function

    'ad
    Public Function VolumeLiqOnly(ByVal DI As Integer) As Double
        VolumeLiqOnly = ConvertDbl(AllData(70, DI))
    End Function

    'ad
    Public Function MassLiqOnly(ByVal DI As Integer) As Double
        MassLiqOnly = ConvertDbl(AllData(71, DI))
    End Function

    'ad
    Public Function VolumeOperating(ByVal DI As Integer) As Double
        VolumeOperating = ConvertDbl(AllData(72, DI))
    End Function

    'ad
    Public Function LevelGassedAD(ByVal DI As Integer) As Double
        LevelGassedAD = ConvertDbl(AllData(73, DI))
    End Function

    'ad
    Public Function LevelGassedAD(ByVal DI As Integer, ByVal LimitToTopStraightSide As Boolean) As Double
        If LimitToTopStraightSide Then
            ' This applies the same cap as LevelOperating to the gassed level.
            LevelGassedAD = Math.Min(ConvertDbl(AllData(73, DI)), CalcVolumesLevels.MaxLiquidLevel(DI, False))
        Else
            LevelGassedAD = ConvertDbl(AllData(73, DI))
        End If
    End Function

    'ad
    Public Function LiquidName(ByVal i As Integer, ByVal DI As Integer) As String
        ' Liquid i keeps 12 slots from 75. Any index other than 1 is read as liquid 0.
        If Not i = 1 Then
            i = 0
        End If
        LiquidName = AllData(75 + i * 12, DI)
    End Function
    'ad
    Public Function Density(ByVal i As Integer, ByVal DI As Integer) As Double
        ' This and the following liquid accessors use i as given, without the clamp applied in
        ' LiquidName.
        Density = ConvertDbl(AllData(76 + i * 12, DI))
    End Function
    'ad
    Public Function ViscosityModel(ByVal i As Integer, ByVal DI As Integer) As String
        ViscosityModel = AllData(77 + i * 12, DI)
    End Function
    'ad
    Public Function ViscAt1SmPas(ByVal i As Integer, ByVal DI As Integer) As Double
        ViscAt1SmPas = ConvertDbl(AllData(78 + i * 12, DI))
    End Function
    'ad
    Public Function FlowIndex(ByVal i As Integer, ByVal DI As Integer) As Double
        FlowIndex = ConvertDbl(AllData(79 + i * 12, DI))
    End Function
    'ad
    Public Function YieldStress(ByVal i As Integer, ByVal DI As Integer) As Double
        YieldStress = ConvertDbl(AllData(80 + i * 12, DI))
    End Function
    'ad
    Public Function SafetyIndex(ByVal i As Integer, ByVal DI As Integer) As Integer
        SafetyIndex = ConvertInt(AllData(81 + i * 12, DI))
    End Function
    'ad
    Public Function SafetyText(ByVal i As Integer, ByVal DI As Integer) As String
        SafetyText = AllData(82 + i * 12, DI)
    End Function
    'ad
    Public Function LiqHeatCp(ByVal DI As Integer) As Double
        LiqHeatCp = ConvertDbl(AllData(83, DI))
    End Function
    'ad
    Public Function LiqHeatCondK(ByVal DI As Integer) As Double
        LiqHeatCondK = ConvertDbl(AllData(84, DI))
    End Function
    'ad
    Public Function SecondaryLiquid(ByVal DI As Integer) As Boolean
        SecondaryLiquid = ConvertBool(AllData(85, DI))
    End Function

    'ad
    Public Function ParticleWeightedD(ByVal DI As Integer) As Double
        ParticleWeightedD = ConvertDbl(AllData(96, DI))
    End Function
    'ad
    Public Function ParticleDistD(ByVal i As Integer) As Double
        ' Overloads without DI read the design held in DsgnActive.
        ParticleDistD = ConvertDbl(AllData(97 + i, DsgnActive))
    End Function
    'ad
    Public Function ParticleDistD(ByVal i As Integer, ByVal DI As Integer) As Double
        ParticleDistD = ConvertDbl(AllData(97 + i, DI))
    End Function
    'ad
    Public Function ParticleDistAmnt(ByVal i As Integer) As Double
        ParticleDistAmnt = ConvertDbl(AllData(108 + i, DsgnActive))
    End Function

    'ad
    Public Function ParticleDistAmnt(ByVal i As Integer, ByVal DI As Integer) As Double
        ParticleDistAmnt = ConvertDbl(AllData(108 + i, DI))
    End Function
    'ad
    Public Function SolidDensity(ByVal DI As Integer) As Double
        SolidDensity = ConvertDbl(AllData(652, DI))
    End Function
    'ad
    Public Function SolidDescription(ByVal DI As Integer) As String
        SolidDescription = AllData(118, DI)
    End Function
    'ad
    Public Function SolidMaterialName(ByVal DI As Integer) As String
        SolidMaterialName = AllData(120, DI)
    End Function
    'ad
    Public Function ParticleD(ByVal DI As Integer) As Double
        ParticleD = ConvertDbl(AllData(122, DI))
    End Function
    'ad
    Public Function ParticleFSVcalculate(ByVal DI As Integer) As String
        ParticleFSVcalculate = AllData(123, DI)
    End Function
    'ad
    Public Function ParticleFSVspecify(ByVal DI As Integer) As String
        ParticleFSVspecify = AllData(124, DI)
    End Function
    'ad
    Public Function ParticleFreeSV(ByVal DI As Integer) As Double
        ParticleFreeSV = ConvertDbl(AllData(125, DI))
    End Function
    'ad
    Public Function ParticleHinderedSV(ByVal DI As Integer) As Double
        ParticleHinderedSV = ConvertDbl(AllData(126, DI))
    End Function
    'ad
    Public Function SolidsWfrac(ByVal DI As Integer) As Double
        SolidsWfrac = ConvertDbl(AllData(127, DI))
    End Function
    'ad
    Public Function SolidsVfrac(ByVal DI As Integer) As Double
        SolidsVfrac = ConvertDbl(AllData(128, DI))
    End Function
    'ad
    Public Function MixtureDensity(ByVal DI As Integer) As Double
        Dim v As Double = ConvertDbl(AllData(129, DI))
        ' In non-metric mode a stored value between 0 and 10 is multiplied by 1000, so 1.2 becomes
        ' 1200. Zero, negative and larger values pass through unchanged.
        If Not MetricUnits And v < 10.0# And v > 0.0# Then
            v *= 1000.0#
        End If
        MixtureDensity = v
    End Function
    'ad
    Public Function SolidWeight(ByVal DI As Integer) As Double
        SolidWeight = ConvertDbl(AllData(130, DI))

    End Function
    'ad
    Public Function SolidVolume(ByVal DI As Integer) As Double
        SolidVolume = ConvertDbl(AllData(131, DI))
    End Function
    'ad
    Public Function SolidSafetyText(ByVal DI As Integer) As String
        SolidSafetyText = AllData(133, DI)
    End Function
    'ad
    Public Function GasName(ByVal DI As Integer) As String
        GasName = AllData(135, DI)
    End Function
    'ad
    Public Function GasFlowUnit(ByVal DI As Integer) As String
        GasFlowUnit = AllData(136, DI)
    End Function
    'ad
    Public Function GasFlowRate(ByVal DI As Integer) As Double
        GasFlowRate = ConvertDbl(AllData(137, DI))
    End Function
    'ad
    Public Function GasInTemperature(ByVal DI As Integer) As Double
        GasInTemperature = ConvertDbl(AllData(138, DI))
    End Function
    'ad
    Public Function GasMolWValue(ByVal DI As Integer) As Double
        GasMolWValue = ConvertDbl(AllData(140, DI))
    End Function
    'ad
    Public Function GasDiffusionC(ByVal DI As Integer) As Double
        GasDiffusionC = ConvertDbl(AllData(141, DI))
    End Function
    'ad
    Public Function GasCpCvRatio(ByVal DI As Integer) As Double
        GasCpCvRatio = ConvertDbl(AllData(143, DI))
    End Function
    'ad
    Public Function GasCoalescence(ByVal DI As Integer) As String
        GasCoalescence = AllData(144, DI)
    End Function
    'ad
    Public Function GasViscModelKla(ByVal DI As Integer) As String
        GasViscModelKla = AllData(145, DI)
    End Function
    'ad
    Public Function GasSafetyText(ByVal DI As Integer) As String
        GasSafetyText = AllData(147, DI)
    End Function
    'ad
    Public Function GasFlowKgs(ByVal DI As Integer) As Double
        GasFlowKgs = ConvertDbl(AllData(148, DI))
    End Function
    'ad
    Public Function GasFlowKghr(ByVal DI As Integer) As Double
        GasFlowKghr = ConvertDbl(AllData(149, DI))
    End Function
    'ad
    Public Function GasFlowActualM3s(ByVal DI As Integer) As Double
        GasFlowActualM3s = ConvertDbl(AllData(150, DI))
    End Function
    'ad
    Public Function GasFlowStdM3s(ByVal DI As Integer) As Double
        GasFlowStdM3s = ConvertDbl(AllData(151, DI))
    End Function
    'ad
    Public Function GasFlowVVM(ByVal DI As Integer) As Double
        GasFlowVVM = ConvertDbl(AllData(152, DI))
    End Function
    'ad
    Public Function GasFlowVsgMs(ByVal DI As Integer) As Double
        GasFlowVsgMs = ConvertDbl(AllData(153, DI))
    End Function
    'ad
    Public Function GasFlowVsgFts(ByVal DI As Integer) As Double
        GasFlowVsgFts = ConvertDbl(AllData(154, DI))
    End Function
    'ad
    Public Function GasFlowACFM(ByVal DI As Integer) As Double
        GasFlowACFM = ConvertDbl(AllData(155, DI))
    End Function
    'ad
    Public Function GasFlowSCFM(ByVal DI As Integer) As Double
        GasFlowSCFM = ConvertDbl(AllData(156, DI))
    End Function
    '*********************************************************************************
    'HEAT TRANSFER    HEAT TRANSFER    HEAT TRANSFER    HEAT TRANSFER    HEAT TRANSFER
    '*********************************************************************************
    'ad
    Public Function HeatWallArea(ByVal DI As Integer) As Double
        HeatWallArea = ConvertDbl(AllData(175, DI))
    End Function
    'ad
    Public Function HeatCpPrimaryLiquid(ByVal DI As Integer) As Double
        HeatCpPrimaryLiquid = ConvertDbl(AllData(176, DI))
    End Function
    'ad
    Public Function HeatkPrimaryLiquid(ByVal DI As Integer) As Double
        HeatkPrimaryLiquid = ConvertDbl(AllData(177, DI))
    End Function
    'ad
    Public Function HeatAreaJacketedFraction(ByVal DI As Integer) As Double
        ' Stored as a percentage, so 75 gives 0.75.
        HeatAreaJacketedFraction = ConvertDbl(AllData(178, DI)) / 100.0#
    End Function
    'ad
    Public Function HeatWallThickness(ByVal DI As Integer) As Double
        Dim v As Double = ConvertDbl(AllData(179, DI))
        ' Slot 179 (heat transfer wall thickness) and slot 63 (vessel wall thickness) are kept in
        ' step. A positive 179 wins and fills a zero 63. Otherwise a positive 63 is copied into
        ' 179. When neither is positive, 0.003 is written to both, so after a call the result is
        ' always positive.
        If v > 0.0# Then
            If ConvertDbl(AllData(63, DI)) = 0.0# Then
                AllData(63, DI) = v
            End If
            HeatWallThickness = v
        Else
            v = ConvertDbl(AllData(63, DI))
            If v > 0.0# Then
                AllData(179, DI) = v
                HeatWallThickness = v
            Else
                ' This is the fallback when neither slot is usable; it is stored so that later
                ' reads agree.
                v = 0.003
                AllData(179, DI) = v
                AllData(63, DI) = v
                HeatWallThickness = v
            End If
        End If
    End Function
    'ad
    Public Function HeatWallConductivity(ByVal DI As Integer) As Double
        HeatWallConductivity = ConvertDbl(AllData(180, DI))
    End Function
    'ad
    Public Function HeatWallExtResistance(ByVal DI As Integer) As Double
        Dim v As Double = ConvertDbl(AllData(181, DI))
        ' A value that is not positive is replaced by 0.0007 and written back, so the result is
        ' always positive.
        If v > 0.0# Then
            HeatWallExtResistance = v
        Else
            HeatWallExtResistance = 0.0007
            AllData(181, DI) = 0.0007
        End If
    End Function
    'ad
    Public Function HeatWallFluidTemperature(ByVal DI As Integer) As Double
        HeatWallFluidTemperature = ConvertDbl(AllData(182, DI))
    End Function

    'ad
    Public Function HeatWallFluidTemperatureK(ByVal DI As Integer) As Double
        HeatWallFluidTemperatureK = ConvertDbl(AllData(182, DI)) + 273.15
    End Function
    'ad
    Public Function HeatBottomArea(ByVal DI As Integer) As Double
        HeatBottomArea = ConvertDbl(AllData(183, DI))
    End Function
    'ad
    Public Function HeatBottomAreaJacketedFraction(ByVal DI As Integer) As Double
        ' Stored as a percentage, as for the wall.
        HeatBottomAreaJacketedFraction = ConvertDbl(AllData(184, DI)) / 100.0#
    End Function
    'ad
    Public Function HeatBottomThickness(ByVal DI As Integer) As Double
        ' This uses the same pairing as HeatWallThickness, with heat transfer slot 185 and bottom
        ' thickness slot 64.
        Dim v As Double = ConvertDbl(AllData(185, DI))
        If v > 0.0# Then
            If ConvertDbl(AllData(64, DI)) = 0.0# Then
                AllData(64, DI) = v
            End If
            HeatBottomThickness = v
        Else
            v = ConvertDbl(AllData(64, DI))
            If v > 0.0# Then
                AllData(185, DI) = v
                HeatBottomThickness = v
            Else
                v = 0.003
                AllData(185, DI) = v
                AllData(64, DI) = v
                HeatBottomThickness = v
            End If
        End If
    End Function
    'ad
    Public Function HeatBottomConductivity(ByVal DI As Integer) As Double
        HeatBottomConductivity = ConvertDbl(AllData(186, DI))
    End Function
    'ad
    Public Function HeatBottomExtResistance(ByVal DI As Integer) As Double
        Dim v As Double = ConvertDbl(AllData(187, DI))
        ' A value that is not positive is replaced by 0.0007 and written back, as for the wall.
        If v > 0.0# Then
            HeatBottomExtResistance = v
        Else
            HeatBottomExtResistance = 0.0007
            AllData(187, DI) = 0.0007
        End If
    End Function
    'ad
    Public Function HeatBottomFluidTemperature(ByVal DI As Integer) As Double
        HeatBottomFluidTemperature = ConvertDbl(AllData(188, DI))
    End Function

    'ad
    Public Function HeatBottomFluidTemperatureK(ByVal DI As Integer) As Double
        HeatBottomFluidTemperatureK = ConvertDbl(AllData(188, DI)) + 273.15
    End Function
    'ad
    Public Function HeatTubeDiameter(ByVal DI As Integer) As Double
        HeatTubeDiameter = ConvertDbl(AllData(189, DI))
    End Function

    'ad
    Public Function HeatTubeInsideDiameter(ByVal DI As Integer) As Double
        ' The inside diameter is the outside diameter less two walls, but never below a quarter of
        ' the outside diameter. For example, 0.05 with a wall of 0.005 gives 0.04, while a wall of
        ' 0.02 would give 0.01 and is raised to 0.0125.
        HeatTubeInsideDiameter = Math.Max(0.25 * HeatTubeDiameter(DI), HeatTubeDiameter(DI) - 2.0# * HeatTubeWallThickness(DI))
    End Function

    'ad
    Public Function HeatTubeWallThickness(ByVal DI As Integer) As Double
        HeatTubeWallThickness = ConvertDbl(AllData(190, DI))
    End Function
    'ad
    Public Function HeatTubesHorizontal(ByVal DI As Integer) As Double
        HeatTubesHorizontal = ConvertDbl(AllData(191, DI))
    End Function
    'ad
    Public Function HeatIDInnerLoop(ByVal DI As Integer) As Double
        HeatIDInnerLoop = ConvertDbl(AllData(192, DI))
    End Function
    'ad
    Public Function HeatODOuterLoop(ByVal DI As Integer) As Double
        HeatODOuterLoop = ConvertDbl(AllData(193, DI))
    End Function
    'ad
    Public Function HeatTubesVertical(ByVal DI As Integer) As Double
        HeatTubesVertical = ConvertDbl(AllData(194, DI))
    End Function
    'ad
    Public Function HeatLowestBottomClearance(ByVal DI As Integer) As Double
        HeatLowestBottomClearance = ConvertDbl(AllData(195, DI))
    End Function
    'ad
    Public Function HeatHighestBottomClearance(ByVal DI As Integer) As Double
        HeatHighestBottomClearance = ConvertDbl(AllData(196, DI))
    End Function
    'ad
    Public Function HeatSurfaceAreaInternals(ByVal DI As Integer) As Double
        HeatSurfaceAreaInternals = ConvertDbl(AllData(197, DI))
    End Function
    'ad
    Public Function HeatTubeConductivity(ByVal DI As Integer) As Double
        HeatTubeConductivity = ConvertDbl(AllData(198, DI))
    End Function
    'ad
    Public Function HeatTubeExtResistance(ByVal DI As Integer) As Double
        Dim v As Double = ConvertDbl(AllData(199, DI))
        ' A value that is not positive is replaced by 0.0005 and written back, so the result is
        ' always positive.
        If v > 0.0# Then
            HeatTubeExtResistance = v
        Else
            HeatTubeExtResistance = 0.0005
            AllData(199, DI) = 0.0005
        End If
    End Function
    'ad
    Public Function HeatTubeFluidTemperature(ByVal DI As Integer) As Double
        HeatTubeFluidTemperature = ConvertDbl(AllData(200, DI))
    End Function

    'ad
    Public Function HeatTubeFluidTemperatureK(ByVal DI As Integer) As Double
        HeatTubeFluidTemperatureK = ConvertDbl(AllData(200, DI)) + 273.15
    End Function

    'ad
    Public Function HeatWallJacket(ByVal DI As Integer) As Boolean
        HeatWallJacket = ConvertBool(AllData(201, DI))
    End Function
    'ad
    Public Function HeatBottomJacket(ByVal DI As Integer) As Boolean
        HeatBottomJacket = ConvertBool(AllData(202, DI))
    End Function
    'ad
    Public Function HeatInternals(ByVal DI As Integer) As Boolean
        HeatInternals = ConvertBool(AllData(203, DI))
    End Function
    'ad
    Public Function HeatHelicalCoils(ByVal DI As Integer) As Boolean
        HeatHelicalCoils = ConvertBool(AllData(204, DI))
    End Function
    'ad
    Public Function HeatVerticalTubes(ByVal DI As Integer) As Boolean
        HeatVerticalTubes = ConvertBool(AllData(205, DI))
    End Function
    'ad
    Public Function HeatPlateCoils(ByVal DI As Integer) As Boolean
        HeatPlateCoils = ConvertBool(AllData(206, DI))
    End Function
    'ad
    Public Function HeatCorkscrews(ByVal DI As Integer) As Boolean
        HeatCorkscrews = ConvertBool(AllData(207, DI))
    End Function
    '*********************************************************************************
    'ad
    Public Function BlendTimeAdditionMainFluid(ByVal DI As Integer) As Boolean
        BlendTimeAdditionMainFluid = ConvertBool(AllData(208, DI))
    End Function
    'ad
    Public Function BlendTimeAdditionSecondaryFluid(ByVal DI As Integer) As Boolean
        BlendTimeAdditionSecondaryFluid = ConvertBool(AllData(209, DI))
    End Function
    'ad
    Public Function BlendTimeAdditionSpecify(ByVal DI As Integer) As Boolean
        BlendTimeAdditionSpecify = ConvertBool(AllData(210, DI))
    End Function
    'ad
    Public Function BlendTimeAdditionDensity(ByVal DI As Integer) As Double
        BlendTimeAdditionDensity = ConvertDbl(AllData(211, DI))
    End Function
    'ad
    Public Function BlendTimeAdditionViscosity(ByVal DI As Integer) As Double
        BlendTimeAdditionViscosity = ConvertDbl(AllData(212, DI))
    End Function
    '*********************************************************************************
    'ad
    Public Function ImpellerDataIsSwapped(ByVal DI As Integer) As Boolean
        ImpellerDataIsSwapped = ConvertBool(AllData(654, DI))
    End Function
    'ad
    Public Function ImpAllDataOffset(ByVal i As Integer, ByVal DI As Integer) As Integer
        ' Impeller i keeps 18 slots, counted from the base slot the caller adds (213 for ImpSet).
        ' Unswapped, impellers 0-3 start at 0, 18, 36 and 54, and impellers 4-7 at 371 + 18i. For
        ' example, i = 4 gives 443, so ImpSet reads slot 656. Swapped, the two blocks of four
        ' trade places: i = 0 gives 443 and i = 4 gives 0. So swapped i = 1 and unswapped i = 5
        ' both land on 461.
        If ConvertBool(AllData(654, DI)) Then    'swapped
            If i > 3 Then
                ImpAllDataOffset = -72 + i * 18
            Else
                ImpAllDataOffset = 443 + i * 18
            End If
        Else
            If i > 3 Then
                ImpAllDataOffset = 371 + i * 18
            Else
                ImpAllDataOffset = 0 + i * 18
            End If
        End If
    End Function
    'ad
    Public Function ImpSet(ByVal i As Integer, ByVal DI As Integer) As Boolean
        Dim j As Integer = ImpAllDataOffset(i, DI)
        ImpSet = ConvertBool(AllData(213 + j, DI))
    End Function
    'ad
    Public Function ImpellerStyleAD(ByVal i As Integer, ByVal DI As Integer) As String
        Dim j As Integer = ImpAllDataOffset(i, DI)
        ImpellerStyleAD = AllData(214 + j, DI)
    End Function
    'ad
    Public Function ImpellerTypeAD(ByVal i As Integer, ByVal DI As Integer) As String
        Dim j As Integer = ImpAllDataOffset(i, DI)
        ImpellerTypeAD = AllData(215 + j, DI)
    End Function
    'ad
    Public Function ImpType(ByVal i As Integer, ByVal DI As Integer) As String
        ImpType = ImpellerTypeAD(i, DI)
    End Function
    'ad
    Public Function ImpNrBlades(ByVal i As Integer, ByVal DI As Integer) As Integer
        Dim j As Integer = ImpAllDataOffset(i, DI)

        ' A count that is not positive is replaced by the default for the impeller from
        ' ArrayImpInfoCalls. That default is stored in the impeller's slot, so later reads return
        ' it directly.
        Dim NrBladesTemp As Integer = ConvertInt(AllData(216 + j, DI))
        If NrBladesTemp > 0 Then
            ImpNrBlades = NrBladesTemp
        Else
            NrBladesTemp = ArrayImpInfoCalls.ImpNbladesDefault(i, DI)
            AllData(216 + j, DI) = NrBladesTemp 'update all data array
            ImpNrBlades = NrBladesTemp
        End If
    End Function

    'ad
    Public Function ImpPumpDir(ByVal i As Integer, ByVal DI As Integer) As String
        Dim j As Integer = ImpAllDataOffset(i, DI)
        ImpPumpDir = AllData(217 + j, DI)
    End Function

    'ad
    Public Function ImpConnectedDrive(ByVal i As Integer, ByVal DI As Integer) As Integer
        Dim j As Integer = ImpAllDataOffset(i, DI)
        ' This maps the stored drive label to a 0-based drive index. Several spellings are
        ' accepted for each drive, and an empty or unknown label falls to drive 0.
        Select Case AllData(218 + j, DI)
            Case "Drive Set 1", "Main Drive", "Drive 1", "1"
                ImpConnectedDrive = 0
            Case "Drive Set 2", "Drive 2", "2"
                ImpConnectedDrive = 1
            Case "Drive Set 3", "Drive 3", "3"
                ImpConnectedDrive = 2
            Case "Drive Set 4", "Drive 4", "4"
                ImpConnectedDrive = 3
            Case Else
                ImpConnectedDrive = 0
        End Select
    End Function
    'ad
    Public Function ImpD(ByVal i As Integer, ByVal DI As Integer) As Double
        Dim j As Integer = ImpAllDataOffset(i, DI)
        ImpD = ConvertDbl(AllData(219 + j, DI))
    End Function

    'ad
    Public Function ImpDiskDiameter(ByVal i As Integer, ByVal DI As Integer) As Double
        Dim j As Integer = ImpAllDataOffset(i, DI)
        ImpDiskDiameter = ConvertDbl(AllData(220 + j, DI))
    End Function

    'ad
    Public Function ImpBladeWidth(ByVal i As Integer, ByVal DI As Integer) As Double
        Dim j As Integer = ImpAllDataOffset(i, DI)
        ImpBladeWidth = ConvertDbl(AllData(221 + j, DI))
    End Function

    'ad
    Public Function ImpBladeThickness(ByVal i As Integer, ByVal DI As Integer) As Double
        Dim j As Integer = ImpAllDataOffset(i, DI)
        ImpBladeThickness = ConvertDbl(AllData(222 + j, DI))
    End Function

    'ad
    Public Function ImpWeight(ByVal i As Integer, ByVal DI As Integer) As Double
        ' Impeller weights are indexed by i directly from slot 1486 and do not follow the swap
        ' flag.
        ImpWeight = ConvertDbl(AllData(1486 + i, DI))
    End Function

    'ad
    Public Function ImpBladeAngle(ByVal i As Integer, ByVal DI As Integer) As Double
        Dim j As Integer = ImpAllDataOffset(i, DI)
        ImpBladeAngle = ConvertDbl(AllData(223 + j, DI))
    End Function

    'ad
    Public Function ImpCount(ByVal i As Integer, ByVal DI As Integer) As Integer
        Dim j As Integer = ImpAllDataOffset(i, DI)
        ' The count is held between 1 and 32. An empty or zero entry gives 1 and 40 gives 32, so
        ' callers can divide by it.
        ImpCount = Math.Min(Math.Max(1, ConvertInt(AllData(224 + j, DI))), 32)
    End Function

    'ad
    Public Function ImpFirstClearance(ByVal i As Integer, ByVal DI As Integer) As Double
        Dim j As Integer = ImpAllDataOffset(i, DI)
        ImpFirstClearance = ConvertDbl(AllData(225 + j, DI))
    End Function

    'ad
    Public Function ImpLastClearance(ByVal i As Integer, ByVal DI As Integer) As Double
        ' A single non-viscous impeller has no separate last position, so the first clearance is
        ' used. A non-numeric stored value also falls back to the first clearance.
        If ImpCount(i, DI) = 1 And Not CalcViscousImpellers.GeometryInputsAsViscousImpeller(i, DI) Then
            ImpLastClearance = ImpFirstClearance(i, DI)
        Else
            Dim j As Integer = ImpAllDataOffset(i, DI)
            If IsNumeric(AllData(226 + j, DI)) Then
                ImpLastClearance = ConvertDbl(AllData(226 + j, DI))
            Else
                ImpLastClearance = ImpFirstClearance(i, DI)
            End If
        End If

    End Function

    'ad
    Public Function ImpLastClearanceAD(ByVal i As Integer, ByVal DI As Integer) As Double
        ' This is the raw stored last clearance, without the single-impeller and non-numeric
        ' fallbacks of ImpLastClearance.
        Dim j As Integer = ImpAllDataOffset(i, DI)
        ImpLastClearanceAD = ConvertDbl(AllData(226 + j, DI))
    End Function

    'ad
    Public Function ImpLastClearanceForReport(ByVal i As Integer, ByVal DI As Integer) As Double
        ' This covers the same cases as ImpLastClearance, but it returns 0 instead of the first
        ' clearance, so a report shows no last position for a single impeller.
        If ImpCount(i, DI) = 1 And Not CalcViscousImpellers.GeometryInputsAsViscousImpeller(i, DI) Then
            ImpLastClearanceForReport = 0.0#
        Else
            Dim j As Integer = ImpAllDataOffset(i, DI)
            If IsNumeric(AllData(226 + j, DI)) Then
                ImpLastClearanceForReport = ConvertDbl(AllData(226 + j, DI))
            Else
                ImpLastClearanceForReport = 0.0#
            End If
        End If
    End Function


    'ad
    Public Function ImpHighestClearance(ByVal i As Integer, ByVal DI As Integer) As Double
        ' Both extremes use the raw last clearance from ImpLastClearanceAD, not ImpLastClearance.
        ImpHighestClearance = Math.Max(ImpFirstClearance(i, DI), ImpLastClearanceAD(i, DI))
    End Function

    'ad
    Public Function ImpLowestClearance(ByVal i As Integer, ByVal DI As Integer) As Double
        ' Impellers with viscous geometry inputs keep the plain minimum of the first clearance and
        ' the raw last clearance.
        ImpLowestClearance = Math.Min(ImpFirstClearance(i, DI), ImpLastClearanceAD(i, DI))
        If Not CalcViscousImpellers.GeometryInputsAsViscousImpeller(i, DI) Then                           'make sure not a viscous impeller with default clearance values of 10000 m
            Dim a As Double
            ' For other impellers a non-positive clearance counts as missing. It is replaced by
            ' 10000 so the other value wins; for example, first 0.5 and last 0 gives 0.5.
            If ImpFirstClearance(i, DI) > 0.0# Then
                a = ImpFirstClearance(i, DI)
            Else
                a = 10000.0#
            End If
            Dim b As Double
            If ImpLastClearanceAD(i, DI) > 0.0# Then
                b = ImpLastClearanceAD(i, DI)
            Else
                b = 10000.0#
            End If
            Dim c As Double = Math.Min(a, b)
            ' Anything above 9999 can only be the placeholder, which means both clearances were
            ' missing, so the result is 0 rather than 10000.
            If c > 9999.0# Then
                c = 0.0#
            End If
            ImpLowestClearance = c
        End If
    End Function

    'ad
    Public Function ImpDTforReport(ByVal i As Integer, ByVal DI As Integer) As Double
        ' Report ratios divide by the main diameter T(0) at every height, unlike ImpDT, which uses
        ' the local beam for three-level vessels. A zero T(0) gives 0.
        If VesselT(0, DI) > 0.0# Then
            ImpDTforReport = ImpD(i, DI) / VesselT(0, DI)
        Else
            ImpDTforReport = 0.0#
        End If
    End Function

    'ad
    Public Function ImpC1TforReport(ByVal i As Integer, ByVal DI As Integer) As Double
        If VesselT(0, DI) > 0.0# Then
            ImpC1TforReport = ImpFirstClearance(i, DI) / VesselT(0, DI)
        Else
            ImpC1TforReport = 0.0#
        End If
    End Function

    'ad
    Public Function ImpC2TforReport(ByVal i As Integer, ByVal DI As Integer) As Double
        If VesselT(0, DI) > 0.0# Then
            ImpC2TforReport = ImpLastClearance(i, DI) / VesselT(0, DI)
        Else
            ImpC2TforReport = 0.0#
        End If
    End Function

    'ad
    Public Function ImpDT(ByVal i As Integer, ByVal DI As Integer) As Double
        Dim TeffImp1 As Double
        ' Three-level vessels use the beam at the height of this impeller set's first clearance,
        ' so an impeller in the narrower lower section gets a larger D/T. Other styles use the
        ' effective diameter from CalcVolumesLevels. A diameter that is not positive gives 0
        ' instead of a division.
        If ThreeLevelVessel(DI) Then
            TeffImp1 = VesselBeamAtHeight(ImpFirstClearance(i, DI), DI)
        Else
            TeffImp1 = CalcVolumesLevels.VesselEffectiveDiameter(DI)
        End If
        If TeffImp1 > 0.0# Then
            ImpDT = ImpD(i, DI) / TeffImp1
        Else
            ImpDT = 0.0#
        End If
    End Function

    'ad
    Public Function ImpDTlowest(ByVal i As Integer, ByVal DI As Integer) As Double
        Dim TeffImp1 As Double
        ' This is the same rule as ImpDT, with the beam taken at the lowest clearance.
        If ThreeLevelVessel(DI) Then
            TeffImp1 = VesselBeamAtHeight(ImpLowestClearance(i, DI), DI)
        Else
            TeffImp1 = CalcVolumesLevels.VesselEffectiveDiameter(DI)
        End If
        If TeffImp1 > 0.0# Then
            ImpDTlowest = ImpD(i, DI) / TeffImp1
        Else
            ImpDTlowest = 0.0#
        End If
    End Function

    'ad
    Public Function ImpDTHighest(ByVal i As Integer, ByVal DI As Integer) As Double
        Dim TeffImp1 As Double
        ' This is the same rule as ImpDT, with the beam taken at the highest clearance.
        If ThreeLevelVessel(DI) Then
            TeffImp1 = VesselBeamAtHeight(ImpHighestClearance(i, DI), DI)
        Else
            TeffImp1 = CalcVolumesLevels.VesselEffectiveDiameter(DI)
        End If
        If TeffImp1 > 0.0# Then
            ImpDTHighest = ImpD(i, DI) / TeffImp1
        Else
            ImpDTHighest = 0.0#
        End If
    End Function

    'ad
    Public Function ImpCT(ByVal i As Integer, ByVal DI As Integer) As Double
        Dim j As Integer = ImpAllDataOffset(i, DI)
        ImpCT = ConvertDbl(AllData(228 + j, DI))
    End Function

    'ad
    Public Function ImpClowT(ByVal i As Integer, ByVal DI As Integer) As Double
        Dim TeffImp1 As Double
        ' Both the clearance and the diameter it is divided by are taken at the lowest impeller.
        If ThreeLevelVessel(DI) Then
            TeffImp1 = VesselBeamAtHeight(ImpLowestClearance(i, DI), DI)
        Else
            TeffImp1 = CalcVolumesLevels.VesselEffectiveDiameter(DI)
        End If
        If TeffImp1 > 0.0# Then
            ImpClowT = ImpLowestClearance(i, DI) / TeffImp1
        Else
            ImpClowT = 0.0#
        End If
    End Function

    'ad
    Public Function ImpC1T(ByVal i As Integer, ByVal DI As Integer) As Double
        Dim TeffImp1 As Double
        ' Both the clearance and the diameter it is divided by are taken at the first clearance.
        If ThreeLevelVessel(DI) Then
            TeffImp1 = VesselBeamAtHeight(ImpFirstClearance(i, DI), DI)
        Else
            TeffImp1 = CalcVolumesLevels.VesselEffectiveDiameter(DI)
        End If
        If TeffImp1 > 0.0# Then
            ImpC1T = ImpFirstClearance(i, DI) / TeffImp1
        Else
            ImpC1T = 0.0#
        End If
    End Function

    'ad
    Public Function ImpC2T(ByVal i As Integer, ByVal DI As Integer) As Double
        Dim TeffImp1 As Double
        ' This uses ImpLastClearance, so a single non-viscous impeller gives the same ratio as
        ' ImpC1T.
        If ThreeLevelVessel(DI) Then
            TeffImp1 = VesselBeamAtHeight(ImpLastClearance(i, DI), DI)
        Else
            TeffImp1 = CalcVolumesLevels.VesselEffectiveDiameter(DI)
        End If
        If TeffImp1 > 0.0# Then
            ImpC2T = ImpLastClearance(i, DI) / TeffImp1
        Else
            ImpC2T = 0.0#
        End If
    End Function

    'ad
    Public Function ImpBWR(ByVal i As Integer, ByVal DI As Integer) As Double
        Dim DImp1 As Double = ImpD(i, DI)
        Dim WImp1 As Double = ImpBladeWidth(i, DI)
        ' Both diameter and blade width must be positive, otherwise the result is 0; ImpWD checks
        ' only the diameter.
        If DImp1 > 0.0# And WImp1 > 0.0# Then
            ImpBWR = WImp1 / DImp1
        Else
            ImpBWR = 0.0#
        End If
    End Function

    'ad
    Public Function ImpPD(ByVal i As Integer, ByVal DI As Integer) As Double
        ImpPD = CalcAll.PitchFromAngle(ImpBladeAngle(i, DI))
    End Function

    'ad
    Public Function ImpWD(ByVal i As Integer, ByVal DI As Integer) As Double
        If ImpD(i, DI) > 0.0# Then
            ImpWD = ImpBladeWidth(i, DI) / ImpD(i, DI)
        Else
            ImpWD = 0.0#
        End If
    End Function
    'ad
    Public Function ImpellerNote(ByVal i As Integer, ByVal DI As Integer) As String
        ' Notes for impellers 0-3 sit at slots 285-288, and notes for impellers 4 and above sit at
        ' 728-731; any i above 7 reads 731. The slot depends on i alone and does not follow the
        ' swap flag in slot 654 that ImpAllDataOffset applies.
        Dim j As Integer
        Select Case i
            Case 0
                j = 285
            Case 1
                j = 286
            Case 2
                j = 287
            Case 3
                j = 288
            Case 4
                j = 728
            Case 5
                j = 729
            Case 6
                j = 730
            Case Else
                j = 731
        End Select
        ImpellerNote = AllData(j, DI)
    End Function
    '*********************************************************************************
    'ad
    Public Function BaffleDesignAuto(ByVal DI As Integer) As Boolean
        BaffleDesignAuto = ConvertBool(AllData(289, DI))
    End Function

    'ad
    Public Function BaffleDesignManual(ByVal DI As Integer) As Boolean
        BaffleDesignManual = ConvertBool(AllData(290, DI))
    End Function

    'ad
    Public Function BaffleDesignNone(ByVal DI As Integer) As Boolean
        BaffleDesignNone = ConvertBool(AllData(1855, DI))
    End Function

    'ad
    Public Function BaffleDesignMethod(ByVal DI As Integer) As String
        ' An empty method is derived once and then stored. None wins over Manual, and Automatic is
        ' the default when neither flag is set.
        If AllData(1856, DI) = "" Then
            If BaffleDesignNone(DI) Then
                AllData(1856, DI) = "None"
            ElseIf BaffleDesignManual(DI) Then
                AllData(1856, DI) = "Manual"
            Else
                AllData(1856, DI) = "Automatic"
            End If
        End If
        BaffleDesignMethod = AllData(1856, DI)
    End Function

    'ad
    Public Function BaffleTurnOffAutomaticPositioning(ByVal DI As Integer) As Boolean
        BaffleTurnOffAutomaticPositioning = ConvertBool(AllData(1857, DI))
    End Function

    'ad
    Public Function BaffleAutomaticPositioning(ByVal DI As Integer) As Boolean
        ' Automatic design always positions automatically. Otherwise positioning is automatic
        ' unless the turn-off flag in slot 1857 is set.
        If BaffleDesignAuto(DI) Or Not ConvertBool(AllData(1857, DI)) Then
            BaffleAutomaticPositioning = True
        Else
            BaffleAutomaticPositioning = False
        End If
    End Function

    'ad
    Public Function BaffleSet(ByVal i As Integer, ByVal DI As Integer) As Boolean
        ' Each baffle set has 11 slots from 291, so set 1 starts at 302 and set 3 ends at 334,
        ' just before the stage slots at 335.
        BaffleSet = ConvertBool(AllData(291 + i * 11, DI))
    End Function

    'ad
    Public Function BaffleStyle(ByVal i As Integer, ByVal DI As Integer) As String
        BaffleStyle = AllData(292 + i * 11, DI)
    End Function

    'ad
    Public Function BaffleCount(ByVal i As Integer, ByVal DI As Integer) As Integer
        BaffleCount = ConvertInt(AllData(293 + i * 11, DI))
    End Function

    'ad
    Public Function BaffleWidth(ByVal i As Integer, ByVal DI As Integer) As Double
        BaffleWidth = ConvertDbl(AllData(294 + i * 11, DI))
    End Function

    'ad
    Public Function BaffleThickness(ByVal i As Integer, ByVal DI As Integer) As Double
        BaffleThickness = ConvertDbl(AllData(295 + i * 11, DI))
    End Function

    'ad
    Public Function BaffleWall(ByVal i As Integer, ByVal DI As Integer) As Double
        BaffleWall = ConvertDbl(AllData(296 + i * 11, DI))
    End Function

    'ad
    Public Function BaffleBottom(ByVal i As Integer, ByVal DI As Integer) As Double
        BaffleBottom = ConvertDbl(AllData(297 + i * 11, DI))
    End Function

    'ad
    Public Function BaffleTop(ByVal i As Integer, ByVal DI As Integer) As Double
        BaffleTop = ConvertDbl(AllData(298 + i * 11, DI))
    End Function

    'ad
    Public Function BaffleTopForDrawing(ByVal i As Integer, ByVal DI As Integer) As Double
        If ThreeLevelVessel(DI) Then
            ' For three-level vessels, the drawing uses the stored baffle top less StraightSide(1)
            ' and StraightSide(2).
            BaffleTopForDrawing = ConvertDbl(AllData(298 + i * 11, DI)) - StraightSide(1, DI) - StraightSide(2, DI)
        Else
            BaffleTopForDrawing = ConvertDbl(AllData(298 + i * 11, DI))
        End If
    End Function

    'ad
    Public Function BaffleFirstLocation(ByVal i As Integer, ByVal DI As Integer) As Double
        BaffleFirstLocation = ConvertDbl(AllData(299 + i * 11, DI))
    End Function

    'ad
    Public Function BaffleLastLocation(ByVal i As Integer, ByVal DI As Integer) As Double
        BaffleLastLocation = ConvertDbl(AllData(300 + i * 11, DI))
    End Function

    'ad
    Public Function BafflesUniformAround(ByVal i As Integer, ByVal DI As Integer) As Boolean
        BafflesUniformAround = ConvertBool(AllData(301 + i * 11, DI))
    End Function

    '*********************************************************************************
    'ad
    Public Function StagesSet(ByVal i As Integer, ByVal DI As Integer) As Boolean
        ' Each stage set has 7 slots from 335. Four sets end at 362, just before the draft tube
        ' slots at 363.
        StagesSet = ConvertBool(AllData(335 + i * 7, DI))
    End Function
    'ad
    Public Function StagesNrDividers(ByVal i As Integer, ByVal DI As Integer) As Integer
        StagesNrDividers = ConvertInt(AllData(336 + i * 7, DI))
    End Function
    'ad
    Public Function StagesDividerThickness(ByVal i As Integer, ByVal DI As Integer) As Double
        StagesDividerThickness = ConvertDbl(AllData(337 + i * 7, DI))
    End Function
    'ad
    Public Function StagesDividerID(ByVal i As Integer, ByVal DI As Integer) As Double
        StagesDividerID = ConvertDbl(AllData(338 + i * 7, DI))
    End Function
    'ad
    Public Function StagesDividerOD(ByVal i As Integer, ByVal DI As Integer) As Double
        StagesDividerOD = ConvertDbl(AllData(339 + i * 7, DI))
    End Function
    'ad
    Public Function StagesDividerOffBottomFirst(ByVal i As Integer, ByVal DI As Integer) As Double
        StagesDividerOffBottomFirst = ConvertDbl(AllData(340 + i * 7, DI))
    End Function
    'ad
    Public Function StagesDividerOffBottomLast(ByVal i As Integer, ByVal DI As Integer) As Double
        StagesDividerOffBottomLast = ConvertDbl(AllData(341 + i * 7, DI))
    End Function
    '*********************************************************************************
    'ad
    Public Function DraftTubeSet(ByVal i As Integer, ByVal DI As Integer) As Boolean
        Dim j As Integer = 0
        ' Draft tube 0 uses slots 363-368. Slots 369-377 hold the edge and stator settings read
        ' below, so later tubes are shifted by 9 more; for example, tube 1 starts at 363 + 6 + 9 =
        ' 378.
        If i > 0 Then
            j = 9
        End If
        DraftTubeSet = ConvertBool(AllData(363 + i * 6 + j, DI))
    End Function
    'ad
    Public Function DraftTubesIDTop(ByVal i As Integer, ByVal DI As Integer) As Double
        Dim j As Integer = 0
        If i > 0 Then
            j = 9
        End If
        DraftTubesIDTop = ConvertDbl(AllData(364 + i * 6 + j, DI))
    End Function
    'ad
    Public Function DraftTubesIDBottom(ByVal i As Integer, ByVal DI As Integer) As Double
        Dim j As Integer = 0
        If i > 0 Then
            j = 9
        End If
        DraftTubesIDBottom = ConvertDbl(AllData(365 + i * 6 + j, DI))
    End Function
    'ad
    Public Function DraftTubesOffBottom(ByVal i As Integer, ByVal DI As Integer) As Double
        Dim j As Integer = 0
        If i > 0 Then
            j = 9
        End If
        DraftTubesOffBottom = ConvertDbl(AllData(366 + i * 6 + j, DI))
    End Function
    'ad
    Public Function DraftTubesHeight(ByVal i As Integer, ByVal DI As Integer) As Double
        Dim j As Integer = 0
        If i > 0 Then
            j = 9
        End If
        DraftTubesHeight = ConvertDbl(AllData(367 + i * 6 + j, DI))
    End Function
    'ad
    Public Function DraftTubesWallThickness(ByVal i As Integer, ByVal DI As Integer) As Double
        Dim j As Integer = 0
        If i > 0 Then
            j = 9
        End If
        DraftTubesWallThickness = ConvertDbl(AllData(368 + i * 6 + j, DI))
    End Function
    'ad
    Public Function DraftTubeTopEdgeStraight(ByVal DI As Integer) As Boolean
        ' For the design on screen, the three top-edge radio buttons are copied into slots 369,
        ' 371 and 373 before reading, so the result follows the live form. Other designs read what
        ' was stored.
        If DI = DsgnActive Then
            AllData(369, DI) = AppMain.RB051dttopstraight.Checked
            AllData(371, DI) = AppMain.RB052dttoprounded.Checked
            AllData(373, DI) = AppMain.RB057dttopflared.Checked
        End If
        DraftTubeTopEdgeStraight = ConvertBool(AllData(369, DI))
    End Function

    'ad
    Public Function DraftTubeBottomEdgeStraight(ByVal DI As Integer) As Boolean
        ' For the design on screen, the three bottom-edge radio buttons are copied into slots 370,
        ' 372 and 374 before reading.
        If DI = DsgnActive Then
            AllData(370, DI) = AppMain.RB054dtbottomstraight.Checked
            AllData(372, DI) = AppMain.RB055dtbottomrounded.Checked
            AllData(374, DI) = AppMain.RB056dtbottomflared.Checked
        End If
        DraftTubeBottomEdgeStraight = ConvertBool(AllData(370, DI))
    End Function

    'ad
    Public Function DraftTubeTopEdgeRounded(ByVal DI As Integer) As Boolean
        ' The whole top-edge group is refreshed, not only the slot that is read, so the three
        ' slots stay consistent with each other.
        If DI = DsgnActive Then
            AllData(369, DI) = AppMain.RB051dttopstraight.Checked
            AllData(371, DI) = AppMain.RB052dttoprounded.Checked
            AllData(373, DI) = AppMain.RB057dttopflared.Checked
        End If
        DraftTubeTopEdgeRounded = ConvertBool(AllData(371, DI))
    End Function

    'ad
    Public Function DraftTubeBottomEdgeRounded(ByVal DI As Integer) As Boolean
        ' The whole bottom-edge group is refreshed, not only the slot that is read.
        If DI = DsgnActive Then
            AllData(370, DI) = AppMain.RB054dtbottomstraight.Checked
            AllData(372, DI) = AppMain.RB055dtbottomrounded.Checked
            AllData(374, DI) = AppMain.RB056dtbottomflared.Checked
        End If
        DraftTubeBottomEdgeRounded = ConvertBool(AllData(372, DI))
    End Function

    'ad
    Public Function DraftTubeTopEdgeFlared(ByVal DI As Integer) As Boolean
        ' The whole top-edge group is refreshed, as in DraftTubeTopEdgeStraight.
        If DI = DsgnActive Then
            AllData(369, DI) = AppMain.RB051dttopstraight.Checked
            AllData(371, DI) = AppMain.RB052dttoprounded.Checked
            AllData(373, DI) = AppMain.RB057dttopflared.Checked
        End If
        DraftTubeTopEdgeFlared = ConvertBool(AllData(373, DI))
    End Function

    'ad
    Public Function DraftTubeBottomEdgeFlared(ByVal DI As Integer) As Boolean
        ' The whole bottom-edge group is refreshed, as in DraftTubeBottomEdgeStraight.
        If DI = DsgnActive Then
            AllData(370, DI) = AppMain.RB054dtbottomstraight.Checked
            AllData(372, DI) = AppMain.RB055dtbottomrounded.Checked
            AllData(374, DI) = AppMain.RB056dtbottomflared.Checked
        End If
        DraftTubeBottomEdgeFlared = ConvertBool(AllData(374, DI))
    End Function

    'ad
    Public Function DraftTubeStator(ByVal DI As Integer) As Boolean
        ' The stator check box is copied into slot 375 only for the design on screen.
        If DI = DsgnActive Then
            AllData(375, DI) = AppMain.CK057dtstator.Checked
        End If
        DraftTubeStator = ConvertBool(AllData(375, DI))
    End Function

    'ad
    Public Function DraftTubeStatorOffBottom(ByVal DI As Integer) As Double
        DraftTubeStatorOffBottom = ConvertDbl(AllData(376, DI))
    End Function

    'ad
    Public Function DraftTubeStatorHeight(ByVal DI As Integer) As Double
        DraftTubeStatorHeight = ConvertDbl(AllData(377, DI))
    End Function
    '*********************************************************************************
    'ad
    Public Function DriveSet(ByVal i As Integer, ByVal DI As Integer) As Boolean
        ' Each drive has 20 slots from 396. Drive i's shaft design flag is at 409 + 20i and its
        ' number at 415 + 20i.
        DriveSet = ConvertBool(AllData(396 + i * 20, DI))
    End Function
    'ad
    Public Function DriveStyle(ByVal i As Integer, ByVal DI As Integer) As String   ' Top or bottom entering
        ' An empty style is stored as Top Entering. ShaftOffBottom depends on this value when
        ' handling Full Height.
        If Trim(AllData(397 + i * 20, DI)) = "" Then
            AllData(397 + i * 20, DI) = "Top Entering"
        End If
        DriveStyle = AllData(397 + i * 20, DI)
    End Function
    'ad
    Public Function DriveStyleName(ByVal i As Integer, ByVal DI As Integer) As String   ' Agitator or gear box
        ' The name falls back to the drive style when none is given; this fallback is not written
        ' back.
        If Trim(AllData(398 + i * 20, DI)) = "" Then
            DriveStyleName = DriveStyle(i, DI)
        Else
            DriveStyleName = AllData(398 + i * 20, DI)
        End If
    End Function

    'ad
    Public Function DriveName(ByVal i As Integer, ByVal DI As Integer) As String
        DriveName = AllData(399 + i * 20, DI)
    End Function
    'ad
    Public Function DriveKW(ByVal i As Integer, ByVal DI As Integer) As Double    'Motor Rated Power (kW)
        DriveKW = ConvertDbl(AllData(400 + i * 20, DI))
    End Function
    'ad
    Public Function DriveHP(ByVal i As Integer, ByVal DI As Integer) As Double
        ' This converts the rated kW in slot 400 + 20i to horsepower and stores the result in the
        ' next slot; for example, 10 kW gives about 13.41 hp. The stored hp is refreshed only when
        ' this function is called.
        Dim v As Double = 1.34102209 * ConvertDbl(AllData(400 + i * 20, DI))
        AllData(401 + i * 20, DI) = v
        DriveHP = v
    End Function
    'ad
    Public Function DriveMaxLoad(ByVal i As Integer, ByVal DI As Integer) As Double
        DriveMaxLoad = ConvertDbl(AllData(402 + i * 20, DI))
    End Function
    'ad
    Public Function DriveRPM(ByVal i As Integer, ByVal DI As Integer) As Double
        DriveRPM = ConvertDbl(AllData(403 + i * 20, DI))
    End Function
    'ad
    Public Function DriveRPS(ByVal i As Integer, ByVal DI As Integer) As Double
        Dim j As Integer = 404 + i * 20
        ' Revolutions per second are read from their own slot, not derived from DriveRPM.
        DriveRPS = ConvertDbl(AllData(j, DI))
    End Function
    'ad
    Public Function DriveRotationDirection(ByVal i As Integer, ByVal DI As Integer) As String
        DriveRotationDirection = AllData(405 + i * 20, DI)
    End Function
    'ad
    Public Function DriveMountingHeight(ByVal i As Integer, ByVal DI As Integer) As Double
        DriveMountingHeight = ConvertDbl(AllData(406 + i * 20, DI))
    End Function
    'ad
    Public Function DriveShaftSteadyBearing(ByVal i As Integer, ByVal DI As Integer) As Boolean
        DriveShaftSteadyBearing = ConvertBool(AllData(407 + i * 20, DI))
    End Function
    'ad
    Public Function DriveMaxShaftDiameter(ByVal i As Integer, ByVal DI As Integer) As Double
        DriveMaxShaftDiameter = ConvertDbl(AllData(408 + i * 20, DI))
    End Function

    'ad
    Public Function ShaftDesignAuto(ByVal i As Integer, ByVal DI As Integer) As Boolean
        ' An empty method falls back to the flag at 409 + 20i without writing anything back. Any
        ' text containing Auto, such as Automatic, means automatic design.
        If AllData(1910 + i, DI).Trim = "" Then
            ShaftDesignAuto = ConvertBool(AllData(409 + i * 20, DI))
        ElseIf AllData(1910 + i, DI).Contains("Auto") Then
            ShaftDesignAuto = True
        Else
            ShaftDesignAuto = False
        End If
    End Function

    'ad
    Public Function ShaftDiameter(ByVal i As Integer, ByVal DI As Integer) As Double
        ShaftDiameter = ConvertDbl(AllData(410 + i * 20, DI))
    End Function

    'ad
    Public Function ShaftOffBottom(ByVal i As Integer, ByVal DI As Integer) As Double
        ' Numeric entries are used directly. Full Height means the shaft reaches the bottom for a
        ' top-entering drive (0 off bottom), or the vessel top for a bottom-entering drive
        ' (VesselHeight).
        If AllData(411 + i * 20, DI) <> "Automatic" And AllData(411 + i * 20, DI) <> "Full Height" Then
            ShaftOffBottom = ConvertDbl(AllData(411 + i * 20, DI))
        Else
            If AllData(411 + i * 20, DI) = "Full Height" Then
                If DriveStyle(i, DI) = "Top Entering" Then
                    ShaftOffBottom = 0.0#
                    Exit Function
                ElseIf DriveStyle(i, DI) = "Bottom Entering" Then
                    ShaftOffBottom = VesselHeight(DI)
                    Exit Function
                End If
            End If
            ' Automatic, or Full Height with any other drive style, falls through to a plain
            ' conversion of the stored text.
            ShaftOffBottom = ConvertDbl(AllData(411 + i * 20, DI))
        End If
    End Function

    'ad
    Public Function ShaftOffBottomUserSpecified(ByVal i As Integer, ByVal DI As Integer) As Boolean
        Dim specified As Boolean = True
        ' A value counts as user specified only when neither the shaft design nor the shaft length
        ' is automatic and the stored entry is numeric. So Automatic and Full Height are never
        ' treated as user input.
        If ShaftDesignAuto(i, DI) Or AutomaticShaftLengthAD(i, DI) Then
            specified = False
        ElseIf Not IsNumeric(AllData(411 + i * 20, DI)) Then
            specified = False
        End If
        ShaftOffBottomUserSpecified = specified
    End Function

    'ad
    Public Function DriveCentered(ByVal i As Integer, ByVal DI As Integer) As Boolean
        DriveCentered = ConvertBool(AllData(412 + i * 20, DI))
    End Function
    'ad
    Public Function DriveOffCenter(ByVal i As Integer, ByVal DI As Integer) As Double
        DriveOffCenter = ConvertDbl(AllData(413 + i * 20, DI))
    End Function
    'ad
    Public Function DriveAngle(ByVal i As Integer, ByVal DI As Integer) As Double
        If CalcAll.AngledDriveAllowed(i, DI) Then
            ' The angle is limited to -45 to 45 degrees, so 60 gives 45. It is 0 whenever
            ' CalcAll.AngledDriveAllowed returns False.
            DriveAngle = Math.Min(45.0#, Math.Max(-45.0#, ConvertDbl(AllData(414 + i * 20, DI))))
        Else
            DriveAngle = 0.0#
        End If
    End Function
    'ad
    Public Function DriveOffCenterAngle(ByVal i As Integer, ByVal DI As Integer) As Double
        DriveOffCenterAngle = DriveAngle(i, DI)
    End Function
    'ad
    Public Function DriveNumber(ByVal i As Integer, ByVal DI As Integer) As Integer
        DriveNumber = ConvertInt(AllData(415 + i * 20, DI))
    End Function
    '*********************************************************************************
    'ad
    Public Function SpargerDesignAuto(ByVal DI As Integer) As Boolean
        SpargerDesignAuto = ConvertBool(AllData(476, DI))
    End Function

    'ad
    Public Function SpargerDesignManual(ByVal DI As Integer) As Boolean
        SpargerDesignManual = ConvertBool(AllData(477, DI))
    End Function

    'ad
    Public Function SpargerSet(ByVal i As Integer, ByVal DI As Integer) As Boolean
        ' Each sparger has 15 slots from 478. Four spargers end at 537, just before the flow
        ' results at 538.
        SpargerSet = ConvertBool(AllData(478 + i * 15, DI))
    End Function
    'ad
    Public Function SpargerStyle(ByVal i As Integer, ByVal DI As Integer) As String
        SpargerStyle = AllData(479 + i * 15, DI).Trim
    End Function
    'ad
    Public Function SpargerGasFlowFraction(ByVal i As Integer, ByVal DI As Integer) As Double
        SpargerGasFlowFraction = ConvertDbl(AllData(480 + i * 15, DI))
    End Function
    'ad
    Public Function SpargerDiameter(ByVal i As Integer, ByVal DI As Integer) As Double
        SpargerDiameter = ConvertDbl(AllData(481 + i * 15, DI))
    End Function
    'ad
    Public Function SpargerNrHoles(ByVal i As Integer, ByVal DI As Integer) As Integer
        ' Fixed-outlet styles ignore the stored hole count: a quad sparger always has 4, and the
        ' single-outlet styles have 1. Only other styles read slot 482 + 15i.
        Select Case SpargerStyle(i, DI)
            Case "Quad Sparger"
                SpargerNrHoles = 4
            Case "Bottle Cap", "Dip Tube", "Pipe Sparger", "Straight Pipe"
                SpargerNrHoles = 1
            Case Else
                SpargerNrHoles = ConvertInt(AllData(482 + i * 15, DI))
        End Select
    End Function
    'ad
    Public Function SpargerHoleDiameter(ByVal i As Integer, ByVal DI As Integer) As Double
        SpargerHoleDiameter = ConvertDbl(AllData(483 + i * 15, DI))
    End Function
    'ad
    Public Function SpargerDirection(ByVal i As Integer, ByVal DI As Integer) As String
        SpargerDirection = AllData(484 + i * 15, DI)
    End Function
    'ad
    Public Function SpargerCount(ByVal i As Integer, ByVal DI As Integer) As Integer
        SpargerCount = ConvertInt(AllData(485 + i * 15, DI))
    End Function
    'ad
    Public Function SpargerOffBottomFirst(ByVal i As Integer, ByVal DI As Integer) As Double
        SpargerOffBottomFirst = ConvertDbl(AllData(486 + i * 15, DI))
    End Function
    'ad
    Public Function SpargerOffBottomLast(ByVal i As Integer, ByVal DI As Integer) As Double
        SpargerOffBottomLast = ConvertDbl(AllData(487 + i * 15, DI))
    End Function
    'ad
    Public Function SpargerCentered(ByVal i As Integer, ByVal DI As Integer) As Boolean
        SpargerCentered = ConvertBool(AllData(488 + i * 15, DI))
    End Function
    'ad
    Public Function SpargerOCDF(ByVal i As Integer, ByVal DI As Integer) As Double
        SpargerOCDF = ConvertDbl(AllData(489 + i * 15, DI))
    End Function
    'ad
    Public Function SpargerOCDL(ByVal i As Integer, ByVal DI As Integer) As Double
        SpargerOCDL = ConvertDbl(AllData(490 + i * 15, DI))
    End Function
    'ad
    Public Function SpargerOCAFdeg(ByVal i As Integer, ByVal DI As Integer) As Double
        SpargerOCAFdeg = ConvertDbl(AllData(491 + i * 15, DI))
    End Function

    'ad
    Public Function SpargerOCALdeg(ByVal i As Integer, ByVal DI As Integer) As Double
        SpargerOCALdeg = ConvertDbl(AllData(492 + i * 15, DI))
    End Function

    '*********************************************************************************
    'ad
    Public Function FlowMainImpName(ByVal DI As Integer) As String
        FlowMainImpName = AllData(538, DI)
    End Function
    'ad
    Public Function FlowMainImpPowerPercent(ByVal DI As Integer) As Double
        FlowMainImpPowerPercent = ConvertDbl(AllData(539, DI))
    End Function
    'ad
    Public Function FlowMainImpReynolds(ByVal DI As Integer) As Double
        FlowMainImpReynolds = ConvertDbl(AllData(540, DI))
    End Function
    'ad
    Public Function FlowMainImpFroude(ByVal DI As Integer) As Double
        FlowMainImpFroude = ConvertDbl(AllData(541, DI))
    End Function
    'ad
    Public Function FlowMainImpPowerNr(ByVal DI As Integer) As Double
        FlowMainImpPowerNr = ConvertDbl(AllData(542, DI))
    End Function
    'ad
    Public Function FlowMainImpPgPu(ByVal DI As Integer) As Double
        FlowMainImpPgPu = ConvertDbl(AllData(543, DI))
    End Function


    'ad
    Public Function FlowBlendingSA(ByVal DI As Integer) As Double
        FlowBlendingSA = ConvertDbl(AllData(544, DI))
    End Function

    'ad
    Public Function MScaleAD(ByVal DI As Integer) As Double
        ' This reads the same slot, 544, as FlowBlendingSA.
        MScaleAD = ConvertDbl(AllData(544, DI))
    End Function
    'ad
    Public Function FlowDescription(ByVal DI As Integer) As String
        FlowDescription = AllData(545, DI)
    End Function
    'ad
    Public Function FlowGasDispersion(ByVal DI As Integer) As String
        FlowGasDispersion = AllData(546, DI)
    End Function


    'ad
    Public Function FlowSuspensionText(ByVal DI As Integer) As String
        FlowSuspensionText = AllData(547, DI)
    End Function


    'ad
    Public Function FlowNjs(ByVal DI As Integer) As Double
        FlowNjs = ConvertDbl(AllData(548, DI))
    End Function
    'ad
    Public Function FlowCloudHeight(ByVal DI As Integer) As Double
        FlowCloudHeight = ConvertDbl(AllData(549, DI))
    End Function
    'ad
    Public Function TorqueTotal(ByVal DI As Integer) As Double
        TorqueTotal = ConvertDbl(AllData(1201, DI))
    End Function
    'ad
    Public Function TorqueTotalGassed(ByVal DI As Integer) As Double
        ' The gassed total is the stored total in slot 1201. The ungassed total has its own slot,
        ' 1203.
        TorqueTotalGassed = TorqueTotal(DI)
    End Function

    'ad
    Public Function TorqueTotalUngassed(ByVal DI As Integer) As Double
        TorqueTotalUngassed = ConvertDbl(AllData(1203, DI))
    End Function

    'ad
    Public Function PowerTotal(ByVal DI As Integer) As Double
        PowerTotal = ConvertDbl(AllData(550, DI))
    End Function
    'ad
    Public Function PowerTotalGassed(ByVal DI As Integer) As Double
        ' The gassed power is the stored total in slot 550. The ungassed power is in slot 551.
        PowerTotalGassed = PowerTotal(DI)
    End Function
    'ad
    Public Function PowerUngassed(ByVal DI As Integer) As Double
        PowerUngassed = ConvertDbl(AllData(551, DI))
    End Function

    'ad
    Public Function PowerTotalUngassed(ByVal DI As Integer) As Double
        PowerTotalUngassed = PowerUngassed(DI)
    End Function

    'ad
    Public Function PgPuTotal(ByVal DI As Integer) As Double
        PgPuTotal = ConvertDbl(AllData(552, DI))
    End Function

    'ad
    Public Function PowerPgPu(ByVal DI As Integer) As Double
        ' This reads the same slot, 552, as PgPuTotal.
        PowerPgPu = ConvertDbl(AllData(552, DI))
    End Function

    'ad
    Public Function PowerPVgassed(ByVal DI As Integer) As Double
        PowerPVgassed = ConvertDbl(AllData(553, DI))
    End Function
    'ad
    Public Function PowerPVungassed(ByVal DI As Integer) As Double
        PowerPVungassed = ConvertDbl(AllData(554, DI))
    End Function

    'ad

    Public Function PowerMotorLoad(ByVal DI As Integer) As Double
        PowerMotorLoad = ConvertDbl(AllData(555, DI))
    End Function
    'ad
    Public Function BlendTimeBestCase(ByVal DI As Integer) As String
        BlendTimeBestCase = AllData(556, DI)
    End Function
    'ad
    Public Function BlendTimeWorstCase(ByVal DI As Integer) As String
        BlendTimeWorstCase = AllData(557, DI)
    End Function
    'ad
    Public Function SuspDescription(ByVal DI As Integer) As String
        SuspDescription = AllData(594, DI)
    End Function
    'ad
    Public Function SuspMainImpUngas(ByVal DI As Integer) As String
        SuspMainImpUngas = AllData(595, DI)
    End Function
    'ad
    Public Function SuspMainImpUngasIndex(ByVal DI As Integer) As Integer
        Dim s As String = AllData(595, DI)
        If s <> "" Then
            ' Only the first character of the stored text is taken as the 1-based impeller number;
            ' for example, text starting with 2 gives index 1. Empty text gives 0.
            s = s(0)
            SuspMainImpUngasIndex = ConvertInt(s) - 1
        Else
            SuspMainImpUngasIndex = 0
        End If
    End Function
    'ad
    Public Function SuspNungas(ByVal DI As Integer) As Double
        SuspNungas = ConvertDbl(AllData(596, DI))
    End Function
    'ad
    Public Function SuspNjsungas(ByVal DI As Integer) As Double
        SuspNjsungas = ConvertDbl(AllData(597, DI))
    End Function
    'ad
    Public Function SuspNNjs(ByVal DI As Integer) As Double
        SuspNNjs = ConvertDbl(AllData(598, DI))
    End Function
    'ad
    Public Function SuspRPM(ByVal DI As Integer) As Double
        SuspRPM = ConvertDbl(AllData(599, DI))
    End Function
    'ad
    Public Function SuspRPMjs(ByVal DI As Integer) As Double
        SuspRPMjs = ConvertDbl(AllData(600, DI))
    End Function
    'ad
    Public Function SuspCloudHeightZ(ByVal DI As Integer) As Double
        SuspCloudHeightZ = ConvertDbl(AllData(601, DI))
    End Function
    'ad
    Public Function SuspUnsuspended(ByVal DI As Integer) As Double
        SuspUnsuspended = ConvertDbl(AllData(602, DI))
    End Function
    'ad
    Public Function SuspSuspended(ByVal DI As Integer) As Double
        SuspSuspended = ConvertDbl(AllData(603, DI))
    End Function
    'ad
    Public Function SuspMainImpGassed(ByVal DI As Integer) As String
        ' Gassed suspension results come 9 slots after the ungassed ones; for example, main
        ' impeller is at 595 and 604.
        SuspMainImpGassed = AllData(604, DI)
    End Function
    'ad
    Public Function SuspNGassed(ByVal DI As Integer) As Double
        SuspNGassed = ConvertDbl(AllData(605, DI))
    End Function
    'ad
    Public Function SuspNjsGassed(ByVal DI As Integer) As Double
        SuspNjsGassed = ConvertDbl(AllData(606, DI))
    End Function
    'ad
    Public Function SuspNNjsGassed(ByVal DI As Integer) As Double
        SuspNNjsGassed = ConvertDbl(AllData(607, DI))
    End Function
    'ad
    Public Function SuspRPMGassed(ByVal DI As Integer) As Double
        SuspRPMGassed = ConvertDbl(AllData(608, DI))
    End Function
    'ad
    Public Function SuspRPMjsGassed(ByVal DI As Integer) As Double
        SuspRPMjsGassed = ConvertDbl(AllData(609, DI))
    End Function
    'ad
    Public Function SuspCloudHeightZGassed(ByVal DI As Integer) As Double
        SuspCloudHeightZGassed = ConvertDbl(AllData(610, DI))
    End Function
    'ad
    Public Function SuspUnsuspendedGassed(ByVal DI As Integer) As Double
        SuspUnsuspendedGassed = ConvertDbl(AllData(611, DI))
    End Function
    'ad
    Public Function SuspSuspendedGassed(ByVal DI As Integer) As Double
        SuspSuspendedGassed = ConvertDbl(AllData(612, DI))
    End Function
    'ad
    Public Function GasDispMainImpeller(ByVal DI As Integer) As String
        GasDispMainImpeller = AllData(613, DI)
    End Function
    'ad
    Public Function GasDispFlowRegime(ByVal DI As Integer) As String
        GasDispFlowRegime = AllData(614, DI)
    End Function
    'ad
    Public Function GasDispFlFlg(ByVal DI As Integer) As Double
        GasDispFlFlg = ConvertDbl(AllData(615, DI))
    End Function
    'ad
    Public Function GasDispHoldup(ByVal DI As Integer) As Double
        GasDispHoldup = ConvertDbl(AllData(616, DI))
    End Function

    'ad
    Public Function GasDispHoldupProcessFluidCond(ByVal DI As Integer) As Double
        GasDispHoldupProcessFluidCond = ConvertDbl(AllData(617, DI))
    End Function

    'ad
    Public Function GasDispHoldupWaterStandardCond(ByVal DI As Integer) As Double
        GasDispHoldupWaterStandardCond = ConvertDbl(AllData(618, DI))
    End Function
    'ad
    Public Function GasDispKlaProcessFluidCond(ByVal DI As Integer) As Double
        GasDispKlaProcessFluidCond = ConvertDbl(AllData(619, DI))
    End Function

    'ad
    Public Function GasDispKlaWaterStandardCond(ByVal DI As Integer) As Double
        GasDispKlaWaterStandardCond = ConvertDbl(AllData(620, DI))
    End Function

    'ad
    Public Function GasDispRecommendations(ByVal DI As Integer) As String
        GasDispRecommendations = AllData(621, DI)
    End Function
    'ad
    Public Function GasDispComments(ByVal DI As Integer) As String
        GasDispComments = AllData(622, DI)
    End Function
    'ad
    Public Function HTRAreaTotal(ByVal DI As Integer) As Double
        HTRAreaTotal = ConvertDbl(AllData(623, DI))
    End Function
    'ad
    Public Function HTRAreaWalls(ByVal DI As Integer) As Double
        HTRAreaWalls = ConvertDbl(AllData(624, DI))
    End Function
    'ad
    Public Function HTRAreaBottom(ByVal DI As Integer) As Double
        HTRAreaBottom = ConvertDbl(AllData(625, DI))
    End Function
    'ad
    Public Function HTRAreaCoils(ByVal DI As Integer) As Double
        HTRAreaCoils = ConvertDbl(AllData(626, DI))
    End Function
    'ad
    Public Function HTRHTCTotal(ByVal DI As Integer) As Double
        HTRHTCTotal = ConvertDbl(AllData(627, DI))
    End Function
    'ad
    Public Function HTRHTCWalls(ByVal DI As Integer) As Double
        HTRHTCWalls = ConvertDbl(AllData(628, DI))
    End Function
    'ad
    Public Function HTRHTCBottom(ByVal DI As Integer) As Double
        HTRHTCBottom = ConvertDbl(AllData(629, DI))
    End Function
    'ad
    Public Function HTRHTCCoils(ByVal DI As Integer) As Double
        HTRHTCCoils = ConvertDbl(AllData(630, DI))
    End Function
    'ad
    Public Function HTRateTotal(ByVal DI As Integer) As Double
        HTRateTotal = ConvertDbl(AllData(631, DI))
    End Function
    'ad
    Public Function HTRateWalls(ByVal DI As Integer) As Double
        HTRateWalls = ConvertDbl(AllData(632, DI))
    End Function
    'ad
    Public Function HTRateBottom(ByVal DI As Integer) As Double
        HTRateBottom = ConvertDbl(AllData(633, DI))
    End Function
    'ad
    Public Function HTRateCoils(ByVal DI As Integer) As Double
        HTRateCoils = ConvertDbl(AllData(634, DI))
    End Function
    'ad
    Public Function HTRateCelsiusSecond(ByVal DI As Integer) As Double
        HTRateCelsiusSecond = ConvertDbl(AllData(635, DI))
    End Function
    'ad
    Public Function HTRAreaTotalGassed(ByVal DI As Integer) As Double
        ' Gassed heat transfer results come 13 slots after the ungassed ones; for example, total
        ' area is at 623 and 636.
        HTRAreaTotalGassed = ConvertDbl(AllData(636, DI))
    End Function
    'ad
    Public Function HTRAreaWallsGassed(ByVal DI As Integer) As Double
        HTRAreaWallsGassed = ConvertDbl(AllData(637, DI))
    End Function
    'ad
    Public Function HTRAreaBottomGassed(ByVal DI As Integer) As Double
        HTRAreaBottomGassed = ConvertDbl(AllData(638, DI))
    End Function
    'ad
    Public Function HTRAreaCoilsGassed(ByVal DI As Integer) As Double
        HTRAreaCoilsGassed = ConvertDbl(AllData(639, DI))
    End Function
    'ad
    Public Function HTRHTCTotalGassed(ByVal DI As Integer) As Double
        HTRHTCTotalGassed = ConvertDbl(AllData(640, DI))
    End Function
    'ad
    Public Function HTRHTCWallsGassed(ByVal DI As Integer) As Double
        HTRHTCWallsGassed = ConvertDbl(AllData(641, DI))
    End Function

    'ad
    Public Function HTRHTCBottomGassed(ByVal DI As Integer) As Double
        HTRHTCBottomGassed = ConvertDbl(AllData(642, DI))
    End Function

    'ad
    Public Function HTRHTCCoilsGassed(ByVal DI As Integer) As Double
        HTRHTCCoilsGassed = ConvertDbl(AllData(643, DI))
    End Function

    'ad
    Public Function HTRateTotalGassed(ByVal DI As Integer) As Double
        HTRateTotalGassed = ConvertDbl(AllData(644, DI))
    End Function
    'ad
    Public Function HTRateWallsGassed(ByVal DI As Integer) As Double
        HTRateWallsGassed = ConvertDbl(AllData(645, DI))
    End Function
    'ad
    Public Function HTRateBottomGassed(ByVal DI As Integer) As Double
        HTRateBottomGassed = ConvertDbl(AllData(646, DI))
    End Function
    'ad
    Public Function HTRateCoilsGassed(ByVal DI As Integer) As Double
        HTRateCoilsGassed = ConvertDbl(AllData(647, DI))
    End Function
    'ad
    Public Function HTRateCelsiusSecondGassed(ByVal DI As Integer) As Double
        HTRateCelsiusSecondGassed = ConvertDbl(AllData(648, DI))
    End Function
    'ad
    Public Function ShaftHydSF(ByVal DI As Integer) As Double
        ShaftHydSF = ConvertDbl(AllData(732, DI))
    End Function
    'ad
    Public Function DimImpType(ByVal i As Integer, ByVal DI As Integer) As String    'Impeller 1 type
        ' Impeller i keeps 17 slots starting at 734 + 17(i + 1), so impeller 0 starts at 751.
        DimImpType = AllData(734 + (i + 1) * 17, DI)
    End Function

    'ad
    Public Function DimImpNrBladesTitle(ByVal i As Integer, ByVal DI As Integer) As Double       'number of blades
        DimImpNrBladesTitle = ConvertDbl(AllData(735 + (i + 1) * 17, DI))
    End Function

    'ad
    Public Function DimImpReyno(ByVal i As Integer, ByVal DI As Integer) As Double
        DimImpReyno = ConvertDbl(AllData(736 + (i + 1) * 17, DI))
    End Function
    'ad
    Public Function DimImpFr(ByVal i As Integer, ByVal DI As Integer) As Double
        DimImpFr = ConvertDbl(AllData(737 + (i + 1) * 17, DI))
    End Function
    'ad
    Public Function DimImpPo(ByVal i As Integer, ByVal DI As Integer) As Double
        DimImpPo = ConvertDbl(AllData(738 + (i + 1) * 17, DI))
    End Function

    'ad
    Public Function ImpPoAD(ByVal i As Integer, ByVal DI As Integer) As Double
        ' This reads the same slot as DimImpPo.
        ImpPoAD = ConvertDbl(AllData(738 + (i + 1) * 17, DI))
    End Function

    'ad
    Public Function DimImpNq(ByVal i As Integer, ByVal DI As Integer) As Double
        DimImpNq = ConvertDbl(AllData(739 + (i + 1) * 17, DI))
    End Function

    'ad
    Public Function ImpNqAD(ByVal i As Integer, ByVal DI As Integer) As Double
        ' This reads the same slot as DimImpNq.
        ImpNqAD = ConvertDbl(AllData(739 + (i + 1) * 17, DI))
    End Function

    'ad
    Public Function DimimpGasFl(ByVal i As Integer, ByVal DI As Integer) As Double
        DimimpGasFl = ConvertDbl(AllData(740 + (i + 1) * 17, DI))
    End Function
    'ad
    Public Function DimImpPgPu(ByVal i As Integer, ByVal DI As Integer) As Double
        DimImpPgPu = ConvertDbl(AllData(741 + (i + 1) * 17, DI))
    End Function
    'ad
    Public Function DimImpPog(ByVal i As Integer, ByVal DI As Integer) As Double
        DimImpPog = ConvertDbl(AllData(742 + (i + 1) * 17, DI))
    End Function
    'ad
    Public Function DimImpNqg(ByVal i As Integer, ByVal DI As Integer) As Double
        DimImpNqg = ConvertDbl(AllData(743 + (i + 1) * 17, DI))
    End Function
    'ad
    Public Function DimImpDT(ByVal i As Integer, ByVal DI As Integer) As Double
        DimImpDT = ConvertDbl(AllData(744 + (i + 1) * 17, DI))
    End Function
    'ad
    Public Function DimImpWD(ByVal i As Integer, ByVal DI As Integer) As Double
        DimImpWD = ConvertDbl(AllData(745 + (i + 1) * 17, DI))
    End Function
    'ad
    Public Function DimImpPD(ByVal i As Integer, ByVal DI As Integer) As Double
        DimImpPD = ConvertDbl(AllData(746 + (i + 1) * 17, DI))
    End Function
    'ad
    Public Function DimImpC1T(ByVal i As Integer, ByVal DI As Integer) As Double
        DimImpC1T = ConvertDbl(AllData(747 + (i + 1) * 17, DI))
    End Function
    'ad
    Public Function DimImpC2T(ByVal i As Integer, ByVal DI As Integer) As Double
        DimImpC2T = ConvertDbl(AllData(748 + (i + 1) * 17, DI))
    End Function
    'ad
    Public Function DimImpSetNrImpellers(ByVal i As Integer, ByVal DI As Integer) As Double
        DimImpSetNrImpellers = ConvertInt(AllData(749 + (i + 1) * 17, DI))
    End Function

    'ad
    Public Function PDrawType(ByVal i As Integer, ByVal DI As Integer) As String
        ' Impeller i keeps 19 power-draw slots from 906 + 19i. ImpTorqueAD, ImpQflowAD and
        ' ImpQflowADtotal read slots from this same block.
        PDrawType = AllData(906 + i * 19, DI)
    End Function

    'ad
    Public Function PDrawNrBlades(ByVal i As Integer, ByVal DI As Integer) As Integer
        PDrawNrBlades = ConvertInt(AllData(907 + i * 19, DI))
    End Function
    'ad
    Public Function PDrawDrive(ByVal i As Integer, ByVal DI As Integer) As Integer
        PDrawDrive = ConvertInt(AllData(908 + i * 19, DI))
    End Function

    'ad
    Public Function PDrawSpeedN(ByVal i As Integer, ByVal DI As Integer) As Double
        PDrawSpeedN = ConvertDbl(AllData(909 + i * 19, DI))
    End Function
    'ad
    Public Function ImpTorqueAD(ByVal i As Integer, ByVal DI As Integer) As Double   'Torque 'no unit conversion reuired
        ImpTorqueAD = ConvertDbl(AllData(910 + i * 19, DI))
    End Function
    'ad
    Public Function PDrawTorqueM(ByVal i As Integer, ByVal DI As Integer) As Double
        PDrawTorqueM = ConvertDbl(AllData(910 + i * 19, DI))
    End Function
    'ad
    Public Function PDrawFlowQ(ByVal i As Integer, ByVal DI As Integer) As Double   'flow Q
        PDrawFlowQ = ConvertDbl(AllData(911 + i * 19, DI))
    End Function

    'ad
    Public Function ImpQflowAD(ByVal i As Integer, ByVal DI As Integer) As Double   'flow Q
        ImpQflowAD = ConvertDbl(AllData(911 + i * 19, DI))
    End Function


    'ad
    Public Function ImpQflowADtotal(ByVal i As Integer, ByVal DI As Integer) As Double   'flow Q  'm3/s
        ImpQflowADtotal = ConvertDbl(AllData(915 + i * 19, DI))
    End Function

    'ad
    Public Function PDrawPowerP(ByVal i As Integer, ByVal DI As Integer) As Double
        PDrawPowerP = ConvertDbl(AllData(912 + i * 19, DI))
    End Function

    Public Function PDrawNrImpellers(ByVal i As Integer, ByVal DI As Integer) As Integer ' Number of Impellers
        PDrawNrImpellers = ConvertInt(AllData(913 + i * 19, DI))
    End Function
    'ad
    Public Function PDrawTotalM(ByVal i As Integer, ByVal DI As Integer) As Double    'Total Torque
        PDrawTotalM = ConvertDbl(AllData(914 + i * 19, DI))
    End Function
    'ad
    Public Function PDrawTotalQ(ByVal i As Integer, ByVal DI As Integer) As Double    'Total Flow
        PDrawTotalQ = ConvertDbl(AllData(915 + i * 19, DI))
    End Function
    'ad
    Public Function PDrawTotalP(ByVal i As Integer, ByVal DI As Integer) As Double    'Total Power
        PDrawTotalP = ConvertDbl(AllData(916 + i * 19, DI))
    End Function
    'ad
    Public Function PDrawPgPu(ByVal i As Integer, ByVal DI As Integer) As Double   'Pg/Pu
        PDrawPgPu = ConvertDbl(AllData(917 + i * 19, DI))
    End Function
    'ad
    Public Function PDrawGassedMg(ByVal i As Integer, ByVal DI As Integer) As Double   'Torque Gassed  'no unit conversion reuired
        PDrawGassedMg = ConvertDbl(AllData(918 + i * 19, DI))
    End Function
    'ad
    Public Function PDrawGassedQg(ByVal i As Integer, ByVal DI As Integer) As Double   'Flow Gassed    'no unit conversion reuired
        PDrawGassedQg = ConvertDbl(AllData(919 + i * 19, DI))
    End Function
    'ad
    Public Function PDrawGassedPg(ByVal i As Integer, ByVal DI As Integer) As Double   'Power Gassed   'no unit conversion reuired
        PDrawGassedPg = ConvertDbl(AllData(920 + i * 19, DI))
    End Function
    'ad
    Public Function PDrawTotalMg(ByVal i As Integer, ByVal DI As Integer) As Double    'Total Torque Gassed
        PDrawTotalMg = ConvertDbl(AllData(921 + i * 19, DI))
    End Function
    'ad

    Public Function PDrawTotalQg(ByVal i As Integer, ByVal DI As Integer) As Double    'Total Flow Gassed
        PDrawTotalQg = ConvertDbl(AllData(922 + i * 19, DI))
    End Function
    'ad
    Public Function PDrawTotalPg(ByVal i As Integer, ByVal DI As Integer) As Double    'Total Power Gassed
        PDrawTotalPg = ConvertDbl(AllData(923 + i * 19, DI))
    End Function
    'ad
    Public Function SuspNjsGMBrevs(ByVal DI As Integer) As Double
        SuspNjsGMBrevs = ConvertDbl(AllData(1057, DI))
    End Function
    'ad
    Public Function SuspNjsCFMrevs(ByVal DI As Integer) As Double
        SuspNjsCFMrevs = ConvertDbl(AllData(1073, DI))
    End Function
    'ad
    Public Function SuspNjsNjsGMB(ByVal DI As Integer) As Double
        SuspNjsNjsGMB = ConvertDbl(AllData(1058, DI))
    End Function
    'ad
    Public Function SuspNjsZwieteringrevs(ByVal DI As Integer) As Double
        SuspNjsZwieteringrevs = ConvertDbl(AllData(1059, DI))
    End Function
    'ad
    Public Function SuspNjsNjsZwietering(ByVal DI As Integer) As Double
        SuspNjsNjsZwietering = ConvertDbl(AllData(1060, DI))
    End Function
    'ad
    Public Function SuspCFMscaleupExponent(ByVal DI As Integer) As Double
        SuspCFMscaleupExponent = ConvertDbl(AllData(1061, DI))
    End Function
    'ad
    Public Function SuspFlowReversal(ByVal DI As Integer) As Boolean
        SuspFlowReversal = ConvertBool(AllData(1062, DI))
    End Function
    'ad
    Public Function SuspAgitationScale(ByVal DI As Integer) As Double
        SuspAgitationScale = ConvertDbl(AllData(1063, DI))
    End Function
    'ad
    Public Function SuspSAtekst(ByVal DI As Integer) As String
        SuspSAtekst = AllData(1064, DI)
    End Function
    'ad
    Public Function GasDispersionSA(ByVal DI As Integer) As Double
        GasDispersionSA = ConvertDbl(AllData(1065, DI))
    End Function
    'ad
    Public Function GasSAtekst(ByVal DI As Integer) As String
        GasSAtekst = AllData(1066, DI)
    End Function
    'ad
    Public Function DrawingCaptionTekst(ByVal DI As Integer) As String
        DrawingCaptionTekst = AllData(1067, DI)
    End Function
    'ad
    Public Function ScaleUpNewDiameter(ByVal DI As Integer) As Double

        ScaleUpNewDiameter = ConvertDbl(AllData(1068, DI))
    End Function

    'ad
    Public Function ScaleUpNewSSD(ByVal DI As Integer) As Double

        ScaleUpNewSSD = ConvertDbl(AllData(1069, DI))
    End Function

    'ad
    Public Function ScaleUpNewPressure(ByVal DI As Integer) As Double       'stored in pa
        ScaleUpNewPressure = ConvertDbl(AllData(1070, DI))
    End Function

    'ad
    Public Function ScaleUpCriterion(ByVal DI As Integer) As String
        ScaleUpCriterion = AllData(1071, DI)
    End Function

End Module
