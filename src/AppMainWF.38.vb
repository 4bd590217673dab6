Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

#Region "CB 4 DropDownCloses Shaft/Torque Tab only"
    ''' <summary>
    ''' Records the user's shaft design method for the active design, derives the automatic flag
    ''' from the item text, then moves focus on. It is the only handler in this file that writes to
    ''' AllData; the others only advance focus.
    ''' </summary>
    Private Sub CbShaftDesignMethod4_DropDownClosed(sender As Object, e As EventArgs
                                                            ) Handles CbShaftDesignMethod4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        ' Code that fills these combo boxes sets this flag so that loading values neither writes
        ' AllData nor moves focus.
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' The tab is matched by its Name string, so renaming TabDrive2 makes this handler exit
        ' every time with no error. This check sits outside the Try, so an exception here is not
        ' swallowed. The Starting and SuccessfulLaunch test above keeps it from running before
        ' start-up has finished.
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabDrive2" Then Exit Sub
        ' ContainsFocus is also true when a child control, such as this combo box, has focus. That
        ' is why a user's selection passes this test.
        If Not TabDrive2.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbShaftDesignMethod4
        Try
            ' The chosen text is stored as a string in row 1913 of AllData, in the column
            ' DsgnActive selects. If no item is selected, the handler ends before any store, so
            ' rows 1913 and 469 keep their values and focus does not move. sender is declared As
            ' Object, so SelectedItem is resolved by late binding at run time.
            If sender.selecteditem Is Nothing Then Exit Sub
            AllData(1913, DsgnActive) = CStr(sender.selecteditem)
            ' Contains is an ordinal, case-sensitive substring test. An item such as "Automatic"
            ' sets the flag, but "auto" or "AUTO" does not.
            If sender.selecteditem.Contains("Auto") Then
                ' Row 469 holds the flag as text, so readers of AllData get "True" or "False", not
                ' a Boolean.
                AllData(469, DsgnActive) = CStr(True)
            Else
                AllData(469, DsgnActive) = CStr(False)
            End If
            ' SendKeys.Send queues the Tab key without waiting for it to be processed. Focus
            ' therefore reaches the next control in tab order only after this handler returns, by
            ' which time both AllData rows are already set. The key goes to whichever application
            ' is active when it is processed.
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same guards as the handler above, but it writes nothing to AllData; it only advances focus
    ''' after a user choice on the TabDrive2 page.
    ''' </summary>
    Private Sub CbShaftTorque4_DropDownClosed(sender As Object, e As EventArgs
                                                    ) Handles CbShaftTorque4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabDrive2" Then Exit Sub
        If Not TabDrive2.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbShaftTorque4
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbShaftType4_DropDownClosed(sender As Object, e As EventArgs
                                                    ) Handles CbShaftType4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabDrive2" Then Exit Sub
        If Not TabDrive2.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbShaftType4
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "CB 4 DropDownCloses Mechanical Tab only"
    ''' <summary>
    ''' Every handler in this region follows the TabDrive2 pattern but is gated on the TabMechanical
    ''' page. None of them writes to AllData, so closing the list changes nothing but focus.
    ''' </summary>
    Private Sub CB007sealing1_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CB007sealing1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' Depends on the page keeping the Name "TabMechanical"; a rename makes all handlers in
        ' this region exit silently.
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CB007sealing1
        Try
            ' Any exception from SendKeys is swallowed by the empty Catch, so a failed send leaves
            ' focus where it was and shows no message.
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CB007sealing2_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CB007sealing2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CB007sealing2
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CB007sealing3_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CB007sealing3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CB007sealing3
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CB007sealing4_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CB007sealing4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CB007sealing4
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbServiceF1_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbServiceF1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbServiceF1
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbServiceF2_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbServiceF2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbServiceF2
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbServiceF3_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbServiceF3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbServiceF3
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbServiceF4_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbServiceF4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbServiceF4
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbFlange1_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbFlange1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbFlange1
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbFlange2_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbFlange2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbFlange2
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbFlange3_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbFlange3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbFlange3
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbFlange4_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbFlange4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbFlange4
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbFlangeRating1_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbFlangeRating1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbFlangeRating1
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbFlangeRating2_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbFlangeRating2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbFlangeRating2
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbFlangeRating3_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbFlangeRating3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbFlangeRating3
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbFlangeRating4_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbFlangeRating4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbFlangeRating4
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbMdMotorSpeed1_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbMdMotorSpeed1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbMdMotorSpeed1
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbMdMotorSpeed2_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbMdMotorSpeed2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbMdMotorSpeed2
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbMdMotorSpeed3_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbMdMotorSpeed3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbMdMotorSpeed3
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbMdMotorSpeed4_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbMdMotorSpeed4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbMdMotorSpeed4
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbMdVoltageHz1_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbMdVoltageHz1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbMdVoltageHz1
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbMdVoltageHz2_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbMdVoltageHz2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbMdVoltageHz2
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbMdVoltageHz3_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbMdVoltageHz3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbMdVoltageHz3
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbMdVoltageHz4_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbMdVoltageHz4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbMdVoltageHz4
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbMdMotorCover1_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbMdMotorCover1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbMdMotorCover1
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbMdMotorCover2_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbMdMotorCover2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbMdMotorCover2
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbMdMotorCover3_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbMdMotorCover3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbMdMotorCover3
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbMdMotorCover4_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbMdMotorCover4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbMdMotorCover4
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbMdGearboxStyle1_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbMdGearboxStyle1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbMdGearboxStyle1
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbMdGearboxStyle2_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbMdGearboxStyle2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbMdGearboxStyle2
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CbMdGearboxStyle3_DropDownClosed(sender As Object, e As EventArgs
                                                     ) Handles CbMdGearboxStyle3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then Exit Sub
        If InputValuesAreBeingSetProgrammatically Then Exit Sub
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabMechanical" Then Exit Sub
        If Not TabMechanical.ContainsFocus Then Exit Sub  ' Allows this event code to only run if you change it manually, not when program changes it.
        ' CbMdGearboxStyle3
        Try
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
