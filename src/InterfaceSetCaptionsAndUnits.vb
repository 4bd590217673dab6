''' <summary>
''' Rewrites the captions, list-view column headers and unit menu checkmarks on the main form and
''' the scale-up panel so that every shown unit belongs to either the metric or the US system.
''' SetAllCaptionsToCorrectUnits uses its flag to pick one of two full relabelling routines. Each
''' routine first refreshes the dependent drop-down lists and grid captions, then sets the unit
''' checkmarks and writes fixed captions. It then chooses some captions from the active design
''' (indexed by DsgnActive) and from other menu checkmarks, and ends by calling the four shared
''' helpers for heating internals, viscosity, particle size and flow rate. Those helpers read the
''' global MetricUnits rather than any parameter, so MetricUnits must already hold the chosen system
''' before a full relabel runs. The two shaft-caption overloads stand apart and switch the shaft
''' captions between diameter and width wording.
''' </summary>
Module InterfaceSetCaptionsAndUnits

    ''' <summary>
    ''' Entry point for a full unit switch. The flag selects the metric or the US branch, and each
    ''' branch sets the four unit checkmarks (two toolbar items and two menu items, with one of each
    ''' pair checked and its partner cleared) before handing over to the caption routine. The called
    ''' routine sets the same four checkmarks again, so the final menu state is the same either way.
    ''' The flag only picks the branch. The helpers called at the end of either routine still read
    ''' MetricUnits, so a flag that disagrees with MetricUnits leaves captions from both systems on
    ''' screen.
    ''' </summary>
    Public Sub SetAllCaptionsToCorrectUnits(setmetric As Boolean)

        'sets menu - units metric or us and sets captions to the correct units
        If setmetric Then
            'metric units
            AppMain.TsMetric.Checked = True
            AppMain.TsUSunits.Checked = False
            AppMain.MetricToolStripMenuItem.Checked = True
            AppMain.USAToolStripMenuItem.Checked = False
            ' Runs after the checkmarks, so the menu already shows metric while the captions are
            ' being rewritten.
            SetCaptionUnitsMetric()

        Else
            'us units
            AppMain.TsMetric.Checked = False
            AppMain.TsUSunits.Checked = True
            AppMain.MetricToolStripMenuItem.Checked = False
            AppMain.USAToolStripMenuItem.Checked = True
            ' US counterpart of the metric call above; the same checkmark and caption order
            ' applies.
            SetCaptionUnitsUSA()

        End If



    End Sub

    ''' <summary>
    ''' Touches only the four unit checkmarks and no captions. It lets the menu state be brought
    ''' back in line with a unit system without relabelling the form. Its two branches set exactly
    ''' the same values as the branches of SetAllCaptionsToCorrectUnits.
    ''' </summary>
    Public Sub SetUnitCheckmarksToCorrectUnits(setmetric As Boolean)

        'sets menu - units metric or us to make sure the checkmarks are correct
        If setmetric Then
            'metric units
            AppMain.TsMetric.Checked = True
            AppMain.TsUSunits.Checked = False
            AppMain.MetricToolStripMenuItem.Checked = True
            AppMain.USAToolStripMenuItem.Checked = False

        Else
            'us units
            AppMain.TsMetric.Checked = False
            AppMain.TsUSunits.Checked = True
            AppMain.MetricToolStripMenuItem.Checked = False
            AppMain.USAToolStripMenuItem.Checked = True

        End If

    End Sub

    ''' <summary>
    ''' Metric relabelling. The order is: refresh the motor power list, the power-flow grid and the
    ''' heating, thermal and interfacial-tension drop-downs; set the checkmarks; assign fixed metric
    ''' captions; finish with the four shared helpers. Several captions are chosen rather than
    ''' fixed. The speed unit of column 9, the toolbar speed label and the three Nⱼₛ correlation
    ''' captions follow TsSpeedDLinRPM. Pressure captions follow TsPressureBar, head captions follow
    ''' vessel orientation and dimension captions follow vessel style. Jacket width captions follow
    ''' the jacket descriptions, and the transfer-rate caption follows CalculateMTRateAD.
    ''' </summary>
    Public Sub SetCaptionUnitsMetric()

        'metric unit captions
        CodeTabDrive.SetDriveMotorPowerLists()

        ' The power-flow grid is relabelled by its own routine; nothing below assigns that grid's
        ' captions directly.
        CodeTabPower.DataGridPowerFlowSetCaptions()

        'dropdown lists
        CodeTabHeatSystem.FillHTRcomboboxLists()
        ' The thermal and interfacial-tension lists are refilled on every call, whether or not the
        ' unit system actually changed.
        CodeTabThermal.FillThermalDropDownLists()
        CodeTabLiquids.FillInterfacialTensionDropDownList()

        'set menu - units to metric
        AppMain.TsMetric.Checked = True
        AppMain.TsUSunits.Checked = False
        AppMain.MetricToolStripMenuItem.Checked = True
        AppMain.USAToolStripMenuItem.Checked = False

        AppMain.LbBaffleHeight.Text = "Baffle Height (m)"

        ' List-view columns are addressed by position: 3 and 4 get length units, 5 a volume unit,
        ' 9 the speed unit and 10 and 11 power units. Reordering or inserting columns in the
        ' design list would put these headers over the wrong data.
        AppMain.LVdesignlist.Columns(3).Text = "T (m)"
        AppMain.LVdesignlist.Columns(4).Text = "Z (m)"
        AppMain.LVdesignlist.Columns(5).Text = "Vₗ (m³)"
        ' With TsSpeedDLinRPM checked the header reads RPM, otherwise rev/s. Only the metric
        ' routine makes this test; the US routine always writes RPM.
        If AppMain.TsSpeedDLinRPM.Checked Then
            AppMain.LVdesignlist.Columns(9).Text = "RPM"
        Else
            AppMain.LVdesignlist.Columns(9).Text = "rev/s"
        End If
        AppMain.LVdesignlist.Columns(10).Text = "P (kW)"
        AppMain.LVdesignlist.Columns(11).Text = "Motor (kW)"

        AppMain.Label11EffVisc.Text = "Eff. Liq. Visc. (mPa.s)"
        ' Power captions are in kW here and in HP in the US routine. The P/V caption below also
        ' changes its volume base, from m³ to 1000 Gal.
        AppMain.Label12totPu.Text = "Total Power (kW)"
        AppMain.Label13TotPg.Text = "Total Power (g) (kW)"
        AppMain.LB122.Text = "Total Power Draw (kW)"
        AppMain.LB124.Text = "P₉/Pᵤ"
        AppMain.Label4PgPu.Text = "Total P(g)/P(u)"
        AppMain.LB125.Text = "P/V (kW/m³)"
        AppMain.LB127.Text = "Motor Load (%)"

        AppMain.LabelFlowRegimeCaption.Text = "Power Draw"
        AppMain.LB110.Text = "Main Impeller"
        AppMain.LB111.Text = "% Total Power"
        AppMain.LB112.Text = "Reynolds Re"
        AppMain.LB114.Text = "Power Po"
        AppMain.LB117.Text = "Flow Regime"

        ' The addition captions use kg/m³ and mPa.s here; in US units the density caption becomes
        ' a specific gravity with no unit.
        AppMain.Label237additionproperties.Text = "Addition Properties"
        AppMain.Label267additiondensity.Text = "Addition Density (kg/m³)"
        AppMain.Label268additionviscosity.Text = "Addition Viscosity (mPa.s)"

        AppMain.LB130.Text = "Primary Suspension Impeller"
        AppMain.LB131.Text = "N (rev/s)"
        AppMain.LB132.Text = "Nⱼₛ (rev/s)"
        AppMain.LB133.Text = "N/Nⱼₛ"
        AppMain.LB134.Text = "N (RPM)"
        AppMain.LB135.Text = "Nⱼₛ (RPM)"
        ' The three Nⱼₛ correlation captions follow the same RPM or rev/s switch as column 9.
        ' LB131 to LB135 above show both speed units side by side and never change.
        If AppMain.TsSpeedDLinRPM.Checked = True Then
            AppMain.LBcaptionGMB.Text = "Nⱼₛ GMB (RPM)"  'Deel2 6.8.7.13.
            AppMain.LbCaptionCFM.Text = "Nⱼₛ CFM (RPM)"  'Deel2 6.8.7.13.
            AppMain.LBcaptionZwietering.Text = "Nⱼₛ Zwietering (RPM)"  'Deel2 6.8.7.13.
        Else
            AppMain.LBcaptionGMB.Text = "Nⱼₛ GMB (rev/s)"  'Deel2 6.8.7.13.
            AppMain.LbCaptionCFM.Text = "Nⱼₛ CFM (rev/s)"  'Deel2 6.8.7.13.
            AppMain.LBcaptionZwietering.Text = "Nⱼₛ Zwietering (rev/s)"  'Deel2 6.8.7.13.
        End If

        AppMain.LB150.Text = "Flow Regime"

        AppMain.LB151.Text = "Mass Transfer Coefficient  (1/s)"
        AppMain.LB152.Text = "Primary Gas Dispersion Impeller"
        AppMain.LB153.Text = "Gas Holdup"

        ' Heat-transfer summary captions for wall and bottom. The matching internals captions are
        ' set later by SetCaptionsHtrInternals, because their wording depends on which internal
        ' heating type the active design uses.
        AppMain.Label323.Text = "Wall (m²)"
        AppMain.Label324.Text = "Bottom (m²)"
        AppMain.Label326.Text = "Avg Film HT Coefficient"
        ' The film coefficient in J/m²s°C is the same as W/m²°C; the US routine uses BTU/ft²hr°F.
        AppMain.Label327.Text = "Wall (J/m²s°C)"
        AppMain.Label328.Text = "Bottom (J/m²s°C)"
        AppMain.Label330.Text = "Total HT Rate (kW)"
        AppMain.Label347.Text = "Wall Jacket (kW)"
        AppMain.Label348.Text = "Bottom Jacket (kW)"

        ' The design index is capped with Math.Min at 135, so with DsgnActive = 140 the test reads
        ' AllData(47, 135). Only the exact text "Cylindrical - Horizontal" gives left and right
        ' head wording; any other value gives bottom and top wording.
        If AllData(47, Math.Min(DsgnActive, 135)) = "Cylindrical - Horizontal" Then
            AppMain.Label18BottomStyle.Text = "Left Head Style"
            AppMain.Label22topHeadStyle.Text = "Right Head Style"
            AppMain.LB024bottomdepth.Text = "Left Head Depth (m)"
            AppMain.LB025bottomvolume1.Text = "Left Head Volume (m³)"
            AppMain.LB027topheaddepth.Text = "Right Head Depth (m)"
            AppMain.LB028headvolume1.Text = "Right Head Volume (m³)"
        Else 'If volumetype = Vertical orientation
            AppMain.Label18BottomStyle.Text = "Bottom Style"
            AppMain.Label22topHeadStyle.Text = "Top Head Style"
            AppMain.LB024bottomdepth.Text = "Bottom Depth (m)"
            AppMain.LB025bottomvolume1.Text = "Bottom Volume (m³)"
            AppMain.LB027topheaddepth.Text = "Top Head Depth (m)"
            AppMain.LB028headvolume1.Text = "Top Head Volume (m³)"
        End If

        ' Wall and bottom thickness are each written to two labels, one of the Label3xx family and
        ' one LbThrm label, so both places show the same unit.
        AppMain.Label379wallthickness.Text = "Wall Thickness (m)"
        AppMain.LbThrmWallThickness.Text = "Wall Thickness (m)"
        AppMain.Label380bottomThickness.Text = "Bottom Thickness (m)"
        AppMain.LbThrmBottomThickness.Text = "Bottom Thickness (m)"


        AppMain.LB031optemp.Text = "Operating Temperature (°C)"

        ' Metric pressures are shown in Bar when TsPressureBar is checked and in Atm otherwise.
        ' The US routine always uses psi and does not look at this item.
        If AppMain.TsPressureBar.Checked Then
            AppMain.LB032oppressure.Text = "Operating Pressure (Bar)"
            AppMain.LbCompPipingDeltaP.Text = "Piping Pressure Loss (Bar)"

        Else
            AppMain.LB032oppressure.Text = "Operating Pressure (Atm)"
            AppMain.LbCompPipingDeltaP.Text = "Piping Pressure Loss (Atm)"
        End If

        ' The same TsPressureBar test is repeated for the average, bottom, scale-up and sparger
        ' pressure captions. Both blocks must change together if another pressure unit is added,
        ' or the captions will disagree.
        If AppMain.TsPressureBar.Checked Then
            AppMain.LbAveragePcaption.Text = " Average Pressure (Bar)"
            AppMain.LbBottomPcaption.Text = "Pressure at Bottom (Bar)"

            'InternalScaleupPressure
            PanelScaleUp.LblScaleUpPressure.Text = "Operating Pressure (Bar)"
            'Deel2 v3.1.
            PanelScaleUp.LblScaleUpNewPressure.Text = "New Pressure (Bar)"

            AppMain.LbSpargerDeltaP.Text = "Pressure Loss (Bar)"
        Else
            AppMain.LbAveragePcaption.Text = " Average Pressure (Atm)"
            AppMain.LbBottomPcaption.Text = "Pressure at Bottom (Atm)"

            'InternalScaleupPressure
            PanelScaleUp.LblScaleUpPressure.Text = "Operating Pressure (Atm)"
            'Deel2 v3.1.
            PanelScaleUp.LblScaleUpNewPressure.Text = "New Pressure (Atm)"
            AppMain.LbSpargerDeltaP.Text = "Pressure Loss (Atm)"
        End If


        AppMain.LbCompressorP.Text = "Compressor Power (kW)"


        ' Level and volume captions; the US routine replaces m with inch and m³ with Gal.
        AppMain.LB033volume.Text = "Operating Volume (m³)"
        AppMain.LB035.Text = "Operating Level (m)"
        AppMain.LbGassedLevel.Text = "Gassed Operating Level (m)"
        AppMain.LbLevelIndicator1.Text = "Additional Level Indicator 1 (m)"
        AppMain.LbLevelIndicator2.Text = "Additional Level Indicator 2 (m)"
        ' Liquid densities are kg/m³ here. The US routine shows them as specific gravity, so its
        ' captions carry no unit.
        AppMain.LB051densityliq1.Text = "Density (kg/m³)"
        AppMain.LB054densityliq2.Text = "Density (kg/m³)"

        AppMain.LB071gasflow.Text = "Gas Flow"
        AppMain.LB073gassdiffc.Text = "Diffusion Coeff. (m²/s)"

        AppMain.LB061particlefsv.Text = "Particle Free Settling Velocity (m/s)"
        AppMain.LB062hinderedsv.Text = "Hindered Settling Velocity (m/s)"

        AppMain.LB063mixturedensity.Text = "Mixture Density (kg/m³)"
        AppMain.LB064solidsweight.Text = "Solids Weight (kg)"


        'drive
        AppMain.LabelDriveMotorkW.Text = "Motor (kW)"
        ' The drive speed caption reads rev/s in both unit systems and does not follow
        ' TsSpeedDLinRPM, unlike column 9 and the toolbar speed label.
        AppMain.LabelDriveSpeedRPS.Text = "Speed (rev/s)" 'change variables AntiFacts.pas 6.8.9.1.2. b.
        AppMain.LabelDriveMtngHeight.Text = "Mounting Height (m)"
        ' This diameter wording is written on every unit change, even for a square shaft.
        ' SetShaftSizeCaptions has to run afterwards to switch this caption and LbShaftID, set
        ' further down, to width wording.
        AppMain.LB100shaftdiameter.Text = "Shaft Diameter (m)"
        AppMain.LB101shaftoffbottom.Text = "Shaft Off Bottom (m)"
        AppMain.LabelDriveOCD.Text = "Offcenter Distance (m)"

        'impellers
        AppMain.LB102impdiameter.Text = "Diameter (m)"
        AppMain.LB104bladewidth.Text = "Blade Width (m)"
        AppMain.LB106firstimpclearance.Text = "First Bottom Clearance (m)"
        AppMain.LB107lastimpclearance.Text = "Last Bottom Clearance (m)"

        AppMain.LB108bafflewidth.Text = "Baffle Width (m)"
        AppMain.LB109bafflethickness.Text = "Baffle Thickness (m)"
        AppMain.LB110baffletowall.Text = "Baffle to Wall (m)"
        AppMain.LB111bafflebottom.Text = "Baffle to Bottom Straight Side (m)"
        AppMain.LB112baffletop.Text = "Baffle to Top Straight Side (m)"

        'sparger
        AppMain.LabelSpargerDiameter.Text = "Sparger Diameter (m)"
        AppMain.LabelSpargerHoleDiameter.Text = "Hole Diameter (m)"
        AppMain.LabelSpargerOBFS.Text = "Off Bottom First Sparger (m)"
        AppMain.LabelSpargerOBLS.Text = "Off Bottom Last Sparger (m)"
        AppMain.LabelSpargerOCDF.Text = "Offcenter Distance (m)"


        AppMain.LB313heatcapacity.Text = "Heat Capacity (J/kg°C)"
        ' Conductivity in J/m-s°C is the same as W/m°C; the US routine uses BTU/ft-hr°F.
        AppMain.LB314heatconductivity.Text = "Conductivity k (J/m-s°C)"

        'HT_wall_jacket
        AppMain.LB270wallarea.Text = "Wall Area (m²)"
        AppMain.Label155wallconductivity.Text = "Wall Conductivity k (J/m-s°C)"
        ' The jacket-side resistance unit m²s°C/J is the inverse of the film coefficient unit, so
        ' the resistance and the coefficient can be combined directly.
        AppMain.Label156extresistance.Text = "Wall Jacket Side HT Res. (m²s°C/J)"

        'HT_bottom_jacket
        AppMain.Label363wallbottomarea.Text = "Bottom Area (m²)"
        AppMain.Label147bottomconductivity.Text = "Bottom Conductivity k (J/m-s°C)"
        AppMain.Label157bottomextresistance.Text = "Bottom Jacket Side HT Res. (m²s°C/J)"

        'HT_coil
        AppMain.Label160tubediameter.Text = "Tube Diameter (m)"
        AppMain.Label165IDinnerloop.Text = "ID Inner Loop (m)"
        AppMain.Label166ODouterloop.Text = "OD Outer Loop (m)"
        AppMain.Label163lowestclearance.Text = "Lowest Bottom Clearance (m)"
        AppMain.Label164highestclearance.Text = "Highest Bottom Clearance (m)"

        'HT_plate
        AppMain.Label367surfacearea.Text = "Surface Area (m²)"

        'HT_vertical
        AppMain.Label174stagesthickness.Text = "Thickness (m)"
        AppMain.Label175stagesID.Text = "Inside Diameter (m)"
        AppMain.Label176stagesOD.Text = "Outside Diameter (m)"
        AppMain.Label177stagesobf.Text = "Off-Bottom First (m)"
        AppMain.Label178stagesobl.Text = "Off-Bottom Last (m)"

        'HT_corkscrew
        AppMain.Label186draftIDT.Text = "Inside Diameter Top (m)"
        AppMain.Label187draftIDB.Text = "Inside Diameter Bottom (m)"
        AppMain.Label189draftOB.Text = "Off-Bottom (m)"
        AppMain.Label185draftheight.Text = "Height (m)"
        AppMain.Label188draftthickness.Text = "Wall Thickness (m)"

        'stator
        AppMain.Label14statorOB.Text = "Stator Off-Bottom (m)"
        AppMain.Label15statorheight.Text = "Stator Height (m)"

        'Solids
        AppMain.LbParticleDensity.Text = "Solids Density (kg/m³)"

        'vesseltotalvolume
        AppMain.LblTotalVolume.Text = "Vessel Total Volume (m³)"


        'scaleup
        PanelScaleUp.LblScaleUpNewDiameter.Text = "New Diameter (m)"
        ' The scale-up labels live on PanelScaleUp, not AppMain. Their two pressure captions are
        ' set earlier inside the TsPressureBar test.
        PanelScaleUp.LblScaleUpNewSSD.Text = "New Straight Side / Diameter Ratio"
        PanelScaleUp.LblScaleUpCriterion.Text = "Scale-Up Criterion"
        PanelScaleUp.LblScaleUpDiameter.Text = "Vessel Diameter (m)"
        PanelScaleUp.LblScaleUpSSD.Text = "Straight Side / Diameter Ratio"

        'Multi impurity mass transfer flow distribution
        AppMain.LblInterfacialTension.Text = "Interfacial Tension (N/m)"
        AppMain.LbDropletDia.Text = "Droplet Diameter (m)"
        AppMain.LbLiqWt.Text = "Liquid Weight (kg)"
        AppMain.LbMixWt.Text = "Mixture Weight (kg)"

        'Drive 1 RPM or RPS
        If AppMain.TsSpeedDLinRPM.Checked = True Then
            ' The toolbar speed label follows TsSpeedDLinRPM here; the US routine always writes
            ' RPM:.
            AppMain.TsDrive1SpeedLabel.Text = "RPM:"
        Else
            AppMain.TsDrive1SpeedLabel.Text = "rev/s:"
        End If


        'powerdraw
        AppMain.LbPmass.Text = "P/Mass (W/kg)"
        ' The Boolean returned by CalculateMTRateAD for the active design picks the wording: True
        ' gives the general mass transfer caption and False the oxygen caption. The unit is
        ' mol/m³-hr here and mmol/l-hr in US units, which is the same number, since 1 mol/m³
        ' equals 1 mmol/l.
        If CalculateMTRateAD(DsgnActive) = True Then
            AppMain.LbMTRkgs.Text = "Mass Transfer Rate (mol/m³-hr)"
        Else
            AppMain.LbMTRkgs.Text = "Oxygen Transfer Rate (mol/m³-hr)"
        End If

        ' cultivation time
        AppMain.LbTargetOTR.Text = "Target OTR (mol/m³-hr)"
        AppMain.LbMinO2inLiquid.Text = "Minimum O₂ in Liquid (g/m³)"

        'gas dispersion
        AppMain.LB081.Text = "Mass Flow (kg/s)"
        AppMain.LB082.Text = "Mass Flow (kg/hr)"
        AppMain.LB083.Text = "Actual Conditions (m³/s)"
        AppMain.LB084.Text = "Standard Conditions (m³/s)"
        AppMain.LB086.Text = "Superficial Velocity (m/s)"
        ' This label gets its text from TotalFlowRateCaptionString here. SetFlowRateCaptions,
        ' called at the end of this routine, assigns the same label again, so the text left on
        ' screen comes from SetFlowRateCaptions.
        AppMain.LbTotalFlowCaption.Text = TotalFlowRateCaptionString()

        AppMain.LbPjs.Text = "Pⱼₛ (kW)"

        AppMain.LbShaftLength.Text = "Shaft Length (m)"
        AppMain.LbNozzleHeight.Text = "Nozzle Height (m)"
        AppMain.LbMBearingSpan.Text = "Bearing Span (m)"

        ' Material property captions: kg/m³ and Pa here, and specific gravity and Psi in the US
        ' routine.
        AppMain.LbWPdensity.Text = "Density (kg/m³)"
        AppMain.LbWPelasticity.Text = "Elasticity (Pa)"
        AppMain.LbWPyield.Text = "Max Shear Stress (Pa)"
        AppMain.LbWPtensile.Text = "Max Tensile Stress (Pa)"
        AppMain.LbWeights.Text = "Weights (kg)"
        AppMain.LbThickness.Text = "Thickness (m)"
        AppMain.LbShaftID.Text = "Shaft Inside Diameter (m)"

        'width in vesselstructure
        AppMain.LB023vesselwidth.Text = "Width (m)"
        ' The vessel style of the active design decides how the dimension captions are worded.
        ' Each case assigns only its own controls, and captions a case does not assign keep their
        ' earlier text. For the conical style, for example, LB021straightside and LblStraightSide3
        ' keep whatever an earlier call wrote.
        Select Case VesselStyleAD(DsgnActive)
            Case = "Cylindrical - Multilevel"
                AppMain.LB022vesseldiameter.Text = "Upper Level Diameter (m)"
                AppMain.LblVesselDiameter2.Text = "Lower Level Diameter (m)"
                AppMain.LB021straightside.Text = "Upper Level Height (m)"
                AppMain.LblStraightSide2.Text = "Conical Level Height (m)"
                AppMain.LblStraightSide3.Text = "Lower Level Height (m)"

            Case = "Cylindrical - Conical"
                AppMain.LB022vesseldiameter.Text = "Upper Diameter (m)"
                AppMain.LblVesselDiameter2.Text = "Lower Diameter (m)"
                AppMain.LblStraightSide2.Text = "Straight Side Height (m)"

            ' Rectangular vessels reuse the diameter label for length. The separate width caption
            ' LB023vesselwidth is set just above for every style.
            Case = "Rectangular"
                AppMain.LB022vesseldiameter.Text = "Length (m)"
                AppMain.LB021straightside.Text = "Straight Side (m)"

            Case Else
                AppMain.LB022vesseldiameter.Text = "Diameter (m)"
                AppMain.LB021straightside.Text = "Straight Side (m)"

        End Select

        'thermal
        AppMain.LbThrmInletT.Text = "Inlet Temperature (°C)"
        AppMain.LbThrmAverageT.Text = "Average Temperature (°C)"
        AppMain.LbThrmOutflowT.Text = "Outflow Temperature (°C)"
        ' Heat generation is per mass (W/kg) for the specific value and in kW for the total; the
        ' US routine uses BTU/lb-hr and BTU/hr.
        AppMain.LbThrmHeatGenSpecific.Text = "Heat Generation (W/kg)"
        AppMain.LbThrmHeatGenTotal.Text = "Heat Generation (Total) (kW)"

        AppMain.LbThermalFdensity.Text = "Density (kg/m³)"
        AppMain.LbThermalFviscosity.Text = "Viscosity (mPas)"
        AppMain.LbThermalFheatCapacity.Text = "Heat Capacity (J/kg°C)"
        AppMain.LbThermalFconductivity.Text = "Conductivity k (J/m-s°C)"

        ' Fouling resistances use the same unit as the jacket-side resistances.
        AppMain.LbWallFoulingRes.Text = "Wall Fouling HT Res. (m²s°C/J)"
        AppMain.LbBottomFoulingRes.Text = "Bottom Fouling HT Res. (m²s°C/J)"
        AppMain.LbThrmProcessTemp.Text = "Operating Temperature (°C)" '3.4.0.8. e.
        AppMain.Lb2ndTemperature.Text = "Secondary Temperature (°C)" '3.4.0.8. e.
        AppMain.LbMinBladeThkImpellerForm.Text = "Min. Blade Thickness (m)" '3.4.0.8. f.

        'power
        AppMain.LblTotalVesselHeight.Text = "Vessel Total Height (m)"
        ' Tip speed is in m/s here but in ft/min in the US routine, so the time base changes as
        ' well as the length unit.
        AppMain.LbTipSpeed.Text = "Tip Speed (m/s)"

        AppMain.LbShaftWeight.Text = "Shaft Weight (kg)"
        AppMain.LbShaftAdditionalWeight.Text = "Shaft Additional Weight (kg)"
        AppMain.LbShaftTotalWeight.Text = "Shaft Total Weight (kg)"
        AppMain.LbShaftImpellersWeight.Text = "Shaft + Impellers Wt. (kg)"
        AppMain.LbDriveWeight.Text = "Drive Weight (kg)"
        AppMain.LbDriveAdditionalWeight.Text = "Drive Additional Weight (kg)"
        AppMain.LbDriveShaftImpellersWeight.Text = "Drive + Shaft + Imp. Wt. (kg)"
        ' The slurry viscosity caption is fixed. The captions that depend on the viscosity model
        ' are left to SetViscosityCaptions.
        AppMain.LbSlurryViscosity.Text = "Liquid-Solid Slurry Viscosity (mPa.s)"


        'HTR internals
        AppMain.LblWallJacketFlowVelocity.Text = "Wall Jacket Flow Velocity (m/s)"
        AppMain.LblBottomJacketFlowVelCaption.Text = "Bottom Jacket Flow Velocity (m/s)"

        ' Concentrations use mol/m³ here and mmol/l in US units, which are equal in size.
        AppMain.LbCsaturation.Text = "C_saturation (mol/m³)"
        AppMain.LbCaverage.Text = "C_average (mol/m³)"

        'WallJacketWidth tube diameter - v1.4.1 6.8.9.5.2. c.
        If Not ThrmDescriptionWallJacket(DsgnActive).ToUpper.Contains("PIPE") Then
            ' The wall jacket description of the active design is upper-cased before the search,
            ' so "Half pipe" and "HALF PIPE" both contain PIPE and switch the caption to pipe
            ' inside diameter. Any other description keeps the jacket width wording.
            AppMain.LblWallJacketWidth.Text = "Wall Jacket Width (m)"
        Else
            AppMain.LblWallJacketWidth.Text = "Pipe Inside Diameter (m)"
        End If

        'Bottom jacket Width tube diameter - v1.4.1 6.8.9.5.2. c.
        If Not ThrmDescriptionBottomJacket(DsgnActive).ToUpper.Contains("PIPE") Then
            ' Same rule for the bottom jacket, read from its own description, so wall and bottom
            ' can show different captions. After this the four shared helpers run, and they read
            ' MetricUnits instead of assuming metric.
            AppMain.LblBottomJacketWidthcaption.Text = "Bottom Jacket Width (m)"
        Else
            AppMain.LblBottomJacketWidthcaption.Text = "Pipe Inside Diameter (m)"
        End If

        'Deel2 v3.0.
        SetCaptionsHtrInternals()

        'Deel2 v3.0.
        SetViscosityCaptions()
        'Deel2 v3.0. 5.3.3.
        SetParticleCaptions()
        'Deel2 v3.0. 6.8.2.8. c.
        SetFlowRateCaptions()

    End Sub


    ''' <summary>
    ''' US relabelling, in the same order as SetCaptionUnitsMetric: list and grid refresh,
    ''' checkmarks, fixed captions, state-dependent captions, then the four shared helpers. Unlike
    ''' the metric routine it does not consult TsSpeedDLinRPM or TsPressureBar, so speeds are always
    ''' RPM and pressures always psi. Lengths become inch, volumes Gal, power HP, densities specific
    ''' gravity and heat quantities BTU-based. A caption added to only one of the two routines keeps
    ''' the other system's text after a switch.
    ''' </summary>
    Public Sub SetCaptionUnitsUSA()

        CodeTabDrive.SetDriveMotorPowerLists()

        CodeTabPower.DataGridPowerFlowSetCaptions()

        'dropdown lists
        CodeTabHeatSystem.FillHTRcomboboxLists()
        CodeTabThermal.FillThermalDropDownLists()
        CodeTabLiquids.FillInterfacialTensionDropDownList()

        'set menu - units to us
        AppMain.TsMetric.Checked = False
        AppMain.TsUSunits.Checked = True
        AppMain.MetricToolStripMenuItem.Checked = False
        AppMain.USAToolStripMenuItem.Checked = True

        AppMain.LbBaffleHeight.Text = "Baffle Height (inch)"

        AppMain.LVdesignlist.Columns(3).Text = "T (inch)"
        AppMain.LVdesignlist.Columns(4).Text = "Z (inch)"
        AppMain.LVdesignlist.Columns(5).Text = "Vₗ (Gal)"
        ' The speed column is always RPM in US units, whatever TsSpeedDLinRPM says.
        AppMain.LVdesignlist.Columns(9).Text = "RPM"
        AppMain.LVdesignlist.Columns(10).Text = "P (HP)"
        AppMain.LVdesignlist.Columns(11).Text = "Motor (HP)"

        ' cP replaces mPa.s; the two units are equal in size (1 cP = 1 mPa.s).
        AppMain.Label11EffVisc.Text = "Eff. Liq. Visc. (cP)"
        AppMain.Label12totPu.Text = "Total Power (HP)"
        AppMain.Label13TotPg.Text = "Total Power (g) (HP)"
        AppMain.LB122.Text = "Total Power Draw (HP)"
        AppMain.LB124pgpu.Text = "P₉/Pᵤ (%)"
        AppMain.Label4PgPu.Text = "Total P(g)/P(u)"
        ' Power per volume uses a base of 1000 gallons here, against kW/m³ in metric.
        AppMain.LB125.Text = "P/V (HP/1000 Gal)"
        AppMain.LB127.Text = "Motor Load (%)"

        AppMain.LabelFlowRegimeCaption.Text = "Power Draw"
        AppMain.LB110.Text = "Main Impeller"
        AppMain.LB111.Text = "% Total Power"
        AppMain.LB112.Text = "Reynolds Re"
        AppMain.LB114.Text = "Power Po"
        AppMain.LB117.Text = "Flow Regime"


        AppMain.Label237additionproperties.Text = "Addition Properties"
        AppMain.Label267additiondensity.Text = "Addition Specific Gravity"
        AppMain.Label268additionviscosity.Text = "Addition Viscosity (cP)"

        AppMain.LB130.Text = "Primary Suspension Impeller"
        AppMain.LB131.Text = "N (rev/s)"
        AppMain.LB132.Text = "Nⱼₛ (rev/s)"
        AppMain.LB133.Text = "N/Nⱼₛ"
        AppMain.LB134.Text = "N (RPM)"
        AppMain.LB135.Text = "Nⱼₛ (RPM)"
        ' The Nⱼₛ correlation captions are fixed to RPM in US units.
        AppMain.LBcaptionGMB.Text = "Nⱼₛ GMB (RPM)"  'Deel2 6.8.7.13.
        AppMain.LbCaptionCFM.Text = "Nⱼₛ CFM (RPM)"  'Deel2 6.8.7.13.
        AppMain.LBcaptionZwietering.Text = "Nⱼₛ Zwietering (RPM)"  'Deel2 6.8.7.13.

        AppMain.LB150.Text = "Flow Regime"

        AppMain.LB151.Text = "Mass Transfer Coefficient  (1/s)"
        AppMain.LB152.Text = "Primary Gas Dispersion Impeller"
        AppMain.LB153.Text = "Gas Holdup"

        AppMain.Label323.Text = "Wall (ft²)"
        AppMain.Label324.Text = "Bottom (ft²)"
        AppMain.Label326.Text = "Avg Film HT Coefficient"
        ' The film coefficients switch to BTU/ft²hr°F, and the heat rates below switch from kW to
        ' BTU/hr.
        AppMain.Label327.Text = "Wall (BTU/ft²hr°F)"
        AppMain.Label328.Text = "Bottom (BTU/ft²hr°F)"
        AppMain.Label330.Text = "Total HT Rate (BTU/hr)"
        AppMain.Label347.Text = "Wall Jacket (BTU/hr)"
        AppMain.Label348.Text = "Bottom Jacket (BTU/hr)"
        ' Same orientation test as the metric routine, including the cap on the design index at
        ' 135.
        If AllData(47, Math.Min(DsgnActive, 135)) = "Cylindrical - Horizontal" Then
            AppMain.Label18BottomStyle.Text = "Left Head Style"
            AppMain.Label22topHeadStyle.Text = "Right Head Style"
            AppMain.LB024bottomdepth.Text = "Left Head Depth (inch)"
            AppMain.LB025bottomvolume1.Text = "Left Head Volume (Gal)"
            AppMain.LB027topheaddepth.Text = "Right Head Depth (inch)"
            AppMain.LB028headvolume1.Text = "Right Head Volume (Gal)"
        Else  'If volumetype = Vertical orientation
            AppMain.Label18BottomStyle.Text = "Bottom Style"
            AppMain.Label22topHeadStyle.Text = "Top Head Style"
            AppMain.LB024bottomdepth.Text = "Bottom Depth (inch)"
            AppMain.LB025bottomvolume1.Text = "Bottom Volume (Gal)"
            AppMain.LB027topheaddepth.Text = "Top Head Depth (inch)"
            AppMain.LB028headvolume1.Text = "Top Head Volume (Gal)"
        End If
        AppMain.Label379wallthickness.Text = "Wall Thickness (inch)"
        AppMain.LbThrmWallThickness.Text = "Wall Thickness (inch)"
        AppMain.Label380bottomThickness.Text = "Bottom Thickness (inch)"
        AppMain.LbThrmBottomThickness.Text = "Bottom Thickness (inch)"
        AppMain.LB031optemp.Text = "Operating Temperature (°F)"
        ' US pressures are always psi; TsPressureBar is not consulted anywhere in this routine.
        AppMain.LB032oppressure.Text = "Operating Pressure (psi)"

        AppMain.LbAveragePcaption.Text = " Average Pressure (psi)"
        AppMain.LbBottomPcaption.Text = "Pressure at Bottom (psi)"
        AppMain.LbCompPipingDeltaP.Text = "Piping Pressure Loss (psi)"


        AppMain.LbCompressorP.Text = "Compressor Power (HP)"

        AppMain.LB033volume.Text = "Operating Volume (Gal)"
        AppMain.LB035.Text = "Operating Level (inch)"
        AppMain.LbGassedLevel.Text = "Gassed Operating Level (inch)"
        AppMain.LbLevelIndicator1.Text = "Additional Level Indicator 1 (inch)"
        AppMain.LbLevelIndicator2.Text = "Additional Level Indicator 2 (inch)"
        ' Both liquid density captions become unitless specific gravity.
        AppMain.LB051densityliq1.Text = "Specific Gravity"
        AppMain.LB054densityliq2.Text = "Specific Gravity"

        AppMain.LB071gasflow.Text = "Gas Flow"
        ' The diffusion coefficient stays in m²/s in both unit systems.
        AppMain.LB073gassdiffc.Text = "Diffusion Coeff. (m²/s)"
        AppMain.LB061particlefsv.Text = "Particle Free Settling Velocity (ft/s)"
        AppMain.LB062hinderedsv.Text = "Hindered Settling Velocity (ft/s)"
        AppMain.LB063mixturedensity.Text = "Mixture Specific Gravity"
        AppMain.LB064solidsweight.Text = "Solids Weight (lb)"

        'drive
        'Not in S.I. units of power.
        AppMain.LabelDriveMotorkW.Text = "Motor (HP)"
        ' The drive speed also stays in rev/s in US units.
        AppMain.LabelDriveSpeedRPS.Text = "Speed (rev/s)" 'change variables AntiFacts.pas 6.8.9.1.2. b.
        AppMain.LabelDriveMtngHeight.Text = "Mounting Height (inch)"
        ' As in the metric routine, the shaft captions get diameter wording. SetShaftSizeCaptions
        ' must follow for a square shaft.
        AppMain.LB100shaftdiameter.Text = "Shaft Diameter (inch)"
        AppMain.LB101shaftoffbottom.Text = "Shaft Off Bottom (inch)"
        AppMain.LabelDriveOCD.Text = "Offcenter Distance (inch)"

        'impellers
        AppMain.LB102impdiameter.Text = "Diameter (inch)"
        AppMain.LB104bladewidth.Text = "Blade Width (inch)"
        AppMain.LB106firstimpclearance.Text = "First Bottom Clearance (inch)"
        AppMain.LB107lastimpclearance.Text = "Last Bottom Clearance (inch)"

        AppMain.LB108bafflewidth.Text = "Baffle Width (inch)"
        AppMain.LB109bafflethickness.Text = "Baffle Thickness (inch)"
        AppMain.LB110baffletowall.Text = "Baffle to Wall (inch)"
        AppMain.LB111bafflebottom.Text = "Baffle to Bottom Straight Side (inch)"
        AppMain.LB112baffletop.Text = "Baffle to Top Straight Side (inch)"

        'sparger
        AppMain.LabelSpargerDiameter.Text = "Sparger Diameter (inch)"
        AppMain.LabelSpargerHoleDiameter.Text = "Hole Diameter (inch)"
        AppMain.LabelSpargerOBFS.Text = "Off Bottom First Sparger (inch)"
        AppMain.LabelSpargerOBLS.Text = "Off Bottom Last Sparger (inch)"
        AppMain.LabelSpargerOCDF.Text = "Offcenter Distance (inch)"

        AppMain.LB313heatcapacity.Text = "Heat Capacity (BTU/lb°F)"
        AppMain.LB314heatconductivity.Text = "Conductivity k (BTU/ft-hr°F)"

        'HT_wall_jacket
        AppMain.LB270wallarea.Text = "Wall Area (ft²)"
        AppMain.Label155wallconductivity.Text = "Wall Conductivity k (BTU/ft-hr°F)"
        AppMain.Label156extresistance.Text = "Wall Jacket Side HT Res. (ft²hr°F/BTU)"


        'HT_bottom_jacket
        AppMain.Label363wallbottomarea.Text = "Bottom Area (ft²)"
        AppMain.Label147bottomconductivity.Text = "Bottom Conductivity k (BTU/ft-hr°F)"
        AppMain.Label157bottomextresistance.Text = "Bottom Jacket Side HT Res. (ft²hr°F/BTU)"

        'HT_coil
        AppMain.Label160tubediameter.Text = "Tube Diameter (inch)"
        AppMain.Label165IDinnerloop.Text = "ID Inner Loop (inch)"
        AppMain.Label166ODouterloop.Text = "OD Outer Loop (inch)"
        AppMain.Label163lowestclearance.Text = "Lowest Bottom Clearance (inch)"
        AppMain.Label164highestclearance.Text = "Highest Bottom Clearance (inch)"

        'HT_plate
        AppMain.Label367surfacearea.Text = "Surface Area (ft²)"

        'HT_vertical
        AppMain.Label174stagesthickness.Text = "Thickness (inch)"
        AppMain.Label175stagesID.Text = "Inside Diameter (inch)"
        AppMain.Label176stagesOD.Text = "Outside Diameter (inch)"
        AppMain.Label177stagesobf.Text = "Off-Bottom First (inch)"
        AppMain.Label178stagesobl.Text = "Off-Bottom Last (inch)"

        'HT_corkscrew
        AppMain.Label186draftIDT.Text = "Inside Diameter Top (inch)"
        AppMain.Label187draftIDB.Text = "Inside Diameter Bottom (inch)"
        AppMain.Label189draftOB.Text = "Off-Bottom (inch)"
        AppMain.Label185draftheight.Text = "Height (inch)"
        AppMain.Label188draftthickness.Text = "Wall Thickness (inch)"

        'stator
        AppMain.Label14statorOB.Text = "Stator Off-Bottom (inch)"
        AppMain.Label15statorheight.Text = "Stator Height (inch)"

        'Solids
        AppMain.LbParticleDensity.Text = "Solids Specific Gravity"


        'vesseltotalvolume
        AppMain.LblTotalVolume.Text = "Vessel Total Volume (Gal)"

        'scaleup
        PanelScaleUp.LblScaleUpNewDiameter.Text = "New Diameter (inch)"

        ' All six scale-up captions are set in one block here, including both pressure captions in
        ' psi; the metric routine sets its two pressure captions inside the TsPressureBar test.
        PanelScaleUp.LblScaleUpNewSSD.Text = "New Straight Side / Diameter Ratio"
        PanelScaleUp.LblScaleUpNewPressure.Text = "New Pressure (psi)"
        PanelScaleUp.LblScaleUpCriterion.Text = "Scale-Up Criterion"
        PanelScaleUp.LblScaleUpDiameter.Text = "Vessel Diameter (inch)"
        PanelScaleUp.LblScaleUpSSD.Text = "Straight Side / Diameter Ratio"
        PanelScaleUp.LblScaleUpPressure.Text = "Operating Pressure (psi)"

        'Multi impurity mass transfer flow distribution

        AppMain.LblInterfacialTension.Text = "Interfacial Tension (lbf/inch)"
        AppMain.LbDropletDia.Text = "Droplet Diameter (inch)"
        AppMain.LbLiqWt.Text = "Liquid Weight (lb)"
        AppMain.LbMixWt.Text = "Mixture Weight (lb)"

        'Drive 1 RPM or RPS
        AppMain.TsDrive1SpeedLabel.Text = "RPM:"

        'powerdraw
        AppMain.LbPmass.Text = "P/Mass (HP/1000-lb)"
        ' Same CalculateMTRateAD choice as in metric; only the unit text differs.
        If CalculateMTRateAD(DsgnActive) = True Then
            AppMain.LbMTRkgs.Text = "Mass Transfer Rate (mmol/l-hr)"
        Else
            AppMain.LbMTRkgs.Text = "Oxygen Transfer Rate (mmol/l-hr)"
        End If

        ' cultivation time
        AppMain.LbTargetOTR.Text = "Target OTR (mmol/l-hr)"
        ' mg/l here and g/m³ in metric are the same quantity, since 1 mg/l = 1 g/m³.
        AppMain.LbMinO2inLiquid.Text = "Minimum O₂ in Liquid (mg/l)"

        'gas dispersion
        AppMain.LB081.Text = "Mass Flow (lb/s)"
        AppMain.LB082.Text = "Mass Flow (lb/hr)"
        ' Volumetric gas flows are shown as cubic feet per minute at actual and at standard
        ' conditions.
        AppMain.LB083.Text = "Actual CFM"
        AppMain.LB084.Text = "Standard CFM"
        AppMain.LB086.Text = "Superficial Velocity (ft/s)"
        ' As in metric, SetFlowRateCaptions later writes a gpm caption to this same label.
        AppMain.LbTotalFlowCaption.Text = TotalFlowRateCaptionString()

        AppMain.LbPjs.Text = "Pⱼₛ (kW)"

        AppMain.LbShaftLength.Text = "Shaft Length (inch)"
        AppMain.LbNozzleHeight.Text = "Nozzle Height (inch)"
        AppMain.LbMBearingSpan.Text = "Bearing Span (inch)"

        AppMain.LbWPdensity.Text = "Specific Gravity"
        ' Modulus and stresses are in Psi here; metric uses Pa.
        AppMain.LbWPelasticity.Text = "Elasticity (Psi)"
        AppMain.LbWPyield.Text = "Max Shear Stress (Psi)"
        AppMain.LbWPtensile.Text = "Max Tensile Stress (Psi)"
        AppMain.LbWeights.Text = "Weights (lb)"
        AppMain.LbThickness.Text = "Thickness (inch)"
        AppMain.LbShaftID.Text = "Shaft Inside Diameter (inch)"

        'width in vesselstructure
        AppMain.LB023vesselwidth.Text = "Width (inch)"

        'Deel2
        AppMain.LbSpargerDeltaP.Text = "Pressure Loss (Psi)"

        'vesseldiameter,
        'straightside
        Select Case VesselStyleAD(DsgnActive)
            ' Same style cases as the metric routine, with inch units. Captions a case does not
            ' assign keep their earlier text here too.
            Case = "Cylindrical - Multilevel"
                AppMain.LB022vesseldiameter.Text = "Upper Level Diameter (inch)"
                AppMain.LblVesselDiameter2.Text = "Lower Level Diameter (inch)"
                AppMain.LB021straightside.Text = "Upper Level Height (inch)"
                AppMain.LblStraightSide2.Text = "Conical Level Height (inch)"
                AppMain.LblStraightSide3.Text = "Lower Level Height (inch)"

            Case = "Cylindrical - Conical"
                AppMain.LB022vesseldiameter.Text = "Upper Diameter (inch)"
                AppMain.LblVesselDiameter2.Text = "Lower Diameter (inch)"
                AppMain.LblStraightSide2.Text = "Straight Side Height (inch)"

            Case = "Rectangular"
                AppMain.LB022vesseldiameter.Text = "Length (inch)"
                AppMain.LB021straightside.Text = "Straight Side (inch)"

            Case Else
                AppMain.LB022vesseldiameter.Text = "Diameter (inch)"
                AppMain.LB021straightside.Text = "Straight Side (inch)"

        End Select

        'thermal
        AppMain.LbThrmInletT.Text = "Inlet Temperature (°F)"
        AppMain.LbThrmAverageT.Text = "Average Temperature (°F)"
        AppMain.LbThrmOutflowT.Text = "Outflow Temperature (°F)"
        ' Specific heat generation is per pound per hour, against W/kg in metric.
        AppMain.LbThrmHeatGenSpecific.Text = "Heat Generation (BTU/lb-hr)"
        AppMain.LbThrmHeatGenTotal.Text = "Heat Generation (Total) (BTU/hr)"

        'ThermalFluid
        AppMain.LbThermalFdensity.Text = "Specific Gravity"
        AppMain.LbThermalFviscosity.Text = "Viscosity (cP)"
        AppMain.LbThermalFheatCapacity.Text = "Heat Capacity (BTU/lb°F) "
        AppMain.LbThermalFconductivity.Text = "Conductivity k (BTU/ft-hr°F)"

        AppMain.LbWallFoulingRes.Text = "Wall Fouling HT Res. (ft²hr°F/BTU)"
        AppMain.LbBottomFoulingRes.Text = "Bottom Fouling HT Res. (ft²hr°F/BTU)"
        AppMain.LbThrmProcessTemp.Text = "Operating Temperature (°F)" '3.4.0.8. e.
        AppMain.Lb2ndTemperature.Text = "Secondary Temperature (°F)" '3.4.0.8. e.
        AppMain.LbMinBladeThkImpellerForm.Text = "Min. Blade Thickness (inch)" '3.4.0.8. f.

        'power
        AppMain.LblTotalVesselHeight.Text = "Vessel Total Height (inch)"
        AppMain.LbTipSpeed.Text = "Tip Speed (ft/min)"

        AppMain.LbShaftWeight.Text = "Shaft Weight (lb)"
        AppMain.LbShaftAdditionalWeight.Text = "Shaft Additional Weight (lb)"
        AppMain.LbShaftTotalWeight.Text = "Shaft Total Weight (lb)"
        AppMain.LbShaftImpellersWeight.Text = "Shaft + Impellers Wt. (lb)"
        AppMain.LbDriveWeight.Text = "Drive Weight (lb)"
        AppMain.LbDriveAdditionalWeight.Text = "Drive Additional Weight (lb)"
        AppMain.LbDriveShaftImpellersWeight.Text = "Drive + Shaft + Imp. Wt. (lb)"
        AppMain.LbSlurryViscosity.Text = "Liquid-Solid Slurry Viscosity (cP)"

        'heatsystem
        AppMain.LblWallJacketFlowVelocity.Text = "Wall Jacket Flow Velocity (ft/s)"
        ' Jacket flow velocities are in ft/s; metric uses m/s.
        AppMain.LblBottomJacketFlowVelCaption.Text = "Bottom Jacket Flow Velocity (ft/s)"

        AppMain.LbCsaturation.Text = "C_saturation (mmol/l)"
        AppMain.LbCaverage.Text = "C_average (mmol/l)"


        'WallJacketWidth tube diameter - v1.4.1 6.8.9.5.2. c.
        If Not ThrmDescriptionWallJacket(DsgnActive).ToUpper.Contains("PIPE") Then
            ' Same upper-cased PIPE test on the wall jacket description as in metric, with inch
            ' units.
            AppMain.LblWallJacketWidth.Text = "Wall Jacket Width (inch)"
        Else
            AppMain.LblWallJacketWidth.Text = "Pipe Inside Diameter (inch)"
        End If


        'Bottom jacket Width tube diameter - v1.4.1 6.8.9.5.2. c.
        If Not ThrmDescriptionBottomJacket(DsgnActive).ToUpper.Contains("PIPE") Then
            AppMain.LblBottomJacketWidthcaption.Text = "Bottom Jacket Width (inch)"
        Else
            AppMain.LblBottomJacketWidthcaption.Text = "Pipe Inside Diameter (inch)"
        End If

        'Deel2 v3.0.
        SetCaptionsHtrInternals()

        'Deel2 v3.0.
        SetViscosityCaptions()

        'Deel2 v3.0. 5.3.3.
        SetParticleCaptions()

        'Deel2 v3.0. 6.8.2.8. c.
        SetFlowRateCaptions()


    End Sub

    ''' <summary>
    ''' Sets the three internals captions (area, film coefficient and heat rate) from the internal
    ''' heating type of the active design. It then sets the heat-balance captions and the tube or
    ''' plate resistance captions. Units come from MetricUnits throughout. It takes no argument and
    ''' reads only the active design's flags, so it can also be called by itself when the heating
    ''' setup changes.
    ''' </summary>
    Public Sub SetCaptionsHtrInternals()

        'This code is inserted because HT calculations of internals in DesignAccess.AD
        'require the high temperature side of the heating / cooling system.

        'updates captions in units or metric heating unit 6.8.9.5. e.

        'Deel2 v3.0.
        If (HeatInternals(DsgnActive) = False) Then

            ' When the active design has no internal heating, the captions use the generic word
            ' Internals.
            If MetricUnits Then
                AppMain.Label325.Text = "Internals (m²)"
                AppMain.Label329.Text = "Internals (J/m²s°C)"
                AppMain.Label349.Text = "Internals (kW)"
            Else
                AppMain.Label325.Text = "Internals (ft²)"
                AppMain.Label329.Text = "Internals (BTU/ft²hr°F)"
                AppMain.Label349.Text = "Internals (BTU/hr)"
            End If

        Else
            'at least one heating/cooling system usage = "heating or jacket or internals"

            If HeatHelicalCoils(DsgnActive) Then
                ' The types are tested in a fixed order: helical coils, plate coils, vertical
                ' tubes, corkscrews. The first True flag wins, so a design flagged for both
                ' helical and plate coils is labelled Helical Coils.
                If MetricUnits Then
                    AppMain.Label325.Text = "Helical Coils (m²)"
                    AppMain.Label329.Text = "Helical Coils (J/m²s°C)"
                    AppMain.Label349.Text = "Helical Coils (kW)"
                Else
                    AppMain.Label325.Text = "Helical Coils (ft²)"
                    AppMain.Label329.Text = "Helical Coils (BTU/ft²hr°F)"
                    AppMain.Label349.Text = "Helical Coils (BTU/hr)"
                End If

            ElseIf HeatPlateCoils(DsgnActive) Then
                If MetricUnits Then
                    AppMain.Label325.Text = "Plate Coils (m²)"
                    AppMain.Label329.Text = "Plate Coils (J/m²s°C)"
                    AppMain.Label349.Text = "Plate Coils (kW)"
                Else
                    AppMain.Label325.Text = "Plate Coils (ft²)"
                    AppMain.Label329.Text = "Plate Coils (BTU/ft²hr°F)"
                    AppMain.Label349.Text = "Plate Coils (BTU/hr)"
                End If
            ElseIf HeatVerticalTubes(DsgnActive) Then
                If MetricUnits Then
                    AppMain.Label325.Text = "Vertical Tubes (m²)"
                    AppMain.Label329.Text = "Vertical Tubes (J/m²s°C)"
                    AppMain.Label349.Text = "Vertical Tubes (kW)"
                Else
                    AppMain.Label325.Text = "Vertical Tubes (ft²)"
                    AppMain.Label329.Text = "Vertical Tubes (BTU/ft²hr°F)"
                    AppMain.Label349.Text = "Vertical Tubes (BTU/hr)"
                End If

            ElseIf HeatCorkscrews(DsgnActive) Then
                If MetricUnits Then
                    AppMain.Label325.Text = "Corkscrews (m²)"
                    AppMain.Label329.Text = "Corkscrews (J/m²s°C)"
                    AppMain.Label349.Text = "Corkscrews (kW)"
                Else
                    AppMain.Label325.Text = "Corkscrews (ft²)"
                    AppMain.Label329.Text = "Corkscrews (BTU/ft²hr°F)"
                    AppMain.Label349.Text = "Corkscrews (BTU/hr)"
                End If

            Else
                ' Reached when internal heating is on but none of the four type flags is True; the
                ' text is the same as in the no-internals case.
                If MetricUnits Then
                    AppMain.Label325.Text = "Internals (m²)"
                    AppMain.Label329.Text = "Internals (J/m²s°C)"
                    AppMain.Label349.Text = "Internals (kW)"
                Else
                    AppMain.Label325.Text = "Internals (ft²)"
                    AppMain.Label329.Text = "Internals (BTU/ft²hr°F)"
                    AppMain.Label349.Text = "Internals (BTU/hr)"
                End If
            End If 'Deel2 v3.0.

        End If 'Deel2 v3.0.

        '== Captions for all heating units ==
        '6.8.9.5. e.
        If MetricUnits Then

            ' These heat-balance captions and the resistance captions below are written whatever
            ' the internals branch above chose. They use kW in metric and BTU/hr in US units.
            AppMain.LbHtrCapacityPercentCaption.Text = "Net Heat (kW)" '3.4.0.6. d.
            AppMain.LbProcessHeatCaption.Text = "Process Heat (kW)" '3.4.0.6. d.
            AppMain.LbAgitatorHeatCaption.Text = "Agitator Heat (kW)" '3.4.0.6. d.
            AppMain.LbTotalHeatCaption.Text = "Total Heat Generation (kW)" '3.4.0.6. d.

            'Inside ht resistance for plate heating/cooling system
            If HeatPlateCoils(DsgnActive) Then
                ' This test depends only on HeatPlateCoils and not on HeatInternals, so plate
                ' wording appears whenever the plate flag is True for the active design.
                AppMain.LbTubeHTResChoice.Text = "Plate Inside HT Resistance" '3.4.0.6. f.
                AppMain.LbTubeSideResistance.Text = "Plate Inside HT Res. (m²s°C/J)" '3.4.0.6. f.
                AppMain.LbTubeFoulingRes.Text = "Plate Fouling HT Res. (m²s°C/J)" '3.4.0.6. h. and 3.4.0.6. f.
                AppMain.Label168tubeconductivity.Text = "Plate Conductivity k (J/m-s°C)" '3.4.0.6. h.
                AppMain.Label167tubewallthickness.Text = "Plate Wall Thickness (m)" '3.4.0.6. h.
            Else

                ' Every other case, including a design with no internals at all, gets tube
                ' wording.
                AppMain.LbTubeHTResChoice.Text = "Tube Side HT Resistance" '3.4.0.6. f.
                AppMain.LbTubeSideResistance.Text = "Tube Side HT Res. (m²s°C/J)" '3.4.0.6. f.
                AppMain.LbTubeFoulingRes.Text = "Tube Fouling HT Res. (m²s°C/J)" '3.4.0.6. f.
                AppMain.Label168tubeconductivity.Text = "Tube Conductivity k (J/m-s°C)" '3.4.0.4. c.
                AppMain.Label167tubewallthickness.Text = "Tube Wall Thickness (m)" '3.4.0.4. c.

            End If

        Else
            'US units 6.8.9.5. e.
            'all heating/cooling labels need to be updated for units or metric.

            AppMain.LbHtrCapacityPercentCaption.Text = "Net Heat (BTU/hr)" '3.4.0.6. d.
            AppMain.LbProcessHeatCaption.Text = "Process Heat (BTU/hr)" '3.4.0.6. d.
            AppMain.LbAgitatorHeatCaption.Text = "Agitator Heat (BTU/hr)" '3.4.0.6. d.
            AppMain.LbTotalHeatCaption.Text = "Total Heat Generation (BTU/hr)" '3.4.0.6. d.

            'Inside ht resistance for plate heating/cooling system
            If HeatPlateCoils(DsgnActive) Then
                AppMain.LbTubeHTResChoice.Text = "Plate Inside HT Resistance" '3.4.0.6. f.
                AppMain.LbTubeSideResistance.Text = "Plate Inside HT Res. (ft²hr°F/BTU)" '3.4.0.6. f.
                AppMain.LbTubeFoulingRes.Text = "Plate Fouling HT Res. (ft²hr°F/BTU)" '3.4.0.6. f.
                AppMain.Label168tubeconductivity.Text = "Plate Conductivity k (BTU/ft-hr°F)" '3.4.0.6. h.
                ' The plate wall thickness follows the other US lengths and uses inch.
                AppMain.Label167tubewallthickness.Text = "Plate Wall Thickness (inch)" '3.4.0.6. h.

            Else
                'Inside ht resistance for bundle tube heating/cooling system
                AppMain.LbTubeHTResChoice.Text = "Tube Side HT Resistance" '3.4.0.6. f.
                AppMain.LbTubeSideResistance.Text = "Tube Side HT Res. (ft²hr°F/BTU)" '3.4.0.6. f.
                AppMain.LbTubeFoulingRes.Text = "Tube Fouling HT Res. (ft²hr°F/BTU)" '3.4.0.6. f.
                AppMain.Label168tubeconductivity.Text = "Tube Conductivity k (BTU/ft-hr°F)" '3.4.0.4. c.
                AppMain.Label167tubewallthickness.Text = "Tube Wall Thickness (inch)" '3.4.0.4. c.

            End If

        End If


    End Sub

    ''' <summary>
    ''' Set all visocitymodel captions to current units
    ''' </summary>
    Public Sub SetViscosityCaptions()

        'set all visocitymodel captions to current units
        If MetricUnits Then
            'metric units
            Select Case ViscosityModel(0, DsgnActive) 'Deel2
                ' Only the exact model names "Yield Stress" and "Power Law" switch the first
                ' liquid's caption to consistency; every other name falls to plain viscosity. The
                ' model is read from row 0 of ViscosityModel for the active design, and it affects
                ' only this one caption.
                Case "Yield Stress", "Power Law"
                    AppMain.LB052viscliq1.Text = "Consistency (mPa.sⁿ)"
                Case Else
                    AppMain.LB052viscliq1.Text = "Viscosity (mPa.s)"
            End Select 'Deel2
            ' The effective viscosity, second-liquid viscosity and yield stress captions do not
            ' depend on the model.
            AppMain.LblEffectiveVisc.Text = "Effective Viscosity (mPa.s)"
            AppMain.LB055viscliq2.Text = "Viscosity (mPa.s)"
            AppMain.LB053yieldstressliq1.Text = "Yield Stress (Pa)"

        Else
            'US units
            Select Case ViscosityModel(0, DsgnActive) 'Deel2
                Case "Yield Stress", "Power Law"
                    AppMain.LB052viscliq1.Text = "Consistency (cP.sⁿ⁻¹)"
                Case Else
                    AppMain.LB052viscliq1.Text = "Viscosity (cP)"
            End Select 'Deel2
            AppMain.LblEffectiveVisc.Text = "Effective Viscosity (cP)"
            AppMain.LB055viscliq2.Text = "Viscosity (cP)"
            ' Yield stress switches from Pa to Dyne/cm²; 1 Pa equals 10 Dyne/cm².
            AppMain.LB053yieldstressliq1.Text = "Yield Stress (Dyne/cm²)"


        End If

        ' The flow index n has no unit, so it is set once, outside the unit test.
        AppMain.Label50flowindex.Text = "Flow Index n"

    End Sub

    ''' <summary>
    ''' set all particle diameter captions to current units, including cbx items 6.8.2.8. c.
    ''' </summary>
    Public Sub SetParticleCaptions()

        'set all particle diameter captions to current units, including cbx items 6.8.2.8. c.
        '     units: part diameter in m, mm, micron; depending on the diameter size.

        'Deel2 v3.0. 5.3.3.
        If AppMain.TsParticleDmicron.Checked = True Then
            'InternalTSParticleDmicron
            AppMain.LB060particlediameter.Text = "Particle Diameter (micron)"
            ' Order of precedence: the micron menu item beats the mm item, and either one beats
            ' the unit system. MetricUnits chooses between m and inch only when both items are
            ' unchecked, so in US units with mm checked every diameter caption reads mm. The menu
            ' item texts set afterwards name the unit being replaced, m or inch, and depend only
            ' on MetricUnits.
            AppMain.Label53PSDdiameter.Text = "Diameter (micron)"
            AppMain.Label53PSDdiameter2.Text = "Diameter (micron)"
            AppMain.Label53PSDdiameter3.Text = "Diameter (micron)"
            AppMain.LB058weighteddiameter.Text = "Weighted Diameter (micron)"
        ElseIf AppMain.TsParticleDmm.Checked = True Then
            'InternalTSParticleDmm
            AppMain.LB060particlediameter.Text = "Particle Diameter (mm)"
            AppMain.Label53PSDdiameter.Text = "Diameter (mm)"
            AppMain.Label53PSDdiameter2.Text = "Diameter (mm)"
            AppMain.Label53PSDdiameter3.Text = "Diameter (mm)"
            AppMain.LB058weighteddiameter.Text = "Weighted Diameter (mm)"
        ElseIf MetricUnits = True Then
            'InternalMetricUnits
            AppMain.LB060particlediameter.Text = "Particle Diameter (m)"
            ' Fallback when neither size item is checked: metric diameters in m.
            AppMain.Label53PSDdiameter.Text = "Diameter (m)"
            AppMain.Label53PSDdiameter2.Text = "Diameter (m)"
            AppMain.Label53PSDdiameter3.Text = "Diameter (m)"
            AppMain.LB058weighteddiameter.Text = "Weighted Diameter (m)"
        Else
            'InternalUSunits
            AppMain.LB060particlediameter.Text = "Particle Diameter (inch)"
            AppMain.Label53PSDdiameter.Text = "Diameter (inch)"
            AppMain.Label53PSDdiameter2.Text = "Diameter (inch)"
            AppMain.Label53PSDdiameter3.Text = "Diameter (inch)"
            AppMain.LB058weighteddiameter.Text = "Weighted Diameter (inch)"
        End If 'Deel2 v3.0. 5.3.3.

        'set cbx captions for part diameter
        'Deel2 v3.0. 5.3.3.
        If MetricUnits Then
            'InternalMetricUnits
            'Particle diameter in micron (instead of m)     6.8.9.1.3. a.
            AppMain.TsParticleDmicron.Text = "Particle Diameter in micron (instead of m)"
            'Particle diameter in mm (instead of m)
            AppMain.TsParticleDmm.Text = "Particle Diameter in mm (instead of m)"
        Else
            'InternalUSunits
            'Particle diameter in micron (instead of inch)
            AppMain.TsParticleDmicron.Text = "Particle Diameter in micron (instead of inch)"
            'Particle diameter in mm (instead of inch)
            AppMain.TsParticleDmm.Text = "Particle Diameter in mm (instead of inch)"
        End If 'Deel2 v3.0. 5.3.3.

    End Sub

    ''' <summary>
    ''' Sets the liquid flow-rate captions on the main and thermal views and the total flow caption.
    ''' In metric the unit follows the flow-rate menu: m³/hr if TsFlowRateM3HR is checked, otherwise
    ''' m³/min if TsFlowRateM3MIN is checked, otherwise m³/s. With both items unchecked, the
    ''' captions read m³/s. In US units the captions are always gpm and the menu items are ignored.
    ''' Both unit routines call this last, so its LbTotalFlowCaption text replaces the one they set
    ''' earlier.
    ''' </summary>
    Public Sub SetFlowRateCaptions()

        'Deel2 v3.0. 6.8.2.8. c.

        'Caption liqflowrate in m3/hr or m3/min
        If MetricUnits = True Then
            'InternalMetricUnits

            'flowrate in m3/hr or m3/min or m3/s
            If AppMain.TsFlowRateM3HR.Checked = True Then
                ' The hour item is tested first, so if both items were checked the m³/hr captions
                ' win.
                AppMain.LB057liqflowrate2.Text = "Continuous Flow Rate (m³/hr)"
                AppMain.LbThrmTotalFlow.Text = "Total Flow Rate (m³/hr)" ' 3.4.0.7. c.
                AppMain.LbThrmFlowStream.Text = "Flow per Stream (m³/hr)" ' 3.4.0.7. c.
                AppMain.LbTotalFlowCaption.Text = "Total Flow Q (m³/hr)"
            ElseIf AppMain.TsFlowRateM3MIN.Checked = True Then
                AppMain.LB057liqflowrate2.Text = "Continuous Flow Rate (m³/min)"
                AppMain.LbThrmTotalFlow.Text = "Total Flow Rate (m³/min)" ' 3.4.0.7. c.
                AppMain.LbThrmFlowStream.Text = "Flow per Stream (m³/min)" ' 3.4.0.7. c.
                AppMain.LbTotalFlowCaption.Text = "Total Flow Q (m³/min)"
            Else
                AppMain.LB057liqflowrate2.Text = "Continuous Flow Rate (m³/s)"
                AppMain.LbThrmTotalFlow.Text = "Total Flow Rate (m³/s)" ' 3.4.0.7. c.
                AppMain.LbThrmFlowStream.Text = "Flow per Stream (m³/s)" ' 3.4.0.7. c.
                AppMain.LbTotalFlowCaption.Text = "Total Flow Q (m³/s)"
            End If

        Else
            'InternalUSunits
            AppMain.LB057liqflowrate2.Text = "Continuous Flow Rate (gpm)"
            ' US flow captions are fixed to gpm for every flow label, whatever the flow-rate menu
            ' shows.
            AppMain.LbThrmTotalFlow.Text = "Total Flow Rate (gpm)" ' 3.4.0.7. c.
            AppMain.LbThrmFlowStream.Text = "Flow per Stream (gpm)" ' 3.4.0.7. c.
            AppMain.LbTotalFlowCaption.Text = "Total Flow Q (gpm)"
        End If

    End Sub

    ''' <summary>
    ''' relabel shaftdiameter captions when changing shaft types
    ''' </summary>
    Public Sub SetShaftSizeCaptions()
        ' Reads the shaft type text currently shown in CbShaftType1 and passes it to the overload
        ' below.
        SetShaftSizeCaptions(AppMain.CbShaftType1.Text)
    End Sub

    ''' <summary>
    ''' Switches the shaft size and inside-size captions between width and diameter wording.
    ''' String.Contains is an ordinal, case-sensitive search, so a type text containing "Square"
    ''' matches while "square" does not and gets diameter wording. Units follow MetricUnits: m or
    ''' inch. The unit routines in this module write diameter wording unconditionally, so this sub
    ''' has to run after them for a square shaft to keep its width captions.
    ''' </summary>
    Public Sub SetShaftSizeCaptions(ShaftTypeTekst As String)

        'relabel shaftdiameter captions when changing shaft types
        'change caption "shaft diameter" to "shaft width" if square shaft
        If ShaftTypeTekst.Contains("Square") Then
            If MetricUnits Then
                'Internal SI units shaftsize is width in m
                AppMain.LB100shaftdiameter.Text = "Shaft Width (m)"
                AppMain.LbShaftID.Text = "Shaft Inside Width (m)"
            Else
                'Internal US units shaftsize is width in inch
                AppMain.LB100shaftdiameter.Text = "Shaft Width (inch)"
                AppMain.LbShaftID.Text = "Shaft Inside Width (inch)"
            End If
            Exit Sub 'no need to continue - the rest is diameter
        End If
        'else change caption "shaft width" to "shaft diameter"
        If MetricUnits Then
            'Internal SI units shaftsize is diameter in m
            AppMain.LB100shaftdiameter.Text = "Shaft Diameter (m)"
            ' Non-square shafts, and any type text without "Square", get diameter wording in the
            ' current units.
            AppMain.LbShaftID.Text = "Shaft Inside Diameter (m)"
        Else
            'Internal US units shaftsize is diameter in inch
            AppMain.LB100shaftdiameter.Text = "Shaft Diameter (inch)"
            AppMain.LbShaftID.Text = "Shaft Inside Diameter (inch)"
        End If

    End Sub


End Module
