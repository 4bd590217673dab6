<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KM_Sprites_Manufacturer_P
    Inherits System.Windows.Forms.Form

    'Formularüberschreibungen zum Bereinigen der Komponentenliste.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KM_Sprites_Manufacturer_P))
        TableLayoutPanel1 = New TableLayoutPanel()
        SteadyBearingProDoMixWhite = New PictureBox()
        Pb3DMaster = New PictureBox()
        PbEvolution = New PictureBox()
        Pb3DExcellent = New PictureBox()
        Pb3DHurricane = New PictureBox()
        Pb3DEvolution = New PictureBox()
        Pb3DPremium = New PictureBox()
        PbPremium = New PictureBox()
        PbHurricane = New PictureBox()
        PbExcellent = New PictureBox()
        PbMaster = New PictureBox()
        SteadyBearingProDoMix = New PictureBox()
        SteadyBearingProDoMixStagnant = New PictureBox()
        TableLayoutPanel1.SuspendLayout()
        CType(SteadyBearingProDoMixWhite, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb3DMaster, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbEvolution, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb3DExcellent, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb3DHurricane, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb3DEvolution, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb3DPremium, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbPremium, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHurricane, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbExcellent, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbMaster, ComponentModel.ISupportInitialize).BeginInit()
        CType(SteadyBearingProDoMix, ComponentModel.ISupportInitialize).BeginInit()
        CType(SteadyBearingProDoMixStagnant, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' TableLayoutPanel1
        ' 
        TableLayoutPanel1.ColumnCount = 8
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5F))
        TableLayoutPanel1.Controls.Add(SteadyBearingProDoMixStagnant, 7, 0)
        TableLayoutPanel1.Controls.Add(SteadyBearingProDoMixWhite, 5, 0)
        TableLayoutPanel1.Controls.Add(Pb3DMaster, 0, 0)
        TableLayoutPanel1.Controls.Add(PbEvolution, 0, 1)
        TableLayoutPanel1.Controls.Add(Pb3DExcellent, 1, 0)
        TableLayoutPanel1.Controls.Add(Pb3DHurricane, 2, 0)
        TableLayoutPanel1.Controls.Add(Pb3DEvolution, 3, 0)
        TableLayoutPanel1.Controls.Add(Pb3DPremium, 4, 0)
        TableLayoutPanel1.Controls.Add(PbPremium, 4, 1)
        TableLayoutPanel1.Controls.Add(PbHurricane, 1, 1)
        TableLayoutPanel1.Controls.Add(PbExcellent, 3, 1)
        TableLayoutPanel1.Controls.Add(PbMaster, 2, 1)
        TableLayoutPanel1.Controls.Add(SteadyBearingProDoMix, 6, 0)
        TableLayoutPanel1.Location = New Point(21, 12)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 3
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 33.3333321F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 33.3333321F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 33.3333321F))
        TableLayoutPanel1.Size = New Size(570, 209)
        TableLayoutPanel1.TabIndex = 1
        ' 
        ' SteadyBearingProDoMixWhite
        ' 
        SteadyBearingProDoMixWhite.BackgroundImage = CType(resources.GetObject("SteadyBearingProDoMixWhite.BackgroundImage"), Image)
        SteadyBearingProDoMixWhite.BackgroundImageLayout = ImageLayout.Zoom
        SteadyBearingProDoMixWhite.Location = New Point(358, 3)
        SteadyBearingProDoMixWhite.Name = "SteadyBearingProDoMixWhite"
        SteadyBearingProDoMixWhite.Size = New Size(65, 60)
        SteadyBearingProDoMixWhite.TabIndex = 256
        SteadyBearingProDoMixWhite.TabStop = False
        ' 
        ' Pb3DMaster
        ' 
        Pb3DMaster.BackgroundImage = CType(resources.GetObject("Pb3DMaster.BackgroundImage"), Image)
        Pb3DMaster.BackgroundImageLayout = ImageLayout.Zoom
        Pb3DMaster.Location = New Point(3, 3)
        Pb3DMaster.Name = "Pb3DMaster"
        Pb3DMaster.Size = New Size(65, 54)
        Pb3DMaster.TabIndex = 251
        Pb3DMaster.TabStop = False
        ' 
        ' PbEvolution
        ' 
        PbEvolution.BackgroundImage = CType(resources.GetObject("PbEvolution.BackgroundImage"), Image)
        PbEvolution.BackgroundImageLayout = ImageLayout.Zoom
        PbEvolution.Location = New Point(3, 72)
        PbEvolution.Name = "PbEvolution"
        PbEvolution.Size = New Size(65, 60)
        PbEvolution.TabIndex = 223
        PbEvolution.TabStop = False
        ' 
        ' Pb3DExcellent
        ' 
        Pb3DExcellent.BackgroundImage = CType(resources.GetObject("Pb3DExcellent.BackgroundImage"), Image)
        Pb3DExcellent.BackgroundImageLayout = ImageLayout.Zoom
        Pb3DExcellent.Location = New Point(74, 3)
        Pb3DExcellent.Name = "Pb3DExcellent"
        Pb3DExcellent.Size = New Size(65, 54)
        Pb3DExcellent.TabIndex = 249
        Pb3DExcellent.TabStop = False
        ' 
        ' Pb3DHurricane
        ' 
        Pb3DHurricane.BackgroundImage = CType(resources.GetObject("Pb3DHurricane.BackgroundImage"), Image)
        Pb3DHurricane.BackgroundImageLayout = ImageLayout.Zoom
        Pb3DHurricane.Location = New Point(145, 3)
        Pb3DHurricane.Name = "Pb3DHurricane"
        Pb3DHurricane.Size = New Size(65, 54)
        Pb3DHurricane.TabIndex = 250
        Pb3DHurricane.TabStop = False
        ' 
        ' Pb3DEvolution
        ' 
        Pb3DEvolution.BackgroundImage = CType(resources.GetObject("Pb3DEvolution.BackgroundImage"), Image)
        Pb3DEvolution.BackgroundImageLayout = ImageLayout.Zoom
        Pb3DEvolution.Location = New Point(216, 3)
        Pb3DEvolution.Name = "Pb3DEvolution"
        Pb3DEvolution.Size = New Size(65, 54)
        Pb3DEvolution.TabIndex = 248
        Pb3DEvolution.TabStop = False
        ' 
        ' Pb3DPremium
        ' 
        Pb3DPremium.BackgroundImage = CType(resources.GetObject("Pb3DPremium.BackgroundImage"), Image)
        Pb3DPremium.BackgroundImageLayout = ImageLayout.Zoom
        Pb3DPremium.Location = New Point(287, 3)
        Pb3DPremium.Name = "Pb3DPremium"
        Pb3DPremium.Size = New Size(65, 54)
        Pb3DPremium.TabIndex = 252
        Pb3DPremium.TabStop = False
        ' 
        ' PbPremium
        ' 
        PbPremium.BackgroundImage = CType(resources.GetObject("PbPremium.BackgroundImage"), Image)
        PbPremium.BackgroundImageLayout = ImageLayout.Zoom
        PbPremium.Location = New Point(287, 72)
        PbPremium.Name = "PbPremium"
        PbPremium.Size = New Size(65, 63)
        PbPremium.TabIndex = 255
        PbPremium.TabStop = False
        ' 
        ' PbHurricane
        ' 
        PbHurricane.BackgroundImage = CType(resources.GetObject("PbHurricane.BackgroundImage"), Image)
        PbHurricane.BackgroundImageLayout = ImageLayout.Zoom
        PbHurricane.Location = New Point(74, 72)
        PbHurricane.Name = "PbHurricane"
        PbHurricane.Size = New Size(65, 63)
        PbHurricane.TabIndex = 225
        PbHurricane.TabStop = False
        ' 
        ' PbExcellent
        ' 
        PbExcellent.BackgroundImage = CType(resources.GetObject("PbExcellent.BackgroundImage"), Image)
        PbExcellent.BackgroundImageLayout = ImageLayout.Zoom
        PbExcellent.Location = New Point(216, 72)
        PbExcellent.Name = "PbExcellent"
        PbExcellent.Size = New Size(65, 63)
        PbExcellent.TabIndex = 224
        PbExcellent.TabStop = False
        ' 
        ' PbMaster
        ' 
        PbMaster.BackgroundImage = CType(resources.GetObject("PbMaster.BackgroundImage"), Image)
        PbMaster.BackgroundImageLayout = ImageLayout.Zoom
        PbMaster.Location = New Point(145, 72)
        PbMaster.Name = "PbMaster"
        PbMaster.Size = New Size(65, 60)
        PbMaster.TabIndex = 254
        PbMaster.TabStop = False
        ' 
        ' SteadyBearingProDoMix
        ' 
        SteadyBearingProDoMix.BackgroundImage = CType(resources.GetObject("SteadyBearingProDoMix.BackgroundImage"), Image)
        SteadyBearingProDoMix.BackgroundImageLayout = ImageLayout.Zoom
        SteadyBearingProDoMix.Location = New Point(429, 3)
        SteadyBearingProDoMix.Name = "SteadyBearingProDoMix"
        SteadyBearingProDoMix.Size = New Size(65, 60)
        SteadyBearingProDoMix.TabIndex = 253
        SteadyBearingProDoMix.TabStop = False
        ' 
        ' SteadyBearingProDoMixStagnant
        ' 
        SteadyBearingProDoMixStagnant.BackgroundImage = CType(resources.GetObject("SteadyBearingProDoMixStagnant.BackgroundImage"), Image)
        SteadyBearingProDoMixStagnant.BackgroundImageLayout = ImageLayout.Zoom
        SteadyBearingProDoMixStagnant.Location = New Point(500, 3)
        SteadyBearingProDoMixStagnant.Name = "SteadyBearingProDoMixStagnant"
        SteadyBearingProDoMixStagnant.Size = New Size(65, 60)
        SteadyBearingProDoMixStagnant.TabIndex = 257
        SteadyBearingProDoMixStagnant.TabStop = False
        ' 
        ' KM_Sprites_Manufacturer_P
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 450)
        Controls.Add(TableLayoutPanel1)
        Name = "KM_Sprites_Manufacturer_P"
        Text = "KM_Sprites_Manufacturer_P"
        TableLayoutPanel1.ResumeLayout(False)
        CType(SteadyBearingProDoMixWhite, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb3DMaster, ComponentModel.ISupportInitialize).EndInit()
        CType(PbEvolution, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb3DExcellent, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb3DHurricane, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb3DEvolution, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb3DPremium, ComponentModel.ISupportInitialize).EndInit()
        CType(PbPremium, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHurricane, ComponentModel.ISupportInitialize).EndInit()
        CType(PbExcellent, ComponentModel.ISupportInitialize).EndInit()
        CType(PbMaster, ComponentModel.ISupportInitialize).EndInit()
        CType(SteadyBearingProDoMix, ComponentModel.ISupportInitialize).EndInit()
        CType(SteadyBearingProDoMixStagnant, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Pb3DMaster As PictureBox
    Friend WithEvents Pb3DExcellent As PictureBox
    Friend WithEvents Pb3DHurricane As PictureBox
    Friend WithEvents Pb3DEvolution As PictureBox
    Friend WithEvents Pb3DPremium As PictureBox
    Friend WithEvents SteadyBearingProDoMix As PictureBox
    Friend WithEvents PbEvolution As PictureBox
    Friend WithEvents PbExcellent As PictureBox
    Friend WithEvents PbHurricane As PictureBox
    Friend WithEvents PbPremium As PictureBox
    Friend WithEvents PbMaster As PictureBox
    Friend WithEvents SteadyBearingProDoMixWhite As PictureBox
    Friend WithEvents SteadyBearingProDoMixStagnant As PictureBox
End Class
