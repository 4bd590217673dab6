<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class KM_Sprites_Manufacturer_A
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KM_Sprites_Manufacturer_A))
        TableLayoutPanel1 = New TableLayoutPanel()
        Pb3D_AGX_HY339 = New PictureBox()
        Pb3D_AGX_HYM345 = New PictureBox()
        Pb3D_AGX_WB445 = New PictureBox()
        Pb3D_AGX_HYXW445 = New PictureBox()
        Pb3D_AGX_HYS340 = New PictureBox()
        Pb3D_AGX_WB430 = New PictureBox()
        Pb3D_AGX_MXT345 = New PictureBox()
        Pb3D_AGX_AE339 = New PictureBox()
        Pb_AGX_HY339 = New PictureBox()
        Pb_AGX_AE339 = New PictureBox()
        Pb_AGX_HYS340 = New PictureBox()
        Pb_AGX_MXT345 = New PictureBox()
        Pb_AGX_HYM345_2Bl = New PictureBox()
        Pb_AGX_HYM345 = New PictureBox()
        Pb_AGX_HYXW445_2Bl = New PictureBox()
        Pb_AGX_HYXW445 = New PictureBox()
        Pb_AGX_WB430_2Bl = New PictureBox()
        Pb_AGX_WB430 = New PictureBox()
        Pb_AGX_WB445_2B = New PictureBox()
        Pb_AGX_WB445 = New PictureBox()
        PbAGXsweeper3D = New PictureBox()
        PbAGXsweeperSide = New PictureBox()
        TableLayoutPanel1.SuspendLayout()
        CType(Pb3D_AGX_HY339, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb3D_AGX_HYM345, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb3D_AGX_WB445, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb3D_AGX_HYXW445, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb3D_AGX_HYS340, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb3D_AGX_WB430, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb3D_AGX_MXT345, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb3D_AGX_AE339, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb_AGX_HY339, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb_AGX_AE339, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb_AGX_HYS340, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb_AGX_MXT345, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb_AGX_HYM345_2Bl, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb_AGX_HYM345, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb_AGX_HYXW445_2Bl, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb_AGX_HYXW445, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb_AGX_WB430_2Bl, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb_AGX_WB430, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb_AGX_WB445_2B, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb_AGX_WB445, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbAGXsweeper3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbAGXsweeperSide, ComponentModel.ISupportInitialize).BeginInit()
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
        TableLayoutPanel1.Controls.Add(Pb3D_AGX_HY339, 0, 0)
        TableLayoutPanel1.Controls.Add(Pb3D_AGX_HYM345, 1, 0)
        TableLayoutPanel1.Controls.Add(Pb3D_AGX_WB445, 2, 0)
        TableLayoutPanel1.Controls.Add(Pb3D_AGX_HYXW445, 3, 0)
        TableLayoutPanel1.Controls.Add(Pb3D_AGX_HYS340, 4, 0)
        TableLayoutPanel1.Controls.Add(Pb3D_AGX_WB430, 5, 0)
        TableLayoutPanel1.Controls.Add(Pb3D_AGX_MXT345, 6, 0)
        TableLayoutPanel1.Controls.Add(Pb3D_AGX_AE339, 7, 0)
        TableLayoutPanel1.Controls.Add(Pb_AGX_HY339, 0, 1)
        TableLayoutPanel1.Controls.Add(Pb_AGX_AE339, 1, 1)
        TableLayoutPanel1.Controls.Add(Pb_AGX_HYS340, 2, 1)
        TableLayoutPanel1.Controls.Add(Pb_AGX_MXT345, 3, 1)
        TableLayoutPanel1.Controls.Add(Pb_AGX_HYM345_2Bl, 4, 1)
        TableLayoutPanel1.Controls.Add(Pb_AGX_HYM345, 5, 1)
        TableLayoutPanel1.Controls.Add(Pb_AGX_HYXW445_2Bl, 6, 1)
        TableLayoutPanel1.Controls.Add(Pb_AGX_HYXW445, 7, 1)
        TableLayoutPanel1.Controls.Add(Pb_AGX_WB430_2Bl, 1, 2)
        TableLayoutPanel1.Controls.Add(Pb_AGX_WB430, 0, 2)
        TableLayoutPanel1.Controls.Add(Pb_AGX_WB445_2B, 2, 2)
        TableLayoutPanel1.Controls.Add(Pb_AGX_WB445, 3, 2)
        TableLayoutPanel1.Controls.Add(PbAGXsweeper3D, 4, 3)
        TableLayoutPanel1.Controls.Add(PbAGXsweeperSide, 5, 3)
        TableLayoutPanel1.Location = New Point(12, 12)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 4
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.Size = New Size(710, 297)
        TableLayoutPanel1.TabIndex = 0
        ' 
        ' Pb3D_AGX_HY339
        ' 
        Pb3D_AGX_HY339.BackgroundImage = CType(resources.GetObject("Pb3D_AGX_HY339.BackgroundImage"), Image)
        Pb3D_AGX_HY339.BackgroundImageLayout = ImageLayout.Stretch
        Pb3D_AGX_HY339.Location = New Point(3, 3)
        Pb3D_AGX_HY339.Name = "Pb3D_AGX_HY339"
        Pb3D_AGX_HY339.Size = New Size(82, 54)
        Pb3D_AGX_HY339.TabIndex = 244
        Pb3D_AGX_HY339.TabStop = False
        ' 
        ' Pb3D_AGX_HYM345
        ' 
        Pb3D_AGX_HYM345.BackgroundImage = CType(resources.GetObject("Pb3D_AGX_HYM345.BackgroundImage"), Image)
        Pb3D_AGX_HYM345.BackgroundImageLayout = ImageLayout.Stretch
        Pb3D_AGX_HYM345.Location = New Point(91, 3)
        Pb3D_AGX_HYM345.Name = "Pb3D_AGX_HYM345"
        Pb3D_AGX_HYM345.Size = New Size(82, 54)
        Pb3D_AGX_HYM345.TabIndex = 245
        Pb3D_AGX_HYM345.TabStop = False
        ' 
        ' Pb3D_AGX_WB445
        ' 
        Pb3D_AGX_WB445.BackgroundImage = CType(resources.GetObject("Pb3D_AGX_WB445.BackgroundImage"), Image)
        Pb3D_AGX_WB445.BackgroundImageLayout = ImageLayout.Stretch
        Pb3D_AGX_WB445.Location = New Point(179, 3)
        Pb3D_AGX_WB445.Name = "Pb3D_AGX_WB445"
        Pb3D_AGX_WB445.Size = New Size(82, 54)
        Pb3D_AGX_WB445.TabIndex = 250
        Pb3D_AGX_WB445.TabStop = False
        ' 
        ' Pb3D_AGX_HYXW445
        ' 
        Pb3D_AGX_HYXW445.BackgroundImage = CType(resources.GetObject("Pb3D_AGX_HYXW445.BackgroundImage"), Image)
        Pb3D_AGX_HYXW445.BackgroundImageLayout = ImageLayout.Stretch
        Pb3D_AGX_HYXW445.Location = New Point(267, 3)
        Pb3D_AGX_HYXW445.Name = "Pb3D_AGX_HYXW445"
        Pb3D_AGX_HYXW445.Size = New Size(82, 54)
        Pb3D_AGX_HYXW445.TabIndex = 247
        Pb3D_AGX_HYXW445.TabStop = False
        ' 
        ' Pb3D_AGX_HYS340
        ' 
        Pb3D_AGX_HYS340.BackgroundImage = CType(resources.GetObject("Pb3D_AGX_HYS340.BackgroundImage"), Image)
        Pb3D_AGX_HYS340.BackgroundImageLayout = ImageLayout.Stretch
        Pb3D_AGX_HYS340.Location = New Point(355, 3)
        Pb3D_AGX_HYS340.Name = "Pb3D_AGX_HYS340"
        Pb3D_AGX_HYS340.Size = New Size(82, 54)
        Pb3D_AGX_HYS340.TabIndex = 246
        Pb3D_AGX_HYS340.TabStop = False
        ' 
        ' Pb3D_AGX_WB430
        ' 
        Pb3D_AGX_WB430.BackgroundImage = CType(resources.GetObject("Pb3D_AGX_WB430.BackgroundImage"), Image)
        Pb3D_AGX_WB430.BackgroundImageLayout = ImageLayout.Stretch
        Pb3D_AGX_WB430.Location = New Point(443, 3)
        Pb3D_AGX_WB430.Name = "Pb3D_AGX_WB430"
        Pb3D_AGX_WB430.Size = New Size(82, 54)
        Pb3D_AGX_WB430.TabIndex = 249
        Pb3D_AGX_WB430.TabStop = False
        ' 
        ' Pb3D_AGX_MXT345
        ' 
        Pb3D_AGX_MXT345.BackgroundImage = CType(resources.GetObject("Pb3D_AGX_MXT345.BackgroundImage"), Image)
        Pb3D_AGX_MXT345.BackgroundImageLayout = ImageLayout.Stretch
        Pb3D_AGX_MXT345.Location = New Point(531, 3)
        Pb3D_AGX_MXT345.Name = "Pb3D_AGX_MXT345"
        Pb3D_AGX_MXT345.Size = New Size(82, 54)
        Pb3D_AGX_MXT345.TabIndex = 248
        Pb3D_AGX_MXT345.TabStop = False
        ' 
        ' Pb3D_AGX_AE339
        ' 
        Pb3D_AGX_AE339.BackgroundImage = CType(resources.GetObject("Pb3D_AGX_AE339.BackgroundImage"), Image)
        Pb3D_AGX_AE339.BackgroundImageLayout = ImageLayout.Stretch
        Pb3D_AGX_AE339.Location = New Point(619, 3)
        Pb3D_AGX_AE339.Name = "Pb3D_AGX_AE339"
        Pb3D_AGX_AE339.Size = New Size(88, 54)
        Pb3D_AGX_AE339.TabIndex = 243
        Pb3D_AGX_AE339.TabStop = False
        ' 
        ' Pb_AGX_HY339
        ' 
        Pb_AGX_HY339.BackgroundImage = CType(resources.GetObject("Pb_AGX_HY339.BackgroundImage"), Image)
        Pb_AGX_HY339.BackgroundImageLayout = ImageLayout.Stretch
        Pb_AGX_HY339.Location = New Point(3, 77)
        Pb_AGX_HY339.Name = "Pb_AGX_HY339"
        Pb_AGX_HY339.Size = New Size(82, 68)
        Pb_AGX_HY339.TabIndex = 252
        Pb_AGX_HY339.TabStop = False
        ' 
        ' Pb_AGX_AE339
        ' 
        Pb_AGX_AE339.BackgroundImage = CType(resources.GetObject("Pb_AGX_AE339.BackgroundImage"), Image)
        Pb_AGX_AE339.BackgroundImageLayout = ImageLayout.Stretch
        Pb_AGX_AE339.Location = New Point(91, 77)
        Pb_AGX_AE339.Name = "Pb_AGX_AE339"
        Pb_AGX_AE339.Size = New Size(82, 68)
        Pb_AGX_AE339.TabIndex = 251
        Pb_AGX_AE339.TabStop = False
        ' 
        ' Pb_AGX_HYS340
        ' 
        Pb_AGX_HYS340.BackgroundImage = CType(resources.GetObject("Pb_AGX_HYS340.BackgroundImage"), Image)
        Pb_AGX_HYS340.BackgroundImageLayout = ImageLayout.Stretch
        Pb_AGX_HYS340.Location = New Point(179, 77)
        Pb_AGX_HYS340.Name = "Pb_AGX_HYS340"
        Pb_AGX_HYS340.Size = New Size(82, 68)
        Pb_AGX_HYS340.TabIndex = 254
        Pb_AGX_HYS340.TabStop = False
        ' 
        ' Pb_AGX_MXT345
        ' 
        Pb_AGX_MXT345.BackgroundImage = CType(resources.GetObject("Pb_AGX_MXT345.BackgroundImage"), Image)
        Pb_AGX_MXT345.BackgroundImageLayout = ImageLayout.Stretch
        Pb_AGX_MXT345.Location = New Point(267, 77)
        Pb_AGX_MXT345.Name = "Pb_AGX_MXT345"
        Pb_AGX_MXT345.Size = New Size(82, 68)
        Pb_AGX_MXT345.TabIndex = 256
        Pb_AGX_MXT345.TabStop = False
        ' 
        ' Pb_AGX_HYM345_2Bl
        ' 
        Pb_AGX_HYM345_2Bl.BackgroundImage = CType(resources.GetObject("Pb_AGX_HYM345_2Bl.BackgroundImage"), Image)
        Pb_AGX_HYM345_2Bl.BackgroundImageLayout = ImageLayout.Stretch
        Pb_AGX_HYM345_2Bl.Location = New Point(355, 77)
        Pb_AGX_HYM345_2Bl.Name = "Pb_AGX_HYM345_2Bl"
        Pb_AGX_HYM345_2Bl.Size = New Size(82, 68)
        Pb_AGX_HYM345_2Bl.TabIndex = 262
        Pb_AGX_HYM345_2Bl.TabStop = False
        ' 
        ' Pb_AGX_HYM345
        ' 
        Pb_AGX_HYM345.BackgroundImage = CType(resources.GetObject("Pb_AGX_HYM345.BackgroundImage"), Image)
        Pb_AGX_HYM345.BackgroundImageLayout = ImageLayout.Stretch
        Pb_AGX_HYM345.Location = New Point(443, 77)
        Pb_AGX_HYM345.Name = "Pb_AGX_HYM345"
        Pb_AGX_HYM345.Size = New Size(82, 68)
        Pb_AGX_HYM345.TabIndex = 253
        Pb_AGX_HYM345.TabStop = False
        ' 
        ' Pb_AGX_HYXW445_2Bl
        ' 
        Pb_AGX_HYXW445_2Bl.BackgroundImage = CType(resources.GetObject("Pb_AGX_HYXW445_2Bl.BackgroundImage"), Image)
        Pb_AGX_HYXW445_2Bl.BackgroundImageLayout = ImageLayout.Stretch
        Pb_AGX_HYXW445_2Bl.Location = New Point(531, 77)
        Pb_AGX_HYXW445_2Bl.Name = "Pb_AGX_HYXW445_2Bl"
        Pb_AGX_HYXW445_2Bl.Size = New Size(82, 68)
        Pb_AGX_HYXW445_2Bl.TabIndex = 260
        Pb_AGX_HYXW445_2Bl.TabStop = False
        ' 
        ' Pb_AGX_HYXW445
        ' 
        Pb_AGX_HYXW445.BackgroundImage = CType(resources.GetObject("Pb_AGX_HYXW445.BackgroundImage"), Image)
        Pb_AGX_HYXW445.BackgroundImageLayout = ImageLayout.Stretch
        Pb_AGX_HYXW445.Location = New Point(619, 77)
        Pb_AGX_HYXW445.Name = "Pb_AGX_HYXW445"
        Pb_AGX_HYXW445.Size = New Size(82, 68)
        Pb_AGX_HYXW445.TabIndex = 255
        Pb_AGX_HYXW445.TabStop = False
        ' 
        ' Pb_AGX_WB430_2Bl
        ' 
        Pb_AGX_WB430_2Bl.BackgroundImage = CType(resources.GetObject("Pb_AGX_WB430_2Bl.BackgroundImage"), Image)
        Pb_AGX_WB430_2Bl.BackgroundImageLayout = ImageLayout.Stretch
        Pb_AGX_WB430_2Bl.Location = New Point(91, 151)
        Pb_AGX_WB430_2Bl.Name = "Pb_AGX_WB430_2Bl"
        Pb_AGX_WB430_2Bl.Size = New Size(82, 68)
        Pb_AGX_WB430_2Bl.TabIndex = 261
        Pb_AGX_WB430_2Bl.TabStop = False
        ' 
        ' Pb_AGX_WB430
        ' 
        Pb_AGX_WB430.BackgroundImage = CType(resources.GetObject("Pb_AGX_WB430.BackgroundImage"), Image)
        Pb_AGX_WB430.BackgroundImageLayout = ImageLayout.Stretch
        Pb_AGX_WB430.Location = New Point(3, 151)
        Pb_AGX_WB430.Name = "Pb_AGX_WB430"
        Pb_AGX_WB430.Size = New Size(82, 68)
        Pb_AGX_WB430.TabIndex = 257
        Pb_AGX_WB430.TabStop = False
        ' 
        ' Pb_AGX_WB445_2B
        ' 
        Pb_AGX_WB445_2B.BackgroundImage = CType(resources.GetObject("Pb_AGX_WB445_2B.BackgroundImage"), Image)
        Pb_AGX_WB445_2B.BackgroundImageLayout = ImageLayout.Stretch
        Pb_AGX_WB445_2B.Location = New Point(179, 151)
        Pb_AGX_WB445_2B.Name = "Pb_AGX_WB445_2B"
        Pb_AGX_WB445_2B.Size = New Size(82, 68)
        Pb_AGX_WB445_2B.TabIndex = 259
        Pb_AGX_WB445_2B.TabStop = False
        ' 
        ' Pb_AGX_WB445
        ' 
        Pb_AGX_WB445.BackgroundImage = CType(resources.GetObject("Pb_AGX_WB445.BackgroundImage"), Image)
        Pb_AGX_WB445.BackgroundImageLayout = ImageLayout.Stretch
        Pb_AGX_WB445.Location = New Point(267, 151)
        Pb_AGX_WB445.Name = "Pb_AGX_WB445"
        Pb_AGX_WB445.Size = New Size(82, 68)
        Pb_AGX_WB445.TabIndex = 258
        Pb_AGX_WB445.TabStop = False
        ' 
        ' PbAGXsweeper3D
        ' 
        PbAGXsweeper3D.BackgroundImage = CType(resources.GetObject("PbAGXsweeper3D.BackgroundImage"), Image)
        PbAGXsweeper3D.BackgroundImageLayout = ImageLayout.Stretch
        PbAGXsweeper3D.Location = New Point(355, 225)
        PbAGXsweeper3D.Name = "PbAGXsweeper3D"
        PbAGXsweeper3D.Size = New Size(82, 68)
        PbAGXsweeper3D.TabIndex = 263
        PbAGXsweeper3D.TabStop = False
        ' 
        ' PbAGXsweeperSide
        ' 
        PbAGXsweeperSide.BackgroundImage = CType(resources.GetObject("PbAGXsweeperSide.BackgroundImage"), Image)
        PbAGXsweeperSide.BackgroundImageLayout = ImageLayout.Stretch
        PbAGXsweeperSide.Location = New Point(443, 225)
        PbAGXsweeperSide.Name = "PbAGXsweeperSide"
        PbAGXsweeperSide.Size = New Size(82, 68)
        PbAGXsweeperSide.TabIndex = 264
        PbAGXsweeperSide.TabStop = False
        ' 
        ' KM_Sprites_Manufacturer_A
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 450)
        Controls.Add(TableLayoutPanel1)
        Name = "KM_Sprites_Manufacturer_A"
        Text = "KM_Sprites_Manufacturer_A"
        TableLayoutPanel1.ResumeLayout(False)
        CType(Pb3D_AGX_HY339, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb3D_AGX_HYM345, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb3D_AGX_WB445, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb3D_AGX_HYXW445, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb3D_AGX_HYS340, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb3D_AGX_WB430, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb3D_AGX_MXT345, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb3D_AGX_AE339, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb_AGX_HY339, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb_AGX_AE339, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb_AGX_HYS340, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb_AGX_MXT345, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb_AGX_HYM345_2Bl, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb_AGX_HYM345, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb_AGX_HYXW445_2Bl, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb_AGX_HYXW445, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb_AGX_WB430_2Bl, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb_AGX_WB430, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb_AGX_WB445_2B, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb_AGX_WB445, ComponentModel.ISupportInitialize).EndInit()
        CType(PbAGXsweeper3D, ComponentModel.ISupportInitialize).EndInit()
        CType(PbAGXsweeperSide, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Pb3D_AGX_HY339 As PictureBox
    Friend WithEvents Pb3D_AGX_HYXW445 As PictureBox
    Friend WithEvents Pb3D_AGX_HYS340 As PictureBox
    Friend WithEvents Pb3D_AGX_AE339 As PictureBox
    Friend WithEvents Pb3D_AGX_MXT345 As PictureBox
    Friend WithEvents Pb3D_AGX_HYM345 As PictureBox
    Friend WithEvents Pb3D_AGX_WB445 As PictureBox
    Friend WithEvents Pb3D_AGX_WB430 As PictureBox
    Friend WithEvents Pb_AGX_HYM345_2Bl As PictureBox
    Friend WithEvents Pb_AGX_HYM345 As PictureBox
    Friend WithEvents Pb_AGX_WB430 As PictureBox
    Friend WithEvents Pb_AGX_WB430_2Bl As PictureBox
    Friend WithEvents Pb_AGX_WB445 As PictureBox
    Friend WithEvents Pb_AGX_WB445_2B As PictureBox
    Friend WithEvents Pb_AGX_HYXW445 As PictureBox
    Friend WithEvents Pb_AGX_HYXW445_2Bl As PictureBox
    Friend WithEvents Pb_AGX_HY339 As PictureBox
    Friend WithEvents Pb_AGX_AE339 As PictureBox
    Friend WithEvents Pb_AGX_HYS340 As PictureBox
    Friend WithEvents Pb_AGX_MXT345 As PictureBox
    Friend WithEvents PbAGXsweeper3D As PictureBox
    Friend WithEvents PbAGXsweeperSide As PictureBox
End Class
