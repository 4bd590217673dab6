Module InterfaceStringFunctions


    Public Function CharacterCount(ByVal Tekst As String, ByVal CharToCount As String) As Integer
        '  Tel aantal letters/tekens in een string "Tekst"
        ' Geen error handling!!
        Dim AantalCharacters As Integer
        ' Counts characters removed, so a multi-character CharToCount gives occurrences times its
        ' length, e.g. "a--b--c" with "--" gives 4. An empty CharToCount makes Replace throw.
        AantalCharacters = Tekst.Length - Tekst.Replace(CharToCount, "").Length

        Return AantalCharacters
    End Function

    Public Function CleanString(ByVal Tekst As String) As String
        '  Clean string - remove spaces and tabs
        Tekst = Tekst.Replace(" ", String.Empty)
        Tekst = Tekst.Replace(Chr(9), String.Empty)

        Return Tekst
    End Function
    Public Function CleanStringUpper(ByVal Tekst As String) As String
        '  Clean string, remove spaces and tabs, to upper case
        Tekst = Tekst.Replace(" ", String.Empty)
        Tekst = Tekst.Replace(Chr(9), String.Empty)
        Tekst = Tekst.ToUpper()

        Return Tekst
    End Function
    Public Function ConvertDbl(ByVal TempTekst As String) As Double
        ' Convert string to double or return zero
        ' This function replaces comma by full point
        ' Check for number, catch errors
        If TempTekst = Nothing Then
            Return 0 ' Return default value
        ElseIf TempTekst.Trim() = "" Or TempTekst.ToUpper().Contains("NAN") Or TempTekst.ToUpper().Contains("INF") Then
            Return 0 ' Return default value
        Else
            TempTekst = TempTekst.Replace(",", ".")
            ' "(%)" must go before "%", or the brackets would stay behind and the value would not
            ' be numeric.
            TempTekst = TempTekst.Replace("(%)", "")
            TempTekst = TempTekst.Replace("%", "")
            Try
                If IsNumeric(TempTekst) Then
                    Return CDbl(TempTekst)
                Else
                    Return 0
                End If
            Catch
                Return 0

            End Try
        End If
    End Function
    Public Function ConvertInt(ByVal TempTekst As String) As Integer
        ' Convert string to integer or return zero
        ' This function replaces comma by full point
        ' Check for number, catch errors
        If TempTekst = Nothing Then
            Return 0 ' Return default value
        ElseIf TempTekst.Trim() = "" Or TempTekst.ToUpper().Contains("NAN") Or TempTekst.ToUpper().Contains("INF") Then
            Return 0 ' Return default value
        Else
            TempTekst = TempTekst.Replace(",", ".")
            Try
                If IsNumeric(TempTekst) Then
                    ' CInt rounds halves to the nearest even value, and out-of-range values throw
                    ' OverflowException, which returns 0.
                    Return CInt(TempTekst)
                Else
                    Return 0
                End If
            Catch
                Return 0

            End Try
        End If
    End Function
    Public Function ConvertBool(ByVal TempTekst As String) As Boolean
        ' Convert string to boolean or return zero
        If TempTekst = Nothing Then Return False ' Return default value

        TempTekst = TempTekst.Trim()

        If TempTekst = "" Or TempTekst.ToUpper().Contains("NAN") Or TempTekst.ToUpper().Contains("INF") Then
            Return False ' Return default value
        Else

            ' Eventueel hier uw eigen woorden toevoegen die u eventueel conversie True wilt laten uitvoeren.
            ' Hieronder neem ik TRUE en YES
            If UCase(TempTekst) = "TRUE" Or UCase(TempTekst) = "YES" Then
                Return True
            Else
                Try
                    ' CBool also accepts numeric strings, e.g. "0" gives False and "2" gives True.
                    ' Any other text throws and returns False.
                    Return CBool(TempTekst)
                Catch ex As Exception
                    Return False
                End Try
            End If
        End If
    End Function
    Public Function GoedNummer(ByVal Tekst As String, ByVal MinVal As Double, ByVal MaxVal As Double) As Boolean
        ' Nagaan of een string een double is en of de double tussen meegegeven grenzen ligt
        ' Retourneer TRUE indien dit het geval is, anders FALSE
        ' Geen error handling!!
        Dim Temp As Double
        ' Only the exact case "NaN" is caught here. Tekst must not be Nothing, or Trim below
        ' throws.
        If Tekst = "NaN" Then Return False
        'leeg string mag wel (is dan misschien een minval van 0)
        If Tekst.Trim = "" Then Return True
        Tekst = Tekst.Replace(",", ".")
        If IsNumeric(Tekst) Then
            Temp = ConvertDbl(Tekst)
            ' Both bounds are inclusive.
            If Temp >= MinVal And Temp <= MaxVal Then
                GoedNummer = True
            Else
                ' niet tussen grenzen, toch ongeldig
                GoedNummer = False
            End If
        Else
            ' Geen nummer, dan ook ongeldig
            GoedNummer = False
        End If
    End Function

    Public Function OddNumber(ByVal nummer As Long) As Boolean
        ' Mod keeps the sign, so -3 Mod 2 is -1. Testing for non-zero keeps negative numbers
        ' correct.
        If nummer Mod 2 <> 0 Then
            OddNumber = True
        Else
            OddNumber = False
        End If
    End Function
    Public Function EvenNumber(ByVal nummer As Long) As Boolean
        If nummer Mod 2 <> 0 Then
            EvenNumber = False
        Else
            ' even
            EvenNumber = True
        End If
    End Function

End Module
