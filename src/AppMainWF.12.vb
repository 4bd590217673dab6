' Event handlers that turn edits in the gas phase, kLa, holdup and shaft input controls into
' stored design data and a recalculation of the active design. Each GotFocus handler saves the
' control's current text in oldinputtekst, and the matching Leave handler compares the trimmed new
' text with it, so GotFocus must run before Leave for a change to be seen. When the text differs,
' the Leave handler passes the control and a fixed slot number to InvoerString or InvoerDouble.
' Every handler except the gas safety one then recalculates DsgnActive through DesignList, and
' inputs that feed the gas flow call CalcGasDispersion.GasFlowCalcInAllUnits first. oldinputtekst
' and newinputtekst are set by every handler here, so entering another control overwrites the
' saved text.
Option Explicit On

Imports Microsoft.Web.WebView2
Imports Microsoft.Web.WebView2.WinForms
Imports System.Drawing.Drawing2D

Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form


    '-------------------------------------------------------- EXISTING INPUT --------------------------------------------------------
    Private Sub CB019gasflowunit_leave(sender As Object, e As EventArgs) Handles CB019gasflowunit.Leave
        ' Compared with the text saved by CB019gasflowunit_gotfocus; an unchanged unit skips
        ' storing, conversion and recalculation entirely.
        newinputtekst = sender.Text
        'Note special treatment for comboboxes : sender.text rather than sender
        If Trim(newinputtekst) = Trim(oldinputtekst) Then
            'no change -------------------------------------------------------------------------------------------------------
        Else
            ' The chosen unit name is stored as text under slot 136 of the active design before
            ' the flow box is refreshed.
            InvoerString(sender, 136)
            'new 29/8/14 to properly show kg/hr etc, as only first caused updating
            If Trim(AppMain.TB055gasflow.Text) <> "" And IsNumeric(AppMain.TB055gasflow.Text) = True Then
                'changes 19/4/24 only update relevant fields
                'gas flow
                Select Case AppMain.CB019gasflowunit.Text
                    ' Each unit name maps to the slot that already holds the flow in that unit:
                    ' choosing "Mass Flow (kg/hr)" reads AllData(149, DsgnActive), passes it
                    ' through PFN and DecSepUI and shows it in TB055gasflow. The values read are
                    ' those in the slots before GasFlowCalcInAllUnits runs below, and the case
                    ' strings must match the combo box items exactly.
                    Case "Actual CFM"
                        AppMain.TB055gasflow.Text = DecSepUI(PFN(AllData(155, DsgnActive)))   'Actual CFM
                    Case "Standard CFM"
                        AppMain.TB055gasflow.Text = DecSepUI(PFN(AllData(156, DsgnActive)))   'Standard CFM
                    Case "Actual Conditions (m3/s)"
                        AppMain.TB055gasflow.Text = DecSepUI(PFN(AllData(150, DsgnActive))) 'Actual conditions m3/s
                    Case "Standard Conditions (m3/s)"
                        AppMain.TB055gasflow.Text = DecSepUI(PFN(AllData(151, DsgnActive))) 'Standard conditions m3/s
                    Case "Vol/Vol/Minute (VVM)"
                        AppMain.TB055gasflow.Text = DecSepUI(PFN(AllData(152, DsgnActive))) 'General Aeration Formula Vol/Vol/min
                    Case "Superficial Velocity (ft/s)"
                        AppMain.TB055gasflow.Text = DecSepUI(PFN(AllData(154, DsgnActive))) 'Superficial Velocity ft/s
                    Case "Superficial Velocity (m/s)"
                        AppMain.TB055gasflow.Text = DecSepUI(PFN(AllData(153, DsgnActive))) 'Superficial Velocity m/s
                    Case "Mass Flow (kg/s)"
                        AppMain.TB055gasflow.Text = DecSepUI(PFN(AllData(148, DsgnActive))) 'mass flow kg/s
                    Case "Mass Flow (kg/hr)"
                        AppMain.TB055gasflow.Text = DecSepUI(PFN(AllData(149, DsgnActive))) 'mass flow kgperhour
                    ' Any unit text outside these nine cases blanks the flow box, and that blank
                    ' then reaches slot 137.
                    Case Else
                        AppMain.TB055gasflow.Text = ""      'Unknown
                End Select
                ' Writes the displayed text back to slot 137 so the stored flow agrees with the
                ' newly chosen unit.
                AllData(137, DsgnActive) = AppMain.TB055gasflow.Text    'flow
            End If
            'changes 19/4/24 only update relevant fields end
            Call CalcGasDispersion.GasFlowCalcInAllUnits(DsgnActive)      'flow
            ' Runs after GasFlowCalcInAllUnits so the design list recalculation sees the converted
            ' flow values.
            Call DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)    'no change diffcoeff so don't need to call calculate all
        End If
    End Sub

    Private Sub CB019gasflowunit_gotfocus(sender As Object, e As EventArgs) Handles CB019gasflowunit.GotFocus
        oldinputtekst = sender.Text
        ' Unlike the other GotFocus handlers, entering the unit box also refreshes the per-unit
        ' gas flow values, not just the saved text.
        Call CalcGasDispersion.GasFlowCalcInAllUnits(DsgnActive)     'show molecular weight etc 
    End Sub

    Private Sub CB020molecularweight_leave(sender As Object, e As EventArgs) Handles CB020molecularweight.Leave
        newinputtekst = sender.text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then
            'no change -------------------------------------------------------------------------------------------------------
        Else
            ' DiffusionCstring runs only when the diffusion coefficient box holds non-numeric
            ' text, such as a blank; a numeric coefficient is left as typed.
            If Not IsNumeric(AppMain.TB057gasdiffcoeff.Text) Then
                Call DiffusionCstring(-1, True, True)     'must be run first here BEFORE invoerdouble becausenot yet reset oldtextb     '(141)       'diffusion coefficient
            End If
            'does not scale with temp, calculate based on temp
            Call InvoerDouble(sender, 140)      'mol wt
            ' Molecular weight feeds the gas flow conversions, so those are redone before the
            ' design list recalculation.
            Call CalcGasDispersion.GasFlowCalcInAllUnits(DsgnActive)     'molecular weight
            Call DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)   'only torque and agitation th per vol different
        End If
    End Sub

    Private Sub CB020molecularweight_gotfocus(sender As Object, e As EventArgs) Handles CB020molecularweight.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbKlaA_leave(sender As Object, e As EventArgs) Handles TbKlaA.Leave
        'klh acc
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then
            'no change -------------------------------------------------------------------------------------------------------
        Else
            ' The kLa boxes A, B and C store into consecutive slots 1110, 1111 and 1112 and share
            ' this check, store and recalculate pattern without any gas flow conversion.
            Call InvoerDouble(sender, 1110)      'klh acc
            Call DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TbKlaA_gotfocus(sender As Object, e As EventArgs) Handles TbKlaA.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbKlaB_leave(sender As Object, e As EventArgs) Handles TbKlaB.Leave
        'hl exponent
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then
            'no change -------------------------------------------------------------------------------------------------------
        Else
            Call InvoerDouble(sender, 1111)      'hl exponent
            Call DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TbKlaB_gotfocus(sender As Object, e As EventArgs) Handles TbKlaB.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbKlaC_leave(sender As Object, e As EventArgs) Handles TbKlaC.Leave
        'accel exponent
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then
            'no change -------------------------------------------------------------------------------------------------------
        Else
            Call InvoerDouble(sender, 1112)      'accel exponent
            Call DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TbKlaC_gotfocus(sender As Object, e As EventArgs) Handles TbKlaC.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbHldpF_leave(sender As Object, e As EventArgs) Handles TbHldpF.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then
            'no change -------------------------------------------------------------------------------------------------------
        Else
            ' The holdup boxes F, G and H use slots 1116, 1117 and 1118 and, like the kLa boxes,
            ' go straight to the design list recalculation.
            Call InvoerDouble(sender, 1116)      'hl for pvk f
            Call DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TbHldpF_gotfocus(sender As Object, e As EventArgs) Handles TbHldpF.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbHldpG_leave(sender As Object, e As EventArgs) Handles TbHldpG.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then
            'no change -------------------------------------------------------------------------------------------------------
        Else
            Call InvoerDouble(sender, 1117)      'hl for pvk g
            Call DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TbHldpG_gotfocus(sender As Object, e As EventArgs) Handles TbHldpG.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbHldpH_leave(sender As Object, e As EventArgs) Handles TbHldpH.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then
            'no change -------------------------------------------------------------------------------------------------------
        Else
            Call InvoerDouble(sender, 1118)      'hl for pvk h
            Call DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub TbHldpH_gotfocus(sender As Object, e As EventArgs) Handles TbHldpH.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub CB021gascpcvratio_leave(sender As Object, e As EventArgs) Handles CB021gascpcvratio.Leave
        'for bubble mag estimation
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then
            'no change -------------------------------------------------------------------------------------------------------
        Else
            ' Like the flow unit and molecular weight, the cp/cv ratio triggers the all-units gas
            ' flow conversion before the recalculation.
            Call InvoerDouble(sender, 143)      'cp cv ratio
            Call CalcGasDispersion.GasFlowCalcInAllUnits(DsgnActive)      'cp cv ratio
            Call DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub CB021gascpcvratio_gotfocus(sender As Object, e As EventArgs) Handles CB021gascpcvratio.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub CB022coalescence_leave(sender As Object, e As EventArgs) Handles CB022coalescence.Leave
        newinputtekst = sender.Text  'oops as string and oldinputtekst is global variable 
        ' Trimming both sides means added leading or trailing spaces alone do not count as a
        ' change, e.g. "turbulent " against "turbulent" stores nothing.
        If Trim(newinputtekst) = Trim(oldinputtekst) Then
            'no change -------------------------------------------------------------------------------------------------------
        Else
            ' Coalescence and the viscosity model are stored as text through InvoerString, in
            ' slots 144 and 145, rather than parsed as numbers.
            Call InvoerString(sender, 144)      'coalescence
            Call DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub CB022coalescence_gotfocus(sender As Object, e As EventArgs) Handles CB022coalescence.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub CB023viscmodelkla_leave(sender As Object, e As EventArgs) Handles CB023viscmodelkla.Leave
        newinputtekst = sender.Text  'oops as string and oldinputtekst is global variable 
        If Trim(newinputtekst) = Trim(oldinputtekst) Then
            'no change -------------------------------------------------------------------------------------------------------
        Else
            Call InvoerString(sender, 145)      'viscomkla
            Call DesignList.CalculateAndLVupdateNoDrawing(DsgnActive)
        End If
    End Sub

    Private Sub CB023viscmodelkla_gotfocus(sender As Object, e As EventArgs) Handles CB023viscmodelkla.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub CB024gassafety_leave(sender As Object, e As EventArgs) Handles CB024gassafety.Leave
        newinputtekst = sender.Text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then
            'no change -------------------------------------------------------------------------------------------------------
        Else
            Call InvoerString(sender, 147)      'gas phase margin of safety
            'ONLY active tab must be updated
            If AppMain.TabControlRight.SelectedTab.Name = "TabReportList" Then
                ' The margin in slot 147 triggers no design recalculation; the report file is
                ' rewritten only while TabReportList is the selected right-hand tab, so on any
                ' other tab the value is stored and nothing is refreshed.
                Call WriteReportFile(DsgnActive)
            End If
        End If
    End Sub

    Private Sub CB024gassafety_gotfocus(sender As Object, e As EventArgs) Handles CB024gassafety.GotFocus
        oldinputtekst = sender.Text
    End Sub

    Private Sub TbShaftdiameter1_leave(sender As Object, e As EventArgs) Handles TbShaftdiameter1.Leave
        'shaft diameter if shaft type 1 is defined
        newinputtekst = sender.text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then
            'no change -------------------------------------------------------------------------------------------------------
        Else
            'check if string for keyword
            If newinputtekst = "Automatic" Then
                ' The keyword test uses the untrimmed text, so "Automatic" with surrounding spaces
                ' is passed to InvoerDouble instead of InvoerString.
                Call InvoerString(sender, 410)
            Else
                Call InvoerDouble(sender, 410)
            End If
            ' Shaft inputs call CalculateAndLVupdate rather than the NoDrawing variant used by the
            ' gas, kLa and holdup handlers.
            Call DesignList.CalculateAndLVupdate(DsgnActive)      'torque and shaft loadings
        End If
    End Sub

    Private Sub TbShaftdiameter1_gotfocus(sender As Object, e As EventArgs) Handles TbShaftdiameter1.GotFocus
        oldinputtekst = sender.Text
        ' Entering the box sets the size captions from the type chosen for shaft 1; each diameter
        ' box reads its own shaft's type combo.
        Call SetShaftSizeCaptions(AppMain.CbShaftType1.Text)
    End Sub

    Private Sub TbShaftdiameter2_leave(sender As Object, e As EventArgs) Handles TbShaftdiameter2.Leave
        'shaft diameter if shaft type 2 is defined
        newinputtekst = sender.text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then
            'no change -------------------------------------------------------------------------------------------------------
        Else
            'check if string for keyword
            If newinputtekst = "Automatic" Then
                ' Shaft diameters sit 20 slots apart: 410, 430, 450 and 470 for shafts 1 to 4,
                ' with the same keyword or number choice in each.
                Call InvoerString(sender, 430)
            Else
                Call InvoerDouble(sender, 430)
            End If
            Call DesignList.CalculateAndLVupdate(DsgnActive)      'torque
        End If
    End Sub

    Private Sub TbShaftdiameter2_gotfocus(sender As Object, e As EventArgs) Handles TbShaftdiameter2.GotFocus
        oldinputtekst = sender.Text
        Call SetShaftSizeCaptions(AppMain.CbShaftType2.Text)
    End Sub

    Private Sub TbShaftdiameter3_leave(sender As Object, e As EventArgs) Handles TbShaftdiameter3.Leave
        'shaft diameter if shaft type 3 is defined
        newinputtekst = sender.text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then
            'no change -------------------------------------------------------------------------------------------------------
        Else
            'check if string for keyword
            If newinputtekst = "Automatic" Then
                Call InvoerString(sender, 450)
            Else
                Call InvoerDouble(sender, 450)
            End If
            Call DesignList.CalculateAndLVupdate(DsgnActive)      'torque
        End If
    End Sub

    Private Sub TbShaftdiameter3_gotfocus(sender As Object, e As EventArgs) Handles TbShaftdiameter3.GotFocus
        oldinputtekst = sender.Text
        Call SetShaftSizeCaptions(AppMain.CbShaftType3.Text)
    End Sub

    Private Sub TbShaftdiameter4_leave(sender As Object, e As EventArgs) Handles TbShaftdiameter4.Leave
        'shaft diameter if shaft type 4 is defined
        newinputtekst = sender.text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then
            'no change -------------------------------------------------------------------------------------------------------
        Else
            'check if string for keyword
            If newinputtekst = "Automatic" Then
                Call InvoerString(sender, 470)
            Else
                Call InvoerDouble(sender, 470)
            End If
            Call DesignList.CalculateAndLVupdate(DsgnActive)      'torque
        End If
    End Sub

    Private Sub TbShaftdiameter4_gotfocus(sender As Object, e As EventArgs) Handles TbShaftdiameter4.GotFocus
        oldinputtekst = sender.Text
        Call SetShaftSizeCaptions(AppMain.CbShaftType4.Text)
    End Sub

    Private Sub TbShaftoffbottom1_leave(sender As Object, e As EventArgs) Handles TbShaftoffbottom1.Leave
        'height of shaft 1 above the vessel bottom
        newinputtekst = sender.text
        If Trim(newinputtekst) = Trim(oldinputtekst) Then
            'no change -------------------------------------------------------------------------------------------------------
        Else
            'check if string for keyword
            If newinputtekst = "Automatic" Or newinputtekst = "Full Height" Then
                ' Two keywords are accepted here, "Automatic" and "Full Height", both stored as
                ' text in slot 411, the slot right after shaft 1's diameter at 410; any other text
                ' goes to InvoerDouble.
                Call InvoerString(sender, 411)
            Else
                Call InvoerDouble(sender, 411)
            End If
            Call DesignList.CalculateAndLVupdate(DsgnActive)      'torque
        End If
    End Sub

    Private Sub TbShaftoffbottom1_gotfocus(sender As Object, e As EventArgs) Handles TbShaftoffbottom1.GotFocus
        ' Unlike the diameter boxes, entering this box only saves the text and leaves the size
        ' captions as they are.
        oldinputtekst = sender.text
    End Sub

End Class
