' Handles form events for design options: calibration factors, motor and shaft sizing, drive
' style, rotation, default configuration and impeller power adjustments. Most handlers write user
' input into the shared AllData table, keyed by a row number and a design column, and then trigger
' a recalculation and a list refresh. Text boxes use a GotFocus/Leave pair: GotFocus stores the
' text in the shared oldinputtekst field, and Leave skips all work when the trimmed text has not
' changed. Many single-design actions call UndoMakeCopy before changing DsgnActive. The
' all-designs menu actions call UndoWriteFile and loop over designs 6 through DsgnLast, calling
' CalculateAll for each one.
Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form


#Region "Design Options"

#Region " Specifications"

#Region " Calibration "

    ''' <summary>
    ''' Stores the check state in row 1896 of the active design and shows the value box only while
    ''' the box is checked. Recalculation uses the no-drawing variant, so the tank sketch is not
    ''' redrawn here.
    ''' </summary>
    Private Sub CkCustomDropSizeAdjustment_Clicked(sender As Object, e As EventArgs) Handles CkCustomDropSizeAdjustment.Click

        AllData(1896, DsgnActive) = sender.checked
        TbCustomDropSizeAdjustmentValue.Visible = sender.checked

        CalculateAndLVupdateNoDrawing(DsgnActive)

    End Sub
    ''' <summary>
    ''' Work happens only when the text differs from the value captured on focus, ignoring leading
    ''' and trailing spaces. InvoerDoubleLimit receives the sender, row 1897 and the range 0.0 to
    ''' 10.0 before the recalculation runs.
    ''' </summary>
    Private Sub TbCustomDropSizeAdjustmentValue_Leave(sender As Object, e As EventArgs) Handles TbCustomDropSizeAdjustmentValue.Leave

        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub
        InvoerDoubleLimit(sender, 1897, 0.0, 10.0)
        CalculateAndLVupdateNoDrawing(DsgnActive)

    End Sub
    ''' <summary>
    ''' Captures the text on entry into the shared oldinputtekst field, which the Leave handler
    ''' compares against. Without it, Leave would compare against whatever another box last stored.
    ''' </summary>
    Private Sub TbCustomDropSizeAdjustmentValue_GotFocus(sender As Object, e As EventArgs) Handles TbCustomDropSizeAdjustmentValue.GotFocus

        oldinputtekst = sender.text

    End Sub
    Private Sub ThermalCalibration_Leave(sender As Object, e As EventArgs) Handles TbThrmEffectivenessWalls.Leave, TbThrmEffectivenessBottom.Leave, TbThrmEffectivenessCoils.Leave,
            TbFilmHtcCalibrationWalls.Leave, TbFilmHtcCalibrationBottom.Leave, TbFilmHtcCalibrationCoils.Leave
        ' Maps the sender's control name to its AllData row. Only these six names have a Case, so
        ' a control added to the Handles list needs its own Case or row stays 0.
        Dim row As Integer
        Select Case sender.Name
            Case "TbThrmEffectivenessWalls" : row = 1703
            Case "TbThrmEffectivenessBottom" : row = 1704
            Case "TbThrmEffectivenessCoils" : row = 1705
            Case "TbFilmHtcCalibrationWalls" : row = 1862
            Case "TbFilmHtcCalibrationBottom" : row = 1863
            Case "TbFilmHtcCalibrationCoils" : row = 1864
        End Select
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub
        ' The heat-transfer-rate (1703-1705) and film-coefficient (1862-1864) factors are limited to 0.0 to 10.0.
        InvoerDoubleLimit(sender, row, 0.0, 10.0)
        CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub
    ''' <summary>
    ''' Shares the oldinputtekst field with every other GotFocus handler in this class. Only the
    ''' most recently focused box's text is kept.
    ''' </summary>
    Private Sub ThermalCalibration_GotFocus(sender As Object, e As EventArgs) Handles TbThrmEffectivenessWalls.GotFocus, TbThrmEffectivenessBottom.GotFocus, TbThrmEffectivenessCoils.GotFocus,
            TbFilmHtcCalibrationWalls.GotFocus, TbFilmHtcCalibrationBottom.GotFocus, TbFilmHtcCalibrationCoils.GotFocus
        oldinputtekst = sender.text
    End Sub

    ''' <summary>
    ''' Stores the check state in row 1892 and shows or hides all three film-coefficient boxes (rows
    ''' 1862 to 1864) together.
    ''' </summary>
    Private Sub CkCustomFilmHTCadjustment_Clicked(sender As Object, e As EventArgs) Handles CkCustomFilmHTCadjustment.Click

        AllData(1892, DsgnActive) = sender.checked
        TbFilmHtcCalibrationWalls.Visible = sender.checked
        TbFilmHtcCalibrationBottom.Visible = sender.checked
        TbFilmHtcCalibrationCoils.Visible = sender.checked

        CalculateAndLVupdateNoDrawing(DsgnActive)

    End Sub
    ''' <summary>
    ''' Stores the check state in row 1893 and shows or hides the three boxes for rows 1703 to 1705
    ''' together.
    ''' </summary>
    Private Sub CkCustomHTrateAdjustment_Clicked(sender As Object, e As EventArgs) Handles CkCustomHTrateAdjustment.Click

        AllData(1893, DsgnActive) = sender.checked
        TbThrmEffectivenessWalls.Visible = sender.checked
        TbThrmEffectivenessBottom.Visible = sender.checked
        TbThrmEffectivenessCoils.Visible = sender.checked
        CalculateAndLVupdateNoDrawing(DsgnActive)

    End Sub

#End Region

#End Region

#Region " Mechanics "

#Region " Draw Surface Vortex "
    ''' <summary>
    ''' Toggles the menu item's own Checked flag by hand, and nothing is stored in AllData. The
    ''' active design's sketch is redrawn only when DrawingVisible returns True.
    ''' </summary>
    Private Sub TsDrawSurfaceVortex_Click(sender As Object, e As EventArgs) Handles TsDrawSurfaceVortex.Click

        TsDrawSurfaceVortex.Checked = Not TsDrawSurfaceVortex.Checked
        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)

    End Sub

