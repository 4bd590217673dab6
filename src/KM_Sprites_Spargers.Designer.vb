<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KM_Sprites_Spargers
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KM_Sprites_Spargers))
        TableLayoutPanel1 = New TableLayoutPanel()
        PbSpargerPipeDown = New PictureBox()
        PbSpargerRing = New PictureBox()
        PbSpargerQuad = New PictureBox()
        PbSpargerPipe = New PictureBox()
        PbSpargerBottleCap = New PictureBox()
        PbSpargersRight = New PictureBox()
        PbSpargersLeft = New PictureBox()
        TableLayoutPanel1.SuspendLayout()
        CType(PbSpargerPipeDown, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSpargerRing, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSpargerQuad, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSpargerPipe, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSpargerBottleCap, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSpargersRight, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSpargersLeft, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' TableLayoutPanel1
        ' 
        TableLayoutPanel1.ColumnCount = 4
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.Controls.Add(PbSpargerPipeDown, 0, 0)
        TableLayoutPanel1.Controls.Add(PbSpargerBottleCap, 1, 0)
        TableLayoutPanel1.Controls.Add(PbSpargerPipe, 2, 0)
        TableLayoutPanel1.Controls.Add(PbSpargersLeft, 3, 0)
        TableLayoutPanel1.Controls.Add(PbSpargersRight, 0, 1)
        TableLayoutPanel1.Controls.Add(PbSpargerRing, 1, 1)
        TableLayoutPanel1.Controls.Add(PbSpargerQuad, 2, 1)
        TableLayoutPanel1.Location = New Point(63, 30)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 5
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.Size = New Size(628, 325)
        TableLayoutPanel1.TabIndex = 0
        ' 
        ' PbSpargerPipeDown
        ' 
        PbSpargerPipeDown.BackgroundImage = CType(resources.GetObject("PbSpargerPipeDown.BackgroundImage"), Image)
        PbSpargerPipeDown.BackgroundImageLayout = ImageLayout.Zoom
        PbSpargerPipeDown.Location = New Point(3, 3)
        PbSpargerPipeDown.Name = "PbSpargerPipeDown"
        PbSpargerPipeDown.Size = New Size(134, 59)
        PbSpargerPipeDown.TabIndex = 201
        PbSpargerPipeDown.TabStop = False
        ' 
        ' PbSpargerRing
        ' 
        PbSpargerRing.BackgroundImage = CType(resources.GetObject("PbSpargerRing.BackgroundImage"), Image)
        PbSpargerRing.BackgroundImageLayout = ImageLayout.Zoom
        PbSpargerRing.Location = New Point(160, 68)
        PbSpargerRing.Name = "PbSpargerRing"
        PbSpargerRing.Size = New Size(134, 59)
        PbSpargerRing.TabIndex = 200
        PbSpargerRing.TabStop = False
        ' 
        ' PbSpargerQuad
        ' 
        PbSpargerQuad.BackgroundImage = CType(resources.GetObject("PbSpargerQuad.BackgroundImage"), Image)
        PbSpargerQuad.BackgroundImageLayout = ImageLayout.Zoom
        PbSpargerQuad.Location = New Point(317, 68)
        PbSpargerQuad.Name = "PbSpargerQuad"
        PbSpargerQuad.Size = New Size(134, 59)
        PbSpargerQuad.TabIndex = 199
        PbSpargerQuad.TabStop = False
        ' 
        ' PbSpargerPipe
        ' 
        PbSpargerPipe.BackgroundImage = CType(resources.GetObject("PbSpargerPipe.BackgroundImage"), Image)
        PbSpargerPipe.BackgroundImageLayout = ImageLayout.Zoom
        PbSpargerPipe.Location = New Point(317, 3)
        PbSpargerPipe.Name = "PbSpargerPipe"
        PbSpargerPipe.Size = New Size(134, 59)
        PbSpargerPipe.TabIndex = 198
        PbSpargerPipe.TabStop = False
        ' 
        ' PbSpargerBottleCap
        ' 
        PbSpargerBottleCap.BackgroundImage = CType(resources.GetObject("PbSpargerBottleCap.BackgroundImage"), Image)
        PbSpargerBottleCap.BackgroundImageLayout = ImageLayout.Zoom
        PbSpargerBottleCap.Location = New Point(160, 3)
        PbSpargerBottleCap.Name = "PbSpargerBottleCap"
        PbSpargerBottleCap.Size = New Size(134, 59)
        PbSpargerBottleCap.TabIndex = 197
        PbSpargerBottleCap.TabStop = False
        ' 
        ' PbSpargersRight
        ' 
        PbSpargersRight.BackgroundImage = CType(resources.GetObject("PbSpargersRight.BackgroundImage"), Image)
        PbSpargersRight.BackgroundImageLayout = ImageLayout.Zoom
        PbSpargersRight.Location = New Point(3, 68)
        PbSpargersRight.Name = "PbSpargersRight"
        PbSpargersRight.Size = New Size(134, 59)
        PbSpargersRight.TabIndex = 196
        PbSpargersRight.TabStop = False
        ' 
        ' PbSpargersLeft
        ' 
        PbSpargersLeft.BackgroundImage = CType(resources.GetObject("PbSpargersLeft.BackgroundImage"), Image)
        PbSpargersLeft.BackgroundImageLayout = ImageLayout.Zoom
        PbSpargersLeft.Location = New Point(474, 3)
        PbSpargersLeft.Name = "PbSpargersLeft"
        PbSpargersLeft.Size = New Size(134, 59)
        PbSpargersLeft.TabIndex = 195
        PbSpargersLeft.TabStop = False
        ' 
        ' KM_Sprites_Spargers
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 450)
        Controls.Add(TableLayoutPanel1)
        Name = "KM_Sprites_Spargers"
        Text = "KM_Sprites_Spargers"
        TableLayoutPanel1.ResumeLayout(False)
        CType(PbSpargerPipeDown, ComponentModel.ISupportInitialize).EndInit()
        CType(PbSpargerRing, ComponentModel.ISupportInitialize).EndInit()
        CType(PbSpargerQuad, ComponentModel.ISupportInitialize).EndInit()
        CType(PbSpargerPipe, ComponentModel.ISupportInitialize).EndInit()
        CType(PbSpargerBottleCap, ComponentModel.ISupportInitialize).EndInit()
        CType(PbSpargersRight, ComponentModel.ISupportInitialize).EndInit()
        CType(PbSpargersLeft, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PbSpargerPipeDown As PictureBox
    Friend WithEvents PbSpargerBottleCap As PictureBox
    Friend WithEvents PbSpargerPipe As PictureBox
    Friend WithEvents PbSpargersLeft As PictureBox
    Friend WithEvents PbSpargersRight As PictureBox
    Friend WithEvents PbSpargerRing As PictureBox
    Friend WithEvents PbSpargerQuad As PictureBox
End Class
