''' <summary>
''' Validates text or checkbox edits and writes them into the AllData table, in the column for the
''' active design (DsgnActive). Every handler except InvoerBoolean reads the shared newinputtekst
''' and oldinputtekst strings, so the caller must set both before calling. On a real change, each
''' handler calls UndoMakeCopy before it writes to AllData. When MetricUnits is False, numeric
''' handlers convert the typed value to stored units with the offset and factor from
''' AllDataConversion. Invalid input goes to ObjectWarning, and most handlers finish by scrolling
''' AppMain.LVdesignlist toward the active design.
''' </summary>
Public Module InterfaceInputFunctions

    Public Sub InvoerDouble(sender As Object, ADR As Integer)
        Dim xmin As Double = 0
        Dim xmax As Double = 10000000
        ' A positive offset in conversion column 1 switches this field to fixed bounds of -40 up
        ' to 2000, or up to FahrenheitFromCelsius(2000) in non-metric mode, replacing the default
        ' 0 to 10000000.
        If AllDataConversion(ADR, 1) > 0 Then
            xmin = -40
            If MetricUnits Then
                xmax = 2000
            Else
                xmax = FahrenheitFromCelsius(2000)
            End If
        End If
        ' Commas become dots before validation, so "1,5" is checked and stored as "1.5".
        newinputtekst = newinputtekst.Replace(",", ".")
        newinputtekst = Trim(newinputtekst)
        If GoedNummer(newinputtekst, xmin, xmax) Then
            sender.BackColor = SyvivelTBbackColor
            ' Re-entering the same text is accepted, but it neither writes to AllData nor takes an
            ' undo snapshot.
            If newinputtekst <> oldinputtekst Then
                UndoMakeCopy()
                If MetricUnits = False And newinputtekst <> "" Then
                    ' Stored value = (typed − offset) / factor. With offset 32 and factor 1.8,
                    ' typing 212 stores 100. Empty text skips this branch and is stored as-is.
                    Dim x = (ConvertDbl(newinputtekst) - AllDataConversion(ADR, 1)) / AllDataConversion(ADR, 0)
                    AllData(ADR, DsgnActive) = CStr(x)
                Else
                    AllData(ADR, DsgnActive) = newinputtekst
                End If
                ' These entries are mirrored within the same design: 51 to 54, 176 to 83 and 177
                ' to 84. The copy follows the write so it receives the converted value.
                If ADR = 51 Then
                    AllData(54, DsgnActive) = AllData(51, DsgnActive)
                End If
                If ADR = 176 Then
                    AllData(83, DsgnActive) = AllData(176, DsgnActive)
                End If
                If ADR = 177 Then
                    AllData(84, DsgnActive) = AllData(177, DsgnActive)
                End If
            End If
        Else
            ObjectWarning(sender, False, False)
        End If
        Try
            ' Scrolls to list row DsgnActive − 6, clamped to the item range. With DsgnActive 9 and
            ' five items, row 3 is shown. The empty Catch swallows any error from the list.
            If DsgnActive >= 6 Then AppMain.LVdesignlist.EnsureVisible(Math.Max(0, Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1)))
        Catch
        End Try
    End Sub

    Public Sub InvoerDoubleSetLimit(sender As Object, ADR As Integer, xmin As Double, xmax As Double)
        ' Validation uses the control's current text, while only newinputtekst gets the comma
        ' replacement.
        Dim Tekst As String = Trim(sender.text)
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then UndoMakeCopy()
        newinputtekst = newinputtekst.Replace(",", ".")
        ' Empty text clears the stored value only when zero lies inside [xmin, xmax]. Otherwise
        ' the empty case falls through to the next check and the old text is restored.
        If Trim(Tekst) = "" And xmin <= 0 And xmax >= 0 Then
            AllData(ADR, DsgnActive) = ""
            Exit Sub
        End If
        If Trim(Tekst) = "" Or (xmin > 0 And ConvertDbl(Tekst) <= 0) Then
            newinputtekst = oldinputtekst
            sender.text = oldinputtekst
            Exit Sub
        End If
        ' Non-numeric text, or a negative number when xmin ≥ 0, restores the old text and leaves
        ' AllData unchanged.
        If Not IsNumeric(Tekst) Or (xmin >= 0 And ConvertDbl(Tekst) < 0) Then
            newinputtekst = oldinputtekst
            sender.text = oldinputtekst
            Exit Sub
        End If
        Dim x As Double = ConvertDbl(Tekst)
        ' The limits are compared against the converted stored value, not against the number the
        ' user typed.
        If Not MetricUnits Then x = (x - AllDataConversion(ADR, 1)) / AllDataConversion(ADR, 0)
        ' An exact 0 is matched first and stored without clamping. Other values are clamped: with
        ' xmax 100, a stored value of 150 becomes "100".
        Select Case x
            Case 0
                AllData(ADR, DsgnActive) = CStr(0)
            Case Is > xmax
                AllData(ADR, DsgnActive) = CStr(xmax)
            Case Is < xmin
                AllData(ADR, DsgnActive) = CStr(xmin)
            Case Else
                AllData(ADR, DsgnActive) = CStr(x)
        End Select
    End Sub

    ''' <summary>
    ''' Same as the overload above, but it validates the text passed in Tekst instead of reading
    ''' sender.text.
    ''' </summary>
    Public Sub InvoerDoubleSetLimit(Tekst As String, sender As Object, ADR As Integer, xmin As Double, xmax As Double)
        If Trim(newinputtekst) <> Trim(oldinputtekst) Then UndoMakeCopy()
        newinputtekst = newinputtekst.Replace(",", ".")
        If Trim(Tekst) = "" And xmin <= 0 And xmax >= 0 Then
            AllData(ADR, DsgnActive) = ""
            Exit Sub
        End If
        If Trim(Tekst) = "" Or (xmin > 0 And ConvertDbl(Tekst) <= 0) Then
            newinputtekst = oldinputtekst
            sender.text = oldinputtekst
            Exit Sub
        End If
        If Not IsNumeric(Tekst) Or (xmin >= 0 And ConvertDbl(Tekst) < 0) Then
            newinputtekst = oldinputtekst
            sender.text = oldinputtekst
            Exit Sub
        End If
        Dim y As Double = ConvertDbl(Tekst)
        If Not MetricUnits Then y = (y - AllDataConversion(ADR, 1)) / AllDataConversion(ADR, 0)
        Select Case y
            Case 0
                AllData(ADR, DsgnActive) = CStr(0)
            Case Is > xmax
                AllData(ADR, DsgnActive) = CStr(xmax)
            Case Is < xmin
                AllData(ADR, DsgnActive) = CStr(xmin)
            Case Else
                AllData(ADR, DsgnActive) = CStr(y)
        End Select
    End Sub

    Public Sub InvoerDoubleLimit(sender As Object, ADR As Integer, xmin As Double, xmax As Double)
        ' For fields with a positive offset, xmin is raised to absolute zero: −459.67 in
        ' Fahrenheit or −273.15 in Celsius.
        If AllDataConversion(ADR, 1) > 0 And metricunits = False Then
            xmin = Math.Max(xmin, -459.67)
        End If
        If AllDataConversion(ADR, 1) > 0 And metricunits = True Then
            xmin = Math.Max(xmin, -273.15)
        End If
        newinputtekst = newinputtekst.Replace(",", ".")
        newinputtekst = Trim(newinputtekst)
        If GoedNummer(newinputtekst, xmin, xmax) Then
            sender.BackColor = SyvivelTBbackColor
            If newinputtekst <> oldinputtekst Then
                UndoMakeCopy()
                ' x keeps the numeric stored value so the paired entries below can be derived from
                ' it.
                Dim x As Double
                If MetricUnits = False And newinputtekst <> "" Then
                    x = (ConvertDbl(newinputtekst) - AllDataConversion(ADR, 1)) / AllDataConversion(ADR, 0)
                    AllData(ADR, DsgnActive) = CStr(x)
                Else
                    x = ConvertDbl(newinputtekst)
                    AllData(ADR, DsgnActive) = newinputtekst
                End If
                ' For 223, 241, 259 and 277, the entry seven positions higher receives
                ' PitchFromAngle(x). Only 223 formats it through PFN and also shows it in
                ' AppMain.LB243.
                If ADR = 223 Then
                    AllData(230, DsgnActive) = PFN(PitchFromAngle(x))
                    AppMain.LB243.text = AllData(230, DsgnActive)
                End If
                If ADR = 241 Then
                    AllData(248, DsgnActive) = CStr(PitchFromAngle(x))
                End If
                If ADR = 259 Then
                    AllData(266, DsgnActive) = CStr(PitchFromAngle(x))
                End If
                If ADR = 277 Then
                    AllData(284, DsgnActive) = CStr(PitchFromAngle(x))
                End If
                If ADR = 51 Then
                    AllData(54, DsgnActive) = AllData(51, DsgnActive)
                End If
                If ADR = 176 Then
                    AllData(83, DsgnActive) = AllData(176, DsgnActive)
                End If
                If ADR = 177 Then
                    AllData(84, DsgnActive) = AllData(177, DsgnActive)
                End If
            End If
        Else
            ObjectWarning(sender, False, False)
        End If
        Try
            If DsgnActive >= 6 Then AppMain.LVdesignlist.EnsureVisible(Math.Max(0, Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1)))
        Catch
        End Try
    End Sub

    Public Sub InvoerInteger(sender As Object, ADR As Integer)
        Dim ix As Integer
        Dim goed As Boolean = False
        ' Unchanged text counts as valid, but leftover non-numeric text is cleared from both the
        ' control and AllData.
        If newinputtekst = oldinputtekst Then
            goed = True
            If newinputtekst.Trim <> "" AndAlso Not IsNumeric(newinputtekst) Then
                sender.text = ""
                AllData(ADR, DsgnActive) = ""
                sender.backcolor = SyvivelTBbackColor
            End If
        Else
            newinputtekst = newinputtekst.Replace(",", ".")
            ' Changed text is accepted only if it is numeric and ConvertInt gives 0 to 1000.
            ' Anything else, including empty text, triggers ObjectWarning and leaves AllData
            ' unchanged.
            If IsNumeric(newinputtekst) Then
                ix = ConvertInt(newinputtekst)
                If ix >= 0 And ix < 1001 Then
                    UndoMakeCopy()
                    AllData(ADR, DsgnActive) = CStr(ix)
                    ' Writing the integer back makes the control show the converted number rather
                    ' than the raw typed text.
                    sender.text = ix
                    goed = True
                End If
            End If
        End If
        If goed Then
            sender.backcolor = SyvivelTBbackColor
        Else
            ObjectWarning(sender, False, False)
        End If
        Try
            If DsgnActive >= 6 Then AppMain.LVdesignlist.EnsureVisible(Math.Max(0, Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1)))
        Catch
        End Try
    End Sub

    Public Sub InvoerIntegerLimit(sender As Object, ADR As Integer, imin As Integer, imax As Integer)
        Dim ix As Integer
        Dim goed As Boolean = False
        If newinputtekst = oldinputtekst Then
            goed = True
            If newinputtekst.Trim <> "" AndAlso Not IsNumeric(newinputtekst) Then
                sender.text = ""
                AllData(ADR, DsgnActive) = ""
                sender.backcolor = SyvivelTBbackColor
            End If
        Else
            newinputtekst = newinputtekst.Replace(",", ".")
            If IsNumeric(newinputtekst) Then
                ix = ConvertInt(newinputtekst)
                ' Same flow as InvoerInteger, with an inclusive range from imin to imax instead of
                ' 0 to 1000.
                If ix >= imin And ix <= imax Then
                    UndoMakeCopy()
                    AllData(ADR, DsgnActive) = CStr(ix)
                    sender.text = ix
                    goed = True
                End If
            End If
        End If
        If goed Then
            sender.backcolor = SyvivelTBbackColor
        Else
            ObjectWarning(sender, False, False)
        End If
        Try
            If DsgnActive >= 6 Then AppMain.LVdesignlist.EnsureVisible(Math.Max(0, Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1)))
        Catch
        End Try
    End Sub

    Public Sub InvoerString(sender As Object, ADR As Integer)
        If newinputtekst <> oldinputtekst Then
            UndoMakeCopy()
            ' Entries 10 to 22 are always stored in column 6, whichever design is active, and each
            ' one is copied into ProjectInfoBackup.
            If ADR >= 10 And ADR <= 22 Then
                AllData(ADR, 6) = newinputtekst
                ProjectInfoBackup(ADR) = AllData(ADR, 6)
            Else
                AllData(ADR, DsgnActive) = newinputtekst
            End If
            ' Refreshes only the active design's list row, and only for entries that
            ' FillLVDesignListNeeded reports as shown in the list.
            If FillLVDesignListNeeded(ADR) Then UpdateOneRowInLvData(DsgnActive)
        End If
        Try
            If DsgnActive >= 6 Then AppMain.LVdesignlist.EnsureVisible(Math.Max(0, Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1)))
        Catch
        End Try
    End Sub

    Public Sub InvoerBoolean(sender As Object, ADR As Integer)
        ' The checkbox state is compared with the stored value, so an unchanged state takes no
        ' undo snapshot and writes nothing.
        If sender.checked <> ConvertBool(AllData(ADR, DsgnActive)) Then
            UndoMakeCopy()
            AllData(ADR, DsgnActive) = sender.checked
        End If
        Try
            If DsgnActive >= 6 Then AppMain.LVdesignlist.EnsureVisible(Math.Max(0, Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1)))
        Catch
        End Try
    End Sub

End Module
