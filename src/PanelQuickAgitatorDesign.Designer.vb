<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelQuickAgitatorDesign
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelQuickAgitatorDesign))
        Me.BtnQadDesign = New System.Windows.Forms.Button()
        Me.BtnQadCancel = New System.Windows.Forms.Button()
        Me.FrameAgitator = New System.Windows.Forms.GroupBox()
        Me.CbMscaleInput = New System.Windows.Forms.ComboBox()
        Me.LblMinMscale = New System.Windows.Forms.Label()
        Me.CbImpellerType = New System.Windows.Forms.ComboBox()
        Me.LblImpellerType = New System.Windows.Forms.Label()
        Me.PbQuickA1 = New System.Windows.Forms.PictureBox()
        Me.GbQadImpSystem = New System.Windows.Forms.GroupBox()
        Me.TlpQadImpSystem = New System.Windows.Forms.TableLayoutPanel()
        Me.RbQuickMagnetic = New System.Windows.Forms.RadioButton()
        Me.PbQuickMagnetic = New System.Windows.Forms.PictureBox()
        Me.RbQuickSide = New System.Windows.Forms.RadioButton()
        Me.PbQuickSide = New System.Windows.Forms.PictureBox()
        Me.PbQuickA2 = New System.Windows.Forms.PictureBox()
        Me.RbQuickA2 = New System.Windows.Forms.RadioButton()
        Me.PbQuickA3 = New System.Windows.Forms.PictureBox()
        Me.RbQuickA3 = New System.Windows.Forms.RadioButton()
        Me.RbQuickA1 = New System.Windows.Forms.RadioButton()
        Me.PbQuickA9 = New System.Windows.Forms.PictureBox()
        Me.RbQuickA9 = New System.Windows.Forms.RadioButton()
        Me.PbQuickA4 = New System.Windows.Forms.PictureBox()
        Me.RbQuickA4 = New System.Windows.Forms.RadioButton()
        Me.PbQuickA5 = New System.Windows.Forms.PictureBox()
        Me.RbQuickA5 = New System.Windows.Forms.RadioButton()
        Me.PbQuickWideHF = New System.Windows.Forms.PictureBox()
        Me.RbQuickWideHF = New System.Windows.Forms.RadioButton()
        Me.PbQuickRS = New System.Windows.Forms.PictureBox()
        Me.RbQuickRS = New System.Windows.Forms.RadioButton()
        Me.RbQuickCounterflow = New System.Windows.Forms.RadioButton()
        Me.PbQuickCounterFlow = New System.Windows.Forms.PictureBox()
        Me.PbQuickA10 = New System.Windows.Forms.PictureBox()
        Me.RbQuickA10 = New System.Windows.Forms.RadioButton()
        Me.PbQuickA7 = New System.Windows.Forms.PictureBox()
        Me.RbQuickA7 = New System.Windows.Forms.RadioButton()
        Me.PbQuickA8 = New System.Windows.Forms.PictureBox()
        Me.PbQuickA6 = New System.Windows.Forms.PictureBox()
        Me.RbQuickA8 = New System.Windows.Forms.RadioButton()
        Me.RbQuickA6 = New System.Windows.Forms.RadioButton()
        Me.BtnShowMoreSystems = New System.Windows.Forms.Button()
        Me.FrameAgitator.SuspendLayout()
        CType(Me.PbQuickA1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbQadImpSystem.SuspendLayout()
        Me.TlpQadImpSystem.SuspendLayout()
        CType(Me.PbQuickMagnetic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbQuickSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbQuickA2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbQuickA3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbQuickA9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbQuickA4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbQuickA5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbQuickWideHF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbQuickRS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbQuickCounterFlow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbQuickA10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbQuickA7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbQuickA8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbQuickA6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnQadDesign
        '
        Me.BtnQadDesign.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnQadDesign.Location = New System.Drawing.Point(800, 761)
        Me.BtnQadDesign.Name = "BtnQadDesign"
        Me.BtnQadDesign.Size = New System.Drawing.Size(140, 40)
        Me.BtnQadDesign.TabIndex = 18
        Me.BtnQadDesign.Text = "Design"
        Me.BtnQadDesign.UseVisualStyleBackColor = True
        '
        'BtnQadCancel
        '
        Me.BtnQadCancel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnQadCancel.Location = New System.Drawing.Point(634, 761)
        Me.BtnQadCancel.Name = "BtnQadCancel"
        Me.BtnQadCancel.Size = New System.Drawing.Size(140, 40)
        Me.BtnQadCancel.TabIndex = 17
        Me.BtnQadCancel.Text = "Cancel"
        Me.BtnQadCancel.UseVisualStyleBackColor = True
        '
        'FrameAgitator
        '
        Me.FrameAgitator.Controls.Add(Me.CbMscaleInput)
        Me.FrameAgitator.Controls.Add(Me.LblMinMscale)
        Me.FrameAgitator.Controls.Add(Me.CbImpellerType)
        Me.FrameAgitator.Controls.Add(Me.LblImpellerType)
        Me.FrameAgitator.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FrameAgitator.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameAgitator.Location = New System.Drawing.Point(22, 13)
        Me.FrameAgitator.Margin = New System.Windows.Forms.Padding(4)
        Me.FrameAgitator.Name = "FrameAgitator"
        Me.FrameAgitator.Padding = New System.Windows.Forms.Padding(4)
        Me.FrameAgitator.Size = New System.Drawing.Size(632, 114)
        Me.FrameAgitator.TabIndex = 0
        Me.FrameAgitator.TabStop = False
        Me.FrameAgitator.Text = "Agitator Requirements"
        '
        'CbMscaleInput
        '
        Me.CbMscaleInput.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.CbMscaleInput.FormattingEnabled = True
        Me.CbMscaleInput.Items.AddRange(New Object() {"1 (Slow)", "2 (Mild)", "3 (Moderate)", "4 (Intermediate)", "5 (Medium)", "6 (Medium-Strong)", "7 (Strong)", "8 (Very Strong)", "9 (Powerful)", "10 (Very Powerful)"})
        Me.CbMscaleInput.Location = New System.Drawing.Point(269, 29)
        Me.CbMscaleInput.MaxDropDownItems = 12
        Me.CbMscaleInput.Name = "CbMscaleInput"
        Me.CbMscaleInput.Size = New System.Drawing.Size(298, 28)
        Me.CbMscaleInput.TabIndex = 3
        Me.CbMscaleInput.Text = "3 (Moderate)"
        '
        'LblMinMscale
        '
        Me.LblMinMscale.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LblMinMscale.Location = New System.Drawing.Point(14, 37)
        Me.LblMinMscale.Name = "LblMinMscale"
        Me.LblMinMscale.Size = New System.Drawing.Size(232, 21)
        Me.LblMinMscale.TabIndex = 1
        Me.LblMinMscale.Text = "Minimum Blending M-Scale"
        Me.LblMinMscale.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CbImpellerType
        '
        Me.CbImpellerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbImpellerType.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.CbImpellerType.FormattingEnabled = True
        Me.CbImpellerType.IntegralHeight = False
        Me.CbImpellerType.Items.AddRange(New Object() {"Pitched Blade System", "Glass Lined System", "Hydrofoil System", "Wide Blade Hydrofoil System", "Solids Suspension System", "Gas Dispersion System", "Three Phase System", "Side Entering System", "Magnetic Impeller System", "Dispersion / Rotor-Stator System", "Counterflow Impeller System", "Floating Solids System", "Material Drawdown System", "Surface Vortex System", "Helical Ribbon Impeller"})
        Me.CbImpellerType.Location = New System.Drawing.Point(269, 69)
        Me.CbImpellerType.Name = "CbImpellerType"
        Me.CbImpellerType.Size = New System.Drawing.Size(298, 28)
        Me.CbImpellerType.TabIndex = 4
        '
        'LblImpellerType
        '
        Me.LblImpellerType.AutoSize = True
        Me.LblImpellerType.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LblImpellerType.Location = New System.Drawing.Point(124, 77)
        Me.LblImpellerType.Name = "LblImpellerType"
        Me.LblImpellerType.Size = New System.Drawing.Size(115, 20)
        Me.LblImpellerType.TabIndex = 2
        Me.LblImpellerType.Text = "Impeller System"
        Me.LblImpellerType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PbQuickA1
        '
        Me.PbQuickA1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbQuickA1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PbQuickA1.Location = New System.Drawing.Point(188, 194)
        Me.PbQuickA1.Margin = New System.Windows.Forms.Padding(0)
        Me.PbQuickA1.Name = "PbQuickA1"
        Me.PbQuickA1.Size = New System.Drawing.Size(150, 150)
        Me.PbQuickA1.TabIndex = 10
        Me.PbQuickA1.TabStop = False
        Me.PbQuickA1.Tag = "Pitched Blade System"
        '
        'GbQadImpSystem
        '
        Me.GbQadImpSystem.Controls.Add(Me.TlpQadImpSystem)
        Me.GbQadImpSystem.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbQadImpSystem.Location = New System.Drawing.Point(22, 136)
        Me.GbQadImpSystem.Name = "GbQadImpSystem"
        Me.GbQadImpSystem.Size = New System.Drawing.Size(978, 620)
        Me.GbQadImpSystem.TabIndex = 5
        Me.GbQadImpSystem.TabStop = False
        Me.GbQadImpSystem.Text = "Impeller System"
        '
        'TlpQadImpSystem
        '
        Me.TlpQadImpSystem.ColumnCount = 5
        Me.TlpQadImpSystem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 188.0!))
        Me.TlpQadImpSystem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 188.0!))
        Me.TlpQadImpSystem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 188.0!))
        Me.TlpQadImpSystem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 188.0!))
        Me.TlpQadImpSystem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TlpQadImpSystem.Controls.Add(Me.PbQuickMagnetic, 0, 4)
        Me.TlpQadImpSystem.Controls.Add(Me.PbQuickSide, 1, 4)
        Me.TlpQadImpSystem.Controls.Add(Me.PbQuickA7, 2, 4)
        Me.TlpQadImpSystem.Controls.Add(Me.PbQuickA6, 3, 4)
        Me.TlpQadImpSystem.Controls.Add(Me.PbQuickA8, 4, 4)
        Me.TlpQadImpSystem.Controls.Add(Me.RbQuickMagnetic, 0, 5)
        Me.TlpQadImpSystem.Controls.Add(Me.RbQuickSide, 1, 5)
        Me.TlpQadImpSystem.Controls.Add(Me.PbQuickA2, 0, 0)
        Me.TlpQadImpSystem.Controls.Add(Me.RbQuickA2, 0, 1)
        Me.TlpQadImpSystem.Controls.Add(Me.PbQuickA3, 1, 0)
        Me.TlpQadImpSystem.Controls.Add(Me.RbQuickA3, 1, 1)
        Me.TlpQadImpSystem.Controls.Add(Me.PbQuickA1, 1, 2)
        Me.TlpQadImpSystem.Controls.Add(Me.RbQuickA1, 1, 3)
        Me.TlpQadImpSystem.Controls.Add(Me.PbQuickA9, 0, 2)
        Me.TlpQadImpSystem.Controls.Add(Me.RbQuickA9, 0, 3)
        Me.TlpQadImpSystem.Controls.Add(Me.PbQuickA4, 2, 0)
        Me.TlpQadImpSystem.Controls.Add(Me.RbQuickA4, 2, 1)
        Me.TlpQadImpSystem.Controls.Add(Me.PbQuickA5, 3, 0)
        Me.TlpQadImpSystem.Controls.Add(Me.RbQuickA5, 3, 1)
        Me.TlpQadImpSystem.Controls.Add(Me.PbQuickWideHF, 2, 2)
        Me.TlpQadImpSystem.Controls.Add(Me.RbQuickWideHF, 2, 3)
        Me.TlpQadImpSystem.Controls.Add(Me.PbQuickRS, 4, 0)
        Me.TlpQadImpSystem.Controls.Add(Me.RbQuickRS, 4, 1)
        Me.TlpQadImpSystem.Controls.Add(Me.RbQuickCounterflow, 4, 3)
        Me.TlpQadImpSystem.Controls.Add(Me.PbQuickCounterFlow, 4, 2)
        Me.TlpQadImpSystem.Controls.Add(Me.PbQuickA10, 3, 2)
        Me.TlpQadImpSystem.Controls.Add(Me.RbQuickA10, 3, 3)
        Me.TlpQadImpSystem.Controls.Add(Me.RbQuickA7, 2, 5)
        Me.TlpQadImpSystem.Controls.Add(Me.RbQuickA8, 4, 5)
        Me.TlpQadImpSystem.Controls.Add(Me.RbQuickA6, 3, 5)
        Me.TlpQadImpSystem.Location = New System.Drawing.Point(18, 32)
        Me.TlpQadImpSystem.Name = "TlpQadImpSystem"
        Me.TlpQadImpSystem.RowCount = 6
        Me.TlpQadImpSystem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 154.0!))
        Me.TlpQadImpSystem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TlpQadImpSystem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 154.0!))
        Me.TlpQadImpSystem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TlpQadImpSystem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 158.0!))
        Me.TlpQadImpSystem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TlpQadImpSystem.Size = New System.Drawing.Size(950, 580)
        Me.TlpQadImpSystem.TabIndex = 6
        '
        'RbQuickMagnetic
        '
        Me.RbQuickMagnetic.AutoSize = True
        Me.RbQuickMagnetic.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.RbQuickMagnetic.Location = New System.Drawing.Point(3, 549)
        Me.RbQuickMagnetic.Name = "RbQuickMagnetic"
        Me.RbQuickMagnetic.Size = New System.Drawing.Size(154, 24)
        Me.RbQuickMagnetic.TabIndex = 17
        Me.RbQuickMagnetic.TabStop = True
        Me.RbQuickMagnetic.Tag = "Magnetic Impeller System"
        Me.RbQuickMagnetic.Text = "Magnetic Impellers"
        Me.RbQuickMagnetic.UseVisualStyleBackColor = True
        '
        'PbQuickMagnetic
        '
        Me.PbQuickMagnetic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbQuickMagnetic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PbQuickMagnetic.Location = New System.Drawing.Point(0, 388)
        Me.PbQuickMagnetic.Margin = New System.Windows.Forms.Padding(0)
        Me.PbQuickMagnetic.Name = "PbQuickMagnetic"
        Me.PbQuickMagnetic.Size = New System.Drawing.Size(150, 150)
        Me.PbQuickMagnetic.TabIndex = 22
        Me.PbQuickMagnetic.TabStop = False
        Me.PbQuickMagnetic.Tag = "Magnetic Impeller System"
        '
        'RbQuickSide
        '
        Me.RbQuickSide.AutoSize = True
        Me.RbQuickSide.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.RbQuickSide.Location = New System.Drawing.Point(191, 549)
        Me.RbQuickSide.Name = "RbQuickSide"
        Me.RbQuickSide.Size = New System.Drawing.Size(115, 24)
        Me.RbQuickSide.TabIndex = 18
        Me.RbQuickSide.TabStop = True
        Me.RbQuickSide.Tag = "Side Entering System"
        Me.RbQuickSide.Text = "Side Entering"
        Me.RbQuickSide.UseVisualStyleBackColor = True
        '
        'PbQuickSide
        '
        Me.PbQuickSide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbQuickSide.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PbQuickSide.Location = New System.Drawing.Point(188, 388)
        Me.PbQuickSide.Margin = New System.Windows.Forms.Padding(0)
        Me.PbQuickSide.Name = "PbQuickSide"
        Me.PbQuickSide.Size = New System.Drawing.Size(150, 150)
        Me.PbQuickSide.TabIndex = 24
        Me.PbQuickSide.TabStop = False
        Me.PbQuickSide.Tag = "Side Entering System"
        '
        'PbQuickA2
        '
        Me.PbQuickA2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbQuickA2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PbQuickA2.Location = New System.Drawing.Point(0, 0)
        Me.PbQuickA2.Margin = New System.Windows.Forms.Padding(0)
        Me.PbQuickA2.Name = "PbQuickA2"
        Me.PbQuickA2.Size = New System.Drawing.Size(150, 150)
        Me.PbQuickA2.TabIndex = 11
        Me.PbQuickA2.TabStop = False
        Me.PbQuickA2.Tag = "Hydrofoil System"
        '
        'RbQuickA2
        '
        Me.RbQuickA2.AutoSize = True
        Me.RbQuickA2.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.RbQuickA2.Location = New System.Drawing.Point(3, 157)
        Me.RbQuickA2.Name = "RbQuickA2"
        Me.RbQuickA2.Size = New System.Drawing.Size(90, 24)
        Me.RbQuickA2.TabIndex = 7
        Me.RbQuickA2.TabStop = True
        Me.RbQuickA2.Tag = "Hydrofoil System"
        Me.RbQuickA2.Text = "Hydrofoil"
        Me.RbQuickA2.UseVisualStyleBackColor = True
        '
        'PbQuickA3
        '
        Me.PbQuickA3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbQuickA3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PbQuickA3.Location = New System.Drawing.Point(188, 0)
        Me.PbQuickA3.Margin = New System.Windows.Forms.Padding(0)
        Me.PbQuickA3.Name = "PbQuickA3"
        Me.PbQuickA3.Size = New System.Drawing.Size(150, 150)
        Me.PbQuickA3.TabIndex = 12
        Me.PbQuickA3.TabStop = False
        Me.PbQuickA3.Tag = "Solids Suspension System"
        '
        'RbQuickA3
        '
        Me.RbQuickA3.AutoSize = True
        Me.RbQuickA3.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.RbQuickA3.Location = New System.Drawing.Point(191, 157)
        Me.RbQuickA3.Name = "RbQuickA3"
        Me.RbQuickA3.Size = New System.Drawing.Size(145, 24)
        Me.RbQuickA3.TabIndex = 8
        Me.RbQuickA3.TabStop = True
        Me.RbQuickA3.Tag = "Solids Suspension System"
        Me.RbQuickA3.Text = "Solids Suspension"
        Me.RbQuickA3.UseVisualStyleBackColor = True
        '
        'RbQuickA1
        '
        Me.RbQuickA1.AutoSize = True
        Me.RbQuickA1.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.RbQuickA1.Location = New System.Drawing.Point(191, 351)
        Me.RbQuickA1.Name = "RbQuickA1"
        Me.RbQuickA1.Size = New System.Drawing.Size(118, 24)
        Me.RbQuickA1.TabIndex = 13
        Me.RbQuickA1.TabStop = True
        Me.RbQuickA1.Tag = "Pitched Blade System"
        Me.RbQuickA1.Text = "Pitched Blade"
        Me.RbQuickA1.UseVisualStyleBackColor = True
        '
        'PbQuickA9
        '
        Me.PbQuickA9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbQuickA9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PbQuickA9.Location = New System.Drawing.Point(0, 194)
        Me.PbQuickA9.Margin = New System.Windows.Forms.Padding(0)
        Me.PbQuickA9.Name = "PbQuickA9"
        Me.PbQuickA9.Size = New System.Drawing.Size(150, 150)
        Me.PbQuickA9.TabIndex = 18
        Me.PbQuickA9.TabStop = False
        Me.PbQuickA9.Tag = "Glass Lined System"
        '
        'RbQuickA9
        '
        Me.RbQuickA9.AutoSize = True
        Me.RbQuickA9.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.RbQuickA9.Location = New System.Drawing.Point(3, 351)
        Me.RbQuickA9.Name = "RbQuickA9"
        Me.RbQuickA9.Size = New System.Drawing.Size(101, 24)
        Me.RbQuickA9.TabIndex = 12
        Me.RbQuickA9.TabStop = True
        Me.RbQuickA9.Tag = "Glass Lined System"
        Me.RbQuickA9.Text = "Glass Lined"
        Me.RbQuickA9.UseVisualStyleBackColor = True
        '
        'PbQuickA4
        '
        Me.PbQuickA4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbQuickA4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PbQuickA4.Location = New System.Drawing.Point(376, 0)
        Me.PbQuickA4.Margin = New System.Windows.Forms.Padding(0)
        Me.PbQuickA4.Name = "PbQuickA4"
        Me.PbQuickA4.Size = New System.Drawing.Size(150, 150)
        Me.PbQuickA4.TabIndex = 13
        Me.PbQuickA4.TabStop = False
        Me.PbQuickA4.Tag = "Gas Dispersion System"
        '
        'RbQuickA4
        '
        Me.RbQuickA4.AutoSize = True
        Me.RbQuickA4.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.RbQuickA4.Location = New System.Drawing.Point(379, 157)
        Me.RbQuickA4.Name = "RbQuickA4"
        Me.RbQuickA4.Size = New System.Drawing.Size(125, 24)
        Me.RbQuickA4.TabIndex = 9
        Me.RbQuickA4.TabStop = True
        Me.RbQuickA4.Tag = "Gas Dispersion System"
        Me.RbQuickA4.Text = "Gas Dispersion"
        Me.RbQuickA4.UseVisualStyleBackColor = True
        '
        'PbQuickA5
        '
        Me.PbQuickA5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbQuickA5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PbQuickA5.Location = New System.Drawing.Point(564, 0)
        Me.PbQuickA5.Margin = New System.Windows.Forms.Padding(0)
        Me.PbQuickA5.Name = "PbQuickA5"
        Me.PbQuickA5.Size = New System.Drawing.Size(150, 150)
        Me.PbQuickA5.TabIndex = 14
        Me.PbQuickA5.TabStop = False
        Me.PbQuickA5.Tag = "Three Phase System"
        '
        'RbQuickA5
        '
        Me.RbQuickA5.AutoSize = True
        Me.RbQuickA5.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.RbQuickA5.Location = New System.Drawing.Point(567, 157)
        Me.RbQuickA5.Name = "RbQuickA5"
        Me.RbQuickA5.Size = New System.Drawing.Size(106, 24)
        Me.RbQuickA5.TabIndex = 10
        Me.RbQuickA5.TabStop = True
        Me.RbQuickA5.Tag = "Three Phase System"
        Me.RbQuickA5.Text = "Three Phase"
        Me.RbQuickA5.UseVisualStyleBackColor = True
        '
        'PbQuickWideHF
        '
        Me.PbQuickWideHF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbQuickWideHF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PbQuickWideHF.Location = New System.Drawing.Point(376, 194)
        Me.PbQuickWideHF.Margin = New System.Windows.Forms.Padding(0)
        Me.PbQuickWideHF.Name = "PbQuickWideHF"
        Me.PbQuickWideHF.Size = New System.Drawing.Size(150, 150)
        Me.PbQuickWideHF.TabIndex = 20
        Me.PbQuickWideHF.TabStop = False
        Me.PbQuickWideHF.Tag = "Wide Blade Hydrofoil System"
        '
        'RbQuickWideHF
        '
        Me.RbQuickWideHF.AutoSize = True
        Me.RbQuickWideHF.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.RbQuickWideHF.Location = New System.Drawing.Point(379, 351)
        Me.RbQuickWideHF.Name = "RbQuickWideHF"
        Me.RbQuickWideHF.Size = New System.Drawing.Size(126, 24)
        Me.RbQuickWideHF.TabIndex = 14
        Me.RbQuickWideHF.TabStop = True
        Me.RbQuickWideHF.Tag = "Wide Blade Hydrofoil System"
        Me.RbQuickWideHF.Text = "Wide Blade HF"
        Me.RbQuickWideHF.UseVisualStyleBackColor = True
        '
        'PbQuickRS
        '
        Me.PbQuickRS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbQuickRS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PbQuickRS.Location = New System.Drawing.Point(752, 0)
        Me.PbQuickRS.Margin = New System.Windows.Forms.Padding(0)
        Me.PbQuickRS.Name = "PbQuickRS"
        Me.PbQuickRS.Size = New System.Drawing.Size(150, 150)
        Me.PbQuickRS.TabIndex = 26
        Me.PbQuickRS.TabStop = False
        Me.PbQuickRS.Tag = "Rotor-Stator"
        '
        'RbQuickRS
        '
        Me.RbQuickRS.AutoSize = True
        Me.RbQuickRS.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.RbQuickRS.Location = New System.Drawing.Point(755, 157)
        Me.RbQuickRS.Name = "RbQuickRS"
        Me.RbQuickRS.Size = New System.Drawing.Size(110, 24)
        Me.RbQuickRS.TabIndex = 11
        Me.RbQuickRS.TabStop = True
        Me.RbQuickRS.Tag = "Rotor-Stator"
        Me.RbQuickRS.Text = "Rotor-Stator"
        Me.RbQuickRS.UseVisualStyleBackColor = True
        '
        'RbQuickCounterflow
        '
        Me.RbQuickCounterflow.AutoSize = True
        Me.RbQuickCounterflow.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.RbQuickCounterflow.Location = New System.Drawing.Point(755, 351)
        Me.RbQuickCounterflow.Name = "RbQuickCounterflow"
        Me.RbQuickCounterflow.Size = New System.Drawing.Size(108, 24)
        Me.RbQuickCounterflow.TabIndex = 16
        Me.RbQuickCounterflow.TabStop = True
        Me.RbQuickCounterflow.Tag = "Counterflow Impeller System"
        Me.RbQuickCounterflow.Text = "Counterflow"
        Me.RbQuickCounterflow.UseVisualStyleBackColor = True
        '
        'PbQuickCounterFlow
        '
        Me.PbQuickCounterFlow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbQuickCounterFlow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PbQuickCounterFlow.Location = New System.Drawing.Point(752, 194)
        Me.PbQuickCounterFlow.Margin = New System.Windows.Forms.Padding(0)
        Me.PbQuickCounterFlow.Name = "PbQuickCounterFlow"
        Me.PbQuickCounterFlow.Size = New System.Drawing.Size(150, 150)
        Me.PbQuickCounterFlow.TabIndex = 27
        Me.PbQuickCounterFlow.TabStop = False
        Me.PbQuickCounterFlow.Tag = "Counterflow Impeller System"
        '
        'PbQuickA10
        '
        Me.PbQuickA10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbQuickA10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PbQuickA10.Location = New System.Drawing.Point(564, 194)
        Me.PbQuickA10.Margin = New System.Windows.Forms.Padding(0)
        Me.PbQuickA10.Name = "PbQuickA10"
        Me.PbQuickA10.Size = New System.Drawing.Size(150, 150)
        Me.PbQuickA10.TabIndex = 19
        Me.PbQuickA10.TabStop = False
        Me.PbQuickA10.Tag = "Floating Solids System"
        '
        'RbQuickA10
        '
        Me.RbQuickA10.AutoSize = True
        Me.RbQuickA10.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.RbQuickA10.Location = New System.Drawing.Point(567, 351)
        Me.RbQuickA10.Name = "RbQuickA10"
        Me.RbQuickA10.Size = New System.Drawing.Size(125, 24)
        Me.RbQuickA10.TabIndex = 15
        Me.RbQuickA10.TabStop = True
        Me.RbQuickA10.Tag = "Floating Solids System"
        Me.RbQuickA10.Text = "Floating Solids"
        Me.RbQuickA10.UseVisualStyleBackColor = True
        '
        'PbQuickA7
        '
        Me.PbQuickA7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbQuickA7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PbQuickA7.Location = New System.Drawing.Point(376, 388)
        Me.PbQuickA7.Margin = New System.Windows.Forms.Padding(0)
        Me.PbQuickA7.Name = "PbQuickA7"
        Me.PbQuickA7.Size = New System.Drawing.Size(150, 150)
        Me.PbQuickA7.TabIndex = 16
        Me.PbQuickA7.TabStop = False
        Me.PbQuickA7.Tag = "Surface Vortex System"
        '
        'RbQuickA7
        '
        Me.RbQuickA7.AutoSize = True
        Me.RbQuickA7.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.RbQuickA7.Location = New System.Drawing.Point(379, 549)
        Me.RbQuickA7.Name = "RbQuickA7"
        Me.RbQuickA7.Size = New System.Drawing.Size(122, 24)
        Me.RbQuickA7.TabIndex = 19
        Me.RbQuickA7.TabStop = True
        Me.RbQuickA7.Tag = "Surface Vortex System"
        Me.RbQuickA7.Text = "Surface Vortex"
        Me.RbQuickA7.UseVisualStyleBackColor = True
        '
        'PbQuickA8
        '
        Me.PbQuickA8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbQuickA8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PbQuickA8.Location = New System.Drawing.Point(752, 388)
        Me.PbQuickA8.Margin = New System.Windows.Forms.Padding(0)
        Me.PbQuickA8.Name = "PbQuickA8"
        Me.PbQuickA8.Size = New System.Drawing.Size(150, 150)
        Me.PbQuickA8.TabIndex = 17
        Me.PbQuickA8.TabStop = False
        Me.PbQuickA8.Tag = "Helical Ribbon Impeller"
        '
        'PbQuickA6
        '
        Me.PbQuickA6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbQuickA6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PbQuickA6.Location = New System.Drawing.Point(564, 388)
        Me.PbQuickA6.Margin = New System.Windows.Forms.Padding(0)
        Me.PbQuickA6.Name = "PbQuickA6"
        Me.PbQuickA6.Size = New System.Drawing.Size(150, 150)
        Me.PbQuickA6.TabIndex = 15
        Me.PbQuickA6.TabStop = False
        Me.PbQuickA6.Tag = "Material Drawdown System"
        '
        'RbQuickA8
        '
        Me.RbQuickA8.AutoSize = True
        Me.RbQuickA8.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.RbQuickA8.Location = New System.Drawing.Point(755, 549)
        Me.RbQuickA8.Name = "RbQuickA8"
        Me.RbQuickA8.Size = New System.Drawing.Size(125, 24)
        Me.RbQuickA8.TabIndex = 21
        Me.RbQuickA8.TabStop = True
        Me.RbQuickA8.Tag = "Helical Ribbon Impeller"
        Me.RbQuickA8.Text = "Helical Ribbon"
        Me.RbQuickA8.UseVisualStyleBackColor = True
        '
        'RbQuickA6
        '
        Me.RbQuickA6.AutoSize = True
        Me.RbQuickA6.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.RbQuickA6.Location = New System.Drawing.Point(567, 549)
        Me.RbQuickA6.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.RbQuickA6.Name = "RbQuickA6"
        Me.RbQuickA6.Size = New System.Drawing.Size(158, 24)
        Me.RbQuickA6.TabIndex = 20
        Me.RbQuickA6.TabStop = True
        Me.RbQuickA6.Tag = "Material Drawdown System"
        Me.RbQuickA6.Text = "Material Drawdown"
        Me.RbQuickA6.UseVisualStyleBackColor = True
        '
        'BtnShowMoreSystems
        '
        Me.BtnShowMoreSystems.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnShowMoreSystems.Location = New System.Drawing.Point(36, 761)
        Me.BtnShowMoreSystems.Name = "BtnShowMoreSystems"
        Me.BtnShowMoreSystems.Size = New System.Drawing.Size(204, 40)
        Me.BtnShowMoreSystems.TabIndex = 19
        Me.BtnShowMoreSystems.Text = "Show More Systems"
        Me.BtnShowMoreSystems.UseVisualStyleBackColor = True
        '
        'PanelQuickAgitatorDesign
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.BtnQadCancel
        Me.ClientSize = New System.Drawing.Size(1024, 829)
        Me.Controls.Add(Me.BtnShowMoreSystems)
        Me.Controls.Add(Me.GbQadImpSystem)
        Me.Controls.Add(Me.FrameAgitator)
        Me.Controls.Add(Me.BtnQadDesign)
        Me.Controls.Add(Me.BtnQadCancel)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PanelQuickAgitatorDesign"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FenviNo Quick Agitator Design"
        Me.FrameAgitator.ResumeLayout(False)
        Me.FrameAgitator.PerformLayout()
        CType(Me.PbQuickA1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbQadImpSystem.ResumeLayout(False)
        Me.TlpQadImpSystem.ResumeLayout(False)
        Me.TlpQadImpSystem.PerformLayout()
        CType(Me.PbQuickMagnetic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbQuickSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbQuickA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbQuickA3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbQuickA9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbQuickA4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbQuickA5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbQuickWideHF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbQuickRS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbQuickCounterFlow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbQuickA10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbQuickA7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbQuickA8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbQuickA6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtnQadDesign As Button
    Friend WithEvents BtnQadCancel As Button
    Friend WithEvents FrameAgitator As GroupBox
    Friend WithEvents CbMscaleInput As ComboBox
    Friend WithEvents LblMinMscale As Label
    Friend WithEvents CbImpellerType As ComboBox
    Friend WithEvents LblImpellerType As Label
    Friend WithEvents PbQuickA1 As PictureBox
    Friend WithEvents GbQadImpSystem As GroupBox
    Friend WithEvents TlpQadImpSystem As TableLayoutPanel
    Friend WithEvents PbQuickA4 As PictureBox
    Friend WithEvents PbQuickA3 As PictureBox
    Friend WithEvents PbQuickA2 As PictureBox
    Friend WithEvents PbQuickA5 As PictureBox
    Friend WithEvents PbQuickA6 As PictureBox
    Friend WithEvents PbQuickA7 As PictureBox
    Friend WithEvents PbQuickA8 As PictureBox
    Friend WithEvents RbQuickA1 As RadioButton
    Friend WithEvents RbQuickA2 As RadioButton
    Friend WithEvents RbQuickA3 As RadioButton
    Friend WithEvents RbQuickA4 As RadioButton
    Friend WithEvents RbQuickA5 As RadioButton
    Friend WithEvents RbQuickA6 As RadioButton
    Friend WithEvents RbQuickA7 As RadioButton
    Friend WithEvents RbQuickA8 As RadioButton
    Friend WithEvents RbQuickA9 As RadioButton
    Friend WithEvents RbQuickA10 As RadioButton
    Friend WithEvents PbQuickA9 As PictureBox
    Friend WithEvents PbQuickA10 As PictureBox
    Friend WithEvents RbQuickRS As RadioButton
    Friend WithEvents PbQuickRS As PictureBox
    Friend WithEvents PbQuickSide As PictureBox
    Friend WithEvents PbQuickMagnetic As PictureBox
    Friend WithEvents RbQuickWideHF As RadioButton
    Friend WithEvents PbQuickWideHF As PictureBox
    Friend WithEvents RbQuickMagnetic As RadioButton
    Friend WithEvents RbQuickSide As RadioButton
    Friend WithEvents RbQuickCounterflow As RadioButton
    Friend WithEvents PbQuickCounterFlow As PictureBox
    Friend WithEvents BtnShowMoreSystems As Button
End Class
