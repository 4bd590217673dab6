<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KM_Sprites_HelixDouble_C
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KM_Sprites_HelixDouble_C))
        TableLayoutPanel1 = New TableLayoutPanel()
        PbFrontWD0_02 = New PictureBox()
        PbFrontWD0_03 = New PictureBox()
        PbFrontWD0_04 = New PictureBox()
        PbFrontWD0_05 = New PictureBox()
        PbFrontWD0_06 = New PictureBox()
        PbFrontWD0_07 = New PictureBox()
        PbFrontWD0_08 = New PictureBox()
        PbFrontWD0_09 = New PictureBox()
        TableLayoutPanel1.SuspendLayout()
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
        TableLayoutPanel1.ColumnCount = 4
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.Controls.Add(PbFrontWD0_02, 0, 0)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_03, 0, 1)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_05, 0, 1)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_06, 0, 1)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_07, 0, 1)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_04, 1, 0)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_09, 2, 0)
        TableLayoutPanel1.Controls.Add(PbFrontWD0_08, 3, 0)
        TableLayoutPanel1.Location = New Point(12, 12)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 3
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Absolute, 20F))
        TableLayoutPanel1.Size = New Size(446, 177)
        TableLayoutPanel1.TabIndex = 1
        ' 
        ' PbFrontWD0_02
        ' 
        PbFrontWD0_02.BackgroundImage = CType(resources.GetObject("PbFrontWD0_02.BackgroundImage"), Image)
        PbFrontWD0_02.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_02.Location = New Point(3, 3)
        PbFrontWD0_02.Name = "PbFrontWD0_02"
        PbFrontWD0_02.Size = New Size(105, 72)
        PbFrontWD0_02.TabIndex = 156
        PbFrontWD0_02.TabStop = False
        ' 
        ' PbFrontWD0_03
        ' 
        PbFrontWD0_03.BackgroundImage = CType(resources.GetObject("PbFrontWD0_03.BackgroundImage"), Image)
        PbFrontWD0_03.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_03.Location = New Point(3, 81)
        PbFrontWD0_03.Name = "PbFrontWD0_03"
        PbFrontWD0_03.Size = New Size(105, 72)
        PbFrontWD0_03.TabIndex = 161
        PbFrontWD0_03.TabStop = False
        ' 
        ' PbFrontWD0_04
        ' 
        PbFrontWD0_04.BackgroundImage = CType(resources.GetObject("PbFrontWD0_04.BackgroundImage"), Image)
        PbFrontWD0_04.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_04.Location = New Point(114, 3)
        PbFrontWD0_04.Name = "PbFrontWD0_04"
        PbFrontWD0_04.Size = New Size(105, 72)
        PbFrontWD0_04.TabIndex = 160
        PbFrontWD0_04.TabStop = False
        ' 
        ' PbFrontWD0_05
        ' 
        PbFrontWD0_05.BackgroundImage = CType(resources.GetObject("PbFrontWD0_05.BackgroundImage"), Image)
        PbFrontWD0_05.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_05.Location = New Point(336, 81)
        PbFrontWD0_05.Name = "PbFrontWD0_05"
        PbFrontWD0_05.Size = New Size(107, 72)
        PbFrontWD0_05.TabIndex = 162
        PbFrontWD0_05.TabStop = False
        ' 
        ' PbFrontWD0_06
        ' 
        PbFrontWD0_06.BackgroundImage = CType(resources.GetObject("PbFrontWD0_06.BackgroundImage"), Image)
        PbFrontWD0_06.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_06.Location = New Point(114, 81)
        PbFrontWD0_06.Name = "PbFrontWD0_06"
        PbFrontWD0_06.Size = New Size(105, 72)
        PbFrontWD0_06.TabIndex = 163
        PbFrontWD0_06.TabStop = False
        ' 
        ' PbFrontWD0_07
        ' 
        PbFrontWD0_07.BackgroundImage = CType(resources.GetObject("PbFrontWD0_07.BackgroundImage"), Image)
        PbFrontWD0_07.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_07.Location = New Point(225, 81)
        PbFrontWD0_07.Name = "PbFrontWD0_07"
        PbFrontWD0_07.Size = New Size(105, 72)
        PbFrontWD0_07.TabIndex = 159
        PbFrontWD0_07.TabStop = False
        ' 
        ' PbFrontWD0_08
        ' 
        PbFrontWD0_08.BackgroundImage = CType(resources.GetObject("PbFrontWD0_08.BackgroundImage"), Image)
        PbFrontWD0_08.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_08.Location = New Point(336, 3)
        PbFrontWD0_08.Name = "PbFrontWD0_08"
        PbFrontWD0_08.Size = New Size(107, 72)
        PbFrontWD0_08.TabIndex = 158
        PbFrontWD0_08.TabStop = False
        ' 
        ' PbFrontWD0_09
        ' 
        PbFrontWD0_09.BackgroundImage = CType(resources.GetObject("PbFrontWD0_09.BackgroundImage"), Image)
        PbFrontWD0_09.BackgroundImageLayout = ImageLayout.Zoom
        PbFrontWD0_09.Location = New Point(225, 3)
        PbFrontWD0_09.Name = "PbFrontWD0_09"
        PbFrontWD0_09.Size = New Size(105, 72)
        PbFrontWD0_09.TabIndex = 157
        PbFrontWD0_09.TabStop = False
        ' 
        ' KM_Sprites_HelixDouble_C
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 450)
        Controls.Add(TableLayoutPanel1)
        Name = "KM_Sprites_HelixDouble_C"
        Text = "KM_Sprites_HelixDouble_C"
        TableLayoutPanel1.ResumeLayout(False)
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
    Friend WithEvents PbFrontWD0_02 As PictureBox
    Friend WithEvents PbFrontWD0_03 As PictureBox
    Friend WithEvents PbFrontWD0_05 As PictureBox
    Friend WithEvents PbFrontWD0_06 As PictureBox
    Friend WithEvents PbFrontWD0_07 As PictureBox
    Friend WithEvents PbFrontWD0_04 As PictureBox
    Friend WithEvents PbFrontWD0_09 As PictureBox
    Friend WithEvents PbFrontWD0_08 As PictureBox
End Class
