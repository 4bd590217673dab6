Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents ImpRb04 As RadioButton
    Friend WithEvents ImpRb05 As RadioButton
    Friend WithEvents ImpRb06 As RadioButton
    Friend WithEvents ImpRb08 As RadioButton
    Friend WithEvents ImpRb09 As RadioButton
    Friend WithEvents ImpRb10 As RadioButton
    Friend WithEvents ImpRb11 As RadioButton
    Friend WithEvents ImpRb12 As RadioButton
    Friend WithEvents ImpRb13 As RadioButton
    Friend WithEvents ImpRb14 As RadioButton
    Friend WithEvents ImpRb15 As RadioButton
    Friend WithEvents ImpRb16 As RadioButton
    Friend WithEvents ImpRb17 As RadioButton
    Friend WithEvents ImpRb18 As RadioButton
    Friend WithEvents ImpRb19 As RadioButton
    Friend WithEvents ImpRb20 As RadioButton
    Friend WithEvents ImpRb07 As RadioButton
    Friend WithEvents ImpRb21 As RadioButton
    Friend WithEvents ImpRb22 As RadioButton
    Friend WithEvents ImpRb23 As RadioButton
    Friend WithEvents ImpRb24 As RadioButton
    Friend WithEvents ImpRb25 As RadioButton
    Friend WithEvents ImpRb26 As RadioButton
    Friend WithEvents ImpBox21 As PictureBox
    Friend WithEvents ImpBox22 As PictureBox
    Friend WithEvents ImpBox23 As PictureBox
    Friend WithEvents ImpBox24 As PictureBox
    Friend WithEvents ImpBox25 As PictureBox
    Friend WithEvents ImpBox26 As PictureBox
    Friend WithEvents GrbTopHeadStyles As GroupBox
    Friend WithEvents GrbBottomStyles As GroupBox
    Friend WithEvents RbBM06_Hemi As RadioButton
    Friend WithEvents RbBM13_Elliptical191 As RadioButton
    Friend WithEvents RbBM13_Elliptical21 As RadioButton
    Friend WithEvents PbBM01_Flat As PictureBox
    Friend WithEvents PbBM13_Elliptical21 As PictureBox
    Friend WithEvents PbBM13_Elliptical191 As PictureBox
    Friend WithEvents RbBM01_Flat As RadioButton
    Friend WithEvents RbBM03_Conical As RadioButton
    Friend WithEvents RbBM04_Dish As RadioButton
End Class
