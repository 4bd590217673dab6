Imports System.Reflection

''' <summary>Raises control events the way a user's actions raise them.</summary>
Public Module Ui
    ''' <summary>Raises an event such as "GotFocus", "Leave" or "Click" through the control's own OnXxx method.</summary>
    Public Sub Raise(ctl As Object, eventName As String)
        Dim m As MethodInfo = ctl.GetType().GetMethod("On" & eventName, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, {GetType(EventArgs)}, Nothing)
        m.Invoke(ctl, {EventArgs.Empty})
        Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>Focus, type, leave: what a user does with an input box.</summary>
    Public Sub Enter(ctl As Object, text As String)
        Raise(ctl, "GotFocus")
        ctl.Text = text
        Raise(ctl, "Leave")
    End Sub

    ''' <summary>A menu item, button or control of the main window by name.</summary>
    Public Function Ctl(name As String) As Object
        Return GetType(AppMainWF).GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(AppMain)
    End Function

    Public Sub Click(item As Object)
        item.PerformClick()
        Windows.Forms.Application.DoEvents()
    End Sub
End Module
