<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KM_Sprites_HelixDouble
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KM_Sprites_HelixDouble))
        TableLayoutPanel1 = New TableLayoutPanel()
        PbHlxWD0_116 = New PictureBox()
        PbHlxWD0_156 = New PictureBox()
        PbHlxWD0_172 = New PictureBox()
        PbHlxWD0_185 = New PictureBox()
        TableLayoutPanel1.SuspendLayout()
        CType(PbHlxWD0_116, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_156, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_172, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_185, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' TableLayoutPanel1
        ' 
        TableLayoutPanel1.ColumnCount = 4
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5F))
        TableLayoutPanel1.Controls.Add(PbHlxWD0_116, 0, 0)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_185, 1, 0)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_172, 2, 0)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_156, 3, 0)
        TableLayoutPanel1.Location = New Point(17, 0)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 2
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 14.28571F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 14.28571F))
        TableLayoutPanel1.Size = New Size(488, 260)
        TableLayoutPanel1.TabIndex = 2
        ' 
        ' PbHlxWD0_116
        ' 
        PbHlxWD0_116.BackgroundImage = CType(resources.GetObject("PbHlxWD0_116.BackgroundImage"), Image)
        PbHlxWD0_116.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_116.Location = New Point(3, 3)
        PbHlxWD0_116.Name = "PbHlxWD0_116"
        PbHlxWD0_116.Size = New Size(105, 72)
        PbHlxWD0_116.TabIndex = 155
        PbHlxWD0_116.TabStop = False
        ' 
        ' PbHlxWD0_156
        ' 
        PbHlxWD0_156.BackgroundImage = CType(resources.GetObject("PbHlxWD0_156.BackgroundImage"), Image)
        PbHlxWD0_156.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_156.Location = New Point(369, 3)
        PbHlxWD0_156.Name = "PbHlxWD0_156"
        PbHlxWD0_156.Size = New Size(107, 72)
        PbHlxWD0_156.TabIndex = 156
        PbHlxWD0_156.TabStop = False
        ' 
        ' PbHlxWD0_172
        ' 
        PbHlxWD0_172.BackgroundImage = CType(resources.GetObject("PbHlxWD0_172.BackgroundImage"), Image)
        PbHlxWD0_172.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_172.Location = New Point(247, 3)
        PbHlxWD0_172.Name = "PbHlxWD0_172"
        PbHlxWD0_172.Size = New Size(105, 72)
        PbHlxWD0_172.TabIndex = 157
        PbHlxWD0_172.TabStop = False
        ' 
        ' PbHlxWD0_185
        ' 
        PbHlxWD0_185.BackgroundImage = CType(resources.GetObject("PbHlxWD0_185.BackgroundImage"), Image)
        PbHlxWD0_185.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_185.Location = New Point(125, 3)
        PbHlxWD0_185.Name = "PbHlxWD0_185"
        PbHlxWD0_185.Size = New Size(105, 72)
        PbHlxWD0_185.TabIndex = 158
        PbHlxWD0_185.TabStop = False
        ' 
        ' KM_Sprites_HelixDouble
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1434, 701)
        Controls.Add(TableLayoutPanel1)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Name = "KM_Sprites_HelixDouble"
        Text = "KM_Sprites_HelixDouble"
        TableLayoutPanel1.ResumeLayout(False)
        CType(PbHlxWD0_116, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_156, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_172, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_185, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PbHlxWD0_116 As PictureBox
    Friend WithEvents PbHlxWD0_185 As PictureBox
    Friend WithEvents PbHlxWD0_172 As PictureBox
    Friend WithEvents PbHlxWD0_156 As PictureBox
End Class
