<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class KM_Sprites_Manufacturer_L
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KM_Sprites_Manufacturer_L))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PbA6000 = New System.Windows.Forms.PictureBox()
        Me.PbR335 = New System.Windows.Forms.PictureBox()
        Me.PbA245 = New System.Windows.Forms.PictureBox()
        Me.PbIsoA315Dn = New System.Windows.Forms.PictureBox()
        Me.PbIsoA310A = New System.Windows.Forms.PictureBox()
        Me.PbIsoA315Up = New System.Windows.Forms.PictureBox()
        Me.PbIsoA310B = New System.Windows.Forms.PictureBox()
        Me.PbIsoA320Dn = New System.Windows.Forms.PictureBox()
        Me.PBIsoA320Up = New System.Windows.Forms.PictureBox()
        Me.PbA333Bl2 = New System.Windows.Forms.PictureBox()
        Me.PbA3154bl = New System.Windows.Forms.PictureBox()
        Me.PbA333Bl3 = New System.Windows.Forms.PictureBox()
        Me.PbA3152bl = New System.Windows.Forms.PictureBox()
        Me.PbA6100 = New System.Windows.Forms.PictureBox()
        Me.PbIsoA6100 = New System.Windows.Forms.PictureBox()
        Me.PbIsoA6000 = New System.Windows.Forms.PictureBox()
        Me.PbR333 = New System.Windows.Forms.PictureBox()
        Me.PbIsoA245 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PbA6000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbR335, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbA245, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbIsoA315Dn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbIsoA310A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbIsoA315Up, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbIsoA310B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbIsoA320Dn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBIsoA320Up, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbA333Bl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbA3154bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbA333Bl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbA3152bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbA6100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbIsoA6100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbIsoA6000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbR333, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbIsoA245, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 8
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.Controls.Add(Me.PbA6000, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbR335, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbA245, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbIsoA315Dn, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbIsoA310A, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbIsoA315Up, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbIsoA310B, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbIsoA320Dn, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PBIsoA320Up, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbA333Bl2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbA3154bl, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbA333Bl3, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbA3152bl, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbA6100, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbIsoA6100, 6, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbIsoA6000, 7, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbR333, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbIsoA245, 1, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 12)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(776, 326)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'PbA6000
        '
        Me.PbA6000.BackgroundImage = CType(resources.GetObject("PbA6000.BackgroundImage"), System.Drawing.Image)
        Me.PbA6000.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbA6000.Location = New System.Drawing.Point(3, 3)
        Me.PbA6000.Name = "PbA6000"
        Me.PbA6000.Size = New System.Drawing.Size(91, 59)
        Me.PbA6000.TabIndex = 77
        Me.PbA6000.TabStop = False
        '
        'PbR335
        '
        Me.PbR335.BackgroundImage = CType(resources.GetObject("PbR335.BackgroundImage"), System.Drawing.Image)
        Me.PbR335.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbR335.Location = New System.Drawing.Point(3, 68)
        Me.PbR335.Name = "PbR335"
        Me.PbR335.Size = New System.Drawing.Size(91, 59)
        Me.PbR335.TabIndex = 94
        Me.PbR335.TabStop = False
        '
        'PbA245
        '
        Me.PbA245.BackgroundImage = CType(resources.GetObject("PbA245.BackgroundImage"), System.Drawing.Image)
        Me.PbA245.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbA245.Location = New System.Drawing.Point(100, 3)
        Me.PbA245.Name = "PbA245"
        Me.PbA245.Size = New System.Drawing.Size(91, 59)
        Me.PbA245.TabIndex = 95
        Me.PbA245.TabStop = False
        '
        'PbIsoA315Dn
        '
        Me.PbIsoA315Dn.BackgroundImage = CType(resources.GetObject("PbIsoA315Dn.BackgroundImage"), System.Drawing.Image)
        Me.PbIsoA315Dn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbIsoA315Dn.Location = New System.Drawing.Point(197, 3)
        Me.PbIsoA315Dn.Name = "PbIsoA315Dn"
        Me.PbIsoA315Dn.Size = New System.Drawing.Size(91, 59)
        Me.PbIsoA315Dn.TabIndex = 131
        Me.PbIsoA315Dn.TabStop = False
        '
        'PbIsoA310A
        '
        Me.PbIsoA310A.BackgroundImage = CType(resources.GetObject("PbIsoA310A.BackgroundImage"), System.Drawing.Image)
        Me.PbIsoA310A.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbIsoA310A.Location = New System.Drawing.Point(294, 3)
        Me.PbIsoA310A.Name = "PbIsoA310A"
        Me.PbIsoA310A.Size = New System.Drawing.Size(91, 59)
        Me.PbIsoA310A.TabIndex = 126
        Me.PbIsoA310A.TabStop = False
        '
        'PbIsoA315Up
        '
        Me.PbIsoA315Up.BackgroundImage = CType(resources.GetObject("PbIsoA315Up.BackgroundImage"), System.Drawing.Image)
        Me.PbIsoA315Up.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbIsoA315Up.Location = New System.Drawing.Point(391, 3)
        Me.PbIsoA315Up.Name = "PbIsoA315Up"
        Me.PbIsoA315Up.Size = New System.Drawing.Size(91, 59)
        Me.PbIsoA315Up.TabIndex = 130
        Me.PbIsoA315Up.TabStop = False
        '
        'PbIsoA310B
        '
        Me.PbIsoA310B.BackgroundImage = CType(resources.GetObject("PbIsoA310B.BackgroundImage"), System.Drawing.Image)
        Me.PbIsoA310B.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbIsoA310B.Location = New System.Drawing.Point(488, 3)
        Me.PbIsoA310B.Name = "PbIsoA310B"
        Me.PbIsoA310B.Size = New System.Drawing.Size(91, 59)
        Me.PbIsoA310B.TabIndex = 127
        Me.PbIsoA310B.TabStop = False
        '
        'PbIsoA320Dn
        '
        Me.PbIsoA320Dn.BackgroundImage = CType(resources.GetObject("PbIsoA320Dn.BackgroundImage"), System.Drawing.Image)
        Me.PbIsoA320Dn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbIsoA320Dn.Location = New System.Drawing.Point(585, 3)
        Me.PbIsoA320Dn.Name = "PbIsoA320Dn"
        Me.PbIsoA320Dn.Size = New System.Drawing.Size(91, 59)
        Me.PbIsoA320Dn.TabIndex = 129
        Me.PbIsoA320Dn.TabStop = False
        '
        'PBIsoA320Up
        '
        Me.PBIsoA320Up.BackgroundImage = CType(resources.GetObject("PBIsoA320Up.BackgroundImage"), System.Drawing.Image)
        Me.PBIsoA320Up.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PBIsoA320Up.Location = New System.Drawing.Point(682, 3)
        Me.PBIsoA320Up.Name = "PBIsoA320Up"
        Me.PBIsoA320Up.Size = New System.Drawing.Size(91, 59)
        Me.PBIsoA320Up.TabIndex = 128
        Me.PBIsoA320Up.TabStop = False
        '
        'PbA333Bl2
        '
        Me.PbA333Bl2.BackgroundImage = CType(resources.GetObject("PbA333Bl2.BackgroundImage"), System.Drawing.Image)
        Me.PbA333Bl2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbA333Bl2.Location = New System.Drawing.Point(100, 68)
        Me.PbA333Bl2.Name = "PbA333Bl2"
        Me.PbA333Bl2.Size = New System.Drawing.Size(91, 59)
        Me.PbA333Bl2.TabIndex = 96
        Me.PbA333Bl2.TabStop = False
        '
        'PbA3154bl
        '
        Me.PbA3154bl.BackgroundImage = CType(resources.GetObject("PbA3154bl.BackgroundImage"), System.Drawing.Image)
        Me.PbA3154bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbA3154bl.Location = New System.Drawing.Point(197, 68)
        Me.PbA3154bl.Name = "PbA3154bl"
        Me.PbA3154bl.Size = New System.Drawing.Size(91, 59)
        Me.PbA3154bl.TabIndex = 99
        Me.PbA3154bl.TabStop = False
        '
        'PbA333Bl3
        '
        Me.PbA333Bl3.BackgroundImage = CType(resources.GetObject("PbA333Bl3.BackgroundImage"), System.Drawing.Image)
        Me.PbA333Bl3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbA333Bl3.Location = New System.Drawing.Point(294, 68)
        Me.PbA333Bl3.Name = "PbA333Bl3"
        Me.PbA333Bl3.Size = New System.Drawing.Size(91, 59)
        Me.PbA333Bl3.TabIndex = 97
        Me.PbA333Bl3.TabStop = False
        '
        'PbA3152bl
        '
        Me.PbA3152bl.BackgroundImage = CType(resources.GetObject("PbA3152bl.BackgroundImage"), System.Drawing.Image)
        Me.PbA3152bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbA3152bl.Location = New System.Drawing.Point(391, 68)
        Me.PbA3152bl.Name = "PbA3152bl"
        Me.PbA3152bl.Size = New System.Drawing.Size(91, 59)
        Me.PbA3152bl.TabIndex = 98
        Me.PbA3152bl.TabStop = False
        '
        'PbA6100
        '
        Me.PbA6100.BackgroundImage = CType(resources.GetObject("PbA6100.BackgroundImage"), System.Drawing.Image)
        Me.PbA6100.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbA6100.Location = New System.Drawing.Point(488, 68)
        Me.PbA6100.Name = "PbA6100"
        Me.PbA6100.Size = New System.Drawing.Size(91, 59)
        Me.PbA6100.TabIndex = 78
        Me.PbA6100.TabStop = False
        '
        'PbIsoA6100
        '
        Me.PbIsoA6100.BackgroundImage = CType(resources.GetObject("PbIsoA6100.BackgroundImage"), System.Drawing.Image)
        Me.PbIsoA6100.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbIsoA6100.Location = New System.Drawing.Point(585, 68)
        Me.PbIsoA6100.Name = "PbIsoA6100"
        Me.PbIsoA6100.Size = New System.Drawing.Size(91, 59)
        Me.PbIsoA6100.TabIndex = 125
        Me.PbIsoA6100.TabStop = False
        '
        'PbIsoA6000
        '
        Me.PbIsoA6000.BackgroundImage = CType(resources.GetObject("PbIsoA6000.BackgroundImage"), System.Drawing.Image)
        Me.PbIsoA6000.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbIsoA6000.Location = New System.Drawing.Point(682, 68)
        Me.PbIsoA6000.Name = "PbIsoA6000"
        Me.PbIsoA6000.Size = New System.Drawing.Size(91, 59)
        Me.PbIsoA6000.TabIndex = 124
        Me.PbIsoA6000.TabStop = False
        '
        'PbR333
        '
        Me.PbR333.BackgroundImage = CType(resources.GetObject("PbR333.BackgroundImage"), System.Drawing.Image)
        Me.PbR333.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbR333.Location = New System.Drawing.Point(3, 133)
        Me.PbR333.Name = "PbR333"
        Me.PbR333.Size = New System.Drawing.Size(91, 59)
        Me.PbR333.TabIndex = 157
        Me.PbR333.TabStop = False
        '
        'PbIsoA245
        '
        Me.PbIsoA245.BackgroundImage = CType(resources.GetObject("PbIsoA245.BackgroundImage"), System.Drawing.Image)
        Me.PbIsoA245.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbIsoA245.Location = New System.Drawing.Point(100, 133)
        Me.PbIsoA245.Name = "PbIsoA245"
        Me.PbIsoA245.Size = New System.Drawing.Size(91, 59)
        Me.PbIsoA245.TabIndex = 158
        Me.PbIsoA245.TabStop = False
        '
        'KM_Sprites_Manufacturer_L
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "KM_Sprites_Manufacturer_L"
        Me.Text = "KM_Sprites_Manufacturer_L"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.PbA6000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbR335, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbA245, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbIsoA315Dn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbIsoA310A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbIsoA315Up, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbIsoA310B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbIsoA320Dn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBIsoA320Up, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbA333Bl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbA3154bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbA333Bl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbA3152bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbA6100, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbIsoA6100, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbIsoA6000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbR333, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbIsoA245, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PbA6000 As PictureBox
    Friend WithEvents PbA6100 As PictureBox
    Friend WithEvents PbR335 As PictureBox
    Friend WithEvents PbA245 As PictureBox
    Friend WithEvents PbA333Bl2 As PictureBox
    Friend WithEvents PbA333Bl3 As PictureBox
    Friend WithEvents PbA3152bl As PictureBox
    Friend WithEvents PbA3154bl As PictureBox
    Friend WithEvents PbIsoA6000 As PictureBox
    Friend WithEvents PbIsoA6100 As PictureBox
    Friend WithEvents PbIsoA310A As PictureBox
    Friend WithEvents PbIsoA310B As PictureBox
    Friend WithEvents PbIsoA315Dn As PictureBox
    Friend WithEvents PbIsoA315Up As PictureBox
    Friend WithEvents PbIsoA320Dn As PictureBox
    Friend WithEvents PBIsoA320Up As PictureBox
    Friend WithEvents PbR333 As PictureBox
    Friend WithEvents PbIsoA245 As PictureBox
End Class
