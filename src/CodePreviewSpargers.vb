Module CodePreviewSpargers
    Public Sub SpargerPictureClicked(ByVal RbSprgAlias, ByVal PbSprgAlias)
        'this sub is only called by the mouse clicking on the picturebox.
        'check if the radiobutton is already selected, because it could already be the selected sparger
        'and the selected sparger combobox has the same name.
        If RbSprgAlias.checked And SpargerComboboxAlias.Text.Trim = RbSprgAlias.Text.Trim Then
            ' Leaving here when nothing changed avoids a needless recalculation of the active
            ' design.
            Exit Sub
        End If
        'we only arrive here if it was the mouse clicked on the picturebox or on the label.
        'Either way, we change the selected sparger to the radiobutton clicked
        SpargerRBClicked(RbSprgAlias, PbSprgAlias)
        RbSprgAlias.Focus() 'this line activates the parent textbox to trigger the textbox leave event
    End Sub
    Public Sub SpargerRBClicked(ByVal RbSprgAlias, ByVal PbSprgAlias)
        'needs to clear all checked radiobuttons before getting called - is taken care off in updateformtoolocations
        Dim CurrentSpargerNumber As Integer = ConvertInt(AppMain.GrbSpargerStyles.Tag) - 1
        RbSprgAlias.checked = True
        SpargerComboboxAlias().text = RbSprgAlias.Tag
        ' Each sparger set occupies 15 AllData slots, so the style name lands at 479 for set 1,
        ' 494 for set 2, 509 for set 3 and 524 for set 4.
        AllData(479 + 15 * CurrentSpargerNumber, DsgnActive) = RbSprgAlias.Tag
        'we need to make sure the correct radiobutton is checked when the selected sparger is set! We use the tag to make sure we have the sparger name correct.
        CheckSpargerStyleRadioButtons(RbSprgAlias.Tag)
        'The all data sparger name omponent also needs to be updated!
        AppMain.SetSpargerInfo()
        Call CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)
    End Sub
    Public Function SpargerComboboxAlias() 'aanpassen aan de hand van grbspargerstyles

        ' Tag values 1 to 4 select the matching set; anything else, including 0 after the panel
        ' closes, falls back to set 1.
        Select Case ConvertInt(AppMain.GrbSpargerStyles.Tag)
            Case 1
                Return AppMain.CB31sparger1
            Case 2
                Return AppMain.CB31sparger2
            Case 3
                Return AppMain.CB31sparger3
            Case 4
                Return AppMain.CB31sparger4
            Case Else
                Return AppMain.CB31sparger1
        End Select
    End Function
    Public Function SpargerGasflowAlias() 'aanpassen aan de hand van grbspargerstyles

        Select Case ConvertInt(AppMain.GrbSpargerStyles.Tag)
            Case 1
                Return AppMain.TB239fractiongasflow1
            Case 2
                Return AppMain.TB239fractiongasflow2
            Case 3
                Return AppMain.TB239fractiongasflow3
            Case 4
                Return AppMain.TB239fractiongasflow4
            Case Else
                Return AppMain.TB239fractiongasflow1
        End Select
    End Function
    ''' <summary>
    ''' The names here must match SpargerStyleName exactly, otherwise the lookup falls back to the
    ''' ring sparger.
    ''' </summary>
    Public Function RbSpargerAlias(ByVal SelectedSpargerName As String)
        Select Case SelectedSpargerName
            Case "Bottle Cap"
                Return AppMain.RbSprgBottleCap
            Case "Dip Tube"
                Return AppMain.RbSprgDipTube
            Case "Pipe Sparger"
                Return AppMain.RbSprgPipe
            Case "Porous Plate"
                Return AppMain.RbSprgPorousPlate
            Case "Quad Sparger"
                Return AppMain.RbSprgQuadPipe
            Case "Ringsparger"
                Return AppMain.RbSprgRing
            Case "Straight Pipe"
                Return AppMain.RbSprgStraightPipe
        End Select
        Return AppMain.RbSprgRing 'if the sparger name is not found, the selected sparger is set to ringsparger.
    End Function

    ''' <summary>
    ''' Tags come from SetSpargerStyleControlsTags, so this only selects correctly after that sub
    ''' has run; a name matching no Tag leaves every button unchecked.
    ''' </summary>
    Public Sub CheckSpargerStyleRadioButtons(SelectedSpargerName As String)
        If AppMain.RbSprgBottleCap.Tag <> SelectedSpargerName Then
            AppMain.RbSprgBottleCap.Checked = False
        Else
            AppMain.RbSprgBottleCap.Checked = True
        End If
        If AppMain.RbSprgDipTube.Tag <> SelectedSpargerName Then
            AppMain.RbSprgDipTube.Checked = False
        Else
            AppMain.RbSprgDipTube.Checked = True
        End If
        If AppMain.RbSprgPipe.Tag <> SelectedSpargerName Then
            AppMain.RbSprgPipe.Checked = False
        Else
            AppMain.RbSprgPipe.Checked = True
        End If
        If AppMain.RbSprgPorousPlate.Tag <> SelectedSpargerName Then
            AppMain.RbSprgPorousPlate.Checked = False
        Else
            AppMain.RbSprgPorousPlate.Checked = True
        End If
        If AppMain.RbSprgQuadPipe.Tag <> SelectedSpargerName Then
            AppMain.RbSprgQuadPipe.Checked = False
        Else
            AppMain.RbSprgQuadPipe.Checked = True
        End If
        If AppMain.RbSprgRing.Tag <> SelectedSpargerName Then
            AppMain.RbSprgRing.Checked = False
        Else
            AppMain.RbSprgRing.Checked = True
        End If
        If AppMain.RbSprgStraightPipe.Tag <> SelectedSpargerName Then
            AppMain.RbSprgStraightPipe.Checked = False
        Else
            AppMain.RbSprgStraightPipe.Checked = True
        End If
    End Sub
    Public Sub SetSpargerStylePanels()
        Call SetPreviewMaxDropDownItems()
        'each time the sub is called to set the values on screen, we can get it for several panels up to sparger style 4.

        Select Case ConvertInt(AppMain.GrbSpargerStyles.Tag)
            Case 1
                AppMain.GrbSpargerStyles.Text = "Sparger Style - Set 1"
                AppMain.Ck251spargerset1.Font = AppMain.LblGasSpargerCaption.Font
                AppMain.Ck251spargerset2.Font = AppMain.LabelSpargerStyle.Font
                AppMain.Ck251spargerset3.Font = AppMain.LabelSpargerStyle.Font
                AppMain.Ck251spargerset4.Font = AppMain.LabelSpargerStyle.Font
            Case 2
                AppMain.GrbSpargerStyles.Text = "Sparger Style - Set 2"
                AppMain.Ck251spargerset1.Font = AppMain.LabelSpargerStyle.Font
                AppMain.Ck251spargerset2.Font = AppMain.LblGasSpargerCaption.Font
                AppMain.Ck251spargerset3.Font = AppMain.LabelSpargerStyle.Font
                AppMain.Ck251spargerset4.Font = AppMain.LabelSpargerStyle.Font
            Case 3
                AppMain.GrbSpargerStyles.Text = "Sparger Style - Set 3"
                AppMain.Ck251spargerset1.Font = AppMain.LabelSpargerStyle.Font
                AppMain.Ck251spargerset2.Font = AppMain.LabelSpargerStyle.Font
                AppMain.Ck251spargerset3.Font = AppMain.LblGasSpargerCaption.Font
                AppMain.Ck251spargerset4.Font = AppMain.LabelSpargerStyle.Font
            Case 4
                AppMain.GrbSpargerStyles.Text = "Sparger Style - Set 4"
                AppMain.Ck251spargerset1.Font = AppMain.LabelSpargerStyle.Font
                AppMain.Ck251spargerset2.Font = AppMain.LabelSpargerStyle.Font
                AppMain.Ck251spargerset3.Font = AppMain.LabelSpargerStyle.Font
                AppMain.Ck251spargerset4.Font = AppMain.LblGasSpargerCaption.Font
            ' Any Tag outside 1 to 4 hides the group and leaves early, so the close picture is
            ' neither moved nor shown.
            Case Else
                AppMain.GrbSpargerStyles.Visible = False
                AppMain.Ck251spargerset1.Font = AppMain.LabelSpargerStyle.Font
                AppMain.Ck251spargerset2.Font = AppMain.LabelSpargerStyle.Font
                AppMain.Ck251spargerset3.Font = AppMain.LabelSpargerStyle.Font
                AppMain.Ck251spargerset4.Font = AppMain.LabelSpargerStyle.Font
                Exit Sub
        End Select
        ' Place the close picture 7 pixels in from the right edge of the group and 14 down. For a
        ' group at X 100, width 300 and a 20 pixel picture, X becomes 373.
        Dim PvX As Integer = AppMain.GrbSpargerStyles.Location.X + AppMain.GrbSpargerStyles.Width
        Dim PvY As Integer = AppMain.GrbSpargerStyles.Location.Y
        PvX = PvX - 7 - AppMain.PbXcloseSpargerPanels.Width
        PvY = PvY + 14
        AppMain.PbXcloseSpargerPanels.Location = New Point(PvX, PvY)
        AppMain.GrbSpargerStyles.Visible = True
        AppMain.PbXcloseSpargerPanels.BringToFront()
        AppMain.PbXcloseSpargerPanels.Visible = True
    End Sub
    Public Function SpargerStylesPanelNeedsClosing() As Boolean
        If AppMain.GrbSpargerStyles.Visible = True Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Passing False hides the group without recalculating; the fonts, close picture and Tag are
    ''' reset either way.
    ''' </summary>
    Public Sub CloseSpargerStylePanels(ByVal Recalculate As Boolean)
        Try
            Call SetPreviewMaxDropDownItems()
            AppMain.Ck251spargerset1.Font = AppMain.LabelSpargerStyle.Font
            AppMain.Ck251spargerset2.Font = AppMain.LabelSpargerStyle.Font
            AppMain.Ck251spargerset3.Font = AppMain.LabelSpargerStyle.Font
            AppMain.Ck251spargerset4.Font = AppMain.LabelSpargerStyle.Font

            AppMain.PbXcloseSpargerPanels.Visible = False
            ' Resetting the Tag to 0 marks no set as active; the alias functions then fall back to
            ' set 1 until the panel is opened again.
            AppMain.GrbSpargerStyles.Tag = 0
            If Recalculate = False Then
                AppMain.GrbSpargerStyles.Visible = False
                Exit Sub
            End If
            ' Recalculation runs only when the panel was still open, so repeated close calls do
            ' not recalculate the design again.
            If AppMain.GrbSpargerStyles.Visible Then
                AppMain.GrbSpargerStyles.Visible = False
                Call CalculateAll(DsgnActive)
                UpdateOneRowInLvData(DsgnActive)
            End If
        Catch
        End Try
    End Sub
    Public Sub CloseSpargerStylePanelsSetFocusToGasFlowFraction(ByVal Recalculate As Boolean)
        'this sub is called when the parent textbox gets the focus, so when this sub is called, it means that
        'focus needs to be set back to the textbox afterwards.
        Dim SpargerGasFlowFraction = SpargerGasflowAlias()
        ' Visibility is captured first since the close call hides the group; focus is only
        ' restored when the panel was actually open.
        Dim SpargerPanelsWereVisible As Boolean = AppMain.GrbSpargerStyles.Visible
        Call CloseSpargerStylePanels(Recalculate)
        'only set the focus back to the gasflow fraction whenn the tab sparger 2 (or index 1) is selected!
        If AppMain.TabControlProcess.SelectedTab.Name = "TabSparger2" And SpargerPanelsWereVisible = True Then
            AppMain.GrbSpargerGeometry.Focus()
            AppMain.TlpSpargerGeometry.Focus()
            SpargerGasFlowFraction.Focus()
        End If
    End Sub
    Public Sub SetSpargerStyleControlsTags()
        AppMain.RbSprgBottleCap.Tag = SpargerStyleName(0)
        AppMain.RbSprgDipTube.Tag = SpargerStyleName(1)
        AppMain.RbSprgPipe.Tag = SpargerStyleName(2)
        AppMain.RbSprgPorousPlate.Tag = SpargerStyleName(3)
        AppMain.RbSprgQuadPipe.Tag = SpargerStyleName(4)
        AppMain.RbSprgRing.Tag = SpargerStyleName(5)
        AppMain.RbSprgStraightPipe.Tag = SpargerStyleName(6)
    End Sub
    ''' <summary>
    ''' Must run before SetSpargerStyleControlsTags; the index order here fixes which radio button
    ''' receives which name.
    ''' </summary>
    Public Sub FillSpargerStyleNames()
        SpargerStyleName(0) = "Bottle Cap"
        SpargerStyleName(1) = "Dip Tube"
        SpargerStyleName(2) = "Pipe Sparger"
        SpargerStyleName(3) = "Porous Plate"
        SpargerStyleName(4) = "Quad Sparger"
        SpargerStyleName(5) = "Ringsparger"
        SpargerStyleName(6) = "Straight Pipe"
    End Sub


End Module
