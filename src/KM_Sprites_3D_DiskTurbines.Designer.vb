<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KM_Sprites_3D_DiskTurbines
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
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(KM_Sprites_3D_DiskTurbines))
        TableLayoutPanel1 = New TableLayoutPanel()
        PbIsoDisperserBarTurbine = New PictureBox()
        PbIsoDisperserCoarse = New PictureBox()
        PbRietCCW = New PictureBox()
        PbGlDisk3D = New PictureBox()
        PbSmithCCW = New PictureBox()
        PbIsoDisperserCowles = New PictureBox()
        PbPumperStraight = New PictureBox()
        Dissolver3D = New PictureBox()
        PbIsoGlDiskConcaveCCW = New PictureBox()
        PbPumperCurved = New PictureBox()
        Pb3DBakker = New PictureBox()
        PbRushton3D = New PictureBox()
        PbRushton12blade = New PictureBox()
        PbR335 = New PictureBox()
        PgGLDiskFlatB = New PictureBox()
        PbRushtonB = New PictureBox()
        PbIsoGlDiskConcave = New PictureBox()
        PbMiddletonCCW = New PictureBox()
        Rushton45deg3D = New PictureBox()
        PBRushton45Deg2D3D = New PictureBox()
        PBRushton60Deg2D3D = New PictureBox()
        PbRushton6bl12bl = New PictureBox()
        Rushton60deg3D = New PictureBox()
        Sawtooth3D = New PictureBox()
        PbIsoRiet = New PictureBox()
        PbIsoSmith = New PictureBox()
        PbIsoMiddleton = New PictureBox()
        PbBT6CCW = New PictureBox()
        TableLayoutPanel1.SuspendLayout()
        CType(PbIsoDisperserBarTurbine, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoDisperserCoarse, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbRietCCW, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbGlDisk3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbSmithCCW, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoDisperserCowles, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbPumperStraight, ComponentModel.ISupportInitialize).BeginInit()
        CType(Dissolver3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoGlDiskConcaveCCW, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbPumperCurved, ComponentModel.ISupportInitialize).BeginInit()
        CType(Pb3DBakker, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbRushton3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbRushton12blade, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbR335, ComponentModel.ISupportInitialize).BeginInit()
        CType(PgGLDiskFlatB, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbRushtonB, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoGlDiskConcave, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbMiddletonCCW, ComponentModel.ISupportInitialize).BeginInit()
        CType(Rushton45deg3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(PBRushton45Deg2D3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(PBRushton60Deg2D3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbRushton6bl12bl, ComponentModel.ISupportInitialize).BeginInit()
        CType(Rushton60deg3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(Sawtooth3D, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoRiet, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoSmith, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbIsoMiddleton, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbBT6CCW, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' TableLayoutPanel1
        ' 
        TableLayoutPanel1.ColumnCount = 6
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 16.6666679F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 16.6666641F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 16.6666641F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 16.6666641F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 16.6666641F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 16.6666641F))
        TableLayoutPanel1.Controls.Add(PbIsoDisperserBarTurbine, 0, 4)
        TableLayoutPanel1.Controls.Add(PbIsoDisperserCoarse, 0, 4)
        TableLayoutPanel1.Controls.Add(PbRietCCW, 0, 4)
        TableLayoutPanel1.Controls.Add(PbGlDisk3D, 0, 4)
        TableLayoutPanel1.Controls.Add(PbSmithCCW, 0, 3)
        TableLayoutPanel1.Controls.Add(PbIsoDisperserCowles, 0, 3)
        TableLayoutPanel1.Controls.Add(PbPumperStraight, 0, 3)
        TableLayoutPanel1.Controls.Add(Dissolver3D, 0, 3)
        TableLayoutPanel1.Controls.Add(PbIsoGlDiskConcaveCCW, 0, 3)
        TableLayoutPanel1.Controls.Add(PbPumperCurved, 0, 2)
        TableLayoutPanel1.Controls.Add(Pb3DBakker, 4, 0)
        TableLayoutPanel1.Controls.Add(PbRushton3D, 0, 0)
        TableLayoutPanel1.Controls.Add(PbRushton12blade, 0, 1)
        TableLayoutPanel1.Controls.Add(PbR335, 1, 1)
        TableLayoutPanel1.Controls.Add(PgGLDiskFlatB, 2, 1)
        TableLayoutPanel1.Controls.Add(PbRushtonB, 3, 1)
        TableLayoutPanel1.Controls.Add(PbIsoGlDiskConcave, 4, 1)
        TableLayoutPanel1.Controls.Add(PbMiddletonCCW, 5, 1)
        TableLayoutPanel1.Controls.Add(Rushton45deg3D, 1, 2)
        TableLayoutPanel1.Controls.Add(PBRushton45Deg2D3D, 2, 2)
        TableLayoutPanel1.Controls.Add(PBRushton60Deg2D3D, 3, 2)
        TableLayoutPanel1.Controls.Add(PbRushton6bl12bl, 4, 2)
        TableLayoutPanel1.Controls.Add(Rushton60deg3D, 5, 2)
        TableLayoutPanel1.Controls.Add(Sawtooth3D, 5, 3)
        TableLayoutPanel1.Controls.Add(PbIsoRiet, 1, 0)
        TableLayoutPanel1.Controls.Add(PbIsoSmith, 2, 0)
        TableLayoutPanel1.Controls.Add(PbIsoMiddleton, 3, 0)
        TableLayoutPanel1.Controls.Add(PbBT6CCW, 5, 0)
        TableLayoutPanel1.Location = New Point(12, 12)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 5
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 20F))
        TableLayoutPanel1.Size = New Size(776, 426)
        TableLayoutPanel1.TabIndex = 0
        ' 
        ' PbIsoDisperserBarTurbine
        ' 
        PbIsoDisperserBarTurbine.BackgroundImage = CType(resources.GetObject("PbIsoDisperserBarTurbine.BackgroundImage"), Image)
        PbIsoDisperserBarTurbine.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoDisperserBarTurbine.Location = New Point(132, 343)
        PbIsoDisperserBarTurbine.Name = "PbIsoDisperserBarTurbine"
        PbIsoDisperserBarTurbine.Size = New Size(123, 68)
        PbIsoDisperserBarTurbine.TabIndex = 214
        PbIsoDisperserBarTurbine.TabStop = False
        ' 
        ' PbIsoDisperserCoarse
        ' 
        PbIsoDisperserCoarse.BackgroundImage = CType(resources.GetObject("PbIsoDisperserCoarse.BackgroundImage"), Image)
        PbIsoDisperserCoarse.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoDisperserCoarse.Location = New Point(3, 343)
        PbIsoDisperserCoarse.Name = "PbIsoDisperserCoarse"
        PbIsoDisperserCoarse.Size = New Size(123, 68)
        PbIsoDisperserCoarse.TabIndex = 210
        PbIsoDisperserCoarse.TabStop = False
        ' 
        ' PbRietCCW
        ' 
        PbRietCCW.BackgroundImage = CType(resources.GetObject("PbRietCCW.BackgroundImage"), Image)
        PbRietCCW.BackgroundImageLayout = ImageLayout.Zoom
        PbRietCCW.Location = New Point(390, 343)
        PbRietCCW.Name = "PbRietCCW"
        PbRietCCW.Size = New Size(123, 68)
        PbRietCCW.TabIndex = 212
        PbRietCCW.TabStop = False
        ' 
        ' PbGlDisk3D
        ' 
        PbGlDisk3D.BackgroundImage = CType(resources.GetObject("PbGlDisk3D.BackgroundImage"), Image)
        PbGlDisk3D.BackgroundImageLayout = ImageLayout.Zoom
        PbGlDisk3D.Location = New Point(261, 343)
        PbGlDisk3D.Name = "PbGlDisk3D"
        PbGlDisk3D.Size = New Size(123, 68)
        PbGlDisk3D.TabIndex = 211
        PbGlDisk3D.TabStop = False
        ' 
        ' PbSmithCCW
        ' 
        PbSmithCCW.BackgroundImage = CType(resources.GetObject("PbSmithCCW.BackgroundImage"), Image)
        PbSmithCCW.BackgroundImageLayout = ImageLayout.Zoom
        PbSmithCCW.Location = New Point(519, 258)
        PbSmithCCW.Name = "PbSmithCCW"
        PbSmithCCW.Size = New Size(123, 68)
        PbSmithCCW.TabIndex = 209
        PbSmithCCW.TabStop = False
        ' 
        ' PbIsoDisperserCowles
        ' 
        PbIsoDisperserCowles.BackgroundImage = CType(resources.GetObject("PbIsoDisperserCowles.BackgroundImage"), Image)
        PbIsoDisperserCowles.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoDisperserCowles.Location = New Point(261, 258)
        PbIsoDisperserCowles.Name = "PbIsoDisperserCowles"
        PbIsoDisperserCowles.Size = New Size(123, 68)
        PbIsoDisperserCowles.TabIndex = 206
        PbIsoDisperserCowles.TabStop = False
        ' 
        ' PbPumperStraight
        ' 
        PbPumperStraight.BackgroundImage = CType(resources.GetObject("PbPumperStraight.BackgroundImage"), Image)
        PbPumperStraight.BackgroundImageLayout = ImageLayout.Zoom
        PbPumperStraight.Location = New Point(3, 258)
        PbPumperStraight.Name = "PbPumperStraight"
        PbPumperStraight.Size = New Size(123, 68)
        PbPumperStraight.TabIndex = 207
        PbPumperStraight.TabStop = False
        ' 
        ' Dissolver3D
        ' 
        Dissolver3D.BackgroundImage = CType(resources.GetObject("Dissolver3D.BackgroundImage"), Image)
        Dissolver3D.BackgroundImageLayout = ImageLayout.Zoom
        Dissolver3D.Location = New Point(132, 258)
        Dissolver3D.Name = "Dissolver3D"
        Dissolver3D.Size = New Size(113, 68)
        Dissolver3D.TabIndex = 208
        Dissolver3D.TabStop = False
        ' 
        ' PbIsoGlDiskConcaveCCW
        ' 
        PbIsoGlDiskConcaveCCW.BackgroundImage = CType(resources.GetObject("PbIsoGlDiskConcaveCCW.BackgroundImage"), Image)
        PbIsoGlDiskConcaveCCW.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoGlDiskConcaveCCW.Location = New Point(390, 258)
        PbIsoGlDiskConcaveCCW.Name = "PbIsoGlDiskConcaveCCW"
        PbIsoGlDiskConcaveCCW.Size = New Size(123, 68)
        PbIsoGlDiskConcaveCCW.TabIndex = 200
        PbIsoGlDiskConcaveCCW.TabStop = False
        ' 
        ' PbPumperCurved
        ' 
        PbPumperCurved.BackgroundImage = CType(resources.GetObject("PbPumperCurved.BackgroundImage"), Image)
        PbPumperCurved.BackgroundImageLayout = ImageLayout.Zoom
        PbPumperCurved.Location = New Point(3, 173)
        PbPumperCurved.Name = "PbPumperCurved"
        PbPumperCurved.Size = New Size(123, 68)
        PbPumperCurved.TabIndex = 159
        PbPumperCurved.TabStop = False
        ' 
        ' Pb3DBakker
        ' 
        Pb3DBakker.BackgroundImage = CType(resources.GetObject("Pb3DBakker.BackgroundImage"), Image)
        Pb3DBakker.BackgroundImageLayout = ImageLayout.Zoom
        Pb3DBakker.Location = New Point(519, 3)
        Pb3DBakker.Name = "Pb3DBakker"
        Pb3DBakker.Size = New Size(123, 68)
        Pb3DBakker.TabIndex = 152
        Pb3DBakker.TabStop = False
        ' 
        ' PbRushton3D
        ' 
        PbRushton3D.BackgroundImage = CType(resources.GetObject("PbRushton3D.BackgroundImage"), Image)
        PbRushton3D.BackgroundImageLayout = ImageLayout.Zoom
        PbRushton3D.ErrorImage = CType(resources.GetObject("PbRushton3D.ErrorImage"), Image)
        PbRushton3D.Location = New Point(3, 3)
        PbRushton3D.Name = "PbRushton3D"
        PbRushton3D.Size = New Size(123, 68)
        PbRushton3D.TabIndex = 149
        PbRushton3D.TabStop = False
        ' 
        ' PbRushton12blade
        ' 
        PbRushton12blade.BackgroundImage = CType(resources.GetObject("PbRushton12blade.BackgroundImage"), Image)
        PbRushton12blade.BackgroundImageLayout = ImageLayout.Zoom
        PbRushton12blade.Location = New Point(3, 88)
        PbRushton12blade.Name = "PbRushton12blade"
        PbRushton12blade.Size = New Size(123, 68)
        PbRushton12blade.TabIndex = 155
        PbRushton12blade.TabStop = False
        ' 
        ' PbR335
        ' 
        PbR335.BackgroundImage = CType(resources.GetObject("PbR335.BackgroundImage"), Image)
        PbR335.BackgroundImageLayout = ImageLayout.Zoom
        PbR335.Location = New Point(132, 88)
        PbR335.Name = "PbR335"
        PbR335.Size = New Size(123, 68)
        PbR335.TabIndex = 164
        PbR335.TabStop = False
        ' 
        ' PgGLDiskFlatB
        ' 
        PgGLDiskFlatB.BackgroundImage = CType(resources.GetObject("PgGLDiskFlatB.BackgroundImage"), Image)
        PgGLDiskFlatB.BackgroundImageLayout = ImageLayout.Zoom
        PgGLDiskFlatB.Location = New Point(261, 88)
        PgGLDiskFlatB.Name = "PgGLDiskFlatB"
        PgGLDiskFlatB.Size = New Size(123, 68)
        PgGLDiskFlatB.TabIndex = 163
        PgGLDiskFlatB.TabStop = False
        ' 
        ' PbRushtonB
        ' 
        PbRushtonB.BackgroundImage = CType(resources.GetObject("PbRushtonB.BackgroundImage"), Image)
        PbRushtonB.BackgroundImageLayout = ImageLayout.Zoom
        PbRushtonB.Location = New Point(390, 88)
        PbRushtonB.Name = "PbRushtonB"
        PbRushtonB.Size = New Size(123, 68)
        PbRushtonB.TabIndex = 162
        PbRushtonB.TabStop = False
        ' 
        ' PbIsoGlDiskConcave
        ' 
        PbIsoGlDiskConcave.BackgroundImage = CType(resources.GetObject("PbIsoGlDiskConcave.BackgroundImage"), Image)
        PbIsoGlDiskConcave.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoGlDiskConcave.Location = New Point(519, 88)
        PbIsoGlDiskConcave.Name = "PbIsoGlDiskConcave"
        PbIsoGlDiskConcave.Size = New Size(123, 68)
        PbIsoGlDiskConcave.TabIndex = 160
        PbIsoGlDiskConcave.TabStop = False
        ' 
        ' PbMiddletonCCW
        ' 
        PbMiddletonCCW.BackgroundImage = CType(resources.GetObject("PbMiddletonCCW.BackgroundImage"), Image)
        PbMiddletonCCW.BackgroundImageLayout = ImageLayout.Zoom
        PbMiddletonCCW.Location = New Point(648, 88)
        PbMiddletonCCW.Name = "PbMiddletonCCW"
        PbMiddletonCCW.Size = New Size(125, 68)
        PbMiddletonCCW.TabIndex = 161
        PbMiddletonCCW.TabStop = False
        ' 
        ' Rushton45deg3D
        ' 
        Rushton45deg3D.BackgroundImage = CType(resources.GetObject("Rushton45deg3D.BackgroundImage"), Image)
        Rushton45deg3D.BackgroundImageLayout = ImageLayout.Zoom
        Rushton45deg3D.Location = New Point(132, 173)
        Rushton45deg3D.Name = "Rushton45deg3D"
        Rushton45deg3D.Size = New Size(113, 68)
        Rushton45deg3D.TabIndex = 201
        Rushton45deg3D.TabStop = False
        ' 
        ' PBRushton45Deg2D3D
        ' 
        PBRushton45Deg2D3D.BackgroundImage = CType(resources.GetObject("PBRushton45Deg2D3D.BackgroundImage"), Image)
        PBRushton45Deg2D3D.BackgroundImageLayout = ImageLayout.Zoom
        PBRushton45Deg2D3D.Location = New Point(261, 173)
        PBRushton45Deg2D3D.Name = "PBRushton45Deg2D3D"
        PBRushton45Deg2D3D.Size = New Size(113, 68)
        PBRushton45Deg2D3D.TabIndex = 204
        PBRushton45Deg2D3D.TabStop = False
        ' 
        ' PBRushton60Deg2D3D
        ' 
        PBRushton60Deg2D3D.BackgroundImage = CType(resources.GetObject("PBRushton60Deg2D3D.BackgroundImage"), Image)
        PBRushton60Deg2D3D.BackgroundImageLayout = ImageLayout.Zoom
        PBRushton60Deg2D3D.Location = New Point(390, 173)
        PBRushton60Deg2D3D.Name = "PBRushton60Deg2D3D"
        PBRushton60Deg2D3D.Size = New Size(113, 68)
        PBRushton60Deg2D3D.TabIndex = 203
        PBRushton60Deg2D3D.TabStop = False
        ' 
        ' PbRushton6bl12bl
        ' 
        PbRushton6bl12bl.BackgroundImage = CType(resources.GetObject("PbRushton6bl12bl.BackgroundImage"), Image)
        PbRushton6bl12bl.BackgroundImageLayout = ImageLayout.Zoom
        PbRushton6bl12bl.Location = New Point(519, 173)
        PbRushton6bl12bl.Name = "PbRushton6bl12bl"
        PbRushton6bl12bl.Size = New Size(113, 68)
        PbRushton6bl12bl.TabIndex = 205
        PbRushton6bl12bl.TabStop = False
        ' 
        ' Rushton60deg3D
        ' 
        Rushton60deg3D.BackgroundImage = CType(resources.GetObject("Rushton60deg3D.BackgroundImage"), Image)
        Rushton60deg3D.BackgroundImageLayout = ImageLayout.Zoom
        Rushton60deg3D.Location = New Point(648, 173)
        Rushton60deg3D.Name = "Rushton60deg3D"
        Rushton60deg3D.Size = New Size(113, 68)
        Rushton60deg3D.TabIndex = 202
        Rushton60deg3D.TabStop = False
        ' 
        ' Sawtooth3D
        ' 
        Sawtooth3D.BackgroundImage = CType(resources.GetObject("Sawtooth3D.BackgroundImage"), Image)
        Sawtooth3D.BackgroundImageLayout = ImageLayout.Zoom
        Sawtooth3D.Location = New Point(648, 258)
        Sawtooth3D.Name = "Sawtooth3D"
        Sawtooth3D.Size = New Size(113, 68)
        Sawtooth3D.TabIndex = 213
        Sawtooth3D.TabStop = False
        ' 
        ' PbIsoRiet
        ' 
        PbIsoRiet.BackgroundImage = CType(resources.GetObject("PbIsoRiet.BackgroundImage"), Image)
        PbIsoRiet.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoRiet.Location = New Point(132, 3)
        PbIsoRiet.Name = "PbIsoRiet"
        PbIsoRiet.Size = New Size(123, 68)
        PbIsoRiet.TabIndex = 151
        PbIsoRiet.TabStop = False
        ' 
        ' PbIsoSmith
        ' 
        PbIsoSmith.BackgroundImage = CType(resources.GetObject("PbIsoSmith.BackgroundImage"), Image)
        PbIsoSmith.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoSmith.Location = New Point(261, 3)
        PbIsoSmith.Name = "PbIsoSmith"
        PbIsoSmith.Size = New Size(123, 68)
        PbIsoSmith.TabIndex = 153
        PbIsoSmith.TabStop = False
        ' 
        ' PbIsoMiddleton
        ' 
        PbIsoMiddleton.BackgroundImage = CType(resources.GetObject("PbIsoMiddleton.BackgroundImage"), Image)
        PbIsoMiddleton.BackgroundImageLayout = ImageLayout.Zoom
        PbIsoMiddleton.Location = New Point(390, 3)
        PbIsoMiddleton.Name = "PbIsoMiddleton"
        PbIsoMiddleton.Size = New Size(123, 68)
        PbIsoMiddleton.TabIndex = 150
        PbIsoMiddleton.TabStop = False
        ' 
        ' PbBT6CCW
        ' 
        PbBT6CCW.BackgroundImage = CType(resources.GetObject("PbBT6CCW.BackgroundImage"), Image)
        PbBT6CCW.BackgroundImageLayout = ImageLayout.Zoom
        PbBT6CCW.Location = New Point(648, 3)
        PbBT6CCW.Name = "PbBT6CCW"
        PbBT6CCW.Size = New Size(123, 68)
        PbBT6CCW.TabIndex = 154
        PbBT6CCW.TabStop = False
        ' 
        ' KM_Sprites_3D_DiskTurbines
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 450)
        Controls.Add(TableLayoutPanel1)
        Name = "KM_Sprites_3D_DiskTurbines"
        Text = "KM_Sprites_3D_DiskTurbines"
        TableLayoutPanel1.ResumeLayout(False)
        CType(PbIsoDisperserBarTurbine, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoDisperserCoarse, ComponentModel.ISupportInitialize).EndInit()
        CType(PbRietCCW, ComponentModel.ISupportInitialize).EndInit()
        CType(PbGlDisk3D, ComponentModel.ISupportInitialize).EndInit()
        CType(PbSmithCCW, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoDisperserCowles, ComponentModel.ISupportInitialize).EndInit()
        CType(PbPumperStraight, ComponentModel.ISupportInitialize).EndInit()
        CType(Dissolver3D, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoGlDiskConcaveCCW, ComponentModel.ISupportInitialize).EndInit()
        CType(PbPumperCurved, ComponentModel.ISupportInitialize).EndInit()
        CType(Pb3DBakker, ComponentModel.ISupportInitialize).EndInit()
        CType(PbRushton3D, ComponentModel.ISupportInitialize).EndInit()
        CType(PbRushton12blade, ComponentModel.ISupportInitialize).EndInit()
        CType(PbR335, ComponentModel.ISupportInitialize).EndInit()
        CType(PgGLDiskFlatB, ComponentModel.ISupportInitialize).EndInit()
        CType(PbRushtonB, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoGlDiskConcave, ComponentModel.ISupportInitialize).EndInit()
        CType(PbMiddletonCCW, ComponentModel.ISupportInitialize).EndInit()
        CType(Rushton45deg3D, ComponentModel.ISupportInitialize).EndInit()
        CType(PBRushton45Deg2D3D, ComponentModel.ISupportInitialize).EndInit()
        CType(PBRushton60Deg2D3D, ComponentModel.ISupportInitialize).EndInit()
        CType(PbRushton6bl12bl, ComponentModel.ISupportInitialize).EndInit()
        CType(Rushton60deg3D, ComponentModel.ISupportInitialize).EndInit()
        CType(Sawtooth3D, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoRiet, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoSmith, ComponentModel.ISupportInitialize).EndInit()
        CType(PbIsoMiddleton, ComponentModel.ISupportInitialize).EndInit()
        CType(PbBT6CCW, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PbIsoMiddleton As PictureBox
    Friend WithEvents PbIsoRiet As PictureBox
    Friend WithEvents PbBT6CCW As PictureBox
    Friend WithEvents Pb3DBakker As PictureBox
    Friend WithEvents PbIsoSmith As PictureBox
    Friend WithEvents PbRushton3D As PictureBox
    Friend WithEvents PbRushton12blade As PictureBox
    Friend WithEvents PbPumperCurved As PictureBox
    Friend WithEvents PbR335 As PictureBox
    Friend WithEvents PgGLDiskFlatB As PictureBox
    Friend WithEvents PbRushtonB As PictureBox
    Friend WithEvents PbIsoGlDiskConcave As PictureBox
    Friend WithEvents PbMiddletonCCW As PictureBox
    Friend WithEvents PbIsoGlDiskConcaveCCW As PictureBox
    Friend WithEvents Rushton45deg3D As PictureBox
    Friend WithEvents PBRushton45Deg2D3D As PictureBox
    Friend WithEvents PBRushton60Deg2D3D As PictureBox
    Friend WithEvents PbRushton6bl12bl As PictureBox
    Friend WithEvents Rushton60deg3D As PictureBox
    Friend WithEvents PbIsoDisperserCowles As PictureBox
    Friend WithEvents PbPumperStraight As PictureBox
    Friend WithEvents Dissolver3D As PictureBox
    Friend WithEvents PbSmithCCW As PictureBox
    Friend WithEvents PbIsoDisperserCoarse As PictureBox
    Friend WithEvents PbRietCCW As PictureBox
    Friend WithEvents PbGlDisk3D As PictureBox
    Friend WithEvents Sawtooth3D As PictureBox
    Friend WithEvents PbIsoDisperserBarTurbine As PictureBox
End Class
