' Declares the controls for the reaction, mixing and process time displays, the heat-transfer
' jacket inputs and the gas-flow check boxes, and handles form load and closing. On load it reads
' the screen DPI and stores it in AppMainCODE.ScreenDPI. At any DPI other than 96 it rescales all
' fonts, and on high-DPI narrow windows it hides TgStandardSpeed. Every closing attempt is
' cancelled and PanelExit is shown modally instead.
Partial Public Class AppMainWF
     Inherits System.Windows.Forms.Form

    Friend WithEvents TbProcessTimeValue As TextBox
    Friend WithEvents GrbReactionTimes As GroupBox
    Friend WithEvents TlpReactionTimes As TableLayoutPanel
    Friend WithEvents LbReactionTimes As Label
    Friend WithEvents LbReact1Name As Label
    Friend WithEvents LbReact2Name As Label
    Friend WithEvents Lb209 As Label
    Friend WithEvents Lb219 As Label
    Friend WithEvents Lb229 As Label
    Friend WithEvents Lb239 As Label
    Friend WithEvents Label261 As Label
    Friend WithEvents LbReact1TimeScale As Label
    Friend WithEvents LbReact2TimeScale As Label
    Friend WithEvents LbMacroMixingTime As Label
    Friend WithEvents LbMesoMixingTime As Label
    Friend WithEvents LbMicroMixingTime As Label
    Friend WithEvents LbR1TimeValue As Label
    Friend WithEvents LbR2TimeValue As Label
    Friend WithEvents LbMacroTimeValue As Label
    Friend WithEvents LbMesoTimeValue As Label
    Friend WithEvents LbMicroTimeValue As Label
    Friend WithEvents LbR1TimeA As Label
    Friend WithEvents LbR1TimeB As Label
    Friend WithEvents LbR1TimeC As Label
    Friend WithEvents LbR1TimeD As Label
    Friend WithEvents LbR1TimeE As Label
    Friend WithEvents LbRt2TimeA As Label
    Friend WithEvents LbRt2TimeB As Label
    Friend WithEvents LbRt2TimeC As Label
    Friend WithEvents LbRt2TimeD As Label
    Friend WithEvents LbRt2TimeE As Label
    Friend WithEvents TsBladePassFrequency As ToolStripMenuItem
    Friend WithEvents Label157bottomextresistance As Label
    Friend WithEvents CbBottomHTresistance As ComboBox
    Friend WithEvents LblBottomJacketWidthcaption As Label
    Friend WithEvents TxtBottomJacketWidth As TextBox
    Friend WithEvents GrbTlpHTjackets As Panel
    Friend WithEvents GrbHTInternals As Panel
    Friend WithEvents TlpGasFlowCheckBoxes As TableLayoutPanel
    Friend WithEvents CkCalculateMTR As CheckBox
    Friend WithEvents TbCaverage As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents TbCsaturation As TextBox
    Friend WithEvents LbCsaturation As Label
    Friend WithEvents LbCaverage As Label

    Private Sub AppMainWF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The Graphics object is needed only to read DpiX, so it is disposed straight after the
        ' reading.
        Dim ControlGraphics As Graphics = Me.CreateGraphics()
        AppMainCODE.ScreenDPI = CInt(ControlGraphics.DpiX)
        ControlGraphics.Dispose()

        ' 96 DPI is the baseline at which the designed font sizes are kept unchanged.
        If AppMainCODE.ScreenDPI <> 96 Then
            InterfaceSetFontSizes.ChangeAllFonts(InterfaceSetFontSizes.FontScalingFromUI(), False)
        End If

        ' Both conditions are tested on AppMainCODE.AppMain rather than Me. For example, DPI 144
        ' with width 1700 hides the toggle, while width 1860 keeps it visible.
        If AppMainCODE.ScreenDPI > 130 And AppMainCODE.AppMain.Width < 1860 Then
            '1440 x 2560
            AppMainCODE.AppMain.TgStandardSpeed.Visible = False
        End If

    End Sub

    Private Sub Appmain_formclosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Cancel is set before the dialog opens, so this handler never lets the close go ahead
        ' itself.
        e.Cancel = True
        PanelExit.ShowDialog()
    End Sub

End Class
