Partial Public Class AppMainWF
    Inherits Form

    ''' <summary>
    ''' Clicking the tab header closes the impeller picture table and moves focus to D.
    ''' </summary>
    Private Sub TabImpellers2_Click(sender As Object, e As EventArgs) _
        Handles TabImpellers2.Click
        ' An exception from closing the table is caught and discarded, so a tab click never raises
        ' an error.
        Try
            ' Intentionally do NOT change the selected tab here.
            CloseImpImageTableDropDownListAndSetFocusToD()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A click on an impeller option button sets that type; the button is already checked.
    ''' </summary>
    Private Sub ImpRb_Click(sender As Object, e As EventArgs) _
        Handles ImpRb01.Click, ImpRb02.Click, ImpRb03.Click, ImpRb04.Click, ImpRb05.Click, ImpRb06.Click, ImpRb07.Click, ImpRb08.Click, ImpRb09.Click,
                ImpRb10.Click, ImpRb11.Click, ImpRb12.Click, ImpRb13.Click, ImpRb14.Click, ImpRb15.Click, ImpRb16.Click, ImpRb17.Click, ImpRb18.Click,
                ImpRb19.Click, ImpRb20.Click, ImpRb21.Click, ImpRb22.Click, ImpRb23.Click, ImpRb24.Click, ImpRb25.Click, ImpRb26.Click
        ' An option button's Click fires on every click, even when that button is already checked,
        ' so unlike the picture handlers below, this path calls SetImpTypeFromGraphicalSelection
        ' even when the selection does not change. Setting Checked from code does not raise Click,
        ' so a picture click does not also run this handler.
        SetImpTypeFromGraphicalSelection(sender, e)
    End Sub

    ' Graphical overview selection logic (radio-button mirror)
    Private Sub ImpBox01_Click(sender As Object, e As EventArgs) _
        Handles ImpBox01.Click
        ' Each ImpBoxNN handler through ImpBox26 must name the ImpRbNN with the same number in all
        ' three places; a mismatch checks one button but applies another impeller type.
        With AppMain.ImpRb01
            ' Clicking the picture of the impeller that is already checked does nothing, so
            ' SetImpTypeFromGraphicalSelection runs only when the selection changes.
            If Not .checked Then
                ' Setting Checked to True raises the option button's CheckedChanged event at once,
                ' so any handler on it runs before SetImpTypeFromGraphicalSelection below.
                .checked = True
                ' The option button, not the clicked picture, is passed as the source, together
                ' with the picture's own click arguments.
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb01, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox02 follows the ImpBox01 pattern with ImpRb02. The picture's own sender is never used;
    ''' only its click arguments go on.
    ''' </summary>
    Private Sub ImpBox02_Click(sender As Object, e As EventArgs) _
        Handles ImpBox02.Click
        ' The With target is read once here, but the call below names AppMain.ImpRb02 again in
        ' full, so a renumbered copy must change both.
        With AppMain.ImpRb02
            ' Example: with ImpRb02 already checked, a second click on this picture neither
            ' rechecks the button nor reapplies the impeller type.
            If Not .checked Then
                ' Checked is set before the call, so the button already reads as checked when
                ' SetImpTypeFromGraphicalSelection runs.
                .checked = True
                ' Passing the option button instead of sender means the routine gets an option
                ' button here, just as it does from ImpRb_Click.
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb02, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox03 maps to ImpRb03; only the number differs from the handlers around it.
    ''' </summary>
    Private Sub ImpBox03_Click(sender As Object, e As EventArgs) _
        Handles ImpBox03.Click
        With AppMain.ImpRb03
            ' When ImpRb03 starts unchecked, one click on this picture leads to exactly one call
            ' of SetImpTypeFromGraphicalSelection.
            If Not .checked Then
                .checked = True
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb03, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Clicking this picture and then the button ImpRb04 runs the type routine twice: once here,
    ''' then again from ImpRb_Click, which has no checked test.
    ''' </summary>
    Private Sub ImpBox04_Click(sender As Object, e As EventArgs) _
        Handles ImpBox04.Click
        With AppMain.ImpRb04
            If Not .checked Then
                .checked = True
                ' The e passed on holds the picture's click arguments, not arguments from a click
                ' on ImpRb04.
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb04, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox05 pairs with ImpRb05 in its With line, its Checked test and its call.
    ''' </summary>
    Private Sub ImpBox05_Click(sender As Object, e As EventArgs) _
        Handles ImpBox05.Click
        With AppMain.ImpRb05
            If Not .checked Then
                .checked = True
                ' Any CheckedChanged handler on ImpRb05 has already finished by the time this call
                ' starts.
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb05, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox06 maps to ImpRb06; a second click on this picture while ImpRb06 is checked does
    ''' nothing.
    ''' </summary>
    Private Sub ImpBox06_Click(sender As Object, e As EventArgs) _
        Handles ImpBox06.Click
        With AppMain.ImpRb06
            If Not .checked Then
                .checked = True
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb06, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox07 maps to ImpRb07 in the same three places.
    ''' </summary>
    Private Sub ImpBox07_Click(sender As Object, e As EventArgs) _
        Handles ImpBox07.Click
        With AppMain.ImpRb07
            If Not .checked Then
                .checked = True
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb07, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox08 maps to ImpRb08; the sender parameter of this picture handler goes unused.
    ''' </summary>
    Private Sub ImpBox08_Click(sender As Object, e As EventArgs) _
        Handles ImpBox08.Click
        With AppMain.ImpRb08
            If Not .checked Then
                .checked = True
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb08, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox09 maps to ImpRb09.
    ''' </summary>
    Private Sub ImpBox09_Click(sender As Object, e As EventArgs) _
        Handles ImpBox09.Click
        With AppMain.ImpRb09
            If Not .checked Then
                .checked = True
                ' After this call, ImpRb09 is checked and SetImpTypeFromGraphicalSelection has
                ' seen it as the source.
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb09, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox10 maps to ImpRb10; from here on the numbers have two digits, matching the button
    ''' names.
    ''' </summary>
    Private Sub ImpBox10_Click(sender As Object, e As EventArgs) _
        Handles ImpBox10.Click
        With AppMain.ImpRb10
            If Not .checked Then
                .checked = True
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb10, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox11 maps to ImpRb11.
    ''' </summary>
    Private Sub ImpBox11_Click(sender As Object, e As EventArgs) _
        Handles ImpBox11.Click
        With AppMain.ImpRb11
            If Not .checked Then
                .checked = True
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb11, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox12 maps to ImpRb12.
    ''' </summary>
    Private Sub ImpBox12_Click(sender As Object, e As EventArgs) _
        Handles ImpBox12.Click
        With AppMain.ImpRb12
            If Not .checked Then
                .checked = True
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb12, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox13 maps to ImpRb13; no bottom-shape pairing below affects this impeller numbering.
    ''' </summary>
    Private Sub ImpBox13_Click(sender As Object, e As EventArgs) _
        Handles ImpBox13.Click
        With AppMain.ImpRb13
            If Not .checked Then
                .checked = True
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb13, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox14 maps to ImpRb14.
    ''' </summary>
    Private Sub ImpBox14_Click(sender As Object, e As EventArgs) _
        Handles ImpBox14.Click
        With AppMain.ImpRb14
            If Not .checked Then
                .checked = True
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb14, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox15 maps to ImpRb15.
    ''' </summary>
    Private Sub ImpBox15_Click(sender As Object, e As EventArgs) _
        Handles ImpBox15.Click
        With AppMain.ImpRb15
            If Not .checked Then
                .checked = True
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb15, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox16 maps to ImpRb16.
    ''' </summary>
    Private Sub ImpBox16_Click(sender As Object, e As EventArgs) _
        Handles ImpBox16.Click
        With AppMain.ImpRb16
            If Not .checked Then
                .checked = True
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb16, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox17 maps to ImpRb17.
    ''' </summary>
    Private Sub ImpBox17_Click(sender As Object, e As EventArgs) _
        Handles ImpBox17.Click
        With AppMain.ImpRb17
            If Not .checked Then
                .checked = True
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb17, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox18 maps to ImpRb18.
    ''' </summary>
    Private Sub ImpBox18_Click(sender As Object, e As EventArgs) _
        Handles ImpBox18.Click
        With AppMain.ImpRb18
            If Not .checked Then
                .checked = True
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb18, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox19 maps to ImpRb19.
    ''' </summary>
    Private Sub ImpBox19_Click(sender As Object, e As EventArgs) _
        Handles ImpBox19.Click
        With AppMain.ImpRb19
            If Not .checked Then
                .checked = True
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb19, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox20 maps to ImpRb20.
    ''' </summary>
    Private Sub ImpBox20_Click(sender As Object, e As EventArgs) _
        Handles ImpBox20.Click
        With AppMain.ImpRb20
            If Not .checked Then
                .checked = True
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb20, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox21 maps to ImpRb21.
    ''' </summary>
    Private Sub ImpBox21_Click(sender As Object, e As EventArgs) _
        Handles ImpBox21.Click
        With AppMain.ImpRb21
            If Not .checked Then
                .checked = True
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb21, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox22 maps to ImpRb22.
    ''' </summary>
    Private Sub ImpBox22_Click(sender As Object, e As EventArgs) _
        Handles ImpBox22.Click
        With AppMain.ImpRb22
            If Not .checked Then
                .checked = True
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb22, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox23 maps to ImpRb23.
    ''' </summary>
    Private Sub ImpBox23_Click(sender As Object, e As EventArgs) _
        Handles ImpBox23.Click
        With AppMain.ImpRb23
            If Not .checked Then
                .checked = True
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb23, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox24 maps to ImpRb24.
    ''' </summary>
    Private Sub ImpBox24_Click(sender As Object, e As EventArgs) _
        Handles ImpBox24.Click
        With AppMain.ImpRb24
            If Not .checked Then
                .checked = True
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb24, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox25 maps to ImpRb25.
    ''' </summary>
    Private Sub ImpBox25_Click(sender As Object, e As EventArgs) _
        Handles ImpBox25.Click
        With AppMain.ImpRb25
            If Not .checked Then
                .checked = True
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb25, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' ImpBox26 is the last picture and maps to ImpRb26, the last button listed in ImpRb_Click's
    ''' Handles clause.
    ''' </summary>
    Private Sub ImpBox26_Click(sender As Object, e As EventArgs) _
        Handles ImpBox26.Click
        With AppMain.ImpRb26
            If Not .checked Then
                .checked = True
                ' Example: clicking ImpBox26 while ImpRb03 is checked sets ImpRb26.Checked to True
                ' and then passes ImpRb26 to the type routine.
                SetImpTypeFromGraphicalSelection(AppMain.ImpRb26, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Unlike TabImpellers2_Click, no Try block surrounds this call, so an exception thrown while
    ''' closing the table reaches this handler's caller.
    ''' </summary>
    Private Sub PbXcloseImpellerPanels_Click(sender As Object, e As EventArgs) _
        Handles PbXcloseImpellerPanels.Click
        ' The close button uses the same routine as the tab click, so both leave the table closed
        ' with focus on D.
        CloseImpImageTableDropDownListAndSetFocusToD()
    End Sub

    ''' <summary>
    ''' BottomPictureClicked receives the picture and its option button in one call, here
    ''' PbBM01_Flat and RbBM01_Flat.
    ''' </summary>
    Private Sub PbBM01_Flat_Click(sender As Object, e As EventArgs) _
        Handles PbBM01_Flat.Click
        ' The With block names the option button, but no member is reached through it; the call
        ' inside names the button in full.
        With AppMain.RbBM01_Flat
            ' Argument order is picture first, option button second, and here sender is the
            ' clicked picture. Unlike the impeller pictures, no already-checked test is made, so
            ' this call runs on every click.
            BottomPictureClicked(sender, AppMain.RbBM01_Flat)
        End With
    End Sub

    ''' <summary>
    ''' Because an option button's Click also fires when it is already checked, BottomRBClicked runs
    ''' on repeat clicks of this button too.
    ''' </summary>
    Private Sub RbBM01_Flat_Click(sender As Object, e As EventArgs) _
        Handles RbBM01_Flat.Click
        ' Same argument order as the picture handler, picture first and option button second, but
        ' here sender is the clicked option button.
        BottomRBClicked(AppMain.PbBM01_Flat, sender)
    End Sub

    ''' <summary>
    ''' Same shape as the Flat pair: sender is PbBM02_ASME, paired with RbBM02_ASME.
    ''' </summary>
    Private Sub PbBM02_ASME_Click(sender As Object, e As EventArgs) _
        Handles PbBM02_ASME.Click
        With AppMain.RbBM02_ASME
            BottomPictureClicked(sender, AppMain.RbBM02_ASME)
        End With
    End Sub

    ''' <summary>
    ''' Example: a click on RbBM02_ASME calls BottomRBClicked with AppMain.PbBM02_ASME first and the
    ''' clicked button second.
    ''' </summary>
    Private Sub RbBM02_ASME_Click(sender As Object, e As EventArgs) _
        Handles RbBM02_ASME.Click
        BottomRBClicked(AppMain.PbBM02_ASME, sender)
    End Sub

    ''' <summary>
    ''' The picture arrives here as sender, while the matching button handler names
    ''' AppMain.PbBM03_Conical; both handlers refer to the Conical pair.
    ''' </summary>
    Private Sub PbBM03_Conical_Click(sender As Object, e As EventArgs) _
        Handles PbBM03_Conical.Click
        With AppMain.RbBM03_Conical
            BottomPictureClicked(sender, AppMain.RbBM03_Conical)
        End With
    End Sub

    ''' <summary>
    ''' The picture name here must match the pair's picture handler above, or the two paths would
    ''' report different pictures.
    ''' </summary>
    Private Sub RbBM03_Conical_Click(sender As Object, e As EventArgs) _
        Handles RbBM03_Conical.Click
        BottomRBClicked(AppMain.PbBM03_Conical, sender)
    End Sub

    ''' <summary>
    ''' Dish pair, number 04: picture handler, then button handler, as with every pair in this file.
    ''' </summary>
    Private Sub PbBM04_Dish_Click(sender As Object, e As EventArgs) _
        Handles PbBM04_Dish.Click
        With AppMain.RbBM04_Dish
            BottomPictureClicked(sender, AppMain.RbBM04_Dish)
        End With
    End Sub

    ''' <summary>
    ''' Sender here is RbBM04_Dish, passed second.
    ''' </summary>
    Private Sub RbBM04_Dish_Click(sender As Object, e As EventArgs) _
        Handles RbBM04_Dish.Click
        BottomRBClicked(AppMain.PbBM04_Dish, sender)
    End Sub

    ''' <summary>
    ''' Elliptical pair, number 05; this is separate from the two Elliptical pairs numbered 13
    ''' further down.
    ''' </summary>
    Private Sub PbBM05_Elliptical_Click(sender As Object, e As EventArgs) _
        Handles PbBM05_Elliptical.Click
        With AppMain.RbBM05_Elliptical
            BottomPictureClicked(sender, AppMain.RbBM05_Elliptical)
        End With
    End Sub

    ''' <summary>
    ''' This pair must be kept distinct from Elliptical191 and Elliptical21 by full name.
    ''' </summary>
    Private Sub RbBM05_Elliptical_Click(sender As Object, e As EventArgs) _
        Handles RbBM05_Elliptical.Click
        BottomRBClicked(AppMain.PbBM05_Elliptical, sender)
    End Sub

    ''' <summary>
    ''' Hemi pair, number 06.
    ''' </summary>
    Private Sub PbBM06_Hemi_Click(sender As Object, e As EventArgs) _
        Handles PbBM06_Hemi.Click
        With AppMain.RbBM06_Hemi
            BottomPictureClicked(sender, AppMain.RbBM06_Hemi)
        End With
    End Sub

    Private Sub RbBM06_Hemi_Click(sender As Object, e As EventArgs) _
        Handles RbBM06_Hemi.Click
        BottomRBClicked(AppMain.PbBM06_Hemi, sender)
    End Sub

    ''' <summary>
    ''' ASME6 pair, number 07; the digits in the name are part of the identifier, so the suffix, not
    ''' the number alone, picks the button.
    ''' </summary>
    Private Sub PbBM07_ASME6_Click(sender As Object, e As EventArgs) _
        Handles PbBM07_ASME6.Click
        With AppMain.RbBM07_ASME6
            BottomPictureClicked(sender, AppMain.RbBM07_ASME6)
        End With
    End Sub

    Private Sub RbBM07_ASME6_Click(sender As Object, e As EventArgs) _
        Handles RbBM07_ASME6.Click
        BottomRBClicked(AppMain.PbBM07_ASME6, sender)
    End Sub

    ''' <summary>
    ''' ASME10 pair, number 08.
    ''' </summary>
    Private Sub PbBM08_ASME10_Click(sender As Object, e As EventArgs) _
        Handles PbBM08_ASME10.Click
        With AppMain.RbBM08_ASME10
            BottomPictureClicked(sender, AppMain.RbBM08_ASME10)
        End With
    End Sub

    Private Sub RbBM08_ASME10_Click(sender As Object, e As EventArgs) _
        Handles RbBM08_ASME10.Click
        BottomRBClicked(AppMain.PbBM08_ASME10, sender)
    End Sub

    ''' <summary>
    ''' ASME8010 pair, number 09; similar suffixes such as ASME806 on the next pair make a
    ''' copy-paste mismatch easy to miss.
    ''' </summary>
    Private Sub PbBM09_ASME8010_Click(sender As Object, e As EventArgs) _
        Handles PbBM09_ASME8010.Click
        With AppMain.RbBM09_ASME8010
            BottomPictureClicked(sender, AppMain.RbBM09_ASME8010)
        End With
    End Sub

    Private Sub RbBM09_ASME8010_Click(sender As Object, e As EventArgs) _
        Handles RbBM09_ASME8010.Click
        BottomRBClicked(AppMain.PbBM09_ASME8010, sender)
    End Sub

    ''' <summary>
    ''' ASME806 pair, number 10.
    ''' </summary>
    Private Sub PbBM10_ASME806_Click(sender As Object, e As EventArgs) _
        Handles PbBM10_ASME806.Click
        With AppMain.RbBM10_ASME806
            BottomPictureClicked(sender, AppMain.RbBM10_ASME806)
        End With
    End Sub

    ''' <summary>
    ''' Example: clicking RbBM10_ASME806 passes AppMain.PbBM10_ASME806 and that button to
    ''' BottomRBClicked.
    ''' </summary>
    Private Sub RbBM10_ASME806_Click(sender As Object, e As EventArgs) _
        Handles RbBM10_ASME806.Click
        BottomRBClicked(AppMain.PbBM10_ASME806, sender)
    End Sub

    ''' <summary>
    ''' DIN28011 pair, number 11.
    ''' </summary>
    Private Sub PbBM11_DIN28011_Click(sender As Object, e As EventArgs) _
        Handles PbBM11_DIN28011.Click
        With AppMain.RbBM11_DIN28011
            BottomPictureClicked(sender, AppMain.RbBM11_DIN28011)
        End With
    End Sub

    Private Sub RbBM11_DIN28011_Click(sender As Object, e As EventArgs) _
        Handles RbBM11_DIN28011.Click
        BottomRBClicked(AppMain.PbBM11_DIN28011, sender)
    End Sub

    ''' <summary>
    ''' DIN28013 pair, number 12; it differs from the previous pair by one digit in the suffix.
    ''' </summary>
    Private Sub PbBM12_DIN28013_Click(sender As Object, e As EventArgs) _
        Handles PbBM12_DIN28013.Click
        With AppMain.RbBM12_DIN28013
            BottomPictureClicked(sender, AppMain.RbBM12_DIN28013)
        End With
    End Sub

    Private Sub RbBM12_DIN28013_Click(sender As Object, e As EventArgs) _
        Handles RbBM12_DIN28013.Click
        BottomRBClicked(AppMain.PbBM12_DIN28013, sender)
    End Sub

    ''' <summary>
    ''' Elliptical191 pair, the first of two pairs numbered 13.
    ''' </summary>
    Private Sub PbBM13_Elliptical191_Click(sender As Object, e As EventArgs) _
        Handles PbBM13_Elliptical191.Click
        With AppMain.RbBM13_Elliptical191
            BottomPictureClicked(sender, AppMain.RbBM13_Elliptical191)
        End With
    End Sub

    ''' <summary>
    ''' The picture named here must be PbBM13_Elliptical191, not PbBM13_Elliptical21.
    ''' </summary>
    Private Sub RbBM13_Elliptical191_Click(sender As Object, e As EventArgs) _
        Handles RbBM13_Elliptical191.Click
        BottomRBClicked(AppMain.PbBM13_Elliptical191, sender)
    End Sub

    ''' <summary>
    ''' Both this pair and the Elliptical191 pair carry the number 13, so each picture must be
    ''' matched to its option button by full name, not by number.
    ''' </summary>
    Private Sub PbBM13_Elliptical21_Click(sender As Object, e As EventArgs) _
        Handles PbBM13_Elliptical21.Click
        With AppMain.RbBM13_Elliptical21
            BottomPictureClicked(sender, AppMain.RbBM13_Elliptical21)
        End With
    End Sub

    ''' <summary>
    ''' The picture named here must be PbBM13_Elliptical21, the partner of this button.
    ''' </summary>
    Private Sub RbBM13_Elliptical21_Click(sender As Object, e As EventArgs) _
        Handles RbBM13_Elliptical21.Click
        BottomRBClicked(AppMain.PbBM13_Elliptical21, sender)
    End Sub

    ''' <summary>
    ''' AngleLR pair, number 15.
    ''' </summary>
    Private Sub PbBM15_AngleLR_Click(sender As Object, e As EventArgs) _
        Handles PbBM15_AngleLR.Click
        With AppMain.RbBM15_AngleLR
            BottomPictureClicked(sender, AppMain.RbBM15_AngleLR)
        End With
    End Sub

    ''' <summary>
    ''' Clicking RbBM15_AngleLR passes AppMain.PbBM15_AngleLR first, the same picture that the
    ''' pair's picture handler receives as sender.
    ''' </summary>
    Private Sub RbBM15_AngleLR_Click(sender As Object, e As EventArgs) _
        Handles RbBM15_AngleLR.Click
        BottomRBClicked(AppMain.PbBM15_AngleLR, sender)
    End Sub

    ''' <summary>
    ''' AngleRL picture, number 16; like the other picture handlers, it calls BottomPictureClicked
    ''' on every click, with no checked test.
    ''' </summary>
    Private Sub PbBM16_AngleRL_Click(sender As Object, e As EventArgs) _
        Handles PbBM16_AngleRL.Click
        With AppMain.RbBM16_AngleRL
            BottomPictureClicked(sender, AppMain.RbBM16_AngleRL)
        End With
    End Sub

End Class
