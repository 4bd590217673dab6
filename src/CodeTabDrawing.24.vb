' Draws pump-direction arrows onto the tank sketch and decides which impellers get one and how
' long it is. DrawArrow picks a pre-rotated sprite in 5-degree steps and scales it from a length
' in meters. It keeps the arrow inside the vessel beam and above the bottom, then converts meters
' to pixels and paints it on TankSketchBMP. DrawPumpArrowOK filters impeller slots, and the
' min/max helpers scan slots 0 to 7, counting only those that pass it. ImpellerPumpArrowLengthInM
' combines these helpers so that arrow length grows with the square root of an impeller's share of
' the largest flow.
Partial Module CodeTabDrawing

    'Convert between meters and pixels

    Public Sub DrawArrow(Angle As Double, xPosInM As Double, yPosInM As Double, Length As Double, AdditionalRotationAngle As Double, DI As Integer, PbToDraw As Integer)
        ' Only PbToDraw = 0 does any work; any other value returns without drawing.
        If PbToDraw = 0 Then
            '--Draw pump arrows
            Dim dWidth, dHeight As Integer
            Dim RefLength As Double
            ' RefLength is half the pixel width of the 0-degree sprite, so the scaling below draws
            ' that sprite 2 × Length meters wide. For example, a 40 px sprite gives RefLength 20,
            ' and with Length 0.5 and MtoP 100 the width is 0.5*40*100/20 = 100 px, which is 1 m.
            RefLength = 0.5 * Sprites_Arrows.PbArrow000.BackgroundImage.Width

            Dim AngleLocal As Double
            ' The angle is wrapped only once. A sum of -400 becomes -40 and falls into the first
            ' case (0-degree sprite), while anything still above 360 lands in Case Else. Exactly
            ' 360 is not reduced and also takes Case Else.
            AngleLocal = Angle + AdditionalRotationAngle
            If AngleLocal < 0 Then AngleLocal += 360
            If AngleLocal > 360 Then AngleLocal -= 360
            ' Cases are tested in order, so each picks the nearest multiple of 5, with .5
            ' boundaries rounding up. For example, 93 fails "< 92.5" and passes "< 97.5", giving
            ' the 95-degree sprite, and 357.5 or more gives the 360 sprite.
            Select Case AngleLocal
                Case Is < 2.5
                    ' PbArrowBuffer is shared scratch state that holds the chosen sprite until it
                    ' is read back just after the Select.
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow000.BackgroundImage
                Case Is < 7.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow005.BackgroundImage
                Case Is < 12.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow010.BackgroundImage
                Case Is < 17.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow015.BackgroundImage
                Case Is < 22.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow020.BackgroundImage
                Case Is < 27.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow025.BackgroundImage
                Case Is < 32.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow030.BackgroundImage
                Case Is < 37.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow035.BackgroundImage
                Case Is < 42.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow040.BackgroundImage
                Case Is < 47.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow045.BackgroundImage
                Case Is < 52.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow050.BackgroundImage
                Case Is < 57.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow055.BackgroundImage
                Case Is < 62.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow060.BackgroundImage
                Case Is < 67.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow065.BackgroundImage
                Case Is < 72.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow070.BackgroundImage
                Case Is < 77.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow075.BackgroundImage
                Case Is < 82.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow080.BackgroundImage
                Case Is < 87.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow085.BackgroundImage
                Case Is < 92.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow090.BackgroundImage
                Case Is < 97.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow095.BackgroundImage
                Case Is < 102.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow100.BackgroundImage
                Case Is < 107.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow105.BackgroundImage
                Case Is < 112.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow110.BackgroundImage
                Case Is < 117.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow115.BackgroundImage
                Case Is < 122.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow120.BackgroundImage
                Case Is < 127.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow125.BackgroundImage
                Case Is < 132.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow130.BackgroundImage
                Case Is < 137.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow135.BackgroundImage
                Case Is < 142.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow140.BackgroundImage
                Case Is < 147.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow145.BackgroundImage
                Case Is < 152.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow150.BackgroundImage
                Case Is < 157.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow155.BackgroundImage
                Case Is < 162.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow160.BackgroundImage
                Case Is < 167.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow165.BackgroundImage
                Case Is < 172.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow170.BackgroundImage
                Case Is < 177.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow175.BackgroundImage
                Case Is < 182.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow180.BackgroundImage
                Case Is < 187.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow185.BackgroundImage
                Case Is < 192.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow190.BackgroundImage
                Case Is < 197.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow195.BackgroundImage
                Case Is < 202.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow200.BackgroundImage
                Case Is < 207.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow205.BackgroundImage
                Case Is < 212.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow210.BackgroundImage
                Case Is < 217.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow215.BackgroundImage
                Case Is < 222.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow220.BackgroundImage
                Case Is < 227.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow225.BackgroundImage
                Case Is < 232.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow230.BackgroundImage
                Case Is < 237.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow235.BackgroundImage
                Case Is < 242.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow240.BackgroundImage
                Case Is < 247.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow245.BackgroundImage
                Case Is < 252.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow250.BackgroundImage
                Case Is < 257.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow255.BackgroundImage
                Case Is < 262.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow260.BackgroundImage
                Case Is < 267.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow265.BackgroundImage
                Case Is < 272.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow270.BackgroundImage
                Case Is < 277.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow275.BackgroundImage
                Case Is < 282.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow280.BackgroundImage
                Case Is < 287.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow285.BackgroundImage
                Case Is < 292.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow290.BackgroundImage
                Case Is < 297.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow295.BackgroundImage
                Case Is < 302.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow300.BackgroundImage
                Case Is < 307.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow305.BackgroundImage
                Case Is < 312.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow310.BackgroundImage
                Case Is < 317.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow315.BackgroundImage
                Case Is < 322.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow320.BackgroundImage
                Case Is < 327.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow325.BackgroundImage
                Case Is < 332.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow330.BackgroundImage
                Case Is < 337.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow335.BackgroundImage
                Case Is < 342.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow340.BackgroundImage
                Case Is < 347.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow345.BackgroundImage
                Case Is < 352.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow350.BackgroundImage
                Case Is < 357.5
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow355.BackgroundImage
                Case Else
                    Sprites_Arrows.PbArrowBuffer.BackgroundImage = Sprites_Arrows.PbArrow360.BackgroundImage
            End Select

            ' W is half the vessel beam at the arrow's own height, so the horizontal clamp below
            ' measures x from the centerline.
            Dim W As Double = 0.5 * VesselBeamAtHeight(yPosInM, DI)
            Dim Img As Image
            Img = Sprites_Arrows.PbArrowBuffer.BackgroundImage
            ' Each rotated sprite's own width and height are scaled by the same factor, so sprites
            ' with different bounding boxes keep a consistent size.
            dWidth = CInt(Length * Img.Width * MtoP / RefLength)
            dHeight = CInt(Length * Img.Height * MtoP / RefLength)
            ' Both edges are kept one pixel (1/MtoP m) inside the wall. If the arrow is wider than
            ' 2W, both tests fire and the second one wins, pinning it against the right wall.
            If xPosInM - 0.5 * dWidth / MtoP <= -W Then
                xPosInM = -W + 0.5 * dWidth / MtoP + 1 / MtoP
            End If
            If xPosInM + 0.5 * dWidth / MtoP >= W Then
                xPosInM = W - 0.5 * dWidth / MtoP - 1 / MtoP
            End If

            ' BY1 and BY2 stay 0 when BottomDepth(DI) is not positive, so level 0 then acts as the
            ' floor.
            Dim BY1, BY2, BottomLevel As Double
            BY1 = 0
            BY2 = 0
            If BottomDepth(DI) > 0 Then
                ' The bottom is sampled only at the arrow's left and right edges, and the higher
                ' value is used. The lower edge therefore clears both edge points, but the curve
                ' between them is not checked.
                BY1 = BottomYatX(xPosInM - 0.5 * dWidth / MtoP, DI)
                BY2 = BottomYatX(xPosInM + 0.5 * dWidth / MtoP, DI)
            End If
            BottomLevel = Math.Max(BY1, BY2)
            If yPosInM - 0.5 * dHeight / MtoP < BottomLevel Then
                yPosInM = BottomLevel + 0.5 * dHeight / MtoP
            End If

            ' From here on, xPosInM and yPosInM are used as pixel coordinates of the arrow center,
            ' while dWidth and dHeight are already in pixels.
            ConvertPointFromMtoPx(xPosInM, yPosInM)
            Dim ptLoc As Point
            ' Converts the center to the top-left corner that Rectangle needs. CInt rounds to the
            ' nearest integer, with ties going to even.
            ptLoc.X = CInt(xPosInM - 0.5 * dWidth)
            ptLoc.Y = CInt(yPosInM - 0.5 * dHeight)
            Dim Rec As New Rectangle(ptLoc, New Size(dWidth, dHeight))
            ' DrawImage stretches the sprite into Rec, so the scaled size, not the sprite's native
            ' size, sets what appears.
            TankSketchBMP.DrawImage(Img, Rec)
        End If
    End Sub

    ''' <summary>
    ''' Impeller i is rejected when the toolbar toggle is off, the slot is not set, or its diameter
    ''' or flow is not positive. The Or operators do not short-circuit, so ImpD and ImpQflowAD are
    ''' read even when an earlier test already fails.
    ''' </summary>
    Public Function DrawPumpArrowOK(i As Integer, DI As Integer) As Boolean
        If Not AppMain.TsDrawPumpDirection.Checked Or Not ImpSet(i, DI) Or ImpD(i, DI) <= 0 Or ImpQflowAD(i, DI) <= 0 Then
            DrawPumpArrowOK = False
        Else
            ' The nested Selects act as a chain of exclusions: the first match returns False, and
            ' True is reached only after every test passes.
            Select Case ImpellerStyleAD(i, DI)
                ' ImpellerStyleAD and DriveStyle are compared with exact case, while
                ' ImpSimilarType and ImpType are upper-cased first.
                Case "Viscous", "Magnetic", "Rotor-Stator", "Dispersers"
                    DrawPumpArrowOK = False
                Case Else
                    Select Case ImpSimilarType(i, DI).ToUpper
                        Case "HELICAL", "ANCHOR", "RING", "SPIRAL"
                            DrawPumpArrowOK = False
                        Case Else
                            Select Case ImpType(i, DI).ToUpper
                                Case "MAXBLEND", "SINGLE BLADE (L)", "SINGLE BLADE (R)"
                                    DrawPumpArrowOK = False
                                Case Else
                                    ' The drive is looked up through ImpConnectedDrive, so a
                                    ' horizontal-shaft drive suppresses arrows for every impeller
                                    ' attached to it.
                                    Select Case DriveStyle(ImpConnectedDrive(i, DI), DI)
                                        Case "Horizontal Shaft"
                                            DrawPumpArrowOK = False
                                        Case Else
                                            ' Contains rejects any type whose name includes
                                            ' SWEEPER anywhere, not only an exact match.
                                            If ImpType(i, DI).ToUpper.Contains("SWEEPER") Then
                                                DrawPumpArrowOK = False
                                            Else
                                                DrawPumpArrowOK = True
                                            End If
                                    End Select
                            End Select
                    End Select
            End Select
        End If
    End Function
    ''' <summary>
    ''' Returns the largest diameter among eligible slots 0 to 7, or 0 when none qualify.
    ''' ImpellerPumpArrowLengthInM uses it to cap arrow length.
    ''' </summary>
    Public Function DmaxImpellersWithPumpArrows(DI As Integer) As Double
        Dim DM As Double
        DM = 0
        For i = 0 To 7
            ' And does not short-circuit, so DrawPumpArrowOK runs for all eight slots.
            If DrawPumpArrowOK(i, DI) And ImpD(i, DI) > DM Then DM = ImpD(i, DI)
        Next
        DmaxImpellersWithPumpArrows = DM
    End Function
    ''' <summary>
    ''' When no slot qualifies, this returns the 1.0E+10 start value unchanged, so callers must
    ''' treat that value as "none".
    ''' </summary>
    Public Function DminImpellersWithPumpArrows(DI As Integer) As Double
        Dim DM As Double
        DM = 1.0E+10
        For i = 0 To 7
            If DrawPumpArrowOK(i, DI) And ImpD(i, DI) < DM Then DM = ImpD(i, DI)
        Next
        DminImpellersWithPumpArrows = DM
    End Function
    ''' <summary>
    ''' Largest flow among eligible slots, or 0 when none qualify. ImpellerPumpArrowLengthInM
    ''' divides by it.
    ''' </summary>
    Public Function QflowMaxImpellersWithPumpArrows(DI As Integer) As Double
        Dim QM As Double
        QM = 0
        For i = 0 To 7
            If DrawPumpArrowOK(i, DI) And ImpQflowAD(i, DI) > QM Then QM = ImpQflowAD(i, DI)
        Next
        QflowMaxImpellersWithPumpArrows = QM
    End Function
    Public Function QflowMinImpellersWithPumpArrows(DI As Integer) As Double
        Dim QM As Double
        ' 1.0E+10 is a start value that any real eligible flow replaces.
        QM = 1.0E+10
        For i = 0 To 7
            If DrawPumpArrowOK(i, DI) And ImpQflowAD(i, DI) < QM Then QM = ImpQflowAD(i, DI)
        Next
        ' A result still at or above 1.0E+09 is treated as "no eligible impeller" and reported as
        ' 0, unlike the diameter minimum, which returns its start value.
        If QM < 1.0E+09 Then
            QflowMinImpellersWithPumpArrows = QM
        Else
            QflowMinImpellersWithPumpArrows = 0
        End If
    End Function
    ''' <summary>
    ''' The length is min(0.2 × effective vessel diameter, 0.25 × largest eligible diameter) times
    ''' √(Qi/QMA). For example, Dav 2 m, DMX 0.8 m, Qi 25 and QMA 100 give min(0.4, 0.2) × 0.5 = 0.1
    ''' m, and the highest-flow eligible impeller gets the full cap. Slot i itself is not checked
    ''' for eligibility here.
    ''' </summary>
    Public Function ImpellerPumpArrowLengthInM(i As Integer, DI As Integer) As Double
        Dim QMA = QflowMaxImpellersWithPumpArrows(DI)
        Dim Qi = ImpQflowAD(i, DI)
        Dim Dav = VesselEffectiveDiameter(DI)
        Dim DMX = DmaxImpellersWithPumpArrows(DI)
        Dim DDDD = System.Math.Min(0.2 * Dav, 0.25 * DMX)
        ' QMA is 0 only when no slot qualifies, and the guard returns 0 instead of dividing by
        ' zero.
        If QMA > 0 Then
            ImpellerPumpArrowLengthInM = DDDD * ((Qi / QMA) ^ 0.5)
        Else
            ImpellerPumpArrowLengthInM = 0
        End If
    End Function
End Module
