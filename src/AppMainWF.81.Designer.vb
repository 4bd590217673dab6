Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents RbBMCornerFillets As RadioButton
    Friend WithEvents PbRectRoundCorners As PictureBox
    Friend WithEvents PbRectCornerFillets As PictureBox
    Friend WithEvents RbRectRoundCorners As RadioButton
    Friend WithEvents RbRectCornerFillets As RadioButton
    Friend WithEvents TsDrawRulers As ToolStripMenuItem
    Friend WithEvents TsWideBladeHydrofoil As ToolStripMenuItem
    Friend WithEvents TsMagneticImpellers As ToolStripMenuItem
    Friend WithEvents TsSideEnteringSystem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator88 As ToolStripSeparator
    Friend WithEvents TsDrawPumpDirection As ToolStripMenuItem
    Friend WithEvents TsCounterflow As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator89 As ToolStripSeparator
    Friend WithEvents TsWebsite As ToolStripMenuItem
    Friend WithEvents TsYouTube As ToolStripMenuItem
    Friend WithEvents BtnResizeHTinternals As Button
    Friend WithEvents TsIncludeDrawing As ToolStripMenuItem
    Friend WithEvents TbDriveAdditionalWeight4 As TextBox
    Friend WithEvents TbDriveAdditionalWeight3 As TextBox
    Friend WithEvents TbDriveAdditionalWeight2 As TextBox
    Friend WithEvents TbDriveAdditionalWeight1 As TextBox
    Friend WithEvents TbDriveWeight4 As TextBox
    Friend WithEvents TbDriveWeight3 As TextBox
    Friend WithEvents TbDriveWeight2 As TextBox
    Friend WithEvents TbDriveWeight1 As TextBox
    Friend WithEvents LbDriveWeight As Label
    Friend WithEvents LbDriveAdditionalWeight As Label
    Friend WithEvents LbDriveShaftImpellersWeight As Label
    Friend WithEvents LbShaftImpellersWeight As Label
    Friend WithEvents LbDriveShaftImpWt4 As Label
    Friend WithEvents LbDriveShaftImpWt3 As Label
    Friend WithEvents LbDriveShaftImpWt2 As Label
    Friend WithEvents LbDriveShaftImpWt1 As Label
    Friend WithEvents LbShaftImpellersWeightValue4 As Label
    Friend WithEvents LbShaftImpellersWeightValue3 As Label
    Friend WithEvents LbShaftImpellersWeightValue2 As Label
    Friend WithEvents LbShaftImpellersWeightValue1 As Label
    Friend WithEvents LbShaftTotalWeightValue4 As Label
    Friend WithEvents LbShaftTotalWeightValue3 As Label
    Friend WithEvents LbShaftTotalWeightValue2 As Label
    Friend WithEvents LbShaftTotalWeightValue1 As Label
    Friend WithEvents RbRbotSemiCylinder As RadioButton
    Friend WithEvents PbRbotSemiCylinder As PictureBox
End Class
