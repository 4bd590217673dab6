' Handles focus and leave events for shaft, drive and impeller input boxes on the main form,
' writing changed values into AllData rows of the active design DsgnActive and recalculating.
' Every GotFocus handler saves the box's text in the shared field oldinputtekst, and the matching
' Leave handler compares against it, so GotFocus must run first and only one box's snapshot is
' kept at a time. The numbered drive boxes share one Leave handler that takes the drive number
' from the trailing digit of the control name and adds a per-drive offset to a base row. The
' impeller style and type handlers suspend layout, write the style or type, refill the dependent
' lists and properties, read the form back into the data and then recalculate. After writing, most
' handlers call a CalculateAndLVupdate variant for the active design.
Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The second, third and fourth boxes write rows 431, 451 and 471, which are 20 rows apart like
    ''' the per-drive blocks below.
    ''' </summary>
    Private Sub TbShaftoffbottom2_leave(sender As Object, e As EventArgs) Handles TbShaftoffbottom2.Leave
        newinputtekst = sender.Text
        ' If the text is unchanged apart from outer spaces, nothing is stored and no recalculation
        ' runs; the old text comes from the matching GotFocus handler.
        If Trim$(newinputtekst) = Trim$(oldinputtekst) Then Exit Sub

        ' The two fixed words are stored as text and anything else goes through InvoerDouble; this
        ' test uses the untrimmed text, so the word with a leading space takes the numeric path.
        If newinputtekst = "Automatic" Or newinputtekst = "Full Height" Then
            InvoerString(sender, 431)
        Else
            InvoerDouble(sender, 431)
        End If
        ' Only a changed value reaches this recalculation of the active design.
        CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub TbShaftoffbottom2_gotfocus(sender As Object, e As EventArgs) Handles TbShaftoffbottom2.GotFocus
        ' oldinputtekst is one shared field, so focusing any other box overwrites this snapshot.
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbShaftoffbottom3_leave(sender As Object, e As EventArgs) Handles TbShaftoffbottom3.Leave
        newinputtekst = sender.Text
        If Trim$(newinputtekst) = Trim$(oldinputtekst) Then Exit Sub

        If newinputtekst = "Automatic" Or newinputtekst = "Full Height" Then
            InvoerString(sender, 451)
        Else
            InvoerDouble(sender, 451)
        End If
        CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub TbShaftoffbottom3_gotfocus(sender As Object, e As EventArgs) Handles TbShaftoffbottom3.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbShaftoffbottom4_leave(sender As Object, e As EventArgs) Handles TbShaftoffbottom4.Leave
        newinputtekst = sender.Text
        If Trim$(newinputtekst) = Trim$(oldinputtekst) Then Exit Sub

        If newinputtekst = "Automatic" Or newinputtekst = "Full Height" Then
            InvoerString(sender, 471)
        Else
            InvoerDouble(sender, 471)
        End If
        CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub TbShaftoffbottom4_gotfocus(sender As Object, e As EventArgs) Handles TbShaftoffbottom4.GotFocus
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' The number that ends a control's name: 3 for TbBearingSpan3, 10 for CbSieveD10, 0 for
    ''' CbMdColor0. Handlers shared by a numbered set of boxes take the box's row from it.
    ''' </summary>
    Private Function NumberInName(sender As Object) As Integer
        Dim s As String = sender.Name
        ' TrimEnd stops at the first non-digit from the right, so "TB508maximumload2" keeps only
        ' "2" and the 508 inside the name is ignored; a name with no trailing digits leaves an
        ' empty tail, which Val turns into 0.
        Return CInt(Val(s.Substring(s.TrimEnd("0123456789".ToCharArray).Length)))
    End Function

    ''' <summary>
    ''' Drive-tab and Mechanical-tab boxes of drive 1 to 4 that are stored and recalculated. The box
    ''' name without its number picks the row of drive 1; i adds the drive's offset.
    ''' </summary>
    Private Sub DriveBoxes_leave(sender As Object, e As EventArgs) Handles CBDriveStyle1.Leave, CBDriveStyle2.Leave, CBDriveStyle3.Leave, CBDriveStyle4.Leave,
            TB508maximumload1.Leave, TB508maximumload2.Leave, TB508maximumload3.Leave, TB508maximumload4.Leave,
            TB510offcenterdistance1.Leave, TB510offcenterdistance2.Leave, TB510offcenterdistance3.Leave, TB510offcenterdistance4.Leave,
            TB511offcenterangle1.Leave, TB511offcenterangle2.Leave, TB511offcenterangle3.Leave, TB511offcenterangle4.Leave,
            CbShaftType1.Leave, CbShaftType2.Leave, CbShaftType3.Leave, CbShaftType4.Leave,
            CbShaftID1.Leave, CbShaftID2.Leave, CbShaftID3.Leave, CbShaftID4.Leave,
            TbShaftLength1.Leave, TbShaftLength2.Leave, TbShaftLength3.Leave, TbShaftLength4.Leave,
            CB007sealing1.Leave, CB007sealing2.Leave, CB007sealing3.Leave, CB007sealing4.Leave,
            CbServiceF1.Leave, CbServiceF2.Leave, CbServiceF3.Leave, CbServiceF4.Leave,
            TbBearingSpan1.Leave, TbBearingSpan2.Leave, TbBearingSpan3.Leave, TbBearingSpan4.Leave,
            TbNozzleHeight1.Leave, TbNozzleHeight2.Leave, TbNozzleHeight3.Leave, TbNozzleHeight4.Leave,
            TBdriveMtngHeight1.Leave, TBdriveMtngHeight2.Leave, TBdriveMtngHeight3.Leave, TBdriveMtngHeight4.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        ' For boxes numbered 1 to 4, i runs from 0 to 3 and becomes the multiplier of each row
        ' step below.
        Dim i As Integer = NumberInName(sender) - 1
        ' Trimming only the characters 1 to 4 leaves the stem, because the trim stops at the last
        ' letter; a stem that matches no case stores nothing but still recalculates below.
        Select Case sender.Name.TrimEnd("1234".ToCharArray)
            ' Per-drive rows use three layouts: blocks 20 apart (style rows 397, 417, 437, 457),
            ' blocks 9 apart (shaft length rows 1416, 1425, 1434, 1443) and four consecutive rows
            ' (shaft type rows 1462 to 1465); for example, drive 3's maximum load, with i = 2,
            ' goes to 402 + 40 = 442.
            Case "CBDriveStyle" : InvoerString(sender, 397 + 20 * i)
            Case "TB508maximumload" : InvoerDouble(sender, 402 + 20 * i)
            Case "TB510offcenterdistance" : InvoerDouble(sender, 413 + 20 * i)
            Case "TB511offcenterangle" : InvoerDoubleLimit(sender, 414 + 20 * i, -45, 45)   'DriveAngle keeps -45 to 45
            Case "CbShaftType"
                InvoerString(sender, 1462 + i)
                ' The size captions are reset from the type text just entered.
                Call SetShaftSizeCaptions(sender.Text)
            Case "CbShaftID" : InvoerDouble(sender, 1466 + i)
            Case "TbShaftLength" : InvoerDouble(sender, 1416 + 9 * i)
            Case "CB007sealing"
                InvoerString(sender, 1474 + i)
                ' Drive 1's sealing is also the Vessel-tab sealing in row 39; both rows must agree.
                If i = 0 Then AllData(39, DsgnActive) = AllData(1474, DsgnActive)
            Case "CbServiceF" : InvoerString(sender, 1478 + i)
            Case "TbBearingSpan" : InvoerDouble(sender, 1470 + i)
            Case "TbNozzleHeight" : InvoerDouble(sender, 1414 + 9 * i)
            Case "TBdriveMtngHeight" : InvoerDouble(sender, 406 + 20 * i)
        End Select
        ' This recalculation runs for every changed drive box, including the ones that only store
        ' text.
        CalculateAndLVupdate(DsgnActive)
        ' Runs after the fill, as after CKdriveShaftAuto1, because it reads the boxes' new states.
        VisibilityDriveForm()
    End Sub

    Private Sub TBDriveName_leave(sender As Object, e As EventArgs) Handles TBDriveName1.Leave, TBDriveName2.Leave, TBDriveName3.Leave, TBDriveName4.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub
        ' The name of drive i is row 399 + 20 (i - 1). Only the report uses it.
        InvoerString(sender, 379 + 20 * NumberInName(sender))
        ' Drive names store text only and trigger no recalculation; the report file is rewritten
        ' only while the report tab is the selected right-hand tab.
        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then WriteReportFile(DsgnActive)
    End Sub

    ''' <summary>
    ''' The list includes the drive-name boxes, so TBDriveName_leave compares against this snapshot.
    ''' </summary>
    Private Sub DriveBoxes_gotfocus(sender As Object, e As EventArgs) Handles CBDriveStyle1.GotFocus, CBDriveStyle2.GotFocus, CBDriveStyle3.GotFocus, CBDriveStyle4.GotFocus,
            TBDriveName1.GotFocus, TBDriveName2.GotFocus, TBDriveName3.GotFocus, TBDriveName4.GotFocus,
            TB508maximumload1.GotFocus, TB508maximumload2.GotFocus, TB508maximumload3.GotFocus, TB508maximumload4.GotFocus,
            TB510offcenterdistance1.GotFocus, TB510offcenterdistance2.GotFocus, TB510offcenterdistance3.GotFocus, TB510offcenterdistance4.GotFocus,
            TB511offcenterangle1.GotFocus, TB511offcenterangle2.GotFocus, TB511offcenterangle3.GotFocus, TB511offcenterangle4.GotFocus,
            TbShaftLength1.GotFocus, TbShaftLength2.GotFocus, TbShaftLength3.GotFocus, TbShaftLength4.GotFocus,
            CB007sealing1.GotFocus, CB007sealing2.GotFocus, CB007sealing3.GotFocus, CB007sealing4.GotFocus,
            CbServiceF1.GotFocus, CbServiceF2.GotFocus, CbServiceF3.GotFocus, CbServiceF4.GotFocus,
            CbFlange1.GotFocus, CbFlange2.GotFocus, CbFlange3.GotFocus, CbFlange4.GotFocus,
            TbBearingSpan1.GotFocus, TbBearingSpan2.GotFocus, TbBearingSpan3.GotFocus, TbBearingSpan4.GotFocus,
            TbNozzleHeight1.GotFocus, TbNozzleHeight2.GotFocus, TbNozzleHeight3.GotFocus, TbNozzleHeight4.GotFocus,
            TBdriveMtngHeight1.GotFocus, TBdriveMtngHeight2.GotFocus, TBdriveMtngHeight3.GotFocus, TBdriveMtngHeight4.GotFocus,
            TbDriveNote1.GotFocus, TbDriveNote2.GotFocus, TbDriveNote3.GotFocus, TbDriveNote4.GotFocus
        oldinputtekst = sender.Text
    End Sub

    ''' <summary>
    ''' Type and ID boxes have their own GotFocus handler so that focusing either one also resets
    ''' the captions; for example, CbShaftID3 gives number 3, index 2, and so CbShaftType3.
    ''' </summary>
    Private Sub CbShaftTypeAndID_gotfocus(sender As Object, e As EventArgs) Handles CbShaftType1.GotFocus, CbShaftType2.GotFocus, CbShaftType3.GotFocus, CbShaftType4.GotFocus,
            CbShaftID1.GotFocus, CbShaftID2.GotFocus, CbShaftID3.GotFocus, CbShaftID4.GotFocus
        oldinputtekst = sender.Text
        ' The size captions follow the type chosen for the same shaft number.
        Call SetShaftSizeCaptions({AppMain.CbShaftType1, AppMain.CbShaftType2, AppMain.CbShaftType3, AppMain.CbShaftType4}(NumberInName(sender) - 1).Text)
    End Sub

    ''' <summary>
    ''' Handles a changed style for impeller slot 1; the style rows are 18 apart (214, 232, 250 and
    ''' 268 for slots 1 to 4).
    ''' </summary>
    Private Sub CB041impstyle1_leave(sender As Object, e As EventArgs) Handles CB041impstyle1.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        ' Each style or type change sets row 1629 to the text "False".
        AllData(1629, DsgnActive) = CStr(False)

        ' Layout of the impeller table panel and the four blade-count boxes is suspended while
        ' many fields change, and the panel's ResumeLayout(True) at the end lays them out once.
        AppMain.TlpImpellerForm.SuspendLayout()
        AppMain.CB061nrblades1.SuspendLayout()
        AppMain.CB062nrblades2.SuspendLayout()
        AppMain.CB063nrblades3.SuspendLayout()
        AppMain.CB064nrblades4.SuspendLayout()

        ' When RbImpellers58 is checked, the slot's flag goes to rows 1906 to 1909, otherwise to
        ' rows 1902 to 1905, one row per slot.
        If AppMain.RbImpellers58.Checked = True Then
            AllData(1906, DsgnActive) = "1.0"
        Else
            AllData(1902, DsgnActive) = "1.0"
        End If

        ' Order matters: store the style, clear this slot's properties, refill its type list, then
        ' read the whole form back so the stored data matches the emptied boxes before visibility
        ' and calculation run.
        InvoerString(sender, 214)
        ClearImpellerProperties(1)
        FillImpellerTypeList(1)
        ReadImpellerDataFromForms(DsgnActive)
        VisibilityImpellerFormWDatHub()
        CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)

        ' These resume calls do no layout of their own; the panel's call below performs it.
        AppMain.CB061nrblades1.ResumeLayout(False)
        AppMain.CB062nrblades2.ResumeLayout(False)
        AppMain.CB063nrblades3.ResumeLayout(False)
        AppMain.CB064nrblades4.ResumeLayout(False)

        AppMain.TlpImpellerForm.ResumeLayout(True)
    End Sub

    Private Sub CB041impstyle1_gotfocus(sender As Object, e As EventArgs) Handles CB041impstyle1.GotFocus
        ' Entering a style box closes every open impeller preview.
        oldinputtekst = sender.Text
        CloseAllPreviewPanels()
    End Sub

    ''' <summary>
    ''' Same steps as slot 1 for slot 2, with flag rows 1903 or 1907 and style row 232.
    ''' </summary>
    Private Sub CB041impstyle2_leave(sender As Object, e As EventArgs) Handles CB042impstyle2.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        AllData(1629, DsgnActive) = CStr(False)

        AppMain.TlpImpellerForm.SuspendLayout()
        AppMain.CB061nrblades1.SuspendLayout()
        AppMain.CB062nrblades2.SuspendLayout()
        AppMain.CB063nrblades3.SuspendLayout()
        AppMain.CB064nrblades4.SuspendLayout()

        If AppMain.RbImpellers58.Checked = True Then
            AllData(1907, DsgnActive) = "1.0"
        Else
            AllData(1903, DsgnActive) = "1.0"
        End If

        InvoerString(sender, 232)
        ClearImpellerProperties(2)
        FillImpellerTypeList(2)
        ReadImpellerDataFromForms(DsgnActive)
        VisibilityImpellerFormWDatHub()
        CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)

        AppMain.CB061nrblades1.ResumeLayout(False)
        AppMain.CB062nrblades2.ResumeLayout(False)
        AppMain.CB063nrblades3.ResumeLayout(False)
        AppMain.CB064nrblades4.ResumeLayout(False)

        AppMain.TlpImpellerForm.ResumeLayout(True)
    End Sub

    Private Sub CB041impstyle2_gotfocus(sender As Object, e As EventArgs) Handles CB042impstyle2.GotFocus
        oldinputtekst = sender.Text
        CloseAllPreviewPanels()
    End Sub

    ''' <summary>
    ''' Same steps for slot 3, with flag rows 1904 or 1908 and style row 250.
    ''' </summary>
    Private Sub CB043impstyle3_leave(sender As Object, e As EventArgs) Handles CB043impstyle3.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        AllData(1629, DsgnActive) = CStr(False)

        AppMain.TlpImpellerForm.SuspendLayout()
        AppMain.CB061nrblades1.SuspendLayout()
        AppMain.CB062nrblades2.SuspendLayout()
        AppMain.CB063nrblades3.SuspendLayout()
        AppMain.CB064nrblades4.SuspendLayout()

        If AppMain.RbImpellers58.Checked = True Then
            AllData(1908, DsgnActive) = "1.0"
        Else
            AllData(1904, DsgnActive) = "1.0"
        End If
        InvoerString(sender, 250)
        ClearImpellerProperties(3)
        FillImpellerTypeList(3)
        ReadImpellerDataFromForms(DsgnActive)
        VisibilityImpellerFormWDatHub()

        CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)
        AppMain.CB061nrblades1.ResumeLayout(False)
        AppMain.CB062nrblades2.ResumeLayout(False)
        AppMain.CB063nrblades3.ResumeLayout(False)
        AppMain.CB064nrblades4.ResumeLayout(False)

        AppMain.TlpImpellerForm.ResumeLayout(True)
    End Sub

    Private Sub CB043impstyle3_gotfocus(sender As Object, e As EventArgs) Handles CB043impstyle3.GotFocus
        oldinputtekst = sender.Text
        CloseAllPreviewPanels()
    End Sub

    ''' <summary>
    ''' Same steps for slot 4, with flag rows 1905 or 1909 and style row 268.
    ''' </summary>
    Private Sub CB044impstyle4_leave(sender As Object, e As EventArgs) Handles CB044impstyle4.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then Exit Sub

        AllData(1629, DsgnActive) = CStr(False)

        AppMain.TlpImpellerForm.SuspendLayout()
        AppMain.CB061nrblades1.SuspendLayout()
        AppMain.CB062nrblades2.SuspendLayout()
        AppMain.CB063nrblades3.SuspendLayout()
        AppMain.CB064nrblades4.SuspendLayout()

        If AppMain.RbImpellers58.Checked = True Then
            AllData(1909, DsgnActive) = "1.0"
        Else
            AllData(1905, DsgnActive) = "1.0"
        End If
        InvoerString(sender, 268)
        ClearImpellerProperties(4)
        FillImpellerTypeList(4)
        ReadImpellerDataFromForms(DsgnActive)
        VisibilityImpellerFormWDatHub()
        CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)

        AppMain.CB061nrblades1.ResumeLayout(False)
        AppMain.CB062nrblades2.ResumeLayout(False)
        AppMain.CB063nrblades3.ResumeLayout(False)
        AppMain.CB064nrblades4.ResumeLayout(False)

        AppMain.TlpImpellerForm.ResumeLayout(True)
    End Sub

    Private Sub CB044impstyle4_gotfocus(sender As Object, e As EventArgs) Handles CB044impstyle4.GotFocus
        oldinputtekst = sender.Text
        CloseAllPreviewPanels()
    End Sub

    ''' <summary>
    ''' A click on a box that already has focus raises no GotFocus, so when previews are on the
    ''' click reruns that handler to show the preview again.
    ''' </summary>
    Private Sub CB051imptype1_clicked(sender As Object, e As EventArgs) Handles CB051imptype1.Click
        ' The snapshot is trimmed here and in GotFocus, and the Leave handler compares against it.
        oldinputtekst = CB051imptype1.Text.Trim()

        If PreviewImpellers Then
            CB051imptype1_gotfocus(sender, e)
        End If
    End Sub

    Private Sub CB052imptype2_clicked(sender As Object, e As EventArgs) Handles CB052imptype2.Click
        oldinputtekst = CB052imptype2.Text.Trim()

        If PreviewImpellers Then
            CB052imptype2_gotfocus(sender, e)
        End If
    End Sub

    Private Sub CB053imptype3_clicked(sender As Object, e As EventArgs) Handles CB053imptype3.Click
        oldinputtekst = CB053imptype3.Text.Trim()

        If PreviewImpellers Then
            CB053imptype3_gotfocus(sender, e)
        End If
    End Sub

    Private Sub CB054imptype4_clicked(sender As Object, e As EventArgs) Handles CB054imptype4.Click
        oldinputtekst = CB054imptype4.Text.Trim()

        If PreviewImpellers Then
            CB054imptype4_gotfocus(sender, e)
        End If
    End Sub

    Public Sub CB051imptype1_leave(sender As Object, e As EventArgs) Handles CB051imptype1.Leave
        ' When previews are on, the handler also returns if the style box text equals the saved
        ' snapshot, and then stores nothing.
        If (PreviewImpellers And Trim(CB041impstyle1.Text) = Trim(oldinputtekst)) Then Exit Sub
        If Trim(CB051imptype1.Text) = Trim(oldinputtekst) Then Exit Sub

        ' imp selects the data slot: 0 normally, 4 when the impeller data of the active design is
        ' swapped.
        Dim imp As Integer = 0
        If ImpellerDataIsSwapped(DsgnActive) Then
            imp += 4
        End If

        AllData(1629, DsgnActive) = CStr(False)
        newinputtekst = CB051imptype1.Text
        ' The type is written straight to row 215 instead of through InvoerString, row 223 is
        ' cleared, and the short name is then set from the new type.
        AllData(215, DsgnActive) = CB051imptype1.Text
        AllData(223, DsgnActive) = ""
        SetImpellerShortname(imp, DsgnActive)

        AppMain.TlpImpellerForm.SuspendLayout()
        AppMain.CB061nrblades1.SuspendLayout()
        AppMain.CB062nrblades2.SuspendLayout()
        AppMain.CB063nrblades3.SuspendLayout()
        AppMain.CB064nrblades4.SuspendLayout()

        ' A default viscous impeller is inserted before the blade width is computed, so the width
        ' below uses whatever diameter it leaves.
        If NeedsNewDefaultViscousImpeller(CB041impstyle1.Text, newinputtekst, oldinputtekst) Then
            InsertDefaultViscous(imp, DsgnActive)
        End If

        ' Unless the width is fixed, it is the default ratio times the diameter; for example, a
        ' ratio of 0.2 and a diameter of 1.0 give 0.2, shown as is in metric or as 0.2 / 0.0254 =
        ' 7.874 inches before formatting.
        If Not ImpBladeWidthFixed(imp, DsgnActive) Then
            SetImpellerBladeWidth(imp, DsgnActive, ImpBladeWidthDflt(imp, DsgnActive) * ImpD(imp, DsgnActive))
            If MetricUnits Then
                AppMain.TB091bladewidth1.Text = DecSepUI(PFNNoZero(ImpBladeWidth(imp, DsgnActive)))
            Else
                AppMain.TB091bladewidth1.Text = DecSepUI(PFNNoZero(ImpBladeWidth(imp, DsgnActive) / 0.0254))
            End If
            ObjectEnable(AppMain.TB091bladewidth1, False, False)
        Else
            ' A fixed width clears row 221 and the box, and the box is disabled.
            AllData(221, DsgnActive) = ""
            AppMain.TB091bladewidth1.Text = ""
            ObjectDisable(AppMain.TB091bladewidth1, False, False)
        End If

        ' The blade list and properties for slot 1 are refilled before the form is read back, so
        ' the calculation sees the new type's values.
        FillImpellerBladeNrList(1, True)
        FillImpellerProperties(1)
        ReadImpellerDataFromForms(DsgnActive)

        CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)
        ' A second recalculation follows the one that leaves the impeller form alone.
        CalculateAndLVupdateAfterImpellerGraphicSelection(False)

        AppMain.CB061nrblades1.ResumeLayout(False)
        AppMain.CB062nrblades2.ResumeLayout(False)
        AppMain.CB063nrblades3.ResumeLayout(False)
        AppMain.CB064nrblades4.ResumeLayout(False)

        AppMain.TlpImpellerForm.ResumeLayout(True)
    End Sub

    Private Sub CB051imptype1_gotfocus(sender As Object, e As EventArgs) Handles CB051imptype1.GotFocus
        ' Layout of all four type boxes and the table panel is suspended while the preview is
        ' prepared.
        oldinputtekst = CB051imptype1.Text.Trim()
        AppMain.CB051imptype1.SuspendLayout()
        AppMain.CB052imptype2.SuspendLayout()
        AppMain.CB053imptype3.SuspendLayout()
        AppMain.CB054imptype4.SuspendLayout()
        AppMain.TlpImpellerForm.SuspendLayout()

        Dim imptypetekst = AppMain.CB041impstyle1.Text

        ' With previews off or no style chosen, the box works as a plain list showing 22 items,
        ' any open preview is closed, and every suspended layout is resumed before the early exit.
        If Not PreviewImpellers Or imptypetekst = "" Then
            AppMain.CB051imptype1.MaxDropDownItems = 22
            CloseAllPreviewPanels()
            AppMain.CB051imptype1.ResumeLayout()
            AppMain.CB052imptype2.ResumeLayout()
            AppMain.CB053imptype3.ResumeLayout()
            AppMain.CB054imptype4.ResumeLayout()
            AppMain.TlpImpellerForm.ResumeLayout(True)
            Exit Sub
        End If

        If PreviewImpellers Then
            ' The graphic dropdown starts from slot 5 when RbImpellers58 is checked, otherwise
            ' from slot 1.
            If AppMain.RbImpellers58.Checked Then
                FillImpellerGraphicDropdown(5, DsgnActive)
            Else
                FillImpellerGraphicDropdown(1, DsgnActive)
            End If
            ' Moving focus to the visible image table also raises Leave on this type box.
            If AppMain.ImpImageTable.Visible Then
                AppMain.ImpImageTable.Focus()
            End If
        End If
        AppMain.CB051imptype1.ResumeLayout()
        AppMain.CB052imptype2.ResumeLayout()
        AppMain.CB053imptype3.ResumeLayout()
        AppMain.CB054imptype4.ResumeLayout()
        AppMain.TlpImpellerForm.ResumeLayout(True)
    End Sub

End Class
