''' <summary>
''' Switches which design is active and copies or swaps whole designs inside the AllData register.
''' ChangeActiveDesign suspends layout on the main form and its panels unless Starting is set. It
''' then moves DsgnActive to the new index, recalculates, refills the forms, updates the design list
''' and undo state, and rewrites the report file before resuming layout. The two AllData routines
''' move rows 0 through 2200 between design columns and leave DsgnActive and the form untouched.
''' </summary>
Friend Module DesignListManagement

    Public Sub ChangeActiveDesign(inew As Integer, RefreshDesignList As Boolean)
        ' The old index is kept so UpdateDropDownsWhenActiveDesignIsChanged can see both the old
        ' and the new design after DsgnActive is overwritten.
        Dim jold As Integer = DsgnActive
        Dim VesselStyleChanged As Boolean = False
        ' The resume block further down tests the same Starting flag, so suspends and resumes stay
        ' paired.
        If Not Starting Then
            AppMain.SuspendLayout()
            AppMain.TabControlProcess.SuspendLayout()
            AppMain.TabBaffles2.SuspendLayout()
            AppMain.TabControlRight.SuspendLayout()
            AppMain.LVdesignlist.SuspendLayout()
            AppMain.TlpVesselDesign.SuspendLayout()
            AppMain.TlpBaffleGeometry.SuspendLayout()
            AppMain.TlpBaffleHeader.SuspendLayout()
            AppMain.CB001bottomstyle.SuspendLayout()
            AppMain.CB002headstyle.SuspendLayout()
            AppMain.TlpImpellerForm.SuspendLayout()
            AppMain.CB061nrblades1.SuspendLayout()
            AppMain.CB062nrblades2.SuspendLayout()
            AppMain.CB063nrblades3.SuspendLayout()
            AppMain.CB064nrblades4.SuspendLayout()
        End If

        ' This runs even when inew already equals DsgnActive, so reselecting the active design
        ' still closes previews and clears the messages.
        If SuccessfulLaunch Then
            CodePreviewImpellers.CloseAllPreviewPanels()
            AppMain.TbResultMessages.Text = ""
            If AppMain.TabControlProcess.SelectedTab.Name = "TabImpellers2" Then
                VisibilityImpellerFormWDatHub()
            End If
        End If

        ' Reselecting the active design, for example inew = 3 with DsgnActive = 3, skips all
        ' recalculation and form refilling.
        If inew <> DsgnActive And Not Starting Then
            ' The style comparison must stay before DsgnActive is overwritten, and it is only made
            ' while the vessel tab is showing.
            If AppMain.TabControlProcess.SelectedTab.Name = "TabVessel" AndAlso VesselStyleAD(DsgnActive) <> VesselStyleAD(inew) Then
                VesselStyleChanged = True
            End If

            DsgnActive = inew
            SetStandardShaftMaterialProperties(DsgnActive)

            SetTextBoxBGColorToDefault()
            BlankResultsSummary()

            'the next line of code sets all check currently values form the alldata
            SetCheckBoxesOnForms(DsgnActive)

            CalculateAll(DsgnActive)

            VisibilityVesselForm(DsgnActive)
            FillFormsFromAllData(DsgnActive, True)

            'Process group
            'TabLiquids
            VisibilityLiquidForm()
            'TabVessel
            VisibilityVesselForm(DsgnActive)

            'next 2 require a calculate first
            VisibilityMechanicalForm()
            VisibilityDriveForm()

            UpdateDropDownsWhenActiveDesignIsChanged(jold, inew)

            ' True rebuilds the whole design list; False refreshes only the row of the newly
            ' active design.
            If RefreshDesignList Then
                FillLVdesignList()
            Else
                UpdateOneRowInLvData(inew)
            End If

            ' Undo stays usable only when the switch comes from undoing a delete or from a file
            ' undo; Redo is then always disabled.
            If Not UndoIsaDelete And Not UndoFromFile Then
                'changing active design is not undoable (maybe in the future)
                DisableUndoRedo()
            Else
                AppMain.TGUndo.Enabled = True
                AppMain.TsMenuUndo.Enabled = True
                AppMain.TGRedo.Enabled = False
                AppMain.TsMenuRedo.Enabled = False
            End If

            'report group
            AppMain.LVdesignlist.SuspendLayout()
            'verschillend tussen oude lvitem en datavalue kw in reportfile
            'lvitems niet updaten.
            CalculateAll(DsgnActive)
            ' CalculateAll runs a second time just before the report is written for the active
            ' design.
            WriteReportFile(DsgnActive)
            'reset additional column sort indicators
            AppMain.LVdesignlist.Columns(17).TextAlign = HorizontalAlignment.Left
            AppMain.LVdesignlist.Columns(18).TextAlign = HorizontalAlignment.Left
            AppMain.LVdesignlist.ResumeLayout(False)

        End If

        If Not Starting Then
            AppMain.LVdesignlist.ResumeLayout(False)
            AppMain.TlpVesselDesign.ResumeLayout(False)
            AppMain.TlpBaffleGeometry.ResumeLayout(False)
            AppMain.TlpBaffleHeader.ResumeLayout(False)
            AppMain.TabBaffles2.ResumeLayout(False)
            AppMain.TabControlProcess.ResumeLayout(False)
            AppMain.TabControlRight.ResumeLayout(False)
            AppMain.CB001bottomstyle.ResumeLayout(False)
            AppMain.CB002headstyle.ResumeLayout(False)
            AppMain.CB061nrblades1.ResumeLayout(False)
            AppMain.CB062nrblades2.ResumeLayout(False)
            AppMain.CB063nrblades3.ResumeLayout(False)
            AppMain.CB064nrblades4.ResumeLayout(False)
            ' Only the controls resumed with True carry out their pending layout at once.
            AppMain.TlpImpellerForm.ResumeLayout(True)
            AppMain.TlpVesselDesign.ResumeLayout(True)

            AppMain.ResumeLayout(True)

            ' Hiding and reshowing the vessel table forces it to redraw for the new vessel style.
            If VesselStyleChanged Then
                AppMain.TlpVesselDesign.Visible = False
                AppMain.TlpVesselDesign.Visible = True
                AppMain.TlpVesselDesign.ResumeLayout(True)
                AppMain.TlpVesselDesign.Refresh()
            End If
        End If

        ' The flag is cleared on every call, even when the design did not change or while
        ' Starting.
        InputValuesAreBeingSetProgrammatically = False
    End Sub
    ''' <summary>
    ''' Overwrites every row of column ToJ with column FromJ; passing equal indices leaves the data
    ''' unchanged.
    ''' </summary>
    Public Sub AllDataCopyDesign(FromJ As Integer, ToJ As Integer)

        'Copy design in AllData register
        For i = 0 To 2200
            'copy alldata
            AllData(i, ToJ) = AllData(i, FromJ)
        Next

    End Sub
    Public Sub AllDataSwapDesign(FromJ As Integer, ToJ As Integer)

        'swap alldata
        For i = 0 To 2200
            ' Dummy holds the ToJ value before it is overwritten, so FromJ receives the original
            ' and not the copy.
            Dim Dummy As String = AllData(i, ToJ)
            AllData(i, ToJ) = AllData(i, FromJ)
            AllData(i, FromJ) = Dummy
        Next

    End Sub


End Module
