<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelLegalNotices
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
      Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(PanelLegalNotices))
      Label1 = New Label()
      LegalNoticesText = New TextBox()
      BtnYesAccept = New Button()
      SuspendLayout()
      ' 
      ' Label1
      ' 
      Label1.AutoSize = True
      Label1.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
      Label1.Location = New Point(12, 9)
      Label1.Name = "Label1"
      Label1.Size = New Size(103, 20)
      Label1.TabIndex = 11
      Label1.Text = "Legal Notices"
      ' 
      ' LegalNoticesText
      ' 
      LegalNoticesText.BorderStyle = BorderStyle.FixedSingle
      LegalNoticesText.Font = New Font("Segoe UI", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
      LegalNoticesText.Location = New Point(12, 49)
      LegalNoticesText.Multiline = True
      LegalNoticesText.Name = "LegalNoticesText"
      LegalNoticesText.ReadOnly = True
      LegalNoticesText.Size = New Size(600, 349)
      LegalNoticesText.TabIndex = 10
      LegalNoticesText.Text = "Legal Notices"
      ' 
      ' BtnYesAccept
      ' 
      BtnYesAccept.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
      BtnYesAccept.Location = New Point(497, 404)
      BtnYesAccept.Name = "BtnYesAccept"
      BtnYesAccept.Size = New Size(115, 41)
      BtnYesAccept.TabIndex = 9
      BtnYesAccept.Text = "Close"
      BtnYesAccept.UseVisualStyleBackColor = True
      ' 
      ' FenviNoLegalNotices
      ' 
      AutoScaleMode = AutoScaleMode.None
      ClientSize = New Size(639, 481)
      Controls.Add(Label1)
      Controls.Add(LegalNoticesText)
      Controls.Add(BtnYesAccept)
      DoubleBuffered = True
      Font = New Font("Segoe UI", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
      FormBorderStyle = FormBorderStyle.FixedDialog
      Icon = CType(resources.GetObject("$this.Icon"), Icon)
      MaximizeBox = False
      MaximumSize = New Size(816, 530)
      MinimizeBox = False
      MinimumSize = New Size(655, 510)
      Name = "FenviNoLegalNotices"
      SizeGripStyle = SizeGripStyle.Hide
      StartPosition = FormStartPosition.CenterScreen
      Text = "FenviNo"
      TopMost = True
      ResumeLayout(False)
      PerformLayout()
    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents LegalNoticesText As TextBox
    Friend WithEvents BtnYesAccept As Button
End Class
