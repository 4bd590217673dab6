<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PanelMechanicalInfoCopyPaste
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelMechanicalInfoCopyPaste))
        Me.CkSealing = New System.Windows.Forms.CheckBox()
        Me.CkFlanges = New System.Windows.Forms.CheckBox()
        Me.CkAdditionalData = New System.Windows.Forms.CheckBox()
        Me.CkOtherDrivesActiveDesign = New System.Windows.Forms.CheckBox()
        Me.CkAllDrivesFromTo = New System.Windows.Forms.CheckBox()
        Me.TbStartDesign = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TbEndDesign = New System.Windows.Forms.TextBox()
        Me.CkAllDrivesAllDesigns = New System.Windows.Forms.CheckBox()
        Me.CancelIt = New System.Windows.Forms.Button()
        Me.CopyPasteButton = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CkRotationDirection = New System.Windows.Forms.CheckBox()
        Me.CkNote = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CkSealing
        '
        Me.CkSealing.AutoSize = True
        Me.CkSealing.Checked = True
        Me.CkSealing.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CkSealing.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.CkSealing.Location = New System.Drawing.Point(48, 30)
        Me.CkSealing.Margin = New System.Windows.Forms.Padding(4)
        Me.CkSealing.Name = "CkSealing"
        Me.CkSealing.Size = New System.Drawing.Size(77, 24)
        Me.CkSealing.TabIndex = 1
        Me.CkSealing.Text = "Sealing"
        Me.CkSealing.UseVisualStyleBackColor = True
        '
        'CkFlanges
        '
        Me.CkFlanges.AutoSize = True
        Me.CkFlanges.Checked = True
        Me.CkFlanges.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CkFlanges.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.CkFlanges.Location = New System.Drawing.Point(48, 65)
        Me.CkFlanges.Margin = New System.Windows.Forms.Padding(4)
        Me.CkFlanges.Name = "CkFlanges"
        Me.CkFlanges.Size = New System.Drawing.Size(184, 24)
        Me.CkFlanges.TabIndex = 2
        Me.CkFlanges.Text = "Flange Style and Rating"
        Me.CkFlanges.UseVisualStyleBackColor = True
        '
        'CkAdditionalData
        '
        Me.CkAdditionalData.AutoSize = True
        Me.CkAdditionalData.Checked = True
        Me.CkAdditionalData.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CkAdditionalData.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.CkAdditionalData.Location = New System.Drawing.Point(48, 135)
        Me.CkAdditionalData.Margin = New System.Windows.Forms.Padding(4)
        Me.CkAdditionalData.Name = "CkAdditionalData"
        Me.CkAdditionalData.Size = New System.Drawing.Size(164, 24)
        Me.CkAdditionalData.TabIndex = 4
        Me.CkAdditionalData.Text = "Drive Technical Data"
        Me.CkAdditionalData.UseVisualStyleBackColor = True
        '
        'CkOtherDrivesActiveDesign
        '
        Me.CkOtherDrivesActiveDesign.AutoSize = True
        Me.CkOtherDrivesActiveDesign.Checked = True
        Me.CkOtherDrivesActiveDesign.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CkOtherDrivesActiveDesign.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.CkOtherDrivesActiveDesign.Location = New System.Drawing.Point(48, 30)
        Me.CkOtherDrivesActiveDesign.Margin = New System.Windows.Forms.Padding(4)
        Me.CkOtherDrivesActiveDesign.Name = "CkOtherDrivesActiveDesign"
        Me.CkOtherDrivesActiveDesign.Size = New System.Drawing.Size(221, 24)
        Me.CkOtherDrivesActiveDesign.TabIndex = 7
        Me.CkOtherDrivesActiveDesign.Text = "Other Drives in Active Design"
        Me.CkOtherDrivesActiveDesign.UseVisualStyleBackColor = True
        '
        'CkAllDrivesFromTo
        '
        Me.CkAllDrivesFromTo.AutoSize = True
        Me.CkAllDrivesFromTo.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.CkAllDrivesFromTo.Location = New System.Drawing.Point(48, 65)
        Me.CkAllDrivesFromTo.Margin = New System.Windows.Forms.Padding(4)
        Me.CkAllDrivesFromTo.Name = "CkAllDrivesFromTo"
        Me.CkAllDrivesFromTo.Size = New System.Drawing.Size(163, 24)
        Me.CkAllDrivesFromTo.TabIndex = 8
        Me.CkAllDrivesFromTo.Text = "All Drives in Designs"
        Me.CkAllDrivesFromTo.UseVisualStyleBackColor = True
        '
        'TbStartDesign
        '
        Me.TbStartDesign.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.TbStartDesign.Location = New System.Drawing.Point(247, 62)
        Me.TbStartDesign.Margin = New System.Windows.Forms.Padding(4)
        Me.TbStartDesign.Name = "TbStartDesign"
        Me.TbStartDesign.Size = New System.Drawing.Size(54, 27)
        Me.TbStartDesign.TabIndex = 9
        Me.TbStartDesign.Text = "1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label3.Location = New System.Drawing.Point(313, 65)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 21)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "to"
        '
        'TbEndDesign
        '
        Me.TbEndDesign.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.TbEndDesign.Location = New System.Drawing.Point(348, 62)
        Me.TbEndDesign.Margin = New System.Windows.Forms.Padding(4)
        Me.TbEndDesign.Name = "TbEndDesign"
        Me.TbEndDesign.Size = New System.Drawing.Size(49, 27)
        Me.TbEndDesign.TabIndex = 10
        Me.TbEndDesign.Text = "1"
        '
        'CkAllDrivesAllDesigns
        '
        Me.CkAllDrivesAllDesigns.AutoSize = True
        Me.CkAllDrivesAllDesigns.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.CkAllDrivesAllDesigns.Location = New System.Drawing.Point(48, 100)
        Me.CkAllDrivesAllDesigns.Margin = New System.Windows.Forms.Padding(4)
        Me.CkAllDrivesAllDesigns.Name = "CkAllDrivesAllDesigns"
        Me.CkAllDrivesAllDesigns.Size = New System.Drawing.Size(185, 24)
        Me.CkAllDrivesAllDesigns.TabIndex = 11
        Me.CkAllDrivesAllDesigns.Text = "All Drives in All Designs"
        Me.CkAllDrivesAllDesigns.UseVisualStyleBackColor = True
        '
        'CancelIt
        '
        Me.CancelIt.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.CancelIt.Location = New System.Drawing.Point(220, 395)
        Me.CancelIt.Margin = New System.Windows.Forms.Padding(4)
        Me.CancelIt.Name = "CancelIt"
        Me.CancelIt.Size = New System.Drawing.Size(103, 35)
        Me.CancelIt.TabIndex = 12
        Me.CancelIt.Text = "Cancel"
        Me.CancelIt.UseVisualStyleBackColor = True
        '
        'CopyPasteButton
        '
        Me.CopyPasteButton.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.CopyPasteButton.Location = New System.Drawing.Point(341, 395)
        Me.CopyPasteButton.Margin = New System.Windows.Forms.Padding(4)
        Me.CopyPasteButton.Name = "CopyPasteButton"
        Me.CopyPasteButton.Size = New System.Drawing.Size(149, 35)
        Me.CopyPasteButton.TabIndex = 13
        Me.CopyPasteButton.Text = "Copy and Paste"
        Me.CopyPasteButton.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CkRotationDirection)
        Me.GroupBox1.Controls.Add(Me.CkNote)
        Me.GroupBox1.Controls.Add(Me.CkSealing)
        Me.GroupBox1.Controls.Add(Me.CkFlanges)
        Me.GroupBox1.Controls.Add(Me.CkAdditionalData)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(30, 22)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(460, 203)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Copy Information From Main Drive, Active Design:"
        '
        'CkRotationDirection
        '
        Me.CkRotationDirection.AutoSize = True
        Me.CkRotationDirection.Checked = True
        Me.CkRotationDirection.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CkRotationDirection.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.CkRotationDirection.Location = New System.Drawing.Point(47, 170)
        Me.CkRotationDirection.Margin = New System.Windows.Forms.Padding(4)
        Me.CkRotationDirection.Name = "CkRotationDirection"
        Me.CkRotationDirection.Size = New System.Drawing.Size(189, 24)
        Me.CkRotationDirection.TabIndex = 5
        Me.CkRotationDirection.Text = "Drive Rotation Direction"
        Me.CkRotationDirection.UseVisualStyleBackColor = True
        '
        'CkNote
        '
        Me.CkNote.AutoSize = True
        Me.CkNote.Checked = True
        Me.CkNote.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CkNote.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.CkNote.Location = New System.Drawing.Point(48, 100)
        Me.CkNote.Margin = New System.Windows.Forms.Padding(4)
        Me.CkNote.Name = "CkNote"
        Me.CkNote.Size = New System.Drawing.Size(61, 24)
        Me.CkNote.TabIndex = 3
        Me.CkNote.Text = "Note"
        Me.CkNote.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CkOtherDrivesActiveDesign)
        Me.GroupBox2.Controls.Add(Me.CkAllDrivesFromTo)
        Me.GroupBox2.Controls.Add(Me.TbStartDesign)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.CkAllDrivesAllDesigns)
        Me.GroupBox2.Controls.Add(Me.TbEndDesign)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(30, 243)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(460, 133)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Paste Information in These Designs:"
        '
        'PanelMechanicalInfoCopyPaste
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(525, 456)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CopyPasteButton)
        Me.Controls.Add(Me.CancelIt)
        Me.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PanelMechanicalInfoCopyPaste"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Drive Technical Data Copy/Paste"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CkSealing As CheckBox
    Friend WithEvents CkFlanges As CheckBox
    Friend WithEvents CkAdditionalData As CheckBox
    Friend WithEvents CkOtherDrivesActiveDesign As CheckBox
    Friend WithEvents CkAllDrivesFromTo As CheckBox
    Friend WithEvents TbStartDesign As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TbEndDesign As TextBox
    Friend WithEvents CkAllDrivesAllDesigns As CheckBox
    Friend WithEvents CancelIt As Button
    Friend WithEvents CopyPasteButton As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents CkNote As CheckBox
    Friend WithEvents CkRotationDirection As CheckBox
End Class
