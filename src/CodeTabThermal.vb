''' <summary>
''' Shows and hides controls on AppMain's thermal tab to match the active design, indexed by
''' DsgnActive, and the user's current check box and radio button choices. VisibilityThermalForm
''' reads design flags and form states, toggles the visibility of labels and text boxes, and
''' collapses or sizes rows of the flow-rate table. It calls RequireInputForNrStreams to decide
''' whether the stream-count fields apply. FillThermalDropDownLists seeds two combo boxes with a
''' water reference value for the current unit system. Neither keeps state of its own, so each
''' result reflects the shared globals (AppMain, DsgnActive, MetricUnits, DispScale) only as they
''' stood at the time of the call.
''' </summary>
Module CodeTabThermal
    ''' <summary>
    ''' Works in one pass. It first exits early for designs that don't qualify, then handles the
    ''' viscosity exponent controls and the thermal-fluid and flow-rate rows, and finally runs one
    ''' block with the same structure for each heat-transfer surface: walls, bottom and coils.
    ''' </summary>
    Public Sub VisibilityThermalForm()
        Dim ObjState As Boolean
        ' Table row height scaled for the display. At a DispScale of 2 a row is 66 high. A
        ' fractional product is rounded when stored as Integer, so 33 × 1.25 = 41.25 becomes 41.
        Dim RowHeight As Integer = 33 * DispScale

        ' These two labels are hidden on every call, before the early exit, so they stay hidden on
        ' both paths.
        AppMain.LbThrmHeatGenTotal.Visible = False
        AppMain.LbThrmHeatGenTotalValue.Visible = False

        ' Or evaluates both flags. The groups are hidden when heat transfer is off or the vessel
        ' is not cylindrical. The exit comes before SuspendLayout, so no ResumeLayout is left
        ' unmatched.
        If Not HeatTransfer(DsgnActive) Or Not CylindricalVessel(DsgnActive) Then
            AppMain.GrbThermalFlowRates.Visible = False
            AppMain.GrbThermalPrimaryLiquid.Visible = False
            AppMain.GrbThermalProcess.Visible = False
            Exit Sub
        End If

        ' Layout is held back so the many visibility and row-height changes below cause a single
        ' layout pass at ResumeLayout(True), instead of one per change.
        AppMain.TabThermal.SuspendLayout()

        AppMain.GrbThermalFlowRates.Visible = True
        AppMain.GrbThermalPrimaryLiquid.Visible = True
        AppMain.GrbThermalProcess.Visible = True

        ' The exponent label pair and combo box appear only when the viscosity temperature effect
        ' is not the standard one.
        If ViscTemperatureEffectStandard(DsgnActive) Then
            AppMain.LbViscExponent.Visible = False
            AppMain.LbViscExponent2.Visible = False
            AppMain.CBViscTempExpB.Visible = False
        Else
            AppMain.LbViscExponent.Visible = True
            AppMain.LbViscExponent2.Visible = True
            AppMain.CBViscTempExpB.Visible = True
        End If

        ' In average-temperature mode the thermal-fluid property inputs and the per-stream flow
        ' labels are hidden and their table rows are collapsed.
        If AppMain.RbThrmAverageTemperature.Checked Then
            ObjState = False
            AppMain.LbHTRThermalFluid.Visible = ObjState
            AppMain.LbThermalFdensity.Visible = ObjState
            AppMain.LbThermalFviscosity.Visible = ObjState
            AppMain.LbThermalFconductivity.Visible = ObjState
            AppMain.LbThermalFheatCapacity.Visible = ObjState
            AppMain.TbThermalFdensity.Visible = ObjState
            AppMain.TbThermalFviscosity.Visible = ObjState
            AppMain.TbThermalFconductivity.Visible = ObjState
            AppMain.TbThermalFheatCapacity.Visible = ObjState

            ' A height of 0 collapses a row of the flow-rate table. Rows 1 and 3 through 6 are
            ' zeroed here, while rows 0 and 2 keep whatever height they already have.
            AppMain.TlpThermalFlowRates.RowStyles(1).Height = 0.0
            For n = 3 To 6
                AppMain.TlpThermalFlowRates.RowStyles(n).Height = 0.0
            Next
            AppMain.LbThrmInletT.Visible = ObjState
            AppMain.LbThrmOutflowT.Visible = ObjState
            AppMain.LbThrmTotalFlow.Visible = ObjState
            AppMain.LbThrmNrStreams.Visible = ObjState
            AppMain.LbThrmFlowStream.Visible = ObjState

            AppMain.CkCustomFilmHTCadjustment.Visible = True
        Else
            ' In flow mode the fluid properties are shown and rows 1 to 4 get RowHeight. Rows 5
            ' and 6 carry the stream-count labels, so their height follows
            ' RequireInputForNrStreams.
            ObjState = True
            AppMain.LbHTRThermalFluid.Visible = ObjState
            AppMain.LbThermalFdensity.Visible = ObjState
            AppMain.LbThermalFviscosity.Visible = ObjState
            AppMain.LbThermalFconductivity.Visible = ObjState
            AppMain.LbThermalFheatCapacity.Visible = ObjState

            AppMain.TbThermalFdensity.Visible = ObjState
            AppMain.TbThermalFviscosity.Visible = ObjState
            AppMain.TbThermalFconductivity.Visible = ObjState
            AppMain.TbThermalFheatCapacity.Visible = ObjState

            For n = 1 To 4
                AppMain.TlpThermalFlowRates.RowStyles(n).Height = RowHeight
            Next
            AppMain.LbThrmInletT.Visible = ObjState
            AppMain.LbThrmOutflowT.Visible = ObjState
            AppMain.LbThrmTotalFlow.Visible = ObjState

            ' Example: if only the wall jacket has both its resistance calculation and its heating
            ' enabled, the function returns True and rows 5 and 6 open to RowHeight. Otherwise
            ' they collapse to 0.
            If RequireInputForNrStreams(DsgnActive) Then
                AppMain.LbThrmNrStreams.Visible = ObjState
                AppMain.LbThrmFlowStream.Visible = ObjState

                For n = 5 To 6
                    AppMain.TlpThermalFlowRates.RowStyles(n).Height = RowHeight
                Next
            Else
                AppMain.LbThrmNrStreams.Visible = False
                AppMain.LbThrmFlowStream.Visible = False

                For n = 5 To 6
                    AppMain.TlpThermalFlowRates.RowStyles(n).Height = 0.0
                Next
            End If

            AppMain.CkCustomFilmHTCadjustment.Visible = ObjState
        End If

        ' Whatever branch ran above, both custom-adjustment check boxes end up visible.
        AppMain.CkCustomHTrateAdjustment.Visible = True
        AppMain.CkCustomFilmHTCadjustment.Visible = True

        ' Each surface has three states. If its check box is off, all eight controls are hidden.
        ' If it is on in average mode, only the fluid-temperature box and the optional adjustment
        ' boxes show. If it is on in flow mode, the inlet, outflow and total-flow fields show as
        ' well, with the stream-count pair depending on RequireInputForNrStreams.
        If AppMain.CkThermalWalls.Checked Then
            If AppMain.RbThrmAverageTemperature.Checked Then
                ObjState = True
                AppMain.TB253wallhtfluidtemp.Visible = ObjState
                ' In average mode the fluid-temperature box is passed to ObjectEnable. In flow
                ' mode the same box stays visible but is passed to ObjectDisable.
                ObjectEnable(AppMain.TB253wallhtfluidtemp, False, False)
                ' The effectiveness and film-calibration boxes follow the design's
                ' custom-adjustment flags, not the temperature mode.
                AppMain.TbThrmEffectivenessWalls.Visible = CustomAdjustHTrateEnabled(DsgnActive)
                AppMain.TbFilmHtcCalibrationWalls.Visible = CustomAdjustFilmHTCenabled(DsgnActive)

                ObjState = False
                AppMain.TbThrmInletTWall.Visible = ObjState
                AppMain.LbThrmOutflowTWall.Visible = ObjState
                AppMain.TbThrmTotalFlowWall.Visible = ObjState
                AppMain.TbThrmNrStreamsWall.Visible = ObjState
                AppMain.LbThrmFlowStreamWall.Visible = ObjState
            Else
                ObjState = True
                AppMain.TB253wallhtfluidtemp.Visible = ObjState
                ObjectDisable(AppMain.TB253wallhtfluidtemp, False, False)
                AppMain.TbThrmEffectivenessWalls.Visible = CustomAdjustHTrateEnabled(DsgnActive)
                AppMain.TbFilmHtcCalibrationWalls.Visible = CustomAdjustFilmHTCenabled(DsgnActive)

                AppMain.TbThrmInletTWall.Visible = ObjState
                AppMain.LbThrmOutflowTWall.Visible = ObjState
                AppMain.TbThrmTotalFlowWall.Visible = ObjState

                If RequireInputForNrStreams(DsgnActive) Then
                    AppMain.TbThrmNrStreamsWall.Visible = ObjState
                    AppMain.LbThrmFlowStreamWall.Visible = ObjState
                Else
                    AppMain.TbThrmNrStreamsWall.Visible = False
                    AppMain.LbThrmFlowStreamWall.Visible = False
                End If
            End If
        Else
            ' With the walls check box off, the whole wall column is hidden regardless of the
            ' temperature mode.
            ObjState = False
            AppMain.TB253wallhtfluidtemp.Visible = ObjState
            AppMain.TbThrmEffectivenessWalls.Visible = ObjState
            AppMain.TbFilmHtcCalibrationWalls.Visible = ObjState
            AppMain.TbThrmInletTWall.Visible = ObjState
            AppMain.LbThrmOutflowTWall.Visible = ObjState
            AppMain.TbThrmTotalFlowWall.Visible = ObjState
            AppMain.TbThrmNrStreamsWall.Visible = ObjState
            AppMain.LbThrmFlowStreamWall.Visible = ObjState
        End If

        ' Same three-state pattern as the walls, applied to the bottom controls.
        If AppMain.CkThermalBottom.Checked Then
            If AppMain.RbThrmAverageTemperature.Checked Then
                ObjState = True
                AppMain.TB258bottomhtfluidtemp.Visible = ObjState
                ObjectEnable(AppMain.TB258bottomhtfluidtemp, False, False)
                AppMain.TbThrmEffectivenessBottom.Visible = CustomAdjustHTrateEnabled(DsgnActive)
                AppMain.TbFilmHtcCalibrationBottom.Visible = CustomAdjustFilmHTCenabled(DsgnActive)

                ObjState = False
                AppMain.TbThrmInletTBottom.Visible = ObjState
                AppMain.LbThrmOutflowTBottom.Visible = ObjState
                AppMain.TbThrmTotalFlowBottom.Visible = ObjState
                AppMain.TbThrmNrStreamsBottom.Visible = ObjState
                AppMain.LbThrmFlowStreamBottom.Visible = ObjState
            Else
                ObjState = True
                AppMain.TB258bottomhtfluidtemp.Visible = ObjState
                ObjectDisable(AppMain.TB258bottomhtfluidtemp, False, False)
                AppMain.TbThrmEffectivenessBottom.Visible = CustomAdjustHTrateEnabled(DsgnActive)
                AppMain.TbFilmHtcCalibrationBottom.Visible = CustomAdjustFilmHTCenabled(DsgnActive)

                AppMain.TbThrmInletTBottom.Visible = ObjState
                AppMain.LbThrmOutflowTBottom.Visible = ObjState
                AppMain.TbThrmTotalFlowBottom.Visible = ObjState

                If RequireInputForNrStreams(DsgnActive) Then
                    AppMain.TbThrmNrStreamsBottom.Visible = ObjState
                    AppMain.LbThrmFlowStreamBottom.Visible = ObjState
                Else
                    AppMain.TbThrmNrStreamsBottom.Visible = False
                    AppMain.LbThrmFlowStreamBottom.Visible = False
                End If
            End If
        Else
            ObjState = False
            AppMain.TB258bottomhtfluidtemp.Visible = ObjState
            AppMain.TbThrmEffectivenessBottom.Visible = ObjState
            AppMain.TbFilmHtcCalibrationBottom.Visible = ObjState
            AppMain.TbThrmInletTBottom.Visible = ObjState
            AppMain.LbThrmOutflowTBottom.Visible = ObjState
            AppMain.TbThrmTotalFlowBottom.Visible = ObjState
            AppMain.TbThrmNrStreamsBottom.Visible = ObjState
            AppMain.LbThrmFlowStreamBottom.Visible = ObjState
        End If

        ' Same three-state pattern again, applied to the coil controls.
        If AppMain.CkThermalCoils.Checked Then
            If AppMain.RbThrmAverageTemperature.Checked Then
                ObjState = True
                AppMain.TB269coilhtfluidtemp.Visible = ObjState
                ObjectEnable(AppMain.TB269coilhtfluidtemp, False, False)
                AppMain.TbThrmEffectivenessCoils.Visible = CustomAdjustHTrateEnabled(DsgnActive)
                AppMain.TbFilmHtcCalibrationCoils.Visible = CustomAdjustFilmHTCenabled(DsgnActive)

                ObjState = False
                AppMain.TbThrmInletTCoils.Visible = ObjState
                AppMain.LbThrmOutflowTCoils.Visible = ObjState
                AppMain.TbThrmTotalFlowCoils.Visible = ObjState
                AppMain.TbThrmNrStreamsCoils.Visible = ObjState
                AppMain.LbThrmFlowStreamCoils.Visible = ObjState
            Else
                ObjState = True
                AppMain.TB269coilhtfluidtemp.Visible = ObjState
                ObjectDisable(AppMain.TB269coilhtfluidtemp, False, False)
                AppMain.TbThrmEffectivenessCoils.Visible = CustomAdjustHTrateEnabled(DsgnActive)
                AppMain.TbFilmHtcCalibrationCoils.Visible = CustomAdjustFilmHTCenabled(DsgnActive)

                AppMain.TbThrmInletTCoils.Visible = ObjState
                AppMain.LbThrmOutflowTCoils.Visible = ObjState
                AppMain.TbThrmTotalFlowCoils.Visible = ObjState

                If RequireInputForNrStreams(DsgnActive) Then
                    AppMain.TbThrmNrStreamsCoils.Visible = ObjState
                    AppMain.LbThrmFlowStreamCoils.Visible = ObjState
                Else
                    AppMain.TbThrmNrStreamsCoils.Visible = False
                    AppMain.LbThrmFlowStreamCoils.Visible = False
                End If
            End If
        Else
            ObjState = False
            AppMain.TB269coilhtfluidtemp.Visible = ObjState
            AppMain.TbThrmEffectivenessCoils.Visible = ObjState
            AppMain.TbFilmHtcCalibrationCoils.Visible = ObjState
            AppMain.TbThrmInletTCoils.Visible = ObjState
            AppMain.LbThrmOutflowTCoils.Visible = ObjState
            AppMain.TbThrmTotalFlowCoils.Visible = ObjState
            AppMain.TbThrmNrStreamsCoils.Visible = ObjState
            AppMain.LbThrmFlowStreamCoils.Visible = ObjState
        End If

        ' Passing True applies the pending layout at once, so the collapsed and resized rows take
        ' effect immediately.
        AppMain.TabThermal.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Returns True when at least one of three surfaces (internal tubes, wall jacket, bottom
    ''' jacket) has both its heat-transfer resistance calculation and its heating enabled for design
    ''' DI. If no pair is fully enabled, it returns False.
    ''' </summary>
    Public Function RequireInputForNrStreams(DI As Integer) As Boolean
        Dim RetVal As Boolean = False
        ' And does not short-circuit, so both flags are read in each pair. Once RetVal is True,
        ' later lines never reset it to False.
        If CalcTubeHTRes(DI) And HeatInternals(DI) Then RetVal = True
        If CalcWallJacketHTRes(DI) And HeatWallJacket(DI) Then RetVal = True
        If CalcBottomJacketHTRes(DI) And HeatBottomJacket(DI) Then RetVal = True
        Return RetVal
    End Function

    ''' <summary>
    ''' Each combo box gets a single "(Water)" entry whose figure matches the unit system selected
    ''' by MetricUnits.
    ''' </summary>
    Public Sub FillThermalDropDownLists()
        If MetricUnits Then
            ' Items are cleared before adding, so repeated calls, such as after a change of units,
            ' leave exactly one entry rather than piling up duplicates.
            AppMain.CB024heatcapacity.Items.Clear()
            AppMain.CB024heatcapacity.Items.Add("4182 (Water)")
        Else
            AppMain.CB024heatcapacity.Items.Clear()
            AppMain.CB024heatcapacity.Items.Add("0.9989 (Water)")
        End If

        If MetricUnits Then
            AppMain.CB024heatconductivity.Items.Clear()
            AppMain.CB024heatconductivity.Items.Add("0.598 (Water)")
        Else
            AppMain.CB024heatconductivity.Items.Clear()
            AppMain.CB024heatconductivity.Items.Add("0.3455 (Water)")
        End If
    End Sub

    Public Sub SetThermalTlpColumnWidths(fScale As Double)
    End Sub

End Module
