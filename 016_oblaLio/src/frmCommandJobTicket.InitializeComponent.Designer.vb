Partial Class frmCommandJobTicket
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'The first part of the designer's InitializeComponent: it creates the controls, lays out the
    'frame and the Read pages up to Var3, and hands on to parts 2 to 5.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandJobTicket))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseJobticket = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtJobticket = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picJobticket = New System.Windows.Forms.PictureBox()
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageRead = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageWrite = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageAdd = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageRemove = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageInteractive = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.navAdd = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageAdd1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageAdd2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageAdd3 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageAdd4 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageAdd5 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.navRead = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageReadVar1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageReadVar2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageReadVar3 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageReadVar4 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageReadVar5 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.navWrite = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageWrite1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageWrite2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageWrite3 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageWrite4 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageWrite5 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.navRemove = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageRemove1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageRemove2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageRemove3 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageRemove4 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageRemove5 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.picReadVar1 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbReadTicketVar1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbReadVar1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmdClearReadVar1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdClearReadVar2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picReadVar2 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbReadJobticketVar2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbReadVar2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmdClearReadVar3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picReadVar3 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbReadJobticketVar3 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbReadVar3 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmdClearReadVar4 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picReadVar4 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbReadJobticketVar4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbReadVar4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmdClearReadVar5 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picReadVar5 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbReadJobticketVar5 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbReadVar5 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmdWriteClear1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picWriteVar1 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbWriteJobticketVar1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtWriteValue1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picWriteValue1 = New System.Windows.Forms.PictureBox()
        Me.txtWriteValue2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picWriteValue2 = New System.Windows.Forms.PictureBox()
        Me.cmdWriteClear2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picWriteVar2 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbWriteJobticketVar2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtWriteValue3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picWriteValue3 = New System.Windows.Forms.PictureBox()
        Me.cmdWriteClear3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picWriteVar3 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbWriteJobticketVar3 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtWriteValue4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picWriteValue4 = New System.Windows.Forms.PictureBox()
        Me.cmdWriteClear4 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picWriteVar4 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbWriteJobticketVar4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtWriteValue5 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picWriteValue5 = New System.Windows.Forms.PictureBox()
        Me.cmdWriteClear5 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picWriteVar5 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbWriteJobticketVar5 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtAddVar1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtAddValue1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picAddValue1 = New System.Windows.Forms.PictureBox()
        Me.cmdAddClear1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picAddVar1 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel23 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtAddVar2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtAddValue2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picAddValue2 = New System.Windows.Forms.PictureBox()
        Me.cmdAddClear2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picAddVar2 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel24 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel25 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtAddVar3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtAddValue3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picAddValue3 = New System.Windows.Forms.PictureBox()
        Me.cmdAddClear3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picAddVar3 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel26 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel27 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtAddVar4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtAddValue4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picAddValue4 = New System.Windows.Forms.PictureBox()
        Me.cmdAddClear4 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picAddVar4 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel28 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel29 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtAddVar5 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtAddValue5 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picAddValue5 = New System.Windows.Forms.PictureBox()
        Me.cmdAddClear5 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picAddVar5 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel30 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel31 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdRemoveClear1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picRemoveVar1 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel32 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdRemoveClear2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picRemoveVar2 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel33 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdRemoveClear3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picRemoveVar3 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel34 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdRemoveClear4 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picRemoveVar4 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel35 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdRemoveClear5 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picRemoveVar5 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel36 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbRemoveVar1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbRemoveVar2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbRemoveVar3 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbRemoveVar4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbRemoveVar5 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmdInteractiveSave = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtInteractiveValue = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel37 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbInteractiveVariable = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel38 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdImportJobticket = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdInteractiveRemove = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdInteractiveAdd = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMain.SuspendLayout()
        CType(Me.pageRead, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageRead.SuspendLayout()
        CType(Me.navRead, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navRead.SuspendLayout()
        CType(Me.pageReadVar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageReadVar1.SuspendLayout()
        CType(Me.picReadVar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbReadTicketVar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbReadVar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageReadVar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageReadVar2.SuspendLayout()
        CType(Me.picReadVar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbReadJobticketVar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbReadVar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageReadVar3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageReadVar3.SuspendLayout()
        CType(Me.picReadVar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbReadJobticketVar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbReadVar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageReadVar4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageReadVar4.SuspendLayout()
        CType(Me.picReadVar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbReadJobticketVar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbReadVar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageReadVar5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageReadVar5.SuspendLayout()
        CType(Me.picReadVar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbReadJobticketVar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbReadVar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageWrite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageWrite.SuspendLayout()
        CType(Me.navWrite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navWrite.SuspendLayout()
        CType(Me.pageWrite1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageWrite1.SuspendLayout()
        CType(Me.picWriteValue1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWriteVar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWriteJobticketVar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageWrite2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageWrite2.SuspendLayout()
        CType(Me.picWriteValue2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWriteVar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWriteJobticketVar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageWrite3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageWrite3.SuspendLayout()
        CType(Me.picWriteValue3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWriteVar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWriteJobticketVar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageWrite4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageWrite4.SuspendLayout()
        CType(Me.picWriteValue4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWriteVar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWriteJobticketVar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageWrite5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageWrite5.SuspendLayout()
        CType(Me.picWriteValue5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWriteVar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWriteJobticketVar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageAdd.SuspendLayout()
        CType(Me.navAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navAdd.SuspendLayout()
        CType(Me.pageAdd1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageAdd1.SuspendLayout()
        CType(Me.picAddValue1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddVar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageAdd2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageAdd2.SuspendLayout()
        CType(Me.picAddValue2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddVar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageAdd3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageAdd3.SuspendLayout()
        CType(Me.picAddValue3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddVar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageAdd4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageAdd4.SuspendLayout()
        CType(Me.picAddValue4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddVar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageAdd5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageAdd5.SuspendLayout()
        CType(Me.picAddValue5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddVar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageRemove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageRemove.SuspendLayout()
        CType(Me.navRemove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navRemove.SuspendLayout()
        CType(Me.pageRemove1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageRemove1.SuspendLayout()
        CType(Me.cmbRemoveVar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRemoveVar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageRemove2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageRemove2.SuspendLayout()
        CType(Me.cmbRemoveVar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRemoveVar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageRemove3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageRemove3.SuspendLayout()
        CType(Me.cmbRemoveVar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRemoveVar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageRemove4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageRemove4.SuspendLayout()
        CType(Me.cmbRemoveVar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRemoveVar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageRemove5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageRemove5.SuspendLayout()
        CType(Me.cmbRemoveVar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRemoveVar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageInteractive, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageInteractive.SuspendLayout()
        CType(Me.cmbInteractiveVariable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJobticket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel.Controls.Add(Me.cmdCancel)
        Me.KryptonPanel.Controls.Add(Me.cmdOk)
        Me.KryptonPanel.Controls.Add(Me.picIcon)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(414, 336)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Location = New System.Drawing.Point(5, 5)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.navMain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdImportJobticket)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseJobticket)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtJobticket)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picJobticket)
        Me.KryptonGroup1.Size = New System.Drawing.Size(404, 284)
        Me.KryptonGroup1.TabIndex = 1
        '
        'navMain
        '
        Me.navMain.AllowPageReorder = False
        Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Location = New System.Drawing.Point(3, 58)
        Me.navMain.Name = "navMain"
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageRead, Me.pageWrite, Me.pageAdd, Me.pageRemove, Me.pageInteractive})
        Me.navMain.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(390, 219)
        Me.navMain.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navMain.TabIndex = 106
        '
        'pageRead
        '
        Me.pageRead.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageRead.Controls.Add(Me.navRead)
        Me.pageRead.Flags = 65535
        Me.pageRead.ImageSmall = CType(resources.GetObject("pageRead.ImageSmall"), System.Drawing.Image)
        Me.pageRead.LastVisibleSet = True
        Me.pageRead.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageRead.Name = "pageRead"
        Me.pageRead.Size = New System.Drawing.Size(388, 192)
        Me.pageRead.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageRead.Text = "Read"
        Me.pageRead.ToolTipTitle = "Page ToolTip"
        Me.pageRead.UniqueName = "8E5257CF57F605628E5257CF57F60562"
        '
        'navRead
        '
        Me.navRead.AllowPageReorder = False
        Me.navRead.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navRead.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navRead.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navRead.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navRead.Location = New System.Drawing.Point(0, 0)
        Me.navRead.Name = "navRead"
        Me.navRead.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageReadVar1, Me.pageReadVar2, Me.pageReadVar3, Me.pageReadVar4, Me.pageReadVar5})
        Me.navRead.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.navRead.SelectedIndex = 0
        Me.navRead.Size = New System.Drawing.Size(388, 192)
        Me.navRead.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navRead.TabIndex = 1
        '
        'pageReadVar1
        '
        Me.pageReadVar1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageReadVar1.Controls.Add(Me.cmdClearReadVar1)
        Me.pageReadVar1.Controls.Add(Me.picReadVar1)
        Me.pageReadVar1.Controls.Add(Me.KryptonLabel2)
        Me.pageReadVar1.Controls.Add(Me.cmbReadTicketVar1)
        Me.pageReadVar1.Controls.Add(Me.KryptonLabel3)
        Me.pageReadVar1.Controls.Add(Me.cmbReadVar1)
        Me.pageReadVar1.Flags = 65535
        Me.pageReadVar1.ImageSmall = My.Resources.Resources.text_code
        Me.pageReadVar1.LastVisibleSet = True
        Me.pageReadVar1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageReadVar1.Name = "pageReadVar1"
        Me.pageReadVar1.Size = New System.Drawing.Size(386, 165)
        Me.pageReadVar1.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageReadVar1.Text = "Var1"
        Me.pageReadVar1.ToolTipTitle = "Page ToolTip"
        Me.pageReadVar1.UniqueName = "FDEAC4D33597126FFDEAC4D33597126F"
        '
        'cmdClearReadVar1
        '
        Me.cmdClearReadVar1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdClearReadVar1.Location = New System.Drawing.Point(302, 126)
        Me.cmdClearReadVar1.Name = "cmdClearReadVar1"
        Me.cmdClearReadVar1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdClearReadVar1.Size = New System.Drawing.Size(65, 25)
        Me.cmdClearReadVar1.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdClearReadVar1.TabIndex = 125
        Me.cmdClearReadVar1.Text = "Clear"
        Me.cmdClearReadVar1.Values.ExtraText = ""
        Me.cmdClearReadVar1.Values.Image = CType(resources.GetObject("cmdClearReadVar1.Values.Image"), System.Drawing.Image)
        Me.cmdClearReadVar1.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdClearReadVar1.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdClearReadVar1.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdClearReadVar1.Values.Text = "Clear"
        '
        'picReadVar1
        '
        Me.picReadVar1.BackColor = System.Drawing.Color.Transparent
        Me.picReadVar1.Image = My.Resources.Resources.pin_blue
        Me.picReadVar1.Location = New System.Drawing.Point(10, 35)
        Me.picReadVar1.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picReadVar1.Name = "picReadVar1"
        Me.picReadVar1.Size = New System.Drawing.Size(16, 16)
        Me.picReadVar1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picReadVar1.TabIndex = 124
        Me.picReadVar1.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel2.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel2.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLabel2.TabIndex = 122
        Me.KryptonLabel2.Text = "Variable Name :"
        Me.KryptonLabel2.Values.ExtraText = ""
        Me.KryptonLabel2.Values.Image = Nothing
        Me.KryptonLabel2.Values.Text = "Variable Name :"
        '
        'cmbReadTicketVar1
        '
        Me.cmbReadTicketVar1.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbReadTicketVar1.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbReadTicketVar1.DropDownWidth = 299
        Me.cmbReadTicketVar1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbReadTicketVar1.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbReadTicketVar1.Location = New System.Drawing.Point(32, 32)
        Me.cmbReadTicketVar1.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbReadTicketVar1.Name = "cmbReadTicketVar1"
        Me.cmbReadTicketVar1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbReadTicketVar1.Size = New System.Drawing.Size(335, 21)
        Me.cmbReadTicketVar1.TabIndex = 121
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel3.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel3.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel3.TabIndex = 120
        Me.KryptonLabel3.Text = "Jobticket Variable Name :"
        Me.KryptonLabel3.Values.ExtraText = ""
        Me.KryptonLabel3.Values.Image = Nothing
        Me.KryptonLabel3.Values.Text = "Jobticket Variable Name :"
        '
        'cmbReadVar1
        '
        Me.cmbReadVar1.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbReadVar1.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbReadVar1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReadVar1.DropDownWidth = 299
        Me.cmbReadVar1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbReadVar1.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbReadVar1.Location = New System.Drawing.Point(32, 88)
        Me.cmbReadVar1.Name = "cmbReadVar1"
        Me.cmbReadVar1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbReadVar1.Size = New System.Drawing.Size(335, 21)
        Me.cmbReadVar1.TabIndex = 123
        '
        'pageReadVar2
        '
        Me.pageReadVar2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageReadVar2.Controls.Add(Me.cmdClearReadVar2)
        Me.pageReadVar2.Controls.Add(Me.picReadVar2)
        Me.pageReadVar2.Controls.Add(Me.KryptonLabel4)
        Me.pageReadVar2.Controls.Add(Me.cmbReadJobticketVar2)
        Me.pageReadVar2.Controls.Add(Me.KryptonLabel5)
        Me.pageReadVar2.Controls.Add(Me.cmbReadVar2)
        Me.pageReadVar2.Flags = 65535
        Me.pageReadVar2.ImageSmall = My.Resources.Resources.text_code
        Me.pageReadVar2.LastVisibleSet = True
        Me.pageReadVar2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageReadVar2.Name = "pageReadVar2"
        Me.pageReadVar2.Size = New System.Drawing.Size(386, 165)
        Me.pageReadVar2.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageReadVar2.Text = "Var2"
        Me.pageReadVar2.ToolTipTitle = "Page ToolTip"
        Me.pageReadVar2.UniqueName = "34607BCC94048F8934607BCC94048F89"
        '
        'cmdClearReadVar2
        '
        Me.cmdClearReadVar2.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdClearReadVar2.Location = New System.Drawing.Point(302, 126)
        Me.cmdClearReadVar2.Name = "cmdClearReadVar2"
        Me.cmdClearReadVar2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdClearReadVar2.Size = New System.Drawing.Size(65, 25)
        Me.cmdClearReadVar2.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdClearReadVar2.TabIndex = 131
        Me.cmdClearReadVar2.Text = "Clear"
        Me.cmdClearReadVar2.Values.ExtraText = ""
        Me.cmdClearReadVar2.Values.Image = CType(resources.GetObject("cmdClearReadVar2.Values.Image"), System.Drawing.Image)
        Me.cmdClearReadVar2.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdClearReadVar2.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdClearReadVar2.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdClearReadVar2.Values.Text = "Clear"
        '
        'picReadVar2
        '
        Me.picReadVar2.BackColor = System.Drawing.Color.Transparent
        Me.picReadVar2.Image = My.Resources.Resources.pin_blue
        Me.picReadVar2.Location = New System.Drawing.Point(10, 35)
        Me.picReadVar2.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picReadVar2.Name = "picReadVar2"
        Me.picReadVar2.Size = New System.Drawing.Size(16, 16)
        Me.picReadVar2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picReadVar2.TabIndex = 130
        Me.picReadVar2.TabStop = False
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel4.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel4.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLabel4.TabIndex = 128
        Me.KryptonLabel4.Text = "Variable Name :"
        Me.KryptonLabel4.Values.ExtraText = ""
        Me.KryptonLabel4.Values.Image = Nothing
        Me.KryptonLabel4.Values.Text = "Variable Name :"
        '
        'cmbReadJobticketVar2
        '
        Me.cmbReadJobticketVar2.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbReadJobticketVar2.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbReadJobticketVar2.DropDownWidth = 299
        Me.cmbReadJobticketVar2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbReadJobticketVar2.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbReadJobticketVar2.Location = New System.Drawing.Point(32, 32)
        Me.cmbReadJobticketVar2.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbReadJobticketVar2.Name = "cmbReadJobticketVar2"
        Me.cmbReadJobticketVar2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbReadJobticketVar2.Size = New System.Drawing.Size(335, 21)
        Me.cmbReadJobticketVar2.TabIndex = 127
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel5.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel5.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel5.TabIndex = 126
        Me.KryptonLabel5.Text = "Jobticket Variable Name :"
        Me.KryptonLabel5.Values.ExtraText = ""
        Me.KryptonLabel5.Values.Image = Nothing
        Me.KryptonLabel5.Values.Text = "Jobticket Variable Name :"
        '
        'cmbReadVar2
        '
        Me.cmbReadVar2.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbReadVar2.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbReadVar2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReadVar2.DropDownWidth = 299
        Me.cmbReadVar2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbReadVar2.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbReadVar2.Location = New System.Drawing.Point(32, 88)
        Me.cmbReadVar2.Name = "cmbReadVar2"
        Me.cmbReadVar2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbReadVar2.Size = New System.Drawing.Size(335, 21)
        Me.cmbReadVar2.TabIndex = 129
        '
        'pageReadVar3
        '
        Me.pageReadVar3.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageReadVar3.Controls.Add(Me.cmdClearReadVar3)
        '
        'cmdImportJobticket
        '
        Me.cmdImportJobticket.AutoSize = True
        Me.cmdImportJobticket.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdImportJobticket.Location = New System.Drawing.Point(373, 29)
        Me.cmdImportJobticket.Name = "cmdImportJobticket"
        Me.cmdImportJobticket.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdImportJobticket.Size = New System.Drawing.Size(25, 24)
        Me.cmdImportJobticket.TabIndex = 106
        Me.cmdImportJobticket.Values.ExtraText = ""
        Me.cmdImportJobticket.Values.Image = My.Resources.Resources.open2_xp
        Me.cmdImportJobticket.Values.Text = ""
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "Jobticket (*.txt)|*.txt|All files (*.*)|*.*"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
