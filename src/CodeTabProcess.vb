Imports System.Data.Common
Imports System.Runtime.Intrinsics.X86
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.Web.WebView2.Core

Module CodeTabProcess

    ''' <summary>
    ''' Fills the timescale ratio cells of AllData column DI with "0.00E+00" strings, or leaves them
    ''' "" when an input time is not positive.
    ''' </summary>
    Public Sub CalcTimeScales(DI As Integer)
        'Chemical Reaction Timescale
        '   El wo Sparging
        '   El + Gas
        '   El + Sparging & Gas
        'Internal Elutriation Timescale

        'Residence (Process) Time
        Dim ProcessTime As Double
        Dim Reaction1Time As Double
        Dim Reaction2Time As Double
        Dim LiquidElutriationTime As Double
        Dim GasElutriationTime As Double
        Dim SpargingElutriationTime As Double
        Dim GasSpargingElutriationTime As Double

        Dim kb1 As Double
        Dim kb2 As Double

        Dim qLiqFlowRate As Double
        Dim Vb As Double
        Dim GasVb As Double
        Dim SpargingVb As Double
        Dim GasSpargingVb As Double

        ProcessTime = CalcAll.ResidenceTime(DI)
        Reaction1Time = ReactionHalfTimeAD(0, DI)
        Reaction2Time = ReactionHalfTimeAD(1, DI)
        LiquidElutriationTime = ConvertDbl(AllData(561, DI))
        GasElutriationTime = ConvertDbl(AllData(2031, DI))
        SpargingElutriationTime = ConvertDbl(AllData(2032, DI))
        ' The entry is multiplied by 3600 before it is stored in 2125 and used as a numerator, so
        ' an entry of 0.5 gives 1800.
        qLiqFlowRate = 3600 * ConvertDbl(ProcessTimeUserEntryAD(DI))

        'Clear out values
        AllData(2125, DI) = qLiqFlowRate
        ' Every ratio cell is blanked first so that a ratio whose guard fails below shows empty
        ' instead of the value from an earlier call for this DI.
        AllData(2108, DI) = "" 'Used only for Display=0.00E00 or ""
        AllData(2109, DI) = "" 'Used only for Display=0.00E00 or ""
        AllData(2110, DI) = "" 'Not used, cell left white
        AllData(2111, DI) = "" 'Not used, cell left white
        AllData(2112, DI) = "" 'Used only for Display=0.00E00 or ""
        AllData(2113, DI) = "" 'Used only for Display=0.00E00 or ""
        AllData(2114, DI) = "" 'Not used, cell left white
        AllData(2115, DI) = "" 'Not used, cell left white
        AllData(2116, DI) = "" 'Used only for Display=0.00E00 or ""
        AllData(2117, DI) = "" 'Used only for Display=0.00E00 or ""
        AllData(2118, DI) = "" 'Not used, cell left white
        AllData(2119, DI) = "" 'Not used, cell left white
        AllData(2120, DI) = "" 'Used only for Display=0.00E00 or ""
        AllData(2121, DI) = "" 'Used only for Display=0.00E00 or ""
        AllData(2122, DI) = "" 'Not used, cell left white
        AllData(2123, DI) = "" 'Not used, cell left white
        AllData(2126, DI) = "" 'Used only for Display=0.00E00 or ""
        AllData(2127, DI) = "" 'Used only for Display=0.00E00 or ""
        AllData(2128, DI) = "" 'Used only for Display=0.00E00 or ""
        AllData(2129, DI) = "" 'Used only for Display=0.00E00 or ""
        AllData(2130, DI) = "" 'Used only for Display=0.00E00 or ""
        AllData(2131, DI) = "" 'Used only for Display=0.00E00 or ""
        AllData(2132, DI) = "" 'Not used, cell left white
        AllData(2133, DI) = "" 'Not used, cell left white

        ' Each ratio is written only when both times are positive, which rules out division by
        ' zero and negative results. For example, 120 / 60 is stored as "2.00E+00".
        If ProcessTime > 0 Then
            'Chemical Reaction Timescale, El wo Sparging
            If Reaction1Time > 0 Then AllData(2108, DI) = Format(ProcessTime / Reaction1Time, "0.00E+00")

            If Reaction2Time > 0 Then AllData(2109, DI) = Format(ProcessTime / Reaction2Time, "0.00E+00")

            'Residence (Process) Time, El wo Sparging
            If qLiqFlowRate > 0 Then AllData(2126, DI) = Format(qLiqFlowRate / ProcessTime, "0.00E+00")

        End If

        ' Same pattern as the residence block, with the liquid elutriation time as the numerator.
        If LiquidElutriationTime > 0 Then

            'Chemical Reaction Timescale, El wo Sparging
            If Reaction1Time > 0 Then AllData(2112, DI) = Format(LiquidElutriationTime / Reaction1Time, "0.00E+00")

            If Reaction2Time > 0 Then AllData(2113, DI) = Format(LiquidElutriationTime / Reaction2Time, "0.00E+00")


            'Residence (Process) Time, El wo Sparging
            If qLiqFlowRate > 0 Then AllData(2127, DI) = Format(qLiqFlowRate / LiquidElutriationTime, "0.00E+00")

        End If

        ' Same pattern, with the gas elutriation time as the numerator.
        If GasElutriationTime > 0 Then

            'Chemical Reaction Timescale, El wo Sparging
            If Reaction1Time > 0 Then AllData(2116, DI) = Format(GasElutriationTime / Reaction1Time, "0.00E+00")

            If Reaction2Time > 0 Then AllData(2117, DI) = Format(GasElutriationTime / Reaction2Time, "0.00E+00")

            'Residence (Process) Time, El wo Sparging
            If qLiqFlowRate > 0 Then AllData(2128, DI) = Format(qLiqFlowRate / GasElutriationTime, "0.00E+00")

        End If

        ' Same pattern, with the sparging elutriation time as the numerator.
        If SpargingElutriationTime > 0 Then

            'Chemical Reaction Timescale, El wo Sparging
            If Reaction1Time > 0 Then AllData(2120, DI) = Format(SpargingElutriationTime / Reaction1Time, "0.00E+00")

            If Reaction2Time > 0 Then AllData(2121, DI) = Format(SpargingElutriationTime / Reaction2Time, "0.00E+00")


            'Residence (Process) Time, El wo Sparging
            If qLiqFlowRate > 0 Then AllData(2129, DI) = Format(qLiqFlowRate / SpargingElutriationTime, "0.00E+00")

        End If

        ' These two cells depend only on the flow rate and a reaction time, so they are filled
        ' even when every other time is zero.
        If Reaction1Time > 0 AndAlso qLiqFlowRate > 0 Then AllData(2130, DI) = Format(qLiqFlowRate / Reaction1Time, "0.00E+00")

        If Reaction2Time > 0 AndAlso qLiqFlowRate > 0 Then AllData(2131, DI) = Format(qLiqFlowRate / Reaction2Time, "0.00E+00") 'Residence (Process) Time, El wo Sparging

    End Sub

    Public Sub VisibilityProcessForm(DI As Integer)
        'Check what is visible
        'TlpProcessOperatingConditions
        Dim StartRow As Integer = 14
        Dim EndRow As Integer = 17
        Dim ReducedRowHeight As Integer = CInt(30 * DispScale)
        Dim NormalRowHeight As Integer = CInt(33 * DispScale)
        Dim flag As Boolean

        ' All visibility and height changes must stay between this call and ResumeLayout so the
        ' table lays out once.
        AppMain.TlpProcessOperatingConditions.SuspendLayout()

        'Chemical Reaction Inputs and Process Time is only visible when AllData ReactionTypeAD(nAllData index)=1 or 2
        flag = Not ConvertBool(AllData(28, DI))
        ' When reaction inputs show and AllData(28) is false, both sets of rows are visible, so
        ' rows shrink from 30/33 to 28/31 before scaling. At DispScale 1.5, 31 becomes 46.5, which
        ' CInt rounds to 46.
        If Not ConvertBool(AllData(28, DI)) And EnableReactionInputsAllAD(DI) Then
            ReducedRowHeight = CInt(28 * DispScale)
            NormalRowHeight = CInt(31 * DispScale)
        End If

        ' The flow rate and residence rows show only while AllData(28) is false.
        AppMain.LB057liqflowrate2.Visible = flag
        AppMain.TbLiqFlowRate.Visible = flag
        AppMain.LbResidenceTime.Visible = flag
        AppMain.LbResidenceTimeValue.Visible = flag
        AppMain.LbResBlend.Visible = flag
        AppMain.LbResBlendValue.Visible = flag

        ' These widths are copied from other boxes so the value columns line up.
        AppMain.LbResBlendValue.Width = AppMain.TbReaction1Time.Width
        AppMain.TbProcessTimeValue.Width = AppMain.TbLevelIndicator1.Width

        'ReactionTyAD 
        AppMain.TlpProcessOperatingConditions.RowStyles(0).Height = ReducedRowHeight
        ' Rows 1 through 14 inclusive are always at normal height, and row 0 uses the reduced
        ' height.
        For row = 1 To StartRow
            AppMain.TlpProcessOperatingConditions.RowStyles(row).Height = NormalRowHeight
        Next
        If flag Then
            AppMain.TlpProcessOperatingConditions.RowStyles(StartRow + 1).Height = NormalRowHeight
            AppMain.TlpProcessOperatingConditions.RowStyles(StartRow + 2).Height = NormalRowHeight
        Else
            ' A height of 0 collapses rows 15 and 16, so hidden controls leave no gap.
            AppMain.TlpProcessOperatingConditions.RowStyles(StartRow + 1).Height = 0
            AppMain.TlpProcessOperatingConditions.RowStyles(StartRow + 2).Height = 0
        End If

        'Fill in box before visibility removed
        flag = EnableReactionInputsAllAD(DI)
        ' Rows 17 to 19 keep their height whatever the flag is. Only their controls are hidden
        ' below, and RowStyles must hold at least 20 entries.
        AppMain.TlpProcessOperatingConditions.RowStyles(EndRow).Height = NormalRowHeight
        AppMain.TlpProcessOperatingConditions.RowStyles(EndRow + 1).Height = NormalRowHeight
        AppMain.TlpProcessOperatingConditions.RowStyles(EndRow + 2).Height = NormalRowHeight

        'Chem Reactions Names, Rates and labels visibility
        AppMain.TbReaction1Name.Visible = flag
        AppMain.TbReaction2Name.Visible = flag
        AppMain.TbReaction1Time.Visible = flag
        AppMain.TbReaction2Time.Visible = flag
        AppMain.Label14.Visible = flag
        AppMain.Label16.Visible = flag
        AppMain.Label4.Visible = flag
        AppMain.Label12.Visible = flag


        'All visibility and Width settings received from above should be done now
        AppMain.TlpProcessOperatingConditions.ResumeLayout(True)
        AppMain.TlpProcessOperatingConditions.Refresh()
    End Sub

    Public Function ProcessTempK() As Double
        'Convert string user entry to current o OpTempK

        Dim fProcessTempK As Double
        ' Non-numeric text falls back to 293.15. Metric text is read as Celsius; otherwise it is
        ' read as Fahrenheit, so 212 gives 373.15.
        If IsNumeric(AppMain.TB018operatingtemp.Text) Then

            If MetricUnits = True Then
                fProcessTempK = ConvertDbl(AppMain.TB018operatingtemp.Text) + 273.15
            ElseIf AppMain.TB018operatingtemp.Text = "68.0" Or
                   AppMain.TB018operatingtemp.Text = "68." Or
                    AppMain.TB018operatingtemp.Text = "68" Then
                ' "68", "68." and "68.0" map straight to 293.15, the same value the formula gives.
                ' Other spellings such as "68.00" go through the formula.
                fProcessTempK = 293.15 'Exactly 68 no decimals desired ='293.15 K
            Else
                'Need conversion from F to K
                'TR = ( TF - 32 ) 5/9 + 273.15 
                fProcessTempK = ((ConvertDbl(AppMain.TB018operatingtemp.Text) - 32) * 5 / 9) + 273.15
            End If

        Else
            'Incorrect entry, use the default
            fProcessTempK = 293.15
        End If

        Return fProcessTempK 'default =20 C = 293.15 K

    End Function

    ''' <summary>
    ''' This follows the text box and MetricUnits at call time. For example, a metric entry of 25
    ''' returns 25 after the round trip through Kelvin.
    ''' </summary>
    Public Function ProcessTempC() As Double
        Dim fProcessTempC = ProcessTempK() - 273.15

        Return fProcessTempC

    End Function

    ''' <summary>
    ''' Base sizes are for fScale 1. At 1.5, column 0 is CInt(414.24) = 414 and the table is 1294 by
    ''' 948 (863 by 632 at fScale 1).
    ''' </summary>
    Public Sub SetProcessTlpColumnWidths(fScale As Double)
        'The screens TLP containig the Labels and TB on the left may be strecjed to half the screens width
        'and in side is a TLP with Column 0  276.16 and what remains of the screen to the left Col(1)
        'Need to scale  ALL Col(0) inputs
        'Def Full Screen Diff= 1535-863 = 672
        '25% = 168: 50% = 336: 75% =504:  
        AppMain.TlpProcessOperatingConditions.Size = New Size(CInt(863 * fScale), CInt(632 * fScale))

        AppMain.TlpProcessOperatingConditions.ColumnStyles(0).Width = CInt(276.16 * fScale)
        AppMain.TlpProcessOperatingConditions.ColumnStyles(1).Width = CInt(198.49 * fScale) 'Off 2 -4
        AppMain.TlpProcessOperatingConditions.ColumnStyles(2).Width = CInt(189.86 * fScale)
        AppMain.TlpProcessOperatingConditions.ColumnStyles(3).Width = CInt(198.49 * fScale)

        'Set autosize to ensure the change goes into effect
        AppMain.LbGassedLevelValue.AutoSize = False
        AppMain.LbAveragePvalue.AutoSize = False
        AppMain.LbBottomPValue.AutoSize = False
        AppMain.LbLiqWtValue.AutoSize = False
        AppMain.LbMixWtValue.AutoSize = False
        AppMain.LbResidenceTimeValue.AutoSize = False
        AppMain.LbResBlendValue.AutoSize = False

        AppMain.TB020level.AutoSize = False
        AppMain.TB018operatingtemp.AutoSize = False
        AppMain.TB019operatingpressure.AutoSize = False
        AppMain.TbLevelIndicator1.AutoSize = False
        AppMain.TbLevelIndicator2.AutoSize = False
        AppMain.TbLiqFlowRate.AutoSize = False
        AppMain.TB041volume.AutoSize = False

        ' At fScale 1, value labels are 169 by 26 and text boxes are 169 by 28.
        AppMain.LbGassedLevelValue.Size = New Size(CInt(169 * fScale), CInt(26 * fScale))
        AppMain.LbAveragePvalue.Size = New Size(CInt(169 * fScale), CInt(26 * fScale))
        AppMain.LbBottomPValue.Size = New Size(CInt(169 * fScale), CInt(26 * fScale))
        AppMain.LbLiqWtValue.Size = New Size(CInt(169 * fScale), CInt(26 * fScale))
        AppMain.LbMixWtValue.Size = New Size(CInt(169 * fScale), CInt(26 * fScale))
        AppMain.LbResidenceTimeValue.Size = New Size(CInt(169 * fScale), CInt(26 * fScale))
        AppMain.LbResBlendValue.Size = New Size(CInt(169 * fScale), CInt(26 * fScale))

        AppMain.TB020level.Size = New Size(CInt(169 * fScale), CInt(28 * fScale))
        AppMain.TB018operatingtemp.Size = New Size(CInt(169 * fScale), CInt(28 * fScale))
        AppMain.TB019operatingpressure.Size = New Size(CInt(169 * fScale), CInt(28 * fScale))
        AppMain.TbLevelIndicator1.Size = New Size(CInt(169 * fScale), CInt(28 * fScale))
        AppMain.TbLevelIndicator2.Size = New Size(CInt(169 * fScale), CInt(28 * fScale))
        AppMain.TbLiqFlowRate.Size = New Size(CInt(169 * fScale), CInt(28 * fScale))
        AppMain.TB041volume.Size = New Size(CInt(169 * fScale), CInt(28 * fScale))
    End Sub


End Module
