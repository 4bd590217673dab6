' Tracks license acceptance through a marker file at AppMainCODE.PathLicenseAccepted: declining
' deletes the file and ends the program, while accepting closes the panel and creates the file
' when it is missing.
Imports System.IO

Public Class PanelLicensing
    Private Sub BtnNotAccept_Click(sender As Object, e As EventArgs) Handles BtnNotAccept.Click
        ' The program ends whether or not the delete succeeds, because the Catch branch also calls
        ' End.
        Try
            If IO.File.Exists(AppMainCODE.PathLicenseAccepted) Then
                IO.File.Delete(AppMainCODE.PathLicenseAccepted)
            End If
            End
        Catch ex As Exception
            End
        End Try
    End Sub

    Private Sub BtnYesAccept_Click(sender As Object, e As EventArgs) Handles BtnYesAccept.Click
        ' Closes even when creating the marker fails.
        Me.Close()
        Try
            If Not IO.File.Exists(AppMainCODE.PathLicenseAccepted) Then
                IO.File.Create(AppMainCODE.PathLicenseAccepted)
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
