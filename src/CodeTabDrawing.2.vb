' Draws a scaled schematic of a vessel and its internals and hands the finished image to one of
' many picture boxes. It also reshapes impeller sprite images held in a buffer picture box.
' DrawTankSketch stores pens, the drawing frame (margins, centre, size) and the pixels-per-metre
' scale MtoP in module-level variables. It then calls the component drawing routines in a fixed
' order and assigns TankSketchBMPmemory to the control chosen by PbToDraw. AdjustImpellerSprite
' and ScaleImpellerSprite both read the sprite currently in KM_Buffer.PbBuffer, redraw it into a
' new bitmap of changed height and write the result back to that buffer, so a sprite must be
' loaded there before either is called.
Partial Module CodeTabDrawing

    ''' <summary>
    ''' DI indexes the design arrays, WhereTo is passed unchanged to every drawing routine, and
    ''' PbToDraw picks both the bitmap size and the control that receives the image. An exception
    ''' anywhere inside the Try ends the call through the empty Catch, and nothing is reported.
    ''' </summary>
    Public Sub DrawTankSketch(DI As Integer, WhereTo As Integer, PbToDraw As Integer)
        'Draws a schematic representation of the vessel and impellers
        Try
            ' A minimized window is not drawn, so the whole render is skipped.
            If AppMain.WindowState = FormWindowState.Minimized Then
                Exit Sub
            End If
            ' The sketch needs at least 16 pixels beyond the margins in each direction; otherwise
            ' Xsize or Ysize below could be zero or negative and the scale would be meaningless.
            If AppMain.TankSketch.Width < RightMargin + LeftMargin + 16 Or AppMain.TankSketch.Height < TopMargin + BottomMargin + 16 Then
                Exit Sub
            End If
            ' Layout is suspended on every control that can receive the image, so the background
            ' swap near the end does not trigger intermediate relayouts.
            AppMain.TankSketch.SuspendLayout() : AppMain.PbSmallDrawing.SuspendLayout() : AppMain.PbComp1.SuspendLayout() : AppMain.PbComp2.SuspendLayout() : AppMain.PbComp3.SuspendLayout() : AppMain.PbComp4.SuspendLayout()
            PanelQuickAgitatorDesign.PbQuickA1.SuspendLayout() : PanelQuickAgitatorDesign.PbQuickA2.SuspendLayout() : PanelQuickAgitatorDesign.PbQuickA3.SuspendLayout() : PanelQuickAgitatorDesign.PbQuickA4.SuspendLayout() : PanelQuickAgitatorDesign.PbQuickA5.SuspendLayout() : PanelQuickAgitatorDesign.PbQuickA6.SuspendLayout() : PanelQuickAgitatorDesign.PbQuickA7.SuspendLayout() : PanelQuickAgitatorDesign.PbQuickA8.SuspendLayout()
            ' Initialization runs before the design index is checked, so the target is prepared
            ' even when DI is rejected just below.
            InitializeTankSketch(PbToDraw)
            ' Only DI values from 6 to DsgnLast, or exactly 2, go on to be drawn; for example DI =
            ' 3 resumes layout and returns.
            If DI < 6 Or DI > DsgnLast Then
                If DI <> 2 Then
                    AppMain.TankSketch.ResumeLayout(True) : AppMain.PbSmallDrawing.ResumeLayout(True) : AppMain.PbComp1.ResumeLayout(True) : AppMain.PbComp2.ResumeLayout(True) : AppMain.PbComp3.ResumeLayout(True) : AppMain.PbComp4.ResumeLayout(True)
                    Exit Sub
                End If
            End If
            ' Pens are rebuilt on every call from the current colour and width settings and are
            ' disposed after drawing.
            PenOutline = New Pen(cTsOutline, PenOutlineWidth)
            PenVessel = New Pen(cTsVessel, PenVesselWidth)
            PenImpeller = New Pen(cTsImpeller, PenImpellerWidth)
            PenLiquid = New Pen(cTsLiqLevel, PenLiquidWidth)
            PenStages = New Pen(cTsStages, PenStagesWidth)
            PenDraftTube = New Pen(cTsDraftTube, PenDraftTubeWidth)
            PenShaft = New Pen(cTsshaft, PenShaftWidth)
            PenBaffles = New Pen(cTsbaffles, PenBafflesWidth)

            PenBlack = New Pen(cBlack, 1)
            PenDarkGray = New Pen(cDarkGray, 1)
            PenGray = New Pen(cGray, 1)
            PenLightGray = New Pen(cLightGray, 1)

            PenLightGrayDashed = New Pen(cLightGray, 1)
            PenLightGrayDashed.DashStyle = Drawing.Drawing2D.DashStyle.Dash
            PenDarkGrayDashed = New Pen(cDarkGray, 1)
            PenDarkGrayDashed.DashStyle = Drawing.Drawing2D.DashStyle.Dash

            ThinPen = New Pen(cLightGray, 1)

            ' Case 0 follows the live control size less a 2-pixel border with full margins. Case 1
            ' uses a fixed 698 x 598 bitmap and every other case a fixed 600 x 600 one. Both fixed
            ' sizes shrink the margins to 20% at the top, 30% at the bottom and 50% at each side.
            Select Case PbToDraw
                Case 0
                    TankSketchBMPWidth = AppMain.TankSketch.Width - 2
                    TankSketchBMPHeight = AppMain.TankSketch.Height - 2
                    Ytop = TopMargin
                    Ybottom = TankSketchBMPHeight - BottomMargin
                    Xleft = LeftMargin
                    Xright = TankSketchBMPWidth - RightMargin

                Case 1
                    TankSketchBMPWidth = 698
                    TankSketchBMPHeight = 598
                    Ytop = TopMargin * 0.2
                    Ybottom = TankSketchBMPHeight - BottomMargin * 0.3
                    Xleft = LeftMargin * 0.5
                    Xright = TankSketchBMPWidth - RightMargin * 0.5
                Case Else
                    TankSketchBMPWidth = 600
                    TankSketchBMPHeight = 600
                    Ytop = TopMargin * 0.2
                    Ybottom = TankSketchBMPHeight - BottomMargin * 0.3
                    Xleft = LeftMargin * 0.5
                    Xright = TankSketchBMPWidth - RightMargin * 0.5
            End Select
            ' These frame values are module-level and are read by the drawing routines; Aspect is
            ' the width-to-height ratio of the usable area.
            Xcenter = (Xright + Xleft) / 2
            Ycenter = (Ybottom + Ytop) / 2
            Xsize = Xright - Xleft
            Ysize = Ybottom - Ytop
            Aspect = Xsize / Ysize
            Hm = VesselHeight(DI)
            ' For a horizontal vessel the horizontal extent is its length: the straight side plus
            ' twice the deeper of the two heads. A vertical vessel uses its beam.
            If HorizontalVessel(DI) Then
                Bm = StraightSide(0, DI) + 2 * Math.Max(BottomDepth(DI), TopHeadDepth(DI))
            Else
                Bm = VesselBeam(DI)
            End If
            ' A zero or negative extent would make the scale undefined, so nothing is drawn.
            If Bm <= 0 Or Hm <= 0 Then
                Exit Sub
            End If
            'The scaling factor MtoP is in pixels/meter
            If Bm / Hm > Aspect Then MtoP = Xsize / Bm Else MtoP = Ysize / Hm

            ' The scale comes from whichever dimension fills its axis first. Example: Xsize 400,
            ' Ysize 500 gives Aspect 0.8; Bm 2 m and Hm 4 m give ratio 0.5, which is not above
            ' 0.8, so MtoP = 500 / 4 = 125 pixels per metre.
            If MtoP <= 0 Then Exit Sub

            ' The height is snapped to a whole number of pixels and converted back to metres. With
            ' MtoP 125, Hm 2.003 gives 250.375 px, which rounds to 250 and returns 2.0 m.
            Hm = CInt(Hm * MtoP) / MtoP
            ' The width is also rounded to whole pixels and then bumped to an even count so that
            ' half the width is a whole pixel. With MtoP 125, Bm 2.006 gives 250.75 px, which
            ' rounds to 251, becomes 252, and returns 2.016 m.
            Bm = CInt(Bm * MtoP)
            If OddNumber(Bm) Then Bm += 1
            Bm /= MtoP

            TankSketchBMP.Clear(Color.White) 'Erases the old drawing on TankSketchBMP

            ' Head curves and the internal-components list are rebuilt for this design before any
            ' part is drawn.
            CalculateBottomTopHeadCurves(DI) 'Calculate top and bottom head curves

            UpdateInternalComponentsList(DI)

            ' The nozzle goes down before the outline. The outline routine is chosen by an exact
            ' match on the style text, so any other spelling falls to the standard outline.
            DrawNozzle(DI, PenVessel, WhereTo)
            Select Case VesselStyle(DI)
                Case "Cylindrical - Horizontal"
                    DrawTheHorizontalVesselOutline(DI, PenVessel, WhereTo)
                Case Else
                    DrawTheVesselOutline(DI, PenVessel, WhereTo)
            End Select
            ' Coloured liquid is skipped only when both conditions hold: PbToDraw is 6 or more,
            ' and the viscosity model name contains "Yield". The cavern outline is drawn only in a
            ' vertical vessel without a horizontal shaft.
            If PbToDraw < 6 Or ViscosityModel(0, DI).Contains("Yield") = False Then
                DrawColoredLiquid(DI, WhereTo)
                If Not HorizontalVessel(DI) And Not HasHorizontalShaft(DI) Then DrawCavernOutline(DI, WhereTo)
            End If

            ' The liquid level is drawn after the liquid fill so the line stays visible over it.
            DrawLiquidLevel(DI, PenLiquid, WhereTo)
            'IF a call is made, the DI and WhereTo must be the same as for the initial call!
            If Not HorizontalVessel(DI) And Not RectangularVessel(DI) And AllowFillingOfTopHeadAD(DI) Then DrawTheVesselOutline(DI, PenVessel, WhereTo, True)
            ' Baffles, draft tube, stages and heat exchangers are drawn only in vertical vessels.
            If HorizontalVessel(DI) = False Then
                DrawBaffles(DI, PenBlack, WhereTo)
                DrawDraftTube(DI, PenVessel, WhereTo)
                DrawStages(DI, PenVessel, WhereTo)
                DrawHeatExchangers(DI, PenVessel, WhereTo)
            End If
            ' Later calls paint over earlier ones, so the order sets what stays visible. Anchors
            ' and the first helix pass come before the shaft. Impellers on angled shafts are drawn
            ' before the straight-shaft impellers.
            DrawAnchorImpellers(DI, PenVessel, WhereTo, True)
            DrawHelix(DI, PenVessel, WhereTo, False)
            DrawShaft(DI, PenVessel, WhereTo)
            DrawAugers(DI, PenVessel, WhereTo)
            If AngledShaftsPresent(DI) Then DrawImpellers(DI, PenVessel, WhereTo, False, True) 'Draw impellers on angled shaft
            DrawImpellers(DI, PenVessel, WhereTo, False, False)
            DrawHelixSegmented(DI, PenVessel, WhereTo)

            ' The second helix pass (flag True) follows the spargers, so that part of the helix is
            ' drawn over them.
            DrawSpargers(DI, PenVessel, WhereTo)
            DrawHelix(DI, PenVessel, WhereTo, True)
            ' Either rulers or a floor line is drawn, never both.
            If DrawRulersRequired(DI, PbToDraw) Then
                DrawRulers(DI, PenVessel, PbToDraw)
            Else
                DrawFloor(DI, PenVessel, WhereTo)
            End If
            ' The pens created at the start of this call are released here.
            PenOutline.Dispose() : PenVessel.Dispose() : PenImpeller.Dispose() : PenLiquid.Dispose() : PenStages.Dispose() : PenDraftTube.Dispose() : PenShaft.Dispose() : PenBaffles.Dispose() : PenGray.Dispose() : PenDarkGray.Dispose() : PenLightGray.Dispose()

            ' One shared image object goes to the chosen control. 0 is the main sketch, 1 the
            ' small drawing, 2 to 5 the comparison boxes, 6 to 13 and 16 to 22 the quick-design
            ' boxes, and 14 and 15 the scale-up boxes. Any other value assigns nothing.
            Select Case PbToDraw
                Case 0
                    AppMain.TankSketch.BackgroundImage = TankSketchBMPmemory
                Case 1
                    AppMain.PbSmallDrawing.BackgroundImage = TankSketchBMPmemory
                Case 2
                    AppMain.PbComp1.BackgroundImage = TankSketchBMPmemory
                Case 3
                    AppMain.PbComp2.BackgroundImage = TankSketchBMPmemory
                Case 4
                    AppMain.PbComp3.BackgroundImage = TankSketchBMPmemory
                Case 5
                    AppMain.PbComp4.BackgroundImage = TankSketchBMPmemory
                Case 6
                    PanelQuickAgitatorDesign.PbQuickA1.BackgroundImage = TankSketchBMPmemory
                Case 7
                    PanelQuickAgitatorDesign.PbQuickA2.BackgroundImage = TankSketchBMPmemory
                Case 8
                    PanelQuickAgitatorDesign.PbQuickA3.BackgroundImage = TankSketchBMPmemory
                Case 9
                    PanelQuickAgitatorDesign.PbQuickA4.BackgroundImage = TankSketchBMPmemory
                Case 10
                    PanelQuickAgitatorDesign.PbQuickA5.BackgroundImage = TankSketchBMPmemory
                Case 11
                    PanelQuickAgitatorDesign.PbQuickA6.BackgroundImage = TankSketchBMPmemory
                Case 12
                    PanelQuickAgitatorDesign.PbQuickA7.BackgroundImage = TankSketchBMPmemory
                Case 13
                    PanelQuickAgitatorDesign.PbQuickA8.BackgroundImage = TankSketchBMPmemory
                Case 14
                    PanelScaleUp.PbScaleUpCurrent.BackgroundImage = TankSketchBMPmemory
                Case 15
                    PanelScaleUp.PbScaleUpNew.BackgroundImage = TankSketchBMPmemory
                Case 16
                    PanelQuickAgitatorDesign.PbQuickA9.BackgroundImage = TankSketchBMPmemory
                Case 17
                    PanelQuickAgitatorDesign.PbQuickA10.BackgroundImage = TankSketchBMPmemory
                Case 18
                    PanelQuickAgitatorDesign.PbQuickWideHF.BackgroundImage = TankSketchBMPmemory
                Case 19
                    PanelQuickAgitatorDesign.PbQuickMagnetic.BackgroundImage = TankSketchBMPmemory
                Case 20
                    PanelQuickAgitatorDesign.PbQuickSide.BackgroundImage = TankSketchBMPmemory
                Case 21
                    PanelQuickAgitatorDesign.PbQuickRS.BackgroundImage = TankSketchBMPmemory
                Case 22
                    PanelQuickAgitatorDesign.PbQuickCounterFlow.BackgroundImage = TankSketchBMPmemory
            End Select
            ' Layout resumes on the controls suspended at the start, with a pending layout forced.
            AppMain.TankSketch.ResumeLayout(True) : AppMain.PbSmallDrawing.ResumeLayout(True) : AppMain.PbComp1.ResumeLayout(True) : AppMain.PbComp2.ResumeLayout(True) : AppMain.PbComp3.ResumeLayout(True) : AppMain.PbComp4.ResumeLayout(True)
            PanelQuickAgitatorDesign.PbQuickA1.ResumeLayout(True) : PanelQuickAgitatorDesign.PbQuickA2.ResumeLayout(True) : PanelQuickAgitatorDesign.PbQuickA3.ResumeLayout(True) : PanelQuickAgitatorDesign.PbQuickA4.ResumeLayout(True) : PanelQuickAgitatorDesign.PbQuickA5.ResumeLayout(True) : PanelQuickAgitatorDesign.PbQuickA6.ResumeLayout(True) : PanelQuickAgitatorDesign.PbQuickA7.ResumeLayout(True) : PanelQuickAgitatorDesign.PbQuickA8.ResumeLayout(True)
            ' The flag is set after the first render that reaches this point.
            If Not SuccessfulLaunch Then SuccessfulLaunch = True
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' For a magnetic impeller, the buffer sprite is swapped for a stock image and nothing else
    ''' changes. For any other impeller, the sprite's height is stretched for blade width and blade
    ''' angle, and the sprite is mirrored to match pump direction and drive rotation.
    ''' </summary>
    Sub AdjustImpellerSprite(ImpSetNr As Integer, DI As Integer)
        'Blade width adjustment. Normal values are 0.2 to 2.5.
        'First determine the blade width to diameter ratio then compare with the respective standard value
        Dim bladewidthadjustment As Double = 1 'Default value. Set to a value that will never be used.
        Dim ImageToProcess As System.Drawing.Bitmap
        Dim g As Graphics
        ' The sizes and image are captured before any swap, so later scaling starts from the
        ' sprite loaded by the caller.
        Dim ImpSpriteWidth As Integer = KM_Buffer.PbBuffer.BackgroundImage.Width
        Dim ImpSpriteHeight As Integer = KM_Buffer.PbBuffer.BackgroundImage.Height
        Dim ImpellerImage As Image 'Bitmap
        ImpellerImage = KM_Buffer.PbBuffer.BackgroundImage 'Current impeller sprite
        Dim XOffset As Double = 0
        Dim YOffset As Double = 0
        ' An empty sprite cannot be scaled, so the buffer is left as it is.
        If ImpSpriteHeight * ImpSpriteWidth = 0 Then Exit Sub

        'We are drawing in a picture box with width given by PbSmallDrawing.Width and depth given by PbsmallDrawing.Depth
        'But the top left co-ordinates of our working sprite image will be at (XOffset, Yoffset) not (0, 0)
        If IsMagneticImpeller(ImpSetNr, DI) Then
            ' Side-entering drives use the "low" sprite set and other drive styles the regular
            ' set. Within each set, pump direction and rotation pick the image. An unmatched
            ' direction falls back to a radial sprite: fewer than 4 blades gives the 2-blade
            ' image, otherwise the 4-blade image.
            Select Case DriveStyle(ImpConnectedDrive(ImpSetNr, DI), DI)
                Case "Side Entering"
                    Select Case ImpPumpDir(ImpSetNr, DI)
                        Case "Down", "DOWN"
                            If DriveRotationDirection(ImpConnectedDrive(ImpSetNr, DI), DI) = "Clockwise" Then
                                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbMagUpCWlow.BackgroundImage
                            Else
                                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbMagUpCCWlow.BackgroundImage
                            End If
                        Case "Up", "UP"
                            If DriveRotationDirection(ImpConnectedDrive(ImpSetNr, DI), DI) = "Clockwise" Then
                                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbMagDownCWlow.BackgroundImage
                            Else
                                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbMagDownCCWlow.BackgroundImage
                            End If
                        Case Else
                            If ImpNrBlades(ImpSetNr, DI) < 4 Then
                                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbMagRadial2BlLow.BackgroundImage
                            Else
                                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbMagRadial4BlLow.BackgroundImage
                            End If
                    End Select
                Case Else
                    Select Case ImpPumpDir(ImpSetNr, DI)
                        Case "Down", "DOWN"
                            If DriveRotationDirection(ImpConnectedDrive(ImpSetNr, DI), DI) = "Clockwise" Then
                                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbMagUpCW.BackgroundImage
                            Else
                                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbMagUpCCW.BackgroundImage
                            End If
                        Case "Up", "UP"
                            If DriveRotationDirection(ImpConnectedDrive(ImpSetNr, DI), DI) = "Clockwise" Then
                                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbMagDownCW.BackgroundImage
                            Else
                                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbMagDownCCW.BackgroundImage
                            End If
                        Case Else
                            If ImpNrBlades(ImpSetNr, DI) < 4 Then
                                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbMagRadial2Bl.BackgroundImage
                            Else
                                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbMagRadial4Bl.BackgroundImage
                            End If
                    End Select
            End Select
            ' Magnetic sprites are used as stored, with no scaling or mirroring.
            Exit Sub
        End If
        'Image in buffer. Now adjust its width as needed for the size of the sprite
        If ImpBladeWidthFixed(ImpSetNr, DI) = False And ImpBWR(ImpSetNr, DI) > 0 And ImpBladeWidthDflt(ImpSetNr, DI) > 0 Then
            bladewidthadjustment = Math.Min(5, Math.Max(0.2, ImpBWR(ImpSetNr, DI) / ImpBladeWidthDflt(ImpSetNr, DI)))
        Else
            'Maybe blade width adjustment is not needed. Impellers.xml should have the correct sprite.
            'But there is no harm in doing further small adjustments of specific agitators.
            bladewidthadjustment = 1
            ' When no ratio applies, a few impeller types still get a fixed stretch or squeeze.
            If ImpDrawingAbbreviation(ImpSetNr, DI) = "A320" Or ImpDrawingAbbreviation(ImpSetNr, DI) = "A315" Then bladewidthadjustment = 0.9
            If ImpDrawingAbbreviation(ImpSetNr, DI) = "SC-3" Then bladewidthadjustment = 1.2
        End If
        ' The projected blade height scales with the sine of the blade angle. Example: 30 degrees
        ' against a default of 45 gives 0.5 / 0.7071 = 0.707; HFoil-Narrow then takes the square
        ' root, which is 0.841.
        If ImpBladeAngleFixed(ImpSetNr, DI) = False And ImpBladeAngle(ImpSetNr, DI) > 0 And ImpBladeAngleDflt(ImpSetNr, DI) > 0 Then
            bladewidthadjustment = bladewidthadjustment * Math.Sin(ImpBladeAngle(ImpSetNr, DI) * Math.PI / 180) / Math.Sin(ImpBladeAngleDflt(ImpSetNr, DI) * Math.PI / 180)
            If ImpellerTypeAD(ImpSetNr, DI) = "HFoil-Narrow" Then
                bladewidthadjustment = bladewidthadjustment ^ 0.5
            End If
        End If
        ' Only the height changes, rounded half up; the width keeps the original. Example: 40 px x
        ' 1.5 = 60 px.
        ImpSpriteHeight = Int(0.5 + ConvertDbl(KM_Buffer.PbBuffer.BackgroundImage.Height) * bladewidthadjustment)
        'Make a copy of the sprite
        ImageToProcess = New Bitmap(ImpSpriteWidth, ImpSpriteHeight, Drawing.Imaging.PixelFormat.Format24bppRgb)
        ImageToProcess.MakeTransparent()
        g = Graphics.FromImage(ImageToProcess)
        'The baseline for the shaft is already in place. When drawing the impeller must make sure pump direction works as given.
        '   a. DOWN  = blade bottom should be at XBaseline and blade top is lower
        '   b. UP    = blade bottom should be at XBaseline and blade top is higher
        '   If drive is bottom entering, then ClockwisePump should rotate FromLeftToRight, so we need to flip impellers for better accuracy.
        If ImpellerTypeAD(ImpSetNr, DI) <> "U-Blade" And ImpellerTypeAD(ImpSetNr, DI) <> "ParaFlow" And ImpellerTypeAD(ImpSetNr, DI) <> "Paravisc" Then 'Propeller/HFoil
            ' For types other than U-Blade, ParaFlow and Paravisc, an up-pumping impeller is
            ' flipped vertically. A negative height with the origin at the bottom edge does this:
            ' height 60 becomes Y = 60 with height -60.
            Select Case ImpPumpDir(ImpSetNr, DI)
                Case "Up", "UP"
                    YOffset = ImpSpriteHeight : ImpSpriteHeight = -ImpSpriteHeight
                Case Else 'Down impeller or ? impeller
            End Select
        End If
        ' Horizontal mirroring works the same way. It applies to bottom-entering drives turning
        ' clockwise and to side or top drives not turning clockwise, so the rotation direction
        ' reads correctly from either end.
        Select Case DriveStyle(ImpConnectedDrive(ImpSetNr, DI), DI)
            Case "Bottom Entering"
                If DriveRotationDirection(ImpConnectedDrive(ImpSetNr, DI), DI) = "Clockwise" Then
                    'Note that both YOffset and  ImpSpriteHeight could have been changed at this point
                    XOffset = ImpSpriteWidth : ImpSpriteWidth = -ImpSpriteWidth
                End If
            Case Else 'Side or Top
                If DriveRotationDirection(ImpConnectedDrive(ImpSetNr, DI), DI) <> "Clockwise" Then
                    XOffset = ImpSpriteWidth : ImpSpriteWidth = -ImpSpriteWidth
                End If
        End Select
        ' The rectangle is stored module-wide, and its negative sizes carry out the flips chosen
        ' above.
        MySpriteRectangle = New Rectangle(XOffset, YOffset, ImpSpriteWidth, ImpSpriteHeight)
        g.DrawImage(ImpellerImage, MySpriteRectangle)
        ' The adjusted bitmap replaces the buffer image for whichever routine draws the impeller
        ' next.
        KM_Buffer.PbBuffer.BackgroundImage = ImageToProcess
    End Sub

    ''' <summary>
    ''' This routine rescales the buffer sprite's height by the caller's factor, without mirroring
    ''' or type-specific rules. A factor that rounds the height to zero makes the Bitmap constructor
    ''' throw.
    ''' </summary>
    Public Sub ScaleImpellerSprite(bladewidthadjustment As Double)
        Dim ImageToProcess As System.Drawing.Bitmap
        Dim g As Graphics
        Dim ImpSpriteWidth As Integer = KM_Buffer.PbBuffer.BackgroundImage.Width
        ' The height is rounded half up; for example 50 px x 0.8 gives 40 px, while the width
        ' stays unchanged.
        Dim ImpSpriteHeight As Integer = Int(0.5 + ConvertDbl(KM_Buffer.PbBuffer.BackgroundImage.Height) * bladewidthadjustment)
        Dim ImpellerImage = KM_Buffer.PbBuffer.BackgroundImage 'Current impeller sprite
        'Make a copy of the sprite
        ImageToProcess = New Bitmap(ImpSpriteWidth, ImpSpriteHeight, Drawing.Imaging.PixelFormat.Format24bppRgb)
        ImageToProcess.MakeTransparent()
        g = Graphics.FromImage(ImageToProcess)
        MySpriteRectangle = New Rectangle(0, 0, ImpSpriteWidth, ImpSpriteHeight)
        g.DrawImage(ImpellerImage, MySpriteRectangle)
        KM_Buffer.PbBuffer.BackgroundImage = ImageToProcess
    End Sub

End Module
