' Handles input events on the main form's design controls and writes each change into the active
' design's column of AllData. The four heat-transfer radio buttons store the whole group at once,
' then set the caption of the tube-resistance checkbox and rerun CalculateAndLVupdate. The
' head-shape radio buttons and the text boxes use a focus pairing: GotFocus saves the current
' value in oldinputtekst, and Leave puts the new value in newinputtekst before passing the control
' and a row number to InvoerBoolean or InvoerString. The single-line text boxes store only when
' their value changed, while the two multi-line boxes store on every Leave; both kinds rewrite the
' report file only on a change and only while the report tab is showing. Because oldinputtekst is
' a single shared field, a Leave handler compares against the value saved by the control that last
' got focus.
Option Strict Off
Option Explicit On



Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form

#Region "Right tab: Heat Transfer System"
    ''' <summary>
    ''' Writes the whole radio group to rows 204 to 207, not just the clicked button, so the four
    ''' stored flags always mirror the group. With helical coils picked, the rows become True,
    ''' False, False, False.
    ''' </summary>
    Private Sub RB021helicalcoils_click(sender As Object, e As EventArgs) Handles RB021helicalcoils.Click
        'RB021CC: Heat transfer system: Helical coils, tubes
        AllData(204, DsgnActive) = RB021helicalcoils.Checked
        AllData(205, DsgnActive) = RB022verticaltubes.Checked
        AllData(206, DsgnActive) = RB023platecoils.Checked
        AllData(207, DsgnActive) = RB024corkscrews.Checked

        ' sender is typed Object, so .checked is resolved at run time, which Option Strict Off
        ' allows. The checkbox caption then follows CalcTubeHTRes for the active design: True
        ' shows "Calculate" and False shows "Specify". The checkbox's own checked state is left
        ' unchanged.
        If sender.checked Then
            AppMain.CbCalcTubeHTresistance.Enabled = True
            If CalcTubeHTRes(DsgnActive) Then
                AppMain.CbCalcTubeHTresistance.Text = "Calculate"
            Else
                AppMain.CbCalcTubeHTresistance.Text = "Specify"
            End If
        End If

        ' Layout of the three area labels is suspended while CalculateAndLVupdate rewrites
        ' results. It is resumed with False, so pending layout requests are not forced to run at
        ' once.
        AppMain.LB271wallarea.SuspendLayout()
        AppMain.LB272bottomarea.SuspendLayout()
        AppMain.LB273surfacearea.SuspendLayout()
        Call CalculateAndLVupdate(DsgnActive)
        AppMain.LB271wallarea.ResumeLayout(False)
        AppMain.LB272bottomarea.ResumeLayout(False)
        AppMain.LB273surfacearea.ResumeLayout(False)
    End Sub
    ''' <summary>
    ''' Same steps as the helical coils handler; the stored flags again come from reading all four
    ''' buttons, so the result does not depend on which button raised the event.
    ''' </summary>
    Private Sub RB022verticaltubes_click(sender As Object, e As EventArgs) Handles RB022verticaltubes.Click
        'RB022CC: Heat transfer system: Vertical tubes, straight, sealed
        AllData(204, DsgnActive) = RB021helicalcoils.Checked
        AllData(205, DsgnActive) = RB022verticaltubes.Checked
        AllData(206, DsgnActive) = RB023platecoils.Checked
        AllData(207, DsgnActive) = RB024corkscrews.Checked

        If sender.checked Then
            AppMain.CbCalcTubeHTresistance.Enabled = True
            If CalcTubeHTRes(DsgnActive) Then
                AppMain.CbCalcTubeHTresistance.Text = "Calculate"
            Else
                AppMain.CbCalcTubeHTresistance.Text = "Specify"
            End If
        End If

        AppMain.LB271wallarea.SuspendLayout()
        AppMain.LB272bottomarea.SuspendLayout()
        AppMain.LB273surfacearea.SuspendLayout()
        Call CalculateAndLVupdate(DsgnActive)
        AppMain.LB271wallarea.ResumeLayout(False)
        AppMain.LB272bottomarea.ResumeLayout(False)
        AppMain.LB273surfacearea.ResumeLayout(False)
    End Sub
    ''' <summary>
    ''' Same steps as the other heat-transfer handlers, leaving rows 204 to 207 as False, False,
    ''' True, False when plate coils is chosen.
    ''' </summary>
    Private Sub RB023platecoils_click(sender As Object, e As EventArgs) Handles RB023platecoils.Click
        'RB023CC: Heat transfer system: Plate coils
        AllData(204, DsgnActive) = RB021helicalcoils.Checked
        AllData(205, DsgnActive) = RB022verticaltubes.Checked
        AllData(206, DsgnActive) = RB023platecoils.Checked
        AllData(207, DsgnActive) = RB024corkscrews.Checked

        If sender.checked Then
            AppMain.CbCalcTubeHTresistance.Enabled = True
            If CalcTubeHTRes(DsgnActive) Then
                AppMain.CbCalcTubeHTresistance.Text = "Calculate"
            Else
                AppMain.CbCalcTubeHTresistance.Text = "Specify"
            End If
        End If

        AppMain.LB271wallarea.SuspendLayout()
        AppMain.LB272bottomarea.SuspendLayout()
        AppMain.LB273surfacearea.SuspendLayout()
        Call CalculateAndLVupdate(DsgnActive)
        AppMain.LB271wallarea.ResumeLayout(False)
        AppMain.LB272bottomarea.ResumeLayout(False)
        AppMain.LB273surfacearea.ResumeLayout(False)
    End Sub
    ''' <summary>
    ''' Same steps as the other three handlers, with one extra call at the end.
    ''' </summary>
    Private Sub RB024corkscrews_click(sender As Object, e As EventArgs) Handles RB024corkscrews.Click
        'RB024CC: Heat transfer system: Corkscrews
        AllData(204, DsgnActive) = RB021helicalcoils.Checked
        AllData(205, DsgnActive) = RB022verticaltubes.Checked
        AllData(206, DsgnActive) = RB023platecoils.Checked
        AllData(207, DsgnActive) = RB024corkscrews.Checked

        If sender.checked Then
            AppMain.CbCalcTubeHTresistance.Enabled = True
            If CalcTubeHTRes(DsgnActive) Then
                AppMain.CbCalcTubeHTresistance.Text = "Calculate"
            Else
                AppMain.CbCalcTubeHTresistance.Text = "Specify"
            End If
        End If
        AppMain.LB271wallarea.SuspendLayout()
        AppMain.LB272bottomarea.SuspendLayout()
        AppMain.LB273surfacearea.SuspendLayout()
        Call CalculateAndLVupdate(DsgnActive)
        AppMain.LB271wallarea.ResumeLayout(False)
        AppMain.LB272bottomarea.ResumeLayout(False)
        AppMain.LB273surfacearea.ResumeLayout(False)

        ' Only this handler calls VisibilityHTRForm, and it runs after the recalculation and after
        ' layout has been resumed.
        Call VisibilityHTRForm()
    End Sub

