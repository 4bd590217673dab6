''' <summary>
''' Child process of the batch-mode tests: the program started behind the expiry check with the
''' command line it was given (FenviNo's batch switches read their file from argument 2).
''' </summary>
Module BatchHost
    <STAThread()>
    Sub Main()
        BehindTheCheck.StartUp()
    End Sub
End Module
