<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sprites_Arrows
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
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Sprites_Arrows))
        Me.PbEmpty = New System.Windows.Forms.PictureBox()
        Me.PbArrowBuffer = New System.Windows.Forms.PictureBox()
        Me.PbArrow120 = New System.Windows.Forms.PictureBox()
        Me.PbArrow115 = New System.Windows.Forms.PictureBox()
        Me.PbArrow110 = New System.Windows.Forms.PictureBox()
        Me.PbArrow105 = New System.Windows.Forms.PictureBox()
        Me.PbArrow100 = New System.Windows.Forms.PictureBox()
        Me.PbArrow095 = New System.Windows.Forms.PictureBox()
        Me.PbArrow090 = New System.Windows.Forms.PictureBox()
        Me.PbArrow085 = New System.Windows.Forms.PictureBox()
        Me.PbArrow080 = New System.Windows.Forms.PictureBox()
        Me.PbArrow075 = New System.Windows.Forms.PictureBox()
        Me.PbArrow070 = New System.Windows.Forms.PictureBox()
        Me.PbArrow065 = New System.Windows.Forms.PictureBox()
        Me.PbArrow060 = New System.Windows.Forms.PictureBox()
        Me.PbArrow055 = New System.Windows.Forms.PictureBox()
        Me.PbArrow050 = New System.Windows.Forms.PictureBox()
        Me.PbArrow045 = New System.Windows.Forms.PictureBox()
        Me.PbArrow040 = New System.Windows.Forms.PictureBox()
        Me.PbArrow035 = New System.Windows.Forms.PictureBox()
        Me.PbArrow030 = New System.Windows.Forms.PictureBox()
        Me.PbArrow020 = New System.Windows.Forms.PictureBox()
        Me.PbArrow000 = New System.Windows.Forms.PictureBox()
        Me.PbArrow005 = New System.Windows.Forms.PictureBox()
        Me.PbArrow010 = New System.Windows.Forms.PictureBox()
        Me.PbArrow015 = New System.Windows.Forms.PictureBox()
        Me.PbArrow025 = New System.Windows.Forms.PictureBox()
        Me.PbArrow125 = New System.Windows.Forms.PictureBox()
        Me.PbArrow130 = New System.Windows.Forms.PictureBox()
        Me.PbArrow135 = New System.Windows.Forms.PictureBox()
        Me.PbArrow140 = New System.Windows.Forms.PictureBox()
        Me.PbArrow145 = New System.Windows.Forms.PictureBox()
        Me.PbArrow150 = New System.Windows.Forms.PictureBox()
        Me.PbArrow155 = New System.Windows.Forms.PictureBox()
        Me.PbArrow160 = New System.Windows.Forms.PictureBox()
        Me.PbArrow165 = New System.Windows.Forms.PictureBox()
        Me.PbArrow170 = New System.Windows.Forms.PictureBox()
        Me.PbArrow175 = New System.Windows.Forms.PictureBox()
        Me.PbArrow180 = New System.Windows.Forms.PictureBox()
        Me.PbArrow185 = New System.Windows.Forms.PictureBox()
        Me.PbArrow190 = New System.Windows.Forms.PictureBox()
        Me.PbArrow195 = New System.Windows.Forms.PictureBox()
        Me.PbArrow200 = New System.Windows.Forms.PictureBox()
        Me.PbArrow205 = New System.Windows.Forms.PictureBox()
        Me.PbArrow210 = New System.Windows.Forms.PictureBox()
        Me.PbArrow215 = New System.Windows.Forms.PictureBox()
        Me.PbArrow220 = New System.Windows.Forms.PictureBox()
        Me.PbArrow225 = New System.Windows.Forms.PictureBox()
        Me.PbArrow230 = New System.Windows.Forms.PictureBox()
        Me.PbArrow235 = New System.Windows.Forms.PictureBox()
        Me.PbArrow240 = New System.Windows.Forms.PictureBox()
        Me.PbArrow245 = New System.Windows.Forms.PictureBox()
        Me.PbArrow250 = New System.Windows.Forms.PictureBox()
        Me.PbArrow255 = New System.Windows.Forms.PictureBox()
        Me.PbArrow260 = New System.Windows.Forms.PictureBox()
        Me.PbArrow265 = New System.Windows.Forms.PictureBox()
        Me.PbArrow270 = New System.Windows.Forms.PictureBox()
        Me.PbArrow275 = New System.Windows.Forms.PictureBox()
        Me.PbArrow280 = New System.Windows.Forms.PictureBox()
        Me.PbArrow285 = New System.Windows.Forms.PictureBox()
        Me.PbArrow290 = New System.Windows.Forms.PictureBox()
        Me.PbArrow295 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PbArrow300 = New System.Windows.Forms.PictureBox()
        Me.PbArrow305 = New System.Windows.Forms.PictureBox()
        Me.PbArrow310 = New System.Windows.Forms.PictureBox()
        Me.PbArrow315 = New System.Windows.Forms.PictureBox()
        Me.PbArrow320 = New System.Windows.Forms.PictureBox()
        Me.PbArrow325 = New System.Windows.Forms.PictureBox()
        Me.PbArrow330 = New System.Windows.Forms.PictureBox()
        Me.PbArrow335 = New System.Windows.Forms.PictureBox()
        Me.PbArrow340 = New System.Windows.Forms.PictureBox()
        Me.PbArrow345 = New System.Windows.Forms.PictureBox()
        Me.PbArrow350 = New System.Windows.Forms.PictureBox()
        Me.PbArrow355 = New System.Windows.Forms.PictureBox()
        Me.PbArrow360 = New System.Windows.Forms.PictureBox()
        CType(Me.PbEmpty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrowBuffer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow120, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow115, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow110, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow105, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow095, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow090, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow085, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow080, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow075, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow070, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow065, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow060, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow055, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow050, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow045, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow040, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow035, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow030, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow020, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow005, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow010, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow015, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow025, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow125, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow130, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow135, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow140, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow145, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow150, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow155, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow160, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow165, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow170, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow175, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow180, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow185, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow190, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow195, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow200, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow205, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow210, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow215, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow220, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow225, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow230, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow235, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow240, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow245, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow250, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow255, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow260, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow265, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow270, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow275, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow280, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow285, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow290, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow295, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PbArrow300, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow305, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow310, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow315, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow320, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow325, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow330, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow335, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow340, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow345, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow350, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow355, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbArrow360, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PbEmpty
        '
        Me.PbEmpty.BackgroundImage = CType(resources.GetObject("PbEmpty.BackgroundImage"), System.Drawing.Image)
        Me.PbEmpty.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbEmpty.Location = New System.Drawing.Point(1193, 591)
        Me.PbEmpty.Name = "PbEmpty"
        Me.PbEmpty.Size = New System.Drawing.Size(113, 94)
        Me.PbEmpty.TabIndex = 24
        Me.PbEmpty.TabStop = False
        '
        'PbArrowBuffer
        '
        Me.PbArrowBuffer.BackgroundImage = CType(resources.GetObject("PbArrowBuffer.BackgroundImage"), System.Drawing.Image)
        Me.PbArrowBuffer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrowBuffer.Location = New System.Drawing.Point(1312, 591)
        Me.PbArrowBuffer.Name = "PbArrowBuffer"
        Me.PbArrowBuffer.Size = New System.Drawing.Size(120, 94)
        Me.PbArrowBuffer.TabIndex = 23
        Me.PbArrowBuffer.TabStop = False
        '
        'PbArrow120
        '
        Me.PbArrow120.BackgroundImage = CType(resources.GetObject("PbArrow120.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow120.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow120.Location = New System.Drawing.Point(3, 199)
        Me.PbArrow120.Name = "PbArrow120"
        Me.PbArrow120.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow120.TabIndex = 22
        Me.PbArrow120.TabStop = False
        '
        'PbArrow115
        '
        Me.PbArrow115.BackgroundImage = CType(resources.GetObject("PbArrow115.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow115.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow115.Location = New System.Drawing.Point(1312, 101)
        Me.PbArrow115.Name = "PbArrow115"
        Me.PbArrow115.Size = New System.Drawing.Size(120, 92)
        Me.PbArrow115.TabIndex = 21
        Me.PbArrow115.TabStop = False
        '
        'PbArrow110
        '
        Me.PbArrow110.BackgroundImage = CType(resources.GetObject("PbArrow110.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow110.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow110.Location = New System.Drawing.Point(1193, 101)
        Me.PbArrow110.Name = "PbArrow110"
        Me.PbArrow110.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow110.TabIndex = 20
        Me.PbArrow110.TabStop = False
        '
        'PbArrow105
        '
        Me.PbArrow105.BackgroundImage = CType(resources.GetObject("PbArrow105.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow105.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow105.Location = New System.Drawing.Point(1074, 101)
        Me.PbArrow105.Name = "PbArrow105"
        Me.PbArrow105.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow105.TabIndex = 32
        Me.PbArrow105.TabStop = False
        '
        'PbArrow100
        '
        Me.PbArrow100.BackgroundImage = CType(resources.GetObject("PbArrow100.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow100.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow100.Location = New System.Drawing.Point(955, 101)
        Me.PbArrow100.Name = "PbArrow100"
        Me.PbArrow100.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow100.TabIndex = 19
        Me.PbArrow100.TabStop = False
        '
        'PbArrow095
        '
        Me.PbArrow095.BackgroundImage = CType(resources.GetObject("PbArrow095.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow095.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow095.Location = New System.Drawing.Point(836, 101)
        Me.PbArrow095.Name = "PbArrow095"
        Me.PbArrow095.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow095.TabIndex = 31
        Me.PbArrow095.TabStop = False
        '
        'PbArrow090
        '
        Me.PbArrow090.BackgroundImage = CType(resources.GetObject("PbArrow090.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow090.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow090.Location = New System.Drawing.Point(717, 101)
        Me.PbArrow090.Name = "PbArrow090"
        Me.PbArrow090.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow090.TabIndex = 18
        Me.PbArrow090.TabStop = False
        '
        'PbArrow085
        '
        Me.PbArrow085.BackgroundImage = CType(resources.GetObject("PbArrow085.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow085.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow085.Location = New System.Drawing.Point(598, 101)
        Me.PbArrow085.Name = "PbArrow085"
        Me.PbArrow085.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow085.TabIndex = 30
        Me.PbArrow085.TabStop = False
        '
        'PbArrow080
        '
        Me.PbArrow080.BackgroundImage = CType(resources.GetObject("PbArrow080.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow080.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow080.Location = New System.Drawing.Point(479, 101)
        Me.PbArrow080.Name = "PbArrow080"
        Me.PbArrow080.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow080.TabIndex = 17
        Me.PbArrow080.TabStop = False
        '
        'PbArrow075
        '
        Me.PbArrow075.BackgroundImage = CType(resources.GetObject("PbArrow075.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow075.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow075.Location = New System.Drawing.Point(360, 101)
        Me.PbArrow075.Name = "PbArrow075"
        Me.PbArrow075.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow075.TabIndex = 29
        Me.PbArrow075.TabStop = False
        '
        'PbArrow070
        '
        Me.PbArrow070.BackgroundImage = CType(resources.GetObject("PbArrow070.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow070.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow070.Location = New System.Drawing.Point(241, 101)
        Me.PbArrow070.Name = "PbArrow070"
        Me.PbArrow070.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow070.TabIndex = 16
        Me.PbArrow070.TabStop = False
        '
        'PbArrow065
        '
        Me.PbArrow065.BackgroundImage = CType(resources.GetObject("PbArrow065.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow065.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow065.Location = New System.Drawing.Point(122, 101)
        Me.PbArrow065.Name = "PbArrow065"
        Me.PbArrow065.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow065.TabIndex = 15
        Me.PbArrow065.TabStop = False
        '
        'PbArrow060
        '
        Me.PbArrow060.BackgroundImage = CType(resources.GetObject("PbArrow060.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow060.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow060.Location = New System.Drawing.Point(3, 101)
        Me.PbArrow060.Name = "PbArrow060"
        Me.PbArrow060.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow060.TabIndex = 14
        Me.PbArrow060.TabStop = False
        '
        'PbArrow055
        '
        Me.PbArrow055.BackgroundImage = CType(resources.GetObject("PbArrow055.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow055.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow055.Location = New System.Drawing.Point(1312, 3)
        Me.PbArrow055.Name = "PbArrow055"
        Me.PbArrow055.Size = New System.Drawing.Size(120, 92)
        Me.PbArrow055.TabIndex = 13
        Me.PbArrow055.TabStop = False
        '
        'PbArrow050
        '
        Me.PbArrow050.BackgroundImage = CType(resources.GetObject("PbArrow050.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow050.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow050.Location = New System.Drawing.Point(1193, 3)
        Me.PbArrow050.Name = "PbArrow050"
        Me.PbArrow050.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow050.TabIndex = 12
        Me.PbArrow050.TabStop = False
        '
        'PbArrow045
        '
        Me.PbArrow045.BackgroundImage = CType(resources.GetObject("PbArrow045.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow045.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow045.Location = New System.Drawing.Point(1074, 3)
        Me.PbArrow045.Name = "PbArrow045"
        Me.PbArrow045.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow045.TabIndex = 28
        Me.PbArrow045.TabStop = False
        '
        'PbArrow040
        '
        Me.PbArrow040.BackgroundImage = CType(resources.GetObject("PbArrow040.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow040.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow040.Location = New System.Drawing.Point(955, 3)
        Me.PbArrow040.Name = "PbArrow040"
        Me.PbArrow040.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow040.TabIndex = 11
        Me.PbArrow040.TabStop = False
        '
        'PbArrow035
        '
        Me.PbArrow035.BackgroundImage = CType(resources.GetObject("PbArrow035.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow035.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow035.Location = New System.Drawing.Point(836, 3)
        Me.PbArrow035.Name = "PbArrow035"
        Me.PbArrow035.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow035.TabIndex = 27
        Me.PbArrow035.TabStop = False
        '
        'PbArrow030
        '
        Me.PbArrow030.BackgroundImage = CType(resources.GetObject("PbArrow030.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow030.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow030.Location = New System.Drawing.Point(717, 3)
        Me.PbArrow030.Name = "PbArrow030"
        Me.PbArrow030.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow030.TabIndex = 10
        Me.PbArrow030.TabStop = False
        '
        'PbArrow020
        '
        Me.PbArrow020.BackgroundImage = CType(resources.GetObject("PbArrow020.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow020.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow020.Location = New System.Drawing.Point(479, 3)
        Me.PbArrow020.Name = "PbArrow020"
        Me.PbArrow020.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow020.TabIndex = 9
        Me.PbArrow020.TabStop = False
        '
        'PbArrow000
        '
        Me.PbArrow000.BackgroundImage = CType(resources.GetObject("PbArrow000.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow000.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow000.Location = New System.Drawing.Point(3, 3)
        Me.PbArrow000.Name = "PbArrow000"
        Me.PbArrow000.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow000.TabIndex = 6
        Me.PbArrow000.TabStop = False
        '
        'PbArrow005
        '
        Me.PbArrow005.BackgroundImage = CType(resources.GetObject("PbArrow005.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow005.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow005.Location = New System.Drawing.Point(122, 3)
        Me.PbArrow005.Name = "PbArrow005"
        Me.PbArrow005.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow005.TabIndex = 7
        Me.PbArrow005.TabStop = False
        '
        'PbArrow010
        '
        Me.PbArrow010.BackgroundImage = CType(resources.GetObject("PbArrow010.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow010.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow010.Location = New System.Drawing.Point(241, 3)
        Me.PbArrow010.Name = "PbArrow010"
        Me.PbArrow010.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow010.TabIndex = 8
        Me.PbArrow010.TabStop = False
        '
        'PbArrow015
        '
        Me.PbArrow015.BackgroundImage = CType(resources.GetObject("PbArrow015.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow015.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow015.Location = New System.Drawing.Point(360, 3)
        Me.PbArrow015.Name = "PbArrow015"
        Me.PbArrow015.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow015.TabIndex = 25
        Me.PbArrow015.TabStop = False
        '
        'PbArrow025
        '
        Me.PbArrow025.BackgroundImage = CType(resources.GetObject("PbArrow025.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow025.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow025.Location = New System.Drawing.Point(598, 3)
        Me.PbArrow025.Name = "PbArrow025"
        Me.PbArrow025.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow025.TabIndex = 26
        Me.PbArrow025.TabStop = False
        '
        'PbArrow125
        '
        Me.PbArrow125.BackgroundImage = CType(resources.GetObject("PbArrow125.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow125.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow125.Location = New System.Drawing.Point(122, 199)
        Me.PbArrow125.Name = "PbArrow125"
        Me.PbArrow125.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow125.TabIndex = 33
        Me.PbArrow125.TabStop = False
        '
        'PbArrow130
        '
        Me.PbArrow130.BackgroundImage = CType(resources.GetObject("PbArrow130.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow130.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow130.Location = New System.Drawing.Point(241, 199)
        Me.PbArrow130.Name = "PbArrow130"
        Me.PbArrow130.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow130.TabIndex = 34
        Me.PbArrow130.TabStop = False
        '
        'PbArrow135
        '
        Me.PbArrow135.BackgroundImage = CType(resources.GetObject("PbArrow135.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow135.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow135.Location = New System.Drawing.Point(360, 199)
        Me.PbArrow135.Name = "PbArrow135"
        Me.PbArrow135.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow135.TabIndex = 35
        Me.PbArrow135.TabStop = False
        '
        'PbArrow140
        '
        Me.PbArrow140.BackgroundImage = CType(resources.GetObject("PbArrow140.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow140.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow140.Location = New System.Drawing.Point(479, 199)
        Me.PbArrow140.Name = "PbArrow140"
        Me.PbArrow140.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow140.TabIndex = 36
        Me.PbArrow140.TabStop = False
        '
        'PbArrow145
        '
        Me.PbArrow145.BackgroundImage = CType(resources.GetObject("PbArrow145.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow145.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow145.Location = New System.Drawing.Point(598, 199)
        Me.PbArrow145.Name = "PbArrow145"
        Me.PbArrow145.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow145.TabIndex = 37
        Me.PbArrow145.TabStop = False
        '
        'PbArrow150
        '
        Me.PbArrow150.BackgroundImage = CType(resources.GetObject("PbArrow150.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow150.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow150.Location = New System.Drawing.Point(717, 199)
        Me.PbArrow150.Name = "PbArrow150"
        Me.PbArrow150.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow150.TabIndex = 38
        Me.PbArrow150.TabStop = False
        '
        'PbArrow155
        '
        Me.PbArrow155.BackgroundImage = CType(resources.GetObject("PbArrow155.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow155.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow155.Location = New System.Drawing.Point(836, 199)
        Me.PbArrow155.Name = "PbArrow155"
        Me.PbArrow155.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow155.TabIndex = 39
        Me.PbArrow155.TabStop = False
        '
        'PbArrow160
        '
        Me.PbArrow160.BackgroundImage = CType(resources.GetObject("PbArrow160.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow160.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow160.Location = New System.Drawing.Point(955, 199)
        Me.PbArrow160.Name = "PbArrow160"
        Me.PbArrow160.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow160.TabIndex = 40
        Me.PbArrow160.TabStop = False
        '
        'PbArrow165
        '
        Me.PbArrow165.BackgroundImage = CType(resources.GetObject("PbArrow165.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow165.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow165.Location = New System.Drawing.Point(1074, 199)
        Me.PbArrow165.Name = "PbArrow165"
        Me.PbArrow165.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow165.TabIndex = 41
        Me.PbArrow165.TabStop = False
        '
        'PbArrow170
        '
        Me.PbArrow170.BackgroundImage = CType(resources.GetObject("PbArrow170.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow170.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow170.Location = New System.Drawing.Point(1193, 199)
        Me.PbArrow170.Name = "PbArrow170"
        Me.PbArrow170.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow170.TabIndex = 42
        Me.PbArrow170.TabStop = False
        '
        'PbArrow175
        '
        Me.PbArrow175.BackgroundImage = CType(resources.GetObject("PbArrow175.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow175.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow175.Location = New System.Drawing.Point(1312, 199)
        Me.PbArrow175.Name = "PbArrow175"
        Me.PbArrow175.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow175.TabIndex = 43
        Me.PbArrow175.TabStop = False
        '
        'PbArrow180
        '
        Me.PbArrow180.BackgroundImage = CType(resources.GetObject("PbArrow180.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow180.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow180.Location = New System.Drawing.Point(3, 297)
        Me.PbArrow180.Name = "PbArrow180"
        Me.PbArrow180.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow180.TabIndex = 44
        Me.PbArrow180.TabStop = False
        '
        'PbArrow185
        '
        Me.PbArrow185.BackgroundImage = CType(resources.GetObject("PbArrow185.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow185.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow185.Location = New System.Drawing.Point(122, 297)
        Me.PbArrow185.Name = "PbArrow185"
        Me.PbArrow185.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow185.TabIndex = 45
        Me.PbArrow185.TabStop = False
        '
        'PbArrow190
        '
        Me.PbArrow190.BackgroundImage = CType(resources.GetObject("PbArrow190.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow190.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow190.Location = New System.Drawing.Point(241, 297)
        Me.PbArrow190.Name = "PbArrow190"
        Me.PbArrow190.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow190.TabIndex = 46
        Me.PbArrow190.TabStop = False
        '
        'PbArrow195
        '
        Me.PbArrow195.BackgroundImage = CType(resources.GetObject("PbArrow195.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow195.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow195.Location = New System.Drawing.Point(360, 297)
        Me.PbArrow195.Name = "PbArrow195"
        Me.PbArrow195.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow195.TabIndex = 47
        Me.PbArrow195.TabStop = False
        '
        'PbArrow200
        '
        Me.PbArrow200.BackgroundImage = CType(resources.GetObject("PbArrow200.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow200.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow200.Location = New System.Drawing.Point(479, 297)
        Me.PbArrow200.Name = "PbArrow200"
        Me.PbArrow200.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow200.TabIndex = 48
        Me.PbArrow200.TabStop = False
        '
        'PbArrow205
        '
        Me.PbArrow205.BackgroundImage = CType(resources.GetObject("PbArrow205.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow205.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow205.Location = New System.Drawing.Point(598, 297)
        Me.PbArrow205.Name = "PbArrow205"
        Me.PbArrow205.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow205.TabIndex = 49
        Me.PbArrow205.TabStop = False
        '
        'PbArrow210
        '
        Me.PbArrow210.BackgroundImage = CType(resources.GetObject("PbArrow210.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow210.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow210.Location = New System.Drawing.Point(717, 297)
        Me.PbArrow210.Name = "PbArrow210"
        Me.PbArrow210.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow210.TabIndex = 50
        Me.PbArrow210.TabStop = False
        '
        'PbArrow215
        '
        Me.PbArrow215.BackgroundImage = CType(resources.GetObject("PbArrow215.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow215.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow215.Location = New System.Drawing.Point(836, 297)
        Me.PbArrow215.Name = "PbArrow215"
        Me.PbArrow215.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow215.TabIndex = 51
        Me.PbArrow215.TabStop = False
        '
        'PbArrow220
        '
        Me.PbArrow220.BackgroundImage = CType(resources.GetObject("PbArrow220.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow220.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow220.Location = New System.Drawing.Point(955, 297)
        Me.PbArrow220.Name = "PbArrow220"
        Me.PbArrow220.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow220.TabIndex = 52
        Me.PbArrow220.TabStop = False
        '
        'PbArrow225
        '
        Me.PbArrow225.BackgroundImage = CType(resources.GetObject("PbArrow225.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow225.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow225.Location = New System.Drawing.Point(1074, 297)
        Me.PbArrow225.Name = "PbArrow225"
        Me.PbArrow225.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow225.TabIndex = 53
        Me.PbArrow225.TabStop = False
        '
        'PbArrow230
        '
        Me.PbArrow230.BackgroundImage = CType(resources.GetObject("PbArrow230.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow230.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow230.Location = New System.Drawing.Point(1193, 297)
        Me.PbArrow230.Name = "PbArrow230"
        Me.PbArrow230.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow230.TabIndex = 54
        Me.PbArrow230.TabStop = False
        '
        'PbArrow235
        '
        Me.PbArrow235.BackgroundImage = CType(resources.GetObject("PbArrow235.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow235.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow235.Location = New System.Drawing.Point(1312, 297)
        Me.PbArrow235.Name = "PbArrow235"
        Me.PbArrow235.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow235.TabIndex = 55
        Me.PbArrow235.TabStop = False
        '
        'PbArrow240
        '
        Me.PbArrow240.BackgroundImage = CType(resources.GetObject("PbArrow240.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow240.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow240.Location = New System.Drawing.Point(3, 395)
        Me.PbArrow240.Name = "PbArrow240"
        Me.PbArrow240.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow240.TabIndex = 56
        Me.PbArrow240.TabStop = False
        '
        'PbArrow245
        '
        Me.PbArrow245.BackgroundImage = CType(resources.GetObject("PbArrow245.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow245.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow245.Location = New System.Drawing.Point(122, 395)
        Me.PbArrow245.Name = "PbArrow245"
        Me.PbArrow245.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow245.TabIndex = 57
        Me.PbArrow245.TabStop = False
        '
        'PbArrow250
        '
        Me.PbArrow250.BackgroundImage = CType(resources.GetObject("PbArrow250.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow250.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow250.Location = New System.Drawing.Point(241, 395)
        Me.PbArrow250.Name = "PbArrow250"
        Me.PbArrow250.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow250.TabIndex = 58
        Me.PbArrow250.TabStop = False
        '
        'PbArrow255
        '
        Me.PbArrow255.BackgroundImage = CType(resources.GetObject("PbArrow255.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow255.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow255.Location = New System.Drawing.Point(360, 395)
        Me.PbArrow255.Name = "PbArrow255"
        Me.PbArrow255.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow255.TabIndex = 59
        Me.PbArrow255.TabStop = False
        '
        'PbArrow260
        '
        Me.PbArrow260.BackgroundImage = CType(resources.GetObject("PbArrow260.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow260.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow260.Location = New System.Drawing.Point(479, 395)
        Me.PbArrow260.Name = "PbArrow260"
        Me.PbArrow260.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow260.TabIndex = 60
        Me.PbArrow260.TabStop = False
        '
        'PbArrow265
        '
        Me.PbArrow265.BackgroundImage = CType(resources.GetObject("PbArrow265.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow265.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow265.Location = New System.Drawing.Point(598, 395)
        Me.PbArrow265.Name = "PbArrow265"
        Me.PbArrow265.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow265.TabIndex = 61
        Me.PbArrow265.TabStop = False
        '
        'PbArrow270
        '
        Me.PbArrow270.BackgroundImage = CType(resources.GetObject("PbArrow270.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow270.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow270.Location = New System.Drawing.Point(717, 395)
        Me.PbArrow270.Name = "PbArrow270"
        Me.PbArrow270.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow270.TabIndex = 62
        Me.PbArrow270.TabStop = False
        '
        'PbArrow275
        '
        Me.PbArrow275.BackgroundImage = CType(resources.GetObject("PbArrow275.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow275.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow275.Location = New System.Drawing.Point(836, 395)
        Me.PbArrow275.Name = "PbArrow275"
        Me.PbArrow275.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow275.TabIndex = 63
        Me.PbArrow275.TabStop = False
        '
        'PbArrow280
        '
        Me.PbArrow280.BackgroundImage = CType(resources.GetObject("PbArrow280.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow280.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow280.Location = New System.Drawing.Point(955, 395)
        Me.PbArrow280.Name = "PbArrow280"
        Me.PbArrow280.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow280.TabIndex = 64
        Me.PbArrow280.TabStop = False
        '
        'PbArrow285
        '
        Me.PbArrow285.BackgroundImage = CType(resources.GetObject("PbArrow285.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow285.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow285.Location = New System.Drawing.Point(1074, 395)
        Me.PbArrow285.Name = "PbArrow285"
        Me.PbArrow285.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow285.TabIndex = 65
        Me.PbArrow285.TabStop = False
        '
        'PbArrow290
        '
        Me.PbArrow290.BackgroundImage = CType(resources.GetObject("PbArrow290.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow290.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow290.Location = New System.Drawing.Point(1193, 395)
        Me.PbArrow290.Name = "PbArrow290"
        Me.PbArrow290.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow290.TabIndex = 66
        Me.PbArrow290.TabStop = False
        '
        'PbArrow295
        '
        Me.PbArrow295.BackgroundImage = CType(resources.GetObject("PbArrow295.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow295.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow295.Location = New System.Drawing.Point(1312, 395)
        Me.PbArrow295.Name = "PbArrow295"
        Me.PbArrow295.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow295.TabIndex = 67
        Me.PbArrow295.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 12
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333335!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333335!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333335!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333335!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333335!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333335!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333335!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333335!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333335!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333335!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333335!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333335!))
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow360, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow355, 11, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow350, 10, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow345, 9, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow340, 8, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow335, 7, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow330, 6, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow325, 5, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow320, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow315, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow310, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow305, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow300, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow295, 11, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow290, 10, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow285, 9, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow280, 8, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow275, 7, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow270, 6, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow265, 5, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow260, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow255, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow250, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow245, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow240, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow235, 11, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow230, 10, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow225, 9, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow220, 8, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow215, 7, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow210, 6, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow205, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow200, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow195, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow190, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow185, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow180, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow175, 11, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow165, 9, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow160, 8, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow155, 7, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow150, 6, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow145, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow140, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow135, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow130, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow125, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow025, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow015, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow010, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow005, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow000, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow020, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow030, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow035, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow040, 8, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow045, 9, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow050, 10, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow055, 11, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow060, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow065, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow070, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow075, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow080, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow085, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow090, 6, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow095, 7, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow100, 8, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow105, 9, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow110, 10, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow115, 11, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow120, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrow170, 10, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbEmpty, 10, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PbArrowBuffer, 11, 6)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 22)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.285714!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1435, 688)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'PbArrow300
        '
        Me.PbArrow300.BackgroundImage = CType(resources.GetObject("PbArrow300.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow300.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow300.Location = New System.Drawing.Point(3, 493)
        Me.PbArrow300.Name = "PbArrow300"
        Me.PbArrow300.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow300.TabIndex = 68
        Me.PbArrow300.TabStop = False
        '
        'PbArrow305
        '
        Me.PbArrow305.BackgroundImage = CType(resources.GetObject("PbArrow305.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow305.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow305.Location = New System.Drawing.Point(122, 493)
        Me.PbArrow305.Name = "PbArrow305"
        Me.PbArrow305.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow305.TabIndex = 69
        Me.PbArrow305.TabStop = False
        '
        'PbArrow310
        '
        Me.PbArrow310.BackgroundImage = CType(resources.GetObject("PbArrow310.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow310.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow310.Location = New System.Drawing.Point(241, 493)
        Me.PbArrow310.Name = "PbArrow310"
        Me.PbArrow310.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow310.TabIndex = 70
        Me.PbArrow310.TabStop = False
        '
        'PbArrow315
        '
        Me.PbArrow315.BackgroundImage = CType(resources.GetObject("PbArrow315.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow315.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow315.Location = New System.Drawing.Point(360, 493)
        Me.PbArrow315.Name = "PbArrow315"
        Me.PbArrow315.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow315.TabIndex = 71
        Me.PbArrow315.TabStop = False
        '
        'PbArrow320
        '
        Me.PbArrow320.BackgroundImage = CType(resources.GetObject("PbArrow320.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow320.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow320.Location = New System.Drawing.Point(479, 493)
        Me.PbArrow320.Name = "PbArrow320"
        Me.PbArrow320.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow320.TabIndex = 72
        Me.PbArrow320.TabStop = False
        '
        'PbArrow325
        '
        Me.PbArrow325.BackgroundImage = CType(resources.GetObject("PbArrow325.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow325.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow325.Location = New System.Drawing.Point(598, 493)
        Me.PbArrow325.Name = "PbArrow325"
        Me.PbArrow325.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow325.TabIndex = 73
        Me.PbArrow325.TabStop = False
        '
        'PbArrow330
        '
        Me.PbArrow330.BackgroundImage = CType(resources.GetObject("PbArrow330.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow330.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow330.Location = New System.Drawing.Point(717, 493)
        Me.PbArrow330.Name = "PbArrow330"
        Me.PbArrow330.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow330.TabIndex = 74
        Me.PbArrow330.TabStop = False
        '
        'PbArrow335
        '
        Me.PbArrow335.BackgroundImage = CType(resources.GetObject("PbArrow335.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow335.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow335.Location = New System.Drawing.Point(836, 493)
        Me.PbArrow335.Name = "PbArrow335"
        Me.PbArrow335.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow335.TabIndex = 75
        Me.PbArrow335.TabStop = False
        '
        'PbArrow340
        '
        Me.PbArrow340.BackgroundImage = CType(resources.GetObject("PbArrow340.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow340.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow340.Location = New System.Drawing.Point(955, 493)
        Me.PbArrow340.Name = "PbArrow340"
        Me.PbArrow340.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow340.TabIndex = 76
        Me.PbArrow340.TabStop = False
        '
        'PbArrow345
        '
        Me.PbArrow345.BackgroundImage = CType(resources.GetObject("PbArrow345.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow345.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow345.Location = New System.Drawing.Point(1074, 493)
        Me.PbArrow345.Name = "PbArrow345"
        Me.PbArrow345.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow345.TabIndex = 77
        Me.PbArrow345.TabStop = False
        '
        'PbArrow350
        '
        Me.PbArrow350.BackgroundImage = CType(resources.GetObject("PbArrow350.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow350.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow350.Location = New System.Drawing.Point(1193, 493)
        Me.PbArrow350.Name = "PbArrow350"
        Me.PbArrow350.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow350.TabIndex = 78
        Me.PbArrow350.TabStop = False
        '
        'PbArrow355
        '
        Me.PbArrow355.BackgroundImage = CType(resources.GetObject("PbArrow355.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow355.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow355.Location = New System.Drawing.Point(1312, 493)
        Me.PbArrow355.Name = "PbArrow355"
        Me.PbArrow355.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow355.TabIndex = 79
        Me.PbArrow355.TabStop = False
        '
        'PbArrow360
        '
        Me.PbArrow360.BackgroundImage = CType(resources.GetObject("PbArrow360.BackgroundImage"), System.Drawing.Image)
        Me.PbArrow360.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbArrow360.Location = New System.Drawing.Point(3, 591)
        Me.PbArrow360.Name = "PbArrow360"
        Me.PbArrow360.Size = New System.Drawing.Size(113, 92)
        Me.PbArrow360.TabIndex = 80
        Me.PbArrow360.TabStop = False
        '
        'Sprites_Arrows
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1459, 722)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "Sprites_Arrows"
        Me.Text = "Sprites_Arrows"
        CType(Me.PbEmpty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrowBuffer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow120, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow115, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow110, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow105, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow100, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow095, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow090, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow085, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow080, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow075, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow070, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow065, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow060, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow055, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow050, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow045, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow040, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow035, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow030, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow020, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow005, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow010, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow015, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow025, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow125, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow130, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow135, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow140, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow145, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow150, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow155, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow160, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow165, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow170, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow175, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow180, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow185, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow190, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow195, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow200, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow205, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow210, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow215, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow220, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow225, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow230, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow235, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow240, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow245, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow250, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow255, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow260, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow265, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow270, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow275, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow280, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow285, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow290, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow295, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.PbArrow300, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow305, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow310, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow315, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow320, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow325, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow330, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow335, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow340, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow345, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow350, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow355, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbArrow360, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PbEmpty As PictureBox
    Friend WithEvents PbArrowBuffer As PictureBox
    Friend WithEvents PbArrow120 As PictureBox
    Friend WithEvents PbArrow115 As PictureBox
    Friend WithEvents PbArrow110 As PictureBox
    Friend WithEvents PbArrow105 As PictureBox
    Friend WithEvents PbArrow100 As PictureBox
    Friend WithEvents PbArrow095 As PictureBox
    Friend WithEvents PbArrow090 As PictureBox
    Friend WithEvents PbArrow085 As PictureBox
    Friend WithEvents PbArrow080 As PictureBox
    Friend WithEvents PbArrow075 As PictureBox
    Friend WithEvents PbArrow070 As PictureBox
    Friend WithEvents PbArrow065 As PictureBox
    Friend WithEvents PbArrow060 As PictureBox
    Friend WithEvents PbArrow055 As PictureBox
    Friend WithEvents PbArrow050 As PictureBox
    Friend WithEvents PbArrow045 As PictureBox
    Friend WithEvents PbArrow040 As PictureBox
    Friend WithEvents PbArrow035 As PictureBox
    Friend WithEvents PbArrow030 As PictureBox
    Friend WithEvents PbArrow020 As PictureBox
    Friend WithEvents PbArrow000 As PictureBox
    Friend WithEvents PbArrow005 As PictureBox
    Friend WithEvents PbArrow010 As PictureBox
    Friend WithEvents PbArrow015 As PictureBox
    Friend WithEvents PbArrow025 As PictureBox
    Friend WithEvents PbArrow125 As PictureBox
    Friend WithEvents PbArrow130 As PictureBox
    Friend WithEvents PbArrow135 As PictureBox
    Friend WithEvents PbArrow140 As PictureBox
    Friend WithEvents PbArrow145 As PictureBox
    Friend WithEvents PbArrow150 As PictureBox
    Friend WithEvents PbArrow155 As PictureBox
    Friend WithEvents PbArrow160 As PictureBox
    Friend WithEvents PbArrow165 As PictureBox
    Friend WithEvents PbArrow170 As PictureBox
    Friend WithEvents PbArrow175 As PictureBox
    Friend WithEvents PbArrow180 As PictureBox
    Friend WithEvents PbArrow185 As PictureBox
    Friend WithEvents PbArrow190 As PictureBox
    Friend WithEvents PbArrow195 As PictureBox
    Friend WithEvents PbArrow200 As PictureBox
    Friend WithEvents PbArrow205 As PictureBox
    Friend WithEvents PbArrow210 As PictureBox
    Friend WithEvents PbArrow215 As PictureBox
    Friend WithEvents PbArrow220 As PictureBox
    Friend WithEvents PbArrow225 As PictureBox
    Friend WithEvents PbArrow230 As PictureBox
    Friend WithEvents PbArrow235 As PictureBox
    Friend WithEvents PbArrow240 As PictureBox
    Friend WithEvents PbArrow245 As PictureBox
    Friend WithEvents PbArrow250 As PictureBox
    Friend WithEvents PbArrow255 As PictureBox
    Friend WithEvents PbArrow260 As PictureBox
    Friend WithEvents PbArrow265 As PictureBox
    Friend WithEvents PbArrow270 As PictureBox
    Friend WithEvents PbArrow275 As PictureBox
    Friend WithEvents PbArrow280 As PictureBox
    Friend WithEvents PbArrow285 As PictureBox
    Friend WithEvents PbArrow290 As PictureBox
    Friend WithEvents PbArrow295 As PictureBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PbArrow335 As PictureBox
    Friend WithEvents PbArrow330 As PictureBox
    Friend WithEvents PbArrow325 As PictureBox
    Friend WithEvents PbArrow320 As PictureBox
    Friend WithEvents PbArrow315 As PictureBox
    Friend WithEvents PbArrow310 As PictureBox
    Friend WithEvents PbArrow305 As PictureBox
    Friend WithEvents PbArrow300 As PictureBox
    Friend WithEvents PbArrow355 As PictureBox
    Friend WithEvents PbArrow350 As PictureBox
    Friend WithEvents PbArrow345 As PictureBox
    Friend WithEvents PbArrow340 As PictureBox
    Friend WithEvents PbArrow360 As PictureBox
End Class
