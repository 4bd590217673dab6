' Drives the main form's compare table and its "send to" menu items, and relies on Option Strict
' Off because the focus handlers read sender.Text and sender.checked late-bound. Each BtnSetActive
' handler takes the design named in its compare combo box. It turns any other combo still showing
' "Active Design" into a concrete name, then calls ChangeActiveDesign. Each combo's GotFocus saves
' its trimmed text in the shared field oldinputtekst, and LostFocus compares against it. So the
' GotFocus handler has to run first for any edit to count as a change. LostFocus normalises and
' checks the entry, writes it into AllData rows 1563 to 1566 (one row per combo) for every design
' column from 6 to DsgnLast, then recalculates and redraws that table column. The send handlers
' recalculate the active design, write a report or image file and launch an outside program
' through cmd.exe.
Option Strict Off
Option Explicit On

Imports System.Threading
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.FileIO

Imports System.Math
Imports System.IO.Ports
Imports System.IO
Imports System

Imports System.Reflection.Emit.OpCodes


Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    'Click on List Design 1
    Private Sub BtnSetActive1_Click(sender As Object, e As EventArgs) Handles BtnSetActive1.Click
        ' Preview panels are closed before anything else, even when the click turns out to change
        ' nothing.
        CloseAllPreviewPanels()
        'check if design is another
        If Not (AppMain.CbCmpDesign1.Text.Trim = "" Or AppMain.CbCmpDesign1.Text.Trim = "Active Design") Then
            ' CompTableDesignNr gives an internal design index, where internal index 6 is shown as
            ' "Design 1". Picking the design that is already active does nothing.
            If CompTableDesignNr(AppMain.CbCmpDesign1.Text) <> DsgnActive Then
                'change design 2, 3 and 4
                If AppMain.CbCmpDesign2.Text.Trim = "Active Design" Then
                    ' The other combos are renamed while DsgnActive still holds the old design,
                    ' before ChangeActiveDesign runs, so CompTableDesignNrString sees the state
                    ' from before the switch.
                    AppMain.CbCmpDesign2.Text = CompTableDesignNrString(AppMain.CbCmpDesign2.Text)
                End If
                If AppMain.CbCmpDesign3.Text.Trim = "Active Design" Then
                    AppMain.CbCmpDesign3.Text = CompTableDesignNrString(AppMain.CbCmpDesign3.Text)
                End If
                If AppMain.CbCmpDesign4.Text.Trim = "Active Design" Then
                    AppMain.CbCmpDesign4.Text = CompTableDesignNrString(AppMain.CbCmpDesign4.Text)
                End If
                'change active design to list number
                ChangeActiveDesign(CompTableDesignNr(AppMain.CbCmpDesign1.Text), True)
            End If
        End If

    End Sub

    'Click on List Design 2
    Private Sub BtnSetActive2_Click(sender As Object, e As EventArgs) Handles BtnSetActive2.Click
        CloseAllPreviewPanels()
        'check if design is another
        If Not (AppMain.CbCmpDesign2.Text.Trim = "" Or AppMain.CbCmpDesign2.Text.Trim = "Active Design") Then
            ' Same sequence as BtnSetActive1, with combo 2 as the source and combos 1, 3 and 4 as
            ' the ones renamed.
            If CompTableDesignNr(AppMain.CbCmpDesign2.Text) <> DsgnActive Then
                'change design 1, 3 and 4
                If AppMain.CbCmpDesign1.Text.Trim = "Active Design" Then
                    AppMain.CbCmpDesign1.Text = CompTableDesignNrString(AppMain.CbCmpDesign1.Text)
                End If
                If AppMain.CbCmpDesign3.Text.Trim = "Active Design" Then
                    AppMain.CbCmpDesign3.Text = CompTableDesignNrString(AppMain.CbCmpDesign3.Text)
                End If
                If AppMain.CbCmpDesign4.Text.Trim = "Active Design" Then
                    AppMain.CbCmpDesign4.Text = CompTableDesignNrString(AppMain.CbCmpDesign4.Text)
                End If
                'change active design to list number
                ChangeActiveDesign(CompTableDesignNr(AppMain.CbCmpDesign2.Text), True)
            End If
        End If
    End Sub

    'Click on List Design 3
    Private Sub BtnSetActive3_Click(sender As Object, e As EventArgs) Handles BtnSetActive3.Click
        CloseAllPreviewPanels()
        'check if list is another
        If Not (AppMain.CbCmpDesign3.Text.Trim = "" Or AppMain.CbCmpDesign3.Text.Trim = "Active Design") Then
            ' Same sequence again, with combo 3 as the source.
            If CompTableDesignNr(AppMain.CbCmpDesign3.Text) <> DsgnActive Then
                'change list 1, 2 and 4
                If AppMain.CbCmpDesign1.Text.Trim = "Active Design" Then
                    AppMain.CbCmpDesign1.Text = CompTableDesignNrString(AppMain.CbCmpDesign1.Text)
                End If
                If AppMain.CbCmpDesign2.Text.Trim = "Active Design" Then
                    AppMain.CbCmpDesign2.Text = CompTableDesignNrString(AppMain.CbCmpDesign2.Text)
                End If
                If AppMain.CbCmpDesign4.Text.Trim = "Active Design" Then
                    AppMain.CbCmpDesign4.Text = CompTableDesignNrString(AppMain.CbCmpDesign4.Text)
                End If
                'change active design to list number
                ChangeActiveDesign(CompTableDesignNr(AppMain.CbCmpDesign3.Text), True)
            End If
        End If

    End Sub

    'Click on List Design 4
    Private Sub BtnSetActive4_Click(sender As Object, e As EventArgs) Handles BtnSetActive4.Click
        CloseAllPreviewPanels()
        'check if list is another
        If Not (AppMain.CbCmpDesign4.Text.Trim = "" Or AppMain.CbCmpDesign4.Text.Trim = "Active Design") Then
            ' Same sequence again, with combo 4 as the source.
            If CompTableDesignNr(AppMain.CbCmpDesign4.Text) <> DsgnActive Then
                'change list 1, 2 and 3
                If AppMain.CbCmpDesign1.Text.Trim = "Active Design" Then
                    AppMain.CbCmpDesign1.Text = CompTableDesignNrString(AppMain.CbCmpDesign1.Text)
                End If
                If AppMain.CbCmpDesign2.Text.Trim = "Active Design" Then
                    AppMain.CbCmpDesign2.Text = CompTableDesignNrString(AppMain.CbCmpDesign2.Text)
                End If
                If AppMain.CbCmpDesign3.Text.Trim = "Active Design" Then
                    AppMain.CbCmpDesign3.Text = CompTableDesignNrString(AppMain.CbCmpDesign3.Text)
                End If
                'change active design to list number
                ChangeActiveDesign(CompTableDesignNr(AppMain.CbCmpDesign4.Text), True)
            End If
        End If

    End Sub

    'Compare table. Select designs combobox1
    Private Sub CbCmpDesign1_LostFocus(sender As Object, e As EventArgs) Handles CbCmpDesign1.LostFocus
        'check if design is active design and Lock active design is set
        newinputtekst = sender.Text.trim
        ' Only combo 1 obeys the lock. While CkLockActive is checked, any typed text is replaced
        ' by the placeholder, and that placeholder is stored for every design column.
        If AppMain.CkLockActive.Checked And newinputtekst <> "Active Design" Then
            newinputtekst = "Active Design"
            AppMain.CbCmpDesign1.Text = newinputtekst
            ' AllData row 1563 holds combo 1's text, copied into every design column from 6 to
            ' DsgnLast so that each design keeps the same compare selection.
            For DsgnCounter As Integer = 6 To DsgnLast
                AllData(1563, DsgnCounter) = newinputtekst
            Next
        End If
        ' When unlocked, the placeholder is turned into a concrete name. For example, DsgnActive =
        ' 8 gives (8 + 1) - 6 = 3, so the text becomes "Design 3".
        If Not AppMain.CkLockActive.Checked And newinputtekst = "Active Design" Then
            newinputtekst = "Design " & ((DsgnActive + 1) - 6)
            AppMain.CbCmpDesign1.Text = newinputtekst
        End If

        'check if Design is only a number. Let is start at design 1, not 6
        If Not newinputtekst.Contains("Design") And newinputtekst <> "" Then
            ' A bare number counts from 1, not 6. With DsgnLast = 10 the accepted range is 1 to
            ' (10 + 1) - 6 = 5, so "3" becomes "Design 3". A number outside that range stays as
            ' typed and is caught by the index check below.
            If ConvertInt(newinputtekst) > 0 And ConvertInt(newinputtekst) <= (DsgnLast + 1) - 6 Then
                newinputtekst = "Design " & ConvertInt(newinputtekst)
                AppMain.CbCmpDesign1.Text = newinputtekst
            End If
        End If

        ' NrDesign stays 0 when the text has not changed. Both blocks below are then skipped, so 0
        ' never reaches CalculateAll.
        Dim NrDesign As Integer
        ' Text that matches what the combo held when it got focus is not checked or recalculated
        ' again.
        If newinputtekst <> oldinputtekst Then
            NrDesign = CompTableDesignNr(newinputtekst)
            ' An index outside 6 to DsgnLast clears the entry, stores the empty text for all
            ' designs, and redraws column 1. It returns before CalculateAll is called with a bad
            ' index.
            If NrDesign < 6 Or NrDesign > DsgnLast Then
                newinputtekst = ""
                AppMain.CbCmpDesign1.Text = newinputtekst
                For DsgnCounter As Integer = 6 To DsgnLast
                    AllData(1563, DsgnCounter) = newinputtekst
                Next
                ' The first argument is the compare-table column to redraw. BtnCompUpdate passes 0
                ' to redraw all of them.
                UpdateCompTable(1, AppMain.TsCommaGUI.Checked)
                Exit Sub
            End If
        End If


        ' Reaching this point with changed text means NrDesign passed the range check above.
        If newinputtekst <> oldinputtekst Then
            AppMain.CbCmpDesign1.Text = newinputtekst
            For DsgnCounter As Integer = 6 To DsgnLast
                AllData(1563, DsgnCounter) = newinputtekst
            Next
            ' The chosen design is recalculated first, and only then is its column redrawn.
            CalculateAll(NrDesign)
            UpdateCompTable(1, AppMain.TsCommaGUI.Checked)
        Else
            'skip no changes    
        End If


    End Sub

    Private Sub CbCmpDesign1_GotFocus(sender As Object, e As EventArgs) Handles CbCmpDesign1.GotFocus
        ' All four combos share oldinputtekst. Only one control has focus at a time, so each
        ' LostFocus compares against the text its own combo had on entry.
        oldinputtekst = sender.Text.trim
    End Sub

    Private Sub CbCmpDesign2_LostFocus(sender As Object, e As EventArgs) Handles CbCmpDesign2.LostFocus
        newinputtekst = sender.Text.trim
        ' Combos 2 to 4 ignore the lock and always turn the placeholder into a concrete name,
        ' using the same (DsgnActive + 1) - 6 mapping.
        If newinputtekst = "Active Design" Then
            newinputtekst = "Design " & ((DsgnActive + 1) - 6)
            AppMain.CbCmpDesign2.Text = newinputtekst
        End If

        'check if Design is only a number. Let is start at design 1, not 6
        If Not newinputtekst.Contains("Design") And newinputtekst <> "" Then
            If ConvertInt(newinputtekst) > 0 And ConvertInt(newinputtekst) <= (DsgnLast + 1) - 6 Then
                newinputtekst = "Design " & ConvertInt(newinputtekst)
                AppMain.CbCmpDesign2.Text = newinputtekst
            End If
        End If

        Dim NrDesign As Integer
        If newinputtekst <> oldinputtekst Then
            NrDesign = CompTableDesignNr(newinputtekst)
            If NrDesign < 6 Or NrDesign > DsgnLast Then
                newinputtekst = ""
                AppMain.CbCmpDesign2.Text = newinputtekst
                For DsgnCounter As Integer = 6 To DsgnLast
                    ' Combo 2 stores its text in AllData row 1564.
                    AllData(1564, DsgnCounter) = newinputtekst
                Next
                UpdateCompTable(2, AppMain.TsCommaGUI.Checked)
                Exit Sub
            End If
        End If


        If newinputtekst <> oldinputtekst Then
            AppMain.CbCmpDesign2.Text = newinputtekst
            For DsgnCounter As Integer = 6 To DsgnLast
                AllData(1564, DsgnCounter) = newinputtekst
            Next
            CalculateAll(NrDesign)
            UpdateCompTable(2, AppMain.TsCommaGUI.Checked)
        Else
            'skip no changes   
        End If
    End Sub

    Private Sub CbCmpDesign2_GotFocus(sender As Object, e As EventArgs) Handles CbCmpDesign2.GotFocus
        oldinputtekst = sender.Text.trim
    End Sub

    Private Sub CbCmpDesign3_LostFocus(sender As Object, e As EventArgs) Handles CbCmpDesign3.LostFocus
        newinputtekst = sender.Text.trim
        If newinputtekst = "Active Design" Then
            newinputtekst = "Design " & ((DsgnActive + 1) - 6)
            AppMain.CbCmpDesign3.Text = newinputtekst
        End If

        'check if Design is only a number. Let is start at design 1, not 6
        If Not newinputtekst.Contains("Design") And newinputtekst <> "" Then
            If ConvertInt(newinputtekst) > 0 And ConvertInt(newinputtekst) <= (DsgnLast + 1) - 6 Then
                newinputtekst = "Design " & ConvertInt(newinputtekst)
                AppMain.CbCmpDesign3.Text = newinputtekst
            End If
        End If

        Dim NrDesign As Integer
        If newinputtekst <> oldinputtekst Then
            NrDesign = CompTableDesignNr(newinputtekst)
            If NrDesign < 6 Or NrDesign > DsgnLast Then
                newinputtekst = ""
                AppMain.CbCmpDesign3.Text = newinputtekst
                For DsgnCounter As Integer = 6 To DsgnLast
                    ' Combo 3 stores its text in AllData row 1565.
                    AllData(1565, DsgnCounter) = newinputtekst
                Next
                UpdateCompTable(3, AppMain.TsCommaGUI.Checked)
                Exit Sub
            End If
        End If

        If newinputtekst <> oldinputtekst Then
            AppMain.CbCmpDesign3.Text = newinputtekst
            For DsgnCounter As Integer = 6 To DsgnLast
                AllData(1565, DsgnCounter) = newinputtekst
            Next
            CalculateAll(NrDesign)
            UpdateCompTable(3, AppMain.TsCommaGUI.Checked)
        Else
            'skip no changes   
        End If
    End Sub

    Private Sub CbCmpDesign3_GotFocus(sender As Object, e As EventArgs) Handles CbCmpDesign3.GotFocus
        oldinputtekst = sender.Text.trim
    End Sub

    Private Sub CbCmpDesign4_LostFocus(sender As Object, e As EventArgs) Handles CbCmpDesign4.LostFocus
        newinputtekst = sender.Text.trim
        If newinputtekst = "Active Design" Then
            newinputtekst = "Design " & ((DsgnActive + 1) - 6)
            AppMain.CbCmpDesign4.Text = newinputtekst
        End If
        'check if Design is only a number. Let is start at design 1, not 6
        If Not newinputtekst.Contains("Design") And newinputtekst <> "" Then
            If ConvertInt(newinputtekst) > 0 And ConvertInt(newinputtekst) <= (DsgnLast + 1) - 6 Then
                newinputtekst = "Design " & ConvertInt(newinputtekst)
                AppMain.CbCmpDesign4.Text = newinputtekst
            End If
        End If

        Dim NrDesign As Integer
        If newinputtekst <> oldinputtekst Then
            NrDesign = CompTableDesignNr(newinputtekst)
            If NrDesign < 6 Or NrDesign > DsgnLast Then
                newinputtekst = ""
                AppMain.CbCmpDesign4.Text = newinputtekst
                For DsgnCounter As Integer = 6 To DsgnLast
                    ' Combo 4 stores its text in AllData row 1566.
                    AllData(1566, DsgnCounter) = newinputtekst
                Next
                UpdateCompTable(4, AppMain.TsCommaGUI.Checked)
                Exit Sub
            End If
        End If


        If newinputtekst <> oldinputtekst Then
            AppMain.CbCmpDesign4.Text = newinputtekst
            For DsgnCounter As Integer = 6 To DsgnLast
                AllData(1566, DsgnCounter) = newinputtekst
            Next
            CalculateAll(NrDesign)
            UpdateCompTable(4, AppMain.TsCommaGUI.Checked)
        Else
            'skip no changes   
        End If
    End Sub

    Private Sub CbCmpDesign4_GotFocus(sender As Object, e As EventArgs) Handles CbCmpDesign4.GotFocus
        oldinputtekst = sender.Text.trim
    End Sub

    Private Sub BtnCompUpdate_Click(sender As Object, e As EventArgs) Handles BtnCompUpdate.Click
        CloseAllPreviewPanels()
        ' Compare selections are cleared before all columns are redrawn with column argument 0.
        CompClearSelections()
        UpdateCompTable(0, AppMain.TsCommaGUI.Checked)   'for all designs
    End Sub

    Public Sub CkLockActive_clicked(sender As Object, e As EventArgs) Handles CkLockActive.Click
        ' Checking the lock puts the placeholder into combo 1 and AllData row 1563, then redraws
        ' column 1. This happens only if combo 1 did not already show it.
        If sender.checked Then
            If AppMain.CbCmpDesign1.Text <> "Active Design" Then
                AppMain.CbCmpDesign1.Text = "Active Design"
                For DsgnCounter As Integer = 6 To DsgnLast
                    AllData(1563, DsgnCounter) = "Active Design"
                Next
                UpdateCompTable(1, AppMain.TsCommaGUI.Checked)
            End If
        Else
            If AppMain.CbCmpDesign1.Text = "Active Design" Then
                ' In VB, & binds more loosely than + and -, so this evaluates as "Design " &
                ' ((DsgnActive + 1) - 6). DsgnActive = 8 gives "Design 3". Every design column of
                ' row 1563 is then given that text.
                AppMain.CbCmpDesign1.Text = "Design " & (DsgnActive + 1) - 6
                For DsgnCounter As Integer = 6 To DsgnLast
                    AllData(1563, DsgnCounter) = AppMain.CbCmpDesign1.Text
                Next
            End If
        End If
    End Sub

    Private Sub SendReportCalc2_Click(sender As Object, e As EventArgs) Handles SendReportCalc2.Click
        ' SendToSpreadsheet stays True only while this report is written, and is reset after the
        ' external program returns.
        SendToSpreadsheet = True
        TabControlProcess.Focus()
        CloseAllPreviewPanels()

        CalculateAll(DsgnActive)
        WriteReportFile(DsgnActive, True)

        Dim LibreProcessExcel As String ' program to start
        ' The whole argument after /C is wrapped in one extra pair of quotes, because cmd strips
        ' the outer quotes. That leaves the quoted scalc.exe path and the quoted report path
        ' intact. --view opens the report in LibreOffice's view mode.
        LibreProcessExcel = "cmd.exe /C " & Chr(34) & Chr(34) & "C:\Program Files\LibreOffice\program\scalc.exe" & Chr(34) & " --view " & Chr(34) & PathHTMLreportSendToName & Chr(34) & Chr(34)

        AppMain.Cursor = Cursors.WaitCursor
        ' With Wait set to True and a 2000 ms timeout, Shell blocks the UI thread for at most two
        ' seconds and then returns even if the program is still running. The wait cursor covers
        ' that pause.
        Shell(LibreProcessExcel, AppWinStyle.Hide, True, 2000)
        AppMain.Cursor = Cursors.Default


        SendToSpreadsheet = False

        ' When the report list tab is showing, the report is written again with SendToSpreadsheet
        ' back at False, so that tab reflects the normal output.
        If (AppMain.TabControlRight.SelectedTab).Name = "TabReportList" Then
            WriteReportFile(DsgnActive)
        End If

    End Sub

    Private Sub SendReportWriter2_Click(sender As Object, e As EventArgs) Handles SendReportWriter2.Click
        ' This is set explicitly to False, so the Writer report is produced in its non-spreadsheet
        ' form even if an earlier handler left the flag set.
        SendToSpreadsheet = False
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        AppMain.Cursor = Cursors.WaitCursor

        CalculateAll(DsgnActive)
        WriteReportFile(DsgnActive, True)

        Dim LibreProcessWriter As String ' program to start
        LibreProcessWriter = "cmd.exe /C " & Chr(34) & Chr(34) & "C:\Program Files\LibreOffice\program\swriter.exe" & Chr(34) & " --view " & Chr(34) & PathHTMLreportSendToName & Chr(34) & Chr(34)

        Shell(LibreProcessWriter, AppWinStyle.Hide, True, 2000)
        AppMain.Cursor = Cursors.Default

    End Sub
    Private Sub SendPaint2_Click(sender As Object, e As EventArgs) Handles SendPaint2.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()


        Dim LibreProcessWriter As String ' program to start

        ' Paint gets the temporary drawing path quoted, so paths with spaces pass through cmd as a
        ' single argument.
        LibreProcessWriter = "cmd.exe /C mspaint.exe " & Chr(34) & PathFileTemporaryDrawing & Chr(34)
        AppMain.Cursor = Cursors.WaitCursor
        ' The right-hand tab control is switched to its first page before the active design is
        ' recalculated and the list views are updated.
        AppMain.TabControlRight.SelectTab(0)

        CalculateAndLVupdate(DsgnActive)

        Try
            'create image in APPinit and add overlay change text here to temporary file
            If File.Exists(PathFileTemporaryDrawing) Then
                ' Any drawing left from an earlier send is deleted first, so the saved image is
                ' always the current sketch.
                File.Delete(PathFileTemporaryDrawing)
            End If
            ' Image.Save with only a path keeps the image's own format and does not go by the file
            ' extension. If BackgroundImage is Nothing, this throws and the Catch below shows the
            ' error and leaves the handler.
            AppMain.TankSketch.BackgroundImage.Save(PathFileTemporaryDrawing)
            ' The launch sits inside the Try, so a failure there is also shown in the message box
            ' instead of escaping the handler.
            Shell(LibreProcessWriter, AppWinStyle.Hide, True, 2000)
        Catch ex As Exception
            ' The cursor is restored before the message box, because Exit Sub skips the reset at
            ' the end of the handler.
            AppMain.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        AppMain.Cursor = Cursors.Default

    End Sub

    Private Sub SendPaintNet2_Click(sender As Object, e As EventArgs) Handles SendPaintNet2.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()


        Dim LibreProcessWriter As String ' program to start

        ' The start command hands the file to whatever is registered as paintdotnet and returns at
        ' once. So Shell's wait usually ends well before the 2000 ms limit.
        LibreProcessWriter = "cmd.exe /C start paintdotnet " & Chr(34) & PathFileTemporaryDrawing & Chr(34)
        AppMain.Cursor = Cursors.WaitCursor
        AppMain.TabControlRight.SelectTab(0)

        CalculateAndLVupdate(DsgnActive)

        Try
            'create image in APPinit and add overlay change text here to temporary file
            If File.Exists(PathFileTemporaryDrawing) Then
                File.Delete(PathFileTemporaryDrawing)
            End If
            ' Saved the same way as in SendPaint2_Click: the image keeps its own format, and a
            ' missing BackgroundImage throws into the Catch.
            AppMain.TankSketch.BackgroundImage.Save(PathFileTemporaryDrawing)

            Shell(LibreProcessWriter, AppWinStyle.Hide, True, 2000)
        Catch ex As Exception
            AppMain.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        AppMain.Cursor = Cursors.Default

    End Sub
    Private Sub SendDLExcel2_Click(sender As Object, e As EventArgs) Handles SendDLExcel2.Click
        ' SendToSpreadsheet is True only while SendDesignListToExcel writes the design list.
        SendToSpreadsheet = True
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        ' write list string to text file (excel and Libre Office calc)
        SendDesignListToExcel()
        SendToSpreadsheet = False

        ' As with the Calc report, a visible report list tab is rewritten after the flag returns
        ' to False.
        If (AppMain.TabControlRight.SelectedTab).Name = "TabReportList" Then
            WriteReportFile(DsgnActive)
        End If

    End Sub


End Class
