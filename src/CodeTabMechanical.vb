''' <summary>
''' Sets up the mechanical tab of the main form: it shows or hides the technical-data columns and
''' fills their drop-down lists. Every routine works directly on controls of AppMainCODE.AppMain.
''' The form has columns numbered 0 to 4, and each column has its own motor-speed, voltage, cover,
''' gearbox, lubrication, paint and colour controls. Columns 2 to 4 also have drive-specific fields,
''' which stay visible while the matching DriveSet entry is active. Each Fill routine saves the
''' shared InputValuesAreBeingSetProgrammatically flag, sets it True while it rewrites the lists,
''' then puts the saved value back, so the fills can nest inside one another or inside another
''' programmatic update. FillTechnicalDataDropDownLists runs every fill in one pass and then sets
''' the caption text.
''' </summary>
Module CodeTabMechanical
    ''' <summary>
    ''' Resets the mechanical tab to a collapsed state by hiding the thickness label, the drives,
    ''' impellers and wetted-parts group boxes, and the two option checkboxes; nothing is shown
    ''' again here, so any control that must reappear has to be made visible by a later call.
    ''' </summary>
    Public Sub VisibilityMechanicalForm()
        Dim sW As Boolean
        Dim TdSet1 As Boolean, TdSet2 As Boolean, TdSet3 As Boolean, TdSet4 As Boolean
        Dim AdditionalDetailedDataVisible As Boolean
        Dim TlpColumn1Width As Integer, TlpColumn2Width As Integer
        ' sW is False at this point, so the thickness label is hidden; its later assignment of
        ' True does not affect the label.
        sW = False
        AppMainCODE.AppMain.LbThickness.Visible = sW

        '-------------------
        ' resetting group visibility

        sW = True
        ' The four column flags and the detailed-data flag all start False, matching the hidden
        ' state the rest of the routine applies.
        TdSet1 = False
        TdSet2 = False
        TdSet3 = False
        TdSet4 = False
        AdditionalDetailedDataVisible = False

        ' The base widths are scaled by the display factor and rounded by CInt, which rounds
        ' halves to even; with DispScale 1.25, 856 becomes 1070 and 266 becomes 332.5, which
        ' rounds to 332.
        TlpColumn1Width = CInt(856 * InterfaceWindowManagement.DispScale)
        TlpColumn2Width = CInt(266 * InterfaceWindowManagement.DispScale)

        'Resetting group visibility

        AppMainCODE.AppMain.GBdrives.Visible = False
        AppMainCODE.AppMain.Gbimpellers.Visible = False
        AppMainCODE.AppMain.GBwettedparts.Visible = False
        AppMainCODE.AppMain.CkAdditionalTechnicalData.Visible = False
        AppMainCODE.AppMain.CkDetailedMechanical.Visible = False

    End Sub

    ''' <summary>
    ''' Column 0 is the only column whose labels and inputs are switched together, so one call hides
    ''' or shows the whole first column, captions included.
    ''' </summary>
    Private Sub SetVisibilityTD0(ByVal Visibility As Boolean)

        AppMainCODE.AppMain.LbMdMotorSpeed0.Visible = Visibility
        AppMainCODE.AppMain.LbMdSpeedRange0.Visible = Visibility
        AppMainCODE.AppMain.LbMdVoltageHz0.Visible = Visibility
        AppMainCODE.AppMain.LbMdMotorCover0.Visible = Visibility
        AppMainCODE.AppMain.LbMdGearboxStyle0.Visible = Visibility
        AppMainCODE.AppMain.LbMdLubrication0.Visible = Visibility
        AppMainCODE.AppMain.LbMdPaintSystem0.Visible = Visibility
        AppMainCODE.AppMain.LbMdColor0.Visible = Visibility

        AppMainCODE.AppMain.CbMdMotorSpeed0.Visible = Visibility
        AppMainCODE.AppMain.TbMdSpeedRange0.Visible = Visibility
        AppMainCODE.AppMain.CbMdVoltageHz0.Visible = Visibility
        AppMainCODE.AppMain.CbMdMotorCover0.Visible = Visibility
        AppMainCODE.AppMain.CbMdGearboxStyle0.Visible = Visibility
        AppMainCODE.AppMain.CbMdLubrication0.Visible = Visibility
        AppMainCODE.AppMain.CbMdPaintSystem0.Visible = Visibility
        AppMainCODE.AppMain.CbMdColor0.Visible = Visibility

        ' Widths are reset to 149 pixels only when the column is shown; hiding leaves the current
        ' widths as they are, so a later show restores the fixed width even if the layout changed
        ' it meanwhile.
        If Visibility = True Then
            AppMainCODE.AppMain.CbMdMotorSpeed0.Width = 149
            AppMainCODE.AppMain.TbMdSpeedRange0.Width = 149
            AppMainCODE.AppMain.CbMdVoltageHz0.Width = 149
            AppMainCODE.AppMain.CbMdMotorCover0.Width = 149
            AppMainCODE.AppMain.CbMdGearboxStyle0.Width = 149
            AppMainCODE.AppMain.CbMdLubrication0.Width = 149
            AppMainCODE.AppMain.CbMdPaintSystem0.Width = 149
            AppMainCODE.AppMain.CbMdColor0.Width = 149

        End If

    End Sub

    ''' <summary>
    ''' Switches only the input controls of column 1; its captions are handled separately by
    ''' SetVisibilityTDLabels, so a caller needs both routines to show the column fully.
    ''' </summary>
    Private Sub SetVisibilityTD1(ByVal Visibility As Boolean)

        AppMainCODE.AppMain.CbMdMotorSpeed1.Visible = Visibility
        AppMainCODE.AppMain.TbMdSpeedRange1.Visible = Visibility
        AppMainCODE.AppMain.CbMdVoltageHz1.Visible = Visibility
        AppMainCODE.AppMain.CbMdMotorCover1.Visible = Visibility
        AppMainCODE.AppMain.CbMdGearboxStyle1.Visible = Visibility
        AppMainCODE.AppMain.CbMdLubrication1.Visible = Visibility
        AppMainCODE.AppMain.CbMdPaintSystem1.Visible = Visibility
        AppMainCODE.AppMain.CbMdColor1.Visible = Visibility

    End Sub

    ''' <summary>
    ''' Switches the column-2 motor inputs to the requested state, but the drive-specific fields
    ''' below can be forced visible by the drive configuration.
    ''' </summary>
    Private Sub SetVisibilityTD2(ByVal Visibility As Boolean)

        AppMainCODE.AppMain.CbMdMotorSpeed2.Visible = Visibility
        AppMainCODE.AppMain.TbMdSpeedRange2.Visible = Visibility
        AppMainCODE.AppMain.CbMdVoltageHz2.Visible = Visibility
        AppMainCODE.AppMain.CbMdMotorCover2.Visible = Visibility
        AppMainCODE.AppMain.CbMdGearboxStyle2.Visible = Visibility
        AppMainCODE.AppMain.CbMdLubrication2.Visible = Visibility
        AppMainCODE.AppMain.CbMdPaintSystem2.Visible = Visibility
        AppMainCODE.AppMain.CbMdColor2.Visible = Visibility

        ' DriveSet is indexed one lower than the column, so column 2 reads DriveSet(1,
        ' DsgnActive); when that entry is True, the drive fields stay visible even on a hide
        ' request. Visibility is passed ByVal, so this reassignment does not reach the caller.
        If DriveSet(1, DsgnActive) = True Then Visibility = True

        ' These drive fields (label, sealing, service factor, bearing span, mounting height,
        ' nozzle height, flange, flange rating, note) use the possibly overridden value; with
        ' Visibility False and DriveSet(1, DsgnActive) True, the motor inputs above are hidden
        ' while these stay shown.
        AppMainCODE.AppMain.LbMDrive2.Visible = Visibility
        AppMainCODE.AppMain.CB007sealing2.Visible = Visibility
        AppMainCODE.AppMain.CbServiceF2.Visible = Visibility
        AppMainCODE.AppMain.TbBearingSpan2.Visible = Visibility
        AppMainCODE.AppMain.TBdriveMtngHeight2.Visible = Visibility
        AppMainCODE.AppMain.TbNozzleHeight2.Visible = Visibility
        AppMainCODE.AppMain.CbFlange2.Visible = Visibility
        AppMainCODE.AppMain.CbFlangeRating2.Visible = Visibility
        AppMainCODE.AppMain.TbDriveNote2.Visible = Visibility


    End Sub

    ''' <summary>
    ''' Same pattern as column 2, applied to the column-3 controls.
    ''' </summary>
    Private Sub SetVisibilityTD3(ByVal Visibility As Boolean)

        AppMainCODE.AppMain.CbMdMotorSpeed3.Visible = Visibility
        AppMainCODE.AppMain.TbMdSpeedRange3.Visible = Visibility
        AppMainCODE.AppMain.CbMdVoltageHz3.Visible = Visibility
        AppMainCODE.AppMain.CbMdMotorCover3.Visible = Visibility
        AppMainCODE.AppMain.CbMdGearboxStyle3.Visible = Visibility
        AppMainCODE.AppMain.CbMdLubrication3.Visible = Visibility
        AppMainCODE.AppMain.CbMdPaintSystem3.Visible = Visibility
        AppMainCODE.AppMain.CbMdColor3.Visible = Visibility

        ' Column 3 checks DriveSet(2, DsgnActive), keeping the one-lower index offset.
        If DriveSet(2, DsgnActive) = True Then Visibility = True

        AppMainCODE.AppMain.LbMDrive3.Visible = Visibility
        AppMainCODE.AppMain.CB007sealing3.Visible = Visibility
        AppMainCODE.AppMain.CbServiceF3.Visible = Visibility
        AppMainCODE.AppMain.TbBearingSpan3.Visible = Visibility
        AppMainCODE.AppMain.TBdriveMtngHeight3.Visible = Visibility
        AppMainCODE.AppMain.TbNozzleHeight3.Visible = Visibility
        AppMainCODE.AppMain.CbFlange3.Visible = Visibility
        AppMainCODE.AppMain.CbFlangeRating3.Visible = Visibility
        AppMainCODE.AppMain.TbDriveNote3.Visible = Visibility


    End Sub

    ''' <summary>
    ''' Same pattern as columns 2 and 3, applied to the column-4 controls.
    ''' </summary>
    Private Sub SetVisibilityTD4(ByVal Visibility As Boolean)

        AppMainCODE.AppMain.CbMdMotorSpeed4.Visible = Visibility
        AppMainCODE.AppMain.TbMdSpeedRange4.Visible = Visibility
        AppMainCODE.AppMain.CbMdVoltageHz4.Visible = Visibility
        AppMainCODE.AppMain.CbMdMotorCover4.Visible = Visibility
        AppMainCODE.AppMain.CbMdGearboxStyle4.Visible = Visibility
        AppMainCODE.AppMain.CbMdLubrication4.Visible = Visibility
        AppMainCODE.AppMain.CbMdPaintSystem4.Visible = Visibility
        AppMainCODE.AppMain.CbMdColor4.Visible = Visibility

        ' Column 4 checks DriveSet(3, DsgnActive); an active entry keeps the drive fields below
        ' visible regardless of the argument.
        If DriveSet(3, DsgnActive) = True Then Visibility = True

        AppMainCODE.AppMain.LbMDrive4.Visible = Visibility
        AppMainCODE.AppMain.CB007sealing4.Visible = Visibility
        AppMainCODE.AppMain.CbServiceF4.Visible = Visibility
        AppMainCODE.AppMain.TbBearingSpan4.Visible = Visibility
        AppMainCODE.AppMain.TBdriveMtngHeight4.Visible = Visibility
        AppMainCODE.AppMain.TbNozzleHeight4.Visible = Visibility
        AppMainCODE.AppMain.CbFlange4.Visible = Visibility
        AppMainCODE.AppMain.CbFlangeRating4.Visible = Visibility
        AppMainCODE.AppMain.TbDriveNote4.Visible = Visibility

    End Sub

    ''' <summary>
    ''' Shows or hides the column-1 caption labels, which the per-column routines for columns 1 to 4
    ''' do not touch.
    ''' </summary>
    Private Sub SetVisibilityTDLabels(ByVal Visibility As Boolean)
        AppMainCODE.AppMain.LbMdMotorSpeed1.Visible = Visibility
        AppMainCODE.AppMain.LbMdSpeedRange1.Visible = Visibility
        AppMainCODE.AppMain.LbMdVoltageHz1.Visible = Visibility
        AppMainCODE.AppMain.LbMdMotorCover1.Visible = Visibility
        AppMainCODE.AppMain.LbMdGearboxStyle1.Visible = Visibility
        AppMainCODE.AppMain.LbMdLubrication1.Visible = Visibility
        AppMainCODE.AppMain.LbMdPaintSystem1.Visible = Visibility
        AppMainCODE.AppMain.LbMdColor1.Visible = Visibility

        ' Scrolling on the mechanical table follows the labels: when the extra captions appear,
        ' AutoScroll lets the wider layout scroll, and hiding them turns scrolling off again.
        If Visibility = True Then
            AppMainCODE.AppMain.TableMechanical.AutoScroll = True
        Else
            AppMainCODE.AppMain.TableMechanical.AutoScroll = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds every technical-data list on all columns and then sets the captions, so calling it
    ''' again replaces the list contents instead of adding duplicates.
    ''' </summary>
    Public Sub FillTechnicalDataDropDownLists()

        ' The fills are independent of one another, and each one saves and restores the
        ' programmatic-input flag itself, so their order does not affect the result.
        FillMdTdMotorSpeed()
        FillVoltageLists()
        FillCanopyList()
        FillGearBoxStyle()
        FillGearBoxLubrication()
        FillDrivePaintSystem()
        FillDrivePaintColor()
        FillFlangeStyle()
        FillFlangeRating()
        FillWettedPartsSurfaceFinish()

        ' use correct class name for the motor cover depending on AllowedFunctions
        If LicensedToProDoMix() = True Then
            AppMainCODE.AppMain.LbMdMotorCover0.Text = "Motor Canopy"
            AppMainCODE.AppMain.LbMdMotorCover1.Text = "Motor Canopy"
        Else
            AppMainCODE.AppMain.LbMdMotorCover0.Text = "Motor Cover"
            AppMainCODE.AppMain.LbMdMotorCover1.Text = "Motor Cover"
        End If

        ' These captions are assigned in code on every call, so they override any text the labels
        ' held before.
        AppMainCODE.AppMain.LbMdMotorSpeed0.Text = "Speed Control"
        AppMainCODE.AppMain.LbMdMotorSpeed1.Text = "Speed Control"
        AppMainCODE.AppMain.LbMdSpeedRange0.Text = "Speed Range"
        AppMainCODE.AppMain.LbMdSpeedRange1.Text = "Speed Range"


    End Sub

    ''' <summary>
    ''' Fills the motor-speed list of all five columns with the same four entries.
    ''' </summary>
    Public Sub FillMdTdMotorSpeed()
        Dim ipInpValuesAreBeingSetProgrammatically As Boolean
        Dim DdSpeed(4) As String
        Dim ddCnt As Integer

        ' The previous flag value is kept so that the restore at the end returns to it instead of
        ' forcing False; this keeps an outer caller that already set the flag True working. There
        ' is no Try/Finally, so the restore runs only if every step in between completes.
        ipInpValuesAreBeingSetProgrammatically = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True

        ' Index 0 holds an empty string, but the loop starts at 1, so the blank entry never
        ' reaches the list.
        DdSpeed(0) = ""
        DdSpeed(1) = "Standard"
        DdSpeed(2) = "Fixed Speed"
        DdSpeed(3) = "Variable Speed"
        DdSpeed(4) = "Dual Speed"

        ' Clearing first makes repeated calls idempotent; in a ComboBox, clearing also drops the
        ' current selection, which is one reason the flag is held True during the rebuild.
        AppMainCODE.AppMain.CbMdMotorSpeed0.Items.Clear()
        AppMainCODE.AppMain.CbMdMotorSpeed1.Items.Clear()
        AppMainCODE.AppMain.CbMdMotorSpeed2.Items.Clear()
        AppMainCODE.AppMain.CbMdMotorSpeed3.Items.Clear()
        AppMainCODE.AppMain.CbMdMotorSpeed4.Items.Clear()

        ' List positions are one less than array indexes: SelectedIndex 0 is "Standard" and
        ' SelectedIndex 3 is "Dual Speed".
        For ddCnt = 1 To 4

            AppMainCODE.AppMain.CbMdMotorSpeed0.Items.Add(DdSpeed(ddCnt))
            AppMainCODE.AppMain.CbMdMotorSpeed1.Items.Add(DdSpeed(ddCnt))
            AppMainCODE.AppMain.CbMdMotorSpeed2.Items.Add(DdSpeed(ddCnt))
            AppMainCODE.AppMain.CbMdMotorSpeed3.Items.Add(DdSpeed(ddCnt))
            AppMainCODE.AppMain.CbMdMotorSpeed4.Items.Add(DdSpeed(ddCnt))

        Next

        ' Puts back the value saved on entry, so nested fills leave the flag as the outermost
        ' caller set it.
        InputValuesAreBeingSetProgrammatically = ipInpValuesAreBeingSetProgrammatically

    End Sub

    ''' <summary>
    ''' Fills the voltage/frequency list of all five columns with eight entries, skipping the blank
    ''' at index 0.
    ''' </summary>
    Public Sub FillVoltageLists()
        Dim ipInpValuesAreBeingSetProgrammatically As Boolean

        Dim DdVoltage(8) As String
        Dim ddCnt As Integer

        ipInpValuesAreBeingSetProgrammatically = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True

        DdVoltage(0) = ""
        DdVoltage(1) = "115/230V"
        DdVoltage(2) = "220V/50Hz"
        DdVoltage(3) = "230V/60Hz"
        DdVoltage(4) = "380V/50Hz"
        DdVoltage(5) = "400V/50Hz"
        DdVoltage(6) = "400V/60Hz"
        DdVoltage(7) = "415V/50Hz"
        DdVoltage(8) = "440V/60Hz"

        ' Only the column-0 list gets a 20-item drop-down height; the lists of columns 1 to 4 keep
        ' their existing setting.
        AppMainCODE.AppMain.CbMdVoltageHz0.MaxDropDownItems = 20
        AppMainCODE.AppMain.CbMdVoltageHz0.Items.Clear()
        AppMainCODE.AppMain.CbMdVoltageHz1.Items.Clear()
        AppMainCODE.AppMain.CbMdVoltageHz2.Items.Clear()
        AppMainCODE.AppMain.CbMdVoltageHz3.Items.Clear()
        AppMainCODE.AppMain.CbMdVoltageHz4.Items.Clear()

        ' SelectedIndex 0 maps to "115/230V" and SelectedIndex 7 to "440V/60Hz".
        For ddCnt = 1 To 8

            AppMainCODE.AppMain.CbMdVoltageHz0.Items.Add(DdVoltage(ddCnt))
            AppMainCODE.AppMain.CbMdVoltageHz1.Items.Add(DdVoltage(ddCnt))
            AppMainCODE.AppMain.CbMdVoltageHz2.Items.Add(DdVoltage(ddCnt))
            AppMainCODE.AppMain.CbMdVoltageHz3.Items.Add(DdVoltage(ddCnt))
            AppMainCODE.AppMain.CbMdVoltageHz4.Items.Add(DdVoltage(ddCnt))
        Next


        InputValuesAreBeingSetProgrammatically = ipInpValuesAreBeingSetProgrammatically

    End Sub


    ''' <summary>
    ''' Fills the motor-cover list of all five columns with six entries, skipping the blank at index
    ''' 0.
    ''' </summary>
    Public Sub FillCanopyList()
        Dim ipInpValuesAreBeingSetProgrammatically As Boolean
        Dim DdMotorCanopy(6) As String
        Dim ddCnt As Integer

        ipInpValuesAreBeingSetProgrammatically = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True

        DdMotorCanopy(0) = ""
        DdMotorCanopy(1) = "None"
        DdMotorCanopy(2) = "Class IP55"
        DdMotorCanopy(3) = "Class IP65"
        DdMotorCanopy(4) = "Class IP66"
        DdMotorCanopy(5) = "Class IP67"
        DdMotorCanopy(6) = "Class IP69"

        ' As with voltage, only column 0 gets the taller drop-down.
        AppMainCODE.AppMain.CbMdMotorCover0.MaxDropDownItems = 20
        AppMainCODE.AppMain.CbMdMotorCover0.Items.Clear()
        AppMainCODE.AppMain.CbMdMotorCover1.Items.Clear()
        AppMainCODE.AppMain.CbMdMotorCover2.Items.Clear()
        AppMainCODE.AppMain.CbMdMotorCover3.Items.Clear()
        AppMainCODE.AppMain.CbMdMotorCover4.Items.Clear()
        ' SelectedIndex 0 is "None" and SelectedIndex 5 is the last class entry.
        For ddCnt = 1 To 6

            AppMainCODE.AppMain.CbMdMotorCover0.Items.Add(DdMotorCanopy(ddCnt))
            AppMainCODE.AppMain.CbMdMotorCover1.Items.Add(DdMotorCanopy(ddCnt))
            AppMainCODE.AppMain.CbMdMotorCover2.Items.Add(DdMotorCanopy(ddCnt))
            AppMainCODE.AppMain.CbMdMotorCover3.Items.Add(DdMotorCanopy(ddCnt))
            AppMainCODE.AppMain.CbMdMotorCover4.Items.Add(DdMotorCanopy(ddCnt))
        Next


        InputValuesAreBeingSetProgrammatically = ipInpValuesAreBeingSetProgrammatically
    End Sub

    ''' <summary>
    ''' Fills the gearbox-style list of all five columns with seventeen entries, skipping the blank
    ''' at index 0.
    ''' </summary>
    Public Sub FillGearBoxStyle()
        Dim ipInpValuesAreBeingSetProgrammatically As Boolean
        Dim DdGearbox(17) As String
        Dim ddCnt As Integer

        ipInpValuesAreBeingSetProgrammatically = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True

        DdGearbox(0) = ""
        DdGearbox(1) = "Belt Drive"
        DdGearbox(2) = "Bevel Axis"
        DdGearbox(3) = "Coaxial Gears"
        DdGearbox(4) = "Direct Drive"
        DdGearbox(5) = "Double Reduction"
        DdGearbox(6) = "Drill"
        DdGearbox(7) = "Helical Gears"
        DdGearbox(8) = "Helical/Spiral Bevel"
        DdGearbox(9) = "In-Line"
        DdGearbox(10) = "Parallel Axis"
        DdGearbox(11) = "Parallel Shaft"
        DdGearbox(12) = "Planetary Gears"
        DdGearbox(13) = "Portable"
        DdGearbox(14) = "Right Angle"
        DdGearbox(15) = "Single Reduction"
        DdGearbox(16) = "Triple Reduction"
        DdGearbox(17) = "Worm Gears"

        ' With MaxDropDownItems set to 20, all seventeen entries fit in the column-0 drop-down at
        ' once; other columns keep their own setting and may need to scroll.
        AppMainCODE.AppMain.CbMdGearboxStyle0.MaxDropDownItems = 20
        AppMainCODE.AppMain.CbMdGearboxStyle0.Items.Clear()
        AppMainCODE.AppMain.CbMdGearboxStyle1.Items.Clear()
        AppMainCODE.AppMain.CbMdGearboxStyle2.Items.Clear()
        AppMainCODE.AppMain.CbMdGearboxStyle3.Items.Clear()
        AppMainCODE.AppMain.CbMdGearboxStyle4.Items.Clear()
        ' SelectedIndex runs from 0 ("Belt Drive") to 16 ("Worm Gears").
        For ddCnt = 1 To 17

            AppMainCODE.AppMain.CbMdGearboxStyle0.Items.Add(DdGearbox(ddCnt))
            AppMainCODE.AppMain.CbMdGearboxStyle1.Items.Add(DdGearbox(ddCnt))
            AppMainCODE.AppMain.CbMdGearboxStyle2.Items.Add(DdGearbox(ddCnt))
            AppMainCODE.AppMain.CbMdGearboxStyle3.Items.Add(DdGearbox(ddCnt))
            AppMainCODE.AppMain.CbMdGearboxStyle4.Items.Add(DdGearbox(ddCnt))
        Next

        InputValuesAreBeingSetProgrammatically = ipInpValuesAreBeingSetProgrammatically

    End Sub

    ''' <summary>
    ''' Fills the lubrication list of all five columns with three entries; the drop-down height is
    ''' not changed here.
    ''' </summary>
    Public Sub FillGearBoxLubrication()
        Dim ipInpValuesAreBeingSetProgrammatically As Boolean
        Dim DdLubrication(3) As String
        Dim ddCnt As Integer

        ipInpValuesAreBeingSetProgrammatically = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True

        DdLubrication(0) = ""
        DdLubrication(1) = "Standard"
        DdLubrication(2) = "Synthetic Oil"
        DdLubrication(3) = "Mineral Oil"

        AppMainCODE.AppMain.CbMdLubrication0.Items.Clear()
        AppMainCODE.AppMain.CbMdLubrication1.Items.Clear()
        AppMainCODE.AppMain.CbMdLubrication2.Items.Clear()
        AppMainCODE.AppMain.CbMdLubrication3.Items.Clear()
        AppMainCODE.AppMain.CbMdLubrication4.Items.Clear()
        ' SelectedIndex 0 is "Standard", 1 is "Synthetic Oil" and 2 is "Mineral Oil".
        For ddCnt = 1 To 3

            AppMainCODE.AppMain.CbMdLubrication0.Items.Add(DdLubrication(ddCnt))
            AppMainCODE.AppMain.CbMdLubrication1.Items.Add(DdLubrication(ddCnt))
            AppMainCODE.AppMain.CbMdLubrication2.Items.Add(DdLubrication(ddCnt))
            AppMainCODE.AppMain.CbMdLubrication3.Items.Add(DdLubrication(ddCnt))
            AppMainCODE.AppMain.CbMdLubrication4.Items.Add(DdLubrication(ddCnt))
        Next

        InputValuesAreBeingSetProgrammatically = ipInpValuesAreBeingSetProgrammatically
    End Sub


    ''' <summary>
    ''' Fills the paint-system list of all five columns with nine entries, skipping the blank at
    ''' index 0.
    ''' </summary>
    Public Sub FillDrivePaintSystem()

        Dim ipInpValuesAreBeingSetProgrammatically As Boolean
        Dim DdPaintSys(9) As String
        Dim ddCnt As Integer

        ipInpValuesAreBeingSetProgrammatically = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True

        DdPaintSys(0) = ""
        DdPaintSys(1) = "Standard"
        DdPaintSys(2) = "C1"
        DdPaintSys(3) = "C2"
        DdPaintSys(4) = "C3"
        DdPaintSys(5) = "C4"
        DdPaintSys(6) = "C5"
        DdPaintSys(7) = "C5-I"
        DdPaintSys(8) = "C5-M"
        DdPaintSys(9) = "CX"

        ' Only the column-0 paint-system list gets the 20-item drop-down height.
        AppMainCODE.AppMain.CbMdPaintSystem0.MaxDropDownItems = 20
        AppMainCODE.AppMain.CbMdPaintSystem0.Items.Clear()
        AppMainCODE.AppMain.CbMdPaintSystem1.Items.Clear()
        AppMainCODE.AppMain.CbMdPaintSystem2.Items.Clear()
        AppMainCODE.AppMain.CbMdPaintSystem3.Items.Clear()
        AppMainCODE.AppMain.CbMdPaintSystem4.Items.Clear()
        For ddCnt = 1 To 9

            AppMainCODE.AppMain.CbMdPaintSystem0.Items.Add(DdPaintSys(ddCnt))
            AppMainCODE.AppMain.CbMdPaintSystem1.Items.Add(DdPaintSys(ddCnt))
            AppMainCODE.AppMain.CbMdPaintSystem2.Items.Add(DdPaintSys(ddCnt))
            AppMainCODE.AppMain.CbMdPaintSystem3.Items.Add(DdPaintSys(ddCnt))
            AppMainCODE.AppMain.CbMdPaintSystem4.Items.Add(DdPaintSys(ddCnt))
        Next

        InputValuesAreBeingSetProgrammatically = ipInpValuesAreBeingSetProgrammatically

    End Sub

    ''' <summary>
    ''' Fills the paint-colour list of all five columns with nine entries, skipping the blank at
    ''' index 0.
    ''' </summary>
    Public Sub FillDrivePaintColor()

        Dim ipInpValuesAreBeingSetProgrammatically As Boolean
        Dim DdPaintColor(9) As String
        Dim ddCnt As Integer

        ipInpValuesAreBeingSetProgrammatically = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True

        DdPaintColor(0) = ""
        DdPaintColor(1) = "Standard"
        DdPaintColor(2) = "Blue"
        DdPaintColor(3) = "Green"
        DdPaintColor(4) = "Orange"
        DdPaintColor(5) = "Red"
        DdPaintColor(6) = "White"
        DdPaintColor(7) = "Yellow"
        DdPaintColor(8) = "RAL 5010"
        DdPaintColor(9) = "RAL 6017"

        ' Only the column-0 colour list gets the 20-item drop-down height.
        AppMainCODE.AppMain.CbMdColor0.MaxDropDownItems = 20
        AppMainCODE.AppMain.CbMdColor0.Items.Clear()
        AppMainCODE.AppMain.CbMdColor1.Items.Clear()
        AppMainCODE.AppMain.CbMdColor2.Items.Clear()
        AppMainCODE.AppMain.CbMdColor3.Items.Clear()
        AppMainCODE.AppMain.CbMdColor4.Items.Clear()
        For ddCnt = 1 To 9

            AppMainCODE.AppMain.CbMdColor0.Items.Add(DdPaintColor(ddCnt))
            AppMainCODE.AppMain.CbMdColor1.Items.Add(DdPaintColor(ddCnt))
            AppMainCODE.AppMain.CbMdColor2.Items.Add(DdPaintColor(ddCnt))
            AppMainCODE.AppMain.CbMdColor3.Items.Add(DdPaintColor(ddCnt))
            AppMainCODE.AppMain.CbMdColor4.Items.Add(DdPaintColor(ddCnt))
        Next

        InputValuesAreBeingSetProgrammatically = ipInpValuesAreBeingSetProgrammatically
    End Sub

    ''' <summary>
    ''' Fills the flange-size list of columns 1 to 4 only; column 0 has no flange list here. Unlike
    ''' the motor lists, the array has no blank slot.
    ''' </summary>
    Public Sub FillFlangeStyle()
        Dim ipInpValuesAreBeingSetProgrammatically As Boolean
        Dim DdFlange(19) As String
        Dim ddCnt As Integer

        ipInpValuesAreBeingSetProgrammatically = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True

        DdFlange(0) = "DN100"
        DdFlange(1) = "DN125"
        DdFlange(2) = "DN150"
        DdFlange(3) = "DN200"
        DdFlange(4) = "DN250"
        DdFlange(5) = "DN300"
        DdFlange(6) = "DN350"
        DdFlange(7) = "DN400"
        DdFlange(8) = "DN450"
        DdFlange(9) = "DN500"
        DdFlange(10) = "2 inch"
        DdFlange(11) = "3 inch"
        DdFlange(12) = "4 inch"
        DdFlange(13) = "6 inch"
        DdFlange(14) = "8 inch"
        DdFlange(15) = "10 inch"
        DdFlange(16) = "12 inch"
        DdFlange(17) = "14 inch"
        DdFlange(18) = "20 inch"
        DdFlange(19) = "24 inch"

        AppMainCODE.AppMain.CbFlange1.Items.Clear()
        AppMainCODE.AppMain.CbFlange2.Items.Clear()
        AppMainCODE.AppMain.CbFlange3.Items.Clear()
        AppMainCODE.AppMain.CbFlange4.Items.Clear()
        ' The loop starts at 0, so list position and array index match: SelectedIndex 0 is
        ' "DN100", 10 is "2 inch" and 19 is "24 inch".
        For ddCnt = 0 To 19

            AppMainCODE.AppMain.CbFlange1.Items.Add(DdFlange(ddCnt))
            AppMainCODE.AppMain.CbFlange2.Items.Add(DdFlange(ddCnt))
            AppMainCODE.AppMain.CbFlange3.Items.Add(DdFlange(ddCnt))
            AppMainCODE.AppMain.CbFlange4.Items.Add(DdFlange(ddCnt))
        Next

        InputValuesAreBeingSetProgrammatically = ipInpValuesAreBeingSetProgrammatically
    End Sub

    ''' <summary>
    ''' Fills the flange-rating list of columns 1 to 4 with seven entries and no blank slot.
    ''' </summary>
    Public Sub FillFlangeRating()
        Dim ipInpValuesAreBeingSetProgrammatically As Boolean
        Dim DdFlangeRating(6) As String
        Dim ddCnt As Integer

        ipInpValuesAreBeingSetProgrammatically = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True

        DdFlangeRating(0) = "PN6"
        DdFlangeRating(1) = "PN10"
        DdFlangeRating(2) = "PN16"
        DdFlangeRating(3) = "PN20"
        DdFlangeRating(4) = "B16.5 #150"
        DdFlangeRating(5) = "B16.5 #300"
        DdFlangeRating(6) = "B16.5 #400"

        AppMainCODE.AppMain.CbFlangeRating1.Items.Clear()
        AppMainCODE.AppMain.CbFlangeRating2.Items.Clear()
        AppMainCODE.AppMain.CbFlangeRating3.Items.Clear()
        AppMainCODE.AppMain.CbFlangeRating4.Items.Clear()
        ' Starting at 0 keeps SelectedIndex equal to the array index, from "PN6" at 0 to the last
        ' B16.5 entry at 6.
        For ddCnt = 0 To 6

            AppMainCODE.AppMain.CbFlangeRating1.Items.Add(DdFlangeRating(ddCnt))
            AppMainCODE.AppMain.CbFlangeRating2.Items.Add(DdFlangeRating(ddCnt))
            AppMainCODE.AppMain.CbFlangeRating3.Items.Add(DdFlangeRating(ddCnt))
            AppMainCODE.AppMain.CbFlangeRating4.Items.Add(DdFlangeRating(ddCnt))
        Next

        InputValuesAreBeingSetProgrammatically = ipInpValuesAreBeingSetProgrammatically
    End Sub

    ''' <summary>
    ''' Fills the single surface-finish list, which is not repeated per column, with twenty entries,
    ''' skipping the blank at index 0.
    ''' </summary>
    Public Sub FillWettedPartsSurfaceFinish()
        Dim ipInpValuesAreBeingSetProgrammatically As Boolean
        Dim DdSurfaceFinish(20) As String
        Dim ddCnt As Integer

        ipInpValuesAreBeingSetProgrammatically = InputValuesAreBeingSetProgrammatically
        InputValuesAreBeingSetProgrammatically = True

        DdSurfaceFinish(0) = ""
        DdSurfaceFinish(1) = "None"
        DdSurfaceFinish(2) = "Electropolished"
        DdSurfaceFinish(3) = "Glass Lined"
        DdSurfaceFinish(4) = "Passivated"
        DdSurfaceFinish(5) = "Polished"
        DdSurfaceFinish(6) = "Polished Welds"
        DdSurfaceFinish(7) = "Sanitary"
        DdSurfaceFinish(8) = "Satin"
        DdSurfaceFinish(9) = "Satin / Polished Welds"
        DdSurfaceFinish(10) = "Smooth"
        DdSurfaceFinish(11) = "Standard"
        DdSurfaceFinish(12) = "Epoxy Coated"
        DdSurfaceFinish(13) = "PVC Coated"
        DdSurfaceFinish(14) = "Rubber Coated"
        DdSurfaceFinish(15) = "ECTEFE / Haylar"
        DdSurfaceFinish(16) = "ETFE / Teflon"
        DdSurfaceFinish(17) = "FEP / Teflon"
        DdSurfaceFinish(18) = "PFA / Teflon"
        DdSurfaceFinish(19) = "PTFE / Teflon"
        DdSurfaceFinish(20) = "PVDF / Kynar"

        AppMainCODE.AppMain.CbMdSurfaceFinish.Items.Clear()
        ' SelectedIndex is one less than the array index: 0 is "None", 10 is "Standard" and 19 is
        ' "PVDF / Kynar".
        For ddCnt = 1 To 20

            AppMainCODE.AppMain.CbMdSurfaceFinish.Items.Add(DdSurfaceFinish(ddCnt))
        Next

        InputValuesAreBeingSetProgrammatically = ipInpValuesAreBeingSetProgrammatically
    End Sub

    Public Sub SetMechanicalTlpColumWidths(ByVal fscale As Double)
    End Sub


End Module
