<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PanelScaleUp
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
        Dim ComponentResourceManager1 As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelScaleUp))
        Me.FrameScaleupVessel = New System.Windows.Forms.GroupBox()
        Me.TbScaleUpPressure = New System.Windows.Forms.TextBox()
        Me.TbScaleUpVesselDiameter = New System.Windows.Forms.TextBox()
        Me.TbScaleUpSSD = New System.Windows.Forms.TextBox()
        Me.TbScaleUpNewSSD = New System.Windows.Forms.TextBox()
        Me.LblScaleUpNewSSD = New System.Windows.Forms.Label()
        Me.LblScaleUpSSD = New System.Windows.Forms.Label()
        Me.CbScaleUpCriterion = New System.Windows.Forms.ComboBox()
        Me.LblScaleUpCriterion = New System.Windows.Forms.Label()
        Me.TbScaleUpNewPressure = New System.Windows.Forms.TextBox()
        Me.TbScaleUpNewVesselDiameter = New System.Windows.Forms.TextBox()
        Me.LblScaleUpNewPressure = New System.Windows.Forms.Label()
        Me.LblScaleUpNewDiameter = New System.Windows.Forms.Label()
        Me.LblScaleUpPressure = New System.Windows.Forms.Label()
        Me.LblScaleUpDiameter = New System.Windows.Forms.Label()
        Me.BtnScaleUpCancel = New System.Windows.Forms.Button()
        Me.BtnScaleUp = New System.Windows.Forms.Button()
        Me.GbScaleUpPreview = New System.Windows.Forms.GroupBox()
        Me.LblVesselNew = New System.Windows.Forms.Label()
        Me.LblVesselCurrent = New System.Windows.Forms.Label()
        Me.PbScaleUpNew = New System.Windows.Forms.PictureBox()
        Me.PbScaleUpCurrent = New System.Windows.Forms.PictureBox()
        Me.FrameScaleupVessel.SuspendLayout()
        Me.GbScaleUpPreview.SuspendLayout()
        CType(Me.PbScaleUpNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbScaleUpCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameScaleupVessel
        '
        Me.FrameScaleupVessel.Controls.Add(Me.TbScaleUpPressure)
        Me.FrameScaleupVessel.Controls.Add(Me.TbScaleUpVesselDiameter)
        Me.FrameScaleupVessel.Controls.Add(Me.TbScaleUpSSD)
        Me.FrameScaleupVessel.Controls.Add(Me.TbScaleUpNewSSD)
        Me.FrameScaleupVessel.Controls.Add(Me.LblScaleUpNewSSD)
        Me.FrameScaleupVessel.Controls.Add(Me.LblScaleUpSSD)
        Me.FrameScaleupVessel.Controls.Add(Me.CbScaleUpCriterion)
        Me.FrameScaleupVessel.Controls.Add(Me.LblScaleUpCriterion)
        Me.FrameScaleupVessel.Controls.Add(Me.TbScaleUpNewPressure)
        Me.FrameScaleupVessel.Controls.Add(Me.TbScaleUpNewVesselDiameter)
        Me.FrameScaleupVessel.Controls.Add(Me.LblScaleUpNewPressure)
        Me.FrameScaleupVessel.Controls.Add(Me.LblScaleUpNewDiameter)
        Me.FrameScaleupVessel.Controls.Add(Me.LblScaleUpPressure)
        Me.FrameScaleupVessel.Controls.Add(Me.LblScaleUpDiameter)
        Me.FrameScaleupVessel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FrameScaleupVessel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameScaleupVessel.Location = New System.Drawing.Point(11, 13)
        Me.FrameScaleupVessel.Margin = New System.Windows.Forms.Padding(4)
        Me.FrameScaleupVessel.Name = "FrameScaleupVessel"
        Me.FrameScaleupVessel.Padding = New System.Windows.Forms.Padding(4)
        Me.FrameScaleupVessel.Size = New System.Drawing.Size(720, 223)
        Me.FrameScaleupVessel.TabIndex = 0
        Me.FrameScaleupVessel.TabStop = False
        Me.FrameScaleupVessel.Text = "Scale-Up Parameters"
        '
        'TbScaleUpPressure
        '
        Me.TbScaleUpPressure.Enabled = False
        Me.TbScaleUpPressure.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.TbScaleUpPressure.Location = New System.Drawing.Point(223, 132)
        Me.TbScaleUpPressure.Name = "TbScaleUpPressure"
        Me.TbScaleUpPressure.ReadOnly = True
        Me.TbScaleUpPressure.Size = New System.Drawing.Size(100, 27)
        Me.TbScaleUpPressure.TabIndex = 3
        '
        'TbScaleUpVesselDiameter
        '
        Me.TbScaleUpVesselDiameter.Enabled = False
        Me.TbScaleUpVesselDiameter.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.TbScaleUpVesselDiameter.Location = New System.Drawing.Point(223, 40)
        Me.TbScaleUpVesselDiameter.Name = "TbScaleUpVesselDiameter"
        Me.TbScaleUpVesselDiameter.ReadOnly = True
        Me.TbScaleUpVesselDiameter.Size = New System.Drawing.Size(100, 27)
        Me.TbScaleUpVesselDiameter.TabIndex = 2
        '
        'TbScaleUpSSD
        '
        Me.TbScaleUpSSD.Enabled = False
        Me.TbScaleUpSSD.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.TbScaleUpSSD.Location = New System.Drawing.Point(223, 86)
        Me.TbScaleUpSSD.Name = "TbScaleUpSSD"
        Me.TbScaleUpSSD.ReadOnly = True
        Me.TbScaleUpSSD.Size = New System.Drawing.Size(100, 27)
        Me.TbScaleUpSSD.TabIndex = 11
        '
        'TbScaleUpNewSSD
        '
        Me.TbScaleUpNewSSD.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.TbScaleUpNewSSD.Location = New System.Drawing.Point(592, 86)
        Me.TbScaleUpNewSSD.Name = "TbScaleUpNewSSD"
        Me.TbScaleUpNewSSD.Size = New System.Drawing.Size(100, 27)
        Me.TbScaleUpNewSSD.TabIndex = 2
        '
        'LblScaleUpNewSSD
        '
        Me.LblScaleUpNewSSD.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LblScaleUpNewSSD.Location = New System.Drawing.Point(317, 90)
        Me.LblScaleUpNewSSD.Name = "LblScaleUpNewSSD"
        Me.LblScaleUpNewSSD.Size = New System.Drawing.Size(271, 21)
        Me.LblScaleUpNewSSD.TabIndex = 12
        Me.LblScaleUpNewSSD.Text = "New Straight Side / Diameter  Ratio"
        Me.LblScaleUpNewSSD.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LblScaleUpSSD
        '
        Me.LblScaleUpSSD.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LblScaleUpSSD.Location = New System.Drawing.Point(2, 90)
        Me.LblScaleUpSSD.Name = "LblScaleUpSSD"
        Me.LblScaleUpSSD.Size = New System.Drawing.Size(220, 21)
        Me.LblScaleUpSSD.TabIndex = 10
        Me.LblScaleUpSSD.Text = "Straight Side / Diameter Ratio"
        Me.LblScaleUpSSD.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CbScaleUpCriterion
        '
        Me.CbScaleUpCriterion.DisplayMember = "Equal Tip Speed"
        Me.CbScaleUpCriterion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbScaleUpCriterion.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.CbScaleUpCriterion.FormattingEnabled = True
        Me.CbScaleUpCriterion.IntegralHeight = False
        Me.CbScaleUpCriterion.Items.AddRange(New Object() {"Equal Blend Time", "Equal Impeller Froude Number", "Equal Impeller Reynolds Number", "Equal Impeller Shear Rate", "Equal M-Scale / Bulk Fluid Velocities", "Equal Power per Volume", "Equal Tip Speed", "Equal Torque per Volume", "Equal Turbulent Dissipation Rate", "Equal Turbulent EDCF"})
        Me.CbScaleUpCriterion.Location = New System.Drawing.Point(365, 177)
        Me.CbScaleUpCriterion.MaxDropDownItems = 12
        Me.CbScaleUpCriterion.Name = "CbScaleUpCriterion"
        Me.CbScaleUpCriterion.Size = New System.Drawing.Size(325, 28)
        Me.CbScaleUpCriterion.TabIndex = 4
        '
        'LblScaleUpCriterion
        '
        Me.LblScaleUpCriterion.AutoSize = True
        Me.LblScaleUpCriterion.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LblScaleUpCriterion.Location = New System.Drawing.Point(229, 180)
        Me.LblScaleUpCriterion.Name = "LblScaleUpCriterion"
        Me.LblScaleUpCriterion.Size = New System.Drawing.Size(130, 20)
        Me.LblScaleUpCriterion.TabIndex = 8
        Me.LblScaleUpCriterion.Text = "Scale-Up Criterion"
        Me.LblScaleUpCriterion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TbScaleUpNewPressure
        '
        Me.TbScaleUpNewPressure.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.TbScaleUpNewPressure.Location = New System.Drawing.Point(592, 132)
        Me.TbScaleUpNewPressure.Name = "TbScaleUpNewPressure"
        Me.TbScaleUpNewPressure.Size = New System.Drawing.Size(100, 27)
        Me.TbScaleUpNewPressure.TabIndex = 3
        '
        'TbScaleUpNewVesselDiameter
        '
        Me.TbScaleUpNewVesselDiameter.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.TbScaleUpNewVesselDiameter.Location = New System.Drawing.Point(592, 40)
        Me.TbScaleUpNewVesselDiameter.Name = "TbScaleUpNewVesselDiameter"
        Me.TbScaleUpNewVesselDiameter.Size = New System.Drawing.Size(100, 27)
        Me.TbScaleUpNewVesselDiameter.TabIndex = 1
        '
        'LblScaleUpNewPressure
        '
        Me.LblScaleUpNewPressure.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LblScaleUpNewPressure.Location = New System.Drawing.Point(371, 134)
        Me.LblScaleUpNewPressure.Name = "LblScaleUpNewPressure"
        Me.LblScaleUpNewPressure.Size = New System.Drawing.Size(216, 21)
        Me.LblScaleUpNewPressure.TabIndex = 5
        Me.LblScaleUpNewPressure.Text = "New Pressure (PSI)"
        Me.LblScaleUpNewPressure.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LblScaleUpNewDiameter
        '
        Me.LblScaleUpNewDiameter.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LblScaleUpNewDiameter.Location = New System.Drawing.Point(372, 42)
        Me.LblScaleUpNewDiameter.Name = "LblScaleUpNewDiameter"
        Me.LblScaleUpNewDiameter.Size = New System.Drawing.Size(216, 21)
        Me.LblScaleUpNewDiameter.TabIndex = 4
        Me.LblScaleUpNewDiameter.Text = "New Diameter (Inch)"
        Me.LblScaleUpNewDiameter.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LblScaleUpPressure
        '
        Me.LblScaleUpPressure.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LblScaleUpPressure.Location = New System.Drawing.Point(22, 134)
        Me.LblScaleUpPressure.Name = "LblScaleUpPressure"
        Me.LblScaleUpPressure.Size = New System.Drawing.Size(198, 21)
        Me.LblScaleUpPressure.TabIndex = 1
        Me.LblScaleUpPressure.Text = "Operating Pressure (Atm)"
        Me.LblScaleUpPressure.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LblScaleUpDiameter
        '
        Me.LblScaleUpDiameter.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LblScaleUpDiameter.Location = New System.Drawing.Point(40, 42)
        Me.LblScaleUpDiameter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblScaleUpDiameter.Name = "LblScaleUpDiameter"
        Me.LblScaleUpDiameter.Size = New System.Drawing.Size(180, 21)
        Me.LblScaleUpDiameter.TabIndex = 0
        Me.LblScaleUpDiameter.Text = "Vessel Diameter (Inch)"
        Me.LblScaleUpDiameter.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BtnScaleUpCancel
        '
        Me.BtnScaleUpCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.BtnScaleUpCancel.Location = New System.Drawing.Point(396, 478)
        Me.BtnScaleUpCancel.Name = "BtnScaleUpCancel"
        Me.BtnScaleUpCancel.Size = New System.Drawing.Size(140, 32)
        Me.BtnScaleUpCancel.TabIndex = 5
        Me.BtnScaleUpCancel.Text = "Cancel"
        Me.BtnScaleUpCancel.UseVisualStyleBackColor = True
        '
        'BtnScaleUp
        '
        Me.BtnScaleUp.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.BtnScaleUp.Location = New System.Drawing.Point(565, 478)
        Me.BtnScaleUp.Name = "BtnScaleUp"
        Me.BtnScaleUp.Size = New System.Drawing.Size(140, 32)
        Me.BtnScaleUp.TabIndex = 6
        Me.BtnScaleUp.Text = "Scale-Up"
        Me.BtnScaleUp.UseVisualStyleBackColor = True
        '
        'GbScaleUpPreview
        '
        Me.GbScaleUpPreview.Controls.Add(Me.LblVesselNew)
        Me.GbScaleUpPreview.Controls.Add(Me.LblVesselCurrent)
        Me.GbScaleUpPreview.Controls.Add(Me.PbScaleUpNew)
        Me.GbScaleUpPreview.Controls.Add(Me.PbScaleUpCurrent)
        Me.GbScaleUpPreview.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbScaleUpPreview.Location = New System.Drawing.Point(11, 243)
        Me.GbScaleUpPreview.Name = "GbScaleUpPreview"
        Me.GbScaleUpPreview.Size = New System.Drawing.Size(720, 217)
        Me.GbScaleUpPreview.TabIndex = 7
        Me.GbScaleUpPreview.TabStop = False
        Me.GbScaleUpPreview.Text = "Scale-Up Preview"
        '
        'LblVesselNew
        '
        Me.LblVesselNew.AutoSize = True
        Me.LblVesselNew.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LblVesselNew.Location = New System.Drawing.Point(446, 186)
        Me.LblVesselNew.Name = "LblVesselNew"
        Me.LblVesselNew.Size = New System.Drawing.Size(124, 20)
        Me.LblVesselNew.TabIndex = 14
        Me.LblVesselNew.Text = "Vessel - New Size"
        '
        'LblVesselCurrent
        '
        Me.LblVesselCurrent.AutoSize = True
        Me.LblVesselCurrent.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LblVesselCurrent.Location = New System.Drawing.Point(157, 186)
        Me.LblVesselCurrent.Name = "LblVesselCurrent"
        Me.LblVesselCurrent.Size = New System.Drawing.Size(142, 20)
        Me.LblVesselCurrent.TabIndex = 13
        Me.LblVesselCurrent.Text = "Vessel - Current Size"
        '
        'PbScaleUpNew
        '
        Me.PbScaleUpNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbScaleUpNew.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PbScaleUpNew.Location = New System.Drawing.Point(437, 28)
        Me.PbScaleUpNew.Margin = New System.Windows.Forms.Padding(0)
        Me.PbScaleUpNew.Name = "PbScaleUpNew"
        Me.PbScaleUpNew.Size = New System.Drawing.Size(150, 150)
        Me.PbScaleUpNew.TabIndex = 12
        Me.PbScaleUpNew.TabStop = False
        '
        'PbScaleUpCurrent
        '
        Me.PbScaleUpCurrent.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbScaleUpCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PbScaleUpCurrent.Location = New System.Drawing.Point(157, 28)
        Me.PbScaleUpCurrent.Margin = New System.Windows.Forms.Padding(0)
        Me.PbScaleUpCurrent.Name = "PbScaleUpCurrent"
        Me.PbScaleUpCurrent.Size = New System.Drawing.Size(150, 150)
        Me.PbScaleUpCurrent.TabIndex = 11
        Me.PbScaleUpCurrent.TabStop = False
        '
        'PanelScaleUp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.BtnScaleUpCancel
        Me.ClientSize = New System.Drawing.Size(744, 541)
        Me.Controls.Add(Me.GbScaleUpPreview)
        Me.Controls.Add(Me.BtnScaleUp)
        Me.Controls.Add(Me.BtnScaleUpCancel)
        Me.Controls.Add(Me.FrameScaleupVessel)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(ComponentResourceManager1.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PanelScaleUp"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FenviNo Scale-Up"
        Me.TopMost = True
        Me.FrameScaleupVessel.ResumeLayout(False)
        Me.FrameScaleupVessel.PerformLayout()
        Me.GbScaleUpPreview.ResumeLayout(False)
        Me.GbScaleUpPreview.PerformLayout()
        CType(Me.PbScaleUpNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbScaleUpCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameScaleupVessel As GroupBox
    Friend WithEvents LblScaleUpDiameter As Label
    Friend WithEvents LblScaleUpCriterion As Label
    Friend WithEvents TbScaleUpNewPressure As TextBox
    Friend WithEvents TbScaleUpNewVesselDiameter As TextBox
    Friend WithEvents LblScaleUpNewPressure As Label
    Friend WithEvents LblScaleUpNewDiameter As Label
    Friend WithEvents TbScaleUpPressure As TextBox
    Friend WithEvents TbScaleUpVesselDiameter As TextBox
    Friend WithEvents LblScaleUpPressure As Label
    Friend WithEvents CbScaleUpCriterion As ComboBox
    Friend WithEvents BtnScaleUpCancel As Button
    Friend WithEvents BtnScaleUp As Button
    Friend WithEvents TbScaleUpNewSSD As TextBox
    Friend WithEvents LblScaleUpNewSSD As Label
    Friend WithEvents TbScaleUpSSD As TextBox
    Friend WithEvents LblScaleUpSSD As Label
    Friend WithEvents GbScaleUpPreview As GroupBox
    Friend WithEvents LblVesselNew As Label
    Friend WithEvents LblVesselCurrent As Label
    Friend WithEvents PbScaleUpNew As PictureBox
    Friend WithEvents PbScaleUpCurrent As PictureBox
End Class
