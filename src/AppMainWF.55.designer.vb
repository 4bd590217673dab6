Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents TsAgitator As ToolStripButton
    Friend WithEvents ToolStripSeparator38 As ToolStripSeparator
    Friend WithEvents TsQuickAgitatorDesign As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator39 As ToolStripSeparator
    Friend WithEvents TsSaveReport As ToolStripMenuItem
    Friend WithEvents TsSaveDrawing As ToolStripMenuItem
    Friend WithEvents LbResBlend As Label
    Friend WithEvents LbResBlendValue As Label
    Friend WithEvents CBprojectlabel As ComboBox
    Friend WithEvents CBlocationlabel As ComboBox
    Friend WithEvents CBcustomerlabel As ComboBox
    Friend WithEvents CBdesignerlabel As ComboBox
    Friend WithEvents CBvessellabel As ComboBox
    Friend WithEvents CBmixerlabel As ComboBox
    Friend WithEvents TgBaffles As ToolStripButton
    Friend WithEvents TgHeatTxfrBtn As ToolStripButton
    Friend WithEvents TgGasDispersionBtn As ToolStripButton
    Friend WithEvents TgThermalBtn As ToolStripButton
    Friend WithEvents TgSolidsSuspensionBTn As ToolStripButton
    Friend WithEvents TgBtnParticleSize As ToolStripButton
    Friend WithEvents TgBtnDraftTube As ToolStripButton
    Friend WithEvents TgStagesBtn As ToolStripButton
    Friend WithEvents ToolStripSeparator45 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator46 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator48 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator49 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator55 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator56 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator57 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator58 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator59 As ToolStripSeparator
    Friend WithEvents TgBtnFileOpen As ToolStripButton
    Friend WithEvents TgBtnSpeed As ToolStripButton
    Friend WithEvents TgResize As ToolStripButton
    Friend WithEvents ToolStripSeparator60 As ToolStripSeparator
    Friend WithEvents TsSeparatorAftResize As ToolStripSeparator
    Friend WithEvents TgStandardSpeed As ToolStripButton
    Friend WithEvents TsSeparatorAftStdSpeed As ToolStripSeparator
    Friend WithEvents CbRPMspeed1 As ComboBox
    Friend WithEvents CbRPMspeed2 As ComboBox
End Class
