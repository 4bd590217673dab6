''' <summary>
''' Sets the look and state of Windows Forms controls at run time, and scales their sizes and
''' positions by a factor. Every routine takes its target as Object, so members such as enabled,
''' clear or RowStyles are resolved only when the call runs. The enable, disable and warning
''' routines pair SuspendLayout with ResumeLayout around changes to colours and text. The colours
''' come from the shared Syvivel colour values. The scaling routines multiply minimum, maximum and
''' current size, then location, by one factor, and the table and grid helpers rewrite row heights.
''' </summary>
Module InterfaceGeneral

    ''' <summary>
    ''' Passes both clearing flags through unchanged, so the caller picks the enabled or disabled
    ''' path with a single Boolean.
    ''' </summary>
    Public Sub ObjectEnableOrDisable(EnableIt As Boolean, ObjectAlias As Object, OBjectClear As Boolean, ObjectEmptyString As Boolean)
        If EnableIt = True Then
            ObjectEnable(ObjectAlias, OBjectClear, ObjectEmptyString)
        Else
            ObjectDisable(ObjectAlias, OBjectClear, ObjectEmptyString)
        End If
    End Sub


    ''' <summary>
    ''' If a late-bound member does not exist on the target, control jumps to the Catch, which still
    ''' resumes layout so the control is not left suspended.
    ''' </summary>
    Public Sub ObjectEnable(ObjectAlias As Object, OBjectClear As Boolean, ObjectEmptyString As Boolean)
        Try
            ObjectAlias.suspendlayout()

            ObjectAlias.enabled = True
            ObjectAlias.backcolor = SyvivelTBbackColor
            ObjectAlias.forecolor = SyvivelTBtextEnabledColor
            If ConvertBool(OBjectClear) Then
                ' Clear runs before text is set, so when both flags are true the text is emptied
                ' twice.
                ObjectAlias.clear()
            End If
            If ConvertBool(ObjectEmptyString) Then
                ObjectAlias.text = ""
            End If

            ObjectAlias.resumelayout()
            ' Puts the caret at the start with nothing selected.
            ObjectAlias.Select(0, 0)

        Catch
            ObjectAlias.resumelayout()
        End Try

    End Sub

    ''' <summary>
    ''' The control stays usable but shows the disabled colours, and Refresh forces an immediate
    ''' repaint in that look.
    ''' </summary>
    Public Sub ObjectEnableButWithColorsAsIfDisabled(ObjectAlias As Object, OBjectClear As Boolean, ObjectEmptyString As Boolean)
        Try
            ObjectAlias.suspendlayout()

            ObjectAlias.enabled = True
            ObjectAlias.backcolor = SyvivelTBdisabledColor
            ObjectAlias.forecolor = SyvivelTBtextDisabledColor
            If ConvertBool(OBjectClear) Then
                ObjectAlias.clear()
            End If
            If ConvertBool(ObjectEmptyString) Then
                ObjectAlias.text = ""
            End If

            ObjectAlias.Select(0, 0)
            ObjectAlias.resumelayout()
            ObjectAlias.refresh()

        Catch
            ObjectAlias.resumelayout()
            ObjectAlias.refresh()
        End Try

    End Sub

    ''' <summary>
    ''' There is no Try here, so any failing late-bound member raises straight to the caller.
    ''' </summary>
    Public Sub ObjectDisable(ObjectAlias As Object, ObjectClear As Boolean, ObjectEmptyString As Boolean)

        ObjectAlias.suspendlayout()

        ObjectAlias.enabled = False
        ObjectAlias.backcolor = SyvivelTBdisabledColor
        ObjectAlias.forecolor = SyvivelTBtextDisabledColor

        If ConvertBool(ObjectClear) Then
            ObjectAlias.clear()
        End If
        If ConvertBool(ObjectEmptyString) Then
            ObjectAlias.text = ""
        End If

        ObjectAlias.resumelayout()

    End Sub

    ''' <summary>
    ''' The fore colour is left unchanged, so only the background marks the warning.
    ''' </summary>
    Public Sub ObjectWarning(ObjectAlias As Object, OBjectClear As Boolean, ObjectEmptyString As Boolean)

        ' A tool strip box (the toolbar speed) has no layout to suspend.
        If TypeOf ObjectAlias Is Control Then ObjectAlias.suspendlayout()

        ObjectAlias.enabled = True
        ObjectAlias.backcolor = SyvivelTBwarningColor
        If ConvertBool(OBjectClear) Then
            ObjectAlias.clear()
        End If
        If ConvertBool(ObjectEmptyString) Then
            ObjectAlias.text = ""
        End If

        If TypeOf ObjectAlias Is Control Then ObjectAlias.resumelayout()

    End Sub


    Public Sub ObjectSetEnabledColors(ObjectAlias As Object)
        ObjectAlias.backcolor = SyvivelTBbackColor
        ObjectAlias.forecolor = SyvivelTBtextEnabledColor
    End Sub

    Public Sub ObjectSetDisabledColors(ObjectAlias As Object)
        ObjectAlias.backcolor = SyvivelTBdisabledColor
        ObjectAlias.forecolor = SyvivelTBtextDisabledColor
    End Sub


    Public Sub ObjectScaleAndRelocate(Objekt As Object, fScale As Double)
        ObjectScale(Objekt, fScale)
        ObjectRelocate(Objekt, fScale)
    End Sub
    Public Sub ObjectScaleAndRelocateTLP(Objekt As Object, fScale As Double)
        ObjectScaleTLP(Objekt, fScale)
        ObjectRelocate(Objekt, fScale)
    End Sub

    Public Sub ObjectScale(Objekt As Object, fScale As Double)
        'SO, if you want the object to be at least 1 pixel, make sure that minimum size is at least 2 * fScale
        Dim iW As Integer = Objekt.MinimumSize.Width
        Dim iH As Integer = Objekt.MinimumSize.Height
        Dim iWX As Integer = Objekt.MaximumSize.Width
        Dim iHX As Integer = Objekt.MaximumSize.Height
        Dim iWLX As Integer = Objekt.Width
        Dim iHLX As Integer = Objekt.Height

        If fScale < 1 Then   'Taken smaller, first minimum, then maximum
            ' When shrinking, the minimum is lowered first, so the minimum never rises above the
            ' old maximum, and the maximum is then lowered while staying at or above the new
            ' minimum. Example: fScale 0.5, minimum 40x20 becomes 20x10. A 0x0 limit means no
            ' limit and is skipped.
            If iW + iH > 0 Then Objekt.MinimumSize = New Size(fScale * iW, fScale * iH)
            If iWX + iHX > 0 Then Objekt.MaximumSize = New Size(fScale * iWX, fScale * iHX)
        Else          'Taken taller, first maximum, then minimum
            ' When growing, the maximum is raised first so that the larger minimum fits under it.
            If iWX + iHX > 0 Then Objekt.MaximumSize = New Size(fScale * iWX, fScale * iHX)
            If iW + iH > 0 Then Objekt.MinimumSize = New Size(fScale * iW, fScale * iH)
        End If

        ' The size is set after the limits, so it is held within the new range. Example: fScale
        ' 1.5 turns 200x30 into 300x45.
        Objekt.Size = New Size(fScale * iWLX, fScale * iHLX)
    End Sub

    Public Sub ObjectRelocate(Objekt As Object, fScale As Double)
        Dim iX As Integer = Objekt.Location.X
        Dim iY As Integer = Objekt.Location.Y
        ' The location is scaled from the parent's origin, for example (100,40) times 0.8 gives
        ' (80,32).
        Objekt.Location = New Point(fScale * iX, fScale * iY)
    End Sub
    Public Sub ObjectScaleTLP(Objekt As Object, fScale As Double) 'I don't like what I do, but I have no choice...
        'I try to scale the objects of major interest
        Dim iW As Integer = Objekt.MinimumSize.Width
        Dim iH As Integer = Objekt.MinimumSize.Height
        Dim iWLX As Integer = Objekt.Width
        Dim iHLX As Integer = Objekt.Height

        'Minimum size

        If iW + iH > 0 Then Objekt.MinimumSize = New Size(fScale * iW, fScale * iH)

        'Object size
        Objekt.Size = New Size(fScale * iWLX, fScale * iHLX)

        'Rows
        Dim R As RowStyle
        ' Only absolute rows with a positive height are scaled, for example 25 times 1.2 gives 30.
        ' Percent and auto rows keep their values. The maximum size is not touched.
        For Each R In Objekt.RowStyles
            If R.SizeType = SizeType.Absolute AndAlso R.Height > 0 Then
                R.Height = CInt(fScale * R.Height)
            End If
        Next

    End Sub

    Public Sub ObjectTableLayoutPanelSetAllRowHeights(Objekt As Object, RowHeight As Integer)
        Dim R As RowStyle
        For Each R In Objekt.RowStyles
            ' Every row with a positive height becomes absolute, percent rows included.
            ' Zero-height rows keep their type and height.
            If R.Height > 0 Then
                R.SizeType = SizeType.Absolute
                R.Height = RowHeight
            End If
        Next

    End Sub

    Public Sub ObjectDataGridViewSetAllRowHeights(Objekt As Object, RowHeight As Integer)
        Dim R As DataGridViewRow
        For Each R In Objekt.Rows
            ' Rows of zero height are skipped and keep their height.
            If R.Height > 0 Then
                R.Height = RowHeight
            End If
        Next
    End Sub

End Module
