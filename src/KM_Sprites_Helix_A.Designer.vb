<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class KM_Sprites_Helix_A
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KM_Sprites_Helix_A))
        TableLayoutPanel1 = New TableLayoutPanel()
        PbFrontWD0_10 = New PictureBox()
        PbFrontWD0_116 = New PictureBox()
        PbFrontWD0_132 = New PictureBox()
        PbFrontWD0_143 = New PictureBox()
        PbFrontWD0_156 = New PictureBox()
        PbFrontWD0_172 = New PictureBox()
        PbFrontWD0_185 = New PictureBox()
        PbFrontWD0_20 = New PictureBox()
        PbFrontWD0_02 = New PictureBox()
        PbFrontWD0_03 = New PictureBox()
        PbFrontWD0_04 = New PictureBox()
        PbFrontWD0_05 = New PictureBox()
        PbFrontWD0_06 = New PictureBox()
        PbFrontWD0_07 = New PictureBox()
        PbFrontWD0_08 = New PictureBox()
        PbFrontWD0_09 = New PictureBox()
        TableLayoutPanel1.SuspendLayout()
        CType(PbFrontWD0_10, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_116, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_132, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_143, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_156, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_172, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_185, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_20, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_02, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_03, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_04, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_05, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_06, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_07, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_08, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_09, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' TableLayoutPanel1
        ' 
        TableLayoutPanel1.ColumnCount = 5
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.Controls.Add(PbFrontWD0_10, 0, 0)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_116, 1, 1)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_156, 0, 1)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_172, 3, 1)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_185, 2, 1)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_143, 1, 0)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_20, 2, 0)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_05, 3, 0)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_06, 0, 2)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_04, 1, 2)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_07, 3, 2)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_09, 0, 3)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_08, 1, 3)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_132, 2, 2)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_03, 2, 3)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_02, 3, 3)
        TableLayoutPanel1.Location = New Point(34, 28)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 5
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.Size = New Size(620, 358)
        TableLayoutPanel1.TabIndex = 0
        ' 
        ' PbFrontWD0_10
        ' 
        PbFrontWD0_10.BackgroundImage = CType(resources.GetObject("PbFrontWD0_10.BackgroundImage"), Image)
        PbFrontWD0_10.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_10.Location = New Point(3, 3)
        PbFrontWD0_10.Name = "PbFrontWD0_10"
        PbFrontWD0_10.Size = New Size(118, 65)
        PbFrontWD0_10.TabIndex = 169
        PbFrontWD0_10.TabStop = False
        ' 
        ' PbFrontWD0_116
        ' 
        PbFrontWD0_116.BackgroundImage = CType(resources.GetObject("PbFrontWD0_116.BackgroundImage"), Image)
        PbFrontWD0_116.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_116.Location = New Point(127, 74)
        PbFrontWD0_116.Name = "PbFrontWD0_116"
        PbFrontWD0_116.Size = New Size(118, 65)
        PbFrontWD0_116.TabIndex = 170
        PbFrontWD0_116.TabStop = False
        ' 
        ' PbFrontWD0_132
        ' 
        PbFrontWD0_132.BackgroundImage = CType(resources.GetObject("PbFrontWD0_132.BackgroundImage"), Image)
        PbFrontWD0_132.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_132.Location = New Point(251, 145)
        PbFrontWD0_132.Name = "PbFrontWD0_132"
        PbFrontWD0_132.Size = New Size(118, 65)
        PbFrontWD0_132.TabIndex = 171
        PbFrontWD0_132.TabStop = False
        ' 
        ' PbFrontWD0_143
        ' 
        PbFrontWD0_143.BackgroundImage = CType(resources.GetObject("PbFrontWD0_143.BackgroundImage"), Image)
        PbFrontWD0_143.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_143.Location = New Point(127, 3)
        PbFrontWD0_143.Name = "PbFrontWD0_143"
        PbFrontWD0_143.Size = New Size(118, 65)
        PbFrontWD0_143.TabIndex = 164
        PbFrontWD0_143.TabStop = False
        ' 
        ' PbFrontWD0_156
        ' 
        PbFrontWD0_156.BackgroundImage = CType(resources.GetObject("PbFrontWD0_156.BackgroundImage"), Image)
        PbFrontWD0_156.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_156.Location = New Point(3, 74)
        PbFrontWD0_156.Name = "PbFrontWD0_156"
        PbFrontWD0_156.Size = New Size(118, 65)
        PbFrontWD0_156.TabIndex = 166
        PbFrontWD0_156.TabStop = False
        ' 
        ' PbFrontWD0_172
        ' 
        PbFrontWD0_172.BackgroundImage = CType(resources.GetObject("PbFrontWD0_172.BackgroundImage"), Image)
        PbFrontWD0_172.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_172.ErrorImage = Nothing
        PbFrontWD0_172.Location = New Point(375, 74)
        PbFrontWD0_172.Name = "PbFrontWD0_172"
        PbFrontWD0_172.Size = New Size(118, 65)
        PbFrontWD0_172.TabIndex = 165
        PbFrontWD0_172.TabStop = False
        ' 
        ' PbFrontWD0_185
        ' 
        PbFrontWD0_185.BackgroundImage = CType(resources.GetObject("PbFrontWD0_185.BackgroundImage"), Image)
        PbFrontWD0_185.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_185.Location = New Point(251, 74)
        PbFrontWD0_185.Name = "PbFrontWD0_185"
        PbFrontWD0_185.Size = New Size(118, 65)
        PbFrontWD0_185.TabIndex = 167
        PbFrontWD0_185.TabStop = False
        ' 
        ' PbFrontWD0_20
        ' 
        PbFrontWD0_20.BackgroundImage = CType(resources.GetObject("PbFrontWD0_20.BackgroundImage"), Image)
        PbFrontWD0_20.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_20.Location = New Point(251, 3)
        PbFrontWD0_20.Name = "PbFrontWD0_20"
        PbFrontWD0_20.Size = New Size(118, 65)
        PbFrontWD0_20.TabIndex = 168
        PbFrontWD0_20.TabStop = False
        ' 
        ' PbFrontWD0_02
        ' 
        PbFrontWD0_02.BackgroundImage = CType(resources.GetObject("PbFrontWD0_02.BackgroundImage"), Image)
        PbFrontWD0_02.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_02.Location = New Point(375, 216)
        PbFrontWD0_02.Name = "PbFrontWD0_02"
        PbFrontWD0_02.Size = New Size(118, 65)
        PbFrontWD0_02.TabIndex = 172
        PbFrontWD0_02.TabStop = False
        ' 
        ' PbFrontWD0_03
        ' 
        PbFrontWD0_03.BackgroundImage = CType(resources.GetObject("PbFrontWD0_03.BackgroundImage"), Image)
        PbFrontWD0_03.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_03.Location = New Point(251, 216)
        PbFrontWD0_03.Name = "PbFrontWD0_03"
        PbFrontWD0_03.Size = New Size(118, 65)
        PbFrontWD0_03.TabIndex = 177
        PbFrontWD0_03.TabStop = False
        ' 
        ' PbFrontWD0_04
        ' 
        PbFrontWD0_04.BackgroundImage = CType(resources.GetObject("PbFrontWD0_04.BackgroundImage"), Image)
        PbFrontWD0_04.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_04.Location = New Point(127, 145)
        PbFrontWD0_04.Name = "PbFrontWD0_04"
        PbFrontWD0_04.Size = New Size(118, 65)
        PbFrontWD0_04.TabIndex = 176
        PbFrontWD0_04.TabStop = False
        ' 
        ' PbFrontWD0_05
        ' 
        PbFrontWD0_05.BackgroundImage = CType(resources.GetObject("PbFrontWD0_05.BackgroundImage"), Image)
        PbFrontWD0_05.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_05.Location = New Point(375, 3)
        PbFrontWD0_05.Name = "PbFrontWD0_05"
        PbFrontWD0_05.Size = New Size(118, 65)
        PbFrontWD0_05.TabIndex = 178
        PbFrontWD0_05.TabStop = False
        ' 
        ' PbFrontWD0_06
        ' 
        PbFrontWD0_06.BackgroundImage = CType(resources.GetObject("PbFrontWD0_06.BackgroundImage"), Image)
        PbFrontWD0_06.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_06.Location = New Point(3, 145)
        PbFrontWD0_06.Name = "PbFrontWD0_06"
        PbFrontWD0_06.Size = New Size(118, 65)
        PbFrontWD0_06.TabIndex = 179
        PbFrontWD0_06.TabStop = False
        ' 
        ' PbFrontWD0_07
        ' 
        PbFrontWD0_07.BackgroundImage = CType(resources.GetObject("PbFrontWD0_07.BackgroundImage"), Image)
        PbFrontWD0_07.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_07.Location = New Point(375, 145)
        PbFrontWD0_07.Name = "PbFrontWD0_07"
        PbFrontWD0_07.Size = New Size(118, 65)
        PbFrontWD0_07.TabIndex = 175
        PbFrontWD0_07.TabStop = False
        ' 
        ' PbFrontWD0_08
        ' 
        PbFrontWD0_08.BackgroundImage = CType(resources.GetObject("PbFrontWD0_08.BackgroundImage"), Image)
        PbFrontWD0_08.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_08.Location = New Point(127, 216)
        PbFrontWD0_08.Name = "PbFrontWD0_08"
        PbFrontWD0_08.Size = New Size(118, 65)
        PbFrontWD0_08.TabIndex = 174
        PbFrontWD0_08.TabStop = False
        ' 
        ' PbFrontWD0_09
        ' 
        PbFrontWD0_09.BackgroundImage = CType(resources.GetObject("PbFrontWD0_09.BackgroundImage"), Image)
        PbFrontWD0_09.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_09.Location = New Point(3, 216)
        PbFrontWD0_09.Name = "PbFrontWD0_09"
        PbFrontWD0_09.Size = New Size(118, 65)
        PbFrontWD0_09.TabIndex = 173
        PbFrontWD0_09.TabStop = False
        ' 
        ' KM_Sprites_Helix_A
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 450)
        Controls.Add(TableLayoutPanel1)
        Name = "KM_Sprites_Helix_A"
        Text = "KM_Sprites_Helix_A"
        TableLayoutPanel1.ResumeLayout(False)
        CType(PbFrontWD0_10, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_116, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_132, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_143, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_156, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_172, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_185, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_20, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_02, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_03, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_04, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_05, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_06, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_07, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_08, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_09, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PbFrontWD0_10 As PictureBox
    Friend WithEvents PbFrontWD0_116 As PictureBox
    Friend WithEvents PbFrontWD0_132 As PictureBox
    Friend WithEvents PbFrontWD0_156 As PictureBox
    Friend WithEvents PbFrontWD0_172 As PictureBox
    Friend WithEvents PbFrontWD0_185 As PictureBox
    Friend WithEvents PbFrontWD0_143 As PictureBox
    Friend WithEvents PbFrontWD0_20 As PictureBox
    Friend WithEvents PbFrontWD0_05 As PictureBox
    Friend WithEvents PbFrontWD0_06 As PictureBox
    Friend WithEvents PbFrontWD0_04 As PictureBox
    Friend WithEvents PbFrontWD0_07 As PictureBox
    Friend WithEvents PbFrontWD0_09 As PictureBox
    Friend WithEvents PbFrontWD0_08 As PictureBox
    Friend WithEvents PbFrontWD0_03 As PictureBox
    Friend WithEvents PbFrontWD0_02 As PictureBox
End Class
