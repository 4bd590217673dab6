Module CalcDesignNewAgitator
    Public Sub DesignNewImpellerSystem(ByVal ImpSys As Integer, ByVal DI As Integer, ByVal MscaleRequired As Double, ByVal CalcLVupdateRequired As Boolean)
        ' Only the two shorter overloads close the preview panels; a direct call to the
        ' five-argument overload leaves them open.
        If AppMain.ImpImageTable.Visible = True Then CodePreviewImpellers.CloseAllPreviewPanels()
        ' A multiphase target of 0 means only the mixing scale drives the speed search.
        DesignNewImpellerSystem(ImpSys, DI, MscaleRequired, 0, CalcLVupdateRequired)
    End Sub
    Public Sub DesignNewImpellerSystem(ByVal ImpSys As Integer, ByVal DI As Integer, ByVal MscaleRequired As Double)
        If AppMain.ImpImageTable.Visible = True Then CodePreviewImpellers.CloseAllPreviewPanels()
        DesignNewImpellerSystem(ImpSys, DI, MscaleRequired, 0, True)
    End Sub
    Public Sub DesignNewImpellerSystem(ByVal ImpSys As Integer, ByVal DI As Integer, ByVal MscaleRequired As Double, ByVal MphaseRequired As Double, ByVal CalcLVupdateRequired As Boolean)
        Dim J As Integer
        Dim FullCutoffThreshold As Double
        Dim IsYieldStress, DataRowUnchanged As Boolean
        Dim K As Integer
        Dim CpeDriveRPM As Double = 600.0
        Dim CpeDriveRPS As Double = 10.0

        DataRowUnchanged = False
        IsYieldStress = False
        ' Only this flag enables the cavern loop further down, and it needs both a yield-type
        ' viscosity model and a positive yield stress.
        If AllDataFunctionCalls.ViscosityModel(0, DI).Contains("Yield") = True And AllDataFunctionCalls.YieldStress(0, DI) > 0 Then IsYieldStress = True
        AppMain.Cursor = Cursors.WaitCursor
        ' The undo copy is taken before any design field below is changed.
        UndoMakeCopy()
        LimitLiquidLevel(DsgnActive, True)

        ' A multiphase target alone can force a full design. With scale 2 and multiphase 3, the
        ' search runs with 3.
        MscaleRequired = Math.Max(MscaleRequired, MphaseRequired)

        ' A non-positive target only swaps impellers and recalculates, with no speed search and no
        ' motor sizing.
        If MscaleRequired <= 0 Then
            ReplaceImpellers(ImpSys, DI, False)
            UpdateInternalComponentsList(DI)
            If CalcLVupdateRequired Then
                CalculateAndLVupdate(DI)
            Else
                CalculateAll(DI)
            End If
            AppMain.Cursor = Cursors.Default
            Exit Sub
        End If

        AllData(409, DI) = "TRUE"
        'This line added to set the mode to Automatic.
        AllData(1910, DI) = "Automatic"
        AllData(414, DI) = ""
        'This line added to clear all impeller speeds and other calculated values
        AllData(412, DI) = "TRUE"
        AllData(413, DI) = ""   'Replace Impellers
        AllData(1918, DI) = ""

        ReplaceImpellers(ImpSys, DI, True)
        'Update internal components list according to current model (remove baffle if cylindrical, for example.)
        UpdateInternalComponentsList(DI)

        'Put in bogus speeds so that DriveRPM(DI) has a reasonably high value for
        'correct initial power input calc.
        AllData(402, DI) = "80.0"
        AllData(422, DI) = "80.0"
        CalculateAll(DI)
        If AllDataFunctionCalls.GasDispersion(DI) = True Then
            DesignSparger(DI, 0)
            CalculateAll(DI)
        End If

        ' Six fixed-point passes scale the current speed by target / FlowBlendingSA, so the speed
        ' settles where the two match. Example: 2 rps, target 5, FlowBlendingSA 4 gives 2.5 rps
        ' (150 rpm). The 0.04 floor stops a tiny FlowBlendingSA from blowing the speed up.
        For J = 0 To 5
            Select Case ImpSys
                Case 1 To 3, 6 To 17
                    ' Speed is capped at 29 rps for these systems.
                    AllData(404, DI) = CStr(Math.Min(29, AllDataFunctionCalls.DriveRPS(0, DI) * MscaleRequired / Math.Max(0.04, AllDataFunctionCalls.FlowBlendingSA(DI))))
                    AllData(403, DI) = CStr(60 * ConvertDbl(AllData(404, DI)))
                ' Systems 4 and 5, and any number outside the listed ranges, are capped by the
                ' viscous cutoff threshold instead of 29 rps.
                Case Else
                    'Factor of 100 added 18 Sept 2018 to account for unit differences in the formulas
                    FullCutoffThreshold = 100 * AllDataFunctionCalls.EffectiveViscosity(DI) / (AllDataFunctionCalls.Density(0, DI) * AllDataFunctionCalls.ImpD(0, DI) * AllDataFunctionCalls.ImpD(0, DI))
                    'The impeller speed is limited to the full cutoff threshold.
                    'Min, 0.04 applied to FlowBlendingSA is to prevent sky-high impeller speeds for small
                    'particles like precipitated calcium carbonate (bA less than 1cm2/kg) where the flow number is not used for blending
                    AllData(404, DI) = CStr(Math.Min(FullCutoffThreshold, AllDataFunctionCalls.DriveRPS(0, DI) * MscaleRequired / Math.Max(0.04, AllDataFunctionCalls.FlowBlendingSA(DI))))
                    AllData(403, DI) = CStr(60 * ConvertDbl(AllData(404, DI)))
            End Select

            ' The system 12 drive always runs at 600 rpm (10 rps), whatever the impeller speed;
            ' the other systems copy the impeller speed.
            If ImpSys = 12 Then
                AllData(424, DI) = CStr(CpeDriveRPS)
                AllData(423, DI) = CStr(CpeDriveRPM)
            Else
                AllData(424, DI) = AllData(404, DI)
                AllData(423, DI) = AllData(403, DI)
            End If
            '   design impeller system according to impeller type and required mixing time scale
            CalculateAll(DI)
        Next J
        'If necessary, bring time out of multiphase mixing range down
        If MPhase(DI) < MphaseRequired And MPhase(DI) > 0 And ImpSys <> 4 And ImpSys <> 5 Then
            ' The loop runs only when MPhase is positive and below the target, so the ratio is
            ' finite and above 1. Each step raises the speed by at most 10%. Example: MPhase 2 and
            ' target 3 give 1.5^0.2 ≈ 1.084. After 20 steps it stops even if the target is unmet.
            For K = 1 To 20
                AllData(404, DI) = CStr(Math.Min(29, AllDataFunctionCalls.DriveRPS(0, DI) * Math.Min(1.1, Math.Pow(MphaseRequired / MPhase(DI), 0.2))))
                AllData(403, DI) = CStr(60 * ConvertDbl(AllData(404, DI)))
                If ImpSys = 12 Then
                    AllData(424, DI) = CStr(CpeDriveRPS)
                    AllData(423, DI) = CStr(CpeDriveRPM)
                Else
                    AllData(424, DI) = AllData(404, DI)
                    AllData(423, DI) = AllData(403, DI)
                End If
                '   design impeller system according to impeller type and required mixing time scale
                CalculateAll(DI)
                If MPhase(DI) >= MphaseRequired Then Exit For
            Next K
        End If

        'If necessary, bring cavern up for cutoff-threshold-effected designs
        If IsYieldStress = True AndAlso (ImpSys = 1 Or ImpSys = 2 Or ImpSys = 4 Or ImpSys = 10 Or ImpSys = 17) AndAlso
        (AllDataFunctionCalls.CavernVolumePct(DI) > 0 And AllDataFunctionCalls.CavernVolumePct(DI) < 100) Then
            ' Each pass raises the speed by 20% with no 29 rps cap. Sixteen passes can reach about
            ' 18.5 times the starting speed unless the cavern, rpm or threshold exits stop it
            ' first.
            For J = 0 To 15
                AllData(404, DI) = CStr(1.2 * AllDataFunctionCalls.DriveRPS(0, DI))
                AllData(403, DI) = CStr(60 * ConvertDbl(AllData(404, DI)))
                If ImpSys = 12 Then
                    AllData(424, DI) = CStr(CpeDriveRPS)
                    AllData(423, DI) = CStr(CpeDriveRPM)
                Else
                    AllData(424, DI) = AllData(404, DI)
                    AllData(423, DI) = AllData(403, DI)
                End If
                'Design impeller system according to impeller type and required mixing time scale
                CalculateAll(DI)
                If ImpSys = 4 Then
                    ' This threshold uses a factor of 500, not the 100 used in the speed loop.
                    FullCutoffThreshold = 500.0 * AllDataFunctionCalls.EffectiveViscosity(DI) / (AllDataFunctionCalls.Density(0, DI) * AllDataFunctionCalls.ImpD(0, DI) * AllDataFunctionCalls.ImpD(0, DI))
                    If AllDataFunctionCalls.DriveRPS(0, DI) >= FullCutoffThreshold Then Exit For
                End If
                ' The search stops once the cavern nearly fills the vessel or the speed passes 650
                ' rpm.
                If AllDataFunctionCalls.CavernVolumePct(DI) > 99 Or (AllDataFunctionCalls.DriveRPM(0, DI)) > 650 Then Exit For
            Next
        End If

        'Change spd to "nominal" standard speed
        If MetricUnits = True And AppMain.TsSpeedDLinRPM.Checked = False Then    'SI or Metric
            AllData(404, DI) = CStr(FirstStandardRPS(AllDataFunctionCalls.DriveRPS(0, DI)))
            AllData(403, DI) = CStr(60 * ConvertDbl(AllData(404, DI)))
        Else    'English
            AllData(403, DI) = CStr(FirstStandardRPM(AllDataFunctionCalls.DriveRPM(0, DI)))
            AllData(404, DI) = CStr(ConvertDbl(AllData(403, DI)) / 60)
        End If

        If ImpSys = 12 Then
            AllData(424, DI) = CStr(CpeDriveRPS)
            AllData(423, DI) = CStr(CpeDriveRPM)
        Else
            AllData(424, DI) = AllData(404, DI)
            AllData(423, DI) = AllData(403, DI)
        End If
        'Needed to put Baffle Type Best into the UpdateInternal components list during full design that replaces impellers to set baffle height right
        UpdateInternalComponentsList(DI)
        CalculateAll(DI)

        ' The standard-motor speed and diameter adjustments only run when gassed power per volume
        ' exceeds 5.
        If AllDataFunctionCalls.PowerPVgassed(DI) > 5.0 Then DataRowUnchanged = True
        If MetricUnits = True Then
            ' The motor is sized for 80% load, with power limited to 5 per unit of operating
            ' volume. Example: PowerTotal 12 and volume 2 give min(12, 10) / 0.8 = 12.5, which is
            ' then raised to a standard kW. 1.34102209 converts kW to hp.
            AllData(400, DI) = CStr(FirstStandardKW(CDbl(Math.Min(AllDataFunctionCalls.PowerTotal(DI), AllDataFunctionCalls.VolumeOperating(DI) * 5) / 0.8)))
            AllData(401, DI) = CStr(ConvertDbl(AllData(400, DI)) * 1.34102209)
        Else
            AllData(401, DI) = CStr(FirstStandardHP(CDbl(1.34102209 * Math.Min(AllDataFunctionCalls.PowerTotal(DI), AllDataFunctionCalls.VolumeOperating(DI) * 5) / 0.8)))
            AllData(400, DI) = CStr(ConvertDbl(AllData(401, DI)) / 1.34102209)
        End If

        'This sets the CPE drive KW to be 125% of drive power use
        If ImpSys = 12 Then
            If MetricUnits = True Then
                ' The result is rounded to a whole kW. Example: 7.0 kW use gives 8.75 + 0.5 =
                ' 9.25, so 9 kW. The hp value is kept to two decimals.
                AllData(420, DI) = CStr(CInt(1.25 * AllDataFunctionCalls.DrivePowerUseKwAD(1, DI) + 0.5))         'kw
                AllData(421, DI) = CStr(ConvertDbl(Format(CDbl(ConvertDbl(AllData(420, DI)) * 1.34102209), "0.##")))    'hp
            Else
                AllData(421, DI) = CStr(CInt((1.25 * AllDataFunctionCalls.DrivePowerUseKwAD(1, DI) * 1.34102209) + 0.5))        'hp
                AllData(420, DI) = CStr(ConvertDbl(Format(CDbl(ConvertDbl(AllData(421, DI)) / 1.34102209), "0.##")))    'kw
            End If
        Else
            ' Other systems use the motor size chosen above for the drive.
            AllData(420, DI) = AllData(400, DI)
            AllData(421, DI) = AllData(401, DI)
        End If

        ' These run before the final recalculation, so the list view shows the adjusted speed and
        ' diameter.
        If DataRowUnchanged = True Then
            StandardSpeedToLoadMotorAllDrives(DI)    'Set impeller speed to load standard motor, if not already
            DiameterToLoadMotorAllDrives(DI)    'Set impeller Diameter to load standard motor, if not already
        End If
        If CalcLVupdateRequired = True Then
            CalculateAndLVupdate(DI)
        Else
            CalculateAll(DI)
        End If

        AppMainWF.ResumeLayout(True)
        AppMain.Cursor = Cursors.Default
    End Sub
    Public Sub DesignAgitator()
        Dim impellerSystemChoice As String
        Dim impellerSystem As Integer = 2
        Dim locMscaleInputText As String
        Dim locMscaleInput As Double = 0.0
        Dim locCalcMphaseRequired As Double = 0.0

        ' A new design is inserted only while DsgnLast is below 134 and no CSV file is being
        ' processed.
        If DsgnLast < 134 And ProcessingCSVfile = False Then LVinsertDesign(DsgnActive)

        impellerSystemChoice = PanelQuickAgitatorDesign.CbImpellerType.Text
        Select Case impellerSystemChoice
            Case "Pitched Blade System", "All PBT System", "Pitched Blade"
                impellerSystem = 1
            Case "Hydrofoil System", "Hydrofoil"
                impellerSystem = 2
            Case "Gas Dispersion System", "Gas Dispersion"
                impellerSystem = 3
                'add multiphase automatically for designs with significant GD requirements Jan-Feb 2019.
                If GasDispersion(DsgnActive) = True And GasFlowKgs(DsgnActive) > 0 Then locCalcMphaseRequired = 3.0
            Case "Helical Ribbon", "Helical Ribbon Impeller"
                impellerSystem = 4
            Case "Anchor", "Anchor Impeller"
                impellerSystem = 5
            Case "Solids Drawdown System", "Solids Drawdown", "Material Drawdown", "Material Drawdown System", "Materials Drawdown", "Materials Drawdown System"
                impellerSystem = 6
                'add multiphase automatically for designs with significant Drawdown requirements Jan-Feb 2019.
                If SolidSuspension(DsgnActive) = True _
                        And SolidsX(DsgnActive) > 0 _
                        And SolidDensity(DsgnActive) < Density(0, DsgnActive) Then locCalcMphaseRequired = 3.0
            Case "Surface Vortex System", "Vortex"
                impellerSystem = 7
            Case "Three Phase System", "Three Phase"
                impellerSystem = 9
                'add multiphase automatically for designs with heavy solids suspension or GD requirements Jan-Feb 2019.
                If GasDispersion(DsgnActive) = True And GasFlowKgs(DsgnActive) > 0 Then locCalcMphaseRequired = 3.0
                If SolidSuspension(DsgnActive) = True _
                        And SolidsX(DsgnActive) > 0 _
                        And SolidDensity(DsgnActive) > Density(0, DsgnActive) Then locCalcMphaseRequired = 3.0
            Case "Glass Lined System", "Glass Lined"
                impellerSystem = 10
            Case "Floating Solids Dispersion", "Floating Solids", "Floating Solids System"
                impellerSystem = 11
            Case "Liquid Dispersion", "Rotor-Stator", "Dispersion / Rotor-Stator System"
                impellerSystem = 12
            Case "Unbaffled Hydrofoil", "Unbaffled Hydrofoil System"
                impellerSystem = 13
            Case "Wide-Blade Hydrofoil", "Wide Blade Hydrofoil", "Wide-Blade Hydrofoil System", "Wide Blade Hydrofoil System"
                impellerSystem = 14
            Case "Magnetic Impellers", "Magnetic Impeller System"
                impellerSystem = 15
            Case "Side Entering", "Side Entering System"
                impellerSystem = 16
            Case "Counterflow Impeller System"
                impellerSystem = 17
            ' Any unlisted text maps to system 8, so the starting value of 2 is replaced.
            Case Else
                'add multiphase automatically for designs with heavy solids suspension requirements Jan-Feb 2019.
                If SolidSuspension(DsgnActive) = True _
                        And SolidsX(DsgnActive) > 0 _
                        And SolidDensity(DsgnActive) > Density(0, DsgnActive) Then locCalcMphaseRequired = 3.0
                impellerSystem = 8
        End Select

        ' Non-cylindrical vessels never get a multiphase target, whatever the system.
        If VesselStyle(DsgnActive) <> "Cylindrical" Then locCalcMphaseRequired = 0.0

        locMscaleInputText = PanelQuickAgitatorDesign.CbMscaleInput.Text
        Select Case locMscaleInputText
            Case "1 (Slow)"
                locMscaleInput = 1.0
            Case "2 (Mild)"
                locMscaleInput = 2.0
            Case "3 (Moderate)"
                locMscaleInput = 3.0
            Case "4 (Intermediate)"
                locMscaleInput = 4.0
            Case "5 (Medium)"
                locMscaleInput = 5.0
            Case "6 (Medium-Strong)"
                locMscaleInput = 6.0
            Case "7 (Strong)"
                locMscaleInput = 7.0
            Case "8 (Very Strong)"
                locMscaleInput = 8.0
            Case "9 (Powerful)"
                locMscaleInput = 9.0
            Case "10 (Very Powerful)"
                locMscaleInput = 10.0
            Case Else
                locMscaleInput = ConvertDbl(locMscaleInputText)
        End Select

        ' Out-of-range values are clamped to 1–10, and the box text is rewritten so it shows the
        ' value actually used.
        If locMscaleInput < 1 Then
            locMscaleInput = 1
            PanelQuickAgitatorDesign.CbMscaleInput.Text = "1 (Slow)"
        End If
        If locMscaleInput > 10 Then
            locMscaleInput = 10
            PanelQuickAgitatorDesign.CbMscaleInput.Text = "10 (Very Powerful)"
        End If

        DesignNewImpellerSystem(impellerSystem, DsgnActive, locMscaleInput, locCalcMphaseRequired, True)
        PanelQuickAgitatorDesign.Close()
    End Sub
End Module
