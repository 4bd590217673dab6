<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelLicenseCheck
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
      Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(PanelLicenseCheck))
      Label1 = New Label()
      TbLicensee = New TextBox()
      Label2 = New Label()
      TbLicenseKey = New TextBox()
      Label3 = New Label()
      Label4 = New Label()
      Label5 = New Label()
      LbLicenseType = New Label()
      LbExpirationDate = New Label()
      LbMessage = New Label()
      LbLicenseMessage = New Label()
      BtnValidate = New Button()
      BtnClose = New Button()
      GrbLicenseCheck = New GroupBox()
      GrbLicenseCheck.SuspendLayout()
      SuspendLayout()
      ' 
      ' Label1
      ' 
      Label1.AutoSize = True
      Label1.Location = New Point(55, 73)
      Label1.Margin = New Padding(4, 0, 4, 0)
      Label1.Name = "Label1"
      Label1.Size = New Size(185, 20)
      Label1.TabIndex = 0
      Label1.Text = "Licensee Name (8-48 char)"
      Label1.TextAlign = ContentAlignment.TopRight
      ' 
      ' TbLicensee
      ' 
      TbLicensee.Location = New Point(266, 73)
      TbLicensee.MaxLength = 60
      TbLicensee.Name = "TbLicensee"
      TbLicensee.Size = New Size(480, 27)
      TbLicensee.TabIndex = 1
      ' 
      ' Label2
      ' 
      Label2.AutoSize = True
      Label2.Location = New Point(93, 123)
      Label2.Name = "Label2"
      Label2.Size = New Size(147, 20)
      Label2.TabIndex = 2
      Label2.Text = "License Key (24 char)"
      Label2.TextAlign = ContentAlignment.TopRight
      ' 
      ' TbLicenseKey
      ' 
      TbLicenseKey.Location = New Point(266, 123)
      TbLicenseKey.MaxLength = 48
      TbLicenseKey.Name = "TbLicenseKey"
      TbLicenseKey.Size = New Size(306, 27)
      TbLicenseKey.TabIndex = 3
      ' 
      ' Label3
      ' 
      Label3.AutoSize = True
      Label3.Location = New Point(148, 173)
      Label3.Name = "Label3"
      Label3.Size = New Size(92, 20)
      Label3.TabIndex = 4
      Label3.Text = "License Type"
      Label3.TextAlign = ContentAlignment.TopRight
      ' 
      ' Label4
      ' 
      Label4.AutoSize = True
      Label4.Location = New Point(128, 223)
      Label4.Name = "Label4"
      Label4.Size = New Size(112, 20)
      Label4.TabIndex = 5
      Label4.Text = "Expiration Date"
      Label4.TextAlign = ContentAlignment.TopRight
      ' 
      ' Label5
      ' 
      Label5.AutoSize = True
      Label5.Location = New Point(173, 273)
      Label5.Name = "Label5"
      Label5.Size = New Size(67, 20)
      Label5.TabIndex = 6
      Label5.Text = "Message"
      Label5.TextAlign = ContentAlignment.TopRight
      ' 
      ' LbLicenseType
      ' 
      LbLicenseType.BorderStyle = BorderStyle.FixedSingle
      LbLicenseType.Location = New Point(266, 173)
      LbLicenseType.Name = "LbLicenseType"
      LbLicenseType.Size = New Size(306, 25)
      LbLicenseType.TabIndex = 7
      ' 
      ' LbExpirationDate
      ' 
      LbExpirationDate.BorderStyle = BorderStyle.FixedSingle
      LbExpirationDate.Location = New Point(266, 223)
      LbExpirationDate.Name = "LbExpirationDate"
      LbExpirationDate.Size = New Size(306, 25)
      LbExpirationDate.TabIndex = 8
      ' 
      ' LbMessage
      ' 
      LbMessage.BorderStyle = BorderStyle.FixedSingle
      LbMessage.Location = New Point(266, 273)
      LbMessage.Name = "LbMessage"
      LbMessage.Size = New Size(306, 25)
      LbMessage.TabIndex = 9
      ' 
      ' LbLicenseMessage
      ' 
      LbLicenseMessage.AutoSize = True
      LbLicenseMessage.Location = New Point(8, 23)
      LbLicenseMessage.Name = "LbLicenseMessage"
      LbLicenseMessage.Size = New Size(556, 20)
      LbLicenseMessage.TabIndex = 10
      LbLicenseMessage.Text = "Enter the Licensee Name and License Key that were provided to you by FenviNo LLC"
      ' 
      ' BtnValidate
      ' 
      BtnValidate.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
      BtnValidate.Location = New Point(432, 338)
      BtnValidate.Name = "BtnValidate"
      BtnValidate.Size = New Size(155, 32)
      BtnValidate.TabIndex = 11
      BtnValidate.Text = "Validate License"
      BtnValidate.UseVisualStyleBackColor = True
      ' 
      ' BtnClose
      ' 
      BtnClose.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
      BtnClose.Location = New Point(615, 338)
      BtnClose.Name = "BtnClose"
      BtnClose.Size = New Size(96, 32)
      BtnClose.TabIndex = 12
      BtnClose.Text = "Close"
      BtnClose.UseVisualStyleBackColor = True
      ' 
      ' GrbLicenseCheck
      ' 
      GrbLicenseCheck.Controls.Add(LbLicenseMessage)
      GrbLicenseCheck.Controls.Add(Label1)
      GrbLicenseCheck.Controls.Add(TbLicensee)
      GrbLicenseCheck.Controls.Add(Label2)
      GrbLicenseCheck.Controls.Add(LbMessage)
      GrbLicenseCheck.Controls.Add(TbLicenseKey)
      GrbLicenseCheck.Controls.Add(LbExpirationDate)
      GrbLicenseCheck.Controls.Add(Label3)
      GrbLicenseCheck.Controls.Add(LbLicenseType)
      GrbLicenseCheck.Controls.Add(Label4)
      GrbLicenseCheck.Controls.Add(Label5)
      GrbLicenseCheck.Location = New Point(14, 1)
      GrbLicenseCheck.Name = "GrbLicenseCheck"
      GrbLicenseCheck.Size = New Size(760, 320)
      GrbLicenseCheck.TabIndex = 13
      GrbLicenseCheck.TabStop = False
      ' 
      ' PanelLicenseCheck
      ' 
      AutoScaleMode = AutoScaleMode.None
      ClientSize = New Size(784, 409)
      Controls.Add(GrbLicenseCheck)
      Controls.Add(BtnClose)
      Controls.Add(BtnValidate)
      DoubleBuffered = True
      Font = New Font("Segoe UI", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
      FormBorderStyle = FormBorderStyle.FixedDialog
      Icon = CType(resources.GetObject("$this.Icon"), Icon)
      ImeMode = ImeMode.On
      Margin = New Padding(4)
      MaximizeBox = False
      MinimizeBox = False
      Name = "PanelLicenseCheck"
      ShowInTaskbar = False
      SizeGripStyle = SizeGripStyle.Hide
      StartPosition = FormStartPosition.CenterParent
      Text = "FenviNo License Validation"
      TopMost = True
      GrbLicenseCheck.ResumeLayout(False)
      GrbLicenseCheck.PerformLayout()
      ResumeLayout(False)
    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents TbLicensee As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TbLicenseKey As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents LbLicenseType As Label
    Friend WithEvents LbExpirationDate As Label
    Friend WithEvents LbMessage As Label
    Friend WithEvents LbLicenseMessage As Label
    Friend WithEvents BtnValidate As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents GrbLicenseCheck As GroupBox
End Class
