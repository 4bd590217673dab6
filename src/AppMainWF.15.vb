' Handles focus and leave events for the pump direction boxes, the sparger presence check boxes,
' the sparger geometry fields and the sparger auto/manual buttons, and moves edited values into
' AllData for the active design DsgnActive. Each GotFocus handler saves the field's current value
' in the shared oldinputtekst, and most Leave handlers compare against it, so a GotFocus must come
' before the matching Leave for change detection to work. Changed values are stored by
' InvoerString, InvoerDouble, InvoerInteger or InvoerBoolean at a fixed AllData row, and
' CalculateAndLVupdate then reruns for the design. Sparger sets 1 to 4 use blocks of 15 rows
' starting at 478. SetSpargerInfo forces style-dependent values into those rows and onto the
' screen while sparger design is manual.
Imports System.ComponentModel.Design
Imports Microsoft.Web.WebView2.WinForms
Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    Private Sub CB072pumpdir2_leave(sender As Object, e As EventArgs) Handles CB072pumpdir2.Leave
        newinputtekst = sender.Text
        ' Only a change in the trimmed text stores the new direction. Leaving with the same text,
        ' or with only added or removed outer spaces, skips both the store and the recalculation.
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            Call InvoerString(sender, 235) 'Pump 2 direction [L-2]
            Call CalculateAndLVupdate(DsgnActive)
        End If
    End Sub

    ''' <summary>
    ''' The Try swallows any exception from reading the text or closing the preview panels, so
    ''' entering the box never raises an error from here.
    ''' </summary>
    Private Sub CB072pumpdir2_gotfocus(sender As Object, e As EventArgs) Handles CB072pumpdir2.GotFocus
        Try
            oldinputtekst = sender.Text
            Call CloseAllPreviewPanels()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as pump 2. Rows 235, 253 and 271 for pumps 2, 3 and 4 are 18 apart.
    ''' </summary>
    Private Sub CB073pumpdir3_leave(sender As Object, e As EventArgs) Handles CB073pumpdir3.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            Call InvoerString(sender, 253) 'Pump 3 direction
            Call CalculateAndLVupdate(DsgnActive)
        End If
    End Sub

    Private Sub CB073pumpdir3_gotfocus(sender As Object, e As EventArgs) Handles CB073pumpdir3.GotFocus
        Try
            oldinputtekst = sender.Text
            Call CloseAllPreviewPanels()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB074pumpdir4_leave(sender As Object, e As EventArgs) Handles CB074pumpdir4.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            Call InvoerString(sender, 271) 'Pump 4 direction [L-4]
            Call CalculateAndLVupdate(DsgnActive)
        End If
    End Sub

    Private Sub CB074pumpdir4_gotfocus(sender As Object, e As EventArgs) Handles CB074pumpdir4.GotFocus
        Try
            oldinputtekst = sender.Text
            Call CloseAllPreviewPanels()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The check box handlers store on every leave without comparing to oldinputtekst, so leaving
    ''' an untouched box still stores and recalculates. The presence rows 478, 493, 508 and 523 are
    ''' 478 + 15 × (set − 1).
    ''' </summary>
    Private Sub CB251spargerset1_leave(sender As Object, e As EventArgs) Handles Ck251spargerset1.Leave
        newinputtekst = sender.checked
        Call InvoerBoolean(sender, 478) 'Sparger 1 present
        ' SetSpargerInfo runs before the recalculation, so any style defaults it forces are
        ' already in AllData when CalculateAndLVupdate runs.
        Call SetSpargerInfo()
        Call CalculateAndLVupdate(DsgnActive)
    End Sub

    ''' <summary>
    ''' Entering a presence check box closes the style pictures whether or not PreviewEquipment is
    ''' set.
    ''' </summary>
    Private Sub CB251spargerset1_gotfocus(sender As Object, e As EventArgs) Handles Ck251spargerset1.GotFocus
        Call CloseSpargerStylePanels(False)
        oldinputtekst = sender.checked
    End Sub
    Private Sub CB251spargerset2_leave(sender As Object, e As EventArgs) Handles Ck251spargerset2.Leave
        newinputtekst = sender.checked
        Call InvoerBoolean(sender, 493) 'Sparger 2 present
        Call SetSpargerInfo()
        Call CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub CB251spargerset2_gotfocus(sender As Object, e As EventArgs) Handles Ck251spargerset2.GotFocus
        Call CloseSpargerStylePanels(False)
        oldinputtekst = sender.checked
    End Sub
    Private Sub CB251spargerset3_leave(sender As Object, e As EventArgs) Handles Ck251spargerset3.Leave
        newinputtekst = sender.checked
        Call InvoerBoolean(sender, 508) 'Sparger 3 present
        Call SetSpargerInfo()
        Call CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub CB251spargerset3_gotfocus(sender As Object, e As EventArgs) Handles Ck251spargerset3.GotFocus
        Call CloseSpargerStylePanels(False)
        oldinputtekst = sender.checked
    End Sub

    Private Sub CB251spargerset4_leave(sender As Object, e As EventArgs) Handles Ck251spargerset4.Leave
        newinputtekst = sender.checked
        Call InvoerBoolean(sender, 523) 'Sparger 4 present
        Call SetSpargerInfo()
        Call CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub CB251spargerset4_gotfocus(sender As Object, e As EventArgs) Handles Ck251spargerset4.GotFocus
        Call CloseSpargerStylePanels(False)
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' Row 123 gets the box text on every leave, before the change test. Only a trimmed change also
    ''' goes through InvoerString and refreshes the display with ParticleFSVDisplay, and no
    ''' CalculateAndLVupdate follows in either case.
    ''' </summary>
    Private Sub CB283PFSVcalculate_leave(sender As Object, e As EventArgs) Handles CB283PFSVcalculate.Leave
        newinputtekst = sender.Text
        AllData(123, DsgnActive) = sender.text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            Call InvoerString(sender, 123) 'Particle final solids volume [Ap(B)]
            Call ParticleFSVDisplay()
        End If
    End Sub

    Private Sub CB283PFSVcalculate_gotfocus(sender As Object, e As EventArgs) Handles CB283PFSVcalculate.GotFocus
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' Applies fixed values per sparger style to each of the four sets for which SpargerSet is
    ''' true, writing both the AllData rows of that set and its text boxes so the screen and the
    ''' data agree.
    ''' </summary>
    Sub SetSpargerInfo()
        ' Only manual design is touched. While SpargerDesignAuto is true for the active design,
        ' the method writes nothing.
        If SpargerDesignAuto(DsgnActive) = False Then
            ' Layout of the geometry table is suspended across the up to four blocks of text
            ' changes and resumed once at the end.
            AppMain.TlpSpargerGeometry.SuspendLayout()
            ' SpargerNumber is zero-based and each row is base + 15 × SpargerNumber, so the style
            ' of set 1 sits at 479 and that of set 4 at 479 + 45 = 524.
            Dim SpargerNumber% = 0
            If SpargerSet(SpargerNumber, DsgnActive) Then
                ' Pipe Sparger only sets the hole count row in AllData. Its hole count box is left
                ' as shown.
                If AllData(479 + SpargerNumber * 15, DsgnActive) = "Pipe Sparger" Then
                    AllData(482 + SpargerNumber * 15, DsgnActive) = "1"
                End If
                ' Straight Pipe and Dip Tube both fix one sparger, one hole and an empty row 487
                ' with its box cleared. They differ only in direction: Up for Straight Pipe, Down
                ' for Dip Tube.
                If AllData(479 + SpargerNumber * 15, DsgnActive) = "Straight Pipe" Or AllData(479, DsgnActive) = "Dip Tube" Then
                    AppMain.TB237nrspargers1.Text = "1"
                    AllData(485 + SpargerNumber * 15, DsgnActive) = "1"
                    AppMain.TB238spgoffbottom1.Text = ""
                    AllData(487 + SpargerNumber * 15, DsgnActive) = ""
                    AppMain.TB234nrholes1.Text = "1"
                    AllData(482 + SpargerNumber * 15, DsgnActive) = "1"
                    If AllData(479 + SpargerNumber * 15, DsgnActive) = "Straight Pipe" Then AppMain.CB32spargerdirection1.Text = "Up" Else AppMain.CB32spargerdirection1.Text = "Down"
                    ' The direction row is copied from the box just set, so it holds "Up" or
                    ' "Down" to match the screen.
                    AllData(484 + SpargerNumber * 15, DsgnActive) = AppMain.CB32spargerdirection1.Text 'Up
                    ' The diameter is capped at one tenth of the vessel effective diameter. With
                    ' an effective diameter of 2.0 and a stored 0.35, the row becomes 0.2, and the
                    ' box shows 0.2 in metric units or 0.2 / 0.0254 ≈ 7.87 otherwise. A value at
                    ' or below the cap is left alone.
                    If ConvertDbl(AllData(481 + SpargerNumber * 15, DsgnActive)) > (0.1 * VesselEffectiveDiameter(DsgnActive)) Then
                        AllData(481 + SpargerNumber * 15, DsgnActive) = 0.1 * VesselEffectiveDiameter(DsgnActive)
                        If MetricUnits Then
                            AppMain.TB231spargerd1.Text = DecSepUI(PFN(0.1 * VesselEffectiveDiameter(DsgnActive)))
                        Else
                            AppMain.TB231spargerd1.Text = DecSepUI(PFN((0.1 * VesselEffectiveDiameter(DsgnActive)) / 0.0254))
                        End If
                    End If
                End If
                ' Bottle Cap forces direction Up and one hole. Quad Sparger below forces Down and
                ' four holes. Porous Plate forces only Up and keeps the entered hole count.
                If AllData(479 + SpargerNumber * 15, DsgnActive) = "Bottle Cap" Then
                    AppMain.CB32spargerdirection1.Text = "Up"
                    AllData(484 + SpargerNumber * 15, DsgnActive) = AppMain.CB32spargerdirection1.Text 'Up
                    AppMain.TB234nrholes1.Text = "1"
                    AllData(482 + SpargerNumber * 15, DsgnActive) = "1"
                End If
                If AllData(479 + SpargerNumber * 15, DsgnActive) = "Quad Sparger" Then
                    AppMain.CB32spargerdirection1.Text = "Down"
                    AllData(484 + SpargerNumber * 15, DsgnActive) = AppMain.CB32spargerdirection1.Text 'Down
                    AppMain.TB234nrholes1.Text = "4"
                    AllData(482 + SpargerNumber * 15, DsgnActive) = "4"
                End If
                If AllData(479 + SpargerNumber * 15, DsgnActive) = "Porous Plate" Then
                    AppMain.CB32spargerdirection1.Text = "Up"
                    AllData(484 + SpargerNumber * 15, DsgnActive) = AppMain.CB32spargerdirection1.Text 'Up
                End If
            End If

            ' The blocks for sets 2 to 4 repeat set 1 with SpargerNumber 1 to 3 and the boxes
            ' ending in the same set digit. A change to one style rule has to be made in all four
            ' blocks.
            SpargerNumber = 1
            If SpargerSet(SpargerNumber, DsgnActive) Then
                If AllData(479 + SpargerNumber * 15, DsgnActive) = "Pipe Sparger" Then
                    AllData(482 + SpargerNumber * 15, DsgnActive) = "1"
                End If
                If AllData(479 + SpargerNumber * 15, DsgnActive) = "Straight Pipe" Or AllData(479 + SpargerNumber * 15, DsgnActive) = "Dip Tube" Then
                    AppMain.TB237nrspargers2.Text = "1"
                    AllData(485 + SpargerNumber * 15, DsgnActive) = "1"
                    AppMain.TB238spgoffbottom2.Text = ""
                    AllData(487 + SpargerNumber * 15, DsgnActive) = ""
                    AppMain.TB234nrholes2.Text = "1"
                    AllData(482 + SpargerNumber * 15, DsgnActive) = "1"
                    If AllData(479 + SpargerNumber * 15, DsgnActive) = "Straight Pipe" Then AppMain.CB32spargerdirection2.Text = "Up" Else AppMain.CB32spargerdirection2.Text = "Down"
                    AllData(484 + SpargerNumber * 15, DsgnActive) = AppMain.CB32spargerdirection2.Text 'Up
                    ' For set 2 the diameter row is 481 + 15 = 496 and the cap is the same one
                    ' tenth of the vessel effective diameter.
                    If ConvertDbl(AllData(481 + SpargerNumber * 15, DsgnActive)) > (0.1 * VesselEffectiveDiameter(DsgnActive)) Then
                        AllData(481 + SpargerNumber * 15, DsgnActive) = 0.1 * VesselEffectiveDiameter(DsgnActive)
                        If MetricUnits Then
                            AppMain.TB231spargerd2.Text = DecSepUI(PFN(0.1 * VesselEffectiveDiameter(DsgnActive)))
                        Else
                            AppMain.TB231spargerd2.Text = DecSepUI(PFN((0.1 * VesselEffectiveDiameter(DsgnActive)) / 0.0254))
                        End If
                    End If
                End If
                If AllData(479 + SpargerNumber * 15, DsgnActive) = "Bottle Cap" Then
                    AppMain.CB32spargerdirection2.Text = "Up"
                    AllData(484 + SpargerNumber * 15, DsgnActive) = AppMain.CB32spargerdirection2.Text 'Up
                    AppMain.TB234nrholes2.Text = "1"
                    AllData(482 + SpargerNumber * 15, DsgnActive) = "1"
                End If
                If AllData(479 + SpargerNumber * 15, DsgnActive) = "Quad Sparger" Then
                    AppMain.CB32spargerdirection2.Text = "Down"
                    AllData(484 + SpargerNumber * 15, DsgnActive) = AppMain.CB32spargerdirection2.Text 'Down
                    AppMain.TB234nrholes2.Text = "4"
                    AllData(482 + SpargerNumber * 15, DsgnActive) = "4"
                End If
                If AllData(479 + SpargerNumber * 15, DsgnActive) = "Porous Plate" Then
                    AppMain.CB32spargerdirection2.Text = "Up"
                    AllData(484 + SpargerNumber * 15, DsgnActive) = AppMain.CB32spargerdirection2.Text 'Up
                End If
            End If

            ' SpargerNumber 2 puts this set's style at row 509, its hole count at 512 and its
            ' direction at 514.
            SpargerNumber = 2
            If SpargerSet(SpargerNumber, DsgnActive) Then
                If AllData(479 + SpargerNumber * 15, DsgnActive) = "Pipe Sparger" Then
                    AllData(482 + SpargerNumber * 15, DsgnActive) = "1"
                End If
                If AllData(479 + SpargerNumber * 15, DsgnActive) = "Straight Pipe" Or AllData(479 + SpargerNumber * 15, DsgnActive) = "Dip Tube" Then
                    AppMain.TB237nrspargers3.Text = "1"
                    AllData(485 + SpargerNumber * 15, DsgnActive) = "1"
                    AppMain.TB238spgoffbottom3.Text = ""
                    AllData(487 + SpargerNumber * 15, DsgnActive) = ""
                    AppMain.TB234nrholes3.Text = "1"
                    AllData(482 + SpargerNumber * 15, DsgnActive) = "1"
                    If AllData(479 + SpargerNumber * 15, DsgnActive) = "Straight Pipe" Then AppMain.CB32spargerdirection3.Text = "Up" Else AppMain.CB32spargerdirection3.Text = "Down"
                    AllData(484 + SpargerNumber * 15, DsgnActive) = AppMain.CB32spargerdirection3.Text 'Up
                    If ConvertDbl(AllData(481 + SpargerNumber * 15, DsgnActive)) > (0.1 * VesselEffectiveDiameter(DsgnActive)) Then
                        AllData(481 + SpargerNumber * 15, DsgnActive) = 0.1 * VesselEffectiveDiameter(DsgnActive)
                        If MetricUnits Then
                            AppMain.TB231spargerd3.Text = DecSepUI(PFN(0.1 * VesselEffectiveDiameter(DsgnActive)))
                        Else
                            AppMain.TB231spargerd3.Text = DecSepUI(PFN((0.1 * VesselEffectiveDiameter(DsgnActive)) / 0.0254))
                        End If
                    End If
                End If
                If AllData(479 + SpargerNumber * 15, DsgnActive) = "Bottle Cap" Then
                    AppMain.CB32spargerdirection3.Text = "Up"
                    AllData(484 + SpargerNumber * 15, DsgnActive) = AppMain.CB32spargerdirection3.Text 'Up
                    AppMain.TB234nrholes3.Text = "1"
                    AllData(482 + SpargerNumber * 15, DsgnActive) = "1"
                End If
                If AllData(479 + SpargerNumber * 15, DsgnActive) = "Quad Sparger" Then
                    AppMain.CB32spargerdirection3.Text = "Down"
                    AllData(484 + SpargerNumber * 15, DsgnActive) = AppMain.CB32spargerdirection3.Text 'Down
                    AppMain.TB234nrholes3.Text = "4"
                    AllData(482 + SpargerNumber * 15, DsgnActive) = "4"
                End If
                If AllData(479 + SpargerNumber * 15, DsgnActive) = "Porous Plate" Then
                    AppMain.CB32spargerdirection3.Text = "Up"
                    AllData(484 + SpargerNumber * 15, DsgnActive) = AppMain.CB32spargerdirection3.Text 'Up
                End If
            End If

            ' Set 4 uses style row 524, diameter 526, hole count 527 and direction 529.
            SpargerNumber = 3
            If SpargerSet(SpargerNumber, DsgnActive) Then
                If AllData(479 + SpargerNumber * 15, DsgnActive) = "Pipe Sparger" Then
                    AllData(482 + SpargerNumber * 15, DsgnActive) = "1"
                End If
                If AllData(479 + SpargerNumber * 15, DsgnActive) = "Straight Pipe" Or AllData(479 + SpargerNumber * 15, DsgnActive) = "Dip Tube" Then
                    AppMain.TB237nrspargers4.Text = "1"
                    AllData(485 + SpargerNumber * 15, DsgnActive) = "1"
                    AppMain.TB238spgoffbottom4.Text = ""
                    AllData(487 + SpargerNumber * 15, DsgnActive) = ""
                    AppMain.TB234nrholes4.Text = "1"
                    AllData(482 + SpargerNumber * 15, DsgnActive) = "1"
                    If AllData(479 + SpargerNumber * 15, DsgnActive) = "Straight Pipe" Then AppMain.CB32spargerdirection4.Text = "Up" Else AppMain.CB32spargerdirection4.Text = "Down"
                    AllData(484 + SpargerNumber * 15, DsgnActive) = AppMain.CB32spargerdirection4.Text 'Up
                    If ConvertDbl(AllData(481 + SpargerNumber * 15, DsgnActive)) > (0.1 * VesselEffectiveDiameter(DsgnActive)) Then
                        AllData(481 + SpargerNumber * 15, DsgnActive) = 0.1 * VesselEffectiveDiameter(DsgnActive)
                        If MetricUnits Then
                            AppMain.TB231spargerd4.Text = DecSepUI(PFN(0.1 * VesselEffectiveDiameter(DsgnActive)))
                        Else
                            AppMain.TB231spargerd4.Text = DecSepUI(PFN((0.1 * VesselEffectiveDiameter(DsgnActive)) / 0.0254))
                        End If
                    End If
                End If
                If AllData(479 + SpargerNumber * 15, DsgnActive) = "Bottle Cap" Then
                    AppMain.CB32spargerdirection4.Text = "Up"
                    AllData(484 + SpargerNumber * 15, DsgnActive) = AppMain.CB32spargerdirection4.Text 'Up
                    AppMain.TB234nrholes4.Text = "1"
                    AllData(482 + SpargerNumber * 15, DsgnActive) = "1"
                End If
                If AllData(479 + SpargerNumber * 15, DsgnActive) = "Quad Sparger" Then
                    AppMain.CB32spargerdirection4.Text = "Down"
                    AllData(484 + SpargerNumber * 15, DsgnActive) = AppMain.CB32spargerdirection4.Text 'Down
                    AppMain.TB234nrholes4.Text = "4"
                    AllData(482 + SpargerNumber * 15, DsgnActive) = "4"
                End If
                If AllData(479 + SpargerNumber * 15, DsgnActive) = "Porous Plate" Then
                    AppMain.CB32spargerdirection4.Text = "Up"
                    AllData(484 + SpargerNumber * 15, DsgnActive) = AppMain.CB32spargerdirection4.Text 'Up
                End If
            End If
            ' ResumeLayout(False) leaves the layout to the next normal layout pass instead of
            ' forcing one here.
            AppMain.TlpSpargerGeometry.ResumeLayout(False)
        End If
    End Sub
    ''' <summary>
    ''' With PreviewEquipment, a click reruns the focus handler, so clicking a box that already has
    ''' focus, and so gets no new GotFocus, still opens the style pictures. Without PreviewEquipment
    ''' the click does nothing.
    ''' </summary>
    Private Sub CB31sparger1_clicked(sender As Object, e As EventArgs) Handles CB31sparger1.Click
        If PreviewEquipment Then
            Call CB31sparger1_gotfocus(sender, e)
        End If
    End Sub
    Private Sub CB31sparger2_clicked(sender As Object, e As EventArgs) Handles CB31sparger2.Click
        If PreviewEquipment Then
            Call CB31sparger2_gotfocus(sender, e)
        End If
    End Sub
    Private Sub CB31sparger3_clicked(sender As Object, e As EventArgs) Handles CB31sparger3.Click
        If PreviewEquipment Then
            Call CB31sparger3_gotfocus(sender, e)
        End If
    End Sub
    Private Sub CB31sparger4_clicked(sender As Object, e As EventArgs) Handles CB31sparger4.Click
        If PreviewEquipment Then
            Call CB31sparger4_gotfocus(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' With PreviewEquipment the sparger style pictures open for this set; GrbSpargerStyles.Tag
    ''' tells the pictures which set they serve. Otherwise the pictures are closed.
    ''' </summary>
    Private Sub CB31sparger1_gotfocus(sender As Object, e As EventArgs) Handles CB31sparger1.GotFocus, CB31sparger2.GotFocus, CB31sparger3.GotFocus, CB31sparger4.GotFocus
        ' Runs for all four style boxes through the Handles list, and also from the click handlers
        ' through the three forwarding subs below. Storing oldinputtekst again on a click is
        ' harmless because the text has not changed yet.
        oldinputtekst = sender.Text
        If PreviewEquipment Then
            GrbSpargerStyles.Tag = NumberInName(sender)
            SetSpargerStylePanels()
            ' The current style text is passed so that the radio button matching the stored style
            ' is marked.
            CheckSpargerStyleRadioButtons(sender.Text)
        Else
            CloseSpargerStylePanels(False)
        End If
    End Sub
    ''' <summary>
    ''' These three subs handle no events. They are call targets for the click handlers and forward
    ''' to the shared focus handler.
    ''' </summary>
    Private Sub CB31sparger2_gotfocus(sender As Object, e As EventArgs)
        CB31sparger1_gotfocus(sender, e)
    End Sub
    Private Sub CB31sparger3_gotfocus(sender As Object, e As EventArgs)
        CB31sparger1_gotfocus(sender, e)
    End Sub
    Private Sub CB31sparger4_gotfocus(sender As Object, e As EventArgs)
        CB31sparger1_gotfocus(sender, e)
    End Sub

    ''' <summary>
    ''' Boxes of sparger set 1 to 4. The name without its number picks the row of set 1; each set
    ''' takes 15 rows.
    ''' </summary>
    Private Sub SpargerBoxes_leave(sender As Object, e As EventArgs) _
        Handles CB31sparger1.Leave, CB31sparger2.Leave, CB31sparger3.Leave, CB31sparger4.Leave,
                CB32spargerdirection1.Leave, CB32spargerdirection2.Leave, CB32spargerdirection3.Leave, CB32spargerdirection4.Leave,
                TB231spargerd1.Leave, TB231spargerd2.Leave, TB231spargerd3.Leave, TB231spargerd4.Leave,
                TB234nrholes1.Leave, TB234nrholes2.Leave, TB234nrholes3.Leave, TB234nrholes4.Leave,
                TB236holediameter1.Leave, TB236holediameter2.Leave, TB236holediameter3.Leave, TB236holediameter4.Leave,
                TB237nrspargers1.Leave, TB237nrspargers2.Leave, TB237nrspargers3.Leave, TB237nrspargers4.Leave,
                TB237spgoffbottom1.Leave, TB237spgoffbottom2.Leave, TB237spgoffbottom3.Leave, TB237spgoffbottom4.Leave,
                TB238spgoffbottom1.Leave, TB238spgoffbottom2.Leave, TB238spgoffbottom3.Leave, TB238spgoffbottom4.Leave,
                TB239fractiongasflow1.Leave, TB239fractiongasflow2.Leave, TB239fractiongasflow3.Leave, TB239fractiongasflow4.Leave,
                TB45spargerodf1.Leave, TB45spargerodf2.Leave, TB45spargerodf3.Leave, TB45spargerodf4.Leave
        ' oldinputtekst holds the value saved by the last GotFocus. The style boxes fill it in
        ' CB31sparger1_gotfocus, the other boxes in SpargerGeometry_gotfocus.
        newinputtekst = sender.Text
        ' An unchanged trimmed text leaves AllData untouched and skips SetSpargerInfo and the
        ' recalculation.
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        ' i is the zero-based set index. For TB234nrholes3 the set number 3 gives i = 2 and the
        ' hole count row 482 + 30 = 512.
        Dim i As Integer = NumberInName(sender) - 1
        ' TrimEnd removes every trailing 1, 2, 3 or 4, not just one. Each base name here ends in a
        ' letter, so only the set digit goes. A new base name ending in 1 to 4 would be cut
        ' shorter and match no Case, storing nothing while still recalculating.
        Select Case sender.Name.TrimEnd("1234".ToCharArray)
            Case "CB31sparger"
                ' The style must be stored before SetSpargerInfo runs, because SetSpargerInfo
                ' reads the style row to choose which values to force.
                Call InvoerString(sender, 479 + 15 * i)
                ' Some styles fix the direction and the number of holes.
                Call SetSpargerInfo()
            Case "CB32spargerdirection" : Call InvoerString(sender, 484 + 15 * i)
            ' Row offsets in one block are: 479 style, 480 TB239fractiongasflow, 481 diameter, 482
            ' holes, 483 hole diameter, 484 direction, 485 TB237nrspargers, 486 and 487 the two
            ' off-bottom boxes, 489 TB45spargerodf. Row 478 is the presence flag written by the
            ' check boxes.
            Case "TB231spargerd" : Call InvoerDouble(sender, 481 + 15 * i)
            Case "TB234nrholes" : Call InvoerInteger(sender, 482 + 15 * i)
            Case "TB236holediameter" : Call InvoerDouble(sender, 483 + 15 * i)
            Case "TB237nrspargers" : Call InvoerInteger(sender, 485 + 15 * i)
            Case "TB237spgoffbottom" : Call InvoerDouble(sender, 486 + 15 * i)
            Case "TB238spgoffbottom" : Call InvoerDouble(sender, 487 + 15 * i)
            Case "TB239fractiongasflow" : Call InvoerDouble(sender, 480 + 15 * i)
            Case "TB45spargerodf" : Call InvoerDouble(sender, 489 + 15 * i)
        End Select
        ' The recalculation runs for every changed field, including one whose base name no Case
        ' matches.
        Call CalculateAndLVupdate(DsgnActive)
    End Sub

    ''' <summary>
    ''' The geometry boxes close the style pictures on entry. The style boxes are not in this list
    ''' because CB31sparger1_gotfocus handles them and may open the pictures instead.
    ''' </summary>
    Private Sub SpargerGeometry_gotfocus(sender As Object, e As EventArgs) _
        Handles CB32spargerdirection1.GotFocus, CB32spargerdirection2.GotFocus, CB32spargerdirection3.GotFocus, CB32spargerdirection4.GotFocus,
                TB231spargerd1.GotFocus, TB231spargerd2.GotFocus, TB231spargerd3.GotFocus, TB231spargerd4.GotFocus,
                TB234nrholes1.GotFocus, TB234nrholes2.GotFocus, TB234nrholes3.GotFocus, TB234nrholes4.GotFocus,
                TB236holediameter1.GotFocus, TB236holediameter2.GotFocus, TB236holediameter3.GotFocus, TB236holediameter4.GotFocus,
                TB237nrspargers1.GotFocus, TB237nrspargers2.GotFocus, TB237nrspargers3.GotFocus, TB237nrspargers4.GotFocus,
                TB237spgoffbottom1.GotFocus, TB237spgoffbottom2.GotFocus, TB237spgoffbottom3.GotFocus, TB237spgoffbottom4.GotFocus,
                TB238spgoffbottom1.GotFocus, TB238spgoffbottom2.GotFocus, TB238spgoffbottom3.GotFocus, TB238spgoffbottom4.GotFocus,
                TB239fractiongasflow1.GotFocus, TB239fractiongasflow2.GotFocus, TB239fractiongasflow3.GotFocus, TB239fractiongasflow4.GotFocus,
                TB45spargerodf1.GotFocus, TB45spargerodf2.GotFocus, TB45spargerodf3.GotFocus, TB45spargerodf4.GotFocus
        Call CloseSpargerStylePanels(False)
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' Both buttons store the pair 476 (automatic) and 477 (manual) from the screen.
    ''' </summary>
    Private Sub RB101spargerauto_click(sender As Object, e As EventArgs) Handles RB101spargerauto.Click, RB102spargermanual.Click
        ' The checked states are read straight from the two buttons rather than from sender, so
        ' either click writes a consistent pair.
        AllData(476, DsgnActive) = RB101spargerauto.Checked
        AllData(477, DsgnActive) = RB102spargermanual.Checked
        Call CloseSpargerStylePanels(False)
        ' The order is: the visibility of the sparger form is updated first, then SetSpargerInfo
        ' applies the style values when SpargerDesignAuto is false, and only then is the design
        ' recalculated.
        Call VisibilitySpargerForm()
        Call SetSpargerInfo()
        Call CalculateAndLVupdate(DsgnActive)
    End Sub

End Class