#End Region

#Region " Motor Size "

    ''' <summary>
    ''' Calls UndoMakeCopy before SetMotorSizes changes the active design, then refreshes without
    ''' redrawing.
    ''' </summary>
    Private Sub TsMotorSize_Click(sender As Object, e As EventArgs) Handles TsMotorSize.Click

        UndoMakeCopy()

        SetMotorSizes(DsgnActive)

        CalculateAndLVupdateNoDrawing(DsgnActive)

    End Sub
    Private Sub TsMotorSizeAll_Click(sender As Object, e As EventArgs) Handles TsMotorSizeAll.Click

        UndoWriteFile()

        ' Each design is recalculated inside the loop. The final refresh passes -1 instead of a
        ' design index.
        For d As Integer = 6 To DsgnLast
            SetMotorSizes(d)
            CalculateAll(d)
        Next

        CalculateAndLVupdateNoDrawing(-1)


    End Sub

#End Region


#End Region


#Region "Drive"

#Region "Drive Shaft Size from Shaft Drive UserControl"

    ''' <summary>
    ''' Serves two buttons. SelectedTab is set to TabApplication and then to TabDrive2 while layout
    ''' is suspended, so the control ends on TabDrive2 and layout resumes once after both changes.
    ''' </summary>
    Private Sub BtnDrive_Click(sender As Object, e As EventArgs) Handles BtnDrive.Click, Button1Drive.Click 'Drive Design drive
        AppMain.TabControlProcess.SuspendLayout()
        AppMain.TabControlProcess.SelectedTab = TabApplication
        AppMain.TabControlProcess.SelectedTab = TabDrive2
        AppMain.TabControlProcess.ResumeLayout()
    End Sub


#End Region


#Region "Drive Size Selection"

