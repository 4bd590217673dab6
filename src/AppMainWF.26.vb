' Code-behind handlers for the main form: data-entry boxes, toolbar and menu buttons, guide radio
' buttons, the design-list context menu and printing of the tank drawing. Each input box works as
' a pair of handlers: GotFocus saves the box's text in oldinputtekst, and Leave compares the
' trimmed new text with it before writing the value into the AllData column of the active design
' (DsgnActive). After such a change the code recalculates, redraws or rewrites the report as
' needed. Most menu handlers first close the preview panels, then call a shared routine, then
' reset the form's scroll position to the top-left.
Imports System.IO

Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

#Region "AllData Input Text Boxes"
    ''' <summary>
    ''' Leaving with unchanged text (ignoring surrounding spaces) does nothing; otherwise the text
    ''' is stored and, if the report tab is showing, the report file is rewritten at once.
    ''' </summary>
    Private Sub TB001projectlabel_leave(sender As Object, e As EventArgs) Handles CBprojectlabel.Leave                              '10
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerString(sender, 10) ' 10 is index in the AllData array
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub

    ''' <summary>
    ''' Must run before the matching Leave handler, because oldinputtekst is shared by every input
    ''' box and holds whichever box last got focus.
    ''' </summary>
    Private Sub TB001projectlabel_gotfocus(sender As Object, e As EventArgs) Handles CBprojectlabel.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TB002locationlabel_leave(sender As Object, e As EventArgs) Handles CBlocationlabel.Leave                                             '11
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerString(sender, 11)
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub

    Private Sub TB002locationlabel_gotfocus(sender As Object, e As EventArgs) Handles CBlocationlabel.GotFocus
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' Two linked values are kept: 444 is always 443 divided by 60, e.g. 120 entered gives 2.
    ''' </summary>
    Private Sub TbRPMspeed3_leave(sender As Object, e As EventArgs) Handles CbRPMspeed3.Leave                                             '443 (444)
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerDouble(sender, 443)
            ' Uses the value as stored in 443 rather than the raw box text, so both columns come
            ' from the same parsed number.
            AllData(444, DsgnActive) = ConvertDbl(AllData(443, DsgnActive)) / 60
            ' Recalculates without redrawing; the sketch is redrawn only when it is on screen.
            CalculateAndLVupdateNoDrawing(DsgnActive)
            If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
        End If
    End Sub

    Private Sub TbRPMspeed3_gotfocus(sender As Object, e As EventArgs) Handles CbRPMspeed3.GotFocus
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' Same conversion as the speed-3 box (464 = 463 / 60), but with no check for unchanged text,
    ''' so every Leave stores the value and recalculates.
    ''' </summary>
    Private Sub TbRPMspeed4_leave(sender As Object, e As EventArgs) Handles CbRPMspeed4.Leave                                               '463 (464)
        newinputtekst = sender.Text
        InvoerDouble(sender, 463)
        AllData(464, DsgnActive) = ConvertDbl(AllData(463, DsgnActive)) / 60
        CalculateAndLVupdateNoDrawing(DsgnActive)
        If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
    End Sub

    Private Sub TbRPMspeed4_gotfocus(sender As Object, e As EventArgs) Handles CbRPMspeed4.GotFocus
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' The check mark is toggled, then the choice is kept on disk for the next start: the file at
    ''' PathConfirmClose exists only while confirmation is switched off, so its presence alone
    ''' carries the setting.
    ''' </summary>
    Private Sub TsConfirmOverwrite_Click(sender As Object, e As EventArgs) Handles TsConfirmOverwrite.Click
        CloseAllPreviewPanels()
        If Not TsConfirmOverwrite.Checked Then '     ' toggle the menu item Confirm Overwrite of existing file
            TsConfirmOverwrite.Checked = True
        Else
            TsConfirmOverwrite.Checked = False
        End If
        ' write schijf file to store this preference for fast recall when starting the next Windows session of FenviNo.
        Try
            If Not AppMain.TsConfirmOverwrite.Checked Then
                If Not File.Exists(PathConfirmClose) Then File.Create(PathConfirmClose).Dispose() ' Verify if the file exists; if not, create it.
            Else
                If File.Exists(PathConfirmClose) Then File.Delete(PathConfirmClose)         ' Delete the file
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' The box holds either value 404 or value 403, depending on the unit settings, and the other
    ''' value is derived so the two always agree.
    ''' </summary>
    Private Sub TsDrive1Speed_leave(sender As Object, e As EventArgs) Handles TsDrive1Speed.Leave                 '404 (403)
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            ' Metric units without the RPM option: the entry goes to 404 and 403 is 60 times it,
            ' e.g. 2 gives "120". In every other case the entry goes to 403 and 404 = 403 / 60.
            If MetricUnits And (Not AppMain.TsSpeedDLinRPM.Checked) Then
                InvoerDouble(sender, 404)
                AllData(403, DsgnActive) = CStr(60 * ConvertDbl(AllData(404, DsgnActive)))
            Else
                InvoerDouble(sender, 403)
                AllData(404, DsgnActive) = ConvertDbl(AllData(403, DsgnActive)) / 60
            End If
            CalculateAndLVupdateNoDrawing(DsgnActive)
            If DrawingVisible() Then DrawTankSketch(DsgnActive, 0)
        End If
    End Sub

    Private Sub TsDrive1Speed_gotfocus(sender As Object, e As EventArgs) Handles TsDrive1Speed.GotFocus
        ' Preview panels are closed only once start-up has finished and succeeded.
        If Not Starting And SuccessfulLaunch Then CloseAllPreviewPanels()
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' One handler serves all four tag and comment boxes, since only one of them can have focus at
    ''' a time.
    ''' </summary>
    Private Sub DTlabelentry_gotfocus(sender As Object, e As EventArgs) Handles DTlabelentry.GotFocus, DtLabelEntry2.GotFocus, DTcommententry.GotFocus, DtCommentEntry2.GotFocus
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' The tag (649) and comment (650) each have a box under the design list and one on the
    ''' application tab; the other box and the list row are brought up to date.
    ''' </summary>
    Private Sub DTlabelentry_leave(sender As Object, e As EventArgs) Handles DTlabelentry.Leave, DtLabelEntry2.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerString(sender, 649)
            ' Both boxes are set to the new text so the copy under the design list and the copy on
            ' the application tab stay equal.
            DTlabelentry.Text = sender.Text
            DtLabelEntry2.Text = sender.Text
            ' The tag is shown in the design list, so only the active design's row is refreshed.
            UpdateOneRowInLvData(DsgnActive)
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub

    Private Sub DTcommententry_leave(sender As Object, e As EventArgs) Handles DTcommententry.Leave, DtCommentEntry2.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then
            InvoerString(sender, 650)
            DTcommententry.Text = sender.Text
            DtCommentEntry2.Text = sender.Text
            UpdateOneRowInLvData(DsgnActive)
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive)
        End If
    End Sub

