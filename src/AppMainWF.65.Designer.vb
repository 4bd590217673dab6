Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents RbBM05_Elliptical As RadioButton
    Friend WithEvents PbBM02_ASME As PictureBox
    Friend WithEvents RbBM02_ASME As RadioButton
    Friend WithEvents PbBM07_ASME6 As PictureBox
    Friend WithEvents RbBM07_ASME6 As RadioButton
    Friend WithEvents PbBM08_ASME10 As PictureBox
    Friend WithEvents RbBM08_ASME10 As RadioButton
    Friend WithEvents PbBM09_ASME8010 As PictureBox
    Friend WithEvents RbBM09_ASME8010 As RadioButton
    Friend WithEvents PbBM10_ASME806 As PictureBox
    Friend WithEvents RbBM10_ASME806 As RadioButton
    Friend WithEvents PbBM18_AngleFB As PictureBox
    Friend WithEvents RbBM18_AngleFB As RadioButton
    Friend WithEvents PbBM03_Conical As PictureBox
    Friend WithEvents PbBM05_Elliptical As PictureBox
    Friend WithEvents PbBM04_Dish As PictureBox
    Friend WithEvents PbBM06_Hemi As PictureBox
    Friend WithEvents PbBM15_AngleLR As PictureBox
    Friend WithEvents PbBM11_DIN28011 As PictureBox
    Friend WithEvents RbBM15_AngleLR As RadioButton
    Friend WithEvents RbBM11_DIN28011 As RadioButton
    Friend WithEvents PbBM12_DIN28013 As PictureBox
    Friend WithEvents RbBM12_DIN28013 As RadioButton
    Friend WithEvents PbBM17_AngleBF As PictureBox
    Friend WithEvents PbBM16_AngleRL As PictureBox
    Friend WithEvents RbBM17_AngleBF As RadioButton
    Friend WithEvents RbBM16_AngleRL As RadioButton
    Friend WithEvents PbTH02_ASME As PictureBox
    Friend WithEvents RbTH02_ASME As RadioButton
    Friend WithEvents PbTH07_ASME6 As PictureBox
    Friend WithEvents RbTH07_ASME6 As RadioButton
    Friend WithEvents PbTH08_ASME10 As PictureBox
    Friend WithEvents RbTH08_ASME10 As RadioButton
    Friend WithEvents PbTH09_ASME8010 As PictureBox
    Friend WithEvents RbTH09_ASME8010 As RadioButton
    Friend WithEvents PbTH10_ASME806 As PictureBox
    Friend WithEvents RbTH10_ASME806 As RadioButton
End Class
