Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents CbMdMotorCover3 As ComboBox
    Friend WithEvents CbMdGearboxStyle3 As ComboBox
    Friend WithEvents CbMdLubrication3 As ComboBox
    Friend WithEvents CbMdPaintSystem3 As ComboBox
    Friend WithEvents CbMdColor3 As ComboBox
    Friend WithEvents CbMdMotorSpeed4 As ComboBox
    Friend WithEvents CbMdVoltageHz4 As ComboBox
    Friend WithEvents CbMdMotorCover4 As ComboBox
    Friend WithEvents CbMdGearboxStyle4 As ComboBox
    Friend WithEvents CbMdLubrication4 As ComboBox
    Friend WithEvents CbMdPaintSystem4 As ComboBox
    Friend WithEvents CbMdColor4 As ComboBox
    Friend WithEvents TbMdSpeedRange1 As TextBox
    Friend WithEvents TbMdSpeedRange2 As TextBox
    Friend WithEvents TbMdSpeedRange3 As TextBox
    Friend WithEvents TbMdSpeedRange4 As TextBox
    Friend WithEvents TlpWettedParts2 As TableLayoutPanel
    Friend WithEvents LbMdWetPartsNote As Label
    Friend WithEvents LbMdSurfaceFinish As Label
    Friend WithEvents TbMdWettedPartsNote As TextBox
    Friend WithEvents CbMdSurfaceFinish As ComboBox
    Friend WithEvents Label31 As Label
    Friend WithEvents CbAddNote1 As ComboBox
    Friend WithEvents CbAddNote2 As ComboBox
    Friend WithEvents Label39 As Label
    Friend WithEvents CkAdditionalTechnicalData As CheckBox
    Friend WithEvents TsDrawSolids As ToolStripMenuItem
    Friend WithEvents TabThermal As TabPage
    Friend WithEvents TlpThermalPrimaryLiquid As TableLayoutPanel
    Friend WithEvents LabelHTRPrimaryLiquid As Label
    Friend WithEvents LB313heatcapacity As Label
    Friend WithEvents LB314heatconductivity As Label
    Friend WithEvents LbViscExponent As Label
    Friend WithEvents LbViscExponent2 As Label
    Friend WithEvents TlpThermalProcess2 As TableLayoutPanel
    Friend WithEvents LbThermalProcess As Label
    Friend WithEvents LbThrmHeatGenSpecific As Label
    Friend WithEvents TbThrmHeatGenSpecific As TextBox
    Friend WithEvents LbThrmHeatGenTotal As Label
    Friend WithEvents LbThrmHeatGenTotalValue As Label
End Class
