Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents SendDLExcel2 As ToolStripMenuItem
    Friend WithEvents SendDLCalc2 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator70 As ToolStripSeparator
    Friend WithEvents ComparisonExcel As ToolStripMenuItem
    Friend WithEvents ComparisonCalc As ToolStripMenuItem
    Friend WithEvents TsCommaGUI As ToolStripMenuItem
    Friend WithEvents Label108PSDcaption As Label
    Friend WithEvents GbSizeRanges As GroupBox
    Friend WithEvents TlpSizeRangesAmt As TableLayoutPanel
    Friend WithEvents Label54PSDamount As Label
    Friend WithEvents TB039amount01 As TextBox
    Friend WithEvents TB040amount02 As TextBox
    Friend WithEvents TB041amount03 As TextBox
    Friend WithEvents TB042amount04 As TextBox
    Friend WithEvents TB043amount04 As TextBox
    Friend WithEvents TB044amount05 As TextBox
    Friend WithEvents TB045amount06 As TextBox
    Friend WithEvents TB046amount07 As TextBox
    Friend WithEvents TB047amount08 As TextBox
    Friend WithEvents TB048amount09 As TextBox
    Friend WithEvents TlpSizeRangesD As TableLayoutPanel
    Friend WithEvents Label53PSDdiameter As Label
    Friend WithEvents GbCharacteristicDiameters As GroupBox
    Friend WithEvents TlpCharDiameters As TableLayoutPanel
    Friend WithEvents CkD10 As CheckBox
    Friend WithEvents CkD20 As CheckBox
    Friend WithEvents CkD30 As CheckBox
    Friend WithEvents CkD40 As CheckBox
    Friend WithEvents CkD50 As CheckBox
    Friend WithEvents CkD60 As CheckBox
    Friend WithEvents CkD70 As CheckBox
    Friend WithEvents CkD80 As CheckBox
    Friend WithEvents CkD90 As CheckBox
    Friend WithEvents Label53PSDdiameter2 As Label
    Friend WithEvents GbSieveAnalysis As GroupBox
    Friend WithEvents TlpSieveAnalysis As TableLayoutPanel
    Friend WithEvents Label53PSDdiameter3 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents TbSievePctPassed1 As TextBox
End Class
