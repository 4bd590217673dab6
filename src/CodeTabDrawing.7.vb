Option Explicit On

Partial Module CodeTabDrawing


    Sub DrawStages(ByVal DI As Integer, ByVal ThePen As Pen, ByVal WhereTo As Integer)

        Dim RadIn, RadOut As Double

        Dim PenDivider As System.Drawing.Pen = New Pen(cTsOutline, 2)
        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed

        ' No dividers are drawn in horizontal cylindrical vessels.
        If StageDividers(DI) = False Or VesselStyle(DI) = "Cylindrical - Horizontal" Then
            PenDivider.Dispose()
            Exit Sub
        End If
        Dim jStage As Integer
        For jStage = 0 To 3
            If StagesSet(jStage, DI) = True And StagesNrDividers(jStage, DI) > 0 Then
                Dim Th As Integer
                ' At least 1 px wide; a 0.012 m plate at 250 px/m gives 3 px.
                Th = CInt(Math.Max(1, StagesDividerThickness(jStage, DI) * MtoP))
                PenDivider.Width = Th
                'Draw this stage's dividers
                RadOut = StagesDividerOD(jStage, DI) / 2
                RadIn = StagesDividerID(jStage, DI) / 2
                Dim Ybot, Dy, Y As Double
                Ybot = StagesDividerOffBottomFirst(jStage, DI)
                If StagesNrDividers(jStage, DI) > 1 Then
                    ' Dividers are evenly spaced from first to last. For example, 0.5 to 2.0 m
                    ' with 4 dividers gives Dy = 0.5. A single divider uses Dy = 0 to avoid
                    ' dividing by zero.
                    Dy = (StagesDividerOffBottomLast(jStage, DI) - StagesDividerOffBottomFirst(jStage, DI)) / (StagesNrDividers(jStage, DI) - 1)
                Else
                    Dy = 0.0
                End If
                Dim I As Integer
                For I = 0 To StagesNrDividers(jStage, DI) - 1
                    Y = Ybot + I * Dy
                    ' Mirrored segments from RadIn to RadOut leave the centre between -RadIn and
                    ' RadIn open.
                    LineInM(RadOut, Y, RadIn, Y, PenDivider, WhereTo)        'divider to the right
                    LineInM(-RadOut, Y, -RadIn, Y, PenDivider, WhereTo)      'divider to the left
                Next I
            End If
        Next jStage
        PenDivider.Dispose()

    End Sub


    Sub DrawDraftTube(ByVal DI As Integer, ByVal ThePen As Pen, ByVal WhereTo As Integer)

        Dim RadInBot, RadInTop As Double

        Dim PenDraftTube As System.Drawing.Pen = New Pen(cDarkGray, 2)

        If DraftTube(DI) Then
            Dim Th, jDraftTube As Integer
            Dim YTop, YBot As Double
            For jDraftTube = 0 To 3
                If DraftTubeSet(jDraftTube, DI) Then
                    Th = CInt(Math.Max(1, DraftTubesWallThickness(jDraftTube, DI) * MtoP))
                    PenDraftTube.Width = Th
                    PenDraftTube.Color = cDarkGray
                    RadInBot = DraftTubesIDBottom(jDraftTube, DI) / 2
                    RadInTop = DraftTubesIDTop(jDraftTube, DI) / 2
                    YBot = DraftTubesOffBottom(jDraftTube, DI)
                    YTop = YBot + DraftTubesHeight(jDraftTube, DI)
                    'Draw this Draft-Tube
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                    LineInM(RadInBot, YBot, -RadInBot, YBot, PenDarkGrayDashed, WhereTo)        'ring at bottom of draft tube
                    LineInM(RadInTop, YTop, -RadInTop, YTop, PenDarkGrayDashed, WhereTo)        'ring at Top of draft tube

                    ' The walls slope when the top and bottom IDs differ, so they are antialiased;
                    ' the rings stay HighSpeed.
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

                    LineInM(RadInBot, YBot, RadInTop, YTop, PenDraftTube, WhereTo)  'R.H. draft-tube wall
                    ' Negating the radii mirrors the same wall to the left side.
                    RadInBot = -RadInBot
                    RadInTop = -RadInTop
                    LineInM(RadInBot, YBot, RadInTop, YTop, PenDraftTube, WhereTo)  'L.H. draft-tube wall
                End If
            Next jDraftTube
        End If
        PenDraftTube.Dispose()

    End Sub


    Sub DrawSurfaceVortex(ByVal DI As Integer, ByVal ThePen As Pen, ByVal WhereTo As Integer)

        Dim jPixelTopVortex As Integer = 0
        Dim jPixelBottomVortex As Integer = 0

        DrawSurfaceVortex(DI, ThePen, WhereTo, jPixelTopVortex, jPixelBottomVortex)

    End Sub

    ''' <summary>
    ''' The outputs are only written when the vortex is actually drawn.
    ''' </summary>
    Sub DrawSurfaceVortex(ByVal DI As Integer, ByVal ThePen As Pen, ByVal WhereTo As Integer,
                          ByRef jPixelTopVortex As Integer, ByRef jPixelBottomVortex As Integer)

        ' Nothing is drawn when the calculation failed, the depth is under 1 mm, or DI = 2.
        If (VortexCalcOkAD(DI) = False Or VortexDepthAD(DI) < 0.001 Or DI = 2) Then Exit Sub
        If AppMain.TsDrawSurfaceVortex.Checked = False Then Exit Sub       'Surface vortex not drawn

        Dim xp, yp As Double
        Dim pP1(2) As Point
        Dim pP2(4) As Point
        Dim jBaffle As Integer
        Dim BaffleOffCenter As Double = DriveOffCenter(0, DI)
        ' The vortex column spans BaffleOffCenter plus or minus 0.5*PZW. For example, a 0.1 m
        ' shaft and 0.4 m depth give Max(0.09, 0.08) = 0.09; a 0.5 m offset in a 2 m vessel scales
        ' that by 0.75.
        Dim PZW As Double = Math.Max(0.9 * ShaftDiameter(0, DI), 0.2 * VortexDepthAD(DI)) *
            (1 - BaffleOffCenter / VesselT(0, DI))    'Half width of ZW in m
        Dim VortexDepthUnderNozzleZW As Double =
            InterpolateLinearLimited(VortexDepthAD(DI) / VesselT(0, DI), 0, 0, 0.5,
            0.5 * PZW)                              'creates a small vortex column until level height is double jet-level height above nozzle
        ' The two parts always add up to VortexDepthAD, so the tip reaches exactly the full vortex
        ' depth.
        Dim VortexDepthOutsideNozzleZW As Double = VortexDepthAD(DI) - VortexDepthUnderNozzleZW
        Dim HorizontalDepthFactor As Double = 0.2       'compensates for the depth
        If DrawWithColors Then
            ThePen.Color = cTsVortexShape
            ThePen.Width = 2
        Else
            ThePen.Color = cGray
            ThePen.Width = 2
        End If
        ' Each matching baffle narrows PZW by 0.6 again, so two drawdown baffles give 0.36. The
        ' outside depth keeps the value computed from the first PZW.
        For jBaffle = 0 To 3
            If BaffleSet(jBaffle, DI) = True AndAlso BaffleStyle(jBaffle, DI) = "Flat - Drawdown" Then
                BaffleOffCenter = -0.2 * VesselT(0, DI)
                PZW = 0.6 * PZW
                VortexDepthUnderNozzleZW = InterpolateLinearLimited(VortexDepthAD(DI) / VesselT(0, DI), 0, 0, 0.5,
                                                                    0.5 * PZW)
            End If
        Next jBaffle
        ' For example, Bm = 1.0, no offset and PZW = 0.1 give (0.5 - 0 - 0.05)/2 = 0.225.
        Dim PWidthJets As Double = (Bm / 2 - Math.Abs(BaffleOffCenter) - 0.5 * PZW) / 2    'Length of vertical arrows near the ZW
        'Point 0, upper left, top of vortex curve
        xp = -Bm / 2
        yp = LevelOperating(DI) + VortexDepthAD(DI) * HorizontalDepthFactor
        ' After this call xp and yp are used as pixel coordinates.
        ConvertPointFromMtoPx(xp, yp)
        pP1(0).X = CInt(xp)
        ' Clamped at 0 so the curve never starts above the top edge of the bitmap.
        pP1(0).Y = Math.Max(0, CInt(yp))
        'Point 1, Upper left, Bottom of vortex curve
        xp = BaffleOffCenter - PWidthJets - Math.Max(0, BaffleOffCenter) * 0.2
        yp = LevelOperating(DI)
        ConvertPointFromMtoPx(xp, yp)
        pP1(1).X = CInt(xp)
        pP1(1).Y = CInt(yp)
        'Point 2, Bottom point of vortex curve
        xp = -0.5 * PZW + BaffleOffCenter
        yp = LevelOperating(DI) - VortexDepthOutsideNozzleZW
        ConvertPointFromMtoPx(xp, yp)
        pP1(2).X = CInt(xp)
        pP1(2).Y = CInt(yp)
        TankSketchBMP.DrawCurve(ThePen, pP1)

        'Point 0, upper right, Top of vortex curve
        xp = Bm / 2
        yp = LevelOperating(DI) + VortexDepthAD(DI) * HorizontalDepthFactor
        ConvertPointFromMtoPx(xp, yp)
        pP1(0).X = CInt(xp)
        pP1(0).Y = Math.Max(0, CInt(yp))
        ' The clamped top pixel row is returned to the caller; it stays unchanged when the sub
        ' exits early.
        jPixelTopVortex = Math.Max(0, CInt(yp))
        'Point 1, Upper right, Bottom of vortex curve
        xp = BaffleOffCenter + PWidthJets - Math.Min(0, BaffleOffCenter) * 0.2
        yp = LevelOperating(DI)
        ConvertPointFromMtoPx(xp, yp)
        pP1(1).X = CInt(xp)
        pP1(1).Y = CInt(yp)
        'Point 2, Bottom point of vortex curve
        xp = 0.5 * PZW + BaffleOffCenter
        yp = LevelOperating(DI) - VortexDepthOutsideNozzleZW
        ConvertPointFromMtoPx(xp, yp)
        pP1(2).X = CInt(xp)
        pP1(2).Y = CInt(yp)
        TankSketchBMP.DrawCurve(ThePen, pP1)

        'LEFT part
        xp = -0.5 * PZW + BaffleOffCenter        'top point of vortex curve
        yp = LevelOperating(DI) - VortexDepthOutsideNozzleZW
        ConvertPointFromMtoPx(xp, yp)
        pP2(0).X = CInt(xp)
        pP2(0).Y = CInt(yp)

        xp = -0.3 * PZW + BaffleOffCenter        '2nd point of vortex surface curve
        ' 70% of the column depth at 0.3*PZW rounds the tip instead of forming a V.
        yp = LevelOperating(DI) - VortexDepthOutsideNozzleZW - 0.7 * VortexDepthUnderNozzleZW
        ConvertPointFromMtoPx(xp, yp)
        pP2(1).X = CInt(xp)
        pP2(1).Y = CInt(yp)

        xp = BaffleOffCenter        'bottom point of vortex surface curve
        yp = LevelOperating(DI) - VortexDepthOutsideNozzleZW - VortexDepthUnderNozzleZW
        ConvertPointFromMtoPx(xp, yp)
        pP2(2).X = CInt(xp)
        pP2(2).Y = CInt(yp)
        ' The pixel row of the vortex tip is returned to the caller.
        jPixelBottomVortex = CInt(yp)

        'RIGHT part
        xp = 0.3 * PZW + BaffleOffCenter        '4th point of vortex surface curve
        yp = LevelOperating(DI) - VortexDepthOutsideNozzleZW - 0.7 * VortexDepthUnderNozzleZW
        ConvertPointFromMtoPx(xp, yp)
        pP2(3).X = CInt(xp)
        pP2(3).Y = CInt(yp)

        xp = 0.5 * PZW + BaffleOffCenter        'top point of vortex curve
        yp = LevelOperating(DI) - VortexDepthOutsideNozzleZW
        ConvertPointFromMtoPx(xp, yp)
        pP2(4).X = CInt(xp)
        pP2(4).Y = CInt(yp)
        TankSketchBMP.DrawCurve(ThePen, pP2)


    End Sub


    Sub DrawLiquidLevel(ByVal DI As Integer, ByVal ThePen As Pen, ByVal WhereTo As Integer)

        Dim xp1, xp2, xp3, yp1, yp2 As Double
        Dim ctrl As Integer = 2
        If HorizontalVessel(DI) Then
            ctrl = 3
        End If

        ' The vortex is drawn first because it sets the colour and width of ThePen, which are
        ' overwritten just below.
        DrawSurfaceVortex(DI, ThePen, WhereTo)

        If DrawWithColors Then
            ThePen.Color = cTsLiquidLevel
            ThePen.Width = 2
        Else
            ThePen.Color = cGray
            ThePen.Width = 1
        End If

        'Operating level
        yp1 = Math.Min(LevelOperating(DI), VesselHeight(DI) - 2 / MtoP)  'the yp2 may not be higher that .....m1P
        yp2 = yp1
        xp1 = xLeftMostVesselWallPixel(yp1, ctrl)  'in pixel
        xp2 = xRightMostVesselWallPixel(yp1, ctrl)  'in pixel
        ' In a nearly full horizontal vessel the line is shortened 3 px at each end and lowered 1
        ' px so it does not cover the outline.
        If HorizontalVessel(DI) _
           And LevelOperating(DI) >= VesselT(0, DI) - 2 / MtoP Then          'do not cover bottom with liquid level height
            LineInM(xp1 + 3 / MtoP, yp1 - 1 / MtoP, xp2 - 3 / MtoP, yp2 - 1 / MtoP, ThePen, WhereTo)  'a little shorter than the full width
        Else
            LineInM(xp1, yp1, xp2, yp2, ThePen, WhereTo)  'operating liquid level
        End If

        'Gassed-operating level if required
        If GasDispersion(DI) And GassedOperatingLevel(DI) > LevelOperating(DI) Then
            If DrawWithColors Then
                ThePen.Color = CTsGassedLiquidLevel
            Else
                ThePen.Color = cBlack
            End If
            ' DashStyle stays set on the caller's pen after this sub returns.
            ThePen.DashStyle = Drawing2D.DashStyle.Dot
            yp1 = Math.Min(GassedOperatingLevel(DI), VesselHeight(DI) - 2 / MtoP)  'the yp2 may not be higher that .....m1P
            yp2 = yp1
            xp1 = xLeftMostVesselWallPixel(yp1, ctrl)  'in pixel
            xp2 = xRightMostVesselWallPixel(yp1, ctrl)  'in pixel
            LineInM(xp1, yp1, xp2, yp2, ThePen, WhereTo)  'gassed liquid level
        End If

        ' Only drawn for heights above 0 and up to the vessel height.
        If AdditionalLevelIndicator1(DI) > 0 And AdditionalLevelIndicator1(DI) <= VesselHeight(DI) Then
            ThePen.Color = cGray
            ThePen.DashStyle = Drawing2D.DashStyle.Dot
            yp1 = Math.Min(AdditionalLevelIndicator1(DI), VesselHeight(DI) - 2 / MtoP)  'the yp2 may not be higher that .....m1P
            yp2 = yp1
            xp1 = xLeftMostVesselWallPixel(yp1, ctrl)  'in pixel
            xp2 = xRightMostVesselWallPixel(yp1, ctrl)  'in pixel
            LineInM(xp1, yp1, xp2, yp2, ThePen, WhereTo)  'additional level indicator
        End If

        If AdditionalLevelIndicator2(DI) > 0 And AdditionalLevelIndicator2(DI) <= VesselHeight(DI) Then
            ThePen.Color = cGray
            ThePen.DashStyle = Drawing2D.DashStyle.Dot
            yp1 = Math.Min(AdditionalLevelIndicator2(DI), VesselHeight(DI) - 2 / MtoP)  'the yp2 may not be higher that .....m1P
            yp2 = yp1
            xp1 = xLeftMostVesselWallPixel(yp1, ctrl)  'in pixel
            xp2 = xRightMostVesselWallPixel(yp1, ctrl)  'in pixel
            LineInM(xp1, yp1, xp2, yp2, ThePen, WhereTo)  'additional level indicator
        End If

        If SolidSuspension(DI) And DrawSolidsLines Then
            'LEVEL OF CLOUD HEIGHT 
            yp1 = SolidsCloudHeightInMeter(DI)          'Height of the cloud
            If yp1 > 0 Then
                If DrawWithColors Then
                    ThePen.Color = CTsCloudHeight
                Else
                    ThePen.Color = cGray
                End If
                ThePen.DashStyle = Drawing2D.DashStyle.DashDotDot
                yp2 = yp1
                xp1 = xLeftMostVesselWallPixel(yp1, ctrl)  'in pixel
                xp2 = xRightMostVesselWallPixel(yp1, ctrl)  'in pixel
                LineInM(xp1, yp1, xp2, yp2, ThePen, WhereTo)  'cloud height
            End If
        End If

        If SolidSuspension(DI) And DrawSolidsLines Then
            'level of the Settled Solids Bed
            yp1 = Math.Max(0, SettledBedLevel(1.5 * SolidVolume(DI), DI))
            yp1 = Math.Min(yp1, LevelOperating(DI))             'may not be higher than the operating Level
            If yp1 > 0 Then
                If DrawWithColors Then
                    ThePen.Color = CTsSettledSolids
                Else
                    ThePen.Color = cGray
                End If
                ThePen.DashStyle = Drawing2D.DashStyle.DashDot
                yp2 = yp1
                xp1 = xLeftMostVesselWallPixel(yp1, ctrl)  'in pixel
                xp2 = xRightMostVesselWallPixel(yp1, ctrl)  'in pixel
                LineInM(xp1, yp1, xp2, yp2, ThePen, WhereTo)  'settled solids bed
            End If
        End If
    End Sub


    Sub DrawFloor(ByVal DI As Integer, ByVal ThePen As Pen, ByVal WhereTo As Integer)

        If DrawFloorRequired(DI, WhereTo) = False Then Exit Sub
        Dim penWhite As System.Drawing.Pen = New Pen(cWhite, 2)

        'DRAW FLOOR
        Dim Fx, Fy, Fs, DrawRad As Double
        Dim jFlPix, mxPix As Integer

        ' 0.53 of the widest beam makes the floor 6% wider than the vessel; a 2 m beam gives plus
        ' or minus 1.06 m.
        DrawRad = 0.53 * Math.Max(VesselDrawBeamBottom(DI), VesselDrawBeamTopHead(DI))
        jFlPix = -2                     'Start drawing a floor 2 pixels below "absolute" bottom    
        If BottomStyle(DI).Contains("Conical") Or BottomStyle(DI).Contains("Angled") Then
            jFlPix = 0
        End If

        penWhite.Color = cWhite
        penWhite.Width = 2
        mxPix = jFlPix - 2
        Dim jLine As Integer
        ' 49 white lines, from jFlPix-2 down to jFlPix-50, clear the area below the floor.
        For jLine = mxPix To mxPix - 48 Step -1                'draw 49 lines
            Fy = jLine / MtoP
            LineInM(DrawRad, Fy, -DrawRad, Fy, penWhite, WhereTo)
        Next jLine

        penWhite.DashStyle = Drawing2D.DashStyle.Dash        'to hide "shadow" of conical bottom
        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
        penWhite.Color = cLightGray   'light gray
        penWhite.Width = 1
        ' The shades step from light gray to black one pixel each; black is drawn last, at jFlPix.
        Fy = (jFlPix - 2) / MtoP
        LineInM(DrawRad, Fy, -DrawRad, Fy, penWhite, WhereTo)

        penWhite.Color = cGray   'medium gray
        Fy = (jFlPix - 1) / MtoP
        LineInM(DrawRad, Fy, -DrawRad, Fy, penWhite, WhereTo)

        penWhite.Color = cBlack         'black
        Fy = (jFlPix + 0) / MtoP
        LineInM(DrawRad, Fy, -DrawRad, Fy, penWhite, WhereTo)
        penWhite.Dispose()

    End Sub


    Function RotatedBitmap(ByVal ImgIN As Image, ByVal Angle As Double) As Bitmap

        'get the new coordinates of the corner points of the original box
        'from these new coordinates, get the max width and height
        'define a new Imagebox and draw the rotated image onto it.

        'if angle, width or height = 0 exit Function
        Dim HO As Double = ImgIN.Height
        Dim WO As Double = ImgIN.Width
        ' A zero angle or a zero-area image returns the same object cast to Bitmap, not a copy.
        ' The cast throws if the image is not a Bitmap.
        If Angle = 0 Or (HO * WO) = 0 Then
            RotatedBitmap = CType(ImgIN, Bitmap)
            Exit Function
        End If

        'oldmatrix: by giving the translation column width and length you translate to the neworigin
        'rotation matrix is by multiplication with a rotationmatrix with an angle negative alpha
        'cos(-alfa)=+cos(alfa), sin(-alfa) = -sin(alfa)

        'newwidth and newheight are absolute values so that new width and newheight are always positive quantities

        'width of the new box is the difference of the x-coordinates of the largest point and the smallest point
        'x-ordinate of most right point - x-ordinate most left point   all absolute values,  = width new Box
        'most right point determined by x-coordinate of w*cosalfa-->h*sinalfa, w*cosalfa, w*sinalfa
        'most left point determined by w*cosalfa-->h*sinalfa, w*cosalfa, h*sinalfa  and 0

        'most top point determined by w*sinalfa-->h*cosalfa, w*sinalfa, h*cosalfa
        'most bottom point determined by h*cosalfa-->w*sinalfa, h*cosalfa, 0

        'v1 = new column = old column * cos(alfa) - old row * sin(alfa)
        'v2 = new row = old row * cos(alfa) + old column * sin(alfa)

        Dim Column(2) As Double
        Dim Row(2) As Double
        Dim Angle1 As Double
        Angle1 = Angle * Math.PI / 180
        ' These are the rotated corners (W,H), (W,0) and (0,H); the origin stays fixed. For
        ' example, 100x50 at 90 degrees gives Column = -50, 0, -50 and Row = 100, 100, 0, so the
        ' new box is 50 wide and 100 high.
        Column(0) = WO * Math.Cos(Angle1) - HO * Math.Sin(Angle1) : Row(0) = HO * Math.Cos(Angle1) + WO * Math.Sin(Angle1)
        Column(1) = WO * Math.Cos(Angle1) : Row(1) = WO * Math.Sin(Angle1)
        Column(2) = 0 - HO * Math.Sin(Angle1) : Row(2) = HO * Math.Cos(Angle1)

        Dim xMin, xMax, yMin, yMax As Double
        xMin = Math.Min(0, Math.Min(Column(0), Math.Min(Column(1), (Column(2)))))
        xMax = Math.Max(0, Math.Max(Column(0), Math.Max(Column(1), (Column(2)))))
        yMin = Math.Min(0, Math.Min(Row(0), Math.Min(Row(1), (Row(2)))))
        yMax = Math.Max(0, Math.Max(Row(0), Math.Max(Row(1), (Row(2)))))
        Dim newWidth, newHeight As Integer
        ' Int(0.5 + x) rounds to the nearest whole pixel; 49.6 becomes 50.
        newWidth = Int(0.5 + Math.Abs(xMax - xMin)) : newHeight = Int(0.5 + Math.Abs(yMax - yMin))

        Dim myImage As New System.Drawing.Bitmap(newWidth, newHeight)
        ' Matching the source resolution makes DrawImage at a point draw pixel for pixel. With a
        ' different DPI the image would be scaled.
        myImage.SetResolution(ImgIN.HorizontalResolution, ImgIN.VerticalResolution)
        Dim startPic As Graphics = Graphics.FromImage(myImage)
        ' GDI+ applies these transforms in reverse order, so each point is rotated first and then
        ' shifted by -xMin, -yMin. This brings the rotated corners into positive coordinates
        ' inside the new bitmap.
        startPic.TranslateTransform(-xMin, -yMin)
        startPic.RotateTransform(Angle)
        startPic.DrawImage(ImgIN, New PointF(0, 0))
        startPic.Dispose()

        RotatedBitmap = myImage

    End Function

    ''' <summary>
    ''' Same box size as RotatedBitmap, but unrounded, so a size can be known without building a
    ''' bitmap.
    ''' </summary>
    Sub NewCoordinates(ByVal OldW As Double, ByVal OldH As Double, ByRef NewW As Double, ByRef NewH As Double, ByVal Angle As Double)

        'v1=new column=oldcolumn*cos(alfa)-row*sin(alfa)   v2=new_row=row*cos(alfa)+column*sin(alfa)

        Dim Column(2), Row(2), Angle1, xMin, xMax, yMin, yMax, newWidth, newHeight As Double
        Angle1 = Angle * Math.PI / 180
        Column(0) = OldW * Math.Cos(Angle1) - OldH * Math.Sin(Angle1) : Row(0) = OldH * Math.Cos(Angle1) + OldW * Math.Sin(Angle1)
        Column(1) = OldW * Math.Cos(Angle1) : Row(1) = OldW * Math.Sin(Angle1)
        Column(2) = -OldH * Math.Sin(Angle1) : Row(2) = OldH * Math.Cos(Angle1)
        xMin = Math.Min(0, Math.Min(Column(0), Math.Min(Column(1), (Column(2)))))
        xMax = Math.Max(0, Math.Max(Column(0), Math.Max(Column(1), (Column(2)))))
        yMin = Math.Min(0, Math.Min(Row(0), Math.Min(Row(1), (Row(2)))))
        yMax = Math.Max(0, Math.Max(Row(0), Math.Max(Row(1), (Row(2)))))
        newWidth = Math.Abs(xMax - xMin) : newHeight = Math.Abs(yMax - yMin)
        NewW = newWidth : NewH = newHeight

    End Sub

    ''' <summary>
    ''' The first matching condition decides; any later check is not evaluated.
    ''' </summary>
    Function OKtoDrawImpeller(ByVal i As Integer, ByVal DI As Integer) As Boolean

        Dim OKtoDraw As Boolean = True
        If ImpSet(i, DI) = False Then
            OKtoDraw = False
        ElseIf ImpD(i, DI) <= 0 Then
            OKtoDraw = False
        ElseIf VesselStyle(DI) = "Rectangular" And RectangularVesselOK(i, DI) = False Then
            'If impeller does not fit in the vessel skip drawing
            OKtoDraw = False
        ElseIf VesselStyle(DI).Contains("Horizontal") And HorizontalVesselOK(i, DI) = False Then
            'If impeller does not fit in the vessel don't draw
            OKtoDraw = False
        ElseIf DriveStyle(ImpConnectedDrive(i, DI), DI) = "Side Entering" _
                And SideEnteringOK(i, DI) = False Then
            OKtoDraw = False
        ElseIf GeometryInputsAsViscousImpeller(i, DI) And ImpC1T(i, DI) >= ImpC2T(i, DI) Then 'For 'U-Blad' Impeller in vissous fluid istead of the radial one
            If ImpellerTypeAD(i, DI) <> "U-Blade" And ImpellerTypeAD(i, DI) <> "Z-Blade" _
                    And ImpellerTypeAD(i, DI) <> "ParaFlow" Then
                OKtoDraw = False
            End If
        ElseIf GeometryInputsAsViscousImpeller(i, DI) And ImpC1T(i, DI) < BottomDepth(DI) _
                And ImpC2T(i, DI) < BottomDepth(DI) Then 'Impeller below the bottom 
            If ImpellerTypeAD(i, DI) <> "U-Blade" And ImpellerTypeAD(i, DI) <> "Z-Blade" _
                    And ImpellerTypeAD(i, DI) <> "ParaFlow" Then
                OKtoDraw = False
            End If
        End If

        OKtoDrawImpeller = OKtoDraw
    End Function

    Sub DrawShaftTop(ByVal DI As Integer, ByVal ThePen As Pen, ByVal WhereTo As Integer)

        If HorizontalVessel(DI) Then Exit Sub

        Dim ShaftPen As Pen = New Pen(cWhite, 1)
        Dim WR, Htop As Double            'Result width, top of surface to be set in drawing
        Dim xsp, ysp As Double                      'starting points (top left) in meter to draw image along
        Dim Wdth, Hght As Double                    'Image width and height to be drawn
        Dim RotorStatorCombo As Integer             'Flag --> Rotor Stator Combo with rotor above the Stator

        Dim jDriveTE As Integer                     'drive counter for Top Entering agitators
        For jDriveTE = 0 To 3

            If OKtoDrawShaft(jDriveTE, DI) And DriveStyle(jDriveTE, DI) = "Top Entering" _
                And DriveAngle(jDriveTE, DI) = 0 Then           'essentially an exit sub
                Dim ImpTE As Integer      'impeller connected to *jDriveTE
                Dim IsRSP As Integer     'Counter to draw Rotor Stator pump
                Dim RSP As Integer
                ' A rotor stator drive draws three sprites: the rotor and two stator pieces offset
                ' by plus or minus 0.4*D. A negative impeller index falls back to one sprite.
                If DriveHasRotorStator(jDriveTE, DI) Then
                    RSP = 3
                    ImpTE = ImpNrRotorStator(jDriveTE, DI)
                    If ImpTE < 0 Then RSP = 1
                Else
                    RSP = 1
                End If
                For IsRSP = 1 To RSP

                    ' Draw the 3rd layer: Shaft top over the two layers the level line and the vortex
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Vessels.PbShaftA.BackgroundImage
                    ' Recomputed on every pass, so the 0.7 stator factor never compounds.
                    WR = Math.Min(Math.Max(0.0, ShaftDiameter(jDriveTE, DI)), VesselDrawBeamTopHead(DI))   'width
                    Htop = WR   'width
                    If RSP = 3 Then
                        'Rotor stator pump, rotor on top of the stator
                        WR = Math.Min(WR, 0.2 * ImpD(ImpTE, DI))
                        WR = Math.Max(WR, 0.1 * ImpD(ImpTE, DI))
                        If IsRSP > 1 Then WR = 0.7 * WR 'stator less wide than the rotor
                        Htop = WR
                    End If
                    ' From here WR is in pixels; later uses divide by MtoP to get metres back.
                    WR = CInt(WR * MtoP)                                                    'in #pixels
                    xsp = -Math.Min(Math.Max(0.0, Htop), VesselDrawBeamTopHead(DI)) / 2      'Shaft starting point

                    'Specific for RSP:
                    Select Case IsRSP
                        Case Is = 2     'Draw the 2nd of a Ratotr Stator pump set
                            xsp = xsp - 0.4 * ImpD(ImpTE, DI)     'off-set stator relative to rotor
                        Case Is = 3     'Draw the 3rd of a Ratotr Stator pump set
                            xsp = xsp + 0.4 * ImpD(ImpTE, DI)     'off-set stator relative to rotor
                    End Select

                    xsp = xsp + DriveOffCenter(jDriveTE, DI)                                      'offset from centerline
                    xsp = CInt(Xcenter + xsp * MtoP)                                              'in pixels
                    ysp = ShaftYHighest(jDriveTE, DI, True)
                    If RSP = 3 Then ysp = VesselHeight(DI)
                    ysp = CInt(Ybottom - ysp * MtoP) - 1
                    ' The largest of three head samples, at the left edge, right edge and centre
                    ' of the sprite, is converted below to a pixel offset from the vessel top.
                    Dim hh As Double = HeadYatX(DriveOffCenter(jDriveTE, DI) - 0.5 * WR / MtoP, DI)  'bottom of top head
                    hh = Math.Max(hh, HeadYatX(DriveOffCenter(jDriveTE, DI) + 0.5 * WR / MtoP, DI))
                    hh = Math.Max(hh, HeadYatX(DriveOffCenter(jDriveTE, DI), DI))
                    hh = VesselHeight(DI) - hh
                    hh = hh * MtoP - 1
                    ' At least 20 px high, even for a shallow head.
                    Hght = CInt(Math.Max(20, TopHeadDepth(DI) * MtoP))       'heigth is equal to the tophead depth

                    'Draw the image
                    MySpriteRectangle = New Rectangle(CInt(xsp), CInt(ysp + hh), CInt(WR), CInt(Hght))

                    MySprite = KM_Buffer.PbBuffer.BackgroundImage
                    TankSketchBMP.DrawImage(MySprite, MySpriteRectangle)
                Next IsRSP
            End If


        Next jDriveTE
        ShaftPen.Dispose()

    End Sub

End Module
