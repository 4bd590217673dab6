' Builds tank sketches into a shared in-memory bitmap and attaches that bitmap to one of many
' picture boxes on the main form, the quick agitator design panel or the scale-up panel.
' InitializeTankSketch sizes the bitmap by an integer target code, creates TankSketchBMPmemory
' with its Graphics surface TankSketchBMP, clears it and sets it as the chosen control's
' background image. DrawTankSketch picks the target codes from the selected right-hand tab and
' hands each one to a three-argument DrawTankSketch overload. Each InitializeTankSketch call
' replaces the shared bitmap and Graphics, so drawing through TankSketchBMP lands on whichever
' target was initialized last. The margins, colours, pens and the 0..CurveNrPoints curve arrays
' are module state shared by all the drawing code.
Partial Module CodeTabDrawing
    'Notes: Drawing centre of the tank seems to be in the top center of the drawing, as for mixers the head is treated as tank top, and the drive sits in the middle of the head.

    Public TankSketchBMPmemory As Bitmap 'Memory bitmap tank sketch
    ''' <summary>
    ''' Bound to TankSketchBMPmemory by Graphics.FromImage; the two are always replaced together in
    ''' InitializeTankSketch.
    ''' </summary>
    Public TankSketchBMP As Graphics 'Used for drawing
    ''' <summary>
    ''' Set per target code in InitializeTankSketch before the bitmap is created, so these always
    ''' match the current bitmap's pixel size.
    ''' </summary>
    Public TankSketchBMPWidth As Integer 'Size of the drawing
    Public TankSketchBMPHeight As Integer 'Size of the drawing

    Private MySpriteCropped As Image
    Private Xcenter As Double
    Private Ybottom As Double
    Private Ytop As Double
    Private Ycenter As Double
    Private Xleft As Double
    Private Xright As Double
    Private Xsize As Double
    Private Ysize As Double
    Private Aspect As Double
    Private MtoP As Double
    Private Hm As Double
    Private Bm As Double
    Private MySprite As Image
    Private MySpriteCropped2 As Image
    Private MySpriteRotated As Image
    Private MySpriteRectangle As Rectangle
    Private MySpriteRectangleRotated As Rectangle
    Private MySpriteRectangleCropped As Rectangle
    Private MySpriteRectangleCropped2 As Rectangle


