''' <summary>
''' Drives the solids tab of the main form: it decides which solid-suspension controls and table
''' rows are shown for the active design, fills the solid material list, and lays out the two solids
''' table panels at a given display scale. All state lives in shared arrays indexed by DsgnActive
''' and in controls on AppMain. FillSolidParticleLists calls FillSolidParticlesData itself before
''' building the list, so a combo box index is also an index into the density array.
''' VisibilitySolidsForm reads per-design flags and the AllData slot 2047 before writing to that
''' slot.
''' </summary>
Module CodeTabSolids
    Public Sub VisibilitySolidsForm()
        ' Row height for the solubility rows, scaled to the display; with DispScale 1.5 this gives
        ' CInt(48.0) = 48 pixels.
        Dim rht As Integer = CInt(32 * DispScale)

        ' The whole solids panel is shown only when the active design has solids suspension on;
        ' otherwise the else branch hides both table panels and both group boxes and shows the
        ' report label.
        If SolidSuspension(DsgnActive) Then
            AppMain.TlpSolidSuspension.Visible = True
            AppMain.TlpSolidSuspensionTop.Visible = True
            AppMain.CkCustomNjsAdjustment.Visible = True
            ' The adjustment value box follows the per-design custom adjustment flag rather than
            ' being always visible.
            AppMain.TbCustomNjsAdjustmentValue.Visible = CustomAdjustNjsEnabled(DsgnActive)

            ' Slot 2047 of AllData holds the viscosity method text for the active design; Trim
            ' lets a padded "Specify" still match.
            Dim vmet As String = AllData(2047, DsgnActive).Trim
            ' Only the "Specify" method lets the user type a slurry viscosity; any other text,
            ' including an empty one, disables the box.
            If vmet = "Specify" Then
                ObjectEnable(AppMain.TbSlurryViscosity, False, False)
            Else
                ObjectDisable(AppMain.TbSlurryViscosity, False, False)
            End If

            ' Rows 5 and 6 hold the solubility and diffusion inputs; they are sized to rht when
            ' the solids dissolve and collapsed to zero height otherwise, with auto-scroll on only
            ' in the taller layout.
            If SolidsAreSolubleAD(DsgnActive) Then
                AppMain.TlpSolidSuspension.AutoScroll = True
                AppMain.TlpSolidSuspension.RowStyles(5).Height = rht
                AppMain.TlpSolidSuspension.RowStyles(6).Height = rht
                AppMain.LbSolubility.Visible = True
                AppMain.CbSolubilityValue.Visible = True
                AppMain.LbSolidsDiffusionC.Visible = True
                AppMain.CbSolidsDiffCvalue.Visible = True
                AppMain.LbDissolvingTimeHMS.Visible = True
                AppMain.LbDissolveTimeUngassed.Visible = True
                AppMain.LbDissolveTimeGassed.Visible = True
            Else
                AppMain.TlpSolidSuspension.AutoScroll = False
                AppMain.LbSolubility.Visible = False
                AppMain.CbSolubilityValue.Visible = False
                AppMain.LbSolidsDiffusionC.Visible = False
                AppMain.CbSolidsDiffCvalue.Visible = False
                AppMain.LbDissolvingTimeHMS.Visible = False
                AppMain.LbDissolveTimeUngassed.Visible = False
                AppMain.LbDissolveTimeGassed.Visible = False
                AppMain.TlpSolidSuspension.RowStyles(5).Height = 0
                AppMain.TlpSolidSuspension.RowStyles(6).Height = 0
            End If


            ' VB's And evaluates both operands. The suspension results group appears only when the
            ' impellers suit suspension and the solid weight is positive; zero or negative weight
            ' shows the report label instead.
            If ImpellersSuitableForSuspension(DsgnActive) And SolidWeight(DsgnActive) > 0 Then
                AppMain.GbSolidsSuspension.Visible = True
                AppMain.LabelSolidsReport.Visible = False

                If (SolidDensity(DsgnActive) > Density(0, DsgnActive) And False And AppMain.TsAdditionalNjsmethods.Checked) Then
                    AppMain.GbAdditionalNjsMethods.Visible = True
                Else
                    AppMain.GbAdditionalNjsMethods.Visible = False
                End If
            Else
                AppMain.GbSolidsSuspension.Visible = False
                AppMain.LabelSolidsReport.Visible = True
                AppMain.GbAdditionalNjsMethods.Visible = False

            End If

            ' Called only on the suspension branch, after the group visibility above has been
            ' decided.
            VisibilitySuspensionFormGassedResults()

        Else
            AppMain.TlpSolidSuspension.Visible = False
            AppMain.TlpSolidSuspensionTop.Visible = False
            AppMain.GbSolidsSuspension.Visible = False
            AppMain.GbAdditionalNjsMethods.Visible = False
            AppMain.LabelSolidsReport.Visible = True
        End If

        ' Runs after either branch: the viscosity method slot is emptied, the listed controls end
        ' hidden, and rows 2 to 6 and 8 end at zero height, whatever the branch above set for
        ' them.
        AllData(2047, DsgnActive) = ""
        AppMain.CbSlurryViscosityMethod.Visible = False
        AppMain.LbSlurryViscosity.Visible = False
        AppMain.LbSlurryViscosity.Visible = False
        AppMain.TbSlurryViscosity.Visible = False
        AppMain.CkCustomNjsAdjustment.Visible = False
        AppMain.TbCustomNjsAdjustmentValue.Visible = False
        AppMain.LbSolidsDissolution.Visible = False
        AppMain.CbSolidsDissolution.Visible = False
        AppMain.LbSolubility.Visible = False
        AppMain.CbSolubilityValue.Visible = False
        AppMain.CbSolidsDiffCvalue.Visible = False
        AppMain.LbSolidsDiffusionC.Visible = False
        AppMain.TlpSolidSuspension.RowStyles(2).Height = 0
        AppMain.TlpSolidSuspension.RowStyles(3).Height = 0
        AppMain.TlpSolidSuspension.RowStyles(4).Height = 0
        AppMain.TlpSolidSuspension.RowStyles(5).Height = 0
        AppMain.TlpSolidSuspension.RowStyles(6).Height = 0
        AppMain.TlpSolidSuspension.RowStyles(8).Height = 0

    End Sub

    Public Sub FillSolidParticleLists()
        Dim icount As Integer
        ' The previous flag is saved and restored rather than reset to False, so a caller that had
        ' already set it keeps it set after this returns.
        Dim iy As Boolean = InputValuesAreBeingSetProgrammatically
        ' While set, code that checks this flag can tell the Items changes below apart from user
        ' input.
        InputValuesAreBeingSetProgrammatically = True

        ' Names are refilled before the list is built so the loop reads current entries.
        FillSolidParticlesData()

        AppMain.CB50solidmaterialname.Items.Clear()
        ' 0 to 16 covers the 17 materials written by FillSolidParticlesData, so the position of an
        ' item in the combo box matches its index in SolidParticleDensity.
        For icount = 0 To 16
            AppMain.CB50solidmaterialname.Items.Add(SolidParticleName(icount))
        Next icount

        InputValuesAreBeingSetProgrammatically = iy

    End Sub

    ''' <summary>
    ''' Fills two parallel arrays: entry i of SolidParticleName pairs with entry i of
    ''' SolidParticleDensity, and both use indexes 0 to 16.
    ''' </summary>
    Public Sub FillSolidParticlesData()
        'sheet Solids_AD tab data 

        SolidParticleName(0) = "Acrylic"
        SolidParticleName(1) = "Aluminum"
        SolidParticleName(2) = "Chromium"
        SolidParticleName(3) = "Copper"
        SolidParticleName(4) = "Glass"
        SolidParticleName(5) = "Graphite"
        SolidParticleName(6) = "Iron"
        SolidParticleName(7) = "Nylon"
        SolidParticleName(8) = "PET"
        SolidParticleName(9) = "Plexiglass"
        SolidParticleName(10) = "PVC"
        SolidParticleName(11) = "Rock Salt"
        SolidParticleName(12) = "Rubber"
        SolidParticleName(13) = "Silica"
        SolidParticleName(14) = "Sugar"
        SolidParticleName(15) = "Teflon"
        SolidParticleName(16) = "Unobtanium"

        ' Densities follow the same order as the names above; reordering one list requires
        ' reordering the other.
        SolidParticleDensity(0) = 1180
        SolidParticleDensity(1) = 2700
        SolidParticleDensity(2) = 7190
        SolidParticleDensity(3) = 8790
        SolidParticleDensity(4) = 2500
        SolidParticleDensity(5) = 2267
        SolidParticleDensity(6) = 7200
        SolidParticleDensity(7) = 1140
        SolidParticleDensity(8) = 1380
        SolidParticleDensity(9) = 1180
        SolidParticleDensity(10) = 1450
        SolidParticleDensity(11) = 2200
        SolidParticleDensity(12) = 1150
        SolidParticleDensity(13) = 2648
        SolidParticleDensity(14) = 1600
        SolidParticleDensity(15) = 2200
        SolidParticleDensity(16) = 22000

    End Sub

    ''' <summary>
    ''' Lays out the two solids table panels and their controls for scale factor fscale; the top
    ''' panel's width drives the other sizes, so it is set first.
    ''' </summary>
    Public Sub SetSolidsTlpColumnWidth(fscale As Double)


        AppMain.TlpSolidSuspensionTop.Width = CInt(610 * fscale)
        ' The lower panel sits directly under the top panel and takes its width; its height fills
        ' the rest of TabControlProcess, less one pixel.
        AppMain.TlpSolidSuspension.Location = New Point(AppMain.TlpSolidSuspensionTop.Location.X, AppMain.TlpSolidSuspensionTop.Location.Y + AppMain.TlpSolidSuspensionTop.Size.Height)
        AppMain.TlpSolidSuspension.Size = New System.Drawing.Size(AppMain.TlpSolidSuspensionTop.Width, AppMain.TabControlProcess.Height - AppMain.TlpSolidSuspension.Location.Y - 1)

        ' Set column widths dynamically
        Dim columnWidth1 As Integer = CInt(0.59 * AppMain.TlpSolidSuspensionTop.Width) ' Adjust the ratio as needed
        ' With fscale 1.25 the width is CInt(762.5) = 762 (CInt rounds halves to even), giving
        ' columns of 450 and 312, which add back to 762.
        Dim columnWidth2 As Integer = CInt(0.41 * AppMain.TlpSolidSuspensionTop.Width) ' Adjust the ratio as needed

        ' Set column widths for TlpSolidSuspension
        AppMain.TlpSolidSuspension.ColumnStyles(0).SizeType = SizeType.Absolute
        AppMain.TlpSolidSuspension.ColumnStyles(0).Width = columnWidth1
        AppMain.TlpSolidSuspension.ColumnStyles(1).SizeType = SizeType.Absolute
        AppMain.TlpSolidSuspension.ColumnStyles(1).Width = columnWidth2

        ' Set column widths for TlpSolidSuspensionTop
        AppMain.TlpSolidSuspensionTop.ColumnStyles(0).SizeType = SizeType.Absolute
        AppMain.TlpSolidSuspensionTop.ColumnStyles(0).Width = columnWidth1
        AppMain.TlpSolidSuspensionTop.ColumnStyles(1).SizeType = SizeType.Absolute
        AppMain.TlpSolidSuspensionTop.ColumnStyles(1).Width = columnWidth2

        ' Scale objects on TlpSolidSuspension
        AppMain.TB049solidsdescription.AutoSize = False
        AppMain.CB50solidmaterialname.AutoSize = False
        AppMain.TbParticleDensity.AutoSize = False
        AppMain.CB348particlediacalc.AutoSize = False
        AppMain.CB051particledia.AutoSize = False
        AppMain.CB283PFSVcalculate.AutoSize = False
        AppMain.TB052particlefsv.AutoSize = False
        AppMain.LB260hinderedsv.AutoSize = False
        AppMain.TB053weightpercent.AutoSize = False
        AppMain.LbWtSolLiqZwtX.AutoSize = False
        AppMain.TB054volumepercent.AutoSize = False
        AppMain.LB261mixturedensity.AutoSize = False
        AppMain.LB262solidsweight.AutoSize = False
        AppMain.CbSlurryViscosityMethod.AutoSize = False
        AppMain.TbSlurryViscosity.AutoSize = False
        AppMain.CbSolidsDissolution.AutoSize = False
        AppMain.CbSolidsDiffCvalue.AutoSize = False
        AppMain.CB80solidsafety.AutoSize = False
        AppMain.TbCustomNjsAdjustmentValue.AutoSize = False

        ' Inputs get 198 by 28 at scale 1; the labels LB260hinderedsv and LbWtSolLiqZwtX use
        ' height 26 instead.
        AppMain.TB049solidsdescription.Size = New System.Drawing.Size(CInt(198 * fscale), CInt(28 * fscale))
        AppMain.CB50solidmaterialname.Size = New System.Drawing.Size(CInt(198 * fscale), CInt(28 * fscale))
        AppMain.TbParticleDensity.Size = New System.Drawing.Size(CInt(198 * fscale), CInt(28 * fscale))
        AppMain.CB348particlediacalc.Size = New System.Drawing.Size(CInt(198 * fscale), CInt(28 * fscale))
        AppMain.CB051particledia.Size = New System.Drawing.Size(CInt(198 * fscale), CInt(28 * fscale))
        AppMain.CB283PFSVcalculate.Size = New System.Drawing.Size(CInt(198 * fscale), CInt(28 * fscale))
        AppMain.TB052particlefsv.Size = New System.Drawing.Size(CInt(198 * fscale), CInt(28 * fscale))
        AppMain.LB260hinderedsv.Size = New System.Drawing.Size(CInt(198 * fscale), CInt(26 * fscale))
        AppMain.TB053weightpercent.Size = New System.Drawing.Size(CInt(198 * fscale), CInt(28 * fscale))
        AppMain.LbWtSolLiqZwtX.Size = New System.Drawing.Size(CInt(198 * fscale), CInt(26 * fscale))
        AppMain.TB054volumepercent.Size = New System.Drawing.Size(CInt(198 * fscale), CInt(28 * fscale))
        AppMain.LB261mixturedensity.Size = New System.Drawing.Size(CInt(198 * fscale), CInt(28 * fscale))
        AppMain.LB262solidsweight.Size = New System.Drawing.Size(CInt(198 * fscale), CInt(28 * fscale))
        AppMain.CbSlurryViscosityMethod.Size = New System.Drawing.Size(CInt(198 * fscale), CInt(28 * fscale))
        AppMain.TbSlurryViscosity.Size = New System.Drawing.Size(CInt(198 * fscale), CInt(28 * fscale))
        AppMain.CbSolidsDissolution.Size = New System.Drawing.Size(CInt(198 * fscale), CInt(28 * fscale))
        AppMain.CbSolidsDiffCvalue.Size = New System.Drawing.Size(CInt(198 * fscale), CInt(28 * fscale))
        AppMain.CB80solidsafety.Size = New System.Drawing.Size(CInt(198 * fscale), CInt(28 * fscale))
        AppMain.TbCustomNjsAdjustmentValue.Size = New System.Drawing.Size(CInt(198 * fscale), CInt(28 * fscale))

    End Sub

End Module
