''' <summary>
''' Shows a picture-and-name preview list for one of four impeller type columns in place of that
''' column's type combo dropdown, writes a clicked choice back into the design data, and closes the
''' list again. FillImpellerGraphicDropdown filters the impeller catalogue by the column's style and
''' fills up to 26 fixed picture-box/radio-button slots reached through SelectImpBox. Each picture
''' comes from SelectImpellerGraphic3D, which leaves it in the shared KM_Buffer.PbBuffer for the
''' caller to copy straight away. The table's Tag holds the open set number (0 when closed);
''' FillImpellerGraphicDropdown sets it, SetImpTypeFromGraphicalSelection and the close routines
''' read it, and CloseImpImageTableDropDownList resets it. oldinputtekst is cleared, filled with the
''' previous type after a selection, or filled with the combo text before focus moves on close.
''' </summary>
Module CodePreviewImpellers

    ''' <summary>
    ''' Builds and shows the preview table for impeller set SetNr, listing catalogue impellers whose
    ''' style equals that column's style combo text. SetNr 1–8 is accepted, with 5–8 reusing the
    ''' columns of 1–4. Any other value, or PreviewImpellers being off, hides the table instead. DI
    ''' is passed on unchanged to the image lookup.
    ''' </summary>
    Public Sub FillImpellerGraphicDropdown(SetNr As Integer, DI As Integer)

        Dim ImpIndx As Integer
        Dim I As Integer

        ' The aliases start at the first slot and SelectImpBox repoints them for each entry.
        ' ImpType defaults to the first type combo, so the hide path always has a combo to reset
        ' even when SetNr is out of range.
        Dim ImpPBox As PictureBox = AppMain.ImpBox01
        Dim ImpRb As RadioButton = AppMain.ImpRb01
        Dim ImpType As ComboBox = AppMain.CB051imptype1

        Dim ImpTableRow As Integer = 0
        ' Base sizes are unscaled pixels multiplied by DispScale. At DispScale 1.25 the picture is
        ' 156 wide and 62 high by default (62.5 rounds to even), the radio button is 175 by 30,
        ' and the table is 211 by 594.
        Dim OrgImgWidth As Integer = CInt(125 * DispScale)
        Dim OrgImgHeigth As Integer = CInt(50 * DispScale)
        Dim RbWidth As Integer = CInt(140 * DispScale)
        Dim RbHeigth As Integer = CInt(24 * DispScale)

        ' Sums only the heights of filled rows; it decides below whether the table shrinks to fit
        ' or scrolls.
        Dim CurrentTotalHeigth As Integer = 0
        Dim TableWidth As Integer = CInt(169 * DispScale)
        Dim TableHeigth As Integer = CInt(475 * DispScale)

        ' 26 equals the number of slots SelectImpBox can map. NrITShown counts matches and doubles
        ' as the 1-based slot number being filled.
        Dim MaxImpPreview As Integer = 26
        Dim NrITShown As Integer = 0
        Dim imptypetekst As String = ""
        Dim ImpAbbrev As String

        Dim RbMoved = AppMain.ImpRb01

        ' Nothing is built while the application is starting or after a failed launch. This exit
        ' comes before any SuspendLayout, so there is nothing to resume.
        If Starting Or Not SuccessfulLaunch Then Exit Sub

        '' to find previous typedin values in UndoList, only works if focus is still in textbox 
        If SetNr > 0 And SetNr < 9 Then
            ' ImpellerTypeAD uses a 0-based set index, hence SetNr - 1. The undo snapshot is taken
            ' only when the set already holds a non-blank type.
            If ImpellerTypeAD(SetNr - 1, DsgnActive).Trim <> "" Then
                Call UndoMakeCopy()
            End If
        End If

        ' Scrolling is off while rows are resized; it is switched back on at the end only if the
        ' content outgrows the maximum height.
        AppMain.ImpImageTable.AutoScroll = False

        ' Layout is suspended on the containers and on all four type combos, so the many size and
        ' visibility changes below settle in one pass. Both exit paths resume the same controls.
        AppMain.TabControlRight.SuspendLayout()
        AppMain.TabImpellers2.SuspendLayout()
        AppMain.TlpImpellerForm.SuspendLayout()

        AppMain.ImpImageTable.SuspendLayout()

        AppMain.CB051imptype1.SuspendLayout()
        AppMain.CB052imptype2.SuspendLayout()
        AppMain.CB053imptype3.SuspendLayout()
        AppMain.CB054imptype4.SuspendLayout()

        ' Sets 1–4 and 5–8 share a column: both read the same style combo and the same type combo.
        ' The style text becomes the filter for the catalogue scan. An unknown SetNr is forced to
        ' 0 so that the next test hides the table.
        Select Case SetNr
            Case 1, 5
                imptypetekst = AppMain.CB041impstyle1.Text
                ImpType = AppMain.CB051imptype1
            Case 2, 6
                imptypetekst = AppMain.CB042impstyle2.Text
                ImpType = AppMain.CB052imptype2
            Case 3, 7
                imptypetekst = AppMain.CB043impstyle3.Text
                ImpType = AppMain.CB053imptype3
            Case 4, 8
                imptypetekst = AppMain.CB044impstyle4.Text
                ImpType = AppMain.CB054imptype4
            Case Else
                SetNr = 0
        End Select

        ' Hide path: Tag 0 marks no open set, which the selection handler turns into -1 and
        ' ignores. MaxDropDownItems goes back to 22 so the combo's ordinary dropdown is usable
        ' again.
        If Not PreviewImpellers Or SetNr = 0 Then
            AppMain.ImpImageTable.Tag = 0
            AppMain.ImpImageTable.Visible = False
            ImpType.MaxDropDownItems = 22
            AppMain.CB051imptype1.ResumeLayout()
            AppMain.CB052imptype2.ResumeLayout()
            AppMain.CB053imptype3.ResumeLayout()
            AppMain.CB054imptype4.ResumeLayout()
            AppMain.TabControlRight.ResumeLayout()
            AppMain.TabImpellers2.ResumeLayout()
            AppMain.TlpImpellerForm.ResumeLayout(True)
            AppMain.ImpImageTable.ResumeLayout()

            Exit Sub
        End If
        ' Tag carries the open set number to SetImpTypeFromGraphicalSelection and
        ' CloseImpImageTableDropDownListAndSetFocusToD, which both subtract 1 to get a 0-based
        ' set.
        AppMain.ImpImageTable.Tag = SetNr

        ' The table starts at its maximum size and is shrunk to the content height once all rows
        ' are measured.
        AppMain.ImpImageTable.Size = New Size(TableWidth, TableHeigth)
        ' The table is placed under the column's combo at a fixed top of 156 scaled pixels. With
        ' DispScale 1.5, set 2 or 6 lands at (578, 234), because 385 * 1.5 = 577.5 rounds to the
        ' even 578.
        Select Case SetNr
            Case 1, 5
                AppMain.ImpImageTable.Location = New Point(CInt(222 * DispScale), CInt(156 * DispScale))
            Case 2, 6
                AppMain.ImpImageTable.Location = New Point(CInt(385 * DispScale), CInt(156 * DispScale))
            Case 3, 7
                AppMain.ImpImageTable.Location = New Point(CInt(548 * DispScale), CInt(156 * DispScale))
            Case 4, 8
                AppMain.ImpImageTable.Location = New Point(CInt(712 * DispScale), CInt(156 * DispScale))
        End Select
        AppMain.ImpImageTable.BorderStyle = BorderStyle.FixedSingle

        ' Cutting the combo's own dropdown to one item keeps it from competing with the preview
        ' table that takes its place.
        ImpType.MaxDropDownItems = 1

        ' The catalogue arrays are scanned from 1 to 269 in order, so the previews follow
        ' catalogue order. A match needs the exact style text and ImpAvailable set. The 27th match
        ' ends the scan, so at most 26 entries are listed.
        For ImpIndx = 1 To 269
            If ImpStyle(ImpIndx) = imptypetekst And ImpAvailable(ImpIndx) Then
                NrITShown += 1
                If NrITShown > MaxImpPreview Then Exit For

                ' Each entry owns two table rows: the picture at an even row and its radio button
                ' just below. Entry 1 uses rows 0 and 1, entry 3 uses rows 4 and 5, so the table
                ' must hold at least 52 row styles.
                ImpTableRow = (NrITShown * 2) - 2
                SelectImpBox(NrITShown, ImpPBox, ImpRb)
                ' The radio button text is the trimmed catalogue name. Both the pre-check below
                ' and the selection handler rely on this text.
                ImpRb.Text = ImpName(ImpIndx).Trim

                ' When no picture is wanted, the radio button still gets its row, so the impeller
                ' stays selectable by name.
                If ShowImpellerGraphic(ImpStyle(ImpIndx).Trim, ImpName(ImpIndx).Trim) Then
                    ' Names containing these fragments are forced onto fixed codes, so they pick
                    ' the COLL and RSTAT images whatever their catalogue abbreviation is.
                    ImpAbbrev = ImpAbbreviation(ImpIndx)
                    If ImpName(ImpIndx).Contains("Mill-Po") Then ImpAbbrev = "COLL"
                    If ImpName(ImpIndx).Contains("Stator-Po") Then ImpAbbrev = "RSTAT"
                    ' The lookup leaves its result in KM_Buffer.PbBuffer, which is read on the
                    ' next line. Because the buffer is shared, nothing may change it between these
                    ' two steps.
                    SelectImpellerGraphic3D(ImpAbbrev, ImpName(ImpIndx), DI)

                    ImpPBox.BackgroundImage = KM_Buffer.PbBuffer.BackgroundImage
                    ImpPBox.Width = OrgImgWidth
                    ' The product test keeps the division below from running on a zero-width or
                    ' zero-height image; such images get the default height.
                    If KM_Buffer.PbBuffer.BackgroundImage.Height * KM_Buffer.PbBuffer.BackgroundImage.Width > 0 Then
                        ' The height follows the image's aspect ratio at the fixed width, clamped
                        ' to 30–60 scaled pixels. At DispScale 1, a 400x100 image gives 125 * 100
                        ' / 400 = 31.25, stored as 31. A 400x200 image gives 62.5, cut to 60. A
                        ' 400x40 image gives 12.5, raised to 30.
                        ImpPBox.Height = CInt(Math.Min(CInt(60 * DispScale), Math.Max(CInt(30 * DispScale),
                              OrgImgWidth * KM_Buffer.PbBuffer.BackgroundImage.Height /
                                                                       KM_Buffer.PbBuffer.BackgroundImage.Width)))
                    Else : ImpPBox.Height = OrgImgHeigth
                    End If

                    ImpPBox.Visible = True

                Else
                    ' A hidden 1x1 box keeps the slot in the grid but lets its row stay tiny.
                    ImpPBox.Visible = False
                    ImpPBox.Width = 1
                    ImpPBox.Height = 1
                End If

                ' Width, height and visibility are reset on every fill, because blanking from an
                ' earlier, shorter list may have shrunk this button to 1 pixel high and hidden it.
                ImpRb.Width = RbWidth
                ImpRb.Height = RbHeigth
                ImpRb.Visible = True
                ImpRb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
                ' Only horizontal margins are set; zero vertical margins keep the row heights
                ' below equal to the control heights.
                ImpPBox.Margin = New Padding(CInt(3 * DispScale), 0, CInt(3 * DispScale), 0)
                ImpRb.Margin = New Padding(CInt(3 * DispScale), 0, CInt(3 * DispScale), 0)

                ' The picture row is one pixel taller than the picture, and the radio row adds 7
                ' scaled pixels of spacing to the button height. At DispScale 1, a 31-high picture
                ' gives rows of 32 and 31.
                AppMain.ImpImageTable.RowStyles(ImpTableRow).Height = ImpPBox.Height + 1
                AppMain.ImpImageTable.RowStyles(ImpTableRow + 1).Height = RbHeigth + CInt(7 * DispScale)

                ' At 63 pixels per entry and DispScale 1, seven entries (441) fit within 475,
                ' while eight (504) force scrolling.
                CurrentTotalHeigth += AppMain.ImpImageTable.RowStyles(ImpTableRow).Height + AppMain.ImpImageTable.RowStyles(ImpTableRow + 1).Height

                ' The entry whose name equals the combo's current text is pre-checked; every other
                ' shown entry is explicitly unchecked.
                If ImpRb.Text = ImpType.Text Then
                    ImpRb.Checked = True
                    RbMoved = ImpRb

                Else : ImpRb.Checked = False
                End If

            End If
        Next

        If NrITShown < MaxImpPreview Then

            For I = NrITShown To MaxImpPreview - 1

                ' NrITShown keeps counting, so it names the slot being cleared, one past the last
                ' filled slot.
                NrITShown += 1
                ImpTableRow = (NrITShown * 2) - 2
                SelectImpBox(NrITShown, ImpPBox, ImpRb)
                ImpPBox.Text = ""
                ImpRb.Text = ""

                ' Blank rows are squeezed to 2 pixels and are not added to CurrentTotalHeigth, so
                ' trailing blanks never trigger scrolling.
                AppMain.ImpImageTable.RowStyles(ImpTableRow).Height = 2
                AppMain.ImpImageTable.RowStyles(ImpTableRow + 1).Height = 2
                ImpPBox.Width = CInt(125 * DispScale)
                ImpPBox.Height = 1
                ImpPBox.Visible = False
                ImpRb.Width = CInt(140 * DispScale)
                ImpRb.Height = 1
                ImpRb.Visible = False

            Next
        End If

        ' Content shorter than the maximum sets the table height exactly to the content; otherwise
        ' the table keeps the maximum and scrolls.
        If CurrentTotalHeigth < TableHeigth Then
            AppMain.ImpImageTable.Size = New Size(AppMain.ImpImageTable.Width, CurrentTotalHeigth)
            AppMain.ImpImageTable.AutoScroll = False
        Else
            AppMain.ImpImageTable.Size = New Size(AppMain.ImpImageTable.Width, TableHeigth)
            AppMain.ImpImageTable.AutoScroll = True
        End If

        AppMain.ImpImageTable.Visible = True
        AppMain.ImpImageTable.BringToFront()
        ' The close button is raised after the table so it draws on top of it.
        AppMain.PbXcloseImpellerPanels.BringToFront()

        Dim imgright As Integer
        Dim imgTop As Integer

        ' The close button sits at the table's top right, 4 scaled pixels down. With a scrollbar
        ' it sits 20 scaled pixels in from the right edge instead of 4, to stay clear of the bar.
        ' For set 1 at DispScale 1, a 169-wide table and a 16-wide button give X 355 with
        ' scrolling, 371 without, and Y 160.
        imgright = AppMain.ImpImageTable.Location.X + AppMain.ImpImageTable.Width
        imgTop = AppMain.ImpImageTable.Location.Y
        If AppMain.ImpImageTable.AutoScroll Then
            imgright = imgright - CInt(20 * DispScale) - AppMain.PbXcloseImpellerPanels.Width
        Else
            imgright = imgright - CInt(4 * DispScale) - AppMain.PbXcloseImpellerPanels.Width
        End If
        imgTop = imgTop + CInt(4 * DispScale)
        AppMain.PbXcloseImpellerPanels.Location = New Point(imgright, imgTop)
        AppMain.PbXcloseImpellerPanels.BringToFront()
        AppMain.PbXcloseImpellerPanels.Visible = True

        ' Resumes the controls suspended at the start. The table's ResumeLayout(True) makes its
        ' pending layout run now that the rows are final.
        AppMain.CB051imptype1.ResumeLayout()
        AppMain.CB052imptype2.ResumeLayout()
        AppMain.CB053imptype3.ResumeLayout()
        AppMain.CB054imptype4.ResumeLayout()
        AppMain.TabControlRight.ResumeLayout()
        AppMain.TabImpellers2.ResumeLayout()
        AppMain.TlpImpellerForm.ResumeLayout()
        AppMain.ImpImageTable.ResumeLayout(True)

    End Sub

    ''' <summary>
    ''' Handles a click on a preview radio button. The sender's Text is the chosen impeller name; it
    ''' is written into AllData for the set stored in the table's Tag, and then the dependent blade
    ''' data and calculations are refreshed. Tag 0 (no table open) gives SetNr -1, and the handler
    ''' does nothing.
    ''' </summary>
    Public Sub SetImpTypeFromGraphicalSelection(sender As Object, e As EventArgs)

        ' SetNr here is 0-based, 0–7, and sets 4–7 reuse the controls and data rows of 0–3.
        Dim SetNr As Integer = ConvertInt(CStr(AppMain.ImpImageTable.Tag)) - 1
        Dim OldImpType As String
        Dim ImpType As Object
        Dim ImpTypeVar As Integer

        ' oldinputtekst stays empty during the update and receives the previous type only at the
        ' very end.
        oldinputtekst = ""
        ' Each column has its own AllData row for the impeller type: 215, 233, 251 and 269, 18
        ' apart. The blade-width and blade-angle rows used below sit 6 and 8 after each.
        ' OldImpType keeps the value from before the click, which decides the resets below.
        Select Case SetNr
            Case 0, 4
                ImpType = AppMain.CB051imptype1
                ImpTypeVar = 215
                OldImpType = AllData(ImpTypeVar, DsgnActive)
            Case 1, 5
                ImpType = AppMain.CB052imptype2
                ImpTypeVar = 233
                OldImpType = AllData(ImpTypeVar, DsgnActive)
            Case 2, 6
                ImpType = AppMain.CB053imptype3
                ImpTypeVar = 251
                OldImpType = AllData(ImpTypeVar, DsgnActive)
            Case 3, 7
                ImpType = AppMain.CB054imptype4
                ImpTypeVar = 269
                OldImpType = AllData(ImpTypeVar, DsgnActive)
            Case Else
                Exit Sub
        End Select

        ' ImpType and sender are used late-bound. A name missing from the combo's item list clears
        ' the combo text, but the name is still stored in AllData on the next line.
        If ImpType.Items.Contains(sender.text) Then
            ImpType.SelectedItem = sender.text
        Else : ImpType.Text = ""
        End If
        AllData(ImpTypeVar, DsgnActive) = sender.text
        Dim newimptyp As String = AllData(ImpTypeVar, DsgnActive)

        ' The short name is derived right after the new type is stored, before the viscous and
        ' blade checks use it.
        Call SetImpellerShortname(SetNr, DsgnActive)

        ' When NeedsNewDefaultViscousImpeller calls for it, given the style, new type and old
        ' type, viscous defaults are inserted. A type name containing Helical or Auger whose blade
        ' angle is still below 1 then gets an angle of 17.66.
        If NeedsNewDefaultViscousImpeller(ImpellerStyleAD(SetNr, DsgnActive), newimptyp, OldImpType) Then
            Call InsertDefaultViscous(SetNr, DsgnActive)
            If InStr(newimptyp, "Helical") > 0 Or InStr(newimptyp, "Auger") > 0 Then
                If ImpBladeAngle(SetNr, DsgnActive) < 1 Then Call SetImpellerBladeAngle(SetNr, DsgnActive, 17.66)
            End If
        End If

        ' Blade resets run only for non-viscous styles and only when the type actually changed, so
        ' re-clicking the current type leaves width and angle alone.
        If ImpellerStyleAD(SetNr, DsgnActive) <> "Viscous" And OldImpType <> newimptyp Then
            Select Case SetNr
                Case 0, 4
                    ' With ImpBladeWidthFixed false, the width is recomputed as the default
                    ' fraction times the diameter and shown in metres when MetricUnits, else
                    ' divided by 0.0254 for inches. A fraction of 0.2 on a 0.5 diameter stores 0.1
                    ' and shows about 3.937. With the flag true, the width data and text are
                    ' cleared and the box is disabled.
                    If Not ImpBladeWidthFixed(0, DsgnActive) Then
                        AllData(221, DsgnActive) = CStr(ImpBladeWidthDflt(0, DsgnActive) * ImpD(0, DsgnActive))
                        If MetricUnits Then
                            AppMain.TB091bladewidth1.Text =
                            DecSepUI(PFNNoZero(ImpBladeWidth(0, DsgnActive)))
                        Else : AppMain.TB091bladewidth1.Text =
                            DecSepUI(PFNNoZero(ImpBladeWidth(0, DsgnActive) / 0.0254))
                        End If
                        ObjectEnable(AppMain.TB091bladewidth1, False, False)
                    Else
                        AllData(221, DsgnActive) = ""
                        AppMain.TB091bladewidth1.Text = ""
                        ObjectDisable(AppMain.TB091bladewidth1, False, False)
                    End If

                    ' The blade angle is blanked in both form and data unless ImpBladeAngleFixed
                    ' is set.
                    If Not ImpBladeAngleFixed(0, DsgnActive) Then
                        AppMain.TB111bladeangle1.Text = ""
                        AllData(223, DsgnActive) = ""
                    End If

                    ' Order matters here. The blade-number list and the properties for set 1 are
                    ' refilled for the new type first, and only then does
                    ' ReadImpellerDataFromForms copy the form state back into the design data.
                    Call FillImpellerBladeNrList(1, True)
                    Call FillImpellerProperties(1)
                    Call ReadImpellerDataFromForms(DsgnActive)
                Case 1, 5
                    ' Same width and angle reset as the first set, applied to set 2's rows 239 and
                    ' 241 and its own text boxes.
                    If Not ImpBladeWidthFixed(1, DsgnActive) Then
                        AllData(239, DsgnActive) = CStr(ImpBladeWidthDflt(1, DsgnActive) * ImpD(1, DsgnActive))
                        If MetricUnits Then
                            AppMain.TB092bladewidth2.Text =
                            DecSepUI(PFNNoZero(ImpBladeWidth(1, DsgnActive)))
                        Else : AppMain.TB092bladewidth2.Text =
                            DecSepUI(PFNNoZero(ImpBladeWidth(1, DsgnActive) / 0.0254))
                        End If
                        ObjectEnable(AppMain.TB092bladewidth2, False, False)
                    Else
                        AllData(239, DsgnActive) = ""
                        AppMain.TB092bladewidth2.Text = ""
                        ObjectDisable(AppMain.TB092bladewidth2, False, False)
                    End If

                    If Not ImpBladeAngleFixed(1, DsgnActive) Then
                        AppMain.TB112bladeangle2.Text = ""
                        AllData(241, DsgnActive) = ""  'angle
                    End If

                    Call FillImpellerBladeNrList(2, True)
                    Call FillImpellerProperties(2)
                    Call ReadImpellerDataFromForms(DsgnActive)

                Case 2, 6

                    ' Same reset for set 3, on rows 257 and 259.
                    If Not ImpBladeWidthFixed(2, DsgnActive) Then
                        AllData(257, DsgnActive) = CStr(ImpBladeWidthDflt(2, DsgnActive) * ImpD(2, DsgnActive))
                        If MetricUnits Then
                            AppMain.TB093bladewidth3.Text =
                             DecSepUI(PFNNoZero(ImpBladeWidth(2, DsgnActive)))
                        Else : AppMain.TB093bladewidth3.Text =
                            DecSepUI(PFNNoZero(ImpBladeWidth(2, DsgnActive) / 0.0254))
                        End If
                        ObjectEnable(AppMain.TB093bladewidth3, False, False)
                    Else
                        AllData(257, DsgnActive) = ""
                        AppMain.TB093bladewidth3.Text = ""
                        ObjectDisable(AppMain.TB093bladewidth3, False, False)
                    End If

                    If Not ImpBladeAngleFixed(2, DsgnActive) Then
                        AppMain.TB113bladeangle3.Text = ""
                        AllData(259, DsgnActive) = ""  'angle
                    End If
                    Call FillImpellerBladeNrList(3, True)
                    Call FillImpellerProperties(3)
                    Call ReadImpellerDataFromForms(DsgnActive)

                Case 3, 7

                    ' Same reset for set 4, on rows 275 and 277.
                    If Not ImpBladeWidthFixed(3, DsgnActive) Then
                        AllData(275, DsgnActive) = CStr(ImpBladeWidthDflt(3, DsgnActive) * ImpD(3, DsgnActive))
                        If MetricUnits Then
                            AppMain.TB094bladewidth4.Text =
                             DecSepUI(PFNNoZero(ImpBladeWidth(3, DsgnActive)))
                        Else : AppMain.TB094bladewidth4.Text =
                            DecSepUI(PFNNoZero(ImpBladeWidth(3, DsgnActive) / 0.0254))
                        End If
                        ObjectEnable(AppMain.TB094bladewidth4, False, False)
                    Else
                        AllData(275, DsgnActive) = ""
                        AppMain.TB094bladewidth4.Text = ""
                        ObjectDisable(AppMain.TB094bladewidth4, False, False)
                    End If

                    If Not ImpBladeAngleFixed(3, DsgnActive) Then
                        AppMain.TB114bladeangle4.Text = ""
                        AllData(277, DsgnActive) = ""  'angle
                    End If

                    Call FillImpellerBladeNrList(4, True)
                    Call FillImpellerProperties(4)
                    Call ReadImpellerDataFromForms(DsgnActive)
            End Select
        End If
        ' The recalculation runs after every selection, whether or not the type changed.
        Call CalculateAndLVupdateAfterImpellerGraphicSelection(True)
        ' The previous type is left in oldinputtekst, so the value before the click remains
        ' available after the update.
        oldinputtekst = OldImpType

    End Sub

    ''' <summary>
    ''' Decides whether a catalogue entry gets a preview picture. Only an empty style, or a Viscous
    ''' style whose name contains Scraper or Helical-Anc, returns False. Matching is exact and
    ''' case-sensitive, so any other spelling still gets a picture.
    ''' </summary>
    Public Function ShowImpellerGraphic(ImpStyleTekst As String, ImpNameTekst As String) As Boolean

        ShowImpellerGraphic = True

        Select Case ImpStyleTekst
            Case ""     'if not listed in speadsheet
                ShowImpellerGraphic = False
            Case "Viscous"          'viscous impellers hidden from the preview list
                If ImpNameTekst.Contains("Scraper") Then ShowImpellerGraphic = False
                If ImpNameTekst.Contains("Helical-Anc") Then ShowImpellerGraphic = False
        End Select

        Exit Function

    End Function

    ''' <summary>
    ''' True exactly when the preview table is visible; CloseAllPreviewPanels uses it to decide
    ''' whether to close the table.
    ''' </summary>
    Public Function ImpellerTypesPanelNeedsClosing() As Boolean

        If AppMain.ImpImageTable.Visible Then Return True
        Return False

    End Function

    ''' <summary>
    ''' Closes every open preview panel, using each panel's own open test so closed panels are left
    ''' untouched. Any exception is swallowed, which also skips the closers after the one that
    ''' threw.
    ''' </summary>
    Public Sub CloseAllPreviewPanels()

        Try
            ' The same start-up guard as the other entry points, so nothing is touched before a
            ' successful launch.
            If Starting Or Not SuccessfulLaunch Then Exit Sub

            If BottomAndHeadPanelsNeedClosing() Then Call CloseVesselBottomAndHeadPanels(False)
            If BaffleStylesPanelNeedsClosing() Then Call CloseBaffleStylePanels(False)
            If ImpellerTypesPanelNeedsClosing() Then Call CloseImpImageTableDropDownListAndSetFocusToD()
            If SpargerStylesPanelNeedsClosing() Then Call CloseSpargerStylePanels(False)
            If AppMain.GrbVesselStyle.Visible Then Call HideGrbVesselStyle()

        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Closes the preview table. When the impeller tab is the selected tab, it first stores the
    ''' set's trimmed type text in oldinputtekst and moves focus to that set's pump-direction combo.
    ''' The table is closed whether or not that first part throws.
    ''' </summary>
    Public Sub CloseImpImageTableDropDownListAndSetFocusToD()
        If Starting Or Not SuccessfulLaunch Then Exit Sub

        Try
            If AppMain.TabControlProcess.SelectedTab.Name = "TabImpellers2" Then
                ' Tag holds the 1-based set, so sets 1 and 5 reach case 0. Tag 0 gives -1, which
                ' matches no case, so only the close runs.
                Select Case ConvertInt(CStr(AppMain.ImpImageTable.Tag)) - 1
                    Case 0, 4
                        ' oldinputtekst is captured before focus moves away from the type combo.
                        oldinputtekst = AppMain.CB051imptype1.Text.Trim
                        AppMain.CB071pumpdir1.Focus()
                    Case 1, 5
                        oldinputtekst = AppMain.CB052imptype2.Text.Trim
                        AppMain.CB072pumpdir2.Focus()
                    Case 2, 6
                        oldinputtekst = AppMain.CB053imptype3.Text.Trim
                        AppMain.CB073pumpdir3.Focus()
                    Case 3, 7
                        oldinputtekst = AppMain.CB054imptype4.Text.Trim
                        AppMain.CB074pumpdir4.Focus()
                End Select

            End If
            Call CloseImpImageTableDropDownList()
        Catch
            Call CloseImpImageTableDropDownList()
        End Try

    End Sub

    ''' <summary>
    ''' Reverses the visible effects of FillImpellerGraphicDropdown: SetPreviewMaxDropDownItems is
    ''' called, the close button is hidden, Tag is reset to 0 so the selection handler ignores later
    ''' clicks, and the table is hidden. Errors are swallowed.
    ''' </summary>
    Public Sub CloseImpImageTableDropDownList()
        If Starting Or Not SuccessfulLaunch Then Exit Sub

        Try
            SetPreviewMaxDropDownItems()

            AppMain.PbXcloseImpellerPanels.Visible = False
            ' Tag is cleared before the table is hidden, so a handler firing in between already
            ' sees no open set.
            AppMain.ImpImageTable.Tag = 0
            AppMain.ImpImageTable.Visible = False
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Checks the preview radio button whose text equals SelectedImpName and unchecks the rest,
    ''' across all 26 slots including blanked ones. Blank slots have empty text, so an empty name
    ''' matches them.
    ''' </summary>
    Public Sub SetImpRbForSelectedImpeller(SelectedImpName As String)

        Dim ImpPBox As PictureBox = AppMain.ImpBox01
        Dim ImpRb As RadioButton = AppMain.ImpRb01
        Dim ImpIndx As Integer

        For ImpIndx = 1 To 26
            SelectImpBox(ImpIndx, ImpPBox, ImpRb)
            If ImpRb.Text = SelectedImpName Then
                ImpRb.Checked = True
            Else
                ImpRb.Checked = False
            End If
        Next

    End Sub

    ''' <summary>
    ''' Points the two ByRef aliases at slot ImpBoxNr's picture box and radio button. Numbers
    ''' outside 1–26 leave both aliases as they were, so the caller keeps acting on whatever slot it
    ''' held before.
    ''' </summary>
    Public Sub SelectImpBox(
                            ImpBoxNr As Integer,
                            ByRef ImpBoxAlias As PictureBox,
                            ByRef ImpRbAlias As RadioButton)

        Select Case ImpBoxNr
            Case 1
                ImpBoxAlias = AppMain.ImpBox01
                ImpRbAlias = AppMain.ImpRb01
            Case 2
                ImpBoxAlias = AppMain.ImpBox02
                ImpRbAlias = AppMain.ImpRb02
            Case 3
                ImpBoxAlias = AppMain.ImpBox03
                ImpRbAlias = AppMain.ImpRb03
            Case 4
                ImpBoxAlias = AppMain.ImpBox04
                ImpRbAlias = AppMain.ImpRb04
            Case 5
                ImpBoxAlias = AppMain.ImpBox05
                ImpRbAlias = AppMain.ImpRb05
            Case 6
                ImpBoxAlias = AppMain.ImpBox06
                ImpRbAlias = AppMain.ImpRb06
            Case 7
                ImpBoxAlias = AppMain.ImpBox07
                ImpRbAlias = AppMain.ImpRb07
            Case 8
                ImpBoxAlias = AppMain.ImpBox08
                ImpRbAlias = AppMain.ImpRb08
            Case 9
                ImpBoxAlias = AppMain.ImpBox09
                ImpRbAlias = AppMain.ImpRb09
            Case 10
                ImpBoxAlias = AppMain.ImpBox10
                ImpRbAlias = AppMain.ImpRb10
            Case 11
                ImpBoxAlias = AppMain.ImpBox11
                ImpRbAlias = AppMain.ImpRb11
            Case 12
                ImpBoxAlias = AppMain.ImpBox12
                ImpRbAlias = AppMain.ImpRb12
            Case 13
                ImpBoxAlias = AppMain.ImpBox13
                ImpRbAlias = AppMain.ImpRb13
            Case 14
                ImpBoxAlias = AppMain.ImpBox14
                ImpRbAlias = AppMain.ImpRb14
            Case 15
                ImpBoxAlias = AppMain.ImpBox15
                ImpRbAlias = AppMain.ImpRb15
            Case 16
                ImpBoxAlias = AppMain.ImpBox16
                ImpRbAlias = AppMain.ImpRb16
            Case 17
                ImpBoxAlias = AppMain.ImpBox17
                ImpRbAlias = AppMain.ImpRb17
            Case 18
                ImpBoxAlias = AppMain.ImpBox18
                ImpRbAlias = AppMain.ImpRb18
            Case 19
                ImpBoxAlias = AppMain.ImpBox19
                ImpRbAlias = AppMain.ImpRb19
            Case 20
                ImpBoxAlias = AppMain.ImpBox20
                ImpRbAlias = AppMain.ImpRb20
            Case 21
                ImpBoxAlias = AppMain.ImpBox21
                ImpRbAlias = AppMain.ImpRb21
            Case 22
                ImpBoxAlias = AppMain.ImpBox22
                ImpRbAlias = AppMain.ImpRb22
            Case 23
                ImpBoxAlias = AppMain.ImpBox23
                ImpRbAlias = AppMain.ImpRb23
            Case 24
                ImpBoxAlias = AppMain.ImpBox24
                ImpRbAlias = AppMain.ImpRb24
            Case 25
                ImpBoxAlias = AppMain.ImpBox25
                ImpRbAlias = AppMain.ImpRb25
            Case 26
                ImpBoxAlias = AppMain.ImpBox26
                ImpRbAlias = AppMain.ImpRb26

        End Select

    End Sub

    ''' <summary>
    ''' Looks up the preview image for an impeller code and leaves it in
    ''' KM_Buffer.PbBuffer.BackgroundImage for the caller to copy. Every case, including the
    ''' fallback, assigns the buffer, so it is always overwritten.
    ''' </summary>
    Public Sub SelectImpellerGraphic3D(ImpShortName As String, FullName As String, DI As Integer)

        ' The code is trimmed and upper-cased before matching, so "hf-n " finds the HF-N case. All
        ' case labels are written in upper case to suit this.
        Select Case ImpShortName.ToUpper.Trim
            ' Hyphenated and unhyphenated spellings of one code are listed together, so either
            ' form from the catalogue finds the same image.
            Case "HF-N", "HFN"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbHFrolled3bl3D30deg.BackgroundImage
            Case "HF-M", "HFM"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PBHFM3bl3D.BackgroundImage
            Case "PQHFI"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PBHFM3bl3D.BackgroundImage
            Case "HF-W", "HFW"
                ' HF-W reuses the image also used for A320 and A340 below.
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA320Dn.BackgroundImage
            Case "HF-XW", "HFXW"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbIsoHFWide3bl.BackgroundImage

            ' HEF shares its image with HE-3, HE3 and FPF33.
            Case "HEF"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_C.PbIsoHE3.BackgroundImage

            ' All of these codes map to one disperser image.
            Case "HS", "CCS", "CS1", "CS2", "CS3", "CS11", "CS22", "CS33", "CS13"     '(KmImpCCSSickle)
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_C.PbDisperserCS1.BackgroundImage
            Case "HYD"
                ' HYD reuses the HF-N image.
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbHFrolled3bl3D30deg.BackgroundImage
            Case "A245", "AERP" '(KmImpA245); changed on 23/8/2020
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA245.BackgroundImage
            Case "A310", "A510", "A510E12", "A510E22", "A510E32" '(KmImpA310A, kmimpA310B); changed on 23/8/2020
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA310A.BackgroundImage
            Case "A312", "PQSHF" '(KmImpA310Down, KmImpA310down); changed on 23/8/2020
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.Wedge2D.BackgroundImage
            Case "A315", "A345" 'Changed on 23/8/2020 (KmImpA315down, kmimpa315down),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA315Dn.BackgroundImage
            Case "A320", "A340"      ' (KmImpA320, KmImpA320alt)'changed on 23/8/2020
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA320Dn.BackgroundImage
            Case "A333", "CLNE"        '   'changed on 23/8/2020
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_L.PbR333.BackgroundImage
            Case "A6000"      ' (KmA6000DualAxial), (kmA6000DualAxial)
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA6000.BackgroundImage
            Case "A6100"      '(KmA6100DualAxial)
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_L.PbIsoA6100.BackgroundImage
            Case "ANCHORTB", "ANCTB"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.PbAnchor.BackgroundImage
            Case "ANCHOR", "MAC"      ' (KmImpAnchor), (KmImpAnchor),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.PbAnchorNoTopBar.BackgroundImage
            Case "AQB"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbAquaJetB.BackgroundImage
            Case "ARI", "ARI2", "ARI-2" '(KmImpARI, kmimpari)
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.IsoRaglessPhl.BackgroundImage

            Case "AUGER"      '(KmImpAuger, kmimpauger)
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.PbAuger.BackgroundImage
            Case "BART", "R510"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoDisperserBarTurbine.BackgroundImage
            Case "BNA"      '(KmImpBanana, kmimpbanana)'added std
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbBanana3D.BackgroundImage
            Case "BT-6", "BT6", "BDT", "BAKKER"      '(KmImpBakker, kmimpbakker)'changed on 23/8/2020 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.Pb3DBakker.BackgroundImage
            Case "BRU"      '(KmImpBrumagin, kmimpbrumagin)
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.Brumagin3D.BackgroundImage
            Case "CBGL"      '(KmImpIsoGLCBT, kmimpisoglcbt)'changed into iso gl on 23/8/2020
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_GlassLined.PbIsoGLCBT4.BackgroundImage
            Case "CBT"      '(KmImpCBTiso, kmimpcbtiso)
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbIsoCBT.BackgroundImage
            Case "CBMF"      '(KmImpCBFMixerISO), kmimpcbfmixeriso)
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbCBFM3D.BackgroundImage

                ''============================================================================
            Case "CBT_P"      '(KmCounterflowRef, kmcounterflowref), (KmCounterflowRef, kmcounterflowref),
                ' Codes ending in _P take their images from Sprites_Manufacturer_G.
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbCBT3D.BackgroundImage
            Case "CBR_P"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbCBR3D.BackgroundImage

                ''============================================================================
            Case "CD-6", "CD6", "SDT"      '(KmImpSDTiso, kmimpsdtiso)
                ' CD-6, SMITH, R130 and their aliases all share one disk-turbine image.
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoSmith.BackgroundImage
            Case "SMITH", "MC6"      '(KmImpSDTiso, kmimpsdtiso)  (KM_MiscImpellers, pbmc6-3D); MC6 toegevoegd 10/9/2022
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoSmith.BackgroundImage
            Case "CNTRW", "CNTRI"      '(KmImpCntrFlowWhite), kmimpCntrFlowWhite),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbIsoCounterflow1.BackgroundImage
            Case "CNTR1", "CNTRM1", "A620", "A-620"    '(KmImpCntrFlow1), kmimpCntrFlow1) 'changed into iso gl on 23/8/2020
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoMig3D.BackgroundImage
            Case "CNTR2", "CNTRM2", "IMIG", "INTERMIG", "CNTRII"      '(KmImpCntrFlow2), kmimpCntrFlow2) 'changed into iso gl on 23/8/2020
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbIsoCounterflow2.BackgroundImage
            ' Besides its own catalogue code, COLL is also reached through the Mill-Po name
            ' override in FillImpellerGraphicDropdown.
            Case "COLL", "CMILL"      '(KmImpColloidMill), kmimpColloidMill),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbCmSmall.BackgroundImage
            Case "COMJ", "COMBI", "RVRS"      '(KmImpCombiJet, kmimpCombiJet)
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoCombiJet.BackgroundImage
            Case "CONE"      '(ImpellerConeInducer from misc Impellers), ImpellerConeInducer),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Vessels.ConeInducer2D.BackgroundImage
            Case "COW", "R500"      '(KmImpCowles, kmimpcowles), ImpCowles, ImpCowles
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoDisperserCowles.BackgroundImage
            Case "COW-W"      '(KmImpCowlesCoarse, kmimpCowlesCoarse), ImpCowlesCoarse, ImpCowlesCoarse
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoDisperserCoarse.BackgroundImage
            Case "EXTR"      '(KmImpExtractorRertoNR, kmimpExtractorRertoNR) 'empllerDiffuser retro fit), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbExtractor3D.BackgroundImage
            Case "EXTS"         '(KmImpExtractorRertoNR, kmimpExtractorRertoNR) 'empllerDiffuser retro fit), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbExtractorSlicer3D.BackgroundImage
            Case "SLCR"      '(KmImpSlicer, kmimpSlicer), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbSlicer3D.BackgroundImage
            Case "CUP"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.CupBlade3D.BackgroundImage
            Case "DDFR"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.KmFrame2.BackgroundImage
            ' MIZER and MZR further down reuse this image.
            Case "DISS"       '(KmImpTheDissolver changed to 3D on 23/8/2020
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.Dissolver3D.BackgroundImage
            ' These codes share the image used by SWT.
            Case "DSPR", "CS44", "CS55", "CS66"      '(KmImpDSpiral, kmimpDSpiral), '(ImpellerSawtooth, impellerSawtooth), '(ImpellerSawtooth, impellerSawtooth), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.Sawtooth3D.BackgroundImage

            Case "DTGL"      '(kmceainducer13to23),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbGlDisk3D.BackgroundImage

            Case "EAR"     '(ImpellerSegmentFront, impellerSegmentFront)
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbSegment3Dsmall.BackgroundImage
            Case "EPAL"      '(KmImpEpal, kmimpEpal)  hierboven wegens tracing
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoEpal3D.BackgroundImage
            Case "EPR", "VRTC"      '(KmImpEpalVortico, kmimpEpalVortico)
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoEpoxR3D.BackgroundImage

            Case "FDT", "FOAM"      '(KmImpFDTiso, kmimpFDTiso)
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_GlassLined.PbIsoFoamBreaker.BackgroundImage
            Case "RAKE"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbFoamRaker3D.BackgroundImage
            Case "SLNGC"      '(Kmimpslingercurved), kmimpslingercurved), ,
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbSlingerCurved3D.BackgroundImage

            Case "SLNGS"      '(Kmimpslingerstraight), kmimpslingerstraight), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbSlingerStraight3D.BackgroundImage
            Case "FFFD2"      ' '(KmfrFrame2impeller), kmfrframe2impeller)
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbFusionFD2.BackgroundImage
            Case "FRAME", "FRM"      ' (KmImpellerFrame, kmimpellerFrame), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.PbFrame3D.BackgroundImage
            Case "FRO", "FRMO"      ' (kmimpopGN, kmimpopGN), (kmimpopGN, kmimpopGN), '
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.PbopenFrame.BackgroundImage
            Case "GASJ"      '(KmImpkmGasJ, kmimpkmGasJ), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.PbIsoGasInducer.BackgroundImage
            Case "GATE"      ' (KmImpGate3D, kmimpgate3D),  
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.PbGate3Db.BackgroundImage
            Case "GF"      ' (kmimpGF, kmimpGF), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbGasfoil.BackgroundImage
            Case "GF2BL"      ' (kmimpGF, kmimpGF), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.GasFoil2Blades.BackgroundImage
            Case "GLDCB"      '(KmImpsdtiso, kmimpSDTiso)      'concave glass lined disk
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoGlDiskConcave.BackgroundImage
            Case "GLPBT"      '(KmImpisoGLPBT45, kmimpisoGLPBT45) PBTDn,  PBT2DnSM,
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_GlassLined.PbGlPBT3arms.BackgroundImage
            Case "PBT_P"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbPBT3D.BackgroundImage
            Case "HE-3", "HE3", "FPF33"      '(KmImpHE3D), KmImpHE3D),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_C.PbIsoHE3.BackgroundImage
            Case "HELICAL", "HELIX", "HEL"      '(KmImpHelixPump, kmimpHelixPump), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.PbDoubleHelix.BackgroundImage
            Case "HLCLSEG"      ' (KMHLCLsegment, kmHLCLsegment),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.PbHelixSegmentedSmall.BackgroundImage

            Case "HFGL"      '(KmImpisoGLHF4blDn), '(KmImpisoGLHF4blDn), '(KmImpisoGLHF4blDn), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_GlassLined.PbIsoGLHF4blDn.BackgroundImage
            Case "TBF_P"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbTBF3D.BackgroundImage
            Case "TBX_P"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbTBX3D.BackgroundImage
            Case "GST_P"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbGST3D.BackgroundImage

            Case "HF-I"      '(KmImpHF3bl60deg), kmimpHF3bl60deg), kmimpHF3bl60deg), kmimpHF3bl60deg),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_C.PbIsoSC3.BackgroundImage
            Case "IPRP"      '(KmIPrpEkatoIsopr), kmIPrpEkatoIsopr),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoIsoprop3D.BackgroundImage

            Case "ISOB"      '(KmIJBEkato3D), kmIJBEkato3D),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoIsojetB3d.BackgroundImage

            Case "ISOJ"      '(KmImpIJSEkato3D), kmImpIJSEkato3D),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoIsoJet3D.BackgroundImage

            Case "JF-3", "JF3"      '(KmImpHFrolled, kmimpHFrolled),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbHFrolled40deg.BackgroundImage
            Case "JT-2", "JT2", "CNTRJT"      '(KmImpJTIso, kmimpJTIso), '(KmImpJTIso, kmimpJTIso), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_C.PbJT2Iso.BackgroundImage
            Case "LB"      '(KmImpisoLBarFront, kmimpisoLBarFront),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.LongBlade3D.BackgroundImage
            Case "LTB"      '(KmImpisoLongTailBlades, kmimpisoLongTailBlades),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_S.SumitomoLtBlend3D.BackgroundImage
            Case "LVB", "LV-B"      '(KmImpLVBlend3D, kmimpLVBlend3D), '(KmImpLVBlend3D, kmimpLVBlend3D), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_S.PbLvBlendIso1Imp.BackgroundImage
            Case "MAXBLEND", "SMB", "MXB"      '(KmImpMaxBlendGatesII, kmimpMaxBlendGatesII), (KmImpMBGII, kmimpMBGII), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_S.PbIsoMaxBlend.BackgroundImage
            ' R135 further down reuses this image.
            Case "MDT", "MIDDLETON"      '(KmImpIsoMiddleton, kmimpIsoMiddleton),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoMiddleton.BackgroundImage
            Case "MF", "MFT", "HF-MXT"      '(KmImpMaxfloT, kmimpMaxfloT),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_C.PbISOMaxfloT.BackgroundImage
            Case "MFW", "MFY", "HF-MXSE", "HF-MXW", "HF-MXY"      '(KmImpMaxfloW, kmimpMaxfloW),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_C.PbMaxfloW.BackgroundImage
            Case "MXT_P"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMXT3D.BackgroundImage

            Case "MBI", "MGA"      '(KmImpMBI, kmimpMBI), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbIsoMagneticImpeller.BackgroundImage
            Case "MGR"      '(KmImpMagRadialSmall, kmimpMagRadialSmall),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbMagRadialSmall.BackgroundImage
            ' MIG shares this image with the CNTR1 group above and MC2 below.
            Case "MIG"      '(KmImpMigIso, kmimpMigIso),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoMig3D.BackgroundImage

            Case "MIZER", "MZR"      '(  KmImpMizer, kmimpMizer),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.Dissolver3D.BackgroundImage

            Case "OPTI"      '(KmImpOptiFoil, kmimpOptiFoil), (KmImpOptiFoil, kmimpOptiFoil),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_GlassLined.Optifoil3D.BackgroundImage
            Case "PAD"      '(KmImpPaddles, kmimpPaddles), '(KmImpPaddles, kmimpPaddles), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbPaddle3D.BackgroundImage
            Case "PAR", "EPAR"      '(KmImpPbarM3d, kmimpPbarM3d), '(KmImpPbarM3d, kmimpPbarM3d),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbParaFlowc3D.BackgroundImage

            Case "PBGL" '(KmImpPBGLBlendISO), kmimpPBGLBlendISO),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_GlassLined.PbIsoGlPbt4blDown.BackgroundImage

            Case "PBT"      '(KmImpPbtblendiso, kmimpPbtblendiso),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbISOPBT4bl45degDn.BackgroundImage
            Case "PBT30"      '(KmImpPBT30, kmimpPBT30),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.KmPBT30.BackgroundImage
            Case "PBT60"      '(KmImpPBT60, kmimpPBT60),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbPBT2bl60deg.BackgroundImage
            Case "PHJ-CSD", "CNCL"      ' (KmImpPhJetCSD,  kmimpPhJetCSD),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoPhasejet3D.BackgroundImage

            Case "PHJ", "PHJSTD"      '(KmImpPhJetStraight, kmimpPhJetStraight),(KmImpPhJetStraight, kmimpPhJetStraight),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.PhaseJetStraight3D.BackgroundImage

            Case "POP", "PBTOP"      '(KmImpPbtOpen, kmimpPbtOpen),   (KmImpPbtOpen, kmimpPbtOpen),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PBTOpen3D.BackgroundImage
            Case "PROP" '(KmImpPropellerIso, kmimpPropellerIso),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PBprop3blISO.BackgroundImage
            Case "PSHR"      '(KmImpPropShroud, kmimpPropShroud),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PBTRing3D.BackgroundImage
            Case "PSTB"      '(KmImpPropBlade, kmimpPropBlade), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PBTRingStabilizers.BackgroundImage
            Case "PUMPC"      '(KmImpPumperCurved, kmimpPumperCurved), (kmimplSlank_3D, kmimplslank_3D),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbPumperCurved.BackgroundImage

            Case "PUMPS"      '(KmImpPumperStraight, kmimpPumperStraight), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbPumperStraight.BackgroundImage

            Case "PVISC"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoParavisc3D.BackgroundImage

            Case "R130"     '    '(KmImpSmith, kmimpSmith),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoSmith.BackgroundImage

            Case "R135"    ' '(KmImpisoMiddleton, kmimpisoMiddleton),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoMiddleton.BackgroundImage

            Case "R335", "AERD"      '(KmImpR335v2, kmimpR335v2),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbR335.BackgroundImage
            Case "R45" '(KmImpRushton45, kmimpRushton45),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.Rushton45deg3D.BackgroundImage

            Case "R60" '(KmImpRushton60, kmimpRushton60),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.Rushton60deg3D.BackgroundImage
            Case "RBT", "RING"      '(KmImpRingMixer4b, kmimpRingMixer4b), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbIsoRingMixer3bl.BackgroundImage

            Case "RCGL", "RCI"     '(KmImpRCIGLback), kmimpRCIGLback),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_GlassLined.PbIsoGLRCI3bl.BackgroundImage
            Case "RCI_P"      '(KmImpIsoRCL, kmimpIsoRCL),
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbRCI3D.BackgroundImage
            Case "RCI-N"      '(kmimprigredback), kmimprigredback),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbGLRCI3bl.BackgroundImage
            Case "RDT", "D-6", "D6", "RUSHTON", "RSH690"      '(KmIGDT, kmIGDT),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbRushton3D.BackgroundImage
            Case "RFB"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PBTRingFlat3D.BackgroundImage
            Case "RL-3", "RL3"  '(KmImpIsoRL, kmimpIsoRL),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbIsoCleanLine.BackgroundImage
            ' Each RS- code has its own small image from KM_Sprites; only RS-MED3/RS-MED and
            ' RSTAT/RS-SLOT are paired.
            Case "RS-WM" '(KmImpRSW1M2, kmimpRSW1M2),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSW1M2small.BackgroundImage
            Case "RS-MED2" ''  '(KmImpRSMed2, kmimpRSMed2),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSmed2Small.BackgroundImage
            Case "RS-MED4"      '(KmImpRSMed4, kmimpRSMed4),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSmed4Small.BackgroundImage
            Case "RS-MED0"      '(kmimpRSMed0, kmimpRSMed0),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRsMed0small.BackgroundImage
            ' RSTAT is also reached through the Stator-Po name override in
            ' FillImpellerGraphicDropdown.
            Case "RSTAT", "RS-SLOT"      '(kmimpslot, kmimpslot),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRsSmall.BackgroundImage
            Case "RS-XW"      '(KmImpRSXwide, kmimpRSXwide),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSXwideSmall.BackgroundImage
            Case "RS-WIDE" '(KmImpRSW1, kmimpRSW1),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSwideSmall.BackgroundImage
            Case "RS-MED1"      '(KmImpRSsolo, kmimpRSsolo),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSsoloSmall.BackgroundImage
            Case "RS-MED3", "RS-MED"      '(KmImpRSMed, kmimpRSMed, KmImpRSMed3, kmimpRSMed3),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSmediumSmall.BackgroundImage
            Case "RS-SMALL"      '(kmimpRSSmallHoles, kmimpRSSmallHoles),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSsmallholesSmall.BackgroundImage
            Case "RS-FINE"      '(kmimpRSFine, kmimpRSFine),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSfineSmall.BackgroundImage
            Case "RS-SQR"      '(kmimpRSsquare, kmimpRSsquare),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSsquareSmall.BackgroundImage
            Case "RS-NAR"      '(kmimpRSnarrow, kmimpRSnarrow),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSnarrowSmall.BackgroundImage
            Case "RS-ANGLE" '(kmimpRSshapeD, kmimpRSshapeD),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSangledSmall.BackgroundImage
            Case "RS-VS" '(KmImpRSShape, kmimpRSShape),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSvshapeSmall.BackgroundImage
            Case "RS-AXIAL" '(kmimpRSaxial3, kmimpRSaxial3),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSaxialSmall.BackgroundImage

                ''============================================================================

            Case "SRFB", "RVB", "FULLD" '(KmImpRVB, kmimpRVB),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_S.SumitomoRfBlend3D.BackgroundImage
            Case "SB1L" '(KmImpSB1L, kmimpSB1L)   'single blade Front Blade UP impeller for a single Baffe to balance the teangeltial force
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbSingleBladeLeft.BackgroundImage
            Case "SB1R" '(KmImpSB1R, kmimpSB1R)'singleblade back Blade Down impeller for a single Baffe to balance the teangeltial force
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbSingleBladeRight.BackgroundImage
            Case "SC-3", "SC3"      '(KmImpisoC3, kmimpisoC3),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_C.PbIsoSC3.BackgroundImage
            Case "SFL", "SBR"      '(KmImpSFLa, kmimpSFLa),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoSolidfoil3D.BackgroundImage

            Case "SMTH"     '           '(kmimpsmitharray), kmimpsmitharray),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbHFM2bl.BackgroundImage
            Case "SPIRAL" '(KmImpSpinach3D, kmimpSpinach3D),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbIsoSpiralMixer.BackgroundImage
            Case "STZETA" '(kmimpZeta2D, kmimpZeta2D),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.StelzerZeta2D.BackgroundImage
            Case "KT3", "KT-3"     '           '(ImpellerFLowMeterT), impellerFLowMeterT),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbKT3.BackgroundImage
            Case "SWPC", "PPS390"      '(KmSweeperCurved, kmSweeperCurved), ImpellerSweeperPitched,
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Vessels.PbSweeperCurved.BackgroundImage
            Case "SWPP" '(KmSweeperPitched, kmSweeperPitched),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Vessels.PbSweeperPitched.BackgroundImage
            Case "SWPS", "SWPV", "PP390"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Vessels.PbSweeperVertical.BackgroundImage
            Case "SWT"     '           '(ImpellerSawtooth, impellerSawtooth),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.Sawtooth3D.BackgroundImage

            Case "TKL" '(KmImpTickler3D, kmimpTickler3D),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbTickler3D.BackgroundImage

            Case "TRAP"      '(KmImpTrap3D, kmimpTrap3D),  'changed into iso gl on 23/8/2020
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.Trapezoidal3D.BackgroundImage
            Case "VBGL" '(KmImpisoGLVBT4bl, kmimpisoGLVBT4bl),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_GlassLined.PbIsoGLVBT4bl.BackgroundImage

            Case "VBT", "SBT" '(KmImpVBT4bl, kmimpVBT4bl),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbVBT4bl.BackgroundImage
            Case "VOB", "SBTOP"      '(KmImpVBTopen, kmimpVBTopen),  (KmImpOpenVertBlend, kmimpOpenVertBlend),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.VBTopen3D.BackgroundImage
            Case "VPR"      ' (KmImpVisco, kmimpVisco),  
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoViscoprop3D.BackgroundImage

            Case "VRDT" '(Kmpdwp, kmpdwp), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoRiet.BackgroundImage
            Case "WIJ"      ' (KmImpWingJet, kmimpWingJet),  
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoWingjet3D.BackgroundImage

            Case "WSE-3", "WSE3"      ' (KmImpwse3, kmimpwse3)
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_C.PbWSE3.BackgroundImage
            Case "XE-3", "XE3", "XEF"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_C.PbISOXE3.BackgroundImage
            Case "EVOLUTION", "3PM-0030" '(3PM0030_3D, 3PM0030_3D), 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_P.Pb3DEvolution.BackgroundImage
            Case "EXCELLENT", "3PM-1084" '(3PMexcellent_3D, 3PMexcellent_3D),
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_P.Pb3DExcellent.BackgroundImage
            Case "HURRICANE", "3PM-0134"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_P.Pb3DHurricane.BackgroundImage
            Case "MASTER", "3PM-0242" 'master changed from Extreme + 13/08/2024
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_P.Pb3DMaster.BackgroundImage

            Case "PREMIUM", "2PM-0650" '(2PM065-basic_3D, 2PM065-BASIC_3D), 2PM0650_3D  but 2PM05basic_d=0.38 and 2pm0650_3d =0.65
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_P.Pb3DPremium.BackgroundImage
            Case "AE339" 'PBBAgitator_3D
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_A.Pb3D_AGX_AE339.BackgroundImage
            Case "HY339" 'PBHYAgitator_3D
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_A.Pb3D_AGX_HY339.BackgroundImage
            Case "HYM345" 'PBHYM345Agitator_3D
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_A.Pb3D_AGX_HYM345.BackgroundImage
            Case "HYS340" 'kmImp_AGX_HYS340
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_A.Pb3D_AGX_HYS340.BackgroundImage
            Case "HYWX445" 'kmImp_AGX_HYWX445
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_A.Pb3D_AGX_HYXW445.BackgroundImage

            Case "MXT345" 'PBMXT345Agitator_3D
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_A.Pb3D_AGX_MXT345.BackgroundImage
            Case "WB430" 'kmImp_AGX_WB430
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_A.Pb3D_AGX_WB430.BackgroundImage
            Case "WB445" 'kmImp_AGX_WB445
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_A.Pb3D_AGX_WB445.BackgroundImage

            Case "AGXSWPR", "SWPR" 'PBSweeperAGX_3D,
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_A.PbAGXsweeper3D.BackgroundImage

            Case "UZB" 'PBUbladeSmall,
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.PbUbladeSmall.BackgroundImage
            Case "ZZB" 'PbZbladeSmall,
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.PbZbladeSmall.BackgroundImage

            Case "ANCST" 'kmImp_straighAnchor
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.PbAnchorStraight.BackgroundImage

            Case "VRB" '''' KmImp_ViscVertical
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbViscVertical.BackgroundImage
            Case "VIA" 'KmImp_ViscIn
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbViscIn.BackgroundImage
            Case "VOA" 'KmImp_ViscOut
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbViscOut.BackgroundImage
            Case "HRB" 'KmImp_ViscHorizontal
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbViscHorizontal.BackgroundImage
            Case "PADS" 'KmImp_viscSPadd
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbPaddleStraight.BackgroundImage
            Case "PADL" 'KmImp_viscLPadd
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PmViscPaddle.BackgroundImage
            ' Each TT code maps to its own image from Sprites_Manufacturer_G.
            Case "TTA" ' Transfer Mixel TTA
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMixelTTA3D.BackgroundImage
            Case "TTFD" ' Transfer Mixel TTFD
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMixelTTFD3D.BackgroundImage
            Case "TTPA" ' Transfer Mixel TTPA
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMixelTTPA3D.BackgroundImage
            Case "TTS" ' Transfer Mixel TTS
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMixelTTS3D.BackgroundImage
            Case "TTAD" ' Transfer Mixel TTAD
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMixelTTAD3D.BackgroundImage
            Case "TTF" ' Transfer Mixel TTF
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMixelTTF3D.BackgroundImage

            ' In this M-prefixed group, some codes have their own images, while MP6, MG6, MPD6,
            ' MCD, MC2, MC2-C, MP2 and MS2 reuse images listed for other codes.
            Case "MF3"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMF3_Rolled.BackgroundImage   'Should be PbMF3.Image but image appears wrong orientation. Have changed the image in Sprites_Manufacturer_G at 20/4/2025
            Case "MH3", "MH", "MHF"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMH3.BackgroundImage
            Case "MX3"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMX3.BackgroundImage
            Case "MX4"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMX4.BackgroundImage
            Case "MP4"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMP4.BackgroundImage
            Case "MP6"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbPBT6.BackgroundImage
            Case "MG6"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.Pb3DBakker.BackgroundImage
            Case "MPD6"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.Rushton45deg3D.BackgroundImage

            Case "MS4"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMS4.BackgroundImage
            Case "MD6"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMD6.BackgroundImage
            Case "MCD"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D_DiskTurbines.PbIsoDisperserCowles.BackgroundImage
            Case "MC2"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoMig3D.BackgroundImage
            Case "MC2-C"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbIsoCounterflow2.BackgroundImage

            Case "MP2"      '(kmimpSTICK), kmimpSTICK), KmCounterflowRef 
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbTickler3D.BackgroundImage
            Case "MS2"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbTicklerStraight3D.BackgroundImage

            ' An unknown or empty code gets this default image, so an entry without a case never
            ' inherits the previous entry's picture from the shared buffer.
            Case Else
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PBVBT2bl.BackgroundImage
        End Select

    End Sub

End Module
