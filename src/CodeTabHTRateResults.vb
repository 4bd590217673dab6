''' <summary>
''' Copies result strings from the shared AllData table into labels on the main form's heat-transfer
''' results tab. UpdateHTRresultsForm refreshes AllData through FillAllDataDesignPretty and then
''' reads only column 1. It fills the normal heat-transfer rows and shows or hides the gassed rows.
''' DisplayHeatBalanceResults reads the column it is given and fills the heat-balance labels,
''' including the gassed ones whose visibility UpdateHTRresultsForm sets.
''' </summary>
Module CodeTabHTRateResults

    Public Const NetHeatToResultForm As Boolean = True

#Region "update Form"

    'update this on every form change
    Public Sub UpdateHTRresultsForm(ByVal DI As Integer)


        ' The caller's index and the comma-checkbox state go only to this fill. DI is then reset
        ' to 1, so every label below reads column 1 whatever index was passed.
        Call FillAllDataDesignPretty(DI, AppMain.TsCommaGUI.Checked)

        'ALL Values display with NO design margin
        DI = 1

        'Results tab
        AppMain.LB160htarea.Text = AllData(623, DI)
        ' Rows 623 to 634 come in three blocks of four: a leading cell, then wall, bottom and
        ' coils.
        AppMain.LB161wall.Text = AllData(624, DI)
        AppMain.LB162bottom.Text = AllData(625, DI)
        AppMain.LB163coils.Text = AllData(626, DI)
        '4 normal calcs

        AppMain.LB164htc.Text = AllData(627, DI)
        AppMain.LB165wall.Text = AllData(628, DI)
        AppMain.LB166bottom.Text = AllData(629, DI)
        AppMain.LB167coils.Text = AllData(630, DI)
        '4 normal calcs

        AppMain.LB168htrate.Text = AllData(631, DI)
        AppMain.LB169wall.Text = AllData(632, DI)
        AppMain.LB170bottom.Text = AllData(633, DI)
        AppMain.LB171coils.Text = AllData(634, DI)


        '4 rows gassed


        If GasDispersion(DI) And GasFlowKgs(DI) > 0 Then
            ' Reached only when GasDispersion(1) is true and GasFlowKgs(1) is above zero, so a
            ' zero gas flow hides the gassed rows even with dispersion on. Rows 640 to 647 follow
            ' the same four-cell layout.
            AppMain.LB177htc.Text = AllData(640, DI)
            AppMain.LB178wall.Text = AllData(641, DI)
            AppMain.LB179bottom.Text = AllData(642, DI)
            AppMain.LB180coils.Text = AllData(643, DI)

            AppMain.LB181htrate.Text = AllData(644, DI)
            AppMain.LB182wall.Text = AllData(645, DI)
            AppMain.LB183bottom.Text = AllData(646, DI)
            AppMain.LB184coils.Text = AllData(647, DI)

            AppMain.LB177htc.Visible = True
            AppMain.LB178wall.Visible = True
            AppMain.LB179bottom.Visible = True
            AppMain.LB180coils.Visible = True
            AppMain.LB181htrate.Visible = True
            AppMain.LB182wall.Visible = True
            AppMain.LB183bottom.Visible = True
            AppMain.LB184coils.Visible = True
            AppMain.Label332.Visible = True
            AppMain.LbHtrCapacityPercentGassed.Visible = True   'for gassed condtions

            ' Only visibility is set here; the text of these heat-balance labels comes from
            ' DisplayHeatBalanceResults.
            AppMain.LbTotalHeatGassed.Visible = True        '2 cells
            AppMain.LbProcessHeatGassed.Visible = True

            AppMain.LbAgitatorHeatGassed.Visible = True

        Else
            AppMain.LB177htc.Visible = False
            AppMain.LB178wall.Visible = False
            AppMain.LB179bottom.Visible = False
            AppMain.LB180coils.Visible = False
            AppMain.LB181htrate.Visible = False
            AppMain.LB182wall.Visible = False
            AppMain.LB183bottom.Visible = False
            AppMain.LB184coils.Visible = False
            AppMain.Label332.Visible = False
            AppMain.LbHtrCapacityPercentGassed.Visible = False

            AppMain.LbTotalHeatGassed.Visible = False
            AppMain.LbProcessHeatGassed.Visible = False

            AppMain.LbAgitatorHeatGassed.Visible = False

            ' Only the eight HTC and rate cells are blanked; the hidden heat-balance labels keep
            ' their last text.
            AppMain.LB177htc.Text = ""
            AppMain.LB178wall.Text = ""
            AppMain.LB179bottom.Text = ""
            AppMain.LB180coils.Text = ""
            AppMain.LB181htrate.Text = ""
            AppMain.LB182wall.Text = ""
            AppMain.LB183bottom.Text = ""
            AppMain.LB184coils.Text = ""
        End If


    End Sub

    ''' <summary>
    ''' Does not refill AllData, so it shows whatever column DI currently holds.
    ''' </summary>
    Public Sub DisplayHeatBalanceResults(ByVal DI As Integer)
        'All values NO margin

        AppMain.LbProcessHeat.Text = AllData(1728, DI)
        AppMain.LbAgitatorHeat.Text = AllData(1729, DI)
        AppMain.LbTotalHeat.Text = AllData(1731, DI)
        AppMain.LbProcessHeatGassed.Text = AllData(1735, DI)
        AppMain.LbAgitatorHeatGassed.Text = AllData(1736, DI)
        AppMain.LbTotalHeatGassed.Text = AllData(1738, DI)

        ' Each first test is combined with False, so rows 1734 and 1741 are never shown. If row
        ' 1733 holds "85", the label shows "85" as is, with no "%" added; if it is empty, the
        ' label is blanked.
        If AllData(1734, DI) <> "" And False Then
            AppMain.LbHtrCapacityPercent.Text = AllData(1734, DI) & "%"
        ElseIf AllData(1733, DI) <> "" And True Then
            AppMain.LbHtrCapacityPercent.Text = AllData(1733, DI)
        Else
            AppMain.LbHtrCapacityPercent.Text = ""
        End If
        If AllData(1741, DI) <> "" And False Then
            AppMain.LbHtrCapacityPercentGassed.Text = AllData(1741, DI) & "%"
        ElseIf AllData(1740, DI) <> "" And True Then
            AppMain.LbHtrCapacityPercentGassed.Text = AllData(1740, DI)
        Else
            AppMain.LbHtrCapacityPercentGassed.Text = ""
        End If

    End Sub


#End Region



End Module
