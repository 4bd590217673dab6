' Copies chosen mechanical-info values from the active design's column of the shared
' AppMainCODE.AllData table into other rows and design columns. The checkboxes pick field groups,
' and CopyTheInfo turns them into a list of base rows with a step for each. For every target
' column it writes the active design's base value into four rows: base, base+step, base+2*step and
' base+3*step. CopyPasteButton_Click checks the choices, saves an undo snapshot, copies, then
' refreshes the forms from the active design. The start and end design boxes save their text on
' focus so it can be restored or clamped on leave.
Option Explicit On
Option Strict Off
Option Compare Binary

Public Class PanelMechanicalInfoCopyPaste
    ''' <summary>
    ''' Set when the start box gets focus; TbStartDesign_Leave restores it when the typed value is
    ''' zero or negative.
    ''' </summary>
    Private OldStartDesignTekst As String
    Private OldEndDesignTekst As String

    ''' <summary>
    ''' Enter acts like Tab here. Suppressing the key press stops Enter from also reaching the
    ''' focused control.
    ''' </summary>
    Private Sub PanelMechanicalInfoCopyPaste_keydown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            SelectNextControl(ActiveControl, True, True, True, True)
        End If
    End Sub

    Private Sub CopyTheInfo()
        ' Fourteen slots (0 to 13). All five groups together add 2+2+1+8+1 = 14 entries, which
        ' fills the arrays exactly, so any new entry needs larger arrays.
        Dim WaardeIndex(13) As Integer
        Dim WaardeIncr(13) As Integer
        Dim WaardeIndexMax As Integer
        Dim Ind As Integer
        Dim I As Integer

        ' -1 marks an empty list. Each entry first increments this counter and then stores its row
        ' at the new index.
        WaardeIndexMax = -1
        If CkSealing.Checked Then
            WaardeIndexMax = WaardeIndexMax + 1
            WaardeIndex(WaardeIndexMax) = 1474
            WaardeIncr(WaardeIndexMax) = 1
            WaardeIndexMax = WaardeIndexMax + 1
            ' A step of 0 makes all four writes land on row 39, so that row is only copied across
            ' columns.
            WaardeIndex(WaardeIndexMax) = 39
            WaardeIncr(WaardeIndexMax) = 0
        End If

        If CkFlanges.Checked Then
            WaardeIndexMax = WaardeIndexMax + 1
            WaardeIndex(WaardeIndexMax) = 1228
            WaardeIncr(WaardeIndexMax) = 1
            WaardeIndexMax = WaardeIndexMax + 1
            WaardeIndex(WaardeIndexMax) = 1669
            WaardeIncr(WaardeIndexMax) = 1
        End If

        If CkNote.Checked Then
            WaardeIndexMax = WaardeIndexMax + 1
            WaardeIndex(WaardeIndexMax) = 1224
            WaardeIncr(WaardeIndexMax) = 1
        End If

        If CkAdditionalData.Checked Then
            WaardeIndexMax = WaardeIndexMax + 1
            WaardeIndex(WaardeIndexMax) = 1637
            WaardeIncr(WaardeIndexMax) = 1
            WaardeIndexMax = WaardeIndexMax + 1
            WaardeIndex(WaardeIndexMax) = 1641
            WaardeIncr(WaardeIndexMax) = 1
            WaardeIndexMax = WaardeIndexMax + 1
            WaardeIndex(WaardeIndexMax) = 1645
            WaardeIncr(WaardeIndexMax) = 1
            WaardeIndexMax = WaardeIndexMax + 1
            WaardeIndex(WaardeIndexMax) = 1649
            WaardeIncr(WaardeIndexMax) = 1
            WaardeIndexMax = WaardeIndexMax + 1
            WaardeIndex(WaardeIndexMax) = 1653
            WaardeIncr(WaardeIndexMax) = 1
            WaardeIndexMax = WaardeIndexMax + 1
            WaardeIndex(WaardeIndexMax) = 1665
            WaardeIncr(WaardeIndexMax) = 1
            WaardeIndexMax = WaardeIndexMax + 1
            WaardeIndex(WaardeIndexMax) = 1657
            WaardeIncr(WaardeIndexMax) = 1
            WaardeIndexMax = WaardeIndexMax + 1
            WaardeIndex(WaardeIndexMax) = 1661
            WaardeIncr(WaardeIndexMax) = 1
        End If

        If CkRotationDirection.Checked Then
            WaardeIndexMax = WaardeIndexMax + 1
            WaardeIndex(WaardeIndexMax) = 405
            ' A step of 20 targets rows 405, 425, 445 and 465.
            WaardeIncr(WaardeIndexMax) = 20
        End If

        ' No field group was chosen, so nothing is written.
        If WaardeIndexMax < 0 Then
            Exit Sub
        End If

        ' This mode covers columns 6 to DsgnLast, which includes the active column itself. The
        ' Exit Sub below gives it priority over the other two modes.
        If CkAllDrivesAllDesigns.Checked Then
            For Ind = 6 To AppMainCODE.DsgnLast
                For I = 0 To WaardeIndexMax
                    AppMainCODE.AllData(WaardeIndex(I), Ind) = AppMainCODE.AllData(WaardeIndex(I), AppMainCODE.DsgnActive)
                    ' The source is always the base row in the active column, so every offset row
                    ' gets the base value, not its own value from the active design.
                    AppMainCODE.AllData(WaardeIndex(I) + WaardeIncr(I), Ind) = AppMainCODE.AllData(WaardeIndex(I), AppMainCODE.DsgnActive)
                    AppMainCODE.AllData(WaardeIndex(I) + 2 * WaardeIncr(I), Ind) = AppMainCODE.AllData(WaardeIndex(I), AppMainCODE.DsgnActive)
                    AppMainCODE.AllData(WaardeIndex(I) + 3 * WaardeIncr(I), Ind) = AppMainCODE.AllData(WaardeIndex(I), AppMainCODE.DsgnActive)
                Next
            Next
            Exit Sub
        End If

        ' Only the offset rows of the active column change. The base row is the source. No Exit
        ' Sub follows, so the from/to copy can also run.
        If CkOtherDrivesActiveDesign.Checked Then
            For I = 0 To WaardeIndexMax
                AppMainCODE.AllData(WaardeIndex(I) + WaardeIncr(I), AppMainCODE.DsgnActive) = AppMainCODE.AllData(WaardeIndex(I), AppMainCODE.DsgnActive)
                AppMainCODE.AllData(WaardeIndex(I) + 2 * WaardeIncr(I), AppMainCODE.DsgnActive) = AppMainCODE.AllData(WaardeIndex(I), AppMainCODE.DsgnActive)
                AppMainCODE.AllData(WaardeIndex(I) + 3 * WaardeIncr(I), AppMainCODE.DsgnActive) = AppMainCODE.AllData(WaardeIndex(I), AppMainCODE.DsgnActive)
            Next
        End If

        If CkAllDrivesFromTo.Checked Then
            Dim StartDesign As Integer = InterfaceStringFunctions.ConvertInt(TbStartDesign.Text)
            Dim EndDesign As Integer = InterfaceStringFunctions.ConvertInt(TbEndDesign.Text)
            ' Design numbers start at 1 and map to columns by adding 5, so design 1 is column 6
            ' and the highest valid number, DsgnLast-5, is column DsgnLast. A start out of range
            ' ends the copy without a message.
            If StartDesign <= 0 Or StartDesign > AppMainCODE.DsgnLast - 5 Then
                Exit Sub
            End If
            If EndDesign < StartDesign Then
                EndDesign = StartDesign
                ' Assigning an Integer to Text works through implicit conversion under Option
                ' Strict Off.
                TbEndDesign.Text = EndDesign
            End If

            ' Example: start 3 and end 4 become columns 8 to 9.
            StartDesign += 5
            EndDesign += 5
            For Ind = StartDesign To EndDesign
                For I = 0 To WaardeIndexMax
                    AppMainCODE.AllData(WaardeIndex(I), Ind) = AppMainCODE.AllData(WaardeIndex(I), AppMainCODE.DsgnActive)
                    AppMainCODE.AllData(WaardeIndex(I) + WaardeIncr(I), Ind) = AppMainCODE.AllData(WaardeIndex(I), AppMainCODE.DsgnActive)
                    AppMainCODE.AllData(WaardeIndex(I) + 2 * WaardeIncr(I), Ind) = AppMainCODE.AllData(WaardeIndex(I), AppMainCODE.DsgnActive)
                    AppMainCODE.AllData(WaardeIndex(I) + 3 * WaardeIncr(I), Ind) = AppMainCODE.AllData(WaardeIndex(I), AppMainCODE.DsgnActive)
                Next
            Next
        End If

    End Sub

    Private Sub TbStartDesign_GotFocus(sender As Object, e As EventArgs) Handles TbStartDesign.GotFocus
        OldStartDesignTekst = sender.text
    End Sub

    Private Sub TbStartDesign_Leave(sender As Object, e As EventArgs) Handles TbStartDesign.Leave
        Dim NewValue As Integer

        NewValue = InterfaceStringFunctions.ConvertInt(sender.text)
        ' Both checks run on the same parsed value. A non-positive entry returns to the saved
        ' text, and a too-large one is clamped to DsgnLast-5.
        If NewValue <= 0 Then
            sender.text = OldStartDesignTekst
        End If
        If NewValue > AppMainCODE.DsgnLast - 5 Then
            sender.text = AppMainCODE.DsgnLast - 5
        End If
    End Sub

    Private Sub TbEndDesign_GotFocus(sender As Object, e As EventArgs) Handles TbEndDesign.GotFocus
        OldEndDesignTekst = sender.text
    End Sub

    Private Sub TbEndDesign_Leave(sender As Object, e As EventArgs) Handles TbEndDesign.Leave
        Dim NewValue As Integer

        NewValue = InterfaceStringFunctions.ConvertInt(sender.text)
        ' An end below the start takes the start's text. A value above the top is then clamped to
        ' DsgnLast-5.
        If NewValue < InterfaceStringFunctions.ConvertInt(TbStartDesign.Text) Then
            sender.text = TbStartDesign.Text
        End If
        If NewValue > AppMainCODE.DsgnLast - 5 Then
            sender.text = AppMainCODE.DsgnLast - 5
        End If
    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelIt.Click
        Me.Close()
    End Sub

    Private Sub CopyPasteButton_Click(sender As Object, e As EventArgs) Handles CopyPasteButton.Click
        ' With no field group chosen there is nothing to copy, so the dialog just closes.
        If Not CkSealing.Checked And Not CkFlanges.Checked And Not CkNote.Checked And Not CkAdditionalData.Checked And Not CkRotationDirection.Checked Then
            Me.Close()
            Exit Sub
        End If

        ' With no target mode chosen, the dialog closes without writing anything.
        If Not CkOtherDrivesActiveDesign.Checked And Not CkAllDrivesAllDesigns.Checked And Not CkAllDrivesFromTo.Checked Then
            Me.Close()
            Exit Sub
        End If

        ' The undo snapshot is written before AllData changes, so the whole copy can be undone.
        InterfaceUndoRedo.UndoWriteFile()
        CopyTheInfo()
        ' Reloads the forms from the active design so any changes in its column show.
        AllDataToForms.FillFormsFromAllData(AppMainCODE.DsgnActive)
        Me.Close()
    End Sub

    ''' <summary>
    ''' The from/to and all-designs modes exclude each other. Either one can still be combined with
    ''' the active-design option.
    ''' </summary>
    Private Sub CkAllDrivesFromTo_Clicked(sender As Object, e As EventArgs) Handles CkAllDrivesFromTo.Click
        If sender.checked Then
            CkAllDrivesAllDesigns.Checked = False
        End If
    End Sub

    Private Sub CkAllDrivesAllDesigns_Clicked(sender As Object, e As EventArgs) Handles CkAllDrivesAllDesigns.Click
        If sender.checked Then
            CkAllDrivesFromTo.Checked = False
        End If
    End Sub

    Private Sub GroupBox2_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox2.Click

        ' Sends a Tab keystroke, which moves focus to the next control when the group box is
        ' clicked.
        System.Windows.Forms.SendKeys.Send("{TAB}")
    End Sub
End Class
