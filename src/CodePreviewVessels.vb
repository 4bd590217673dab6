''' <summary>
''' Hides vessel preview panels and, when asked, recalculates the active design once bottom or head
''' style panels close. Bottom panels and head panels form two separate groups, and each visible
''' group triggers its own volume update, full calculation and list row refresh.
''' </summary>
Module CodePreviewVessels
    Public Sub HideGrbVesselStyle()
        ' Any exception while hiding is swallowed, so this call never fails.
        Try
            AppMain.GrbVesselStyle.Visible = False
            AppMain.TlpVesselStyle.Visible = False
            AppMain.PbX_VesselClosePanels.Visible = False
        Catch
        End Try
    End Sub
    Public Sub CloseVesselBottomAndHeadPanelWhenVesselStyleGetsFocus(ByVal Recalculate As Boolean)
        AppMain.PbX_VesselClosePanels.Visible = False
        Call SetPreviewMaxDropDownItems()
        ' With no recalculation requested, all six panels are hidden and nothing is recomputed.
        If Recalculate = False Then
            AppMain.GrbBottomStyles.Visible = False
            AppMain.GrbTopHeadStyles.Visible = False
            AppMain.GrbTankHeadsLeft.Visible = False
            AppMain.GrbTankHeadsRight.Visible = False
            AppMain.GrbBottomsRectangular.Visible = False
            AppMain.GrbHeadsRectangular.Visible = False
            Exit Sub
        End If

        'Only need to recalculate if the bottom or head was visible.
        If AppMain.GrbBottomStyles.Visible Or AppMain.GrbTankHeadsLeft.Visible Or AppMain.GrbBottomsRectangular.Visible Then
            ' Hiding before recalculating means a repeat call finds these panels invisible and
            ' skips the work.
            AppMain.GrbBottomStyles.Visible = False
            AppMain.GrbTankHeadsLeft.Visible = False
            AppMain.GrbBottomsRectangular.Visible = False
            Call UpdateBottomVolume(DsgnActive)
            Call CalculateAll(DsgnActive)
            UpdateOneRowInLvData(DsgnActive)
        End If
        ' If both groups were open, CalculateAll runs twice, once after each volume update.
        If AppMain.GrbTopHeadStyles.Visible Or AppMain.GrbTankHeadsRight.Visible Or AppMain.GrbHeadsRectangular.Visible Then
            AppMain.GrbTopHeadStyles.Visible = False
            AppMain.GrbTankHeadsRight.Visible = False
            AppMain.GrbHeadsRectangular.Visible = False
            Call UpdateHeadVolume(DsgnActive)
            Call CalculateAll(DsgnActive)
            UpdateOneRowInLvData(DsgnActive)
        End If
    End Sub



End Module
