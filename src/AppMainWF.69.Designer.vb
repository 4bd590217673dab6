Option Strict Off
Option Explicit On

Partial Class AppMainWF
    Inherits System.Windows.Forms.Form
    Friend WithEvents TsPreviewEquipment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator73 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TsPreviews As System.Windows.Forms.ToolStripButton
    Friend WithEvents LblStraightSide2 As System.Windows.Forms.Label
    Friend WithEvents LblVesselDiameter2 As System.Windows.Forms.Label
    Friend WithEvents LblStraightSide3 As System.Windows.Forms.Label
    Friend WithEvents TsEquipmentGuide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsApplicationGuide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator74 As ToolStripSeparator
    Friend WithEvents LbSpargerDeltaP As Label
    Friend WithEvents LbSpargerDP1 As Label
    Friend WithEvents LbSpargerDP2 As Label
    Friend WithEvents LbSpargerDP3 As Label
    Friend WithEvents LbSpargerDP4 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents LbFlgFlgflooding As Label
    Friend WithEvents TsSaveComparison As ToolStripMenuItem
    Friend WithEvents LblHTRmessage As Label
    Friend WithEvents TsCopyDrawingCaptions As ToolStripMenuItem
    Friend WithEvents GrbVesselStyle As GroupBox
    Friend WithEvents TlpVesselStyle As TableLayoutPanel
    Friend WithEvents RbCylindrical As RadioButton
    Friend WithEvents PbCylindrical As PictureBox
    Friend WithEvents PbRectangular As PictureBox
    Friend WithEvents PbConical As PictureBox
    Friend WithEvents RbRectangular As RadioButton
    Friend WithEvents RbConical As RadioButton
    Friend WithEvents PbMultiLevel As PictureBox
    Friend WithEvents RbMultiLevel As RadioButton
    Friend WithEvents RbHorizontal As RadioButton
    Friend WithEvents PbHorizontal As PictureBox
    Friend WithEvents TsGlassLinedSystem As ToolStripMenuItem
    Friend WithEvents TsFloatingSolids As ToolStripMenuItem
    Friend WithEvents TsAutoDetect As ToolStripMenuItem
    Friend WithEvents LbMdMotorSpeed0 As Label
    Friend WithEvents LbMdSpeedRange0 As Label
    Friend WithEvents LbMdVoltageHz0 As Label
    Friend WithEvents LbMdMotorCover0 As Label
    Friend WithEvents LbMdGearboxStyle0 As Label
    Friend WithEvents LbMdPaintSystem0 As Label
    Friend WithEvents LbMdColor0 As Label
    Friend WithEvents LbMdLubrication0 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents CbMdMotorSpeed0 As ComboBox
    Friend WithEvents TbMdSpeedRange0 As TextBox
    Friend WithEvents CbMdVoltageHz0 As ComboBox
    Friend WithEvents CbMdMotorCover0 As ComboBox
    Friend WithEvents CbMdGearboxStyle0 As ComboBox
End Class
