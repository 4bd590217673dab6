''' <summary>
''' Copies the inputs shown on one input tab from one design's column of the shared
''' AppMainCODE.AllData table into another design's column, with rows as the first index and designs
''' as the second. Column 5 serves as a holding slot: CopyInfoFromActiveTab copies the active design
''' into it, and PasteInfoToActiveTab copies it back into the active design. Which rows move is
''' decided only by the caption of the selected tab in TabControlProcess, through
''' NameOfTheActiveTab. A paste first takes an undo snapshot, then copies, then reruns the
''' heat-transfer, volume, full-calculation, list, form and sketch updates so the active design
''' matches its new inputs. A copy must come before a paste for column 5 to hold the intended rows.
''' </summary>
Module InterfaceCopyPasteTabs

    Public Sub CopyTabInfoBetweenDesigns(ByVal CopyFrom As Integer, ByVal CopyTo As Integer)

        ' The caption is stored in the shared AppMainCODE.ActiveInputTab, so other code reading
        ' that field sees the tab this copy was made for.
        AppMainCODE.ActiveInputTab = InterfaceCopyPasteTabs.NameOfTheActiveTab

        ' An empty caption copies nothing. PasteInfoToActiveTab still takes its undo snapshot and
        ' runs its recalculation afterwards, because this Sub returns no result it could check.
        If AppMainCODE.ActiveInputTab = "" Then
            Return
        End If

        Dim i As Integer

        ' Each Case copies a fixed set of row numbers from column CopyFrom to column CopyTo, and a
        ' caption that matches no Case copies nothing. For example, the "Design" tab with CopyFrom
        ' = 2 and CopyTo = 5 writes AllData(27..33, 2) into AllData(27..33, 5), which is seven
        ' rows, before the single rows below. Several rows belong to more than one tab, so a paste
        ' on either tab overwrites them. Examples are 32 and 85 (Design and Liquids), 44 and 46
        ' (Design, System and others), and 30 (Gas Flow and Sparger).
        Select Case AppMainCODE.ActiveInputTab
            Case "Design"
                ' Rows 27 to 33 include 32, so the single copy of row 32 further down writes the
                ' same value a second time.
                For i = 27 To 33
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                ' Row 2046 is also inside the 2037 to 2046 range copied by the Impeller tab, so
                ' pasting on either tab sets it.
                i = 2046
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 32  'jacket pressure drop in psi
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 85  'agitator geometry
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 650   'Design/Power (on)
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 649   'Design/Power (off)
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                'Impeller
                i = 44  'Imp type
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 46  'Imp type
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)

                ' DT
                For i = 1536 To 1549
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next

            Case "System"
                ' Rows 34 to 46 overlap the Vessel tab's range 39 to 64 at rows 39 to 46, and they
                ' also include rows 44 and 46, which Design, Stages and Draft Tube copy.
                For i = 34 To 46
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                i = 651   'Agitator speed method
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)


            Case "Vessel"
                ' This covers 26 rows, 39 to 64, and so already includes rows 41 and 47, which are
                ' written again below. It also includes rows 63 and 64, which the Heat tab copies
                ' as well.
                For i = 39 To 64
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                i = 1223  'vessel geometry (shape)
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                AllData(47, CopyTo) = AppMainCODE.AllData(47, CopyFrom)  ' vessel volumes

                AllData(34, CopyTo) = AppMainCODE.AllData(47, CopyFrom)  ' liquid level

                AllData(41, CopyTo) = AllData(41, CopyFrom)  ' base clearance

                ' The volume and list updates in this Case act on the active design (DsgnActive),
                ' not on CopyTo. They therefore also run during a plain copy into column 5, when
                ' the active design's data has not changed.
                CodeTabVessel.DisplayTotalVolume()      ' update volumes to fit the definitions in the copied design

                CalcVolumesLevels.UpdateAfterVesselStyleChange()
                'Calculate and Update List View of Designs
                DesignList.CalculateAndLVupdateNoDrawing(AppMainCODE.DsgnActive)
            Case "Process"
                ' Row 65 in this range is also copied by the Thermal tab.
                For i = 65 To 73
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                i = 1087  'Process system
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1088  'Process operation
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 95  ' operating temperature (used only for viscosity)
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 28  'Process fill %
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 29  'Mode of Operation (batch or continous)
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1221     ' residence time (for blending only, use "ResTime" for Mixing!
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1222    'Residence  time Calculation type
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1988    'Process  / Liquid have a free surface
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                ' for the cryst. in precipitation
                i = 2124    'Solubility at Temp 1
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 2125  'solvent gm/gm at Temp 1
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)

                ' Fermentation
                For i = 2094 To 2107
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
            Case "Liquids"
                ' After rows 74 to 94, this Case also copies rows 32 and 85, the same two rows the
                ' Design tab copies.
                For i = 74 To 94
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                ' use process viscosity instead of liquid viscosity
                i = 653  ' replace liq. viscosity with process viscosity

                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)

                i = 1072  ' process specific gravity replace liq.

                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)

                i = 32  ' jacket pressure drop

                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 85  ' agitator geometry

                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)

                ' Liquid Volume or mass ?
                i = 1080
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)

                'specificFC
                i = 1896
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1897
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1993
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1992
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
            Case "Gas Flow"
                ' Gas Flow copies rows 134 to 156, the single rows listed below, and three more
                ' ranges: 2060 to 2062, 2087 to 2094 and 2134 to 2136.
                For i = 134 To 156
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                i = 30  'flow gass %
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1110  'gas velocity
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1111   'gas velocity
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1112    'gas velocity
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1116   'gas flow rate type
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1117   'gas flow rate type
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1118   'gas flow rate type
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1120   'gas flow rate type
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1121   'gas flow rate type
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1124
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1125
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1126
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1127
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1128
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1189
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1899
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                For i = 2060 To 2062
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                For i = 2087 To 2094
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                For i = 2134 To 2136
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i

            Case "Solids"
                ' Row 121 lies inside this range, so the loop first writes the source design's
                ' value into it. The later assignment of "Specify" must stay after the loop, or
                ' the loop would put the copied value back.
                For i = 118 To 133
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                i = 652   'Solids conc
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 31   'flow solids %
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1109    'Solids  fraction
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 121  ' solid loading then specify
                ' The destination always gets the string "Specify" here, whatever the source held.
                ' AllData cells therefore hold mixed types: strings such as this one and, in
                ' PasteInfoToActiveTab, Booleans.
                AllData(i, CopyTo) = "Specify"
                'for the Optional diamete
                i = 1894
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1895
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)

                For i = 2047 To 2049
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i

            Case "Particles"
                i = 31   'flow solids %
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 121  ' solid loading then specify
                ' Unlike the Solids tab, the Particles tab copies row 121 unchanged, so the
                ' source's loading choice carries over.
                AllData(i, CopyTo) = AllData(i, CopyFrom)
                For i = 96 To 117
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i

            ' Two captions lead to the same rows. Rows 1224 to 1231 here are also copied by the
            ' Mechanical tab.
            Case "Drive", "Drives"
                For i = 396 To 475
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                i = 732  'shaft seal type
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                For i = 1224 To 1231  ' RPM specification
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                For i = 1462 To 1469
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                For i = 1858 To 1861
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                i = 1415
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1416
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1424
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1425
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1433
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1434
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1442
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1443
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                ' Gearbox / Hydraulic ?
                i = 1910
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1911
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1912
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1913
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1918
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1919
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1920
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1921
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
            Case "Impellers", "Impeller"
                ' Six ranges cover the impeller data: 213 to 288, 654 to 731, 1743 to 1854, 1865
                ' to 1880, 1901 to 1909 and 2037 to 2046. The two loops after them go over rows
                ' already inside the 1743 and 1865 ranges, so they write the same values again.
                For i = 213 To 288
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                For i = 654 To 731
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                For i = 1743 To 1854
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                For i = 1865 To 1880
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                For i = 1901 To 1909
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                For i = 2037 To 2046
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i

                For i = 1743 To 1822
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                For i = 1865 To 1880
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
            Case "Baffles"
                For i = 289 To 334
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                ' After the rows are copied, the three baffle geometry checkboxes on the main form
                ' are set from the destination column (CopyTo), through ConvertBool.
                For i = 1855 To 1857   ' AndOr <> (m_AppMain geometry)
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                ' These checkbox writes happen during a copy too. On CopyInfoFromActiveTab they
                ' reflect column 5, which has just received the active design's rows 302, 313 and
                ' 324, so the boxes show the same state as the active design.
                AppMainCODE.AppMain.CK032bafflegeo2.Checked = ConvertBool(AppMainCODE.AllData(302, CopyTo))
                AppMainCODE.AppMain.CK033bafflegeo3.Checked = ConvertBool(AppMainCODE.AllData(313, CopyTo))
                AppMainCODE.AppMain.CK034bafflegeo4.Checked = ConvertBool(AppMainCODE.AllData(324, CopyTo))
                AppMainCODE.AppMain.CK034bafflegeo4.Checked = ConvertBool(AppMainCODE.AllData(324, CopyTo))
            Case "Sparger"
                ' Row 30 is shared with the Gas Flow tab, so a Sparger paste also changes what
                ' that tab shows.
                AppMainCODE.AllData(30, CopyTo) = AppMainCODE.AllData(30, CopyFrom)
                For i = 476 To 537
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i

            Case "Heat", "HT System"
                ' Rows 175 to 207 include 176, 177, 182, 188 and 200 to 203, which the Thermal tab
                ' also copies one by one.
                For i = 175 To 207
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                For i = 1706 To 1715  ' nozzle dimensions
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                For i = 1862 To 1864  ' Internal HX type
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                ' Row 33 is copied by both the Heat and Thermal tabs. Rows 63 and 64 also lie in
                ' the Vessel tab's range.
                AppMainCODE.AllData(33, CopyTo) = AppMainCODE.AllData(33, CopyFrom) ' Therm. specify -- want convergence in H
                AppMainCODE.AllData(63, CopyTo) = AppMainCODE.AllData(63, CopyFrom) ' Wall Jacket
                AppMainCODE.AllData(64, CopyTo) = AppMainCODE.AllData(64, CopyFrom) ' Bottom Jacket
                For i = 2052 To 2059  ' Jacket data
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
            Case "Thermal"
                ' Thermal copies rows 1676 to 1705. That range includes 1678 and 1679, which
                ' PasteInfoToActiveTab may overwrite after the copy when heat exchangers are in
                ' use.
                For i = 1676 To 1705
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                AppMainCODE.AllData(33, CopyTo) = AppMainCODE.AllData(33, CopyFrom) ' Therm. specify -- want convergence in H
                AppMainCODE.AllData(1089, CopyTo) = AppMainCODE.AllData(1089, CopyFrom) ' FLAME in chemical mixing
                AppMainCODE.AllData(1742, CopyTo) = AppMainCODE.AllData(1742, CopyFrom) ' SuperVisors
                AppMainCODE.AllData(1862, CopyTo) = AppMainCODE.AllData(1862, CopyFrom) ' Internals Option
                AppMainCODE.AllData(1863, CopyTo) = AppMainCODE.AllData(1863, CopyFrom) ' Internals Option
                AppMainCODE.AllData(1864, CopyTo) = AppMainCODE.AllData(1864, CopyFrom) ' Internals Option
                i = 1892
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1893
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 176
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 177
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 2025
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 65
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 201
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 202
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 203
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 182
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 188
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 200
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
            Case "Stages"
                ' Row 44 is shared with the Design and System tabs.
                AppMainCODE.AllData(44, CopyTo) = AppMainCODE.AllData(44, CopyFrom)
                For i = 335 To 362
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i

            Case "Draft Tube"
                ' Row 46 is shared with the Design and System tabs.
                AppMainCODE.AllData(46, CopyTo) = AppMainCODE.AllData(46, CopyFrom)
                For i = 363 To 395
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
            Case "Blend Time", "Blending"
                ' This copies five rows, 208 to 212, and no other rows.
                For i = 208 To 212
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
            Case "Mechanical"
                ' Several Mechanical rows also belong to other tabs: 1224 to 1231 and 406, 426,
                ' 446 and 466 (Drive), and 39 to 41 (Vessel and System). Row 1494 also lies inside
                ' the 1470 to 1495 range, so it is written twice.
                For i = 1508 To 1511    'Baffles and rakes
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                For i = 1470 To 1495   ' Wear oort
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                For i = 1637 To 1675  '  Wall Mount
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                For i = 1224 To 1231
                    AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                Next i
                ' Jacket dimensions
                i = 406
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 426
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 446
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 466
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1414
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1423
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1432
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1441
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 1108
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                ' Tag nos
                i = 39
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 40
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                i = 41
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)
                'water washing
                i = 1494
                AppMainCODE.AllData(i, CopyTo) = AppMainCODE.AllData(i, CopyFrom)

        End Select
    End Sub
    ''' <summary>
    ''' Fills the holding column 5 with only the rows for the current tab. Rows of other tabs in
    ''' column 5 keep whatever an earlier copy put there, so pasting on a different tab brings back
    ''' that older data.
    ''' </summary>
    Public Sub CopyInfoFromActiveTab()
        CopyTabInfoBetweenDesigns(AppMainCODE.DsgnActive, 5)
    End Sub
    ''' <summary>
    ''' The paste requires column 5 to have been filled by an earlier CopyInfoFromActiveTab on a tab
    ''' with the same caption. Otherwise the rows come from whatever column 5 held.
    ''' </summary>
    Public Sub PasteInfoToActiveTab()

        ' copy all datafrom the temp design to the clipboard
        ' Copy the active design to memory for an easy undo

        InterfaceUndoRedo.UndoMakeCopy()
        ' The undo snapshot is taken just before this copy, so it holds the active design as it
        ' was before the paste.
        CopyTabInfoBetweenDesigns(5, AppMainCODE.DsgnActive)

        ' This block runs only when heat transfer is on for the active design, the selected tab's
        ' Name (not its caption) is "TabHeat2", and ThrmSpecifyAverageT is True. Because And does
        ' not short-circuit, all three tests are evaluated every time.
        If HeatTransfer(AppMainCODE.DsgnActive) And
            (AppMainCODE.AppMain.TabControlProcess.SelectedTab.Name = "TabHeat2") And
            ThrmSpecifyAverageT(AppMainCODE.DsgnActive) Then
            ' HXused becomes True when at least one enabled exchanger's resistance calculation
            ' returns True. And is again non-short-circuiting, so each Calc...HTRes function runs
            ' even when its Heat... flag is False.
            Dim HXused As Boolean = False
            ' Calculate the heat transfer resistances...
            If HeatWallJacket(AppMainCODE.DsgnActive) And CalcWallJacketHTRes(AppMainCODE.DsgnActive) Then
                HXused = True
            End If
            If HeatBottomJacket(AppMainCODE.DsgnActive) And CalcBottomJacketHTRes(AppMainCODE.DsgnActive) Then
                HXused = True
            End If
            If HeatInternals(AppMainCODE.DsgnActive) And CalcTubeHTRes(AppMainCODE.DsgnActive) Then
                HXused = True
            End If
            If HXused Then
                ' When any exchanger qualified, row 1679 is set to True and row 1678 to False,
                ' overriding what the Thermal copy just wrote into those rows.
                AppMainCODE.AllData(1679, AppMainCODE.DsgnActive) = True
                AppMainCODE.AllData(1678, AppMainCODE.DsgnActive) = False
            End If
        End If

        ' Whatever LimitLiquidLevel changes is in place before the bottom and head volumes are
        ' updated. All three steps finish before CalculateAll, so the full recalculation sees the
        ' pasted, adjusted geometry.
        CalcVolumesLevels.LimitLiquidLevel(AppMainCODE.DsgnActive)
        CalcVolumesLevels.UpdateBottomVolume(AppMainCODE.DsgnActive)
        CalcVolumesLevels.UpdateHeadVolume(AppMainCODE.DsgnActive)

        'Recalculate  ALL values for the active design
        CalcAll.CalculateAll(AppMainCODE.DsgnActive)
        'Calculate and Update List View of Designs
        DesignList.CalculateAndLVupdate(AppMainCODE.DsgnActive)
        'Fill m_AppMain form with values from current design
        AllDataToForms.FillFormsFromAllData(AppMainCODE.DsgnActive)

        ' update the mechanical form
        If (NameOfTheActiveTab() = "Mechanical") Then
            ' For the Mechanical tab, the form's visibility is set and the tab's layout resumed
            ' with a pending layout pass. The visibility routine is then called again below for
            ' every tab.
            CodeTabMechanical.VisibilityMechanicalForm()
            AppMainCODE.AppMain.TabMechanical.ResumeLayout(True)
        End If

        ' This call runs whatever tab is selected, so the mechanical form's visibility is
        ' refreshed after every paste.
        CodeTabMechanical.VisibilityMechanicalForm()
        ' draw the tank
        CodeTabDrawing.DrawTankSketch(AppMainCODE.DsgnActive, 0)


    End Sub

    ''' <summary>
    ''' Returns the caption (Text) of the selected process tab, not its Name, so the Case labels in
    ''' CopyTabInfoBetweenDesigns must match the displayed captions exactly. PasteInfoToActiveTab
    ''' compares this result with "Mechanical" for the same reason.
    ''' </summary>
    Public Function NameOfTheActiveTab() As String

        Dim ActiveTabText As String = AppMainCODE.AppMain.TabControlProcess.SelectedTab.Text
        Return ActiveTabText

    End Function
End Module
