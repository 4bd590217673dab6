Module CodeTabDraftTubes


    Public Sub VisibilityDraftTubeForm() ' special handling as these boxes overlap between "draft tubes" & "tubes + stator"
        Dim DisplayLinkedSwapButtons As Boolean = False
        ' set visibility of "draft tube" groupbox
        AppMain.GrbDraftTube.Visible = DraftTube(DsgnActive)

        ' draft tube pages are shared space with bonnet/stator, so turn off sets of tables, labels and controls
        Dim TempVis As Boolean = False
        AppMain.TlpDraftTube2.Visible = TempVis ' 2nd set shared with bonnet/stator
        AppMain.TlpDraftTube3.Visible = TempVis ' 3rd set shared with bonnet/stator
        AppMain.TlpDraftTube4.Visible = TempVis ' 4th set shared with bonnet/stator
        AppMain.Label3drafttopedge.Visible = TempVis
        AppMain.Label10draftbottomedge.Visible = TempVis
        AppMain.RB051dttopstraight.Visible = TempVis
        AppMain.RB052dttoprounded.Visible = TempVis
        AppMain.RB054dtbottomstraight.Visible = TempVis
        AppMain.RB055dtbottomrounded.Visible = TempVis
        AppMain.RB056dtbottomflared.Visible = TempVis
        AppMain.RB057dttopflared.Visible = TempVis

        ' turn off "stator" labels, check box and text boxes
        TempVis = False
        AppMain.Label15statorheight.Visible = TempVis
        AppMain.Label14statorOB.Visible = TempVis
        AppMain.CK057dtstator.Visible = TempVis
        AppMain.TB480statoroffbottom.Visible = TempVis
        AppMain.TB481statorheight.Visible = TempVis

        ' set up toggles for textboxes on "draft tube" table

        ' set up draft tube set 1
        TempVis = AppMain.CK051drafttubeset1.Checked
        AppMain.TB411dtidtop1.Visible = TempVis
        AppMain.TB421dtidbottom1.Visible = TempVis
        AppMain.TB431dtoffbottom1.Visible = TempVis
        AppMain.TB441dtheight1.Visible = TempVis
        AppMain.TB451dtthickness1.Visible = TempVis

        ' set up draft tube set 2
        TempVis = AppMain.CK052drafttubeset2.Checked
        AppMain.TB412dtidtop2.Visible = TempVis
        AppMain.TB422dtidbottom2.Visible = TempVis
        AppMain.TB432dtoffbottom2.Visible = TempVis
        AppMain.TB442dtheight2.Visible = TempVis
        AppMain.TB452dtthickness2.Visible = TempVis

        ' set up draft tube set 3
        TempVis = AppMain.CK053drafttubeset3.Checked
        AppMain.TB413dtidtop3.Visible = TempVis
        AppMain.TB423dtidbottom3.Visible = TempVis
        AppMain.TB433dtoffbottom3.Visible = TempVis
        AppMain.TB443dtheight3.Visible = TempVis
        AppMain.TB453dtthickness3.Visible = TempVis

        ' set up draft tube set 4
        TempVis = AppMain.CK054drafttubeset4.Checked
        AppMain.TB414dtidtop4.Visible = TempVis
        AppMain.TB424dtidbottom4.Visible = TempVis
        AppMain.TB434dtoffbottom4.Visible = TempVis
        AppMain.TB444dtheight4.Visible = TempVis
        AppMain.TB454dtthickness4.Visible = TempVis

        ' set up buttons to swap draft tubes
        If DisplayLinkedSwapButtons = True And DraftTube(DsgnActive) = True Then

            ' if 1 or 2 exists, add swap button
            If DraftTubeSet(0, DsgnActive) = True Or DraftTubeSet(1, DsgnActive) = True Then
                AppMain.BtnSwapDraftTube12.Visible = True
                AppMain.BtnSwapDraftTube12.BringToFront()
            Else
                AppMain.BtnSwapDraftTube12.Visible = False
            End If
            ' if 2 or 3 exists, add swap button
            If DraftTubeSet(1, DsgnActive) = True Or DraftTubeSet(2, DsgnActive) = True Then
                AppMain.BtnSwapDraftTube23.Visible = True
                AppMain.BtnSwapDraftTube23.BringToFront()
            Else
                AppMain.BtnSwapDraftTube23.Visible = False
            End If
            ' if 3 or 4 exists, add swap button
            If DraftTubeSet(2, DsgnActive) = True Or DraftTubeSet(3, DsgnActive) = True Then
                AppMain.BtnSwapDraftTube34.Visible = True
                AppMain.BtnSwapDraftTube34.BringToFront()
            Else
                AppMain.BtnSwapDraftTube34.Visible = False
            End If
        Else ' not performing linked swap
            AppMain.BtnSwapDraftTube12.Visible = False
            AppMain.BtnSwapDraftTube23.Visible = False
            AppMain.BtnSwapDraftTube34.Visible = False
        End If


    End Sub


    ''' <summary>
    ''' Swaps the six stored values of one draft-tube set with the next; ToSwap names the pair (12,
    ''' 23 or 34) and DI selects the design column of AllData.
    ''' </summary>
    Public Sub SwapDraftTubes(ToSwap As Integer, DI As Integer)
        ' swap stored data of one draft tube set with the next set
        Dim K As Integer
        Dim OffSet As Integer = 6 ' distance between sets of data
        Dim T1 As Integer = 0
        Dim T2 As Integer = 0
        Dim Temp As String
        ' Pair 12 swaps 363-368 with 378-383; pair 23 swaps 378-383 with 384-389; pair 34 swaps
        ' 384-389 with 390-395.
        Select Case ToSwap
            Case 12
                T1 = 363  'cone 
                T2 = 368
                OffSet = 15
            Case 23
                T1 = 378  'cone 
                T2 = 383
            Case 34
                T1 = 384  'cone 
                T2 = 389
            ' An unknown pair code leaves the data unchanged and takes no undo copy.
            Case Else
                Exit Sub
        End Select
        ' The undo copy must be taken before any value moves, so that undo restores the pre-swap
        ' data.
        Call UndoMakeCopy()
        ' Each range holds six entries and the offset is at least six, so the two ranges never
        ' overlap within one swap; running the same swap twice restores the original data.
        For K = T1 To T2
            Temp = AllData(K, DI)
            AllData(K, DI) = AllData(K + OffSet, DI)
            AllData(K + OffSet, DI) = Temp
        Next
    End Sub




End Module
