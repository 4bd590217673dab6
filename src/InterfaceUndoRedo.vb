Module InterfaceUndoRedo

    Private RedoWriteFailed As Boolean

    Sub DisableUndoRedo()
        ' No real undo or redo possible. Disable buttons and menu entries
        ' --------------------------------------------------------------------
        With AppMain
            .TGUndo.Enabled = False ' Undo
            .TsMenuUndo.Enabled = False ' Undo
            .TGRedo.Enabled = False ' Redo
            .TsMenuRedo.Enabled = False ' Redo
        End With
    End Sub
    Sub UndoWriteFile()
        ' Write data to the undo file, change settings
        ' --------------------------------------------------------------------
        UndoWriteFile(True)
    End Sub
    Sub UndoWriteFile(ChangeSettings As Boolean)
        ' Write data to the undo file
        ' If changeSetting=true  --> change undo/redo options in menu
        ' --------------------------------------------------------------------
        Try
            ' Delete first, so a failed write cannot leave an older snapshot that looks current.
            If IO.File.Exists(PathUndoFile) Then IO.File.Delete(PathUndoFile)
            FileWrite(PathUndoFile)
            If ChangeSettings = True Then
                ' Change options to view
                UndoSetToFile()
            End If
        Catch ex As Exception
            ' No undo possible.
            DisableUndoRedo()
        End Try
        ' Runs on success and on failure, closing every file opened with FileOpen.
        FileSystem.Reset() ' Reset files
    End Sub
    Sub RedoWriteFile()
        '  Undo has been used to turn the previous file into the current file

        RedoWriteFailed = False
        Try
            If IO.File.Exists(PathRedoFile) Then
                IO.File.Delete(PathRedoFile)
            End If
            FileWrite(PathRedoFile)
        Catch ex As Exception
            ' No undo possible. Disable undo possibility
            RedoWriteFailed = True
            DisableUndoRedo()
        End Try
        FileSystem.Reset() ' Reset files
    End Sub
    Sub UndoSetToFile()
        ' Undo is done. File is still same, but design has changed.
        ' Therefore, no redo possible, but undo (again) is possible (if it is possible).
        ' --------------------------------------------------------------------
        With AppMain

            .TGUndo.Enabled = True
            .TsMenuUndo.Enabled = True
            ' Redo is not possible
            .TGRedo.Enabled = False ' Redo
            .TsMenuRedo.Enabled = False ' Redo

        End With
        ' From now on UndoNow and RedoNow work with the undo and redo files, not the design copies
        ' 3 and 4.
        UndoIsaDelete = False
        UndoFromFile = True
        RedoFromFile = True

    End Sub
    Sub RedoSetToFile()
        ' Redo is done. File is still same, but design has changed.
        ' --------------------------------------------------------------------
        With AppMain
            .TGUndo.Enabled = False ' Undo
            .TsMenuUndo.Enabled = False ' Undo
            .TGRedo.Enabled = True ' Redo
            .TsMenuRedo.Enabled = True ' Redo

        End With
        UndoIsaDelete = False
        UndoFromFile = True
        RedoFromFile = True

    End Sub
    Sub UndoMakeCopy()
        ' Save the active design for undo after change
        ' --------------------------------------------------------------------
        AllDataCopyDesign(DsgnActive, 3)
        With AppMain
            ' Change made, so undo is possible
            .TGUndo.Enabled = True ' Undo
            .TsMenuUndo.Enabled = True ' Undo
            ' Redo is not possible
            .TGRedo.Enabled = False ' Redo
            .TsMenuRedo.Enabled = False ' Redo

        End With
        UndoIsaDelete = False
        UndoFromFile = False
        RedoFromFile = False
        FileNotSaved = True
    End Sub
    Sub UndoNow()
        ' Execute undo to current design
        If UndoIsaDelete = False And UndoFromFile = False Then
            ' Swap design minn(DsgnCur) and undoDesign (3)
            AllDataCopyDesign(DsgnActive, 4) ' work is not performed, only saved in copy 4=dsgn_redo
            AllDataCopyDesign(3, DsgnActive) ' Copy undodesign to design
            With AppMain
                ' Undo is done, so no more undo possible
                .TGUndo.Enabled = False ' Undo
                .TsMenuUndo.Enabled = False ' Undo
                ' Redo is possible, because now it is a change again
                .TGRedo.Enabled = True ' Redo
                .TsMenuRedo.Enabled = True ' Redo
            End With
        End If
        ' ..........
        '  Undo has been used to turn the previous file into the current file
        If UndoIsaDelete = False And UndoFromFile = True Then
            ' The current file must be saved as the redo file before FileRead replaces it.
            RedoWriteFile() ' Make the current file redofile
            ' RedoWriteFile has reset the files. The current design is kept, and undo and redo
            ' stay disabled.
            If RedoWriteFailed Then Exit Sub
            If IO.File.Exists(PathUndoFile) Then
                ' Read the original file. current mode (ChangeData) is kept.
                FileRead(PathUndoFile, 0)
            End If
            RedoSetToFile()
            ' The design loaded from the undo file is no longer the named file on disk.
            ActiveFileName = ""
            StatusBarFileName()
        End If
        ' ..........
        If UndoIsaDelete = True And UndoFromFile = False Then ' Undo of a delete, no design change
            ' Undo the delete
            LVRestoreDesign()
            ' The flag combinations are exclusive, so at most one branch above runs. If both flags
            ' are True, none runs and only the refresh below happens.
            DisableUndoRedo() 'No redo. File in face is unchanged
        End If
        ' Keeps DsgnLast at 6 or more and DsgnActive between 6 and DsgnLast.
        If DsgnLast < 6 Then DsgnLast = 6
        If DsgnActive < 6 Then DsgnActive = 6
        If DsgnActive > DsgnLast Then DsgnActive = DsgnLast

        ' Correctly fill lists of impeller style. Else impeller dia, power and impeller style is not correct
        FillImpellerStyleLists()
        ' All data in design ---> forms
        FillFormsFromAllData(DsgnActive)
        ' Init designobject for baffles
        VisibilityBaffleForm()
        ' Init designobjects for liquids
        VisibilityLiquidForm()
        ' Design list on screen
        FillLVdesignList()
        ' The list starts at design 6, e.g. DsgnActive 9 shows item 3, limited to the list's last
        ' item.
        AppMain.LVdesignlist.EnsureVisible(Math.Max(0, Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1)))

        For i = 1 To 4
            FillImpellerProperties(i)
            FillImpellerTypeList(i)
            FillImpellerBladeNrList(i, False)
            FillImpellerPumpDir(i)
        Next
        ' The report is rebuilt only while its tab is shown, and the sketch only while it is
        ' visible.
        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
            WriteReportFile(DsgnActive)
        End If
        If DrawingVisible() = True Then DrawTankSketch(DsgnActive, 0)

    End Sub
    Sub RedoNow()
        ' Execute redo to current design
        If RedoFromFile = True Then
            ' Read the changed file
            If IO.File.Exists(PathRedoFile) Then
                ' Read the original file. current mode (ChangeData) is kept.
                FileRead(PathRedoFile, 0)
            End If
            ' Sets the flags back so the next undo reads the undo file again.
            UndoSetToFile()
            ActiveFileName = ""
            StatusBarFileName()
        Else
            ' Slot 4 was filled by the last copy undo. Unlike UndoNow, no design index limits are
            ' applied here.
            AllDataCopyDesign(4, DsgnActive)
        End If

        With AppMain
            ' Undo is possible and redo is not possible
            .TGUndo.Enabled = True ' Undo
            .TsMenuUndo.Enabled = True ' Undo
            .TGRedo.Enabled = False ' Redo
            .TsMenuRedo.Enabled = False ' Redo
        End With

        ' Correctly fill lists of impeller style. Else impeller dia, power and impeller style is not correct
        FillImpellerStyleLists()
        ' All data in design ---> forms
        FillFormsFromAllData(DsgnActive)
        ' Init designobject for baffles
        VisibilityBaffleForm()
        ' Init designobjects for liquids
        VisibilityLiquidForm()
        ' Design list on screen
        FillLVdesignList()
        AppMain.LVdesignlist.EnsureVisible(Math.Max(0, Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1)))

        For i = 1 To 4
            FillImpellerProperties(i)
            FillImpellerTypeList(i)
            FillImpellerBladeNrList(i, False)
            FillImpellerPumpDir(i)
        Next
        If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
            WriteReportFile(DsgnActive)
        End If
        If DrawingVisible() = True Then DrawTankSketch(DsgnActive, 0)

    End Sub
End Module
