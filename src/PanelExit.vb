' Handles the exit confirmation dialog. On exit it stores each menu option on AppMain as an empty
' marker file that is either present or absent. It then writes the current session to its file,
' removes the temporary HTML report, records the exit time and ends the process with End. The
' save-and-exit button first saves the project, clears FileNotSaved and then runs that same exit
' handler, while the go-back button only closes the dialog. Each section of the exit handler has
' its own Try, so a failure in one section still lets the later sections run.
Imports System.IO

''' <summary>
''' Confirmation dialog for leaving the program. Both exit buttons end the process, while the
''' go-back button only closes the dialog.
''' </summary>
Public Class PanelExit

    ''' <summary>
    ''' Runs four sections in order: the units marker, the bulk of option markers plus the session
    ''' file, the temporary report deletion, then the last-used stamp. End follows, so no caller
    ''' ever regains control. A marker file holds no data and only its existence counts, so each
    ''' option is a File.Exists test followed by Create or Delete.
    ''' </summary>
    Private Sub YesExitButton_Click(sender As Object, e As EventArgs) _
    Handles YesExitButton.Click
        Dim AutoSaveRunOnClosing As Boolean = False
        ' Reset is called here before any file work and again right before End.
        Reset()

        'START AUTO-SAVE BULK OF SETTINGS
        Try
            ' The USA-units marker exists only when MetricUnits is False: metric deletes it and
            ' non-metric creates it. The empty Catch means a failure here is silent and does not
            ' stop the settings below.
            If MetricUnits Then
                If File.Exists(PathStartUSAunits) Then
                    File.Delete(PathStartUSAunits)
                End If
            Else
                If Not File.Exists(PathStartUSAunits) Then
                    ' Create returns an open FileStream. Disposing it at once leaves an empty file
                    ' and releases the handle, so a later Delete or read of the same path in this
                    ' process is not blocked by it.
                    File.Create(PathStartUSAunits).Dispose()
                End If
            End If
        Catch ex As Exception

        End Try
        ' Every setting below shares one Try. The first exception skips all later settings,
        ' including the session file, so the order decides what is still saved on failure.
        Try
            If AutoSaveRunOnClosing And CodePanelLicenseCheck.LicensedToMILATIX() Then
                If AppMain.TsMilatixDflt.Checked Then
                    If Not File.Exists(PathMilatixDflt) Then
                        File.Create(PathMilatixDflt).Dispose()
                    End If
                Else
                    If File.Exists(PathMilatixDflt) Then
                        File.Delete(PathMilatixDflt)
                    End If
                End If
            End If
            If AutoSaveRunOnClosing And CodePanelLicenseCheck.LicensedToCALNEZA() Then
                If AppMain.TsCalnezaDflt.Checked Then
                    If Not File.Exists(PathCalnezaDflt) Then
                        File.Create(PathCalnezaDflt).Dispose()
                    End If
                Else
                    If File.Exists(PathCalnezaDflt) Then
                        File.Delete(PathCalnezaDflt)
                    End If
                End If
            End If
            If AutoSaveRunOnClosing And CodePanelLicenseCheck.LicensedToNORVOTIX() Then
                If AppMain.TsNorvotixDflt.Checked Then
                    If Not File.Exists(PathCalnezaDflt) Then
                        File.Create(PathNorvotixDflt).Dispose()
                    End If
                Else
                    If File.Exists(PathCalnezaDflt) Then
                        File.Delete(PathNorvotixDflt)
                    End If
                End If
            End If
            ' The file exists when the item is checked, even though the test is written on the
            ' unchecked side: checked creates PathBladePassingFrequencies and unchecked deletes
            ' it.
            If AppMain.TsBladePassFrequency.Checked = False Then
                If File.Exists(PathBladePassingFrequencies) Then
                    File.Delete(PathBladePassingFrequencies)
                End If
            Else
                If Not File.Exists(PathBladePassingFrequencies) Then
                    File.Create(PathBladePassingFrequencies).Dispose()
                End If
            End If
            ' From here through the flow-rate items the rule is direct: a checked item creates its
            ' marker and an unchecked one deletes it.
            If AppMain.TsCounterClockwise.Checked Then
                If Not File.Exists(PathDfltDriveCounterCW) Then
                    File.Create(PathDfltDriveCounterCW).Dispose()
                End If
            Else
                If File.Exists(PathDfltDriveCounterCW) Then
                    File.Delete(PathDfltDriveCounterCW)
                End If
            End If
            If AppMain.TsMphase.Checked Then
                If Not File.Exists(PathShowMphase) Then
                    File.Create(PathShowMphase).Dispose()
                End If
            Else
                If File.Exists(PathShowMphase) Then
                    File.Delete(PathShowMphase)
                End If
            End If
            If AppMain.TsTurbulenceDetails.Checked Then
                If Not File.Exists(PathTurbulenceDetails) Then
                    File.Create(PathTurbulenceDetails).Dispose()
                End If
            Else
                If File.Exists(PathTurbulenceDetails) Then
                    File.Delete(PathTurbulenceDetails)
                End If
            End If
            If AppMain.TsAdditionalNjsmethods.Checked Then
                If Not File.Exists(PathAdditionalNjsMethods) Then
                    File.Create(PathAdditionalNjsMethods).Dispose()
                End If
            Else
                If File.Exists(PathAdditionalNjsMethods) Then
                    File.Delete(PathAdditionalNjsMethods)
                End If
            End If
            ' The two flow-rate markers are written independently, so both files exist together if
            ' both items are checked.
            If AppMain.TsFlowRateM3HR.Checked Then
                If Not File.Exists(PathFlowRateM3HR) Then
                    File.Create(PathFlowRateM3HR).Dispose()
                End If
            Else
                If File.Exists(PathFlowRateM3HR) Then
                    File.Delete(PathFlowRateM3HR)
                End If
            End If
            If AppMain.TsFlowRateM3MIN.Checked Then
                If Not File.Exists(PathFlowRateM3MIN) Then
                    File.Create(PathFlowRateM3MIN).Dispose()
                End If
            Else
                If File.Exists(PathFlowRateM3MIN) Then
                    File.Delete(PathFlowRateM3MIN)
                End If
            End If
            ' Files whose names end in Off are created when the item is unchecked and deleted when
            ' it is checked, so a missing file records the checked state. For example, a checked
            ' TsDrawFloor leaves no PathDrawFloorOff.
            If AppMain.TsDrawFloor.Checked = False Then
                If Not File.Exists(PathDrawFloorOff) Then
                    File.Create(PathDrawFloorOff).Dispose()
                End If
            Else
                If File.Exists(PathDrawFloorOff) Then
                    File.Delete(PathDrawFloorOff)
                End If
            End If
            If AppMain.TsDrawRulers.Checked = False Then
                If Not File.Exists(PathDrawRulersOff) Then
                    File.Create(PathDrawRulersOff).Dispose()
                End If
            Else
                If File.Exists(PathDrawRulersOff) Then
                    File.Delete(PathDrawRulersOff)
                End If
            End If
            If AppMain.TsDrawPumpDirection.Checked = False Then
                If Not File.Exists(PathDrawPumpDirectionOff) Then
                    File.Create(PathDrawPumpDirectionOff).Dispose()
                End If
            Else
                If File.Exists(PathDrawPumpDirectionOff) Then
                    File.Delete(PathDrawPumpDirectionOff)
                End If
            End If
            If AppMain.TsDrawColors.Checked = False Then
                If Not File.Exists(PathDontDrawColors) Then
                    File.Create(PathDontDrawColors).Dispose()
                End If
            Else
                If File.Exists(PathDontDrawColors) Then
                    File.Delete(PathDontDrawColors)
                End If
            End If
            If AppMain.TsIncludeDrawing.Checked = False Then
                If Not File.Exists(PathIncludeDrawingInReportOff) Then
                    File.Create(PathIncludeDrawingInReportOff).Dispose()
                End If
            Else
                If File.Exists(PathIncludeDrawingInReportOff) Then
                    File.Delete(PathIncludeDrawingInReportOff)
                End If
            End If
            If AppMain.TsAutoDetect.Checked = False Then
                If Not File.Exists(PathAutoDetectDecimalSeparatorOff) Then
                    File.Create(PathAutoDetectDecimalSeparatorOff).Dispose()
                End If
            Else
                If File.Exists(PathAutoDetectDecimalSeparatorOff) Then
                    File.Delete(PathAutoDetectDecimalSeparatorOff)
                End If
            End If
            If AppMain.TsMenuProperCase.Checked Then
                If Not File.Exists(PathMenuProperCase) Then
                    File.Create(PathMenuProperCase).Dispose()
                End If
            Else
                If File.Exists(PathMenuProperCase) Then
                    File.Delete(PathMenuProperCase)
                End If
            End If
            ' The two decimal-separator options are stored separately: TsComma maps to
            ' PathReportCommaAsDecSeparator here, and TsCommaGUI maps to
            ' PathGUICommaAsDecSeparator at the end of this block.
            If AppMain.TsComma.Checked Then
                If Not File.Exists(PathReportCommaAsDecSeparator) Then
                    File.Create(PathReportCommaAsDecSeparator).Dispose()
                End If
            Else
                If File.Exists(PathReportCommaAsDecSeparator) Then
                    File.Delete(PathReportCommaAsDecSeparator)
                End If
            End If
            If AppMain.TsDrawBearing.Checked Then
                If Not File.Exists(PathDrawBearingNozzle) Then
                    File.Create(PathDrawBearingNozzle).Dispose()
                End If
            Else
                If File.Exists(PathDrawBearingNozzle) Then
                    File.Delete(PathDrawBearingNozzle)
                End If
            End If
            If AppMain.TsDrawSolids.Checked = False Then
                If Not File.Exists(PathDrawSolidLevelsOff) Then
                    File.Create(PathDrawSolidLevelsOff).Dispose()
                End If
            Else
                If File.Exists(PathDrawSolidLevelsOff) Then
                    File.Delete(PathDrawSolidLevelsOff)
                End If
            End If
            If AppMain.TsDrawSurfaceVortex.Checked = False Then
                If Not File.Exists(PathDrawSurfaceVortexOff) Then
                    File.Create(PathDrawSurfaceVortexOff).Dispose()
                End If
            Else
                If File.Exists(PathDrawSurfaceVortexOff) Then
                    File.Delete(PathDrawSurfaceVortexOff)
                End If
            End If
            If AppMain.TsRestoreLastSession.Checked Then
                If Not File.Exists(PathRestoreLastSession) Then
                    File.Create(PathRestoreLastSession).Dispose()
                End If
            Else
                If File.Exists(PathRestoreLastSession) Then
                    File.Delete(PathRestoreLastSession)
                End If
            End If
            ' The session file is deleted and rewritten on every exit, whether or not
            ' TsRestoreLastSession is checked; that option only sets its own marker just above.
            If File.Exists(PathKmFileLastSession) Then
                File.Delete(PathKmFileLastSession)
            End If
            ' The old file is already gone when FileWrite runs, so if FileWrite throws, no earlier
            ' session file remains and the Catch below shows the message.
            FileWrite(PathKmFileLastSession)
            If AppMain.TsStartInFolder.Checked Then
                If Not File.Exists(PathUseStartInFolder) Then
                    File.Create(PathUseStartInFolder).Dispose()
                End If
            Else
                If File.Exists(PathUseStartInFolder) Then
                    File.Delete(PathUseStartInFolder)
                End If
            End If
            ' Inverted mapping: PathConfirmClose exists when TsConfirmOverwrite is unchecked and
            ' is removed when it is checked.
            If AppMain.TsConfirmOverwrite.Checked = False Then
                If Not File.Exists(PathConfirmClose) Then
                    File.Create(PathConfirmClose).Dispose()
                End If
            Else
                If File.Exists(PathConfirmClose) Then
                    File.Delete(PathConfirmClose)
                End If
            End If
            ' The last-used file is removed here and written again after this block. StreamWriter
            ' on a path creates or overwrites the file, so the rewrite does not depend on this
            ' deletion having run.
            If File.Exists(PathLastUsed) Then
                File.Delete(PathLastUsed)
            End If

            ' PathSpeedDLinRPS exists when TsSpeedDLinRPM is unchecked and is deleted when it is
            ' checked.
            If AppMain.TsSpeedDLinRPM.Checked = False Then
                If Not File.Exists(PathSpeedDLinRPS) Then
                    File.Create(PathSpeedDLinRPS).Dispose()
                End If
            Else
                If File.Exists(PathSpeedDLinRPS) Then
                    File.Delete(PathSpeedDLinRPS)
                End If
            End If
            If AppMain.TsParticleDmicron.Checked Then
                If Not File.Exists(PathParticleMicron) Then
                    File.Create(PathParticleMicron).Dispose()
                End If
            Else
                If File.Exists(PathParticleMicron) Then
                    File.Delete(PathParticleMicron)
                End If
            End If
            If AppMain.TsParticleDmm.Checked Then
                If Not File.Exists(PathParticleDmm) Then
                    File.Create(PathParticleDmm).Dispose()
                End If
            Else
                If File.Exists(PathParticleDmm) Then
                    File.Delete(PathParticleDmm)
                End If
            End If
            If AppMain.TsPressureBar.Checked Then
                If Not File.Exists(PathPressureBar) Then
                    File.Create(PathPressureBar).Dispose()
                End If
            Else
                If File.Exists(PathPressureBar) Then
                    File.Delete(PathPressureBar)
                End If
            End If
            ' Both preview markers follow the unchecked-creates rule even though their names lack
            ' Off: an unchecked TsPreviewImpellers creates PathPreviewImpellers.
            If AppMain.TsPreviewImpellers.Checked = False Then
                If Not File.Exists(PathPreviewImpellers) Then
                    File.Create(PathPreviewImpellers).Dispose()
                End If
            Else
                If File.Exists(PathPreviewImpellers) Then
                    File.Delete(PathPreviewImpellers)
                End If
            End If
            If AppMain.TsPreviewEquipment.Checked = False Then
                If Not File.Exists(PathPreviewEquipment) Then
                    File.Create(PathPreviewEquipment).Dispose()
                End If
            Else
                If File.Exists(PathPreviewEquipment) Then
                    File.Delete(PathPreviewEquipment)
                End If
            End If
            If AppMain.TsCommaGUI.Checked Then
                If Not File.Exists(PathGUICommaAsDecSeparator) Then
                    File.Create(PathGUICommaAsDecSeparator).Dispose()
                End If
            Else
                If File.Exists(PathGUICommaAsDecSeparator) Then
                    File.Delete(PathGUICommaAsDecSeparator)
                End If
            End If
        Catch ex As Exception
            ' Only the first exception's message is shown. The settings after it keep whatever
            ' files are already on disk, and the handler still goes on to the report and last-used
            ' sections before ending.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
        'FINISH AUTO-SAVE BULK OF SETTINGS

        'DELETE TEMPORARY html REPORT FILE
        Try
            ' A failure to delete the temporary report is ignored, so a locked file is left behind
            ' without stopping the exit.
            If File.Exists(PathFileTemporaryHTMLreport) Then
                File.Delete(PathFileTemporaryHTMLreport)
            End If
        Catch ex As Exception

        End Try
        'END DELETE TEMPORARY HTML REPORT FILE

        'LAST USED
        Try
            ' If opening or writing the last-used file fails, the Catch ends the process at once
            ' with End, skipping the second Reset.
            Dim sw As New StreamWriter(PathLastUsed)
            ' Two lines are written: today's date, then the current date and time. Both go through
            ' CStr, which formats with the current culture, so the text differs between regional
            ' settings.
            sw.WriteLine(CStr(Date.Today))
            sw.WriteLine(CStr(Date.Now))
            sw.Close()
            sw.Dispose()
        Catch ex As Exception
            End
        End Try
        'LAST USED

        Reset()
        End

    End Sub

    ''' <summary>
    ''' Closing a dialog shown with ShowDialog ends its modal loop, so the main window takes input
    ''' again, and only hides it, so the same instance can be shown again.
    ''' </summary>
    Private Sub NoGoBackButton_Click(sender As Object, e As EventArgs) _
    Handles NoGoBackButton.Click
        ' Nothing is written on this path: the marker files, the session file and the last-used
        ' file stay as they were.
        Close()
    End Sub

    ''' <summary>
    ''' Saves the project, marks it saved and then reuses the plain exit handler, so the exit
    ''' sequence lives in one place. Because that handler ends with End, control never comes back
    ''' here.
    ''' </summary>
    Private Sub BtnSaveAndExit_Click(sender As Object, e As EventArgs) _
    Handles BtnSaveAndExit.Click
        ' A failed save shows its message and the exit still goes on; the session file written
        ' on exit keeps the project.
        KMFileSave()
        ' FileNotSaved is cleared without checking whether KMFileSave succeeded.
        FileNotSaved = False
        ' sender and e are passed through unchanged; the exit handler does not read them.
        Call YesExitButton_Click(sender, e)
    End Sub

End Class
