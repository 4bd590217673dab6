Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents CB50solidmaterialname As ComboBox
    Friend WithEvents CKsecondaryLiquid As CheckBox
    Friend WithEvents CB001bottomstyle As ComboBox
    Friend WithEvents CB002headstyle As ComboBox
    Friend WithEvents ToolStripSeparator34 As ToolStripSeparator
    Friend WithEvents TGUndo As ToolStripButton
    Friend WithEvents ToolStripSeparator33 As ToolStripSeparator
    Friend WithEvents TGRedo As ToolStripButton
    Friend WithEvents SaveFileDialogFenviNo As SaveFileDialog
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents LbParticleDensity As Label
    Friend WithEvents TbParticleDensity As TextBox
    Friend WithEvents LbParticleDspec As Label
    Friend WithEvents LbSettlingVspec As Label
    Friend WithEvents TB041volume As TextBox
    Friend WithEvents WDlabel As Label
    Friend WithEvents CheckGasDispersion As CheckBox
    Friend WithEvents CheckSolidSuspension As CheckBox
    Friend WithEvents LabelSolidsReport As Label
    Friend WithEvents CheckStageDividers As CheckBox
    Friend WithEvents CheckDraftTube As CheckBox
    Friend WithEvents CheckHeatTransfer As CheckBox
    Friend WithEvents CheckGasSparger As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents RBimps58 As RadioButton
    Friend WithEvents TableLayoutPanelImpSet As TableLayoutPanel
    Friend WithEvents Label2 As Label
    Friend WithEvents RbImpellers58 As RadioButton
    Friend WithEvents RBimpellers14 As RadioButton
    Friend WithEvents Label94 As Label
    Friend WithEvents Label95 As Label
    Friend WithEvents TableLayoutPanel41 As TableLayoutPanel
    Friend WithEvents TankSketch As PictureBox
    Friend WithEvents ReportErrorMessage As Label
    Friend WithEvents TlpEquipmentGuide As TableLayoutPanel
    Friend WithEvents Label5 As Label
    Friend WithEvents CB_Style As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents CB_Type As ComboBox
    Friend WithEvents EquipmentPicture As PictureBox
    Friend WithEvents EquipmentDesc As RichTextBox
    Friend WithEvents EquipmentLabel2 As Label
    Friend WithEvents EquipmentLabel As Label
    Friend WithEvents EquipmentPicture2 As PictureBox
    Friend WithEvents LBcaptionGMB As Label
    Friend WithEvents LB149GMB As Label
    Friend WithEvents LBcaptionZwietering As Label
    Friend WithEvents LB139zwiet As Label
    Friend WithEvents LBscaleupexpcaption As Label
    Friend WithEvents LBscaleupexp As Label
    Friend WithEvents DrawingCaption As Label

End Class
