''' <summary>
''' Fills, labels, clears and sizes the grid that shows the dimensionless-number table on the main
''' form, with one label column and eight case columns. DataGridDimensionlessInitialize builds the
''' 18 rows and the label column once. DataGridDimensionlessFill then indexes rows 0 to 17 and cells
''' 1 to 8 directly, so Initialize must run first. Fill reads AllData at one second index DI, taking
''' each case column's values from its own block of slots spaced 17 apart, plus a thrust slot gated
''' by ImpSet and a cavern slot. SetSizeDimensionlessTable sets the grid width and row heights from
''' a scale factor, and SetColumnWidthsDimensionlessTable then splits that width into fixed
''' fractions, so the size step has to come before the widths.
''' </summary>
Module CodeTabDimensionless

    ''' <summary>
    ''' Writes one case set (second AllData index DI) into columns 1 to 8. Column c takes rows 0 to
    ''' 5 from slots starting at 751+17*(c-1), rows 7 to 15 from the next nine slots, row 6 from
    ''' slot 1349+c and row 16 from slot 1089+c. Example for column 3: the base is 785, so Nq9 in
    ''' row 10 is 785+9 = 794, thrust is 1352 and cavern is 1092. Rows 0 to 2 and 16 go to DecSepUI
    ''' unchanged. The other rows first pass through StringFromDoubleZeroIsBlank with the value and
    ''' a slot index.
    ''' </summary>
    Sub DataGridDimensionlessFill(DI As Integer) 'Fill data into the DataGridView of the dimensionless numbers
        ' Paired with the ResumeLayout call at the end of this method, and every cell below is
        ' written between the two.
        AppMain.DGvDimensionless.SuspendLayout() 'avoid flickering of screen

        ' Column 1 block uses slots 751 to 765, with thrust at 1350 and cavern at 1090. Rows 0 to
        ' 17 must already exist, which DataGridDimensionlessInitialize provides.
        AppMain.DGvDimensionless.Rows(0).Cells(1).Value = DecSepUI(AllData(751, DI)) 'Type
        AppMain.DGvDimensionless.Rows(1).Cells(1).Value = DecSepUI(AllData(752, DI)) 'NrBlades
        AppMain.DGvDimensionless.Rows(2).Cells(1).Value = DecSepUI(AllData(753, DI)) 'Re
        ' From this row on, both the value and a slot number are handed to
        ' StringFromDoubleZeroIsBlank, and its result then goes to DecSepUI.
        AppMain.DGvDimensionless.Rows(3).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(754, DI), 754)) 'Fr
        AppMain.DGvDimensionless.Rows(4).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(755, DI), 755)) 'Po
        AppMain.DGvDimensionless.Rows(5).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(756, DI), 756)) 'Nq
        ' ImpSet is indexed by column minus one. When it is False, the thrust cell is set to an
        ' empty string, so a value left from an earlier DI does not stay visible.
        If ImpSet(0, DI) Then 'Implementation 1
            AppMain.DGvDimensionless.Rows(6).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1350, DI), 1350)) 'Nt - Thrust
        Else
            AppMain.DGvDimensionless.Rows(6).Cells(1).Value = ""
        End If
        ' Row 7 continues the block at 757, right after Nq at 756. The thrust row above sits
        ' outside the block, so from here to row 15 the slot offset is one less than the row
        ' number (C2_T in row 15 is 751+14 = 765).
        AppMain.DGvDimensionless.Rows(7).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(757, DI), 757)) 'Fl
        AppMain.DGvDimensionless.Rows(8).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(758, DI), 758)) 'P9/PU
        AppMain.DGvDimensionless.Rows(9).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(759, DI), 759)) 'Po9
        AppMain.DGvDimensionless.Rows(10).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(760, DI), 760)) 'Nq9
        AppMain.DGvDimensionless.Rows(11).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(761, DI), 761)) 'D_T
        AppMain.DGvDimensionless.Rows(12).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(762, DI), 762)) 'W_T
        AppMain.DGvDimensionless.Rows(13).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(763, DI), 763)) 'P_T
        AppMain.DGvDimensionless.Rows(14).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(764, DI), 764)) 'C1_T
        AppMain.DGvDimensionless.Rows(15).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(765, DI), 765)) 'C2_T
        ' Cavern values come from a separate range, 1090 for column 1 up to 1097 for column 8, and
        ' skip the zero-to-blank step.
        AppMain.DGvDimensionless.Rows(16).Cells(1).Value = DecSepUI(AllData(1090, DI)) 'Cav
        ' Row 17 is cleared in every column on each fill.
        AppMain.DGvDimensionless.Rows(17).Cells(1).Value = "" 'Blank row

        ' Column 2 block starts 17 slots after column 1 and uses slots 768 to 782, with thrust at
        ' 1351 and cavern at 1091.
        AppMain.DGvDimensionless.Rows(0).Cells(2).Value = DecSepUI(AllData(768, DI)) 'Type
        AppMain.DGvDimensionless.Rows(1).Cells(2).Value = DecSepUI(AllData(769, DI)) 'NrBlades
        AppMain.DGvDimensionless.Rows(2).Cells(2).Value = DecSepUI(AllData(770, DI)) 'Re
        AppMain.DGvDimensionless.Rows(3).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(771, DI), 771)) 'Fr
        AppMain.DGvDimensionless.Rows(4).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(772, DI), 772)) 'Po
        AppMain.DGvDimensionless.Rows(5).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(773, DI), 773)) 'Nq
        ' Same gating as column 1, here with ImpSet index 1.
        If ImpSet(1, DI) Then 'Implementation 2
            AppMain.DGvDimensionless.Rows(6).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1351, DI), 1351)) 'Nt - Thrust
        Else
            AppMain.DGvDimensionless.Rows(6).Cells(2).Value = ""
        End If
        AppMain.DGvDimensionless.Rows(7).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(774, DI), 757)) 'FluxGas
        AppMain.DGvDimensionless.Rows(8).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(775, DI), 775)) 'P9/PU
        AppMain.DGvDimensionless.Rows(9).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(776, DI), 776)) 'Po9
        AppMain.DGvDimensionless.Rows(10).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(777, DI), 777)) 'Nq9
        AppMain.DGvDimensionless.Rows(11).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(778, DI), 778)) 'D_T
        AppMain.DGvDimensionless.Rows(12).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(779, DI), 779)) 'W_T
        AppMain.DGvDimensionless.Rows(13).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(780, DI), 780)) 'P_T
        AppMain.DGvDimensionless.Rows(14).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(781, DI), 781)) 'C1_T
        AppMain.DGvDimensionless.Rows(15).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(782, DI), 782)) 'C2_T
        AppMain.DGvDimensionless.Rows(16).Cells(2).Value = DecSepUI(AllData(1091, DI)) 'Cav
        AppMain.DGvDimensionless.Rows(17).Cells(2).Value = "" 'Blank row

        ' Column 3 uses slots 785 to 799, with thrust at 1352 and cavern at 1092.
        AppMain.DGvDimensionless.Rows(0).Cells(3).Value = DecSepUI(AllData(785, DI)) 'Type
        AppMain.DGvDimensionless.Rows(1).Cells(3).Value = DecSepUI(AllData(786, DI)) 'NrBlades
        AppMain.DGvDimensionless.Rows(2).Cells(3).Value = DecSepUI(AllData(787, DI)) 'Re
        AppMain.DGvDimensionless.Rows(3).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(788, DI), 788)) 'Fr
        AppMain.DGvDimensionless.Rows(4).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(789, DI), 789)) 'Po
        AppMain.DGvDimensionless.Rows(5).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(790, DI), 790)) 'Nq
        If ImpSet(2, DI) Then 'Implementation 3
            AppMain.DGvDimensionless.Rows(6).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1352, DI), 1352)) 'Nt - Thrust
        Else
            AppMain.DGvDimensionless.Rows(6).Cells(3).Value = ""
        End If
        AppMain.DGvDimensionless.Rows(7).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(791, DI), 757)) 'FluxGas
        AppMain.DGvDimensionless.Rows(8).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(792, DI), 792)) 'P9/PU
        AppMain.DGvDimensionless.Rows(9).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(793, DI), 793)) 'Po9
        AppMain.DGvDimensionless.Rows(10).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(794, DI), 794)) 'Nq9
        AppMain.DGvDimensionless.Rows(11).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(795, DI), 795)) 'D_T
        AppMain.DGvDimensionless.Rows(12).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(796, DI), 796)) 'W_T
        AppMain.DGvDimensionless.Rows(13).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(797, DI), 797)) 'P_T
        AppMain.DGvDimensionless.Rows(14).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(798, DI), 798)) 'C1_T
        AppMain.DGvDimensionless.Rows(15).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(799, DI), 799)) 'C2_T
        AppMain.DGvDimensionless.Rows(16).Cells(3).Value = DecSepUI(AllData(1092, DI)) 'Cav
        AppMain.DGvDimensionless.Rows(17).Cells(3).Value = "" 'Blank row

        ' Column 4 uses slots 802 to 816, with thrust at 1353 and cavern at 1093.
        AppMain.DGvDimensionless.Rows(0).Cells(4).Value = DecSepUI(AllData(802, DI)) 'Type
        AppMain.DGvDimensionless.Rows(1).Cells(4).Value = DecSepUI(AllData(803, DI)) 'NrBlades
        AppMain.DGvDimensionless.Rows(2).Cells(4).Value = DecSepUI(AllData(804, DI)) 'Re
        AppMain.DGvDimensionless.Rows(3).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(805, DI), 805)) 'Fr
        AppMain.DGvDimensionless.Rows(4).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(806, DI), 806)) 'Po
        AppMain.DGvDimensionless.Rows(5).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(807, DI), 807)) 'Nq
        If ImpSet(3, DI) Then 'Implementation 4
            AppMain.DGvDimensionless.Rows(6).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1353, DI), 1353)) 'Nt - Thrust
        Else
            AppMain.DGvDimensionless.Rows(6).Cells(4).Value = ""
        End If
        AppMain.DGvDimensionless.Rows(7).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(808, DI), 757)) 'FluxGas
        AppMain.DGvDimensionless.Rows(8).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(809, DI), 809)) 'P9/PU
        AppMain.DGvDimensionless.Rows(9).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(810, DI), 810)) 'Po9
        AppMain.DGvDimensionless.Rows(10).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(811, DI), 811)) 'Nq9
        AppMain.DGvDimensionless.Rows(11).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(812, DI), 812)) 'D_T
        AppMain.DGvDimensionless.Rows(12).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(813, DI), 813)) 'W_T
        AppMain.DGvDimensionless.Rows(13).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(814, DI), 814)) 'P_T
        AppMain.DGvDimensionless.Rows(14).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(815, DI), 815)) 'C1_T
        AppMain.DGvDimensionless.Rows(15).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(816, DI), 816)) 'C2_T
        AppMain.DGvDimensionless.Rows(16).Cells(4).Value = DecSepUI(AllData(1093, DI)) 'Cav
        AppMain.DGvDimensionless.Rows(17).Cells(4).Value = "" 'Blank row

        ' Column 5 uses slots 819 to 833, with thrust at 1354 and cavern at 1094.
        AppMain.DGvDimensionless.Rows(0).Cells(5).Value = DecSepUI(AllData(819, DI)) 'Type
        AppMain.DGvDimensionless.Rows(1).Cells(5).Value = DecSepUI(AllData(820, DI)) 'NrBlades
        AppMain.DGvDimensionless.Rows(2).Cells(5).Value = DecSepUI(AllData(821, DI)) 'Re
        AppMain.DGvDimensionless.Rows(3).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(822, DI), 822)) 'Fr
        AppMain.DGvDimensionless.Rows(4).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(823, DI), 823)) 'Po
        AppMain.DGvDimensionless.Rows(5).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(824, DI), 824)) 'Nq
        If ImpSet(4, DI) Then 'Implementation 5
            AppMain.DGvDimensionless.Rows(6).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1354, DI), 1354)) 'Nt - Thrust
        Else
            AppMain.DGvDimensionless.Rows(6).Cells(5).Value = ""
        End If
        AppMain.DGvDimensionless.Rows(7).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(825, DI), 757)) 'FluxGas
        AppMain.DGvDimensionless.Rows(8).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(826, DI), 826)) 'P9/PU
        AppMain.DGvDimensionless.Rows(9).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(827, DI), 827)) 'Po9
        AppMain.DGvDimensionless.Rows(10).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(828, DI), 828)) 'Nq9
        AppMain.DGvDimensionless.Rows(11).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(829, DI), 829)) 'D_T
        AppMain.DGvDimensionless.Rows(12).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(830, DI), 830)) 'W_T
        AppMain.DGvDimensionless.Rows(13).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(831, DI), 831)) 'P_T
        AppMain.DGvDimensionless.Rows(14).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(832, DI), 832)) 'C1_T
        AppMain.DGvDimensionless.Rows(15).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(833, DI), 833)) 'C2_T
        AppMain.DGvDimensionless.Rows(16).Cells(5).Value = DecSepUI(AllData(1094, DI)) 'Cav
        AppMain.DGvDimensionless.Rows(17).Cells(5).Value = "" 'Blank row

        ' Column 6 uses slots 836 to 850, with thrust at 1355 and cavern at 1095.
        AppMain.DGvDimensionless.Rows(0).Cells(6).Value = DecSepUI(AllData(836, DI)) 'Type
        AppMain.DGvDimensionless.Rows(1).Cells(6).Value = DecSepUI(AllData(837, DI)) 'NrBlades
        AppMain.DGvDimensionless.Rows(2).Cells(6).Value = DecSepUI(AllData(838, DI)) 'Re
        AppMain.DGvDimensionless.Rows(3).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(839, DI), 839)) 'Fr
        AppMain.DGvDimensionless.Rows(4).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(840, DI), 840)) 'Po
        AppMain.DGvDimensionless.Rows(5).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(841, DI), 841)) 'Nq
        If ImpSet(5, DI) Then 'Implementation 6
            AppMain.DGvDimensionless.Rows(6).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1355, DI), 1355)) 'Nt - Thrust
        Else
            AppMain.DGvDimensionless.Rows(6).Cells(6).Value = ""
        End If
        AppMain.DGvDimensionless.Rows(7).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(842, DI), 757)) 'FluxGas
        AppMain.DGvDimensionless.Rows(8).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(843, DI), 843)) 'P9/PU
        AppMain.DGvDimensionless.Rows(9).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(844, DI), 844)) 'Po9
        AppMain.DGvDimensionless.Rows(10).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(845, DI), 845)) 'Nq9
        AppMain.DGvDimensionless.Rows(11).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(846, DI), 846)) 'D_T
        AppMain.DGvDimensionless.Rows(12).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(847, DI), 847)) 'W_T
        AppMain.DGvDimensionless.Rows(13).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(848, DI), 848)) 'P_T
        AppMain.DGvDimensionless.Rows(14).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(849, DI), 849)) 'C1_T
        AppMain.DGvDimensionless.Rows(15).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(850, DI), 850)) 'C2_T
        AppMain.DGvDimensionless.Rows(16).Cells(6).Value = DecSepUI(AllData(1095, DI)) 'Cav
        AppMain.DGvDimensionless.Rows(17).Cells(6).Value = "" 'Blank row

        ' Column 7 uses slots 853 to 867, with thrust at 1356 and cavern at 1096.
        AppMain.DGvDimensionless.Rows(0).Cells(7).Value = DecSepUI(AllData(853, DI)) 'Type
        AppMain.DGvDimensionless.Rows(1).Cells(7).Value = DecSepUI(AllData(854, DI)) 'NrBlades
        AppMain.DGvDimensionless.Rows(2).Cells(7).Value = DecSepUI(AllData(855, DI)) 'Re
        AppMain.DGvDimensionless.Rows(3).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(856, DI), 856)) 'Fr
        AppMain.DGvDimensionless.Rows(4).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(857, DI), 857)) 'Po
        AppMain.DGvDimensionless.Rows(5).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(858, DI), 858)) 'Nq
        If ImpSet(6, DI) Then 'Implementation 7
            AppMain.DGvDimensionless.Rows(6).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1356, DI), 1356)) 'Nt - Thrust
        Else
            AppMain.DGvDimensionless.Rows(6).Cells(7).Value = ""
        End If
        AppMain.DGvDimensionless.Rows(7).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(859, DI), 757)) 'FluxGas
        AppMain.DGvDimensionless.Rows(8).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(860, DI), 860)) 'P9/PU
        AppMain.DGvDimensionless.Rows(9).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(861, DI), 861)) 'Po9
        AppMain.DGvDimensionless.Rows(10).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(862, DI), 862)) 'Nq9
        AppMain.DGvDimensionless.Rows(11).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(863, DI), 863)) 'D_T
        AppMain.DGvDimensionless.Rows(12).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(864, DI), 864)) 'W_T
        AppMain.DGvDimensionless.Rows(13).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(865, DI), 865)) 'P_T
        AppMain.DGvDimensionless.Rows(14).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(866, DI), 866)) 'C1_T
        AppMain.DGvDimensionless.Rows(15).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(867, DI), 867)) 'C2_T
        AppMain.DGvDimensionless.Rows(16).Cells(7).Value = DecSepUI(AllData(1096, DI)) 'Cav
        AppMain.DGvDimensionless.Rows(17).Cells(7).Value = "" 'Blank row

        ' Column 8 uses slots 870 to 884, with thrust at 1357 and cavern at 1097.
        AppMain.DGvDimensionless.Rows(0).Cells(8).Value = DecSepUI(AllData(870, DI)) 'Type
        AppMain.DGvDimensionless.Rows(1).Cells(8).Value = DecSepUI(AllData(871, DI)) 'NrBlades
        AppMain.DGvDimensionless.Rows(2).Cells(8).Value = DecSepUI(AllData(872, DI)) 'Re
        AppMain.DGvDimensionless.Rows(3).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(873, DI), 873)) 'Fr
        AppMain.DGvDimensionless.Rows(4).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(874, DI), 874)) 'Po
        AppMain.DGvDimensionless.Rows(5).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(875, DI), 875)) 'Nq
        If ImpSet(7, DI) Then 'Implementation 8
            AppMain.DGvDimensionless.Rows(6).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1357, DI), 1357)) 'Nt - Thrust
        Else
            AppMain.DGvDimensionless.Rows(6).Cells(8).Value = ""
        End If
        AppMain.DGvDimensionless.Rows(7).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(876, DI), 757)) 'FluxGas
        AppMain.DGvDimensionless.Rows(8).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(877, DI), 877)) 'P9/PU
        AppMain.DGvDimensionless.Rows(9).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(878, DI), 878)) 'Po9
        AppMain.DGvDimensionless.Rows(10).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(879, DI), 879)) 'Nq9
        AppMain.DGvDimensionless.Rows(11).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(880, DI), 880)) 'D_T
        AppMain.DGvDimensionless.Rows(12).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(881, DI), 881)) 'W_T
        AppMain.DGvDimensionless.Rows(13).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(882, DI), 882)) 'P_T
        AppMain.DGvDimensionless.Rows(14).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(883, DI), 883)) 'C1_T
        AppMain.DGvDimensionless.Rows(15).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(884, DI), 884)) 'C2_T
        AppMain.DGvDimensionless.Rows(16).Cells(8).Value = DecSepUI(AllData(1097, DI)) 'Cav
        AppMain.DGvDimensionless.Rows(17).Cells(8).Value = "" 'Blank row

        ' ResumeLayout(True) forces a layout pass now. With False, the pending layout waits until
        ' the grid is next laid out. The tab is matched by its Name string, so if the tab page's
        ' name changes, every call takes the False branch.
        If AppMain.TabControlRight.SelectedTab.Name = "TabDimensionless3" Then ' only draw the screen if this tab is active. Otherwise, the screen shows a not updated tab in the background.
            AppMain.DGvDimensionless.ResumeLayout(True)
        Else
            AppMain.DGvDimensionless.ResumeLayout(False)
        End If
        ' Runs after layout resumes and uses the DispScale overload, so the grid size and column
        ' widths are recomputed on every fill.
        SetSizeAndColumnWidthDimensionlessTable() 'reset table column width to adjust to possible different decimal separator

    End Sub

    ''' <summary>
    ''' Builds the fixed table shape: it sets the grid colors, adds 18 rows and writes the parameter
    ''' labels into column 0. Each Rows.Add call passes nine values, one for each column 0 to 8 that
    ''' the other methods index.
    ''' </summary>
    Sub DataGridDimensionlessInitialize()
        ' The row count is the guard. Once rows exist, a further call changes nothing. A grid
        ' whose rows have all been removed gets the full setup again.
        If AppMain.DGvDimensionless.Rows.Count <= 0 Then 'Only once, so when user takes WindowsStandard layout, in that case you want to set default values
            AppMain.DGvDimensionless.AlternatingRowsDefaultCellStyle.BackColor = SystemColors.Control 'We remove the alternating row colors
            AppMain.DGvDimensionless.AlternatingRowsDefaultCellStyle.ForeColor = SystemColors.WindowText
            AppMain.DGvDimensionless.AlternatingRowsDefaultCellStyle.SelectionBackColor = SystemColors.Control
            AppMain.DGvDimensionless.AlternatingRowsDefaultCellStyle.SelectionForeColor = SystemColors.WindowText
            ' Normal rows get the same colors as the alternating ones. The selection colors also
            ' equal the plain ones, so a selected cell is drawn no differently from any other.
            AppMain.DGvDimensionless.RowsDefaultCellStyle.BackColor = SystemColors.Control
            AppMain.DGvDimensionless.RowsDefaultCellStyle.ForeColor = SystemColors.WindowText
            AppMain.DGvDimensionless.RowsDefaultCellStyle.SelectionBackColor = SystemColors.Control
            AppMain.DGvDimensionless.RowsDefaultCellStyle.SelectionForeColor = SystemColors.WindowText
            ' Adds eighteen rows, indexes 0 to 17, matching the rows Fill writes. Fill would raise
            ' an index error if fewer existed.
            For i As Integer = 1 To 18
                AppMain.DGvDimensionless.Rows.Add("", "", "", "", "", "", "", "", "")
            Next i

            ' Labels follow the same row order that Fill writes. Moving a label therefore means
            ' moving the matching Fill lines in all eight columns too.
            AppMain.DGvDimensionless.Rows(0).Cells(0).Value = "Type" 'Type
            AppMain.DGvDimensionless.Rows(1).Cells(0).Value = "Nr Blades" 'NrBlades
            AppMain.DGvDimensionless.Rows(2).Cells(0).Value = "Reynolds Re" 'Re
            AppMain.DGvDimensionless.Rows(3).Cells(0).Value = "Froude Fr" 'Fr
            AppMain.DGvDimensionless.Rows(4).Cells(0).Value = "Power Po" 'Po
            AppMain.DGvDimensionless.Rows(5).Cells(0).Value = "Pumping Nq" 'Nq
            AppMain.DGvDimensionless.Rows(6).Cells(0).Value = "Thrust Nt" 'Nt-Thrust
            AppMain.DGvDimensionless.Rows(7).Cells(0).Value = "Gas Flow Fl" 'FluxGas
            AppMain.DGvDimensionless.Rows(8).Cells(0).Value = "P₉/Pᵤ" 'P9/PU
            AppMain.DGvDimensionless.Rows(9).Cells(0).Value = "Po₉" 'Po9
            AppMain.DGvDimensionless.Rows(10).Cells(0).Value = "Nq₉" 'Nq9
            AppMain.DGvDimensionless.Rows(11).Cells(0).Value = "D/T" 'D_T
            AppMain.DGvDimensionless.Rows(12).Cells(0).Value = "W/D" 'W_T
            AppMain.DGvDimensionless.Rows(13).Cells(0).Value = "Pitch/D" 'P_T
            AppMain.DGvDimensionless.Rows(14).Cells(0).Value = "C₁/T" 'C1_T
            AppMain.DGvDimensionless.Rows(15).Cells(0).Value = "C₂/T" 'C2_T
            AppMain.DGvDimensionless.Rows(16).Cells(0).Value = "Cavern D/T" 'Cav
            ' Row 17 stays empty in every column, including this label column.
            AppMain.DGvDimensionless.Rows(17).Cells(0).Value = "" 'Blank row
        End If
    End Sub

    Sub DataGridDimensionlessBlankCells() 'Clear all cells in the DataGridView of the dimensionless numbers
        AppMain.DGvDimensionless.SuspendLayout()
        ' Starts at column 1 so the labels in column 0 are kept. Both loops use the grid's current
        ' counts, so on a grid with no rows nothing is written and no index error arises, unlike
        ' Fill.
        For iCol As Integer = 1 To AppMain.DGvDimensionless.Columns.Count - 1
            For iRow As Integer = 0 To AppMain.DGvDimensionless.Rows.Count - 1
                AppMain.DGvDimensionless.Rows(iRow).Cells(iCol).Value = ""
            Next iRow
        Next iCol
        ' Passes False, so no immediate layout pass is forced, unlike Fill when its tab is
        ' selected.
        AppMain.DGvDimensionless.ResumeLayout(False) 'set again can draw (AppMain.DGvDimensionless)
    End Sub

    ''' <summary>
    ''' Uses the global DispScale as the scale factor.
    ''' </summary>
    Sub SetSizeAndColumnWidthDimensionlessTable()
        SetSizeAndColumnWidthDimensionlessTable(DispScale)
    End Sub
    Sub SetSizeAndColumnWidthDimensionlessTable(ByVal fScale As Double) 'Set table size and column widths
        SetSizeDimensionlessTable(fScale)
        ' Must follow SetSizeDimensionlessTable, because the column widths are fractions of the
        ' grid width that the size step has just set.
        SetColumnWidthsDimensionlessTable()
    End Sub

    Sub SetColumnWidthsDimensionlessTable() 'Set column widths of the DataGridView of the dimensionless numbers
        ' The width is read once here, so it must already have been set by
        ' SetSizeDimensionlessTable.
        Dim IWidth As Integer = AppMain.DGvDimensionless.Width
        ' Column 0 gets 16% and each of the eight case columns gets 10%, which totals 96% of the
        ' grid width. Example: a width of 1000 gives 160 for labels and 100 for each case column,
        ' 960 in all. CInt rounds each width to the nearest integer, so the sum can drift from 96%
        ' by a few pixels.
        AppMain.DGvDimensionless.Columns(0).Width = CInt(0.16 * IWidth) 'Parameter Name
        AppMain.DGvDimensionless.Columns(1).Width = CInt(0.1 * IWidth) 'Case 1
        AppMain.DGvDimensionless.Columns(2).Width = CInt(0.1 * IWidth) 'Case 2
        AppMain.DGvDimensionless.Columns(3).Width = CInt(0.1 * IWidth) 'Case 3
        AppMain.DGvDimensionless.Columns(4).Width = CInt(0.1 * IWidth) 'Case 4
        AppMain.DGvDimensionless.Columns(5).Width = CInt(0.1 * IWidth) 'Case 5
        AppMain.DGvDimensionless.Columns(6).Width = CInt(0.1 * IWidth) 'Case 6
        AppMain.DGvDimensionless.Columns(7).Width = CInt(0.1 * IWidth) 'Case 7
        AppMain.DGvDimensionless.Columns(8).Width = CInt(0.1 * IWidth) 'Case 8
    End Sub

    ''' <summary>
    ''' Uses the global DispScale as the scale factor.
    ''' </summary>
    Sub SetSizeDimensionlessTable()
        SetSizeDimensionlessTable(DispScale)
    End Sub
    Sub SetSizeDimensionlessTable(ByVal fScale As Double) 'Set table size of: DataGridView of the dimensionless numbers
        ' Both offsets scale with fScale, so at fScale 1.5 the grid sits at (6, 6).
        AppMain.DGvDimensionless.Location = New Point(CInt(4 * fScale), CInt(4 * fScale))
        Dim ISingleCellHeight As Integer = CInt(30 * fScale)
        ' Width is 97% of the right-hand tab control, capped by the next line at 1032 times
        ' fScale. Example: a tab width of 800 at fScale 1.5 gives 776 against a cap of 1548, so
        ' 776. A tab width of 2000 at fScale 1 gives 1940, which is capped to 1032.
        Dim ITotalTableWidth As Integer = CInt(0.97 * AppMain.TabControlRight.Width)
        ITotalTableWidth = Math.Min(ITotalTableWidth, CInt(1032 * fScale))
        AppMain.DGvDimensionless.Width = ITotalTableWidth
        ' The extra row is the column header, which gets the same height at the end of this
        ' method. With 18 rows and fScale 1, the height is 30 * 19 = 570. The row count is read
        ' here, so calling this before Initialize sizes the grid for the header alone.
        Dim ITotalTableHeight As Integer = ISingleCellHeight * (AppMain.DGvDimensionless.Rows.Count + 1)
        AppMain.DGvDimensionless.Height = ITotalTableHeight
        ' RowTemplate only affects rows added later, so the loop below also sets each existing
        ' row.
        AppMain.DGvDimensionless.RowTemplate.Height = ISingleCellHeight
        For i As Integer = 0 To AppMain.DGvDimensionless.Rows.Count - 1
            AppMain.DGvDimensionless.Rows(i).Height = ISingleCellHeight
        Next i
        ' Header height matches the single-row height counted once in the total height above.
        AppMain.DGvDimensionless.ColumnHeadersHeight = ISingleCellHeight
    End Sub

End Module
