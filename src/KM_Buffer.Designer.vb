<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KM_Buffer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KM_Buffer))
        PbBuffer = New PictureBox()
        PbBlank = New PictureBox()
        CType(PbBuffer, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbBlank, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' PbBuffer
        ' 
        PbBuffer.BackgroundImageLayout = ImageLayout.Zoom
        PbBuffer.Location = New Point(115, 31)
        PbBuffer.Name = "PbBuffer"
        PbBuffer.Size = New Size(113, 70)
        PbBuffer.TabIndex = 1
        PbBuffer.TabStop = False
        ' 
        ' PbBlank
        ' 
        PbBlank.BackgroundImageLayout = ImageLayout.Zoom
        PbBlank.Location = New Point(115, 137)
        PbBlank.Name = "PbBlank"
        PbBlank.Size = New Size(113, 70)
        PbBlank.TabIndex = 2
        PbBlank.TabStop = False
        ' 
        ' KM_Buffer
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 450)
        Controls.Add(PbBlank)
        Controls.Add(PbBuffer)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Name = "KM_Buffer"
        Text = "KM_Buffer"
        CType(PbBuffer, ComponentModel.ISupportInitialize).EndInit()
        CType(PbBlank, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents PbBuffer As PictureBox
    Friend WithEvents PbBlank As PictureBox
End Class
