Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents CBrotation3 As ComboBox
    Friend WithEvents CBrotation4 As ComboBox
    Friend WithEvents TBDriveName3 As TextBox
    Friend WithEvents TBDriveName4 As TextBox
    Friend WithEvents TB508maximumload3 As TextBox
    Friend WithEvents TB508maximumload4 As TextBox
    Friend WithEvents TB062revspeed3 As TextBox
    Friend WithEvents TB062revspeed4 As TextBox
    Friend WithEvents TB510offcenterdistance3 As TextBox
    Friend WithEvents TB511offcenterangle3 As TextBox
    Friend WithEvents TB510offcenterdistance4 As TextBox
    Friend WithEvents TB511offcenterangle4 As TextBox
    Friend WithEvents LabelImpellerConnectedDrive As Label
    Friend WithEvents CBimpellerdrive1 As ComboBox
    Friend WithEvents CBimpellerdrive2 As ComboBox
    Friend WithEvents CBimpellerdrive3 As ComboBox
    Friend WithEvents CBimpellerdrive4 As ComboBox
    Friend WithEvents LabelSpargerStyle As Label
    Friend WithEvents Ck251spargerset1 As CheckBox
    Friend WithEvents Ck251spargerset4 As CheckBox
    Friend WithEvents Ck251spargerset3 As CheckBox
    Friend WithEvents Ck251spargerset2 As CheckBox
    Friend WithEvents CB31sparger3 As ComboBox
    Friend WithEvents CB31sparger4 As ComboBox
    Friend WithEvents LabelSpargerOCDF As Label
    Friend WithEvents TB238spgoffbottom1 As TextBox
    Friend WithEvents TB238spgoffbottom2 As TextBox
    Friend WithEvents TB238spgoffbottom4 As TextBox
    Friend WithEvents TB237spgoffbottom3 As TextBox
End Class
