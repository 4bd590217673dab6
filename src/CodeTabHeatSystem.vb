''' <summary>
''' Drives the heat-transfer tab of the main form. It decides which group boxes, labels, inputs and
''' table rows are shown for wall jackets, bottom jackets and internal coils or tubes. It fills the
''' conductivity, fouling and resistance combo boxes with metric or English presets, and resets
''' internal-coil dimensions from the vessel size. VisibilityHTRForm is the entry point for
''' visibility: it calls VisibilityHtrPanels first, and later the two jacket row routines and
''' SetTlpJacketsAutoScroll, so its own settings win where they overlap. All routines read the
''' shared DsgnActive design index, DispScale and the per-design flag functions, and write straight
''' to AppMain controls; ResizeHTinternals writes AllData slots and then calls CalculateAndLVupdate
''' so derived results follow.
''' </summary>
Module CodeTabHeatSystem

    ''' <summary>
    ''' Recomputes visibility, captions, row heights, widths and enabled states for the whole
    ''' heat-transfer tab from the current checkboxes and the DsgnActive design flags. Values are
    ''' set outright rather than toggled, so calling it twice gives the same layout.
    ''' </summary>
    Public Sub VisibilityHTRForm()
        'sets visibility of each user form option according to selected options

        Dim lbHTheight As Integer = CInt(32 * DispScale)            'default 20
        ' The two surface-area labels start hidden and are shown again only when internals are
        ' checked on a cylindrical heat-transfer design.
        AppMain.Label367surfacearea.Visible = False
        AppMain.LB273surfacearea.Visible = False

        ' Row 9 of the internals table is collapsed to zero height here whatever options are
        ' selected.
        AppMain.TlpHTInternals.RowStyles(9).Height = 0
        ' These helpers run before the branch below, so anything VisibilityHtrPanels sets for
        ' GrbHTsystem, GrbTlpHTjackets or GrbHTInternals is overwritten by this method's own
        ' choice.
        VisibilityThermalForm()
        SetCaptionsHtrInternals()
        VisibilityHtrPanels()

        ' The gate uses the HeatTransfer and CylindricalVessel design flags, while
        ' VisibilityHtrPanels tests the checkbox and the VesselStyle text. When either flag is
        ' off, the heat-transfer group boxes and the resize button are hidden and nothing else on
        ' the tab is touched.
        If (HeatTransfer(DsgnActive) = False) Or (CylindricalVessel(DsgnActive) = False) Then
            AppMain.GrbHTsystem.Visible = False
            AppMain.GrbTlpHTjackets.Visible = False
            AppMain.GrbHTInternals.Visible = False
            AppMain.BtnResizeHTinternals.Visible = False
            AppMain.TabHeat2.ResumeLayout()
            AppMain.TabHeat2.Refresh()

        Else    'has heat transfer option AND cylindrical vessel:
            AppMain.GrbHTsystem.Visible = True
            ' The jackets group appears when at least one of the wall or bottom jacket boxes is
            ' checked.
            If (AppMain.CK012bottomjacket.Checked = False) And (AppMain.CK011walljacket.Checked = False) Then
                AppMain.GrbTlpHTjackets.Visible = False
            Else
                AppMain.GrbTlpHTjackets.Visible = True
            End If

            ' The resize button is shown only with internals checked, the CheckHeatTransfer box
            ' ticked and a cylindrical design; its position is adjusted further down only while it
            ' is visible.
            AppMain.GrbHTInternals.Visible = AppMain.CK013htinternals.Checked
            '20231001:
            '應該在Resize之前就選好。
            If (AppMain.CK013htinternals.Checked = True) And (AppMain.CheckHeatTransfer.Checked = True) And (CylindricalVessel(DsgnActive) = True) Then
                AppMain.BtnResizeHTinternals.Visible = True
            Else
                AppMain.BtnResizeHTinternals.Visible = False
            End If
            'wall jacket:
            Dim bTemp As Boolean = AppMain.CK011walljacket.Checked
            ' Wall-jacket inputs follow the wall jacket checkbox, and the two information labels
            ' stay hidden in every case. CbWallHTresistance and Label156extresistance are set
            ' again by SetVisibilityWallJacketHTResistance near the end.
            AppMain.LB270wallarea.Visible = False           'information label
            AppMain.Label58wallareajacketed.Visible = bTemp     'user input
            AppMain.Label155wallconductivity.Visible = bTemp
            AppMain.Label156extresistance.Visible = bTemp
            AppMain.LB271wallarea.Visible = False               'information label
            AppMain.TB249wallareajacketed.Visible = bTemp
            AppMain.CbWallConductivityk.Visible = bTemp
            AppMain.CbWallHTresistance.Visible = bTemp
            AppMain.LbWallHTJacket.Visible = bTemp
            AppMain.LbWallFoulingRes.Visible = bTemp
            AppMain.CbWallFoulingRes.Visible = bTemp
            AppMain.CbWallJacketType.Visible = bTemp
            AppMain.LbWallJacketDescription.Visible = bTemp
            AppMain.LbThrmWallThickness.Visible = bTemp
            AppMain.TbThrmWallThickness.Visible = bTemp
            'bottom jacket
            bTemp = AppMain.CK012bottomjacket.Checked
            ' Same pattern for the bottom jacket; SetVisibilityBottomJacketHTResistance later
            ' resets CbBottomHTresistance and Label157bottomextresistance.
            AppMain.Label363wallbottomarea.Visible = False  'information label
            AppMain.Label59wallbottomjacketed.Visible = bTemp   'user input
            AppMain.Label147bottomconductivity.Visible = bTemp
            AppMain.Label157bottomextresistance.Visible = bTemp
            AppMain.LB272bottomarea.Visible = False             'information label
            AppMain.TB254bottomjacketed.Visible = bTemp
            AppMain.CbBottomConductivityk.Visible = bTemp
            AppMain.CbBottomHTresistance.Visible = bTemp
            AppMain.LbBottomHTjacket.Visible = bTemp
            AppMain.LbBottomFoulingRes.Visible = bTemp
            AppMain.CbBottomFoulingRes.Visible = bTemp
            AppMain.CbBottomJacketType.Visible = bTemp
            AppMain.LbBottomJacketDescription.Visible = bTemp
            AppMain.LbThrmBottomThickness.Visible = bTemp
            AppMain.TbThrmBottomThickness.Visible = bTemp
            'Internals
            bTemp = AppMain.CK013htinternals.Checked

            ' Every internals control is first shown or hidden as a group by the internals
            ' checkbox; the block further down narrows the set for plate coils.
            AppMain.LabelHTInternalsCaption.Visible = bTemp
            AppMain.Label160tubediameter.Visible = bTemp
            AppMain.Label167tubewallthickness.Visible = bTemp 'tube wall thickness   rev 02024-07-18
            AppMain.Label161nrhorizontal.Visible = bTemp
            AppMain.Label165IDinnerloop.Visible = bTemp
            AppMain.Label166ODouterloop.Visible = bTemp
            AppMain.Label162numbervertical.Visible = bTemp
            AppMain.Label163lowestclearance.Visible = bTemp
            AppMain.Label164highestclearance.Visible = bTemp
            AppMain.Label367surfacearea.Visible = bTemp 'information label
            AppMain.Label168tubeconductivity.Visible = bTemp
            'resistances fouling etc.


            AppMain.LbTubeFoulingRes.Visible = bTemp
            AppMain.RB021helicalcoils.Visible = bTemp
            AppMain.RB022verticaltubes.Visible = bTemp
            AppMain.RB023platecoils.Visible = bTemp
            AppMain.RB024corkscrews.Visible = bTemp
            AppMain.TB259tubediameter.Visible = bTemp
            AppMain.TB260tubewallthickness.Visible = bTemp 'tube wall thickness   rev 02024-07-18
            AppMain.TB261tubeshorizontal.Visible = bTemp
            AppMain.TB262idinnerloop.Visible = bTemp
            AppMain.TB263idouterloop.Visible = bTemp
            AppMain.TB264tubesvertical.Visible = bTemp
            AppMain.TB265tubeslowest.Visible = bTemp
            AppMain.TB266tubeshighest.Visible = bTemp
            AppMain.LB273surfacearea.Visible = bTemp 'information label

            AppMain.CbTubeConductivityk.Visible = bTemp
            AppMain.CbTubeFoulingRes.Visible = bTemp
            AppMain.LbInternalsDescription.Visible = bTemp
            AppMain.CbInternalsType.Visible = bTemp
            AppMain.LbTubeSideResistance.Visible = bTemp
            AppMain.CbTubeHTResistance.Visible = bTemp '27jun24, 03apr24; heat resistance of tubes in contact with liquid [ref 15bKEy June23, Ch31 pg31.9]

            ' Caption, button text and rows 2 and 3 of the internals table depend on which
            ' internals type is selected.
            If AppMain.CK013htinternals.Checked Then           '20231001:
                ' Plate coils drop the tube diameter and horizontal count inputs and collapse
                ' table rows 2 and 3 to zero height so no gap is left. Every other type restores
                ' those rows to lbHTheight.
                If AppMain.RB023platecoils.Checked = True Then
                    AppMain.LabelHTInternalsCaption.Text = "Plate Coils"
                    AppMain.BtnResizeHTinternals.Text = "Resize Coils"
                    AppMain.LabelHTInternalsCaption.Visible = True
                    AppMain.Label160tubediameter.Visible = False
                    AppMain.TB259tubediameter.Visible = False
                    AppMain.Label161nrhorizontal.Visible = False
                    AppMain.TB261tubeshorizontal.Visible = False

                    '20250922 plate coil specific:
                    AppMain.TlpHTInternals.RowStyles(2).Height = 0
                    AppMain.TlpHTInternals.RowStyles(3).Height = 0

                Else                                    '20231001:
                    AppMain.TlpHTInternals.RowStyles(2).Height = lbHTheight
                    AppMain.TlpHTInternals.RowStyles(3).Height = lbHTheight
                    ' The horizontal-count label takes the tube-diameter label's font so both
                    ' captions match after its text is swapped below.
                    AppMain.Label161nrhorizontal.Font = AppMain.Label160tubediameter.Font
                    ' The three type checks are independent Ifs; if none of these buttons is
                    ' checked, the caption and button text keep whatever they held before.
                    If AppMain.RB021helicalcoils.Checked = True Then
                        AppMain.LabelHTInternalsCaption.Text = "Helical Coils"
                        AppMain.Label161nrhorizontal.Text = "Number Horizontal"
                        AppMain.BtnResizeHTinternals.Text = "Resize Coils"
                    End If
                    If AppMain.RB022verticaltubes.Checked = True Then
                        AppMain.LabelHTInternalsCaption.Text = "Vertical Tubes"
                        AppMain.Label161nrhorizontal.Text = "Number Horizontal"
                        AppMain.BtnResizeHTinternals.Text = "Resize Tubes"
                    End If
                    If AppMain.RB024corkscrews.Checked = True Then
                        AppMain.LabelHTInternalsCaption.Text = "Corkscrews"
                        AppMain.Label161nrhorizontal.Text = "Number Tangential"
                        AppMain.BtnResizeHTinternals.Text = "Resize Coils"
                    End If
                    AppMain.Label160tubediameter.Visible = True
                    AppMain.TB259tubediameter.Visible = True
                    AppMain.Label161nrhorizontal.Visible = True
                    AppMain.TB261tubeshorizontal.Visible = True
                End If
            End If

            ' Right-aligns the resize button with the results button while keeping its own Y. For
            ' example, results at X 300 with width 120 and a resize button 100 wide gives X 320.
            If AppMain.BtnResizeHTinternals.Visible Then
                Dim newloc_x As Integer = AppMain.BtnHTsystemResults.Location.X + AppMain.BtnHTsystemResults.Size.Width - AppMain.BtnResizeHTinternals.Size.Width
                Dim newloc_y = AppMain.BtnResizeHTinternals.Location.Y
                AppMain.BtnResizeHTinternals.Location = New Point(newloc_x, newloc_y)
            End If


            '20may23; TubeHTRes
            'Thermal2022Dec09
            If CalcTubeHTRes(DsgnActive) Then
                ' When the tube-side resistance is calculated, the preset combo is disabled;
                ' otherwise it is enabled for input.
                ObjectDisable(AppMain.CbTubeHTResistance, False, False)
            Else
                ObjectEnable(AppMain.CbTubeHTResistance, False, False)
            End If

            ' Specific heat generation can be edited only when the process is marked exothermic or
            ' endothermic; the disable call passes True as its last argument, unlike the other
            ' calls here.
            If Not ThrmExothermicProcess(DsgnActive) And Not ThrmEndothermicProcess(DsgnActive) Then
                ObjectDisable(AppMain.TbThrmHeatGenSpecific, False, True)
            Else
                ObjectEnable(AppMain.TbThrmHeatGenSpecific, False, False)
            End If
            ' These run after the blanket visibility above, so their jacket-specific choices for
            ' the resistance controls and jacket row heights are the ones that stick.
            SetVisibilityBottomJacketHTResistance(DsgnActive)
            SetVisibilityWallJacketHTResistance(DsgnActive)

            ' Every jacket input, wall and bottom, is sized to the wall jacket-type combo's width
            ' so both jacket sections line up; the bottom jacket-type combo itself is included.
            AppMain.TB249wallareajacketed.Width = AppMain.CbWallJacketType.Width
            AppMain.CbWallConductivityk.Width = AppMain.CbWallJacketType.Width
            AppMain.TbThrmWallThickness.Width = AppMain.CbWallJacketType.Width
            AppMain.CbWallFoulingRes.Width = AppMain.CbWallJacketType.Width
            AppMain.CbCalcWallJacketHTres.Width = AppMain.CbWallJacketType.Width
            AppMain.CbWallHTresistance.Width = AppMain.CbWallJacketType.Width
            AppMain.TxtWallJacketWidth.Width = AppMain.CbWallJacketType.Width

            AppMain.CbBottomJacketType.Width = AppMain.CbWallJacketType.Width
            AppMain.TB254bottomjacketed.Width = AppMain.CbWallJacketType.Width
            AppMain.TbThrmBottomThickness.Width = AppMain.CbWallJacketType.Width
            AppMain.CbBottomConductivityk.Width = AppMain.CbWallJacketType.Width
            AppMain.CbBottomFoulingRes.Width = AppMain.CbWallJacketType.Width
            AppMain.CbCalcBottomJacketHTres.Width = AppMain.CbWallJacketType.Width
            AppMain.CbBottomHTresistance.Width = AppMain.CbWallJacketType.Width
            AppMain.TxtBottomJacketWidth.Width = AppMain.CbWallJacketType.Width
            ' Runs after the two jacket routines have set row heights, and decides scrolling from
            ' the same jacket flags.
            SetTlpJacketsAutoScroll()
            ' ResumeLayout(True) forces the pending layout to run at once, so the row heights and
            ' widths set above take effect before the refreshes.
            AppMain.TabHeat2.ResumeLayout(True)

            AppMain.GrbTlpHTjackets.ResumeLayout(True)
            AppMain.GrbTlpHTjackets.Refresh()
            ' The inner jackets table gets its own layout pass in addition to its group box's, so
            ' its row heights are recalculated directly.
            AppMain.TlpHTjackets.ResumeLayout(True)         '11jul24, added because Application Restart Bug; Jacket TLP does NOT update heights!
            AppMain.TlpHTjackets.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Turns scrolling on for the jackets group only when both jackets are enabled and at least one
    ''' of them calculates its heat-transfer resistance. Every other case leaves AutoScroll off.
    ''' </summary>
    Public Sub SetTlpJacketsAutoScroll()

        If (HeatWallJacket(DsgnActive) = False) Or (HeatBottomJacket(DsgnActive) = False) Then
            AppMain.GrbTlpHTjackets.AutoScroll = False
            Exit Sub
        End If
        ' By this point both jacket flags are true, so only the two calculate-resistance flags
        ' decide the outcome.
        If (HeatWallJacket(DsgnActive) = True) And (HeatBottomJacket(DsgnActive) = True) Then
            If (CalcWallJacketHTRes(DsgnActive) = False) And (CalcBottomJacketHTRes(DsgnActive) = False) Then
                AppMain.GrbTlpHTjackets.AutoScroll = False
                Exit Sub
            End If
        End If

        ' AutoScroll is switched off, the horizontal maximum reset to 0 and AutoScroll switched
        ' back on, so the scroll range is rebuilt from the current content rather than kept from a
        ' previous layout.
        AppMain.GrbTlpHTjackets.AutoScroll = False          'probably fix for Application.Restart tlp.HTjackets not updating heights Bug!
        AppMain.GrbTlpHTjackets.HorizontalScroll.Maximum = 0
        AppMain.GrbTlpHTjackets.AutoScroll = True

    End Sub

    ''' <summary>
    ''' Sets heights for rows 0 to 8 of the jackets table, which belong to the wall jacket, and
    ''' shows or hides the wall resistance controls. DI only feeds bTemp; every visibility test
    ''' inside reads DsgnActive, so the two agree when called with DsgnActive, as VisibilityHTRForm
    ''' does.
    ''' </summary>
    Public Sub SetVisibilityWallJacketHTResistance(ByVal DI As Integer)

        ' True when the wall resistance is to be calculated; it controls the jacket width inputs
        ' and whether the resistance combo is enabled.
        Dim bTemp As Boolean = CalcWallJacketHTRes(DI)      'OK!!
        Dim iHTRows As Integer = CInt(32 * DispScale)
        Dim iLabelJrows As Integer = CInt(28 * DispScale)
        Dim bVisibleFlow As Boolean = False
        Dim bVisibleHTR As Boolean = False, i As Integer
        '12Sep21; added for foreign unit loading & program restart 
        bVisibleFlow = (HeatTransfer(DsgnActive) And HeatWallJacket(DsgnActive))        'var bVis setting sequence important!!

        ' Worked example at DispScale 1: row 0 gets 28 and rows 1 to 7 get 32. Row 8 gets 32 only
        ' when the wall resistance is calculated and 0 otherwise, so the table stays short when
        ' there is no result to show.
        If bVisibleFlow Then
            For i = 0 To 8                                              '3jan23
                If i = 0 Then
                    AppMain.TlpHTjackets.RowStyles(i).Height = iLabelJrows
                ElseIf i = 8 Then               'result row(s); limit the table height!!
                    If CalcWallJacketHTRes(DsgnActive) Then
                        AppMain.TlpHTjackets.RowStyles(i).Height = iHTRows
                    Else
                        AppMain.TlpHTjackets.RowStyles(i).Height = 0
                    End If
                Else
                    AppMain.TlpHTjackets.RowStyles(i).Height = iHTRows
                End If
            Next i
        Else        '12Sep21; added for foreign unit loading and program restart
            ' With no wall jacket all nine rows collapse to zero, so the bottom jacket rows move
            ' to the top of the table.
            For i = 0 To 8
                AppMain.TlpHTjackets.RowStyles(i).Height = 0
            Next i
        End If

        ' This is the negation of bVisibleFlow; it hides the wall resistance controls and leaves
        ' before the width and Enabled logic below.
        If (HeatTransfer(DsgnActive) = False) Or (HeatWallJacket(DsgnActive) = False) Then
            bVisibleHTR = False
            AppMain.CbCalcWallJacketHTres.Visible = bVisibleHTR
            AppMain.LblWallJacketHTRcaption.Visible = bVisibleHTR
            AppMain.CbWallHTresistance.Visible = bVisibleHTR            '22sep19 new
            AppMain.Label156extresistance.Visible = bVisibleHTR         '22sep19 new

            AppMain.LbWallRey.Visible = False

            AppMain.LblWallJacketFlowVelocity.Visible = False
            AppMain.LblWallJacketWidth.Visible = bVisibleHTR             '04mar24
            AppMain.LblWallJacketReCaption.Visible = False
            AppMain.TxtWallJacketWidth.Visible = bVisibleHTR             '04mar24
            AppMain.TxtWallJacketFlowVel.Visible = False
            Exit Sub
        End If
        ' Reynolds and flow velocity controls stay hidden on both paths; only the jacket width
        ' pair depends on the calculate flag.
        AppMain.LbWallRey.Visible = False           'Not FlowInputWallCalc      'GUI
        AppMain.LblWallJacketReCaption.Visible = False           'Not FlowInputWallCalc   'GUI

        'FenviNo
        AppMain.LblWallJacketFlowVelocity.Visible = False
        AppMain.TxtWallJacketFlowVel.Visible = False
        AppMain.LblWallJacketWidth.Visible = bTemp
        AppMain.TxtWallJacketWidth.Visible = bTemp

        ' Resistance selector, caption and preset combo are always shown when the wall jacket is
        ' active; the combo is disabled rather than hidden while the value is calculated.
        AppMain.CbCalcWallJacketHTres.Visible = True
        AppMain.LblWallJacketHTRcaption.Visible = True
        AppMain.CbWallHTresistance.Visible = True        '17sep19 new
        AppMain.Label156extresistance.Visible = True      '17sep19 new

        AppMain.CbWallHTresistance.Enabled = Not (bTemp)

    End Sub

    ''' <summary>
    ''' Bottom-jacket counterpart of SetVisibilityWallJacketHTResistance, covering rows 9 to
    ''' RowCount - 1 of the jackets table. As there, DI only feeds bTemp and the other tests read
    ''' DsgnActive.
    ''' </summary>
    Public Sub SetVisibilityBottomJacketHTResistance(ByVal DI As Integer)

        Dim bTemp = CalcBottomJacketHTRes(DI)
        Dim iHTRows As Integer = CInt(32 * DispScale)
        Dim iLabelJrows As Integer = CInt(28 * DispScale)
        Dim i As Integer
        Dim bVisibleFlow As Boolean = False
        Dim bVisibleHTR As Boolean = False
        '04mar24
        '12Sep21; added for foreign unit loading & program restart 
        bVisibleFlow = (HeatTransfer(DsgnActive) And HeatBottomJacket(DsgnActive))        'var bVisF setting sequence important!!
        If bVisibleFlow Then

            ' Row 9 is the bottom label row at 28 scaled, and row 17 shows only when the bottom
            ' resistance is calculated. Every other row from 10 upward gets 32 scaled; unlike the
            ' wall loop, the upper bound follows RowCount, so any rows past 17 also get full
            ' height.
            For i = 9 To AppMain.TlpHTjackets.RowCount - 1                                              '3jan23
                If i = 9 Then               'label rows
                    AppMain.TlpHTjackets.RowStyles(i).Height = iLabelJrows
                ElseIf i = 17 Then               'result rows
                    If CalcBottomJacketHTRes(DsgnActive) Then
                        AppMain.TlpHTjackets.RowStyles(i).Height = iHTRows
                    Else
                        AppMain.TlpHTjackets.RowStyles(i).Height = 0
                    End If
                Else
                    AppMain.TlpHTjackets.RowStyles(i).Height = iHTRows
                End If
            Next i

        Else        '12Sep21; added for foreign unit loading and program restart
            ' All bottom rows collapse when heat transfer or the bottom jacket is off.
            For i = 9 To AppMain.TlpHTjackets.RowCount - 1
                AppMain.TlpHTjackets.RowStyles(i).Height = 0
            Next i
        End If

        ' Hides the bottom resistance controls and exits before the width and Enabled settings,
        ' mirroring the wall routine.
        If (HeatTransfer(DsgnActive) = False) Or (HeatBottomJacket(DsgnActive) = False) Then
            bVisibleHTR = False
            AppMain.CbCalcBottomJacketHTres.Visible = bVisibleHTR
            AppMain.LblBottomJacketHTRcaption.Visible = bVisibleHTR
            AppMain.CbBottomHTresistance.Visible = bVisibleHTR
            AppMain.Label157bottomextresistance.Visible = bVisibleHTR

            AppMain.LbBottomRey.Visible = False
            AppMain.LblBottomJacketFlowVelCaption.Visible = False
            AppMain.LblBottomJacketWidthcaption.Visible = bVisibleHTR         '04mar24
            AppMain.LblBottomJacketReCaption.Visible = False
            AppMain.TxtBottomJacketWidth.Visible = bVisibleHTR
            AppMain.TxtBottomJacketFlowVel.Visible = False
            Exit Sub
        End If

        AppMain.LbBottomRey.Visible = False            'Not FlowInputWallCalc
        AppMain.LblBottomJacketFlowVelCaption.Visible = False            'Not FlowInputWallCalc
        AppMain.LblBottomJacketReCaption.Visible = False           'Not FlowInputWallCalc
        AppMain.TxtBottomJacketFlowVel.Visible = False            'Not FlowInputWallCalc

        ' Jacket width input and its caption appear only when the bottom resistance is calculated.
        AppMain.TxtBottomJacketWidth.Visible = bTemp
        AppMain.LblBottomJacketWidthcaption.Visible = bTemp          '04mar24

        AppMain.CbCalcBottomJacketHTres.Visible = True
        AppMain.LblBottomJacketHTRcaption.Visible = True
        AppMain.CbBottomHTresistance.Visible = True
        AppMain.Label157bottomextresistance.Visible = True

        ' The preset resistance combo stays visible but is disabled while the value is calculated,
        ' and enabled otherwise.
        AppMain.CbBottomHTresistance.Enabled = Not (bTemp)
    End Sub

    ''' <summary>
    ''' Places the message labels and the results placeholder label. It shows the full set of
    ''' heat-transfer panels only for a checked heat-transfer box on a vessel whose style text is
    ''' "Cylindrical"; otherwise it hides them all.
    ''' </summary>
    Public Sub VisibilityHtrPanels()

        'FenviNo
        AppMain.LblHTRmessage.Location = New Point(CInt(20 * DispScale), CInt(44 * DispScale))
        ' Positions scale with DispScale; at 1.5 the messages sit at (30, 66) and the results
        ' label at (300, 24).
        AppMain.LblHTRmessage2.Location = New Point(CInt(20 * DispScale), CInt(44 * DispScale))
        AppMain.LabelHeatResults.Location = New Point(CInt(200 * DispScale), CInt(16 * DispScale))
        AppMain.LblHTRmessage.Text = "Heat transfer analysis is only available for cylindrical vessels"
        AppMain.LblHTRmessage2.Text = "Heat transfer analysis is only available for cylindrical vessels"
        ' Uses the CK0045heattransfer checkbox and the VesselStyle text rather than the design
        ' flags used by VisibilityHTRForm.
        If AppMain.CK0045heattransfer.Checked = True And VesselStyle(DsgnActive) = "Cylindrical" Then
            AppMain.GrbHTsystem.Visible = True
            AppMain.GrbHTsystem.Refresh()
            ' The jackets panel shows if either jacket flag is set; the internals panel follows
            ' its own flag.
            If HeatWallJacket(DsgnActive) Or HeatBottomJacket(DsgnActive) Then
                AppMain.GrbTlpHTjackets.Visible = True
                AppMain.TlpHTjackets.Visible = True
                AppMain.GrbTlpHTjackets.Refresh()
            Else
                AppMain.GrbTlpHTjackets.Visible = False
                AppMain.TlpHTjackets.Visible = False

            End If
            If HeatInternals(DsgnActive) Then
                AppMain.GrbHTInternals.Visible = True
                AppMain.TlpHTInternals.Visible = True
                AppMain.GrbHTInternals.Refresh()
            Else
                AppMain.GrbHTInternals.Visible = False
                AppMain.TlpHTInternals.Visible = False
            End If

            AppMain.LblHTRmessage.Visible = False
            AppMain.LblHTRmessage2.Visible = False
            AppMain.TlpHTsystem.Visible = True

            AppMain.TlpThermalPrimaryLiquid.Visible = True
            AppMain.TlpHtrResult.Visible = True
            AppMain.GrbThermalFlowRates.Visible = True
            AppMain.GrbThermalPrimaryLiquid.Visible = True
            AppMain.GrbThermalProcess.Visible = True
            AppMain.GrbHtrResult.Visible = True
            AppMain.GrbHtrAreas.Visible = True


            AppMain.LabelHeatResults.Visible = False
        Else
            ' Outside the cylindrical case, the explanatory message appears only when heat
            ' transfer is checked. With heat transfer unchecked, both messages and all panels are
            ' hidden and only LabelHeatResults shows.
            AppMain.LblHTRmessage.Visible = AppMain.CK0045heattransfer.Checked
            AppMain.LblHTRmessage2.Visible = AppMain.CK0045heattransfer.Checked
            AppMain.TlpHTsystem.Visible = False
            AppMain.TlpHTjackets.Visible = False
            AppMain.TlpHTInternals.Visible = False

            AppMain.TlpThermalPrimaryLiquid.Visible = False
            AppMain.TlpHtrResult.Visible = False
            AppMain.GrbThermalFlowRates.Visible = False
            AppMain.GrbThermalPrimaryLiquid.Visible = False
            AppMain.GrbThermalProcess.Visible = False
            AppMain.GrbHTsystem.Visible = False
            AppMain.GrbTlpHTjackets.Visible = False
            AppMain.GrbHTInternals.Visible = False
            AppMain.GrbHtrResult.Visible = False
            AppMain.GrbHtrAreas.Visible = False
            AppMain.LabelHeatResults.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the conductivity, fouling-resistance and heat-transfer-resistance combo lists for
    ''' wall, bottom and tubes in the current unit system, keeping each box's current text. Each
    ''' entry is a number followed by a label in parentheses.
    ''' </summary>
    Public Sub FillHTRcomboboxLists()
        ' One 14-slot buffer is reused for all three lists. Later lists overwrite only their first
        ' 4, 7 or 1 slots and add only those, so leftover conductivity strings in higher slots are
        ' never added.
        Dim sTempHTR(13) As String

        'variables for existing text in combo box
        Dim cbText1 As String		'combo box
        Dim cbText2 As String
        Dim cbText3 As String
        Dim i As Integer

        ' The flag is saved, forced True for the duration, then restored at the end instead of
        ' being set False, so a caller that had already set it keeps it set.
        Dim bTemp As Boolean = InputValuesAreBeingSetProgrammatically          '06mar24
        InputValuesAreBeingSetProgrammatically = True        'this code may be called programmatically

        '22oct20; new box
        '20may23; makes Remove and Insert by index possible
        If MetricUnits Then
            ' Metric and English lists hold the same 14 materials in the same order, so a given
            ' index names the same material in either unit system.
            sTempHTR(0) = "0.2 (Acrylic)"
            sTempHTR(1) = "236 (Aluminum)"
            sTempHTR(2) = "1.3 (Brick)"
            sTempHTR(3) = "38 (Carbon Steel)"
            sTempHTR(4) = "1.4 (Concrete)"
            sTempHTR(5) = "400 (Copper)"
            sTempHTR(6) = "0.96 (Glass)"
            sTempHTR(7) = "14.4 (Glass Lined SS)"
            sTempHTR(8) = "10 (Hastelloy B)"
            sTempHTR(9) = "8.7 (Hastelloy C)"
            sTempHTR(10) = "15 (Inconel 600)"
            sTempHTR(11) = "26 (Monel 400)"
            sTempHTR(12) = "94 (Nickel 200)"

            sTempHTR(13) = "14.4 (Stainless Steel)"

        Else    'english units
            sTempHTR(0) = "0.116 (Acrylic)"
            sTempHTR(1) = "136 (Aluminum)"
            sTempHTR(2) = "0.75 (Brick)"
            sTempHTR(3) = "22 (Carbon Steel)"
            sTempHTR(4) = "0.81 (Concrete)"
            sTempHTR(5) = "231 (Copper)"
            sTempHTR(6) = "0.55 (Glass)"
            sTempHTR(7) = "8.32 (Glass Lined SS)"
            sTempHTR(8) = "5.78 (Hastelloy B)"
            sTempHTR(9) = "5.03 (Hastelloy C)"
            sTempHTR(10) = "8.67 (Inconel 600)"
            sTempHTR(11) = "15 (Monel 400)"
            sTempHTR(12) = "54.3 (Nickel 200)"
            sTempHTR(13) = "8.32 (Stainless Steel)"
        End If
        'jacket/
        cbText1 = AppMain.CbWallConductivityk.Text
        ' Text is read before Clear and written back after the refill, so the selection or typed
        ' value survives; the text is restored as it was, not converted between units.
        cbText2 = AppMain.CbBottomConductivityk.Text
        cbText3 = AppMain.CbTubeConductivityk.Text
        AppMain.CbWallConductivityk.Items.Clear()
        AppMain.CbBottomConductivityk.Items.Clear()
        AppMain.CbTubeConductivityk.Items.Clear()          '20may23; do the CLEAR! before the ADD!!
        ' One pass adds indices 0 to 13 to all three conductivity boxes, keeping their order
        ' identical.
        For i = 0 To 13           '13Sep21; reduced length; ORIGINAL: HTR.Length-1
            AppMain.CbWallConductivityk.Items.Add(sTempHTR(i))
            AppMain.CbBottomConductivityk.Items.Add(sTempHTR(i))
            AppMain.CbTubeConductivityk.Items.Add(sTempHTR(i))
        Next i
        AppMain.CbWallConductivityk.Text = cbText1
        AppMain.CbBottomConductivityk.Text = cbText2
        AppMain.CbTubeConductivityk.Text = cbText3
        cbText1 = AppMain.CbWallFoulingRes.Text
        cbText2 = AppMain.CbBottomFoulingRes.Text
        cbText3 = AppMain.CbTubeFoulingRes.Text
        AppMain.CbWallFoulingRes.Items.Clear()
        AppMain.CbBottomFoulingRes.Items.Clear()
        AppMain.CbTubeFoulingRes.Items.Clear()
        ' Four fouling presets, from clean to very dirty; the same loop feeds the wall, bottom and
        ' tube boxes.
        If MetricUnits Then
            sTempHTR(0) = "3.00E-04 (Clean)"          'Clean
            sTempHTR(1) = "1.00E-03 (Moderate)"
            sTempHTR(2) = "2.00E-03 (Dirty)"
            sTempHTR(3) = "2.00E-02 (Very Dirty)"
            For i = 0 To 3
                AppMain.CbWallFoulingRes.Items.Add(sTempHTR(i))
                AppMain.CbBottomFoulingRes.Items.Add(sTempHTR(i))
                AppMain.CbTubeFoulingRes.Items.Add(sTempHTR(i))
            Next i
        Else
            sTempHTR(0) = "1.70E-03 (Clean)"          'Clean
            sTempHTR(1) = "5.68E-03 (Moderate)"
            sTempHTR(2) = "1.14E-02 (Dirty)"
            sTempHTR(3) = "1.14E-01 (Very Dirty)"
            For i = 0 To 3
                AppMain.CbWallFoulingRes.Items.Add(sTempHTR(i))
                AppMain.CbBottomFoulingRes.Items.Add(sTempHTR(i))
                AppMain.CbTubeFoulingRes.Items.Add(sTempHTR(i))
            Next i
        End If
        AppMain.CbWallFoulingRes.Text = cbText1
        AppMain.CbBottomFoulingRes.Text = cbText2
        AppMain.CbTubeFoulingRes.Text = cbText3
        cbText1 = AppMain.CbWallHTresistance.Text
        cbText2 = AppMain.CbBottomHTresistance.Text
        cbText3 = AppMain.CbTubeHTResistance.Text
        AppMain.CbWallHTresistance.Items.Clear()
        AppMain.CbBottomHTresistance.Items.Clear()
        AppMain.CbTubeHTResistance.Items.Clear()
        'CbTubeHTResistance
        If MetricUnits Then
            ' Seven jacket resistance presets go only to the wall and bottom boxes; the tube box
            ' was cleared above and receives a single default below.
            sTempHTR(0) = "5.00E-04 (Dimpled)"
            sTempHTR(1) = "5.00E-04 (Half-Pipe)"
            sTempHTR(2) = "7.00E-04 (Default)"
            sTempHTR(3) = "7.00E-04 (Baffled)"       'baffled
            sTempHTR(4) = "1.50E-03 (Conventional)"      'Conventional
            sTempHTR(5) = "4.00E-03 (Transitional Flow)"
            sTempHTR(6) = "5.00E-02 (Laminar Flow)"
        Else
            sTempHTR(0) = "2.84E-03 (Dimpled)"
            sTempHTR(1) = "2.84E-03 (Half-Pipe)"
            sTempHTR(2) = "3.97E-03 (Default)"
            sTempHTR(3) = "3.97E-03 (Baffled)"       'baffled
            sTempHTR(4) = "8.52E-03 (Conventional)"      'Conventional
            sTempHTR(5) = "2.27E-02 (Transitional Flow)"
            sTempHTR(6) = "2.84E-01 (Laminar Flow)"
        End If
        For i = 0 To 6           '3jan23
            AppMain.CbWallHTresistance.Items.Add(sTempHTR(i))
            AppMain.CbBottomHTresistance.Items.Add(sTempHTR(i))
        Next i

        '01mar21 new
        If MetricUnits Then
            ' The tube default carries the Dimpled/Half-Pipe value of the jacket list, not the
            ' jacket Default entry.
            sTempHTR(0) = "5.00E-04 (Default)"
        Else
            sTempHTR(0) = "2.84E-03 (Default)"
        End If
        AppMain.CbTubeHTResistance.Items.Add(sTempHTR(0))
        '20may23; 
        AppMain.CbWallHTresistance.Text = cbText1
        AppMain.CbBottomHTresistance.Text = cbText2
        AppMain.CbTubeHTResistance.Text = cbText3

        '06mar24
        InputValuesAreBeingSetProgrammatically = bTemp
    End Sub

    ''' <summary>
    ''' Overwrites the internals geometry of design DI with defaults derived from the vessel. The
    ''' two count slots are raised to at least 2, slot 190 is raised to a floor, and slots 192, 193,
    ''' 195, 196 and 189 are set from VesselT(0, DI), BottomDepth and StraightSide. It then
    ''' recalculates and, unless the drawing, results or compare tab is showing, switches the
    ''' right-hand tab control to its first tab.
    ''' </summary>
    Public Sub ResizeHTinternals(ByVal DI As Integer)
        ' Runs first, before any AllData slot is overwritten.
        UndoMakeCopy()

        'make sure that the number of tubes is at least 2
        AllData(191, DI) = CStr(Math.Max(2, ConvertInt(AllData(191, DI))))          '20231001:
        ' Values pass through ConvertInt and back to strings; for example, a stored 0 or 1 becomes
        ' "2" and 5 stays "5".
        AllData(194, DI) = CStr(Math.Max(2, ConvertInt(AllData(194, DI))))           '20231001:

        ' Both branches store lengths in VesselT's unit. The English branch divides by 0.0254,
        ' rounds to one decimal and multiplies back, while the metric branch rounds to three
        ' decimals directly.
        If MetricUnits Then
            'make sure that the hydraulic diameter is at least 2 mm
            AllData(190, DI) = CStr(Math.Max(0.002, ConvertDbl(AllData(190, DI))))          '20231001:
            'choose reasonable dimensions for the tube arrangement
            AllData(192, DI) = CStr(ConvertDbl(Format(0.52 * VesselT(0, DI), "0.###")))         '20231001:
            ' Worked example with VesselT(0, DI) = 2: slot 192 becomes 1.04, slot 193 becomes 1.5
            ' and slot 189 becomes 0.03.
            AllData(193, DI) = CStr(ConvertDbl(Format(0.75 * VesselT(0, DI), "0.###")))         '20231001:
            ' Slots 195 and 196 sit 5% and 95% of the straight side above BottomDepth; with
            ' BottomDepth 0.3 and StraightSide 2 they become 0.4 and 2.2.
            AllData(195, DI) = CStr(ConvertDbl(Format(BottomDepth(DI) + 0.05 * StraightSide(0, DI), "0.###")))         '20231001:
            AllData(196, DI) = CStr(ConvertDbl(Format(BottomDepth(DI) + 0.95 * StraightSide(0, DI), "0.###")))         '20231001:
            AllData(189, DI) = CStr(ConvertDbl(Format(0.015 * VesselT(0, DI), "0.###")))          '20231001:
        Else    'english units
            'make sure that the hydraulic diameter is at least 2 mm
            AllData(190, DI) = CStr(Math.Max(0.002032, ConvertDbl(AllData(190, DI))))          '20231001:
            ' nDiameter serves as scratch for every English value, not only diameters.
            Dim nDiameter As Double
            'choose reasonable dimensions for the tube arrangement
            nDiameter = ConvertDbl(Format(0.52 * VesselT(0, DI) / 0.0254, "0.#"))
            ' Example with VesselT 2: 0.52 * 2 / 0.0254 = 40.94, formatted to 40.9 and stored as
            ' 40.9 * 0.0254 = 1.03886, slightly different from the metric 1.04.
            AllData(192, DI) = CStr(nDiameter * 0.0254)           '20231001:           '02oct18
            nDiameter = ConvertDbl(Format(0.75 * VesselT(0, DI) / 0.0254, "0.#"))
            AllData(193, DI) = CStr(nDiameter * 0.0254)           '20231001:           '02oct18
            nDiameter = ConvertDbl(Format((BottomDepth(DI) + 0.05 * StraightSide(0, DI)) / 0.0254, "0.#"))           '20240106:
            AllData(195, DI) = CStr(nDiameter * 0.0254)           '20231001:           '02oct18
            nDiameter = ConvertDbl(Format((BottomDepth(DI) + 0.95 * StraightSide(0, DI)) / 0.0254, "0.#"))           '20240106:
            AllData(196, DI) = CStr(nDiameter * 0.0254)           '20231001:           '02oct18
            nDiameter = ConvertDbl(Format(0.015 * VesselT(0, DI) / 0.0254, "0.#"))
            AllData(189, DI) = CStr(nDiameter * 0.0254)          '20231001:           '02oct18
        End If
        'Dimensions need to be fitted in order to find tube surface area!
        'update the vessel surface
        CalculateAndLVupdate(DI)

        '21feb21 applied same logic "CalculateAndLVupdate" also uses
        '04 apr 20: makes tlp.VIEW the center of focus for convenient viewing of the results screen
        If (AppMain.TabControlRight.SelectedTab.Name <> "TabDrawing") Then      'button on VIEW can only be clicked when on drawing tab!
            ' If the right-hand tab is none of drawing, results or compare, SelectTab(0) brings
            ' the first tab forward; SelectedTab is read directly, so a tab must be selected when
            ' this runs.
            If (AppMain.TabControlRight.SelectedTab.Name <> "TabResults") Then
                If (AppMain.TabControlRight.SelectedTab.Name <> "TabCompare") Then
                    AppMain.TabControlRight.SelectTab(0)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Has an empty body, so fScale is ignored and calls have no effect.
    ''' </summary>
    Public Sub SetHeatSystemTlpColumnWidths(ByVal fScale As Double)
        'OBSOLETE
    End Sub

End Module
