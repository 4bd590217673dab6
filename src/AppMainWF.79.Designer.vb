Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents TsCounterClockwise As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator85 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator86 As ToolStripSeparator
    Friend WithEvents TsMilatixDflt As ToolStripMenuItem
    Friend WithEvents TsCalnezaDflt As ToolStripMenuItem
    Friend WithEvents TsMilatixSeparator As ToolStripSeparator
    Friend WithEvents BtnCopyPasteMechanical As Button
    Friend WithEvents TsNorvotixDflt As ToolStripMenuItem
    Friend WithEvents CkCalculateOTR As CheckBox
    Friend WithEvents LbSolidsDissolution As Label
    Friend WithEvents CbSolidsDissolution As ComboBox
    Friend WithEvents TbAdjustPo4 As TextBox
    Friend WithEvents TbAdjustPo3 As TextBox
    Friend WithEvents TbAdjustPo2 As TextBox
    Friend WithEvents TbAdjustPo1 As TextBox
    Friend WithEvents CkAdjustPoEnabled As CheckBox
    Friend WithEvents LblImpPoNrtxt As Label
    Friend WithEvents TsSeparatorCustomAdjustments As ToolStripSeparator
    Friend WithEvents TsTurnOffCustomAdj As ToolStripMenuItem
    Friend WithEvents TsTurnOffCustomAdjAll As ToolStripMenuItem
    Friend WithEvents LbTipSpeed As Label
    Friend WithEvents LbTipSpeedValue As Label
    Friend WithEvents CbShaftDesignMethod4 As ComboBox
    Friend WithEvents CbShaftDesignMethod3 As ComboBox
    Friend WithEvents CbShaftDesignMethod2 As ComboBox
    Friend WithEvents CbShaftDesignMethod1 As ComboBox
    Friend WithEvents TlpDrivesBottom As TableLayoutPanel
    Friend WithEvents LbShaftWeight As Label
    Friend WithEvents LbShaftAdditionalWeight As Label
    Friend WithEvents LbShaftTotalWeight As Label
    Friend WithEvents TbShaftAdditionalWt4 As TextBox
    Friend WithEvents TbShaftAdditionalWt3 As TextBox
    Friend WithEvents TbShaftAdditionalWt2 As TextBox
    Friend WithEvents TbShaftAdditionalWt1 As TextBox
    Friend WithEvents LbShaftWeightValue4 As Label
    Friend WithEvents LbShaftWeightValue3 As Label
    Friend WithEvents LbShaftWeightValue2 As Label
    Friend WithEvents LbShaftWeightValue1 As Label
    Friend WithEvents ToolStripSeparator87 As ToolStripSeparator
End Class
