<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class KM_Sprites_MiscImpellers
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KM_Sprites_MiscImpellers))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PbKT3 = New System.Windows.Forms.PictureBox()
        Me.PbSlingerCurvedSide = New System.Windows.Forms.PictureBox()
        Me.PbSlingerCurved3D = New System.Windows.Forms.PictureBox()
        Me.PbSlingerStraightSide = New System.Windows.Forms.PictureBox()
        Me.PbSlingerStraight3D = New System.Windows.Forms.PictureBox()
        Me.PbFoamRakerSide = New System.Windows.Forms.PictureBox()
        Me.PbFoamRaker3D = New System.Windows.Forms.PictureBox()
        Me.PbMagUpCCWlow = New System.Windows.Forms.PictureBox()
        Me.PbMagUpCWlow = New System.Windows.Forms.PictureBox()
        Me.PbMagDownCCWlow = New System.Windows.Forms.PictureBox()
        Me.PbMagDownCWlow = New System.Windows.Forms.PictureBox()
        Me.PbCBFM3D = New System.Windows.Forms.PictureBox()
        Me.PbCBFMsideview = New System.Windows.Forms.PictureBox()
        Me.PmViscPaddle = New System.Windows.Forms.PictureBox()
        Me.PbPaddleStraight = New System.Windows.Forms.PictureBox()
        Me.PbViscHorizontal = New System.Windows.Forms.PictureBox()
        Me.PbViscIn = New System.Windows.Forms.PictureBox()
        Me.PbViscOut = New System.Windows.Forms.PictureBox()
        Me.PbViscVertical = New System.Windows.Forms.PictureBox()
        Me.PbBananaHorizontal = New System.Windows.Forms.PictureBox()
        Me.PbBananaHorShaft = New System.Windows.Forms.PictureBox()
        Me.PbSingleBladeVessel = New System.Windows.Forms.PictureBox()
        Me.PbPaddle3D = New System.Windows.Forms.PictureBox()
        Me.PbPaddleSide = New System.Windows.Forms.PictureBox()
        Me.PbParaFlowSideCCW = New System.Windows.Forms.PictureBox()
        Me.PbParaFlow3Dangled = New System.Windows.Forms.PictureBox()
        Me.PbParaFlowSide = New System.Windows.Forms.PictureBox()
        Me.PbMagDownCW = New System.Windows.Forms.PictureBox()
        Me.PbMagDownCCW = New System.Windows.Forms.PictureBox()
        Me.PbMagUpCW = New System.Windows.Forms.PictureBox()
        Me.PbSingleBladeRight = New System.Windows.Forms.PictureBox()
        Me.PbSingleBladeLeft = New System.Windows.Forms.PictureBox()
        Me.PbHlxWD0_10 = New System.Windows.Forms.PictureBox()
        Me.PbFrontWD0_10 = New System.Windows.Forms.PictureBox()
        Me.Auger_dD_030 = New System.Windows.Forms.PictureBox()
        Me.PbMagUpCCW = New System.Windows.Forms.PictureBox()
        Me.PbSegment3Dsmall = New System.Windows.Forms.PictureBox()
        Me.PbSegment = New System.Windows.Forms.PictureBox()
        Me.PbBananaSide = New System.Windows.Forms.PictureBox()
        Me.PbBanana3D = New System.Windows.Forms.PictureBox()
        Me.PbParaFlowc3D = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PbKT3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSlingerCurvedSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSlingerCurved3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSlingerStraightSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSlingerStraight3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbFoamRakerSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbFoamRaker3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMagUpCCWlow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMagUpCWlow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMagDownCCWlow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMagDownCWlow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbCBFM3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbCBFMsideview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PmViscPaddle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbPaddleStraight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbViscHorizontal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbViscIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbViscOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbViscVertical, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBananaHorizontal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBananaHorShaft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSingleBladeVessel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbPaddle3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbPaddleSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbParaFlowSideCCW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbParaFlow3Dangled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbParaFlowSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMagDownCW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMagDownCCW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMagUpCW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSingleBladeRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSingleBladeLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbHlxWD0_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbFrontWD0_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Auger_dD_030, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMagUpCCW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSegment3Dsmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSegment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBananaSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBanana3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbParaFlowc3D, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.666668!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.666668!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.666668!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.666668!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.666668!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.666668!))
        Me.TableLayoutPanel1.Controls.Add(Me.PbKT3, 5, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSlingerCurvedSide, 5, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSlingerCurved3D, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSlingerStraightSide, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSlingerStraight3D, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbFoamRakerSide, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbFoamRaker3D, 4, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMagUpCCWlow, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMagUpCWlow, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMagDownCCWlow, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMagDownCWlow, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PbCBFM3D, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbCBFMsideview, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PmViscPaddle, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbPaddleStraight, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbViscHorizontal, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbViscIn, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbViscOut, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbViscVertical, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbBananaHorizontal, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbBananaHorShaft, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSingleBladeVessel, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbPaddle3D, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbPaddleSide, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbParaFlowSideCCW, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbParaFlow3Dangled, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbParaFlowSide, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMagDownCW, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMagDownCCW, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMagUpCW, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSingleBladeRight, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSingleBladeLeft, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbHlxWD0_10, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbFrontWD0_10, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Auger_dD_030, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMagUpCCW, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSegment3Dsmall, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSegment, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbBananaSide, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbBanana3D, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbParaFlowc3D, 0, 5)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(50, 27)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(893, 535)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'PbKT3
        '
        Me.PbKT3.BackgroundImage = CType(resources.GetObject("PbKT3.BackgroundImage"), System.Drawing.Image)
        Me.PbKT3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbKT3.ErrorImage = Nothing
        Me.PbKT3.Location = New System.Drawing.Point(743, 383)
        Me.PbKT3.Name = "PbKT3"
        Me.PbKT3.Size = New System.Drawing.Size(122, 57)
        Me.PbKT3.TabIndex = 233
        Me.PbKT3.TabStop = False
        '
        'PbSlingerCurvedSide
        '
        Me.PbSlingerCurvedSide.BackgroundImage = CType(resources.GetObject("PbSlingerCurvedSide.BackgroundImage"), System.Drawing.Image)
        Me.PbSlingerCurvedSide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSlingerCurvedSide.ErrorImage = Nothing
        Me.PbSlingerCurvedSide.Location = New System.Drawing.Point(743, 307)
        Me.PbSlingerCurvedSide.Name = "PbSlingerCurvedSide"
        Me.PbSlingerCurvedSide.Size = New System.Drawing.Size(122, 57)
        Me.PbSlingerCurvedSide.TabIndex = 232
        Me.PbSlingerCurvedSide.TabStop = False
        '
        'PbSlingerCurved3D
        '
        Me.PbSlingerCurved3D.BackgroundImage = CType(resources.GetObject("PbSlingerCurved3D.BackgroundImage"), System.Drawing.Image)
        Me.PbSlingerCurved3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSlingerCurved3D.ErrorImage = Nothing
        Me.PbSlingerCurved3D.Location = New System.Drawing.Point(743, 231)
        Me.PbSlingerCurved3D.Name = "PbSlingerCurved3D"
        Me.PbSlingerCurved3D.Size = New System.Drawing.Size(122, 57)
        Me.PbSlingerCurved3D.TabIndex = 231
        Me.PbSlingerCurved3D.TabStop = False
        '
        'PbSlingerStraightSide
        '
        Me.PbSlingerStraightSide.BackgroundImage = CType(resources.GetObject("PbSlingerStraightSide.BackgroundImage"), System.Drawing.Image)
        Me.PbSlingerStraightSide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSlingerStraightSide.ErrorImage = Nothing
        Me.PbSlingerStraightSide.Location = New System.Drawing.Point(743, 155)
        Me.PbSlingerStraightSide.Name = "PbSlingerStraightSide"
        Me.PbSlingerStraightSide.Size = New System.Drawing.Size(122, 57)
        Me.PbSlingerStraightSide.TabIndex = 230
        Me.PbSlingerStraightSide.TabStop = False
        '
        'PbSlingerStraight3D
        '
        Me.PbSlingerStraight3D.BackgroundImage = CType(resources.GetObject("PbSlingerStraight3D.BackgroundImage"), System.Drawing.Image)
        Me.PbSlingerStraight3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSlingerStraight3D.ErrorImage = Nothing
        Me.PbSlingerStraight3D.Location = New System.Drawing.Point(743, 79)
        Me.PbSlingerStraight3D.Name = "PbSlingerStraight3D"
        Me.PbSlingerStraight3D.Size = New System.Drawing.Size(122, 57)
        Me.PbSlingerStraight3D.TabIndex = 229
        Me.PbSlingerStraight3D.TabStop = False
        '
        'PbFoamRakerSide
        '
        Me.PbFoamRakerSide.BackgroundImage = CType(resources.GetObject("PbFoamRakerSide.BackgroundImage"), System.Drawing.Image)
        Me.PbFoamRakerSide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbFoamRakerSide.ErrorImage = Nothing
        Me.PbFoamRakerSide.Location = New System.Drawing.Point(743, 3)
        Me.PbFoamRakerSide.Name = "PbFoamRakerSide"
        Me.PbFoamRakerSide.Size = New System.Drawing.Size(122, 57)
        Me.PbFoamRakerSide.TabIndex = 228
        Me.PbFoamRakerSide.TabStop = False
        '
        'PbFoamRaker3D
        '
        Me.PbFoamRaker3D.BackgroundImage = CType(resources.GetObject("PbFoamRaker3D.BackgroundImage"), System.Drawing.Image)
        Me.PbFoamRaker3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbFoamRaker3D.ErrorImage = Nothing
        Me.PbFoamRaker3D.Location = New System.Drawing.Point(595, 459)
        Me.PbFoamRaker3D.Name = "PbFoamRaker3D"
        Me.PbFoamRaker3D.Size = New System.Drawing.Size(122, 57)
        Me.PbFoamRaker3D.TabIndex = 227
        Me.PbFoamRaker3D.TabStop = False
        '
        'PbMagUpCCWlow
        '
        Me.PbMagUpCCWlow.BackgroundImage = CType(resources.GetObject("PbMagUpCCWlow.BackgroundImage"), System.Drawing.Image)
        Me.PbMagUpCCWlow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMagUpCCWlow.ErrorImage = Nothing
        Me.PbMagUpCCWlow.Location = New System.Drawing.Point(447, 459)
        Me.PbMagUpCCWlow.Name = "PbMagUpCCWlow"
        Me.PbMagUpCCWlow.Size = New System.Drawing.Size(122, 57)
        Me.PbMagUpCCWlow.TabIndex = 226
        Me.PbMagUpCCWlow.TabStop = False
        '
        'PbMagUpCWlow
        '
        Me.PbMagUpCWlow.BackgroundImage = CType(resources.GetObject("PbMagUpCWlow.BackgroundImage"), System.Drawing.Image)
        Me.PbMagUpCWlow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMagUpCWlow.ErrorImage = Nothing
        Me.PbMagUpCWlow.Location = New System.Drawing.Point(299, 459)
        Me.PbMagUpCWlow.Name = "PbMagUpCWlow"
        Me.PbMagUpCWlow.Size = New System.Drawing.Size(122, 57)
        Me.PbMagUpCWlow.TabIndex = 225
        Me.PbMagUpCWlow.TabStop = False
        '
        'PbMagDownCCWlow
        '
        Me.PbMagDownCCWlow.BackgroundImage = CType(resources.GetObject("PbMagDownCCWlow.BackgroundImage"), System.Drawing.Image)
        Me.PbMagDownCCWlow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMagDownCCWlow.ErrorImage = Nothing
        Me.PbMagDownCCWlow.Location = New System.Drawing.Point(151, 459)
        Me.PbMagDownCCWlow.Name = "PbMagDownCCWlow"
        Me.PbMagDownCCWlow.Size = New System.Drawing.Size(122, 57)
        Me.PbMagDownCCWlow.TabIndex = 224
        Me.PbMagDownCCWlow.TabStop = False
        '
        'PbMagDownCWlow
        '
        Me.PbMagDownCWlow.BackgroundImage = CType(resources.GetObject("PbMagDownCWlow.BackgroundImage"), System.Drawing.Image)
        Me.PbMagDownCWlow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMagDownCWlow.ErrorImage = Nothing
        Me.PbMagDownCWlow.Location = New System.Drawing.Point(3, 459)
        Me.PbMagDownCWlow.Name = "PbMagDownCWlow"
        Me.PbMagDownCWlow.Size = New System.Drawing.Size(122, 57)
        Me.PbMagDownCWlow.TabIndex = 223
        Me.PbMagDownCWlow.TabStop = False
        '
        'PbCBFM3D
        '
        Me.PbCBFM3D.BackgroundImage = CType(resources.GetObject("PbCBFM3D.BackgroundImage"), System.Drawing.Image)
        Me.PbCBFM3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbCBFM3D.ErrorImage = Nothing
        Me.PbCBFM3D.Location = New System.Drawing.Point(595, 383)
        Me.PbCBFM3D.Name = "PbCBFM3D"
        Me.PbCBFM3D.Size = New System.Drawing.Size(122, 57)
        Me.PbCBFM3D.TabIndex = 222
        Me.PbCBFM3D.TabStop = False
        '
        'PbCBFMsideview
        '
        Me.PbCBFMsideview.BackgroundImage = CType(resources.GetObject("PbCBFMsideview.BackgroundImage"), System.Drawing.Image)
        Me.PbCBFMsideview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbCBFMsideview.ErrorImage = Nothing
        Me.PbCBFMsideview.Location = New System.Drawing.Point(447, 383)
        Me.PbCBFMsideview.Name = "PbCBFMsideview"
        Me.PbCBFMsideview.Size = New System.Drawing.Size(122, 57)
        Me.PbCBFMsideview.TabIndex = 221
        Me.PbCBFMsideview.TabStop = False
        '
        'PmViscPaddle
        '
        Me.PmViscPaddle.BackgroundImage = CType(resources.GetObject("PmViscPaddle.BackgroundImage"), System.Drawing.Image)
        Me.PmViscPaddle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PmViscPaddle.ErrorImage = Nothing
        Me.PmViscPaddle.Location = New System.Drawing.Point(299, 383)
        Me.PmViscPaddle.Name = "PmViscPaddle"
        Me.PmViscPaddle.Size = New System.Drawing.Size(122, 57)
        Me.PmViscPaddle.TabIndex = 220
        Me.PmViscPaddle.TabStop = False
        '
        'PbPaddleStraight
        '
        Me.PbPaddleStraight.BackgroundImage = CType(resources.GetObject("PbPaddleStraight.BackgroundImage"), System.Drawing.Image)
        Me.PbPaddleStraight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbPaddleStraight.ErrorImage = Nothing
        Me.PbPaddleStraight.Location = New System.Drawing.Point(151, 383)
        Me.PbPaddleStraight.Name = "PbPaddleStraight"
        Me.PbPaddleStraight.Size = New System.Drawing.Size(122, 57)
        Me.PbPaddleStraight.TabIndex = 219
        Me.PbPaddleStraight.TabStop = False
        '
        'PbViscHorizontal
        '
        Me.PbViscHorizontal.BackgroundImage = CType(resources.GetObject("PbViscHorizontal.BackgroundImage"), System.Drawing.Image)
        Me.PbViscHorizontal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbViscHorizontal.ErrorImage = Nothing
        Me.PbViscHorizontal.Location = New System.Drawing.Point(595, 231)
        Me.PbViscHorizontal.Name = "PbViscHorizontal"
        Me.PbViscHorizontal.Size = New System.Drawing.Size(122, 57)
        Me.PbViscHorizontal.TabIndex = 218
        Me.PbViscHorizontal.TabStop = False
        '
        'PbViscIn
        '
        Me.PbViscIn.BackgroundImage = CType(resources.GetObject("PbViscIn.BackgroundImage"), System.Drawing.Image)
        Me.PbViscIn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbViscIn.ErrorImage = Nothing
        Me.PbViscIn.Location = New System.Drawing.Point(595, 155)
        Me.PbViscIn.Name = "PbViscIn"
        Me.PbViscIn.Size = New System.Drawing.Size(122, 57)
        Me.PbViscIn.TabIndex = 217
        Me.PbViscIn.TabStop = False
        '
        'PbViscOut
        '
        Me.PbViscOut.BackgroundImage = CType(resources.GetObject("PbViscOut.BackgroundImage"), System.Drawing.Image)
        Me.PbViscOut.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbViscOut.ErrorImage = Nothing
        Me.PbViscOut.Location = New System.Drawing.Point(595, 79)
        Me.PbViscOut.Name = "PbViscOut"
        Me.PbViscOut.Size = New System.Drawing.Size(122, 57)
        Me.PbViscOut.TabIndex = 216
        Me.PbViscOut.TabStop = False
        '
        'PbViscVertical
        '
        Me.PbViscVertical.BackgroundImage = CType(resources.GetObject("PbViscVertical.BackgroundImage"), System.Drawing.Image)
        Me.PbViscVertical.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbViscVertical.ErrorImage = Nothing
        Me.PbViscVertical.Location = New System.Drawing.Point(447, 79)
        Me.PbViscVertical.Name = "PbViscVertical"
        Me.PbViscVertical.Size = New System.Drawing.Size(122, 57)
        Me.PbViscVertical.TabIndex = 215
        Me.PbViscVertical.TabStop = False
        '
        'PbBananaHorizontal
        '
        Me.PbBananaHorizontal.BackgroundImage = CType(resources.GetObject("PbBananaHorizontal.BackgroundImage"), System.Drawing.Image)
        Me.PbBananaHorizontal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbBananaHorizontal.ErrorImage = Nothing
        Me.PbBananaHorizontal.Location = New System.Drawing.Point(299, 79)
        Me.PbBananaHorizontal.Name = "PbBananaHorizontal"
        Me.PbBananaHorizontal.Size = New System.Drawing.Size(122, 57)
        Me.PbBananaHorizontal.TabIndex = 214
        Me.PbBananaHorizontal.TabStop = False
        '
        'PbBananaHorShaft
        '
        Me.PbBananaHorShaft.BackgroundImage = CType(resources.GetObject("PbBananaHorShaft.BackgroundImage"), System.Drawing.Image)
        Me.PbBananaHorShaft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbBananaHorShaft.ErrorImage = Nothing
        Me.PbBananaHorShaft.Location = New System.Drawing.Point(595, 3)
        Me.PbBananaHorShaft.Name = "PbBananaHorShaft"
        Me.PbBananaHorShaft.Size = New System.Drawing.Size(122, 57)
        Me.PbBananaHorShaft.TabIndex = 213
        Me.PbBananaHorShaft.TabStop = False
        '
        'PbSingleBladeVessel
        '
        Me.PbSingleBladeVessel.BackgroundImage = CType(resources.GetObject("PbSingleBladeVessel.BackgroundImage"), System.Drawing.Image)
        Me.PbSingleBladeVessel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSingleBladeVessel.ErrorImage = Nothing
        Me.PbSingleBladeVessel.Location = New System.Drawing.Point(447, 3)
        Me.PbSingleBladeVessel.Name = "PbSingleBladeVessel"
        Me.PbSingleBladeVessel.Size = New System.Drawing.Size(122, 57)
        Me.PbSingleBladeVessel.TabIndex = 212
        Me.PbSingleBladeVessel.TabStop = False
        '
        'PbPaddle3D
        '
        Me.PbPaddle3D.BackgroundImage = CType(resources.GetObject("PbPaddle3D.BackgroundImage"), System.Drawing.Image)
        Me.PbPaddle3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbPaddle3D.ErrorImage = Nothing
        Me.PbPaddle3D.Location = New System.Drawing.Point(151, 307)
        Me.PbPaddle3D.Name = "PbPaddle3D"
        Me.PbPaddle3D.Size = New System.Drawing.Size(122, 57)
        Me.PbPaddle3D.TabIndex = 211
        Me.PbPaddle3D.TabStop = False
        '
        'PbPaddleSide
        '
        Me.PbPaddleSide.BackgroundImage = CType(resources.GetObject("PbPaddleSide.BackgroundImage"), System.Drawing.Image)
        Me.PbPaddleSide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbPaddleSide.ErrorImage = Nothing
        Me.PbPaddleSide.Location = New System.Drawing.Point(447, 307)
        Me.PbPaddleSide.Name = "PbPaddleSide"
        Me.PbPaddleSide.Size = New System.Drawing.Size(122, 57)
        Me.PbPaddleSide.TabIndex = 210
        Me.PbPaddleSide.TabStop = False
        '
        'PbParaFlowSideCCW
        '
        Me.PbParaFlowSideCCW.BackgroundImage = CType(resources.GetObject("PbParaFlowSideCCW.BackgroundImage"), System.Drawing.Image)
        Me.PbParaFlowSideCCW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbParaFlowSideCCW.ErrorImage = Nothing
        Me.PbParaFlowSideCCW.Location = New System.Drawing.Point(299, 307)
        Me.PbParaFlowSideCCW.Name = "PbParaFlowSideCCW"
        Me.PbParaFlowSideCCW.Size = New System.Drawing.Size(122, 57)
        Me.PbParaFlowSideCCW.TabIndex = 209
        Me.PbParaFlowSideCCW.TabStop = False
        '
        'PbParaFlow3Dangled
        '
        Me.PbParaFlow3Dangled.BackgroundImage = CType(resources.GetObject("PbParaFlow3Dangled.BackgroundImage"), System.Drawing.Image)
        Me.PbParaFlow3Dangled.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbParaFlow3Dangled.ErrorImage = Nothing
        Me.PbParaFlow3Dangled.Location = New System.Drawing.Point(595, 307)
        Me.PbParaFlow3Dangled.Name = "PbParaFlow3Dangled"
        Me.PbParaFlow3Dangled.Size = New System.Drawing.Size(122, 57)
        Me.PbParaFlow3Dangled.TabIndex = 207
        Me.PbParaFlow3Dangled.TabStop = False
        '
        'PbParaFlowSide
        '
        Me.PbParaFlowSide.BackgroundImage = CType(resources.GetObject("PbParaFlowSide.BackgroundImage"), System.Drawing.Image)
        Me.PbParaFlowSide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbParaFlowSide.ErrorImage = Nothing
        Me.PbParaFlowSide.Location = New System.Drawing.Point(3, 307)
        Me.PbParaFlowSide.Name = "PbParaFlowSide"
        Me.PbParaFlowSide.Size = New System.Drawing.Size(122, 57)
        Me.PbParaFlowSide.TabIndex = 206
        Me.PbParaFlowSide.TabStop = False
        '
        'PbMagDownCW
        '
        Me.PbMagDownCW.BackgroundImage = CType(resources.GetObject("PbMagDownCW.BackgroundImage"), System.Drawing.Image)
        Me.PbMagDownCW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMagDownCW.ErrorImage = Nothing
        Me.PbMagDownCW.Location = New System.Drawing.Point(3, 155)
        Me.PbMagDownCW.Name = "PbMagDownCW"
        Me.PbMagDownCW.Size = New System.Drawing.Size(122, 57)
        Me.PbMagDownCW.TabIndex = 200
        Me.PbMagDownCW.TabStop = False
        '
        'PbMagDownCCW
        '
        Me.PbMagDownCCW.BackgroundImage = CType(resources.GetObject("PbMagDownCCW.BackgroundImage"), System.Drawing.Image)
        Me.PbMagDownCCW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMagDownCCW.ErrorImage = Nothing
        Me.PbMagDownCCW.Location = New System.Drawing.Point(151, 155)
        Me.PbMagDownCCW.Name = "PbMagDownCCW"
        Me.PbMagDownCCW.Size = New System.Drawing.Size(122, 57)
        Me.PbMagDownCCW.TabIndex = 199
        Me.PbMagDownCCW.TabStop = False
        '
        'PbMagUpCW
        '
        Me.PbMagUpCW.BackgroundImage = CType(resources.GetObject("PbMagUpCW.BackgroundImage"), System.Drawing.Image)
        Me.PbMagUpCW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMagUpCW.ErrorImage = Nothing
        Me.PbMagUpCW.Location = New System.Drawing.Point(299, 155)
        Me.PbMagUpCW.Name = "PbMagUpCW"
        Me.PbMagUpCW.Size = New System.Drawing.Size(122, 57)
        Me.PbMagUpCW.TabIndex = 198
        Me.PbMagUpCW.TabStop = False
        '
        'PbSingleBladeRight
        '
        Me.PbSingleBladeRight.BackgroundImage = CType(resources.GetObject("PbSingleBladeRight.BackgroundImage"), System.Drawing.Image)
        Me.PbSingleBladeRight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSingleBladeRight.ErrorImage = Nothing
        Me.PbSingleBladeRight.Location = New System.Drawing.Point(151, 79)
        Me.PbSingleBladeRight.Name = "PbSingleBladeRight"
        Me.PbSingleBladeRight.Size = New System.Drawing.Size(122, 57)
        Me.PbSingleBladeRight.TabIndex = 197
        Me.PbSingleBladeRight.TabStop = False
        '
        'PbSingleBladeLeft
        '
        Me.PbSingleBladeLeft.BackgroundImage = CType(resources.GetObject("PbSingleBladeLeft.BackgroundImage"), System.Drawing.Image)
        Me.PbSingleBladeLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSingleBladeLeft.Location = New System.Drawing.Point(3, 79)
        Me.PbSingleBladeLeft.Name = "PbSingleBladeLeft"
        Me.PbSingleBladeLeft.Size = New System.Drawing.Size(122, 57)
        Me.PbSingleBladeLeft.TabIndex = 196
        Me.PbSingleBladeLeft.TabStop = False
        '
        'PbHlxWD0_10
        '
        Me.PbHlxWD0_10.BackgroundImage = CType(resources.GetObject("PbHlxWD0_10.BackgroundImage"), System.Drawing.Image)
        Me.PbHlxWD0_10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbHlxWD0_10.Location = New System.Drawing.Point(3, 3)
        Me.PbHlxWD0_10.Name = "PbHlxWD0_10"
        Me.PbHlxWD0_10.Size = New System.Drawing.Size(105, 57)
        Me.PbHlxWD0_10.TabIndex = 149
        Me.PbHlxWD0_10.TabStop = False
        '
        'PbFrontWD0_10
        '
        Me.PbFrontWD0_10.BackgroundImage = CType(resources.GetObject("PbFrontWD0_10.BackgroundImage"), System.Drawing.Image)
        Me.PbFrontWD0_10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbFrontWD0_10.Location = New System.Drawing.Point(151, 3)
        Me.PbFrontWD0_10.Name = "PbFrontWD0_10"
        Me.PbFrontWD0_10.Size = New System.Drawing.Size(105, 57)
        Me.PbFrontWD0_10.TabIndex = 182
        Me.PbFrontWD0_10.TabStop = False
        '
        'Auger_dD_030
        '
        Me.Auger_dD_030.BackgroundImage = CType(resources.GetObject("Auger_dD_030.BackgroundImage"), System.Drawing.Image)
        Me.Auger_dD_030.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Auger_dD_030.Location = New System.Drawing.Point(299, 3)
        Me.Auger_dD_030.Name = "Auger_dD_030"
        Me.Auger_dD_030.Size = New System.Drawing.Size(122, 57)
        Me.Auger_dD_030.TabIndex = 195
        Me.Auger_dD_030.TabStop = False
        '
        'PbMagUpCCW
        '
        Me.PbMagUpCCW.BackgroundImage = CType(resources.GetObject("PbMagUpCCW.BackgroundImage"), System.Drawing.Image)
        Me.PbMagUpCCW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMagUpCCW.ErrorImage = Nothing
        Me.PbMagUpCCW.Location = New System.Drawing.Point(447, 155)
        Me.PbMagUpCCW.Name = "PbMagUpCCW"
        Me.PbMagUpCCW.Size = New System.Drawing.Size(122, 57)
        Me.PbMagUpCCW.TabIndex = 201
        Me.PbMagUpCCW.TabStop = False
        '
        'PbSegment3Dsmall
        '
        Me.PbSegment3Dsmall.BackgroundImage = CType(resources.GetObject("PbSegment3Dsmall.BackgroundImage"), System.Drawing.Image)
        Me.PbSegment3Dsmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSegment3Dsmall.ErrorImage = Nothing
        Me.PbSegment3Dsmall.Location = New System.Drawing.Point(3, 231)
        Me.PbSegment3Dsmall.Name = "PbSegment3Dsmall"
        Me.PbSegment3Dsmall.Size = New System.Drawing.Size(122, 57)
        Me.PbSegment3Dsmall.TabIndex = 203
        Me.PbSegment3Dsmall.TabStop = False
        '
        'PbSegment
        '
        Me.PbSegment.BackgroundImage = CType(resources.GetObject("PbSegment.BackgroundImage"), System.Drawing.Image)
        Me.PbSegment.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSegment.ErrorImage = Nothing
        Me.PbSegment.Location = New System.Drawing.Point(151, 231)
        Me.PbSegment.Name = "PbSegment"
        Me.PbSegment.Size = New System.Drawing.Size(122, 57)
        Me.PbSegment.TabIndex = 202
        Me.PbSegment.TabStop = False
        '
        'PbBananaSide
        '
        Me.PbBananaSide.BackgroundImage = CType(resources.GetObject("PbBananaSide.BackgroundImage"), System.Drawing.Image)
        Me.PbBananaSide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbBananaSide.ErrorImage = Nothing
        Me.PbBananaSide.Location = New System.Drawing.Point(299, 231)
        Me.PbBananaSide.Name = "PbBananaSide"
        Me.PbBananaSide.Size = New System.Drawing.Size(122, 57)
        Me.PbBananaSide.TabIndex = 204
        Me.PbBananaSide.TabStop = False
        '
        'PbBanana3D
        '
        Me.PbBanana3D.BackgroundImage = CType(resources.GetObject("PbBanana3D.BackgroundImage"), System.Drawing.Image)
        Me.PbBanana3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbBanana3D.ErrorImage = Nothing
        Me.PbBanana3D.Location = New System.Drawing.Point(447, 231)
        Me.PbBanana3D.Name = "PbBanana3D"
        Me.PbBanana3D.Size = New System.Drawing.Size(122, 57)
        Me.PbBanana3D.TabIndex = 205
        Me.PbBanana3D.TabStop = False
        '
        'PbParaFlowc3D
        '
        Me.PbParaFlowc3D.BackgroundImage = CType(resources.GetObject("PbParaFlowc3D.BackgroundImage"), System.Drawing.Image)
        Me.PbParaFlowc3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbParaFlowc3D.ErrorImage = Nothing
        Me.PbParaFlowc3D.Location = New System.Drawing.Point(3, 383)
        Me.PbParaFlowc3D.Name = "PbParaFlowc3D"
        Me.PbParaFlowc3D.Size = New System.Drawing.Size(122, 57)
        Me.PbParaFlowc3D.TabIndex = 208
        Me.PbParaFlowc3D.TabStop = False
        '
        'KM_Sprites_MiscImpellers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1110, 601)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "KM_Sprites_MiscImpellers"
        Me.Text = "KM_Sprites_MiscImpellers"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.PbKT3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSlingerCurvedSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSlingerCurved3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSlingerStraightSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSlingerStraight3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbFoamRakerSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbFoamRaker3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMagUpCCWlow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMagUpCWlow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMagDownCCWlow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMagDownCWlow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbCBFM3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbCBFMsideview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PmViscPaddle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbPaddleStraight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbViscHorizontal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbViscIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbViscOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbViscVertical, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBananaHorizontal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBananaHorShaft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSingleBladeVessel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbPaddle3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbPaddleSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbParaFlowSideCCW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbParaFlow3Dangled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbParaFlowSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMagDownCW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMagDownCCW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMagUpCW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSingleBladeRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSingleBladeLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbHlxWD0_10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbFrontWD0_10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Auger_dD_030, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMagUpCCW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSegment3Dsmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSegment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBananaSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBanana3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbParaFlowc3D, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PbHlxWD0_10 As PictureBox
    Friend WithEvents PbFrontWD0_10 As PictureBox
    Friend WithEvents Auger_dD_030 As PictureBox
    Friend WithEvents PbSingleBladeRight As PictureBox
    Friend WithEvents PbSingleBladeLeft As PictureBox
    Friend WithEvents PbMagUpCCW As PictureBox
    Friend WithEvents PbMagDownCW As PictureBox
    Friend WithEvents PbMagDownCCW As PictureBox
    Friend WithEvents PbMagUpCW As PictureBox
    Friend WithEvents PbSegment3Dsmall As PictureBox
    Friend WithEvents PbSegment As PictureBox
    Friend WithEvents PbBanana3D As PictureBox
    Friend WithEvents PbBananaSide As PictureBox
    Friend WithEvents PbParaFlowc3D As PictureBox
    Friend WithEvents PbParaFlow3Dangled As PictureBox
    Friend WithEvents PbParaFlowSide As PictureBox
    Friend WithEvents PbParaFlowSideCCW As PictureBox
    Friend WithEvents PbPaddleSide As PictureBox
    Friend WithEvents PbPaddle3D As PictureBox
    Friend WithEvents PbSingleBladeVessel As PictureBox
    Friend WithEvents PbBananaHorShaft As PictureBox
    Friend WithEvents PbBananaHorizontal As PictureBox
    Friend WithEvents PbViscIn As PictureBox
    Friend WithEvents PbViscOut As PictureBox
    Friend WithEvents PbViscVertical As PictureBox
    Friend WithEvents PbViscHorizontal As PictureBox
    Friend WithEvents PbPaddleStraight As PictureBox
    Friend WithEvents PmViscPaddle As PictureBox
    Friend WithEvents PbCBFM3D As PictureBox
    Friend WithEvents PbCBFMsideview As PictureBox
    Friend WithEvents PbMagDownCWlow As PictureBox
    Friend WithEvents PbMagUpCWlow As PictureBox
    Friend WithEvents PbMagDownCCWlow As PictureBox
    Friend WithEvents PbMagUpCCWlow As PictureBox
    Friend WithEvents PbFoamRaker3D As PictureBox
    Friend WithEvents PbFoamRakerSide As PictureBox
    Friend WithEvents PbSlingerCurvedSide As PictureBox
    Friend WithEvents PbSlingerCurved3D As PictureBox
    Friend WithEvents PbSlingerStraightSide As PictureBox
    Friend WithEvents PbSlingerStraight3D As PictureBox
    Friend WithEvents PbKT3 As PictureBox
End Class
