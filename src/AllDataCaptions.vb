Module AllDataCaptions
    ' PLACEHOLDER: being written (issue 4)
    Public Sub FillAllDataResultCaptions()
    End Sub
End Module
