Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents TableMechanical As TableLayoutPanel
    Friend WithEvents LbMDrive1 As Label
    Friend WithEvents LbMDrive2 As Label
    Friend WithEvents LbMDrive3 As Label
    Friend WithEvents LbMDrive4 As Label
    Friend WithEvents Label42Sealing As Label
    Friend WithEvents CB007sealing1 As ComboBox
    Friend WithEvents CB007sealing2 As ComboBox
    Friend WithEvents CB007sealing3 As ComboBox
    Friend WithEvents CB007sealing4 As ComboBox
    Friend WithEvents LabelDriveMtngHeight As Label
    Friend WithEvents TBdriveMtngHeight1 As TextBox
    Friend WithEvents TBdriveMtngHeight2 As TextBox
    Friend WithEvents TBdriveMtngHeight3 As TextBox
    Friend WithEvents TBdriveMtngHeight4 As TextBox
    Friend WithEvents LbDriveFlange As Label
    Friend WithEvents LbNozzleHeight As Label
    Friend WithEvents TbNozzleHeight1 As TextBox
    Friend WithEvents TbNozzleHeight2 As TextBox
    Friend WithEvents TbNozzleHeight3 As TextBox
    Friend WithEvents TbNozzleHeight4 As TextBox
    Friend WithEvents LbServiceFactor As Label
    Friend WithEvents LbMBearingSpan As Label
    Friend WithEvents TbBearingSpan1 As TextBox
    Friend WithEvents TbBearingSpan2 As TextBox
    Friend WithEvents TbBearingSpan3 As TextBox
    Friend WithEvents TbBearingSpan4 As TextBox
    Friend WithEvents LbDriveNote As Label
    Friend WithEvents TbDriveNote1 As TextBox
    Friend WithEvents TbDriveNote2 As TextBox
    Friend WithEvents TbDriveNote3 As TextBox
    Friend WithEvents TbDriveNote4 As TextBox
    Friend WithEvents LbWeights As Label
    Friend WithEvents LbThickness As Label
    Friend WithEvents TbThick8 As TextBox
    Friend WithEvents TbThick7 As TextBox
    Friend WithEvents TbThick6 As TextBox
End Class
