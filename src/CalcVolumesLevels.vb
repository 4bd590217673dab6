''' <summary>
''' Computes vessel capacity, head volumes and the two-way conversion between liquid level and
''' liquid volume for vertical cylinders, three-level vessels (a lower and an upper cylinder joined
''' by a frustum), rectangular tanks and horizontal cylinders. All inputs and results live in
''' AllData, addressed by the AD row numbers and a design column; a negative column in several
''' functions means DsgnActive. UpdateOperatingVolumeAndLevel is the central pass: it stores the
''' total volume, settles the head depths, computes the head volumes, and then fixes the operating
''' volume and level from whichever design input is valid. LiquidLvl turns a volume into a level and
''' LiquidVolume turns a level into a volume; both clamp their input to the vessel and can write the
''' clamped values back. The UI subs copy combo-box choices into AllData and then call these
''' routines, and SettledBedLevel uses column 2 as a scratch copy of a design.
''' </summary>
Module CalcVolumesLevels

    ' AllData rows that the volume and level routines read and write by name
    Public Enum AD
        ''' <summary>
        ''' Style text that every routine here branches on: "Rectangular", "Cylindrical -
        ''' Horizontal" and "Cylindrical" are compared literally, and any other value takes the
        ''' round-vessel path.
        ''' </summary>
        vesselstyle = 47
        ''' <summary>
        ''' Read as the cylindrical straight-side height, and as the cylinder length of a horizontal
        ''' vessel, in TotalVolumeHorizontalVessel, LiquidVolume (as LH) and LiquidLvl (as T0).
        ''' </summary>
        vesselheadlength = 48
        ''' <summary>
        ''' Set to half of StraightSide(0) by UpdateAfterVesselStyleChange when a three-level vessel
        ''' starts with no section sizes, and set to vesselheadlength for a conical vessel.
        ''' </summary>
        lowerstraightside = 49
        upperstraightside = 50
        vesseldiameter = 51
        ''' <summary>
        ''' Defaulted to 0.8 times VesselT(0) when a three-level vessel is first set up with no
        ''' sizes.
        ''' </summary>
        vesselD2 = 52
        ''' <summary>
        ''' Width and length are used only for rectangular vessels and for their equivalent round
        ''' diameter sqrt(L*W/(pi/4)).
        ''' </summary>
        vesselwidth = 53
        vessellength = 54
        bottomdishend = 55
        ''' <summary>
        ''' Bottom depth, which this module may clip and write back: VolumeBottom limits it
        ''' according to the head style, and UpdateOperatingVolumeAndLevel overwrites it with
        ''' BottomDefaultDepth when the user may not edit it.
        ''' </summary>
        bottomdepth = 56
        bottomvolume = 57
        topdishend = 58
        topheaddepth = 59
        headvolume = 60
        ''' <summary>
        ''' The level counts from the lowest point of the vessel, so on vertical vessels it never
        ''' drops below the bottom depth; on horizontal vessels it runs from 0 to the diameter.
        ''' </summary>
        liquidlevel = 69
        volumeliquid = 70
        WeightOfLiquid = 71
        ''' <summary>
        ''' The volume that matches liquidlevel; LiquidLvl and LiquidVolume keep this row and
        ''' liquidlevel consistent with each other.
        ''' </summary>
        operatingvolume = 72
        GassedOperatingLevel = 73
        ''' <summary>
        ''' Design input for the operating level. UpdateOperatingVolumeAndLevel clears it to "" when
        ''' operatingvolume2 is valid or when neither input is usable.
        ''' </summary>
        oprlevel = 1087
        ''' <summary>
        ''' Design input for the operating volume; when it lies in range it takes precedence over
        ''' oprlevel.
        ''' </summary>
        operatingvolume2 = 1088
        HeadFillWhenSolidsSettle = 1988
        ''' <summary>
        ''' Written by LiquidLvl when liquid rises into the top head: the volume held in the head
        ''' and the level inside the head.
        ''' </summary>
        ResLiqVolTopHead = 1989
        ResLiqTopHead = 1990
        ''' <summary>
        ''' Always computed with the top head included, whatever AllowFillingOfTopHeadAD says.
        ''' </summary>
        vesseltotalcalculatedvolume = 1994
        SettledBedToRisingLevel = 2149 ' scratch flag, no saved row reads it
    End Enum


' Module with volume and level calculations

    Public Sub UpdateOperatingVolumeAndLevel(DI As Integer)

        ' Calculate total volume and put in AllData
        AllData(AD.vesseltotalcalculatedvolume, DI) = TotalVesselVolume(DI, True)

        ' Make top head and depth bottom depth balanced if user not allowed to change head depth
        If Not (AppMain.BottomHeadDepthUserEditable(AllData(AD.bottomdishend, DI))) Then AllData(AD.bottomdepth, DI) = BottomDefaultDepth(DI)
        ' The bottom depth (on the line above) and the top depth are fixed before VolumeBottom and
        ' VolumeTop run, because those two functions read the depth rows and may clip and rewrite
        ' them. Reversing the order would compute head volumes from stale depths.
        If Not (AppMain.TopHeadDepthUserEditable(AllData(AD.topdishend, DI))) Then AllData(AD.topheaddepth, DI) = TopDefaultDepth(DI)

        ' Calculate Bottom and top head volume
        AllData(AD.bottomvolume, DI) = VolumeBottom(DI)
        AllData(AD.headvolume, DI) = VolumeTop(DI)

        ' Limit and calculate operating level
        Dim TotVesselVol As Double = TotalVesselVolume(DI)
        ' These four values are taken once, before any branch writes liquidlevel or
        ' operatingvolume, so all three branches compare against the same vessel limits.
        Dim MaxLiquidLev As Double = MaxLiquidLevel(DI)
        Dim BottomVolumeAtBottom As Double = BottomVolume(DI)
        Dim BottomDepthAtCalc As Double = BottomDepth(DI)

        ' The operating volume typed in the design wins over the typed operating level. A blank or
        ' non-numeric entry has to convert to 0 or less to fail the '> 0' test and fall through to
        ' the next branch.
        Dim OperatingVolumeInDesign As Double = ConvertDbl(AllData(AD.operatingvolume2, DI))
        ' The stored level input is divided by the factor that VolumeOfLiquidTekst multiplies
        ' volumes by for non-metric display. The result is then tested against the same volume
        ' bounds as the operating volume and, if it passes, is stored as operatingvolume.
        Dim OperatingLevelInDesign As Double = ConvertDbl(AllData(AD.oprlevel, DI)) / 264.1720524
        ' A valid volume must be positive and lie between the bottom head volume and the total
        ' volume. Example: bottom 0.2 m³, total 5 m³, input 3 m³ gives operatingvolume 3, and
        ' LiquidLvl then derives the level; input 6 m³ fails here and the next test is tried.
        If OperatingVolumeInDesign > 0 And OperatingVolumeInDesign <= TotVesselVol And OperatingVolumeInDesign >= BottomVolumeAtBottom Then
            ' Only one design input may stay set, so the level input is cleared once the volume
            ' input has been accepted.
            AllData(AD.oprlevel, DI) = ""
            AllData(AD.operatingvolume, DI) = OperatingVolumeInDesign
            AllData(AD.liquidlevel, DI) = LiquidLvl(DI)
        ElseIf OperatingLevelInDesign > 0 And OperatingLevelInDesign <= TotVesselVol And OperatingLevelInDesign >= BottomVolumeAtBottom Then
            ' The level input was accepted as a volume, so the volume input is cleared to keep one
            ' input active.
            AllData(AD.operatingvolume2, DI) = ""
            AllData(AD.operatingvolume, DI) = OperatingLevelInDesign
            AllData(AD.liquidlevel, DI) = LiquidLvl(DI)
        Else
            ' Neither input is usable, so both are cleared and the current liquidlevel row is
            ' kept, clamped between BottomDepth and MaxLiquidLevel. Example: bottom depth 0.3, max
            ' 3.3, stored level 4 gives 3.3; a stored level of 0.1 gives 0.3.
            AllData(AD.operatingvolume2, DI) = ""
            AllData(AD.oprlevel, DI) = ""
            AllData(AD.liquidlevel, DI) = Math.Max(BottomDepthAtCalc, Math.Min(MaxLiquidLev, ConvertDbl(AllData(AD.liquidlevel, DI))))
            ' In this branch the volume follows the clamped level; in the two branches above, the
            ' level follows the volume.
            AllData(AD.operatingvolume, DI) = LiquidVolume(DI)
        End If
        ' VolumeOfLiquid subtracts SolidVolume from VolumeOperating when SolidSuspension holds. It
        ' is called only after every branch has written operatingvolume.
        AllData(AD.volumeliquid, DI) = VolumeOfLiquid(DI)

        ' Weight is updated last because it comes after the liquid volume in this pass.
        AllData(AD.WeightOfLiquid, DI) = CalcAll.WeightOfLiquid(DI)

    End Sub


    ''' <summary>
    ''' Returns a default head depth as a fixed fraction of a reference diameter, chosen by the
    ''' bottomdishend style. The reference is VesselT(1) for three-level vessels (the lower section
    ''' sits on the bottom head), VesselT(0) otherwise, and the equivalent round diameter for
    ''' rectangular vessels. Flat, angled, conical and unknown styles get 0, and Half Cylinder gets
    ''' half the shorter rectangle side.
    ''' </summary>
    Public Function BottomDefaultDepth(DI As Integer) As Double

        ' Return default bottom style depth given the bottom style and the vessel diameter.

        If DI < 0 Then DI = DsgnActive
        Dim BotType As String = AllData(AD.bottomdishend, DI)

        Dim BotType2 As String = AllData(AD.vesselstyle, DI)

        Dim OvalHeight As Double
        ' ThreeLevelVessel is checked before the rectangular override below, so a rectangular
        ' style still replaces whichever diameter was chosen here.
        If ThreeLevelVessel(DI) Then
            OvalHeight = VesselT(1, DI)
        Else
            OvalHeight = VesselT(0, DI)
        End If

        ' Rectangular vessels... calculate equivalent oval height
        Dim VesselLength As Double = ConvertDbl(AllData(AD.vessellength, DI))
        Dim VesselWidth As Double = ConvertDbl(AllData(AD.vesselwidth, DI))

        ' This is the diameter of a circle whose area equals L*W. Example: L = 2 and W = 1.5 give
        ' sqrt(3 / 0.7854) = 1.954, so Hemispherical yields a depth of 0.977.
        If BotType2 = "Rectangular" Then OvalHeight = (VesselLength * VesselWidth / 0.7853981633974483) ^ 0.5


        ' A zero or negative reference returns 0 before any style is looked at, and that includes
        ' Half Cylinder, which does not use OvalHeight itself.
        If OvalHeight <= 0 Then Return 0.0

        Dim MyDepth As Double

        Select Case BotType
            Case "Flat"
                MyDepth = 0
            Case "Angled"
                MyDepth = 0
            Case "ASME"
                MyDepth = 0.169338 * OvalHeight
            Case "Conical"
                MyDepth = 0
            Case "Dish"
                MyDepth = 0.133975 * OvalHeight
            Case "Elliptical", "Torispherical"
                MyDepth = 0.2 * OvalHeight
            Case "Hemispherical"
                MyDepth = 0.5 * OvalHeight
            Case "ASME F&D (6%)"
                MyDepth = 0.169338 * OvalHeight
            Case "ASME F&D (10%)"
                MyDepth = 0.193774 * OvalHeight
            Case "ASME 80:10"
                MyDepth = 0.225544 * OvalHeight
            Case "ASME 80:6"
                MyDepth = 0.205021 * OvalHeight
            Case "DIN 28011"
                MyDepth = 0.193774 * OvalHeight
            Case "DIN 28013"
                MyDepth = 0.254473 * OvalHeight
            Case "2:1 Elliptical"
                MyDepth = 0.25 * OvalHeight
            Case "2:1 Elliptical (alternate)"
                MyDepth = 0.248847 * OvalHeight
            Case "1.9:1 Elliptical"
                MyDepth = 0.263352 * OvalHeight
            Case "Rounded Corners", "Corner Fillets"
                MyDepth = 0.15 * OvalHeight
            Case "Angled Left to Right"
                MyDepth = 0.0
            Case "Angled Right to Left"
                MyDepth = 0.0
            Case "Angled Back to Front"
                MyDepth = 0.0
            Case "Angled Front to Back"
                MyDepth = 0.0
            Case "Half Cylinder"
                ' Depends only on the rectangle sides: W = 1.5 and L = 2 give 0.75.
                MyDepth = 0.5 * Math.Min(VesselWidth, VesselLength)
            Case Else
                MyDepth = 0.0
        End Select

        Return MyDepth

    End Function

    ''' <summary>
    ''' Works like BottomDefaultDepth, but the style comes from the topdishend row and the reference
    ''' is the raw vesseldiameter row rather than VesselT. There is no guard for a zero or negative
    ''' diameter, so a zero diameter gives 0 for every proportional style.
    ''' </summary>
    Public Function TopDefaultDepth(DI As Integer) As Double

        ' Return default top head style depth given the bottom style and the vessel diameter.

        If DI < 0 Then DI = DsgnActive
        Dim TopHType As String = AllData(AD.topdishend, DI)

        Dim TopHType2 As String = AllData(AD.vesselstyle, DI)
        ' For three-level vessels this is the stored diameter, not VesselT(1), so top and bottom
        ' defaults may be scaled from different diameters.
        Dim OvalHeight As Double = ConvertDbl(AllData(AD.vesseldiameter, DI))

        Dim VesselLength As Double = ConvertDbl(AllData(AD.vessellength, DI))
        Dim VesselWidth As Double = ConvertDbl(AllData(AD.vesselwidth, DI))

        If TopHType2 = "Rectangular" Then OvalHeight = (VesselLength * VesselWidth / 0.7853981633974483) ^ 0.5

        Dim MyDepth As Double

        ' "None (Open)" appears only in the top list; Rounded Corners, Corner Fillets and Half
        ' Cylinder are missing here and therefore fall to Case Else with a depth of 0.
        Select Case TopHType
            Case "Flat", "None (Open)"
                MyDepth = 0.0
            Case "Angled"
                MyDepth = 0.0
            Case "ASME"
                MyDepth = 0.169338 * OvalHeight
            Case "Conical"
                MyDepth = 0.0
            Case "Dish"
                MyDepth = 0.133975 * OvalHeight
            Case "Elliptical", "Torispherical"
                MyDepth = 0.2 * OvalHeight
            Case "Hemispherical"
                MyDepth = 0.5 * OvalHeight
            Case "ASME F&D (6%)"
                MyDepth = 0.169338 * OvalHeight
            Case "ASME F&D (10%)"
                MyDepth = 0.193774 * OvalHeight
            Case "ASME 80:10"
                MyDepth = 0.225544 * OvalHeight
            Case "ASME 80:6"
                MyDepth = 0.205021 * OvalHeight
            Case "DIN 28011"
                MyDepth = 0.193774 * OvalHeight
            Case "DIN 28013"
                MyDepth = 0.254473 * OvalHeight
            Case "2:1 Elliptical"
                MyDepth = 0.25 * OvalHeight
            Case "2:1 Elliptical (alternate)"
                MyDepth = 0.248847 * OvalHeight
            Case "1.9:1 Elliptical"
                MyDepth = 0.263352 * OvalHeight
            Case "Angled Left to Right"
                MyDepth = 0.0
            Case "Angled Right to Left"
                MyDepth = 0.0
            Case "Angled Back to Front"
                MyDepth = 0.0
            Case "Angled Front to Back"
                MyDepth = 0.0
            Case Else
                MyDepth = 0.0
        End Select

        Return MyDepth
    End Function

    ''' <summary>
    ''' Total volume of a horizontal cylinder: the bottom-head rows describe the left head, the
    ''' top-head rows describe the right head, and vesselheadlength is the cylinder length. Only
    ''' Flat, ASME, Dish, Elliptical and Hemispherical heads add volume. Example: D = 2 and L = 4
    ''' with two elliptical heads of depth 0.5 give 1.047 + 12.566 + 1.047 = 14.66.
    ''' </summary>
    Public Function TotalVolumeHorizontalVessel(DI As Integer) As Double

        If DI < 0 Then DI = DsgnActive

        ' The depths are used as stored; nothing here clips them to half the diameter, unlike
        ' VolumeBottom.
        Dim LeftHeadDepth As Double = ConvertDbl(AllData(AD.bottomdepth, DI))
        Dim LeftHeadType As String = AllData(AD.bottomdishend, DI)
        Dim LeftHeadVolume As Double
        Dim RightHeadDepth As Double = ConvertDbl(AllData(AD.topheaddepth, DI))
        Dim RightHeadType As String = AllData(AD.topdishend, DI)
        Dim RightHeadVolume As Double
        Dim VesselLength As Double = ConvertDbl(AllData(AD.vesselheadlength, DI))
        Dim StraightSideVolume As Double
        Dim VesselDiameter As Double = ConvertDbl(AllData(AD.vesseldiameter, DI))

        Dim temp As Double
        Dim r As Double
        Dim a As Double
        Dim H As Double


        ' Left Head
        If LeftHeadDepth <= 0 Or LeftHeadType = "Flat" Then
            LeftHeadVolume = 0.0
        ElseIf LeftHeadType = "ASME" Then
            ' The ASME volume is a fixed coefficient times D³ and does not depend on the stored
            ' depth, except that a depth of 0 or less gives 0 through the first test.
            LeftHeadVolume = 0.080999 * VesselDiameter ^ 3
        ElseIf LeftHeadType = "Dish" Then
            r = VesselDiameter / 2
            H = LeftHeadDepth
            ' a is the sphere radius R = (r² + H²)/(2H), divided by D. The next line then equals
            ' the spherical cap volume pi*H²*(R - H/3). Example: D = 2 and H = 0.5 give R = 1.25
            ' and a volume of 0.851.
            a = (r * r + H * H) / (2 * H) / VesselDiameter
            temp = LeftHeadDepth / VesselDiameter
            LeftHeadVolume = Math.PI * (a * temp ^ 2 - temp ^ 3 / 3) * VesselDiameter ^ 3
        ElseIf LeftHeadType = "Elliptical" Then
            ' Half-ellipsoid volume (2*pi/3)*r²*depth: D = 2 and depth 0.5 give 1.047. The
            ' hemispherical branch below is the same formula with depth equal to r.
            LeftHeadVolume = 2.0943951023931953 * (VesselDiameter / 2) ^ 2 * LeftHeadDepth
        ElseIf LeftHeadType = "Hemispherical" Then
            LeftHeadVolume = 2.0943951023931953 * (VesselDiameter / 2) ^ 3
        Else
            LeftHeadVolume = 0.0
        End If

        ' Right head
        If RightHeadDepth <= 0 Or RightHeadType = "Flat" Then
            RightHeadVolume = 0.0
        ElseIf RightHeadType = "ASME" Then
            RightHeadVolume = 0.080999 * VesselDiameter ^ 3
        ElseIf RightHeadType = "Dish" Then
            r = VesselDiameter / 2
            H = RightHeadDepth
            a = (r * r + H * H) / (2 * H) / VesselDiameter
            temp = RightHeadDepth / VesselDiameter
            RightHeadVolume = Math.PI * (a * temp ^ 2 - temp ^ 3 / 3) * VesselDiameter ^ 3
        ElseIf RightHeadType = "Elliptical" Then
            RightHeadVolume = 2.0943951023931953 * (VesselDiameter / 2) ^ 2 * RightHeadDepth
        ElseIf RightHeadType = "Hemispherical" Then
            RightHeadVolume = 2.0943951023931953 * (VesselDiameter / 2) ^ 3
        Else
            RightHeadVolume = 0.0
        End If

        ' Volume of straight side
        StraightSideVolume = VesselLength * VesselDiameter * VesselDiameter * Math.PI / 4

        ' Add all volume parts together
        Return LeftHeadVolume + StraightSideVolume + RightHeadVolume

    End Function


    ''' <summary>
    ''' Inverts the horizontal volume: it iterates on the level until the liquid in the cylinder
    ''' plus both heads matches LiqVolume. The result is clamped to the range 0..D, and volumes at
    ''' or beyond the limits return the limits directly.
    ''' </summary>
    Public Function LiquidLevelHorizontalVessel(DI As Integer, LiqVolume As Double) As Double

        If DI < 0 Then DI = DsgnActive

        Dim LeftHeadDepth As Double = ConvertDbl(AllData(AD.bottomdepth, DI))
        Dim LeftHeadType As String = AllData(AD.bottomdishend, DI)
        Dim LeftHeadVolume As Double
        Dim RightHeadDepth As Double = ConvertDbl(AllData(AD.topheaddepth, DI))
        Dim RightHeadType As String = AllData(AD.topdishend, DI)
        Dim RightHeadVolume As Double
        Dim LiquidLevel As Double
        Dim VesselLength As Double = ConvertDbl(AllData(AD.vesselheadlength, DI))
        Dim VesselDiameter As Double = ConvertDbl(AllData(AD.vesseldiameter, DI))

        Dim temp As Double
        Dim r As Double
        Dim a As Double
        Dim H As Double
        Dim StraightSideVolume As Double
        Dim i As Integer

        ' The full-vessel test rebuilds the whole vessel volume, including the heads, before any
        ' other work is done.
        If LiqVolume >= TotalVolumeHorizontalVessel(DI) Then
            ' Vessel if full
            Return VesselDiameter
        ElseIf LiqVolume <= 0 Then
            Return 0.0
        End If

        ' Left Head
        If LeftHeadDepth <= 0 Or LeftHeadType = "Flat" Then
            LeftHeadVolume = 0.0
        ElseIf LeftHeadType = "ASME" Then
            LeftHeadVolume = 0.080999 * VesselDiameter ^ 3
        ElseIf LeftHeadType = "Dish" Then
            r = VesselDiameter / 2
            H = LeftHeadDepth
            a = (r * r + H * H) / (2 * H) / VesselDiameter
            temp = LeftHeadDepth / VesselDiameter
            LeftHeadVolume = Math.PI * (a * temp ^ 2 - temp ^ 3 / 3) * VesselDiameter ^ 3
        ElseIf LeftHeadType = "Elliptical" Then
            LeftHeadVolume = 2.0943951023931953 * (VesselDiameter / 2) ^ 2 * LeftHeadDepth
        ElseIf LeftHeadType = "Hemispherical" Then
            LeftHeadVolume = 2.0943951023931953 * (VesselDiameter / 2) ^ 3
        Else
            LeftHeadVolume = 0.0
        End If

        ' Right head
        If RightHeadDepth <= 0 Or RightHeadType = "Flat" Then
            RightHeadVolume = 0.0
        ElseIf RightHeadType = "ASME" Then
            RightHeadVolume = 0.080999 * VesselDiameter ^ 3
        ElseIf RightHeadType = "Dish" Then
            r = VesselDiameter / 2
            H = RightHeadDepth
            a = (r * r + H * H) / (2 * H) / VesselDiameter
            temp = RightHeadDepth / VesselDiameter
            RightHeadVolume = Math.PI * (a * temp ^ 2 - temp ^ 3 / 3) * VesselDiameter ^ 3
        ElseIf RightHeadType = "Elliptical" Then
            RightHeadVolume = 2.0943951023931953 * (VesselDiameter / 2) ^ 2 * RightHeadDepth
        ElseIf RightHeadType = "Hemispherical" Then
            RightHeadVolume = 2.0943951023931953 * (VesselDiameter / 2) ^ 3
        Else
            RightHeadVolume = 0.0
        End If

        ' Iteration for liquidLevel
        LiquidLevel = VesselDiameter / 2

        ' The level starts at half the diameter. At most 30 passes are made, and the last estimate
        ' is returned even if the tolerance was never met.
        For i = 1 To 30
            ' The variable holds the total liquid volume at the trial level: the segment area
            ' times the length, plus each head's full volume scaled by the spherical fill
            ' fraction. The same fraction is applied to both heads whatever their style.
            StraightSideVolume = VesselLength * AreaCircleSegment(VesselDiameter, LiquidLevel) + LeftHeadVolume * FillFractionOfPartiallyFilledHorizontalSphericalHead(VesselDiameter, LiquidLevel) + RightHeadVolume * FillFractionOfPartiallyFilledHorizontalSphericalHead(VesselDiameter, LiquidLevel)

            ' Multiplicative correction: a computed volume that is too large lowers the level.
            ' Example: target 6, computed 8 at level 1 gives 1 * 0.75^0.33 = 0.909.
            LiquidLevel = LiquidLevel * (LiqVolume / StraightSideVolume) ^ 0.33
            ' The clamp keeps the level inside the shell and above zero; at a level of zero the
            ' computed volume would be zero, and the next correction would divide by it.
            LiquidLevel = Math.Min(LiquidLevel, VesselDiameter)
            LiquidLevel = Math.Max(LiquidLevel, 0.000001)
            ' Relative tolerance of 0.01%. The test uses the volume from before this pass's
            ' correction, so the returned level is one update past the accepted one. LiqVolume is
            ' already known to be positive, so the division is defined.
            If (Math.Abs(LiqVolume - StraightSideVolume) / LiqVolume) < 0.0001 Then Exit For
        Next

        Return LiquidLevel

    End Function

    ''' <summary>
    ''' Liquid volume of a horizontal vessel at the level stored in AllData; no level is passed in.
    ''' The head volumes are computed as in TotalVolumeHorizontalVessel and scaled by the spherical
    ''' fill fraction, and the cylinder contributes length times the circular segment area.
    ''' </summary>
    Public Function LiquidVolumeHorizontalVessel(DI As Integer) As Double

        If DI < 0 Then DI = DsgnActive

        Dim LeftHeadDepth As Double = ConvertDbl(AllData(AD.bottomdepth, DI))
        Dim LeftHeadType As String = AllData(AD.bottomdishend, DI)
        Dim LeftHeadVolume As Double
        Dim RightHeadDepth As Double = ConvertDbl(AllData(AD.topheaddepth, DI))
        Dim RightHeadType As String = AllData(AD.topdishend, DI)
        Dim RightHeadVolume As Double
        ' The stored level is used unclamped; callers such as LiquidVolume rely on it already
        ' being within 0..D.
        Dim LiquidLevel As Double = ConvertDbl(AllData(AD.liquidlevel, DI))
        Dim VesselLength As Double = ConvertDbl(AllData(AD.vesselheadlength, DI))
        Dim VesselDiameter As Double = ConvertDbl(AllData(AD.vesseldiameter, DI))

        Dim temp As Double
        Dim r As Double
        Dim a As Double
        Dim H As Double
        Dim StraightSideVolume As Double

        ' Left Head
        If LeftHeadDepth <= 0 Or LeftHeadType = "Flat" Then
            LeftHeadVolume = 0.0
        ElseIf LeftHeadType = "ASME" Then
            LeftHeadVolume = 0.080999 * VesselDiameter ^ 3
        ElseIf LeftHeadType = "Dish" Then
            r = VesselDiameter / 2
            H = LeftHeadDepth
            a = (r * r + H * H) / (2 * H) / VesselDiameter
            temp = LeftHeadDepth / VesselDiameter
            LeftHeadVolume = Math.PI * (a * temp ^ 2 - temp ^ 3 / 3) * VesselDiameter ^ 3
        ElseIf LeftHeadType = "Elliptical" Then
            LeftHeadVolume = 2.0943951023931953 * (VesselDiameter / 2) ^ 2 * LeftHeadDepth
        ElseIf LeftHeadType = "Hemispherical" Then
            LeftHeadVolume = 2.0943951023931953 * (VesselDiameter / 2) ^ 3
        Else
            LeftHeadVolume = 0.0
        End If

        ' Right head
        If RightHeadDepth <= 0 Or RightHeadType = "Flat" Then
            RightHeadVolume = 0.0
        ElseIf RightHeadType = "ASME" Then
            RightHeadVolume = 0.080999 * VesselDiameter ^ 3
        ElseIf RightHeadType = "Dish" Then
            r = VesselDiameter / 2
            H = RightHeadDepth
            a = (r * r + H * H) / (2 * H) / VesselDiameter
            temp = RightHeadDepth / VesselDiameter
            RightHeadVolume = Math.PI * (a * temp ^ 2 - temp ^ 3 / 3) * VesselDiameter ^ 3
        ElseIf RightHeadType = "Elliptical" Then
            RightHeadVolume = 2.0943951023931953 * (VesselDiameter / 2) ^ 2 * RightHeadDepth
        ElseIf RightHeadType = "Hemispherical" Then
            RightHeadVolume = 2.0943951023931953 * (VesselDiameter / 2) ^ 3
        Else
            RightHeadVolume = 0.0
        End If

        ' Both heads use one fraction based on the diameter and level; at a level equal to the
        ' diameter the fraction is 1 and the full head volume counts.
        LeftHeadVolume *= FillFractionOfPartiallyFilledHorizontalSphericalHead(VesselDiameter, LiquidLevel)
        RightHeadVolume *= FillFractionOfPartiallyFilledHorizontalSphericalHead(VesselDiameter, LiquidLevel)

        StraightSideVolume = VesselLength * AreaCircleSegment(VesselDiameter, LiquidLevel)

        ' Add all volume parts together
        Return LeftHeadVolume + StraightSideVolume + RightHeadVolume

    End Function


    ''' <summary>
    ''' Includes the top head only when AllowFillingOfTopHeadAD allows liquid there, so this is the
    ''' fillable volume, not the geometric volume.
    ''' </summary>
    Public Function TotalVesselVolume(DI As Integer) As Double

        Return TotalVesselVolume(DI, AllowFillingOfTopHeadAD(DI))

    End Function

    ''' <summary>
    ''' Sums the bottom head, the straight sections and, if requested, the top head. Horizontal
    ''' vessels ignore IncludeTopHead because both heads are always in TotalVolumeHorizontalVessel.
    ''' Rectangular vessels never add a top head.
    ''' </summary>
    Public Function TotalVesselVolume(DI As Integer, IncludeTopHead As Boolean) As Double

        Dim BottomHeadVolume As Double = 0
        Dim TopHeadVolume As Double = 0
        Dim StraightSideVolume As Double = 0

        ' Three-level stack, bottom to top: bottom head, lower cylinder (StraightSide(2) at
        ' diameter VesselT(1)), frustum (StraightSide(1)), upper cylinder (StraightSide(0) at
        ' diameter VesselT(0)) and the optional top head.
        If ThreeLevelVessel(DI) Then
            BottomHeadVolume = BottomVolume(DI)
            StraightSideVolume = StraightSide(0, DI) * VesselT(0, DI) * VesselT(0, DI) * 0.25 * Math.PI
            StraightSideVolume += TlvVolumeConicalSection(DI)
            StraightSideVolume += StraightSide(2, DI) * VesselT(1, DI) * VesselT(1, DI) * 0.25 * Math.PI
            If IncludeTopHead Then TopHeadVolume = AllDataFunctionCalls.TopHeadVolume(DI)
            Return BottomHeadVolume + StraightSideVolume + TopHeadVolume
        End If

        Select Case VesselStyle(DI)
            Case "Cylindrical - Horizontal"
                Return TotalVolumeHorizontalVessel(DI)
            Case "Rectangular"
                ' Rectangular capacity is the bottom volume plus a prism of height StraightSide(0)
                ' over L*W. Example: 2 x 1.5 x 3 gives 9 plus the bottom.
                BottomHeadVolume = BottomVolume(DI)
                StraightSideVolume = StraightSide(0, DI) * VesselLength(DI) * VesselWidth(DI)
                Return BottomHeadVolume + StraightSideVolume
            Case Else
                BottomHeadVolume = BottomVolume(DI)
                If IncludeTopHead Then TopHeadVolume = AllDataFunctionCalls.TopHeadVolume(DI)
                StraightSideVolume = StraightSide(0, DI) * VesselT(0, DI) * VesselT(0, DI) * 0.25 * Math.PI
                Return BottomHeadVolume + StraightSideVolume + TopHeadVolume
        End Select

    End Function


    ''' <summary>
    ''' Frustum between the upper diameter VesselT(0) and the lower diameter VesselT(1), with height
    ''' StraightSide(1).
    ''' </summary>
    Public Function TlvVolumeConicalSection(DI As Integer) As Double

        Dim T0 As Double = VesselT(0, DI)
        Dim T1 As Double = VesselT(1, DI)
        Dim h As Double = StraightSide(1, DI)

        Return VolumeOfPartialCone(T0, T1, h)

    End Function

    ''' <summary>
    ''' Frustum volume from its two end diameters: (pi/12)*h*(T0² + T0*T1 + T1²). Example: T0 = 2,
    ''' T1 = 1, h = 1 gives 1.833. With T1 = 0 it is a cone, which is how conical heads call it.
    ''' </summary>
    Public Function VolumeOfPartialCone(T0 As Double, T1 As Double, h As Double) As Double

        Return 1 / 12 * Math.PI * h * (T0 * T0 + T0 * T1 + T1 * T1)

    End Function


    ''' <summary>
    ''' Uses the stored level and writes the clamped level back to AllData.
    ''' </summary>
    Public Function LiquidVolume(DI As Integer) As Double

        Return LiquidVolume(DI, ConvertDbl(AllData(AD.liquidlevel, DI)), AllowFillingOfTopHeadAD(DI), True)

    End Function

    ''' <summary>
    ''' Converts a level measured from the vessel bottom into a liquid volume. The level is first
    ''' clamped to the fillable height for the vessel type and, if UpdateAllData is set, stored. In
    ''' this function T0 is the bottom depth and LH is the straight-side height.
    ''' </summary>
    Public Function LiquidVolume(DI As Integer, LiquidLevel As Double, AllowFillTopHead As Boolean, UpdateAllData As Boolean) As Double

        Dim T0 As Double = ConvertDbl(AllData(AD.bottomdepth, DI))
        Dim LH As Double = ConvertDbl(AllData(AD.vesselheadlength, DI))
        Dim StraightSideVolume As Double

        ' Horizontal vessels ignore the LiquidLevel and UpdateAllData arguments and use the stored
        ' level unchanged.
        If HorizontalVessel(DI) Then Return LiquidVolumeHorizontalVessel(DI)

        ' Non Horizontal vessel
        If RectangularVessel(DI) Then
            ' Vessel is rectangular
            LiquidLevel = Math.Min(LiquidLevel, T0 + LH)
            ' For rectangular vessels only the upper limit is applied. A level below the bottom
            ' depth gives a negative prism volume, which the Max on the return line turns into 0.
            If UpdateAllData Then AllData(AD.liquidlevel, DI) = LiquidLevel
            StraightSideVolume = (LiquidLevel - T0) * VesselLength(DI) * VesselWidth(DI)
            Return Math.Max(0.0, StraightSideVolume) + Math.Max(0.0, VolumeBottom(DI))
        End If

        ' Vessel is not horizontal or rectangular
        Dim Th0 As Double
        Dim Th1 As Double

        ' Upper clamp: the top of the upper cylinder, plus the top head depth when filling it is
        ' allowed. Lower clamp: the bottom depth.
        If ThreeLevelVessel(DI) Then
            If AllowFillTopHead Then
                LiquidLevel = Math.Min(LiquidLevel, T0 + StraightSide(2, DI) + StraightSide(1, DI) + StraightSide(0, DI) + TopHeadDepth(DI))
            Else
                LiquidLevel = Math.Min(LiquidLevel, T0 + StraightSide(2, DI) + StraightSide(1, DI) + StraightSide(0, DI))
            End If
            LiquidLevel = Math.Max(LiquidLevel, T0)
            If UpdateAllData Then AllData(AD.liquidlevel, DI) = LiquidLevel
            ' The sections are tested in stacking order, so each Case only needs its upper bound.
            ' Each branch adds the full volumes of the sections below the level and a partial
            ' volume for the section the level lies in.
            Select Case LiquidLevel
                Case <= T0 + StraightSide(2, DI)
                    StraightSideVolume = 0.7853981633974483 * VesselT(1, DI) ^ 2 * (LiquidLevel - T0)
                Case <= T0 + StraightSide(2, DI) + StraightSide(1, DI)
                    Th0 = LiquidLevel - T0 - StraightSide(2, DI)
                    ' Th1 is the diameter at the liquid surface inside the frustum. The wetted
                    ' frustum runs from the lower diameter VesselT(1) to Th1 over height Th0.
                    ' Example: T1 = 1 and a surface diameter of 1.5 over Th0 = 0.5 give 0.622.
                    Th1 = VesselBeamAtHeight(LiquidLevel, DI)
                    StraightSideVolume = 0.7853981633974483 * VesselT(1, DI) ^ 2 * StraightSide(2, DI)
                    StraightSideVolume += VolumeOfPartialCone(Th1, VesselT(1, DI), Th0)
                Case <= T0 + StraightSide(2, DI) + StraightSide(1, DI) + StraightSide(0, DI)
                    Dim h As Double = LiquidLevel - T0 - StraightSide(2, DI) - StraightSide(1, DI)
                    StraightSideVolume = 0.7853981633974483 * VesselT(1, DI) ^ 2 * StraightSide(2, DI)
                    StraightSideVolume += VolumeOfPartialCone(VesselT(0, DI), VesselT(1, DI), StraightSide(1, DI))
                    StraightSideVolume += h * VesselT(0, DI) * VesselT(0, DI) * 0.25 * Math.PI
                Case Else
                    Dim h0 As Double = LiquidLevel - T0 - StraightSide(2, DI) - StraightSide(1, DI) - StraightSide(0, DI)
                    StraightSideVolume = 0.7853981633974483 * VesselT(1, DI) ^ 2 * StraightSide(2, DI)
                    StraightSideVolume += VolumeOfPartialCone(VesselT(0, DI), VesselT(1, DI), StraightSide(1, DI))
                    StraightSideVolume += StraightSide(0, DI) * VesselT(0, DI) * VesselT(0, DI) * 0.25 * Math.PI
                    ' h0 is the height above the top of the upper cylinder; it is passed to the
                    ' power-law approximation of LiquidVolumeInTopHead.
                    StraightSideVolume += LiquidVolumeInTopHead(h0, DI)
            End Select
            Return Math.Max(0.0, StraightSideVolume) + Math.Max(0.0, VolumeBottom(DI))
        End If

        ' Vessel is not three level vessel or horizontal
        If AllowFillTopHead Then
            ' The single-diameter path clamps to StraightSide(0), but the volume below splits on
            ' LH from vesselheadlength.
            LiquidLevel = Math.Min(LiquidLevel, T0 + StraightSide(0, DI) + TopHeadDepth(DI))
        Else
            LiquidLevel = Math.Min(LiquidLevel, T0 + StraightSide(0, DI))
        End If
        LiquidLevel = Math.Max(LiquidLevel, T0)
        If UpdateAllData Then AllData(AD.liquidlevel, DI) = LiquidLevel
        ' Example: bottom depth 0.3, D = 2, LH = 3 and level 2.3 give a straight-side volume of
        ' 0.7854 * 4 * 2 = 6.283, plus the bottom volume.
        If LiquidLevel <= T0 + LH Then
            StraightSideVolume = 0.7853981633974483 * VesselT(0, DI) ^ 2 * (LiquidLevel - T0)
        Else
            Dim h0 As Double = LiquidLevel - T0 - LH
            StraightSideVolume = 0.7853981633974483 * VesselT(0, DI) ^ 2 * LH
            StraightSideVolume += LiquidVolumeInTopHead(h0, DI)
        End If
        Return Math.Max(0.0, StraightSideVolume) + Math.Max(0.0, VolumeBottom(DI))

    End Function


    ''' <summary>
    ''' Diameter of a round vessel with the same cross-section as the actual shape. Rectangular uses
    ''' sqrt(L*W/(pi/4)); horizontal uses sqrt(D * StraightSide(0)); three-level spreads the
    ''' straight-section volume over the total straight height. A result of zero or less falls back
    ''' to the stored diameter.
    ''' </summary>
    Public Function VesselEffectiveDiameter(DI As Integer) As Double

        If DI < 0 Then DI = DsgnActive

        Dim VesselStleType As String = AllData(AD.vesselstyle, DI)
        Dim VesselT As Double = ConvertDbl(AllData(AD.vesseldiameter, DI))
        Dim EffectiveVesT As Double = VesselT
        Dim VesselL As Double = ConvertDbl(AllData(AD.vessellength, DI))
        Dim VesselW As Double = ConvertDbl(AllData(AD.vesselwidth, DI))

        Select Case VesselStleType
            Case "Cylindrical"
                EffectiveVesT = VesselT
            Case "Rectangular"
                EffectiveVesT = (VesselL * VesselW / 0.7853981633974483) ^ 0.5
            Case "Cylindrical - Horizontal"
                EffectiveVesT = (VesselT * StraightSide(0, DI)) ^ 0.5
            Case Else
                If ThreeLevelVessel(DI) And StraightSideTotalHeight(DI) > 0 Then
                    ' The straight-section volume is the total without the top head, minus the
                    ' bottom. Example: A = 10 over a height of 4 gives sqrt(10 / 4 / 0.7854) =
                    ' 1.784.
                    Dim A As Double = TotalVesselVolume(DI, False) - BottomVolume(DI)
                    If A > 0 Then
                        EffectiveVesT = (A / StraightSideTotalHeight(DI) / 0.7853981633974483) ^ 0.5
                    Else
                        EffectiveVesT = VesselT
                    End If
                Else
                    EffectiveVesT = VesselT
                End If
        End Select

        If EffectiveVesT > 0 Then
            Return EffectiveVesT
        Else
            Return VesselT
        End If

    End Function


    Public Function MaxLiquidLevel(DI As Integer) As Double

        Return MaxLiquidLevel(DI, AllowFillingOfTopHeadAD(DI))

    End Function

    ''' <summary>
    ''' Highest level the liquid may reach, measured like liquidlevel. Horizontal returns
    ''' VesselT(0), rectangular stops at the straight side, and the others add the three-level
    ''' sections and, if allowed, the top head depth. Example: bottom depth 0.3, straight side 3 and
    ''' top head 0.5 give 3.8 when top-head filling is allowed.
    ''' </summary>
    Public Function MaxLiquidLevel(DI As Integer, AllowFillTopHead As Boolean) As Double

        If HorizontalVessel(DI) Then Return VesselT(0, DI)

        If RectangularVessel(DI) Then Return BottomDepth(DI) + StraightSide(0, DI)

        ' Vessel not horizontal or rectangular
        Dim MaxLevel As Double = BottomDepth(DI) + StraightSide(0, DI)

        If ThreeLevelVessel(DI) Then
            MaxLevel = MaxLevel + StraightSide(1, DI) + StraightSide(2, DI)
        End If

        If AllowFillTopHead Then
            MaxLevel += TopHeadDepth(DI)
        End If

        Return MaxLevel

    End Function

    ''' <summary>
    ''' The single-argument overload only clamps and stores; it never triggers the full
    ''' recalculation.
    ''' </summary>
    Public Sub LimitLiquidLevel(DI As Integer)

        ' Limit liquid level in AllData to vessel height, calculate liquid volume and volume of liquid in AllData
        LimitLiquidLevel(DI, False)

    End Sub

    Public Sub LimitLiquidLevel(DI As Integer, CalculateAndUpdate As Boolean)

        ' Limit liquid level in AllData to vessel height, calculate liquid volume and volume of liquid in AllData

        Dim MaxLiquidLev As Double = MaxLiquidLevel(DI)

        ' Only an overfull level is corrected; a level below the bottom is left unchanged here.
        ' The volume rows are recomputed from the clamped level.
        If LevelOperating(DI) > MaxLiquidLev Then
            AllData(AD.liquidlevel, DI) = MaxLiquidLev
            AllData(AD.operatingvolume, DI) = LiquidVolume(DI)
            AllData(AD.volumeliquid, DI) = VolumeOfLiquid(DI)
            ' The text boxes are refreshed only when the active design is the one being changed.
            If CalculateAndUpdate Then
                ' CalculateAll() is intensive and cannot be performed for every duration step during numerical simulation!
                If DI = DsgnActive Then
                    AppMain.TB020level.Text = DecSepUI(StringFromDouble(AllData(AD.liquidlevel, DI), AD.liquidlevel))
                    AppMain.TB041volume.Text = OperatingVolumeString(DI)
                End If
                CalculateAndLVupdateNoDrawing(DI)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Uses the stored operating volume and writes the resulting level and volumes back to AllData.
    ''' </summary>
    Public Function LiquidLvl(DI As Integer) As Double

        Return LiquidLvl(DI, ConvertDbl(AllData(AD.operatingvolume, DI)), AllowFillingOfTopHeadAD(DI), True)

    End Function

    ''' <summary>
    ''' Converts a liquid volume into a level measured from the vessel bottom. The volume is clamped
    ''' to the vessel first: 0 to full for horizontal vessels, bottom volume to fillable volume for
    ''' the others. Note that here T0 is the straight-side height (vesselheadlength) and T1 is the
    ''' stored diameter.
    ''' </summary>
    Public Function LiquidLvl(DI As Integer, LiqVolume As Double, AllowFillTopHead As Boolean, UpdateAllData As Boolean) As Double

        Dim BottomVolumeAtBottom As Double = BottomVolume(DI)
        Dim T0 As Double = ConvertDbl(AllData(AD.vesselheadlength, DI))
        Dim VesselType As String = AllData(AD.vesselstyle, DI)
        Dim T1 As Double = ConvertDbl(AllData(AD.vesseldiameter, DI))
        Dim RectangularL As Double = ConvertDbl(AllData(AD.vessellength, DI))
        Dim RectangularW As Double = ConvertDbl(AllData(AD.vesselwidth, DI))

        Dim StraightSideVolume As Double
        Dim LiquidLevel As Double

        If VesselType = "Cylindrical - Horizontal" Then
            LiqVolume = Math.Max(0.0, LiqVolume)
            LiqVolume = Math.Min(TotalVolumeHorizontalVessel(DI), LiqVolume)
            LiquidLevel = LiquidLevelHorizontalVessel(DI, LiqVolume)
        ElseIf ThreeLevelVessel(DI) Then
            ' The volume is raised to at least the bottom head volume, so a vertical vessel never
            ' reports a level below the bottom depth.
            LiqVolume = Math.Max(BottomVolumeAtBottom, LiqVolume)
            LiqVolume = Math.Min(TotalVesselVolume(DI, AllowFillTopHead), LiqVolume)
            LiquidLevel = LiquidLevelThreeLevelVessel(DI, LiqVolume, AllowFillTopHead)
        ElseIf VesselType = "Rectangular" Then
            LiqVolume = Math.Max(BottomVolumeAtBottom, LiqVolume)
            LiqVolume = Math.Min(TotalVesselVolume(DI, AllowFillTopHead), LiqVolume)
            ' Above the bottom the rectangle is a prism. Example: bottom depth 0.1, bottom volume
            ' 0.2, V = 3.2 and W*L = 3 give 0.1 + 1.0 = 1.1.
            LiquidLevel = BottomDepth(DI) + (LiqVolume - BottomVolumeAtBottom) / (RectangularW * RectangularL)
        Else
            LiqVolume = Math.Max(BottomVolumeAtBottom, LiqVolume)
            LiqVolume = Math.Min(TotalVesselVolume(DI, AllowFillTopHead), LiqVolume)
            ' Capacity of the cylindrical part; volume beyond the bottom plus this amount lies in
            ' the top head.
            StraightSideVolume = 0.7853981633974483 * T1 ^ 2 * T0
            ' Example: D = 2 and T0 = 3 give a capacity of 9.425. With a bottom volume of 0.5 and
            ' V = 4.5, the else branch below gives bottom depth + 4 / 3.1416 = bottom depth +
            ' 1.273.
            If AllowFillTopHead And LiqVolume > BottomVolumeAtBottom + StraightSideVolume Then
                ' Liquid in TopHead
                Dim LiqVolInTopHead As Double = LiqVolume - BottomVolumeAtBottom - StraightSideVolume
                If UpdateAllData Then AllData(AD.ResLiqVolTopHead, DI) = LiqVolInTopHead
                ' The residual head volume and head level are stored first. When UpdateAllData is
                ' False these rows are not refreshed before LevelOfLiquidInTopHeadAD is called on
                ' the next line.
                If UpdateAllData Then AllData(AD.ResLiqTopHead, DI) = LiquidLevelInTopHead(LiqVolInTopHead, DI)
                LiquidLevel = BottomDepth(DI) + T0 + LevelOfLiquidInTopHeadAD(DI)
            Else
                ' The same formula applies when filling the top head is not allowed, because the
                ' volume was already clamped to the capacity without the head.
                LiquidLevel = BottomDepth(DI) + (LiqVolume - BottomVolumeAtBottom) / (0.7853981633974483 * T1 ^ 2)
            End If
        End If

        ' Write order: level, volume, then liquid volume and gassed level, which are computed
        ' after the first two rows are set.
        If UpdateAllData Then
            AllData(AD.liquidlevel, DI) = LiquidLevel
            AllData(AD.operatingvolume, DI) = LiqVolume
            AllData(AD.volumeliquid, DI) = VolumeOfLiquid(DI)
            AllData(AD.GassedOperatingLevel, DI) = CalcAll.GassedOperatingLevel(DI)
            If DI = DsgnActive Then
                AppMain.TB041volume.Text = OperatingVolumeString(DI)
                AppMain.TB020level.Text = DecSepUI(StringFromDouble(AllData(AD.liquidlevel, DI), AD.liquidlevel))
            End If
        End If

        Return LiquidLevel

    End Function


    ''' <summary>
    ''' Piecewise inverse of the three-level volume stack. The volume is compared with cumulative
    ''' section capacities from the bottom up, and a level is returned for the section that holds
    ''' the surface. Above the upper cylinder the head level comes from LevelOfLiquidInTopHeadAD.
    ''' </summary>
    Public Function LiquidLevelThreeLevelVessel(DI As Integer, LiqVolume As Double, AllowFillTopHead As Boolean) As Double

        ' The local variable shadows the BottomVolume function, so the call is qualified with its
        ' module name.
        Dim BottomVolume As Double = AllDataFunctionCalls.BottomVolume(DI)
        Dim StraightSideVolume1 As Double = StraightSide(2, DI) * VesselT(1, DI) * VesselT(1, DI) * 0.25 * Math.PI
        Dim ConicalVolume As Double = TlvVolumeConicalSection(DI)
        Dim StraightSideVolume2 As Double = StraightSide(0, DI) * VesselT(0, DI) * VesselT(0, DI) * 0.25 * Math.PI
        Dim LiquidLevel As Double
        Dim h As Double

        Select Case LiqVolume
            Case <= BottomVolume
                Return BottomDepth(DI)
            Case <= BottomVolume + StraightSideVolume1
                LiqVolume -= BottomVolume
                h = LiqVolume / (0.7853981633974483 * VesselT(1, DI) * VesselT(1, DI))
                Return BottomDepth(DI) + h
            Case <= BottomVolume + StraightSideVolume1 + ConicalVolume
                ' ConicalSectionLevel receives the full volume and subtracts the bottom and lower
                ' cylinder itself, then returns the height above the start of the frustum.
                Return BottomDepth(DI) + StraightSide(2, DI) + ConicalSectionLevel(DI, LiqVolume)
            Case <= BottomVolume + StraightSideVolume1 + ConicalVolume + StraightSideVolume2
                LiqVolume = LiqVolume - BottomVolume - StraightSideVolume1 - ConicalVolume
                h = LiqVolume / (0.7853981633974483 * VesselT(0, DI) * VesselT(0, DI))
                Return BottomDepth(DI) + StraightSide(2, DI) + StraightSide(1, DI) + h
            Case Else
                If AllowFillTopHead And TopHeadDepth(DI) > 0 Then
                    Return LevelOfLiquidInTopHeadAD(DI) + BottomDepth(DI) + StraightSide(2, DI) + StraightSide(1, DI) + StraightSide(0, DI)
                Else
                    Return BottomDepth(DI) + StraightSide(2, DI) + StraightSide(1, DI) + StraightSide(0, DI)
                End If
        End Select

    End Function

    ''' <summary>
    ''' Finds the liquid height inside the frustum of a three-level vessel by fixed-count iteration.
    ''' The lower diameter is T1 and the diameter grows linearly toward T0 with height. It returns 0
    ''' for no volume or a degenerate section, and the full section height once the frustum is full.
    ''' </summary>
    Public Function ConicalSectionLevel(DI As Integer, LiqVolume As Double) As Double
        ' Calculate liquid level in at conical section of three level vessel

        Const MaxIter As Integer = 5
        Dim T0 As Double = VesselT(0, DI)
        Dim T1 As Double = VesselT(1, DI)
        Dim hct As Double = StraightSide(1, DI)
        ' The search starts at half the section height.
        Dim hc As Double = 0.5 * hct
        Dim PartConeVolume As Double
        Dim BottomVolumeAtBottom As Double = Math.Max(0.0, BottomVolume(DI))
        Dim MinimumBottomVolume As Double = Math.Max(0.0, StraightSide(2, DI) * VesselT(1, DI) * VesselT(1, DI) * 0.25 * Math.PI)
        ' The bottom head and the full lower cylinder are removed, leaving only the volume that
        ' sits inside the frustum.
        LiqVolume = LiqVolume - BottomVolumeAtBottom - MinimumBottomVolume

        ' Obvious cases first:
        If LiqVolume <= 0 Or hct <= 0 Or (T0 <= 0 And T1 <= 0) Then Return 0.0
        If LiqVolume >= VolumeOfPartialCone(T0, T1, hct) Then Return Math.Max(0.0, StraightSide(1, DI))

        ' Iteration to solve for the liquid level
        For i = 1 To MaxIter
            ' The trial frustum runs from diameter T1 at its base to the interpolated diameter at
            ' height hc. Example: T0 = 2, T1 = 1 and hct = 1 at hc = 0.5 use diameters 1 and 1.5,
            ' giving a volume of 0.622.
            PartConeVolume = VolumeOfPartialCone(T1 + (T0 - T1) * (hc / hct), T1, hc)
            ' Square-root correction, run exactly five times with no tolerance test. Example: a
            ' target of 0.5 against 0.622 gives 0.5 * sqrt(0.804) = 0.448.
            hc = hc * (LiqVolume / PartConeVolume) ^ (1 / 2)
        Next

        Return hc

    End Function


    ' ------ Volume and level calculations for dish type heads ------

    Public Function VolumeDishHead(Diameter As Double, Depth As Double) As Double

        ' Calculate volume of a dish head

        ' Case of: error in given depth
        If Depth <= 0 Then Return 0.0

        ' Case of: for a hemispherical head
        If Depth >= Diameter * 0.5 Then
            ' A depth at or beyond the radius is treated as a full hemisphere, so the dish never
            ' exceeds that volume.
            Return 2.0943951023931953 * (Diameter / 2) ^ 3
        End If

        ' Case of: general case
        Dim R0 As Double = Diameter / 2
        Dim a As Double = Depth
        Dim r02a2 As Double = (R0 * R0 + a * a) / (2 * a) / Diameter
        Dim x As Double = a / Diameter

        Return Math.PI * (r02a2 * x ^ 2 - (x ^ 3) / 3) * Diameter ^ 3

    End Function

    ''' <summary>
    ''' Half-ellipsoid volume. At a depth equal to the radius the general formula already equals the
    ''' hemisphere value, so the cap only stops deeper inputs from growing further. Example: D = 2
    ''' and depth 0.5 give 1.047.
    ''' </summary>
    Public Function VolumeEllipticalHead(Diameter As Double, Depth As Double) As Double

        ' Calculate volume of an elliptical head

        ' Case of: error in given depth
        If Depth <= 0 Then Return 0.0

        ' Case of: for a hemispherical head
        If Depth >= Diameter * 0.5 Then
            Return 2.0943951023931953 * (Diameter / 2) ^ 3
        End If

        ' General correlation
        Return 2.0943951023931953 * (Diameter / 2) ^ 2 * Depth

    End Function


    ''' <summary>
    ''' Weighted mean of two parts elliptical to one part dish. Example: D = 2 and depth 0.5 give (2
    ''' * 1.047 + 0.851) / 3 = 0.982.
    ''' </summary>
    Public Function VolumeToriSphericalHead(Diameter As Double, Depth As Double) As Double

        ' Calculate volume of an TORispherical head as an average of a modified dished and elliptical head

        Return ((2 * VolumeEllipticalHead(Diameter, Depth)) + VolumeDishHead(Diameter, Depth)) / 3

    End Function


    ' ------ Volume functions for Top and Bottom volumes ------

    Public Function VolumeBottom(DI As Integer) As Double

        ' Bottom head volume for the bottomdishend style. The reference diameter is chosen as in
        ' BottomDefaultDepth. The depth is first limited by style, and any limited depth is
        ' written back to the bottomdepth row as a side effect.
        If DI < 0 Then DI = DsgnActive

        Dim BottomT As Double = ConvertDbl(AllData(AD.bottomdepth, DI))
        Dim BottomHeadStyle As String = AllData(AD.bottomdishend, DI)

        Dim LiquidLevel As Double = ConvertDbl(AllData(AD.liquidlevel, DI))

        Dim VesselTChk As Double
        Dim VesselTypeChk As String = AllData(AD.vesselstyle, DI)

        ' Three-level vessels sit on the lower section, so VesselT(1) is the diameter the bottom
        ' head meets.
        If ThreeLevelVessel(DI) Then
            VesselTChk = VesselT(1, DI)
        Else
            VesselTChk = VesselT(0, DI)
        End If

        Dim RectangularL As Double = ConvertDbl(AllData(AD.vessellength, DI))
        Dim RectangularW As Double = ConvertDbl(AllData(AD.vesselwidth, DI))

        If VesselTypeChk = "Rectangular" Then VesselTChk = Math.Pow(RectangularL * RectangularW / 0.7853981633974483, 0.5)

        Dim VolumeBottomDish As Double

        ' A zero depth returns 0 even for styles whose volume ignores the depth, such as ASME.
        If BottomT <= 0 Or VesselTChk <= 0 Then Return 0.0

        ' Rounded and filleted bottoms are limited to 0.3 of the smaller rectangle side or of the
        ' diameter. Only "Rounded Corners" and "Corner Fillets" are limited here; "Rounded" and
        ' "Fillets" take the half-size limit in the last branch.
        If BottomHeadStyle = "Rounded Corners" Or BottomHeadStyle = "Corner Fillets" Then
            If VesselTypeChk = "Rectangular" Then
                If BottomT > (0.3 * Math.Min(RectangularL, RectangularW)) Then
                    BottomT = (0.3 * Math.Min(RectangularL, RectangularW))
                    AllData(AD.bottomdepth, DI) = BottomT
                End If
            Else
                If BottomT > (0.3 * VesselTChk) Then
                    BottomT = (0.3 * VesselTChk)
                    AllData(AD.bottomdepth, DI) = BottomT
                End If
            End If
        ElseIf BottomHeadStyle = "Conical" Then
            ' A conical bottom may be as deep as the diameter; every other style is limited to
            ' half the diameter.
            If BottomT > VesselTChk Then
                BottomT = VesselTChk
                AllData(AD.bottomdepth, DI) = BottomT
            End If
        Else
            ' For rectangles the limit is half the larger side, and the depth row is rewritten
            ' even when nothing changed.
            If VesselTypeChk = "Rectangular" Then
                BottomT = Math.Min(BottomT, (0.5 * Math.Max(RectangularW, RectangularL)))
                AllData(AD.bottomdepth, DI) = BottomT
            ElseIf BottomT > (0.5 * VesselTChk) Then
                BottomT = (0.5 * VesselTChk)
                AllData(AD.bottomdepth, DI) = BottomT
            End If
        End If

        Select Case BottomHeadStyle
            Case "Flat"
                VolumeBottomDish = 0.0
            Case "Angled"
                ' Half of a cylinder with the bottom depth as its height, as for a sloped flat
                ' bottom. Example: D = 2 and depth 0.4 give 0.628. The four directional angled
                ' styles below use the same formula.
                VolumeBottomDish = 0.7853981633974483 * VesselTChk ^ 2 * BottomT / 2
            Case "ASME"
                VolumeBottomDish = 0.080999 * VesselTChk ^ 3
            Case "Conical"
                ' A cone with the vessel diameter as its base: D = 2 and depth 0.5 give 0.524.
                VolumeBottomDish = VolumeOfPartialCone(VesselTChk, 0, BottomT)
            Case "Dish"
                VolumeBottomDish = VolumeDishHead(VesselTChk, BottomT)
            Case "Elliptical"
                VolumeBottomDish = VolumeEllipticalHead(VesselTChk, BottomT)
            Case "Torispherical"
                VolumeBottomDish = VolumeToriSphericalHead(VesselTChk, BottomT)
            Case "Hemispherical"
                VolumeBottomDish = 2.0943951023931953 * (VesselTChk / 2) ^ 3
            Case "ASME F&D (6%)"
                VolumeBottomDish = 0.080999 * VesselTChk ^ 3
            Case "ASME F&D (10%)"
                VolumeBottomDish = 0.098966 * VesselTChk ^ 3
            Case "ASME 80:10"
                VolumeBottomDish = 0.109884 * VesselTChk ^ 3
            Case "ASME 80:6"
                VolumeBottomDish = 0.094536 * VesselTChk ^ 3
            Case "DIN 28011"
                VolumeBottomDish = 0.098966 * VesselTChk ^ 3
            Case "DIN 28013"
                VolumeBottomDish = 0.130772 * VesselTChk ^ 3
            Case "2:1 Elliptical"
                VolumeBottomDish = 2.0943951023931953 * (VesselTChk / 2) ^ 2 * (VesselTChk / 4)
            Case "2:1 Elliptical (alternate)"
                VolumeBottomDish = 0.132841 * VesselTChk ^ 3
            Case "1.9:1 Elliptical"
                VolumeBottomDish = 0.140744 * VesselTChk ^ 3
            Case "Rounded Corners", "Rounded"
                Dim Y As Double
                If RectangularVessel(DI) Then
                    ' Rectangular rounded corners: each side is shortened by pi/4 times the depth,
                    ' and the result is multiplied by the depth. Example: 2 x 1.5 with depth 0.2
                    ' gives 1.843 * 1.343 * 0.2 = 0.495.
                    Dim VesselLX As Double = RectangularL - 0.7853981633974483 * BottomT
                    Dim VesselWX As Double = RectangularW - 0.7853981633974483 * BottomT
                    VolumeBottomDish = BottomT * VesselLX * VesselWX
                Else
                    ' Round vessel: R1 is the radius of the flat centre, Y is half of FA, and FPH2
                    ' is a cylinder of radius R1 and height equal to the depth. Example: D = 2 and
                    ' depth 0.2 give R1 = 0.8, Y = 0.174 and FPH2 = 0.402, for a total of 0.576.
                    Dim OO As Double = BottomT
                    Dim R1 As Double = VesselTChk / 2 - OO
                    Dim OOR1 As Double = 19.739208802178716 * OO * OO * R1
                    Dim FA As Double = (0.5 + 0.20264236728467555 * OO / R1) * OOR1
                    Y = 0.5 * FA
                    Dim FPH2 As Double = Math.PI * R1 * R1 * BottomT
                    VolumeBottomDish = Y + FPH2
                End If
            Case "Corner Fillets", "Fillets"
                Dim Y As Double
                If RectangularVessel(DI) Then
                    ' Rectangular fillets shorten each side by the full depth. Example: 2 x 1.5
                    ' with depth 0.2 gives 1.8 * 1.3 * 0.2 = 0.468.
                    Dim VesselLX As Double = RectangularL - BottomT
                    Dim VesselWX As Double = RectangularW - BottomT
                    VolumeBottomDish = BottomT * VesselLX * VesselWX
                Else
                    Dim OO As Double = BottomT
                    ' A frustum between the vessel radius and a radius reduced by the depth, with
                    ' height equal to the depth. Example: D = 2 and depth 0.2 give (pi/3) * 0.2 *
                    ' (1 + 0.8 + 0.64) = 0.511.
                    Dim R1 As Double = VesselTChk / 2
                    Dim I1 As Double = R1 - OO
                    Y = (Math.PI / 3) * OO * (R1 * R1 + R1 * I1 + I1 * I1)
                    VolumeBottomDish = Y
                End If
            Case "Angled Left to Right"
                VolumeBottomDish = 0.7853981633974483 * VesselTChk ^ 2 * BottomT / 2
            Case "Angled Right to Left"
                VolumeBottomDish = 0.7853981633974483 * VesselTChk ^ 2 * BottomT / 2
            Case "Angled Back to Front"
                VolumeBottomDish = 0.7853981633974483 * VesselTChk ^ 2 * BottomT / 2
            Case "Angled Front to Back"
                VolumeBottomDish = 0.7853981633974483 * VesselTChk ^ 2 * BottomT / 2
            Case "Half Cylinder"
                ' A half cylinder of radius equal to the depth, lying along the longer rectangle
                ' side. Example: depth 0.5 and longer side 2 give 0.785.
                VolumeBottomDish = Math.PI / 2 * BottomT * BottomT * Math.Max(RectangularL, RectangularW)
            Case Else
                VolumeBottomDish = 0.0
        End Select

        ' Negative results, for example from a fillet deeper than the radius, are reported as 0.
        Return Math.Max(0, VolumeBottomDish)

    End Function

    ''' <summary>
    ''' Top head volume for the topdishend style. The reference is the stored diameter, or the
    ''' equivalent round diameter for rectangles, and the depth is limited and written back to
    ''' topheaddepth. It offers fewer styles than VolumeBottom; anything unlisted gives 0.
    ''' </summary>
    Public Function VolumeTop(DI As Integer) As Double

        If DI < 0 Then DI = DsgnActive

        Dim TopT As Double = ConvertDbl(AllData(AD.topheaddepth, DI))
        Dim TopHeadStyle As String = AllData(AD.topdishend, DI)

        Dim LiquidLevel As Double = ConvertDbl(AllData(AD.liquidlevel, DI))

        Dim VesselTComp As Double
        Dim VesselTypeChk As String = AllData(AD.vesselstyle, DI)

        VesselTComp = ConvertDbl(AllData(AD.vesseldiameter, DI))

        Dim RectangularL As Double = ConvertDbl(AllData(AD.vessellength, DI))
        Dim RectangularW As Double = ConvertDbl(AllData(AD.vesselwidth, DI))

        Dim VolumeTopDish As Double

        ' The zero-depth exit comes before any limiting, so ASME and the other fixed-coefficient
        ' styles also report 0 when the depth is 0.
        If TopT <= 0 Then Return 0.0

        ' Unlike the bottom, a rectangular top is limited by half the equivalent diameter rather
        ' than by its sides.
        If VesselTypeChk = "Rectangular" Then VesselTComp = Math.Pow(RectangularL * RectangularW / 0.7853981633974483, 0.5)

        If TopHeadStyle = "Conical" Then
            If TopT > VesselTComp Then
                TopT = VesselTComp
                AllData(AD.topheaddepth, DI) = TopT
            End If
        Else
            If TopT > (VesselTComp * 0.5) Then
                TopT = (VesselTComp * 0.5)
                AllData(AD.topheaddepth, DI) = TopT
            End If
        End If

        Select Case TopHeadStyle
            Case "Flat", "None (Open)"
                VolumeTopDish = 0.0
            Case "Angled"
                VolumeTopDish = 0.7853981633974483 * VesselTComp ^ 2 * TopT / 2
            Case "ASME"
                VolumeTopDish = 0.080999 * VesselTComp ^ 3
            Case "Conical"
                VolumeTopDish = VolumeOfPartialCone(VesselTComp, 0, TopT)
            Case "Dish"
                VolumeTopDish = VolumeDishHead(VesselTComp, TopT)
            Case "Elliptical"
                VolumeTopDish = VolumeEllipticalHead(VesselTComp, TopT)
            Case "Torispherical"
                VolumeTopDish = VolumeToriSphericalHead(VesselTComp, TopT)
            Case "Hemispherical"
                VolumeTopDish = 2.0943951023931953 * (VesselTComp / 2) ^ 3
            Case "ASME F&D (6%)"
                VolumeTopDish = 0.080999 * VesselTComp ^ 3
            Case "ASME F&D (10%)"
                VolumeTopDish = 0.098966 * VesselTComp ^ 3
            Case "ASME 80:10"
                VolumeTopDish = 0.109884 * VesselTComp ^ 3
            Case "ASME 80:6"
                VolumeTopDish = 0.094536 * VesselTComp ^ 3
            Case "DIN 28011"
                VolumeTopDish = 0.098966 * VesselTComp ^ 3
            Case "DIN 28013"
                VolumeTopDish = 0.130772 * VesselTComp ^ 3
            Case "2:1 Elliptical"
                VolumeTopDish = 2.0943951023931953 * (VesselTComp / 2) ^ 2 * (VesselTComp / 4)
            Case "2:1 Elliptical (alternate)"
                VolumeTopDish = 0.132841 * VesselTComp ^ 3
            Case "1.9:1 Elliptical"
                VolumeTopDish = 0.140744 * VesselTComp ^ 3
            Case "Angled Left to Right"
                VolumeTopDish = 0.7853981633974483 * VesselTComp ^ 2 * TopT / 2
            Case "Angled Right to Left"
                VolumeTopDish = 0.7853981633974483 * VesselTComp ^ 2 * TopT / 2
            Case "Angled Back to Front"
                VolumeTopDish = 0.7853981633974483 * VesselTComp ^ 2 * TopT / 2
            Case "Angled Front to Back"
                VolumeTopDish = 0.7853981633974483 * VesselTComp ^ 2 * TopT / 2
            Case Else
                VolumeTopDish = 0.0
        End Select

        Return Math.Max(0, VolumeTopDish)

    End Function


    ''' <summary>
    ''' Solids are subtracted only when SolidSuspension holds; otherwise the full operating volume
    ''' counts as liquid.
    ''' </summary>
    Public Function VolumeOfLiquid(DI As Integer) As Double

        If SolidSuspension(DI) Then
            Return VolumeOperating(DI) - SolidVolume(DI)
        Else
            Return VolumeOperating(DI)
        End If

    End Function

    ''' <summary>
    ''' For non-metric units the cubic-metre value is multiplied by the factor that gives the gallon
    ''' figure shown in the non-metric labels.
    ''' </summary>
    Public Function VolumeOfLiquidTekst(DI As Integer) As String

        If MetricUnits Then
            Return PFN(VolumeOfLiquid(DI))
        Else
            Return PFN(VolumeOfLiquid(DI) * 264.1720524)
        End If

    End Function


    ''' <summary>
    ''' Liquid volume in a hemispherical end of a horizontal vessel filled to height h. It takes
    ''' half of a spherical cap of height h on a sphere of radius D/2, and returns the whole
    ''' hemisphere from h = D upward.
    ''' </summary>
    Public Function VolumeOfPartiallyFilledHorizontalSphericalHead(Diameter As Double, h As Double) As Double

        ' Define radius 
        Dim r As Double = Diameter / 2

        If (h <= 0) Then ' case of: vessel empty
            Return 0.0
        ElseIf (h >= Diameter) Then ' case of: vessel is totally filled -> volume = hemisphere
            Return Math.PI * r * r * r * 2 / 3
        ElseIf (h = r) Then ' case of: vessel is filled to half -> volume = half of the head
            Return Math.PI * r * r * r / 3
        End If

        ' Example: r = 1 and h = 0.5 give pi * 0.25 * 2.5 / 6 = 0.327; at h = r this expression
        ' gives pi/3, the same as the explicit half-full case above.
        Return Math.PI * h * h * (3 * r - h) / 3 / 2

    End Function

    ''' <summary>
    ''' Divides the partial volume by the full hemisphere, giving a value from 0 to 1 that other
    ''' routines use to scale head volumes of any style. Example: r = 1 and h = 0.5 give 0.327 /
    ''' 2.094 = 0.156.
    ''' </summary>
    Public Function FillFractionOfPartiallyFilledHorizontalSphericalHead(Diameter As Double, h As Double) As Double

        Dim PartSphereVol As Double = VolumeOfPartiallyFilledHorizontalSphericalHead(Diameter, h)
        Dim r As Double = Diameter / 2

        Return PartSphereVol / (Math.PI * r * r * r * 2 / 3)

    End Function

    ''' <summary>
    ''' After a top-head change, only the top head fields of the active design are refreshed here;
    ''' other designs get the full UpdateOperatingVolumeAndLevel pass instead.
    ''' </summary>
    Public Sub UpdateHeadVolume(DI As Integer)

        If DI <> DsgnActive Then
            UpdateOperatingVolumeAndLevel(DI)
            Exit Sub
        End If

        Dim varFloat As Double

        ' A blank combo box text leaves the stored style untouched.
        If AppMain.CB002headstyle.Text.Trim <> "" Then AllData(AD.topdishend, DsgnActive) = AppMain.CB002headstyle.Text

        varFloat = TopDefaultDepth(DI)
        If Not (AppMain.TopHeadDepthUserEditable(AllData(AD.topdishend, DsgnActive))) Then
            AllData(AD.topheaddepth, DsgnActive) = varFloat
            AppMain.TB014topheaddepth.Text = DecSepUI(StringFromDouble(varFloat, AD.topheaddepth))
            ObjectDisable(AppMain.TB014topheaddepth, False, False)
        Else
            ObjectEnable(AppMain.TB014topheaddepth, False, False)
        End If

        ' Flat and open tops are forced to zero depth after the default step. The test reads
        ' SelectedItem, while the style copied above came from Text.
        If AppMain.CB002headstyle.SelectedItem = "Flat" Or AppMain.CB002headstyle.SelectedItem = "None (Open)" Then
            AllData(AD.topheaddepth, DsgnActive) = 0
            AppMain.TB014topheaddepth.Text = DecSepUI(StringFromDouble(0.0, AD.topheaddepth))
        End If

        ' VolumeTop may limit the depth and write it back, so the volume is taken after all depth
        ' changes.
        varFloat = VolumeTop(DI)
        AllData(AD.headvolume, DsgnActive) = varFloat
        AppMain.LB029headvolume2.Text = DecSepUI(StringFromDouble(varFloat, AD.headvolume))

        BottomTopHeadDepthEnabling()

    End Sub

    ''' <summary>
    ''' Uses the combo box selections rather than AllData, so it reflects what the form currently
    ''' shows.
    ''' </summary>
    Public Sub BottomTopHeadDepthEnabling()

        ' Enable or disable the bottom and top head depth depending on the head style

        If AppMain.TopHeadDepthUserEditable(AppMain.CB002headstyle.SelectedItem()) Then
            ObjectEnable(AppMain.TB014topheaddepth, False, False)
        Else
            ObjectDisable(AppMain.TB014topheaddepth, False, False)
        End If

        If AppMain.BottomHeadDepthUserEditable(AppMain.CB001bottomstyle.SelectedItem()) Then
            ObjectEnable(AppMain.TB013bottomdepth, False, False)
        Else
            ObjectDisable(AppMain.TB013bottomdepth, False, False)
        End If

    End Sub

    ''' <summary>
    ''' Resets the head styles and default sizes after the active design's vessel style changes,
    ''' then recalculates volumes and relabels the head fields. A horizontal vessel calls them left
    ''' and right heads; the others call them bottom and top.
    ''' </summary>
    Public Sub UpdateAfterVesselStyleChange()

        ' Make sure bottom and top head style are reset (if not rectangular vessel)
        If VesselStyleAD(DsgnActive) <> "Rectangular" Then
            FillBottomHeadLists(True)
            ' Horizontal vessels cannot keep an angled bottom or an open top, so both heads switch
            ' to Elliptical, in the combo boxes and in AllData.
            If HorizontalVessel(DsgnActive) And (BottomStyle(DsgnActive).ToUpper.Contains("ANGLE") Or TopHeadStyle(DsgnActive).ToUpper.Contains("OPEN")) Then
                AppMain.CB001bottomstyle.SelectedItem = "Elliptical"
                AllData(AD.bottomdishend, DsgnActive) = "Elliptical"
                AppMain.CB002headstyle.SelectedItem = "Elliptical"
                AllData(AD.topdishend, DsgnActive) = "Elliptical"
            End If
            ' If three level TLV (not T-TLV), make sure sizes are correctly copied 
            If ThreeLevelVessel(DsgnActive) AndAlso (StraightSide(1, DsgnActive) <= 0 And StraightSide(2, DsgnActive) <= 0 And VesselT(1, DsgnActive) <= 0) Then
                ' Only when all three-level sizes are still zero: each added straight section gets
                ' half the main straight side, and the lower diameter is 0.8 times the upper.
                AllData(AD.lowerstraightside, DsgnActive) = 0.5 * StraightSide(0, DsgnActive)
                AllData(AD.upperstraightside, DsgnActive) = 0.5 * StraightSide(0, DsgnActive)
                AllData(AD.vesselD2, DsgnActive) = 0.8 * VesselT(0, DsgnActive)
            End If
            ' If conical vessel, lower vessel size is the same as the upper vessel size 
            If ConicalVessel(DsgnActive) AndAlso StraightSide(1, DsgnActive) <= 0 Then AllData(AD.lowerstraightside, DsgnActive) = ConvertDbl(AllData(AD.vesselheadlength, DsgnActive))
            ' The diameter box shows metres, or inches after dividing by 0.0254.
            If MetricUnits Then
                AppMain.TB011vesseldiameter.Text = DecSepUI(PFN(ConvertDbl(AllData(AD.vesseldiameter, DsgnActive))))
            Else
                AppMain.TB011vesseldiameter.Text = DecSepUI(PFN(ConvertDbl(AllData(AD.vesseldiameter, DsgnActive)) / 0.0254))
            End If
        Else
            ' Rectangular vessel: 
            FillBottomHeadLists(False)
            ' Rectangular vessels get flat heads and a zero top depth and top volume, stored as
            ' the text "0.0".
            AppMain.CB001bottomstyle.SelectedItem = "Flat"
            AllData(AD.bottomdishend, DsgnActive) = "Flat"
            AppMain.CB002headstyle.SelectedItem = "Flat"
            AllData(AD.topdishend, DsgnActive) = "Flat"
            AllData(AD.topdishend, DsgnActive) = "Flat"
            AllData(AD.topheaddepth, DsgnActive) = "0.0"
            AllData(AD.headvolume, DsgnActive) = "0.0"
            AppMain.TB014topheaddepth.Text = "0.0"
            AppMain.LB029headvolume2.Text = "0.0"
            ' A missing width copies the diameter and a missing length copies the width, so a
            ' cylinder turned into a rectangle starts as a square of the same size.
            If ConvertDbl(AllData(AD.vesselwidth, DsgnActive)) = 0 Then AllData(AD.vesselwidth, DsgnActive) = AllData(AD.vesseldiameter, DsgnActive)
            If ConvertDbl(AllData(AD.vessellength, DsgnActive)) = 0 Then AllData(AD.vessellength, DsgnActive) = AllData(AD.vesselwidth, DsgnActive)
            If MetricUnits Then
                AppMain.TB012vesselwidth.Text = DecSepUI(PFN(ConvertDbl(AllData(AD.vesselwidth, DsgnActive))))
                ' For rectangles the diameter text box shows the length.
                AppMain.TB011vesseldiameter.Text = DecSepUI(PFN(ConvertDbl(AllData(AD.vessellength, DsgnActive))))
            Else
                AppMain.TB012vesselwidth.Text = DecSepUI(PFN(ConvertDbl(AllData(AD.vesselwidth, DsgnActive)) / 0.0254))
                AppMain.TB011vesseldiameter.Text = DecSepUI(PFN(ConvertDbl(AllData(AD.vessellength, DsgnActive)) / 0.0254))
            End If
        End If

        'Vessel volume has changed: update volumes and levels
        UpdateOperatingVolumeAndLevel(DsgnActive)
        ' Volumes are recalculated before visibility and enabling are refreshed, so the form shows
        ' values for the new style.
        VisibilityVesselForm(DsgnActive)
        BottomTopHeadDepthEnabling()

        If MetricUnits Then
            If AllData(AD.vesselstyle, DsgnActive) = "Cylindrical - Horizontal" Then
                AppMain.Label18BottomStyle.Text = "Left Head Style"
                AppMain.Label22topHeadStyle.Text = "Right Head Style"
                AppMain.LB024bottomdepth.Text = "Left Head Depth (m)"
                AppMain.LB025bottomvolume1.Text = "Left Head Volume (m³)"
                AppMain.LB027topheaddepth.Text = "Right Head Depth (m)"
                AppMain.LB028headvolume1.Text = "Right Head Volume (m³)"
            Else
                AppMain.Label18BottomStyle.Text = "Bottom Style"
                AppMain.Label22topHeadStyle.Text = "Top Head Style"
                AppMain.LB024bottomdepth.Text = "Bottom Depth (m)"
                AppMain.LB025bottomvolume1.Text = "Bottom Volume (m³)"
                AppMain.LB027topheaddepth.Text = "Top Head Depth (m)"
                AppMain.LB028headvolume1.Text = "Top Head Volume (m³)"
            End If
        Else
            If AllData(AD.vesselstyle, DsgnActive) = "Cylindrical - Horizontal" Then
                AppMain.Label18BottomStyle.Text = "Left Head Style"
                AppMain.Label22topHeadStyle.Text = "Right Head Style"
                AppMain.LB024bottomdepth.Text = "Left Head Depth (inch)"
                AppMain.LB025bottomvolume1.Text = "Left Head Volume (Gal)"
                AppMain.LB027topheaddepth.Text = "Right Head Depth (inch)"
                AppMain.LB028headvolume1.Text = "Right Head Volume (Gal)"
            Else
                AppMain.Label18BottomStyle.Text = "Bottom Style"
                AppMain.Label22topHeadStyle.Text = "Top Head Style"
                AppMain.LB024bottomdepth.Text = "Bottom Depth (inch)"
                AppMain.LB025bottomvolume1.Text = "Bottom Volume (Gal)"
                AppMain.LB027topheaddepth.Text = "Top Head Depth (inch)"
                AppMain.LB028headvolume1.Text = "Top Head Volume (Gal)"
            End If
        End If

    End Sub

    ''' <summary>
    ''' After a bottom-style change, the level is held and the operating volume follows it. Other
    ''' designs get the full UpdateOperatingVolumeAndLevel pass instead.
    ''' </summary>
    Public Sub UpdateBottomVolume(DI As Integer)

        If DI <> DsgnActive Then
            UpdateOperatingVolumeAndLevel(DI)
            Exit Sub
        End If

        ' Calculate bottom volume
        Dim varFloat As Double

        ' A blank combo box text leaves the stored style untouched.
        If AppMain.CB001bottomstyle.Text.Trim <> "" Then AllData(AD.bottomdishend, DsgnActive) = AppMain.CB001bottomstyle.Text

        varFloat = BottomDefaultDepth(DI)
        If Not (AppMain.BottomHeadDepthUserEditable(AllData(AD.bottomdishend, DsgnActive))) Then
            AllData(AD.bottomdepth, DsgnActive) = varFloat
            AppMain.TB013bottomdepth.Text = DecSepUI(StringFromDouble(varFloat, AD.bottomdepth))
            ObjectDisable(AppMain.TB013bottomdepth, False, False)
        Else
            ObjectEnable(AppMain.TB013bottomdepth, False, False)
        End If

        varFloat = VolumeBottom(DI)
        AllData(AD.bottomvolume, DsgnActive) = varFloat
        AppMain.LB026bottomvolume2.Text = DecSepUI(StringFromDouble(varFloat, AD.bottomvolume))

        ' LiquidVolume also writes the clamped level back, because its single-argument overload
        ' updates AllData.
        varFloat = LiquidVolume(DI)
        AllData(AD.operatingvolume, DsgnActive) = varFloat
        AppMain.TB041volume.Text = OperatingVolumeString(DsgnActive)

        ' Update total volume
        DisplayTotalVolume()

        BottomTopHeadDepthEnabling()

    End Sub

    ''' <summary>
    ''' Liquid volume from the stored level without clamping it or writing anything back, and with
    ''' no top-head part. The bottom head is computed from its own style table with the stored depth
    ''' as is.
    ''' </summary>
    Public Function LiquidVolumeOLD(DI As Integer) As Double

        ' Calculate liquid holdup in vessel given DI

        If DI < 0 Then DI = DsgnActive

        Dim T0 As Double = ConvertDbl(AllData(AD.bottomdepth, DI))
        Dim BottomHeadStyle As String = AllData(AD.bottomdishend, DI)
        Dim LiqLevel As Double = ConvertDbl(AllData(AD.liquidlevel, DI))
        Dim VesselHeadL As Double = ConvertDbl(AllData(AD.vesselheadlength, DI))

        Dim VT As Double
        Dim VesselType As String = AllData(AD.vesselstyle, DI)

        If ThreeLevelVessel(DI) Then
            VT = VesselT(1, DI)
        Else
            VT = VesselT(0, DI)
        End If

        Dim RectangularL As Double = ConvertDbl(AllData(AD.vessellength, DI))
        Dim RectangularW As Double = ConvertDbl(AllData(AD.vesselwidth, DI))

        Dim VolumeBottomDish As Double
        Dim StraightSideVolume As Double

        ' Horizontal vessels use the same routine as LiquidVolume.
        If VesselType = "Cylindrical - Horizontal" Then
            Return LiquidVolumeHorizontalVessel(DI)
        Else
            If VesselType = "Rectangular" Then VT = Math.Pow(RectangularL * RectangularW / 0.7853981633974483, 0.5)
            Select Case BottomHeadStyle
                Case "Flat"
                    VolumeBottomDish = 0.0
                Case "Angled"
                    VolumeBottomDish = 0.7853981633974483 * VT ^ 2 * T0 / 2
                Case "ASME"
                    VolumeBottomDish = 0.080999 * VT ^ 3
                Case "Conical"
                    VolumeBottomDish = VolumeOfPartialCone(VT, 0, T0)
                Case "Dish"
                    Dim r As Double = VT / 2
                    Dim H As Double = T0
                    Dim a As Double = (r * r + H * H) / (2 * H) / VT
                    Dim temp As Double = T0 / VT
                    VolumeBottomDish = Math.PI * (a * temp ^ 2 - temp ^ 3 / 3) * VT ^ 3
                Case "Elliptical"
                    VolumeBottomDish = 2.0943951023931953 * (VT / 2) ^ 2 * T0
                Case "Hemispherical"
                    VolumeBottomDish = 2.0943951023931953 * (VT / 2) ^ 3
                Case "ASME F&D (6%)"
                    VolumeBottomDish = 0.080999 * VT ^ 3
                Case "ASME F&D (10%)"
                    VolumeBottomDish = 0.098966 * VT ^ 3
                Case "ASME 80:10"
                    VolumeBottomDish = 0.109884 * VT ^ 3
                Case "ASME 80:6"
                    VolumeBottomDish = 0.094536 * VT ^ 3
                Case "DIN 28011"
                    VolumeBottomDish = 0.098966 * VT ^ 3
                Case "DIN 28013"
                    VolumeBottomDish = 0.130772 * VT ^ 3
                Case "2:1 Elliptical"
                    VolumeBottomDish = 2.0943951023931953 * (VT / 2) ^ 2 * (VT / 4)
                Case "2:1 Elliptical (alternate)"
                    VolumeBottomDish = 0.132841 * VT ^ 3
                Case "1.9:1 Elliptical"
                    VolumeBottomDish = 0.140744 * VT ^ 3
                Case "Angled Left to Right"
                    VolumeBottomDish = 0.7853981633974483 * VT ^ 2 * T0 / 2
                Case "Angled Right to Left"
                    VolumeBottomDish = 0.7853981633974483 * VT ^ 2 * T0 / 2
                Case "Angled Back to Front"
                    VolumeBottomDish = 0.7853981633974483 * VT ^ 2 * T0 / 2
                Case "Angled Front to Back"
                    VolumeBottomDish = 0.7853981633974483 * VT ^ 2 * T0 / 2
                Case Else
                    VolumeBottomDish = 0.0
            End Select

            ' For three-level vessels any level above the frustum counts as upper cylinder, with
            ' no upper limit.
            If ThreeLevelVessel(DI) Then

                Select Case LiqLevel
                    Case <= StraightSide(2, DI) + T0
                        StraightSideVolume = 0.7853981633974483 * VesselT(1, DI) ^ 2 * (LiqLevel - T0)
                    Case <= StraightSide(2, DI) + StraightSide(1, DI) + T0
                        Dim Th0 As Double = (LiqLevel - T0) - StraightSide(2, DI)
                        Dim Th1 As Double = VesselBeamAtHeight(LiqLevel, DI)
                        StraightSideVolume = 0.7853981633974483 * VesselT(1, DI) ^ 2 * StraightSide(2, DI)
                        StraightSideVolume += VolumeOfPartialCone(Th1, VesselT(1, DI), Th0)
                    Case Else
                        Dim h0 As Double = LiqLevel - T0 - StraightSide(2, DI) - StraightSide(1, DI)
                        StraightSideVolume = 0.7853981633974483 * (VesselT(1, DI) ^ 2) * StraightSide(2, DI)
                        StraightSideVolume += VolumeOfPartialCone(VesselT(0, DI), VesselT(1, DI), StraightSide(1, DI))
                        StraightSideVolume += h0 * VesselT(0, DI) * VesselT(0, DI) * 0.25 * Math.PI
                End Select
            Else
                ' A level below the bottom depth gives a negative value here, which the return
                ' line turns into 0.
                StraightSideVolume = 0.7853981633974483 * VT ^ 2 * (LiqLevel - T0)
            End If
            Return Math.Max(0.0, StraightSideVolume) + Math.Max(0.0, VolumeBottomDish)
        End If
    End Function

    ''' <summary>
    ''' Level of a settled solids bed, given as a volume counted from the vessel bottom. Above the
    ''' bottom head it reuses the full volume-to-level machinery on a copy of the design in AllData
    ''' column 2, which is overwritten; inside the bottom head it uses power-law estimates.
    ''' </summary>
    Public Function SettledBedLevel(SolidsBedVolume As Double, DI As Integer) As Double

        ' Calculate settled bed level from settled bed volume  (AS A TOTAL VOLUME FROM BOTTOM OF VESSEL!)

        Dim BottomHeadStyle As String = AllData(AD.bottomdishend, DI)
        Dim BottomVolumeAtBottom As Double = BottomVolume(DI)
        Dim BottomLevel As Double = BottomDepth(DI)

        ' No bed volume, or no solids at all, returns 0; a bed at least as large as the operating
        ' volume returns the operating level.
        If SolidsBedVolume <= 0 Or Not SolidSuspension(DI) Or SolidVolume(DI) <= 0 Then Return 0.0
        If SolidsBedVolume >= VolumeOperating(DI) Then Return LevelOperating(DI)
        If HorizontalVessel(DI) Then

            ' The design is copied to column 2, and the bed volume is written as both
            ' operating-volume inputs with the level input cleared. The horizontal level itself
            ' then comes from the geometry rows of column 2.
            DesignListManagement.AllDataCopyDesign(DI, 2)
            AllData(AD.operatingvolume, 2) = SolidsBedVolume
            AllData(AD.oprlevel, 2) = ""
            AllData(AD.operatingvolume2, 2) = SolidsBedVolume
            AllData(AD.HeadFillWhenSolidsSettle, 2) = False
            AllData(AD.SettledBedToRisingLevel, 2) = False
            Return LiquidLevelHorizontalVessel(2, SolidsBedVolume)
        End If

        ' A bed exactly filling the bottom head, within 1e-9, returns the bottom depth directly,
        ' avoiding both paths below.
        If Math.Abs(SolidsBedVolume - BottomVolumeAtBottom) < 0.000000001 Then Return BottomLevel

        If SolidsBedVolume > BottomVolumeAtBottom Then
            ' Setting operatingvolume2 and clearing oprlevel makes
            ' UpdateOperatingVolumeAndLevel(2) take its volume-first branch, so column 2 ends up
            ' with the bed volume as its operating volume.
            DesignListManagement.AllDataCopyDesign(DI, 2)
            AllData(AD.operatingvolume, 2) = SolidsBedVolume
            AllData(AD.oprlevel, 2) = ""
            AllData(AD.operatingvolume2, 2) = SolidsBedVolume
            AllData(AD.HeadFillWhenSolidsSettle, 2) = False
            AllData(AD.SettledBedToRisingLevel, 2) = False
            ' The full pass runs first so that the head volumes and depths of column 2 are settled
            ' before LiquidLvl reads them.
            UpdateOperatingVolumeAndLevel(2)
            Return LiquidLvl(2)
        End If

        ' Inside the bottom, the level grows with the square root of the volume fraction for
        ' angled and unlisted styles, and with the cube root for conical ones. Example: bottom
        ' depth 0.4, bottom volume 0.2 and bed 0.05 give 0.2 by square root and 0.252 by cube
        ' root.
        If BottomHeadStyle.Contains("Angled") Then
            Return BottomLevel * (SolidsBedVolume / BottomVolumeAtBottom) ^ 0.5
        ElseIf BottomHeadStyle.Contains("Conical") Then
            Return BottomLevel * (SolidsBedVolume / BottomVolumeAtBottom) ^ 0.333
        End If

        Return BottomLevel * (SolidsBedVolume / BottomVolumeAtBottom) ^ 0.5

    End Function


    ''' <summary>
    ''' Level inside the top head for a volume held in it. It scales the head depth by the cube root
    ''' of the fill fraction for conical heads and the square root otherwise, and clamps to 0 and
    ''' the full depth. Example: depth 0.5 and half the head volume give 0.354 for a non-conical
    ''' head.
    ''' </summary>
    Public Function LiquidLevelInTopHead(LiqVolInTopHead As Double, DI As Integer) As Double

        Dim MaxLiquidVol As Double = TopHeadVolume(DI)
        Dim MaxLiquidLev As Double = TopHeadDepth(DI)

        If LiqVolInTopHead <= 0 Then Return 0.0
        If LiqVolInTopHead >= MaxLiquidVol Then Return MaxLiquidLev
        If TopHeadStyle(DI).Contains("Conical") Then
            Return MaxLiquidLev * (LiqVolInTopHead / MaxLiquidVol) ^ 0.333
        End If
        Return MaxLiquidLev * (LiqVolInTopHead / MaxLiquidVol) ^ 0.5

    End Function


    ''' <summary>
    ''' Volume held in the top head up to a level inside it, using cubic scaling for conical heads
    ''' and quadratic scaling otherwise, clamped to 0 and the full head. Example: depth 0.5, head
    ''' volume 1.0 and level 0.25 give 0.25, or 0.125 for a conical head.
    ''' </summary>
    Public Function LiquidVolumeInTopHead(LiqLevelInTopHead As Double, DI As Integer) As Double

        Dim MaxLiquidVol As Double = TopHeadVolume(DI)
        Dim MaxLiquidLev As Double = TopHeadDepth(DI)

        If LiqLevelInTopHead <= 0 Then Return 0.0
        If LiqLevelInTopHead >= MaxLiquidLev Then Return MaxLiquidVol
        If TopHeadStyle(DI).Contains("Conical") Then
            Return MaxLiquidVol * (LiqLevelInTopHead / MaxLiquidLev) ^ 3
        End If
        Return MaxLiquidVol * (LiqLevelInTopHead / MaxLiquidLev) ^ 2

    End Function


    ''' <summary>
    ''' Follows LiquidLvl, including its clamping, but for a gassed volume and without writing
    ''' anything to AllData. Here T0 is the bottom depth and BH is the straight-side height.
    ''' </summary>
    Public Function GassedLiquidLvlFromGassedVolume(DI As Integer, GassedVolume As Double, AllowFillTopHead As Boolean) As Double

        Dim T0 As Double = ConvertDbl(AllData(AD.bottomdepth, DI))
        Dim BottomVolumeAtBottom As Double = BottomVolume(DI)
        Dim BH As Double = ConvertDbl(AllData(AD.vesselheadlength, DI))
        Dim VesselType As String = AllData(AD.vesselstyle, DI)
        Dim T1 As Double = ConvertDbl(AllData(AD.vesseldiameter, DI))
        Dim RectangularW As Double = ConvertDbl(AllData(AD.vesselwidth, DI))
        Dim RectangularL As Double = ConvertDbl(AllData(AD.vessellength, DI))

        Dim LiquidLevel As Double
        Dim StraightSideVolume As Double

        If VesselType = "Cylindrical - Horizontal" Then
            GassedVolume = Math.Max(0, GassedVolume)
            GassedVolume = Math.Min(TotalVolumeHorizontalVessel(DI), GassedVolume)
            LiquidLevel = LiquidLevelHorizontalVessel(DI, GassedVolume)
        ElseIf ThreeLevelVessel(DI) Then
            GassedVolume = Math.Max(BottomVolumeAtBottom, GassedVolume)
            GassedVolume = Math.Min(TotalVesselVolume(DI, AllowFillTopHead), GassedVolume)
            LiquidLevel = GassedLiquidGassedLvlThreeLevelVessel(DI, GassedVolume, AllowFillTopHead)
        ElseIf VesselType = "Rectangular" Then
            GassedVolume = Math.Max(BottomVolumeAtBottom, GassedVolume)
            GassedVolume = Math.Min(TotalVesselVolume(DI, AllowFillTopHead), GassedVolume)
            LiquidLevel = T0 + (GassedVolume - BottomVolumeAtBottom) / (RectangularW * RectangularL)
        Else
            GassedVolume = Math.Max(BottomVolumeAtBottom, GassedVolume)
            GassedVolume = Math.Min(TotalVesselVolume(DI, AllowFillTopHead), GassedVolume)
            StraightSideVolume = 0.7853981633974483 * T1 ^ 2 * BH
            ' When the gassed volume reaches the top head, the part above the straight side is
            ' taken from LevelOfLiquidInTopHeadAD rather than from GassedVolume.
            If AllowFillTopHead And GassedVolume > BottomVolumeAtBottom + StraightSideVolume Then
                LiquidLevel = T0 + BH + LevelOfLiquidInTopHeadAD(DI)
            Else
                LiquidLevel = T0 + (GassedVolume - BottomVolumeAtBottom) / (0.7853981633974483 * T1 ^ 2)
            End If
        End If

        Return LiquidLevel

    End Function

    ''' <summary>
    ''' Same section stack as LiquidLevelThreeLevelVessel. The one difference is that the upper
    ''' cylinder uses a strict bound, so a volume exactly filling it goes to the top-head branch and
    ''' its level.
    ''' </summary>
    Public Function GassedLiquidGassedLvlThreeLevelVessel(DI As Integer, GassedVolume As Double, AllowFillTopHead As Boolean) As Double

        Dim BottomVolume As Double = AllDataFunctionCalls.BottomVolume(DI)
        Dim StraightSideVolume1 As Double = StraightSide(2, DI) * VesselT(1, DI) * VesselT(1, DI) * 0.25 * Math.PI
        Dim ConicalVolume As Double = TlvVolumeConicalSection(DI)
        Dim StraightSideVolume2 As Double = StraightSide(0, DI) * VesselT(0, DI) * VesselT(0, DI) * 0.25 * Math.PI
        Dim LiquidLevel As Double
        Dim h As Double

        Select Case GassedVolume
            Case <= BottomVolume
                Return BottomDepth(DI)
            Case <= BottomVolume + StraightSideVolume1
                GassedVolume -= BottomVolume
                h = GassedVolume / (0.7853981633974483 * VesselT(1, DI) * VesselT(1, DI))
                Return BottomDepth(DI) + h
            Case <= BottomVolume + StraightSideVolume1 + ConicalVolume
                Return BottomDepth(DI) + StraightSide(2, DI) + ConicalSectionLevel(DI, GassedVolume)
            Case < BottomVolume + StraightSideVolume1 + ConicalVolume + StraightSideVolume2
                GassedVolume = GassedVolume - BottomVolume - StraightSideVolume1 - ConicalVolume
                h = GassedVolume / (0.7853981633974483 * VesselT(0, DI) * VesselT(0, DI))
                Return BottomDepth(DI) + StraightSide(2, DI) + StraightSide(1, DI) + h
            Case Else
                If AllowFillTopHead And TopHeadDepth(DI) > 0 Then
                    GassedLiquidGassedLvlThreeLevelVessel = LevelOfLiquidInTopHeadAD(DI) + BottomDepth(DI) + StraightSide(2, DI) + StraightSide(1, DI) + StraightSide(0, DI)
                Else
                    GassedLiquidGassedLvlThreeLevelVessel = BottomDepth(DI) + StraightSide(2, DI) + StraightSide(1, DI) + StraightSide(0, DI)
                End If
                Return GassedLiquidGassedLvlThreeLevelVessel
        End Select

    End Function

End Module
