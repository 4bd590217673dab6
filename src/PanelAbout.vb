''' <summary>
''' When the panel loads, it takes a text-scale percentage from whichever window-text menu item is
''' checked on AppMainCODE.AppMain and adjusts it for AppMainCODE.ScreenDPI. It then maps the result
''' to one of four font-size bands for the panel, TlpAbout and its labels, and finally centers
''' TlpAbout horizontally. Centering runs after the fonts are set, so it uses whatever width
''' TlpAbout has at that point.
''' </summary>
Public Class PanelAbout

    'This panel is used for informational purposes only. It contains no functionality.
    '***************************************************************************************
    Private Sub FenviNoAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Menu items are tested from 110 down to 50 and the first checked one wins; if none is
        ' checked the value stays 100.
        Dim wvSize As Integer = 100
        If AppMainCODE.AppMain.TsWindowText110.Checked Then
            wvSize = 110
        ElseIf AppMainCODE.AppMain.TsWindowText100.Checked Then
            wvSize = 100
        ElseIf AppMainCODE.AppMain.TsWindowText090.Checked Then
            wvSize = 90
        ElseIf AppMainCODE.AppMain.TsWindowText080.Checked Then
            wvSize = 80
        ElseIf AppMainCODE.AppMain.TsWindowText067.Checked Then
            wvSize = 67
        ElseIf AppMainCODE.AppMain.TsWindowText060.Checked Then
            wvSize = 60
        ElseIf AppMainCODE.AppMain.TsWindowText050.Checked Then
            wvSize = 50
        Else
            wvSize = 100
        End If
        'Compute DPI compensated font size
        If AppMainCODE.ScreenDPI > 0 Then wvSize = CInt(wvSize * 96.0 / AppMainCODE.ScreenDPI)
        ' Worked example: 110 at 144 DPI gives CInt(110 * 96 / 144) = CInt(73.33) = 73, which is
        ' not below 73, so the "< 95" band applies. At 96 DPI a value of 100 stays 100 and falls
        ' to Case Else. A ScreenDPI of zero or less skips the adjustment.
        Select Case wvSize
            Case < 63
                Me.Font = New Font("Segoe UI", 7.2, FontStyle.Regular) : TlpAbout.Font = New Font("Segoe UI", 7.2, FontStyle.Regular)
                ' In every band the version label is set larger than the other labels.
                LblKmVersion.Font = New Font("Comic Sans MS", 8.25, FontStyle.Regular)
                LblAbout1.Font = New Font("Comic Sans MS", 7.2, FontStyle.Regular)
                LblKmDate.Font = New Font("Comic Sans MS", 7.2, FontStyle.Regular)
                LblKmEmail.Font = New Font("Comic Sans MS", 7.2, FontStyle.Regular)
                LblKmCopyright.Font = New Font("Comic Sans MS", 7.2, FontStyle.Regular)
                LblFenviNoTM.Font = New Font("Comic Sans MS", 7.2, FontStyle.Regular)
            Case < 73
                Me.Font = New Font("Segoe UI", 8.25, FontStyle.Regular) : TlpAbout.Font = New Font("Segoe UI", 8.25, FontStyle.Regular)
                LblKmVersion.Font = New Font("Comic Sans MS", 9.75, FontStyle.Regular)
                LblAbout1.Font = New Font("Comic Sans MS", 8.25, FontStyle.Regular)
                LblKmDate.Font = New Font("Comic Sans MS", 8.25, FontStyle.Regular)
                LblKmEmail.Font = New Font("Comic Sans MS", 8.25, FontStyle.Regular)
                LblKmCopyright.Font = New Font("Comic Sans MS", 8.25, FontStyle.Regular)
                LblFenviNoTM.Font = New Font("Comic Sans MS", 8.25, FontStyle.Regular)
            Case < 95
                Me.Font = New Font("Segoe UI", 9, FontStyle.Regular) : TlpAbout.Font = New Font("Segoe UI", 9, FontStyle.Regular)
                LblKmVersion.Font = New Font("Comic Sans MS", 14, FontStyle.Regular)
                LblAbout1.Font = New Font("Comic Sans MS", 9, FontStyle.Regular)
                LblKmDate.Font = New Font("Comic Sans MS", 9, FontStyle.Regular)
                LblKmEmail.Font = New Font("Comic Sans MS", 9, FontStyle.Regular)
                LblKmCopyright.Font = New Font("Comic Sans MS", 9, FontStyle.Regular)
                LblFenviNoTM.Font = New Font("Comic Sans MS", 9, FontStyle.Regular)
            Case Else
                Me.Font = New Font("Segoe UI", 11.25, FontStyle.Regular) : TlpAbout.Font = New Font("Segoe UI", 11.25, FontStyle.Regular)
                LblKmVersion.Font = New Font("Comic Sans MS", 18, FontStyle.Regular)
                LblAbout1.Font = New Font("Comic Sans MS", 11.25, FontStyle.Regular)
                LblKmDate.Font = New Font("Comic Sans MS", 11.25, FontStyle.Regular)
                LblKmEmail.Font = New Font("Comic Sans MS", 11.25, FontStyle.Regular)
                LblKmCopyright.Font = New Font("Comic Sans MS", 11.25, FontStyle.Regular)
                LblFenviNoTM.Font = New Font("Comic Sans MS", 11.25, FontStyle.Regular)
        End Select
        'Center TableLayoutPanel with FenviNo version info in ClientArea
        Dim clientWidth As Integer = Me.Width : Dim controlWidth As Integer = TlpAbout.Width
        ' The "/" operator yields a Double that is rounded into the Integer: for a width of 500
        ' and a control width of 301, 199 / 2 = 99.5 rounds to the even 100, giving 92. The result
        ' is negative when TlpAbout is wider than the panel.
        Dim centerX As Integer = ((clientWidth - controlWidth) / 2) - 8
        ' Only X changes, so the designer's vertical position is kept.
        Dim yPos As Integer = TlpAbout.Location.Y
        TlpAbout.Location = New Point(centerX, yPos)
    End Sub

End Class
