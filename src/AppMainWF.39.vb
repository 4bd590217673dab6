Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

#Region "Mechanical"
    ''' <summary>
    ''' Closing this list moves focus to the next control in tab order by simulating a TAB key
    ''' press. Every DropDownClosed handler in this file opens with the same guards in the same
    ''' order, so a change to one usually belongs in all of them.
    ''' </summary>
    Private Sub CbMdGearboxStyle4_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CbMdGearboxStyle4.DropDownClosed
        ' Nothing happens while the form is starting or after a failed launch. Or evaluates both
        ' operands, so both flags must be readable whenever a list can close.
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        ' Values filled in by code must not move focus, so this flag has to be set for as long as
        ' code is changing these lists.
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabMechanical" OrElse Not TabMechanical.ContainsFocus Then Exit Sub
        ' The tab is matched by its Name text. Renaming TabMechanical in the designer would make
        ' the check fail every time, and the handler would then never move focus. The
        ' ContainsFocus test stops the TAB from landing in some other control when this page does
        ' not hold focus.
        Try
            ' SendKeys.Send queues the key and returns at once, so the TAB is processed after this
            ' handler ends and the list has closed. The key goes to the active window. Any
            ' exception is dropped and focus stays where it was.
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same guards and TAB move as CbMdGearboxStyle4; only the list differs.
    ''' </summary>
    Private Sub CbMdLubrication1_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CbMdLubrication1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabMechanical" OrElse Not TabMechanical.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CbMdLubrication2_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CbMdLubrication2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabMechanical" OrElse Not TabMechanical.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CbMdLubrication3_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CbMdLubrication3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabMechanical" OrElse Not TabMechanical.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CbMdLubrication4_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CbMdLubrication4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabMechanical" OrElse Not TabMechanical.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CbMdPaintSystem1_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CbMdPaintSystem1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabMechanical" OrElse Not TabMechanical.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CbMdPaintSystem2_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CbMdPaintSystem2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabMechanical" OrElse Not TabMechanical.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CbMdPaintSystem3_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CbMdPaintSystem3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabMechanical" OrElse Not TabMechanical.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CbMdPaintSystem4_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CbMdPaintSystem4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabMechanical" OrElse Not TabMechanical.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CbMdColor1_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CbMdColor1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabMechanical" OrElse Not TabMechanical.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CbMdColor2_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CbMdColor2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabMechanical" OrElse Not TabMechanical.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CbMdColor3_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CbMdColor3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabMechanical" OrElse Not TabMechanical.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CbMdColor4_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CbMdColor4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabMechanical" OrElse Not TabMechanical.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Motor"
    ''' <summary>
    ''' Although it sits in the motor region, this handler and the ones below act only while
    ''' TabMechanical is the selected tab and holds focus.
    ''' </summary>
    Private Sub CbMdMotorSpeed0_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CbMdMotorSpeed0.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabMechanical" OrElse Not TabMechanical.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CbMdVoltageHz0_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CbMdVoltageHz0.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabMechanical" OrElse Not TabMechanical.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CbMdMotorCover0_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CbMdMotorCover0.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabMechanical" OrElse Not TabMechanical.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CbMdGearboxStyle0_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CbMdGearboxStyle0.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabMechanical" OrElse Not TabMechanical.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CbMdLubrication0_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CbMdLubrication0.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabMechanical" OrElse Not TabMechanical.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CbMdPaintSystem0_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CbMdPaintSystem0.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabMechanical" OrElse Not TabMechanical.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CbMdColor0_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CbMdColor0.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabMechanical" OrElse Not TabMechanical.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Impellers 2"
    ''' <summary>
    ''' Selects the impeller picture that matches the text now chosen in list 1.
    ''' SelectedIndexChanged also fires when code sets the index, which is why the
    ''' programmatic-input guard matters here as well.
    ''' </summary>
    Private Sub CB051imptype1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CB051imptype1.SelectedIndexChanged
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        ' Without this flag, code that loads saved values into the list would also change the
        ' selected picture.
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabImpellers2" OrElse Not TabImpellers2.ContainsFocus Then Exit Sub
        ' Nothing is selected while the image table is hidden. After that, the table's Tag read as
        ' an integer must be 1 or 5 for list 1. Each list n accepts n or n + 4, so a Tag of 6 lets
        ' only list 2 through and every other list exits.
        If Not AppMain.ImpImageTable.Visible Then Exit Sub
        ' Exit if the code is initiated from a click on another area of the form. Only keyup selects:
        If InterfaceStringFunctions.ConvertInt(CStr(AppMain.ImpImageTable.Tag)) <> 1 And InterfaceStringFunctions.ConvertInt(CStr(AppMain.ImpImageTable.Tag)) <> 5 Then Exit Sub
        ' sender is late-bound here. Its Text is the item the list now shows, and it is passed on
        ' as the selected impeller.
        SetImpRbForSelectedImpeller(CStr(sender.text))
    End Sub
    Private Sub CB052imptype2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CB052imptype2.SelectedIndexChanged
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabImpellers2" OrElse Not TabImpellers2.ContainsFocus Then Exit Sub
        ' List 2 proceeds only when the Tag is 2 or 6.
        If Not AppMain.ImpImageTable.Visible Then Exit Sub
        ' Exit if the code is initiated from a click on another area of the form. Only keyup selects:
        If InterfaceStringFunctions.ConvertInt(CStr(AppMain.ImpImageTable.Tag)) <> 2 And InterfaceStringFunctions.ConvertInt(CStr(AppMain.ImpImageTable.Tag)) <> 6 Then Exit Sub
        SetImpRbForSelectedImpeller(CStr(sender.text))
    End Sub
    Private Sub CB053imptype3_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CB053imptype3.SelectedIndexChanged
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabImpellers2" OrElse Not TabImpellers2.ContainsFocus Then Exit Sub
        ' List 3 proceeds only when the Tag is 3 or 7.
        If Not AppMain.ImpImageTable.Visible Then Exit Sub
        ' Exit if the code is initiated from a click on another area of the form. Only keyup selects:
        If InterfaceStringFunctions.ConvertInt(CStr(AppMain.ImpImageTable.Tag)) <> 3 And InterfaceStringFunctions.ConvertInt(CStr(AppMain.ImpImageTable.Tag)) <> 7 Then Exit Sub
        SetImpRbForSelectedImpeller(CStr(sender.text))
    End Sub
    Private Sub CB054imptype4_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CB054imptype4.SelectedIndexChanged
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabImpellers2" OrElse Not TabImpellers2.ContainsFocus Then Exit Sub
        ' List 4 proceeds only when the Tag is 4 or 8.
        If Not AppMain.ImpImageTable.Visible Then Exit Sub
        ' Exit if the code is initiated from a click on another area of the form. Only keyup selects:
        If InterfaceStringFunctions.ConvertInt(CStr(AppMain.ImpImageTable.Tag)) <> 4 And InterfaceStringFunctions.ConvertInt(CStr(AppMain.ImpImageTable.Tag)) <> 8 Then Exit Sub
        SetImpRbForSelectedImpeller(CStr(sender.text))
    End Sub

    ''' <summary>
    ''' Unlike the mechanical lists, this one advances focus only when no preview is on and the
    ''' image table is hidden. Otherwise focus stays on the list after it closes.
    ''' </summary>
    Private Sub CB051imptype1_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CB051imptype1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabImpellers2" OrElse Not TabImpellers2.ContainsFocus Then Exit Sub
        Try
            ' Both conditions must hold. PreviewImpellers being True or the table being visible is
            ' enough to keep focus here.
            If Not PreviewImpellers And Not AppMain.ImpImageTable.Visible Then
                SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same rule as list 1: TAB is sent only with PreviewImpellers False and the image table
    ''' hidden.
    ''' </summary>
    Private Sub CB052imptype2_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CB052imptype2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabImpellers2" OrElse Not TabImpellers2.ContainsFocus Then Exit Sub
        Try
            If Not PreviewImpellers And Not AppMain.ImpImageTable.Visible Then
                SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same rule as list 1: TAB is sent only with PreviewImpellers False and the image table
    ''' hidden.
    ''' </summary>
    Private Sub CB053imptype3_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CB053imptype3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabImpellers2" OrElse Not TabImpellers2.ContainsFocus Then Exit Sub
        Try
            If Not PreviewImpellers And Not AppMain.ImpImageTable.Visible Then
                SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same rule as list 1: TAB is sent only with PreviewImpellers False and the image table
    ''' hidden.
    ''' </summary>
    Private Sub CB054imptype4_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CB054imptype4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabImpellers2" OrElse Not TabImpellers2.ContainsFocus Then Exit Sub
        Try
            If Not PreviewImpellers And Not AppMain.ImpImageTable.Visible Then
                SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The drive lists always move focus on close, whatever the preview or image-table state, as
    ''' long as TabImpellers2 is selected and holds focus.
    ''' </summary>
    Private Sub CBimpellerdrive1_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CBimpellerdrive1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabImpellers2" OrElse Not TabImpellers2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CBimpellerdrive2_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CBimpellerdrive2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabImpellers2" OrElse Not TabImpellers2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CBimpellerdrive3_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CBimpellerdrive3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabImpellers2" OrElse Not TabImpellers2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CBimpellerdrive4_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles CBimpellerdrive4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Exit if the TAB is not yet equipped:
        If (AppMain.TabControlProcess.SelectedTab).Name <> "TabImpellers2" OrElse Not TabImpellers2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") ' No mouse equivalent seems to work here
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
