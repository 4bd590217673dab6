''' <summary>
''' Hides this panel, without closing it, once the user clicks accept.
''' </summary>
Public Class PanelLegalNotices
  Private Sub BtnYesAccept_Click(sender As Object, e As EventArgs) Handles BtnYesAccept.Click
    Hide()
  End Sub

End Class
