''' <summary>
''' Handles the Click event of the PbArrow030 control through one handler method.
''' </summary>
Public Class Sprites_Arrows


    Private Sub PbArrow090_Click(sender As Object, e As EventArgs) Handles PbArrow030.Click

    End Sub
End Class
