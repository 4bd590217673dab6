' Builds report text about agitator drives and vessel heads for the design indexed by DI, reading
' shared arrays such as DriveSet, ImpSet and AllData. Drive loops cover slots 0 to 3. Loads,
' torques and moments are read in metric and converted only when MetricUnits is False, then
' formatted by PFN. Blank strings mark drives, impellers or head shapes that do not apply.
Option Strict On
Option Explicit On


Partial Module CodeTabReport

    ''' <summary>
    ''' Adds kW or HP only for drives whose DriveSet flag is True, so with no drives set the result
    ''' is "0".
    ''' </summary>
    Public Function TotalDrivePowerText(ByVal DI As Integer) As String
        Dim X As Double = 0.0#
        For i = 0 To 3
            If DriveSet(i, DI) Then
                If MetricUnits Then
                    X += DriveKW(i, DI)
                Else
                    X += DriveHP(i, DI)
                End If
            End If
        Next

        'If X<10, use 2 Decimals
        If X < 10 Then
            ' For example 3.456 gives "3.46" here and 12.34 gives "12.3" below, and trailing zeros
            ' are dropped.
            Return Format(X, "0.##")
        Else
            Return Format(X, "0.#")
        End If

    End Function

    Public Function RPStxt(ByVal i As Integer, ByVal DI As Integer) As String
        ' An impeller that is not set gives an empty cell instead of a number.
        If ImpSet(i, DI) Then
            Return PFNNoZero(ImpRPS(i, DI))
        Else
            Return ""
        End If
    End Function

    Public Function RPMtxt(ByVal i As Integer, ByVal DI As Integer) As String
        If ImpSet(i, DI) Then
            Return PFNNoZero(ImpRPM(i, DI))
        Else
            Return ""
        End If
    End Function


    Public Function BoldHtml(ByVal xs As String) As String
        Return "<b>" & xs & "</b>"
    End Function


    Public Function BottomConeHalfAngletxt(DI As Integer) As String
        If BottomStyle(DI) = "Conical" And BottomDepth(DI) > 0.0# And CylindricalVessel(DI) = True Then
            ' Half-angle in degrees is atan of half VesselT(0, DI) over the depth, so VesselT 2
            ' and depth 1 give atan(1), shown as "45.0". Zero depth returns "" and so never
            ' reaches this division.
            Return Format(Math.Atan(0.5 * VesselT(0, DI) / BottomDepth(DI)) * 180 / Math.PI, "0.0")
        Else
            Return ""
        End If
    End Function

    Public Function TopConeHalfAngletxt(DI As Integer) As String

        ' Uses the same formula as the bottom cone, with the top head depth.
        If TopHeadStyle(DI) = "Conical" And TopHeadDepth(DI) > 0.0# And CylindricalVessel(DI) = True Then
            Return Format(Math.Atan(0.5 * VesselT(0, DI) / TopHeadDepth(DI)) * 180 / Math.PI, "0.0")
        Else
            Return ""
        End If

    End Function

    Public Function DriveMountingVerticalLoadString(ByVal i As Integer, ByVal DI As Integer) As String
        Dim X As Double = InterfaceStringFunctions.ConvertDbl(AllData(2007 + i, DI)) + InterfaceStringFunctions.ConvertDbl(AllData(2011 + i, DI)) 'Sum of 2 motor legs

        ' The leg sum only decides whether any load exists. The reported load uses the separate
        ' mass entry read next.
        If X <= 0.0# Then
            Return "" 'No Load
        Else
            X = InterfaceStringFunctions.ConvertDbl(AllData(2015 + i, DI)) 'Metric in kg
            Dim L As Double 'Metric in Newtons
            Select Case DriveStyle(i, DI)
                Case "Top Entering", "Bottom Entering"
                    ' Adds a further force for top or bottom entering drives, clamped so a
                    ' negative value cannot reduce the weight.
                    L = 9.81 * X + Math.Max(0.0#, InterfaceStringFunctions.ConvertDbl(AllData(1420 + 9 * i, DI)))
                Case Else
                    L = 9.81 * X
            End Select
            If MetricUnits Then 'Convert to Pounds-F if Necessary
                Return PFN(L)
            Else
                ' 0.224809 converts newtons to pounds-force.
                Return PFN(L * 0.224809)
            End If
        End If
    End Function

    Public Function DriveMountingTorqueString(ByVal i As Integer, ByVal DI As Integer) As String

        'No Load Seals
        Dim Q As Double

        Q = InterfaceStringFunctions.ConvertDbl(AllData(1417 + 9 * i, DI)) 'Metric N-m torque

        Dim Q2 As Double
        If GasDispersion(DI) = True Then
            Q2 = InterfaceStringFunctions.ConvertDbl(AllData(1419 + 9 * i, DI)) 'Emergency Torque on fast stop
        Else
            Q2 = InterfaceStringFunctions.ConvertDbl(AllData(1418 + 9 * i, DI)) 'Emergency Torque on lose power
        End If

        ' Reports the larger of the no-load torque and the emergency torque chosen above.
        Dim QMax As Double = Math.Max(Q2, Q)
        ' 0.7375610332 converts N-m to ft-lbf.
        If Not MetricUnits Then QMax *= 0.7375610332

        Return PFN(QMax)

    End Function

    Public Function DriveMountingBendingMomentString(ByVal i As Integer, ByVal DI As Integer) As String

        Dim Q As Double

        Dim Qe As Double = InterfaceStringFunctions.ConvertDbl(AllData(1550 + 9 * i, DI)) 'Torque/Radial_Force if PFailKeepOil 
        Q = Math.Max(InterfaceStringFunctions.ConvertDbl(AllData(1422 + 9 * i, DI)), Qe) 'No Load Seals : Torque/Radial_Force

        If Not MetricUnits Then Q *= 0.7375610332

        Return PFN(Q)

    End Function

    ''' <summary>
    ''' Always returns kW as an unformatted number, whatever MetricUnits is set to.
    ''' </summary>
    Public Function TotalPowerOfAllDrivesKW(ByVal DI As Integer) As Double


        'Total Power In Metric
        Dim Q As Double = 0.0#
        For i = 0 To 3
            If DriveSet(i, DI) Then Q += DriveKW(i, DI)
        Next

        Return Q

    End Function

End Module
