<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PanelAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelAbout))
        LblKmVersion = New Label()
        TlpAbout = New TableLayoutPanel()
        LblFenviNoTM = New Label()
        LblKmCopyright = New Label()
        LblKmEmail = New Label()
        LblKmDate = New Label()
        LblAbout1 = New Label()
        TlpAbout.SuspendLayout()
        SuspendLayout()
        ' 
        ' LblKmVersion
        ' 
        LblKmVersion.Anchor = AnchorStyles.Bottom
        LblKmVersion.AutoSize = True
        LblKmVersion.BackColor = Color.Transparent
        LblKmVersion.CausesValidation = False
        LblKmVersion.Font = New Font("Comic Sans MS", 18F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LblKmVersion.Location = New Point(67, 11)
        LblKmVersion.Name = "LblKmVersion"
        LblKmVersion.Size = New Size(164, 33)
        LblKmVersion.TabIndex = 0
        LblKmVersion.Text = "FenviNo 2026"
        ' 
        ' TlpAbout
        ' 
        TlpAbout.AutoSize = True
        TlpAbout.AutoSizeMode = AutoSizeMode.GrowAndShrink
        TlpAbout.BackgroundImageLayout = ImageLayout.None
        TlpAbout.CellBorderStyle = TableLayoutPanelCellBorderStyle.OutsetPartial
        TlpAbout.ColumnCount = 1
        TlpAbout.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100F))
        TlpAbout.Controls.Add(LblKmVersion, 0, 0)
        TlpAbout.Controls.Add(LblFenviNoTM, 0, 5)
        TlpAbout.Controls.Add(LblKmCopyright, 0, 4)
        TlpAbout.Controls.Add(LblKmEmail, 0, 3)
        TlpAbout.Controls.Add(LblKmDate, 0, 2)
        TlpAbout.Controls.Add(LblAbout1, 0, 1)
        TlpAbout.Location = New Point(72, 60)
        TlpAbout.Name = "TlpAbout"
        TlpAbout.RowCount = 6
        TlpAbout.RowStyles.Add(New RowStyle(SizeType.Absolute, 41F))
        TlpAbout.RowStyles.Add(New RowStyle(SizeType.Absolute, 25F))
        TlpAbout.RowStyles.Add(New RowStyle(SizeType.Absolute, 25F))
        TlpAbout.RowStyles.Add(New RowStyle(SizeType.Absolute, 25F))
        TlpAbout.RowStyles.Add(New RowStyle(SizeType.Absolute, 25F))
        TlpAbout.RowStyles.Add(New RowStyle(SizeType.Absolute, 25F))
        TlpAbout.Size = New Size(298, 187)
        TlpAbout.TabIndex = 1
        ' 
        ' LblFenviNoTM
        ' 
        LblFenviNoTM.Anchor = AnchorStyles.None
        LblFenviNoTM.AutoSize = True
        LblFenviNoTM.Font = New Font("Comic Sans MS", 11.25F)
        LblFenviNoTM.Location = New Point(6, 163)
        LblFenviNoTM.Margin = New Padding(3, 3, 3, 0)
        LblFenviNoTM.Name = "LblFenviNoTM"
        LblFenviNoTM.Size = New Size(286, 20)
        LblFenviNoTM.TabIndex = 4
        LblFenviNoTM.Text = "FenviNo™ is a trademark of FenviNo LLC "
        ' 
        ' LblKmCopyright
        ' 
        LblKmCopyright.Anchor = AnchorStyles.None
        LblKmCopyright.AutoSize = True
        LblKmCopyright.Font = New Font("Comic Sans MS", 11.25F)
        LblKmCopyright.Location = New Point(56, 135)
        LblKmCopyright.Margin = New Padding(3, 3, 3, 0)
        LblKmCopyright.Name = "LblKmCopyright"
        LblKmCopyright.Size = New Size(186, 20)
        LblKmCopyright.TabIndex = 1
        LblKmCopyright.Text = "© 2023-2026 FenviNo LLC"
        ' 
        ' LblKmEmail
        ' 
        LblKmEmail.Anchor = AnchorStyles.None
        LblKmEmail.AutoSize = True
        LblKmEmail.Font = New Font("Comic Sans MS", 11.25F)
        LblKmEmail.Location = New Point(38, 107)
        LblKmEmail.Margin = New Padding(3, 3, 3, 0)
        LblKmEmail.Name = "LblKmEmail"
        LblKmEmail.Size = New Size(221, 20)
        LblKmEmail.TabIndex = 2
        LblKmEmail.Text = "E-mail: support@company.example"
        ' 
        ' LblKmDate
        ' 
        LblKmDate.Anchor = AnchorStyles.None
        LblKmDate.AutoSize = True
        LblKmDate.Font = New Font("Comic Sans MS", 11.25F)
        LblKmDate.Location = New Point(87, 79)
        LblKmDate.Margin = New Padding(3, 3, 3, 0)
        LblKmDate.Name = "LblKmDate"
        LblKmDate.Size = New Size(123, 20)
        LblKmDate.TabIndex = 3
        LblKmDate.Text = "January 4, 2026"
        ' 
        ' LblAbout1
        ' 
        LblAbout1.Anchor = AnchorStyles.None
        LblAbout1.AutoSize = True
        LblAbout1.Font = New Font("Comic Sans MS", 11.25F)
        LblAbout1.Location = New Point(67, 49)
        LblAbout1.Name = "LblAbout1"
        LblAbout1.Size = New Size(163, 20)
        LblAbout1.TabIndex = 5
        LblAbout1.Text = "Author: Jan Jansen"
        ' 
        ' PanelAbout
        ' 
        AutoScaleMode = AutoScaleMode.None
        AutoSizeMode = AutoSizeMode.GrowAndShrink
        BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), Image)
        BackgroundImageLayout = ImageLayout.None
        ClientSize = New Size(478, 323)
        Controls.Add(TlpAbout)
        DoubleBuffered = True
        Font = New Font("Segoe UI", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MaximizeBox = False
        MinimizeBox = False
        Name = "PanelAbout"
        SizeGripStyle = SizeGripStyle.Hide
        StartPosition = FormStartPosition.CenterParent
        Text = "About FenviNo"
        TopMost = True
        TlpAbout.ResumeLayout(False)
        TlpAbout.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents LblKmVersion As Label
    Friend WithEvents TlpAbout As TableLayoutPanel
    Friend WithEvents LblKmCopyright As Label
    Friend WithEvents LblKmEmail As Label
    Friend WithEvents LblKmDate As Label
    Friend WithEvents LblFenviNoTM As Label
    Friend WithEvents LblAbout1 As Label
End Class
