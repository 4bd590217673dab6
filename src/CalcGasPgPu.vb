Imports System.Math

Module CalcGasPgPu
    Function PgPuImpCalculated(ImpSetNr As Integer, DI As Integer, Fr As Double, Flg As Double, DirectGassed As Boolean) As Double
        PgPuImpCalculated = 1.0
        ' A non-positive Fr or Flg returns 1, meaning no power drop. Each curve function repeats
        ' this guard, so calling one directly behaves the same.
        If Fr <= 0.00000000000000000001 Or Flg <= 0.00000000000000000001 Then Exit Function
        PgPuImpCalculated = 1.0
        ' UCase makes the match case-insensitive. Curve names not listed here fall to the Rushton
        ' curve.
        Select Case UCase(ArrayImpInfoCalls.ImpPgPuCurve(ImpSetNr, DI))
            Case "HEF", "HYD"
                ' The Case thresholds are strict. A ratio of exactly 0.47 takes the W curve, and
                ' anything at or below 0.21 takes the N curve.
                Select Case AllDataFunctionCalls.ImpWD(ImpSetNr, DI)
                    Case > 0.47
                        PgPuImpCalculated = PgPuHF_XW(ImpSetNr, DI, Fr, Flg, DirectGassed)
                    Case > 0.32
                        PgPuImpCalculated = PgPuHF_W(ImpSetNr, DI, Fr, Flg, DirectGassed)
                    Case > 0.21
                        PgPuImpCalculated = PgPuHF_M(ImpSetNr, DI, Fr, Flg, DirectGassed)
                    Case Else
                        PgPuImpCalculated = PgPuHF_N(ImpSetNr, DI, Fr, Flg, DirectGassed)
                End Select
            Case "HF-N", "HFN", "A310", "HE-3", "HE3", "AXIAL"
                PgPuImpCalculated = PgPuHF_N(ImpSetNr, DI, Fr, Flg, DirectGassed)
            Case "HF-M", "HFM", "HFGL"
                PgPuImpCalculated = PgPuHF_M(ImpSetNr, DI, Fr, Flg, DirectGassed)
            Case "HF-W", "HFW", "A315", "A345", "A315/A345"
                PgPuImpCalculated = PgPuHF_W(ImpSetNr, DI, Fr, Flg, DirectGassed)
            Case "HF-XW", "HFXW", "MF", "MFW", "MFY", "HF-MXT", "HF-MXY", "HF-MXW"
                PgPuImpCalculated = PgPuHF_XW(ImpSetNr, DI, Fr, Flg, DirectGassed)
            Case "PBT"
                PgPuImpCalculated = PgPuPBT(ImpSetNr, DI, Fr, Flg, DirectGassed)
            Case "VBT", "SBT"
                PgPuImpCalculated = PgPuVBT(ImpSetNr, DI, Fr, Flg, DirectGassed)
            Case "RDT", "RUSHTON", "RADIAL"
                PgPuImpCalculated = PgPuRushton(ImpSetNr, DI, Fr, Flg, DirectGassed)
            Case "VAN'T RIET", "RIET", "VRDT"
                PgPuImpCalculated = PgPuVantRiet(ImpSetNr, DI, Fr, Flg, DirectGassed)
            Case "SMITH", "SDT", "CD-6", "R130"
                PgPuImpCalculated = PgPuSmith(ImpSetNr, DI, Fr, Flg, DirectGassed)
            Case "MIDDLETON", "MDT", "R135", "PHJ", "PHJSTD", "SRFB"
                PgPuImpCalculated = PgPuMiddleton(ImpSetNr, DI, Fr, Flg, DirectGassed)
            Case "BAKKER", "BDT", "BT-6"
                PgPuImpCalculated = PgPuBakker(ImpSetNr, DI, Fr, Flg, DirectGassed)
            Case Else
                PgPuImpCalculated = PgPuRushton(ImpSetNr, DI, Fr, Flg, DirectGassed)
        End Select
    End Function

    Function PgPuPBT(ImpSetNr As Integer, DI As Integer, Fr As Double, Flg As Double, DirectGassed As Boolean) As Double
        '********************************************
        '* DESCRIPTION:     Calculates PgPu > 20x100 impeller sets up or down pumping
        '* INPUTS:          ImpSetNr As Integer
        '*                  DI As Integer
        '*                  Fr As Double
        '*                  Flg As Double
        '*                  DirectGAssed As Boolean
        '* RETURNS:         Double
        '* CALLS:           Functions:  PgPuPBT6Down
        '*                              PgPuPBT6UP
        '*                              AllDataFunctionCalls.ImpPumpDir(ImpSetNr, DI)
        '*                  Modules:    
        '* CALLED BY:       Functions:     Modules:
        '* TEST PROGRAM:    Frmrushton  14-7-04
        '*                  HISTORY
        '* DATE     DESCRIPTION
        '* 4/16/07  CALCULATES DOWNPUMPING AND UP PUMPING HF 20X100 IMPELLER SETS
        '*          REFERENCE:  PGPU COMPUTER SPREAD SHEET
        '********************************************
        Dim Temp As Double
        PgPuPBT = 1.0
        If Fr <= 0.00000000000000000001 Or Flg <= 0.00000000000000000001 Then Exit Function
        ' Only the exact value "Up" selects the up curve; any other value, including blank, takes
        ' the down curve.
        If AllDataFunctionCalls.ImpPumpDir(ImpSetNr, DI) = "Up" Then
            Temp = PgPuPBT6UP(ImpSetNr, DI, Fr, Flg)
        Else
            Temp = PgPuPBT6Down(ImpSetNr, DI, Fr, Flg)
        End If
        ' The 0.9 * T + 0.1 blend pulls the value toward 1 when gas is not fed directly. For
        ' example, 0.6 becomes 0.64, and 1 stays 1.
        If DirectGassed = False Then Temp = 0.9 * Temp + 0.1
        PgPuPBT = Temp

    End Function
    ''' <summary>
    ''' VBT uses the Rushton curve unchanged, including its 0.3 floor.
    ''' </summary>
    Function PgPuVBT(ImpSetNr As Integer, DI As Integer, Fr As Double, Flg As Double, DirectGassed As Boolean) As Double
        '********************************************
        '* DESCRIPTION:     Calculates PgPu > 21x100 impeller sets
        '* INPUTS:          ImpSetNr As Integer
        '*                  DI As Integer
        '*                  Fr As Double
        '*                  Flg As Double
        '*                  DirectGAssed As Boolean
        '* RETURNS:         Double
        '* CALLS:           Functions:     PgPuRushton
        '*                  Modules:    
        '* CALLED BY:       Functions:     Modules:
        '* TEST PROGRAM:    Frmrushton  14-7-04
        '*                  HISTORY
        '* DATE      DESCRIPTION
        '* 4/16/07   CALCULATES DOWNPUMPING AND UP PUMPING HF 21X100 IMPELLER SETS
        '*           REFERENCE:  PGPU COMPUTER SPREAD SHEET
        '********************************************
        Return PgPuRushton(ImpSetNr, DI, Fr, Flg, DirectGassed)
    End Function
    ''' <summary>
    ''' HF-N uses the PBT curves unchanged.
    ''' </summary>
    Function PgPuHF_N(ImpSetNr As Integer, DI As Integer, Fr As Double, Flg As Double, DirectGassed As Boolean) As Double
        '********************************************
        '* DESCRIPTION:     Calculates PgPu HF > 30x90 impeller sets
        '* INPUTS:          ImpSetNr As Integer
        '*                  DI As Integer
        '*                  Fr As Double
        '*                  Flg As Double
        '*                  DirectGAssed As Boolean
        '* RETURNS:         Double
        '* CALLS:           Functions:     PgPUPBT
        '*                  Modules:    
        '* CALLED BY:       Functions:     Modules:
        '* TEST PROGRAM:    Frmrushton  23-7-11
        '*                  HISTORY
        '* DATE      DESCRIPTION
        '* 7/23/11   CALCULATES DOWNPUMPING AND UP PUMPING HF 30X90 IMPELLER SETS
        '*           REFERENCE:  PGPU COMPUTER SPREAD SHEET
        '********************************************
        Return PgPuPBT(ImpSetNr, DI, Fr, Flg, DirectGassed)
    End Function
    Function PgPuHF_M(ImpSetNr As Integer, DI As Integer, Fr As Double, Flg As Double, DirectGassed As Boolean) As Double
        '********************************************
        '* DESCRIPTION:     Calculates PgPu HF > 30x50 impeller sets
        '* INPUTS:          ImpSetNr As Integer
        '*                  DI As Integer
        '*                  Fr As Double
        '*                  Flg As Double
        '*                  DirectGAssed As Boolean
        '* RETURNS:         Double
        '* CALLS:           Functions:     PgPuHF_N
        '*                                 PgPuHF_W
        '*                  Modules:    
        '* CALLED BY:       Functions:     Modules:
        '* TEST PROGRAM:    Frmrushton  23-7-11
        '*                  HISTORY
        '* DATE      DESCRIPTION
        '* 7/23/11   CALCULATES DOWNPUMPING AND UP PUMPING HF 30X50 IMPELLER SETS
        '*           AVERAGE OF THE HF-N AND HF-W CURVES
        '********************************************
        Dim Temp As Double
        PgPuHF_M = 1.0
        If Fr <= 0.00000000000000000001 Or Flg <= 0.00000000000000000001 Then Exit Function
        ' Both halves are already blended for indirect gassing. Since the blend is linear, this
        ' equals blending the average of the direct values.
        Temp = (PgPuHF_N(ImpSetNr, DI, Fr, Flg, DirectGassed) + PgPuHF_W(ImpSetNr, DI, Fr, Flg, DirectGassed)) / 2
        PgPuHF_M = Temp
    End Function

    Function PgPuHF_W(ImpSetNr As Integer, DI As Integer, Fr As Double, Flg As Double, DirectGassed As Boolean) As Double
        '********************************************
        '* DESCRIPTION:     Calculates PgPu HF > 30x65 impeller sets
        '* INPUTS:          ImpSetNr As Integer
        '*                  DI As Integer
        '*                  Fr As Double
        '*                  Flg As Double
        '*                  DirectGAssed As Boolean
        '* RETURNS:         Double
        '* CALLS:           Functions:     PgPuA315Down
        '*                                 PgPuPBT6UP
        '*                                 AllDataFunctionCalls.ImpPumpDir(ImpSetNr, DI)
        '*                  Modules:    
        '* CALLED BY:       Functions:     Modules:
        '* TEST PROGRAM:    Frmrushton  23-7-11
        '*                  HISTORY
        '* DATE      DESCRIPTION
        '* 7/23/11   CALCULATES DOWNPUMPING AND UP PUMPING HF 30X65 IMPELLER SETS
        '*           REFERENCE:  PGPU COMPUTER SPREAD SHEET
        '* AUG.2017  UP PUMPING: OBTAIN LOSS FACTOR FROM PGPU OF THE PBT->
        '*           APPLY A 70% REDUCTION TO THIS LOSS FACTOR -> OBTAIN PGPU UP PUMP BY SUBTRACTING 70% PGPU LOSS->
        '********************************************
        Dim Temp As Double
        PgPuHF_W = 1.0
        If Fr <= 0.00000000000000000001 Or Flg <= 0.00000000000000000001 Then Exit Function
        If AllDataFunctionCalls.ImpPumpDir(ImpSetNr, DI) = "Up" Then
            Temp = PgPuPBT6UP(ImpSetNr, DI, Fr, Flg)
            ' Only 30% of the PBT up-pumping loss is kept. For example, a PBT value of 0.7 is a
            ' loss of 0.3, 0.09 of that is kept, and the result is 0.91.
            Temp = 1 - Temp
            Temp = 0.3 * Temp
            Temp = 1 - Temp
        Else
            Temp = PgPuA315Down(ImpSetNr, DI, Fr, Flg)
        End If
        If DirectGassed = False Then Temp = 0.9 * Temp + 0.1
        PgPuHF_W = Temp
    End Function
    Function PgPuHF_XW(ImpSetNr As Integer, DI As Integer, Fr As Double, Flg As Double, DirectGassed As Boolean) As Double
        '********************************************
        '* DESCRIPTION:     Calculates PgPu HF > 30x75 impeller sets
        '* INPUTS:          ImpSetNr As Integer
        '*                  DI As Integer
        '*                  Fr As Double
        '*                  Flg As Double
        '*                  DirectGAssed As Boolean
        '* RETURNS:         Double
        '* CALLS:           Functions:     PgPuHF_W
        '*                  Modules:    
        '* CALLED BY:       Functions:     Modules:
        '* TEST PROGRAM:    Frmrushton  23-7-11
        '*                  HISTORY
        '* DATE      DESCRIPTION
        '* 7/23/11   CALCULATES DOWNPUMPING AND UP PUMPING HF 30X75 IMPELLER SETS
        '*           REFERENCE:  PGPU COMPUTER SPREAD SHEET
        '********************************************
        PgPuHF_XW = 1.0
        If Fr <= 0.00000000000000000001 Or Flg <= 0.00000000000000000001 Then Exit Function
        ' HF-XW uses the HF-W curve unchanged, including its up and down split.
        PgPuHF_XW = PgPuHF_W(ImpSetNr, DI, Fr, Flg, DirectGassed)

    End Function
    ''' <summary>
    ''' This form is shared with the Middleton, Rushton, Smith and Van 't Riet curves: 1 - (B - A *
    ''' ImpVisc) * Fr ^ D * tanh(C * Flg). Only the constants and the floor differ.
    ''' </summary>
    Function PgPuBakker(ImpSetNr As Integer, DI As Integer, Fr As Double, Flg As Double, DirectGassed As Boolean) As Double
        '********************************************
        '* DESCRIPTION:     Calculates PgPu sanitary rushtons like the bakker
        '******************************************
        Dim A As Double
        Dim B As Double
        Dim C As Double
        Dim D As Double
        Dim Result As Double
        PgPuBakker = 1.0
        If Fr <= 0.00000000000000000001 Or Flg <= 0.00000000000000000001 Then Exit Function
        A = 0.12 : B = 0.2 : C = 6.0 : D = 0.5
        'Graf van bakker. Result is apparantly the gasfraction in the tank relative to openburner (?)
        'So when calculating the numberator in Pg/Pu we divide by 1 and not 0.9 when gassed not directly
        '*********************
        Result = Math.Max(0.75, 1 - (B - A * CalcAll.ImpVisc(ImpSetNr, DI)) * Fr ^ (D) * System.Math.Tanh(C * Flg))
        ' In a single-line If, all three statements after Then are conditional, so a block rewrite
        ' must keep them all inside the If. Below Fr 0.045 the loss shrinks linearly to zero at Fr
        ' 0. For example, 0.8 at Fr 0.0225 becomes 1 - 0.2 * 0.5 = 0.9.
        If Fr < 0.045 Then Result = 1 - Result : Result = Result * Fr / 0.045 : Result = 1 - Result
        If DirectGassed = False Then Result = 0.9 * Result + 0.1 'Direct gassing parameter to round of the graph in diagram format when relating to transition Flow
        ' This cap comes after the blend. If A * ImpVisc exceeds B, the loss term becomes a gain,
        ' and this line reports it as 1.
        Result = Math.Min(Result, 1)
        Return Result
    End Function

    Function PgPuMiddleton(ImpSetNr As Integer, DI As Integer, Fr As Double, Flg As Double, DirectGassed As Boolean) As Double
        '********************************************
        '* DESCRIPTION:     Calculates PgPu J3 impeller curve used by middleton for impeller sets with > 40 TP/TD
        '* INPUTS:          ImpSetNr As Integer
        '*                  DI As Integer
        '*                  Fr As Double
        '*                  Flg As Double
        '*                  DirectGAssed As Boolean
        '* RETURNS:         Double
        '* CALLS:           Modules:    CalcAll
        '* CALLED BY:       Functions:   PgPuImpCalculated
        '*                  Modules:    
        '* TEST PROGRAM:    Frmrushton  6-10-2019
        '********************************************
        Dim A As Double
        Dim B As Double
        Dim C As Double
        Dim D As Double
        Dim Result As Double
        PgPuMiddleton = 1.0
        If Fr <= 0.00000000000000000001 Or Flg <= 0.00000000000000000001 Then Exit Function
        A = 0.07 : B = 0.32 : C = 9 : D = 0.4
        'from general description of middleton
        '*********************
        Result = Math.Max(0.68, 1 - (B - A * CalcAll.ImpVisc(ImpSetNr, DI)) * Fr ^ (D) * System.Math.Tanh(C * Flg))
        If Fr < 0.045 Then Result = 1 - Result : Result = Result * Fr / 0.045 : Result = 1 - Result
        If DirectGassed = False Then Result = 0.9 * Result + 0.1
        Result = Math.Min(Result, 1)
        Return Result
    End Function


    Function PgPuRushton(ImpSetNr As Integer, DI As Integer, Fr As Double, Flg As Double, DirectGassed As Boolean) As Double
        '********************************************
        '* DESCRIPTION:     Calculates PgPu Rushton impeller curve first developped by A.Bates for 2 placements on impeller
        '* INPUTS:          ImpSetNr As Integer
        '*                  DI As Integer
        '*                  Fr As Double
        '*                  Flg As Double
        '*                  DirectGAssed As Boolean
        '* RETURNS:         Double
        '* CALLS:           Modules:    CalcAll
        '* CALLED BY:       Functions:   PgPuImpCalculated
        '*                  Modules:    
        '* TEST PROGRAM:    Frmrushton  14-7-04
        '*                  HISTORY
        '* DATE     DESCRIPTION
        '* 1986     A.Bates: Determine pumping efficiency relations rushtons for single turbines
        '* 1.12.14  preempt numerical instabilites due to inappropriate data entry
        '*          validate flg, fr > 1e-10
        '*          test max result = 1
        '********************************************

        Dim A As Double
        Dim B As Double
        Dim C As Double
        Dim D As Double
        Dim Result As Double
        PgPuRushton = 1.0
        If Fr <= 0.00000000000000000001 Or Flg <= 0.00000000000000000001 Then Exit Function
        'Graf van bates
        '*********************
        A = 0.72 : B = 0.72 : C = 24 : D = 0.25
        ' Worked example with the viscosity term at 0, Fr 0.1 and Flg 0.05. The loss is 0.72 *
        ' 0.562 * tanh(1.2) = 0.72 * 0.562 * 0.834 = 0.338, so the result is 0.662. Not directly
        ' gassed, it becomes 0.9 * 0.662 + 0.1 = 0.696.
        Result = Math.Max(0.3, 1 - (B - A * CalcAll.ImpVisc(ImpSetNr, DI)) * Fr ^ (D) * System.Math.Tanh(C * Flg))

        If Fr < 0.045 Then Result = 1 - Result : Result = Result * Fr / 0.045 : Result = 1 - Result
        'veranderd 9-01-06 elke pompsnelheid kleiner dan vcrit heeft dezelfde energiekwantiteit , de fractie vcrit/v wordt verhoogt tot Vcrit of meer
        If DirectGassed = False Then Result = 0.9 * Result + 0.1
        ' The 0.3 floor is applied before the low-Fr scaling and the blend. Both of these only
        ' move the value toward 1, so the returned value never drops below 0.3.
        Result = Math.Min(Result, 1)
        Return Result
    End Function
    Function PgPuSmith(ImpSetNr As Integer, DI As Integer, Fr As Double, Flg As Double, DirectGassed As Boolean) As Double
        '********************************************
        '* DESCRIPTION:     Calculates PgPu Rushton impeller curve first used by smith for impellers with < 40 TP/TD
        '* INPUTS:          ImpSetNr As Integer
        '*                  DI As Integer
        '*                  Fr As Double
        '*                  Flg As Double
        '*                  DirectGAssed As Boolean
        '* RETURNS:         Double
        '* CALLS:           Modules:    CalcAll
        '* CALLED BY:       Functions:   PgPuImpCalculated
        '*                  Modules:    
        '* TEST PROGRAM:    Frmrushton  14-7-04
        '*                  HISTORY
        '* DATE      DESCRIPTION
        '* 21.5.2010 Determine pumping efficiency relations rushtons for turbines with TP/TD between 40-30%
        '* 1.12.14   preempt numerical instabilites due to inappropriate data entry
        '*           validate flg, fr > 1e-10
        '*           test max result = 1
        '********************************************
        Dim A As Double
        Dim B As Double
        Dim C As Double
        Dim D As Double
        Dim Result As Double
        PgPuSmith = 1.0
        If Fr <= 0.00000000000000000001 Or Flg <= 0.00000000000000000001 Then Exit Function
        A = 0.12 : B = 0.44 : C = 12 : D = 0.37
        '*********************
        Result = Math.Max(0.55, 1 - (B - A * CalcAll.ImpVisc(ImpSetNr, DI)) * Fr ^ (D) * System.Math.Tanh(C * Flg))
        If Fr < 0.045 Then Result = 1 - Result : Result = Result * Fr / 0.045 : Result = 1 - Result
        'veranderd 9-01-06 elke pompsnelheid kleiner dan vcrit heeft dezelfde energiekwantiteit , de fractie vcrit/v wordt verhoogt tot Vcrit of meer
        If DirectGassed = False Then Result = 0.9 * Result + 0.1
        Result = Math.Min(Result, 1)
        Return Result
    End Function
    Function PgPuVantRiet(ImpSetNr As Integer, DI As Integer, Fr As Double, Flg As Double, DirectGassed As Boolean) As Double
        '********************************************
        '* DESCRIPTION:     Calculates PgPu Rushton impeller curve in vant riet varyformaat
        '* INPUTS:          ImpSetNr As Integer
        '*                  DI As Integer
        '*                  Fr As Double
        '*                  Flg As Double
        '*                  DirectGAssed As Boolean
        '* RETURNS:         Double
        '* CALLS:           Modules:    CalcAll
        '* CALLED BY:       Functions:   PgPuImpCalculated
        '*                  Modules:    
        '* TEST PROGRAM:    Frmrushton  14-7-04
        '********************************************

        Dim A As Double
        Dim B As Double
        Dim C As Double
        Dim D As Double
        Dim Result As Double
        PgPuVantRiet = 1.0
        If Fr <= 0.00000000000000000001 Or Flg <= 0.00000000000000000001 Then Exit Function
        A = 0.42 : B = 0.58 : C = 18 : D = 0.31
        '*********************
        Result = Math.Max(0.4, 1 - (B - A * CalcAll.ImpVisc(ImpSetNr, DI)) * Fr ^ (D) * System.Math.Tanh(C * Flg))
        If Fr < 0.045 Then Result = 1 - Result : Result = Result * Fr / 0.045 : Result = 1 - Result
        If DirectGassed = False Then Result = 0.9 * Result + 0.1
        Result = Math.Min(Result, 1)
        Return Result
    End Function
    Function PgPuHE3Down(ImpSetNr As Integer, DI As Integer, Fr As Double, Flg As Double) As Double
        ' This undoes the 0.9x + 0.1 blend, so the indirect-gassed fit is returned on the direct
        ' scale; for example, 0.64 gives 0.6. Because the input lies in 0.3 to 1.25, the output
        ' lies between about 0.22 and 1.28.
        Return (PgPuHE3DownIndirectGassed(ImpSetNr, DI, Fr, Flg) - 0.1) / 0.9 'NOt Direct gassed
    End Function
    Function PgPuHE3DownIndirectGassed(ImpSetNr As Integer, DI As Integer, Fr As Double, Flg As Double) As Double
        '********************************************
        '* DESCRIPTION:     Calculates PgPu of hydrofoil impellers:
        '*                  1) d3/D<40%       USING:Rushton 30-40-C
        '*                  2)40<d3/D<55%     USING:Rushton 23-47
        '*                  3)d3/D>55%        USING:rushton 25-65
        '*                  NOTE FOR A VALID CALCULATION SHAFT SPEED (Exhibiting the Froude transition point) MUST HAVE BEEN CALCULATED
        '*                  VESSEL PRESSURE DROP MUST BE CALCULATED
        '*                  IMPELLER HEIGHT + POSITION MUST BE ENTERED
        '*                  SUCCESFULLY CALCULATED FOR 12.5 GALLONS EXPERIMENTS.
        '* INPUTS:          ImpSetNr As Integer
        '*                  DI As Integer
        '*                  Fr As Double
        '*                  Flg As Double
        '* RETURNS:         Double
        '* CALLS:           Functions:     CalcVolumesLevels.VesselEffectiveDiameter(DI)
        '*                                 AllDataFunctionCalls.ImpD(ImpSetNr, DI)
        '*                  Modules:    
        '* CALLED BY:       Functions:     PgPuHE3Down
        '*                  Modules:    
        '* TEST PROGRAM:    Frmrushton  14-7-04
        '*                  HISTORY
        '* DATE       DESCRIPTION
        '* 1.12.14    preempt numerical instabilites due to inappropriate data entry
        '*            Fr > 1e-10
        '*            validate flg >  1e-10
        '*            test max result = 1.25
        '* 18 10 2017 contraint VD/T to maximum 0.65 bij 2% vol liquid a la BENDERSKY
        '********************************************

        Dim A As Double
        Dim B As Double
        Dim C As Double
        Dim Result As Double
        Dim VDT As Double
        PgPuHE3DownIndirectGassed = 1.0
        If Fr <= 0.00000000000000000001 Or Flg <= 0.00000000000000000001 Then Exit Function
        ' Fr and Flg are ByVal, so these clamps affect only this call. The upper limits of 2 and
        ' 0.35 bound the range over which the fit is evaluated.
        Fr = Math.Min(2, Math.Max(0.00000000000000000001, Fr)) 'prevent numerical instabilities on very low Fr
        Flg = Math.Min(0.35, Math.Max(0.00000000000000000001, Flg)) 'prevent numerical instabilities on very low flg

        VDT = AllDataFunctionCalls.ImpD(ImpSetNr, DI) / CalcVolumesLevels.VesselEffectiveDiameter(DI)
        ' With VDT above about 0.58, C turns negative. At low Fr the exponent on Flg is then
        ' negative, and the loss grows as Flg falls; the 0.3 floor at the return bounds it.
        VDT = Math.Max(0.4, Math.Min(0.65, VDT)) 'NEW LIMIT D 18-10-2017

        A = 5.3 * Math.Exp(-5.4 * VDT)
        B = 0.47 * VDT ^ 1.3
        C = 0.64 - 1.1 * VDT

        ' Worked example with VDT 0.5, Fr 0.5 and Flg 0.05. This gives A 0.356, B 0.191 and
        ' exponent 0.11. Then (0.356 + 0.096) * 0.05 ^ 0.11 = 0.452 * 0.719 = 0.325, so the result
        ' is 0.675.
        Result = 1 - (A + B * Fr) * Flg ^ (C + 0.04 * Fr)
        Return Min(1.25, Max(Result, 0.3))

    End Function
    Function PgPuA315Down(ImpSetNr As Integer, DI As Integer, Fr As Double, Flg As Double) As Double
        '********************************************
        '* DESCRIPTION:     Calculates PgPu with the a315/a345 down pumping curve
        '* INPUTS:          ImpSetNr As Integer
        '*                  DI As Integer
        '*                  Fr As Double
        '*                  Flg As Double
        '* RETURNS:         Double
        '* CALLS:           Modules:       AppMainCODE
        '* CALLED BY:       Functions:     PgPuHF_W
        '*                  Modules:    
        '* TEST PROGRAM:    Frmrushton  14-7-04
        '*                  HISTORY
        '* DATE       DESCRIPTION
        '* 4/16/07    CALCULATES DOWNPUMPING PGPU FOR A 315/A345
        '*            REFERENCE: PGPU COMPUTER SPREAD SHEET
        '* 1.12.14    preempt numerical instabilites due to inappropriate data entry
        '*            validate flg, Fr > 1e-10
        '*            test max result = 1.25
        '* 18 10 2017 contraint VD/T to minimum 0.4 bij 2% vol liquid a la BENDERSKY for a315-a345
        '********************************************
        Dim FrB As Double
        Dim FrCon(3) As Double
        Dim A As Double
        Dim B As Double
        Dim C As Double
        Dim D As Double

        PgPuA315Down = 1.0
        If Fr <= 0.00000000000000000001 Or Flg <= 0.00000000000000000001 Then Exit Function
        'instellingen voor couple 20,003
        A = 0.825 : B = 0.175 : C = 55 : D = 0.7227
        ' At Flg 0 each cosine branch gives A + B = 1, so every curve in this function starts at
        ' Pg/Pu 1 when there is no gas.
        If Flg < 0.055 Then FrB = A + B * Cos(C * Flg) Else FrB = D - 1.3 * Flg
        'instellingen voor couple20,007
        A = 0.92 : B = 0.08 : C = 60 : D = 0.9004
        ' D makes the straight line meet the cosine at Flg 0.049, where both give 0.842.
        If Flg < 0.049 Then FrCon(2) = A + B * Cos(C * Flg) Else FrCon(2) = D - 1.2 * Flg

        'instellingen voor couple 1300,0
        A = 1.13 : B = -0.13 : C = 100 : D = 1.2502

        If Flg < 0.031 Then FrCon(1) = A + B * Cos(C * Flg) Else FrCon(1) = D
        ' An Fr capped at exactly 1.5 falls to Case Else. That returns FrB, the same value the
        ' last interpolation reaches at 1.5.
        Fr = Math.Min(1.5, Fr)
        ' Fr up to 0.3 uses FrCon(1) alone. From 0.3 to 0.6 it moves from FrCon(1) to FrCon(2),
        ' and from 0.6 to 1.5 from FrCon(2) to FrB.
        Select Case Fr
            Case Is <= 0.3
                'interpolate between P1 of 20,003 and p1:=1
                FrCon(0) = FrCon(1)
            Case Is < 0.6
                'interpolate between P1 of 20,003 and 20,007
                FrCon(0) = AppMainCODE.InterpolateLinear(Fr, 0.3, FrCon(1), 0.6, FrCon(2))
            Case Is < 1.5
                'interpolate between P1 of 20,007 and p1:=1
                FrCon(0) = AppMainCODE.InterpolateLinear(Fr, 0.6, FrCon(2), 1.5, FrB)
            Case Else
                FrCon(0) = FrB
        End Select
        '21.05.2010 uitbreiding onder 1 om verticale asymptoot te vermijden
        FrCon(0) = Max(FrCon(0), 0.4)

        ' The returned value always lies between 0.4 and 1.25.
        Return Min(Max(FrCon(0), 0.4), 1.25)

    End Function
    Function PgPuPBT6Down(ImpSetNr As Integer, DI As Integer, Fr As Double, Flg As Double) As Double
        '********************************************
        '* DESCRIPTION:     Calculates PgPu down pumping for a 6FB or PBT 6 DB.
        '* INPUTS:          ImpSetNr As Integer
        '*                  DI As Integer
        '*                  Fr As Double
        '*                  Flg As Double
        '* RETURNS:         Double
        '* CALLS:           Modules:       AppMainCODE
        '* CALLED BY:       Functions:     PgPuPBT
        '*                  Modules:    
        '* TEST PROGRAM:    Frmrushton  14-7-04
        '*                  HISTORY
        '* DATE        DESCRIPTION
        '* 4/16/07     CALCULATES DOWNPUMPING PGPU FOR A 6FB / PBT 6DB
        '*             REFERENCE: PGPU COMPUTER SPREAD SHEET
        '* 1.12.14     preempt numerical instabilites due to inappropriate data entry
        '*             validate flg, Fr > 1e-10
        '*             test max result = 1.25
        '* OCT.18.2017 LOWERING FROM 0.8 TO 0.47!>
        '********************************************
        Dim FrB As Double
        Dim FrCon(3) As Double
        Dim A As Double
        Dim B As Double
        Dim C As Double
        Dim D As Double
        PgPuPBT6Down = 1.0
        If Fr <= 0.00000000000000000001 Or Flg <= 0.00000000000000000001 Then Exit Function
        'instellingen voor couple 30,008
        A = 0.67 : B = 0.33 : C = 65 : D = 0.402336445
        ' D makes the straight line meet the cosine at Flg 0.047, where both give 0.341.
        If Flg < 0.047 Then FrB = A + B * Cos(C * Flg) Else FrB = D - 1.3 * Flg
        'instellingen voor couple20,003
        A = 0.825 : B = 0.175 : C = 55 : D = 0.722688115
        ' At Flg 0.055 both branches give 0.651, so the switch is continuous.
        If Flg < 0.055 Then FrCon(2) = A + B * Cos(C * Flg) Else FrCon(2) = D - 1.3 * Flg
        'instellingen voor couple1300,0
        A = 1.13 : B = -0.13 : C = 50 : D = 1.250159309
        ' B is negative, so this curve rises from 1 to 1.250 at Flg 0.055. That equals D, so the
        ' curve stays flat beyond the switch.
        If Flg < 0.055 Then FrCon(1) = A + B * Cos(C * Flg) Else FrCon(1) = D

        Fr = Math.Min(0.8, Fr)
        ' Fr up to 0.05 uses FrCon(1) alone. From 0.05 to 0.2 it moves to FrCon(2), and from 0.2
        ' to 0.8 on to FrB. The 0.8 cap lands in Case Else, which returns the same FrB.
        Select Case Fr
            Case Is <= 0.05
                'interpolate between P1 of 20,003 and p1:=1
                FrCon(0) = FrCon(1)
            Case Is < 0.20
                'interpolate between P1 of 20,003 and 20,007
                FrCon(0) = AppMainCODE.InterpolateLinear(Fr, 0.05, FrCon(1), 0.2, FrCon(2))
            Case Is < 0.8
                'interpolate between P1 of 20,007 and p1:=1
                FrCon(0) = AppMainCODE.InterpolateLinear(Fr, 0.2, FrCon(2), 0.8, FrB)
            Case Else
                FrCon(0) = FrB
        End Select
        '21.05.2010 uitbreiding onder 1 om verticale asymptoot te vermijden
        FrCon(0) = Max(FrCon(0), 0.3)

        ' The returned value always lies between 0.3 and 1.25.
        Return Min(Max(FrCon(0), 0.3), 1.25)

    End Function
    Function PgPuPBT6UP(ImpSetNr As Integer, DI As Integer, Fr As Double, Flg As Double) As Double
        '********************************************
        '* DESCRIPTION:     Calculates PgPu up pumping curve for 6fb or PBT 6DB.
        '* INPUTS:          ImpSetNr As Integer
        '*                  DI As Integer
        '*                  Fr As Double
        '*                  Flg As Double
        '* RETURNS:         Double
        '* CALLS:           Modules:       AppMainCODE
        '* CALLED BY:       Functions:     PgPuPBT
        '*                  Modules:    
        '* TEST PROGRAM:    Frmrushton  14-7-04
        '*                  HISTORY
        '* DATE        DESCRIPTION
        '* 4/16/07     CALCULATES UP PUMPING PGPU FOR A 6FB / PBT 6DB
        '*             REFERENCE: PGPU COMPUTER SPREAD SHEET
        '* OCT.18.2017 LOWERING TO 0.47 FOR LEVELS!
        '********************************************
        Dim FrB As Double
        Dim FrCon(3) As Double
        Dim A As Double
        Dim B As Double
        Dim C As Double
        Dim D As Double
        PgPuPBT6UP = 1.0
        If Fr <= 0.00000000000000000001 Or Flg <= 0.00000000000000000001 Then Exit Function
        'instellingen voor couple 30,009
        A = 0.75 : B = 0.25 : C = 100 : D = 0.541501876
        ' The switch points are continuous: FrB is 0.5025 at Flg 0.03, FrCon(2) is 0.642 at 0.06,
        ' and FrCon(1) is 0.766 at 0.063.
        If Flg < 0.03 Then FrB = A + B * Cos(C * Flg) Else FrB = D - 1.3 * Flg
        'instellingen voor couple 30,006
        A = 0.82 : B = 0.18 : C = 50 : D = 0.719801351
        If Flg < 0.06 Then FrCon(2) = A + B * Cos(C * Flg) Else FrCon(2) = D - 1.3 * Flg
        'instellingen voor couple 30,005
        A = 0.88 : B = 0.12 : C = 45 : D = 0.847495903
        If Flg < 0.063 Then FrCon(1) = A + B * Cos(C * Flg) Else FrCon(1) = D - 1.3 * Flg

        Fr = Math.Min(0.8, Fr)
        Select Case Fr
            Case Is <= 0
                'interpolate between P1 of 20,003 and p1:=1
                FrCon(0) = 1
            ' Below Fr 0.05 the value runs from 1 at Fr 0 down to FrCon(1). The loss therefore
            ' vanishes at zero Froude number instead of holding at FrCon(1).
            Case Is < 0.05
                'interpolate between P1 of 20,003 and 20,007
                FrCon(0) = AppMainCODE.InterpolateLinear(Fr, 0, 1, 0.05, FrCon(1))
            Case Is < 0.2
                'interpolate between P1 of 20,003 and 20,007
                FrCon(0) = AppMainCODE.InterpolateLinear(Fr, 0.05, FrCon(1), 0.2, FrCon(2))
            Case Is < 0.8
                'interpolate between P1 of 20,007 and p1:=1
                FrCon(0) = AppMainCODE.InterpolateLinear(Fr, 0.2, FrCon(2), 0.8, FrB)
            Case Else
                FrCon(0) = FrB
        End Select
        '21.05.2010 uitbreiding onder 1 om verticale asymptoot te vermijden

        FrCon(0) = Max(FrCon(0), 0.3)
        ' The cap here is 1, not 1.25, so the loss 1 - Temp in PgPuHF_W is never negative.
        ' Together with the 0.3 floor, the HF-W up-pumping value stays between 1 - 0.3 * 0.7 =
        ' 0.79 and 1.
        Return Min(Max(FrCon(0), 0.3), 1)

    End Function

End Module
