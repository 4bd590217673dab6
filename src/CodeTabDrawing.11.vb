' Decides which vessel heads and impeller shapes are drawn, sketches a horizontal vessel's outline
' and liquid level onto TankSketchBMP, and builds an offset curve of the vessel bottom that is
' clipped to an anchor impeller's sweep. Drawing uses module-level scale values (MtoP pixels per
' metre, Xcenter, Ybottom) through LineInM, with x in metres centred on the vessel. The curve
' routines read BottomXY and write ParallelToBottomXY for indices 0 to CurveNrPoints, so BottomXY
' must be filled first. Each exit of CalculateParallelCurveToAnchorBottom ends with
' LimitParallelCurveToAnchorBottom, which clamps the curve it has just written.
Option Explicit On
Option Strict On
Option Infer Off
Partial Module CodeTabDrawing
    ''' <summary>
    ''' True for the exact string "Dish" and false for every other style, empty text included.
    ''' </summary>
    Public Function DrawHeadAsDish(ByVal HeadShape As String) As Boolean
        Dim Temp As Boolean = False
        Select Case HeadShape
            Case "Dish"
                Temp = True
        End Select
        DrawHeadAsDish = Temp
    End Function
    Public Function DrawHeadAsEllipse(ByVal HeadShape As String) As Boolean
        ' Starts as True, so any style not listed below, including an empty or unknown name, is
        ' treated as elliptical; among the listed names only "Hemispherical" yields True.
        Dim Temp As Boolean = True
        Select Case HeadShape
            Case "Flat"
                Temp = False
            Case "Dish"
                Temp = False
            Case "Hemispherical"
                Temp = True
            Case "Conical"
                Temp = False
            Case "Angled"
                Temp = False
            Case "Angled Left to Right"
                Temp = False
            Case "Angled Right to Left"
                Temp = False
            Case "Angled Back to Front"
                Temp = False
            Case "Angled Front to Back"
                Temp = False
            Case "Half Cylinder"
                Temp = False
            Case "None (Open)"
                Temp = False
        End Select
        DrawHeadAsEllipse = Temp
    End Function
    ''' <summary>
    ''' Draws the vessel lying on its side: a cylinder of length LengthCyl centred on x = 0, bottom
    ''' at y = 0 and top at VesselT(0, DI), with the bottom head on the left and the top head on the
    ''' right. Xleft and Xright track where each head meets the operating level, so the closing
    ''' liquid line spans exactly the wetted width.
    ''' </summary>
    Public Sub DrawTheHorizontalVesselOutline(ByVal DI As Integer, ByVal PenVessel As Pen, ByVal WhereTo As Integer)
        Dim TempPoint() As Point = New Point(6) {}
        Dim X1, Y1, X2, Y2 As Double 'X1 & Y1 : Point 1;  X2 & Y2 : Point 2
        ' These three pens are disposed at the end of the sub; PenLiquid is shared and is left
        ' alone.
        Dim PenOutline As New Pen(cTsOutline, 2)
        Dim Xoval As New Rectangle(10, 10, 10, 10)
        Dim PenWhite As New Pen(cWhite, 2), PenGray As New Pen(cLightGray, 1)
        Dim Xpx As Integer, A As Double
        Dim Ytop As Double
        Dim Zi As Integer
        Dim LengthCyl, Bv As Double

        PenGray.DashStyle = Drawing.Drawing2D.DashStyle.Dash
        LengthCyl = AllDataFunctionCalls.StraightSide(0, DI)
        ' Bm is saved here and restored as the last step.
        Bv = Bm 'BMP drawing

        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
        ' The top line is extended one pixel (1 / MtoP metres) past each end so it meets the head
        ' outlines; with MtoP = 100 and LengthCyl = 2, it runs from -1.01 to 1.01.
        X1 = -0.5 * LengthCyl - 1 / MtoP
        X2 = -X1
        Y1 = AllDataFunctionCalls.VesselT(0, DI)
        Y2 = Y1
        LineInM(X1, Y1, X2, Y2, PenOutline, WhereTo)

        X1 = -0.5 * LengthCyl - 1 / MtoP
        Xpx = CInt(Xcenter + X1 * MtoP)
        X2 = -X1
        ' The bottom line sits one pixel below y = 0.
        Y1 = -1 / MtoP
        Y2 = Y1
        LineInM(X1, Y1, X2, Y2, PenOutline, WhereTo)

        'Bottom
        Dim Xleft As Double

        ' A flat head or a non-positive depth gives a plain vertical end line, and the liquid line
        ' then starts exactly at the cylinder end.
        If (AllDataFunctionCalls.BottomStyle(DI) = "Flat") Or (AllDataFunctionCalls.BottomDepth(DI) <= 0) Then
            TankSketchBMP.SmoothingMode = drawing2d.SmoothingMode.HighSpeed
            X1 = -LengthCyl * 0.5
            Y1 = AllDataFunctionCalls.VesselT(0, DI)
            X2 = X1
            Y2 = 0
            LineInM(X1, Y1, X2, Y2, PenOutline, WhereTo)
            Xleft = X1
        Else
            Select Case AllDataFunctionCalls.BottomStyle(DI)
                Case "Dish"
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    ' First estimate of the wetted edge: the level's chord is scaled by depth over
                    ' diameter, then damped by the fourth root of (1 - |level - T/2| / (T/2)). At
                    ' half fill the factor is 1; when the level is at the bottom or the top it is
                    ' 0, leaving Xleft at the cylinder end. The loop below overwrites this when a
                    ' segment crosses the level.
                    Xleft = CalcAll.ChordCircleSegment(AllDataFunctionCalls.VesselT(0, DI), AllDataFunctionCalls.LevelOperating(DI)) * AllDataFunctionCalls.BottomDepth(DI) / AllDataFunctionCalls.VesselT(0, DI)
                    Xleft = -0.5 * LengthCyl - Xleft * ((1 - (Math.Abs(AllDataFunctionCalls.LevelOperating(DI) - 0.5 * AllDataFunctionCalls.VesselT(0, DI)) / (0.5 * AllDataFunctionCalls.VesselT(0, DI)))) ^ 0.25)

                    X1 = -0.5 * LengthCyl
                    Y1 = AllDataFunctionCalls.VesselT(0, DI)
                    X2 = X1
                    Y2 = 0
                    ' Dashed gray line marks the seam between cylinder and dish.
                    LineInM(X1, Y1 - 1 / MtoP, X2, Y2 + 1 / MtoP, PenGray, WhereTo)

                    ' The dish is a circular arc with sagitta Ytop (head depth) over half-chord A
                    ' = T/2, so its radius is R1 = (A² + Ytop²) / (2·Ytop). For T = 2 and depth
                    ' 0.5: A = 1, R1 = 1.25, and at Y = Ytop the half-width sqrt(2·1.25·0.5 -
                    ' 0.25) = 1 equals A, closing the arc on the vessel wall.
                    For Zi = 0 To 199 ' Divide circle Segment in 200 parts
                        A = AllDataFunctionCalls.VesselT(0, DI) * 0.5
                        Ytop = AllDataFunctionCalls.BottomDepth(DI)
                        Dim R1 As Double = (A * A + Ytop * Ytop) / (2 * Ytop)
                        Y1 = Zi * Ytop / 200
                        X1 = (2 * R1 * Y1 - Y1 * Y1) ^ 0.5
                        Y1 = Y1
                        Y2 = (Zi + 1) * Ytop / 200
                        X2 = (2 * R1 * Y2 - Y2 * Y2) ^ 0.5
                        Y2 = Y2
                        Dim Xneg1, Yneg1, Xneg2, Yneg2 As Double
                        ' Axes are swapped: the depth coordinate Y becomes x measured inward from
                        ' the apex at -LengthCyl/2 - depth, and the half-width X becomes the
                        ' offset above the centreline T/2.
                        Xneg1 = Y1 - 0.5 * LengthCyl - AllDataFunctionCalls.BottomDepth(DI)
                        Yneg1 = X1 + 0.5 * AllDataFunctionCalls.VesselT(0, DI)
                        Xneg2 = Y2 - 0.5 * LengthCyl - AllDataFunctionCalls.BottomDepth(DI)
                        Yneg2 = X2 + 0.5 * AllDataFunctionCalls.VesselT(0, DI)
                        LineInM(Xneg1, Yneg1, Xneg2, Yneg2, PenOutline, 0)
                        ' When a segment spans the operating level, Xleft takes its inner (larger
                        ' x) end; later crossings overwrite earlier ones.
                        If ((Yneg1 <= AllDataFunctionCalls.LevelOperating(DI)) And (Yneg2 >= AllDataFunctionCalls.LevelOperating(DI))) Or ((Yneg1 >= AllDataFunctionCalls.LevelOperating(DI)) And (Yneg2 <= AllDataFunctionCalls.LevelOperating(DI))) Then
                            Xleft = Math.Max(Xneg1, Xneg2)
                        End If

                        ' Same segment mirrored below the centreline for the lower half of the
                        ' dish.
                        Yneg1 = 0.5 * AllDataFunctionCalls.VesselT(0, DI) - X1
                        Yneg2 = 0.5 * AllDataFunctionCalls.VesselT(0, DI) - X2
                        LineInM(Xneg1, Yneg1, Xneg2, Yneg2, PenOutline, 0)
                        If ((Yneg1 <= AllDataFunctionCalls.LevelOperating(DI)) And (Yneg2 >= AllDataFunctionCalls.LevelOperating(DI))) Or ((Yneg1 >= AllDataFunctionCalls.LevelOperating(DI)) And (Yneg2 <= AllDataFunctionCalls.LevelOperating(DI))) Then
                            Xleft = Math.Max(Xneg1, Xneg2)
                        End If

                    Next Zi

                Case Else
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    ' Every other head style is drawn as a half ellipse with horizontal semi-axis
                    ' equal to the depth; the wetted edge uses the scaled chord without the
                    ' damping factor.
                    Xleft = -0.5 * LengthCyl - CalcAll.ChordCircleSegment(AllDataFunctionCalls.VesselT(0, DI), AllDataFunctionCalls.LevelOperating(DI)) * AllDataFunctionCalls.BottomDepth(DI) / AllDataFunctionCalls.VesselT(0, DI)

                    X1 = -0.5 * LengthCyl - AllDataFunctionCalls.BottomDepth(DI)
                    Xpx = CInt(Xcenter + X1 * MtoP)

                    ' Pixel bounds of the full ellipse: left edge at end-minus-depth, width
                    ' 2·depth, so its centre lies on the cylinder end; top at Ybottom - T·MtoP
                    ' because pixel y grows downward.
                    Xoval.X = Xpx
                    A = 2 * AllDataFunctionCalls.BottomDepth(DI)
                    Dim B As Integer = CInt(A * MtoP)
                    Xoval.Width = CInt(2 * AllDataFunctionCalls.BottomDepth(DI) * MtoP)
                    Xoval.Y = CInt(Ybottom - AllDataFunctionCalls.VesselT(0, DI) * MtoP)
                    Xoval.Height = CInt(AllDataFunctionCalls.VesselT(0, DI) * MtoP)

                    If AllDataFunctionCalls.BottomDepth(DI) > 0 Then
                        ' GDI+ measures angles clockwise from the x-axis, so starting at 90°
                        ' (bottom) and sweeping 180° passes through 180° and traces the left half.
                        TankSketchBMP.DrawPie(PenOutline, Xoval, 90, 180)
                    End If

                    X1 = -0.5 * LengthCyl
                    Y1 = AllDataFunctionCalls.VesselT(0, DI)
                    X2 = X1
                    Y2 = 0
                    ' DrawPie also draws both radii along the seam; three 2-pixel white lines at x
                    ' - 1, x and x + 1 pixel paint them out, and the dashed gray line then marks
                    ' the seam again.
                    LineInM(X1, Y1 - 1 / MtoP, X2, Y2 + 1 / MtoP, PenWhite, WhereTo)
                    LineInM(X1 - 1 / MtoP, Y1 - 1 / MtoP, X2 - 1 / MtoP, Y2 + 1 / MtoP, PenWhite, WhereTo)
                    LineInM(X1 + 1 / MtoP, Y1 - 1 / MtoP, X2 + 1 / MtoP, Y2 + 1 / MtoP, PenWhite, WhereTo)
                    LineInM(X1, Y1 - 1 / MtoP, X2, Y2 + 1 / MtoP, PenGray, WhereTo)

            End Select
        End If

        'Top
        Dim Xright As Double

        ' Right-hand end mirrors the left using the top head's style and depth.
        If (AllDataFunctionCalls.TopHeadStyle(DI) = "Flat") Or (AllDataFunctionCalls.TopHeadDepth(DI) <= 0) Then
            TankSketchBMP.SmoothingMode = drawing2d.SmoothingMode.HighSpeed
            X1 = LengthCyl * 0.5
            Y1 = AllDataFunctionCalls.VesselT(0, DI)
            X2 = X1
            Y2 = 0
            LineInM(X1, Y1, X2, Y2, PenOutline, WhereTo)
            Xright = X1
        Else
            Select Case AllDataFunctionCalls.TopHeadStyle(DI)
                Case "Dish"
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    Xright = CalcAll.ChordCircleSegment(AllDataFunctionCalls.VesselT(0, DI), AllDataFunctionCalls.LevelOperating(DI)) * AllDataFunctionCalls.TopHeadDepth(DI) / AllDataFunctionCalls.VesselT(0, DI)
                    ' Same damped chord estimate as the left side, added outward from the right
                    ' cylinder end.
                    Xright = LengthCyl * 0.5 + Xright * ((1 - (Math.Abs(AllDataFunctionCalls.LevelOperating(DI) - 0.5 * AllDataFunctionCalls.VesselT(0, DI)) / (0.5 * AllDataFunctionCalls.VesselT(0, DI)))) ^ 0.25)

                    X1 = 0.5 * LengthCyl
                    Y1 = AllDataFunctionCalls.VesselT(0, DI)
                    X2 = X1
                    Y2 = 0
                    LineInM(X1, Y1 - 1 / MtoP, X2, Y2 + 1 / MtoP, PenGray, WhereTo)

                    For Zi = 0 To 199 ' Divide circle Segment in 200 parts
                        A = AllDataFunctionCalls.VesselT(0, DI) * 0.5
                        Ytop = AllDataFunctionCalls.TopHeadDepth(DI)
                        Dim R1 As Double = (A * A + Ytop * Ytop) / (2 * Ytop)
                        Y1 = Zi * Ytop / 200
                        X1 = (2 * R1 * Y1 - Y1 * Y1) ^ 0.5
                        Y1 = Y1
                        Y2 = (Zi + 1) * Ytop / 200
                        X2 = (2 * R1 * Y2 - Y2 * Y2) ^ 0.5
                        Y2 = Y2
                        Dim Xpos1, Ypos1, Xpos2, Ypos2 As Double
                        ' Apex sits at +LengthCyl/2 + depth, so x moves inward (decreases) as the
                        ' depth coordinate grows.
                        Xpos1 = 0.5 * LengthCyl + AllDataFunctionCalls.TopHeadDepth(DI) - Y1
                        Ypos1 = X1 + 0.5 * AllDataFunctionCalls.VesselT(0, DI)
                        Xpos2 = 0.5 * LengthCyl + AllDataFunctionCalls.TopHeadDepth(DI) - Y2
                        Ypos2 = X2 + 0.5 * AllDataFunctionCalls.VesselT(0, DI)
                        LineInM(Xpos1, Ypos1, Xpos2, Ypos2, PenOutline, 0)
                        If ((Ypos1 <= AllDataFunctionCalls.LevelOperating(DI)) And (Ypos2 >= AllDataFunctionCalls.LevelOperating(DI))) Or ((Ypos1 >= AllDataFunctionCalls.LevelOperating(DI)) And (Ypos2 <= AllDataFunctionCalls.LevelOperating(DI))) Then
                            ' Math.Min picks the inner end of the crossing segment, mirroring the
                            ' Math.Max used on the left.
                            Xright = Math.Min(Xpos1, Xpos2)
                        End If
                        Ypos1 = 0.5 * AllDataFunctionCalls.VesselT(0, DI) - X1
                        Ypos2 = 0.5 * AllDataFunctionCalls.VesselT(0, DI) - X2
                        LineInM(Xpos1, Ypos1, Xpos2, Ypos2, PenOutline, 0)
                        If ((Ypos1 <= AllDataFunctionCalls.LevelOperating(DI)) And (Ypos2 >= AllDataFunctionCalls.LevelOperating(DI))) Or ((Ypos1 >= AllDataFunctionCalls.LevelOperating(DI)) And (Ypos2 <= AllDataFunctionCalls.LevelOperating(DI))) Then
                            Xright = Math.Min(Xpos1, Xpos2)
                        End If
                    Next Zi
                Case Else
                    TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    Xright = 0.5 * LengthCyl + CalcAll.ChordCircleSegment(AllDataFunctionCalls.VesselT(0, DI), AllDataFunctionCalls.LevelOperating(DI)) * AllDataFunctionCalls.TopHeadDepth(DI) / AllDataFunctionCalls.VesselT(0, DI)

                    X1 = 0.5 * LengthCyl - AllDataFunctionCalls.TopHeadDepth(DI)
                    Xpx = CInt(Xcenter + X1 * MtoP)

                    Xoval.X = Xpx
                    A = 2 * AllDataFunctionCalls.TopHeadDepth(DI)
                    Dim B As Integer = CInt(A * MtoP)
                    Xoval.Width = CInt(2 * AllDataFunctionCalls.TopHeadDepth(DI) * MtoP)
                    Xoval.Y = CInt(Ybottom - AllDataFunctionCalls.VesselT(0, DI) * MtoP)
                    Xoval.Height = CInt(AllDataFunctionCalls.VesselT(0, DI) * MtoP)
                    If AllDataFunctionCalls.TopHeadDepth(DI) > 0 Then
                        ' Starting at -90° (top) and sweeping 180° clockwise through 0° traces the
                        ' right half.
                        TankSketchBMP.DrawPie(PenOutline, Xoval, -90, 180)
                    End If

                    X1 = 0.5 * LengthCyl
                    Y1 = AllDataFunctionCalls.VesselT(0, DI)
                    X2 = X1
                    Y2 = 0
                    LineInM(X1, Y1 - 1 / MtoP, X2, Y2 + 1 / MtoP, PenWhite, WhereTo)
                    LineInM(X1 - 1 / MtoP, Y1 - 1 / MtoP, X2 - 1 / MtoP, Y2 + 1 / MtoP, PenWhite, WhereTo)
                    LineInM(X1 + 1 / MtoP, Y1 - 1 / MtoP, X2 + 1 / MtoP, Y2 + 1 / MtoP, PenWhite, WhereTo)
                    LineInM(X1, Y1 - 1 / MtoP, X2, Y2 + 1 / MtoP, PenGray, WhereTo)
            End Select
        End If
        TankSketchBMP.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
        ' The liquid line is capped 2 pixels below the top so it stays visible under the top
        ' outline; for level 3, T = 2 and MtoP = 100, it is drawn at y = 1.98. It runs from 2
        ' pixels inside Xleft to 1 pixel inside Xright.
        Y1 = Math.Min(AllDataFunctionCalls.LevelOperating(DI), AllDataFunctionCalls.VesselT(0, DI) - 2 / MtoP)
        Y2 = Y1
        LineInM(Xleft + 2 / MtoP, Y1, Xright - 1 / MtoP, Y2, PenLiquid, WhereTo)
        PenOutline.Dispose()
        PenGray.Dispose()
        PenWhite.Dispose()
        Bm = Bv
    End Sub

    ''' <summary>
    ''' Type names containing any listed keyword, or short name "MAC", make this True; the checks
    ''' after them can only force False, so they override any keyword match: side-entering drive,
    ''' viscous geometry with no span between first and last clearance, impeller not set,
    ''' non-positive diameter or height, or a horizontal vessel.
    ''' </summary>
    Public Function ImpellerAnchorToDraw(ByVal i As Integer, ByVal DI As Integer) As Boolean
        Dim TempBool As Boolean = False

        ' InStr returns the 1-based position of the keyword and 0 when it is absent.
        If InStr(AllDataFunctionCalls.ImpellerTypeAD(i, DI), "Anchor") > 0 Then TempBool = True
        If InStr(AllDataFunctionCalls.ImpellerTypeAD(i, DI), "Frame") > 0 Then TempBool = True
        If InStr(AllDataFunctionCalls.ImpellerTypeAD(i, DI), "Gate") > 0 Then TempBool = True
        If InStr(AllDataFunctionCalls.ImpellerTypeAD(i, DI), "Paddle") > 0 Then TempBool = True
        If InStr(AllDataFunctionCalls.ImpellerTypeAD(i, DI), "Horizontal-Blade") > 0 Then TempBool = True
        If InStr(AllDataFunctionCalls.ImpellerTypeAD(i, DI), "Vertical-Blades") > 0 Then TempBool = True
        If InStr(AllDataFunctionCalls.ImpellerTypeAD(i, DI), "Vertical-Inward-Angle") > 0 Then TempBool = True
        If InStr(AllDataFunctionCalls.ImpellerTypeAD(i, DI), "Vertical-Outward-Angle") > 0 Then TempBool = True
        If InStr(AllDataFunctionCalls.ImpellerTypeAD(i, DI), "Vertical-In-Angle") > 0 Then TempBool = True
        If InStr(AllDataFunctionCalls.ImpellerTypeAD(i, DI), "Vertical-Out-Angle") > 0 Then TempBool = True
        If AllDataFunctionCalls.ImpShortNameAD(i, DI) = "MAC" Then TempBool = True
        ' The drive style comes from the drive this impeller is connected to, not from the
        ' impeller itself.
        If AllDataFunctionCalls.DriveStyle(AllDataFunctionCalls.ImpConnectedDrive(i, DI), DI) = "Side Entering" Then TempBool = False
        If (CalcViscousImpellers.GeometryInputsAsViscousImpeller(i, DI) = True) And ((AllDataFunctionCalls.ImpLastClearance(i, DI) - AllDataFunctionCalls.ImpFirstClearance(i, DI)) = 0) Then TempBool = False
        If AllDataFunctionCalls.ImpSet(i, DI) = False Then TempBool = False
        If AllDataFunctionCalls.ImpD(i, DI) <= 0 Then TempBool = False
        If CalcAll.ImpHeight(i, DI) <= 0 Then TempBool = False
        ' ToUpper makes this check match "horizontal" in any letter case.
        If AllDataFunctionCalls.VesselStyle(DI).ToUpper().Contains("HORIZONTAL") = True Then TempBool = False

        ImpellerAnchorToDraw = TempBool
    End Function

    ''' <summary>
    ''' True for types naming "Helix" or "Helical", unless a later check vetoes it; a type that also
    ''' contains "Segment", e.g. "Helical Ribbon Segment", is always False.
    ''' </summary>
    Public Function ImpellerHelixToDraw(ByVal i As Integer, ByVal DI As Integer) As Boolean
        Dim TempBool As Boolean = False

        If InStr(AllDataFunctionCalls.ImpellerTypeAD(i, DI), "Helix") > 0 Then TempBool = True
        If InStr(AllDataFunctionCalls.ImpellerTypeAD(i, DI), "Helical") > 0 Then TempBool = True
        If AllDataFunctionCalls.DriveStyle(AllDataFunctionCalls.ImpConnectedDrive(i, DI), DI) = "Side Entering" Then TempBool = False

        If AllDataFunctionCalls.ImpSet(i, DI) = False Then TempBool = False
        If AllDataFunctionCalls.ImpD(i, DI) <= 0 Then TempBool = False
        ' A non-positive ImpPD also suppresses the drawing.
        If AllDataFunctionCalls.ImpPD(i, DI) <= 0 Then TempBool = False
        If CalcAll.ImpHeight(i, DI) <= 0 Then TempBool = False
        If AllDataFunctionCalls.VesselStyle(DI).ToUpper().Contains("HORIZONTAL") = True Then TempBool = False
        If (AllDataFunctionCalls.ImpLastClearance(i, DI) - AllDataFunctionCalls.ImpFirstClearance(i, DI)) = 0 Then TempBool = False
        If InStr(AllDataFunctionCalls.ImpellerTypeAD(i, DI), "Segment") > 0 Then TempBool = False

        ImpellerHelixToDraw = TempBool
    End Function

    ''' <summary>
    ''' Clamps ParallelToBottomXY inside the anchor's sweep: x into [-D/2, D/2], y no lower than
    ''' ImpLowestClearance and no higher than the curve's own height at the left blade edge.
    ''' </summary>
    Public Sub LimitParallelCurveToAnchorBottom(ByVal i As Integer, ByVal DI As Integer)

        Dim Xa As Double = -0.5 * AllDataFunctionCalls.ImpD(i, DI)
        Dim Xe As Double = 0.5 * AllDataFunctionCalls.ImpD(i, DI)
        Dim Ya As Double, Ye As Double = AllDataFunctionCalls.ImpLowestClearance(i, DI)
        Dim ZI As Integer
        ' If either curve end lies inside the anchor diameter, x values are stretched so the ends
        ' land on Xa and Xe; Dfactor is the ratio of widths. For a curve from -0.4 to 0.4 and D =
        ' 1, Dfactor = 1.25 and x = 0 maps to -0.5 + 1.25·0.4 = 0. X0 is kept because index 0 is
        ' overwritten before the loop uses it.
        If (ParallelToBottomXY(0, 0) > Xa) Or (ParallelToBottomXY(0, CurveNrPoints) < Xe) Then
            Dim Dfactor As Double = Math.Abs(Xe - Xa) / Math.Abs(ParallelToBottomXY(0, CurveNrPoints) - ParallelToBottomXY(0, 0))
            Dim X0 As Double = ParallelToBottomXY(0, 0)
            ParallelToBottomXY(0, 0) = Xa
            ParallelToBottomXY(0, CurveNrPoints) = Xe
            For ZI = 1 To CurveNrPoints - 1
                ' The tiny ZI·1e-8 term keeps neighbouring x values distinct after stretching.
                ParallelToBottomXY(0, ZI) = Xa + Dfactor * Math.Abs(ParallelToBottomXY(0, ZI) - X0) + ZI * 1.0E-08
            Next ZI
        End If

        ' Finds the first point right of the left blade edge and interpolates the curve height at
        ' Xa from it and its predecessor; that height becomes the ceiling Ya.
        For ZI = 1 To 199 'CheckIf BottomXY contains Points outside the Anchor
            If ParallelToBottomXY(0, ZI) > Xa Then
                Ya = AppMainCODE.InterpolateLinearLimited(Xa, ParallelToBottomXY(0, ZI), ParallelToBottomXY(1, ZI), ParallelToBottomXY(0, ZI - 1), ParallelToBottomXY(1, ZI - 1))
                Exit For
            End If
        Next ZI

        ' Ye is the floor and Ya the ceiling, so every y ends in [Ye, Ya].
        For ZI = 0 To CurveNrPoints
            ParallelToBottomXY(0, ZI) = Math.Min(Xe, Math.Max(Xa, ParallelToBottomXY(0, ZI)))
            ParallelToBottomXY(1, ZI) = Math.Min(Ya, Math.Max(Ye, ParallelToBottomXY(1, ZI)))
        Next ZI

    End Sub

    ''' <summary>
    ''' Builds the bottom curve offset inward by Clearance2, the smaller of the impeller's lowest
    ''' clearance and half the gap between the bottom beam and its diameter; for beam 2, D 1.6 and
    ''' lowest clearance 0.3, Clearance2 = min(0.3, 0.2) = 0.2. Rows 0, 1 and 4 of BottomXY (x, y
    ''' and slope) must be filled for indices 0 to CurveNrPoints.
    ''' </summary>
    Public Sub CalculateParallelCurveToAnchorBottom(ByVal i As Integer, ByVal DI As Integer)
        Dim ZI As Integer
        Dim DeltaHpos As Double
        Dim LowestY As Double = AllDataFunctionCalls.ImpLowestClearance(i, DI)
        Dim HalfBeamAnchor As Double = 0.5 * (VesselDrawBeamBottom(DI) - AllDataFunctionCalls.ImpD(i, DI))
        Dim Clearance2 As Double = Math.Min(LowestY, HalfBeamAnchor)
        ' No bottom depth, no beam, or a horizontal vessel: the bottom is copied and lifted
        ' straight up by Clearance2.
        If ((AllDataFunctionCalls.BottomDepth(DI) <= 0) Or ((VesselDrawBeamBottom(DI) <= 0)) Or AllDataFunctionCalls.HorizontalVessel(DI)) Then
            For ZI = 0 To CurveNrPoints
                ParallelToBottomXY(0, ZI) = BottomXY(0, ZI)
                ParallelToBottomXY(1, ZI) = BottomXY(1, ZI) + Clearance2
            Next ZI
            LimitParallelCurveToAnchorBottom(i, DI)
            Exit Sub
        End If
        ' Zero clearance: the bottom curve is copied unchanged.
        If Clearance2 = 0.0# Then
            For ZI = 0 To CurveNrPoints
                ParallelToBottomXY(0, ZI) = BottomXY(0, ZI)
                ParallelToBottomXY(1, ZI) = BottomXY(1, ZI)
            Next ZI
            LimitParallelCurveToAnchorBottom(i, DI)
            Exit Sub
        End If
        ' For these styles every y is set to the constant Clearance2, ignoring the bottom's own
        ' heights.
        If (AllDataFunctionCalls.BottomStyle(DI) = "Flat") Or (AllDataFunctionCalls.BottomStyle(DI).Contains("Angled Front")) Or (AllDataFunctionCalls.BottomStyle(DI).Contains("Angled Back")) Then
            For ZI = 0 To CurveNrPoints
                ParallelToBottomXY(0, ZI) = BottomXY(0, ZI)
                ParallelToBottomXY(1, ZI) = Clearance2
            Next ZI
            LimitParallelCurveToAnchorBottom(i, DI)
            Exit Sub
        End If
        Dim AngleBottom As Double, DeltaX2 As Double, DeltaY2 As Double

        Dim SignofX As Integer = 1
        Select Case AllDataFunctionCalls.BottomStyle(DI)
            Case "Angled Left to Right", "Angled Right to Left"
                ' A line parallel to a straight slope at perpendicular distance c sits c /
                ' cos(angle) higher. Depth 0.5 over beam 1 gives atan(0.5) ≈ 26.6°, so c = 0.2
                ' becomes about 0.224.
                AngleBottom = Math.Atan(AllDataFunctionCalls.BottomDepth(DI) / VesselDrawBeamBottom(DI))
                DeltaHpos = Clearance2 / Math.Cos(AngleBottom)
                For ZI = 0 To CurveNrPoints
                    ParallelToBottomXY(0, ZI) = BottomXY(0, ZI)
                    ParallelToBottomXY(1, ZI) = DeltaHpos + BottomXY(1, ZI)
                Next ZI

            Case "Conical"
                ' The cone's radius is half the vessel beam, or half of VesselT(1, DI) for a
                ' three-level vessel.
                Dim VBp As Double = AllDataFunctionCalls.VesselBeam(DI) / 2
                If AllDataFunctionCalls.ThreeLevelVessel(DI) Then
                    VBp = AllDataFunctionCalls.VesselT(1, DI) / 2
                End If
                AngleBottom = Math.Atan(AllDataFunctionCalls.BottomDepth(DI) / VBp)
                DeltaHpos = Clearance2 / Math.Cos(AngleBottom)
                For ZI = 0 To CurveNrPoints
                    ParallelToBottomXY(0, ZI) = BottomXY(0, ZI)
                    ParallelToBottomXY(1, ZI) = BottomXY(1, ZI) + DeltaHpos
                Next ZI

            Case Else
                ' When the lowest clearance exceeds the half gap, the difference lifts every point
                ' further; for 0.3 and 0.2 the extra lift is 0.1.
                Dim DXdownLimit As Double = 0.0#
                If LowestY > HalfBeamAnchor Then
                    DXdownLimit = LowestY - HalfBeamAnchor
                End If

                For ZI = 0 To CurveNrPoints
                    ' BottomXY row 4 holds the slope, so Atan turns it into the local angle.
                    AngleBottom = Math.Atan(BottomXY(4, ZI))
                    DeltaY2 = Clearance2 * Math.Cos(AngleBottom)
                    DeltaX2 = Clearance2 * Math.Sin(AngleBottom)

                    ' SignofX is +1 left of centre and -1 right of it, pushing x toward the
                    ' centreline; a point exactly at x = 0 gets Sign 0 and is not shifted in x or
                    ' by DeltaX2.
                    SignofX = -Math.Sign(BottomXY(0, ZI))

                    If BottomXY(0, ZI) < 0.0# Then
                        ' Shifted points never cross the centreline: left points stay at or below
                        ' 0, right points at or above 0.
                        ParallelToBottomXY(0, ZI) = Math.Min(0.0#, SignofX * DeltaY2 + BottomXY(0, ZI))
                    Else
                        ParallelToBottomXY(0, ZI) = Math.Max(0.0#, SignofX * DeltaY2 + BottomXY(0, ZI))
                    End If
                    ' No point ends lower than the impeller's lowest clearance.
                    ParallelToBottomXY(1, ZI) = Math.Max(LowestY, SignofX * DeltaX2 + BottomXY(1, ZI) + DXdownLimit)
                Next ZI
                ' Forward pass from index 202 makes x and y non-decreasing toward the right end;
                ' the backward pass from 198 makes x non-increasing and y non-decreasing toward
                ' index 0, so the curve rises outward on both sides. Indices 199 to 201 serve only
                ' as the starting references.
                For ZI = 202 To CurveNrPoints 'Make sure that the Points are in the proper Order
                    ParallelToBottomXY(0, ZI) = Math.Max(ParallelToBottomXY(0, ZI), ParallelToBottomXY(0, ZI - 1))
                    ParallelToBottomXY(1, ZI) = Math.Max(ParallelToBottomXY(1, ZI), ParallelToBottomXY(1, ZI - 1))
                Next ZI
                For ZI = -2 + 200 To 0 Step -1
                    ParallelToBottomXY(0, ZI) = Math.Min(ParallelToBottomXY(0, ZI), ParallelToBottomXY(0, ZI + 1))
                    ParallelToBottomXY(1, ZI) = Math.Max(ParallelToBottomXY(1, ZI), ParallelToBottomXY(1, ZI + 1))
                Next ZI
        End Select
        LimitParallelCurveToAnchorBottom(i, DI)
    End Sub

    ''' <summary>
    ''' Clamps ParallelToBottomXY to the inner edge of the anchor: x within ±(D/2 - blade width) and
    ''' y no lower than lowest clearance plus blade width. For D = 1 and blade width 0.08, x is held
    ''' to [-0.42, 0.42].
    ''' </summary>
    Public Sub LimitParallelCurveToAnchorInside(ByVal i As Integer, ByVal DI As Integer)

        Dim DeltaBW As Double = AllDataFunctionCalls.ImpBladeWidth(i, DI)
        Dim Xa As Double = -0.5 * AllDataFunctionCalls.ImpD(i, DI) + AllDataFunctionCalls.ImpBladeWidth(i, DI)
        Dim Xe As Double = -Xa
        Dim Ya As Double, Ye As Double = AllDataFunctionCalls.ImpHighestClearance(i, DI)
        Ya = AllDataFunctionCalls.ImpLowestClearance(i, DI) + DeltaBW
        Dim ZI As Integer
        ' The first point is made no greater than Xa, so the search below starts at or left of the
        ' inner blade edge.
        ParallelToBottomXY(0, 0) = Math.Min(Xa, ParallelToBottomXY(0, 0))
        ParallelToBottomXY(0, CurveNrPoints) = Math.Max(Xe, ParallelToBottomXY(0, 0))

        ' The ceiling Ye becomes the curve height interpolated at Xa; if no point in 1 to 199 lies
        ' right of Xa, it stays at the highest clearance.
        For ZI = 1 To 199 'CheckIf BottomXY contains Points outside the Anchor
            If ParallelToBottomXY(0, ZI) > Xa Then
                Ye = AppMainCODE.InterpolateLinearLimited(Xa, ParallelToBottomXY(0, ZI), ParallelToBottomXY(1, ZI), ParallelToBottomXY(0, ZI - 1), ParallelToBottomXY(1, ZI - 1))
                Exit For
            End If
        Next ZI

        ' Ya is the floor and Ye the ceiling here, the reverse of the names used in the bottom
        ' limit.
        For ZI = 0 To CurveNrPoints
            ParallelToBottomXY(0, ZI) = Math.Min(Xe, Math.Max(Xa, ParallelToBottomXY(0, ZI)))
            ParallelToBottomXY(1, ZI) = Math.Min(Ye, Math.Max(Ya, ParallelToBottomXY(1, ZI)))
        Next ZI

    End Sub

End Module
