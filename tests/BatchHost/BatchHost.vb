''' <summary>
''' Child process of the batch-mode tests: the program started behind the expiry check with the
''' command line it was given (FenviNo's batch switches read their file from argument 2).
''' "-exit item…" clicks the named menu items of the main window, then the exit box's Exit button.
''' </summary>
Module BatchHost
    <STAThread()>
    Sub Main()
        BehindTheCheck.StartUp()
        Dim args As String() = Environment.GetCommandLineArgs()
        If args.Length < 2 OrElse args(1) <> "-exit" Then Return
        For Each item In args.Skip(2)
            Ui.Click(Ui.Ctl(item))
        Next
        Ui.Raise(FenviNo.My.MyProject.Forms.PanelExit.YesExitButton, "Click")
    End Sub
End Module
