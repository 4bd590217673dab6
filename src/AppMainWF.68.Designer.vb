Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents PbBfHstyle As PictureBox
    Friend WithEvents PbBfFlattened As PictureBox
    Friend WithEvents PbBfFin As PictureBox
    Friend WithEvents PbBfConcave As PictureBox
    Friend WithEvents RbBfFinger2 As RadioButton
    Friend WithEvents RbBfRoundPipe As RadioButton
    Friend WithEvents RbBfDstyle As RadioButton
    Friend WithEvents RbBfHstyle As RadioButton
    Friend WithEvents RbBfFlattened As RadioButton
    Friend WithEvents RbBfFin As RadioButton
    Friend WithEvents TlpBafflesGlass As TableLayoutPanel
    Friend WithEvents RbBfFinger3 As RadioButton
    Friend WithEvents RbBfFinger4 As RadioButton
    Friend WithEvents LblBfFlattened As Label
    Friend WithEvents LblbBfRoundPipe As Label
    Friend WithEvents PbBfFinger3 As PictureBox
    Friend WithEvents PbBfFinger4 As PictureBox
    Friend WithEvents GrbSpargerStyles As GroupBox
    Friend WithEvents TlpSpargerStyles As TableLayoutPanel
    Friend WithEvents PbSprgDipTube As PictureBox
    Friend WithEvents PbSprgBottleCap As PictureBox
    Friend WithEvents PbSprgPipe As PictureBox
    Friend WithEvents RbSprgQuadPipe As RadioButton
    Friend WithEvents RbSprgPorousPlate As RadioButton
    Friend WithEvents PbSprgPorousPlate As PictureBox
    Friend WithEvents RbSprgPipe As RadioButton
    Friend WithEvents PbSprgQuadPipe As PictureBox
    Friend WithEvents RbSprgDipTube As RadioButton
    Friend WithEvents RbSprgBottleCap As RadioButton
    Friend WithEvents PbSprgStraightPipe As PictureBox
    Friend WithEvents PbSprgRing As PictureBox
    Friend WithEvents RbSprgRing As RadioButton
    Friend WithEvents RbSprgStraightPipe As RadioButton
    Friend WithEvents PbXcloseBafflePanels As PictureBox
    Friend WithEvents PbXcloseSpargerPanels As PictureBox
    Friend WithEvents RbBfNone As RadioButton
    Friend WithEvents GrbBaffleGeometry As GroupBox
    Friend WithEvents GrbSpargerGeometry As GroupBox
    Friend WithEvents TsPreviewImpellers As ToolStripMenuItem
End Class
