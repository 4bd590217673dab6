Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents CB030psd03 As ComboBox
    Friend WithEvents CB031psd04 As ComboBox
    Friend WithEvents CB032psd05 As ComboBox
    Friend WithEvents CB033psd06 As ComboBox
    Friend WithEvents CB034psd07 As ComboBox
    Friend WithEvents CB035psd08 As ComboBox
    Friend WithEvents CB036psd09 As ComboBox
    Friend WithEvents CB037psd10 As ComboBox
    Friend WithEvents CB038psd11 As ComboBox
    Friend WithEvents RbSieve As RadioButton
    Friend WithEvents LbPSDMethod As Label
    Friend WithEvents RbCharacteristicD As RadioButton
    Friend WithEvents RbSizeRanges As RadioButton
    Friend WithEvents LbPSDnotApplicable As Label
    Friend WithEvents TsThreePhaseSystem As ToolStripMenuItem
    Friend WithEvents ImpImageTable As TableLayoutPanel
    Friend WithEvents ImpBox01 As PictureBox
    Friend WithEvents ImpBox02 As PictureBox
    Friend WithEvents ImpBox03 As PictureBox
    Friend WithEvents ImpBox04 As PictureBox
    Friend WithEvents ImpBox05 As PictureBox
    Friend WithEvents ImpBox06 As PictureBox
    Friend WithEvents ImpBox07 As PictureBox
    Friend WithEvents ImpBox08 As PictureBox
    Friend WithEvents ImpBox09 As PictureBox
    Friend WithEvents ImpBox10 As PictureBox
    Friend WithEvents ImpBox11 As PictureBox
    Friend WithEvents ImpBox12 As PictureBox
    Friend WithEvents ImpBox13 As PictureBox
    Friend WithEvents ImpBox14 As PictureBox
    Friend WithEvents ImpBox15 As PictureBox
    Friend WithEvents ImpBox16 As PictureBox
    Friend WithEvents ImpBox17 As PictureBox
    Friend WithEvents ImpBox18 As PictureBox
    Friend WithEvents ImpBox19 As PictureBox
    Friend WithEvents ImpBox20 As PictureBox
    Friend WithEvents ImpRb01 As RadioButton
    Friend WithEvents ImpRb02 As RadioButton
    Friend WithEvents ImpRb03 As RadioButton
End Class
