' Draws the flat solid baffles of a three-level vessel onto TankSketchBMP. For each of up to four
' baffle positions it works out the baffle's lower and upper edge heights from the vessel's
' section sizes and places its left edge against the local vessel width. It can also tilt the
' baffle by the angle obtained through RotateBaffleDrawing. Each baffle is filled as five nested
' quadrilaterals shading from dark grey at the rim to the lightest grey in the centre, then
' outlined with ThePen through LineInM. When BaffleCount exceeds one, the same baffle is drawn
' again mirrored about X = 0 with the angle reversed.
Option Strict On

Imports System.Drawing.Drawing2D

Partial Friend Module CodeTabDrawing

    'SOLID BAFFLES
    Public Sub DrawBafflesFlatThreeLevelVessel(DI As Integer, ThePen As Pen, WhereTo As Integer)
        ' Nothing is drawn and no brushes are created unless the vessel at index DI is a
        ' three-level vessel.
        If ThreeLevelVessel(DI) Then
            ' Pen is a reference type, so the caller's pen is left black and one unit wide after
            ' this call.
            With ThePen
                .Color = Color.FromArgb(0, 0, 0)
                .Width = 1.0!
            End With

            ' The four shades are layered in the fill loop below, darkest outside and lightest
            ' inside; they are disposed only at the end of this If block.
            Dim Veggie As Brush = New SolidBrush(cSuperLightGray)
            Dim Mineral As Brush = New SolidBrush(cLightGray)
            Dim Metallic As Brush = New SolidBrush(cGray)
            Dim Fabric As Brush = New SolidBrush(cDarkGray)
            ' RotateAngle is in degrees; every trigonometric use converts it with Math.PI / 180,
            ' and zero leaves the drawing unrotated.
            Dim RotateAngle As Double = 0

            Dim BaffleTopDepth, BafflebarDepth, bafflebar, BarPartGap, BarPartEnd As Double
            Dim BafflebarLeftX, BafflebarRightX, BarPartStartX, BarPartStartY, BarPartStopY As Double
            Dim TrapeziumPoints(3) As Point

            ' Each baffle sets its own smoothing mode again below, depending on whether it is
            ' rotated.
            TankSketchBMP.SmoothingMode = SmoothingMode.AntiAlias
            ' The index any selects one of four baffle positions; DrawThisFlatBaffleForTLV decides
            ' per position whether it is drawn at all.
            For any As Integer = 0 To 3
                If DrawThisFlatBaffleForTLV(any, DI) Then
                    If ConicalVessel(DI) Then
                        ' For a conical vessel only the middle straight section, StraightSide(1),
                        ' is added above BottomDepth, whatever the baffle index.
                        BaffleTopDepth = BottomDepth(DI) + StraightSide(1, DI) - BaffleTop(any, DI)
                        BafflebarDepth = BaffleBottom(any, DI) + BottomDepth(DI)
                        ' The left edge is BaffleWall measured from minus half the vessel width at
                        ' the baffle's lower edge, so the placement follows the wall at that
                        ' height.
                        BafflebarLeftX = BaffleWall(any, DI) - VesselBeamAtHeight(BafflebarDepth, DI) / 2
                    Else
                        ' The sections stack upward as index 2, then 1, then 0 above BottomDepth.
                        ' Each baffle's top is its section's upper boundary minus BaffleTop, and
                        ' its bottom is its section's base plus BaffleBottom.
                        Select Case any
                            Case 0
                                BaffleTopDepth = BottomDepth(DI) + StraightSide(0, DI) + StraightSide(1, DI) + StraightSide(2, DI) - BaffleTop(any, DI)
                                BafflebarDepth = BaffleBottom(any, DI) + BottomDepth(DI) + StraightSide(1, DI) + StraightSide(2, DI)
                                BafflebarLeftX = BaffleWall(any, DI) - VesselBeamAtHeight(BafflebarDepth, DI) / 2
                            Case 1
                                ' Example: BottomDepth 0.2, StraightSide 1.0, 0.8, 0.6, BaffleTop
                                ' 0.1 and BaffleBottom 0.05 give a top of 0.2 + 0.8 + 0.6 - 0.1 =
                                ' 1.5 and a bottom of 0.05 + 0.6 + 0.2 = 0.85.
                                BaffleTopDepth = BottomDepth(DI) + StraightSide(1, DI) + StraightSide(2, DI) - BaffleTop(any, DI)
                                BafflebarDepth = BaffleBottom(any, DI) + StraightSide(2, DI) + BottomDepth(DI)
                                BafflebarLeftX = BaffleWall(any, DI) - VesselBeamAtHeight(BafflebarDepth, DI) / 2
                            Case 2
                                BaffleTopDepth = BottomDepth(DI) + StraightSide(2, DI) - BaffleTop(any, DI)
                                BafflebarDepth = BaffleBottom(any, DI) + BottomDepth(DI)
                                BafflebarLeftX = BaffleWall(any, DI) - VesselBeamAtHeight(BafflebarDepth, DI) / 2
                            Case Else
                                ' Index 3 runs from the vessel's full straight height down to just
                                ' above BottomDepth, spanning all three sections.
                                BaffleTopDepth = BottomDepth(DI) + StraightSide(0, DI) + StraightSide(1, DI) + StraightSide(2, DI) - BaffleTop(any, DI)
                                BafflebarDepth = BaffleBottom(any, DI) + BottomDepth(DI)
                                BafflebarLeftX = BaffleWall(any, DI) - VesselBeamAtHeight(BafflebarDepth, DI) / 2
                        End Select
                    End If
                    ' Larger depth values lie higher here, because the inset loops below add to
                    ' the bottom and subtract from the top.
                    BafflebarRightX = BafflebarLeftX + BaffleWidth(any, DI)

                    ' A non-zero result from RotateBaffleDrawing selects the rotated path, which
                    ' uses RotateAngle as updated through that call.
                    If Not RotateBaffleDrawing(any, DI, RotateAngle, BaffleTopDepth, BafflebarDepth) = 0 Then
                        'ROTATED DRAWING
                        TankSketchBMP.SmoothingMode = SmoothingMode.AntiAlias

                        ' The vertical length is stretched by 1 / cos so that the tilted bar still
                        ' reaches its height, and the top drops by the width times tan. Example: a
                        ' height of 1.0, a width of 0.1 and 10 degrees give a top 1.0154 - 0.0176
                        ' = 0.9978 above the bottom.
                        BaffleTopDepth = BafflebarDepth + (BaffleTopDepth - BafflebarDepth) / Math.Cos(Math.PI * RotateAngle / 180) + (BafflebarLeftX - BafflebarRightX) * Math.Tan(Math.PI * RotateAngle / 180)

                        ' When VesselT(0) is below VesselT(1), both edges are pulled in by the
                        ' vertical drop across the baffle width. The top moves one further 1 /
                        ' MtoP step.
                        If VesselT(0, DI) < VesselT(1, DI) Then
                            BaffleTopDepth = BaffleTopDepth - Math.Abs(BaffleWidth(any, DI) * Math.Sin(Math.PI * RotateAngle / 180)) - 1 / MtoP
                            BafflebarDepth = BafflebarDepth + Math.Abs(BaffleWidth(any, DI) * Math.Sin(Math.PI * RotateAngle / 180))
                        End If

                        ' The horizontal position is recomputed at the adjusted lower edge,
                        ' because the vessel width there may differ.
                        BafflebarLeftX = BaffleWall(any, DI) - VesselBeamAtHeight(BafflebarDepth, DI) / 2
                        BafflebarRightX = BafflebarLeftX + BaffleWidth(any, DI)
                    Else
                        ' Unrotated baffles are axis-aligned, so antialiasing is switched off for
                        ' them.
                        TankSketchBMP.SmoothingMode = SmoothingMode.HighSpeed
                    End If

                    'BAFFLE BAR DRAWING
                    BarPartStartX = BafflebarLeftX
                    ' The bottom-left corner is the pivot for every rotation of this baffle, so
                    ' that corner stays fixed when the baffle is tilted.
                    BarPartStartY = BafflebarDepth
                    ' Five passes each fill a quadrilateral inset by bafflebarPart / MtoP on every
                    ' side. Later, smaller fills overpaint earlier ones, leaving bands that grow
                    ' lighter toward the centre.
                    For bafflebarPart As Integer = 0 To 4
                        ' left baffle bar part
                        bafflebar = BafflebarLeftX + bafflebarPart / MtoP
                        BarPartEnd = bafflebar
                        BarPartGap = BafflebarDepth + bafflebarPart / MtoP
                        BarPartStopY = BaffleTopDepth - bafflebarPart / MtoP

                        ' Rotation happens before ConvertPointFromMtoPx, so the corner and the
                        ' pivot are in the same units when rotated.
                        RotatePointCoordinates(BarPartStartX, BarPartStartY, bafflebar, BarPartGap, RotateAngle)
                        ConvertPointFromMtoPx(bafflebar, BarPartGap)
                        RotatePointCoordinates(BarPartStartX, BarPartStartY, BarPartEnd, BarPartStopY, RotateAngle)
                        ConvertPointFromMtoPx(BarPartEnd, BarPartStopY)

                        ' The corners are stored in perimeter order, bottom-left, top-left,
                        ' top-right, bottom-right, so FillPolygon gets a non-crossing outline.
                        TrapeziumPoints(0).X = CInt(bafflebar)
                        TrapeziumPoints(0).Y = CInt(BarPartGap)

                        TrapeziumPoints(1).X = CInt(BarPartEnd)
                        TrapeziumPoints(1).Y = CInt(BarPartStopY)

                        ' right baffle bar part
                        bafflebar = BafflebarRightX - bafflebarPart / MtoP
                        BarPartEnd = bafflebar
                        BarPartGap = BaffleTopDepth - bafflebarPart / MtoP
                        BarPartStopY = BafflebarDepth + bafflebarPart / MtoP

                        RotatePointCoordinates(BarPartStartX, BarPartStartY, bafflebar, BarPartGap, RotateAngle)
                        ConvertPointFromMtoPx(bafflebar, BarPartGap)
                        RotatePointCoordinates(BarPartStartX, BarPartStartY, BarPartEnd, BarPartStopY, RotateAngle)
                        ConvertPointFromMtoPx(BarPartEnd, BarPartStopY)

                        TrapeziumPoints(2).X = CInt(bafflebar)
                        TrapeziumPoints(2).Y = CInt(BarPartGap)

                        TrapeziumPoints(3).X = CInt(BarPartEnd)
                        TrapeziumPoints(3).Y = CInt(BarPartStopY)

                        ' Parts 0 and 1 both use Fabric, so the darkest band is two insets wide,
                        ' followed by one band each of Metallic, Mineral and Veggie.
                        Select Case bafflebarPart
                            Case Is <= 1
                                TankSketchBMP.FillPolygon(Fabric, TrapeziumPoints)
                            Case Is <= 2
                                TankSketchBMP.FillPolygon(Metallic, TrapeziumPoints)
                            Case Is <= 3
                                TankSketchBMP.FillPolygon(Mineral, TrapeziumPoints)
                            Case Else
                                TankSketchBMP.FillPolygon(Veggie, TrapeziumPoints)
                        End Select
                    Next bafflebarPart

                    ' The four outline edges are rotated about the same pivot but not converted
                    ' with ConvertPointFromMtoPx, leaving LineInM to take the unconverted
                    ' coordinates and WhereTo.
                    bafflebar = BafflebarLeftX
                    BarPartEnd = bafflebar
                    BarPartGap = BafflebarDepth
                    BarPartStopY = BaffleTopDepth
                    RotatePointCoordinates(BarPartStartX, BarPartStartY, bafflebar, BarPartGap, RotateAngle)
                    RotatePointCoordinates(BarPartStartX, BarPartStartY, BarPartEnd, BarPartStopY, RotateAngle)
                    ' The outlines come after the fills so they stay visible on top of the shaded
                    ' bands.
                    LineInM(bafflebar, BarPartGap, BarPartEnd, BarPartStopY, ThePen, WhereTo)

                    bafflebar = BafflebarRightX
                    BarPartEnd = bafflebar
                    BarPartGap = BafflebarDepth
                    BarPartStopY = BaffleTopDepth
                    RotatePointCoordinates(BarPartStartX, BarPartStartY, bafflebar, BarPartGap, RotateAngle)
                    RotatePointCoordinates(BarPartStartX, BarPartStartY, BarPartEnd, BarPartStopY, RotateAngle)
                    LineInM(bafflebar, BarPartGap, BarPartEnd, BarPartStopY, ThePen, WhereTo)

                    bafflebar = BafflebarLeftX
                    BarPartEnd = BafflebarRightX
                    BarPartGap = BafflebarDepth
                    BarPartStopY = BarPartGap
                    RotatePointCoordinates(BarPartStartX, BarPartStartY, bafflebar, BarPartGap, RotateAngle)
                    RotatePointCoordinates(BarPartStartX, BarPartStartY, BarPartEnd, BarPartStopY, RotateAngle)
                    LineInM(bafflebar, BarPartGap, BarPartEnd, BarPartStopY, ThePen, WhereTo)

                    bafflebar = BafflebarLeftX
                    BarPartEnd = BafflebarRightX
                    BarPartGap = BaffleTopDepth
                    BarPartStopY = BarPartGap
                    RotatePointCoordinates(BarPartStartX, BarPartStartY, bafflebar, BarPartGap, RotateAngle)
                    RotatePointCoordinates(BarPartStartX, BarPartStartY, BarPartEnd, BarPartStopY, RotateAngle)
                    LineInM(bafflebar, BarPartGap, BarPartEnd, BarPartStopY, ThePen, WhereTo)

                    ' Only the X coordinates and the angle are negated for the mirrored copy; the
                    ' depths computed above are reused unchanged.
                    If BaffleCount(any, DI) > 1 Then
                        ' Second baffles code in applicable drawings

                        BafflebarLeftX = -BafflebarLeftX
                        ' After negation BafflebarLeftX is the larger X, so the insets below
                        ' subtract from it and add to BafflebarRightX to keep moving inward.
                        BafflebarRightX = -BafflebarRightX
                        RotateAngle = -RotateAngle

                        ' The pivot moves with the mirror, so the copy turns about its own
                        ' mirrored corner in the opposite direction.
                        BarPartStartX = BafflebarLeftX
                        BarPartStartY = BafflebarDepth
                        For bafflebarPart As Integer = 0 To 4
                            'left baffle bar part
                            bafflebar = BafflebarLeftX - bafflebarPart / MtoP
                            BarPartEnd = bafflebar
                            BarPartGap = BafflebarDepth + bafflebarPart / MtoP
                            BarPartStopY = BaffleTopDepth - bafflebarPart / MtoP

                            RotatePointCoordinates(BarPartStartX, BarPartStartY, bafflebar, BarPartGap, RotateAngle)
                            ConvertPointFromMtoPx(bafflebar, BarPartGap)
                            RotatePointCoordinates(BarPartStartX, BarPartStartY, BarPartEnd, BarPartStopY, RotateAngle)
                            ConvertPointFromMtoPx(BarPartEnd, BarPartStopY)

                            TrapeziumPoints(0).X = CInt(bafflebar)
                            TrapeziumPoints(0).Y = CInt(BarPartGap)

                            TrapeziumPoints(1).X = CInt(BarPartEnd)
                            TrapeziumPoints(1).Y = CInt(BarPartStopY)

                            'right baffle bar part
                            bafflebar = BafflebarRightX + bafflebarPart / MtoP
                            BarPartEnd = bafflebar
                            BarPartGap = BaffleTopDepth - bafflebarPart / MtoP
                            BarPartStopY = BafflebarDepth + bafflebarPart / MtoP

                            RotatePointCoordinates(BarPartStartX, BarPartStartY, bafflebar, BarPartGap, RotateAngle)
                            ConvertPointFromMtoPx(bafflebar, BarPartGap)
                            RotatePointCoordinates(BarPartStartX, BarPartStartY, BarPartEnd, BarPartStopY, RotateAngle)
                            ConvertPointFromMtoPx(BarPartEnd, BarPartStopY)

                            TrapeziumPoints(2).X = CInt(bafflebar)
                            TrapeziumPoints(2).Y = CInt(BarPartGap)

                            TrapeziumPoints(3).X = CInt(BarPartEnd)
                            TrapeziumPoints(3).Y = CInt(BarPartStopY)

                            Select Case bafflebarPart
                                Case Is <= 1
                                    TankSketchBMP.FillPolygon(Fabric, TrapeziumPoints)
                                Case Is <= 2
                                    TankSketchBMP.FillPolygon(Metallic, TrapeziumPoints)
                                Case Is <= 3
                                    TankSketchBMP.FillPolygon(Mineral, TrapeziumPoints)
                                Case Else
                                    TankSketchBMP.FillPolygon(Veggie, TrapeziumPoints)
                            End Select
                        Next bafflebarPart

                        ' The mirrored copy gets the same four outline edges as the first one.
                        bafflebar = BafflebarLeftX
                        BarPartEnd = bafflebar
                        BarPartGap = BafflebarDepth
                        BarPartStopY = BaffleTopDepth
                        RotatePointCoordinates(BarPartStartX, BarPartStartY, bafflebar, BarPartGap, RotateAngle)
                        RotatePointCoordinates(BarPartStartX, BarPartStartY, BarPartEnd, BarPartStopY, RotateAngle)
                        LineInM(bafflebar, BarPartGap, BarPartEnd, BarPartStopY, ThePen, WhereTo)

                        bafflebar = BafflebarRightX
                        BarPartEnd = bafflebar
                        BarPartGap = BafflebarDepth
                        BarPartStopY = BaffleTopDepth
                        RotatePointCoordinates(BarPartStartX, BarPartStartY, bafflebar, BarPartGap, RotateAngle)
                        RotatePointCoordinates(BarPartStartX, BarPartStartY, BarPartEnd, BarPartStopY, RotateAngle)
                        LineInM(bafflebar, BarPartGap, BarPartEnd, BarPartStopY, ThePen, WhereTo)

                        bafflebar = BafflebarLeftX
                        BarPartEnd = BafflebarRightX
                        BarPartGap = BafflebarDepth
                        BarPartStopY = BarPartGap
                        RotatePointCoordinates(BarPartStartX, BarPartStartY, bafflebar, BarPartGap, RotateAngle)
                        RotatePointCoordinates(BarPartStartX, BarPartStartY, BarPartEnd, BarPartStopY, RotateAngle)
                        LineInM(bafflebar, BarPartGap, BarPartEnd, BarPartStopY, ThePen, WhereTo)

                        bafflebar = BafflebarLeftX
                        BarPartEnd = BafflebarRightX
                        BarPartGap = BaffleTopDepth
                        BarPartStopY = BarPartGap
                        RotatePointCoordinates(BarPartStartX, BarPartStartY, bafflebar, BarPartGap, RotateAngle)
                        RotatePointCoordinates(BarPartStartX, BarPartStartY, BarPartEnd, BarPartStopY, RotateAngle)
                        LineInM(bafflebar, BarPartGap, BarPartEnd, BarPartStopY, ThePen, WhereTo)
                    End If
                End If
            Next
            ' The brushes are released once every baffle position has been drawn; the pen belongs
            ' to the caller and is not disposed here.
            Veggie.Dispose()
            Mineral.Dispose()
            Metallic.Dispose()
            Fabric.Dispose()
        End If
    End Sub
End Module
