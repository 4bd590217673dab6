<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PanelLicensing
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(PanelLicensing))
        BtnYesAccept = New Button()
        BtnNotAccept = New Button()
        LicenseText = New TextBox()
        Label1 = New Label()
        SuspendLayout()
        ' 
        ' BtnYesAccept
        ' 
        BtnYesAccept.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        BtnYesAccept.Location = New Point(422, 610)
        BtnYesAccept.Name = "BtnYesAccept"
        BtnYesAccept.Size = New Size(366, 41)
        BtnYesAccept.TabIndex = 4
        BtnYesAccept.Text = "Accepting License Agreement. Continue"
        BtnYesAccept.UseVisualStyleBackColor = True
        ' 
        ' BtnNotAccept
        ' 
        BtnNotAccept.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        BtnNotAccept.Location = New Point(34, 610)
        BtnNotAccept.Name = "BtnNotAccept"
        BtnNotAccept.Size = New Size(366, 43)
        BtnNotAccept.TabIndex = 3
        BtnNotAccept.Text = "Not accepting License Agreement.  Exit"
        BtnNotAccept.UseVisualStyleBackColor = True
        ' 
        ' LicenseText
        ' 
        LicenseText.BorderStyle = BorderStyle.FixedSingle
        LicenseText.Font = New Font("Segoe UI", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LicenseText.Location = New Point(12, 39)
        LicenseText.Multiline = True
        LicenseText.Name = "LicenseText"
        LicenseText.ReadOnly = True
        LicenseText.Size = New Size(800, 565)
        LicenseText.TabIndex = 6
        LicenseText.Text = "DISCLAIMER OF WARRANTY"
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label1.Location = New Point(12, 10)
        Label1.Name = "Label1"
        Label1.Size = New Size(214, 20)
        Label1.TabIndex = 7
        Label1.Text = "Clickwrap License Agreement"
        ' 
        ' PanelLicensing
        ' 
        AutoScaleMode = AutoScaleMode.None
        ClientSize = New Size(824, 691)
        ControlBox = False
        Controls.Add(Label1)
        Controls.Add(LicenseText)
        Controls.Add(BtnYesAccept)
        Controls.Add(BtnNotAccept)
        DoubleBuffered = True
        Font = New Font("Segoe UI", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        FormBorderStyle = FormBorderStyle.FixedDialog
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        ImeMode = ImeMode.On
        MaximizeBox = False
        MaximumSize = New Size(840, 730)
        MinimizeBox = False
        MinimumSize = New Size(816, 710)
        Name = "PanelLicensing"
        ShowInTaskbar = False
        SizeGripStyle = SizeGripStyle.Hide
        StartPosition = FormStartPosition.CenterParent
        Text = "FenviNo"
        TopMost = True
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents BtnYesAccept As Button
    Friend WithEvents BtnNotAccept As Button
    Friend WithEvents LicenseText As TextBox
    Friend WithEvents Label1 As Label
End Class
