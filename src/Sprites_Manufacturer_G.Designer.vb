<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sprites_Manufacturer_G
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sprites_Manufacturer_G))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PbRCIside3blade = New System.Windows.Forms.PictureBox()
        Me.PbMixelTTPA3D = New System.Windows.Forms.PictureBox()
        Me.PbCBRside = New System.Windows.Forms.PictureBox()
        Me.PbCBTside = New System.Windows.Forms.PictureBox()
        Me.PbMXTside = New System.Windows.Forms.PictureBox()
        Me.PbRCIside = New System.Windows.Forms.PictureBox()
        Me.PbTBFside = New System.Windows.Forms.PictureBox()
        Me.PbTBXside = New System.Windows.Forms.PictureBox()
        Me.PbGSTside = New System.Windows.Forms.PictureBox()
        Me.PbCBR3D = New System.Windows.Forms.PictureBox()
        Me.PbCBT3D = New System.Windows.Forms.PictureBox()
        Me.PbMXT3D = New System.Windows.Forms.PictureBox()
        Me.PbPBT3D = New System.Windows.Forms.PictureBox()
        Me.PbRCI3D = New System.Windows.Forms.PictureBox()
        Me.PbTBF3D = New System.Windows.Forms.PictureBox()
        Me.PbTBX3D = New System.Windows.Forms.PictureBox()
        Me.PbGST3D = New System.Windows.Forms.PictureBox()
        Me.PbMixelTTFDSide = New System.Windows.Forms.PictureBox()
        Me.PbMixelTTS3D = New System.Windows.Forms.PictureBox()
        Me.PbMixelTTF3D = New System.Windows.Forms.PictureBox()
        Me.PbMixelTTFD3D = New System.Windows.Forms.PictureBox()
        Me.PbMixelTTFside = New System.Windows.Forms.PictureBox()
        Me.PbMixelTTSside = New System.Windows.Forms.PictureBox()
        Me.PbMixelTTPASide = New System.Windows.Forms.PictureBox()
        Me.PbMixelTTA3D = New System.Windows.Forms.PictureBox()
        Me.PbMixelTTAD3D = New System.Windows.Forms.PictureBox()
        Me.PbMixelTTADside = New System.Windows.Forms.PictureBox()
        Me.PbMixelTTASide = New System.Windows.Forms.PictureBox()
        Me.PbPBTside = New System.Windows.Forms.PictureBox()
        Me.PbMH3 = New System.Windows.Forms.PictureBox()
        Me.PbMX3 = New System.Windows.Forms.PictureBox()
        Me.PbMD6side = New System.Windows.Forms.PictureBox()
        Me.PbMH3side = New System.Windows.Forms.PictureBox()
        Me.PbMD6 = New System.Windows.Forms.PictureBox()
        Me.PbMCD = New System.Windows.Forms.PictureBox()
        Me.PbMP4 = New System.Windows.Forms.PictureBox()
        Me.PbMS4 = New System.Windows.Forms.PictureBox()
        Me.PbMS4side = New System.Windows.Forms.PictureBox()
        Me.PbMF3 = New System.Windows.Forms.PictureBox()
        Me.PbMF3side = New System.Windows.Forms.PictureBox()
        Me.PbMCDside = New System.Windows.Forms.PictureBox()
        Me.PbMP4side = New System.Windows.Forms.PictureBox()
        Me.PbMX3side = New System.Windows.Forms.PictureBox()
        Me.PbMX4side = New System.Windows.Forms.PictureBox()
        Me.PbMX4 = New System.Windows.Forms.PictureBox()
        Me.PbMF3_Rolled = New System.Windows.Forms.PictureBox()
        Me.PbMFrolled40deg = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PbRCIside3blade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMixelTTPA3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbCBRside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbCBTside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMXTside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRCIside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbTBFside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbTBXside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbGSTside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbCBR3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbCBT3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMXT3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbPBT3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRCI3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbTBF3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbTBX3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbGST3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMixelTTFDSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMixelTTS3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMixelTTF3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMixelTTFD3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMixelTTFside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMixelTTSside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMixelTTPASide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMixelTTA3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMixelTTAD3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMixelTTADside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMixelTTASide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbPBTside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMH3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMX3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMD6side, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMH3side, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMD6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMCD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMP4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMS4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMS4side, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMF3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMF3side, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMCDside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMP4side, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMX3side, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMX4side, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMX4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMF3_Rolled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMFrolled40deg, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TableLayoutPanel1.Controls.Add(Me.PbRCIside3blade, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMixelTTPA3D, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbCBRside, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbCBTside, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMXTside, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRCIside, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbTBFside, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbTBXside, 6, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbGSTside, 7, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbCBR3D, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbCBT3D, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMXT3D, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbPBT3D, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRCI3D, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbTBF3D, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbTBX3D, 6, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbGST3D, 7, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMixelTTFDSide, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMixelTTS3D, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMixelTTF3D, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMixelTTFD3D, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMixelTTFside, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMixelTTSside, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMixelTTPASide, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMixelTTA3D, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMixelTTAD3D, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMixelTTADside, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMixelTTASide, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbPBTside, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMH3, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMX3, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMD6side, 6, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMH3side, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMD6, 6, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMCD, 7, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMP4, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMS4, 5, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMS4side, 5, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMF3, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMF3side, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMCDside, 7, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMP4side, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMX3side, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMX4side, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMX4, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMF3_Rolled, 6, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMFrolled40deg, 7, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 12)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.666666!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.666666!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.666666!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.666666!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.666666!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.666666!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(746, 651)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'PbRCIside3blade
        '
        Me.PbRCIside3blade.BackgroundImage = CType(resources.GetObject("PbRCIside3blade.BackgroundImage"), System.Drawing.Image)
        Me.PbRCIside3blade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRCIside3blade.Location = New System.Drawing.Point(561, 3)
        Me.PbRCIside3blade.Name = "PbRCIside3blade"
        Me.PbRCIside3blade.Size = New System.Drawing.Size(87, 64)
        Me.PbRCIside3blade.TabIndex = 299
        Me.PbRCIside3blade.TabStop = False
        '
        'PbMixelTTPA3D
        '
        Me.PbMixelTTPA3D.BackgroundImage = CType(resources.GetObject("PbMixelTTPA3D.BackgroundImage"), System.Drawing.Image)
        Me.PbMixelTTPA3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMixelTTPA3D.Location = New System.Drawing.Point(282, 3)
        Me.PbMixelTTPA3D.Name = "PbMixelTTPA3D"
        Me.PbMixelTTPA3D.Size = New System.Drawing.Size(87, 66)
        Me.PbMixelTTPA3D.TabIndex = 250
        Me.PbMixelTTPA3D.TabStop = False
        '
        'PbCBRside
        '
        Me.PbCBRside.BackgroundImage = CType(resources.GetObject("PbCBRside.BackgroundImage"), System.Drawing.Image)
        Me.PbCBRside.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbCBRside.Location = New System.Drawing.Point(3, 327)
        Me.PbCBRside.Name = "PbCBRside"
        Me.PbCBRside.Size = New System.Drawing.Size(87, 64)
        Me.PbCBRside.TabIndex = 273
        Me.PbCBRside.TabStop = False
        '
        'PbCBTside
        '
        Me.PbCBTside.BackgroundImage = CType(resources.GetObject("PbCBTside.BackgroundImage"), System.Drawing.Image)
        Me.PbCBTside.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbCBTside.Location = New System.Drawing.Point(96, 327)
        Me.PbCBTside.Name = "PbCBTside"
        Me.PbCBTside.Size = New System.Drawing.Size(87, 64)
        Me.PbCBTside.TabIndex = 279
        Me.PbCBTside.TabStop = False
        '
        'PbMXTside
        '
        Me.PbMXTside.BackgroundImage = CType(resources.GetObject("PbMXTside.BackgroundImage"), System.Drawing.Image)
        Me.PbMXTside.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMXTside.Location = New System.Drawing.Point(189, 327)
        Me.PbMXTside.Name = "PbMXTside"
        Me.PbMXTside.Size = New System.Drawing.Size(72, 63)
        Me.PbMXTside.TabIndex = 264
        Me.PbMXTside.TabStop = False
        '
        'PbRCIside
        '
        Me.PbRCIside.BackgroundImage = CType(resources.GetObject("PbRCIside.BackgroundImage"), System.Drawing.Image)
        Me.PbRCIside.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRCIside.Location = New System.Drawing.Point(375, 327)
        Me.PbRCIside.Name = "PbRCIside"
        Me.PbRCIside.Size = New System.Drawing.Size(87, 64)
        Me.PbRCIside.TabIndex = 277
        Me.PbRCIside.TabStop = False
        '
        'PbTBFside
        '
        Me.PbTBFside.BackgroundImage = CType(resources.GetObject("PbTBFside.BackgroundImage"), System.Drawing.Image)
        Me.PbTBFside.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbTBFside.Location = New System.Drawing.Point(468, 327)
        Me.PbTBFside.Name = "PbTBFside"
        Me.PbTBFside.Size = New System.Drawing.Size(87, 66)
        Me.PbTBFside.TabIndex = 271
        Me.PbTBFside.TabStop = False
        '
        'PbTBXside
        '
        Me.PbTBXside.BackgroundImage = CType(resources.GetObject("PbTBXside.BackgroundImage"), System.Drawing.Image)
        Me.PbTBXside.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbTBXside.Location = New System.Drawing.Point(561, 327)
        Me.PbTBXside.Name = "PbTBXside"
        Me.PbTBXside.Size = New System.Drawing.Size(87, 66)
        Me.PbTBXside.TabIndex = 272
        Me.PbTBXside.TabStop = False
        '
        'PbGSTside
        '
        Me.PbGSTside.BackgroundImage = CType(resources.GetObject("PbGSTside.BackgroundImage"), System.Drawing.Image)
        Me.PbGSTside.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbGSTside.Location = New System.Drawing.Point(654, 327)
        Me.PbGSTside.Name = "PbGSTside"
        Me.PbGSTside.Size = New System.Drawing.Size(89, 64)
        Me.PbGSTside.TabIndex = 280
        Me.PbGSTside.TabStop = False
        '
        'PbCBR3D
        '
        Me.PbCBR3D.BackgroundImage = CType(resources.GetObject("PbCBR3D.BackgroundImage"), System.Drawing.Image)
        Me.PbCBR3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbCBR3D.InitialImage = CType(resources.GetObject("PbCBR3D.InitialImage"), System.Drawing.Image)
        Me.PbCBR3D.Location = New System.Drawing.Point(3, 219)
        Me.PbCBR3D.Name = "PbCBR3D"
        Me.PbCBR3D.Size = New System.Drawing.Size(87, 66)
        Me.PbCBR3D.TabIndex = 256
        Me.PbCBR3D.TabStop = False
        '
        'PbCBT3D
        '
        Me.PbCBT3D.BackgroundImage = CType(resources.GetObject("PbCBT3D.BackgroundImage"), System.Drawing.Image)
        Me.PbCBT3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbCBT3D.InitialImage = Nothing
        Me.PbCBT3D.Location = New System.Drawing.Point(96, 219)
        Me.PbCBT3D.Name = "PbCBT3D"
        Me.PbCBT3D.Size = New System.Drawing.Size(87, 66)
        Me.PbCBT3D.TabIndex = 257
        Me.PbCBT3D.TabStop = False
        '
        'PbMXT3D
        '
        Me.PbMXT3D.BackgroundImage = CType(resources.GetObject("PbMXT3D.BackgroundImage"), System.Drawing.Image)
        Me.PbMXT3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMXT3D.Location = New System.Drawing.Point(189, 219)
        Me.PbMXT3D.Name = "PbMXT3D"
        Me.PbMXT3D.Size = New System.Drawing.Size(87, 66)
        Me.PbMXT3D.TabIndex = 258
        Me.PbMXT3D.TabStop = False
        '
        'PbPBT3D
        '
        Me.PbPBT3D.BackgroundImage = CType(resources.GetObject("PbPBT3D.BackgroundImage"), System.Drawing.Image)
        Me.PbPBT3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbPBT3D.Location = New System.Drawing.Point(282, 219)
        Me.PbPBT3D.Name = "PbPBT3D"
        Me.PbPBT3D.Size = New System.Drawing.Size(87, 66)
        Me.PbPBT3D.TabIndex = 259
        Me.PbPBT3D.TabStop = False
        '
        'PbRCI3D
        '
        Me.PbRCI3D.BackgroundImage = CType(resources.GetObject("PbRCI3D.BackgroundImage"), System.Drawing.Image)
        Me.PbRCI3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRCI3D.Location = New System.Drawing.Point(375, 219)
        Me.PbRCI3D.Name = "PbRCI3D"
        Me.PbRCI3D.Size = New System.Drawing.Size(87, 66)
        Me.PbRCI3D.TabIndex = 260
        Me.PbRCI3D.TabStop = False
        '
        'PbTBF3D
        '
        Me.PbTBF3D.BackgroundImage = CType(resources.GetObject("PbTBF3D.BackgroundImage"), System.Drawing.Image)
        Me.PbTBF3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbTBF3D.Location = New System.Drawing.Point(468, 219)
        Me.PbTBF3D.Name = "PbTBF3D"
        Me.PbTBF3D.Size = New System.Drawing.Size(87, 66)
        Me.PbTBF3D.TabIndex = 261
        Me.PbTBF3D.TabStop = False
        '
        'PbTBX3D
        '
        Me.PbTBX3D.BackgroundImage = CType(resources.GetObject("PbTBX3D.BackgroundImage"), System.Drawing.Image)
        Me.PbTBX3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbTBX3D.Location = New System.Drawing.Point(561, 219)
        Me.PbTBX3D.Name = "PbTBX3D"
        Me.PbTBX3D.Size = New System.Drawing.Size(87, 66)
        Me.PbTBX3D.TabIndex = 262
        Me.PbTBX3D.TabStop = False
        '
        'PbGST3D
        '
        Me.PbGST3D.BackgroundImage = CType(resources.GetObject("PbGST3D.BackgroundImage"), System.Drawing.Image)
        Me.PbGST3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbGST3D.Location = New System.Drawing.Point(654, 219)
        Me.PbGST3D.Name = "PbGST3D"
        Me.PbGST3D.Size = New System.Drawing.Size(87, 66)
        Me.PbGST3D.TabIndex = 263
        Me.PbGST3D.TabStop = False
        '
        'PbMixelTTFDSide
        '
        Me.PbMixelTTFDSide.BackgroundImage = CType(resources.GetObject("PbMixelTTFDSide.BackgroundImage"), System.Drawing.Image)
        Me.PbMixelTTFDSide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMixelTTFDSide.Location = New System.Drawing.Point(3, 111)
        Me.PbMixelTTFDSide.Name = "PbMixelTTFDSide"
        Me.PbMixelTTFDSide.Size = New System.Drawing.Size(87, 64)
        Me.PbMixelTTFDSide.TabIndex = 252
        Me.PbMixelTTFDSide.TabStop = False
        '
        'PbMixelTTS3D
        '
        Me.PbMixelTTS3D.BackgroundImage = CType(resources.GetObject("PbMixelTTS3D.BackgroundImage"), System.Drawing.Image)
        Me.PbMixelTTS3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMixelTTS3D.Location = New System.Drawing.Point(189, 3)
        Me.PbMixelTTS3D.Name = "PbMixelTTS3D"
        Me.PbMixelTTS3D.Size = New System.Drawing.Size(72, 63)
        Me.PbMixelTTS3D.TabIndex = 266
        Me.PbMixelTTS3D.TabStop = False
        '
        'PbMixelTTF3D
        '
        Me.PbMixelTTF3D.BackgroundImage = CType(resources.GetObject("PbMixelTTF3D.BackgroundImage"), System.Drawing.Image)
        Me.PbMixelTTF3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMixelTTF3D.Location = New System.Drawing.Point(96, 3)
        Me.PbMixelTTF3D.Name = "PbMixelTTF3D"
        Me.PbMixelTTF3D.Size = New System.Drawing.Size(72, 63)
        Me.PbMixelTTF3D.TabIndex = 265
        Me.PbMixelTTF3D.TabStop = False
        '
        'PbMixelTTFD3D
        '
        Me.PbMixelTTFD3D.BackgroundImage = CType(resources.GetObject("PbMixelTTFD3D.BackgroundImage"), System.Drawing.Image)
        Me.PbMixelTTFD3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMixelTTFD3D.Location = New System.Drawing.Point(3, 3)
        Me.PbMixelTTFD3D.Name = "PbMixelTTFD3D"
        Me.PbMixelTTFD3D.Size = New System.Drawing.Size(87, 66)
        Me.PbMixelTTFD3D.TabIndex = 255
        Me.PbMixelTTFD3D.TabStop = False
        '
        'PbMixelTTFside
        '
        Me.PbMixelTTFside.BackgroundImage = CType(resources.GetObject("PbMixelTTFside.BackgroundImage"), System.Drawing.Image)
        Me.PbMixelTTFside.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMixelTTFside.Location = New System.Drawing.Point(96, 111)
        Me.PbMixelTTFside.Name = "PbMixelTTFside"
        Me.PbMixelTTFside.Size = New System.Drawing.Size(72, 63)
        Me.PbMixelTTFside.TabIndex = 268
        Me.PbMixelTTFside.TabStop = False
        '
        'PbMixelTTSside
        '
        Me.PbMixelTTSside.BackgroundImage = CType(resources.GetObject("PbMixelTTSside.BackgroundImage"), System.Drawing.Image)
        Me.PbMixelTTSside.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMixelTTSside.Location = New System.Drawing.Point(189, 111)
        Me.PbMixelTTSside.Name = "PbMixelTTSside"
        Me.PbMixelTTSside.Size = New System.Drawing.Size(72, 63)
        Me.PbMixelTTSside.TabIndex = 269
        Me.PbMixelTTSside.TabStop = False
        '
        'PbMixelTTPASide
        '
        Me.PbMixelTTPASide.BackgroundImage = CType(resources.GetObject("PbMixelTTPASide.BackgroundImage"), System.Drawing.Image)
        Me.PbMixelTTPASide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMixelTTPASide.Location = New System.Drawing.Point(282, 111)
        Me.PbMixelTTPASide.Name = "PbMixelTTPASide"
        Me.PbMixelTTPASide.Size = New System.Drawing.Size(87, 64)
        Me.PbMixelTTPASide.TabIndex = 253
        Me.PbMixelTTPASide.TabStop = False
        '
        'PbMixelTTA3D
        '
        Me.PbMixelTTA3D.BackgroundImage = CType(resources.GetObject("PbMixelTTA3D.BackgroundImage"), System.Drawing.Image)
        Me.PbMixelTTA3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMixelTTA3D.Location = New System.Drawing.Point(375, 3)
        Me.PbMixelTTA3D.Name = "PbMixelTTA3D"
        Me.PbMixelTTA3D.Size = New System.Drawing.Size(87, 66)
        Me.PbMixelTTA3D.TabIndex = 251
        Me.PbMixelTTA3D.TabStop = False
        '
        'PbMixelTTAD3D
        '
        Me.PbMixelTTAD3D.BackgroundImage = CType(resources.GetObject("PbMixelTTAD3D.BackgroundImage"), System.Drawing.Image)
        Me.PbMixelTTAD3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMixelTTAD3D.Location = New System.Drawing.Point(468, 3)
        Me.PbMixelTTAD3D.Name = "PbMixelTTAD3D"
        Me.PbMixelTTAD3D.Size = New System.Drawing.Size(72, 63)
        Me.PbMixelTTAD3D.TabIndex = 267
        Me.PbMixelTTAD3D.TabStop = False
        '
        'PbMixelTTADside
        '
        Me.PbMixelTTADside.BackgroundImage = CType(resources.GetObject("PbMixelTTADside.BackgroundImage"), System.Drawing.Image)
        Me.PbMixelTTADside.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMixelTTADside.Location = New System.Drawing.Point(468, 111)
        Me.PbMixelTTADside.Name = "PbMixelTTADside"
        Me.PbMixelTTADside.Size = New System.Drawing.Size(72, 63)
        Me.PbMixelTTADside.TabIndex = 270
        Me.PbMixelTTADside.TabStop = False
        '
        'PbMixelTTASide
        '
        Me.PbMixelTTASide.BackgroundImage = CType(resources.GetObject("PbMixelTTASide.BackgroundImage"), System.Drawing.Image)
        Me.PbMixelTTASide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMixelTTASide.Location = New System.Drawing.Point(375, 111)
        Me.PbMixelTTASide.Name = "PbMixelTTASide"
        Me.PbMixelTTASide.Size = New System.Drawing.Size(87, 64)
        Me.PbMixelTTASide.TabIndex = 254
        Me.PbMixelTTASide.TabStop = False
        '
        'PbPBTside
        '
        Me.PbPBTside.BackgroundImage = CType(resources.GetObject("PbPBTside.BackgroundImage"), System.Drawing.Image)
        Me.PbPBTside.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbPBTside.Location = New System.Drawing.Point(282, 327)
        Me.PbPBTside.Name = "PbPBTside"
        Me.PbPBTside.Size = New System.Drawing.Size(87, 64)
        Me.PbPBTside.TabIndex = 282
        Me.PbPBTside.TabStop = False
        '
        'PbMH3
        '
        Me.PbMH3.BackgroundImage = CType(resources.GetObject("PbMH3.BackgroundImage"), System.Drawing.Image)
        Me.PbMH3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMH3.Location = New System.Drawing.Point(96, 435)
        Me.PbMH3.Name = "PbMH3"
        Me.PbMH3.Size = New System.Drawing.Size(87, 51)
        Me.PbMH3.TabIndex = 283
        Me.PbMH3.TabStop = False
        '
        'PbMX3
        '
        Me.PbMX3.BackgroundImage = CType(resources.GetObject("PbMX3.BackgroundImage"), System.Drawing.Image)
        Me.PbMX3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMX3.Location = New System.Drawing.Point(189, 435)
        Me.PbMX3.Name = "PbMX3"
        Me.PbMX3.Size = New System.Drawing.Size(87, 59)
        Me.PbMX3.TabIndex = 284
        Me.PbMX3.TabStop = False
        '
        'PbMD6side
        '
        Me.PbMD6side.BackgroundImage = CType(resources.GetObject("PbMD6side.BackgroundImage"), System.Drawing.Image)
        Me.PbMD6side.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMD6side.Location = New System.Drawing.Point(561, 543)
        Me.PbMD6side.Name = "PbMD6side"
        Me.PbMD6side.Size = New System.Drawing.Size(87, 64)
        Me.PbMD6side.TabIndex = 286
        Me.PbMD6side.TabStop = False
        '
        'PbMH3side
        '
        Me.PbMH3side.BackgroundImage = CType(resources.GetObject("PbMH3side.BackgroundImage"), System.Drawing.Image)
        Me.PbMH3side.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMH3side.Location = New System.Drawing.Point(96, 543)
        Me.PbMH3side.Name = "PbMH3side"
        Me.PbMH3side.Size = New System.Drawing.Size(87, 64)
        Me.PbMH3side.TabIndex = 287
        Me.PbMH3side.TabStop = False
        '
        'PbMD6
        '
        Me.PbMD6.BackgroundImage = CType(resources.GetObject("PbMD6.BackgroundImage"), System.Drawing.Image)
        Me.PbMD6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMD6.ErrorImage = CType(resources.GetObject("PbMD6.ErrorImage"), System.Drawing.Image)
        Me.PbMD6.Location = New System.Drawing.Point(561, 435)
        Me.PbMD6.Name = "PbMD6"
        Me.PbMD6.Size = New System.Drawing.Size(87, 68)
        Me.PbMD6.TabIndex = 288
        Me.PbMD6.TabStop = False
        '
        'PbMCD
        '
        Me.PbMCD.BackgroundImage = CType(resources.GetObject("PbMCD.BackgroundImage"), System.Drawing.Image)
        Me.PbMCD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMCD.Location = New System.Drawing.Point(654, 435)
        Me.PbMCD.Name = "PbMCD"
        Me.PbMCD.Size = New System.Drawing.Size(89, 68)
        Me.PbMCD.TabIndex = 289
        Me.PbMCD.TabStop = False
        '
        'PbMP4
        '
        Me.PbMP4.BackgroundImage = CType(resources.GetObject("PbMP4.BackgroundImage"), System.Drawing.Image)
        Me.PbMP4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMP4.Location = New System.Drawing.Point(375, 435)
        Me.PbMP4.Name = "PbMP4"
        Me.PbMP4.Size = New System.Drawing.Size(87, 51)
        Me.PbMP4.TabIndex = 290
        Me.PbMP4.TabStop = False
        '
        'PbMS4
        '
        Me.PbMS4.BackgroundImage = CType(resources.GetObject("PbMS4.BackgroundImage"), System.Drawing.Image)
        Me.PbMS4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMS4.Location = New System.Drawing.Point(468, 435)
        Me.PbMS4.Name = "PbMS4"
        Me.PbMS4.Size = New System.Drawing.Size(87, 51)
        Me.PbMS4.TabIndex = 291
        Me.PbMS4.TabStop = False
        '
        'PbMS4side
        '
        Me.PbMS4side.BackgroundImage = CType(resources.GetObject("PbMS4side.BackgroundImage"), System.Drawing.Image)
        Me.PbMS4side.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMS4side.Location = New System.Drawing.Point(468, 543)
        Me.PbMS4side.Name = "PbMS4side"
        Me.PbMS4side.Size = New System.Drawing.Size(87, 51)
        Me.PbMS4side.TabIndex = 292
        Me.PbMS4side.TabStop = False
        '
        'PbMF3
        '
        Me.PbMF3.BackgroundImage = CType(resources.GetObject("PbMF3.BackgroundImage"), System.Drawing.Image)
        Me.PbMF3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMF3.Location = New System.Drawing.Point(3, 435)
        Me.PbMF3.Name = "PbMF3"
        Me.PbMF3.Size = New System.Drawing.Size(72, 63)
        Me.PbMF3.TabIndex = 293
        Me.PbMF3.TabStop = False
        '
        'PbMF3side
        '
        Me.PbMF3side.BackgroundImage = CType(resources.GetObject("PbMF3side.BackgroundImage"), System.Drawing.Image)
        Me.PbMF3side.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMF3side.Location = New System.Drawing.Point(3, 543)
        Me.PbMF3side.Name = "PbMF3side"
        Me.PbMF3side.Size = New System.Drawing.Size(72, 63)
        Me.PbMF3side.TabIndex = 294
        Me.PbMF3side.TabStop = False
        '
        'PbMCDside
        '
        Me.PbMCDside.BackgroundImage = CType(resources.GetObject("PbMCDside.BackgroundImage"), System.Drawing.Image)
        Me.PbMCDside.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMCDside.Location = New System.Drawing.Point(654, 543)
        Me.PbMCDside.Name = "PbMCDside"
        Me.PbMCDside.Size = New System.Drawing.Size(89, 64)
        Me.PbMCDside.TabIndex = 295
        Me.PbMCDside.TabStop = False
        '
        'PbMP4side
        '
        Me.PbMP4side.BackgroundImage = CType(resources.GetObject("PbMP4side.BackgroundImage"), System.Drawing.Image)
        Me.PbMP4side.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMP4side.Location = New System.Drawing.Point(375, 543)
        Me.PbMP4side.Name = "PbMP4side"
        Me.PbMP4side.Size = New System.Drawing.Size(87, 64)
        Me.PbMP4side.TabIndex = 296
        Me.PbMP4side.TabStop = False
        '
        'PbMX3side
        '
        Me.PbMX3side.BackgroundImage = CType(resources.GetObject("PbMX3side.BackgroundImage"), System.Drawing.Image)
        Me.PbMX3side.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMX3side.Location = New System.Drawing.Point(189, 543)
        Me.PbMX3side.Name = "PbMX3side"
        Me.PbMX3side.Size = New System.Drawing.Size(87, 59)
        Me.PbMX3side.TabIndex = 297
        Me.PbMX3side.TabStop = False
        '
        'PbMX4side
        '
        Me.PbMX4side.BackgroundImage = CType(resources.GetObject("PbMX4side.BackgroundImage"), System.Drawing.Image)
        Me.PbMX4side.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMX4side.Location = New System.Drawing.Point(282, 543)
        Me.PbMX4side.Name = "PbMX4side"
        Me.PbMX4side.Size = New System.Drawing.Size(87, 59)
        Me.PbMX4side.TabIndex = 298
        Me.PbMX4side.TabStop = False
        '
        'PbMX4
        '
        Me.PbMX4.BackgroundImage = CType(resources.GetObject("PbMX4.BackgroundImage"), System.Drawing.Image)
        Me.PbMX4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMX4.Location = New System.Drawing.Point(282, 435)
        Me.PbMX4.Name = "PbMX4"
        Me.PbMX4.Size = New System.Drawing.Size(72, 63)
        Me.PbMX4.TabIndex = 300
        Me.PbMX4.TabStop = False
        '
        'PbMF3_Rolled
        '
        Me.PbMF3_Rolled.BackgroundImage = CType(resources.GetObject("PbMF3_Rolled.BackgroundImage"), System.Drawing.Image)
        Me.PbMF3_Rolled.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMF3_Rolled.Location = New System.Drawing.Point(561, 111)
        Me.PbMF3_Rolled.Name = "PbMF3_Rolled"
        Me.PbMF3_Rolled.Size = New System.Drawing.Size(87, 51)
        Me.PbMF3_Rolled.TabIndex = 301
        Me.PbMF3_Rolled.TabStop = False
        '
        'PbMFrolled40deg
        '
        Me.PbMFrolled40deg.BackgroundImage = CType(resources.GetObject("PbMFrolled40deg.BackgroundImage"), System.Drawing.Image)
        Me.PbMFrolled40deg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMFrolled40deg.Location = New System.Drawing.Point(654, 111)
        Me.PbMFrolled40deg.Name = "PbMFrolled40deg"
        Me.PbMFrolled40deg.Size = New System.Drawing.Size(89, 64)
        Me.PbMFrolled40deg.TabIndex = 302
        Me.PbMFrolled40deg.TabStop = False
        '
        'Sprites_Manufacturer_G
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(796, 675)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "Sprites_Manufacturer_G"
        Me.Text = "Sprites_Manufacturer_G"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.PbRCIside3blade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMixelTTPA3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbCBRside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbCBTside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMXTside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRCIside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbTBFside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbTBXside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbGSTside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbCBR3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbCBT3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMXT3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbPBT3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRCI3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbTBF3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbTBX3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbGST3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMixelTTFDSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMixelTTS3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMixelTTF3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMixelTTFD3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMixelTTFside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMixelTTSside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMixelTTPASide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMixelTTA3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMixelTTAD3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMixelTTADside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMixelTTASide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbPBTside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMH3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMX3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMD6side, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMH3side, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMD6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMCD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMP4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMS4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMS4side, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMF3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMF3side, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMCDside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMP4side, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMX3side, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMX4side, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMX4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMF3_Rolled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMFrolled40deg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PbMixelTTA3D As PictureBox
    Friend WithEvents PbEvolution As PictureBox
    Friend WithEvents Pb3DExcellent As PictureBox
    Friend WithEvents PbMixelTTPA3D As PictureBox
    Friend WithEvents PbMixelTTFDSide As PictureBox
    Friend WithEvents PbMixelTTPASide As PictureBox
    Friend WithEvents PbMixelTTASide As PictureBox
    Friend WithEvents Pb3DEvolution As PictureBox
    Friend WithEvents Pb3DPremium As PictureBox
    Friend WithEvents PbPremium As PictureBox
    Friend WithEvents PbHurricane As PictureBox
    Friend WithEvents PbExcellent As PictureBox
    Friend WithEvents PbMaster As PictureBox
    Friend WithEvents SteadyBearingProDoMix As PictureBox
    Friend WithEvents PbMixelTTFD3D As PictureBox
    Friend WithEvents PbCBR3D As PictureBox
    Friend WithEvents PbCBT3D As PictureBox
    Friend WithEvents PbMXT3D As PictureBox
    Friend WithEvents PbPBT3D As PictureBox
    Friend WithEvents PbRCI3D As PictureBox
    Friend WithEvents PbTBF3D As PictureBox
    Friend WithEvents PbTBX3D As PictureBox
    Friend WithEvents PbGST3D As PictureBox
    Friend WithEvents PbMXTside As PictureBox
    Friend WithEvents PbMixelTTAD3D As PictureBox
    Friend WithEvents PbMixelTTS3D As PictureBox
    Friend WithEvents PbMixelTTF3D As PictureBox
    Friend WithEvents PbMixelTTADside As PictureBox
    Friend WithEvents PbMixelTTSside As PictureBox
    Friend WithEvents PbMixelTTFside As PictureBox
    Friend WithEvents PbTBFside As PictureBox
    Friend WithEvents PbTBXside As PictureBox
    Friend WithEvents PbCBRside As PictureBox
    Friend WithEvents PbCBTside As PictureBox
    Friend WithEvents PbRCIside As PictureBox
    Friend WithEvents PbGSTside As PictureBox
    Friend WithEvents PbPBTside As PictureBox
    Friend WithEvents PbMH3 As PictureBox
    Friend WithEvents PbMX3 As PictureBox
    Friend WithEvents PbMD6side As PictureBox
    Friend WithEvents PbMH3side As PictureBox
    Friend WithEvents PbMD6 As PictureBox
    Friend WithEvents PbMCD As PictureBox
    Friend WithEvents PbMP4 As PictureBox
    Friend WithEvents PbMS4 As PictureBox
    Friend WithEvents PbMS4side As PictureBox
    Friend WithEvents PbMF3 As PictureBox
    Friend WithEvents PbMF3side As PictureBox
    Friend WithEvents PbMCDside As PictureBox
    Friend WithEvents PbMP4side As PictureBox
    Friend WithEvents PbMX3side As PictureBox
    Friend WithEvents PbMX4side As PictureBox
    Friend WithEvents PbRCIside3blade As PictureBox
    Friend WithEvents PbMX4 As PictureBox
    Friend WithEvents PbMF3_Rolled As PictureBox
    Friend WithEvents PbMFrolled40deg As PictureBox
End Class