#Region "Key Drawing variables"
    ''' <summary>
    ''' If DispScale is fractional, the product is rounded when it is converted to Integer, e.g. 65
    ''' × 1.5 = 97.5 becomes 98. DrawTankSketch recomputes all four margins on every call, so a
    ''' DispScale change after start-up takes effect at the next draw.
    ''' </summary>
    Private BottomMargin As Integer = 65 * DispScale
    Private TopMargin As Integer = 70 * DispScale
    Private LeftMargin As Integer = 30 * DispScale
    Private RightMargin As Integer = 30 * DispScale


    'Set colors
    Private ReadOnly cBlack As Color = Color.Black
    ''' <summary>
    ''' Grey steps from dark to nearly white; cAnchorFillDark and cAnchorFill repeat the values of
    ''' cGray and cLightGray under separate names.
    ''' </summary>
    Private ReadOnly cVeryDarkGray As Color = Color.FromArgb(64, 64, 64)
    Private ReadOnly cDarkGray As Color = Color.FromArgb(128, 128, 128)
    Private ReadOnly cGray As Color = Color.FromArgb(191, 191, 191)
    Private ReadOnly cLightGray As Color = Color.FromArgb(223, 223, 223)
    Private ReadOnly cVeryLightGray As Color = Color.FromArgb(239, 239, 239)
    Private ReadOnly cSuperLightGray As Color = Color.FromArgb(247, 247, 247)
    Private ReadOnly cHyperLightGray As Color = Color.FromArgb(251, 251, 251)
    Private ReadOnly cWhite As Color = Color.White
    Private ReadOnly cAnchorFillDark As Color = Color.FromArgb(191, 191, 191)
    Private ReadOnly cAnchorFill As Color = Color.FromArgb(223, 223, 223)
    Private cBlue As Color = Color.Blue
    Private cRed As Color = Color.Red

    'Colors for the tank sketch
    Private ReadOnly cTsOutline As Color = Color.Black
    Private ReadOnly cTsVessel As Color = Color.Black
    Private ReadOnly cTsImpeller As Color = Color.Black
    Private ReadOnly cTsDraftTube As Color = Color.Black
    Private ReadOnly cTsshaft As Color = Color.Black
    Private ReadOnly cTsbaffles As Color = Color.Black
    Private ReadOnly cTsLiqLevel As Color = Color.Gray
    ''' <summary>
    ''' Background for the main sketch (target code 0) only; every other target is cleared to
    ''' SystemColors.Control so it blends with its panel.
    ''' </summary>
    Private ReadOnly cTsBG As Color = Color.LightYellow
    Private ReadOnly cTsStages As Color = Color.Purple
    Private ReadOnly cTsHelicalFill As Color = Color.FromArgb(223, 223, 223)
    Private ReadOnly cTsLiquidFill As Color = Color.FromArgb(243, 252, 255)
    Private ReadOnly cTsGasLiquidFill As Color = Color.FromArgb(232, 249, 255)
    Private ReadOnly cTsStagnantLiquid As Color = Color.FromArgb(255, 244, 213)
    Private ReadOnly cTsLiquidLevel As Color = Color.LightBlue
    Private ReadOnly cTsVortexShape As Color = Color.Lavender
    Private ReadOnly CTsGassedLiquidLevel As Color = Color.FromArgb(0, 0, 64)
    Private ReadOnly CTsSettledSolids As Color = Color.FromArgb(191, 138, 90)
    Private ReadOnly CTsCloudHeight As Color = Color.FromArgb(222, 184, 135)
    Private cGreen As Color = Color.Green

    'Pen thickness
    Private ReadOnly PenOutlineWidth As Integer = 2
    Private ReadOnly PenVesselWidth As Integer = 2
    Private ReadOnly PenImpellerWidth As Integer = 2
    Private ReadOnly PenLiquidWidth As Integer = 2
    Private ReadOnly PenStagesWidth As Integer = 2
    Private ReadOnly PenDraftTubeWidth As Integer = 2
    Private ReadOnly PenShaftWidth As Integer = 2
    Private ReadOnly PenBafflesWidth As Integer = 2

    'Define all pens
    Private PenOutline As Pen
    Private PenVessel As Pen
    Private PenImpeller As Pen
    Private PenLiquid As Pen
    Private PenStages As Pen
    Private PenDraftTube As Pen
    Private PenShaft As Pen
    Private PenBaffles As Pen
    Private PenDarkGray As Pen
    Private PenLightGray As Pen
    Private PenLightGrayDashed As Pen
    Private PenDarkGrayDashed As Pen
    Private PenBlack As Pen
    Private PenGray As Pen
    Private ThinPen As Pen 'To draw ticks
    Private PenCavern As Pen
    Private BrushCavern As SolidBrush
    Private PenRuler As Pen
    Private BrushRuler As SolidBrush
    Private RulerFont As Font
    Private RulerFontBrush As Brush


#End Region

#Region "3. Arrays (filled in drawing tank sketch"
    'to deifne outline holding new bottom and new heat, default 400 points
    Private Const SmoothingOn As Integer = 4
    Private Const SmoothingOff As Integer = 1
    ''' <summary>
    ''' Arrays below run from index 0 to CurveNrPoints, giving 401 points per curve.
    ''' </summary>
    Private Const CurveNrPoints As Integer = 400 ' for bottom
    ''' <summary>
    ''' Row indices into the first dimension of BottomXY and HeadXY (rows 0 to 5); the ParallelTo
    ''' and stretched arrays only have rows 0 and 1, so only iX and iY are valid for them.
    ''' </summary>
    Private Const iX As Integer = 0
    Private Const iY As Integer = 1
    Private Const iA As Integer = 2
    Private Const iB As Integer = 3
    Private Const iAn As Integer = 4
    Private Const iBn As Integer = 5

    ''' <summary>
    ''' Six rows of 401 points; row iX is addressed as BottomXY(iX, k) and row iY as BottomXY(iY, k)
    ''' for point k.
    ''' </summary>
    Private BottomXY(5, CurveNrPoints) As Double
    Private ParallelToBottomXY(1, CurveNrPoints) As Double
    Private HeadXY(5, CurveNrPoints) As Double
    Private ParallelToHeadXY(1, CurveNrPoints) As Double
    Private CurveFromBottomStretchedToMinMax(1, CurveNrPoints) As Double
    Private DistanceToBottom As Double
    Private DistanceToHead As Double
#End Region

