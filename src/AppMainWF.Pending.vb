Partial Public Class AppMainWF
    ' PLACEHOLDER: to be replaced by the real handlers (issue 5), then this file is deleted
    Private Sub CB31sparger1_gotfocus(sender As Object, e As EventArgs)
    End Sub
    Private Sub CB31sparger2_gotfocus(sender As Object, e As EventArgs)
    End Sub
    Private Sub CB31sparger3_gotfocus(sender As Object, e As EventArgs)
    End Sub
    Private Sub CB31sparger4_gotfocus(sender As Object, e As EventArgs)
    End Sub
End Class
