<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KM_Sprites_HelixDouble_A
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KM_Sprites_HelixDouble_A))
        TableLayoutPanel1 = New TableLayoutPanel()
        PbHlxWD0_02 = New PictureBox()
        PbHlxWD0_03 = New PictureBox()
        PbHlxWD0_04 = New PictureBox()
        PbHlxWD0_05 = New PictureBox()
        PbHlxWD0_06 = New PictureBox()
        PbHlxWD0_07 = New PictureBox()
        PbHlxWD0_08 = New PictureBox()
        PbHlxWD0_09 = New PictureBox()
        TableLayoutPanel1.SuspendLayout()
        CType(PbHlxWD0_02, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_03, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_04, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_05, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_06, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_07, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_08, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHlxWD0_09, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' TableLayoutPanel1
        ' 
        TableLayoutPanel1.ColumnCount = 4
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.Controls.Add(PbHlxWD0_02, 0, 0)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_03, 0, 1)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_05, 3, 1)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_06, 1, 1)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_07, 2, 1)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_04, 1, 0)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_08, 2, 0)
        TableLayoutPanel1.Controls.Add(PbHlxWD0_09, 3, 0)
        TableLayoutPanel1.Location = New Point(12, 12)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 3
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Absolute, 20F))
        TableLayoutPanel1.Size = New Size(446, 177)
        TableLayoutPanel1.TabIndex = 1
        ' 
        ' PbHlxWD0_02
        ' 
        PbHlxWD0_02.BackgroundImage = CType(resources.GetObject("PbHlxWD0_02.BackgroundImage"), Image)
        PbHlxWD0_02.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_02.Location = New Point(3, 3)
        PbHlxWD0_02.Name = "PbHlxWD0_02"
        PbHlxWD0_02.Size = New Size(105, 72)
        PbHlxWD0_02.TabIndex = 140
        PbHlxWD0_02.TabStop = False
        ' 
        ' PbHlxWD0_03
        ' 
        PbHlxWD0_03.BackgroundImage = CType(resources.GetObject("PbHlxWD0_03.BackgroundImage"), Image)
        PbHlxWD0_03.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_03.ErrorImage = Nothing
        PbHlxWD0_03.Location = New Point(3, 81)
        PbHlxWD0_03.Name = "PbHlxWD0_03"
        PbHlxWD0_03.Size = New Size(105, 72)
        PbHlxWD0_03.TabIndex = 141
        PbHlxWD0_03.TabStop = False
        ' 
        ' PbHlxWD0_04
        ' 
        PbHlxWD0_04.BackgroundImage = CType(resources.GetObject("PbHlxWD0_04.BackgroundImage"), Image)
        PbHlxWD0_04.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_04.Location = New Point(114, 3)
        PbHlxWD0_04.Name = "PbHlxWD0_04"
        PbHlxWD0_04.Size = New Size(105, 72)
        PbHlxWD0_04.TabIndex = 147
        PbHlxWD0_04.TabStop = False
        ' 
        ' PbHlxWD0_05
        ' 
        PbHlxWD0_05.BackgroundImage = CType(resources.GetObject("PbHlxWD0_05.BackgroundImage"), Image)
        PbHlxWD0_05.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_05.Location = New Point(336, 81)
        PbHlxWD0_05.Name = "PbHlxWD0_05"
        PbHlxWD0_05.Size = New Size(107, 72)
        PbHlxWD0_05.TabIndex = 146
        PbHlxWD0_05.TabStop = False
        ' 
        ' PbHlxWD0_06
        ' 
        PbHlxWD0_06.BackgroundImage = CType(resources.GetObject("PbHlxWD0_06.BackgroundImage"), Image)
        PbHlxWD0_06.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_06.Location = New Point(114, 81)
        PbHlxWD0_06.Name = "PbHlxWD0_06"
        PbHlxWD0_06.Size = New Size(105, 72)
        PbHlxWD0_06.TabIndex = 145
        PbHlxWD0_06.TabStop = False
        ' 
        ' PbHlxWD0_07
        ' 
        PbHlxWD0_07.BackgroundImage = CType(resources.GetObject("PbHlxWD0_07.BackgroundImage"), Image)
        PbHlxWD0_07.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_07.Location = New Point(225, 81)
        PbHlxWD0_07.Name = "PbHlxWD0_07"
        PbHlxWD0_07.Size = New Size(105, 72)
        PbHlxWD0_07.TabIndex = 143
        PbHlxWD0_07.TabStop = False
        ' 
        ' PbHlxWD0_08
        ' 
        PbHlxWD0_08.BackgroundImage = CType(resources.GetObject("PbHlxWD0_08.BackgroundImage"), Image)
        PbHlxWD0_08.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_08.Location = New Point(225, 3)
        PbHlxWD0_08.Name = "PbHlxWD0_08"
        PbHlxWD0_08.Size = New Size(105, 72)
        PbHlxWD0_08.TabIndex = 142
        PbHlxWD0_08.TabStop = False
        ' 
        ' PbHlxWD0_09
        ' 
        PbHlxWD0_09.BackgroundImage = CType(resources.GetObject("PbHlxWD0_09.BackgroundImage"), Image)
        PbHlxWD0_09.BackgroundImageLayout = ImageLayout.Zoom
        PbHlxWD0_09.Location = New Point(336, 3)
        PbHlxWD0_09.Name = "PbHlxWD0_09"
        PbHlxWD0_09.Size = New Size(107, 72)
        PbHlxWD0_09.TabIndex = 144
        PbHlxWD0_09.TabStop = False
        ' 
        ' KM_Sprites_HelixDouble_A
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 450)
        Controls.Add(TableLayoutPanel1)
        Name = "KM_Sprites_HelixDouble_A"
        Text = "KM_Sprites_HelixDouble_A"
        TableLayoutPanel1.ResumeLayout(False)
        CType(PbHlxWD0_02, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_03, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_04, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_05, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_06, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_07, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_08, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHlxWD0_09, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PbHlxWD0_02 As PictureBox
    Friend WithEvents PbHlxWD0_03 As PictureBox
    Friend WithEvents PbHlxWD0_05 As PictureBox
    Friend WithEvents PbHlxWD0_06 As PictureBox
    Friend WithEvents PbHlxWD0_07 As PictureBox
    Friend WithEvents PbHlxWD0_04 As PictureBox
    Friend WithEvents PbHlxWD0_08 As PictureBox
    Friend WithEvents PbHlxWD0_09 As PictureBox
End Class
