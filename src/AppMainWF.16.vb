Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    'SECTION 1 all main form entries
    'main form
    'data add point
    'LB034 direction of impeller rotation drive 1
    '##################################
    'Adds the selected value for the main drive direction to the AllData string array and the AllDataBoth array
    Private Sub CBimpellerdrive1_leave(sender As Object, e As EventArgs) Handles CBimpellerdrive1.Leave
        'SECTION 0
        'get newinputtext
        newinputtekst = sender.Text
        ' For drive 1 the drive set is applied on every leave, before the change check. Drives 2
        ' to 4 apply it only when the text changed.
        Select Case newinputtekst
            ' Maps the list text to a zero-based drive set, from "Main Drive" as 0 up to "Drive 4"
            ' as 3. Any other text leaves the drive set untouched.
            Case "Main Drive"
                SetDriveSet(0, DsgnActive, True)
            Case "Drive 2"
                SetDriveSet(1, DsgnActive, True)
            Case "Drive 3"
                SetDriveSet(2, DsgnActive, True)
            Case "Drive 4"
                SetDriveSet(3, DsgnActive, True)
            Case Else
                'processvessel1 doesn't use impellers nor drive actions
        End Select

        'verify inputtext is changed
        If Not (Trim((newinputtekst)) = Trim(oldinputtekst)) Then
            ' Drive selections are stored at 218, 236, 254 and 272, one slot every 18 for drives 1
            ' to 4.
            InvoerString(sender, 218)
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    'gets the selected value for the main drive direction before it changes
    Private Sub CBimpellerdrive1_gotfocus(sender As Object, e As EventArgs) Handles CBimpellerdrive1.GotFocus
        ' oldinputtekst is one field shared by all these inputs, so it must be captured on
        ' GotFocus of the same control before that control's Leave compares against it.
        oldinputtekst = sender.Text
        CloseAllPreviewPanels()
    End Sub
    'drive2
    '##################################
    'Adds the selected value for the main drive direction to the AllData string array and the AllDataBoth array
    Private Sub CBimpellerdrive2_leave(sender As Object, e As EventArgs) Handles CBimpellerdrive2.Leave
        'SECTION 0
        'get newinputtext
        newinputtekst = sender.Text
        'verify inputtext is changed
        If Not (Trim((newinputtekst)) = Trim(oldinputtekst)) Then
            Select Case newinputtekst
                Case "Main Drive"
                    SetDriveSet(0, DsgnActive, True)
                Case "Drive 2"
                    SetDriveSet(1, DsgnActive, True)
                Case "Drive 3"
                    SetDriveSet(2, DsgnActive, True)
                Case "Drive 4"
                    SetDriveSet(3, DsgnActive, True)
                Case Else
                    'processvessel1 doesn't use impellers nor drive actions

            End Select
            InvoerString(sender, 236)
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    'gets the selected value for the main drive direction before it changes
    Private Sub CBimpellerdrive2_gotfocus(sender As Object, e As EventArgs) Handles CBimpellerdrive2.GotFocus
        oldinputtekst = sender.Text
        CloseAllPreviewPanels()
    End Sub
    'drive3
    '##################################
    'Adds the selected value for the main drive direction to the AllData string array and the AllDataBoth array
    Private Sub CBimpellerdrive3_leave(sender As Object, e As EventArgs) Handles CBimpellerdrive3.Leave
        'SECTION 0
        'get newinputtext
        newinputtekst = sender.Text
        'verify inputtext is changed
        If Not (Trim((newinputtekst)) = Trim(oldinputtekst)) Then
            Select Case newinputtekst
                Case "Main Drive"
                    SetDriveSet(0, DsgnActive, True)
                Case "Drive 2"
                    SetDriveSet(1, DsgnActive, True)
                Case "Drive 3"
                    SetDriveSet(2, DsgnActive, True)
                Case "Drive 4"
                    SetDriveSet(3, DsgnActive, True)
                Case Else
                    'processvessel1 doesn't use impellers nor drive actions
            End Select
            InvoerString(sender, 254)
            CalculateAndLVupdate(DsgnActive)

        End If
    End Sub
    'gets the selected value for the main drive direction before it changes
    Private Sub CBimpellerdrive3_gotfocus(sender As Object, e As EventArgs) Handles CBimpellerdrive3.GotFocus
        oldinputtekst = sender.Text
        CloseAllPreviewPanels()
    End Sub

    'drive4
    '##################################
    'Adds the selected value for the main drive direction to the AllData string array and the AllDataBoth array
    Private Sub CBimpellerdrive4_leave(sender As Object, e As EventArgs) Handles CBimpellerdrive4.Leave
        'SECTION 0
        'get newinputtext
        newinputtekst = sender.Text
        'verify inputtext is changed
        If Not (Trim((newinputtekst)) = Trim(oldinputtekst)) Then
            Select Case newinputtekst
                Case "Main Drive"
                    SetDriveSet(0, DsgnActive, True)
                Case "Drive 2"
                    SetDriveSet(1, DsgnActive, True)
                Case "Drive 3"
                    SetDriveSet(2, DsgnActive, True)
                Case "Drive 4"
                    SetDriveSet(3, DsgnActive, True)
                Case Else
                    'processvessel1 doesn't use impellers nor drive actions

            End Select
            InvoerString(sender, 272)
            CalculateAndLVupdate(DsgnActive)

        End If
    End Sub
    'gets the selected value for the main drive direction before it changes
    Private Sub CBimpellerdrive4_gotfocus(sender As Object, e As EventArgs) Handles CBimpellerdrive4.GotFocus
        oldinputtekst = sender.Text
        CloseAllPreviewPanels()
    End Sub
    Private Sub CBrotation1_leave(sender As Object, e As EventArgs) Handles CBrotation1.Leave
        'SECTION 0
        'get newinputtext
        newinputtekst = sender.Text
        'verify inputtext is changed
        If Not (Trim((newinputtekst)) = Trim(oldinputtekst)) Then
            ' Rotation directions are stored at 405, 425, 445 and 465, a stride of 20 per drive.
            ' Storage and recalculation happen only when the trimmed text differs.
            InvoerString(sender, 405)
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    'gets the selected value for the main drive direction before it changes
    Private Sub CBrotation1_gotfocus(sender As Object, e As EventArgs) Handles CBrotation1.GotFocus
        ' Unlike the drive lists, focusing a rotation list leaves the preview panels open.
        oldinputtekst = sender.Text
    End Sub
    Private Sub CBrotation2_leave(sender As Object, e As EventArgs) Handles CBrotation2.Leave
        'SECTION 0
        'get newinputtext
        newinputtekst = sender.Text
        'verify inputtext is changed
        If Not (Trim((newinputtekst)) = Trim(oldinputtekst)) Then
            InvoerString(sender, 425)
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    'gets the selected value for the main drive direction before it changes
    Private Sub CBrotation2_gotfocus(sender As Object, e As EventArgs) Handles CBrotation2.GotFocus
        oldinputtekst = sender.Text
    End Sub
    Private Sub CBrotation3_leave(sender As Object, e As EventArgs) Handles CBrotation3.Leave
        'SECTION 0
        'get newinputtext
        newinputtekst = sender.Text
        'verify inputtext is changed
        If Not (Trim((newinputtekst)) = Trim(oldinputtekst)) Then
            InvoerString(sender, 445)
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    'gets the selected value for the main drive direction before it changes
    Private Sub CBrotation3_gotfocus(sender As Object, e As EventArgs) Handles CBrotation3.GotFocus
        oldinputtekst = sender.Text
    End Sub
    Private Sub CBrotation4_leave(sender As Object, e As EventArgs) Handles CBrotation4.Leave
        'SECTION 0
        'get newinputtext
        newinputtekst = sender.Text
        'verify inputtext is changed
        If Not (Trim((newinputtekst)) = Trim(oldinputtekst)) Then
            InvoerString(sender, 465)
            CalculateAndLVupdate(DsgnActive)
        End If
    End Sub
    'gets the selected value for the main drive direction before it changes
    Private Sub CBrotation4_gotfocus(sender As Object, e As EventArgs) Handles CBrotation4.GotFocus
        oldinputtekst = sender.Text
    End Sub
    'heating jacket not tab heating/cooling system
    'walls
    Private Sub CK011walljacket_click(sender As Object, e As EventArgs) Handles CK011walljacket.Click
        'SECTION 0
        'get newinputtext
        newinputtekst = sender.checked
        InvoerBoolean(sender, 201)
        ' Setting Checked in code does not raise Click, so mirroring the tab box here cannot loop
        ' back into CkThermalWalls_click.
        CkThermalWalls.Checked = CK011walljacket.Checked
        VisibilityHTRForm()
        ' The main-form box recalculates the whole design without drawing. Its twin on the thermal
        ' tab only recalculates heat transfer.
        CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub
    Private Sub CkThermalWalls_click(sender As Object, e As EventArgs) Handles CkThermalWalls.Click
        'SECTION 0
        'get newinputtext
        newinputtekst = sender.checked
        InvoerBoolean(sender, 201)
        ' Both wall boxes store at index 201 and are kept in step. The bottom pair uses 202 and
        ' the coil pair uses 203.
        CK011walljacket.Checked = CkThermalWalls.Checked
        VisibilityHTRForm()
        ' Only the heat transfer is recalculated here, not the full design. The report file is
        ' rewritten only while the report tab is showing.
        CalcHeatTransferRates.CalcHeatTransfer(DsgnActive)
        ' The match is on the tab page's Name string, so renaming TabReportList stops this report
        ' refresh.
        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
            WriteReportFile(DsgnActive)
        End If
    End Sub
    'bottom
    Private Sub CK012bottomjacket_click(sender As Object, e As EventArgs) Handles CK012bottomjacket.Click
        'SECTION 0
        'get newinputtext
        newinputtekst = sender.checked
        InvoerBoolean(sender, 202)
        CkThermalBottom.Checked = CK012bottomjacket.Checked
        VisibilityHTRForm()
        CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub
    Private Sub CkThermalBottom_click(sender As Object, e As EventArgs) Handles CkThermalBottom.Click
        'SECTION 0
        'get newinputtext
        newinputtekst = sender.checked
        InvoerBoolean(sender, 202)
        CK012bottomjacket.Checked = CkThermalBottom.Checked
        VisibilityHTRForm()
        CalcHeatTransferRates.CalcHeatTransfer(DsgnActive)
        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
            WriteReportFile(DsgnActive)
        End If
    End Sub

    'INTERNAL COILS
    Private Sub CkThermalCoils_click(sender As Object, e As EventArgs) Handles CkThermalCoils.Click
        'SECTION 0
        InvoerBoolean(sender, 203)
        ' Mirroring Checked does not raise Click, so the other handler is called directly. All
        ' coil defaults and the full recalculation live there, and InvoerBoolean for 203 runs
        ' twice, both times with this box as sender.
        CK013htinternals.Checked = CkThermalCoils.Checked
        CK013htinternals_click(sender, e)
    End Sub
    Private Sub CK013htinternals_click(sender As Object, e As EventArgs) Handles CK013htinternals.Click
        'SECTION 0
        InvoerBoolean(sender, 203)
        CkThermalCoils.Checked = CK013htinternals.Checked

        VisibilityHTRForm()
        CalcHeatTransferRates.CalcHeatTransfer(DsgnActive)

        If CK013htinternals.Checked = True Then
            ' Example with VesselT of 2.0: inner loop 1.04, outer loop 1.54 and tube diameter
            ' 0.03. The lowest tube sits at BottomDepth + 0.06 and the highest at BottomDepth +
            ' StraightSide - 0.06, keeping the coil 3% of T clear of the bottom and of the top of
            ' the straight side.
            If TB262idinnerloop.Text = "" Then
                'second check - not to fill if box is changed in default data
                AllData(192, DsgnActive) = 0.52 * VesselT(0, DsgnActive)
                AllData(193, DsgnActive) = 0.77 * VesselT(0, DsgnActive)
                AllData(189, DsgnActive) = 0.015 * VesselT(0, DsgnActive)
                AllData(195, DsgnActive) = BottomDepth(DsgnActive) + (0.03 * VesselT(0, DsgnActive))
                AllData(196, DsgnActive) = BottomDepth(DsgnActive) + StraightSide(0, DsgnActive) -
                    (0.03 * VesselT(0, DsgnActive))

                ' Heat transfer is recalculated after the defaults are stored, so its results
                ' match the new coil geometry before the fields and the surface area label are
                ' filled.
                CalcHeatTransferRates.CalcHeatTransfer(DsgnActive)
                ' The comma choice from the menu is passed in before the values are copied into
                ' the text boxes.
                FillAllDataDesignPretty(DsgnActive, AppMain.TsCommaGUI.Checked)
                AppMain.TB259tubediameter.Text = AllData(189, 1)
                AppMain.TB260tubewallthickness.Text = AllData(190, 1)
                AppMain.TB261tubeshorizontal.Text = AllData(191, 1)
                AppMain.TB262idinnerloop.Text = AllData(192, 1)
                AppMain.TB263idouterloop.Text = AllData(193, 1)
                AppMain.TB264tubesvertical.Text = AllData(194, 1)
                AppMain.TB265tubeslowest.Text = AllData(195, 1)
                AppMain.TB266tubeshighest.Text = AllData(196, 1)
                AppMain.LB273surfacearea.Text = AllData(197, 1)
            End If

        End If
        ' The full recalculation with drawing runs whether or not the coil box ended up checked.
        CalculateAndLVupdate(DsgnActive)
    End Sub
    'GUI
    'DRIVE
    'check box vertical bearing system
    '##################################
    'Adds the user checked value for active variable steady state vertical bearing system setting to the all data strings and to the undo system
    Private Sub CKdriveSteadyBearing1_clicked(sender As Object, e As EventArgs) Handles CKdriveSteadyBearing1.Click
        'V1
        'Stage 1|1 copy all data from and to all data previous array
        'Stage 1|2 add the all data points
        'make a copy in the previous array and then change the original value
        'stage 2 generic part
        'add it to the undo list for the current design number
        UndoMakeCopy()
        'Stage 3
        AllData(407, DsgnActive) = sender.checked
        ' Checking also sets the companion flag at 1415. Drives 2 to 4 use 1424, 1433 and 1442, a
        ' stride of 9. Unchecking leaves that flag as it was. The bearing states themselves are at
        ' 407, 427, 447 and 467.
        If sender.checked Then
            AllData(1415, DsgnActive) = True
        End If

        ' The full calculation runs before the list view update. Drive form visibility is
        ' refreshed last so it reflects the recalculated values.
        CalcAll.CalculateAll(DsgnActive)
        CalculateAndLVupdate(DsgnActive)
        VisibilityDriveForm()
    End Sub
    Private Sub CKdriveSteadyBearing2_clicked(sender As Object, e As EventArgs) Handles CKdriveSteadyBearing2.Click
        'V1
        'Stage 1|1 copy all data from and to all data previous array
        'Stage 1|2 add the all data points
        'make a copy in the previous array and then change the original value
        'stage 2 generic part
        'add it to the undo list for the current design number
        UndoMakeCopy()
        'Stage 3
        AllData(427, DsgnActive) = sender.checked
        If sender.checked Then
            AllData(1424, DsgnActive) = True
        End If

        CalcAll.CalculateAll(DsgnActive)
        CalculateAndLVupdate(DsgnActive)
        VisibilityDriveForm()
    End Sub
    Private Sub CKdriveSteadyBearing3_clicked(sender As Object, e As EventArgs) Handles CKdriveSteadyBearing3.Click
        'V1
        'Stage 1|1 copy all data from and to all data previous array
        'Stage 1|2 add the all data points
        'make a copy in the previous array and then change the original value
        'stage 2 generic part
        'add it to the undo list for the current design number
        UndoMakeCopy()
        'Stage 3
        AllData(447, DsgnActive) = sender.checked
        If sender.checked Then
            AllData(1433, DsgnActive) = True
        End If

        CalcAll.CalculateAll(DsgnActive)
        CalculateAndLVupdate(DsgnActive)
        VisibilityDriveForm()
    End Sub
    Private Sub CKdriveSteadyBearing4_clicked(sender As Object, e As EventArgs) Handles CKdriveSteadyBearing4.Click
        'V1
        'Stage 1|1 copy all data from and to all data previous array
        'Stage 1|2 add the all data points
        'make a copy in the previous array and then change the original value
        'stage 2 generic part
        'add it to the undo list for the current design number
        UndoMakeCopy()
        'Stage 3
        AllData(467, DsgnActive) = sender.checked
        If sender.checked Then
            AllData(1442, DsgnActive) = True
        End If

        CalcAll.CalculateAll(DsgnActive)
        CalculateAndLVupdate(DsgnActive)
        VisibilityDriveForm()
    End Sub

    ''' <summary>
    ''' Refreshing visibility on focus keeps the bearing-dependent fields current even when no click
    ''' follows.
    ''' </summary>
    Private Sub CKdriveSteadyBearing1_GotFocus(sender As Object, e As EventArgs) Handles CKdriveSteadyBearing1.GotFocus
        VisibilityDriveForm()
    End Sub
    Private Sub CKdriveSteadyBearing2_GotFocus(sender As Object, e As EventArgs) Handles CKdriveSteadyBearing2.GotFocus
        VisibilityDriveForm()
    End Sub
    Private Sub CKdriveSteadyBearing3_GotFocus(sender As Object, e As EventArgs) Handles CKdriveSteadyBearing3.GotFocus
        VisibilityDriveForm()
    End Sub
    Private Sub CKdriveSteadyBearing4_GotFocus(sender As Object, e As EventArgs) Handles CKdriveSteadyBearing4.GotFocus
        VisibilityDriveForm()
    End Sub

    'PROCESS DATA
    Private Sub RB001batchsystem_click(sender As Object, e As EventArgs) Handles RB001batchsystem.Click
        ' Does nothing while starting or after an unsuccessful launch, so clicks in those states
        ' change neither the design nor the display.
        If Not (Starting Or Not SuccessfulLaunch) Then
            If AppMain.RB001batchsystem.Checked = True Then
                ' Index 2*2*7 = 28 holds batch mode and 29 holds continuous mode, both as
                ' "TRUE"/"FALSE" strings. Exactly one of the pair is "TRUE".
                AllData(2 * 2 * 7, DsgnActive) = "TRUE"
                AllData(2 * 2 * 7 + 1, DsgnActive) = "FALSE"
            Else
                AllData(2 * 2 * 7, DsgnActive) = "FALSE"
                AllData(2 * 2 * 7 + 1, DsgnActive) = "TRUE"
            End If


            'if the mode liquid process system flow is set the liquid flow rate will reflect this change
            Dim ResultTime As String
            Dim ResultBlendTime As Double
            ' The string in slot 29 is converted to Boolean here, so it must stay "TRUE" or
            ' "FALSE".
            If AllData(2 * 2 * 7 + 1, DsgnActive) Then
                ' Continuous mode fills flow rate, residence time and the residence-over-blend
                ' ratio. Batch mode clears all three.
                AppMain.TbLiqFlowRate.Text = LiquidFlowRateString(DsgnActive)
                ResultTime = TimeString(ResidenceTime(DsgnActive))
                AppMain.LbResidenceTimeValue.Text = ResultTime
                ResultBlendTime = PFNnoZero2digits(ResidenceTimeOverBlendTime(DsgnActive))
                AppMain.LbResBlendValue.Text = DecSepUI(ResultBlendTime)
            Else
                AppMain.TbLiqFlowRate.Text = ""
                AppMain.LbResidenceTimeValue.Text = ""
                AppMain.LbResBlendValue.Text = ""
            End If
            'complex effect
            VisibilityProcessForm(DsgnActive)
            ' The recalculation runs after the visibility update and uses the no-drawing variant,
            ' like the jacket boxes.
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub
    Private Sub RB002cstr_click(sender As Object, e As EventArgs) Handles RB002cstr.Click
        If Not (Starting Or Not SuccessfulLaunch) Then
            ' The mode is decided from RB001batchsystem, not from this button, so both radio
            ' handlers write the same pair for the same state.
            If AppMain.RB001batchsystem.Checked = True Then
                AllData(2 * 2 * 7, DsgnActive) = "TRUE"
                AllData(2 * 2 * 7 + 1, DsgnActive) = "FALSE"
            Else
                AllData(2 * 2 * 7, DsgnActive) = "FALSE"
                AllData(2 * 2 * 7 + 1, DsgnActive) = "TRUE"
            End If


            'if the mode liquid process system flow is set the liquid flow rate will reflect this change
            Dim ResultTime As String
            Dim ResultBlendTime As Double
            If AllData(2 * 2 * 7 + 1, DsgnActive) Then
                AppMain.TbLiqFlowRate.Text = LiquidFlowRateString(DsgnActive)
                ResultTime = TimeString(ResidenceTime(DsgnActive))
                AppMain.LbResidenceTimeValue.Text = ResultTime
                ResultBlendTime = PFNnoZero2digits(ResidenceTimeOverBlendTime(DsgnActive))
                AppMain.LbResBlendValue.Text = DecSepUI(ResultBlendTime)
            Else
                AppMain.TbLiqFlowRate.Text = ""
                AppMain.LbResidenceTimeValue.Text = ""
                AppMain.LbResBlendValue.Text = ""
            End If
            'complex effect
            VisibilityProcessForm(DsgnActive)
            CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

End Class
