Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents CbMdLubrication0 As ComboBox
    Friend WithEvents CbMdPaintSystem0 As ComboBox
    Friend WithEvents CbMdColor0 As ComboBox
    Friend WithEvents CbFlange1 As ComboBox
    Friend WithEvents CbFlange2 As ComboBox
    Friend WithEvents CbFlange3 As ComboBox
    Friend WithEvents CbFlange4 As ComboBox
    Friend WithEvents CbFlangeRating1 As ComboBox
    Friend WithEvents CbFlangeRating2 As ComboBox
    Friend WithEvents CbFlangeRating3 As ComboBox
    Friend WithEvents CbFlangeRating4 As ComboBox
    Friend WithEvents LbMdMotorSpeed1 As Label
    Friend WithEvents LbMdSpeedRange1 As Label
    Friend WithEvents LbMdVoltageHz1 As Label
    Friend WithEvents LbMdMotorCover1 As Label
    Friend WithEvents LbMdGearboxStyle1 As Label
    Friend WithEvents LbMdLubrication1 As Label
    Friend WithEvents LbMdPaintSystem1 As Label
    Friend WithEvents LbMdColor1 As Label
    Friend WithEvents CbMdMotorSpeed1 As ComboBox
    Friend WithEvents CbMdVoltageHz1 As ComboBox
    Friend WithEvents CbMdMotorCover1 As ComboBox
    Friend WithEvents CbMdGearboxStyle1 As ComboBox
    Friend WithEvents CbMdLubrication1 As ComboBox
    Friend WithEvents CbMdPaintSystem1 As ComboBox
    Friend WithEvents CbMdColor1 As ComboBox
    Friend WithEvents CbMdMotorSpeed2 As ComboBox
    Friend WithEvents CbMdVoltageHz2 As ComboBox
    Friend WithEvents CbMdMotorCover2 As ComboBox
    Friend WithEvents CbMdGearboxStyle2 As ComboBox
    Friend WithEvents CbMdLubrication2 As ComboBox
    Friend WithEvents CbMdPaintSystem2 As ComboBox
    Friend WithEvents CbMdColor2 As ComboBox
    Friend WithEvents CbMdMotorSpeed3 As ComboBox
    Friend WithEvents CbMdVoltageHz3 As ComboBox
End Class
