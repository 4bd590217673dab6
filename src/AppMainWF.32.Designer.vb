Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents LegalNoticesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents TsSeparatorAftLoadMotor As ToolStripSeparator
    Friend WithEvents ToolStripSeparator22 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator23 As ToolStripSeparator
    Friend WithEvents TsSeparatorAftRefresh As ToolStripSeparator
    Friend WithEvents ToolsDesignTable As ToolStrip
    Friend WithEvents ToolStripSeparator26 As ToolStripSeparator
    Friend WithEvents DTname As ToolStripLabel
    Friend WithEvents ToolStripSeparator27 As ToolStripSeparator
    Friend WithEvents DTduplicate As ToolStripButton
    Friend WithEvents ToolStripSeparator28 As ToolStripSeparator
    Friend WithEvents DTinsertbelow As ToolStripButton
    Friend WithEvents ToolStripSeparator30 As ToolStripSeparator
    Friend WithEvents DTdelete As ToolStripButton
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents DTmovelabel As ToolStripLabel
    Friend WithEvents DTtop As ToolStripButton
    Friend WithEvents DTup As ToolStripButton
    Friend WithEvents DTdown As ToolStripButton
    Friend WithEvents DTbottom As ToolStripButton
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents DTsort As ToolStripDropDownButton
    Friend WithEvents ToolStripTagAZ As ToolStripMenuItem
    Friend WithEvents ToolStripPowerDrawAZ As ToolStripMenuItem
    Friend WithEvents ToolStripMotorSizeAZ As ToolStripMenuItem
    Friend WithEvents ToolStripVolumeAZ As ToolStripMenuItem
    Friend WithEvents ToolStripRotationSpeedAZ As ToolStripMenuItem
    Friend WithEvents ToolStripMscaleAZ As ToolStripMenuItem
    Friend WithEvents ToolStripLevelAZ As ToolStripMenuItem
    Friend WithEvents ToolStripVesselAZ As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents DTlabellabel As ToolStripLabel
    Friend WithEvents DTlabelentry As ToolStripTextBox
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents DTcommentlabel As ToolStripLabel
    Friend WithEvents DTcommententry As ToolStripTextBox
    Friend WithEvents ToolStripSeparator32 As ToolStripSeparator
    Friend WithEvents TabGasFlow As TabPage
    Friend WithEvents TabSolids As TabPage
    Friend WithEvents TabFluids As TabPage
    Friend WithEvents TabApplication As TabPage
    Friend WithEvents TabControlProcess As TabControl
End Class
