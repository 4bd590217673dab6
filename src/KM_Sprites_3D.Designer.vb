<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KM_Sprites_3D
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KM_Sprites_3D))
        TableLayoutPanel1 = New TableLayoutPanel()
        PbExtractorSlicer3D = New PictureBox()
        PbSlicer3D = New PictureBox()
        PbExtractor3D = New PictureBox()
        PbPBT6 = New PictureBox()
        PbIsoCleanLine = New PictureBox()
        PbIsoCounterflow1 = New PictureBox()
        PbIsoCounterflow2 = New PictureBox()
        PbIsoCBT = New PictureBox()
        PbIsoPBT2blUp = New PictureBox()
        PbIsoHFWide3bl = New PictureBox()
        PBTRingFlat3D = New PictureBox()
        IsoGLPBT2arms = New PictureBox()
        PbIsoGLPBT2armsCCW = New PictureBox()
        PbIsoRingMixer3bl = New PictureBox()
        PbIsoRingMixer3blSticks = New PictureBox()
        PbIsoSpiralMixer = New PictureBox()
        PbIsoHFM2blDn = New PictureBox()
        IsoHFM2blUp = New PictureBox()
        PbTwoCounter2 = New PictureBox()
        PbTwoCounter1 = New PictureBox()
        PbIsoMagneticImpeller = New PictureBox()
        PbHFrolled3bl3D30deg = New PictureBox()
        PbHFrolled4bl3D40deg = New PictureBox()
        PBHFM3bl3D = New PictureBox()
        PBprop3blISO = New PictureBox()
        PbIsoGLCBT2bl = New PictureBox()
        PbIsoGLCBT2blCCW = New PictureBox()
        PbVBT6blades = New PictureBox()
        PbHFN4blUp = New PictureBox()
        PbGasfoil = New PictureBox()
        IsoRaglessPhl = New PictureBox()
        PbGasfoilCCW = New PictureBox()
        Brumagin3D = New PictureBox()
        PbIsoPipeAerator = New PictureBox()
        PBTOpen3D = New PictureBox()
        PbSweeperHub = New PictureBox()
        CupBlade3D = New PictureBox()
        PBTRingStabilizers = New PictureBox()
        PbSweeperHubTall = New PictureBox()
        PBTRing3D = New PictureBox()
        LongBlade3D = New PictureBox()
        PbRotorStator = New PictureBox()
        PbRotorStatorZoom = New PictureBox()
        PbVBTNarrow = New PictureBox()
        PbISOPBT6bl60degUp = New PictureBox()
        PbHfXwideUp = New PictureBox()
        PbVBT4bl = New PictureBox()
        PbISOPBT4bl45degDn = New PictureBox()
        VBTopen3D = New PictureBox()
        PbTickler3D = New PictureBox()
        PbTicklerStraight3D = New PictureBox()
        TableLayoutPanel1.SuspendLayout()
        CType(PbExtractorSlicer3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSlicer3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbExtractor3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbPBT6, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoCleanLine, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoCounterflow1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoCounterflow2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoCBT, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoPBT2blUp, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoHFWide3bl, ComponentModel.ISupportInitialize).BeginInit()
        CType(PBTRingFlat3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(IsoGLPBT2arms, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoGLPBT2armsCCW, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoRingMixer3bl, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoRingMixer3blSticks, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoSpiralMixer, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoHFM2blDn, ComponentModel.ISupportInitialize).BeginInit()
        CType(IsoHFM2blUp, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbTwoCounter2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbTwoCounter1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoMagneticImpeller, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHFrolled3bl3D30deg, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHFrolled4bl3D40deg, ComponentModel.ISupportInitialize).BeginInit()
        CType(PBHFM3bl3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(PBprop3blISO, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoGLCBT2bl, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoGLCBT2blCCW, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbVBT6blades, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHFN4blUp, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbGasfoil, ComponentModel.ISupportInitialize).BeginInit()
        CType(IsoRaglessPhl, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbGasfoilCCW, ComponentModel.ISupportInitialize).BeginInit()
        CType(Brumagin3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoPipeAerator, ComponentModel.ISupportInitialize).BeginInit()
        CType(PBTOpen3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSweeperHub, ComponentModel.ISupportInitialize).BeginInit()
        CType(CupBlade3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(PBTRingStabilizers, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSweeperHubTall, ComponentModel.ISupportInitialize).BeginInit()
        CType(PBTRing3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(LongBlade3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbRotorStator, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbRotorStatorZoom, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbVBTNarrow, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbISOPBT6bl60degUp, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHfXwideUp, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbVBT4bl, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbISOPBT4bl45degDn, ComponentModel.ISupportInitialize).BeginInit()
        CType(VBTopen3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbTickler3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbTicklerStraight3D, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' TableLayoutPanel1
        ' 
        TableLayoutPanel1.ColumnCount = 8
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 9.090908F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 9.090908F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 9.090908F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 9.090908F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 9.090908F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 9.090908F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 9.090908F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 9.090908F))
        TableLayoutPanel1.Controls.Add(PbExtractorSlicer3D, 2, 6)
        TableLayoutPanel1.Controls.Add(PbSlicer3D, 7, 5)
        TableLayoutPanel1.Controls.Add(PbExtractor3D, 6, 5)
        TableLayoutPanel1.Controls.Add(PbPBT6, 1, 2)
        TableLayoutPanel1.Controls.Add(PbIsoCleanLine, 2, 3)
        TableLayoutPanel1.Controls.Add(PbIsoCounterflow1, 4, 3)
        TableLayoutPanel1.Controls.Add(PbIsoCounterflow2, 5, 3)
        TableLayoutPanel1.Controls.Add(PbIsoCBT, 6, 3)
        TableLayoutPanel1.Controls.Add(PbIsoPBT2blUp, 6, 2)
        TableLayoutPanel1.Controls.Add(PbIsoHFWide3bl, 7, 4)
        TableLayoutPanel1.Controls.Add(PBTRingFlat3D, 1, 4)
        TableLayoutPanel1.Controls.Add(IsoGLPBT2arms, 6, 4)
        TableLayoutPanel1.Controls.Add(PbIsoGLPBT2armsCCW, 5, 4)
        TableLayoutPanel1.Controls.Add(PbIsoRingMixer3bl, 2, 4)
        TableLayoutPanel1.Controls.Add(PbIsoRingMixer3blSticks, 3, 4)
        TableLayoutPanel1.Controls.Add(PbIsoSpiralMixer, 4, 4)
        TableLayoutPanel1.Controls.Add(PbIsoHFM2blDn, 1, 3)
        TableLayoutPanel1.Controls.Add(IsoHFM2blUp, 0, 3)
        TableLayoutPanel1.Controls.Add(PbTwoCounter2, 4, 5)
        TableLayoutPanel1.Controls.Add(PbTwoCounter1, 3, 5)
        TableLayoutPanel1.Controls.Add(PbIsoMagneticImpeller, 0, 5)
        TableLayoutPanel1.Controls.Add(PbHFrolled3bl3D30deg, 0, 0)
        TableLayoutPanel1.Controls.Add(PbHFrolled4bl3D40deg, 1, 0)
        TableLayoutPanel1.Controls.Add(PBHFM3bl3D, 3, 0)
        TableLayoutPanel1.Controls.Add(PBprop3blISO, 4, 0)
        TableLayoutPanel1.Controls.Add(PbIsoGLCBT2bl, 6, 0)
        TableLayoutPanel1.Controls.Add(PbIsoGLCBT2blCCW, 5, 0)
        TableLayoutPanel1.Controls.Add(PbVBT6blades, 7, 0)
        TableLayoutPanel1.Controls.Add(PbHFN4blUp, 0, 1)
        TableLayoutPanel1.Controls.Add(PbGasfoil, 1, 1)
        TableLayoutPanel1.Controls.Add(IsoRaglessPhl, 2, 1)
        TableLayoutPanel1.Controls.Add(PbGasfoilCCW, 3, 1)
        TableLayoutPanel1.Controls.Add(Brumagin3D, 4, 1)
        TableLayoutPanel1.Controls.Add(PbIsoPipeAerator, 5, 1)
        TableLayoutPanel1.Controls.Add(PBTOpen3D, 6, 1)
        TableLayoutPanel1.Controls.Add(PbSweeperHub, 7, 1)
        TableLayoutPanel1.Controls.Add(CupBlade3D, 0, 4)
        TableLayoutPanel1.Controls.Add(PBTRingStabilizers, 3, 3)
        TableLayoutPanel1.Controls.Add(PbSweeperHubTall, 7, 2)
        TableLayoutPanel1.Controls.Add(PBTRing3D, 5, 2)
        TableLayoutPanel1.Controls.Add(LongBlade3D, 4, 2)
        TableLayoutPanel1.Controls.Add(PbRotorStator, 3, 2)
        TableLayoutPanel1.Controls.Add(PbRotorStatorZoom, 2, 2)
        TableLayoutPanel1.Controls.Add(PbVBTNarrow, 0, 2)
        TableLayoutPanel1.Controls.Add(PbISOPBT6bl60degUp, 1, 5)
        TableLayoutPanel1.Controls.Add(PbHfXwideUp, 2, 5)
        TableLayoutPanel1.Controls.Add(PbVBT4bl, 7, 3)
        TableLayoutPanel1.Controls.Add(PbISOPBT4bl45degDn, 2, 0)
        TableLayoutPanel1.Controls.Add(VBTopen3D, 5, 5)
        TableLayoutPanel1.Controls.Add(PbTickler3D, 0, 6)
        TableLayoutPanel1.Controls.Add(PbTicklerStraight3D, 1, 6)
        TableLayoutPanel1.Location = New Point(12, 12)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 7
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 8.333333F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 8.333333F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 8.333333F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 8.333333F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 8.333333F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 8.333333F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 8.333333F))
        TableLayoutPanel1.Size = New Size(1110, 606)
        TableLayoutPanel1.TabIndex = 0
        ' 
        ' PbExtractorSlicer3D
        ' 
        PbExtractorSlicer3D.BackgroundImage = CType(resources.GetObject("PbExtractorSlicer3D.BackgroundImage"), Image)
        PbExtractorSlicer3D.BackgroundImageLayout = ImageLayout.Zoom
        PbExtractorSlicer3D.Location = New Point(279, 519)
        PbExtractorSlicer3D.Name = "PbExtractorSlicer3D"
        PbExtractorSlicer3D.Size = New Size(108, 64)
        PbExtractorSlicer3D.TabIndex = 211
        PbExtractorSlicer3D.TabStop = False
        ' 
        ' PbSlicer3D
        ' 
        PbSlicer3D.BackgroundImage = CType(resources.GetObject("PbSlicer3D.BackgroundImage"), Image)
        PbSlicer3D.BackgroundImageLayout = ImageLayout.Zoom
        PbSlicer3D.Location = New Point(969, 433)
        PbSlicer3D.Name = "PbSlicer3D"
        PbSlicer3D.Size = New Size(108, 64)
        PbSlicer3D.TabIndex = 210
        PbSlicer3D.TabStop = False
        ' 
        ' PbExtractor3D
        ' 
        PbExtractor3D.BackgroundImage = CType(resources.GetObject("PbExtractor3D.BackgroundImage"), Image)
        PbExtractor3D.BackgroundImageLayout = ImageLayout.Zoom
        PbExtractor3D.Location = New Point(831, 433)
        PbExtractor3D.Name = "PbExtractor3D"
        PbExtractor3D.Size = New Size(108, 64)
        PbExtractor3D.TabIndex = 209
        PbExtractor3D.TabStop = False
        ' 
        ' PbPBT6
        ' 
        PbPBT6.BackgroundImage = CType(resources.GetObject("PbPBT6.BackgroundImage"), Image)
        PbPBT6.BackgroundImageLayout = ImageLayout.Zoom
        PbPBT6.Location = New Point(141, 175)
        PbPBT6.Name = "PbPBT6"
        PbPBT6.Size = New Size(108, 64)
        PbPBT6.TabIndex = 208
        PbPBT6.TabStop = False
        ' 
        ' PbIsoCleanLine
        ' 
        PbIsoCleanLine.BackgroundImage = CType(resources.GetObject("PbIsoCleanLine.BackgroundImage"), Image)
        PbIsoCleanLine.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoCleanLine.Location = New Point(279, 261)
        PbIsoCleanLine.Name = "PbIsoCleanLine"
        PbIsoCleanLine.Size = New Size(94, 51)
        PbIsoCleanLine.TabIndex = 76
        PbIsoCleanLine.TabStop = False
        ' 
        ' PbIsoCounterflow1
        ' 
        PbIsoCounterflow1.BackgroundImage = CType(resources.GetObject("PbIsoCounterflow1.BackgroundImage"), Image)
        PbIsoCounterflow1.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoCounterflow1.Location = New Point(555, 261)
        PbIsoCounterflow1.Name = "PbIsoCounterflow1"
        PbIsoCounterflow1.Size = New Size(94, 51)
        PbIsoCounterflow1.TabIndex = 78
        PbIsoCounterflow1.TabStop = False
        ' 
        ' PbIsoCounterflow2
        ' 
        PbIsoCounterflow2.BackgroundImage = CType(resources.GetObject("PbIsoCounterflow2.BackgroundImage"), Image)
        PbIsoCounterflow2.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoCounterflow2.Location = New Point(693, 261)
        PbIsoCounterflow2.Name = "PbIsoCounterflow2"
        PbIsoCounterflow2.Size = New Size(94, 51)
        PbIsoCounterflow2.TabIndex = 79
        PbIsoCounterflow2.TabStop = False
        ' 
        ' PbIsoCBT
        ' 
        PbIsoCBT.BackgroundImage = CType(resources.GetObject("PbIsoCBT.BackgroundImage"), Image)
        PbIsoCBT.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoCBT.Location = New Point(831, 261)
        PbIsoCBT.Name = "PbIsoCBT"
        PbIsoCBT.Size = New Size(94, 51)
        PbIsoCBT.TabIndex = 80
        PbIsoCBT.TabStop = False
        ' 
        ' PbIsoPBT2blUp
        ' 
        PbIsoPBT2blUp.BackgroundImage = CType(resources.GetObject("PbIsoPBT2blUp.BackgroundImage"), Image)
        PbIsoPBT2blUp.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoPBT2blUp.Location = New Point(831, 175)
        PbIsoPBT2blUp.Name = "PbIsoPBT2blUp"
        PbIsoPBT2blUp.Size = New Size(94, 51)
        PbIsoPBT2blUp.TabIndex = 96
        PbIsoPBT2blUp.TabStop = False
        ' 
        ' PbIsoHFWide3bl
        ' 
        PbIsoHFWide3bl.BackgroundImage = CType(resources.GetObject("PbIsoHFWide3bl.BackgroundImage"), Image)
        PbIsoHFWide3bl.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoHFWide3bl.Location = New Point(969, 347)
        PbIsoHFWide3bl.Name = "PbIsoHFWide3bl"
        PbIsoHFWide3bl.Size = New Size(94, 51)
        PbIsoHFWide3bl.TabIndex = 106
        PbIsoHFWide3bl.TabStop = False
        ' 
        ' PBTRingFlat3D
        ' 
        PBTRingFlat3D.BackgroundImage = CType(resources.GetObject("PBTRingFlat3D.BackgroundImage"), Image)
        PBTRingFlat3D.BackgroundImageLayout = ImageLayout.Zoom
        PBTRingFlat3D.Location = New Point(141, 347)
        PBTRingFlat3D.Name = "PBTRingFlat3D"
        PBTRingFlat3D.Size = New Size(94, 51)
        PBTRingFlat3D.TabIndex = 190
        PBTRingFlat3D.TabStop = False
        ' 
        ' IsoGLPBT2arms
        ' 
        IsoGLPBT2arms.BackgroundImage = CType(resources.GetObject("IsoGLPBT2arms.BackgroundImage"), Image)
        IsoGLPBT2arms.BackgroundImageLayout = ImageLayout.Zoom
        IsoGLPBT2arms.Location = New Point(831, 347)
        IsoGLPBT2arms.Name = "IsoGLPBT2arms"
        IsoGLPBT2arms.Size = New Size(94, 51)
        IsoGLPBT2arms.TabIndex = 104
        IsoGLPBT2arms.TabStop = False
        ' 
        ' PbIsoGLPBT2armsCCW
        ' 
        PbIsoGLPBT2armsCCW.BackgroundImage = CType(resources.GetObject("PbIsoGLPBT2armsCCW.BackgroundImage"), Image)
        PbIsoGLPBT2armsCCW.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoGLPBT2armsCCW.Location = New Point(693, 347)
        PbIsoGLPBT2armsCCW.Name = "PbIsoGLPBT2armsCCW"
        PbIsoGLPBT2armsCCW.Size = New Size(94, 51)
        PbIsoGLPBT2armsCCW.TabIndex = 103
        PbIsoGLPBT2armsCCW.TabStop = False
        ' 
        ' PbIsoRingMixer3bl
        ' 
        PbIsoRingMixer3bl.BackgroundImage = CType(resources.GetObject("PbIsoRingMixer3bl.BackgroundImage"), Image)
        PbIsoRingMixer3bl.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoRingMixer3bl.Location = New Point(279, 347)
        PbIsoRingMixer3bl.Name = "PbIsoRingMixer3bl"
        PbIsoRingMixer3bl.Size = New Size(94, 51)
        PbIsoRingMixer3bl.TabIndex = 121
        PbIsoRingMixer3bl.TabStop = False
        ' 
        ' PbIsoRingMixer3blSticks
        ' 
        PbIsoRingMixer3blSticks.BackgroundImage = CType(resources.GetObject("PbIsoRingMixer3blSticks.BackgroundImage"), Image)
        PbIsoRingMixer3blSticks.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoRingMixer3blSticks.Location = New Point(417, 347)
        PbIsoRingMixer3blSticks.Name = "PbIsoRingMixer3blSticks"
        PbIsoRingMixer3blSticks.Size = New Size(94, 51)
        PbIsoRingMixer3blSticks.TabIndex = 124
        PbIsoRingMixer3blSticks.TabStop = False
        ' 
        ' PbIsoSpiralMixer
        ' 
        PbIsoSpiralMixer.BackgroundImage = CType(resources.GetObject("PbIsoSpiralMixer.BackgroundImage"), Image)
        PbIsoSpiralMixer.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoSpiralMixer.Location = New Point(555, 347)
        PbIsoSpiralMixer.Name = "PbIsoSpiralMixer"
        PbIsoSpiralMixer.Size = New Size(94, 51)
        PbIsoSpiralMixer.TabIndex = 116
        PbIsoSpiralMixer.TabStop = False
        ' 
        ' PbIsoHFM2blDn
        ' 
        PbIsoHFM2blDn.BackgroundImage = CType(resources.GetObject("PbIsoHFM2blDn.BackgroundImage"), Image)
        PbIsoHFM2blDn.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoHFM2blDn.Location = New Point(141, 261)
        PbIsoHFM2blDn.Name = "PbIsoHFM2blDn"
        PbIsoHFM2blDn.Size = New Size(94, 51)
        PbIsoHFM2blDn.TabIndex = 86
        PbIsoHFM2blDn.TabStop = False
        ' 
        ' IsoHFM2blUp
        ' 
        IsoHFM2blUp.BackgroundImage = CType(resources.GetObject("IsoHFM2blUp.BackgroundImage"), Image)
        IsoHFM2blUp.BackgroundImageLayout = ImageLayout.Zoom
        IsoHFM2blUp.Location = New Point(3, 261)
        IsoHFM2blUp.Name = "IsoHFM2blUp"
        IsoHFM2blUp.Size = New Size(94, 51)
        IsoHFM2blUp.TabIndex = 85
        IsoHFM2blUp.TabStop = False
        ' 
        ' PbTwoCounter2
        ' 
        PbTwoCounter2.BackgroundImage = CType(resources.GetObject("PbTwoCounter2.BackgroundImage"), Image)
        PbTwoCounter2.BackgroundImageLayout = ImageLayout.Zoom
        PbTwoCounter2.Location = New Point(555, 433)
        PbTwoCounter2.Name = "PbTwoCounter2"
        PbTwoCounter2.Size = New Size(94, 51)
        PbTwoCounter2.TabIndex = 129
        PbTwoCounter2.TabStop = False
        ' 
        ' PbTwoCounter1
        ' 
        PbTwoCounter1.BackgroundImage = CType(resources.GetObject("PbTwoCounter1.BackgroundImage"), Image)
        PbTwoCounter1.BackgroundImageLayout = ImageLayout.Zoom
        PbTwoCounter1.Location = New Point(417, 433)
        PbTwoCounter1.Name = "PbTwoCounter1"
        PbTwoCounter1.Size = New Size(94, 51)
        PbTwoCounter1.TabIndex = 128
        PbTwoCounter1.TabStop = False
        ' 
        ' PbIsoMagneticImpeller
        ' 
        PbIsoMagneticImpeller.BackgroundImage = CType(resources.GetObject("PbIsoMagneticImpeller.BackgroundImage"), Image)
        PbIsoMagneticImpeller.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoMagneticImpeller.Location = New Point(3, 433)
        PbIsoMagneticImpeller.Name = "PbIsoMagneticImpeller"
        PbIsoMagneticImpeller.Size = New Size(94, 51)
        PbIsoMagneticImpeller.TabIndex = 132
        PbIsoMagneticImpeller.TabStop = False
        ' 
        ' PbHFrolled3bl3D30deg
        ' 
        PbHFrolled3bl3D30deg.BackgroundImage = CType(resources.GetObject("PbHFrolled3bl3D30deg.BackgroundImage"), Image)
        PbHFrolled3bl3D30deg.BackgroundImageLayout = ImageLayout.Zoom
        PbHFrolled3bl3D30deg.Location = New Point(3, 3)
        PbHFrolled3bl3D30deg.Name = "PbHFrolled3bl3D30deg"
        PbHFrolled3bl3D30deg.Size = New Size(94, 51)
        PbHFrolled3bl3D30deg.TabIndex = 68
        PbHFrolled3bl3D30deg.TabStop = False
        ' 
        ' PbHFrolled4bl3D40deg
        ' 
        PbHFrolled4bl3D40deg.BackgroundImage = CType(resources.GetObject("PbHFrolled4bl3D40deg.BackgroundImage"), Image)
        PbHFrolled4bl3D40deg.BackgroundImageLayout = ImageLayout.Zoom
        PbHFrolled4bl3D40deg.Location = New Point(141, 3)
        PbHFrolled4bl3D40deg.Name = "PbHFrolled4bl3D40deg"
        PbHFrolled4bl3D40deg.Size = New Size(94, 51)
        PbHFrolled4bl3D40deg.TabIndex = 69
        PbHFrolled4bl3D40deg.TabStop = False
        ' 
        ' PBHFM3bl3D
        ' 
        PBHFM3bl3D.BackgroundImage = CType(resources.GetObject("PBHFM3bl3D.BackgroundImage"), Image)
        PBHFM3bl3D.BackgroundImageLayout = ImageLayout.Zoom
        PBHFM3bl3D.Location = New Point(417, 3)
        PBHFM3bl3D.Name = "PBHFM3bl3D"
        PBHFM3bl3D.Size = New Size(94, 51)
        PBHFM3bl3D.TabIndex = 71
        PBHFM3bl3D.TabStop = False
        ' 
        ' PBprop3blISO
        ' 
        PBprop3blISO.BackgroundImage = CType(resources.GetObject("PBprop3blISO.BackgroundImage"), Image)
        PBprop3blISO.BackgroundImageLayout = ImageLayout.Zoom
        PBprop3blISO.Location = New Point(555, 3)
        PBprop3blISO.Name = "PBprop3blISO"
        PBprop3blISO.Size = New Size(94, 51)
        PBprop3blISO.TabIndex = 131
        PBprop3blISO.TabStop = False
        ' 
        ' PbIsoGLCBT2bl
        ' 
        PbIsoGLCBT2bl.BackgroundImage = CType(resources.GetObject("PbIsoGLCBT2bl.BackgroundImage"), Image)
        PbIsoGLCBT2bl.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoGLCBT2bl.Location = New Point(831, 3)
        PbIsoGLCBT2bl.Name = "PbIsoGLCBT2bl"
        PbIsoGLCBT2bl.Size = New Size(94, 51)
        PbIsoGLCBT2bl.TabIndex = 101
        PbIsoGLCBT2bl.TabStop = False
        ' 
        ' PbIsoGLCBT2blCCW
        ' 
        PbIsoGLCBT2blCCW.BackgroundImage = CType(resources.GetObject("PbIsoGLCBT2blCCW.BackgroundImage"), Image)
        PbIsoGLCBT2blCCW.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoGLCBT2blCCW.Location = New Point(693, 3)
        PbIsoGLCBT2blCCW.Name = "PbIsoGLCBT2blCCW"
        PbIsoGLCBT2blCCW.Size = New Size(94, 51)
        PbIsoGLCBT2blCCW.TabIndex = 102
        PbIsoGLCBT2blCCW.TabStop = False
        ' 
        ' PbVBT6blades
        ' 
        PbVBT6blades.BackgroundImage = CType(resources.GetObject("PbVBT6blades.BackgroundImage"), Image)
        PbVBT6blades.BackgroundImageLayout = ImageLayout.Zoom
        PbVBT6blades.Location = New Point(969, 3)
        PbVBT6blades.Name = "PbVBT6blades"
        PbVBT6blades.Size = New Size(94, 51)
        PbVBT6blades.TabIndex = 150
        PbVBT6blades.TabStop = False
        ' 
        ' PbHFN4blUp
        ' 
        PbHFN4blUp.BackgroundImage = CType(resources.GetObject("PbHFN4blUp.BackgroundImage"), Image)
        PbHFN4blUp.BackgroundImageLayout = ImageLayout.Zoom
        PbHFN4blUp.Location = New Point(3, 89)
        PbHFN4blUp.Name = "PbHFN4blUp"
        PbHFN4blUp.Size = New Size(94, 51)
        PbHFN4blUp.TabIndex = 152
        PbHFN4blUp.TabStop = False
        ' 
        ' PbGasfoil
        ' 
        PbGasfoil.BackgroundImage = CType(resources.GetObject("PbGasfoil.BackgroundImage"), Image)
        PbGasfoil.BackgroundImageLayout = ImageLayout.Zoom
        PbGasfoil.Location = New Point(141, 89)
        PbGasfoil.Name = "PbGasfoil"
        PbGasfoil.Size = New Size(94, 51)
        PbGasfoil.TabIndex = 159
        PbGasfoil.TabStop = False
        ' 
        ' IsoRaglessPhl
        ' 
        IsoRaglessPhl.BackgroundImage = CType(resources.GetObject("IsoRaglessPhl.BackgroundImage"), Image)
        IsoRaglessPhl.BackgroundImageLayout = ImageLayout.Zoom
        IsoRaglessPhl.Location = New Point(279, 89)
        IsoRaglessPhl.Name = "IsoRaglessPhl"
        IsoRaglessPhl.Size = New Size(94, 51)
        IsoRaglessPhl.TabIndex = 155
        IsoRaglessPhl.TabStop = False
        ' 
        ' PbGasfoilCCW
        ' 
        PbGasfoilCCW.BackgroundImage = CType(resources.GetObject("PbGasfoilCCW.BackgroundImage"), Image)
        PbGasfoilCCW.BackgroundImageLayout = ImageLayout.Zoom
        PbGasfoilCCW.Location = New Point(417, 89)
        PbGasfoilCCW.Name = "PbGasfoilCCW"
        PbGasfoilCCW.Size = New Size(94, 51)
        PbGasfoilCCW.TabIndex = 160
        PbGasfoilCCW.TabStop = False
        ' 
        ' Brumagin3D
        ' 
        Brumagin3D.BackgroundImage = CType(resources.GetObject("Brumagin3D.BackgroundImage"), Image)
        Brumagin3D.BackgroundImageLayout = ImageLayout.Zoom
        Brumagin3D.Location = New Point(555, 89)
        Brumagin3D.Name = "Brumagin3D"
        Brumagin3D.Size = New Size(94, 51)
        Brumagin3D.TabIndex = 167
        Brumagin3D.TabStop = False
        ' 
        ' PbIsoPipeAerator
        ' 
        PbIsoPipeAerator.BackgroundImage = CType(resources.GetObject("PbIsoPipeAerator.BackgroundImage"), Image)
        PbIsoPipeAerator.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoPipeAerator.Location = New Point(693, 89)
        PbIsoPipeAerator.Name = "PbIsoPipeAerator"
        PbIsoPipeAerator.Size = New Size(94, 51)
        PbIsoPipeAerator.TabIndex = 154
        PbIsoPipeAerator.TabStop = False
        ' 
        ' PBTOpen3D
        ' 
        PBTOpen3D.BackgroundImage = CType(resources.GetObject("PBTOpen3D.BackgroundImage"), Image)
        PBTOpen3D.BackgroundImageLayout = ImageLayout.Zoom
        PBTOpen3D.Location = New Point(831, 89)
        PBTOpen3D.Name = "PBTOpen3D"
        PBTOpen3D.Size = New Size(94, 51)
        PBTOpen3D.TabIndex = 187
        PBTOpen3D.TabStop = False
        ' 
        ' PbSweeperHub
        ' 
        PbSweeperHub.BackgroundImage = CType(resources.GetObject("PbSweeperHub.BackgroundImage"), Image)
        PbSweeperHub.BackgroundImageLayout = ImageLayout.Zoom
        PbSweeperHub.Location = New Point(969, 89)
        PbSweeperHub.Name = "PbSweeperHub"
        PbSweeperHub.Size = New Size(94, 51)
        PbSweeperHub.TabIndex = 203
        PbSweeperHub.TabStop = False
        ' 
        ' CupBlade3D
        ' 
        CupBlade3D.BackgroundImage = CType(resources.GetObject("CupBlade3D.BackgroundImage"), Image)
        CupBlade3D.BackgroundImageLayout = ImageLayout.Zoom
        CupBlade3D.Location = New Point(3, 347)
        CupBlade3D.Name = "CupBlade3D"
        CupBlade3D.Size = New Size(94, 51)
        CupBlade3D.TabIndex = 168
        CupBlade3D.TabStop = False
        ' 
        ' PBTRingStabilizers
        ' 
        PBTRingStabilizers.BackgroundImage = CType(resources.GetObject("PBTRingStabilizers.BackgroundImage"), Image)
        PBTRingStabilizers.BackgroundImageLayout = ImageLayout.Zoom
        PBTRingStabilizers.Location = New Point(417, 261)
        PBTRingStabilizers.Name = "PBTRingStabilizers"
        PBTRingStabilizers.Size = New Size(94, 51)
        PBTRingStabilizers.TabIndex = 189
        PBTRingStabilizers.TabStop = False
        ' 
        ' PbSweeperHubTall
        ' 
        PbSweeperHubTall.BackgroundImage = CType(resources.GetObject("PbSweeperHubTall.BackgroundImage"), Image)
        PbSweeperHubTall.BackgroundImageLayout = ImageLayout.Zoom
        PbSweeperHubTall.Location = New Point(969, 175)
        PbSweeperHubTall.Name = "PbSweeperHubTall"
        PbSweeperHubTall.Size = New Size(94, 51)
        PbSweeperHubTall.TabIndex = 204
        PbSweeperHubTall.TabStop = False
        ' 
        ' PBTRing3D
        ' 
        PBTRing3D.BackgroundImage = CType(resources.GetObject("PBTRing3D.BackgroundImage"), Image)
        PBTRing3D.BackgroundImageLayout = ImageLayout.Zoom
        PBTRing3D.Location = New Point(693, 175)
        PBTRing3D.Name = "PBTRing3D"
        PBTRing3D.Size = New Size(94, 51)
        PBTRing3D.TabIndex = 188
        PBTRing3D.TabStop = False
        ' 
        ' LongBlade3D
        ' 
        LongBlade3D.BackgroundImage = CType(resources.GetObject("LongBlade3D.BackgroundImage"), Image)
        LongBlade3D.BackgroundImageLayout = ImageLayout.Zoom
        LongBlade3D.Location = New Point(555, 175)
        LongBlade3D.Name = "LongBlade3D"
        LongBlade3D.Size = New Size(94, 51)
        LongBlade3D.TabIndex = 183
        LongBlade3D.TabStop = False
        ' 
        ' PbRotorStator
        ' 
        PbRotorStator.BackgroundImage = CType(resources.GetObject("PbRotorStator.BackgroundImage"), Image)
        PbRotorStator.BackgroundImageLayout = ImageLayout.Zoom
        PbRotorStator.Location = New Point(417, 175)
        PbRotorStator.Name = "PbRotorStator"
        PbRotorStator.Size = New Size(94, 51)
        PbRotorStator.TabIndex = 161
        PbRotorStator.TabStop = False
        ' 
        ' PbRotorStatorZoom
        ' 
        PbRotorStatorZoom.BackgroundImage = CType(resources.GetObject("PbRotorStatorZoom.BackgroundImage"), Image)
        PbRotorStatorZoom.BackgroundImageLayout = ImageLayout.Zoom
        PbRotorStatorZoom.Location = New Point(279, 175)
        PbRotorStatorZoom.Name = "PbRotorStatorZoom"
        PbRotorStatorZoom.Size = New Size(94, 51)
        PbRotorStatorZoom.TabIndex = 162
        PbRotorStatorZoom.TabStop = False
        ' 
        ' PbVBTNarrow
        ' 
        PbVBTNarrow.BackgroundImage = CType(resources.GetObject("PbVBTNarrow.BackgroundImage"), Image)
        PbVBTNarrow.BackgroundImageLayout = ImageLayout.Zoom
        PbVBTNarrow.Location = New Point(3, 175)
        PbVBTNarrow.Name = "PbVBTNarrow"
        PbVBTNarrow.Size = New Size(94, 51)
        PbVBTNarrow.TabIndex = 202
        PbVBTNarrow.TabStop = False
        ' 
        ' PbISOPBT6bl60degUp
        ' 
        PbISOPBT6bl60degUp.BackgroundImage = CType(resources.GetObject("PbISOPBT6bl60degUp.BackgroundImage"), Image)
        PbISOPBT6bl60degUp.BackgroundImageLayout = ImageLayout.Zoom
        PbISOPBT6bl60degUp.Location = New Point(141, 433)
        PbISOPBT6bl60degUp.Name = "PbISOPBT6bl60degUp"
        PbISOPBT6bl60degUp.Size = New Size(94, 51)
        PbISOPBT6bl60degUp.TabIndex = 143
        PbISOPBT6bl60degUp.TabStop = False
        ' 
        ' PbHfXwideUp
        ' 
        PbHfXwideUp.BackgroundImage = CType(resources.GetObject("PbHfXwideUp.BackgroundImage"), Image)
        PbHfXwideUp.BackgroundImageLayout = ImageLayout.Zoom
        PbHfXwideUp.Location = New Point(279, 433)
        PbHfXwideUp.Name = "PbHfXwideUp"
        PbHfXwideUp.Size = New Size(94, 51)
        PbHfXwideUp.TabIndex = 151
        PbHfXwideUp.TabStop = False
        ' 
        ' PbVBT4bl
        ' 
        PbVBT4bl.BackgroundImage = CType(resources.GetObject("PbVBT4bl.BackgroundImage"), Image)
        PbVBT4bl.BackgroundImageLayout = ImageLayout.Zoom
        PbVBT4bl.Location = New Point(969, 261)
        PbVBT4bl.Name = "PbVBT4bl"
        PbVBT4bl.Size = New Size(94, 51)
        PbVBT4bl.TabIndex = 119
        PbVBT4bl.TabStop = False
        ' 
        ' PbISOPBT4bl45degDn
        ' 
        PbISOPBT4bl45degDn.BackgroundImage = CType(resources.GetObject("PbISOPBT4bl45degDn.BackgroundImage"), Image)
        PbISOPBT4bl45degDn.BackgroundImageLayout = ImageLayout.Zoom
        PbISOPBT4bl45degDn.Location = New Point(279, 3)
        PbISOPBT4bl45degDn.Name = "PbISOPBT4bl45degDn"
        PbISOPBT4bl45degDn.Size = New Size(94, 51)
        PbISOPBT4bl45degDn.TabIndex = 118
        PbISOPBT4bl45degDn.TabStop = False
        ' 
        ' VBTopen3D
        ' 
        VBTopen3D.BackgroundImage = CType(resources.GetObject("VBTopen3D.BackgroundImage"), Image)
        VBTopen3D.BackgroundImageLayout = ImageLayout.Zoom
        VBTopen3D.Location = New Point(693, 433)
        VBTopen3D.Name = "VBTopen3D"
        VBTopen3D.Size = New Size(108, 64)
        VBTopen3D.TabIndex = 205
        VBTopen3D.TabStop = False
        ' 
        ' PbTickler3D
        ' 
        PbTickler3D.BackgroundImage = CType(resources.GetObject("PbTickler3D.BackgroundImage"), Image)
        PbTickler3D.BackgroundImageLayout = ImageLayout.Zoom
        PbTickler3D.Location = New Point(3, 519)
        PbTickler3D.Name = "PbTickler3D"
        PbTickler3D.Size = New Size(108, 64)
        PbTickler3D.TabIndex = 206
        PbTickler3D.TabStop = False
        ' 
        ' PbTicklerStraight3D
        ' 
        PbTicklerStraight3D.BackgroundImage = CType(resources.GetObject("PbTicklerStraight3D.BackgroundImage"), Image)
        PbTicklerStraight3D.BackgroundImageLayout = ImageLayout.Zoom
        PbTicklerStraight3D.Location = New Point(141, 519)
        PbTicklerStraight3D.Name = "PbTicklerStraight3D"
        PbTicklerStraight3D.Size = New Size(108, 64)
        PbTicklerStraight3D.TabIndex = 207
        PbTicklerStraight3D.TabStop = False
        ' 
        ' KM_Sprites_3D
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1144, 629)
        Controls.Add(TableLayoutPanel1)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Name = "KM_Sprites_3D"
        Text = "KM_Sprites_3D"
        TableLayoutPanel1.ResumeLayout(False)
        CType(PbExtractorSlicer3D, ComponentModel.ISupportInitialize).EndInit()
        CType(PbSlicer3D, ComponentModel.ISupportInitialize).EndInit()
        CType(PbExtractor3D, ComponentModel.ISupportInitialize).EndInit()
        CType(PbPBT6, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoCleanLine, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoCounterflow1, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoCounterflow2, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoCBT, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoPBT2blUp, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoHFWide3bl, ComponentModel.ISupportInitialize).EndInit()
        CType(PBTRingFlat3D, ComponentModel.ISupportInitialize).EndInit()
        CType(IsoGLPBT2arms, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoGLPBT2armsCCW, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoRingMixer3bl, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoRingMixer3blSticks, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoSpiralMixer, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoHFM2blDn, ComponentModel.ISupportInitialize).EndInit()
        CType(IsoHFM2blUp, ComponentModel.ISupportInitialize).EndInit()
        CType(PbTwoCounter2, ComponentModel.ISupportInitialize).EndInit()
        CType(PbTwoCounter1, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoMagneticImpeller, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHFrolled3bl3D30deg, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHFrolled4bl3D40deg, ComponentModel.ISupportInitialize).EndInit()
        CType(PBHFM3bl3D, ComponentModel.ISupportInitialize).EndInit()
        CType(PBprop3blISO, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoGLCBT2bl, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoGLCBT2blCCW, ComponentModel.ISupportInitialize).EndInit()
        CType(PbVBT6blades, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHFN4blUp, ComponentModel.ISupportInitialize).EndInit()
        CType(PbGasfoil, ComponentModel.ISupportInitialize).EndInit()
        CType(IsoRaglessPhl, ComponentModel.ISupportInitialize).EndInit()
        CType(PbGasfoilCCW, ComponentModel.ISupportInitialize).EndInit()
        CType(Brumagin3D, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoPipeAerator, ComponentModel.ISupportInitialize).EndInit()
        CType(PBTOpen3D, ComponentModel.ISupportInitialize).EndInit()
        CType(PbSweeperHub, ComponentModel.ISupportInitialize).EndInit()
        CType(CupBlade3D, ComponentModel.ISupportInitialize).EndInit()
        CType(PBTRingStabilizers, ComponentModel.ISupportInitialize).EndInit()
        CType(PbSweeperHubTall, ComponentModel.ISupportInitialize).EndInit()
        CType(PBTRing3D, ComponentModel.ISupportInitialize).EndInit()
        CType(LongBlade3D, ComponentModel.ISupportInitialize).EndInit()
        CType(PbRotorStator, ComponentModel.ISupportInitialize).EndInit()
        CType(PbRotorStatorZoom, ComponentModel.ISupportInitialize).EndInit()
        CType(PbVBTNarrow, ComponentModel.ISupportInitialize).EndInit()
        CType(PbISOPBT6bl60degUp, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHfXwideUp, ComponentModel.ISupportInitialize).EndInit()
        CType(PbVBT4bl, ComponentModel.ISupportInitialize).EndInit()
        CType(PbISOPBT4bl45degDn, ComponentModel.ISupportInitialize).EndInit()
        CType(VBTopen3D, ComponentModel.ISupportInitialize).EndInit()
        CType(PbTickler3D, ComponentModel.ISupportInitialize).EndInit()
        CType(PbTicklerStraight3D, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PbHFrolled3bl3D30deg As PictureBox
    Friend WithEvents PBHFM3bl3D As PictureBox
    Friend WithEvents PbHFrolled4bl3D40deg As PictureBox
    Friend WithEvents PbIsoCleanLine As PictureBox
    Friend WithEvents PbIsoCounterflow1 As PictureBox
    Friend WithEvents PbIsoCounterflow2 As PictureBox
    Friend WithEvents PbIsoCBT As PictureBox
    Friend WithEvents IsoHFM2blUp As PictureBox
    Friend WithEvents PbIsoHFM2blDn As PictureBox
    Friend WithEvents PbIsoPBT2blUp As PictureBox
    Friend WithEvents PbIsoGLCBT2bl As PictureBox
    Friend WithEvents PbIsoGLCBT2blCCW As PictureBox
    Friend WithEvents PbIsoGLPBT2armsCCW As PictureBox
    Friend WithEvents IsoGLPBT2arms As PictureBox
    Friend WithEvents PbIsoHFWide3bl As PictureBox
    Friend WithEvents PbIsoSpiralMixer As PictureBox
    Friend WithEvents PbISOPBT4bl45degDn As PictureBox
    Friend WithEvents PbVBT4bl As PictureBox
    Friend WithEvents PbIsoRingMixer3bl As PictureBox
    Friend WithEvents PbIsoRingMixer3blSticks As PictureBox
    Friend WithEvents PbTwoCounter1 As PictureBox
    Friend WithEvents PbTwoCounter2 As PictureBox
    Friend WithEvents PBprop3blISO As PictureBox
    Friend WithEvents PbIsoMagneticImpeller As PictureBox
    Friend WithEvents PbISOPBT6bl60degUp As PictureBox
    Friend WithEvents PbVBT6blades As PictureBox
    Friend WithEvents PbHfXwideUp As PictureBox
    Friend WithEvents PbHFN4blUp As PictureBox
    Friend WithEvents PbIsoPipeAerator As PictureBox
    Friend WithEvents IsoRaglessPhl As PictureBox
    Friend WithEvents PbGasfoil As PictureBox
    Friend WithEvents PbGasfoilCCW As PictureBox
    Friend WithEvents PbRotorStator As PictureBox
    Friend WithEvents PbRotorStatorZoom As PictureBox
    Friend WithEvents Brumagin3D As PictureBox
    Friend WithEvents CupBlade3D As PictureBox
    Friend WithEvents LongBlade3D As PictureBox
    Friend WithEvents PBTOpen3D As PictureBox
    Friend WithEvents PBTRingFlat3D As PictureBox
    Friend WithEvents PBTRingStabilizers As PictureBox
    Friend WithEvents PBTRing3D As PictureBox
    Friend WithEvents PbVBTNarrow As PictureBox
    Friend WithEvents PbSweeperHub As PictureBox
    Friend WithEvents PbSweeperHubTall As PictureBox
    Friend WithEvents VBTopen3D As PictureBox
    Friend WithEvents PbTickler3D As PictureBox
    Friend WithEvents PbTicklerStraight3D As PictureBox
    Friend WithEvents PbPBT6 As PictureBox
    Friend WithEvents PbExtractor3D As PictureBox
    Friend WithEvents PbSlicer3D As PictureBox
    Friend WithEvents PbExtractorSlicer3D As PictureBox
End Class
