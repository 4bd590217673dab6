' Picks one helix sprite image from the index pair (j, DI) and sets it as the background of the
' shared picture box KM_Buffer.PbBuffer. Each routine asks AllDataFunctionCalls for the value WD
' and the blade count at that pair. It then branches on the blade count into a single-blade or a
' multi-blade table and walks an ascending chain of thresholds on WD to choose the image. The
' first routine uses the PbHlx images and the second the PbFront images. Neither returns a value,
' and each call replaces whatever image the buffer held, so the last call made decides what the
' buffer shows.
Partial Module CodeTabDrawing

    '*****************************Selecting of the SpriteSheets of the DrivenMachines
    '***Mixing Plant****
    Public Sub SelectHelixSprite(j As Integer, DI As Integer)
        ' WD is read once and reused by every threshold test below, so the data source is queried
        ' for it only once per call.
        Dim WD As Double = AllDataFunctionCalls.ImpWD(j, DI)
        ' Only a blade count of exactly 1 takes the single-blade table; every other value,
        ' including 0, negatives or counts above 2, falls to Case Else and gets the double-blade
        ' images.
        Select Case AllDataFunctionCalls.ImpNrBlades(j, DI)
            Case 1
                ' Cases are tested top to bottom and the first true one wins, so each "Case < x"
                ' covers the half-open band from the previous threshold up to x. For example, WD =
                ' 0.13 fails < 0.124 and matches < 0.137, which selects PbHlxWD0_132.
                Select Case WD
                    ' Any WD below 0.025, including zero or a negative value, lands in this first
                    ' band.
                    Case < 0.025
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix.PbHlxWD0_02.BackgroundImage
                    Case < 0.035
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix.PbHlxWD0_03.BackgroundImage
                    Case < 0.045
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix.PbHlxWD0_04.BackgroundImage
                    Case < 0.055
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix.PbHlxWD0_05.BackgroundImage
                    Case < 0.065
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix.PbHlxWD0_06.BackgroundImage
                    Case < 0.075
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix.PbHlxWD0_07.BackgroundImage
                    Case < 0.085
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix.PbHlxWD0_08.BackgroundImage
                    Case < 0.095
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix.PbHlxWD0_09.BackgroundImage
                    Case < 0.108
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix.PbHlxWD0_10.BackgroundImage
                    ' Above 0.1 the bands are uneven in width, and each image's name suffix lies
                    ' inside its own band, e.g. 0.116 sits in [0.108, 0.124). Adding an image
                    ' means inserting a threshold in order here and in the three other tables, or
                    ' they will pick different bands for the same WD.
                    Case < 0.124
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix.PbHlxWD0_116.BackgroundImage
                    Case < 0.137
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix.PbHlxWD0_132.BackgroundImage
                    Case < 0.149
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix.PbHlxWD0_143.BackgroundImage
                    Case < 0.164
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix.PbHlxWD0_156.BackgroundImage
                    Case < 0.178
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix.PbHlxWD0_172.BackgroundImage
                    Case < 0.192
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix.PbHlxWD0_185.BackgroundImage
                    ' Every WD at or above 0.192 takes the last image; a NaN WD also ends here,
                    ' because every < comparison with NaN is False.
                    Case Else
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix.PbHlxWD0_20.BackgroundImage
                End Select
            Case Else
                ' These thresholds match the single-blade table edge for edge. Changing a band
                ' edge in only one table would make the two tables choose different bands for the
                ' same WD.
                Select Case WD
                    Case < 0.025
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_A.PbHlxWD0_02.BackgroundImage
                    Case < 0.035
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_A.PbHlxWD0_03.BackgroundImage
                    Case < 0.045
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_A.PbHlxWD0_04.BackgroundImage
                    Case < 0.055
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_A.PbHlxWD0_05.BackgroundImage
                    Case < 0.065
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_A.PbHlxWD0_06.BackgroundImage
                    Case < 0.075
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_A.PbHlxWD0_07.BackgroundImage
                    Case < 0.085
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_A.PbHlxWD0_08.BackgroundImage
                    Case < 0.095
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_A.PbHlxWD0_09.BackgroundImage
                    Case < 0.108
                        ' The multi-blade images come from several sprite holders rather than one.
                        ' This band reads from KM_Sprites_MiscImpellers, while the bands around it
                        ' use KM_Sprites_HelixDouble_A, KM_Sprites_HelixDouble and
                        ' KM_Sprites_HelixDouble_B, so moving or renaming an image means checking
                        ' which holder each band points at.
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbHlxWD0_10.BackgroundImage
                    Case < 0.124
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble.PbHlxWD0_116.BackgroundImage
                    Case < 0.137
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_B.PbHlxWD0_132.BackgroundImage
                    Case < 0.149
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_B.PbHlxWD0_143.BackgroundImage
                    Case < 0.164
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble.PbHlxWD0_156.BackgroundImage
                    Case < 0.178
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble.PbHlxWD0_172.BackgroundImage
                    Case < 0.192
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble.PbHlxWD0_185.BackgroundImage
                    Case Else
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_B.PbHlxWD0_20.BackgroundImage
                End Select
        End Select

    End Sub

    '***Crushing Plant****

    Public Sub SelectHelixSpriteFront(j As Integer, DI As Integer)
        ' Uses the same thresholds and blade rule as SelectHelixSprite but takes the PbFront
        ' images. It reads WD from the data source itself instead of sharing it, so the two
        ' routines can be called on their own in either order.
        Dim WD As Double = AllDataFunctionCalls.ImpWD(j, DI)
        ' A count of 1 draws every band from KM_Sprites_Helix_A; any other count goes to the
        ' multi-blade table below.
        Select Case AllDataFunctionCalls.ImpNrBlades(j, DI)
            Case 1
                ' As in the first routine, the first true comparison wins: WD = 0.05 fails <
                ' 0.045, matches < 0.055 and selects PbFrontWD0_05.
                Select Case WD
                    Case < 0.025
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix_A.PbFrontWD0_02.BackgroundImage
                    Case < 0.035
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix_A.PbFrontWD0_03.BackgroundImage
                    Case < 0.045
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix_A.PbFrontWD0_04.BackgroundImage
                    Case < 0.055
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix_A.PbFrontWD0_05.BackgroundImage
                    Case < 0.065
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix_A.PbFrontWD0_06.BackgroundImage
                    Case < 0.075
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix_A.PbFrontWD0_07.BackgroundImage
                    Case < 0.085
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix_A.PbFrontWD0_08.BackgroundImage
                    Case < 0.095
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix_A.PbFrontWD0_09.BackgroundImage
                    Case < 0.108
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix_A.PbFrontWD0_10.BackgroundImage
                    Case < 0.124
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix_A.PbFrontWD0_116.BackgroundImage
                    Case < 0.137
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix_A.PbFrontWD0_132.BackgroundImage
                    Case < 0.149
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix_A.PbFrontWD0_143.BackgroundImage
                    Case < 0.164
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix_A.PbFrontWD0_156.BackgroundImage
                    Case < 0.178
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix_A.PbFrontWD0_172.BackgroundImage
                    Case < 0.192
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix_A.PbFrontWD0_185.BackgroundImage
                    ' WD at or above 0.192, or NaN, ends here, so every possible WD maps to
                    ' exactly one of the sixteen images.
                    Case Else
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Helix_A.PbFrontWD0_20.BackgroundImage
                End Select
            ' In the multi-blade table the bands below 0.095 read from KM_Sprites_HelixDouble_C.
            ' The band [0.095, 0.108) reads from KM_Sprites_MiscImpellers, and everything above
            ' reads from KM_Sprites_HelixDouble_D.
            Case Else
                Select Case WD
                    Case < 0.025
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_C.PbFrontWD0_02.BackgroundImage
                    Case < 0.035
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_C.PbFrontWD0_03.BackgroundImage
                    Case < 0.045
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_C.PbFrontWD0_04.BackgroundImage
                    Case < 0.055
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_C.PbFrontWD0_05.BackgroundImage
                    Case < 0.065
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_C.PbFrontWD0_06.BackgroundImage
                    Case < 0.075
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_C.PbFrontWD0_07.BackgroundImage
                    Case < 0.085
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_C.PbFrontWD0_08.BackgroundImage
                    Case < 0.095
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_C.PbFrontWD0_09.BackgroundImage
                    Case < 0.108
                        ' This single band reads from KM_Sprites_MiscImpellers, the same holder
                        ' the first routine's multi-blade table uses for its [0.095, 0.108) band.
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbFrontWD0_10.BackgroundImage
                    Case < 0.124
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_D.PbFrontWD0_116.BackgroundImage
                    Case < 0.137
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_D.PbFrontWD0_132.BackgroundImage
                    Case < 0.149
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_D.PbFrontWD0_143.BackgroundImage
                    Case < 0.164
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_D.PbFrontWD0_156.BackgroundImage
                    Case < 0.178
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_D.PbFrontWD0_172.BackgroundImage
                    Case < 0.192
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_D.PbFrontWD0_185.BackgroundImage
                    ' The multi-blade fallback for WD at or above 0.192 stays in
                    ' KM_Sprites_HelixDouble_D. It differs from the first routine, which takes its
                    ' fallback from KM_Sprites_HelixDouble_B.
                    Case Else
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_HelixDouble_D.PbFrontWD0_20.BackgroundImage
                End Select
        End Select

    End Sub

End Module
