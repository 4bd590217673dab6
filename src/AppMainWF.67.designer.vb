Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents PbLeft_04Dish As PictureBox
    Friend WithEvents RbLeft_04Dish As RadioButton
    Friend WithEvents PbLeft_02ASME As PictureBox
    Friend WithEvents RbLeft_02ASME As RadioButton
    Friend WithEvents PbLeft_05Elliptical As PictureBox
    Friend WithEvents RbLeft_05Elliptical As RadioButton
    Friend WithEvents GrbHeadsRectangular As GroupBox
    Friend WithEvents TlpHeadsRectangular As TableLayoutPanel
    Friend WithEvents PbRtop_00Open As PictureBox
    Friend WithEvents RbRtop_00Open As RadioButton
    Friend WithEvents PbRtop_01Flat As PictureBox
    Friend WithEvents RbRtop_01Flat As RadioButton
    Friend WithEvents GrbBottomsRectangular As GroupBox
    Friend WithEvents TlpBottomsRectangular As TableLayoutPanel
    Friend WithEvents RbRbot_18AngledFB As RadioButton
    Friend WithEvents PbRbot_18AngledFB As PictureBox
    Friend WithEvents RbRbot_16AngledRL As RadioButton
    Friend WithEvents RbRbot_01Flat As RadioButton
    Friend WithEvents PbRbot_01Flat As PictureBox
    Friend WithEvents PbRbot_16AngledRL As PictureBox
    Friend WithEvents PbRbot_15AngledLR As PictureBox
    Friend WithEvents RbRbot_15AngledLR As RadioButton
    Friend WithEvents RbRbot_17AngledBF As RadioButton
    Friend WithEvents PbRbot_17AngledBF As PictureBox
    Friend WithEvents PbX_VesselClosePanels As PictureBox
    Friend WithEvents PbXcloseImpellerPanels As PictureBox
    Friend WithEvents GrbBaffleStyles As GroupBox
    Friend WithEvents RbBfConcave As RadioButton
    Friend WithEvents TlpBafflesFlat As TableLayoutPanel
    Friend WithEvents RbBfStdFlat As RadioButton
    Friend WithEvents RbBfFlatT10 As RadioButton
    Friend WithEvents RbBfFlatT12 As RadioButton
    Friend WithEvents RbBfFlatT24 As RadioButton
    Friend WithEvents RbBfFlatT48 As RadioButton
    Friend WithEvents RbBfFlatVortex As RadioButton
    Friend WithEvents RbBfFlatDrawdown As RadioButton
    Friend WithEvents PbBfRoundPipe As PictureBox
    Friend WithEvents PbBfFinger2 As PictureBox
    Friend WithEvents PbBfDstyle As PictureBox
End Class
