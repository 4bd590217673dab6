<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class KM_Sprites_Manufacturer_S
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KM_Sprites_Manufacturer_S))
        TableLayoutPanel1 = New TableLayoutPanel()
        PbIsoMaxBlend = New PictureBox()
        SumitomoLtBlend3D = New PictureBox()
        KmMaxBlend1 = New PictureBox()
        PBLvBlend = New PictureBox()
        SumitomoLtBlendSide = New PictureBox()
        PbLvBlendIsoImp2 = New PictureBox()
        PbLvBlendIso1Imp = New PictureBox()
        SumitomoRfBlend3D = New PictureBox()
        SumitomoRfBlendSide = New PictureBox()
        TableLayoutPanel1.SuspendLayout()
        CType(PbIsoMaxBlend, ComponentModel.ISupportInitialize).BeginInit()
        CType(SumitomoLtBlend3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(KmMaxBlend1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PBLvBlend, ComponentModel.ISupportInitialize).BeginInit()
        CType(SumitomoLtBlendSide, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbLvBlendIsoImp2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbLvBlendIso1Imp, ComponentModel.ISupportInitialize).BeginInit()
        CType(SumitomoRfBlend3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(SumitomoRfBlendSide, ComponentModel.ISupportInitialize).BeginInit()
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
        TableLayoutPanel1.Controls.Add(PbIsoMaxBlend, 0, 1)
        TableLayoutPanel1.Controls.Add(SumitomoLtBlendSide, 0, 0)
        TableLayoutPanel1.Controls.Add(PbLvBlendIsoImp2, 1, 0)
        TableLayoutPanel1.Controls.Add(PbLvBlendIso1Imp, 2, 0)
        TableLayoutPanel1.Controls.Add(SumitomoRfBlend3D, 3, 0)
        TableLayoutPanel1.Controls.Add(SumitomoRfBlendSide, 4, 0)
        TableLayoutPanel1.Controls.Add(KmMaxBlend1, 5, 0)
        TableLayoutPanel1.Controls.Add(PBLvBlend, 6, 0)
        TableLayoutPanel1.Controls.Add(SumitomoLtBlend3D, 7, 0)
        TableLayoutPanel1.Location = New Point(21, 12)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 2
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        TableLayoutPanel1.Size = New Size(767, 212)
        TableLayoutPanel1.TabIndex = 0
        ' 
        ' PbIsoMaxBlend
        ' 
        PbIsoMaxBlend.BackgroundImage = CType(resources.GetObject("PbIsoMaxBlend.BackgroundImage"), Image)
        PbIsoMaxBlend.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoMaxBlend.Location = New Point(3, 109)
        PbIsoMaxBlend.Name = "PbIsoMaxBlend"
        PbIsoMaxBlend.Size = New Size(89, 82)
        PbIsoMaxBlend.TabIndex = 202
        PbIsoMaxBlend.TabStop = False
        ' 
        ' SumitomoLtBlend3D
        ' 
        SumitomoLtBlend3D.BackgroundImage = CType(resources.GetObject("SumitomoLtBlend3D.BackgroundImage"), Image)
        SumitomoLtBlend3D.BackgroundImageLayout = ImageLayout.Zoom
        SumitomoLtBlend3D.Location = New Point(668, 3)
        SumitomoLtBlend3D.Name = "SumitomoLtBlend3D"
        SumitomoLtBlend3D.Size = New Size(72, 60)
        SumitomoLtBlend3D.TabIndex = 201
        SumitomoLtBlend3D.TabStop = False
        ' 
        ' KmMaxBlend1
        ' 
        KmMaxBlend1.BackgroundImage = CType(resources.GetObject("KmMaxBlend1.BackgroundImage"), Image)
        KmMaxBlend1.BackgroundImageLayout = ImageLayout.Zoom
        KmMaxBlend1.Location = New Point(478, 3)
        KmMaxBlend1.Name = "KmMaxBlend1"
        KmMaxBlend1.Size = New Size(72, 60)
        KmMaxBlend1.TabIndex = 200
        KmMaxBlend1.TabStop = False
        ' 
        ' PBLvBlend
        ' 
        PBLvBlend.BackgroundImage = CType(resources.GetObject("PBLvBlend.BackgroundImage"), Image)
        PBLvBlend.BackgroundImageLayout = ImageLayout.Zoom
        PBLvBlend.Location = New Point(573, 3)
        PBLvBlend.Name = "PBLvBlend"
        PBLvBlend.Size = New Size(72, 60)
        PBLvBlend.TabIndex = 194
        PBLvBlend.TabStop = False
        ' 
        ' SumitomoLtBlendSide
        ' 
        SumitomoLtBlendSide.BackgroundImage = CType(resources.GetObject("SumitomoLtBlendSide.BackgroundImage"), Image)
        SumitomoLtBlendSide.BackgroundImageLayout = ImageLayout.Zoom
        SumitomoLtBlendSide.Location = New Point(3, 3)
        SumitomoLtBlendSide.Name = "SumitomoLtBlendSide"
        SumitomoLtBlendSide.Size = New Size(72, 60)
        SumitomoLtBlendSide.TabIndex = 193
        SumitomoLtBlendSide.TabStop = False
        ' 
        ' PbLvBlendIsoImp2
        ' 
        PbLvBlendIsoImp2.BackgroundImage = CType(resources.GetObject("PbLvBlendIsoImp2.BackgroundImage"), Image)
        PbLvBlendIsoImp2.BackgroundImageLayout = ImageLayout.Zoom
        PbLvBlendIsoImp2.Location = New Point(98, 3)
        PbLvBlendIsoImp2.Name = "PbLvBlendIsoImp2"
        PbLvBlendIsoImp2.Size = New Size(72, 60)
        PbLvBlendIsoImp2.TabIndex = 199
        PbLvBlendIsoImp2.TabStop = False
        ' 
        ' PbLvBlendIso1Imp
        ' 
        PbLvBlendIso1Imp.BackgroundImage = CType(resources.GetObject("PbLvBlendIso1Imp.BackgroundImage"), Image)
        PbLvBlendIso1Imp.BackgroundImageLayout = ImageLayout.Zoom
        PbLvBlendIso1Imp.Location = New Point(193, 3)
        PbLvBlendIso1Imp.Name = "PbLvBlendIso1Imp"
        PbLvBlendIso1Imp.Size = New Size(72, 60)
        PbLvBlendIso1Imp.TabIndex = 198
        PbLvBlendIso1Imp.TabStop = False
        ' 
        ' SumitomoRfBlend3D
        ' 
        SumitomoRfBlend3D.BackgroundImage = CType(resources.GetObject("SumitomoRfBlend3D.BackgroundImage"), Image)
        SumitomoRfBlend3D.BackgroundImageLayout = ImageLayout.Zoom
        SumitomoRfBlend3D.Location = New Point(288, 3)
        SumitomoRfBlend3D.Name = "SumitomoRfBlend3D"
        SumitomoRfBlend3D.Size = New Size(72, 60)
        SumitomoRfBlend3D.TabIndex = 197
        SumitomoRfBlend3D.TabStop = False
        ' 
        ' SumitomoRfBlendSide
        ' 
        SumitomoRfBlendSide.BackgroundImage = CType(resources.GetObject("SumitomoRfBlendSide.BackgroundImage"), Image)
        SumitomoRfBlendSide.BackgroundImageLayout = ImageLayout.Zoom
        SumitomoRfBlendSide.Location = New Point(383, 3)
        SumitomoRfBlendSide.Name = "SumitomoRfBlendSide"
        SumitomoRfBlendSide.Size = New Size(72, 60)
        SumitomoRfBlendSide.TabIndex = 195
        SumitomoRfBlendSide.TabStop = False
        ' 
        ' KM_Sprites_Manufacturer_S
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 450)
        Controls.Add(TableLayoutPanel1)
        Name = "KM_Sprites_Manufacturer_S"
        Text = "KM_Sprites_Manufacturer_S"
        TableLayoutPanel1.ResumeLayout(False)
        CType(PbIsoMaxBlend, ComponentModel.ISupportInitialize).EndInit()
        CType(SumitomoLtBlend3D, ComponentModel.ISupportInitialize).EndInit()
        CType(KmMaxBlend1, ComponentModel.ISupportInitialize).EndInit()
        CType(PBLvBlend, ComponentModel.ISupportInitialize).EndInit()
        CType(SumitomoLtBlendSide, ComponentModel.ISupportInitialize).EndInit()
        CType(PbLvBlendIsoImp2, ComponentModel.ISupportInitialize).EndInit()
        CType(PbLvBlendIso1Imp, ComponentModel.ISupportInitialize).EndInit()
        CType(SumitomoRfBlend3D, ComponentModel.ISupportInitialize).EndInit()
        CType(SumitomoRfBlendSide, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents SumitomoLtBlendSide As PictureBox
    Friend WithEvents PBLvBlend As PictureBox
    Friend WithEvents SumitomoRfBlendSide As PictureBox
    Friend WithEvents SumitomoRfBlend3D As PictureBox
    Friend WithEvents PbLvBlendIsoImp2 As PictureBox
    Friend WithEvents PbLvBlendIso1Imp As PictureBox
    Friend WithEvents KmMaxBlend1 As PictureBox
    Friend WithEvents SumitomoLtBlend3D As PictureBox
    Friend WithEvents PbIsoMaxBlend As PictureBox
End Class
