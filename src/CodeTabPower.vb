''' <summary>
''' Shows the agitator power and flow figures of the active design in the main form's power grid,
''' with one label column and eight value columns. Values come from the shared AllData table. Each
''' value column reads its own block of 19 consecutive AllData indexes for DsgnActive, starting at
''' 906. The row labels are read from AllData at the 19 indexes just before that, in design slot 0.
''' DataGridPowerFlowInitialize must run before the fill and caption routines, because those write
''' to rows 0 to 17 by index, and only Initialize adds those rows. Every fill ends by resizing the
''' grid: its size is set first, and the column widths are then taken from the new grid width.
''' </summary>
Module CodeTabPower
    ''' <summary>
    ''' Copies the active design's values into columns 1 to 8 of the grid. Column j reads the block
    ''' that starts at 906 + (j - 1) * 19, and each row uses a fixed offset inside that block. For
    ''' example, column 3 starts at 906 + 2 * 19 = 944, so its speed (offset 3) comes from
    ''' AllData(947) and its torque (offset 4) from AllData(948).
    ''' </summary>
    Public Sub DataGridPowerFlowFill()
        ' Nothing in this method assigns bBPF after this line. As written, the blade-pass branch
        ' further down is skipped, and rows 18 and 19 are blanked whenever the grid has them.
        Dim bBPF As Boolean = False

        ' Rows 0, 1, 2 and 7 take offsets 0, 1, 2 and 7 of the column's block. The other rows are
        ' filled in a later pass. Row 1 is converted to a number first and passed through
        ' PFNNoZero before the decimal separator is adjusted for display.
        AppMain.DGvPower.Rows(0).Cells(1).Value = DecSepUI(AllData(906, DsgnActive)) ' Agit. Shaft Power
        AppMain.DGvPower.Rows(1).Cells(1).Value = DecSepUI(PFNNoZero(ConvertDbl(AllData(907, DsgnActive)))) ' Agit. Shaft Eff
        ' The cell is cleared first, so an empty stored value shows as a blank. Without this, the
        ' cell would keep whatever an earlier design put there. A non-empty value is shown as its
        ' integer plus one, so a stored "0" appears as 1 and "3" appears as 4.
        AppMain.DGvPower.Rows(2).Cells(1).Value = ""
        If AllData(908, DsgnActive) <> "" Then _
            AppMain.DGvPower.Rows(2).Cells(1).Value = ConvertInt(AllData(908, DsgnActive)) + 1 ' Agit Bearing Type/Make
        AppMain.DGvPower.Rows(7).Cells(1).Value = DecSepUI(AllData(913, DsgnActive)) ' Agit. Motor Insulator

        ' Column 2 repeats the same pattern from base 925 = 906 + 19. The remaining columns each
        ' add another 19: 944, 963, 982, 1001, 1020 and 1039.
        AppMain.DGvPower.Rows(0).Cells(2).Value = DecSepUI(AllData(925, DsgnActive)) ' Agit. Shaft Power
        AppMain.DGvPower.Rows(1).Cells(2).Value = DecSepUI(PFNNoZero(ConvertDbl(AllData(926, DsgnActive)))) ' Agit. Shaft Eff
        AppMain.DGvPower.Rows(2).Cells(2).Value = ""
        If AllData(927, DsgnActive) <> "" Then _
            AppMain.DGvPower.Rows(2).Cells(2).Value = ConvertInt(AllData(927, DsgnActive)) + 1 ' Agit Bearing Type/Make
        AppMain.DGvPower.Rows(7).Cells(2).Value = DecSepUI(AllData(932, DsgnActive)) ' Agit. Motor Insulator

        AppMain.DGvPower.Rows(0).Cells(3).Value = DecSepUI(AllData(944, DsgnActive)) ' Agit. Shaft Power
        AppMain.DGvPower.Rows(1).Cells(3).Value = DecSepUI(PFNNoZero(ConvertDbl(AllData(945, DsgnActive)))) ' Agit. Shaft Eff
        AppMain.DGvPower.Rows(2).Cells(3).Value = ""
        If AllData(946, DsgnActive) <> "" Then _
            AppMain.DGvPower.Rows(2).Cells(3).Value = ConvertInt(AllData(946, DsgnActive)) + 1 ' Agit Bearing Type/Make
        AppMain.DGvPower.Rows(7).Cells(3).Value = DecSepUI(AllData(951, DsgnActive)) ' Agit. Motor Insulator

        AppMain.DGvPower.Rows(0).Cells(4).Value = DecSepUI(AllData(963, DsgnActive)) ' Agit. Shaft Power
        AppMain.DGvPower.Rows(1).Cells(4).Value = DecSepUI(PFNNoZero(ConvertDbl(AllData(964, DsgnActive)))) ' Agit. Shaft Eff
        AppMain.DGvPower.Rows(2).Cells(4).Value = ""
        If AllData(965, DsgnActive) <> "" Then _
            AppMain.DGvPower.Rows(2).Cells(4).Value = ConvertInt(AllData(965, DsgnActive)) + 1 ' Agit Bearing Type/Make
        AppMain.DGvPower.Rows(7).Cells(4).Value = DecSepUI(AllData(970, DsgnActive)) ' Agit. Motor Insulator

        AppMain.DGvPower.Rows(0).Cells(5).Value = DecSepUI(AllData(982, DsgnActive)) ' Agit. Shaft Power
        AppMain.DGvPower.Rows(1).Cells(5).Value = DecSepUI(PFNNoZero(ConvertDbl(AllData(983, DsgnActive)))) ' Agit. Shaft Eff
        AppMain.DGvPower.Rows(2).Cells(5).Value = ""
        If AllData(984, DsgnActive) <> "" Then _
            AppMain.DGvPower.Rows(2).Cells(5).Value = ConvertInt(AllData(984, DsgnActive)) + 1 ' Agit Bearing Type/Make
        AppMain.DGvPower.Rows(7).Cells(5).Value = DecSepUI(AllData(989, DsgnActive)) ' Agit. Motor Insulator

        AppMain.DGvPower.Rows(0).Cells(6).Value = DecSepUI(AllData(1001, DsgnActive)) ' Agit. Shaft Power
        AppMain.DGvPower.Rows(1).Cells(6).Value = DecSepUI(PFNNoZero(ConvertDbl(AllData(1002, DsgnActive)))) ' Agit. Shaft Eff
        AppMain.DGvPower.Rows(2).Cells(6).Value = ""
        If AllData(1003, DsgnActive) <> "" Then _
            AppMain.DGvPower.Rows(2).Cells(6).Value = ConvertInt(AllData(1003, DsgnActive)) + 1 ' Agit Bearing Type/Make
        AppMain.DGvPower.Rows(7).Cells(6).Value = DecSepUI(AllData(1008, DsgnActive)) ' Agit. Motor Insulator

        AppMain.DGvPower.Rows(0).Cells(7).Value = DecSepUI(AllData(1020, DsgnActive)) ' Agit. Shaft Power
        AppMain.DGvPower.Rows(1).Cells(7).Value = DecSepUI(PFNNoZero(ConvertDbl(AllData(1021, DsgnActive)))) ' Agit. Shaft Eff
        AppMain.DGvPower.Rows(2).Cells(7).Value = ""
        If AllData(1022, DsgnActive) <> "" Then _
            AppMain.DGvPower.Rows(2).Cells(7).Value = ConvertInt(AllData(1022, DsgnActive)) + 1 ' Agit Bearing Type/Make
        AppMain.DGvPower.Rows(7).Cells(7).Value = DecSepUI(AllData(1027, DsgnActive)) ' Agit. Motor Insulator

        AppMain.DGvPower.Rows(0).Cells(8).Value = DecSepUI(AllData(1039, DsgnActive)) ' Agit. Shaft Power
        AppMain.DGvPower.Rows(1).Cells(8).Value = DecSepUI(PFNNoZero(ConvertDbl(AllData(1040, DsgnActive)))) ' Agit. Shaft Eff
        AppMain.DGvPower.Rows(2).Cells(8).Value = ""
        If AllData(1041, DsgnActive) <> "" Then _
            AppMain.DGvPower.Rows(2).Cells(8).Value = ConvertInt(AllData(1041, DsgnActive)) + 1 ' Agit Bearing Type/Make
        AppMain.DGvPower.Rows(7).Cells(8).Value = DecSepUI(AllData(1046, DsgnActive)) ' Agit. Motor Insulator

        ' Offsets 3 to 17, except 7 and 11, go to the row with the same number, with four pairs
        ' swapped. Offsets 5 and 6 land in rows 6 and 5, 9 and 10 in rows 10 and 9, 13 and 14 in
        ' rows 14 and 13, and 16 and 17 in rows 17 and 16. DataGridPowerFlowSetCaptions applies
        ' the same swaps, so each value stays beside its label. Each call passes its own AllData
        ' index as the second argument.
        AppMain.DGvPower.Rows(3).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(909, DsgnActive), 909)) ' Agit. Speed
        AppMain.DGvPower.Rows(4).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(910, DsgnActive), 910)) ' Agit. Torque
        AppMain.DGvPower.Rows(6).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(911, DsgnActive), 911)) ' Agit. Flow Rate
        ' The power rows (5, 9, 13 and 16) use the SmallE variant of the zero-is-blank conversion.
        ' All the other numeric rows use the plain variant.
        AppMain.DGvPower.Rows(5).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(912, DsgnActive), 912)) ' Agit. Power
        AppMain.DGvPower.Rows(8).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(914, DsgnActive), 914)) ' Agit. Seal/Tip Speed
        AppMain.DGvPower.Rows(10).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(915, DsgnActive), 915)) ' Agit. Flow Rate 2
        AppMain.DGvPower.Rows(9).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(916, DsgnActive), 916)) ' Agit. Power 2
        AppMain.DGvPower.Rows(12).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(918, DsgnActive), 918)) ' Agit. Seal/Tip Speed 2
        AppMain.DGvPower.Rows(14).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(919, DsgnActive), 919)) ' Agit. Flow Rate 3
        AppMain.DGvPower.Rows(13).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(920, DsgnActive), 920)) ' Agit. Power 3
        AppMain.DGvPower.Rows(15).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(921, DsgnActive), 921)) ' Agit. Seal/Tip Speed 3
        AppMain.DGvPower.Rows(17).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(922, DsgnActive), 922)) ' Agit. Flow Rate 4
        AppMain.DGvPower.Rows(16).Cells(1).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(923, DsgnActive), 923)) ' Agit. Power 4
        ' The same sixteen assignments follow for column 2, with every index 19 higher than the
        ' matching column 1 line. This repeats for each later column.
        AppMain.DGvPower.Rows(3).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(928, DsgnActive), 928)) ' Agit. Speed
        AppMain.DGvPower.Rows(4).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(929, DsgnActive), 929)) ' Agit. Torque
        AppMain.DGvPower.Rows(6).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(930, DsgnActive), 930)) ' Agit. Flow Rate
        AppMain.DGvPower.Rows(5).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(931, DsgnActive), 931)) ' Agit. Power
        AppMain.DGvPower.Rows(8).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(933, DsgnActive), 933)) ' Agit. Seal/Tip Speed
        AppMain.DGvPower.Rows(10).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(934, DsgnActive), 934)) ' Agit. Flow Rate 2
        AppMain.DGvPower.Rows(9).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(935, DsgnActive), 935)) ' Agit. Power 2
        AppMain.DGvPower.Rows(12).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(937, DsgnActive), 937)) ' Agit. Seal/Tip Speed 2
        AppMain.DGvPower.Rows(14).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(938, DsgnActive), 938)) ' Agit. Flow Rate 3
        AppMain.DGvPower.Rows(13).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(939, DsgnActive), 939)) ' Agit. Power 3
        AppMain.DGvPower.Rows(15).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(940, DsgnActive), 940)) ' Agit. Seal/Tip Speed 3
        AppMain.DGvPower.Rows(17).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(941, DsgnActive), 941)) ' Agit. Flow Rate 4
        AppMain.DGvPower.Rows(16).Cells(2).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(942, DsgnActive), 942)) ' Agit. Power 4
        AppMain.DGvPower.Rows(3).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(947, DsgnActive), 947)) ' Agit. Speed
        AppMain.DGvPower.Rows(4).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(948, DsgnActive), 948)) ' Agit. Torque
        AppMain.DGvPower.Rows(6).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(949, DsgnActive), 949)) ' Agit. Flow Rate
        AppMain.DGvPower.Rows(5).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(950, DsgnActive), 950)) ' Agit. Power
        AppMain.DGvPower.Rows(8).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(952, DsgnActive), 952)) ' Agit. Seal/Tip Speed
        AppMain.DGvPower.Rows(10).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(953, DsgnActive), 953)) ' Agit. Flow Rate 2
        AppMain.DGvPower.Rows(9).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(954, DsgnActive), 954)) ' Agit. Power 2
        AppMain.DGvPower.Rows(12).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(956, DsgnActive), 956)) ' Agit. Seal/Tip Speed 2
        AppMain.DGvPower.Rows(14).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(957, DsgnActive), 957)) ' Agit. Flow Rate 3
        AppMain.DGvPower.Rows(13).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(958, DsgnActive), 958)) ' Agit. Power 3
        AppMain.DGvPower.Rows(15).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(959, DsgnActive), 959)) ' Agit. Seal/Tip Speed 3
        AppMain.DGvPower.Rows(17).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(960, DsgnActive), 960)) ' Agit. Flow Rate 4
        AppMain.DGvPower.Rows(16).Cells(3).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(961, DsgnActive), 961)) ' Agit. Power 4
        AppMain.DGvPower.Rows(3).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(966, DsgnActive), 966)) ' Agit. Speed
        AppMain.DGvPower.Rows(4).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(967, DsgnActive), 967)) ' Agit. Torque
        AppMain.DGvPower.Rows(6).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(968, DsgnActive), 968)) ' Agit. Flow Rate
        AppMain.DGvPower.Rows(5).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(969, DsgnActive), 969)) ' Agit. Power
        AppMain.DGvPower.Rows(8).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(971, DsgnActive), 971)) ' Agit. Seal/Tip Speed
        AppMain.DGvPower.Rows(10).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(972, DsgnActive), 972)) ' Agit. Flow Rate 2
        AppMain.DGvPower.Rows(9).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(973, DsgnActive), 973)) ' Agit. Power 2
        AppMain.DGvPower.Rows(12).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(975, DsgnActive), 975)) ' Agit. Seal/Tip Speed 2
        AppMain.DGvPower.Rows(14).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(976, DsgnActive), 976)) ' Agit. Flow Rate 3
        AppMain.DGvPower.Rows(13).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(977, DsgnActive), 977)) ' Agit. Power 3
        AppMain.DGvPower.Rows(15).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(978, DsgnActive), 978)) ' Agit. Seal/Tip Speed 3
        AppMain.DGvPower.Rows(17).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(979, DsgnActive), 979)) ' Agit. Flow Rate 4
        AppMain.DGvPower.Rows(16).Cells(4).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(980, DsgnActive), 980)) ' Agit. Power 4
        AppMain.DGvPower.Rows(3).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(985, DsgnActive), 985)) ' Agit. Speed
        AppMain.DGvPower.Rows(4).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(986, DsgnActive), 986)) ' Agit. Torque
        AppMain.DGvPower.Rows(6).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(987, DsgnActive), 987)) ' Agit. Flow Rate
        AppMain.DGvPower.Rows(5).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(988, DsgnActive), 988)) ' Agit. Power
        AppMain.DGvPower.Rows(8).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(990, DsgnActive), 990)) ' Agit. Seal/Tip Speed
        AppMain.DGvPower.Rows(10).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(991, DsgnActive), 991)) ' Agit. Flow Rate 2
        AppMain.DGvPower.Rows(9).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(992, DsgnActive), 992)) ' Agit. Power 2
        AppMain.DGvPower.Rows(12).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(994, DsgnActive), 994)) ' Agit. Seal/Tip Speed 2
        AppMain.DGvPower.Rows(14).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(995, DsgnActive), 995)) ' Agit. Flow Rate 3
        AppMain.DGvPower.Rows(13).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(996, DsgnActive), 996)) ' Agit. Power 3
        AppMain.DGvPower.Rows(15).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(997, DsgnActive), 997)) ' Agit. Seal/Tip Speed 3
        AppMain.DGvPower.Rows(17).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(998, DsgnActive), 998)) ' Agit. Flow Rate 4
        AppMain.DGvPower.Rows(16).Cells(5).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(999, DsgnActive), 999)) ' Agit. Power 4
        AppMain.DGvPower.Rows(3).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1004, DsgnActive), 1004)) ' Agit. Speed
        AppMain.DGvPower.Rows(4).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1005, DsgnActive), 1005)) ' Agit. Torque
        AppMain.DGvPower.Rows(6).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1006, DsgnActive), 1006)) ' Agit. Flow Rate
        AppMain.DGvPower.Rows(5).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(1007, DsgnActive), 1007)) ' Agit. Power
        AppMain.DGvPower.Rows(8).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1009, DsgnActive), 1009)) ' Agit. Seal/Tip Speed
        AppMain.DGvPower.Rows(10).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1010, DsgnActive), 1010)) ' Agit. Flow Rate 2
        AppMain.DGvPower.Rows(9).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(1011, DsgnActive), 1011)) ' Agit. Power 2
        AppMain.DGvPower.Rows(12).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1013, DsgnActive), 1013)) ' Agit. Seal/Tip Speed 2
        AppMain.DGvPower.Rows(14).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1014, DsgnActive), 1014)) ' Agit. Flow Rate 3
        AppMain.DGvPower.Rows(13).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(1015, DsgnActive), 1015)) ' Agit. Power 3
        AppMain.DGvPower.Rows(15).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1016, DsgnActive), 1016)) ' Agit. Seal/Tip Speed 3
        AppMain.DGvPower.Rows(17).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1017, DsgnActive), 1017)) ' Agit. Flow Rate 4
        AppMain.DGvPower.Rows(16).Cells(6).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(1018, DsgnActive), 1018)) ' Agit. Power 4
        AppMain.DGvPower.Rows(3).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1023, DsgnActive), 1023)) ' Agit. Speed
        AppMain.DGvPower.Rows(4).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1024, DsgnActive), 1024)) ' Agit. Torque
        AppMain.DGvPower.Rows(6).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1025, DsgnActive), 1025)) ' Agit. Flow Rate
        AppMain.DGvPower.Rows(5).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(1026, DsgnActive), 1026)) ' Agit. Power
        AppMain.DGvPower.Rows(8).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1028, DsgnActive), 1028)) ' Agit. Seal/Tip Speed
        AppMain.DGvPower.Rows(10).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1029, DsgnActive), 1029)) ' Agit. Flow Rate 2
        AppMain.DGvPower.Rows(9).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(1030, DsgnActive), 1030)) ' Agit. Power 2
        AppMain.DGvPower.Rows(12).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1032, DsgnActive), 1032)) ' Agit. Seal/Tip Speed 2
        AppMain.DGvPower.Rows(14).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1033, DsgnActive), 1033)) ' Agit. Flow Rate 3
        AppMain.DGvPower.Rows(13).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(1034, DsgnActive), 1034)) ' Agit. Power 3
        AppMain.DGvPower.Rows(15).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1035, DsgnActive), 1035)) ' Agit. Seal/Tip Speed 3
        AppMain.DGvPower.Rows(17).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1036, DsgnActive), 1036)) ' Agit. Flow Rate 4
        AppMain.DGvPower.Rows(16).Cells(7).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(1037, DsgnActive), 1037)) ' Agit. Power 4
        AppMain.DGvPower.Rows(3).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1042, DsgnActive), 1042)) ' Agit. Speed
        AppMain.DGvPower.Rows(4).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1043, DsgnActive), 1043)) ' Agit. Torque
        AppMain.DGvPower.Rows(6).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1044, DsgnActive), 1044)) ' Agit. Flow Rate
        AppMain.DGvPower.Rows(5).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(1045, DsgnActive), 1045)) ' Agit. Power
        AppMain.DGvPower.Rows(8).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1047, DsgnActive), 1047)) ' Agit. Seal/Tip Speed
        AppMain.DGvPower.Rows(10).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1048, DsgnActive), 1048)) ' Agit. Flow Rate 2
        AppMain.DGvPower.Rows(9).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(1049, DsgnActive), 1049)) ' Agit. Power 2
        AppMain.DGvPower.Rows(12).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1051, DsgnActive), 1051)) ' Agit. Seal/Tip Speed 2
        AppMain.DGvPower.Rows(14).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1052, DsgnActive), 1052)) ' Agit. Flow Rate 3
        AppMain.DGvPower.Rows(13).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(1053, DsgnActive), 1053)) ' Agit. Power 3
        AppMain.DGvPower.Rows(15).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1054, DsgnActive), 1054)) ' Agit. Seal/Tip Speed 3
        AppMain.DGvPower.Rows(17).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(1055, DsgnActive), 1055)) ' Agit. Flow Rate 4
        AppMain.DGvPower.Rows(16).Cells(8).Value = DecSepUI(StringFromDoubleZeroIsBlankSmallE(AllData(1056, DsgnActive), 1056)) ' Agit. Power 4

        ' Row 11, at offset 11, is shown only for gas dispersion with a positive gas flow. VB's Or
        ' evaluates both sides here. If either condition fails, all eight cells of the row are
        ' cleared, so no values from another design remain.
        If Not GasDispersion(DsgnActive) Or GasFlowKgs(DsgnActive) <= 0 Then
            For i = 1 To 8
                AppMain.DGvPower.Rows(11).Cells(i).Value = ""
            Next
        Else

            ' Loop index i maps to grid column i + 1 and to AllData index 917 + i * 19. For
            ' example, i = 2 writes column 3 from AllData(955). Columns whose ImpSet entry is
            ' False are blanked and not filled.
            For i = 0 To 7
                If ImpSet(i, DsgnActive) Then
                    AppMain.DGvPower.Rows(11).Cells(i + 1).Value = DecSepUI(StringFromDoubleZeroIsBlank(AllData(917 + i * 19, DsgnActive), 917)) ' DCAT
                Else
                    AppMain.DGvPower.Rows(11).Cells(i + 1).Value = ""
                End If
            Next

        End If

        ' This guard keeps the writes to rows 18 and 19 within range. Initialize creates only rows
        ' 0 to 17, so these rows are touched only after the grid has grown to at least 20 rows.
        If AppMain.DGvPower.Rows.Count > 19 Then
            ' The blade-pass rows need all of the following: the local flag, the global
            ' BladePassFrequency switch, and either detailed mechanical design or additional
            ' technical data. The vessel must also be neither three-level nor horizontal.
            If bBPF And BladePassFrequency And (DetailedMechanicalDesign(DsgnActive) Or AdditionalTechnicalData(DsgnActive)) And
               Not ThreeLevelVessel(DsgnActive) And Not HorizontalVessel(DsgnActive) Then
                ' These labels are written here, not in DataGridPowerFlowSetCaptions, because the
                ' two rows exist only conditionally. The values come from the BPF and BPFCS
                ' arrays, one per slot, in grid columns 1 to 8.
                AppMain.DGvPower.Rows(18).Cells(0).Value = "Blade Pass Frq. (Hz)"
                AppMain.DGvPower.Rows(19).Cells(0).Value = "BPF / Critical Speed"
                For i = 0 To 7
                    AppMain.DGvPower.Rows(18).Cells(i + 1).Value = BPF(i, DsgnActive)
                    AppMain.DGvPower.Rows(19).Cells(i + 1).Value = BPFCS(i, DsgnActive)
                Next
            Else
                ' This loop starts at 0 rather than 1, so it also clears the label column. That
                ' way a hidden blade-pass section leaves no captions behind.
                For i = 0 To 8
                    AppMain.DGvPower.Rows(18).Cells(i).Value = ""
                    AppMain.DGvPower.Rows(19).Cells(i).Value = ""
                Next
            End If
        End If

        ' The grid height depends on the current row count, and the column widths depend on the
        ' grid width. Resizing last makes both match the state this fill produced.
        SetSizeAndColumnWidthDGvPowerTable()
    End Sub

    ''' <summary>
    ''' Builds the grid once: it sets the colours, adds 18 empty rows and writes the row labels.
    ''' Later calls return at once, so repeat calls cannot stack extra rows.
    ''' </summary>
    Public Sub DataGridPowerFlowInitialize()
        ' Any existing row counts as "already initialized", so calling this again does not reset
        ' styles or relabel. Captions can still be refreshed separately through
        ' DataGridPowerFlowSetCaptions.
        If AppMain.DGvPower.Rows.Count > 0 Then Exit Sub
        With AppMain.DGvPower
            ' Normal and alternating rows get the same system colours, and their selection colours
            ' match their normal colours. Selecting a cell or row therefore does not change how
            ' the grid looks.
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.Control
            .AlternatingRowsDefaultCellStyle.ForeColor = SystemColors.WindowText
            .AlternatingRowsDefaultCellStyle.SelectionBackColor = SystemColors.Control
            .AlternatingRowsDefaultCellStyle.SelectionForeColor = SystemColors.WindowText
            .RowsDefaultCellStyle.BackColor = SystemColors.Control
            .RowsDefaultCellStyle.ForeColor = SystemColors.WindowText
            .RowsDefaultCellStyle.SelectionBackColor = SystemColors.Control
            .RowsDefaultCellStyle.SelectionForeColor = SystemColors.WindowText
            ' Each of the 18 rows gets nine cells: the label in column 0 and the eight value
            ' columns. This matches the rows 0 to 17 that the fill and caption routines address by
            ' index.
            For i = 1 To 18
                .Rows.Add("", "", "", "", "", "", "", "", "")
            Next i
        End With
        ' The labels can only be written after the rows exist, because
        ' DataGridPowerFlowSetCaptions indexes rows 0 to 17 directly.
        DataGridPowerFlowSetCaptions()

    End Sub

    ''' <summary>
    ''' Empties the value cells in columns 1 to 8 of every row, including any rows beyond 18, and
    ''' keeps the labels in column 0. Layout is suspended while the cells are written.
    ''' ResumeLayout(False) then resumes it without forcing an immediate layout pass.
    ''' </summary>
    Public Sub DataGridPowerFlowBlankCells()
        AppMain.DGvPower.SuspendLayout()
        For j As Integer = 1 To 8
            For i As Integer = 0 To AppMain.DGvPower.Rows.Count - 1
                AppMain.DGvPower.Rows(i).Cells(j).Value = ""
            Next
        Next
        AppMain.DGvPower.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Writes the row labels into column 0. Each label is read from design slot 0 at an index 19
    ''' below the matching column 1 value, so row 3 uses AllData(890) because its value uses 909.
    ''' The same four row swaps as in the fill apply, so row 5 shows label 893 and row 6 shows label
    ''' 892. The grid must already have 18 rows.
    ''' </summary>
    Public Sub DataGridPowerFlowSetCaptions()
        ' The unit system changes only the suffix appended to each label. For example, row 3 reads
        ' "... (rev/s)" in metric and "... (RPM)" otherwise. Rows 0, 1, 2, 7 and 11 get no suffix
        ' in either case.
        If MetricUnits Then
            AppMain.DGvPower.Rows(0).Cells(0).Value = AllData(887, 0) ' Agit. Shaft Power
            AppMain.DGvPower.Rows(1).Cells(0).Value = AllData(888, 0) ' Agit. Shaft Eff
            AppMain.DGvPower.Rows(2).Cells(0).Value = AllData(889, 0) ' Agit Type/Make
            AppMain.DGvPower.Rows(3).Cells(0).Value = AllData(890, 0) & " (rev/s)"
            AppMain.DGvPower.Rows(4).Cells(0).Value = AllData(891, 0) & " (Nm)"
            AppMain.DGvPower.Rows(5).Cells(0).Value = AllData(893, 0) & " (kW)"
            AppMain.DGvPower.Rows(6).Cells(0).Value = AllData(892, 0) & " (m³/s)"
            AppMain.DGvPower.Rows(7).Cells(0).Value = AllData(894, 0)
            AppMain.DGvPower.Rows(8).Cells(0).Value = AllData(895, 0) & " (Nm)"
            AppMain.DGvPower.Rows(9).Cells(0).Value = AllData(897, 0) & " (kW)"
            AppMain.DGvPower.Rows(10).Cells(0).Value = AllData(896, 0) & " (m³/s)"
            AppMain.DGvPower.Rows(11).Cells(0).Value = AllData(898, 0)
            AppMain.DGvPower.Rows(12).Cells(0).Value = AllData(899, 0) & " (Nm)"
            AppMain.DGvPower.Rows(13).Cells(0).Value = AllData(901, 0) & " (kW)"
            AppMain.DGvPower.Rows(14).Cells(0).Value = AllData(900, 0) & " (m³/s)"
            AppMain.DGvPower.Rows(15).Cells(0).Value = AllData(902, 0) & " (Nm)"
            AppMain.DGvPower.Rows(16).Cells(0).Value = AllData(904, 0) & " (kW)"
            AppMain.DGvPower.Rows(17).Cells(0).Value = AllData(903, 0) & " (m³/s)"
        Else
            AppMain.DGvPower.Rows(0).Cells(0).Value = AllData(887, 0) ' Agit. Shaft Power
            AppMain.DGvPower.Rows(1).Cells(0).Value = AllData(888, 0) ' Agit. Shaft Eff
            AppMain.DGvPower.Rows(2).Cells(0).Value = AllData(889, 0) ' Agit Type/Make
            AppMain.DGvPower.Rows(3).Cells(0).Value = AllData(890, 0) & " (RPM)"
            AppMain.DGvPower.Rows(4).Cells(0).Value = AllData(891, 0) & " (lb-ft)"
            AppMain.DGvPower.Rows(5).Cells(0).Value = AllData(893, 0) & " (HP)"
            AppMain.DGvPower.Rows(6).Cells(0).Value = AllData(892, 0) & " (gpm)"
            AppMain.DGvPower.Rows(7).Cells(0).Value = AllData(894, 0)
            AppMain.DGvPower.Rows(8).Cells(0).Value = AllData(895, 0) & " (lb-ft)"
            AppMain.DGvPower.Rows(9).Cells(0).Value = AllData(897, 0) & " (HP)"
            AppMain.DGvPower.Rows(10).Cells(0).Value = AllData(896, 0) & " (gpm)"
            AppMain.DGvPower.Rows(11).Cells(0).Value = AllData(898, 0)
            AppMain.DGvPower.Rows(12).Cells(0).Value = AllData(899, 0) & " (lb-ft)"
            AppMain.DGvPower.Rows(13).Cells(0).Value = AllData(901, 0) & " (HP)"
            AppMain.DGvPower.Rows(14).Cells(0).Value = AllData(900, 0) & " (gpm)"
            AppMain.DGvPower.Rows(15).Cells(0).Value = AllData(902, 0) & " (lb-ft)"
            AppMain.DGvPower.Rows(16).Cells(0).Value = AllData(904, 0) & " (HP)"
            AppMain.DGvPower.Rows(17).Cells(0).Value = AllData(903, 0) & " (gpm)"
        End If
    End Sub

    ''' <summary>
    ''' Uses the global display scale DispScale.
    ''' </summary>
    Public Sub SetSizeAndColumnWidthDGvPowerTable()
        SetSizeAndColumnWidthDGvPowerTable(DispScale)
    End Sub

    ''' <summary>
    ''' The grid is sized before its column widths are set, because SetColumnWidthsDGvPowerTable
    ''' reads the width that SetSizeDGvPowerTable has just assigned. Reversing the order would base
    ''' the columns on the old width.
    ''' </summary>
    Public Sub SetSizeAndColumnWidthDGvPowerTable(ByVal fScale As Double)

        ' Nothing in this method assigns bBPF after this line, so the row addition below is
        ' skipped as written.
        Dim bBPF As Boolean = False

        SetSizeDGvPowerTable(fScale)
        SetColumnWidthsDGvPowerTable()

        ' When the flag is set, at most one row is added per call, and only while the grid has
        ' fewer than 20 rows. Because the height was already computed above, an added row is not
        ' counted until the next resize.
        If bBPF And BladePassFrequency Then
            If AppMain.DGvPower.Rows.Count < 20 Then _
               AppMain.DGvPower.Rows.Add("", "", "", "", "", "", "", "", "")
        End If

    End Sub

    ''' <summary>
    ''' Column 0 takes 20 % of the grid width and each of the eight value columns takes 9.5 %, for
    ''' 96 % in total. For a 1000-pixel grid that gives 200 + 8 × 95 = 960 pixels, leaving 40 pixels
    ''' spare. CInt rounds half to even, so 0.095 × 1010 = 95.95 gives 96.
    ''' </summary>
    Public Sub SetColumnWidthsDGvPowerTable()
        Dim lTotalWidth As Integer = AppMain.DGvPower.Width
        AppMain.DGvPower.Columns(0).Width = CInt(0.2 * lTotalWidth)
        AppMain.DGvPower.Columns(1).Width = CInt(0.095 * lTotalWidth)
        AppMain.DGvPower.Columns(2).Width = CInt(0.095 * lTotalWidth)
        AppMain.DGvPower.Columns(3).Width = CInt(0.095 * lTotalWidth)
        AppMain.DGvPower.Columns(4).Width = CInt(0.095 * lTotalWidth)
        AppMain.DGvPower.Columns(5).Width = CInt(0.095 * lTotalWidth)
        AppMain.DGvPower.Columns(6).Width = CInt(0.095 * lTotalWidth)
        AppMain.DGvPower.Columns(7).Width = CInt(0.095 * lTotalWidth)
        AppMain.DGvPower.Columns(8).Width = CInt(0.095 * lTotalWidth)
    End Sub

    ''' <summary>
    ''' Uses the global display scale DispScale.
    ''' </summary>
    Public Sub SetSizeDGvPowerTable()
        SetSizeDGvPowerTable(DispScale)
    End Sub

    ''' <summary>
    ''' Scales the position, the row height and the maximum width by fScale, and fits the width to
    ''' the right-hand tab control.
    ''' </summary>
    Public Sub SetSizeDGvPowerTable(ByVal fScale As Double)
        AppMain.DGvPower.Location = New Point(CInt(4 * fScale), CInt(4 * fScale))

        ' For example, fScale 1.25 gives 37.5, which CInt rounds to the even value 38.
        Dim lDefaultRowHeight As Integer = CInt(30 * fScale)

        ' The grid takes 97 % of the tab control's width, capped at 1032 pixels times the scale. A
        ' 1200-pixel tab at scale 1 would give 1164, so the cap of 1032 applies.
        Dim lCalcWidth As Integer = CInt(0.97 * AppMain.TabControlRight.Width)
        lCalcWidth = Math.Min(lCalcWidth, CInt(1032 * fScale))
        AppMain.DGvPower.Width = lCalcWidth

        ' The extra row accounts for the column header, which is given the same height below. With
        ' 18 rows at scale 1, the height is 30 × 19 = 570 pixels.
        Dim lCalcHeight As Integer = CInt(lDefaultRowHeight * (AppMain.DGvPower.Rows.Count + 1))
        AppMain.DGvPower.Height = lCalcHeight

        ' The row template covers rows added after this call. The loop that follows resizes the
        ' rows that already exist, since changing the template does not affect them.
        AppMain.DGvPower.RowTemplate.Height = lDefaultRowHeight
        For i As Integer = 0 To AppMain.DGvPower.Rows.Count - 1
            AppMain.DGvPower.Rows(i).Height = lDefaultRowHeight
        Next
        AppMain.DGvPower.ColumnHeadersHeight = lDefaultRowHeight

    End Sub

End Module
