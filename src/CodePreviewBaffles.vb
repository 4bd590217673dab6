''' <summary>
''' Drives the baffle-style picker panel on the main form, where a radio button, and for some styles
''' a picture box, stands for each named baffle style. The group box's Tag holds the active set
''' number, 1 to 4; it picks which combobox and baffle-count text box the alias functions return and
''' which slot of AllData a choice is written to, and it is reset to 0 on close.
''' SetBaffleStyleControlsTags must run first, because the radio buttons are matched to a style name
''' by their Tag. A choice is written to AllData, all buttons are re-synced, a recalculation runs
''' and the panels are closed again afterwards.
''' </summary>
Module CodePreviewBaffles
    ''' <summary>
    ''' Parameters are untyped, so checked, Text and focus are resolved at run time. The selection
    ''' is re-applied only when the radio button is already checked and its trimmed Text equals the
    ''' active set's combobox text; otherwise the click does nothing.
    ''' </summary>
    Public Sub BafflePictureClicked(RbBfAlias, PbBfAlias)
        If RbBfAlias.checked And BaffleComboboxAlias.Text.Trim = RbBfAlias.Text.Trim Then
            BaffleRBClicked(RbBfAlias, PbBfAlias)
            RbBfAlias.focus()
        End If
    End Sub

    ''' <summary>
    ''' Order matters: the style name is copied into the active set's combobox and into AllData
    ''' before CheckBaffleStyleRadioButtons and the recalculation run, so both see the new value.
    ''' </summary>
    Public Sub BaffleRBClicked(RbBfAlias, PbBfAlias)
        RbBfAlias.checked = True
        BaffleComboboxAlias.text = RbBfAlias.Tag
        ' Each set owns a slot 11 apart starting at 292: for set 1 the index is 292, for set 3 it
        ' is 292 + 11 * 2 = 314. A Tag of 0 would give 281, so this relies on a set being open.
        AllData(292 + 11 * (ConvertInt(AppMain.GrbBaffleStyles.Tag) - 1), DsgnActive) = RbBfAlias.Tag
        CheckBaffleStyleRadioButtons(RbBfAlias.Tag)
        CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)
        VisibilityBaffleForm()
    End Sub

    ''' <summary>
    ''' Shows the panel for the set in the group box's Tag. The matching CK03x caption takes the
    ''' LabelBaffleGeometryCaption font while the other three take the LabelBaffleStyle font, which
    ''' marks the set being edited.
    ''' </summary>
    Public Sub SetBaffleStylePanels()
        SetPreviewMaxDropDownItems()

        Select Case ConvertInt(AppMain.GrbBaffleStyles.Tag)
            Case 1
                AppMain.GrbBaffleStyles.Text = "Baffle Style - Set 1"
                AppMain.CK031bafflegeo1.Font = AppMain.LabelBaffleGeometryCaption.Font
                AppMain.CK032bafflegeo2.Font = AppMain.LabelBaffleStyle.Font
                AppMain.CK033bafflegeo3.Font = AppMain.LabelBaffleStyle.Font
                AppMain.CK034bafflegeo4.Font = AppMain.LabelBaffleStyle.Font
            Case 2
                AppMain.GrbBaffleStyles.Text = "Baffle Style - Set 2"
                AppMain.CK031bafflegeo1.Font = AppMain.LabelBaffleStyle.Font
                AppMain.CK032bafflegeo2.Font = AppMain.LabelBaffleGeometryCaption.Font
                AppMain.CK033bafflegeo3.Font = AppMain.LabelBaffleStyle.Font
                AppMain.CK034bafflegeo4.Font = AppMain.LabelBaffleStyle.Font
            Case 3
                AppMain.GrbBaffleStyles.Text = "Baffle Style - Set 3"
                AppMain.CK031bafflegeo1.Font = AppMain.LabelBaffleStyle.Font
                AppMain.CK032bafflegeo2.Font = AppMain.LabelBaffleStyle.Font
                AppMain.CK033bafflegeo3.Font = AppMain.LabelBaffleGeometryCaption.Font
                AppMain.CK034bafflegeo4.Font = AppMain.LabelBaffleStyle.Font
            Case 4
                AppMain.GrbBaffleStyles.Text = "Baffle Style - Set 4"
                AppMain.CK031bafflegeo1.Font = AppMain.LabelBaffleStyle.Font
                AppMain.CK032bafflegeo2.Font = AppMain.LabelBaffleStyle.Font
                AppMain.CK033bafflegeo3.Font = AppMain.LabelBaffleStyle.Font
                AppMain.CK034bafflegeo4.Font = AppMain.LabelBaffleGeometryCaption.Font
            ' Any Tag outside 1 to 4, including 0 after closing, hides the group, resets all four
            ' captions and leaves without placing or showing the close button.
            Case Else
                AppMain.GrbBaffleStyles.Visible = False
                AppMain.CK031bafflegeo1.Font = AppMain.LabelBaffleStyle.Font
                AppMain.CK032bafflegeo2.Font = AppMain.LabelBaffleStyle.Font
                AppMain.CK033bafflegeo3.Font = AppMain.LabelBaffleStyle.Font
                AppMain.CK034bafflegeo4.Font = AppMain.LabelBaffleStyle.Font
                Exit Sub
        End Select
        ' Puts the close button in the group's top-right corner, 7 pixels in from the right edge
        ' and 14 below the top. For example, a group at (100, 50) that is 300 wide, with a
        ' 16-pixel-wide button, gives x = 400 - 23 = 377 and y = 64.
        Dim x As Integer = AppMain.GrbBaffleStyles.Location.X + AppMain.GrbBaffleStyles.Width
        Dim y As Integer = AppMain.GrbBaffleStyles.Location.Y
        x -= 7 + AppMain.PbXcloseBafflePanels.Width
        y += 14
        AppMain.PbXcloseBafflePanels.Location = New Point(x, y)
        AppMain.GrbBaffleStyles.Visible = True
        ' BringToFront keeps the button drawn above the group box that it overlaps.
        AppMain.PbXcloseBafflePanels.BringToFront()
        AppMain.PbXcloseBafflePanels.Visible = True
    End Sub

    ''' <summary>
    ''' Every button whose Tag equals SelectedBaffleName is checked and every other one is cleared,
    ''' so the result depends only on the Tags set by SetBaffleStyleControlsTags. A name that
    ''' matches no Tag leaves all of them unchecked.
    ''' </summary>
    Sub CheckBaffleStyleRadioButtons(SelectedBaffleName As String)

        If Not AppMain.RbBfNone.Tag = SelectedBaffleName Then
            AppMain.RbBfNone.Checked = False
        Else
            AppMain.RbBfNone.Checked = True
        End If
        If Not AppMain.RbBfStdFlat.Tag = SelectedBaffleName Then
            AppMain.RbBfStdFlat.Checked = False
        Else
            AppMain.RbBfStdFlat.Checked = True
        End If
        If Not AppMain.RbExtendedFlat.Tag = SelectedBaffleName Then
            AppMain.RbExtendedFlat.Checked = False
        Else
            AppMain.RbExtendedFlat.Checked = True
        End If
        If Not AppMain.RbBfFlatT10.Tag = SelectedBaffleName Then
            AppMain.RbBfFlatT10.Checked = False
        Else
            AppMain.RbBfFlatT10.Checked = True
        End If
        If Not AppMain.RbBfFlatT12.Tag = SelectedBaffleName Then
            AppMain.RbBfFlatT12.Checked = False
        Else
            AppMain.RbBfFlatT12.Checked = True
        End If
        If Not AppMain.RbBfConcave.Tag = SelectedBaffleName Then
            AppMain.RbBfConcave.Checked = False
        Else
            AppMain.RbBfConcave.Checked = True
        End If
        If Not AppMain.RbBfFin.Tag = SelectedBaffleName Then
            AppMain.RbBfFin.Checked = False
        Else
            AppMain.RbBfFin.Checked = True
        End If
        If Not AppMain.RbBfFlattened.Tag = SelectedBaffleName Then
            AppMain.RbBfFlattened.Checked = False
        Else
            AppMain.RbBfFlattened.Checked = True
        End If
        If Not AppMain.RbBfHstyle.Tag = SelectedBaffleName Then
            AppMain.RbBfHstyle.Checked = False
        Else
            AppMain.RbBfHstyle.Checked = True
        End If
        If Not AppMain.RbBfDstyle.Tag = SelectedBaffleName Then
            AppMain.RbBfDstyle.Checked = False
        Else
            AppMain.RbBfDstyle.Checked = True
        End If
        If Not AppMain.RbBfFinger2.Tag = SelectedBaffleName Then
            AppMain.RbBfFinger2.Checked = False
        Else
            AppMain.RbBfFinger2.Checked = True
        End If
        If Not AppMain.RbBfFinger3.Tag = SelectedBaffleName Then
            AppMain.RbBfFinger3.Checked = False
        Else
            AppMain.RbBfFinger3.Checked = True
        End If
        If Not AppMain.RbBfFinger4.Tag = SelectedBaffleName Then
            AppMain.RbBfFinger4.Checked = False
        Else
            AppMain.RbBfFinger4.Checked = True
        End If
        If Not AppMain.RbBfRoundPipe.Tag = SelectedBaffleName Then
            AppMain.RbBfRoundPipe.Checked = False
        Else
            AppMain.RbBfRoundPipe.Checked = True
        End If
        If Not AppMain.RbBfFlatT24.Tag = SelectedBaffleName Then
            AppMain.RbBfFlatT24.Checked = False
        Else
            AppMain.RbBfFlatT24.Checked = True
        End If
        If Not AppMain.RbBfFlatT48.Tag = SelectedBaffleName Then
            AppMain.RbBfFlatT48.Checked = False
        Else
            AppMain.RbBfFlatT48.Checked = True
        End If
        If Not AppMain.RbBfFlatVortex.Tag = SelectedBaffleName Then
            AppMain.RbBfFlatVortex.Checked = False
        Else
            AppMain.RbBfFlatVortex.Checked = True
        End If
        If Not AppMain.RbBfFlatDrawdown.Tag = SelectedBaffleName Then
            AppMain.RbBfFlatDrawdown.Checked = False
        Else
            AppMain.RbBfFlatDrawdown.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Reports whether the style group is open, so callers can close it first.
    ''' </summary>
    Function BaffleStylesPanelNeedsClosing() As Boolean
        If AppMain.GrbBaffleStyles.Visible Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The fonts, the close button and the Tag are reset before the visibility check, so they are
    ''' reset even when no recalculation follows. With Recalculate False the group is just hidden.
    ''' With True, the recalculation and list-row update run only if the group was still visible, so
    ''' a second call does not recalculate again.
    ''' </summary>
    Sub CloseBaffleStylePanels(Recalculate As Boolean)
        Try
            SetPreviewMaxDropDownItems()
            AppMain.CK031bafflegeo1.Font = AppMain.LabelBaffleStyle.Font
            AppMain.CK032bafflegeo2.Font = AppMain.LabelBaffleStyle.Font
            AppMain.CK033bafflegeo3.Font = AppMain.LabelBaffleStyle.Font
            AppMain.CK034bafflegeo4.Font = AppMain.LabelBaffleStyle.Font
            AppMain.PbXcloseBafflePanels.Visible = False
            ' A Tag of 0 makes the alias functions fall back to set 1 and makes
            ' SetBaffleStylePanels hide the group.
            AppMain.GrbBaffleStyles.Tag = 0
            If Not Recalculate Then
                AppMain.GrbBaffleStyles.Visible = False
                Exit Sub
            End If
            If AppMain.GrbBaffleStyles.Visible Then
                AppMain.GrbBaffleStyles.Visible = False
                CalculateAll(DsgnActive)
                UpdateOneRowInLvData(DsgnActive)
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The baffle-count text box and the visibility are both read before closing, because
    ''' CloseBaffleStylePanels sets the Tag to 0, after which BaffleNumberAlias would return the set
    ''' 1 box.
    ''' </summary>
    Sub CloseBaffleStylePanelsAndSetFocusToNrBaffles(Recalculate As Boolean)
        Dim NrBaffles = BaffleNumberAlias()
        Dim BaffleFormWasVisible As Boolean = AppMain.GrbBaffleStyles.Visible
        CloseBaffleStylePanels(Recalculate)
        ' Focus moves only when the panel had been open and the TabBaffles2 tab is selected. Focus
        ' goes to the container controls first and then to the count box.
        If AppMain.TabControlProcess.SelectedTab.Name = "TabBaffles2" And BaffleFormWasVisible Then
            AppMain.GrbBaffleGeometry.Focus()
            AppMain.TlpBaffleGeometry.Focus()
            NrBaffles.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns the style combobox of the active set. Any Tag other than 2 to 4, including 0, gives
    ''' the set 1 combobox.
    ''' </summary>
    Function BaffleComboboxAlias()
        Select Case ConvertInt(AppMain.GrbBaffleStyles.Tag)
            Case 1
                Return AppMain.CB027bafflestyle1
            Case 2
                Return AppMain.CB028bafflestyle2
            Case 3
                Return AppMain.CB029bafflestyle3
            Case 4
                Return AppMain.CB030bafflestyle4
            Case Else
                Return AppMain.CB027bafflestyle1
        End Select
    End Function

    ''' <summary>
    ''' Returns the baffle-count text box of the active set, using the same fallback to set 1 as
    ''' BaffleComboboxAlias.
    ''' </summary>
    Function BaffleNumberAlias()
        Select Case ConvertInt(AppMain.GrbBaffleStyles.Tag)
            Case 1
                Return AppMain.TB151nrbaffles1
            Case 2
                Return AppMain.TB152nrbaffles2
            Case 3
                Return AppMain.TB153nrbaffles3
            Case 4
                Return AppMain.TB154nrbaffles4
            Case Else
                Return AppMain.TB151nrbaffles1
        End Select
    End Function

    ''' <summary>
    ''' Maps a style name, given as literal text, to its radio button. Both "Flat - T/48" and "Flat
    ''' - T/40" give RbBfFlatT48, and any unlisted name, an empty one included, gives RbBfNone.
    ''' </summary>
    Function RbBaffleAlias(SelectedBaffleName As String)
        Select Case SelectedBaffleName
            Case "Standard Flat"
                Return AppMain.RbBfStdFlat
            Case "Flat - T/10"
                Return AppMain.RbBfFlatT10
            Case "Flat - T/12"
                Return AppMain.RbBfFlatT12
            Case "Concave"
                Return AppMain.RbBfConcave
            Case "Fin Baffle"
                Return AppMain.RbBfFin
            Case "Flattened Pipe"
                Return AppMain.RbBfFlattened
            Case "H-Style"
                Return AppMain.RbBfHstyle
            Case "D-Style"
                Return AppMain.RbBfDstyle
            Case "Finger (2)"
                Return AppMain.RbBfFinger2
            Case "Finger (3)"
                Return AppMain.RbBfFinger3
            Case "Finger (4)"
                Return AppMain.RbBfFinger4
            Case "Round Pipe"
                Return AppMain.RbBfRoundPipe
            Case "Flat - T/24"
                Return AppMain.RbBfFlatT24
            Case "Flat - T/48", "Flat - T/40"
                Return AppMain.RbBfFlatT48
            Case "Flat - Vortex"
                Return AppMain.RbBfFlatVortex
            Case "Flat - Drawdown"
                Return AppMain.RbBfFlatDrawdown
            Case Else
                Return AppMain.RbBfNone
        End Select
    End Function

    ''' <summary>
    ''' Only the nine styles listed here have a picture box. Every other name falls to the Case Else
    ''' branch.
    ''' </summary>
    Function PbBaffleAlias(SelectedBaffleName As String)
        Select Case SelectedBaffleName
            Case "Concave"
                Return AppMain.PbBfConcave
            Case "Fin Baffle"
                Return AppMain.PbBfFin
            Case "Flattened Pipe"
                Return AppMain.PbBfFlattened
            Case "H-Style"
                Return AppMain.PbBfHstyle
            Case "D-Style"
                Return AppMain.PbBfDstyle
            Case "Finger (2)"
                Return AppMain.PbBfFinger2
            Case "Finger (3)"
                Return AppMain.PbBfFinger3
            Case "Finger (4)"
                Return AppMain.PbBfFinger4
            Case "Round Pipe"
                Return AppMain.PbBfRoundPipe
            Case Else
                Return AppMain.RbBfNone
        End Select
    End Function

    ''' <summary>
    ''' Gives each radio button the style name from BaffleStyleName, with indices 0 to 17 not in
    ''' display order. A picture box or label for the same style gets the identical name, so
    ''' clicking it resolves to the same style as its radio button.
    ''' </summary>
    Sub SetBaffleStyleControlsTags()
        AppMain.RbBfNone.Tag = BaffleStyleName(0)
        AppMain.RbBfStdFlat.Tag = BaffleStyleName(1)
        AppMain.RbExtendedFlat.Tag = BaffleStyleName(17)
        AppMain.RbBfFlatT10.Tag = BaffleStyleName(2)
        AppMain.RbBfFlatT12.Tag = BaffleStyleName(3)
        AppMain.RbBfFlatT24.Tag = BaffleStyleName(13)
        AppMain.RbBfFlatT48.Tag = BaffleStyleName(14)
        AppMain.RbBfFlatVortex.Tag = BaffleStyleName(15)
        AppMain.RbBfFlatDrawdown.Tag = BaffleStyleName(16)
        AppMain.RbBfConcave.Tag = BaffleStyleName(4)
        AppMain.PbBfConcave.Tag = BaffleStyleName(4)
        AppMain.RbBfFin.Tag = BaffleStyleName(5)
        AppMain.PbBfFin.Tag = BaffleStyleName(5)
        AppMain.RbBfFlattened.Tag = BaffleStyleName(6)
        AppMain.PbBfFlattened.Tag = BaffleStyleName(6)
        AppMain.LblBfFlattened.Tag = BaffleStyleName(6)
        AppMain.RbBfHstyle.Tag = BaffleStyleName(7)
        AppMain.PbBfHstyle.Tag = BaffleStyleName(7)
        AppMain.RbBfDstyle.Tag = BaffleStyleName(8)
        AppMain.PbBfDstyle.Tag = BaffleStyleName(8)
        AppMain.RbBfRoundPipe.Tag = BaffleStyleName(12)
        AppMain.PbBfRoundPipe.Tag = BaffleStyleName(12)
        AppMain.LblbBfRoundPipe.Tag = BaffleStyleName(12)
        AppMain.RbBfFinger2.Tag = BaffleStyleName(9)
        AppMain.PbBfFinger2.Tag = BaffleStyleName(9)
        AppMain.RbBfFinger3.Tag = BaffleStyleName(10)
        AppMain.PbBfFinger3.Tag = BaffleStyleName(10)
        AppMain.RbBfFinger4.Tag = BaffleStyleName(11)
        AppMain.PbBfFinger4.Tag = BaffleStyleName(11)
    End Sub


End Module
