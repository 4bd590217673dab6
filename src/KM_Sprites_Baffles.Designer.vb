<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KM_Sprites_Baffles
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KM_Sprites_Baffles))
        TableLayoutPanel1 = New TableLayoutPanel()
        PbBaffleFin = New PictureBox()
        PbBaffleH = New PictureBox()
        PbBafflesAll = New PictureBox()
        PbBaffleFinger = New PictureBox()
        PbBaffleRoundPipe = New PictureBox()
        PbBaffleD = New PictureBox()
        PbBaffleFlat = New PictureBox()
        PbBafflesRight4 = New PictureBox()
        PbBaffleFinger3 = New PictureBox()
        PbBaffleFinger4 = New PictureBox()
        PbBaffleBeavertail = New PictureBox()
        PbBafflesLeft4 = New PictureBox()
        PbConcave = New PictureBox()
        TableLayoutPanel1.SuspendLayout()
        CType(PbBaffleFin, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbBaffleH, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbBafflesAll, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbBaffleFinger, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbBaffleRoundPipe, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbBaffleD, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbBaffleFlat, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbBafflesRight4, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbBaffleFinger3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbBaffleFinger4, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbBaffleBeavertail, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbBafflesLeft4, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbConcave, ComponentModel.ISupportInitialize).BeginInit()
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
        TableLayoutPanel1.Controls.Add(PbBaffleFin, 0, 0)
        TableLayoutPanel1.Controls.Add(PbBaffleH, 1, 0)
        TableLayoutPanel1.Controls.Add(PbBafflesAll, 2, 0)
        TableLayoutPanel1.Controls.Add(PbBaffleFinger, 3, 0)
        TableLayoutPanel1.Controls.Add(PbBaffleRoundPipe, 4, 0)
        TableLayoutPanel1.Controls.Add(PbBaffleD, 0, 1)
        TableLayoutPanel1.Controls.Add(PbBaffleFlat, 1, 1)
        TableLayoutPanel1.Controls.Add(PbBafflesRight4, 2, 1)
        TableLayoutPanel1.Controls.Add(PbBaffleFinger3, 3, 1)
        TableLayoutPanel1.Controls.Add(PbBaffleFinger4, 4, 1)
        TableLayoutPanel1.Controls.Add(PbBaffleBeavertail, 0, 2)
        TableLayoutPanel1.Controls.Add(PbBafflesLeft4, 1, 2)
        TableLayoutPanel1.Controls.Add(PbConcave, 2, 2)
        TableLayoutPanel1.Location = New Point(26, 12)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 5
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.Size = New Size(699, 342)
        TableLayoutPanel1.TabIndex = 0
        ' 
        ' PbBaffleFin
        ' 
        PbBaffleFin.BackgroundImage = CType(resources.GetObject("PbBaffleFin.BackgroundImage"), Image)
        PbBaffleFin.BackgroundImageLayout = ImageLayout.Zoom
        PbBaffleFin.Location = New Point(3, 3)
        PbBaffleFin.Name = "PbBaffleFin"
        PbBaffleFin.Size = New Size(113, 62)
        PbBaffleFin.TabIndex = 203
        PbBaffleFin.TabStop = False
        ' 
        ' PbBaffleH
        ' 
        PbBaffleH.BackgroundImage = CType(resources.GetObject("PbBaffleH.BackgroundImage"), Image)
        PbBaffleH.BackgroundImageLayout = ImageLayout.Zoom
        PbBaffleH.Location = New Point(142, 3)
        PbBaffleH.Name = "PbBaffleH"
        PbBaffleH.Size = New Size(113, 62)
        PbBaffleH.TabIndex = 206
        PbBaffleH.TabStop = False
        ' 
        ' PbBafflesAll
        ' 
        PbBafflesAll.BackgroundImage = CType(resources.GetObject("PbBafflesAll.BackgroundImage"), Image)
        PbBafflesAll.BackgroundImageLayout = ImageLayout.Zoom
        PbBafflesAll.Location = New Point(281, 3)
        PbBafflesAll.Name = "PbBafflesAll"
        PbBafflesAll.Size = New Size(133, 62)
        PbBafflesAll.TabIndex = 199
        PbBafflesAll.TabStop = False
        ' 
        ' PbBaffleFinger
        ' 
        PbBaffleFinger.BackgroundImage = CType(resources.GetObject("PbBaffleFinger.BackgroundImage"), Image)
        PbBaffleFinger.BackgroundImageLayout = ImageLayout.Zoom
        PbBaffleFinger.Location = New Point(420, 3)
        PbBaffleFinger.Name = "PbBaffleFinger"
        PbBaffleFinger.Size = New Size(113, 62)
        PbBaffleFinger.TabIndex = 204
        PbBaffleFinger.TabStop = False
        ' 
        ' PbBaffleRoundPipe
        ' 
        PbBaffleRoundPipe.BackgroundImage = CType(resources.GetObject("PbBaffleRoundPipe.BackgroundImage"), Image)
        PbBaffleRoundPipe.BackgroundImageLayout = ImageLayout.Zoom
        PbBaffleRoundPipe.Location = New Point(559, 3)
        PbBaffleRoundPipe.Name = "PbBaffleRoundPipe"
        PbBaffleRoundPipe.Size = New Size(113, 62)
        PbBaffleRoundPipe.TabIndex = 207
        PbBaffleRoundPipe.TabStop = False
        ' 
        ' PbBaffleD
        ' 
        PbBaffleD.BackgroundImage = CType(resources.GetObject("PbBaffleD.BackgroundImage"), Image)
        PbBaffleD.BackgroundImageLayout = ImageLayout.Zoom
        PbBaffleD.Location = New Point(3, 71)
        PbBaffleD.Name = "PbBaffleD"
        PbBaffleD.Size = New Size(113, 62)
        PbBaffleD.TabIndex = 202
        PbBaffleD.TabStop = False
        ' 
        ' PbBaffleFlat
        ' 
        PbBaffleFlat.BackgroundImage = CType(resources.GetObject("PbBaffleFlat.BackgroundImage"), Image)
        PbBaffleFlat.BackgroundImageLayout = ImageLayout.Zoom
        PbBaffleFlat.Location = New Point(142, 71)
        PbBaffleFlat.Name = "PbBaffleFlat"
        PbBaffleFlat.Size = New Size(113, 62)
        PbBaffleFlat.TabIndex = 205
        PbBaffleFlat.TabStop = False
        ' 
        ' PbBafflesRight4
        ' 
        PbBafflesRight4.BackgroundImage = CType(resources.GetObject("PbBafflesRight4.BackgroundImage"), Image)
        PbBafflesRight4.BackgroundImageLayout = ImageLayout.Zoom
        PbBafflesRight4.Location = New Point(281, 71)
        PbBafflesRight4.Name = "PbBafflesRight4"
        PbBafflesRight4.Size = New Size(133, 62)
        PbBafflesRight4.TabIndex = 201
        PbBafflesRight4.TabStop = False
        ' 
        ' PbBaffleFinger3
        ' 
        PbBaffleFinger3.BackgroundImage = CType(resources.GetObject("PbBaffleFinger3.BackgroundImage"), Image)
        PbBaffleFinger3.BackgroundImageLayout = ImageLayout.Zoom
        PbBaffleFinger3.Location = New Point(420, 71)
        PbBaffleFinger3.Name = "PbBaffleFinger3"
        PbBaffleFinger3.Size = New Size(113, 62)
        PbBaffleFinger3.TabIndex = 208
        PbBaffleFinger3.TabStop = False
        ' 
        ' PbBaffleFinger4
        ' 
        PbBaffleFinger4.BackgroundImage = CType(resources.GetObject("PbBaffleFinger4.BackgroundImage"), Image)
        PbBaffleFinger4.BackgroundImageLayout = ImageLayout.Zoom
        PbBaffleFinger4.Location = New Point(559, 71)
        PbBaffleFinger4.Name = "PbBaffleFinger4"
        PbBaffleFinger4.Size = New Size(113, 62)
        PbBaffleFinger4.TabIndex = 209
        PbBaffleFinger4.TabStop = False
        ' 
        ' PbBaffleBeavertail
        ' 
        PbBaffleBeavertail.BackgroundImage = CType(resources.GetObject("PbBaffleBeavertail.BackgroundImage"), Image)
        PbBaffleBeavertail.BackgroundImageLayout = ImageLayout.Zoom
        PbBaffleBeavertail.Location = New Point(3, 139)
        PbBaffleBeavertail.Name = "PbBaffleBeavertail"
        PbBaffleBeavertail.Size = New Size(113, 62)
        PbBaffleBeavertail.TabIndex = 210
        PbBaffleBeavertail.TabStop = False
        ' 
        ' PbBafflesLeft4
        ' 
        PbBafflesLeft4.BackgroundImage = CType(resources.GetObject("PbBafflesLeft4.BackgroundImage"), Image)
        PbBafflesLeft4.BackgroundImageLayout = ImageLayout.Zoom
        PbBafflesLeft4.Location = New Point(142, 139)
        PbBafflesLeft4.Name = "PbBafflesLeft4"
        PbBafflesLeft4.Size = New Size(133, 62)
        PbBafflesLeft4.TabIndex = 200
        PbBafflesLeft4.TabStop = False
        ' 
        ' PbConcave
        ' 
        PbConcave.BackgroundImage = CType(resources.GetObject("PbConcave.BackgroundImage"), Image)
        PbConcave.BackgroundImageLayout = ImageLayout.Zoom
        PbConcave.Location = New Point(281, 139)
        PbConcave.Name = "PbConcave"
        PbConcave.Size = New Size(113, 62)
        PbConcave.TabIndex = 211
        PbConcave.TabStop = False
        ' 
        ' KM_Sprites_Baffles
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 450)
        Controls.Add(TableLayoutPanel1)
        Name = "KM_Sprites_Baffles"
        Text = "KM_Sprites_Baffles"
        TableLayoutPanel1.ResumeLayout(False)
        CType(PbBaffleFin, ComponentModel.ISupportInitialize).EndInit()
        CType(PbBaffleH, ComponentModel.ISupportInitialize).EndInit()
        CType(PbBafflesAll, ComponentModel.ISupportInitialize).EndInit()
        CType(PbBaffleFinger, ComponentModel.ISupportInitialize).EndInit()
        CType(PbBaffleRoundPipe, ComponentModel.ISupportInitialize).EndInit()
        CType(PbBaffleD, ComponentModel.ISupportInitialize).EndInit()
        CType(PbBaffleFlat, ComponentModel.ISupportInitialize).EndInit()
        CType(PbBafflesRight4, ComponentModel.ISupportInitialize).EndInit()
        CType(PbBaffleFinger3, ComponentModel.ISupportInitialize).EndInit()
        CType(PbBaffleFinger4, ComponentModel.ISupportInitialize).EndInit()
        CType(PbBaffleBeavertail, ComponentModel.ISupportInitialize).EndInit()
        CType(PbBafflesLeft4, ComponentModel.ISupportInitialize).EndInit()
        CType(PbConcave, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PbBaffleFin As PictureBox
    Friend WithEvents PbBaffleH As PictureBox
    Friend WithEvents PbBafflesAll As PictureBox
    Friend WithEvents PbBaffleFinger As PictureBox
    Friend WithEvents PbBaffleRoundPipe As PictureBox
    Friend WithEvents PbBaffleD As PictureBox
    Friend WithEvents PbBaffleFlat As PictureBox
    Friend WithEvents PbBafflesRight4 As PictureBox
    Friend WithEvents PbBaffleFinger3 As PictureBox
    Friend WithEvents PbBaffleFinger4 As PictureBox
    Friend WithEvents PbBaffleBeavertail As PictureBox
    Friend WithEvents PbBafflesLeft4 As PictureBox
    Friend WithEvents PbConcave As PictureBox
End Class
