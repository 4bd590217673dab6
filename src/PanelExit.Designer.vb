<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PanelExit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelExit))
        LblExitFenviNo = New Label()
        YesExitButton = New Button()
        NoGoBackButton = New Button()
        BtnSaveAndExit = New Button()
        PanelExitFenviNo = New Panel()
        PanelExitFenviNo.SuspendLayout()
        SuspendLayout()
        ' 
        ' LblExitFenviNo
        ' 
        LblExitFenviNo.BackColor = Color.Transparent
        LblExitFenviNo.Font = New Font("Comic Sans MS", 18F)
        LblExitFenviNo.Location = New Point(13, 25)
        LblExitFenviNo.Name = "LblExitFenviNo"
        LblExitFenviNo.Size = New Size(210, 33)
        LblExitFenviNo.TabIndex = 3
        LblExitFenviNo.Text = "Exit FenviNo?"
        LblExitFenviNo.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' YesExitButton
        ' 
        YesExitButton.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        YesExitButton.Location = New Point(23, 218)
        YesExitButton.Name = "YesExitButton"
        YesExitButton.Size = New Size(130, 43)
        YesExitButton.TabIndex = 1
        YesExitButton.Text = "Yes, Exit!"
        YesExitButton.UseVisualStyleBackColor = True
        ' 
        ' NoGoBackButton
        ' 
        NoGoBackButton.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, 0)
        NoGoBackButton.Location = New Point(323, 218)
        NoGoBackButton.Name = "NoGoBackButton"
        NoGoBackButton.Size = New Size(130, 43)
        NoGoBackButton.TabIndex = 3
        NoGoBackButton.Text = "No, go back..."
        NoGoBackButton.UseVisualStyleBackColor = True
        ' 
        ' BtnSaveAndExit
        ' 
        BtnSaveAndExit.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold)
        BtnSaveAndExit.Location = New Point(173, 218)
        BtnSaveAndExit.Name = "BtnSaveAndExit"
        BtnSaveAndExit.Size = New Size(130, 43)
        BtnSaveAndExit.TabIndex = 2
        BtnSaveAndExit.Text = "Save and Exit"
        BtnSaveAndExit.UseVisualStyleBackColor = True
        ' 
        ' PanelExitFenviNo
        ' 
        PanelExitFenviNo.BorderStyle = BorderStyle.Fixed3D
        PanelExitFenviNo.Controls.Add(LblExitFenviNo)
        PanelExitFenviNo.Location = New Point(23, 62)
        PanelExitFenviNo.Name = "PanelExitFenviNo"
        PanelExitFenviNo.Size = New Size(230, 83)
        PanelExitFenviNo.TabIndex = 4
        ' 
        ' PanelExit
        ' 
        AutoScaleMode = AutoScaleMode.None
        BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), Image)
        ClientSize = New Size(480, 323)
        Controls.Add(PanelExitFenviNo)
        Controls.Add(BtnSaveAndExit)
        Controls.Add(NoGoBackButton)
        Controls.Add(YesExitButton)
        DoubleBuffered = True
        Font = New Font("Segoe UI", 11.25F, FontStyle.Regular, GraphicsUnit.Point, 0)
        FormBorderStyle = FormBorderStyle.FixedDialog
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MaximizeBox = False
        MaximumSize = New Size(496, 369)
        MinimizeBox = False
        MinimumSize = New Size(496, 362)
        Name = "PanelExit"
        SizeGripStyle = SizeGripStyle.Hide
        StartPosition = FormStartPosition.CenterParent
        Text = "Exit FenviNo"
        PanelExitFenviNo.ResumeLayout(False)
        ResumeLayout(False)
    End Sub

    Friend WithEvents LblExitFenviNo As Label
    Friend WithEvents YesExitButton As Button
    Friend WithEvents NoGoBackButton As Button
    Friend WithEvents BtnSaveAndExit As Button
    Friend WithEvents PanelExitFenviNo As Panel
End Class
