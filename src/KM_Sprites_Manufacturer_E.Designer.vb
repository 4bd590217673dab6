<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KM_Sprites_Manufacturer_E
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KM_Sprites_Manufacturer_E))
        TableLayoutPanel1 = New TableLayoutPanel()
        PhaseJetStraightSide = New PictureBox()
        PhaseJetStraight3D = New PictureBox()
        EkatoIsojetB3d = New PictureBox()
        EkatoPhasejet3D = New PictureBox()
        EkatoIsoJet3D = New PictureBox()
        EkatoCombiJet = New PictureBox()
        EkatoIsoprop3D = New PictureBox()
        EkatoEpal3D = New PictureBox()
        EkatoEpoxR3D = New PictureBox()
        EkatoWingjet3D = New PictureBox()
        PbIsoGasInducer = New PictureBox()
        EkatoSolidfoil3D = New PictureBox()
        Ekato2Solidfoil3D = New PictureBox()
        EkatoMig3D = New PictureBox()
        Trapezoidal3D = New PictureBox()
        EkatoViscoprop3D = New PictureBox()
        IsoJetSide = New PictureBox()
        EkatoCombiSideView = New PictureBox()
        EkatoIsopropSide = New PictureBox()
        EkatoEpalSide = New PictureBox()
        EkatoEpoxRSide = New PictureBox()
        EkatoPhasejetSide = New PictureBox()
        EkatoWingjetSide = New PictureBox()
        EkatoIsojetBSideView = New PictureBox()
        EkatoSolidfoilSide = New PictureBox()
        EkatoViscopropSide = New PictureBox()
        EkatoParavisc2 = New PictureBox()
        EkatoParaviscSide1 = New PictureBox()
        EkatoParavisc3D = New PictureBox()
        TableLayoutPanel1.SuspendLayout()
        CType(PhaseJetStraightSide, ComponentModel.ISupportInitialize).BeginInit()
        CType(PhaseJetStraight3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoIsojetB3d, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoPhasejet3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoIsoJet3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoCombiJet, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoIsoprop3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoEpal3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoEpoxR3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoWingjet3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoGasInducer, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoSolidfoil3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(Ekato2Solidfoil3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoMig3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(Trapezoidal3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoViscoprop3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(IsoJetSide, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoCombiSideView, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoIsopropSide, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoEpalSide, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoEpoxRSide, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoPhasejetSide, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoWingjetSide, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoIsojetBSideView, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoSolidfoilSide, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoViscopropSide, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoParavisc2, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoParaviscSide1, ComponentModel.ISupportInitialize).BeginInit()
        CType(EkatoParavisc3D, ComponentModel.ISupportInitialize).BeginInit()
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
        TableLayoutPanel1.Controls.Add(PhaseJetStraightSide, 4, 3)
        TableLayoutPanel1.Controls.Add(PhaseJetStraight3D, 3, 3)
        TableLayoutPanel1.Controls.Add(EkatoIsojetB3d, 0, 1)
        TableLayoutPanel1.Controls.Add(EkatoPhasejet3D, 0, 1)
        TableLayoutPanel1.Controls.Add(EkatoIsoJet3D, 0, 1)
        TableLayoutPanel1.Controls.Add(EkatoCombiJet, 0, 1)
        TableLayoutPanel1.Controls.Add(EkatoIsoprop3D, 0, 0)
        TableLayoutPanel1.Controls.Add(EkatoEpal3D, 0, 1)
        TableLayoutPanel1.Controls.Add(EkatoEpoxR3D, 0, 1)
        TableLayoutPanel1.Controls.Add(EkatoWingjet3D, 1, 0)
        TableLayoutPanel1.Controls.Add(PbIsoGasInducer, 2, 0)
        TableLayoutPanel1.Controls.Add(EkatoSolidfoil3D, 3, 0)
        TableLayoutPanel1.Controls.Add(Ekato2Solidfoil3D, 4, 0)
        TableLayoutPanel1.Controls.Add(EkatoMig3D, 5, 0)
        TableLayoutPanel1.Controls.Add(Trapezoidal3D, 6, 0)
        TableLayoutPanel1.Controls.Add(EkatoViscoprop3D, 6, 1)
        TableLayoutPanel1.Controls.Add(IsoJetSide, 7, 0)
        TableLayoutPanel1.Controls.Add(EkatoCombiSideView, 7, 1)
        TableLayoutPanel1.Controls.Add(EkatoIsopropSide, 0, 2)
        TableLayoutPanel1.Controls.Add(EkatoEpalSide, 1, 2)
        TableLayoutPanel1.Controls.Add(EkatoEpoxRSide, 2, 2)
        TableLayoutPanel1.Controls.Add(EkatoPhasejetSide, 3, 2)
        TableLayoutPanel1.Controls.Add(EkatoWingjetSide, 4, 2)
        TableLayoutPanel1.Controls.Add(EkatoIsojetBSideView, 5, 2)
        TableLayoutPanel1.Controls.Add(EkatoSolidfoilSide, 6, 2)
        TableLayoutPanel1.Controls.Add(EkatoViscopropSide, 7, 2)
        TableLayoutPanel1.Controls.Add(EkatoParavisc2, 0, 3)
        TableLayoutPanel1.Controls.Add(EkatoParaviscSide1, 1, 3)
        TableLayoutPanel1.Controls.Add(EkatoParavisc3D, 2, 3)
        TableLayoutPanel1.Location = New Point(12, 21)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 5
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.Size = New Size(754, 335)
        TableLayoutPanel1.TabIndex = 1
        ' 
        ' PhaseJetStraightSide
        ' 
        PhaseJetStraightSide.BackgroundImage = CType(resources.GetObject("PhaseJetStraightSide.BackgroundImage"), Image)
        PhaseJetStraightSide.BackgroundImageLayout = ImageLayout.Stretch
        PhaseJetStraightSide.Location = New Point(379, 204)
        PhaseJetStraightSide.Name = "PhaseJetStraightSide"
        PhaseJetStraightSide.Size = New Size(88, 61)
        PhaseJetStraightSide.TabIndex = 207
        PhaseJetStraightSide.TabStop = False
        ' 
        ' PhaseJetStraight3D
        ' 
        PhaseJetStraight3D.BackgroundImage = CType(resources.GetObject("PhaseJetStraight3D.BackgroundImage"), Image)
        PhaseJetStraight3D.BackgroundImageLayout = ImageLayout.Stretch
        PhaseJetStraight3D.Location = New Point(285, 204)
        PhaseJetStraight3D.Name = "PhaseJetStraight3D"
        PhaseJetStraight3D.Size = New Size(88, 61)
        PhaseJetStraight3D.TabIndex = 206
        PhaseJetStraight3D.TabStop = False
        ' 
        ' EkatoIsojetB3d
        ' 
        EkatoIsojetB3d.BackgroundImage = CType(resources.GetObject("EkatoIsojetB3d.BackgroundImage"), Image)
        EkatoIsojetB3d.BackgroundImageLayout = ImageLayout.Stretch
        EkatoIsojetB3d.Location = New Point(97, 70)
        EkatoIsojetB3d.Name = "EkatoIsojetB3d"
        EkatoIsojetB3d.Size = New Size(88, 61)
        EkatoIsojetB3d.TabIndex = 185
        EkatoIsojetB3d.TabStop = False
        ' 
        ' EkatoPhasejet3D
        ' 
        EkatoPhasejet3D.BackgroundImage = CType(resources.GetObject("EkatoPhasejet3D.BackgroundImage"), Image)
        EkatoPhasejet3D.BackgroundImageLayout = ImageLayout.Stretch
        EkatoPhasejet3D.Location = New Point(3, 70)
        EkatoPhasejet3D.Name = "EkatoPhasejet3D"
        EkatoPhasejet3D.Size = New Size(88, 61)
        EkatoPhasejet3D.TabIndex = 186
        EkatoPhasejet3D.TabStop = False
        ' 
        ' EkatoIsoJet3D
        ' 
        EkatoIsoJet3D.BackgroundImage = CType(resources.GetObject("EkatoIsoJet3D.BackgroundImage"), Image)
        EkatoIsoJet3D.BackgroundImageLayout = ImageLayout.Stretch
        EkatoIsoJet3D.Location = New Point(473, 70)
        EkatoIsoJet3D.Name = "EkatoIsoJet3D"
        EkatoIsoJet3D.Size = New Size(88, 61)
        EkatoIsoJet3D.TabIndex = 187
        EkatoIsoJet3D.TabStop = False
        ' 
        ' EkatoCombiJet
        ' 
        EkatoCombiJet.BackgroundImage = CType(resources.GetObject("EkatoCombiJet.BackgroundImage"), Image)
        EkatoCombiJet.BackgroundImageLayout = ImageLayout.Stretch
        EkatoCombiJet.Location = New Point(379, 70)
        EkatoCombiJet.Name = "EkatoCombiJet"
        EkatoCombiJet.Size = New Size(88, 61)
        EkatoCombiJet.TabIndex = 184
        EkatoCombiJet.TabStop = False
        ' 
        ' EkatoIsoprop3D
        ' 
        EkatoIsoprop3D.BackgroundImage = CType(resources.GetObject("EkatoIsoprop3D.BackgroundImage"), Image)
        EkatoIsoprop3D.BackgroundImageLayout = ImageLayout.Stretch
        EkatoIsoprop3D.Location = New Point(3, 3)
        EkatoIsoprop3D.Name = "EkatoIsoprop3D"
        EkatoIsoprop3D.Size = New Size(88, 61)
        EkatoIsoprop3D.TabIndex = 182
        EkatoIsoprop3D.TabStop = False
        ' 
        ' EkatoEpal3D
        ' 
        EkatoEpal3D.BackgroundImage = CType(resources.GetObject("EkatoEpal3D.BackgroundImage"), Image)
        EkatoEpal3D.BackgroundImageLayout = ImageLayout.Stretch
        EkatoEpal3D.Location = New Point(191, 70)
        EkatoEpal3D.Name = "EkatoEpal3D"
        EkatoEpal3D.Size = New Size(88, 61)
        EkatoEpal3D.TabIndex = 180
        EkatoEpal3D.TabStop = False
        ' 
        ' EkatoEpoxR3D
        ' 
        EkatoEpoxR3D.BackgroundImage = CType(resources.GetObject("EkatoEpoxR3D.BackgroundImage"), Image)
        EkatoEpoxR3D.BackgroundImageLayout = ImageLayout.Stretch
        EkatoEpoxR3D.Location = New Point(285, 70)
        EkatoEpoxR3D.Name = "EkatoEpoxR3D"
        EkatoEpoxR3D.Size = New Size(88, 61)
        EkatoEpoxR3D.TabIndex = 181
        EkatoEpoxR3D.TabStop = False
        ' 
        ' EkatoWingjet3D
        ' 
        EkatoWingjet3D.BackgroundImage = CType(resources.GetObject("EkatoWingjet3D.BackgroundImage"), Image)
        EkatoWingjet3D.BackgroundImageLayout = ImageLayout.Stretch
        EkatoWingjet3D.Location = New Point(97, 3)
        EkatoWingjet3D.Name = "EkatoWingjet3D"
        EkatoWingjet3D.Size = New Size(88, 61)
        EkatoWingjet3D.TabIndex = 191
        EkatoWingjet3D.TabStop = False
        ' 
        ' PbIsoGasInducer
        ' 
        PbIsoGasInducer.BackgroundImage = CType(resources.GetObject("PbIsoGasInducer.BackgroundImage"), Image)
        PbIsoGasInducer.BackgroundImageLayout = ImageLayout.Stretch
        PbIsoGasInducer.Location = New Point(191, 3)
        PbIsoGasInducer.Name = "PbIsoGasInducer"
        PbIsoGasInducer.Size = New Size(88, 61)
        PbIsoGasInducer.TabIndex = 190
        PbIsoGasInducer.TabStop = False
        ' 
        ' EkatoSolidfoil3D
        ' 
        EkatoSolidfoil3D.BackgroundImage = CType(resources.GetObject("EkatoSolidfoil3D.BackgroundImage"), Image)
        EkatoSolidfoil3D.BackgroundImageLayout = ImageLayout.Stretch
        EkatoSolidfoil3D.Location = New Point(285, 3)
        EkatoSolidfoil3D.Name = "EkatoSolidfoil3D"
        EkatoSolidfoil3D.Size = New Size(88, 61)
        EkatoSolidfoil3D.TabIndex = 189
        EkatoSolidfoil3D.TabStop = False
        ' 
        ' Ekato2Solidfoil3D
        ' 
        Ekato2Solidfoil3D.BackgroundImage = CType(resources.GetObject("Ekato2Solidfoil3D.BackgroundImage"), Image)
        Ekato2Solidfoil3D.BackgroundImageLayout = ImageLayout.Stretch
        Ekato2Solidfoil3D.Location = New Point(379, 3)
        Ekato2Solidfoil3D.Name = "Ekato2Solidfoil3D"
        Ekato2Solidfoil3D.Size = New Size(88, 61)
        Ekato2Solidfoil3D.TabIndex = 188
        Ekato2Solidfoil3D.TabStop = False
        ' 
        ' EkatoMig3D
        ' 
        EkatoMig3D.BackgroundImage = CType(resources.GetObject("EkatoMig3D.BackgroundImage"), Image)
        EkatoMig3D.BackgroundImageLayout = ImageLayout.Stretch
        EkatoMig3D.Location = New Point(473, 3)
        EkatoMig3D.Name = "EkatoMig3D"
        EkatoMig3D.Size = New Size(88, 61)
        EkatoMig3D.TabIndex = 183
        EkatoMig3D.TabStop = False
        ' 
        ' Trapezoidal3D
        ' 
        Trapezoidal3D.BackgroundImage = CType(resources.GetObject("Trapezoidal3D.BackgroundImage"), Image)
        Trapezoidal3D.BackgroundImageLayout = ImageLayout.Stretch
        Trapezoidal3D.Location = New Point(567, 3)
        Trapezoidal3D.Name = "Trapezoidal3D"
        Trapezoidal3D.Size = New Size(88, 61)
        Trapezoidal3D.TabIndex = 179
        Trapezoidal3D.TabStop = False
        ' 
        ' EkatoViscoprop3D
        ' 
        EkatoViscoprop3D.BackgroundImage = CType(resources.GetObject("EkatoViscoprop3D.BackgroundImage"), Image)
        EkatoViscoprop3D.BackgroundImageLayout = ImageLayout.Stretch
        EkatoViscoprop3D.Location = New Point(567, 70)
        EkatoViscoprop3D.Name = "EkatoViscoprop3D"
        EkatoViscoprop3D.Size = New Size(88, 61)
        EkatoViscoprop3D.TabIndex = 201
        EkatoViscoprop3D.TabStop = False
        ' 
        ' IsoJetSide
        ' 
        IsoJetSide.BackgroundImage = CType(resources.GetObject("IsoJetSide.BackgroundImage"), Image)
        IsoJetSide.BackgroundImageLayout = ImageLayout.Stretch
        IsoJetSide.Location = New Point(661, 3)
        IsoJetSide.Name = "IsoJetSide"
        IsoJetSide.Size = New Size(88, 61)
        IsoJetSide.TabIndex = 202
        IsoJetSide.TabStop = False
        ' 
        ' EkatoCombiSideView
        ' 
        EkatoCombiSideView.BackgroundImage = CType(resources.GetObject("EkatoCombiSideView.BackgroundImage"), Image)
        EkatoCombiSideView.BackgroundImageLayout = ImageLayout.Stretch
        EkatoCombiSideView.Location = New Point(661, 70)
        EkatoCombiSideView.Name = "EkatoCombiSideView"
        EkatoCombiSideView.Size = New Size(90, 61)
        EkatoCombiSideView.TabIndex = 195
        EkatoCombiSideView.TabStop = False
        ' 
        ' EkatoIsopropSide
        ' 
        EkatoIsopropSide.BackgroundImage = CType(resources.GetObject("EkatoIsopropSide.BackgroundImage"), Image)
        EkatoIsopropSide.BackgroundImageLayout = ImageLayout.Stretch
        EkatoIsopropSide.Location = New Point(3, 137)
        EkatoIsopropSide.Name = "EkatoIsopropSide"
        EkatoIsopropSide.Size = New Size(88, 61)
        EkatoIsopropSide.TabIndex = 194
        EkatoIsopropSide.TabStop = False
        ' 
        ' EkatoEpalSide
        ' 
        EkatoEpalSide.BackgroundImage = CType(resources.GetObject("EkatoEpalSide.BackgroundImage"), Image)
        EkatoEpalSide.BackgroundImageLayout = ImageLayout.Stretch
        EkatoEpalSide.Location = New Point(97, 137)
        EkatoEpalSide.Name = "EkatoEpalSide"
        EkatoEpalSide.Size = New Size(88, 61)
        EkatoEpalSide.TabIndex = 196
        EkatoEpalSide.TabStop = False
        ' 
        ' EkatoEpoxRSide
        ' 
        EkatoEpoxRSide.BackgroundImage = CType(resources.GetObject("EkatoEpoxRSide.BackgroundImage"), Image)
        EkatoEpoxRSide.BackgroundImageLayout = ImageLayout.Stretch
        EkatoEpoxRSide.Location = New Point(191, 137)
        EkatoEpoxRSide.Name = "EkatoEpoxRSide"
        EkatoEpoxRSide.Size = New Size(88, 61)
        EkatoEpoxRSide.TabIndex = 197
        EkatoEpoxRSide.TabStop = False
        ' 
        ' EkatoPhasejetSide
        ' 
        EkatoPhasejetSide.BackgroundImage = CType(resources.GetObject("EkatoPhasejetSide.BackgroundImage"), Image)
        EkatoPhasejetSide.BackgroundImageLayout = ImageLayout.Stretch
        EkatoPhasejetSide.Location = New Point(285, 137)
        EkatoPhasejetSide.Name = "EkatoPhasejetSide"
        EkatoPhasejetSide.Size = New Size(88, 61)
        EkatoPhasejetSide.TabIndex = 193
        EkatoPhasejetSide.TabStop = False
        ' 
        ' EkatoWingjetSide
        ' 
        EkatoWingjetSide.BackgroundImage = CType(resources.GetObject("EkatoWingjetSide.BackgroundImage"), Image)
        EkatoWingjetSide.BackgroundImageLayout = ImageLayout.Stretch
        EkatoWingjetSide.Location = New Point(379, 137)
        EkatoWingjetSide.Name = "EkatoWingjetSide"
        EkatoWingjetSide.Size = New Size(88, 61)
        EkatoWingjetSide.TabIndex = 200
        EkatoWingjetSide.TabStop = False
        ' 
        ' EkatoIsojetBSideView
        ' 
        EkatoIsojetBSideView.BackgroundImage = CType(resources.GetObject("EkatoIsojetBSideView.BackgroundImage"), Image)
        EkatoIsojetBSideView.BackgroundImageLayout = ImageLayout.Stretch
        EkatoIsojetBSideView.Location = New Point(473, 137)
        EkatoIsojetBSideView.Name = "EkatoIsojetBSideView"
        EkatoIsojetBSideView.Size = New Size(88, 61)
        EkatoIsojetBSideView.TabIndex = 192
        EkatoIsojetBSideView.TabStop = False
        ' 
        ' EkatoSolidfoilSide
        ' 
        EkatoSolidfoilSide.BackgroundImage = CType(resources.GetObject("EkatoSolidfoilSide.BackgroundImage"), Image)
        EkatoSolidfoilSide.BackgroundImageLayout = ImageLayout.Stretch
        EkatoSolidfoilSide.Location = New Point(567, 137)
        EkatoSolidfoilSide.Name = "EkatoSolidfoilSide"
        EkatoSolidfoilSide.Size = New Size(88, 61)
        EkatoSolidfoilSide.TabIndex = 198
        EkatoSolidfoilSide.TabStop = False
        ' 
        ' EkatoViscopropSide
        ' 
        EkatoViscopropSide.BackgroundImage = CType(resources.GetObject("EkatoViscopropSide.BackgroundImage"), Image)
        EkatoViscopropSide.BackgroundImageLayout = ImageLayout.Stretch
        EkatoViscopropSide.Location = New Point(661, 137)
        EkatoViscopropSide.Name = "EkatoViscopropSide"
        EkatoViscopropSide.Size = New Size(88, 61)
        EkatoViscopropSide.TabIndex = 199
        EkatoViscopropSide.TabStop = False
        ' 
        ' EkatoParavisc2
        ' 
        EkatoParavisc2.BackgroundImage = CType(resources.GetObject("EkatoParavisc2.BackgroundImage"), Image)
        EkatoParavisc2.BackgroundImageLayout = ImageLayout.Stretch
        EkatoParavisc2.Location = New Point(3, 204)
        EkatoParavisc2.Name = "EkatoParavisc2"
        EkatoParavisc2.Size = New Size(88, 61)
        EkatoParavisc2.TabIndex = 205
        EkatoParavisc2.TabStop = False
        ' 
        ' EkatoParaviscSide1
        ' 
        EkatoParaviscSide1.BackgroundImage = CType(resources.GetObject("EkatoParaviscSide1.BackgroundImage"), Image)
        EkatoParaviscSide1.BackgroundImageLayout = ImageLayout.Stretch
        EkatoParaviscSide1.Location = New Point(97, 204)
        EkatoParaviscSide1.Name = "EkatoParaviscSide1"
        EkatoParaviscSide1.Size = New Size(88, 61)
        EkatoParaviscSide1.TabIndex = 204
        EkatoParaviscSide1.TabStop = False
        ' 
        ' EkatoParavisc3D
        ' 
        EkatoParavisc3D.BackgroundImage = CType(resources.GetObject("EkatoParavisc3D.BackgroundImage"), Image)
        EkatoParavisc3D.BackgroundImageLayout = ImageLayout.Stretch
        EkatoParavisc3D.Location = New Point(191, 204)
        EkatoParavisc3D.Name = "EkatoParavisc3D"
        EkatoParavisc3D.Size = New Size(88, 61)
        EkatoParavisc3D.TabIndex = 203
        EkatoParavisc3D.TabStop = False
        ' 
        ' KM_Sprites_Manufacturer_E
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 450)
        Controls.Add(TableLayoutPanel1)
        Name = "KM_Sprites_Manufacturer_E"
        Text = "KM_Sprites_Manufacturer_E"
        TableLayoutPanel1.ResumeLayout(False)
        CType(PhaseJetStraightSide, ComponentModel.ISupportInitialize).EndInit()
        CType(PhaseJetStraight3D, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoIsojetB3d, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoPhasejet3D, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoIsoJet3D, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoCombiJet, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoIsoprop3D, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoEpal3D, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoEpoxR3D, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoWingjet3D, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoGasInducer, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoSolidfoil3D, ComponentModel.ISupportInitialize).EndInit()
        CType(Ekato2Solidfoil3D, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoMig3D, ComponentModel.ISupportInitialize).EndInit()
        CType(Trapezoidal3D, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoViscoprop3D, ComponentModel.ISupportInitialize).EndInit()
        CType(IsoJetSide, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoCombiSideView, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoIsopropSide, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoEpalSide, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoEpoxRSide, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoPhasejetSide, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoWingjetSide, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoIsojetBSideView, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoSolidfoilSide, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoViscopropSide, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoParavisc2, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoParaviscSide1, ComponentModel.ISupportInitialize).EndInit()
        CType(EkatoParavisc3D, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents EkatoIsoprop3D As PictureBox
    Friend WithEvents EkatoMig3D As PictureBox
    Friend WithEvents Trapezoidal3D As PictureBox
    Friend WithEvents EkatoEpal3D As PictureBox
    Friend WithEvents EkatoEpoxR3D As PictureBox
    Friend WithEvents EkatoIsojetB3d As PictureBox
    Friend WithEvents EkatoPhasejet3D As PictureBox
    Friend WithEvents EkatoIsoJet3D As PictureBox
    Friend WithEvents EkatoCombiJet As PictureBox
    Friend WithEvents EkatoSolidfoil3D As PictureBox
    Friend WithEvents Ekato2Solidfoil3D As PictureBox
    Friend WithEvents PbIsoGasInducer As PictureBox
    Friend WithEvents EkatoWingjet3D As PictureBox
    Friend WithEvents EkatoIsojetBSideView As PictureBox
    Friend WithEvents EkatoPhasejetSide As PictureBox
    Friend WithEvents EkatoIsopropSide As PictureBox
    Friend WithEvents EkatoCombiSideView As PictureBox
    Friend WithEvents EkatoEpalSide As PictureBox
    Friend WithEvents EkatoEpoxRSide As PictureBox
    Friend WithEvents EkatoViscopropSide As PictureBox
    Friend WithEvents EkatoSolidfoilSide As PictureBox
    Friend WithEvents EkatoWingjetSide As PictureBox
    Friend WithEvents EkatoViscoprop3D As PictureBox
    Friend WithEvents IsoJetSide As PictureBox
    Friend WithEvents EkatoParavisc2 As PictureBox
    Friend WithEvents EkatoParaviscSide1 As PictureBox
    Friend WithEvents EkatoParavisc3D As PictureBox
    Friend WithEvents PhaseJetStraightSide As PictureBox
    Friend WithEvents PhaseJetStraight3D As PictureBox
End Class
