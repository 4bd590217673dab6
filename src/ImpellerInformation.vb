Module ImpellerInformation
    ' PLACEHOLDER: being written (issue 3)
    Public Sub FillImpInfo()
    End Sub
End Module
