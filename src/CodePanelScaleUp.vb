''' <summary>
''' Runs a scale-up dialog for the active design. The user enters a new vessel diameter, a
''' straight-side-to-diameter ratio, a pressure and a criterion, sees a preview, and on commit the
''' design and its drive speeds are rescaled. DisplayScaleUpForm backs up the stored inputs, fills
''' in defaults from the design, fills the text boxes, draws both vessels and shows the panel
''' modally. Previews call DoScaleUp(True), which copies the active design into design 2, scales its
''' dimensions there and restores DsgnActive. DoScaleUp() with no argument changes the active design
''' itself, then iterates drive speeds toward the chosen criterion and closes the panel. The four
''' module-level Backup strings hold the inputs as they were when the dialog opened.
''' </summary>
Module CodePanelScaleUp
    Public ScaleupNewDiameterBackup As String = ""
    Public ScaleupNewSSDBackup As String = ""
    Public ScaleupNewPressureBackup As String = ""
    Public ScaleupNewCriterionBackup As String = ""

    ''' <summary>
    ''' Needs DsgnActive to be set. Values in AllData are only defaulted here, and each new value is
    ''' formatted with the PrettyNumber format chosen for its baseline, so both boxes show the same
    ''' precision.
    ''' </summary>
    Public Sub DisplayScaleUpForm()

        'Save current inputs in case we need to restore them
        ScaleupNewDiameterBackup = AllData(1068, DsgnActive)
        ScaleupNewSSDBackup = AllData(1069, DsgnActive)
        ScaleupNewPressureBackup = AllData(1070, DsgnActive)
        ScaleupNewCriterionBackup = AllData(1071, DsgnActive)

        'Check if scaleup criterion makes sense for the design drives, fix if necessary
        CheckScaleupCriterionAndFixIfNecessary(DsgnActive)

        'Initialize scaleup pressure if not previously used to user reference pressure
        If ScaleUpNewPressure(DsgnActive) <= 0 Then _
        AllData(1070, DsgnActive) = AllData(66, DsgnActive)
        If ScaleUpNewPressure(DsgnActive) > 10000000 Then 'Over 100 bar
            AllData(1070, DsgnActive) = AllData(66, DsgnActive)
        End If

        'Initialize scaleup diameter if not previously used to vessel diameter
        If ScaleUpNewDiameter(DsgnActive) <= 0.01 Then _
        AllData(1068, DsgnActive) = AllData(51, DsgnActive)

        'Initialize scaleup SSD if not previously used to design SSD (beta value)
        If ScaleUpNewSSD(DsgnActive) <= 0 And VesselT(0, DsgnActive) > 0 Then _
        AllData(1069, DsgnActive) = StraightSide(0, DsgnActive) / VesselT(0, DsgnActive)

        ' In each block below, procVariable holds the current design value and usrVariable the new
        ' one. Both are converted for display only, so AllData keeps SI values.
        Dim procVariable As Double
        Dim usrVariable As Double

        procVariable = VesselT(0, DsgnActive)
        usrVariable = ScaleUpNewDiameter(DsgnActive)
        ' Lengths are stored in metres; multiplying by 39.37007874 converts them to inches when
        ' imperial units are shown.
        If Not MetricUnits Then
            procVariable *= 39.37007874
            usrVariable *= 39.37007874
        End If
        PanelScaleUp.TbScaleUpVesselDiameter.Text = DecSepUI(Format(procVariable, PrettyNumber(procVariable)))
        ' A non-positive new diameter shows the current diameter and stores slot 51 as the new
        ' one.
        If usrVariable > 0 Then
            PanelScaleUp.TbScaleUpNewVesselDiameter.Text = DecSepUI(Format(usrVariable, PrettyNumber(procVariable)))
        Else
            PanelScaleUp.TbScaleUpNewVesselDiameter.Text = PanelScaleUp.TbScaleUpVesselDiameter.Text
            AllData(1068, DsgnActive) = AllData(51, DsgnActive)
        End If

        ' The SSD ratio has no units, so no conversion follows. A 2 m vessel with a 3 m straight
        ' side shows 1.5.
        procVariable = StraightSide(0, DsgnActive) / VesselT(0, DsgnActive)
        usrVariable = ScaleUpNewSSD(DsgnActive)
        PanelScaleUp.TbScaleUpSSD.Text = DecSepUI(Format(procVariable, PrettyNumber(procVariable)))
        If usrVariable > 0 Then
            PanelScaleUp.TbScaleUpNewSSD.Text = DecSepUI(Format(usrVariable, PrettyNumber(procVariable)))
        Else
            PanelScaleUp.TbScaleUpNewSSD.Text = PanelScaleUp.TbScaleUpSSD.Text
            ' The formatted baseline text itself is stored, not the number.
            AllData(1069, DsgnActive) = PanelScaleUp.TbScaleUpSSD.Text
        End If

        procVariable = OperatingPressure(DsgnActive)
        usrVariable = ScaleUpNewPressure(DsgnActive)
        ' A new pressure outside 0.1 to 10 times the operating pressure is shown as the operating
        ' pressure. For example, 50,000 against 1,000,000 Pa is replaced. AllData is not changed
        ' by this line.
        If usrVariable < 0.1 * procVariable Or usrVariable > 10 * procVariable Then usrVariable = procVariable
        ' Pressures are stored in Pa. Multiplying by 0.0001450377377 gives psi, dividing by 100000
        ' gives bar and dividing by 101325 gives atm, following the toolbar choice.
        If Not MetricUnits Then
            procVariable *= 0.0001450377377
            usrVariable *= 0.0001450377377
        Else
            If AppMainCODE.AppMain.TsPressureBar.Checked Then
                procVariable /= 100000
                usrVariable /= 100000
            Else
                procVariable /= 101325
                usrVariable /= 101325
            End If
        End If
        PanelScaleUp.TbScaleUpPressure.Text = DecSepUI(Format(procVariable, PrettyNumber(procVariable)))
        If usrVariable > 0 Then
            PanelScaleUp.TbScaleUpNewPressure.Text = DecSepUI(Format(usrVariable, PrettyNumber(procVariable)))
        Else
            PanelScaleUp.TbScaleUpNewPressure.Text = PanelScaleUp.TbScaleUpPressure.Text
            AllData(1070, DsgnActive) = PanelScaleUp.TbScaleUpPressure.Text
        End If

        ' The criterion was already forced to an accepted name by the check at the top of this
        ' method.
        PanelScaleUp.CbScaleUpCriterion.SelectedItem = ScaleUpCriterion(DsgnActive)

        'Draw base vessel
        DrawCurrentVessel()

        'Draw scale-up vessel
        DrawNewVessel()
        'Update images
        UpdateScaleUpVesselDrawings()
        ' The drawings are prepared first because ShowDialog does not return until the panel is
        ' closed.
        PanelScaleUp.ShowDialog()

    End Sub

    Public Sub DrawCurrentVessel()
        DrawTankSketch(DsgnActive, 0, 14)
    End Sub

    ''' <summary>
    ''' Refreshes the design 2 preview copy from the panel inputs before sketching it. With invalid
    ''' inputs, DoScaleUp exits before copying and design 2 keeps its previous content.
    ''' </summary>
    Public Sub DrawNewVessel()
        DoScaleUp(True)
        DrawTankSketch(2, 0, 15)
    End Sub

    ''' <summary>
    ''' Sizes both picture boxes by vessel height. The taller vessel gets a square box of 150 ×
    ''' DispScale pixels and the other shrinks by the height ratio. Both are centred on their
    ''' labels, with bottoms aligned 8 pixels above the current-vessel label.
    ''' </summary>
    Public Sub UpdateScaleUpVesselDrawings()
        Dim ScaleUpFactor As Double = 1.0
        Dim NewImagePic As Integer
        Dim OldImagePic As Integer
        Dim NewImageBottom As Integer
        NewImagePic = Int(PanelScaleUp.LblVesselNew.Location.X + 0.5 * PanelScaleUp.LblVesselNew.Width)
        OldImagePic = Int(PanelScaleUp.LblVesselCurrent.Location.X + 0.5 * PanelScaleUp.LblVesselCurrent.Width)
        NewImageBottom = Int(PanelScaleUp.LblVesselCurrent.Location.Y - 8)

        'set size of old and new picture boxes accordingly and draw
        DoScaleUp(True)

        ' The product test keeps the factor at 1 when any height or diameter is zero. Example:
        ' heights of 2 m and 4 m give 2, so at DispScale 1 the current box becomes 75 pixels and
        ' the new one 150.
        If VesselHeight(DsgnActive) * VesselT(0, DsgnActive) * VesselHeight(2) * VesselT(0, 2) <> 0 Then ScaleUpFactor = VesselHeight(2) / VesselHeight(DsgnActive)

        ' Layout is suspended while both boxes are resized and moved, then resumed with a layout
        ' pass at the end.
        PanelScaleUp.GbScaleUpPreview.SuspendLayout()
        PanelScaleUp.PbScaleUpCurrent.SuspendLayout()
        PanelScaleUp.PbScaleUpNew.SuspendLayout()

        PanelScaleUp.PbScaleUpCurrent.Height = Int(CInt(150.0 * DispScale) * Math.Min(1 / ScaleUpFactor, 1))
        PanelScaleUp.PbScaleUpCurrent.Width = PanelScaleUp.PbScaleUpCurrent.Height
        PanelScaleUp.PbScaleUpCurrent.Location = New Point(Int(OldImagePic - 0.5 * PanelScaleUp.PbScaleUpCurrent.Width), Int(NewImageBottom - PanelScaleUp.PbScaleUpCurrent.Height))

        PanelScaleUp.PbScaleUpNew.Height = Int(CInt(150.0 * DispScale) * Math.Min(ScaleUpFactor, 1))
        PanelScaleUp.PbScaleUpNew.Width = PanelScaleUp.PbScaleUpNew.Height
        PanelScaleUp.PbScaleUpNew.Location = New Point(Int(NewImagePic - 0.5 * PanelScaleUp.PbScaleUpNew.Width), Int(NewImageBottom - PanelScaleUp.PbScaleUpNew.Height))

        ' Only the design 2 sketch is redrawn after resizing.
        DrawTankSketch(2, 0, 15)

        PanelScaleUp.PbScaleUpCurrent.ResumeLayout()
        PanelScaleUp.PbScaleUpNew.ResumeLayout()
        PanelScaleUp.GbScaleUpPreview.ResumeLayout(True)

    End Sub

    ''' <summary>
    ''' The parameterless form scales the active design itself rather than the design 2 preview
    ''' copy.
    ''' </summary>
    Public Sub DoScaleUp()
        DoScaleUp(False)
    End Sub
    ''' <summary>
    ''' Validates the panel inputs, captures baselines from the active design and scales the tagged
    ''' dimensions. When committing, it also rescales drive speeds for the criterion and refines
    ''' them over fixed passes of CalculateAll.
    ''' </summary>
    Public Sub DoScaleUp(ByVal UseDsgnScratch As Boolean)
        'Scales UP the active design with several options including the drives speed to produce the same H/D, heat transfer, sheer, EDCF, discharge or tip speed and resets active design based on initial design
        Dim i As Integer
        Dim j As Integer
        Dim scalefactor As Double
        Dim scaleFactorSSD As Double
        Dim newLiqLevel As Double
        Dim NewRPS(3) As Double
        Dim NewPower(3) As Double
        Dim newLLctr As Double
        Dim dummy As Double = 0
        Dim torquePerVolume As Double
        Dim nonDrivepower As Double
        Dim mscaleScaleupBackup As Double
        Dim DdesignBackup As Integer
        Dim SDrat As Double

        ' These baselines are taken before any copy or change, because DsgnActive may be switched
        ' to 2 below.
        mscaleScaleupBackup = MScaleAD(DsgnActive)
        DdesignBackup = DsgnActive
        SDrat = StraightSide(0, DsgnActive) / VesselT(0, DsgnActive)

        'Read user inputs on scaleup panel
        AllData(1071, DsgnActive) = PanelScaleUp.CbScaleUpCriterion.Text
        'Check if scaleup criterion makes sense for the design drives, fix if necessary
        CheckScaleupCriterionAndFixIfNecessary(DsgnActive)
        ' The text box is rewritten so it shows the criterion after any fallback to Equal Tip
        ' Speed.
        PanelScaleUp.CbScaleUpCriterion.Text = AllData(1071, DsgnActive)
        'Read the reference ABSOLUTE pressure to calculate new volumes with
        If (ScaleUpNewDiameter(DsgnActive) < 0.01 Or ScaleUpNewDiameter(DsgnActive) > 100) Or
           ScaleUpNewPressure(DsgnActive) <= 0 Or ScaleUpNewPressure(DsgnActive) > 10000000 Or
           ScaleUpNewSSD(DsgnActive) <= 0 Then
            ' Each invalid input is reset to its baseline, but the method still returns without
            ' scaling. The reset values are used on the next call.
            If ScaleUpNewDiameter(DsgnActive) < 0.01 Or ScaleUpNewDiameter(DsgnActive) > 100 Then
                PanelScaleUp.TbScaleUpNewVesselDiameter.Text = PanelScaleUp.TbScaleUpVesselDiameter.Text
                AllData(1068, DsgnActive) = AllData(51, DsgnActive)
            End If
            If ScaleUpNewPressure(DsgnActive) <= 0 Or ScaleUpNewPressure(DsgnActive) > 10000000 Then
                PanelScaleUp.TbScaleUpNewPressure.Text = PanelScaleUp.TbScaleUpPressure.Text
                AllData(1070, DsgnActive) = AllData(66, DsgnActive)
            End If
            If ScaleUpNewSSD(DsgnActive) <= 0 Then
                PanelScaleUp.TbScaleUpNewSSD.Text = PanelScaleUp.TbScaleUpSSD.Text
                AllData(1069, DsgnActive) = PanelScaleUp.TbScaleUpSSD.Text
            End If
            Exit Sub 'Don't change dimensions with invalid scale-up inputs
        End If

        LimitLiquidLevel(DsgnActive)
        For i = 0 To 3 'required since NewRPS avalues are not stored in alldata for each drive
            NewRPS(i) = DriveRPS(i, DsgnActive)
            NewPower(i) = DrivePowerUsage(i, DsgnActive)
        Next

        'Check these to allow scaling to always get the same qtties if needed
        newLLctr = ConvertDbl(AllData(558, DsgnActive))
        ' newLLctr (slot 558), nonDrivepower (ungassed power per volume) and dummy (the sum of
        ' PDrawTotalM per operating volume over the set drives) all come from the unscaled design.
        ' The refinement loops below compare against them.
        nonDrivepower = PowerPVungassed(DsgnActive)
        For i = 0 To 3
            If DriveSet(i, DsgnActive) = True Then
                dummy += PDrawTotalM(i, DsgnActive) / VolumeOperating(DsgnActive)
            End If
        Next

        ' LVinsertDesign is called only for a commit, only while DsgnLast is below 134, and before
        ' any value of the design changes.
        If DsgnLast < 134 And Not UseDsgnScratch Then Call LVinsertDesign(DsgnActive)
        'This will use the scratch design to save scale-up to be used in next working recipe
        If UseDsgnScratch Then
            ' A preview works on design 2, so the active design's values stay as they are.
            AllDataCopyDesign(DsgnActive, 2)
            DsgnActive = 2
        End If

        'Calculate scale-up factors
        scalefactor = ScaleUpNewDiameter(DsgnActive) / VesselT(0, DsgnActive)
        ' scalefactor is the new diameter over the current one. scaleFactorSSD is the new straight
        ' side (new diameter times new SSD ratio) over the current one. Example: T 2 m, straight
        ' side 2 m, new diameter 4 m and ratio 1.5 give 2 and 3.
        scaleFactorSSD = ScaleUpNewDiameter(DsgnActive) * ScaleUpNewSSD(DsgnActive) / StraightSide(0, DsgnActive)

        'NOW SCALING UP LIQLEVEL
        newLiqLevel = (BottomDepth(DsgnActive) + StraightSide(0, DsgnActive) - LevelOperating(DsgnActive)) / VesselEffectiveDiameter(DsgnActive)
        ' The first value is the headspace above the liquid as a fraction of effective diameter,
        ' and the new level keeps that fraction. Example: bottom 0.5, straight side 2, level 2.2
        ' and diameter 2 give 0.15. Doubling with ratio 1 gives 1 + 4 − 0.6 = 4.4.
        newLiqLevel = BottomDepth(DsgnActive) * scalefactor + StraightSide(0, DsgnActive) * scaleFactorSSD - ScaleUpNewDiameter(DsgnActive) * newLiqLevel

        'NOW SCALING UP ALL DIMENSIONS BASED ON TYPE IN ALLDATASCALEUP
        For i = 0 To 2200
            ' Only slots tagged in AllDataScaleUp that hold numeric text change; untagged values
            ' keep their unscaled numbers.
            If AllDataScaleUp(i) <> "" And IsNumeric(AllData(i, DsgnActive)) Then
                Select Case AllDataScaleUp(i)
                    Case "DIAMETER"
                        AllData(i, DsgnActive) = ConvertDbl(AllData(i, DsgnActive)) * scalefactor
                    Case "LIQLEVEL" 'OK
                        AllData(i, DsgnActive) = newLiqLevel
                    Case "STRAIGHTSIDE"
                        AllData(i, DsgnActive) = ConvertDbl(AllData(i, DsgnActive)) * scaleFactorSSD
                End Select
            End If
        Next

        AllData(1087, DsgnActive) = ""
        AllData(1088, DsgnActive) = ""

        ' Impellers are relocated only when the new ratio differs from the original by more than
        ' 1%. With an original ratio of 1.0, 1.005 keeps positions and 1.02 relocates.
        If ScaleUpNewSSD(DsgnActive) < 0.99 * SDrat Or ScaleUpNewSSD(DsgnActive) > 1.01 * SDrat Then RelocateImpellers(DsgnActive)

        'Save active design with dimensions scaled-up but drive speeds same
        If UseDsgnScratch And Not ProcessingCSVfile Then
            ' A preview returns here with dimensions scaled and DsgnActive restored. During CSV
            ' processing it goes on to scale speeds in design 2, and DsgnActive stays 2.
            DsgnActive = DdesignBackup
            Exit Sub
        End If

        ' From here on, the new pressure replaces the reference pressure in slot 66.
        AllData(66, DsgnActive) = ScaleUpNewPressure(DsgnActive)

        'Reset liquid volumes
        AllData(57, DsgnActive) = VolumeBottom(DsgnActive)
        AllData(60, DsgnActive) = VolumeTop(DsgnActive)
        ' Operating volume is the cylindrical part from the bottom depth up to the new level, plus
        ' the bottom volume, so it matches the scaled level. CalculateAll then updates derived
        ' values before speeds are set.
        AllData(72, DsgnActive) = Math.PI / 4 * Math.Pow(VesselEffectiveDiameter(DsgnActive), 2) * (newLiqLevel - BottomDepth(DsgnActive)) + BottomVolume(DsgnActive)
        CalculateAll(DsgnActive)

        For i = 0 To 3
            'Assigns the scaleup newRPS(i) to set RPS of each drive for each criterion
            If DriveSet(i, DsgnActive) = True Then
                ' Speeds follow from the unscaled RPS and scalefactor. With a factor of 2, Froude,
                ' EDCF and torque per volume divide by 1.414; power per volume and dissipation by
                ' about 1.587; tip speed and M-scale by 2; Reynolds by 4. Blend time and shear
                ' rate keep the speed.
                Select Case ScaleUpCriterion(DsgnActive)
                    Case "Equal Blend Time"
                        AllData(404 + i * 20, DsgnActive) = NewRPS(i)
                    Case "Equal Impeller Froude Number", "Equal Turbulent EDCF"
                        AllData(404 + i * 20, DsgnActive) = NewRPS(i) / Math.Pow(scalefactor, 0.5)
                    Case "Equal M-Scale / Bulk Fluid Velocities"
                        AllData(404 + i * 20, DsgnActive) = NewRPS(i) / scalefactor
                    Case "Equal Power per Volume", "Equal Turbulent Dissipation Rate"
                        AllData(404 + i * 20, DsgnActive) = NewRPS(i) / Math.Pow(scalefactor, 0.6667)
                    Case "Equal Impeller Reynolds Number"
                        AllData(404 + i * 20, DsgnActive) = NewRPS(i) / Math.Pow(scalefactor, 2)
                    Case "Equal Impeller Shear Rate"
                        AllData(404 + i * 20, DsgnActive) = NewRPS(i)
                    Case "Equal Tip Speed"
                        AllData(404 + i * 20, DsgnActive) = NewRPS(i) / scalefactor
                    Case "Equal Torque per Volume"
                        AllData(404 + i * 20, DsgnActive) = NewRPS(i) / Math.Pow(scalefactor, 0.5)
                End Select
                ' Slot 403 + i*20 is kept at sixty times slot 404 + i*20 after every speed change.
                AllData(403 + i * 20, DsgnActive) = 60 * ConvertDbl(AllData(404 + i * 20, DsgnActive))
            End If
        Next
        CalculateAll(DsgnActive)

        'MAKING SURE M-SCALE SAME FOR THIS DESIGN, THEN RE-CALC
        If ScaleUpCriterion(DsgnActive) = "Equal M-Scale / Bulk Fluid Velocities" And mscaleScaleupBackup > 0 Then
            ' Each of twenty passes multiplies speeds by (original M-scale / current M-scale)^0.9
            ' and recalculates. A current value 10% below the original raises speeds by about 10%.
            For j = 1 To 20
                For i = 0 To 3
                    If DriveSet(i, DsgnActive) = True Then
                        AllData(404 + i * 20, DsgnActive) = (mscaleScaleupBackup / MScaleAD(DsgnActive)) ^ 0.9 * _
                                                                     ConvertDbl(AllData(404 + i * 20, DsgnActive))
                        AllData(403 + i * 20, DsgnActive) = 60 * ConvertDbl(AllData(404 + i * 20, DsgnActive))
                    End If
                Next
                CalculateAll(DsgnActive)
            Next
        End If

        'MAKING SURE BLEND TIME SAME FOR THIS DESIGN, THEN RE-CALC
        If ScaleUpCriterion(DsgnActive) = "Equal Blend Time" And newLLctr > 0 Then
            ' Uses the same scheme with slot 558: speeds scale by (current value / captured
            ' value)^0.9, and the newLLctr > 0 check guards the division.
            For j = 1 To 20
                For i = 0 To 3
                    If DriveSet(i, DsgnActive) = True Then
                        AllData(404 + i * 20, DsgnActive) = (ConvertDbl(AllData(558, DsgnActive)) / newLLctr) ^ 0.9 * _
                                                                     ConvertDbl(AllData(404 + i * 20, DsgnActive))
                        AllData(403 + i * 20, DsgnActive) = 60 * ConvertDbl(AllData(404 + i * 20, DsgnActive))
                    End If
                Next
                CalculateAll(DsgnActive)
            Next
        End If

        'MAKING SURE SAME POWER PER VOLUME FOR THIS DESIGN, THEN RE-CALC
        If ScaleUpCriterion(DsgnActive) = "Equal Power per Volume" And nonDrivepower > 0 Then
            ' Speeds scale by (total draw per volume / original ungassed power per volume)^-0.33,
            ' so power above the target lowers them. Power 8 times too high gives about half the
            ' speed.
            For j = 1 To 20
                For i = 0 To 3
                    If DriveSet(i, DsgnActive) = True Then
                        AllData(404 + i * 20, DsgnActive) = (TotalPowerDraw(DsgnActive) / VolumeOperating(DsgnActive) / nonDrivepower) ^ -0.33 _
                                                                     * ConvertDbl(AllData(404 + i * 20, DsgnActive))
                        AllData(403 + i * 20, DsgnActive) = 60 * ConvertDbl(AllData(404 + i * 20, DsgnActive))
                    End If
                Next
                CalculateAll(DsgnActive)
            Next
        End If

        'MAKING SURE SAME TORQUE PER VOLUME FOR THIS DESIGN, THEN RE-CALC
        If ScaleUpCriterion(DsgnActive) = "Equal Torque per Volume" And dummy > 0 Then
            ' torquePerVolume is rebuilt from zero on each pass, then speeds scale by (current /
            ' baseline)^-0.5. Four times the baseline halves the speed.
            For j = 1 To 20
                torquePerVolume = 0
                For i = 0 To 3
                    If DriveSet(i, DsgnActive) = True Then
                        torquePerVolume += PDrawTotalM(i, DsgnActive) / VolumeOperating(DsgnActive)
                    End If
                Next
                For i = 0 To 3
                    If DriveSet(i, DsgnActive) = True Then
                        AllData(404 + i * 20, DsgnActive) = (torquePerVolume / dummy) ^ -0.5 _
                                                                     * ConvertDbl(AllData(404 + i * 20, DsgnActive))
                        AllData(403 + i * 20, DsgnActive) = 60 * ConvertDbl(AllData(404 + i * 20, DsgnActive))
                    End If
                Next
                CalculateAll(DsgnActive)
            Next
        End If
        For i = 0 To 3
            If DriveSet(i, DsgnActive) = True Then
                ' Final speeds are clamped to 0.001 to 60 per second (75 becomes 60, for example)
                ' and then recalculated.
                AllData(404 + i * 20, DsgnActive) = Math.Min(60, Math.Max(0.001, ConvertDbl(AllData(404 + i * 20, DsgnActive))))
                AllData(403 + i * 20, DsgnActive) = 60 * ConvertDbl(AllData(404 + i * 20, DsgnActive))
            End If
        Next
        CalculateAll(DsgnActive)

        For i = 0 To 3
            If DriveSet(i, DsgnActive) = True Then
                ' Slot 400 + i*20 gets 100.1 times the power usage over the drive's maximum load,
                ' and slot 401 + i*20 gets that value times 1.34102209.
                AllData(400 + i * 20, DsgnActive) = 100.1 * DrivePowerUsage(i, DsgnActive) / DriveMaxLoad(i, DsgnActive)
                AllData(401 + i * 20, DsgnActive) = 1.34102209 * _
                                                             ConvertDbl(AllData(400 + i * 20, DsgnActive))
            End If
        Next

        CalculateAndLVupdate(DsgnActive)

        ' If the panel is open, closing it here ends the modal ShowDialog started in
        ' DisplayScaleUpForm.
        PanelScaleUp.Close()

    End Sub
    ''' <summary>
    ''' Empties the diameter, SSD and pressure inputs of design DI and copies design 0's criterion.
    ''' The module backups are cleared only when DI is the active design.
    ''' </summary>
    Public Sub ClearScaleUpInputs(ByVal DI As Integer)
        'Clear the scaleup inputs of the design
        AllData(1068, DI) = ""
        AllData(1069, DI) = ""
        AllData(1070, DI) = ""
        AllData(1071, DI) = AllData(1071, 0)

        If DI = DsgnActive Then
            ScaleupNewDiameterBackup = ""
            ScaleupNewSSDBackup = ""
            ScaleupNewPressureBackup = ""
            ScaleupNewCriterionBackup = ""
        End If

    End Sub

    ''' <summary>
    ''' Clears designs 1 through DsgnLast; design 0, the source of the criterion, is left as is.
    ''' </summary>
    Public Sub ClearScaleUpInputsAllDesigns()
        Dim DI As Integer
        For DI = 1 To DsgnLast
            ClearScaleUpInputs(DI)
        Next
    End Sub

    ''' <summary>
    ''' Any criterion outside the ten names below, including an empty one, becomes Equal Tip Speed,
    ''' so the speed Select in DoScaleUp has a matching case for each value.
    ''' </summary>
    Public Sub CheckScaleupCriterionAndFixIfNecessary(ByVal DI As Integer)
        Dim criterionFits As Boolean = False
        Select Case AllData(1071, DI)
            Case "Equal Tip Speed", "Equal Blend Time", "Equal Impeller Froude Number", "Equal Impeller Reynolds Number",
                 "Equal Impeller Shear Rate", "Equal M-Scale / Bulk Fluid Velocities", "Equal Power per Volume",
                 "Equal Torque per Volume", "Equal Turbulent Dissipation Rate", "Equal Turbulent EDCF"
                criterionFits = True
            Case Else
                criterionFits = False
        End Select
        If Not criterionFits Then
            AllData(1071, DI) = "Equal Tip Speed"
        End If
    End Sub


End Module
