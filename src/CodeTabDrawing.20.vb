' Picks one Double for a single impeller, identified by ImpNr and DI. It chooses the value from
' the drive side ("Top Entering" or "Bottom Entering"), the impeller style and the impeller's
' short name. All inputs come from AllDataFunctionCalls lookups plus CalcAll.ImpHeight, and
' nothing is stored, so calls share no state and need no particular order. Most branches return a
' fixed constant; a few scale with the impeller's geometry: half of ImpWD, half of ImpWD times the
' sine of the blade angle, or a clamped height-to-diameter ratio. For some names the pump
' direction chooses between two constants.
Partial Module CodeTabDrawing

    Public Function ShaftDrawingOffset(ImpNr As Integer, DI As Integer, StyleDrive As String) As Double

        Dim method As String
        ' Fallback result, returned unchanged for any drive style other than the two handled ones
        ' and for a top-entering short name that matches no case below.
        Dim funcValue As Double = 0.07

        ' An impeller slot that is not set returns 0 before any style, name or geometry lookup
        ' runs.
        If AllDataFunctionCalls.ImpSet(ImpNr, DI) = False Then
            funcValue = 0
            Exit Function
        End If

        ' The short name is read once and drives both inner Select blocks, but the style is tested
        ' first, so a Dispersers or Disk Turbine style decides the result whatever the short name
        ' is.
        method = AllDataFunctionCalls.ImpShortNameAD(ImpNr, DI)

        ' Only these two exact strings are handled; any other drive style falls to Case Else and
        ' keeps 0.07.
        Select Case StyleDrive

            Case "Top Entering"

                ' Among dispersers, only EXTR and EXTS get the larger constant; every other
                ' disperser name gets 0.05.
                If AllDataFunctionCalls.ImpellerStyleAD(ImpNr, DI) = "Dispersers" Then
                    Select Case method
                        Case "EXTR", "EXTS"
                            funcValue = 0.27
                        Case Else
                            funcValue = 0.05
                    End Select
                ElseIf AllDataFunctionCalls.ImpellerStyleAD(ImpNr, DI) = "Disk Turbine" Then
                    ' Disk turbines take half of ImpWD regardless of short name, e.g. ImpWD 0.4
                    ' gives 0.2.
                    funcValue = AllDataFunctionCalls.ImpWD(ImpNr, DI) / 2
                Else
                    ' This block has no Case Else, so an unlisted top-entering short name keeps
                    ' the 0.07 default, while the bottom-entering block falls back to 0.05
                    ' instead.
                    Select Case method
                        Case "SBT", "VBT", "PAD", "SBTOP", "CBT", "MD6", "MS4"
                            funcValue = AllDataFunctionCalls.ImpWD(ImpNr, DI) / 2
                        Case "PBT", "PBTOP", "PSHR", "PSTB", "MP4"
                            ' The blade angle is in degrees and is converted to radians before the
                            ' sine; angle 45 with ImpWD 0.2 gives about 0.7071 * 0.1 = 0.0707, and
                            ' angle 90 gives the full 0.1, the same as the flat-blade group above.
                            funcValue = Math.Sin(Math.PI * AllDataFunctionCalls.ImpBladeAngle(ImpNr, DI) / 180) * AllDataFunctionCalls.ImpWD(ImpNr, DI) / 2
                        Case "HYD"
                            ' Height divided by ImpD divided by three, clamped to the range 0.05
                            ' to 0.15: height 0.3 with ImpD 1 gives 0.1, height 0.6 gives 0.2
                            ' which clamps to 0.15, and height 0.09 gives 0.03 which is raised to
                            ' 0.05.
                            funcValue = Math.Min(0.15, Math.Max(0.05, CalcAll.ImpHeight(ImpNr, DI) / AllDataFunctionCalls.ImpD(ImpNr, DI) / 3))
                        Case "PHJ"
                            funcValue = 0.1
                        Case "HF-W", "HF-XW", "A315", "A320", "PHJ-CSD", "MX3", "MX4"
                            funcValue = 0.15
                        Case "CCS", "CS13", "COW", "BART", "HS", "MCD"
                            funcValue = 0.05
                        Case "RING", "CUP", "SPIRAL", "RFB", "PFRI"
                            funcValue = 0.1
                        Case "WSE-3", "PUMPC", "PUMPS", "AF-WSE"
                            funcValue = 0.12
                        Case "MF", "MFW", "MFY", "PFMXT", "AF-MXT", "AF-MXW", "AF-MXY", "HF-MXT", "HF-MXW", "MXT_P"
                            funcValue = 0.15
                        Case "ARI2", "ARI"
                            funcValue = 0.45
                        Case "A245"
                            funcValue = 0.1
                        Case "A333"
                            funcValue = 0.15
                        Case "R335"
                            funcValue = 0.15
                        Case "RL-3"
                            ' Direction checks compare against exactly "Up"; any other value, such
                            ' as "Down", takes the Else constant.
                            If AllDataFunctionCalls.ImpPumpDir(ImpNr, DI) = "Up" Then
                                funcValue = 0.04
                            Else
                                funcValue = 0.15
                            End If
                        Case "LB"
                            If AllDataFunctionCalls.ImpPumpDir(ImpNr, DI) = "Up" Then
                                funcValue = 0.1
                            Else
                                funcValue = 0.45
                            End If
                        ' Several neighbouring cases hold the same constant but stay separate
                        ' cases, so changing one name's value leaves the others as they are.
                        Case "EVOLUTION", "3PM-0030"
                            funcValue = 0.07
                        Case "HURRICANE", "3PM-0134"
                            funcValue = 0.07
                        Case "MASTER", "3PM-0242"
                            funcValue = 0.07
                        Case "PREMIUM", "2PM-0650"
                            funcValue = 0.07
                        Case "EXCELLENT", "3PM-1084"
                            If AllDataFunctionCalls.ImpPumpDir(ImpNr, DI) = "Up" Then
                                funcValue = 0.07
                            Else
                                funcValue = 0.18
                            End If
                        Case "AGX-HY339", "HY339"
                            If AllDataFunctionCalls.ImpPumpDir(ImpNr, DI) = "Up" Then
                                funcValue = 0.07
                            Else
                                funcValue = 0.12
                            End If
                        Case "AGX-AE339", "AE339"
                            funcValue = 0.04
                        Case "AGX-HYS340", "HYS340"
                            If AllDataFunctionCalls.ImpPumpDir(ImpNr, DI) = "Up" Then
                                funcValue = 0.07
                            Else
                                funcValue = 0.12
                            End If
                        Case "AGX-MXT345", "MXT345"
                            funcValue = 0.12
                        Case "AGX-HYM345", "HYM345"
                            funcValue = 0.15
                        Case "AGX-WB430", "WB430"
                            funcValue = 0.08
                        Case "AGX-WB445", "WB445"
                            If AllDataFunctionCalls.ImpPumpDir(ImpNr, DI) = "Up" Then
                                funcValue = 0.07
                            Else
                                funcValue = 0.18
                            End If
                        Case "AGX-HYXW445", "HYWX445"
                            funcValue = 0.22
                        Case "AGX-RSH690", "RSH690"
                            ' Uses the same half-ImpWD rule as the flat-blade group, so the result
                            ' follows the impeller's size rather than a constant.
                            funcValue = AllDataFunctionCalls.ImpWD(ImpNr, DI) / 2
                        Case "AGX-SWPR", "SWPR", "AGXSWPR"
                            funcValue = 0.01
                        Case "SB1R", "SB1L"
                            funcValue = 0.04
                        Case "EAR"
                            funcValue = 0.235
                        Case "UZB"
                            funcValue = 0.11
                        Case "ZZB"
                            funcValue = 0.3
                        Case "BNA"
                            If AllDataFunctionCalls.ImpPumpDir(ImpNr, DI) = "Up" Then
                                funcValue = 0.07
                            Else
                                funcValue = 0.09
                            End If
                        Case "TTA"
                            If AllDataFunctionCalls.ImpPumpDir(ImpNr, DI) = "Up" Then
                                funcValue = 0.07
                            Else
                                funcValue = 0.18
                            End If
                        Case "TTAD"
                            If AllDataFunctionCalls.ImpPumpDir(ImpNr, DI) = "Up" Then
                                funcValue = 0.07
                            Else
                                funcValue = 0.18
                            End If
                        Case "TTPA"
                            funcValue = 0.07
                        Case "TTF"
                            funcValue = 0.037
                        Case "TTFD"
                            funcValue = 0.037
                        ' Top-entering names that match none of these cases fall out of the Select
                        ' and return the 0.07 default.
                        Case "TTS"
                            funcValue = 0.05
                    End Select
                End If

            ' Bottom entering repeats the top-entering structure, but many constants differ, so a
            ' change to one side is not carried over to the other.
            Case "Bottom Entering"

                If AllDataFunctionCalls.ImpellerStyleAD(ImpNr, DI) = "Dispersers" Then
                    Select Case method
                        ' Bottom-entering dispersers get 0.22 for EXTR and EXTS, 0.05 for COW-W
                        ' and 0.03 for every other name, so COW-W is singled out only on this
                        ' side.
                        Case "EXTR", "EXTS"
                            funcValue = 0.22
                        Case "COW-W"
                            funcValue = 0.05
                        Case Else
                            funcValue = 0.03
                    End Select
                ElseIf AllDataFunctionCalls.ImpellerStyleAD(ImpNr, DI) = "Disk Turbine" Then
                    funcValue = AllDataFunctionCalls.ImpWD(ImpNr, DI) / 2
                Else
                    Select Case method
                        Case "SBT", "VBT", "PAD", "SBTOP", "CBT", "MD6", "MS4"
                            funcValue = AllDataFunctionCalls.ImpWD(ImpNr, DI) / 2
                        Case "PBT", "PBTOP", "PSHR", "PSTB", "MP4"
                            funcValue = Math.Sin(Math.PI * AllDataFunctionCalls.ImpBladeAngle(ImpNr, DI) / 180) * AllDataFunctionCalls.ImpWD(ImpNr, DI) / 2
                        Case "HYD"
                            ' Same ratio as the top-entering HYD case, but the lower clamp is
                            ' 0.01, so height 0.09 with ImpD 1 gives 0.03 here instead of 0.05.
                            funcValue = Math.Min(0.15, Math.Max(0.01, CalcAll.ImpHeight(ImpNr, DI) / AllDataFunctionCalls.ImpD(ImpNr, DI) / 3))
                        Case "HE-3", "JF3", "XE-3", "A310", "A510E12", "A510E22", "A510E32", "MF3", "MH3"
                            funcValue = 0.04
                        Case "HF-M"
                            funcValue = 0.05
                        Case "HF-W", "HF-XW", "A315", "A320", "PHJ-CSD", "MX3", "MX4"
                            funcValue = 0.15
                        ' PHJ is grouped here at 0.1, the same value it gets as its own case when
                        ' top entering, while the other names in this group drop from 0.15 to 0.1.
                        Case "MF", "MFW", "MFY", "PFMXT", "AF-MXT", "AF-MXW", "AF-MXY", "HF-MXT", "HF-MXW", "MXT_P", "PHJ"
                            funcValue = 0.1
                        Case "WSE-3", "PUMPC", "PUMPS", "AF-WSE"
                            funcValue = 0.1
                        Case "CCS", "CS13", "COW", "BART", "HS", "MCD"
                            funcValue = 0.02
                        Case "A245"
                            funcValue = 0.1
                        Case "A333"
                            funcValue = 0.12
                        Case "R335"
                            funcValue = 0.12
                        Case "ARI2", "ARI"
                            funcValue = 0.45
                        Case "RL-3"
                            ' Upward-pumping RL-3 and LB return 0 on this side, whereas top
                            ' entering gives them 0.04 and 0.1.
                            If AllDataFunctionCalls.ImpPumpDir(ImpNr, DI) = "Up" Then
                                funcValue = 0
                            Else
                                funcValue = 0.15
                            End If
                        Case "LB"
                            If AllDataFunctionCalls.ImpPumpDir(ImpNr, DI) = "Up" Then
                                funcValue = 0
                            Else
                                funcValue = 0.45
                            End If
                        Case "EVOLUTION", "3PM-0030"
                            funcValue = 0.07
                        Case "HURRICANE", "3PM-0134"
                            funcValue = 0.07
                        Case "MASTER", "3PM-0242"
                            funcValue = 0.07
                        Case "PREMIUM", "2PM-0650"
                            funcValue = 0.07
                        Case "EXCELLENT", "3PM-1084"
                            If AllDataFunctionCalls.ImpPumpDir(ImpNr, DI) = "Up" Then
                                funcValue = 0.07
                            Else
                                funcValue = 0.18
                            End If
                        Case "AGX-HY339", "HY339"
                            If AllDataFunctionCalls.ImpPumpDir(ImpNr, DI) = "Up" Then
                                funcValue = 0.07
                            Else
                                funcValue = 0.15
                            End If
                        Case "AGX-AE339", "AE339"
                            funcValue = 0.06
                        Case "AGX-HYS340", "HYS340"
                            If AllDataFunctionCalls.ImpPumpDir(ImpNr, DI) = "Up" Then
                                funcValue = 0.07
                            Else
                                funcValue = 0.14
                            End If
                        ' MXT345 splits by direction only when bottom entering (0.13 or 0.16),
                        ' while top entering always gives 0.12; WB445 below does the opposite, a
                        ' fixed 0.17 here against a direction split on top.
                        Case "AGX-MXT345", "MXT345"
                            If AllDataFunctionCalls.ImpPumpDir(ImpNr, DI) = "Up" Then
                                funcValue = 0.13
                            Else
                                funcValue = 0.16
                            End If
                        Case "AGX-HYM345", "HYM345"
                            funcValue = 0.16
                        Case "AGX-WB430", "WB430"
                            funcValue = 0.08
                        Case "AGX-WB445", "WB445"
                            funcValue = 0.17
                        Case "AGX-HYXW445", "HYWX445"
                            funcValue = 0.22
                        Case "AGX-SWPR", "SWPR", "AGXSWPR"
                            funcValue = 0.01
                        Case "SB1R", "SB1L"
                            funcValue = 0.04
                        Case "EAR"
                            funcValue = 0.235
                        Case "UZB"
                            ' UZB and ZZB return the only negative values in the function, -0.3
                            ' each, while top entering gives them 0.11 and 0.3.
                            funcValue = -0.3
                        Case "ZZB"
                            funcValue = -0.3
                        Case "BNA"
                            ' The BNA split is reversed compared with top entering: "Up" gives
                            ' 0.09 and any other direction gives 0.07.
                            If AllDataFunctionCalls.ImpPumpDir(ImpNr, DI) = "Up" Then
                                funcValue = 0.09
                            Else
                                funcValue = 0.07
                            End If
                        Case "TTA"
                            If AllDataFunctionCalls.ImpPumpDir(ImpNr, DI) = "Up" Then
                                funcValue = 0.07
                            Else
                                funcValue = 0.18
                            End If
                        Case "TTAD"
                            If AllDataFunctionCalls.ImpPumpDir(ImpNr, DI) = "Up" Then
                                funcValue = 0.07
                            Else
                                funcValue = 0.18
                            End If
                        Case "TTPA"
                            funcValue = 0.07
                        Case "TTF"
                            funcValue = 0.037
                        Case "TTFD"
                            funcValue = 0.037
                        Case "TTS"
                            funcValue = 0.05
                        ' Unlisted bottom-entering names get 0.05 rather than the 0.07 default
                        ' that unlisted top-entering names keep.
                        Case Else
                            funcValue = 0.05
                    End Select
                End If
            Case Else
                ' The self-assignment leaves the 0.07 default unchanged for drive styles that are
                ' not handled.
                funcValue = funcValue
        End Select

        ' Every path returns here except the unset-impeller path, which leaves earlier through
        ' Exit Function and returns 0.
        Return funcValue

    End Function

End Module