#Region "Auto Shaft max speed"
    ''' <summary>
    ''' Passes True, True, while the impeller items pass True, False; that third argument is the
    ''' only difference between the two pairs of auto-shaft menu items. This refresh uses
    ''' CalculateAndLVupdate, which includes drawing.
    ''' </summary>
    Private Sub TsAutoShaftDrive_Click(sender As Object, e As EventArgs) Handles TsAutoShaftDrive.Click

        UndoMakeCopy()

        SetAutoShaftAllDrives(DsgnActive, True, True)
        CalculateAndLVupdate(DsgnActive)

    End Sub
    Private Sub TsAutoShaftDriveAllDesigns_Click(sender As Object, e As EventArgs) Handles TsAutoShaftDriveAllDesigns.Click

        UndoWriteFile()

        For d As Integer = 6 To DsgnLast
            SetAutoShaftAllDrives(d, True, True)
            CalculateAll(d)
        Next

        CalculateAndLVupdate(-1)

    End Sub


    Private Sub TsAutoShaftImpeller_Click(sender As Object, e As EventArgs) Handles TsAutoShaftImpeller.Click

        UndoMakeCopy()

        SetAutoShaftAllDrives(DsgnActive, True, False)
        CalculateAndLVupdate(DsgnActive)

    End Sub
    Private Sub TsAutoShaftImpellerAllDesigns_Click(sender As Object, e As EventArgs) Handles TsAutoShaftImpellerAllDesigns.Click

        UndoWriteFile()

        For d As Integer = 6 To DsgnLast
            SetAutoShaftAllDrives(d, True, False)
            CalculateAll(d)
        Next

        CalculateAndLVupdate(-1)

    End Sub

    Private Sub TsDriveTop_Click(sender As Object, e As EventArgs) Handles TsDriveTop.Click

        UndoMakeCopy()

        ' Walks drive positions 0 to 3. A drive whose style is "Side Entering" keeps it, and every
        ' other drive is set to "Top Entering". Example: styles Top, Side, Bottom, Top become Top,
        ' Side, Top, Top.
        For i As Integer = 0 To 3
            If drivestyle(i, DsgnActive) = "Side Entering" Then Continue For
            SetDriveStyle(i, DsgnActive, "Top Entering")
        Next
        CalculateAndLVupdate(DsgnActive)

    End Sub

    ''' <summary>
    ''' Applies the same side-entering skip rule as TsDriveTop_Click to every design from 6 to
    ''' DsgnLast, after UndoWriteFile.
    ''' </summary>
    Private Sub TsDriveTopAllDesigns_Click(sender As Object, e As EventArgs) Handles TsDriveTopAllDesigns.Click

        UndoWriteFile()

        For d As Integer = 6 To DsgnLast
            For i As Integer = 0 To 3
                If drivestyle(i, d) = "Side Entering" Then Continue For
                SetDriveStyle(i, d, "Top Entering")
            Next
            CalculateAll(d)
        Next

        ' Each design is recalculated inside the loop, and the design list is refilled once
        ' afterwards.
        FillLVdesignList()
        CalculateAndLVupdate(DsgnActive)

    End Sub

    Private Sub TsDrivesBottom_Click(sender As Object, e As EventArgs) Handles TsDrivesBottom.Click

        UndoMakeCopy()

        ' Mirrors the top-entering handler: side-entering drives are skipped and the rest become
        ' "Bottom Entering".
        For i As Integer = 0 To 3
            If drivestyle(i, DsgnActive) = "Side Entering" Then Continue For
            SetDriveStyle(i, DsgnActive, "Bottom Entering")
        Next
        CalculateAndLVupdate(DsgnActive)

    End Sub
    Private Sub TsDrivesBottomAllDesigns_Click(sender As Object, e As EventArgs) Handles TsDrivesBottomAllDesigns.Click

        UndoWriteFile()

        For d As Integer = 6 To DsgnLast
            For i As Integer = 0 To 3
                If drivestyle(i, d) = "Side Entering" Then Continue For
                SetDriveStyle(i, d, "Bottom Entering")
            Next
            CalculateAll(d)
        Next

        FillLVdesignList()
        CalculateAndLVupdate(DsgnActive)

    End Sub

#End Region




#End Region

#End Region


#Region "Drive Shaft Options"

#Region "Rotation"
    ''' <summary>
    ''' A click flips both menu items to the opposite direction and writes the new text to rows 405,
    ''' 425, 445 and 465 of column 0, not DsgnActive. No undo copy or recalculation follows.
    ''' Example: with Clockwise checked, a click checks Counter CW and stores "Counter CW" in all
    ''' four rows.
    ''' </summary>
    Private Sub TsClockwise_Click(sender As Object, e As EventArgs) Handles TsClockwise.Click

        If TsClockwise.Checked Then
            TsClockwise.Checked = False
            TsCounterClockwise.Checked = True
            AllData(405, 0) = "Counter CW"
            AllData(425, 0) = "Counter CW"
            AllData(445, 0) = "Counter CW"
            AllData(465, 0) = "Counter CW"
        Else
            TsClockwise.Checked = True
            TsCounterClockwise.Checked = False
            AllData(405, 0) = "Clockwise"
            AllData(425, 0) = "Clockwise"
            AllData(445, 0) = "Clockwise"
            AllData(465, 0) = "Clockwise"
        End If

    End Sub
    ''' <summary>
    ''' Mirrors TsClockwise_Click, so clicking either item toggles the direction. With Counter CW
    ''' checked, a click stores "Clockwise" in the four rows.
    ''' </summary>
    Private Sub TsCounterClockwise_Click(sender As Object, e As EventArgs) Handles TsCounterClockwise.Click

        If TsCounterClockwise.Checked Then
            TsClockwise.Checked = True
            TsCounterClockwise.Checked = False
            AllData(405, 0) = "Clockwise"
            AllData(425, 0) = "Clockwise"
            AllData(445, 0) = "Clockwise"
            AllData(465, 0) = "Clockwise"
        Else
            TsClockwise.Checked = False
            TsCounterClockwise.Checked = True
            AllData(405, 0) = "Counter CW"
            AllData(425, 0) = "Counter CW"
            AllData(445, 0) = "Counter CW"
            AllData(465, 0) = "Counter CW"

        End If

    End Sub
#End Region

#Region "Configuration"
    ''' <summary>
    ''' The three default-configuration items act as an exclusive group. Clicking the checked item
    ''' unchecks it and leaves none checked. CustomizeAllDataDefaultDesign(0) runs after the check
    ''' states are settled, in either branch.
    ''' </summary>
    Private Sub TsMilatixDflt_Click(sender As Object, e As EventArgs) Handles TsMilatixDflt.Click

        If sender.checked Then
            sender.checked = False
        Else
            sender.checked = True
            TsCalnezaDflt.Checked = False
            TsNorvotixDflt.Checked = False
        End If

        CustomizeAllDataDefaultDesign(0)

    End Sub
    ''' <summary>
    ''' Same exclusive-group rule as the handler above, unchecking this item's two siblings.
    ''' </summary>
    Private Sub TsCalnezaDflt_Click(sender As Object, e As EventArgs) Handles TsCalnezaDflt.Click

        If sender.checked Then
            sender.checked = False
        Else
            sender.checked = True
            TsMilatixDflt.Checked = False
            TsNorvotixDflt.Checked = False
        End If

        CustomizeAllDataDefaultDesign(0)

    End Sub
    ''' <summary>
    ''' Same exclusive-group rule, unchecking this item's two siblings.
    ''' </summary>
    Private Sub TsNorvotixDflt_Click(sender As Object, e As EventArgs) Handles TsNorvotixDflt.Click

        If sender.checked Then
            sender.checked = False
        Else
            sender.checked = True
            TsMilatixDflt.Checked = False
            TsCalnezaDflt.Checked = False
        End If

        CustomizeAllDataDefaultDesign(0)

    End Sub

