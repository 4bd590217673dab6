<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sprites_HelixSegmented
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sprites_HelixSegmented))
        TableLayoutPanel1 = New TableLayoutPanel()
        PbHS010CWdownR = New PictureBox()
        PbHS010CWdownL = New PictureBox()
        PbHS010CWupR = New PictureBox()
        PbHS010CWupL = New PictureBox()
        PbHS009CWdownR = New PictureBox()
        PbHS009CWdownL = New PictureBox()
        PbHS009CWupR = New PictureBox()
        PbHS009CWupL = New PictureBox()
        PbHS008CWdownR = New PictureBox()
        PbHS008CWdownL = New PictureBox()
        PbHS008CWupR = New PictureBox()
        PbHS008CWupL = New PictureBox()
        PbHS007CWdownR = New PictureBox()
        PbHS007CWdownL = New PictureBox()
        PbHS007CWupR = New PictureBox()
        PbHS007CWupL = New PictureBox()
        PbHS006CWdownR = New PictureBox()
        PbHS006CWdownL = New PictureBox()
        PbHS006CWupR = New PictureBox()
        PbHS006CWupL = New PictureBox()
        PbHS005CWdownR = New PictureBox()
        PbHS005CWupR = New PictureBox()
        PbHS005CWupL = New PictureBox()
        PbHS005CWdownL = New PictureBox()
        PbHS001CWupL = New PictureBox()
        PbHS001CWupR = New PictureBox()
        PbHS001CWdownL = New PictureBox()
        PbHS001CWdownR = New PictureBox()
        PbHS002CWupL = New PictureBox()
        PbHS002CWupR = New PictureBox()
        PbHS002CWdownL = New PictureBox()
        PbHS002CWdownR = New PictureBox()
        PbHS003CWupL = New PictureBox()
        PbHS003CWupR = New PictureBox()
        PbHS003CWdownL = New PictureBox()
        PbHS003CWdownR = New PictureBox()
        PbHS004CWupL = New PictureBox()
        PbHS004CWupR = New PictureBox()
        PbHS004CWdownL = New PictureBox()
        PbHS004CWdownR = New PictureBox()
        TableLayoutPanel1.SuspendLayout()
        CType(PbHS010CWdownR, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS010CWdownL, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS010CWupR, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS010CWupL, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS009CWdownR, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS009CWdownL, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS009CWupR, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS009CWupL, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS008CWdownR, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS008CWdownL, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS008CWupR, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS008CWupL, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS007CWdownR, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS007CWdownL, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS007CWupR, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS007CWupL, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS006CWdownR, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS006CWdownL, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS006CWupR, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS006CWupL, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS005CWdownR, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS005CWupR, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS005CWupL, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS005CWdownL, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS001CWupL, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS001CWupR, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS001CWdownL, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS001CWdownR, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS002CWupL, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS002CWupR, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS002CWdownL, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS002CWdownR, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS003CWupL, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS003CWupR, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS003CWdownL, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS003CWdownR, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS004CWupL, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS004CWupR, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS004CWdownL, ComponentModel.ISupportInitialize).BeginInit()
        CType(PbHS004CWdownR, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' TableLayoutPanel1
        ' 
        TableLayoutPanel1.ColumnCount = 4
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25F))
        TableLayoutPanel1.Controls.Add(PbHS004CWdownR, 3, 9)
        TableLayoutPanel1.Controls.Add(PbHS004CWdownL, 2, 9)
        TableLayoutPanel1.Controls.Add(PbHS004CWupR, 1, 9)
        TableLayoutPanel1.Controls.Add(PbHS004CWupL, 0, 9)
        TableLayoutPanel1.Controls.Add(PbHS003CWdownR, 3, 8)
        TableLayoutPanel1.Controls.Add(PbHS003CWdownL, 2, 8)
        TableLayoutPanel1.Controls.Add(PbHS003CWupR, 1, 8)
        TableLayoutPanel1.Controls.Add(PbHS003CWupL, 0, 8)
        TableLayoutPanel1.Controls.Add(PbHS002CWdownR, 3, 7)
        TableLayoutPanel1.Controls.Add(PbHS002CWdownL, 2, 7)
        TableLayoutPanel1.Controls.Add(PbHS002CWupR, 1, 7)
        TableLayoutPanel1.Controls.Add(PbHS002CWupL, 0, 7)
        TableLayoutPanel1.Controls.Add(PbHS001CWdownR, 3, 6)
        TableLayoutPanel1.Controls.Add(PbHS001CWdownL, 2, 6)
        TableLayoutPanel1.Controls.Add(PbHS001CWupR, 1, 6)
        TableLayoutPanel1.Controls.Add(PbHS001CWupL, 0, 6)
        TableLayoutPanel1.Controls.Add(PbHS010CWdownR, 3, 5)
        TableLayoutPanel1.Controls.Add(PbHS010CWdownL, 2, 5)
        TableLayoutPanel1.Controls.Add(PbHS010CWupR, 1, 5)
        TableLayoutPanel1.Controls.Add(PbHS010CWupL, 0, 5)
        TableLayoutPanel1.Controls.Add(PbHS009CWdownR, 3, 4)
        TableLayoutPanel1.Controls.Add(PbHS009CWdownL, 2, 4)
        TableLayoutPanel1.Controls.Add(PbHS009CWupR, 1, 4)
        TableLayoutPanel1.Controls.Add(PbHS009CWupL, 0, 4)
        TableLayoutPanel1.Controls.Add(PbHS008CWdownR, 3, 3)
        TableLayoutPanel1.Controls.Add(PbHS008CWdownL, 2, 3)
        TableLayoutPanel1.Controls.Add(PbHS008CWupR, 1, 3)
        TableLayoutPanel1.Controls.Add(PbHS008CWupL, 0, 3)
        TableLayoutPanel1.Controls.Add(PbHS007CWdownR, 3, 2)
        TableLayoutPanel1.Controls.Add(PbHS007CWdownL, 2, 2)
        TableLayoutPanel1.Controls.Add(PbHS007CWupR, 1, 2)
        TableLayoutPanel1.Controls.Add(PbHS007CWupL, 0, 2)
        TableLayoutPanel1.Controls.Add(PbHS006CWdownR, 3, 1)
        TableLayoutPanel1.Controls.Add(PbHS006CWdownL, 2, 1)
        TableLayoutPanel1.Controls.Add(PbHS006CWupR, 1, 1)
        TableLayoutPanel1.Controls.Add(PbHS006CWupL, 0, 1)
        TableLayoutPanel1.Controls.Add(PbHS005CWdownR, 3, 0)
        TableLayoutPanel1.Controls.Add(PbHS005CWupR, 1, 0)
        TableLayoutPanel1.Controls.Add(PbHS005CWupL, 0, 0)
        TableLayoutPanel1.Controls.Add(PbHS005CWdownL, 2, 0)
        TableLayoutPanel1.Location = New Point(12, 12)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 10
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 10F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 10F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 10F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 10F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 10F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 10F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 10F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 10F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 10F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 10F))
        TableLayoutPanel1.Size = New Size(754, 803)
        TableLayoutPanel1.TabIndex = 0
        ' 
        ' PbHS010CWdownR
        ' 
        PbHS010CWdownR.BackgroundImage = CType(resources.GetObject("PbHS010CWdownR.BackgroundImage"), Image)
        PbHS010CWdownR.BackgroundImageLayout = ImageLayout.Zoom
        PbHS010CWdownR.Location = New Point(567, 403)
        PbHS010CWdownR.Name = "PbHS010CWdownR"
        PbHS010CWdownR.Size = New Size(141, 73)
        PbHS010CWdownR.TabIndex = 23
        PbHS010CWdownR.TabStop = False
        ' 
        ' PbHS010CWdownL
        ' 
        PbHS010CWdownL.BackgroundImage = CType(resources.GetObject("PbHS010CWdownL.BackgroundImage"), Image)
        PbHS010CWdownL.BackgroundImageLayout = ImageLayout.Zoom
        PbHS010CWdownL.Location = New Point(379, 403)
        PbHS010CWdownL.Name = "PbHS010CWdownL"
        PbHS010CWdownL.Size = New Size(141, 73)
        PbHS010CWdownL.TabIndex = 22
        PbHS010CWdownL.TabStop = False
        ' 
        ' PbHS010CWupR
        ' 
        PbHS010CWupR.BackgroundImage = CType(resources.GetObject("PbHS010CWupR.BackgroundImage"), Image)
        PbHS010CWupR.BackgroundImageLayout = ImageLayout.Zoom
        PbHS010CWupR.Location = New Point(191, 403)
        PbHS010CWupR.Name = "PbHS010CWupR"
        PbHS010CWupR.Size = New Size(141, 73)
        PbHS010CWupR.TabIndex = 21
        PbHS010CWupR.TabStop = False
        ' 
        ' PbHS010CWupL
        ' 
        PbHS010CWupL.BackgroundImage = CType(resources.GetObject("PbHS010CWupL.BackgroundImage"), Image)
        PbHS010CWupL.BackgroundImageLayout = ImageLayout.Zoom
        PbHS010CWupL.Location = New Point(3, 403)
        PbHS010CWupL.Name = "PbHS010CWupL"
        PbHS010CWupL.Size = New Size(141, 73)
        PbHS010CWupL.TabIndex = 20
        PbHS010CWupL.TabStop = False
        ' 
        ' PbHS009CWdownR
        ' 
        PbHS009CWdownR.BackgroundImage = CType(resources.GetObject("PbHS009CWdownR.BackgroundImage"), Image)
        PbHS009CWdownR.BackgroundImageLayout = ImageLayout.Zoom
        PbHS009CWdownR.Location = New Point(567, 323)
        PbHS009CWdownR.Name = "PbHS009CWdownR"
        PbHS009CWdownR.Size = New Size(141, 73)
        PbHS009CWdownR.TabIndex = 19
        PbHS009CWdownR.TabStop = False
        ' 
        ' PbHS009CWdownL
        ' 
        PbHS009CWdownL.BackgroundImage = CType(resources.GetObject("PbHS009CWdownL.BackgroundImage"), Image)
        PbHS009CWdownL.BackgroundImageLayout = ImageLayout.Zoom
        PbHS009CWdownL.Location = New Point(379, 323)
        PbHS009CWdownL.Name = "PbHS009CWdownL"
        PbHS009CWdownL.Size = New Size(141, 73)
        PbHS009CWdownL.TabIndex = 18
        PbHS009CWdownL.TabStop = False
        ' 
        ' PbHS009CWupR
        ' 
        PbHS009CWupR.BackgroundImage = CType(resources.GetObject("PbHS009CWupR.BackgroundImage"), Image)
        PbHS009CWupR.BackgroundImageLayout = ImageLayout.Zoom
        PbHS009CWupR.Location = New Point(191, 323)
        PbHS009CWupR.Name = "PbHS009CWupR"
        PbHS009CWupR.Size = New Size(141, 73)
        PbHS009CWupR.TabIndex = 17
        PbHS009CWupR.TabStop = False
        ' 
        ' PbHS009CWupL
        ' 
        PbHS009CWupL.BackgroundImage = CType(resources.GetObject("PbHS009CWupL.BackgroundImage"), Image)
        PbHS009CWupL.BackgroundImageLayout = ImageLayout.Zoom
        PbHS009CWupL.Location = New Point(3, 323)
        PbHS009CWupL.Name = "PbHS009CWupL"
        PbHS009CWupL.Size = New Size(141, 73)
        PbHS009CWupL.TabIndex = 16
        PbHS009CWupL.TabStop = False
        ' 
        ' PbHS008CWdownR
        ' 
        PbHS008CWdownR.BackgroundImage = CType(resources.GetObject("PbHS008CWdownR.BackgroundImage"), Image)
        PbHS008CWdownR.BackgroundImageLayout = ImageLayout.Zoom
        PbHS008CWdownR.Location = New Point(567, 243)
        PbHS008CWdownR.Name = "PbHS008CWdownR"
        PbHS008CWdownR.Size = New Size(141, 73)
        PbHS008CWdownR.TabIndex = 15
        PbHS008CWdownR.TabStop = False
        ' 
        ' PbHS008CWdownL
        ' 
        PbHS008CWdownL.BackgroundImage = CType(resources.GetObject("PbHS008CWdownL.BackgroundImage"), Image)
        PbHS008CWdownL.BackgroundImageLayout = ImageLayout.Zoom
        PbHS008CWdownL.Location = New Point(379, 243)
        PbHS008CWdownL.Name = "PbHS008CWdownL"
        PbHS008CWdownL.Size = New Size(141, 73)
        PbHS008CWdownL.TabIndex = 14
        PbHS008CWdownL.TabStop = False
        ' 
        ' PbHS008CWupR
        ' 
        PbHS008CWupR.BackgroundImage = CType(resources.GetObject("PbHS008CWupR.BackgroundImage"), Image)
        PbHS008CWupR.BackgroundImageLayout = ImageLayout.Zoom
        PbHS008CWupR.Location = New Point(191, 243)
        PbHS008CWupR.Name = "PbHS008CWupR"
        PbHS008CWupR.Size = New Size(141, 73)
        PbHS008CWupR.TabIndex = 13
        PbHS008CWupR.TabStop = False
        ' 
        ' PbHS008CWupL
        ' 
        PbHS008CWupL.BackgroundImage = CType(resources.GetObject("PbHS008CWupL.BackgroundImage"), Image)
        PbHS008CWupL.BackgroundImageLayout = ImageLayout.Zoom
        PbHS008CWupL.Location = New Point(3, 243)
        PbHS008CWupL.Name = "PbHS008CWupL"
        PbHS008CWupL.Size = New Size(141, 73)
        PbHS008CWupL.TabIndex = 12
        PbHS008CWupL.TabStop = False
        ' 
        ' PbHS007CWdownR
        ' 
        PbHS007CWdownR.BackgroundImage = CType(resources.GetObject("PbHS007CWdownR.BackgroundImage"), Image)
        PbHS007CWdownR.BackgroundImageLayout = ImageLayout.Zoom
        PbHS007CWdownR.Location = New Point(567, 163)
        PbHS007CWdownR.Name = "PbHS007CWdownR"
        PbHS007CWdownR.Size = New Size(141, 73)
        PbHS007CWdownR.TabIndex = 11
        PbHS007CWdownR.TabStop = False
        ' 
        ' PbHS007CWdownL
        ' 
        PbHS007CWdownL.BackgroundImage = CType(resources.GetObject("PbHS007CWdownL.BackgroundImage"), Image)
        PbHS007CWdownL.BackgroundImageLayout = ImageLayout.Zoom
        PbHS007CWdownL.Location = New Point(379, 163)
        PbHS007CWdownL.Name = "PbHS007CWdownL"
        PbHS007CWdownL.Size = New Size(141, 73)
        PbHS007CWdownL.TabIndex = 10
        PbHS007CWdownL.TabStop = False
        ' 
        ' PbHS007CWupR
        ' 
        PbHS007CWupR.BackgroundImage = CType(resources.GetObject("PbHS007CWupR.BackgroundImage"), Image)
        PbHS007CWupR.BackgroundImageLayout = ImageLayout.Zoom
        PbHS007CWupR.Location = New Point(191, 163)
        PbHS007CWupR.Name = "PbHS007CWupR"
        PbHS007CWupR.Size = New Size(141, 73)
        PbHS007CWupR.TabIndex = 9
        PbHS007CWupR.TabStop = False
        ' 
        ' PbHS007CWupL
        ' 
        PbHS007CWupL.BackgroundImage = CType(resources.GetObject("PbHS007CWupL.BackgroundImage"), Image)
        PbHS007CWupL.BackgroundImageLayout = ImageLayout.Zoom
        PbHS007CWupL.Location = New Point(3, 163)
        PbHS007CWupL.Name = "PbHS007CWupL"
        PbHS007CWupL.Size = New Size(141, 73)
        PbHS007CWupL.TabIndex = 8
        PbHS007CWupL.TabStop = False
        ' 
        ' PbHS006CWdownR
        ' 
        PbHS006CWdownR.BackgroundImage = CType(resources.GetObject("PbHS006CWdownR.BackgroundImage"), Image)
        PbHS006CWdownR.BackgroundImageLayout = ImageLayout.Zoom
        PbHS006CWdownR.Location = New Point(567, 83)
        PbHS006CWdownR.Name = "PbHS006CWdownR"
        PbHS006CWdownR.Size = New Size(141, 73)
        PbHS006CWdownR.TabIndex = 7
        PbHS006CWdownR.TabStop = False
        ' 
        ' PbHS006CWdownL
        ' 
        PbHS006CWdownL.BackgroundImage = CType(resources.GetObject("PbHS006CWdownL.BackgroundImage"), Image)
        PbHS006CWdownL.BackgroundImageLayout = ImageLayout.Zoom
        PbHS006CWdownL.Location = New Point(379, 83)
        PbHS006CWdownL.Name = "PbHS006CWdownL"
        PbHS006CWdownL.Size = New Size(141, 73)
        PbHS006CWdownL.TabIndex = 6
        PbHS006CWdownL.TabStop = False
        ' 
        ' PbHS006CWupR
        ' 
        PbHS006CWupR.BackgroundImage = CType(resources.GetObject("PbHS006CWupR.BackgroundImage"), Image)
        PbHS006CWupR.BackgroundImageLayout = ImageLayout.Zoom
        PbHS006CWupR.Location = New Point(191, 83)
        PbHS006CWupR.Name = "PbHS006CWupR"
        PbHS006CWupR.Size = New Size(141, 73)
        PbHS006CWupR.TabIndex = 5
        PbHS006CWupR.TabStop = False
        ' 
        ' PbHS006CWupL
        ' 
        PbHS006CWupL.BackgroundImage = CType(resources.GetObject("PbHS006CWupL.BackgroundImage"), Image)
        PbHS006CWupL.BackgroundImageLayout = ImageLayout.Zoom
        PbHS006CWupL.Location = New Point(3, 83)
        PbHS006CWupL.Name = "PbHS006CWupL"
        PbHS006CWupL.Size = New Size(141, 73)
        PbHS006CWupL.TabIndex = 4
        PbHS006CWupL.TabStop = False
        ' 
        ' PbHS005CWdownR
        ' 
        PbHS005CWdownR.BackgroundImage = CType(resources.GetObject("PbHS005CWdownR.BackgroundImage"), Image)
        PbHS005CWdownR.BackgroundImageLayout = ImageLayout.Zoom
        PbHS005CWdownR.Location = New Point(567, 3)
        PbHS005CWdownR.Name = "PbHS005CWdownR"
        PbHS005CWdownR.Size = New Size(141, 73)
        PbHS005CWdownR.TabIndex = 3
        PbHS005CWdownR.TabStop = False
        ' 
        ' PbHS005CWupR
        ' 
        PbHS005CWupR.BackgroundImage = CType(resources.GetObject("PbHS005CWupR.BackgroundImage"), Image)
        PbHS005CWupR.BackgroundImageLayout = ImageLayout.Zoom
        PbHS005CWupR.Location = New Point(191, 3)
        PbHS005CWupR.Name = "PbHS005CWupR"
        PbHS005CWupR.Size = New Size(141, 73)
        PbHS005CWupR.TabIndex = 2
        PbHS005CWupR.TabStop = False
        ' 
        ' PbHS005CWupL
        ' 
        PbHS005CWupL.BackgroundImage = CType(resources.GetObject("PbHS005CWupL.BackgroundImage"), Image)
        PbHS005CWupL.BackgroundImageLayout = ImageLayout.Zoom
        PbHS005CWupL.Location = New Point(3, 3)
        PbHS005CWupL.Name = "PbHS005CWupL"
        PbHS005CWupL.Size = New Size(141, 73)
        PbHS005CWupL.TabIndex = 1
        PbHS005CWupL.TabStop = False
        ' 
        ' PbHS005CWdownL
        ' 
        PbHS005CWdownL.BackgroundImage = CType(resources.GetObject("PbHS005CWdownL.BackgroundImage"), Image)
        PbHS005CWdownL.BackgroundImageLayout = ImageLayout.Zoom
        PbHS005CWdownL.Location = New Point(379, 3)
        PbHS005CWdownL.Name = "PbHS005CWdownL"
        PbHS005CWdownL.Size = New Size(141, 73)
        PbHS005CWdownL.TabIndex = 0
        PbHS005CWdownL.TabStop = False
        ' 
        ' PbHS001CWupL
        ' 
        PbHS001CWupL.BackgroundImage = CType(resources.GetObject("PbHS001CWupL.BackgroundImage"), Image)
        PbHS001CWupL.BackgroundImageLayout = ImageLayout.Zoom
        PbHS001CWupL.Location = New Point(3, 483)
        PbHS001CWupL.Name = "PbHS001CWupL"
        PbHS001CWupL.Size = New Size(141, 73)
        PbHS001CWupL.TabIndex = 24
        PbHS001CWupL.TabStop = False
        ' 
        ' PbHS001CWupR
        ' 
        PbHS001CWupR.BackgroundImage = CType(resources.GetObject("PbHS001CWupR.BackgroundImage"), Image)
        PbHS001CWupR.BackgroundImageLayout = ImageLayout.Zoom
        PbHS001CWupR.Location = New Point(191, 483)
        PbHS001CWupR.Name = "PbHS001CWupR"
        PbHS001CWupR.Size = New Size(141, 73)
        PbHS001CWupR.TabIndex = 25
        PbHS001CWupR.TabStop = False
        ' 
        ' PbHS001CWdownL
        ' 
        PbHS001CWdownL.BackgroundImage = CType(resources.GetObject("PbHS001CWdownL.BackgroundImage"), Image)
        PbHS001CWdownL.BackgroundImageLayout = ImageLayout.Zoom
        PbHS001CWdownL.Location = New Point(379, 483)
        PbHS001CWdownL.Name = "PbHS001CWdownL"
        PbHS001CWdownL.Size = New Size(141, 73)
        PbHS001CWdownL.TabIndex = 26
        PbHS001CWdownL.TabStop = False
        ' 
        ' PbHS001CWdownR
        ' 
        PbHS001CWdownR.BackgroundImage = CType(resources.GetObject("PbHS001CWdownR.BackgroundImage"), Image)
        PbHS001CWdownR.BackgroundImageLayout = ImageLayout.Zoom
        PbHS001CWdownR.Location = New Point(567, 483)
        PbHS001CWdownR.Name = "PbHS001CWdownR"
        PbHS001CWdownR.Size = New Size(141, 73)
        PbHS001CWdownR.TabIndex = 27
        PbHS001CWdownR.TabStop = False
        ' 
        ' PbHS002CWupL
        ' 
        PbHS002CWupL.BackgroundImage = CType(resources.GetObject("PbHS002CWupL.BackgroundImage"), Image)
        PbHS002CWupL.BackgroundImageLayout = ImageLayout.Zoom
        PbHS002CWupL.Location = New Point(3, 563)
        PbHS002CWupL.Name = "PbHS002CWupL"
        PbHS002CWupL.Size = New Size(141, 73)
        PbHS002CWupL.TabIndex = 28
        PbHS002CWupL.TabStop = False
        ' 
        ' PbHS002CWupR
        ' 
        PbHS002CWupR.BackgroundImage = CType(resources.GetObject("PbHS002CWupR.BackgroundImage"), Image)
        PbHS002CWupR.BackgroundImageLayout = ImageLayout.Zoom
        PbHS002CWupR.Location = New Point(191, 563)
        PbHS002CWupR.Name = "PbHS002CWupR"
        PbHS002CWupR.Size = New Size(141, 73)
        PbHS002CWupR.TabIndex = 29
        PbHS002CWupR.TabStop = False
        ' 
        ' PbHS002CWdownL
        ' 
        PbHS002CWdownL.BackgroundImage = CType(resources.GetObject("PbHS002CWdownL.BackgroundImage"), Image)
        PbHS002CWdownL.BackgroundImageLayout = ImageLayout.Zoom
        PbHS002CWdownL.Location = New Point(379, 563)
        PbHS002CWdownL.Name = "PbHS002CWdownL"
        PbHS002CWdownL.Size = New Size(141, 73)
        PbHS002CWdownL.TabIndex = 30
        PbHS002CWdownL.TabStop = False
        ' 
        ' PbHS002CWdownR
        ' 
        PbHS002CWdownR.BackgroundImage = CType(resources.GetObject("PbHS002CWdownR.BackgroundImage"), Image)
        PbHS002CWdownR.BackgroundImageLayout = ImageLayout.Zoom
        PbHS002CWdownR.Location = New Point(567, 563)
        PbHS002CWdownR.Name = "PbHS002CWdownR"
        PbHS002CWdownR.Size = New Size(141, 73)
        PbHS002CWdownR.TabIndex = 31
        PbHS002CWdownR.TabStop = False
        ' 
        ' PbHS003CWupL
        ' 
        PbHS003CWupL.BackgroundImage = CType(resources.GetObject("PbHS003CWupL.BackgroundImage"), Image)
        PbHS003CWupL.BackgroundImageLayout = ImageLayout.Zoom
        PbHS003CWupL.Location = New Point(3, 643)
        PbHS003CWupL.Name = "PbHS003CWupL"
        PbHS003CWupL.Size = New Size(141, 73)
        PbHS003CWupL.TabIndex = 32
        PbHS003CWupL.TabStop = False
        ' 
        ' PbHS003CWupR
        ' 
        PbHS003CWupR.BackgroundImage = CType(resources.GetObject("PbHS003CWupR.BackgroundImage"), Image)
        PbHS003CWupR.BackgroundImageLayout = ImageLayout.Zoom
        PbHS003CWupR.Location = New Point(191, 643)
        PbHS003CWupR.Name = "PbHS003CWupR"
        PbHS003CWupR.Size = New Size(141, 73)
        PbHS003CWupR.TabIndex = 33
        PbHS003CWupR.TabStop = False
        ' 
        ' PbHS003CWdownL
        ' 
        PbHS003CWdownL.BackgroundImage = CType(resources.GetObject("PbHS003CWdownL.BackgroundImage"), Image)
        PbHS003CWdownL.BackgroundImageLayout = ImageLayout.Zoom
        PbHS003CWdownL.Location = New Point(379, 643)
        PbHS003CWdownL.Name = "PbHS003CWdownL"
        PbHS003CWdownL.Size = New Size(141, 73)
        PbHS003CWdownL.TabIndex = 34
        PbHS003CWdownL.TabStop = False
        ' 
        ' PbHS003CWdownR
        ' 
        PbHS003CWdownR.BackgroundImage = CType(resources.GetObject("PbHS003CWdownR.BackgroundImage"), Image)
        PbHS003CWdownR.BackgroundImageLayout = ImageLayout.Zoom
        PbHS003CWdownR.Location = New Point(567, 643)
        PbHS003CWdownR.Name = "PbHS003CWdownR"
        PbHS003CWdownR.Size = New Size(141, 73)
        PbHS003CWdownR.TabIndex = 35
        PbHS003CWdownR.TabStop = False
        ' 
        ' PbHS004CWupL
        ' 
        PbHS004CWupL.BackgroundImage = CType(resources.GetObject("PbHS004CWupL.BackgroundImage"), Image)
        PbHS004CWupL.BackgroundImageLayout = ImageLayout.Zoom
        PbHS004CWupL.Location = New Point(3, 723)
        PbHS004CWupL.Name = "PbHS004CWupL"
        PbHS004CWupL.Size = New Size(141, 73)
        PbHS004CWupL.TabIndex = 36
        PbHS004CWupL.TabStop = False
        ' 
        ' PbHS004CWupR
        ' 
        PbHS004CWupR.BackgroundImage = CType(resources.GetObject("PbHS004CWupR.BackgroundImage"), Image)
        PbHS004CWupR.BackgroundImageLayout = ImageLayout.Zoom
        PbHS004CWupR.Location = New Point(191, 723)
        PbHS004CWupR.Name = "PbHS004CWupR"
        PbHS004CWupR.Size = New Size(141, 73)
        PbHS004CWupR.TabIndex = 37
        PbHS004CWupR.TabStop = False
        ' 
        ' PbHS004CWdownL
        ' 
        PbHS004CWdownL.BackgroundImage = CType(resources.GetObject("PbHS004CWdownL.BackgroundImage"), Image)
        PbHS004CWdownL.BackgroundImageLayout = ImageLayout.Zoom
        PbHS004CWdownL.Location = New Point(379, 723)
        PbHS004CWdownL.Name = "PbHS004CWdownL"
        PbHS004CWdownL.Size = New Size(141, 73)
        PbHS004CWdownL.TabIndex = 38
        PbHS004CWdownL.TabStop = False
        ' 
        ' PbHS004CWdownR
        ' 
        PbHS004CWdownR.BackgroundImage = CType(resources.GetObject("PbHS004CWdownR.BackgroundImage"), Image)
        PbHS004CWdownR.BackgroundImageLayout = ImageLayout.Zoom
        PbHS004CWdownR.Location = New Point(567, 723)
        PbHS004CWdownR.Name = "PbHS004CWdownR"
        PbHS004CWdownR.Size = New Size(141, 73)
        PbHS004CWdownR.TabIndex = 39
        PbHS004CWdownR.TabStop = False
        ' 
        ' Sprites_HelixSegmented
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 815)
        Controls.Add(TableLayoutPanel1)
        Name = "Sprites_HelixSegmented"
        Text = "Sprites_HelixSegmented"
        TableLayoutPanel1.ResumeLayout(False)
        CType(PbHS010CWdownR, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS010CWdownL, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS010CWupR, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS010CWupL, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS009CWdownR, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS009CWdownL, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS009CWupR, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS009CWupL, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS008CWdownR, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS008CWdownL, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS008CWupR, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS008CWupL, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS007CWdownR, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS007CWdownL, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS007CWupR, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS007CWupL, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS006CWdownR, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS006CWdownL, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS006CWupR, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS006CWupL, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS005CWdownR, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS005CWupR, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS005CWupL, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS005CWdownL, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS001CWupL, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS001CWupR, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS001CWdownL, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS001CWdownR, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS002CWupL, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS002CWupR, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS002CWdownL, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS002CWdownR, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS003CWupL, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS003CWupR, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS003CWdownL, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS003CWdownR, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS004CWupL, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS004CWupR, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS004CWdownL, ComponentModel.ISupportInitialize).EndInit()
        CType(PbHS004CWdownR, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PbHS005CWdownR As PictureBox
    Friend WithEvents PbHS005CWupR As PictureBox
    Friend WithEvents PbHS005CWupL As PictureBox
    Friend WithEvents PbHS005CWdownL As PictureBox
    Friend WithEvents PbHS009CWdownR As PictureBox
    Friend WithEvents PbHS009CWdownL As PictureBox
    Friend WithEvents PbHS009CWupR As PictureBox
    Friend WithEvents PbHS009CWupL As PictureBox
    Friend WithEvents PbHS008CWdownR As PictureBox
    Friend WithEvents PbHS008CWdownL As PictureBox
    Friend WithEvents PbHS008CWupR As PictureBox
    Friend WithEvents PbHS008CWupL As PictureBox
    Friend WithEvents PbHS007CWdownR As PictureBox
    Friend WithEvents PbHS007CWdownL As PictureBox
    Friend WithEvents PbHS007CWupR As PictureBox
    Friend WithEvents PbHS007CWupL As PictureBox
    Friend WithEvents PbHS006CWdownR As PictureBox
    Friend WithEvents PbHS006CWdownL As PictureBox
    Friend WithEvents PbHS006CWupR As PictureBox
    Friend WithEvents PbHS006CWupL As PictureBox
    Friend WithEvents PbHS010CWdownR As PictureBox
    Friend WithEvents PbHS010CWdownL As PictureBox
    Friend WithEvents PbHS010CWupR As PictureBox
    Friend WithEvents PbHS010CWupL As PictureBox
    Friend WithEvents PbHS001CWupL As PictureBox
    Friend WithEvents PbHS004CWdownR As PictureBox
    Friend WithEvents PbHS004CWdownL As PictureBox
    Friend WithEvents PbHS004CWupR As PictureBox
    Friend WithEvents PbHS004CWupL As PictureBox
    Friend WithEvents PbHS003CWdownR As PictureBox
    Friend WithEvents PbHS003CWdownL As PictureBox
    Friend WithEvents PbHS003CWupR As PictureBox
    Friend WithEvents PbHS003CWupL As PictureBox
    Friend WithEvents PbHS002CWdownR As PictureBox
    Friend WithEvents PbHS002CWdownL As PictureBox
    Friend WithEvents PbHS002CWupR As PictureBox
    Friend WithEvents PbHS002CWupL As PictureBox
    Friend WithEvents PbHS001CWdownR As PictureBox
    Friend WithEvents PbHS001CWdownL As PictureBox
    Friend WithEvents PbHS001CWupR As PictureBox
End Class
