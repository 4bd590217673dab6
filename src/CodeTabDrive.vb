''' <summary>
''' Manages the Drives tab of the main form for up to four drives. VisibilityDriveForm works out
''' which of each drive's input controls are shown and enabled, and their colour, from the active
''' design and the form's checkboxes. It suspends layout, aligns the two drive table panels through
''' SetDriveTlpColumnWidth, and then sets visibility, enabling and back colour in that order,
''' because the colour step reads the Enabled values set just before it. SwapDrives exchanges the
''' AllData rows, text entries and drive-name references of two neighbouring drives after taking an
''' undo copy. The list helpers refill the four motor power combos with kW or hp values while
''' raising the shared InputValuesAreBeingSetProgrammatically flag and then restoring it.
''' </summary>
Module CodeTabDrive
    ''' <summary>
    ''' Set visibility drive form
    ''' </summary>
    Public Sub VisibilityDriveForm()
        ' Local gate for the per-drive weight controls. A drive's weight block is shown only when
        ' this flag and DetailedMechanicalDesign are both true; otherwise the Else branches hide
        ' every weight control of that drive.
        Dim WeightFieldVisible = False
        ' Layout of both containers stays suspended until the last two statements of the method.
        ' The many visibility, enabled and colour changes below are then laid out once, not after
        ' each property change.
        AppMainCODE.AppMain.TabControlRight.SuspendLayout()
        AppMainCODE.AppMain.TabDrive2.SuspendLayout()
        ' Column sizing runs first and inside the suspended layout, so the top and bottom tables
        ' share column widths before any control is shown or hidden.
        SetDriveTlpColumnWidth()
        ' b holds the visibility of the current drive column. Drive 1 always uses True, while
        ' drives 2 to 4 reload b from their own CKDrivesSet checkbox before their block.
        Dim b As Boolean = True
        ' The drive 1 column is always shown, whatever the design holds, because b is still True
        ' for this whole block.
        AppMainCODE.AppMain.CBDriveStyle1.Visible = b
        AppMainCODE.AppMain.TBDriveName1.Visible = b
        AppMainCODE.AppMain.CB059motorkw1.Visible = b
        AppMainCODE.AppMain.TB508maximumload1.Visible = b
        AppMainCODE.AppMain.TB062revspeed1.Visible = b
        AppMainCODE.AppMain.CbRPMspeed1.Visible = b
        AppMainCODE.AppMain.CBrotation1.Visible = b
        AppMainCODE.AppMain.CKdriveSteadyBearing1.Visible = b
        AppMainCODE.AppMain.CbShaftDesignMethod1.Visible = b
        AppMainCODE.AppMain.TbShaftdiameter1.Visible = b
        AppMainCODE.AppMain.CbShaftID1.Visible = b
        AppMainCODE.AppMain.CbShaftType1.Visible = b
        AppMainCODE.AppMain.TbShaftoffbottom1.Visible = b
        ' The model indexes drives from 0 while the control names count from 1, so drive N always
        ' uses index N - 1 in this method. Here index 0 of the active design decides the state of
        ' the angle field of drive 1.
        If AngledDriveAllowed(0, AppMainCODE.DsgnActive) Then
            ' The enable and disable paths pass different flag pairs to the InterfaceGeneral
            ' helpers: False, False when the angle is allowed and True, True when it is not.
            InterfaceGeneral.ObjectEnable(AppMainCODE.AppMain.TB511offcenterangle1, False, False)
        Else
            InterfaceGeneral.ObjectDisable(AppMainCODE.AppMain.TB511offcenterangle1, True, True)
        End If
        ' VB's And does not short-circuit, so DetailedMechanicalDesign is called even when
        ' WeightFieldVisible is False. Both must be true for drive 1's eight weight controls to
        ' appear.
        If WeightFieldVisible And DetailedMechanicalDesign(AppMainCODE.DsgnActive) Then
            ' LbShaftTotalWeightValue1 is assigned twice. The second assignment has no further
            ' effect.
            AppMainCODE.AppMain.LbShaftWeightValue1.Visible = True
            AppMainCODE.AppMain.TbShaftAdditionalWt1.Visible = True
            AppMainCODE.AppMain.LbShaftTotalWeightValue1.Visible = True
            AppMainCODE.AppMain.LbShaftTotalWeightValue1.Visible = True
            AppMainCODE.AppMain.LbShaftImpellersWeightValue1.Visible = True
            AppMainCODE.AppMain.TbDriveWeight1.Visible = True
            AppMainCODE.AppMain.TbDriveAdditionalWeight1.Visible = True
            AppMainCODE.AppMain.LbDriveShaftImpWt1.Visible = True
        Else
            ' Hiding is the default outcome. Any case where either condition is false lands here
            ' and clears all eight weight controls of drive 1.
            AppMainCODE.AppMain.LbShaftWeightValue1.Visible = False
            AppMainCODE.AppMain.TbShaftAdditionalWt1.Visible = False
            AppMainCODE.AppMain.LbShaftTotalWeightValue1.Visible = False
            AppMainCODE.AppMain.LbShaftTotalWeightValue1.Visible = False
            AppMainCODE.AppMain.LbShaftImpellersWeightValue1.Visible = False
            AppMainCODE.AppMain.TbDriveWeight1.Visible = False
            AppMainCODE.AppMain.TbDriveAdditionalWeight1.Visible = False
            AppMainCODE.AppMain.LbDriveShaftImpWt1.Visible = False
        End If
        ' From here on, b follows CKDrivesSet2, so an unchecked drive 2 hides its whole column.
        ' Drives 2 to 4 also control the off-centre distance, shaft length, auto-adjust and torque
        ' controls, which the drive 1 block above does not touch.
        b = AppMainCODE.AppMain.CKDrivesSet2.Checked
        AppMainCODE.AppMain.CBDriveStyle2.Visible = b
        AppMainCODE.AppMain.TBDriveName2.Visible = b
        AppMainCODE.AppMain.CB059motorkw2.Visible = b
        AppMainCODE.AppMain.TB508maximumload2.Visible = b
        AppMainCODE.AppMain.TB062revspeed2.Visible = b
        AppMainCODE.AppMain.CbRPMspeed2.Visible = b
        AppMainCODE.AppMain.CBrotation2.Visible = b
        AppMainCODE.AppMain.CKdriveSteadyBearing2.Visible = b
        AppMainCODE.AppMain.CbShaftDesignMethod2.Visible = b
        AppMainCODE.AppMain.TbShaftdiameter2.Visible = b
        AppMainCODE.AppMain.CbShaftID2.Visible = b
        AppMainCODE.AppMain.CbShaftType2.Visible = b
        AppMainCODE.AppMain.TbShaftoffbottom2.Visible = b
        ' The off-centre distance box appears in the drive 2 to 4 blocks only. Its visibility
        ' follows b like the other column controls.
        AppMainCODE.AppMain.TB510offcenterdistance2.Visible = b
        ' The angle field's enabled state comes from AngledDriveAllowed alone and not from b. It
        ' is therefore still set when the drive 2 column is hidden.
        If AngledDriveAllowed(1, AppMainCODE.DsgnActive) Then
            InterfaceGeneral.ObjectEnable(AppMainCODE.AppMain.TB511offcenterangle2, False, False)
        Else
            InterfaceGeneral.ObjectDisable(AppMainCODE.AppMain.TB511offcenterangle2, True, True)
        End If
        ' Shaft length, design method, auto-adjust and torque visibility follow CKDrivesSet2.
        ' CbShaftDesignMethod2 was already set from b above, so setting it again here gives the
        ' same result.
        AppMainCODE.AppMain.TbShaftLength2.Visible = b
        AppMainCODE.AppMain.CbShaftDesignMethod2.Visible = b
        AppMainCODE.AppMain.CkAutoAdjustShaftLength2.Visible = b
        AppMainCODE.AppMain.CbShaftTorque2.Visible = b
        ' The torque combo is enabled only when ShaftDesignAuto is true for drive index 1. Both
        ' helper calls pass False, False, unlike the angle field above.
        If ShaftDesignAuto(1, AppMainCODE.DsgnActive) Then
            InterfaceGeneral.ObjectEnable(AppMainCODE.AppMain.CbShaftTorque2, False, False)
        Else
            InterfaceGeneral.ObjectDisable(AppMainCODE.AppMain.CbShaftTorque2, False, False)
        End If
        ' The extra CKDrivesSet2 term keeps the weight fields hidden for a drive that is not set,
        ' even when the other two conditions hold.
        If WeightFieldVisible And DetailedMechanicalDesign(AppMainCODE.DsgnActive) And AppMainCODE.AppMain.CKDrivesSet2.Checked Then
            AppMainCODE.AppMain.LbShaftWeightValue2.Visible = True
            AppMainCODE.AppMain.TbShaftAdditionalWt2.Visible = True
            AppMainCODE.AppMain.LbShaftTotalWeightValue2.Visible = True
            AppMainCODE.AppMain.LbShaftTotalWeightValue2.Visible = True
            AppMainCODE.AppMain.LbShaftImpellersWeightValue2.Visible = True
            AppMainCODE.AppMain.TbDriveWeight2.Visible = True
            AppMainCODE.AppMain.TbDriveAdditionalWeight2.Visible = True
            AppMainCODE.AppMain.LbDriveShaftImpWt2.Visible = True
        Else
            ' Every weight control of drive 2 is cleared when any of the three conditions fails,
            ' including when drive 2 is not set.
            AppMainCODE.AppMain.LbShaftWeightValue2.Visible = False
            AppMainCODE.AppMain.TbShaftAdditionalWt2.Visible = False
            AppMainCODE.AppMain.LbShaftTotalWeightValue2.Visible = False
            AppMainCODE.AppMain.LbShaftTotalWeightValue2.Visible = False
            AppMainCODE.AppMain.LbShaftImpellersWeightValue2.Visible = False
            AppMainCODE.AppMain.TbDriveWeight2.Visible = False
            AppMainCODE.AppMain.TbDriveAdditionalWeight2.Visible = False
            AppMainCODE.AppMain.LbDriveShaftImpWt2.Visible = False
        End If
        ' Drive 3 repeats the drive 2 block with index 2 and CKDrivesSet3. Each control is
        ' addressed by its own name rather than in a loop, so a control added to one drive's block
        ' must be added by hand to the other three.
        b = AppMainCODE.AppMain.CKDrivesSet3.Checked
        AppMainCODE.AppMain.CBDriveStyle3.Visible = b
        AppMainCODE.AppMain.TBDriveName3.Visible = b
        AppMainCODE.AppMain.CB059motorkw3.Visible = b
        AppMainCODE.AppMain.TB508maximumload3.Visible = b
        AppMainCODE.AppMain.TB062revspeed3.Visible = b
        AppMainCODE.AppMain.CbRPMspeed3.Visible = b
        AppMainCODE.AppMain.CBrotation3.Visible = b
        AppMainCODE.AppMain.CKdriveSteadyBearing3.Visible = b
        AppMainCODE.AppMain.CbShaftDesignMethod3.Visible = b
        AppMainCODE.AppMain.TbShaftdiameter3.Visible = b
        AppMainCODE.AppMain.CbShaftID3.Visible = b
        AppMainCODE.AppMain.CbShaftType3.Visible = b
        AppMainCODE.AppMain.TbShaftoffbottom3.Visible = b
        AppMainCODE.AppMain.TB510offcenterdistance3.Visible = b
        ' Index 2 means drive 3. The angle field is enabled or disabled whether or not
        ' CKDrivesSet3 is checked.
        If AngledDriveAllowed(2, AppMainCODE.DsgnActive) Then
            InterfaceGeneral.ObjectEnable(AppMainCODE.AppMain.TB511offcenterangle3, False, False)
        Else
            InterfaceGeneral.ObjectDisable(AppMainCODE.AppMain.TB511offcenterangle3, True, True)
        End If
        AppMainCODE.AppMain.TbShaftLength3.Visible = b
        AppMainCODE.AppMain.CbShaftDesignMethod3.Visible = b
        AppMainCODE.AppMain.CkAutoAdjustShaftLength3.Visible = b
        AppMainCODE.AppMain.CbShaftTorque3.Visible = b
        ' Drive 3's torque combo is enabled only when ShaftDesignAuto is true for index 2, with
        ' the same flag pair as drive 2.
        If ShaftDesignAuto(2, AppMainCODE.DsgnActive) Then
            InterfaceGeneral.ObjectEnable(AppMainCODE.AppMain.CbShaftTorque3, False, False)
        Else
            InterfaceGeneral.ObjectDisable(AppMainCODE.AppMain.CbShaftTorque3, False, False)
        End If
        ' All three conditions must hold, and And evaluates each operand, so
        ' DetailedMechanicalDesign runs once per drive block.
        If WeightFieldVisible And DetailedMechanicalDesign(AppMainCODE.DsgnActive) And AppMainCODE.AppMain.CKDrivesSet3.Checked Then
            AppMainCODE.AppMain.LbShaftWeightValue3.Visible = True
            AppMainCODE.AppMain.TbShaftAdditionalWt3.Visible = True
            AppMainCODE.AppMain.LbShaftTotalWeightValue3.Visible = True
            AppMainCODE.AppMain.LbShaftTotalWeightValue3.Visible = True
            AppMainCODE.AppMain.LbShaftImpellersWeightValue3.Visible = True
            AppMainCODE.AppMain.TbDriveWeight3.Visible = True
            AppMainCODE.AppMain.TbDriveAdditionalWeight3.Visible = True
            AppMainCODE.AppMain.LbDriveShaftImpWt3.Visible = True
        Else
            AppMainCODE.AppMain.LbShaftWeightValue3.Visible = False
            AppMainCODE.AppMain.TbShaftAdditionalWt3.Visible = False
            AppMainCODE.AppMain.LbShaftTotalWeightValue3.Visible = False
            AppMainCODE.AppMain.LbShaftTotalWeightValue3.Visible = False
            AppMainCODE.AppMain.LbShaftImpellersWeightValue3.Visible = False
            AppMainCODE.AppMain.TbDriveWeight3.Visible = False
            AppMainCODE.AppMain.TbDriveAdditionalWeight3.Visible = False
            AppMainCODE.AppMain.LbDriveShaftImpWt3.Visible = False
        End If
        ' Drive 4 block, with index 3 and CKDrivesSet4. It is the last drive column handled by
        ' this method.
        b = AppMainCODE.AppMain.CKDrivesSet4.Checked
        AppMainCODE.AppMain.CBDriveStyle4.Visible = b
        AppMainCODE.AppMain.TBDriveName4.Visible = b
        AppMainCODE.AppMain.CB059motorkw4.Visible = b
        AppMainCODE.AppMain.TB508maximumload4.Visible = b
        AppMainCODE.AppMain.TB062revspeed4.Visible = b
        AppMainCODE.AppMain.CbRPMspeed4.Visible = b
        AppMainCODE.AppMain.CBrotation4.Visible = b
        AppMainCODE.AppMain.CKdriveSteadyBearing4.Visible = b
        AppMainCODE.AppMain.CbShaftDesignMethod4.Visible = b
        AppMainCODE.AppMain.TbShaftdiameter4.Visible = b
        AppMainCODE.AppMain.CbShaftID4.Visible = b
        AppMainCODE.AppMain.CbShaftType4.Visible = b
        AppMainCODE.AppMain.TbShaftoffbottom4.Visible = b
        AppMainCODE.AppMain.TB510offcenterdistance4.Visible = b
        ' Index 3 means drive 4. Allowed and not-allowed cases use the same helper argument pairs
        ' as drives 1 to 3.
        If AngledDriveAllowed(3, AppMainCODE.DsgnActive) Then
            InterfaceGeneral.ObjectEnable(AppMainCODE.AppMain.TB511offcenterangle4, False, False)
        Else
            InterfaceGeneral.ObjectDisable(AppMainCODE.AppMain.TB511offcenterangle4, True, True)
        End If
        AppMainCODE.AppMain.TbShaftLength4.Visible = b
        AppMainCODE.AppMain.CbShaftDesignMethod4.Visible = b
        AppMainCODE.AppMain.CkAutoAdjustShaftLength4.Visible = b
        AppMainCODE.AppMain.CbShaftTorque4.Visible = b
        ' The torque combo for drive 4 follows ShaftDesignAuto at index 3.
        If ShaftDesignAuto(3, AppMainCODE.DsgnActive) Then
            InterfaceGeneral.ObjectEnable(AppMainCODE.AppMain.CbShaftTorque4, False, False)
        Else
            InterfaceGeneral.ObjectDisable(AppMainCODE.AppMain.CbShaftTorque4, False, False)
        End If
        ' Drive 4's weight block shows only with the flag, detailed mechanical design and
        ' CKDrivesSet4 all true.
        If WeightFieldVisible And DetailedMechanicalDesign(AppMainCODE.DsgnActive) And AppMainCODE.AppMain.CKDrivesSet4.Checked Then
            AppMainCODE.AppMain.LbShaftWeightValue4.Visible = True
            AppMainCODE.AppMain.TbShaftAdditionalWt4.Visible = True
            AppMainCODE.AppMain.LbShaftTotalWeightValue4.Visible = True
            AppMainCODE.AppMain.LbShaftTotalWeightValue4.Visible = True
            AppMainCODE.AppMain.LbShaftImpellersWeightValue4.Visible = True
            AppMainCODE.AppMain.TbDriveWeight4.Visible = True
            AppMainCODE.AppMain.TbDriveAdditionalWeight4.Visible = True
            AppMainCODE.AppMain.LbDriveShaftImpWt4.Visible = True
        Else
            AppMainCODE.AppMain.LbShaftWeightValue4.Visible = False
            AppMainCODE.AppMain.TbShaftAdditionalWt4.Visible = False
            AppMainCODE.AppMain.LbShaftTotalWeightValue4.Visible = False
            AppMainCODE.AppMain.LbShaftTotalWeightValue4.Visible = False
            AppMainCODE.AppMain.LbShaftImpellersWeightValue4.Visible = False
            AppMainCODE.AppMain.TbDriveWeight4.Visible = False
            AppMainCODE.AppMain.TbDriveAdditionalWeight4.Visible = False
            AppMainCODE.AppMain.LbDriveShaftImpWt4.Visible = False
        End If
        ' Not binds more loosely than =, so this reads Not (DriveStyle(...) = "Side Entering").
        ' The first branch runs for every other style, including an empty or unknown one.
        If Not DriveStyle(0, AppMainCODE.DsgnActive) = "Side Entering" Then
            ' The tests run in a fixed priority: method "Specify", then the auto shaft box, then
            ' the steady bearing box, then auto-adjust length, then the fully editable default.
            ' Only the first true test applies, so with both auto shaft and steady bearing
            ' checked, the auto shaft branch wins.
            If ShaftDesignMethod(0, AppMainCODE.DsgnActive) = "Specify" Then
                ' In Specify mode the steady bearing and auto-adjust checkboxes stay usable
                ' whatever their checked state.
                AppMainCODE.AppMain.CKdriveSteadyBearing1.Enabled = True
                AppMainCODE.AppMain.CkAutoAdjustShaftLength1.Enabled = True
                ' In Specify mode the length box is editable only while auto-adjust is unchecked.
                ' The off-bottom box stays disabled in this branch.
                If AppMainCODE.AppMain.CkAutoAdjustShaftLength1.Checked Then
                    AppMainCODE.AppMain.TbShaftLength1.Enabled = False
                Else
                    AppMainCODE.AppMain.TbShaftLength1.Enabled = True
                End If
                AppMainCODE.AppMain.TbShaftoffbottom1.Enabled = False
                AppMainCODE.AppMain.TbShaftdiameter1.Enabled = True
                AppMainCODE.AppMain.CbShaftType1.Enabled = True
                ' String.Contains is ordinal and case-sensitive. Only a shaft type text containing
                ' exactly "Hollow" enables the inner-diameter combo; any other text, including an
                ' empty one, disables it.
                If AppMainCODE.AppMain.CbShaftType1.Text.Contains("Hollow") Then
                    AppMainCODE.AppMain.CbShaftID1.Enabled = True
                Else
                    AppMainCODE.AppMain.CbShaftID1.Enabled = False
                End If
            ElseIf AppMainCODE.AppMain.CKdriveShaftAuto1.Checked Then
                ' Auto shaft branch: every shaft input of drive 1 is disabled, including the
                ' steady bearing and auto-adjust checkboxes, so neither can be changed while auto
                ' shaft is checked.
                AppMainCODE.AppMain.CKdriveSteadyBearing1.Enabled = False
                AppMainCODE.AppMain.CkAutoAdjustShaftLength1.Enabled = False
                AppMainCODE.AppMain.TbShaftLength1.Enabled = False
                AppMainCODE.AppMain.TbShaftoffbottom1.Enabled = False
                AppMainCODE.AppMain.TbShaftdiameter1.Enabled = False
                AppMainCODE.AppMain.CbShaftID1.Enabled = False
                AppMainCODE.AppMain.CbShaftType1.Enabled = False
            ElseIf AppMainCODE.AppMain.CKdriveSteadyBearing1.Checked Then
                ' Steady bearing branch: diameter and type stay editable, but auto-adjust and
                ' length are locked. The steady bearing box stays enabled so it can be unchecked
                ' again.
                AppMainCODE.AppMain.CKdriveSteadyBearing1.Enabled = True
                AppMainCODE.AppMain.CkAutoAdjustShaftLength1.Enabled = False
                AppMainCODE.AppMain.TbShaftLength1.Enabled = False
                AppMainCODE.AppMain.TbShaftoffbottom1.Enabled = False
                AppMainCODE.AppMain.TbShaftdiameter1.Enabled = True
                AppMainCODE.AppMain.CbShaftType1.Enabled = True
                If AppMainCODE.AppMain.CbShaftType1.Text.Contains("Hollow") Then
                    AppMainCODE.AppMain.CbShaftID1.Enabled = True
                Else
                    AppMainCODE.AppMain.CbShaftID1.Enabled = False
                End If
            ElseIf AppMainCODE.AppMain.CkAutoAdjustShaftLength1.Checked Then
                ' Auto-adjust branch: both checkboxes remain enabled, and the length and
                ' off-bottom boxes are disabled.
                AppMainCODE.AppMain.CKdriveSteadyBearing1.Enabled = True
                AppMainCODE.AppMain.CkAutoAdjustShaftLength1.Enabled = True
                AppMainCODE.AppMain.TbShaftLength1.Enabled = False
                AppMainCODE.AppMain.TbShaftoffbottom1.Enabled = False
                AppMainCODE.AppMain.TbShaftdiameter1.Enabled = True
                AppMainCODE.AppMain.CbShaftType1.Enabled = True
                If AppMainCODE.AppMain.CbShaftType1.Text.Contains("Hollow") Then
                    AppMainCODE.AppMain.CbShaftID1.Enabled = True
                Else
                    AppMainCODE.AppMain.CbShaftID1.Enabled = False
                End If
            Else
                ' Default branch, reached only when none of the four tests above is true. It is
                ' the only branch that enables the off-bottom box, and it also enables length
                ' together with every other shaft input.
                AppMainCODE.AppMain.CKdriveSteadyBearing1.Enabled = True
                AppMainCODE.AppMain.CkAutoAdjustShaftLength1.Enabled = True
                AppMainCODE.AppMain.TbShaftLength1.Enabled = True
                AppMainCODE.AppMain.TbShaftoffbottom1.Enabled = True
                AppMainCODE.AppMain.TbShaftdiameter1.Enabled = True
                AppMainCODE.AppMain.CbShaftType1.Enabled = True
                If AppMainCODE.AppMain.CbShaftType1.Text.Contains("Hollow") Then
                    AppMainCODE.AppMain.CbShaftID1.Enabled = True
                Else
                    AppMainCODE.AppMain.CbShaftID1.Enabled = False
                End If
            End If
        Else
            ' Side-entering drives never get the steady bearing, auto-adjust, length or off-bottom
            ' inputs. Only diameter, type and inner diameter can be enabled, and only while the
            ' auto shaft box is unchecked.
            AppMainCODE.AppMain.CKdriveSteadyBearing1.Enabled = False
            AppMainCODE.AppMain.CkAutoAdjustShaftLength1.Enabled = False
            AppMainCODE.AppMain.TbShaftLength1.Enabled = False
            AppMainCODE.AppMain.TbShaftoffbottom1.Enabled = False
            If AppMainCODE.AppMain.CKdriveShaftAuto1.Checked Then
                AppMainCODE.AppMain.TbShaftdiameter1.Enabled = False
                AppMainCODE.AppMain.CbShaftID1.Enabled = False
                AppMainCODE.AppMain.CbShaftType1.Enabled = False
            Else
                AppMainCODE.AppMain.TbShaftdiameter1.Enabled = True
                AppMainCODE.AppMain.CbShaftType1.Enabled = True
                ' The Hollow test appears in every branch that enables the type combo. The
                ' inner-diameter combo therefore cannot be enabled while the type combo is
                ' disabled.
                If AppMainCODE.AppMain.CbShaftType1.Text.Contains("Hollow") Then
                    AppMainCODE.AppMain.CbShaftID1.Enabled = True
                Else
                    AppMainCODE.AppMain.CbShaftID1.Enabled = False
                End If
            End If
        End If
        ' Same decision table for drive 2, with index 1 and controls ending in 2. It does not read
        ' CKDrivesSet2, so controls hidden above still receive an Enabled value.
        If Not DriveStyle(1, AppMainCODE.DsgnActive) = "Side Entering" Then
            ' Example: a style other than "Side Entering" with method "Specify" enables diameter
            ' and type and disables off-bottom. With CbShaftType2 reading "Solid", the
            ' inner-diameter combo is also disabled.
            If ShaftDesignMethod(1, AppMainCODE.DsgnActive) = "Specify" Then
                AppMainCODE.AppMain.CKdriveSteadyBearing2.Enabled = True
                AppMainCODE.AppMain.CkAutoAdjustShaftLength2.Enabled = True
                If AppMainCODE.AppMain.CkAutoAdjustShaftLength2.Checked Then
                    AppMainCODE.AppMain.TbShaftLength2.Enabled = False
                Else
                    AppMainCODE.AppMain.TbShaftLength2.Enabled = True
                End If
                AppMainCODE.AppMain.TbShaftoffbottom2.Enabled = False
                AppMainCODE.AppMain.TbShaftdiameter2.Enabled = True
                AppMainCODE.AppMain.CbShaftType2.Enabled = True
                If AppMainCODE.AppMain.CbShaftType2.Text.Contains("Hollow") Then
                    AppMainCODE.AppMain.CbShaftID2.Enabled = True
                Else
                    AppMainCODE.AppMain.CbShaftID2.Enabled = False
                End If
            ElseIf AppMainCODE.AppMain.CKdriveShaftAuto2.Checked Then
                ' Auto shaft for drive 2 locks all seven shaft inputs, just as for drive 1.
                AppMainCODE.AppMain.CKdriveSteadyBearing2.Enabled = False
                AppMainCODE.AppMain.CkAutoAdjustShaftLength2.Enabled = False
                AppMainCODE.AppMain.TbShaftLength2.Enabled = False
                AppMainCODE.AppMain.TbShaftoffbottom2.Enabled = False
                AppMainCODE.AppMain.TbShaftdiameter2.Enabled = False
                AppMainCODE.AppMain.CbShaftID2.Enabled = False
                AppMainCODE.AppMain.CbShaftType2.Enabled = False
            ElseIf AppMainCODE.AppMain.CKdriveSteadyBearing2.Checked Then
                ' Example: method not "Specify", auto shaft unchecked, steady bearing checked.
                ' This branch leaves the bearing box, diameter and type enabled and disables
                ' auto-adjust, length and off-bottom.
                AppMainCODE.AppMain.CKdriveSteadyBearing2.Enabled = True
                AppMainCODE.AppMain.CkAutoAdjustShaftLength2.Enabled = False
                AppMainCODE.AppMain.TbShaftLength2.Enabled = False
                AppMainCODE.AppMain.TbShaftoffbottom2.Enabled = False
                AppMainCODE.AppMain.TbShaftdiameter2.Enabled = True
                AppMainCODE.AppMain.CbShaftType2.Enabled = True
                If AppMainCODE.AppMain.CbShaftType2.Text.Contains("Hollow") Then
                    AppMainCODE.AppMain.CbShaftID2.Enabled = True
                Else
                    AppMainCODE.AppMain.CbShaftID2.Enabled = False
                End If
            ElseIf AppMainCODE.AppMain.CkAutoAdjustShaftLength2.Checked Then
                ' Auto-adjust alone for drive 2 keeps both checkboxes enabled while the length box
                ' is locked.
                AppMainCODE.AppMain.CKdriveSteadyBearing2.Enabled = True
                AppMainCODE.AppMain.CkAutoAdjustShaftLength2.Enabled = True
                AppMainCODE.AppMain.TbShaftLength2.Enabled = False
                AppMainCODE.AppMain.TbShaftoffbottom2.Enabled = False
                AppMainCODE.AppMain.TbShaftdiameter2.Enabled = True
                AppMainCODE.AppMain.CbShaftType2.Enabled = True
                If AppMainCODE.AppMain.CbShaftType2.Text.Contains("Hollow") Then
                    AppMainCODE.AppMain.CbShaftID2.Enabled = True
                Else
                    AppMainCODE.AppMain.CbShaftID2.Enabled = False
                End If
            Else
                ' Drive 2 default: all shaft inputs editable; inner diameter still depends on the
                ' Hollow text.
                AppMainCODE.AppMain.CKdriveSteadyBearing2.Enabled = True
                AppMainCODE.AppMain.CkAutoAdjustShaftLength2.Enabled = True
                AppMainCODE.AppMain.TbShaftLength2.Enabled = True
                AppMainCODE.AppMain.TbShaftoffbottom2.Enabled = True
                AppMainCODE.AppMain.TbShaftdiameter2.Enabled = True
                AppMainCODE.AppMain.CbShaftType2.Enabled = True
                If AppMainCODE.AppMain.CbShaftType2.Text.Contains("Hollow") Then
                    AppMainCODE.AppMain.CbShaftID2.Enabled = True
                Else
                    AppMainCODE.AppMain.CbShaftID2.Enabled = False
                End If
            End If
        Else
            ' Side-entering drive 2 loses the four inputs that side-entering drives never use, and
            ' the auto shaft box then decides the remaining three.
            AppMainCODE.AppMain.CKdriveSteadyBearing2.Enabled = False
            AppMainCODE.AppMain.CkAutoAdjustShaftLength2.Enabled = False
            AppMainCODE.AppMain.TbShaftLength2.Enabled = False
            AppMainCODE.AppMain.TbShaftoffbottom2.Enabled = False
            If AppMainCODE.AppMain.CKdriveShaftAuto2.Checked Then
                AppMainCODE.AppMain.TbShaftdiameter2.Enabled = False
                AppMainCODE.AppMain.CbShaftID2.Enabled = False
                AppMainCODE.AppMain.CbShaftType2.Enabled = False
            Else
                AppMainCODE.AppMain.TbShaftdiameter2.Enabled = True
                AppMainCODE.AppMain.CbShaftType2.Enabled = True
                If AppMainCODE.AppMain.CbShaftType2.Text.Contains("Hollow") Then
                    AppMainCODE.AppMain.CbShaftID2.Enabled = True
                Else
                    AppMainCODE.AppMain.CbShaftID2.Enabled = False
                End If
            End If
        End If
        ' Drive 3 decision table, index 2. The branch order is the same, so a change in priority
        ' must be repeated in all four drive blocks.
        If Not DriveStyle(2, AppMainCODE.DsgnActive) = "Side Entering" Then
            If ShaftDesignMethod(2, AppMainCODE.DsgnActive) = "Specify" Then
                AppMainCODE.AppMain.CKdriveSteadyBearing3.Enabled = True
                AppMainCODE.AppMain.CkAutoAdjustShaftLength3.Enabled = True
                If AppMainCODE.AppMain.CkAutoAdjustShaftLength3.Checked Then
                    AppMainCODE.AppMain.TbShaftLength3.Enabled = False
                Else
                    AppMainCODE.AppMain.TbShaftLength3.Enabled = True
                End If
                AppMainCODE.AppMain.TbShaftoffbottom3.Enabled = False
                AppMainCODE.AppMain.TbShaftdiameter3.Enabled = True
                AppMainCODE.AppMain.CbShaftType3.Enabled = True
                If AppMainCODE.AppMain.CbShaftType3.Text.Contains("Hollow") Then
                    AppMainCODE.AppMain.CbShaftID3.Enabled = True
                Else
                    AppMainCODE.AppMain.CbShaftID3.Enabled = False
                End If
            ElseIf AppMainCODE.AppMain.CKdriveShaftAuto3.Checked Then
                ' Auto shaft for drive 3 disables every shaft input.
                AppMainCODE.AppMain.CKdriveSteadyBearing3.Enabled = False
                AppMainCODE.AppMain.CkAutoAdjustShaftLength3.Enabled = False
                AppMainCODE.AppMain.TbShaftLength3.Enabled = False
                AppMainCODE.AppMain.TbShaftoffbottom3.Enabled = False
                AppMainCODE.AppMain.TbShaftdiameter3.Enabled = False
                AppMainCODE.AppMain.CbShaftID3.Enabled = False
                AppMainCODE.AppMain.CbShaftType3.Enabled = False
            ElseIf AppMainCODE.AppMain.CKdriveSteadyBearing3.Checked Then
                ' Steady bearing for drive 3 disables auto-adjust, length and off-bottom.
                AppMainCODE.AppMain.CKdriveSteadyBearing3.Enabled = True
                AppMainCODE.AppMain.CkAutoAdjustShaftLength3.Enabled = False
                AppMainCODE.AppMain.TbShaftLength3.Enabled = False
                AppMainCODE.AppMain.TbShaftoffbottom3.Enabled = False
                AppMainCODE.AppMain.TbShaftdiameter3.Enabled = True
                AppMainCODE.AppMain.CbShaftType3.Enabled = True
                If AppMainCODE.AppMain.CbShaftType3.Text.Contains("Hollow") Then
                    AppMainCODE.AppMain.CbShaftID3.Enabled = True
                Else
                    AppMainCODE.AppMain.CbShaftID3.Enabled = False
                End If
            ElseIf AppMainCODE.AppMain.CkAutoAdjustShaftLength3.Checked Then
                ' Auto-adjust alone for drive 3 disables length and off-bottom only.
                AppMainCODE.AppMain.CKdriveSteadyBearing3.Enabled = True
                AppMainCODE.AppMain.CkAutoAdjustShaftLength3.Enabled = True
                AppMainCODE.AppMain.TbShaftLength3.Enabled = False
                AppMainCODE.AppMain.TbShaftoffbottom3.Enabled = False
                AppMainCODE.AppMain.TbShaftdiameter3.Enabled = True
                AppMainCODE.AppMain.CbShaftType3.Enabled = True
                If AppMainCODE.AppMain.CbShaftType3.Text.Contains("Hollow") Then
                    AppMainCODE.AppMain.CbShaftID3.Enabled = True
                Else
                    AppMainCODE.AppMain.CbShaftID3.Enabled = False
                End If
            Else
                ' Drive 3 default branch, the only one that enables its off-bottom box.
                AppMainCODE.AppMain.CKdriveSteadyBearing3.Enabled = True
                AppMainCODE.AppMain.CkAutoAdjustShaftLength3.Enabled = True
                AppMainCODE.AppMain.TbShaftLength3.Enabled = True
                AppMainCODE.AppMain.TbShaftoffbottom3.Enabled = True
                AppMainCODE.AppMain.TbShaftdiameter3.Enabled = True
                AppMainCODE.AppMain.CbShaftType3.Enabled = True
                If AppMainCODE.AppMain.CbShaftType3.Text.Contains("Hollow") Then
                    AppMainCODE.AppMain.CbShaftID3.Enabled = True
                Else
                    AppMainCODE.AppMain.CbShaftID3.Enabled = False
                End If
            End If
        Else
            ' Side-entering drive 3 follows the same reduced rule as drives 1 and 2.
            AppMainCODE.AppMain.CKdriveSteadyBearing3.Enabled = False
            AppMainCODE.AppMain.CkAutoAdjustShaftLength3.Enabled = False
            AppMainCODE.AppMain.TbShaftLength3.Enabled = False
            AppMainCODE.AppMain.TbShaftoffbottom3.Enabled = False
            If AppMainCODE.AppMain.CKdriveShaftAuto3.Checked Then
                AppMainCODE.AppMain.TbShaftdiameter3.Enabled = False
                AppMainCODE.AppMain.CbShaftID3.Enabled = False
                AppMainCODE.AppMain.CbShaftType3.Enabled = False
            Else
                AppMainCODE.AppMain.TbShaftdiameter3.Enabled = True
                AppMainCODE.AppMain.CbShaftType3.Enabled = True
                If AppMainCODE.AppMain.CbShaftType3.Text.Contains("Hollow") Then
                    AppMainCODE.AppMain.CbShaftID3.Enabled = True
                Else
                    AppMainCODE.AppMain.CbShaftID3.Enabled = False
                End If
            End If
        End If
        ' Drive 4 decision table, index 3, the last of the four identical tables.
        If Not DriveStyle(3, AppMainCODE.DsgnActive) = "Side Entering" Then
            If ShaftDesignMethod(3, AppMainCODE.DsgnActive) = "Specify" Then
                AppMainCODE.AppMain.CKdriveSteadyBearing4.Enabled = True
                AppMainCODE.AppMain.CkAutoAdjustShaftLength4.Enabled = True
                If AppMainCODE.AppMain.CkAutoAdjustShaftLength4.Checked Then
                    AppMainCODE.AppMain.TbShaftLength4.Enabled = False
                Else
                    AppMainCODE.AppMain.TbShaftLength4.Enabled = True
                End If
                AppMainCODE.AppMain.TbShaftoffbottom4.Enabled = False
                AppMainCODE.AppMain.TbShaftdiameter4.Enabled = True
                AppMainCODE.AppMain.CbShaftType4.Enabled = True
                If AppMainCODE.AppMain.CbShaftType4.Text.Contains("Hollow") Then
                    AppMainCODE.AppMain.CbShaftID4.Enabled = True
                Else
                    AppMainCODE.AppMain.CbShaftID4.Enabled = False
                End If
            ElseIf AppMainCODE.AppMain.CKdriveShaftAuto4.Checked Then
                ' Auto shaft for drive 4 disables all seven shaft inputs.
                AppMainCODE.AppMain.CKdriveSteadyBearing4.Enabled = False
                AppMainCODE.AppMain.CkAutoAdjustShaftLength4.Enabled = False
                AppMainCODE.AppMain.TbShaftLength4.Enabled = False
                AppMainCODE.AppMain.TbShaftoffbottom4.Enabled = False
                AppMainCODE.AppMain.TbShaftdiameter4.Enabled = False
                AppMainCODE.AppMain.CbShaftID4.Enabled = False
                AppMainCODE.AppMain.CbShaftType4.Enabled = False
            ElseIf AppMainCODE.AppMain.CKdriveSteadyBearing4.Checked Then
                ' Steady bearing for drive 4 keeps its own box enabled so it can be unchecked.
                AppMainCODE.AppMain.CKdriveSteadyBearing4.Enabled = True
                AppMainCODE.AppMain.CkAutoAdjustShaftLength4.Enabled = False
                AppMainCODE.AppMain.TbShaftLength4.Enabled = False
                AppMainCODE.AppMain.TbShaftoffbottom4.Enabled = False
                AppMainCODE.AppMain.TbShaftdiameter4.Enabled = True
                AppMainCODE.AppMain.CbShaftType4.Enabled = True
                If AppMainCODE.AppMain.CbShaftType4.Text.Contains("Hollow") Then
                    AppMainCODE.AppMain.CbShaftID4.Enabled = True
                Else
                    AppMainCODE.AppMain.CbShaftID4.Enabled = False
                End If
            ElseIf AppMainCODE.AppMain.CkAutoAdjustShaftLength4.Checked Then
                ' Auto-adjust alone for drive 4 disables only length and off-bottom.
                AppMainCODE.AppMain.CKdriveSteadyBearing4.Enabled = True
                AppMainCODE.AppMain.CkAutoAdjustShaftLength4.Enabled = True
                AppMainCODE.AppMain.TbShaftLength4.Enabled = False
                AppMainCODE.AppMain.TbShaftoffbottom4.Enabled = False
                AppMainCODE.AppMain.TbShaftdiameter4.Enabled = True
                AppMainCODE.AppMain.CbShaftType4.Enabled = True
                If AppMainCODE.AppMain.CbShaftType4.Text.Contains("Hollow") Then
                    AppMainCODE.AppMain.CbShaftID4.Enabled = True
                Else
                    AppMainCODE.AppMain.CbShaftID4.Enabled = False
                End If
            Else
                ' Drive 4 default branch enables every shaft input.
                AppMainCODE.AppMain.CKdriveSteadyBearing4.Enabled = True
                AppMainCODE.AppMain.CkAutoAdjustShaftLength4.Enabled = True
                AppMainCODE.AppMain.TbShaftLength4.Enabled = True
                AppMainCODE.AppMain.TbShaftoffbottom4.Enabled = True
                AppMainCODE.AppMain.TbShaftdiameter4.Enabled = True
                AppMainCODE.AppMain.CbShaftType4.Enabled = True
                If AppMainCODE.AppMain.CbShaftType4.Text.Contains("Hollow") Then
                    AppMainCODE.AppMain.CbShaftID4.Enabled = True
                Else
                    AppMainCODE.AppMain.CbShaftID4.Enabled = False
                End If
            End If
        Else
            ' Side-entering drive 4 disables the four inputs that side-entering drives never use,
            ' whatever the checkbox states.
            AppMainCODE.AppMain.CKdriveSteadyBearing4.Enabled = False
            AppMainCODE.AppMain.CkAutoAdjustShaftLength4.Enabled = False
            AppMainCODE.AppMain.TbShaftLength4.Enabled = False
            AppMainCODE.AppMain.TbShaftoffbottom4.Enabled = False
            If AppMainCODE.AppMain.CKdriveShaftAuto4.Checked Then
                AppMainCODE.AppMain.TbShaftdiameter4.Enabled = False
                AppMainCODE.AppMain.CbShaftID4.Enabled = False
                AppMainCODE.AppMain.CbShaftType4.Enabled = False
            Else
                AppMainCODE.AppMain.TbShaftdiameter4.Enabled = True
                AppMainCODE.AppMain.CbShaftType4.Enabled = True
                If AppMainCODE.AppMain.CbShaftType4.Text.Contains("Hollow") Then
                    AppMainCODE.AppMain.CbShaftID4.Enabled = True
                Else
                    AppMainCODE.AppMain.CbShaftID4.Enabled = False
                End If
            End If
        End If
        ' Back colours are set after all enabling because they read Enabled. A diameter box gets
        ' the normal colour only if the drive is set in the active design and the box is enabled;
        ' otherwise it gets the disabled colour. In WinForms, Enabled also reads False while a
        ' parent container is disabled.
        If DriveSet(0, AppMainCODE.DsgnActive) And AppMainCODE.AppMain.TbShaftdiameter1.Enabled Then
            AppMainCODE.AppMain.TbShaftdiameter1.BackColor = AppMainCODE.SyvivelTBbackColor
        Else
            AppMainCODE.AppMain.TbShaftdiameter1.BackColor = AppMainCODE.SyvivelTBdisabledColor
        End If
        ' Drive 2 uses DriveSet index 1 and the diameter box's Enabled state from the decision
        ' table above.
        If DriveSet(1, AppMainCODE.DsgnActive) And AppMainCODE.AppMain.TbShaftdiameter2.Enabled Then
            AppMainCODE.AppMain.TbShaftdiameter2.BackColor = AppMainCODE.SyvivelTBbackColor
        Else
            AppMainCODE.AppMain.TbShaftdiameter2.BackColor = AppMainCODE.SyvivelTBdisabledColor
        End If
        ' Drive 3: index 2, same colour rule.
        If DriveSet(2, AppMainCODE.DsgnActive) And AppMainCODE.AppMain.TbShaftdiameter3.Enabled Then
            AppMainCODE.AppMain.TbShaftdiameter3.BackColor = AppMainCODE.SyvivelTBbackColor
        Else
            AppMainCODE.AppMain.TbShaftdiameter3.BackColor = AppMainCODE.SyvivelTBdisabledColor
        End If
        ' Drive 4: index 3, same colour rule.
        If DriveSet(3, AppMainCODE.DsgnActive) And AppMainCODE.AppMain.TbShaftdiameter4.Enabled Then
            AppMainCODE.AppMain.TbShaftdiameter4.BackColor = AppMainCODE.SyvivelTBbackColor
        Else
            AppMainCODE.AppMain.TbShaftdiameter4.BackColor = AppMainCODE.SyvivelTBdisabledColor
        End If
        ' Called once the drive controls are settled, while both containers are still in suspended
        ' layout.
        SetShaftSizeCaptions()

        ' Every drive refresh also refreshes the loads tab, so callers of this method do not need
        ' a separate call to update that form.
        CodeTabLoads.VisibilityLoadsForm()

        ' Scrolling is on only in detailed mechanical design mode and only when the bottom table
        ' is shorter than DriveBottomTableHeightToNotScroll. Every other case turns AutoScroll
        ' off. The height read here is the one SetDriveTlpColumnWidth assigned at the start.
        If DetailedMechanicalDesign(AppMainCODE.DsgnActive) And AppMainCODE.AppMain.TlpDrivesBottom.Height < DriveBottomTableHeightToNotScroll Then
            AppMainCODE.AppMain.TlpDrivesBottom.AutoScroll = True
        Else
            AppMainCODE.AppMain.TlpDrivesBottom.AutoScroll = False
        End If

        ' The weight header labels depend on DetailedMechanicalDesign alone. They skip the
        ' WeightFieldVisible gate used for the per-drive weight values above, so headers can be
        ' visible while the value fields are hidden.
        If DetailedMechanicalDesign(AppMainCODE.DsgnActive) Then
            AppMainCODE.AppMain.LbShaftAdditionalWeight.Visible = True
            AppMainCODE.AppMain.LbShaftWeight.Visible = True
            AppMainCODE.AppMain.LbShaftTotalWeight.Visible = True
            AppMainCODE.AppMain.LbShaftImpellersWeight.Visible = True
            AppMainCODE.AppMain.LbDriveWeight.Visible = True
            AppMainCODE.AppMain.LbDriveAdditionalWeight.Visible = True
            AppMainCODE.AppMain.LbDriveShaftImpellersWeight.Visible = True
        Else
            AppMainCODE.AppMain.LbShaftAdditionalWeight.Visible = False
            AppMainCODE.AppMain.LbShaftWeight.Visible = False
            AppMainCODE.AppMain.LbShaftTotalWeight.Visible = False
            AppMainCODE.AppMain.LbShaftImpellersWeight.Visible = False
            AppMainCODE.AppMain.LbDriveWeight.Visible = False
            AppMainCODE.AppMain.LbDriveAdditionalWeight.Visible = False
            AppMainCODE.AppMain.LbDriveShaftImpellersWeight.Visible = False
        End If
        ' TabControlRight resumes without forcing a layout pass (False). TabDrive2 resumes with
        ' True, so its pending layout runs now and the column and visibility changes take effect.
        AppMainCODE.AppMain.TabControlRight.ResumeLayout(False)
        AppMainCODE.AppMain.TabDrive2.ResumeLayout(True)
    End Sub
        ''' <summary>
        ''' Swap properties between drive i and i+1
        ''' </summary>
        ''' <param name="ToSwap">Comparing property From this UI number, swapping property To next UI number. Example ToSwap = 12 will compare drive 1 with drive 2</param>
        ''' <param name="DI">Design index</param>
        Public Sub SwapDrives(ToSwap As Integer, DI As Integer)
            ' Swap Drives: RangeStart and RangeEnd denote range of variables to be swapped
            ' These variables are Drives and Tekst
            Dim RangeStart As Integer = 0
            ' RangeEnd is inclusive. With ByVal1 = 20, each case covers 20 consecutive AllData
            ' rows, and the next drive's block starts exactly 20 rows later.
            Dim RangeEnd As Integer = 0
            Dim f As Integer
            Dim ex As String
            ' ByVal1 is both the block length and the offset to the next drive's block, so drive
            ' n's block in this range starts at 396 + 20 × (n − 1).
            Dim ByVal1 As Integer = 20
            ' Example: ToSwap = 23 gives RangeStart 416 and RangeEnd 435, so rows 416–435 are
            ' exchanged with rows 436–455 in column DI. ToSwap = 34 exchanges 436–455 with
            ' 456–475.
            Select Case ToSwap
                Case 12
                    RangeStart = 396
                    RangeEnd = RangeStart + ByVal1 - 1
                Case 23
                    RangeStart = 416
                    RangeEnd = RangeStart + ByVal1 - 1
                Case 34
                    RangeStart = 436
                    RangeEnd = RangeStart + ByVal1 - 1
                Case Else
                    ' Any value other than 12, 23 or 34 returns before the undo copy and leaves
                    ' AllData untouched. The later Select blocks therefore need no Case Else.
                    Exit Sub
            End Select
            ' Taken before the first write, so the copy holds the pre-swap values.
            UndoMakeCopy()
            ' Element-wise exchange through the temporary ex. Each step is its own inverse, so
            ' calling SwapDrives twice with the same arguments restores the original rows.
            For f = RangeStart To RangeEnd
                ex = AllData(f, DI)
                AllData(f, DI) = AllData(f + ByVal1, DI)
                AllData(f + ByVal1, DI) = ex
            Next f
            ' Second block, 9 rows per drive, laid out the same way with the next drive 9 rows
            ' further on.
            ByVal1 = 9
            Select Case ToSwap
                Case 12
                    ' Example: ToSwap = 12 exchanges rows 1414–1422 with 1423–1431, and ToSwap =
                    ' 34 exchanges rows 1432–1440 with 1441–1449.
                    RangeStart = 1414
                    RangeEnd = 1422
                Case 23
                    RangeStart = 1423
                    RangeEnd = 1431
                Case 34
                    RangeStart = 1432
                    RangeEnd = 1440
            End Select
            ' RangeStart and RangeEnd here always come from the second Select, because invalid
            ' ToSwap values have already left the method.
            For f = RangeStart To RangeEnd
                ex = AllData(f, DI)
                AllData(f, DI) = AllData(f + ByVal1, DI)
                AllData(f + ByVal1, DI) = ex
            Next f
            ' Swap Tekst entries in pairs
            Select Case ToSwap
                ' Each call exchanges one entry with the entry directly after it. For ToSwap = 12
                ' the first call swaps rows 1224 and 1225; the later cases shift every starting
                ' row by one per drive. Most of the listed starting rows are four apart.
                Case 12
                    SwapTekstADqAndADqplus1(1224, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1228, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1637, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1641, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1645, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1649, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1653, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1657, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1661, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1665, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1669, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1858, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1462, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1466, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1470, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1474, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1478, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1508, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1910, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1918, AppMainCODE.DsgnActive)
                ' The same twenty starting rows as case 12, each plus one. For example, rows 1225
                ' and 1226 are exchanged.
                Case 23
                    SwapTekstADqAndADqplus1(1225, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1229, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1638, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1642, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1646, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1650, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1654, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1658, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1662, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1666, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1670, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1859, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1463, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1467, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1471, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1475, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1479, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1509, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1911, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1919, AppMainCODE.DsgnActive)
                ' The starting rows of case 12 plus two, so the last pair exchanged is 1920 and
                ' 1921.
                Case 34
                    SwapTekstADqAndADqplus1(1226, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1230, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1639, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1643, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1647, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1651, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1655, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1659, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1663, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1667, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1671, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1860, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1464, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1468, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1472, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1476, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1480, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1510, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1912, AppMainCODE.DsgnActive)
                    SwapTekstADqAndADqplus1(1920, AppMainCODE.DsgnActive)
            End Select
            ' update CbShaftTorque
            Dim RangeA(7) As Integer
            ' Eight fixed AllData rows that hold a drive name as text. Only rows naming one of the
            ' two swapped drives change, so references keep pointing at the same physical drive
            ' after its data moves.
            RangeA(0) = 218
            RangeA(1) = 236
            RangeA(2) = 254
            RangeA(3) = 272
            RangeA(4) = 661
            RangeA(5) = 679
            RangeA(6) = 697
            RangeA(7) = 715
            Dim i As Integer
            ' Names are exchanged, not shifted. With ToSwap = 12, "Main Drive" becomes "Drive 2"
            ' and "Drive 2" becomes "Main Drive". A value such as "Drive 3" or an empty string
            ' matches no Case and stays as it is.
            Select Case ToSwap
                Case 12
                    For i = 0 To 7
                        Select Case AllData(RangeA(i), AppMainCODE.DsgnActive)
                            Case "Main Drive"
                                AllData(RangeA(i), AppMainCODE.DsgnActive) = "Drive 2"
                            Case "Drive 2"
                                AllData(RangeA(i), AppMainCODE.DsgnActive) = "Main Drive"
                        End Select
                    Next i
                Case 23
                    ' Case 23 touches only "Drive 2" and "Drive 3". "Main Drive" and "Drive 4"
                    ' entries are left as they are.
                    For i = 0 To 7
                        Select Case AllData(RangeA(i), AppMainCODE.DsgnActive)
                            Case "Drive 2"
                                AllData(RangeA(i), AppMainCODE.DsgnActive) = "Drive 3"
                            Case "Drive 3"
                                AllData(RangeA(i), AppMainCODE.DsgnActive) = "Drive 2"
                        End Select
                    Next i
                Case 34
                    ' Case 34 exchanges "Drive 3" and "Drive 4" in the same eight rows.
                    For i = 0 To 7
                        Select Case AllData(RangeA(i), AppMainCODE.DsgnActive)
                            Case "Drive 3"
                                AllData(RangeA(i), AppMainCODE.DsgnActive) = "Drive 4"
                            Case "Drive 4"
                                AllData(RangeA(i), AppMainCODE.DsgnActive) = "Drive 3"
                        End Select
                    Next i
            End Select
        End Sub
        ''' <summary>
        ''' Exchanges AllData rows i and i + 1 of design column DI through a temporary. Callers pass
        ''' the lower row, so i + 1 must still lie inside the array.
        ''' </summary>
        Public Sub SwapTekstADqAndADqplus1(i As Integer, DI As Integer)
            Dim ex As String
            ex = AllData(i, DI)
            AllData(i, DI) = AllData(i + 1, DI)
            AllData(i + 1, DI) = ex
        End Sub
        ''' <summary>
        ''' Rebuilds all four motor power combos from one list. The kW list is used when MetricUnits
        ''' is true and the hp list otherwise. Old items are cleared first, so this can run again
        ''' after the unit setting changes.
        ''' </summary>
        Public Sub SetDriveMotorPowerLists()
            If MetricUnits Then
                SetDriveKWlist(AppMainCODE.AppMain.CB059motorkw1)
                SetDriveKWlist(AppMainCODE.AppMain.CB059motorkw2)
                SetDriveKWlist(AppMainCODE.AppMain.CB059motorkw3)
                SetDriveKWlist(AppMainCODE.AppMain.CB059motorkw4)
            Else
                ' The same CB059motorkw combos receive horsepower values in this branch, so their
                ' items change meaning with the unit setting.
                SetDriveHPlist(AppMainCODE.AppMain.CB059motorkw1)
                SetDriveHPlist(AppMainCODE.AppMain.CB059motorkw2)
                SetDriveHPlist(AppMainCODE.AppMain.CB059motorkw3)
                SetDriveHPlist(AppMainCODE.AppMain.CB059motorkw4)
            End If
        End Sub

        ''' <summary>
        ''' ObjectAlias is typed Object, so Items is resolved by late binding at run time. The
        ''' argument must expose an Items collection with Clear and Add, as the CB059motorkw combo
        ''' boxes do.
        ''' </summary>
        Public Sub SetDriveKWlist(ObjectAlias As Object)
            Dim SaveInputValuesAreBeingSetProgrammatically As Boolean
            ' The previous flag value is saved and restored at the end rather than reset to False,
            ' so a caller that had already raised the flag keeps it raised.
            SaveInputValuesAreBeingSetProgrammatically = InputValuesAreBeingSetProgrammatically
            InputValuesAreBeingSetProgrammatically = True
            'Set to kW
            ObjectAlias.Items.Clear()
            ' Thirty-two entries in ascending order, stored as strings exactly as written, so
            ' "3.0" and "4.0" keep their decimal.
            ObjectAlias.Items.Add("0.25")
            ObjectAlias.Items.Add("0.37")
            ObjectAlias.Items.Add("0.55")
            ObjectAlias.Items.Add("0.75")
            ObjectAlias.Items.Add("1.1")
            ObjectAlias.Items.Add("1.5")
            ObjectAlias.Items.Add("2.2")
            ObjectAlias.Items.Add("3.0")
            ObjectAlias.Items.Add("4.0")
            ObjectAlias.Items.Add("5.5")
            ObjectAlias.Items.Add("7.5")
            ObjectAlias.Items.Add("11")
            ObjectAlias.Items.Add("15")
            ObjectAlias.Items.Add("18.5")
            ObjectAlias.Items.Add("22")
            ObjectAlias.Items.Add("30")
            ObjectAlias.Items.Add("37")
            ObjectAlias.Items.Add("45")
            ObjectAlias.Items.Add("55")
            ObjectAlias.Items.Add("75")
            ObjectAlias.Items.Add("90")
            ObjectAlias.Items.Add("110")
            ObjectAlias.Items.Add("132")
            ObjectAlias.Items.Add("160")
            ObjectAlias.Items.Add("200")
            ObjectAlias.Items.Add("250")
            ObjectAlias.Items.Add("315")
            ObjectAlias.Items.Add("355")
            ObjectAlias.Items.Add("400")
            ObjectAlias.Items.Add("450")
            ObjectAlias.Items.Add("500")
            ObjectAlias.Items.Add("750")
            ' Puts back the flag value the caller had before this method ran.
            InputValuesAreBeingSetProgrammatically = SaveInputValuesAreBeingSetProgrammatically
        End Sub

        ''' <summary>
        ''' Same pattern as SetDriveKWlist, filling the combo with 31 horsepower values instead.
        ''' </summary>
        Public Sub SetDriveHPlist(ObjectAlias As Object)
            Dim SaveInputValuesAreBeingSetProgrammatically As Boolean
            ' Saved and raised for the same reason as in SetDriveKWlist.
            SaveInputValuesAreBeingSetProgrammatically = InputValuesAreBeingSetProgrammatically
            InputValuesAreBeingSetProgrammatically = True
            ' Set to hp
            ObjectAlias.Items.Clear()
            ' Entries ascend from "0.25" to "1000" as strings. Whole horsepower values carry no
            ' decimal part.
            ObjectAlias.Items.Add("0.25")
            ObjectAlias.Items.Add("0.5")
            ObjectAlias.Items.Add("0.75")
            ObjectAlias.Items.Add("1")
            ObjectAlias.Items.Add("1.5")
            ObjectAlias.Items.Add("2")
            ObjectAlias.Items.Add("3")
            ObjectAlias.Items.Add("5")
            ObjectAlias.Items.Add("7.5")
            ObjectAlias.Items.Add("10")
            ObjectAlias.Items.Add("15")
            ObjectAlias.Items.Add("20")
            ObjectAlias.Items.Add("25")
            ObjectAlias.Items.Add("30")
            ObjectAlias.Items.Add("40")
            ObjectAlias.Items.Add("50")
            ObjectAlias.Items.Add("60")
            ObjectAlias.Items.Add("75")
            ObjectAlias.Items.Add("100")
            ObjectAlias.Items.Add("125")
            ObjectAlias.Items.Add("150")
            ObjectAlias.Items.Add("200")
            ObjectAlias.Items.Add("250")
            ObjectAlias.Items.Add("300")
            ObjectAlias.Items.Add("350")
            ObjectAlias.Items.Add("400")
            ObjectAlias.Items.Add("450")
            ObjectAlias.Items.Add("500")
            ObjectAlias.Items.Add("600")
            ObjectAlias.Items.Add("750")
            ObjectAlias.Items.Add("1000")
            ' Restores the caller's flag value.
            InputValuesAreBeingSetProgrammatically = SaveInputValuesAreBeingSetProgrammatically
        End Sub
        ''' <summary>
        ''' This sub ensures that the column width and column location are equal for both the DrivesTop and DrivesBottom tableLayoutPanel
        ''' </summary>
        Public Sub SetDriveTlpColumnWidth()
            ' The bottom table is placed at x = 0 directly under the top table, so any change to
            ' the top table's height or position moves it too.
            AppMainCODE.AppMain.TlpDrivesBottom.Location = New Point(0, AppMainCODE.AppMain.TlpDrivesTop.Location.Y + AppMainCODE.AppMain.TlpDrivesTop.Size.Height)
            ' The width matches the top table, and the height is TabControlProcess.Height minus
            ' the new top minus 1. Example: top table at Y 0 with height 200 and TabControlProcess
            ' height 700 gives the bottom table Y 200 and height 499.
            AppMainCODE.AppMain.TlpDrivesBottom.Size = New Size(AppMainCODE.AppMain.TlpDrivesTop.Width, AppMainCODE.AppMain.TabControlProcess.Height - AppMainCODE.AppMain.TlpDrivesBottom.Location.Y - 1)
            Dim WidthDriveData As Integer, WidthShaft As Integer, DriveBottomRest As Integer
            ' Fractions of the top table's width are converted to Integer on assignment, with VB
            ' rounding to nearest and ties to even. Example: width 850 gives a data column of 221
            ' and shaft columns of 153 each. The five columns total 0.26 + 4 × 0.18 = 0.98 of the
            ' width, so about 2% is left unassigned.
            WidthDriveData = 0.26 * AppMainCODE.AppMain.TlpDrivesTop.Width
            WidthShaft = 0.18 * AppMainCODE.AppMain.TlpDrivesTop.Width
            ' The fifth column takes the same width as the three shaft columns.
            DriveBottomRest = WidthShaft
            ' Both tables receive identical Absolute widths so their columns line up vertically.
            ' Each panel must have at least five ColumnStyles, or these indexers throw.
            AppMainCODE.AppMain.TlpDrivesBottom.ColumnStyles(0).SizeType = SizeType.Absolute
            AppMainCODE.AppMain.TlpDrivesBottom.ColumnStyles(0).Width = WidthDriveData
            AppMainCODE.AppMain.TlpDrivesBottom.ColumnStyles(1).SizeType = SizeType.Absolute
            AppMainCODE.AppMain.TlpDrivesBottom.ColumnStyles(1).Width = WidthShaft
            AppMainCODE.AppMain.TlpDrivesBottom.ColumnStyles(2).SizeType = SizeType.Absolute
            AppMainCODE.AppMain.TlpDrivesBottom.ColumnStyles(2).Width = WidthShaft
            AppMainCODE.AppMain.TlpDrivesBottom.ColumnStyles(3).SizeType = SizeType.Absolute
            AppMainCODE.AppMain.TlpDrivesBottom.ColumnStyles(3).Width = WidthShaft
            AppMainCODE.AppMain.TlpDrivesBottom.ColumnStyles(4).SizeType = SizeType.Absolute
            AppMainCODE.AppMain.TlpDrivesBottom.ColumnStyles(4).Width = DriveBottomRest

            ' Mirror of the bottom table assignments above. A width change must be made in both
            ' places, or the two tables' columns drift apart.
            AppMainCODE.AppMain.TlpDrivesTop.ColumnStyles(0).SizeType = SizeType.Absolute
            AppMainCODE.AppMain.TlpDrivesTop.ColumnStyles(0).Width = WidthDriveData
            AppMainCODE.AppMain.TlpDrivesTop.ColumnStyles(1).SizeType = SizeType.Absolute
            AppMainCODE.AppMain.TlpDrivesTop.ColumnStyles(1).Width = WidthShaft
            AppMainCODE.AppMain.TlpDrivesTop.ColumnStyles(2).SizeType = SizeType.Absolute
            AppMainCODE.AppMain.TlpDrivesTop.ColumnStyles(2).Width = WidthShaft
            AppMainCODE.AppMain.TlpDrivesTop.ColumnStyles(3).SizeType = SizeType.Absolute
            AppMainCODE.AppMain.TlpDrivesTop.ColumnStyles(3).Width = WidthShaft
            AppMainCODE.AppMain.TlpDrivesTop.ColumnStyles(4).SizeType = SizeType.Absolute
            AppMainCODE.AppMain.TlpDrivesTop.ColumnStyles(4).Width = DriveBottomRest
        End Sub
End Module
