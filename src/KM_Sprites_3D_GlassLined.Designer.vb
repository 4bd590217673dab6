<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KM_Sprites_3D_GlassLined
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
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(KM_Sprites_3D_GlassLined))
        TableLayoutPanel1 = New TableLayoutPanel()
        PbIsoFoamBreaker = New PictureBox()
        PbIsoGLHF4blCCWUp = New PictureBox()
        PbIsoGLHF4blCCWDn = New PictureBox()
        PbIsoFoamBreakerCCW = New PictureBox()
        PbIsoGLHF4blDn = New PictureBox()
        PbIsoRCIwide = New PictureBox()
        PbIsoGLRCI3blCCW = New PictureBox()
        PbIsoGLRCI3bl = New PictureBox()
        Optifoil3D = New PictureBox()
        PbIsoGlPbt4blUp = New PictureBox()
        PbIsoGlPbt4blDown = New PictureBox()
        PbIsoGLCBT4 = New PictureBox()
        PbIsoGLCBT4CCW = New PictureBox()
        PbGlPBT3armsCCW = New PictureBox()
        PbGlPBT3arms = New PictureBox()
        PbIsoGLPBT2blDn = New PictureBox()
        PbIsoGLVBT4bl = New PictureBox()
        TableLayoutPanel1.SuspendLayout()
        CType(PbIsoFoamBreaker, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoGLHF4blCCWUp, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoGLHF4blCCWDn, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoFoamBreakerCCW, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoGLHF4blDn, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoRCIwide, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoGLRCI3blCCW, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoGLRCI3bl, ComponentModel.ISupportInitialize).BeginInit()
        CType(Optifoil3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoGlPbt4blUp, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoGlPbt4blDown, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoGLCBT4, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoGLCBT4CCW, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbGlPBT3armsCCW, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbGlPBT3arms, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoGLPBT2blDn, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoGLVBT4bl, ComponentModel.ISupportInitialize).BeginInit()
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
        TableLayoutPanel1.Controls.Add(PbIsoGLPBT2blDn, 0, 3)
        TableLayoutPanel1.Controls.Add(PbIsoGLVBT4bl, 0, 3)
        TableLayoutPanel1.Controls.Add(PbIsoGlPbt4blUp, 0, 2)
        TableLayoutPanel1.Controls.Add(PbIsoGlPbt4blDown, 0, 2)
        TableLayoutPanel1.Controls.Add(PbIsoFoamBreaker, 0, 0)
        TableLayoutPanel1.Controls.Add(PbIsoGLHF4blCCWDn, 1, 0)
        TableLayoutPanel1.Controls.Add(PbIsoGLHF4blDn, 2, 0)
        TableLayoutPanel1.Controls.Add(PbIsoRCIwide, 3, 0)
        TableLayoutPanel1.Controls.Add(PbIsoGLHF4blCCWUp, 4, 0)
        TableLayoutPanel1.Controls.Add(PbIsoFoamBreakerCCW, 0, 1)
        TableLayoutPanel1.Controls.Add(Optifoil3D, 1, 1)
        TableLayoutPanel1.Controls.Add(PbIsoGLRCI3bl, 2, 1)
        TableLayoutPanel1.Controls.Add(PbIsoGLRCI3blCCW, 3, 1)
        TableLayoutPanel1.Controls.Add(PbIsoGLCBT4CCW, 2, 2)
        TableLayoutPanel1.Controls.Add(PbIsoGLCBT4, 3, 2)
        TableLayoutPanel1.Controls.Add(PbGlPBT3arms, 4, 1)
        TableLayoutPanel1.Controls.Add(PbGlPBT3armsCCW, 4, 2)
        TableLayoutPanel1.Location = New Point(23, 12)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 4
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.Size = New Size(765, 426)
        TableLayoutPanel1.TabIndex = 0
        ' 
        ' PbIsoFoamBreaker
        ' 
        PbIsoFoamBreaker.BackgroundImage = CType(resources.GetObject("PbIsoFoamBreaker.BackgroundImage"), Image)
        PbIsoFoamBreaker.BackgroundImageLayout = ImageLayout.Stretch
        PbIsoFoamBreaker.Location = New Point(3, 3)
        PbIsoFoamBreaker.Name = "PbIsoFoamBreaker"
        PbIsoFoamBreaker.Size = New Size(94, 51)
        PbIsoFoamBreaker.TabIndex = 134
        PbIsoFoamBreaker.TabStop = False
        ' 
        ' PbIsoGLHF4blCCWUp
        ' 
        PbIsoGLHF4blCCWUp.BackgroundImage = CType(resources.GetObject("PbIsoGLHF4blCCWUp.BackgroundImage"), Image)
        PbIsoGLHF4blCCWUp.BackgroundImageLayout = ImageLayout.Stretch
        PbIsoGLHF4blCCWUp.Location = New Point(615, 3)
        PbIsoGLHF4blCCWUp.Name = "PbIsoGLHF4blCCWUp"
        PbIsoGLHF4blCCWUp.Size = New Size(94, 51)
        PbIsoGLHF4blCCWUp.TabIndex = 137
        PbIsoGLHF4blCCWUp.TabStop = False
        ' 
        ' PbIsoGLHF4blCCWDn
        ' 
        PbIsoGLHF4blCCWDn.BackgroundImage = CType(resources.GetObject("PbIsoGLHF4blCCWDn.BackgroundImage"), Image)
        PbIsoGLHF4blCCWDn.BackgroundImageLayout = ImageLayout.Stretch
        PbIsoGLHF4blCCWDn.Location = New Point(156, 3)
        PbIsoGLHF4blCCWDn.Name = "PbIsoGLHF4blCCWDn"
        PbIsoGLHF4blCCWDn.Size = New Size(94, 51)
        PbIsoGLHF4blCCWDn.TabIndex = 136
        PbIsoGLHF4blCCWDn.TabStop = False
        ' 
        ' PbIsoFoamBreakerCCW
        ' 
        PbIsoFoamBreakerCCW.BackgroundImage = CType(resources.GetObject("PbIsoFoamBreakerCCW.BackgroundImage"), Image)
        PbIsoFoamBreakerCCW.BackgroundImageLayout = ImageLayout.Stretch
        PbIsoFoamBreakerCCW.Location = New Point(3, 109)
        PbIsoFoamBreakerCCW.Name = "PbIsoFoamBreakerCCW"
        PbIsoFoamBreakerCCW.Size = New Size(94, 51)
        PbIsoFoamBreakerCCW.TabIndex = 138
        PbIsoFoamBreakerCCW.TabStop = False
        ' 
        ' PbIsoGLHF4blDn
        ' 
        PbIsoGLHF4blDn.BackgroundImage = CType(resources.GetObject("PbIsoGLHF4blDn.BackgroundImage"), Image)
        PbIsoGLHF4blDn.BackgroundImageLayout = ImageLayout.Stretch
        PbIsoGLHF4blDn.Location = New Point(309, 3)
        PbIsoGLHF4blDn.Name = "PbIsoGLHF4blDn"
        PbIsoGLHF4blDn.Size = New Size(94, 51)
        PbIsoGLHF4blDn.TabIndex = 135
        PbIsoGLHF4blDn.TabStop = False
        ' 
        ' PbIsoRCIwide
        ' 
        PbIsoRCIwide.BackgroundImage = CType(resources.GetObject("PbIsoRCIwide.BackgroundImage"), Image)
        PbIsoRCIwide.BackgroundImageLayout = ImageLayout.Stretch
        PbIsoRCIwide.Location = New Point(462, 3)
        PbIsoRCIwide.Name = "PbIsoRCIwide"
        PbIsoRCIwide.Size = New Size(94, 51)
        PbIsoRCIwide.TabIndex = 139
        PbIsoRCIwide.TabStop = False
        ' 
        ' PbIsoGLRCI3blCCW
        ' 
        PbIsoGLRCI3blCCW.BackgroundImage = CType(resources.GetObject("PbIsoGLRCI3blCCW.BackgroundImage"), Image)
        PbIsoGLRCI3blCCW.BackgroundImageLayout = ImageLayout.Stretch
        PbIsoGLRCI3blCCW.ErrorImage = CType(resources.GetObject("PbIsoGLRCI3blCCW.ErrorImage"), Image)
        PbIsoGLRCI3blCCW.Location = New Point(462, 109)
        PbIsoGLRCI3blCCW.Name = "PbIsoGLRCI3blCCW"
        PbIsoGLRCI3blCCW.Size = New Size(94, 51)
        PbIsoGLRCI3blCCW.TabIndex = 188
        PbIsoGLRCI3blCCW.TabStop = False
        ' 
        ' PbIsoGLRCI3bl
        ' 
        PbIsoGLRCI3bl.BackgroundImage = CType(resources.GetObject("PbIsoGLRCI3bl.BackgroundImage"), Image)
        PbIsoGLRCI3bl.BackgroundImageLayout = ImageLayout.Stretch
        PbIsoGLRCI3bl.Location = New Point(309, 109)
        PbIsoGLRCI3bl.Name = "PbIsoGLRCI3bl"
        PbIsoGLRCI3bl.Size = New Size(94, 51)
        PbIsoGLRCI3bl.TabIndex = 187
        PbIsoGLRCI3bl.TabStop = False
        ' 
        ' Optifoil3D
        ' 
        Optifoil3D.BackgroundImage = CType(resources.GetObject("Optifoil3D.BackgroundImage"), Image)
        Optifoil3D.BackgroundImageLayout = ImageLayout.Stretch
        Optifoil3D.Location = New Point(156, 109)
        Optifoil3D.Name = "Optifoil3D"
        Optifoil3D.Size = New Size(94, 51)
        Optifoil3D.TabIndex = 189
        Optifoil3D.TabStop = False
        ' 
        ' PbIsoGlPbt4blUp
        ' 
        PbIsoGlPbt4blUp.BackgroundImage = CType(resources.GetObject("PbIsoGlPbt4blUp.BackgroundImage"), Image)
        PbIsoGlPbt4blUp.BackgroundImageLayout = ImageLayout.Stretch
        PbIsoGlPbt4blUp.Location = New Point(3, 215)
        PbIsoGlPbt4blUp.Name = "PbIsoGlPbt4blUp"
        PbIsoGlPbt4blUp.Size = New Size(94, 51)
        PbIsoGlPbt4blUp.TabIndex = 190
        PbIsoGlPbt4blUp.TabStop = False
        ' 
        ' PbIsoGlPbt4blDown
        ' 
        PbIsoGlPbt4blDown.BackgroundImage = CType(resources.GetObject("PbIsoGlPbt4blDown.BackgroundImage"), Image)
        PbIsoGlPbt4blDown.BackgroundImageLayout = ImageLayout.Stretch
        PbIsoGlPbt4blDown.Location = New Point(156, 215)
        PbIsoGlPbt4blDown.Name = "PbIsoGlPbt4blDown"
        PbIsoGlPbt4blDown.Size = New Size(94, 51)
        PbIsoGlPbt4blDown.TabIndex = 191
        PbIsoGlPbt4blDown.TabStop = False
        ' 
        ' PbIsoGLCBT4
        ' 
        PbIsoGLCBT4.BackgroundImage = CType(resources.GetObject("PbIsoGLCBT4.BackgroundImage"), Image)
        PbIsoGLCBT4.BackgroundImageLayout = ImageLayout.Stretch
        PbIsoGLCBT4.Location = New Point(462, 215)
        PbIsoGLCBT4.Name = "PbIsoGLCBT4"
        PbIsoGLCBT4.Size = New Size(94, 51)
        PbIsoGLCBT4.TabIndex = 193
        PbIsoGLCBT4.TabStop = False
        ' 
        ' PbIsoGLCBT4CCW
        ' 
        PbIsoGLCBT4CCW.BackgroundImage = CType(resources.GetObject("PbIsoGLCBT4CCW.BackgroundImage"), Image)
        PbIsoGLCBT4CCW.BackgroundImageLayout = ImageLayout.Stretch
        PbIsoGLCBT4CCW.Location = New Point(309, 215)
        PbIsoGLCBT4CCW.Name = "PbIsoGLCBT4CCW"
        PbIsoGLCBT4CCW.Size = New Size(94, 51)
        PbIsoGLCBT4CCW.TabIndex = 192
        PbIsoGLCBT4CCW.TabStop = False
        ' 
        ' PbGlPBT3armsCCW
        ' 
        PbGlPBT3armsCCW.BackgroundImage = CType(resources.GetObject("PbGlPBT3armsCCW.BackgroundImage"), Image)
        PbGlPBT3armsCCW.BackgroundImageLayout = ImageLayout.Stretch
        PbGlPBT3armsCCW.Location = New Point(615, 215)
        PbGlPBT3armsCCW.Name = "PbGlPBT3armsCCW"
        PbGlPBT3armsCCW.Size = New Size(94, 51)
        PbGlPBT3armsCCW.TabIndex = 194
        PbGlPBT3armsCCW.TabStop = False
        ' 
        ' PbGlPBT3arms
        ' 
        PbGlPBT3arms.BackgroundImage = CType(resources.GetObject("PbGlPBT3arms.BackgroundImage"), Image)
        PbGlPBT3arms.BackgroundImageLayout = ImageLayout.Stretch
        PbGlPBT3arms.Location = New Point(615, 109)
        PbGlPBT3arms.Name = "PbGlPBT3arms"
        PbGlPBT3arms.Size = New Size(94, 51)
        PbGlPBT3arms.TabIndex = 195
        PbGlPBT3arms.TabStop = False
        ' 
        ' PbIsoGLPBT2blDn
        ' 
        PbIsoGLPBT2blDn.BackgroundImage = CType(resources.GetObject("PbIsoGLPBT2blDn.BackgroundImage"), Image)
        PbIsoGLPBT2blDn.BackgroundImageLayout = ImageLayout.Stretch
        PbIsoGLPBT2blDn.Location = New Point(3, 321)
        PbIsoGLPBT2blDn.Name = "PbIsoGLPBT2blDn"
        PbIsoGLPBT2blDn.Size = New Size(94, 51)
        PbIsoGLPBT2blDn.TabIndex = 196
        PbIsoGLPBT2blDn.TabStop = False
        ' 
        ' PbIsoGLVBT4bl
        ' 
        PbIsoGLVBT4bl.BackgroundImage = CType(resources.GetObject("PbIsoGLVBT4bl.BackgroundImage"), Image)
        PbIsoGLVBT4bl.BackgroundImageLayout = ImageLayout.Stretch
        PbIsoGLVBT4bl.Location = New Point(156, 321)
        PbIsoGLVBT4bl.Name = "PbIsoGLVBT4bl"
        PbIsoGLVBT4bl.Size = New Size(94, 51)
        PbIsoGLVBT4bl.TabIndex = 197
        PbIsoGLVBT4bl.TabStop = False
        ' 
        ' KM_Sprites_3D_GlassLined
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 450)
        Controls.Add(TableLayoutPanel1)
        Name = "KM_Sprites_3D_GlassLined"
        Text = "KM_Sprites_3D_GlassLined"
        TableLayoutPanel1.ResumeLayout(False)
        CType(PbIsoFoamBreaker, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoGLHF4blCCWUp, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoGLHF4blCCWDn, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoFoamBreakerCCW, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoGLHF4blDn, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoRCIwide, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoGLRCI3blCCW, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoGLRCI3bl, ComponentModel.ISupportInitialize).EndInit()
        CType(Optifoil3D, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoGlPbt4blUp, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoGlPbt4blDown, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoGLCBT4, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoGLCBT4CCW, ComponentModel.ISupportInitialize).EndInit()
        CType(PbGlPBT3armsCCW, ComponentModel.ISupportInitialize).EndInit()
        CType(PbGlPBT3arms, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoGLPBT2blDn, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoGLVBT4bl, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PbIsoFoamBreaker As PictureBox
    Friend WithEvents PbIsoGLHF4blCCWDn As PictureBox
    Friend WithEvents PbIsoGLHF4blDn As PictureBox
    Friend WithEvents PbIsoRCIwide As PictureBox
    Friend WithEvents PbIsoGLHF4blCCWUp As PictureBox
    Friend WithEvents PbIsoFoamBreakerCCW As PictureBox
    Friend WithEvents Optifoil3D As PictureBox
    Friend WithEvents PbIsoGLRCI3bl As PictureBox
    Friend WithEvents PbIsoGLRCI3blCCW As PictureBox
    Friend WithEvents PbIsoGlPbt4blUp As PictureBox
    Friend WithEvents PbIsoGlPbt4blDown As PictureBox
    Friend WithEvents PbIsoGLCBT4CCW As PictureBox
    Friend WithEvents PbIsoGLCBT4 As PictureBox
    Friend WithEvents PbGlPBT3arms As PictureBox
    Friend WithEvents PbGlPBT3armsCCW As PictureBox
    Friend WithEvents PbIsoGLPBT2blDn As PictureBox
    Friend WithEvents PbIsoGLVBT4bl As PictureBox
End Class
