Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents CKDrivesSet3 As CheckBox
    Friend WithEvents CKDrivesSet2 As CheckBox
    Friend WithEvents LabelDrivesCaption As Label
    Friend WithEvents LabelDrivesStyle As Label
    Friend WithEvents LabelDriveOCA As Label
    Friend WithEvents TB511offcenterangle1 As TextBox
    Friend WithEvents LabelDriveOCD As Label
    Friend WithEvents TB510offcenterdistance1 As TextBox
    Friend WithEvents LB101shaftoffbottom As Label
    Friend WithEvents LB100shaftdiameter As Label
    Friend WithEvents LabelShaftDesign As Label
    Friend WithEvents CKdriveShaftAuto1 As CheckBox
    Friend WithEvents LabelDriveShaftSupport As Label
    Friend WithEvents CKdriveSteadyBearing1 As CheckBox
    Friend WithEvents LabelDriveName As Label
    Friend WithEvents LabelDriveMotorkW As Label
    Friend WithEvents LabelDriveMaxLoad As Label
    Friend WithEvents TB508maximumload1 As TextBox
    Friend WithEvents LabelDriveSpeedRPS As Label
    Friend WithEvents TB062revspeed1 As TextBox
    Friend WithEvents LabelDriveRotation As Label
    Friend WithEvents CBrotation1 As ComboBox
    Friend WithEvents CBDriveStyle1 As ComboBox
    Friend WithEvents CKdriveShaftAuto2 As CheckBox
    Friend WithEvents CKdriveSteadyBearing2 As CheckBox
    Friend WithEvents TB508maximumload2 As TextBox
    Friend WithEvents TB062revspeed2 As TextBox
    Friend WithEvents CBrotation2 As ComboBox
    Friend WithEvents TB511offcenterangle2 As TextBox
    Friend WithEvents TB510offcenterdistance2 As TextBox
    Friend WithEvents CKdriveShaftAuto3 As CheckBox
    Friend WithEvents CKdriveSteadyBearing3 As CheckBox
    Friend WithEvents CKdriveSteadyBearing4 As CheckBox
    Friend WithEvents CKdriveShaftAuto4 As CheckBox
    Friend WithEvents CBDriveStyle2 As ComboBox
    Friend WithEvents CBDriveStyle3 As ComboBox
    Friend WithEvents CBDriveStyle4 As ComboBox
End Class
