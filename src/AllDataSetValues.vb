Module AllDataSetValues

    ' ============================================================
    'This module holds procedures that write values into the AllData array.
    ' ============================================================

#Region "Impeller Settings"
    ' ----------------------------------------------------------------
    'This region holds all set procedures related to impeller setup
    ' ----------------------------------------------------------------

    Sub SetAllImpShortNamesAD(DI As Integer)
        'Set Impeller Shortnames
        For i = 0 To 7
            ' Eight impeller positions, 0 to 7, each with an ID slot at 1873+i and an abbreviation
            ' slot at 1865+i.
            Dim Impnr = ArrayImpInfoCalls.ImpID(ImpellerTypeAD(i, DI))
            ' Both slots are cleared to empty when the impeller is off or its type has no ID above
            ' 0, so a stale name never stays behind.
            If ImpSet(i, DI) And Impnr > 0 Then
                AllData(1873 + i, DI) = Impnr
                AllData(1865 + i, DI) = ArrayImpInfoCalls.ImpAbbreviation(Impnr).ToUpper
            Else
                AllData(1873 + i, DI) = ""
                AllData(1865 + i, DI) = ""
            End If
        Next
    End Sub

    Sub SetImpellerShortname(i As Integer, DI As Integer)
        'Set Impeller Shortnames single impeller value
        Dim ImpNr As Integer = ArrayImpInfoCalls.ImpID(ImpellerTypeAD(i, DI))
        'Update is different, impeller needs to be turned on before we can set value
        If ImpSet(i, DI) And ImpNr > 0 Then
            AllData(1873 + i, DI) = ImpNr
            AllData(1865 + i, DI) = ArrayImpInfoCalls.ImpAbbreviation(ImpNr).ToUpper
        Else
            AllData(1873 + i, DI) = ""
            AllData(1865 + i, DI) = ""
        End If
    End Sub

    Sub SetImpellerNote(ByVal ImpNrToSet As Integer, DI As Integer, ValueToSet As String)
        'Set Impeller notes logic
        Select Case ImpNrToSet
            ' Notes for impellers 0 to 3 sit in 285..288 and for 4 to 7 in 728..731; any other
            ' number writes nothing.
            Case 0
                AllData(285, DI) = ValueToSet
            Case 1
                AllData(286, DI) = ValueToSet
            Case 2
                AllData(287, DI) = ValueToSet
            Case 3
                AllData(288, DI) = ValueToSet
            Case 4
                AllData(728, DI) = ValueToSet
            Case 5
                AllData(729, DI) = ValueToSet
            Case 6
                AllData(730, DI) = ValueToSet
            Case 7
                AllData(731, DI) = ValueToSet
        End Select
    End Sub

    Sub SetImpellerTurbulentPoValue(ByVal ImpNrToSet As Integer, DI As Integer, ValueToSet As Double)
        'Set Impeller Turbulent Power Value logic
        AllData(1767 + ImpNrToSet, DI) = ValueToSet
    End Sub

    ''' <summary>
    ''' The user-specified flags at 1759+i sit just before the Po values at 1767+i, eight slots
    ''' each.
    ''' </summary>
    Sub SetImpellerTurbulentPoUserSpecified(ByVal ImpNrToSet As Integer, DI As Integer, ValueToSet As Boolean)
        'Set Impeller Turbulent Power Value user specified logic
        AllData(1759 + ImpNrToSet, DI) = ValueToSet
    End Sub

    Sub SetAutoBaffle(SetAuto As Boolean, DI As Integer)
        'Set both radio buttons for baffle placement
        AllData(289, DI) = CBool(SetAuto)
        ' The two baffle flags are always written as opposites, so exactly one of them is true.
        AllData(290, DI) = CBool(Not SetAuto)

        ' This slot is reset to "FALSE" on every call, whichever mode is chosen.
        AllData(1855, DI) = "FALSE"

        If SetAuto Then
            AllData(1856, DI) = "Automatic"
        Else
            AllData(1856, DI) = "Manual"
        End If
    End Sub

    Sub SetAutoBaffleAndRadioButtons(SetAuto As Boolean, DI As Integer)
        'Set both radio buttons for baffle placement, copy of calc version for
        'when radiobuttons are clicked on in baffles tab (this should be made more sane)

        AllData(289, DI) = CBool(SetAuto)
        AllData(290, DI) = CBool(Not SetAuto)

        AllData(1855, DI) = "FALSE"

        If SetAuto Then
            AllData(1856, DI) = "Automatic"
        Else
            AllData(1856, DI) = "Manual"
        End If

        ' The radio buttons are refreshed only after all values are written, so they read the new
        ' mode.
        CodeTabBaffles.SetRbAutoBaffle(DI)

    End Sub

    Sub SetDriveSet(ByVal DriveNrToSet As Integer, DI As Integer, ByVal Setting As Boolean)
        'Set Drive turn On or Off for drive, 0 to 3.
        AllData(396 + DriveNrToSet * 20, DI) = CBool(Setting).ToString
    End Sub
    Sub SetDriveStyle(ByVal DriveNrToSet As Integer, DI As Integer, ByVal Setting As String)
        'Set Drive Style as text value.
        AllData(397 + DriveNrToSet * 20, DI) = Setting
        ' The style text goes into two adjacent slots, and both are written together so they never
        ' disagree.
        AllData(398 + DriveNrToSet * 20, DI) = Setting
    End Sub
    Sub SetDrivekW(ByVal DriveNrToSet As Integer, DI As Integer, ByVal Power As Double)
        'Set Drive Power value as kW, 0 to 3.
        AllData(400 + DriveNrToSet * 20, DI) = Power
        ' Storing both kW and HP keeps the two slots consistent; 1.34102209 HP per kW gives 10 kW
        ' -> 13.41 HP.
        AllData(401 + DriveNrToSet * 20, DI) = Power * 1.34102209
    End Sub
    Sub SetDriveHP(ByVal DriveNrToSet As Integer, DI As Integer, ByVal Power As Double)
        'Set Drive Power value as HP, 0 to 3.
        AllData(400 + DriveNrToSet * 20, DI) = Power / 1.34102209
        AllData(401 + DriveNrToSet * 20, DI) = Power
    End Sub

    Sub SetDriveShaftDesignAuto(ByVal i As Integer, DI As Integer, ByVal Setting As Boolean)
        'Set Drive Shaft Design Auto or not, 0 to 3.
        AllData(409 + i * 20, DI) = CBool(Setting)
        If Setting = True Then
            ' The label slot 1910+i mirrors the boolean at 409+i*20 and is written in the same
            ' call.
            AllData(1910 + i, DI) = "Automatic"
        Else
            AllData(1910 + i, DI) = "Specify"
        End If
    End Sub

    Sub SetDriveAutoShaftUseDriveTorque(ByVal i As Integer, DI As Integer, ByVal Setting As Boolean)
        'Set Drive Shaft Design use drive torque or impeller torque
        If Setting = True Then
            ' This writes the same slot as ShaftTorqueDesignMethodSetNewValue, which stores any
            ' text it is given rather than only these two labels.
            AllData(1858 + i, DI) = "Drive Torque"
        Else
            AllData(1858 + i, DI) = "Impeller Torque"
        End If
    End Sub

    Sub SetImpellerSetActive(ByVal ImpNrToSet As Integer, DI As Integer, ByVal ActiveToSet As Boolean)
        'Set Impeller Active True or False
        Dim ImpAllDataOffSet As Integer = AllDataFunctionCalls.ImpAllDataOffset(ImpNrToSet, DI)
        ' The impeller slots 213 and up are relative to the offset from ImpAllDataOffset, so every
        ' field here depends on the same offset call.
        AllData(213 + ImpAllDataOffSet, DI) = CBool(ActiveToSet).ToString
    End Sub
    Sub SetImpellerConnectedDrive(ByVal ImpNrToSet As Integer, DI As Integer, ByVal DriveToSet As Integer)
        'Set the connected Drive to the impeller
        Dim ImpAllDataOffSet As Integer = AllDataFunctionCalls.ImpAllDataOffset(ImpNrToSet, DI)
        ' Drive numbers 1 to 3 map to the labels Drive 2 to Drive 4; 0 and any other number become
        ' Main Drive.
        Select Case DriveToSet
            Case 1
                AllData(218 + ImpAllDataOffSet, DI) = "Drive 2"
            Case 2
                AllData(218 + ImpAllDataOffSet, DI) = "Drive 3"
            Case 3
                AllData(218 + ImpAllDataOffSet, DI) = "Drive 4"
            Case Else
                AllData(218 + ImpAllDataOffSet, DI) = "Main Drive"
        End Select
    End Sub

    Sub SetImpellerMinimumBladeThickness(ByVal ImpNrToSet As Integer, DI As Integer, ByVal ThicknesstoSet As Double)
        'Set minimum blade thickness for the impeller
        AllData(1751 + ImpNrToSet, DI) = ThicknesstoSet
    End Sub

    Sub SetImpellerWDatHub(ByVal ImpNrToSet As Integer, DI As Integer, ByVal WDToSet As Double)
        'Set Blade Width D at hub for the impeller
        AllData(1743 + ImpNrToSet, DI) = WDToSet
    End Sub

    Sub SetImpellerWeight(ByVal ImpNrToSet As Integer, DI As Integer, ByVal WeightToSet As Double)
        AllData(1486 + ImpNrToSet, DI) = WeightToSet
    End Sub

    Sub SetImpellerStyle(ByVal ImpNrToSet As Integer, DI As Integer, ByVal StyleToSet As String)
        'Set The impeller style value STRING
        Dim ImpAllDataOffSet As Integer = AllDataFunctionCalls.ImpAllDataOffset(ImpNrToSet, DI)
        AllData(214 + ImpAllDataOffSet, DI) = StyleToSet
    End Sub

    Sub SetImpellerType(ByVal ImpNrToSet As Integer, DI As Integer, ByVal TypeToSet As String)
        'Set The impeller type value STRING
        Dim ImpAllDataOffSet As Integer = AllDataFunctionCalls.ImpAllDataOffset(ImpNrToSet, DI)
        AllData(215 + ImpAllDataOffSet, DI) = TypeToSet
    End Sub

    Sub SetImpellerPumpDir(ByVal ImpNrToSet As Integer, DI As Integer, ByVal PumpDirToSet As String)
        'Set The impeller Pump Direction value STRING
        Dim ImpAllDataOffSet As Integer = AllDataFunctionCalls.ImpAllDataOffset(ImpNrToSet, DI)
        AllData(217 + ImpAllDataOffSet, DI) = PumpDirToSet
    End Sub

    Sub SetImpellerDiameter(ByVal ImpNrToSet As Integer, DI As Integer, ByVal DtoSet As Double)
        'Set The impeller diameter value double
        Dim ImpAllDataOffSet As Integer = AllDataFunctionCalls.ImpAllDataOffset(ImpNrToSet, DI)
        AllData(219 + ImpAllDataOffSet, DI) = DtoSet
        ' The ratio is taken against the vessel effective diameter at the time of the call; D 1.0
        ' in a vessel of 2.5 stores 0.4.
        AllData(227 + ImpAllDataOffSet, DI) = DtoSet / VesselEffectiveDiameter(DI)
    End Sub

    Sub SetImpellerDiskDiameter(ByVal ImpNrToSet As Integer, DI As Integer, ByVal DiskDtoSet As Double)
        'Set The impeller disk diameter value double
        Dim ImpAllDataOffSet As Integer = AllDataFunctionCalls.ImpAllDataOffset(ImpNrToSet, DI)
        AllData(220 + ImpAllDataOffSet, DI) = DiskDtoSet
    End Sub

    Sub SetImpellerBladeWidth(ByVal ImpNrToSet As Integer, DI As Integer, ByVal WtoSet As Double)
        'Set The impeller blade width value double
        Dim ImpAllDataOffSet As Integer = AllDataFunctionCalls.ImpAllDataOffset(ImpNrToSet, DI)
        AllData(221 + ImpAllDataOffSet, DI) = WtoSet
        ' The ratio uses the diameter returned by ImpD at this moment and is only recomputed here;
        ' W 0.2 with D 1.0 stores 0.2. A non-positive width or diameter stores an empty string,
        ' which also avoids dividing by zero.
        If ImpD(ImpNrToSet, DI) > 0 And WtoSet > 0 Then
            AllData(229 + ImpAllDataOffSet, DI) = WtoSet / ImpD(ImpNrToSet, DI)
        Else
            AllData(229 + ImpAllDataOffSet, DI) = ""
        End If
    End Sub

    Sub SetImpellerBladeThickness(ByVal ImpNrToSet As Integer, DI As Integer, ByVal ThicknesstoSet As Double)
        'Set The impeller blade thickness value double
        Dim ImpAllDataOffSet As Integer = AllDataFunctionCalls.ImpAllDataOffset(ImpNrToSet, DI)
        AllData(222 + ImpAllDataOffSet, DI) = ThicknesstoSet
    End Sub

    Sub SetImpellerNrBlades(ByVal ImpNrToSet As Integer, DI As Integer, ByVal NrBladesToSet As Integer)
        'Set The impeller nr of blades value integer
        Dim ImpAllDataOffSet As Integer = AllDataFunctionCalls.ImpAllDataOffset(ImpNrToSet, DI)
        AllData(216 + ImpAllDataOffSet, DI) = NrBladesToSet
    End Sub

    Sub SetImpellerCount(ByVal ImpNrToSet As Integer, DI As Integer, ByVal ImpCountToSet As Integer)
        'Set The impeller count value integer
        Dim ImpAllDataOffSet As Integer = AllDataFunctionCalls.ImpAllDataOffset(ImpNrToSet, DI)
        AllData(224 + ImpAllDataOffSet, DI) = ImpCountToSet
    End Sub

    Sub SetImpellerFirstClearance(ByVal ImpNrToSet As Integer, DI As Integer, ByVal C1toSet As Double)
        'Set The impeller first clearance value double
        Dim ImpAllDataOffSet As Integer = AllDataFunctionCalls.ImpAllDataOffset(ImpNrToSet, DI)
        AllData(225 + ImpAllDataOffSet, DI) = C1toSet
        ' The first clearance ratio uses the same divisor as the diameter ratio; the last
        ' clearance gets no ratio.
        AllData(228 + ImpAllDataOffSet, DI) = C1toSet / VesselEffectiveDiameter(DI)
    End Sub

    Sub SetImpellerLastClearance(ByVal ImpNrToSet As Integer, DI As Integer, ByVal C2toSet As Double)
        'Set The impeller last clearance value double
        Dim ImpAllDataOffSet As Integer = AllDataFunctionCalls.ImpAllDataOffset(ImpNrToSet, DI)
        AllData(226 + ImpAllDataOffSet, DI) = C2toSet
    End Sub

    Sub SetImpellerBladeAngle(ByVal ImpNrToSet As Integer, DI As Integer, ByVal BladeAngleToSet As Double)
        'Set The impeller Blade Angle value double
        Dim ImpAllDataOffSet As Integer = AllDataFunctionCalls.ImpAllDataOffset(ImpNrToSet, DI)
        AllData(223 + ImpAllDataOffSet, DI) = BladeAngleToSet
    End Sub

    Sub SetImpellerBladeAngle(ByVal ImpNrToSet As Integer, DI As Integer, ByVal BladeAngleToSet As String)
        'Set The impeller Blade Angle value but with a string
        Dim ImpAllDataOffSet As Integer = AllDataFunctionCalls.ImpAllDataOffset(ImpNrToSet, DI)
        AllData(223 + ImpAllDataOffSet, DI) = BladeAngleToSet
    End Sub

    Sub SetImpellerPitchD(ByVal ImpNrToSet As Integer, DI As Integer, ByVal PDtoSet As Double)
        'Set The impeller pitch value double
        Dim ImpAllDataOffSet As Integer = AllDataFunctionCalls.ImpAllDataOffset(ImpNrToSet, DI)
        AllData(230 + ImpAllDataOffSet, DI) = PDtoSet
    End Sub

    Sub SetImpellerPitchD(ByVal ImpNrToSet As Integer, DI As Integer, ByVal PDtoSet As String)
        'Set The impeller pitch value but fed as a string
        Dim ImpAllDataOffSet As Integer = AllDataFunctionCalls.ImpAllDataOffset(ImpNrToSet, DI)
        AllData(230 + ImpAllDataOffSet, DI) = PDtoSet
    End Sub

    Sub SetImpellerCustomPoAdjustment(ByVal ImpNrToSet As Integer, DI As Integer, ByVal x As Double)
        'Set The impeller custom Po multiplier
        If x <= 0 Then
            AllData(1902 + ImpNrToSet, DI) = 1
            Exit Sub
        End If
        ' A positive multiplier is clamped to 0.5..2.0, so 3 becomes 2.0 and 0.2 becomes 0.5; zero
        ' or negative input stores 1 instead.
        x = Math.Min(2.0, Math.Max(0.5, x))
        ' The text format keeps one to four decimals, so 1 is stored as "1.0" and 1.23456 as
        ' "1.2346".
        AllData(1902 + ImpNrToSet, DI) = Format(x, "0.0###")
    End Sub

    Sub SetImpellerCustomPoAdjustment(ByVal ImpNrToSet As Integer, DI As Integer, ByVal AdjustToSet As String)
        'Set The impeller custom Po multiplier but fed from string
        If AdjustToSet.Trim = "" Then
            AllData(1902 + ImpNrToSet, DI) = 1
            Exit Sub
        End If
        Dim x As Double = ConvertDbl(AdjustToSet)
        ' A blank string stores 1, but a text that converts to zero or less returns without
        ' writing and leaves the earlier multiplier in place.
        If x <= 0 Then Exit Sub
        x = Math.Min(2.0, Math.Max(0.5, x))
        AllData(1902 + ImpNrToSet, DI) = Format(x, "0.0###")
    End Sub

    Sub SetImpellerCustomNqAdjustment(ByVal ImpNrToSet As Integer, DI As Integer, ByVal AdjustToSet As String)
        'Set The impeller custom Nq multiplier representing change due to pown multiplier
        If AdjustToSet.Trim = "" Then
            AllData(2038 + ImpNrToSet, DI) = 1
            Exit Sub
        End If
        Dim x As Double = ConvertDbl(AdjustToSet)
        ' As with the Po multiplier, blank gives 1, zero or less changes nothing, and the rest is
        ' clamped to 0.5..2.0.
        If x <= 0 Then Exit Sub
        x = Math.Min(2.0, Math.Max(0.5, x))
        AllData(2038 + ImpNrToSet, DI) = Format(x, "0.0###")
    End Sub

    Sub SetImpellerPgPuSpecifiedValue(ByVal ImpNrToSet As Integer, DI As Integer, ByVal AdjustToSet As String)
        'Set The impeller specified PgPu value
        If AdjustToSet.Trim = "" Then
            AllData(1815 + ImpNrToSet, DI) = 1
            Exit Sub
        End If
        Dim x As Double = ConvertDbl(AdjustToSet)
        If x <= 0 Then Exit Sub
        ' PgPu has a wider range than the Po and Nq multipliers: it is clamped to 0.1..3.0, so 5
        ' becomes 3.0 and 0.05 becomes 0.1.
        x = Math.Min(3.0, Math.Max(0.1, x))
        AllData(1815 + ImpNrToSet, DI) = Format(x, "0.0###")
    End Sub

    Sub SetImpellerPgPuCalculateOrSpecify(ByVal ImpNrToSet As Integer, DI As Integer, ByVal AdjustToSet As String)
        'Set The impeller PgPu calculate or specify
        If AdjustToSet.Trim = "" Then
            AllData(1807 + ImpNrToSet, DI) = "Calculate"
            Exit Sub
        End If
        ' Either a value that ConvertBool reads as true or the word Specify in any case selects
        ' Specify; blank and everything else select Calculate.
        If ConvertBool(AdjustToSet) Or AdjustToSet.ToUpper = "SPECIFY" Then
            AllData(1807 + ImpNrToSet, DI) = "Specify"
            Exit Sub
        End If
        AllData(1807 + ImpNrToSet, DI) = "Calculate"

    End Sub

    Sub ShaftSteadyBearingSetNewValue(ByVal NewValue As Boolean, ByVal i As Integer, DI As Integer)
        'New value for shaft design, a steady bearing at the bottom of the shaft i[0-3]
        AllData(407 + i * 20, DI) = CBool(NewValue).ToString
        ' A steady bearing forces the off-bottom distance to 0, so this is written after the
        ' bearing flag and overrides any earlier distance.
        If NewValue = True Then ShaftOffBottomSetNewValue(0, i, DI)                                         'If is steady, then Off impeller = 0
    End Sub

    Sub ShaftDiameterSetNewValue(ByVal NewDiameter As Double, ByVal i As Integer, DI As Integer)
        'New value for shaft design, the shaft diameter i[0-3]
        AllData(410 + i * 20, DI) = NewDiameter.ToString
    End Sub

    Sub ShaftOffBottomSetNewValue(ByVal NewValue As Double, ByVal i As Integer, DI As Integer)
        'New value for shaft design, the space to the bottom of the tank i[0-3]
        AllData(411 + i * 20, DI) = NewValue.ToString
    End Sub

    Sub ShaftAutomaticLengthSetNewValue(ByVal NewValue As Boolean, ByVal i As Integer, DI As Integer)
        'New value for shaft design, is the END section of the shaft automatically sized i[0-3]
        'Files changed from 2.2.42 have this value in a different location in the array
        AllData(1415 + 9 * i, DI) = CBool(NewValue).ToString
    End Sub

    Sub ShaftLengthSetNewValue(ByVal NewValue As Double, ByVal i As Integer, DI As Integer)
        'New value for shaft design, the end section length i[0-3]
        'Files changed from 2.2.42 have this value in a different location in the array
        'Note Files changed from 2.2.42 & less have a bug when used that marks auto lengths as manual.
        AllData(1416 + 9 * i, DI) = NewValue.ToString
    End Sub

    Sub ShaftWeightSetNewValue(ByVal NewValue As Double, ByVal i As Integer, DI As Integer)
        'New value for shaft design, the weight of the shaft section i[0-3]
        AllData(1914 + i, DI) = NewValue.ToString
    End Sub

    Sub ShaftAdditionalWeightSetNewValue(ByVal NewValue As Double, ByVal i As Integer, DI As Integer)
        'New value for shaft design, the additional weight of the shaft section i[0-3]
        AllData(1918 + i, DI) = NewValue.ToString
    End Sub

    Sub ShaftTotalWeightSetNewValue(ByVal NewValue As Double, ByVal i As Integer, DI As Integer)
        'New value for shaft design, the total weight of the shaft section i[0-3]
        AllData(1922 + i, DI) = NewValue.ToString
    End Sub

    Sub ShaftIDSetNewValue(ByVal NewValue As Double, ByVal i As Integer, DI As Integer)
        'New value for shaft design, the inner diameter of the tubular shaft i[0-3]
        '(if a tubular shaft is chosen on the shaft tab) 
        AllData(1466 + i, DI) = NewValue.ToString
    End Sub

    Sub ShaftTypeSetNewValue(ByVal NewValue As String, ByVal i As Integer, DI As Integer)
        'New value for shaft design, the cross sectional shape of the shaft i[0-3]
        '(Tubular or solid)
        AllData(1462 + i, DI) = NewValue
    End Sub

    Sub ShaftAngleSetNewValue(ByVal NewValue As String, ByVal i As Integer, DI As Integer)
        'New value for shaft design, the angle of the shaft i[0-3]
        AllData(414 + i * 20, DI) = NewValue
    End Sub

    Sub DriveOffCenterDistanceSetNewValue(ByVal NewValue As Double, ByVal i As Integer, DI As Integer)
        'New value for shaft design, the offset of the shaft section i[0-3]
        AllData(413 + i * 20, DI) = NewValue.ToString
    End Sub

    Sub ShaftTorqueDesignMethodSetNewValue(ByVal newvalue As String, ByVal i As Integer, DI As Integer)
        'New value for automatic shaft design, the use of either the drive torque or impeller torque if absorbed power is given.
        AllData(1858 + i, DI) = newvalue
    End Sub

#End Region

End Module
