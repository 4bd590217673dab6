Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents SolidsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DesignToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BafflesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DriveToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImpellerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GasSpargerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HeatTransferJacketToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StageDividersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DraftTubeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PerformanceToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PowerDrawToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BlendTimeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GasDispersionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HeatTransferToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ResizeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RelocateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RPMToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RPMstandardToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ScaleUpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TsPBTsystem As ToolStripMenuItem
    Friend WithEvents TsHydrofoil As ToolStripMenuItem
    Friend WithEvents TsGasDispersionSystem As ToolStripMenuItem
    Friend WithEvents TsHelicalRibbon As ToolStripMenuItem
    Friend WithEvents TsAnchor As ToolStripMenuItem
    Friend WithEvents WindowToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MinimizeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StandardLayoutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SETTINGSToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutFenviNoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UserGuideToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExamplesToolStripMenuItem As ToolStripSeparator
    Friend WithEvents TgLicensing As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
End Class
