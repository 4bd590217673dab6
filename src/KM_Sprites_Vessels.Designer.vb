<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class KM_Sprites_Vessels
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KM_Sprites_Vessels))
        TableLayoutPanel1 = New TableLayoutPanel()
        PbKmSteadyBearingWhite = New PictureBox()
        PbSweeperCurved = New PictureBox()
        PbSweeperPitched = New PictureBox()
        PbSweeperVertical = New PictureBox()
        PbIsoMagneticBottom = New PictureBox()
        PbExtractor = New PictureBox()
        PbIsoDraftTube = New PictureBox()
        PbIsoDraftTubeZoom = New PictureBox()
        PbCoaxialDisperser = New PictureBox()
        PbIsoVesselCylindrical = New PictureBox()
        PbIsoVesselRectangular = New PictureBox()
        PbBottomMagnetic2 = New PictureBox()
        PbSideEnteringInGuide = New PictureBox()
        PbRectangularBaffles = New PictureBox()
        PbThreeLevelVessel = New PictureBox()
        PbPortableMixer = New PictureBox()
        PbHorizontalVessel = New PictureBox()
        PbIsoStagesZoom = New PictureBox()
        PbHelixHeatX = New PictureBox()
        PbHeatScrews = New PictureBox()
        PbVessel3Impellers = New PictureBox()
        PbIsoBottomEntering = New PictureBox()
        PbIsoStages = New PictureBox()
        PbExternalCoils = New PictureBox()
        PbVerticalCoils = New PictureBox()
        PbVesselRCI = New PictureBox()
        PbSideEnteringAngled = New PictureBox()
        PbConicalVessel = New PictureBox()
        PbConicalSideView = New PictureBox()
        PbTLVsideView = New PictureBox()
        PbHorizontalSideView = New PictureBox()
        PbTLVbaffles = New PictureBox()
        TLVbottomEntering = New PictureBox()
        PbCone = New PictureBox()
        PbNozzle = New PictureBox()
        PbKmSteadyBearing = New PictureBox()
        ConeInducer2D = New PictureBox()
        KmShaftSide = New PictureBox()
        PbShaftB = New PictureBox()
        PbShaftA = New PictureBox()
        PbKmSteadyBearingStagnant = New PictureBox()
        TableLayoutPanel1.SuspendLayout()
        CType(PbKmSteadyBearingWhite, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSweeperCurved, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSweeperPitched, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSweeperVertical, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoMagneticBottom, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbExtractor, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoDraftTube, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoDraftTubeZoom, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbCoaxialDisperser, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoVesselCylindrical, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoVesselRectangular, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbBottomMagnetic2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSideEnteringInGuide, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbRectangularBaffles, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbThreeLevelVessel, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbPortableMixer, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHorizontalVessel, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoStagesZoom, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHelixHeatX, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHeatScrews, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbVessel3Impellers, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoBottomEntering, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoStages, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbExternalCoils, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbVerticalCoils, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbVesselRCI, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSideEnteringAngled, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbConicalVessel, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbConicalSideView, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbTLVsideView, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHorizontalSideView, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbTLVbaffles, ComponentModel.ISupportInitialize).BeginInit()
        CType(TLVbottomEntering, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbCone, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbNozzle, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbKmSteadyBearing, ComponentModel.ISupportInitialize).BeginInit()
        CType(ConeInducer2D, ComponentModel.ISupportInitialize).BeginInit()
        CType(KmShaftSide, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbShaftB, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbShaftA, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbKmSteadyBearingStagnant, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' TableLayoutPanel1
        ' 
        TableLayoutPanel1.ColumnCount = 8
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 10F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 10F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 10F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 10F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 10F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 10F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 10F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 10F))
        TableLayoutPanel1.Controls.Add(PbKmSteadyBearingStagnant, 0, 5)
        TableLayoutPanel1.Controls.Add(PbKmSteadyBearingWhite, 3, 4)
        TableLayoutPanel1.Controls.Add(PbSweeperCurved, 0, 2)
        TableLayoutPanel1.Controls.Add(PbSweeperPitched, 1, 2)
        TableLayoutPanel1.Controls.Add(PbSweeperVertical, 2, 2)
        TableLayoutPanel1.Controls.Add(PbIsoMagneticBottom, 3, 2)
        TableLayoutPanel1.Controls.Add(PbExtractor, 4, 2)
        TableLayoutPanel1.Controls.Add(PbIsoDraftTube, 0, 0)
        TableLayoutPanel1.Controls.Add(PbIsoDraftTubeZoom, 1, 0)
        TableLayoutPanel1.Controls.Add(PbCoaxialDisperser, 2, 0)
        TableLayoutPanel1.Controls.Add(PbIsoVesselCylindrical, 3, 0)
        TableLayoutPanel1.Controls.Add(PbIsoVesselRectangular, 4, 0)
        TableLayoutPanel1.Controls.Add(PbBottomMagnetic2, 5, 0)
        TableLayoutPanel1.Controls.Add(PbSideEnteringInGuide, 6, 0)
        TableLayoutPanel1.Controls.Add(PbRectangularBaffles, 7, 0)
        TableLayoutPanel1.Controls.Add(PbThreeLevelVessel, 0, 1)
        TableLayoutPanel1.Controls.Add(PbPortableMixer, 1, 1)
        TableLayoutPanel1.Controls.Add(PbHorizontalVessel, 2, 1)
        TableLayoutPanel1.Controls.Add(PbIsoStagesZoom, 3, 1)
        TableLayoutPanel1.Controls.Add(PbHelixHeatX, 4, 1)
        TableLayoutPanel1.Controls.Add(PbHeatScrews, 5, 1)
        TableLayoutPanel1.Controls.Add(PbVessel3Impellers, 6, 1)
        TableLayoutPanel1.Controls.Add(PbIsoBottomEntering, 7, 1)
        TableLayoutPanel1.Controls.Add(PbIsoStages, 5, 2)
        TableLayoutPanel1.Controls.Add(PbExternalCoils, 6, 2)
        TableLayoutPanel1.Controls.Add(PbVerticalCoils, 7, 2)
        TableLayoutPanel1.Controls.Add(PbVesselRCI, 0, 3)
        TableLayoutPanel1.Controls.Add(PbSideEnteringAngled, 1, 3)
        TableLayoutPanel1.Controls.Add(PbConicalVessel, 2, 3)
        TableLayoutPanel1.Controls.Add(PbConicalSideView, 3, 3)
        TableLayoutPanel1.Controls.Add(PbTLVsideView, 4, 3)
        TableLayoutPanel1.Controls.Add(PbHorizontalSideView, 5, 3)
        TableLayoutPanel1.Controls.Add(PbTLVbaffles, 6, 3)
        TableLayoutPanel1.Controls.Add(TLVbottomEntering, 7, 3)
        TableLayoutPanel1.Controls.Add(PbCone, 0, 4)
        TableLayoutPanel1.Controls.Add(PbNozzle, 1, 4)
        TableLayoutPanel1.Controls.Add(PbKmSteadyBearing, 2, 4)
        TableLayoutPanel1.Controls.Add(ConeInducer2D, 4, 4)
        TableLayoutPanel1.Controls.Add(KmShaftSide, 5, 4)
        TableLayoutPanel1.Controls.Add(PbShaftB, 6, 4)
        TableLayoutPanel1.Controls.Add(PbShaftA, 7, 4)
        TableLayoutPanel1.Location = New Point(12, 12)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 7
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 11.1111107F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 11.1111107F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 11.1111107F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 11.1111107F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 11.1111107F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 11.1111107F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 11.1111107F))
        TableLayoutPanel1.Size = New Size(1175, 593)
        TableLayoutPanel1.TabIndex = 0
        ' 
        ' PbKmSteadyBearingWhite
        ' 
        PbKmSteadyBearingWhite.BackgroundImage = CType(resources.GetObject("PbKmSteadyBearingWhite.BackgroundImage"), Image)
        PbKmSteadyBearingWhite.BackgroundImageLayout = ImageLayout.Zoom
        PbKmSteadyBearingWhite.Location = New Point(441, 339)
        PbKmSteadyBearingWhite.Name = "PbKmSteadyBearingWhite"
        PbKmSteadyBearingWhite.Size = New Size(134, 78)
        PbKmSteadyBearingWhite.TabIndex = 212
        PbKmSteadyBearingWhite.TabStop = False
        ' 
        ' PbSweeperCurved
        ' 
        PbSweeperCurved.BackgroundImage = CType(resources.GetObject("PbSweeperCurved.BackgroundImage"), Image)
        PbSweeperCurved.BackgroundImageLayout = ImageLayout.Zoom
        PbSweeperCurved.Location = New Point(3, 171)
        PbSweeperCurved.Name = "PbSweeperCurved"
        PbSweeperCurved.Size = New Size(134, 78)
        PbSweeperCurved.TabIndex = 128
        PbSweeperCurved.TabStop = False
        ' 
        ' PbSweeperPitched
        ' 
        PbSweeperPitched.BackgroundImage = CType(resources.GetObject("PbSweeperPitched.BackgroundImage"), Image)
        PbSweeperPitched.BackgroundImageLayout = ImageLayout.Zoom
        PbSweeperPitched.Location = New Point(149, 171)
        PbSweeperPitched.Name = "PbSweeperPitched"
        PbSweeperPitched.Size = New Size(134, 78)
        PbSweeperPitched.TabIndex = 129
        PbSweeperPitched.TabStop = False
        ' 
        ' PbSweeperVertical
        ' 
        PbSweeperVertical.BackgroundImage = CType(resources.GetObject("PbSweeperVertical.BackgroundImage"), Image)
        PbSweeperVertical.BackgroundImageLayout = ImageLayout.Zoom
        PbSweeperVertical.Location = New Point(295, 171)
        PbSweeperVertical.Name = "PbSweeperVertical"
        PbSweeperVertical.Size = New Size(134, 78)
        PbSweeperVertical.TabIndex = 130
        PbSweeperVertical.TabStop = False
        ' 
        ' PbIsoMagneticBottom
        ' 
        PbIsoMagneticBottom.BackgroundImage = CType(resources.GetObject("PbIsoMagneticBottom.BackgroundImage"), Image)
        PbIsoMagneticBottom.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoMagneticBottom.Location = New Point(441, 171)
        PbIsoMagneticBottom.Name = "PbIsoMagneticBottom"
        PbIsoMagneticBottom.Size = New Size(134, 78)
        PbIsoMagneticBottom.TabIndex = 120
        PbIsoMagneticBottom.TabStop = False
        ' 
        ' PbExtractor
        ' 
        PbExtractor.BackgroundImage = CType(resources.GetObject("PbExtractor.BackgroundImage"), Image)
        PbExtractor.BackgroundImageLayout = ImageLayout.Zoom
        PbExtractor.Location = New Point(587, 171)
        PbExtractor.Name = "PbExtractor"
        PbExtractor.Size = New Size(134, 78)
        PbExtractor.TabIndex = 140
        PbExtractor.TabStop = False
        ' 
        ' PbIsoDraftTube
        ' 
        PbIsoDraftTube.BackgroundImage = CType(resources.GetObject("PbIsoDraftTube.BackgroundImage"), Image)
        PbIsoDraftTube.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoDraftTube.Location = New Point(3, 3)
        PbIsoDraftTube.Name = "PbIsoDraftTube"
        PbIsoDraftTube.Size = New Size(134, 78)
        PbIsoDraftTube.TabIndex = 150
        PbIsoDraftTube.TabStop = False
        ' 
        ' PbIsoDraftTubeZoom
        ' 
        PbIsoDraftTubeZoom.BackgroundImage = CType(resources.GetObject("PbIsoDraftTubeZoom.BackgroundImage"), Image)
        PbIsoDraftTubeZoom.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoDraftTubeZoom.Location = New Point(149, 3)
        PbIsoDraftTubeZoom.Name = "PbIsoDraftTubeZoom"
        PbIsoDraftTubeZoom.Size = New Size(134, 78)
        PbIsoDraftTubeZoom.TabIndex = 151
        PbIsoDraftTubeZoom.TabStop = False
        ' 
        ' PbCoaxialDisperser
        ' 
        PbCoaxialDisperser.BackgroundImage = CType(resources.GetObject("PbCoaxialDisperser.BackgroundImage"), Image)
        PbCoaxialDisperser.BackgroundImageLayout = ImageLayout.Zoom
        PbCoaxialDisperser.Location = New Point(295, 3)
        PbCoaxialDisperser.Name = "PbCoaxialDisperser"
        PbCoaxialDisperser.Size = New Size(134, 78)
        PbCoaxialDisperser.TabIndex = 6
        PbCoaxialDisperser.TabStop = False
        ' 
        ' PbIsoVesselCylindrical
        ' 
        PbIsoVesselCylindrical.BackgroundImage = CType(resources.GetObject("PbIsoVesselCylindrical.BackgroundImage"), Image)
        PbIsoVesselCylindrical.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoVesselCylindrical.Location = New Point(441, 3)
        PbIsoVesselCylindrical.Name = "PbIsoVesselCylindrical"
        PbIsoVesselCylindrical.Size = New Size(134, 78)
        PbIsoVesselCylindrical.TabIndex = 149
        PbIsoVesselCylindrical.TabStop = False
        ' 
        ' PbIsoVesselRectangular
        ' 
        PbIsoVesselRectangular.BackgroundImage = CType(resources.GetObject("PbIsoVesselRectangular.BackgroundImage"), Image)
        PbIsoVesselRectangular.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoVesselRectangular.Location = New Point(587, 3)
        PbIsoVesselRectangular.Name = "PbIsoVesselRectangular"
        PbIsoVesselRectangular.Size = New Size(134, 78)
        PbIsoVesselRectangular.TabIndex = 148
        PbIsoVesselRectangular.TabStop = False
        ' 
        ' PbBottomMagnetic2
        ' 
        PbBottomMagnetic2.BackgroundImage = CType(resources.GetObject("PbBottomMagnetic2.BackgroundImage"), Image)
        PbBottomMagnetic2.BackgroundImageLayout = ImageLayout.Zoom
        PbBottomMagnetic2.Location = New Point(733, 3)
        PbBottomMagnetic2.Name = "PbBottomMagnetic2"
        PbBottomMagnetic2.Size = New Size(134, 78)
        PbBottomMagnetic2.TabIndex = 139
        PbBottomMagnetic2.TabStop = False
        ' 
        ' PbSideEnteringInGuide
        ' 
        PbSideEnteringInGuide.BackgroundImage = CType(resources.GetObject("PbSideEnteringInGuide.BackgroundImage"), Image)
        PbSideEnteringInGuide.BackgroundImageLayout = ImageLayout.Zoom
        PbSideEnteringInGuide.Location = New Point(879, 3)
        PbSideEnteringInGuide.Name = "PbSideEnteringInGuide"
        PbSideEnteringInGuide.Size = New Size(134, 78)
        PbSideEnteringInGuide.TabIndex = 135
        PbSideEnteringInGuide.TabStop = False
        ' 
        ' PbRectangularBaffles
        ' 
        PbRectangularBaffles.BackgroundImage = CType(resources.GetObject("PbRectangularBaffles.BackgroundImage"), Image)
        PbRectangularBaffles.BackgroundImageLayout = ImageLayout.Zoom
        PbRectangularBaffles.Location = New Point(1025, 3)
        PbRectangularBaffles.Name = "PbRectangularBaffles"
        PbRectangularBaffles.Size = New Size(134, 78)
        PbRectangularBaffles.TabIndex = 161
        PbRectangularBaffles.TabStop = False
        ' 
        ' PbThreeLevelVessel
        ' 
        PbThreeLevelVessel.BackgroundImage = CType(resources.GetObject("PbThreeLevelVessel.BackgroundImage"), Image)
        PbThreeLevelVessel.BackgroundImageLayout = ImageLayout.Zoom
        PbThreeLevelVessel.Location = New Point(3, 87)
        PbThreeLevelVessel.Name = "PbThreeLevelVessel"
        PbThreeLevelVessel.Size = New Size(134, 78)
        PbThreeLevelVessel.TabIndex = 133
        PbThreeLevelVessel.TabStop = False
        ' 
        ' PbPortableMixer
        ' 
        PbPortableMixer.BackgroundImage = CType(resources.GetObject("PbPortableMixer.BackgroundImage"), Image)
        PbPortableMixer.BackgroundImageLayout = ImageLayout.Zoom
        PbPortableMixer.Location = New Point(149, 87)
        PbPortableMixer.Name = "PbPortableMixer"
        PbPortableMixer.Size = New Size(134, 78)
        PbPortableMixer.TabIndex = 11
        PbPortableMixer.TabStop = False
        ' 
        ' PbHorizontalVessel
        ' 
        PbHorizontalVessel.BackgroundImage = CType(resources.GetObject("PbHorizontalVessel.BackgroundImage"), Image)
        PbHorizontalVessel.BackgroundImageLayout = ImageLayout.Zoom
        PbHorizontalVessel.Location = New Point(295, 87)
        PbHorizontalVessel.Name = "PbHorizontalVessel"
        PbHorizontalVessel.Size = New Size(134, 78)
        PbHorizontalVessel.TabIndex = 134
        PbHorizontalVessel.TabStop = False
        ' 
        ' PbIsoStagesZoom
        ' 
        PbIsoStagesZoom.BackgroundImage = CType(resources.GetObject("PbIsoStagesZoom.BackgroundImage"), Image)
        PbIsoStagesZoom.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoStagesZoom.Location = New Point(441, 87)
        PbIsoStagesZoom.Name = "PbIsoStagesZoom"
        PbIsoStagesZoom.Size = New Size(134, 78)
        PbIsoStagesZoom.TabIndex = 147
        PbIsoStagesZoom.TabStop = False
        ' 
        ' PbHelixHeatX
        ' 
        PbHelixHeatX.BackgroundImage = CType(resources.GetObject("PbHelixHeatX.BackgroundImage"), Image)
        PbHelixHeatX.BackgroundImageLayout = ImageLayout.Zoom
        PbHelixHeatX.Location = New Point(587, 87)
        PbHelixHeatX.Name = "PbHelixHeatX"
        PbHelixHeatX.Size = New Size(134, 78)
        PbHelixHeatX.TabIndex = 153
        PbHelixHeatX.TabStop = False
        ' 
        ' PbHeatScrews
        ' 
        PbHeatScrews.BackgroundImage = CType(resources.GetObject("PbHeatScrews.BackgroundImage"), Image)
        PbHeatScrews.BackgroundImageLayout = ImageLayout.Zoom
        PbHeatScrews.Location = New Point(733, 87)
        PbHeatScrews.Name = "PbHeatScrews"
        PbHeatScrews.Size = New Size(134, 78)
        PbHeatScrews.TabIndex = 137
        PbHeatScrews.TabStop = False
        ' 
        ' PbVessel3Impellers
        ' 
        PbVessel3Impellers.BackgroundImage = CType(resources.GetObject("PbVessel3Impellers.BackgroundImage"), Image)
        PbVessel3Impellers.BackgroundImageLayout = ImageLayout.Zoom
        PbVessel3Impellers.Location = New Point(879, 87)
        PbVessel3Impellers.Name = "PbVessel3Impellers"
        PbVessel3Impellers.Size = New Size(134, 78)
        PbVessel3Impellers.TabIndex = 138
        PbVessel3Impellers.TabStop = False
        ' 
        ' PbIsoBottomEntering
        ' 
        PbIsoBottomEntering.BackgroundImage = CType(resources.GetObject("PbIsoBottomEntering.BackgroundImage"), Image)
        PbIsoBottomEntering.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoBottomEntering.Location = New Point(1025, 87)
        PbIsoBottomEntering.Name = "PbIsoBottomEntering"
        PbIsoBottomEntering.Size = New Size(134, 78)
        PbIsoBottomEntering.TabIndex = 152
        PbIsoBottomEntering.TabStop = False
        ' 
        ' PbIsoStages
        ' 
        PbIsoStages.BackgroundImage = CType(resources.GetObject("PbIsoStages.BackgroundImage"), Image)
        PbIsoStages.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoStages.Location = New Point(733, 171)
        PbIsoStages.Name = "PbIsoStages"
        PbIsoStages.Size = New Size(134, 78)
        PbIsoStages.TabIndex = 146
        PbIsoStages.TabStop = False
        ' 
        ' PbExternalCoils
        ' 
        PbExternalCoils.BackgroundImage = CType(resources.GetObject("PbExternalCoils.BackgroundImage"), Image)
        PbExternalCoils.BackgroundImageLayout = ImageLayout.Zoom
        PbExternalCoils.Location = New Point(879, 171)
        PbExternalCoils.Name = "PbExternalCoils"
        PbExternalCoils.Size = New Size(134, 78)
        PbExternalCoils.TabIndex = 165
        PbExternalCoils.TabStop = False
        ' 
        ' PbVerticalCoils
        ' 
        PbVerticalCoils.BackgroundImage = CType(resources.GetObject("PbVerticalCoils.BackgroundImage"), Image)
        PbVerticalCoils.BackgroundImageLayout = ImageLayout.Zoom
        PbVerticalCoils.Location = New Point(1025, 171)
        PbVerticalCoils.Name = "PbVerticalCoils"
        PbVerticalCoils.Size = New Size(134, 78)
        PbVerticalCoils.TabIndex = 164
        PbVerticalCoils.TabStop = False
        ' 
        ' PbVesselRCI
        ' 
        PbVesselRCI.BackgroundImage = CType(resources.GetObject("PbVesselRCI.BackgroundImage"), Image)
        PbVesselRCI.BackgroundImageLayout = ImageLayout.Zoom
        PbVesselRCI.Location = New Point(3, 255)
        PbVesselRCI.Name = "PbVesselRCI"
        PbVesselRCI.Size = New Size(134, 78)
        PbVesselRCI.TabIndex = 162
        PbVesselRCI.TabStop = False
        ' 
        ' PbSideEnteringAngled
        ' 
        PbSideEnteringAngled.BackgroundImage = CType(resources.GetObject("PbSideEnteringAngled.BackgroundImage"), Image)
        PbSideEnteringAngled.BackgroundImageLayout = ImageLayout.Zoom
        PbSideEnteringAngled.Location = New Point(149, 255)
        PbSideEnteringAngled.Name = "PbSideEnteringAngled"
        PbSideEnteringAngled.Size = New Size(134, 78)
        PbSideEnteringAngled.TabIndex = 163
        PbSideEnteringAngled.TabStop = False
        ' 
        ' PbConicalVessel
        ' 
        PbConicalVessel.BackgroundImage = CType(resources.GetObject("PbConicalVessel.BackgroundImage"), Image)
        PbConicalVessel.BackgroundImageLayout = ImageLayout.Zoom
        PbConicalVessel.Location = New Point(295, 255)
        PbConicalVessel.Name = "PbConicalVessel"
        PbConicalVessel.Size = New Size(134, 78)
        PbConicalVessel.TabIndex = 206
        PbConicalVessel.TabStop = False
        ' 
        ' PbConicalSideView
        ' 
        PbConicalSideView.BackgroundImage = CType(resources.GetObject("PbConicalSideView.BackgroundImage"), Image)
        PbConicalSideView.BackgroundImageLayout = ImageLayout.Zoom
        PbConicalSideView.Location = New Point(441, 255)
        PbConicalSideView.Name = "PbConicalSideView"
        PbConicalSideView.Size = New Size(134, 78)
        PbConicalSideView.TabIndex = 209
        PbConicalSideView.TabStop = False
        ' 
        ' PbTLVsideView
        ' 
        PbTLVsideView.BackgroundImage = CType(resources.GetObject("PbTLVsideView.BackgroundImage"), Image)
        PbTLVsideView.BackgroundImageLayout = ImageLayout.Zoom
        PbTLVsideView.Location = New Point(587, 255)
        PbTLVsideView.Name = "PbTLVsideView"
        PbTLVsideView.Size = New Size(134, 78)
        PbTLVsideView.TabIndex = 210
        PbTLVsideView.TabStop = False
        ' 
        ' PbHorizontalSideView
        ' 
        PbHorizontalSideView.BackgroundImage = CType(resources.GetObject("PbHorizontalSideView.BackgroundImage"), Image)
        PbHorizontalSideView.BackgroundImageLayout = ImageLayout.Zoom
        PbHorizontalSideView.Location = New Point(733, 255)
        PbHorizontalSideView.Name = "PbHorizontalSideView"
        PbHorizontalSideView.Size = New Size(134, 78)
        PbHorizontalSideView.TabIndex = 207
        PbHorizontalSideView.TabStop = False
        ' 
        ' PbTLVbaffles
        ' 
        PbTLVbaffles.BackgroundImage = CType(resources.GetObject("PbTLVbaffles.BackgroundImage"), Image)
        PbTLVbaffles.BackgroundImageLayout = ImageLayout.Zoom
        PbTLVbaffles.Location = New Point(879, 255)
        PbTLVbaffles.Name = "PbTLVbaffles"
        PbTLVbaffles.Size = New Size(134, 78)
        PbTLVbaffles.TabIndex = 208
        PbTLVbaffles.TabStop = False
        ' 
        ' TLVbottomEntering
        ' 
        TLVbottomEntering.BackgroundImage = CType(resources.GetObject("TLVbottomEntering.BackgroundImage"), Image)
        TLVbottomEntering.BackgroundImageLayout = ImageLayout.Zoom
        TLVbottomEntering.Location = New Point(1025, 255)
        TLVbottomEntering.Name = "TLVbottomEntering"
        TLVbottomEntering.Size = New Size(134, 78)
        TLVbottomEntering.TabIndex = 211
        TLVbottomEntering.TabStop = False
        ' 
        ' PbCone
        ' 
        PbCone.BackgroundImage = CType(resources.GetObject("PbCone.BackgroundImage"), Image)
        PbCone.BackgroundImageLayout = ImageLayout.Zoom
        PbCone.Location = New Point(3, 339)
        PbCone.Name = "PbCone"
        PbCone.Size = New Size(134, 78)
        PbCone.TabIndex = 200
        PbCone.TabStop = False
        ' 
        ' PbNozzle
        ' 
        PbNozzle.BackgroundImage = CType(resources.GetObject("PbNozzle.BackgroundImage"), Image)
        PbNozzle.BackgroundImageLayout = ImageLayout.Zoom
        PbNozzle.Location = New Point(149, 339)
        PbNozzle.Name = "PbNozzle"
        PbNozzle.Size = New Size(134, 78)
        PbNozzle.TabIndex = 203
        PbNozzle.TabStop = False
        ' 
        ' PbKmSteadyBearing
        ' 
        PbKmSteadyBearing.BackgroundImage = CType(resources.GetObject("PbKmSteadyBearing.BackgroundImage"), Image)
        PbKmSteadyBearing.BackgroundImageLayout = ImageLayout.Zoom
        PbKmSteadyBearing.Location = New Point(295, 339)
        PbKmSteadyBearing.Name = "PbKmSteadyBearing"
        PbKmSteadyBearing.Size = New Size(134, 78)
        PbKmSteadyBearing.TabIndex = 202
        PbKmSteadyBearing.TabStop = False
        ' 
        ' ConeInducer2D
        ' 
        ConeInducer2D.BackgroundImage = CType(resources.GetObject("ConeInducer2D.BackgroundImage"), Image)
        ConeInducer2D.BackgroundImageLayout = ImageLayout.Zoom
        ConeInducer2D.Location = New Point(587, 339)
        ConeInducer2D.Name = "ConeInducer2D"
        ConeInducer2D.Size = New Size(134, 78)
        ConeInducer2D.TabIndex = 188
        ConeInducer2D.TabStop = False
        ' 
        ' KmShaftSide
        ' 
        KmShaftSide.BackgroundImage = CType(resources.GetObject("KmShaftSide.BackgroundImage"), Image)
        KmShaftSide.BackgroundImageLayout = ImageLayout.Zoom
        KmShaftSide.Location = New Point(733, 339)
        KmShaftSide.Name = "KmShaftSide"
        KmShaftSide.Size = New Size(113, 71)
        KmShaftSide.TabIndex = 189
        KmShaftSide.TabStop = False
        ' 
        ' PbShaftB
        ' 
        PbShaftB.BackgroundImage = CType(resources.GetObject("PbShaftB.BackgroundImage"), Image)
        PbShaftB.BackgroundImageLayout = ImageLayout.Zoom
        PbShaftB.Location = New Point(879, 339)
        PbShaftB.Name = "PbShaftB"
        PbShaftB.Size = New Size(113, 71)
        PbShaftB.TabIndex = 175
        PbShaftB.TabStop = False
        ' 
        ' PbShaftA
        ' 
        PbShaftA.BackgroundImage = CType(resources.GetObject("PbShaftA.BackgroundImage"), Image)
        PbShaftA.BackgroundImageLayout = ImageLayout.Zoom
        PbShaftA.Location = New Point(1025, 339)
        PbShaftA.Name = "PbShaftA"
        PbShaftA.Size = New Size(113, 71)
        PbShaftA.TabIndex = 174
        PbShaftA.TabStop = False
        ' 
        ' PbKmSteadyBearingStagnant
        ' 
        PbKmSteadyBearingStagnant.BackgroundImage = CType(resources.GetObject("PbKmSteadyBearingStagnant.BackgroundImage"), Image)
        PbKmSteadyBearingStagnant.BackgroundImageLayout = ImageLayout.Zoom
        PbKmSteadyBearingStagnant.Location = New Point(3, 423)
        PbKmSteadyBearingStagnant.Name = "PbKmSteadyBearingStagnant"
        PbKmSteadyBearingStagnant.Size = New Size(134, 78)
        PbKmSteadyBearingStagnant.TabIndex = 213
        PbKmSteadyBearingStagnant.TabStop = False
        ' 
        ' KM_Sprites_Vessels
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1425, 812)
        Controls.Add(TableLayoutPanel1)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Name = "KM_Sprites_Vessels"
        Text = "KM_Sprites_Vessels"
        TableLayoutPanel1.ResumeLayout(False)
        CType(PbKmSteadyBearingWhite, ComponentModel.ISupportInitialize).EndInit()
        CType(PbSweeperCurved, ComponentModel.ISupportInitialize).EndInit()
        CType(PbSweeperPitched, ComponentModel.ISupportInitialize).EndInit()
        CType(PbSweeperVertical, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoMagneticBottom, ComponentModel.ISupportInitialize).EndInit()
        CType(PbExtractor, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoDraftTube, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoDraftTubeZoom, ComponentModel.ISupportInitialize).EndInit()
        CType(PbCoaxialDisperser, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoVesselCylindrical, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoVesselRectangular, ComponentModel.ISupportInitialize).EndInit()
        CType(PbBottomMagnetic2, ComponentModel.ISupportInitialize).EndInit()
        CType(PbSideEnteringInGuide, ComponentModel.ISupportInitialize).EndInit()
        CType(PbRectangularBaffles, ComponentModel.ISupportInitialize).EndInit()
        CType(PbThreeLevelVessel, ComponentModel.ISupportInitialize).EndInit()
        CType(PbPortableMixer, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHorizontalVessel, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoStagesZoom, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHelixHeatX, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHeatScrews, ComponentModel.ISupportInitialize).EndInit()
        CType(PbVessel3Impellers, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoBottomEntering, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoStages, ComponentModel.ISupportInitialize).EndInit()
        CType(PbExternalCoils, ComponentModel.ISupportInitialize).EndInit()
        CType(PbVerticalCoils, ComponentModel.ISupportInitialize).EndInit()
        CType(PbVesselRCI, ComponentModel.ISupportInitialize).EndInit()
        CType(PbSideEnteringAngled, ComponentModel.ISupportInitialize).EndInit()
        CType(PbConicalVessel, ComponentModel.ISupportInitialize).EndInit()
        CType(PbConicalSideView, ComponentModel.ISupportInitialize).EndInit()
        CType(PbTLVsideView, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHorizontalSideView, ComponentModel.ISupportInitialize).EndInit()
        CType(PbTLVbaffles, ComponentModel.ISupportInitialize).EndInit()
        CType(TLVbottomEntering, ComponentModel.ISupportInitialize).EndInit()
        CType(PbCone, ComponentModel.ISupportInitialize).EndInit()
        CType(PbNozzle, ComponentModel.ISupportInitialize).EndInit()
        CType(PbKmSteadyBearing, ComponentModel.ISupportInitialize).EndInit()
        CType(ConeInducer2D, ComponentModel.ISupportInitialize).EndInit()
        CType(KmShaftSide, ComponentModel.ISupportInitialize).EndInit()
        CType(PbShaftB, ComponentModel.ISupportInitialize).EndInit()
        CType(PbShaftA, ComponentModel.ISupportInitialize).EndInit()
        CType(PbKmSteadyBearingStagnant, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PbCoaxialDisperser As PictureBox
    Friend WithEvents PbPortableMixer As PictureBox
    Friend WithEvents PbIsoMagneticBottom As PictureBox
    Friend WithEvents PbSweeperCurved As PictureBox
    Friend WithEvents PbSweeperPitched As PictureBox
    Friend WithEvents PbSweeperVertical As PictureBox
    Friend WithEvents PbThreeLevelVessel As PictureBox
    Friend WithEvents PbHorizontalVessel As PictureBox
    Friend WithEvents PbSideEnteringInGuide As PictureBox
    Friend WithEvents PbBottomMagnetic2 As PictureBox
    Friend WithEvents PbVessel3Impellers As PictureBox
    Friend WithEvents PbHeatScrews As PictureBox
    Friend WithEvents PbExtractor As PictureBox
    Friend WithEvents PbIsoStages As PictureBox
    Friend WithEvents PbIsoStagesZoom As PictureBox
    Friend WithEvents PbIsoVesselRectangular As PictureBox
    Friend WithEvents PbIsoVesselCylindrical As PictureBox
    Friend WithEvents PbIsoDraftTube As PictureBox
    Friend WithEvents PbIsoDraftTubeZoom As PictureBox
    Friend WithEvents PbIsoBottomEntering As PictureBox
    Friend WithEvents PbHelixHeatX As PictureBox
    Friend WithEvents PbRectangularBaffles As PictureBox
    Friend WithEvents PbVesselRCI As PictureBox
    Friend WithEvents PbSideEnteringAngled As PictureBox
    Friend WithEvents PbExternalCoils As PictureBox
    Friend WithEvents PbVerticalCoils As PictureBox
    Friend WithEvents PbShaftA As PictureBox
    Friend WithEvents PbShaftB As PictureBox
    Friend WithEvents ConeInducer2D As PictureBox
    Friend WithEvents KmShaftSide As PictureBox
    Friend WithEvents PbCone As PictureBox
    Friend WithEvents PbNozzle As PictureBox
    Friend WithEvents PbKmSteadyBearing As PictureBox
    Friend WithEvents PbConicalVessel As PictureBox
    Friend WithEvents PbTLVsideView As PictureBox
    Friend WithEvents PbTLVbaffles As PictureBox
    Friend WithEvents PbHorizontalSideView As PictureBox
    Friend WithEvents PbConicalSideView As PictureBox
    Friend WithEvents TLVbottomEntering As PictureBox
    Friend WithEvents PbKmSteadyBearingWhite As PictureBox
    Friend WithEvents PbKmSteadyBearingStagnant As PictureBox
End Class
