' Writes and shows an HTML report for index DI. DisplayReportFile removes the old temporary
' report, calls WriteReportFile, then shows either AppMain's report view or its error message. The
' shorter WriteReportFile overloads forward to a four-argument version with defaults, and on
' failure step ReportFileNrBeingDisplayed instead of rethrowing.
Partial Module CodeTabReport

    Private Const NewP As String = "<p>" & vbNewLine
    Private Const Break As String = "<br>" & vbNewLine
    Public Const EndTable As String = "</table>"
    Private Const StartRow As String = "<tr valign=""top"" align=""left"">" & vbNewLine
    Private Const EndRow As String = "</tr>"
    Private Const StartCell As String = "<td>"
    Private Const EndCell As String = "</td>" & vbNewLine
    Private Const TableBorder As Boolean = True
    Private HTRtable(31, 3) As String
    Private ImpN(7, 1) As String


    Public Sub DisplayReportFile(DI As Integer)
        Try
            If System.IO.File.Exists(PathFileTemporaryHTMLreport) Then
                System.IO.File.Delete(PathFileTemporaryHTMLreport)
            End If
        Catch ex As Exception
            ' If the old file cannot be deleted, the error message is shown and no new report is
            ' written.
            AppMain.ReportErrorMessage.Visible = True
            AppMain.ReportView.Visible = False
            Return
        End Try
        Try
            ' A changed file number after the call is the only sign here that writing failed.
            Dim NrBefore As Integer = ReportFileNrBeingDisplayed
            WriteReportFile(DI)
            ' WriteReportFile catches its own failures and only moves the file number on.
            If ReportFileNrBeingDisplayed <> NrBefore Then Throw New System.IO.IOException("The report was not written.")
            AppMain.ReportErrorMessage.Visible = False
            AppMain.ReportView.Visible = True
        Catch ex As Exception
            AppMain.ReportErrorMessage.Visible = True
            AppMain.ReportView.Visible = False
        End Try
    End Sub
    Public Sub WriteReportFile(DI As Integer)
        Try
            WriteReportFile(DI, False, False, "")
        Catch ex As Exception
            ' The counter runs 1 to 99: 5 becomes 6, while 99 or more becomes 1.
            If ReportFileNrBeingDisplayed >= 99 Then ReportFileNrBeingDisplayed = 1 Else ReportFileNrBeingDisplayed += 1
        End Try
    End Sub
    Public Sub WriteReportFile(DI As Integer, SendFile As Boolean)
        Try
            WriteReportFile(DI, SendFile, False, "")
        Catch ex As Exception
            If ReportFileNrBeingDisplayed >= 99 Then ReportFileNrBeingDisplayed = 1 Else ReportFileNrBeingDisplayed += 1
        End Try
    End Sub

End Module
