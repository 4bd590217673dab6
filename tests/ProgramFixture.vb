Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program behind the expiry check: the steps of AppMainCODE.Main except the two licence
''' calls (CheckLicenseAcceptance, CheckLicenseKey) and the final ShowDialog. The data folder is a
''' new temporary folder, so no user file or setting is read or written.
''' </summary>
Public Class ProgramFixture
    Private Shared Started As Boolean
    Public Shared ReadOnly Home As String = Path.Combine(Path.GetTempPath(), "FenviNoTests" & Process.GetCurrentProcess().Id)

    Public Sub New()
        If Started Then Return
        Started = True
        Directory.CreateDirectory(Home)
        Environment.SetEnvironmentVariable("USERPROFILE", Home)
        ' Mono's application-data folder (the program's marker files and sessions) lies there too.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Home, "config"))
        Environment.CurrentDirectory = Home
        RunMainBehindTheCheck()
    End Sub

    Private Shared Sub RunMainBehindTheCheck()
        BehindTheCheck.StartUp()
        ' In place of ShowDialog: the window is shown without a modal loop, so tests can drive it.
        AppMain.Show()
        Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>Back to the one default design, through the program's own Close and Start New.</summary>
    Public Shared Sub Reset()
        FileNotSaved = False
        FileManagement.KMFileClose()
        Windows.Forms.Application.DoEvents()
    End Sub
End Class

<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramFixture)
End Class
