<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KM_Sprites_HelixDouble_D
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KM_Sprites_HelixDouble_D))
        TableLayoutPanel1 = New TableLayoutPanel()
        PbFrontWD0_116 = New PictureBox()
        PbFrontWD0_132 = New PictureBox()
        PbFrontWD0_143 = New PictureBox()
        PbFrontWD0_172 = New PictureBox()
        PbFrontWD0_185 = New PictureBox()
        PbFrontWD0_20 = New PictureBox()
        PbFrontWD0_156 = New PictureBox()
        TableLayoutPanel1.SuspendLayout()
        CType(PbFrontWD0_116, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_132, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_143, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_172, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_185, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_20, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbFrontWD0_156, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' TableLayoutPanel1
        ' 
        TableLayoutPanel1.ColumnCount = 4
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.Controls.Add(PbFrontWD0_116, 0, 1)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_132, 0, 1)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_143, 0, 1)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_172, 0, 1)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_185, 3, 0)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_20, 2, 0)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_156, 1, 0)
        TableLayoutPanel1.Location = New Point(12, 12)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 3
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Absolute, 20F))
        TableLayoutPanel1.Size = New Size(446, 177)
        TableLayoutPanel1.TabIndex = 0
        ' 
        ' PbFrontWD0_116
        ' 
        PbFrontWD0_116.BackgroundImage = CType(resources.GetObject("PbFrontWD0_116.BackgroundImage"), Image)
        PbFrontWD0_116.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_116.Location = New Point(3, 81)
        PbFrontWD0_116.Name = "PbFrontWD0_116"
        PbFrontWD0_116.Size = New Size(105, 72)
        PbFrontWD0_116.TabIndex = 170
        PbFrontWD0_116.TabStop = False
        ' 
        ' PbFrontWD0_132
        ' 
        PbFrontWD0_132.BackgroundImage = CType(resources.GetObject("PbFrontWD0_132.BackgroundImage"), Image)
        PbFrontWD0_132.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_132.Location = New Point(114, 81)
        PbFrontWD0_132.Name = "PbFrontWD0_132"
        PbFrontWD0_132.Size = New Size(105, 72)
        PbFrontWD0_132.TabIndex = 171
        PbFrontWD0_132.TabStop = False
        ' 
        ' PbFrontWD0_143
        ' 
        PbFrontWD0_143.BackgroundImage = CType(resources.GetObject("PbFrontWD0_143.BackgroundImage"), Image)
        PbFrontWD0_143.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_143.Location = New Point(225, 81)
        PbFrontWD0_143.Name = "PbFrontWD0_143"
        PbFrontWD0_143.Size = New Size(105, 72)
        PbFrontWD0_143.TabIndex = 164
        PbFrontWD0_143.TabStop = False
        ' 
        ' PbFrontWD0_172
        ' 
        PbFrontWD0_172.BackgroundImage = CType(resources.GetObject("PbFrontWD0_172.BackgroundImage"), Image)
        PbFrontWD0_172.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_172.ErrorImage = Nothing
        PbFrontWD0_172.Location = New Point(336, 81)
        PbFrontWD0_172.Name = "PbFrontWD0_172"
        PbFrontWD0_172.Size = New Size(107, 72)
        PbFrontWD0_172.TabIndex = 165
        PbFrontWD0_172.TabStop = False
        ' 
        ' PbFrontWD0_185
        ' 
        PbFrontWD0_185.BackgroundImage = CType(resources.GetObject("PbFrontWD0_185.BackgroundImage"), Image)
        PbFrontWD0_185.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_185.Location = New Point(336, 3)
        PbFrontWD0_185.Name = "PbFrontWD0_185"
        PbFrontWD0_185.Size = New Size(107, 72)
        PbFrontWD0_185.TabIndex = 167
        PbFrontWD0_185.TabStop = False
        ' 
        ' PbFrontWD0_20
        ' 
        PbFrontWD0_20.BackgroundImage = CType(resources.GetObject("PbFrontWD0_20.BackgroundImage"), Image)
        PbFrontWD0_20.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_20.Location = New Point(225, 3)
        PbFrontWD0_20.Name = "PbFrontWD0_20"
        PbFrontWD0_20.Size = New Size(105, 72)
        PbFrontWD0_20.TabIndex = 168
        PbFrontWD0_20.TabStop = False
        ' 
        ' PbFrontWD0_156
        ' 
        PbFrontWD0_156.BackgroundImage = CType(resources.GetObject("PbFrontWD0_156.BackgroundImage"), Image)
        PbFrontWD0_156.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_156.Location = New Point(114, 3)
        PbFrontWD0_156.Name = "PbFrontWD0_156"
        PbFrontWD0_156.Size = New Size(105, 72)
        PbFrontWD0_156.TabIndex = 166
        PbFrontWD0_156.TabStop = False
        ' 
        ' KM_Sprites_HelixDouble_D
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 450)
        Controls.Add(TableLayoutPanel1)
        Name = "KM_Sprites_HelixDouble_D"
        Text = "KM_Sprites_HelixDouble_D"
        TableLayoutPanel1.ResumeLayout(False)
        CType(PbFrontWD0_116, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_132, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_143, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_172, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_185, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_20, ComponentModel.ISupportInitialize).EndInit()
        CType(PbFrontWD0_156, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PbFrontWD0_116 As PictureBox
    Friend WithEvents PbFrontWD0_132 As PictureBox
    Friend WithEvents PbFrontWD0_143 As PictureBox
    Friend WithEvents PbFrontWD0_172 As PictureBox
    Friend WithEvents PbFrontWD0_185 As PictureBox
    Friend WithEvents PbFrontWD0_20 As PictureBox
    Friend WithEvents PbFrontWD0_156 As PictureBox
End Class
