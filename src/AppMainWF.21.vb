Option Explicit On

Imports System.Windows.Forms.ComponentModel.Com2Interop
Imports Microsoft.Web.WebView2.Core
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports Microsoft.VisualBasic.ApplicationServices
Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the text on entry so Leave can tell whether it changed. CheckImpMinC gets the plain
    ''' slot number, with no swap offset.
    ''' </summary>
    Private Sub TB133firstc3_gotfocus(sender As Object, e As EventArgs) Handles TB133firstc3.GotFocus
        oldinputtekst = sender.Text
        CheckImpMinC(2, DsgnActive)
        CloseAllPreviewPanels()
    End Sub

    ''' <summary>
    ''' The fourth first-clearance field may not go below MinImpC for its slot or above the vessel
    ''' height.
    ''' </summary>
    Private Sub TB134firstc4_leave(sender As Object, e As EventArgs) Handles TB134firstc4.Leave
        newinputtekst = sender.Text

        ' The comparison ignores leading and trailing spaces, so an unchanged value skips
        ' validation and recalculation.
        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            Dim j As Integer = 3
            ' When the impeller data is swapped, the field reads the second bank, so slot 3
            ' becomes slot 7.
            If ImpellerDataIsSwapped(DsgnActive) Then j += 4
            InvoerDoubleSetLimit(sender, 279, MinImpC(j, DsgnActive), VesselHeight(DsgnActive))
            ' Labels are refreshed after the value is validated and before the design is
            ' recalculated.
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
    ''' Checks the first last-clearance field against a lower limit set by the viscous impeller type
    ''' and an upper limit set by the vessel.
    ''' </summary>
    Private Sub TB141lastc1_leave(sender As Object, e As EventArgs) Handles TB141lastc1.Leave
        newinputtekst = sender.Text

        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then
            Dim j As Integer = 0
            ' As for the first clearance, swapping moves slot 0 to slot 4.
            If ImpellerDataIsSwapped(DsgnActive) Then j += 4
            Dim i As Integer = j
            Dim bc0FromBottom As Double = 0.0
            ' Only viscous styles get a nonzero lower limit. Other styles, or a type not listed
            ' below, keep 0.
            If ImpellerStyleAD(i, DsgnActive) = "Viscous" Then
                ' Example with first clearance 0.2, bottom depth 0.3 and blade width 0.1: a
                ' helical ribbon gives Max(0.2, 0.3) + 0.1 = 0.4, a helical anchor 0.2 + 0.3 + 0.1
                ' = 0.6, and an anchor 0.5 + 0.000001.
                Select Case CB051imptype1.Text
                    Case "Helical Ribbon", "Helical-Scrapers"
                        ' bc is measured to outer tip of the blade
                        bc0FromBottom = Math.Max(ImpFirstClearance(i, DsgnActive), BottomDepth(DsgnActive))
                        bc0FromBottom += ImpBladeWidth(i, DsgnActive)
                    ' Unlike the helical ribbon, the bottom depth is added to the first clearance
                    ' rather than compared with it.
                    Case "Helical-Anchor", "Helical-Anchor-Scrapers"
                        bc0FromBottom = ImpFirstClearance(i, DsgnActive) + BottomDepth(DsgnActive)
                        bc0FromBottom += ImpBladeWidth(i, DsgnActive)
                    ' The 0.000001 sets the limit just above first clearance plus bottom depth,
                    ' since the blade width adds nothing here.
                    Case "Anchor", "Anchor-Scrapers"
                        ' Blade width is zero; minclearance is measured to center of blade
                        bc0FromBottom = ImpFirstClearance(i, DsgnActive) + BottomDepth(DsgnActive) + 0.000001
                    Case "Anchor-TopBar", "Anchor-TopBar-Scrapers"
                        ' Blade width is zero; minclearance is measured to center of blade
                        bc0FromBottom = ImpFirstClearance(i, DsgnActive) + BottomDepth(DsgnActive) + 0.000001
                End Select
            End If
            ' A main drive with a horizontal shaft is limited by the vessel beam instead of its
            ' height. The drive style is always read from drive 0, whatever the field.
            If CBimpellerdrive1.Text = "Main Drive" And DriveStyle(0, DsgnActive) = "Horizontal Shaft" Then
                InvoerDoubleSetLimit(sender, 226, bc0FromBottom, VesselBeam(DsgnActive))
            Else
                InvoerDoubleSetLimit(sender, 226, bc0FromBottom, VesselHeight(DsgnActive))
            End If
            ' Viscous impellers keep the entered clearance. Only other styles have all clearances
            ' rearranged.
            If Not ImpellerStyleAD(i, DsgnActive) = "Viscous" Then
                ArrangeImpellerClearances(DsgnActive)
            End If

            ' Recalculation comes last, so the list shows the validated and rearranged clearances.
            CalculateAndLVupdate(DsgnActive)

        End If

    End Sub


    Private Sub TB141lastc1_gotfocus(sender As Object, e As EventArgs) Handles TB141lastc1.GotFocus
        oldinputtekst = sender.Text
        CloseAllPreviewPanels()
    End Sub

    ''' <summary>
    ''' Same rules as TB141lastc1_leave for slot 1 (5 when swapped), using CB052imptype2 and
    ''' CBimpellerdrive2.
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
    ''' Same rules as TB141lastc1_leave for slot 2 (6 when swapped), using CB053imptype3 and
    ''' CBimpellerdrive3.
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
    ''' Same rules as TB141lastc1_leave for slot 3 (7 when swapped), using CB054imptype4 and
    ''' CBimpellerdrive4.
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
    ''' The baffle count is read as an integer with no geometry limits, then the design is
    ''' recalculated.
    ''' </summary>
    Private Sub TB151nrbaffles1_leave(sender As Object, e As EventArgs) Handles TB151nrbaffles1.Leave
        newinputtekst = sender.Text
        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then

            InvoerInteger(sender, 293)

            CalculateAndLVupdate(DsgnActive)

        End If

    End Sub

    Private Sub TB151nrbaffles1_gotfocus(sender As Object, e As EventArgs) Handles TB151nrbaffles1.GotFocus
        ' The baffle style panels close before the text is saved. Every field shares
        ' oldinputtekst, so the value stays correct because only one field has focus at a time.
        CloseBaffleStylePanels(False)
        oldinputtekst = sender.Text
    End Sub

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

    Private Sub TB153nrbaffles3_leave(sender As Object, e As EventArgs) Handles TB153nrbaffles3.Leave
        newinputtekst = sender.Text

        If Not Trim(newinputtekst) = Trim(oldinputtekst) Then

            InvoerInteger(sender, 315)

            CalculateAndLVupdate(DsgnActive)
        End If

    End Sub

    Private Sub TB153nrbaffles3_gotfocus(sender As Object, e As EventArgs) Handles TB153nrbaffles3.GotFocus
        CloseBaffleStylePanels(False)
        oldinputtekst = sender.Text
    End Sub

End Class
