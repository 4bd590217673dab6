Imports System.Globalization
Imports System.IO

''' <summary>
''' Decides whether the application may run by checking a license key against a licensee name and
''' tracking key expiry. ValidateKey accepts a 24-character key of five dash-separated groups only
''' if it equals one rebuilt from each group's first character plus HashValue15Digits digits over
''' the name and those characters; group letters also select license type and expiry date.
''' ValidateLicenseFromForm runs this on the PanelLicenseCheck text boxes and publishes results to
''' the module's fields and labels, so LicenseFileIsValid first loads the stored name and key into
''' those boxes. A last-used date file that only moves forward also bounds expiry.
''' </summary>
Module CodePanelLicenseCheck

    Public Const CheckForLicense As Boolean = True

    ''' <summary>
    ''' Expiry text as produced by ValidateKey, such as "Mar 16, 2025", or empty for a key type
    ''' without an expiry date; ValidateLicenseFromForm parses it with the invariant culture.
    ''' </summary>
    Public LicenseExpiration As String = ""
    ''' <summary>
    ''' Last status text set by ValidateLicenseFromForm, which also copies it into the form's
    ''' message label.
    ''' </summary>
    Public LicenseMessage As String = ""
    ''' <summary>
    ''' LicenseIsValid means the key matched the licensee name; LicenseIsActive additionally
    ''' requires that the key has not expired, and it is the flag the checks below test to decide
    ''' whether the license may be used.
    ''' </summary>
    Public LicenseIsValid As Boolean = False
    Public LicenseIsActive As Boolean = False

    ''' <summary>
    ''' Only assigned when the key is valid and carries an expiry date, so it can hold a value left
    ''' over from an earlier check.
    ''' </summary>
    Public LicenseExpirationDate As Date
    ''' <summary>
    ''' Starts as today and is replaced by the date stored in the last-used file when that parses; a
    ''' value after the expiry date expires the license even if the system clock shows an earlier
    ''' day.
    ''' </summary>
    Public LastUsedDate As Date

    ''' <summary>
    ''' Trimmed licensee name, cut to 48 characters by ReadAllFromLicenseForm; SaveLicenseKeyToFile
    ''' writes it as the first line of the license file.
    ''' </summary>
    Public LicenseeName As String
    Public LicenseType As String
    ''' <summary>
    ''' Trimmed key text from the form; SaveLicenseKeyToFile writes it as the second line of the
    ''' license file.
    ''' </summary>
    Public LicenseKeyCheck As String
    ''' <summary>
    ''' Set by the type switch in ValidateKey: True for type letters A to J, which carry an encoded
    ''' expiry date, and False for N to W and for any unknown letter.
    ''' </summary>
    Public HasExpirationDateCheck As Boolean

    ''' <summary>
    ''' Customer name used by the name tests; set from the license file or the form, and by
    ''' ReadCustomerNameFromLicenseFile, which can put an error text here instead of a name.
    ''' </summary>
    Public LicensedToCustomer As String

    ''' <summary>
    ''' Sixty multipliers, indexes 0 to 59, filled by InitTables; HashValue15Digits reads indexes i
    ''' through i+5 for character position i, so its input must stay at 54 characters or fewer,
    ''' which a name capped at 48 plus five key characters does.
    ''' </summary>
    Public RandPrime(59) As Int32

    ''' <summary>
    ''' Parallel tables indexed 0 to 23: ExpireMonthText(i) is the display text of a half-month
    ''' date, ExpireMonthNumber(i) and ExpireDayNumber(i) its month and day, and ExpireKar(i) the
    ''' letter in the same position; index 4, for example, is "Mar. 16", month 3, day 16, letter E.
    ''' </summary>
    Public ExpireMonthText(23) As String
    Public ExpireMonthNumber(23) As Int32
    Public ExpireDayNumber(23) As Int32
    ''' <summary>
    ''' The letters A to Z in order, so index n holds the (n+1)th letter of the alphabet.
    ''' </summary>
    Public ExpireKar(25) As String

    ''' <summary>
    ''' When the current time is past StudentVersionExpirationDate it shows an error and ends the
    ''' process; otherwise it marks the license valid and active, hides the license-key toolbar
    ''' items and returns.
    ''' </summary>
    Public Sub CheckLicenseKey()
        Dim txt As String

        ' End stops the whole application at once, without the normal closing of forms.
        If Date.Now > StudentVersionExpirationDate Then
            txt = "This version of FenviNo Student has expired. Email support@vendor.example to get a link to an updated version."
            MessageBox.Show(txt, "Expired License", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        Else
            ' Setting both flags here makes every later test of LicenseIsActive treat this session
            ' as licensed.
            LicenseIsValid = True
            LicenseIsActive = True

            ' Hide License Key buttons
            AppMain.TgLicenseKey.Visible = False
            AppMain.ToolStripSeparator4.Visible = False

            Exit Sub
        End If

        If LicenseFileIsValid() Then
            Exit Sub
        End If

        PanelLicenseCheck.ShowDialog()
        If LicenseIsActive Then
            SaveLicenseKeyToFile()
            Exit Sub
        End If

        txt = "No valid license key found. FenviNo will now exit."
        MessageBox.Show(txt, "Invalid License Key", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End
    End Sub

    ''' <summary>
    ''' Writes the licensee name on the first line and the key on the second, the layout that
    ''' LicenseFileIsValid and ReadCustomerNameFromLicenseFile read back; it uses LicenseeName and
    ''' LicenseKeyCheck, so ReadAllFromLicenseForm, via ValidateLicenseFromForm, must have run
    ''' before it.
    ''' </summary>
    Public Sub SaveLicenseKeyToFile()
        If File.Exists(PathFenviNoLicense) Then
            File.Delete(PathFenviNoLicense)
        End If

        Dim OutputFile As New StreamWriter(PathFenviNoLicense)
        OutputFile.WriteLine(LicenseeName)
        OutputFile.WriteLine(LicenseKeyCheck)
        ' Close flushes the two written lines to the file before the writer is disposed.
        OutputFile.Close()
        OutputFile.Dispose()
    End Sub

    ''' <summary>
    ''' Copies the stored name and key into the form's text boxes and runs ValidateLicenseFromForm,
    ''' which reads only those boxes; returns True only when the key matched and is not expired, and
    ''' for such a license also runs the per-computer checks.
    ''' </summary>
    Public Function LicenseFileIsValid() As Boolean
        Dim LicenseeNameRead As String = ""
        Dim LicenseKeyRead As String = ""
        Dim Tekst As String
        Dim LicenseeNameBackup As String
        Dim LicenseKeyBackup As String
        ' This local result hides the module-level LicenseIsValid inside the function; the module
        ' field is still set, separately, by ValidateLicenseFromForm.
        Dim LicenseIsValid = False

        If Not File.Exists(PathFenviNoLicense) Then
            LicenseIsValid = False
        Else
            ' The current form text is kept so it can be put back if reading or validating the
            ' file throws.
            LicenseeNameBackup = PanelLicenseCheck.TbLicensee.Text
            LicenseKeyBackup = PanelLicenseCheck.TbLicenseKey.Text
            Try
                Dim InputFile As New StreamReader(PathFenviNoLicense)
                ' ReadLine returns Nothing when the file has fewer lines than expected; the Trim
                ' calls below then throw, and the Catch restores the saved text and reports the
                ' file as invalid.
                Tekst = InputFile.ReadLine
                LicenseeNameRead = Tekst
                Tekst = InputFile.ReadLine
                LicenseKeyRead = Tekst
                InputFile.Close()
                InputFile.Dispose()

                PanelLicenseCheck.TbLicensee.Text = LicenseeNameRead.Trim
                ' Stores the name as read, untrimmed; ValidateLicenseFromForm replaces it with the
                ' trimmed name when the key is valid.
                LicensedToCustomer = LicenseeNameRead
                PanelLicenseCheck.TbLicenseKey.Text = LicenseKeyRead.Trim

                ' Works on the text boxes just filled, so the file's name and key go through
                ' exactly the same checks as typed input.
                ValidateLicenseFromForm()
                ' A key that matches but has expired leaves LicenseIsActive False, so such a file
                ' counts as not valid here.
                If LicenseIsActive Then
                    LicenseIsValid = True
                Else
                    LicenseIsValid = False
                End If
            Catch ex As Exception
                PanelLicenseCheck.TbLicensee.Text = LicenseeNameBackup
                LicensedToCustomer = LicenseeNameBackup
                PanelLicenseCheck.TbLicenseKey.Text = LicenseKeyBackup
                LicenseIsValid = False
            End Try
        End If

        ' The extra computer checks run only for a usable license, and each of them ends the
        ' application when the computer is not authorized.
        If LicenseIsValid Then
            If LicensedToFEDAincEmployee() Then
                DoIfLicensedToFEDAincEmployee()
            End If
            If LicensedToMilatixRestricted() Then
                DoIfLicensedToMilatixRestricted()
            End If
        End If

        Return LicenseIsValid
    End Function

    ''' <summary>
    ''' Requires a marker file at PathEmployeeLicenseFile whose first line equals a fixed value; a
    ''' missing file, a read error or any other text shows a message and ends the application.
    ''' </summary>
    Public Sub DoIfLicensedToFEDAincEmployee()
        Dim ComputerIsValid As Boolean = True

        If File.Exists(PathEmployeeLicenseFile) Then
            Try
                Dim LicenseKey As String
                Dim InputFile As New StreamReader(PathEmployeeLicenseFile)
                LicenseKey = InputFile.ReadLine
                InputFile.Close()
                InputFile.Dispose()
                ' The comparison is exact and case-sensitive; an empty file gives Nothing, which
                ' the Visual Basic string operator treats as an empty string, so it fails the test
                ' as well.
                If LicenseKey <> "K024X014B141J163C239" Then
                    ComputerIsValid = False
                End If
            Catch ex As Exception
                ComputerIsValid = False
            End Try
        Else
            ComputerIsValid = False
        End If

        If Not ComputerIsValid Then
            Dim txt As String = "This computer is not authorized to run FenviNo. FenviNo will now exit."
            MessageBox.Show(txt, "Unauthorized Computer", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If
    End Sub

    ''' <summary>
    ''' Same check as DoIfLicensedToFEDAincEmployee, but against the marker file at
    ''' PathMilatixRestrictedLicenseFile; any failure ends the application after a message.
    ''' </summary>
    Public Sub DoIfLicensedToMilatixRestricted()
        Dim ComputerIsValid As Boolean = True

        If File.Exists(PathMilatixRestrictedLicenseFile) Then
            Try
                Dim LicenseKey As String
                Dim InputFile As New StreamReader(PathMilatixRestrictedLicenseFile)
                LicenseKey = InputFile.ReadLine
                InputFile.Close()
                InputFile.Dispose()
                If LicenseKey <> "K024X014B141J163C239" Then
                    ComputerIsValid = False
                End If
            Catch ex As Exception
                ComputerIsValid = False
            End Try
        Else
            ComputerIsValid = False
        End If

        If Not ComputerIsValid Then
            Dim txt As String = "This computer is not authorized to run FenviNo. FenviNo will now exit."
            MessageBox.Show(txt, "Unauthorized Computer", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If
    End Sub

    ''' <summary>
    ''' Sets LicensedToCustomer to the first line of the license file without checking the key; a
    ''' missing or unreadable file stores a descriptive text instead, and an empty file stores
    ''' Nothing.
    ''' </summary>
    Public Sub ReadCustomerNameFromLicenseFile()
        If File.Exists(PathFenviNoLicense) Then
            Try
                Dim InputFile As New StreamReader(PathFenviNoLicense)
                LicensedToCustomer = InputFile.ReadLine()
                InputFile.Close()
                InputFile.Dispose()
            Catch ex As Exception
                LicensedToCustomer = "Error reading license file"
            End Try
        Else
            LicensedToCustomer = "License file does not exist"
        End If
    End Sub

    ''' <summary>
    ''' Checks the form's name and key and publishes the outcome to LicenseIsValid, LicenseIsActive,
    ''' LicenseMessage, LicenseExpiration, LicenseType and the three form labels;
    ''' ReadAllFromLicenseForm runs first so ValidateKey and a later SaveLicenseKeyToFile see the
    ''' same trimmed, capped values.
    ''' </summary>
    Public Sub ValidateLicenseFromForm()
        Dim ExpirationText As String = ""
        Dim LicenseTypeText As String = ""

        ReadAllFromLicenseForm()

        ' ValidateKey fills ExpirationText and LicenseTypeText by reference, and leaves both empty
        ' when the key does not match.
        If Not ValidateKey(PanelLicenseCheck.TbLicenseKey.Text.Trim, PanelLicenseCheck.TbLicensee.Text.Trim,
                           ExpirationText, LicenseTypeText) Then
            LicenseMessage = "License key is NOT valid"
            LicenseIsValid = False
            LicenseIsActive = False
        Else
            LicenseMessage = "License key is valid"
            LicensedToCustomer = PanelLicenseCheck.TbLicensee.Text.Trim
            LicenseIsValid = True
            LicenseIsActive = True
        End If

        LicenseExpiration = ExpirationText

        ' The expiry test runs only for a valid key that carries a date; an empty text or the word
        ' "None" skips it, and LicenseIsActive then stays True.
        If LicenseIsValid And LicenseExpiration <> "" And LicenseExpiration <> "None" Then
            Try
                Dim TxtLastUsedDate As String
                Dim myDate As Date = Date.Now.Date

                ' Defaults to today, so a missing, empty or unparseable last-used file makes the
                ' test depend on today's date alone.
                LastUsedDate = myDate

                If File.Exists(PathLastUsed) Then
                    Dim InputFile As New StreamReader(PathLastUsed)
                    Dim Tekst As String
                    Tekst = InputFile.ReadLine()
                    TxtLastUsedDate = Tekst
                    InputFile.Close()
                    InputFile.Dispose()
                    If TxtLastUsedDate <> "" Then
                        Dim ParsedLastUsedDate As Date
                        ' TryParse uses the current culture, the same culture
                        ' WriteNewLastUsedDateFile uses when it turns the date into text.
                        If Date.TryParse(TxtLastUsedDate, ParsedLastUsedDate) Then
                            LastUsedDate = ParsedLastUsedDate
                        End If
                    End If
                End If

                ' ExpirationText looks like "Mar 16, 2025"; an unknown month or day letter gives
                ' text such as " 0, 2025", which fails to parse and lands in the Catch, leaving
                ' the license inactive.
                LicenseExpirationDate = Date.Parse(ExpirationText, CultureInfo.InvariantCulture)

                ' With an expiry of Mar 16, 2025 and a stored last-used date of Mar 20, 2025 the
                ' license is expired even when the clock shows Mar 1, 2025; both tests are
                ' strictly greater, so the expiry day itself is still active.
                If Date.Now.Date > LicenseExpirationDate.Date Or LastUsedDate > LicenseExpirationDate.Date Then
                    LicenseIsActive = False
                    LicenseMessage = "License key is EXPIRED"
                Else
                    LicenseIsActive = True
                End If
            Catch
                LicenseMessage = "Internal error checking license expiration date"
                LicenseIsActive = False
            End Try
        End If

        ' Only the label text changes here; LicenseExpiration keeps the empty value assigned
        ' above.
        If LicenseIsValid And ExpirationText = "" Then
            ExpirationText = "None. License does not expire."
        End If

        ' Type and labels are written for both outcomes, so a rejected key clears the type and
        ' expiry labels.
        LicenseType = LicenseTypeText
        PanelLicenseCheck.LbLicenseType.Text = LicenseTypeText
        PanelLicenseCheck.LbExpirationDate.Text = ExpirationText
        PanelLicenseCheck.LbMessage.Text = LicenseMessage
    End Sub

    ''' <summary>
    ''' Returns True when the key contains a blocked key sequence anywhere in its text, not only
    ''' when the whole key equals it.
    ''' </summary>
    Public Function IsDisabledLicenseKey(LicenseKeyTekst As String) As Boolean
        Dim IsDisabledLicenseKeyResult As Boolean = False

        If LicenseKeyTekst.Contains("K645-Q974-Z080-Z827-X497") Then
            IsDisabledLicenseKeyResult = True    ' Old Grace Period no longer valid
        End If

        IsDisabledLicenseKey = IsDisabledLicenseKeyResult

    End Function

    ''' <summary>
    ''' Returns True only when the trimmed key equals the key rebuilt from the name; on a match it
    ''' also returns the type name and, for dated types, the expiry text through the ByRef
    ''' arguments.
    ''' </summary>
    Public Function ValidateKey(LicenseKeyTekst As String, LicenseeNameTekst As String,
                                ByRef LicenseDateTekst As String, ByRef LicenseTypeTekst As String) As Boolean
        Dim ValidateKeyResult As Boolean
        Dim TmpStr As String = ""
        Dim ExpireString As String
        Dim YourString As String
        Dim HashString As String
        Dim TestString As String
        Dim CheckString As String

        ' Trimming first keeps surrounding spaces from failing both the length test and the final
        ' comparison.
        LicenseKeyTekst = LicenseKeyTekst.Trim

        ' Twenty-four characters is five groups of four joined by four dashes; a name of only
        ' spaces is rejected too.
        If LicenseKeyTekst.Length <> 24 Or LicenseeNameTekst.Trim = "" Or IsDisabledLicenseKey(LicenseKeyTekst) Then
            ValidateKeyResult = False   ' Only accept 24 character license key, no empty licensee name
        Else
            ' Positions 0, 5, 10, 15 and 20 are the first character of each group; these five
            ' characters are the only free ones, and the other positions must equal hash digits
            ' and dashes.
            ExpireString = LicenseKeyTekst.Chars(0)
            YourString = LicenseKeyTekst.Chars(5)
            HashString = LicenseKeyTekst.Chars(10)
            TestString = LicenseKeyTekst.Chars(15)
            CheckString = LicenseKeyTekst.Chars(20)

            Dim LicenseKeyHash15Digit As String

            ' The name is trimmed the same way ReadAllFromLicenseForm trims it, so the stored name
            ' and the typed name give the same hash.
            LicenseeNameTekst = LicenseeNameTekst.Trim

            ' The hash covers the name and all five group letters, so changing the type, date or
            ' any group letter changes the digits as well.
            LicenseKeyHash15Digit = HashValue15Digits(LicenseeNameTekst & ExpireString & YourString &
                                                      HashString & TestString & CheckString)

            ' Each group is its leading character followed by three consecutive hash digits: group
            ' one uses digits 0 to 2, group two digits 3 to 5, and so on up to digits 12 to 14 in
            ' group five.
            TmpStr += ExpireString
            TmpStr += LicenseKeyHash15Digit.Chars(0)
            TmpStr += LicenseKeyHash15Digit.Chars(1)
            TmpStr += LicenseKeyHash15Digit.Chars(2)

            TmpStr += "-"
            TmpStr += YourString
            TmpStr += LicenseKeyHash15Digit.Chars(3)
            TmpStr += LicenseKeyHash15Digit.Chars(4)
            TmpStr += LicenseKeyHash15Digit.Chars(5)

            TmpStr += "-"
            TmpStr += HashString
            TmpStr += LicenseKeyHash15Digit.Chars(6)
            TmpStr += LicenseKeyHash15Digit.Chars(7)
            TmpStr += LicenseKeyHash15Digit.Chars(8)

            TmpStr += "-"
            TmpStr += TestString
            TmpStr += LicenseKeyHash15Digit.Chars(9)
            TmpStr += LicenseKeyHash15Digit.Chars(10)
            TmpStr += LicenseKeyHash15Digit.Chars(11)

            TmpStr += "-"
            TmpStr += CheckString
            TmpStr += LicenseKeyHash15Digit.Chars(12)
            TmpStr += LicenseKeyHash15Digit.Chars(13)
            TmpStr += LicenseKeyHash15Digit.Chars(14)

            ' String.Equals compares ordinally and case-sensitively, so a lowercase letter fails
            ' even when its uppercase form would match.
            If String.Equals(TmpStr, LicenseKeyTekst) Then
                ValidateKeyResult = True
            Else
                ValidateKeyResult = False
                LicenseDateTekst = ""
                LicenseTypeTekst = ""
                ' Returning here with cleared outputs gives the caller empty type and expiry text
                ' for a rejected key.
                Return ValidateKeyResult
            End If

            ' Type

            Select Case YourString

                ' Letters A to J give ten type names that carry an encoded expiry date, and N to W
                ' give the same ten names without one.
                Case "A" : LicenseTypeTekst = "Trial"
                    HasExpirationDateCheck = True

                Case "B" : LicenseTypeTekst = "Named License"
                    HasExpirationDateCheck = True

                Case "C" : LicenseTypeTekst = "Developer"
                    HasExpirationDateCheck = True

                Case "D" : LicenseTypeTekst = "Commercial"
                    HasExpirationDateCheck = True

                Case "E" : LicenseTypeTekst = "Partner"
                    HasExpirationDateCheck = True

                Case "F" : LicenseTypeTekst = "Academic"
                    HasExpirationDateCheck = True

                Case "G" : LicenseTypeTekst = "University"
                    HasExpirationDateCheck = True

                Case "H" : LicenseTypeTekst = "Research"
                    HasExpirationDateCheck = True

                Case "I" : LicenseTypeTekst = "Educator"
                    HasExpirationDateCheck = True

                Case "J" : LicenseTypeTekst = "Government"
                    HasExpirationDateCheck = True

                Case "N" : LicenseTypeTekst = "Trial"
                    HasExpirationDateCheck = False

                Case "O" : LicenseTypeTekst = "Named License"
                    HasExpirationDateCheck = False

                Case "P" : LicenseTypeTekst = "Developer"
                    HasExpirationDateCheck = False

                Case "Q" : LicenseTypeTekst = "Commercial"
                    HasExpirationDateCheck = False

                Case "R" : LicenseTypeTekst = "Partner"
                    HasExpirationDateCheck = False

                Case "S" : LicenseTypeTekst = "Academic"
                    HasExpirationDateCheck = False

                Case "T" : LicenseTypeTekst = "University"
                    HasExpirationDateCheck = False

                Case "U" : LicenseTypeTekst = "Research"
                    HasExpirationDateCheck = False

                Case "V" : LicenseTypeTekst = "Educator"
                    HasExpirationDateCheck = False

                Case "W" : LicenseTypeTekst = "Government"
                    HasExpirationDateCheck = False

                ' An unknown letter still leaves ValidateKeyResult True, so a matching key with
                ' such a letter is accepted with an empty type and no expiry.
                Case Else : LicenseTypeTekst = ""
                    HasExpirationDateCheck = False
            End Select

            ' Expire date

            LicenseDateTekst = ""
            ' The fourth group's letter gives the year and the third group's letter gives month
            ' and day; HashString "E" with TestString "D", for example, gives "Mar 16, 2025".
            If HasExpirationDateCheck Then
                Dim jaar As Integer = ExpirationYear(TestString)
                Dim maand As String = ExpirationMonthName(HashString)
                Dim dag As Integer = ExpirationDay(HashString)

                LicenseDateTekst = maand & " " & dag & ", " & jaar
            End If
        End If

        Return ValidateKeyResult
    End Function

    Public Function LicensedToProDoMix() As Boolean
        Dim LicensedToProDoMixResult As Boolean = False
        Dim tekst As String

        tekst = UCase(LicensedToCustomer)
        If LicensedToProDoMixResult And tekst.Contains("PRO-DO-MIX") Then
            LicensedToProDoMix = True
        Else
            LicensedToProDoMix = False
        End If

    End Function

    Public Function LicensedToAgimix() As Boolean
        Dim LicensedToAgimixResult As Boolean = False
        Dim tekst As String

        tekst = UCase(LicensedToCustomer)
        If LicensedToAgimixResult And tekst.Contains("AGIMIX") Then
            LicensedToAgimix = True
        Else
            LicensedToAgimix = False
        End If

    End Function

    Public Function LicensedToFEDAinc() As Boolean
        Dim LicensedToFEDAincResult As Boolean = False
        Dim tekst As String

        tekst = UCase(LicensedToCustomer)
        If LicensedToFEDAincResult And tekst.Contains("TORBERO INC") Then
            LicensedToFEDAinc = True
        Else
            LicensedToFEDAinc = False
        End If

    End Function

    Public Function LicensedToCALNEZA() As Boolean
        Dim LicensedToCALNEZAResult As Boolean = False
        Dim tekst As String

        tekst = UCase(LicensedToCustomer)
        If LicensedToCALNEZAResult And tekst.Contains("RALVETO MILATIX") Then
            LicensedToCALNEZA = True
        Else
            LicensedToCALNEZA = False
        End If

    End Function

    Public Function LicensedToMILATIX() As Boolean
        Dim LicensedToMILATIXResult As Boolean = False
        Dim tekst As String

        tekst = UCase(LicensedToCustomer)
        If LicensedToMILATIXResult And tekst.Contains("RALVETO MILATIX") Then
            LicensedToMILATIX = True
        Else
            LicensedToMILATIX = False
        End If

    End Function

    Public Function LicensedToZENNERIO() As Boolean
        Dim LicensedToZENNERIOResult As Boolean = False
        Dim tekst As String

        tekst = UCase(LicensedToCustomer)
        If LicensedToZENNERIOResult And tekst.Contains("RALVETO MILATIX") Then
            LicensedToZENNERIO = True
        Else
            LicensedToZENNERIO = False
        End If

    End Function

    Public Function LicensedToNORVOTIX() As Boolean
        Dim LicensedToNORVOTIXResult As Boolean = False
        Dim tekst As String

        tekst = UCase(LicensedToCustomer)
        If LicensedToNORVOTIXResult And tekst.Contains("RALVETO MILATIX") Then
            LicensedToNORVOTIX = True
        Else
            LicensedToNORVOTIX = False
        End If

    End Function

    Public Function LicensedToFEDAincEmployee() As Boolean
        Dim LicensedToFEDAincEmployeeResult As Boolean = False
        Dim tekst As String

        tekst = UCase(LicensedToCustomer)
        If LicensedToFEDAincEmployeeResult And tekst.Contains("TORBERO INC") And tekst.Contains("EMPLOYEE") Then
            LicensedToFEDAincEmployee = True
        Else
            LicensedToFEDAincEmployee = False
        End If

    End Function

    Public Function LicensedToMilatixRestricted() As Boolean
        Dim LicensedToMilatixRestrictedResult As Boolean = False
        Dim tekst As String

        tekst = UCase(LicensedToCustomer)
        If LicensedToMilatixRestrictedResult And tekst.Contains("MILATIX") And tekst.Contains("RESTRICTED") Then
            LicensedToMilatixRestricted = True
        Else
            LicensedToMilatixRestricted = False
        End If

    End Function

    Public Function LicensedToNorleZa() As Boolean
        Dim LicensedToNorleZaResult As Boolean = False
        Dim tekst As String

        tekst = UCase(LicensedToCustomer)
        If LicensedToNorleZaResult And tekst.Contains("NORLEZA") Then
            LicensedToNorleZa = True
        Else
            LicensedToNorleZa = False
        End If

    End Function

    Public Function LicensedToObsatix() As Boolean
        Dim LicensedToObsatixResult As Boolean = False
        Dim tekst As String

        tekst = UCase(LicensedToCustomer)
        If LicensedToObsatixResult And tekst.Contains("OBSATIX") Then
            LicensedToObsatix = True
        Else
            LicensedToObsatix = False
        End If

    End Function

    Public Function LicensedToSytabex() As Boolean
        Dim LicensedToSytabexResult As Boolean = False

        Dim tekst As String

        tekst = UCase(LicensedToCustomer)
        If LicensedToSytabexResult And tekst.Contains("SYTABEX") Then
            LicensedToSytabex = True
        Else
            LicensedToSytabex = False
        End If
    End Function

    Public Function LicensedToPelmetia() As Boolean
        Dim LicensedToPelmetiaResult As Boolean = False

        Dim tekst As String

        tekst = UCase(LicensedToCustomer)
        If LicensedToPelmetiaResult And tekst.Contains("PELMETIA") Then
            LicensedToPelmetia = True
        Else
            LicensedToPelmetia = False
        End If
    End Function

    Public Function LicensedToFenbetra() As Boolean
        Dim LicensedToFenbetraResult As Boolean = False

        Dim tekst As String

        tekst = UCase(LicensedToCustomer)
        If LicensedToFenbetraResult And tekst.Contains("FENBETRA") Then
            LicensedToFenbetra = True
        Else
            LicensedToFenbetra = False
        End If
    End Function

    Public Function LicensedToSoltezo() As Boolean
        Dim LicensedToSoltezoResult As Boolean = False

        Dim tekst As String

        tekst = UCase(LicensedToCustomer)
        If LicensedToSoltezoResult And tekst.Contains("SOLTEZO") Then
            LicensedToSoltezo = True
        Else
            LicensedToSoltezo = False
        End If
    End Function

    ''' <summary>
    ''' Builds six weighted sums over the text, joins their decimal forms into one string and
    ''' returns its last 15 digits in reverse; it calls InitTables each time so RandPrime is filled
    ''' before use.
    ''' </summary>
    Public Function HashValue15Digits(Tekst As String) As String
        ' Translate string into 15 digit hash
        InitTables()

        ' Returns the 13-character text "Invalid Input" instead of digits when the text holds a
        ' character outside the set StringIsValid allows.
        If Not StringIsValid(Tekst) Then
            HashValue15Digits = "Invalid Input"
            Exit Function
        End If

        Dim i As Integer
        Dim KarWaarde As Integer
        Dim Hash1 As Int64 = 0
        Dim Hash2 As Int64 = 0
        Dim Hash3 As Int64 = 0
        Dim Hash4 As Int64 = 0
        Dim Hash5 As Int64 = 0
        Dim Hash6 As Int64 = 0
        Dim Hash1Str As String
        Dim LastHashStr As String = ""

        For i = 0 To (Tekst.Length - 1) Step 1
            ' Adding the position means the same character weighs differently at different places;
            ' "A" weighs 65 at position 0 and 67 at position 2.
            KarWaarde = Asc(Tekst.Chars(i)) + i
            ' Each of the six sums uses the table shifted by one more step, so sum k multiplies
            ' character i by RandPrime(i+k-1) and the highest index read is i+5.
            Hash1 += KarWaarde * RandPrime(i)
            Hash2 += KarWaarde * RandPrime(i + 1)
            Hash3 += KarWaarde * RandPrime(i + 2)
            Hash4 += KarWaarde * RandPrime(i + 3)
            Hash5 += KarWaarde * RandPrime(i + 4)
            Hash6 += KarWaarde * RandPrime(i + 5)
        Next

        ' The Int64 sums are joined as decimal text; all inputs are positive, so the string holds
        ' digits only.
        Hash1Str = Hash1 & Hash2 & Hash3 & Hash4 & Hash5 & Hash6

        ' Last 15 digits, in reverse order
        For i = Hash1Str.Length - 1 To Hash1Str.Length - 15 Step -1
            ' Reads backward from the last character, so a joined string ending in
            ' "123456789012345" gives "543210987654321"; the joined string needs at least 15
            ' characters.
            LastHashStr += Hash1Str.Chars(i)
        Next

        Return LastHashStr

    End Function

    ''' <summary>
    ''' Accepts only letters, digits, space and the listed punctuation, including the double quote;
    ''' the loop stops at the first character outside that set, and an empty string passes.
    ''' </summary>
    Public Function StringIsValid(tekst As String) As Boolean
        Dim legaltextstring As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789-+/|\():;',. _`" & ControlChars.Quote
        Dim i As Integer = 0

        Dim CharAllowed As Boolean = True
        For i = 0 To tekst.Length - 1 Step 1
            If Not legaltextstring.Contains(tekst.Chars(i)) Then
                CharAllowed = False
                Exit For
            End If
        Next
        Return CharAllowed
    End Function

    ''' <summary>
    ''' Trims name and key, caps the name at 48 characters and writes both back into the text boxes,
    ''' so the form, the module fields and a later saved file all hold the same values.
    ''' </summary>
    Public Sub ReadAllFromLicenseForm()
        LicenseeName = PanelLicenseCheck.TbLicensee.Text.Trim

        ' Limit LicenseeName to 48 characters
        If LicenseeName.Length > 48 Then
            LicenseeName = LicenseeName.Substring(0, 48)
        End If

        PanelLicenseCheck.TbLicensee.Text = LicenseeName

        LicenseKeyCheck = PanelLicenseCheck.TbLicenseKey.Text.Trim
        PanelLicenseCheck.TbLicenseKey.Text = LicenseKeyCheck
    End Sub

    ''' <summary>
    ''' Linear search for an exact match of the text; with no match it returns 0, the same result as
    ''' a match on "Jan. 16".
    ''' </summary>
    Public Function ExpireArrayIndex(Tekst As String) As Int32
        Dim i As Int32 = 0
        Dim indexresult As Int32 = 0

        For i = 0 To 23
            If String.Equals(Tekst, ExpireMonthText(i)) Then
                indexresult = i
                Exit For
            End If
        Next
        ExpireArrayIndex = indexresult
    End Function

    ''' <summary>
    ''' Fills every lookup table with fixed values; calling it again rewrites the same values, so
    ''' running it before each hash leaves the tables unchanged.
    ''' </summary>
    Public Sub InitTables()
        ExpireMonthText(0) = "Jan. 16"
        ExpireMonthText(1) = "Feb. 1"
        ExpireMonthText(2) = "Feb. 16"
        ExpireMonthText(3) = "Mar. 1"
        ExpireMonthText(4) = "Mar. 16"
        ExpireMonthText(5) = "Apr. 1"
        ExpireMonthText(6) = "Apr. 16"
        ExpireMonthText(7) = "May 1"
        ExpireMonthText(8) = "May 16"
        ExpireMonthText(9) = "Jun. 1"
        ExpireMonthText(10) = "Jun. 16"
        ExpireMonthText(11) = "Jul. 1"
        ExpireMonthText(12) = "Jul. 16"
        ExpireMonthText(13) = "Aug. 1"
        ExpireMonthText(14) = "Aug. 16"
        ExpireMonthText(15) = "Sep. 1"
        ExpireMonthText(16) = "Sep. 16"
        ExpireMonthText(17) = "Oct. 1"
        ExpireMonthText(18) = "Oct. 16"
        ExpireMonthText(19) = "Nov. 1"
        ExpireMonthText(20) = "Nov. 16"
        ExpireMonthText(21) = "Dec. 1"
        ExpireMonthText(22) = "Dec. 16"
        ExpireMonthText(23) = "Dec. 31"

        ExpireMonthNumber(0) = 1
        ExpireMonthNumber(1) = 2
        ExpireMonthNumber(2) = 2
        ExpireMonthNumber(3) = 3
        ExpireMonthNumber(4) = 3
        ExpireMonthNumber(5) = 4
        ExpireMonthNumber(6) = 4
        ExpireMonthNumber(7) = 5
        ExpireMonthNumber(8) = 5
        ExpireMonthNumber(9) = 6
        ExpireMonthNumber(10) = 6
        ExpireMonthNumber(11) = 7
        ExpireMonthNumber(12) = 7
        ExpireMonthNumber(13) = 8
        ExpireMonthNumber(14) = 8
        ExpireMonthNumber(15) = 9
        ExpireMonthNumber(16) = 9
        ExpireMonthNumber(17) = 10
        ExpireMonthNumber(18) = 10
        ExpireMonthNumber(19) = 11
        ExpireMonthNumber(20) = 11
        ExpireMonthNumber(21) = 12
        ExpireMonthNumber(22) = 12
        ExpireMonthNumber(23) = 12

        ExpireDayNumber(0) = 16
        ExpireDayNumber(1) = 1
        ExpireDayNumber(2) = 16
        ExpireDayNumber(3) = 1
        ExpireDayNumber(4) = 16
        ExpireDayNumber(5) = 1
        ExpireDayNumber(6) = 16
        ExpireDayNumber(7) = 1
        ExpireDayNumber(8) = 16
        ExpireDayNumber(9) = 1
        ExpireDayNumber(10) = 16
        ExpireDayNumber(11) = 1
        ExpireDayNumber(12) = 16
        ExpireDayNumber(13) = 1
        ExpireDayNumber(14) = 16
        ExpireDayNumber(15) = 1
        ExpireDayNumber(16) = 16
        ExpireDayNumber(17) = 1
        ExpireDayNumber(18) = 16
        ExpireDayNumber(19) = 1
        ExpireDayNumber(20) = 16
        ExpireDayNumber(21) = 1
        ExpireDayNumber(22) = 16
        ExpireDayNumber(23) = 31

        ExpireKar(0) = "A"
        ExpireKar(1) = "B"
        ExpireKar(2) = "C"
        ExpireKar(3) = "D"
        ExpireKar(4) = "E"
        ExpireKar(5) = "F"
        ExpireKar(6) = "G"
        ExpireKar(7) = "H"
        ExpireKar(8) = "I"
        ExpireKar(9) = "J"
        ExpireKar(10) = "K"
        ExpireKar(11) = "L"
        ExpireKar(12) = "M"
        ExpireKar(13) = "N"
        ExpireKar(14) = "O"
        ExpireKar(15) = "P"
        ExpireKar(16) = "Q"
        ExpireKar(17) = "R"
        ExpireKar(18) = "S"
        ExpireKar(19) = "T"
        ExpireKar(20) = "U"
        ExpireKar(21) = "V"
        ExpireKar(22) = "W"
        ExpireKar(23) = "X"
        ExpireKar(24) = "Y"
        ExpireKar(25) = "Z"

        ' Multipliers read by HashValue15Digits; changing any entry changes the hash and with it
        ' the key expected for every name.
        RandPrime(0) = 3
        RandPrime(1) = 47
        RandPrime(2) = 67
        RandPrime(3) = 41
        RandPrime(4) = 43
        RandPrime(5) = 2
        RandPrime(6) = 43
        RandPrime(7) = 67
        RandPrime(8) = 47
        RandPrime(9) = 71
        RandPrime(10) = 17
        RandPrime(11) = 53
        RandPrime(12) = 11
        RandPrime(13) = 31
        RandPrime(14) = 13
        RandPrime(15) = 17
        RandPrime(16) = 11
        RandPrime(17) = 13
        RandPrime(18) = 23
        RandPrime(19) = 13
        RandPrime(20) = 67
        RandPrime(21) = 71
        RandPrime(22) = 37
        RandPrime(23) = 3
        RandPrime(24) = 61
        RandPrime(25) = 31
        RandPrime(26) = 29
        RandPrime(27) = 23
        RandPrime(28) = 37
        RandPrime(29) = 2
        RandPrime(30) = 2
        RandPrime(31) = 17
        RandPrime(32) = 61
        RandPrime(33) = 29
        RandPrime(34) = 29
        RandPrime(35) = 47
        RandPrime(36) = 3
        RandPrime(37) = 5
        RandPrime(38) = 61
        RandPrime(39) = 53
        RandPrime(40) = 7
        RandPrime(41) = 5
        RandPrime(42) = 43
        RandPrime(43) = 23
        RandPrime(44) = 19
        RandPrime(45) = 7
        RandPrime(46) = 59
        RandPrime(47) = 71
        RandPrime(48) = 5
        RandPrime(49) = 59
        RandPrime(50) = 19
        RandPrime(51) = 41
        RandPrime(52) = 53
        RandPrime(53) = 59
        RandPrime(54) = 31
        RandPrime(55) = 41
        RandPrime(56) = 7
        RandPrime(57) = 37
        RandPrime(58) = 19
        RandPrime(59) = 11


    End Sub

    ''' <summary>
    ''' Maps the fourth group's letter to a year: A is 2022 and each next letter one year later up
    ''' to Y for 2046; any other text, including Z and lowercase letters, gives 0.
    ''' </summary>
    Public Function ExpirationYear(Tekst As String) As Integer
        ExpirationYear = 0
        Select Case Tekst
            Case "A"
                ExpirationYear = 2022
            Case "B"
                ExpirationYear = 2023
            Case "C"
                ExpirationYear = 2024
            Case "D"
                ExpirationYear = 2025
            Case "E"
                ExpirationYear = 2026
            Case "F"
                ExpirationYear = 2027
            Case "G"
                ExpirationYear = 2028
            Case "H"
                ExpirationYear = 2029
            Case "I"
                ExpirationYear = 2030
            Case "J"
                ExpirationYear = 2031
            Case "K"
                ExpirationYear = 2032
            Case "L"
                ExpirationYear = 2033
            Case "M"
                ExpirationYear = 2034
            Case "N"
                ExpirationYear = 2035
            Case "O"
                ExpirationYear = 2036
            Case "P"
                ExpirationYear = 2037
            Case "Q"
                ExpirationYear = 2038
            Case "R"
                ExpirationYear = 2039
            Case "S"
                ExpirationYear = 2040
            Case "T"
                ExpirationYear = 2041
            Case "U"
                ExpirationYear = 2042
            Case "V"
                ExpirationYear = 2043
            Case "W"
                ExpirationYear = 2044
            Case "X"
                ExpirationYear = 2045
            Case "Y"
                ExpirationYear = 2046
            Case Else
                ExpirationYear = 0
        End Select
    End Function

    ''' <summary>
    ''' Month number for a half-month letter, in the same order as ExpireMonthNumber: A gives 1, B
    ''' and C give 2, and so on until V, W and X give 12; any other text gives 0.
    ''' </summary>
    Public Function ExpirationMonth(Tekst As String) As Integer
        ExpirationMonth = 0
        Select Case Tekst
            Case "A"
                ExpirationMonth = 1
            Case "B"
                ExpirationMonth = 2
            Case "C"
                ExpirationMonth = 2
            Case "D"
                ExpirationMonth = 3
            Case "E"
                ExpirationMonth = 3
            Case "F"
                ExpirationMonth = 4
            Case "G"
                ExpirationMonth = 4
            Case "H"
                ExpirationMonth = 5
            Case "I"
                ExpirationMonth = 5
            Case "J"
                ExpirationMonth = 6
            Case "K"
                ExpirationMonth = 6
            Case "L"
                ExpirationMonth = 7
            Case "M"
                ExpirationMonth = 7
            Case "N"
                ExpirationMonth = 8
            Case "O"
                ExpirationMonth = 8
            Case "P"
                ExpirationMonth = 9
            Case "Q"
                ExpirationMonth = 9
            Case "R"
                ExpirationMonth = 10
            Case "S"
                ExpirationMonth = 10
            Case "T"
                ExpirationMonth = 11
            Case "U"
                ExpirationMonth = 11
            Case "V"
                ExpirationMonth = 12
            Case "W"
                ExpirationMonth = 12
            Case "X"
                ExpirationMonth = 12
            Case Else
                ExpirationMonth = 0
        End Select
    End Function

    ''' <summary>
    ''' Short month name for the same letters, written without the period used in ExpireMonthText;
    ''' ValidateKey puts it at the front of the expiry text, and any other text gives an empty name.
    ''' </summary>
    Public Function ExpirationMonthName(Tekst As String) As String
        ExpirationMonthName = ""
        Select Case Tekst
            Case "A"
                ExpirationMonthName = "Jan"
            Case "B"
                ExpirationMonthName = "Feb"
            Case "C"
                ExpirationMonthName = "Feb"
            Case "D"
                ExpirationMonthName = "Mar"
            Case "E"
                ExpirationMonthName = "Mar"
            Case "F"
                ExpirationMonthName = "Apr"
            Case "G"
                ExpirationMonthName = "Apr"
            Case "H"
                ExpirationMonthName = "May"
            Case "I"
                ExpirationMonthName = "May"
            Case "J"
                ExpirationMonthName = "Jun"
            Case "K"
                ExpirationMonthName = "Jun"
            Case "L"
                ExpirationMonthName = "Jul"
            Case "M"
                ExpirationMonthName = "Jul"
            Case "N"
                ExpirationMonthName = "Aug"
            Case "O"
                ExpirationMonthName = "Aug"
            Case "P"
                ExpirationMonthName = "Sep"
            Case "Q"
                ExpirationMonthName = "Sep"
            Case "R"
                ExpirationMonthName = "Oct"
            Case "S"
                ExpirationMonthName = "Oct"
            Case "T"
                ExpirationMonthName = "Nov"
            Case "U"
                ExpirationMonthName = "Nov"
            Case "V"
                ExpirationMonthName = "Dec"
            Case "W"
                ExpirationMonthName = "Dec"
            Case "X"
                ExpirationMonthName = "Dec"
            Case Else
                ExpirationMonthName = ""
        End Select
    End Function

    ''' <summary>
    ''' Day for the same letters, stepping through the 1st and 16th of each month from A for Jan 16
    ''' to W for Dec 16, with X for Dec 31; any other text gives 0.
    ''' </summary>
    Public Function ExpirationDay(Tekst As String) As Integer
        ExpirationDay = 0
        Select Case Tekst
            Case "A"
                ExpirationDay = 16
            Case "B"
                ExpirationDay = 1
            Case "C"
                ExpirationDay = 16
            Case "D"
                ExpirationDay = 1
            Case "E"
                ExpirationDay = 16
            Case "F"
                ExpirationDay = 1
            Case "G"
                ExpirationDay = 16
            Case "H"
                ExpirationDay = 1
            Case "I"
                ExpirationDay = 16
            Case "J"
                ExpirationDay = 1
            Case "K"
                ExpirationDay = 16
            Case "L"
                ExpirationDay = 1
            Case "M"
                ExpirationDay = 16
            Case "N"
                ExpirationDay = 1
            Case "O"
                ExpirationDay = 16
            Case "P"
                ExpirationDay = 1
            Case "Q"
                ExpirationDay = 16
            Case "R"
                ExpirationDay = 1
            Case "S"
                ExpirationDay = 16
            Case "T"
                ExpirationDay = 1
            Case "U"
                ExpirationDay = 16
            Case "V"
                ExpirationDay = 1
            Case "W"
                ExpirationDay = 16
            Case "X"
                ExpirationDay = 31
            Case Else
                ExpirationDay = 0
        End Select
    End Function

    ''' <summary>
    ''' Writes today's date on the first line and the current date and time on the second, and only
    ''' the first line is read back; assigning a Date to a String uses the current culture, and
    ''' write errors are ignored so the application continues without the file.
    ''' </summary>
    Public Sub WriteNewLastUsedDateFile()
        Try
            Dim TodayDate As String
            Dim TodayDateTime As String

            TodayDate = Date.Today
            TodayDateTime = Date.Now

            Dim OutputFile As New StreamWriter(PathLastUsed)
            OutputFile.WriteLine(TodayDate)
            OutputFile.WriteLine(TodayDateTime)
            OutputFile.Close()
            OutputFile.Dispose()
        Catch ex As Exception
            ' Error writing LastUsedDate file
        End Try
    End Sub

    Public Sub UpdateLastUsedDateFile()
        Dim TxtLastUsedDate As String
        ' This local variable hides the module-level LastUsedDate, so this routine never changes
        ' the module field that ValidateLicenseFromForm uses.
        Dim LastUsedDate As Date

        ' The last used date file is rewritten with today's date,
        ' unless the date it contains lies after today's date.

        If Not File.Exists(PathLastUsed) Then
            ' Create LastUsedDate file and write to it
            WriteNewLastUsedDateFile()
        Else
            ' Read LastUsedDate file
            Try
                Dim Tekst As String
                LastUsedDate = Date.Now.Date
                If File.Exists(PathLastUsed) Then
                    Dim InputFile As New StreamReader(PathLastUsed)
                    Tekst = InputFile.ReadLine
                    TxtLastUsedDate = Tekst
                    InputFile.Close()
                    InputFile.Dispose()
                    If TxtLastUsedDate <> "" Then
                        ' Convert.ToDateTime throws on text it cannot parse, and the Catch then
                        ' overwrites the file with today's date.
                        LastUsedDate = Convert.ToDateTime(TxtLastUsedDate)
                    Else
                        WriteNewLastUsedDateFile()
                        Exit Sub
                    End If
                End If
                ' The stored date only moves forward: a stored date later than today, such as
                ' after the clock is set back, is kept, so ValidateLicenseFromForm still compares
                ' the expiry date against that later date.
                If Date.Now.Date >= LastUsedDate Then           ' If today is on or after the last used date then update
                    WriteNewLastUsedDateFile()
                End If
            Catch
                WriteNewLastUsedDateFile()
            End Try
        End If

    End Sub

End Module
