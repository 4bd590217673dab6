Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents TbThrmEffectivenessWalls As TextBox

    Friend WithEvents TbThrmEffectivenessBottom As TextBox

    Friend WithEvents TbThrmEffectivenessCoils As TextBox

    Friend WithEvents LbThermalFdensity As Label

    Friend WithEvents TbThermalFdensity As TextBox

    Friend WithEvents LbThermalFviscosity As Label

    Friend WithEvents TbThermalFviscosity As TextBox

    Friend WithEvents LbThermalFheatCapacity As Label

    Friend WithEvents LbThermalFconductivity As Label

    Friend WithEvents TbThermalFheatCapacity As TextBox

    Friend WithEvents TbThermalFconductivity As TextBox

    Friend WithEvents LbThrmHTspecification As Label

    Friend WithEvents RbThrmAverageTemperature As RadioButton

    Friend WithEvents RbThrmInletTemperature As RadioButton

    Friend WithEvents CkHeatTransferThermalTab As CheckBox

    Friend WithEvents CkThrmExothermic As CheckBox

    Friend WithEvents CkThrmEndothermic As CheckBox

    Friend WithEvents LbInternalsDescription As Label

    Friend WithEvents CbInternalsType As ComboBox

    Friend WithEvents LbLevelIndicator2 As Label

    Friend WithEvents TbLevelIndicator2 As TextBox

    Friend WithEvents TlpHtrSpecs As TableLayoutPanel

    Friend WithEvents GrbThermalFlowRates As GroupBox

    Friend WithEvents GrbThermalPrimaryLiquid As GroupBox

    Friend WithEvents GrbThermalProcess As GroupBox

    Friend WithEvents ThermalMenuItem As ToolStripMenuItem

    Friend WithEvents GrbHTsystem As GroupBox

    Friend WithEvents LbTubeHTResChoice As Label

    Friend WithEvents CbCalcTubeHTresistance As ComboBox

    Friend WithEvents CbWallFoulingRes As ComboBox

    Friend WithEvents CbWallHTresistance As ComboBox

    Friend WithEvents CbTubeFoulingRes As ComboBox

    Friend WithEvents CbTubeHTResistance As ComboBox

    Friend WithEvents CbBottomFoulingRes As ComboBox

    Friend WithEvents TlpThermalProcess1 As TableLayoutPanel

    Friend WithEvents LbThrmProcessTemp As Label

    Friend WithEvents TbThrmProcessTemp As TextBox

    Friend WithEvents TlpHtrAreas As TableLayoutPanel
End Class