#Region " Copy Paste Menu items"


    Private Sub BtnCopyPasteMechanical_Click(sender As Object, e As EventArgs) Handles BtnCopyPasteMechanical.Click

        ' ShowDialog is modal, so this handler returns only after the panel closes.
        PanelMechanicalInfoCopyPaste.ShowDialog()

    End Sub

#End Region

#End Region

#End Region


#End Region

#Region "IMPELLER TAB"


#Region " Custom PO "
    Private Sub TbAdjustPo1_leave(sender As Object, e As EventArgs) Handles TbAdjustPo1.Leave

        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        ' Box 1 addresses impeller index 0, or 4 when AppMain.RbImpellers58 is checked, so the
        ' four boxes cover indexes 0 to 7. The raw text is passed on without being parsed here.
        Dim imp As Integer = 0
        If AppMain.RbImpellers58.Checked Then imp = 4
        SetImpellerCustomPoAdjustment(imp, DsgnActive, newinputtekst)

        CalculateAndLVupdate(DsgnActive)

    End Sub
    Private Sub TbAdjustPo1_GotFocus(sender As Object, e As EventArgs) Handles TbAdjustPo1.GotFocus

        oldinputtekst = sender.text

    End Sub
    Private Sub TbAdjustPo2_leave(sender As Object, e As EventArgs) Handles TbAdjustPo2.Leave

        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        ' Example: with RbImpellers58 checked, box 2 writes index 5; otherwise it writes index 1.
        Dim imp As Integer = 1
        If AppMain.RbImpellers58.Checked Then imp = 5
        SetImpellerCustomPoAdjustment(imp, DsgnActive, newinputtekst)

        CalculateAndLVupdate(DsgnActive)

    End Sub
    Private Sub TbAdjustPo2_GotFocus(sender As Object, e As EventArgs) Handles TbAdjustPo2.GotFocus
        oldinputtekst = sender.text
    End Sub

    Private Sub TbAdjustPo3_leave(sender As Object, e As EventArgs) Handles TbAdjustPo3.Leave

        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        ' Box 3 maps to index 2, or 6 when RbImpellers58 is checked.
        Dim imp As Integer = 2
        If AppMain.RbImpellers58.Checked Then imp = 6
        SetImpellerCustomPoAdjustment(imp, DsgnActive, newinputtekst)

        CalculateAndLVupdate(DsgnActive)

    End Sub
    Private Sub TbAdjustPo3_GotFocus(sender As Object, e As EventArgs) Handles TbAdjustPo3.GotFocus

        oldinputtekst = sender.text

    End Sub

    Private Sub TbAdjustPo4_leave(sender As Object, e As EventArgs) Handles TbAdjustPo4.Leave

        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        ' Box 4 maps to index 3, or 7 when RbImpellers58 is checked.
        Dim imp As Integer = 3
        If AppMain.RbImpellers58.Checked Then imp = 7
        SetImpellerCustomPoAdjustment(imp, DsgnActive, newinputtekst)

        CalculateAndLVupdate(DsgnActive)

    End Sub
    Private Sub TbAdjustPo4_GotFocus(sender As Object, e As EventArgs) Handles TbAdjustPo4.GotFocus

        oldinputtekst = sender.text

    End Sub

