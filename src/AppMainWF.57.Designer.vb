Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents TsDrawBearing As ToolStripMenuItem
    Friend WithEvents TabMechanical As TabPage
    Friend WithEvents TableImpWeights As TableLayoutPanel
    Friend WithEvents LbImp8 As Label
    Friend WithEvents LbImp7 As Label
    Friend WithEvents LbImp6 As Label
    Friend WithEvents LbImp5 As Label
    Friend WithEvents LbImp4 As Label
    Friend WithEvents LbImp3 As Label
    Friend WithEvents LbImp2 As Label
    Friend WithEvents LbImp1 As Label
    Friend WithEvents TlpWettedParts1 As TableLayoutPanel
    Friend WithEvents LbWPdensity As Label
    Friend WithEvents LbWPyield As Label
    Friend WithEvents LbWPtensile As Label
    Friend WithEvents LbWPelasticity As Label
    Friend WithEvents CB008wettedmaterial As Windows.Forms.ComboBox
    Friend WithEvents Label41WettedPartsMaterial As Label
    Friend WithEvents CbShaftType3 As Windows.Forms.ComboBox
    Friend WithEvents CbShaftType1 As Windows.Forms.ComboBox
    Friend WithEvents CbShaftType2 As Windows.Forms.ComboBox
    Friend WithEvents CbShaftType4 As Windows.Forms.ComboBox
    Friend WithEvents LbMDriveType As Label
    Friend WithEvents TbWPdensity As TextBox
    Friend WithEvents TbWPYield As TextBox
    Friend WithEvents TbWPtensile As TextBox
    Friend WithEvents TbWPelasticity As TextBox
    Friend WithEvents TbImpWeight1 As TextBox
    Friend WithEvents TbImpWeight2 As TextBox
    Friend WithEvents TbImpWeight3 As TextBox
    Friend WithEvents TbImpWeight4 As TextBox
    Friend WithEvents TbImpWeight5 As TextBox
    Friend WithEvents TbImpWeight6 As TextBox
    Friend WithEvents TbImpWeight7 As TextBox
    Friend WithEvents TbImpWeight8 As TextBox
    Friend WithEvents GBwettedparts As GroupBox
    Friend WithEvents Gbimpellers As GroupBox
    Friend WithEvents TlpImpWeightSetting As TableLayoutPanel
    Friend WithEvents Label48 As Label
    Friend WithEvents RbWeightCalculate As RadioButton
    Friend WithEvents RbWeightSpecify As RadioButton
    Friend WithEvents GBdrives As GroupBox
End Class
