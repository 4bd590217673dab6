' Code-behind for the main window that reacts to tab changes and to edits of the gas-related
' inputs. When the user switches a tab in either tab control, the handlers copy values from the
' shared AllData table, or from accessor functions indexed by the active design column DsgnActive,
' into that page's controls, then fix layout and visibility for the current DispScale. The
' text-field handlers pair a GotFocus that records the old text in the shared oldinputtekst field
' with a Leave that compares against it. Only on a real change do they store the input into
' AllData and call CalculateAndLVupdateNoDrawing to recalculate.
Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    Private Sub TabControlProcess_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControlProcess.SelectedIndexChanged
        ' Tab events also fire while the form is being built or when startup failed; in those
        ' states the page setup below would run against unready data, so the handler does nothing.
        If (Starting = True) Or (SuccessfulLaunch = False) Then Exit Sub
        Try
            CloseAllPreviewPanels()
            TsPreviewsSetToolTipText()

            ' When heat transfer is on and the new page is anything but the thermal tab, thermal
            ' entries are tidied before the switch: entry 1089 is reset from column 0 if the
            ' standard viscosity-temperature option is set, and entry 1680 is cleared when neither
            ' the exothermic nor the endothermic flag is set.
            If (HeatTransfer(DsgnActive) = True) And (TabControlProcess.SelectedTab.Name <> "TabThermal") Then
                If (ViscTemperatureEffectStandard(DsgnActive)) Then AllData(1089, DsgnActive) = AllData(1089, 0)
                If (ThrmExothermicProcess(DsgnActive) = False) And (ThrmEndothermicProcess(DsgnActive) = False) Then
                    AllData(1680, DsgnActive) = ""
                End If
            End If
            Select Case TabControlProcess.SelectedTab.Name
                Case Is = "TabProcess"
                    If SphericalVessel(DsgnActive) Then
                        AllData(1988, DsgnActive) = True
                        AppMain.CkFillTopHeadAllowed.Checked = True
                    End If
                    SetProcessTlpColumnWidths(DispScale)
                    VisibilityProcessForm(DsgnActive)

                Case Is = "TabProject"

                    ' Project fields read the fixed column 6 rather than DsgnActive, so this page
                    ' shows the same values whichever design is active.
                    AppMain.CBlocationlabel.Text = AllData(11, 6)
                    AppMain.CBcustomerlabel.Text = AllData(12, 6)
                    AppMain.CBdesignerlabel.Text = AllData(13, 6)
                    AppMain.CBvessellabel.Text = AllData(14, 6)
                    AppMain.CBmixerlabel.Text = AllData(15, 6)

                    AppMain.TB001projectname.Text = AllData(16, 6)
                    AppMain.TB002location.Text = AllData(17, 6)
                    AppMain.TB003customer.Text = AllData(18, 6)
                    AppMain.TB004designer.Text = AllData(19, 6)
                    AppMain.TB005vesselmanufacturer.Text = AllData(20, 6)
                    AppMain.TB006mixermanufacturer.Text = AllData(21, 6)
                    ' The stored description holds "[NL]" markers in place of line breaks; they
                    ' are expanded to CRLF for the multiline box, e.g. "Line A[NL]Line B" shows as
                    ' two lines.
                    If AllData(22, 6) <> "" Then
                        AppMain.TB007projectdescription.Text = AllData(22, 6).Replace("[NL]", vbCrLf)
                    Else
                        AppMain.TB007projectdescription.Text = AllData(22, 6)
                    End If
                    AppMain.CBprojectlabel.Text = AllData(10, 6)

                    SetCbSelectionLength0ProjectInfo()

                    ' A failure while focusing or resuming layout leaves the whole handler, so the
                    ' cursor reset at its end is skipped in that case.
                    Try
                        AppMain.CBprojectlabel.Focus()
                        AppMain.CBprojectlabel.Select(0, 0)
                        AppMain.TlpFileInfo.ResumeLayout(True)

                    Catch ex As Exception
                        Exit Sub
                    End Try

                Case Is = "TabApplication"
                    SetCbSelectionLength0DesignInfoApplication()

                Case Is = "TabVessel"
                    AppMain.CB008wettedmaterial.Text = AllData(41, DsgnActive)
                    AppMain.CB007sealing1.Text = AllData(39, DsgnActive)
                    AppMain.CB010vesselmaterial.Text = AllData(62, DsgnActive)
                    SetVesselTlpColumnWidths(DispScale)
                    SetVesselPanelLocations()
                    EnableDisableBottomHeadDepth(DsgnActive)
                    SetCbSelectionLength0Vessel()

                Case Is = "TabFluids"
                    AppMain.CB012primaryliquid.Text = AllData(75, DsgnActive)
                    AppMain.CB015secondaryliquid.Text = AllData(87, DsgnActive)
                    ' Focus goes to the primary liquid box and then to the secondary-liquid
                    ' checkbox, so the checkbox is left holding focus.
                    AppMain.CB012primaryliquid.Focus()
                    AppMain.CKsecondaryLiquid.Focus()
                    SetLiquidsTlpColumWidths(DispScale)
                    SetCbSelectionLength0Liquids()

                Case Is = "TabDrive2"

                    ' Each of the four drives uses a block of AllData entries 20 apart: drive n (0
                    ' to 3) passes 410 + 20n with its shaft diameter, and its auto-shaft flag is
                    ' read from 409 + 20n.
                    AppMain.TbShaftdiameter1.Text = DecSepUI(StringFromDouble(ShaftDiameter(0, DsgnActive), 410))
                    AppMain.TbShaftdiameter2.Text = DecSepUI(StringFromDouble(ShaftDiameter(1, DsgnActive), 430))
                    AppMain.TbShaftdiameter3.Text = DecSepUI(StringFromDouble(ShaftDiameter(2, DsgnActive), 450))
                    AppMain.TbShaftdiameter4.Text = DecSepUI(StringFromDouble(ShaftDiameter(3, DsgnActive), 470))
                    AppMain.CB059motorkw1.Text = DrivePowerText(0, DsgnActive)
                    AppMain.CB059motorkw2.Text = DrivePowerText(1, DsgnActive)
                    AppMain.CB059motorkw3.Text = DrivePowerText(2, DsgnActive)
                    AppMain.CB059motorkw4.Text = DrivePowerText(3, DsgnActive)
                    AppMain.CKdriveShaftAuto1.Checked = ConvertBool(AllData(409, DsgnActive))
                    AppMain.CKdriveShaftAuto2.Checked = ConvertBool(AllData(429, DsgnActive))
                    AppMain.CKdriveShaftAuto3.Checked = ConvertBool(AllData(449, DsgnActive))
                    AppMain.CKdriveShaftAuto4.Checked = ConvertBool(AllData(469, DsgnActive))
                    LbDrivesMainDrive.AutoSize = False
                    ' AutoSize is switched off first; otherwise the label would resize to its text
                    ' and ignore this scaled 100 x 20 size.
                    LbDrivesMainDrive.Size = New Size(100 * DispScale, 20 * DispScale)
                    VisibilityDriveForm()
                    SetCbSelectionLength0Drive()
                    SetShaftSizeCaptions()

                Case Is = "TabMechanical"

                    VisibilityMechanicalForm()

                    AppMain.CbServiceF1.Text = HydServiceFctrForReport(0, DsgnActive)
                    AppMain.CbServiceF2.Text = HydServiceFctrForReport(1, DsgnActive)
                    AppMain.CbServiceF3.Text = HydServiceFctrForReport(2, DsgnActive)
                    AppMain.CbServiceF4.Text = HydServiceFctrForReport(3, DsgnActive)

                    ' The four drive column captions are placed at fixed design-time x positions
                    ' multiplied by DispScale, so they stay over their columns at any display
                    ' scale.
                    AppMain.LbMDrive1.Location = New Point(203 * DispScale, 16 * DispScale)
                    AppMain.LbMDrive2.Location = New Point(363 * DispScale, 16 * DispScale)
                    AppMain.LbMDrive3.Location = New Point(519 * DispScale, 16 * DispScale)
                    AppMain.LbMDrive4.Location = New Point(676 * DispScale, 16 * DispScale)

                    SetMechanicalTlpColumWidths(DispScale)
                    SetCbSelectionLength0Mechanical()

                Case Is = "TabImpellers2"
                    ' Layout is suspended on the three impeller containers while widths, row
                    ' heights and visibility change, and is resumed in reverse order below; these
                    ' pairs must stay balanced.
                    AppMain.TabImpellers2.SuspendLayout()
                    AppMain.TlpImpellerBottom.SuspendLayout()
                    AppMain.TlpImpellerForm.SuspendLayout()

                    AllData(1629, DsgnActive) = False
                    SetImpTlpColumnWidth(DispScale)
                    ' Every impeller table row gets the same height, 32 units scaled, e.g. 40 at a
                    ' DispScale of 1.25.
                    SetTlpImpellersAllRowsToSameHeight(32 * DispScale)
                    SetImpCkCustomAdjustmentsLocation()

                    ArrangeImpellerClearances(DsgnActive)

                    VisibilityImpellerForm()
                    SetCbSelectionLength0Impeller()

                    SetImpellerBottomTableAutoScroll()
                    AppMain.TlpImpellerBottom.ResumeLayout(True)
                    AppMain.TlpImpellerForm.ResumeLayout(True)
                    AppMain.TabImpellers2.ResumeLayout(True)

                    ' Warning messages are only refreshed while the right-hand control is showing
                    ' the results page.
                    If AppMain.TabControlRight.SelectedTab.Name <> "TabResults" Then Exit Select

                    SetAndDisplayWarningMessages(DsgnActive)

                Case Is = "TabBaffles2"

                    VisibilityBaffleForm()
                    SetCbSelectionLength0Baffles()
                Case Is = "TabSolids"
                    ' The solids pages are only filled when solid suspension is enabled for the
                    ' active design; otherwise the controls keep their current contents.
                    If Not SolidSuspension(DsgnActive) Then Exit Select

                    AppMain.CB051particledia.Text = DecSepUI(ParticleSizeString(ParticleD(DsgnActive)))
                    ' Entry 1109 is cleared first and set only when the material name matches one
                    ' of SolidParticleName entries 0 to 16, so a name that was edited away from
                    ' the list no longer counts as a list material.
                    AllData(1109, DsgnActive) = False
                    Dim SName As String = SolidMaterialName(DsgnActive)
                    For i = 0 To 16
                        If SolidParticleName(i) = SName Then
                            AllData(1109, DsgnActive) = True
                            Exit For
                        End If
                    Next

                    ' Density from a listed material is not editable; a custom material lets the
                    ' user type it.
                    If SolidParticleMaterialFromListAD(DsgnActive) Then
                        ObjectDisable(AppMain.TbParticleDensity, False, False)
                    Else
                        ObjectEnable(AppMain.TbParticleDensity, False, False)
                    End If

                    If SolidParticleMaterialFromListAD(DsgnActive) Then
                        ObjectDisable(AppMain.TbParticleDensity, False, False)
                    Else
                        ObjectEnable(AppMain.TbParticleDensity, False, False)
                    End If
                    SetSolidsTlpColumnWidth(DispScale)
                    SetCbSelectionLength0Solids()

                Case Is = "TabParticleSize"
                    If Not SolidSuspension(DsgnActive) Then Exit Select
                    SetCbSelectionLength0Particles()

                Case Is = "TabGasFlow"
                    If Not GasDispersion(DsgnActive) Then Exit Select

                    ' A Henry coefficient of zero or less leaves the combo text as it is, so a
                    ' blank entry is not replaced by "0".
                    If HenryC(DsgnActive) > 0.0 Then AppMain.CbHenri.Text = DecSepUI(PFN(HenryC(DsgnActive)))
                    SetGasflowTlpColumWidths(DispScale)

                    SetCbSelectionLength0Gas()

                Case Is = "TabSparger2"
                    If Not GasDispersion(DsgnActive) Then Exit Select

                    SetCbSelectionLength0Sparger()

                Case Is = "TabHeat2"
                    ' Visibility is set before the heat-transfer check so the page is hidden or
                    ' shown correctly even when heat transfer is off.
                    VisibilityHTRForm()
                    If Not HeatTransfer(DsgnActive) Then Exit Select
                    SetCbSelectionLength0Heat()

                Case Is = "TabThermal"
                    SetThermalTlpColumnWidths(DispScale)
                    VisibilityThermalForm()
                    If Not HeatTransfer(DsgnActive) Then Exit Select

                    SetCbSelectionLength0Thermal()

                Case Else

            End Select

        Catch ex As Exception
            Exit Sub
        End Try

        ' The cursor is only reset on normal completion; the exception path exits before reaching
        ' this line.
        AppMain.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Prepares whichever right-hand page has been selected: drawing, report, comparison, results
    ''' or blend-time table.
    ''' </summary>
    Private Sub TabControlRight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControlRight.SelectedIndexChanged
        If Starting = True Or SuccessfulLaunch = False Then Exit Sub

        Try
            CloseAllPreviewPanels()
            ' The tab control is sized from the window first because the report and drawing sizes
            ' below are derived from it.
            SetTabControlRightSizeFromWindowSize(DispScale)

            Select Case TabControlRight.SelectedTab.Name

                Case "TabDrawing"

                    SetReportAndDrawingSizeFromTabControlRightSize()
                    DrawTankSketch(DsgnActive, 0)
                    AppMain.TabDrawing.ResumeLayout()

                Case "TabReportList"
                    SetReportAndDrawingSizeFromTabControlRightSize()
                    WriteReportFile(DsgnActive)

                    AppMain.ReportView.Refresh()


                Case "TabCompare"
                    UpdateCompTable(0, AppMain.TsCommaGUI.Checked)
                    SetCompareTabSizeAndLocations(DispScale)

                ' The results page shows the left results column and warnings, clears the
                ' selection in the message box and redraws the sketch.
                Case "TabResults"
                    DisplayResultsLeftColumn()
                    SetAndDisplayWarningMessages(DsgnActive)

                    AppMain.TabResults.Refresh()

                    AppMain.TbResultMessages.Select(0, 0)

                    DrawTankSketch(DsgnActive, 0, 1)

                Case "TabBlendTime2"
                    SetTLPBlendingTableSizes(DispScale)

                Case Else

            End Select

        Catch ex As Exception

            ' On failure, layout is resumed and the cursor reset before leaving, so the page is
            ' not left frozen with a busy cursor.
            AppMain.TabControlRight.ResumeLayout()
            AppMain.Cursor = Cursors.Default
            Exit Sub

        End Try

        AppMain.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Accepts the oxygen mole fraction only if it lies between 0 and 1; an out-of-range value puts
    ''' back the text captured on focus. An accepted value is stored in entry 1127 and read back,
    ''' and the gas molecular weight is taken as the mole-fraction-weighted mix of 31.998 and
    ''' 28.163. For example 0.5 gives 15.999 + 14.0815 = 30.0805, shown and stored in entry 140 as
    ''' "30.08".
    ''' </summary>
    Private Sub TbMoleFractionO2_leave(sender As Object, e As EventArgs) Handles TbMoleFractionO2.Leave
        newinputtekst = sender.Text
        If (Trim(newinputtekst) <> Trim(oldinputtekst)) Then
            If (ConvertDbl(newinputtekst) >= 0.0) And (ConvertDbl(newinputtekst) <= 1.0) Then
                InvoerDouble(sender, 1127)
                Dim Oxygen As Double = ConvertDbl(AllData(1127, DsgnActive))
                Dim MW As Double = Oxygen * 31.998 + (1 - Oxygen) * 28.163
                AppMain.CB020molecularweight.Text = Format(MW, "0.00")
                AllData(140, DsgnActive) = Format(MW, "0.00")
                CalculateAndLVupdateNoDrawing(DsgnActive)
            Else
                newinputtekst = oldinputtekst
                AppMain.TbMoleFractionO2.Text = oldinputtekst
            End If
        End If

    End Sub

    ''' <summary>
    ''' oldinputtekst is one field shared by all these input handlers, so each Leave relies on its
    ''' own GotFocus having run just before it.
    ''' </summary>
    Private Sub TbMoleFractionO2_gotfocus(sender As Object, e As EventArgs) Handles TbMoleFractionO2.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbHenriCB_leave(sender As Object, e As EventArgs) Handles CbHenri.Leave

        newinputtekst = sender.Text
        If (Trim(newinputtekst) <> Trim(oldinputtekst)) Then
            ' The preset list entries carry a descriptive label; only the number is kept, e.g.
            ' "0.027 (O₂-H₂O 37 °C)" becomes "0.027".
            Select Case newinputtekst
                Case Is = "0.032 (O₂ - H₂O at 25 °C)", "0.032 (O₂-H₂O 25 °C)"
                    newinputtekst = "0.032"
                Case Is = "0.027 (O₂ - H₂O at 37 °C)", "0.027 (O₂-H₂O 37 °C)"
                    newinputtekst = "0.027"
            End Select

            ' A second check follows the label stripping: picking a preset whose number equals the
            ' previous text stores nothing and skips recalculation.
            If newinputtekst <> oldinputtekst Then
                ' An emptied box clears entry 1124 directly instead of parsing an empty number,
                ' and still triggers a recalculation.
                If newinputtekst = "" Then
                    AllData(1124, DsgnActive) = ""
                    CalculateAndLVupdateNoDrawing(DsgnActive)
                Else
                    InvoerDouble(sender, 1124)
                    CalculateAndLVupdateNoDrawing(DsgnActive)
                End If
            End If
        End If

    End Sub

    Private Sub TbHenriCB_gotfocus(sender As Object, e As EventArgs) Handles CbHenri.GotFocus
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' Unlike the oxygen fraction, the target OTR has no range check here; any changed text goes to
    ''' InvoerDouble for entry 1126 before recalculating.
    ''' </summary>
    Private Sub TbTargetOTR_leave(sender As Object, e As EventArgs) Handles TbTargetOTR.Leave
        newinputtekst = sender.Text
        If (Trim(newinputtekst) <> Trim(oldinputtekst)) Then
            InvoerDouble(sender, 1126)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TbTargetOTR_gotfocus(sender As Object, e As EventArgs) Handles TbTargetOTR.GotFocus
        oldinputtekst = sender.Text
    End Sub

End Class
