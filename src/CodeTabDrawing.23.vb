' Draws a horizontal ruler under the tank sketch and a vertical ruler at its left edge, and
' provides geometry helpers for the vessel and its drive. DrawRulers writes through TankSketchBMP
' and replaces the shared ruler pen, brushes and font on each call. The wall lookups scan pixel
' rows of TankSketchBMPmemory and convert the hit to metres using Xcenter, Ybottom and MtoP, so
' they depend on a vessel already drawn there at the current scale. The impeller helpers spread
' the impellers on a horizontal shaft evenly over 90 % of the vessel length or beam.
Imports System.Drawing.Drawing2D

Partial Module CodeTabDrawing

    ''' <summary>
    ''' Nothing is drawn unless DrawRulersRequired(DI, WhereTo) holds; ThePen is not read here. The
    ''' horizontal ruler has alternating cells one tick step wide, laid out from Xcenter, and the
    ''' vertical ruler has unlabelled cells of the same size.
    ''' </summary>
    Public Sub DrawRulers(ByVal DI As Integer, ByVal ThePen As Pen, ByVal WhereTo As Integer)
		If DrawRulersRequired(DI, WhereTo) Then
            TankSketchBMP.SmoothingMode = SmoothingMode.HighSpeed

            'dim local variables 
            Dim i, MtoPstep1, MainScaleSteps, MeanLeftX, MeanRightX, HalfSteps As Integer
            Dim Length, startX, StartY, starty1, TextSizeY, RulerHeight, YrulerStart As Integer
            Dim StepSize, YrulerWidth As Double

            Dim s As String = "0"
            Dim TextSize As Size
            Dim ySideSteps As Integer = 15
            Dim TickOffset As Integer = 10
            Dim xrulerStepWidth As Integer = 60
            ' The horizontal ruler spans from just left of Xleft, but never left of column 2, to
            ' 60 % of RightMargin past Xright, and sits two rows under Ybottom.
            Dim xrulerstart As Integer = CInt(Math.Max(2, Xleft - TickOffset - 10))
            Dim xrulerends As Integer = CInt(Xright + 0.6 * RightMargin)
            Dim xSideBottom As Integer = CInt(Ybottom + 2)
            ' Each call disposes the previous shared pen, brush and font before replacing them, so
            ' earlier objects are not left undisposed.
            If PenRuler IsNot Nothing Then PenRuler.Dispose()
            PenRuler = New Pen(cBlack, 1)
            If BrushRuler IsNot Nothing Then BrushRuler.Dispose()
            BrushRuler = New SolidBrush(cWhite)
            Dim Instruction As Point
            Dim text1 As String

            Dim iDispScale As Integer = CInt(100 * DispScale)
            If RulerFont IsNot Nothing Then RulerFont.Dispose()
            ' DispScale is taken as a percentage: 1.0 gives 100, which falls in the "> 95" band,
            ' so the labels use 9 pt and the strip is 15 px high.
            If iDispScale > 135 Then
                RulerFont = New Font("Arial", 9.75F)
                ySideSteps = 17
            ElseIf iDispScale > 115 Then
                RulerFont = New Font("Arial", 9.0F)
                ySideSteps = 15
            ElseIf iDispScale > 95 Then
                RulerFont = New Font("Arial", 9.0F)
                ySideSteps = 15
            ElseIf iDispScale > 75 Then
                RulerFont = New Font("Arial", 8.25F)
                ySideSteps = 14
            ElseIf iDispScale > 50 Then
                RulerFont = New Font("Arial", 7.0F)
                ySideSteps = 13
            Else
                RulerFont = New Font("Arial", 9.0F)
                ySideSteps = 15
            End If
            If RulerFontBrush IsNot Nothing Then RulerFontBrush.Dispose()
            RulerFontBrush = New SolidBrush(Color.Black)
            Instruction = New Point(0, 0)
            text1 = ""

            'get local pencolors...
            Dim lighter As Color = New Color
            Dim darker As Color = New Color
            Dim bg As Color = New Color

            'default:
            bg = cDarkGray

            'Do X-rulers:
            If MetricUnits Then
                ' The step is chosen from the larger beam in metres. For example, a 3 m beam
                ' selects 0.5 m steps with one decimal in the labels.
                Select Case Math.Max(VesselDrawBeamBottom(DI), VesselDrawBeamTopHead(DI))
                    Case Is >= 5 : StepSize = 1 : s = "0"
                    Case Is >= 2.4 : StepSize = 0.5 : s = "0.0"
                    Case Is >= 1.5 : StepSize = 0.25 : s = "0.00"
                    Case Is >= 0.9 : StepSize = 0.2 : s = "0.0"
                    Case Is >= 0.6 : StepSize = 0.1 : s = "0.0"
                    Case Is >= 0.3 : StepSize = 0.05 : s = "0.00"
                    Case Else : StepSize = 0.02 : s = "0.00"
                End Select
            Else
                ' The beam is converted to inches here, but StepSize stays in metres, holding
                ' whole-inch multiples (1.016 m is 40 inches), so the labels divide by 0.0254
                ' again.
                Select Case Math.Max(VesselDrawBeamBottom(DI), VesselDrawBeamTopHead(DI)) / 0.0254
                    Case Is >= 199 : StepSize = 1.016 : s = "0"
                    Case Is >= 99 : StepSize = 0.508 : s = "0"
                    Case Is >= 59 : StepSize = 0.254 : s = "0"
                    Case Is >= 29 : StepSize = 0.127 : s = "0"
                    Case Is >= 9 : StepSize = 0.0508 : s = "0"
                    Case Else : StepSize = 0.0254 : s = "0"
                End Select
            End If
            MtoPstep1 = CInt(StepSize * MtoP)
            ' A step narrower than 60 px is widened to 60 px, and the step length is re-rounded
            ' from that. With MtoP = 90 and a 0.5 m step: 45 px, so the new step is CInt(0.5 +
            ' 6000 / 90) / 100 = 0.67 m, giving CInt(60.3) = 60 px.
            If MtoPstep1 < xrulerStepWidth Then
                MtoPstep1 = xrulerStepWidth
                If MetricUnits Then
                    StepSize = CInt(0.5 + (100 * MtoPstep1) / MtoP) / 100
                    s = "0.##"
                Else
                    ' The inch case rounds to whole inches and stores them back in metres.
                    StepSize = CInt(0.5 + (1 / 0.0254) * MtoPstep1 / MtoP) * 0.0254
                    s = "0.#"
                End If
                MtoPstep1 = CInt(StepSize * MtoP)
            End If

            MainScaleSteps = CInt(Math.Max(1, (Xsize - 1) / MtoPstep1))
            If EvenNumber(MainScaleSteps) Then MainScaleSteps += 1

            Dim xrulerwidth1 As Double = MtoPstep1 * MainScaleSteps

            i = 1
            ' The ruler is widened until it covers the span between xrulerstart and xrulerends
            ' with two cells to spare, but by at most 10 rounds (20 cells).
            Do While (xrulerwidth1 + 2 * MtoPstep1) < Math.Abs(xrulerends - xrulerstart)
                MainScaleSteps += 2
                xrulerwidth1 = MtoPstep1 * MainScaleSteps
                i += 1
                If i > 10 Then Exit Do
            Loop
            startX = CInt(Xcenter + (MtoPstep1 / 2) - (xrulerwidth1 / 2))
            starty1 = CInt(Ybottom + 2)

            'Do Y-rulers
            Length = CInt(Math.Max(1, (Ysize - 10) / MtoPstep1))
            YrulerWidth = MtoPstep1 * Length
            YrulerStart = CInt(starty1 - YrulerWidth)


            'initialize local variables
            MeanLeftX = CInt(Xcenter - MtoPstep1 * 1.5)
            ' Both cursors are set one step before their first cell. After the first increment,
            ' the right cell starts at Xcenter - 0.5 step, so cell 0 is centred on Xcenter; the
            ' first left cell ends there.
            MeanRightX = CInt(Xcenter - MtoPstep1 * 0.5)
            startX = MtoPstep1
            TextSizeY = xSideBottom
            RulerHeight = ySideSteps
            Dim Draw As Boolean = False
            Dim DrawEnd As Boolean = False
            i = 0
            ' The loop walks outward from the centre HalfSteps + 1 times. For example, 9 cells
            ' give CInt(5.0) = 5, so i runs from 0 to 5.
            HalfSteps = CInt(0.5 + MainScaleSteps / 2)
            BrushRuler.Color = bg
            ' This fills the dark background strip under the whole ruler. Math.Max keeps the width
            ' at 1 or more when only one cell exists.
            TankSketchBMP.FillRectangle(BrushRuler, xrulerstart, TextSizeY, Math.Max(1, (MainScaleSteps - 2) * MtoPstep1), RulerHeight)

            For i = 0 To HalfSteps
                MeanLeftX += MtoPstep1
                MeanRightX -= startX
                startX = MtoPstep1

                ' The fill colours swap on each step, and the right cells use the opposite shade
                ' from the left cells, so neighbouring cells differ.
                If EvenNumber(i) Then
                    lighter = cWhite : darker = cLightGray
                Else
                    lighter = cLightGray : darker = cWhite
                End If
                ' A right cell i spans Xcenter ± half a step around i steps. It is drawn only
                ' while it ends 10 px or more before xrulerends. With a 60 px step and Xcenter =
                ' 300, cell 0 covers 270–330 and is labelled "0 (m)".
                If ((MeanLeftX + startX) <= (xrulerends - 10)) And Not DrawEnd Then
                    If (MeanLeftX + startX) > (xrulerends - 2) Then DrawEnd = True
                    BrushRuler.Color = bg
                    TankSketchBMP.FillRectangle(BrushRuler, MeanLeftX, TextSizeY, startX, RulerHeight)

                    BrushRuler.Color = lighter
                    TankSketchBMP.FillRectangle(BrushRuler, MeanLeftX + 1, TextSizeY + 1, startX - 2, RulerHeight - 2)

                    If MetricUnits Then
                        text1 = Format(i * StepSize, s)
                        If i = 0 Then text1 = "0 (m)"
                    Else
                        text1 = Format(i * StepSize / 0.0254, s)
                        If i = 0 Then text1 = "0 (inch)"
                    End If
                    TextSize = TextRenderer.MeasureText(text1, RulerFont)
                    ' Each label is centred horizontally in its cell, which is also the position
                    ' of the value it names.
                    Instruction.X = CInt(MeanLeftX + (0.5 * MtoPstep1) - (0.5 * TextSize.Width))
                    Instruction.Y = TextSizeY
                    TankSketchBMP.DrawString(text1, RulerFont, RulerFontBrush, Instruction)

                End If

                ' Left cell i ends at Xcenter - (i + 0.5) steps and is labelled -(i + 1) steps. A
                ' cell that crosses xrulerstart is cut back to start there, and Draw stops any
                ' further left cells.
                If (MeanRightX + startX) >= (xrulerstart + 2) And Not Draw Then
                    If MeanRightX <= xrulerstart Then
                        startX = MtoPstep1 - xrulerstart + MeanRightX
                        MeanRightX = xrulerstart
                        Draw = True
                    End If

                    BrushRuler.Color = bg
                    TankSketchBMP.FillRectangle(BrushRuler, MeanRightX, TextSizeY, startX, RulerHeight)

                    BrushRuler.Color = darker
                    TankSketchBMP.FillRectangle(BrushRuler, MeanRightX + 1, TextSizeY + 1, startX - 2, RulerHeight - 2)
                    ' Only full-width left cells get a label, so a clipped end cell stays blank.
                    If startX >= MtoPstep1 Then
                        If MetricUnits Then
                            text1 = Format(-(i + 1) * StepSize, s)
                        Else
                            text1 = Format(-(i + 1) * StepSize / 0.0254, s)
                        End If
                        TextSize = TextRenderer.MeasureText(text1, RulerFont)
                        Instruction.X = CInt(MeanRightX + 0.5 * MtoPstep1 - 0.5 * TextSize.Width)
                        Instruction.Y = TextSizeY
                        TankSketchBMP.DrawString(text1, RulerFont, RulerFontBrush, Instruction)

                    End If

                End If
            Next i


            If GasDispersion(DI) Or SolidSuspension(DI) Then
                ' For gas-dispersion or solid-suspension cases, one cell is dropped when the top
                ' of the vertical ruler would reach above pixel row 60.
                If xSideBottom - Length * MtoPstep1 + 1 < 60 Then
                    Length -= 1
                End If
            End If

            ' draw left side rullers
            For i = 1 To Length
                ' The vertical cells are TickOffset (10 px) wide at xrulerstart and one step high,
                ' stacked upward from xSideBottom: cell i occupies the step ending at row
                ' xSideBottom - (i - 1) steps.
                MeanLeftX = xrulerstart
                startX = TickOffset
                StartY = xSideBottom - i * MtoPstep1 + 1
                RulerHeight = MtoPstep1
                BrushRuler.Color = cDarkGray
                TankSketchBMP.FillRectangle(BrushRuler, MeanLeftX, StartY, startX, RulerHeight)
                ' Odd cells are white and even cells are light grey, each inside a dark-grey
                ' one-pixel border.
                If OddNumber(i) Then
                    BrushRuler.Color = cWhite
                    TankSketchBMP.FillRectangle(BrushRuler, MeanLeftX + 1, StartY + 1, startX - 2, RulerHeight - 2)

                Else
                    BrushRuler.Color = cLightGray
                    TankSketchBMP.FillRectangle(BrushRuler, MeanLeftX + 1, StartY + 1, startX - 2, RulerHeight - 2)

                End If

            Next i


        End If

    End Sub
    ''' <summary>
    ''' No wall is assumed if no pixel in the row is dark enough, and the result is then just
    ''' PixelMargin. A row j outside the bitmap makes GetPixel throw.
    ''' </summary>
    Public Function iLeftMostVesselWallPixel(j As Integer, PixelMargin As Integer) As Integer
        ' returns the left most pixel of a vessel at vertical coordinate j for hollow-filled VesselPolygons in Tank BMP
        Dim iReturnValue As Integer
        Dim iVesselWall As Integer = 0
        Dim i As Integer = 0
        For i = 1 To TankSketchBMPmemory.Width - 2
            ' A green channel below 100 counts as wall. The scan skips the outer column on each
            ' side.
            If TankSketchBMPmemory.GetPixel(i, j).G < 100 Then
                iVesselWall = i
                Exit For
            End If
        Next i
        iReturnValue = iVesselWall + PixelMargin
        Return iReturnValue
    End Function
    ''' <summary>
    ''' The scan runs from the right edge leftward. With no hit the result is -PixelMargin, and a
    ''' positive margin moves the result inward, away from the wall.
    ''' </summary>
    Public Function iRightMostVesselWallPixel(j As Integer, PixelMargin As Integer) As Integer
        ' returns the right most pixel of a vessel at vertical coordinate j for hollow-filled VesselPolygons in Tank BMP
        Dim iReturnValue As Integer
        Dim i As Integer = 0
        Dim iVesselWall As Integer = 0
        i = TankSketchBMPmemory.Width - 2
        While i >= 1
            If TankSketchBMPmemory.GetPixel(i, j).G < 100 Then
                iVesselWall = i
                Exit While
            End If
            i -= 1
        End While
        iReturnValue = iVesselWall - PixelMargin
        Return iReturnValue
    End Function
    Public Function xLeftMostVesselWallPixel(y0 As Double, PixelMargin As Integer) As Double
        ' x0 = 0 m at the center of the tank/vessel in pixel column Xcenter
        ' y0 = 0 m at the BOTTOM of the Tank in pixel row BottomLeftPixelY
        ' scale is MtoP Pixels (int) per meter at y = 0
        ' returns the x-coordinate (in meters) of vessel wall at distance y0 (in meters) from BOTTOM of vessel
        Dim x0 As Double
        Dim iVesselWall As Integer
        ' Rows grow downward, so a height of y0 metres above the bottom is row Ybottom - y0·MtoP.
        iVesselWall = iLeftMostVesselWallPixel(CInt(Ybottom - y0 * MtoP), PixelMargin)

        ' A wall column of 0 or less, or no wall found, gives 0 m, which is the vessel centre.
        If iVesselWall > 0 AndAlso iVesselWall <> PixelMargin Then
            ' Example: a wall at column 150, margin 2, Xcenter 300, MtoP 100 gives (152 - 300) /
            ' 100 = -1.48 m.
            x0 = CDbl((iVesselWall - Xcenter) / MtoP)
        Else
            x0 = 0.0
        End If

        Return x0

        ' x0 is negative for x-coordinates on left side of tank, positive for right coordinates
    End Function
    Public Function xRightMostVesselWallPixel(y0 As Double, PixelMargin As Integer) As Double
        ' x0 = 0 m at the center of the tank/vessel in pixel column Xcenter
        ' y0 = 0 m at the BOTTOM of the Tank in pixel row BottomLeftPixelY
        ' scale is MtoP Pixels (int) per meter at y = 0
        ' returns the x-coordinate (in meters) of vessel wall at distance y0 (in meters) from BOTTOM of vessel

        Dim x0 As Double
        Dim iVesselWall As Integer
        ' The height is converted to a pixel row the same way as for the left wall.
        iVesselWall = iRightMostVesselWallPixel(CInt(Ybottom - y0 * MtoP), PixelMargin)

        ' When no wall is found, the helper returns -PixelMargin. With a non-negative margin that
        ' value is not positive, so it maps to 0 m.
        If iVesselWall > 0 Then
            x0 = CDbl((iVesselWall - Xcenter) / MtoP)
        Else
            x0 = 0.0
        End If

        Return x0

        ' x0 is negative for x-coordinates on left side of tank, positive for right coordinates
    End Function
    ''' <summary>
    ''' A count is returned only for a set drive whose style is exactly "Horizontal Shaft".
    ''' Otherwise the result is 0.
    ''' </summary>
    Public Function NrImpellersOnHorizontalShaft(DriveNr As Integer, DI As Integer) As Integer
        Dim ReturnValue As Integer
        If DriveStyle(DriveNr, DI) <> "Horizontal Shaft" Or Not DriveSet(DriveNr, DI) Then
            ReturnValue = 0
        Else
            Dim ImpsOnHorizontalShaft As Integer = 0
            For i As Integer = 0 To 7
                ' Impeller slots 0–7 each add their ImpCount when they are set, connected to this
                ' drive and allowed side entry. A slot with a count above 1 therefore adds several
                ' impellers.
                If ImpSet(i, DI) And (ImpConnectedDrive(i, DI) = DriveNr) And SideEnteringOK(i, DI) Then
                    ImpsOnHorizontalShaft += ImpCount(i, DI)
                End If
            Next i
            ReturnValue = ImpsOnHorizontalShaft
        End If
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Fewer than two impellers give 0, which is the centre. Otherwise the first impeller sits at
    ''' -45 % of the straight side for horizontal vessels, or of the beam for the others.
    ''' </summary>
    Public Function xLeftImpellersOnHorizontalShaft(DriveNr As Integer, DI As Integer) As Double
        Dim ReturnValue As Double
        Dim iNrImpellers As Integer = NrImpellersOnHorizontalShaft(DriveNr, DI)
        Dim VesselStyleDI As String
        If iNrImpellers < 2 Then
            ReturnValue = 0
        Else
            VesselStyleDI = VesselStyleAD(DI)
            Select Case VesselStyleDI
                Case "Cylindrical - Horizontal", "Horizontal"
                    ReturnValue = CDbl(-0.45 * StraightSide(0, DI))
                Case Else
                    ReturnValue = CDbl(-0.45 * VesselBeam(DI))
            End Select
        End If
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Together with the left position, this spreads the impellers from -45 % to +45 %. For
    ''' example, 3 impellers on a 2 m beam sit at -0.9, 0 and 0.9 m. The divisor n - 1 is at least 1
    ''' because n ≥ 2 here.
    ''' </summary>
    Public Function xSpacingImpellersOnHorizontalShaft(DriveNr As Integer, DI As Integer) As Double
        Dim ReturnValue As Double
        Dim iNrImpellers As Integer = NrImpellersOnHorizontalShaft(DriveNr, DI)
        Dim VesselStyleDI As String
        If iNrImpellers < 2 Then
            ReturnValue = 0
        Else
            VesselStyleDI = VesselStyleAD(DI)
            Select Case VesselStyleDI
                Case "Cylindrical - Horizontal", "Horizontal"
                    ReturnValue = CDbl(0.9 * StraightSide(0, DI) / (iNrImpellers - 1))
                Case Else
                    ReturnValue = CDbl(0.9 * VesselBeam(DI) / (iNrImpellers - 1))
            End Select
        End If
        Return ReturnValue
    End Function
    ''' <summary>
    ''' This overload forwards to the seven-argument DrawArrow and passes 0.0 as its fifth argument.
    ''' </summary>
    Public Sub DrawArrow(ByVal Angle As Double, ByVal xPosInM As Double, ByVal yPosInM As Double, ByVal Length As Double, ByVal DI As Integer, ByVal PbToDraw As Integer)
        DrawArrow(Angle, xPosInM, yPosInM, Length, 0.0, DI, PbToDraw)
    End Sub

End Module
