' Saves changes to a checkbox and two text boxes into AllData for the active design, then
' recalculates it without redrawing. The text boxes keep their text on focus and skip all work on
' leaving if it is unchanged.
Option Explicit On
Option Infer Off

Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    Private Sub CkCalculateMTR_Clicked(sender As Object, e As EventArgs) Handles CkCalculateMTR.Click
        If CkCalculateMTR.Checked = True Then ' Only OTR or MTR is calculated
            ' Checking MTR also clears the OTR flag and checkbox, so only one stays set.
            AllData(2134, DsgnActive) = CStr(True) : AllData(1899, DsgnActive) = CStr(False) : AppMain.CkCalculateOTR.Checked = False
        Else : AllData(2134, DsgnActive) = CStr(False)
        End If
        Call CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub

    Private Sub TbCsaturation_Leave(sender As Object, e As EventArgs) Handles TbCsaturation.LostFocus
        ' Leaving without an edit skips validation and recalculation.
        newinputtekst = sender.text : If newinputtekst = oldinputtekst Then Exit Sub
        Call InvoerDoubleLimit(sender, 2135, 0, 1000000)
        Call CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub

    Private Sub TbCsaturation_GotFocus(sender As Object, e As EventArgs) Handles TbCsaturation.GotFocus
        ' The shared oldinputtekst must be set here before the matching LostFocus compares against
        ' it.
        oldinputtekst = sender.text
    End Sub

    Private Sub TbCaverage_Leave(sender As Object, e As EventArgs) Handles TbCaverage.LostFocus
        newinputtekst = sender.text : If newinputtekst = oldinputtekst Then Exit Sub
        Call InvoerDoubleLimit(sender, 2136, 0, 1000000)
        Call CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub

    Private Sub TbCaverage_GotFocus(sender As Object, e As EventArgs) Handles TbCaverage.GotFocus
        oldinputtekst = sender.text
    End Sub
End Class