#Region "Main subs"

    ''' <summary>
    ''' PbToDraw selects both the bitmap size and the control that receives it. Codes 0 and 1 are
    ''' the main sketch and the small drawing, 2 to 5 the compare boxes, 14 and 15 scale-up, and the
    ''' rest quick-design boxes.
    ''' </summary>
    Public Sub InitializeTankSketch(ByVal PbToDraw As Integer)

        ' Runs before any control size is read below, so case 0 takes the TankSketch size as it
        ' stands after this call.
        SetReportAndDrawingSizeFromTabControlRightSize()

        Select Case PbToDraw
            Case 0 'Tank sketch on tab
                ' Bitmap is 2 pixels smaller than the control in each direction, e.g. a 500×400
                ' control gives a 498×398 bitmap.
                TankSketchBMPWidth = AppMain.TankSketch.Width - 2
                TankSketchBMPHeight = AppMain.TankSketch.Height - 2

            Case 1
                TankSketchBMPWidth = 698
                TankSketchBMPHeight = 598


            ' Covers codes 2 to 22 and any unlisted code. An unlisted code, e.g. 23, still gets a
            ' 600×600 bitmap, but the second Select has no case for it, so the bitmap is neither
            ' cleared nor attached to a control.
            Case Else
                TankSketchBMPWidth = 600
                TankSketchBMPHeight = 600 'bitmap tank sketch

        End Select


        ' Format24bppRgb has no alpha channel, so every pixel is opaque once cleared.
        TankSketchBMPmemory = New Bitmap(TankSketchBMPWidth, TankSketchBMPHeight, Imaging.PixelFormat.Format24bppRgb) 'bitmap tank sketch
        TankSketchBMP = Graphics.FromImage(TankSketchBMPmemory)
        TankSketchBMP.CompositingQuality = Drawing2D.CompositingQuality.HighQuality 'SmaoothingMode is too smooth results is missing rectangular shapes


        ' Each case clears the new bitmap and stores it as BackgroundImage, so later drawing
        ' through TankSketchBMP goes into the bitmap that control now displays.
        Select Case PbToDraw
            Case 0  'Tank sketch on tab
                TankSketchBMP.Clear(cTsBG)
                AppMain.TankSketch.BackgroundImage = TankSketchBMPmemory

            Case 1 'Small drawing tank sketch
                TankSketchBMP.Clear(SystemColors.Control)
                AppMain.PbSmallDrawing.BackgroundImage = TankSketchBMPmemory

            Case 2 'Tab compare PbComp1
                TankSketchBMP.Clear(SystemColors.Control)
                AppMain.PbComp1.BackgroundImage = TankSketchBMPmemory

            Case 3 'Tab compare PbComp2
                TankSketchBMP.Clear(SystemColors.Control)
                AppMain.PbComp2.BackgroundImage = TankSketchBMPmemory

            Case 4 'Tab compare PbComp3
                TankSketchBMP.Clear(SystemColors.Control)
                AppMain.PbComp3.BackgroundImage = TankSketchBMPmemory

            Case 5 'Tab compare PbComp4
                TankSketchBMP.Clear(SystemColors.Control)
                AppMain.PbComp4.BackgroundImage = TankSketchBMPmemory


            Case 6 'Tank sketch quick A1
                TankSketchBMP.Clear(SystemColors.Control)
                PanelQuickAgitatorDesign.PbQuickA1.BackgroundImage = TankSketchBMPmemory

            Case 7 'Tank sketch quick A2 (central stirrer highshear)
                TankSketchBMP.Clear(SystemColors.Control)
                PanelQuickAgitatorDesign.PbQuickA2.BackgroundImage = TankSketchBMPmemory

            Case 8 'Tank sketch quick A3 (wide impeller highshear)
                TankSketchBMP.Clear(SystemColors.Control)
                PanelQuickAgitatorDesign.PbQuickA3.BackgroundImage = TankSketchBMPmemory

            Case 9 'Tank sketch quick A4 (central stirrer agitator)
                TankSketchBMP.Clear(SystemColors.Control)
                PanelQuickAgitatorDesign.PbQuickA4.BackgroundImage = TankSketchBMPmemory

            Case 10 'Tank sketch quick A5 (wide impeller agitator)
                TankSketchBMP.Clear(SystemColors.Control)
                PanelQuickAgitatorDesign.PbQuickA5.BackgroundImage = TankSketchBMPmemory

            Case 11 'Tank sketch quick A6 (airlift A6)
                TankSketchBMP.Clear(SystemColors.Control)
                PanelQuickAgitatorDesign.PbQuickA6.BackgroundImage = TankSketchBMPmemory

            Case 12 'Tank sketch quick A7 (airlift A7)
                TankSketchBMP.Clear(SystemColors.Control)
                PanelQuickAgitatorDesign.PbQuickA7.BackgroundImage = TankSketchBMPmemory

            Case 13 'Tank sketch quick A8 (airlift A8)
                TankSketchBMP.Clear(SystemColors.Control)
                PanelQuickAgitatorDesign.PbQuickA8.BackgroundImage = TankSketchBMPmemory

            Case 14 'Tank sketch scale up current
                TankSketchBMP.Clear(SystemColors.Control)
                PanelScaleUp.PbScaleUpCurrent.BackgroundImage = TankSketchBMPmemory

            Case 15 'Tank sketch scale up new
                TankSketchBMP.Clear(SystemColors.Control)
                PanelScaleUp.PbScaleUpNew.BackgroundImage = TankSketchBMPmemory

            Case 16 'Tank sketch quick A9 (lobed stirrer)
                TankSketchBMP.Clear(SystemColors.Control)
                PanelQuickAgitatorDesign.PbQuickA9.BackgroundImage = TankSketchBMPmemory

            Case 17 'Tank sketch quick A10 (static mixer)
                TankSketchBMP.Clear(SystemColors.Control)
                PanelQuickAgitatorDesign.PbQuickA10.BackgroundImage = TankSketchBMPmemory

            Case 18 'Tank sketch quick (wide high flow)
                TankSketchBMP.Clear(SystemColors.Control)
                PanelQuickAgitatorDesign.PbQuickWideHF.BackgroundImage = TankSketchBMPmemory

            Case 19 'Tank sketch quick (magnetic)
                TankSketchBMP.Clear(SystemColors.Control)
                PanelQuickAgitatorDesign.PbQuickMagnetic.BackgroundImage = TankSketchBMPmemory

            Case 20 'Tank sketch quick (Side entry)
                TankSketchBMP.Clear(SystemColors.Control)
                PanelQuickAgitatorDesign.PbQuickSide.BackgroundImage = TankSketchBMPmemory

            Case 21 'Tank sketch quick (Recirculated stream)
                TankSketchBMP.Clear(SystemColors.Control)
                PanelQuickAgitatorDesign.PbQuickRS.BackgroundImage = TankSketchBMPmemory

            Case 22 'Tank sketch quick (Counter flow)
                TankSketchBMP.Clear(SystemColors.Control)
                PanelQuickAgitatorDesign.PbQuickCounterFlow.BackgroundImage = TankSketchBMPmemory
        End Select
    End Sub

    ''' <summary>
    ''' DI is the column of AllData for the current design. The tab name decides the target codes
    ''' passed on: codes 2 to 5 for the four compare boxes, 1 for the small results drawing, 0 for
    ''' the main sketch. WhereTo is passed through unchanged.
    ''' </summary>
    Public Sub DrawTankSketch(ByVal DI As Integer, ByVal WhereTo As Integer)


        ' Reset here from DispScale so every sketch starts from the same margins, whatever earlier
        ' drawing may have changed.
        BottomMargin = 65 * DispScale
        TopMargin = 70 * DispScale
        LeftMargin = 30 * DispScale
        RightMargin = 30 * DispScale

        ' Any exception, including one from a missing SelectedTab or a failed drawing call, is
        ' caught and ignored. The sketch then stays as far as it got, and the compare boxes after
        ' the failure are neither redrawn nor cleared.
        Try
            Select Case AppMain.TabControlRight.SelectedTab.Name
                Case "TabCompare"
                    ' AllData rows 1563 to 1566 hold the four compare slots for design DI;
                    ' CompTableDesignNr maps each one to a design number, and 0 means the slot is
                    ' empty. For example, if row 1563 maps to 7, design 7 is drawn with target
                    ' code 2, i.e. PbComp1.
                    If CompTableDesignNr(AllData(1563, DI)) <> 0 Then
                        DrawTankSketch(CompTableDesignNr(AllData(1563, DI)), WhereTo, 2)
                    End If
                    If CompTableDesignNr(AllData(1564, DI)) <> 0 Then
                        DrawTankSketch(CompTableDesignNr(AllData(1564, DI)), WhereTo, 3)
                    End If
                    If CompTableDesignNr(AllData(1565, DI)) <> 0 Then
                        DrawTankSketch(CompTableDesignNr(AllData(1565, DI)), WhereTo, 4)
                    End If
                    If CompTableDesignNr(AllData(1566, DI)) <> 0 Then
                        DrawTankSketch(CompTableDesignNr(AllData(1566, DI)), WhereTo, 5)
                    End If
                    ' Runs after all four draws. Any slot whose lookup gives 0 loses its old
                    ' picture, e.g. slot 2 mapping to 0 sets PbComp2's background to Nothing
                    ' instead of leaving an earlier design visible.
                    If CompTableDesignNr(AllData(1563, DI)) = 0 Then
                        AppMain.PbComp1.BackgroundImage = Nothing
                    End If
                    If CompTableDesignNr(AllData(1564, DI)) = 0 Then
                        AppMain.PbComp2.BackgroundImage = Nothing
                    End If
                    If CompTableDesignNr(AllData(1565, DI)) = 0 Then
                        AppMain.PbComp3.BackgroundImage = Nothing
                    End If
                    If CompTableDesignNr(AllData(1566, DI)) = 0 Then
                        AppMain.PbComp4.BackgroundImage = Nothing
                    End If

                Case "TabResults"
                    ' Results tab draws design DI into PbSmallDrawing (code 1, 698×598).
                    DrawTankSketch(DI, WhereTo, 1)
                Case Else
                    ' Any other tab, including none matching above, draws into the main TankSketch
                    ' control (code 0).
                    DrawTankSketch(DI, WhereTo, 0)
            End Select
        Catch ex As Exception
        End Try

    End Sub
#End Region

End Module
