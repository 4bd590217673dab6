Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents TlpGasInputs2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TbMoleFractionO2 As System.Windows.Forms.TextBox
    Friend WithEvents Label148molecularwt As System.Windows.Forms.Label
    Friend WithEvents CB020molecularweight As System.Windows.Forms.ComboBox
    Friend WithEvents LB073gassdiffc As System.Windows.Forms.Label
    Friend WithEvents TB057gasdiffcoeff As System.Windows.Forms.TextBox
    Friend WithEvents LbHenryCoeff As System.Windows.Forms.Label
    Friend WithEvents LbTargetOTR As System.Windows.Forms.Label
    Friend WithEvents TbTargetOTR As System.Windows.Forms.TextBox
    Friend WithEvents LbMinO2inLiquid As System.Windows.Forms.Label
    Friend WithEvents TbMinO2inLiq As System.Windows.Forms.TextBox
    Friend WithEvents LbReturnCO2O2 As System.Windows.Forms.Label
    Friend WithEvents TbCO2O2 As System.Windows.Forms.TextBox
    Friend WithEvents TlpGasInputs1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblProcessGas As System.Windows.Forms.Label
    Friend WithEvents CB018processgas As System.Windows.Forms.ComboBox
    Friend WithEvents Label60gasflowunit As System.Windows.Forms.Label
    Friend WithEvents CB019gasflowunit As System.Windows.Forms.ComboBox
    Friend WithEvents LB071gasflow As System.Windows.Forms.Label
    Friend WithEvents TB055gasflow As System.Windows.Forms.TextBox
    Friend WithEvents Label154gascpcv As System.Windows.Forms.Label
    Friend WithEvents CB021gascpcvratio As System.Windows.Forms.ComboBox
    Friend WithEvents Label153coalescence As System.Windows.Forms.Label
    Friend WithEvents CB022coalescence As System.Windows.Forms.ComboBox
    Friend WithEvents Label152viscmodelkla As System.Windows.Forms.Label
    Friend WithEvents CB023viscmodelkla As System.Windows.Forms.ComboBox
    Friend WithEvents Label109safety As System.Windows.Forms.Label
    Friend WithEvents CB024gassafety As System.Windows.Forms.ComboBox
    Friend WithEvents CkCustomCorrelations As System.Windows.Forms.CheckBox
    Friend WithEvents TgLicenseKey As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FenviNoOverviewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FenviNoInstallationMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FenviNoUserGuideMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FenviNoVerificationGuideMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenVerificationFilesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator36 As System.Windows.Forms.ToolStripSeparator

    Friend WithEvents CB051particledia As System.Windows.Forms.ComboBox
    Friend WithEvents CbHenri As System.Windows.Forms.ComboBox
End Class
