Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents PbTH11_DIN28011 As PictureBox
    Friend WithEvents RbTH11_DIN28011 As RadioButton
    Friend WithEvents PbTH12_DIN28013 As PictureBox
    Friend WithEvents RbTH12_DIN28013 As RadioButton
    Friend WithEvents RbTH06_Hemi As RadioButton
    Friend WithEvents PbTH06_Hemi As PictureBox
    Friend WithEvents RbTH13_Elliptical191 As RadioButton
    Friend WithEvents PbTH13_Elliptical191 As PictureBox
    Friend WithEvents RbTH13_Elliptical21 As RadioButton
    Friend WithEvents PbTH13_Elliptical21 As PictureBox
    Friend WithEvents RbTH05_Elliptical As RadioButton
    Friend WithEvents PbTH05_Elliptical As PictureBox
    Friend WithEvents RbTH04_Dish As RadioButton
    Friend WithEvents PbTH04_Dish As PictureBox
    Friend WithEvents RbTH03_Conical As RadioButton
    Friend WithEvents PbTH03_Conical As PictureBox
    Friend WithEvents RbTH01_Flat As RadioButton
    Friend WithEvents PbTH01_Flat As PictureBox
    Friend WithEvents PbTH00_Open As PictureBox
    Friend WithEvents RbTH00_Open As RadioButton
    Friend WithEvents TlpBottomStyles As TableLayoutPanel
    Friend WithEvents TlpTopHeadStyles As TableLayoutPanel
    Friend WithEvents GrbTankHeadsRight As GroupBox
    Friend WithEvents TlpTankHeadsRight As TableLayoutPanel
    Friend WithEvents RbRight_01Flat As RadioButton
    Friend WithEvents PbRight_01Flat As PictureBox
    Friend WithEvents PbRight_04Dish As PictureBox
    Friend WithEvents PbRight_02ASME As PictureBox
    Friend WithEvents PbRight_05Elliptical As PictureBox
    Friend WithEvents RbRight_04Dish As RadioButton
    Friend WithEvents RbRight_02ASME As RadioButton
    Friend WithEvents PbRight_06Hemi As PictureBox
    Friend WithEvents RbRight_06Hemi As RadioButton
    Friend WithEvents RbRight_05Elliptical As RadioButton
    Friend WithEvents GrbTankHeadsLeft As GroupBox
    Friend WithEvents TlpTankHeadsLeft As TableLayoutPanel
    Friend WithEvents PbLeft_01Flat As PictureBox
    Friend WithEvents RbLeft_01Flat As RadioButton
    Friend WithEvents PbLeft_06Hemi As PictureBox
    Friend WithEvents RbLeft_06Hemi As RadioButton
End Class
