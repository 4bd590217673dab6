Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents CbRPMspeed3 As ComboBox
    Friend WithEvents CbRPMspeed4 As ComboBox
    Friend WithEvents CB059motorkw1 As ComboBox
    Friend WithEvents CB059motorkw2 As ComboBox
    Friend WithEvents CB059motorkw3 As ComboBox
    Friend WithEvents CB059motorkw4 As ComboBox
    Friend WithEvents LbSolidsDiffusionC As Label
    Friend WithEvents LbSolubility As Label
    Friend WithEvents LbDissolvingTimeHMS As Label
    Friend WithEvents LbDissolveTimeUngassed As Label
    Friend WithEvents LbDissolveTimeGassed As Label
    Friend WithEvents TlpAdditionalNjsMethods As TableLayoutPanel
    Friend WithEvents TsSaveDesignList As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator63 As ToolStripSeparator
    Friend WithEvents LbBaffleHeight As Label
    Friend WithEvents LbBaffleHt4 As Label
    Friend WithEvents LbBaffleHt3 As Label
    Friend WithEvents LbBaffleHt2 As Label
    Friend WithEvents LbBaffleHt1 As Label
    Friend WithEvents TsMaterialDrawdown As ToolStripMenuItem
    Friend WithEvents TsSurfaceVortex As ToolStripMenuItem
    Friend WithEvents TsSuspension As ToolStripMenuItem
    Friend WithEvents LbLevelIndicator1 As Label
    Friend WithEvents TbLevelIndicator1 As TextBox
    Friend WithEvents LbTotalFlowCaption As Label
    Friend WithEvents LbTotalFlowRate As Label
    Friend WithEvents LbTotalFlowGassed As Label
    Friend WithEvents LbVesselNote As Label
    Friend WithEvents TbVesselNote As TextBox
    Friend WithEvents LbPjs As Label
    Friend WithEvents LbPjsgValue As Label
    Friend WithEvents LbPjsuValue As Label
    Friend WithEvents TsComma As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator65 As ToolStripSeparator
    Friend WithEvents LbShaftLength As Label
    Friend WithEvents LbAdjustShaftLength As Label
    Friend WithEvents TbShaftLength1 As TextBox
    Friend WithEvents TbShaftLength2 As TextBox
    Friend WithEvents TbShaftLength3 As TextBox
    Friend WithEvents TbShaftLength4 As TextBox
    Friend WithEvents CkAutoAdjustShaftLength1 As CheckBox
    Friend WithEvents CkAutoAdjustShaftLength3 As CheckBox
    Friend WithEvents CkAutoAdjustShaftLength4 As CheckBox
    Friend WithEvents CkAutoAdjustShaftLength2 As CheckBox
End Class
