''' <summary>Runs the program's batch modes in a child process (BatchHost) behind the expiry check.</summary>
Public Module Batch
    ''' <summary>Starts BatchHost with the switch and file as the program's command line; returns its exit code.</summary>
    Public Function Run(switch As String, file As String) As Integer
        Dim host As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FenviNo.Tests.BatchHost.exe")
        Dim info As New ProcessStartInfo("mono", """" & host & """ " & switch & " """ & file & """")
        info.UseShellExecute = False
        info.WorkingDirectory = Path.GetDirectoryName(file)
        info.EnvironmentVariables("USERPROFILE") = Path.Combine(ProgramFixture.Home, "batch")
        Directory.CreateDirectory(info.EnvironmentVariables("USERPROFILE"))
        info.EnvironmentVariables("XDG_CONFIG_HOME") = Path.Combine(ProgramFixture.Home, "batch", "config")
        Using p As Process = Process.Start(info)
            If Not p.WaitForExit(180000) Then p.Kill()
            Return p.ExitCode
        End Using
    End Function
End Module
