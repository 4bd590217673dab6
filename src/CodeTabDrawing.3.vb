' Draws impeller sprites and angled drive shafts onto the tank sketch through TankSketchBMP.
' DrawImpellers walks the interface component list, has the sprite placed in
' KM_Buffer.PbBuffer.BackgroundImage, scales it from meters to pixels, and rotates and positions
' it according to the drive style (side entering, horizontal shaft, or vertical top/bottom
' entering). When a drive is angled, it passes the sprite's pixel center to one of the three
' DrawShaftOutlineAngled routines. Those routines convert the point back to meters and draw a wide
' fill line plus two shaded edge lines with LineInM. PenShaft and the smoothing mode are shared,
' so each routine restores the pen width and switches back to HighSpeed before returning.
Imports System.Math
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D


Partial Module CodeTabDrawing




    Public Sub DrawShaftOutlineAngledSideEntering(i As Integer, DI As Integer, DriveNr As Integer, ImpCtrX As Double, ImpCtrY As Double, WhereTo As Integer)

        Dim X1top, Y1top As Double
        Dim X0top, Y0top As Double
        Dim ImpShaftDiameter As Double
        Dim DriveAngleInRad As Double
        Dim ShaftDiameterHoriz As Double
        Dim ShaftDirectionSign As Double = 1

        Dim BFlipped As Double = Bm

        ' Returning here leaves the pen and the smoothing mode untouched.
        If Not OKtoDrawShaft(DriveNr, DI) Then Exit Sub

        ' Antialiasing applies only to the shaft lines. The routine ends by setting HighSpeed,
        ' which is the mode DrawImpellers uses for sprites.
        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        ' The value is in degrees despite the variable name; every trig call below converts it
        ' with PI/180.
        DriveAngleInRad = DriveAngle(DriveNr, DI)

        ImpShaftDiameter = ShaftDiameter(DriveNr, DI)
        ' The edges of a shaft tilted by the angle lie d/cos(angle) apart when measured
        ' vertically. Example: a 0.1 m shaft at 60° gives 0.1 / 0.5 = 0.2 m between the edge
        ' lines.
        ShaftDiameterHoriz = ImpShaftDiameter / Cos(DriveAngleInRad * PI / 180)

        Y0top = ImpCtrY
        X0top = ImpCtrX
        ' The center arrives in pixels, but the hub offset and LineInM work in meters, so the
        ' point is converted before anything else uses it.
        ConvertPointFromPxtoM(X0top, Y0top)

        ' Shifts the shaft end along the shaft axis by ImpkHubOffset times ImpHeight. The
        ' direction flips once for "Up" pumping and once more for a right-hand drive, so the two
        ' flips cancel when both apply.
        If Not ImpkHubOffset(i, DI) = 0 Then
            'Move hub away from shaft end of impeller
            If ImpPumpDir(i, DI) = "Up" Then ShaftDirectionSign = -ShaftDirectionSign
            'PumpDir signs are reversed if shaft is off center
            If DriveOffCenter(DriveNr, DI) > 0 Then ShaftDirectionSign = -ShaftDirectionSign
            ' Example: offset 0.2, height 0.5 m, angle 0°, sign 1 moves X0 by 0.1 m toward
            ' negative X and leaves Y0 unchanged.
            X0top = X0top - ImpkHubOffset(i, DI) * ImpHeight(i, DI) * Cos(DriveAngleInRad * PI / 180) * ShaftDirectionSign
            Y0top = Y0top + ImpkHubOffset(i, DI) * ImpHeight(i, DI) * Sin(DriveAngleInRad * PI / 180) * ShaftDirectionSign
        End If

        ' A positive DriveOffCenter puts the wall end on the +X side. The angle is negated there
        ' so that the tan slope below mirrors the left-hand case.
        If DriveOffCenter(DriveNr, DI) > 0 Then
            X1top = BFlipped / 2 - 2 / MtoP
            DriveAngleInRad = -DriveAngleInRad
        Else
            X1top = -BFlipped / 2 + 2 / MtoP
        End If

        ' Y at the wall end is the rise over the horizontal run. Example: a 1 m run at 10° gives
        ' Y1 = Y0 + 0.176 m; on the right-hand side the negated angle gives −0.176 m.
        Y1top = Y0top + Abs(X0top - X1top) * Tan(DriveAngleInRad * PI / 180)

        'Draw shaft shadow

        'Light gray
        PenShaft.Color = cHyperLightGray
        ' The fill line is the shaft diameter in pixels minus 2, truncated, with a minimum of 2.
        ' Example: 0.05 m at MtoP 200 gives 10 − 2 = 8 px.
        PenShaft.Width = Int(Math.Max(2, ShaftDiameter(DriveNr, DI) * MtoP - 2))
        LineInM(X1top, Y1top, X0top, Y0top, PenShaft, WhereTo)

        ' PenShaft is shared, so the edge lines and any later users depend on the standard width
        ' being restored here.
        PenShaft.Width = PenShaftWidth

        ' Moves both ends half a thickness to reach the first edge line. The lines that follow
        ' step from 5 pixels inside that edge toward it, darkening to cDarkGray at the edge
        ' itself.
        Y0top = Y0top - 0.5 * ShaftDiameterHoriz
        Y1top = Y1top - 0.5 * ShaftDiameterHoriz

        PenShaft.Color = cHyperLightGray
        LineInM(X1top, Y1top + 5 / MtoP, X0top, Y0top + 5 / MtoP, PenShaft, WhereTo)

        PenShaft.Color = cSuperLightGray
        LineInM(X1top, Y1top + 4 / MtoP, X0top, Y0top + 4 / MtoP, PenShaft, WhereTo)

        PenShaft.Color = cVeryLightGray
        LineInM(X1top, Y1top + 3 / MtoP, X0top, Y0top + 3 / MtoP, PenShaft, WhereTo)

        PenShaft.Color = cLightGray
        LineInM(X1top, Y1top + 2 / MtoP, X0top, Y0top + 2 / MtoP, PenShaft, WhereTo)

        PenShaft.Color = cGray
        LineInM(X1top, Y1top + 1 / MtoP, X0top, Y0top + 1 / MtoP, PenShaft, WhereTo)

        PenShaft.Color = cDarkGray
        LineInM(X1top, Y1top, X0top, Y0top, PenShaft, WhereTo)


        ' Jumps a full thickness to the opposite edge. Its shading is mirrored with negative pixel
        ' offsets, the 5 and 4 pixel lines share the lightest gray, and the edge itself ends in
        ' cGray.
        Y1top = Y1top + ShaftDiameterHoriz
        Y0top = Y0top + ShaftDiameterHoriz

        PenShaft.Color = cHyperLightGray
        LineInM(X1top, Y1top - 5 / MtoP, X0top, Y0top - 5 / MtoP, PenShaft, WhereTo)
        LineInM(X1top, Y1top - 4 / MtoP, X0top, Y0top - 4 / MtoP, PenShaft, WhereTo)


        PenShaft.Color = cSuperLightGray
        LineInM(X1top, Y1top - 3 / MtoP, X0top, Y0top - 3 / MtoP, PenShaft, WhereTo)

        PenShaft.Color = cVeryLightGray
        LineInM(X1top, Y1top - 2 / MtoP, X0top, Y0top - 2 / MtoP, PenShaft, WhereTo)

        PenShaft.Color = cLightGray
        LineInM(X1top, Y1top - 1 / MtoP, X0top, Y0top - 1 / MtoP, PenShaft, WhereTo)

        PenShaft.Color = cGray
        LineInM(X1top, Y1top, X0top, Y0top, PenShaft, WhereTo)


        ' Restores the fast mode that DrawImpellers expects while it draws sprites.
        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed

    End Sub


    Public Sub DrawShaftOutlineAngledBottomEntering(i As Integer, DI As Integer, DriveNr As Integer, ImpCtrX As Double, ImpCtrY As Double, WhereTo As Integer)


        Dim X1top, X1bottom, Y1bottom As Double
        Dim X0top, Y0top As Double
        Dim ImpShaftDiameter As Double
        Dim DriveAngleInRad As Double
        Dim ShaftDiameterVert As Double
        Dim ShaftDirectionSign As Double = 1

        If Not OKtoDrawShaft(DriveNr, DI) Then Exit Sub

        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        DriveAngleInRad = DriveAngle(DriveNr, DI)

        ImpShaftDiameter = ShaftDiameter(DriveNr, DI)
        ' The angle is measured from vertical here, so the horizontal distance between edges is
        ' d/cos(angle). Example: 0.08 m at 30° gives about 0.092 m.
        ShaftDiameterVert = ImpShaftDiameter / Cos(DriveAngleInRad * PI / 180)

        Y0top = ImpCtrY
        X0top = ImpCtrX
        ConvertPointFromPxtoM(X0top, Y0top)

        ' With the angle taken from vertical, the hub shift uses sin for X and cos for Y. Only
        ' "Up" flips the sign here, because this case has no off-center flip.
        If Not ImpkHubOffset(i, DI) = 0 Then
            'Move hub away from shaft end of impeller
            If ImpPumpDir(i, DI) = "Up" Then ShaftDirectionSign = -ShaftDirectionSign
            X0top = X0top + ImpkHubOffset(i, DI) * ImpHeight(i, DI) * Sin(DriveAngleInRad * PI / 180) * ShaftDirectionSign
            Y0top = Y0top + ImpkHubOffset(i, DI) * ImpHeight(i, DI) * Cos(DriveAngleInRad * PI / 180) * ShaftDirectionSign
        End If

        'Y coordinates at bottom
        Y1bottom = 2 / MtoP
        ' The bottom X end moves left by the vertical run times tan(angle) for a positive angle.
        ' Example: the impeller 1.5 m above Y1 at 5° gives X1 = X0 − 0.131 m.
        X1bottom = X0top - Abs(Y0top - Y1bottom) * Tan(DriveAngleInRad * PI / 180)

        'Draw shaft shadow

        'Light gray
        PenShaft.Color = cHyperLightGray
        PenShaft.Width = Int(Math.Max(2, ShaftDiameter(DriveNr, DI) * MtoP - 2))
        ' The fill line's Y ends are shifted 10 pixels (Y1 up, Y0 down) while its X ends stay at
        ' the unshifted positions.
        LineInM(X1bottom, Y1bottom + 10 / MtoP, X0top, Y0top - 10 / MtoP, PenShaft, WhereTo)

        PenShaft.Width = PenShaftWidth

        ' Moves to the first edge by half the width. Shading then steps from 5 pixels to 1 pixel
        ' in −X toward that edge before the cDarkGray outline.
        X1top = X1bottom + 0.5 * ShaftDiameterVert
        X0top = X0top + 0.5 * ShaftDiameterVert

        'Shaft shadow
        PenShaft.Color = cHyperLightGray
        LineInM(X1top - 5 / MtoP, Y1bottom, X0top - 5 / MtoP, Y0top, PenShaft, WhereTo)

        PenShaft.Color = cSuperLightGray
        LineInM(X1top - 4 / MtoP, Y1bottom, X0top - 4 / MtoP, Y0top, PenShaft, WhereTo)

        PenShaft.Color = cVeryLightGray
        LineInM(X1top - 3 / MtoP, Y1bottom, X0top - 3 / MtoP, Y0top, PenShaft, WhereTo)

        PenShaft.Color = cLightGray
        LineInM(X1top - 2 / MtoP, Y1bottom, X0top - 2 / MtoP, Y0top, PenShaft, WhereTo)

        PenShaft.Color = cGray
        LineInM(X1top - 1 / MtoP, Y1bottom, X0top - 1 / MtoP, Y0top, PenShaft, WhereTo)

        'Draw the actual shaft outline
        PenShaft.Color = cDarkGray
        LineInM(X1top, Y1bottom, X0top, Y0top, PenShaft, WhereTo)


        ' Moves a full width to the opposite edge and mirrors the shading with +X offsets, ending
        ' in cGray.
        X1bottom = X1top - ShaftDiameterVert
        X0top = X0top - ShaftDiameterVert
        PenShaft.Color = cHyperLightGray
        LineInM(X1bottom + 5 / MtoP, Y1bottom, X0top + 5 / MtoP, Y0top, PenShaft, WhereTo)
        LineInM(X1bottom + 4 / MtoP, Y1bottom, X0top + 4 / MtoP, Y0top, PenShaft, WhereTo)


        PenShaft.Color = cSuperLightGray
        LineInM(X1bottom + 3 / MtoP, Y1bottom, X0top + 3 / MtoP, Y0top, PenShaft, WhereTo)

        PenShaft.Color = cVeryLightGray
        LineInM(X1bottom + 2 / MtoP, Y1bottom, X0top + 2 / MtoP, Y0top, PenShaft, WhereTo)

        PenShaft.Color = cLightGray
        LineInM(X1bottom + 1 / MtoP, Y1bottom, X0top + 1 / MtoP, Y0top, PenShaft, WhereTo)

        PenShaft.Color = cGray
        LineInM(X1bottom, Y1bottom, X0top, Y0top, PenShaft, WhereTo)


        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed

    End Sub


    ''' <summary>
    ''' Same drawing as the bottom-entering routine, but the far end is 3 pixels above
    ''' VesselHeight(DI). The X end moves with +tan, so a positive angle leans the shaft the
    ''' opposite way.
    ''' </summary>
    Public Sub DrawShaftOutlineAngledTopEntering(i As Integer, DI As Integer, DriveNr As Integer, ImpCtrX As Double, ImpCtrY As Double, WhereTo As Integer)

        Dim X1top, X1bottom, Y1bottom As Double
        Dim X0top, Y0top As Double
        Dim ImpShaftDiameter As Double
        Dim DriveAngleInRad As Double
        Dim ShaftDiameterVert As Double
        Dim ShaftDirectionSign As Double = 1


        If Not OKtoDrawShaft(DriveNr, DI) Then Exit Sub

        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        DriveAngleInRad = DriveAngle(DriveNr, DI)

        ImpShaftDiameter = ShaftDiameter(DriveNr, DI)
        ShaftDiameterVert = ImpShaftDiameter / Cos(DriveAngleInRad * PI / 180)

        Y0top = ImpCtrY
        X0top = ImpCtrX
        ConvertPointFromPxtoM(X0top, Y0top)

        If Not ImpkHubOffset(i, DI) = 0 Then
            'Move hub away from shaft end of impeller
            If ImpPumpDir(i, DI) = "Up" Then ShaftDirectionSign = -ShaftDirectionSign
            X0top = X0top + ImpkHubOffset(i, DI) * ImpHeight(i, DI) * Sin(DriveAngleInRad * PI / 180) * ShaftDirectionSign
            Y0top = Y0top + ImpkHubOffset(i, DI) * ImpHeight(i, DI) * Cos(DriveAngleInRad * PI / 180) * ShaftDirectionSign
        End If


        'Y coordinates at bottom
        Y1bottom = VesselHeight(DI) + 3 / MtoP
        ' Example: the impeller 2 m below Y1 at 5° gives X1 = X0 + 0.175 m.
        X1bottom = X0top + Abs(Y0top - Y1bottom) * Tan(DriveAngleInRad * PI / 180)

        'Draw shaft shadow

        'Light gray
        PenShaft.Color = cHyperLightGray
        PenShaft.Width = Int(Math.Max(2, ShaftDiameter(DriveNr, DI) * MtoP - 2))
        LineInM(X1bottom, Y1bottom + 10 / MtoP, X0top, Y0top - 10 / MtoP, PenShaft, WhereTo)

        PenShaft.Width = PenShaftWidth

        X1top = X1bottom + 0.5 * ShaftDiameterVert
        X0top = X0top + 0.5 * ShaftDiameterVert

        'Shaft shadow
        PenShaft.Color = cHyperLightGray
        LineInM(X1top - 5 / MtoP, Y1bottom, X0top - 5 / MtoP, Y0top, PenShaft, WhereTo)

        PenShaft.Color = cSuperLightGray
        LineInM(X1top - 4 / MtoP, Y1bottom, X0top - 4 / MtoP, Y0top, PenShaft, WhereTo)

        PenShaft.Color = cVeryLightGray
        LineInM(X1top - 3 / MtoP, Y1bottom, X0top - 3 / MtoP, Y0top, PenShaft, WhereTo)

        PenShaft.Color = cLightGray
        LineInM(X1top - 2 / MtoP, Y1bottom, X0top - 2 / MtoP, Y0top, PenShaft, WhereTo)

        PenShaft.Color = cGray
        LineInM(X1top - 1 / MtoP, Y1bottom, X0top - 1 / MtoP, Y0top, PenShaft, WhereTo)

        'Draw the actual shaft outline
        PenShaft.Color = cDarkGray
        LineInM(X1top, Y1bottom, X0top, Y0top, PenShaft, WhereTo)

        X1bottom = X1top - ShaftDiameterVert
        X0top = X0top - ShaftDiameterVert
        PenShaft.Color = cHyperLightGray
        LineInM(X1bottom + 5 / MtoP, Y1bottom, X0top + 5 / MtoP, Y0top, PenShaft, WhereTo)
        LineInM(X1bottom + 4 / MtoP, Y1bottom, X0top + 4 / MtoP, Y0top, PenShaft, WhereTo)


        PenShaft.Color = cSuperLightGray
        LineInM(X1bottom + 3 / MtoP, Y1bottom, X0top + 3 / MtoP, Y0top, PenShaft, WhereTo)

        PenShaft.Color = cVeryLightGray
        LineInM(X1bottom + 2 / MtoP, Y1bottom, X0top + 2 / MtoP, Y0top, PenShaft, WhereTo)

        PenShaft.Color = cLightGray
        LineInM(X1bottom + 1 / MtoP, Y1bottom, X0top + 1 / MtoP, Y0top, PenShaft, WhereTo)

        PenShaft.Color = cGray
        LineInM(X1bottom, Y1bottom, X0top, Y0top, PenShaft, WhereTo)

        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed

    End Sub

    ''' <summary>
    ''' Returns True when the impeller name contains any of the four listed substrings.
    ''' DrawImpellers then calls DrawSweeper and does not add the drive's off-center shift.
    ''' </summary>
    Public Function DrawAsSweeperImpeller(i As Integer, DI As Integer) As Boolean

        Dim DrawAsSweeper As Boolean = False

        If InStr(ImpName(i, DI), "Sweeper") > 0 Or InStr(ImpName(i, DI), "PPS390") > 0 Or InStr(ImpName(i, DI), "PP390") > 0 Or InStr(ImpName(i, DI), "KT-3") > 0 Then
            DrawAsSweeper = True
        End If

        Return DrawAsSweeper

    End Function


    ''' <summary>
    ''' Defaults to True. Viscous style or the short name "MAC" turns it off, but the PARAFLOW check
    ''' runs last and turns it back on. Example: a Viscous impeller whose type contains "paraflow"
    ''' in any case still returns True.
    ''' </summary>
    Public Function ImpDrawnWithStdSprite(i As Integer, DI As Integer) As Boolean

        Dim Drawn As Boolean = True

        If ImpStyle(i, DI) = "Viscous" Then Drawn = False

        If ImpShortNameAD(i, DI) = "MAC" Then Drawn = False

        If ImpType(i, DI).ToUpper.Contains("PARAFLOW") Then Drawn = True

        Return Drawn

    End Function

    ''' <summary>
    ''' Draws every impeller entry of the interface component list. Frame and gate sprites are drawn
    ''' only when DrawFrames is set, and other vertical-drive sprites only when it is not.
    ''' DrawAngledShafts controls whether shaft outlines are drawn for angled drives.
    ''' </summary>
    Public Sub DrawImpellers(DI As Integer, ThePen As Pen, WhereTo As Integer, DrawFrames As Boolean, DrawAngledShafts As Boolean)

        Dim i As Integer
        Dim ComponentWidth, ComponentHeight As Double
        Dim InterfaceAbbr As String
        Dim ImpFrameFound As Boolean
        Dim DriveNr As Integer
        Dim Angle2 As Double
        Dim Angle As Double
        Dim WidthIncreaseFactor, HeightIncreaseFactor As Double
        Dim ImpOnDriveNumber As Integer
        Dim CenterY As Double
        Dim CenterImpellerX, CenterImpellerY As Double
        Dim iDraw As Integer
        Dim PumpDirDraw As Boolean = False

        ' Pump arrows are drawn only when the toolbar option is checked and the drawing tab is the
        ' selected one.
        If AppMain.TsDrawPumpDirection.Checked And AppMain.TabControlRight.SelectedTab.Name = "TabDrawing" Then PumpDirDraw = True

        'Skip drawing if impeller is default
        If ImpellerIsStillDefault(DI) And ImpDT(0, DI) > 0.8 Then Exit Sub

        ' Scans impeller slots 0 to 7 for a set slot named Frame or Gate, so that a frames-only
        ' call with nothing to draw can return at once.
        ImpFrameFound = False
        For i = 0 To 7
            If ImpSet(i, DI) Then
                If ImpName(i, DI) = "Frame" Then ImpFrameFound = True
                If ImpName(i, DI) = "Gate" Then ImpFrameFound = True
            End If
        Next

        If DrawFrames And Not ImpFrameFound Then Exit Sub

        ' Sprites are drawn without antialiasing. The shaft routines switch it on only while they
        ' draw lines.
        TankSketchBMP.SmoothingMode = SmoothingMode.HighSpeed

        'Align impellers connected to magnetic drives with the tank bottom
        'Their impeller component coordinates can be different because of "shaft offset"
        AlignMagneticImpellersWithBottom(DI)

        ' Counts horizontal-shaft impellers already placed in this call. The n-th one is placed n
        ' spacings right of the leftmost position.
        Dim HorizOnShaftCount As Integer = 0
        Dim CenOff As Double

        ' The loop bound is inclusive. Row 0 marks impeller entries with 1, row 1 holds the
        ' impeller index, row 3 a size in meters, and row 5 the height above the bottom.
        For i = 0 To IntCompEntries

            iDraw = IntCompList(1, i)

            ImpOnDriveNumber = ImpConnectedDrive(CInt(IntCompList(1, i)), DI)

            Dim ImpToDraw As Integer = CInt(IntCompList(1, i))
            Dim ImpTypeToDraw As String = ImpellerTypeAD(ImpToDraw, DI)

            ' Only impeller entries drawn with the standard sprite go through this path.
            If CInt(IntCompList(0, i)) = 1 And ImpDrawnWithStdSprite(ImpToDraw, DI) Then

                InterfaceAbbr = UCase(ImpDrawingAbbreviation(iDraw, DI))
                ' The branches below read the sprite and its aspect ratio from
                ' KM_Buffer.PbBuffer.BackgroundImage after these calls, so the calls must come
                ' first.
                SelectImpellerSprite(i, DI)
                AdjustImpellerSprite(iDraw, DI)

                If DriveStyle(ImpConnectedDrive(IntCompList(1, i), DI), DI) = "Side Entering" And SideEnteringOK(CInt(IntCompList(1, i)), DI) Then

                    'coordinates and diameter of impeller BUFFER Sprite
                    ComponentWidth = CDbl(IntCompList(3, i)) * ConvertDbl(CStr(KM_Buffer.PbBuffer.BackgroundImage.Height)) / ConvertDbl(CStr(KM_Buffer.PbBuffer.BackgroundImage.Width))

                    CenOff = DriveOffCenter(ImpConnectedDrive(IntCompList(1, i), DI), DI)

                    ' Despite its name, CenterY here is the sprite's top edge: Ybottom minus the
                    ' elevation and the size, both in pixels.
                    ComponentHeight = CInt(IntCompList(3, i) * MtoP)
                    CenterY = CInt(Ybottom - IntCompList(5, i) * MtoP - IntCompList(3, i) * MtoP)

                    'Top of impeller - right drive
                    If CenOff > 0 Then

                        'Determine impeller width and top left coordinates of Sprite
                        ComponentWidth = CInt(ComponentWidth * MtoP)
                        ' For a right-hand drive, the sprite's right edge sits at Xcenter plus the
                        ' off-center distance. Example: Xcenter 300, 0.5 m at MtoP 200 and width
                        ' 40 give a left edge of 360.
                        CenOff = CInt(Xcenter - ComponentWidth + CenOff * MtoP)

                        'Top of impeller - left drive
                    Else

                        ' For a left-hand drive, width and height become negative and the top
                        ' moves down by the height. The rectangle then extends left and up from
                        ' its origin, which mirrors the sprite both ways.
                        ComponentWidth = -CInt(ComponentWidth * MtoP)
                        CenOff = CInt(Xcenter - ComponentWidth + CenOff * MtoP)

                        CenterY = CenterY + ComponentHeight
                        ComponentHeight = -ComponentHeight

                    End If


                    ' An angle that is not allowed falls back to 0. Magnetic drives are then
                    ' forced to 180.
                    If AngledImpellerAllowed(ImpConnectedDrive(IntCompList(1, i), DI), DI) Then
                        Angle = DriveAngle(ImpConnectedDrive(IntCompList(1, i), DI), DI)
                    Else
                        Angle = 0
                    End If

                    'Do not use DriveAngle for Magnetic
                    If ImpStyle(CInt(IntCompList(1, i)), DI) = "Magnetic" Then Angle = 180


                    ' The sprite is rotated by Angle + 90, which swaps its axes, so each new
                    ' dimension is compared with the opposite original one. Example: a 100×40
                    ' sprite at 0° becomes 40×100, giving factors of 1.
                    MySpriteRotated = KM_Buffer.PbBuffer.BackgroundImage
                    Dim SaveSpriteWidth As Double = MySpriteRotated.Width
                    Dim SaveSpriteHeight As Double = MySpriteRotated.Height
                    MySpriteRotated = RotatedBitmap(MySpriteRotated, Angle + 90)
                    WidthIncreaseFactor = MySpriteRotated.Width / SaveSpriteHeight ' note that this is intentionally height/height
                    HeightIncreaseFactor = MySpriteRotated.Height / SaveSpriteWidth
                    ' Moves the left edge by half the growth so the center stays put while
                    ' rotation enlarges the bounding box.
                    CenOff = CenOff + 0.5 * ComponentWidth * (1 - WidthIncreaseFactor)
                    ComponentWidth = ComponentWidth * WidthIncreaseFactor
                    ComponentHeight = ComponentHeight * HeightIncreaseFactor


                    'draw angled shaft outlines
                    DriveNr = ImpConnectedDrive(IntCompList(1, i), DI)
                    ' The sprite center in pixels is the attachment point for the shaft outline
                    ' and the pump arrow.
                    CenterImpellerX = CenOff + 0.5 * ComponentWidth
                    CenterImpellerY = CenterY + 0.5 * ComponentHeight

                    If DrawAngledShafts Then DrawShaftOutlineAngledSideEntering(iDraw, DI, DriveNr, CenterImpellerX, CenterImpellerY, WhereTo)

                    If PumpDirDraw Then
                        Dim ArrowX As Double = CenOff + 0.5 * ComponentWidth
                        Dim ArrowY As Double = CenterY + 0.5 * ComponentHeight
                        ConvertPointFromPxtoM(ArrowX, ArrowY)
                        ' DrawImpellerPumpArrow receives the center in meters along with the
                        ' elevation from row 5.
                        DrawImpellerPumpArrow(IntCompList(1, i), DI, IntCompList(5, i), ArrowX, ArrowY, 0)
                    End If

                    MySpriteRectangleRotated = New Rectangle(CInt(CenOff), CInt(CenterY), CInt(ComponentWidth), CInt(ComponentHeight))
                    TankSketchBMP.DrawImage(MySpriteRotated, MySpriteRectangleRotated)
                    ' RotatedBitmap may return a new bitmap, and only that one is disposed. The
                    ' shared buffer image must survive for later entries.
                    If MySpriteRotated IsNot KM_Buffer.PbBuffer.BackgroundImage Then MySpriteRotated.Dispose()


                ElseIf DriveStyle(ImpConnectedDrive(CInt(IntCompList(1, i)), DI), DI) = "Horizontal Shaft" And SideEnteringOK(CInt(IntCompList(1, i)), DI) Then

                    'shaft is horizontal spiral flight draw
                    Angle = 0 'no rotation in machine horizontal shaft spiral draw

                    'Determine length and coordinates of bounding rectangle in pixels
                    'Image x center 0, y center is tank bottom
                    'coordinates and diameter of impeller BUFFER Sprite
                    ComponentWidth = CDbl(IntCompList(3, i)) * ConvertDbl(CStr(KM_Buffer.PbBuffer.BackgroundImage.Height)) / ConvertDbl(CStr(KM_Buffer.PbBuffer.BackgroundImage.Width))

                    ' X in meters is the leftmost position plus the count times the spacing. Half
                    ' the width is then subtracted to turn that center into a left edge. Example:
                    ' left −1.0, spacing 0.6, count 2 gives a center at 0.2 m.
                    CenOff = xLeftImpellersOnHorizontalShaft(ImpOnDriveNumber, DI) + HorizOnShaftCount * xSpacingImpellersOnHorizontalShaft(ImpOnDriveNumber, DI)
                    CenOff = CenOff - 0.5 * ComponentWidth
                    CenOff = CInt(Xcenter + CenOff * MtoP)
                    ComponentWidth = CInt(ComponentWidth * MtoP)

                    ComponentHeight = CInt(IntCompList(3, i) * MtoP)
                    ' Centers the sprite vertically on the shaft height above the bottom.
                    CenterY = CInt(Ybottom - ShaftOffBottom(ImpOnDriveNumber, DI) * MtoP - 0.5 * ComponentHeight)

                    MySpriteRotated = KM_Buffer.PbBuffer.BackgroundImage
                    Dim SaveSpriteWidth As Double = MySpriteRotated.Width
                    Dim SaveSpriteHeight As Double = MySpriteRotated.Height
                    ' With Angle forced to 0, the sprite is only turned 90 degrees to lie along
                    ' the horizontal shaft.
                    MySpriteRotated = RotatedBitmap(MySpriteRotated, Angle + 90)
                    WidthIncreaseFactor = MySpriteRotated.Width / SaveSpriteHeight ' note that this is intentionally height/height
                    HeightIncreaseFactor = MySpriteRotated.Height / SaveSpriteWidth
                    CenOff = CenOff + 0.5 * ComponentWidth * (1 - WidthIncreaseFactor)
                    ComponentWidth = ComponentWidth * WidthIncreaseFactor
                    ComponentHeight = ComponentHeight * HeightIncreaseFactor

                    'coordinates for center of impeller sprite  
                    CenterImpellerX = CenOff + 0.5 * ComponentWidth
                    CenterImpellerY = CenterY + 0.5 * ComponentHeight

                    MySpriteRectangleRotated = New Rectangle(CInt(CenOff), CInt(CenterY), CInt(ComponentWidth), CInt(ComponentHeight))
                    TankSketchBMP.DrawImage(MySpriteRotated, MySpriteRectangleRotated)
                    If MySpriteRotated IsNot KM_Buffer.PbBuffer.BackgroundImage Then MySpriteRotated.Dispose()

                    ' Advances to the next spacing position. The count is kept across all
                    ' horizontal-shaft entries in this call.
                    HorizOnShaftCount += 1

                Else

                    'coordinates and diameter of impeller BUFFER Sprite

                    ComponentHeight = CDbl(IntCompList(3, i))
                    ' In this branch the names are swapped: ComponentHeight is the drawn width in
                    ' pixels, and ComponentWidth is the drawn height.
                    ComponentHeight = CInt(ComponentHeight * MtoP)

                    If InterfaceAbbr = ("MAXBLEND") OrElse InterfaceAbbr = ("SMB") OrElse InterfaceAbbr = ("MXB") _
                        OrElse InterfaceAbbr = ("FRAME") OrElse InterfaceAbbr = ("FRM") OrElse InterfaceAbbr = ("GATE") Then
                        ' For these types with valid clearances, the vertical extent is the
                        ' clearance span. Example: first 0.2 and last 1.4 give 1.2 m. Otherwise
                        ' the sprite's aspect ratio sets it.
                        If ImpFirstClearance(iDraw, DI) > 0 And ImpLastClearance(iDraw, DI) > ImpFirstClearance(iDraw, DI) Then
                            ComponentWidth = Abs(ImpLastClearance(iDraw, DI) - ImpFirstClearance(iDraw, DI))
                        Else
                            ComponentWidth = CDbl(IntCompList(3, i)) * ConvertDbl(CStr(KM_Buffer.PbBuffer.BackgroundImage.Height)) / ConvertDbl(CStr(KM_Buffer.PbBuffer.BackgroundImage.Width))
                        End If
                    Else
                        ComponentWidth = CDbl(IntCompList(3, i)) * ConvertDbl(CStr(KM_Buffer.PbBuffer.BackgroundImage.Height)) / ConvertDbl(CStr(KM_Buffer.PbBuffer.BackgroundImage.Width))
                    End If
                    ComponentWidth = CInt(ComponentWidth * MtoP)

                    'Determine impeller width and top left coordinates

                    CenOff = -CDbl(IntCompList(3, i)) / 2

                    ' Sweepers get DrawSweeper in addition to the sprite and stay on the axis.
                    ' Other impellers shift by their drive's off-center distance.
                    If DrawAsSweeperImpeller(CInt(IntCompList(1, i)), DI) Then
                        DrawSweeper(CInt(IntCompList(1, i)), IntCompList(5, i), DI)
                    Else
                        CenOff = CenOff + DriveOffCenter(ImpConnectedDrive(IntCompList(1, i), DI), DI)
                    End If

                    CenOff = CInt(Xcenter + CenOff * MtoP)

                    'Determine impeller top left coordinates for machine shaft drive

                    CenterY = IntCompList(5, i)

                    ' Row 5 is the elevation of the sprite's lower edge, so the top edge lies a
                    ' full drawn height above it.
                    CenterY = CInt(Ybottom - CenterY * MtoP - ComponentWidth)

                    'angle calculation for machine shaft outline

                    If AngledImpellerAllowed(ImpConnectedDrive(IntCompList(1, i), DI), DI) Then
                        Angle2 = DriveAngle(ImpConnectedDrive(IntCompList(1, i), DI), DI)
                    Else
                        Angle2 = 0
                    End If

                    MySprite = KM_Buffer.PbBuffer.BackgroundImage

                    ' Unrotated sprites skip the rotation and the shaft outline and go straight to
                    ' the rectangle.
                    If Angle2 = 0 Then GoTo NoRotationNeeded

                    DriveNr = ImpConnectedDrive(IntCompList(1, i), DI)
                    ' The saved values are crossed, so the factors compare rotated width with
                    ' original width, and rotated height with original height.
                    Dim SaveSpriteWidth As Double = MySprite.Height ' note that this is intentionally height/height
                    Dim SaveSpriteHeight As Double = MySprite.Width
                    MySprite = RotatedBitmap(MySprite, Angle2)

                    'Adjust coordinates with change in impeller length and width
                    WidthIncreaseFactor = MySprite.Width / SaveSpriteHeight 'note that this is the ratio of rotated pixel height and rotated pixel width
                    HeightIncreaseFactor = MySprite.Height / SaveSpriteWidth

                    ' Shifts the top-left corner by half the growth on each axis so the rotated
                    ' image keeps the same center.
                    CenOff = CenOff + 0.5 * ComponentHeight * (1 - WidthIncreaseFactor)
                    CenterY = CenterY + 0.5 * ComponentWidth * (1 - HeightIncreaseFactor)

                    ' Moves the sprite sideways along the tilted shaft in proportion to its height
                    ' above the drive's lowest impeller. Example: 0.5 m higher at 10° and MtoP 200
                    ' gives about 17.6 px, minus a correction for the width growth.
                    CenOff = CenOff + (IntCompList(5, i) - DriveImpYlowest(DriveNr, DI)) * Tan(Angle2 * PI / 180) * MtoP - ComponentHeight * (1 - WidthIncreaseFactor) * Sin(Angle2 * PI / 180)

                    ComponentHeight = ComponentHeight * WidthIncreaseFactor
                    ComponentWidth = ComponentWidth * HeightIncreaseFactor

                    'coordinates for center of impeller sprite  
                    CenterImpellerX = CenOff + 0.5 * ComponentHeight
                    CenterImpellerY = CenterY + 0.5 * ComponentWidth

                    'draw angled shaft outline
                    If DrawAngledShafts Then
                        ' One outline is drawn per drive: from the highest impeller for
                        ' bottom-entering drives and from the lowest for top-entering drives. This
                        ' is matched to within 0.001 m, so the shaft spans every impeller on it.
                        Select Case DriveStyle(ImpConnectedDrive(IntCompList(1, i), DI), DI)
                            Case "Bottom Entering"
                                'make sure impeller is on bottom
                                If Abs(IntCompList(5, i) - DriveImpYHighest(DriveNr, DI)) < 0.001 Then
                                    DrawShaftOutlineAngledBottomEntering(iDraw, DI, DriveNr, CenterImpellerX, CenterImpellerY, WhereTo)
                                End If

                            Case "Top Entering"
                                'make sure impeller is on top
                                If Abs(IntCompList(5, i) - DriveImpYlowest(DriveNr, DI)) < 0.001 Then
                                    DrawShaftOutlineAngledTopEntering(iDraw, DI, DriveNr, CenterImpellerX, CenterImpellerY, WhereTo)
                                End If

                        End Select
                    End If

NoRotationNeeded:
                    MySpriteRectangle = New Rectangle(CInt(CenOff), CInt(CenterY), CInt(ComponentHeight), CInt(ComponentWidth))
                    ' Frames and gates are drawn only in the DrawFrames pass, and all other
                    ' sprites only outside it, both subject to OKtoDrawImpeller.
                    If InterfaceAbbr = ("GATE") OrElse InterfaceAbbr = ("FRAME") OrElse InterfaceAbbr = ("FRM") Then
                        If DrawFrames And OKtoDrawImpeller(IntCompList(1, i), DI) Then
                            TankSketchBMP.DrawImage(MySprite, MySpriteRectangle)
                        End If
                    ElseIf Not DrawFrames And OKtoDrawImpeller(IntCompList(1, i), DI) Then
                        ' The arrow uses the rectangle center; the swapped names give the drawn
                        ' width and height.
                        If PumpDirDraw Then
                            Dim ArrowX As Double = CenOff + 0.5 * ComponentHeight
                            Dim ArrowY As Double = CenterY + 0.5 * ComponentWidth
                            ConvertPointFromPxtoM(ArrowX, ArrowY)
                            DrawImpellerPumpArrow(IntCompList(1, i), DI, IntCompList(5, i), ArrowX, ArrowY, 0)
                        End If
                        TankSketchBMP.DrawImage(MySprite, MySpriteRectangle)
                    End If

                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Returns True when any set drive in slots 0 to 3 has a nonzero angle. It otherwise leaves the
    ''' function's default False.
    ''' </summary>
    Public Function AngledShaftsPresent(DI As Integer) As Boolean

        Dim DriveNumber As Integer

        For DriveNumber = 0 To 3
            If DriveSet(DriveNumber, DI) Then
                If DriveAngle(DriveNumber, DI) <> 0 Then AngledShaftsPresent = True
            End If
        Next

    End Function
End Module
