''' <summary>
''' Read-only accessors over the ImpInfo table, one column per property. The (i, DI) overloads map a
''' design position to a type name through ImpellerTypeAD, then to a catalogue row through ImpID.
''' The one-index overloads under Legacy take that row directly. A non-numeric cell gives a fixed
''' default for each property.
''' </summary>
Module ArrayImpInfoCalls
    ''' <summary>
    ''' Each call resolves the row again with a scan of up to 269 names. The guarded numeric
    ''' accessors do it twice, once for IsNumeric and once for the conversion.
    ''' </summary>
    Public Function ImpName(i As Integer, DI As Integer) As String
        ' ImpellerTypeAD turns the design position into the name that ImpID searches for, and the
        ' row it returns indexes ImpInfo at column 0. When no row matches, ImpID gives 0, so this
        ' reads row 0 rather than returning the empty string that the one-index ImpName gives for
        ' 0.
        Dim Outstr As String
        Outstr = ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 0)
        Return Outstr
    End Function
    Public Function ImpAbbreviation(i As Integer, DI As Integer) As String
        Dim Outstr As String
        ' Column 1 is read from whatever row ImpID resolves. The one-index overload returns "" for
        ' row 0 instead.
        Outstr = ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 1)
        Return Outstr
    End Function
    Public Function ImpStyle(i As Integer, DI As Integer) As String
        Dim Outstr As String
        ' Column 3 is returned as raw text, with no trimming or fallback for an empty cell.
        Outstr = ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 3)
        Return Outstr
    End Function
    Public Function ImpAvailable(i As Integer, DI As Integer) As Boolean
        Dim Outbln As Boolean
        Dim VarIndex As Integer
        ' Column 7 is also what ImpAcademic reads. Any text other than exactly "TRUE" gives False
        ' here, whatever ConvertBool makes of the same cell there.
        VarIndex = 7
        ' Compared as text against "TRUE", not passed through ConvertBool as the pump-up,
        ' pump-down and OK-for-calc flags are.
        If ImpInfo(ImpID(ImpellerTypeAD(i, DI)), VarIndex) = "TRUE" Then Outbln = True Else Outbln = False
        Return Outbln
    End Function
    Public Function ImpBasePo(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' A cell that fails IsNumeric, such as empty text, yields 0, so a caller cannot tell a
        ' missing base Po from a stored zero. ImpGasCflooding and ImpGasCdispersion take this
        ' result as their Po input.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 5)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 5))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    Public Function ImpBaseNq(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' Same shape as ImpBasePo on column 6, with 0 as the fallback.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 6)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 6))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    ''' <summary>
    ''' Reads column 7, the same cell as ImpAvailable, but through ConvertBool instead of a text
    ''' comparison with "TRUE".
    ''' </summary>
    Public Function ImpAcademic(i As Integer, DI As Integer) As Boolean
        Dim Outbln As Boolean
        If ConvertBool(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 7)) Then Outbln = True Else Outbln = False
        Return Outbln
    End Function
    Public Function ImpSimilarType(i As Integer, DI As Integer) As String
        Dim Outstr As String
        ' Column 8 comes back as raw text. ImpGasCflooding compares it with "HF-W" and "HF-XW" by
        ' plain equality, so the catalogue spelling must match those literals exactly.
        Outstr = ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 8)
        Return Outstr
    End Function
    ''' <summary>
    ''' Text test against "TRUE". The pump-up and pump-down flags below use ConvertBool instead.
    ''' </summary>
    Public Function ImpPumpDirFixed(i As Integer, DI As Integer) As Boolean
        Dim Outbln As Boolean
        ' The "TRUE" test is a plain string comparison. Under the default binary Option Compare, a
        ' cell reading "True" or "true" gives False.
        If ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 9) = "TRUE" Then Outbln = True Else Outbln = False
        Return Outbln
    End Function

    Public Function ImpDfltPumpDir(i As Integer, DI As Integer) As String
        Dim Outstr As String
        ' Column 10 comes back as raw text. The meaning of its values is left to callers.
        Outstr = ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 10)
        Return Outstr
    End Function
    Public Function ImpPumpUpAvailable(i As Integer, DI As Integer) As Boolean
        ' Column 11 goes straight through ConvertBool, so ConvertBool decides how any text other
        ' than "TRUE" is read. Columns 9 and 13 use the exact text test instead.
        Dim Outbln As Boolean = ConvertBool(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 11))
        Return Outbln
    End Function
    Public Function ImpPumpDownAvailable(i As Integer, DI As Integer) As Boolean
        Dim Outbln As Boolean = ConvertBool(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 12))
        Return Outbln
    End Function
    Public Function ImpPitchVariable(i As Integer, DI As Integer) As Boolean
        Dim Outbln As Boolean
        ' Column 13 uses the exact "TRUE" test, the same as the one-index overload, so both forms
        ' agree for a given row.
        If ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 13) = "TRUE" Then Outbln = True Else Outbln = False
        Return Outbln
    End Function
    ''' <summary>
    ''' The pitch default, minimum and maximum all fall back to 1, which leaves a zero-width range
    ''' when none are stored.
    ''' </summary>
    Public Function ImpPitchDefault(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' IsNumeric gates the conversion, so an empty or text cell takes the fallback of 1 rather
        ' than whatever ConvertDbl would make of it.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 14)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 14))
        Else
            Outdbl = 1
        End If
        Return Outdbl
    End Function
    Public Function ImpPitchMin(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' Each pitch column is read on its own. Nothing here checks that the minimum stays at or
        ' below ImpPitchDefault or ImpPitchMax.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 15)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 15))
        Else
            Outdbl = 1
        End If
        Return Outdbl
    End Function
    Public Function ImpPitchMax(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' Column 16. With a stored minimum of 1.2 and no stored maximum, the minimum is 1.2 and
        ' the maximum is 1.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 16)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 16))
        Else
            Outdbl = 1
        End If
        Return Outdbl
    End Function
    Public Function ImpNbladesFixed(i As Integer, DI As Integer) As Boolean
        Dim Outbln As Boolean
        ' Column 17, read with the exact "TRUE" text test.
        If ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 17) = "TRUE" Then Outbln = True Else Outbln = False
        Return Outbln
    End Function
    ''' <summary>
    ''' Returns raw cell text, which covers entries that IsNumeric rejects.
    ''' </summary>
    Public Function ImpNbladesDefaultString(i As Integer, DI As Integer) As String
        Dim Outstr As String
        Outstr = ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 18)
        Return Outstr
    End Function
    ''' <summary>
    ''' 0 means the cell holds no numeric default. ImpNbladesDefaultString returns the raw cell for
    ''' that case.
    ''' </summary>
    Public Function ImpNbladesDefault(i As Integer, DI As Integer) As Integer
        Dim Outint As Integer
        ' IsNumeric accepts fractional text, and CInt rounds halves to even, so "2.5" gives 2 and
        ' "3.5" gives 4.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 18)) Then
            ' IsNumeric also accepts numbers outside the Integer range, such as "3000000000". CInt
            ' then raises an OverflowException instead of taking the 0 fallback.
            Outint = CInt(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 18))
        Else
            Outint = 0
        End If
        Return Outint
    End Function
    ''' <summary>
    ''' Missing limits fall back to a range of 2 to 6 blades.
    ''' </summary>
    Public Function ImpNbladesMin(i As Integer, DI As Integer) As Integer
        Dim Outint As Integer
        ' A missing default gives 0 while a missing minimum gives 2. With only the limits absent,
        ' ImpNbladesDefault can therefore fall below ImpNbladesMin.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 19)) Then
            Outint = CInt(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 19))
        Else
            Outint = 2
        End If
        Return Outint
    End Function
    Public Function ImpNbladesMax(i As Integer, DI As Integer) As Integer
        Dim Outint As Integer
        ' A stored maximum goes through the same CInt rounding and overflow path. Nothing checks
        ' it against the minimum in column 19.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 20)) Then
            Outint = CInt(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 20))
        Else
            Outint = 6
        End If
        Return Outint
    End Function
    ''' <summary>
    ''' Falls back to 0.5 when column 21 is not numeric.
    ''' </summary>
    Public Function ImpPoNbExponent(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' A stored exponent of 0 or a negative one passes through unchanged. Only non-numeric text
        ' takes the 0.5 fallback.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 21)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 21))
        Else
            Outdbl = 0.5
        End If
        Return Outdbl
    End Function
    Public Function ImpDiaFixed(i As Integer, DI As Integer) As Boolean
        Dim Outbln As Boolean
        ' Column 23 uses the exact "TRUE" test, while the neighbouring disk flag in column 22 goes
        ' through ConvertBool in its position overload.
        If ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 23) = "TRUE" Then Outbln = True Else Outbln = False
        Return Outbln
    End Function
    ''' <summary>
    ''' Missing disk values fall back to 0.67 for the default, 0.2 for the minimum and 1 for the
    ''' maximum.
    ''' </summary>
    Public Function ImpDiskDfltD(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' The three disk columns are read independently. A stored default outside a stored or
        ' fallback minimum and maximum is returned as is.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 24)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 24))
        Else
            Outdbl = 0.67
        End If
        Return Outdbl
    End Function
    Public Function ImpDiskDmin(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' With column 25 empty and column 26 holding 0.1, this returns 0.2 and ImpDiskDmax returns
        ' 0.1.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 25)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 25))
        Else
            Outdbl = 0.2
        End If
        Return Outdbl
    End Function
    Public Function ImpDiskDmax(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 26)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 26))
        Else
            Outdbl = 1
        End If
        Return Outdbl
    End Function
    Public Function ImpBladeAngleFixed(i As Integer, DI As Integer) As Boolean
        Dim Outbln As Boolean
        ' Column 27, read with the exact "TRUE" text test.
        If ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 27) = "TRUE" Then Outbln = True Else Outbln = False
        Return Outbln
    End Function
    Public Function ImpBladeAngleDflt(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' A missing default gives 0, the bottom of the 0 to 90 fallback range, rather than a
        ' middle value.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 28)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 28))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    Public Function ImpBladeAngleMin(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' Column 29, with a fallback of 0.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 29)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 29))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    ''' <summary>
    ''' A missing maximum falls back to 90, so with no stored limits the angle range is 0 to 90.
    ''' </summary>
    Public Function ImpBladeAngleMax(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 30)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 30))
        Else
            Outdbl = 90
        End If
        Return Outdbl
    End Function
    Public Function ImpBladeWidthFixed(i As Integer, DI As Integer) As Boolean
        Dim Outbln As Boolean
        ' Column 31, read with the exact "TRUE" text test.
        If ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 31) = "TRUE" Then Outbln = True Else Outbln = False
        Return Outbln
    End Function
    Public Function ImpBladeWidthDflt(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' A missing default width gives 0, which sits at the fallback minimum for this overload.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 32)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 32))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    Public Function ImpBladeWidthMin(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 33)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 33))
        Else
            ' The position overload falls back to 0 here, while the legacy form uses 0.01.
            Outdbl = 0

        End If
        Return Outdbl
    End Function
    Public Function ImpBladeWidthMax(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' Column 34. A missing maximum gives 1 in both overload sets.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 34)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 34))
        Else
            Outdbl = 1
        End If
        Return Outdbl
    End Function
    Public Function ImpfReA(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' Columns 35 to 37 hold fReA, fReB and fReC in that order. Each is resolved and converted
        ' separately.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 35)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 35))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    ''' <summary>
    ''' fReB falls back to 1, while fReA and fReC fall back to 0.
    ''' </summary>
    Public Function ImpfReB(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 36)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 36))
        Else
            Outdbl = 1
        End If
        Return Outdbl
    End Function
    Public Function ImpfReC(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 37)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 37))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    Public Function ImpfReCorrelation(i As Integer, DI As Integer) As String
        Dim Outstr As String
        ' Column 38 comes back as raw text, so how a correlation name is interpreted is up to the
        ' caller.
        Outstr = ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 38)
        Return Outstr
    End Function
    ''' <summary>
    ''' The kNjs, kBlend and kHeat coefficients all fall back to 0 when their cells are not numeric.
    ''' </summary>
    Public Function ImpkNjsA(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' Columns 39 to 42 map to kNjs A to D in order. Each accessor repeats the full
        ' position-to-row resolution.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 39)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 39))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    Public Function ImpkNjsB(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 40)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 40))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    Public Function ImpkNjsC(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 41)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 41))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    Public Function ImpkNjsD(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 42)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 42))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    Public Function ImpkBlendA(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' Columns 43 to 46 map to kBlend A to D in the same order as the kNjs group.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 43)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 43))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    Public Function ImpkBlendB(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 44)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 44))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    Public Function ImpkBlendC(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 45)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 45))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    Public Function ImpkBlendD(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 46)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 46))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    Public Function ImpkHeatA(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' kHeat spans six columns, 47 to 52, for A to F, one more than the other coefficient
        ' groups.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 47)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 47))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    Public Function ImpkHeatB(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 48)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 48))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    Public Function ImpkHeatC(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 49)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 49))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    Public Function ImpkHeatD(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 50)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 50))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    Public Function ImpkHeatE(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 51)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 51))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    Public Function ImpkHeatF(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 52)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 52))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    ''' <summary>
    ''' No IsNumeric guard, so a non-numeric cell yields whatever ConvertDbl returns for it instead
    ''' of a fixed default.
    ''' </summary>
    Public Function ImpDfltDTratio(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 53))
        Return Outdbl
    End Function
    ''' <summary>
    ''' Falls back to 10 when column 54 is not numeric.
    ''' </summary>
    Public Function ImpkMetznerOtto(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 54)) Then
            ' A stored 0 is returned as 0. Only non-numeric text takes the fallback of 10.
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 54))
        Else
            Outdbl = 10
        End If
        Return Outdbl
    End Function
    Public Function ImpDrawingAbbreviation(i As Integer, DI As Integer) As String
        Dim Outstr As String
        ' Column 55 is separate from the column 1 abbreviation that ImpAbbreviation returns, so
        ' the two can differ for one type.
        Outstr = ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 55)
        Return Outstr
    End Function

    ''' <summary>
    ''' Falls back to 0.2 when column 56 is not numeric.
    ''' </summary>
    Public Function ImpkHeightA(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' This accessor and ImpkHubOffset, DfltHoverDviscImp and ImpDfltDTratio have no one-index
        ' overload in the Legacy region.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 56)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 56))
        Else
            Outdbl = 0.2
        End If
        Return Outdbl
    End Function
    Public Function ImpkHubOffset(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' Column 57, with a fallback of 0.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 57)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 57))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    Public Function ImpfUnbaffled(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' Column 59. The legacy overload reads the same column with the same 0 fallback.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 59)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 59))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    Public Function DfltHoverDviscImp(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' Column 60. A non-numeric cell gives 0.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 60)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 60))
        Else
            Outdbl = 0
        End If
        Return Outdbl
    End Function
    Public Function ImpGasMinFr(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        ' The ImpHasDisk called in the fallback is the position overload. It resolves the row once
        ' more and reads column 22 through ConvertBool.
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 62)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 62))
        Else
            ' Disk types fall back to 0.045, all others to 0.1.
            If ImpHasDisk(i, DI) Then
                Outdbl = 0.045
            Else
                Outdbl = 0.1
            End If
        End If
        Return Outdbl
    End Function
    ''' <summary>
    ''' A numeric value in column 63 always wins. Only otherwise is the coefficient derived from
    ''' base Po and blade count.
    ''' </summary>
    Public Function ImpGasCflooding(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 63)) Then
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 63))
        Else
            ' Types similar to HF-W or HF-XW with more than three blades get twice the base
            ' coefficient, clamped to 12..20. For example, base Po 5.5 gives 60, which is clamped
            ' to 20. Base Po 1 gives 60 × (1/5.5)^0.7 ≈ 18.2. Base Po 0.5 gives about 11.2, which
            ' is raised to 12.
            If (ImpSimilarType(i, DI) = "HF-W" Or ImpSimilarType(i, DI) = "HF-XW") And ImpNrBlades(i, DI) > 3 Then
                ' VB's Or evaluates both sides, so ImpSimilarType runs twice even when the first
                ' test matches. A negative base Po makes the fractional power NaN, and Math.Min
                ' and Math.Max both return NaN for a NaN argument, so the clamp then does not
                ' apply.
                Outdbl = Math.Max(12, Math.Min(20, (60 * ((ImpBasePo(i, DI) / 5.5) ^ 0.7))))
            Else
                ' Scales 30 by (Po/5.5)^0.7, so base Po 5.5 gives 30 and 2.75 gives about 18.5. A
                ' non-numeric base Po reads as 0, which gives 0 here and 12 in the clamped branch.
                Outdbl = 30 * ((ImpBasePo(i, DI) / 5.5) ^ 0.7)
            End If
        End If
        Return Outdbl
    End Function
    Public Function ImpGasCdispersion(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        If IsNumeric(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 64)) Then
            ' No clamp is applied to the derived value, so it keeps growing with base Po. For
            ' example, Po 11 gives 0.2 × 2^0.7, about 0.32.
            Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 64))
        Else
            ' Uses the same (Po/5.5)^0.7 scaling as flooding. Base Po 5.5 gives 0.2, 2.75 gives
            ' about 0.123, and a non-numeric base Po gives 0.
            Outdbl = 0.2 * ((ImpBasePo(i, DI) / 5.5) ^ 0.7)
        End If
        Return Outdbl
    End Function
    Public Function ImpOKForSolidsSuspensionCalc(i As Integer, DI As Integer) As Boolean
        ' The four OK-for-calc flags in columns 65 to 68 go through ConvertBool in both overload
        ' sets, so the position and one-index forms agree for the same row.
        Dim Outbln As Boolean = ConvertBool(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 65))
        Return Outbln
    End Function
    Public Function ImpOKForFloatingSolidsCalc(i As Integer, DI As Integer) As Boolean
        Dim Outbln As Boolean = ConvertBool(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 66))
        Return Outbln
    End Function
    Public Function ImpOKForVortexDepthCalc(i As Integer, DI As Integer) As Boolean
        Dim Outbln As Boolean
        ' The If/Else copies ConvertBool's result unchanged, the same as the direct assignments in
        ' the neighbouring flags.
        If ConvertBool(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 67)) Then Outbln = True Else Outbln = False
        Return Outbln
    End Function
    Public Function ImpOKForGasDispersionCalc(i As Integer, DI As Integer) As Boolean
        Dim Outbln As Boolean = ConvertBool(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 68))
        Return Outbln
    End Function
    Public Function ImpPgPuCurve(i As Integer, DI As Integer) As String
        Dim Outstr As String
        ' Column 70 comes back as raw text. Which curve a value selects is left to callers.
        Outstr = ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 70)
        Return Outstr
    End Function
    ''' <summary>
    ''' Unguarded conversion with no fallback, as in ImpDfltDTratio.
    ''' </summary>
    Public Function ImpBladeAngleExponent(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 71))
        Return Outdbl
    End Function
    Public Function ImpBladeWidthExponent(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 72))
        ' Zero or negative stored values are replaced by 1, so callers always get a positive
        ' exponent.
        If Outdbl > 0 Then
            Return Outdbl
        Else
            Return 1
        End If
    End Function
    Public Function SideEnteringOK(i As Integer, DI As Integer) As Boolean
        Dim Outbln As Boolean
        ' Columns 73 to 75 go through ConvertBool here but are compared with the text "TRUE" in
        ' the one-index overloads. The two forms can therefore disagree for the same row.
        If ConvertBool(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 73)) Then Outbln = True Else Outbln = False
        Return Outbln
    End Function
    Public Function HorizontalVesselOK(i As Integer, DI As Integer) As Boolean
        Dim Outbln As Boolean
        If ConvertBool(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 74)) Then Outbln = True Else Outbln = False
        Return Outbln
    End Function
    Public Function RectangularVesselOK(i As Integer, DI As Integer) As Boolean
        Dim Outbln As Boolean
        If ConvertBool(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 75)) Then Outbln = True Else Outbln = False
        Return Outbln
    End Function
    ''' <summary>
    ''' Unguarded conversion with no fallback value.
    ''' </summary>
    Public Function ImpPoAtRe1(i As Integer, DI As Integer) As Double
        Dim Outstr As Double
        Outstr = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 76))
        Return Outstr
    End Function
    Public Function ThrustCalcMethod(i As Integer, DI As Integer) As String
        Dim Outstr As String
        ' Column 77 comes back as raw text with no fallback. An empty cell is returned as such.
        Outstr = ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 77)
        Return Outstr
    End Function
    ''' <summary>
    ''' Unguarded conversion. BladeThicknessCalcOK depends on the sign of this result.
    ''' </summary>
    Public Function BladeThicknessCalcDfltWD(i As Integer, DI As Integer) As Double
        Dim Outdbl As Double
        Outdbl = ConvertDbl(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 78))
        Return Outdbl
    End Function
    ''' <summary>
    ''' A positive default in column 78 is what enables the calculation. Zero or negative disables
    ''' it.
    ''' </summary>
    Public Function BladeThicknessCalcOK(i As Integer, DI As Integer) As Boolean
        Dim Outbln As Boolean
        ' The call to BladeThicknessCalcDfltWD repeats the whole resolution, so this flag always
        ' matches the sign of the value that accessor returns for the same position.
        If BladeThicknessCalcDfltWD(i, DI) > 0 Then Outbln = True Else Outbln = False

        Return Outbln
    End Function