#End Region


#Region " Turn ON and OFF Custom Impeller Adjustments"


    Private Sub TsTurnOffCustomAdj_Click(sender As Object, e As EventArgs) Handles TsTurnOffCustomAdj.Click


        ' Moving focus to TabControlProcess lets a focused input box run its Leave handler first,
        ' before the undo copy and the flag changes.
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        UndoMakeCopy()

        ' Clears five switch rows of the active design, including the three set by the calibration
        ' check boxes (1896, 1892, 1893).
        AllData(1896, DsgnActive) = False
        AllData(1892, DsgnActive) = False
        AllData(1893, DsgnActive) = False
        AllData(1894, DsgnActive) = False
        AllData(1901, DsgnActive) = False

        CalculateAndLVupdate(DsgnActive)

    End Sub

    Private Sub TsTurnOffCustomAdjAll_Click(sender As Object, e As EventArgs) Handles TsTurnOffCustomAdjAll.Click

        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        UndoWriteFile()

        ' Clears the same five rows for each design from 6 to DsgnLast and recalculates each one.
        ' The list is refilled once after the loop.
        For d As Integer = 6 To DsgnLast
            AllData(1896, d) = False
            AllData(1892, d) = False
            AllData(1893, d) = False
            AllData(1894, d) = False
            AllData(1901, d) = False
            CalculateAll(d)
        Next

        FillLVdesignList()
        CalculateAndLVupdate(DsgnActive)

    End Sub

#End Region

#Region " Auto Shaft Check Box"

