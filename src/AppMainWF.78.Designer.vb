Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents TsWindowText100 As ToolStripMenuItem
    Friend WithEvents TsWindowText090 As ToolStripMenuItem
    Friend WithEvents TsWindowText080 As ToolStripMenuItem
    Friend WithEvents TsWindowText067 As ToolStripMenuItem
    Friend WithEvents TsWindowText060 As ToolStripMenuItem
    Friend WithEvents TsWindowText050 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator71 As ToolStripSeparator
    Friend WithEvents TsMotorSize As ToolStripMenuItem
    Friend WithEvents TsMotorSizeAll As ToolStripMenuItem
    Friend WithEvents BtnDrive As Button
    Friend WithEvents TbAddNote3 As TextBox
    Friend WithEvents TbAddNote4 As TextBox
    Friend WithEvents CkCustomNjsAdjustment As CheckBox
    Friend WithEvents TbCustomNjsAdjustmentValue As TextBox
    Friend WithEvents TbCustomDropSizeAdjustmentValue As TextBox
    Friend WithEvents CkCustomDropSizeAdjustment As CheckBox
    Friend WithEvents CkCustomHTrateAdjustment As CheckBox
    Friend WithEvents CkCustomFilmHTCadjustment As CheckBox
    Friend WithEvents TsDrawSurfaceVortex As ToolStripMenuItem
    Friend WithEvents TsCreate As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator82 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator83 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator84 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents TsUnbaffledHydrofoil As ToolStripMenuItem
    Friend WithEvents TsLiquidDispersion As ToolStripMenuItem
    Friend WithEvents TsSeparator01 As ToolStripSeparator
    Friend WithEvents TsAutoShaftDrive As ToolStripMenuItem
    Friend WithEvents TsAutoShaftDriveAllDesigns As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator29 As ToolStripSeparator
    Friend WithEvents TsAutoShaftImpeller As ToolStripMenuItem
    Friend WithEvents TsAutoShaftImpellerAllDesigns As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator44 As ToolStripSeparator
    Friend WithEvents TsDriveTop As ToolStripMenuItem
    Friend WithEvents TsDriveTopAllDesigns As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator64 As ToolStripSeparator
    Friend WithEvents TsDrivesBottom As ToolStripMenuItem
    Friend WithEvents TsDrivesBottomAllDesigns As ToolStripMenuItem
    Friend WithEvents TsDriveRotation As ToolStripMenuItem
    Friend WithEvents TsClockwise As ToolStripMenuItem

End Class
