Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents TlpImpellerBottom As TableLayoutPanel
    Friend WithEvents LbImpMinBthk4 As TextBox
    Friend WithEvents LbImpMinBthk3 As TextBox
    Friend WithEvents LbImpMinBthk2 As TextBox
    Friend WithEvents LbImpMinBthk1 As TextBox
    Friend WithEvents LbMinBladeThkImpellerForm As Label
    Friend WithEvents TbPoTurb4 As TextBox
    Friend WithEvents TbPoTurb3 As TextBox
    Friend WithEvents TbPoTurb2 As TextBox
    Friend WithEvents TbPoTurb1 As TextBox
    Friend WithEvents LbPoTurbulent As Label
    Friend WithEvents TbImpellerNote1 As TextBox
    Friend WithEvents TbImpellerNote2 As TextBox
    Friend WithEvents TbImpellerNote3 As TextBox
    Friend WithEvents TbImpellerNote4 As TextBox
    Friend WithEvents TsmDrawing As ToolStripMenuItem
    Friend WithEvents TsmResults As ToolStripMenuItem
    Friend WithEvents TsmCompare As ToolStripMenuItem
    Friend WithEvents TsmReport As ToolStripMenuItem
    Friend WithEvents ReportView As Microsoft.Web.WebView2.WinForms.WebView2
    Friend WithEvents SmallTableFont As Label
    Friend WithEvents StandardTableFont As Label
    Friend WithEvents ToolStripSeparator76 As ToolStripSeparator
    Friend WithEvents CkAutoPositionBaffles As CheckBox
    Friend WithEvents RbNoBaffles As RadioButton
    Friend WithEvents TsMenuRefresh As ToolStripMenuItem
    Friend WithEvents TsMenuMaximize As ToolStripMenuItem
    Friend WithEvents TsMenuMinimize As ToolStripMenuItem
    Friend WithEvents TsDrawFloor As ToolStripMenuItem
    Friend WithEvents RbExtendedFlat As RadioButton
    Friend WithEvents ToolStripSeparator18 As ToolStripSeparator
    Friend WithEvents CbShaftTorque4 As ComboBox
    Friend WithEvents CbShaftTorque3 As ComboBox
    Friend WithEvents CbShaftTorque2 As ComboBox
    Friend WithEvents CbShaftTorque1 As ComboBox
    Friend WithEvents LblShaftDesignTorque As Label
End Class