#End Region
#Region "Menu Items"

    ''' <summary>
    ''' Focus is moved away first so that any input box being edited raises its Leave handler and
    ''' stores its value before scale-up starts.
    ''' </summary>
    Private Sub TsBtnScaleUp_Click(sender As Object, e As EventArgs) Handles TsBtnScaleUp.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        LimitLiquidLevel(DsgnActive, True)
        DisplayScaleUpForm()

    End Sub

#End Region

#Region "Equipment Picture Guide"

    ''' <summary>
    ''' Equipment and application guides are exclusive: the one is shown while the other is hidden.
    ''' </summary>
    Private Sub RbEquipmentGuide_clicked(sender As Object, e As EventArgs) Handles RbEquipmentGuide.Click               ' eventhandler zit in AppMain-designer
        If sender.checked Then
            AppMain.TlpApplicationGuide.Visible = False
            AppMain.TlpEquipmentGuide.Visible = True
            AppMain.EquipmentDesc.Visible = True
            AppMain.EquipmentPicture.Visible = True
            AppMain.EquipmentPicture2.Visible = True
            AppMain.EquipmentLabel.Visible = True
            AppMain.EquipmentLabel2.Visible = True
        Else
            AppMain.TlpEquipmentGuide.Visible = False
            AppMain.EquipmentDesc.Visible = False
            AppMain.EquipmentPicture.Visible = False
            AppMain.EquipmentPicture2.Visible = False
            AppMain.EquipmentLabel.Visible = False
            AppMain.EquipmentLabel2.Visible = False
            ' Positions are multiplied by DispScale to follow display scaling, e.g. DispScale 1.5
            ' gives (15, 150).
            AppMain.TlpApplicationGuide.Location = New Point(10 * DispScale, 100 * DispScale)
            AppMain.TlpApplicationGuide.Visible = True
        End If
    End Sub

    Private Sub RbApplicationGuide_clicked(sender As Object, e As EventArgs) Handles RbApplicationGuide.Click

        ' Mirror image of the equipment-guide handler: unchecked shows the equipment guide,
        ' checked shows the application guide.
        If sender.checked = False Then
            AppMain.TlpApplicationGuide.Visible = False  ' close the menu (visibility application guide)
            AppMain.TlpEquipmentGuide.Visible = True
            AppMain.EquipmentDesc.Visible = True
            AppMain.EquipmentPicture.Visible = True
            AppMain.EquipmentPicture2.Visible = True
            AppMain.EquipmentLabel.Visible = True
            AppMain.EquipmentLabel2.Visible = True
        Else
            AppMain.TlpEquipmentGuide.Visible = False
            AppMain.EquipmentDesc.Visible = False
            AppMain.EquipmentPicture.Visible = False
            AppMain.EquipmentPicture2.Visible = False
            AppMain.EquipmentLabel.Visible = False
            AppMain.EquipmentLabel2.Visible = False
            AppMain.TlpApplicationGuide.Location = New Point(29 * DispScale, 88 * DispScale) ' correct starting position for this menu panel
            AppMain.TlpApplicationGuide.Visible = True ' open the menu (visibility application guide)

            ' With the "General" industry and no application chosen yet, a default of "Blending"
            ' is filled in. The application list is filled before the text is set, and the process
            ' lists only after it.
            If CB001industry.Text = "General" And CB002application.Text.Trim = "" Then
                FillApplicationList()

                CB002application.Text = "Blending"
                FillProcessDesignLists()
            End If
        End If
    End Sub

#End Region

#Region "Reports"

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        AppMain.TabControlProcess.SelectedTab = TabApplication
    End Sub

#End Region
    '========================== Design A

    Private Sub TsRelocateButton_Click(sender As Object, e As EventArgs) Handles TsRelocateButton.Click
        ' Same order as the other toolbar buttons: focus change first so pending input is stored,
        ' then relocation, then a full recalculation with drawing.
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        RelocateImpellers(DsgnActive)
        CalculateAndLVupdate(DsgnActive)
    End Sub
    Private Sub TsLoadMotorButton_Click(sender As Object, e As EventArgs) Handles TsLoadMotorButton.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        ' The undo copy is taken before any change, so speed and diameter changes together can be
        ' reverted as one step.
        UndoMakeCopy()
        LimitLiquidLevel(DsgnActive, True)
        StandardSpeedToLoadMotorAllDrives(DsgnActive)
        DiameterToLoadMotorAllDrives(DsgnActive)
        CalculateAndLVupdate(DsgnActive)
    End Sub

    ''' <summary>
    ''' This checkbox and CKsecondaryLiquid are two views of one setting. Both handlers write the
    ''' same value to 85 and 32 and set the other box to match. Setting Checked in code does not
    ''' raise Click, so the two handlers do not call each other.
    ''' </summary>
    Private Sub CK003liquiddispersion_clicked(sender As Object, e As EventArgs) Handles CK003liquiddispersion.Click
        UndoMakeCopy()
        AllData(85, DsgnActive) = CStr(sender.checked)
        AllData(32, DsgnActive) = CStr(sender.checked)
        AppMain.CKsecondaryLiquid.Checked = AppMain.CK003liquiddispersion.Checked
        ' When switched on, the secondary liquid box is refilled with the name kept in 87, if one
        ' is stored.
        If sender.checked And AllData(87, DsgnActive) <> "" Then AppMain.CB015secondaryliquid.Text = AllData(87, DsgnActive)
        VisibilityLiquidForm()
        CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub

    Private Sub CKsecondaryLiquid_clicked(sender As Object, e As EventArgs) Handles CKsecondaryLiquid.Click         '85
        UndoMakeCopy()
        AllData(85, DsgnActive) = CStr(sender.checked)
        AllData(32, DsgnActive) = CStr(sender.checked)
        AppMain.CK003liquiddispersion.Checked = AppMain.CKsecondaryLiquid.Checked
        If sender.checked And AllData(87, DsgnActive) <> "" Then AppMain.CB015secondaryliquid.Text = AllData(87, DsgnActive)
        VisibilityLiquidForm()
        CalculateAndLVupdateNoDrawing(DsgnActive)
    End Sub

    Private Sub PrintDrawing_Click(sender As Object, e As EventArgs) Handles PrintDrawing.Click
        AppMain.TabControlRight.SelectTab(0)     ' select the drawing tab
        ' Recalculating with drawing makes the sketch current before it is previewed and printed.
        CalculateAndLVupdate(DsgnActive)

        KMPrintPreviewDialog.Document = KMPrintDocument
        Try
            Dim result As DialogResult = KMPrintPreviewDialog.ShowDialog() ' Toon de PrintPreviewDialog
            ' Printing happens only when the preview dialog returns OK. An exception leaves the
            ' method before the scroll reset below.
            If result = DialogResult.OK Then KMPrintDocument.Print() 'Dan nu echt printen.
        Catch ex As Exception
            Exit Sub
        End Try
        If AppMain.AutoScroll Then AppMain.AutoScrollPosition = New Point(0, 0)
    End Sub

    Private Sub KMPrintDocument_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles KMPrintDocument.PrintPage
        Try
            Dim width As Integer = 600 ' Gewenste breedte
            ' Height keeps the image's aspect ratio at a fixed width of 600, e.g. an 800 x 600
            ' image prints 600 x 450 at offset (100, 100).
            Dim height As Integer = CInt(width * (AppMain.TankSketch.BackgroundImage.Height / AppMain.TankSketch.BackgroundImage.Width))
            e.Graphics.DrawImage(AppMain.TankSketch.BackgroundImage, 100, 100, width, height)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The checkbox state is stored as text in 1189, and every custom-correlation control follows
    ''' it.
    ''' </summary>
    Private Sub CkCustomCorrelations_clicked(sender As Object, e As EventArgs) Handles CkCustomCorrelations.Click
        Dim ikVisible As Boolean
        If CkCustomCorrelations.Checked Then
            ikVisible = True
            AllData(1189, DsgnActive) = CStr(True)
        Else
            ikVisible = False
            AllData(1189, DsgnActive) = CStr(False)
        End If

        AppMain.GrbCustomCorrelations.Visible = ikVisible
        AppMain.Label32.Visible = ikVisible
        AppMain.LbHoldupCustom.Visible = ikVisible
        AppMain.LbKlaCustom.Visible = ikVisible
        AppMain.LbKlaCustomValue.Visible = ikVisible
        AppMain.Label36.Visible = ikVisible
        AppMain.LbMTRcustom.Visible = ikVisible
        CalculateAndLVupdateNoDrawing(DsgnActive)

    End Sub

