<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class KM_Sprites_Helix
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(KM_Sprites_Helix))
        TableLayoutPanel1 = New TableLayoutPanel()
        PbHlxWD0_02 = New PictureBox()
        PbHlxWD0_03 = New PictureBox()
        PbHlxWD0_04 = New PictureBox()
        PbHlxWD0_05 = New PictureBox()
        PbHlxWD0_06 = New PictureBox()
        PbHlxWD0_07 = New PictureBox()
        PbHlxWD0_08 = New PictureBox()
        PbHlxWD0_09 = New PictureBox()
        PbHlxWD0_10 = New PictureBox()
        PbHlxWD0_116 = New PictureBox()
        PbHlxWD0_132 = New PictureBox()
        PbHlxWD0_156 = New PictureBox()
        PbHlxWD0_172 = New PictureBox()
        PbHlxWD0_185 = New PictureBox()
        PbHlxWD0_20 = New PictureBox()
        PbHlxWD0_143 = New PictureBox()
        TableLayoutPanel1.SuspendLayout()
        CType(PbHlxWD0_02, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_03, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_04, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_05, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_06, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_07, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_08, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_09, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_10, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_116, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_132, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_156, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_172, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_185, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_20, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_143, ComponentModel.ISupportInitialize).BeginInit()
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
        TableLayoutPanel1.Controls.Add(PbHlxWD0_02, 0, 0)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_03, 1, 0)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_04, 2, 0)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_05, 3, 0)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_06, 4, 0)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_07, 5, 0)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_08, 6, 0)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_09, 7, 0)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_10, 0, 1)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_116, 1, 1)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_132, 2, 1)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_156, 4, 1)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_172, 5, 1)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_185, 6, 1)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_20, 7, 1)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_143, 3, 1)
        TableLayoutPanel1.Location = New Point(0, 0)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 7
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 14.28571F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 14.28571F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 14.28571F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 14.28571F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 14.28571F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 14.28571F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 14.28571F))
        TableLayoutPanel1.Size = New Size(1400, 700)
        TableLayoutPanel1.TabIndex = 1
        ' 
        ' PbHlxWD0_02
        ' 
        PbHlxWD0_02.BackgroundImage = CType(resources.GetObject("PbHlxWD0_02.BackgroundImage"), Image)
        PbHlxWD0_02.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_02.Location = New Point(3, 3)
        PbHlxWD0_02.Name = "PbHlxWD0_02"
        PbHlxWD0_02.Size = New Size(169, 93)
        PbHlxWD0_02.TabIndex = 132
        PbHlxWD0_02.TabStop = False
        ' 
        ' PbHlxWD0_03
        ' 
        PbHlxWD0_03.BackgroundImage = CType(resources.GetObject("PbHlxWD0_03.BackgroundImage"), Image)
        PbHlxWD0_03.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_03.ErrorImage = Nothing
        PbHlxWD0_03.Location = New Point(178, 3)
        PbHlxWD0_03.Name = "PbHlxWD0_03"
        PbHlxWD0_03.Size = New Size(169, 93)
        PbHlxWD0_03.TabIndex = 133
        PbHlxWD0_03.TabStop = False
        ' 
        ' PbHlxWD0_04
        ' 
        PbHlxWD0_04.BackgroundImage = CType(resources.GetObject("PbHlxWD0_04.BackgroundImage"), Image)
        PbHlxWD0_04.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_04.Location = New Point(353, 3)
        PbHlxWD0_04.Name = "PbHlxWD0_04"
        PbHlxWD0_04.Size = New Size(169, 93)
        PbHlxWD0_04.TabIndex = 139
        PbHlxWD0_04.TabStop = False
        ' 
        ' PbHlxWD0_05
        ' 
        PbHlxWD0_05.BackgroundImage = CType(resources.GetObject("PbHlxWD0_05.BackgroundImage"), Image)
        PbHlxWD0_05.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_05.Location = New Point(528, 3)
        PbHlxWD0_05.Name = "PbHlxWD0_05"
        PbHlxWD0_05.Size = New Size(169, 93)
        PbHlxWD0_05.TabIndex = 138
        PbHlxWD0_05.TabStop = False
        ' 
        ' PbHlxWD0_06
        ' 
        PbHlxWD0_06.BackgroundImage = CType(resources.GetObject("PbHlxWD0_06.BackgroundImage"), Image)
        PbHlxWD0_06.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_06.Location = New Point(703, 3)
        PbHlxWD0_06.Name = "PbHlxWD0_06"
        PbHlxWD0_06.Size = New Size(169, 93)
        PbHlxWD0_06.TabIndex = 137
        PbHlxWD0_06.TabStop = False
        ' 
        ' PbHlxWD0_07
        ' 
        PbHlxWD0_07.BackgroundImage = CType(resources.GetObject("PbHlxWD0_07.BackgroundImage"), Image)
        PbHlxWD0_07.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_07.Location = New Point(878, 3)
        PbHlxWD0_07.Name = "PbHlxWD0_07"
        PbHlxWD0_07.Size = New Size(169, 93)
        PbHlxWD0_07.TabIndex = 135
        PbHlxWD0_07.TabStop = False
        ' 
        ' PbHlxWD0_08
        ' 
        PbHlxWD0_08.BackgroundImage = CType(resources.GetObject("PbHlxWD0_08.BackgroundImage"), Image)
        PbHlxWD0_08.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_08.Location = New Point(1053, 3)
        PbHlxWD0_08.Name = "PbHlxWD0_08"
        PbHlxWD0_08.Size = New Size(169, 93)
        PbHlxWD0_08.TabIndex = 134
        PbHlxWD0_08.TabStop = False
        ' 
        ' PbHlxWD0_09
        ' 
        PbHlxWD0_09.BackgroundImage = CType(resources.GetObject("PbHlxWD0_09.BackgroundImage"), Image)
        PbHlxWD0_09.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_09.Location = New Point(1228, 3)
        PbHlxWD0_09.Name = "PbHlxWD0_09"
        PbHlxWD0_09.Size = New Size(169, 93)
        PbHlxWD0_09.TabIndex = 136
        PbHlxWD0_09.TabStop = False
        ' 
        ' PbHlxWD0_10
        ' 
        PbHlxWD0_10.BackgroundImage = CType(resources.GetObject("PbHlxWD0_10.BackgroundImage"), Image)
        PbHlxWD0_10.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_10.Location = New Point(3, 102)
        PbHlxWD0_10.Name = "PbHlxWD0_10"
        PbHlxWD0_10.Size = New Size(169, 93)
        PbHlxWD0_10.TabIndex = 140
        PbHlxWD0_10.TabStop = False
        ' 
        ' PbHlxWD0_116
        ' 
        PbHlxWD0_116.BackgroundImage = CType(resources.GetObject("PbHlxWD0_116.BackgroundImage"), Image)
        PbHlxWD0_116.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_116.Location = New Point(178, 102)
        PbHlxWD0_116.Name = "PbHlxWD0_116"
        PbHlxWD0_116.Size = New Size(169, 93)
        PbHlxWD0_116.TabIndex = 141
        PbHlxWD0_116.TabStop = False
        ' 
        ' PbHlxWD0_132
        ' 
        PbHlxWD0_132.BackgroundImage = CType(resources.GetObject("PbHlxWD0_132.BackgroundImage"), Image)
        PbHlxWD0_132.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_132.Location = New Point(353, 102)
        PbHlxWD0_132.Name = "PbHlxWD0_132"
        PbHlxWD0_132.Size = New Size(169, 93)
        PbHlxWD0_132.TabIndex = 142
        PbHlxWD0_132.TabStop = False
        ' 
        ' PbHlxWD0_156
        ' 
        PbHlxWD0_156.BackgroundImage = CType(resources.GetObject("PbHlxWD0_156.BackgroundImage"), Image)
        PbHlxWD0_156.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_156.Location = New Point(703, 102)
        PbHlxWD0_156.Name = "PbHlxWD0_156"
        PbHlxWD0_156.Size = New Size(169, 93)
        PbHlxWD0_156.TabIndex = 144
        PbHlxWD0_156.TabStop = False
        ' 
        ' PbHlxWD0_172
        ' 
        PbHlxWD0_172.BackgroundImage = CType(resources.GetObject("PbHlxWD0_172.BackgroundImage"), Image)
        PbHlxWD0_172.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_172.Location = New Point(878, 102)
        PbHlxWD0_172.Name = "PbHlxWD0_172"
        PbHlxWD0_172.Size = New Size(169, 93)
        PbHlxWD0_172.TabIndex = 145
        PbHlxWD0_172.TabStop = False
        ' 
        ' PbHlxWD0_185
        ' 
        PbHlxWD0_185.BackgroundImage = CType(resources.GetObject("PbHlxWD0_185.BackgroundImage"), Image)
        PbHlxWD0_185.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_185.Location = New Point(1053, 102)
        PbHlxWD0_185.Name = "PbHlxWD0_185"
        PbHlxWD0_185.Size = New Size(169, 93)
        PbHlxWD0_185.TabIndex = 146
        PbHlxWD0_185.TabStop = False
        ' 
        ' PbHlxWD0_20
        ' 
        PbHlxWD0_20.BackgroundImage = CType(resources.GetObject("PbHlxWD0_20.BackgroundImage"), Image)
        PbHlxWD0_20.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_20.Location = New Point(1228, 102)
        PbHlxWD0_20.Name = "PbHlxWD0_20"
        PbHlxWD0_20.Size = New Size(169, 93)
        PbHlxWD0_20.TabIndex = 147
        PbHlxWD0_20.TabStop = False
        ' 
        ' PbHlxWD0_143
        ' 
        PbHlxWD0_143.BackgroundImage = CType(resources.GetObject("PbHlxWD0_143.BackgroundImage"), Image)
        PbHlxWD0_143.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_143.Location = New Point(528, 102)
        PbHlxWD0_143.Name = "PbHlxWD0_143"
        PbHlxWD0_143.Size = New Size(169, 93)
        PbHlxWD0_143.TabIndex = 143
        PbHlxWD0_143.TabStop = False
        ' 
        ' KM_Sprites_Helix
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1424, 719)
        Controls.Add(TableLayoutPanel1)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Name = "KM_Sprites_Helix"
        Text = "KM_Sprites_Helix"
        TableLayoutPanel1.ResumeLayout(False)
        CType(PbHlxWD0_02, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_03, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_04, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_05, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_06, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_07, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_08, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_09, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_10, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_116, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_132, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_156, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_172, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_185, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_20, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_143, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PbHlxWD0_02 As PictureBox
    Friend WithEvents PbHlxWD0_03 As PictureBox
    Friend WithEvents PbHlxWD0_04 As PictureBox
    Friend WithEvents PbHlxWD0_05 As PictureBox
    Friend WithEvents PbHlxWD0_06 As PictureBox
    Friend WithEvents PbHlxWD0_07 As PictureBox
    Friend WithEvents PbHlxWD0_08 As PictureBox
    Friend WithEvents PbHlxWD0_09 As PictureBox
    Friend WithEvents PbHlxWD0_10 As PictureBox
    Friend WithEvents PbHlxWD0_116 As PictureBox
    Friend WithEvents PbHlxWD0_132 As PictureBox
    Friend WithEvents PbHlxWD0_156 As PictureBox
    Friend WithEvents PbHlxWD0_172 As PictureBox
    Friend WithEvents PbHlxWD0_185 As PictureBox
    Friend WithEvents PbHlxWD0_20 As PictureBox
    Friend WithEvents PbHlxWD0_143 As PictureBox
End Class
