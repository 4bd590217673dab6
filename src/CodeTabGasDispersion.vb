''' <summary>
''' Fills the gas dispersion labels on the main form for the active design from precomputed arrays,
''' or blanks them all when the design's entry at index 538 is empty or it draws no power.
''' </summary>
Module CodeTabGasDispersion

    Public Sub DisplayGasDispersionResults()

        ' Layout stays suspended while the labels change, so the panel is not laid out again after
        ' each one; the ResumeLayout calls at the end must always follow.
        AppMain.TlpGasDispersion.SuspendLayout()

        ' Display Results
        If AllData(538, DsgnActive) <> "" And TotalPowerDraw(DsgnActive) > 0 Then

            AppMain.LB152mainimpeller.Text = GasDispMainImpeller(DsgnActive)
            AppMain.LB150flowregime.Text = AllData(614, DsgnActive)

            ' holdup

            If GasDispHoldupProcessFluidCond(DsgnActive) > 0 Then
                ' A zero or negative process-fluid holdup blanks the holdup and kla labels, while
                ' impeller and flow regime still show.
                AppMain.LB154processfluidcond.Text = DecSepUI(Format(GasDispHoldupProcessFluidCond(DsgnActive), "0.0%"))
                AppMain.LB155waterstandardcond.Text = DecSepUI(Format(GasDispHoldupWaterStandardCond(DsgnActive), "0.0%"))

                ' Kla

                AppMain.LB156klaprocess.Text = DecSepUI(Format(GasDispKlaProcessFluidCond(DsgnActive), "0.0000"))
                AppMain.LB157klawater.Text = DecSepUI(Format(GasDispKlaWaterStandardCond(DsgnActive), "0.0000"))
            Else
                AppMain.LB154processfluidcond.Text = ""
                AppMain.LB155waterstandardcond.Text = ""
                AppMain.LB156klaprocess.Text = ""
                AppMain.LB157klawater.Text = ""
            End If
        Else
            AppMain.LB152mainimpeller.Text = ""
            AppMain.LB150flowregime.Text = ""
            AppMain.LB154processfluidcond.Text = ""
            AppMain.LB155waterstandardcond.Text = ""
            AppMain.LB156klaprocess.Text = ""
            AppMain.LB157klawater.Text = ""
        End If

        ' Pending layout runs at once only when the gas tab is selected; otherwise it is deferred.
        If AppMain.TabControlRight.SelectedTab.Name = "TabGas2" Then
            AppMain.TlpGasDispersion.ResumeLayout(True)
        Else
            AppMain.TlpGasDispersion.ResumeLayout(False)
        End If

    End Sub

End Module
