Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label22 As Label
    Friend WithEvents TabBaffles2 As TabPage
    Friend WithEvents TabSparger2 As TabPage
    Friend WithEvents TabDraftTube2 As TabPage
    Friend WithEvents TabDrive2 As TabPage
    Friend WithEvents TabImpellers2 As TabPage
    Friend WithEvents TabHeat2 As TabPage
    Friend WithEvents TabStages2 As TabPage
    Friend WithEvents TsBtnScaleUp As ToolStripButton
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
    Friend WithEvents TlpGuidesHeader As TableLayoutPanel
    Friend WithEvents Label13 As Label
    Friend WithEvents RbEquipmentGuide As RadioButton
    Friend WithEvents RbApplicationGuide As RadioButton
    Friend WithEvents TlpAddComponents As TableLayoutPanel
    Friend WithEvents CK009drafttube As CheckBox
    Friend WithEvents Label6AdditionalComponents As Label
    Friend WithEvents CK007stagedividers As CheckBox
    Friend WithEvents TlpAddPhenomena As TableLayoutPanel
    Friend WithEvents Label5AdditionalPhenomena As Label
    Friend WithEvents CK001gasdispersion As CheckBox
    Friend WithEvents CK002solidsuspension As CheckBox
    Friend WithEvents CK0045heattransfer As CheckBox
    Friend WithEvents DtCommentEntry2 As TextBox
    Friend WithEvents DtLabelEntry2 As TextBox
    Friend WithEvents LabelComment2 As Label
    Friend WithEvents LabelTag2 As Label
    Friend WithEvents LabelDesignNotes As Label
    Friend WithEvents TlpDesignInfo As TableLayoutPanel
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents OpenProjectToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InsertExistingProjectToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TsOpenLastSession As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents TsFileOpenExamples As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents SaveProjectToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveProjectAsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveActiveDesignMenuItem As ToolStripMenuItem
    Friend WithEvents NewProjectToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator54 As ToolStripSeparator
    Friend WithEvents TsFileProperties As ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As ToolStripMenuItem
End Class
