''' <summary>
''' Rebuilds the impeller, baffle, shaft and sometimes sparger layout of design DI for one of the
''' numbered impeller systems 1 to 17, writing into the shared AllData table and, when DI is the
''' design shown on AppMain, into its baffle controls. It first picks default vendor and type names,
''' which licensed-vendor defaults may override. It then derives the usable liquid height, impeller
''' count, lowest and highest clearance and spacing from the vessel geometry, and resets all four
''' impeller sets. A Select Case then fills the set slots for the chosen system. Each branch calls
''' DesignBaffles and/or DesignShaft only after its impeller data is in place, so those routines see
''' the new geometry; sparger branches call DesignSparger last.
''' </summary>
Module CalcReplaceImpellers
    ''' <summary>
    ''' ImpSys picks the branch, and system 9 may be downgraded to 3. DI indexes the design in every
    ''' per-design array. AdjustRPS decides whether the speed slots 403/404 are recomputed. When
    ''' AdjustRPS is False the existing speed stays and the high-viscosity second sizing pass is
    ''' switched off.
    ''' </summary>
    Public Sub ReplaceImpellers(ByVal ImpSys As Integer, ByVal DI As Integer, ByVal AdjustRPS As Boolean)
        '
        ' replace the existing impellers
        ' 

        ' assign variables to all the vendors and types
        Dim ImpellerVendor1 As String = "General"
        Dim ImpellerType1 As String = "HFoil-Narrow"
        Dim ImpellerVendor2 As String = "General"
        Dim ImpellerType2 As String = "HFoil-Wide"
        Dim NrBlades2 As String = "4"
        Dim ImpellerVendor4 As String = "General"
        Dim ImpellerType4 As String = "Pitched Blade"
        Dim ImpellerVendor5 As String = "Disk Turbine"
        Dim ImpellerType5 As String = "Smith"
        Dim NrBlades5 As String = "6"
        Dim ImpellerVendor9 As String = "Glass Lined"
        Dim ImpellerType9 As String = "Retreat Curve"
        Dim ImpellerVendor10 As String = "Glass Lined"
        Dim ImpellerType10 As String = "Hydrofoil Blades"
        Dim ImpellerVendor12 As String = "Disk Turbine"
        Dim ImpellerType12 As String = "Bakker"
        Dim NrImpellers12 As String = "6"
        Dim RptStyle As String = "General"
        Dim RptType As String = "HFoil-Medium"

        ' assign variables to all the vendors and types
        If LicensedToMILATIX() And AppMain.TsMilatixDflt.Checked Then
            ImpellerVendor1 = "Milatix"
            ImpellerType1 = "Turbofoil"
            ImpellerVendor2 = "Milatix"
            ImpellerType2 = "Turbofoil"
            ImpellerVendor4 = "Milatix"
            ImpellerType4 = "Pitched-Blade"
            ImpellerVendor5 = "Milatix"
            ImpellerType5 = "Gas-Dispersion"
            NrBlades5 = "4"
            ImpellerVendor9 = "Milatix"
            ImpellerType9 = "Retreat-Curve"
            ImpellerVendor10 = "Milatix"
            ImpellerType10 = "Turbofoil"
            ImpellerVendor12 = "Milatix"
            ImpellerType12 = "Gas-Dispersion"
            NrImpellers12 = "4"
        ElseIf LicensedToCALNEZA() And AppMain.TsCalnezaDflt.Checked Then
            ImpellerVendor1 = "Calneza"
            ImpellerType1 = "TTS Propeller"
            ImpellerVendor2 = "Calneza"
            ImpellerType2 = "TTA Propeller"
            NrBlades2 = "3"
            ImpellerVendor9 = "Milatix"
            ImpellerType9 = "Retreat-Curve"
            ImpellerVendor10 = "Milatix"
            ImpellerType10 = "Turbofoil"
        ElseIf LicensedToNORVOTIX() And AppMain.TsNorvotixDflt.Checked Then
            ImpellerVendor1 = "Norvotix"
            ImpellerType1 = "MH3 Hydrofoil"
            ImpellerVendor2 = "Norvotix"
            ImpellerType2 = "MX4 Wide Blade"
            NrBlades2 = "4"
            ImpellerVendor4 = "Norvotix"
            ImpellerType4 = "MP4 Pitch Blade"
            ImpellerVendor9 = "Milatix"
            ImpellerType9 = "Retreat-Curve"
            ImpellerVendor10 = "Milatix"
            ImpellerType10 = "Turbofoil"
        ElseIf LicensedToObsatix() Then
            ImpellerVendor1 = "Obsatix"
            ImpellerType1 = "AGX-AE339"
            ImpellerVendor2 = "Obsatix"
            ImpellerType2 = "AGX-WB445"
        ElseIf LicensedToNorleZa() Then
            ImpellerVendor1 = "NORLEZA"
            ImpellerType1 = "HURRICANE"
            ImpellerVendor2 = "NORLEZA"
            ImpellerType2 = "EXCELLENT"
        End If

        ' YatXl ends up as the lowest impeller clearance and YatX2 as the highest. YatXMax is the
        ' height available for spreading impellers, YF1 the usable liquid height and YL1 the
        ' narrowest horizontal vessel span.
        Dim YatXl, YatX2 As Double
        Dim NrImpellers, i As Integer
        Dim RotSpeed As Double
        Dim YatXMax As Double
        Dim ImpellerSpacing As Double = 0.0
        Dim CalcImpCount As Integer
        Dim YF1, YL1 As Double
        Dim NewIgnoreWaring As Boolean
        ' ImpNrPass counts sizing passes. ImpParamold carries the value
        ' density·speed·D²/viscosity, which has the form of the impeller Reynolds number, from
        ' pass 1 into pass 2.
        Dim ImpNrPass, LoopImpMax As Integer
        Dim ImpParamold As Double
        Dim ImpScale As Double
        Dim NewYieldStress As Boolean = False

        '*** Re-Evaluate the level when high viscosity is used ***

        Select Case ImpSys
            ' Systems 1, 2, 10, 12 and 13 are allowed two sizing passes. NewIgnoreWaring enables
            ' the check between passes, and LoopImpMax bounds the loop count.
            Case 1, 2, 10, 12, 13
                NewIgnoreWaring = True
                LoopImpMax = 2
            Case Else
                NewIgnoreWaring = False
                LoopImpMax = 1
        End Select

        ' A yield-stress viscosity model with a positive yield stress forces a single pass and
        ' marks NewYieldStress. NewYieldStress later raises impeller scales to at least 0.6 and
        ' multiplies the impeller count of the axial systems by 1.5.
        If ViscosityModel(0, DI).Contains("Yield") And YieldStress(0, DI) > 0.0 Then
            NewYieldStress = True
            NewIgnoreWaring = False
            LoopImpMax = 1
        End If

        ' Without AdjustRPS no speed is computed inside the loops, so the between-pass check would
        ' use a RotSpeed never set in this call. Switching NewIgnoreWaring off makes every loop
        ' exit after pass 1 instead.
        If Not AdjustRPS Then
            NewIgnoreWaring = False
        End If

        '*** End Re-Evaluate the level when high viscosity is used ***


        ' standard setting is not to change the RPS of the reference impeller when adding impellers
        AllData(1629, DI) = False  ' default is no RPS change

        ' YL1 is the smaller of the two diameters on a three-level vessel, the smaller of width
        ' and length on a rectangular one, and otherwise the main diameter. Example: width 3 and
        ' length 2 give YL1 = 2. Only the helical and anchor impellers of systems 4 and 5 use YL1.
        If ThreeLevelVessel(DI) And VesselT(1, DI) > 0.0 Then
            YL1 = Math.Min(VesselT(1, DI), VesselT(0, DI))
        ElseIf VesselStyleAD(DI) = "Rectangular" And VesselWidth(DI) * VesselLength(DI) > 0.0 Then
            YL1 = Math.Min(VesselWidth(DI), VesselLength(DI))
        Else
            YL1 = VesselT(0, DI)
        End If

        ' LimitLiquidLevel runs before the level is read, so YF1 sees the limited level. YF1 is
        ' then capped at the top of the straight side. Example: level 5, bottom depth 0.4 and
        ' straight side 4 give YF1 = 4.4.
        LimitLiquidLevel(DI)
        YF1 = Math.Min(LevelOperating(DI, True), BottomDepth(DI) + StraightSideTotalHeight(DI))
        ' end 3 level vessel

        If ImpSys = 9 And YF1 / VesselEffectiveDiameter(DI) < 0.7 Then
            ImpSys = 3
        End If

        ' For the axial systems the count is 1 plus the height/diameter ratio divided by a spacing
        ' ratio, truncated by Int, and never below 1. Example with the default ratio 0.9: YF1 3
        ' and D 2 give Int(1 + 1.5/0.9) = Int(2.67) = 2.
        If ImpSys = 1 Or ImpSys = 2 Or ImpSys = 6 Or ImpSys = 7 Or ImpSys = 8 Or ImpSys = 11 Or ImpSys = 13 Or ImpSys = 14 Or ImpSys = 17 Then
            Select Case ImpSys
                Case 6
                    ' System 6 discounts the lowest 0.4 D of liquid before dividing. Example:
                    ' ratio 1.5 gives Int(1 + 1.1/0.9) = Int(2.22) = 2.
                    NrImpellers = Math.Max(Int(1 + (1 / 0.9) * (-0.4 + YF1 / VesselEffectiveDiameter(DI))), 1)
                Case 7 ' multiple flat bladed turbine - 5 propellor blades or 4 pitch blade
                    ' System 7 discounts 0.2 D. Example: ratio 1.5 gives Int(1 + 1.3/0.9) =
                    ' Int(2.44) = 2.
                    NrImpellers = Math.Max(Int(1 + (1 / 0.9) * (-0.2 + YF1 / VesselEffectiveDiameter(DI))), 1)
                Case 8
                    ' A 0.7 ratio packs impellers tighter. Example: ratio 1.5 gives Int(1 + 2.14)
                    ' = 3.
                    NrImpellers = Math.Max(Int(1 + (1 / 0.7) * YF1 / VesselEffectiveDiameter(DI)), 1)
                Case 11
                    NrImpellers = Math.Max(Int(1 + (1 / 0.7) * YF1 / VesselEffectiveDiameter(DI)), 1)
                Case 12, 13, 17
                    ' The 0.6 ratio gives the most impellers. Example: ratio 1.5 gives Int(1 +
                    ' 2.5) = 3.
                    NrImpellers = Math.Max(Int(1 + (1 / 0.6) * YF1 / VesselEffectiveDiameter(DI)), 1)
                Case Else
                    If NewYieldStress Then
                        NrImpellers = Math.Max(Int(1 + (1 / 0.7) * YF1 / VesselEffectiveDiameter(DI)), 1)  ' tighter distance needed to take advantage of thixotropy
                    Else
                        NrImpellers = Math.Max(Int(1 + (1 / 0.9) * YF1 / VesselEffectiveDiameter(DI)), 1)
                    End If
            End Select
            ' Systems 13 and 17 always get at least two impellers. As a result, system 13's
            ' division by CalcImpCount - 1 never divides by zero, and system 17 always fills its
            ' second set.
            If ImpSys = 13 Then
                NrImpellers = Math.Max(NrImpellers, 2)
            End If
            If ImpSys = 17 Then
                NrImpellers = Math.Max(NrImpellers, 2)
            End If
            ' The bottom clearance is the larger of 0.2 D and the bottom head depth. YatXMax is
            ' what remains of the liquid height after that clearance and a top margin of 0.25 D
            ' (0.2 D for system 11), but never less than 0.1 D. Example: D 2, depth 0.3 and YF1 3
            ' give YatX2 0.4 and YatXMax = 3 - 0.4 - 0.5 = 2.1.
            YatX2 = Math.Max(0.2 * VesselEffectiveDiameter(DI), BottomDepth(DI))
            If ImpSys = 11 Then
                YatXMax = Math.Max(0.1 * VesselEffectiveDiameter(DI), YF1 - YatX2 - 0.2 * VesselEffectiveDiameter(DI))
            Else
                YatXMax = Math.Max(0.1 * VesselEffectiveDiameter(DI), YF1 - YatX2 - 0.25 * VesselEffectiveDiameter(DI))
            End If
            ' The yield-stress increase comes after YatXMax is fixed, so more impellers share the
            ' same height. CInt rounds halves to even: 1 becomes 2, 2 becomes 3, and 3 becomes
            ' CInt(4.5) = 4.
            If NewYieldStress Then
                NrImpellers = CInt(1.5 * NrImpellers)
            End If
        ElseIf ImpSys = 9 Then
            ' System 9 uses one impeller below a ratio of 1.2, otherwise Int(1 + 1.25·ratio).
            ' Example: ratio 1.2 gives Int(2.5) = 2. Its bottom clearance is deeper, 0.5 D, and
            ' its top margin is 0.3 D.
            If YF1 / VesselEffectiveDiameter(DI) < 1.2 Then
                NrImpellers = 1
            Else
                NrImpellers = Math.Max(Int(1 + 1.25 * YF1 / VesselEffectiveDiameter(DI)), 1)
            End If
            YatX2 = Math.Max(0.5 * VesselEffectiveDiameter(DI), BottomDepth(DI))
            YatXMax = Math.Max(0.1 * VesselEffectiveDiameter(DI), YF1 - YatX2 - 0.3 * VesselEffectiveDiameter(DI))
        Else
            ' The remaining systems, including a downgraded 9, use the 1.25 factor and a 0.25 D
            ' bottom clearance. System 10 lowers that clearance to 0.15 D. Example: ratio 1.5
            ' gives Int(2.875) = 2.
            NrImpellers = Math.Max(Int(1 + 1.25 * YF1 / VesselEffectiveDiameter(DI)), 1)
            YatX2 = Math.Max(0.25 * VesselEffectiveDiameter(DI), BottomDepth(DI))
            If ImpSys = 10 Then YatX2 = Math.Max(0.15 * VesselEffectiveDiameter(DI), BottomDepth(DI))
            YatXMax = Math.Max(0.1 * VesselEffectiveDiameter(DI), YF1 - YatX2 - 0.3 * VesselEffectiveDiameter(DI))
        End If

        ' Spacing stays 0 for a single impeller, which makes YatX2 equal YatXl below. Otherwise
        ' the available height is split into NrImpellers - 1 gaps, each capped at 0.95 D. Example:
        ' YatXMax 2.1, two impellers and D 2 give min(1.9, 2.1) = 1.9, so YatXl 0.4 and YatX2 2.3.
        If NrImpellers > 1 Then
            ImpellerSpacing = Math.Min(0.95 * VesselEffectiveDiameter(DI), YatXMax / (NrImpellers - 1))
        End If
        YatXl = YatX2
        YatX2 = YatX2 + ImpellerSpacing * (NrImpellers - 1)
        CalcImpCount = NrImpellers

        ' Drive blocks sit 20 slots apart (396, 416, 436, 456). Only the first drive is left
        ' enabled, and the first two drives are set top entering.
        AllData(397, DI) = "Top Entering"
        AllData(398, DI) = "Top Entering"
        AllData(417, DI) = "Top Entering"
        AllData(418, DI) = "Top Entering"

        AllData(396, DI) = True
        AllData(416, DI) = False
        AllData(436, DI) = False
        AllData(456, DI) = False

        AllData(414, DI) = 0 ' Nr of rows below the drive shaft
        AllData(413, DI) = 0 ' DriveBearingSpacing
        AllData(409, DI) = True

        ' Clears all four impeller sets (slots 213 to 288) and their copies 443 slots higher (656
        ' to 731) before any set is filled. This stops values from a previous system surviving in
        ' sets that this branch does not write.
        For i = 213 To 288
            AllData(i, DI) = ""
            AllData(i + 443, DI) = ""
        Next

        ' Slots 656, 674, 692 and 710 are the copied active flags of the four sets: 213, 231, 249
        ' and 267, each plus 443.
        AllData(654, DI) = False
        AllData(656, DI) = False
        AllData(674, DI) = False
        AllData(692, DI) = False
        AllData(710, DI) = False

        ' add 4 lines for impeller definitions to batch form
        For i = 0 To 3
            ' Each set spans 18 slots from 213 + 18·i. The offsets are: 0 active flag, 1 vendor, 2
            ' type, 3 blade count, 4 pump direction, 6 diameter, 8 blade width, 9 blade height, 10
            ' offset, 11 impeller count, 12 and 13 lowest and highest clearance, 14 scale. Vendor,
            ' type and drive name also go to the copy 443 higher; the count at offset 11 does not.
            AllData(214 + i * 18, DI) = ImpellerVendor1
            AllData(657 + i * 18, DI) = ImpellerVendor1
            AllData(215 + i * 18, DI) = ImpellerType1
            AllData(658 + i * 18, DI) = ImpellerType1
            AllData(218 + i * 18, DI) = "Main Drive"
            AllData(661 + i * 18, DI) = "Main Drive"
            AllData(224 + i * 18, DI) = "1"
        Next

        ' activate only the first impeller set
        AllData(213, DI) = "TRUE"
        AllData(231, DI) = "FALSE"
        AllData(249, DI) = "FALSE"
        AllData(267, DI) = "FALSE"

        AllData(396, DI) = "TRUE"
        AllData(416, DI) = "FALSE"
        AllData(436, DI) = "FALSE"
        AllData(456, DI) = "FALSE"

        AllData(44, DI) = "FALSE"
        AllData(46, DI) = "FALSE"

        ' Slots 476/477 default to True/False. Systems 3, 9 and 14 flip the pair while filling the
        ' sparger, and systems 3 and 14 put it back before DesignSparger.
        AllData(476, DI) = True
        AllData(477, DI) = False

        ' set the right blade width, height and offset
        Select Case ImpSys
            Case 1
                If GasFlowKgs(DI) <= 0.0 Then AllData(30, DI) = False ' default to high efficiency vessel design on impellers
                For ImpNrPass = 1 To LoopImpMax ' loop over this at least once, loop twice if in high viscosity mode
                    ' In system 1, set 0 holds every CalcImpCount impeller as one down-pumping
                    ' four-blade pitched blade set of role 4. Pass 1 uses a scale of 0.42 of D, or
                    ' 0.6 with yield stress.
                    AllData(214, DI) = ImpellerVendor4
                    AllData(215, DI) = ImpellerType4
                    SetAllImpShortNamesAD(DI)
                    AllData(216, DI) = "4"
                    AllData(217, DI) = "Down"
                    ' Rewritten on every pass so that pass 2 starts from CalcImpCount again before
                    ' possibly adding one.
                    AllData(224, DI) = CStr(CalcImpCount)
                    If ImpNrPass = 1 Then
                        If NewYieldStress Then
                            ImpScale = 0.6
                        Else
                            ImpScale = 0.42
                        End If
                    Else
                        ' Pass 2 only runs when pass 1 gave a Reynolds-form value below 100. The
                        ' scale then comes from that value through the helper given the points
                        ' (10, 0.55) and (100, 0.45), and a multi-impeller set gains one extra
                        ' impeller.
                        ImpScale = InterpolateLogarithmicLimited(ImpParamold, 10, 0.55, 100, 0.45)
                        If NewYieldStress Then
                            ImpScale = Math.Max(ImpScale, 0.6)
                        End If
                        If CalcImpCount > 1 Then
                            AllData(224, DI) = CStr(CalcImpCount + 1)
                        End If
                    End If
                    ' Diameter, blade width (0.2 of the diameter) and slot 222 (about
                    ' 0.01·scale·D, i.e. 5 % of the blade width) all follow the scale. Example:
                    ' scale 0.42 and D 2 give 0.84, 0.168 and 0.0084, with a blade angle of 45.
                    AllData(219, DI) = CStr(ImpScale * VesselEffectiveDiameter(DI))
                    AllData(221, DI) = CStr(0.2 * ImpScale * VesselEffectiveDiameter(DI))
                    AllData(222, DI) = CStr(0.010000000000000002 * ImpScale * VesselEffectiveDiameter(DI))
                    AllData(227, DI) = CStr(ImpScale)
                    AllData(223, DI) = "45.0"

                    AllData(225, DI) = CStr(YatXl)
                    AllData(226, DI) = CStr(YatX2)
                    ' Slot 228 records the lowest clearance as a fraction of D with two decimals.
                    ' Example: 0.4 / 2 gives "0.20".
                    AllData(228, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")
                    AllData(229, DI) = "0.20"

                    ' Only the design shown in AppMain has its baffle check boxes changed. Other
                    ' designs get only the auto-baffle flag through SetAutoBaffle.
                    If DI = DsgnActive Then
                        SetAutoBaffleAndRadioButtons(True, DI)
                        AppMain.CK031bafflegeo1.Checked = True
                        AppMain.CK032bafflegeo2.Checked = False
                        AppMain.CK033bafflegeo3.Checked = False
                        AppMain.CK034bafflegeo4.Checked = False
                    Else
                        SetAutoBaffle(True, DI)
                    End If

                    If AdjustRPS Then
                        ' Speed is 100 divided by the diameter squared and by the density, capped
                        ' at 60; slot 403 gets 60 times it. It reads the diameter just written to
                        ' 219, so it must follow those lines. Example: diameter 0.84 and density
                        ' 1000 give 100/0.7056/1000 ≈ 0.142, so slot 403 ≈ 8.5.
                        RotSpeed = Math.Min(60.0, 100 * ConvertDbl(AllData(219, DI) ^ (-2.0)) / Density(0, DI))
                        AllData(403, DI) = RotSpeed * 60
                        AllData(404, DI) = RotSpeed
                    End If

                    ' Baffles and then the shaft are designed for this pass's impeller size, so
                    ' pass 2 redoes both for the rescaled impeller.
                    DesignBaffles(DI)
                    DesignShaft(DI)

                    If Not NewIgnoreWaring Then
                        Exit For
                    ElseIf NewIgnoreWaring And (ImpNrPass < LoopImpMax) Then
                        ' ImpD(0, DI) is read after this pass wrote the diameter. Example: density
                        ' 1000, speed 0.142, D 0.84 and viscosity 10 give 1000·0.142·0.7056/10 ≈
                        ' 10, which is below Math.Max(10.0, 100.0) = 100, so pass 2 runs.
                        ImpParamold = Density(0, DI) * RotSpeed * ImpD(0, DI) * ImpD(0, DI) / EffectiveViscosity(DI)
                        If ImpParamold >= Math.Max(10.0, 100.0) Then
                            Exit For
                        End If
                    End If
                Next ' loop over this at least once, loop twice if in high viscosity mode
                ' If the value stayed below 100 and the vessel holds more than one impeller,
                ' RelocateImpellers repositions them after the final pass. With NewIgnoreWaring
                ' False the condition is False whatever ImpParamold holds.
                If NewIgnoreWaring And (ImpParamold < Math.Max(10.0, 100.0)) And TotalNrImpellers(DI) > 1 Then
                    RelocateImpellers(DI)
                End If
            Case 2
                If GasFlowKgs(DI) <= 0.0 Then AllData(30, DI) = False ' default to high efficiency vessel design on impellers
                For ImpNrPass = 1 To LoopImpMax ' loop over this at least once, loop twice if in high viscosity mode
                    ' System 2 follows the same two-pass scheme as system 1, with three-blade
                    ' role-1 impellers and a pass-1 scale of 0.45. Blade width, slot 222, angle
                    ' and slot 229 are not written, so they keep the blanks from the reset.
                    AllData(214, DI) = ImpellerVendor1
                    AllData(215, DI) = ImpellerType1
                    SetAllImpShortNamesAD(DI)
                    AllData(216, DI) = "3"
                    AllData(217, DI) = "Down"
                    AllData(224, DI) = CStr(CalcImpCount)
                    If ImpNrPass = 1 Then
                        If NewYieldStress Then
                            ImpScale = 0.6
                        Else
                            ImpScale = 0.45
                        End If
                    Else
                        ' Same pass-2 rescale and impeller increment as system 1.
                        ImpScale = InterpolateLogarithmicLimited(ImpParamold, 10, 0.55, 100, 0.45)
                        If NewYieldStress Then
                            ImpScale = Math.Max(ImpScale, 0.6)
                        End If
                        If CalcImpCount > 1 Then
                            AllData(224, DI) = CStr(CalcImpCount + 1)
                        End If
                    End If
                    AllData(219, DI) = CStr(ImpScale * VesselEffectiveDiameter(DI))
                    AllData(227, DI) = CStr(ImpScale)
                    AllData(225, DI) = CStr(YatXl)
                    AllData(226, DI) = CStr(YatX2)
                    AllData(228, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")

                    If DI = DsgnActive Then
                        SetAutoBaffleAndRadioButtons(True, DI)
                        AppMain.CK031bafflegeo1.Checked = True
                        AppMain.CK032bafflegeo2.Checked = False
                        AppMain.CK033bafflegeo3.Checked = False
                        AppMain.CK034bafflegeo4.Checked = False
                    Else
                        SetAutoBaffle(True, DI)
                    End If
                    If AdjustRPS Then
                        RotSpeed = Math.Min(60.0, 100 * ConvertDbl(AllData(219, DI) ^ (-2.0)) / Density(0, DI))
                        AllData(403, DI) = RotSpeed * 60
                        AllData(404, DI) = RotSpeed
                    End If

                    DesignBaffles(DI)
                    DesignShaft(DI)

                    ' Same exit rule as system 1: one pass unless the Reynolds-form value is below
                    ' 100.
                    If Not NewIgnoreWaring Then
                        Exit For
                    ElseIf NewIgnoreWaring And (ImpNrPass < LoopImpMax) Then
                        ImpParamold = Density(0, DI) * RotSpeed * ImpD(0, DI) * ImpD(0, DI) / EffectiveViscosity(DI)
                        If ImpParamold >= Math.Max(10.0, 100.0) Then
                            Exit For
                        End If
                    End If
                Next ' loop over this at least once, loop twice if in high viscosity mode
                If NewIgnoreWaring And (ImpParamold < Math.Max(10.0, 100.0)) And TotalNrImpellers(DI) > 1 Then
                    RelocateImpellers(DI)
                End If

            Case 3 ' pipe sparger
                AllData(30, DI) = True ' defaul to using compressor
                ' A single radial role-12 impeller of 0.4 D sits at YatXl. Offsets 7 and 8 are
                ' 0.268 D and 0.08 D, the latter being 0.2 of the diameter.
                AllData(214, DI) = ImpellerVendor12
                AllData(215, DI) = ImpellerType12
                AllData(216, DI) = NrImpellers12
                AllData(217, DI) = "Radial"

                AllData(219, DI) = CStr(0.4 * VesselEffectiveDiameter(DI))
                AllData(220, DI) = CStr(0.268 * VesselEffectiveDiameter(DI))
                AllData(221, DI) = CStr(0.08000000000000002 * VesselEffectiveDiameter(DI))
                AllData(224, DI) = "1"
                AllData(225, DI) = CStr(YatXl)
                AllData(226, DI) = CStr(YatXl)
                AllData(227, DI) = "0.40"
                AllData(228, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")
                AllData(229, DI) = "0.20"

                ' When more impellers fit, set 1 holds the rest as up-pumping role-2 impellers of
                ' 0.4 D, spread at 0.85 of the normal spacing. Example: YatXl 0.5, spacing 1.2 and
                ' three impellers put set 1 from 1.52 to 2.54.
                If CalcImpCount > 1 Then
                    AllData(231, DI) = "TRUE"
                    AllData(232, DI) = ImpellerVendor2
                    AllData(233, DI) = ImpellerType2
                    AllData(234, DI) = NrBlades2
                    AllData(235, DI) = "Up"
                    AllData(237, DI) = CStr(0.4 * VesselEffectiveDiameter(DI))
                    AllData(242, DI) = CStr(CalcImpCount - 1)
                    AllData(243, DI) = CStr(YatXl + ImpellerSpacing * 0.85)
                    AllData(244, DI) = CStr(YatXl + ImpellerSpacing * (CalcImpCount - 1) * 0.85)
                    AllData(245, DI) = "0.40"
                    ' Slot 246 receives the bottom impeller's clearance ratio, not a ratio of set
                    ' 1's own clearance.
                    AllData(246, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")
                End If

                SetAllImpShortNamesAD(DI)
                If DI = DsgnActive Then
                    SetAutoBaffleAndRadioButtons(True, DI)
                    AppMain.CK031bafflegeo1.Checked = True
                    AppMain.CK032bafflegeo2.Checked = False
                    AppMain.CK033bafflegeo3.Checked = False
                    AppMain.CK034bafflegeo4.Checked = False
                Else
                    SetAutoBaffle(True, DI)
                End If

                ' Sparger blocks are 15 slots apart (478, 493, 508, 523), and only the first is
                ' enabled, as a downward ring sparger. Its diameter and clearance are 0.7 of the
                ' impeller values read back from 219 and 225. Example: impeller 0.8 at clearance
                ' 0.5 gives 0.56 and 0.35.
                AllData(476, DI) = False
                AllData(477, DI) = True

                'external gas at rpm not in kg/s

                AllData(478, DI) = "TRUE"

                AllData(493, DI) = "FALSE"
                AllData(508, DI) = "FALSE"
                AllData(523, DI) = "FALSE"

                AllData(479, DI) = "Ringsparger"
                AllData(480, DI) = "1.0"
                AllData(481, DI) = PFN(0.7 * ConvertDbl(AllData(219, DI))) ' diameter
                AllData(482, DI) = ""
                AllData(483, DI) = ""
                AllData(484, DI) = "Down"
                AllData(485, DI) = "1"
                AllData(486, DI) = PFN(0.7 * ConvertDbl(AllData(225, DI))) ' first clearance
                AllData(487, DI) = ""
                AllData(488, DI) = "TRUE" ' use as vortex breaker

                If AdjustRPS Then
                    ' Same speed rule as system 1, from the 0.4 D diameter.
                    RotSpeed = Math.Min(60.0, 100 * ConvertDbl(AllData(219, DI) ^ (-2.0)) / Density(0, DI))
                    AllData(403, DI) = RotSpeed * 60
                    AllData(404, DI) = RotSpeed
                End If

                DesignBaffles(DI)

                DesignShaft(DI)
                ' The default 476/477 pair is restored before DesignSparger(DI, 0), after the
                ' baffle and shaft design has run with the flipped pair.
                AllData(476, DI) = True
                AllData(477, DI) = False
                DesignSparger(DI, 0)

            Case 4 ' helical ribbon or helical anchor
                ' The anchor-shaped helical variant is chosen when the bottom head is at least 5 %
                ' of T deep, and the ribbon otherwise. Example: depth 0.15 on T 2 is 0.075, so the
                ' helical anchor is chosen.
                AllData(214, DI) = "Viscous"
                AllData(30, DI) = False ' default to high efficiency vessel design on impellers
                If BottomDepth(DI) / VesselT(0, DI) >= 0.05 Then
                    AllData(215, DI) = "Helical-Anchor"
                Else
                    AllData(215, DI) = "Helical Ribbon"
                End If

                Call SetAllImpShortNamesAD(DI)

                ' The flags 165 to 170 and the copies in 157 to 164 carry the blade count,
                ' direction, diameter, width, height and pitch into a second block. Systems 4 and
                ' 5 set different flags among 165 to 168.
                AllData(165, DI) = False
                AllData(166, DI) = True
                AllData(167, DI) = False
                AllData(168, DI) = False
                AllData(169, DI) = True ' Yes increase bottom clearance for bottom impeller
                AllData(170, DI) = False
                AllData(216, DI) = "2"
                AllData(162, DI) = AllData(216, DI)
                AllData(217, DI) = "Up"
                AllData(164, DI) = AllData(217, DI)
                ' The diameter is 0.96 of YL1, leaving 0.02·YL1 on each side; width is 0.096 YL1
                ' and clearance 0.02 YL1. The top is the straight-side top. Example: YL1 2 gives
                ' diameter 1.92, width 0.192 and clearance 0.04.
                AllData(219, DI) = CStr(0.96 * YL1)
                AllData(157, DI) = AllData(219, DI)
                AllData(221, DI) = CStr(0.096 * YL1)
                AllData(159, DI) = AllData(221, DI)
                AllData(224, DI) = "1"
                AllData(225, DI) = CStr(0.02 * YL1)
                AllData(226, DI) = CStr(BottomDepth(DI) + StraightSideTotalHeight(DI))
                ' Slot 158 is the impeller height: the top minus the larger of bottom depth and
                ' clearance. Example: top 4.4, depth 0.4 and clearance 0.04 give 4.0.
                AllData(158, DI) = CStr(ConvertDbl(AllData(226, DI)) - Math.Max(BottomDepth(DI), ConvertDbl(AllData(225, DI))))
                AllData(227, DI) = "0.96"
                AllData(228, DI) = "0.02"
                AllData(229, DI) = "0.10"

                '*************************************************************************************************************************************
                '*** Calculate blade angle for Helical Ribbon and Helical Anchor ******************************************************************
                '*************************************************************************************************************************************

                Dim ImpellerOperatingHi As Double = ConvertDbl(AllData(226, DI)) - Math.Max(BottomDepth(DI), ConvertDbl(AllData(225, DI)))
                Dim ImpDiameter As Double = ConvertDbl(AllData(219, DI))
                ' Pitch is height over diameter. Values below 0.6 are doubled; values of 1.5 or
                ' more are divided by CInt(2·p)/2, bringing them near 1; the rest are kept.
                ' Examples: 0.5 becomes 1.0, 2.2 becomes 2.2/2 = 1.1, and 1.75 uses CInt(3.5) = 4,
                ' giving 0.875.
                Dim PitchHi As Double = ImpellerOperatingHi / ImpDiameter

                Select Case PitchHi
                    Case Is < 0.6
                        PitchHi = PitchHi * 2
                    Case Is >= 1.5
                        PitchHi = PitchHi / (CInt(2 * PitchHi) / 2)
                End Select

                ' AngleFromPitch turns the final pitch into the blade angle in slot 223. The pitch
                ' itself goes to slot 230 and its copy in slot 161.
                AllData(223, DI) = PFN(AngleFromPitch(PitchHi))
                AllData(230, DI) = PFN(PitchHi)
                AllData(161, DI) = PFN(PitchHi)

                ' Helical impellers run without automatic baffles, and all four side wall baffle
                ' types are switched off.
                If DI = DsgnActive Then
                    SetAutoBaffleAndRadioButtons(False, DI)
                    AppMain.CK031bafflegeo1.Checked = False
                    AppMain.CK032bafflegeo2.Checked = False
                    AppMain.CK033bafflegeo3.Checked = False
                    AppMain.CK034bafflegeo4.Checked = False
                Else
                    SetAutoBaffle(False, DI)
                End If
                AllData(291, DI) = False ' no side wall baffles type 1-flat/limited
                AllData(302, DI) = False ' no side wall baffles type 2- tangential wedge neck spiral ribbon
                AllData(313, DI) = False ' no side wall baffles type 3 - curve
                AllData(324, DI) = False ' no side wall baffles type 4 -integral
                If AdjustRPS Then
                    ' The viscous speed rule multiplies by the viscosity (at least 10) and bounds
                    ' the result between 0.001 and 60. Example: viscosity 50, density 1200 and
                    ' diameter 1.92 give 50/3.6864/1200 ≈ 0.0113.
                    RotSpeed = Math.Min(60.0, Math.Max(0.001, 1 * Math.Max(10.0, EffectiveViscosity(DI)) * ConvertDbl(AllData(219, DI) ^ (-2.0)) / Density(0, DI)))
                    AllData(403, DI) = RotSpeed * 60
                    AllData(404, DI) = RotSpeed
                End If
                DesignBaffles(DI)
                DesignShaft(DI)
                ' The default 476/477 pair is re-asserted before DesignSparger(DI, 0).
                AllData(476, DI) = True
                AllData(477, DI) = False
                DesignSparger(DI, 0)

            Case 5 ' Anchor
                ' The anchor uses 0.98 of YL1 as its diameter and reaches up to the operating
                ' level instead of the straight-side top. Slot 158 is the level minus 0.02 D.
                ' Example: YL1 2, level 3 and D 2 give diameter 1.96 and 2.96.
                AllData(214, DI) = "Viscous"
                AllData(30, DI) = False ' default to high efficiency vessel design on impellers
                FillImpellerTypeList(1)
                AllData(215, DI) = "Anchor"
                Call SetAllImpShortNamesAD(DI)
                AllData(165, DI) = True
                AllData(166, DI) = False
                AllData(167, DI) = False
                AllData(168, DI) = False
                AllData(169, DI) = True ' Yes increase bottom clearance for bottom impeller
                AllData(170, DI) = False
                AllData(216, DI) = "2"
                AllData(162, DI) = AllData(216, DI)
                AllData(217, DI) = "Radial"
                AllData(164, DI) = AllData(217, DI)
                AllData(219, DI) = CStr(0.98 * YL1)
                AllData(157, DI) = AllData(219, DI)
                AllData(221, DI) = CStr(0.098 * YL1)
                AllData(159, DI) = AllData(221, DI)
                AllData(224, DI) = "1"
                AllData(225, DI) = CStr(0.02 * YL1)
                AllData(226, DI) = CStr(LevelOperating(DI, True))
                AllData(158, DI) = CStr(LevelOperating(DI, True) - 0.02 * VesselEffectiveDiameter(DI))
                AllData(227, DI) = "0.98"
                AllData(228, DI) = "0.02"

                If DI = DsgnActive Then
                    SetAutoBaffleAndRadioButtons(False, DI)
                    AppMain.CK031bafflegeo1.Checked = False
                    AppMain.CK032bafflegeo2.Checked = False
                    AppMain.CK033bafflegeo3.Checked = False
                    AppMain.CK034bafflegeo4.Checked = False
                Else
                    SetAutoBaffle(False, DI)
                End If

                AllData(291, DI) = False ' no side wall baffles type 1-flat/limited
                AllData(302, DI) = False ' no side wall baffles type 2- tangential wedge neck spiral ribbon
                AllData(313, DI) = False ' no side wall baffles type 3 - curve
                AllData(324, DI) = False ' no side wall baffles type 4 -integral
                If AdjustRPS Then
                    ' Same viscous speed rule as system 4. Only DesignShaft follows in this
                    ' branch.
                    RotSpeed = Math.Min(60.0, Math.Max(0.001, 1 * Math.Max(10.0, EffectiveViscosity(DI)) * ConvertDbl(AllData(219, DI) ^ (-2.0)) / Density(0, DI)))
                    AllData(403, DI) = RotSpeed * 60
                    AllData(404, DI) = RotSpeed
                End If

                DesignShaft(DI)

            Case 6 ' multiple gas dispersion
                If GasFlowKgs(DI) <= 0.0 Then AllData(30, DI) = False ' default to high efficiency vessel design on impellers
                ' In system 6, one pitched blade impeller of 0.6 D sits high: its clearance is 0.8
                ' D below the operating level, and never below 0.1 D. Example: D 2 and level 3
                ' give max(0.2, 1.4) = 1.4.
                AllData(214, DI) = ImpellerVendor4
                AllData(215, DI) = ImpellerType4

                Call SetAllImpShortNamesAD(DI)

                AllData(216, DI) = "4"
                AllData(217, DI) = "Down"
                AllData(219, DI) = CStr(0.6 * VesselEffectiveDiameter(DI))
                AllData(221, DI) = CStr(0.12 * VesselEffectiveDiameter(DI))
                AllData(222, DI) = CStr(0.006000000000000001 * VesselEffectiveDiameter(DI))
                AllData(223, DI) = "45.0"
                AllData(224, DI) = "1"
                AllData(225, DI) = CStr(Math.Max(0.1 * VesselEffectiveDiameter(DI), LevelOperating(DI, True) - 0.8 * VesselEffectiveDiameter(DI)))
                ' In a conical bottom the clearance is raised to at least the bottom depth minus
                ' 0.7 of the blade width, then kept non-negative. Example: depth 1.6 and width
                ' 0.24 give 1.432, replacing 1.4.
                If BottomStyle(DI) = "Conical" Then
                    AllData(225, DI) = CStr(Math.Max(ConvertDbl(AllData(225, DI)), BottomDepth(DI) - 0.7 * ConvertDbl(AllData(221, DI))))
                    AllData(225, DI) = CStr(Math.Max(ConvertDbl(AllData(225, DI)), 0.0))
                End If
                AllData(226, DI) = ""
                AllData(227, DI) = "0.60"
                AllData(228, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")
                AllData(229, DI) = "0.20"
                ' Bottom style 1 with one "Flat - Drawdown" side baffle. Only type 1 side baffles
                ' are allowed.
                AllData(293, DI) = 1 'flat bottom style
                AllData(291, DI) = True ' allow side wall baffles type 1-flat/limited
                AllData(302, DI) = False ' no side wall baffles type 2- tangential wedge neck spiral ribbon
                AllData(313, DI) = False ' no side wall baffles type 3 - curve
                AllData(324, DI) = False ' no side wall baffles type 4 -integral
                AllData(292, DI) = "Flat - Drawdown" 'drawdown is enough

                If DI = DsgnActive Then
                    SetAutoBaffleAndRadioButtons(False, DI)
                    AppMain.CK031bafflegeo1.Checked = True
                    AppMain.CK032bafflegeo2.Checked = False
                    AppMain.CK033bafflegeo3.Checked = False
                    AppMain.CK034bafflegeo4.Checked = False
                    AppMain.CB027bafflestyle1.SelectedItem = "Flat - Drawdown"
                    AppMain.TB151nrbaffles1.Text = "1"
                Else
                    SetAutoBaffle(False, DI)
                End If

                ' second impeller
                If CalcImpCount > 1 Then
                    ' Set 1 holds the remaining CalcImpCount - 1 role-1 impellers of 0.4 D,
                    ' starting at YatXl.
                    AllData(231, DI) = True
                    AllData(236, DI) = 0
                    AllData(232, DI) = ImpellerVendor1
                    AllData(233, DI) = ImpellerType1
                    AllData(234, DI) = "3"
                    AllData(235, DI) = "Down"
                    AllData(237, DI) = CStr(0.4 * VesselEffectiveDiameter(DI))
                    AllData(239, DI) = "" 'BladeWidth
                    AllData(240, DI) = "" 'BladeHeight
                    AllData(241, DI) = "" 'OffSet can be negative
                    AllData(242, DI) = CStr(CalcImpCount - 1)
                    AllData(243, DI) = CStr(YatXl)
                    ' The top of set 1 is interpolated between the first clearances returned for
                    ' sets 1 and 0. Two impellers give set 1's own value and three give the
                    ' midpoint. Example: 0.4 and 1.4 with three impellers give 0.4 + 1.0·1/2 =
                    ' 0.9.
                    YatX2 = ImpFirstClearance(1, DI) + (ImpFirstClearance(0, DI) - ImpFirstClearance(1, DI)) * (CalcImpCount - 2) / (CalcImpCount - 1)
                    AllData(244, DI) = CStr(YatX2)
                    AllData(245, DI) = "0.4"
                    AllData(246, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")
                End If

                SetAllImpShortNamesAD(DI)

                ' The speed comes from the 0.6 D impeller in set 0.
                If AdjustRPS Then
                    RotSpeed = Math.Min(60.0, 100 * ConvertDbl(AllData(219, DI) ^ (-2.0)) / Density(0, DI))
                    AllData(403, DI) = RotSpeed * 60
                    AllData(404, DI) = RotSpeed
                End If
                DesignBaffles(DI)
                DesignShaft(DI)

            Case 7 ' fast low level mixing
                If GasFlowKgs(DI) <= 0.0 Then AllData(30, DI) = False ' default to high efficiency vessel design on impellers
                ' System 7 uses a 0.5 D pitched blade impeller, placed 0.5 D below the level.
                ' Three-level vessels measure that 0.5 D, and the 0.1 D floor, on VesselT(0)
                ' instead of the effective diameter.
                AllData(214, DI) = ImpellerVendor4
                AllData(215, DI) = ImpellerType4

                Call SetAllImpShortNamesAD(DI)

                AllData(216, DI) = "4"
                AllData(217, DI) = "Down"
                AllData(219, DI) = CStr(0.5 * VesselEffectiveDiameter(DI))
                AllData(221, DI) = CStr(0.1 * VesselEffectiveDiameter(DI))
                AllData(222, DI) = CStr(0.005000000000000001 * VesselEffectiveDiameter(DI))
                AllData(223, DI) = "45.0"
                AllData(224, DI) = "1"
                If Not ThreeLevelVessel(DI) Then
                    AllData(225, DI) = CStr(Math.Max(0.1 * VesselEffectiveDiameter(DI), LevelOperating(DI, True) - 0.5 * VesselEffectiveDiameter(DI)))
                Else
                    AllData(225, DI) = CStr(Math.Max(0.1 * VesselT(0, DI), LevelOperating(DI, True) - 0.5 * VesselT(0, DI)))
                End If
                ' Same conical-bottom raise as system 6, using this branch's blade width of 0.1 D.
                If BottomStyle(DI) = "Conical" Then
                    AllData(225, DI) = CStr(Math.Max(ConvertDbl(AllData(225, DI)), BottomDepth(DI) - 0.7 * ConvertDbl(AllData(221, DI))))
                    AllData(225, DI) = CStr(Math.Max(ConvertDbl(AllData(225, DI)), 0.0))
                End If
                AllData(226, DI) = ""
                AllData(227, DI) = "0.50"
                AllData(228, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")
                AllData(229, DI) = "0.20"

                ' Vortex bottom style 4. The shown design gets four "Flat - Vortex" baffles in
                ' AppMain.
                AllData(293, DI) = 4 'FlatVortex bottom style
                AllData(291, DI) = True ' allow side wall baffles type 1-flat/limited
                AllData(302, DI) = False ' no side wall baffles type 2- tangential wedge neck spiral ribbon
                AllData(313, DI) = False ' no side wall baffles type 3 - curve
                AllData(324, DI) = False ' no side wall baffles type 4 -integral
                AllData(292, DI) = "Flat - Vortex"

                If DI = DsgnActive Then
                    SetAutoBaffleAndRadioButtons(False, DI)
                    AppMain.CK031bafflegeo1.Checked = True
                    AppMain.CK032bafflegeo2.Checked = False
                    AppMain.CK033bafflegeo3.Checked = False
                    AppMain.CK034bafflegeo4.Checked = False

                    AppMain.CB027bafflestyle1.SelectedItem = "Flat - Vortex"
                    AppMain.TB151nrbaffles1.Text = "4"

                Else
                    SetAutoBaffle(False, DI)
                End If

                DesignBaffles(DI) ' Design for vortex bottom style requires baffle placement.
                ' The clearance is moved to the straight-side top minus BaffleTop(0, DI), which
                ' DesignBaffles has just set. Example: depth 0.4, straight side 4 and BaffleTop
                ' 3.2 give 1.2.
                AllData(225, DI) = CStr(BottomDepth(DI) + StraightSideTotalHeight(DI) - BaffleTop(0, DI))

                ' second impeller
                If CalcImpCount > 1 Then
                    AllData(231, DI) = True
                    AllData(236, DI) = 0
                    AllData(232, DI) = ImpellerVendor1
                    AllData(233, DI) = ImpellerType1
                    AllData(234, DI) = "3"
                    AllData(235, DI) = "Down"
                    AllData(237, DI) = CStr(0.45 * VesselEffectiveDiameter(DI))
                    AllData(239, DI) = "" 'BladeWidth
                    AllData(240, DI) = "" 'BladeHeight
                    AllData(241, DI) = "" 'OffSet can be negative
                    AllData(242, DI) = CStr(CalcImpCount - 1)
                    AllData(243, DI) = CStr(YatXl)
                    ' Same interpolation between the set 1 and set 0 clearances as system 6, with
                    ' set 1 impellers of 0.45 D.
                    YatX2 = ImpFirstClearance(1, DI) + (ImpFirstClearance(0, DI) - ImpFirstClearance(1, DI)) * (CalcImpCount - 2) / (CalcImpCount - 1)
                    AllData(244, DI) = CStr(YatX2)
                    AllData(245, DI) = "0.45"
                    AllData(246, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")
                End If

                SetAllImpShortNamesAD(DI)


                If AdjustRPS Then
                    RotSpeed = Math.Min(60.0, 100 * ConvertDbl(AllData(219, DI) ^ (-2.0)) / Density(0, DI))
                    AllData(403, DI) = RotSpeed * 60
                    AllData(404, DI) = RotSpeed
                End If
                ' Only the shaft is designed at this point; the baffles were designed before the
                ' clearance moved.
                DesignShaft(DI)

            Case 8 ' low velocity gas dispersion
                If GasFlowKgs(DI) <= 0.0 Then AllData(30, DI) = False ' default to high efficiency vessel design on impellers
                ' In system 8, set 0 is one role-1 impeller of 0.45 D at YatXl with blade
                ' dimensions left blank.
                AllData(214, DI) = ImpellerVendor1
                AllData(215, DI) = ImpellerType1

                Call SetAllImpShortNamesAD(DI)

                AllData(216, DI) = "3"
                AllData(217, DI) = "Down"
                AllData(219, DI) = CStr(0.45 * VesselEffectiveDiameter(DI))
                AllData(220, DI) = ""
                AllData(221, DI) = ""
                AllData(222, DI) = ""
                AllData(224, DI) = "1"
                AllData(225, DI) = CStr(YatXl)
                AllData(226, DI) = CStr(YatXl)
                AllData(227, DI) = "0.45"
                AllData(228, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")
                AllData(229, DI) = ""

                ' second impeller
                If CalcImpCount > 1 Then
                    ' Further impellers of 0.43 D fill set 1 from one spacing above YatXl.
                    ' Example: YatXl 0.4, spacing 1.9 and two impellers put set 1 at 2.3.
                    AllData(231, DI) = "TRUE"
                    AllData(232, DI) = ImpellerVendor1
                    AllData(233, DI) = ImpellerType1
                    AllData(234, DI) = "3"
                    AllData(235, DI) = "Down"
                    AllData(237, DI) = CStr(0.43 * VesselEffectiveDiameter(DI))
                    AllData(242, DI) = CStr(CalcImpCount - 1)
                    AllData(243, DI) = CStr(YatXl + ImpellerSpacing)
                    AllData(244, DI) = CStr(YatXl + ImpellerSpacing * (CalcImpCount - 1))
                    AllData(245, DI) = CStr(0.43)
                    AllData(246, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")
                End If
                SetAllImpShortNamesAD(DI)

                If DI = DsgnActive Then
                    SetAutoBaffleAndRadioButtons(True, DI)
                    AppMain.CK031bafflegeo1.Checked = True
                    AppMain.CK032bafflegeo2.Checked = False
                    AppMain.CK033bafflegeo3.Checked = False
                    AppMain.CK034bafflegeo4.Checked = False
                Else
                    SetAutoBaffle(True, DI)
                End If
                If AdjustRPS Then
                    RotSpeed = Math.Min(60.0, 100 * ConvertDbl(AllData(219, DI) ^ (-2.0)) / Density(0, DI))
                    AllData(403, DI) = RotSpeed * 60
                    AllData(404, DI) = RotSpeed
                End If
                DesignBaffles(DI)

                DesignShaft(DI)

            Case 9 ' dispersion impellers
                AllData(30, DI) = True  ' force external compressor
                If CalcImpCount <= 1 Then

                    ' Both branches write the same radial role-5 impeller of 0.4 D at YatXl, which
                    ' is at least 0.5 D here. Only the multi-impeller branch also enables set 2.
                    AllData(214, DI) = ImpellerVendor5
                    AllData(215, DI) = ImpellerType5
                    Call SetAllImpShortNamesAD(DI)

                    AllData(216, DI) = NrBlades5
                    AllData(217, DI) = "Radial"
                    AllData(219, DI) = CStr(0.4 * VesselEffectiveDiameter(DI))
                    AllData(220, DI) = CStr(0.268 * VesselEffectiveDiameter(DI))
                    AllData(221, DI) = CStr(0.08000000000000002 * VesselEffectiveDiameter(DI))
                    AllData(224, DI) = "1"
                    AllData(225, DI) = CStr(YatXl)
                    AllData(226, DI) = CStr(YatXl)
                    AllData(227, DI) = "0.40"
                    AllData(228, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")
                    AllData(229, DI) = "0.20"
                Else
                    AllData(214, DI) = ImpellerVendor5
                    AllData(215, DI) = ImpellerType5
                    Call SetAllImpShortNamesAD(DI)

                    AllData(216, DI) = NrBlades5
                    AllData(217, DI) = "Radial"
                    AllData(219, DI) = CStr(0.4 * VesselEffectiveDiameter(DI))
                    AllData(220, DI) = CStr(0.268 * VesselEffectiveDiameter(DI))
                    AllData(221, DI) = CStr(0.08000000000000002 * VesselEffectiveDiameter(DI))
                    AllData(224, DI) = "1"
                    AllData(225, DI) = CStr(YatXl)
                    AllData(226, DI) = CStr(YatXl)
                    AllData(227, DI) = "0.40"
                    AllData(228, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")
                    AllData(229, DI) = "0.20"

                    ' Set 2 holds CalcImpCount - 1 up-pumping role-2 impellers of 0.38 D, spread
                    ' over 95 % of the range from YatXl to YatX2. Example: YatXl 1.0, YatX2 3.0
                    ' and three impellers put them from 1.95 to 2.9.
                    AllData(249, DI) = "TRUE"
                    AllData(250, DI) = ImpellerVendor2
                    AllData(251, DI) = ImpellerType2
                    AllData(252, DI) = NrBlades2
                    AllData(253, DI) = "Up"
                    AllData(255, DI) = CStr(0.38 * VesselEffectiveDiameter(DI))
                    AllData(260, DI) = CStr(CalcImpCount - 1)
                    AllData(261, DI) = CStr(YatXl + 0.95 * (YatX2 - YatXl) / (CalcImpCount - 1)) '(second lowest impeller)
                    AllData(262, DI) = CStr(YatXl + 0.95 * (YatX2 - YatXl))
                    AllData(263, DI) = "0.38"
                    AllData(264, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")
                    SetAllImpShortNamesAD(DI)
                End If

                ' Set 1 is always enabled with one down-pumping role-1 impeller of 0.45 D below
                ' the radial one, at the larger of 0.15 D and the bottom depth. Example: D 2 and
                ' depth 0.2 give 0.3.
                AllData(231, DI) = "TRUE"
                AllData(232, DI) = ImpellerVendor1
                AllData(233, DI) = ImpellerType1
                AllData(234, DI) = "3"
                AllData(235, DI) = "Down"
                AllData(237, DI) = CStr(0.45 * VesselEffectiveDiameter(DI))
                AllData(242, DI) = CStr(1)
                AllData(243, DI) = CStr(Math.Max(0.15 * VesselEffectiveDiameter(DI), BottomDepth(DI)))
                AllData(244, DI) = CStr(Math.Max(0.15 * VesselEffectiveDiameter(DI), BottomDepth(DI)))
                AllData(245, DI) = "0.45"
                AllData(246, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")

                SetAllImpShortNamesAD(DI)

                If DI = DsgnActive Then
                    SetAutoBaffleAndRadioButtons(True, DI)
                    AppMain.CK031bafflegeo1.Checked = True
                    AppMain.CK032bafflegeo2.Checked = False
                    AppMain.CK033bafflegeo3.Checked = False
                    AppMain.CK034bafflegeo4.Checked = False
                Else
                    SetAutoBaffle(True, DI)
                End If

                AllData(476, DI) = False
                AllData(477, DI) = True

                'external gas at rpm not in kg/s

                AllData(478, DI) = "TRUE"

                AllData(493, DI) = "FALSE"
                AllData(508, DI) = "FALSE"
                AllData(523, DI) = "FALSE"

                AllData(479, DI) = "Ringsparger"
                AllData(480, DI) = "1.0"
                AllData(481, DI) = PFN(0.7 * ConvertDbl(AllData(219, DI))) ' diameter
                AllData(482, DI) = ""
                AllData(483, DI) = ""
                AllData(484, DI) = "Down"
                AllData(485, DI) = "1"
                ' The sparger clearance lies one third of the way from the radial impeller down to
                ' the set 1 impeller: (2·a + b)·0.333. Example: a 1.0 and b 0.3 give 0.766.
                AllData(486, DI) = PFN(0.333 * (2 * ConvertDbl(AllData(225, DI)) + ConvertDbl(AllData(243, DI)))) ' first clearance
                AllData(487, DI) = ""
                AllData(488, DI) = "TRUE" ' use as vortex breaker

                If AdjustRPS Then
                    ' Same speed rule as system 1, from the radial impeller's diameter.
                    RotSpeed = Math.Min(60.0, 100 * ConvertDbl(AllData(219, DI) ^ (-2.0)) / Density(0, DI))
                    AllData(403, DI) = RotSpeed * 60
                    AllData(404, DI) = RotSpeed
                End If

                DesignBaffles(DI)

                DesignShaft(DI)

            Case 10 ' high viscosity impeller
                If GasFlowKgs(DI) <= 0.0 Then AllData(30, DI) = False ' default to high efficiency vessel design on impellers
                For ImpNrPass = 1 To LoopImpMax ' loop over this at least once, loop twice if in high viscosity mode, loop more then twice to accurately simulate very high viscosity mixers

                    ' System 10 puts a radial role-9 impeller in set 0 and down-pumping role-10
                    ' impellers in set 1. Sets 2 and 3 only get the role-9 vendor with a blank
                    ' type.
                    AllData(214, DI) = ImpellerVendor9
                    AllData(215, DI) = ImpellerType9
                    AllData(217, DI) = "Radial"
                    AllData(216, DI) = "3"
                    AllData(224, DI) = 1

                    AllData(232, DI) = ImpellerVendor10
                    AllData(233, DI) = ImpellerType10
                    AllData(235, DI) = "Down"
                    AllData(234, DI) = "4"
                    ' At least 1 here. It is overwritten below whenever CalcImpCount exceeds 1.
                    AllData(242, DI) = CStr(Math.Max(1, CalcImpCount - 1))

                    AllData(250, DI) = ImpellerVendor9
                    AllData(251, DI) = ""

                    AllData(268, DI) = ImpellerVendor9
                    AllData(269, DI) = ""

                    Call SetAllImpShortNamesAD(DI)

                    ' Pass 1 scales set 0 to 0.4 of D and pass 2 to 0.45. Yield stress raises the
                    ' scale to at least 0.6.
                    If ImpNrPass = 1 Then
                        ImpScale = 0.4 ' = 60/150
                    Else
                        ImpScale = 0.45
                    End If
                    If NewYieldStress Then
                        ImpScale = Math.Max(ImpScale, 0.6)
                    End If
                    AllData(219, DI) = CStr(ImpScale * VesselEffectiveDiameter(DI))
                    AllData(220, DI) = ""
                    AllData(221, DI) = ""
                    AllData(222, DI) = ""
                    AllData(224, DI) = "1"
                    AllData(225, DI) = CStr(YatXl)
                    AllData(226, DI) = CStr(YatXl)
                    AllData(227, DI) = CStr(ImpScale)
                    AllData(228, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")
                    AllData(229, DI) = ""

                    ' second impeller
                    If CalcImpCount > 1 Then
                        ' Set 1 scales 0.42 with CalcImpCount - 1 impellers on pass 1, and 0.52
                        ' with CalcImpCount impellers on pass 2.
                        If ImpNrPass = 1 Then
                            ImpScale = 0.42
                            AllData(242, DI) = CStr(CalcImpCount - 1)
                        Else
                            ImpScale = 0.52
                            AllData(242, DI) = CStr(CalcImpCount)
                        End If
                        If NewYieldStress Then
                            ImpScale = Math.Max(ImpScale, 0.6)
                        End If
                        AllData(231, DI) = "TRUE"
                        AllData(234, DI) = "4"
                        AllData(235, DI) = "Down"
                        AllData(237, DI) = CStr(ImpScale * VesselEffectiveDiameter(DI))
                        AllData(243, DI) = CStr(YatXl + ImpellerSpacing)
                        AllData(244, DI) = CStr(YatXl + ImpellerSpacing * (CalcImpCount - 1))
                        AllData(245, DI) = CStr(ImpScale)
                        AllData(246, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")
                    End If

                    ' DesignBaffles runs while automatic baffles are on. Afterwards automatic mode
                    ' is switched off, and only side wall baffle types 2 and 3 are enabled.
                    AllData(1857, DI) = False
                    SetAutoBaffle(True, DI)

                    DesignBaffles(DI)

                    If DI = DsgnActive Then
                        SetAutoBaffleAndRadioButtons(False, DI)
                        AppMain.CK031bafflegeo1.Checked = False
                        AppMain.CK032bafflegeo2.Checked = True
                        AppMain.CK033bafflegeo3.Checked = True
                        AppMain.CK034bafflegeo4.Checked = False
                    Else
                        SetAutoBaffle(False, DI)
                    End If

                    AllData(291, DI) = False
                    AllData(302, DI) = True
                    AllData(313, DI) = True
                    AllData(324, DI) = False

                    If AdjustRPS Then
                        RotSpeed = Math.Min(60.0, 100 * ConvertDbl(AllData(219, DI) ^ (-2.0)) / Density(0, DI))
                        AllData(403, DI) = RotSpeed * 60
                        AllData(404, DI) = RotSpeed
                    End If

                    ' Here the threshold is 10 rather than 100, and the relocation below uses <=
                    ' 10. Example: a value of 12 ends the loop after pass 1, and no relocation
                    ' follows.
                    If Not NewIgnoreWaring Then
                        Exit For
                    ElseIf NewIgnoreWaring And (ImpNrPass < LoopImpMax) Then
                        ImpParamold = Density(0, DI) * RotSpeed * ImpD(0, DI) * ImpD(0, DI) / EffectiveViscosity(DI)
                        If ImpParamold >= 10.0 Then
                            Exit For
                        End If
                    End If

                Next ' loop over this at least once, loop twice if in high viscosity mode
                If NewIgnoreWaring And (ImpParamold <= 10.0) And TotalNrImpellers(DI) > 1 Then
                    RelocateImpellers(DI)
                End If
                ' The shaft is designed once after all passes, unlike systems 1, 2 and 12, which
                ' design it inside the loop.
                DesignShaft(DI)
            Case 11 ' Flat Bladed Turbines for High Yield Stress Materials
                If GasFlowKgs(DI) <= 0.0 Then AllData(30, DI) = False ' default to high efficiency vessel design on impellers
                ' System 11 uses an up-pumping pitched blade impeller of 0.45 D placed 0.2 D below
                ' the level. Its blade width is 0.09 D (0.2 of the diameter) and slot 222 is
                ' 0.0045 D.
                AllData(214, DI) = ImpellerVendor4
                AllData(215, DI) = ImpellerType4

                Call SetAllImpShortNamesAD(DI)

                AllData(216, DI) = "4"
                AllData(217, DI) = "Up"
                AllData(219, DI) = CStr(0.45 * VesselEffectiveDiameter(DI))
                AllData(221, DI) = CStr(0.09000000000000001 * VesselEffectiveDiameter(DI))
                AllData(222, DI) = CStr(0.004500000000000001 * VesselEffectiveDiameter(DI))
                AllData(223, DI) = "45.0"
                AllData(224, DI) = "1"
                If Not ThreeLevelVessel(DI) Then
                    AllData(225, DI) = CStr(Math.Max(0.1 * VesselEffectiveDiameter(DI), LevelOperating(DI, True) - 0.2 * VesselEffectiveDiameter(DI)))
                Else
                    AllData(225, DI) = CStr(Math.Max(0.1 * VesselT(0, DI), LevelOperating(DI, True) - 0.2 * VesselT(0, DI)))
                End If
                AllData(226, DI) = ""
                AllData(227, DI) = "0.45"
                AllData(228, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")
                AllData(229, DI) = "0.20"

                ' second impeller
                If CalcImpCount > 1 Then
                    AllData(231, DI) = True
                    AllData(236, DI) = 0
                    AllData(232, DI) = ImpellerVendor1
                    AllData(233, DI) = ImpellerType1
                    AllData(234, DI) = "3"
                    AllData(235, DI) = "Down"
                    AllData(237, DI) = CStr(0.45 * VesselEffectiveDiameter(DI))
                    AllData(239, DI) = "" 'BladeWidth
                    AllData(240, DI) = "" 'BladeHeight
                    AllData(241, DI) = "" 'OffSet can be negative
                    AllData(242, DI) = CStr(CalcImpCount - 1)
                    AllData(243, DI) = CStr(YatXl)
                    YatX2 = ImpFirstClearance(1, DI) + (ImpFirstClearance(0, DI) - ImpFirstClearance(1, DI)) * (CalcImpCount - 2) / (CalcImpCount - 1)
                    AllData(244, DI) = CStr(Math.Max(YatX2, ImpFirstClearance(0, DI) - ImpD(0, DI)))
                    If CalcImpCount = 2 Then
                        AllData(243, DI) = AllData(244, DI) ' Required so that level 2 impeller is always placed at a higher location for validation.
                    End If
                    AllData(245, DI) = "0.45"
                    AllData(246, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")
                End If

                SetAllImpShortNamesAD(DI)
                ' Automatic baffles are on for DesignBaffles and switched off afterwards; only
                ' type 1 side baffles stay allowed.
                SetAutoBaffle(True, DI)
                DesignBaffles(DI)


                If DI = DsgnActive Then
                    SetAutoBaffleAndRadioButtons(False, DI)
                    AppMain.CK031bafflegeo1.Checked = True
                    AppMain.CK032bafflegeo2.Checked = False
                    AppMain.CK033bafflegeo3.Checked = False
                    AppMain.CK034bafflegeo4.Checked = False
                Else
                    SetAutoBaffle(False, DI)
                End If

                AllData(291, DI) = True
                AllData(302, DI) = False
                AllData(313, DI) = False
                AllData(324, DI) = False

                ' Slot 298 is the straight side above the liquid plus one baffle width. Example: 4
                ' - (3 - 0.4) + 0.2 = 1.6.
                AllData(298, DI) = CStr(StraightSideTotalHeight(DI) - (LevelOperating(DI, True) - BottomDepth(DI)) + BaffleWidth(0, DI))

                If AdjustRPS Then
                    RotSpeed = Math.Min(60.0, 100 * ConvertDbl(AllData(219, DI) ^ (-2.0)) / Density(0, DI))
                    AllData(403, DI) = RotSpeed * 60
                    AllData(404, DI) = RotSpeed
                End If
                DesignShaft(DI)
            Case 12 ' axial impellers with a rotor-stator
                If GasFlowKgs(DI) <= 0.0 Then AllData(30, DI) = False ' default to high efficiency vessel design on impellers
                For ImpNrPass = 1 To LoopImpMax ' loop over this at least once, loop twice if in high viscosity mode
                    ' In system 12, set 0 holds max(1, CalcImpCount - 1) role-1 impellers on pass
                    ' 1 and CalcImpCount + 1 on pass 2 when there are several. Set 1 becomes one
                    ' slotted rotor-stator.
                    AllData(214, DI) = ImpellerVendor1
                    AllData(215, DI) = ImpellerType1
                    SetAllImpShortNamesAD(DI)
                    AllData(216, DI) = "3"
                    AllData(217, DI) = "Down"
                    AllData(224, DI) = CStr(Math.Max(1, CalcImpCount - 1))
                    If ImpNrPass = 1 Then
                        If NewYieldStress Then
                            ImpScale = 0.6
                        Else
                            ImpScale = 0.45
                        End If
                    Else
                        ImpScale = InterpolateLogarithmicLimited(ImpParamold, 10, 0.55, 100, 0.45)
                        If NewYieldStress Then
                            ImpScale = Math.Max(ImpScale, 0.6)
                        End If
                        If CalcImpCount > 1 Then
                            AllData(224, DI) = CStr(CalcImpCount + 1)
                        End If
                    End If
                    AllData(219, DI) = CStr(ImpScale * VesselEffectiveDiameter(DI))
                    AllData(227, DI) = CStr(ImpScale)
                    AllData(225, DI) = CStr(YatXl)
                    AllData(226, DI) = CStr(YatX2)

                    AllData(228, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")

                    If DI = DsgnActive Then
                        SetAutoBaffleAndRadioButtons(True, DI)
                        AppMain.CK031bafflegeo1.Checked = True
                        AppMain.CK032bafflegeo2.Checked = False
                        AppMain.CK033bafflegeo3.Checked = False
                        AppMain.CK034bafflegeo4.Checked = False
                    Else
                        SetAutoBaffle(True, DI)
                    End If
                    If AdjustRPS Then
                        RotSpeed = Math.Min(60.0, 100 * ConvertDbl(AllData(219, DI) ^ (-2.0)) / Density(0, DI))
                        AllData(403, DI) = RotSpeed * 60
                        AllData(404, DI) = RotSpeed
                    End If

                    ' Each pass configures set 1 and drive 1 through setters: a rotor-stator of
                    ' 0.2 T at 0.9 of the operating level on drive 1. RelocateImpellers then runs
                    ' before baffles and shaft are designed for this layout.
                    SetImpellerStyle(1, DI, "Rotor-Stator")
                    SetImpellerType(1, DI, "RS-Slotted")
                    SetImpellerDiameter(1, DI, 0.2 * VesselT(0, DI))
                    SetImpellerTurbulentPoUserSpecified(1, DI, True)
                    SetImpellerCount(1, DI, 1)
                    SetImpellerConnectedDrive(1, DI, 1)
                    SetImpellerFirstClearance(1, DI, 0.9 * LevelOperating(DI, True))
                    SetImpellerLastClearance(1, DI, 0.0)
                    SetImpellerPumpDir(1, DI, "Radial")
                    SetImpellerSetActive(1, DI, True)
                    SetDriveSet(1, DI, True)
                    AllData(429, DI) = "TRUE"
                    AllData(1911, DI) = "Automatic"
                    AllData(432, DI) = "" 'Clearance above shaft bearing
                    ShaftSteadyBearingSetNewValue(False, 1, DI)
                    ShaftAutomaticLengthSetNewValue(True, 1, DI)
                    ShaftAdditionalWeightSetNewValue(0, 1, DI)
                    AllData(433, DI) = CStr(0.2 * VesselT(0, DI))
                    AllData(434, DI) = ""
                    ' Drive 1's top-entering slot, 20 above drive 0's slot 397.
                    AllData(417, DI) = "Top Entering"
                    Call RelocateImpellers(DI)
                    DesignBaffles(DI)
                    DesignShaft(DI)

                    If Not NewIgnoreWaring Then
                        Exit For
                    ElseIf NewIgnoreWaring And (ImpNrPass < LoopImpMax) Then
                        ImpParamold = Density(0, DI) * RotSpeed * ImpD(0, DI) * ImpD(0, DI) / EffectiveViscosity(DI)
                        If ImpParamold >= Math.Max(10.0, 100.0) Then
                            Exit For
                        End If
                    End If
                Next ' loop over this at least once, loop twice if in high viscosity mode
                ' Same follow-up relocation rule as system 1.
                If NewIgnoreWaring And (ImpParamold < Math.Max(10.0, 100.0)) And TotalNrImpellers(DI) > 1 Then
                    RelocateImpellers(DI)
                End If

            Case 13 ' multiple axial impellers without baffles for high yield stress material in Glass Lined Equipment
                If GasFlowKgs(DI) <= 0.0 Then AllData(30, DI) = False ' default to high efficiency vessel design on impellers

                AllData(213, DI) = True
                ' In system 13, set 0 is one down-pumping role-1 impeller of 0.4 D at YatXl. Set 1
                ' holds the rest, up-pumping at 0.4 D, up to YatX2.
                AllData(214, DI) = ImpellerVendor1
                AllData(215, DI) = ImpellerType1
                AllData(216, DI) = "3"
                AllData(217, DI) = "Down"
                AllData(224, DI) = 1
                AllData(219, DI) = CStr(0.4 * VesselEffectiveDiameter(DI))
                AllData(227, DI) = CStr(0.4)
                AllData(225, DI) = CStr(YatXl)
                AllData(226, DI) = ""

                AllData(228, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")

                AllData(231, DI) = True
                AllData(232, DI) = ImpellerVendor1
                AllData(233, DI) = ImpellerType1
                AllData(234, DI) = "3"
                AllData(235, DI) = "Up"
                AllData(242, DI) = CStr(CalcImpCount - 1)
                AllData(237, DI) = CStr(0.4 * VesselEffectiveDiameter(DI))
                AllData(245, DI) = CStr(0.4)

                ' Set 1 starts one spacing step above YatXl. Example: YatXl 0.4, YatX2 2.3 and
                ' three impellers give 0.4 + 1.9/2 = 1.35.
                AllData(243, DI) = CStr(YatXl + (YatX2 - YatXl) / (CalcImpCount - 1))
                AllData(244, DI) = CStr(YatX2)
                AllData(246, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")

                Call SetAllImpShortNamesAD(DI)

                ' Baffles are removed entirely. For the shown design the AppMain radio switches to
                ' no baffles and every geometry box is cleared.
                AllData(1856, DI) = "None"

                AllData(289, DI) = False
                AllData(290, DI) = False

                AllData(1855, DI) = True
                If DI = DsgnActive Then
                    AppMain.RbBafflesManual.Checked = False
                    AppMain.RbBafflesAutomatic.Checked = False
                    AppMain.RbNoBaffles.Checked = True
                    AppMain.CK031bafflegeo1.Checked = False
                    AppMain.CK032bafflegeo2.Checked = False
                    AppMain.CK033bafflegeo3.Checked = False
                    AppMain.CK034bafflegeo4.Checked = False
                End If

                ' Slot 413 is 0.15 T rounded by CInt to four decimals. Example: T 2.345 gives
                ' CInt(3517.5) = 3518, so 0.3518.
                AllData(413, DI) = CStr(CInt(1500 * VesselT(0, DI)) / 10000)
                DesignShaft(DI)

            Case 14 'multiple gas dispersion impellers
                AllData(214, DI) = ImpellerVendor2
                AllData(215, DI) = ImpellerType2
                ' When GasDispersion is true, both sets use four-blade up-pumping impellers of
                ' 0.45 D. Otherwise set 0 is three-blade down-pumping at 0.42 D and set 1 is the
                ' same at 0.40 D.
                If GasDispersion(DI) Then ' rushton
                    AllData(219, DI) = CStr(0.45 * VesselEffectiveDiameter(DI))
                    AllData(227, DI) = "0.45"
                    AllData(217, DI) = "Up"
                    AllData(216, DI) = "4"
                Else
                    AllData(219, DI) = CStr(0.42 * VesselEffectiveDiameter(DI))
                    AllData(227, DI) = "0.42"
                    AllData(217, DI) = "Down"
                    AllData(216, DI) = "3"
                End If
                AllData(220, DI) = ""
                AllData(221, DI) = ""
                AllData(222, DI) = ""
                AllData(224, DI) = "1"
                AllData(225, DI) = CStr(YatXl)
                AllData(226, DI) = CStr(YatXl)
                AllData(228, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")
                AllData(229, DI) = ""

                ' second impeller
                If CalcImpCount > 1 Then
                    AllData(231, DI) = "TRUE"
                    AllData(232, DI) = ImpellerVendor2
                    AllData(233, DI) = ImpellerType2
                    If GasDispersion(DI) Then
                        AllData(237, DI) = CStr(0.45 * VesselEffectiveDiameter(DI))
                        AllData(245, DI) = "0.45"
                        AllData(235, DI) = "Up"
                        AllData(234, DI) = "4"
                    Else
                        AllData(237, DI) = CStr(0.4 * VesselEffectiveDiameter(DI))
                        AllData(245, DI) = "0.40"
                        AllData(235, DI) = "Down"
                        AllData(234, DI) = "3"
                    End If
                    AllData(238, DI) = ""
                    AllData(239, DI) = ""
                    AllData(240, DI) = ""
                    AllData(242, DI) = CStr(CalcImpCount - 1)
                    ' Set 1 is spread at 0.95 of the normal spacing. Example: YatXl 0.5, spacing
                    ' 1.0 and three impellers give 1.45 to 2.4.
                    AllData(243, DI) = CStr(YatXl + ImpellerSpacing * 0.95)
                    AllData(244, DI) = CStr(YatXl + ImpellerSpacing * (CalcImpCount - 1) * 0.95)
                    AllData(246, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")
                End If

                Call SetAllImpShortNamesAD(DI)

                If DI = DsgnActive Then
                    SetAutoBaffleAndRadioButtons(True, DI)
                    AppMain.CK031bafflegeo1.Checked = True
                    AppMain.CK032bafflegeo2.Checked = False
                    AppMain.CK033bafflegeo3.Checked = False
                    AppMain.CK034bafflegeo4.Checked = False
                Else
                    SetAutoBaffle(True, DI)
                End If

                AllData(476, DI) = False
                AllData(477, DI) = True

                'external gas at rpm not in kg/s

                AllData(478, DI) = "TRUE"

                AllData(493, DI) = "FALSE"
                AllData(508, DI) = "FALSE"
                AllData(523, DI) = "FALSE"

                ' Same ring sparger as system 3: 0.7 of the impeller diameter and clearance.
                AllData(479, DI) = "Ringsparger"
                AllData(480, DI) = "1.0"
                AllData(481, DI) = PFN(0.7 * ConvertDbl(AllData(219, DI))) ' diameter
                AllData(482, DI) = ""
                AllData(483, DI) = ""
                AllData(484, DI) = "Down"
                AllData(485, DI) = "1"
                AllData(486, DI) = PFN(0.7 * ConvertDbl(AllData(225, DI))) ' first clearance
                AllData(487, DI) = ""
                AllData(488, DI) = "TRUE" ' use as vortex breaker

                If AdjustRPS Then
                    RotSpeed = Math.Min(60.0, 100 * ConvertDbl(AllData(219, DI) ^ (-2.0)) / Density(0, DI))
                    AllData(403, DI) = RotSpeed * 60
                    AllData(404, DI) = RotSpeed
                End If
                DesignBaffles(DI)
                DesignShaft(DI)

                ' The default 476/477 pair is restored before DesignSparger(DI, 0).
                AllData(476, DI) = True
                AllData(477, DI) = False
                DesignSparger(DI, 0)

            Case 15 'active in Magnetic Drive
                If GasFlowKgs(DI) <= 0.0 Then AllData(30, DI) = False ' default to high efficiency vessel design on impellers

                ' System 15 builds two magnetic bottom-entering drives, each carrying one
                ' up-pumping axial impeller of 0.25 D. Set i runs on drive i.
                For i = 0 To 1
                    SetImpellerStyle(i, DI, "Magnetic")
                    SetImpellerType(i, DI, "Magnetic Axial")
                    SetImpellerDiameter(i, DI, CDbl(PFN(0.25 * VesselEffectiveDiameter(DI))))
                    SetImpellerNrBlades(i, DI, 3)
                    SetImpellerBladeAngle(i, DI, 0.0)
                    SetImpellerBladeWidth(i, DI, 0.0)
                    SetImpellerBladeThickness(i, DI, 0.0)
                    SetImpellerTurbulentPoUserSpecified(i, DI, False)
                    SetImpellerCount(i, DI, 1)
                    SetImpellerConnectedDrive(i, DI, i)

                    SetImpellerFirstClearance(i, DI, 0.0)
                    SetImpellerLastClearance(i, DI, 0.0)
                    SetImpellerPumpDir(i, DI, "Up")
                    SetImpellerSetActive(i, DI, True)
                    SetDriveSet(i, DI, True)
                    SetDriveStyle(i, DI, "Bottom Entering")
                    SetDriveShaftDesignAuto(i, DI, True)
                    ShaftSteadyBearingSetNewValue(False, i, DI)
                    ShaftAutomaticLengthSetNewValue(True, i, DI)
                    ShaftAdditionalWeightSetNewValue(0, i, DI)
                    ShaftIDSetNewValue(0, i, DI)
                    ShaftTypeSetNewValue("Solid", i, DI)
                    ShaftTorqueDesignMethodSetNewValue("Impeller Torque", i, DI)
                Next

                ' The drives sit symmetrically 0.25 D either side of centre. Head curves are
                ' computed first so that BottomYatX and BottomAngleatX can be evaluated at that
                ' offset.
                Dim TempOuterPF As Double = ConvertDbl(PFN(0.25 * VesselEffectiveDiameter(DI)))
                DriveOffCenterDistanceSetNewValue(-TempOuterPF, 0, DI)
                DriveOffCenterDistanceSetNewValue(TempOuterPF, 1, DI)
                Call CalculateBottomTopHeadCurves(DI)
                ' The clearance is the bottom height at the offset less 0.01 D. It is zero when
                ' the bottom is at most 1 % of D deep.
                Dim TempOuter2 As Double = ConvertDbl(PFN(BottomYatX(TempOuterPF, DI) - 0.01 * VesselEffectiveDiameter(DI)))
                If BottomDepth(DI) <= 0.01 * VesselEffectiveDiameter(DI) Then
                    TempOuter2 = 0
                End If
                SetImpellerFirstClearance(0, DI, TempOuter2)
                SetImpellerFirstClearance(1, DI, TempOuter2)
                ' The shaft angle is the bottom slope at the offset plus 0.049, rounded to one
                ' decimal. Example: 12.31 becomes 12.359, which gives 12.4. Drive 1 takes the
                ' opposite sign, and a bottom depth of at most 0.1 % of D gives 0.
                Dim TempOuter3 As Double = ConvertDbl(Format(0.049 + BottomAngleatX(TempOuterPF, DI), "0.0"))
                If BottomDepth(DI) <= 0.001 * VesselEffectiveDiameter(DI) Then
                    TempOuter3 = 0
                End If
                ShaftAngleSetNewValue(CStr(TempOuter3), 0, DI)
                ShaftAngleSetNewValue(CStr(-TempOuter3), 1, DI)
                ' Drive 1 takes drive 0's slots 400, 401 and 403 to 405, 20 slots higher, so both
                ' drives share the same speed values.
                AllData(420, DI) = AllData(400, DI)
                AllData(421, DI) = AllData(401, DI)
                AllData(423, DI) = AllData(403, DI)
                AllData(424, DI) = AllData(404, DI)
                AllData(425, DI) = AllData(405, DI)
                AllData(289, DI) = True
                AllData(290, DI) = False

                AllData(1855, DI) = False
                If DI = DsgnActive Then
                    SetRbAutoBaffle(DI)
                End If
                Call SetAllImpShortNamesAD(DI)
                DesignShaft(DI)

            Case 16 'multiple side entering impellers
                If GasFlowKgs(DI) <= 0.0 Then AllData(30, DI) = False ' default to high efficiency vessel design on impellers

                For i = 0 To 1
                    ' System 16 builds two side entering drives. Each impeller's diameter is 0.25
                    ' of the smaller of the gassed level and D, and its clearance is at least 0.1
                    ' of that. Example: gassed level 1.5 and D 2 give 0.375, and clearance
                    ' max(depth, 0.15).
                    SetImpellerStyle(i, DI, RptStyle)
                    SetImpellerType(i, DI, RptType)

                    SetImpellerDiameter(i, DI, CDbl(PFN(0.25 * Math.Min(GassedOperatingLevel(DI), VesselEffectiveDiameter(DI)))))
                    SetImpellerNrBlades(i, DI, 3)
                    SetImpellerBladeAngle(i, DI, 0.0)
                    SetImpellerBladeWidth(i, DI, 0.0)
                    SetImpellerBladeThickness(i, DI, 0.0)
                    SetImpellerTurbulentPoUserSpecified(i, DI, False)
                    SetImpellerCount(i, DI, 1)
                    SetImpellerConnectedDrive(i, DI, i)

                    SetImpellerFirstClearance(i, DI, CDbl(PFN(Math.Max(BottomDepth(DI), 0.1 * Math.Min(GassedOperatingLevel(DI), VesselEffectiveDiameter(DI))))))
                    SetImpellerLastClearance(i, DI, 0.0)
                    SetImpellerPumpDir(i, DI, "Down")
                    SetImpellerSetActive(i, DI, True)
                    SetDriveSet(i, DI, True)
                    SetDriveStyle(i, DI, "Side Entering")
                    SetDriveShaftDesignAuto(i, DI, True)
                    ShaftSteadyBearingSetNewValue(False, i, DI)
                    ShaftAutomaticLengthSetNewValue(True, i, DI)
                    ShaftAdditionalWeightSetNewValue(0, i, DI)
                    ShaftIDSetNewValue(0, i, DI)
                    ShaftTypeSetNewValue("Solid", i, DI)
                    ShaftTorqueDesignMethodSetNewValue("Impeller Torque", i, DI)
                Next

                ' The off-centre distance reads ImpD(0), so it must follow the diameter setters
                ' above. Example: D 2 and diameter 0.375 give 1 - 0.094 = 0.906 on each side, with
                ' shaft angles of plus and minus 7.
                DriveOffCenterDistanceSetNewValue(-CDbl(PFN(0.5 * VesselEffectiveDiameter(DI) - 0.25 * ImpD(0, DI))), 0, DI)
                DriveOffCenterDistanceSetNewValue(CDbl(PFN(0.5 * VesselEffectiveDiameter(DI) - 0.25 * ImpD(0, DI))), 1, DI)
                ShaftAngleSetNewValue(CStr(7.0), 0, DI)
                ShaftAngleSetNewValue(CStr(-7.0), 1, DI)
                AllData(420, DI) = AllData(400, DI)
                AllData(421, DI) = AllData(401, DI)
                AllData(423, DI) = AllData(403, DI)
                AllData(424, DI) = AllData(404, DI)
                AllData(425, DI) = AllData(405, DI)
                AllData(289, DI) = False
                AllData(290, DI) = False
                AllData(1855, DI) = True
                If DI = DsgnActive Then
                    SetRbAutoBaffle(DI)
                End If
                Call SetAllImpShortNamesAD(DI)
                DesignShaft(DI)

            Case 17 ' co-and counter current swing impellers for high yield stress material
                If GasFlowKgs(DI) <= 0.0 Then AllData(30, DI) = False ' default to high efficiency vessel design on impellers

                ' System 17 uses two-blade impellers of 0.55 D in set 0. The minimum of two
                ' impellers always enables set 1, starting one spacing above YatXl.
                AllData(214, DI) = "Counterflow"
                AllData(215, DI) = "Counterflow MK2"

                Call SetAllImpShortNamesAD(DI)

                AllData(216, DI) = "2"
                AllData(217, DI) = "Down"
                AllData(219, DI) = CStr(0.55 * VesselEffectiveDiameter(DI))
                AllData(220, DI) = ""
                AllData(221, DI) = ""
                AllData(222, DI) = ""
                AllData(224, DI) = "1"
                AllData(225, DI) = CStr(YatXl)
                AllData(226, DI) = CStr(YatXl)
                AllData(227, DI) = "0.55"
                AllData(228, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")
                AllData(229, DI) = ""

                ' second impeller
                If CalcImpCount > 1 Then
                    AllData(231, DI) = "TRUE"
                    AllData(232, DI) = "Counterflow"
                    AllData(233, DI) = "Counterflow MK2"
                    AllData(234, DI) = "2"
                    AllData(235, DI) = "Down"
                    AllData(237, DI) = CStr(0.55 * VesselEffectiveDiameter(DI))
                    AllData(242, DI) = CStr(CalcImpCount - 1)
                    AllData(243, DI) = CStr(YatXl + ImpellerSpacing)
                    AllData(244, DI) = CStr(YatXl + ImpellerSpacing * (CalcImpCount - 1))
                    AllData(245, DI) = CStr(0.55) ' impeller scale
                    AllData(246, DI) = Format(YatXl / VesselEffectiveDiameter(DI), "0.00")
                End If

                SetAllImpShortNamesAD(DI)

                If DI = DsgnActive Then
                    SetAutoBaffleAndRadioButtons(True, DI)
                    AppMain.CK031bafflegeo1.Checked = True
                    AppMain.CK032bafflegeo2.Checked = False
                    AppMain.CK033bafflegeo3.Checked = False
                    AppMain.CK034bafflegeo4.Checked = False
                Else
                    SetAutoBaffle(True, DI)
                End If

                If AdjustRPS Then
                    RotSpeed = Math.Min(60.0, 100 * ConvertDbl(AllData(219, DI) ^ (-2.0)) / Density(0, DI))
                    AllData(403, DI) = RotSpeed * 60
                    AllData(404, DI) = RotSpeed
                End If

                DesignBaffles(DI)

                DesignShaft(DI)

        End Select


        ' Refreshes the short names once more after every branch, covering sets that were filled
        ' only through setters, as in systems 15 and 16.
        SetAllImpShortNamesAD(DI)

    End Sub

    Public Sub AlignMagneticImpellersWithBottom(ByVal DI As Integer)
    End Sub

End Module
