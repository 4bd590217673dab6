<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class KM_Sprites_Manufacturer_C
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

    'REMARQUE: la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(KM_Sprites_Manufacturer_C))
        TableLayoutPanel1 = New TableLayoutPanel()
        PbHE32bl = New PictureBox()
        PbHE3Back3bl = New PictureBox()
        PbHE3Front3bl = New PictureBox()
        PbXE32bl = New PictureBox()
        PbXE33bl = New PictureBox()
        PbWSE3 = New PictureBox()
        PbIsoSC3 = New PictureBox()
        PbISOXE3 = New PictureBox()
        PbIsoMaxfloTsideEntering = New PictureBox()
        PbJT2Iso = New PictureBox()
        PbIsoMaxfloWUp = New PictureBox()
        PbMaxfloW = New PictureBox()
        PbIsoHE3 = New PictureBox()
        PbISOMaxfloT = New PictureBox()
        PbMaxfloW2bl = New PictureBox()
        PbMaxfloT4bl = New PictureBox()
        PbMaxfloW4bl = New PictureBox()
        PbMaxfloT2bl = New PictureBox()
        PbSC3 = New PictureBox()
        PbIsoDisperserCS4 = New PictureBox()
        PbDisperserCS1 = New PictureBox()
        TableLayoutPanel1.SuspendLayout()
        CType(PbHE32bl, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHE3Back3bl, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHE3Front3bl, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbXE32bl, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbXE33bl, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbWSE3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoSC3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbISOXE3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoMaxfloTsideEntering, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbJT2Iso, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoMaxfloWUp, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbMaxfloW, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoHE3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbISOMaxfloT, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbMaxfloW2bl, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbMaxfloT4bl, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbMaxfloW4bl, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbMaxfloT2bl, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSC3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoDisperserCS4, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbDisperserCS1, ComponentModel.ISupportInitialize).BeginInit()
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
        TableLayoutPanel1.Controls.Add(PbHE32bl, 0, 1)
        TableLayoutPanel1.Controls.Add(PbHE3Back3bl, 0, 1)
        TableLayoutPanel1.Controls.Add(PbHE3Front3bl, 0, 1)
        TableLayoutPanel1.Controls.Add(PbXE32bl, 0, 1)
        TableLayoutPanel1.Controls.Add(PbXE33bl, 0, 1)
        TableLayoutPanel1.Controls.Add(PbWSE3, 0, 1)
        TableLayoutPanel1.Controls.Add(PbIsoSC3, 0, 0)
        TableLayoutPanel1.Controls.Add(PbISOXE3, 1, 0)
        TableLayoutPanel1.Controls.Add(PbIsoMaxfloTsideEntering, 2, 0)
        TableLayoutPanel1.Controls.Add(PbJT2Iso, 3, 0)
        TableLayoutPanel1.Controls.Add(PbIsoMaxfloWUp, 4, 0)
        TableLayoutPanel1.Controls.Add(PbMaxfloW, 5, 0)
        TableLayoutPanel1.Controls.Add(PbIsoHE3, 6, 0)
        TableLayoutPanel1.Controls.Add(PbISOMaxfloT, 7, 0)
        TableLayoutPanel1.Controls.Add(PbMaxfloW2bl, 6, 1)
        TableLayoutPanel1.Controls.Add(PbMaxfloT4bl, 7, 1)
        TableLayoutPanel1.Controls.Add(PbMaxfloW4bl, 0, 2)
        TableLayoutPanel1.Controls.Add(PbMaxfloT2bl, 1, 2)
        TableLayoutPanel1.Controls.Add(PbSC3, 2, 2)
        TableLayoutPanel1.Controls.Add(PbIsoDisperserCS4, 3, 2)
        TableLayoutPanel1.Controls.Add(PbDisperserCS1, 4, 2)
        TableLayoutPanel1.Location = New Point(12, 12)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 4
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.Size = New Size(624, 278)
        TableLayoutPanel1.TabIndex = 1
        ' 
        ' PbHE32bl
        ' 
        PbHE32bl.BackgroundImage = CType(resources.GetObject("PbHE32bl.BackgroundImage"), Image)
        PbHE32bl.BackgroundImageLayout = ImageLayout.Zoom
        PbHE32bl.Location = New Point(3, 72)
        PbHE32bl.Name = "PbHE32bl"
        PbHE32bl.Size = New Size(72, 63)
        PbHE32bl.TabIndex = 202
        PbHE32bl.TabStop = False
        ' 
        ' PbHE3Back3bl
        ' 
        PbHE3Back3bl.BackgroundImage = CType(resources.GetObject("PbHE3Back3bl.BackgroundImage"), Image)
        PbHE3Back3bl.BackgroundImageLayout = ImageLayout.Zoom
        PbHE3Back3bl.Location = New Point(159, 72)
        PbHE3Back3bl.Name = "PbHE3Back3bl"
        PbHE3Back3bl.Size = New Size(72, 63)
        PbHE3Back3bl.TabIndex = 203
        PbHE3Back3bl.TabStop = False
        ' 
        ' PbHE3Front3bl
        ' 
        PbHE3Front3bl.BackgroundImage = CType(resources.GetObject("PbHE3Front3bl.BackgroundImage"), Image)
        PbHE3Front3bl.BackgroundImageLayout = ImageLayout.Zoom
        PbHE3Front3bl.Location = New Point(81, 72)
        PbHE3Front3bl.Name = "PbHE3Front3bl"
        PbHE3Front3bl.Size = New Size(72, 63)
        PbHE3Front3bl.TabIndex = 204
        PbHE3Front3bl.TabStop = False
        ' 
        ' PbXE32bl
        ' 
        PbXE32bl.BackgroundImage = CType(resources.GetObject("PbXE32bl.BackgroundImage"), Image)
        PbXE32bl.BackgroundImageLayout = ImageLayout.Zoom
        PbXE32bl.Location = New Point(237, 72)
        PbXE32bl.Name = "PbXE32bl"
        PbXE32bl.Size = New Size(72, 63)
        PbXE32bl.TabIndex = 205
        PbXE32bl.TabStop = False
        ' 
        ' PbXE33bl
        ' 
        PbXE33bl.BackgroundImage = CType(resources.GetObject("PbXE33bl.BackgroundImage"), Image)
        PbXE33bl.BackgroundImageLayout = ImageLayout.Zoom
        PbXE33bl.Location = New Point(393, 72)
        PbXE33bl.Name = "PbXE33bl"
        PbXE33bl.Size = New Size(72, 63)
        PbXE33bl.TabIndex = 206
        PbXE33bl.TabStop = False
        ' 
        ' PbWSE3
        ' 
        PbWSE3.BackgroundImage = CType(resources.GetObject("PbWSE3.BackgroundImage"), Image)
        PbWSE3.BackgroundImageLayout = ImageLayout.Zoom
        PbWSE3.Location = New Point(315, 72)
        PbWSE3.Name = "PbWSE3"
        PbWSE3.Size = New Size(72, 63)
        PbWSE3.TabIndex = 201
        PbWSE3.TabStop = False
        ' 
        ' PbIsoSC3
        ' 
        PbIsoSC3.BackgroundImage = CType(resources.GetObject("PbIsoSC3.BackgroundImage"), Image)
        PbIsoSC3.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoSC3.Location = New Point(3, 3)
        PbIsoSC3.Name = "PbIsoSC3"
        PbIsoSC3.Size = New Size(72, 63)
        PbIsoSC3.TabIndex = 136
        PbIsoSC3.TabStop = False
        ' 
        ' PbISOXE3
        ' 
        PbISOXE3.BackgroundImage = CType(resources.GetObject("PbISOXE3.BackgroundImage"), Image)
        PbISOXE3.BackgroundImageLayout = ImageLayout.Zoom
        PbISOXE3.Location = New Point(81, 3)
        PbISOXE3.Name = "PbISOXE3"
        PbISOXE3.Size = New Size(72, 63)
        PbISOXE3.TabIndex = 138
        PbISOXE3.TabStop = False
        ' 
        ' PbIsoMaxfloTsideEntering
        ' 
        PbIsoMaxfloTsideEntering.BackgroundImage = CType(resources.GetObject("PbIsoMaxfloTsideEntering.BackgroundImage"), Image)
        PbIsoMaxfloTsideEntering.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoMaxfloTsideEntering.Location = New Point(159, 3)
        PbIsoMaxfloTsideEntering.Name = "PbIsoMaxfloTsideEntering"
        PbIsoMaxfloTsideEntering.Size = New Size(72, 63)
        PbIsoMaxfloTsideEntering.TabIndex = 140
        PbIsoMaxfloTsideEntering.TabStop = False
        ' 
        ' PbJT2Iso
        ' 
        PbJT2Iso.BackgroundImage = CType(resources.GetObject("PbJT2Iso.BackgroundImage"), Image)
        PbJT2Iso.BackgroundImageLayout = ImageLayout.Zoom
        PbJT2Iso.Location = New Point(237, 3)
        PbJT2Iso.Name = "PbJT2Iso"
        PbJT2Iso.Size = New Size(72, 63)
        PbJT2Iso.TabIndex = 165
        PbJT2Iso.TabStop = False
        ' 
        ' PbIsoMaxfloWUp
        ' 
        PbIsoMaxfloWUp.BackgroundImage = CType(resources.GetObject("PbIsoMaxfloWUp.BackgroundImage"), Image)
        PbIsoMaxfloWUp.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoMaxfloWUp.Location = New Point(315, 3)
        PbIsoMaxfloWUp.Name = "PbIsoMaxfloWUp"
        PbIsoMaxfloWUp.Size = New Size(72, 63)
        PbIsoMaxfloWUp.TabIndex = 142
        PbIsoMaxfloWUp.TabStop = False
        ' 
        ' PbMaxfloW
        ' 
        PbMaxfloW.BackgroundImage = CType(resources.GetObject("PbMaxfloW.BackgroundImage"), Image)
        PbMaxfloW.BackgroundImageLayout = ImageLayout.Zoom
        PbMaxfloW.Location = New Point(393, 3)
        PbMaxfloW.Name = "PbMaxfloW"
        PbMaxfloW.Size = New Size(72, 63)
        PbMaxfloW.TabIndex = 141
        PbMaxfloW.TabStop = False
        ' 
        ' PbIsoHE3
        ' 
        PbIsoHE3.BackgroundImage = CType(resources.GetObject("PbIsoHE3.BackgroundImage"), Image)
        PbIsoHE3.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoHE3.Location = New Point(471, 3)
        PbIsoHE3.Name = "PbIsoHE3"
        PbIsoHE3.Size = New Size(72, 63)
        PbIsoHE3.TabIndex = 137
        PbIsoHE3.TabStop = False
        ' 
        ' PbISOMaxfloT
        ' 
        PbISOMaxfloT.BackgroundImage = CType(resources.GetObject("PbISOMaxfloT.BackgroundImage"), Image)
        PbISOMaxfloT.BackgroundImageLayout = ImageLayout.Zoom
        PbISOMaxfloT.Location = New Point(549, 3)
        PbISOMaxfloT.Name = "PbISOMaxfloT"
        PbISOMaxfloT.Size = New Size(72, 63)
        PbISOMaxfloT.TabIndex = 139
        PbISOMaxfloT.TabStop = False
        ' 
        ' PbMaxfloW2bl
        ' 
        PbMaxfloW2bl.BackgroundImage = CType(resources.GetObject("PbMaxfloW2bl.BackgroundImage"), Image)
        PbMaxfloW2bl.BackgroundImageLayout = ImageLayout.Zoom
        PbMaxfloW2bl.Location = New Point(471, 72)
        PbMaxfloW2bl.Name = "PbMaxfloW2bl"
        PbMaxfloW2bl.Size = New Size(72, 63)
        PbMaxfloW2bl.TabIndex = 210
        PbMaxfloW2bl.TabStop = False
        ' 
        ' PbMaxfloT4bl
        ' 
        PbMaxfloT4bl.BackgroundImage = CType(resources.GetObject("PbMaxfloT4bl.BackgroundImage"), Image)
        PbMaxfloT4bl.BackgroundImageLayout = ImageLayout.Zoom
        PbMaxfloT4bl.Location = New Point(549, 72)
        PbMaxfloT4bl.Name = "PbMaxfloT4bl"
        PbMaxfloT4bl.Size = New Size(72, 63)
        PbMaxfloT4bl.TabIndex = 209
        PbMaxfloT4bl.TabStop = False
        ' 
        ' PbMaxfloW4bl
        ' 
        PbMaxfloW4bl.BackgroundImage = CType(resources.GetObject("PbMaxfloW4bl.BackgroundImage"), Image)
        PbMaxfloW4bl.BackgroundImageLayout = ImageLayout.Zoom
        PbMaxfloW4bl.Location = New Point(3, 141)
        PbMaxfloW4bl.Name = "PbMaxfloW4bl"
        PbMaxfloW4bl.Size = New Size(72, 63)
        PbMaxfloW4bl.TabIndex = 211
        PbMaxfloW4bl.TabStop = False
        ' 
        ' PbMaxfloT2bl
        ' 
        PbMaxfloT2bl.BackgroundImage = CType(resources.GetObject("PbMaxfloT2bl.BackgroundImage"), Image)
        PbMaxfloT2bl.BackgroundImageLayout = ImageLayout.Zoom
        PbMaxfloT2bl.Location = New Point(81, 141)
        PbMaxfloT2bl.Name = "PbMaxfloT2bl"
        PbMaxfloT2bl.Size = New Size(72, 63)
        PbMaxfloT2bl.TabIndex = 208
        PbMaxfloT2bl.TabStop = False
        ' 
        ' PbSC3
        ' 
        PbSC3.BackgroundImage = CType(resources.GetObject("PbSC3.BackgroundImage"), Image)
        PbSC3.BackgroundImageLayout = ImageLayout.Zoom
        PbSC3.Location = New Point(159, 141)
        PbSC3.Name = "PbSC3"
        PbSC3.Size = New Size(72, 63)
        PbSC3.TabIndex = 207
        PbSC3.TabStop = False
        ' 
        ' PbIsoDisperserCS4
        ' 
        PbIsoDisperserCS4.BackgroundImage = CType(resources.GetObject("PbIsoDisperserCS4.BackgroundImage"), Image)
        PbIsoDisperserCS4.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoDisperserCS4.Location = New Point(237, 141)
        PbIsoDisperserCS4.Name = "PbIsoDisperserCS4"
        PbIsoDisperserCS4.Size = New Size(72, 63)
        PbIsoDisperserCS4.TabIndex = 213
        PbIsoDisperserCS4.TabStop = False
        ' 
        ' PbDisperserCS1
        ' 
        PbDisperserCS1.BackgroundImage = CType(resources.GetObject("PbDisperserCS1.BackgroundImage"), Image)
        PbDisperserCS1.BackgroundImageLayout = ImageLayout.Stretch
        PbDisperserCS1.Location = New Point(315, 141)
        PbDisperserCS1.Name = "PbDisperserCS1"
        PbDisperserCS1.Size = New Size(72, 63)
        PbDisperserCS1.TabIndex = 212
        PbDisperserCS1.TabStop = False
        ' 
        ' KM_Sprites_Manufacturer_C
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 450)
        Controls.Add(TableLayoutPanel1)
        Name = "KM_Sprites_Manufacturer_C"
        Text = "KM_Sprites_Manufacturer_C"
        TableLayoutPanel1.ResumeLayout(False)
        CType(PbHE32bl, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHE3Back3bl, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHE3Front3bl, ComponentModel.ISupportInitialize).EndInit()
        CType(PbXE32bl, ComponentModel.ISupportInitialize).EndInit()
        CType(PbXE33bl, ComponentModel.ISupportInitialize).EndInit()
        CType(PbWSE3, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoSC3, ComponentModel.ISupportInitialize).EndInit()
        CType(PbISOXE3, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoMaxfloTsideEntering, ComponentModel.ISupportInitialize).EndInit()
        CType(PbJT2Iso, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoMaxfloWUp, ComponentModel.ISupportInitialize).EndInit()
        CType(PbMaxfloW, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoHE3, ComponentModel.ISupportInitialize).EndInit()
        CType(PbISOMaxfloT, ComponentModel.ISupportInitialize).EndInit()
        CType(PbMaxfloW2bl, ComponentModel.ISupportInitialize).EndInit()
        CType(PbMaxfloT4bl, ComponentModel.ISupportInitialize).EndInit()
        CType(PbMaxfloW4bl, ComponentModel.ISupportInitialize).EndInit()
        CType(PbMaxfloT2bl, ComponentModel.ISupportInitialize).EndInit()
        CType(PbSC3, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoDisperserCS4, ComponentModel.ISupportInitialize).EndInit()
        CType(PbDisperserCS1, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PbIsoSC3 As PictureBox
    Friend WithEvents PbIsoHE3 As PictureBox
    Friend WithEvents PbISOXE3 As PictureBox
    Friend WithEvents PbISOMaxfloT As PictureBox
    Friend WithEvents PbIsoMaxfloTsideEntering As PictureBox
    Friend WithEvents PbMaxfloW As PictureBox
    Friend WithEvents PbIsoMaxfloWUp As PictureBox
    Friend WithEvents PbJT2Iso As PictureBox
    Friend WithEvents PbWSE3 As PictureBox
    Friend WithEvents PbHE32bl As PictureBox
    Friend WithEvents PbHE3Back3bl As PictureBox
    Friend WithEvents PbHE3Front3bl As PictureBox
    Friend WithEvents PbXE32bl As PictureBox
    Friend WithEvents PbXE33bl As PictureBox
    Friend WithEvents PbSC3 As PictureBox
    Friend WithEvents PbMaxfloT2bl As PictureBox
    Friend WithEvents PbMaxfloT4bl As PictureBox
    Friend WithEvents PbMaxfloW2bl As PictureBox
    Friend WithEvents PbMaxfloW4bl As PictureBox
    Friend WithEvents PbDisperserCS1 As PictureBox
    Friend WithEvents PbIsoDisperserCS4 As PictureBox
End Class
