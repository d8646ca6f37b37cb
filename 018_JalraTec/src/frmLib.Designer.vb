<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLib
#Region "Code généré par le Concepteur Windows Form "
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLib))
        Me.picIconSmallRestartDaemon = New System.Windows.Forms.PictureBox
        Me.picIconRestartDaemon = New System.Windows.Forms.PictureBox
        Me.picIconSmallStopDaemon = New System.Windows.Forms.PictureBox
        Me.picIconStopDaemon = New System.Windows.Forms.PictureBox
        Me.picWorkflowSmall = New System.Windows.Forms.PictureBox
        Me.picWorkflowLarge = New System.Windows.Forms.PictureBox
        Me.picFileSmall = New System.Windows.Forms.PictureBox
        Me.picFileLarge = New System.Windows.Forms.PictureBox
        Me.picDatabaseSmall = New System.Windows.Forms.PictureBox
        Me.picDatabaseLarge = New System.Windows.Forms.PictureBox
        Me.picWindowsSmall = New System.Windows.Forms.PictureBox
        Me.picWindowsLarge = New System.Windows.Forms.PictureBox
        Me.picToolsSmall = New System.Windows.Forms.PictureBox
        Me.picToolsLarge = New System.Windows.Forms.PictureBox
        Me.picNetworkSmall = New System.Windows.Forms.PictureBox
        Me.picNetworkLarge = New System.Windows.Forms.PictureBox
        Me.picFTPsmall = New System.Windows.Forms.PictureBox
        Me.picFTPlarge = New System.Windows.Forms.PictureBox
        Me.picMailSmall = New System.Windows.Forms.PictureBox
        Me.picMailLarge = New System.Windows.Forms.PictureBox
        Me.picsFTPsmall = New System.Windows.Forms.PictureBox
        Me.picsFTPlarge = New System.Windows.Forms.PictureBox
        Me.picUserDefSmall = New System.Windows.Forms.PictureBox
        Me.picUserDefLarge = New System.Windows.Forms.PictureBox
        Me.picPluginLibrarySmall = New System.Windows.Forms.PictureBox
        Me.picPluginLibraryLarge = New System.Windows.Forms.PictureBox
        Me.picWorkflowStartSmall = New System.Windows.Forms.PictureBox
        Me.picWorkflowStartLarge = New System.Windows.Forms.PictureBox
        Me.picMissingSmall = New System.Windows.Forms.PictureBox
        Me.picMissingLarge = New System.Windows.Forms.PictureBox
        Me.picServiceStart = New System.Windows.Forms.PictureBox
        Me.picServiceStop = New System.Windows.Forms.PictureBox
        Me.picServiceRefresh = New System.Windows.Forms.PictureBox
        Me.picLock = New System.Windows.Forms.PictureBox
        Me.picShadow = New System.Windows.Forms.PictureBox
        Me.picServiceError = New System.Windows.Forms.PictureBox
        Me.picFull = New System.Windows.Forms.PictureBox
        Me.picLite = New System.Windows.Forms.PictureBox
        Me.picADsmall = New System.Windows.Forms.PictureBox
        Me.picADlarge = New System.Windows.Forms.PictureBox
        CType(Me.picIconSmallRestartDaemon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIconRestartDaemon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIconSmallStopDaemon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIconStopDaemon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWorkflowSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWorkflowLarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFileSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFileLarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDatabaseSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDatabaseLarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWindowsSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWindowsLarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picToolsSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picToolsLarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNetworkSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNetworkLarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFTPsmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFTPlarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMailSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMailLarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picsFTPsmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picsFTPlarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUserDefSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUserDefLarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPluginLibrarySmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPluginLibraryLarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWorkflowStartSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWorkflowStartLarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMissingSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMissingLarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picServiceStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picServiceStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picServiceRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picShadow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picServiceError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFull, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picADsmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picADlarge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picIconSmallRestartDaemon
        '
        Me.picIconSmallRestartDaemon.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmallRestartDaemon.Image = CType(resources.GetObject("picIconSmallRestartDaemon.Image"), System.Drawing.Image)
        Me.picIconSmallRestartDaemon.Location = New System.Drawing.Point(110, 12)
        Me.picIconSmallRestartDaemon.Name = "picIconSmallRestartDaemon"
        Me.picIconSmallRestartDaemon.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmallRestartDaemon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmallRestartDaemon.TabIndex = 72
        Me.picIconSmallRestartDaemon.TabStop = False
        Me.picIconSmallRestartDaemon.Visible = False
        '
        'picIconRestartDaemon
        '
        Me.picIconRestartDaemon.BackColor = System.Drawing.Color.Transparent
        Me.picIconRestartDaemon.Image = CType(resources.GetObject("picIconRestartDaemon.Image"), System.Drawing.Image)
        Me.picIconRestartDaemon.Location = New System.Drawing.Point(72, 12)
        Me.picIconRestartDaemon.Name = "picIconRestartDaemon"
        Me.picIconRestartDaemon.Size = New System.Drawing.Size(32, 32)
        Me.picIconRestartDaemon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconRestartDaemon.TabIndex = 71
        Me.picIconRestartDaemon.TabStop = False
        '
        'picIconSmallStopDaemon
        '
        Me.picIconSmallStopDaemon.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmallStopDaemon.Image = CType(resources.GetObject("picIconSmallStopDaemon.Image"), System.Drawing.Image)
        Me.picIconSmallStopDaemon.Location = New System.Drawing.Point(170, 12)
        Me.picIconSmallStopDaemon.Name = "picIconSmallStopDaemon"
        Me.picIconSmallStopDaemon.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmallStopDaemon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmallStopDaemon.TabIndex = 74
        Me.picIconSmallStopDaemon.TabStop = False
        Me.picIconSmallStopDaemon.Visible = False
        '
        'picIconStopDaemon
        '
        Me.picIconStopDaemon.BackColor = System.Drawing.Color.Transparent
        Me.picIconStopDaemon.Image = CType(resources.GetObject("picIconStopDaemon.Image"), System.Drawing.Image)
        Me.picIconStopDaemon.Location = New System.Drawing.Point(132, 12)
        Me.picIconStopDaemon.Name = "picIconStopDaemon"
        Me.picIconStopDaemon.Size = New System.Drawing.Size(32, 32)
        Me.picIconStopDaemon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconStopDaemon.TabIndex = 73
        Me.picIconStopDaemon.TabStop = False
        '
        'picWorkflowSmall
        '
        Me.picWorkflowSmall.BackColor = System.Drawing.Color.Transparent
        Me.picWorkflowSmall.Image = CType(resources.GetObject("picWorkflowSmall.Image"), System.Drawing.Image)
        Me.picWorkflowSmall.Location = New System.Drawing.Point(50, 108)
        Me.picWorkflowSmall.Name = "picWorkflowSmall"
        Me.picWorkflowSmall.Size = New System.Drawing.Size(16, 16)
        Me.picWorkflowSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWorkflowSmall.TabIndex = 76
        Me.picWorkflowSmall.TabStop = False
        Me.picWorkflowSmall.Visible = False
        '
        'picWorkflowLarge
        '
        Me.picWorkflowLarge.BackColor = System.Drawing.Color.Transparent
        Me.picWorkflowLarge.Image = CType(resources.GetObject("picWorkflowLarge.Image"), System.Drawing.Image)
        Me.picWorkflowLarge.Location = New System.Drawing.Point(12, 108)
        Me.picWorkflowLarge.Name = "picWorkflowLarge"
        Me.picWorkflowLarge.Size = New System.Drawing.Size(32, 32)
        Me.picWorkflowLarge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWorkflowLarge.TabIndex = 75
        Me.picWorkflowLarge.TabStop = False
        '
        'picFileSmall
        '
        Me.picFileSmall.BackColor = System.Drawing.Color.Transparent
        Me.picFileSmall.Image = CType(resources.GetObject("picFileSmall.Image"), System.Drawing.Image)
        Me.picFileSmall.Location = New System.Drawing.Point(110, 108)
        Me.picFileSmall.Name = "picFileSmall"
        Me.picFileSmall.Size = New System.Drawing.Size(16, 16)
        Me.picFileSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFileSmall.TabIndex = 78
        Me.picFileSmall.TabStop = False
        Me.picFileSmall.Visible = False
        '
        'picFileLarge
        '
        Me.picFileLarge.BackColor = System.Drawing.Color.Transparent
        Me.picFileLarge.Image = CType(resources.GetObject("picFileLarge.Image"), System.Drawing.Image)
        Me.picFileLarge.Location = New System.Drawing.Point(72, 108)
        Me.picFileLarge.Name = "picFileLarge"
        Me.picFileLarge.Size = New System.Drawing.Size(32, 32)
        Me.picFileLarge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFileLarge.TabIndex = 77
        Me.picFileLarge.TabStop = False
        '
        'picDatabaseSmall
        '
        Me.picDatabaseSmall.BackColor = System.Drawing.Color.Transparent
        Me.picDatabaseSmall.Image = CType(resources.GetObject("picDatabaseSmall.Image"), System.Drawing.Image)
        Me.picDatabaseSmall.Location = New System.Drawing.Point(170, 108)
        Me.picDatabaseSmall.Name = "picDatabaseSmall"
        Me.picDatabaseSmall.Size = New System.Drawing.Size(16, 16)
        Me.picDatabaseSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDatabaseSmall.TabIndex = 80
        Me.picDatabaseSmall.TabStop = False
        Me.picDatabaseSmall.Visible = False
        '
        'picDatabaseLarge
        '
        Me.picDatabaseLarge.BackColor = System.Drawing.Color.Transparent
        Me.picDatabaseLarge.Image = CType(resources.GetObject("picDatabaseLarge.Image"), System.Drawing.Image)
        Me.picDatabaseLarge.Location = New System.Drawing.Point(132, 108)
        Me.picDatabaseLarge.Name = "picDatabaseLarge"
        Me.picDatabaseLarge.Size = New System.Drawing.Size(32, 32)
        Me.picDatabaseLarge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDatabaseLarge.TabIndex = 79
        Me.picDatabaseLarge.TabStop = False
        '
        'picWindowsSmall
        '
        Me.picWindowsSmall.BackColor = System.Drawing.Color.Transparent
        Me.picWindowsSmall.Image = CType(resources.GetObject("picWindowsSmall.Image"), System.Drawing.Image)
        Me.picWindowsSmall.Location = New System.Drawing.Point(230, 108)
        Me.picWindowsSmall.Name = "picWindowsSmall"
        Me.picWindowsSmall.Size = New System.Drawing.Size(16, 16)
        Me.picWindowsSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWindowsSmall.TabIndex = 82
        Me.picWindowsSmall.TabStop = False
        Me.picWindowsSmall.Visible = False
        '
        'picWindowsLarge
        '
        Me.picWindowsLarge.BackColor = System.Drawing.Color.Transparent
        Me.picWindowsLarge.Image = CType(resources.GetObject("picWindowsLarge.Image"), System.Drawing.Image)
        Me.picWindowsLarge.Location = New System.Drawing.Point(192, 108)
        Me.picWindowsLarge.Name = "picWindowsLarge"
        Me.picWindowsLarge.Size = New System.Drawing.Size(32, 32)
        Me.picWindowsLarge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWindowsLarge.TabIndex = 81
        Me.picWindowsLarge.TabStop = False
        '
        'picToolsSmall
        '
        Me.picToolsSmall.BackColor = System.Drawing.Color.Transparent
        Me.picToolsSmall.Image = CType(resources.GetObject("picToolsSmall.Image"), System.Drawing.Image)
        Me.picToolsSmall.Location = New System.Drawing.Point(290, 108)
        Me.picToolsSmall.Name = "picToolsSmall"
        Me.picToolsSmall.Size = New System.Drawing.Size(16, 16)
        Me.picToolsSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picToolsSmall.TabIndex = 84
        Me.picToolsSmall.TabStop = False
        Me.picToolsSmall.Visible = False
        '
        'picToolsLarge
        '
        Me.picToolsLarge.BackColor = System.Drawing.Color.Transparent
        Me.picToolsLarge.Image = CType(resources.GetObject("picToolsLarge.Image"), System.Drawing.Image)
        Me.picToolsLarge.Location = New System.Drawing.Point(252, 108)
        Me.picToolsLarge.Name = "picToolsLarge"
        Me.picToolsLarge.Size = New System.Drawing.Size(32, 32)
        Me.picToolsLarge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picToolsLarge.TabIndex = 83
        Me.picToolsLarge.TabStop = False
        '
        'picNetworkSmall
        '
        Me.picNetworkSmall.BackColor = System.Drawing.Color.Transparent
        Me.picNetworkSmall.Image = CType(resources.GetObject("picNetworkSmall.Image"), System.Drawing.Image)
        Me.picNetworkSmall.Location = New System.Drawing.Point(350, 108)
        Me.picNetworkSmall.Name = "picNetworkSmall"
        Me.picNetworkSmall.Size = New System.Drawing.Size(16, 16)
        Me.picNetworkSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNetworkSmall.TabIndex = 86
        Me.picNetworkSmall.TabStop = False
        Me.picNetworkSmall.Visible = False
        '
        'picNetworkLarge
        '
        Me.picNetworkLarge.BackColor = System.Drawing.Color.Transparent
        Me.picNetworkLarge.Image = CType(resources.GetObject("picNetworkLarge.Image"), System.Drawing.Image)
        Me.picNetworkLarge.Location = New System.Drawing.Point(312, 108)
        Me.picNetworkLarge.Name = "picNetworkLarge"
        Me.picNetworkLarge.Size = New System.Drawing.Size(32, 32)
        Me.picNetworkLarge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNetworkLarge.TabIndex = 85
        Me.picNetworkLarge.TabStop = False
        '
        'picFTPsmall
        '
        Me.picFTPsmall.BackColor = System.Drawing.Color.Transparent
        Me.picFTPsmall.Image = CType(resources.GetObject("picFTPsmall.Image"), System.Drawing.Image)
        Me.picFTPsmall.Location = New System.Drawing.Point(50, 160)
        Me.picFTPsmall.Name = "picFTPsmall"
        Me.picFTPsmall.Size = New System.Drawing.Size(16, 16)
        Me.picFTPsmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFTPsmall.TabIndex = 88
        Me.picFTPsmall.TabStop = False
        Me.picFTPsmall.Visible = False
        '
        'picFTPlarge
        '
        Me.picFTPlarge.BackColor = System.Drawing.Color.Transparent
        Me.picFTPlarge.Image = CType(resources.GetObject("picFTPlarge.Image"), System.Drawing.Image)
        Me.picFTPlarge.Location = New System.Drawing.Point(12, 160)
        Me.picFTPlarge.Name = "picFTPlarge"
        Me.picFTPlarge.Size = New System.Drawing.Size(32, 32)
        Me.picFTPlarge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFTPlarge.TabIndex = 87
        Me.picFTPlarge.TabStop = False
        '
        'picMailSmall
        '
        Me.picMailSmall.BackColor = System.Drawing.Color.Transparent
        Me.picMailSmall.Image = CType(resources.GetObject("picMailSmall.Image"), System.Drawing.Image)
        Me.picMailSmall.Location = New System.Drawing.Point(110, 160)
        Me.picMailSmall.Name = "picMailSmall"
        Me.picMailSmall.Size = New System.Drawing.Size(16, 16)
        Me.picMailSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMailSmall.TabIndex = 90
        Me.picMailSmall.TabStop = False
        Me.picMailSmall.Visible = False
        '
        'picMailLarge
        '
        Me.picMailLarge.BackColor = System.Drawing.Color.Transparent
        Me.picMailLarge.Image = CType(resources.GetObject("picMailLarge.Image"), System.Drawing.Image)
        Me.picMailLarge.Location = New System.Drawing.Point(72, 160)
        Me.picMailLarge.Name = "picMailLarge"
        Me.picMailLarge.Size = New System.Drawing.Size(32, 32)
        Me.picMailLarge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMailLarge.TabIndex = 89
        Me.picMailLarge.TabStop = False
        '
        'picsFTPsmall
        '
        Me.picsFTPsmall.BackColor = System.Drawing.Color.Transparent
        Me.picsFTPsmall.Image = CType(resources.GetObject("picsFTPsmall.Image"), System.Drawing.Image)
        Me.picsFTPsmall.Location = New System.Drawing.Point(170, 160)
        Me.picsFTPsmall.Name = "picsFTPsmall"
        Me.picsFTPsmall.Size = New System.Drawing.Size(16, 16)
        Me.picsFTPsmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picsFTPsmall.TabIndex = 92
        Me.picsFTPsmall.TabStop = False
        Me.picsFTPsmall.Visible = False
        '
        'picsFTPlarge
        '
        Me.picsFTPlarge.BackColor = System.Drawing.Color.Transparent
        Me.picsFTPlarge.Image = CType(resources.GetObject("picsFTPlarge.Image"), System.Drawing.Image)
        Me.picsFTPlarge.Location = New System.Drawing.Point(132, 160)
        Me.picsFTPlarge.Name = "picsFTPlarge"
        Me.picsFTPlarge.Size = New System.Drawing.Size(32, 32)
        Me.picsFTPlarge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picsFTPlarge.TabIndex = 91
        Me.picsFTPlarge.TabStop = False
        '
        'picUserDefSmall
        '
        Me.picUserDefSmall.BackColor = System.Drawing.Color.Transparent
        Me.picUserDefSmall.Image = CType(resources.GetObject("picUserDefSmall.Image"), System.Drawing.Image)
        Me.picUserDefSmall.Location = New System.Drawing.Point(230, 160)
        Me.picUserDefSmall.Name = "picUserDefSmall"
        Me.picUserDefSmall.Size = New System.Drawing.Size(16, 16)
        Me.picUserDefSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUserDefSmall.TabIndex = 94
        Me.picUserDefSmall.TabStop = False
        Me.picUserDefSmall.Visible = False
        '
        'picUserDefLarge
        '
        Me.picUserDefLarge.BackColor = System.Drawing.Color.Transparent
        Me.picUserDefLarge.Image = CType(resources.GetObject("picUserDefLarge.Image"), System.Drawing.Image)
        Me.picUserDefLarge.Location = New System.Drawing.Point(192, 160)
        Me.picUserDefLarge.Name = "picUserDefLarge"
        Me.picUserDefLarge.Size = New System.Drawing.Size(32, 32)
        Me.picUserDefLarge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUserDefLarge.TabIndex = 93
        Me.picUserDefLarge.TabStop = False
        '
        'picPluginLibrarySmall
        '
        Me.picPluginLibrarySmall.BackColor = System.Drawing.Color.Transparent
        Me.picPluginLibrarySmall.Image = CType(resources.GetObject("picPluginLibrarySmall.Image"), System.Drawing.Image)
        Me.picPluginLibrarySmall.Location = New System.Drawing.Point(50, 234)
        Me.picPluginLibrarySmall.Name = "picPluginLibrarySmall"
        Me.picPluginLibrarySmall.Size = New System.Drawing.Size(16, 16)
        Me.picPluginLibrarySmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPluginLibrarySmall.TabIndex = 96
        Me.picPluginLibrarySmall.TabStop = False
        Me.picPluginLibrarySmall.Visible = False
        '
        'picPluginLibraryLarge
        '
        Me.picPluginLibraryLarge.BackColor = System.Drawing.Color.Transparent
        Me.picPluginLibraryLarge.Image = CType(resources.GetObject("picPluginLibraryLarge.Image"), System.Drawing.Image)
        Me.picPluginLibraryLarge.Location = New System.Drawing.Point(12, 234)
        Me.picPluginLibraryLarge.Name = "picPluginLibraryLarge"
        Me.picPluginLibraryLarge.Size = New System.Drawing.Size(32, 32)
        Me.picPluginLibraryLarge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPluginLibraryLarge.TabIndex = 95
        Me.picPluginLibraryLarge.TabStop = False
        '
        'picWorkflowStartSmall
        '
        Me.picWorkflowStartSmall.BackColor = System.Drawing.Color.Transparent
        Me.picWorkflowStartSmall.Image = CType(resources.GetObject("picWorkflowStartSmall.Image"), System.Drawing.Image)
        Me.picWorkflowStartSmall.Location = New System.Drawing.Point(110, 234)
        Me.picWorkflowStartSmall.Name = "picWorkflowStartSmall"
        Me.picWorkflowStartSmall.Size = New System.Drawing.Size(16, 16)
        Me.picWorkflowStartSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWorkflowStartSmall.TabIndex = 98
        Me.picWorkflowStartSmall.TabStop = False
        Me.picWorkflowStartSmall.Visible = False
        '
        'picWorkflowStartLarge
        '
        Me.picWorkflowStartLarge.BackColor = System.Drawing.Color.Transparent
        Me.picWorkflowStartLarge.Image = CType(resources.GetObject("picWorkflowStartLarge.Image"), System.Drawing.Image)
        Me.picWorkflowStartLarge.Location = New System.Drawing.Point(72, 234)
        Me.picWorkflowStartLarge.Name = "picWorkflowStartLarge"
        Me.picWorkflowStartLarge.Size = New System.Drawing.Size(32, 32)
        Me.picWorkflowStartLarge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWorkflowStartLarge.TabIndex = 97
        Me.picWorkflowStartLarge.TabStop = False
        '
        'picMissingSmall
        '
        Me.picMissingSmall.BackColor = System.Drawing.Color.Transparent
        Me.picMissingSmall.Image = CType(resources.GetObject("picMissingSmall.Image"), System.Drawing.Image)
        Me.picMissingSmall.Location = New System.Drawing.Point(170, 234)
        Me.picMissingSmall.Name = "picMissingSmall"
        Me.picMissingSmall.Size = New System.Drawing.Size(16, 16)
        Me.picMissingSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMissingSmall.TabIndex = 100
        Me.picMissingSmall.TabStop = False
        Me.picMissingSmall.Visible = False
        '
        'picMissingLarge
        '
        Me.picMissingLarge.BackColor = System.Drawing.Color.Transparent
        Me.picMissingLarge.Image = CType(resources.GetObject("picMissingLarge.Image"), System.Drawing.Image)
        Me.picMissingLarge.Location = New System.Drawing.Point(132, 234)
        Me.picMissingLarge.Name = "picMissingLarge"
        Me.picMissingLarge.Size = New System.Drawing.Size(32, 32)
        Me.picMissingLarge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMissingLarge.TabIndex = 99
        Me.picMissingLarge.TabStop = False
        '
        'picServiceStart
        '
        Me.picServiceStart.BackColor = System.Drawing.Color.Transparent
        Me.picServiceStart.Image = CType(resources.GetObject("picServiceStart.Image"), System.Drawing.Image)
        Me.picServiceStart.Location = New System.Drawing.Point(230, 12)
        Me.picServiceStart.Name = "picServiceStart"
        Me.picServiceStart.Size = New System.Drawing.Size(16, 16)
        Me.picServiceStart.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picServiceStart.TabIndex = 102
        Me.picServiceStart.TabStop = False
        Me.picServiceStart.Visible = False
        '
        'picServiceStop
        '
        Me.picServiceStop.BackColor = System.Drawing.Color.Transparent
        Me.picServiceStop.Image = CType(resources.GetObject("picServiceStop.Image"), System.Drawing.Image)
        Me.picServiceStop.Location = New System.Drawing.Point(252, 12)
        Me.picServiceStop.Name = "picServiceStop"
        Me.picServiceStop.Size = New System.Drawing.Size(16, 16)
        Me.picServiceStop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picServiceStop.TabIndex = 103
        Me.picServiceStop.TabStop = False
        Me.picServiceStop.Visible = False
        '
        'picServiceRefresh
        '
        Me.picServiceRefresh.BackColor = System.Drawing.Color.Transparent
        Me.picServiceRefresh.Image = CType(resources.GetObject("picServiceRefresh.Image"), System.Drawing.Image)
        Me.picServiceRefresh.Location = New System.Drawing.Point(274, 12)
        Me.picServiceRefresh.Name = "picServiceRefresh"
        Me.picServiceRefresh.Size = New System.Drawing.Size(16, 16)
        Me.picServiceRefresh.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picServiceRefresh.TabIndex = 104
        Me.picServiceRefresh.TabStop = False
        Me.picServiceRefresh.Visible = False
        '
        'picLock
        '
        Me.picLock.BackColor = System.Drawing.Color.Transparent
        Me.picLock.Image = CType(resources.GetObject("picLock.Image"), System.Drawing.Image)
        Me.picLock.Location = New System.Drawing.Point(12, 12)
        Me.picLock.Name = "picLock"
        Me.picLock.Size = New System.Drawing.Size(16, 16)
        Me.picLock.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLock.TabIndex = 105
        Me.picLock.TabStop = False
        Me.picLock.Visible = False
        '
        'picShadow
        '
        Me.picShadow.BackColor = System.Drawing.Color.Transparent
        Me.picShadow.Image = CType(resources.GetObject("picShadow.Image"), System.Drawing.Image)
        Me.picShadow.Location = New System.Drawing.Point(12, 49)
        Me.picShadow.Name = "picShadow"
        Me.picShadow.Size = New System.Drawing.Size(32, 32)
        Me.picShadow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picShadow.TabIndex = 107
        Me.picShadow.TabStop = False
        Me.picShadow.Visible = False
        '
        'picServiceError
        '
        Me.picServiceError.BackColor = System.Drawing.Color.Transparent
        Me.picServiceError.Image = CType(resources.GetObject("picServiceError.Image"), System.Drawing.Image)
        Me.picServiceError.Location = New System.Drawing.Point(296, 12)
        Me.picServiceError.Name = "picServiceError"
        Me.picServiceError.Size = New System.Drawing.Size(16, 16)
        Me.picServiceError.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picServiceError.TabIndex = 108
        Me.picServiceError.TabStop = False
        Me.picServiceError.Visible = False
        '
        'picFull
        '
        Me.picFull.Image = CType(resources.GetObject("picFull.Image"), System.Drawing.Image)
        Me.picFull.Location = New System.Drawing.Point(394, 12)
        Me.picFull.Name = "picFull"
        Me.picFull.Size = New System.Drawing.Size(65, 51)
        Me.picFull.TabIndex = 109
        Me.picFull.TabStop = False
        '
        'picLite
        '
        Me.picLite.Image = CType(resources.GetObject("picLite.Image"), System.Drawing.Image)
        Me.picLite.Location = New System.Drawing.Point(477, 12)
        Me.picLite.Name = "picLite"
        Me.picLite.Size = New System.Drawing.Size(65, 51)
        Me.picLite.TabIndex = 110
        Me.picLite.TabStop = False
        '
        'picADsmall
        '
        Me.picADsmall.BackColor = System.Drawing.Color.Transparent
        Me.picADsmall.Image = CType(resources.GetObject("picADsmall.Image"), System.Drawing.Image)
        Me.picADsmall.Location = New System.Drawing.Point(296, 160)
        Me.picADsmall.Name = "picADsmall"
        Me.picADsmall.Size = New System.Drawing.Size(16, 16)
        Me.picADsmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picADsmall.TabIndex = 112
        Me.picADsmall.TabStop = False
        Me.picADsmall.Visible = False
        '
        'picADlarge
        '
        Me.picADlarge.BackColor = System.Drawing.Color.Transparent
        Me.picADlarge.Image = CType(resources.GetObject("picADlarge.Image"), System.Drawing.Image)
        Me.picADlarge.Location = New System.Drawing.Point(258, 160)
        Me.picADlarge.Name = "picADlarge"
        Me.picADlarge.Size = New System.Drawing.Size(32, 32)
        Me.picADlarge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picADlarge.TabIndex = 111
        Me.picADlarge.TabStop = False
        '
        'frmLib
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(576, 297)
        Me.Controls.Add(Me.picADsmall)
        Me.Controls.Add(Me.picADlarge)
        Me.Controls.Add(Me.picLite)
        Me.Controls.Add(Me.picFull)
        Me.Controls.Add(Me.picServiceError)
        Me.Controls.Add(Me.picShadow)
        Me.Controls.Add(Me.picLock)
        Me.Controls.Add(Me.picServiceRefresh)
        Me.Controls.Add(Me.picServiceStop)
        Me.Controls.Add(Me.picServiceStart)
        Me.Controls.Add(Me.picMissingSmall)
        Me.Controls.Add(Me.picMissingLarge)
        Me.Controls.Add(Me.picWorkflowStartSmall)
        Me.Controls.Add(Me.picWorkflowStartLarge)
        Me.Controls.Add(Me.picPluginLibrarySmall)
        Me.Controls.Add(Me.picPluginLibraryLarge)
        Me.Controls.Add(Me.picUserDefSmall)
        Me.Controls.Add(Me.picUserDefLarge)
        Me.Controls.Add(Me.picsFTPsmall)
        Me.Controls.Add(Me.picsFTPlarge)
        Me.Controls.Add(Me.picMailSmall)
        Me.Controls.Add(Me.picMailLarge)
        Me.Controls.Add(Me.picFTPsmall)
        Me.Controls.Add(Me.picFTPlarge)
        Me.Controls.Add(Me.picNetworkSmall)
        Me.Controls.Add(Me.picNetworkLarge)
        Me.Controls.Add(Me.picToolsSmall)
        Me.Controls.Add(Me.picToolsLarge)
        Me.Controls.Add(Me.picWindowsSmall)
        Me.Controls.Add(Me.picWindowsLarge)
        Me.Controls.Add(Me.picDatabaseSmall)
        Me.Controls.Add(Me.picDatabaseLarge)
        Me.Controls.Add(Me.picFileSmall)
        Me.Controls.Add(Me.picFileLarge)
        Me.Controls.Add(Me.picWorkflowSmall)
        Me.Controls.Add(Me.picWorkflowLarge)
        Me.Controls.Add(Me.picIconSmallStopDaemon)
        Me.Controls.Add(Me.picIconStopDaemon)
        Me.Controls.Add(Me.picIconSmallRestartDaemon)
        Me.Controls.Add(Me.picIconRestartDaemon)
        Me.Name = "frmLib"
        Me.Text = "frmLib"
        CType(Me.picIconSmallRestartDaemon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconRestartDaemon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconSmallStopDaemon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconStopDaemon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWorkflowSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWorkflowLarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFileSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFileLarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDatabaseSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDatabaseLarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWindowsSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWindowsLarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picToolsSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picToolsLarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNetworkSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNetworkLarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFTPsmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFTPlarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMailSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMailLarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picsFTPsmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picsFTPlarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUserDefSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUserDefLarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPluginLibrarySmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPluginLibraryLarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWorkflowStartSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWorkflowStartLarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMissingSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMissingLarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picServiceStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picServiceStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picServiceRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picShadow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picServiceError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFull, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picADsmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picADlarge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picIconSmallRestartDaemon As System.Windows.Forms.PictureBox
    Friend WithEvents picIconRestartDaemon As System.Windows.Forms.PictureBox
    Friend WithEvents picIconSmallStopDaemon As System.Windows.Forms.PictureBox
    Friend WithEvents picIconStopDaemon As System.Windows.Forms.PictureBox
    Friend WithEvents picWorkflowSmall As System.Windows.Forms.PictureBox
    Friend WithEvents picWorkflowLarge As System.Windows.Forms.PictureBox
    Friend WithEvents picFileSmall As System.Windows.Forms.PictureBox
    Friend WithEvents picFileLarge As System.Windows.Forms.PictureBox
    Friend WithEvents picDatabaseSmall As System.Windows.Forms.PictureBox
    Friend WithEvents picDatabaseLarge As System.Windows.Forms.PictureBox
    Friend WithEvents picWindowsSmall As System.Windows.Forms.PictureBox
    Friend WithEvents picWindowsLarge As System.Windows.Forms.PictureBox
    Friend WithEvents picToolsSmall As System.Windows.Forms.PictureBox
    Friend WithEvents picToolsLarge As System.Windows.Forms.PictureBox
    Friend WithEvents picNetworkSmall As System.Windows.Forms.PictureBox
    Friend WithEvents picNetworkLarge As System.Windows.Forms.PictureBox
    Friend WithEvents picFTPsmall As System.Windows.Forms.PictureBox
    Friend WithEvents picFTPlarge As System.Windows.Forms.PictureBox
    Friend WithEvents picMailSmall As System.Windows.Forms.PictureBox
    Friend WithEvents picMailLarge As System.Windows.Forms.PictureBox
    Friend WithEvents picsFTPsmall As System.Windows.Forms.PictureBox
    Friend WithEvents picsFTPlarge As System.Windows.Forms.PictureBox
    Friend WithEvents picUserDefSmall As System.Windows.Forms.PictureBox
    Friend WithEvents picUserDefLarge As System.Windows.Forms.PictureBox
    Friend WithEvents picPluginLibrarySmall As System.Windows.Forms.PictureBox
    Friend WithEvents picPluginLibraryLarge As System.Windows.Forms.PictureBox
    Friend WithEvents picWorkflowStartSmall As System.Windows.Forms.PictureBox
    Friend WithEvents picWorkflowStartLarge As System.Windows.Forms.PictureBox
    Friend WithEvents picMissingSmall As System.Windows.Forms.PictureBox
    Friend WithEvents picMissingLarge As System.Windows.Forms.PictureBox
    Friend WithEvents picServiceStart As System.Windows.Forms.PictureBox
    Friend WithEvents picServiceStop As System.Windows.Forms.PictureBox
    Friend WithEvents picServiceRefresh As System.Windows.Forms.PictureBox
    Friend WithEvents picLock As System.Windows.Forms.PictureBox
    Friend WithEvents picShadow As System.Windows.Forms.PictureBox
    Friend WithEvents picServiceError As System.Windows.Forms.PictureBox
    Friend WithEvents picFull As System.Windows.Forms.PictureBox
    Friend WithEvents picLite As System.Windows.Forms.PictureBox
    Friend WithEvents picADsmall As System.Windows.Forms.PictureBox
    Friend WithEvents picADlarge As System.Windows.Forms.PictureBox
#End Region
End Class
