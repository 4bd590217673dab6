<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KM_Sprites_Auger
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KM_Sprites_Auger))
        Me.TableLayoutPanel1 = New TableLayoutPanel
        Me.Auger_dD_005 = New PictureBox
        Me.Auger_dD_040Flp = New PictureBox
        Me.Auger_dD_025 = New PictureBox
        Me.Auger_dD_025Flp = New PictureBox
        Me.Auger_dD_005Flp = New PictureBox
        Me.Auger_dD_035Flp = New PictureBox
        Me.Auger_dD_040 = New PictureBox
        Me.Auger_dD_010Flp = New PictureBox
        Me.Auger_dD_010 = New PictureBox
        Me.Auger_dD_035 = New PictureBox
        Me.Auger_dD_015Flp = New PictureBox
        Me.Auger_dD_020 = New PictureBox
        Me.Auger_dD_030Flp = New PictureBox
        Me.Auger_dD_015 = New PictureBox
        Me.Auger_dD_020Flp = New PictureBox
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.Auger_dD_005, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Auger_dD_040Flp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Auger_dD_025, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Auger_dD_025Flp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Auger_dD_005Flp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Auger_dD_035Flp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Auger_dD_040, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Auger_dD_010Flp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Auger_dD_010, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Auger_dD_035, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Auger_dD_015Flp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Auger_dD_020, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Auger_dD_030Flp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Auger_dD_015, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Auger_dD_020Flp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Auger_dD_005, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Auger_dD_040Flp, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Auger_dD_025, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Auger_dD_025Flp, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Auger_dD_005Flp, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Auger_dD_035Flp, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Auger_dD_040, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Auger_dD_010Flp, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Auger_dD_010, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Auger_dD_035, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Auger_dD_015Flp, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Auger_dD_020, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Auger_dD_030Flp, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Auger_dD_015, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Auger_dD_020Flp, 2, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(141, 74)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(800, 459)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Auger_dD_005
        '
        Me.Auger_dD_005.BackgroundImage = CType(resources.GetObject("Auger_dD_005.BackgroundImage"), Image)
        Me.Auger_dD_005.BackgroundImageLayout = ImageLayout.Zoom
        Me.Auger_dD_005.ErrorImage = Nothing
        Me.Auger_dD_005.Location = New System.Drawing.Point(3, 307)
        Me.Auger_dD_005.Name = "Auger_dD_005"
        Me.Auger_dD_005.Size = New System.Drawing.Size(169, 67)
        Me.Auger_dD_005.TabIndex = 192
        Me.Auger_dD_005.TabStop = False
        '
        'Auger_dD_040Flp
        '
        Me.Auger_dD_040Flp.BackgroundImage = CType(resources.GetObject("Auger_dD_040Flp.BackgroundImage"), Image)
        Me.Auger_dD_040Flp.BackgroundImageLayout = ImageLayout.Zoom
        Me.Auger_dD_040Flp.Location = New System.Drawing.Point(203, 383)
        Me.Auger_dD_040Flp.Name = "Auger_dD_040Flp"
        Me.Auger_dD_040Flp.Size = New System.Drawing.Size(169, 67)
        Me.Auger_dD_040Flp.TabIndex = 191
        Me.Auger_dD_040Flp.TabStop = False
        '
        'Auger_dD_025
        '
        Me.Auger_dD_025.BackgroundImage = CType(resources.GetObject("Auger_dD_025.BackgroundImage"), Image)
        Me.Auger_dD_025.BackgroundImageLayout = ImageLayout.Zoom
        Me.Auger_dD_025.Location = New System.Drawing.Point(403, 383)
        Me.Auger_dD_025.Name = "Auger_dD_025"
        Me.Auger_dD_025.Size = New System.Drawing.Size(169, 15)
        Me.Auger_dD_025.TabIndex = 193
        Me.Auger_dD_025.TabStop = False
        '
        'Auger_dD_025Flp
        '
        Me.Auger_dD_025Flp.BackgroundImage = CType(resources.GetObject("Auger_dD_025Flp.BackgroundImage"), Image)
        Me.Auger_dD_025Flp.BackgroundImageLayout = ImageLayout.Zoom
        Me.Auger_dD_025Flp.Location = New System.Drawing.Point(603, 383)
        Me.Auger_dD_025Flp.Name = "Auger_dD_025Flp"
        Me.Auger_dD_025Flp.Size = New System.Drawing.Size(169, 67)
        Me.Auger_dD_025Flp.TabIndex = 195
        Me.Auger_dD_025Flp.TabStop = False
        '
        'Auger_dD_005Flp
        '
        Me.Auger_dD_005Flp.BackgroundImage = CType(resources.GetObject("Auger_dD_005Flp.BackgroundImage"), Image)
        Me.Auger_dD_005Flp.BackgroundImageLayout = ImageLayout.Zoom
        Me.Auger_dD_005Flp.Location = New System.Drawing.Point(3, 3)
        Me.Auger_dD_005Flp.Name = "Auger_dD_005Flp"
        Me.Auger_dD_005Flp.Size = New System.Drawing.Size(169, 67)
        Me.Auger_dD_005Flp.TabIndex = 188
        Me.Auger_dD_005Flp.TabStop = False
        '
        'Auger_dD_035Flp
        '
        Me.Auger_dD_035Flp.BackgroundImage = CType(resources.GetObject("Auger_dD_035Flp.BackgroundImage"), Image)
        Me.Auger_dD_035Flp.BackgroundImageLayout = ImageLayout.Zoom
        Me.Auger_dD_035Flp.Location = New System.Drawing.Point(403, 307)
        Me.Auger_dD_035Flp.Name = "Auger_dD_035Flp"
        Me.Auger_dD_035Flp.Size = New System.Drawing.Size(169, 67)
        Me.Auger_dD_035Flp.TabIndex = 181
        Me.Auger_dD_035Flp.TabStop = False
        '
        'Auger_dD_040
        '
        Me.Auger_dD_040.BackgroundImage = CType(resources.GetObject("Auger_dD_040.BackgroundImage"), Image)
        Me.Auger_dD_040.BackgroundImageLayout = ImageLayout.Zoom
        Me.Auger_dD_040.Location = New System.Drawing.Point(603, 307)
        Me.Auger_dD_040.Name = "Auger_dD_040"
        Me.Auger_dD_040.Size = New System.Drawing.Size(169, 67)
        Me.Auger_dD_040.TabIndex = 180
        Me.Auger_dD_040.TabStop = False
        '
        'Auger_dD_010Flp
        '
        Me.Auger_dD_010Flp.BackgroundImage = CType(resources.GetObject("Auger_dD_010Flp.BackgroundImage"), Image)
        Me.Auger_dD_010Flp.BackgroundImageLayout = ImageLayout.Zoom
        Me.Auger_dD_010Flp.Location = New System.Drawing.Point(3, 383)
        Me.Auger_dD_010Flp.Name = "Auger_dD_010Flp"
        Me.Auger_dD_010Flp.Size = New System.Drawing.Size(169, 67)
        Me.Auger_dD_010Flp.TabIndex = 187
        Me.Auger_dD_010Flp.TabStop = False
        '
        'Auger_dD_010
        '
        Me.Auger_dD_010.BackgroundImage = CType(resources.GetObject("Auger_dD_010.BackgroundImage"), Image)
        Me.Auger_dD_010.BackgroundImageLayout = ImageLayout.Zoom
        Me.Auger_dD_010.Location = New System.Drawing.Point(203, 307)
        Me.Auger_dD_010.Name = "Auger_dD_010"
        Me.Auger_dD_010.Size = New System.Drawing.Size(169, 67)
        Me.Auger_dD_010.TabIndex = 184
        Me.Auger_dD_010.TabStop = False
        '
        'Auger_dD_035
        '
        Me.Auger_dD_035.BackgroundImage = CType(resources.GetObject("Auger_dD_035.BackgroundImage"), Image)
        Me.Auger_dD_035.BackgroundImageLayout = ImageLayout.Zoom
        Me.Auger_dD_035.Location = New System.Drawing.Point(203, 3)
        Me.Auger_dD_035.Name = "Auger_dD_035"
        Me.Auger_dD_035.Size = New System.Drawing.Size(169, 67)
        Me.Auger_dD_035.TabIndex = 182
        Me.Auger_dD_035.TabStop = False
        '
        'Auger_dD_015Flp
        '
        Me.Auger_dD_015Flp.BackgroundImage = CType(resources.GetObject("Auger_dD_015Flp.BackgroundImage"), Image)
        Me.Auger_dD_015Flp.BackgroundImageLayout = ImageLayout.Zoom
        Me.Auger_dD_015Flp.Location = New System.Drawing.Point(403, 3)
        Me.Auger_dD_015Flp.Name = "Auger_dD_015Flp"
        Me.Auger_dD_015Flp.Size = New System.Drawing.Size(169, 67)
        Me.Auger_dD_015Flp.TabIndex = 186
        Me.Auger_dD_015Flp.TabStop = False
        '
        'Auger_dD_020
        '
        Me.Auger_dD_020.BackgroundImage = CType(resources.GetObject("Auger_dD_020.BackgroundImage"), Image)
        Me.Auger_dD_020.BackgroundImageLayout = ImageLayout.Zoom
        Me.Auger_dD_020.Location = New System.Drawing.Point(603, 3)
        Me.Auger_dD_020.Name = "Auger_dD_020"
        Me.Auger_dD_020.Size = New System.Drawing.Size(169, 67)
        Me.Auger_dD_020.TabIndex = 189
        Me.Auger_dD_020.TabStop = False
        '
        'Auger_dD_030Flp
        '
        Me.Auger_dD_030Flp.BackgroundImage = CType(resources.GetObject("Auger_dD_030Flp.BackgroundImage"), Image)
        Me.Auger_dD_030Flp.BackgroundImageLayout = ImageLayout.Zoom
        Me.Auger_dD_030Flp.Location = New System.Drawing.Point(3, 79)
        Me.Auger_dD_030Flp.Name = "Auger_dD_030Flp"
        Me.Auger_dD_030Flp.Size = New System.Drawing.Size(169, 67)
        Me.Auger_dD_030Flp.TabIndex = 183
        Me.Auger_dD_030Flp.TabStop = False
        '
        'Auger_dD_015
        '
        Me.Auger_dD_015.BackgroundImage = CType(resources.GetObject("Auger_dD_015.BackgroundImage"), Image)
        Me.Auger_dD_015.BackgroundImageLayout = ImageLayout.Zoom
        Me.Auger_dD_015.Location = New System.Drawing.Point(203, 79)
        Me.Auger_dD_015.Name = "Auger_dD_015"
        Me.Auger_dD_015.Size = New System.Drawing.Size(169, 67)
        Me.Auger_dD_015.TabIndex = 185
        Me.Auger_dD_015.TabStop = False
        '
        'Auger_dD_020Flp
        '
        Me.Auger_dD_020Flp.BackgroundImage = CType(resources.GetObject("Auger_dD_020Flp.BackgroundImage"), Image)
        Me.Auger_dD_020Flp.BackgroundImageLayout = ImageLayout.Zoom
        Me.Auger_dD_020Flp.Location = New System.Drawing.Point(403, 79)
        Me.Auger_dD_020Flp.Name = "Auger_dD_020Flp"
        Me.Auger_dD_020Flp.Size = New System.Drawing.Size(169, 67)
        Me.Auger_dD_020Flp.TabIndex = 190
        Me.Auger_dD_020Flp.TabStop = False
        '
        'KM_Sprites_Auger
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1129, 595)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "KM_Sprites_Auger"
        Me.Text = "KM_Sprites_Auger"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.Auger_dD_005, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Auger_dD_040Flp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Auger_dD_025, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Auger_dD_025Flp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Auger_dD_005Flp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Auger_dD_035Flp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Auger_dD_040, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Auger_dD_010Flp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Auger_dD_010, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Auger_dD_035, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Auger_dD_015Flp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Auger_dD_020, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Auger_dD_030Flp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Auger_dD_015, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Auger_dD_020Flp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Auger_dD_005Flp As PictureBox
    Friend WithEvents Auger_dD_015 As PictureBox
    Friend WithEvents Auger_dD_015Flp As PictureBox
    Friend WithEvents Auger_dD_020 As PictureBox
    Friend WithEvents Auger_dD_020Flp As PictureBox
    Friend WithEvents Auger_dD_030Flp As PictureBox
    Friend WithEvents Auger_dD_035 As PictureBox
    Friend WithEvents Auger_dD_035Flp As PictureBox
    Friend WithEvents Auger_dD_040 As PictureBox
    Friend WithEvents Auger_dD_010Flp As PictureBox
    Friend WithEvents Auger_dD_010 As PictureBox
    Friend WithEvents Auger_dD_005 As PictureBox
    Friend WithEvents Auger_dD_040Flp As PictureBox
    Friend WithEvents Auger_dD_025 As PictureBox
    Friend WithEvents Auger_dD_025Flp As PictureBox
End Class