#Region "Legacy"
    ''' <summary>
    ''' Linear scan of catalogue rows 1 to 269. The first row whose name matches wins, so a
    ''' duplicated name always resolves to the lower index. Rows past 269 are never found.
    ''' </summary>
    Public Function ImpID(NameImp As String) As Integer
        ' The loop variable is a catalogue row number, not the design position i that the
        ' accessors above take.
        Dim i As Integer
        ' Names are compared with =, so whether a match ignores letter case follows the project's
        ' Option Compare setting. Under the default, the comparison is binary and case-sensitive.
        For i = 1 To 269
            ' This is the one-argument overload, a direct catalogue read, so the scan never passes
            ' back through ImpellerTypeAD.
            If ImpName(i) = NameImp Then
                Return i
            End If
        Next i
        ' 0 means no match. The position accessors pass this straight on and read row 0 of
        ' ImpInfo. Only the legacy string accessors check for an index above 0.
        Return 0
    End Function
    ''' <summary>
    ''' An index of 0 or below returns an empty string without reading the table.
    ''' </summary>
    Public Function ImpName(Impindex As Integer) As String
        If Impindex > 0 Then
            Return ImpInfo(Impindex, 0)

        Else
            Return ""
        End If
    End Function
    Public Function ImpAbbreviation(Impindex As Integer) As String
        ' Negative indexes also return "", so the guard covers more than the 0 that ImpID returns
        ' on a miss.
        If Impindex > 0 Then Return ImpInfo(Impindex, 1) Else Return ""
    End Function
    Public Function ImpStyle(Impindex As Integer) As String
        If Impindex > 0 Then Return ImpInfo(Impindex, 3) Else Return ""
    End Function

    Public Function ImpAvailable(Impindex As Integer) As Boolean
        Dim IsAvailable As Boolean
        Dim VarIndex As Integer
        VarIndex = 7
        ' This uses the same text test on column 7 as the position overload, so both forms agree
        ' when they resolve to the same row.
        If ImpInfo(Impindex, VarIndex) = "TRUE" Then IsAvailable = True Else IsAvailable = False
        Return IsAvailable
    End Function
    ''' <summary>
    ''' The legacy numeric and boolean accessors have no index check. Only the string ones return ""
    ''' for an index of 0 or below.
    ''' </summary>
    Public Function ImpBasePo(ImpIndex As Integer) As Double

        ' The legacy numeric accessors return from each branch instead of setting a local. Their
        ' fallbacks match the position forms except where a comment says otherwise.
        If IsNumeric(ImpInfo(ImpIndex, 5)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 5))
        Else
            Return 0
        End If
    End Function
    Public Function ImpBaseNq(ImpIndex As Integer) As Double

        If IsNumeric(ImpInfo(ImpIndex, 6)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 6))
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' The legacy form uses the "TRUE" text test, while the position overload runs the same column
    ''' through ConvertBool.
    ''' </summary>
    Public Function ImpAcademic(ImpIndex As Integer) As Boolean
        If ImpInfo(ImpIndex, 7) = "TRUE" Then Return True Else Return False
    End Function
    Public Function ImpSimilarType(ImpIndex As Integer) As String
        If ImpIndex > 0 Then
            ' The guard returns "" for 0, the value ImpID gives when a name is not found.
            Return ImpInfo(ImpIndex, 8)
        Else
            Return ""
        End If
    End Function
    Public Function ImpPumpDirFixed(ImpIndex As Integer) As Boolean
        ' This is the same exact "TRUE" test as the position overload, so the two agree for column
        ' 9.
        If ImpInfo(ImpIndex, 9) = "TRUE" Then Return True Else Return False
    End Function
    Public Function ImpDfltPumpDir(Impindex As Integer) As String
        If Impindex > 0 Then Return ImpInfo(Impindex, 10) Else Return ""
    End Function
    Public Function ImpPumpUpAvailable(ImpIndex As Integer) As Boolean
        ' Column 11 goes through ConvertBool in both overloads, so they agree.
        Return ConvertBool(ImpInfo(ImpIndex, 11))
    End Function
    Public Function ImpPumpDownAvailable(ImpIndex As Integer) As Boolean
        Return ConvertBool(ImpInfo(ImpIndex, 12))
    End Function
    Public Function ImpPitchVariable(ImpIndex As Integer) As Boolean
        ' Column 13 uses the text test here and in the position form.
        If ImpInfo(ImpIndex, 13) = "TRUE" Then Return True Else Return False
    End Function
    Public Function ImpPitchDefault(ImpIndex As Integer) As Double
        ' The fallbacks for columns 14 to 16 are all 1, the same as in the position overloads.
        If IsNumeric(ImpInfo(ImpIndex, 14)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 14))
        Else
            Return 1
        End If
    End Function
    Public Function ImpPitchMin(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 15)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 15))
        Else
            Return 1
        End If
    End Function
    Public Function ImpPitchMax(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 16)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 16))
        Else
            Return 1
        End If
    End Function
    Public Function ImpNbladesFixed(ImpIndex As Integer) As Boolean
        ' Column 17 uses the exact "TRUE" test in both overload sets.
        If ImpInfo(ImpIndex, 17) = "TRUE" Then Return True Else Return False
    End Function
    Public Function ImpNbladesDefaultString(ImpIndex As Integer) As String
        If ImpIndex > 0 Then
            Return ImpInfo(ImpIndex, 18)
        Else
            Return ""
        End If
    End Function
    Public Function ImpNbladesDefault(ImpIndex As Integer) As Integer
        If IsNumeric(ImpInfo(ImpIndex, 18)) Then
            ' Same rounding as the position overload: CInt rounds halves to even.
            Return CInt(ImpInfo(ImpIndex, 18))
        Else
            Return 0
        End If
    End Function
    Public Function ImpNbladesMin(ImpIndex As Integer) As Integer
        If IsNumeric(ImpInfo(ImpIndex, 19)) Then
            ' This follows the same CInt path as ImpNbladesDefault, so a value outside the Integer
            ' range raises an OverflowException rather than returning 2.
            Return CInt(ImpInfo(ImpIndex, 19))
        Else
            Return 2
        End If
    End Function
    Public Function ImpNbladesMax(ImpIndex As Integer) As Integer
        If IsNumeric(ImpInfo(ImpIndex, 20)) Then
            Return CInt(ImpInfo(ImpIndex, 20))
        Else
            Return 6
        End If
    End Function
    Public Function ImpPoNbExponent(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 21)) Then
            ' A stored 0 or a negative exponent is returned unchanged. Only non-numeric text takes
            ' the 0.5 fallback.
            Return ConvertDbl(ImpInfo(ImpIndex, 21))
        Else
            Return 0.5
        End If
    End Function
    Public Function ImpHasDisk(ImpIndex As Integer) As Boolean
        ' Although defined here, this one-index form is not what ImpGasMinFr(i, DI) calls. That
        ' method uses the position overload just below.
        If ImpInfo(ImpIndex, 22) = "TRUE" Then Return True Else Return False
    End Function
    ''' <summary>
    ''' The position form goes through ConvertBool, while the legacy form above compares with
    ''' "TRUE".
    ''' </summary>
    Public Function ImpHasDisk(i As Integer, DI As Integer) As Boolean
        ' This overload resolves the row from the design position like the accessors above the
        ' region, even though it sits inside Legacy.
        If ConvertBool(ImpInfo(ImpID(ImpellerTypeAD(i, DI)), 22)) Then Return True Else Return False
    End Function
    Public Function ImpDiaFixed(ImpIndex As Integer) As Boolean
        If ImpInfo(ImpIndex, 23) = "TRUE" Then Return True Else Return False
    End Function
    Public Function ImpDiskDfltD(ImpIndex As Integer) As Double
        ' The disk fallbacks, 0.67, 0.2 and 1, are the same in both overload sets.
        If IsNumeric(ImpInfo(ImpIndex, 24)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 24))
        Else
            Return 0.67
        End If
    End Function
    Public Function ImpDiskDmin(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 25)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 25))
        Else
            Return 0.2
        End If
    End Function
    Public Function ImpDiskDmax(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 26)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 26))
        Else
            Return 1
        End If
    End Function
    Public Function ImpBladeAngleFixed(ImpIndex As Integer) As Boolean
        ' Column 27, read with the exact "TRUE" text test.
        If ImpInfo(ImpIndex, 27) = "TRUE" Then Return True Else Return False
    End Function
    Public Function ImpBladeAngleDflt(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 28)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 28))
        Else
            Return 0
        End If
    End Function
    Public Function ImpBladeAngleMin(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 29)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 29))
        Else
            Return 0
        End If
    End Function
    Public Function ImpBladeAngleMax(ImpIndex As Integer) As Double
        ' The fallbacks of 0 to 90 are the same as in the position overloads.
        If IsNumeric(ImpInfo(ImpIndex, 30)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 30))
        Else
            Return 90
        End If
    End Function
    Public Function ImpBladeWidthFixed(ImpIndex As Integer) As Boolean
        If ImpInfo(ImpIndex, 31) = "TRUE" Then Return True Else Return False
    End Function
    Public Function ImpBladeWidthDflt(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 32)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 32))
        Else
            Return 0
        End If
    End Function
    Public Function ImpBladeWidthMin(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 33)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 33))
        Else
            ' The legacy fallback is 0.01, unlike the 0 of the position overload.
            Return 0.01
        End If
    End Function
    Public Function ImpBladeWidthMax(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 34)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 34))
        Else
            Return 1
        End If
    End Function
    ''' <summary>
    ''' The fRe fallbacks of 0, 1 and 0 match the position overloads.
    ''' </summary>
    Public Function ImpfReA(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 35)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 35))
        Else
            Return 0
        End If
    End Function
    Public Function ImpfReB(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 36)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 36))
        Else
            Return 1
        End If
    End Function
    Public Function ImpfReC(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 37)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 37))
        Else
            Return 0
        End If

    End Function
    Public Function ImpfReCorrelation(ImpIndex As Integer) As String
        ' This guard is the same as in the other legacy string accessors.
        If ImpIndex > 0 Then
            Return ImpInfo(ImpIndex, 38)
        Else
            Return ""
        End If

    End Function
    Public Function ImpkNjsA(ImpIndex As Integer) As Double
        ' This overload reads the A to D kNjs coefficients from columns 39 to 42, the same as the
        ' position overloads.
        If IsNumeric(ImpInfo(ImpIndex, 39)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 39))
        Else
            Return 0
        End If
    End Function
    Public Function ImpkNjsB(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 40)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 40))
        Else
            Return 0
        End If
    End Function
    Public Function ImpkNjsC(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 41)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 41))
        Else
            Return 0
        End If
    End Function
    Public Function ImpkNjsD(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 42)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 42))
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' kBlend A to D are in columns 43 to 46, each with a 0 fallback.
    ''' </summary>
    Public Function ImpkBlendA(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 43)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 43))
        Else
            Return 0
        End If
    End Function
    Public Function ImpkBlendB(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 44)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 44))
        Else
            Return 0
        End If
    End Function
    Public Function ImpkBlendC(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 45)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 45))
        Else
            Return 0
        End If
    End Function
    Public Function ImpkBlendD(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 46)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 46))
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' kHeat A to F are in columns 47 to 52, each with a 0 fallback.
    ''' </summary>
    Public Function ImpkHeatA(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 47)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 47))
        Else
            Return 0
        End If
    End Function
    Public Function ImpkHeatB(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 48)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 48))
        Else
            Return 0
        End If
    End Function
    Public Function ImpkHeatC(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 49)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 49))
        Else
            Return 0
        End If
    End Function
    Public Function ImpkHeatD(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 50)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 50))
        Else
            Return 0
        End If
    End Function
    Public Function ImpkHeatE(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 51)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 51))
        Else
            Return 0
        End If
    End Function
    Public Function ImpkHeatF(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 52)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 52))
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Ignores ImpIndex, so every type gets the same range of 300 to 1000.
    ''' </summary>
    Public Function ImpUnbaffledReStart(ImpIndex As Integer) As Double
        Return 300
    End Function
    Public Function ImpUnbaffledReEnd(ImpIndex As Integer) As Double
        ' This also ignores its argument. No position overload exists for either bound, and
        ' neither reads ImpInfo.
        Return 1000
    End Function
    Public Function ImpkMetznerOtto(ImpIndex As Integer) As Double
        ' The fallback of 10 is the same as in the position overload.
        If IsNumeric(ImpInfo(ImpIndex, 54)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 54))
        Else
            Return 10
        End If
    End Function
    Public Function ImpDrawingAbbreviation(ImpIndex As Integer) As String
        If ImpIndex > 0 Then
            ' This guard is the same as in the other legacy string accessors.
            Return ImpInfo(ImpIndex, 55)
        Else
            Return ""
        End If
    End Function
    Public Function ImpfUnbaffled(ImpIndex As Integer) As Double
        ' Column 59, with a fallback of 0.
        If IsNumeric(ImpInfo(ImpIndex, 59)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 59))
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Fixed 0.045 fallback, whatever the disk flag says.
    ''' </summary>
    Public Function ImpGasMinFr(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 62)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 62))
        Else : Return 0.045
        End If
    End Function
    ''' <summary>
    ''' The legacy form falls back to a fixed 0.025, not the Po-scaled value that the position
    ''' overload derives.
    ''' </summary>
    Public Function ImpGasCflooding(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 63)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 63))
        Else : Return 0.025
        End If
    End Function
    ''' <summary>
    ''' Fixed 0.2 fallback, which matches the position overload only when base Po is 5.5.
    ''' </summary>
    Public Function ImpGasCdispersion(ImpIndex As Integer) As Double
        If IsNumeric(ImpInfo(ImpIndex, 64)) Then
            Return ConvertDbl(ImpInfo(ImpIndex, 64))
        Else : Return 0.2
        End If
    End Function
    Public Function ImpOKForSolidsSuspensionCalc(Impindex As Integer) As Boolean
        ' This matches the position form, since both use ConvertBool on column 65.
        Return ConvertBool(ImpInfo(Impindex, 65))
    End Function
    Public Function ImpOKForFloatingSolidsCalc(Impindex As Integer) As Boolean
        Return ConvertBool(ImpInfo(Impindex, 66))
    End Function
    Public Function ImpOKForVortexDepthCalc(Impindex As Integer) As Boolean
        Return ConvertBool(ImpInfo(Impindex, 67))
    End Function
    Public Function ImpOKForGasDispersionCalc(Impindex As Integer) As Boolean
        Return ConvertBool(ImpInfo(Impindex, 68))
    End Function
    Public Function ImpPgPuCurve(Impindex As Integer) As String
        ' This guard is the same as in the other legacy string accessors.
        If Impindex > 0 Then
            Return ImpInfo(Impindex, 70)
        Else
            Return ""
        End If
    End Function
    Public Function ImpBladeAngleExponent(Impindex As Integer) As Double
        ' The conversion has no guard, the same as the position form of ImpBladeAngleExponent.
        Return ConvertDbl(ImpInfo(Impindex, 71))
    End Function
    ''' <summary>
    ''' Same rule as the position overload: anything not above 0 becomes 1.
    ''' </summary>
    Public Function ImpBladeWidthExponent(Impindex As Integer) As Double
        Dim Output As Double
        Output = ConvertDbl(ImpInfo(Impindex, 72))
        If Output > 0 Then
            Return Output
        Else
            Return 1
        End If
    End Function
    Public Function SideEnteringOK(ImpIndex As Integer) As Boolean
        ' Under the default binary Option Compare, only the exact upper-case text counts as true
        ' for columns 73 to 75 in these one-index forms.
        If ImpInfo(ImpIndex, 73) = "TRUE" Then Return True Else Return False
    End Function
    Public Function HorizontalVesselOK(ImpIndex As Integer) As Boolean
        If ImpInfo(ImpIndex, 74) = "TRUE" Then Return True Else Return False
    End Function
    Public Function RectangularVesselOK(ImpIndex As Integer) As Boolean
        If ImpInfo(ImpIndex, 75) = "TRUE" Then Return True Else Return False
    End Function
    Public Function ImpPoAtRe1(ImpIndex As Integer) As Double
        ' The conversion has no guard, so ConvertDbl alone decides the result for a non-numeric
        ' cell.
        Return ConvertDbl(ImpInfo(ImpIndex, 76))
    End Function
    Public Function ThrustCalcMethod(ImpIndex As Integer) As String
        ' This guard is the same as in the other legacy string accessors.
        If ImpIndex > 0 Then
            Return ImpInfo(ImpIndex, 77)
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Unguarded conversion, matching the position overload.
    ''' </summary>
    Public Function BladeThicknessCalcDfltWD(ImpIndex As Integer) As Double
        Return ConvertDbl(ImpInfo(ImpIndex, 78))
    End Function
    ''' <summary>
    ''' Same rule as the position overload: enabled only when the column 78 value is positive.
    ''' </summary>
    Public Function BladeThicknessCalcOK(ImpIndex As Integer) As Boolean
        Dim Outputbln As Boolean
        ' Each call converts column 78 afresh with no cached result, so a change to ImpInfo shows
        ' up on the next call.
        If BladeThicknessCalcDfltWD(ImpIndex) > 0 Then
            Outputbln = True
        Else
            Outputbln = False
        End If

        Return Outputbln
    End Function
#End Region
End Module
