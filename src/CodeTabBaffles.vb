''' <summary>
''' Keeps the baffle tab of the main form and the baffle rows of AllData in step for a design index
''' DI. It decides which baffle controls are shown and editable, and it writes default or designed
''' baffle dimensions into AllData. Baffle data sits in four sets of 11 consecutive AllData rows
''' starting at bafflestr. Each set holds, in order, an on/off row, style, count, width, thickness,
''' wall offset, distance to top, distance to bottom, two fixed fields and a last flag, so a raw
''' index such as i * 11 + 294 addresses the width of set i. DesignBaffles is the main writer and
''' branches on none, automatic and manual design; in automatic mode it hands three-level and
''' spherical vessels to their own routines. The BaffleEditable functions decide, per set and style,
''' which fields the manual-design enabler turns on. SetBaffleTlpColumnWidth shows and enables every
''' field, so running it after VisibilityBaffleForm would undo that routine's hiding.
''' </summary>
Module CodeTabBaffles

    ''' <summary>
    ''' Worked offset: the width of set 2 (index 1) is row 291 + 11 + 3 = 305, the same row the raw
    ''' form 1 * 11 + 294 used elsewhere reaches, so both addressing styles must stay consistent
    ''' with this value.
    ''' </summary>
    Const bafflestr As Integer = 291 ' AllData row of the first baffle set; each set takes 11 rows

    'Turn off baffle controls if not designing the vessel
    '       Then turn design or manual visibility back on
    Public Sub VisibilityBaffleForm()

        Dim DrivesOnRoof As Boolean = False

        If BaffleDesignNone(DsgnActive) Then    'No baffles chosen

            ' With no baffles chosen, every baffle group, the panel-close picture, the swap
            ' buttons and the auto-position check box are hidden, and nothing further in this
            ' method runs.
            AppMain.GrbBaffleGeometry.Visible = False
            AppMain.GrbBaffleStyles.Visible = False
            AppMain.PbXcloseBafflePanels.Visible = False
            AppMain.BtnSwapBaffles12.Visible = False
            AppMain.BtnSwapBaffles23.Visible = False
            AppMain.BtnSwapBaffles34.Visible = False
            AppMain.CkAutoPositionBaffles.Visible = False
            Exit Sub
        End If
        '-------------- If Choose Baffles is selected --------------
        AppMain.GrbBaffleGeometry.Visible = True
        '-------------- If Automatic Baffle Design --------------
        Dim AutoDesign As Boolean = BaffleDesignAuto(DsgnActive)
        ' Automatic and manual modes are exclusive here: automatic disables every field through
        ' BaffleVisibilityDisableAll, while manual enables each field only where the matching
        ' BaffleEditable function allows it.
        If AutoDesign Then
            'Turn off all baffle parameters if baffles are being automatically designed
            BaffleVisibilityDisableAll()
        End If
        If Not AutoDesign Then
            '-------------- Turn on Editable cells manual baffles --------------
            BaffleVisiblityEnableforManualDesign()  'Turn on all baffle parameters needed for manual baffles
        End If

        '----------------------------------------------------------------------
        '-------------- Set visibility for baffle style boxes
        '----------------------------------------------------------------------

        'Baffle 1, the baffle at the top of the first level.

        Dim b As Boolean = AppMain.CK031bafflegeo1.Checked
        ' In manual mode, set 1's fields follow the checked state of its check box as read just
        ' above; only automatic mode overrides that value below.
        AppMain.CK031bafflegeo1.Text = "Baffles"

        ' Automatic example: a glass-lined vessel gives b = False, but if it is also three-level
        ' and not conical the next test turns it back to True, so the three-level test wins.
        If AutoDesign Then
            If (GlassLined(DsgnActive) Or ConicalVessel(DsgnActive)) Then 'Auto Design - No baffles
                b = False
            Else
                b = True
            End If
            'Baffles are shown if the vessel has three levels and is not conical
            If ThreeLevelVesselAndNotConical(DsgnActive) Then b = True
        End If
        ' The auto-position check box is shown only when CkAutoPositioningVisible finds a
        ' qualifying set baffle; that function holds the style rule.
        AppMain.CkAutoPositionBaffles.Visible = CkAutoPositioningVisible()

        ' All six numeric boxes of set 1 share one visibility value with its style box, so the set
        ' is shown or hidden as a unit.
        AppMain.CB027bafflestyle1.Visible = b   'Baffle 1, the first baffle at the top of the first level

        AppMain.TB151nrbaffles1.Visible = b
        AppMain.TB161bafflewidth1.Visible = b
        AppMain.TB171bafflethickness1.Visible = b
        AppMain.TB181baffletowall1.Visible = b
        AppMain.TB191bafflebottom1.Visible = b
        AppMain.TB201baffletop1.Visible = b
        ' The two fixed-value boxes of each set are hidden in every mode; the manual-design
        ' routine also keeps them disabled.
        AppMain.TB211fblocdeg1.Visible = False
        AppMain.TB215lblocdeg1.Visible = False

        'Baffle 2, the baffle at the top of the second level if the second level is set.

        b = False   'Second level baffle
        ' Set 2's check box is always cleared and hidden, and b starts False, so in manual mode
        ' set 2's fields stay hidden; only automatic design can show them.
        AppMain.CK032bafflegeo2.Checked = False
        AppMain.CK032bafflegeo2.Visible = False
        If AutoDesign Then
            ' Automatic design shows set 2 for glass-lined vessels and for any three-level vessel,
            ' conical or not.
            If GlassLined(DsgnActive) Or ThreeLevelVessel(DsgnActive) Then
                b = True
            Else
                b = False
            End If
        End If
        ' Set 2's style box and numeric boxes take the same value, so they appear and disappear
        ' together.
        AppMain.CB028bafflestyle2.Visible = b  'There is always a style value

        AppMain.TB152nrbaffles2.Visible = b
        AppMain.TB162bafflewidth2.Visible = b
        AppMain.TB172bafflethickness2.Visible = b
        AppMain.TB182baffletowall2.Visible = b
        AppMain.TB192bafflebottom2.Visible = b
        AppMain.TB202baffletop2.Visible = b
        AppMain.TB212fblocdeg2.Visible = False
        AppMain.TB216lblocdeg2.Visible = False

        'Baffle 3, the baffle at the top of the third level if the third level is set.

        b = False   'Third level baffle
        AppMain.CK033bafflegeo3.Checked = False
        AppMain.CK033bafflegeo3.Visible = False
        If AutoDesign Then
            ' Set 3 follows the set 2 rule except that a three-level vessel must also be
            ' non-conical, and a conical vessel hides it even when glass-lined.
            If GlassLined(DsgnActive) Or ThreeLevelVesselAndNotConical(DsgnActive) Then
                b = True
            Else
                b = False
            End If
            'Don't show third baffle style Or numbers if it's conical
            If ConicalVessel(DsgnActive) Then b = False
        End If
        AppMain.CB029bafflestyle3.Visible = b

        AppMain.TB153nrbaffles3.Visible = b
        AppMain.TB163bafflewidth3.Visible = b
        AppMain.TB173bafflethickness3.Visible = b
        AppMain.TB183baffletowall3.Visible = b
        AppMain.TB193bafflebottom3.Visible = b
        AppMain.TB203baffletop3.Visible = b
        AppMain.TB213fblocdeg3.Visible = False
        AppMain.TB217lblocdeg3.Visible = False

        'Baffle 4, shows at the bottom of the bottom level
        b = False   '4th baffle not showing
        ' Set 4 is hidden in every mode here: b starts False and the automatic branch only sets it
        ' False again.
        AppMain.CK034bafflegeo4.Checked = False
        AppMain.CK034bafflegeo4.Visible = False
        If AutoDesign Then
            b = False   'Turn off 4th baffle style and numbers if auto
        End If
        AppMain.CB030bafflestyle4.Visible = b

        AppMain.TB154nrbaffles4.Visible = b
        AppMain.TB164bafflewidth4.Visible = b
        AppMain.TB174bafflethickness4.Visible = b
        AppMain.TB184baffletowall4.Visible = b
        AppMain.TB194bafflebottom4.Visible = b
        AppMain.TB204baffletop4.Visible = b
        AppMain.TB214fblocdeg4.Visible = False
        AppMain.TB218lblocdeg4.Visible = False

        ' This runs after the manual-design step above, so the height labels that step showed for
        ' set baffles end up hidden here.
        SetBaffleHeightVisibility()
        ' Each swap button is shown when either of the two adjacent sets it exchanges is on, and
        ' BringToFront keeps it above neighbouring controls; multilevel vessels and automatic
        ' design go to the Else branch and hide all three.
        If DrivesOnRoof And BaffleDesignManual(DsgnActive) And VesselStyleAD(DsgnActive) <> "Cylindrical - Multilevel" Then

            If BaffleSet(0, DsgnActive) Or BaffleSet(1, DsgnActive) Then
                AppMain.BtnSwapBaffles12.Visible = True
                AppMain.BtnSwapBaffles12.BringToFront()
            Else
                AppMain.BtnSwapBaffles12.Visible = False
            End If
            If BaffleSet(1, DsgnActive) Or BaffleSet(2, DsgnActive) Then
                AppMain.BtnSwapBaffles23.Visible = True
                AppMain.BtnSwapBaffles23.BringToFront()
            Else
                AppMain.BtnSwapBaffles23.Visible = False
            End If
            If BaffleSet(2, DsgnActive) Or BaffleSet(3, DsgnActive) Then
                AppMain.BtnSwapBaffles34.Visible = True
                AppMain.BtnSwapBaffles34.BringToFront()
            Else
                AppMain.BtnSwapBaffles34.Visible = False
            End If
        Else
            ' In the Else case all three swap buttons are hidden, whatever the set states are.
            AppMain.BtnSwapBaffles12.Visible = False
            AppMain.BtnSwapBaffles23.Visible = False
            AppMain.BtnSwapBaffles34.Visible = False

        End If
        'Resume drawing the Baffle Geometry box.
        AppMain.GrbBaffleGeometry.ResumeLayout()
        ' Resuming layout on the geometry box, its table and the tab page lets the visibility
        ' changes made above be laid out.
        AppMain.TlpBaffleGeometry.ResumeLayout()

        'Resume drawing the tab page.
        AppMain.TabBaffles2.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Returns True when manual design applies and at least one set baffle has a style that is
    ''' neither flat nor None, or contains FLATTENED. Example: Concave gives True and Standard Flat
    ''' gives False. Flattened Pipe fails the first test because its upper-case name contains FLAT,
    ''' but the second test accepts it.
    ''' </summary>
    Public Function CkAutoPositioningVisible() As Boolean
        Dim DrivesOnRoof As Boolean = False
        Dim Result As Boolean = False
        If DrivesOnRoof And BaffleDesignManual(DsgnActive) Then
            For i As Integer = 0 To 3
                If BaffleSet(i, DsgnActive) Then
                    ' Both conditions are always evaluated, since And does not short-circuit; sets
                    ' that are off are skipped by the enclosing test.
                    If Not BaffleStyle(i, DsgnActive).ToUpper.Contains("FLAT") And BaffleStyle(i, DsgnActive) <> "None" Then
                        Result = True
                    End If
                    If BaffleStyle(i, DsgnActive).ToUpper.Contains("FLATTENED") Then
                        Result = True
                    End If
                End If
            Next
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Hides the four per-set height labels and the shared height label in every case;
    ''' SetBaffleTlpColumnWidth and the manual-design routine are the places that can show them.
    ''' </summary>
    Public Sub SetBaffleHeightVisibility()

        AppMain.LbBaffleHt1.Visible = False
        AppMain.LbBaffleHt2.Visible = False
        AppMain.LbBaffleHt3.Visible = False
        AppMain.LbBaffleHt4.Visible = False
        AppMain.LbBaffleHeight.Visible = False
    End Sub

    ''' <summary>
    ''' Enables fields for manual design. Each set's style box is enabled when that set is on, and
    ''' each numeric box is enabled or disabled by the matching BaffleEditable function for that set
    ''' index, so the editing rules live in those functions, not here.
    ''' </summary>
    Public Sub BaffleVisiblityEnableforManualDesign()

        '-------------- Turn off None selection --------------
        Dim bProhibitNoBafflesIfPassedBaffles As Boolean = True
        ' With the flag fixed at True, the no-baffles radio button is hidden.
        AppMain.RbBfNone.Visible = Not bProhibitNoBafflesIfPassedBaffles
        'Enable baffle 1 style only if set
        Dim B As Integer = 0
        ' B is the zero-based set index passed to the BaffleEditable functions; it is advanced to
        ' 1, 2 and 3 for the later blocks, and each block must use the control names of the same
        ' set.
        AppMain.CK031bafflegeo1.Enabled = True
        ' A set that is on gets an enabled style box and a visible height label; a set that is off
        ' gets neither.
        If BaffleSet(0, DsgnActive) Then
            ObjectEnable(AppMain.CB027bafflestyle1, False, False)
            AppMain.LbBaffleHt1.Visible = True
        Else
            ObjectDisable(AppMain.CB027bafflestyle1, False, False)
            AppMain.LbBaffleHt1.Visible = False
        End If

        ' ObjectEnableOrDisable takes the Boolean from the BaffleEditable function first, so one
        ' call covers both outcomes for each box.
        ObjectEnableOrDisable(BaffleEditableNumber(B, DsgnActive), AppMain.TB151nrbaffles1, False, False)
        ObjectEnableOrDisable(BaffleEditableWidth(B, DsgnActive), AppMain.TB161bafflewidth1, False, False)
        ObjectEnableOrDisable(BaffleEditableDistanceToWall(B, DsgnActive), AppMain.TB181baffletowall1, False, False)
        ObjectEnableOrDisable(BaffleEditableDistanceToBottomStraightSide(B, DsgnActive), AppMain.TB191bafflebottom1, False, False)
        ObjectEnableOrDisable(BaffleEditableDistanceToTopStraightSide(B, DsgnActive), AppMain.TB201baffletop1, False, False)

        'Thickness can be changed if the baffle is editable.
        If BaffleEditableThickness(B, DsgnActive) Then ObjectEnable(AppMain.TB171bafflethickness1, False, False) Else ObjectDisable(AppMain.TB171bafflethickness1, False, True)
        'Degree settings are never editable
        ObjectDisable(AppMain.TB211fblocdeg1, False, False)
        ' The second fixed-value box of set 1 is disabled like the first, in every manual case.
        ObjectDisable(AppMain.TB215lblocdeg1, False, False)

        B = 1
        AppMain.CK032bafflegeo2.Enabled = True
        If BaffleSet(1, DsgnActive) Then
            ObjectEnable(AppMain.CB028bafflestyle2, False, False)
            AppMain.LbBaffleHt2.Visible = True
        Else
            ObjectDisable(AppMain.CB028bafflestyle2, False, False)
            AppMain.LbBaffleHt2.Visible = False
        End If

        ObjectEnableOrDisable(BaffleEditableNumber(B, DsgnActive), AppMain.TB152nrbaffles2, False, False)
        ObjectEnableOrDisable(BaffleEditableWidth(B, DsgnActive), AppMain.TB162bafflewidth2, False, False)
        ' Sets 2 to 4 route thickness through ObjectEnableOrDisable, while set 1 uses separate
        ' ObjectEnable and ObjectDisable calls, and its disable call passes True as the last
        ' argument.
        ObjectEnableOrDisable(BaffleEditableThickness(B, DsgnActive), AppMain.TB172bafflethickness2, False, False)
        ObjectEnableOrDisable(BaffleEditableDistanceToWall(B, DsgnActive), AppMain.TB182baffletowall2, False, False)
        ObjectEnableOrDisable(BaffleEditableDistanceToBottomStraightSide(B, DsgnActive), AppMain.TB192bafflebottom2, False, False)
        ObjectEnableOrDisable(BaffleEditableDistanceToTopStraightSide(B, DsgnActive), AppMain.TB202baffletop2, False, False)

        ObjectDisable(AppMain.TB212fblocdeg2, False, False)
        ObjectDisable(AppMain.TB216lblocdeg2, False, False)

        B = 2
        AppMain.CK033bafflegeo3.Enabled = True
        ' Set 3 repeats the set 1 and 2 pattern with index 2.
        If BaffleSet(2, DsgnActive) Then
            ObjectEnable(AppMain.CB029bafflestyle3, False, False)
            AppMain.LbBaffleHt3.Visible = True
        Else
            ObjectDisable(AppMain.CB029bafflestyle3, False, False)
            AppMain.LbBaffleHt3.Visible = False
        End If

        ObjectEnableOrDisable(BaffleEditableNumber(B, DsgnActive), AppMain.TB153nrbaffles3, False, False)
        ObjectEnableOrDisable(BaffleEditableWidth(B, DsgnActive), AppMain.TB163bafflewidth3, False, False)
        ObjectEnableOrDisable(BaffleEditableThickness(B, DsgnActive), AppMain.TB173bafflethickness3, False, False)
        ObjectEnableOrDisable(BaffleEditableDistanceToWall(B, DsgnActive), AppMain.TB183baffletowall3, False, False)
        ObjectEnableOrDisable(BaffleEditableDistanceToBottomStraightSide(B, DsgnActive), AppMain.TB193bafflebottom3, False, False)
        ObjectEnableOrDisable(BaffleEditableDistanceToTopStraightSide(B, DsgnActive), AppMain.TB203baffletop3, False, False)

        ObjectDisable(AppMain.TB213fblocdeg3, False, False)
        ObjectDisable(AppMain.TB217lblocdeg3, False, False)

        B = 3
        AppMain.CK034bafflegeo4.Enabled = True
        ' Set 4 repeats the pattern with index 3, although VisibilityBaffleForm keeps its boxes
        ' hidden.
        If BaffleSet(3, DsgnActive) Then
            ObjectEnable(AppMain.CB030bafflestyle4, False, False)
            AppMain.LbBaffleHt4.Visible = True
        Else
            ObjectDisable(AppMain.CB030bafflestyle4, False, False)
            AppMain.LbBaffleHt4.Visible = False
        End If
        ObjectEnableOrDisable(BaffleEditableNumber(B, DsgnActive), AppMain.TB154nrbaffles4, False, False)
        ObjectEnableOrDisable(BaffleEditableWidth(B, DsgnActive), AppMain.TB164bafflewidth4, False, False)
        ObjectEnableOrDisable(BaffleEditableThickness(B, DsgnActive), AppMain.TB174bafflethickness4, False, False)
        ObjectEnableOrDisable(BaffleEditableDistanceToWall(B, DsgnActive), AppMain.TB184baffletowall4, False, False)
        ObjectEnableOrDisable(BaffleEditableDistanceToBottomStraightSide(B, DsgnActive), AppMain.TB194bafflebottom4, False, False)
        ObjectEnableOrDisable(BaffleEditableDistanceToTopStraightSide(B, DsgnActive), AppMain.TB204baffletop4, False, False)

        ObjectDisable(AppMain.TB214fblocdeg4, False, False)
        ObjectDisable(AppMain.TB218lblocdeg4, False, False)

    End Sub

    ''' <summary>
    ''' Enables every check box, style box and numeric box of all four sets, including the
    ''' fixed-value boxes, without consulting the BaffleEditable rules or whether a set is on.
    ''' </summary>
    Public Sub BaffleVisiblityEnableAll()

        AppMain.CK031bafflegeo1.Enabled = True
        AppMain.CK032bafflegeo2.Enabled = True
        AppMain.CK033bafflegeo3.Enabled = True
        AppMain.CK034bafflegeo4.Enabled = True
        ObjectEnable(AppMain.CB027bafflestyle1, False, False)
        ObjectEnable(AppMain.TB151nrbaffles1, False, False)
        ObjectEnable(AppMain.TB161bafflewidth1, False, False)
        ObjectEnable(AppMain.TB171bafflethickness1, False, False)
        ObjectEnable(AppMain.TB181baffletowall1, False, False)
        ObjectEnable(AppMain.TB191bafflebottom1, False, False)
        ObjectEnable(AppMain.TB201baffletop1, False, False)
        ObjectEnable(AppMain.TB211fblocdeg1, False, False)
        ObjectEnable(AppMain.TB215lblocdeg1, False, False)

        ObjectEnable(AppMain.CB028bafflestyle2, False, False)
        ObjectEnable(AppMain.TB152nrbaffles2, False, False)
        ObjectEnable(AppMain.TB162bafflewidth2, False, False)
        ObjectEnable(AppMain.TB172bafflethickness2, False, False)
        ObjectEnable(AppMain.TB182baffletowall2, False, False)
        ObjectEnable(AppMain.TB192bafflebottom2, False, False)
        ObjectEnable(AppMain.TB202baffletop2, False, False)
        ObjectEnable(AppMain.TB212fblocdeg2, False, False)
        ObjectEnable(AppMain.TB216lblocdeg2, False, False)

        ObjectEnable(AppMain.CB029bafflestyle3, False, False)
        ObjectEnable(AppMain.TB153nrbaffles3, False, False)
        ObjectEnable(AppMain.TB163bafflewidth3, False, False)
        ObjectEnable(AppMain.TB173bafflethickness3, False, False)
        ObjectEnable(AppMain.TB183baffletowall3, False, False)
        ObjectEnable(AppMain.TB193bafflebottom3, False, False)
        ObjectEnable(AppMain.TB203baffletop3, False, False)
        ObjectEnable(AppMain.TB213fblocdeg3, False, False)
        ObjectEnable(AppMain.TB217lblocdeg3, False, False)

        ObjectEnable(AppMain.CB030bafflestyle4, False, False)
        ObjectEnable(AppMain.TB154nrbaffles4, False, False)
        ObjectEnable(AppMain.TB164bafflewidth4, False, False)
        ObjectEnable(AppMain.TB174bafflethickness4, False, False)
        ObjectEnable(AppMain.TB184baffletowall4, False, False)
        ObjectEnable(AppMain.TB194bafflebottom4, False, False)
        ObjectEnable(AppMain.TB204baffletop4, False, False)
        ObjectEnable(AppMain.TB214fblocdeg4, False, False)
        ObjectEnable(AppMain.TB218lblocdeg4, False, False)

    End Sub

    ''' <summary>
    ''' Disables the same controls that BaffleVisiblityEnableAll enables; VisibilityBaffleForm calls
    ''' it in automatic design so no field can be edited.
    ''' </summary>
    Public Sub BaffleVisibilityDisableAll()

        AppMain.CK031bafflegeo1.Enabled = False
        AppMain.CK032bafflegeo2.Enabled = False
        AppMain.CK033bafflegeo3.Enabled = False
        AppMain.CK034bafflegeo4.Enabled = False
        ObjectDisable(AppMain.CB027bafflestyle1, False, False)
        ObjectDisable(AppMain.TB151nrbaffles1, False, False)
        ObjectDisable(AppMain.TB161bafflewidth1, False, False)
        ObjectDisable(AppMain.TB171bafflethickness1, False, False)
        ObjectDisable(AppMain.TB181baffletowall1, False, False)
        ObjectDisable(AppMain.TB191bafflebottom1, False, False)
        ObjectDisable(AppMain.TB201baffletop1, False, False)
        ObjectDisable(AppMain.TB211fblocdeg1, False, False)
        ObjectDisable(AppMain.TB215lblocdeg1, False, False)

        ObjectDisable(AppMain.CB028bafflestyle2, False, False)
        ObjectDisable(AppMain.TB152nrbaffles2, False, False)
        ObjectDisable(AppMain.TB162bafflewidth2, False, False)
        ObjectDisable(AppMain.TB172bafflethickness2, False, False)
        ObjectDisable(AppMain.TB182baffletowall2, False, False)
        ObjectDisable(AppMain.TB192bafflebottom2, False, False)
        ObjectDisable(AppMain.TB202baffletop2, False, False)
        ObjectDisable(AppMain.TB212fblocdeg2, False, False)
        ObjectDisable(AppMain.TB216lblocdeg2, False, False)

        ObjectDisable(AppMain.CB029bafflestyle3, False, False)
        ObjectDisable(AppMain.TB153nrbaffles3, False, False)
        ObjectDisable(AppMain.TB163bafflewidth3, False, False)
        ObjectDisable(AppMain.TB173bafflethickness3, False, False)
        ObjectDisable(AppMain.TB183baffletowall3, False, False)
        ObjectDisable(AppMain.TB193bafflebottom3, False, False)
        ObjectDisable(AppMain.TB203baffletop3, False, False)
        ObjectDisable(AppMain.TB213fblocdeg3, False, False)
        ObjectDisable(AppMain.TB217lblocdeg3, False, False)

        ObjectDisable(AppMain.CB030bafflestyle4, False, False)
        ObjectDisable(AppMain.TB154nrbaffles4, False, False)
        ObjectDisable(AppMain.TB164bafflewidth4, False, False)
        ObjectDisable(AppMain.TB174bafflethickness4, False, False)
        ObjectDisable(AppMain.TB184baffletowall4, False, False)
        ObjectDisable(AppMain.TB194bafflebottom4, False, False)
        ObjectDisable(AppMain.TB204baffletop4, False, False)
        ObjectDisable(AppMain.TB214fblocdeg4, False, False)
        ObjectDisable(AppMain.TB218lblocdeg4, False, False)

    End Sub

    ''' <summary>
    ''' Writes set 1 as four Flat - Extended baffles and switches sets 2 to 4 off with style None.
    ''' Dimensions scale with VesselT(0, DI): for 120 it gives width 10, thickness 0.3 (never below
    ''' 0.001), wall offset about 1.667, and blank top and bottom distances.
    ''' </summary>
    Public Sub DesignBafflesSphericalVessel(ByVal DI As Integer)

        'Spherical vessels get one set of extended flat baffles, the other sets are turned off

        AllData(bafflestr, DI) = True
        AllData(bafflestr + 11, DI) = "FALSE"
        AllData(bafflestr + 11 * 2, DI) = "FALSE"
        AllData(bafflestr + 11 * 3, DI) = "FALSE" 'Disallows the automatic baffle insertion of four (4) baffles.
        AllData(bafflestr + 1, DI) = "Flat - Extended"
        AllData(bafflestr + 1 + 11, DI) = "None"
        AllData(bafflestr + 1 + 11 * 2, DI) = "None"
        AllData(bafflestr + 1 + 11 * 3, DI) = "None"
        AllData(bafflestr + 6, DI) = ""     'Don't return a value for distance of the baffle from the top.
        AllData(bafflestr + 7, DI) = ""     'Don't return a value for distance of the baffle from the bottom.
        ' The count is fixed at four, independent of any earlier value.
        AllData(bafflestr + 2, DI) = 4
        AllData(bafflestr + 3, DI) = VesselT(0, DI) / 12
        ' Math.Max keeps thickness at 0.001 or more: a diameter below 0.4 would otherwise give a
        ' smaller value.
        AllData(bafflestr + 4, DI) = Math.Max(VesselT(0, DI) / 400, 0.001)
        AllData(bafflestr + 5, DI) = VesselT(0, DI) / 72
        ' The two fixed fields and the last flag get the same values that every designed set gets
        ' in this module.
        AllData(bafflestr + 8, DI) = "0.0"
        AllData(bafflestr + 9, DI) = "270.0"
        AllData(bafflestr + 10, DI) = "TRUE"

    End Sub

    Public Sub DesignBaffles(ByVal DI As Integer)
        ' Calls the full routine with UpdateForms False, so FillFormsFromAllData is never reached
        ' through this overload.
        DesignBaffles(DI, False)
    End Sub

    'Given a vessel with baffles and geometry, design the baffles
    '   Three level and spherical vessels are handled by their own routines.
    '   Manually designed baffles get default dimensions for their style.
    '   Automatically designed baffles depend on vessel style, drives and impellers;
    '   glass-lined vessels get glass-lined baffle styles.
    Public Sub DesignBaffles(ByVal DI As Integer, ByVal UpdateForms As Boolean)

        CalcAll.AllImpellersAreGlassLined(DI)
        'No baffles chosen
        If BaffleDesignNone(DI) Then
            ' The None case writes only the four on/off rows and leaves styles and dimensions in
            ' place.
            AllData(bafflestr, DI) = False
            AllData(bafflestr + 11, DI) = False
            AllData(bafflestr + 11 * 2, DI) = False
            AllData(bafflestr + 11 * 3, DI) = False 'Disallows the automatic baffle insertion of four (4) baffles.
            Exit Sub
        End If

        ' Three-level vessels in automatic mode get factors 1/12 for width, 1/6 for wall offset,
        ' 1/40 for top and bottom distance and 1/30 for thickness, in the parameter order of
        ' DesignBafflesThreeLevelVessel.
        If BaffleDesignAuto(DI) And ThreeLevelVessel(DI) Then
            'Dimension the baffles level by level
            DesignBafflesThreeLevelVessel(DI, 1 / 12, 1 / 6, 1 / 40, 1 / 30)
            Exit Sub
        End If

        ' Spherical vessels are tested after three-level ones, so a vessel matching both takes the
        ' three-level path.
        If BaffleDesignAuto(DI) And SphericalVessel(DI) Then
            DesignBafflesSphericalVessel(DI)
            Exit Sub
        End If
        'Baffle cases both auto and manually designed
        '   In manual mode, dimension the baffles only if a set baffle has one of the automatically dimensioned flat styles.
        Dim i As Integer
        Dim bDimensionBaffles As Boolean
        ' Manual mode dimensions only when at least one set baffle uses a fixed-ratio flat style
        ' (T/10, T/12, T/24, T/40, T/48, Drawdown or Vortex). Once that holds, every set baffle is
        ' processed below, including Standard Flat through the Case Else branch.
        If BaffleDesignAuto(DI) = False Then
            'Are the existing baffles dimensioned in the passed vessel?
            bDimensionBaffles = False
            For i = 0 To 3
                If BaffleSet(i, DI) Then
                    Select Case BaffleStyle(i, DI)
                        Case "Flat - T/10", "Flat - T/12", "Flat - T/40", "Flat - T/48",
                             "Flat - Drawdown", "Flat - Vortex", "Flat - T/24"
                            bDimensionBaffles = True
                    End Select
                End If
            Next
        Else
            ' Automatic design always proceeds to the dimensioning branch.
            bDimensionBaffles = True
        End If
        ' This pass runs in both modes before dimensioning. A set Flat - Extended baffle loses its
        ' top distance, and its bottom becomes 0.0 if the top head may be filled or the first
        ' straight side is under 0.2 of the effective diameter, for example 15 against 100. In
        ' manual mode with dimensioning on, the Extended check after the style switch blanks the
        ' bottom again.
        For i = 0 To 3
            If BaffleSet(i, DI) Then
                If BaffleStyle(i, DI) = "Flat - Extended" Then
                    AllData(i * 11 + 297, DI) = ""  'Set distance to top
                    If AllowFillingOfTopHeadAD(DI) Or StraightSide(0, DI) < 0.2 * VesselEffectiveDiameter(DI) Then
                        AllData(i * 11 + 298, DI) = "0.0"  'Set distance to bottom
                    End If
                End If
            End If
        Next
        If bDimensionBaffles Then
            ' Manual branch: each set baffle gets its style's default dimensions, overwriting any
            ' user values in those rows. Offsets from i * 11 + 293 are count, width, thickness,
            ' wall offset, top, bottom, the two fixed fields and the last flag.
            If BaffleDesignAuto(DI) = False Then 'By location, manual setting

                For i = 0 To 3
                    If BaffleSet(i, DI) Then
                        'Put in the default dimensions for the style of each set baffle.

                        Dim Extended As Double = 0.0

                        Select Case BaffleStyle(i, DI)
                            Case "Flat - T/10"
                                ' A count of zero or less becomes 4 and the count is then kept at
                                ' 1 or more, so a user count of 6 stays 6. With VesselT(0) = 120
                                ' the rows below give width 12, thickness 0.3, wall offset 0, and
                                ' top and bottom 5.
                                If ConvertInt(AllData(i * 11 + 293, DI)) <= 0 Then AllData(i * 11 + 293, DI) = 4
                                AllData(i * 11 + 293, DI) = Math.Max(1, ConvertInt(AllData(i * 11 + 293, DI)))
                                AllData(i * 11 + 294, DI) = VesselT(0, DI) / 10
                                AllData(i * 11 + 295, DI) = Math.Max(VesselT(0, DI) / 400, 0.001)
                                AllData(i * 11 + 296, DI) = Extended
                                AllData(i * 11 + 297, DI) = VesselT(0, DI) / 24
                                AllData(i * 11 + 298, DI) = VesselT(0, DI) / 24
                                ' Top-head filling replaces only the bottom distance with 0.0.
                                If AllowFillingOfTopHeadAD(DI) Then AllData(i * 11 + 298, DI) = "0.0"
                                AllData(i * 11 + 299, DI) = "0.0"
                                AllData(i * 11 + 300, DI) = "270.0"
                                AllData(i * 11 + 301, DI) = "TRUE"
                                ' Short straight sides in cylindrical or rectangular vessels set
                                ' both distances to 0.0; this test comes after the top-head rule,
                                ' so it wins when both apply.
                                If (CylindricalVessel(DI) Or RectangularVessel(DI)) And StraightSide(0, DI) < 0.2 * VesselEffectiveDiameter(DI) Then
                                    AllData(i * 11 + 297, DI) = "0.0"
                                    AllData(i * 11 + 298, DI) = "0.0"
                                End If
                            Case "Flat - T/12"
                                If ConvertInt(AllData(i * 11 + 293, DI)) <= 0 Then AllData(i * 11 + 293, DI) = 4
                                AllData(i * 11 + 293, DI) = Math.Max(1, ConvertInt(AllData(i * 11 + 293, DI)))
                                ' T/12 with VesselT(0) = 120: width 10, thickness 0.3, wall offset
                                ' 120/72 = 1.667, top and bottom 5.
                                AllData(i * 11 + 294, DI) = VesselT(0, DI) / 12
                                AllData(i * 11 + 295, DI) = Math.Max(VesselT(0, DI) / 400, 0.001)
                                AllData(i * 11 + 296, DI) = Extended + VesselT(0, DI) / 72
                                AllData(i * 11 + 297, DI) = VesselT(0, DI) / 24
                                AllData(i * 11 + 298, DI) = VesselT(0, DI) / 24
                                If AllowFillingOfTopHeadAD(DI) Then AllData(i * 11 + 298, DI) = "0.0"
                                AllData(i * 11 + 299, DI) = "0.0"
                                AllData(i * 11 + 300, DI) = "270.0"
                                AllData(i * 11 + 301, DI) = "TRUE"
                                If (CylindricalVessel(DI) Or RectangularVessel(DI)) And StraightSide(0, DI) < 0.2 * VesselEffectiveDiameter(DI) Then
                                    AllData(i * 11 + 297, DI) = "0.0"
                                    AllData(i * 11 + 298, DI) = "0.0"
                                End If
                            Case "Flat - T/24"
                                If ConvertInt(AllData(i * 11 + 293, DI)) <= 0 Then AllData(i * 11 + 293, DI) = 4
                                AllData(i * 11 + 293, DI) = Math.Max(1, ConvertInt(AllData(i * 11 + 293, DI)))
                                ' T/24 uses T/48 for the top but T/24 for the bottom: VesselT(0) =
                                ' 120 gives width 5, top 2.5 and bottom 5.
                                AllData(i * 11 + 294, DI) = VesselT(0, DI) / 24
                                AllData(i * 11 + 295, DI) = Math.Max(VesselT(0, DI) / 400, 0.001)
                                AllData(i * 11 + 296, DI) = Extended + VesselT(0, DI) / 72
                                AllData(i * 11 + 297, DI) = VesselT(0, DI) / 48
                                AllData(i * 11 + 298, DI) = VesselT(0, DI) / 24
                                If AllowFillingOfTopHeadAD(DI) Then AllData(i * 11 + 298, DI) = "0.0"
                                AllData(i * 11 + 299, DI) = "0.0"
                                AllData(i * 11 + 300, DI) = "270.0"
                                AllData(i * 11 + 301, DI) = "TRUE"
                                If (CylindricalVessel(DI) Or RectangularVessel(DI)) And StraightSide(0, DI) < 0.2 * VesselEffectiveDiameter(DI) Then
                                    AllData(i * 11 + 297, DI) = "0.0"
                                    AllData(i * 11 + 298, DI) = "0.0"
                                End If
                            Case "Flat - T/40"
                                ' Only this case rewrites the style row, changing the set to
                                ' Standard Flat. On the next DesignBaffles call the set therefore
                                ' falls to Case Else and keeps the dimensions written here.
                                AllData(i * 11 + 292, DI) = "Standard Flat"
                                If ConvertInt(AllData(i * 11 + 293, DI)) <= 0 Then AllData(i * 11 + 293, DI) = 4
                                AllData(i * 11 + 293, DI) = Math.Max(1, ConvertInt(AllData(i * 11 + 293, DI)))
                                ' T/40 with VesselT(0) = 120: width 3, wall offset 0, top 1.667,
                                ' bottom 5.
                                AllData(i * 11 + 294, DI) = VesselT(0, DI) / 40
                                AllData(i * 11 + 295, DI) = Math.Max(VesselT(0, DI) / 400, 0.001)
                                AllData(i * 11 + 296, DI) = Extended
                                AllData(i * 11 + 297, DI) = VesselT(0, DI) / 72
                                AllData(i * 11 + 298, DI) = VesselT(0, DI) / 24
                                If AllowFillingOfTopHeadAD(DI) Then AllData(i * 11 + 298, DI) = "0.0"
                                AllData(i * 11 + 299, DI) = "0.0"
                                AllData(i * 11 + 300, DI) = "270.0"
                                AllData(i * 11 + 301, DI) = "TRUE"
                                If (CylindricalVessel(DI) Or RectangularVessel(DI)) And StraightSide(0, DI) < 0.2 * VesselEffectiveDiameter(DI) Then
                                    AllData(i * 11 + 297, DI) = "0.0"
                                    AllData(i * 11 + 298, DI) = "0.0"
                                End If
                            Case "Flat - T/48"
                                If ConvertInt(AllData(i * 11 + 293, DI)) <= 0 Then AllData(i * 11 + 293, DI) = 4
                                AllData(i * 11 + 293, DI) = Math.Max(1, ConvertInt(AllData(i * 11 + 293, DI)))
                                ' T/48 with VesselT(0) = 120: width 2.5, wall offset 1.667, top
                                ' 1.667, bottom 5.
                                AllData(i * 11 + 294, DI) = VesselT(0, DI) / 48
                                AllData(i * 11 + 295, DI) = Math.Max(VesselT(0, DI) / 400, 0.001)
                                AllData(i * 11 + 296, DI) = Extended + VesselT(0, DI) / 72
                                AllData(i * 11 + 297, DI) = VesselT(0, DI) / 72
                                AllData(i * 11 + 298, DI) = VesselT(0, DI) / 24
                                If AllowFillingOfTopHeadAD(DI) Then AllData(i * 11 + 298, DI) = "0.0"
                                AllData(i * 11 + 299, DI) = "0.0"
                                AllData(i * 11 + 300, DI) = "270.0"
                                AllData(i * 11 + 301, DI) = "TRUE"
                                If (CylindricalVessel(DI) Or RectangularVessel(DI)) And StraightSide(0, DI) < 0.2 * VesselEffectiveDiameter(DI) Then
                                    AllData(i * 11 + 297, DI) = "0.0"
                                    AllData(i * 11 + 298, DI) = "0.0"
                                End If

                            Case "Flat - Drawdown"
                                ' Drawdown fixes the count at 1, the width at T/5 and the bottom
                                ' at "0". The top is the operating level minus the bottom depth
                                ' minus 0.3 T, floored at 0: level 100, depth 20 and T 120 give
                                ' 100 - 20 - 36 = 44, and a lower level gives 0.
                                AllData(i * 11 + 293, DI) = 1
                                AllData(i * 11 + 294, DI) = VesselT(0, DI) / 5
                                AllData(i * 11 + 295, DI) = Math.Max(VesselT(0, DI) / 400, 0.001)
                                AllData(i * 11 + 298, DI) = "0"
                                If ConicalVessel(DI) Then
                                    ' For conical vessels the wall offset uses the larger of
                                    ' VesselT(0) and VesselT(1), while the top formula is the same
                                    ' in both branches and always uses VesselT(0).
                                    If VesselT(0, DI) > VesselT(1, DI) Then
                                        AllData(i * 11 + 297, DI) = Math.Max(0.0, LevelOperating(DI, True) - BottomDepth(DI) - 0.3 * VesselT(0, DI))
                                        AllData(i * 11 + 296, DI) = Extended + VesselT(0, DI) / 72
                                    Else
                                        AllData(i * 11 + 297, DI) = Math.Max(0.0, LevelOperating(DI, True) - BottomDepth(DI) - 0.3 * VesselT(0, DI))
                                        AllData(i * 11 + 296, DI) = Extended + VesselT(1, DI) / 72
                                    End If
                                Else
                                    AllData(i * 11 + 296, DI) = Extended + VesselT(0, DI) / 72
                                    AllData(i * 11 + 297, DI) = Math.Max(0.0, LevelOperating(DI, True) - BottomDepth(DI) - 0.3 * VesselT(0, DI))
                                End If
                                AllData(i * 11 + 299, DI) = "0.0"
                                AllData(i * 11 + 300, DI) = "270.0"
                                AllData(i * 11 + 301, DI) = "TRUE"

                                'In three level vessels, correct the automatic positioning in cylindrical vessels
                                If ThreeLevelVessel(DI) And ConicalVessel(DI) = False Then
                                    ' For non-conical three-level vessels, the count, width,
                                    ' thickness, wall offset, top and bottom rows computed above
                                    ' are blanked again.
                                    AllData(i * 11 + 293, DI) = ""
                                    AllData(i * 11 + 294, DI) = ""
                                    AllData(i * 11 + 295, DI) = ""
                                    AllData(i * 11 + 296, DI) = ""
                                    AllData(i * 11 + 297, DI) = ""
                                    AllData(i * 11 + 298, DI) = ""
                                End If

                                ' This runs after the three-level blanking, so a short straight
                                ' side still leaves 0.0 in the bottom row.
                                If (CylindricalVessel(DI) Or RectangularVessel(DI)) And StraightSide(0, DI) < 0.2 * VesselEffectiveDiameter(DI) Then
                                    AllData(i * 11 + 298, DI) = "0.0"
                                End If

                            Case "Flat - Vortex"
                                If ConvertInt(AllData(i * 11 + 293, DI)) <= 0 Then AllData(i * 11 + 293, DI) = 4
                                ' Vortex needs at least two baffles: a count of zero or less
                                ' becomes 4, and a count of 1 becomes 2.
                                AllData(i * 11 + 293, DI) = Math.Max(2, ConvertInt(AllData(i * 11 + 293, DI)))
                                AllData(i * 11 + 294, DI) = VesselT(0, DI) / 12
                                AllData(i * 11 + 295, DI) = Math.Max(VesselT(0, DI) / 400, 0.001)
                                AllData(i * 11 + 296, DI) = Extended + VesselT(0, DI) / 72
                                AllData(i * 11 + 297, DI) = VesselT(0, DI) / 72
                                If ConicalVessel(DI) = False Then
                                    ' The bottom distance is bottom depth plus first straight side
                                    ' minus level, plus half the smaller of T and the liquid depth
                                    ' above the bottom. Depth 20, side 100, level 90 and T 60 give
                                    ' 20 + 100 - 90 + 30 = 60. Conical vessels use the second
                                    ' straight side and VesselT(1) instead.
                                    AllData(i * 11 + 298, DI) = Math.Max(0.0, BottomDepth(DI) + StraightSide(0, DI) - LevelOperating(DI, True) + 0.5 * Math.Min(VesselT(0, DI), LevelOperating(DI, True) - BottomDepth(DI)))
                                Else
                                    AllData(i * 11 + 298, DI) = Math.Max(0.0, BottomDepth(DI) + StraightSide(1, DI) - LevelOperating(DI, True) + 0.5 * Math.Min(VesselT(1, DI), LevelOperating(DI, True) - BottomDepth(DI)))
                                End If
                                ' Top-head filling overrides the computed bottom distance with
                                ' 0.0.
                                If AllowFillingOfTopHeadAD(DI) Then AllData(i * 11 + 298, DI) = "0.0"
                                AllData(i * 11 + 299, DI) = "0.0"
                                AllData(i * 11 + 300, DI) = "270.0"
                                AllData(i * 11 + 301, DI) = "TRUE"

                                'In three level vessels, correct the automatic positioning in cylindrical vessels
                                If ThreeLevelVessel(DI) And ConicalVessel(DI) = False Then
                                    AllData(i * 11 + 293, DI) = ""
                                    AllData(i * 11 + 294, DI) = ""
                                    AllData(i * 11 + 295, DI) = ""
                                    AllData(i * 11 + 296, DI) = ""
                                    AllData(i * 11 + 297, DI) = ""
                                    AllData(i * 11 + 298, DI) = ""
                                End If

                            Case "Flattened Pipe"
                                ' Flattened Pipe keeps its count, width and distances; only its
                                ' thickness is blanked.
                                AllData(i * 11 + 295, DI) = ""  'Don't return a value for the thickness

                            Case Else
                                'Other styles keep at least one baffle; short straight sides get no top or bottom distance.
                                If BaffleStyle(i, DI) <> "None" Then
                                    ' Standard Flat, Flat - Extended and the non-flat styles land
                                    ' here; only the count floor of 1 and the short-straight-side
                                    ' blanking apply to them.
                                    AllData(i * 11 + 293, DI) = Math.Max(1, ConvertInt(AllData(i * 11 + 293, DI)))
                                    If (CylindricalVessel(DI) Or RectangularVessel(DI)) And StraightSide(0, DI) < 0.2 * VesselEffectiveDiameter(DI) Then
                                        AllData(i * 11 + 297, DI) = ""  'Don't return a value for top
                                        AllData(i * 11 + 298, DI) = ""  'Don't return a value for bottom
                                    End If
                                End If
                        End Select
                        ' Flat - Extended always ends this branch with blank top and bottom
                        ' distances, whatever Case Else or the earlier pass wrote.
                        If BaffleStyle(i, DI) = "Flat - Extended" Then
                            AllData(i * 11 + 297, DI) = ""  'Don't return a value for distance of the baffle from the top.
                            AllData(i * 11 + 298, DI) = ""  'Don't return a value for distance of the baffle from the bottom.
                        End If
                    End If
                Next
            Else 'Automatic baffle design
                'Rectangular or horizontal vessels: no baffles
                If VesselStyle(DI) = "Rectangular" Or VesselStyle(DI) = "Cylindrical - Horizontal" Then
                    ' Automatic branch: the checks run in order, and the first that matches
                    ' switches all four sets off with style None and leaves the method, so
                    ' FillFormsFromAllData at the end is not reached for these cases.
                    AllData(bafflestr, DI) = "FALSE"
                    AllData(bafflestr + 11, DI) = "FALSE"
                    AllData(bafflestr + 11 * 2, DI) = "FALSE"
                    AllData(bafflestr + 11 * 3, DI) = "FALSE" 'Disallows the automatic baffle insertion of four (4) baffles.
                    AllData(bafflestr + 1, DI) = "None"
                    AllData(bafflestr + 1 + 11, DI) = "None"
                    AllData(bafflestr + 1 + 11 * 2, DI) = "None"
                    AllData(bafflestr + 1 + 11 * 3, DI) = "None"
                    Exit Sub
                End If
                'All drive Side Entering? No baffles
                Dim allSidEntering As Boolean = True
                For i = 0 To 3
                    ' The flag starts True and only a set drive with another style clears it, so a
                    ' design with no set drive also ends with no baffles.
                    If DriveSet(i, DI) And DriveStyle(i, DI) <> "Side Entering" Then allSidEntering = False
                Next
                If allSidEntering Then
                    AllData(bafflestr, DI) = "FALSE"
                    AllData(bafflestr + 11, DI) = "FALSE"
                    AllData(bafflestr + 11 * 2, DI) = "FALSE"
                    AllData(bafflestr + 11 * 3, DI) = "FALSE" 'Disallows the automatic baffle insertion of four (4) baffles.
                    AllData(bafflestr + 1, DI) = "None"
                    AllData(bafflestr + 1 + 11, DI) = "None"
                    AllData(bafflestr + 1 + 11 * 2, DI) = "None"
                    AllData(bafflestr + 1 + 11 * 3, DI) = "None"
                    Exit Sub
                End If
                'Any large viscous impellers? No baffles
                Dim anyAxialDrives As Boolean = False
                For i = 0 To 7
                    If ImpSet(i, DI) And CalcViscousImpellers.CalcImpPoAsViscousImpeller(i, DI) And PDrawPowerP(i, DI) > 0 Then
                        ' Scans all eight impeller slots. A set impeller counts when the
                        ' viscous-impeller check passes, PDrawPowerP is positive and ImpDT exceeds
                        ' 0.75, unless it is a U-Blade or Z-Blade.
                        If ImpDT(i, DI) > 0.75 Then
                            If ImpellerTypeAD(i, DI) <> "U-Blade" And ImpellerTypeAD(i, DI) <> "Z-Blade" Then
                                anyAxialDrives = True
                            End If
                        End If
                    End If
                Next
                If anyAxialDrives Then
                    AllData(bafflestr, DI) = "FALSE"
                    AllData(bafflestr + 11, DI) = "FALSE"
                    AllData(bafflestr + 11 * 2, DI) = "FALSE"
                    AllData(bafflestr + 11 * 3, DI) = "FALSE" 'Disallows the automatic baffle insertion of four (4) baffles.
                    AllData(bafflestr + 1, DI) = "None"
                    AllData(bafflestr + 1 + 11, DI) = "None"
                    AllData(bafflestr + 1 + 11 * 2, DI) = "None"
                    AllData(bafflestr + 1 + 11 * 3, DI) = "None"
                    Exit Sub
                End If
                'Any non-turbulent impellers?
                Dim LowRe As Boolean = True
                For i = 0 To 7
                    ' LowRe stays True unless a set impeller has ImpRey above 100, so with values
                    ' 50 and 90, or with no set impeller, the vessel gets no baffles.
                    If ImpSet(i, DI) And CalcAll.ImpRey(i, DI) > 100 Then
                        LowRe = False
                    End If
                Next
                If LowRe Then
                    AllData(bafflestr, DI) = "FALSE"
                    AllData(bafflestr + 11, DI) = "FALSE"
                    AllData(bafflestr + 11 * 2, DI) = "FALSE"
                    AllData(bafflestr + 11 * 3, DI) = "FALSE" 'Disallows the automatic baffle insertion of four (4) baffles.
                    AllData(bafflestr + 1, DI) = "None"
                    AllData(bafflestr + 1 + 11, DI) = "None"
                    AllData(bafflestr + 1 + 11 * 2, DI) = "None"
                    AllData(bafflestr + 1 + 11 * 3, DI) = "None"
                    Exit Sub
                End If
                'Any Redominant impellers (<300)
                Dim Redominant As Boolean = True
                For i = 0 To 7
                    ' This is the same scan with a limit of 300. If every set impeller is at or
                    ' below 300 the set gets 2 baffles, otherwise 4. Values 150 and 250 pass the
                    ' previous check and give 2; values 150 and 400 give 4.
                    If ImpSet(i, DI) And CalcAll.ImpRey(i, DI) > 300 Then
                        Redominant = False
                    End If
                Next
                Dim NewNr As Integer
                If Redominant Then
                    NewNr = 2
                Else
                    NewNr = 4
                End If

                ' Standard result: set 1 is Standard Flat with the chosen count, width T/12,
                ' thickness T/400 floored at 0.001, wall offset T/72, and top and bottom T/24,
                ' with sets 2 to 4 off. VesselT 96 gives width 8, thickness 0.24, wall offset
                ' 1.333, and top and bottom 4.
                AllData(bafflestr, DI) = "TRUE"
                AllData(bafflestr + 1, DI) = "Standard Flat"
                AllData(bafflestr + 2, DI) = NewNr
                AllData(bafflestr + 3, DI) = VesselT(0, DI) / 12
                AllData(bafflestr + 4, DI) = Math.Max(VesselT(0, DI) / 400, 0.001)
                AllData(bafflestr + 5, DI) = VesselT(0, DI) / 72
                AllData(bafflestr + 6, DI) = VesselT(0, DI) / 24
                AllData(bafflestr + 7, DI) = VesselT(0, DI) / 24
                AllData(bafflestr + 8, DI) = "0.0"
                AllData(bafflestr + 9, DI) = "270.0"
                AllData(bafflestr + 10, DI) = "TRUE"
                AllData(bafflestr + 11, DI) = "FALSE"
                AllData(bafflestr + 11 * 2, DI) = "FALSE"
                AllData(bafflestr + 11 * 3, DI) = "FALSE"
                ' Top-head filling zeroes only set 1's bottom distance.
                If AllowFillingOfTopHeadAD(DI) Then AllData(bafflestr + 7, DI) = "0.0"

                'Very short baffles should not punch out of the bottom of the vessel.
                '    Modify the Standard Flat baffle recommended to be an Extended flat baffle.
                If VesselStyleAD(DI) = "Cylindrical" And
                        BottomStyle(DI) = "Hemispherical" And
                        StraightSide(0, DI) <= BottomDepth(DI) Then
                    ' Applies only when the style text is exactly Cylindrical, the bottom is
                    ' hemispherical and the first straight side is no taller than the bottom
                    ' depth, for example side 20 against depth 25. Count, width, thickness and
                    ' wall offset stay as set above.
                    AllData(bafflestr + 1, DI) = "Flat - Extended"
                    AllData(bafflestr + 6, DI) = "" 'no distance to top provided in display
                    AllData(bafflestr + 7, DI) = "" 'no distance to bottom provided in display
                End If
                'Glass-lined impellers: replace the flat baffles with glass-lined baffle styles in sets 2 and 3.
                If CalcAll.AllImpellersAreGlassLined(DI) Then
                    ' The glass-lined case overrides the standard result: set 1 is switched off
                    ' and sets 2 and 3 become single glass-lined baffles whose styles depend on
                    ' the licence check.
                    AllData(bafflestr, DI) = "FALSE"
                    AllData(bafflestr + 11, DI) = "TRUE"
                    If LicensedToMILATIX() Then
                        AllData(bafflestr + 1 + 11, DI) = "Concave"
                        AllData(bafflestr + 1 + 11 * 2, DI) = "Concave"
                    Else
                        AllData(bafflestr + 1 + 11, DI) = "Fin Baffle"
                        AllData(bafflestr + 1 + 11 * 2, DI) = "Round Pipe"
                    End If
                    AllData(bafflestr + 2 + 11, DI) = "1"
                    ' Set 2's style row is written above, before BaffleDefaultWidth(1, DI) reads
                    ' it, so the width follows the new style: Concave gives 0.07 T and Fin Baffle
                    ' 0.08 T. For set 3, Round Pipe gives 0.04 T.
                    AllData(bafflestr + 3 + 11, DI) = BaffleDefaultWidth(1, DI)
                    AllData(bafflestr + 4 + 11, DI) = "" 'no thickness
                    ' The wall offset is 0.02 T. The top distance is the total straight side less
                    ' the first level plus 0.1 T, so total 300, first level 200 and T 100 give
                    ' 110. Thickness, bottom and the two fixed fields are blank.
                    AllData(bafflestr + 5 + 11, DI) = 0.02 * VesselT(0, DI)
                    AllData(bafflestr + 6 + 11, DI) = StraightSideTotalHeight(DI) - StraightSide(0, DI) + 0.1 * VesselT(0, DI)
                    AllData(bafflestr + 7 + 11, DI) = ""
                    AllData(bafflestr + 8 + 11, DI) = ""
                    AllData(bafflestr + 9 + 11, DI) = ""
                    AllData(bafflestr + 10 + 11, DI) = "TRUE"

                    AllData(bafflestr + 11 * 2, DI) = "TRUE"
                    AllData(bafflestr + 2 + 11 * 2, DI) = "1"
                    AllData(bafflestr + 3 + 11 * 2, DI) = BaffleDefaultWidth(2, DI)
                    AllData(bafflestr + 4 + 11 * 2, DI) = "" 'no thickness
                    AllData(bafflestr + 5 + 11 * 2, DI) = 0.02 * VesselT(0, DI)
                    AllData(bafflestr + 6 + 11 * 2, DI) = StraightSideTotalHeight(DI) - StraightSide(0, DI) + 0.1 * VesselT(0, DI)
                    AllData(bafflestr + 7 + 11 * 2, DI) = ""
                    AllData(bafflestr + 8 + 11 * 2, DI) = ""
                    AllData(bafflestr + 9 + 11 * 2, DI) = ""
                    AllData(bafflestr + 10 + 11 * 2, DI) = "TRUE"

                    'The fourth set of baffles is not used.
                    AllData(bafflestr + 11 * 3, DI) = "FALSE"
                    ' Set 4 is cleared row by row, yet its last row is still set to TRUE, like
                    ' every other set's.
                    AllData(bafflestr + 1 + 11 * 3, DI) = ""
                    AllData(bafflestr + 2 + 11 * 3, DI) = ""
                    AllData(bafflestr + 3 + 11 * 3, DI) = ""
                    AllData(bafflestr + 4 + 11 * 3, DI) = ""
                    AllData(bafflestr + 5 + 11 * 3, DI) = ""
                    AllData(bafflestr + 6 + 11 * 3, DI) = ""
                    AllData(bafflestr + 7 + 11 * 3, DI) = ""
                    AllData(bafflestr + 8 + 11 * 3, DI) = ""
                    AllData(bafflestr + 9 + 11 * 3, DI) = ""
                    AllData(bafflestr + 10 + 11 * 3, DI) = "TRUE"

                End If

                ' Only the automatic path that reaches this point refreshes the forms, and only
                ' for the active design when UpdateForms is True.
                If DI = DsgnActive And UpdateForms Then
                    FillFormsFromAllData(DsgnActive, False)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Design standard flat baffles for each level of a three level vessel.
    ''' Baffle 4 is always turned off.
    ''' </summary>
    ''' <param name="DI"></param>
    ''' <param name="BaffleWidthFactor"></param>
    ''' <param name="BaffleOffWallFactor"></param>
    ''' <param name="BaffleOffEdgeFactor"></param>
    ''' <param name="BaffleThicknessFactor"></param>
    Public Sub DesignBafflesThreeLevelVessel(ByVal DI As Integer, ByVal BaffleWidthFactor As Double, ByVal BaffleOffWallFactor As Double,
                                                   ByVal BaffleOffEdgeFactor As Double, ByVal BaffleThicknessFactor As Double)

        Dim i As Integer
        Dim W0 As Double
        Dim W1 As Double

        '----------------------------------------------------------
        'baffle one
        '----------------------------------------------------------
        If StraightSide(0, DI) > 0 Then

            ' Each level gets a set only when its straight side is positive; otherwise only that
            ' set's on/off row is cleared and its old style and dimensions stay.
            i = 0
            AllData(bafflestr, DI) = True   'Initialized with real data.
            AllData(bafflestr + 1, DI) = "Standard Flat"
            AllData(bafflestr + 2 + i * 11, DI) = 4
            ' Level 1 with the factors DesignBaffles passes and VesselT(0) = 120: width 10,
            ' thickness max(10/30, 0.001) = 0.333, wall offset 10/6 = 1.667, and top and bottom
            ' 120/40 = 3.
            W0 = VesselT(0, DI) * BaffleWidthFactor
            AllData(bafflestr + 3 + i * 11, DI) = W0
            ' Thickness scales with the computed width W0, not with the diameter, so it follows
            ' any change in BaffleWidthFactor.
            AllData(bafflestr + 4 + i * 11, DI) = Math.Max(W0 * BaffleThicknessFactor, 0.001)
            W1 = W0 * BaffleOffWallFactor
            AllData(bafflestr + 5 + i * 11, DI) = W1    'offset from wall
            AllData(bafflestr + 6 + i * 11, DI) = VesselT(0, DI) * BaffleOffEdgeFactor
            AllData(bafflestr + 7 + i * 11, DI) = VesselT(0, DI) * BaffleOffEdgeFactor
            'Special case of extended baffle
            If AllowFillingOfTopHeadAD(DI) Then AllData(bafflestr + 7 + i * 11, DI) = "0.0"
            AllData(bafflestr + 8 + i * 11, DI) = "0.0"
            AllData(bafflestr + 9 + i * 11, DI) = "270.0"
            AllData(bafflestr + 10 + i * 11, DI) = "TRUE"
        Else
            AllData(bafflestr, DI) = False
        End If

        '----------------------------------------------------------
        'baffle two
        '----------------------------------------------------------
        If StraightSide(1, DI) > 0 Then
            'Is there a second baffle? 
            i = 1
            AllData(bafflestr + i * 11, DI) = True 'Initialized with real data.
            AllData(bafflestr + 1 + i * 11, DI) = "Standard Flat"
            AllData(bafflestr + 2 + i * 11, DI) = 4
            ' Width uses a weighted mean of the two diameters that favours the smaller: (max + 2 *
            ' min) * factor / 3. VesselT(0) = 120 and VesselT(1) = 60 give (120 + 120) / 12 / 3 =
            ' 6.667.
            W0 = (Math.Max(VesselT(1, DI), VesselT(0, DI)) + 2 * Math.Min(VesselT(1, DI), VesselT(0, DI))) * BaffleWidthFactor / 3
            AllData(bafflestr + 3 + i * 11, DI) = W0
            AllData(bafflestr + 4 + i * 11, DI) = Math.Max(W0 * BaffleThicknessFactor, 0.001)
            ' The wall offset divides by 6 directly rather than using BaffleOffWallFactor; with
            ' the 1/6 that DesignBaffles passes the two agree.
            W1 = W0 / 6
            AllData(bafflestr + 5 + i * 11, DI) = W1  'offset from wall
            ' The top distance scales with VesselT(1) and the bottom with VesselT(0): 60 / 40 =
            ' 1.5 and 120 / 40 = 3 in the example. Top-head filling is not applied to this set.
            AllData(bafflestr + 6 + i * 11, DI) = VesselT(1, DI) * BaffleOffEdgeFactor
            AllData(bafflestr + 7 + i * 11, DI) = VesselT(0, DI) * BaffleOffEdgeFactor
            AllData(bafflestr + 8 + i * 11, DI) = "0.0"
            AllData(bafflestr + 9 + i * 11, DI) = "270.0"
            AllData(bafflestr + 10 + i * 11, DI) = "TRUE"
        Else
            AllData(bafflestr + 11, DI) = False
        End If

        '----------------------------------------------------------
        'baffle three
        '----------------------------------------------------------
        If StraightSide(2, DI) > 0 Then
            'Is there a third baffle? 
            i = 2
            AllData(bafflestr + i * 11, DI) = True
            AllData(bafflestr + 1 + i * 11, DI) = "Standard Flat"
            AllData(bafflestr + 2 + i * 11, DI) = 4
            ' Level 3 uses VesselT(1) for width, top and bottom; VesselT(1) = 60 gives width 5,
            ' thickness 0.167, wall offset 0.833, and 1.5 for both distances.
            W0 = VesselT(1, DI) * BaffleWidthFactor
            AllData(bafflestr + 3 + i * 11, DI) = W0
            AllData(bafflestr + 4 + i * 11, DI) = Math.Max(W0 * BaffleThicknessFactor, 0.001)
            W1 = W0 * BaffleOffWallFactor
            AllData(bafflestr + 5 + i * 11, DI) = W1    'offset from wall
            AllData(bafflestr + 6 + i * 11, DI) = VesselT(1, DI) * BaffleOffEdgeFactor
            AllData(bafflestr + 7 + i * 11, DI) = VesselT(1, DI) * BaffleOffEdgeFactor
            AllData(bafflestr + 8 + i * 11, DI) = "0.0"
            AllData(bafflestr + 9 + i * 11, DI) = "270.0"
            AllData(bafflestr + 10 + i * 11, DI) = "TRUE"
        Else
            AllData(bafflestr + 11 * 2, DI) = False
        End If

        '----------------------------------------------------------
        'baffle four always off
        '----------------------------------------------------------
        i = 3
        ' Set 4's on/off row is cleared on each call; its other rows are left untouched.
        AllData(bafflestr + i * 11, DI) = False

    End Sub

    'Leave baffle styles alone, just make sure the dimensions causing grief for the user go away.
    Public Sub SetFlattenedPipeBaffleDimensionsToZero(ByVal DI As Integer)

        ' For every set styled Flattened Pipe, whether on or off, blanks width, thickness, wall
        ' offset, top and bottom; count and style stay.
        For i As Integer = 0 To 3
            If BaffleStyle(i, DI) = "Flattened Pipe" Then
                AllData(i * 11 + 294, DI) = ""
                AllData(i * 11 + 295, DI) = ""
                AllData(i * 11 + 296, DI) = ""
                AllData(i * 11 + 297, DI) = ""
                AllData(i * 11 + 298, DI) = ""
            End If
        Next
    End Sub

    Public Sub FillBaffleStyleNames()

        ' Each name's index is fixed by this order, so inserting a name shifts every later index;
        ' entries run from 0 to 17.
        BaffleStyleName(0) = "None"
        BaffleStyleName(1) = "Standard Flat"
        BaffleStyleName(2) = "Flat - T/10"
        BaffleStyleName(3) = "Flat - T/12"
        BaffleStyleName(4) = "Concave"
        BaffleStyleName(5) = "Fin Baffle"
        BaffleStyleName(6) = "Flattened Pipe"
        BaffleStyleName(7) = "H-Style"
        BaffleStyleName(8) = "D-Style"
        BaffleStyleName(9) = "Finger (2)"
        BaffleStyleName(10) = "Finger (3)"
        BaffleStyleName(11) = "Finger (4)"
        BaffleStyleName(12) = "Round Pipe"
        BaffleStyleName(13) = "Flat - T/24"
        BaffleStyleName(14) = "Flat - T/48"
        BaffleStyleName(15) = "Flat - Vortex"
        BaffleStyleName(16) = "Flat - Drawdown"
        BaffleStyleName(17) = "Flat - Extended"

    End Sub

    Public Function BaffleEditableStyle(ByVal j As Integer, ByVal DI As Integer) As Boolean

        ' Style is editable only in manual design for a set that is on; the style itself is not
        ' consulted.
        If BaffleDesignManual(DI) = False Or BaffleSet(j, DI) = False Then Return False
        Return True

    End Function

    Public Function BaffleEditableNumber(ByVal j As Integer, ByVal DI As Integer) As Boolean

        Dim Result As Boolean = False

        ' Manual design and a set that is on are required before the style is checked; otherwise
        ' the answer is False.
        If BaffleDesignManual(DI) = False Or BaffleSet(j, DI) = False Then Return Result
        Select Case BaffleStyle(j, DI)
            Case "None"
                Result = False
            Case "Flat - Vortex"
                Result = True
            Case "Flat - Drawdown"
                ' Drawdown sets are given exactly one baffle by DesignBaffles and
                ' SetFlatDrawDownBaffle, so the count stays locked.
                Result = False  'Value is always one
            Case Else
                Result = True
        End Select
        Return Result
    End Function

    'Baffle Width is editable when 
    '   The baffle is set, design is manual, and 
    '       the Baffle Style is Standard Flat or Flat - Extended, or
    '       the baffle style is not flat and baffles are not automatically positioned.
    Public Function BaffleEditableWidth(ByVal j As Integer, ByVal DI As Integer) As Boolean

        Dim Result As Boolean = False

        If BaffleDesignManual(DI) = False Or BaffleSet(j, DI) = False Then Return Result
        Select Case BaffleStyle(j, DI)
            Case "Standard Flat", "Flat - Extended"
                Result = True
            Case "None", "Flat - T/10", "Flat - T/12", "Flat - T/24",
             "Flat - T/48", "Flat - Vortex", "Flat - Drawdown"
                Result = False
            ' Non-flat styles, including names this list does not spell out, are editable only
            ' when BaffleAutomaticPositioning is off.
            Case Else   'Baffle is not Flat but non-automatic
                If BaffleAutomaticPositioning(DI) = True Then
                    Result = False
                Else
                    Result = True
                End If
        End Select
        Return Result

    End Function

    Public Function BaffleEditableThickness(ByVal j As Integer, ByVal DI As Integer) As Boolean

        Dim Result As Boolean = False

        ' Thickness is editable only for Standard Flat and Flat - Extended; every other style, the
        ' fixed-ratio flats included, returns False.
        If BaffleDesignManual(DI) = False Or BaffleSet(j, DI) = False Then Return Result
        Select Case BaffleStyle(j, DI)
            Case "Standard Flat", "Flat - Extended"
                Result = True
            Case Else
                Result = False
        End Select
        Return Result
    End Function

    'Distance to wall is editable for Standard Flat and Flat - Extended baffles,
    '   and for non-flat baffles when they are not automatically positioned.
    Public Function BaffleEditableDistanceToWall(ByVal j As Integer, ByVal DI As Integer) As Boolean

        ' Result starts False and the Select has no Case Else, so a style matching none of the
        ' listed names is not editable.
        Dim Result As Boolean = False

        If BaffleDesignManual(DI) = False Or BaffleSet(j, DI) = False Then Return Result
        Select Case BaffleStyle(j, DI)
            Case "None"
                Result = False
            Case "Standard Flat", "Flat - Extended"
                Result = True

            Case "Flat - T/10", "Flat - T/12", "Flat - T/24",
             "Flat - T/48", "Flat - Vortex", "Flat - Drawdown"
                Result = False  'Automatically set

            Case "Concave", "Fin Baffle", "Flattened Pipe", "H-Style",
             "D-Style", "Finger (2)", "Finger (3)", "Finger (4)",
             "Round Pipe", "Dip Tube"
                If BaffleAutomaticPositioning(DI) = True Then
                    Result = False
                Else
                    Result = True
                End If
        End Select
        Return Result

    End Function

    'Distance to bottom of straight side is editable for Standard Flat baffles,
    '   disallowed for the other flat variants, vortex, drawdown, extended.
    '   Concave, Fin, Flattened Pipe, H-style, D-style, Finger, Round pipe, Dip tube
    '       editable only if not automatically positioned.
    Public Function BaffleEditableDistanceToBottomStraightSide(ByVal j As Integer, ByVal DI As Integer) As Boolean

        ' As with the wall distance, a style outside the listed names keeps the starting False.
        Dim Result As Boolean = False

        If BaffleDesignManual(DI) = False Or BaffleSet(j, DI) = False Then Return Result
        Select Case BaffleStyle(j, DI)
            Case "None"
                Result = False
            Case "Standard Flat"
                Result = True
            Case "Flat - T/10", "Flat - T/12", "Flat - T/24",
             "Flat - T/48", "Flat - Vortex", "Flat - Drawdown", "Flat - Extended"
                Result = False  'Automatically set
            Case "Concave", "Fin Baffle", "Flattened Pipe", "H-Style",
             "D-Style", "Finger (2)", "Finger (3)", "Finger (4)",
             "Round Pipe", "Dip Tube"
                If BaffleAutomaticPositioning(DI) = True Then
                    Result = False
                Else
                    Result = True
                End If
        End Select
        Return Result

    End Function

    'Distance to top of straight side is editable only for Standard Flat and Flat - Extended baffles
    Public Function BaffleEditableDistanceToTopStraightSide(ByVal j As Integer, ByVal DI As Integer) As Boolean

        Dim Result As Boolean = False

        ' Every style except Standard Flat and Flat - Extended returns False, including the
        ' glass-lined styles whose top DesignBaffles fills in.
        If BaffleDesignManual(DI) = False Or BaffleSet(j, DI) = False Then Return Result
        Select Case BaffleStyle(j, DI)
            Case "Standard Flat", "Flat - Extended"
                Result = True
            Case Else
                Result = False
        End Select
        Return Result
    End Function

    ''' <summary>
    ''' Returns a width from the first diameter VesselT(0, DI) by style, for example 0.07 * 120 =
    ''' 8.4 for Concave. None gives 0, and any unlisted style falls to 0.08 T.
    ''' </summary>
    Public Function BaffleDefaultWidth(ByVal j As Integer, ByVal DI As Integer) As Double

        Select Case BaffleStyle(j, DI)
            Case "None"
                Return 0.0
            Case "Standard Flat", "Flat - T/12", "Flat - Extended"
                Return VesselT(0, DI) / 12
            Case "Flat - T/10"
                Return VesselT(0, DI) / 10
            Case "Flat - T/24"
                Return VesselT(0, DI) / 24
            Case "Flat - T/48"
                Return VesselT(0, DI) / 48
            Case "Flat - Vortex"
                Return VesselT(0, DI) / 12
            Case "Flat - Drawdown"
                Return VesselT(0, DI) / 5
            Case "Fin Baffle"
                Return VesselT(0, DI) * 0.08
            Case "H-Style"
                Return VesselT(0, DI) * 0.09
            Case "D-Style"
                Return VesselT(0, DI) * 0.09
            ' Plain Finger and Finger (2) share the 0.12 factor with the three- and four-finger
            ' styles.
            Case "Finger", "Finger (2)"
                Return VesselT(0, DI) * 0.12
            Case "Finger (3)"
                Return VesselT(0, DI) * 0.12
            Case "Finger (4)"
                Return VesselT(0, DI) * 0.12
            Case "Round Pipe", "Dip Tube"
                Return VesselT(0, DI) * 0.04
            Case "Concave"
                Return VesselT(0, DI) * 0.07
            Case "Flattened Pipe"
                Return VesselT(0, DI) * 0.08
            Case Else
                Return VesselT(0, DI) * 0.08
        End Select

    End Function

    ''' <summary>
    ''' Works in two passes. First, for every set whether on or not, a glass-lined style or None has
    ''' its thickness and bottom distance blanked. Then, unless no baffles are chosen, set baffles
    ''' in automatic design or with automatic positioning get width, wall offset and top distance
    ''' recomputed from the current diameter.
    ''' </summary>
    Public Sub SetDefaultSizeForGlassLinedBafflesIfNeeded(ByVal DI As Integer)

        'Clear the parameters not used by glass-lined baffle styles
        'Leave baffle style alone
        For i As Integer = 0 To 3
            Select Case BaffleStyle(i, DI)
                Case "Concave", "Fin Baffle", "Flattened Pipe", "H-Style",
                     "D-Style", "Finger (2)", "Finger (3)", "Finger (4)",
                     "Round Pipe", "Dip Tube", "None"
                    AllData(i * 11 + 295, DI) = "" 'Discard thickness and
                    AllData(i * 11 + 298, DI) = "" 'distance to bottom as not needed
            End Select
        Next

        'The diameter of the vessel may have changed, so reset the automatic dimensions
        If BaffleDesignNone(DI) Then Exit Sub
        ' This pass runs only after the None exit, so the first pass's blanking applies even when
        ' no baffles are chosen.
        For i As Integer = 0 To 3
            If BaffleSet(i, DI) Then
                If BaffleDesignAuto(DI) Or BaffleAutomaticPositioning(DI) Then
                    Select Case BaffleStyle(i, DI)
                        Case "Concave", "Fin Baffle", "Flattened Pipe", "H-Style",
                             "D-Style", "Finger (2)", "Finger (3)", "Finger (4)",
                             "Round Pipe", "Dip Tube"
                            ' Offsets 293 + 1, + 3 and + 4 are width, wall offset and top. With
                            ' VesselT 100, total side 300 and first level 200, a Fin Baffle gets
                            ' width 8, offset 2 and top 110.
                            AllData(i * 11 + 293 + 1, DI) = BaffleDefaultWidth(i, DI)
                            AllData(i * 11 + 293 + 3, DI) = 0.02 * VesselT(0, DI)
                            AllData(i * 11 + 293 + 4, DI) = StraightSideTotalHeight(DI) - StraightSide(0, DI) + 0.1 * VesselT(0, DI)
                    End Select
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Height is the straight-side height for the set minus its bottom and top distances, floored
    ''' at 0: a side of 100 with 5 and 5 gives 90, and distances that add up past the side give 0.
    ''' Sets that are off or have no baffles give 0.
    ''' </summary>
    Public Function BaffleHeight(ByVal i As Integer, ByVal DI As Integer) As String

        If BaffleDesignNone(DI) Then Return 0
        Dim Result As Double = 0
        Dim StraightLevelHeight As Double = 0
        Select Case VesselStyleAD(DI)
            Case "Cylindrical - Multilevel"
                ' In multilevel vessels sets 1 to 3 use their own level's straight side at index
                ' i, while set 4 and every set of other vessel styles use the total straight side.
                If i > 2 Then 'The bottom baffle (4) in a multilevel vessel uses the total straight side height
                    StraightLevelHeight = StraightSideTotalHeight(DI)
                Else
                    StraightLevelHeight = StraightSide(i, DI)
                End If
            Case Else
                StraightLevelHeight = StraightSideTotalHeight(DI)
        End Select
        If BaffleSet(i, DI) And BaffleCount(i, DI) > 0 Then
            ' Returned values are converted to the declared String type; BaffleHeightString
            ' converts the result back to Double.
            Result = Math.Max(0, StraightLevelHeight - BaffleBottom(i, DI) - BaffleTop(i, DI))
        End If
        Return Result

    End Function

    Public Function BaffleHeightString(ByVal i As Integer, ByVal DI As Integer) As String

        ' A set styled None returns an empty string instead of a height of zero.
        If BaffleDesignNone(DI) Or BaffleStyle(i, DI) = "None" Then Return ""

        Dim Result As Double = BaffleHeight(i, DI)

        ' Heights are divided by 0.0254 for non-metric display, converting meters to inches, so
        ' 0.5 becomes about 19.69.
        If MetricUnits = False Then Result /= 0.0254

        Return PFNNoZero(Result)

    End Function

    ''' <summary>
    ''' Exchanges all 11 rows of one set with those of the next set: code 12 swaps sets 1 and 2, 23
    ''' swaps sets 2 and 3, and 34 swaps sets 3 and 4.
    ''' </summary>
    Public Sub SwapBaffles(ByVal ToSwap As Integer, ByVal DI As Integer)

        Dim StartSwap As Integer = 0  'Start of Swap variables from baffle side to baffle side
        Dim EndSwap As Integer = 0  'Last variables to swap from baffle side to baffle side
        Dim disp As Integer = 11  'Distance between baffle sets
        Dim W As String  'Temporary holder fo swap
        Select Case ToSwap
            Case 12
                StartSwap = bafflestr
                EndSwap = bafflestr + 10
            Case 23
                StartSwap = bafflestr + disp
                EndSwap = bafflestr + disp + 10
            Case 34
                StartSwap = bafflestr + disp * 2
                EndSwap = bafflestr + disp * 2 + 10
            Case Else
                ' Any other code returns before UndoMakeCopy, so nothing is recorded or changed.
                Exit Sub
        End Select

        ' UndoMakeCopy runs before any row is exchanged.
        UndoMakeCopy()

        ' Row i pairs with row i + 11, the same field of the next set. Values pass through the
        ' String holder W, so a Boolean on/off value comes back in its string form.
        For i As Integer = StartSwap To EndSwap
            W = AllData(i, DI)
            AllData(i, DI) = AllData(i + disp, DI)
            AllData(i + disp, DI) = W
        Next

    End Sub

    ''' <summary>
    ''' Brings the three design-mode radio buttons and the auto-position check box into line with
    ''' the stored design for DI; each control is written only when its state differs. A design that
    ''' is neither none nor manual is treated as automatic.
    ''' </summary>
    Public Sub SetRbAutoBaffle(ByVal DI As Integer)

        If BaffleDesignNone(DI) Then
            If AppMain.RbNoBaffles.Checked = False Then AppMain.RbNoBaffles.Checked = True
            If AppMain.RbBafflesManual.Checked = True Then AppMain.RbBafflesManual.Checked = False
            If AppMain.RbBafflesAutomatic.Checked = True Then AppMain.RbBafflesAutomatic.Checked = False
        ElseIf BaffleDesignManual(DI) Then
            If AppMain.RbBafflesManual.Checked = False Then AppMain.RbBafflesManual.Checked = True
            If AppMain.RbNoBaffles.Checked = True Then AppMain.RbNoBaffles.Checked = False
            If AppMain.RbBafflesAutomatic.Checked = True Then AppMain.RbBafflesAutomatic.Checked = False
        Else
            If AppMain.RbBafflesAutomatic.Checked = False Then AppMain.RbBafflesAutomatic.Checked = True
            If AppMain.RbBafflesManual.Checked = True Then AppMain.RbBafflesManual.Checked = False
            If AppMain.RbNoBaffles.Checked = True Then AppMain.RbNoBaffles.Checked = False
        End If

        ' The auto-position check box is set to the inverse of BaffleTurnOffAutomaticPositioning.
        If BaffleTurnOffAutomaticPositioning(DI) Then
            If AppMain.CkAutoPositionBaffles.Checked = True Then
                AppMain.CkAutoPositionBaffles.Checked = False
            End If
        Else
            If AppMain.CkAutoPositionBaffles.Checked = False Then
                AppMain.CkAutoPositionBaffles.Checked = True
            End If
        End If
    End Sub

    'Set the baffle iBaffle to a flat drawdown baffle
    Public Sub SetFlatDrawDownBaffle(ByVal iBaffle As Integer, ByVal DI As Integer)

        ' StraightLevelHeight stays 0.0, so the wall offset is simply the chosen diameter divided
        ' by 72. The set's on/off row is not written here.
        Dim StraightLevelHeight As Double = 0.0
        'Slot the baffle in place
        'Start with Flat Baffle
        AllData(iBaffle * 11 + bafflestr + 1, DI) = "Flat - Drawdown"
        ' These are the same values as the Flat - Drawdown case of DesignBaffles, written through
        ' bafflestr offsets: + 2 is row 293 and + 7 is row 298 of the set.
        AllData(iBaffle * 11 + bafflestr + 2, DI) = 1
        AllData(iBaffle * 11 + bafflestr + 3, DI) = VesselT(0, DI) / 5
        AllData(iBaffle * 11 + bafflestr + 4, DI) = Math.Max(VesselT(0, DI) / 400, 0.001)
        AllData(iBaffle * 11 + bafflestr + 7, DI) = "0"
        If ConicalVessel(DI) Then
            If VesselT(0, DI) > VesselT(1, DI) Then
                ' Top distance is level minus bottom depth minus 0.3 VesselT(0), floored at 0, in
                ' both conical branches; only the wall offset switches to the larger diameter.
                AllData(iBaffle * 11 + bafflestr + 6, DI) = Math.Max(0.0, LevelOperating(DI, True) - BottomDepth(DI) - 0.3 * VesselT(0, DI))
                AllData(iBaffle * 11 + bafflestr + 5, DI) = StraightLevelHeight + VesselT(0, DI) / 72
            Else
                AllData(iBaffle * 11 + bafflestr + 6, DI) = Math.Max(0.0, LevelOperating(DI, True) - BottomDepth(DI) - 0.3 * VesselT(0, DI))
                AllData(iBaffle * 11 + bafflestr + 5, DI) = StraightLevelHeight + VesselT(1, DI) / 72
            End If
        Else
            AllData(iBaffle * 11 + bafflestr + 5, DI) = StraightLevelHeight + VesselT(0, DI) / 72
            AllData(iBaffle * 11 + bafflestr + 6, DI) = Math.Max(0.0, LevelOperating(DI, True) - BottomDepth(DI) - 0.3 * VesselT(0, DI))
        End If
        AllData(iBaffle * 11 + bafflestr + 8, DI) = "0.0"
        AllData(iBaffle * 11 + bafflestr + 9, DI) = "270.0"
        AllData(iBaffle * 11 + bafflestr + 10, DI) = "TRUE"

        'In three level vessels, correct the automatic positioning
        If ThreeLevelVessel(DI) And ConicalVessel(DI) = False Then

            ' Blanking covers offsets + 2 to + 7, the count through bottom rows, matching the
            ' three-level case in DesignBaffles.
            AllData(iBaffle * 11 + bafflestr + 2, DI) = ""
            AllData(iBaffle * 11 + bafflestr + 3, DI) = ""
            AllData(iBaffle * 11 + bafflestr + 4, DI) = ""
            AllData(iBaffle * 11 + bafflestr + 5, DI) = ""
            AllData(iBaffle * 11 + bafflestr + 6, DI) = ""
            AllData(iBaffle * 11 + bafflestr + 7, DI) = ""

        End If

    End Sub

    'Set the baffle iBaffle to a flat vortex breaker baffle
    Public Sub SetFlatVortexBaffle(ByVal iBaffle As Integer, ByVal DI As Integer)

        ' MainImpTopOfStraight stays 0.0, so the wall offset is VesselT(0) / 72.
        Dim MainImpTopOfStraight As Double = 0.0
        'Slot the baffle in place
        'Start with Flat Baffle
        AllData(iBaffle * 11 + bafflestr + 1, DI) = "Flat - Vortex"
        'Flat - Vortex always has at least two
        If ConvertInt(AllData(iBaffle * 11 + 293, DI)) <= 0 Then AllData(iBaffle * 11 + 293, DI) = 4
        ' Raw rows 293 to 301 here are the same rows as bafflestr + 2 to + 10 used below. Count
        ' and bottom follow the Vortex case of DesignBaffles: at least two baffles, and the bottom
        ' computed from level, depth and diameter.
        AllData(iBaffle * 11 + 293, DI) = Math.Max(2, ConvertInt(AllData(iBaffle * 11 + 293, DI)))
        AllData(iBaffle * 11 + 294, DI) = VesselT(0, DI) / 12
        AllData(iBaffle * 11 + 295, DI) = Math.Max(VesselT(0, DI) / 400, 0.001)
        AllData(iBaffle * 11 + 296, DI) = MainImpTopOfStraight + VesselT(0, DI) / 72
        AllData(iBaffle * 11 + 297, DI) = VesselT(0, DI) / 72
        ' Conical vessels use the second straight side and VesselT(1) for the bottom distance, as
        ' in DesignBaffles. Unlike that case, there is no top-head filling override here.
        If ConicalVessel(DI) = False Then
            AllData(iBaffle * 11 + 298, DI) = Math.Max(0.0, BottomDepth(DI) + StraightSide(0, DI) - LevelOperating(DI, True) + 0.5 * Math.Min(VesselT(0, DI), LevelOperating(DI, True) - BottomDepth(DI)))
        Else
            AllData(iBaffle * 11 + 298, DI) = Math.Max(0.0, BottomDepth(DI) + StraightSide(1, DI) - LevelOperating(DI, True) + 0.5 * Math.Min(VesselT(1, DI), LevelOperating(DI, True) - BottomDepth(DI)))
        End If
        AllData(iBaffle * 11 + 299, DI) = "0.0"
        AllData(iBaffle * 11 + 300, DI) = "270.0"
        AllData(iBaffle * 11 + 301, DI) = "TRUE"

        'In three level vessels, correct the automatic positioning
        If ThreeLevelVessel(DI) And ConicalVessel(DI) = False Then

            ' Non-conical three-level vessels get the count through bottom rows blanked after they
            ' are computed above.
            AllData(iBaffle * 11 + bafflestr + 2, DI) = ""
            AllData(iBaffle * 11 + bafflestr + 3, DI) = ""
            AllData(iBaffle * 11 + bafflestr + 4, DI) = ""
            AllData(iBaffle * 11 + bafflestr + 5, DI) = ""
            AllData(iBaffle * 11 + bafflestr + 6, DI) = ""
            AllData(iBaffle * 11 + bafflestr + 7, DI) = ""

        End If

    End Sub

    'In the baffle geometry tab, set these attributes
    '   Column widths
    '   Baffle Heights
    '   Baffle Style names
    '   Baffle style contents
    '   Picture Frames
    '   Picture Frames contents
    '   Toggles:
    '       Visibile
    '       Enabled
    '       Sizes
    Public Sub SetBaffleTlpColumnWidth(ByVal fScale As Double)

        'Width
        '   Column zero
        Dim w As Integer = AppMain.TlpBaffleGeometry.Width * 0.32
        '   Column 1, 2
        Dim w1w2 As Integer = AppMain.TlpBaffleGeometry.Width * 0.17
        '   Column 3, 4
        Dim w3w4 As Integer = w1w2
        ' Column 0 gets 32% of the current table width and columns 1 to 4 get 17% each, totalling
        ' 100%: a table 800 wide gives 256 and 136. fScale does not affect these widths.
        AppMain.TlpBaffleGeometry.ColumnStyles.Item(0).SizeType = SizeType.Absolute
        AppMain.TlpBaffleGeometry.ColumnStyles.Item(0).Width = w
        AppMain.TlpBaffleGeometry.ColumnStyles.Item(1).SizeType = SizeType.Absolute
        AppMain.TlpBaffleGeometry.ColumnStyles.Item(1).Width = w1w2
        AppMain.TlpBaffleGeometry.ColumnStyles.Item(2).SizeType = SizeType.Absolute
        AppMain.TlpBaffleGeometry.ColumnStyles.Item(2).Width = w1w2
        AppMain.TlpBaffleGeometry.ColumnStyles.Item(3).SizeType = SizeType.Absolute
        AppMain.TlpBaffleGeometry.ColumnStyles.Item(3).Width = w1w2
        AppMain.TlpBaffleGeometry.ColumnStyles.Item(4).SizeType = SizeType.Absolute
        AppMain.TlpBaffleGeometry.ColumnStyles.Item(4).Width = w3w4

        ' AutoSize is turned off before each Size assignment so the fixed sizes take effect;
        ' fScale 1.25 gives height labels of 151.25 by 32.5 before conversion to whole pixels.
        AppMain.LbBaffleHt1.AutoSize = False
        AppMain.LbBaffleHt2.AutoSize = False
        AppMain.LbBaffleHt3.AutoSize = False
        AppMain.LbBaffleHt4.AutoSize = False
        AppMain.LbBaffleHt1.Size = New Size(121 * fScale, 26 * fScale)
        AppMain.LbBaffleHt2.Size = New Size(121 * fScale, 26 * fScale)
        AppMain.LbBaffleHt3.Size = New Size(121 * fScale, 26 * fScale)
        AppMain.LbBaffleHt4.Size = New Size(121 * fScale, 26 * fScale)

        'Disallow automatic resizing
        AppMain.CB027bafflestyle1.AutoSize = False
        AppMain.CB028bafflestyle2.AutoSize = False
        AppMain.CB029bafflestyle3.AutoSize = False
        AppMain.CB030bafflestyle4.AutoSize = False

        'Disallow automatic resizing
        AppMain.TB151nrbaffles1.AutoSize = False
        AppMain.TB152nrbaffles2.AutoSize = False
        AppMain.TB153nrbaffles3.AutoSize = False
        AppMain.TB154nrbaffles4.AutoSize = False

        'Disallow automatic sizing
        AppMain.TB161bafflewidth1.AutoSize = False
        AppMain.TB162bafflewidth2.AutoSize = False
        AppMain.TB163bafflewidth3.AutoSize = False
        AppMain.TB164bafflewidth4.AutoSize = False

        'Disallow automatic sizing
        AppMain.TB171bafflethickness1.AutoSize = False
        AppMain.TB172bafflethickness2.AutoSize = False
        AppMain.TB173bafflethickness3.AutoSize = False
        AppMain.TB174bafflethickness4.AutoSize = False

        'Disallow automatic sizing
        AppMain.TB181baffletowall1.AutoSize = False
        AppMain.TB182baffletowall2.AutoSize = False
        AppMain.TB183baffletowall3.AutoSize = False
        AppMain.TB184baffletowall4.AutoSize = False

        'Disallow automatic sizing
        AppMain.TB191bafflebottom1.AutoSize = False
        AppMain.TB192bafflebottom2.AutoSize = False
        AppMain.TB193bafflebottom3.AutoSize = False
        AppMain.TB194bafflebottom4.AutoSize = False

        'Disallow automatic sizing
        AppMain.TB201baffletop1.AutoSize = False
        AppMain.TB202baffletop2.AutoSize = False
        AppMain.TB203baffletop3.AutoSize = False
        AppMain.TB204baffletop4.AutoSize = False

        ' Style boxes are 128 by 28 before scaling, slightly wider than the 121-wide numeric boxes
        ' below.
        AppMain.CB027bafflestyle1.Size = New Size(128 * fScale, 28 * fScale)
        AppMain.CB028bafflestyle2.Size = New Size(128 * fScale, 28 * fScale)
        AppMain.CB029bafflestyle3.Size = New Size(128 * fScale, 28 * fScale)
        AppMain.CB030bafflestyle4.Size = New Size(128 * fScale, 28 * fScale)

        AppMain.TB151nrbaffles1.Size = New Size(121 * fScale, 28 * fScale)
        AppMain.TB152nrbaffles2.Size = New Size(121 * fScale, 28 * fScale)
        AppMain.TB153nrbaffles3.Size = New Size(121 * fScale, 28 * fScale)
        AppMain.TB154nrbaffles4.Size = New Size(121 * fScale, 28 * fScale)

        AppMain.TB161bafflewidth1.Size = New Size(121 * fScale, 28 * fScale)
        AppMain.TB162bafflewidth2.Size = New Size(121 * fScale, 28 * fScale)
        AppMain.TB163bafflewidth3.Size = New Size(121 * fScale, 28 * fScale)
        AppMain.TB164bafflewidth4.Size = New Size(121 * fScale, 28 * fScale)

        AppMain.TB171bafflethickness1.Size = New Size(121 * fScale, 28 * fScale)
        AppMain.TB172bafflethickness2.Size = New Size(121 * fScale, 28 * fScale)
        AppMain.TB173bafflethickness3.Size = New Size(121 * fScale, 28 * fScale)
        AppMain.TB174bafflethickness4.Size = New Size(121 * fScale, 28 * fScale)

        AppMain.TB181baffletowall1.Size = New Size(121 * fScale, 28 * fScale)
        AppMain.TB182baffletowall2.Size = New Size(121 * fScale, 28 * fScale)
        AppMain.TB183baffletowall3.Size = New Size(121 * fScale, 28 * fScale)
        AppMain.TB184baffletowall4.Size = New Size(121 * fScale, 28 * fScale)

        AppMain.TB191bafflebottom1.Size = New Size(121 * fScale, 28 * fScale)
        AppMain.TB192bafflebottom2.Size = New Size(121 * fScale, 28 * fScale)
        AppMain.TB193bafflebottom3.Size = New Size(121 * fScale, 28 * fScale)
        AppMain.TB194bafflebottom4.Size = New Size(121 * fScale, 28 * fScale)

        AppMain.TB201baffletop1.Size = New Size(121 * fScale, 28 * fScale)
        AppMain.TB202baffletop2.Size = New Size(121 * fScale, 28 * fScale)
        AppMain.TB203baffletop3.Size = New Size(121 * fScale, 28 * fScale)
        AppMain.TB204baffletop4.Size = New Size(121 * fScale, 28 * fScale)

        ' The glass table is 732 by 204 before scaling; its nine columns sum to 731 and its three
        ' rows to 150 + 27 + 27 = 204.
        AppMain.TlpBafflesGlass.Size = New Size(732 * fScale, 204 * fScale)

        ' Each column and row is made absolute before its width or height is set, and each scaled
        ' value is rounded with CInt.
        AppMain.TlpBafflesGlass.ColumnStyles.Item(0).SizeType = SizeType.Absolute
        AppMain.TlpBafflesGlass.ColumnStyles.Item(0).Width = CInt(94 * fScale)
        AppMain.TlpBafflesGlass.ColumnStyles.Item(1).SizeType = SizeType.Absolute
        AppMain.TlpBafflesGlass.ColumnStyles.Item(1).Width = CInt(64 * fScale)
        AppMain.TlpBafflesGlass.ColumnStyles.Item(2).SizeType = SizeType.Absolute
        AppMain.TlpBafflesGlass.ColumnStyles.Item(2).Width = CInt(100 * fScale)
        AppMain.TlpBafflesGlass.ColumnStyles.Item(3).SizeType = SizeType.Absolute
        AppMain.TlpBafflesGlass.ColumnStyles.Item(3).Width = CInt(83 * fScale)
        AppMain.TlpBafflesGlass.ColumnStyles.Item(4).SizeType = SizeType.Absolute
        AppMain.TlpBafflesGlass.ColumnStyles.Item(4).Width = CInt(83 * fScale)
        AppMain.TlpBafflesGlass.ColumnStyles.Item(5).SizeType = SizeType.Absolute
        AppMain.TlpBafflesGlass.ColumnStyles.Item(5).Width = CInt(79 * fScale)
        AppMain.TlpBafflesGlass.ColumnStyles.Item(6).SizeType = SizeType.Absolute
        AppMain.TlpBafflesGlass.ColumnStyles.Item(6).Width = CInt(99 * fScale)
        AppMain.TlpBafflesGlass.ColumnStyles.Item(7).SizeType = SizeType.Absolute
        AppMain.TlpBafflesGlass.ColumnStyles.Item(7).Width = CInt(64 * fScale)
        AppMain.TlpBafflesGlass.ColumnStyles.Item(8).SizeType = SizeType.Absolute
        AppMain.TlpBafflesGlass.ColumnStyles.Item(8).Width = CInt(64 * fScale)
        AppMain.TlpBafflesGlass.RowStyles.Item(0).SizeType = SizeType.Absolute
        AppMain.TlpBafflesGlass.RowStyles.Item(0).Height = CInt(150 * fScale)
        AppMain.TlpBafflesGlass.RowStyles.Item(1).SizeType = SizeType.Absolute
        AppMain.TlpBafflesGlass.RowStyles.Item(1).Height = CInt(27 * fScale)
        AppMain.TlpBafflesGlass.RowStyles.Item(2).SizeType = SizeType.Absolute
        AppMain.TlpBafflesGlass.RowStyles.Item(2).Height = CInt(27 * fScale)

        AppMain.PbBfConcave.AutoSize = False
        AppMain.PbBfFin.AutoSize = False
        AppMain.PbBfFlattened.AutoSize = False
        AppMain.PbBfHstyle.AutoSize = False
        AppMain.PbBfDstyle.AutoSize = False
        AppMain.PbBfRoundPipe.AutoSize = False
        AppMain.PbBfFinger2.AutoSize = False
        AppMain.PbBfFinger3.AutoSize = False
        AppMain.PbBfFinger4.AutoSize = False


        ' All nine style pictures share one 63 by 142 size before scaling, which fits the 150-high
        ' first row of the glass table.
        AppMain.PbBfConcave.Size = New Size(63 * fScale, 142 * fScale)
        AppMain.PbBfFin.Size = New Size(63 * fScale, 142 * fScale)
        AppMain.PbBfFlattened.Size = New Size(63 * fScale, 142 * fScale)
        AppMain.PbBfHstyle.Size = New Size(63 * fScale, 142 * fScale)
        AppMain.PbBfDstyle.Size = New Size(63 * fScale, 142 * fScale)
        AppMain.PbBfRoundPipe.Size = New Size(63 * fScale, 142 * fScale)
        AppMain.PbBfFinger2.Size = New Size(63 * fScale, 142 * fScale)
        AppMain.PbBfFinger3.Size = New Size(63 * fScale, 142 * fScale)
        AppMain.PbBfFinger4.Size = New Size(63 * fScale, 142 * fScale)

        ' Every style box, numeric box and height label is made visible and then enabled, with a
        ' layout pass after each group. VisibilityBaffleForm and the enable routines later hide or
        ' disable them, so calling this afterwards undoes their work.
        AppMain.CB027bafflestyle1.Visible = True
        AppMain.CB028bafflestyle2.Visible = True
        AppMain.CB029bafflestyle3.Visible = True
        AppMain.CB030bafflestyle4.Visible = True

        AppMain.TB151nrbaffles1.Visible = True
        AppMain.TB152nrbaffles2.Visible = True
        AppMain.TB153nrbaffles3.Visible = True
        AppMain.TB154nrbaffles4.Visible = True

        AppMain.TB161bafflewidth1.Visible = True
        AppMain.TB162bafflewidth2.Visible = True
        AppMain.TB163bafflewidth3.Visible = True
        AppMain.TB164bafflewidth4.Visible = True

        AppMain.TB171bafflethickness1.Visible = True
        AppMain.TB172bafflethickness2.Visible = True
        AppMain.TB173bafflethickness3.Visible = True
        AppMain.TB174bafflethickness4.Visible = True

        AppMain.TB181baffletowall1.Visible = True
        AppMain.TB182baffletowall2.Visible = True
        AppMain.TB183baffletowall3.Visible = True
        AppMain.TB184baffletowall4.Visible = True

        AppMain.TB191bafflebottom1.Visible = True
        AppMain.TB192bafflebottom2.Visible = True
        AppMain.TB193bafflebottom3.Visible = True
        AppMain.TB194bafflebottom4.Visible = True

        AppMain.TB201baffletop1.Visible = True
        AppMain.TB202baffletop2.Visible = True
        AppMain.TB203baffletop3.Visible = True
        AppMain.TB204baffletop4.Visible = True

        AppMain.LbBaffleHt1.Visible = True
        AppMain.LbBaffleHt2.Visible = True
        AppMain.LbBaffleHt3.Visible = True
        AppMain.LbBaffleHt4.Visible = True

        ' The first layout pass applies the visibility changes before the Enabled states are set.
        AppMain.TlpBaffleGeometry.PerformLayout()

        AppMain.CB027bafflestyle1.Enabled = True
        AppMain.CB028bafflestyle2.Enabled = True
        AppMain.CB029bafflestyle3.Enabled = True
        AppMain.CB030bafflestyle4.Enabled = True

        AppMain.TB151nrbaffles1.Enabled = True
        AppMain.TB152nrbaffles2.Enabled = True
        AppMain.TB153nrbaffles3.Enabled = True
        AppMain.TB154nrbaffles4.Enabled = True

        AppMain.TB161bafflewidth1.Enabled = True
        AppMain.TB162bafflewidth2.Enabled = True
        AppMain.TB163bafflewidth3.Enabled = True
        AppMain.TB164bafflewidth4.Enabled = True

        AppMain.TB171bafflethickness1.Enabled = True
        AppMain.TB172bafflethickness2.Enabled = True
        AppMain.TB173bafflethickness3.Enabled = True
        AppMain.TB174bafflethickness4.Enabled = True

        AppMain.TB181baffletowall1.Enabled = True
        AppMain.TB182baffletowall2.Enabled = True
        AppMain.TB183baffletowall3.Enabled = True
        AppMain.TB184baffletowall4.Enabled = True

        AppMain.TB191bafflebottom1.Enabled = True
        AppMain.TB192bafflebottom2.Enabled = True
        AppMain.TB193bafflebottom3.Enabled = True
        AppMain.TB194bafflebottom4.Enabled = True

        AppMain.TB201baffletop1.Enabled = True
        AppMain.TB202baffletop2.Enabled = True
        AppMain.TB203baffletop3.Enabled = True
        AppMain.TB204baffletop4.Enabled = True

        AppMain.LbBaffleHt1.Enabled = True
        AppMain.LbBaffleHt2.Enabled = True
        AppMain.LbBaffleHt3.Enabled = True
        AppMain.LbBaffleHt4.Enabled = True

        ' The second layout pass follows the Enabled changes, leaving the table laid out with
        ' every field shown.
        AppMain.TlpBaffleGeometry.PerformLayout()

    End Sub

End Module
