<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class KM_Sprites_Viscous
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KM_Sprites_Viscous))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PbAnchorStraight = New System.Windows.Forms.PictureBox()
        Me.PbopenFrame = New System.Windows.Forms.PictureBox()
        Me.PbUbladeCCW = New System.Windows.Forms.PictureBox()
        Me.PbZblade = New System.Windows.Forms.PictureBox()
        Me.PbZbladeSmall = New System.Windows.Forms.PictureBox()
        Me.PbUblade = New System.Windows.Forms.PictureBox()
        Me.PbUbladeSmall = New System.Windows.Forms.PictureBox()
        Me.PbDblHelixAuger = New System.Windows.Forms.PictureBox()
        Me.PbDoubleHelix = New System.Windows.Forms.PictureBox()
        Me.PbCoaxialHelixB = New System.Windows.Forms.PictureBox()
        Me.PbCoaxialHelix = New System.Windows.Forms.PictureBox()
        Me.PbIsoHelixSingle = New System.Windows.Forms.PictureBox()
        Me.PbAuger = New System.Windows.Forms.PictureBox()
        Me.HelixDoubleH1_0 = New System.Windows.Forms.PictureBox()
        Me.HelixSingleH1_5 = New System.Windows.Forms.PictureBox()
        Me.HelixDoubleH1_5 = New System.Windows.Forms.PictureBox()
        Me.HelixSingleH1_0 = New System.Windows.Forms.PictureBox()
        Me.PbAuger2Dview = New System.Windows.Forms.PictureBox()
        Me.Gate3D = New System.Windows.Forms.PictureBox()
        Me.GateSideView = New System.Windows.Forms.PictureBox()
        Me.PbFrame3D = New System.Windows.Forms.PictureBox()
        Me.KmFrame1 = New System.Windows.Forms.PictureBox()
        Me.PbFrame = New System.Windows.Forms.PictureBox()
        Me.PbAnchor = New System.Windows.Forms.PictureBox()
        Me.Auger2D = New System.Windows.Forms.PictureBox()
        Me.PbAnchorNoTopBar = New System.Windows.Forms.PictureBox()
        Me.PbGate3Db = New System.Windows.Forms.PictureBox()
        Me.KmFrame2 = New System.Windows.Forms.PictureBox()
        Me.Anchor2D = New System.Windows.Forms.PictureBox()
        Me.PbUZblades = New System.Windows.Forms.PictureBox()
        Me.PbHelixSegmented = New System.Windows.Forms.PictureBox()
        Me.PbHelixSegmentedSmall = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PbAnchorStraight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbopenFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbUbladeCCW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbZblade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbZbladeSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbUblade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbUbladeSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbDblHelixAuger, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbDoubleHelix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbCoaxialHelixB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbCoaxialHelix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbIsoHelixSingle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbAuger, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HelixDoubleH1_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HelixSingleH1_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HelixDoubleH1_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HelixSingleH1_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbAuger2Dview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gate3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GateSideView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbFrame3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KmFrame1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbAnchor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Auger2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbAnchorNoTopBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbGate3Db, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KmFrame2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Anchor2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbUZblades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbHelixSegmented, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbHelixSegmentedSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.666666!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.666666!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.666666!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.666666!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.666666!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.666666!))
        Me.TableLayoutPanel1.Controls.Add(Me.PbHelixSegmentedSmall, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbHelixSegmented, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbAnchorStraight, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbopenFrame, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbUbladeCCW, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PbZblade, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PbZbladeSmall, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PbUblade, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PbUbladeSmall, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PbDblHelixAuger, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbDoubleHelix, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbCoaxialHelixB, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbCoaxialHelix, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbIsoHelixSingle, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbAuger, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.HelixDoubleH1_0, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.HelixSingleH1_5, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.HelixDoubleH1_5, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.HelixSingleH1_0, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbAuger2Dview, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Gate3D, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GateSideView, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbFrame3D, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.KmFrame1, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbFrame, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbAnchor, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Auger2D, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbAnchorNoTopBar, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbGate3Db, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.KmFrame2, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Anchor2D, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbUZblades, 5, 6)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(32, 12)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(756, 426)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'PbAnchorStraight
        '
        Me.PbAnchorStraight.BackgroundImage = CType(resources.GetObject("PbAnchorStraight.BackgroundImage"), System.Drawing.Image)
        Me.PbAnchorStraight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbAnchorStraight.Location = New System.Drawing.Point(633, 183)
        Me.PbAnchorStraight.Name = "PbAnchorStraight"
        Me.PbAnchorStraight.Size = New System.Drawing.Size(120, 54)
        Me.PbAnchorStraight.TabIndex = 223
        Me.PbAnchorStraight.TabStop = False
        '
        'PbopenFrame
        '
        Me.PbopenFrame.BackgroundImage = CType(resources.GetObject("PbopenFrame.BackgroundImage"), System.Drawing.Image)
        Me.PbopenFrame.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbopenFrame.Location = New System.Drawing.Point(507, 183)
        Me.PbopenFrame.Name = "PbopenFrame"
        Me.PbopenFrame.Size = New System.Drawing.Size(120, 54)
        Me.PbopenFrame.TabIndex = 222
        Me.PbopenFrame.TabStop = False
        '
        'PbUbladeCCW
        '
        Me.PbUbladeCCW.BackgroundImage = CType(resources.GetObject("PbUbladeCCW.BackgroundImage"), System.Drawing.Image)
        Me.PbUbladeCCW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbUbladeCCW.Location = New System.Drawing.Point(129, 363)
        Me.PbUbladeCCW.Name = "PbUbladeCCW"
        Me.PbUbladeCCW.Size = New System.Drawing.Size(120, 54)
        Me.PbUbladeCCW.TabIndex = 221
        Me.PbUbladeCCW.TabStop = False
        '
        'PbZblade
        '
        Me.PbZblade.BackgroundImage = CType(resources.GetObject("PbZblade.BackgroundImage"), System.Drawing.Image)
        Me.PbZblade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbZblade.Location = New System.Drawing.Point(3, 363)
        Me.PbZblade.Name = "PbZblade"
        Me.PbZblade.Size = New System.Drawing.Size(120, 54)
        Me.PbZblade.TabIndex = 219
        Me.PbZblade.TabStop = False
        '
        'PbZbladeSmall
        '
        Me.PbZbladeSmall.BackgroundImage = CType(resources.GetObject("PbZbladeSmall.BackgroundImage"), System.Drawing.Image)
        Me.PbZbladeSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbZbladeSmall.Location = New System.Drawing.Point(255, 363)
        Me.PbZbladeSmall.Name = "PbZbladeSmall"
        Me.PbZbladeSmall.Size = New System.Drawing.Size(120, 54)
        Me.PbZbladeSmall.TabIndex = 218
        Me.PbZbladeSmall.TabStop = False
        '
        'PbUblade
        '
        Me.PbUblade.BackgroundImage = CType(resources.GetObject("PbUblade.BackgroundImage"), System.Drawing.Image)
        Me.PbUblade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbUblade.Location = New System.Drawing.Point(507, 363)
        Me.PbUblade.Name = "PbUblade"
        Me.PbUblade.Size = New System.Drawing.Size(120, 54)
        Me.PbUblade.TabIndex = 217
        Me.PbUblade.TabStop = False
        '
        'PbUbladeSmall
        '
        Me.PbUbladeSmall.BackgroundImage = CType(resources.GetObject("PbUbladeSmall.BackgroundImage"), System.Drawing.Image)
        Me.PbUbladeSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbUbladeSmall.Location = New System.Drawing.Point(381, 363)
        Me.PbUbladeSmall.Name = "PbUbladeSmall"
        Me.PbUbladeSmall.Size = New System.Drawing.Size(120, 54)
        Me.PbUbladeSmall.TabIndex = 216
        Me.PbUbladeSmall.TabStop = False
        '
        'PbDblHelixAuger
        '
        Me.PbDblHelixAuger.BackgroundImage = CType(resources.GetObject("PbDblHelixAuger.BackgroundImage"), System.Drawing.Image)
        Me.PbDblHelixAuger.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbDblHelixAuger.Location = New System.Drawing.Point(3, 3)
        Me.PbDblHelixAuger.Name = "PbDblHelixAuger"
        Me.PbDblHelixAuger.Size = New System.Drawing.Size(120, 54)
        Me.PbDblHelixAuger.TabIndex = 136
        Me.PbDblHelixAuger.TabStop = False
        '
        'PbDoubleHelix
        '
        Me.PbDoubleHelix.BackgroundImage = CType(resources.GetObject("PbDoubleHelix.BackgroundImage"), System.Drawing.Image)
        Me.PbDoubleHelix.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbDoubleHelix.Location = New System.Drawing.Point(129, 3)
        Me.PbDoubleHelix.Name = "PbDoubleHelix"
        Me.PbDoubleHelix.Size = New System.Drawing.Size(120, 54)
        Me.PbDoubleHelix.TabIndex = 135
        Me.PbDoubleHelix.TabStop = False
        '
        'PbCoaxialHelixB
        '
        Me.PbCoaxialHelixB.BackgroundImage = CType(resources.GetObject("PbCoaxialHelixB.BackgroundImage"), System.Drawing.Image)
        Me.PbCoaxialHelixB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbCoaxialHelixB.Location = New System.Drawing.Point(255, 3)
        Me.PbCoaxialHelixB.Name = "PbCoaxialHelixB"
        Me.PbCoaxialHelixB.Size = New System.Drawing.Size(120, 54)
        Me.PbCoaxialHelixB.TabIndex = 134
        Me.PbCoaxialHelixB.TabStop = False
        '
        'PbCoaxialHelix
        '
        Me.PbCoaxialHelix.BackgroundImage = CType(resources.GetObject("PbCoaxialHelix.BackgroundImage"), System.Drawing.Image)
        Me.PbCoaxialHelix.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbCoaxialHelix.Location = New System.Drawing.Point(381, 3)
        Me.PbCoaxialHelix.Name = "PbCoaxialHelix"
        Me.PbCoaxialHelix.Size = New System.Drawing.Size(120, 54)
        Me.PbCoaxialHelix.TabIndex = 133
        Me.PbCoaxialHelix.TabStop = False
        '
        'PbIsoHelixSingle
        '
        Me.PbIsoHelixSingle.BackgroundImage = CType(resources.GetObject("PbIsoHelixSingle.BackgroundImage"), System.Drawing.Image)
        Me.PbIsoHelixSingle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbIsoHelixSingle.Location = New System.Drawing.Point(507, 3)
        Me.PbIsoHelixSingle.Name = "PbIsoHelixSingle"
        Me.PbIsoHelixSingle.Size = New System.Drawing.Size(120, 54)
        Me.PbIsoHelixSingle.TabIndex = 137
        Me.PbIsoHelixSingle.TabStop = False
        '
        'PbAuger
        '
        Me.PbAuger.BackgroundImage = CType(resources.GetObject("PbAuger.BackgroundImage"), System.Drawing.Image)
        Me.PbAuger.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbAuger.Location = New System.Drawing.Point(3, 63)
        Me.PbAuger.Name = "PbAuger"
        Me.PbAuger.Size = New System.Drawing.Size(120, 54)
        Me.PbAuger.TabIndex = 187
        Me.PbAuger.TabStop = False
        '
        'HelixDoubleH1_0
        '
        Me.HelixDoubleH1_0.BackgroundImage = CType(resources.GetObject("HelixDoubleH1_0.BackgroundImage"), System.Drawing.Image)
        Me.HelixDoubleH1_0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.HelixDoubleH1_0.Location = New System.Drawing.Point(129, 63)
        Me.HelixDoubleH1_0.Name = "HelixDoubleH1_0"
        Me.HelixDoubleH1_0.Size = New System.Drawing.Size(120, 54)
        Me.HelixDoubleH1_0.TabIndex = 190
        Me.HelixDoubleH1_0.TabStop = False
        '
        'HelixSingleH1_5
        '
        Me.HelixSingleH1_5.BackgroundImage = CType(resources.GetObject("HelixSingleH1_5.BackgroundImage"), System.Drawing.Image)
        Me.HelixSingleH1_5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.HelixSingleH1_5.Location = New System.Drawing.Point(255, 63)
        Me.HelixSingleH1_5.Name = "HelixSingleH1_5"
        Me.HelixSingleH1_5.Size = New System.Drawing.Size(120, 54)
        Me.HelixSingleH1_5.TabIndex = 191
        Me.HelixSingleH1_5.TabStop = False
        '
        'HelixDoubleH1_5
        '
        Me.HelixDoubleH1_5.BackgroundImage = CType(resources.GetObject("HelixDoubleH1_5.BackgroundImage"), System.Drawing.Image)
        Me.HelixDoubleH1_5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.HelixDoubleH1_5.Location = New System.Drawing.Point(381, 63)
        Me.HelixDoubleH1_5.Name = "HelixDoubleH1_5"
        Me.HelixDoubleH1_5.Size = New System.Drawing.Size(120, 54)
        Me.HelixDoubleH1_5.TabIndex = 189
        Me.HelixDoubleH1_5.TabStop = False
        '
        'HelixSingleH1_0
        '
        Me.HelixSingleH1_0.BackgroundImage = CType(resources.GetObject("HelixSingleH1_0.BackgroundImage"), System.Drawing.Image)
        Me.HelixSingleH1_0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.HelixSingleH1_0.Location = New System.Drawing.Point(507, 63)
        Me.HelixSingleH1_0.Name = "HelixSingleH1_0"
        Me.HelixSingleH1_0.Size = New System.Drawing.Size(120, 54)
        Me.HelixSingleH1_0.TabIndex = 192
        Me.HelixSingleH1_0.TabStop = False
        '
        'PbAuger2Dview
        '
        Me.PbAuger2Dview.BackgroundImage = CType(resources.GetObject("PbAuger2Dview.BackgroundImage"), System.Drawing.Image)
        Me.PbAuger2Dview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbAuger2Dview.Location = New System.Drawing.Point(633, 3)
        Me.PbAuger2Dview.Name = "PbAuger2Dview"
        Me.PbAuger2Dview.Size = New System.Drawing.Size(120, 54)
        Me.PbAuger2Dview.TabIndex = 188
        Me.PbAuger2Dview.TabStop = False
        '
        'Gate3D
        '
        Me.Gate3D.BackgroundImage = CType(resources.GetObject("Gate3D.BackgroundImage"), System.Drawing.Image)
        Me.Gate3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Gate3D.Location = New System.Drawing.Point(633, 63)
        Me.Gate3D.Name = "Gate3D"
        Me.Gate3D.Size = New System.Drawing.Size(120, 54)
        Me.Gate3D.TabIndex = 208
        Me.Gate3D.TabStop = False
        '
        'GateSideView
        '
        Me.GateSideView.BackgroundImage = CType(resources.GetObject("GateSideView.BackgroundImage"), System.Drawing.Image)
        Me.GateSideView.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GateSideView.Location = New System.Drawing.Point(633, 123)
        Me.GateSideView.Name = "GateSideView"
        Me.GateSideView.Size = New System.Drawing.Size(120, 54)
        Me.GateSideView.TabIndex = 207
        Me.GateSideView.TabStop = False
        '
        'PbFrame3D
        '
        Me.PbFrame3D.BackgroundImage = CType(resources.GetObject("PbFrame3D.BackgroundImage"), System.Drawing.Image)
        Me.PbFrame3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbFrame3D.Location = New System.Drawing.Point(507, 123)
        Me.PbFrame3D.Name = "PbFrame3D"
        Me.PbFrame3D.Size = New System.Drawing.Size(120, 54)
        Me.PbFrame3D.TabIndex = 210
        Me.PbFrame3D.TabStop = False
        '
        'KmFrame1
        '
        Me.KmFrame1.BackgroundImage = CType(resources.GetObject("KmFrame1.BackgroundImage"), System.Drawing.Image)
        Me.KmFrame1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.KmFrame1.Location = New System.Drawing.Point(381, 123)
        Me.KmFrame1.Name = "KmFrame1"
        Me.KmFrame1.Size = New System.Drawing.Size(120, 54)
        Me.KmFrame1.TabIndex = 211
        Me.KmFrame1.TabStop = False
        '
        'PbFrame
        '
        Me.PbFrame.BackgroundImage = CType(resources.GetObject("PbFrame.BackgroundImage"), System.Drawing.Image)
        Me.PbFrame.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbFrame.Location = New System.Drawing.Point(255, 123)
        Me.PbFrame.Name = "PbFrame"
        Me.PbFrame.Size = New System.Drawing.Size(120, 54)
        Me.PbFrame.TabIndex = 206
        Me.PbFrame.TabStop = False
        '
        'PbAnchor
        '
        Me.PbAnchor.BackgroundImage = CType(resources.GetObject("PbAnchor.BackgroundImage"), System.Drawing.Image)
        Me.PbAnchor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbAnchor.Location = New System.Drawing.Point(129, 123)
        Me.PbAnchor.Name = "PbAnchor"
        Me.PbAnchor.Size = New System.Drawing.Size(120, 54)
        Me.PbAnchor.TabIndex = 205
        Me.PbAnchor.TabStop = False
        '
        'Auger2D
        '
        Me.Auger2D.BackgroundImage = CType(resources.GetObject("Auger2D.BackgroundImage"), System.Drawing.Image)
        Me.Auger2D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Auger2D.Location = New System.Drawing.Point(3, 123)
        Me.Auger2D.Name = "Auger2D"
        Me.Auger2D.Size = New System.Drawing.Size(120, 54)
        Me.Auger2D.TabIndex = 209
        Me.Auger2D.TabStop = False
        '
        'PbAnchorNoTopBar
        '
        Me.PbAnchorNoTopBar.BackgroundImage = CType(resources.GetObject("PbAnchorNoTopBar.BackgroundImage"), System.Drawing.Image)
        Me.PbAnchorNoTopBar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbAnchorNoTopBar.Location = New System.Drawing.Point(3, 183)
        Me.PbAnchorNoTopBar.Name = "PbAnchorNoTopBar"
        Me.PbAnchorNoTopBar.Size = New System.Drawing.Size(120, 54)
        Me.PbAnchorNoTopBar.TabIndex = 215
        Me.PbAnchorNoTopBar.TabStop = False
        '
        'PbGate3Db
        '
        Me.PbGate3Db.BackgroundImage = CType(resources.GetObject("PbGate3Db.BackgroundImage"), System.Drawing.Image)
        Me.PbGate3Db.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbGate3Db.Location = New System.Drawing.Point(129, 183)
        Me.PbGate3Db.Name = "PbGate3Db"
        Me.PbGate3Db.Size = New System.Drawing.Size(120, 54)
        Me.PbGate3Db.TabIndex = 214
        Me.PbGate3Db.TabStop = False
        '
        'KmFrame2
        '
        Me.KmFrame2.BackgroundImage = CType(resources.GetObject("KmFrame2.BackgroundImage"), System.Drawing.Image)
        Me.KmFrame2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.KmFrame2.Location = New System.Drawing.Point(255, 183)
        Me.KmFrame2.Name = "KmFrame2"
        Me.KmFrame2.Size = New System.Drawing.Size(120, 54)
        Me.KmFrame2.TabIndex = 212
        Me.KmFrame2.TabStop = False
        '
        'Anchor2D
        '
        Me.Anchor2D.BackgroundImage = CType(resources.GetObject("Anchor2D.BackgroundImage"), System.Drawing.Image)
        Me.Anchor2D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Anchor2D.Location = New System.Drawing.Point(381, 183)
        Me.Anchor2D.Name = "Anchor2D"
        Me.Anchor2D.Size = New System.Drawing.Size(120, 54)
        Me.Anchor2D.TabIndex = 213
        Me.Anchor2D.TabStop = False
        '
        'PbUZblades
        '
        Me.PbUZblades.BackgroundImage = CType(resources.GetObject("PbUZblades.BackgroundImage"), System.Drawing.Image)
        Me.PbUZblades.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbUZblades.Location = New System.Drawing.Point(633, 363)
        Me.PbUZblades.Name = "PbUZblades"
        Me.PbUZblades.Size = New System.Drawing.Size(120, 54)
        Me.PbUZblades.TabIndex = 220
        Me.PbUZblades.TabStop = False
        '
        'PbHelixSegmented
        '
        Me.PbHelixSegmented.BackgroundImage = CType(resources.GetObject("PbHelixSegmented.BackgroundImage"), System.Drawing.Image)
        Me.PbHelixSegmented.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbHelixSegmented.Location = New System.Drawing.Point(3, 243)
        Me.PbHelixSegmented.Name = "PbHelixSegmented"
        Me.PbHelixSegmented.Size = New System.Drawing.Size(120, 54)
        Me.PbHelixSegmented.TabIndex = 224
        Me.PbHelixSegmented.TabStop = False
        '
        'PbHelixSegmentedSmall
        '
        Me.PbHelixSegmentedSmall.BackgroundImage = CType(resources.GetObject("PbHelixSegmentedSmall.BackgroundImage"), System.Drawing.Image)
        Me.PbHelixSegmentedSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PbHelixSegmentedSmall.Location = New System.Drawing.Point(129, 243)
        Me.PbHelixSegmentedSmall.Name = "PbHelixSegmentedSmall"
        Me.PbHelixSegmentedSmall.Size = New System.Drawing.Size(120, 54)
        Me.PbHelixSegmentedSmall.TabIndex = 225
        Me.PbHelixSegmentedSmall.TabStop = False
        '
        'KM_Sprites_Viscous
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "KM_Sprites_Viscous"
        Me.Text = "KM_Sprites_Viscous"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.PbAnchorStraight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbopenFrame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbUbladeCCW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbZblade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbZbladeSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbUblade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbUbladeSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbDblHelixAuger, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbDoubleHelix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbCoaxialHelixB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbCoaxialHelix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbIsoHelixSingle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbAuger, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HelixDoubleH1_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HelixSingleH1_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HelixDoubleH1_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HelixSingleH1_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbAuger2Dview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gate3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GateSideView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbFrame3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KmFrame1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbFrame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbAnchor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Auger2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbAnchorNoTopBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbGate3Db, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KmFrame2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Anchor2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbUZblades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbHelixSegmented, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbHelixSegmentedSmall, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PbDblHelixAuger As PictureBox
    Friend WithEvents PbIsoHelixSingle As PictureBox
    Friend WithEvents PbDoubleHelix As PictureBox
    Friend WithEvents PbCoaxialHelixB As PictureBox
    Friend WithEvents PbCoaxialHelix As PictureBox
    Friend WithEvents PbAuger As PictureBox
    Friend WithEvents PbAuger2Dview As PictureBox
    Friend WithEvents HelixDoubleH1_5 As PictureBox
    Friend WithEvents HelixSingleH1_5 As PictureBox
    Friend WithEvents HelixDoubleH1_0 As PictureBox
    Friend WithEvents HelixSingleH1_0 As PictureBox
    Friend WithEvents PbAnchor As PictureBox
    Friend WithEvents PbFrame As PictureBox
    Friend WithEvents Gate3D As PictureBox
    Friend WithEvents GateSideView As PictureBox
    Friend WithEvents PbFrame3D As PictureBox
    Friend WithEvents Auger2D As PictureBox
    Friend WithEvents KmFrame2 As PictureBox
    Friend WithEvents KmFrame1 As PictureBox
    Friend WithEvents Anchor2D As PictureBox
    Friend WithEvents PbGate3Db As PictureBox
    Friend WithEvents PbAnchorNoTopBar As PictureBox
    Friend WithEvents PbZblade As PictureBox
    Friend WithEvents PbZbladeSmall As PictureBox
    Friend WithEvents PbUblade As PictureBox
    Friend WithEvents PbUbladeSmall As PictureBox
    Friend WithEvents PbUZblades As PictureBox
    Friend WithEvents PbUbladeCCW As PictureBox
    Friend WithEvents PbopenFrame As PictureBox
    Friend WithEvents PbAnchorStraight As PictureBox
    Friend WithEvents PbHelixSegmentedSmall As PictureBox
    Friend WithEvents PbHelixSegmented As PictureBox
End Class
