<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandPOPreceiveMail
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandPOPreceiveMail))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.cmdBrowseDir = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDirectory = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDirectory = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtMessageFilename = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picMessageFilename = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFilterSubject = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSubject = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFilterFrom = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picFrom = New System.Windows.Forms.PictureBox()
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkIncludeHeader = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkSave2File = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picTimeout = New System.Windows.Forms.PictureBox()
        Me.chkAutoDelete = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkSaveAttachments = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkCreateSubdir = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picPassword = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtUsername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picUsername = New System.Windows.Forms.PictureBox()
        Me.txtPOPserver = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picPOPserver = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picDirectory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMessageFilename, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.picSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPOPserver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(771, 301)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseDir)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel10)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtDirectory)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picDirectory)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel8)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtMessageFilename)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picMessageFilename)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtPassword)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picPassword)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtUsername)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picUsername)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtPOPserver)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picPOPserver)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(771, 301)
        Me.KryptonGroup1.TabIndex = 0
        '
        'cmdBrowseDir
        '
        Me.cmdBrowseDir.AutoSize = True
        Me.cmdBrowseDir.Location = New System.Drawing.Point(472, 220)
        Me.cmdBrowseDir.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseDir.Name = "cmdBrowseDir"
        Me.cmdBrowseDir.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseDir.TabIndex = 6
        Me.cmdBrowseDir.Values.Image = My.Resources.Resources.open2_xp
        Me.cmdBrowseDir.Values.Text = ""
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(26, 202)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(107, 20)
        Me.KryptonLabel10.TabIndex = 163
        Me.KryptonLabel10.Values.Text = "Directorio"
        '
        'txtDirectory
        '
        Me.txtDirectory.Location = New System.Drawing.Point(31, 224)
        Me.txtDirectory.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDirectory.Name = "txtDirectory"
        Me.txtDirectory.Size = New System.Drawing.Size(435, 20)
        Me.txtDirectory.TabIndex = 5
        '
        'picDirectory
        '
        Me.picDirectory.BackColor = System.Drawing.Color.Transparent
        Me.picDirectory.Image = My.Resources.Resources.pin_blue
        Me.picDirectory.Location = New System.Drawing.Point(9, 226)
        Me.picDirectory.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDirectory.Name = "picDirectory"
        Me.picDirectory.Size = New System.Drawing.Size(16, 16)
        Me.picDirectory.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDirectory.TabIndex = 162
        Me.picDirectory.TabStop = False
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(26, 154)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(146, 20)
        Me.KryptonLabel8.TabIndex = 161
        Me.KryptonLabel8.Values.Text = "Nombre de mensaje"
        '
        'txtMessageFilename
        '
        Me.txtMessageFilename.Location = New System.Drawing.Point(31, 176)
        Me.txtMessageFilename.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtMessageFilename.Name = "txtMessageFilename"
        Me.txtMessageFilename.Size = New System.Drawing.Size(207, 20)
        Me.txtMessageFilename.TabIndex = 4
        Me.txtMessageFilename.Text = "msgid_timestamp.txt"
        '
        'picMessageFilename
        '
        Me.picMessageFilename.BackColor = System.Drawing.Color.Transparent
        Me.picMessageFilename.Image = My.Resources.Resources.pin_blue
        Me.picMessageFilename.Location = New System.Drawing.Point(9, 178)
        Me.picMessageFilename.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picMessageFilename.Name = "picMessageFilename"
        Me.picMessageFilename.Size = New System.Drawing.Size(16, 16)
        Me.picMessageFilename.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMessageFilename.TabIndex = 160
        Me.picMessageFilename.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(26, 10)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(82, 20)
        Me.KryptonLabel3.TabIndex = 153
        Me.KryptonLabel3.Values.Text = "Filtros de email"
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator2.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.KryptonNavigator2.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator2.Location = New System.Drawing.Point(505, 12)
        Me.KryptonNavigator2.Margin = New System.Windows.Forms.Padding(5, 5, 10, 5)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderBarCheckButtonCluster
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(247, 184)
        Me.KryptonNavigator2.TabIndex = 159
        Me.KryptonNavigator2.Text = "KryptonNavigator2"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPage2.Controls.Add(Me.txtFilterSubject)
        Me.KryptonPage2.Controls.Add(Me.picSubject)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPage2.Controls.Add(Me.txtFilterFrom)
        Me.KryptonPage2.Controls.Add(Me.picFrom)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(243, 160)
        Me.KryptonPage2.Text = "Filters"
        Me.KryptonPage2.TextTitle = "Filters"
        Me.KryptonPage2.ToolTipTitle = "Filters"
        Me.KryptonPage2.UniqueName = "0B5F426933A04C381D8F991E1C0DA0CE"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.KryptonLabel6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonLabel6.Location = New System.Drawing.Point(0, 141)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(0)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(243, 19)
        Me.KryptonLabel6.StateCommon.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.KryptonLabel6.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonLabel6.TabIndex = 141
        Me.KryptonLabel6.Values.Text = "(textos vacíos son ignorados)"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(24, 53)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(57, 20)
        Me.KryptonLabel5.TabIndex = 144
        Me.KryptonLabel5.Values.Text = "Asunto"
        '
        'txtFilterSubject
        '
        Me.txtFilterSubject.Location = New System.Drawing.Point(29, 75)
        Me.txtFilterSubject.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtFilterSubject.Name = "txtFilterSubject"
        Me.txtFilterSubject.Size = New System.Drawing.Size(204, 20)
        Me.txtFilterSubject.TabIndex = 14
        Me.txtFilterSubject.Text = "Inhumpy *"
        '
        'picSubject
        '
        Me.picSubject.BackColor = System.Drawing.Color.Transparent
        Me.picSubject.Image = My.Resources.Resources.pin_blue
        Me.picSubject.Location = New System.Drawing.Point(7, 77)
        Me.picSubject.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSubject.Name = "picSubject"
        Me.picSubject.Size = New System.Drawing.Size(16, 16)
        Me.picSubject.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSubject.TabIndex = 143
        Me.picSubject.TabStop = False
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(24, 5)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(45, 20)
        Me.KryptonLabel7.TabIndex = 139
        Me.KryptonLabel7.Values.Text = "De"
        '
        'txtFilterFrom
        '
        Me.txtFilterFrom.Location = New System.Drawing.Point(29, 27)
        Me.txtFilterFrom.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtFilterFrom.Name = "txtFilterFrom"
        Me.txtFilterFrom.Size = New System.Drawing.Size(204, 20)
        Me.txtFilterFrom.TabIndex = 13
        '
        'picFrom
        '
        Me.picFrom.BackColor = System.Drawing.Color.Transparent
        Me.picFrom.Image = My.Resources.Resources.pin_blue
        Me.picFrom.Location = New System.Drawing.Point(7, 29)
        Me.picFrom.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFrom.Name = "picFrom"
        Me.picFrom.Size = New System.Drawing.Size(16, 16)
        Me.picFrom.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFrom.TabIndex = 138
        Me.picFrom.TabStop = False
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.KryptonNavigator1.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(251, 12)
        Me.KryptonNavigator1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderBarCheckButtonCluster
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(246, 184)
        Me.KryptonNavigator1.TabIndex = 158
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.chkIncludeHeader)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel9)
        Me.KryptonPage1.Controls.Add(Me.chkSave2File)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel11)
        Me.KryptonPage1.Controls.Add(Me.picTimeout)
        Me.KryptonPage1.Controls.Add(Me.chkAutoDelete)
        Me.KryptonPage1.Controls.Add(Me.txtTimeout)
        Me.KryptonPage1.Controls.Add(Me.chkSaveAttachments)
        Me.KryptonPage1.Controls.Add(Me.chkCreateSubdir)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(242, 160)
        Me.KryptonPage1.Text = "Configuración"
        Me.KryptonPage1.TextTitle = "Configuración"
        Me.KryptonPage1.ToolTipTitle = "Ajustes"
        Me.KryptonPage1.UniqueName = "6AD3E55C04624BF8988867F6989B5E2D"
        '
        'chkIncludeHeader
        '
        Me.chkIncludeHeader.Location = New System.Drawing.Point(7, 112)
        Me.chkIncludeHeader.Name = "chkIncludeHeader"
        Me.chkIncludeHeader.Size = New System.Drawing.Size(104, 20)
        Me.chkIncludeHeader.TabIndex = 11
        Me.chkIncludeHeader.Values.Text = "Incluir cabecera"
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(206, 135)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel9.TabIndex = 167
        Me.KryptonLabel9.Values.Text = "ms"
        '
        'chkSave2File
        '
        Me.chkSave2File.Checked = True
        Me.chkSave2File.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSave2File.Location = New System.Drawing.Point(7, 8)
        Me.chkSave2File.Name = "chkSave2File"
        Me.chkSave2File.Size = New System.Drawing.Size(134, 20)
        Me.chkSave2File.TabIndex = 7
        Me.chkSave2File.Values.Text = "Guardar en archivo"
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(49, 135)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(62, 20)
        Me.KryptonLabel11.TabIndex = 166
        Me.KryptonLabel11.Values.Text = "Timeout"
        '
        'picTimeout
        '
        Me.picTimeout.BackColor = System.Drawing.Color.Transparent
        Me.picTimeout.Image = CType(resources.GetObject("picTimeout.Image"), System.Drawing.Image)
        Me.picTimeout.Location = New System.Drawing.Point(114, 137)
        Me.picTimeout.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTimeout.Name = "picTimeout"
        Me.picTimeout.Size = New System.Drawing.Size(16, 16)
        Me.picTimeout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTimeout.TabIndex = 165
        Me.picTimeout.TabStop = False
        '
        'chkAutoDelete
        '
        Me.chkAutoDelete.Location = New System.Drawing.Point(7, 86)
        Me.chkAutoDelete.Name = "chkAutoDelete"
        Me.chkAutoDelete.Size = New System.Drawing.Size(110, 20)
        Me.chkAutoDelete.TabIndex = 10
        Me.chkAutoDelete.Values.Text = "Borrar después"
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(136, 135)
        Me.txtTimeout.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(67, 20)
        Me.txtTimeout.TabIndex = 12
        Me.txtTimeout.Text = "10000"
        Me.txtTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkSaveAttachments
        '
        Me.chkSaveAttachments.Checked = True
        Me.chkSaveAttachments.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaveAttachments.Location = New System.Drawing.Point(7, 60)
        Me.chkSaveAttachments.Name = "chkSaveAttachments"
        Me.chkSaveAttachments.Size = New System.Drawing.Size(119, 20)
        Me.chkSaveAttachments.TabIndex = 9
        Me.chkSaveAttachments.Values.Text = "Guardar adjuntos"
        '
        'chkCreateSubdir
        '
        Me.chkCreateSubdir.Checked = True
        Me.chkCreateSubdir.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCreateSubdir.Location = New System.Drawing.Point(7, 34)
        Me.chkCreateSubdir.Name = "chkCreateSubdir"
        Me.chkCreateSubdir.Size = New System.Drawing.Size(229, 20)
        Me.chkCreateSubdir.TabIndex = 8
        Me.chkCreateSubdir.Values.Text = "Crear subdirectorio para IP emisor"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(26, 106)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(68, 20)
        Me.KryptonLabel2.TabIndex = 157
        Me.KryptonLabel2.Values.Text = "Contraseña"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(31, 128)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword.Size = New System.Drawing.Size(207, 20)
        Me.txtPassword.TabIndex = 3
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'picPassword
        '
        Me.picPassword.BackColor = System.Drawing.Color.Transparent
        Me.picPassword.Image = My.Resources.Resources.pin_blue
        Me.picPassword.Location = New System.Drawing.Point(9, 130)
        Me.picPassword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPassword.Name = "picPassword"
        Me.picPassword.Size = New System.Drawing.Size(16, 16)
        Me.picPassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPassword.TabIndex = 156
        Me.picPassword.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(26, 58)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(71, 20)
        Me.KryptonLabel1.TabIndex = 155
        Me.KryptonLabel1.Values.Text = "Usuario"
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(31, 80)
        Me.txtUsername.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(207, 20)
        Me.txtUsername.TabIndex = 2
        '
        'picUsername
        '
        Me.picUsername.BackColor = System.Drawing.Color.Transparent
        Me.picUsername.Image = My.Resources.Resources.pin_blue
        Me.picUsername.Location = New System.Drawing.Point(9, 82)
        Me.picUsername.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUsername.Name = "picUsername"
        Me.picUsername.Size = New System.Drawing.Size(16, 16)
        Me.picUsername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUsername.TabIndex = 154
        Me.picUsername.TabStop = False
        '
        'txtPOPserver
        '
        Me.txtPOPserver.Location = New System.Drawing.Point(31, 32)
        Me.txtPOPserver.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtPOPserver.Name = "txtPOPserver"
        Me.txtPOPserver.Size = New System.Drawing.Size(207, 20)
        Me.txtPOPserver.TabIndex = 1
        '
        'picPOPserver
        '
        Me.picPOPserver.BackColor = System.Drawing.Color.Transparent
        Me.picPOPserver.Image = My.Resources.Resources.pin_blue
        Me.picPOPserver.Location = New System.Drawing.Point(9, 34)
        Me.picPOPserver.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPOPserver.Name = "picPOPserver"
        Me.picPOPserver.Size = New System.Drawing.Size(16, 16)
        Me.picPOPserver.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPOPserver.TabIndex = 152
        Me.picPOPserver.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_ImapReceiveMail
        Me.PictureBox1.Location = New System.Drawing.Point(46, 255)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 151
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(535, 262)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(222, 25)
        Me.cmdCancel.TabIndex = 16
        Me.cmdCancel.Values.Text = "Cancelar"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(46, 262)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(483, 25)
        Me.cmdOk.TabIndex = 15
        Me.cmdOk.Values.Text = "Confirmar cambios"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_ImapReceiveMail
        Me.picIcon.Location = New System.Drawing.Point(10, 255)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 150
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandPOPreceiveMail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(771, 301)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandPOPreceiveMail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recibir correo POP3"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picDirectory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMessageFilename, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.picSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPOPserver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdBrowseDir As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDirectory As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDirectory As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMessageFilename As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picMessageFilename As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPassword As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUsername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picUsername As System.Windows.Forms.PictureBox
    Friend WithEvents txtPOPserver As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPOPserver As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents chkSave2File As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAutoDelete As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSaveAttachments As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkCreateSubdir As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFilterSubject As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSubject As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFilterFrom As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFrom As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picTimeout As System.Windows.Forms.PictureBox
    Friend WithEvents txtTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkIncludeHeader As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
