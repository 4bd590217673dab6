' Keeps the impeller tab of the main form in step with the AllData store for the active design.
' Each impeller slot takes an 18-entry block in AllData. The four form slots show the block at
' 213-284, and ImpellerDataSwap trades that block with the one at 656-727, flipping the flag at
' 654. FillImpellerStyleLists rebuilds the four style combo boxes and then, slot by slot, calls
' FillImpellerTypeList and FillImpellerProperties, which read the style and type text that the
' earlier steps left in those boxes. The fill routines raise
' InputValuesAreBeingSetProgrammatically while they work and restore its prior value, and
' TotalImpellerCount sums impeller counts over all eight sets.
Partial Module CodeTabImpellers

    '*****************************************************************************************************
    Public Sub ImpellerDataSwap(ByVal DI As Integer)

        ' The flag at index 654 records which four sets currently sit in the displayed block; it
        ' is inverted on each call, so two calls in a row restore both the data and the flag.
        If ConvertBool(CBool(AllData(654, DI))) Then
            AllData(654, DI) = False

        Else
            AllData(654, DI) = True

        End If

        Dim tempstring As String

        ' Swaps 72 entries, indices 213-284 with 656-727, one by one through tempstring; 72 is
        ' four slots of 18, so for example the slot-1 type at 215 trades places with 658. The flag
        ' at 654 lies outside both ranges and is not moved.
        For INr As Integer = 213 To 284

            tempstring = AllData(INr, DI)
            AllData(INr, DI) = AllData(INr + 443, DI)
            AllData(INr + 443, DI) = tempstring

        Next

        ' Only the active design is on screen, so only then is the display flag mirrored and the
        ' forms reloaded from AllData; swapping any other design changes its data without touching
        ' the form.
        If DI = DsgnActive Then
            ImpellerDisplay5to8 = AllData(654, DI)

            FillFormsFromAllData(DsgnActive)

        End If

    End Sub

    '*****************************************************************************************************
    Public Function TotalImpellerCount(ByVal DI As Integer) As Integer

        ' Counts over all eight sets, 0-based, whichever four are displayed. A set adds its
        ' ImpCount only if it is switched on, has a non-empty type and a positive diameter; VB's
        ' And does not short-circuit, so all three lookups run for every set. Example: set 0 with
        ' count 2 plus set 1 with count 3 but diameter 0 gives 2.
        Dim TotalImpellerCountValue As Integer = 0
        For [IN] As Integer = 0 To 8 - 1 ' use 0 -based numbers
            If AllDataFunctionCalls.ImpSet([IN], DI) And AllDataFunctionCalls.ImpellerTypeAD([IN], DI) <> "" And
              AllDataFunctionCalls.ImpD([IN], DI) > 0 Then
                TotalImpellerCountValue += AllDataFunctionCalls.ImpCount([IN], DI)
            End If
        Next

        Return TotalImpellerCountValue

    End Function


    '********************************************************************
    'Fills the ImpellerType combobox with the appropriate types depending on the impellerstyle selected
    Public Sub FillImpellerTypeList(ByVal SetNr As Integer)
        'SetNr = 1 to 4 (impeller 1 to 4), SetNr = 5 to 8 (impeller 5 to 8)

        Dim OldInputValuesAreBeingSet As Boolean = InputValuesAreBeingSetProgrammatically
        ' The previous value is saved and restored rather than reset to False, because
        ' FillImpellerStyleLists calls this method while holding the flag raised itself; lowering
        ' it here would end that outer protection early.
        InputValuesAreBeingSetProgrammatically = True

        Dim IntCounter As Integer
        Dim SelectedStyle As String
        Dim CBimptype As ComboBox
        Dim IADind As Integer

        ' Slots 1 and 5, 2 and 6, and so on share the same combo boxes. Each slot's style sits one
        ' AllData index before its type (214/215, 232/233, 250/251, 268/269), 18 apart per slot;
        ' an empty style box falls back to the stored style and selects it in the box.
        Select Case SetNr

            Case 1, 5
                SelectedStyle = AppMainCODE.AppMain.CB041impstyle1.Text
                If SelectedStyle = "" Then
                    SelectedStyle = AllData(214, DsgnActive)
                    AppMainCODE.AppMain.CB041impstyle1.SelectedItem = SelectedStyle

                End If

                CBimptype = AppMainCODE.AppMain.CB051imptype1
                IADind = 215

            Case 2, 6
                SelectedStyle = AppMainCODE.AppMain.CB042impstyle2.Text
                If SelectedStyle = "" Then
                    SelectedStyle = AllData(232, DsgnActive)
                    AppMainCODE.AppMain.CB042impstyle2.SelectedItem = SelectedStyle

                End If

                CBimptype = AppMainCODE.AppMain.CB052imptype2
                IADind = 233

            Case 3, 7
                SelectedStyle = AppMainCODE.AppMain.CB043impstyle3.Text
                If SelectedStyle = "" Then
                    SelectedStyle = AllData(250, DsgnActive)
                    AppMainCODE.AppMain.CB043impstyle3.SelectedItem = SelectedStyle

                End If

                CBimptype = AppMainCODE.AppMain.CB053imptype3
                IADind = 251

            Case 4, 8
                SelectedStyle = AppMainCODE.AppMain.CB044impstyle4.Text
                If SelectedStyle = "" Then
                    SelectedStyle = AllData(268, DsgnActive)
                    AppMainCODE.AppMain.CB044impstyle4.SelectedItem = SelectedStyle

                End If

                CBimptype = AppMainCODE.AppMain.CB054imptype4
                IADind = 269

            Case Else


                ' A SetNr outside 1-8 leaves without touching any control or the flag restore
                ' below.
                Exit Sub

        End Select

        ' The drop-down shows 22 rows unless impeller previews are on; with previews on, only the
        ' Viscous, Colloid Mill and Rotor-Stator styles keep 22 and every other style gets 1.
        If Not PreviewImpellers Or SelectedStyle = "Viscous" Or SelectedStyle = "Colloid Mill" Or SelectedStyle = "Rotor-Stator" Then
            CBimptype.MaxDropDownItems = 22

        Else
            CBimptype.MaxDropDownItems = 1

        End If

        ' Items are cleared and re-added each time this point is reached, so the list reflects
        ' only the style chosen now.
        CBimptype.Items.Clear()

        ' Scans catalog entries 1 to 269 and lists, in catalog order, each available entry whose
        ' style equals the selected style text exactly.
        For IntCounter = 1 To 269
            If ImpStyle(IntCounter) = SelectedStyle And ImpAvailable(IntCounter) Then CBimptype.Items.Add(ImpName(IntCounter))

        Next

        ' Keeps the stored type only if it still belongs to the new list; after a style change
        ' that excludes it, the type box is blanked, while the AllData entry itself is not written
        ' here.
        If CBimptype.Items.Contains(AllData(IADind, DsgnActive)) Then
            CBimptype.SelectedItem = AllData(IADind, DsgnActive)

        Else
            CBimptype.Text = ""

        End If

        ' ResumeLayout(False) re-enables layout on the three containers without forcing an
        ' immediate layout pass.
        AppMainCODE.AppMain.TabControlRight.ResumeLayout(False)
        AppMainCODE.AppMain.TabImpellers2.ResumeLayout(False)
        AppMainCODE.AppMain.TlpImpellerForm.ResumeLayout(False)

        ' Hands back the caller's flag value on the normal path.
        InputValuesAreBeingSetProgrammatically = OldInputValuesAreBeingSet

    End Sub

    '********************************************************************
    'Fill all impeller style comboboxes, depending on previously selected options
    Public Sub FillImpellerStyleLists()

        Dim IntCounter As Integer

        ' These flags decide which style names each list offers. Several start True, but the block
        ' of assignments below sets every one of them False except Known and Paddle, and
        ' StirrerCatalog stays 0, which an If treats as False.
        Dim Known As Boolean = True
        Dim ABI As Boolean = True
        Dim Rot As Boolean = True
        Dim Col As Boolean = False
        Dim Bea As Boolean = False
        Dim Pit As Boolean = False
        Dim GF As Boolean = False
        Dim Ph3 As Boolean = False
        Dim Paddle As Boolean = True
        Dim GL As Boolean = True
        Dim Viscous As Boolean = True
        Dim Specialty As Boolean = True
        Dim Newtech As Boolean = True
        Dim UndFundFlow As Boolean = False
        Dim Magnetic As Boolean = True
        Dim Proquip As Boolean = False
        Dim StirrerCatalog As Integer = 0
        Dim Ekato As Boolean = False
        Dim FFS As Boolean = False
        Dim Lightnin As Boolean = False
        Dim Pfaud As Boolean = False
        Dim Phila As Boolean = False
        Dim PPG As Boolean = False
        Dim Stelzer As Boolean = False
        Dim Chem As Boolean = False
        Dim Feda As Boolean = False
        Dim Agimix As Boolean = False
        Dim Mixel As Boolean = False
        Dim Mixion As Boolean = False
        Dim PDM As Boolean = False

        Dim OldInputValuesAreBeingSet As Boolean = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True

        ' After these assignments only Known and Paddle remain True.
        Rot = False
        Col = False
        GF = False
        Ph3 = False
        Pit = False
        ABI = False
        GL = False
        Bea = False
        Viscous = False
        Specialty = False
        Magnetic = False
        Newtech = False
        PDM = False
        Agimix = False
        Chem = False
        UndFundFlow = False
        Ekato = False
        FFS = False
        Lightnin = False
        Pfaud = False
        Phila = False
        Proquip = False
        Stelzer = False
        PPG = False
        Feda = False
        Mixel = False
        Mixion = False

        ' All four style lists are emptied before being rebuilt, so repeated calls do not pile up
        ' duplicate entries.
        AppMainCODE.AppMain.CB041impstyle1.Items.Clear()
        AppMainCODE.AppMain.CB042impstyle2.Items.Clear()
        AppMainCODE.AppMain.CB043impstyle3.Items.Clear()
        AppMainCODE.AppMain.CB044impstyle4.Items.Clear()

        ' Vendor names, when their flags are set, are added ahead of the generic styles and so
        ' head the list.
        If PDM Then
            AppMainCODE.AppMain.CB041impstyle1.Items.Add("PRO-DO-MIX")

        End If
        If Agimix Then
            AppMainCODE.AppMain.CB041impstyle1.Items.Add("Agimix")

        End If
        If Feda Then
            AppMainCODE.AppMain.CB041impstyle1.Items.Add("FEDA")

        End If
        If Pfaud Then
            AppMainCODE.AppMain.CB041impstyle1.Items.Add("Pfaudler")

        End If
        If Mixel Then
            AppMainCODE.AppMain.CB041impstyle1.Items.Add("Mixel")

        End If
        If Mixion Then
            AppMainCODE.AppMain.CB041impstyle1.Items.Add("Mixion")

        End If

        ' With the flags as set above, each list ends up holding only General followed by Disk
        ' Turbine.
        If Known Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("General")
        If Paddle Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Disk Turbine")
        If Bea Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Hydrofoil")
        If GL Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Glass Lined") 'glass lined impellers
        If Viscous Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Viscous")
        If Newtech Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Dispersers")
        If Pit Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Aerator")
        If ABI Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Counterflow")
        If Magnetic Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Magnetic")
        If Specialty Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Specialty (A-M)")
        If Specialty Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Specialty (N-Z)")
        If Rot Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Rotor-Stator")
        If Col Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Colloid Mill")
        If GF Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Axial Flow")
        If Ph3 Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Radial Flow")
        If UndFundFlow Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Commercial")
        If Chem Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Chemineer")
        If StirrerCatalog Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("DeDietrich")
        If Ekato Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Ekato")
        If FFS Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Fusion Fluid")
        If Lightnin Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Lightnin")
        If Phila Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Philadelphia")
        If Proquip Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("ProQuip")
        If Stelzer Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Stelzer")
        If PPG Then AppMainCODE.AppMain.CB041impstyle1.Items.Add("Sumitomo")

        ' Selecting General here means the style box text is not empty when FillImpellerTypeList
        ' runs later, so its fallback to the style stored in AllData is not taken on this path.
        AppMainCODE.AppMain.CB041impstyle1.SelectedItem = "General"
        If PDM Then
            AppMainCODE.AppMain.CB042impstyle2.Items.Add("PRO-DO-MIX")

        End If
        If Agimix Then
            AppMainCODE.AppMain.CB042impstyle2.Items.Add("Agimix")

        End If
        If Feda Then
            AppMainCODE.AppMain.CB042impstyle2.Items.Add("FEDA")

        End If
        If Pfaud Then
            AppMainCODE.AppMain.CB042impstyle2.Items.Add("Pfaudler")

        End If
        If Mixel Then
            AppMainCODE.AppMain.CB042impstyle2.Items.Add("Mixel")

        End If
        If Mixion Then
            AppMainCODE.AppMain.CB042impstyle2.Items.Add("Mixion")

        End If

        If Known Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("General")
        If Paddle Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Disk Turbine")
        If Bea Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Hydrofoil")
        If GL Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Glass Lined") 'glass lined impellers
        If Viscous Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Viscous")
        If Newtech Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Dispersers")
        If Pit Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Aerator")
        If ABI Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Counterflow")
        If Magnetic Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Magnetic")
        If Specialty Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Specialty (A-M)")
        If Specialty Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Specialty (N-Z)")
        If Rot Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Rotor-Stator")
        If Col Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Colloid Mill")
        If GF Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Axial Flow")
        If Ph3 Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Radial Flow")
        If UndFundFlow Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Commercial")
        If Chem Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Chemineer")
        If StirrerCatalog Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("DeDietrich")
        If Ekato Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Ekato")
        If FFS Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Fusion Fluid")
        If Lightnin Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Lightnin")
        If Pfaud Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Pfaudler")
        If Phila Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Philadelphia")
        If Proquip Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("ProQuip")
        If Stelzer Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Stelzer")
        If PPG Then AppMainCODE.AppMain.CB042impstyle2.Items.Add("Sumitomo")

        AppMainCODE.AppMain.CB042impstyle2.SelectedItem = "General"
        If PDM Then
            AppMainCODE.AppMain.CB043impstyle3.Items.Add("PRO-DO-MIX")

        End If
        If Agimix Then
            AppMainCODE.AppMain.CB043impstyle3.Items.Add("Agimix")

        End If
        If Feda Then
            AppMainCODE.AppMain.CB043impstyle3.Items.Add("FEDA")

        End If
        If Pfaud Then
            AppMainCODE.AppMain.CB043impstyle3.Items.Add("Pfaudler")

        End If
        If Mixel Then
            AppMainCODE.AppMain.CB043impstyle3.Items.Add("Mixel")

        End If
        If Mixion Then
            AppMainCODE.AppMain.CB043impstyle3.Items.Add("Mixion")

        End If

        If Known Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("General")
        If Paddle Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Disk Turbine")
        If Bea Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Hydrofoil")
        If GL Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Glass Lined") 'glass lined impellers
        If Viscous Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Viscous")
        If Newtech Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Dispersers")
        If Pit Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Aerator")
        If ABI Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Counterflow")
        If Magnetic Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Magnetic")
        If Specialty Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Specialty (A-M)")
        If Specialty Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Specialty (N-Z)")
        If Rot Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Rotor-Stator")
        If Col Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Colloid Mill")
        If GF Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Axial Flow")
        If Ph3 Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Radial Flow")
        If UndFundFlow Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Commercial")
        If Chem Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Chemineer")
        If StirrerCatalog Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("DeDietrich")
        If Ekato Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Ekato")
        If FFS Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Fusion Fluid")
        If Lightnin Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Lightnin")
        If Pfaud Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Pfaudler")
        If Phila Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Philadelphia")
        If Proquip Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("ProQuip")
        If Stelzer Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Stelzer")
        If PPG Then AppMainCODE.AppMain.CB043impstyle3.Items.Add("Sumitomo")

        AppMainCODE.AppMain.CB043impstyle3.SelectedItem = "General"
        If PDM Then
            AppMainCODE.AppMain.CB044impstyle4.Items.Add("PRO-DO-MIX")

        End If
        If Agimix Then
            AppMainCODE.AppMain.CB044impstyle4.Items.Add("Agimix")

        End If
        If Feda Then
            AppMainCODE.AppMain.CB044impstyle4.Items.Add("FEDA")

        End If
        If Pfaud Then
            AppMainCODE.AppMain.CB044impstyle4.Items.Add("Pfaudler")

        End If
        If Mixel Then
            AppMainCODE.AppMain.CB044impstyle4.Items.Add("Mixel")

        End If
        If Mixion Then
            AppMainCODE.AppMain.CB044impstyle4.Items.Add("Mixion")

        End If

        If Known Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("General")
        If Paddle Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Disk Turbine")
        If Bea Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Hydrofoil")
        If GL Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Glass Lined") 'glass lined impellers
        If Viscous Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Viscous")
        If Newtech Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Dispersers")
        If Pit Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Aerator")
        If ABI Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Counterflow")
        If Specialty Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Specialty (A-M)")
        If Specialty Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Specialty (N-Z)")
        ' In the fourth list Magnetic is added after the two Specialty entries, while the first
        ' three lists add it before them.
        If Magnetic Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Magnetic")
        If Rot Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Rotor-Stator")
        If Col Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Colloid Mill")
        If GF Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Axial Flow")
        If Ph3 Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Radial Flow")
        If UndFundFlow Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Commercial")
        If Chem Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Chemineer")
        If StirrerCatalog Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("DeDietrich")
        If Ekato Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Ekato")
        If FFS Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Fusion Fluid")
        If Lightnin Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Lightnin")
        If Pfaud Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Pfaudler")
        If Phila Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Philadelphia")
        If Proquip Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("ProQuip")
        If Stelzer Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Stelzer")
        If PPG Then AppMainCODE.AppMain.CB044impstyle4.Items.Add("Sumitomo")

        AppMainCODE.AppMain.CB044impstyle4.SelectedItem = "General"

        ' Each slot is filled in the order type list, pump direction, properties:
        ' FillImpellerProperties finds the catalog entry by the type box text, so the type list
        ' must be filled and its item selected first. Only 1-4 are passed, which drive the same
        ' controls that 5-8 would.
        For IntCounter = 1 To 4
            FillImpellerTypeList(IntCounter)
            FillImpellerPumpDir(IntCounter)
            FillImpellerProperties(IntCounter)
        Next

        AppMainCODE.AppMain.TabControlRight.ResumeLayout(False)
        AppMainCODE.AppMain.TabImpellers2.ResumeLayout(False)
        AppMainCODE.AppMain.TlpImpellerForm.ResumeLayout(False)

        ' Restores the value the caller had before this method raised the flag.
        InputValuesAreBeingSetProgrammatically = OldInputValuesAreBeingSet

    End Sub

    '********************************************************************

    '********************************************************************
    Public Sub FillImpellerProperties(ByVal SetNr As Integer) ' setnr should be 1,2,3...

        Dim IADfirstcind As Integer
        Dim IADangleind As Integer
        Dim IADnrind As Integer
        Dim TBbladewidth As TextBox
        Dim TBangle As TextBox
        Dim LBmax1 As Label
        Dim LBmax2 As Label
        Dim LBmax3 As Label
        Dim LBmax4 As Label
        Dim STYLE As String
        Dim TYPE As String
        Dim TBnr As TextBox
        Dim TBfirstc As TextBox
        Dim TBlastc As TextBox

        ' Maps the slot to its AllData indices for first clearance, blade angle and impeller
        ' number, 18 apart per slot, and to that slot's controls; style and type are read from the
        ' combo box text, not from AllData.
        Select Case SetNr

            Case 1, 5


                IADfirstcind = 222
                IADangleind = 223
                IADnrind = 224

                TBbladewidth = AppMainCODE.AppMain.TB091bladewidth1
                TBangle = AppMainCODE.AppMain.TB111bladeangle1
                LBmax1 = AppMainCODE.AppMain.LB240
                LBmax2 = AppMainCODE.AppMain.LB241
                LBmax3 = AppMainCODE.AppMain.LB242
                LBmax4 = AppMainCODE.AppMain.LB243
                STYLE = AppMainCODE.AppMain.CB041impstyle1.Text
                TYPE = AppMainCODE.AppMain.CB051imptype1.Text
                TBnr = AppMainCODE.AppMain.TB121impnr1
                TBfirstc = AppMainCODE.AppMain.TB131firstc1
                TBlastc = AppMainCODE.AppMain.TB141lastc1

            Case 2, 6

                IADfirstcind = 240
                IADangleind = 241
                IADnrind = 242

                TBbladewidth = AppMainCODE.AppMain.TB092bladewidth2
                TBangle = AppMainCODE.AppMain.TB112bladeangle2
                LBmax1 = AppMainCODE.AppMain.LB244
                LBmax2 = AppMainCODE.AppMain.LB245
                LBmax3 = AppMainCODE.AppMain.LB246
                LBmax4 = AppMainCODE.AppMain.LB247
                STYLE = AppMainCODE.AppMain.CB042impstyle2.Text
                TYPE = AppMainCODE.AppMain.CB052imptype2.Text
                TBnr = AppMainCODE.AppMain.TB122impnr2
                TBfirstc = AppMainCODE.AppMain.TB132firstc2
                TBlastc = AppMainCODE.AppMain.TB142lastc2


            Case 3, 7

                IADfirstcind = 258
                IADangleind = 259
                IADnrind = 260

                TBbladewidth = AppMainCODE.AppMain.TB093bladewidth3
                TBangle = AppMainCODE.AppMain.TB113bladeangle3
                LBmax1 = AppMainCODE.AppMain.LB248
                LBmax2 = AppMainCODE.AppMain.LB249
                LBmax3 = AppMainCODE.AppMain.LB250
                LBmax4 = AppMainCODE.AppMain.LB251
                STYLE = AppMainCODE.AppMain.CB043impstyle3.Text
                TYPE = AppMainCODE.AppMain.CB053imptype3.Text
                TBnr = AppMainCODE.AppMain.TB123impnr3
                TBfirstc = AppMainCODE.AppMain.TB133firstc3
                TBlastc = AppMainCODE.AppMain.TB143lastc3

            Case 4, 8

                IADfirstcind = 276
                IADangleind = 277
                IADnrind = 278

                TBbladewidth = AppMainCODE.AppMain.TB094bladewidth4
                TBangle = AppMainCODE.AppMain.TB114bladeangle4
                LBmax1 = AppMainCODE.AppMain.LB252
                LBmax2 = AppMainCODE.AppMain.LB253
                LBmax3 = AppMainCODE.AppMain.LB254
                LBmax4 = AppMainCODE.AppMain.LB255
                STYLE = AppMainCODE.AppMain.CB044impstyle4.Text
                TYPE = AppMainCODE.AppMain.CB054imptype4.Text
                TBnr = AppMainCODE.AppMain.TB124impnr4
                TBfirstc = AppMainCODE.AppMain.TB134firstc4
                TBlastc = AppMainCODE.AppMain.TB144lastc4

            Case Else

                Exit Sub  ' invalid setnr

        End Select

        ' The rule checks take SetNr - 1 because they use 0-based set numbers, so for SetNr 5-8
        ' the rules of sets 5-8 apply to the shared controls. When one impeller is forced, both
        ' the box and AllData are set to 1.
        If OnlyOneImpellerAllowed(SetNr - 1, DsgnActive) Then
            ObjectDisable(TBnr, False, False)
            TBnr.Text = "1"
            AllData(IADnrind, DsgnActive) = "1"

        Else
            ObjectEnable(TBnr, False, False)
            ' The box shows the stored number raised to at least 1, so a stored 0 displays as 1;
            ' the raised value is not written back to AllData.
            TBnr.Text = Math.Max(1, ConvertInt(AllData(IADnrind, DsgnActive)))

        End If

        ' The last-clearance box follows the same 0-based set rule; its stored value is left as it
        ' is either way.
        If SetLastClearanceAllowed(SetNr - 1, DsgnActive) Then
            ObjectEnable(TBlastc, False, False)

        Else
            ObjectDisable(TBlastc, False, True)

        End If

        ' In detailed mechanical design all eight sets are visited, not only this slot. Sets with
        ' hub input get the default blade thickness written to AllData 1743 plus the set index
        ' only while their hub value is 0; sets without hub input have that entry cleared.
        If DetailedMechanicalDesign(DsgnActive) Then

            For INr As Integer = 0 To 8 - 1
                If WDatHubInput(INr, DsgnActive) Then
                    If ImpWDatHub(INr, DsgnActive) = 0 Then
                        AllData(1743 + INr, DsgnActive) = BladeThicknessCalcDfltWD(INr, DsgnActive)

                    End If
                Else
                    AllData(1743 + INr, DsgnActive) = ""

                End If

            Next

        End If

        If STYLE = "Glass Lined" Then AllData(IADfirstcind, DsgnActive) = "" ' glass lined stirrers do not have a first clearance in the database

        Dim cx As Integer

        Dim P1 As Integer
        ' Takes the first catalog entry whose style and name equal the box texts exactly and which
        ' is available. If none matches, for example while the type box is blank, cx keeps its
        ' default 0 and the blade-angle lookups below use index 0.
        For P1 = 1 To 269
            If ImpStyle(P1) = STYLE And ImpAvailable(P1) And ImpName(P1) = TYPE Then
                cx = P1
                Exit For

            End If

        Next P1

        ' The selected impeller has been identified.

        For INr As Integer = 0 To 8 - 1
            ' Every set, not just this slot, is lifted to its minimum first clearance: a stored
            ' value below MinImpC is replaced by MinImpC, while one at or above it is left alone.
            If ImpFirstClearance(INr, DsgnActive) < MinImpC(INr, DsgnActive) Then
                SetImpellerFirstClearance(INr, DsgnActive, MinImpC(INr, DsgnActive))

            End If

        Next

        FillImpellerBladeNrList(SetNr, False) ' no preview yet
        ' Pump direction is filled here as well as in FillImpellerStyleLists, so a direct call for
        ' a single slot refreshes it too.
        FillImpellerPumpDir(SetNr)
        FillImpellerDiskDiameter(SetNr)
        FillImpellerBladeWidth(SetNr)

        ' A fixed angle is shown from column 28 of the catalog row and the box is locked; the
        ' value is not copied into AllData at this point.
        If ArrayImpInfoCalls.ImpBladeAngleFixed(cx) Then  ' impeller cx uses the maximum blade angle listed in impinfo
            TBangle.Text = DecSepUI(ImpInfo(cx, 28))
            ObjectDisable(TBangle, False, False)

        Else ' impeller cx has a default blade angle = Wb/Ds*360
            ObjectEnable(TBangle, False, False)

            ' The catalog default is used only when no angle is stored and the default is
            ' positive, and it is then stored too, so later calls show the stored value even if
            ' the user never edits it; in every other case the stored angle, possibly empty, is
            ' shown.
            If AllData(IADangleind, DsgnActive) = "" And
        ArrayImpInfoCalls.ImpBladeAngleDflt(cx) > 0 Then
                TBangle.Text = DecSepUI(ArrayImpInfoCalls.ImpBladeAngleDflt(cx))
                AllData(IADangleind, DsgnActive) = ArrayImpInfoCalls.ImpBladeAngleDflt(cx)

            Else
                TBangle.Text = DecSepUI(AllData(IADangleind, DsgnActive))

            End If

        End If

        ' Labels are refreshed last, after the number, clearance, blade and angle fields above
        ' have been settled.
        FillImpellerFormLabels() ' adjust impeller types, set numbers, diameters and thicknesses to be used

        ' Same layout resume as in the other fill routines, done once the slot's controls are
        ' final.
        AppMainCODE.AppMain.TabControlRight.ResumeLayout(False)
        AppMainCODE.AppMain.TabImpellers2.ResumeLayout(False)
        AppMainCODE.AppMain.TlpImpellerForm.ResumeLayout(False)

    End Sub

End Module
