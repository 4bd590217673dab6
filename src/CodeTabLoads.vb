''' <summary>
''' Drives the power-loads tab of the main form for the active design: one routine shows or hides
''' controls according to gas dispersion, two fill labels with total power figures and per-drive
''' load percentages, and one rescales the two layout tables. All of them read per-design values
''' indexed by DsgnActive and write straight to controls on AppMain. DisplayTotalPowerDrawResults
''' runs the power-draw calculation itself before reading AllData, while DisplayMotorLoadDetails
''' only reads values already held. Both display routines blank the gassed totals whenever gas
''' dispersion is off, so those labels end up empty whichever of them runs last.
''' </summary>
Module CodeTabLoads

    Public Sub VisibilityLoadsForm()
        ' The shaft group shows only when this local flag and detailed mechanical design are both
        ' true; as the flag starts False, the Else branch runs and the shaft controls are hidden.
        Dim NoMechanicalForFatigue As Boolean = False
        With AppMain
            ' Layout is suspended so the many visibility and row-height changes below cause a
            ' single layout pass at ResumeLayout.
            .TabPowerLoads.SuspendLayout()

            If NoMechanicalForFatigue And DetailedMechanicalDesign(DsgnActive) Then
                ' Display stuff under TlpLoadsShaft
                .GbLoadsShaft.Visible = True
                .TlpLoadsShaft.Visible = True
            Else
                .TlpLoadsShaft.Visible = False
                .GbLoadsShaft.Visible = False
            End If

            ' Gassed results need gas dispersion and a positive gas flow; row 2 then takes row 1's
            ' height, while a zero height in the Else branch collapses the gassed row.
            If GasDispersion(DsgnActive) And GasFlowKgs(DsgnActive) > 0 Then
                .TlpLoadsDrive.RowStyles(2).Height = .TlpLoadsDrive.RowStyles(1).Height
                .LB124.Visible = True
                .Label9.Visible = True
                .LB122totalpower.Visible = True
                .LB124pgpu.Visible = True
                .LB125pv.Visible = True
                .LB127motorload.Visible = True
                .LbPmassG.Visible = True
                .LbTotalFlowGassed.Visible = True
            Else
                .TlpLoadsDrive.RowStyles(2).Height = 0
                .LB124.Visible = False
                .Label9.Visible = False
                .LB122totalpower.Visible = False
                .LB124pgpu.Visible = False
                .LB125pv.Visible = False
                .LB127motorload.Visible = False
                .LbPmassG.Visible = False
                .LbTotalFlowGassed.Visible = False
                ' Only this branch touches the per-drive gassed load labels; the showing branch
                ' leaves their visibility as it was.
                .LbLoad1G.Visible = False
                .LbLoad2G.Visible = False
                .LbLoad3G.Visible = False
                .LbLoad4G.Visible = False
            End If
            .TabPowerLoads.ResumeLayout()
        End With
    End Sub

    Public Sub DisplayTotalPowerDrawResults()
        ' The calculation for the active design runs before the reads of AllData entries 550 to
        ' 555 below; each formatter also receives the same index as its second argument.
        CalcAll.CalcTotalPowerDrawResults(DsgnActive)
        With AppMain
            .GbLoadsDrive.SuspendLayout()

            .LB122totalpower.Text = DecSepUI(StringFromDoubleZeroIsBlank4Digits(AllData(550, DsgnActive), 550))   ' Total power (all drives) with gas
            .LB123powerungassed.Text = DecSepUI(StringFromDoubleZeroIsBlank4Digits(AllData(551, DsgnActive), 551))
            .LB124pgpu.Text = DecSepUI(StringFromDouble2Digits(AllData(552, DsgnActive), 552))
            .LB125pv.Text = DecSepUI(StringFromDouble(AllData(553, DsgnActive), 553))
            .LB126pvungassed.Text = DecSepUI(StringFromDouble(AllData(554, DsgnActive), 554))
            .LB127motorload.Text = DecSepUI(StringFromDouble(AllData(555, DsgnActive), 555))

            ' Without gas dispersion the gassed values are cleared, while the ungassed ones from
            ' entries 551 and 554 stay shown.
            If GasDispersion(DsgnActive) = False Then
                .LB122totalpower.Text = ""
                .LB124pgpu.Text = ""
                .LB125pv.Text = ""
                .LB127motorload.Text = ""
            End If

            ' An immediate layout is forced only while the TabPower2 tab is selected; otherwise
            ' the pending layout is left for later.
            If AppMain.TabControlRight.SelectedTab.Name = "TabPower2" Then
                .GbLoadsDrive.ResumeLayout(True)
            Else
                .GbLoadsDrive.ResumeLayout(False)
            End If
        End With
    End Sub

    Public Sub DisplayMotorLoadDetails()
        'Currently displayed in report
        With AppMain
            ' Unit suffix for the captions only; the load percentages are ratios and carry no
            ' unit.
            Dim z As String = "HP"
            If MetricUnits Then z = "kW"
            .LB127.Text = "Main Drive (" & DecSepUI(TotalDrivePowerText(DsgnActive)) & z & ")"


            Dim i As Integer = 0
            ' A drive is shown only if it is set and has at least one impeller connected. Its load
            ' is 100 times its power draw over its rating: a draw of 7.5 on a rating of 15 gives
            ' 50, formatted as 50.0%. The ungassed figure uses PDrawDriveTotalPu, the gassed one
            ' PDrawDriveTotalPg.
            If DriveSet(i, DsgnActive) And NrImpellersConnectedToDrive(i, DsgnActive) > 0 Then
                .LBDrive1Caption.Text = "Main Drive (" & DrivePowerText(0, DsgnActive) & z & ")"
                .LbLoad1U.Text = DecSepUI(Format(100 * PDrawDriveTotalPu(i, DsgnActive) / DriveKW(i, DsgnActive), "0.0")) & "%"
                If GasDispersion(DsgnActive) Then
                    .LbLoad1G.Text = DecSepUI(Format(100 * PDrawDriveTotalPg(i, DsgnActive) / DriveKW(i, DsgnActive), "0.0")) & "%"
                Else
                    .LbLoad1G.Text = ""
                End If
            Else
                .LBDrive1Caption.Text = "Main Drive (%)"
                .LbLoad1U.Text = ""
                .LbLoad1G.Text = ""
            End If

            i = 1
            ' Same rules as the main drive, for index 1, with a plain numbered caption when the
            ' drive is not in use.
            If DriveSet(i, DsgnActive) And NrImpellersConnectedToDrive(i, DsgnActive) > 0 Then
                .LBDrive2Caption.Text = "Drive 2" & " (" & DrivePowerText(1, DsgnActive) & z & ")"
                .LbLoad2U.Text = DecSepUI(Format(100 * PDrawDriveTotalPu(i, DsgnActive) / DriveKW(i, DsgnActive), "0.0")) & "%"
                If GasDispersion(DsgnActive) Then
                    .LbLoad2G.Text = DecSepUI(Format(100 * PDrawDriveTotalPg(i, DsgnActive) / DriveKW(i, DsgnActive), "0.0")) & "%"
                Else
                    .LbLoad2G.Text = ""
                End If
            Else
                .LBDrive2Caption.Text = "Drive 2"
                .LbLoad2U.Text = ""
                .LbLoad2G.Text = ""
            End If

            i = 2
            If DriveSet(i, DsgnActive) And NrImpellersConnectedToDrive(i, DsgnActive) > 0 Then
                .LBDrive3Caption.Text = "Drive 3" & " (" & DrivePowerText(2, DsgnActive) & z & ")"
                .LbLoad3U.Text = DecSepUI(Format(100 * PDrawDriveTotalPu(i, DsgnActive) / DriveKW(i, DsgnActive), "0.0")) & "%"
                If GasDispersion(DsgnActive) Then
                    .LbLoad3G.Text = DecSepUI(Format(100 * PDrawDriveTotalPg(i, DsgnActive) / DriveKW(i, DsgnActive), "0.0")) & "%"
                Else
                    .LbLoad3G.Text = ""
                End If
            Else
                .LBDrive3Caption.Text = "Drive 3"
                .LbLoad3U.Text = ""
                .LbLoad3G.Text = ""
            End If

            i = 3
            If DriveSet(i, DsgnActive) And NrImpellersConnectedToDrive(i, DsgnActive) > 0 Then
                .LBDrive4Caption.Text = "Drive 4" & " (" & DrivePowerText(3, DsgnActive) & z & ")"
                .LbLoad4U.Text = DecSepUI(Format(100 * PDrawDriveTotalPu(i, DsgnActive) / DriveKW(i, DsgnActive), "0.0")) & "%"
                If GasDispersion(DsgnActive) Then
                    .LbLoad4G.Text = DecSepUI(Format(100 * PDrawDriveTotalPg(i, DsgnActive) / DriveKW(i, DsgnActive), "0.0")) & "%"
                Else
                    .LbLoad4G.Text = ""
                End If
            Else
                .LBDrive4Caption.Text = "Drive 4"
                .LbLoad4U.Text = ""
                .LbLoad4G.Text = ""
            End If

            ' Repeats the blanking done in DisplayTotalPowerDrawResults, so these labels stay
            ' empty without gas dispersion whichever routine ran last.
            If GasDispersion(DsgnActive) = False Then
                .LB122totalpower.Text = ""
                .LB124pgpu.Text = ""
                .LB125pv.Text = ""
                .LB127motorload.Text = ""
            End If
        End With
    End Sub

    Public Sub SetTlpLoadsColumnWidths(ByVal fScale As Double)
        With AppMain
            ' Base sizes are pixel values at scale 1, where the drive table's columns 213+166+166
            ' and the shaft table's 107+3×151 each add up to the table width. CInt rounds half to
            ' even, so at fScale 1.25 the drive columns become 266, 208 and 208, summing to 682
            ' against a table width of 681.
            .TlpLoadsDrive.Size = New Drawing.Size(CInt(545 * fScale), CInt(374 * fScale))
            .TlpLoadsDrive.ColumnStyles(0).Width = CInt(213 * fScale)
            .TlpLoadsDrive.ColumnStyles(1).Width = CInt(166 * fScale)
            .TlpLoadsDrive.ColumnStyles(2).Width = CInt(166 * fScale)
            .TlpLoadsShaft.Size = New Drawing.Size(CInt(560 * fScale), CInt(158 * fScale))
            .TlpLoadsShaft.ColumnStyles(0).Width = CInt(107 * fScale)
            .TlpLoadsShaft.ColumnStyles(1).Width = CInt(151 * fScale)
            .TlpLoadsShaft.ColumnStyles(2).Width = CInt(151 * fScale)
            .TlpLoadsShaft.ColumnStyles(3).Width = CInt(151 * fScale)
        End With
    End Sub

End Module
