Module CalcGasMassTransfer

    Public Sub CalcMTRresults(DI As Integer)

        'This subroutine just calculates results that will be wanted to be displayed by GetFractionData
        'It doesn't save/change any app settings, such as standard conditions

        'Clear previous results
        ClearMTRresults(DI)

        'Perform calculations
        AllDataFunctionCalls.CalculateMTRateAD(DI)


    End Sub

    Public Sub ClearMTRresults(DI As Object)

        ' Blanks result columns 2137 to 2148 so a run that writes nothing shows empty cells
        ' instead of old values.
        For i = 2137 To 2148
            AllData(i, DI) = ""
        Next

    End Sub

End Module
