Partial Class KM_Sprites
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KM_Sprites))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PbExtractorSlicerSide = New System.Windows.Forms.PictureBox()
        Me.PbSlicerSide = New System.Windows.Forms.PictureBox()
        Me.PbExtractorSide = New System.Windows.Forms.PictureBox()
        Me.PbTicklerStraight = New System.Windows.Forms.PictureBox()
        Me.PbCounterFlow1 = New System.Windows.Forms.PictureBox()
        Me.PbCounterFlow2 = New System.Windows.Forms.PictureBox()
        Me.PbCBT = New System.Windows.Forms.PictureBox()
        Me.PbDisperserSawtooth = New System.Windows.Forms.PictureBox()
        Me.PbDisperserCS4 = New System.Windows.Forms.PictureBox()
        Me.PbDisperserCS1 = New System.Windows.Forms.PictureBox()
        Me.PbDisperserCoarse = New System.Windows.Forms.PictureBox()
        Me.PbDisperserCowles = New System.Windows.Forms.PictureBox()
        Me.PbDisperserBar = New System.Windows.Forms.PictureBox()
        Me.PbAirInducer = New System.Windows.Forms.PictureBox()
        Me.PbFoamBreaker = New System.Windows.Forms.PictureBox()
        Me.PbGLCBT2bl = New System.Windows.Forms.PictureBox()
        Me.PbGLHF4bl = New System.Windows.Forms.PictureBox()
        Me.PbGLPBT2blFull = New System.Windows.Forms.PictureBox()
        Me.PbGLPBT2blOnArms = New System.Windows.Forms.PictureBox()
        Me.PbGLRCI2bl = New System.Windows.Forms.PictureBox()
        Me.PbGLRCI3bl = New System.Windows.Forms.PictureBox()
        Me.PbGLVBT4bl = New System.Windows.Forms.PictureBox()
        Me.PbRDT = New System.Windows.Forms.PictureBox()
        Me.PbRiet = New System.Windows.Forms.PictureBox()
        Me.PbSmith = New System.Windows.Forms.PictureBox()
        Me.PbMiddleton = New System.Windows.Forms.PictureBox()
        Me.PbBT6 = New System.Windows.Forms.PictureBox()
        Me.PbHFrolled30deg = New System.Windows.Forms.PictureBox()
        Me.PbHFrolled40deg = New System.Windows.Forms.PictureBox()
        Me.PbHFN2bl = New System.Windows.Forms.PictureBox()
        Me.PbHFN3bl = New System.Windows.Forms.PictureBox()
        Me.PbHFM3blBack = New System.Windows.Forms.PictureBox()
        Me.KMHFW2bl = New System.Windows.Forms.PictureBox()
        Me.PbHFXW2bl = New System.Windows.Forms.PictureBox()
        Me.PbHFM2bl = New System.Windows.Forms.PictureBox()
        Me.PbCleanline2bl = New System.Windows.Forms.PictureBox()
        Me.PbSweeperCurved = New System.Windows.Forms.PictureBox()
        Me.PbSweeperPitched = New System.Windows.Forms.PictureBox()
        Me.PbSweeperVertical = New System.Windows.Forms.PictureBox()
        Me.PbPropeller2bl = New System.Windows.Forms.PictureBox()
        Me.PbPropeller3bl = New System.Windows.Forms.PictureBox()
        Me.PbGLPbt4BlCCW = New System.Windows.Forms.PictureBox()
        Me.PbGLPbt4Bl = New System.Windows.Forms.PictureBox()
        Me.PbSpiral = New System.Windows.Forms.PictureBox()
        Me.PbPBT2bl45deg = New System.Windows.Forms.PictureBox()
        Me.PbPBT2bl60deg = New System.Windows.Forms.PictureBox()
        Me.PBPBT4bl45deg = New System.Windows.Forms.PictureBox()
        Me.PbPBT4bl60deg = New System.Windows.Forms.PictureBox()
        Me.PbGlDiskFlat = New System.Windows.Forms.PictureBox()
        Me.PbRingMixer = New System.Windows.Forms.PictureBox()
        Me.BrumaginSideView = New System.Windows.Forms.PictureBox()
        Me.TrapezoidalSideView = New System.Windows.Forms.PictureBox()
        Me.CupBladeSideView = New System.Windows.Forms.PictureBox()
        Me.PbRaglessCurved = New System.Windows.Forms.PictureBox()
        Me.BrumaginTopView = New System.Windows.Forms.PictureBox()
        Me.DissolverSideView = New System.Windows.Forms.PictureBox()
        Me.PbPumper = New System.Windows.Forms.PictureBox()
        Me.PBPBT6bl45deg = New System.Windows.Forms.PictureBox()
        Me.PbPBT6bl60deg = New System.Windows.Forms.PictureBox()
        Me.PBVBT2bl = New System.Windows.Forms.PictureBox()
        Me.PBPBT4bl = New System.Windows.Forms.PictureBox()
        Me.PbVBT6bl = New System.Windows.Forms.PictureBox()
        Me.PbRCIWide30 = New System.Windows.Forms.PictureBox()
        Me.PbGasfoil = New System.Windows.Forms.PictureBox()
        Me.PbGasfoilCCW = New System.Windows.Forms.PictureBox()
        Me.PbMig = New System.Windows.Forms.PictureBox()
        Me.PbKmGLDiskConcaveCCW = New System.Windows.Forms.PictureBox()
        Me.PbJT2 = New System.Windows.Forms.PictureBox()
        Me.PbKmGLDiskConcave = New System.Windows.Forms.PictureBox()
        Me.PbPumperStraight = New System.Windows.Forms.PictureBox()
        Me.Rushton45degSide = New System.Windows.Forms.PictureBox()
        Me.Rushton60degSide = New System.Windows.Forms.PictureBox()
        Me.PBTStabilizerSide = New System.Windows.Forms.PictureBox()
        Me.PbSwprPitchVFlip = New System.Windows.Forms.PictureBox()
        Me.PbSwprPitchHVFlip = New System.Windows.Forms.PictureBox()
        Me.LongbladeSide1 = New System.Windows.Forms.PictureBox()
        Me.LongBladeSideWide = New System.Windows.Forms.PictureBox()
        Me.OptifoilSideA = New System.Windows.Forms.PictureBox()
        Me.OptifoilSideB = New System.Windows.Forms.PictureBox()
        Me.PBTOpenSide = New System.Windows.Forms.PictureBox()
        Me.RingFlatSideView = New System.Windows.Forms.PictureBox()
        Me.StelzerZeta2D = New System.Windows.Forms.PictureBox()
        Me.KmPBT30 = New System.Windows.Forms.PictureBox()
        Me.SawtoothSide = New System.Windows.Forms.PictureBox()
        Me.TrapezoidalSide = New System.Windows.Forms.PictureBox()
        Me.PB_HF_Med016 = New System.Windows.Forms.PictureBox()
        Me.PbHFWHx09 = New System.Windows.Forms.PictureBox()
        Me.PbRSaxialSmall = New System.Windows.Forms.PictureBox()
        Me.PbRSfineSmall = New System.Windows.Forms.PictureBox()
        Me.PbRSwideSmall = New System.Windows.Forms.PictureBox()
        Me.PbRSmediumSmall = New System.Windows.Forms.PictureBox()
        Me.PbRsSmall = New System.Windows.Forms.PictureBox()
        Me.PbRSaxial = New System.Windows.Forms.PictureBox()
        Me.PbRSfine = New System.Windows.Forms.PictureBox()
        Me.PbRSwider = New System.Windows.Forms.PictureBox()
        Me.PbRSmedium = New System.Windows.Forms.PictureBox()
        Me.PbRotorStator2D = New System.Windows.Forms.PictureBox()
        Me.PbRSangled = New System.Windows.Forms.PictureBox()
        Me.PbRSangledSmall = New System.Windows.Forms.PictureBox()
        Me.PbRSnarrow = New System.Windows.Forms.PictureBox()
        Me.PbRSnarrowSmall = New System.Windows.Forms.PictureBox()
        Me.PbRSXwide = New System.Windows.Forms.PictureBox()
        Me.PbRSXwideSmall = New System.Windows.Forms.PictureBox()
        Me.PbRSsquare = New System.Windows.Forms.PictureBox()
        Me.PbRSsquareSmall = New System.Windows.Forms.PictureBox()
        Me.PbRSvshape = New System.Windows.Forms.PictureBox()
        Me.PbRSvshapeSmall = New System.Windows.Forms.PictureBox()
        Me.Wedge2D = New System.Windows.Forms.PictureBox()
        Me.GasFoil2Blades = New System.Windows.Forms.PictureBox()
        Me.VBTopenSide = New System.Windows.Forms.PictureBox()
        Me.PbAquaJetB = New System.Windows.Forms.PictureBox()
        Me.PbFusionFD2 = New System.Windows.Forms.PictureBox()
        Me.PbSwprPitchedStraight = New System.Windows.Forms.PictureBox()
        Me.PbSwprVerticalStraight = New System.Windows.Forms.PictureBox()
        Me.PbSwprCurvedStraight = New System.Windows.Forms.PictureBox()
        Me.PbSwprCurved05deg = New System.Windows.Forms.PictureBox()
        Me.PbSwprCurved10deg = New System.Windows.Forms.PictureBox()
        Me.PbSwpr10deg = New System.Windows.Forms.PictureBox()
        Me.PbSwpr20deg = New System.Windows.Forms.PictureBox()
        Me.PbSwpr30deg = New System.Windows.Forms.PictureBox()
        Me.OptifoilSideC = New System.Windows.Forms.PictureBox()
        Me.PbRSmed2 = New System.Windows.Forms.PictureBox()
        Me.PbRSmed2Small = New System.Windows.Forms.PictureBox()
        Me.PbRSmed4 = New System.Windows.Forms.PictureBox()
        Me.PbRSmed4Small = New System.Windows.Forms.PictureBox()
        Me.PbRSW1M2small = New System.Windows.Forms.PictureBox()
        Me.PbRSW1M2 = New System.Windows.Forms.PictureBox()
        Me.PbRsMed0 = New System.Windows.Forms.PictureBox()
        Me.PbRsMed0small = New System.Windows.Forms.PictureBox()
        Me.PbMagRadialSmall = New System.Windows.Forms.PictureBox()
        Me.PbMagneticTall = New System.Windows.Forms.PictureBox()
        Me.PbMagneticLow = New System.Windows.Forms.PictureBox()
        Me.PbRSsmallholes = New System.Windows.Forms.PictureBox()
        Me.PbRSsmallholesSmall = New System.Windows.Forms.PictureBox()
        Me.PbCmSmall = New System.Windows.Forms.PictureBox()
        Me.PbColloidMill = New System.Windows.Forms.PictureBox()
        Me.PbRSsoloSmall = New System.Windows.Forms.PictureBox()
        Me.PbRSsolo = New System.Windows.Forms.PictureBox()
        Me.PbTickler = New System.Windows.Forms.PictureBox()
        Me.PbMagRadial2BlLow = New System.Windows.Forms.PictureBox()
        Me.PbMagRadial4BlLow = New System.Windows.Forms.PictureBox()
        Me.PbMagRadial2Bl = New System.Windows.Forms.PictureBox()
        Me.PbMagRadial4Bl = New System.Windows.Forms.PictureBox()
        Me.EkatoIsojetSide = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PbExtractorSlicerSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSlicerSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbExtractorSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbTicklerStraight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbCounterFlow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbCounterFlow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbCBT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbDisperserSawtooth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbDisperserCS4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbDisperserCS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbDisperserCoarse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbDisperserCowles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbDisperserBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbAirInducer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbFoamBreaker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbGLCBT2bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbGLHF4bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbGLPBT2blFull, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbGLPBT2blOnArms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbGLRCI2bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbGLRCI3bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbGLVBT4bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRDT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRiet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSmith, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMiddleton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBT6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbHFrolled30deg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbHFrolled40deg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbHFN2bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbHFN3bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbHFM3blBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KMHFW2bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbHFXW2bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbHFM2bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbCleanline2bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSweeperCurved, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSweeperPitched, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSweeperVertical, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbPropeller2bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbPropeller3bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbGLPbt4BlCCW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbGLPbt4Bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSpiral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbPBT2bl45deg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbPBT2bl60deg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBPBT4bl45deg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbPBT4bl60deg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbGlDiskFlat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRingMixer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BrumaginSideView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrapezoidalSideView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CupBladeSideView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRaglessCurved, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BrumaginTopView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DissolverSideView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbPumper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBPBT6bl45deg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbPBT6bl60deg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBVBT2bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBPBT4bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbVBT6bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRCIWide30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbGasfoil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbGasfoilCCW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbKmGLDiskConcaveCCW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbJT2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbKmGLDiskConcave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbPumperStraight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Rushton45degSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Rushton60degSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBTStabilizerSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSwprPitchVFlip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSwprPitchHVFlip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LongbladeSide1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LongBladeSideWide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptifoilSideA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptifoilSideB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBTOpenSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RingFlatSideView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StelzerZeta2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KmPBT30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SawtoothSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrapezoidalSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_HF_Med016, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbHFWHx09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSaxialSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSfineSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSwideSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSmediumSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRsSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSaxial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSfine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSwider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSmedium, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRotorStator2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSangled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSangledSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSnarrow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSnarrowSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSXwide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSXwideSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSsquare, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSsquareSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSvshape, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSvshapeSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Wedge2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GasFoil2Blades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VBTopenSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbAquaJetB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbFusionFD2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSwprPitchedStraight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSwprVerticalStraight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSwprCurvedStraight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSwprCurved05deg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSwprCurved10deg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSwpr10deg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSwpr20deg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbSwpr30deg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptifoilSideC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSmed2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSmed2Small, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSmed4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSmed4Small, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSW1M2small, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSW1M2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRsMed0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRsMed0small, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMagRadialSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMagneticTall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMagneticLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSsmallholes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSsmallholesSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbCmSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbColloidMill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSsoloSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbRSsolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbTickler, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMagRadial2BlLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMagRadial4BlLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMagRadial2Bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbMagRadial4Bl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EkatoIsojetSide, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 12
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel1.Controls.Add(Me.PbExtractorSlicerSide, 5, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSlicerSide, 4, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.PbExtractorSide, 3, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.PbTicklerStraight, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.PbCounterFlow1, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbCounterFlow2, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbCBT, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbDisperserSawtooth, 9, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbDisperserCS4, 8, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbDisperserCS1, 7, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbDisperserCoarse, 6, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbDisperserCowles, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbDisperserBar, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbAirInducer, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PbFoamBreaker, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbGLCBT2bl, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbGLHF4bl, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbGLPBT2blFull, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbGLPBT2blOnArms, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbGLRCI2bl, 5, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbGLRCI3bl, 6, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbGLVBT4bl, 7, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRDT, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRiet, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSmith, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMiddleton, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbBT6, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbHFrolled30deg, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbHFrolled40deg, 6, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbHFN2bl, 7, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbHFN3bl, 8, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbHFM3blBack, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.KMHFW2bl, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbHFXW2bl, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbHFM2bl, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbCleanline2bl, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSweeperCurved, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSweeperPitched, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSweeperVertical, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbPropeller2bl, 7, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbPropeller3bl, 8, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbGLPbt4BlCCW, 8, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbGLPbt4Bl, 9, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSpiral, 9, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbPBT2bl45deg, 6, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbPBT2bl60deg, 7, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PBPBT4bl45deg, 8, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbPBT4bl60deg, 9, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbGlDiskFlat, 8, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRingMixer, 9, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BrumaginSideView, 11, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TrapezoidalSideView, 11, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.CupBladeSideView, 11, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRaglessCurved, 11, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.BrumaginTopView, 10, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.DissolverSideView, 10, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.PbPumper, 10, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PBPBT6bl45deg, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbPBT6bl60deg, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PBVBT2bl, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PBPBT4bl, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbVBT6bl, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRCIWide30, 9, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PbGasfoil, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbGasfoilCCW, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMig, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PbKmGLDiskConcaveCCW, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PbJT2, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PbKmGLDiskConcave, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PbPumperStraight, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Rushton45degSide, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Rushton60degSide, 4, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PBTStabilizerSide, 5, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSwprPitchVFlip, 6, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSwprPitchHVFlip, 7, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.LongbladeSide1, 8, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.LongBladeSideWide, 9, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.OptifoilSideA, 10, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.OptifoilSideB, 11, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PBTOpenSide, 10, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.RingFlatSideView, 11, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.StelzerZeta2D, 11, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.KmPBT30, 10, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.SawtoothSide, 10, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TrapezoidalSide, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.PB_HF_Med016, 6, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbHFWHx09, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSaxialSmall, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSfineSmall, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSwideSmall, 2, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSmediumSmall, 3, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRsSmall, 4, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSaxial, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSfine, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSwider, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSmedium, 3, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRotorStator2D, 4, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSangled, 5, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSangledSmall, 5, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSnarrow, 6, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSnarrowSmall, 6, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSXwide, 7, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSXwideSmall, 7, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSsquare, 8, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSsquareSmall, 8, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSvshape, 9, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSvshapeSmall, 9, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Wedge2D, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.GasFoil2Blades, 5, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.VBTopenSide, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.PbAquaJetB, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.PbFusionFD2, 3, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSwprPitchedStraight, 4, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSwprVerticalStraight, 5, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSwprCurvedStraight, 6, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSwprCurved05deg, 7, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSwprCurved10deg, 8, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSwpr10deg, 9, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSwpr20deg, 10, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.PbSwpr30deg, 11, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.OptifoilSideC, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSmed2, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSmed2Small, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSmed4, 4, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSmed4Small, 5, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSW1M2small, 3, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSW1M2, 2, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRsMed0, 6, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRsMed0small, 7, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMagRadialSmall, 2, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMagneticTall, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMagneticLow, 1, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSsmallholes, 8, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSsmallholesSmall, 9, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.PbCmSmall, 10, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.PbColloidMill, 11, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSsoloSmall, 10, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.PbRSsolo, 11, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.PbTickler, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMagRadial2BlLow, 8, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMagRadial4BlLow, 7, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMagRadial2Bl, 5, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.PbMagRadial4Bl, 4, 12)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(21, 12)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 13
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.6923075!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.6923075!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.6923075!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.6923075!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.6923075!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.6923075!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.6923075!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.6923075!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.6923075!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.6923075!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.6923075!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.6923075!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.6923075!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1380, 1000)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'PbExtractorSlicerSide
        '
        Me.PbExtractorSlicerSide.BackgroundImage = CType(resources.GetObject("PbExtractorSlicerSide.BackgroundImage"), System.Drawing.Image)
        Me.PbExtractorSlicerSide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbExtractorSlicerSide.ErrorImage = Nothing
        Me.PbExtractorSlicerSide.InitialImage = Nothing
        Me.PbExtractorSlicerSide.Location = New System.Drawing.Point(573, 611)
        Me.PbExtractorSlicerSide.Name = "PbExtractorSlicerSide"
        Me.PbExtractorSlicerSide.Size = New System.Drawing.Size(108, 64)
        Me.PbExtractorSlicerSide.TabIndex = 268
        Me.PbExtractorSlicerSide.TabStop = False
        '
        'PbSlicerSide
        '
        Me.PbSlicerSide.BackgroundImage = CType(resources.GetObject("PbSlicerSide.BackgroundImage"), System.Drawing.Image)
        Me.PbSlicerSide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSlicerSide.ErrorImage = Nothing
        Me.PbSlicerSide.InitialImage = Nothing
        Me.PbSlicerSide.Location = New System.Drawing.Point(459, 611)
        Me.PbSlicerSide.Name = "PbSlicerSide"
        Me.PbSlicerSide.Size = New System.Drawing.Size(108, 64)
        Me.PbSlicerSide.TabIndex = 267
        Me.PbSlicerSide.TabStop = False
        '
        'PbExtractorSide
        '
        Me.PbExtractorSide.BackgroundImage = CType(resources.GetObject("PbExtractorSide.BackgroundImage"), System.Drawing.Image)
        Me.PbExtractorSide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbExtractorSide.ErrorImage = Nothing
        Me.PbExtractorSide.InitialImage = Nothing
        Me.PbExtractorSide.Location = New System.Drawing.Point(345, 611)
        Me.PbExtractorSide.Name = "PbExtractorSide"
        Me.PbExtractorSide.Size = New System.Drawing.Size(108, 64)
        Me.PbExtractorSide.TabIndex = 266
        Me.PbExtractorSide.TabStop = False
        '
        'PbTicklerStraight
        '
        Me.PbTicklerStraight.BackgroundImage = CType(resources.GetObject("PbTicklerStraight.BackgroundImage"), System.Drawing.Image)
        Me.PbTicklerStraight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbTicklerStraight.ErrorImage = Nothing
        Me.PbTicklerStraight.InitialImage = Nothing
        Me.PbTicklerStraight.Location = New System.Drawing.Point(231, 611)
        Me.PbTicklerStraight.Name = "PbTicklerStraight"
        Me.PbTicklerStraight.Size = New System.Drawing.Size(108, 64)
        Me.PbTicklerStraight.TabIndex = 265
        Me.PbTicklerStraight.TabStop = False
        '
        'PbCounterFlow1
        '
        Me.PbCounterFlow1.BackgroundImage = CType(resources.GetObject("PbCounterFlow1.BackgroundImage"), System.Drawing.Image)
        Me.PbCounterFlow1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbCounterFlow1.Location = New System.Drawing.Point(3, 231)
        Me.PbCounterFlow1.Name = "PbCounterFlow1"
        Me.PbCounterFlow1.Size = New System.Drawing.Size(108, 64)
        Me.PbCounterFlow1.TabIndex = 28
        Me.PbCounterFlow1.TabStop = False
        '
        'PbCounterFlow2
        '
        Me.PbCounterFlow2.BackgroundImage = CType(resources.GetObject("PbCounterFlow2.BackgroundImage"), System.Drawing.Image)
        Me.PbCounterFlow2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbCounterFlow2.Location = New System.Drawing.Point(117, 231)
        Me.PbCounterFlow2.Name = "PbCounterFlow2"
        Me.PbCounterFlow2.Size = New System.Drawing.Size(108, 64)
        Me.PbCounterFlow2.TabIndex = 29
        Me.PbCounterFlow2.TabStop = False
        '
        'PbCBT
        '
        Me.PbCBT.BackgroundImage = CType(resources.GetObject("PbCBT.BackgroundImage"), System.Drawing.Image)
        Me.PbCBT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbCBT.Location = New System.Drawing.Point(231, 231)
        Me.PbCBT.Name = "PbCBT"
        Me.PbCBT.Size = New System.Drawing.Size(108, 64)
        Me.PbCBT.TabIndex = 30
        Me.PbCBT.TabStop = False
        '
        'PbDisperserSawtooth
        '
        Me.PbDisperserSawtooth.BackgroundImage = CType(resources.GetObject("PbDisperserSawtooth.BackgroundImage"), System.Drawing.Image)
        Me.PbDisperserSawtooth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbDisperserSawtooth.Location = New System.Drawing.Point(1029, 231)
        Me.PbDisperserSawtooth.Name = "PbDisperserSawtooth"
        Me.PbDisperserSawtooth.Size = New System.Drawing.Size(108, 64)
        Me.PbDisperserSawtooth.TabIndex = 36
        Me.PbDisperserSawtooth.TabStop = False
        '
        'PbDisperserCS4
        '
        Me.PbDisperserCS4.BackgroundImage = CType(resources.GetObject("PbDisperserCS4.BackgroundImage"), System.Drawing.Image)
        Me.PbDisperserCS4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbDisperserCS4.Location = New System.Drawing.Point(915, 231)
        Me.PbDisperserCS4.Name = "PbDisperserCS4"
        Me.PbDisperserCS4.Size = New System.Drawing.Size(108, 64)
        Me.PbDisperserCS4.TabIndex = 35
        Me.PbDisperserCS4.TabStop = False
        '
        'PbDisperserCS1
        '
        Me.PbDisperserCS1.BackgroundImage = CType(resources.GetObject("PbDisperserCS1.BackgroundImage"), System.Drawing.Image)
        Me.PbDisperserCS1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbDisperserCS1.Location = New System.Drawing.Point(801, 231)
        Me.PbDisperserCS1.Name = "PbDisperserCS1"
        Me.PbDisperserCS1.Size = New System.Drawing.Size(108, 64)
        Me.PbDisperserCS1.TabIndex = 34
        Me.PbDisperserCS1.TabStop = False
        '
        'PbDisperserCoarse
        '
        Me.PbDisperserCoarse.BackgroundImage = CType(resources.GetObject("PbDisperserCoarse.BackgroundImage"), System.Drawing.Image)
        Me.PbDisperserCoarse.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbDisperserCoarse.Location = New System.Drawing.Point(687, 231)
        Me.PbDisperserCoarse.Name = "PbDisperserCoarse"
        Me.PbDisperserCoarse.Size = New System.Drawing.Size(108, 64)
        Me.PbDisperserCoarse.TabIndex = 33
        Me.PbDisperserCoarse.TabStop = False
        '
        'PbDisperserCowles
        '
        Me.PbDisperserCowles.BackgroundImage = CType(resources.GetObject("PbDisperserCowles.BackgroundImage"), System.Drawing.Image)
        Me.PbDisperserCowles.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbDisperserCowles.Location = New System.Drawing.Point(573, 231)
        Me.PbDisperserCowles.Name = "PbDisperserCowles"
        Me.PbDisperserCowles.Size = New System.Drawing.Size(108, 64)
        Me.PbDisperserCowles.TabIndex = 32
        Me.PbDisperserCowles.TabStop = False
        '
        'PbDisperserBar
        '
        Me.PbDisperserBar.BackgroundImage = CType(resources.GetObject("PbDisperserBar.BackgroundImage"), System.Drawing.Image)
        Me.PbDisperserBar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbDisperserBar.Location = New System.Drawing.Point(459, 231)
        Me.PbDisperserBar.Name = "PbDisperserBar"
        Me.PbDisperserBar.Size = New System.Drawing.Size(108, 64)
        Me.PbDisperserBar.TabIndex = 31
        Me.PbDisperserBar.TabStop = False
        '
        'PbAirInducer
        '
        Me.PbAirInducer.BackgroundImage = CType(resources.GetObject("PbAirInducer.BackgroundImage"), System.Drawing.Image)
        Me.PbAirInducer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbAirInducer.Location = New System.Drawing.Point(345, 231)
        Me.PbAirInducer.Name = "PbAirInducer"
        Me.PbAirInducer.Size = New System.Drawing.Size(108, 64)
        Me.PbAirInducer.TabIndex = 26
        Me.PbAirInducer.TabStop = False
        '
        'PbFoamBreaker
        '
        Me.PbFoamBreaker.BackgroundImage = CType(resources.GetObject("PbFoamBreaker.BackgroundImage"), System.Drawing.Image)
        Me.PbFoamBreaker.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbFoamBreaker.Location = New System.Drawing.Point(3, 307)
        Me.PbFoamBreaker.Name = "PbFoamBreaker"
        Me.PbFoamBreaker.Size = New System.Drawing.Size(108, 64)
        Me.PbFoamBreaker.TabIndex = 37
        Me.PbFoamBreaker.TabStop = False
        '
        'PbGLCBT2bl
        '
        Me.PbGLCBT2bl.BackgroundImage = CType(resources.GetObject("PbGLCBT2bl.BackgroundImage"), System.Drawing.Image)
        Me.PbGLCBT2bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbGLCBT2bl.Location = New System.Drawing.Point(117, 307)
        Me.PbGLCBT2bl.Name = "PbGLCBT2bl"
        Me.PbGLCBT2bl.Size = New System.Drawing.Size(108, 64)
        Me.PbGLCBT2bl.TabIndex = 38
        Me.PbGLCBT2bl.TabStop = False
        '
        'PbGLHF4bl
        '
        Me.PbGLHF4bl.BackgroundImage = CType(resources.GetObject("PbGLHF4bl.BackgroundImage"), System.Drawing.Image)
        Me.PbGLHF4bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbGLHF4bl.Location = New System.Drawing.Point(231, 307)
        Me.PbGLHF4bl.Name = "PbGLHF4bl"
        Me.PbGLHF4bl.Size = New System.Drawing.Size(108, 64)
        Me.PbGLHF4bl.TabIndex = 39
        Me.PbGLHF4bl.TabStop = False
        '
        'PbGLPBT2blFull
        '
        Me.PbGLPBT2blFull.BackgroundImage = CType(resources.GetObject("PbGLPBT2blFull.BackgroundImage"), System.Drawing.Image)
        Me.PbGLPBT2blFull.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbGLPBT2blFull.Location = New System.Drawing.Point(345, 307)
        Me.PbGLPBT2blFull.Name = "PbGLPBT2blFull"
        Me.PbGLPBT2blFull.Size = New System.Drawing.Size(108, 64)
        Me.PbGLPBT2blFull.TabIndex = 40
        Me.PbGLPBT2blFull.TabStop = False
        '
        'PbGLPBT2blOnArms
        '
        Me.PbGLPBT2blOnArms.BackgroundImage = CType(resources.GetObject("PbGLPBT2blOnArms.BackgroundImage"), System.Drawing.Image)
        Me.PbGLPBT2blOnArms.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbGLPBT2blOnArms.Location = New System.Drawing.Point(459, 307)
        Me.PbGLPBT2blOnArms.Name = "PbGLPBT2blOnArms"
        Me.PbGLPBT2blOnArms.Size = New System.Drawing.Size(108, 64)
        Me.PbGLPBT2blOnArms.TabIndex = 41
        Me.PbGLPBT2blOnArms.TabStop = False
        '
        'PbGLRCI2bl
        '
        Me.PbGLRCI2bl.BackgroundImage = CType(resources.GetObject("PbGLRCI2bl.BackgroundImage"), System.Drawing.Image)
        Me.PbGLRCI2bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbGLRCI2bl.Location = New System.Drawing.Point(573, 307)
        Me.PbGLRCI2bl.Name = "PbGLRCI2bl"
        Me.PbGLRCI2bl.Size = New System.Drawing.Size(108, 64)
        Me.PbGLRCI2bl.TabIndex = 42
        Me.PbGLRCI2bl.TabStop = False
        '
        'PbGLRCI3bl
        '
        Me.PbGLRCI3bl.BackgroundImage = CType(resources.GetObject("PbGLRCI3bl.BackgroundImage"), System.Drawing.Image)
        Me.PbGLRCI3bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbGLRCI3bl.Location = New System.Drawing.Point(687, 307)
        Me.PbGLRCI3bl.Name = "PbGLRCI3bl"
        Me.PbGLRCI3bl.Size = New System.Drawing.Size(108, 64)
        Me.PbGLRCI3bl.TabIndex = 43
        Me.PbGLRCI3bl.TabStop = False
        '
        'PbGLVBT4bl
        '
        Me.PbGLVBT4bl.BackgroundImage = CType(resources.GetObject("PbGLVBT4bl.BackgroundImage"), System.Drawing.Image)
        Me.PbGLVBT4bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbGLVBT4bl.Location = New System.Drawing.Point(801, 307)
        Me.PbGLVBT4bl.Name = "PbGLVBT4bl"
        Me.PbGLVBT4bl.Size = New System.Drawing.Size(108, 64)
        Me.PbGLVBT4bl.TabIndex = 44
        Me.PbGLVBT4bl.TabStop = False
        '
        'PbRDT
        '
        Me.PbRDT.BackgroundImage = CType(resources.GetObject("PbRDT.BackgroundImage"), System.Drawing.Image)
        Me.PbRDT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRDT.Location = New System.Drawing.Point(3, 3)
        Me.PbRDT.Name = "PbRDT"
        Me.PbRDT.Size = New System.Drawing.Size(108, 64)
        Me.PbRDT.TabIndex = 5
        Me.PbRDT.TabStop = False
        '
        'PbRiet
        '
        Me.PbRiet.BackgroundImage = CType(resources.GetObject("PbRiet.BackgroundImage"), System.Drawing.Image)
        Me.PbRiet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRiet.Location = New System.Drawing.Point(117, 3)
        Me.PbRiet.Name = "PbRiet"
        Me.PbRiet.Size = New System.Drawing.Size(108, 64)
        Me.PbRiet.TabIndex = 6
        Me.PbRiet.TabStop = False
        '
        'PbSmith
        '
        Me.PbSmith.BackgroundImage = CType(resources.GetObject("PbSmith.BackgroundImage"), System.Drawing.Image)
        Me.PbSmith.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSmith.Location = New System.Drawing.Point(231, 3)
        Me.PbSmith.Name = "PbSmith"
        Me.PbSmith.Size = New System.Drawing.Size(108, 64)
        Me.PbSmith.TabIndex = 3
        Me.PbSmith.TabStop = False
        '
        'PbMiddleton
        '
        Me.PbMiddleton.BackgroundImage = CType(resources.GetObject("PbMiddleton.BackgroundImage"), System.Drawing.Image)
        Me.PbMiddleton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMiddleton.Location = New System.Drawing.Point(345, 3)
        Me.PbMiddleton.Name = "PbMiddleton"
        Me.PbMiddleton.Size = New System.Drawing.Size(108, 64)
        Me.PbMiddleton.TabIndex = 7
        Me.PbMiddleton.TabStop = False
        '
        'PbBT6
        '
        Me.PbBT6.BackgroundImage = CType(resources.GetObject("PbBT6.BackgroundImage"), System.Drawing.Image)
        Me.PbBT6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbBT6.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.PbBT6.Location = New System.Drawing.Point(459, 3)
        Me.PbBT6.Name = "PbBT6"
        Me.PbBT6.Size = New System.Drawing.Size(108, 64)
        Me.PbBT6.TabIndex = 2
        Me.PbBT6.TabStop = False
        '
        'PbHFrolled30deg
        '
        Me.PbHFrolled30deg.BackgroundImage = CType(resources.GetObject("PbHFrolled30deg.BackgroundImage"), System.Drawing.Image)
        Me.PbHFrolled30deg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbHFrolled30deg.Location = New System.Drawing.Point(573, 79)
        Me.PbHFrolled30deg.Name = "PbHFrolled30deg"
        Me.PbHFrolled30deg.Size = New System.Drawing.Size(108, 64)
        Me.PbHFrolled30deg.TabIndex = 12
        Me.PbHFrolled30deg.TabStop = False
        '
        'PbHFrolled40deg
        '
        Me.PbHFrolled40deg.BackgroundImage = CType(resources.GetObject("PbHFrolled40deg.BackgroundImage"), System.Drawing.Image)
        Me.PbHFrolled40deg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbHFrolled40deg.Location = New System.Drawing.Point(687, 79)
        Me.PbHFrolled40deg.Name = "PbHFrolled40deg"
        Me.PbHFrolled40deg.Size = New System.Drawing.Size(108, 64)
        Me.PbHFrolled40deg.TabIndex = 15
        Me.PbHFrolled40deg.TabStop = False
        '
        'PbHFN2bl
        '
        Me.PbHFN2bl.BackgroundImage = CType(resources.GetObject("PbHFN2bl.BackgroundImage"), System.Drawing.Image)
        Me.PbHFN2bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbHFN2bl.Location = New System.Drawing.Point(801, 79)
        Me.PbHFN2bl.Name = "PbHFN2bl"
        Me.PbHFN2bl.Size = New System.Drawing.Size(108, 64)
        Me.PbHFN2bl.TabIndex = 16
        Me.PbHFN2bl.TabStop = False
        '
        'PbHFN3bl
        '
        Me.PbHFN3bl.BackgroundImage = CType(resources.GetObject("PbHFN3bl.BackgroundImage"), System.Drawing.Image)
        Me.PbHFN3bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbHFN3bl.Location = New System.Drawing.Point(915, 79)
        Me.PbHFN3bl.Name = "PbHFN3bl"
        Me.PbHFN3bl.Size = New System.Drawing.Size(108, 64)
        Me.PbHFN3bl.TabIndex = 17
        Me.PbHFN3bl.TabStop = False
        '
        'PbHFM3blBack
        '
        Me.PbHFM3blBack.BackgroundImage = CType(resources.GetObject("PbHFM3blBack.BackgroundImage"), System.Drawing.Image)
        Me.PbHFM3blBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbHFM3blBack.Location = New System.Drawing.Point(231, 155)
        Me.PbHFM3blBack.Name = "PbHFM3blBack"
        Me.PbHFM3blBack.Size = New System.Drawing.Size(108, 64)
        Me.PbHFM3blBack.TabIndex = 21
        Me.PbHFM3blBack.TabStop = False
        '
        'KMHFW2bl
        '
        Me.KMHFW2bl.BackgroundImage = CType(resources.GetObject("KMHFW2bl.BackgroundImage"), System.Drawing.Image)
        Me.KMHFW2bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.KMHFW2bl.Location = New System.Drawing.Point(345, 155)
        Me.KMHFW2bl.Name = "KMHFW2bl"
        Me.KMHFW2bl.Size = New System.Drawing.Size(108, 64)
        Me.KMHFW2bl.TabIndex = 22
        Me.KMHFW2bl.TabStop = False
        '
        'PbHFXW2bl
        '
        Me.PbHFXW2bl.BackgroundImage = CType(resources.GetObject("PbHFXW2bl.BackgroundImage"), System.Drawing.Image)
        Me.PbHFXW2bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbHFXW2bl.ErrorImage = CType(resources.GetObject("PbHFXW2bl.ErrorImage"), System.Drawing.Image)
        Me.PbHFXW2bl.Location = New System.Drawing.Point(459, 155)
        Me.PbHFXW2bl.Name = "PbHFXW2bl"
        Me.PbHFXW2bl.Size = New System.Drawing.Size(108, 64)
        Me.PbHFXW2bl.TabIndex = 23
        Me.PbHFXW2bl.TabStop = False
        '
        'PbHFM2bl
        '
        Me.PbHFM2bl.BackgroundImage = CType(resources.GetObject("PbHFM2bl.BackgroundImage"), System.Drawing.Image)
        Me.PbHFM2bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbHFM2bl.Location = New System.Drawing.Point(117, 155)
        Me.PbHFM2bl.Name = "PbHFM2bl"
        Me.PbHFM2bl.Size = New System.Drawing.Size(108, 64)
        Me.PbHFM2bl.TabIndex = 19
        Me.PbHFM2bl.TabStop = False
        '
        'PbCleanline2bl
        '
        Me.PbCleanline2bl.BackgroundImage = CType(resources.GetObject("PbCleanline2bl.BackgroundImage"), System.Drawing.Image)
        Me.PbCleanline2bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbCleanline2bl.Location = New System.Drawing.Point(3, 155)
        Me.PbCleanline2bl.Name = "PbCleanline2bl"
        Me.PbCleanline2bl.Size = New System.Drawing.Size(108, 64)
        Me.PbCleanline2bl.TabIndex = 27
        Me.PbCleanline2bl.TabStop = False
        '
        'PbSweeperCurved
        '
        Me.PbSweeperCurved.BackgroundImage = CType(resources.GetObject("PbSweeperCurved.BackgroundImage"), System.Drawing.Image)
        Me.PbSweeperCurved.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSweeperCurved.Location = New System.Drawing.Point(573, 3)
        Me.PbSweeperCurved.Name = "PbSweeperCurved"
        Me.PbSweeperCurved.Size = New System.Drawing.Size(108, 64)
        Me.PbSweeperCurved.TabIndex = 61
        Me.PbSweeperCurved.TabStop = False
        '
        'PbSweeperPitched
        '
        Me.PbSweeperPitched.BackgroundImage = CType(resources.GetObject("PbSweeperPitched.BackgroundImage"), System.Drawing.Image)
        Me.PbSweeperPitched.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSweeperPitched.Location = New System.Drawing.Point(687, 3)
        Me.PbSweeperPitched.Name = "PbSweeperPitched"
        Me.PbSweeperPitched.Size = New System.Drawing.Size(108, 64)
        Me.PbSweeperPitched.TabIndex = 62
        Me.PbSweeperPitched.TabStop = False
        '
        'PbSweeperVertical
        '
        Me.PbSweeperVertical.BackgroundImage = CType(resources.GetObject("PbSweeperVertical.BackgroundImage"), System.Drawing.Image)
        Me.PbSweeperVertical.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSweeperVertical.Location = New System.Drawing.Point(801, 3)
        Me.PbSweeperVertical.Name = "PbSweeperVertical"
        Me.PbSweeperVertical.Size = New System.Drawing.Size(108, 64)
        Me.PbSweeperVertical.TabIndex = 63
        Me.PbSweeperVertical.TabStop = False
        '
        'PbPropeller2bl
        '
        Me.PbPropeller2bl.BackgroundImage = CType(resources.GetObject("PbPropeller2bl.BackgroundImage"), System.Drawing.Image)
        Me.PbPropeller2bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbPropeller2bl.Location = New System.Drawing.Point(801, 155)
        Me.PbPropeller2bl.Name = "PbPropeller2bl"
        Me.PbPropeller2bl.Size = New System.Drawing.Size(108, 64)
        Me.PbPropeller2bl.TabIndex = 57
        Me.PbPropeller2bl.TabStop = False
        '
        'PbPropeller3bl
        '
        Me.PbPropeller3bl.BackgroundImage = CType(resources.GetObject("PbPropeller3bl.BackgroundImage"), System.Drawing.Image)
        Me.PbPropeller3bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbPropeller3bl.Location = New System.Drawing.Point(915, 155)
        Me.PbPropeller3bl.Name = "PbPropeller3bl"
        Me.PbPropeller3bl.Size = New System.Drawing.Size(108, 64)
        Me.PbPropeller3bl.TabIndex = 58
        Me.PbPropeller3bl.TabStop = False
        '
        'PbGLPbt4BlCCW
        '
        Me.PbGLPbt4BlCCW.BackgroundImage = CType(resources.GetObject("PbGLPbt4BlCCW.BackgroundImage"), System.Drawing.Image)
        Me.PbGLPbt4BlCCW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbGLPbt4BlCCW.Location = New System.Drawing.Point(915, 307)
        Me.PbGLPbt4BlCCW.Name = "PbGLPbt4BlCCW"
        Me.PbGLPbt4BlCCW.Size = New System.Drawing.Size(108, 64)
        Me.PbGLPbt4BlCCW.TabIndex = 82
        Me.PbGLPbt4BlCCW.TabStop = False
        '
        'PbGLPbt4Bl
        '
        Me.PbGLPbt4Bl.BackgroundImage = CType(resources.GetObject("PbGLPbt4Bl.BackgroundImage"), System.Drawing.Image)
        Me.PbGLPbt4Bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbGLPbt4Bl.Location = New System.Drawing.Point(1029, 307)
        Me.PbGLPbt4Bl.Name = "PbGLPbt4Bl"
        Me.PbGLPbt4Bl.Size = New System.Drawing.Size(108, 64)
        Me.PbGLPbt4Bl.TabIndex = 83
        Me.PbGLPbt4Bl.TabStop = False
        '
        'PbSpiral
        '
        Me.PbSpiral.BackgroundImage = CType(resources.GetObject("PbSpiral.BackgroundImage"), System.Drawing.Image)
        Me.PbSpiral.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSpiral.Location = New System.Drawing.Point(1029, 155)
        Me.PbSpiral.Name = "PbSpiral"
        Me.PbSpiral.Size = New System.Drawing.Size(108, 64)
        Me.PbSpiral.TabIndex = 60
        Me.PbSpiral.TabStop = False
        '
        'PbPBT2bl45deg
        '
        Me.PbPBT2bl45deg.BackgroundImage = CType(resources.GetObject("PbPBT2bl45deg.BackgroundImage"), System.Drawing.Image)
        Me.PbPBT2bl45deg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbPBT2bl45deg.Location = New System.Drawing.Point(687, 383)
        Me.PbPBT2bl45deg.Name = "PbPBT2bl45deg"
        Me.PbPBT2bl45deg.Size = New System.Drawing.Size(108, 64)
        Me.PbPBT2bl45deg.TabIndex = 51
        Me.PbPBT2bl45deg.TabStop = False
        '
        'PbPBT2bl60deg
        '
        Me.PbPBT2bl60deg.BackgroundImage = CType(resources.GetObject("PbPBT2bl60deg.BackgroundImage"), System.Drawing.Image)
        Me.PbPBT2bl60deg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbPBT2bl60deg.Location = New System.Drawing.Point(801, 383)
        Me.PbPBT2bl60deg.Name = "PbPBT2bl60deg"
        Me.PbPBT2bl60deg.Size = New System.Drawing.Size(108, 64)
        Me.PbPBT2bl60deg.TabIndex = 52
        Me.PbPBT2bl60deg.TabStop = False
        '
        'PBPBT4bl45deg
        '
        Me.PBPBT4bl45deg.BackgroundImage = CType(resources.GetObject("PBPBT4bl45deg.BackgroundImage"), System.Drawing.Image)
        Me.PBPBT4bl45deg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PBPBT4bl45deg.Location = New System.Drawing.Point(915, 383)
        Me.PBPBT4bl45deg.Name = "PBPBT4bl45deg"
        Me.PBPBT4bl45deg.Size = New System.Drawing.Size(108, 64)
        Me.PBPBT4bl45deg.TabIndex = 53
        Me.PBPBT4bl45deg.TabStop = False
        '
        'PbPBT4bl60deg
        '
        Me.PbPBT4bl60deg.BackgroundImage = CType(resources.GetObject("PbPBT4bl60deg.BackgroundImage"), System.Drawing.Image)
        Me.PbPBT4bl60deg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbPBT4bl60deg.Location = New System.Drawing.Point(1029, 383)
        Me.PbPBT4bl60deg.Name = "PbPBT4bl60deg"
        Me.PbPBT4bl60deg.Size = New System.Drawing.Size(108, 64)
        Me.PbPBT4bl60deg.TabIndex = 54
        Me.PbPBT4bl60deg.TabStop = False
        '
        'PbGlDiskFlat
        '
        Me.PbGlDiskFlat.BackgroundImage = CType(resources.GetObject("PbGlDiskFlat.BackgroundImage"), System.Drawing.Image)
        Me.PbGlDiskFlat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbGlDiskFlat.Location = New System.Drawing.Point(915, 3)
        Me.PbGlDiskFlat.Name = "PbGlDiskFlat"
        Me.PbGlDiskFlat.Size = New System.Drawing.Size(108, 64)
        Me.PbGlDiskFlat.TabIndex = 86
        Me.PbGlDiskFlat.TabStop = False
        '
        'PbRingMixer
        '
        Me.PbRingMixer.BackgroundImage = CType(resources.GetObject("PbRingMixer.BackgroundImage"), System.Drawing.Image)
        Me.PbRingMixer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRingMixer.Location = New System.Drawing.Point(1029, 3)
        Me.PbRingMixer.Name = "PbRingMixer"
        Me.PbRingMixer.Size = New System.Drawing.Size(108, 64)
        Me.PbRingMixer.TabIndex = 77
        Me.PbRingMixer.TabStop = False
        '
        'BrumaginSideView
        '
        Me.BrumaginSideView.BackgroundImage = CType(resources.GetObject("BrumaginSideView.BackgroundImage"), System.Drawing.Image)
        Me.BrumaginSideView.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BrumaginSideView.Location = New System.Drawing.Point(1257, 3)
        Me.BrumaginSideView.Name = "BrumaginSideView"
        Me.BrumaginSideView.Size = New System.Drawing.Size(113, 64)
        Me.BrumaginSideView.TabIndex = 103
        Me.BrumaginSideView.TabStop = False
        '
        'TrapezoidalSideView
        '
        Me.TrapezoidalSideView.BackgroundImage = CType(resources.GetObject("TrapezoidalSideView.BackgroundImage"), System.Drawing.Image)
        Me.TrapezoidalSideView.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.TrapezoidalSideView.Location = New System.Drawing.Point(1257, 231)
        Me.TrapezoidalSideView.Name = "TrapezoidalSideView"
        Me.TrapezoidalSideView.Size = New System.Drawing.Size(113, 64)
        Me.TrapezoidalSideView.TabIndex = 108
        Me.TrapezoidalSideView.TabStop = False
        '
        'CupBladeSideView
        '
        Me.CupBladeSideView.BackgroundImage = CType(resources.GetObject("CupBladeSideView.BackgroundImage"), System.Drawing.Image)
        Me.CupBladeSideView.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CupBladeSideView.Location = New System.Drawing.Point(1257, 155)
        Me.CupBladeSideView.Name = "CupBladeSideView"
        Me.CupBladeSideView.Size = New System.Drawing.Size(113, 64)
        Me.CupBladeSideView.TabIndex = 106
        Me.CupBladeSideView.TabStop = False
        '
        'PbRaglessCurved
        '
        Me.PbRaglessCurved.BackgroundImage = CType(resources.GetObject("PbRaglessCurved.BackgroundImage"), System.Drawing.Image)
        Me.PbRaglessCurved.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRaglessCurved.Location = New System.Drawing.Point(1257, 79)
        Me.PbRaglessCurved.Name = "PbRaglessCurved"
        Me.PbRaglessCurved.Size = New System.Drawing.Size(116, 64)
        Me.PbRaglessCurved.TabIndex = 94
        Me.PbRaglessCurved.TabStop = False
        '
        'BrumaginTopView
        '
        Me.BrumaginTopView.BackgroundImage = CType(resources.GetObject("BrumaginTopView.BackgroundImage"), System.Drawing.Image)
        Me.BrumaginTopView.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BrumaginTopView.Location = New System.Drawing.Point(1143, 3)
        Me.BrumaginTopView.Name = "BrumaginTopView"
        Me.BrumaginTopView.Size = New System.Drawing.Size(108, 64)
        Me.BrumaginTopView.TabIndex = 104
        Me.BrumaginTopView.TabStop = False
        '
        'DissolverSideView
        '
        Me.DissolverSideView.BackgroundImage = CType(resources.GetObject("DissolverSideView.BackgroundImage"), System.Drawing.Image)
        Me.DissolverSideView.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.DissolverSideView.Location = New System.Drawing.Point(1143, 307)
        Me.DissolverSideView.Name = "DissolverSideView"
        Me.DissolverSideView.Size = New System.Drawing.Size(108, 64)
        Me.DissolverSideView.TabIndex = 112
        Me.DissolverSideView.TabStop = False
        '
        'PbPumper
        '
        Me.PbPumper.BackgroundImage = CType(resources.GetObject("PbPumper.BackgroundImage"), System.Drawing.Image)
        Me.PbPumper.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbPumper.Location = New System.Drawing.Point(1143, 383)
        Me.PbPumper.Name = "PbPumper"
        Me.PbPumper.Size = New System.Drawing.Size(108, 64)
        Me.PbPumper.TabIndex = 59
        Me.PbPumper.TabStop = False
        '
        'PBPBT6bl45deg
        '
        Me.PBPBT6bl45deg.BackgroundImage = CType(resources.GetObject("PBPBT6bl45deg.BackgroundImage"), System.Drawing.Image)
        Me.PBPBT6bl45deg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PBPBT6bl45deg.Location = New System.Drawing.Point(3, 79)
        Me.PBPBT6bl45deg.Name = "PBPBT6bl45deg"
        Me.PBPBT6bl45deg.Size = New System.Drawing.Size(108, 64)
        Me.PBPBT6bl45deg.TabIndex = 55
        Me.PBPBT6bl45deg.TabStop = False
        '
        'PbPBT6bl60deg
        '
        Me.PbPBT6bl60deg.BackgroundImage = CType(resources.GetObject("PbPBT6bl60deg.BackgroundImage"), System.Drawing.Image)
        Me.PbPBT6bl60deg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbPBT6bl60deg.Location = New System.Drawing.Point(117, 79)
        Me.PbPBT6bl60deg.Name = "PbPBT6bl60deg"
        Me.PbPBT6bl60deg.Size = New System.Drawing.Size(108, 64)
        Me.PbPBT6bl60deg.TabIndex = 56
        Me.PbPBT6bl60deg.TabStop = False
        '
        'PBVBT2bl
        '
        Me.PBVBT2bl.BackgroundImage = CType(resources.GetObject("PBVBT2bl.BackgroundImage"), System.Drawing.Image)
        Me.PBVBT2bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PBVBT2bl.Location = New System.Drawing.Point(231, 79)
        Me.PBVBT2bl.Name = "PBVBT2bl"
        Me.PBVBT2bl.Size = New System.Drawing.Size(108, 64)
        Me.PBVBT2bl.TabIndex = 64
        Me.PBVBT2bl.TabStop = False
        '
        'PBPBT4bl
        '
        Me.PBPBT4bl.BackgroundImage = CType(resources.GetObject("PBPBT4bl.BackgroundImage"), System.Drawing.Image)
        Me.PBPBT4bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PBPBT4bl.Location = New System.Drawing.Point(345, 79)
        Me.PBPBT4bl.Name = "PBPBT4bl"
        Me.PBPBT4bl.Size = New System.Drawing.Size(108, 64)
        Me.PBPBT4bl.TabIndex = 65
        Me.PBPBT4bl.TabStop = False
        '
        'PbVBT6bl
        '
        Me.PbVBT6bl.BackgroundImage = CType(resources.GetObject("PbVBT6bl.BackgroundImage"), System.Drawing.Image)
        Me.PbVBT6bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbVBT6bl.Location = New System.Drawing.Point(459, 79)
        Me.PbVBT6bl.Name = "PbVBT6bl"
        Me.PbVBT6bl.Size = New System.Drawing.Size(108, 64)
        Me.PbVBT6bl.TabIndex = 66
        Me.PbVBT6bl.TabStop = False
        '
        'PbRCIWide30
        '
        Me.PbRCIWide30.BackgroundImage = CType(resources.GetObject("PbRCIWide30.BackgroundImage"), System.Drawing.Image)
        Me.PbRCIWide30.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRCIWide30.Location = New System.Drawing.Point(1029, 79)
        Me.PbRCIWide30.Name = "PbRCIWide30"
        Me.PbRCIWide30.Size = New System.Drawing.Size(108, 64)
        Me.PbRCIWide30.TabIndex = 101
        Me.PbRCIWide30.TabStop = False
        '
        'PbGasfoil
        '
        Me.PbGasfoil.BackgroundImage = CType(resources.GetObject("PbGasfoil.BackgroundImage"), System.Drawing.Image)
        Me.PbGasfoil.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbGasfoil.Location = New System.Drawing.Point(3, 383)
        Me.PbGasfoil.Name = "PbGasfoil"
        Me.PbGasfoil.Size = New System.Drawing.Size(108, 64)
        Me.PbGasfoil.TabIndex = 88
        Me.PbGasfoil.TabStop = False
        '
        'PbGasfoilCCW
        '
        Me.PbGasfoilCCW.BackgroundImage = CType(resources.GetObject("PbGasfoilCCW.BackgroundImage"), System.Drawing.Image)
        Me.PbGasfoilCCW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbGasfoilCCW.Location = New System.Drawing.Point(117, 383)
        Me.PbGasfoilCCW.Name = "PbGasfoilCCW"
        Me.PbGasfoilCCW.Size = New System.Drawing.Size(108, 64)
        Me.PbGasfoilCCW.TabIndex = 89
        Me.PbGasfoilCCW.TabStop = False
        '
        'PbMig
        '
        Me.PbMig.BackgroundImage = CType(resources.GetObject("PbMig.BackgroundImage"), System.Drawing.Image)
        Me.PbMig.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMig.Location = New System.Drawing.Point(3, 459)
        Me.PbMig.Name = "PbMig"
        Me.PbMig.Size = New System.Drawing.Size(108, 64)
        Me.PbMig.TabIndex = 97
        Me.PbMig.TabStop = False
        '
        'PbKmGLDiskConcaveCCW
        '
        Me.PbKmGLDiskConcaveCCW.BackgroundImage = CType(resources.GetObject("PbKmGLDiskConcaveCCW.BackgroundImage"), System.Drawing.Image)
        Me.PbKmGLDiskConcaveCCW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbKmGLDiskConcaveCCW.Location = New System.Drawing.Point(117, 459)
        Me.PbKmGLDiskConcaveCCW.Name = "PbKmGLDiskConcaveCCW"
        Me.PbKmGLDiskConcaveCCW.Size = New System.Drawing.Size(108, 64)
        Me.PbKmGLDiskConcaveCCW.TabIndex = 85
        Me.PbKmGLDiskConcaveCCW.TabStop = False
        '
        'PbJT2
        '
        Me.PbJT2.BackgroundImage = CType(resources.GetObject("PbJT2.BackgroundImage"), System.Drawing.Image)
        Me.PbJT2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbJT2.Location = New System.Drawing.Point(231, 459)
        Me.PbJT2.Name = "PbJT2"
        Me.PbJT2.Size = New System.Drawing.Size(108, 64)
        Me.PbJT2.TabIndex = 95
        Me.PbJT2.TabStop = False
        '
        'PbKmGLDiskConcave
        '
        Me.PbKmGLDiskConcave.BackgroundImage = CType(resources.GetObject("PbKmGLDiskConcave.BackgroundImage"), System.Drawing.Image)
        Me.PbKmGLDiskConcave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbKmGLDiskConcave.Location = New System.Drawing.Point(231, 383)
        Me.PbKmGLDiskConcave.Name = "PbKmGLDiskConcave"
        Me.PbKmGLDiskConcave.Size = New System.Drawing.Size(108, 64)
        Me.PbKmGLDiskConcave.TabIndex = 84
        Me.PbKmGLDiskConcave.TabStop = False
        '
        'PbPumperStraight
        '
        Me.PbPumperStraight.BackgroundImage = CType(resources.GetObject("PbPumperStraight.BackgroundImage"), System.Drawing.Image)
        Me.PbPumperStraight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbPumperStraight.Location = New System.Drawing.Point(345, 383)
        Me.PbPumperStraight.Name = "PbPumperStraight"
        Me.PbPumperStraight.Size = New System.Drawing.Size(108, 64)
        Me.PbPumperStraight.TabIndex = 87
        Me.PbPumperStraight.TabStop = False
        '
        'Rushton45degSide
        '
        Me.Rushton45degSide.BackgroundImage = CType(resources.GetObject("Rushton45degSide.BackgroundImage"), System.Drawing.Image)
        Me.Rushton45degSide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Rushton45degSide.Location = New System.Drawing.Point(345, 459)
        Me.Rushton45degSide.Name = "Rushton45degSide"
        Me.Rushton45degSide.Size = New System.Drawing.Size(108, 64)
        Me.Rushton45degSide.TabIndex = 186
        Me.Rushton45degSide.TabStop = False
        '
        'Rushton60degSide
        '
        Me.Rushton60degSide.BackgroundImage = CType(resources.GetObject("Rushton60degSide.BackgroundImage"), System.Drawing.Image)
        Me.Rushton60degSide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Rushton60degSide.Location = New System.Drawing.Point(459, 459)
        Me.Rushton60degSide.Name = "Rushton60degSide"
        Me.Rushton60degSide.Size = New System.Drawing.Size(108, 64)
        Me.Rushton60degSide.TabIndex = 188
        Me.Rushton60degSide.TabStop = False
        '
        'PBTStabilizerSide
        '
        Me.PBTStabilizerSide.BackgroundImage = CType(resources.GetObject("PBTStabilizerSide.BackgroundImage"), System.Drawing.Image)
        Me.PBTStabilizerSide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PBTStabilizerSide.Location = New System.Drawing.Point(573, 459)
        Me.PBTStabilizerSide.Name = "PBTStabilizerSide"
        Me.PBTStabilizerSide.Size = New System.Drawing.Size(108, 64)
        Me.PBTStabilizerSide.TabIndex = 184
        Me.PBTStabilizerSide.TabStop = False
        '
        'PbSwprPitchVFlip
        '
        Me.PbSwprPitchVFlip.BackgroundImage = CType(resources.GetObject("PbSwprPitchVFlip.BackgroundImage"), System.Drawing.Image)
        Me.PbSwprPitchVFlip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSwprPitchVFlip.Location = New System.Drawing.Point(687, 459)
        Me.PbSwprPitchVFlip.Name = "PbSwprPitchVFlip"
        Me.PbSwprPitchVFlip.Size = New System.Drawing.Size(108, 64)
        Me.PbSwprPitchVFlip.TabIndex = 214
        Me.PbSwprPitchVFlip.TabStop = False
        '
        'PbSwprPitchHVFlip
        '
        Me.PbSwprPitchHVFlip.BackgroundImage = CType(resources.GetObject("PbSwprPitchHVFlip.BackgroundImage"), System.Drawing.Image)
        Me.PbSwprPitchHVFlip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSwprPitchHVFlip.Location = New System.Drawing.Point(801, 459)
        Me.PbSwprPitchHVFlip.Name = "PbSwprPitchHVFlip"
        Me.PbSwprPitchHVFlip.Size = New System.Drawing.Size(108, 64)
        Me.PbSwprPitchHVFlip.TabIndex = 215
        Me.PbSwprPitchHVFlip.TabStop = False
        '
        'LongbladeSide1
        '
        Me.LongbladeSide1.BackgroundImage = CType(resources.GetObject("LongbladeSide1.BackgroundImage"), System.Drawing.Image)
        Me.LongbladeSide1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.LongbladeSide1.Location = New System.Drawing.Point(915, 459)
        Me.LongbladeSide1.Name = "LongbladeSide1"
        Me.LongbladeSide1.Size = New System.Drawing.Size(108, 64)
        Me.LongbladeSide1.TabIndex = 176
        Me.LongbladeSide1.TabStop = False
        '
        'LongBladeSideWide
        '
        Me.LongBladeSideWide.BackgroundImage = CType(resources.GetObject("LongBladeSideWide.BackgroundImage"), System.Drawing.Image)
        Me.LongBladeSideWide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.LongBladeSideWide.Location = New System.Drawing.Point(1029, 459)
        Me.LongBladeSideWide.Name = "LongBladeSideWide"
        Me.LongBladeSideWide.Size = New System.Drawing.Size(108, 64)
        Me.LongBladeSideWide.TabIndex = 177
        Me.LongBladeSideWide.TabStop = False
        '
        'OptifoilSideA
        '
        Me.OptifoilSideA.BackgroundImage = CType(resources.GetObject("OptifoilSideA.BackgroundImage"), System.Drawing.Image)
        Me.OptifoilSideA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.OptifoilSideA.Location = New System.Drawing.Point(1143, 459)
        Me.OptifoilSideA.Name = "OptifoilSideA"
        Me.OptifoilSideA.Size = New System.Drawing.Size(108, 64)
        Me.OptifoilSideA.TabIndex = 179
        Me.OptifoilSideA.TabStop = False
        '
        'OptifoilSideB
        '
        Me.OptifoilSideB.BackgroundImage = CType(resources.GetObject("OptifoilSideB.BackgroundImage"), System.Drawing.Image)
        Me.OptifoilSideB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.OptifoilSideB.Location = New System.Drawing.Point(1257, 459)
        Me.OptifoilSideB.Name = "OptifoilSideB"
        Me.OptifoilSideB.Size = New System.Drawing.Size(108, 64)
        Me.OptifoilSideB.TabIndex = 180
        Me.OptifoilSideB.TabStop = False
        '
        'PBTOpenSide
        '
        Me.PBTOpenSide.BackgroundImage = CType(resources.GetObject("PBTOpenSide.BackgroundImage"), System.Drawing.Image)
        Me.PBTOpenSide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PBTOpenSide.Location = New System.Drawing.Point(1143, 231)
        Me.PBTOpenSide.Name = "PBTOpenSide"
        Me.PBTOpenSide.Size = New System.Drawing.Size(108, 64)
        Me.PBTOpenSide.TabIndex = 182
        Me.PBTOpenSide.TabStop = False
        '
        'RingFlatSideView
        '
        Me.RingFlatSideView.BackgroundImage = CType(resources.GetObject("RingFlatSideView.BackgroundImage"), System.Drawing.Image)
        Me.RingFlatSideView.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.RingFlatSideView.Location = New System.Drawing.Point(1257, 383)
        Me.RingFlatSideView.Name = "RingFlatSideView"
        Me.RingFlatSideView.Size = New System.Drawing.Size(108, 64)
        Me.RingFlatSideView.TabIndex = 183
        Me.RingFlatSideView.TabStop = False
        '
        'StelzerZeta2D
        '
        Me.StelzerZeta2D.BackgroundImage = CType(resources.GetObject("StelzerZeta2D.BackgroundImage"), System.Drawing.Image)
        Me.StelzerZeta2D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.StelzerZeta2D.Location = New System.Drawing.Point(1257, 307)
        Me.StelzerZeta2D.Name = "StelzerZeta2D"
        Me.StelzerZeta2D.Size = New System.Drawing.Size(108, 64)
        Me.StelzerZeta2D.TabIndex = 204
        Me.StelzerZeta2D.TabStop = False
        '
        'KmPBT30
        '
        Me.KmPBT30.BackgroundImage = CType(resources.GetObject("KmPBT30.BackgroundImage"), System.Drawing.Image)
        Me.KmPBT30.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.KmPBT30.Location = New System.Drawing.Point(1143, 155)
        Me.KmPBT30.Name = "KmPBT30"
        Me.KmPBT30.Size = New System.Drawing.Size(108, 64)
        Me.KmPBT30.TabIndex = 202
        Me.KmPBT30.TabStop = False
        '
        'SawtoothSide
        '
        Me.SawtoothSide.BackgroundImage = CType(resources.GetObject("SawtoothSide.BackgroundImage"), System.Drawing.Image)
        Me.SawtoothSide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.SawtoothSide.Location = New System.Drawing.Point(1143, 79)
        Me.SawtoothSide.Name = "SawtoothSide"
        Me.SawtoothSide.Size = New System.Drawing.Size(108, 64)
        Me.SawtoothSide.TabIndex = 190
        Me.SawtoothSide.TabStop = False
        '
        'TrapezoidalSide
        '
        Me.TrapezoidalSide.BackgroundImage = CType(resources.GetObject("TrapezoidalSide.BackgroundImage"), System.Drawing.Image)
        Me.TrapezoidalSide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.TrapezoidalSide.Location = New System.Drawing.Point(3, 535)
        Me.TrapezoidalSide.Name = "TrapezoidalSide"
        Me.TrapezoidalSide.Size = New System.Drawing.Size(108, 64)
        Me.TrapezoidalSide.TabIndex = 198
        Me.TrapezoidalSide.TabStop = False
        '
        'PB_HF_Med016
        '
        Me.PB_HF_Med016.BackgroundImage = CType(resources.GetObject("PB_HF_Med016.BackgroundImage"), System.Drawing.Image)
        Me.PB_HF_Med016.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PB_HF_Med016.Location = New System.Drawing.Point(687, 155)
        Me.PB_HF_Med016.Name = "PB_HF_Med016"
        Me.PB_HF_Med016.Size = New System.Drawing.Size(108, 64)
        Me.PB_HF_Med016.TabIndex = 219
        Me.PB_HF_Med016.TabStop = False
        '
        'PbHFWHx09
        '
        Me.PbHFWHx09.BackgroundImage = CType(resources.GetObject("PbHFWHx09.BackgroundImage"), System.Drawing.Image)
        Me.PbHFWHx09.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbHFWHx09.Location = New System.Drawing.Point(573, 155)
        Me.PbHFWHx09.Name = "PbHFWHx09"
        Me.PbHFWHx09.Size = New System.Drawing.Size(108, 64)
        Me.PbHFWHx09.TabIndex = 217
        Me.PbHFWHx09.TabStop = False
        '
        'PbRSaxialSmall
        '
        Me.PbRSaxialSmall.BackgroundImage = CType(resources.GetObject("PbRSaxialSmall.BackgroundImage"), System.Drawing.Image)
        Me.PbRSaxialSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSaxialSmall.Location = New System.Drawing.Point(3, 763)
        Me.PbRSaxialSmall.Name = "PbRSaxialSmall"
        Me.PbRSaxialSmall.Size = New System.Drawing.Size(108, 64)
        Me.PbRSaxialSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PbRSaxialSmall.TabIndex = 233
        Me.PbRSaxialSmall.TabStop = False
        '
        'PbRSfineSmall
        '
        Me.PbRSfineSmall.BackgroundImage = CType(resources.GetObject("PbRSfineSmall.BackgroundImage"), System.Drawing.Image)
        Me.PbRSfineSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSfineSmall.Location = New System.Drawing.Point(117, 763)
        Me.PbRSfineSmall.Name = "PbRSfineSmall"
        Me.PbRSfineSmall.Size = New System.Drawing.Size(108, 64)
        Me.PbRSfineSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PbRSfineSmall.TabIndex = 234
        Me.PbRSfineSmall.TabStop = False
        '
        'PbRSwideSmall
        '
        Me.PbRSwideSmall.BackgroundImage = CType(resources.GetObject("PbRSwideSmall.BackgroundImage"), System.Drawing.Image)
        Me.PbRSwideSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSwideSmall.Location = New System.Drawing.Point(231, 763)
        Me.PbRSwideSmall.Name = "PbRSwideSmall"
        Me.PbRSwideSmall.Size = New System.Drawing.Size(108, 64)
        Me.PbRSwideSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PbRSwideSmall.TabIndex = 232
        Me.PbRSwideSmall.TabStop = False
        '
        'PbRSmediumSmall
        '
        Me.PbRSmediumSmall.BackgroundImage = CType(resources.GetObject("PbRSmediumSmall.BackgroundImage"), System.Drawing.Image)
        Me.PbRSmediumSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSmediumSmall.Location = New System.Drawing.Point(345, 763)
        Me.PbRSmediumSmall.Name = "PbRSmediumSmall"
        Me.PbRSmediumSmall.Size = New System.Drawing.Size(108, 64)
        Me.PbRSmediumSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PbRSmediumSmall.TabIndex = 231
        Me.PbRSmediumSmall.TabStop = False
        '
        'PbRsSmall
        '
        Me.PbRsSmall.BackgroundImage = CType(resources.GetObject("PbRsSmall.BackgroundImage"), System.Drawing.Image)
        Me.PbRsSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRsSmall.Location = New System.Drawing.Point(459, 763)
        Me.PbRsSmall.Name = "PbRsSmall"
        Me.PbRsSmall.Size = New System.Drawing.Size(108, 68)
        Me.PbRsSmall.TabIndex = 225
        Me.PbRsSmall.TabStop = False
        '
        'PbRSaxial
        '
        Me.PbRSaxial.BackgroundImage = CType(resources.GetObject("PbRSaxial.BackgroundImage"), System.Drawing.Image)
        Me.PbRSaxial.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSaxial.Location = New System.Drawing.Point(3, 687)
        Me.PbRSaxial.Name = "PbRSaxial"
        Me.PbRSaxial.Size = New System.Drawing.Size(108, 64)
        Me.PbRSaxial.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PbRSaxial.TabIndex = 229
        Me.PbRSaxial.TabStop = False
        '
        'PbRSfine
        '
        Me.PbRSfine.BackgroundImage = CType(resources.GetObject("PbRSfine.BackgroundImage"), System.Drawing.Image)
        Me.PbRSfine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSfine.Location = New System.Drawing.Point(117, 687)
        Me.PbRSfine.Name = "PbRSfine"
        Me.PbRSfine.Size = New System.Drawing.Size(108, 64)
        Me.PbRSfine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PbRSfine.TabIndex = 230
        Me.PbRSfine.TabStop = False
        '
        'PbRSwider
        '
        Me.PbRSwider.BackgroundImage = CType(resources.GetObject("PbRSwider.BackgroundImage"), System.Drawing.Image)
        Me.PbRSwider.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSwider.Location = New System.Drawing.Point(231, 687)
        Me.PbRSwider.Name = "PbRSwider"
        Me.PbRSwider.Size = New System.Drawing.Size(108, 64)
        Me.PbRSwider.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PbRSwider.TabIndex = 228
        Me.PbRSwider.TabStop = False
        '
        'PbRSmedium
        '
        Me.PbRSmedium.BackgroundImage = CType(resources.GetObject("PbRSmedium.BackgroundImage"), System.Drawing.Image)
        Me.PbRSmedium.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSmedium.Location = New System.Drawing.Point(345, 687)
        Me.PbRSmedium.Name = "PbRSmedium"
        Me.PbRSmedium.Size = New System.Drawing.Size(108, 64)
        Me.PbRSmedium.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PbRSmedium.TabIndex = 227
        Me.PbRSmedium.TabStop = False
        '
        'PbRotorStator2D
        '
        Me.PbRotorStator2D.BackgroundImage = CType(resources.GetObject("PbRotorStator2D.BackgroundImage"), System.Drawing.Image)
        Me.PbRotorStator2D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRotorStator2D.Location = New System.Drawing.Point(459, 687)
        Me.PbRotorStator2D.Name = "PbRotorStator2D"
        Me.PbRotorStator2D.Size = New System.Drawing.Size(108, 64)
        Me.PbRotorStator2D.TabIndex = 235
        Me.PbRotorStator2D.TabStop = False
        '
        'PbRSangled
        '
        Me.PbRSangled.BackgroundImage = CType(resources.GetObject("PbRSangled.BackgroundImage"), System.Drawing.Image)
        Me.PbRSangled.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSangled.Location = New System.Drawing.Point(573, 687)
        Me.PbRSangled.Name = "PbRSangled"
        Me.PbRSangled.Size = New System.Drawing.Size(108, 64)
        Me.PbRSangled.TabIndex = 236
        Me.PbRSangled.TabStop = False
        '
        'PbRSangledSmall
        '
        Me.PbRSangledSmall.BackgroundImage = CType(resources.GetObject("PbRSangledSmall.BackgroundImage"), System.Drawing.Image)
        Me.PbRSangledSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSangledSmall.Location = New System.Drawing.Point(573, 763)
        Me.PbRSangledSmall.Name = "PbRSangledSmall"
        Me.PbRSangledSmall.Size = New System.Drawing.Size(108, 64)
        Me.PbRSangledSmall.TabIndex = 237
        Me.PbRSangledSmall.TabStop = False
        '
        'PbRSnarrow
        '
        Me.PbRSnarrow.BackgroundImage = CType(resources.GetObject("PbRSnarrow.BackgroundImage"), System.Drawing.Image)
        Me.PbRSnarrow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSnarrow.Location = New System.Drawing.Point(687, 687)
        Me.PbRSnarrow.Name = "PbRSnarrow"
        Me.PbRSnarrow.Size = New System.Drawing.Size(108, 64)
        Me.PbRSnarrow.TabIndex = 238
        Me.PbRSnarrow.TabStop = False
        '
        'PbRSnarrowSmall
        '
        Me.PbRSnarrowSmall.BackgroundImage = CType(resources.GetObject("PbRSnarrowSmall.BackgroundImage"), System.Drawing.Image)
        Me.PbRSnarrowSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSnarrowSmall.Location = New System.Drawing.Point(687, 763)
        Me.PbRSnarrowSmall.Name = "PbRSnarrowSmall"
        Me.PbRSnarrowSmall.Size = New System.Drawing.Size(108, 64)
        Me.PbRSnarrowSmall.TabIndex = 239
        Me.PbRSnarrowSmall.TabStop = False
        '
        'PbRSXwide
        '
        Me.PbRSXwide.BackgroundImage = CType(resources.GetObject("PbRSXwide.BackgroundImage"), System.Drawing.Image)
        Me.PbRSXwide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSXwide.Location = New System.Drawing.Point(801, 687)
        Me.PbRSXwide.Name = "PbRSXwide"
        Me.PbRSXwide.Size = New System.Drawing.Size(108, 64)
        Me.PbRSXwide.TabIndex = 240
        Me.PbRSXwide.TabStop = False
        '
        'PbRSXwideSmall
        '
        Me.PbRSXwideSmall.BackgroundImage = CType(resources.GetObject("PbRSXwideSmall.BackgroundImage"), System.Drawing.Image)
        Me.PbRSXwideSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSXwideSmall.Location = New System.Drawing.Point(801, 763)
        Me.PbRSXwideSmall.Name = "PbRSXwideSmall"
        Me.PbRSXwideSmall.Size = New System.Drawing.Size(108, 64)
        Me.PbRSXwideSmall.TabIndex = 241
        Me.PbRSXwideSmall.TabStop = False
        '
        'PbRSsquare
        '
        Me.PbRSsquare.BackgroundImage = CType(resources.GetObject("PbRSsquare.BackgroundImage"), System.Drawing.Image)
        Me.PbRSsquare.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSsquare.Location = New System.Drawing.Point(915, 687)
        Me.PbRSsquare.Name = "PbRSsquare"
        Me.PbRSsquare.Size = New System.Drawing.Size(108, 64)
        Me.PbRSsquare.TabIndex = 242
        Me.PbRSsquare.TabStop = False
        '
        'PbRSsquareSmall
        '
        Me.PbRSsquareSmall.BackgroundImage = CType(resources.GetObject("PbRSsquareSmall.BackgroundImage"), System.Drawing.Image)
        Me.PbRSsquareSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSsquareSmall.Location = New System.Drawing.Point(915, 763)
        Me.PbRSsquareSmall.Name = "PbRSsquareSmall"
        Me.PbRSsquareSmall.Size = New System.Drawing.Size(108, 64)
        Me.PbRSsquareSmall.TabIndex = 243
        Me.PbRSsquareSmall.TabStop = False
        '
        'PbRSvshape
        '
        Me.PbRSvshape.BackgroundImage = CType(resources.GetObject("PbRSvshape.BackgroundImage"), System.Drawing.Image)
        Me.PbRSvshape.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSvshape.Location = New System.Drawing.Point(1029, 687)
        Me.PbRSvshape.Name = "PbRSvshape"
        Me.PbRSvshape.Size = New System.Drawing.Size(108, 64)
        Me.PbRSvshape.TabIndex = 244
        Me.PbRSvshape.TabStop = False
        '
        'PbRSvshapeSmall
        '
        Me.PbRSvshapeSmall.BackgroundImage = CType(resources.GetObject("PbRSvshapeSmall.BackgroundImage"), System.Drawing.Image)
        Me.PbRSvshapeSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSvshapeSmall.Location = New System.Drawing.Point(1029, 763)
        Me.PbRSvshapeSmall.Name = "PbRSvshapeSmall"
        Me.PbRSvshapeSmall.Size = New System.Drawing.Size(108, 64)
        Me.PbRSvshapeSmall.TabIndex = 245
        Me.PbRSvshapeSmall.TabStop = False
        '
        'Wedge2D
        '
        Me.Wedge2D.BackgroundImage = CType(resources.GetObject("Wedge2D.BackgroundImage"), System.Drawing.Image)
        Me.Wedge2D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Wedge2D.Location = New System.Drawing.Point(459, 383)
        Me.Wedge2D.Name = "Wedge2D"
        Me.Wedge2D.Size = New System.Drawing.Size(108, 64)
        Me.Wedge2D.TabIndex = 199
        Me.Wedge2D.TabStop = False
        '
        'GasFoil2Blades
        '
        Me.GasFoil2Blades.BackgroundImage = CType(resources.GetObject("GasFoil2Blades.BackgroundImage"), System.Drawing.Image)
        Me.GasFoil2Blades.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.GasFoil2Blades.Location = New System.Drawing.Point(573, 383)
        Me.GasFoil2Blades.Name = "GasFoil2Blades"
        Me.GasFoil2Blades.Size = New System.Drawing.Size(108, 64)
        Me.GasFoil2Blades.TabIndex = 205
        Me.GasFoil2Blades.TabStop = False
        '
        'VBTopenSide
        '
        Me.VBTopenSide.BackgroundImage = CType(resources.GetObject("VBTopenSide.BackgroundImage"), System.Drawing.Image)
        Me.VBTopenSide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.VBTopenSide.Location = New System.Drawing.Point(117, 535)
        Me.VBTopenSide.Name = "VBTopenSide"
        Me.VBTopenSide.Size = New System.Drawing.Size(108, 64)
        Me.VBTopenSide.TabIndex = 196
        Me.VBTopenSide.TabStop = False
        '
        'PbAquaJetB
        '
        Me.PbAquaJetB.BackgroundImage = CType(resources.GetObject("PbAquaJetB.BackgroundImage"), System.Drawing.Image)
        Me.PbAquaJetB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbAquaJetB.Location = New System.Drawing.Point(231, 535)
        Me.PbAquaJetB.Name = "PbAquaJetB"
        Me.PbAquaJetB.Size = New System.Drawing.Size(108, 64)
        Me.PbAquaJetB.TabIndex = 200
        Me.PbAquaJetB.TabStop = False
        '
        'PbFusionFD2
        '
        Me.PbFusionFD2.BackgroundImage = CType(resources.GetObject("PbFusionFD2.BackgroundImage"), System.Drawing.Image)
        Me.PbFusionFD2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbFusionFD2.Location = New System.Drawing.Point(345, 535)
        Me.PbFusionFD2.Name = "PbFusionFD2"
        Me.PbFusionFD2.Size = New System.Drawing.Size(108, 64)
        Me.PbFusionFD2.TabIndex = 203
        Me.PbFusionFD2.TabStop = False
        '
        'PbSwprPitchedStraight
        '
        Me.PbSwprPitchedStraight.BackgroundImage = CType(resources.GetObject("PbSwprPitchedStraight.BackgroundImage"), System.Drawing.Image)
        Me.PbSwprPitchedStraight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSwprPitchedStraight.Location = New System.Drawing.Point(459, 535)
        Me.PbSwprPitchedStraight.Name = "PbSwprPitchedStraight"
        Me.PbSwprPitchedStraight.Size = New System.Drawing.Size(108, 64)
        Me.PbSwprPitchedStraight.TabIndex = 207
        Me.PbSwprPitchedStraight.TabStop = False
        '
        'PbSwprVerticalStraight
        '
        Me.PbSwprVerticalStraight.BackgroundImage = CType(resources.GetObject("PbSwprVerticalStraight.BackgroundImage"), System.Drawing.Image)
        Me.PbSwprVerticalStraight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSwprVerticalStraight.Location = New System.Drawing.Point(573, 535)
        Me.PbSwprVerticalStraight.Name = "PbSwprVerticalStraight"
        Me.PbSwprVerticalStraight.Size = New System.Drawing.Size(108, 64)
        Me.PbSwprVerticalStraight.TabIndex = 206
        Me.PbSwprVerticalStraight.TabStop = False
        '
        'PbSwprCurvedStraight
        '
        Me.PbSwprCurvedStraight.BackgroundImage = CType(resources.GetObject("PbSwprCurvedStraight.BackgroundImage"), System.Drawing.Image)
        Me.PbSwprCurvedStraight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSwprCurvedStraight.Location = New System.Drawing.Point(687, 535)
        Me.PbSwprCurvedStraight.Name = "PbSwprCurvedStraight"
        Me.PbSwprCurvedStraight.Size = New System.Drawing.Size(108, 64)
        Me.PbSwprCurvedStraight.TabIndex = 208
        Me.PbSwprCurvedStraight.TabStop = False
        '
        'PbSwprCurved05deg
        '
        Me.PbSwprCurved05deg.BackgroundImage = CType(resources.GetObject("PbSwprCurved05deg.BackgroundImage"), System.Drawing.Image)
        Me.PbSwprCurved05deg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSwprCurved05deg.Location = New System.Drawing.Point(801, 535)
        Me.PbSwprCurved05deg.Name = "PbSwprCurved05deg"
        Me.PbSwprCurved05deg.Size = New System.Drawing.Size(108, 64)
        Me.PbSwprCurved05deg.TabIndex = 212
        Me.PbSwprCurved05deg.TabStop = False
        '
        'PbSwprCurved10deg
        '
        Me.PbSwprCurved10deg.BackgroundImage = CType(resources.GetObject("PbSwprCurved10deg.BackgroundImage"), System.Drawing.Image)
        Me.PbSwprCurved10deg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSwprCurved10deg.Location = New System.Drawing.Point(915, 535)
        Me.PbSwprCurved10deg.Name = "PbSwprCurved10deg"
        Me.PbSwprCurved10deg.Size = New System.Drawing.Size(108, 64)
        Me.PbSwprCurved10deg.TabIndex = 213
        Me.PbSwprCurved10deg.TabStop = False
        '
        'PbSwpr10deg
        '
        Me.PbSwpr10deg.BackgroundImage = CType(resources.GetObject("PbSwpr10deg.BackgroundImage"), System.Drawing.Image)
        Me.PbSwpr10deg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSwpr10deg.Location = New System.Drawing.Point(1029, 535)
        Me.PbSwpr10deg.Name = "PbSwpr10deg"
        Me.PbSwpr10deg.Size = New System.Drawing.Size(108, 64)
        Me.PbSwpr10deg.TabIndex = 211
        Me.PbSwpr10deg.TabStop = False
        '
        'PbSwpr20deg
        '
        Me.PbSwpr20deg.BackgroundImage = CType(resources.GetObject("PbSwpr20deg.BackgroundImage"), System.Drawing.Image)
        Me.PbSwpr20deg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSwpr20deg.Location = New System.Drawing.Point(1143, 535)
        Me.PbSwpr20deg.Name = "PbSwpr20deg"
        Me.PbSwpr20deg.Size = New System.Drawing.Size(108, 64)
        Me.PbSwpr20deg.TabIndex = 209
        Me.PbSwpr20deg.TabStop = False
        '
        'PbSwpr30deg
        '
        Me.PbSwpr30deg.BackgroundImage = CType(resources.GetObject("PbSwpr30deg.BackgroundImage"), System.Drawing.Image)
        Me.PbSwpr30deg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbSwpr30deg.ErrorImage = Nothing
        Me.PbSwpr30deg.InitialImage = Nothing
        Me.PbSwpr30deg.Location = New System.Drawing.Point(1257, 535)
        Me.PbSwpr30deg.Name = "PbSwpr30deg"
        Me.PbSwpr30deg.Size = New System.Drawing.Size(108, 64)
        Me.PbSwpr30deg.TabIndex = 210
        Me.PbSwpr30deg.TabStop = False
        '
        'OptifoilSideC
        '
        Me.OptifoilSideC.BackgroundImage = CType(resources.GetObject("OptifoilSideC.BackgroundImage"), System.Drawing.Image)
        Me.OptifoilSideC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.OptifoilSideC.Image = CType(resources.GetObject("OptifoilSideC.Image"), System.Drawing.Image)
        Me.OptifoilSideC.Location = New System.Drawing.Point(3, 611)
        Me.OptifoilSideC.Name = "OptifoilSideC"
        Me.OptifoilSideC.Size = New System.Drawing.Size(108, 64)
        Me.OptifoilSideC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.OptifoilSideC.TabIndex = 216
        Me.OptifoilSideC.TabStop = False
        '
        'PbRSmed2
        '
        Me.PbRSmed2.BackgroundImage = CType(resources.GetObject("PbRSmed2.BackgroundImage"), System.Drawing.Image)
        Me.PbRSmed2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSmed2.Location = New System.Drawing.Point(3, 839)
        Me.PbRSmed2.Name = "PbRSmed2"
        Me.PbRSmed2.Size = New System.Drawing.Size(108, 64)
        Me.PbRSmed2.TabIndex = 257
        Me.PbRSmed2.TabStop = False
        '
        'PbRSmed2Small
        '
        Me.PbRSmed2Small.BackgroundImage = CType(resources.GetObject("PbRSmed2Small.BackgroundImage"), System.Drawing.Image)
        Me.PbRSmed2Small.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSmed2Small.Location = New System.Drawing.Point(117, 839)
        Me.PbRSmed2Small.Name = "PbRSmed2Small"
        Me.PbRSmed2Small.Size = New System.Drawing.Size(108, 64)
        Me.PbRSmed2Small.TabIndex = 258
        Me.PbRSmed2Small.TabStop = False
        '
        'PbRSmed4
        '
        Me.PbRSmed4.BackgroundImage = CType(resources.GetObject("PbRSmed4.BackgroundImage"), System.Drawing.Image)
        Me.PbRSmed4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSmed4.Location = New System.Drawing.Point(459, 839)
        Me.PbRSmed4.Name = "PbRSmed4"
        Me.PbRSmed4.Size = New System.Drawing.Size(108, 64)
        Me.PbRSmed4.TabIndex = 259
        Me.PbRSmed4.TabStop = False
        '
        'PbRSmed4Small
        '
        Me.PbRSmed4Small.BackgroundImage = CType(resources.GetObject("PbRSmed4Small.BackgroundImage"), System.Drawing.Image)
        Me.PbRSmed4Small.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSmed4Small.Location = New System.Drawing.Point(573, 839)
        Me.PbRSmed4Small.Name = "PbRSmed4Small"
        Me.PbRSmed4Small.Size = New System.Drawing.Size(108, 64)
        Me.PbRSmed4Small.TabIndex = 254
        Me.PbRSmed4Small.TabStop = False
        '
        'PbRSW1M2small
        '
        Me.PbRSW1M2small.BackgroundImage = CType(resources.GetObject("PbRSW1M2small.BackgroundImage"), System.Drawing.Image)
        Me.PbRSW1M2small.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSW1M2small.Location = New System.Drawing.Point(345, 839)
        Me.PbRSW1M2small.Name = "PbRSW1M2small"
        Me.PbRSW1M2small.Size = New System.Drawing.Size(108, 64)
        Me.PbRSW1M2small.TabIndex = 256
        Me.PbRSW1M2small.TabStop = False
        '
        'PbRSW1M2
        '
        Me.PbRSW1M2.BackgroundImage = CType(resources.GetObject("PbRSW1M2.BackgroundImage"), System.Drawing.Image)
        Me.PbRSW1M2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSW1M2.Location = New System.Drawing.Point(231, 839)
        Me.PbRSW1M2.Name = "PbRSW1M2"
        Me.PbRSW1M2.Size = New System.Drawing.Size(108, 64)
        Me.PbRSW1M2.TabIndex = 255
        Me.PbRSW1M2.TabStop = False
        '
        'PbRsMed0
        '
        Me.PbRsMed0.BackgroundImage = CType(resources.GetObject("PbRsMed0.BackgroundImage"), System.Drawing.Image)
        Me.PbRsMed0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRsMed0.Location = New System.Drawing.Point(687, 839)
        Me.PbRsMed0.Name = "PbRsMed0"
        Me.PbRsMed0.Size = New System.Drawing.Size(108, 64)
        Me.PbRsMed0.TabIndex = 261
        Me.PbRsMed0.TabStop = False
        '
        'PbRsMed0small
        '
        Me.PbRsMed0small.BackgroundImage = CType(resources.GetObject("PbRsMed0small.BackgroundImage"), System.Drawing.Image)
        Me.PbRsMed0small.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRsMed0small.Location = New System.Drawing.Point(801, 839)
        Me.PbRsMed0small.Name = "PbRsMed0small"
        Me.PbRsMed0small.Size = New System.Drawing.Size(108, 64)
        Me.PbRsMed0small.TabIndex = 262
        Me.PbRsMed0small.TabStop = False
        '
        'PbMagRadialSmall
        '
        Me.PbMagRadialSmall.BackgroundImage = CType(resources.GetObject("PbMagRadialSmall.BackgroundImage"), System.Drawing.Image)
        Me.PbMagRadialSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMagRadialSmall.Location = New System.Drawing.Point(231, 915)
        Me.PbMagRadialSmall.Name = "PbMagRadialSmall"
        Me.PbMagRadialSmall.Size = New System.Drawing.Size(108, 64)
        Me.PbMagRadialSmall.TabIndex = 253
        Me.PbMagRadialSmall.TabStop = False
        '
        'PbMagneticTall
        '
        Me.PbMagneticTall.BackgroundImage = CType(resources.GetObject("PbMagneticTall.BackgroundImage"), System.Drawing.Image)
        Me.PbMagneticTall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMagneticTall.Location = New System.Drawing.Point(3, 915)
        Me.PbMagneticTall.Name = "PbMagneticTall"
        Me.PbMagneticTall.Size = New System.Drawing.Size(108, 64)
        Me.PbMagneticTall.TabIndex = 79
        Me.PbMagneticTall.TabStop = False
        '
        'PbMagneticLow
        '
        Me.PbMagneticLow.BackgroundImage = CType(resources.GetObject("PbMagneticLow.BackgroundImage"), System.Drawing.Image)
        Me.PbMagneticLow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMagneticLow.Location = New System.Drawing.Point(117, 915)
        Me.PbMagneticLow.Name = "PbMagneticLow"
        Me.PbMagneticLow.Size = New System.Drawing.Size(108, 64)
        Me.PbMagneticLow.TabIndex = 78
        Me.PbMagneticLow.TabStop = False
        '
        'PbRSsmallholes
        '
        Me.PbRSsmallholes.BackgroundImage = CType(resources.GetObject("PbRSsmallholes.BackgroundImage"), System.Drawing.Image)
        Me.PbRSsmallholes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSsmallholes.Location = New System.Drawing.Point(915, 839)
        Me.PbRSsmallholes.Name = "PbRSsmallholes"
        Me.PbRSsmallholes.Size = New System.Drawing.Size(108, 64)
        Me.PbRSsmallholes.TabIndex = 246
        Me.PbRSsmallholes.TabStop = False
        '
        'PbRSsmallholesSmall
        '
        Me.PbRSsmallholesSmall.BackgroundImage = CType(resources.GetObject("PbRSsmallholesSmall.BackgroundImage"), System.Drawing.Image)
        Me.PbRSsmallholesSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSsmallholesSmall.Location = New System.Drawing.Point(1029, 839)
        Me.PbRSsmallholesSmall.Name = "PbRSsmallholesSmall"
        Me.PbRSsmallholesSmall.Size = New System.Drawing.Size(108, 64)
        Me.PbRSsmallholesSmall.TabIndex = 247
        Me.PbRSsmallholesSmall.TabStop = False
        '
        'PbCmSmall
        '
        Me.PbCmSmall.BackgroundImage = CType(resources.GetObject("PbCmSmall.BackgroundImage"), System.Drawing.Image)
        Me.PbCmSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbCmSmall.Location = New System.Drawing.Point(1143, 687)
        Me.PbCmSmall.Name = "PbCmSmall"
        Me.PbCmSmall.Size = New System.Drawing.Size(108, 64)
        Me.PbCmSmall.TabIndex = 226
        Me.PbCmSmall.TabStop = False
        '
        'PbColloidMill
        '
        Me.PbColloidMill.BackgroundImage = CType(resources.GetObject("PbColloidMill.BackgroundImage"), System.Drawing.Image)
        Me.PbColloidMill.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbColloidMill.Location = New System.Drawing.Point(1257, 687)
        Me.PbColloidMill.Name = "PbColloidMill"
        Me.PbColloidMill.Size = New System.Drawing.Size(108, 70)
        Me.PbColloidMill.TabIndex = 248
        Me.PbColloidMill.TabStop = False
        '
        'PbRSsoloSmall
        '
        Me.PbRSsoloSmall.BackgroundImage = CType(resources.GetObject("PbRSsoloSmall.BackgroundImage"), System.Drawing.Image)
        Me.PbRSsoloSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSsoloSmall.Location = New System.Drawing.Point(1143, 763)
        Me.PbRSsoloSmall.Name = "PbRSsoloSmall"
        Me.PbRSsoloSmall.Size = New System.Drawing.Size(108, 70)
        Me.PbRSsoloSmall.TabIndex = 250
        Me.PbRSsoloSmall.TabStop = False
        '
        'PbRSsolo
        '
        Me.PbRSsolo.BackgroundImage = CType(resources.GetObject("PbRSsolo.BackgroundImage"), System.Drawing.Image)
        Me.PbRSsolo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbRSsolo.Location = New System.Drawing.Point(1257, 763)
        Me.PbRSsolo.Name = "PbRSsolo"
        Me.PbRSsolo.Size = New System.Drawing.Size(108, 70)
        Me.PbRSsolo.TabIndex = 249
        Me.PbRSsolo.TabStop = False
        '
        'PbTickler
        '
        Me.PbTickler.BackgroundImage = CType(resources.GetObject("PbTickler.BackgroundImage"), System.Drawing.Image)
        Me.PbTickler.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbTickler.ErrorImage = Nothing
        Me.PbTickler.InitialImage = Nothing
        Me.PbTickler.Location = New System.Drawing.Point(117, 611)
        Me.PbTickler.Name = "PbTickler"
        Me.PbTickler.Size = New System.Drawing.Size(108, 64)
        Me.PbTickler.TabIndex = 260
        Me.PbTickler.TabStop = False
        '
        'PbMagRadial2BlLow
        '
        Me.PbMagRadial2BlLow.BackgroundImage = CType(resources.GetObject("PbMagRadial2BlLow.BackgroundImage"), System.Drawing.Image)
        Me.PbMagRadial2BlLow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMagRadial2BlLow.Location = New System.Drawing.Point(915, 915)
        Me.PbMagRadial2BlLow.Name = "PbMagRadial2BlLow"
        Me.PbMagRadial2BlLow.Size = New System.Drawing.Size(108, 64)
        Me.PbMagRadial2BlLow.TabIndex = 264
        Me.PbMagRadial2BlLow.TabStop = False
        '
        'PbMagRadial4BlLow
        '
        Me.PbMagRadial4BlLow.BackgroundImage = CType(resources.GetObject("PbMagRadial4BlLow.BackgroundImage"), System.Drawing.Image)
        Me.PbMagRadial4BlLow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMagRadial4BlLow.Location = New System.Drawing.Point(801, 915)
        Me.PbMagRadial4BlLow.Name = "PbMagRadial4BlLow"
        Me.PbMagRadial4BlLow.Size = New System.Drawing.Size(108, 64)
        Me.PbMagRadial4BlLow.TabIndex = 263
        Me.PbMagRadial4BlLow.TabStop = False
        '
        'PbMagRadial2Bl
        '
        Me.PbMagRadial2Bl.BackgroundImage = CType(resources.GetObject("PbMagRadial2Bl.BackgroundImage"), System.Drawing.Image)
        Me.PbMagRadial2Bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMagRadial2Bl.Location = New System.Drawing.Point(573, 915)
        Me.PbMagRadial2Bl.Name = "PbMagRadial2Bl"
        Me.PbMagRadial2Bl.Size = New System.Drawing.Size(108, 64)
        Me.PbMagRadial2Bl.TabIndex = 251
        Me.PbMagRadial2Bl.TabStop = False
        '
        'PbMagRadial4Bl
        '
        Me.PbMagRadial4Bl.BackgroundImage = CType(resources.GetObject("PbMagRadial4Bl.BackgroundImage"), System.Drawing.Image)
        Me.PbMagRadial4Bl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbMagRadial4Bl.Location = New System.Drawing.Point(459, 915)
        Me.PbMagRadial4Bl.Name = "PbMagRadial4Bl"
        Me.PbMagRadial4Bl.Size = New System.Drawing.Size(108, 64)
        Me.PbMagRadial4Bl.TabIndex = 252
        Me.PbMagRadial4Bl.TabStop = False
        '
        'EkatoIsojetSide
        '
        Me.EkatoIsojetSide.BackgroundImage = CType(resources.GetObject("EkatoIsojetSide.BackgroundImage"), System.Drawing.Image)
        Me.EkatoIsojetSide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.EkatoIsojetSide.Location = New System.Drawing.Point(122, 696)
        Me.EkatoIsojetSide.Name = "EkatoIsojetSide"
        Me.EkatoIsojetSide.Size = New System.Drawing.Size(113, 71)
        Me.EkatoIsojetSide.TabIndex = 118
        Me.EkatoIsojetSide.TabStop = False
        '
        'KM_Sprites
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1413, 1024)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "KM_Sprites"
        Me.Text = "KM_Sprites"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.PbExtractorSlicerSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSlicerSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbExtractorSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbTicklerStraight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbCounterFlow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbCounterFlow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbCBT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbDisperserSawtooth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbDisperserCS4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbDisperserCS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbDisperserCoarse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbDisperserCowles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbDisperserBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbAirInducer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbFoamBreaker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbGLCBT2bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbGLHF4bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbGLPBT2blFull, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbGLPBT2blOnArms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbGLRCI2bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbGLRCI3bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbGLVBT4bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRDT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRiet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSmith, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMiddleton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBT6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbHFrolled30deg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbHFrolled40deg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbHFN2bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbHFN3bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbHFM3blBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KMHFW2bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbHFXW2bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbHFM2bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbCleanline2bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSweeperCurved, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSweeperPitched, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSweeperVertical, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbPropeller2bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbPropeller3bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbGLPbt4BlCCW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbGLPbt4Bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSpiral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbPBT2bl45deg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbPBT2bl60deg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBPBT4bl45deg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbPBT4bl60deg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbGlDiskFlat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRingMixer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BrumaginSideView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrapezoidalSideView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CupBladeSideView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRaglessCurved, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BrumaginTopView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DissolverSideView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbPumper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBPBT6bl45deg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbPBT6bl60deg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBVBT2bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBPBT4bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbVBT6bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRCIWide30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbGasfoil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbGasfoilCCW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbKmGLDiskConcaveCCW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbJT2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbKmGLDiskConcave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbPumperStraight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Rushton45degSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Rushton60degSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBTStabilizerSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSwprPitchVFlip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSwprPitchHVFlip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LongbladeSide1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LongBladeSideWide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptifoilSideA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptifoilSideB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBTOpenSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RingFlatSideView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StelzerZeta2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KmPBT30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SawtoothSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrapezoidalSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_HF_Med016, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbHFWHx09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSaxialSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSfineSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSwideSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSmediumSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRsSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSaxial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSfine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSwider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSmedium, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRotorStator2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSangled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSangledSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSnarrow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSnarrowSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSXwide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSXwideSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSsquare, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSsquareSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSvshape, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSvshapeSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Wedge2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GasFoil2Blades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VBTopenSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbAquaJetB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbFusionFD2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSwprPitchedStraight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSwprVerticalStraight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSwprCurvedStraight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSwprCurved05deg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSwprCurved10deg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSwpr10deg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSwpr20deg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbSwpr30deg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptifoilSideC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSmed2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSmed2Small, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSmed4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSmed4Small, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSW1M2small, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSW1M2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRsMed0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRsMed0small, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMagRadialSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMagneticTall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMagneticLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSsmallholes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSsmallholesSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbCmSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbColloidMill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSsoloSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbRSsolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbTickler, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMagRadial2BlLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMagRadial4BlLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMagRadial2Bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbMagRadial4Bl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EkatoIsojetSide, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