#End Region

    ''' <summary>
    ''' Stores the button's checked flag at row 369, then recalculates. Top shapes use odd rows and
    ''' bottom shapes even rows, so straight, rounded and flared pair up as 369/370, 371/372 and
    ''' 373/374.
    ''' </summary>
    Private Sub RB051dttopstraight_leave(sender As Object, e As EventArgs) Handles RB051dttopstraight.Leave
        ' Unlike the text boxes, there is no comparison with the value saved on GotFocus, so every
        ' Leave stores the flag and recalculates.
        newinputtekst = sender.checked
        Call InvoerBoolean(sender, 369)
        Call CalculateAndLVupdate(DsgnActive)
    End Sub

    ''' <summary>
    ''' Saves the checked state on entry into the shared oldinputtekst field.
    ''' </summary>
    Private Sub RB051dttopstraight_gotfocus(sender As Object, e As EventArgs) Handles RB051dttopstraight.GotFocus
        oldinputtekst = sender.checked
    End Sub

    ''' <summary>
    ''' Top rounded head, stored at row 371.
    ''' </summary>
    Private Sub RB052dttoprounded_leave(sender As Object, e As EventArgs) Handles RB052dttoprounded.Leave
        newinputtekst = sender.checked
        Call InvoerBoolean(sender, 371)
        Call CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub RB052dttoprounded_gotfocus(sender As Object, e As EventArgs) Handles RB052dttoprounded.GotFocus
        oldinputtekst = sender.Text
    End Sub
    ''' <summary>
    ''' Bottom straight head, stored at row 370, the partner of row 369.
    ''' </summary>
    Private Sub RB054dtbottomstraight_leave(sender As Object, e As EventArgs) Handles RB054dtbottomstraight.Leave
        newinputtekst = sender.checked
        Call InvoerBoolean(sender, 370)
        Call CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub RB054dtbottomstraight_gotfocus(sender As Object, e As EventArgs) Handles RB054dtbottomstraight.GotFocus
        oldinputtekst = sender.checked
    End Sub
    ''' <summary>
    ''' Bottom rounded head, stored at row 372.
    ''' </summary>
    Private Sub RB055dtbottomrounded_leave(sender As Object, e As EventArgs) Handles RB055dtbottomrounded.Leave
        newinputtekst = sender.checked
        Call InvoerBoolean(sender, 372)
        Call CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub RB055dtbottomrounded_gotfocus(sender As Object, e As EventArgs) Handles RB055dtbottomrounded.GotFocus
        oldinputtekst = sender.checked
    End Sub
    ''' <summary>
    ''' Bottom flared head, stored at row 374.
    ''' </summary>
    Private Sub RB056dtbottomflared_leave(sender As Object, e As EventArgs) Handles RB056dtbottomflared.Leave
        newinputtekst = sender.checked
        Call InvoerBoolean(sender, 374)
        Call CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub RB056dtbottomflared_gotfocus(sender As Object, e As EventArgs) Handles RB056dtbottomflared.GotFocus
        oldinputtekst = sender.checked
    End Sub
    ''' <summary>
    ''' Top flared head, stored at row 373.
    ''' </summary>
    Private Sub RB057dttopflared_leave(sender As Object, e As EventArgs) Handles RB057dttopflared.Leave
        newinputtekst = sender.checked
        Call InvoerBoolean(sender, 373)
        Call CalculateAndLVupdate(DsgnActive)
    End Sub

    Private Sub RB057dttopflared_gotfocus(sender As Object, e As EventArgs) Handles RB057dttopflared.GotFocus
        oldinputtekst = sender.checked
    End Sub
    ''' <summary>
    ''' The comparison is trimmed, so adding or removing only leading or trailing spaces counts as
    ''' no change: nothing is stored and the report is not rewritten. For example, old "Tank A" and
    ''' new "Tank A  " are equal after Trim.
    ''' </summary>
    Private Sub TB001projectname_leave(sender As Object, e As EventArgs) Handles TB001projectname.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then

        Else
            ' The project name uses row 16; the location, customer, designer, vessel and mixer
            ' boxes follow the same rule at rows 17 to 21.
            Call InvoerString(sender, 16)
            ' The report file is rewritten only when the selected tab on the right is the report
            ' list.
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
                Call WriteReportFile(DsgnActive)
            End If
        End If
    End Sub

    Private Sub TB001projectname_gotfocus(sender As Object, e As EventArgs) Handles TB001projectname.GotFocus
        oldinputtekst = sender.Text
        Try
            ' Select(0, 0) puts the caret at the start with nothing highlighted, so tabbing in
            ' does not select the whole name. Any exception is swallowed so that focus handling
            ' cannot fail.
            AppMain.TB001projectname.Select(0, 0)
        Catch
        End Try

    End Sub
    Private Sub TB002location_leave(sender As Object, e As EventArgs) Handles TB002location.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then

        Else
            Call InvoerString(sender, 17)
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
                Call WriteReportFile(DsgnActive)
            End If
        End If
    End Sub

    Private Sub TB002location_gotfocus(sender As Object, e As EventArgs) Handles TB002location.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TB003customer_leave(sender As Object, e As EventArgs) Handles TB003customer.Leave
        newinputtekst = sender.Text

        ' Same trimmed-change rule as the project name, with storage at row 18.
        If Trim(newinputtekst) = Trim(oldinputtekst) Then

        Else
            Call InvoerString(sender, 18)
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
                Call WriteReportFile(DsgnActive)
            End If
        End If
    End Sub

    Private Sub TB003customer_gotfocus(sender As Object, e As EventArgs) Handles TB003customer.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TB004designer_leave(sender As Object, e As EventArgs) Handles TB004designer.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then

        Else
            Call InvoerString(sender, 19)
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
                Call WriteReportFile(DsgnActive)
            End If
        End If
    End Sub

    Private Sub TB004designer_gotfocus(sender As Object, e As EventArgs) Handles TB004designer.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TB005vesselmanufacturer_leave(sender As Object, e As EventArgs) Handles TB005vesselmanufacturer.Leave
        newinputtekst = sender.Text
        ' Same rule, with storage at row 20.
        If Trim(newinputtekst) = Trim(oldinputtekst) Then

        Else
            Call InvoerString(sender, 20)
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
                Call WriteReportFile(DsgnActive)
            End If
        End If
    End Sub

    Private Sub TB005vesselmanufacturer_gotfocus(sender As Object, e As EventArgs) Handles TB005vesselmanufacturer.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TB006mixermanufacturer_leave(sender As Object, e As EventArgs) Handles TB006mixermanufacturer.Leave
        newinputtekst = sender.Text
        ' Same rule, with storage at row 21.
        If Trim(newinputtekst) = Trim(oldinputtekst) Then

        Else
            Call InvoerString(sender, 21)
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
                Call WriteReportFile(DsgnActive)
            End If
        End If
    End Sub

    Private Sub TB006mixermanufacturer_gotfocus(sender As Object, e As EventArgs) Handles TB006mixermanufacturer.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TB007projectdescription_leave(sender As Object, e As EventArgs) Handles TB007projectdescription.Leave
        newinputtekst = sender.Text
        ' The comparison is untrimmed, so a change in trailing spaces or line breaks alone counts
        ' as a change and triggers a report rewrite when that tab is showing.
        If newinputtekst <> oldinputtekst Then
            ' Line breaks become the "[NL]" token, with the CR LF pair replaced first so "a" CR LF
            ' "b" gives "a[NL]b" rather than "a[NL][NL]b". Lone CR and then lone LF are handled
            ' after it. A step runs whenever its break occurs anywhere in the text, including at
            ' position 0.
            If newinputtekst.Contains(ControlChars.NewLine) And newinputtekst.IndexOf(ControlChars.NewLine) >= 0 Then
                newinputtekst = newinputtekst.Replace(ControlChars.NewLine, "[NL]")
            End If
            If newinputtekst.Contains(vbCr) And newinputtekst.IndexOf(vbCr) >= 0 Then
                newinputtekst = newinputtekst.Replace(vbCr, "[NL]")
            End If
            If newinputtekst.Contains(vbLf) And newinputtekst.IndexOf(vbLf) >= 0 Then
                newinputtekst = newinputtekst.Replace(vbLf, "[NL]")
            End If
            ' Only newinputtekst holds the converted text; the box's own Text still contains the
            ' real line breaks.
            Call InvoerString(sender, 22)
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
                Call WriteReportFile(DsgnActive)
            End If
        Else
            ' Even when nothing changed, the text is converted and stored again at row 22, but the
            ' report file is not rewritten.
            If newinputtekst.Contains(ControlChars.NewLine) And newinputtekst.IndexOf(ControlChars.NewLine) >= 0 Then
                newinputtekst = newinputtekst.Replace(ControlChars.NewLine, "[NL]")
            End If
            If newinputtekst.Contains(vbCr) And newinputtekst.IndexOf(vbCr) >= 0 Then
                newinputtekst = newinputtekst.Replace(vbCr, "[NL]")
            End If
            If newinputtekst.Contains(vbLf) And newinputtekst.IndexOf(vbLf) >= 0 Then
                newinputtekst = newinputtekst.Replace(vbLf, "[NL]")
            End If
            Call InvoerString(sender, 22)
        End If
    End Sub

    Private Sub TB007projectdescription_gotfocus(sender As Object, e As EventArgs) Handles TB007projectdescription.GotFocus
        oldinputtekst = sender.Text
        Try
            ' Leaves the caret at the top of the multi-line text instead of selecting all of it;
            ' exceptions are swallowed.
            sender.Select(0, 0)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Works like the project description: untrimmed comparison, line-break conversion, storage at
    ''' row 27 in both branches, and a report rewrite only on a change. For example, "x" LF "y" CR
    ''' "z" first becomes "x" LF "y[NL]z" after the CR step, then "x[NL]y[NL]z" after the LF step.
    ''' </summary>
    Private Sub TB009UserNotes_leave(sender As Object, e As EventArgs) Handles TB009UserNotes.Leave
        newinputtekst = sender.Text
        If newinputtekst <> oldinputtekst Then
            If newinputtekst.Contains(ControlChars.NewLine) And newinputtekst.IndexOf(ControlChars.NewLine) >= 0 Then
                newinputtekst = newinputtekst.Replace(ControlChars.NewLine, "[NL]")
            End If
            If newinputtekst.Contains(vbCr) And newinputtekst.IndexOf(vbCr) >= 0 Then
                newinputtekst = newinputtekst.Replace(vbCr, "[NL]")
            End If
            If newinputtekst.Contains(vbLf) And newinputtekst.IndexOf(vbLf) >= 0 Then
                newinputtekst = newinputtekst.Replace(vbLf, "[NL]")
            End If
            Call InvoerString(sender, 27)
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
                Call WriteReportFile(DsgnActive)
            End If
        Else
            ' Unchanged text is still converted here, so row 27 receives the "[NL]" form on every
            ' Leave.
            If newinputtekst.Contains(ControlChars.NewLine) And newinputtekst.IndexOf(ControlChars.NewLine) >= 0 Then
                newinputtekst = newinputtekst.Replace(ControlChars.NewLine, "[NL]")
            End If
            If newinputtekst.Contains(vbCr) And newinputtekst.IndexOf(vbCr) >= 0 Then
                newinputtekst = newinputtekst.Replace(vbCr, "[NL]")
            End If
            If newinputtekst.Contains(vbLf) And newinputtekst.IndexOf(vbLf) >= 0 Then
                newinputtekst = newinputtekst.Replace(vbLf, "[NL]")
            End If
            ' Stored again even when unchanged, without touching the report file.
            Call InvoerString(sender, 27)
        End If
    End Sub

    Private Sub TB009UserNotes_gotfocus(sender As Object, e As EventArgs) Handles TB009UserNotes.GotFocus
        ' Saves the raw text, with its real line breaks, for comparison with the box's Text on
        ' Leave.
        oldinputtekst = sender.Text
        Try
            sender.Select(0, 0)
        Catch ex As Exception
        End Try
    End Sub

End Class
