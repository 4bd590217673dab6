Imports System.Drawing.Printing
Imports System.Runtime.ConstrainedExecution
Imports System.Security.Cryptography

Imports Microsoft.Web.WebView2.Core

Imports DataFormsKM

Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Impeller list handlers only move focus to the next field in tab order; the chosen value is
    ''' not written to AllData here.
    ''' </summary>
    Private Sub CB041impstyle1_DropDownClosed(sender As Object, e As EventArgs) Handles CB041impstyle1.DropDownClosed
        ' Or evaluates both sides; either flag alone is enough to skip the handler while the form
        ' is still coming up.
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        ' Loading a design fills the lists from code, and that must not move focus or store values
        ' back into AllData.
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        ' The tab is matched by its Name string, so renaming the tab page in the designer makes
        ' every handler of this kind exit silently.
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabImpellers2" Then : Exit Sub : End If
        ' SendKeys goes to whichever control holds focus. Sending TAB only while this tab page
        ' owns the focus keeps the keystroke from landing in a control on another page.
        If Not TabImpellers2.ContainsFocus Then Exit Sub
        ' The empty Catch drops any error from SendKeys, so a failed focus move leaves focus on
        ' the list and the handler just returns.
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB042impstyle2_DropDownClosed(sender As Object, e As EventArgs) Handles CB042impstyle2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabImpellers2" Then : Exit Sub : End If
        If Not TabImpellers2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB043impstyle3_DropDownClosed(sender As Object, e As EventArgs) Handles CB043impstyle3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabImpellers2" Then : Exit Sub : End If
        If Not TabImpellers2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB044impstyle4_DropDownClosed(sender As Object, e As EventArgs) Handles CB044impstyle4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabImpellers2" Then : Exit Sub : End If
        If Not TabImpellers2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB071pumpdir1_DropDownClosed(sender As Object, e As EventArgs) Handles CB071pumpdir1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabImpellers2" Then : Exit Sub : End If
        If Not TabImpellers2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB072pumpdir2_DropDownClosed(sender As Object, e As EventArgs) Handles CB072pumpdir2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabImpellers2" Then : Exit Sub : End If
        If Not TabImpellers2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB073pumpdir3_DropDownClosed(sender As Object, e As EventArgs) Handles CB073pumpdir3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabImpellers2" Then : Exit Sub : End If
        If Not TabImpellers2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB074pumpdir4_DropDownClosed(sender As Object, e As EventArgs) Handles CB074pumpdir4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabImpellers2" Then : Exit Sub : End If
        If Not TabImpellers2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB061nrblades1_DropDownClosed(sender As Object, e As EventArgs) Handles CB061nrblades1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabImpellers2" Then : Exit Sub : End If
        If Not TabImpellers2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB062nrblades2_DropDownClosed(sender As Object, e As EventArgs) Handles CB062nrblades2.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabImpellers2" Then : Exit Sub : End If
        If Not TabImpellers2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB063nrblades3_DropDownClosed(sender As Object, e As EventArgs) Handles CB063nrblades3.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabImpellers2" Then : Exit Sub : End If
        If Not TabImpellers2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The Handles clause, not the method name, decides which control raises this event; here it is
    ''' CB064nrblades4.
    ''' </summary>
    Private Sub CB064nrblades3_DropDownClosed(sender As Object, e As EventArgs) Handles CB064nrblades4.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabImpellers2" Then : Exit Sub : End If
        If Not TabImpellers2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Baffle style handler: the selected item goes into the active design column (DsgnActive) of
    ''' AllData before focus moves on.
    ''' </summary>
    Private Sub CB027bafflestyle1_DropDownClosed(sender As Object, e As EventArgs) Handles CB027bafflestyle1.DropDownClosed
        ' While equipment is being previewed, closing a baffle list neither stores the choice nor
        ' moves focus. This check runs before the start-up checks.
        If PreviewEquipment Then : Exit Sub : End If
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabBaffles2" Then : Exit Sub : End If
        If Not TabBaffles2.ContainsFocus Then Exit Sub
        Try
            ' The four baffle style lists write rows eleven apart, one block per baffle: row = 292
            ' + 11 × (n − 1), so baffle 3 gives 292 + 22 = 314. A change to the row layout must
            ' keep all four handlers in step.
            AllData(292, DsgnActive) = sender.selecteditem
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB028bafflestyle2_DropDownClosed(sender As Object, e As EventArgs) Handles CB028bafflestyle2.DropDownClosed
        If PreviewEquipment Then : Exit Sub : End If
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabBaffles2" Then : Exit Sub : End If
        If Not TabBaffles2.ContainsFocus Then Exit Sub
        Try
            ' Baffle 2 block: 292 + 11 = 303.
            AllData(303, DsgnActive) = sender.selecteditem
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB029bafflestyle3_DropDownClosed(sender As Object, e As EventArgs) Handles CB029bafflestyle3.DropDownClosed
        If PreviewEquipment Then : Exit Sub : End If
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabBaffles2" Then : Exit Sub : End If
        If Not TabBaffles2.ContainsFocus Then Exit Sub
        Try
            ' Baffle 3 block: 292 + 22 = 314.
            AllData(314, DsgnActive) = sender.selecteditem
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB030bafflestyle4_DropDownClosed(sender As Object, e As EventArgs) Handles CB030bafflestyle4.DropDownClosed
        If PreviewEquipment Then : Exit Sub : End If
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabBaffles2" Then : Exit Sub : End If
        If Not TabBaffles2.ContainsFocus Then Exit Sub
        Try
            ' Baffle 4 block: 292 + 33 = 325.
            AllData(325, DsgnActive) = sender.selecteditem
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Solids material list handler: it moves focus only and stores nothing in AllData.
    ''' </summary>
    Private Sub CB50solidmaterialname_DropDownClosed(sender As Object, e As EventArgs) Handles CB50solidmaterialname.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabSolids" Then : Exit Sub : End If
        If Not TabSolids.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This handler has none of the start-up, programmatic-fill, tab or focus checks. Every close
    ''' of the list stores row 121 and sends a TAB, whichever tab is shown.
    ''' </summary>
    Private Sub CB348particlediacalc_DropDownClosed(sender As Object, e As EventArgs) Handles CB348particlediacalc.DropDownClosed
        Try
            ' The store comes before SendKeys, so if the store throws, no TAB is sent. sender is
            ' late bound, and the selected item object is stored as it is.
            AllData(121, DsgnActive) = sender.selecteditem
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This handler also writes row 121, guarded only by the start-up check. Values filled in by
    ''' code therefore reach AllData as well, unlike the DropDownClosed handlers, which skip
    ''' programmatic changes.
    ''' </summary>
    Private Sub CB348particlediacalc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB348particlediacalc.SelectedIndexChanged
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        ' With no item selected, SelectedItem is Nothing, so Nothing is written to row 121 of the
        ' active design.
        AllData(121, DsgnActive) = sender.selecteditem
    End Sub

    ''' <summary>
    ''' Particle diameter list handler: it moves focus only. The calculation choice is held in row
    ''' 121 by the CB348 handlers.
    ''' </summary>
    Private Sub CB051particledia_DropDownClosed(sender As Object, e As EventArgs) Handles CB051particledia.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabSolids" Then : Exit Sub : End If
        If Not TabSolids.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB283PFSVcalculate_DropDownClosed(sender As Object, e As EventArgs) Handles CB283PFSVcalculate.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabSolids" Then : Exit Sub : End If
        If Not TabSolids.ContainsFocus Then Exit Sub
        Try
            ' Row 123 of the active design takes the selected item. It is written only on a user
            ' close of the list while the Solids tab holds focus.
            AllData(123, DsgnActive) = sender.selecteditem
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Dissolution list handler: it moves focus only and stores nothing in AllData.
    ''' </summary>
    Private Sub CbSolidsDissolution_DropDownClosed(sender As Object, e As EventArgs) Handles CbSolidsDissolution.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabSolids" Then : Exit Sub : End If
        If Not TabSolids.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB80solidsafety_DropDownClosed(sender As Object, e As EventArgs) Handles CB80solidsafety.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabSolids" Then : Exit Sub : End If
        If Not TabSolids.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Gas-flow list handlers share one pattern: skip during start-up or programmatic fill, then
    ''' require the Gas Flow tab to be shown and hold focus before sending TAB.
    ''' </summary>
    Private Sub CB018processgas_DropDownClosed(sender As Object, e As EventArgs) Handles CB018processgas.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabGasFlow" Then : Exit Sub : End If
        If Not TabGasFlow.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB019gasflowunit_DropDownClosed(sender As Object, e As EventArgs) Handles CB019gasflowunit.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabGasFlow" Then : Exit Sub : End If
        If Not TabGasFlow.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB022coalescence_DropDownClosed(sender As Object, e As EventArgs) Handles CB022coalescence.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabGasFlow" Then : Exit Sub : End If
        If Not TabGasFlow.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB023viscmodelkla_DropDownClosed(sender As Object, e As EventArgs) Handles CB023viscmodelkla.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabGasFlow" Then : Exit Sub : End If
        If Not TabGasFlow.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB024gassafety_DropDownClosed(sender As Object, e As EventArgs) Handles CB024gassafety.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabGasFlow" Then : Exit Sub : End If
        If Not TabGasFlow.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CbHenri_DropDownClosed(sender As Object, e As EventArgs) Handles CbHenri.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabGasFlow" Then : Exit Sub : End If
        If Not TabGasFlow.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sparger type lists honour PreviewEquipment like the baffle lists do. They move focus only
    ''' and store nothing.
    ''' </summary>
    Private Sub CB31sparger1_DropDownClosed(sender As Object, e As EventArgs) Handles CB31sparger1.DropDownClosed
        If PreviewEquipment Then : Exit Sub : End If
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabSparger2" Then : Exit Sub : End If
        If Not TabSparger2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB31sparger2_DropDownClosed(sender As Object, e As EventArgs) Handles CB31sparger2.DropDownClosed
        If PreviewEquipment Then : Exit Sub : End If
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabSparger2" Then : Exit Sub : End If
        If Not TabSparger2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB31sparger3_DropDownClosed(sender As Object, e As EventArgs) Handles CB31sparger3.DropDownClosed
        If PreviewEquipment Then : Exit Sub : End If
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabSparger2" Then : Exit Sub : End If
        If Not TabSparger2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CB31sparger4_DropDownClosed(sender As Object, e As EventArgs) Handles CB31sparger4.DropDownClosed
        If PreviewEquipment Then : Exit Sub : End If
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabSparger2" Then : Exit Sub : End If
        If Not TabSparger2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the sparger type lists, the direction list has no PreviewEquipment check, so it still
    ''' moves focus during a preview.
    ''' </summary>
    Private Sub CB32spargerdirection1_DropDownClosed(sender As Object, e As EventArgs) Handles CB32spargerdirection1.DropDownClosed
        If Starting Or Not SuccessfulLaunch Then : Exit Sub : End If
        If InputValuesAreBeingSetProgrammatically Then : Exit Sub : End If
        If Not AppMain.TabControlProcess.SelectedTab.Name = "TabSparger2" Then : Exit Sub : End If
        If Not TabSparger2.ContainsFocus Then Exit Sub
        Try
            SendKeys.Send("{TAB}") 'transfer the screen focus as the app was crashing for selected text
        Catch ex As Exception
        End Try
    End Sub

End Class
