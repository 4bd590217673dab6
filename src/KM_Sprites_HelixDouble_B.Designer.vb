<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KM_Sprites_HelixDouble_B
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KM_Sprites_HelixDouble_B))
        TableLayoutPanel1 = New TableLayoutPanel()
        PbHlxWD0_132 = New PictureBox()
        PbHlxWD0_143 = New PictureBox()
        PbHlxWD0_20 = New PictureBox()
        TableLayoutPanel1.SuspendLayout()
        CType(PbHlxWD0_132, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_143, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_20, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' TableLayoutPanel1
        ' 
        TableLayoutPanel1.ColumnCount = 4
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.Controls.Add(PbHlxWD0_132, 1, 0)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_143, 2, 0)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_20, 3, 0)
        TableLayoutPanel1.Location = New Point(12, 21)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 3
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Absolute, 20F))
        TableLayoutPanel1.Size = New Size(446, 177)
        TableLayoutPanel1.TabIndex = 1
        ' 
        ' PbHlxWD0_132
        ' 
        PbHlxWD0_132.BackgroundImage = CType(resources.GetObject("PbHlxWD0_132.BackgroundImage"), Image)
        PbHlxWD0_132.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_132.Location = New Point(114, 3)
        PbHlxWD0_132.Name = "PbHlxWD0_132"
        PbHlxWD0_132.Size = New Size(105, 72)
        PbHlxWD0_132.TabIndex = 150
        PbHlxWD0_132.TabStop = False
        ' 
        ' PbHlxWD0_143
        ' 
        PbHlxWD0_143.BackgroundImage = CType(resources.GetObject("PbHlxWD0_143.BackgroundImage"), Image)
        PbHlxWD0_143.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_143.Location = New Point(225, 3)
        PbHlxWD0_143.Name = "PbHlxWD0_143"
        PbHlxWD0_143.Size = New Size(105, 72)
        PbHlxWD0_143.TabIndex = 151
        PbHlxWD0_143.TabStop = False
        ' 
        ' PbHlxWD0_20
        ' 
        PbHlxWD0_20.BackgroundImage = CType(resources.GetObject("PbHlxWD0_20.BackgroundImage"), Image)
        PbHlxWD0_20.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_20.Location = New Point(336, 3)
        PbHlxWD0_20.Name = "PbHlxWD0_20"
        PbHlxWD0_20.Size = New Size(107, 72)
        PbHlxWD0_20.TabIndex = 155
        PbHlxWD0_20.TabStop = False
        ' 
        ' KM_Sprites_HelixDouble_B
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 450)
        Controls.Add(TableLayoutPanel1)
        Name = "KM_Sprites_HelixDouble_B"
        Text = "KM_Sprites_HelixDouble_B"
        TableLayoutPanel1.ResumeLayout(False)
        CType(PbHlxWD0_132, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_143, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_20, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PbHlxWD0_132 As PictureBox
    Friend WithEvents PbHlxWD0_143 As PictureBox
    Friend WithEvents PbHlxWD0_20 As PictureBox
End Class
