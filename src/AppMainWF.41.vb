Partial Public Class AppMainWF
    Inherits Form

    ''' <summary>
    ''' After a user picks a sparger direction on TabSparger2, focus moves to the next field.
    ''' </summary>
    Private Sub CB32spargerdirection2_DropDownClosed(sender As Object, e As EventArgs) Handles CB32spargerdirection2.DropDownClosed
        ' This check comes first, so nothing reads tab state or sends keys before the form has
        ' finished launching.
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        ' This is set while stored values are pushed into controls. Without the check, loading a
        ' design would fire Tab keystrokes and move focus unasked.
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        ' The test compares by Name string. Renaming the tab page makes it false, and the focus
        ' move then stops without any error.
        If AppMain.TabControlProcess.SelectedTab.Name = "TabSparger2" Then
            If TabSparger2.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    ' Any exception from sending the key is swallowed. A failed focus move leaves
                    ' focus on the combo box without notice.
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' This has the same gate and action as the direction-2 handler, for the third direction box.
    ''' </summary>
    Private Sub CB32spargerdirection3_DropDownClosed(sender As Object, e As EventArgs) Handles CB32spargerdirection3.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabSparger2" Then
            If TabSparger2.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' This has the same gate and action as the direction-2 handler, for the fourth direction box.
    ''' </summary>
    Private Sub CB32spargerdirection4_DropDownClosed(sender As Object, e As EventArgs) Handles CB32spargerdirection4.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabSparger2" Then
            If TabSparger2.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' The TabHeat2 handlers from here on share one gate. Only the combo box differs, and each
    ''' moves focus on after a user pick.
    ''' </summary>
    Private Sub CbWallJacketType_DropDownClosed(sender As Object, e As EventArgs) Handles CbWallJacketType.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabHeat2" Then
            If TabHeat2.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    Private Sub CbWallConductivityk_DropDownClosed(sender As Object, e As EventArgs) Handles CbWallConductivityk.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabHeat2" Then
            If TabHeat2.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    Private Sub CbWallFoulingRes_DropDownClosed(sender As Object, e As EventArgs) Handles CbWallFoulingRes.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabHeat2" Then
            If TabHeat2.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    Private Sub CbWallHTresistance_DropDownClosed(sender As Object, e As EventArgs) Handles CbWallHTresistance.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabHeat2" Then
            If TabHeat2.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    Private Sub CbBottomJacketType_DropDownClosed(sender As Object, e As EventArgs) Handles CbBottomJacketType.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabHeat2" Then
            If TabHeat2.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    Private Sub CbBottomConductivityk_DropDownClosed(sender As Object, e As EventArgs) Handles CbBottomConductivityk.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabHeat2" Then
            If TabHeat2.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    Private Sub CbBottomFoulingRes_DropDownClosed(sender As Object, e As EventArgs) Handles CbBottomFoulingRes.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabHeat2" Then
            If TabHeat2.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    Private Sub CbBottomHTresistance_DropDownClosed(sender As Object, e As EventArgs)
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabHeat2" Then
            If TabHeat2.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    Private Sub CbTubeConductivityk_DropDownClosed(sender As Object, e As EventArgs) Handles CbTubeConductivityk.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabHeat2" Then
            If TabHeat2.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    Private Sub CbTubeFoulingRes_DropDownClosed(sender As Object, e As EventArgs) Handles CbTubeFoulingRes.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabHeat2" Then
            If TabHeat2.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' This writes the calculate flag and colors the tube resistance field before moving focus on.
    ''' </summary>
    Private Sub CbCalcTubeHTresistance_DropDownClosed(sender As Object, e As EventArgs) Handles CbCalcTubeHTresistance.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabHeat2" Then
            If TabHeat2.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    ' This reads the sender's selected item late-bound. If the read or comparison
                    ' throws, the Catch skips the flag, the colors and the Tab keystroke together.
                    If sender.selecteditem = "Calculate" Then
                        ' Only the item "Calculate" stores True for the active design. Any other
                        ' item, including a blank pick, stores False.
                        AllData(1712, DsgnActive) = True
                        AppMain.CbTubeHTResistance.Enabled = True
                        ' The field stays enabled here. Only the color pair differs between the
                        ' two branches.
                        AppMain.CbTubeHTResistance.BackColor = SyvivelTBdisabledColor
                        AppMain.CbTubeHTResistance.ForeColor = SyvivelTBtextDisabledColor
                    Else
                        AllData(1712, DsgnActive) = False
                        AppMain.CbTubeHTResistance.Enabled = True
                        AppMain.CbTubeHTResistance.BackColor = SyvivelTBbackColor
                        AppMain.CbTubeHTResistance.ForeColor = SyvivelTBtextEnabledColor
                    End If
                    ' The keystroke is sent last, after the flag and colors are set. An exception
                    ' earlier in the block means focus stays put.
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' This repeats the flag and color logic for selection changes that may come without the list
    ''' closing, such as arrow keys on a focused box. It sends no Tab, so stepping through items
    ''' keeps focus here.
    ''' </summary>
    Private Sub CbCalcTubeHTresistance_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbCalcTubeHTresistance.SelectedIndexChanged
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabHeat2" Then
            If TabHeat2.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    ' Keep this branch identical to the one in the DropDownClosed handler. Both
                    ' write AllData(1712, DsgnActive), and a mismatch would make the stored flag
                    ' depend on which event fired last.
                    If sender.selecteditem = "Calculate" Then
                        AllData(1712, DsgnActive) = True
                        AppMain.CbTubeHTResistance.Enabled = True
                        AppMain.CbTubeHTResistance.BackColor = SyvivelTBdisabledColor
                        AppMain.CbTubeHTResistance.ForeColor = SyvivelTBtextDisabledColor
                    Else
                        AllData(1712, DsgnActive) = False
                        AppMain.CbTubeHTResistance.Enabled = True
                        AppMain.CbTubeHTResistance.BackColor = SyvivelTBbackColor
                        AppMain.CbTubeHTResistance.ForeColor = SyvivelTBtextEnabledColor
                    End If
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub
    ''' <summary>
    ''' This moves focus on after a user picks a tube resistance value on TabHeat2.
    ''' </summary>
    Private Sub CbTubeHTResistance_DropDownClosed(sender As Object, e As EventArgs) Handles CbTubeHTResistance.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabHeat2" Then
            If TabHeat2.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' This is the same gate checked against TabThermal.
    ''' </summary>
    Private Sub CBViscTempExpB_DropDownClosed(sender As Object, e As EventArgs) Handles CBViscTempExpB.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabThermal" Then
            If TabThermal.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' The TabProject label boxes below share this gate. Each moves focus on after a user pick.
    ''' </summary>
    Private Sub CBprojectlabel_DropDownClosed(sender As Object, e As EventArgs) Handles CBprojectlabel.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabProject" Then
            If TabProject.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    Private Sub CBlocationlabel_DropDownClosed(sender As Object, e As EventArgs) Handles CBlocationlabel.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabProject" Then
            If TabProject.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    Private Sub CBcustomerlabel_DropDownClosed(sender As Object, e As EventArgs) Handles CBcustomerlabel.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabProject" Then
            If TabProject.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    Private Sub CBdesignerlabel_DropDownClosed(sender As Object, e As EventArgs) Handles CBdesignerlabel.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabProject" Then
            If TabProject.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    Private Sub CBvessellabel_DropDownClosed(sender As Object, e As EventArgs) Handles CBvessellabel.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabProject" Then
            If TabProject.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    Private Sub CBmixerlabel_DropDownClosed(sender As Object, e As EventArgs) Handles CBmixerlabel.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabProject" Then
            If TabProject.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' This is the same gate checked against TabFluids.
    ''' </summary>
    Private Sub CbInterfacialTension_DropDownClosed(sender As Object, e As EventArgs) Handles CbInterfacialTension.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabFluids" Then
            If TabFluids.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' This is the same gate checked against TabSolids.
    ''' </summary>
    Private Sub CbSolubilityValue_DropDownClosed(sender As Object, e As EventArgs) Handles CbSolubilityValue.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabSolids" Then
            If TabSolids.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' This is the same gate checked against TabSolids.
    ''' </summary>
    Private Sub CbSolidsDiffCvalue_DropDownClosed(sender As Object, e As EventArgs) Handles CbSolidsDiffCvalue.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabSolids" Then
            If TabSolids.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' This is the same gate checked against TabThermal.
    ''' </summary>
    Private Sub CB024heatcapacity_DropDownClosed(sender As Object, e As EventArgs) Handles CB024heatcapacity.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabThermal" Then
            If TabThermal.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' This is the same gate checked against TabThermal.
    ''' </summary>
    Private Sub CB024heatconductivity_DropDownClosed(sender As Object, e As EventArgs) Handles CB024heatconductivity.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AllDataToForms.InputValuesAreBeingSetProgrammatically Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabThermal" Then
            If TabThermal.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Despite its name, this runs on SelectedIndexChanged. It has no programmatic-set check, so
    ''' the ContainsFocus test alone keeps code-driven index changes from refilling the list.
    ''' </summary>
    Private Sub CB001industry_DropDownClosed(sender As Object, e As EventArgs) Handles CB001industry.SelectedIndexChanged
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        ' The browser handlers check TabControlRight, not TabControlProcess.
        If AppMain.TabControlRight.SelectedTab.Name = "TabImpellerBrowser" Then
            If TabImpellerBrowser.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                FillApplicationList()
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' This runs on SelectedIndexChanged and refills the process design lists. It does not move
    ''' focus, so the user stays on the application box.
    ''' </summary>
    Private Sub CB002application_DropDownClosed(sender As Object, e As EventArgs) Handles CB002application.SelectedIndexChanged
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AppMain.TabControlRight.SelectedTab.Name = "TabImpellerBrowser" Then
            If TabImpellerBrowser.ContainsFocus Then
                ' Only a change made while the browser tab holds focus reaches this call.
                FillProcessDesignLists()
            End If
        End If

    End Sub

    ''' <summary>
    ''' This runs on SelectedIndexChanged and refills the equipment list. It differs from the type
    ''' handler only in the second argument, so keep the two calls distinct when changing either.
    ''' </summary>
    Private Sub CB_Style_DropDownClosed(sender As Object, e As EventArgs) Handles CB_Style.SelectedIndexChanged
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AppMain.TabControlRight.SelectedTab.Name = "TabImpellerBrowser" Then
            If TabImpellerBrowser.ContainsFocus Then
                FillEquipmentList(False, True, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This runs on SelectedIndexChanged and refills the equipment list. The second argument is
    ''' False here and True in the style handler.
    ''' </summary>
    Private Sub CB_type_DropDownClosed(sender As Object, e As EventArgs) Handles CB_Type.SelectedIndexChanged
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AppMain.TabControlRight.SelectedTab.Name = "TabImpellerBrowser" Then
            If TabImpellerBrowser.ContainsFocus Then
                FillEquipmentList(False, False, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' This handler has no programmatic-set check. Only the tab selection and focus tests keep
    ''' code-driven closings from moving focus.
    ''' </summary>
    Private Sub CB_AddNote1_DropDownClosed(sender As Object, e As EventArgs) Handles CbAddNote1.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabApplication" Then
            If TabApplication.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' This uses the same gate and action as the first note box. It also has no programmatic-set
    ''' check.
    ''' </summary>
    Private Sub CB_AddNote2_DropDownClosed(sender As Object, e As EventArgs) Handles CbAddNote2.DropDownClosed
        If Starting Or (Not SuccessfulLaunch) Then Exit Sub
        If AppMain.TabControlProcess.SelectedTab.Name = "TabApplication" Then
            If TabApplication.ContainsFocus Then
                ' only act when the tab is loacting the focus. This identifies user-clicked dropdown closings (vs. command-code selection). 
                Try
                    SendKeys.Send("{TAB}")
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub
End Class
