Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents Lb2ndTemperature As Label
    Friend WithEvents Tb2ndTemperature As TextBox
    Friend WithEvents TsSendDataSheet As ToolStripMenuItem
    Friend WithEvents TsSaveDataSheet As ToolStripMenuItem
    Friend WithEvents TsDatasheetToWord As ToolStripMenuItem
    Friend WithEvents TsDatasheetToBrowser As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator90 As ToolStripSeparator
    Friend WithEvents TsOpenDocFolder As ToolStripMenuItem
    Friend WithEvents CkAdjustNqEnabled As CheckBox
    Friend WithEvents LblImpNqNrtxt As Label
    Friend WithEvents LbGassedPgPuSetting As Label
    Friend WithEvents LbGassedPgPuRatio As Label
    Friend WithEvents TbAdjustNq4 As TextBox
    Friend WithEvents TbAdjustNq3 As TextBox
    Friend WithEvents TbAdjustNq2 As TextBox
    Friend WithEvents TbAdjustNq1 As TextBox
    Friend WithEvents CbGassedPgPu1 As ComboBox
    Friend WithEvents CbGassedPgPu4 As ComboBox
    Friend WithEvents CbGassedPgPu3 As ComboBox
    Friend WithEvents CbGassedPgPu2 As ComboBox
    Friend WithEvents TbActualPgPu4 As TextBox
    Friend WithEvents TbActualPgPu3 As TextBox
    Friend WithEvents TbActualPgPu2 As TextBox
    Friend WithEvents TbActualPgPu1 As TextBox
    Friend WithEvents CkCustomAdjustmentsRequired As CheckBox
    Friend WithEvents CkCustomAdjustmentsImpTab As CheckBox
    Friend WithEvents GbImpellerHeader As GroupBox
    Friend WithEvents LbSlurryViscosityMethod As Label
    Friend WithEvents LbSlurryViscosity As Label
    Friend WithEvents CbCalcWallJacketHTres As ComboBox
    Friend WithEvents TbSlurryViscosity As TextBox
    Friend WithEvents CbSlurryViscosityMethod As ComboBox
    Friend WithEvents TlpSolidSuspensionTop As TableLayoutPanel
    Friend WithEvents FenviNoBatchModeMenu As ToolStripMenuItem
    Friend WithEvents TsZoom080 As ToolStripMenuItem
End Class
