Imports System.Drawing.Drawing2D

Partial Module CodeTabDrawing

#Region "Variables"
#End Region 'Variables

#Region "Pipes and pumps and tees"

#Region "Heat exchangers"
    ''' <summary>
    ''' Draws the heat-transfer internals of vessel DI as a cross-section either side of Xcenter.
    ''' Helical coils, bayonets, corkscrews and plate coils are each tested in turn, so several can
    ''' appear in one call.
    ''' </summary>
    Sub DrawHeatExchangers(DI As Integer, ThePen As Pen, WhereTo As Integer)

        Dim i As Integer = 1  'Alternates 1,-1,1,-1,1 etc for the Tees

        ' Only cylindrical vessels get internals drawn. Other styles draw nothing here.
        If VesselStyle(DI) = "Cylindrical" Then 'Don't bother in rectangles

            'Pen to draw things out with
            Using MyBrush As New SolidBrush(cTsHelicalFill)
            Using MyPen As New Pen(cVeryDarkGray, 1.0F)
            Dim bRect As New Rectangle(10, 10, 10, 10)   'Ellipse bounding rectangle
            Dim bRectBF As New Rectangle(10, 10, 10, 10) 'Ellipse bounding rectangle

            TankSketchBMP.SmoothingMode = SmoothingMode.HighSpeed  'Don't see what that does

            If HeatTransfer(DI) And HeatInternals(DI) Then

                'Settings 
                Dim TubeOD, InOut, InnerID, OuterOD As Double
                TubeOD = HeatTubeDiameter(DI)
                InnerID = HeatIDInnerLoop(DI)
                OuterOD = HeatODOuterLoop(DI)
                ' Exit Sub here also skips every other internal type for this vessel, not only the
                ' current one.
                If InnerID <= 0 And OuterOD <= 0 Then Exit Sub
                ' After this swap OuterOD is never below InnerID.
                If OuterOD < InnerID Then   'Should not happen.  Inner is larger for baffles
                    OuterOD = HeatIDInnerLoop(DI)
                    InnerID = HeatODOuterLoop(DI)
                End If
                Dim TubesOnHorizontal, TubesOnVertical As Integer   'Numbers of tubes
                TubesOnHorizontal = CInt(HeatTubesHorizontal(DI))
                TubesOnVertical = CInt(HeatTubesVertical(DI))
                Dim HeightTo, HeightFrom As Double  'Dimensions
                HeightFrom = HeatLowestBottomClearance(DI)
                HeightTo = HeatHighestBottomClearance(DI)
                ' After this swap HeightTo is the upper clearance, and rows are laid downwards
                ' from it.
                If HeightTo < HeightFrom Then
                    HeightTo = HeatLowestBottomClearance(DI)
                    HeightFrom = HeatHighestBottomClearance(DI)
                End If

                'Helical coils
                If HeatHelicalCoils(DI) Then

                    ' Exit Sub here also skips the bayonet, corkscrew and plate coil branches
                    ' below.
                    If TubesOnHorizontal <= 0 And TubesOnVertical <= 0 Then Exit Sub
                    'Now we know there are sits for tubes
                    TubesOnVertical += 1        'Allow for one blank
                    Dim ARWidth, ARHeight As Integer    'Aspect ratio
                    ' The 2 px minimum keeps a visible circle when a tube is under a pixel at this
                    ' scale.
                    ARWidth = Math.Max(2, CInt(TubeOD * MtoP))   'small hack to make sure 2px apart, so will have line
                    ARHeight = ARWidth      'Round
                    Dim CHorzDist, CVertDist As Double
                    'Spacings between tubes on parallel trails
                    CHorzDist = Math.Abs(OuterOD - InnerID) / 2 - TubeOD   'Allow space for a rail and half a tube
                    If TubesOnHorizontal > 1 Then
                        CHorzDist = CHorzDist / (TubesOnHorizontal - 1)
                    Else
                        CHorzDist = 0
                    End If
                    CHorzDist = Math.Max(0, CHorzDist * MtoP)   'Can't < 0
                    ' Rows fill the band between the two clearances less 1.5 tube ODs, over
                    ' TubesOnVertical - 1 gaps. E.g. clearances 0.3 and 1.3 m, TubeOD 0.05 m and 4
                    ' rows plus the blank give (1.0 - 0.075) / 4 = 0.231 m, 23 px at 100 px/m.
                    CVertDist = Math.Abs(HeightTo - HeightFrom) - 1.5 * TubeOD       'Allow space for 2 tube ODs and 1 gap of 0.5 td
                    If TubesOnVertical > 1 Then 'avoid /0
                        CVertDist = CVertDist / (TubesOnVertical - 1)     'dist between tubes on diagonal
                    Else
                        CVertDist = 0
                    End If
                    CVertDist = Math.Max(0, CVertDist * MtoP)   'Can't < 0
                    bRect.Width = ARWidth       'Set rectangle to ellipse
                    bRect.Height = ARHeight

                    'Left to right dimensions LHS
                    Dim ARLeftL, ARLeftR, ARBottom As Integer
                    ARLeftL = CInt(Xcenter + CInt(-0.5 * OuterOD * MtoP))
                    ARLeftR = CInt(Xcenter + CInt((0.5 * OuterOD - TubeOD) * MtoP))
                    ' Screen Y grows downwards, so this is the top of the coil band and rows with
                    ' larger h are drawn lower.
                    ARBottom = CInt(Ybottom - CInt(HeightTo * MtoP))

                    For r As Integer = 0 To TubesOnHorizontal - 1
                        For h As Integer = 0 To TubesOnVertical - 1

                            'OK, look at a tube
                            If i = 1 Then

                                'LHS coils draw
                                bRect.X = CInt(ARLeftL + r * CHorzDist)
                                ' Left-side tubes are clamped so their right edge never passes
                                ' Xcenter.
                                bRect.X = CInt(Math.Min(bRect.X, CInt(Xcenter - bRect.Width)))      'Don't let it penetrate Center
                                bRect.Y = CInt(ARBottom + h * CVertDist)
                                ' Keeps the lower edge of each tube at least 1 px above Ybottom.
                                bRect.Y = CInt(Math.Min(bRect.Y, CInt(Ybottom - bRect.Height - 1)))  'Don't let a tube poke into the dish
                                TankSketchBMP.FillEllipse(MyBrush, bRect)       'Coils
                                TankSketchBMP.DrawEllipse(MyPen, bRect)     'Outline
                                'RHS if necessary
                                If h < TubesOnVertical - 1 Then  'Leave a middle blank space
                                    bRect.X = CInt(ARLeftR - r * CHorzDist)
                                    ' Right-side tubes never start left of Xcenter.
                                    bRect.X = CInt(Math.Max(bRect.X, Xcenter))
                                    bRect.Y = CInt(ARBottom + (h + 0.5) * CVertDist)    'Staggered vert at 0.5CVertDist
                                    bRect.Y = CInt(Math.Min(bRect.Y, CInt(Ybottom - bRect.Height - 1)))
                                    TankSketchBMP.FillEllipse(MyBrush, bRect)       'Coils
                                    TankSketchBMP.DrawEllipse(MyPen, bRect) 'Outline
                                End If 'RHS

                            Else

                                'RHS if necessary
                                If h < TubesOnVertical - 1 Then  'Leave a middle blank space
                                    bRect.X = CInt(ARLeftL + r * CHorzDist)
                                    bRect.X = CInt(Math.Min(bRect.X, CInt(Xcenter - bRect.Width)))
                                    bRect.Y = CInt(ARBottom + (h + 0.5) * CVertDist)    'Staggered vert at 0.5CVertDist
                                    bRect.Y = CInt(Math.Min(bRect.Y, CInt(Ybottom - bRect.Height - 1)))
                                    TankSketchBMP.FillEllipse(MyBrush, bRect)       'Coils
                                    TankSketchBMP.DrawEllipse(MyPen, bRect) 'Outline
                                End If 'RHS
                                'RH/LH change to RHS if
                                bRect.X = CInt(ARLeftR - r * CHorzDist)
                                bRect.X = CInt(Math.Max(bRect.X, Xcenter))  'Don't let it penetrate Center
                                bRect.Y = CInt(ARBottom + h * CVertDist)
                                bRect.Y = CInt(Math.Min(bRect.Y, CInt(Ybottom - bRect.Height - 1)))  'Don't let a tube poke into the dish
                                TankSketchBMP.FillEllipse(MyBrush, bRect)       'Coils
                                TankSketchBMP.DrawEllipse(MyPen, bRect)     'Outline

                            End If 'I = 1

                        Next h  'Vertical plane
                        ' Flipping i after each ring swaps which side gets the full rows and which
                        ' gets the half-step staggered rows, so neighbouring rings alternate and
                        ' the section reads as a helix.
                        i = -i      'Swap for LHS RHS
                    Next r  'Horizontal plane
                    TubesOnVertical -= 1        'Put back

                End If 'Helical coils

                'Bayonet tubes
                If HeatVerticalTubes(DI) Then
                    If TubesOnHorizontal <= 0 And TubesOnVertical <= 0 Then Exit Sub
                    'Now we know there are sits for tubes
                    Dim JJ As Integer   'Save # vert tubes
                    ' JJ keeps the set row count because TubesOnVertical is forced to 2 here. Each
                    ' bayonet is drawn as an end circle at the top and bottom, joined by the shaft
                    ' drawn after the h loop.
                    JJ = TubesOnVertical
                    TubesOnVertical = 2 'Allow for one blank
                    Dim ARWidth, ARHeight As Integer    'Aspect ratio
                    ARWidth = Math.Max(2, CInt(TubeOD * MtoP))   'MAX is small hack to make sure 2px apart, so will have line
                    ARHeight = ARWidth      'Round
                    Dim CHorzDist, CVertDist As Double
                    'Spacings between tubes on horizontal trails
                    CHorzDist = Math.Abs(OuterOD - InnerID) / 2 - TubeOD   'Allow space for a rail and half a tube
                    If TubesOnHorizontal > 1 Then
                        CHorzDist = CHorzDist / (TubesOnHorizontal - 1)
                    Else
                        CHorzDist = 0
                    End If
                    CHorzDist = Math.Max(0, CHorzDist * MtoP)   'Can't <0
                    CVertDist = Math.Abs(HeightTo - HeightFrom) - 1.5 * TubeOD     'Allow space for 2 tube ODs and 1 gap of 0.5 td
                    If TubesOnVertical > 1 Then 'avoid /0
                        CVertDist = CVertDist / (TubesOnVertical - 1)     'dist between tubes on diagonal
                    Else
                        CVertDist = 0
                    End If
                    CVertDist = Math.Max(0, CVertDist * MtoP)   'Can't <0
                    bRect.Width = ARWidth       'Set rectangle to ellipse
                    bRect.Height = ARHeight

                    'Left to right dimensions LHS
                    Dim ARLeftL, ARLeftR, ARBottom As Integer
                    ARLeftL = CInt(Xcenter + CInt(-0.5 * OuterOD * MtoP))
                    ARLeftR = CInt(Xcenter + CInt((0.5 * OuterOD - TubeOD) * MtoP))
                    ARBottom = CInt(Ybottom - CInt(HeightTo * MtoP))

                    For r As Integer = 0 To TubesOnHorizontal - 1
                        For h As Integer = 0 To TubesOnVertical - 1

                            'OK, look at a tube LHS 
                            bRect.X = CInt(ARLeftL + r * CHorzDist)
                            bRect.X = CInt(Math.Min(bRect.X, CInt(Xcenter - bRect.Width)))      'Don't let it penetrate Center
                            bRect.Y = CInt(ARBottom + h * CVertDist)
                            bRect.Y = CInt(Math.Min(bRect.Y, CInt(Ybottom - bRect.Height - 1)))  'Don't let a tube poke into the dish
                            TankSketchBMP.FillEllipse(MyBrush, bRect)       'Coils
                            TankSketchBMP.DrawEllipse(MyPen, bRect)     'Outline
                            'RHS if necessary
                            If JJ > 1 Then  'Otherwise get over lapping 1/2 tubes
                                bRect.X = CInt(ARLeftR - r * CHorzDist)
                                bRect.X = CInt(Math.Max(bRect.X, Xcenter))
                                TankSketchBMP.FillEllipse(MyBrush, bRect)   'Coils
                                TankSketchBMP.DrawEllipse(MyPen, bRect) 'Outline
                            End If 'RHS tube
                        Next h 'vertical

                        bRectBF.Width = bRect.Width
                        ' The shaft is CVertDist tall and starts half a tube below the top circle,
                        ' so it runs between the centres of the two end circles.
                        bRectBF.Height = CInt(CVertDist)
                        bRectBF.X = CInt(ARLeftL + r * CHorzDist)
                        bRectBF.X = CInt(Math.Min(bRectBF.X, CInt(Xcenter - bRectBF.Width)))      'Don't let it penetrate Center
                        bRectBF.Y = CInt(ARBottom + 0.5 * TubeOD * MtoP)
                        bRectBF.Y = CInt(Math.Min(bRectBF.Y, CInt(Ybottom - bRectBF.Height - 1)))  'Don't let a tube poke into the dish
                        TankSketchBMP.FillRectangle(MyBrush, bRectBF)
                        ' Only the two side edges are outlined, so the shaft merges into the end
                        ' circles.
                        TankSketchBMP.DrawLine(MyPen, bRectBF.X, bRectBF.Y, bRectBF.X, bRectBF.Y + bRectBF.Height)
                        TankSketchBMP.DrawLine(MyPen, bRectBF.X + ARWidth, bRectBF.Y, bRectBF.X + ARWidth, bRectBF.Y + bRectBF.Height)
                        'Need a second set on RHS
                        If JJ > 1 Then  'Otherwise get over lapping 1/2 tubes
                            bRectBF.X = CInt(ARLeftR - r * CHorzDist)
                            bRectBF.X = CInt(Math.Max(bRectBF.X, Xcenter))
                            TankSketchBMP.FillRectangle(MyBrush, bRectBF)
                            TankSketchBMP.DrawLine(MyPen, bRectBF.X, bRectBF.Y, bRectBF.X, bRectBF.Y + bRectBF.Height)
                            TankSketchBMP.DrawLine(MyPen, bRectBF.X + ARWidth, bRectBF.Y, bRectBF.X + ARWidth, bRectBF.Y + bRectBF.Height)
                        End If

                    Next 'horizontal
                    ' Restored because the corkscrew and plate coil branches below read
                    ' TubesOnVertical.
                    TubesOnVertical = JJ    'Put back
                End If  'Bayonet tubes

                'Cork screws grey line bracketed by light grey lines
                If HeatCorkscrews(DI) Then

                    Dim ARWidth, ARLeftL, ARLeftR, ARBottom As Integer
                    Dim CVertDist As Double
                    ' Pass 0 lays a wide gray stroke and pass 1 a light gray stroke 4 px narrower
                    ' on top, leaving a 2 px gray edge on each side. E.g. a 10 px tube gives 10 px
                    ' of gray under 6 px of light gray.
                    For z As Integer = 0 To 1   'Only 2 colours and pixels
                        If z = 0 Then
                            MyPen.Width = Math.Max(3, CInt(TubeOD * MtoP))
                            MyPen.Color = cGray
                            ' AntiAlias stays set after this branch for anything drawn later in
                            ' the call.
                            TankSketchBMP.SmoothingMode = SmoothingMode.AntiAlias  'Thicker so does not matter
                        Else
                            MyPen.Width = Math.Max(1, CInt(TubeOD * MtoP) - 4)
                            MyPen.Color = cLightGray
                            TankSketchBMP.SmoothingMode = SmoothingMode.AntiAlias    'Thin so special lines needed
                        End If
                        MyPen.EndCap = LineCap.Round        'Round looks better
                        MyPen.StartCap = LineCap.Round
                        ' These become tube centre-line diameters, half a tube inside each loop
                        ' edge. The plate coil branch rereads the loop sizes, so it is not
                        ' affected.
                        InnerID = HeatIDInnerLoop(DI) + TubeOD / 2
                        OuterOD = HeatODOuterLoop(DI) - TubeOD / 2
                        ' Horizontal reach of each zigzag, half the centre-line annulus. E.g.
                        ' loops of 1.6 and 2.0 m with a 0.05 m tube give (1.975 - 1.625) / 2 =
                        ' 0.175 m.
                        Dim ThirdDia As Double = Math.Abs(OuterOD - InnerID) / 2
                        ARWidth = CInt(ThirdDia * MtoP)
                        If TubesOnVertical > 1 Then
                            ' Pitch of one zigzag. With several rows one tube OD is taken off the
                            ' span first. E.g. a 1.0 m span, 0.05 m tube and 4 rows give 0.2375 m,
                            ' 24 px at 100 px/m.
                            CVertDist = MtoP * (Math.Abs(HeightTo - HeightFrom - TubeOD) / TubesOnVertical)
                        Else
                            CVertDist = MtoP * Math.Abs(HeightTo - HeightFrom)
                        End If
                        For h As Integer = 0 To TubesOnVertical - 1
                            ARLeftL = CInt(Xcenter + CInt(-0.5 * OuterOD * MtoP))
                            ARLeftR = CInt(Xcenter + CInt(0.5 * OuterOD * MtoP) - ARWidth)
                            ARBottom = CInt(Ybottom - CInt(HeightTo * MtoP))
                            ' Each row is a chevron: lines from the outer edge at the row top and
                            ' row bottom meet ARWidth inwards at mid-row.
                            TankSketchBMP.DrawLine(MyPen, ARLeftL, CInt(ARBottom + h * CVertDist), ARLeftL + ARWidth, CInt(ARBottom + (h + 0.5) * CVertDist))    'Line to the right
                            TankSketchBMP.DrawLine(MyPen, ARLeftL, CInt(ARBottom + (h + 1) * CVertDist), ARLeftL + ARWidth, CInt(ARBottom + (h + 0.5) * CVertDist))   'Lower line to the right
                            ' Right-hand chevrons are drawn only when there is more than one
                            ' horizontal tube set.
                            If TubesOnHorizontal > 1 Then
                                TankSketchBMP.DrawLine(MyPen, ARLeftR + ARWidth, CInt(ARBottom + h * CVertDist), ARLeftR, CInt(ARBottom + (h + 0.5) * CVertDist))    'Line to the Left
                                TankSketchBMP.DrawLine(MyPen, ARLeftR + ARWidth, CInt(ARBottom + (h + 1) * CVertDist), ARLeftR, CInt(ARBottom + (h + 0.5) * CVertDist))   'Lower line to the left
                            End If

                        Next
                    Next z
                End If 'corkscrews

                'Plate coils
                If HeatPlateCoils(DI) Then

                    'Check outside first
                    If TubesOnVertical > 0 Then     'Fill in gaps
                        ' One set row draws the left plate only. More than one row adds the right
                        ' plate in the next block.
                        InnerID = HeatIDInnerLoop(DI)   'Onscreen distances
                        OuterOD = HeatODOuterLoop(DI)
                        Dim PlateWidth, PlateHeight As Integer   'Plate height = full screen height, since plate is wall to wall vertical
                        Dim PlateLeft, PlateTop As Integer
                        Dim LineWidth As Double
                        LineWidth = Math.Abs(OuterOD - InnerID) / 2  'width of plate at the mid height point
                        PlateWidth = CInt(LineWidth * MtoP)      'width in pixels
                        ' Plate height is the clearance span, never more than VesselHeight. E.g. a
                        ' 1.0 m span at 100 px/m gives 100 px.
                        PlateHeight = CInt(Math.Min(VesselHeight(DI), Math.Max((Math.Abs(HeightTo - HeightFrom)), 0)) * MtoP)  '= height or a screen dish height, must be >=0
                        PlateLeft = CInt(Xcenter - 0.5 * OuterOD * MtoP)      'Left edge on screen
                        ' The top edge sits at the higher of the two clearances.
                        PlateTop = CInt(Ybottom - CInt(Math.Max(HeightTo, HeightFrom) * MtoP))
                        MySpriteRectangle = New Rectangle(PlateLeft, PlateTop, PlateWidth, PlateHeight)
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Baffles.PbBaffleFlat.BackgroundImage
                        MySprite = KM_Buffer.PbBuffer.BackgroundImage
                        TankSketchBMP.DrawImage(MySprite, MySpriteRectangle)    'The internals of the image get drawn here
                    End If
                    If TubesOnVertical > 1 Then
                        InnerID = HeatIDInnerLoop(DI)   'Onscreen distances
                        OuterOD = HeatODOuterLoop(DI)
                        Dim PlateWidth, PlateHeight As Integer   'Plate height = full screen height, since plate is wall to wall vertical
                        Dim PlateLeft, PlateTop As Integer
                        Dim LineWidth As Double
                        LineWidth = Math.Abs(OuterOD - InnerID) / 2  'width of plate at the mid height point
                        ' The negative width makes the rectangle run leftwards from the right-hand
                        ' loop edge, so the right plate sits inside that edge.
                        PlateWidth = CInt(LineWidth * MtoP) * -1   'width in pixels '* -1 so goes left from RHS
                        PlateHeight = CInt(Math.Min(VesselHeight(DI), Math.Max((Math.Abs(HeightTo - HeightFrom)), 0)) * MtoP)  '= height or a screen dish height, must be >=0
                        PlateLeft = CInt(Xcenter + 0.5 * OuterOD * MtoP)      'Left edge on screen RHS of center (draws to left)
                        PlateTop = CInt(Ybottom - CInt(Math.Max(HeightTo, HeightFrom) * MtoP))
                        MySpriteRectangle = New Rectangle(PlateLeft, PlateTop, PlateWidth, PlateHeight)
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Baffles.PbBaffleFlat.BackgroundImage
                        MySprite = KM_Buffer.PbBuffer.BackgroundImage
                        TankSketchBMP.DrawImage(MySprite, MySpriteRectangle)    'The internals of the image get drawn here
                    End If

                End If

            End If 'HeatInternals

            End Using
            End Using

        End If 'Cylindrical

    End Sub 'DrawHeatExchangers
#End Region 'Heat exchangers

#Region "Spargers"
    ''' <summary>
    ''' Draws up to four sparger sets of vessel DI, one pass per family: image spargers, dip tubes,
    ''' porous plates, then straight pipes. Later families paint over earlier ones.
    ''' </summary>
    Sub DrawSpargers(DI As Integer, ThePen As Pen, WhereTo As Integer)

        TankSketchBMP.SmoothingMode = SmoothingMode.HighSpeed 'Don't see what that does

        If GasDispersion(DI) Then

            'Spargers
            If SpargerDesignAuto(DI) And SpargerDiameter(0, DI) <= 0 Then DesignSparger(DI, GasMainImpeller(DI))

            'Common spargers
            For i As Integer = 0 To 3
                If SpargerSet(i, DI) Then
                    Dim SpargerType As String = SpargerStyle(i, DI)
                    Dim NoZero As Boolean = False           'Assum Zero
                    Dim SpacingSpargers As Double = 0       'Zero
                    Select Case SpargerType
                        Case "Ringsparger", "1/3 Ring", "1/4 Ring", "1/5 Ring"
                            KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Spargers.PbSpargerRing.BackgroundImage
                            NoZero = True
                            ' At least one copy is always drawn, even with a count of zero.
                            ' Spacing is spread over count - 1 gaps only when there are two or
                            ' more. E.g. first 0.2 m, last 0.8 m and 4 copies give 0.2 m apart.
                            Dim NumberOfSpargersPart As Integer = Math.Max(1, SpargerCount(i, DI))
                            If NumberOfSpargersPart > 1 Then
                                SpacingSpargers = (SpargerOffBottomLast(i, DI) - SpargerOffBottomFirst(i, DI)) / (SpargerCount(i, DI) - 1)
                            End If
                        Case "Pipe Sparger"
                            If SpargerDirection(i, DI) = "Down" Then
                                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Spargers.PbSpargerPipeDown.BackgroundImage
                            Else
                                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Spargers.PbSpargerPipe.BackgroundImage
                            End If
                            NoZero = True
                            Dim NumberOfSpargersPart As Integer = Math.Max(1, SpargerCount(i, DI))
                            If NumberOfSpargersPart > 1 Then
                                SpacingSpargers = (SpargerOffBottomLast(i, DI) - SpargerOffBottomFirst(i, DI)) / (SpargerCount(i, DI) - 1)
                            End If
                        Case "Bottle Cap"
                            KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Spargers.PbSpargerBottleCap.BackgroundImage
                            NoZero = True
                            Dim NumberOfSpargersPart As Integer = Math.Max(1, SpargerCount(i, DI))
                            If NumberOfSpargersPart > 1 Then
                                SpacingSpargers = (SpargerOffBottomLast(i, DI) - SpargerOffBottomFirst(i, DI)) / (SpargerCount(i, DI) - 1)
                            End If
                        Case "Quad Sparger"
                            KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Spargers.PbSpargerQuad.BackgroundImage
                            NoZero = True
                            Dim NumberOfSpargersPart As Integer = Math.Max(1, SpargerCount(i, DI))
                            If NumberOfSpargersPart > 1 Then
                                SpacingSpargers = (SpargerOffBottomLast(i, DI) - SpargerOffBottomFirst(i, DI)) / (SpargerCount(i, DI) - 1)
                            End If
                    End Select
                    If NoZero Then
                        For j As Integer = 0 To CInt(Math.Max(1, SpargerCount(i, DI))) - 1

                            'Height
                            Dim ARHeight As Double
                            ' ARHeight holds the horizontal size and ARWidth the vertical one. The
                            ' rectangle below takes them in that order.
                            ARHeight = SpargerDiameter(i, DI)       'Screen height and width = ID
                            ARHeight = CInt(ARHeight * MtoP)    'Onscreen Height and Width
                            ' The vertical size follows the image's own aspect ratio. E.g. a 0.5 m
                            ' sparger with a 200 x 40 px image gives 0.1 m, so 50 x 10 px at 100
                            ' px/m.
                            Dim ARWidth As Double

                            'Width
                            ARWidth = SpargerDiameter(i, DI) * ConvertDbl((KM_Buffer.PbBuffer.BackgroundImage.Height)) / ConvertDbl(KM_Buffer.PbBuffer.BackgroundImage.Width)  'Calculates an oval for the GIF
                            ARWidth = CInt(ARWidth * MtoP)

                            'Left
                            Dim ARLeft As Double
                            ' The left edge is the sparger centre offset SpargerOCDF less half its
                            ' diameter.
                            ARLeft = -SpargerDiameter(i, DI) / 2 + SpargerOCDF(i, DI)   'Screen left
                            ARLeft = CInt(Xcenter + ARLeft * MtoP - 1)      'Raise left a pixel

                            'Top
                            Dim ARTop As Double
                            ARTop = SpargerOffBottomFirst(i, DI) + j * SpacingSpargers      'Screen Bottom
                            ' Subtracting the image height puts the bottom of the image at the
                            ' off-bottom height.
                            ARTop = CInt(Ybottom - ARTop * MtoP - ARWidth)
                            ' Downward pipe spargers are lifted one more image height, while
                            ' upward ring spargers and bottle caps are lowered one. Only the exact
                            ' "Ringsparger" style is shifted, not the partial rings.
                            If SpargerType = "Pipe Sparger" And SpargerDirection(i, DI) = "Down" Then
                                ARTop -= ARWidth
                            End If
                            If SpargerType = "Ringsparger" And SpargerDirection(i, DI) = "Up" Then
                                ARTop += ARWidth
                            End If
                            If SpargerType = "Bottle Cap" Then
                                ARTop += ARWidth
                            End If
                            'Screen top and left
                            'Has to be top left of image, Cstm images fail
                            MySpriteRectangle = New Rectangle(CInt(ARLeft), CInt(ARTop), CInt(ARHeight), CInt(ARWidth))     'build the sprite into memory, ready to be drawn
                            MySprite = KM_Buffer.PbBuffer.BackgroundImage
                            TankSketchBMP.DrawImage(MySprite, MySpriteRectangle)

                        Next
                    End If
                End If

            Next

            'Dip tubes
            For i As Integer = 0 To 3
                If SpargerSet(i, DI) Then

                    Dim SpargerType As String = SpargerStyle(i, DI)
                    If SpargerType = "Dip Tube" Then
                        KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Baffles.PbBaffleRoundPipe.BackgroundImage

                        'Height
                        Dim ARHeight As Double
                        ' The dip tube runs from the top of the straight side down to the first
                        ' off-bottom height.
                        ARHeight = StraightSide(0, DI) + BottomDepth(DI) - SpargerOffBottomFirst(i, DI)   'Screen height and width = ID
                        ARHeight = CInt(ARHeight * MtoP)    'Onscreen Height and Width

                        'Top
                        Dim ARTop As Double
                        ARTop = BottomDepth(DI) + StraightSide(0, DI)      'Screen Bottom
                        ' The 3 px lift moves the whole tube, so its lower end stops about 3 px
                        ' above the off-bottom point.
                        ARTop = CInt(Ybottom - ARTop * MtoP) - 3

                        'Width
                        Dim ARWidth As Double
                        If SpargerDiameter(i, DI) > 0 Then
                            ARWidth = SpargerDiameter(i, DI)
                        Else
                            ' With no diameter set, the tube is drawn at 4% of
                            ' VesselDrawBeamBottom.
                            ARWidth = VesselDrawBeamBottom(DI) * 0.04
                        End If
                        ARWidth = CInt(ARWidth * MtoP)

                        'Left
                        Dim ARLeft As Double
                        ARLeft = SpargerOCDF(i, DI)
                        ' Centres the tube on SpargerOCDF.
                        ARLeft = CInt(Xcenter + ARLeft * MtoP - ARWidth / 2)      'Fix up to pixels

                        MySpriteRectangle = New Rectangle(CInt(ARLeft), CInt(ARTop), CInt(ARWidth), CInt(ARHeight))     'build the sprite into memory, ready to be drawn
                        MySprite = KM_Buffer.PbBuffer.BackgroundImage
                        TankSketchBMP.DrawImage(MySprite, MySpriteRectangle)
                    End If
                End If

            Next

            'Porous plates
            For i As Integer = 0 To 3

                If SpargerSet(i, DI) Then
                    Dim SpargerType As String = SpargerStyle(i, DI)
                    If SpargerType = "Porous Plate" Then

                        'Sparger plates condition
                        Dim BaffleLineWidth As Integer = 5  'base line width pixels
                        ThePen.Width = BaffleLineWidth     'Base line width (not more significant)
                        ThePen.Color = Color.Gray
                        Dim SoH, SoL, SHH, P1, P2 As Double
                        SoH = SpargerDiameter(i, DI) / 2 + SpargerOCDF(i, DI)      'Sparger on the RHS of 0
                        SoL = -SpargerDiameter(i, DI) / 2 + SpargerOCDF(i, DI)    'SOL is already -ve
                        SHH = SpargerOffBottomFirst(i, DI)
                        P1 = SHH
                        Dim N1 As Integer = Math.Max(1, SpargerCount(i, DI))      'avoid / 0
                        Dim SN1 As Double
                        If N1 > 1 Then
                            SN1 = (SpargerOffBottomLast(i, DI) - SpargerOffBottomFirst(i, DI)) / (N1 - 1)
                        Else
                            SN1 = 0
                        End If
                        ' Each plate is a 5 px gray line overdrawn by a 3 px dark gray one,
                        ' leaving a 1 px gray rim. The pen is reset each pass because the second
                        ' stroke leaves it narrow and dark. ThePen belongs to the caller and keeps
                        ' the last width and colour afterwards.
                        For j As Integer = 0 To N1 - 1  'Bottom - 1
                            BaffleLineWidth = 5  'base line width pixels
                            ThePen.Width = BaffleLineWidth     'Base line width (not more significant)
                            ThePen.Color = Color.Gray
                            P1 = SHH + j * SN1
                            LineInM(SoH, P1, SoL, P1, ThePen, WhereTo)
                            BaffleLineWidth = 3  'base line width pixels
                            ThePen.Width = BaffleLineWidth     'Base line width (not more significant)
                            ThePen.Color = Color.DarkGray
                            LineInM(SoH, P1, SoL, P1, ThePen, WhereTo)
                        Next

                    End If
                End If

            Next

            'Pipe Spargers
            For i As Integer = 0 To 3
                If SpargerSet(i, DI) Then
                    Dim SpargerType As String = SpargerStyle(i, DI)
                    If SpargerType = "Straight Pipe" Then
                        ' The width is forced odd so each 2 px step keeps the stroke centred, with
                        ' a 1 px rim per colour. E.g. a 0.1 m pipe at 100 px/m gives 11, 9 and 7
                        ' px.
                        Dim sbd As Integer = CInt(SpargerDiameter(i, DI) * MtoP / 2)    'Calc's half width
                        sbd = (sbd * 2) + 1             'and make odd
                        ThePen.Width = sbd           'Big
                        ThePen.Color = Color.Gray
                        Dim SoH, SoL, SHH, P1, P2 As Double
                        SoH = SpargerOCDF(i, DI)     'Centered at 0
                        SoL = SpargerOCDF(i, DI)     'Centered at 0
                        SHH = SpargerOffBottomFirst(i, DI)
                        P1 = 0
                        ' The pipe runs vertically from its off-bottom height down to zero, at x =
                        ' SpargerOCDF.
                        LineInM(SoH, SHH, SoL, P1, ThePen, WhereTo)
                        sbd -= 2            ' Reduce width by 2 pixcels each time
                        ThePen.Width = sbd     'Default
                        ThePen.Color = Color.DarkGray
                        LineInM(SoH, SHH, SoL, P1, ThePen, WhereTo) 'Line it to real life
                        LineInM(SoH, SHH, SoL, P1, ThePen, WhereTo)
                        sbd -= 2      'Smaller.
                        ThePen.Width = sbd
                        ThePen.Color = Color.LightGray
                        LineInM(SoH, SHH, SoL, P1, ThePen, WhereTo)
                    End If
                End If
            Next
        End If

    End Sub 'DrawSpargers
#End Region 'Spargers

    ''' <summary>
    ''' Draws each sparger set as plain 3 px horizontal lines of its diameter, centred on the axis.
    ''' SpargerOCDF and SpargerStyle are not read, and sets with a count of zero or less are
    ''' skipped.
    ''' </summary>
    Sub DrawSpargersBackup(DI As Integer, ThePen As Pen, WhereTo As Integer)

        TankSketchBMP.SmoothingMode = SmoothingMode.HighSpeed 'Don't see what that does

        If GasDispersion(DI) Then

            'Spargers
            For i As Integer = 0 To 3
                Dim IRad, ORad As Double

                If SpargerSet(i, DI) And SpargerCount(i, DI) > 0 Then
                    Dim sbd As Integer = 3      '7 is max width, 13 is max height
                    ThePen.Width = sbd           'Default
                    IRad = SpargerDiameter(i, DI) / 2    'Sparger in Rad
                    ORad = -IRad      'IRad is +ve symmetric  'Sparger in Rad

                    Dim SoB0, Spcing As Double   'Base is offbottom 1, chans are offbottom 2 - 1 divided by number of sparg minus 1
                    SoB0 = SpargerOffBottomFirst(i, DI)      'Base
                    'Spacing between spargers down the pipe
                    If SpargerCount(i, DI) > 1 Then  'avoid /0
                        Spcing = (SpargerOffBottomLast(i, DI) - SpargerOffBottomFirst(i, DI)) / (SpargerCount(i, DI) - 1)
                    Else
                        Spcing = 0
                    End If
                    For j As Integer = 0 To SpargerCount(i, DI) - 1 'Number of spargers j
                        Dim P1 = SoB0 + j * Spcing      'Add spacing away from base height
                        LineInM(IRad, P1, ORad, P1, ThePen, WhereTo)
                    Next
                End If
            Next 'sparger

        End If

    End Sub 'DrawSpargersBackup

#End Region 'Pipes and pumps and tees

End Module
