' Fills the safety dropdowns on the main form from one fixed table of labels, using index ranges
' to choose which entries each dropdown gets and in what order. The programmatic-input flag is
' raised for the whole fill and then set back to the value it had before.
Imports FenviNo.AllDataToForms
Module CodeTabDesignInfo

    Public Sub FillSafetyLists()
        Dim index As Integer
        Dim safetyinfo(23) As String
        ' Saving the earlier value lets a caller that already set the flag keep it after this
        ' returns.
        Dim previousSettingState As Boolean = InputValuesAreBeingSetProgrammatically

        InputValuesAreBeingSetProgrammatically = True

        safetyinfo(0) = "No Safety Concerns"
        safetyinfo(1) = "Acid (Low pH)"
        safetyinfo(2) = "Base (High pH)"
        safetyinfo(3) = "Biohazard"
        safetyinfo(4) = "Controlled Substance"
        safetyinfo(5) = "Corrosive"
        safetyinfo(6) = "Environmental Hazard"
        safetyinfo(7) = "Explosive"
        safetyinfo(8) = "Flammable"
        safetyinfo(9) = "Health Hazard"
        safetyinfo(10) = "Neurotoxic"
        safetyinfo(11) = "Poisonous"
        safetyinfo(12) = "Safety Hazard"
        safetyinfo(13) = "Toxic"
        ' Slot 14 falls outside every range used below (15, 0–13, 16–23), so it never reaches any
        ' list.
        safetyinfo(14) = ""
        safetyinfo(15) = "See MSDS"
        safetyinfo(16) = "ATEX External Zone: 2G"
        safetyinfo(17) = "ATEX External Zone: 3G"
        safetyinfo(18) = "ATEX External Zone: 2D"
        safetyinfo(19) = "ATEX External Zone: 3D"
        safetyinfo(20) = "ATEX Internal Zone: 2G"
        safetyinfo(21) = "ATEX Internal Zone: 3G"
        safetyinfo(22) = "ATEX Internal Zone: 2D"
        safetyinfo(23) = "ATEX Internal Zone: 3D"

        ' Clearing first means calling this again rebuilds the lists instead of adding duplicate
        ' entries.
        AppMain.CB014safetyliquid1.Items.Clear()
        AppMain.CB017safetyliquid2.Items.Clear()
        AppMain.CB80solidsafety.Items.Clear()
        AppMain.CB024gassafety.Items.Clear()
        ' This one-pass loop puts "See MSDS" at position 0, so entries 0–13 land at positions
        ' 1–14, giving 15 items in each of the four lists.
        For index = 15 To 15
            AppMain.CB014safetyliquid1.Items.Add(safetyinfo(index))
            AppMain.CB017safetyliquid2.Items.Add(safetyinfo(index))
            AppMain.CB80solidsafety.Items.Add(safetyinfo(index))
            AppMain.CB024gassafety.Items.Add(safetyinfo(index))
        Next index


        For index = 0 To 13
            AppMain.CB014safetyliquid1.Items.Add(safetyinfo(index))
            AppMain.CB017safetyliquid2.Items.Add(safetyinfo(index))
            AppMain.CB80solidsafety.Items.Add(safetyinfo(index))
            AppMain.CB024gassafety.Items.Add(safetyinfo(index))
        Next index

        AppMain.CbAddNote1.Items.Clear()
        AppMain.CbAddNote2.Items.Clear()
        ' In the note lists the eight ATEX zones take positions 0–7, "See MSDS" goes at 8, and
        ' entries 0–13 follow at 9–22, giving 23 items.
        For index = 16 To 23
            AppMain.CbAddNote1.Items.Add(safetyinfo(index))
            AppMain.CbAddNote2.Items.Add(safetyinfo(index))
        Next index

        index = 15
        AppMain.CbAddNote1.Items.Add(safetyinfo(index))
        AppMain.CbAddNote2.Items.Add(safetyinfo(index))

        For index = 0 To 13
            AppMain.CbAddNote1.Items.Add(safetyinfo(index))
            AppMain.CbAddNote2.Items.Add(safetyinfo(index))
        Next index

        InputValuesAreBeingSetProgrammatically = previousSettingState
    End Sub
End Module
