Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the primary liquid chosen by the user in row 75 of AllData for the active design,
    ''' then moves focus on. The event fires whenever the list closes, even if the user picks the
    ''' same item or closes it without choosing, so the current text is written again each time.
    ''' </summary>
    Private Sub CB012primaryliquid_DropDownClosed(sender As Object, e As EventArgs) Handles CB012primaryliquid.DropDownClosed
        ' Nothing is stored or moved while the form is still starting or after a failed launch, so
        ' the early returns leave AllData unchanged.
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabFluids" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        ' ContainsFocus is true only when this tab page or one of its child controls has input
        ' focus. This limits the handler to a drop-down the user is working in on this page.
        If Not TabFluids.ContainsFocus Then Exit Sub
        Try
            ' The value is read from sender, so it is whatever text the combo box shows when the
            ' list closes, not necessarily an item from the list.
            AllData(75, DsgnActive) = sender.text
            ' The Tab keystroke is sent to the active window, so the move to the next field in tab
            ' order depends on this form still being active. It comes after the store, so any
            ' handler on the combo box that runs when focus leaves will find the new value already
            ' in AllData.
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only moves focus; the viscosity model choice is not written to AllData here.
    ''' </summary>
    Private Sub CB013viscmodel1_DropDownClosed(sender As Object, e As EventArgs) Handles CB013viscmodel1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabFluids" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabFluids.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only moves focus; nothing is written to AllData here.
    ''' </summary>
    Private Sub CB014safetyliquid1_DropDownClosed(sender As Object, e As EventArgs) Handles CB014safetyliquid1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabFluids" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabFluids.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stores the secondary liquid in row 87 of AllData for the active design, then moves focus on.
    ''' </summary>
    Private Sub CB015secondaryliquid_DropDownClosed(sender As Object, e As EventArgs) Handles CB015secondaryliquid.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabFluids" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabFluids.ContainsFocus Then Exit Sub
        Try
            ' The text is read through AppMain rather than through sender, unlike the primary
            ' liquid handler.
            AllData(87, DsgnActive) = AppMain.CB015secondaryliquid.Text
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only moves focus; nothing is written to AllData here.
    ''' </summary>
    Private Sub CB017safetyliquid2_DropDownClosed(sender As Object, e As EventArgs) Handles CB017safetyliquid2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabFluids" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabFluids.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only moves focus; nothing is written to AllData here.
    ''' </summary>
    Private Sub CB369liquidInteraction_DropDownClosed(sender As Object, e As EventArgs) Handles CB369liquidInteraction.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabFluids" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabFluids.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' The drive tab handlers follow the same guards as the fluids tab, but they check for
    ''' TabDrive2. Apart from the shaft design method lists, they only move focus.
    ''' </summary>
    Private Sub CBDriveStyle1_DropDownClosed(sender As Object, e As EventArgs) Handles CBDriveStyle1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CBDriveStyle2_DropDownClosed(sender As Object, e As EventArgs) Handles CBDriveStyle2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CBDriveStyle3_DropDownClosed(sender As Object, e As EventArgs) Handles CBDriveStyle3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CBDriveStyle4_DropDownClosed(sender As Object, e As EventArgs) Handles CBDriveStyle4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CB059motorkw1_DropDownClosed(sender As Object, e As EventArgs) Handles CB059motorkw1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbRPMspeed1_DropDownClosed(sender As Object, e As EventArgs) Handles CbRPMspeed1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CBrotation1_DropDownClosed(sender As Object, e As EventArgs) Handles CBrotation1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stores shaft design method 1 and sets its automatic shaft flag. Methods 1 to 3 use method
    ''' rows 1910 to 1912 and flag rows 20 apart: 409, 429 and 449. Set 2, for example, writes rows
    ''' 1911 and 429.
    ''' </summary>
    Private Sub CbShaftDesignMethod1_DropDownClosed(sender As Object, e As EventArgs) Handles CbShaftDesignMethod1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            ' This stores the selected item, not the text. If nothing is selected, the handler
            ' ends before any store, so the method and flag keep their old values.
            If sender.selecteditem Is Nothing Then Exit Sub
            AllData(1910, DsgnActive) = sender.selecteditem
            ' The match is a case-sensitive substring test on the item text. Any item containing
            ' "Auto" anywhere sets the flag, and an item spelled "auto" does not.
            If sender.selecteditem.Contains("Auto") Then 'Change the value of Bshaft to suit, or not.
                ' The flag is stored as the string form of the Boolean, so readers of row 409 must
                ' compare or parse the text rather than expect a Boolean.
                AllData(409, DsgnActive) = CStr(True)
            Else
                AllData(409, DsgnActive) = CStr(False)
            End If
            ' Focus moves only after both the method and the flag have been written. An exception
            ' in either write skips the Tab as well, because all three steps share one Try.
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbShaftTorque1_DropDownClosed(sender As Object, e As EventArgs) Handles CbShaftTorque1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbShaftType1_DropDownClosed(sender As Object, e As EventArgs) Handles CbShaftType1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CB059motorkw2_DropDownClosed(sender As Object, e As EventArgs) Handles CB059motorkw2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbRPMspeed2_DropDownClosed(sender As Object, e As EventArgs) Handles CbRPMspeed2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CBrotation2_DropDownClosed(sender As Object, e As EventArgs) Handles CBrotation2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as set 1, but for the second set: method row 1911, flag row 429.
    ''' </summary>
    Private Sub CbShaftDesignMethod2_DropDownClosed(sender As Object, e As EventArgs) Handles CbShaftDesignMethod2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            ' This stores the selected item. If nothing is selected, the handler ends before any
            ' store, leaving rows 1911 and 429 unchanged.
            If sender.selecteditem Is Nothing Then Exit Sub
            AllData(1911, DsgnActive) = sender.selecteditem
            ' The match is a case-sensitive substring test for "Auto".
            If sender.selecteditem.Contains("Auto") Then 'Change the value of Bshaft to suit, or not.
                ' The flag is stored as the string form of the Boolean, the same as row 409.
                AllData(429, DsgnActive) = CStr(True)
            Else
                AllData(429, DsgnActive) = CStr(False)
            End If
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbShaftTorque2_DropDownClosed(sender As Object, e As EventArgs) Handles CbShaftTorque2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbShaftType2_DropDownClosed(sender As Object, e As EventArgs) Handles CbShaftType2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CB059motorkw3_DropDownClosed(sender As Object, e As EventArgs) Handles CB059motorkw3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbRPMspeed3_DropDownClosed(sender As Object, e As EventArgs) Handles CbRPMspeed3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CBrotation3_DropDownClosed(sender As Object, e As EventArgs) Handles CBrotation3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as set 1, but for the third set: method row 1912, flag row 449.
    ''' </summary>
    Private Sub CbShaftDesignMethod3_DropDownClosed(sender As Object, e As EventArgs) Handles CbShaftDesignMethod3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            ' This stores the selected item. If nothing is selected, the handler ends before any
            ' store, leaving rows 1912 and 449 unchanged.
            If sender.selecteditem Is Nothing Then Exit Sub
            AllData(1912, DsgnActive) = sender.selecteditem
            ' The match is a case-sensitive substring test for "Auto".
            If sender.selecteditem.Contains("Auto") Then 'Change the value of Bshaft to suit, or not.
                ' The flag is stored as the string form of the Boolean, the same as rows 409 and
                ' 429.
                AllData(449, DsgnActive) = CStr(True)
            Else
                AllData(449, DsgnActive) = CStr(False)
            End If
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbShaftTorque3_DropDownClosed(sender As Object, e As EventArgs) Handles CbShaftTorque3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbShaftType3_DropDownClosed(sender As Object, e As EventArgs) Handles CbShaftType3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The fourth drive set only moves focus; none of its lists write to AllData here.
    ''' </summary>
    Private Sub CB059motorkw4_DropDownClosed(sender As Object, e As EventArgs) Handles CB059motorkw4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbRPMspeed4_DropDownClosed(sender As Object, e As EventArgs) Handles CbRPMspeed4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CBrotation4_DropDownClosed(sender As Object, e As EventArgs) Handles CBrotation4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub ' Exit Sub if the program is doing this rather than the user.
        If AppMain.TabControlProcess.SelectedTab.Name <> "TabDrive2" Then Exit Sub ' Exit Sub if wrong tab, so programmatic changes in another tab don't change things here.
        If Not TabDrive2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub


End Class
