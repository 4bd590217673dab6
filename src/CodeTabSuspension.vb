''' <summary>
''' Shows or hides the gassed suspension result labels for the active design, and resizes the
''' suspension group boxes and table layouts by multiplying fixed base pixel sizes by fScale. Gassed
''' labels appear only when gas dispersion is on and the gas flow is positive. The dissolve-time
''' label also needs soluble solids.
''' </summary>
Module CodeTabSuspension

Public Sub VisibilitySuspensionFormGassedResults()
    Dim Isgas As Boolean = False

    ' A flow of 0.0 hides the gassed results even when dispersion is enabled.
    If Not GasDispersion(DsgnActive) Or GasFlowKgs(DsgnActive) <= 0.0 Then
        Isgas = False
    Else
        Isgas = True
    End If
    AppMain.LB140mainimpgas.Visible = Isgas
    AppMain.LB141ngassed.Visible = Isgas
    AppMain.LB142njsgassed.Visible = Isgas
    AppMain.LB143nnjsgassed.Visible = Isgas
    AppMain.LB144rpmgassed.Visible = Isgas
    AppMain.LB145rpmjsgassed.Visible = Isgas
    AppMain.LB146cloudzgassed.Visible = Isgas
    AppMain.LB147unsuspgassed.Visible = Isgas
    AppMain.LB148suspgassed.Visible = Isgas
    AppMain.LbPjsgValue.Visible = Isgas
    AppMain.Label284.Visible = Isgas

    ' For insoluble solids this label stays hidden whatever the gas state.
    If Not SolidsAreSolubleAD(DsgnActive) Then
        AppMain.LbDissolveTimeGassed.Visible = False
    Else
        AppMain.LbDissolveTimeGassed.Visible = Isgas
    End If

End Sub

Public Sub SetTlpSuspensionResults(ByVal fScale As Double)

    AppMain.GbSolidsSuspension.Size = New Size(Int(647 * fScale), Int(421 * fScale))
    AppMain.TlpSolidsSuspensionResults.Size = New Size(616 * fScale, 388 * fScale)
    AppMain.GbAdditionalNjsMethods.Size = New Size(644 * fScale, 144 * fScale)
    AppMain.TlpAdditionalNjsMethods.Size = New Size(630 * fScale, 99 * fScale)

    Dim RowHeight As Integer = 33 * fScale
    Dim II As Integer

    II = 0
    ' The header row is 25 pixels scaled; with fScale 1.5, CInt(37.5) gives 38.
    AppMain.TlpSolidsSuspensionResults.RowStyles(II).Height = CInt(25 * fScale)
    ' With RowCount 2 this loop does nothing, leaving only the header and last rows.
    For II = 1 To AppMain.TlpSolidsSuspensionResults.RowCount - 2
        AppMain.TlpSolidsSuspensionResults.RowStyles(II).Height = RowHeight
    Next
    '//  last row
    II = AppMain.TlpSolidsSuspensionResults.RowCount - 1
    AppMain.TlpSolidsSuspensionResults.RowStyles(II).Height = CInt(20 * fScale)


    AppMain.TlpSolidsSuspensionResults.ColumnStyles(0).Width = CInt(246 * fScale)
    AppMain.TlpSolidsSuspensionResults.ColumnStyles(1).Width = CInt(185 * fScale)
    AppMain.TlpSolidsSuspensionResults.ColumnStyles(2).Width = CInt(185 * fScale)

    AppMain.TlpAdditionalNjsMethods.ColumnStyles(0).Width = CInt(180 * fScale)
    AppMain.TlpAdditionalNjsMethods.ColumnStyles(1).Width = CInt(126 * fScale)
    AppMain.TlpAdditionalNjsMethods.ColumnStyles(2).Width = CInt(180 * fScale)
    AppMain.TlpAdditionalNjsMethods.ColumnStyles(3).Width = CInt(126 * fScale)

End Sub

End Module
