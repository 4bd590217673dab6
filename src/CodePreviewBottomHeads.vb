''' <summary>
''' Connects the vessel bottom and top head style pickers on the main form to the active design's
''' stored data. A click on a style picture or radio button ends up in BottomRBClicked or
''' TopHeadRBClicked. Those methods turn the control's label into a canonical name in the style
''' combo box, and write style, depth and volume into AllData for DsgnActive. They then set whether
''' the depth box can be edited and recalculate the design. The alias functions map a style name and
''' vessel style back to the matching radio button or picture box, so the pickers can be set from
''' stored data. The panel helpers place the style panels and, when closing them, recalculate only
''' for the panel groups that were open.
''' </summary>
Module CodePreviewBottomHeads

    ''' <summary>
    ''' Both parameters are typed Object, so checked, text and Focus are resolved late, at run time.
    ''' The click is ignored only when the radio is already checked and the combo text already
    ''' matches its label after trimming. In every other case the full selection runs, including a
    ''' checked radio whose combo text has drifted.
    ''' </summary>
    Public Sub BottomPictureClicked(ByVal PbBottomAlias As Object, ByVal RbBottomAlias As Object)
        If Not (RbBottomAlias.checked And AppMain.CB001bottomstyle.Text.Trim = RbBottomAlias.text.trim) Then
            'do not uncheck
            BottomRBClicked(PbBottomAlias, RbBottomAlias)
            RbBottomAlias.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The radio label is turned into a combo text, which is stored at AllData index 55. Depth goes
    ''' to index 56 and volume to index 57, both for the active design. The label check tests "(6%)"
    ''' before "(10%)". Any label containing either marker is stored as the full ASME F&amp;D name,
    ''' whatever else the label says. Every other label is copied to the combo box as it is.
    ''' </summary>
    Public Sub BottomRBClicked(ByVal PbBottomAlias As Object, ByVal RbBottomAlias As Object)
        RbBottomAlias.checked = True
        Dim Bdepth As Double
        If RbBottomAlias.text.contains("(6%)") Then
            AppMain.CB001bottomstyle.Text = "ASME F&D (6%)"
        ElseIf RbBottomAlias.text.contains("(10%)") Then
            AppMain.CB001bottomstyle.Text = "ASME F&D (10%)"
        Else
            AppMain.CB001bottomstyle.Text = RbBottomAlias.text
        End If
        ' UndoMakeCopy runs only when the stored bottom style differs from the new combo text.
        ' Selecting the current style again therefore does not call it. It must run before index
        ' 55 is overwritten on the next line.
        If Not AllData(55, DsgnActive) = AppMain.CB001bottomstyle.Text Then
            UndoMakeCopy()
        End If
        AllData(55, DsgnActive) = AppMain.CB001bottomstyle.Text
        ' When the style's depth is not user editable, the default depth is computed and stored
        ' first, and the volume is computed only after that. The depth box is then disabled so the
        ' computed depth cannot be typed over.
        If AppMain.BottomHeadDepthUserEditable((AllData(55, DsgnActive))) = False Then
            Bdepth = BottomDefaultDepth(DsgnActive)
            AllData(56, DsgnActive) = Bdepth
            AppMain.TB013bottomdepth.Text = DecSepUI(StringFromDouble(Bdepth, 56))
            Bdepth = VolumeBottom(DsgnActive)
            AllData(57, DsgnActive) = Bdepth
            AppMain.LB026bottomvolume2.Text = DecSepUI(StringFromDouble(Bdepth, 57))
            CodeTabVessel.DisplayTotalVolume()
            ObjectDisable(AppMain.TB013bottomdepth, False, False)
        Else
            Bdepth = VolumeBottom(DsgnActive)
            AllData(57, DsgnActive) = Bdepth
            AppMain.LB026bottomvolume2.Text = DecSepUI(StringFromDouble(Bdepth, 57))
            CodeTabVessel.DisplayTotalVolume()
            ObjectEnable(AppMain.TB013bottomdepth, False, False)
        End If
        ' The design-wide recalculation runs last, after style, depth and volume have been written
        ' into AllData.
        DesignList.CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)
    End Sub
    Public Sub TopHeadPictureClicked(ByVal PbTopHeadAlias As Object, ByVal RbTopHeadAlias As Object)
        ' This uses the same skip rule as BottomPictureClicked, applied to the top head radio and
        ' the top head combo box.
        If Not (RbTopHeadAlias.checked And AppMain.CB002headstyle.Text.Trim = RbTopHeadAlias.text.trim) Then
            'do not uncheck
            TopHeadRBClicked(PbTopHeadAlias, RbTopHeadAlias)
            RbTopHeadAlias.Focus()
        End If
    End Sub
    ''' <summary>
    ''' This mirrors BottomRBClicked for the top head, using AllData indexes 58 (style), 59 (depth)
    ''' and 60 (volume). It adds one case: a label containing "Open" is stored as "None (Open)". For
    ''' example, the label "Open" becomes the combo text "None (Open)". That is one of the two names
    ''' RbTopHeadAlias maps back to the open radio.
    ''' </summary>
    Public Sub TopHeadRBClicked(ByVal PbTopHeadAlias As Object, ByVal RbTopHeadAlias As Object)
        RbTopHeadAlias.checked = True
        Dim HeadDepth As Double
        If RbTopHeadAlias.text.contains("(6%)") Then
            AppMain.CB002headstyle.Text = "ASME F&D (6%)"
        ElseIf RbTopHeadAlias.text.contains("(10%)") Then
            AppMain.CB002headstyle.Text = "ASME F&D (10%)"
        ElseIf RbTopHeadAlias.text.contains("Open") Then
            AppMain.CB002headstyle.Text = "None (Open)"
        Else
            AppMain.CB002headstyle.Text = RbTopHeadAlias.text
        End If
        If Not AllData(58, DsgnActive) = AppMain.CB002headstyle.Text Then 'COMBO BOX IN FORM
            UndoMakeCopy()
        End If
        AllData(58, DsgnActive) = AppMain.CB002headstyle.Text 'COMBO BOX IN FORM
        ' For Flat and None (Open), depth and volume are written as 0 directly, and
        ' TopDefaultDepth and VolumeTop are not called. Other non-editable styles get a computed
        ' default depth, followed by a volume computed after that depth is stored.
        If AppMain.TopHeadDepthUserEditable((AllData(58, DsgnActive))) = False Then
            'HEIGHT DEFAULTED/CALCULATED TO ZERO
            If (AllData(58, DsgnActive) = "Flat") Or (AllData(58, DsgnActive) = "None (Open)") Then
                'AND IS A FLAT HEAD OR AN OPEN TOP
                AllData(59, DsgnActive) = 0 'false for UserEditable
                AppMain.TB014topheaddepth.Text = DecSepUI(StringFromDouble(0, 59))
                AllData(60, DsgnActive) = 0 'false for UserEditable 
                AppMain.LB029headvolume2.Text = DecSepUI(StringFromDouble(0, 60))
            Else
                'NOT A FLAT HEAD, BUT DEPTH IS NOT ENABLED FOR USER EDIT
                HeadDepth = TopDefaultDepth(DsgnActive)
                AllData(59, DsgnActive) = HeadDepth
                AppMain.TB014topheaddepth.Text = DecSepUI(StringFromDouble(HeadDepth, 59))
                HeadDepth = VolumeTop(DsgnActive)
                AllData(60, DsgnActive) = HeadDepth
                AppMain.LB029headvolume2.Text = DecSepUI(StringFromDouble(HeadDepth, 60))
            End If
            ' Both non-editable paths refresh the total volume and then lock the depth box.
            CodeTabVessel.DisplayTotalVolume()
            ObjectDisable(AppMain.TB014topheaddepth, False, False)
        Else
            'TOP HEAD USER ENTERED DEPTH
            HeadDepth = VolumeTop(DsgnActive)
            AllData(60, DsgnActive) = HeadDepth
            AppMain.LB029headvolume2.Text = DecSepUI(StringFromDouble(HeadDepth, 60))
            CodeTabVessel.DisplayTotalVolume()
            ObjectEnable(AppMain.TB014topheaddepth, False, False)
        End If
        DesignList.CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)
    End Sub

    ''' <summary>
    ''' Returns True if any of the six bottom or head style panels is visible. GrbVesselStyle and
    ''' TlpVesselStyle are not part of this test.
    ''' </summary>
    Public Function BottomAndHeadPanelsNeedClosing() As Boolean
        If AppMain.GrbBottomStyles.Visible = True Or AppMain.GrbTopHeadStyles.Visible = True Or
            AppMain.GrbTankHeadsLeft.Visible = True Or AppMain.GrbTankHeadsRight.Visible = True Or
                AppMain.GrbBottomsRectangular.Visible = True Or AppMain.GrbHeadsRectangular.Visible = True Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' With Recalculate False, all eight panels are hidden and nothing is recalculated. With
    ''' Recalculate True, each group is tested while it is still visible and only then hidden, so
    ''' the check must stay ahead of the hiding. If both a bottom panel and a head panel are open,
    ''' CalculateAll and the list row update run twice. An exception in any step skips the steps
    ''' after it and is not passed to the caller.
    ''' </summary>
    Public Sub CloseVesselBottomAndHeadPanels(ByVal Recalculate As Boolean)
        Try
            AppMain.PbX_VesselClosePanels.Visible = False
            ' This runs on both paths, before any panel is hidden.
            SetPreviewMaxDropDownItems()
            If Not Recalculate Then
                AppMain.GrbBottomStyles.Visible = False
                AppMain.GrbTopHeadStyles.Visible = False
                AppMain.GrbTankHeadsLeft.Visible = False
                AppMain.GrbTankHeadsRight.Visible = False
                AppMain.GrbBottomsRectangular.Visible = False
                AppMain.GrbHeadsRectangular.Visible = False
                AppMain.GrbVesselStyle.Visible = False
                AppMain.TlpVesselStyle.Visible = False
                Exit Sub
            End If
            ' Any visible bottom panel, whether vertical, horizontal-left or rectangular, triggers
            ' a bottom volume update before the full calculation and list row refresh.
            If AppMain.GrbBottomStyles.Visible = True Or
                AppMain.GrbTankHeadsLeft.Visible = True Or
                AppMain.GrbBottomsRectangular.Visible = True Then
                AppMain.GrbBottomStyles.Visible = False
                AppMain.GrbTankHeadsLeft.Visible = False
                AppMain.GrbBottomsRectangular.Visible = False
                CalcVolumesLevels.UpdateBottomVolume(DsgnActive)
                CalcAll.CalculateAll(DsgnActive)
                DesignList.UpdateOneRowInLvData(DsgnActive)
            End If
            ' This is the head counterpart of the bottom group above. It uses UpdateHeadVolume.
            If AppMain.GrbTopHeadStyles.Visible = True Or
                AppMain.GrbTankHeadsRight.Visible = True Or
                AppMain.GrbHeadsRectangular.Visible Then
                AppMain.GrbTopHeadStyles.Visible = False
                AppMain.GrbTankHeadsRight.Visible = False
                AppMain.GrbHeadsRectangular.Visible = False
                CalcVolumesLevels.UpdateHeadVolume(DsgnActive)
                CalcAll.CalculateAll(DsgnActive)
                DesignList.UpdateOneRowInLvData(DsgnActive)
            End If
            ' Closing the vessel style panel updates both bottom and head volumes, because the
            ' vessel style affects both ends.
            If AppMain.GrbVesselStyle.Visible Then
                AppMain.GrbVesselStyle.Visible = False
                AppMain.TlpVesselStyle.Visible = False
                CalcVolumesLevels.UpdateBottomVolume(DsgnActive)
                CalcVolumesLevels.UpdateHeadVolume(DsgnActive)
                CalcAll.CalculateAll(DsgnActive)
                DesignList.UpdateOneRowInLvData(DsgnActive)
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Does nothing while Starting is True or SuccessfulLaunch is False. Otherwise every style
    ''' panel gets the same scaled X. Traced with DispScale 2: X is 980, vessel style Y is 86,
    ''' bottom styles Y is 0 and top head styles Y is 112. Left heads and rectangular bottoms share
    ''' Y 364, and right heads and rectangular heads share Y 568.
    ''' </summary>
    Public Sub SetVesselPanelLocations()
        'align panels with vessel style label
        If Starting = True Then Exit Sub
        If SuccessfulLaunch = False Then Exit Sub
        Dim ptX As Integer = 490 * DispScale
        Dim ptY As Integer = 0
        ptY = 43 * DispScale
        AppMain.GrbVesselStyle.Location = New Point(ptX, ptY)
        ptY = 0
        AppMain.GrbBottomStyles.Location = New Point(ptX, ptY)
        ptY = 56 * DispScale
        AppMain.GrbTopHeadStyles.Location = New Point(ptX, ptY)
        ptY = 182 * DispScale
        AppMain.GrbTankHeadsLeft.Location = New Point(ptX, ptY)
        ptY = 284 * DispScale
        AppMain.GrbTankHeadsRight.Location = New Point(ptX, ptY)
        ptY = 182 * DispScale
        AppMain.GrbBottomsRectangular.Location = New Point(ptX, ptY)
        ptY = 284 * DispScale
        AppMain.GrbHeadsRectangular.Location = New Point(ptX, ptY)
    End Sub

    ''' <summary>
    ''' This sets Checked on the matching radio only. It does not write AllData or the combo box the
    ''' way BottomRBClicked does.
    ''' </summary>
    Public Sub SetRbForSelectedBottom(ByVal SelectedBottomName As String, ByVal StyleVessel As String)
        'From bottom
        RbBottomAlias(SelectedBottomName, StyleVessel).Checked = True
    End Sub
    ''' <summary>
    ''' Vessel style chooses the control set, and the style name chooses the control within it. The
    ''' three vertical cylindrical styles share one set. "1.9:1 Elliptical" returns the same radio
    ''' as "Elliptical", and "Torispherical" returns RbBM13_Elliptical191. Unmatched names fall back
    ''' to a Flat radio, so a non-null control is always returned.
    ''' </summary>
    Public Function RbBottomAlias(ByVal SelectedBottomName As String, ByVal StyleVessel As String) As Object
        Select Case StyleVessel
            Case "Cylindrical", "Cylindrical - Multilevel", "Cylindrical - Conical"
                Select Case SelectedBottomName
                    Case "Flat" : Return AppMain.RbBM01_Flat
                    Case "ASME" : Return AppMain.RbBM02_ASME
                    Case "Conical" : Return AppMain.RbBM03_Conical
                    Case "Dish" : Return AppMain.RbBM04_Dish
                    Case "Elliptical" : Return AppMain.RbBM05_Elliptical
                    Case "Hemispherical" : Return AppMain.RbBM06_Hemi
                    Case "ASME F&D (6%)" : Return AppMain.RbBM07_ASME6
                    Case "ASME F&D (10%)" : Return AppMain.RbBM08_ASME10
                    Case "ASME 80:10" : Return AppMain.RbBM09_ASME8010
                    Case "ASME 80:6" : Return AppMain.RbBM10_ASME806
                    Case "DIN 28011" : Return AppMain.RbBM11_DIN28011
                    Case "DIN 28013" : Return AppMain.RbBM12_DIN28013
                    Case "2:1 Elliptical" : Return AppMain.RbBM13_Elliptical21
                    Case "1.9:1 Elliptical" : Return AppMain.RbBM05_Elliptical
                    Case "Torispherical" : Return AppMain.RbBM13_Elliptical191
                    Case "Angled Left to Right" : Return AppMain.RbBM15_AngleLR
                    Case "Angled Right to Left" : Return AppMain.RbBM16_AngleRL
                    Case "Angled Back to Front" : Return AppMain.RbBM17_AngleBF
                    Case "Angled Front to Back" : Return AppMain.RbBM18_AngleFB
                    Case "Rounded Corners" : Return AppMain.RbBMRoundCorners
                    Case "Corner Fillets" : Return AppMain.RbBMCornerFillets
                    Case Else : Return AppMain.RbBM01_Flat
                End Select
            Case "Rectangular"
                Select Case SelectedBottomName
                    Case "Flat" : Return AppMain.RbRbot_01Flat
                    Case "Angled Left to Right" : Return AppMain.RbRbot_15AngledLR
                    Case "Angled Right to Left" : Return AppMain.RbRbot_16AngledRL
                    Case "Angled Back to Front" : Return AppMain.RbRbot_17AngledBF
                    Case "Angled Front to Back" : Return AppMain.RbRbot_18AngledFB
                    Case "Rounded Corners" : Return AppMain.RbRectRoundCorners
                    Case "Corner Fillets" : Return AppMain.RbRectCornerFillets
                    Case "Half Cylinder" : Return AppMain.RbRbotSemiCylinder
                    Case Else : Return AppMain.RbRbot_01Flat
                End Select
            ' Only five names are matched for a horizontal vessel. Any other name, and any unknown
            ' vessel style, returns RbBM01_Flat.
            Case "Cylindrical - Horizontal"
                Select Case SelectedBottomName
                    Case "Flat" : Return AppMain.RbLeft_01Flat
                    Case "ASME" : Return AppMain.RbLeft_02ASME
                    Case "Dish" : Return AppMain.RbLeft_04Dish
                    Case "Elliptical" : Return AppMain.RbLeft_05Elliptical
                    Case "Hemispherical" : Return AppMain.RbLeft_06Hemi
                    Case Else : Return AppMain.RbBM01_Flat
                End Select
            Case Else : Return AppMain.RbBM01_Flat
        End Select
    End Function
    ''' <summary>
    ''' This is the picture box counterpart of RbBottomAlias. It has the same cases and fallbacks,
    ''' so a radio and its picture can be looked up with the same pair of strings.
    ''' </summary>
    Public Function PbBottomAlias(ByVal SelectedBottomName As String, ByVal StyleVessel As String) As Object
        Select Case StyleVessel
            Case "Cylindrical", "Cylindrical - Multilevel", "Cylindrical - Conical"
                Select Case SelectedBottomName
                    Case "Flat" : Return AppMain.PbBM01_Flat
                    Case "ASME" : Return AppMain.PbBM02_ASME
                    Case "Conical" : Return AppMain.PbBM03_Conical
                    Case "Dish" : Return AppMain.PbBM04_Dish
                    Case "Elliptical" : Return AppMain.PbBM05_Elliptical
                    Case "Hemispherical" : Return AppMain.PbBM06_Hemi
                    Case "ASME F&D (6%)" : Return AppMain.PbBM07_ASME6
                    Case "ASME F&D (10%)" : Return AppMain.PbBM08_ASME10
                    Case "ASME 80:10" : Return AppMain.PbBM09_ASME8010
                    Case "ASME 80:6" : Return AppMain.PbBM10_ASME806
                    Case "DIN 28011" : Return AppMain.PbBM11_DIN28011
                    Case "DIN 28013" : Return AppMain.PbBM12_DIN28013
                    Case "2:1 Elliptical" : Return AppMain.PbBM13_Elliptical21
                    Case "1.9:1 Elliptical" : Return AppMain.PbBM05_Elliptical
                    Case "Torispherical" : Return AppMain.PbBM13_Elliptical191
                    Case "Angled Left to Right" : Return AppMain.PbBM15_AngleLR
                    Case "Angled Right to Left" : Return AppMain.PbBM16_AngleRL
                    Case "Angled Back to Front" : Return AppMain.PbBM17_AngleBF
                    Case "Angled Front to Back" : Return AppMain.PbBM18_AngleFB
                    Case "Rounded Corners" : Return AppMain.PbBMRoundCorners
                    Case "Corner Fillets" : Return AppMain.PbBMCornerFillets
                    Case Else : Return AppMain.PbBM01_Flat
                End Select
            Case "Rectangular"
                Select Case SelectedBottomName
                    Case "Flat" : Return AppMain.PbRbot_01Flat
                    Case "Angled Left to Right" : Return AppMain.PbRbot_15AngledLR
                    Case "Angled Right to Left" : Return AppMain.PbRbot_16AngledRL
                    Case "Angled Back to Front" : Return AppMain.PbRbot_17AngledBF
                    Case "Angled Front to Back" : Return AppMain.PbRbot_18AngledFB
                    Case "Rounded Corners" : Return AppMain.PbRectRoundCorners
                    Case "Corner Fillets" : Return AppMain.PbRectCornerFillets
                    Case "Half Cylinder" : Return AppMain.PbRbotSemiCylinder
                    Case Else : Return AppMain.PbRbot_01Flat
                End Select
            Case "Cylindrical - Horizontal"
                Select Case SelectedBottomName
                    Case "Flat" : Return AppMain.PbLeft_01Flat
                    Case "ASME" : Return AppMain.PbLeft_02ASME
                    Case "Dish" : Return AppMain.PbLeft_04Dish
                    Case "Elliptical" : Return AppMain.PbLeft_05Elliptical
                    Case "Hemispherical" : Return AppMain.PbLeft_06Hemi
                    Case Else : Return AppMain.PbBM01_Flat
                End Select
            Case Else : Return AppMain.PbBM01_Flat
        End Select
    End Function
    ''' <summary>
    ''' The top head aliases accept both "Open" and "None (Open)" for the two vertical vessel
    ''' styles. The horizontal set has no open entry, so "Open" there falls back to RbTH01_Flat. For
    ''' a rectangular vessel, every name other than the two open names returns the rectangular Flat
    ''' radio.
    ''' </summary>
    Public Function RbTopHeadAlias(ByVal SelectedTopHeadName As String, ByVal StyleVessel As String) As Object
        Select Case StyleVessel
            Case "Cylindrical", "Cylindrical - Multilevel", "Cylindrical - Conical"
                Select Case SelectedTopHeadName
                    Case "Open", "None (Open)" : Return AppMain.RbTH00_Open
                    Case "Flat" : Return AppMain.RbTH01_Flat
                    Case "ASME" : Return AppMain.RbTH02_ASME
                    Case "Conical" : Return AppMain.RbTH03_Conical
                    Case "Dish" : Return AppMain.RbTH04_Dish
                    Case "Elliptical" : Return AppMain.RbTH05_Elliptical
                    Case "Hemispherical" : Return AppMain.RbTH06_Hemi
                    Case "ASME F&D (6%)" : Return AppMain.RbTH07_ASME6
                    Case "ASME F&D (10%)" : Return AppMain.RbTH08_ASME10
                    Case "ASME 80:10" : Return AppMain.RbTH09_ASME8010
                    Case "ASME 80:6" : Return AppMain.RbTH10_ASME806
                    Case "DIN 28011" : Return AppMain.RbTH11_DIN28011
                    Case "DIN 28013" : Return AppMain.RbTH12_DIN28013
                    Case "2:1 Elliptical" : Return AppMain.RbTH13_Elliptical21
                    Case "1.9:1 Elliptical" : Return AppMain.RbTH05_Elliptical
                    Case "Torispherical" : Return AppMain.RbTH13_Elliptical191
                    Case Else : Return AppMain.RbTH01_Flat
                End Select
            Case "Rectangular"
                Select Case SelectedTopHeadName
                    Case "Open", "None (Open)" : Return AppMain.RbRtop_00Open
                    Case "Flat" : Return AppMain.RbRtop_01Flat
                    Case Else : Return AppMain.RbRtop_01Flat
                End Select
            Case "Cylindrical - Horizontal"
                Select Case SelectedTopHeadName
                    Case "Flat" : Return AppMain.RbRight_01Flat
                    Case "ASME" : Return AppMain.RbRight_02ASME
                    Case "Dish" : Return AppMain.RbRight_04Dish
                    Case "Elliptical" : Return AppMain.RbRight_05Elliptical
                    Case "Hemispherical" : Return AppMain.RbRight_06Hemi
                    Case Else : Return AppMain.RbTH01_Flat
                End Select
            Case Else : Return AppMain.RbTH01_Flat
        End Select
    End Function
    ''' <summary>
    ''' Picture box counterpart of RbTopHeadAlias. "Open" and "None (Open)" both match as the
    ''' open style.
    ''' </summary>
    Public Function PbTopHeadAlias(ByVal SelectedTopHeadName As String, ByVal StyleVessel As String) As Object
        ' The fallbacks match RbTopHeadAlias. Unmatched horizontal names and unknown vessel styles
        ' return PbTH01_Flat.
        Select Case StyleVessel
            Case "Cylindrical", "Cylindrical - Multilevel", "Cylindrical - Conical"
                Select Case SelectedTopHeadName
                    Case "Open", "None (Open)" : Return AppMain.PbTH00_Open
                    Case "Flat" : Return AppMain.PbTH01_Flat
                    Case "ASME" : Return AppMain.PbTH02_ASME
                    Case "Conical" : Return AppMain.PbTH03_Conical
                    Case "Dish" : Return AppMain.PbTH04_Dish
                    Case "Elliptical" : Return AppMain.PbTH05_Elliptical
                    Case "Hemispherical" : Return AppMain.PbTH06_Hemi
                    Case "ASME F&D (6%)" : Return AppMain.PbTH07_ASME6
                    Case "ASME F&D (10%)" : Return AppMain.PbTH08_ASME10
                    Case "ASME 80:10" : Return AppMain.PbTH09_ASME8010
                    Case "ASME 80:6" : Return AppMain.PbTH10_ASME806
                    Case "DIN 28011" : Return AppMain.PbTH11_DIN28011
                    Case "DIN 28013" : Return AppMain.PbTH12_DIN28013
                    Case "2:1 Elliptical" : Return AppMain.PbTH13_Elliptical21
                    Case "1.9:1 Elliptical" : Return AppMain.PbTH05_Elliptical
                    Case "Torispherical" : Return AppMain.PbTH13_Elliptical191
                    Case Else : Return AppMain.PbTH01_Flat
                End Select
            Case "Rectangular"
                Select Case SelectedTopHeadName
                    Case "Open", "None (Open)" : Return AppMain.PbRtop_00Open
                    Case "Flat" : Return AppMain.PbRtop_01Flat
                    Case Else : Return AppMain.PbRtop_01Flat
                End Select
            Case "Cylindrical - Horizontal"
                Select Case SelectedTopHeadName
                    Case "Flat" : Return AppMain.PbRight_01Flat
                    Case "ASME" : Return AppMain.PbRight_02ASME
                    Case "Dish" : Return AppMain.PbRight_04Dish
                    Case "Elliptical" : Return AppMain.PbRight_05Elliptical
                    Case "Hemispherical" : Return AppMain.PbRight_06Hemi
                    Case Else : Return AppMain.PbTH01_Flat
                End Select
            Case Else : Return AppMain.PbTH01_Flat
        End Select
    End Function

    ''' <summary>
    ''' This fills indexes 0 through 20, which is 21 names. "1.9:1 Elliptical" and "None (Open)" are
    ''' not in this table, even though the alias functions accept them.
    ''' </summary>
    Public Sub FillBottomHeadNames()
        'pad the array from zero
        HeadStyleName(0) = "Open"
        ' Index 1 onward lists the closed styles in the same order as the cylindrical cases in the
        ' alias functions, with "1.9:1 Elliptical" left out.
        HeadStyleName(1) = "Flat"
        HeadStyleName(2) = "ASME"
        HeadStyleName(3) = "Conical"
        HeadStyleName(4) = "Dish"
        HeadStyleName(5) = "Elliptical"
        HeadStyleName(6) = "Hemispherical"
        HeadStyleName(7) = "ASME F&D (6%)"
        HeadStyleName(8) = "ASME F&D (10%)"
        HeadStyleName(9) = "ASME 80:10"
        HeadStyleName(10) = "ASME 80:6"
        HeadStyleName(11) = "DIN 28011"
        HeadStyleName(12) = "DIN 28013"
        HeadStyleName(13) = "2:1 Elliptical"
        HeadStyleName(14) = "Torispherical"
        ' Indexes 15 through 20 are the angled and corner styles, which RbBottomAlias matches for
        ' cylindrical and rectangular bottoms.
        HeadStyleName(15) = "Angled Left to Right"
        HeadStyleName(16) = "Angled Right to Left"
        HeadStyleName(17) = "Angled Back to Front"
        HeadStyleName(18) = "Angled Front to Back"
        HeadStyleName(19) = "Rounded Corners"
        HeadStyleName(20) = "Corner Fillets"
    End Sub

End Module
