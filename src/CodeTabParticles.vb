''' <summary>
''' Keeps the particle tab's controls in line with the stored data of the active design.
''' VisibilityParticleForm decides whether the size distribution section applies, using the
''' diameter-calculation combo text and SolidSuspension for DsgnActive. If it applies, a stored
''' method code picks which of three group boxes and radio buttons is shown. For the
''' characteristic-diameter method it calls VisibilityParticleFormCheckBoxes, which copies nine
''' stored flags onto the D10–D90 checkboxes and their value combos. Both routines index AllData by
''' DsgnActive, so it must already point at the design being displayed.
''' </summary>
Friend Module CodeTabParticles
    ''' <summary>
    ''' Shows the section only when the combo text equals "Size Distribution" and the active design
    ''' is a solid suspension; any other pairing hides it.
    ''' </summary>
    Public Sub VisibilityParticleForm()
        'Enables viewing of 'Characteristic diameter data' if 'Size distribution' is selected
        If AppMain.CB348particlediacalc.Text = "Size Distribution" And SolidSuspension(DsgnActive) Then
            AppMain.LbPSDnotApplicable.Visible = False
            AppMain.TlpSizeRangesD.Visible = True
            AppMain.TlpSizeRangesAmt.Visible = True
            AppMain.Label108PSDcaption.Visible = True
            AppMain.LbPSDMethod.Visible = True
            AppMain.RbCharacteristicD.Visible = True
            AppMain.RbSieve.Visible = True
            AppMain.RbSizeRanges.Visible = True
            AppMain.LB058weighteddiameter.Visible = True
            AppMain.WDlabel.Visible = True

            ' The method code in AllData row 1609 decides the panel: "SA" shows the sieve group,
            ' "CD" the characteristic-diameter group, and anything else falls through to size
            ' ranges.
            If AllData(1609, DsgnActive) = "SA" Then
                AppMain.RbSieve.Checked = True
                AppMain.RbCharacteristicD.Checked = False
                AppMain.RbSizeRanges.Checked = False

                AppMain.GbSieveAnalysis.Visible = True
                AppMain.GbCharacteristicDiameters.Visible = False
                AppMain.GbSizeRanges.Visible = False
            ElseIf AllData(1609, DsgnActive) = "CD" Then
                ' The D10–D90 checkboxes are refreshed only on this path, so their state is not
                ' touched while sieve or size-range mode is shown.
                VisibilityParticleFormCheckBoxes()

                AppMain.RbSieve.Checked = False
                AppMain.RbCharacteristicD.Checked = True
                AppMain.RbSizeRanges.Checked = False

                AppMain.GbSieveAnalysis.Visible = False
                AppMain.GbCharacteristicDiameters.Visible = True
                AppMain.GbSizeRanges.Visible = False
            Else
                ' This branch also changes data: an unknown or empty code is overwritten with
                ' "SR". Merely showing the tab can therefore change what is stored for the design.
                AllData(1609, DsgnActive) = "SR"

                AppMain.RbSieve.Checked = False
                AppMain.RbCharacteristicD.Checked = False
                AppMain.RbSizeRanges.Checked = True

                AppMain.GbSieveAnalysis.Visible = False
                AppMain.GbCharacteristicDiameters.Visible = False
                AppMain.GbSizeRanges.Visible = True
            End If
        Else
            ' Besides the labels and radio buttons, all three group boxes are hidden here. The
            ' visible branch sets only one of them visible and the other two hidden, so each group
            ' box's visibility is set on every path.
            AppMain.LbPSDnotApplicable.Visible = True
            AppMain.TlpSizeRangesD.Visible = False
            AppMain.TlpSizeRangesAmt.Visible = False
            AppMain.Label108PSDcaption.Visible = False
            AppMain.LbPSDMethod.Visible = False
            AppMain.RbCharacteristicD.Visible = False
            AppMain.RbSieve.Visible = False
            AppMain.RbSizeRanges.Visible = False
            AppMain.LB058weighteddiameter.Visible = False
            AppMain.WDlabel.Visible = False
            AppMain.GbSizeRanges.Visible = False
            AppMain.GbCharacteristicDiameters.Visible = False
            AppMain.GbSieveAnalysis.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Rows 1568 to 1576 map in order to D10 through D90, one row per 10 % step. Each row is passed
    ''' through ConvertBool. True checks the box and calls ObjectEnable on the matching value combo.
    ''' False unchecks it and calls ObjectDisable.
    ''' </summary>
    Public Sub VisibilityParticleFormCheckBoxes()
        'Characteristic diameter
        If ConvertBool(AllData(1568, DsgnActive)) Then
            AppMain.CkD10.Checked = True
            ObjectEnable(AppMain.CbD10Value, False, False)
        Else
            AppMain.CkD10.Checked = False
            ObjectDisable(AppMain.CbD10Value, False, True)
        End If
        If ConvertBool(AllData(1569, DsgnActive)) Then
            AppMain.CkD20.Checked = True
            ObjectEnable(AppMain.CbD20Value, False, False)
        Else
            AppMain.CkD20.Checked = False
            ObjectDisable(AppMain.CbD20Value, False, True)
        End If
        If ConvertBool(AllData(1570, DsgnActive)) Then
            AppMain.CkD30.Checked = True
            ObjectEnable(AppMain.CbD30Value, False, False)
        Else
            AppMain.CkD30.Checked = False
            ObjectDisable(AppMain.CbD30Value, False, True)
        End If
        If ConvertBool(AllData(1571, DsgnActive)) Then
            AppMain.CkD40.Checked = True
            ObjectEnable(AppMain.CbD40Value, False, False)
        Else
            AppMain.CkD40.Checked = False
            ObjectDisable(AppMain.CbD40Value, False, True)
        End If
        If ConvertBool(AllData(1572, DsgnActive)) Then
            AppMain.CkD50.Checked = True
            ObjectEnable(AppMain.CbD50Value, False, False)
        Else
            AppMain.CkD50.Checked = False
            ObjectDisable(AppMain.CbD50Value, False, True)
        End If
        If ConvertBool(AllData(1573, DsgnActive)) Then
            AppMain.CkD60.Checked = True
            ObjectEnable(AppMain.CbD60Value, False, False)
        Else
            AppMain.CkD60.Checked = False
            ObjectDisable(AppMain.CbD60Value, False, True)
        End If
        If ConvertBool(AllData(1574, DsgnActive)) Then
            AppMain.CkD70.Checked = True
            ObjectEnable(AppMain.CbD70Value, False, False)
        Else
            AppMain.CkD70.Checked = False
            ObjectDisable(AppMain.CbD70Value, False, True)
        End If
        If ConvertBool(AllData(1575, DsgnActive)) Then
            AppMain.CkD80.Checked = True
            ObjectEnable(AppMain.CbD80Value, False, False)
        Else
            AppMain.CkD80.Checked = False
            ObjectDisable(AppMain.CbD80Value, False, True)
        End If
        If ConvertBool(AllData(1576, DsgnActive)) Then
            AppMain.CkD90.Checked = True
            ObjectEnable(AppMain.CbD90Value, False, False)
        Else
            AppMain.CkD90.Checked = False
            ' D90 is the last of the nine blocks; every one follows the same rule, so adding a
            ' diameter means adding a block with the next AllData row.
            ObjectDisable(AppMain.CbD90Value, False, True)
        End If
    End Sub
End Module
