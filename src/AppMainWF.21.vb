' Handles focus and leave events for the impeller and baffle input boxes, writing edited values
' into numbered input rows and then recalculating the active design. Each GotFocus handler saves
' the box text in oldinputtekst. The matching Leave handler compares it, trimmed, with
' newinputtekst, so unchanged text is neither stored nor recalculated. Impeller rows step by 18
' per set and baffle rows by 11, counting from the set 1 row of each field. When
' ImpellerDataIsSwapped is true for DsgnActive, impeller style and limit lookups use the slot
' index plus 4. Every stored change ends with CalculateAndLVupdate(DsgnActive).
Option Explicit On

Imports System.Windows.Forms.ComponentModel.Com2Interop
Imports Microsoft.Web.WebView2.Core
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports Microsoft.VisualBasic.ApplicationServices
Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs before TB133firstc3 is edited. CheckImpMinC gets slot 2, the unswapped index of set 3,
    ''' and the saved text lets ImpellerBoxes_leave skip unchanged input.
    ''' </summary>
    Private Sub TB133firstc3_gotfocus(sender As Object, e As EventArgs) Handles TB133firstc3.GotFocus
        oldinputtekst = sender.Text
        CheckImpMinC(2, DsgnActive)
        CloseAllPreviewPanels()
    End Sub

    ''' <summary>
    ''' The set 4 first-clearance box has its own handler because ImpellerBoxes_leave covers only
    ''' sets 1 to 3. Row 279 equals 225 + 18 * 3, the same formula that handler uses.
    ''' </summary>
    Private Sub TB134firstc4_leave(sender As Object, e As EventArgs) Handles TB134firstc4.Leave
        newinputtekst = sender.Text

        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            Dim j As Integer = 3
            ' Swapped data takes the lower limit from slot 7 instead of slot 3. The upper limit is
            ' always the vessel height.
            If ImpellerDataIsSwapped(DsgnActive) Then j += 4
            InvoerDoubleSetLimit(sender, 279, MinImpC(j, DsgnActive), VesselHeight(DsgnActive))
            ' Labels are refreshed before the recalculation, in the same order as
            ' ImpellerBoxes_leave.
            FillImpellerFormLabels()

            CalculateAndLVupdate(DsgnActive)

        End If


    End Sub

    Private Sub TB134firstc4_gotfocus(sender As Object, e As EventArgs) Handles TB134firstc4.GotFocus
        oldinputtekst = sender.Text
        CheckImpMinC(3, DsgnActive)
        CloseAllPreviewPanels()
    End Sub

    ''' <summary>
    ''' Stores the set 1 last clearance in row 226. Its lower limit depends on the impeller style
    ''' and type, and its upper limit is the vessel beam or the vessel height.
    ''' </summary>
    Private Sub TB141lastc1_leave(sender As Object, e As EventArgs) Handles TB141lastc1.Leave
        newinputtekst = sender.Text

        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            Dim j As Integer = 0
            If ImpellerDataIsSwapped(DsgnActive) Then j += 4
            Dim i As Integer = j
            ' Stays 0 for any non-Viscous style, and for a Viscous type not listed below, so only
            ' the listed Viscous types raise the lower limit.
            Dim bc0FromBottom As Double = 0.0
            If ImpellerStyleAD(i, DsgnActive) = "Viscous" Then
                ' The style is read from slot i, which may be shifted by 4, while the type is read
                ' from the set 1 combo box. Example: first clearance 0.1, bottom depth 0.3 and
                ' blade width 0.05 give 0.35 for Helical Ribbon (the larger of 0.1 and 0.3, plus
                ' 0.05) and 0.45 for Helical-Anchor (the sum of all three).
                Select Case CB051imptype1.Text
                    Case "Helical Ribbon", "Helical-Scrapers"
                        ' bc is measured to outer tip of the blade
                        bc0FromBottom = Math.Max(ImpFirstClearance(i, DsgnActive), BottomDepth(DsgnActive))
                        bc0FromBottom += ImpBladeWidth(i, DsgnActive)
                    Case "Helical-Anchor", "Helical-Anchor-Scrapers"
                        bc0FromBottom = ImpFirstClearance(i, DsgnActive) + BottomDepth(DsgnActive)
                        bc0FromBottom += ImpBladeWidth(i, DsgnActive)
                    ' Anchor types leave out the blade width, so clearance 0.1 and bottom depth
                    ' 0.3 give a lower limit of 0.400001.
                    Case "Anchor", "Anchor-Scrapers"
                        ' Blade width is zero; minclearance is measured to center of blade
                        bc0FromBottom = ImpFirstClearance(i, DsgnActive) + BottomDepth(DsgnActive) + 0.000001
                    Case "Anchor-TopBar", "Anchor-TopBar-Scrapers"
                        ' Blade width is zero; minclearance is measured to center of blade
                        bc0FromBottom = ImpFirstClearance(i, DsgnActive) + BottomDepth(DsgnActive) + 0.000001
                End Select
            End If
            ' The upper limit is VesselBeam only when this set uses the main drive and drive 0 is
            ' a horizontal shaft; otherwise it is VesselHeight. VB's And evaluates both
            ' comparisons.
            If CBimpellerdrive1.Text = "Main Drive" And DriveStyle(0, DsgnActive) = "Horizontal Shaft" Then
                InvoerDoubleSetLimit(sender, 226, bc0FromBottom, VesselBeam(DsgnActive))
            Else
                InvoerDoubleSetLimit(sender, 226, bc0FromBottom, VesselHeight(DsgnActive))
            End If
            ' Only non-Viscous styles have their clearances rearranged after the store; Viscous
            ' ones keep the value as limited above.
            If Not ImpellerStyleAD(i, DsgnActive) = "Viscous" Then
                ArrangeImpellerClearances(DsgnActive)
            End If

            CalculateAndLVupdate(DsgnActive)

        End If

    End Sub


    ''' <summary>
    ''' Unlike the first-clearance boxes, this handler makes no CheckImpMinC call; the lower limit
    ''' is worked out on leave.
    ''' </summary>
    Private Sub TB141lastc1_gotfocus(sender As Object, e As EventArgs) Handles TB141lastc1.GotFocus
        oldinputtekst = sender.Text
        CloseAllPreviewPanels()
    End Sub

    ''' <summary>
    ''' Same steps as TB141lastc1_leave for set 2: row 244 = 226 + 18, slot 1 or 5, type from
    ''' CB052imptype2 and drive from CBimpellerdrive2.
    ''' </summary>
    Private Sub TB142lastc2_leave(sender As Object, e As EventArgs) Handles TB142lastc2.Leave
        newinputtekst = sender.Text

        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            Dim j As Integer = 1
            If ImpellerDataIsSwapped(DsgnActive) Then j += 4
            Dim i As Integer = j
            Dim bc0FromBottom As Double = 0.0
            If ImpellerStyleAD(i, DsgnActive) = "Viscous" Then
                Select Case CB052imptype2.Text
                    Case "Helical Ribbon", "Helical-Scrapers"
                        ' bc is measured to outer tip of the blade
                        bc0FromBottom = Math.Max(ImpFirstClearance(i, DsgnActive), BottomDepth(DsgnActive))
                        bc0FromBottom += ImpBladeWidth(i, DsgnActive)
                    Case "Helical-Anchor", "Helical-Anchor-Scrapers"
                        bc0FromBottom = ImpFirstClearance(i, DsgnActive) + BottomDepth(DsgnActive)
                        bc0FromBottom += ImpBladeWidth(i, DsgnActive)
                    Case "Anchor", "Anchor-Scrapers"
                        ' Blade width is zero; minclearance is measured to center of blade
                        bc0FromBottom = ImpFirstClearance(i, DsgnActive) + BottomDepth(DsgnActive) + 0.000001
                    Case "Anchor-TopBar", "Anchor-TopBar-Scrapers"
                        ' Blade width is zero; minclearance is measured to center of blade
                        bc0FromBottom = ImpFirstClearance(i, DsgnActive) + BottomDepth(DsgnActive) + 0.000001
                End Select
            End If
            If CBimpellerdrive2.Text = "Main Drive" And DriveStyle(0, DsgnActive) = "Horizontal Shaft" Then
                InvoerDoubleSetLimit(sender, 244, bc0FromBottom, VesselBeam(DsgnActive))
            Else
                InvoerDoubleSetLimit(sender, 244, bc0FromBottom, VesselHeight(DsgnActive))
            End If
            If Not ImpellerStyleAD(i, DsgnActive) = "Viscous" Then
                ArrangeImpellerClearances(DsgnActive)
            End If

            CalculateAndLVupdate(DsgnActive)

        End If

    End Sub

    Private Sub TB142lastc2_gotfocus(sender As Object, e As EventArgs) Handles TB142lastc2.GotFocus
        oldinputtekst = sender.Text
        CloseAllPreviewPanels()
    End Sub

    ''' <summary>
    ''' Same steps for set 3: row 262 = 226 + 36, slot 2 or 6, with the set 3 type and drive boxes.
    ''' </summary>
    Private Sub TB143lastc3_leave(sender As Object, e As EventArgs) Handles TB143lastc3.Leave
        newinputtekst = sender.Text

        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            Dim j As Integer = 2
            If ImpellerDataIsSwapped(DsgnActive) Then j += 4
            Dim bc0FromBottom As Double = 0.0
            Dim i As Integer = j
            If ImpellerStyleAD(i, DsgnActive) = "Viscous" Then
                Select Case CB053imptype3.Text
                    Case "Helical Ribbon", "Helical-Scrapers"
                        ' bc is measured to outer tip of the blade
                        bc0FromBottom = Math.Max(ImpFirstClearance(i, DsgnActive), BottomDepth(DsgnActive))
                        bc0FromBottom += ImpBladeWidth(i, DsgnActive)
                    Case "Helical-Anchor", "Helical-Anchor-Scrapers"
                        bc0FromBottom = ImpFirstClearance(i, DsgnActive) + BottomDepth(DsgnActive)
                        bc0FromBottom += ImpBladeWidth(i, DsgnActive)
                    Case "Anchor", "Anchor-Scrapers"
                        ' Blade width is zero; minclearance is measured to center of blade
                        bc0FromBottom = ImpFirstClearance(i, DsgnActive) + BottomDepth(DsgnActive) + 0.000001
                    Case "Anchor-TopBar", "Anchor-TopBar-Scrapers"
                        ' Blade width is zero; minclearance is measured to center of blade
                        bc0FromBottom = ImpFirstClearance(i, DsgnActive) + BottomDepth(DsgnActive) + 0.000001
                End Select
            End If
            If CBimpellerdrive3.Text = "Main Drive" And DriveStyle(0, DsgnActive) = "Horizontal Shaft" Then
                InvoerDoubleSetLimit(sender, 262, bc0FromBottom, VesselBeam(DsgnActive))
            Else
                InvoerDoubleSetLimit(sender, 262, bc0FromBottom, VesselHeight(DsgnActive))
            End If
            If Not ImpellerStyleAD(i, DsgnActive) = "Viscous" Then
                ArrangeImpellerClearances(DsgnActive)
            End If

            CalculateAndLVupdate(DsgnActive)

        End If

    End Sub

    Private Sub TB143lastc3_gotfocus(sender As Object, e As EventArgs) Handles TB143lastc3.GotFocus
        oldinputtekst = sender.Text
        CloseAllPreviewPanels()
    End Sub
    ''' <summary>
    ''' Same steps for set 4: row 280 = 226 + 54, slot 3 or 7, with the set 4 type and drive boxes.
    ''' </summary>
    Private Sub TB144lastc4_leave(sender As Object, e As EventArgs) Handles TB144lastc4.Leave
        newinputtekst = sender.Text

        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            Dim j As Integer = 3
            If ImpellerDataIsSwapped(DsgnActive) Then j += 4
            Dim bc0FromBottom As Double = 0.0
            Dim i As Integer = j
            If ImpellerStyleAD(i, DsgnActive) = "Viscous" Then
                Select Case CB054imptype4.Text
                    Case "Helical Ribbon", "Helical-Scrapers"
                        ' bc is measured to outer tip of the blade
                        bc0FromBottom = Math.Max(ImpFirstClearance(i, DsgnActive), BottomDepth(DsgnActive))
                        bc0FromBottom += ImpBladeWidth(i, DsgnActive)
                    Case "Helical-Anchor", "Helical-Anchor-Scrapers"
                        bc0FromBottom = ImpFirstClearance(i, DsgnActive) + BottomDepth(DsgnActive)
                        bc0FromBottom += ImpBladeWidth(i, DsgnActive)
                    Case "Anchor", "Anchor-Scrapers"
                        ' Blade width is zero; minclearance is measured to center of blade
                        bc0FromBottom = ImpFirstClearance(i, DsgnActive) + BottomDepth(DsgnActive) + 0.000001
                    Case "Anchor-TopBar", "Anchor-TopBar-Scrapers"
                        ' Blade width is zero; minclearance is measured to center of blade
                        bc0FromBottom = ImpFirstClearance(i, DsgnActive) + BottomDepth(DsgnActive) + 0.000001
                End Select
            End If
            If CBimpellerdrive4.Text = "Main Drive" And DriveStyle(0, DsgnActive) = "Horizontal Shaft" Then
                InvoerDoubleSetLimit(sender, 280, bc0FromBottom, VesselBeam(DsgnActive))
            Else
                InvoerDoubleSetLimit(sender, 280, bc0FromBottom, VesselHeight(DsgnActive))
            End If
            If Not ImpellerStyleAD(i, DsgnActive) = "Viscous" Then
                ArrangeImpellerClearances(DsgnActive)
            End If

            CalculateAndLVupdate(DsgnActive)

        End If

    End Sub

    Private Sub TB144lastc4_gotfocus(sender As Object, e As EventArgs) Handles TB144lastc4.GotFocus
        oldinputtekst = sender.Text
        CloseAllPreviewPanels()
    End Sub
    ''' <summary>
    ''' Stores the set 1 baffle count in row 293. Unlike the impeller handlers, it refreshes no
    ''' labels and arranges no clearances.
    ''' </summary>
    Private Sub TB151nrbaffles1_leave(sender As Object, e As EventArgs) Handles TB151nrbaffles1.Leave
        newinputtekst = sender.Text
        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then

            InvoerInteger(sender, 293)

            CalculateAndLVupdate(DsgnActive)

        End If

    End Sub

    ''' <summary>
    ''' Baffle boxes close the baffle style panels before saving the text, whereas impeller boxes
    ''' close the preview panels after saving it.
    ''' </summary>
    Private Sub TB151nrbaffles1_gotfocus(sender As Object, e As EventArgs) Handles TB151nrbaffles1.GotFocus
        CloseBaffleStylePanels(False)
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' Set 2 count goes to row 304 = 293 + 11.
    ''' </summary>
    Private Sub TB152nrbaffles2_leave(sender As Object, e As EventArgs) Handles TB152nrbaffles2.Leave
        newinputtekst = sender.Text

        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then

            InvoerInteger(sender, 304)

            CalculateAndLVupdate(DsgnActive)
        End If

    End Sub

    Private Sub TB152nrbaffles2_gotfocus(sender As Object, e As EventArgs) Handles TB152nrbaffles2.GotFocus
        CloseBaffleStylePanels(False)
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' Set 3 count goes to row 315 = 293 + 22. The set 4 count is stored by BaffleBoxes_leave
    ''' instead.
    ''' </summary>
    Private Sub TB153nrbaffles3_leave(sender As Object, e As EventArgs) Handles TB153nrbaffles3.Leave
        newinputtekst = sender.Text

        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then

            InvoerInteger(sender, 315)

            CalculateAndLVupdate(DsgnActive)
        End If

    End Sub

    ''' <summary>
    ''' Also serves TB154nrbaffles4, whose Leave event is handled by BaffleBoxes_leave.
    ''' </summary>
    Private Sub TB153nrbaffles3_gotfocus(sender As Object, e As EventArgs) Handles TB153nrbaffles3.GotFocus, TB154nrbaffles4.GotFocus
        CloseBaffleStylePanels(False)
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' Shared by the blade width, blade angle and impeller count boxes of all four sets. It only
    ''' records the text and closes the preview panels, with no minimum-clearance check.
    ''' </summary>
    Private Sub ImpellerForm_gotfocus(sender As Object, e As EventArgs) _
        Handles TB091bladewidth1.GotFocus, TB092bladewidth2.GotFocus, TB093bladewidth3.GotFocus, TB094bladewidth4.GotFocus,
                TB111bladeangle1.GotFocus, TB112bladeangle2.GotFocus, TB113bladeangle3.GotFocus, TB114bladeangle4.GotFocus,
                TB121impnr1.GotFocus, TB122impnr2.GotFocus, TB123impnr3.GotFocus, TB124impnr4.GotFocus
        oldinputtekst = sender.Text
        CloseAllPreviewPanels()
    End Sub

    Private Sub TB131firstc1_gotfocus(sender As Object, e As EventArgs) Handles TB131firstc1.GotFocus, TB132firstc2.GotFocus
        oldinputtekst = sender.Text
        ' Passes NumberInName(sender) - 1, the same set index that ImpellerBoxes_leave uses for
        ' rows, where sets 3 and 4 pass the fixed values 2 and 3.
        CheckImpMinC(NumberInName(sender) - 1, DsgnActive)
        CloseAllPreviewPanels()
    End Sub

    ''' <summary>
    ''' Boxes of impeller set 1 to 4. The name after its five-character prefix picks the row of set
    ''' 1; each set takes 18 rows.
    ''' </summary>
    Private Sub ImpellerBoxes_leave(sender As Object, e As EventArgs) _
        Handles TB091bladewidth1.Leave, TB092bladewidth2.Leave, TB093bladewidth3.Leave, TB094bladewidth4.Leave,
                TB111bladeangle1.Leave, TB112bladeangle2.Leave, TB113bladeangle3.Leave, TB114bladeangle4.Leave,
                TB121impnr1.Leave, TB122impnr2.Leave, TB123impnr3.Leave, TB124impnr4.Leave,
                TB131firstc1.Leave, TB132firstc2.Leave, TB133firstc3.Leave
        newinputtekst = sender.Text
        ' Unchanged trimmed text leaves the stored row, the labels and the results untouched.
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        Dim i As Integer = NumberInName(sender) - 1
        ' TrimEnd strips only trailing 1 to 4, so TB111bladeangle1 yields bladeangle. A bladeangle
        ' value in set 3 goes to row 223 + 36 = 259. A name matching no case still refreshes the
        ' labels and results.
        Select Case sender.Name.Substring(5).TrimEnd("1234".ToCharArray)
            Case "bladewidth" : InvoerDouble(sender, 221 + 18 * i)
            Case "bladeangle" : InvoerDoubleLimit(sender, 223 + 18 * i, 0, 90)   'also stores the matching pitch
            Case "impnr"
                ' The count is stored before ArrangeImpellerClearances runs, so the arrangement
                ' sees the new count.
                InvoerInteger(sender, 224 + 18 * i)
                ' The order of the clearances depends on the count.
                ArrangeImpellerClearances(DsgnActive)
            ' A firstc value in set 2 lands in row 225 + 18 = 243.
            Case "firstc"
                ' As TB134firstc4_leave: swapped impeller data uses the limit of slot i + 4.
                InvoerDoubleSetLimit(sender, 225 + 18 * i, MinImpC(If(ImpellerDataIsSwapped(DsgnActive), i + 4, i), DsgnActive), VesselHeight(DsgnActive))
        End Select
        ' Runs for every matched field and also for a name that matched none.
        FillImpellerFormLabels()
        CalculateAndLVupdate(DsgnActive)
    End Sub

    ''' <summary>
    ''' Shared by all baffle geometry and angle boxes of the four sets. It closes the style panels
    ''' without the preview panels that the impeller boxes close.
    ''' </summary>
    Private Sub BaffleGeometry_gotfocus(sender As Object, e As EventArgs) _
        Handles TB161bafflewidth1.GotFocus, TB162bafflewidth2.GotFocus, TB163bafflewidth3.GotFocus, TB164bafflewidth4.GotFocus,
                TB171bafflethickness1.GotFocus, TB172bafflethickness2.GotFocus, TB173bafflethickness3.GotFocus, TB174bafflethickness4.GotFocus,
                TB181baffletowall1.GotFocus, TB182baffletowall2.GotFocus, TB183baffletowall3.GotFocus, TB184baffletowall4.GotFocus,
                TB191bafflebottom1.GotFocus, TB192bafflebottom2.GotFocus, TB193bafflebottom3.GotFocus, TB194bafflebottom4.GotFocus,
                TB201baffletop1.GotFocus, TB202baffletop2.GotFocus, TB203baffletop3.GotFocus, TB204baffletop4.GotFocus,
                TB211fblocdeg1.GotFocus, TB212fblocdeg2.GotFocus, TB213fblocdeg3.GotFocus, TB214fblocdeg4.GotFocus,
                TB215lblocdeg1.GotFocus, TB216lblocdeg2.GotFocus, TB217lblocdeg3.GotFocus, TB218lblocdeg4.GotFocus
        CloseBaffleStylePanels(False)
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' Boxes of baffle set 1 to 4. The name after its five-character prefix picks the row of set 1;
    ''' each set takes 11 rows.
    ''' </summary>
    Private Sub BaffleBoxes_leave(sender As Object, e As EventArgs) _
        Handles TB154nrbaffles4.Leave,
                TB161bafflewidth1.Leave, TB162bafflewidth2.Leave, TB163bafflewidth3.Leave, TB164bafflewidth4.Leave,
                TB171bafflethickness1.Leave, TB172bafflethickness2.Leave, TB173bafflethickness3.Leave, TB174bafflethickness4.Leave,
                TB181baffletowall1.Leave, TB182baffletowall2.Leave, TB183baffletowall3.Leave, TB184baffletowall4.Leave,
                TB191bafflebottom1.Leave, TB192bafflebottom2.Leave, TB193bafflebottom3.Leave, TB194bafflebottom4.Leave,
                TB201baffletop1.Leave, TB202baffletop2.Leave, TB203baffletop3.Leave, TB204baffletop4.Leave,
                TB211fblocdeg1.Leave, TB212fblocdeg2.Leave, TB213fblocdeg3.Leave, TB214fblocdeg4.Leave,
                TB215lblocdeg1.Leave, TB216lblocdeg2.Leave, TB217lblocdeg3.Leave, TB218lblocdeg4.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        ' Example: TB213fblocdeg3 gives fblocdeg and row 299 + 22 = 321, and TB154nrbaffles4 gives
        ' row 293 + 33 = 326.
        Dim i As Integer = NumberInName(sender) - 1
        ' TrimEnd removes only the trailing set digit, so bafflethickness and the other names keep
        ' their full text for matching.
        Select Case sender.Name.Substring(5).TrimEnd("1234".ToCharArray)
            Case "nrbaffles" : InvoerInteger(sender, 293 + 11 * i)
            Case "bafflewidth" : InvoerDouble(sender, 294 + 11 * i)
            Case "bafflethickness" : InvoerDouble(sender, 295 + 11 * i)
            Case "baffletowall" : InvoerDouble(sender, 296 + 11 * i)
            Case "bafflebottom" : InvoerDouble(sender, 297 + 11 * i)
            Case "baffletop" : InvoerDouble(sender, 298 + 11 * i)
            Case "fblocdeg" : InvoerDouble(sender, 299 + 11 * i)
            Case "lblocdeg" : InvoerDouble(sender, 300 + 11 * i)
        End Select
        ' Unlike the impeller boxes, no label refresh happens here; only the recalculation follows
        ' the store.
        CalculateAndLVupdate(DsgnActive)
    End Sub

End Class
