Public Class PanelLicenseCheck
  Private Sub BtnValidate_Click(sender As Object, e As EventArgs) Handles BtnValidate.Click
    'Button validates license then saves if validated
    ValidateLicenseFromForm()

    If LicenseIsActive Then
      SaveLicenseKeyToFile()
    End If
  End Sub

  Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
    'button validates license then closes after updating LastUsedDate
    ValidateLicenseFromForm()

    ' Close only closes the dialog; the steps below still run in this handler.
    Me.Close()

    UpdateLastUsedDateFile()

    If LicenseIsActive Then
      SaveLicenseKeyToFile()

      If LicensedToFEDAincEmployee() Then
        DoIfLicensedToFEDAincEmployee()
      End If

      If LicensedToMilatixRestricted() Then
        DoIfLicensedToMilatixRestricted()
      End If

      ' These toolbar entries are set on every check, shown only for this license and hidden
      ' otherwise.
      If LicensedToMILATIX() Then
        AppMain.TsMilatixDflt.Visible = True
        AppMain.TsCalnezaDflt.Visible = True
        AppMain.TsNorvotixDflt.Visible = True
        AppMain.TsMilatixSeparator.Visible = True
      Else
        AppMain.TsMilatixDflt.Visible = False
        AppMain.TsCalnezaDflt.Visible = False
        AppMain.TsNorvotixDflt.Visible = False
        AppMain.TsMilatixSeparator.Visible = False
      End If

      'Fill (file) impeller style lists using list of licensed companies
      'and update 'Style Available' combo boxes in AllData from updated lists.
      FillImpellerStyleLists()

      FillFormsFromAllData(DsgnActive)
    Else
      ' End stops the whole program at once, without closing forms normally.
      MessageBox.Show("No valid license key found. FenviNo will now exit.", "Invalid License Key", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End
    End If
  End Sub

  Private Sub GrbLicenseCheck_Click(sender As Object, e As EventArgs) Handles GrbLicenseCheck.Click
    ' Clicking empty space sends Tab, moving focus to the next control.
    SendKeys.Send("{TAB}")
  End Sub

  Private Sub PanelLicenseCheck_Click(sender As Object, e As EventArgs) Handles MyBase.Click
    SendKeys.Send("{TAB}")
  End Sub

End Class
