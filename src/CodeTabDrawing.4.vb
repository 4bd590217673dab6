' Draws auger, helical-ribbon and segmented-helix impellers for vessel DI onto TankSketchBMP by
' scaling sprite images into pixel rectangles, checking impeller slots 0 to 7. Metre values are
' turned into pixels with MtoP, placed horizontally around Xcenter and vertically upward from
' Ybottom. SelectAugerSprite and the SelectHelixSprite routines leave their chosen picture in
' KM_Buffer.PbBuffer.BackgroundImage, and the caller reads it back right after, so selection must
' come before that read. Each drawing routine returns at its first guard when the vessel style
' contains HORIZONTAL or its local ToDraw flag is True.
Partial Module CodeTabDrawing

    Public Sub DrawAugers(ByVal DI As Integer, ByVal ThePen As Pen, ByVal WhereTo As Integer)
        Dim ToDraw As Boolean = True
        ' Or evaluates both sides, and either one ends the routine; the drawing below runs only
        ' when the style lacks HORIZONTAL (in any letter case) and ToDraw is False.
        If VesselStyle(DI).ToUpper.Contains("HORIZONTAL") Or ToDraw Then
            Exit Sub 'located in other routine, see DrawHorizontalAugers
        End If
        Dim HxD As Double
        Dim HyD, StraightHeight, ImpDm, ShH As Double
        Dim ShD, ShW As Double
        Dim CtoE As Double ' clearance bottom/top over D ratio
        Dim I As Integer
        Dim ThePen2 As Pen = New Pen(cTsOutline, 2)
        For I = 0 To 7
            ' Requiring positive ImpD and ImpPD and a non-zero clearance span keeps the pitch
            ' division further down from dividing by zero.
            If OKtoDrawImpeller(I, DI) And (ImpSet(I, DI) And 0 < InStr(ImpellerTypeAD(I, DI), "Auger") _
               And ImpD(I, DI) > 0 And ImpPD(I, DI) > 0 And Math.Abs(ImpLastClearance(I, DI) - ImpFirstClearance(I, DI)) > 0) Then
                ' Side Entering drives draw nothing here; every other drive style gets the sprite
                ' and shaft bars.
                Select Case DriveStyle(ImpConnectedDrive(I, DI), DI)
                    Case "Side Entering"
                        'No modification needed
                    Case Else
                        ' SelectAugerSprite writes into the shared buffer picture box, so the next
                        ' line must follow it.
                        SelectAugerSprite(I, DI)
                        MySprite = KM_Buffer.PbBuffer.BackgroundImage
                        ImpDm = ImpD(I, DI)
                        ' Adding 0.5 before CInt pushes fractions up, e.g. 0.81 m at an MtoP of
                        ' 100 gives 81.5 and then 82 px; CInt still rounds exact halves to even.
                        ImpDm = CInt(ImpDm * MtoP + 0.5)
                        StraightHeight = Math.Abs(ImpLastClearance(I, DI) - ImpFirstClearance(I, DI))
                        StraightHeight = CInt(StraightHeight * MtoP + 0.5)
                        HxD = -ImpD(I, DI) / 2
                        HxD = HxD + DriveOffCenter(ImpConnectedDrive(I, DI), DI) ' frame center to shaft center
                        ' Starts half a diameter left of the shaft centre, shifted by the drive
                        ' offset, then moved one pixel left.
                        HxD = CInt(Xcenter + HxD * MtoP - 1) 'Left edge of Sprite square
                        ' The higher clearance is the top of the sprite because screen Y grows
                        ' downward from Ybottom.
                        HyD = Math.Max(ImpLastClearance(I, DI), ImpFirstClearance(I, DI))
                        HyD = CInt(Ybottom - HyD * MtoP) ' Top Edge of Sprite square
                        ' crop the sprite to represent clearance range
                        ShH = Math.Abs(ImpLastClearance(I, DI) - ImpFirstClearance(I, DI))
                        ' Counts how many pitch lengths (ImpPD times ImpD) fit in the clearance
                        ' span, capped at 4; a 2 m span with PD 1 and D 1 gives 2, so the crop
                        ' fraction passed on is 1 - 2/4 = 0.5, and at the cap it is 0.
                        CtoE = Math.Min(4, ShH / (ImpPD(I, DI) * ImpD(I, DI))) ' clearance to extension 
                        MySpriteCropped = CroppedTopFractionImage(MySprite, ConvertDbl(1 - CtoE / 4))
                        MySpriteRectangle = New Rectangle(HxD, HyD, ImpDm, StraightHeight)
                        TankSketchBMP.DrawImage(MySpriteCropped, MySpriteRectangle)
                        ' helix shaft cross section
                        ' Auger as upper bar, some outline thickness around section
                        ShD = ShaftDiameter(ImpConnectedDrive(I, DI), DI) / ImpD(I, DI)
                        ' Rounds the shaft-to-impeller ratio to whole 5 % steps with a limit of 8
                        ' steps: ShD 0.12 gives 2.4 + 0.5, CInt 3, so ShW = 0.15 D; at most 0.4 D.
                        ShW = ImpD(I, DI) * 0.05 * Math.Min(8, CInt(0.5 + ShD / 0.05))
                        HxD = -ShW / 2 ' from shaft center to frame center
                        HxD = HxD + DriveOffCenter(ImpConnectedDrive(I, DI), DI) ' frame center to shaft center
                        HxD = CInt(Xcenter + HxD * MtoP - 1) 'Left edge of Sprite square
                        ImpDm = ShW
                        ImpDm = CInt(ImpDm * MtoP + 0.5)
                        ' The shaft is shown only as bars at the top and bottom of the span; HyD
                        ' still holds the sprite top from above.
                        ThePen2.Width = 1
                        ThePen2.Color = cLightGray
                        ' From outside to inside each end gets light gray 2 px out, gray 1 px out,
                        ' dark gray on the edge and very dark gray 1 px in, giving a shaded edge.
                        TankSketchBMP.DrawLine(ThePen2, CInt(HxD), CInt(HyD - 2), CInt(HxD + ImpDm), CInt(HyD - 2))
                        TankSketchBMP.DrawLine(ThePen2, CInt(HxD), CInt(HyD + ShH * MtoP + 2), CInt(HxD + ImpDm), CInt(HyD + ShH * MtoP + 2))
                        ThePen2.Color = cGray
                        TankSketchBMP.DrawLine(ThePen2, CInt(HxD), CInt(HyD - 1), CInt(HxD + ImpDm), CInt(HyD - 1))
                        TankSketchBMP.DrawLine(ThePen2, CInt(HxD), CInt(HyD + ShH * MtoP + 1), CInt(HxD + ImpDm), CInt(HyD + ShH * MtoP + 1))
                        ThePen2.Color = cDarkGray
                        TankSketchBMP.DrawLine(ThePen2, CInt(HxD), CInt(HyD), CInt(HxD + ImpDm), CInt(HyD))
                        TankSketchBMP.DrawLine(ThePen2, CInt(HxD), CInt(HyD + ShH * MtoP), CInt(HxD + ImpDm), CInt(HyD + ShH * MtoP))
                        ThePen2.Color = cVeryDarkGray
                        TankSketchBMP.DrawLine(ThePen2, CInt(HxD), CInt(HyD + 1), CInt(HxD + ImpDm), CInt(HyD + 1))
                        TankSketchBMP.DrawLine(ThePen2, CInt(HxD), CInt(HyD + ShH * MtoP - 1), CInt(HxD + ImpDm), CInt(HyD + ShH * MtoP - 1))
                End Select
            End If
        Next I
    End Sub
    Public Sub DrawHelix(ByVal DI As Integer, ByVal ThePen As Pen, ByVal WhereTo As Integer, ByVal DrawFront As Boolean)
        Dim ToDraw As Boolean = True
        ' Same guard as in DrawAugers: the routine continues only when the style lacks HORIZONTAL
        ' and ToDraw is False.
        If VesselStyle(DI).ToUpper.Contains("HORIZONTAL") Or ToDraw Then
            Exit Sub 'located in other routine, see DrawHorizontalHelix
        End If

        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim I, MtA As Integer
        For I = 0 To 7
            If ImpellerHelixToDraw(I, DI) Then
                ' Starts at 1 and changes sign for an Up pump and again for a Counter rotation, so
                ' both together cancel back to 1.
                MtA = 1
                If ImpPumpDir(I, DI) = "Up" Then MtA = -MtA
                If InStr(DriveRotationDirection(ImpConnectedDrive(I, DI), DI), "Counter") > 0 Then MtA = -MtA 'ind. impeller
                If DrawFront Then
                    SelectHelixSpriteFront(I, DI)
                Else
                    SelectHelixSprite(I, DI)
                End If
                MySprite = KM_Buffer.PbBuffer.BackgroundImage
                ' The sprite is flipped vertically in place for MtA = -1; the matching flip at the
                ' end of the loop turns it back, so the two flips must stay paired.
                If MtA = -1 Then MySprite.RotateFlip(RotateFlipType.RotateNoneFlipY)
                Dim CtoE, ShH As Double
                ' Always odd so the sprite is symmetric about Xcenter: D 1 m at MtoP 100 gives 1 +
                ' 2 * 50 = 101 px. This value is the rectangle width, while WPx is its height.
                Dim HPx As Double = 1 + 2 * CInt(0.5 * ImpD(I, DI) * MtoP)
                Dim WPx, HxD, HyD As Double
                Dim HZ1 As Double = Math.Min(ImpLastClearance(I, DI), ImpFirstClearance(I, DI))
                ' Clamps the drawn span to the straight side, from BottomDepth up to BottomDepth
                ' plus StraightSideTotalHeight.
                HZ1 = Math.Max(HZ1, BottomDepth(DI))
                Dim HZ2 As Double = Math.Min(Math.Max(ImpLastClearance(I, DI), ImpFirstClearance(I, DI)), BottomDepth(DI) + StraightSideTotalHeight(DI))
                WPx = HZ2 - HZ1
                ' Kept at least 1 px so a span that is empty or inverted after clamping still
                ' yields a valid rectangle.
                WPx = Math.Max(1, CInt(WPx * MtoP + 0.5))
                HxD = -ImpD(I, DI) / 2
                HxD = CInt(Xcenter + HxD * MtoP)
                HyD = HZ2
                HyD = CInt(Ybottom - HyD * MtoP) ' top of sprite
                ShH = HZ2 - HZ1
                ' Same pitch count as for augers but capped at 5, so the crop fraction runs from 1
                ' down to 0.
                CtoE = Math.Min(5, ShH / (ImpPD(I, DI) * ImpD(I, DI))) ' clearance to extension, 5 .. full
                MySpriteCropped = CroppedTopFractionImage(MySprite, ConvertDbl(1 - CtoE / 5))

                ' Any exception in the pixel pass is swallowed and the sprite is drawn as it
                ' stands.
                Try
                    If MySpriteCropped.Width > 10 And MySpriteCropped.Height > 10 Then
                        Dim BMP As Bitmap = MySpriteCropped
                        ' clean horizontal edge pixels
                        Dim X, Y As Integer
                        ' About the number of source rows that shrink to 2 screen pixels, e.g. a
                        ' 400 px tall bitmap drawn 100 px high gives 8 rows at each edge; never
                        ' fewer than 2.
                        Dim EveryY As Integer = Math.Max(2, 2 * BMP.Height / WPx)
                        For X = 0 To Math.Max(0, BMP.Width - 1)
                            For Y = 0 To Math.Max(0, Math.Min(EveryY, BMP.Height - 1))
                                ' Any pixel whose green channel is below 250 turns black, both in
                                ' the top rows and in the mirrored bottom rows, giving dark top
                                ' and bottom edges.
                                If BMP.GetPixel(X, Y).G < 250 Then BMP.SetPixel(X, Y, cBlack)
                                ' Skips the bottom write when the mirrored row index has reached
                                ' 0, which the top write already covered.
                                If BMP.Height - 1 - Y > 0 Then
                                    If BMP.GetPixel(X, BMP.Height - 1 - Y).G < 250 Then BMP.SetPixel(X, BMP.Height - 1 - Y, cBlack)
                                End If
                            Next Y
                        Next X
                        MySpriteCropped = BMP

                    End If
                Catch ex As Exception
                End Try
                MySpriteRectangle = New Rectangle(HxD, HyD, HPx, WPx)
                TankSketchBMP.DrawImage(MySpriteCropped, MySpriteRectangle)
                If MtA = -1 Then MySprite.RotateFlip(RotateFlipType.RotateNoneFlipY)
            End If
        Next I
    End Sub

    Public Sub DrawHelixSegmented(ByVal DI As Integer, ByVal ThePen As Pen, ByVal WhereTo As Integer)
        Dim ToDraw As Boolean = True
        If VesselStyle(DI).ToUpper.Contains("HORIZONTAL") Or ToDraw Then
            Exit Sub 'located in other routine, see DrawHorizontalHelix
        End If

        Dim HSLx As Image
        Dim rL As Rectangle
        Dim HSPx As Image
        Dim rR As Rectangle
        ' The three pens are drawn wide to narrow over the same line, giving a gray outline, a
        ' light gray band and a white core.
        Dim ThePenB As Pen = New Pen(cGray, 11)
        Dim ThePenG As Pen = New Pen(cVeryLightGray, 7)
        Dim ThePenW As Pen = New Pen(cWhite, 3)
        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim J As Integer
        Dim XtraMW, HxD, HyD, WPx, HPx, HY11, HX12, HY12 As Double
        Dim HX11 As Double
        Dim MtA As Boolean
        Dim I As Integer
        For I = 0 To 7
            If ImpSet(I, DI) And 0 < InStr(ImpellerTypeAD(I, DI), "Helical-Seg") And ImpNrBlades(I, DI) > 0 And ImpD(I, DI) > 0 And ImpHeight(I, DI) > 0 Then
                ' Up with Clockwise or Down with any other rotation picks the up sprites; all
                ' other pairs use the down sprites.
                If (ImpPumpDir(I, DI) = "Up" And DriveRotationDirection(ImpConnectedDrive(I, DI), DI) = "Clockwise") Or
                   (ImpPumpDir(I, DI) = "Down" And DriveRotationDirection(ImpConnectedDrive(I, DI), DI) <> "Clockwise") Then
                    ' ImpWD picks the sprite pair in steps of 0.01: above 0.095 gives 010, 0.08
                    ' gives 008, and 0.055 or below, including zero or negative, gives 005.
                    Select Case ImpWD(I, DI)
                        Case Is > 0.095
                            HSLx = Sprites_HelixSegmented.PbHS010CWupL.BackgroundImage
                            HSPx = Sprites_HelixSegmented.PbHS010CWupR.BackgroundImage
                        Case Is > 0.085
                            HSLx = Sprites_HelixSegmented.PbHS009CWupL.BackgroundImage
                            HSPx = Sprites_HelixSegmented.PbHS009CWupR.BackgroundImage
                        Case Is > 0.075
                            HSLx = Sprites_HelixSegmented.PbHS008CWupL.BackgroundImage
                            HSPx = Sprites_HelixSegmented.PbHS008CWupR.BackgroundImage
                        Case Is > 0.065
                            HSLx = Sprites_HelixSegmented.PbHS007CWupL.BackgroundImage
                            HSPx = Sprites_HelixSegmented.PbHS007CWupR.BackgroundImage
                        Case Is > 0.055
                            HSLx = Sprites_HelixSegmented.PbHS006CWupL.BackgroundImage
                            HSPx = Sprites_HelixSegmented.PbHS006CWupR.BackgroundImage
                        Case Else
                            HSLx = Sprites_HelixSegmented.PbHS005CWupL.BackgroundImage
                            HSPx = Sprites_HelixSegmented.PbHS005CWupR.BackgroundImage
                    End Select
                Else
                    Select Case ImpWD(I, DI)
                        Case Is > 0.095
                            HSLx = Sprites_HelixSegmented.PbHS010CWdownL.BackgroundImage
                            HSPx = Sprites_HelixSegmented.PbHS010CWdownR.BackgroundImage
                        Case Is > 0.085
                            HSLx = Sprites_HelixSegmented.PbHS009CWdownL.BackgroundImage
                            HSPx = Sprites_HelixSegmented.PbHS009CWdownR.BackgroundImage
                        Case Is > 0.075
                            HSLx = Sprites_HelixSegmented.PbHS008CWdownL.BackgroundImage
                            HSPx = Sprites_HelixSegmented.PbHS008CWdownR.BackgroundImage
                        Case Is > 0.065
                            HSLx = Sprites_HelixSegmented.PbHS007CWdownL.BackgroundImage
                            HSPx = Sprites_HelixSegmented.PbHS007CWdownR.BackgroundImage
                        Case Is > 0.055
                            HSLx = Sprites_HelixSegmented.PbHS006CWdownL.BackgroundImage
                            HSPx = Sprites_HelixSegmented.PbHS006CWdownR.BackgroundImage
                        Case Else
                            HSLx = Sprites_HelixSegmented.PbHS005CWdownL.BackgroundImage
                            HSPx = Sprites_HelixSegmented.PbHS005CWdownR.BackgroundImage
                    End Select
                End If
                ' Dividing a sprite's pixel width by this gives metres, so a 680 px wide sprite
                ' spans the full diameter: with D 2 m a 340 px sprite covers 1 m.
                XtraMW = 680 / ImpD(I, DI) ' allow for 800 vs 680 in the sprite size ' 800 / 680

                For J = 1 To ImpNrBlades(I, DI)
                    ' When OddNumber(J) is True the left sprite is drawn, otherwise the right one,
                    ' so consecutive segments use different sprite sides.
                    MtA = OddNumber(J)
                    ' Segment height is ImpHeight shared evenly among the blades: first clearance
                    ' 0.5, height 3 and 3 blades give 1 m, so segment 1 has its top at 1.5 and
                    ' segment 2 at 2.5.
                    HPx = ImpHeight(I, DI) / ImpNrBlades(I, DI) ' two sprites would overlap # x sprite height
                    HyD = ImpFirstClearance(I, DI) + J * HPx
                    HPx = Math.Max(1, CInt(HPx * MtoP + 0.5))
                    ' Clamped to at least 1 px.
                    HyD = Math.Max(1, CInt(Ybottom - HyD * MtoP))
                    If MtA Then
                        WPx = HSLx.Width / XtraMW
                        WPx = Math.Max(1, CInt(WPx * MtoP + 0.5))
                        HxD = -0.5 * ImpD(I, DI)
                        HxD = CInt(Xcenter + HxD * MtoP)
                        ' The line values are 0.49 D and half the shaft diameter, negative on the
                        ' left side, with the segment's mid-height given twice: for J = 1 above,
                        ' 0.5 + 0.5 * 1 = 1.0.
                        HX11 = -0.49 * ImpD(I, DI)
                        HY11 = -0.5 * ShaftDiameter(ImpConnectedDrive(I, DI), DI)
                        HX12 = ImpFirstClearance(I, DI) + (J - 0.5) * ImpHeight(I, DI) / ImpNrBlades(I, DI)
                        HY12 = HX12
                        LineInM(HX11, HX12, HY11, HY12, ThePenB)
                        LineInM(HX11, HX12, HY11, HY12, ThePenG)
                        LineInM(HX11, HX12, HY11, HY12, ThePenW)
                        rL = New Rectangle(HxD, HyD, WPx, HPx)
                        TankSketchBMP.DrawImage(HSLx, rL)
                    Else
                        WPx = HSPx.Width / XtraMW
                        WPx = Math.Max(1, CInt(WPx * MtoP + 0.5))
                        ' Starts one sprite width inside the impeller's right edge, so the right
                        ' sprite ends at 0.5 D.
                        HxD = 0.5 * ImpD(I, DI) - HSPx.Width / XtraMW
                        HxD = CInt(Xcenter + HxD * MtoP)
                        HX11 = 0.49 * ImpD(I, DI)
                        HY11 = 0.5 * ShaftDiameter(ImpConnectedDrive(I, DI), DI)
                        HX12 = ImpFirstClearance(I, DI) + (J - 0.5) * ImpHeight(I, DI) / ImpNrBlades(I, DI)
                        HY12 = HX12
                        LineInM(HX11, HX12, HY11, HY12, ThePenB)
                        LineInM(HX11, HX12, HY11, HY12, ThePenG)
                        LineInM(HX11, HX12, HY11, HY12, ThePenW)
                        rR = New Rectangle(HxD, HyD, WPx, HPx)
                        TankSketchBMP.DrawImage(HSPx, rR)
                    End If
                Next J
            End If
        Next I
    End Sub

    Public Sub SelectAugerSprite(ByVal j As Integer, ByVal DI As Integer)
        Dim MtA As Integer = 1
        Dim ShRD As Double
        ' Shaft diameter over impeller diameter; the caller above only gets here with ImpD > 0,
        ' but a zero ImpD would give infinity or NaN, both of which fall to Case Else.
        ShRD = ShaftDiameter(ImpConnectedDrive(j, DI), DI) / ImpD(j, DI)
        If ImpPumpDir(j, DI) = "Up" Then MtA = -MtA
        ' Same sign rule as in DrawHelix: Up and Counter each flip MtA, and a negative MtA selects
        ' the Flp image.
        If InStr(DriveRotationDirection(ImpConnectedDrive(j, DI), DI), "Counter") > 0 Then MtA = -MtA 'ind. impeller
        ' Ratios are banded in steps of 0.05 up to 0.35, each bound inclusive: 0.12 falls in the
        ' 0.15 band and takes the 015 sprite, and anything above 0.35 takes 040.
        Select Case ShRD
            Case Is <= 0.05
                If MtA > 0 Then
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Auger.Auger_dD_005.BackgroundImage
                Else
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Auger.Auger_dD_005Flp.BackgroundImage
                End If
            Case Is <= 0.1
                If MtA > 0 Then
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Auger.Auger_dD_010.BackgroundImage
                Else
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Auger.Auger_dD_010Flp.BackgroundImage
                End If
            Case Is <= 0.15
                If MtA > 0 Then
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Auger.Auger_dD_015.BackgroundImage
                Else
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Auger.Auger_dD_015Flp.BackgroundImage
                End If
            Case Is <= 0.2
                If MtA > 0 Then
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Auger.Auger_dD_020.BackgroundImage
                Else
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Auger.Auger_dD_020Flp.BackgroundImage
                End If
            Case Is <= 0.25
                If MtA > 0 Then
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Auger.Auger_dD_025.BackgroundImage
                Else
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Auger.Auger_dD_025Flp.BackgroundImage
                End If
            Case Is <= 0.3
                If MtA > 0 Then
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.Auger_dD_030.BackgroundImage
                Else
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Auger.Auger_dD_030Flp.BackgroundImage
                End If
            Case Is <= 0.35
                If MtA > 0 Then
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Auger.Auger_dD_035.BackgroundImage
                Else
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Auger.Auger_dD_035Flp.BackgroundImage
                End If
            Case Else
                If MtA > 0 Then
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Auger.Auger_dD_040.BackgroundImage
                Else
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Auger.Auger_dD_040Flp.BackgroundImage
                End If
        End Select
    End Sub

End Module
