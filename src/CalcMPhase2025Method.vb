' Combines the results of one case, indexed by DI, into a single multiphase value and a 0 to 4
' star rating. MPhase starts from the blending value, floored at 3.0. It then lowers that value to
' the suspension or gas-dispersion value wherever those calculations succeeded, and returns -1
' when neither did. MultiphaseNrStars maps the solids and gas level texts to 0 to 4 and averages
' them when both apply. The two string functions format that rating as four symbols, in plain text
' or in HTML.
Imports System.Math

Imports FenviNo.AllDataFunctionCalls
Imports FenviNo.ArrayImpInfoCalls
Imports FenviNo.ColumnIndexConstants
Imports FenviNo.UnitConverter
Imports FenviNo.AppMainCODE
Imports FenviNo.CalcAll

Module CalcMPhase2025Method

    Public Function MPhase(DI As Integer) As Double
        Dim ReturnMPhase As Double
        ' Both checks must fail to exit here; if either succeeds the result is a minimum over the
        ' available values, so -1 means no multiphase value exists.
        If Not SuspensionCalcOK(DI) And Not GasDispersionCalcOK(DI) Then Return -1.0
        ' The floor applies only to the blending term, and the later Min calls can still go below
        ' 3.0: blending 2.0 and suspension 1.8 give Max(2,3)=3, then Min(1.8,3)=1.8.
        ReturnMPhase = Max(FlowBlendingSA(DI), 3.0) 'can not be less without error
        If SuspensionCalcOK(DI) Then
            ReturnMPhase = Min(SuspAgitationScale(DI), ReturnMPhase)
        End If
        If GasDispersionCalcOK(DI) Then
            ReturnMPhase = Min(GasDispersionSA(DI), ReturnMPhase)
        End If
        Return ReturnMPhase
    End Function

    Public Function MultiphaseNrStars(DI As Integer) As Integer
        ' -1 means the phase does not apply or its text matched no case, so an unmatched label
        ' counts the same as an absent phase.
        Dim SS As Integer = -1
        Dim GS As Integer = -1
        If SolidSuspension(DI) And SolidWeight(DI) > 0.0 Then
            Select Case AllData(547, DI)
                Case "Settled Solids (0/4)"
                    SS = 0
                Case "Partial Motion (1/4)"
                    SS = 1
                Case "Solids Motion (2/4)"
                    SS = 2
                Case "Complete Suspension (3/4)"
                    SS = 3
                Case "Fine Suspension (4/4)"
                    SS = 4
            End Select
        End If
        If GasDispersion(DI) And GasFlowKgs(DI) > 0.0 Then
            Select Case AllData(614, DI)
                Case "Flooded (0/4)"
                    GS = 0
                Case "Coarse Dispersion (1/4)"
                    GS = 1
                Case "Dispersing (2/4)"
                    GS = 2
                Case "Complete Dispersion (3/4)"
                    GS = 3
                Case "Fine Dispersion (4/4)"
                    GS = 4
            End Select
        End If
        If SS >= 0 And GS >= 0 Then
            ' The +0.001 pushes exact halves upward before CInt's round-half-to-even, so SS=0,
            ' GS=1 gives 0.501 and rounds to 1 rather than 0, and SS=2, GS=3 gives 3 rather than
            ' 2.
            Return CInt(+0.001 + (CDbl(SS) + CDbl(GS)) / 2.0)
        ElseIf SS >= 0 Then
            Return SS
        ElseIf GS >= 0 Then
            Return GS
        Else
            Return -1
        End If

    End Function

    Public Function MultiphaseNrStarsString(DI As Integer) As String
        ' Each rating is four symbols: the first symbol repeats as many times as the rating and
        ' the second fills the rest; -1 or any other value gives an empty string.
        Select Case MultiphaseNrStars(DI)
            Case 0
                Return "✰✰✰✰"
            Case 1
                Return "✮✰✰✰"
            Case 2
                Return "✮✮✰✰"
            Case 3
                Return "✮✮✮✰"
            Case 4
                Return "✮✮✮✮"
            Case Else
                Return ""
        End Select
    End Function

    Public Function MultiphaseNrStarsStringHTML(DI As Integer) As String
        ' Same layout as the plain-text version, written as numeric HTML character references for
        ' HTML output.
        Select Case MultiphaseNrStars(DI)
            Case 0
                Return "&#9734;&#9734;&#9734;&#9734;"
            Case 1
                Return "&#9733;&#9734;&#9734;&#9734;"
            Case 2
                Return "&#9733;&#9733;&#9734;&#9734;"
            Case 3
                Return "&#9733;&#9733;&#9733;&#9734;"
            Case 4
                Return "&#9733;&#9733;&#9733;&#9733;"
            Case Else
                Return ""
        End Select
    End Function

End Module
