Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents CkAddSolidsImpact As CheckBox
    Friend WithEvents CkAddImpAtLiqLevel As CheckBox
    Friend WithEvents CkAddSurfaceVortex As CheckBox
    Friend WithEvents CkAddBoiling As CheckBox
    Friend WithEvents CkAddChlorine As CheckBox
    Friend WithEvents CkWaterTreatment As CheckBox
    Friend WithEvents CkAddMixWhileDraining As CheckBox
    Friend WithEvents CkAddFoaming As CheckBox
    Friend WithEvents TgMechanical As ToolStripButton
    Friend WithEvents ToolStripSeparator67 As ToolStripSeparator
    Friend WithEvents MechanicalMenuItem As ToolStripMenuItem
    Friend WithEvents TabCompare As TabPage
    Friend WithEvents CbCmpDesign3 As ComboBox
    Friend WithEvents CbCmpDesign2 As ComboBox
    Friend WithEvents CbCmpDesign1 As ComboBox
    Friend WithEvents LbCompare As Label
    Friend WithEvents PbComp1 As PictureBox
    Friend WithEvents PbComp3 As PictureBox
    Friend WithEvents PbComp2 As PictureBox
    Friend WithEvents BtnCompUpdate As Button
    Friend WithEvents DGvCompare As DataGridView
    Friend WithEvents TabDimensionless3 As TabPage
    Friend WithEvents DGvDimensionless As DataGridView
    Friend WithEvents TabPower3 As TabPage
    Friend WithEvents DGvPower As DataGridView
    Friend WithEvents CbCmpDesign4 As ComboBox
    Friend WithEvents PbComp4 As PictureBox
    Friend WithEvents BtnSetActive1 As Button
    Friend WithEvents BtnSetActive4 As Button
    Friend WithEvents BtnSetActive3 As Button
    Friend WithEvents BtnSetActive2 As Button
    Friend WithEvents CkLockActive As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents SendToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SendReportBrowser2 As ToolStripMenuItem
    Friend WithEvents SendReportExcel2 As ToolStripMenuItem
    Friend WithEvents SendReportWord2 As ToolStripMenuItem
    Friend WithEvents SendReportCalc2 As ToolStripMenuItem
    Friend WithEvents SendReportWriter2 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator68 As ToolStripSeparator
    Friend WithEvents SendPaint2 As ToolStripMenuItem
    Friend WithEvents SendPaintNet2 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator69 As ToolStripSeparator
End Class