#Region " Auto Option Check Box"
    Private Sub CKdriveShaftAuto1_clicked(sender As Object, e As EventArgs) Handles CKdriveShaftAuto1.Click

        UndoMakeCopy()

        ' Stores the check state in row 409. Checking also sets row 1415 True, the row
        ' CkAutoAdjustShaftLength_Click writes when NumberInName gives 1, but unchecking leaves
        ' 1415 unchanged. CalculateAll runs before the list refresh, and VisibilityDriveForm
        ' updates the controls last.
        AllData(409, DsgnActive) = sender.checked
        If sender.checked Then AllData(1415, DsgnActive) = True
        CalculateAll(DsgnActive)

        CalculateAndLVupdate(DsgnActive)

        VisibilityDriveForm()

    End Sub
    Private Sub CKdriveShaftAuto2_clicked(sender As Object, e As EventArgs) Handles CKdriveShaftAuto2.Click

        UndoMakeCopy()
        ' Shaft 2 uses row 429 and row 1424, which are 20 and 9 rows past shaft 1's rows.
        AllData(429, DsgnActive) = sender.checked
        If sender.checked Then AllData(1424, DsgnActive) = True
        CalculateAll(DsgnActive)
        CalculateAndLVupdate(DsgnActive)

        VisibilityDriveForm()

    End Sub
    Private Sub CKdriveShaftAuto3_clicked(sender As Object, e As EventArgs) Handles CKdriveShaftAuto3.Click

        UndoMakeCopy()
        ' Shaft 3 uses rows 449 and 1433.
        AllData(449, DsgnActive) = sender.checked
        If sender.checked Then AllData(1433, DsgnActive) = True
        CalculateAll(DsgnActive)
        CalculateAndLVupdate(DsgnActive)

        VisibilityDriveForm()

    End Sub
    Private Sub CKdriveShaftAuto4_clicked(sender As Object, e As EventArgs) Handles CKdriveShaftAuto4.Click

        UndoMakeCopy()
        ' Shaft 4 uses rows 469 and 1442.
        AllData(469, DsgnActive) = sender.checked
        If sender.checked Then AllData(1442, DsgnActive) = True
        CalculateAll(DsgnActive)
        CalculateAndLVupdate(DsgnActive)

        VisibilityDriveForm()

    End Sub

    Private Sub CkAutoAdjustShaftLength_Click(sender As Object, e As EventArgs) Handles CkAutoAdjustShaftLength1.Click, CkAutoAdjustShaftLength2.Click, CkAutoAdjustShaftLength3.Click, CkAutoAdjustShaftLength4.Click
        UndoMakeCopy()
        ' Shaft i's flag is row 1415 + 9 (i - 1); VisibilityDriveForm then locks or frees its length box.
        AllData(1406 + 9 * NumberInName(sender), DsgnActive) = sender.checked
        CalculateAndLVupdate(DsgnActive)
        VisibilityDriveForm()
    End Sub
#End Region


    Private Sub CbShaftDesignMethod1_Leave(sender As Object, e As EventArgs) Handles CbShaftDesignMethod1.Leave

        newinputtekst = sender.Text
        ' The undo copy is made only when the trimmed text changed. The row 1910 write, the row
        ' 409 update and the recalculation run on every Leave, so this box and CKdriveShaftAuto1
        ' both write row 409. Unlike the check box, this path never sets row 1415.
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then UndoMakeCopy()

        AllData(1910, DsgnActive) = newinputtekst
        ' String.Contains is case-sensitive. "Auto" or "Auto max speed" sets the flag True, while
        ' "auto" sets it False.
        If newinputtekst.Contains("Auto") Then
            AllData(409, DsgnActive) = True
        Else
            AllData(409, DsgnActive) = False
        End If

        CalculateAll(DsgnActive)
        CalculateAndLVupdate(DsgnActive)

        VisibilityDriveForm()

        ' Clearing oldinputtekst means a later Leave without a fresh GotFocus counts any non-blank
        ' text as a change.
        oldinputtekst = ""

    End Sub
    Private Sub CbShaftDesignMethod1_GotFocus(sender As Object, e As EventArgs) Handles CbShaftDesignMethod1.GotFocus

        oldinputtekst = sender.text

    End Sub
    ''' <summary>
    ''' Same pattern for shaft 2: the text goes to row 1911 and the auto flag goes to row 429.
    ''' </summary>
    Private Sub CbShaftDesignMethod2_Leave(sender As Object, e As EventArgs) Handles CbShaftDesignMethod2.Leave

        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then UndoMakeCopy()

        AllData(1911, DsgnActive) = newinputtekst
        If newinputtekst.Contains("Auto") Then
            AllData(429, DsgnActive) = True
        Else
            AllData(429, DsgnActive) = False
        End If

        CalculateAll(DsgnActive)
        CalculateAndLVupdate(DsgnActive)

        VisibilityDriveForm()

        oldinputtekst = ""

    End Sub



#End Region


#End Region

End Class