#Region "CONTEXT MENU used in Designlist"
    Private Sub DuplicateDesignToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DuplicateDesignToolStripMenuItem.Click
        CloseAllPreviewPanels()
        ' New designs are added only while DsgnLast is below 134; beyond that the menu item has no
        ' effect.
        If DsgnLast < 134 Then LVinsertDesign(DsgnActive)
    End Sub

    Private Sub DesignToPositionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DesignToPositionToolStripMenuItem.Click  ' Design to Position 1
        CloseAllPreviewPanels()
        ' Inserts a copy at position 0 under the same limit as duplication, then marks the active
        ' design by setting 1629 to True after recalculating.
        If DsgnLast < 134 Then LVinsertDesign(0)
        CalculateAndLVupdate(DsgnActive)
        AllData(1629, DsgnActive) = CStr(True)
    End Sub

    Private Sub DeleteDesignToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteDesignToolStripMenuItem.Click
        CloseAllPreviewPanels()
        LVdeleteDesign()
        CalculateAndLVupdate(DsgnActive)
    End Sub

#End Region

#Region "Menu Items"

    Private Sub TgLicenseKey_Click(sender As Object, e As EventArgs) Handles TgLicenseKey.Click
        CloseAllPreviewPanels()
        PanelLicenseCheck.ShowDialog()
        If AppMain.AutoScroll Then AppMain.AutoScrollPosition = New Point(0, 0)
    End Sub


    Private Sub FenviNoOverviewMenu_Click(sender As Object, e As EventArgs) Handles FenviNoOverviewMenu.Click
        CloseAllPreviewPanels()
        Try
            Process.Start(New ProcessStartInfo(PathOverview) With {.UseShellExecute = True})
        Catch ex As Exception
        End Try
        If AppMain.AutoScroll Then AppMain.AutoScrollPosition = New Point(0, 0)
    End Sub
    Private Sub FenviNoInstallationMenu_Click(sender As Object, e As EventArgs) Handles FenviNoInstallationMenu.Click
        CloseAllPreviewPanels()
        Try
            Process.Start(New ProcessStartInfo(PathInstallationGuide) With {.UseShellExecute = True})
        Catch ex As Exception
        End Try
        If AppMain.AutoScroll Then AppMain.AutoScrollPosition = New Point(0, 0)
    End Sub
    Private Sub FenviNoUserGuideMenu_Click(sender As Object, e As EventArgs) Handles FenviNoUserGuideMenu.Click
        CloseAllPreviewPanels()
        Try
            Process.Start(New ProcessStartInfo(PathUserGuide) With {.UseShellExecute = True})
        Catch ex As Exception
        End Try
        If AppMain.AutoScroll Then AppMain.AutoScrollPosition = New Point(0, 0)
    End Sub
    Private Sub FenviNoVerificationGuideMenu_Click(sender As Object, e As EventArgs) Handles FenviNoVerificationGuideMenu.Click
        CloseAllPreviewPanels()
        Try
            Process.Start(New ProcessStartInfo(PathVerificationGuide) With {.UseShellExecute = True})
        Catch ex As Exception
        End Try
        If AppMain.AutoScroll Then AppMain.AutoScrollPosition = New Point(0, 0)
    End Sub

    Private Sub OpenVerificationFilesMenu_Click(sender As Object, e As EventArgs) Handles OpenVerificationFilesMenu.Click
        CloseAllPreviewPanels()
        ' Both folder paths are saved so they can be restored below whatever the user chooses. The
        ' file dialog then opens in the verification folder only for this call.
        Dim Continue1 As Boolean = False
        Dim temp01folder As String = PathToTheOpenFolder    'Bewaar current opening folder
        Dim temp02folder As String = PathFolderFenviNoDataFiles
        ' The question is asked only when there are unsaved changes and overwrite confirmation is
        ' on; otherwise the file is opened straight away.
        If FileNotSaved And AppMain.TsConfirmOverwrite.Checked Then
            If MessageBox.Show("There are unsaved changes. Are you sure you want to close the current file and open a new one?", "FenviNo - Open File", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Continue1 = True
        Else
            Continue1 = True
        End If
        If Continue1 Then

            PathToTheOpenFolder = PathVerificationFiles
            PathFolderFenviNoDataFiles = PathVerificationFiles
            ' The order matters: the undo backup is written before the new file is read, scale-up
            ' inputs are cleared after reading because reading keeps them, and the undo state is
            ' then pointed at the new file.
            UndoWriteFile()                                               ' Write backup file, only once before reading in the file 
            KMFileOpen(False, "")                                         ' Read file
            CodePanelScaleUp.ClearScaleUpInputsAllDesigns()               ' Clear scale-up inputs from the previous file (not cleared during file read-in)
            UndoSetToFile()
            AppMain.TabControlProcess.SelectedTab = AppMain.TabApplication
        End If
        ' Restored on both paths, including when the user answers No.
        PathToTheOpenFolder = temp01folder
        PathFolderFenviNoDataFiles = temp02folder
        If AppMain.AutoScroll Then AppMain.AutoScrollPosition = New Point(0, 0)
        If AppMain.AutoScroll Then AppMain.AutoScrollPosition = New Point(0, 0)
    End Sub

#End Region

#Region "TAB Application, Quick Agitator Design and Open Agitator Catalog"

    ''' <summary>
    ''' Does the same as the quick-design button: the liquid level is limited and the preview boxes
    ''' are sized to 150 before the agitator form is shown.
    ''' </summary>
    Private Sub TsAgitator_Click(sender As Object, e As EventArgs) Handles TsAgitator.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        LimitLiquidLevel(DsgnActive)
        SizeQuickAgDesPicBoxes(150, DispScale)         ' preview size = 150
        DisplayAgitatorForm()

    End Sub

    Private Sub TsQuickAgitatorDesign_Click(sender As Object, e As EventArgs) Handles TsQuickAgitatorDesign.Click
        TabControlProcess.Focus()
        CloseAllPreviewPanels()
        LimitLiquidLevel(DsgnActive)
        SizeQuickAgDesPicBoxes(150, DispScale)         ' preview size = 150
        DisplayAgitatorForm()

    End Sub

#End Region
#Region "Save Report Spreadsheet and Drawing"

    ''' <summary>
    ''' Each save button closes the previews, runs its own save routine, and then resets the scroll
    ''' position.
    ''' </summary>
    Private Sub TsSaveReport_Click(sender As Object, e As EventArgs) Handles TsSaveReport.Click


        CloseAllPreviewPanels()
        KMFileSaveReportAs()
        If AppMain.AutoScroll Then AppMain.AutoScrollPosition = New Point(0, 0)
    End Sub

    Private Sub TsSaveDrawing_Click(sender As Object, e As EventArgs) Handles TsSaveDrawing.Click


        CloseAllPreviewPanels()
        KMFileSaveDrawingAs()
        If AppMain.AutoScroll Then AppMain.AutoScrollPosition = New Point(0, 0)
    End Sub

    Private Sub TsSaveComparison_Click(sender As Object, e As EventArgs) Handles TsSaveComparison.Click

        CloseAllPreviewPanels()
        SaveComparisonReportAs()
        If AppMain.AutoScroll Then AppMain.AutoScrollPosition = New Point(0, 0)
    End Sub

#End Region

End Class
